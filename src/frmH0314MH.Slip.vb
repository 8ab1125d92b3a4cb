' Builds and shows markdown slips for this form: it totals the detail grid, turns grid rows into
' update data, loads an existing slip, and drives search dialogs and numeric cell input. Grid row
' i always pairs with gudtMeisai(i + 1), and every loop stops at RowCount - 2, so the grid's last
' row is never read. The slip key (company, date, store, fixed group 0, fixed kind 1, slip number)
' is written onto the shared gobjKAKUDOUP from the text boxes before any check, fetch or update.
' For an existing slip, fncGet_1格下伝票 runs first, then sub表示_1格下伝票 copies the fetched rows into
' gudtMeisai, and fncMake格下Data later packs them back into gobjKAKUDOUP.mudtM.
Imports H0314MH_Get = H0314MH.modH0314MH_Get

Partial Public Class frmH0314MH
    Inherits System.Windows.Forms.Form

#Region "グローバル変数定義"
#End Region

#Region "コントロール"
#End Region

#Region "構造体宣言"
    '帳票パラメータ宣言
    Public Structure XmlData
        ''' <summary>
        ''' Every field is a String, so numbers, rates and dates carried in this structure are held
        ''' as text.
        ''' </summary>
        Dim Xml名称 As String
        Dim XmlTitle As String
        Dim XmlMyPrinter As String
        Dim Xml店舗 As String
        Dim Xml備考 As String
        Dim Xml担当者 As String
        Dim Xml値引率 As String
        Dim Xml処理日付 As String
        Dim Xml伝票番号 As String
    End Structure

#End Region

