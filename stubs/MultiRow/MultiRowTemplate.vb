' 代替部品: GrapeCity MultiRow の代わり（DataGridView 上の簡易実装）
' テンプレート・セル・スタイル・列挙型・イベント引数・アクション
Imports System.ComponentModel
Imports System.Globalization

Namespace GrapeCity.Win.MultiRow

#Region "列挙型"
    Public Enum MultiRowContentAlignment
        NotSet = 0
        MiddleLeft = 16
        MiddleCenter = 32
        MiddleRight = 64
    End Enum
    Public Enum TextEffect
        Flat
    End Enum
    Public Enum MultiRowTriState
        NotSet
        [True]
        [False]
    End Enum
    Public Enum MultiRowTextImageRelation
        ImageBeforeText
    End Enum
    Public Enum ImeSentenceMode
        NoControl
    End Enum
    Public Enum MultiRowSelectionMode
        ContainedCells
        ContainedRows
    End Enum
    Public Enum CellButtonVisibility
        NotShown
    End Enum
    Public Enum HoverDirection
        None
    End Enum
    Public Enum ResizeMode
        None
    End Enum
    Public Enum LineStyle
        None
        Thin
    End Enum
    Public Enum EditMode
        EditOnKeystrokeOrShortcutKey = 2
    End Enum
    Public Enum GradientStyle
        None = 0
        Horizontal = 1
    End Enum
    Public Enum GradientDirection
        None = 0
    End Enum
#End Region

#Region "罫線・スタイル"
    Public Structure Line
        Public Sub New(ByVal style As LineStyle, ByVal color As Color)
            Me.Style = style
            Me.Color = color
        End Sub
        Public Property Style As LineStyle
        Public Property Color As Color
    End Structure

    ''' <summary>
    ''' Border and its Line values are stored only. The grid draws its own default lines, unlike
    ''' MultiRow, which draws the configured borders.
    ''' </summary>
    Public Class Border
        Public Property Left As Line
        Public Property Top As Line
        Public Property Right As Line
        Public Property Bottom As Line
        Public Property Outline As Line
    End Class

    ''' <summary>セルの書式。明細行のセルに付いたものは、設定した色・フォントをその場でグリッドのセルへ反映する。</summary>
    Public Class CellStyle
        Friend Target As DataGridViewCell          ' 明細行セル（テンプレートでは Nothing）
        Friend Changed As Action(Of CellStyle)     ' グリッド全体のスタイル（交互行）用
        Private mBack As Color, mFore As Color, mFont As Font
        Private mGradStyle As GradientStyle, mGradColors As Color()

        Public Property BackColor As Color
            Get
                Return mBack
            End Get
            Set(value As Color)
                mBack = value : subApply()
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return mFore
            End Get
            Set(value As Color)
                mFore = value : subApply()
            End Set
        End Property
        Public Property Font As Font
            Get
                Return mFont
            End Get
            Set(value As Font)
                mFont = value : subApply()
            End Set
        End Property
        Public Property GradientStyle As GradientStyle
            Get
                Return mGradStyle
            End Get
            Set(value As GradientStyle)
                mGradStyle = value : subApply()
            End Set
        End Property
        Public Property GradientColors As Color()
            Get
                Return mGradColors
            End Get
            Set(value As Color())
                mGradColors = value : subApply()
            End Set
        End Property
        ''' <summary>
        ''' From here on the properties are only stored. subCopyTo passes just colours, font,
        ''' alignment and wrap mode to the grid, so settings such as indent, angle, disabled colours
        ''' and IME sentence mode change nothing on screen.
        ''' </summary>
        Public Property GradientDirection As GradientDirection
        Public Property DisabledBackColor As Color
        Public Property DisabledForeColor As Color
        Public Property TextAlign As MultiRowContentAlignment
        Public Property ImageAlign As MultiRowContentAlignment
        Public Property ImeMode As ImeMode
        Public Property ImeSentenceMode As ImeSentenceMode
        Public Property TextAngle As Single
        Public Property TextEffect As TextEffect
        Public Property TextImageRelation As MultiRowTextImageRelation
        Public Property TextIndent As Integer
        Public Property WordWrap As MultiRowTriState
        Public Property Border As Border

        ''' <summary>表示に使う背景色（グラデーション指定時は先頭色）</summary>
        Friend ReadOnly Property EffectiveBackColor As Color
            Get
                ' A gradient is shown as a flat fill in its first colour. MultiRow paints the full
                ' gradient instead.
                If mGradStyle <> GradientStyle.None AndAlso mGradColors IsNot Nothing AndAlso mGradColors.Length > 0 Then Return mGradColors(0)
                Return mBack
            End Get
        End Property

        ''' <summary>DataGridView のスタイルへ、設定済みの項目だけを写す</summary>
        Friend Sub subCopyTo(ByVal s As DataGridViewCellStyle)
            If Not EffectiveBackColor.IsEmpty Then s.BackColor = EffectiveBackColor
            If Not mFore.IsEmpty Then s.ForeColor = mFore
            If mFont IsNot Nothing Then s.Font = mFont
            If TextAlign <> MultiRowContentAlignment.NotSet Then s.Alignment = CType(TextAlign, DataGridViewContentAlignment)
            If WordWrap <> MultiRowTriState.NotSet Then s.WrapMode = If(WordWrap = MultiRowTriState.True, DataGridViewTriState.True, DataGridViewTriState.False)
        End Sub

        Private Sub subApply()
            If Target IsNot Nothing Then subCopyTo(Target.Style)
            If Changed IsNot Nothing Then Changed(Me)
        End Sub
    End Class
