Option Strict Off
Imports GrapeCity.Win.MultiRow

''' <summary>伝票入力の手順（画面の操作として行う）</summary>
Public Module SlipSteps

    ''' <summary>次のマスター検索でコードを選ぶ</summary>
    Public Sub PickMaster(ByVal lngCd As Long)
        ' Sets up the answer for the next master search dialog, which reports a chosen item with
        ' code lngCd.
        AnswerDialog(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(f)
                                                           f.mblnOutFlag = True
                                                           f.mlngOutCD = lngCd
                                                       End Sub)
    End Sub

    ''' <summary>伝票番号を入れて Enter（空欄なら新しい番号）</summary>
    Public Sub EnterSlipNo(ByVal frm As frmH0314MH, ByVal strDenp As String)
        ' Focus goes to the slip box first so that the Enter is handled there.
        frm.txtDenp.Focus()
        frm.txtDenp.Text = strDenp
        Key(frm.txtDenp, Keys.Enter)
    End Sub

    ''' <summary>明細のセルに入力して次のセルへ進む</summary>
    Public Sub TypeCell(ByVal frm As frmH0314MH, ByVal intRow As Integer, ByVal strCell As String, ByVal strText As String)
        ' Setting the editor text and then running MultiRow's MoveToNextCell commits the value the
        ' way leaving the cell does. Pump then lets the resulting events run before the caller
        ' asserts.
        EditCell(frm, intRow, strCell).Text = strText
        SelectionActions.MoveToNextCell.Execute(frm.mrsMeisai)
        Pump(50)
    End Sub

    ''' <summary>明細のセルへ移り、入力中のコントロールを返す</summary>
    Public Function EditCell(ByVal frm As frmH0314MH, ByVal intRow As Integer, ByVal strCell As String) As NumericUpDownEditingControl
        ' The grid needs focus, and a Pump after the move, so that the cell's editing control
        ' exists before it is looked up.
        frm.mrsMeisai.Focus()
        frm.mrsMeisai.CurrentCellPosition = New CellPosition(intRow, strCell)
        Pump(50)
        Return fncEditor(frm.mrsMeisai)
    End Function

    Public Function fncEditor(ByVal ctl As Control) As NumericUpDownEditingControl
        ' Searches the child controls depth first for the first visible
        ' NumericUpDownEditingControl, and gives Nothing if no cell is being edited.
        For Each c As Control In ctl.Controls
            If TypeOf c Is NumericUpDownEditingControl AndAlso c.Visible Then Return c
            Dim ed = fncEditor(c)
            If ed IsNot Nothing Then Return ed
        Next
        Return Nothing
    End Function

    ''' <summary>明細のセルをクリック（チェックボックス）</summary>
    Public Sub ClickCell(ByVal frm As frmH0314MH, ByVal intRow As Integer, ByVal strCell As String)
        ' The click goes to the first DataGridView inside the grid. Its protected OnCellMouseClick
        ' is raised by reflection as a single left click 5 pixels into the cell, with the column
        ' found by the cell's name.
        Dim dgv As DataGridView = frm.mrsMeisai.Controls.OfType(Of DataGridView).First()
        frm.mrsMeisai.CurrentCellPosition = New CellPosition(intRow, strCell)
        GetType(DataGridView).GetMethod("OnCellMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(dgv, {New DataGridViewCellMouseEventArgs(dgv.Columns(strCell).Index, intRow, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
        Pump(50)
    End Sub

    ''' <summary>グリッドの値（数値）</summary>
    Public Function Cel(ByVal frm As frmH0314MH, ByVal intRow As Integer, ByVal strCell As String) As Decimal
        ' CDec turns an empty (Nothing) value into 0, while a value that is not numeric throws.
        Return CDec(frm.mrsMeisai(intRow, strCell).Value)
    End Function

End Module
