''' <summary>
''' ラベル（Label\*.mllay）一覧。選んだ行の先頭の番号を gintOutLabel に返す（取消は 0）。
''' </summary>
Public Class frmLabelList

    ''' <summary>選択されたラベル番号（取消・未選択は 0）</summary>
    Public gintOutLabel As Integer

#Region "構築＆消滅"
    Public Sub New()
        InitializeComponent()
        With Me
            .MaximizeBox = False
            .MinimizeBox = False
            .StartPosition = FormStartPosition.CenterParent
            .KeyPreview = True
            .FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        End With
    End Sub

    ' 表示のたびに（既定インスタンスの再表示でも）結果を消して一覧を作り直す
    Private Sub frmLabelList_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Hiding the form also raises VisibleChanged, so leave at once; otherwise closing would
        ' clear gintOutLabel before the caller reads it.
        If Me.Visible = False Then Exit Sub
        ' The result is reset on every show, so a reused instance never hands back the previous
        ' choice.
        gintOutLabel = 0
        lstLabel.Items.Clear()
        For Each strLine In glstLayOut
            lstLabel.Items.Add(strLine)
        Next
        ' The first row is preselected so that Enter picks it at once. With an empty list
        ' SelectedIndex stays -1, and OK then does nothing.
        If lstLabel.Items.Count > 0 Then lstLabel.SelectedIndex = 0
        lstLabel.Select()
    End Sub
#End Region

#Region "ＫＥＹイベント"
    ''' <summary>
    ''' KeyPreview, set in the constructor, lets the form see Enter and Escape even while the list
    ''' box has focus. Handled stops the key from also reaching the list.
    ''' </summary>
    Private Sub frmLabelList_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.Handled = True
                Call btnOK_Click(sender, e)
            Case Keys.Escape
                e.Handled = True
                Call btnCancel_Click(sender, e)
        End Select
    End Sub
#End Region

#Region "イベント"
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, lstLabel.DoubleClick
        If lstLabel.SelectedIndex < 0 Then Exit Sub
        ' Val reads the leading number of the row text, so " 12 Shelf" gives 12. A row without a
        ' leading number yields 0, the same value as cancel.
        gintOutLabel = CInt(Val(Trim(CStr(lstLabel.SelectedItem))))
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        gintOutLabel = 0
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

End Class