#End Region

#Region "セル"
    ''' <summary>セルの基本クラス。テンプレート上では既定値を、明細行上ではグリッドのセルの値を持つ。</summary>
    Public Class Cell
        Friend GridCell As DataGridViewCell
        Friend Owner As GcMultiRow
        Private mValue As Object

        Public Property Name As String = ""
        Public Property Location As Point
        Public Property Size As Size
        Public Property TabIndex As Integer
        Public Property TabStop As Boolean = True
        Public Property Selectable As Boolean = True
        Public Property Style As CellStyle = New CellStyle()

        Public Property Value As Object
            Get
                If GridCell Is Nothing Then Return mValue
                Return GridCell.Value
            End Get
            Set(value As Object)
                If GridCell Is Nothing Then
                    mValue = value
                Else
                    GridCell.Value = value
                    Owner.subValueWritten(GridCell)
                End If
            End Set
        End Property

        ''' <summary>明細行のセル（グリッドのセルに結び付いた複製）を作る</summary>
        Friend Function fncCloneFor(ByVal target As DataGridViewCell, ByVal grid As GcMultiRow) As Cell
            Dim c As Cell = DirectCast(MemberwiseClone(), Cell)
            c.GridCell = target
            c.Owner = grid
            c.Style = New CellStyle() With {.Target = target}
            Return c
        End Function

        ''' <summary>表示・検証用の文字列</summary>
        Friend Overridable Function fncFormat(ByVal v As Object, ByVal blnEdit As Boolean) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return v.ToString()
        End Function
    End Class

    Public Class NumericUpDownCell
        Inherits Cell
        Public Property DecimalPlaces As Integer
        Public Property ThousandsSeparator As Boolean
        ' 既定の範囲は 13 桁（JAN コードが入る桁数）
        Public Property Maximum As Decimal = 9999999999999D
        Public Property Minimum As Decimal = -9999999999999D
        Public Property Increment As Decimal = 1D
        Public Property InterceptArrowKeys As Boolean = True
        Public Property HighlightText As Boolean
        Public Property ShowSpinButton As CellButtonVisibility
        Public Property ShowSpinButtonInEditState As Boolean

        Friend Overrides Function fncFormat(ByVal v As Object, ByVal blnEdit As Boolean) As String
            If v Is Nothing OrElse IsDBNull(v) OrElse Not IsNumeric(v) Then Return MyBase.fncFormat(v, blnEdit)
            Dim fmt As String = If(ThousandsSeparator AndAlso Not blnEdit, "#,##0", "0")
            If DecimalPlaces > 0 Then fmt &= "." & New String("0"c, DecimalPlaces)
            Return CDec(v).ToString(fmt, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>入力文字列を値にする（空は Nothing、小数桁で丸め）</summary>
        Friend Function fncParse(ByVal text As String) As Object
            Dim d As Decimal
            If Decimal.TryParse(Trim(text).Replace(",", ""), NumberStyles.Number, CultureInfo.InvariantCulture, d) Then
                Return Math.Round(d, DecimalPlaces, MidpointRounding.AwayFromZero)
            End If
            Return Nothing
        End Function
    End Class

    Public Class LabelCell
        Inherits Cell
    End Class

    Public Class CheckBoxCell
        Inherits Cell
        Public Property CheckAlign As ContentAlignment = ContentAlignment.MiddleCenter
        Public Property Text As String = ""
    End Class

    Public Class ColumnHeaderCell
        Inherits Cell
        Public Property FlatStyle As FlatStyle
        Public Property HoverDirection As HoverDirection
        Public Property SelectionMode As MultiRowSelectionMode
        Public Property ResizeMode As ResizeMode
    End Class

    Public Class RowHeaderCell
        Inherits Cell
        Public Property ShowIndicator As Boolean = True
        ''' <summary>"%1%" が行番号（1 から）に置き換わる</summary>
        Public Property ValueFormat As String = ""
    End Class
