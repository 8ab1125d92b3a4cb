' 代替部品: GrapeCity MultiRow の代わり（DataGridView 上の簡易実装）
' GcMultiRow: テンプレートの Row のセル 1 つを 1 列として、1 レコード 1 行で表示・入力するグリッド
Imports System.ComponentModel

Namespace GrapeCity.Win.MultiRow

    ''' <summary>
    ''' Each template cell becomes one DataGridView column and each record one grid row, ordered by
    ''' the cell's left edge and then its top edge. A template that stacks cells on several lines is
    ''' therefore shown flattened on a single line, unlike GrapeCity MultiRow, which draws every
    ''' record in the template's own layout.
    ''' </summary>
    Public Class GcMultiRow
        Inherits UserControl

#Region "宣言"
        Public Event CellEnter As EventHandler(Of CellEventArgs)
        Public Event CellValidating As EventHandler(Of CellValidatingEventArgs)
        Public Event CellContentClick As EventHandler(Of CellEventArgs)
        Public Event EditingControlShowing As EventHandler(Of EditingControlShowingEventArgs)

        Private WithEvents mGrid As InnerGrid
        Private mTemplate As Template
        Private mCells As Cell() = {}               ' 列順のテンプレートセル
        Private mTabOrder As Integer() = {}         ' Enter で移る列（TabIndex 順）
        Private mRowHeader As RowHeaderCell
        Private mEditor As NumericUpDownEditingControl
        Private mEditCell As DataGridViewCell       ' 入力中のセル（Nothing = 入力中でない）
        Private mReadOnly As Boolean
        Private mScrollBars As ScrollBars = ScrollBars.Both
        Friend mSuppress As Boolean                 ' 行の増減・再構成中は検証・イベントを出さない
        Private mInValidate As Boolean
        Private mLeaving As Boolean                 ' グリッドの外へフォーカスが移る途中
        Private mFocusing As Boolean                ' グリッド内でフォーカスを移している途中

        Public ReadOnly Property ShortcutKeyManager As New ShortcutKeyManager()
        Public ReadOnly Property AlternatingRowsDefaultCellStyle As New CellStyle()
        Public ReadOnly Property Rows As New RowCollection(Me)
        ''' <summary>
        ''' These three are only stored. The inner grid keeps user adding and deleting switched off,
        ''' and nothing reads AllowUserToZoom. In MultiRow, by contrast, AllowUserToAddRows shows a
        ''' new-record row and AllowUserToDeleteRows lets the user remove rows.
        ''' </summary>
        Public Property AllowUserToAddRows As Boolean
        Public Property AllowUserToDeleteRows As Boolean
        Public Property AllowUserToZoom As Boolean
        ''' <summary>
        ''' Stored but never read. Editing always starts as soon as an editable numeric cell becomes
        ''' current, whatever mode is set.
        ''' </summary>
        Public Property EditMode As EditMode = EditMode.EditOnKeystrokeOrShortcutKey

        Public Sub New()
            mGrid = New InnerGrid(Me) With {
                .Dock = DockStyle.Fill, .ReadOnly = True, .EditMode = DataGridViewEditMode.EditProgrammatically,
                .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .AllowUserToOrderColumns = False,
                .MultiSelect = False, .SelectionMode = DataGridViewSelectionMode.CellSelect,
                .EnableHeadersVisualStyles = False, .RowHeadersVisible = False,
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing,
                .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing,
                .BackgroundColor = SystemColors.Window}
            Controls.Add(mGrid)
            AlternatingRowsDefaultCellStyle.Changed =
                Sub(s) If Not s.EffectiveBackColor.IsEmpty Then mGrid.AlternatingRowsDefaultCellStyle.BackColor = s.EffectiveBackColor
        End Sub
#End Region

#Region "プロパティ"
        Public Property Template As Template
            Get
                Return mTemplate
            End Get
            Set(value As Template)
                mTemplate = value
                subBuild()
            End Set
        End Property

        Public Property AllowUserToResize As Boolean
            Get
                Return mGrid.AllowUserToResizeColumns
            End Get
            Set(value As Boolean)
                mGrid.AllowUserToResizeColumns = value
                mGrid.AllowUserToResizeRows = value
            End Set
        End Property

        ''' <summary>指定のスクロールバー。1 行に並べた列がテンプレートの幅を超えるときは横スクロールも付ける。</summary>
        Public Property ScrollBars As ScrollBars
            Get
                Return mScrollBars
            End Get
            Set(value As ScrollBars)
                mScrollBars = value
                subSetScrollBars()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return mReadOnly
            End Get
            Set(value As Boolean)
                mReadOnly = value
                If value Then subCancelEdit()
            End Set
        End Property

        ''' <summary>行数。増やすとテンプレートの既定値を持つ行を末尾に足し、減らすと末尾から削る（0 で全消去）。</summary>
        Public Property RowCount As Integer
            Get
                Return mGrid.RowCount
            End Get
            Set(value As Integer)
                If value < 0 Then value = 0
                If value = mGrid.RowCount Then Exit Property
                mSuppress = True
                Try
                    If mEditCell IsNot Nothing AndAlso mEditCell.RowIndex >= value Then subCancelEdit()
                    If value = 0 Then
                        mGrid.Rows.Clear()
                    ElseIf value < mGrid.RowCount Then
                        While mGrid.RowCount > value
                            mGrid.Rows.RemoveAt(mGrid.RowCount - 1)
                        End While
                    Else
                        Dim first As Integer = mGrid.RowCount
                        mGrid.Rows.Add(value - first)
                        For r As Integer = first To value - 1
                            For c As Integer = 0 To mCells.Length - 1
                                mGrid(c, r).Value = mCells(c).Value
                            Next
                        Next
                    End If
                    subNumberRows()
                Finally
                    mSuppress = False
                End Try
                subPlaceEditor()
            End Set
        End Property

        ''' <summary>行番号・セル名で明細のセルを返す</summary>
        Default Public ReadOnly Property Item(ByVal rowIndex As Integer, ByVal cellName As String) As Cell
            Get
                Return fncCell(rowIndex, fncColumn(cellName))
            End Get
        End Property

        Public ReadOnly Property CurrentCell As Cell
            Get
                Dim cc As DataGridViewCell = mGrid.CurrentCell
                If cc Is Nothing Then Return Nothing
                Return fncCell(cc.RowIndex, cc.ColumnIndex)
            End Get
        End Property

        Public ReadOnly Property CurrentRow As Row
            Get
                If mGrid.CurrentCell Is Nothing Then Return Nothing
                Return Rows(mGrid.CurrentCell.RowIndex)
            End Get
        End Property

        Public Property CurrentCellPosition As CellPosition
            Get
                Dim cc As DataGridViewCell = mGrid.CurrentCell
                If cc Is Nothing Then Return New CellPosition(-1, "")
                Return New CellPosition(cc.RowIndex, mCells(cc.ColumnIndex).Name)
            End Get
            Set(value As CellPosition)
                mGrid.CurrentCell = mGrid(fncColumn(value.CellName), value.RowIndex)
            End Set
        End Property

        ''' <summary>Rows(i)：i 行目（Index と Cells）</summary>
        Public Class RowCollection
            Private ReadOnly mOwner As GcMultiRow
            Friend Sub New(ByVal owner As GcMultiRow)
                mOwner = owner
            End Sub
            Default Public ReadOnly Property Item(ByVal index As Integer) As Row
                Get
                    Dim r As New Row() With {.Index = index}
                    For c As Integer = 0 To mOwner.mCells.Length - 1
                        r.Cells.Add(mOwner.fncCell(index, c))
                    Next
                    Return r
                End Get
            End Property
        End Class
#End Region

#Region "メソッド"
        ''' <summary>入力中の値を確定する（検証は行わない）</summary>
        Public Sub EndEdit()
            If mEditCell Is Nothing Then Exit Sub
            Dim cell As DataGridViewCell = mEditCell
            Dim t As NumericUpDownCell = DirectCast(mCells(cell.ColumnIndex), NumericUpDownCell)
            cell.Value = t.fncParse(mEditor.Text)
            subCancelEdit()
        End Sub

        ''' <summary>グリッドへフォーカスを移す（現在セルがなければ先頭の入力セル）</summary>
        Public Shadows Function Focus() As Boolean
            If mEditCell IsNot Nothing Then Return mEditor.Focus()
            If Not ContainsFocus Then Return mGrid.Focus()   ' 続きは OnEnter
            subEnsureCurrent()
            subBeginEdit()
            Return True
        End Function
#End Region

#Region "列の構成"
        ''' <summary>テンプレートから列を作る：Row のセルを位置（左→右、上→下）順に 1 列ずつ</summary>
        Private Sub subBuild()
            mSuppress = True
            Try
                subCancelEdit()
                mGrid.Rows.Clear()
                mGrid.Columns.Clear()
                mCells = {} : mTabOrder = {} : mRowHeader = Nothing
                If mTemplate Is Nothing Then Exit Sub
                Dim rowCells As List(Of Cell) = mTemplate.Row.Cells
                mRowHeader = rowCells.OfType(Of RowHeaderCell)().FirstOrDefault()
                mCells = rowCells.Where(Function(c) Not TypeOf c Is RowHeaderCell) _
                                 .OrderBy(Function(c) c.Location.X).ThenBy(Function(c) c.Location.Y).ToArray()
                Dim heads As ColumnHeaderCell() = mTemplate.ColumnHeaders.SelectMany(Function(s) s.Cells).OfType(Of ColumnHeaderCell)().ToArray()
                ' 段（上下の位置）の番号で、同じ左端・同じ段のヘッダーを対応させる
                Dim rowYs As List(Of Integer) = mCells.Select(Function(c) c.Location.Y).Distinct().OrderBy(Function(y) y).ToList()
                Dim headYs As List(Of Integer) = heads.Select(Function(h) h.Location.Y).Distinct().OrderBy(Function(y) y).ToList()
                For Each c As Cell In mCells
                    Dim col As New DataGridViewTextBoxColumn() With {.Name = c.Name, .HeaderText = "", .Width = c.Size.Width, .SortMode = DataGridViewColumnSortMode.NotSortable}
                    c.Style.subCopyTo(col.DefaultCellStyle)
                    If TypeOf c Is NumericUpDownCell AndAlso c.Style.TextAlign = MultiRowContentAlignment.NotSet Then
                        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                    Dim h As ColumnHeaderCell = heads.FirstOrDefault(Function(x) x.Location.X = c.Location.X AndAlso
                                                    headYs.IndexOf(x.Location.Y) = rowYs.IndexOf(c.Location.Y))
                    If h IsNot Nothing Then
                        col.HeaderText = If(h.Value Is Nothing, "", h.Value.ToString())
                        h.Style.subCopyTo(col.HeaderCell.Style)
                    End If
                    mGrid.Columns.Add(col)
                Next
                mTabOrder = Enumerable.Range(0, mCells.Length).Where(Function(i) mCells(i).Selectable AndAlso mCells(i).TabStop) _
                                      .OrderBy(Function(i) mCells(i).TabIndex).ThenBy(Function(i) i).ToArray()
                Dim minH As Integer = If(mCells.Length = 0, 20, mCells.Min(Function(c) c.Size.Height))
                mGrid.RowTemplate.Height = Math.Max(22, minH + 2)
                mGrid.ColumnHeadersHeight = If(heads.Length = 0, 24, Math.Max(22, heads.Min(Function(h) h.Size.Height)))
                mGrid.RowHeadersVisible = mRowHeader IsNot Nothing
                If mRowHeader IsNot Nothing Then
                    mGrid.RowHeadersWidth = Math.Max(mRowHeader.Size.Width, 20)
                    mRowHeader.Style.subCopyTo(mGrid.RowHeadersDefaultCellStyle)
                End If
                subSetScrollBars()
            Finally
                mSuppress = False
            End Try
        End Sub

        Private Sub subSetScrollBars()
            Dim total As Integer = mCells.Sum(Function(c) c.Size.Width) + If(mRowHeader Is Nothing, 0, mRowHeader.Size.Width)
            Dim wide As Boolean = mTemplate IsNot Nothing AndAlso total > mTemplate.Width
            mGrid.ScrollBars = If(wide, mScrollBars Or ScrollBars.Horizontal, mScrollBars)
        End Sub

        Private Sub subNumberRows()
            If mRowHeader Is Nothing Then Exit Sub
            For r As Integer = 0 To mGrid.RowCount - 1
                mGrid.Rows(r).HeaderCell.Value = mRowHeader.ValueFormat.Replace("%1%", (r + 1).ToString())
            Next
        End Sub

        Private Function fncColumn(ByVal cellName As String) As Integer
            For i As Integer = 0 To mCells.Length - 1
                If mCells(i).Name = cellName Then Return i
            Next
            Throw New ArgumentException("セルがありません: " & cellName)
        End Function

        ''' <summary>明細のセル（初回にテンプレートのセルを複製してグリッドのセルへ結び付ける）</summary>
        Friend Function fncCell(ByVal rowIndex As Integer, ByVal colIndex As Integer) As Cell
            Dim gc As DataGridViewCell = mGrid(colIndex, rowIndex)
            If gc.Tag Is Nothing Then gc.Tag = mCells(colIndex).fncCloneFor(gc, Me)
            Return DirectCast(gc.Tag, Cell)
        End Function

        Private Function fncEditable(ByVal colIndex As Integer) As Boolean
            ' Only NumericUpDownCell columns ever get an editing control. Every other cell type
            ' stays display-only in this stub.
            Return Not mReadOnly AndAlso Enabled AndAlso TypeOf mCells(colIndex) Is NumericUpDownCell AndAlso mCells(colIndex).Selectable
        End Function
#End Region

#Region "入力（編集コントロール）"
        ''' <summary>現在セルが数値セルなら編集コントロールを重ねて入力を始める</summary>
        Private Sub subBeginEdit()
            Dim cc As DataGridViewCell = mGrid.CurrentCell
            If cc Is Nothing OrElse mEditCell IsNot Nothing OrElse Not fncEditable(cc.ColumnIndex) Then Exit Sub
            If mEditor Is Nothing Then
                mEditor = New NumericUpDownEditingControl() With {.BorderStyle = BorderStyle.None, .Visible = False}
                mGrid.Controls.Add(mEditor)
            End If
            Dim t As NumericUpDownCell = DirectCast(mCells(cc.ColumnIndex), NumericUpDownCell)
            Dim st As DataGridViewCellStyle = cc.InheritedStyle
            mEditor.mCell = t
            mEditor.Font = st.Font
            mEditor.BackColor = st.BackColor
            mEditor.ForeColor = st.ForeColor
            mEditor.ImeMode = t.Style.ImeMode
            mEditor.TextAlign = If(st.Alignment = DataGridViewContentAlignment.MiddleRight, HorizontalAlignment.Right, HorizontalAlignment.Left)
            mEditor.Text = t.fncFormat(cc.Value, True)
            mEditCell = cc
            subPlaceEditor()
            mEditor.Visible = True
            RaiseEvent EditingControlShowing(Me, New EditingControlShowingEventArgs(mEditor))
            subFocusInside(mEditor)
            If t.HighlightText Then mEditor.SelectAll() Else mEditor.SelectionStart = mEditor.TextLength
        End Sub

        ''' <summary>入力をやめる（値は書き込まない）</summary>
        Private Sub subCancelEdit()
            If mEditCell Is Nothing Then Exit Sub
            mEditCell = Nothing
            If mEditor.Focused AndAlso Not mLeaving Then subFocusInside(mGrid)
            mEditor.Visible = False
        End Sub

        Private Sub subFocusInside(ByVal c As Control)
            mFocusing = True
            c.Focus()
            mFocusing = False
        End Sub

        Private Sub subPlaceEditor()
            If mEditCell Is Nothing Then Exit Sub
            Dim rc As Rectangle = mGrid.GetCellDisplayRectangle(mEditCell.ColumnIndex, mEditCell.RowIndex, False)
            If rc.Width <= 2 Then
                mEditor.Bounds = New Rectangle(-1000, -1000, 10, 10)
            Else
                Dim h As Integer = mEditor.PreferredHeight
                mEditor.Bounds = New Rectangle(rc.X + 2, rc.Y + Math.Max(0, (rc.Height - h) \ 2), rc.Width - 4, Math.Min(h, rc.Height - 1))
            End If
        End Sub

        ''' <summary>入力中のセルへ値が書かれたときは、表示中の入力文字も合わせる</summary>
        Friend Sub subValueWritten(ByVal gc As DataGridViewCell)
            If gc Is mEditCell Then mEditor.Text = mCells(gc.ColumnIndex).fncFormat(gc.Value, True)
        End Sub

        ''' <summary>現在セルを離れる前の検証。CellValidating の Cancel で False（現在セルのまま）。</summary>
        Friend Function fncValidate() As Boolean
            Dim cc As DataGridViewCell = mGrid.CurrentCell
            If mSuppress OrElse mInValidate OrElse cc Is Nothing Then Return True
            Dim text As String = If(mEditCell IsNot Nothing, mEditor.Text, mCells(cc.ColumnIndex).fncFormat(cc.Value, True))
            Dim e As New CellValidatingEventArgs(cc.RowIndex, mCells(cc.ColumnIndex).Name, text)
            mInValidate = True
            Try
                RaiseEvent CellValidating(Me, e)
            Finally
                mInValidate = False
            End Try
            If e.Cancel Then
                If mEditCell IsNot Nothing AndAlso Not mLeaving Then subFocusInside(mEditor)
                Return False
            End If
            EndEdit()
            Return True
        End Function

        ''' <summary>現在セルが変わった後：CellEnter を出し、入力セルなら入力を始める</summary>
        Friend Sub subEntered()
            Dim cc As DataGridViewCell = mGrid.CurrentCell
            If mSuppress OrElse cc Is Nothing Then Exit Sub
            RaiseEvent CellEnter(Me, New CellEventArgs(cc.RowIndex, mCells(cc.ColumnIndex).Name))
            If ContainsFocus Then subBeginEdit()
        End Sub

        Friend Function fncSelectable(ByVal colIndex As Integer) As Boolean
            Return colIndex < 0 OrElse colIndex >= mCells.Length OrElse mCells(colIndex).Selectable
        End Function
