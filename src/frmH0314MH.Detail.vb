' Keeps the MultiRow detail grid mrsMeisai and the 1-based array gudtMeisai in step, with grid row
' r always read from and written to gudtMeisai(r + 1). A value typed into a cell is checked in
' CellValidating by fncCheckSet_MrsValue, which stores accepted values in the array and, for a JAN
' code, loads the product master through gobjSYOHN and subSet_MeisaiArray. After an accepted
' change, subDisp_MeisaiArray redraws the derived cost and price columns and subTotal_Mrs
' recomputes totals. Home or double-click in the JAN or TAG cell opens a picker through
' fncShowMaster. subDisp_MrsGrid fills the whole grid from rows already in the array, and
' CellEnter puts a hint for the current cell in the status area.
Imports GrapeCity.Win.MultiRow

Partial Public Class frmH0314MH
    Inherits System.Windows.Forms.Form

    Private Sub txtSDate_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSDate.KeyDown
        '日付欄でキーが押された場合、カレンダーを表示する
        'Homeキーの場合のみ、カレンダーを表示
        If e.KeyCode = keys.Home Then
            ' Only the Home key opens the calendar, and focus moves on to txtDenp only when
            ' subShowCalendar returns True.
            If subShowCalendar(sender, Me) Then txtDenp.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The delete check is flipped here by hand rather than left to the cell, and totals are
    ''' recomputed right after each flip.
    ''' </summary>
    Private Sub mrsMeisai_CellContentClick(sender As Object, e As GrapeCity.Win.MultiRow.CellEventArgs) Handles mrsMeisai.CellContentClick
        Dim vintRow As Integer
        Dim vstrCellName As String

        'クリック位置の取得
        vintRow = e.RowIndex
        vstrCellName = e.CellName

        '削除チェックボックスの場合
        If vstrCellName = "chkDelete" Then
            'チェックの更新
            If CInt(mrsMeisai.Item(vintRow, "chkDelete").Value) = 0 Then
                mrsMeisai.Item(vintRow, "chkDelete").Value = 1
            Else
                mrsMeisai.Item(vintRow, "chkDelete").Value = 0
            End If
            Call subTotal_Mrs() 'Subtotalセット
        End If

    End Sub

    Private Sub mrsMeisai_CellEnter(sender As Object, e As GrapeCity.Win.MultiRow.CellEventArgs) Handles mrsMeisai.CellEnter
        'セル移動時、ステータス表示を行う
        Select Case mrsMeisai.CurrentCell.Name
            Case "JAN"
                CntFP.mcntFPstrMsg = "商品コードを入力して下さい。 Homeｷｰ 又は ﾀﾞﾌﾞﾙｸﾘｯｸ で商品検索"
            Case "KOSU"
                CntFP.mcntFPstrMsg = "数量を入力してください"
            Case "DKIN_NEW"
                CntFP.mcntFPstrMsg = "新しい原単価を確認、入力してください"
            Case "UKIN_NEW"
                CntFP.mcntFPstrMsg = "新しい売単価を確認、入力してください"
            Case "TAG"
                CntFP.mcntFPstrMsg = "タグ種別コードを入力して下さい。 Homeｷｰ 又は ﾀﾞﾌﾞﾙｸﾘｯｸ で一覧"
            Case "MAISU"
                CntFP.mcntFPstrMsg = "タグの印刷枚数を確認、入力して下さい。"
            Case "chkDelete"
                ' In new-entry mode a checked row is not registered at all; in other modes the
                ' check marks an existing row for deletion, so the hint differs.
                If genmMode = 処理Mode.新規 Then
                    CntFP.mcntFPstrMsg = "この行を取り消す（登録しない）場合、チェックして下さい"
                Else
                    CntFP.mcntFPstrMsg = "この行を削除する場合、チェックして下さい"
                End If
        End Select
        CntFP.cntsubFP_Disp(5)
    End Sub

    Private Sub EditingControl_KeyDown(sender As Object, e As KeyEventArgs)
        ' Arrow keys are left to the grid untouched; only Home does anything here, and only when a
        ' row is current.
        If Me.mrsMeisai.CurrentRow Is Nothing Then Exit Sub

        Select Case e.KeyCode
            Case Keys.Left, Keys.Right, Keys.Up, Keys.Down
                Exit Sub
            Case Keys.Home
                ' A result of 0 or more counts as a selection, so the key is consumed and the row
                ' and totals are redrawn; a TAG result of 0 also passes this test.
                If 0 <= fncShowMaster(sender, False) Then
                    e.Handled = True
                    Call subDisp_MeisaiArray(Me.mrsMeisai.CurrentRow.Index)
                    Call subTotal_Mrs()
                End If
        End Select
    End Sub
    Private Sub EditingControl_DoubleClick(sender As Object, e As EventArgs)
        ' Same path as the Home key, with no current-row check before CurrentRow.Index is read.
        If 0 <= fncShowMaster(sender, True) Then
            Call subDisp_MeisaiArray(Me.mrsMeisai.CurrentRow.Index)
            Call subTotal_Mrs()
        End If
    End Sub
    ''' <summary>
    ''' Returns 0 when the grid has no rows or a product was picked, -1 when the product picker is
    ''' closed without a choice or the cell is neither JAN nor TAG, and the picked label number for
    ''' TAG.
    ''' </summary>
    Private Function fncShowMaster(ByRef sender As Object, ByVal blnDoubleClick As Boolean) As Integer
        Dim ret As Integer = 0

        Dim intRow As Integer
        Dim intFuncEndCode As Integer = -1
        ' An empty grid returns 0, which both callers treat as success.
        If Me.mrsMeisai.RowCount <= 0 Then Return ret

        intRow = Me.mrsMeisai.CurrentRow.Index

        With Me.mrsMeisai
            Select Case .CurrentCell.Name
                Case "JAN"
                    'JANマスター表示
                    Dim frmMST As New frmSYOHN_SELECT.mFrmSYOHN_SELECT
                    With frmMST
                        .CommDB = gobjCommDB
                        .mintInKaisya = gintIni会社
                        ' Val turns the shop text into a number, giving 0 when the text does not
                        ' start with digits.
                        .mintInTENPO = Val(txtTenpo.Text)
                        .mblnMultiSelect = False
                        .mbln初期表示 = False
                        .mblnTaxMode = True
                        .mintSyohnTenpoLock = gintSyohnTenpoLock
                    End With
                    frmMST.ShowDialog()
                    Me.Refresh()
                    If frmMST.mblnOutFlag = True Then
                        'マスターで選択したコードを設定
                        DirectCast(sender, NumericUpDownEditingControl).Value = frmMST.mudtOutSYOHN(0).lngCD
                        SelectionActions.MoveToNextCell.Execute(mrsMeisai)
                        intFuncEndCode = 0
                    End If
                    Return intFuncEndCode

                Case "TAG"
                    My.Forms.frmLabelList.ShowDialog()
                    Me.Refresh()
                    ' Only a positive label number counts as a choice; the value is returned
                    ' either way.
                    If 0 < My.Forms.frmLabelList.gintOutLabel Then
                        'マスターで選択したコードを設定
                        DirectCast(sender, NumericUpDownEditingControl).Value = My.Forms.frmLabelList.gintOutLabel
                        SelectionActions.MoveToNextCell.Execute(mrsMeisai)
                    End If
                    Return My.Forms.frmLabelList.gintOutLabel

                Case Else
                    Return -1
            End Select
        End With
        Return ret
    End Function

    Private Sub mrsMeisai_CellValidating(sender As Object, e As GrapeCity.Win.MultiRow.CellValidatingEventArgs) Handles mrsMeisai.CellValidating
        Dim intMRow As Integer
        Dim intFuncEndCode As Integer   '0=正常 、　-1=エラー

        ' The row is captured before validation because a JAN entry on the last row can add a new
        ' row.
        intMRow = mrsMeisai.CurrentRow.Index
        intFuncEndCode = fncCheckSet_MrsValue(sender, e)
        If intFuncEndCode = 0 Then
            Me.mrsMeisai.EndEdit()
            Call subDisp_MeisaiArray(intMRow)
            Call subTotal_Mrs()
        Else
            ' When mblnChk_Cancel is True the failed value does not hold the focus, so the user
            ' can leave the cell.
            If mblnChk_Cancel = False Then e.Cancel = True : mrsMeisai.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each accepted cell value is written to gudtMeisai(row + 1); a rejected value returns -1 and,
    ''' unless mblnChk_Cancel is set, shows a message where one exists.
    ''' </summary>
    Private Function fncCheckSet_MrsValue(ByVal sender As Object, ByVal e As GrapeCity.Win.MultiRow.CellValidatingEventArgs) As Integer
        'チェック及び、チェックＯＫな場合、グリッドから画面変数へ転送
        '戻り値　0=ＯＫ else NG
        Dim intMRow As Integer
        Dim strCellValue As String
        Dim strRet As String
        Dim decWork As Decimal
        Dim intJAN As Integer
        Dim intWork As Integer
        Dim vstrLineData As String

        intMRow = mrsMeisai.CurrentRow.Index
        strCellValue = Trim(e.FormattedValue)
        strRet = ""

        '変数の拡張
        If gudtMeisai.Length <= mrsMeisai.RowCount Then
            ReDim Preserve gudtMeisai(mrsMeisai.RowCount + 5)
        End If

        Select Case mrsMeisai.CurrentCell.Name
            Case "JAN"
                ' A blank or zero code is allowed only on the last, empty entry row; on any other
                ' row it is rejected, so an entered code cannot be cleared.
                If Val(strCellValue) = 0 Then
                    If intMRow = mrsMeisai.RowCount - 1 Then
                        Return 0
                    Else
                        Return -1
                    End If
                End If
                intJAN = fncCheckJAN_Tool(strCellValue, mblnChk_Cancel)
                If intJAN < 0 Then
                    Return -1
                Else
                    ' Re-entering the stored code is accepted without reading the master again, so
                    ' prices already edited on the row are kept.
                    If gudtMeisai(intMRow + 1).mlngJAN = CLng(Val(strCellValue)) Then Return 0
                    strRet = fncCell_JAN(intMRow, Val(strCellValue))
                    ' The supplier-mismatch message is rejected without a message box here; any
                    ' other non-empty text, such as the not-registered message, is shown.
                    If strRet = gstrMsg仕入先不一致 Then
                        Return -1
                    ElseIf strRet <> "" Then
                        If mblnChk_Cancel = False Then
                            Call MessageBox.Show(strRet, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                        Return -1
                    Else
                        ' A valid code on the last row adds a fresh empty row for the next entry.
                        If intMRow + 1 = mrsMeisai.RowCount Then
                            mrsMeisai.RowCount += 1
                        End If
                    End If
                End If

            Case "KOSU"
                decWork = Val(strCellValue)
                ' Quantities must lie within -9999.99 to 9999.99; for example 10000 is rejected
                ' with a message.
                If mblnChk_Cancel = False AndAlso (decWork < -9999.99 Or 9999.99 < decWork) Then
                    strRet = "数量が大き過ぎます。  " & strCellValue
                    Call MessageBox.Show(strRet, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return -1
                End If
                gudtMeisai(intMRow + 1).mdecKOSU = decWork

            Case "DKIN_NEW"
                ' New cost and new price are passed on without a range check; the called routines
                ' derive the tax-included and standard values.
                subCell_DKIN_NEW(intMRow, Val(strCellValue))

            Case "UKIN_NEW"
                subCell_UKIN_NEW(intMRow, Val(strCellValue))

            Case "TAG"
                intWork = Val(strCellValue)
                ' Zero clears the row's label.
                If intWork = 0 Then
                    gudtMeisai(intMRow + 1).mintLABELNO = 0
                    Return 0
                End If
                ' Any other code must equal the number Val reads from the start of a line in
                ' glstLayOut; the first match is stored.
                For Each vstrLineData In glstLayOut
                    If 0 < intWork AndAlso intWork = CInt(Val(Trim(vstrLineData))) Then
                        gudtMeisai(intMRow + 1).mintLABELNO = intWork
                        Return 0
                    End If
                Next
                strRet = "このラベルコードは登録にありません。"
                If mblnChk_Cancel = False Then
                    Call MessageBox.Show(strRet, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                Return -1

            Case "MAISU"
                ' The tag count is stored as typed, with no check.
                gudtMeisai(intMRow + 1).mdecTAGKOSU = Val(strCellValue)

        End Select

        Return 0

    End Function

    ''' <summary>
    ''' Looks up one product by company, shop and code; it succeeds only if the record is found and
    ''' its delete date is 0, and then copies it into the row.
    ''' </summary>
    Private Function fncCell_JAN(ByVal intMRow As Integer, ByVal lngJAN As Long) As String
        Dim intTenpo As Integer
        Dim strRet As String

        strRet = ""

        intTenpo = fncCheck_CInt(txtTenpo.Text)
        '商品データ追加・・商品マスター
        With gobjSYOHN
            ' The one-element array is the search key that fnc商品_get reads and fills.
            ReDim .mudtSYOHN(0)
            With .mudtSYOHN(0)
                .mintKAISYA = gintIni会社
                .mintTENPO = intTenpo
                .mlngCD = lngJAN
            End With
            ' And does not short-circuit, so mintDELDATE is read even when the lookup fails.
            If .fnc商品_get() And .mudtSYOHN(0).mintDELDATE = 0 Then
            Else
                Return gstrMsg商品未登録
            End If
            '検索値格納
            Call subSet_MeisaiArray(intMRow, .mudtSYOHN(0))
        End With

        Return ""
    End Function

    ''' <summary>
    ''' Recomputes the new cost's tax-included amount and the standard cost, which is the new cost
    ''' minus mdecBUDUMI_KIN.
    ''' </summary>
    Private Sub subCell_DKIN_NEW(ByVal intMRow As Integer, ByVal decDKINN As Decimal)
        Dim intGyo As Integer
        Dim intSDate As Integer

        intGyo = intMRow + 1
        intSDate = fncCheck_CInt(txtSDate.Text)

        With gudtMeisai(intGyo)
            ' An unchanged value returns at once, so derived values are not recomputed.
            If .mdecDKIN_N = decDKINN Then Exit Sub
            .mdecDKIN_N = decDKINN
            .mdecDKINS_N = fncGet税込額(.mdecDKIN_N, gint端数処理, .mintBUMON, intSDate)
            .mdecSDKIN_N = decDKINN - .mdecBUDUMI_KIN        'New後標準原価
            .mdecSDKINS_N = fncGet税込額(.mdecSDKIN_N, gint端数処理, .mintBUMON, intSDate)

            ' If the standard cost is not positive, all four new cost values become 0. For
            ' example, cost 100 with mdecBUDUMI_KIN 120 gives -20, so the cell shows 0 after
            ' redisplay.
            If .mdecSDKIN_N <= 0 Then
                .mdecDKIN_N = 0    'New後原価
                .mdecDKINS_N = 0   'New後原単価キー
                .mdecSDKIN_N = 0   'New後標準原価
                .mdecSDKINS_N = 0  'New後標準原単価キー
                Exit Sub
            End If
        End With

    End Sub

    ''' <summary>
    ''' Stores the new selling price and its tax-included amount for the row, returning early when
    ''' the price is unchanged.
    ''' </summary>
    Private Sub subCell_UKIN_NEW(ByVal intMRow As Integer, ByVal decUKINN As Decimal)
        Dim intGyo As Integer
        Dim intSDate As Integer
        Dim dec値引率退避 As Decimal

        intGyo = intMRow + 1
        intSDate = fncCheck_CInt(txtSDate.Text)

        With gudtMeisai(intGyo)
            If .mdecUKIN_N = decUKINN Then Exit Sub
            .mdecUKIN_N = decUKINN
            .mdecUKINS_N = fncGet税込額(.mdecUKIN_N, gint端数処理, .mintBUMON, intSDate)
        End With

        ' CDec throws when the rate text is not numeric.
        dec値引率退避 = CDec(Me.txt値引率.Text)
        If bln掛率は新売価 = True AndAlso 0 < dec値引率退避 Then
        End If
    End Sub

    ''' <summary>
    ''' Copies the looked-up product into row intMRow + 1, derives the new cost and price from the
    ''' discount rate in txt値引率, and writes the descriptive cells to the grid.
    ''' </summary>
    Private Sub subSet_MeisaiArray(ByVal intMRow As Integer, ByVal udtSYOHN As clsSYOHN.mclsSYOHN.Data)
        Dim decNebiki値引率 As Decimal
        Dim intSDate As Integer
        Dim blnエラーコード As Boolean

        '値引率
        decNebiki値引率 = CDec(txt値引率.Text)
        '営業日付
        intSDate = fncCheck_CInt(txtSDate.Text)
        blnエラーコード = False

        With gudtMeisai(intMRow + 1)
            .mlngJAN = udtSYOHN.mlngCD             'ＪＡＮ
            .mintBUMON = udtSYOHN.mintBUMON         '部門コード
            .mintSIIRE = udtSYOHN.mintSIIRE         '仕入先コード
            .mintMAKER = udtSYOHN.mintMAKER         'ﾒｰｶｰ
            .mstrHINBAN = "" & udtSYOHN.mstrHINBAN
            .mstrCOLOR = "" & udtSYOHN.mstrCOLOR
            .mstrSSIZE = "" & udtSYOHN.mstrSSIZE
            ' When these flags are False, color and size names come from the lookup tables by
            ' number instead of the product's own text.
            If gblnColorNameType = False Then .mstrCOLOR = fncGetNM_MyTable(gdtbColor, udtSYOHN.mintCOLONO)
            If gblnSizeNameType = False Then .mstrSSIZE = fncGetNM_MyTable(gdtbSIZE, udtSYOHN.mintSIZENO)
            .mintCOLONO = udtSYOHN.mintCOLONO         'ｶﾗｰ№
            .mintSIZENO = udtSYOHN.mintSIZENO         'ｻｲｽﾞ№
            .mintKISETU = udtSYOHN.mintKISETU

            ' Quantity is defaulted from the product's mdecZKOSU only when the row has none, so a
            ' typed quantity survives a code change.
            If .mdecKOSU = 0 Then
                .mdecKOSU = udtSYOHN.mdecZKOSU
                mrsMeisai.Item(intMRow, "KOSU").Value = .mdecKOSU
            End If

            '原単価
            .mdecDKIN_O = udtSYOHN.mdecDKIN            '原単価 旧原単価
            .mdecDKINS_O = udtSYOHN.mdecDKINS          '原単価 旧原単価
            '旧標準原単価　チェックは現在なし
            If udtSYOHN.mdecSDKIN <> 0 Then
                .mdecDKIN_N = fncRound(udtSYOHN.mdecSDKIN * decNebiki値引率 / 100, 2, gintRound原価) + udtSYOHN.mdecBUDUMI_KIN
                .mdecDKINS_N = fncGet税込額(.mdecDKIN_N, gint端数処理, .mintBUMON, intSDate, blnエラーコード)
            Else
                .mdecDKIN_N = 0 'New後原価
                .mdecDKINS_N = 0 'New後原単価キー
            End If

            '売単価
            .mdecUKIN_O = udtSYOHN.mdecUKIN            '売単価
            .mdecUKIN_N = udtSYOHN.mdecUKIN            '売単価
            .mdecUKINS_O = udtSYOHN.mdecUKINS
            .mdecUKINS_N = udtSYOHN.mdecUKINS          ' New 売単価キー
            ' With a rate of 0 the new cost stays equal to the old cost and the new price is
            ' cleared to 0.
            If decNebiki値引率 = 0 Then
                .mdecDKIN_N = .mdecDKIN_O  ' 新原単価
                .mdecDKINS_N = .mdecDKINS_O ' 新原単価
                .mdecUKIN_N = 0  ' 新売単価
                .mdecUKINS_N = 0 ' 新売単価キー
            End If

            '値下額
            .mdecDKIN_S = .mdecDKIN_O - .mdecDKIN_N
            .mdecUKIN_S = .mdecUKIN_O - .mdecUKIN_N

            .mdecSUKIN = udtSYOHN.mdecTEIKA

            '操作者
            .mlngTANTOO = fncCheck_CLng(txtTanto.Text)
            .mintITAK = udtSYOHN.mintITAK             '委託区分
            .mintTOKUBAI = udtSYOHN.mintITAK          '特売区分

            '商品付加情報
            .mstrJanNM = udtSYOHN.mstrNM             '商品名称
            .mdecBUDUMI_KIN = udtSYOHN.mdecBUDUMI_KIN        '後払込額

            .mdecSDKIN_O = udtSYOHN.mdecSDKIN     '標準原価
            ' Standard new cost removes mdecBUDUMI_KIN again and is never below 0; in the 850
            ' example it is 800.
            .mdecSDKIN_N = .mdecDKIN_N - udtSYOHN.mdecBUDUMI_KIN
            '後払額
            If .mdecSDKIN_N < 0 Then .mdecSDKIN_N = 0 'New後原価
            .mdecSDKINS_O = udtSYOHN.mdecSDKINS
            ' The tax-included standard cost is computed only when no tax error was flagged
            ' earlier and the cost is non-zero.
            If blnエラーコード = False And .mdecSDKIN_N <> 0 Then
                .mdecSDKINS_N = fncGet税込額(.mdecSDKIN_N, gint端数処理, .mintBUMON, intSDate, blnエラーコード)
            Else
                .mdecSDKINS_N = 0
            End If
            mrsMeisai.Item(intMRow, "JAN").Value = .mlngJAN
            ' A tax error is shown to the user by adding a suffix to the product name.
            If blnエラーコード = True Then
                mrsMeisai.Item(intMRow, "JAN_NM").Value = .mstrJanNM & " 税率エラー"
            Else
                mrsMeisai.Item(intMRow, "JAN_NM").Value = .mstrJanNM '商品名称
            End If
            mrsMeisai.Item(intMRow, "BUMON").Value = .mintBUMON '部門コード
            mrsMeisai.Item(intMRow, "HINBAN").Value = .mstrHINBAN
            mrsMeisai.Item(intMRow, "COLOR").Value = .mstrCOLOR
            mrsMeisai.Item(intMRow, "SSIZE").Value = .mstrSSIZE
            mrsMeisai.Item(intMRow, "ZKOSU").Value = udtSYOHN.mdecZKOSU
        End With

    End Sub

    ''' <summary>
    ''' Redraws the editable cost and price columns for grid row intMRow. For example, old cost
    ''' 1000, new 800 and quantity 3 give a new total of 2400 and a markdown of 600, with no
    ''' rounding applied here.
    ''' </summary>
    Private Sub subDisp_MeisaiArray(ByVal intMRow As Integer)
        '画面上で変更を許している項目の再表示
        With gudtMeisai(intMRow + 1)
            .mdecDKIN_S = .mdecDKIN_O - .mdecDKIN_N
            .mdecUKIN_S = .mdecUKIN_O - .mdecUKIN_N

            mrsMeisai.Item(intMRow, "DKIN_OLD").Value = .mdecDKIN_O
            mrsMeisai.Item(intMRow, "DKIN_NEW").Value = .mdecDKIN_N
            mrsMeisai.Item(intMRow, "DKEI_NEW").Value = .mdecDKIN_N * .mdecKOSU
            mrsMeisai.Item(intMRow, "NEBIKI_D").Value = (.mdecDKIN_O - .mdecDKIN_N) * .mdecKOSU

            mrsMeisai.Item(intMRow, "UKIN_OLD").Value = .mdecUKIN_O
            mrsMeisai.Item(intMRow, "UKIN_NEW").Value = .mdecUKIN_N
            mrsMeisai.Item(intMRow, "UKEI_NEW").Value = .mdecUKIN_N * .mdecKOSU
            mrsMeisai.Item(intMRow, "NEBIKI_U").Value = (.mdecUKIN_O - .mdecUKIN_N) * .mdecKOSU
        End With


    End Sub

    ''' <summary>
    ''' intIndex is an array index, not a grid row. The tag key is filled from the gobjKAKUDOUP
    ''' header and the row, with a fixed value of 36 as the slip number.
    ''' </summary>
    Private Function SetTagInfo(ByVal intIndex As Integer) As Boolean
        'タグ情報の取得
        gobjTag.mdecKOSU = 0
        gobjTag.mintHDATE = 0
        With gobjTag
            .mintKAISYA = gintIni会社
            .mintS_DATE = gobjKAKUDOUP.mudtKEY.mintSDATE
            .mintTENPO = gobjKAKUDOUP.mudtKEY.mintTENPO
            .mintDENPNO = 36
            .mintKUBN = gobjKAKUDOUP.mudtKEY.mintKUBN
            .mintSIIRE = gudtMeisai(intIndex).mintSIIRE
            .mintDENP = gobjKAKUDOUP.mudtKEY.mintDENP
            .mintSEQ = gobjKAKUDOUP.mudtKEY.mintDENP
            .mintGYO = gudtMeisai(intIndex).mintGYO
            .mintMGYO = 0
        End With

        ' The count is reset first, so it stays 0 when the check returns False.
        gudtMeisai(intIndex).mdecTAGKOSU = 0
        SetTagInfo = gobjTag.FncTAG_KOSU_Check
        If SetTagInfo = True Then
            gudtMeisai(intIndex).mintLABELNO = gobjTag.mintLABELNO
            gudtMeisai(intIndex).mdecTAGKOSU = gobjTag.mdecKOSU
            ' When the tag record has an mintHDATE, the count is shown as 0.
            If gobjTag.mintHDATE > 0 Then
                gudtMeisai(intIndex).mdecTAGKOSU = 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Rebuilds the grid from gudtMeisai(1) to gudtMeisai(intReadMax); array entry i goes to grid
    ''' row i - 1.
    ''' </summary>
    Private Sub subDisp_MrsGrid(ByVal intReadMax As Integer)
        Dim blnRet As Boolean
        Dim decDKINS As Decimal
        Dim decUKINS As Decimal
        Dim intMrsRow As Integer
        Dim i As Integer
        Dim intTenpo As Integer


        'サイズ計算、商品名称の取得
        intTenpo = fncCheck_CInt(txtTenpo.Text)
        ' One extra row is kept for entry; for example, 5 loaded rows give 6 grid rows, the last
        ' of them empty.
        mrsMeisai.RowCount = intReadMax + 1
        For i = 1 To intReadMax
            intMrsRow = i - 1
            With gudtMeisai(i)
                SetTagInfo(i)
                ' The product buffer is cleared each time so data from the previous row cannot
                ' carry over.
                gobjSYOHN.sub商品_Clear_All()
                If 0 < .mlngJAN Then
                    gobjSYOHN.mudtSYOHN(0).mintKAISYA = gintIni会社
                    gobjSYOHN.mudtSYOHN(0).mintTENPO = intTenpo
                    gobjSYOHN.mudtSYOHN(0).mlngCD = .mlngJAN
                    blnRet = gobjSYOHN.fnc商品_get()
                    '商品マスター検索要素
                    If blnRet = True And gobjSYOHN.mudtSYOHN(0).mintDELDATE = 0 Then
                        '商品名・・
                        .mstrJanNM = gobjSYOHN.mudtSYOHN(0).mstrNM
                        Me.mrsMeisai.Item(intMrsRow, "JAN_NM").Value = gobjSYOHN.mudtSYOHN(0).mstrNM
                        Me.mrsMeisai.Item(intMrsRow, "ZKOSU").Value = gobjSYOHN.mudtSYOHN(0).mdecZKOSU
                        .mdecSUKIN = gobjSYOHN.mudtSYOHN(0).mdecTEIKA
                        .mintITAK = gobjSYOHN.mudtSYOHN(0).mintITAK
                        .mintTOKUBAI = gobjSYOHN.mudtSYOHN(0).mintITAK
                    Else
                        ' A missing or deleted product shows the not-registered message with stock
                        ' 0, but the row's stored values are kept.
                        Me.mrsMeisai.Item(intMrsRow, "JAN_NM").Value = gstrMsg商品未登録
                        Me.mrsMeisai.Item(intMrsRow, "ZKOSU").Value = 0
                    End If
                Else
                    Me.mrsMeisai.Item(intMrsRow, "JAN_NM").Value = ""
                End If

                decDKINS = (.mdecDKIN_O - .mdecDKIN_N) * .mdecKOSU
                decUKINS = (.mdecUKIN_O - .mdecUKIN_N) * .mdecKOSU

                mrsMeisai.Item(intMrsRow, "DKIN_OLD").Value = .mdecDKIN_O
                mrsMeisai.Item(intMrsRow, "DKIN_NEW").Value = .mdecDKIN_N
                mrsMeisai.Item(intMrsRow, "DKEI_NEW").Value = .mdecDKIN_N * .mdecKOSU
                mrsMeisai.Item(intMrsRow, "UKIN_OLD").Value = .mdecUKIN_O
                mrsMeisai.Item(intMrsRow, "UKIN_NEW").Value = .mdecUKIN_N
                mrsMeisai.Item(intMrsRow, "UKEI_NEW").Value = .mdecUKIN_N * .mdecKOSU
                ' Unlike subDisp_MeisaiArray, the markdown totals here are rounded to 0 places,
                ' using separate rounding modes for cost and price.
                mrsMeisai.Item(intMrsRow, "NEBIKI_D").Value = fncRound(decDKINS, 0, gintRound原価)
                mrsMeisai.Item(intMrsRow, "NEBIKI_U").Value = fncRound(decUKINS, 0, gintRound売価)

                mrsMeisai.Item(intMrsRow, "JAN").Value = .mlngJAN
                mrsMeisai.Item(intMrsRow, "BUMON").Value = .mintBUMON
                mrsMeisai.Item(intMrsRow, "HINBAN").Value = .mstrHINBAN
                mrsMeisai.Item(intMrsRow, "COLOR").Value = .mstrCOLOR
                mrsMeisai.Item(intMrsRow, "SSIZE").Value = .mstrSSIZE

                mrsMeisai.Item(intMrsRow, "KOSU").Value = .mdecKOSU
                mrsMeisai.Item(intMrsRow, "TAG").Value = .mintLABELNO
                mrsMeisai.Item(intMrsRow, "MAISU").Value = .mdecTAGKOSU
            End With
        Next i
        ' The last line number comes from the header object, not from intReadMax.
        gintLastGyo = gobjKAKUDOUP.mintM_LastGyo

        lblTDkei.Refresh()

    End Sub

End Class
