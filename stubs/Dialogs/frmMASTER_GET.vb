' 代替部品: 社内共通 DLL のマスター検索画面 frmMASTER_GET の代わり。
' 指定マスターの会社の行（条件範囲内）をコード順に一覧し、検索欄で コード・名称 を絞り込んで選ぶ。
Imports Npgsql

Namespace frmMASTER_GET

    Public Class mfrmMASTER_GET
        Inherits cls共通.frm一覧選択Base

#Region "入出力"

        Public mcnnMate As NpgsqlConnection
        Public mobjCmn As clsCommDB.mclsCommDB

        ''' <summary>3 店舗 / 5 部門 / 8 仕入先 / 9 メーカー / 13 その他名称（MAIN = mintInMasterSub）/ 14・0 担当者</summary>
        Public mintInMaster As Integer
        Public mintInMasterSub As Integer
        Public mintInKaisya As Integer
        ''' <summary>条件1: コードの範囲 From～To（名称は画面に表示）</summary>
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String = ""
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        ''' <summary>条件2: 呼出し側は常に False（保持のみ）</summary>
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String = ""
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long

        ''' <summary>呼出し側の表示順設定（保持のみ）</summary>
        Public Property intDispSort_03 As Integer
        Public Property intDispSort_04 As Integer
        Public Property intDispSort_05 As Integer
        Public Property intDispSort_06 As Integer
        Public Property intDispSort_07 As Integer
        Public Property intDispSort_08 As Integer
        Public Property intDispSort_09 As Integer
        Public Property intDispSort_10 As Integer
        Public Property intDispSort_14 As Integer
        Public Property intDispSort_22 As Integer
        Public Property intDispSort_23 As Integer
        Public Property intDispSort_1303 As Integer
        Public Property intDispSort_1306 As Integer
        Public Property intDispSort_1308 As Integer

        Public mblnOutFlag As Boolean
        Public mlngOutCD As Long
        Public mstrOutNM As String = ""

#End Region

        Public Sub New()
            subSetColumns({"CD", "コード", "100", "0"}, {"NM", "名称", "280"})
        End Sub

        Protected Overrides Sub subOpen()
            mblnOutFlag = False
            mlngOutCD = 0
            mstrOutNM = ""

            ' マスターごとの表と名称（表名は固定文字列から選ぶ）
            Dim strTable As String = ""
            Dim strTitle As String = ""
            Select Case mintInMaster
                Case 3 : strTable = "TENPO" : strTitle = "店舗"
                Case 5 : strTable = "BUMON" : strTitle = "部門"
                Case 8 : strTable = "SIIRE" : strTitle = "仕入先"
                Case 9 : strTable = "MAKER" : strTitle = "メーカー"
                Case 0, 14 : strTable = "TANTO" : strTitle = "担当者"
                Case 13 : strTitle = If(mintInMasterSub = 3, "季節", "名称")
            End Select
            Me.Text = strTitle & "検索"

            Dim strSQL As String
            Dim prms As New List(Of NpgsqlParameter) From {New NpgsqlParameter("kaisya", mintInKaisya)}
            If mintInMaster = 13 Then
                strSQL = "select SUB as CD, NM from SNAME where KAISYA = @kaisya and MAIN = @main"
                prms.Add(New NpgsqlParameter("main", mintInMasterSub))
            Else
                strSQL = "select CD, NM from " & strTable & " where KAISYA = @kaisya"
            End If
            If mblnInCond1_Flag Then
                strSQL &= If(mintInMaster = 13, " and SUB", " and CD") & " between @from and @to"
                prms.Add(New NpgsqlParameter("from", mlngInCond1_From))
                prms.Add(New NpgsqlParameter("to", mlngInCond1_To))
            End If
            strSQL &= " order by 1"

            lblCond.Visible = mblnInCond1_Flag
            lblCond.Text = mstrInCond1_Name & " " & mlngInCond1_From.ToString() & " ～ " & mlngInCond1_To.ToString()

            If strTable = "" AndAlso mintInMaster <> 13 Then
                mdtbList = New DataTable
                MessageBox.Show("マスター区分 " & mintInMaster.ToString() & " は検索できません。", "確認",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                mdtbList = fncGetTable(If(mcnnMate, mobjCmn.mcnnMate), strSQL, prms.ToArray())
            End If
            txtFind.Text = ""
            subFillList()
            Me.ActiveControl = txtFind
        End Sub

        Protected Overrides Sub subPick(ByVal rows As List(Of DataRow))
            mblnOutFlag = True
            mlngOutCD = CLng(rows(0)("CD"))
            mstrOutNM = rows(0)("NM").ToString()
        End Sub

    End Class

End Namespace
