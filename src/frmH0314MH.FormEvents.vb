' Runs the lifecycle of a detail-entry form. Load builds the shared database object if none was
' passed in, reads the screen definition XML, sets up the panels and grid, picks ASP mode and
' collects label layout files. Shown then draws the function-key footer and header and calls
' subInitDB, which loads master tables into combos and lookup tables, resolves the operator and
' fixes the store and focus. Function-key availability lives in mblnFkeyUse and reaches the footer
' only through subFkey_Function. On close, initial settings are saved and the connection is closed
' if it was closed at load.
Option Strict Off
Option Explicit On

Imports GrapeCity.Win.MultiRow
Imports System.Drawing
Imports GrapeCity.ActiveReports
Imports System.Windows.Forms

Partial Public Class frmH0314MH
	Inherits System.Windows.Forms.Form

#Region "コンストラクタ"
	Public Sub New()
		MyBase.New()

		'この呼び出しはデザイナで必要です。
		InitializeComponent()

		'InitializeComponent() 呼び出しの後で初期化を追加します。

	End Sub
	Public Sub New(ByVal strArg As String)
		Me.New()
	End Sub
	''' <summary>
	''' Keeps the caller's database object, so Load skips creating a new one.
	''' </summary>
	Public Sub New(ByVal objCommDB As clsCommDB.mclsCommDB)
		MyClass.New()
		gobjCommDB = objCommDB
	End Sub
	Public Sub New(ByVal objCommDB As clsCommDB.mclsCommDB, ByVal strArg As String)
		MyClass.New()
		gobjCommDB = objCommDB
	End Sub
#End Region


#Region "変数"
	''' <summary>
	''' One flag per function key; subFkey_Function copies indexes 1 to C_MAX_Fkey into the footer
	''' panel.
	''' </summary>
	Dim mblnFkeyUse(C_MAX_Fkey) As Boolean
	Dim mctrlKey(C_MAX_項目) As System.Windows.Forms.Control
	Private mblnDoubleAction As Boolean = False
	Private mblnModeASP As Boolean = False         'True:ASP M用 False:通常
#End Region

#Region "フォームLoad"
	Private Sub frmH0314MH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim strLayOutPath As String
		''オブジェクトの作成
		If gobjCommDB Is Nothing Then gobjCommDB = New clsCommDB.mclsCommDB()
		' Captured before any work so FormClosed closes the connection only when it was closed at
		' load, leaving an already open one open.
		mIniCnnState = gobjCommDB.mcnnMate.State

		''メイン処理
		genmMode = 処理Mode.新規
		' End stops the whole application, not just this form, when startup processing fails.
		If Not fncStartMain() Then End

		''XML定義の読み込み
		subXml_画面定義_Read()

		''画面項目の初期化
		subInit_HeadPanel()
		subInit_FuncPanel(mblnFkeyUse)
		subSet_MrsPropaty()

		' With True, the control enabling, key-flag reset and grid clearing are skipped; subInitDB
		' repeats the call with False after the database is read.
		sub画面初期化(True)

		mblnModeASP = False
		' A gintSYS_TYPE of 1 selects ASP mode, which hides the printer labels and turns off the
		' settings key.
		If gobjCommDB.gintSYS_TYPE = 1 Then mblnModeASP = True

		strLayOutPath = Application.StartupPath & "\Label"
		glstLayOut.Clear()
		Call SetLayoutFiles(strLayOutPath, glstLayOut)

	End Sub
#End Region

#Region "フォームShown"
	Private Sub frmH0314MH_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		''ファンクションキーの設定
		subFkey_Function()
		''ヘッダーパネルの設定
		CntHP.mcntHP_Disp()
		' Paints the footer and header before the blocking subInitDB call.
		Me.Refresh()
		''初期情報取得
		subInitDB()

	End Sub
#End Region

#Region "フォームClose"
	Private Sub frmH0314MH_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

		''終了処理
		gobjCommDB.Xml初期設定.Xml担当者 = glngIni担当者.ToString
		' The "0" format writes the level as a whole number.
		gobjCommDB.Xml初期設定.Xml担当Level = Format(gintIni担当Level, "0")
		gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast = gstrIniCSV_WRITE_PATHLast
		gobjCommDB.psb共通終了()

		If mIniCnnState = ConnectionState.Closed Then gobjCommDB.mcnnMate.Close()

	End Sub
#End Region

#Region "初期情報取得"
	Private Sub subInitDB()
		Dim strMsg As String

		CntFP.mcntFPstrMsg = " 初期情報を取得中・・・  しばらくお待ち下さい"
		CntFP.cntsubFP_Disp(5)
		' Refreshes so the wait message is visible while fncInitDB blocks.
		Me.CntFP.Refresh()

		strMsg = fncInitDB()
		' Any non-empty message from fncInitDB is fatal: it is shown and the application ends.
		If strMsg <> "" Then
			MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			End
		End If

		'COMBO BOXへ設定
		Call subMF_Index_Get_Tenpo(cboTenpo)
		Call subMF_Index_Get_Tanto(cboTanto)

		Call subMF_Index_Get_Bumon(Nothing)
		Call subMF_Index_Get_Maker(Nothing)
		Call subMF_Index_Get_Siire(Nothing)

		''デフォルト色テーブルの設定
		Call subMF_Index_Get_その他名(gdtb季節, 3, Nothing)
		' The color and size tables are loaded here only when their name-type flags are False.
		If gblnColorNameType = False Then
			Call subMF_Index_Get_その他名(gdtbColor, 8, Nothing)
		End If
		If gblnSizeNameType = False Then
			Call subMF_Index_Get_その他名(gdtbSIZE, 6, Nothing)
		End If

		If mblnModeASP = False Then
			lblPrinter.Text = fncCheckPrinter(mXml画面定義.XmlMyPrinter.Trim)
		Else
			lblPrinter.Visible = False
			lblPrnTitle.Visible = False
		End If

		'初期設定の取得
		''-----------------------------------------------
		Call subTANTO_Get(False)
		CntHP.mcntHP_NAME(8) = glngIni担当者.ToString

		''バーコードの担当者から始まれば利用される
		Do While CLng(CntHP.mcntHP_NAME(8)) <= 0
			Call subTANTO_Get(False)
		Loop

		''------------------------------------------------
		''初期設定の保存
		CntHP.mcntHP_Disp()

		Call sub画面初期化(False)

		pnlKey.Enabled = True
		' A configured store other than head office is fixed: code and name are filled, both
		' inputs are disabled and focus starts on the staff field.
		If gintIni処理店舗 <> C_本部店舗 Then	'特定店舗の時の対応
			txtTenpo.Text = gintIni処理店舗.ToString
			txtTenpo.Enabled = False
			lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, gintIni処理店舗)
			cboTenpo.Enabled = False
			Me.ActiveControl = txtTanto
		Else
			txtTenpo.Text = gintIni店舗.ToString
			lblTenpoNM.Text = fncGetNM_MyTable(gdtbTENPO, gintIni店舗)
			Me.ActiveControl = txtTenpo
		End If

		'■18/06/21 数量小数桁数
		If gbln数量小数桁 = True Then

			'テンプレートを取得
			Dim myTemp As New Template_H0314MH

			'小数桁数を設定
			myTemp.KOSU.DecimalPlaces = 2
			' Both quantity columns get two decimals on a new template, which replaces the grid's
			' template.
			myTemp.ZKOSU.DecimalPlaces = 2

			'テンプレートを適合
			mrsMeisai.Template = myTemp
		End If

		' Change checks are re-enabled only after all fields are set.
		mblnChk_Cancel = False
		Me.Refresh()

	End Sub
#End Region

#Region "フォームファンクションキーの設定"
	Private Sub subFkey_Function()
		Dim intCnt As Integer

		For intCnt = 1 To C_MAX_Fkey
			CntFP.mcntFPintF_FUNC(intCnt) = mblnFkeyUse(intCnt)
		Next

		CntFP.cntsubFP_Disp(1)

	End Sub
#End Region

#Region "画面の初期化"
	Private Sub sub画面初期化(ByVal blnKeyInit As Boolean)

		'------------------------------------------------------------------------------
		' 機能      : フォームのコントロールの初期化を行う
		'------------------------------------------------------------------------------

		mblnChk_Cancel = True

		'Key部コントロール設定
		Call subInit_KeyControl(blnKeyInit)

		'' ヘッダー部分の表示・印字処理
		With Me

			.lblTkosu.Text = "0"
			.lblTDkei.Text = "0"
			.lblTUkei.Text = "0"

		End With

		Call sub処理区分画面設定(genmMode)

		' Only the False path resets the controls, key flags, grid and detail array.
		If Not blnKeyInit Then
			With Me
				If Not .pnlKey.Enabled Then .pnlKey.Enabled = True

				If gintIni処理店舗 = C_本部店舗 Then
					If Not .txtTenpo.Enabled Then .txtTenpo.Enabled = True
					If Not .cboTenpo.Enabled Then .cboTenpo.Enabled = True
				End If

				If Not .txtSDate.Enabled Then .txtSDate.Enabled = True
				If Not .txtDenp.Enabled Then .txtDenp.Enabled = True
				.lblTenpoNM.BackColor = Color.FromArgb(192, 255, 255)
				.lblTantoNM.BackColor = Color.FromArgb(192, 255, 255)
			End With

			'初期には使用可能なｷｰを設定
			mblnFkeyUse(F終了) = True
			mblnFkeyUse(F中止) = True
			mblnFkeyUse(Fフリー) = False
			mblnFkeyUse(F季節) = False
			mblnFkeyUse(F新規) = True
			mblnFkeyUse(F変更) = True
			mblnFkeyUse(F削除) = True
			' Print and search are offered only outside new mode.
			If genmMode = 処理Mode.新規 Then
				mblnFkeyUse(F印刷) = False
				mblnFkeyUse(F検索) = False
			Else
				mblnFkeyUse(F印刷) = True
				mblnFkeyUse(F検索) = True
			End If
			mblnFkeyUse(F実行) = False
			mblnFkeyUse(F担当) = True
			' The settings key (second-row F5) is turned off in ASP mode.
			mblnFkeyUse(F設定) = Not mblnModeASP

			subFkey_Function()

			' The grid is emptied and gudtMeisai is reallocated with indexes 0 to 5, discarding
			' earlier detail data.
			If mrsMeisai.RowCount > 0 Then mrsMeisai.RowCount = 0

			'明細情報の初期化
			ReDim gudtMeisai(5)

		End If

		mblnChk_Cancel = False

	End Sub
#End Region

#Region "KeyDown"
	Private Sub frmH0314MH_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

		Select Case e.KeyCode
			Case Keys.ShiftKey
				'SHIFTキー押下
				CntFP.cntsubFP_Disp(2)
			Case Keys.F1 To Keys.F24
				'ファンクションキー
				CntFP.cntFkey_Down_Chk(e.KeyCode - Keys.F1 + 1)

			Case Keys.Up	'UPキー
				' Up moves focus backward, except in the grid or from txtTenpo; mblnFlgUpKey is
				' True only while SelectNextControl runs.
				If Me.ActiveControl IsNot mrsMeisai Then
					If Me.ActiveControl IsNot txtTenpo Then
						mblnFlgUpKey = True
						Me.SelectNextControl(ActiveControl, False, True, True, True)
					End If
				End If
				mblnFlgUpKey = False
			Case Keys.Down	'DOWNキー
				If Me.ActiveControl IsNot mrsMeisai Then
					' Down moves focus forward but stops at txtDenp.
					If Me.ActiveControl IsNot txtDenp Then
						Me.SelectNextControl(ActiveControl, True, True, True, True)
					End If
				End If

			Case Keys.PageUp
			Case Keys.PageDown
			Case Else
		End Select

	End Sub
#End Region

#Region "KeyUp"
	Private Sub frmH0314MH_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp

		' Releasing Shift restores the first key row shown by KeyDown's Disp(2).
		If e.KeyCode = Keys.ShiftKey Then
			CntFP.cntsubFP_Disp(1)
		End If

	End Sub

#End Region

#Region "Mouseクリック"
	Private Sub CntFP_cntFkey_Mouse(ByVal e As Boolean, intI As Integer) Handles CntFP.cntFkey_Mouse

		' False re-enables exit checks; True for the end, cancel or staff key turns exit checks
		' off and sets mblnChk_Cancel.
		If e = False Then
			mblnChk_Cancel = False
			NnsTextBox.NnsTextBox.NnsExitCheckSh = True

		Else
			If intI = F終了 Or intI = F中止 Or intI = F担当 Then
				NnsTextBox.NnsTextBox.NnsExitCheckSh = False
				mblnChk_Cancel = True
			End If
		End If

	End Sub

#End Region


End Class
