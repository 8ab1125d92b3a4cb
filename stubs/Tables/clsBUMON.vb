' 代替部品: 社内共通 DLL の部門マスタークラス clsBUMON の代わり（PostgreSQL の BUMON 表を読む）
Imports Npgsql
Imports clsTableDB

Namespace clsBUMON

    Public Class mclsBUMON
        Public Structure Data
            Public mintKAISYA As Integer
            Public mintCD As Integer
            Public mstrNM As String
            Public mintURITAX As Integer      '売上時税率区分
            Public mintSIRTAX As Integer      '仕入時税率区分
        End Structure

        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mudtBUMON() As Data = New Data(0) {}

        ''' <summary>mudtBUMON(0) の会社・部門コードで読む。True=登録あり</summary>
        Public Function fnc部門_get() As Boolean
            Dim row As DataRow = fncRow(mcnnMate, "select NM, URITAX, SIRTAX from BUMON where KAISYA = @p0 and CD = @p1",
                                        mudtBUMON(0).mintKAISYA, mudtBUMON(0).mintCD)
            If row Is Nothing Then Return False
            mudtBUMON(0) = fncRowToData(row, mudtBUMON(0))
            Return True
        End Function
    End Class

End Namespace
