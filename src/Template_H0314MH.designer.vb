<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.ComponentModel.ToolboxItem(True)> _
Partial Class Template_H0314MH
    Inherits GrapeCity.Win.MultiRow.Template

    'Template はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'コンポーネント デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャはコンポーネント デザイナで必要です。
    'コンポーネント デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Border1 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle1 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border2 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle2 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border3 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle3 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border4 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle4 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border5 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle5 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border6 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle6 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border7 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle7 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border8 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle8 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border9 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle9 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border10 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle10 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border11 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle11 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border12 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle12 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border13 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle13 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border14 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle14 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border15 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle15 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border16 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle16 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border17 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle17 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border18 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle18 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border19 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle19 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border20 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle20 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border21 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle21 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border22 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle22 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border23 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle23 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border24 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle24 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border25 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle25 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border26 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle26 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border27 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle27 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border28 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle28 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border29 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle29 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border30 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle30 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border31 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle31 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border32 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle32 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border33 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle33 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border34 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle34 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border35 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle35 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border36 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle36 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border37 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle37 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border38 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle38 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border39 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle39 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border40 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle40 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border41 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle41 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border42 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle42 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border43 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Dim CellStyle43 As GrapeCity.Win.MultiRow.CellStyle = New GrapeCity.Win.MultiRow.CellStyle()
        Dim Border44 As GrapeCity.Win.MultiRow.Border = New GrapeCity.Win.MultiRow.Border()
        Me.ColumnHeaderSection1 = New GrapeCity.Win.MultiRow.ColumnHeaderSection()
        Me.ColumnHeaderCell1 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell2 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell3 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell4 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell5 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell6 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell7 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell8 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell9 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell10 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell11 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell12 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell13 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell14 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell15 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell16 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell17 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell18 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell19 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell20 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.ColumnHeaderCell21 = New GrapeCity.Win.MultiRow.ColumnHeaderCell()
        Me.JAN = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.HINBAN = New GrapeCity.Win.MultiRow.LabelCell()
        Me.COLOR = New GrapeCity.Win.MultiRow.LabelCell()
        Me.ZKOSU = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.UKIN_OLD = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.LabelCell1 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.UKIN_NEW = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.LabelCell2 = New GrapeCity.Win.MultiRow.LabelCell()
        Me.UKEI_NEW = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.NEBIKI_U = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.TAG = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.chkDelete = New GrapeCity.Win.MultiRow.CheckBoxCell()
        Me.JAN_NM = New GrapeCity.Win.MultiRow.LabelCell()
        Me.BUMON = New GrapeCity.Win.MultiRow.LabelCell()
        Me.SSIZE = New GrapeCity.Win.MultiRow.LabelCell()
        Me.KOSU = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.DKIN_OLD = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.DKIN_NEW = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.DKEI_NEW = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.NEBIKI_D = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.MAISU = New GrapeCity.Win.MultiRow.NumericUpDownCell()
        Me.RowHeaderCell1 = New GrapeCity.Win.MultiRow.RowHeaderCell()
        '
        'Row
        '
        Border1.Outline = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.Black)
        Me.Row.Border = Border1
        Me.Row.Cells.Add(Me.JAN)
        Me.Row.Cells.Add(Me.HINBAN)
        Me.Row.Cells.Add(Me.COLOR)
        Me.Row.Cells.Add(Me.ZKOSU)
        Me.Row.Cells.Add(Me.UKIN_OLD)
        Me.Row.Cells.Add(Me.LabelCell1)
        Me.Row.Cells.Add(Me.UKIN_NEW)
        Me.Row.Cells.Add(Me.LabelCell2)
        Me.Row.Cells.Add(Me.UKEI_NEW)
        Me.Row.Cells.Add(Me.NEBIKI_U)
        Me.Row.Cells.Add(Me.TAG)
        Me.Row.Cells.Add(Me.chkDelete)
        Me.Row.Cells.Add(Me.JAN_NM)
        Me.Row.Cells.Add(Me.BUMON)
        Me.Row.Cells.Add(Me.SSIZE)
        Me.Row.Cells.Add(Me.KOSU)
        Me.Row.Cells.Add(Me.DKIN_OLD)
        Me.Row.Cells.Add(Me.DKIN_NEW)
        Me.Row.Cells.Add(Me.DKEI_NEW)
        Me.Row.Cells.Add(Me.NEBIKI_D)
        Me.Row.Cells.Add(Me.MAISU)
        Me.Row.Cells.Add(Me.RowHeaderCell1)
        Me.Row.Height = 40
        '
        'ColumnHeaderSection1
        '
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell1)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell2)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell3)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell4)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell5)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell6)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell7)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell8)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell9)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell10)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell11)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell12)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell13)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell14)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell15)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell16)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell17)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell18)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell19)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell20)
        Me.ColumnHeaderSection1.Cells.Add(Me.ColumnHeaderCell21)
        Me.ColumnHeaderSection1.Height = 47
        Me.ColumnHeaderSection1.Name = "ColumnHeaderSection1"
        '
        'ColumnHeaderCell1
        '
        Me.ColumnHeaderCell1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell1.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell1.Location = New System.Drawing.Point(31, 0)
        Me.ColumnHeaderCell1.Name = "ColumnHeaderCell1"
        Me.ColumnHeaderCell1.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell1.Size = New System.Drawing.Size(130, 24)
        CellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle1.Border = Border2
        CellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle1.ForeColor = System.Drawing.SystemColors.Info
        CellStyle1.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle1.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle1.TextAngle = 0!
        CellStyle1.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle1.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle1.TextIndent = 0
        CellStyle1.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell1.Style = CellStyle1
        Me.ColumnHeaderCell1.TabIndex = 0
        Me.ColumnHeaderCell1.Value = "商品コード*"
        '
        'ColumnHeaderCell2
        '
        Me.ColumnHeaderCell2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell2.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell2.Location = New System.Drawing.Point(161, 0)
        Me.ColumnHeaderCell2.Name = "ColumnHeaderCell2"
        Me.ColumnHeaderCell2.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell2.Size = New System.Drawing.Size(165, 24)
        CellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle2.Border = Border3
        CellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle2.ForeColor = System.Drawing.SystemColors.Info
        CellStyle2.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle2.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle2.TextAngle = 0!
        CellStyle2.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle2.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle2.TextIndent = 0
        CellStyle2.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell2.Style = CellStyle2
        Me.ColumnHeaderCell2.TabIndex = 0
        Me.ColumnHeaderCell2.Value = "品　番"
        '
        'ColumnHeaderCell3
        '
        Me.ColumnHeaderCell3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell3.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell3.Location = New System.Drawing.Point(326, 0)
        Me.ColumnHeaderCell3.Name = "ColumnHeaderCell3"
        Me.ColumnHeaderCell3.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell3.Size = New System.Drawing.Size(100, 24)
        CellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle3.Border = Border4
        CellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle3.ForeColor = System.Drawing.SystemColors.Info
        CellStyle3.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle3.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle3.TextAngle = 0!
        CellStyle3.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle3.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle3.TextIndent = 0
        CellStyle3.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell3.Style = CellStyle3
        Me.ColumnHeaderCell3.TabIndex = 0
        Me.ColumnHeaderCell3.Value = "カラー"
        '
        'ColumnHeaderCell4
        '
        Me.ColumnHeaderCell4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell4.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell4.Location = New System.Drawing.Point(426, 0)
        Me.ColumnHeaderCell4.Name = "ColumnHeaderCell4"
        Me.ColumnHeaderCell4.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell4.Size = New System.Drawing.Size(70, 24)
        CellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle4.Border = Border5
        CellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle4.ForeColor = System.Drawing.SystemColors.Info
        CellStyle4.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle4.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle4.TextAngle = 0!
        CellStyle4.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle4.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle4.TextIndent = 0
        CellStyle4.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell4.Style = CellStyle4
        Me.ColumnHeaderCell4.TabIndex = 0
        Me.ColumnHeaderCell4.Value = "在庫数"
        '
        'ColumnHeaderCell5
        '
        Me.ColumnHeaderCell5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell5.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell5.Location = New System.Drawing.Point(496, 0)
        Me.ColumnHeaderCell5.Name = "ColumnHeaderCell5"
        Me.ColumnHeaderCell5.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell5.Size = New System.Drawing.Size(96, 24)
        CellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle5.Border = Border6
        CellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle5.ForeColor = System.Drawing.SystemColors.Info
        CellStyle5.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle5.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle5.TextAngle = 0!
        CellStyle5.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle5.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle5.TextIndent = 0
        CellStyle5.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell5.Style = CellStyle5
        Me.ColumnHeaderCell5.TabIndex = 0
        Me.ColumnHeaderCell5.Value = "旧 売単価"
        '
        'ColumnHeaderCell6
        '
        Me.ColumnHeaderCell6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell6.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell6.Location = New System.Drawing.Point(592, 0)
        Me.ColumnHeaderCell6.Name = "ColumnHeaderCell6"
        Me.ColumnHeaderCell6.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell6.Size = New System.Drawing.Size(96, 24)
        CellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle6.Border = Border7
        CellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle6.ForeColor = System.Drawing.Color.Yellow
        CellStyle6.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle6.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle6.TextAngle = 0!
        CellStyle6.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle6.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle6.TextIndent = 0
        CellStyle6.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell6.Style = CellStyle6
        Me.ColumnHeaderCell6.TabIndex = 0
        Me.ColumnHeaderCell6.Value = "新 売単価"
        '
        'ColumnHeaderCell7
        '
        Me.ColumnHeaderCell7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell7.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell7.Location = New System.Drawing.Point(688, 0)
        Me.ColumnHeaderCell7.Name = "ColumnHeaderCell7"
        Me.ColumnHeaderCell7.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell7.Size = New System.Drawing.Size(115, 24)
        CellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle7.Border = Border8
        CellStyle7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle7.ForeColor = System.Drawing.Color.Yellow
        CellStyle7.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle7.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle7.TextAngle = 0!
        CellStyle7.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle7.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle7.TextIndent = 0
        CellStyle7.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell7.Style = CellStyle7
        Me.ColumnHeaderCell7.TabIndex = 0
        Me.ColumnHeaderCell7.Value = "新 売価金額"
        '
        'ColumnHeaderCell8
        '
        Me.ColumnHeaderCell8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell8.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell8.Location = New System.Drawing.Point(803, 0)
        Me.ColumnHeaderCell8.Name = "ColumnHeaderCell8"
        Me.ColumnHeaderCell8.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell8.Size = New System.Drawing.Size(96, 24)
        CellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle8.Border = Border9
        CellStyle8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle8.ForeColor = System.Drawing.SystemColors.Info
        CellStyle8.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle8.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle8.TextAngle = 0!
        CellStyle8.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle8.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle8.TextIndent = 0
        CellStyle8.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell8.Style = CellStyle8
        Me.ColumnHeaderCell8.TabIndex = 0
        Me.ColumnHeaderCell8.Value = "売価 値引額"
        '
        'ColumnHeaderCell9
        '
        Me.ColumnHeaderCell9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell9.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell9.Location = New System.Drawing.Point(899, 0)
        Me.ColumnHeaderCell9.Name = "ColumnHeaderCell9"
        Me.ColumnHeaderCell9.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell9.Size = New System.Drawing.Size(44, 24)
        CellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle9.Border = Border10
        CellStyle9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle9.ForeColor = System.Drawing.SystemColors.Info
        CellStyle9.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle9.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle9.TextAngle = 0!
        CellStyle9.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle9.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle9.TextIndent = 0
        CellStyle9.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell9.Style = CellStyle9
        Me.ColumnHeaderCell9.TabIndex = 0
        Me.ColumnHeaderCell9.Value = "タグ*"
        '
        'ColumnHeaderCell10
        '
        Me.ColumnHeaderCell10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell10.Location = New System.Drawing.Point(943, 0)
        Me.ColumnHeaderCell10.Name = "ColumnHeaderCell10"
        Me.ColumnHeaderCell10.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell10.Size = New System.Drawing.Size(39, 47)
        CellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle10.Border = Border11
        CellStyle10.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle10.ForeColor = System.Drawing.SystemColors.Info
        CellStyle10.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle10.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle10.TextAngle = 0!
        CellStyle10.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle10.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle10.TextIndent = 0
        CellStyle10.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell10.Style = CellStyle10
        Me.ColumnHeaderCell10.TabIndex = 0
        Me.ColumnHeaderCell10.Value = "取消"
        '
        'ColumnHeaderCell11
        '
        Me.ColumnHeaderCell11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell11.Location = New System.Drawing.Point(31, 24)
        Me.ColumnHeaderCell11.Name = "ColumnHeaderCell11"
        Me.ColumnHeaderCell11.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell11.Size = New System.Drawing.Size(225, 23)
        CellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle11.Border = Border12
        CellStyle11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle11.ForeColor = System.Drawing.SystemColors.Info
        CellStyle11.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle11.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle11.TextAngle = 0!
        CellStyle11.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle11.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle11.TextIndent = 0
        CellStyle11.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell11.Style = CellStyle11
        Me.ColumnHeaderCell11.TabIndex = 0
        Me.ColumnHeaderCell11.Value = "商品名称"
        '
        'ColumnHeaderCell12
        '
        Me.ColumnHeaderCell12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell12.Location = New System.Drawing.Point(256, 24)
        Me.ColumnHeaderCell12.Name = "ColumnHeaderCell12"
        Me.ColumnHeaderCell12.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell12.Size = New System.Drawing.Size(70, 23)
        CellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle12.Border = Border13
        CellStyle12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle12.ForeColor = System.Drawing.SystemColors.Info
        CellStyle12.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle12.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle12.TextAngle = 0!
        CellStyle12.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle12.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle12.TextIndent = 0
        CellStyle12.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell12.Style = CellStyle12
        Me.ColumnHeaderCell12.TabIndex = 0
        Me.ColumnHeaderCell12.Value = "部　門"
        '
        'ColumnHeaderCell13
        '
        Me.ColumnHeaderCell13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell13.Location = New System.Drawing.Point(326, 24)
        Me.ColumnHeaderCell13.Name = "ColumnHeaderCell13"
        Me.ColumnHeaderCell13.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell13.Size = New System.Drawing.Size(100, 23)
        CellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle13.Border = Border14
        CellStyle13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle13.ForeColor = System.Drawing.SystemColors.Info
        CellStyle13.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle13.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle13.TextAngle = 0!
        CellStyle13.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle13.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle13.TextIndent = 0
        CellStyle13.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell13.Style = CellStyle13
        Me.ColumnHeaderCell13.TabIndex = 0
        Me.ColumnHeaderCell13.Value = "サイズ"
        '
        'ColumnHeaderCell14
        '
        Me.ColumnHeaderCell14.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell14.Location = New System.Drawing.Point(426, 24)
        Me.ColumnHeaderCell14.Name = "ColumnHeaderCell14"
        Me.ColumnHeaderCell14.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell14.Size = New System.Drawing.Size(70, 23)
        CellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle14.Border = Border15
        CellStyle14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle14.ForeColor = System.Drawing.SystemColors.Info
        CellStyle14.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle14.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle14.TextAngle = 0!
        CellStyle14.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle14.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle14.TextIndent = 0
        CellStyle14.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell14.Style = CellStyle14
        Me.ColumnHeaderCell14.TabIndex = 0
        Me.ColumnHeaderCell14.Value = "数量"
        '
        'ColumnHeaderCell15
        '
        Me.ColumnHeaderCell15.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell15.Location = New System.Drawing.Point(496, 24)
        Me.ColumnHeaderCell15.Name = "ColumnHeaderCell15"
        Me.ColumnHeaderCell15.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell15.Size = New System.Drawing.Size(96, 23)
        CellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle15.Border = Border16
        CellStyle15.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle15.ForeColor = System.Drawing.SystemColors.Info
        CellStyle15.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle15.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle15.TextAngle = 0!
        CellStyle15.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle15.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle15.TextIndent = 0
        CellStyle15.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell15.Style = CellStyle15
        Me.ColumnHeaderCell15.TabIndex = 0
        Me.ColumnHeaderCell15.Value = "旧 原単価"
        '
        'ColumnHeaderCell16
        '
        Me.ColumnHeaderCell16.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell16.Location = New System.Drawing.Point(592, 24)
        Me.ColumnHeaderCell16.Name = "ColumnHeaderCell16"
        Me.ColumnHeaderCell16.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell16.Size = New System.Drawing.Size(96, 23)
        CellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle16.Border = Border17
        CellStyle16.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle16.ForeColor = System.Drawing.Color.Yellow
        CellStyle16.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle16.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle16.TextAngle = 0!
        CellStyle16.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle16.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle16.TextIndent = 0
        CellStyle16.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell16.Style = CellStyle16
        Me.ColumnHeaderCell16.TabIndex = 0
        Me.ColumnHeaderCell16.Value = "新 原単価"
        '
        'ColumnHeaderCell17
        '
        Me.ColumnHeaderCell17.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell17.Location = New System.Drawing.Point(688, 24)
        Me.ColumnHeaderCell17.Name = "ColumnHeaderCell17"
        Me.ColumnHeaderCell17.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell17.Size = New System.Drawing.Size(115, 23)
        CellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle17.Border = Border18
        CellStyle17.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle17.ForeColor = System.Drawing.Color.Yellow
        CellStyle17.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle17.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle17.TextAngle = 0!
        CellStyle17.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle17.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle17.TextIndent = 0
        CellStyle17.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell17.Style = CellStyle17
        Me.ColumnHeaderCell17.TabIndex = 0
        Me.ColumnHeaderCell17.Value = "新 原価金額"
        '
        'ColumnHeaderCell18
        '
        Me.ColumnHeaderCell18.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell18.Location = New System.Drawing.Point(803, 24)
        Me.ColumnHeaderCell18.Name = "ColumnHeaderCell18"
        Me.ColumnHeaderCell18.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell18.Size = New System.Drawing.Size(96, 23)
        CellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle18.Border = Border19
        CellStyle18.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle18.ForeColor = System.Drawing.SystemColors.Info
        CellStyle18.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle18.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle18.TextAngle = 0!
        CellStyle18.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle18.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle18.TextIndent = 0
        CellStyle18.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell18.Style = CellStyle18
        Me.ColumnHeaderCell18.TabIndex = 0
        Me.ColumnHeaderCell18.Value = "原価 値引額"
        '
        'ColumnHeaderCell19
        '
        Me.ColumnHeaderCell19.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell19.Location = New System.Drawing.Point(899, 24)
        Me.ColumnHeaderCell19.Name = "ColumnHeaderCell19"
        Me.ColumnHeaderCell19.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedCells
        Me.ColumnHeaderCell19.Size = New System.Drawing.Size(44, 23)
        CellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        CellStyle19.Border = Border20
        CellStyle19.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle19.ForeColor = System.Drawing.SystemColors.Info
        CellStyle19.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle19.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle19.TextAngle = 0!
        CellStyle19.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle19.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle19.TextIndent = 0
        CellStyle19.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell19.Style = CellStyle19
        Me.ColumnHeaderCell19.TabIndex = 0
        Me.ColumnHeaderCell19.Value = "枚数"
        '
        'ColumnHeaderCell20
        '
        Me.ColumnHeaderCell20.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell20.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell20.Location = New System.Drawing.Point(0, 0)
        Me.ColumnHeaderCell20.Name = "ColumnHeaderCell20"
        Me.ColumnHeaderCell20.ResizeMode = GrapeCity.Win.MultiRow.ResizeMode.None
        Me.ColumnHeaderCell20.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedRows
        Me.ColumnHeaderCell20.Size = New System.Drawing.Size(31, 24)
        CellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellStyle20.Border = Border21
        CellStyle20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        CellStyle20.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle20.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle20.TextAngle = 0!
        CellStyle20.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle20.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle20.TextIndent = 0
        CellStyle20.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell20.Style = CellStyle20
        Me.ColumnHeaderCell20.TabIndex = 0
        '
        'ColumnHeaderCell21
        '
        Me.ColumnHeaderCell21.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ColumnHeaderCell21.HoverDirection = GrapeCity.Win.MultiRow.HoverDirection.None
        Me.ColumnHeaderCell21.Location = New System.Drawing.Point(0, 24)
        Me.ColumnHeaderCell21.Name = "ColumnHeaderCell21"
        Me.ColumnHeaderCell21.ResizeMode = GrapeCity.Win.MultiRow.ResizeMode.None
        Me.ColumnHeaderCell21.SelectionMode = GrapeCity.Win.MultiRow.MultiRowSelectionMode.ContainedRows
        Me.ColumnHeaderCell21.Size = New System.Drawing.Size(31, 23)
        CellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellStyle21.Border = Border22
        CellStyle21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        CellStyle21.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle21.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle21.TextAngle = 0!
        CellStyle21.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle21.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle21.TextIndent = 0
        CellStyle21.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.ColumnHeaderCell21.Style = CellStyle21
        Me.ColumnHeaderCell21.TabIndex = 0
        '
        'JAN
        '
        Me.JAN.HighlightText = True
        Me.JAN.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.JAN.InterceptArrowKeys = False
        Me.JAN.Location = New System.Drawing.Point(31, 0)
        Me.JAN.Name = "JAN"
        Me.JAN.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.NotShown
        Me.JAN.ShowSpinButtonInEditState = False
        Me.JAN.Size = New System.Drawing.Size(130, 20)
        CellStyle22.BackColor = System.Drawing.SystemColors.Window
        Border23.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border23.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border23.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border23.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle22.Border = Border23
        CellStyle22.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle22.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle22.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle22.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle22.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        CellStyle22.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.JAN.Style = CellStyle22
        Me.JAN.TabIndex = 0
        Me.JAN.Value = 0.0R
        '
        'HINBAN
        '
        Me.HINBAN.Location = New System.Drawing.Point(161, 0)
        Me.HINBAN.Name = "HINBAN"
        Me.HINBAN.Selectable = False
        Me.HINBAN.Size = New System.Drawing.Size(165, 20)
        CellStyle23.BackColor = System.Drawing.SystemColors.Window
        Border24.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border24.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border24.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle23.Border = Border24
        CellStyle23.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle23.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle23.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle23.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle23.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle23.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle23.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle23.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.HINBAN.Style = CellStyle23
        Me.HINBAN.TabIndex = 0
        Me.HINBAN.Value = ""
        '
        'COLOR
        '
        Me.COLOR.Location = New System.Drawing.Point(326, 0)
        Me.COLOR.Name = "COLOR"
        Me.COLOR.Selectable = False
        Me.COLOR.Size = New System.Drawing.Size(100, 20)
        CellStyle24.BackColor = System.Drawing.SystemColors.Window
        Border25.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border25.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border25.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border25.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle24.Border = Border25
        CellStyle24.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle24.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle24.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle24.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle24.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle24.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle24.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle24.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.COLOR.Style = CellStyle24
        Me.COLOR.TabIndex = 0
        Me.COLOR.Value = ""
        '
        'ZKOSU
        '
        Me.ZKOSU.HighlightText = True
        Me.ZKOSU.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ZKOSU.InterceptArrowKeys = False
        Me.ZKOSU.Location = New System.Drawing.Point(426, 0)
        Me.ZKOSU.Name = "ZKOSU"
        Me.ZKOSU.Selectable = False
        Me.ZKOSU.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.NotShown
        Me.ZKOSU.ShowSpinButtonInEditState = False
        Me.ZKOSU.Size = New System.Drawing.Size(70, 20)
        CellStyle25.BackColor = System.Drawing.SystemColors.Window
        Border26.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border26.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border26.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border26.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle25.Border = Border26
        CellStyle25.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle25.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle25.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle25.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        CellStyle25.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.ZKOSU.Style = CellStyle25
        Me.ZKOSU.TabIndex = 0
        Me.ZKOSU.ThousandsSeparator = True
        Me.ZKOSU.Value = 0.0R
        '
        'UKIN_OLD
        '
        Me.UKIN_OLD.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UKIN_OLD.InterceptArrowKeys = False
        Me.UKIN_OLD.Location = New System.Drawing.Point(496, 0)
        Me.UKIN_OLD.Name = "UKIN_OLD"
        Me.UKIN_OLD.Selectable = False
        Me.UKIN_OLD.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.NotShown
        Me.UKIN_OLD.ShowSpinButtonInEditState = False
        Me.UKIN_OLD.Size = New System.Drawing.Size(72, 20)
        CellStyle26.BackColor = System.Drawing.SystemColors.Window
        Border27.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border27.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border27.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border27.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle26.Border = Border27
        CellStyle26.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle26.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle26.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle26.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        CellStyle26.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.UKIN_OLD.Style = CellStyle26
        Me.UKIN_OLD.TabIndex = 0
        Me.UKIN_OLD.ThousandsSeparator = True
        Me.UKIN_OLD.Value = 0.0R
        '
        'LabelCell1
        '
        Me.LabelCell1.Location = New System.Drawing.Point(568, 0)
        Me.LabelCell1.Name = "LabelCell1"
        Me.LabelCell1.Selectable = False
        Me.LabelCell1.Size = New System.Drawing.Size(24, 20)
        CellStyle27.BackColor = System.Drawing.SystemColors.Window
        Border28.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border28.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border28.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border28.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle27.Border = Border28
        CellStyle27.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle27.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle27.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle27.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle27.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle27.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle27.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle27.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.LabelCell1.Style = CellStyle27
        Me.LabelCell1.TabIndex = 7
        Me.LabelCell1.TabStop = False
        Me.LabelCell1.Value = ""
        '
        'UKIN_NEW
        '
        Me.UKIN_NEW.HighlightText = True
        Me.UKIN_NEW.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UKIN_NEW.InterceptArrowKeys = False
        Me.UKIN_NEW.Location = New System.Drawing.Point(592, 0)
        Me.UKIN_NEW.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.UKIN_NEW.Minimum = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.UKIN_NEW.Name = "UKIN_NEW"
        Me.UKIN_NEW.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.NotShown
        Me.UKIN_NEW.ShowSpinButtonInEditState = False
        Me.UKIN_NEW.Size = New System.Drawing.Size(72, 20)
        CellStyle28.BackColor = System.Drawing.SystemColors.Window
        Border29.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border29.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border29.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border29.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle28.Border = Border29
        CellStyle28.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle28.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle28.ForeColor = System.Drawing.Color.Maroon
        CellStyle28.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle28.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle28.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        CellStyle28.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.UKIN_NEW.Style = CellStyle28
        Me.UKIN_NEW.TabIndex = 2
        Me.UKIN_NEW.ThousandsSeparator = True
        Me.UKIN_NEW.Value = 0.0R
        '
        'LabelCell2
        '
        Me.LabelCell2.Location = New System.Drawing.Point(664, 0)
        Me.LabelCell2.Name = "LabelCell2"
        Me.LabelCell2.Selectable = False
        Me.LabelCell2.Size = New System.Drawing.Size(24, 20)
        CellStyle29.BackColor = System.Drawing.SystemColors.Window
        Border30.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border30.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border30.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border30.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle29.Border = Border30
        CellStyle29.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle29.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle29.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle29.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle29.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle29.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle29.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle29.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.LabelCell2.Style = CellStyle29
        Me.LabelCell2.TabIndex = 8
        Me.LabelCell2.TabStop = False
        Me.LabelCell2.Value = ""
        '
        'UKEI_NEW
        '
        Me.UKEI_NEW.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.UKEI_NEW.InterceptArrowKeys = False
        Me.UKEI_NEW.Location = New System.Drawing.Point(688, 0)
        Me.UKEI_NEW.Name = "UKEI_NEW"
        Me.UKEI_NEW.Selectable = False
        Me.UKEI_NEW.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.NotShown
        Me.UKEI_NEW.ShowSpinButtonInEditState = False
        Me.UKEI_NEW.Size = New System.Drawing.Size(115, 20)
        CellStyle30.BackColor = System.Drawing.SystemColors.Window
        Border31.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border31.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border31.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border31.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle30.Border = Border31
        CellStyle30.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle30.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle30.ForeColor = System.Drawing.Color.Maroon
        CellStyle30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle30.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle30.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        CellStyle30.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.UKEI_NEW.Style = CellStyle30
        Me.UKEI_NEW.TabIndex = 0
        Me.UKEI_NEW.ThousandsSeparator = True
        Me.UKEI_NEW.Value = 0.0R
        '
        'NEBIKI_U
        '
        Me.NEBIKI_U.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NEBIKI_U.InterceptArrowKeys = False
        Me.NEBIKI_U.Location = New System.Drawing.Point(803, 0)
        Me.NEBIKI_U.Name = "NEBIKI_U"
        Me.NEBIKI_U.Selectable = False
        Me.NEBIKI_U.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.NotShown
        Me.NEBIKI_U.ShowSpinButtonInEditState = False
        Me.NEBIKI_U.Size = New System.Drawing.Size(96, 20)
        CellStyle31.BackColor = System.Drawing.SystemColors.Window
        Border32.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border32.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border32.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border32.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle31.Border = Border32
        CellStyle31.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle31.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle31.ForeColor = System.Drawing.Color.Red
        CellStyle31.ImeMode = System.Windows.Forms.ImeMode.Disable
        CellStyle31.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle31.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        CellStyle31.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.NEBIKI_U.Style = CellStyle31
        Me.NEBIKI_U.TabIndex = 0
        Me.NEBIKI_U.ThousandsSeparator = True
        Me.NEBIKI_U.Value = 0.0R
        '
        'TAG
        '
        Me.TAG.HighlightText = True
        Me.TAG.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TAG.InterceptArrowKeys = False
        Me.TAG.Location = New System.Drawing.Point(899, 0)
        Me.TAG.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.TAG.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.TAG.Name = "TAG"
        Me.TAG.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.NotShown
        Me.TAG.ShowSpinButtonInEditState = False
        Me.TAG.Size = New System.Drawing.Size(44, 20)
        CellStyle32.BackColor = System.Drawing.SystemColors.Window
        Border33.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border33.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border33.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border33.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle32.Border = Border33
        CellStyle32.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle32.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle32.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle32.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle32.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        CellStyle32.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.TAG.Style = CellStyle32
        Me.TAG.TabIndex = 4
        Me.TAG.Value = 0.0R
        '
        'chkDelete
        '
        Me.chkDelete.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkDelete.Location = New System.Drawing.Point(943, 0)
        Me.chkDelete.Name = "chkDelete"
        Me.chkDelete.Size = New System.Drawing.Size(39, 40)
        CellStyle33.BackColor = System.Drawing.SystemColors.Window
        Border34.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border34.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border34.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle33.Border = Border34
        CellStyle33.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle33.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle33.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle33.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle33.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle33.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.chkDelete.Style = CellStyle33
        Me.chkDelete.TabIndex = 6
        Me.chkDelete.TabStop = False
        Me.chkDelete.Text = ""
        Me.chkDelete.Value = 0.0R
        '
        'JAN_NM
        '
        Me.JAN_NM.Location = New System.Drawing.Point(31, 20)
        Me.JAN_NM.Name = "JAN_NM"
        Me.JAN_NM.Selectable = False
        Me.JAN_NM.Size = New System.Drawing.Size(225, 20)
        CellStyle34.BackColor = System.Drawing.SystemColors.Window
        Border35.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border35.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border35.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle34.Border = Border35
        CellStyle34.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle34.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle34.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle34.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle34.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle34.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle34.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle34.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.JAN_NM.Style = CellStyle34
        Me.JAN_NM.TabIndex = 0
        Me.JAN_NM.Value = ""
        '
        'BUMON
        '
        Me.BUMON.Location = New System.Drawing.Point(256, 20)
        Me.BUMON.Name = "BUMON"
        Me.BUMON.Selectable = False
        Me.BUMON.Size = New System.Drawing.Size(70, 20)
        CellStyle35.BackColor = System.Drawing.SystemColors.Window
        Border36.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border36.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border36.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border36.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle35.Border = Border36
        CellStyle35.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle35.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle35.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle35.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle35.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        CellStyle35.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle35.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle35.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.BUMON.Style = CellStyle35
        Me.BUMON.TabIndex = 0
        '
        'SSIZE
        '
        Me.SSIZE.Location = New System.Drawing.Point(326, 20)
        Me.SSIZE.Name = "SSIZE"
        Me.SSIZE.Selectable = False
        Me.SSIZE.Size = New System.Drawing.Size(100, 20)
        CellStyle36.BackColor = System.Drawing.SystemColors.Window
        Border37.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border37.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border37.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border37.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle36.Border = Border37
        CellStyle36.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle36.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle36.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CellStyle36.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle36.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleLeft
        CellStyle36.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle36.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle36.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[False]
        Me.SSIZE.Style = CellStyle36
        Me.SSIZE.TabIndex = 0
        Me.SSIZE.Value = ""
        '
        'KOSU
        '
        Me.KOSU.HighlightText = True
        Me.KOSU.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.KOSU.InterceptArrowKeys = False
        Me.KOSU.Location = New System.Drawing.Point(426, 20)
        Me.KOSU.Name = "KOSU"
        Me.KOSU.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.NotShown
        Me.KOSU.ShowSpinButtonInEditState = False
        Me.KOSU.Size = New System.Drawing.Size(70, 20)
        CellStyle37.BackColor = System.Drawing.SystemColors.Window
        Border38.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border38.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border38.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border38.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle37.Border = Border38
        CellStyle37.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle37.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle37.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle37.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle37.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        CellStyle37.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.KOSU.Style = CellStyle37
        Me.KOSU.TabIndex = 1
        Me.KOSU.ThousandsSeparator = True
        Me.KOSU.Value = 0.0R
        '
        'DKIN_OLD
        '
        Me.DKIN_OLD.DecimalPlaces = 2
        Me.DKIN_OLD.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DKIN_OLD.InterceptArrowKeys = False
        Me.DKIN_OLD.Location = New System.Drawing.Point(496, 20)
        Me.DKIN_OLD.Name = "DKIN_OLD"
        Me.DKIN_OLD.Selectable = False
        Me.DKIN_OLD.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.NotShown
        Me.DKIN_OLD.ShowSpinButtonInEditState = False
        Me.DKIN_OLD.Size = New System.Drawing.Size(96, 20)
        CellStyle38.BackColor = System.Drawing.SystemColors.Window
        Border39.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border39.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border39.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle38.Border = Border39
        CellStyle38.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle38.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle38.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle38.ImeMode = System.Windows.Forms.ImeMode.Disable
        CellStyle38.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle38.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        CellStyle38.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.DKIN_OLD.Style = CellStyle38
        Me.DKIN_OLD.TabIndex = 0
        Me.DKIN_OLD.ThousandsSeparator = True
        Me.DKIN_OLD.Value = 0.0R
        '
        'DKIN_NEW
        '
        Me.DKIN_NEW.DecimalPlaces = 2
        Me.DKIN_NEW.HighlightText = True
        Me.DKIN_NEW.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DKIN_NEW.InterceptArrowKeys = False
        Me.DKIN_NEW.Location = New System.Drawing.Point(592, 20)
        Me.DKIN_NEW.Maximum = New Decimal(New Integer() {1410065407, 2, 0, 131072})
        Me.DKIN_NEW.Minimum = New Decimal(New Integer() {1410065407, 2, 0, -2147352576})
        Me.DKIN_NEW.Name = "DKIN_NEW"
        Me.DKIN_NEW.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.NotShown
        Me.DKIN_NEW.ShowSpinButtonInEditState = False
        Me.DKIN_NEW.Size = New System.Drawing.Size(96, 20)
        CellStyle39.BackColor = System.Drawing.SystemColors.Window
        Border40.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border40.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border40.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle39.Border = Border40
        CellStyle39.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle39.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle39.ForeColor = System.Drawing.Color.Maroon
        CellStyle39.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle39.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle39.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        CellStyle39.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.DKIN_NEW.Style = CellStyle39
        Me.DKIN_NEW.TabIndex = 3
        Me.DKIN_NEW.ThousandsSeparator = True
        Me.DKIN_NEW.Value = 0.0R
        '
        'DKEI_NEW
        '
        Me.DKEI_NEW.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.DKEI_NEW.InterceptArrowKeys = False
        Me.DKEI_NEW.Location = New System.Drawing.Point(688, 20)
        Me.DKEI_NEW.Name = "DKEI_NEW"
        Me.DKEI_NEW.Selectable = False
        Me.DKEI_NEW.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.NotShown
        Me.DKEI_NEW.ShowSpinButtonInEditState = False
        Me.DKEI_NEW.Size = New System.Drawing.Size(115, 20)
        CellStyle40.BackColor = System.Drawing.SystemColors.Window
        Border41.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border41.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border41.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border41.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle40.Border = Border41
        CellStyle40.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle40.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle40.ForeColor = System.Drawing.Color.Maroon
        CellStyle40.ImeMode = System.Windows.Forms.ImeMode.Disable
        CellStyle40.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle40.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        CellStyle40.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.DKEI_NEW.Style = CellStyle40
        Me.DKEI_NEW.TabIndex = 0
        Me.DKEI_NEW.ThousandsSeparator = True
        Me.DKEI_NEW.Value = 0.0R
        '
        'NEBIKI_D
        '
        Me.NEBIKI_D.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NEBIKI_D.InterceptArrowKeys = False
        Me.NEBIKI_D.Location = New System.Drawing.Point(803, 20)
        Me.NEBIKI_D.Name = "NEBIKI_D"
        Me.NEBIKI_D.Selectable = False
        Me.NEBIKI_D.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.NotShown
        Me.NEBIKI_D.ShowSpinButtonInEditState = False
        Me.NEBIKI_D.Size = New System.Drawing.Size(96, 20)
        CellStyle41.BackColor = System.Drawing.SystemColors.Window
        Border42.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border42.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border42.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border42.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle41.Border = Border42
        CellStyle41.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle41.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle41.ForeColor = System.Drawing.Color.Red
        CellStyle41.ImeMode = System.Windows.Forms.ImeMode.Disable
        CellStyle41.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle41.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        CellStyle41.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.NEBIKI_D.Style = CellStyle41
        Me.NEBIKI_D.TabIndex = 0
        Me.NEBIKI_D.ThousandsSeparator = True
        Me.NEBIKI_D.Value = 0.0R
        '
        'MAISU
        '
        Me.MAISU.HighlightText = True
        Me.MAISU.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.MAISU.InterceptArrowKeys = False
        Me.MAISU.Location = New System.Drawing.Point(899, 20)
        Me.MAISU.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.MAISU.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.MAISU.Name = "MAISU"
        Me.MAISU.ShowSpinButton = GrapeCity.Win.MultiRow.CellButtonVisibility.NotShown
        Me.MAISU.ShowSpinButtonInEditState = False
        Me.MAISU.Size = New System.Drawing.Size(44, 20)
        CellStyle42.BackColor = System.Drawing.SystemColors.Window
        Border43.Bottom = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border43.Left = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border43.Right = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        Border43.Top = New GrapeCity.Win.MultiRow.Line(GrapeCity.Win.MultiRow.LineStyle.Thin, System.Drawing.Color.LightGray)
        CellStyle42.Border = Border43
        CellStyle42.DisabledForeColor = System.Drawing.SystemColors.GrayText
        CellStyle42.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        CellStyle42.ImeMode = System.Windows.Forms.ImeMode.Off
        CellStyle42.ImeSentenceMode = GrapeCity.Win.MultiRow.ImeSentenceMode.NoControl
        CellStyle42.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleRight
        CellStyle42.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        Me.MAISU.Style = CellStyle42
        Me.MAISU.TabIndex = 5
        Me.MAISU.ThousandsSeparator = True
        Me.MAISU.Value = 0.0R
        '
        'RowHeaderCell1
        '
        Me.RowHeaderCell1.Location = New System.Drawing.Point(0, 0)
        Me.RowHeaderCell1.Name = "RowHeaderCell1"
        Me.RowHeaderCell1.ShowIndicator = False
        Me.RowHeaderCell1.Size = New System.Drawing.Size(31, 40)
        CellStyle43.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        CellStyle43.Border = Border44
        CellStyle43.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        CellStyle43.ForeColor = System.Drawing.SystemColors.ControlText
        CellStyle43.ImageAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle43.TextAlign = GrapeCity.Win.MultiRow.MultiRowContentAlignment.MiddleCenter
        CellStyle43.TextAngle = 0!
        CellStyle43.TextEffect = GrapeCity.Win.MultiRow.TextEffect.Flat
        CellStyle43.TextImageRelation = GrapeCity.Win.MultiRow.MultiRowTextImageRelation.ImageBeforeText
        CellStyle43.TextIndent = 0
        CellStyle43.WordWrap = GrapeCity.Win.MultiRow.MultiRowTriState.[True]
        Me.RowHeaderCell1.Style = CellStyle43
        Me.RowHeaderCell1.TabIndex = 0
        Me.RowHeaderCell1.ValueFormat = "%1%"
        '
        'Template_H0314MH
        '
        Me.ColumnHeaders.AddRange(New GrapeCity.Win.MultiRow.ColumnHeaderSection() {Me.ColumnHeaderSection1})
        Me.Width = 982

    End Sub
    Friend WithEvents JAN As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents HINBAN As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents COLOR As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents ZKOSU As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents UKIN_OLD As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents LabelCell1 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents UKIN_NEW As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents LabelCell2 As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents UKEI_NEW As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents NEBIKI_U As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents TAG As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents chkDelete As GrapeCity.Win.MultiRow.CheckBoxCell
    Friend WithEvents JAN_NM As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents BUMON As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents SSIZE As GrapeCity.Win.MultiRow.LabelCell
    Friend WithEvents KOSU As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents DKIN_OLD As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents DKIN_NEW As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents DKEI_NEW As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents NEBIKI_D As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents MAISU As GrapeCity.Win.MultiRow.NumericUpDownCell
    Friend WithEvents RowHeaderCell1 As GrapeCity.Win.MultiRow.RowHeaderCell
    Friend WithEvents ColumnHeaderSection1 As GrapeCity.Win.MultiRow.ColumnHeaderSection
    Friend WithEvents ColumnHeaderCell1 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell2 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell3 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell4 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell5 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell6 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell7 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell8 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell9 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell10 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell11 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell12 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell13 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell14 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell15 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell16 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell17 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell18 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell19 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell20 As GrapeCity.Win.MultiRow.ColumnHeaderCell
    Friend WithEvents ColumnHeaderCell21 As GrapeCity.Win.MultiRow.ColumnHeaderCell

End Class
