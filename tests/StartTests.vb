Option Strict Off

''' <summary>起動（ジョブ 1）</summary>
Public Class StartTests

    <Fact>
    Public Sub 起動すると店舗名と担当者名と本日が表示される()
        RunUi(Sub()
                  Dim frm = StartMain()
                  Assert.Equal("1", frm.txtTenpo.Text)
                  Assert.Equal("本店", frm.lblTenpoNM.Text)
                  Assert.Equal("山田 太郎", frm.lblTantoNM.Text)
                  Assert.Equal("1", frm.CntHP.mcntHP_NAME(8))
                  Assert.Equal("山田 太郎", frm.CntHP.mcntHP_NAME(9))
                  Assert.Equal("格下伝票入力", frm.CntHP.mcntHP_NAME(0))
                  Assert.Equal(Format(Today, "yyyy/MM/dd"), frm.txtSDate.Text)
                  Assert.Equal("70", frm.txt値引率.Text)
                  Assert.Empty(Messages)
              End Sub)
    End Sub

    <Fact>
    Public Sub 未登録の担当者で起動すると担当者未登録と担当者検索が出る()
        RunUi(Sub()
                  Dim blnSearch As Boolean = False
                  AnswerDialog(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(f)
                                                                     blnSearch = (f.mintInMaster = 0)
                                                                     f.mblnOutFlag = True
                                                                     f.mlngOutCD = 1
                                                                     f.mstrOutNM = "山田 太郎"
                                                                 End Sub)
                  Dim frm = StartMain("Xml担当者", "77")
                  Assert.True(blnSearch)
                  Assert.Equal("担当者未登録", frm.CntHP.mcntHP_NAME(9))
              End Sub)
    End Sub

End Class
