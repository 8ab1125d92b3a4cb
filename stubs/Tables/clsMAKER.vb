' 代替部品: 社内共通 DLL のメーカー名マスタークラス clsMAKER の代わり（本プログラムは接続の受け渡しだけを使う）
Imports Npgsql

Namespace clsMAKER

    Public Class mclsMAKER
        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
    End Class

End Namespace
