Partial Class frmMain
    Inherits System.Windows.Forms.Form

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnRegist = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.cmbOrganization = New System.Windows.Forms.ComboBox()
        Me.btnZipCode = New System.Windows.Forms.Button()
        Me.cmbPerson = New System.Windows.Forms.ComboBox()
        Me.txtPerson = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtOrganization = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAddress1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtZipNum = New System.Windows.Forms.TextBox()
        Me.btnDesign = New System.Windows.Forms.Button()
        Me.btnQuit = New System.Windows.Forms.Button()
        Me.btnShow = New System.Windows.Forms.Button()
        Me.btnMake = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMenuCheckAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuCheckOff = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.CMenuRemoveItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuItemFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemNewFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemOpenFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSaveFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemQuit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemWrite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemListUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemListDown = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemZip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemFind = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemDesign = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemListFontSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemAction = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemMake = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemShow = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemShowHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuWebSite = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuZipData = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemReadMe = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemRegist = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSelectBrowser = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnDown)
        Me.GroupBox1.Controls.Add(Me.btnUp)
        Me.GroupBox1.Controls.Add(Me.btnRegist)
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.btnNew)
        Me.GroupBox1.Controls.Add(Me.cmbOrganization)
        Me.GroupBox1.Controls.Add(Me.btnZipCode)
        Me.GroupBox1.Controls.Add(Me.cmbPerson)
        Me.GroupBox1.Controls.Add(Me.txtPerson)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtOrganization)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtAddress2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtAddress1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtZipNum)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.GroupBox1.Location = New System.Drawing.Point(12, 226)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(434, 159)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'btnDown
        '
        Me.btnDown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDown.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDown.Location = New System.Drawing.Point(382, 117)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(40, 25)
        Me.btnDown.TabIndex = 13
        Me.btnDown.Text = "↓"
        '
        'btnUp
        '
        Me.btnUp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUp.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUp.Location = New System.Drawing.Point(336, 117)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(40, 25)
        Me.btnUp.TabIndex = 12
        Me.btnUp.Text = "↑"
        '
        'btnRegist
        '
        Me.btnRegist.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRegist.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRegist.Location = New System.Drawing.Point(336, 78)
        Me.btnRegist.Name = "btnRegist"
        Me.btnRegist.Size = New System.Drawing.Size(86, 26)
        Me.btnRegist.TabIndex = 11
        Me.btnRegist.Text = "登録(&W)"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(336, 48)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(86, 26)
        Me.btnDelete.TabIndex = 10
        Me.btnDelete.Text = "削除(&R)"
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNew.Location = New System.Drawing.Point(336, 18)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(86, 26)
        Me.btnNew.TabIndex = 9
        Me.btnNew.Text = "新規(&N)"
        '
        'cmbOrganization
        '
        Me.cmbOrganization.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbOrganization.BackColor = System.Drawing.SystemColors.Window
        Me.cmbOrganization.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrganization.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbOrganization.Items.AddRange(New Object() {"様", "殿", "先生", "御中", "各位", "君", "様方", "(なし)"})
        Me.cmbOrganization.Location = New System.Drawing.Point(252, 102)
        Me.cmbOrganization.Name = "cmbOrganization"
        Me.cmbOrganization.Size = New System.Drawing.Size(58, 20)
        Me.cmbOrganization.TabIndex = 6
        '
        'btnZipCode
        '
        Me.btnZipCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnZipCode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnZipCode.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnZipCode.Location = New System.Drawing.Point(162, 20)
        Me.btnZipCode.Name = "btnZipCode"
        Me.btnZipCode.Size = New System.Drawing.Size(149, 26)
        Me.btnZipCode.TabIndex = 2
        Me.btnZipCode.Text = "郵便番号検索(&Z)..."
        '
        'cmbPerson
        '
        Me.cmbPerson.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbPerson.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPerson.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cmbPerson.Items.AddRange(New Object() {"様", "殿", "先生", "御中", "各位", "君", "宛", "(なし)"})
        Me.cmbPerson.Location = New System.Drawing.Point(252, 128)
        Me.cmbPerson.Name = "cmbPerson"
        Me.cmbPerson.Size = New System.Drawing.Size(58, 20)
        Me.cmbPerson.TabIndex = 8
        '
        'txtPerson
        '
        Me.txtPerson.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtPerson.Location = New System.Drawing.Point(76, 128)
        Me.txtPerson.MaxLength = 50
        Me.txtPerson.Name = "txtPerson"
        Me.txtPerson.Size = New System.Drawing.Size(166, 19)
        Me.txtPerson.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "宛名:"
        '
        'txtOrganization
        '
        Me.txtOrganization.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtOrganization.BackColor = System.Drawing.SystemColors.Window
        Me.txtOrganization.Location = New System.Drawing.Point(76, 102)
        Me.txtOrganization.MaxLength = 50
        Me.txtOrganization.Name = "txtOrganization"
        Me.txtOrganization.Size = New System.Drawing.Size(166, 19)
        Me.txtOrganization.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "組織名:"
        '
        'txtAddress2
        '
        Me.txtAddress2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddress2.Location = New System.Drawing.Point(76, 76)
        Me.txtAddress2.MaxLength = 100
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(235, 19)
        Me.txtAddress2.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "住所 2:"
        '
        'txtAddress1
        '
        Me.txtAddress1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAddress1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtAddress1.Location = New System.Drawing.Point(76, 51)
        Me.txtAddress1.MaxLength = 100
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(235, 19)
        Me.txtAddress1.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "住所 1:"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "郵便番号:"
        '
        'txtZipNum
        '
        Me.txtZipNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtZipNum.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZipNum.Location = New System.Drawing.Point(76, 24)
        Me.txtZipNum.MaxLength = 8
        Me.txtZipNum.Name = "txtZipNum"
        Me.txtZipNum.Size = New System.Drawing.Size(75, 19)
        Me.txtZipNum.TabIndex = 1
        '
        'btnDesign
        '
        Me.btnDesign.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDesign.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDesign.Location = New System.Drawing.Point(462, 232)
        Me.btnDesign.Name = "btnDesign"
        Me.btnDesign.Size = New System.Drawing.Size(114, 28)
        Me.btnDesign.TabIndex = 14
        Me.btnDesign.Text = "デザイン(&D)..."
        '
        'btnQuit
        '
        Me.btnQuit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnQuit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnQuit.Location = New System.Drawing.Point(462, 354)
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.Size = New System.Drawing.Size(114, 28)
        Me.btnQuit.TabIndex = 17
        Me.btnQuit.Text = "終 了 (&Q)"
        '
        'btnShow
        '
        Me.btnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShow.Location = New System.Drawing.Point(462, 296)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(114, 28)
        Me.btnShow.TabIndex = 16
        Me.btnShow.Text = "表 示 (&P)"
        '
        'btnMake
        '
        Me.btnMake.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMake.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMake.Location = New System.Drawing.Point(462, 264)
        Me.btnMake.Name = "btnMake"
        Me.btnMake.Size = New System.Drawing.Size(114, 28)
        Me.btnMake.TabIndex = 15
        Me.btnMake.Text = "作 成 (&M)"
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.CheckBoxes = True
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(12, 37)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(568, 183)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMenuCheckAll, Me.CMenuCheckOff, Me.ToolStripSeparator7, Me.CMenuRemoveItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(180, 76)
        '
        'CMenuCheckAll
        '
        Me.CMenuCheckAll.Image = CType(resources.GetObject("CMenuCheckAll.Image"), System.Drawing.Image)
        Me.CMenuCheckAll.Name = "CMenuCheckAll"
        Me.CMenuCheckAll.Size = New System.Drawing.Size(179, 22)
        Me.CMenuCheckAll.Text = "すべてにチェック"
        '
        'CMenuCheckOff
        '
        Me.CMenuCheckOff.Image = CType(resources.GetObject("CMenuCheckOff.Image"), System.Drawing.Image)
        Me.CMenuCheckOff.Name = "CMenuCheckOff"
        Me.CMenuCheckOff.Size = New System.Drawing.Size(179, 22)
        Me.CMenuCheckOff.Text = "すべてのチェックを解除"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(176, 6)
        '
        'CMenuRemoveItem
        '
        Me.CMenuRemoveItem.Image = CType(resources.GetObject("CMenuRemoveItem.Image"), System.Drawing.Image)
        Me.CMenuRemoveItem.Name = "CMenuRemoveItem"
        Me.CMenuRemoveItem.Size = New System.Drawing.Size(179, 22)
        Me.CMenuRemoveItem.Text = "このデータを削除"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 398)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel2, Me.StatusBarPanel3})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(592, 20)
        Me.StatusBar1.TabIndex = 17
        Me.StatusBar1.Text = "StatusBar1"
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Name = "StatusBarPanel2"
        Me.StatusBarPanel2.Width = 120
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel3.Name = "StatusBarPanel3"
        Me.StatusBarPanel3.Width = 455
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemFile, Me.MenuItemEdit, Me.設定SToolStripMenuItem, Me.MenuItemAction, Me.MenuItemHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(592, 24)
        Me.MenuStrip1.TabIndex = 18
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuItemFile
        '
        Me.MenuItemFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemNewFile, Me.MenuItemOpenFile, Me.MenuItemSaveFile, Me.MenuItemSaveAs, Me.ToolStripSeparator1, Me.MenuItemQuit})
        Me.MenuItemFile.Name = "MenuItemFile"
        Me.MenuItemFile.Size = New System.Drawing.Size(67, 20)
        Me.MenuItemFile.Text = "ファイル(&F)"
        '
        'MenuItemNewFile
        '
        Me.MenuItemNewFile.Image = CType(resources.GetObject("MenuItemNewFile.Image"), System.Drawing.Image)
        Me.MenuItemNewFile.Name = "MenuItemNewFile"
        Me.MenuItemNewFile.Size = New System.Drawing.Size(186, 22)
        Me.MenuItemNewFile.Text = "新規作成(&N)"
        '
        'MenuItemOpenFile
        '
        Me.MenuItemOpenFile.Image = CType(resources.GetObject("MenuItemOpenFile.Image"), System.Drawing.Image)
        Me.MenuItemOpenFile.Name = "MenuItemOpenFile"
        Me.MenuItemOpenFile.Size = New System.Drawing.Size(186, 22)
        Me.MenuItemOpenFile.Text = "住所録を開く(&O)..."
        '
        'MenuItemSaveFile
        '
        Me.MenuItemSaveFile.Image = CType(resources.GetObject("MenuItemSaveFile.Image"), System.Drawing.Image)
        Me.MenuItemSaveFile.Name = "MenuItemSaveFile"
        Me.MenuItemSaveFile.Size = New System.Drawing.Size(186, 22)
        Me.MenuItemSaveFile.Text = "上書き保存(&S)"
        '
        'MenuItemSaveAs
        '
        Me.MenuItemSaveAs.Image = CType(resources.GetObject("MenuItemSaveAs.Image"), System.Drawing.Image)
        Me.MenuItemSaveAs.Name = "MenuItemSaveAs"
        Me.MenuItemSaveAs.Size = New System.Drawing.Size(186, 22)
        Me.MenuItemSaveAs.Text = "名前を付けて保存(A)..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(183, 6)
        '
        'MenuItemQuit
        '
        Me.MenuItemQuit.Image = CType(resources.GetObject("MenuItemQuit.Image"), System.Drawing.Image)
        Me.MenuItemQuit.Name = "MenuItemQuit"
        Me.MenuItemQuit.Size = New System.Drawing.Size(186, 22)
        Me.MenuItemQuit.Text = "終了(&X)"
        '
        'MenuItemEdit
        '
        Me.MenuItemEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemNew, Me.MenuItemRemove, Me.MenuItemWrite, Me.ToolStripSeparator2, Me.MenuItemListUp, Me.MenuItemListDown, Me.ToolStripSeparator3, Me.MenuItemZip, Me.ToolStripSeparator6, Me.MenuItemFind})
        Me.MenuItemEdit.Name = "MenuItemEdit"
        Me.MenuItemEdit.Size = New System.Drawing.Size(57, 20)
        Me.MenuItemEdit.Text = "編集(&E)"
        '
        'MenuItemNew
        '
        Me.MenuItemNew.Name = "MenuItemNew"
        Me.MenuItemNew.Size = New System.Drawing.Size(170, 22)
        Me.MenuItemNew.Text = "新規住所(&N)"
        '
        'MenuItemRemove
        '
        Me.MenuItemRemove.Name = "MenuItemRemove"
        Me.MenuItemRemove.Size = New System.Drawing.Size(170, 22)
        Me.MenuItemRemove.Text = "住所削除(&R)"
        '
        'MenuItemWrite
        '
        Me.MenuItemWrite.Name = "MenuItemWrite"
        Me.MenuItemWrite.Size = New System.Drawing.Size(170, 22)
        Me.MenuItemWrite.Text = "住所登録(&W)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(167, 6)
        '
        'MenuItemListUp
        '
        Me.MenuItemListUp.Image = CType(resources.GetObject("MenuItemListUp.Image"), System.Drawing.Image)
        Me.MenuItemListUp.Name = "MenuItemListUp"
        Me.MenuItemListUp.Size = New System.Drawing.Size(170, 22)
        Me.MenuItemListUp.Text = "１つ上へ移動"
        '
        'MenuItemListDown
        '
        Me.MenuItemListDown.Image = CType(resources.GetObject("MenuItemListDown.Image"), System.Drawing.Image)
        Me.MenuItemListDown.Name = "MenuItemListDown"
        Me.MenuItemListDown.Size = New System.Drawing.Size(170, 22)
        Me.MenuItemListDown.Text = "１つ下へ移動"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(167, 6)
        '
        'MenuItemZip
        '
        Me.MenuItemZip.Image = CType(resources.GetObject("MenuItemZip.Image"), System.Drawing.Image)
        Me.MenuItemZip.Name = "MenuItemZip"
        Me.MenuItemZip.Size = New System.Drawing.Size(170, 22)
        Me.MenuItemZip.Text = "郵便番号検索(&Z)..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(167, 6)
        '
        'MenuItemFind
        '
        Me.MenuItemFind.Image = CType(resources.GetObject("MenuItemFind.Image"), System.Drawing.Image)
        Me.MenuItemFind.Name = "MenuItemFind"
        Me.MenuItemFind.Size = New System.Drawing.Size(170, 22)
        Me.MenuItemFind.Text = "データ内検索(&F)..."
        '
        '設定SToolStripMenuItem
        '
        Me.設定SToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemDesign, Me.ToolStripSeparator4, Me.MenuItemSelectBrowser, Me.MenuItemListFontSize})
        Me.設定SToolStripMenuItem.Name = "設定SToolStripMenuItem"
        Me.設定SToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.設定SToolStripMenuItem.Text = "設定(&S)"
        '
        'MenuItemDesign
        '
        Me.MenuItemDesign.Image = CType(resources.GetObject("MenuItemDesign.Image"), System.Drawing.Image)
        Me.MenuItemDesign.Name = "MenuItemDesign"
        Me.MenuItemDesign.Size = New System.Drawing.Size(219, 22)
        Me.MenuItemDesign.Text = "宛名ラベルのデザイン(&D)..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(216, 6)
        '
        'MenuItemListFontSize
        '
        Me.MenuItemListFontSize.Name = "MenuItemListFontSize"
        Me.MenuItemListFontSize.Size = New System.Drawing.Size(219, 22)
        Me.MenuItemListFontSize.Text = "データリストのフォントサイズ(&L)..."
        '
        'MenuItemAction
        '
        Me.MenuItemAction.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemMake, Me.MenuItemShow})
        Me.MenuItemAction.Name = "MenuItemAction"
        Me.MenuItemAction.Size = New System.Drawing.Size(59, 20)
        Me.MenuItemAction.Text = "実行(&A)"
        '
        'MenuItemMake
        '
        Me.MenuItemMake.Image = CType(resources.GetObject("MenuItemMake.Image"), System.Drawing.Image)
        Me.MenuItemMake.Name = "MenuItemMake"
        Me.MenuItemMake.Size = New System.Drawing.Size(169, 22)
        Me.MenuItemMake.Text = "宛名ラベル作成(&M)"
        '
        'MenuItemShow
        '
        Me.MenuItemShow.Name = "MenuItemShow"
        Me.MenuItemShow.Size = New System.Drawing.Size(169, 22)
        Me.MenuItemShow.Text = "ブラウザで表示(&P)"
        '
        'MenuItemHelp
        '
        Me.MenuItemHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemShowHelp, Me.MenuItemVersion, Me.MnuWebSite, Me.MnuZipData, Me.MenuItemReadMe, Me.ToolStripSeparator5, Me.MenuItemRegist})
        Me.MenuItemHelp.Name = "MenuItemHelp"
        Me.MenuItemHelp.Size = New System.Drawing.Size(65, 20)
        Me.MenuItemHelp.Text = "ヘルプ(&H)"
        '
        'MenuItemShowHelp
        '
        Me.MenuItemShowHelp.Image = CType(resources.GetObject("MenuItemShowHelp.Image"), System.Drawing.Image)
        Me.MenuItemShowHelp.Name = "MenuItemShowHelp"
        Me.MenuItemShowHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.MenuItemShowHelp.Size = New System.Drawing.Size(197, 22)
        Me.MenuItemShowHelp.Text = "ヘルプ(&H)..."
        '
        'MenuItemVersion
        '
        Me.MenuItemVersion.Name = "MenuItemVersion"
        Me.MenuItemVersion.Size = New System.Drawing.Size(197, 22)
        Me.MenuItemVersion.Text = "バージョン情報(&A)..."
        '
        'MnuWebSite
        '
        Me.MnuWebSite.Image = CType(resources.GetObject("MnuWebSite.Image"), System.Drawing.Image)
        Me.MnuWebSite.Name = "MnuWebSite"
        Me.MnuWebSite.Size = New System.Drawing.Size(197, 22)
        Me.MnuWebSite.Text = "WebSite(&W)"
        '
        'MnuZipData
        '
        Me.MnuZipData.Image = CType(resources.GetObject("MnuZipData.Image"), System.Drawing.Image)
        Me.MnuZipData.Name = "MnuZipData"
        Me.MnuZipData.Size = New System.Drawing.Size(197, 22)
        Me.MnuZipData.Text = "郵便番号データの更新(&Z)"
        '
        'MenuItemReadMe
        '
        Me.MenuItemReadMe.Name = "MenuItemReadMe"
        Me.MenuItemReadMe.Size = New System.Drawing.Size(197, 22)
        Me.MenuItemReadMe.Text = "ReadMeを開く(&M)..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(194, 6)
        '
        'MenuItemRegist
        '
        Me.MenuItemRegist.Name = "MenuItemRegist"
        Me.MenuItemRegist.Size = New System.Drawing.Size(197, 22)
        Me.MenuItemRegist.Text = "登録(&R)..."
        '
        'MenuItemSelectBrowser
        '
        Me.MenuItemSelectBrowser.Name = "MenuItemSelectBrowser"
        Me.MenuItemSelectBrowser.Size = New System.Drawing.Size(219, 22)
        Me.MenuItemSelectBrowser.Text = "ブラウザの選択(&B)..."
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(592, 418)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.btnDesign)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.btnMake)
        Me.Controls.Add(Me.btnQuit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(600, 450)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "はいぱー宛名ラベル作成 EX [新規]"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
