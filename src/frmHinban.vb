' Lets the user look up product rows for one store, maker and part number, tick the rows they
' want, and close with Yes to confirm or Cancel to back out. The maker code can be typed or picked
' through the shared master-search form, and leaving the maker box shows the maker's name.
' Search_View builds the query with MakeSQL_JanList, runs it through gobjKAKUDOUP and binds the
' result to dgvJanList. The ticks live in the grid's chkSelect column, which the select, clear,
' range and click handlers all change. The caller reads the ticked rows after the dialog returns
' Yes.
Option Strict On
Option Explicit On

Public Class frmHinban

    Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ControlBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        ' KeyPreview lets frmHinban_KeyDown see the function keys even while a text box or the
        ' grid has focus.
        Me.KeyPreview = True
        Me.FormBorderStyle = FormBorderStyle.FixedToolWindow

        'DGV
        With dgvJanList
            .AllowUserToAddRows = False                         '行の追加禁止
            .AllowUserToResizeColumns = True                    '列の幅調整OK
            .AllowUserToResizeRows = False                      '行の高さ調整禁止
            .MultiSelect = True                                 '複数選択可
            ' The grid is read-only, so the tick box cannot be edited directly;
            ' dgvJanList_CellContentClick flips it in code instead.
            .ReadOnly = True                                    '読み取り専用
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect '1行選択
            ' With automatic column generation off, only the columns set up on the form are shown
            ' after DataSource is assigned, and chkSelect must be among them because every tick
            ' handler looks it up by name.
            .AutoGenerateColumns = False                        'データをセットして自動的に表示される列の構成変更

        End With
    End Sub
    Sub New(ByVal strTenpo As String)

        ' Runs the default setup first, then fills the store box; Load does not clear txtTenpo, so
        ' this value is kept for MakeSQL_JanList.
        Me.New()                            'Sub New()を呼び出し初期化を行う
        txtTenpo.Text = strTenpo
    End Sub

#Region "フォームLoad,Shown,Closed"

    Private Sub frmHinban_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'クリア
        txtMaker.Text = "0"
        txtHinban.Text = ""
        lblMakerNM.Text = ""
        lblMessage.Text = ""

        Me.ActiveControl = Me.txtMaker       'ゴメン Hide Cursol in Textbox_GotFocus

    End Sub
    Private Sub frmHinban_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown


    End Sub
    Private Sub frmHinban_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

#End Region

