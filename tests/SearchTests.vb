Option Strict Off

''' <summary>F5 品番検索と F4 季節検索</summary>
Public Class SearchTests

    ''' <summary>
    ''' Lists, in grid order, the CD of each row whose chkSelect cell is True, joined by commas. If
    ''' no row is ticked the result is "".
    ''' </summary>
    Private Function fncTicked(ByVal dgv As DataGridView) As String
        Return String.Join(",", Enumerable.Range(0, dgv.RowCount).Where(Function(i) CBool(dgv.Rows(i).Cells("chkSelect").Value)).
                                Select(Function(i) dgv.Rows(i).Cells("CD").Value.ToString))
    End Function

    ''' <summary>一覧のセルの中身をクリック</summary>
    Private Sub subClickCell(ByVal dgv As DataGridView, ByVal strColumn As String, ByVal intRow As Integer)
        ' Calls the protected OnCellContentClick by reflection, so the form's handler runs as if
        ' the content of that cell had been clicked.
        GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(dgv, {New DataGridViewCellEventArgs(dgv.Columns(strColumn).Index, intRow)})
    End Sub

    ''' <summary>
    ''' The maker and part-number search ticks every hit. F12 inside the dialog hands the hits to
    ''' the slip, where each one becomes a row in list order, followed by a blank row.
    ''' </summary>
    <Fact>
    Public Sub 品番検索で見つけた商品を明細に足す()
        RunUi(Sub()
                  Dim frm = StartMain()
                  EnterSlipNo(frm, "9301")
                  ' The answer is set up before F5, which opens the search from the main screen.
                  AnswerDialog(Of frmHinban)(Sub(f)
                                                 f.txtMaker.Text = "501"
                                                 f.txtHinban.Text = "BL-100"
                                                 Key(f.txtHinban, Keys.Enter)
                                                 Assert.Equal("4900000000023,4900000000016", fncTicked(f.dgvJanList))
                                                 Key(f, Keys.F12)
                                             End Sub)
                  Key(frm, Keys.F5)
                  ' Two products plus the blank row at the end make 3.
                  Assert.Equal(3, frm.mrsMeisai.RowCount)
                  Assert.Equal(4900000000023D, Cel(frm, 0, "JAN"))
                  Assert.Equal(4900000000016D, Cel(frm, 1, "JAN"))
                  Assert.Equal("BL-100", frm.mrsMeisai(1, "HINBAN").Value)
                  ' The blouse row's new cost is 1050, which is 70 percent of its standard cost of
                  ' 1500, as in the detail tests.
                  Assert.Equal(1050D, Cel(frm, 1, "DKIN_NEW"))
                  Assert.Equal("8", frm.lblTkosu.Text)                   '在庫数 3 + 5
                  Assert.Equal("3,600", frm.lblTDkei.Text)               '(1500 - 1050) × 8
              End Sub)
    End Sub

    ''' <summary>
    ''' A search with no hits keeps the earlier list, F6 clears every tick, and F7 ticks the rows
    ''' selected in the grid. Only ticked rows reach the slip.
    ''' </summary>
    <Fact>
    Public Sub 該当なしは前の一覧を残し解除と範囲選択で選んだ分だけ足す()
        RunUi(Sub()
                  Dim frm = StartMain()
                  EnterSlipNo(frm, "9302")
                  AnswerDialog(Of frmHinban)(Sub(f)
                                                 f.txtMaker.Text = "501"
                                                 f.txtHinban.Text = "BL-100"
                                                 Key(f.txtHinban, Keys.Enter)
                                                 '選択欄のクリックだけがチェックを切り替える
                                                 subClickCell(f.dgvJanList, "NM", 0)
                                                 Assert.Equal("4900000000023,4900000000016", fncTicked(f.dgvJanList))
                                                 ' Clicking the checkbox of row 0 turns its tick off.
                                                 subClickCell(f.dgvJanList, "chkSelect", 0)
                                                 Assert.Equal("4900000000016", fncTicked(f.dgvJanList))
                                                 f.txtHinban.Text = "XX-999"
                                                 Key(f.txtHinban, Keys.Enter)
                                                 Assert.Equal("該当の商品データはありません", f.lblMessage.Text)
                                                 ' The two rows from the earlier search are still
                                                 ' there after the empty result.
                                                 Assert.Equal(2, f.dgvJanList.RowCount)
                                                 Key(f, Keys.F6)
                                                 Assert.Equal("", fncTicked(f.dgvJanList))
                                                 f.dgvJanList.ClearSelection()
                                                 ' Only the second row is selected, so F7 ticks just
                                                 ' 4900000000016.
                                                 f.dgvJanList.Rows(1).Selected = True
                                                 Key(f, Keys.F7)
                                                 Assert.Equal("4900000000016", fncTicked(f.dgvJanList))
                                                 Key(f, Keys.F12)
                                             End Sub)
                  Key(frm, Keys.F5)
                  ' One product plus the blank row.
                  Assert.Equal(2, frm.mrsMeisai.RowCount)
                  Assert.Equal(4900000000016D, Cel(frm, 0, "JAN"))
                  'F1 は何も足さない
                  AnswerDialog(Of frmHinban)(Sub(f) Key(f, Keys.F1))
                  Key(frm, Keys.F5)
                  Assert.Equal(2, frm.mrsMeisai.RowCount)
              End Sub)
    End Sub

    ''' <summary>
    ''' Departments 20 to 30 with season 3 find one product. Widening the season to 4 finds a second
    ''' one, and the new search ticks both again.
    ''' </summary>
    <Fact>
    Public Sub 季節検索は部門と季節の範囲で商品を探して足す()
        RunUi(Sub()
                  Dim frm = StartMain()
                  EnterSlipNo(frm, "9303")
                  AnswerDialog(Of frmKisetu)(Sub(f)
                                                 f.txtBumonF.Text = "20"
                                                 f.txtBumonT.Text = "30"
                                                 f.txtKisetuF.Text = "3"
                                                 f.txtKisetuT.Text = "3"
                                                 Key(f.txtKisetuT, Keys.Enter)
                                                 Assert.Equal("4900000000030", fncTicked(f.dgvJanList))
                                                 subClickCell(f.dgvJanList, "NM", 0)
                                                 Assert.Equal("4900000000030", fncTicked(f.dgvJanList))
                                                 f.txtKisetuT.Text = "4"
                                                 Key(f.txtKisetuT, Keys.Enter)
                                                 ' The new result lists 4900000000047 first, so on
                                                 ' the slip it takes row 0 (MF-300) and the jacket
                                                 ' takes row 1.
                                                 Assert.Equal("4900000000047,4900000000030", fncTicked(f.dgvJanList))
                                                 Key(f, Keys.F12)
                                             End Sub)
                  Key(frm, Keys.F4)
                  Assert.Equal(3, frm.mrsMeisai.RowCount)
                  Assert.Equal("MF-300", frm.mrsMeisai(0, "HINBAN").Value)
                  Assert.Equal("JK-200", frm.mrsMeisai(1, "HINBAN").Value)
                  ' 4200 is 70 percent of the jacket's standard cost of 6000.
                  Assert.Equal(4200D, Cel(frm, 1, "DKIN_NEW"))
              End Sub)
    End Sub

End Class
