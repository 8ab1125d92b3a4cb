' 代替部品: 社内共通 DLL の格下伝票クラス clsKAKUDOUP の代わり（PostgreSQL の KAKUDOUP・TAGTR 表を読み書きする）
Imports System.Text.RegularExpressions
Imports Npgsql
Imports clsTableDB

Namespace clsKAKUDOUP

    Public Class mclsKAKUDOUP

#Region "構造体"
        ''' <summary>伝票キー</summary>
        Public Structure Data_KEY
            Public mintKAISYA As Integer
            Public mintSDATE As Integer
            Public mintGRUP As Integer
            Public mintTENPO As Integer
            Public mintKUBN As Integer
            Public mintDENP As Integer
        End Structure

        ''' <summary>明細行</summary>
        Public Structure Data_M
            Public mintGYO As Integer
            Public mintJIKKOU As Integer      '1 = 実行済
            Public mintKAKUTEI As Integer
            Public mstrMEMO As String         '備考（伝票の先頭行）
            Public mlngTANTOO As Long         '操作者
            Public mlngJAN As Long
            Public mintBUMON As Integer
            Public mintSIIRE As Integer
            Public mintMAKER As Integer
            Public mintKISETU As Integer
            Public mstrHINBAN As String
            Public mstrCOLOR As String
            Public mstrSSIZE As String
            Public mintCOLONO As Integer
            Public mintSIZENO As Integer
            Public mdecKOSU As Decimal
            Public mdecDKIN_O As Decimal
            Public mdecDKINS_O As Decimal
            Public mdecDKIN_N As Decimal
            Public mdecDKINS_N As Decimal
            Public mdecDKIN_S As Decimal
            Public mdecSDKIN_O As Decimal
            Public mdecSDKINS_O As Decimal
            Public mdecSDKIN_N As Decimal
            Public mdecSDKINS_N As Decimal
            Public mdecUKIN_O As Decimal
            Public mdecUKINS_O As Decimal
            Public mdecUKIN_N As Decimal
            Public mdecUKINS_N As Decimal
            Public mdecUKIN_S As Decimal
            Public mdecSUKIN As Decimal
            Public mdecBUDUMI_KIN As Decimal
            Public mdecWARI As Decimal
            Public mintITAK As Integer
            Public mintTOKUBAI As Integer
            Public mstrHINKUBNNM As String
            Public mstrKisetuNM As String
            Public mstrBumonNM As String
            '表のない項目
            Public mstrJanNM As String        '商品名（商品マスターより）
            Public mintLABELNO As Integer     'タグ種別（TAGTR）
            Public mdecTAGKOSU As Decimal     'タグ枚数（TAGTR）
            Public mintCheck As Integer       '1=追加 2=変更 3=削除
        End Structure
#End Region

        Public mcnnMate As NpgsqlConnection
        Public mobjcommDB As clsCommDB.mclsCommDB

        Public mudtKEY As Data_KEY
        Public mudtM() As Data_M = New Data_M(0) {}
        Public mintM_Max As Integer
        Public mintM_LastGyo As Integer
        Public mintTNMTNO As Integer
        Public mstrPGMID As String = ""

        ''' <summary>Data_M の項目を持つ KAKUDOUP の列（GYO 以外）</summary>
        Private Shared ReadOnly C_列 As String() = Split("JIKKOU KAKUTEI MEMO TANTOO JAN BUMON SIIRE MAKER KISETU HINBAN COLOR SSIZE COLONO SIZENO KOSU " &
            "DKIN_O DKINS_O DKIN_N DKINS_N DKIN_S SDKIN_O SDKINS_O SDKIN_N SDKINS_N UKIN_O UKINS_O UKIN_N UKINS_N UKIN_S SUKIN BUDUMI_KIN " &
            "WARI ITAK TOKUBAI HINKUBNNM KISETUNM BUMONNM")
        ''' <summary>伝票の条件（@p0～@p4 = 会社・日付・店舗・区分・伝票番号）</summary>
        Private Const C_伝票条件 As String = " KAISYA = @p0 and S_DATE = @p1 and TENPO = @p2 and KUBN = @p3 and DENP = @p4 "
        Private Const C_本日 As String = "to_char(localtimestamp, 'YYYYMMDD')::integer"

        Private Function fncKEY値() As List(Of Object)
            With mudtKEY
                Return New List(Of Object) From {.mintKAISYA, .mintSDATE, .mintTENPO, .mintKUBN, .mintDENP}
            End With
        End Function

