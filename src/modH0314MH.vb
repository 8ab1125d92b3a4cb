' Holds the program-wide state for H0314MH and the routines that fill it at start-up. fncStartMain
' must run first, after gobjCommDB has been assigned elsewhere: it sets the paths, runs the common
' start-up and copies the initial settings into the gstrIni/gintIni fields. fncInitDB then opens
' the connection or reuses an open one, hands it and gobjCommDB to the master-table objects and
' lookup forms, and loads system-master and name-master options into module fields. fncMakeNowSQL
' builds a slip query from the key in gobjKAKUDOUP.mudtKEY, and fncPrint runs such a query into
' gdtbPrint and shows it as a landscape report. GetTAXKUBN resolves a tax class, falling back to
' the department master.
Option Strict Off
Option Explicit On

Imports GrapeCity.ActiveReports

Module modH0314MH

    Public gstrPGMID As String = "H0314MH"
    ''' <summary>
    ''' Starts as Nothing and is not created in this module. It must be assigned before fncStartMain
    ''' or fncInitDB runs, because both use it straight away.
    ''' </summary>
    Public gobjCommDB As clsCommDB.mclsCommDB = Nothing

    ''' <summary>
    ''' These objects, gobjKAKUDOUP and the lookup forms are created with the module but get no
    ''' connection until fncInitDB copies gobjCommDB.mcnnMate and gobjCommDB into them. They should
    ''' not be queried before that call.
    ''' </summary>
    Public gobjTanto As New clsTANTO.mclsTANTO    '担当者マスター
    Public gobjTenpo As New clsTENPO.mclsTENPO    '店舗マスター
    Public gobjSYOHN As New clsSYOHN.mclsSYOHN    '商品マスター
    Public gobjSiire As New clsSIIRE.mclsSIIRE    '仕入先マスター
    Public gobjBumon As New clsBUMON.mclsBUMON    '部門マスター
    Public gobjTaxmf As New clsTAXMF.mclsTAXMF    '消費税率マスター
    Public gobjSystem As New clsSYSTM.mclsSYSTM    'システムマスター
    Public gobjSName As New clsSNAME.mclsSNAME    'その他名称マスター
    Public gobjMaker As New clsMAKER.mclsMAKER    'メーカー名マスター
    Public gobjTag As New clsTAGTR.mclsTAGTR     'タグ発行マスター
    ''' <summary>
    ''' Shared by fncMakeNowSQL, which reads its mudtKEY as the slip key, and fncPrint, which runs
    ''' the query through it. GetTAXKUBN does not use it.
    ''' </summary>
    Public gobjKAKUDOUP As New clsKAKUDOUP.mclsKAKUDOUP
    Public gFrmMs_Get As New frmMASTER_GET.mfrmMASTER_GET
    Public gobjPassWord As New cls共通.mFrmPassWord
    Public gobj共通TAX As New cls共通.mclsTAX
    Public gobj共通JAN As New cls共通.mClsＪＡＮ管理
    Public gobj共通4Out5in As New cls共通.mcls4Out5in

#Region "一般処理"

    '初期設定クラスに書き込まれた値を読み込みます
    Public gintIni会社 As Integer
    ''' <summary>
    ''' These fields, together with gintIni会社 above, are filled only by fncStartMain from
    ''' gobjCommDB.Xml初期設定. Until it runs they hold zero, Nothing or False, and gintIni会社 in
    ''' particular is part of every query key built later.
    ''' </summary>
    Public gintIni店舗 As Integer
    Public gstrIni名称 As String
    Public gintIni端末 As Integer
    Public gstrIni端末名称 As String
    Public glngIni担当者 As Long
    Public gintInt複数起動 As Integer
    Public gstrIniオラクル As String
    Public gstrIniCSV_READ_PATH As String
    Public gstrIniCSV_READ_PATHLast As String
    Public gintIniCSV_READ_Last As Integer
    Public gstrIniCSV_WRITE_PATH As String
    Public gstrIniCSV_WRITE_PATHLast As String
    Public gintIniCSV_WRITE_Last As Integer
    Public gstrIniEXCEL_PATH As String
    Public gstrIniPDF_PATH As String
    Public gstrIniLOG_PATH As String
    Public gstrIniLOG As String
    Public gintIni端末Level As Integer
    Public gintIni担当Level As Integer
    Public gintIniメンテMode As Integer
    Public gblnIni実行chk As Boolean
    Public gintIniSuperPassWord As Integer
    Public gintIniPrintNo As Integer
    Public gintIni検索 As Integer
    Public gintIni処理店舗 As Integer
    Public gintIni週開始曜日 As Integer
    Public gintIni合計検証 As Integer
    Public gintIni複数実行 As Integer
    Public gintIni履歴実行 As Integer
    Public gintIniMATE As Integer
    Public gintIni発仕分配 As Integer
    Public gintIni伝票変更Pass As Integer
    Public gintIni伝票削除Pass As Integer
    Public gintIni下代表示 As Integer

    ''' <summary>メニューパス</summary>
    Public gstrAPL_PATH As String

    ''' <summary>起動時の日付</summary>
    Public gintSTART_Date As Integer

    ''' <summary>起動時の時刻</summary>
    Public gintSTART_Time As Integer

    '項目メニューの最大数
    Public Const C_MAX_項目 As Integer = 7
    '最大Fkeyメニュー数
    Public Const C_MAX_Fkey As Integer = 24
    '最大項目数(Visibleの制御に使用)
    Public Const C_SIZE_INIT As Integer = 5
    '本部店舗コード（在庫管理上）
    Public Const C_本部店舗 As Integer = 99999

    'Fkey番号
    Public Const F終了 As Integer = 1
    ''' <summary>
    ''' Every function-key number defined here lies within 1 to C_MAX_Fkey (24). Not every number in
    ''' that range has a constant.
    ''' </summary>
    Public Const F中止 As Integer = 3
    Public Const F季節 As Integer = 4
    Public Const Fフリー As Integer = 5
    Public Const F新規 As Integer = 6
    Public Const F変更 As Integer = 7
    Public Const F削除 As Integer = 8
    Public Const F印刷 As Integer = 9
    Public Const F検索 As Integer = 11
    Public Const F実行 As Integer = 12
    Public Const F担当 As Integer = 13
    Public Const F印刷ｸﾘｱ As Integer = 15
    Public Const F設定 As Integer = 17

#End Region


#Region "印刷処理"
    'DataTable
    Public gdtbPrint As DataTable = Nothing
    Public gudtMeisai() As clsKAKUDOUP.mclsKAKUDOUP.Data_M
    Public gintReadMax As Integer
    ''' <summary>
    ''' Set by fncInitDB from the system master's mintHASU, and only when that lookup succeeds.
    ''' </summary>
    Public gint端数処理 As Integer

    Public gint発注区分 As Integer
    Public gint発注方法 As Integer
    ''' <summary>
    ''' fncInitDB sets the colour flag True only when name-master SUB 49 is found with a positive
    ''' VALUE1. The size flag works the same way with SUB 50.
    ''' </summary>
    Public gblnColorNameType As Boolean
    Public gblnSizeNameType As Boolean

    Public gstrSelectTenpo As String

    Public gblnZeierr As Boolean = False

