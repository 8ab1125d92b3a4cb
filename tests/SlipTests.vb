Option Strict Off

''' <summary>新規登録、変更、削除、新規・中止</summary>
Public Class SlipTests

    ''' <summary>
    ''' Drives the slip entry screen through new registration, change, deletion, recall errors and
    ''' the change password, then checks the stored rows in KAKUDOUP and TAGTR directly. Each test
    ''' queues dialog answers before pressing the key that opens the dialog, because the driver
    ''' answers modal screens in the order they were queued. The slip numbers stay between 9200 and
    ''' 9299 so that subCleanUp can clear them before and after each run. The processing date is
    ''' today's date as yyyyMMdd, and the recall dialog is filled with the same value.
    ''' </summary>
    Private ReadOnly mstrToday As String = Format(Today, "yyyyMMdd")

    ''' <summary>
    ''' Returns the detail lines as "GYO:JAN:KOSU" joined by commas in line order, for example
    ''' "1:4900000000016:3,2:4900000000030:1". The default filter gives the lines that are not
    ''' deleted. Passing "DELDATE &gt; 0" gives the deleted lines, which stay in the table. The
    ''' leading "" &amp; makes the result a string, so a slip with no matching lines compares equal
    ''' to "".
    ''' </summary>
    Private Function fncRows(ByVal intDenp As Integer, Optional ByVal strWhere As String = "DELDATE = 0") As String
        Return "" & Sql("select string_agg(GYO || ':' || JAN || ':' || KOSU::int, ',' order by GYO) from KAKUDOUP where DENP = " & intDenp & " and " & strWhere)
    End Function

    ''' <summary>
    ''' Queues the answer for the slip lookup dialog. It returns store 1, the given slip number,
    ''' today as an integer date and the kubun, which defaults to 1. It must be called before the
    ''' F11 key that opens the dialog.
    ''' </summary>
    Private Sub subPickSlip(ByVal intDenp As Integer, Optional ByVal intKubn As Integer = 1)
        AnswerDialog(Of frmSK_DENP_GET.mFrmSK_DENP_GET)(Sub(f)
                                                             f.gblnOutFlag = True
                                                             f.gintOut店舗 = 1
                                                             f.gintOut伝票番号 = intDenp
                                                             f.gintOut処理日付 = CInt(mstrToday)
                                                             f.gintOut区分 = intKubn
                                                         End Sub)
    End Sub

    Private Sub subCleanUp()
        ' Covers every slip number these tests use, including the missing 9299, and clears the
        ' TAGTR rows that share those numbers.
        Sql("delete from KAKUDOUP where DENP between 9200 and 9299; delete from TAGTR where SEQ between 9200 and 9299")
    End Sub

    <Fact>
    Public Sub 新規登録し変更して削除する()
        subCleanUp()
        Try
            RunUi(Sub()
                      Dim frm = StartMain()
                      '新規：担当者は欄の 2、2 行目は取消チェックで登録しない
                      frm.txtTanto.Text = "2"
                      EnterSlipNo(frm, "9201")
                      TypeCell(frm, 0, "JAN", "4900000000016")
                      TypeCell(frm, 0, "KOSU", "2")
                      TypeCell(frm, 0, "TAG", "1")
                      TypeCell(frm, 0, "MAISU", "2")
                      TypeCell(frm, 1, "JAN", "4900000000023")
                      ClickCell(frm, 1, "chkDelete")
                      frm.txtBiko.Text = "冬物"
                      ' The print prompt opens inside the F12 handling, so its No answer is queued
                      ' first.
                      AnswerMessage(DialogResult.No)                          '伝票を印刷しますか？
                      Key(frm, Keys.F12)
                      ' The recorded message text includes the trailing full-width space.
                      Assert.Equal("伝票を印刷しますか？　", Messages.Last)
                      Assert.Equal("伝票番号 :   9201 を新規登録しました。", frm.CntFP.mcntFPstrMsg)
                      ' After registration the detail grid is emptied for the next slip.
                      Assert.Equal(0, frm.mrsMeisai.RowCount)
                      Assert.Equal("1:4900000000016:2", fncRows(9201))
                      Assert.Equal("冬物:2", Sql("select MEMO || ':' || TANTOO from KAKUDOUP where DENP = 9201"))
                      Assert.Equal("1:2", Sql("select LABELNO || ':' || KOSU::int from TAGTR where SEQ = 9201 and GYO = 1"))

                      '変更：F11 で呼び出し、数量を直して行を足す
                      Key(frm, Keys.F7)
                      Assert.Equal(gstr変更処理, frm.lbl処理区分.Text)
                      subPickSlip(9201)
                      Key(frm, Keys.F11)
                      ' The one saved line plus one further grid row.
                      Assert.Equal(2, frm.mrsMeisai.RowCount)
                      Assert.Equal(1D, Cel(frm, 0, "TAG"))
                      Assert.Equal(2D, Cel(frm, 0, "MAISU"))
                      Assert.Equal("冬物", frm.txtBiko.Text)
                      Assert.Equal("2 佐藤 花子", frm.txtTanto.Text & " " & frm.lblTantoNM.Text)
                      TypeCell(frm, 0, "KOSU", "3")
                      TypeCell(frm, 1, "JAN", "4900000000030")
                      TypeCell(frm, 1, "KOSU", "1")
                      Key(frm, Keys.F12)
                      Assert.Equal("伝票番号 :   9201 を変更登録しました。", frm.CntFP.mcntFPstrMsg)
                      Assert.Equal("1:4900000000016:3,2:4900000000030:1", fncRows(9201))

                      '変更：伝票番号の Enter で呼び出し、1 行目を削除して行を足す（行番号は使った最大の次）
                      EnterSlipNo(frm, "9201")
                      ClickCell(frm, 0, "chkDelete")
                      TypeCell(frm, 2, "JAN", "4900000000047")
                      TypeCell(frm, 2, "KOSU", "4")
                      Key(frm, Keys.F12)
                      Assert.Equal("2:4900000000030:1,3:4900000000047:4", fncRows(9201))
                      ' The deleted line is only marked with DELDATE and keeps its last quantity.
                      Assert.Equal("1:4900000000016:3", fncRows(9201, "DELDATE > 0"))

                      '削除
                      Key(frm, Keys.F8)
                      EnterSlipNo(frm, "9201")
                      Assert.Equal(2, frm.mrsMeisai.RowCount - 1)
                      Key(frm, Keys.F12)
                      Assert.Equal("伝票番号 :   9201 を削除しました。", frm.CntFP.mcntFPstrMsg)
                      Assert.Equal("", fncRows(9201))
                      ' Deletion also removes the label rows, not just marks them.
                      Assert.Equal(0L, CLng(Sql("select count(*) from TAGTR where SEQ = 9201")))

                      'F6 で新規に戻る
                      Key(frm, Keys.F6)
                      Assert.Equal(gstr新規処理, frm.lbl処理区分.Text)
                  End Sub)
        Finally
            subCleanUp()
        End Try
    End Sub

    <Fact>
    Public Sub 無い伝票と区分違いは呼び出せず実行済の伝票は編集できない()
        subCleanUp()
        ' The seeded row matches the defaults of subPickSlip (today, store 1, kubun 1). Only
        ' JIKKOU = 1 distinguishes it, so the executed-slip guard is what gets tested.
        Sql("insert into KAKUDOUP (KAISYA, S_DATE, TENPO, KUBN, DENP, GYO, JAN, KOSU, JIKKOU) values (1, " & mstrToday & ", 1, 1, 9202, 1, 4900000000016, 1, 1)")
        Try
            RunUi(Sub()
                      Dim frm = StartMain()
                      Key(frm, Keys.F7)
                      ' 9299 is inside the cleaned range, so it is certain to be absent.
                      EnterSlipNo(frm, "9299")
                      Assert.Equal("この伝票は在りません。 処理を中止します", Messages.Last)
                      subPickSlip(9202, 2)
                      Key(frm, Keys.F11)
                      ' A kubun 2 pick is rejected before anything is loaded into the grid.
                      Assert.StartsWith("値引（区分 2）及び 格上（区分 5）の伝票は参照出来ません。", Messages.Last)
                      Assert.Equal(0, frm.mrsMeisai.RowCount)
                      subPickSlip(9202)
                      Key(frm, Keys.F11)
                      Assert.Equal("実行済のデータは編集出来ません。", Messages.Last)
                      Assert.False(frm.mrsMeisai.Enabled)
                      ' Both the grid and function key 12 are disabled, so an executed slip cannot
                      ' be saved.
                      Assert.False(frm.CntFP.mcntFPintF_FUNC(12))
                  End Sub)
        Finally
            subCleanUp()
        End Try
    End Sub

    <Fact>
    Public Sub 変更と削除はパスワードが違えば新規のまま()
        RunUi(Sub()
                  ' Turns on the password check for change mode through the terminal setting.
                  Dim frm = StartMain("Xml伝票変更Pass", "1")
                  ' A refused password leaves the screen in new mode. Each F7 needs its own queued
                  ' answer.
                  AnswerDialog(Of FrmPassWard.frmPassW)(Sub(f) f.DialogResult = DialogResult.No)
                  Key(frm, Keys.F7)
                  Assert.Equal(gstr新規処理, frm.lbl処理区分.Text)
                  AnswerDialog(Of FrmPassWard.frmPassW)(Sub(f) f.DialogResult = DialogResult.Yes)
                  Key(frm, Keys.F7)
                  Assert.Equal(gstr変更処理, frm.lbl処理区分.Text)
              End Sub)
    End Sub

End Class
