' 代替部品: 社内共通 DLL の店舗マスタークラス clsTENPO の代わり（本プログラムは接続の受け渡しだけを使う）
Imports Npgsql

Namespace clsTENPO

    Public Class mclsTENPO
        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
    End Class

End Namespace
