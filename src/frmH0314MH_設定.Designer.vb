<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmH0314MH_設定
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CntFP = New cntFkeyPanel86.cntFkeyPanel86()
        Me.CntHP = New cntHaedPanel86.cntHeadPanel86()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbUse4 = New System.Windows.Forms.ComboBox()
        Me.cmbUse5 = New System.Windows.Forms.ComboBox()
        Me.cmbUse6 = New System.Windows.Forms.ComboBox()
        Me.cmbUse7 = New System.Windows.Forms.ComboBox()
        Me.cmbUse8 = New System.Windows.Forms.ComboBox()
        Me.cmbUse9 = New System.Windows.Forms.ComboBox()
        Me.cmbInit4 = New System.Windows.Forms.ComboBox()
        Me.cmbInit5 = New System.Windows.Forms.ComboBox()
        Me.cmbInit6 = New System.Windows.Forms.ComboBox()
        Me.cmbInit7 = New System.Windows.Forms.ComboBox()
        Me.cmbInit8 = New System.Windows.Forms.ComboBox()
        Me.cmbInit9 = New System.Windows.Forms.ComboBox()
        Me.txtValue5 = New NnsTextBox.NnsTextBox()
        Me.txtValue6 = New NnsTextBox.NnsTextBox()
        Me.txtValue7 = New NnsTextBox.NnsTextBox()
        Me.txtValue8 = New NnsTextBox.NnsTextBox()
        Me.txtValue9 = New NnsTextBox.NnsTextBox()
        Me.txtValue10 = New NnsTextBox.NnsTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbn12 = New System.Windows.Forms.RadioButton()
        Me.rbn11 = New System.Windows.Forms.RadioButton()
        Me.rbn10 = New System.Windows.Forms.RadioButton()
        Me.rbn9 = New System.Windows.Forms.RadioButton()
        Me.rbn8 = New System.Windows.Forms.RadioButton()
        Me.rbn7 = New System.Windows.Forms.RadioButton()
        Me.rbn6 = New System.Windows.Forms.RadioButton()
        Me.rbn5 = New System.Windows.Forms.RadioButton()
        Me.rbn4 = New System.Windows.Forms.RadioButton()
        Me.txtValue11 = New NnsTextBox.NnsTextBox()
        Me.cmbInit10 = New System.Windows.Forms.ComboBox()
        Me.cmbUse10 = New System.Windows.Forms.ComboBox()
        Me.lblLine = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbUse11 = New System.Windows.Forms.ComboBox()
        Me.cmbInit11 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtValue4 = New NnsTextBox.NnsTextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtValue12 = New NnsTextBox.NnsTextBox()
        Me.cmbInit12 = New System.Windows.Forms.ComboBox()
        Me.cmbUse12 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CntFP
        '
        Me.CntFP.Location = New System.Drawing.Point(0, 520)
        Me.CntFP.Name = "CntFP"
        Me.CntFP.Size = New System.Drawing.Size(933, 107)
        Me.CntFP.TabIndex = 31
        '
        'CntHP
        '
        Me.CntHP.Location = New System.Drawing.Point(0, 0)
        Me.CntHP.Name = "CntHP"
        Me.CntHP.Size = New System.Drawing.Size(938, 87)
        Me.CntHP.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(80, 180)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, 23)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "伝票印刷:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3.Location = New System.Drawing.Point(80, 212)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 23)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "店舗:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(80, 244)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 23)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "仕入先:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(80, 276)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 23)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "担当者:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label6.Location = New System.Drawing.Point(80, 308)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 23)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "備考:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Location = New System.Drawing.Point(80, 372)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(103, 23)
        Me.Label7.TabIndex = 58
        Me.Label7.Text = "処理日付:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Location = New System.Drawing.Point(76, 404)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 23)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = "伝票日付:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Location = New System.Drawing.Point(80, 436)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(103, 23)
        Me.Label9.TabIndex = 60
        Me.Label9.Text = "伝票番号:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label10.Location = New System.Drawing.Point(289, 134)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 23)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "使用"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label11.Location = New System.Drawing.Point(388, 117)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 40)
        Me.Label11.TabIndex = 63
        Me.Label11.Text = "実行後の初期化"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Location = New System.Drawing.Point(192, 121)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 36)
        Me.Label15.TabIndex = 61
        Me.Label15.Text = "実行後の　フォーカス"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label16.Location = New System.Drawing.Point(485, 134)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 23)
        Me.Label16.TabIndex = 66
        Me.Label16.Text = "初期値"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbUse4
        '
        Me.cmbUse4.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbUse4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUse4.FormattingEnabled = True
        Me.cmbUse4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbUse4.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbUse4.Location = New System.Drawing.Point(285, 184)
        Me.cmbUse4.Name = "cmbUse4"
        Me.cmbUse4.Size = New System.Drawing.Size(83, 21)
        Me.cmbUse4.TabIndex = 25
        Me.cmbUse4.Tag = "1"
        '
        'cmbUse5
        '
        Me.cmbUse5.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbUse5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUse5.Enabled = False
        Me.cmbUse5.FormattingEnabled = True
        Me.cmbUse5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbUse5.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbUse5.Location = New System.Drawing.Point(285, 216)
        Me.cmbUse5.Name = "cmbUse5"
        Me.cmbUse5.Size = New System.Drawing.Size(83, 21)
        Me.cmbUse5.TabIndex = 26
        Me.cmbUse5.Tag = "1"
        '
        'cmbUse6
        '
        Me.cmbUse6.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbUse6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUse6.Enabled = False
        Me.cmbUse6.FormattingEnabled = True
        Me.cmbUse6.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbUse6.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbUse6.Location = New System.Drawing.Point(285, 248)
        Me.cmbUse6.Name = "cmbUse6"
        Me.cmbUse6.Size = New System.Drawing.Size(83, 21)
        Me.cmbUse6.TabIndex = 27
        Me.cmbUse6.Tag = "1"
        '
        'cmbUse7
        '
        Me.cmbUse7.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbUse7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUse7.Enabled = False
        Me.cmbUse7.FormattingEnabled = True
        Me.cmbUse7.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbUse7.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbUse7.Location = New System.Drawing.Point(285, 280)
        Me.cmbUse7.Name = "cmbUse7"
        Me.cmbUse7.Size = New System.Drawing.Size(83, 21)
        Me.cmbUse7.TabIndex = 28
        Me.cmbUse7.Tag = "1"
        '
        'cmbUse8
        '
        Me.cmbUse8.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbUse8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUse8.Enabled = False
        Me.cmbUse8.FormattingEnabled = True
        Me.cmbUse8.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbUse8.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbUse8.Location = New System.Drawing.Point(285, 312)
        Me.cmbUse8.Name = "cmbUse8"
        Me.cmbUse8.Size = New System.Drawing.Size(83, 21)
        Me.cmbUse8.TabIndex = 29
        Me.cmbUse8.Tag = "1"
        '
        'cmbUse9
        '
        Me.cmbUse9.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbUse9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUse9.Enabled = False
        Me.cmbUse9.FormattingEnabled = True
        Me.cmbUse9.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbUse9.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbUse9.Location = New System.Drawing.Point(285, 376)
        Me.cmbUse9.Name = "cmbUse9"
        Me.cmbUse9.Size = New System.Drawing.Size(83, 21)
        Me.cmbUse9.TabIndex = 30
        Me.cmbUse9.Tag = "1"
        '
        'cmbInit4
        '
        Me.cmbInit4.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbInit4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInit4.FormattingEnabled = True
        Me.cmbInit4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbInit4.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbInit4.Location = New System.Drawing.Point(379, 184)
        Me.cmbInit4.Name = "cmbInit4"
        Me.cmbInit4.Size = New System.Drawing.Size(83, 21)
        Me.cmbInit4.TabIndex = 3
        Me.cmbInit4.Tag = "1"
        '
        'cmbInit5
        '
        Me.cmbInit5.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbInit5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInit5.FormattingEnabled = True
        Me.cmbInit5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbInit5.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbInit5.Location = New System.Drawing.Point(379, 216)
        Me.cmbInit5.Name = "cmbInit5"
        Me.cmbInit5.Size = New System.Drawing.Size(83, 21)
        Me.cmbInit5.TabIndex = 4
        Me.cmbInit5.Tag = "1"
        '
        'cmbInit6
        '
        Me.cmbInit6.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbInit6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInit6.FormattingEnabled = True
        Me.cmbInit6.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbInit6.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbInit6.Location = New System.Drawing.Point(379, 248)
        Me.cmbInit6.Name = "cmbInit6"
        Me.cmbInit6.Size = New System.Drawing.Size(83, 21)
        Me.cmbInit6.TabIndex = 5
        Me.cmbInit6.Tag = "1"
        '
        'cmbInit7
        '
        Me.cmbInit7.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbInit7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInit7.FormattingEnabled = True
        Me.cmbInit7.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbInit7.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbInit7.Location = New System.Drawing.Point(379, 280)
        Me.cmbInit7.Name = "cmbInit7"
        Me.cmbInit7.Size = New System.Drawing.Size(83, 21)
        Me.cmbInit7.TabIndex = 6
        Me.cmbInit7.Tag = "1"
        '
        'cmbInit8
        '
        Me.cmbInit8.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbInit8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInit8.FormattingEnabled = True
        Me.cmbInit8.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbInit8.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbInit8.Location = New System.Drawing.Point(379, 312)
        Me.cmbInit8.Name = "cmbInit8"
        Me.cmbInit8.Size = New System.Drawing.Size(83, 21)
        Me.cmbInit8.TabIndex = 7
        Me.cmbInit8.Tag = "1"
        '
        'cmbInit9
        '
        Me.cmbInit9.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbInit9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInit9.FormattingEnabled = True
        Me.cmbInit9.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbInit9.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbInit9.Location = New System.Drawing.Point(379, 376)
        Me.cmbInit9.Name = "cmbInit9"
        Me.cmbInit9.Size = New System.Drawing.Size(83, 21)
        Me.cmbInit9.TabIndex = 8
        Me.cmbInit9.Tag = "1"
        '
        'txtValue5
        '
        Me.txtValue5.Enabled = False
        Me.txtValue5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtValue5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtValue5.Location = New System.Drawing.Point(477, 214)
        Me.txtValue5.MaxLength = 5
        Me.txtValue5.Name = "txtValue5"
        Me.txtValue5.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.NONE
        Me.txtValue5.NnsDecimal = 0
        Me.txtValue5.NnsDefault = ""
        Me.txtValue5.NnsErrValue = False
        Me.txtValue5.NnsExitCheck = True
        Me.txtValue5.NnsFormat = "0"
        Me.txtValue5.NnsMaxByte = CType(32767, Short)
        Me.txtValue5.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtValue5.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtValue5.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.INT
        Me.txtValue5.NnsMsg = "入力の値が正しくありません"
        Me.txtValue5.NnsNextFocus = True
        Me.txtValue5.NnsOnlyChar = ""
        Me.txtValue5.NnsSelAll = True
        Me.txtValue5.Nnsﾏｲﾅｽ = False
        Me.txtValue5.Size = New System.Drawing.Size(83, 22)
        Me.txtValue5.TabIndex = 15
        Me.txtValue5.Tag = "4"
        Me.txtValue5.Text = "12345"
        Me.txtValue5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValue6
        '
        Me.txtValue6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtValue6.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtValue6.Location = New System.Drawing.Point(477, 246)
        Me.txtValue6.MaxLength = 6
        Me.txtValue6.Name = "txtValue6"
        Me.txtValue6.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.NONE
        Me.txtValue6.NnsDecimal = 0
        Me.txtValue6.NnsDefault = ""
        Me.txtValue6.NnsErrValue = False
        Me.txtValue6.NnsExitCheck = True
        Me.txtValue6.NnsFormat = "0"
        Me.txtValue6.NnsMaxByte = CType(32767, Short)
        Me.txtValue6.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtValue6.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtValue6.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.INT
        Me.txtValue6.NnsMsg = "入力の値が正しくありません"
        Me.txtValue6.NnsNextFocus = True
        Me.txtValue6.NnsOnlyChar = ""
        Me.txtValue6.NnsSelAll = True
        Me.txtValue6.Nnsﾏｲﾅｽ = False
        Me.txtValue6.Size = New System.Drawing.Size(83, 22)
        Me.txtValue6.TabIndex = 16
        Me.txtValue6.Tag = "4"
        Me.txtValue6.Text = "123456"
        Me.txtValue6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValue7
        '
        Me.txtValue7.Enabled = False
        Me.txtValue7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtValue7.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtValue7.Location = New System.Drawing.Point(477, 277)
        Me.txtValue7.MaxLength = 5
        Me.txtValue7.Name = "txtValue7"
        Me.txtValue7.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.NONE
        Me.txtValue7.NnsDecimal = 0
        Me.txtValue7.NnsDefault = ""
        Me.txtValue7.NnsErrValue = False
        Me.txtValue7.NnsExitCheck = True
        Me.txtValue7.NnsFormat = "0"
        Me.txtValue7.NnsMaxByte = CType(32767, Short)
        Me.txtValue7.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtValue7.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtValue7.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.INT
        Me.txtValue7.NnsMsg = "入力の値が正しくありません"
        Me.txtValue7.NnsNextFocus = True
        Me.txtValue7.NnsOnlyChar = ""
        Me.txtValue7.NnsSelAll = True
        Me.txtValue7.Nnsﾏｲﾅｽ = False
        Me.txtValue7.Size = New System.Drawing.Size(83, 22)
        Me.txtValue7.TabIndex = 17
        Me.txtValue7.Tag = "4"
        Me.txtValue7.Text = "12345"
        Me.txtValue7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtValue8
        '
        Me.txtValue8.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtValue8.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtValue8.Location = New System.Drawing.Point(477, 312)
        Me.txtValue8.MaxLength = 0
        Me.txtValue8.Name = "txtValue8"
        Me.txtValue8.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.NONE
        Me.txtValue8.NnsDecimal = 0
        Me.txtValue8.NnsDefault = "0"
        Me.txtValue8.NnsErrValue = False
        Me.txtValue8.NnsExitCheck = True
        Me.txtValue8.NnsFormat = ""
        Me.txtValue8.NnsMaxByte = CType(32767, Short)
        Me.txtValue8.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtValue8.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtValue8.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.STR
        Me.txtValue8.NnsMsg = ""
        Me.txtValue8.NnsNextFocus = True
        Me.txtValue8.NnsOnlyChar = ""
        Me.txtValue8.NnsSelAll = True
        Me.txtValue8.Nnsﾏｲﾅｽ = False
        Me.txtValue8.Size = New System.Drawing.Size(223, 22)
        Me.txtValue8.TabIndex = 18
        Me.txtValue8.Tag = "4"
        Me.txtValue8.Text = "-----"
        '
        'txtValue9
        '
        Me.txtValue9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtValue9.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtValue9.Location = New System.Drawing.Point(477, 376)
        Me.txtValue9.MaxLength = 1
        Me.txtValue9.Name = "txtValue9"
        Me.txtValue9.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.NONE
        Me.txtValue9.NnsDecimal = 0
        Me.txtValue9.NnsDefault = ""
        Me.txtValue9.NnsErrValue = False
        Me.txtValue9.NnsExitCheck = True
        Me.txtValue9.NnsFormat = "0"
        Me.txtValue9.NnsMaxByte = CType(32767, Short)
        Me.txtValue9.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtValue9.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtValue9.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.INT
        Me.txtValue9.NnsMsg = "入力の値が正しくありません"
        Me.txtValue9.NnsNextFocus = True
        Me.txtValue9.NnsOnlyChar = "01"
        Me.txtValue9.NnsSelAll = True
        Me.txtValue9.Nnsﾏｲﾅｽ = False
        Me.txtValue9.Size = New System.Drawing.Size(32, 22)
        Me.txtValue9.TabIndex = 19
        Me.txtValue9.Tag = "4"
        Me.txtValue9.Text = "1"
        Me.txtValue9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtValue10
        '
        Me.txtValue10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtValue10.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtValue10.Location = New System.Drawing.Point(477, 408)
        Me.txtValue10.MaxLength = 1
        Me.txtValue10.Name = "txtValue10"
        Me.txtValue10.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.NONE
        Me.txtValue10.NnsDecimal = 0
        Me.txtValue10.NnsDefault = ""
        Me.txtValue10.NnsErrValue = False
        Me.txtValue10.NnsExitCheck = True
        Me.txtValue10.NnsFormat = "0"
        Me.txtValue10.NnsMaxByte = CType(32767, Short)
        Me.txtValue10.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtValue10.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtValue10.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.INT
        Me.txtValue10.NnsMsg = "入力の値が正しくありません"
        Me.txtValue10.NnsNextFocus = True
        Me.txtValue10.NnsOnlyChar = "01"
        Me.txtValue10.NnsSelAll = True
        Me.txtValue10.Nnsﾏｲﾅｽ = False
        Me.txtValue10.Size = New System.Drawing.Size(32, 22)
        Me.txtValue10.TabIndex = 20
        Me.txtValue10.Tag = "4"
        Me.txtValue10.Text = "1"
        Me.txtValue10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbn12)
        Me.GroupBox1.Controls.Add(Me.rbn11)
        Me.GroupBox1.Controls.Add(Me.rbn10)
        Me.GroupBox1.Controls.Add(Me.rbn9)
        Me.GroupBox1.Controls.Add(Me.rbn8)
        Me.GroupBox1.Controls.Add(Me.rbn7)
        Me.GroupBox1.Controls.Add(Me.rbn6)
        Me.GroupBox1.Controls.Add(Me.rbn5)
        Me.GroupBox1.Controls.Add(Me.rbn4)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(201, 164)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(61, 304)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        '
        'rbn12
        '
        Me.rbn12.AutoSize = True
        Me.rbn12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn12.Location = New System.Drawing.Point(24, 184)
        Me.rbn12.Name = "rbn12"
        Me.rbn12.Size = New System.Drawing.Size(14, 13)
        Me.rbn12.TabIndex = 11
        Me.rbn12.TabStop = True
        Me.rbn12.UseVisualStyleBackColor = True
        '
        'rbn11
        '
        Me.rbn11.AutoSize = True
        Me.rbn11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn11.Location = New System.Drawing.Point(23, 280)
        Me.rbn11.Name = "rbn11"
        Me.rbn11.Size = New System.Drawing.Size(14, 13)
        Me.rbn11.TabIndex = 10
        Me.rbn11.TabStop = True
        Me.rbn11.UseVisualStyleBackColor = True
        '
        'rbn10
        '
        Me.rbn10.AutoSize = True
        Me.rbn10.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn10.Location = New System.Drawing.Point(23, 248)
        Me.rbn10.Name = "rbn10"
        Me.rbn10.Size = New System.Drawing.Size(14, 13)
        Me.rbn10.TabIndex = 9
        Me.rbn10.TabStop = True
        Me.rbn10.UseVisualStyleBackColor = True
        '
        'rbn9
        '
        Me.rbn9.AutoSize = True
        Me.rbn9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn9.Location = New System.Drawing.Point(24, 216)
        Me.rbn9.Name = "rbn9"
        Me.rbn9.Size = New System.Drawing.Size(14, 13)
        Me.rbn9.TabIndex = 8
        Me.rbn9.TabStop = True
        Me.rbn9.UseVisualStyleBackColor = True
        '
        'rbn8
        '
        Me.rbn8.AutoSize = True
        Me.rbn8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn8.Location = New System.Drawing.Point(23, 152)
        Me.rbn8.Name = "rbn8"
        Me.rbn8.Size = New System.Drawing.Size(14, 13)
        Me.rbn8.TabIndex = 7
        Me.rbn8.TabStop = True
        Me.rbn8.UseVisualStyleBackColor = True
        '
        'rbn7
        '
        Me.rbn7.AutoSize = True
        Me.rbn7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn7.Location = New System.Drawing.Point(23, 120)
        Me.rbn7.Name = "rbn7"
        Me.rbn7.Size = New System.Drawing.Size(14, 13)
        Me.rbn7.TabIndex = 6
        Me.rbn7.TabStop = True
        Me.rbn7.UseVisualStyleBackColor = True
        '
        'rbn6
        '
        Me.rbn6.AutoSize = True
        Me.rbn6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn6.Location = New System.Drawing.Point(23, 88)
        Me.rbn6.Name = "rbn6"
        Me.rbn6.Size = New System.Drawing.Size(14, 13)
        Me.rbn6.TabIndex = 5
        Me.rbn6.TabStop = True
        Me.rbn6.UseVisualStyleBackColor = True
        '
        'rbn5
        '
        Me.rbn5.AutoSize = True
        Me.rbn5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn5.Location = New System.Drawing.Point(23, 56)
        Me.rbn5.Name = "rbn5"
        Me.rbn5.Size = New System.Drawing.Size(14, 13)
        Me.rbn5.TabIndex = 4
        Me.rbn5.TabStop = True
        Me.rbn5.UseVisualStyleBackColor = True
        '
        'rbn4
        '
        Me.rbn4.AutoSize = True
        Me.rbn4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbn4.Location = New System.Drawing.Point(23, 24)
        Me.rbn4.Name = "rbn4"
        Me.rbn4.Size = New System.Drawing.Size(14, 13)
        Me.rbn4.TabIndex = 3
        Me.rbn4.TabStop = True
        Me.rbn4.UseVisualStyleBackColor = True
        '
        'txtValue11
        '
        Me.txtValue11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtValue11.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtValue11.Location = New System.Drawing.Point(477, 440)
        Me.txtValue11.MaxLength = 5
        Me.txtValue11.Name = "txtValue11"
        Me.txtValue11.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.NONE
        Me.txtValue11.NnsDecimal = 0
        Me.txtValue11.NnsDefault = ""
        Me.txtValue11.NnsErrValue = False
        Me.txtValue11.NnsExitCheck = True
        Me.txtValue11.NnsFormat = "0"
        Me.txtValue11.NnsMaxByte = CType(32767, Short)
        Me.txtValue11.NnsMaxValue = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.txtValue11.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtValue11.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.INT
        Me.txtValue11.NnsMsg = "入力の値が正しくありません"
        Me.txtValue11.NnsNextFocus = True
        Me.txtValue11.NnsOnlyChar = ""
        Me.txtValue11.NnsSelAll = True
        Me.txtValue11.Nnsﾏｲﾅｽ = False
        Me.txtValue11.Size = New System.Drawing.Size(83, 22)
        Me.txtValue11.TabIndex = 21
        Me.txtValue11.Tag = "4"
        Me.txtValue11.Text = "12345"
        Me.txtValue11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbInit10
        '
        Me.cmbInit10.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbInit10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInit10.FormattingEnabled = True
        Me.cmbInit10.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbInit10.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbInit10.Location = New System.Drawing.Point(379, 408)
        Me.cmbInit10.Name = "cmbInit10"
        Me.cmbInit10.Size = New System.Drawing.Size(83, 21)
        Me.cmbInit10.TabIndex = 9
        Me.cmbInit10.Tag = "1"
        '
        'cmbUse10
        '
        Me.cmbUse10.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbUse10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUse10.Enabled = False
        Me.cmbUse10.FormattingEnabled = True
        Me.cmbUse10.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbUse10.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbUse10.Location = New System.Drawing.Point(285, 408)
        Me.cmbUse10.Name = "cmbUse10"
        Me.cmbUse10.Size = New System.Drawing.Size(83, 21)
        Me.cmbUse10.TabIndex = 31
        Me.cmbUse10.Tag = "1"
        '
        'lblLine
        '
        Me.lblLine.BackColor = System.Drawing.Color.Black
        Me.lblLine.Location = New System.Drawing.Point(79, 156)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(770, 2)
        Me.lblLine.TabIndex = 70
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Location = New System.Drawing.Point(520, 376)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(308, 23)
        Me.Label19.TabIndex = 86
        Me.Label19.Text = " 0:初期値なし  1: 本日を初期値とします"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Location = New System.Drawing.Point(520, 408)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(308, 23)
        Me.Label12.TabIndex = 87
        Me.Label12.Text = " 0:初期値なし  1: 本日を初期値とします"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbUse11
        '
        Me.cmbUse11.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbUse11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUse11.Enabled = False
        Me.cmbUse11.FormattingEnabled = True
        Me.cmbUse11.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbUse11.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbUse11.Location = New System.Drawing.Point(284, 440)
        Me.cmbUse11.Name = "cmbUse11"
        Me.cmbUse11.Size = New System.Drawing.Size(83, 21)
        Me.cmbUse11.TabIndex = 32
        Me.cmbUse11.Tag = "1"
        '
        'cmbInit11
        '
        Me.cmbInit11.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbInit11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInit11.FormattingEnabled = True
        Me.cmbInit11.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbInit11.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbInit11.Location = New System.Drawing.Point(380, 440)
        Me.cmbInit11.Name = "cmbInit11"
        Me.cmbInit11.Size = New System.Drawing.Size(83, 21)
        Me.cmbInit11.TabIndex = 10
        Me.cmbInit11.Tag = "1"
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label20.Location = New System.Drawing.Point(519, 186)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(190, 21)
        Me.Label20.TabIndex = 92
        Me.Label20.Text = "0:ﾁｪｯｸなし　1:ﾁｪｯｸあり"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtValue4
        '
        Me.txtValue4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtValue4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtValue4.Location = New System.Drawing.Point(476, 185)
        Me.txtValue4.MaxLength = 1
        Me.txtValue4.Name = "txtValue4"
        Me.txtValue4.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.NONE
        Me.txtValue4.NnsDecimal = 0
        Me.txtValue4.NnsDefault = "0"
        Me.txtValue4.NnsErrValue = False
        Me.txtValue4.NnsExitCheck = True
        Me.txtValue4.NnsFormat = "0"
        Me.txtValue4.NnsMaxByte = CType(32767, Short)
        Me.txtValue4.NnsMaxValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtValue4.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtValue4.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.INT
        Me.txtValue4.NnsMsg = "入力の値が正しくありません"
        Me.txtValue4.NnsNextFocus = True
        Me.txtValue4.NnsOnlyChar = "01"
        Me.txtValue4.NnsSelAll = True
        Me.txtValue4.Nnsﾏｲﾅｽ = False
        Me.txtValue4.Size = New System.Drawing.Size(32, 22)
        Me.txtValue4.TabIndex = 14
        Me.txtValue4.Tag = "4"
        Me.txtValue4.Text = "1"
        Me.txtValue4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label21.Location = New System.Drawing.Point(80, 340)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(103, 23)
        Me.Label21.TabIndex = 93
        Me.Label21.Text = "掛　率:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtValue12
        '
        Me.txtValue12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtValue12.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtValue12.Location = New System.Drawing.Point(476, 344)
        Me.txtValue12.MaxLength = 6
        Me.txtValue12.Name = "txtValue12"
        Me.txtValue12.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.NONE
        Me.txtValue12.NnsDecimal = 2
        Me.txtValue12.NnsDefault = "0"
        Me.txtValue12.NnsErrValue = False
        Me.txtValue12.NnsExitCheck = True
        Me.txtValue12.NnsFormat = "0.00"
        Me.txtValue12.NnsMaxByte = CType(32767, Short)
        Me.txtValue12.NnsMaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtValue12.NnsMinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtValue12.NnsMode = NnsTextBox.NnsTextBox.USE_MODE.INT
        Me.txtValue12.NnsMsg = "入力の値が正しくありません"
        Me.txtValue12.NnsNextFocus = True
        Me.txtValue12.NnsOnlyChar = ""
        Me.txtValue12.NnsSelAll = True
        Me.txtValue12.Nnsﾏｲﾅｽ = False
        Me.txtValue12.Size = New System.Drawing.Size(83, 22)
        Me.txtValue12.TabIndex = 95
        Me.txtValue12.Tag = "4"
        Me.txtValue12.Text = "123456"
        Me.txtValue12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbInit12
        '
        Me.cmbInit12.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbInit12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInit12.FormattingEnabled = True
        Me.cmbInit12.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbInit12.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbInit12.Location = New System.Drawing.Point(378, 344)
        Me.cmbInit12.Name = "cmbInit12"
        Me.cmbInit12.Size = New System.Drawing.Size(83, 21)
        Me.cmbInit12.TabIndex = 94
        Me.cmbInit12.Tag = "1"
        '
        'cmbUse12
        '
        Me.cmbUse12.AutoCompleteCustomSource.AddRange(New String() {"01(仕入)", "02(返品)", "03(値引)", "04(現金仕入)", "05(現金返品)"})
        Me.cmbUse12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUse12.FormattingEnabled = True
        Me.cmbUse12.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbUse12.Items.AddRange(New Object() {"する", "しない"})
        Me.cmbUse12.Location = New System.Drawing.Point(284, 344)
        Me.cmbUse12.Name = "cmbUse12"
        Me.cmbUse12.Size = New System.Drawing.Size(83, 21)
        Me.cmbUse12.TabIndex = 96
        Me.cmbUse12.Tag = "1"
        '
        'frmH0314MH_設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(929, 621)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtValue12)
        Me.Controls.Add(Me.cmbInit12)
        Me.Controls.Add(Me.cmbUse12)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtValue4)
        Me.Controls.Add(Me.cmbInit11)
        Me.Controls.Add(Me.cmbUse11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.txtValue11)
        Me.Controls.Add(Me.cmbInit10)
        Me.Controls.Add(Me.cmbUse10)
        Me.Controls.Add(Me.txtValue10)
        Me.Controls.Add(Me.txtValue9)
        Me.Controls.Add(Me.txtValue8)
        Me.Controls.Add(Me.txtValue7)
        Me.Controls.Add(Me.txtValue6)
        Me.Controls.Add(Me.txtValue5)
        Me.Controls.Add(Me.cmbInit9)
        Me.Controls.Add(Me.cmbInit8)
        Me.Controls.Add(Me.cmbInit7)
        Me.Controls.Add(Me.cmbInit6)
        Me.Controls.Add(Me.cmbInit5)
        Me.Controls.Add(Me.cmbInit4)
        Me.Controls.Add(Me.cmbUse9)
        Me.Controls.Add(Me.cmbUse8)
        Me.Controls.Add(Me.cmbUse7)
        Me.Controls.Add(Me.cmbUse6)
        Me.Controls.Add(Me.cmbUse5)
        Me.Controls.Add(Me.cmbUse4)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CntHP)
        Me.Controls.Add(Me.CntFP)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeyPreview = True
        Me.Name = "frmMT0312_設定"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "運用設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CntFP As cntFkeyPanel86.cntFkeyPanel86
    Friend WithEvents CntHP As cntHaedPanel86.cntHeadPanel86
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbUse4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUse5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUse6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUse7 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUse8 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUse9 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInit4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInit5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInit6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInit7 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInit8 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInit9 As System.Windows.Forms.ComboBox
    Friend WithEvents txtValue5 As NnsTextBox.NnsTextBox
    Friend WithEvents txtValue6 As NnsTextBox.NnsTextBox
    Friend WithEvents txtValue7 As NnsTextBox.NnsTextBox
    Friend WithEvents txtValue8 As NnsTextBox.NnsTextBox
    Friend WithEvents txtValue9 As NnsTextBox.NnsTextBox
    Friend WithEvents txtValue10 As NnsTextBox.NnsTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbn5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn9 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn8 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn7 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn6 As System.Windows.Forms.RadioButton
    Friend WithEvents txtValue11 As NnsTextBox.NnsTextBox
    Friend WithEvents cmbInit10 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUse10 As System.Windows.Forms.ComboBox
    Friend WithEvents rbn10 As System.Windows.Forms.RadioButton
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents rbn11 As System.Windows.Forms.RadioButton
    Friend WithEvents cmbUse11 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInit11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtValue4 As NnsTextBox.NnsTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents rbn12 As System.Windows.Forms.RadioButton
    Friend WithEvents txtValue12 As NnsTextBox.NnsTextBox
    Friend WithEvents cmbInit12 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbUse12 As System.Windows.Forms.ComboBox
End Class
