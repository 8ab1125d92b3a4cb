' 代替部品: 社内共通 DLL のシステムマスタークラス clsSYSTM の代わり（PostgreSQL の SYSTM 表を読む）
Imports Npgsql
Imports clsTableDB

Namespace clsSYSTM

    Public Class mclsSYSTM
        Public Structure Data
            Public mintKAISYA As Integer
            Public mintHASU As Integer        '端数処理
            Public mintSIRLOCK As Integer     '仕入ロック日付
            Public mintSIDENGYO As Integer    '仕入伝票行数
            Public mintIDDENGYO As Integer    '移動伝票行数
        End Structure

        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mudtSYSTM() As Data = New Data(0) {}

        Public Sub subシステム_Clear_All()
            mudtSYSTM = New Data(0) {}
        End Sub

        ''' <summary>mudtSYSTM(0) の会社コードで読む。True=登録あり</summary>
        Public Function fncシステム_get() As Boolean
            Dim row As DataRow = fncRow(mcnnMate, "select HASU, SIRLOCK, SIDENGYO, IDDENGYO from SYSTM where KAISYA = @p0", mudtSYSTM(0).mintKAISYA)
            If row Is Nothing Then Return False
            mudtSYSTM(0) = fncRowToData(row, mudtSYSTM(0))
            Return True
        End Function
    End Class

End Namespace
