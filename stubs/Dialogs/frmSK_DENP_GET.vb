' 代替部品: 社内共通 DLL の伝票検索画面 frmSK_DENP_GET の代わり。
' 伝票種別 84（格下伝票 = KAKUDOUP）の、店舗の有効な伝票（DELDATE = 0）を新しい順に一覧して選ぶ。
' 区分は絞らない（区分の判定は呼出し側が行う）。
Imports Npgsql

Namespace frmSK_DENP_GET

    Public Class mFrmSK_DENP_GET
        Inherits cls共通.frm一覧選択Base

#Region "入出力"

        Public mcnnMate As NpgsqlConnection
        Public gobjCommDB As clsCommDB.mclsCommDB

        ''' <summary>伝票種別（84 = 格下伝票）</summary>
        Public gintInDenpNo As Integer
        Public gintInIKaisya As Integer
        Public gintIn店舗 As Integer
        ''' <summary>以下は保持のみ（伝票は絞らない。区分の判定は呼出し側）</summary>
        Public gintInMode As Integer
        Public gintIn区分 As Integer
        Public gintIn処理日付 As Integer
        Public glngIn担当者 As Long
        Public gintIn伝票番号 As Integer
        Public gintIn仕入先 As Integer
        Public gblnInEnableKAKUTEI As Boolean

        Public gblnOutFlag As Boolean
        Public gintOut店舗 As Integer
        Public gintOut伝票番号 As Integer
        Public gintOut処理日付 As Integer
        Public gintOut区分 As Integer
        Public gintOutレジ番号 As Integer

#End Region

        ''' <summary>伝票ごとに 1 行: 担当者は最小行の TANTOO</summary>
        Private Const C_SQL_KAKUDOUP As String =
            "select D.S_DATE, D.DENP, D.KUBN, D.GRUP, D.TANTOO, coalesce(T.NM, '') as TANTONM, D.CNT " &
            "from (select S_DATE, DENP, KUBN, GRUP, (array_agg(TANTOO order by GYO))[1] as TANTOO, count(*) as CNT " &
            "      from KAKUDOUP where KAISYA = @kaisya and TENPO = @tenpo and DELDATE = 0 " &
            "      group by S_DATE, DENP, KUBN, GRUP) D " &
            "left join TANTO T on T.KAISYA = @kaisya and T.CD = D.TANTOO " &
            "order by D.S_DATE desc, D.DENP desc, D.KUBN, D.GRUP"

        Public Sub New()
            Me.Size = New Size(660, 460)
            pnlFind.Visible = False
            subSetColumns({"S_DATE", "処理日付", "100", "0000/00/00"}, {"DENP", "伝票番号", "90", "0"},
                          {"KUBN", "区分", "50", "0"}, {"GRUP", "レジ", "50", "0"},
                          {"TANTOO", "担当者", "80", "0"}, {"TANTONM", "担当者名", "150"}, {"CNT", "行数", "60", "#,##0"})
        End Sub

        Protected Overrides Sub subOpen()
            gblnOutFlag = False
            gintOut店舗 = 0
            gintOut伝票番号 = 0
            gintOut処理日付 = 0
            gintOut区分 = 0
            gintOutレジ番号 = 0

            lblCond.Text = "店舗: " & gintIn店舗.ToString()
            If gintInDenpNo = 84 Then
                Me.Text = "格下伝票検索"
                mdtbList = fncGetTable(If(mcnnMate, gobjCommDB.mcnnMate), C_SQL_KAKUDOUP,
                                       New NpgsqlParameter("kaisya", gintInIKaisya), New NpgsqlParameter("tenpo", gintIn店舗))
            Else
                Me.Text = "伝票検索"
                mdtbList = New DataTable
                MessageBox.Show("伝票種別 " & gintInDenpNo.ToString() & " は検索できません。", "確認",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            subFillList()
            Me.ActiveControl = lvwList
        End Sub

        Protected Overrides Sub subPick(ByVal rows As List(Of DataRow))
            gblnOutFlag = True
            gintOut店舗 = gintIn店舗
            gintOut伝票番号 = CInt(rows(0)("DENP"))
            gintOut処理日付 = CInt(rows(0)("S_DATE"))
            gintOut区分 = CInt(rows(0)("KUBN"))
            gintOutレジ番号 = CInt(rows(0)("GRUP"))
        End Sub

    End Class

End Namespace