#End Region

#Region "移動・キー"
        ''' <summary>次の入力セルへ（行末の次は次の行の先頭、最終行の末尾では確定のみ）</summary>
        Friend Sub subMoveNext()
            If mGrid.RowCount = 0 OrElse mTabOrder.Length = 0 Then Exit Sub
            Dim cur As Point = mGrid.CurrentCellAddress
            Dim r As Integer = Math.Max(cur.Y, 0)
            Dim p As Integer = Array.IndexOf(mTabOrder, cur.X)
            If p < 0 AndAlso cur.X >= 0 Then p = mTabOrder.Count(Function(i) mCells(i).TabIndex <= mCells(cur.X).TabIndex) - 1
            p += 1
            If p >= mTabOrder.Length Then p = 0 : r += 1
            If r < mGrid.RowCount Then
                mGrid.CurrentCell = mGrid(mTabOrder(p), r)
            ElseIf fncValidate() Then
                subBeginEdit()
            End If
        End Sub

        ''' <summary>グリッド内で押されたキー（編集中も）。処理したら True。</summary>
        Friend Function fncKey(ByVal keyData As Keys) As Boolean
            Dim act As SelectionAction = Nothing
            If ShortcutKeyManager.mMap.TryGetValue(keyData, act) Then
                act.Execute(Me)
                Return True
            End If
            Dim cur As Point = mGrid.CurrentCellAddress
            Select Case keyData
                Case Keys.Tab
                    If mGrid.RowCount = 0 Then Return False
                    subMoveNext()
                ' Up and Down always move to another row, even while a numeric cell is being
                ' edited with InterceptArrowKeys on. The value is never stepped by Increment here,
                ' as it would be in MultiRow's numeric cell.
                Case Keys.Up, Keys.Down
                    Dim r As Integer = cur.Y + If(keyData = Keys.Up, -1, 1)
                    If cur.X >= 0 AndAlso r >= 0 AndAlso r < mGrid.RowCount Then mGrid.CurrentCell = mGrid(cur.X, r)
                Case Keys.Left, Keys.Right
                    ' 入力中は文字間の移動。入力中でなければ同じ行の隣の選択可能なセルへ
                    If mEditCell IsNot Nothing OrElse cur.X < 0 Then Return False
                    Dim c As Integer = cur.X
                    Do
                        c += If(keyData = Keys.Left, -1, 1)
                    Loop While c >= 0 AndAlso c < mCells.Length AndAlso Not mCells(c).Selectable
                    If c >= 0 AndAlso c < mCells.Length Then mGrid.CurrentCell = mGrid(c, cur.Y)
                Case Keys.Escape
                    If mEditCell Is Nothing Then Return False
                    mEditor.Text = mCells(mEditCell.ColumnIndex).fncFormat(mEditCell.Value, True)
                    mEditor.SelectAll()
                Case Else
                    Return False
            End Select
            Return True
        End Function
