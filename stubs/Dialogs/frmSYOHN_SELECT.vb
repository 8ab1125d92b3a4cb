' 代替部品: 社内共通 DLL の商品検索画面 frmSYOHN_SELECT の代わり。
' 店舗の有効な商品（DELDATE = 0）を、名称に含む文字 または コードの先頭で検索して選ぶ。
Imports Npgsql

Namespace frmSYOHN_SELECT

    Public Class mFrmSYOHN_SELECT
        Inherits cls共通.frm一覧選択Base

        Public Structure udtOutSYOHN
            Public lngCD As Long
            Public strNM As String
        End Structure

#Region "入出力"

        Public CommDB As clsCommDB.mclsCommDB
        Public mintInKaisya As Integer
        Public mintInTENPO As Integer
        ''' <summary>True = 複数行を選べる</summary>
        Public mblnMultiSelect As Boolean
        ''' <summary>True = 開いた時に全商品を一覧する</summary>
        Public mbln初期表示 As Boolean
        ''' <summary>True = 税込売価を表示</summary>
        Public mblnTaxMode As Boolean
        ''' <summary>0 = 本部（店舗 0）の商品を使う　1 = 指定された店舗の商品を使う</summary>
        Public mintSyohnTenpoLock As Integer

        Public mblnOutFlag As Boolean
        ''' <summary>選んだ商品（0 = 最初に選んだ行）</summary>
        Public mudtOutSYOHN() As udtOutSYOHN = {}

#End Region

        Private WithEvents btnFind As New Button

        Private Const C_SQL_SYOHN As String =
            "select CD, NM, HINBAN, UKIN, UKINS from SYOHN " &
            "where KAISYA = @kaisya and TENPO = @tenpo and DELDATE = 0 " &
            "and (NM ilike @nm escape '\' or cast(CD as varchar) like @cd escape '\') order by CD"

        Public Sub New()
            Me.Size = New Size(660, 480)
            Me.Text = "商品検索"
            mblnLiveFilter = False
            lblFind.Text = "商品:"
            btnFind.Text = "検索"
            btnFind.SetBounds(pnlFind.Width - 78, 4, 70, 26)
            btnFind.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            txtFind.Width = btnFind.Left - 66
            pnlFind.Controls.Add(btnFind)
        End Sub

        Private ReadOnly Property pTenpo As Integer
            Get
                Return If(mintSyohnTenpoLock = 1, mintInTENPO, 0)
            End Get
        End Property

        Protected Overrides Sub subOpen()
            mblnOutFlag = False
            mudtOutSYOHN = {}
            lvwList.MultiSelect = mblnMultiSelect
            lblCond.Text = "店舗: " & pTenpo.ToString() & "　（名称の一部 または コードの先頭を入力して Enter）"
            subSetColumns({"CD", "コード", "130", "0"}, {"NM", "商品名", "250"}, {"HINBAN", "品番", "110"},
                          If(mblnTaxMode, {"UKINS", "売価(税込)", "90", "#,##0"}, {"UKIN", "売価(税抜)", "90", "#,##0"}))
            txtFind.Text = ""
            mdtbList = New DataTable
            If mbln初期表示 Then subSearch() Else subFillList()
            Me.ActiveControl = txtFind
        End Sub

        ''' <summary>検索欄の文字で商品を読み直す</summary>
        Private Sub subSearch()
            Dim strKey As String = txtFind.Text.Trim().Replace("\", "\\").Replace("%", "\%").Replace("_", "\_")
            mdtbList = fncGetTable(CommDB.mcnnMate, C_SQL_SYOHN,
                                   New NpgsqlParameter("kaisya", mintInKaisya), New NpgsqlParameter("tenpo", pTenpo),
                                   New NpgsqlParameter("nm", "%" & strKey & "%"), New NpgsqlParameter("cd", strKey & "%"))
            subFillList()
            If lvwList.Items.Count > 0 Then lvwList.Focus()
        End Sub

        Private Sub btnFind_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFind.Click
            subSearch()
        End Sub

        Protected Overrides Sub subFindEnter()
            subSearch()
        End Sub

        Protected Overrides Sub subPick(ByVal rows As List(Of DataRow))
            mudtOutSYOHN = rows.Select(Function(r) New udtOutSYOHN With {.lngCD = CLng(r("CD")), .strNM = r("NM").ToString()}).ToArray()
            mblnOutFlag = True
        End Sub

    End Class

End Namespace