#Region "Key ,Click ,Changeイベント"

    '=========================================================================
    'KeyDownイベント
    '       引数：KeyEventArgs
    '       戻値：
    '           機能：ファンクションキーの制御を行う
    '=========================================================================
    Private Sub frmHinban_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F1 and F12 close the form the same way as the back and confirm buttons; F5, F6 and F7
        ' reuse the button handlers, and F11 searches like the search button.
        Select Case e.KeyCode
            Case Keys.F1
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            Case Keys.F5
                btnSelectAll_Click(sender, e)
            Case Keys.F6
                btnCancelAll_Click(sender, e)
            Case Keys.F7
                btnSelectRange_Click(sender, e)
            Case Keys.F11
                Search_View()
            Case Keys.F12
                Me.DialogResult = Windows.Forms.DialogResult.Yes
                Me.Close()
        End Select
    End Sub

    '=========================================================================
    '戻るボタンイベント
    '       引数：クリックによるもの or ファンクションキーによるもの
    '       戻値：
    '           機能：キャンセルして画面を閉じる
    '=========================================================================
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '=========================================================================
    'Key F5 押下  全選択
    '       引数：KeyEventArgs
    '       戻値：
    '           機能：
    '=========================================================================
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click

        SelectAll()

    End Sub

    '=========================================================================
    'Key F6 押下  全解除
    '       引数：KeyEventArgs
    '       戻値：
    '           機能：
    '=========================================================================
    Private Sub btnCancelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelAll.Click

        ' AllowUserToAddRows is off, so RowCount holds only data rows and there is no blank new
        ' row to tick.
        For ii As Integer = 0 To dgvJanList.RowCount - 1
            dgvJanList.Rows(ii).Cells("chkSelect").Value = False
        Next
    End Sub

    '=========================================================================
    'Key F7 押下  範囲選択
    '       引数：KeyEventArgs
    '       戻値：
    '           機能：
    '=========================================================================
    Private Sub btnSelectRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectRange.Click

        ' Only ticks the highlighted rows and leaves existing ticks alone, so several ranges can
        ' be added one after another.
        For ii As Integer = 0 To dgvJanList.RowCount - 1
            If dgvJanList.Rows(ii).Selected Then
                dgvJanList.Rows(ii).Cells("chkSelect").Value = True
            End If
        Next
    End Sub

    '検索ボタン Click
    Private Sub btn検索_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn検索.Click
        Search_View()
    End Sub

    '選択確定ボタン Click
    Private Sub btn選択確定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn選択確定.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub txtHinban_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHinban.KeyDown
        lblMessage.Text = ""
        Select Case e.KeyCode
            Case Keys.Enter
                ' Enter in the part-number box starts the search without going through the search
                ' button.
                Search_View()
        End Select
    End Sub

    Private Sub txtMaker_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaker.Validated

        '選択時にＭＳを参照し名存を取得
        lblMakerNM.Text = fncGetNM_MyTable(gdtbMAKER, fncCheck_CInt(txtMaker.Text))
        lblMakerNM.Refresh()
    End Sub
    Private Sub txtMaker_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaker.KeyDown
        lblMessage.Text = ""
        Select Case e.KeyCode
            Case Keys.Home
                ' The Home key opens the same master search as a double-click.
                txtMaker_DoubleClick(sender, e)
        End Select
    End Sub

    Private Sub txtMaker_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaker.DoubleClick
        Dim lngMsCode As Integer
        lngMsCode = 9               'メーカMS

        ' The shared search form's inputs must be set before ShowDialog: company, master category
        ' 9 and a single numeric condition with a range of 0 to 999999999.
        With gFrmMs_Get             'F4用 （マスターサーチへの引渡し情報セット）
            .mintInKaisya = gintIni会社      '会社コード
            .mintInMaster = lngMsCode     'マスター区分
            .mblnInCond1_Flag = True      '条件　有り=True
            .mstrInCond1_Name = "メーカー:"    '項目　文字列
            .mlngInCond1_From = 0        'FROM　数値
            .mlngInCond1_To = 999999999   'TO　数値
        End With

        gFrmMs_Get.ShowDialog()  'マスターサーチフォームをモーダルでオープン

        ' When the search returns a code, moving focus on to the next control leaves txtMaker,
        ' which lets its Validated handler fill in the maker name.
        If gFrmMs_Get.mblnOutFlag = True Then        '返却コードがMyとは異なる場合
            txtMaker.Text = gFrmMs_Get.mlngOutCD.ToString                '返却コードをセット
            Me.SelectNextControl(Me.ActiveControl, True, True, True, True)       '次のコントロールへ
        Else
            txtMaker.Focus()                                            '戻されたコードが自コード
        End If
        lblMakerNM.Refresh()
    End Sub

    Private Sub dgvJanList_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvJanList.CellContentClick
        ' Header clicks come with RowIndex -1. Only a click on the tick column flips the tick.
        If e.RowIndex < 0 OrElse dgvJanList.Columns(e.ColumnIndex).Name <> "chkSelect" Then Exit Sub
        ' An empty cell holds no value; CBool treats Nothing as False, so the first click ticks
        ' the row.
        Dim blnValue As Boolean = CBool(Me.dgvJanList.Rows(e.RowIndex).Cells("chkSelect").Value)
        'チェック状態を反転する
        Me.dgvJanList.Rows(e.RowIndex).Cells("chkSelect").Value = Not blnValue
    End Sub
#End Region

