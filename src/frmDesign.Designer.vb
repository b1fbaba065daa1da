<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesign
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDesign))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxOrg = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAdd2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.nudLabelMarginLeft = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.nudLabelMarginTop = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.nudLabelWidth = New System.Windows.Forms.NumericUpDown()
        Me.nudLabelHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbLDiv = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbSDiv = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnSet0 = New System.Windows.Forms.Button()
        Me.lblAlign0 = New System.Windows.Forms.Label()
        Me.lblStyle0 = New System.Windows.Forms.Label()
        Me.lblSize0 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.UpDownTDPadding = New System.Windows.Forms.NumericUpDown()
        Me.CheckBoxTDPadding = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSet4 = New System.Windows.Forms.Button()
        Me.btnSet3 = New System.Windows.Forms.Button()
        Me.btnSet2 = New System.Windows.Forms.Button()
        Me.btnSet1 = New System.Windows.Forms.Button()
        Me.lblAlign4 = New System.Windows.Forms.Label()
        Me.lblAlign3 = New System.Windows.Forms.Label()
        Me.lblAlign2 = New System.Windows.Forms.Label()
        Me.lblAlign1 = New System.Windows.Forms.Label()
        Me.lblStyle4 = New System.Windows.Forms.Label()
        Me.lblStyle3 = New System.Windows.Forms.Label()
        Me.lblStyle2 = New System.Windows.Forms.Label()
        Me.lblStyle1 = New System.Windows.Forms.Label()
        Me.lblSize4 = New System.Windows.Forms.Label()
        Me.lblSize3 = New System.Windows.Forms.Label()
        Me.lblSize2 = New System.Windows.Forms.Label()
        Me.lblSize1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbFontFamily = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemDOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemDSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemDSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemDDefault = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemDDefaultThisTab = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemDDefaultAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.nudLabelMarginLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLabelMarginTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLabelWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudLabelHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.UpDownTDPadding, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(11, 32)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(399, 253)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 21)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(391, 228)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "全般"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBoxOrg)
        Me.GroupBox2.Controls.Add(Me.CheckBoxAdd2)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(6, 112)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(178, 90)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "出力設定"
        '
        'CheckBoxOrg
        '
        Me.CheckBoxOrg.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxOrg.Location = New System.Drawing.Point(11, 51)
        Me.CheckBoxOrg.Name = "CheckBoxOrg"
        Me.CheckBoxOrg.Size = New System.Drawing.Size(132, 19)
        Me.CheckBoxOrg.TabIndex = 4
        Me.CheckBoxOrg.Text = "組織名 を出力"
        '
        'CheckBoxAdd2
        '
        Me.CheckBoxAdd2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxAdd2.Location = New System.Drawing.Point(11, 26)
        Me.CheckBoxAdd2.Name = "CheckBoxAdd2"
        Me.CheckBoxAdd2.Size = New System.Drawing.Size(132, 19)
        Me.CheckBoxAdd2.TabIndex = 3
        Me.CheckBoxAdd2.Text = "住所 2 を出力"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.nudLabelMarginLeft)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.nudLabelMarginTop)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.nudLabelWidth)
        Me.GroupBox3.Controls.Add(Me.nudLabelHeight)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(192, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(184, 160)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ラベル設定"
        '
        'nudLabelMarginLeft
        '
        Me.nudLabelMarginLeft.DecimalPlaces = 1
        Me.nudLabelMarginLeft.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudLabelMarginLeft.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudLabelMarginLeft.Location = New System.Drawing.Point(69, 122)
        Me.nudLabelMarginLeft.Name = "nudLabelMarginLeft"
        Me.nudLabelMarginLeft.Size = New System.Drawing.Size(59, 19)
        Me.nudLabelMarginLeft.TabIndex = 8
        Me.nudLabelMarginLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(136, 122)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 19)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "mm"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(136, 96)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 19)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "mm"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(11, 122)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 12)
        Me.Label20.TabIndex = 12
        Me.Label20.Text = "左余白:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(11, 96)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 12)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "上余白:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudLabelMarginTop
        '
        Me.nudLabelMarginTop.DecimalPlaces = 1
        Me.nudLabelMarginTop.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudLabelMarginTop.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudLabelMarginTop.Location = New System.Drawing.Point(69, 96)
        Me.nudLabelMarginTop.Name = "nudLabelMarginTop"
        Me.nudLabelMarginTop.Size = New System.Drawing.Size(59, 19)
        Me.nudLabelMarginTop.TabIndex = 7
        Me.nudLabelMarginTop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(136, 51)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 19)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "mm"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(136, 26)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 19)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "mm"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'nudLabelWidth
        '
        Me.nudLabelWidth.DecimalPlaces = 1
        Me.nudLabelWidth.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudLabelWidth.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudLabelWidth.Location = New System.Drawing.Point(69, 51)
        Me.nudLabelWidth.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudLabelWidth.Name = "nudLabelWidth"
        Me.nudLabelWidth.Size = New System.Drawing.Size(59, 19)
        Me.nudLabelWidth.TabIndex = 6
        Me.nudLabelWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLabelWidth.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'nudLabelHeight
        '
        Me.nudLabelHeight.DecimalPlaces = 1
        Me.nudLabelHeight.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.nudLabelHeight.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudLabelHeight.Location = New System.Drawing.Point(69, 26)
        Me.nudLabelHeight.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudLabelHeight.Name = "nudLabelHeight"
        Me.nudLabelHeight.Size = New System.Drawing.Size(59, 19)
        Me.nudLabelHeight.TabIndex = 5
        Me.nudLabelHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudLabelHeight.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 51)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 12)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "横サイズ:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 26)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 12)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "縦サイズ:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cmbLDiv)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.cmbSDiv)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(6, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(178, 91)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ページ設定"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(63, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "行で１ページ"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbLDiv
        '
        Me.cmbLDiv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLDiv.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cmbLDiv.Location = New System.Drawing.Point(11, 56)
        Me.cmbLDiv.Name = "cmbLDiv"
        Me.cmbLDiv.Size = New System.Drawing.Size(46, 20)
        Me.cmbLDiv.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(63, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 12)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "枚で１行"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSDiv
        '
        Me.cmbSDiv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSDiv.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.cmbSDiv.Location = New System.Drawing.Point(11, 26)
        Me.cmbSDiv.Name = "cmbSDiv"
        Me.cmbSDiv.Size = New System.Drawing.Size(46, 20)
        Me.cmbSDiv.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.btnSet0)
        Me.TabPage2.Controls.Add(Me.lblAlign0)
        Me.TabPage2.Controls.Add(Me.lblStyle0)
        Me.TabPage2.Controls.Add(Me.lblSize0)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.UpDownTDPadding)
        Me.TabPage2.Controls.Add(Me.CheckBoxTDPadding)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.btnSet4)
        Me.TabPage2.Controls.Add(Me.btnSet3)
        Me.TabPage2.Controls.Add(Me.btnSet2)
        Me.TabPage2.Controls.Add(Me.btnSet1)
        Me.TabPage2.Controls.Add(Me.lblAlign4)
        Me.TabPage2.Controls.Add(Me.lblAlign3)
        Me.TabPage2.Controls.Add(Me.lblAlign2)
        Me.TabPage2.Controls.Add(Me.lblAlign1)
        Me.TabPage2.Controls.Add(Me.lblStyle4)
        Me.TabPage2.Controls.Add(Me.lblStyle3)
        Me.TabPage2.Controls.Add(Me.lblStyle2)
        Me.TabPage2.Controls.Add(Me.lblStyle1)
        Me.TabPage2.Controls.Add(Me.lblSize4)
        Me.TabPage2.Controls.Add(Me.lblSize3)
        Me.TabPage2.Controls.Add(Me.lblSize2)
        Me.TabPage2.Controls.Add(Me.lblSize1)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.cmbFontFamily)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 21)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(391, 228)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "フォント"
        '
        'btnSet0
        '
        Me.btnSet0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSet0.Location = New System.Drawing.Point(304, 96)
        Me.btnSet0.Name = "btnSet0"
        Me.btnSet0.Size = New System.Drawing.Size(40, 19)
        Me.btnSet0.TabIndex = 12
        Me.btnSet0.Text = "..."
        '
        'lblAlign0
        '
        Me.lblAlign0.BackColor = System.Drawing.SystemColors.Window
        Me.lblAlign0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAlign0.Location = New System.Drawing.Point(232, 96)
        Me.lblAlign0.Name = "lblAlign0"
        Me.lblAlign0.Size = New System.Drawing.Size(69, 19)
        Me.lblAlign0.TabIndex = 19
        Me.lblAlign0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStyle0
        '
        Me.lblStyle0.BackColor = System.Drawing.SystemColors.Window
        Me.lblStyle0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStyle0.Location = New System.Drawing.Point(152, 96)
        Me.lblStyle0.Name = "lblStyle0"
        Me.lblStyle0.Size = New System.Drawing.Size(79, 19)
        Me.lblStyle0.TabIndex = 14
        Me.lblStyle0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSize0
        '
        Me.lblSize0.BackColor = System.Drawing.SystemColors.Window
        Me.lblSize0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSize0.Location = New System.Drawing.Point(104, 96)
        Me.lblSize0.Name = "lblSize0"
        Me.lblSize0.Size = New System.Drawing.Size(44, 19)
        Me.lblSize0.TabIndex = 9
        Me.lblSize0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(312, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 12)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "(mm)"
        '
        'UpDownTDPadding
        '
        Me.UpDownTDPadding.DecimalPlaces = 1
        Me.UpDownTDPadding.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.UpDownTDPadding.Location = New System.Drawing.Point(234, 32)
        Me.UpDownTDPadding.Name = "UpDownTDPadding"
        Me.UpDownTDPadding.Size = New System.Drawing.Size(70, 19)
        Me.UpDownTDPadding.TabIndex = 11
        Me.UpDownTDPadding.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBoxTDPadding
        '
        Me.CheckBoxTDPadding.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CheckBoxTDPadding.Location = New System.Drawing.Point(234, 10)
        Me.CheckBoxTDPadding.Name = "CheckBoxTDPadding"
        Me.CheckBoxTDPadding.Size = New System.Drawing.Size(109, 19)
        Me.CheckBoxTDPadding.TabIndex = 10
        Me.CheckBoxTDPadding.Text = "行間隔を指定"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(24, 192)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 12)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "宛名:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 12)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "組織名:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "住所 2:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "住所 1:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 12)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "郵便番号:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSet4
        '
        Me.btnSet4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSet4.Location = New System.Drawing.Point(304, 192)
        Me.btnSet4.Name = "btnSet4"
        Me.btnSet4.Size = New System.Drawing.Size(40, 20)
        Me.btnSet4.TabIndex = 16
        Me.btnSet4.Text = "..."
        '
        'btnSet3
        '
        Me.btnSet3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSet3.Location = New System.Drawing.Point(304, 168)
        Me.btnSet3.Name = "btnSet3"
        Me.btnSet3.Size = New System.Drawing.Size(40, 19)
        Me.btnSet3.TabIndex = 15
        Me.btnSet3.Text = "..."
        '
        'btnSet2
        '
        Me.btnSet2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSet2.Location = New System.Drawing.Point(304, 144)
        Me.btnSet2.Name = "btnSet2"
        Me.btnSet2.Size = New System.Drawing.Size(40, 19)
        Me.btnSet2.TabIndex = 14
        Me.btnSet2.Text = "..."
        '
        'btnSet1
        '
        Me.btnSet1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSet1.Location = New System.Drawing.Point(304, 120)
        Me.btnSet1.Name = "btnSet1"
        Me.btnSet1.Size = New System.Drawing.Size(40, 19)
        Me.btnSet1.TabIndex = 13
        Me.btnSet1.Text = "..."
        '
        'lblAlign4
        '
        Me.lblAlign4.BackColor = System.Drawing.SystemColors.Window
        Me.lblAlign4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAlign4.Location = New System.Drawing.Point(232, 192)
        Me.lblAlign4.Name = "lblAlign4"
        Me.lblAlign4.Size = New System.Drawing.Size(69, 20)
        Me.lblAlign4.TabIndex = 23
        Me.lblAlign4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAlign3
        '
        Me.lblAlign3.BackColor = System.Drawing.SystemColors.Window
        Me.lblAlign3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAlign3.Location = New System.Drawing.Point(232, 168)
        Me.lblAlign3.Name = "lblAlign3"
        Me.lblAlign3.Size = New System.Drawing.Size(69, 19)
        Me.lblAlign3.TabIndex = 22
        Me.lblAlign3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAlign2
        '
        Me.lblAlign2.BackColor = System.Drawing.SystemColors.Window
        Me.lblAlign2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAlign2.Location = New System.Drawing.Point(232, 144)
        Me.lblAlign2.Name = "lblAlign2"
        Me.lblAlign2.Size = New System.Drawing.Size(69, 19)
        Me.lblAlign2.TabIndex = 21
        Me.lblAlign2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAlign1
        '
        Me.lblAlign1.BackColor = System.Drawing.SystemColors.Window
        Me.lblAlign1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAlign1.Location = New System.Drawing.Point(232, 120)
        Me.lblAlign1.Name = "lblAlign1"
        Me.lblAlign1.Size = New System.Drawing.Size(69, 19)
        Me.lblAlign1.TabIndex = 20
        Me.lblAlign1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStyle4
        '
        Me.lblStyle4.BackColor = System.Drawing.SystemColors.Window
        Me.lblStyle4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStyle4.Location = New System.Drawing.Point(152, 192)
        Me.lblStyle4.Name = "lblStyle4"
        Me.lblStyle4.Size = New System.Drawing.Size(79, 20)
        Me.lblStyle4.TabIndex = 18
        Me.lblStyle4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStyle3
        '
        Me.lblStyle3.BackColor = System.Drawing.SystemColors.Window
        Me.lblStyle3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStyle3.Location = New System.Drawing.Point(152, 168)
        Me.lblStyle3.Name = "lblStyle3"
        Me.lblStyle3.Size = New System.Drawing.Size(79, 19)
        Me.lblStyle3.TabIndex = 17
        Me.lblStyle3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStyle2
        '
        Me.lblStyle2.BackColor = System.Drawing.SystemColors.Window
        Me.lblStyle2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStyle2.Location = New System.Drawing.Point(152, 144)
        Me.lblStyle2.Name = "lblStyle2"
        Me.lblStyle2.Size = New System.Drawing.Size(79, 19)
        Me.lblStyle2.TabIndex = 16
        Me.lblStyle2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStyle1
        '
        Me.lblStyle1.BackColor = System.Drawing.SystemColors.Window
        Me.lblStyle1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStyle1.Location = New System.Drawing.Point(152, 120)
        Me.lblStyle1.Name = "lblStyle1"
        Me.lblStyle1.Size = New System.Drawing.Size(79, 19)
        Me.lblStyle1.TabIndex = 15
        Me.lblStyle1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSize4
        '
        Me.lblSize4.BackColor = System.Drawing.SystemColors.Window
        Me.lblSize4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSize4.Location = New System.Drawing.Point(104, 192)
        Me.lblSize4.Name = "lblSize4"
        Me.lblSize4.Size = New System.Drawing.Size(44, 20)
        Me.lblSize4.TabIndex = 13
        Me.lblSize4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSize3
        '
        Me.lblSize3.BackColor = System.Drawing.SystemColors.Window
        Me.lblSize3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSize3.Location = New System.Drawing.Point(104, 168)
        Me.lblSize3.Name = "lblSize3"
        Me.lblSize3.Size = New System.Drawing.Size(44, 19)
        Me.lblSize3.TabIndex = 12
        Me.lblSize3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSize2
        '
        Me.lblSize2.BackColor = System.Drawing.SystemColors.Window
        Me.lblSize2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSize2.Location = New System.Drawing.Point(104, 144)
        Me.lblSize2.Name = "lblSize2"
        Me.lblSize2.Size = New System.Drawing.Size(44, 19)
        Me.lblSize2.TabIndex = 11
        Me.lblSize2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSize1
        '
        Me.lblSize1.BackColor = System.Drawing.SystemColors.Window
        Me.lblSize1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSize1.Location = New System.Drawing.Point(104, 120)
        Me.lblSize1.Name = "lblSize1"
        Me.lblSize1.Size = New System.Drawing.Size(44, 19)
        Me.lblSize1.TabIndex = 10
        Me.lblSize1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(104, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(171, 19)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "サイズ(mm) / スタイル /行揃え:"
        '
        'cmbFontFamily
        '
        Me.cmbFontFamily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFontFamily.Location = New System.Drawing.Point(23, 32)
        Me.cmbFontFamily.Name = "cmbFontFamily"
        Me.cmbFontFamily.Size = New System.Drawing.Size(148, 20)
        Me.cmbFontFamily.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(23, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "フォント名:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.WebBrowser1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 21)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(391, 228)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "プレビュー"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(7, 8)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(377, 208)
        Me.WebBrowser1.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(238, 296)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 25)
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "O K"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(326, 296)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 25)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "キャンセル"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.MenuItemEdit})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(422, 24)
        Me.MenuStrip1.TabIndex = 17
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルFToolStripMenuItem
        '
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemDOpen, Me.MenuItemDSave, Me.MenuItemDSaveAs})
        Me.ファイルFToolStripMenuItem.Name = "ファイルFToolStripMenuItem"
        Me.ファイルFToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ファイルFToolStripMenuItem.Text = "ファイル(&F)"
        '
        'MenuItemDOpen
        '
        Me.MenuItemDOpen.Name = "MenuItemDOpen"
        Me.MenuItemDOpen.Size = New System.Drawing.Size(227, 22)
        Me.MenuItemDOpen.Text = "デザインを開く(&O)..."
        '
        'MenuItemDSave
        '
        Me.MenuItemDSave.Name = "MenuItemDSave"
        Me.MenuItemDSave.Size = New System.Drawing.Size(227, 22)
        Me.MenuItemDSave.Text = "デザインの上書き保存(&S)"
        '
        'MenuItemDSaveAs
        '
        Me.MenuItemDSaveAs.Name = "MenuItemDSaveAs"
        Me.MenuItemDSaveAs.Size = New System.Drawing.Size(227, 22)
        Me.MenuItemDSaveAs.Text = "デザインに名前を付けて保存(&A)..."
        '
        'MenuItemEdit
        '
        Me.MenuItemEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemDDefault})
        Me.MenuItemEdit.Name = "MenuItemEdit"
        Me.MenuItemEdit.Size = New System.Drawing.Size(56, 20)
        Me.MenuItemEdit.Text = "編集(&E)"
        '
        'MenuItemDDefault
        '
        Me.MenuItemDDefault.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemDDefaultThisTab, Me.MenuItemDDefaultAll})
        Me.MenuItemDDefault.Name = "MenuItemDDefault"
        Me.MenuItemDDefault.Size = New System.Drawing.Size(153, 22)
        Me.MenuItemDDefault.Text = "初期値に戻す(&D)"
        '
        'MenuItemDDefaultThisTab
        '
        Me.MenuItemDDefaultThisTab.Name = "MenuItemDDefaultThisTab"
        Me.MenuItemDDefaultThisTab.Size = New System.Drawing.Size(141, 22)
        Me.MenuItemDDefaultThisTab.Text = "このタブのみ(&T)"
        '
        'MenuItemDDefaultAll
        '
        Me.MenuItemDDefaultAll.Name = "MenuItemDDefaultAll"
        Me.MenuItemDDefaultAll.Size = New System.Drawing.Size(141, 22)
        Me.MenuItemDDefaultAll.Text = "すべて(&A)"
        '
        'frmDesign
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(422, 334)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDesign"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "デザイン"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.nudLabelMarginLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLabelMarginTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLabelWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudLabelHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.UpDownTDPadding, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbFontFamily As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbSizeZipNum As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSizeAdd1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSizeAdd2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSizeOrg As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSize0 As System.Windows.Forms.Label
    Friend WithEvents lblSize1 As System.Windows.Forms.Label
    Friend WithEvents lblSize2 As System.Windows.Forms.Label
    Friend WithEvents lblSize3 As System.Windows.Forms.Label
    Friend WithEvents lblSize4 As System.Windows.Forms.Label
    Friend WithEvents lblStyle0 As System.Windows.Forms.Label
    Friend WithEvents lblStyle1 As System.Windows.Forms.Label
    Friend WithEvents lblStyle2 As System.Windows.Forms.Label
    Friend WithEvents lblStyle3 As System.Windows.Forms.Label
    Friend WithEvents lblStyle4 As System.Windows.Forms.Label
    Friend WithEvents lblAlign1 As System.Windows.Forms.Label
    Friend WithEvents lblAlign2 As System.Windows.Forms.Label
    Friend WithEvents lblAlign3 As System.Windows.Forms.Label
    Friend WithEvents lblAlign4 As System.Windows.Forms.Label
    Friend WithEvents btnSet0 As System.Windows.Forms.Button
    Friend WithEvents btnSet1 As System.Windows.Forms.Button
    Friend WithEvents btnSet2 As System.Windows.Forms.Button
    Friend WithEvents btnSet3 As System.Windows.Forms.Button
    Friend WithEvents btnSet4 As System.Windows.Forms.Button
    Friend WithEvents lblAlign0 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSDiv As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbLDiv As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents nudLabelHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLabelWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxAdd2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxOrg As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CheckBoxTDPadding As System.Windows.Forms.CheckBox
    Friend WithEvents UpDownTDPadding As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nudLabelMarginLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemDOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemDSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemDSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemDDefault As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemDDefaultThisTab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemDDefaultAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents nudLabelMarginTop As System.Windows.Forms.NumericUpDown
End Class
