Option Strict Off

''' <summary>明細入力</summary>
Public Class DetailTests

    ''' <summary>
    ''' Slip 9001 takes two products through the grid, checks each row's computed values and the
    ''' footer totals, and then F3 clears everything.
    ''' </summary>
    <Fact>
    Public Sub JANを二つ入れると行の値と合計が出る()
        RunUi(Sub()
                  Dim frm = StartMain()
                  EnterSlipNo(frm, "9001")
                  Assert.Equal(1, frm.mrsMeisai.RowCount)
                  TypeCell(frm, 0, "JAN", "4900000000016")
                  Assert.Equal("ブラウス 白 M", frm.mrsMeisai(0, "JAN_NM").Value)
                  Assert.Equal("BL-100", frm.mrsMeisai(0, "HINBAN").Value)
                  Assert.Equal("ホワイト", frm.mrsMeisai(0, "COLOR").Value)
                  Assert.Equal(5D, Cel(frm, 0, "KOSU"))               '在庫数が初期値
                  Assert.Equal(1050D, Cel(frm, 0, "DKIN_NEW"))        '標準原価 1500 × 70%
                  Assert.Equal(2250D, Cel(frm, 0, "NEBIKI_D"))        '(1500 - 1050) × 5
                  ' The valid JAN added a new blank row below it, so the grid now has two rows.
                  Assert.Equal(2, frm.mrsMeisai.RowCount)
                  TypeCell(frm, 0, "UKIN_NEW", "2500")
                  Assert.Equal(2500D, Cel(frm, 0, "NEBIKI_U"))        '(3000 - 2500) × 5
                  ' Row 1's quantity is typed as 1, which replaces the stock figure it starts
                  ' with.
                  TypeCell(frm, 1, "JAN", "4900000000030")
                  TypeCell(frm, 1, "KOSU", "1")
                  Assert.Equal(1800D, Cel(frm, 1, "NEBIKI_D"))        '(6000 - 4200) × 1
                  ' The footer quantity is 5 + 1 = 6 and the cost markdown total is 2,250 + 1,800
                  ' = 4,050. The selling-price total equals row 0's 2,500 alone, so row 1, whose
                  ' selling price was left untouched, adds nothing to it.
                  Assert.Equal("6", frm.lblTkosu.Text)
                  Assert.Equal("4,050", frm.lblTDkei.Text)
                  Assert.Equal("2,500", frm.lblTUkei.Text)
                  Assert.Empty(Messages)
                  'F3 中止で入力を消す
                  Key(frm, Keys.F3)
                  ' After F3 the grid has no rows at all, not even a blank one, and the totals are
                  ' back to 0.
                  Assert.Equal(0, frm.mrsMeisai.RowCount)
                  Assert.Equal("0", frm.lblTDkei.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub 登録のないJANと誤ったチェックデジットは受け付けない()
        RunUi(Sub()
                  Dim frm = StartMain()
                  EnterSlipNo(frm, "9002")
                  ' 4900000000054 passes the EAN-13 check digit but has no product record, and the
                  ' error keeps the cursor in the JAN cell.
                  TypeCell(frm, 0, "JAN", "4900000000054")
                  Assert.Equal(gstrMsg商品未登録, Messages.Last)
                  Assert.Equal("JAN", frm.mrsMeisai.CurrentCell.Name)
                  ' Only the last digit of the valid 4900000000016 is changed, to 7, which breaks
                  ' the check digit and gives a different message.
                  TypeCell(frm, 0, "JAN", "4900000000017")
                  Assert.Contains("チェックデジット", Messages.Last)
                  ' Neither rejected code added a row.
                  Assert.Equal(1, frm.mrsMeisai.RowCount)
              End Sub)
    End Sub

    <Fact>
    Public Sub 数量の範囲とタグコードを確かめ削除チェックの行は合計から外す()
        RunUi(Sub()
                  Dim frm = StartMain()
                  EnterSlipNo(frm, "9003")
                  TypeCell(frm, 0, "JAN", "4900000000016")
                  ' 10000 is refused, and only the fixed start of the message is checked.
                  TypeCell(frm, 0, "KOSU", "10000")
                  Assert.StartsWith("数量が大き過ぎます。", Messages.Last)
                  TypeCell(frm, 0, "KOSU", "2")
                  ' Tag 5 has no label record, while tag 1 does. The accepted label lands in
                  ' gudtMeisai(1) for grid row 0, so that array is indexed one above the grid row.
                  TypeCell(frm, 0, "TAG", "5")
                  Assert.Equal("このラベルコードは登録にありません。", Messages.Last)
                  TypeCell(frm, 0, "TAG", "1")
                  Assert.Equal(1, gudtMeisai(1).mintLABELNO)
                  ' This JAN has the same 1500/1050 cost pair and starts with a stock of 3.
                  TypeCell(frm, 1, "JAN", "4900000000023")
                  Assert.Equal("2,250", frm.lblTDkei.Text)             '(1500 - 1050) × (2 + 3)
                  ' Ticking the delete box on row 0 takes its 2 units out of both totals: 450 × 3
                  ' = 1,350.
                  ClickCell(frm, 0, "chkDelete")
                  Assert.Equal("3", frm.lblTkosu.Text)                 '2 行目の在庫数 3 だけ
                  Assert.Equal("1,350", frm.lblTDkei.Text)
                  'タグは 3 桁まで（桁が埋まったら次の数字は受け付けない）
                  Dim ed = EditCell(frm, 1, "TAG")
                  ' KeyPress gives True for a fourth digit after three digits and False for a
                  ' third digit, so True here means the key was refused.
                  ed.Text = "123"
                  Assert.True(KeyPress(ed, "4"c))
                  ed.Text = "12"
                  Assert.False(KeyPress(ed, "3"c))
              End Sub)
    End Sub

    <Fact>
    Public Sub Homeキーで商品とタグを一覧から選ぶ()
        RunUi(Sub()
                  Dim frm = StartMain()
                  EnterSlipNo(frm, "9004")
                  ' The product selection answer is set up before Home is pressed in the JAN cell.
                  ' It reports one chosen code, which then fills the row as if it had been typed.
                  AnswerDialog(Of frmSYOHN_SELECT.mFrmSYOHN_SELECT)(Sub(f)
                                                                         f.mblnOutFlag = True
                                                                         f.mudtOutSYOHN = {New frmSYOHN_SELECT.mFrmSYOHN_SELECT.udtOutSYOHN With {.lngCD = 4900000000030}}
                                                                     End Sub)
                  Key(EditCell(frm, 0, "JAN"), Keys.Home)
                  Assert.Equal("ジャケット 紺 L", frm.mrsMeisai(0, "JAN_NM").Value)
                  ' The label list answer picks the first entry and confirms with OK. The chosen
                  ' label is stored in gudtMeisai(1) and shows as 1 in the tag cell.
                  AnswerDialog(Of frmLabelList)(Sub(f)
                                                    f.lstLabel.SelectedIndex = 0
                                                    f.btnOK.PerformClick()
                                                End Sub)
                  Key(EditCell(frm, 0, "TAG"), Keys.Home)
                  Assert.Equal(1, gudtMeisai(1).mintLABELNO)
                  Assert.Equal(1D, Cel(frm, 0, "TAG"))
              End Sub)
    End Sub

    <Fact>
    Public Sub 端数処理と税込額()
        RunUi(Sub()
                  StartMain()
                  ' Mode 0 rounds half away from zero (1.235 to 1.24, -1.5 to -2), mode 1 cuts off
                  ' the extra digits (1.239 to 1.23) and mode 2 rounds up (1.231 to 1.24).
                  Assert.Equal(1.24D, fncRound(1.235D, 2, 0))
                  Assert.Equal(1.23D, fncRound(1.239D, 2, 1))
                  Assert.Equal(1.24D, fncRound(1.231D, 2, 2))
                  Assert.Equal(-2D, fncRound(-1.5D, 0, 0))
                  Dim blnErr As Boolean = False
                  ' The rate follows the date, not the 10 passed in. The later date gives 10
                  ' percent (1100) and the earlier one gives 8 percent (1080). The oldest date has
                  ' no rate, so the amount comes back untaxed and the ByRef error flag turns True.
                  Assert.Equal(1100D, fncGet税込額(1000D, 0, 10, 20261215, blnErr))
                  Assert.Equal(1080D, fncGet税込額(1000D, 0, 10, 20190930, blnErr))
                  Assert.False(blnErr)
                  Assert.Equal(1000D, fncGet税込額(1000D, 0, 10, 20000101, blnErr))
                  Assert.True(blnErr)
              End Sub)
    End Sub

End Class
