' 代替部品: GrapeCity ActiveReports（セクションレポート）の代わり。
' 帳票は「位置付き文字列のページ」に割り付け、印刷は PDF フォルダへのテキストファイル出力で行う簡易実装。
Imports System.IO
Imports System.Text

Namespace GrapeCity.ActiveReports.SectionReportModel

    ''' <summary>集計の種類（GrandTotal = 全データ行の合計）</summary>
    Public Enum SummaryType
        None = 0
        GrandTotal = 1
    End Enum

    ''' <summary>セクション上の部品（位置・大きさはインチ）</summary>
    Public MustInherit Class ARControl
        Public Property Name As String = ""
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single = 1.0!
        Public Property Height As Single = 0.2!
        Public Property Alignment As HorizontalAlignment = HorizontalAlignment.Left
        Public Property Font As Font
        Friend MustOverride Function GetText(ByVal fields As Dictionary(Of String, Object)) As String
    End Class

    ''' <summary>固定文字</summary>
    Public Class Label
        Inherits ARControl
        Public Property Text As String = ""
        Friend Overrides Function GetText(ByVal fields As Dictionary(Of String, Object)) As String
            Return Text
        End Function
    End Class

    ''' <summary>項目（DataField の値を OutputFormat で書式化。SummaryType 指定時は合計）</summary>
    Public Class TextBox
        Inherits ARControl
        Public Property DataField As String = ""
        Public Property Text As String = ""
        Public Property OutputFormat As String = ""
        Public Property SummaryType As SummaryType = SummaryType.None
        Friend mdecSum As Decimal

        Friend Overrides Function GetText(ByVal fields As Dictionary(Of String, Object)) As String
            Dim objValue As Object = Text
            If SummaryType = SummaryType.GrandTotal Then
                objValue = mdecSum
            ElseIf DataField <> "" AndAlso fields.ContainsKey(DataField) Then
                objValue = fields(DataField)
            End If
            If objValue Is Nothing OrElse IsDBNull(objValue) Then Return ""
            If OutputFormat <> "" Then
                If TypeOf objValue Is Date Then Return CDate(objValue).ToString(OutputFormat)
                If TypeOf objValue IsNot String AndAlso IsNumeric(objValue) Then Return CDec(objValue).ToString(OutputFormat)
            End If
            Return objValue.ToString().TrimEnd()
        End Function
    End Class

    ''' <summary>セクション（ページヘッダ・明細・レポートフッタ）</summary>
    Public Class Section
        Public Property Height As Single = 0.2!
        Public ReadOnly Property Controls As New List(Of ARControl)
    End Class

End Namespace

Namespace GrapeCity.ActiveReports

    ''' <summary>ページ上の1文字列（位置・幅はインチ）</summary>
    Public Class PageItem
        Public Text As String
        Public X As Single
        Public Y As Single
        Public Width As Single
        Public Height As Single
        Public Alignment As HorizontalAlignment
        Public Font As Font
    End Class

    ''' <summary>1ページ（大きさはインチ）</summary>
    Public Class Page
        Public Width As Single
        Public Height As Single
        Public ReadOnly Items As New List(Of PageItem)
    End Class

    ''' <summary>印刷設定</summary>
    Public Class DocumentPrinter
        Public Property Landscape As Boolean
    End Class

    ''' <summary>割付済みの帳票（ページの集まり）</summary>
    Public Class SectionDocument
        ''' <summary>印刷（テキスト出力）先フォルダ。設定の PDF フォルダを入れる。</summary>
        Public Shared Property OutputFolder As String = ""
        Public Property Name As String
        Public ReadOnly Property Pages As New List(Of Page)
        Public ReadOnly Property Printer As New DocumentPrinter
        ''' <summary>割付が終わったとき（ビューアの再表示用）</summary>
        Public Event PagesChanged As EventHandler

        Public Sub New(ByVal strName As String)
            Name = strName
        End Sub

        Friend Sub subPagesChanged()
            RaiseEvent PagesChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>全ページを 1ページ1ブロックのテキストで OutputFolder に書き出す。成功で True。</summary>
        Public Function Print() As Boolean
            ' Print writes every page as a UTF-8 text file into OutputFolder. The file is named
            ' after the report plus the current time, with a counter added on collision. It
            ' returns False on no pages, a blank folder or any exception, whereas ActiveReports'
            ' Print sends the document to a printer.
            If Pages.Count = 0 OrElse Trim(OutputFolder) = "" Then Return False
            Try
                Directory.CreateDirectory(OutputFolder)
                Dim strFile As String = Path.Combine(OutputFolder, Name & "_" & Now.ToString("yyyyMMddHHmmss") & ".txt")
                Dim intNo As Integer = 1
                Do While File.Exists(strFile)
                    intNo += 1
                    strFile = Path.Combine(OutputFolder, Name & "_" & Now.ToString("yyyyMMddHHmmss") & "_" & intNo & ".txt")
                Loop
                Dim sb As New StringBuilder
                For i As Integer = 0 To Pages.Count - 1
                    sb.AppendLine("==== " & (i + 1) & " / " & Pages.Count & " ページ ====")
                    For Each strLine In fncPageLines(Pages(i))
                        sb.AppendLine(strLine)
                    Next
                    sb.AppendLine()
                Next
                File.WriteAllText(strFile, sb.ToString(), New UTF8Encoding(True))
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ' 同じ高さの文字列を1行にまとめ、1インチ12桁（全角は2桁）で桁位置を合わせる
        Private Shared Function fncPageLines(ByVal pg As Page) As List(Of String)
            Const CPI As Single = 12
            Dim lst As New List(Of String)
            For Each grp In pg.Items.Where(Function(it) it.Text <> "").GroupBy(Function(it) Math.Round(it.Y, 2)).OrderBy(Function(g) g.Key)
                Dim sb As New StringBuilder
                Dim intCol As Integer = 0
                For Each it In grp.OrderBy(Function(i) i.X)
                    Dim intLen As Integer = fncWidth(it.Text)
                    Dim intStart As Integer = CInt(it.X * CPI)
                    If it.Alignment = HorizontalAlignment.Right Then intStart = CInt((it.X + it.Width) * CPI) - intLen
                    If it.Alignment = HorizontalAlignment.Center Then intStart = CInt((it.X + it.Width / 2) * CPI) - intLen \ 2
                    If intStart <= intCol AndAlso intCol > 0 Then intStart = intCol + 1
                    sb.Append(" "c, Math.Max(0, intStart - intCol)).Append(it.Text)
                    intCol = Math.Max(intStart, intCol) + intLen
                Next
                lst.Add(sb.ToString())
            Next
            Return lst
        End Function

        Private Shared Function fncWidth(ByVal strText As String) As Integer
            Return strText.Sum(Function(c) If(AscW(c) > &HFF AndAlso Not (AscW(c) >= &HFF61 AndAlso AscW(c) <= &HFF9F), 2, 1))
        End Function
    End Class

    ''' <summary>セクションレポート。Run で DataSource の各行を明細として A4 のページに割り付ける。</summary>
    Public Class SectionReport
        ''' <summary>
        ''' The margin is a fixed 0.4 inch on the left and top/bottom, whereas ActiveReports takes
        ''' margins from the report's PageSettings.
        ''' </summary>
        Private Const MARGIN As Single = 0.4!
        Public Property DataSource As Object
        Public ReadOnly Property Document As SectionDocument
        Public ReadOnly Property PageHeader As New SectionReportModel.Section
        Public ReadOnly Property Detail As New SectionReportModel.Section
        Public ReadOnly Property ReportFooter As New SectionReportModel.Section
        ''' <summary>現在行の項目値（列名 → 値）。Detail_Format で計算項目を追加できる。</summary>
        Public ReadOnly Property Fields As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Sub New()
            Document = New SectionDocument(Me.GetType().Name)
        End Sub

        ''' <summary>明細1行ごとに、割付の前に呼ばれる（Fields に計算項目を入れる）</summary>
        Protected Overridable Sub Detail_Format()
        End Sub

        Public Sub Run()
            ' Only a DataTable or a DataView is read, and any other DataSource yields a report
            ' with a footer and no detail rows. ActiveReports also binds other sources, such as
            ' data readers.
            Dim dtb As DataTable = TryCast(DataSource, DataTable)
            If dtb Is Nothing AndAlso TypeOf DataSource Is DataView Then dtb = DirectCast(DataSource, DataView).ToTable()
            ' Paper is always A4 in inches, chosen only by Landscape, while ActiveReports takes
            ' the paper size from PageSettings.
            Dim sngW As Single = If(Document.Printer.Landscape, 11.69!, 8.27!)
            Dim sngH As Single = If(Document.Printer.Landscape, 8.27!, 11.69!)
            ' Only GrandTotal sums exist here, added from each row's numeric value after
            ' Detail_Format. ActiveReports also offers page totals, subtotals and counts.
            Dim lstSum = {PageHeader, Detail, ReportFooter}.SelectMany(Function(s) s.Controls).OfType(Of SectionReportModel.TextBox)().Where(Function(t) t.SummaryType <> SectionReportModel.SummaryType.None).ToList()
            lstSum.ForEach(Sub(t) t.mdecSum = 0)
            Document.Pages.Clear()
            Fields.Clear()
            Dim pg As Page = Nothing
            Dim sngY As Single = 0

            ' 改ページ（ページヘッダを置く）
            Dim subNewPage As Action = Sub()
                                           pg = New Page With {.Width = sngW, .Height = sngH}
                                           Document.Pages.Add(pg)
                                           sngY = MARGIN
                                           subPlace(pg, PageHeader, sngY)
                                           sngY += PageHeader.Height
                                       End Sub

            If dtb IsNot Nothing Then
                For Each row As DataRow In dtb.Rows
                    Fields.Clear()
                    For Each col As DataColumn In dtb.Columns
                        Fields(col.ColumnName) = row(col)
                    Next
                    ' Here Detail_Format is an overridable method called once per row before
                    ' placement, whereas in ActiveReports it handles the Detail section's Format
                    ' event.
                    Detail_Format()
                    For Each t In lstSum
                        If Fields.ContainsKey(t.DataField) AndAlso Not IsDBNull(Fields(t.DataField)) AndAlso IsNumeric(Fields(t.DataField)) Then t.mdecSum += CDec(Fields(t.DataField))
                    Next
                    If pg Is Nothing OrElse sngY + Detail.Height > sngH - MARGIN Then subNewPage()
                    subPlace(pg, Detail, sngY)
                    sngY += Detail.Height
                Next
            End If
            If pg Is Nothing OrElse sngY + ReportFooter.Height > sngH - MARGIN Then subNewPage()
            subPlace(pg, ReportFooter, sngY)
            Document.subPagesChanged()
        End Sub

        Private Sub subPlace(ByVal pg As Page, ByVal sec As SectionReportModel.Section, ByVal sngTop As Single)
            For Each c In sec.Controls
                pg.Items.Add(New PageItem With {.Text = c.GetText(Fields), .X = MARGIN + c.Left, .Y = sngTop + c.Top,
                                                .Width = c.Width, .Height = c.Height, .Alignment = c.Alignment, .Font = c.Font})
            Next
        End Sub
    End Class

End Namespace
