' 代替部品: 社内共通 DLL の担当者マスタークラス clsTANTO の代わり（PostgreSQL の TANTO 表を読む）
Imports Npgsql
Imports clsTableDB

Namespace clsTANTO

    Public Class mclsTANTO
        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB

        Public mintKAISYA As Integer
        Public mlngCD As Long
        Public mstrTANTO_Name As String = ""
        Public mintPassWord As Integer
        Public mintLevel As Integer

        ''' <summary>会社・担当者コードで読み、名称・パスワード・レベルを設定。True=登録あり</summary>
        Public Function fncTANTO_Check() As Boolean
            Dim row As DataRow = fncRow(mcnnMate, "select NM, PASSWORD, LVL from TANTO where KAISYA = @p0 and CD = @p1", mintKAISYA, mlngCD)
            If row Is Nothing Then Return False
            mstrTANTO_Name = CStr(row("nm"))
            mintPassWord = CInt(row("password"))
            mintLevel = CInt(row("lvl"))
            Return True
        End Function
    End Class

End Namespace
