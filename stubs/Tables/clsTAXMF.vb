' 代替部品: 社内共通 DLL の消費税率マスタークラス clsTAXMF の代わり（本プログラムは接続の受け渡しだけを使う）
Imports Npgsql

Namespace clsTAXMF

    Public Class mclsTAXMF
        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
    End Class

End Namespace
