Option Strict Off
Option Explicit On

Imports Npgsql

''' <summary>
''' マスター表の読込と、各画面で共通に使う変換・チェック処理
''' </summary>
Public Module modH0314MH_Get

#Region "マスター表"
    '各マスターのコードと名称（列 CD, NM、コード順）
    Public gdtbTENPO As DataTable
    Public gdtbTANTO As DataTable
    Public gdtbBUMON As DataTable
    Public gdtbMAKER As DataTable
    Public gdtbSIIRE As DataTable
    Public gdtb季節 As DataTable
    Public gdtbColor As DataTable
    Public gdtbSIZE As DataTable

    Public gstrMsg商品未登録 As String = "商品未登録"
    Public gstrMsg仕入先不一致 As String = "仕入先不一致"
#End Region

#Region "マスター読込"
    ''' <summary>
    ''' Each loader replaces its module-level table and refills the combo from it.
    ''' </summary>
    Public Sub subMF_Index_Get_Tenpo(ByVal cbo As ComboBox)
        gdtbTENPO = fncGetMasterTable("TENPO", cbo)
    End Sub

    Public Sub subMF_Index_Get_Tanto(ByVal cbo As ComboBox)
        gdtbTANTO = fncGetMasterTable("TANTO", cbo)
    End Sub

    Public Sub subMF_Index_Get_Bumon(ByVal cbo As ComboBox)
        gdtbBUMON = fncGetMasterTable("BUMON", cbo)
    End Sub

    Public Sub subMF_Index_Get_Maker(ByVal cbo As ComboBox)
        gdtbMAKER = fncGetMasterTable("MAKER", cbo)
    End Sub

    Public Sub subMF_Index_Get_Siire(ByVal cbo As ComboBox)
        gdtbSIIRE = fncGetMasterTable("SIIRE", cbo)
    End Sub

    ''' <summary>その他名称マスターの指定 MAIN の行（SUB をコードとする）</summary>
    Public Sub subMF_Index_Get_その他名(ByRef dtb As DataTable, ByVal intMain As Integer, ByVal cbo As ComboBox)
        ' The caller's table is replaced through ByRef, so each MAIN group can be kept in its own
        ' table.
        dtb = fncGetMasterTable("SNAME", cbo, intMain)
    End Sub

    Private Function fncGetMasterTable(ByVal strTable As String, ByVal cbo As ComboBox, Optional ByVal intMain As Integer = -1) As DataTable
        Dim dtb As New DataTable
        Dim strSQL As String

        ' A negative intMain (the default) reads the plain master table. Otherwise the SNAME rows
        ' of that MAIN are read, with SUB aliased to CD.
        If intMain < 0 Then
            strSQL = "select CD, NM from " & strTable & " where KAISYA = @KAISYA order by CD"
        Else
            strSQL = "select SUB as CD, NM from SNAME where KAISYA = @KAISYA and MAIN = @MAIN order by SUB"
        End If
        Using cmd As New NpgsqlCommand(strSQL, gobjCommDB.mcnnMate)
            cmd.Parameters.AddWithValue("KAISYA", gintIni会社)
            cmd.Parameters.AddWithValue("MAIN", intMain)
            Using da As New NpgsqlDataAdapter(cmd)
                da.Fill(dtb)
            End Using
        End Using
        ' The first two columns are renamed by position, so lookups by "CD" and "NM" work whatever
        ' names the database returns.
        dtb.Columns(0).ColumnName = "CD"
        dtb.Columns(1).ColumnName = "NM"

        'コンボの行は表の行と同じ順（SelectedIndex を表の行番号として使う）
        If cbo IsNot Nothing Then
            cbo.Items.Clear()
            For Each dr As DataRow In dtb.Rows
                ' Each item text is code, a space, then name, for example "3 Main".
                cbo.Items.Add(dr("CD").ToString & " " & dr("NM").ToString)
            Next
        End If
        Return dtb
    End Function

    ''' <summary>コードの名称。表に無いコードは "未登録"</summary>
    Public Function fncGetNM_MyTable(ByVal dtb As DataTable, ByVal objCd As Object) As String
        ' The code is reduced to its digits before comparison, so "0012" matches row CD 12. An
        ' empty code returns "未登録" without scanning.
        Dim lngCd As Long = fncCheck_CLng("" & objCd.ToString)
        If dtb IsNot Nothing AndAlso "" & objCd.ToString <> "" Then
            For Each dr As DataRow In dtb.Rows
                If CLng(dr("CD")) = lngCd Then Return dr("NM").ToString
            Next
        End If
        Return "未登録"
    End Function
#End Region