#Region "SQL 実行"
        ''' <summary>
        ''' プログラムの SQL（Oracle 形式）を実行し dt に入れる（列名は大文字）。
        ''' カンマ結合の外部結合記号 (+) は LEFT JOIN に書き換える。False=SQL エラー
        ''' </summary>
        Public Function FncSQL_DataTable_EXEC(ByRef dt As DataTable, ByVal strSQL As String) As Boolean
            Try
                If dt Is Nothing Then dt = New DataTable Else dt.Reset()
                Using cmd As New NpgsqlCommand(fncOuterJoin(strSQL), mcnnMate), dr As NpgsqlDataReader = cmd.ExecuteReader()
                    '列は大文字の名前で作る（作った後の名前変更はしない）
                    For i As Integer = 0 To dr.FieldCount - 1
                        dt.Columns.Add(dr.GetName(i).ToUpper(), dr.GetFieldType(i))
                    Next
                    Dim objRow(dr.FieldCount - 1) As Object
                    While dr.Read()
                        dr.GetValues(objRow)
                        dt.Rows.Add(objRow)
                    End While
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>「from 表1 別名1, 表2 別名2 where 条件 and … [order by …]」の (+) 付き条件を LEFT JOIN の ON へ移す</summary>
        Private Function fncOuterJoin(ByVal strSQL As String) As String
            If strSQL.IndexOf("(+)") < 0 Then Return strSQL
            Dim m As Match = Regex.Match(strSQL, "\bfrom\s+(\w+\s+\w+)\s*,\s*(\w+\s+\w+)\s+where\s+(.*?)(\s+order\s+by\s.*)?$",
                                         RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If Not m.Success Then Return strSQL
            Dim lstON As New List(Of String), lstWHERE As New List(Of String)
            Dim str外側 As String = ""
            For Each str条件 As String In Regex.Split(m.Groups(3).Value, "\s+and\s+", RegexOptions.IgnoreCase)
                Dim m別名 As Match = Regex.Match(str条件, "(\w+)\.\w+\s*\(\+\)")
                If m別名.Success Then
                    str外側 = m別名.Groups(1).Value
                    lstON.Add(str条件.Replace("(+)", "").Trim())
                ElseIf str条件.Trim() <> "" Then
                    lstWHERE.Add(str条件.Trim())
                End If
            Next
            '(+) の付いた別名の表を LEFT JOIN の右側に置く
            Dim str表1 As String = m.Groups(1).Value, str表2 As String = m.Groups(2).Value
            If Regex.Split(str表1.Trim(), "\s+")(1).Equals(str外側, StringComparison.OrdinalIgnoreCase) Then
                Dim strW As String = str表1 : str表1 = str表2 : str表2 = strW
            End If
            Return strSQL.Substring(0, m.Index) & "from " & str表1 & " LEFT JOIN " & str表2 & " ON " & String.Join(" and ", lstON) &
                   If(lstWHERE.Count > 0, " where " & String.Join(" and ", lstWHERE), "") & m.Groups(4).Value
        End Function
#End Region

#Region "読込"
        ''' <summary>mudtKEY の有効な伝票（DELDATE = 0）があれば True</summary>
        Public Function FncKAKUDOUP_DENP_Check() As Boolean
            Try
                Return CLng(fncScalar(mcnnMate, "select count(*) from KAKUDOUP where" & C_伝票条件 & "and DELDATE = 0", fncKEY値().ToArray())) > 0
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>mudtKEY の有効な明細を行順に mudtM(1..mintM_Max) へ読む。mintM_LastGyo = 削除行を含めた最大行番号。True=明細あり</summary>
        Public Function FncKAKUDOUP_DATA_Get() As Boolean
            Try
                Dim dt As DataTable = fncTable(mcnnMate, "select * from KAKUDOUP where" & C_伝票条件 & "and DELDATE = 0 order by GYO", fncKEY値().ToArray())
                ReDim mudtM(dt.Rows.Count)
                For i As Integer = 1 To dt.Rows.Count
                    mudtM(i) = fncRowToData(dt.Rows(i - 1), New Data_M)
                Next
                mintM_Max = dt.Rows.Count
                mintM_LastGyo = CInt(fncScalar(mcnnMate, "select coalesce(max(GYO), 0) from KAKUDOUP where" & C_伝票条件, fncKEY値().ToArray()))
                Return mintM_Max > 0
            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "更新"
        ''' <summary>mudtM(1..mintM_Max) を新規登録（タグ種別のある行は TAGTR も）</summary>
        Public Function FncKAKUDOUP_Insert_DENP() As Boolean
            Return fncTransaction(Sub()
                                      For i As Integer = 1 To mintM_Max
                                          sub行_Write(mudtM(i), True)
                                      Next
                                  End Sub)
        End Function

        ''' <summary>mudtM(1..mintM_Max) を mintCheck により 1=追加 2=変更 3=削除</summary>
        Public Function FncKAKUDOUP_UpDate_DENP() As Boolean
            Return fncTransaction(Sub()
                                      For i As Integer = 1 To mintM_Max
                                          Select Case mudtM(i).mintCheck
                                              Case 1 : sub行_Write(mudtM(i), True)
                                              Case 2 : sub行_Write(mudtM(i), False)
                                              Case 3 : sub行_Delete(mudtM(i).mintGYO)
                                          End Select
                                      Next
                                  End Sub)
        End Function

        ''' <summary>mudtKEY の伝票の全明細を削除（DELDATE = 本日）し、タグを消す</summary>
        Public Function FncKAKUDOUP_Delete_Denp() As Boolean
            Return fncTransaction(Sub() sub行_Delete(0))
        End Function

        Private Function fncTransaction(ByVal sub処理 As Action) As Boolean
            Dim trn As NpgsqlTransaction = Nothing
            Try
                trn = mcnnMate.BeginTransaction()
                sub処理()
                trn.Commit()
                Return True
            Catch ex As Exception
                If trn IsNot Nothing Then trn.Rollback()
                Return False
            End Try
        End Function

        ''' <summary>1 行の追加（blnInsert）または変更、及びそのタグ（TAGTR）</summary>
        Private Sub sub行_Write(ByVal udt As Data_M, ByVal blnInsert As Boolean)
            'p0～p4 伝票キー、p5 行番号、p6～ 列の値
            Dim lstVal As List(Of Object) = fncKEY値()
            lstVal.Add(udt.mintGYO)
            Dim lstCol As New List(Of String)
            For Each strCol As String In C_列
                lstCol.Add(strCol)
                lstVal.Add(If(strCol = "MEMO", mudtM(1).mstrMEMO, fncField(GetType(Data_M), strCol).GetValue(udt)))
            Next
            lstCol.AddRange({"TNMTNO", "PGMID", "GRUP"})
            lstVal.AddRange(New Object() {mintTNMTNO, mstrPGMID, mudtKEY.mintGRUP})
            Dim lstP As List(Of String) = Enumerable.Range(6, lstCol.Count).Select(Function(i) "@p" & i.ToString).ToList()
            If blnInsert Then
                fncExec(mcnnMate, "insert into KAKUDOUP (KAISYA, S_DATE, TENPO, KUBN, DENP, GYO, " & String.Join(", ", lstCol) &
                        ") values (@p0, @p1, @p2, @p3, @p4, @p5, " & String.Join(", ", lstP) & ")", lstVal.ToArray())
            Else
                '変更時は GRUP を変えない
                fncExec(mcnnMate, "update KAKUDOUP set " & String.Join(", ", lstCol.Take(lstCol.Count - 1).Select(Function(c, i) c & " = " & lstP(i))) &
                        " where" & C_伝票条件 & "and GYO = @p5 and DELDATE = 0", lstVal.ToArray())
            End If

            'タグ: p0～p6 TAGTR キー（MGYO = 0）
            Dim objTag As New List(Of Object) From {mudtKEY.mintKAISYA, mudtKEY.mintSDATE, mudtKEY.mintTENPO, mudtKEY.mintKUBN, mudtKEY.mintDENP, udt.mintGYO}
            If udt.mintLABELNO > 0 Then
                objTag.AddRange(New Object() {udt.mintSIIRE, udt.mintLABELNO, udt.mdecTAGKOSU})
                '枚数を入れ直した時は未発行に戻す
                fncExec(mcnnMate, "insert into TAGTR (KAISYA, S_DATE, TENPO, DENPNO, KUBN, SEQ, GYO, MGYO, SIIRE, DENP, LABELNO, KOSU, HDATE)" &
                        " values (@p0, @p1, @p2, 36, @p3, @p4, @p5, 0, @p6, @p4, @p7, @p8, 0)" &
                        " on conflict (KAISYA, S_DATE, TENPO, DENPNO, KUBN, SEQ, GYO, MGYO) do update set SIIRE = excluded.SIIRE," &
                        " LABELNO = excluded.LABELNO, KOSU = excluded.KOSU, HDATE = case when excluded.KOSU > 0 then 0 else TAGTR.HDATE end",
                        objTag.ToArray())
            Else
                fncExec(mcnnMate, "delete from TAGTR where KAISYA = @p0 and S_DATE = @p1 and TENPO = @p2 and DENPNO = 36 and KUBN = @p3" &
                        " and SEQ = @p4 and GYO = @p5 and MGYO = 0", objTag.ToArray())
            End If
        End Sub

        ''' <summary>行 intGYO（0 = 伝票の全行）を論理削除し、そのタグを消す</summary>
        Private Sub sub行_Delete(ByVal intGYO As Integer)
            Dim objVal As List(Of Object) = fncKEY値()
            objVal.Add(intGYO)
            fncExec(mcnnMate, "update KAKUDOUP set DELDATE = " & C_本日 & " where" & C_伝票条件 & "and DELDATE = 0 and (@p5 = 0 or GYO = @p5)", objVal.ToArray())
            fncExec(mcnnMate, "delete from TAGTR where KAISYA = @p0 and S_DATE = @p1 and TENPO = @p2 and DENPNO = 36 and KUBN = @p3" &
                    " and SEQ = @p4 and (@p5 = 0 or GYO = @p5)", objVal.ToArray())
        End Sub
#End Region

    End Class

End Namespace
