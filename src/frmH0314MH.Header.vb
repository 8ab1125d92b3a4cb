' Builds the header area of the form and handles its key fields: store, staff, memo, discount
' rate, processing date and slip number. It reads a screen-definition XML into per-field settings
' in gudt項目Data and uses them to show, order and pre-fill those fields. It also sets up the title
' and function-key panels. Each key control is tied to its KeyCtrl index twice: by Tag, which the
' GotFocus handler reads, and by the mctrlKey array, which the init, focus and check routines
' read. Enter in the slip number field runs the header check, then branches on genmMode.
' mblnChk_Cancel is held True while code fills or focuses fields, so fncGetNM and CheckLockSDate
' skip their checks then.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Text
Imports System.IO

Imports MCR = GrapeCity.Win.MultiRow
Imports GrapeCity.Win.MultiRow
Imports System.Xml.Serialization
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices

Partial Public Class frmH0314MH
    Inherits System.Windows.Forms.Form

#Region "サブルーチンの定義"
    ''' <summary>
    ''' Fills header panel slots 0 to 8 with the title, program ID, version and caption/value pairs
    ''' for store, terminal and staff. It then sets the form's window style and links each key
    ''' textbox to its KeyCtrl index. mctrlKey is filled only here, so this must run before
    ''' subInit_KeyControl, subSetFocus_KeyControl or fncCheck_HeddaKeyValue use the array.
    ''' </summary>
    Private Sub subInit_HeadPanel()

        With CntHP
            ' Clears the panel before any slot is set, so no value from an earlier screen
            ' survives.
            .mcntHP_Init()                          'クリア
            'タイトル
            .mcntHP_NAME(0) = mXml画面定義.XmlTitle      'タイトル
            .mcntHP_NAME(1) = gstrPGMID                  'システムID 
            .mcntHP_NAME(2) = "Ver " & Me.ProductVersion 'Version

            .mcntHP_NAME(3) = "店舗番号:"
            .mcntHP_NAME(4) = gintIni店舗.ToString
            .mcntHP_NAME(5) = "端末番号:"
            .mcntHP_NAME(6) = gintIni端末.ToString
            .mcntHP_NAME(7) = "担当者:"
            .mcntHP_NAME(8) = glngIni担当者.ToString

        End With

        With Me
            .MaximizeBox = False
            .MinimizeBox = False
            .ControlBox = False
            .StartPosition = FormStartPosition.CenterScreen
            ' KeyPreview lets the form's own key handlers see each key press before the focused
            ' control does.
            .KeyPreview = True
            .Text = " "

            .lblPrnTitle.BorderStyle = BorderStyle.None
            .lblPrinter.BorderStyle = BorderStyle.None
            .lbl処理区分.BorderStyle = BorderStyle.None

        End With
        With Me
            ' The Tag holds the KeyCtrl index; HeddaControl_GotFocus converts it back to find the
            ' field's guide message in gudt項目Data.
            .txtTenpo.Tag = KeyCtrl.店舗
            .txtTanto.Tag = KeyCtrl.担当者
            .txtBiko.Tag = KeyCtrl.備考
            .txt値引率.Tag = KeyCtrl.値引率
            .txtSDate.Tag = KeyCtrl.処理日付
            .txtDenp.Tag = KeyCtrl.伝票番号

            mctrlKey(KeyCtrl.店舗) = .txtTenpo
            mctrlKey(KeyCtrl.担当者) = .txtTanto
            mctrlKey(KeyCtrl.備考) = .txtBiko
            mctrlKey(KeyCtrl.値引率) = .txt値引率
            mctrlKey(KeyCtrl.処理日付) = .txtSDate
            mctrlKey(KeyCtrl.伝票番号) = .txtDenp

        End With

    End Sub

    ''' <summary>
    ''' Gives each function-key slot its key label, caption, colours and enabled flag, then copies
    ''' the flags for slots 1 to C_MAX_Fkey into the caller's array. That array must have at least
    ''' C_MAX_Fkey + 1 elements. Slot 0 is set but never copied.
    ''' </summary>
    Private Sub subInit_FuncPanel(ByRef blnFkeyUse() As Boolean)
        Dim intI As Integer
        With CntFP
            .mcntFP_Init()                      'オブジェクト＝クリア

            ' Of all the slots set here, only 0, 終了, 担当 and 設定 start enabled; the rest stay False
            ' until something else turns them on.
            .mcntFPintF_FUNC(0) = True
            .mcntFPintF_FUNC(F終了) = True

            .mcntFPstrL_NAME(F終了) = "F1"
            .mcntFPstrB_NAME(F終了) = "終了"
            .mcntFPcolBColor(F終了) = System.Drawing.Color.LightCoral
            .mcntFPcolFColor(F終了) = System.Drawing.Color.Black

            .mcntFPintF_FUNC(F中止) = False
            .mcntFPstrL_NAME(F中止) = "F3"
            .mcntFPstrB_NAME(F中止) = "中止"
            .mcntFPcolBColor(F中止) = System.Drawing.Color.LightPink
            .mcntFPcolFColor(F中止) = System.Drawing.Color.Red

            .mcntFPintF_FUNC(F季節) = False
            .mcntFPstrL_NAME(F季節) = "F4"
            .mcntFPstrB_NAME(F季節) = "季節検索"
            .mcntFPcolBColor(F季節) = gcolB季節
            .mcntFPcolFColor(F季節) = gcolF季節

            .mcntFPintF_FUNC(Fフリー) = False
            .mcntFPstrL_NAME(Fフリー) = "F5"
            .mcntFPstrB_NAME(Fフリー) = "品番検索"
            .mcntFPcolBColor(Fフリー) = gcolBフリー
            .mcntFPcolFColor(Fフリー) = gcolFフリー

            .mcntFPintF_FUNC(F新規) = False
            .mcntFPstrL_NAME(F新規) = "F6"
            .mcntFPstrB_NAME(F新規) = "新規"
            .mcntFPcolBColor(F新規) = gcolB新規
            .mcntFPcolFColor(F新規) = gcolF新規

            .mcntFPintF_FUNC(F変更) = False
            .mcntFPstrL_NAME(F変更) = "F7"
            .mcntFPstrB_NAME(F変更) = "変更"
            .mcntFPcolBColor(F変更) = gcolB変更
            .mcntFPcolFColor(F変更) = gcolF変更

            .mcntFPintF_FUNC(F削除) = False
            .mcntFPstrL_NAME(F削除) = "F8"
            .mcntFPstrB_NAME(F削除) = "削除"
            .mcntFPcolBColor(F削除) = gcolB削除
            .mcntFPcolFColor(F削除) = gcolF削除

            .mcntFPintF_FUNC(F印刷) = False
            .mcntFPstrL_NAME(F印刷) = "F9"
            .mcntFPstrB_NAME(F印刷) = "印刷"
            .mcntFPcolBColor(F印刷) = gcolB印字
            .mcntFPcolFColor(F印刷) = gcolF印字

            .mcntFPintF_FUNC(F検索) = False
            .mcntFPstrL_NAME(F検索) = "F11"
            .mcntFPstrB_NAME(F検索) = "検索"
            .mcntFPcolBColor(F検索) = System.Drawing.Color.LightGray
            .mcntFPcolFColor(F検索) = System.Drawing.Color.Black

            .mcntFPintF_FUNC(F実行) = False
            .mcntFPstrL_NAME(F実行) = "F12"
            .mcntFPstrB_NAME(F実行) = "実行"
            .mcntFPcolBColor(F実行) = System.Drawing.Color.WhiteSmoke
            .mcntFPcolFColor(F実行) = System.Drawing.Color.DarkGreen

            ' The labels "F1 ", "F3 " and "F5 " carry a trailing space, so as strings they differ
            ' from the "F1", "F3" and "F5" set above.
            .mcntFPintF_FUNC(F担当) = True
            .mcntFPstrL_NAME(F担当) = "F1 "
            .mcntFPstrB_NAME(F担当) = "担当者"
            .mcntFPcolBColor(F担当) = System.Drawing.Color.LightGray
            .mcntFPcolFColor(F担当) = System.Drawing.Color.Black

            .mcntFPintF_FUNC(F印刷ｸﾘｱ) = False
            .mcntFPstrL_NAME(F印刷ｸﾘｱ) = "F3 "
            .mcntFPstrB_NAME(F印刷ｸﾘｱ) = "印刷ｸﾘｱ"
            .mcntFPcolBColor(F印刷ｸﾘｱ) = System.Drawing.Color.LightPink
            .mcntFPcolFColor(F印刷ｸﾘｱ) = System.Drawing.Color.Red

            .mcntFPintF_FUNC(F設定) = True
            .mcntFPstrL_NAME(F設定) = "F5 "
            .mcntFPstrB_NAME(F設定) = "設定"
            .mcntFPcolBColor(F設定) = System.Drawing.Color.LightGray
            .mcntFPcolFColor(F設定) = System.Drawing.Color.Black

            ' The loop copies from index 1, so blnFkeyUse(0) keeps whatever the caller put there.
            For intI = 1 To C_MAX_Fkey
                blnFkeyUse(intI) = .mcntFPintF_FUNC(intI)
            Next
        End With
    End Sub

    ''' <summary>
    ''' multirowプロパティー設定
    ''' </summary>
    Private Sub subSet_MrsPropaty()
        ' Both gradient colours are the same, so alternate rows get a flat fill. Enter is
        ' registered to move to the next cell instead of going down a row.
        With mrsMeisai
            .AlternatingRowsDefaultCellStyle.GradientColors = New Color() {Color.FromArgb(192, 255, 255), Color.FromArgb(192, 255, 255)}
            .AlternatingRowsDefaultCellStyle.GradientDirection = CType(2, GradientDirection)
            .AlternatingRowsDefaultCellStyle.GradientStyle = CType(2, GradientStyle)
            'Enterキー移動設定
            .ShortcutKeyManager.Register(SelectionActions.MoveToNextCell, Keys.Enter)
            .EditMode = CType(2, EditMode)

            '新規行の追加を禁止（これは必ず必要）
            .AllowUserToAddRows = False
        End With

    End Sub


    ''' <summary>
    ''' Reads gstrAPL_PATH &amp; C_FILE_MyXML with the system default encoding and deserializes it
    ''' into mXml画面定義. It then expands that into gudt項目Data and applies it to the screen.
    ''' </summary>
    Private Sub subXml_画面定義_Read()

        Dim strPath As String = gstrAPL_PATH & C_FILE_MyXML
        Dim objSer = New XmlSerializer(GetType(XmlData))
        Dim sr As StreamReader = Nothing

        ' The Try also covers the two follow-up calls, so a bad field definition fails the same
        ' way as a missing or unreadable file.
        Try
            sr = New StreamReader(strPath, System.Text.Encoding.Default)
            'XMLファイルから読み込み、逆シリアル化する
            mXml画面定義 = CType(objSer.Deserialize(sr), XmlData)
            'ファイルを閉じる
            sr.Close()

            '項目Data へ展開
            subXml_to_項目Data()
            '画面項目セット処理
            sub画面項目セット処理()

        Catch ex As Exception
            'ファイルを閉じる
            If sr IsNot Nothing Then sr.Close()

            Dim strErrMsg As String
            strErrMsg = "運用設定情報の取得エラー" & vbCrLf & _
            "プログラムを終了します"

            ' After this message, End stops the whole application at once; no caller gets control
            ' back.
            MessageBox.Show(strErrMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        End Try

    End Sub

    ''' <summary>
    ''' Slots 0 and 1 get only a name here (title and printer). Each of the six key fields arrives
    ''' as one comma-separated string and is stored at its KeyCtrl index.
    ''' </summary>
    Private Sub subXml_to_項目Data()
        gudt項目Data(0).strName = mXml画面定義.XmlTitle
        gudt項目Data(1).strName = mXml画面定義.XmlMyPrinter

        ' Example: "店舗,2,0,3,1,1,,," splits into nine items: name 店舗, level 2, init 0, tab index
        ' 3, tab stop 1, focus 1, then empty new-set and memo values. The conversion routine reads
        ' indexes 0 to 8, so any string with fewer than nine items throws. Through the Try in
        ' subXml_画面定義_Read, that ends the program.
        Dim Data() As String = Split(mXml画面定義.Xml店舗, ",")
        Call sub各項目定義変換処理(Data, KeyCtrl.店舗)

        Data = Split(mXml画面定義.Xml担当者, ",")
        Call sub各項目定義変換処理(Data, KeyCtrl.担当者)

        Data = Split(mXml画面定義.Xml備考, ",")
        Call sub各項目定義変換処理(Data, KeyCtrl.備考)

        Data = Split(mXml画面定義.Xml値引率, ",")
        Call sub各項目定義変換処理(Data, KeyCtrl.値引率)

        Data = Split(mXml画面定義.Xml処理日付, ",")
        Call sub各項目定義変換処理(Data, KeyCtrl.処理日付)

        Data = Split(mXml画面定義.Xml伝票番号, ",")
        Call sub各項目定義変換処理(Data, KeyCtrl.伝票番号)


    End Sub

    ''' <summary>
    ''' 指定された項目Data へ設定する
    ''' </summary>
    ''' <param name="strData">設定するData</param>
    ''' <param name="intI">項目Index</param>
    Private Sub sub各項目定義変換処理(ByVal strData() As String, ByVal intI As Integer)
        ''設定値
        '(0):項目名
        '(1):選択
        '    0:表示・入力とも不可  1:表示する  2:入力必須
        '    9:消滅項目  13～ 生えてきた項目
        '(2):初期値  0:起動時クリアー  1:前回入力保持(共通初期値)
        '(3):TABINDEX
        '(4):TABSTOP
        '(5):FOCUS遷移
        '(6):新規或は修正セット時の初期値
        '(7):コメント保留
        '(8):保留

        With gudt項目Data(intI)
            '項目名
            .strName = strData(0)
            ''選択
            .intLevel = strData(1)
            '初期値
            .intInit = strData(2)
            'TABINDEX
            .intIndex = strData(3)
            'TABSTOP
            .intTabStop = strData(4)
            'FOCUS遷移
            .intFocus = strData(5)
            '新規或は修正セット時の初期値
            .strNewSet = strData(6).Trim

            ' strMemo1 is the guide text that HeddaControl_GotFocus shows. strMemo2 is trimmed
            ' only at the end, so it keeps its leading spaces.
            .strMemo1 = strData(7).Trim.TrimEnd
            .strMemo2 = strData(8).TrimEnd
        End With

    End Sub

    ''' <summary>
    ''' Applies each field's settings to its caption label, input control and optional comment
    ''' label. 備考, 処理日付 and 伝票番号 have no comment label.
    ''' </summary>
    Private Sub sub画面項目セット処理()

        With Me
            subSet画面項目属性(KeyCtrl.店舗, .lblTenpoCD, .txtTenpo, .lblTenpoNM)
            subSet画面項目属性(KeyCtrl.担当者, .lblTantoCD, .txtTanto, .lblTantoNM)
            subSet画面項目属性(KeyCtrl.備考, .lblBiko, .txtBiko)
            subSet画面項目属性(KeyCtrl.値引率, .lbl値引率CD, .txt値引率, .lblPersent)

            '11/02 coments 発注日付 --> 処理日付 に
            subSet画面項目属性(KeyCtrl.処理日付, .lblSDate, .txtSDate)

            subSet画面項目属性(KeyCtrl.伝票番号, .lblDenp, .txtDenp)

        End With

    End Sub

    ''' <summary>
    ''' Hides all parts first, then shows them again only when intLevel is above 0. So level 0 hides
    ''' the field and any positive level shows it. TabIndex and TabStop are set only for shown
    ''' fields; hidden ones keep their designer values. Example: intLevel 2, intIndex 5 and
    ''' intTabStop 0 show the trimmed name, put the control at TabIndex 5 and leave it out of Tab
    ''' order.
    ''' </summary>
    Private Sub subSet画面項目属性(ByVal intI As Integer _
                            , ByVal lbl項目名 As Label _
                            , ByVal NnsTxt As Control _
                            , Optional ByVal lblコメント As Label = Nothing)

        If lbl項目名 IsNot Nothing Then
            lbl項目名.Visible = False
        End If
        NnsTxt.Visible = False
        If lblコメント IsNot Nothing Then
            lblコメント.Visible = False
        End If

        With gudt項目Data(intI)
            If 0 < .intLevel Then
                If lbl項目名 IsNot Nothing Then
                    lbl項目名.Visible = True
                End If
                NnsTxt.Visible = True
                If lbl項目名 IsNot Nothing Then
                    lbl項目名.Text = Trim(.strName)
                End If
                NnsTxt.TabIndex = .intIndex
                ' A tab stop value of 0 gives False; any other number gives True.
                NnsTxt.TabStop = If(.intTabStop = 0, False, True)

                If lblコメント IsNot Nothing Then
                    lblコメント.Visible = True
                End If
            End If
        End With


    End Sub

    ''' <summary>
    ''' Runs only on Enter. An empty slip number first gets the next sequence number from
    ''' gobjCommDB, then the header is checked. In new mode an existing slip stops the work.
    ''' Otherwise new mode locks the store and moves into the grid, while change/delete mode loads
    ''' the slip when the grid is still empty.
    ''' </summary>
    Private Sub txtDenp_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDenp.KeyDown

        Dim strMSG As String = ""

        If e.KeyCode <> Keys.Enter Then Exit Sub

        If txtDenp.Text = "" Then
            ' This call fills mintKakuDoUpSEQ_999, which the next line reads, so the order must
            ' stay.
            gobjCommDB.pfcGetKakuDoUpSEQ_999()
            txtDenp.Text = gobjCommDB.mintKakuDoUpSEQ_999.ToString
            txtDenp.Refresh()
        End If
        '入力チェック 
        If fncCheck_HeddaKeyValue() = False Then
            ' fncCheck_HeddaKeyValue has already shown a message and set focus, except when the
            ' slip number is 0; then it returns False with no message.
            Exit Sub
        End If

        If genmMode = 処理Mode.新規 Then
            ' True here means a slip with this number already exists, which new mode must not
            ' create again.
            If fncGetDenpCount() = True Then
                strMSG = "既にこの伝票はあります。 処理を中止します。"
                MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        Select Case genmMode
            Case 処理Mode.新規
                Call sub処理区分Fkey設定(genmMode)

                With Me
                    ' The store is locked once a new slip starts, so later lines can't switch
                    ' store partway through. The DoubleClick search checks Enabled and respects
                    ' this lock.
                    .txtTenpo.Enabled = False
                    .cboTenpo.Enabled = False
                End With

                ' Users can't add rows themselves because AllowUserToAddRows is False, so one row
                ' is made here for the first line to go in.
                If mrsMeisai.RowCount = 0 Then mrsMeisai.RowCount = 1

                mrsMeisai.Focus()

            Case 処理Mode.変更, 処理Mode.削除
                ' No rows means the slip isn't loaded yet. Once rows exist, Enter just returns
                ' focus to the grid.
                If mrsMeisai.RowCount = 0 Then
                    '１格下伝票検索・表示
                    If fncGet_1格下伝票(False) = True Then
                        sub表示_1格下伝票()
                    End If
                Else
                    mrsMeisai.Focus()
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Looks up the store name for the typed code each time the field is validated; fncCheck_CInt
    ''' turns the text into the lookup key.
    ''' </summary>
    Private Sub txtTenpo_Validated(sender As Object, e As EventArgs) Handles txtTenpo.Validated
        '-------------- 表示：店舗 --------
        lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, fncCheck_CInt(txtTenpo.Text))
        lblTenpoNM.Refresh()
    End Sub

    Private Sub txtTanto_Validated(sender As Object, e As EventArgs) Handles txtTanto.Validated

        lblTantoNM.Text = fncGetNM_MyTable(gdtbTANTO, fncCheck_CInt(txtTanto.Text))
        lblTantoNM.Refresh()
    End Sub

    ''' <summary>
    ''' Looks up the control's text in dtb. It returns 1 when found, writing the name to strNM and
    ''' clearing mblnERR_On. It returns -1 when the lookup gives "未登録"; the error is cleared only if
    ''' bln未登録_許可 is True, otherwise the text is selected and refocused. It returns 0 when skipped
    ''' or when the text is empty. sender must be an NnsTextBox, or DirectCast throws.
    ''' </summary>
    Private Function fncGetNM(ByVal bln未登録_許可 As Boolean _
                        , ByVal sender As Object _
                        , ByRef strNM As String _
                        , ByVal dtb As DataTable) As Integer


        Dim udtNns As NnsTextBox.NnsTextBox = DirectCast(sender, NnsTextBox.NnsTextBox)
        Dim strNmWork As String = ""
        Dim objCd As Object

        fncGetNM = 0

        ' The flag starts True, so the skipped and empty cases both leave an error standing.
        mblnERR_On = True           'エラー発生
        ' The empty branch skips the lookup when code is filling the field or the box already
        ' shows an error; the result stays 0.
        If mblnChk_Cancel Or udtNns.NnsErrValue Then
        ElseIf udtNns.Text = "" Then
            udtNns.Focus()                  'フォーカスセット 
            mblnERR_On = True               'エラー発生 
        Else
            objCd = udtNns.Text
            strNmWork = fncGetNM_MyTable(dtb, objCd)
            If strNmWork <> "未登録" Then
                udtNns.Text = objCd.ToString
                mblnERR_On = False
                strNM = strNmWork
                fncGetNM = 1
            Else
                fncGetNM = -1
                If bln未登録_許可 Then
                    mblnERR_On = False
                Else
                    udtNns.SelectAll()              'フィールド内容反転
                    udtNns.Focus()                  'フォーカスセット
                    mblnERR_On = True               'エラー発生 
                End If
            End If
        End If
        ' The cancel flag is reset on every path, so it suppresses one check at most.
        mblnChk_Cancel = False
    End Function