#Region "内部サブルーチン定義"

    ''' <summary>
    ''' Recomputes the three total labels from the grid and gudtMeisai; rows whose chkDelete value
    ''' is not 0 are left out of all three sums.
    ''' </summary>
    Private Sub subTotal_Mrs()
        Dim decKosu As Decimal
        Dim decDKin As Decimal
        Dim decUKin As Decimal
        Dim intC As Integer
        Dim decWork As Decimal

        decKosu = 0
        decDKin = 0
        decUKin = 0

        ' With a grid of only one row the loop does not run and all totals show 0.
        For intC = 0 To mrsMeisai.RowCount - 2
            With gudtMeisai(intC + 1)
                If CInt(mrsMeisai(intC, "chkDelete").Value) = 0 Then
                    decKosu = decKosu + .mdecKOSU
                    ' The per-row cost change is (old - new) times quantity, e.g. old 1000, new
                    ' 800, quantity 3 adds 600.
                    decWork = (.mdecDKIN_O - .mdecDKIN_N) * .mdecKOSU
                    ' Each row is rounded to 0 places with its own rounding mode before it is
                    ' added, so the total can differ from rounding the raw sum.
                    decDKin = decDKin + fncRound(decWork, 0, gintRound原価)
                    decWork = (.mdecUKIN_O - .mdecUKIN_N) * .mdecKOSU
                    decUKin = decUKin + fncRound(decWork, 0, gintRound売価)
                End If
            End With
        Next

        With Me
            ' Totals are shown with thousands separators, e.g. 12345 becomes "12,345".
            .lblTkosu.Text = Format(decKosu, "#,##0")
            .lblTDkei.Text = Format(decDKin, "#,##0")
            .lblTUkei.Text = Format(decUKin, "#,##0")
        End With
    End Sub


    ''' <summary>
    ''' <para>機能      :格下データ作成</para>
    ''' <para>引数      :ByVal enmMode As 処理Mode</para>
    ''' <para>戻り値    :0=正常終了、-1=エラー</para>
    ''' <para></para>
    ''' <para>備考      :</para>
    ''' </summary>
    ''' <remarks></remarks>
    Private Function fncMake格下Data(ByVal enmMode As 処理Mode) As Integer
        ' Always returns 0, as lngError is never changed; the mode decisions below read genmMode.
        Dim lngError As Integer = 0
        ' intN counts the rows packed into mudtM, which starts at index 1, and becomes mintM_Max.
        Dim intN As Integer = 0          '行№(更新あり)
        Dim intM As Integer = 0          '行№(更新なし)
        Dim intG As Integer = 0          '行№(更新あり)

        '行№の已存最大値を検索
        If genmMode <> 処理Mode.新規 Then
            ' New rows get line numbers after the largest existing one; in new mode intG starts at
            ' 0, so the first new row gets 1.
            intG = gintLastGyo
        End If

        '合計行作成
        Call subTotal_Mrs()

        ' The same key fields as fncGetDenpCount, rebuilt from the text boxes, which sub表示_1格下伝票
        ' disables so they keep the loaded slip's values.
        With gobjKAKUDOUP
            .mudtKEY.mintKAISYA = gintIni会社
            .mudtKEY.mintSDATE = fncCheck_CInt(txtSDate.Text)
            .mudtKEY.mintGRUP = 0
            .mudtKEY.mintTENPO = fncCheck_CInt(txtTenpo.Text)
            .mudtKEY.mintKUBN = 1
            .mudtKEY.mintDENP = fncCheck_CInt(txtDenp.Text)
        End With

        ' One slot more than gudtMeisai's upper bound, enough for every grid row at index 1
        ' onward; index 0 is not filled.
        ReDim gobjKAKUDOUP.mudtM(UBound(gudtMeisai) + 1)

        ' In delete mode no rows are packed and mintM_Max ends as 0.
        If genmMode <> 処理Mode.削除 Then
            For intM = 0 To mrsMeisai.RowCount - 2 Step 1
                With gudtMeisai(intM + 1)

                    .mdecWARI = 0       '変動率 初期化

                    ' The change rate is (list price - new price) / list price * 100, e.g. 2000
                    ' and 1500 give 25; a zero list price skips the division and leaves 0.
                    If .mdecSUKIN <> 0 Then
                        ' The flag chooses which new price is compared with the list price: UKIN_N
                        ' when bln定価は税抜 is set, UKINS_N otherwise.
                        If bln定価は税抜 Then
                            .mdecWARI = (.mdecSUKIN - .mdecUKIN_N) / .mdecSUKIN * 100
                        Else
                            .mdecWARI = (.mdecSUKIN - .mdecUKINS_N) / .mdecSUKIN * 100
                        End If
                    End If
                    ' Rates of 100 or more, as with a new price of 0 or below, are capped at
                    ' 99.99.
                    If .mdecWARI >= 100 Then .mdecWARI = 99.99D

                    .mintKAKUTEI = 1

                    ' The maker name is stored in mstrHINKUBNNM and cut to at most 20 bytes.
                    .mstrHINKUBNNM = H0314MH_Get.fncGetNM_MyTable(gdtbMAKER, .mintMAKER)
                    .mstrHINKUBNNM = fncTrimByteSize(.mstrHINKUBNNM, 20)
                    .mstrKisetuNM = H0314MH_Get.fncGetNM_MyTable(gdtb季節, .mintKISETU)
                    .mstrBumonNM = H0314MH_Get.fncGetNM_MyTable(gdtbBUMON, .mintBUMON)

                    If genmMode = 処理Mode.削除 Then
                        .mdecTAGKOSU = 0
                    End If

                    If .mintGYO = 0 Then
                        If CInt(mrsMeisai(intM, "chkDelete").Value) = 0 Then
                            intG = intG + 1
                            .mintGYO = intG
                            .mintCheck = 1
                            intN = intN + 1
                            gobjKAKUDOUP.mudtM(intN) = gudtMeisai(intM + 1)
                        End If
                    Else
                        If CInt(mrsMeisai(intM, "chkDelete").Value) = 0 Then
                            gudtMeisai(intM + 1).mintCheck = 2
                        Else
                            gudtMeisai(intM + 1).mintCheck = 3
                        End If
                        intN = intN + 1
                        gobjKAKUDOUP.mudtM(intN) = gudtMeisai(intM + 1)
                    End If
                    '2017/07/26 訂正版リリース追加 >>>

                    If intN = 1 Then        ' 先頭行のみ、更新
                        ' The memo box goes only into the first packed row; "" & turns a Nothing
                        ' text into an empty string.
                        gobjKAKUDOUP.mudtM(intN).mstrMEMO = "" & Me.txtBiko.Text
                    End If
                    '2017/07/26 訂正版リリース追加 <<<
                End With
            Next
        End If
        With gobjKAKUDOUP
            ' mintM_Max tells the reader of gobjKAKUDOUP how many mudtM entries from index 1 are
            ' in use.
            .mintTNMTNO = gintIni端末
            .mstrPGMID = gstrPGMID
            .mintM_Max = intN
        End With

        Return lngError

    End Function

    ''' <summary>
    ''' <para>機能      :格下データの存在有無チェック、及びデータ取得処理</para>
    ''' <para>引数      :なし</para>
    ''' <para>戻り値    :True=取得成功、False=該当なし</para>
    ''' <para></para>
    ''' <para>備考      :</para>
    ''' </summary>
    ''' <remarks>キー情報は、画面より取得</remarks>
    Private Function fncGet_1格下伝票(ByVal blnFullKey As Boolean) As Boolean
        ' The existence check also sets the key on gobjKAKUDOUP from the text boxes, so it must
        ' run before FncKAKUDOUP_DATA_Get, which reads with that key.
        Dim strErr As String = ""
        Dim bln既存返品明細あり As Boolean = False

        '伝票データが已存か、チェック
        bln既存返品明細あり = False
        bln既存返品明細あり = fncGetDenpCount()
        If bln既存返品明細あり = False Then
            strErr = "この伝票は在りません。 処理を中止します"
            Call MessageBox.Show(strErr, "確認", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' A missing slip shows a warning and returns False without fetching.
            Return False
        End If

        With gobjKAKUDOUP
            'データ取得
            bln既存返品明細あり = .FncKAKUDOUP_DATA_Get()
        End With

        ' The fetch's own result is returned, so a slip that passes the check can still give False
        ' here.
        Return bln既存返品明細あり

    End Function

    ''' <summary>
    ''' <para>機能      :格下伝票の明細データをMrsに表示</para>
    ''' <para>引数      : なし</para>
    ''' <para>戻り値    :なし</para>
    ''' <para></para>
    ''' <para>備考      : </para>
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub sub表示_1格下伝票()
        ' Expects mudtM(1) to hold the first detail, as after a successful fncGet_1格下伝票. An
        ' executed slip is still shown, but the flag set here disables editing at the end.
        Dim strErr As String = ""
        Dim bln伝票承認済 As Boolean = False
        bln伝票承認済 = False

        With gobjKAKUDOUP
            If .mudtM(1).mintJIKKOU = 1 Then
                strErr = "実行済のデータは編集出来ません。"
                Call MessageBox.Show(strErr, "確認", _
                  MessageBoxButtons.OK, MessageBoxIcon.Warning)
                bln伝票承認済 = True
            End If
        End With

        '検索データをMrsMeisaiデータへ転送
        ReDim gudtMeisai(gobjKAKUDOUP.mudtM.Length + 5)

        ' Copying at index 0 puts mudtM(1) into gudtMeisai(1), keeping the same 1-based row
        ' pairing; the ReDim leaves five spare slots.
        gobjKAKUDOUP.mudtM.CopyTo(gudtMeisai, 0)

        '店舗マスタより 店舗名 表示
        lblTenpoNM.Text = H0314MH_Get.fncGetNM_MyTable(gdtbTENPO, txtTenpo.Text)

        'Mrs へデータ表示
        subDisp_MrsGrid(gobjKAKUDOUP.mintM_Max)
        '合計欄集計・表示処理
        subTotal_Mrs()

        With Me
            ' Memo and staff come from the first detail row, the one fncMake格下Data writes the memo
            ' into.
            .txtBiko.Text = gudtMeisai(1).mstrMEMO
            ' The integer date is shown as digits grouped 4/2/2, e.g. 12345678 becomes
            ' "1234/56/78".
            .txtSDate.Text = Format(gobjKAKUDOUP.mudtKEY.mintSDATE, "0000/00/00")
            .txtTanto.Text = gudtMeisai(1).mlngTANTOO.ToString
            .lblTantoNM.Text = H0314MH_Get.fncGetNM_MyTable(gdtbTANTO, gudtMeisai(1).mlngTANTOO)
        End With

        With Me
            '店舗、日付、伝票は入力不要 
            .txtTenpo.Enabled = False
            .cboTenpo.Enabled = False
            .txtSDate.Enabled = False
            .txtDenp.Enabled = False

        End With

        ' Function keys are set for the current mode before the mode-specific steps below.
        Call sub処理区分Fkey設定(genmMode)

        If genmMode = 処理Mode.変更 Then
            'Mrs へ Focus遷移
            mrsMeisai.Focus()
            'MrsへのFOCUS反映時、下記イベントの発生順（イベントB:Got,イベントA:VALChaging)はA,Bの逆順

        ElseIf genmMode = 処理Mode.削除 Then
            '削除の場合
            txtDenp.Enabled = False

            '確認メッセージ表示
            CntFP.mcntFPstrMsg = " F12実行で、この伝票を削除します。"
            Call CntFP.cntsubFP_Disp(5)

            'Fキーの使用可・不可（全部OFF）
            Call CntFP.cntsubFP_Focus(F実行)
        End If

        '実行済の伝票の場合は、
        'Mrs→Disable,F12キー→Disable  <add 2017/08/04>
        If bln伝票承認済 Then

            ' Done after the mode-specific steps so it overrides them: the grid is disabled, the
            ' execute key flag is cleared and subFkey_Function applies the flags.
            mrsMeisai.Enabled = False
            mblnFkeyUse(F実行) = False
            Call subFkey_Function()

        End If

    End Sub

    ''' <summary>
    ''' <para>機能      :伝票管理ファイルからの
    '''                 　該当データの読込み(オンライン）</para>
    ''' <para>引数      :なし</para>
    ''' <para>戻り値    :True=正常、False=中止</para>
    ''' <para></para>
    ''' <para>備考      :</para>
    ''' </summary>
    ''' <remarks></remarks>
    Private Function fnc検索_FrmDENP_GET() As Boolean

        ' Opens the slip search dialog filtered to kind 1 and the store typed in. On OK with kind
        ' 1, it copies store, number and date into the text boxes and the key. Returns False on
        ' cancel or any other kind.
        Dim bln戻り As Boolean = False
        Dim intDenpKbn As Integer = 1  '1固定  2014/10/02 1=仮伝区分、2=正伝区分
        Dim strMsg As String

        With mobjDENP_Get
            .mcnnMate = gobjCommDB.mcnnMate
            .gintInMode = 1
            .gintInDenpNo = 84          '84:格下伝票NO
            .gintInIKaisya = gintIni会社
            .gintIn区分 = intDenpKbn
            .gintIn処理日付 = 0
            .gintIn店舗 = fncCheck_CInt(txtTenpo.Text)
            .glngIn担当者 = 0
            .gintIn伝票番号 = 0
            .gintIn仕入先 = 0
            .gblnInEnableKAKUTEI = False
        End With

        mobjDENP_Get.ShowDialog()
        Me.Refresh()

        If mobjDENP_Get.gblnOutFlag = True Then
            With mobjDENP_Get
                ' Any kind other than 1 shows a message and returns False, leaving the text boxes
                ' and key untouched.
                If .gintOut区分 <> 1 Then
                    strMsg = "値引（区分 2）及び 格上（区分 5）の伝票は参照出来ません。" & vbCrLf & _
                            "                   処理を中止します。"
                    Call MessageBox.Show(strMsg, "確認", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Return False

                End If
                txtTenpo.Text = .gintOut店舗.ToString
                txtDenp.Text = .gintOut伝票番号.ToString
                txtSDate.Text = Format(.gintOut処理日付, "0000/00/00")

                'KEY情報をグローバル領域に転送
                gobjKAKUDOUP.mudtKEY.mintKAISYA = gintIni会社
                gobjKAKUDOUP.mudtKEY.mintSDATE = .gintOut処理日付
                gobjKAKUDOUP.mudtKEY.mintTENPO = .gintOut店舗
                gobjKAKUDOUP.mudtKEY.mintKUBN = .gintOut区分
                ' Here the group comes from the dialog's register number, while fncGetDenpCount
                ' and fncMake格下Data set group 0.
                gobjKAKUDOUP.mudtKEY.mintGRUP = .gintOutレジ番号
                gobjKAKUDOUP.mudtKEY.mintDENP = .gintOut伝票番号
            End With

            bln戻り = True
        End If

        Return bln戻り

    End Function


    ''' <summary>
    ''' <para>機能      :指定マスター検索画面呼出し処理</para>
    ''' <para>引数      :intMaster=マスター区分、lblNM=名称表示コントロール</para>
    ''' <para>戻り値    :検索した ｺｰﾄﾞ</para>
    ''' <para></para>
    ''' <para>備考      :プロパティ・セットする対象指定の数はマスター毎で対応</para>
    ''' </summary>
    ''' <remarks></remarks>
    Private Function fnc検索ByMasterGet(ByVal intMaster As Integer, Optional lblNM As Label = Nothing) _
                                                 As Long
        ' Returns the chosen code, or -1 when the dialog is closed without a choice. A negative
        ' intMaster opens the same master as its absolute value but picks a different follow-up,
        ' e.g. -14 opens master 14.
        Dim lngOut As Long = -1

        ' gFrmMs_Get is a shared dialog object, so both conditions are cleared on each call before
        ' this call sets its own.
        With gFrmMs_Get
            .mblnInCond1_Flag = False
            .mstrInCond1_Name = ""
            .mlngInCond1_From = 0
            .mlngInCond1_To = 0

            .mblnInCond2_Flag = False
            .mstrInCond2_Name = ""
            .mlngInCond2_From = 0
            .mlngInCond2_To = 0

            '共通 プロパティーセット
            If intMaster < 0 Then
                .mintInMaster = intMaster * -1
            Else
                .mintInMaster = intMaster
            End If
            .mintInKaisya = gintIni会社

            '個別 プロパティーセット
            Select Case .mintInMaster
                Case 3         ' 店舗マスター
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "店舗:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 999
                Case 5         ' 部門マスター
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "部門:"
                    .mlngInCond1_From = 0
                    .mlngInCond1_To = 9999
                Case 8         ' 仕入先マスター
                    .mblnInCond1_Flag = True
                    .mstrInCond1_Name = "仕入先:"
                    .mlngInCond1_From = 1
                    .mlngInCond1_To = 999999
            End Select

            ' The dialog is made 500 high when condition 1 is used, or 525 when condition 2 is
            ' used as well.
            If .mblnInCond1_Flag = True Then
                .Height = 500
                If .mblnInCond2_Flag = True Then
                    .Height = 525
                End If
            End If
        End With
        ' ＣＡＮＣＥＬ時の処理用
        mblnChk_Cancel = True

        ' The flag set just before is cleared right after, so it is true only while this modal
        ' dialog is open.
        gFrmMs_Get.ShowDialog()

        mblnChk_Cancel = False

        With gFrmMs_Get
            If .mblnOutFlag Then

                '検索したコードをPOPUP呼出し元(照会キー)にセット
                Select Case intMaster
                    ' The follow-up uses the signed intMaster: -14 puts the code into header field
                    ' 8 and reloads the staff, 5 does nothing more, and any other value moves
                    ' focus on.
                    Case -14       ' 担当者マスター(照会キー)

                        CntHP.mcntHP_NAME(8) = .mlngOutCD.ToString
                        Call subTANTO_Get(True)  ''2017/10/19 伝票修正機能再作成追加

                    Case 5    ''2019/09/04 部門追加

                    Case Else
                        '次の項目へ移行
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End Select

                lngOut = .mlngOutCD

                If lblNM IsNot Nothing Then
                    ' The name is shown with trailing spaces removed; the label is left alone when
                    ' no label is passed.
                    lblNM.Text = .mstrOutNM.TrimEnd()
                End If
            End If
        End With

        Return lngOut

    End Function


    ''' <summary>
    ''' <para>機能      :該当伝票データの存在確認</para>
    ''' <para>引数      :なし</para>
    ''' <para>戻り値    :該当データ存在=True、該当データなし=False</para>
    ''' <para></para>
    ''' <para>備考      :</para>
    ''' </summary>
    ''' <remarks></remarks>
    Private Function fncGetDenpCount() As Boolean

        ' Besides returning the check result, leaves this key on gobjKAKUDOUP for the later data
        ' fetch.
        With gobjKAKUDOUP
            .mudtKEY.mintKAISYA = gintIni会社
            .mudtKEY.mintSDATE = fncCheck_CInt(txtSDate.Text)
            .mudtKEY.mintGRUP = 0
            .mudtKEY.mintTENPO = fncCheck_CInt(txtTenpo.Text)
            .mudtKEY.mintKUBN = 1
            .mudtKEY.mintDENP = fncCheck_CInt(txtDenp.Text)

            fncGetDenpCount = .FncKAKUDOUP_DENP_Check()
        End With

    End Function

    ''' <summary>
    ''' <para> 機能   : 店舗自由選択処理</para>
    ''' <para> 引数   : </para>
    ''' <para>          </para>
    ''' <para> 戻り値 : </para>
    ''' <para></para>
    ''' <para> 備考   : </para>
    ''' </summary>
    Public Sub Sub店舗自由選択()
        ' Opens the store picker seeded with the label text minus "*" and ":". On OK, selected
        ' codes go comma-joined into gstrSelectTenpo, e.g. "3,12", and names into the label, where
        ' a trailing comma stays. Focus moves on whether or not OK was chosen.
        Dim i As Integer

        With gFrm店舗選択
            .gobjcommDB = gobjCommDB
            .mint店舗選択 = 1
            .mstr名称 = Replace(Replace(lblTenpoNM.Text, "*", ""), ":", "")
            .mintTenpo_S = 0
            .mintTenpo_E = 99999

            .gobjcommDB.mbln起動終了No_Log = True

            .ShowDialog()

            If .mblnOutFlag Then

                Dim wkTENPO As String = ""
                Dim wkTENPO_TXT As String = ""

                For i = 0 To .mintTenpo_Max - 1
                    If .mudtTENPO_SET(i).blnTSEL = True Then

                        wkTENPO = wkTENPO & Format(.mudtTENPO_SET(i).intCd, "####0") & ","
                        wkTENPO_TXT = wkTENPO_TXT & .mudtTENPO_SET(i).strTNM.Trim & ","

                    End If
                Next

                gstrSelectTenpo = wkTENPO.TrimEnd(","c)
                lblTenpoNM.Text = wkTENPO_TXT

            End If

            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

        End With
    End Sub

#End Region

#Region "グリッドイベント"

    ''' <summary>
    ''' The grid can reuse its editing control, so each handler is removed before it is added,
    ''' keeping one copy; RemoveHandler with a new delegate for the same method removes the earlier
    ''' one.
    ''' </summary>
    Private Sub mrsMeisai_EditingControlShowing(sender As Object, e As GrapeCity.Win.MultiRow.EditingControlShowingEventArgs) Handles mrsMeisai.EditingControlShowing
        Dim mtb As Control = e.Control

        If mtb IsNot Nothing Then
            '重複登録を防ぐため、一旦解除してから登録
            RemoveHandler mtb.KeyDown, New KeyEventHandler(AddressOf EditingControl_KeyDown)
            AddHandler mtb.KeyDown, New KeyEventHandler(AddressOf EditingControl_KeyDown)
            'アイテムコントロール上でダブルクリック
            RemoveHandler mtb.DoubleClick, New EventHandler(AddressOf EditingControl_DoubleClick)
            AddHandler mtb.DoubleClick, New EventHandler(AddressOf EditingControl_DoubleClick)

            ' The digit filter is attached only when the cell being edited is numeric, since
            ' EditingControl_KeyPress casts CurrentCell to a numeric cell.
            If TypeOf Me.mrsMeisai.CurrentCell Is GrapeCity.Win.MultiRow.NumericUpDownCell Then
                RemoveHandler mtb.KeyPress, New KeyPressEventHandler(AddressOf EditingControl_KeyPress)
                AddHandler mtb.KeyPress, New KeyPressEventHandler(AddressOf EditingControl_KeyPress)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Filters typed keys for a numeric cell: backspace and Enter always pass, "-" is blocked when
    ''' the minimum is 0 or more, and "." is blocked when no decimal places are allowed.
    ''' </summary>
    Private Sub EditingControl_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim c As GrapeCity.Win.MultiRow.NumericUpDownCell _
            = DirectCast(Me.mrsMeisai.CurrentCell, GrapeCity.Win.MultiRow.NumericUpDownCell)

        Select Case e.KeyChar
            Case Chr(8), Chr(13)
                Return
            Case "-"c
                If c.Minimum >= 0 Then
                    e.Handled = True
                End If
            Case "."c
                If c.DecimalPlaces = 0 Then
                    e.Handled = True
                End If
            Case Else
                Dim tb As Control = DirectCast(sender, Control)
                Dim text As String = tb.Text

                If Not (text Is Nothing) Then
                    Dim pos As Integer = text.IndexOf("."c)
                    If pos >= 0 Then
                        text = text.Substring(0, pos)
                    End If

                    text = text.Replace(",", "")
                    ' Other keys are blocked once the whole-number part, commas removed, is as
                    ' long as the maximum's text, e.g. maximum 9999 and text "1,234" give 4 and 4,
                    ' so a fifth digit is refused.
                    If Len(text) >= c.Maximum.ToString.Length Then
                        e.Handled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sets normal and disabled back colors alike so the row keeps its color when cells are
    ''' disabled.
    ''' </summary>
    Private Sub ChageRowColor(ByVal intMRow As Integer, ByVal color As Color)
        For Each c As GrapeCity.Win.MultiRow.Cell In mrsMeisai.Rows(intMRow).Cells
            c.Style.GradientStyle = GrapeCity.Win.MultiRow.GradientStyle.Horizontal
            c.Style.BackColor = color
            c.Style.DisabledBackColor = color
        Next
    End Sub

    ''' <summary>
    ''' Negative numeric cells turn red and the rest black; an empty value becomes 0 under CDec and
    ''' shows black.
    ''' </summary>
    Private Sub SetForeColor(ByVal intMRow As Integer)
        For Each c As GrapeCity.Win.MultiRow.Cell In mrsMeisai.Rows(intMRow).Cells
            If TypeOf c Is GrapeCity.Win.MultiRow.NumericUpDownCell Then
                If CDec(c.Value) < 0 Then
                    c.Style.ForeColor = Color.Red
                Else
                    c.Style.ForeColor = Color.Black
                End If
            End If
        Next
    End Sub

#End Region

End Class
