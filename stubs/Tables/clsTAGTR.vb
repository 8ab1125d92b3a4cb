' 代替部品: 社内共通 DLL のタグ発行トランクラス clsTAGTR の代わり（PostgreSQL の TAGTR 表を読む）
Imports Npgsql
Imports clsTableDB

Namespace clsTAGTR

    Public Class mclsTAGTR
        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB

        Public mintKAISYA As Integer
        Public mintS_DATE As Integer
        Public mintTENPO As Integer
        Public mintDENPNO As Integer      '伝票種別（36 = 格下）
        Public mintKUBN As Integer
        Public mintSIIRE As Integer
        Public mintDENP As Integer
        Public mintSEQ As Integer         '伝票番号
        Public mintGYO As Integer
        Public mintMGYO As Integer
        Public mintLABELNO As Integer
        Public mdecKOSU As Decimal
        Public mintHDATE As Integer       '発行日

        ''' <summary>キー（会社・日付・店舗・伝票種別・区分・SEQ・行・明細行）で読み、ラベル・枚数・発行日を設定。True=登録あり</summary>
        Public Function FncTAG_KOSU_Check() As Boolean
            Dim row As DataRow = fncRow(mcnnMate,
                "select LABELNO, KOSU, HDATE from TAGTR where KAISYA = @p0 and S_DATE = @p1 and TENPO = @p2 and DENPNO = @p3" &
                " and KUBN = @p4 and SEQ = @p5 and GYO = @p6 and MGYO = @p7",
                mintKAISYA, mintS_DATE, mintTENPO, mintDENPNO, mintKUBN, mintSEQ, mintGYO, mintMGYO)
            If row Is Nothing Then Return False
            mintLABELNO = CInt(row("labelno"))
            mdecKOSU = CDec(row("kosu"))
            mintHDATE = CInt(row("hdate"))
            Return True
        End Function
    End Class

End Namespace
