' 代替部品: 社内共通部品 NnsTextBox（入力制限付きテキストボックス）の代わり（TextBox の派生による簡易実装）
Imports System.ComponentModel
Imports System.Globalization
Imports System.Text

Namespace NnsTextBox

    ''' <summary>モード別の入力制限・離脱時チェック・Enter で次項目へ移動するテキストボックス</summary>
    Public Class NnsTextBox
        Inherits TextBox

#Region "列挙型"
        Public Enum CHAR_MODE
            NONE
            Anything
            No_Check
            SINGLE_BYTE
        End Enum

        ''' <summary>INT・数値・NUMBER・BOTH は数値（範囲チェックあり）、DATE は日付、その他は文字</summary>
        Public Enum USE_MODE
            [NULL]
            STR
            ASCII
            半角
            INT
            数値
            NUMBER
            BOTH
            [DATE]
        End Enum
#End Region

#Region "プロパティ"
        Public Property NnsCharMode As CHAR_MODE = CHAR_MODE.NONE
        Public Property NnsMode As USE_MODE = USE_MODE.STR
        Public Property NnsDecimal As Integer = 0
        Public Property NnsDefault As String = ""
        Public Property NnsErrValue As Boolean = False
        Public Property NnsExitCheck As Boolean = True
        Public Property NnsFormat As String = ""
        Public Property NnsMaxByte As Integer = 32767
        Public Property NnsMaxValue As Decimal = 99999999D
        Public Property NnsMinValue As Decimal = 0D
        Public Property NnsMsg As String = ""
        Public Property NnsNextFocus As Boolean = True
        Public Property NnsOnlyChar As String = ""
        Public Property NnsSelAll As Boolean = True
        Public Property Nnsﾏｲﾅｽ As Boolean = False

        ''' <summary>全ボックス共通の離脱時チェック（False の間はチェックしない）</summary>
        Public Shared Property NnsExitCheckSh As Boolean = True
#End Region

#Region "バイト数（Shift_JIS）"
        Private Shared ReadOnly mencSJIS As Encoding = fncGetSJIS()

        Private Shared Function fncGetSJIS() As Encoding
            Try
                Return Encoding.GetEncoding(932)
            Catch ex As Exception
                Return Nothing          '使えない環境では文字種で数える
            End Try
        End Function

        Private Shared Function fncByteLen(ByVal strText As String) As Integer
            If mencSJIS IsNot Nothing Then Return mencSJIS.GetByteCount(strText)
            Dim intLen As Integer = 0
            For Each c As Char In strText
                intLen += If(AscW(c) < &H80 OrElse (AscW(c) >= &HFF61 AndAlso AscW(c) <= &HFF9F), 1, 2)
            Next
            Return intLen
        End Function
#End Region

#Region "入力制限"
        Private ReadOnly Property mbln数値 As Boolean
            Get
                Return NnsMode = USE_MODE.INT OrElse NnsMode = USE_MODE.数値 OrElse NnsMode = USE_MODE.NUMBER OrElse NnsMode = USE_MODE.BOTH
            End Get
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Char.IsControl(e.KeyChar) Then Exit Sub

            Dim strNew As String = Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, e.KeyChar)
            If Not fncCharOK(e.KeyChar, strNew) OrElse (NnsMaxByte > 0 AndAlso fncByteLen(strNew) > NnsMaxByte) Then
                e.Handled = True
            End If
        End Sub

        ''' <summary>入力後の文字列 strNew になる 1 文字 c を受け付けるか</summary>
        Private Function fncCharOK(ByVal c As Char, ByVal strNew As String) As Boolean
            If NnsOnlyChar <> "" Then Return NnsOnlyChar.IndexOf(c) >= 0

            If mbln数値 Then
                If Char.IsDigit(c) AndAlso AscW(c) < &H80 Then
                ElseIf c = "-"c Then
                    If Not Nnsﾏｲﾅｽ OrElse strNew.IndexOf("-"c) <> 0 OrElse strNew.LastIndexOf("-"c) <> 0 Then Return False
                ElseIf c = "."c Then
                    If NnsDecimal <= 0 OrElse strNew.IndexOf("."c) <> strNew.LastIndexOf("."c) Then Return False
                Else
                    Return False
                End If
                Dim intDot As Integer = strNew.IndexOf("."c)
                Return intDot < 0 OrElse strNew.Length - intDot - 1 <= NnsDecimal
            End If

            Select Case NnsMode
                Case USE_MODE.DATE
                    Return (Char.IsDigit(c) AndAlso AscW(c) < &H80) OrElse c = "/"c
                Case USE_MODE.ASCII
                    Return AscW(c) < &H80
                Case USE_MODE.半角
                    Return fncByteLen(c.ToString) = 1
            End Select
            Return True
        End Function
#End Region

#Region "フォーカス・キー"
        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If NnsSelAll Then SelectAll()
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled OrElse e.KeyCode <> Keys.Enter OrElse Not NnsNextFocus Then Exit Sub
            e.SuppressKeyPress = True
            Dim frm As Form = FindForm()
            If frm IsNot Nothing Then frm.SelectNextControl(Me, Not e.Shift, True, True, True)
        End Sub
#End Region

#Region "離脱時チェック"
        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            '確認するのは入力された値（プログラムが入れた値は確認しない）
            If NnsExitCheck AndAlso NnsExitCheckSh AndAlso Not [ReadOnly] AndAlso Modified Then
                If fncExitCheck() = False Then
                    NnsErrValue = True
                    If NnsMsg <> "" Then MessageBox.Show(NnsMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    SelectAll()
                    e.Cancel = True
                Else
                    NnsErrValue = False
                End If
            End If
            MyBase.OnValidating(e)
        End Sub

        ''' <summary>値の確認と書式付け（False = 不正値）</summary>
        Private Function fncExitCheck() As Boolean
            Dim strValue As String = Text.Trim()

            If strValue = "" AndAlso (mbln数値 OrElse NnsMode = USE_MODE.DATE) Then
                strValue = NnsDefault
                Text = NnsDefault
            End If
            If strValue = "" Then Return True

            If mbln数値 Then
                Dim decValue As Decimal
                If Not Decimal.TryParse(strValue.Replace(",", ""), NumberStyles.Number, CultureInfo.InvariantCulture, decValue) Then Return False
                If decValue < NnsMinValue OrElse decValue > NnsMaxValue Then Return False
                If decValue < 0 AndAlso Not Nnsﾏｲﾅｽ Then Return False
                If decValue <> Math.Round(decValue, Math.Max(NnsDecimal, 0)) Then Return False
                If NnsFormat <> "" Then Text = decValue.ToString(NnsFormat, CultureInfo.InvariantCulture)
                Return True
            End If

            If NnsMode = USE_MODE.DATE Then
                Dim dtmValue As DateTime
                Dim strForms() As String = {"yyyyMMdd", "yyyy/M/d", "yyMMdd"}
                If Not DateTime.TryParseExact(strValue, strForms, CultureInfo.InvariantCulture, DateTimeStyles.None, dtmValue) Then Return False
                Dim lngYMD As Long = CLng(dtmValue.ToString("yyyyMMdd", CultureInfo.InvariantCulture))
                Text = If(NnsFormat <> "", lngYMD.ToString(NnsFormat, CultureInfo.InvariantCulture), dtmValue.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture))
                Return True
            End If

            Return True
        End Function
#End Region

    End Class

End Namespace
