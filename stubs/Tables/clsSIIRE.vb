' 代替部品: 社内共通 DLL の仕入先マスタークラス clsSIIRE の代わり（本プログラムは接続の受け渡しだけを使う）
Imports Npgsql

Namespace clsSIIRE

    Public Class mclsSIIRE
        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
    End Class

End Namespace
