Option Strict Off

''' <summary>公開の呼び出し：店舗自由選択と仕入税区分</summary>
Public Class PublicCallTests

    ''' <summary>
    ''' Items 0 and 2 of the checked list are stores 1 and 3. The codes are joined by commas with no
    ''' trailing comma, while every name, the last one included, is followed by a comma.
    ''' </summary>
    <Fact>
    Public Sub 店舗自由選択でチェックした店舗のコードと名称を並べる()
        RunUi(Sub()
                  Dim frm = StartMain()
                  AnswerDialog(Of Frm店舗選択.mFrm店舗選択)(Sub(f)
                                                              Dim clb = Find(Of CheckedListBox)(f)
                                                              clb.SetItemChecked(0, True)
                                                              clb.SetItemChecked(2, True)
                                                              Find(Of Button)(f, Function(b) b.Text = "確定").PerformClick()
                                                          End Sub)
                  frm.txtBiko.Focus()
                  frm.Sub店舗自由選択()
                  Assert.Equal("1,3", gstrSelectTenpo)
                  Assert.Equal("本店,郊外店,", frm.lblTenpoNM.Text)
              End Sub)
    End Sub

    ''' <summary>
    ''' With an empty third argument the department's own tax type comes back, and -1 comes back for
    ''' an unknown department. With "X", department 99 gives 1 and department 30 gives 2. A first
    ''' argument of 0 gives 1, while 3 with a blank string gives 3.
    ''' </summary>
    <Fact>
    Public Sub 仕入税区分は部門と仕入先の税区分から決まる()
        RunUi(Sub()
                  StartMain()
                  Assert.Equal(1, GetTAXKUBN(9, 20, ""))      '部門 20 の仕入税区分
                  Assert.Equal(0, GetTAXKUBN(9, 10, ""))
                  Assert.Equal(-1, GetTAXKUBN(9, 99, ""))     '部門なし
                  Assert.Equal(1, GetTAXKUBN(9, 99, "X"))
                  Assert.Equal(2, GetTAXKUBN(9, 30, "X"))     '2 はそのまま
                  Assert.Equal(1, GetTAXKUBN(0, 10, "X"))
                  Assert.Equal(3, GetTAXKUBN(3, 10, " "))
              End Sub)
    End Sub

End Class
