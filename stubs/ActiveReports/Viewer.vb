' 代替部品: GrapeCity ActiveReports のビューア（Viewer.Win.Viewer）の代わり。
' 割付済みページの文字列を Panel 上に描く簡易実装（スクロール、PageUp/PageDown/Home/End でページ送り）。
Namespace GrapeCity.ActiveReports.Viewer.Win

    ''' <summary>
    ''' This viewer paints only the placed text items at 96 pixels per inch, with a one-line page
    ''' counter and keyboard paging. Unlike the ActiveReports viewer, it has no toolbar or zoom, and
    ''' it draws no lines, images or other page graphics.
    ''' </summary>
    Public Class Viewer
        Inherits Panel
        Private Const DPI As Single = 96
        Private mobjDocument As SectionDocument
        Private mintPage As Integer

        Public Sub New()
            AutoScroll = True
            DoubleBuffered = True
            BackColor = Color.DimGray
            SetStyle(ControlStyles.Selectable, True)
            TabStop = True
        End Sub

        ''' <summary>表示する帳票</summary>
        Public Property Document As SectionDocument
            Get
                Return mobjDocument
            End Get
            Set(value As SectionDocument)
                If mobjDocument IsNot Nothing Then RemoveHandler mobjDocument.PagesChanged, AddressOf subPagesChanged
                mobjDocument = value
                If mobjDocument IsNot Nothing Then AddHandler mobjDocument.PagesChanged, AddressOf subPagesChanged
                subPagesChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub subPagesChanged(sender As Object, e As EventArgs)
            mintPage = 0
            subShowPage()
        End Sub

        Private Function fncPageCount() As Integer
            Return If(mobjDocument Is Nothing, 0, mobjDocument.Pages.Count)
        End Function

        Private Sub subShowPage()
            If fncPageCount() > 0 Then
                Dim pg = mobjDocument.Pages(mintPage)
                AutoScrollMinSize = New Size(CInt(pg.Width * DPI) + 40, CInt(pg.Height * DPI) + 50)
            End If
            AutoScrollPosition = New Point(0, 0)
            Invalidate()
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData
                Case Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End : Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim intNew As Integer = mintPage
            Select Case e.KeyCode
                Case Keys.PageDown : intNew += 1
                Case Keys.PageUp : intNew -= 1
                Case Keys.Home : intNew = 0
                Case Keys.End : intNew = fncPageCount() - 1
                Case Else : Return
            End Select
            intNew = Math.Max(0, Math.Min(intNew, fncPageCount() - 1))
            If intNew <> mintPage Then mintPage = intNew : subShowPage()
            e.Handled = True
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim strInfo As String = "ページなし"
            If fncPageCount() > 0 Then
                Dim pg = mobjDocument.Pages(mintPage)
                g.TranslateTransform(AutoScrollPosition.X + 20, AutoScrollPosition.Y + 30)
                g.FillRectangle(Brushes.White, 0, 0, pg.Width * DPI, pg.Height * DPI)
                g.DrawRectangle(Pens.Black, 0, 0, pg.Width * DPI, pg.Height * DPI)
                Using sf As New StringFormat(StringFormatFlags.NoWrap)
                    For Each it In pg.Items
                        sf.Alignment = If(it.Alignment = HorizontalAlignment.Right, StringAlignment.Far, If(it.Alignment = HorizontalAlignment.Center, StringAlignment.Center, StringAlignment.Near))
                        g.DrawString(it.Text, If(it.Font, Font), Brushes.Black, New RectangleF(it.X * DPI, it.Y * DPI, it.Width * DPI, it.Height * DPI), sf)
                    Next
                End Using
                g.ResetTransform()
                strInfo = (mintPage + 1) & " / " & fncPageCount() & " ページ （PageUp / PageDown）"
            End If
            g.FillRectangle(SystemBrushes.Control, 0, 0, ClientSize.Width, 22)
            g.DrawString(strInfo, Font, SystemBrushes.ControlText, 4, 4)
        End Sub
    End Class

End Namespace
