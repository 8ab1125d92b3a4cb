Option Strict Off
Imports System.IO

''' <summary>起動</summary>
Public Class StartTests

    ''' <summary>
    ''' Checks the state of the screen just after startup, and what happens when startup goes wrong:
    ''' the header values and default field values are shown, a missing screen definition stops the
    ''' program without an unhandled exception, and an unknown staff number leads through staff
    ''' search and password to the chosen staff member. The failing-start test runs a separate
    ''' process, because the program ends itself after its message. The other tests run in-process
    ''' through the UI driver.
    ''' </summary>
    <Fact>
    Public Sub 起動すると店舗名と担当者名と本日が表示される()
        RunUi(Sub()
                  Dim frm = StartMain()
                  Assert.Equal("1", frm.txtTenpo.Text)
                  Assert.Equal("本店", frm.lblTenpoNM.Text)
                  Assert.Equal("山田 太郎", frm.lblTantoNM.Text)
                  ' Header items 8 and 9 show the staff number and name, and item 0 shows the
                  ' screen title.
                  Assert.Equal("1", frm.CntHP.mcntHP_NAME(8))
                  Assert.Equal("山田 太郎", frm.CntHP.mcntHP_NAME(9))
                  Assert.Equal("格下伝票入力", frm.CntHP.mcntHP_NAME(0))
                  Assert.Equal(Format(Today, "yyyy/MM/dd"), frm.txtSDate.Text)
                  Assert.Equal("70", frm.txt値引率.Text)
                  Assert.Equal(100, gintMAX仕入伝票行)                    '仕入伝票行数（移動伝票行数は 50）
                  ' A normal start shows no message box.
                  Assert.Empty(Messages)
              End Sub)
    End Sub

    <Fact>
    Public Sub 画面定義が無いとエラーを出して止まり例外では落ちない()
        '画面定義の無い実行フォルダを作って別のプロセスで起動する（メッセージの後の End はプロセスを終える）
        Dim strFrom = AppDomain.CurrentDomain.BaseDirectory
        ' A folder left from an earlier run is removed, so no stale screen definition can let the
        ' program start normally.
        Dim strDir = Path.Combine(Path.GetTempPath(), "H0314MH_画面定義なし")
        If Directory.Exists(strDir) Then Directory.Delete(strDir, True)
        Directory.CreateDirectory(Path.Combine(strDir, "INI"))
        ' Only the binaries and the terminal setting are copied. The Label folder and the screen
        ' definition are left out.
        For Each strFile In Directory.GetFiles(strFrom, "*.dll").Concat(Directory.GetFiles(strFrom, "*.exe"))
            File.Copy(strFile, Path.Combine(strDir, Path.GetFileName(strFile)))
        Next
        Dim doc = XDocument.Load(Path.Combine(strFrom, "INI", "端末設定.xml"))
        ' Pointing the copy at the test database means the failure comes from the missing screen
        ' definition and not from the connection.
        doc.Root.Element("Xmlオラクル").Value = C_TEST_DB
        doc.Save(Path.Combine(strDir, "INI", "端末設定.xml"))
        Dim psi As New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(strDir, "H0314MH.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using prc = Diagnostics.Process.Start(psi)
            '「運用設定情報の取得エラー」のメッセージが閉じられるのを待ったままになる
            Dim blnExited = prc.WaitForExit(15000)
            If Not blnExited Then prc.Kill()
            ' The output is read after Kill, so the messages up to that point are still available
            ' to check for an exception.
            Dim strOut = prc.StandardOutput.ReadToEnd() & prc.StandardError.ReadToEnd()
            Assert.False(blnExited, strOut)
            Assert.DoesNotContain("Exception", strOut)
        End Using
    End Sub

    <Fact>
    Public Sub 未登録の担当者で起動すると担当者未登録と担当者検索が出て選んだ担当者になる()
        RunUi(Sub()
                  Dim strName As String = ""
                  ' Queued before StartMain because the staff search opens during startup. The
                  ' callback reads the header while the search is still open, which captures the
                  ' placeholder name shown at that moment.
                  AnswerDialog(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(f)
                                                                     strName = Application.OpenForms.OfType(Of frmH0314MH).First().CntHP.mcntHP_NAME(9)
                                                                     Assert.Equal(14, f.mintInMaster)
                                                                     f.mblnOutFlag = True
                                                                     ' Choosing staff code 2 is what later appears as the
                                                                     ' startup staff member.
                                                                     f.mlngOutCD = 2
                                                                 End Sub)
                  ' The password dialog follows the staff search. The answers are consumed in that
                  ' order.
                  AnswerDialog(Of cls共通.mFrmPassWord)(Sub(f) f.mintPassWord = 1234)
                  Dim frm = StartMain("Xml担当者", "77")
                  Assert.Equal("担当者未登録", strName)
                  Assert.Equal("佐藤 花子", frm.CntHP.mcntHP_NAME(9))
                  Assert.Equal(2L, glngIni担当者)
              End Sub)
    End Sub

End Class
