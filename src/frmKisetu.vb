''' <summary>
''' Shows a modal dialog that lists SYOHN product rows for one store code, filtered by department
''' and season code ranges, and lets the user tick rows in the grid's chkSelect column. The store
''' code comes from the constructor and the ranges from four text boxes that Load fills with
''' defaults. Search_View gets SQL from MakeSQL_JanList, runs it through gobjKAKUDOUP, binds the
''' result and ticks every row. Each range box can open the shared lookup form gFrmMs_Get by
''' double-click or Home; the form's input fields are set before ShowDialog, and its output flag and
''' code are read afterwards. The dialog closes with Yes through the confirm button or F12 and with
''' Cancel through the exit button or F1, leaving the ticks in the grid.
''' </summary>
Public Class frmKisetu

#Region "構築＆消滅"
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        InitializeComponent()

        ' With no control box, the form closes only through the buttons or F1/F12. KeyPreview must
        ' stay True, or frmKisetu_KeyDown would not see function keys pressed while a text box or
        ' the grid has focus.
        With Me

            ''***** Formのプロパティ設定 ******
            .MaximizeBox = False
            .MinimizeBox = False
            .ControlBox = False
            .StartPosition = FormStartPosition.CenterParent
            .KeyPreview = True
            .FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow

        End With

        ' Because AutoGenerateColumns is False, only columns defined on the grid itself appear
        ' after binding, and the code reaches the chkSelect column by that name.
        With dgvJanList
            ''***** データグリッドビュー定義 ******
            ''複数行選択可能
            .AllowUserToAddRows = False
            ''行追加禁止(ソート禁止事項)
            .AllowUserToResizeColumns = True
            ''列幅変更は可
            .AllowUserToResizeRows = False
            ''行幅変更は不可
            .MultiSelect = True
            ' ReadOnly blocks user edits, the checkbox included, so ticks change only through
            ' code: the cell-click toggle and the select and cancel handlers.
            .ReadOnly = True
            ''読取専用
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ''１クリックで全列選択のモード
            .AutoGenerateColumns = False
            ''自動で列生成する機能をオフ
        End With
    End Sub

    ''' <summary>
    ''' Calls the parameterless constructor first so the form and grid settings are applied. The
    ''' store code then goes into txtTenpo, which MakeSQL_JanList reads for the TENPO condition.
    ''' </summary>
    Public Sub New(ByVal strTenpo As String)
        Me.New()
        Me.txtTenpo.Text = strTenpo
    End Sub

    ''' <summary>
    ''' With these defaults, a search run without edits covers departments 0 to 9999 and seasons 1
    ''' to 4. The name labels start empty because Validated fills them only after a box is left.
    ''' </summary>
    Private Sub frmKisetu_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.txtBumonF.Text = "0"
        Me.txtBumonT.Text = "9999"
        Me.txtKisetuF.Text = "1"
        Me.txtKisetuT.Text = "4"

        Me.lblBumonFNM.Text = ""
        Me.lblBumonTNM.Text = ""
        Me.lblKisetuFNM.Text = ""
        Me.lblKisetuTNM.Text = ""
        Me.lblMessage.Text = ""

        Me.ActiveControl = txtBumonF
    End Sub

    Private Sub frmKisetu_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
    End Sub

    Private Sub frmKisetu_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

#End Region