#End Region

#Region "シートロック"
    ''' <summary>
    ''' fncInitDB fills these from the system master. The two strings stay Nothing when the stored
    ''' lock date is zero or less, so any code comparing dates against them must allow for that.
    ''' </summary>
    Public gintLockDate As Integer                             'LOCK日付
    Public gstrUnLockFrom As String                            '修正可能開始日   "yyyyMMdd"形式
    Public gstrUnLockTo As String                              '修正可能終了日   "yyyyMMdd"形式

    Public gintSyohnTenpoLock As Integer = 0 '商品マスター読込処理　0: 本部（店舗０）のみ　1:指定された店舗のみ

#End Region

#Region "担当者モード"
    Public Enum 処理Mode As Integer
        新規 = 0                      '新規
        変更 = 1                      '変更
        削除 = 2                      '削除
    End Enum

    ''' <summary>
    ''' Starts at 新規. The enum values 0 to 2 are not the same numbers as the F新規, F変更 and F削除 key
    ''' constants (6 to 8), so the two should not be mixed.
    ''' </summary>
    Public genmMode As 処理Mode = 処理Mode.新規
#End Region

#Region "キー項目EndPosition管理定数"
    Public Enum KeyCtrl As Integer
        店舗 = 2
        備考 = 3
        担当者 = 4
        値引率 = 5
        処理日付 = 6
        伝票番号 = 7
    End Enum
#End Region

#Region "項目Structureの定義"
    Public Structure 項目
        '項目名称
        Public strName As String
        '現在の階層
        Public intLevel As Integer
        '起動時の階層
        Public intInit As Integer
        'この階層までのメニュー項目Index
        Public intIndex As Integer
        'Tabstopかどうか
        Public intTabStop As Integer
        'Focus可能かどうか
        Public intFocus As Integer
        'Visibale制御が必要な場合
        Public strNewSet As String
        Public strMemo1 As String
        Public strMemo2 As String
    End Structure
