' 代替部品: 社内共通 DLL のテーブルクラス群（clsTANTO・clsSYOHN・clsKAKUDOUP 等）が共通で使う
' PostgreSQL の読み書き処理。値はすべて NpgsqlParameter（@p0, @p1 …）で渡す。
Imports System.Reflection
Imports Npgsql

Namespace clsTableDB

    Friend Module modTableDB

        ''' <summary>値を @p0, @p1 … のパラメータとして付けたコマンド（Nothing の文字列は ""）</summary>
        Friend Function fncCmd(ByVal cnn As NpgsqlConnection, ByVal strSQL As String, ByVal ParamArray objValue() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(strSQL, cnn)
            For i As Integer = 0 To objValue.Length - 1
                cmd.Parameters.AddWithValue("p" & i.ToString, If(objValue(i), ""))
            Next
            Return cmd
        End Function

        Friend Function fncExec(ByVal cnn As NpgsqlConnection, ByVal strSQL As String, ByVal ParamArray objValue() As Object) As Integer
            Using cmd As NpgsqlCommand = fncCmd(cnn, strSQL, objValue)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Friend Function fncScalar(ByVal cnn As NpgsqlConnection, ByVal strSQL As String, ByVal ParamArray objValue() As Object) As Object
            Using cmd As NpgsqlCommand = fncCmd(cnn, strSQL, objValue)
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Friend Function fncTable(ByVal cnn As NpgsqlConnection, ByVal strSQL As String, ByVal ParamArray objValue() As Object) As DataTable
            Dim dt As New DataTable
            Using cmd As NpgsqlCommand = fncCmd(cnn, strSQL, objValue), da As New NpgsqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Function

        ''' <summary>先頭行。該当なしは Nothing</summary>
        Friend Function fncRow(ByVal cnn As NpgsqlConnection, ByVal strSQL As String, ByVal ParamArray objValue() As Object) As DataRow
            Dim dt As DataTable = fncTable(cnn, strSQL, objValue)
            If dt.Rows.Count = 0 Then Return Nothing
            Return dt.Rows(0)
        End Function

        ''' <summary>列名に対応する構造体の項目（m + int/lng/dec/str + 列名、大小文字は区別しない）</summary>
        Friend Function fncField(ByVal typ As Type, ByVal strCol As String) As FieldInfo
            For Each strPre As String In {"mint", "mlng", "mdec", "mstr"}
                Dim fi As FieldInfo = typ.GetField(strPre & strCol, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If fi IsNot Nothing Then Return fi
            Next
            Return Nothing
        End Function

        ''' <summary>行の各列を同じ名前の項目へ写す（項目の型に変換、対応する項目の無い列は読み捨て）</summary>
        Friend Function fncRowToData(Of T As Structure)(ByVal row As DataRow, ByVal udt As T) As T
            Dim obj As ValueType = udt
            For Each col As DataColumn In row.Table.Columns
                Dim fi As FieldInfo = fncField(GetType(T), col.ColumnName)
                If fi IsNot Nothing AndAlso Not IsDBNull(row(col)) Then
                    fi.SetValue(obj, Convert.ChangeType(row(col), fi.FieldType))
                End If
            Next
            Return DirectCast(obj, T)
        End Function

    End Module

End Namespace