#End Region

#Region "イベント"
        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If mFocusing Then Exit Sub      ' グリッド内の移動（Mono はここでも Enter を出す）
            Dim cc As DataGridViewCell = mGrid.CurrentCell
            If cc Is Nothing Then
                subEnsureCurrent()
            Else
                RaiseEvent CellEnter(Me, New CellEventArgs(cc.RowIndex, mCells(cc.ColumnIndex).Name))
            End If
            subBeginEdit()
        End Sub

        ''' <summary>現在セルがなければ先頭行の最初の入力セルにする</summary>
        Private Sub subEnsureCurrent()
            If mGrid.CurrentCell Is Nothing AndAlso mGrid.RowCount > 0 AndAlso mTabOrder.Length > 0 Then mGrid.CurrentCell = mGrid(mTabOrder(0), 0)
        End Sub

        ''' <summary>入力中にグリッドの外へフォーカスが移るときも検証する</summary>
        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            MyBase.OnValidating(e)
            mLeaving = True
            Try
                If mEditCell IsNot Nothing AndAlso Not fncValidate() Then e.Cancel = True
            Finally
                mLeaving = False
            End Try
        End Sub

        ''' <summary>使用不可にしたときは入力をやめる（モーダル画面で親フォームが無効になるときはやめない）</summary>
        Public Shadows Property Enabled As Boolean
            Get
                Return MyBase.Enabled
            End Get
            Set(value As Boolean)
                If Not value Then subCancelEdit()
                MyBase.Enabled = value
            End Set
        End Property

        Private Sub mGrid_Scroll(sender As Object, e As ScrollEventArgs) Handles mGrid.Scroll
            subPlaceEditor()
        End Sub

        Private Sub mGrid_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles mGrid.CellFormatting
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse e.ColumnIndex >= mCells.Length Then Exit Sub
            e.Value = If(TypeOf mCells(e.ColumnIndex) Is CheckBoxCell, "", mCells(e.ColumnIndex).fncFormat(e.Value, False))
            e.FormattingApplied = True
        End Sub

        ''' <summary>チェックボックスセルは値 0 以外をチェックありとして描く。行ヘッダーは ShowIndicator が False なら番号だけ描く。</summary>
        Private Sub mGrid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles mGrid.CellPainting
            If e.RowIndex < 0 OrElse e.ColumnIndex >= mCells.Length Then Exit Sub
            Dim b As Rectangle = e.CellBounds
            If e.ColumnIndex < 0 Then
                If mRowHeader Is Nothing OrElse mRowHeader.ShowIndicator Then Exit Sub
                e.PaintBackground(e.ClipBounds, False)
                TextRenderer.DrawText(e.Graphics, CStr(mGrid.Rows(e.RowIndex).HeaderCell.Value), e.CellStyle.Font, b, e.CellStyle.ForeColor,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            ElseIf TypeOf mCells(e.ColumnIndex) Is CheckBoxCell Then
                e.PaintBackground(e.ClipBounds, mGrid.CurrentCellAddress = New Point(e.ColumnIndex, e.RowIndex))
                Dim v As Object = mGrid(e.ColumnIndex, e.RowIndex).Value
                Dim blnOn As Boolean = v IsNot Nothing AndAlso IsNumeric(v) AndAlso CDec(v) <> 0
                ' The box is always drawn centred and the cell's Text is never drawn, so
                ' CheckAlign and Text have no visible effect, unlike MultiRow's CheckBoxCell.
                ControlPaint.DrawCheckBox(e.Graphics, New Rectangle(b.X + (b.Width - 14) \ 2, b.Y + (b.Height - 14) \ 2, 14, 14),
                                          If(blnOn, ButtonState.Checked, ButtonState.Normal) Or If(mReadOnly OrElse Not Enabled, ButtonState.Inactive, ButtonState.Normal))
            Else
                Exit Sub
            End If
            e.Handled = True
        End Sub

        ''' <summary>チェックボックスセルのクリックは CellContentClick（値の切り替えは受け手が行う）</summary>
        Private Sub mGrid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles mGrid.CellMouseClick
            If e.Button <> MouseButtons.Left OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse mReadOnly Then Exit Sub
            If Not TypeOf mCells(e.ColumnIndex) Is CheckBoxCell Then Exit Sub
            If mGrid.CurrentCellAddress <> New Point(e.ColumnIndex, e.RowIndex) Then Exit Sub
            ' The event fires only when the clicked check box is already the current cell, and the
            ' stored value is left unchanged. MultiRow's CheckBoxCell flips its own value when
            ' clicked.
            RaiseEvent CellContentClick(Me, New CellEventArgs(e.RowIndex, mCells(e.ColumnIndex).Name))
            mGrid.InvalidateCell(e.ColumnIndex, e.RowIndex)
        End Sub
#End Region

#Region "内部グリッド"
        ''' <summary>現在セルの移動を検証付きにし、キーを GcMultiRow へ回す DataGridView</summary>
        Private Class InnerGrid
            Inherits DataGridView
            Private ReadOnly mOwner As GcMultiRow
            Friend Sub New(ByVal owner As GcMultiRow)
                mOwner = owner
            End Sub

            Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer,
                    ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
                Dim cur As Point = CurrentCellAddress
                Dim changed As Boolean = columnIndex <> cur.X OrElse rowIndex <> cur.Y
                If changed AndAlso Not mOwner.mSuppress Then
                    If rowIndex >= 0 AndAlso Not mOwner.fncSelectable(columnIndex) Then Return False
                    If Not mOwner.fncValidate() Then Return False
                End If
                If Not MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick) Then Return False
                If changed Then mOwner.subEntered()
                Return True
            End Function

            Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
                If mOwner.fncKey(keyData) Then Return True
                Return MyBase.ProcessCmdKey(msg, keyData)
            End Function
        End Class
#End Region

    End Class

End Namespace