#End Region

    ''' <summary>
    ''' Declared with upper bound C_MAX_項目, so the array has 8 elements, indices 0 to 7.
    ''' </summary>
    Public gudt項目Data(C_MAX_項目) As 項目

#Region "色用変数"
    Public gblnFlgGuidMsg残す As Boolean = False
    ''' <summary>
    ''' Foreground colours (gcolF…) and background colours (gcolB…) come in matching sets for the
    ''' フリー, 季節, 新規, 変更, 削除 and 印字 modes. The bracketed label strings below pair with the same
    ''' modes.
    ''' </summary>
    Public gcolFフリー As Color = Color.Black
    Public gcolF季節 As Color = Color.Black
    Public gcolF新規 As Color = Color.Blue
    Public gcolF変更 As Color = Color.FromArgb(255, 130, 0)
    Public gcolF削除 As Color = Color.FromArgb(255, 0, 130)
    Public gcolF印字 As Color = Color.FromArgb(0, 130, 255)

    Public gcolBフリー As Color = Color.FromArgb(235, 235, 235)
    Public gcolB季節 As Color = Color.FromArgb(235, 235, 235)
    Public gcolB新規 As Color = Color.LightCyan
    Public gcolB変更 As Color = Color.FromArgb(255, 255, 190)
    Public gcolB削除 As Color = Color.FromArgb(255, 190, 255)
    Public gcolB印字 As Color = Color.FromArgb(190, 255, 255)

    Public gstrフリー処理 As String = ""
    Public gstr新規処理 As String = "[ 新規処理 ]"
    Public gstr変更処理 As String = "[ 変更処理 ]"
    Public gstr削除処理 As String = "[ 削除処理 ]"
    Public gstr印字処理 As String = "[ 印字処理 ]"

    ''' <summary>
    ''' This default of 100 is kept when the system master's mintSIDENGYO is zero or less. Otherwise
    ''' fncInitDB overwrites it.
    ''' </summary>
    Public gintMAX仕入伝票行 As Integer = 100

    ''' <summary>
    ''' fncInitDB resets this to False and sets it True only when name-master SUB 34 has a positive
    ''' VALUE1.
    ''' </summary>
    Public gbln数量小数桁 As Boolean = False

#End Region

#Region "設定値"
    ''' <summary>
    ''' Both are filled from the same name-master row, SUB 302: 原価 from VALUE1 and 売価 from VALUE2.
    ''' Each is reset to 0 first.
    ''' </summary>
    Public gintRound原価 As Integer = 0
    Public gintRound売価 As Integer = 0

    Public glstLayOut As New List(Of String)
    Public gintLastGyo As Integer = 0

    ''' <summary>
    ''' fncInitDB sets these True only when SUB 60 (税抜) and SUB 279 (新売価) are found with a positive
    ''' VALUE1.
    ''' </summary>
    Public bln定価は税抜 As Boolean = False
    Public bln掛率は新売価 As Boolean = False
    ''' <summary>
    ''' Taken from SUB 283 VALUE1 exactly as stored, so a stored 0 gives 0 copies. The default of 1
    ''' applies only when the row is absent.
    ''' </summary>
    Public gint印刷枚数 As Integer = 1
    ''' <summary>
    ''' Comes from SUB 179. CBool of VALUE1 gives False for 0 and True for any other value,
    ''' including negatives. The default True applies when the row is absent.
    ''' </summary>
    Public gblnEnableLockDate_SDate As Boolean = True

    ''' <summary>
    ''' These are display-order values for the master lookup form, each taken from VALUE1 of a
    ''' name-master row SUB 101 to 114. The suffixes do not follow the SUB order: for example, SUB
    ''' 101 feeds _03 and SUB 102 feeds _07.
    ''' </summary>
    Public gintDispSort_03 As Integer = 0
    Public gintDispSort_07 As Integer = 0
    Public gintDispSort_06 As Integer = 0
    Public gintDispSort_05 As Integer = 0
    Public gintDispSort_08 As Integer = 0
    Public gintDispSort_09 As Integer = 0
    Public gintDispSort_14 As Integer = 0
    Public gintDispSort_22 As Integer = 0
    Public gintDispSort_23 As Integer = 0
    Public gintDispSort_1308 As Integer = 0
    Public gintDispSort_1306 As Integer = 0
    Public gintDispSort_1303 As Integer = 0
    Public gintDispSort_10 As Integer = 0
    Public gintDispSort_04 As Integer = 0
#End Region

#Region "フォーム起動"
    'Enable有無起動
    Public mobjDENP_Get As New frmSK_DENP_GET.mFrmSK_DENP_GET
    ''' <summary>
    ''' This form and mobjDENP_Get above receive the shared connection and gobjCommDB in fncInitDB,
    ''' under their own member names.
    ''' </summary>
    Public gFrm店舗選択 As New Frm店舗選択.mFrm店舗選択

#End Region

#Region "プリンターリスト"
    ''' <summary>
    ''' Filled by fncStartMain from Xmlプリンター. It stays an empty string until then.
    ''' </summary>
    Public gstrIniプリンター As String = ""
