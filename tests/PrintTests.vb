Option Strict Off
Imports System.IO

''' <summary>印刷</summary>
Public Class PrintTests

    ''' <summary>
    ''' Joins the text of every item on every page of the preview into one space-separated string
    ''' for the Contains checks.
    ''' </summary>
    Private Function fncPageText(ByVal f As frmView) As String
        Return String.Join(" ", f.Viewer1.Document.Pages.SelectMany(Function(p) p.Items).Select(Function(i) i.Text))
    End Function

    Private Sub subCleanUp()
        ' Slips 9400 to 9499 and their tag rows belong to these tests. The cleanup runs before
        ' each test and again in Finally.
        Sql("delete from KAKUDOUP where DENP between 9400 and 9499; delete from TAGTR where SEQ between 9400 and 9499")
    End Sub

    <Fact>
    Public Sub 登録後の印刷で明細と合計を印刷する()
        subCleanUp()
        Dim strPdf = Path.Combine(Application.StartupPath, "PDF")
        ' The output folder is removed first so that Assert.Single sees only the file written by
        ' this run.
        If Directory.Exists(strPdf) Then Directory.Delete(strPdf, True)
        Try
            RunUi(Sub()
                      Dim frm = StartMain()
                      Dim strText As String = ""
                      EnterSlipNo(frm, "9401")
                      TypeCell(frm, 0, "JAN", "4900000000016")
                      TypeCell(frm, 0, "KOSU", "2")
                      TypeCell(frm, 1, "JAN", "4900000000030")
                      TypeCell(frm, 1, "KOSU", "1")
                      ' The answers are queued before F12: Yes to the print question, then the
                      ' preview, whose text is captured before its print button is pressed.
                      AnswerMessage(DialogResult.Yes)                          '伝票を印刷しますか？
                      AnswerDialog(Of frmView)(Sub(f)
                                                   strText = fncPageText(f)
                                                   f.btnPrint.PerformClick()
                                               End Sub)
                      Key(frm, Keys.F12)
                      Assert.Contains("格下伝票", strText)
                      Assert.Contains("ブラウス 白 M", strText)
                      Assert.Contains("ジャケット 紺 L", strText)
                      Assert.Contains("2,700", strText)                       '原価格下 (1500-1050)×2 + (6000-4200)×1
                      ' Printing leaves exactly one rptSITZ_*.txt file in the PDF folder, and that
                      ' file holds the jacket's name.
                      Assert.Single(Directory.GetFiles(strPdf, "rptSITZ_*.txt"))
                      Assert.Contains("ジャケット 紺 L", File.ReadAllText(Directory.GetFiles(strPdf)(0)))
                  End Sub)
        Finally
            subCleanUp()
        End Try
    End Sub

    <Fact>
    Public Sub 商品の無い行も印刷し行の無い伝票は印刷しない()
        subCleanUp()
        ' Slip 9402 is stored directly with two rows: an unregistered JAN with quantity 7 and the
        ' blouse with quantity 1.
        Sql("insert into KAKUDOUP (KAISYA, S_DATE, TENPO, KUBN, DENP, GYO, JAN, KOSU) values (1, " & Format(Today, "yyyyMMdd") & ", 1, 1, 9402, 1, 4900000000054, 7)" &
            ", (1, " & Format(Today, "yyyyMMdd") & ", 1, 1, 9402, 2, 4900000000016, 1)")
        '店舗別商品マスターなし: 商品名は本部（店舗 0）の行から
        Sql("update SNAME set VALUE1 = 0 where MAIN = 999 and SUB = 40")
        Try
            RunUi(Sub()
                      Dim frm = StartMain()
                      Dim strText As String = ""
                      Dim intLines As Integer = 0
                      ' F7 is pressed before the slip number. Entering the stored slip then opens
                      ' the preview, which is left with its back button before F9.
                      Key(frm, Keys.F7)
                      EnterSlipNo(frm, "9402")
                      AnswerDialog(Of frmView)(Sub(f)
                                                   strText = fncPageText(f)
                                                   intLines = gdtbPrint.Rows.Count
                                                   f.btnBack.PerformClick()
                                               End Sub)
                      Key(frm, Keys.F9)
                      Assert.Equal(2, intLines)
                      ' The row without a product still prints, with a single space as its name,
                      ' while the registered row takes the head-office name.
                      Assert.Equal(" ", gdtbPrint.Rows(0)("JAN_NM"))
                      Assert.Equal("ブラウス 白 M 本部", gdtbPrint.Rows(1)("JAN_NM"))
                      Assert.Contains("4900000000054", strText)

                      ' Pointing the key at slip 9499, which has no rows, makes fncPrint return
                      ' False and show its no-slip message.
                      gobjKAKUDOUP.mudtKEY.mintDENP = 9499
                      Assert.False(fncPrint(frm.CntFP, fncMakeNowSQL()))
                      Assert.Equal("印刷する伝票はありません。", Messages.Last)
                  End Sub)
        Finally
            ' Restores the store-master setting changed above, then removes the test rows.
            Sql("update SNAME set VALUE1 = 1 where MAIN = 999 and SUB = 40")
            subCleanUp()
        End Try
    End Sub

End Class
