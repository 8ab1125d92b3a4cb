' Handles the function keys of the slip entry screen raised by CntFP. Each key code in
' CntFP_cntFkey_Down either switches the processing mode (新規, 変更, 削除), opens a selection, password
' or settings dialog, prints, or runs the insert, update or delete through fnc実行処理. The mode kept
' in genmMode drives two methods: sub処理区分画面設定 colours the screen and locks the grid for deletion,
' and sub処理区分Fkey設定 fills mblnFkeyUse before subFkey_Function applies it. The Disp_SelectJan
' overloads copy rows picked in frmHinban or frmKisetu into gudtMeisai and the mrsMeisai grid,
' always writing into the grid's last row and then adding a new one. subTANTO_Get validates the
' staff code held by CntHP and publishes it through subTANTO_OK, while subSaveMyXML and
' fncMake1Line write the item definitions back to the XML settings file.
Partial Public Class frmH0314MH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches one function key code raised by CntFP. There is no Case Else, so a code not
    ''' listed here does nothing.
    ''' </summary>
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        Select Case e
            Case F終了      '----- [ﾌｧﾝｸｼｮﾝ区分 = 1] (終　　了)  PF1
                Me.Close()

            Case F中止      '----- [ﾌｧﾝｸｼｮﾝ区分 = 3] (再  入  力)  PF3
                ' Clears the entry screen with False, blanks the status text and redraws it with
                ' display code 5, then returns focus to the key controls.
                Call sub画面初期化(False)
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                Call subSetFocus_KeyControl()


            ' Shares its flow with the F季節 case below. Only the dialog type differs, and with it
            ' the Disp_SelectJan overload that copies the picked rows.
            Case Fフリー      '----- [ﾌｧﾝｸｼｮﾝ区分 = 5] (抽出){PF5} FncText -----
                ' 新規でも更新でも行を追加したいときに処理できるため


                Dim frmSelect As frmHinban
                Dim intCurrentrow As Integer
                frmSelect = New frmHinban(txtTenpo.Text)
                ' Captured before the dialog adds rows. Disp_SelectJan fills the grid's last row
                ' first, so this index becomes the first newly added line. E.g. RowCount 3 gives
                ' 2; two checked rows fill rows 2 and 3, RowCount ends at 5, and the cursor is
                ' later put on row 2.
                intCurrentrow = mrsMeisai.RowCount - 1


                ' Only a Yes result adds rows, recomputes the totals and re-applies the key flags.
                ' Any other result leaves the grid untouched.
                If frmSelect.ShowDialog() = DialogResult.Yes Then

                    '  引数の Form を使って 行を確定する
                    Call Disp_SelectJan(frmSelect) ' （J***D 用 行追加）
                    Me.Refresh()
                    Call subTotal_Mrs()    ' いつもフォーカスが出ていないときに 計算する

                    ' Re-applies the function key flags for the current mode, since the grid
                    ' contents have just changed.
                    Call sub処理区分Fkey設定(genmMode)

                    ' カーソルを最後のデータがある行に選択しましょう
                    If intCurrentrow = 0 Then
                        ' コントロールを移す
                        txtTanto.Focus()
                    Else
                        ' If the grid held only its one row before the dialog (index 0), focus
                        ' goes to the staff field instead. Otherwise the KOSU cell of the first
                        ' added row is selected.
                        mrsMeisai.Focus()
                        mrsMeisai.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(
                                                        intCurrentrow, "KOSU")
                    End If

                End If

            Case F新規      '----- [ﾌｧﾝｸｼｮﾝ区分 = 6] (条 件 解 除)  PF6
                ' Resets the key controls with True and switches to new mode. The slip number is
                ' then blanked, and the search and print keys are disabled for the fresh slip.
                Call subInit_KeyControl(True)

                genmMode = 処理Mode.新規
                Call sub処理区分画面設定(genmMode)

                txtDenp.Text = ""

                mblnFkeyUse(F検索) = False
                mblnFkeyUse(F印刷) = False

                Call subFkey_Function()
                Call subSetFocus_KeyControl()

            Case F変更      '----- [ﾌｧﾝｸｼｮﾝ区分 = 7] (変  　更)  PF7
                Dim objPassWard As FrmPassWard.frmPassW
                objPassWard = Nothing

                ' The password dialog is shown only when gintIni伝票変更Pass is greater than 0. With
                ' 0, the OrElse below succeeds before objPassWard is read, so the Nothing
                ' reference is not touched.
                If 0 < gintIni伝票変更Pass Then
                    objPassWard = New FrmPassWard.frmPassW()
                    objPassWard.ShowDialog() ' pass を入れてください
                End If


                ' Switches to change mode and enables F検索 so a slip can be called up. Any dialog
                ' result other than Yes leaves the mode and keys as they were.
                If (0 = gintIni伝票変更Pass) OrElse (objPassWard.DialogResult = Windows.Forms.DialogResult.Yes) Then
                    genmMode = 処理Mode.変更
                    Call sub処理区分画面設定(genmMode)

                    mblnFkeyUse(F検索) = True
                    Call subFkey_Function()
                    Call subSetFocus_KeyControl()
                End If

            Case F削除      '----- [ﾌｧﾝｸｼｮﾝ区分 = 8] (削  　除)  PF8
                Dim objPassWard As FrmPassWard.frmPassW
                objPassWard = Nothing

                ' Same gate as F変更, but driven by gintIni伝票削除Pass. On success the mode becomes 削除,
                ' which also makes the grid read-only through sub処理区分画面設定.
                If 0 < gintIni伝票削除Pass Then
                    objPassWard = New FrmPassWard.frmPassW()
                    objPassWard.ShowDialog() ' pass
                End If

                If (0 = gintIni伝票削除Pass) OrElse (objPassWard.DialogResult = Windows.Forms.DialogResult.Yes) Then
                    genmMode = 処理Mode.削除
                    Call sub処理区分画面設定(genmMode)

                    mblnFkeyUse(F検索) = True
                    Call subFkey_Function()
                    Call subSetFocus_KeyControl()
                End If

            Case F印刷      '----- [ﾌｧﾝｸｼｮﾝ区分 = 9] (印　　刷)  PF9
                Dim strMsg As String
                Dim strSQL As String

                strMsg = ""
                strSQL = ""

                ' Printing is ignored in new mode. The slip must have been called up in change or
                ' delete mode and must have at least one grid row.
                If genmMode = 処理Mode.新規 Then
                    Exit Sub
                End If

                If mrsMeisai.RowCount < 1 Then
                    strMsg = "印刷する伝票データを検索、選択し、" & _
                    " 表示してから行います。"
                    MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub    '-----(Exit Sub)
                End If

                ' fncMakeNowSQL builds the query for the slip now shown, and fncPrint runs under
                ' the wait cursor.
                strSQL = fncMakeNowSQL()

                Me.Cursor = Cursors.WaitCursor
                fncPrint(CntFP, strSQL)
                Me.Cursor = Cursors.Default

                ' After printing, the progress value at index 0 is reset and redrawn with code 6,
                ' then the status text is cleared with code 5.
                CntFP.mcntFPintPbar(0) = 0
                CntFP.cntsubFP_Disp(6)       'PF9印刷設定してから 印刷やる

                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                Call subSetFocus_KeyControl()

            Case F検索     ' F11　呼出用

                ' 変更と削除のときは 伝票番号を表示後のデータにする

                If genmMode = 処理Mode.変更 Or genmMode = 処理Mode.削除 Then
                    ' Runs only in change or delete mode; otherwise the key does nothing. The slip
                    ' is shown only when both the selection by fnc検索_FrmDENP_GET and the data load
                    ' by gobjKAKUDOUP return True.
                    If fnc検索_FrmDENP_GET() = True Then
                        If gobjKAKUDOUP.FncKAKUDOUP_DATA_Get Then
                            ' データの表示
                            Call sub表示_1格下伝票()
                        End If

                    End If
                End If

            Case F実行     '----- [ﾌｧﾝｸｼｮﾝ区分 = 12] (実　　行)  PF12
                Dim strmsg As String
                Dim blnFncDB As Boolean      ' 実行結果用
                Dim strSQL As String

                strSQL = ""
                strmsg = ""

                ' fnc実行処理 sets mblnDoubleAction True as soon as it starts, and this case clears it
                ' at its end. A second F実行 arriving while one is still in progress therefore
                ' returns here at once.
                If mblnDoubleAction = True Then
                    Exit Sub
                End If

                ' 実行の処理
                lblTDkei.Refresh()
                ' fnc実行処理 validates, confirms and writes the slip. Only a True result clears the
                ' screen, so after any failure the entered data stays on screen for correction.
                blnFncDB = fnc実行処理(genmMode)
                If blnFncDB = True Then
                    ' Only new slips offer a print right after registration. The print repeats the
                    ' steps of the F印刷 case.
                    If genmMode = 処理Mode.新規 Then
                        strmsg = "伝票を印刷しますか？　"

                        If MessageBox.Show(strmsg, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                            MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then

                            strSQL = fncMakeNowSQL()

                            Me.Cursor = Cursors.WaitCursor
                            fncPrint(CntFP, strSQL)
                            Me.Cursor = Cursors.Default

                            CntFP.mcntFPintPbar(0) = 0
                            CntFP.cntsubFP_Disp(6)      '　PF9印刷設定してから 印刷

                            CntFP.mcntFPstrMsg = ""
                            CntFP.cntsubFP_Disp(5)

                        End If

                        ' 初期状態へ
                        txtDenp.Text = ""
                        txtDenp.Refresh()

                    End If

                    ' 10.0.2.0 画面クリア
                    Call sub画面初期化(False)
                    ' Set only on a successful run, after sub画面初期化 has reset the screen.
                    gblnFlgGuidMsg残す = True
                    Call subSetFocus_KeyControl()

                End If

                ' Cleared on every path through this case, including the early exits inside
                ' fnc実行処理, which never reset the flag themselves.
                mblnDoubleAction = False

            Case F担当     '----- [ﾌｧﾝｸｼｮﾝ区分 = 13] (条件選択)  PF13
                ' Clears mblnChk_Cancel, then calls fnc検索ByMasterGet with the same -14 argument
                ' that subTANTO_Get uses. Afterwards the key bar is redrawn with code 1.
                mblnChk_Cancel = False
                Call fnc検索ByMasterGet(-14, Nothing)

                CntFP.cntsubFP_Disp(1)
                Call subSetFocus_KeyControl()

            ' This case is empty, so the key is received but has no effect.
            Case F印刷ｸﾘｱ     '----- [ﾌｧﾝｸｼｮﾝ区分 = 15] ()  PF15

            Case F設定     '----- [ﾌｧﾝｸｼｮﾝ区分 = 17] (設　　定)  PF17
                Dim frmS As frmH0314MH_設定
                frmS = New frmH0314MH_設定()
                Call frmS.ShowDialog()

                ' Only a Yes from the settings dialog saves. The order matters: the current item
                ' definitions are written to XML first, then the file is read back, converted to
                ' item data and applied to the screen, before a full reset with True.
                If frmS.DialogResult = Windows.Forms.DialogResult.Yes Then
                    '--- 変更ありの場合の処理
                    Call subSaveMyXML()     '--- ＸＭＬファイルへの書き込み
                    Call subXml_画面定義_Read()       '--- 再リード
                    Call subXml_to_項目Data()         '--- 項目定義データセット
                    Call sub画面項目セット処理()      '--- 画面表示

                    Call sub画面初期化(True)
                End If
                frmS = Nothing

                CntFP.cntsubFP_Disp(1)
                Call subSetFocus_KeyControl()

            ' Same flow as Fフリー but uses frmKisetu. Its Disp_SelectJan overload takes the product
            ' number from each selected row rather than from the dialog.
            Case F季節
                Dim frmSelect As frmKisetu
                Dim intCurrentrow As Integer
                frmSelect = New frmKisetu(txtTenpo.Text)
                ' As in Fフリー, this index is the first row the dialog will fill. It decides between
                ' focusing the staff field and focusing the grid.
                intCurrentrow = mrsMeisai.RowCount - 1

                If frmSelect.ShowDialog() = DialogResult.Yes Then

                    '  引数の Form を使って 行を確定する
                    Call Disp_SelectJan(frmSelect) ' （J***D 用 行追加）
                    Me.Refresh()
                    Call subTotal_Mrs()    ' いつもフォーカスが出ていないときに 計算する

                    Call sub処理区分Fkey設定(genmMode)

                    ' カーソルを最後のデータがある行に選択しましょう
                    If intCurrentrow = 0 Then
                        ' コントロールを移す

                        txtTanto.Focus()
                    Else
                        mrsMeisai.Focus()
                        mrsMeisai.CurrentCellPosition = New GrapeCity.Win.MultiRow.CellPosition(
                                                        intCurrentrow, "KOSU")
                    End If

                End If

        End Select
    End Sub

    ''' <summary>
    ''' Overwrites (append False) the file at gstrAPL_PATH &amp; C_FILE_MyXML in the system default
    ''' encoding, with mXml画面定義 serialized as XmlData. Only the six key-control entries are
    ''' refreshed from gudt項目Data first; other members of mXml画面定義 are written as they already are.
    ''' </summary>
    Private Sub subSaveMyXML()
        ' 現在の画面定義を持っているリスト構造から該当の項目にデータセット
        Dim strFile As String
        Dim writerXML As System.IO.StreamWriter
        Dim serializerXML As System.Xml.Serialization.XmlSerializer


        strFile = gstrAPL_PATH & C_FILE_MyXML
        ' ファイルストリームを開く
        writerXML = New System.IO.StreamWriter(strFile, False, System.Text.Encoding.Default)
        ' XMLシリアル化クラスのコンストラクタに出力するオブジェクトの型情報を与える
        serializerXML = New System.Xml.Serialization.XmlSerializer(GetType(XmlData))
        ' オブジェクトをシリアル化しファイルに書き込む
        ' XML（ = クラス → シリアライズ）

        With mXml画面定義
            .Xml店舗 = fncMake1Line(gudt項目Data(KeyCtrl.店舗))
            .Xml担当者 = fncMake1Line(gudt項目Data(KeyCtrl.担当者))
            .Xml備考 = fncMake1Line(gudt項目Data(KeyCtrl.備考))
            .Xml値引率 = fncMake1Line(gudt項目Data(KeyCtrl.値引率))
            .Xml処理日付 = fncMake1Line(gudt項目Data(KeyCtrl.処理日付))
            .Xml伝票番号 = fncMake1Line(gudt項目Data(KeyCtrl.伝票番号))
        End With

        ' シリアル化とストリームを閉じる
        serializerXML.Serialize(writerXML, mXml画面定義)
        writerXML.Close()

    End Sub

    ''' <summary>
    ''' Colours the form and both panels and sets the mode label. In delete mode the detail grid
    ''' becomes read-only; in new and change modes it is editable. A mode outside the three cases
    ''' changes nothing.
    ''' </summary>
    Private Sub sub処理区分画面設定(ByVal enmMode As 処理Mode)

        ' 背景色を設定する BackColor
        ' 色の設定 pnlKey      処理区分文字色
        ' 　　　   pnlTail     処理区分文字色
        Select Case enmMode
            Case 処理Mode.新規
                Me.BackColor = gcolB新規
                pnlKey.BackColor = gcolB新規
                pnlTAIL.BackColor = gcolB新規
                lbl処理区分.Text = gstr新規処理
                lbl処理区分.ForeColor = gcolF新規
                lbl処理区分.Text = gstr新規処理

                mrsMeisai.ReadOnly = False

            Case 処理Mode.変更
                Me.BackColor = gcolB変更
                pnlKey.BackColor = gcolB変更
                pnlTAIL.BackColor = gcolB変更
                ' The label text is written twice in the change and delete branches. Only the
                ' second assignment, the mode's own name, remains.
                lbl処理区分.Text = gstr新規処理
                lbl処理区分.ForeColor = gcolF変更
                lbl処理区分.Text = gstr変更処理

                mrsMeisai.ReadOnly = False

            Case 処理Mode.削除
                Me.BackColor = gcolB削除
                pnlKey.BackColor = gcolB削除
                pnlTAIL.BackColor = gcolB削除
                lbl処理区分.Text = gstr新規処理
                lbl処理区分.ForeColor = gcolF削除
                lbl処理区分.Text = gstr削除処理

                mrsMeisai.ReadOnly = True

        End Select
    End Sub

    ''' <summary>
    ''' Sets the enabled flag of each listed function key for the mode, then applies them with
    ''' subFkey_Function. The new table and the change/delete table differ only in F印刷, which is
    ''' enabled for change and delete. F印刷ｸﾘｱ is not set here, and an unlisted mode still calls
    ''' subFkey_Function with the flags unchanged.
    ''' </summary>
    Private Sub sub処理区分Fkey設定(ByVal enmMode As 処理Mode)

        Select Case enmMode
            Case 処理Mode.新規
                mblnFkeyUse(F終了) = False
                mblnFkeyUse(F中止) = True
                mblnFkeyUse(F季節) = True
                mblnFkeyUse(Fフリー) = True
                mblnFkeyUse(F新規) = False
                mblnFkeyUse(F変更) = False
                mblnFkeyUse(F削除) = False
                mblnFkeyUse(F印刷) = False
                mblnFkeyUse(F検索) = False
                mblnFkeyUse(F実行) = True
                mblnFkeyUse(F担当) = False
                mblnFkeyUse(F設定) = False


            Case 処理Mode.変更, 処理Mode.削除
                mblnFkeyUse(F終了) = False
                mblnFkeyUse(F中止) = True
                mblnFkeyUse(F季節) = True
                mblnFkeyUse(Fフリー) = True
                mblnFkeyUse(F新規) = False
                mblnFkeyUse(F変更) = False
                mblnFkeyUse(F削除) = False
                mblnFkeyUse(F印刷) = True
                mblnFkeyUse(F検索) = False
                mblnFkeyUse(F実行) = True
                mblnFkeyUse(F担当) = False
                mblnFkeyUse(F設定) = False
        End Select

        Call subFkey_Function()

    End Sub

    ''' <summary>
    ''' Checks the staff code in name slot 8 of CntHP. A password prompt appears only when blnCheck
    ''' is True and the staff record's password is nonzero. mblnERR_On starts True and is cleared
    ''' only by subTANTO_OK, so every path that does not accept the code, including the cancel skip,
    ''' leaves it set.
    ''' </summary>
    Private Sub subTANTO_Get(ByVal blnCheck As Boolean)
        ' 値チェック
        ' OK と NG を判断する
        ' フラグに応じて名前を返す。
        Dim strMsg As String
        Dim blnChk As Boolean

        Dim lngTANTO As Long     ' 担当者

        mblnERR_On = True
        ' When mblnChk_Cancel is set, nothing is checked. The jump still redraws CntHP and clears
        ' the flag, so the skip applies to this one call only.
        If mblnChk_Cancel = True Then
            ' 何もしない
            GoTo subExit
        End If

        ' パスワードチェックするしない
        lngTANTO = CLng(CntHP.mcntHP_NAME(8))

        ' Company and code are set on gobjTanto before fncTANTO_Check. Its password and name
        ' fields are then read in the branches below and in subTANTO_OK.
        gobjTanto.mintKAISYA = gintIni会社
        gobjTanto.mlngCD = lngTANTO
        blnChk = gobjTanto.fncTANTO_Check()
        If blnChk = True Then
            If blnCheck = False Then
                Call subTANTO_OK(lngTANTO)
            Else
                If gobjTanto.mintPassWord = 0 Then
                    Call subTANTO_OK(lngTANTO)

                Else
                    ' パスワード確認
                    Call gobjPassWord.ShowDialog()
                    ' The entered password is compared as a number with the staff record's. On a
                    ' mismatch the master search is opened instead of accepting the code.
                    If gobjTanto.mintPassWord = gobjPassWord.mintPassWord Then
                        Call subTANTO_OK(lngTANTO)

                    Else            ' パスワードが違うということ
                        strMsg = "パスワードが違います。担当者入力できません"
                        MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        mblnERR_On = True
                        Call fnc検索ByMasterGet(-14, Nothing) '  マスタを呼ぶ
                        ' ByMasterGet の CancelExit 分
                    End If

                End If
            End If
        Else
            ' An unknown code puts 担当者未登録 in name slot 9 in place of a name, and the master search
            ' is opened.
            CntHP.mcntHP_NAME(9) = "担当者未登録"
            mblnERR_On = True
            Call fnc検索ByMasterGet(-14, Nothing) '  マスタを呼ぶ
        End If

subExit:
        ' Reached both by falling through and by the cancel jump, so CntHP is redrawn and the
        ' cancel flag reset in every case.
        CntHP.mcntHP_Disp()
        mblnChk_Cancel = False    '戻ってきてマスタを呼ばなくなったためもどす
    End Sub

    ''' <summary>
    ''' Writes the accepted code into slot 8 as five digits, e.g. 42 becomes "00042", and the staff
    ''' name into slot 9. It then makes this staff member and level the program-wide login values
    ''' and clears the error flag.
    ''' </summary>
    Private Sub subTANTO_OK(ByVal lngTANTO As Long)

        CntHP.mcntHP_NAME(8) = Format(lngTANTO, "00000")
        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name

        ' ログイン時の担当者をセット
        glngIni担当者 = lngTANTO
        gintIni担当Level = gobjTanto.mintLevel


        mblnERR_On = False

    End Sub

    ''' <summary>
    ''' Runs the checks and the database write for the given mode. Returns True only when the
    ''' insert, update or delete call succeeds. Every early exit returns False after a message, and
    ''' the caller clears mblnDoubleAction, which is set True at the start.
    ''' </summary>
    Private Function fnc実行処理(ByVal enmMode As 処理Mode) As Boolean
        ' 新規　の場合
        ' 変更の場合

        ' データチェック
        ' Header データ
        ' Meisai データ
        Dim strMsg As String
        Dim strMsg1 As String
        Dim dr As DialogResult

        ' Nothing for a Boolean is False. A mode outside the three write cases therefore ends as a
        ' failure with the failure message.
        Dim blnFunc As Boolean = Nothing

        strMsg = ""
        strMsg1 = ""


        ' 行数チェック
        mblnDoubleAction = True ' 処理開始

        ' Disp_SelectJan always leaves one empty last row to fill next. A count of 1 therefore
        ' means no detail lines have been entered.
        If mrsMeisai.RowCount = 1 Then
            ' 処理終了中断
            strMsg = "データが完全に入力されていません。" & _
            " 処理を中止します。"
            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            fnc実行処理 = False
            Exit Function    '-----(Exit Function)
        End If

        '' ヘッダーチェック
        If enmMode <> 処理Mode.削除 Then
            ' Header values are checked for new and change modes only, not for deletion.
            If fncCheck_HeddaKeyValue() = False Then
                fnc実行処理 = False
                Exit Function    '-----(Exit Function)
            End If
        End If

        ' 新規の場合　すでにデータがある場合は  既にデータがありますよ　と表示し
        ' exit　する

        If enmMode = 処理Mode.新規 Then
            ' 商品数取得によるカウント
            If fncGetDenpCount() = True Then
                ' In new mode, a True result from fncGetDenpCount means the slip already exists,
                ' so registration stops.
                strMsg = "既にこの伝票はあります。" & _
                      " 処理を中止します。"
                MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                fnc実行処理 = False
                Exit Function    '-----(Exit Function)
            End If

        End If

        ' Confirmation is asked only when gblnIni実行chk is True. Without it strMsg1 stays empty,
        ' and the status line shows only the running text.
        If gblnIni実行chk = True Then
            Select Case enmMode
                Case 処理Mode.新規
                    strMsg1 = "　新規登録処理　"
                Case 処理Mode.変更
                    strMsg1 = "　変更登録処理　"
                Case 処理Mode.削除
                    strMsg1 = "　削除処理　"
            End Select
            strMsg = strMsg1 & "を実行してもいよろしいですか？　"
            '----- 実行確認メッセージ
            dr = MessageBox.Show(strMsg, "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If dr = Windows.Forms.DialogResult.No Then
                fnc実行処理 = False
                Exit Function    '-----(Exit Function)
            End If
        End If

        CntFP.mcntFPstrMsg = strMsg1 & " 実行中・・・"
        CntFP.cntsubFP_Disp(5)

        ' 実行の処理
        ' Kakudoup に関する設定を行う
        If fncMake格下Data(genmMode) < 0 Then

            ' A negative result from fncMake格下Data stops processing before any write and clears
            ' the status line.
            strMsg = "実行時のデータチェックで失敗しました。" & _
            " 処理を中止します。"
            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5)
            fnc実行処理 = False
            Exit Function    '-----(Exit Function)
        End If

        Select Case enmMode
            Case 処理Mode.新規
                blnFunc = gobjKAKUDOUP.FncKAKUDOUP_Insert_DENP()
                ' txtDenp.Text is read after the write call, so the message shows whatever number
                ' the field holds at that point.
                strMsg = "伝票番号 :   " & txtDenp.Text & " を新規登録しました。"

            Case 処理Mode.変更

                blnFunc = gobjKAKUDOUP.FncKAKUDOUP_UpDate_DENP()
                strMsg = "伝票番号 :   " & txtDenp.Text & " を変更登録しました。"
            Case 処理Mode.削除
                blnFunc = gobjKAKUDOUP.FncKAKUDOUP_Delete_Denp()
                strMsg = "伝票番号 :   " & txtDenp.Text & " を削除しました。"

        End Select

        If blnFunc = True Then
            CntFP.mcntFPstrMsg = strMsg
            CntFP.cntsubFP_Disp(5) ' 処理正常
        Else
            strMsg = "伝票番号 :   " & txtDenp.Text & " の登録(削除)に失敗しました。"

            MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            CntFP.mcntFPstrMsg = ""
            CntFP.cntsubFP_Disp(5) ' エラーで中止
        End If

        ' Returns the write result, which the success or failure message above has already
        ' reported.
        fnc実行処理 = blnFunc

    End Function

    ''' <summary>
    ''' Serializes one item definition as a comma-separated line: strName; intLevel, intInit,
    ''' intIndex and intTabStop as four digits; intFocus as five; strNewSet right-aligned to eight
    ''' characters; then both memos. E.g. A, 1, 0, 3, 1, focus 10, NewSet "1" and empty memos give
    ''' "A,0001,0000,0003,0001,00010,       1,,". Wider numbers are not cut: 12345 stays "12345".
    ''' </summary>
    Private Function fncMake1Line(ByVal udt項目Data As 項目) As String

        ' 項目定義の個々のデータをＸＭＬ形式に変換
        Dim strWork As String

        strWork = udt項目Data.strName
        strWork = strWork & "," & Format(udt項目Data.intLevel, "0000")
        strWork = strWork & "," & Format(udt項目Data.intInit, "0000")
        strWork = strWork & "," & Format(udt項目Data.intIndex, "0000")
        strWork = strWork & "," & Format(udt項目Data.intTabStop, "0000")
        strWork = strWork & "," & Format(udt項目Data.intFocus, "00000")
        strWork = strWork & "," & udt項目Data.strNewSet.PadLeft(8)
        strWork = strWork & "," & udt項目Data.strMemo1
        strWork = strWork & "," & udt項目Data.strMemo2

        fncMake1Line = strWork

    End Function

    ''' <summary>
    ''' Appends to lst the name of each *.mllay file directly inside strDirLabel, each prefixed with
    ''' two spaces. Subfolders are not searched, and a missing folder leaves lst unchanged.
    ''' </summary>
    Private Sub SetLayoutFiles(ByVal strDirLabel As String, ByVal lst As List(Of String))
        Dim strFile As String
        Dim fi As System.IO.FileInfo
        If My.Computer.FileSystem.DirectoryExists(strDirLabel) = False Then
            Exit Sub
        End If
        For Each strFile In My.Computer.FileSystem.GetFiles(strDirLabel, FileIO.SearchOption.SearchTopLevelOnly, "*.mllay")
            fi = My.Computer.FileSystem.GetFileInfo(strFile)
            lst.Add("  " & fi.Name)
        Next
    End Sub


    ''' <summary>
    ''' Copies each checked row of the dialog's dgvJanList into the detail array and the grid, one
    ''' new grid line per checked row, in dialog order. Unchecked rows are skipped.
    ''' </summary>
    Private Sub Disp_SelectJan(ByVal frm As frmHinban)
        ' From 画面を に渡して表示
        Dim intCount As Integer
        Dim wCls As clsSYOHN.mclsSYOHN.Data

        wCls = Nothing
        intCount = 0

        ' 行追加用に変更  チェックを見る
        For j = 0 To frm.dgvJanList.RowCount - 1
            With frm.dgvJanList.Rows(j).Cells()
                ' チェックの入っている行だけ処理


                If CBool(.Item("chkSelect").Value) = True Then

                    ' The current last grid row is the target. Because RowCount is raised after
                    ' each copied row, the next checked row lands on the following index.
                    intCount = mrsMeisai.RowCount - 1 ' 追加行数まで行数にして一緒へ
                    ' データセットの 1情報に先頭から最後行まで SQL追加

                    ' Meisai Input処理の追加のメソッドに呼びかけ
                    ' Kakumeip データをセットする。

                    ' 　次の行の用意


                    If gudtMeisai.Length <= (intCount + 5) Then
                        ' Grows gudtMeisai with Preserve whenever its length is not greater than
                        ' intCount + 5. E.g. intCount 2 with Length 7 gives an upper bound of 7,
                        ' so the new Length is 8.
                        ReDim Preserve gudtMeisai(intCount + 5)
                    End If

                    ' 1行をセット
                    wCls.mintKAISYA = gintIni会社                                  '----- 会社コード
                    wCls.mintTENPO = fncCheck_CInt(txtTenpo.Text)                  '----- 店舗コード
                    ' The row's CD fills both code fields. Store and staff codes come from this
                    ' form's text boxes, not from the dialog row.
                    wCls.mlngCD = CLng(.Item("CD").Value)
                    wCls.mlngSCD = wCls.mlngCD
                    wCls.mstrNM = "" & .Item("NM").Value.ToString

                    wCls.mstrKANA = ""

                    wCls.mstrKIKAKU = ""

                    wCls.mintBUMON = CInt(.Item("BUMON").Value)

                    wCls.mintMAKER = CInt(.Item("MAKER").Value)
                    wCls.mintCLASS = 0
                    wCls.mintREPOT = 0

                    ' In this overload the product number is the trimmed text of the dialog's
                    ' txtHinban, the same for every added row.
                    wCls.mstrHINBAN = Trim(frm.txtHinban.Text)
                    wCls.mstrCOLOR = "" & .Item("COLOR").Value.ToString
                    wCls.mstrSSIZE = "" & .Item("SSIZE").Value.ToString

                    '2014/08/06 税率区分追加
                    wCls.mintURITAX = CInt(.Item("URITAX").Value) '売上時税率区分
                    wCls.mintSIRTAX = CInt(.Item("SIRTAX").Value) '仕入時税率区分

                    wCls.mintITAK = CInt(.Item("ITAK").Value)       ' 委託区分
                    wCls.mintSETKUB = CInt(.Item("SETKUB").Value)
                    wCls.mintNKUBN1 = 0                            ' 入数
                    wCls.mintNKUBN2 = 0                            ' 入数
                    wCls.mintPBAISU = 0                            ' ＰＰ倍数
                    wCls.mintMIX = 0
                    wCls.mintTANABAN = 0
                    wCls.mlngTANTO = fncCheck_CLng(txtTanto.Text)
                    wCls.mintSYUKYU = 0

                    wCls.mdecDOSUU = 0
                    wCls.mdecYOURYOU = 0
                    wCls.mdecIRISUU = 0
                    wCls.mintTANI = 0
                    wCls.mdecTEIKA = CDec(.Item("TEIKA").Value)
                    wCls.mdecIDKIN = 0
                    wCls.mintSIIRE = CInt(.Item("SIIRE").Value)
                    wCls.mdecUKINS = CDec(.Item("UKINS").Value)
                    wCls.mdecUKIN = CDec(.Item("UKIN").Value)
                    wCls.mdecDKINS = CDec(.Item("DKINS").Value)
                    wCls.mdecDKIN = CDec(.Item("DKIN").Value)
                    wCls.mintCOLONO = CInt(.Item("COLONO").Value)
                    wCls.mintSIZENO = CInt(.Item("SIZENO").Value)
                    wCls.mintKISETU = CInt(.Item("KISETU").Value)
                    wCls.mintGENKA = CInt(.Item("GENKA").Value)
                    wCls.mintPRES = CInt(.Item("PRES").Value)
                    wCls.mdecZKOSU = CDec(.Item("ZKOSU").Value)
                    wCls.mdecSDKIN = CDec(.Item("SDKIN").Value)

                    wCls.mdecSDKINS = CDec(.Item("SDKINS").Value)
                    wCls.mdecBUDUMI_KIN = CDec(.Item("BUDUMI_KIN").Value)
                    ' The filled record is stored at index intCount and shown in that grid row.
                    ' The grid then gains a row, which becomes the next target.
                    Call subSet_MeisaiArray(intCount, wCls)

                    Call subDisp_MeisaiArray(intCount)
                    mrsMeisai.RowCount = mrsMeisai.RowCount + 1

                End If
            End With
        Next


    End Sub

    ''' <summary>
    ''' Same copy as the frmHinban overload, except that the product number comes from each selected
    ''' row's HINBAN cell.
    ''' </summary>
    Private Sub Disp_SelectJan(ByVal frm As frmKisetu)
        Dim intCount As Integer
        Dim wCls As clsSYOHN.mclsSYOHN.Data

        wCls = Nothing
        intCount = 0

        ' 行追加用に変更  チェックを見る
        For j = 0 To frm.dgvJanList.RowCount - 1
            With frm.dgvJanList.Rows(j).Cells()
                If CBool(.Item("chkSelect").Value) = True Then

                    intCount = mrsMeisai.RowCount - 1 ' 追加行数まで行数にして一緒へ

                    ' Same growth rule as the other overload, keeping the array longer than the
                    ' target index plus five.
                    If gudtMeisai.Length <= (intCount + 5) Then
                        ReDim Preserve gudtMeisai(intCount + 5)
                    End If

                    ' 1行をセット
                    wCls.mintKAISYA = gintIni会社                                  '----- 会社コード
                    wCls.mintTENPO = fncCheck_CInt(txtTenpo.Text)                  '----- 店舗コード
                    wCls.mlngCD = CLng(.Item("CD").Value)
                    wCls.mlngSCD = wCls.mlngCD
                    wCls.mstrNM = "" & .Item("NM").Value.ToString

                    wCls.mstrKANA = ""

                    wCls.mstrKIKAKU = ""

                    wCls.mintBUMON = CInt(.Item("BUMON").Value)

                    wCls.mintMAKER = CInt(.Item("MAKER").Value)
                    wCls.mintCLASS = 0
                    wCls.mintREPOT = 0

                    wCls.mstrHINBAN = ""
                    wCls.mstrCOLOR = "" & .Item("COLOR").Value.ToString
                    wCls.mstrSSIZE = "" & .Item("SSIZE").Value.ToString

                    '2014/08/06 税率区分追加
                    wCls.mintURITAX = CInt(.Item("URITAX").Value) '売上時税率区分
                    wCls.mintSIRTAX = CInt(.Item("SIRTAX").Value) '仕入時税率区分

                    wCls.mintITAK = CInt(.Item("ITAK").Value)       ' 委託区分
                    wCls.mintSETKUB = CInt(.Item("SETKUB").Value)
                    wCls.mintNKUBN1 = 0                            ' 入数
                    wCls.mintNKUBN2 = 0                            ' 入数
                    wCls.mintPBAISU = 0                            ' ＰＰ倍数
                    wCls.mintMIX = 0
                    wCls.mintTANABAN = 0
                    wCls.mlngTANTO = fncCheck_CLng(txtTanto.Text)
                    wCls.mintSYUKYU = 0
                    wCls.mdecDOSUU = 0
                    wCls.mdecYOURYOU = 0
                    wCls.mdecIRISUU = 0
                    wCls.mintTANI = 0
                    wCls.mdecTEIKA = CDec(.Item("TEIKA").Value)
                    wCls.mdecIDKIN = 0
                    wCls.mintSIIRE = CInt(.Item("SIIRE").Value)
                    wCls.mdecUKINS = CDec(.Item("UKINS").Value)
                    wCls.mdecUKIN = CDec(.Item("UKIN").Value)
                    wCls.mdecDKINS = CDec(.Item("DKINS").Value)
                    wCls.mdecDKIN = CDec(.Item("DKIN").Value)
                    wCls.mintCOLONO = CInt(.Item("COLONO").Value)
                    wCls.mintSIZENO = CInt(.Item("SIZENO").Value)
                    wCls.mintKISETU = CInt(.Item("KISETU").Value)
                    wCls.mintGENKA = CInt(.Item("GENKA").Value)
                    wCls.mintPRES = CInt(.Item("PRES").Value)
                    wCls.mdecZKOSU = CDec(.Item("ZKOSU").Value)
                    wCls.mdecSDKIN = CDec(.Item("SDKIN").Value)
                    wCls.mdecSDKINS = CDec(.Item("SDKINS").Value)
                    wCls.mdecBUDUMI_KIN = CDec(.Item("BUDUMI_KIN").Value)
                    ' mstrHINBAN was blanked above and is overwritten here, so the row's HINBAN
                    ' value is the one stored.
                    wCls.mstrHINBAN = "" & .Item("HINBAN").Value.ToString           ' 22/03/30


                    Call subSet_MeisaiArray(intCount, wCls)


                    Call subDisp_MeisaiArray(intCount)
                    mrsMeisai.RowCount = mrsMeisai.RowCount + 1

                End If
            End With
        Next


    End Sub
End Class