#End Region

#Region "フォームコントロール・イベント処理"

    ''' <summary>
    ''' For each key field in KeyCtrl order from 店舗 to 伝票番号, refills it when its intInit is above 0
    ''' or bln初期化 is True. mblnChk_Cancel is held True meanwhile, so checks that test it treat the
    ''' values as set by code. Example: with intInit 0 and bln初期化 False, the field keeps its last
    ''' value.
    ''' </summary>
    Private Sub subInit_KeyControl(ByVal bln初期化 As Boolean)

        Dim intI As Integer

        For intI = KeyCtrl.店舗 To KeyCtrl.伝票番号
            If 0 < gudt項目Data(intI).intInit Or bln初期化 = True Then
                mblnChk_Cancel = True
                Select Case intI
                    Case KeyCtrl.店舗
                        ' A 処理店舗 other than C_本部店舗 takes precedence; otherwise the terminal's own
                        ' store is used.
                        If gintIni処理店舗 <> C_本部店舗 Then
                            mctrlKey(intI).Text = gintIni処理店舗.ToString
                            lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, gintIni処理店舗)
                        Else
                            mctrlKey(intI).Text = gintIni店舗.ToString
                            lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, gintIni店舗)
                        End If
                    Case KeyCtrl.担当者
                        mctrlKey(intI).Text = glngIni担当者.ToString
                        lblTantoNM.Text = fncGetNM_MyTable(gdtbTANTO, glngIni担当者)
                    Case KeyCtrl.値引率
                        mctrlKey(intI).Text = gudt項目Data(intI).strNewSet

                    Case KeyCtrl.処理日付
                        ' A strNewSet that converts to 0 leaves the date blank; any other value,
                        ' such as "1", puts today's date in yyyy/MM/dd.
                        If 0 = fncCheck_CInt(gudt項目Data(intI).strNewSet) Then
                            mctrlKey(intI).Text = ""
                        Else
                            '   11/02 coments 発注日付 --> 処理日付 に
                            mctrlKey(intI).Text = Format(Today, "yyyy/MM/dd")
                        End If
                    Case Else
                        mctrlKey(intI).Text = gudt項目Data(intI).strNewSet
                End Select
            End If
        Next

        mblnChk_Cancel = False

    End Sub

    ''' <summary>
    ''' Focuses the first field in KeyCtrl order whose intFocus is above 0; if none qualifies, 備考
    ''' gets focus. The cancel flag is raised during Focus so the Validated handler of the field
    ''' being left, such as the date lock check, doesn't react to the move.
    ''' </summary>
    Private Sub subSetFocus_KeyControl()

        Dim intI As Integer

        mblnChk_Cancel = True

        For intI = KeyCtrl.店舗 To KeyCtrl.伝票番号
            If 0 < gudt項目Data(intI).intFocus Then
                mctrlKey(intI).Focus()
                mblnChk_Cancel = False
                Exit Sub
            End If
        Next

        mctrlKey(KeyCtrl.備考).Focus()
        mblnChk_Cancel = False
    End Sub

    ''' <summary>
    ''' Every key field except 備考 must be non-empty, and the loop stops at the first empty one. An
    ''' empty 値引率 matches no Case, so it raises no message and the loop goes on. Store and staff
    ''' must then exist in their tables, and the slip number must not be 0. The CInt calls expect
    ''' numeric text.
    ''' </summary>
    Private Function fncCheck_HeddaKeyValue() As Boolean
        'コード入力項目のチェック

        Dim intI As Integer             ' index
        Dim strErrMsg As String = ""    ' error message

        For intI = KeyCtrl.店舗 To KeyCtrl.伝票番号
            '入力必須項目は値が有るかを調べる
            If intI <> KeyCtrl.備考 Then
                If mctrlKey(intI).Text = "" Then
                    Select Case intI
                        Case KeyCtrl.店舗
                            strErrMsg = "店舗番号の入力がありません"
                            Exit For
                        Case KeyCtrl.担当者
                            strErrMsg = "担当者の入力がありません"
                            Exit For

                        Case KeyCtrl.処理日付
                            strErrMsg = "処理日の入力がありません"
                            Exit For
                        Case KeyCtrl.伝票番号
                            strErrMsg = "伝票番号の入力がありません"
                            Exit For
                    End Select
                End If
            End If
        Next

        ' Exit For leaves intI on the failing field, so focus goes back to it. If the loop ran to
        ' the end, the message is empty and this block is skipped.
        If strErrMsg <> "" Then
            MessageBox.Show(strErrMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            mctrlKey(intI).Focus()
            Return False
        End If

        '入力エラーがなければ各項目の整合性を調べる
        If fncGetNM_MyTable(gdtbTENPO, CInt(txtTenpo.Text)) = "未登録" Then
            strErrMsg = "店舗番号の登録がありません"
            intI = KeyCtrl.店舗
        End If

        If strErrMsg = "" Then
            If fncGetNM_MyTable(gdtbTANTO, CInt(txtTanto.Text)) = "未登録" Then
                strErrMsg = "担当者番号の登録がありません"
                intI = KeyCtrl.担当者
            End If
        End If

        '再表示
        If strErrMsg <> "" Then
            MessageBox.Show(strErrMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            mctrlKey(intI).Focus()
            Return False
        End If

        ' A slip number of 0 fails with no message; the Enter handler just exits.
        If CInt(mctrlKey(KeyCtrl.伝票番号).Text.Trim) = 0 Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Puts focus back on the date when CheckLockSDate rejects it, so the user can't leave with a
    ''' locked date.
    ''' </summary>
    Private Sub txtSDate_Validated(sender As Object, e As EventArgs) Handles txtSDate.Validated
        If CheckLockSDate() Then
            txtSDate.Focus()
        End If
    End Sub

    Private Function CheckLockSDate() As Boolean
        '■処理ロック
        Dim strMSG As String
        ' Checks only when the lock flag is on, gintLockDate is above zero and the value is not
        ' being set by code (mblnChk_Cancel). A date outside gstrUnLockFrom to gstrUnLockTo, both
        ' inclusive, gives True. In every other case the function ends without a Return, so it
        ' gives the default False.
        If (gblnEnableLockDate_SDate = True) And (0 < gintLockDate) And (mblnChk_Cancel = False) Then
            ' Both the field text and the two bounds go through fncCheck_CInt, so the range test
            ' compares the integers it returns.
            If (fncCheck_CInt(txtSDate.Text) < fncCheck_CInt(gstrUnLockFrom)) Or (fncCheck_CInt(txtSDate.Text) > fncCheck_CInt(gstrUnLockTo)) Then
                strMSG = "仕入ロック日 " & gstrUnLockFrom & " ～ " & gstrUnLockTo & "以外は入力出来ません"
                MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return True
            End If
        End If
    End Function


    ''' <summary>
    ''' Shows the focused field's strMemo1 as the guide message in the function panel. When
    ''' gblnFlgGuidMsg残す is set, it keeps the current message once and clears the flag. The sender's
    ''' Tag must hold a KeyCtrl index, as set in subInit_HeadPanel.
    ''' </summary>
    Private Sub HeddaControl_GotFocus(sender As Object, e As EventArgs) Handles txtDenp.GotFocus _
                                                                                , txtSDate.GotFocus _
                                                                                , txt値引率.GotFocus _
                                                                                , txtTenpo.GotFocus _
                                                                                , txtTanto.GotFocus _
                                                                                , txtBiko.GotFocus

        Dim intI As Integer


        If gblnFlgGuidMsg残す = True Then
            gblnFlgGuidMsg残す = False
            Exit Sub
        End If

        '一行目コントロールフォーカス
        intI = CType(sender, Control).Tag

        CntFP.mcntFPstrMsg = gudt項目Data(intI).strMemo1
        CntFP.cntsubFP_Disp(5)
    End Sub

    ''' <summary>
    ''' Home opens the master search for field number 3. A result of 0 or more becomes the store
    ''' code. -1 or less counts as a cancel, and the name is looked up again for the current text.
    ''' The label is refreshed on every key, not only Home.
    ''' </summary>
    Private Sub txtTenpo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTenpo.KeyDown
        If e.KeyCode = Keys.Home Then       ''home
            'メニュー検索
            Dim FldNo As Integer = 3
            Dim lngResult As Long = 0

            lngResult = fnc検索ByMasterGet(FldNo, lblTenpoNM)
            If -1 < lngResult Then      '検索成功
                txtTenpo.Text = lngResult.ToString
            Else                                                                                'キャンセル
                lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, fncCheck_CInt(txtTenpo.Text))
            End If

        End If
        lblTenpoNM.Refresh()
    End Sub

    ''' <summary>
    ''' Does the same search as Home, but only while the store box is enabled. Success moves on to
    ''' staff; a cancel keeps focus on the store.
    ''' </summary>
    Private Sub txtTenpo_DoubleClick(sender As Object, e As EventArgs) Handles txtTenpo.DoubleClick
        'メニュー検索
        Dim FldNo As Integer = 3
        Dim lngResult As Long = 0
        If txtTenpo.Enabled = False Then Exit Sub

        lngResult = fnc検索ByMasterGet(FldNo, lblTenpoNM)
        If -1 < lngResult Then      '検索成功
            txtTenpo.Text = lngResult.ToString
            txtTanto.Focus()
        Else                                                                                'キャンセル
            lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, fncCheck_CInt(txtTenpo.Text))
            txtTenpo.Focus()
        End If
        lblTenpoNM.Refresh()
    End Sub

    ''' <summary>
    ''' Works like the store search with field number 14, but the name label is refreshed only when
    ''' Home was pressed.
    ''' </summary>
    Private Sub txtTanto_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTanto.KeyDown
        If e.KeyCode = Keys.Home Then       ''home
            'メニュー検索
            Dim FldNo As Integer = 14
            Dim lngResult As Long = 0

            lngResult = fnc検索ByMasterGet(FldNo, lblTantoNM)
            If -1 < lngResult Then      '検索成功
                txtTanto.Text = lngResult.ToString
            Else                                                                                'キャンセル
                lblTantoNM.Text = fncGetNM_MyTable(gdtbTANTO, fncCheck_CInt(txtTanto.Text))
            End If

            lblTantoNM.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' A click on the staff caption label runs this search too. Success moves focus on to 備考.
    ''' </summary>
    Private Sub txtTanto_DoubleClick(sender As Object, e As EventArgs) Handles txtTanto.DoubleClick, lblTantoCD.Click
        'メニュー検索
        Dim FldNo As Integer = 14
        Dim lngResult As Long = 0
        If txtTanto.Enabled = False Then Exit Sub

        lngResult = fnc検索ByMasterGet(FldNo, lblTantoNM)
        If -1 < lngResult Then      '検索成功
            txtTanto.Text = lngResult.ToString
            txtBiko.Focus()
        Else                                                                                'キャンセル
            lblTantoNM.Text = fncGetNM_MyTable(gdtbTANTO, fncCheck_CInt(txtTanto.Text))
            txtTanto.Focus()
        End If
        lblTantoNM.Refresh()
    End Sub

    ''' <summary>
    ''' Widens the combo by the name label's width while the list is open. DropDownClosed subtracts
    ''' the same width, so that label's width must not change in between.
    ''' </summary>
    Private Sub cboTenpo_DropDown(sender As Object, e As EventArgs) Handles cboTenpo.DropDown
        cboTenpo.Width += lblTenpoNM.Width
    End Sub

    Private Sub cboTenpo_DropDownClosed(sender As Object, e As EventArgs) Handles cboTenpo.DropDownClosed
        cboTenpo.Width -= lblTenpoNM.Width
        txtTanto.Focus()
    End Sub

    Private Sub cboTenpo_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboTenpo.SelectionChangeCommitted
        ' SelectedIndex is used as the row index into gdtbTENPO, so the combo's items must be in
        ' the same order as the table rows.
        txtTenpo.Text = gdtbTENPO.Rows(cboTenpo.SelectedIndex)("CD").ToString
        lblTenpoNM.Text = gdtbTENPO.Rows(cboTenpo.SelectedIndex)("NM").ToString
        txtTanto.Focus()
    End Sub
    Private Sub cboTanto_DropDown(sender As Object, e As EventArgs) Handles cboTanto.DropDown
        cboTanto.Width += lblTantoNM.Width
    End Sub

    Private Sub cboTanto_DropDownClosed(sender As Object, e As EventArgs) Handles cboTanto.DropDownClosed
        cboTanto.Width -= lblTantoNM.Width
        txtBiko.Focus()
    End Sub

    Private Sub cboTanto_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboTanto.SelectionChangeCommitted
        ' Uses the same index-to-row rule as the store combo, here against gdtbTANTO.
        txtTanto.Text = gdtbTANTO.Rows(cboTanto.SelectedIndex)("CD").ToString
        lblTantoNM.Text = gdtbTANTO.Rows(cboTanto.SelectedIndex)("NM").ToString

        txtBiko.Focus()
    End Sub

    Private Sub txtSDate_DoubleClick(sender As Object, e As EventArgs) Handles txtSDate.DoubleClick
        ' Focus moves to the slip number only when subShowCalendar returns True.
        If subShowCalendar(sender, Me) Then txtDenp.Focus()
    End Sub

    Private Sub lblSDate_Click(sender As Object, e As EventArgs) Handles lblSDate.Click
        ' A click on the date label opens the same calendar for txtSDate.
        If subShowCalendar(txtSDate, Me) Then txtDenp.Focus()
    End Sub
#End Region


End Class
