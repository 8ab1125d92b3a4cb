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
                  Assert.Equal(100, gintMAX仕入伝票行)                    '仕入伝票行数（移動伝票行数は 50）
                  Assert.Empty(Messages)
              End Sub)
    End Sub

    <Fact>
    Public Sub 未登録の担当者で起動すると担当者未登録と担当者検索が出て選んだ担当者になる()
        RunUi(Sub()
                  Dim strName As String = ""
                  AnswerDialog(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(f)
                                                                     strName = Application.OpenForms.OfType(Of frmH0314MH).First().CntHP.mcntHP_NAME(9)
                                                                     Assert.Equal(14, f.mintInMaster)
                                                                     f.mblnOutFlag = True
                                                                     f.mlngOutCD = 2
                                                                 End Sub)
                  AnswerDialog(Of cls共通.mFrmPassWord)(Sub(f) f.mintPassWord = 1234)
                  Dim frm = StartMain("Xml担当者", "77")
                  Assert.Equal("担当者未登録", strName)
                  Assert.Equal("佐藤 花子", frm.CntHP.mcntHP_NAME(9))
                  Assert.Equal(2L, glngIni担当者)
              End Sub)
    End Sub

End Class