#Region "変換"
    ''' <summary>文字列の数字だけを数値にする（"2026/12/15" → 20261215、"1,234" → 1234、数字なし → 0）</summary>
    Public Function fncCheck_CInt(ByVal strValue As String) As Integer
        ' CInt throws OverflowException past the Integer range, for example "3000000000".
        Return CInt(fncCheck_CLng(strValue))
    End Function

    Public Function fncCheck_CLng(ByVal strValue As String) As Long
        Dim strDigits As String = ""
        For Each c As Char In "" & strValue
            ' Only ASCII digits are kept, so signs and decimal points vanish: "-1.5" gives 15.
            If c >= "0"c AndAlso c <= "9"c Then strDigits &= c
        Next
        If strDigits = "" Then Return 0
        Return CLng(strDigits)
    End Function

    ''' <summary>端数処理（intMode 0:四捨五入 1:切捨 2:切上）で intDigits 桁に丸める</summary>
    Public Function fncRound(ByVal decValue As Decimal, ByVal intDigits As Integer, ByVal intMode As Integer) As Decimal
        ' The scale is a power of ten; intDigits 2 gives 100.
        Dim decScale As Decimal = CDec(10 ^ intDigits)
        Select Case intMode
            Case 1
                ' Truncation is toward zero. For 1.239 at 2 digits: 123.9 becomes 123, giving
                ' 1.23. For -1.239 the result is -1.23.
                Return Decimal.Truncate(decValue * decScale) / decScale
            Case 2
                Dim decWork As Decimal = Decimal.Truncate(decValue * decScale)
                ' Any lost fraction moves the value one step away from zero. For 1.231: 123
                ' differs from 123.1, so it becomes 124, giving 1.24. For -1.231 it becomes -124,
                ' giving -1.24. Exact values are unchanged.
                If decWork <> decValue * decScale Then decWork += Math.Sign(decValue)
                Return decWork / decScale
            Case Else
                ' Mode 0, and any unknown mode, rounds halves away from zero, so 2.5 gives 3.
                Return Math.Round(decValue, intDigits, MidpointRounding.AwayFromZero)
        End Select
    End Function

    ''' <summary>
    ''' 税込額。部門の税率区分で日付時点の税率を消費税率マスターから取り、端数処理で丸める。
    ''' 税率が無い時は blnErr = True で金額をそのまま返す。
    ''' </summary>
    Public Function fncGet税込額(ByVal decKin As Decimal, ByVal int端数処理 As Integer, ByVal intBumon As Integer,
                              ByVal intDate As Integer, Optional ByRef blnErr As Boolean = False) As Decimal
        Dim intTax As Integer = 0
        Dim objRitu As Object

        With gobjBumon
            .mudtBUMON = New clsBUMON.mclsBUMON.Data(0) {}
            .mudtBUMON(0).mintKAISYA = gintIni会社
            .mudtBUMON(0).mintCD = intBumon
            ' When the department is not found, intTax stays 0 and tax category 0 is used.
            If .fnc部門_get() Then intTax = .mudtBUMON(0).mintURITAX
        End With

        ' The rate taken is the latest one starting on or before intDate. Dates are integers such
        ' as 20261215.
        Using cmd As New NpgsqlCommand("select RITU from TAXMF where KAISYA = @KAISYA and TAXKUBN = @TAXKUBN" &
                                       " and S_DATE <= @S_DATE order by S_DATE desc limit 1", gobjCommDB.mcnnMate)
            cmd.Parameters.AddWithValue("KAISYA", gintIni会社)
            cmd.Parameters.AddWithValue("TAXKUBN", intTax)
            cmd.Parameters.AddWithValue("S_DATE", intDate)
            objRitu = cmd.ExecuteScalar()
        End Using
        ' ExecuteScalar returns Nothing when no rate row matches.
        If objRitu Is Nothing Then
            blnErr = True
            Return decKin
        End If
        ' For example, 999 at rate 8 gives 1078.92. Mode 0 gives 1079, mode 1 gives 1078, and mode
        ' 2 gives 1079.
        Return fncRound(decKin * (100 + CDec(objRitu)) / 100, 0, int端数処理)
    End Function

    ''' <summary>Shift_JIS のバイト数（半角 1、全角 2）で intByte 以内に切る</summary>
    Public Function fncTrimByteSize(ByVal strValue As String, ByVal intByte As Integer) As String
        Dim intLen As Integer = 0
        Dim intI As Integer
        strValue = "" & strValue
        For intI = 0 To strValue.Length - 1
            Dim c As Char = strValue(intI)
            ' ASCII and half-width katakana count 1 byte; every other character counts 2. The
            ' string is cut before the character that crosses the limit: "アイ" with 3 bytes becomes
            ' "ア". With a limit of 0, "ab" becomes "".
            intLen += If(AscW(c) < &H80 OrElse (c >= "｡"c AndAlso c <= "ﾟ"c), 1, 2)
            If intLen > intByte Then Return strValue.Substring(0, intI)
        Next
        Return strValue
    End Function
#End Region

#Region "チェック"
    ''' <summary>JAN（8桁・13桁）のチェックデジット検査。不正は -1（blnCancel でなければメッセージ）</summary>
    Public Function fncCheckJAN_Tool(ByVal strJAN As String, ByVal blnCancel As Boolean) As Integer
        Dim strMsg As String = ""
        Dim intSum As Integer = 0
        Dim intI As Integer

        strJAN = Trim(strJAN)
        If strJAN = "" OrElse Not strJAN.All(Function(c) Char.IsDigit(c)) Then
            strMsg = "商品コードは数字で入力して下さい。"
        ElseIf strJAN.Length = 8 OrElse strJAN.Length = 13 Then
            '右端（チェックデジット）の左から 3,1,3,1… の重み
            For intI = 1 To strJAN.Length - 1
                ' intI counts leftward from the check digit, and odd positions weigh 3. For
                ' "96385074": 7×3 + 0 + 5×3 + 8 + 3×3 + 6 + 9×3 = 86, and the check digit is 4.
                intSum += CInt(strJAN.Substring(strJAN.Length - 1 - intI, 1)) * If(intI Mod 2 = 1, 3, 1)
            Next
            ' The outer Mod 10 maps a sum ending in 0 to check digit 0 rather than 10.
            If (10 - intSum Mod 10) Mod 10 <> CInt(strJAN.Substring(strJAN.Length - 1)) Then
                strMsg = "JANコードのチェックデジットが正しくありません。 " & strJAN
            End If
        End If

        ' All-digit codes whose length is neither 8 nor 13 reach here without a digit check and
        ' return 0.
        If strMsg = "" Then Return 0
        If Not blnCancel Then MessageBox.Show(strMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Return -1
    End Function

    ''' <summary>プリンター名。登録が無い時は既定のプリンター、それも無い時はその旨</summary>
    Public Function fncCheckPrinter(ByVal strPrinter As String) As String
        Try
            For Each strName As String In Printing.PrinterSettings.InstalledPrinters
                ' The name must match exactly as it appears in the installed printer list.
                If strName = strPrinter Then Return strName
            Next
            ' An empty default printer name, or any exception while listing printers, falls
            ' through to the message string. Callers receive that text instead of a printer name.
            Dim strDefault As String = New Printing.PrinterSettings().PrinterName
            If strDefault <> "" Then Return strDefault
        Catch ex As Exception
        End Try
        Return "プリンターが見つかりません"
    End Function
#End Region

#Region "カレンダー"
    ''' <summary>カレンダーで選んだ日付を yyyy/MM/dd でテキストボックスに入れる。選んだ時 True</summary>
    Public Function subShowCalendar(ByVal objText As Object, ByVal frmOwner As Form) As Boolean
        ' DirectCast throws InvalidCastException when objText is not a TextBox.
        Dim txt As TextBox = DirectCast(objText, TextBox)
        Dim dteWork As Date
        Dim blnOK As Boolean = False

        Using frm As New Form, cal As New MonthCalendar
            frm.Text = "カレンダー"
            frm.FormBorderStyle = FormBorderStyle.FixedToolWindow
            frm.StartPosition = FormStartPosition.CenterParent
            frm.KeyPreview = True
            ' Text that does not parse as a date leaves the calendar on its own default date.
            If Date.TryParse(txt.Text, dteWork) Then cal.SetDate(dteWork)
            cal.MaxSelectionCount = 1
            frm.Controls.Add(cal)
            frm.ClientSize = cal.Size
            ' Clicking a date confirms it, Enter confirms the current selection, and Escape or
            ' closing the window cancels.
            AddHandler cal.DateSelected, Sub()
                                             blnOK = True
                                             frm.Close()
                                         End Sub
            AddHandler frm.KeyDown, Sub(s, e)
                                        If e.KeyCode = Keys.Enter Then blnOK = True
                                        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Escape Then frm.Close()
                                    End Sub
            frm.ShowDialog(frmOwner)
            ' blnOK is set by the handlers, so the text box is written only when the date is
            ' confirmed.
            If blnOK Then txt.Text = Format(cal.SelectionStart, "yyyy/MM/dd")
        End Using
        Return blnOK
    End Function
#End Region

End Module
