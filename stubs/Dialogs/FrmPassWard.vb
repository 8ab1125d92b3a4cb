' 代替部品: 社内共通 DLL のパスワード確認画面 FrmPassWard の代わり。
' 入力が端末設定のスーパーパスワードと一致した時だけ DialogResult.Yes、それ以外（取消を含む）は No で閉じる。

Namespace FrmPassWard

    Public Class frmPassW
        Inherits cls共通.mFrmPassWord

        Public Sub New()
            Me.Text = "パスワード確認"
        End Sub

        Protected Overrides Sub subOK()
            ' 呼出し側からの入力は無いので、端末設定ファイルを clsCommDB と同じ方法で読む
            Dim objCommDB As New clsCommDB.mclsCommDB
            objCommDB.mstrPATH = Application.StartupPath
            Dim blnOK As Boolean = objCommDB.pfc共通開始(Nothing) AndAlso
                                   Val(txtPass.Text) = Val(objCommDB.Xml初期設定.XmlSuperPassWord)
            Me.DialogResult = If(blnOK, DialogResult.Yes, DialogResult.No)
            Me.Close()
        End Sub

        Protected Overrides Sub subCancel()
            Me.DialogResult = DialogResult.No
            Me.Close()
        End Sub

        Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
            MyBase.OnFormClosing(e)
            If Me.DialogResult <> DialogResult.Yes Then Me.DialogResult = DialogResult.No
        End Sub

    End Class

End Namespace
