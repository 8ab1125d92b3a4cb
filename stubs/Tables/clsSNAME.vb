' 代替部品: 社内共通 DLL のその他名称マスタークラス clsSNAME の代わり（PostgreSQL の SNAME 表を読む）
Imports Npgsql
Imports clsTableDB

Namespace clsSNAME

    Public Class mclsSNAME
        Public Structure Data
            Public mintKAISYA As Integer
            Public mintMAIN As Integer
            Public mlngSUB As Long
            Public mstrNM As String
            Public mdecVALUE1 As Decimal
            Public mdecVALUE2 As Decimal
        End Structure

        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mudtSNAME() As Data = New Data(0) {}

        ''' <summary>mudtSNAME(0) の会社・主区分・副区分で読む。該当なしは名称・値を空にして False</summary>
        Public Function fncその他名_get() As Boolean
            Dim row As DataRow = fncRow(mcnnMate, "select NM, VALUE1, VALUE2 from SNAME where KAISYA = @p0 and MAIN = @p1 and SUB = @p2",
                                        mudtSNAME(0).mintKAISYA, mudtSNAME(0).mintMAIN, mudtSNAME(0).mlngSUB)
            mudtSNAME(0).mstrNM = ""
            mudtSNAME(0).mdecVALUE1 = 0
            mudtSNAME(0).mdecVALUE2 = 0
            If row Is Nothing Then Return False
            mudtSNAME(0) = fncRowToData(row, mudtSNAME(0))
            Return True
        End Function
    End Class

End Namespace