#Region "ＫＥＹイベント"

    ''' <summary>
    ''' Function keys mirror the buttons: F1 cancels, F5, F6 and F7 change ticks, F11 searches and
    ''' F12 confirms. KeyEventArgs can be passed to the click handlers because it derives from
    ''' EventArgs.
    ''' </summary>
    Private Sub frmKisetu_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
            Case Keys.F5
                Call Me.btnSelectAll_Click(sender, e)
            Case Keys.F6
                Call Me.btnCancelAll_Click(sender, e)
            Case Keys.F7
                Call Me.btnSelectRange_Click(sender, e)
            Case Keys.F11
                Call Me.Search_View()
            Case Keys.F12
                Me.DialogResult = System.Windows.Forms.DialogResult.Yes
                Me.Close()
        End Select
    End Sub

#End Region

#Region "イベント"

    Private Sub btnExit_Click(sender As Object, e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As System.EventArgs) Handles btnSelectAll.Click
        SelectAll()
    End Sub

    Private Sub btnCancelAll_Click(sender As Object, e As System.EventArgs) Handles btnCancelAll.Click
        ' AllowUserToAddRows is False, so the grid has no blank new-row entry and every index from
        ' 0 to RowCount - 1 is a data row. On an empty grid the loop does not run.
        For i As Integer = 0 To dgvJanList.RowCount - 1
            dgvJanList.Rows(i).Cells("chkSelect").Value = False
        Next i
    End Sub

    Private Sub btnSelectRange_Click(sender As Object, e As System.EventArgs) Handles btnSelectRange.Click
        For i As Integer = 0 To dgvJanList.RowCount - 1
            ' Adds ticks to rows highlighted by full-row multi-select. Ticks on rows that are not
            ' highlighted are left as they are.
            If dgvJanList.Rows(i).Selected Then

                dgvJanList.Rows(i).Cells("chkSelect").Value = True
            End If
        Next i
    End Sub

    Private Sub btn検索_Click(sender As Object, e As System.EventArgs) Handles btn検索.Click
        Call Search_View()
    End Sub

    Private Sub btn選択確定_Click(sender As Object, e As System.EventArgs) Handles btn選択確定.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub txtKisetuF_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtKisetuF.KeyDown
        Me.lblMessage.Text = ""     ''メッセージを消す

        ' Home opens the same lookup as a double-click. Clearing the message first removes the
        ' text left by the last search once the user starts editing.
        If e.KeyCode = Keys.Home Then
            Call txtKisetuF_DoubleClick(sender, e)
        End If
    End Sub

    Private Sub txtKisetuF_Validated(sender As Object, e As System.EventArgs) Handles txtKisetuF.Validated
        ''名称検索条件1
        Me.lblKisetuFNM.Text = modH0314MH_Get.fncGetNM_MyTable(modH0314MH_Get.gdtb季節, fncCheck_CInt(Me.txtKisetuF.Text))
        ' The text goes through fncCheck_CInt and is then looked up in gdtb季節. Refresh repaints
        ' the label at once rather than waiting for the next paint.
        Me.lblKisetuFNM.Refresh()
    End Sub

    Private Sub txtKisetuF_DoubleClick(sender As Object, e As System.EventArgs) Handles txtKisetuF.DoubleClick
        ' These two numbers are passed unchanged to the lookup form as its master number and
        ' sub-number.
        Dim MsCd As Integer = 13
        Dim MsSCd As Integer = 3

        With modH0314MH.gFrmMs_Get
            ''MS_GETのコントロールクリア
            '20－４つのパラメータ設定
            .mintInKaisya = modH0314MH.gintIni会社      ''会社コード
            .mintInMaster = MsCd                        ''マスター番号
            .mintInMasterSub = MsSCd                    ''枝番（必須でない場合は0を代入）

            .mblnInCond1_Flag = True                    ''等しくない条件を加えない（True=加える or False=加えない）
            .mstrInCond1_Name = "季節ｺｰﾄﾞ:"             ''本処理では条件は必ず１つかと
            ' The lookup receives 0 to 99 as the range for its first condition.
            .mlngInCond1_From = 0                       ''この２つの数値は適切でない場合は除いておく。
            .mlngInCond1_To = 99                        ''一応値を持っているが参照項目ではここからここ！を発信しない
        End With

        ' ShowDialog blocks until the lookup form closes, so its output fields can be read on the
        ' next lines.
        modH0314MH.gFrmMs_Get.ShowDialog()

        ''*****　選択して返ってきた時
        With modH0314MH.gFrmMs_Get
            ' When a code was chosen, it goes into the box and focus moves on in tab order,
            ' wrapping at the end. Otherwise focus returns to the box so the user can keep typing.
            If .mblnOutFlag = True Then
                '' カーソル位置に値を戻します。
                Me.txtKisetuF.Text = .mlngOutCD.ToString
                Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Else
                ' カーソル位置を戻します。
                Me.txtKisetuF.Focus()
            End If

        End With
    End Sub

    ''' <summary>
    ''' This is the last range box, so pressing Enter in it runs the search directly. Home and Enter
    ''' are checked separately.
    ''' </summary>
    Private Sub txtKisetuT_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtKisetuT.KeyDown
        Me.lblMessage.Text = ""     ''メッセージを消す
        If e.KeyCode = Keys.Home Then
            Call txtKisetuT_DoubleClick(sender, e)
        End If
        If e.KeyCode = Keys.Enter Then
            Call Me.Search_View()
        End If
    End Sub

    Private Sub txtKisetuT_Validated(sender As Object, e As System.EventArgs) Handles txtKisetuT.Validated
        ''名称検索条件1
        Me.lblKisetuTNM.Text = modH0314MH_Get.fncGetNM_MyTable(modH0314MH_Get.gdtb季節, fncCheck_CInt(Me.txtKisetuT.Text))
        Me.lblKisetuTNM.Refresh()
    End Sub

    ''' <summary>
    ''' Same lookup as for txtKisetuF, but the chosen code goes into the upper-bound box.
    ''' </summary>
    Private Sub txtKisetuT_DoubleClick(sender As Object, e As System.EventArgs) Handles txtKisetuT.DoubleClick
        Dim MsCd As Integer = 13
        Dim MsSCd As Integer = 3

        With modH0314MH.gFrmMs_Get
            ''MS_GETのコントロールクリア
            '20－４つのパラメータ設定
            .mintInKaisya = modH0314MH.gintIni会社      ''会社コード
            .mintInMaster = MsCd                        ''マスター番号
            .mintInMasterSub = MsSCd                    ''枝番（必須でない場合は0を代入）

            .mblnInCond1_Flag = True                    ''等しくない条件を加えない（True=加える or False=加えない）
            .mstrInCond1_Name = "季節ｺｰﾄﾞ:"             ''本処理では条件は必ず１つかと
            .mlngInCond1_From = 0                       ''この２つの数値は適切でない場合は除いておく。
            .mlngInCond1_To = 99                        ''一応値を持っているが参照項目ではここからここ！を発信しない
        End With

        modH0314MH.gFrmMs_Get.ShowDialog()

        ''*****　選択して返ってきた時
        With modH0314MH.gFrmMs_Get
            If .mblnOutFlag = True Then
                '' カーソル位置に値を戻します。
                Me.txtKisetuT.Text = .mlngOutCD.ToString
                Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Else
                ' カーソル位置を戻します。
                Me.txtKisetuT.Focus()
            End If

        End With
    End Sub

    Private Sub txtBumonF_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBumonF.KeyDown
        Me.lblMessage.Text = ""     ''メッセージを消す

        If e.KeyCode = Keys.Home Then
            Call txtBumonF_DoubleClick(sender, e)
        End If
    End Sub

    Private Sub txtBumonF_Validated(sender As Object, e As System.EventArgs) Handles txtBumonF.Validated
        ''名称検索条件1
        Me.lblBumonFNM.Text = modH0314MH_Get.fncGetNM_MyTable(modH0314MH_Get.gdtbBUMON, fncCheck_CInt(Me.txtBumonF.Text))
        Me.lblBumonFNM.Refresh()
    End Sub

    ''' <summary>
    ''' The department lookup passes master number 5, sets no sub-number, and uses the range 0 to
    ''' 9999, the same range the Load defaults cover.
    ''' </summary>
    Private Sub txtBumonF_DoubleClick(sender As Object, e As System.EventArgs) Handles txtBumonF.DoubleClick
        Dim MsCd As Integer = 5

        With modH0314MH.gFrmMs_Get
            ''MS_GETのコントロールクリア
            '20－４つのパラメータ設定
            .mintInKaisya = modH0314MH.gintIni会社      ''会社コード
            .mintInMaster = MsCd                        ''マスター番号

            .mblnInCond1_Flag = True                    ''等しくない条件を加えない（True=加える or False=加えない）
            .mstrInCond1_Name = "分類:"                 ''本処理では条件は必ず１つかと
            .mlngInCond1_From = 0                       ''この２つの数値は適切でない場合は除いておく。
            .mlngInCond1_To = 9999                      ''一応値を持っているが参照項目ではここからここ！を発信しない
        End With

        modH0314MH.gFrmMs_Get.ShowDialog()

        ''*****　選択して返ってきた時
        With modH0314MH.gFrmMs_Get
            If .mblnOutFlag = True Then
                '' カーソル位置に値を戻します。
                Me.txtBumonF.Text = .mlngOutCD.ToString
                Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Else
                ' カーソル位置を戻します。
                Me.txtBumonF.Focus()
            End If

        End With
    End Sub

    Private Sub txtBumonT_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtBumonT.KeyDown
        Me.lblMessage.Text = ""     ''メッセージを消す

        If e.KeyCode = Keys.Home Then
            Call txtBumonT_DoubleClick(sender, e)
        End If
    End Sub

    Private Sub txtBumonT_Validated(sender As Object, e As System.EventArgs) Handles txtBumonT.Validated
        ''名称検索条件1
        Me.lblBumonTNM.Text = modH0314MH_Get.fncGetNM_MyTable(modH0314MH_Get.gdtbBUMON, fncCheck_CInt(Me.txtBumonT.Text))
        Me.lblBumonTNM.Refresh()
    End Sub

    ''' <summary>
    ''' Same lookup as for txtBumonF, but the chosen code goes into the upper-bound box.
    ''' </summary>
    Private Sub txtBumonT_DoubleClick(sender As Object, e As System.EventArgs) Handles txtBumonT.DoubleClick
        Dim MsCd As Integer = 5

        With modH0314MH.gFrmMs_Get
            ''MS_GETのコントロールクリア
            '20－４つのパラメータ設定
            .mintInKaisya = modH0314MH.gintIni会社      ''会社コード
            .mintInMaster = MsCd                        ''マスター番号

            .mblnInCond1_Flag = True                    ''等しくない条件を加えない（True=加える or False=加えない）
            .mstrInCond1_Name = "分類:"                 ''本処理では条件は必ず１つかと
            .mlngInCond1_From = 0                       ''この２つの数値は適切でない場合は除いておく。
            .mlngInCond1_To = 9999                      ''一応値を持っているが参照項目ではここからここ！を発信しない
        End With

        modH0314MH.gFrmMs_Get.ShowDialog()

        ''*****　選択して返ってきた時
        With modH0314MH.gFrmMs_Get
            If .mblnOutFlag = True Then
                '' カーソル位置に値を戻します。
                Me.txtBumonT.Text = .mlngOutCD.ToString
                Call Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            Else
                ' カーソル位置を戻します。
                Me.txtBumonT.Focus()
            End If

        End With
    End Sub

    ''' <summary>
    ''' The grid is read-only, so this handler flips the tick itself. A tick that is True becomes
    ''' False on a click, and the next click sets it back to True.
    ''' </summary>
    Private Sub dgvJanList_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvJanList.CellContentClick
        Dim bolChecked As Boolean

        ' A negative row index means the header was clicked, which has no tick cell. Clicks on
        ' other columns leave the tick as it is.
        If e.RowIndex < 0 OrElse dgvJanList.Columns(e.ColumnIndex).Name <> "chkSelect" Then Exit Sub

        bolChecked = CBool(dgvJanList.Rows(e.RowIndex).Cells("chkSelect").Value)
        dgvJanList.Rows(e.RowIndex).Cells("chkSelect").Value = Not bolChecked
    End Sub

#End Region

#Region "関数"
    ''' <summary>
    ''' Called by the button, by F5 and after every search that finds rows, so new results always
    ''' start fully ticked.
    ''' </summary>
    Private Sub SelectAll()
        For i As Integer = 0 To dgvJanList.RowCount - 1
            dgvJanList.Rows(i).Cells("chkSelect").Value = True
        Next i
    End Sub

    Private Sub Search_View()
        Dim strSQL As String = MakeSQL_JanList()
        Dim dtblJanList As DataTable = New DataTable()
        Dim blnCheck As Boolean

        ' The returned flag is treated as success. Only when it is True is the filled table looked
        ' at.
        blnCheck = gobjKAKUDOUP.FncSQL_DataTable_EXEC(dtblJanList, strSQL)

        If blnCheck = True Then
            ' When no rows come back, the grid keeps its previous DataSource and only the message
            ' changes, so earlier results stay on screen.
            If dtblJanList.Rows.Count > 0 Then
                ' Binding replaces any previous table. SelectAll has to come after binding,
                ' because before that the new rows do not exist.
                Me.dgvJanList.DataSource = dtblJanList
                SelectAll()
                Me.dgvJanList.Refresh()
                Me.dgvJanList.Focus()
                Me.lblMessage.Text = "データを選択します"
            Else
                Me.lblMessage.Text = "該当の商品データはありません"
            End If

        Else
            ' On failure the table is disposed, and the grid and message stay as they were.
            dtblJanList.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' 実行するSQL作成
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function MakeSQL_JanList() As String

        ' Builds the full SELECT string. Every filter value is an Integer, so each one enters the
        ' SQL as plain digits.
        Dim strSQL As String = ""
        Dim int開始部門 As Integer
        Dim int終了部門 As Integer
        Dim int開始季節 As Integer
        Dim int終了季節 As Integer
        Dim int店舗 As Integer


        ''''１．検索条件
        ' Each box is turned into an Integer, and only its ToString is appended. The typed text
        ' itself never reaches the SQL.
        int開始部門 = fncCheck_CInt(Me.txtBumonF.Text)
        int終了部門 = fncCheck_CInt(Me.txtBumonT.Text)
        int開始季節 = fncCheck_CInt(Me.txtKisetuF.Text)
        int終了季節 = fncCheck_CInt(Me.txtKisetuT.Text)
        int店舗 = fncCheck_CInt(Me.txtTenpo.Text)


        ''▼Add 2010/04/21 データ量抑制の為に追加 
        strSQL = " select "
        ' NVL replaces NULL with 0 or a single space, so bound columns never receive NULL. Each
        ' alias keeps its column's own name for the grid's bindings.
        strSQL = strSQL & "   nvl(A.CD     ,0  ) as CD     "
        strSQL = strSQL & "  ,nvl(A.NM     ,' ') as NM     "
        strSQL = strSQL & "  ,nvl(A.BUMON  ,0  ) as BUMON  "
        strSQL = strSQL & "  ,nvl(A.MAKER  ,0  ) as MAKER  "
        strSQL = strSQL & "  ,nvl(A.COLOR  ,' ') as COLOR  "
        strSQL = strSQL & "  ,nvl(A.SSIZE  ,' ') as SSIZE  "
        strSQL = strSQL & "  ,nvl(A.URITAX ,0  ) as URITAX "
        strSQL = strSQL & "  ,nvl(A.SIRTAX ,0  ) as SIRTAX "
        strSQL = strSQL & "  ,nvl(A.ITAK   ,0  ) as ITAK   "
        strSQL = strSQL & "  ,nvl(A.SETKUB ,0  ) as SETKUB "
        strSQL = strSQL & "  ,nvl(A.SIIRE  ,0  ) as SIIRE  "
        strSQL = strSQL & "  ,nvl(A.DKIN   ,0  ) as DKIN   "
        strSQL = strSQL & "  ,nvl(A.DKINS  ,0  ) as DKINS  "
        strSQL = strSQL & "  ,nvl(A.UKIN   ,0  ) as UKIN   "
        strSQL = strSQL & "  ,nvl(A.UKINS  ,0  ) as UKINS  "
        strSQL = strSQL & "  ,nvl(A.TEIKA  ,0  ) as TEIKA  "
        strSQL = strSQL & "  ,nvl(A.ZKOSU  ,0  ) as ZKOSU  "
        strSQL = strSQL & "  ,nvl(A.COLONO ,0  ) as COLONO "
        strSQL = strSQL & "  ,nvl(A.SIZENO ,0  ) as SIZENO "
        strSQL = strSQL & "  ,nvl(A.KISETU ,0  ) as KISETU "
        strSQL = strSQL & "  ,nvl(A.GENKA  ,0  ) as GENKA  "
        strSQL = strSQL & "  ,nvl(A.PRES   ,0  ) as PRES   "
        strSQL = strSQL & "  ,nvl(A.HINBAN   ,' '  ) as HINBAN   "
        strSQL = strSQL & "  ,nvl(A.SDKIN   ,0  ) as SDKIN   "
        strSQL = strSQL & "  ,nvl(A.SDKINS   ,0  ) as SDKINS   "
        strSQL = strSQL & "  ,nvl(A.BUDUMI_KIN   ,0  ) as BUDUMI_KIN   "
        strSQL = strSQL & " FROM SYOHN A "

        strSQL = strSQL & " WHERE "
        ''■Add 2010/04/22 Where句は指定カラム沿った順序で
        strSQL = strSQL & "       A.KAISYA  = " & gintIni会社
        ' BETWEEN includes both ends. The defaults 0 and 9999 match BUMON 0 through 9999. If the
        ' from value is larger than the to value, such as 50 and 10, no row can match, and
        ' Search_View shows the "no data" message.
        strSQL = strSQL & "   AND A.BUMON BETWEEN " & int開始部門.ToString  ''開始部門
        strSQL = strSQL & "   AND " & int終了部門.ToString  ''終了部門
        ' The season range works the same way. The defaults 1 and 4 match KISETU values 1, 2, 3
        ' and 4.
        strSQL = strSQL & "   AND A.KISETU BETWEEN " & int開始季節.ToString  ''開始季節
        strSQL = strSQL & "   AND " & int終了季節.ToString  ''終了季節
        ' Only rows whose DELDATE is 0 are listed.
        strSQL = strSQL & "   AND A.DELDATE = 0 "
        strSQL = strSQL & "   AND A.TENPO = " & int店舗.ToString  ''店舗

        ' Rows come back in descending ESDATE order, so the highest ESDATE is at the top of the
        ' grid.
        strSQL = strSQL & " ORDER BY A.ESDATE desc"

        Return strSQL

    End Function

#End Region

End Class
