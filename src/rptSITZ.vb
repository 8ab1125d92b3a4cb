Imports AR = GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' 格下伝票（帳票）。fncMakeNowSQL の列に項目を結び付け、明細ごとの格下額と合計を出す。
''' 位置・大きさはインチ（A4 横）。
''' </summary>
Public Class rptSITZ
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' FMT_KIN shows up to two decimals and drops trailing zeros, so 1234.5 prints as "1,234.5" and
    ''' 1234 as "1,234". It is used for quantity, cost and the cost markdown. FMT_URI below rounds
    ''' to whole units and is used for selling prices.
    ''' </summary>
    Private Const FMT_KIN As String = "#,##0.##"   '原価・数量
    Private Const FMT_URI As String = "#,##0"      '売価

    ''' <summary>
    ''' Field initializers run right after MyBase.New() and before the rest of the constructor body,
    ''' so this font is ready when the title label is built.
    ''' </summary>
    Private ReadOnly mfntTitle As New Font("ＭＳ ゴシック", 16.0!, FontStyle.Bold)

#Region "構築"
    Public Sub New()
        MyBase.New()

        ''***** ページヘッダ ******
        With PageHeader
            ' The header height leaves room for four bands: the title from 0 to 0.35, info rows at
            ' 0.5 and 0.75, and the column captions that subAddColumn places at Top 1.1.
            .Height = 1.35!
            ' Width 10.89 equals the right edge of the last detail column (10.2 + 0.69), so the
            ' centred title sits over the whole table.
            .Controls.Add(New AR.Label With {.Text = "格下伝票", .Left = 0, .Top = 0, .Width = 10.89!, .Height = 0.35!,
                                             .Alignment = HorizontalAlignment.Center, .Font = mfntTitle})
            ' Each pair's caption takes 0.2 inch per character. For 伝票番号, the caption is 0.8 wide,
            ' so its value box runs from 3.8 to 4.8, just before 担当者 at 4.9. Lengthening a caption
            ' or width can therefore overlap the next pair.
            subAddPair(.Controls, "店舗", "TENPO", "", 0, 0.5!, 0.8!)
            ' The custom numeric format puts slashes after the fourth and sixth digits of an
            ' eight-digit numeric value.
            subAddPair(.Controls, "日付", "S_DATE", "0000/00/00", 1.5!, 0.5!, 1.0!)
            subAddPair(.Controls, "伝票番号", "DENP", "0", 3.0!, 0.5!, 1.0!)
            subAddPair(.Controls, "担当者", "TANTO", "0", 4.9!, 0.5!, 0.8!)
            subAddPair(.Controls, "仕入先", "SIIRE", "0", 6.5!, 0.5!, 0.8!)
            subAddPair(.Controls, "メモ", "MEMO", "", 0, 0.75!, 6.5!)
        End With

        ''***** 明細（見出しはページヘッダ、値は明細） ******
        Detail.Height = 0.22!
        ' Each column passes one Left/Width pair to both its caption and its value box. Most
        ' columns leave a 0.05 gap, but サイズ→数量 and 新売価→原価格下額 touch exactly (5.35+0.6, 8.8+0.7).
        ' Changing a width means shifting every following Left, and also the footer totals that
        ' repeat these positions.
        subAddColumn("行", "GYO", "0", 0, 0.3!, HorizontalAlignment.Right)
        subAddColumn("ＪＡＮ", "JAN", "0", 0.35!, 1.1!, HorizontalAlignment.Left)
        subAddColumn("商品名", "JAN_NM", "", 1.5!, 2.0!, HorizontalAlignment.Left)
        subAddColumn("品番", "HINBAN", "", 3.55!, 1.0!, HorizontalAlignment.Left)
        subAddColumn("カラー", "COLOR", "", 4.6!, 0.7!, HorizontalAlignment.Left)
        subAddColumn("サイズ", "SSIZE", "", 5.35!, 0.6!, HorizontalAlignment.Left)
        subAddColumn("数量", "KOSU", FMT_KIN, 5.95!, 0.55!, HorizontalAlignment.Right)
        subAddColumn("旧原価", "DKIN_O", FMT_KIN, 6.55!, 0.7!, HorizontalAlignment.Right)
        subAddColumn("新原価", "DKIN_N", FMT_KIN, 7.3!, 0.7!, HorizontalAlignment.Right)
        subAddColumn("旧売価", "UKIN_O", FMT_URI, 8.05!, 0.7!, HorizontalAlignment.Right)
        subAddColumn("新売価", "UKIN_N", FMT_URI, 8.8!, 0.7!, HorizontalAlignment.Right)
        ' DNEBIKI and UNEBIKI are not expected from the query: Detail_Format computes them for
        ' each row.
        subAddColumn("原価格下額", "DNEBIKI", FMT_KIN, 9.5!, 0.7!, HorizontalAlignment.Right)
        subAddColumn("売価格下額", "UNEBIKI", FMT_URI, 10.2!, 0.69!, HorizontalAlignment.Right)

        ''***** レポートフッタ（合計） ******
        With ReportFooter
            .Height = 0.4!
            ' The label ends at 5.9 (4.6 + 1.3), just left of the quantity total at 5.95.
            .Controls.Add(New AR.Label With {.Text = "合計", .Left = 4.6!, .Top = 0.1!, .Width = 1.3!})
            ' Each total reuses its detail column's Left and Width so it lines up under that
            ' column.
            .Controls.Add(fncSum("KOSU", FMT_KIN, 5.95!, 0.55!))
            .Controls.Add(fncSum("DNEBIKI", FMT_KIN, 9.5!, 0.7!))
            .Controls.Add(fncSum("UNEBIKI", FMT_URI, 10.2!, 0.69!))
        End With
    End Sub
#End Region

#Region "イベント"
    ''' <summary>明細ごとの格下額 = (旧 - 新) × 数量</summary>
    Protected Overrides Sub Detail_Format()
        ' Example: KOSU 3, DKIN_O 1200 and DKIN_N 900 give DNEBIKI (1200 − 900) × 3 = 900. UKIN_O
        ' 2000 and UKIN_N 1500 give UNEBIKI 1500. A new price above the old one yields a negative
        ' markdown.
        Dim decKosu As Decimal = fncDec("KOSU")
        ' Writing the results into Fields is what lets the boxes bound to DNEBIKI and UNEBIKI show
        ' these computed values.
        Fields("DNEBIKI") = (fncDec("DKIN_O") - fncDec("DKIN_N")) * decKosu
        Fields("UNEBIKI") = (fncDec("UKIN_O") - fncDec("UKIN_N")) * decKosu
    End Sub