#End Region

    '''=========================================================================
    ''' <summary>
    '''   プログラムのメイン開始関数
    ''' </summary>
    '''=========================================================================
    Public Function fncStartMain() As Boolean

        ' Returns False after showing its own message, which tells the user the program will
        ' close. It returns True once every setting has been copied.
        Dim strMSG As String = ""

        'パスを指定
        '==========================================================================================
        gstrAPL_PATH = Application.StartupPath            'メニューパス
        ' These are set ahead of pfc共通開始, so that call already sees this program's start-up path
        ' and id.
        gobjCommDB.mstrPATH = gstrAPL_PATH
        gobjCommDB.mstrPGMID = gstrPGMID
        If gobjCommDB.pfc共通開始(Nothing) = False Then
            strMSG = "プログラム開始できませんでした。強制終了いたします。"
            MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        '初期設定ファイルの読込
        '=========================================================================================

        gintIni会社 = CInt(gobjCommDB.Xml初期設定.Xml会社)
        ' Settings are read only after pfc共通開始 has returned True. CInt, CLng and CBool throw
        ' InvalidCastException when a setting holds non-numeric text, so a bad value stops
        ' start-up with an exception rather than a False return.
        gintIni店舗 = CInt(gobjCommDB.Xml初期設定.Xml店舗)
        gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
        gintIni端末 = CInt(gobjCommDB.Xml初期設定.Xml端末)
        gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
        glngIni担当者 = CLng(gobjCommDB.Xml初期設定.Xml担当者)
        gintInt複数起動 = CInt(gobjCommDB.Xml初期設定.Xml複数起動)
        gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル
        gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
        gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
        gintIniCSV_READ_Last = CInt(gobjCommDB.Xml初期設定.XmlCSV_READ_Last)
        gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
        gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
        gintIniCSV_WRITE_Last = CInt(gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last)
        gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
        gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
        gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
        gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG
        gintIni端末Level = CInt(gobjCommDB.Xml初期設定.Xml端末Level)
        gintIni担当Level = CInt(gobjCommDB.Xml初期設定.Xml担当Level)
        gintIniメンテMode = CInt(gobjCommDB.Xml初期設定.XmlメンテMode)
        gblnIni実行chk = CBool(gobjCommDB.Xml初期設定.Xml実行チェック)
        gintIniSuperPassWord = CInt(gobjCommDB.Xml初期設定.XmlSuperPassWord)
        gintIniPrintNo = CInt(gobjCommDB.Xml初期設定.XmlPrintNo)
        gintIni検索 = CInt(gobjCommDB.Xml初期設定.Xml検索)
        gintIni処理店舗 = CInt(gobjCommDB.Xml初期設定.Xml処理店舗)
        gintIni週開始曜日 = CInt(gobjCommDB.Xml初期設定.Xml週開始曜日)
        gstrIniプリンター = gobjCommDB.Xml初期設定.Xmlプリンター
        gintIni合計検証 = CInt(gobjCommDB.Xml初期設定.Xml合計検証)
        gintIni複数実行 = CInt(gobjCommDB.Xml初期設定.Xml複数実行)
        gintIni履歴実行 = CInt(gobjCommDB.Xml初期設定.Xml履歴実行)
        gintIniMATE = CInt(gobjCommDB.Xml初期設定.XmlMATE)
        gintIni発仕分配 = CInt(gobjCommDB.Xml初期設定.Xml発仕分配)
        gintIni伝票変更Pass = CInt(gobjCommDB.Xml初期設定.Xml伝票変更Pass)
        gintIni伝票削除Pass = CInt(gobjCommDB.Xml初期設定.Xml伝票削除Pass)
        gintIni下代表示 = CInt(gobjCommDB.Xml初期設定.Xml下代表示)

        Return True

    End Function

    ''' <summary>
    ''' プロジェクト全体での初期値を設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Function fncInitDB() As String
        ' Returns an empty string on success and a message on failure. The caller decides how to
        ' show the message and end the program.
        Dim strMSG As String = ""

        ' An open connection is reused. Only the Closed state triggers pfcDBOpen, so any other
        ' state goes on without reopening.
        If gobjCommDB.mcnnMate.State = ConnectionState.Closed Then
            '=========================================================================================
            If gobjCommDB.pfcDBOpen = False Then
                strMSG = "データベースに接続できませんでした。強制終了いたします。"
                Return strMSG
            End If
        End If

        'テーブルクラスをオープンしたConnectionを使うように設定
        '==========================================================================================
        gobjTanto.mcnnMate = gobjCommDB.mcnnMate
        ' Every table object and form receives the same connection object. All of their queries
        ' therefore go through it, and closing it affects all of them.
        gobjTenpo.mcnnMate = gobjCommDB.mcnnMate
        gobjSYOHN.mcnnMate = gobjCommDB.mcnnMate
        gobjSiire.mcnnMate = gobjCommDB.mcnnMate
        gobjBumon.mcnnMate = gobjCommDB.mcnnMate
        gobjTaxmf.mcnnMate = gobjCommDB.mcnnMate
        gobjSystem.mcnnMate = gobjCommDB.mcnnMate
        gobjSName.mcnnMate = gobjCommDB.mcnnMate
        gobjMaker.mcnnMate = gobjCommDB.mcnnMate
        gobjTag.mcnnMate = gobjCommDB.mcnnMate
        gobjKAKUDOUP.mcnnMate = gobjCommDB.mcnnMate
        gFrmMs_Get.mcnnMate = gobjCommDB.mcnnMate
        mobjDENP_Get.mcnnMate = gobjCommDB.mcnnMate
        gFrm店舗選択.mcnnMate = gobjCommDB.mcnnMate

        'テーブルクラスをオープンしたConnectionを使うように設定
        '==========================================================================================
        gobjTanto.mobjcommDB = gobjCommDB
        ' The shared gobjCommDB goes into members whose names differ per class: mobjcommDB,
        ' mobjCmn, gobjCommDB and gobjcommDB.
        gobjTenpo.mobjcommDB = gobjCommDB
        gobjSYOHN.mobjcommDB = gobjCommDB
        gobjSiire.mobjcommDB = gobjCommDB
        gobjBumon.mobjcommDB = gobjCommDB
        gobjTaxmf.mobjcommDB = gobjCommDB
        gobjSystem.mobjcommDB = gobjCommDB
        gobjSName.mobjcommDB = gobjCommDB
        gobjMaker.mobjcommDB = gobjCommDB
        gobjTag.mobjcommDB = gobjCommDB
        gobjKAKUDOUP.mobjcommDB = gobjCommDB
        gFrmMs_Get.mobjCmn = gobjCommDB
        mobjDENP_Get.gobjCommDB = gobjCommDB
        gFrm店舗選択.gobjcommDB = gobjCommDB

        ' The start date and time are copied from the values pfcGetSysdate leaves in mintSYSDATE
        ' and mintSYSDATE_Time.
        gobjCommDB.pfcGetSysdate()
        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time

        With gobjSystem
            ' The record is cleared and keyed by company only before fncシステム_get. A False result
            ' aborts with a message, unlike the name-master lookups below, which fall back to
            ' defaults.
            .subシステム_Clear_All()

            '会社の設定
            .mudtSYSTM(0).mintKAISYA = gintIni会社

            If .fncシステム_get = True Then
                gint端数処理 = .mudtSYSTM(0).mintHASU       '端数処理
                gintLockDate = .mudtSYSTM(0).mintSIRLOCK    'LOCK日付
                ' The unlock range is computed only when a positive lock date exists. The lock
                ' date is an integer in yyyyMMdd form; Format with 0000/00/00 inserts slashes so
                ' Date.Parse can read it.
                If 0 < .mudtSYSTM(0).mintSIRLOCK Then
                    Dim dteFROM As Date = Date.Parse(Format(gintLockDate, "0000/00/00"))
                    Dim dteTO As Date = Date.Parse(Format(gintLockDate, "0000/00/00"))
                    dteFROM = dteFROM.AddDays(1)    'LOCKの翌日
                    dteTO = dteTO.AddMonths(1)      'LOCKの１か月後
                    ' From is the day after the lock date. To is then recomputed as the last day
                    ' of From's month. For example, a lock on the 15th gives From the 16th and To
                    ' that month's end; a lock on a month's last day gives From the 1st and To the
                    ' end of the following month.
                    gstrUnLockFrom = Format(dteFROM, "yyyyMMdd")  '比較日付に入れる
                    dteFROM = New Date(dteFROM.Year, dteFROM.Month, 1)
                    dteTO = dteFROM.AddMonths(1).AddDays(-1)
                    gstrUnLockTo = Format(dteTO, "yyyyMMdd")  '比較日付に入れる
                End If
                If 0 < .mudtSYSTM(0).mintSIDENGYO Then
                    gintMAX仕入伝票行 = .mudtSYSTM(0).mintSIDENGYO
                End If
            Else
                Return "システムマスター情報の取得に失敗しました。強制終了します。"
            End If
        End With

        'その他名称ﾏｽﾀｰの設定
        gobjSName.mudtSNAME(0).mintKAISYA = gintIni会社
        ' Each name-master lookup follows the same pattern: set company, MAIN 999 and a SUB, reset
        ' the target to its default, then take VALUE1 (or VALUE2) only if fncその他名_get returns
        ' True. Index 0 of mudtSNAME is reused, so each SUB must be set before its own call.
        gobjSName.mudtSNAME(0).mintMAIN = 999
        gobjSName.mudtSNAME(0).mlngSUB = 34
        gbln数量小数桁 = False
        If gobjSName.fncその他名_get = True Then
            If 0 < gobjSName.mudtSNAME(0).mdecVALUE1 Then
                '数量小数２位ありフラグが１ならＯＮ
                gbln数量小数桁 = True
            End If
        End If

        '店舗別商品マスター読込設定ON/OFF
        gobjSName.mudtSNAME(0).mintKAISYA = gintIni会社
        gobjSName.mudtSNAME(0).mintMAIN = 999
        gobjSName.mudtSNAME(0).mlngSUB = 40
        gintSyohnTenpoLock = 0 '未設定時は0
        If gobjSName.fncその他名_get = True Then
            gintSyohnTenpoLock = CInt(gobjSName.mudtSNAME(0).mdecVALUE1)
        End If
        ' Passed on so that gobjSYOHN's product reads follow the same store rule that
        ' fncMakeNowSQL uses for its SYOHN join.
        gobjSYOHN.mintSyohnTenpoLock = gintSyohnTenpoLock

        '色名⇒カラーNoにした場合の制御
        gobjSName.mudtSNAME(0).mintKAISYA = gintIni会社
        gobjSName.mudtSNAME(0).mintMAIN = 999
        gobjSName.mudtSNAME(0).mlngSUB = 49
        gblnColorNameType = False
        ' The flag becomes True only when the row is found and its VALUE1 is positive. Otherwise
        ' it stays False.
        If gobjSName.fncその他名_get() = True And 0 < gobjSName.mudtSNAME(0).mdecVALUE1 Then
            gblnColorNameType = True
        End If

        'サイズ名⇒サイズNoにした場合の制御
        gobjSName.mudtSNAME(0).mintKAISYA = gintIni会社
        gobjSName.mudtSNAME(0).mintMAIN = 999
        gobjSName.mudtSNAME(0).mlngSUB = 50
        gblnSizeNameType = False
        If gobjSName.fncその他名_get() = True And 0 < gobjSName.mudtSNAME(0).mdecVALUE1 Then
            gblnSizeNameType = True
        End If

        '処理区分の取得
        gintRound原価 = 0
        gintRound売価 = 0
        gobjSName.mudtSNAME(0).mintKAISYA = gintIni会社
        gobjSName.mudtSNAME(0).mintMAIN = 999
        gobjSName.mudtSNAME(0).mlngSUB = 302
        If gobjSName.fncその他名_get() = True Then
            ' CInt rounds a decimal half to even, so a stored 2.5 becomes 2 and 3.5 becomes 4.
            gintRound原価 = CInt(gobjSName.mudtSNAME(0).mdecVALUE1)
            gintRound売価 = CInt(gobjSName.mudtSNAME(0).mdecVALUE2)
        End If

        '定価は税抜きなら１
        gobjSName.mudtSNAME(0).mintKAISYA = gintIni会社
        gobjSName.mudtSNAME(0).mintMAIN = 999
        gobjSName.mudtSNAME(0).mlngSUB = 60
        bln定価は税抜 = False
        If gobjSName.fncその他名_get() = True And 0 < gobjSName.mudtSNAME(0).mdecVALUE1 Then
            bln定価は税抜 = True
        End If

        '掛率は新売価から
        gobjSName.mudtSNAME(0).mintKAISYA = gintIni会社
        gobjSName.mudtSNAME(0).mintMAIN = 999
        gobjSName.mudtSNAME(0).mlngSUB = 279
        bln掛率は新売価 = False
        If gobjSName.fncその他名_get() = True And 0 < gobjSName.mudtSNAME(0).mdecVALUE1 Then
            bln掛率は新売価 = True
        End If

        '発注書の印刷枚数
        gobjSName.mudtSNAME(0).mintKAISYA = gintIni会社
        gobjSName.mudtSNAME(0).mintMAIN = 999
        gobjSName.mudtSNAME(0).mlngSUB = 283        '発注書印刷枚数
        gint印刷枚数 = 1
        If gobjSName.fncその他名_get = True Then
            gint印刷枚数 = CInt(gobjSName.mudtSNAME(0).mdecVALUE1)
        End If

        'シートロックの有効を設定（0:無、1:有）
        gobjSName.mudtSNAME(0).mintKAISYA = gintIni会社
        gobjSName.mudtSNAME(0).mintMAIN = 999
        gobjSName.mudtSNAME(0).mlngSUB = 179
        gblnEnableLockDate_SDate = True
        If gobjSName.fncその他名_get() = True Then
            gblnEnableLockDate_SDate = CBool(gobjSName.mudtSNAME(0).mdecVALUE1)
        End If

        '画面表示項目の順番設定
        gintDispSort_03 = 0
        gintDispSort_07 = 0
        gintDispSort_06 = 0
        gintDispSort_05 = 0
        gintDispSort_08 = 0
        gintDispSort_09 = 0
        gintDispSort_14 = 0
        gintDispSort_22 = 0
        gintDispSort_23 = 0
        gintDispSort_1308 = 0
        gintDispSort_1306 = 0
        gintDispSort_1303 = 0
        gintDispSort_10 = 0
        gintDispSort_04 = 0
        With gobjSName
            ' Company and MAIN are set once. Only SUB changes between the fourteen calls, which
            ' relies on the other key fields staying in mudtSNAME(0).
            .mudtSNAME(0).mintKAISYA = gintIni会社
            .mudtSNAME(0).mintMAIN = 999
            '■■担当者名
            .mudtSNAME(0).mlngSUB = 101
            If .fncその他名_get() = True Then
                gintDispSort_03 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
            '■■発注区分名
            .mudtSNAME(0).mlngSUB = 102
            If .fncその他名_get() = True Then
                gintDispSort_07 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
            '■■店◆■名
            .mudtSNAME(0).mlngSUB = 103
            If .fncその他名_get() = True Then
                gintDispSort_06 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
            '■■発◆所名
            .mudtSNAME(0).mlngSUB = 104
            If .fncその他名_get() = True Then
                gintDispSort_05 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
            '■■部◆名
            .mudtSNAME(0).mlngSUB = 105
            If .fncその他名_get() = True Then
                gintDispSort_08 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
            '■■備考
            .mudtSNAME(0).mlngSUB = 106
            If .fncその他名_get() = True Then
                gintDispSort_09 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
            '■■最低発注数量
            .mudtSNAME(0).mlngSUB = 107
            If .fncその他名_get() = True Then
                gintDispSort_14 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
            '■■配送曜日名
            .mudtSNAME(0).mlngSUB = 108
            If .fncその他名_get() = True Then
                gintDispSort_22 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
            '■■発注日
            .mudtSNAME(0).mlngSUB = 109
            If .fncその他名_get() = True Then
                gintDispSort_23 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
            '■■数量１
            .mudtSNAME(0).mlngSUB = 110
            If .fncその他名_get() = True Then
                gintDispSort_1308 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
            '■■数量２
            .mudtSNAME(0).mlngSUB = 111
            If .fncその他名_get() = True Then
                gintDispSort_1306 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
            '■■数量３
            .mudtSNAME(0).mlngSUB = 112
            If .fncその他名_get() = True Then
                gintDispSort_1303 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
            '■■掛率
            .mudtSNAME(0).mlngSUB = 113
            If .fncその他名_get() = True Then
                gintDispSort_10 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
            '■■数量単位
            .mudtSNAME(0).mlngSUB = 114
            If .fncその他名_get() = True Then
                gintDispSort_04 = CInt(.mudtSNAME(0).mdecVALUE1)
            End If
        End With


        'マスター読み込みフォーム状態の初期化
        With gFrmMs_Get
            ' The sort values are passed to the lookup form only when its ProductVersion, with the
            ' dots removed and read as an integer, is 2000 or more. Otherwise none of them are
            ' passed.
            If CInt(Replace(.ProductVersion, ".", "")) >= 2000 Then
                ''■■担当者名
                .intDispSort_03 = gintDispSort_03
                ''■■発注区分名
                .intDispSort_07 = gintDispSort_07
                ''■■店◆■名
                .intDispSort_06 = gintDispSort_06
                ''■■発◆所名
                .intDispSort_05 = gintDispSort_05
                ''■■部◆名
                .intDispSort_08 = gintDispSort_08
                ''■■備考
                .intDispSort_09 = gintDispSort_09
                ''■■最低発注数量
                .intDispSort_14 = gintDispSort_14
                ''■■配送曜日名
                .intDispSort_22 = gintDispSort_22
                ''■■発注日
                .intDispSort_23 = gintDispSort_23
                ''■■数量１
                .intDispSort_1308 = gintDispSort_1308
                ''■■数量２
                .intDispSort_1306 = gintDispSort_1306
                ''■■数量３
                .intDispSort_1303 = gintDispSort_1303
                ''■■掛率
                .intDispSort_10 = gintDispSort_10
                ''■■数量単位
                .intDispSort_04 = gintDispSort_04
            End If
        End With

        Return ""
    End Function

    ''' <summary>
    ''' Fills gdtbPrint by running strSQL through gobjKAKUDOUP, then runs rptSITZ over it and shows
    ''' the result in frmView. Returns True only when the viewer closes with DialogResult.Yes. Query
    ''' failure and an empty result each show their own message and return False.
    ''' </summary>
    Public Function fncPrint(ByVal CntFP As cntFkeyPanel.cntFkeyPanel, ByVal strSQL As String) As Boolean

        Dim objReport As rptSITZ
        Dim strMSG As String = ""

        ' The panel shows a status text and a progress bar. Slot 0 is set to 100 and slot 1 steps
        ' through 0, 30 and 100 as the query and the report finish.
        CntFP.mcntFPstrMsg = " 印刷データ収集中・・・"
        CntFP.cntsubFP_Disp(5)
        CntFP.Refresh()

        'プログレスバーの設定
        CntFP.mcntFPintPbar(0) = 100
        CntFP.mcntFPintPbar(1) = 0

        'データセット作成
        '============================================================
        If gdtbPrint Is Nothing Then
            gdtbPrint = New DataTable
        End If

        'データセット作成
        If gobjKAKUDOUP.FncSQL_DataTable_EXEC(gdtbPrint, strSQL) = False Then
            strMSG = "データの取得に失敗しました。"
            MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        End If
        'データが存在しない場合、メッセージを表示し、処理を終了
        If gdtbPrint.Rows.Count = 0 Then
            strMSG = "印刷する伝票はありません。"
            MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        End If

        CntFP.mcntFPintPbar(1) = 30
        CntFP.cntsubFP_Disp(6)

        '印刷処理
        '============================================================
        objReport = New rptSITZ
        ' The report is set to landscape, and the viewer is bound to its Document before Run is
        ' called.
        objReport.DataSource = gdtbPrint
        objReport.Document.Printer.Landscape = True '横に印刷
        My.Forms.frmView.Viewer1.Document = objReport.Document
        objReport.Run()

        CntFP.mcntFPintPbar(1) = 100
        CntFP.cntsubFP_Disp(6)

        If My.Forms.frmView.ShowDialog = Windows.Forms.DialogResult.Yes Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Builds an Oracle query for the live lines (DELDATE = 0) of one slip, ordered by line number
    ''' GYO. The slip is keyed by company plus the date, store, class and slip number in
    ''' gobjKAKUDOUP.mudtKEY. nvl turns nulls into 0 or a space, and SYOHN is outer-joined with (+),
    ''' so a line whose JAN has no product row still appears with JAN_NM as a space.
    ''' </summary>
    Public Function fncMakeNowSQL() As String
        Dim strSQL As String = ""


        strSQL = strSQL & " select "
        strSQL = strSQL & "   nvl(A.TENPO   ,0 ) as TENPO  "
        strSQL = strSQL & "  ,nvl(A.S_DATE  ,0 ) as S_DATE "
        strSQL = strSQL & "  ,nvl(A.DENP    ,0 ) as DENP   "
        strSQL = strSQL & "  ,nvl(A.SIIRE   ,0 ) as SIIRE  "
        strSQL = strSQL & "  ,nvl(A.MEMO  ,' ' ) as MEMO   "
        strSQL = strSQL & "  ,nvl(A.GYO     ,0 ) as GYO    "
        strSQL = strSQL & "  ,nvl(A.TANTOO  ,0 ) as TANTO  "
        strSQL = strSQL & "  ,nvl(A.JAN     ,0 ) as JAN    "
        strSQL = strSQL & "  ,nvl(A.BUMON   ,0 ) as BUMON  "
        strSQL = strSQL & "  ,nvl(A.KOSU   ,0  ) as KOSU   "
        strSQL = strSQL & "  ,nvl(A.HINBAN ,' ') as HINBAN "
        strSQL = strSQL & "  ,nvl(A.COLOR ,' ' ) as COLOR  "
        strSQL = strSQL & "  ,nvl(A.SSIZE ,' ' ) as SSIZE  "
        strSQL = strSQL & "  ,nvl(A.COLONO  ,0 ) as COLONO "
        strSQL = strSQL & "  ,nvl(A.SIZENO  ,0 ) as SIZENO "
        strSQL = strSQL & "  ,nvl(A.DKIN_O   ,0 ) as DKIN_O  "
        strSQL = strSQL & "  ,nvl(A.DKINS_O  ,0 ) as DKINS_O "
        strSQL = strSQL & "  ,nvl(A.DKIN_N   ,0 ) as DKIN_N  "
        strSQL = strSQL & "  ,nvl(A.DKINS_N  ,0 ) as DKINS_N "
        strSQL = strSQL & "  ,nvl(A.UKIN_O   ,0 ) as UKIN_O  "
        strSQL = strSQL & "  ,nvl(A.UKINS_O  ,0 ) as UKINS_O "
        strSQL = strSQL & "  ,nvl(A.UKIN_N   ,0 ) as UKIN_N  "
        strSQL = strSQL & "  ,nvl(A.UKINS_N  ,0 ) as UKINS_N "
        strSQL = strSQL & "  ,nvl(B.NM     ,' ') as JAN_NM "
        strSQL = strSQL & " from KAKUDOUP A, SYOHN B "
        strSQL = strSQL & " where "
        ' Key values are integers appended as text, so no quoting is needed. gobjKAKUDOUP.mudtKEY
        ' must already hold the slip key before this call.
        strSQL = strSQL & "      A.KAISYA = " & gintIni会社.ToString
        strSQL = strSQL & "  AND A.DELDATE = 0"
        With gobjKAKUDOUP
            strSQL = strSQL & "  and A.S_DATE   = " & .mudtKEY.mintSDATE.ToString
            strSQL = strSQL & "  and A.TENPO   = " & .mudtKEY.mintTENPO.ToString
            strSQL = strSQL & "  and A.KUBN   = " & .mudtKEY.mintKUBN.ToString
            strSQL = strSQL & "  and A.DENP   = " & .mudtKEY.mintDENP.ToString
        End With
        strSQL = strSQL & "  and A.KAISYA = B.KAISYA(+)"

        ' When the option is 1, product names join to the rows of the slip's own store. Otherwise
        ' they join to the store-0 (head office) rows of SYOHN.
        If gintSyohnTenpoLock = 1 Then
            strSQL = strSQL & "  and A.TENPO  = B.TENPO(+)"
        Else
            strSQL = strSQL & "  and 0 = B.TENPO(+)"
        End If

        strSQL = strSQL & "  and A.JAN    = B.CD(+)"
        strSQL = strSQL & " order by A.GYO "

        Return strSQL

    End Function

    ''' <summary>
    ''' Starts from intSIRTAX. When that is 9, the department's SIRTAX is used instead, or -1 if the
    ''' department is not found. Afterwards, any non-blank strSiireTax forces 1 unless the result is
    ''' 2. For example: (9, department with SIRTAX 0, blank) gives 0; (9, missing department,
    ''' non-blank) gives 1; (2, any, non-blank) gives 2.
    ''' </summary>
    Public Function GetTAXKUBN(ByVal intSIRTAX As Integer, ByVal intBUMON As Integer, ByVal strSiireTax As String) As Integer
        Dim rtnTAX As Integer = intSIRTAX
        If rtnTAX = 9 Then
            ' Replaces gobjBumon's record array with a fresh one-element array, discarding
            ' whatever an earlier caller left in it.
            gobjBumon.mudtBUMON = New clsBUMON.mclsBUMON.Data(0) {}
            gobjBumon.mudtBUMON(0).mintKAISYA = gintIni会社
            gobjBumon.mudtBUMON(0).mintCD = intBUMON
            If gobjBumon.fnc部門_get Then
                rtnTAX = gobjBumon.mudtBUMON(0).mintSIRTAX
            Else
                rtnTAX = -1
            End If
        End If

        ' Trim means a string of spaces only counts as blank and leaves the result unchanged.
        If Trim(strSiireTax) <> "" And rtnTAX <> 2 Then
            rtnTAX = 1
        End If

        Return rtnTAX

    End Function

End Module
