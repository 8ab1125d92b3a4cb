' 代替部品: 社内共通 DLL cls共通 のパスワード入力画面と共通クラスの代わり。
' mFrmPassWord は数字のパスワードを伏せ字で受け取り mintPassWord に入れる（取消・未入力は 0）。

Namespace cls共通

    Public Class mFrmPassWord
        Inherits frm選択Base

        ''' <summary>入力されたパスワード（取消・未入力は 0）</summary>
        Public mintPassWord As Integer

        Protected txtPass As New TextBox

        Public Sub New()
            Me.Text = "パスワード入力"
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.ClientSize = New Size(300, 110)
            lblCond.Text = "パスワードを入力してください。"
            Dim pnl As New Panel
            txtPass.PasswordChar = "*"c
            txtPass.MaxLength = 9
            txtPass.SetBounds(20, 8, 260, 24)
            pnl.Controls.Add(txtPass)
            subAddBody(pnl)
            AddHandler txtPass.KeyPress, Sub(s, e) e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))
        End Sub

        Protected Overrides Sub subOpen()
            mintPassWord = 0
            txtPass.Text = ""
            Me.ActiveControl = txtPass
        End Sub

        Protected Overrides Sub subOK()
            mintPassWord = CInt(Val(txtPass.Text))
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End Sub

    End Class

    ''' <summary>消費税計算の共通クラス（本プログラムは生成するだけ）</summary>
    Public Class mclsTAX
    End Class

    ''' <summary>JAN 管理の共通クラス（本プログラムは生成するだけ）</summary>
    Public Class mClsＪＡＮ管理
    End Class

    ''' <summary>四捨五入の共通クラス（本プログラムは生成するだけ）</summary>
    Public Class mcls4Out5in
    End Class

End Namespace