#End Region

#Region "関数"
    ''' <summary>
    ''' Returns 0 when the field is absent or its value is Nothing, DBNull or non-numeric text. A
    ''' missing DKIN_N therefore makes the cost markdown the full old cost times quantity.
    ''' </summary>
    Private Function fncDec(ByVal strField As String) As Decimal
        If Not Fields.ContainsKey(strField) Then Return 0
        Dim objValue As Object = Fields(strField)
        If objValue Is Nothing OrElse IsDBNull(objValue) OrElse Not IsNumeric(objValue) Then Return 0
        Return CDec(objValue)
    End Function

    ' 見出しと値の組（ページヘッダ）
    Private Sub subAddPair(ByVal lst As List(Of AR.ARControl), ByVal strCaption As String, ByVal strField As String,
                           ByVal strFormat As String, ByVal sngLeft As Single, ByVal sngTop As Single, ByVal sngWidth As Single)
        ' The appended full-width colon is not counted in the width.
        Dim sngCap As Single = 0.2! * strCaption.Length
        lst.Add(New AR.Label With {.Text = strCaption & "：", .Left = sngLeft, .Top = sngTop, .Width = sngCap})
        lst.Add(New AR.TextBox With {.DataField = strField, .OutputFormat = strFormat, .Left = sngLeft + sngCap, .Top = sngTop, .Width = sngWidth})
    End Sub

    ' 明細列（見出しはページヘッダの最下段）
    Private Sub subAddColumn(ByVal strCaption As String, ByVal strField As String, ByVal strFormat As String,
                             ByVal sngLeft As Single, ByVal sngWidth As Single, ByVal align As HorizontalAlignment)
        ' Captions go into the page header at Top 1.1, so they repeat on every page above the
        ' detail rows.
        PageHeader.Controls.Add(New AR.Label With {.Text = strCaption, .Left = sngLeft, .Top = 1.1!, .Width = sngWidth, .Alignment = align})
        ' Boxes are named "txt" plus the field, so each column needs a distinct field to keep
        ' names unique.
        Detail.Controls.Add(New AR.TextBox With {.Name = "txt" & strField, .DataField = strField, .OutputFormat = strFormat,
                                                 .Left = sngLeft, .Top = 0, .Width = sngWidth, .Alignment = align})
    End Sub

    Private Function fncSum(ByVal strField As String, ByVal strFormat As String, ByVal sngLeft As Single, ByVal sngWidth As Single) As AR.TextBox
        ' Totals are named "sum" plus the field. GrandTotal accumulates the field over all detail
        ' rows instead of showing the current row's value.
        Return New AR.TextBox With {.Name = "sum" & strField, .DataField = strField, .OutputFormat = strFormat, .Left = sngLeft, .Top = 0.1!,
                                    .Width = sngWidth, .Alignment = HorizontalAlignment.Right, .SummaryType = AR.SummaryType.GrandTotal}
    End Function
#End Region

End Class