#Region "関数"
    Private Sub SelectAll()
        For ii As Integer = 0 To dgvJanList.RowCount - 1
            dgvJanList.Rows(ii).Cells("chkSelect").Value = True
        Next
    End Sub
    Private Sub Search_View()

        Dim strSQL As String
        Dim datTable As DataTable

        strSQL = Me.MakeSQL_JanList()                               'SQL作成

        datTable = New DataTable
        ' On a failed query or zero rows the grid keeps its previous contents, and only the
        ' message changes.
        If gobjKAKUDOUP.FncSQL_DataTable_EXEC(datTable, strSQL) = True AndAlso datTable.Rows.Count > 0 Then

            dgvJanList.DataSource = datTable
            ' Every row from a new search starts out ticked, so confirming right away takes all of
            ' them.
            Call SelectAll()
            dgvJanList.Refresh()
            dgvJanList.Focus()
            lblMessage.Text = "データを選択します"
        Else
            lblMessage.Text = "該当の商品データはありません"
        End If

    End Sub
    Private Function MakeSQL_JanList() As String

        Dim strSQL As String = ""
        Dim intMaker As Integer
        Dim intTenpo As Integer

        intMaker = fncCheck_CInt(txtMaker.Text)
        intTenpo = fncCheck_CInt(txtTenpo.Text)

        ' nvl swaps null columns for 0 or a single space, so the grid and later readers of the
        ' table get no nulls in these columns.
        strSQL = " select "
        strSQL += "   nvl(A.CD     ,0  ) as CD     "
        strSQL += "  ,nvl(A.NM     ,' ') as NM     "
        strSQL += "  ,nvl(A.BUMON  ,0  ) as BUMON  "
        strSQL += "  ,nvl(A.MAKER  ,0  ) as MAKER  "
        strSQL += "  ,nvl(A.COLOR  ,' ') as COLOR  "
        strSQL += "  ,nvl(A.SSIZE  ,' ') as SSIZE  "
        strSQL += "  ,nvl(A.URITAX ,0  ) as URITAX "
        strSQL += "  ,nvl(A.SIRTAX ,0  ) as SIRTAX "
        strSQL += "  ,nvl(A.ITAK   ,0  ) as ITAK   "
        strSQL += "  ,nvl(A.SETKUB ,0  ) as SETKUB "
        strSQL += "  ,nvl(A.SIIRE  ,0  ) as SIIRE  "
        strSQL += "  ,nvl(A.DKIN   ,0  ) as DKIN   "
        strSQL += "  ,nvl(A.DKINS  ,0  ) as DKINS  "
        strSQL += "  ,nvl(A.UKIN   ,0  ) as UKIN   "
        strSQL += "  ,nvl(A.UKINS  ,0  ) as UKINS  "
        strSQL += "  ,nvl(A.TEIKA  ,0  ) as TEIKA  "
        strSQL += "  ,nvl(A.ZKOSU  ,0  ) as ZKOSU  "
        strSQL += "  ,nvl(A.COLONO ,0  ) as COLONO "
        strSQL += "  ,nvl(A.SIZENO ,0  ) as SIZENO "
        strSQL += "  ,nvl(A.KISETU ,0  ) as KISETU "
        strSQL += "  ,nvl(A.GENKA  ,0  ) as GENKA  "
        strSQL += "  ,nvl(A.PRES   ,0  ) as PRES   "
        strSQL += "  ,nvl(A.SDKIN   ,0  ) as SDKIN   "
        strSQL += "  ,nvl(A.SDKINS   ,0  ) as SDKINS   "
        strSQL += "  ,nvl(A.BUDUMI_KIN   ,0  ) as BUDUMI_KIN   "
        strSQL += " FROM SYOHN A "
        strSQL += " WHERE "
        strSQL += "       A.KAISYA  = " & gintIni会社
        strSQL += "   AND A.DELDATE = 0 "
        strSQL += "   AND A.TENPO = " & intTenpo.ToString
        strSQL += "   AND A.MAKER = " & intMaker.ToString
        ' Single quotes in the part number are doubled to stay inside the SQL literal; for example
        ' AB'C becomes 'AB''C'. Leading and trailing spaces are trimmed first.
        strSQL += "   AND A.HINBAN = '" & Replace(Trim(txtHinban.Text), "'", "''") & "'"
        ' Newest rows by ESDATE come first, so the top grid row is the latest registration.
        strSQL += " ORDER BY A.ESDATE desc"

        Return strSQL
    End Function

    Private Function fncCheckSameJAN(ByVal lngJAN As Long, ByVal intMaxMRow As Integer) As Boolean
        ' Checks gudtMeisai from index 1 up to intMaxMRow + 1 inclusive and returns True at the
        ' first entry whose mlngJAN matches. For example, with intMaxMRow 3 it checks indexes 1
        ' through 4, and it returns False if none of them match.
        For ii As Integer = 1 To intMaxMRow + 1
            If lngJAN = gudtMeisai(ii).mlngJAN Then
                Return True
            End If
        Next
        Return False
    End Function

#End Region

End Class
