Option Strict Off

''' <summary>伝票ヘッダーの入力と担当者変更</summary>
Public Class HeaderTests

    ''' <summary>
    ''' Shift+F1 changes the person in charge. A first attempt fails on a wrong password, a reopened
    ''' search with the right password then succeeds, and the header and the global setting end up
    ''' showing person 2.
    ''' </summary>
    <Fact>
    Public Sub 担当者変更はパスワードを確かめてヘッダーに出す()
        RunUi(Sub()
                  Dim frm = StartMain()
                  ' This answer and the next four are queued before the single Shift+F1, in the
                  ' order the dialogs appear: search, wrong password, OK on a message box, search
                  ' again, right password.
                  PickMaster(2)
                  AnswerDialog(Of cls共通.mFrmPassWord)(Sub(f) f.mintPassWord = 1111)
                  AnswerMessage(DialogResult.OK)
                  '開き直した担当者検索で選び直す
                  Dim strName As String = ""
                  AnswerDialog(Of frmMASTER_GET.mfrmMASTER_GET)(Sub(f)
                                                                     ' The name is captured while the second search is
                                                                     ' open, which shows that the failed first attempt
                                                                     ' left the original name in the header.
                                                                     strName = frm.CntHP.mcntHP_NAME(9)
                                                                     f.mblnOutFlag = True
                                                                     f.mlngOutCD = 2
                                                                 End Sub)
                  AnswerDialog(Of cls共通.mFrmPassWord)(Sub(f) f.mintPassWord = 1234)
                  ' Shift is sent on its own before Shift+F1, the way it is pressed on a keyboard.
                  Key(frm, Keys.ShiftKey)
                  Key(frm, Keys.F1 Or Keys.Shift)
                  ' The wrong-password text is still the last message, so the successful retry
                  ' adds no message.
                  Assert.Equal("パスワードが違います。担当者入力できません", Messages.Last)
                  Assert.Equal("山田 太郎", strName)
                  ' The code is shown zero-padded to five digits.
                  Assert.Equal("00002", frm.CntHP.mcntHP_NAME(8))
                  Assert.Equal("佐藤 花子", frm.CntHP.mcntHP_NAME(9))
                  Assert.Equal(2L, glngIni担当者)
              End Sub)
    End Sub

    ''' <summary>
    ''' Validating store 2 shows its name. An empty slip number then takes the next value of the
    ''' KAKUDOUP_SEQ sequence, and after Enter the header locks and entry moves to the grid.
    ''' </summary>
    <Fact>
    Public Sub ヘッダーを入れて伝票番号のEnterで明細へ進む()
        RunUi(Sub()
                  Dim frm = StartMain()
                  frm.txtTenpo.Text = "2"
                  Validated(frm.txtTenpo)
                  Assert.Equal("駅前店", frm.lblTenpoNM.Text)
                  ' In PostgreSQL, nextval returns last_value itself while is_called is false and
                  ' last_value + 1 otherwise. This query predicts the number without using it up;
                  ' for example, a fresh sequence at 1 gives 1.
                  Dim lngNext = CLng(Sql("select last_value + case when is_called then 1 else 0 end from KAKUDOUP_SEQ"))
                  EnterSlipNo(frm, "")
                  Assert.Equal(lngNext.ToString, frm.txtDenp.Text)
                  ' Once the slip is open the store box is disabled, F12 becomes available, and
                  ' the grid holds one blank row that has the focus.
                  Assert.False(frm.txtTenpo.Enabled)
                  Assert.True(frm.CntFP.mcntFPintF_FUNC(12))
                  Assert.Equal(1, frm.mrsMeisai.RowCount)
                  Assert.True(frm.mrsMeisai.ContainsFocus)
                  Assert.Empty(Messages)
              End Sub)
    End Sub

    ''' <summary>コンボの一覧を開いて選び、閉じる（.NET のイベントの順）。閉じた直後の幅を返す</summary>
    Private Function fncPickCombo(ByVal cbo As ComboBox, ByVal intIndex As Integer) As Integer
        ' The protected ComboBox On... methods are called by reflection in the order WinForms
        ' raises these events when a user opens the list, picks an item and closes it.
        Dim subRaise = Sub(strEvent As String) GetType(ComboBox).GetMethod(strEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cbo, {EventArgs.Empty})
        subRaise("OnDropDown")
        cbo.SelectedIndex = intIndex
        subRaise("OnSelectionChangeCommitted")
        subRaise("OnDropDownClosed")
        ' The width is read right after the close and before Pump lets queued messages run, so the
        ' callers check that the width is already restored at that point.
        fncPickCombo = cbo.Width
        Pump(50)
    End Function

    <Fact>
    Public Sub 店舗と担当者のコンボで選ぶと名前が入りコンボの幅は元に戻る()
        RunUi(Sub()
                  Dim frm = StartMain()
                  Dim intTenpoWidth = frm.cboTenpo.Width
                  Dim intTantoWidth = frm.cboTanto.Width
                  ' Index 1 in both combos is code 2, which fills both the code box and the name
                  ' label.
                  Assert.Equal(intTenpoWidth, fncPickCombo(frm.cboTenpo, 1))
                  Assert.Equal(intTantoWidth, fncPickCombo(frm.cboTanto, 1))
                  Assert.Equal("2", frm.txtTenpo.Text)
                  Assert.Equal("駅前店", frm.lblTenpoNM.Text)
                  Assert.Equal("2", frm.txtTanto.Text)
                  Assert.Equal("佐藤 花子", frm.lblTantoNM.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub 未登録の店舗と空の項目と既存の伝票は明細へ進まない()
        ' Slip 9100 for today, store 1 and type 1 is inserted outside RunUi and removed in
        ' Finally, so the duplicate check has a row to find and the row is removed even if an
        ' assertion fails.
        Sql("insert into KAKUDOUP (KAISYA, S_DATE, TENPO, KUBN, DENP, GYO) values (1, " & Format(Today, "yyyyMMdd") & ", 1, 1, 9100, 1)")
        Try
            RunUi(Sub()
                      Dim frm = StartMain()
                      ' Store 9 is unknown, shows as 未登録 and blocks the move to the grid. The
                      ' later steps then run into an empty person and then an existing slip.
                      frm.txtTenpo.Text = "9"
                      Validated(frm.txtTenpo)
                      Assert.Equal("未登録", frm.lblTenpoNM.Text)
                      EnterSlipNo(frm, "9101")
                      Assert.Equal("店舗番号の登録がありません", Messages.Last)
                      ' The store is corrected without calling Validated, and the next error is
                      ' about the person, so the Enter check reads the store box itself.
                      frm.txtTenpo.Text = "1"
                      frm.txtTanto.Text = ""
                      EnterSlipNo(frm, "9101")
                      Assert.Equal("担当者の入力がありません", Messages.Last)
                      frm.txtTanto.Text = "1"
                      EnterSlipNo(frm, "9100")
                      Assert.Equal("既にこの伝票はあります。 処理を中止します。", Messages.Last)
                      ' After the duplicate is rejected no rows exist and the header stays
                      ' editable.
                      Assert.Equal(0, frm.mrsMeisai.RowCount)
                      Assert.True(frm.txtTenpo.Enabled)
                  End Sub)
        Finally
            Sql("delete from KAKUDOUP where DENP = 9100")
        End Try
    End Sub

    <Fact>
    Public Sub ロック日の範囲外の処理日付は受け付けない()
        ' A lock date is set, so a date inside the locked period is rejected with a message naming
        ' the allowed range, which starts the day after the lock date. Finally sets it back to 0
        ' for the other tests.
        Sql("update SYSTM set SIRLOCK = 20261130")
        Try
            RunUi(Sub()
                      Dim frm = StartMain()
                      frm.txtSDate.Text = "2026/11/15"
                      Validated(frm.txtSDate)
                      Assert.Equal("仕入ロック日 20261201 ～ 20261231以外は入力出来ません", Messages.Last)
                      ' Cleared so that the empty check covers only the second date, which is
                      ' inside the range.
                      Messages.Clear()
                      frm.txtSDate.Text = "2026/12/20"
                      Validated(frm.txtSDate)
                      Assert.Empty(Messages)
                  End Sub)
        Finally
            Sql("update SYSTM set SIRLOCK = 0")
        End Try
    End Sub

End Class