#End Region

#Region "セクション・テンプレート"
    Public Class Section
        Public ReadOnly Property Cells As New List(Of Cell)
        Public Property Height As Integer
        Public Property Name As String = ""
        Public Property Border As Border
    End Class

    ''' <summary>テンプレートの行、またはグリッドの 1 行（Rows(i)）</summary>
    Public Class Row
        Inherits Section
        Public Property Index As Integer = -1
    End Class

    Public Class ColumnHeaderSection
        Inherits Section
    End Class

    ''' <summary>1 行分のセル配置（Row）と列ヘッダー（ColumnHeaders）</summary>
    Public Class Template
        Inherits Component
        Public ReadOnly Property Row As New Row()
        Public ReadOnly Property ColumnHeaders As New List(Of ColumnHeaderSection)
        Public Property Width As Integer
    End Class
#End Region

#Region "位置・イベント引数"
    Public Structure CellPosition
        Public Sub New(ByVal rowIndex As Integer, ByVal cellName As String)
            Me.RowIndex = rowIndex
            Me.CellName = cellName
        End Sub
        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property CellName As String
    End Structure

    Public Class CellEventArgs
        Inherits EventArgs
        Public Sub New(ByVal rowIndex As Integer, ByVal cellName As String)
            Me.RowIndex = rowIndex
            Me.CellName = cellName
        End Sub
        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property CellName As String
    End Class

    Public Class CellValidatingEventArgs
        Inherits CancelEventArgs
        Public Sub New(ByVal rowIndex As Integer, ByVal cellName As String, ByVal formattedValue As Object)
            Me.RowIndex = rowIndex
            Me.CellName = cellName
            Me.FormattedValue = formattedValue
        End Sub
        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property CellName As String
        ''' <summary>入力中の文字列（編集していなければ表示文字列）</summary>
        Public ReadOnly Property FormattedValue As Object
    End Class

    Public Class EditingControlShowingEventArgs
        Inherits EventArgs
        Public Sub New(ByVal control As Control)
            Me.Control = control
        End Sub
        Public ReadOnly Property Control As Control
    End Class
#End Region

#Region "アクション・ショートカットキー"
    Public Class SelectionAction
        Private ReadOnly mRun As Action(Of GcMultiRow)
        Friend Sub New(ByVal run As Action(Of GcMultiRow))
            mRun = run
        End Sub
        Public Sub Execute(ByVal target As GcMultiRow)
            mRun(target)
        End Sub
    End Class

    Public NotInheritable Class SelectionActions
        Private Sub New()
        End Sub
        ''' <summary>次の入力セル（TabIndex 順、選択可能・TabStop のもの）へ移る。最後のセルの次は次の行の先頭。</summary>
        Public Shared ReadOnly Property MoveToNextCell As New SelectionAction(Sub(g) g.subMoveNext())
    End Class

    Public Class ShortcutKeyManager
        Friend ReadOnly mMap As New Dictionary(Of Keys, SelectionAction)
        Public Sub Register(ByVal action As SelectionAction, ByVal key As Keys)
            mMap(key) = action
        End Sub
    End Class
#End Region

#Region "数値セルの編集コントロール"
    ''' <summary>数値セルの入力中に表示するテキストボックス</summary>
    Public Class NumericUpDownEditingControl
        Inherits TextBox
        Friend mCell As NumericUpDownCell

        ''' <summary>入力中の値。設定するとその値が入力され、セルを離れるときに検証・確定される。</summary>
        Public Property Value As Decimal
            Get
                Dim v As Object = mCell.fncParse(Text)
                Return If(v Is Nothing, 0D, CDec(v))
            End Get
            Set(value As Decimal)
                Text = mCell.fncFormat(value, True)
                SelectionStart = TextLength
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            ' 数字・符号・小数点・制御文字以外は受け付けない
            If Not e.Handled AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) _
                AndAlso e.KeyChar <> "-"c AndAlso e.KeyChar <> "."c Then e.Handled = True
        End Sub

    End Class
#End Region

End Namespace
