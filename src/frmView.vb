''' <summary>
''' 印刷プレビュー。呼び出し側が Viewer1.Document を設定して ShowDialog する。
''' 印刷で Yes、戻るで No を返す。
''' </summary>
Public Class frmView

#Region "構築＆消滅"
    Public Sub New()
        InitializeComponent()
        With Me
            .MinimizeBox = False
            .StartPosition = FormStartPosition.CenterParent
            .KeyPreview = True
        End With
    End Sub

    ''' <summary>
    ''' Focus moves to the viewer on show so its own keys work immediately.
    ''' </summary>
    Private Sub frmView_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then Viewer1.Select()
    End Sub
#End Region

#Region "ＫＥＹイベント"
    ''' <summary>
    ''' F1 and Escape return No, and F12 prints. KeyPreview routes these keys here even when the
    ''' viewer has focus.
    ''' </summary>
    Private Sub frmView_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1, Keys.Escape
                Call btnBack_Click(sender, e)
            Case Keys.F12
                Call btnPrint_Click(sender, e)
        End Select
    End Sub
#End Region

#Region "イベント"
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        '出力先は端末設定の PDF フォルダ（相対パスは実行フォルダから）
        GrapeCity.ActiveReports.SectionDocument.OutputFolder = IO.Path.Combine(gstrAPL_PATH, gstrIniPDF_PATH)
        ' When there is no document or printing fails, the message shows the folder and the form
        ' stays open, so the user can retry or go back.
        If Viewer1.Document Is Nothing OrElse Viewer1.Document.Print() = False Then
            MessageBox.Show("印刷に失敗しました。" & vbCrLf & "出力先：" & GrapeCity.ActiveReports.SectionDocument.OutputFolder,
                            "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The caller gets Yes only after a successful print.
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.DialogResult = DialogResult.No
        Me.Close()
    End Sub
#End Region

End Class
