Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Poznámka: následující procedura je vyžadována Návrhářem Windows Forms
    'Může být upravována v Návrháři Windows Form.  
    'Neupravovat v editoru kódu.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lv = New System.Windows.Forms.ListView()
        Me.imListLv = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.stPath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stStatFiles = New System.Windows.Forms.ToolStripStatusLabel()
        Me.prgBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.lvImage = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.imList = New System.Windows.Forms.ImageList(Me.components)
        Me.tmr = New System.Windows.Forms.Timer(Me.components)
        Me.lblFolderCount = New System.Windows.Forms.Label()
        Me.lblFilesCount = New System.Windows.Forms.Label()
        Me.picPreview = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.cmdPlay = New System.Windows.Forms.Button()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.typ = New System.Windows.Forms.TabControl()
        Me.tabZmensit = New System.Windows.Forms.TabPage()
        Me.cmdProfilDelete = New System.Windows.Forms.Button()
        Me.cmdProfilSave = New System.Windows.Forms.Button()
        Me.cbSizeProc = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbQuality = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbBasSize = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblHJ = New System.Windows.Forms.Label()
        Me.lblVyska = New System.Windows.Forms.Label()
        Me.txtDescH = New System.Windows.Forms.TextBox()
        Me.lblWJ = New System.Windows.Forms.Label()
        Me.lblSirka = New System.Windows.Forms.Label()
        Me.txtDescW = New System.Windows.Forms.TextBox()
        Me.tabOkraj = New System.Windows.Forms.TabPage()
        Me.chkOkraj = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmdColor = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtOkrajWdt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tabDatum = New System.Windows.Forms.TabPage()
        Me.grbPodklad = New System.Windows.Forms.GroupBox()
        Me.chkPodklad = New System.Windows.Forms.CheckBox()
        Me.cmdPodkladBarva = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.grbAlign = New System.Windows.Forms.GroupBox()
        Me.rdTextAlTR = New System.Windows.Forms.RadioButton()
        Me.rdTextAlBR = New System.Windows.Forms.RadioButton()
        Me.rdTextAlTL = New System.Windows.Forms.RadioButton()
        Me.rdTextAlBL = New System.Windows.Forms.RadioButton()
        Me.chkShowTime = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cbTextFormat = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnFontColor = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cbFontSize = New System.Windows.Forms.ComboBox()
        Me.chkCreateDate = New System.Windows.Forms.CheckBox()
        Me.tabRotate = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cbRotate = New System.Windows.Forms.ComboBox()
        Me.chkSetRotate = New System.Windows.Forms.CheckBox()
        Me.ntf = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblInfoCreated = New System.Windows.Forms.Label()
        Me.lblInfoSize = New System.Windows.Forms.Label()
        Me.lblInfoRes = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.LinkLabel()
        Me.lblInfoDim = New System.Windows.Forms.Label()
        Me.clr = New System.Windows.Forms.ColorDialog()
        Me.ToolImage = New System.Windows.Forms.ToolStrip()
        Me.tsRotLeft = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsRotRight = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbLeft = New System.Windows.Forms.ToolStripButton()
        Me.tbRight = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbOpt = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbARNot = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbARBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbARFront = New System.Windows.Forms.ToolStripMenuItem()
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolFile = New System.Windows.Forms.ToolStrip()
        Me.tbOnWdtHgt = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbRefresh = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpOnline = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuProgramEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.typ.SuspendLayout()
        Me.tabZmensit.SuspendLayout()
        Me.tabOkraj.SuspendLayout()
        Me.tabDatum.SuspendLayout()
        Me.grbPodklad.SuspendLayout()
        Me.grbAlign.SuspendLayout()
        Me.tabRotate.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ToolImage.SuspendLayout()
        Me.ToolFile.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lv
        '
        Me.lv.FullRowSelect = True
        Me.lv.LargeImageList = Me.imListLv
        Me.lv.Location = New System.Drawing.Point(10, 27)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(167, 150)
        Me.lv.SmallImageList = Me.imListLv
        Me.lv.TabIndex = 1
        Me.lv.TileSize = New System.Drawing.Size(140, 18)
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Tile
        '
        'imListLv
        '
        Me.imListLv.ImageStream = CType(resources.GetObject("imListLv.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imListLv.TransparentColor = System.Drawing.Color.Black
        Me.imListLv.Images.SetKeyName(0, "111.ico")
        Me.imListLv.Images.SetKeyName(1, "112.ico")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stPath, Me.stStatFiles, Me.prgBar})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 339)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(639, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'stPath
        '
        Me.stPath.AutoSize = False
        Me.stPath.Name = "stPath"
        Me.stPath.Size = New System.Drawing.Size(450, 17)
        Me.stPath.Text = "C:\"
        Me.stPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stStatFiles
        '
        Me.stStatFiles.AutoSize = False
        Me.stStatFiles.Name = "stStatFiles"
        Me.stStatFiles.Size = New System.Drawing.Size(50, 17)
        Me.stStatFiles.Text = "0/0"
        '
        'prgBar
        '
        Me.prgBar.Name = "prgBar"
        Me.prgBar.Size = New System.Drawing.Size(100, 16)
        '
        'lvImage
        '
        Me.lvImage.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvImage.FullRowSelect = True
        Me.lvImage.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvImage.Location = New System.Drawing.Point(10, 183)
        Me.lvImage.MultiSelect = False
        Me.lvImage.Name = "lvImage"
        Me.lvImage.Size = New System.Drawing.Size(167, 137)
        Me.lvImage.TabIndex = 2
        Me.lvImage.TileSize = New System.Drawing.Size(145, 18)
        Me.lvImage.UseCompatibleStateImageBehavior = False
        Me.lvImage.View = System.Windows.Forms.View.Tile
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 102
        '
        'imList
        '
        Me.imList.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.imList.ImageSize = New System.Drawing.Size(16, 16)
        Me.imList.TransparentColor = System.Drawing.Color.Transparent
        '
        'tmr
        '
        Me.tmr.Interval = 1
        '
        'lblFolderCount
        '
        Me.lblFolderCount.AutoSize = True
        Me.lblFolderCount.Location = New System.Drawing.Point(7, 323)
        Me.lblFolderCount.Name = "lblFolderCount"
        Me.lblFolderCount.Size = New System.Drawing.Size(71, 13)
        Me.lblFolderCount.TabIndex = 6
        Me.lblFolderCount.Text = "Žádná složka"
        '
        'lblFilesCount
        '
        Me.lblFilesCount.Location = New System.Drawing.Point(69, 323)
        Me.lblFilesCount.Name = "lblFilesCount"
        Me.lblFilesCount.Size = New System.Drawing.Size(108, 16)
        Me.lblFilesCount.TabIndex = 7
        Me.lblFilesCount.Text = "Žádné soubory"
        Me.lblFilesCount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'picPreview
        '
        Me.picPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreview.Location = New System.Drawing.Point(183, 27)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(200, 150)
        Me.picPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picPreview.TabIndex = 8
        Me.picPreview.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdPrev)
        Me.GroupBox1.Controls.Add(Me.cmdPlay)
        Me.GroupBox1.Controls.Add(Me.lblProgress)
        Me.GroupBox1.Controls.Add(Me.typ)
        Me.GroupBox1.Location = New System.Drawing.Point(389, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 309)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Hromadné grafické úpravy"
        '
        'cmdPrev
        '
        Me.cmdPrev.Location = New System.Drawing.Point(6, 280)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrev.TabIndex = 11
        Me.cmdPrev.Text = "Náhled"
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'cmdPlay
        '
        Me.cmdPlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdPlay.Location = New System.Drawing.Point(159, 280)
        Me.cmdPlay.Name = "cmdPlay"
        Me.cmdPlay.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlay.TabIndex = 12
        Me.cmdPlay.Text = "Spustit"
        Me.cmdPlay.UseVisualStyleBackColor = True
        '
        'lblProgress
        '
        Me.lblProgress.BackColor = System.Drawing.Color.Transparent
        Me.lblProgress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblProgress.Location = New System.Drawing.Point(6, 255)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(228, 25)
        Me.lblProgress.TabIndex = 22
        Me.lblProgress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'typ
        '
        Me.typ.Controls.Add(Me.tabZmensit)
        Me.typ.Controls.Add(Me.tabOkraj)
        Me.typ.Controls.Add(Me.tabDatum)
        Me.typ.Controls.Add(Me.tabRotate)
        Me.typ.Location = New System.Drawing.Point(6, 19)
        Me.typ.Name = "typ"
        Me.typ.SelectedIndex = 0
        Me.typ.Size = New System.Drawing.Size(228, 237)
        Me.typ.TabIndex = 3
        '
        'tabZmensit
        '
        Me.tabZmensit.Controls.Add(Me.cmdProfilDelete)
        Me.tabZmensit.Controls.Add(Me.cmdProfilSave)
        Me.tabZmensit.Controls.Add(Me.cbSizeProc)
        Me.tabZmensit.Controls.Add(Me.Label11)
        Me.tabZmensit.Controls.Add(Me.Label7)
        Me.tabZmensit.Controls.Add(Me.cbQuality)
        Me.tabZmensit.Controls.Add(Me.Label5)
        Me.tabZmensit.Controls.Add(Me.cbBasSize)
        Me.tabZmensit.Controls.Add(Me.Label6)
        Me.tabZmensit.Controls.Add(Me.lblHJ)
        Me.tabZmensit.Controls.Add(Me.lblVyska)
        Me.tabZmensit.Controls.Add(Me.txtDescH)
        Me.tabZmensit.Controls.Add(Me.lblWJ)
        Me.tabZmensit.Controls.Add(Me.lblSirka)
        Me.tabZmensit.Controls.Add(Me.txtDescW)
        Me.tabZmensit.Location = New System.Drawing.Point(4, 22)
        Me.tabZmensit.Name = "tabZmensit"
        Me.tabZmensit.Padding = New System.Windows.Forms.Padding(3)
        Me.tabZmensit.Size = New System.Drawing.Size(220, 211)
        Me.tabZmensit.TabIndex = 0
        Me.tabZmensit.Text = "Zmenšit"
        Me.tabZmensit.UseVisualStyleBackColor = True
        '
        'cmdProfilDelete
        '
        Me.cmdProfilDelete.Enabled = False
        Me.cmdProfilDelete.Location = New System.Drawing.Point(149, 156)
        Me.cmdProfilDelete.Name = "cmdProfilDelete"
        Me.cmdProfilDelete.Size = New System.Drawing.Size(64, 23)
        Me.cmdProfilDelete.TabIndex = 10
        Me.cmdProfilDelete.Text = "Smazat"
        Me.cmdProfilDelete.UseVisualStyleBackColor = True
        '
        'cmdProfilSave
        '
        Me.cmdProfilSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmdProfilSave.Location = New System.Drawing.Point(149, 131)
        Me.cmdProfilSave.Name = "cmdProfilSave"
        Me.cmdProfilSave.Size = New System.Drawing.Size(64, 23)
        Me.cmdProfilSave.TabIndex = 9
        Me.cmdProfilSave.Tag = "create"
        Me.cmdProfilSave.Text = "Uložit"
        Me.cmdProfilSave.UseVisualStyleBackColor = True
        '
        'cbSizeProc
        '
        Me.cbSizeProc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSizeProc.FormattingEnabled = True
        Me.cbSizeProc.Location = New System.Drawing.Point(160, 51)
        Me.cbSizeProc.Name = "cbSizeProc"
        Me.cbSizeProc.Size = New System.Drawing.Size(54, 21)
        Me.cbSizeProc.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 186)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(188, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Obrázky se vytvoří do složky miniatury"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 107)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Kvalita:"
        '
        'cbQuality
        '
        Me.cbQuality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbQuality.FormattingEnabled = True
        Me.cbQuality.Location = New System.Drawing.Point(51, 104)
        Me.cbQuality.Name = "cbQuality"
        Me.cbQuality.Size = New System.Drawing.Size(121, 21)
        Me.cbQuality.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(127, 31)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Velikosti se přizpůsobí podle zadaných rozměrů."
        '
        'cbBasSize
        '
        Me.cbBasSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBasSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbBasSize.FormattingEnabled = True
        Me.cbBasSize.Location = New System.Drawing.Point(6, 25)
        Me.cbBasSize.Name = "cbBasSize"
        Me.cbBasSize.Size = New System.Drawing.Size(208, 21)
        Me.cbBasSize.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Přednastavené velikosti:"
        '
        'lblHJ
        '
        Me.lblHJ.AutoSize = True
        Me.lblHJ.Location = New System.Drawing.Point(115, 81)
        Me.lblHJ.Name = "lblHJ"
        Me.lblHJ.Size = New System.Drawing.Size(18, 13)
        Me.lblHJ.TabIndex = 18
        Me.lblHJ.Text = "px"
        '
        'lblVyska
        '
        Me.lblVyska.AutoSize = True
        Me.lblVyska.Location = New System.Drawing.Point(6, 81)
        Me.lblVyska.Name = "lblVyska"
        Me.lblVyska.Size = New System.Drawing.Size(39, 13)
        Me.lblVyska.TabIndex = 17
        Me.lblVyska.Text = "Výška:"
        '
        'txtDescH
        '
        Me.txtDescH.Location = New System.Drawing.Point(51, 78)
        Me.txtDescH.Name = "txtDescH"
        Me.txtDescH.Size = New System.Drawing.Size(58, 20)
        Me.txtDescH.TabIndex = 6
        '
        'lblWJ
        '
        Me.lblWJ.AutoSize = True
        Me.lblWJ.Location = New System.Drawing.Point(115, 55)
        Me.lblWJ.Name = "lblWJ"
        Me.lblWJ.Size = New System.Drawing.Size(18, 13)
        Me.lblWJ.TabIndex = 15
        Me.lblWJ.Text = "px"
        '
        'lblSirka
        '
        Me.lblSirka.AutoSize = True
        Me.lblSirka.Location = New System.Drawing.Point(6, 55)
        Me.lblSirka.Name = "lblSirka"
        Me.lblSirka.Size = New System.Drawing.Size(37, 13)
        Me.lblSirka.TabIndex = 14
        Me.lblSirka.Text = "Šířka:"
        '
        'txtDescW
        '
        Me.txtDescW.Location = New System.Drawing.Point(51, 52)
        Me.txtDescW.Name = "txtDescW"
        Me.txtDescW.Size = New System.Drawing.Size(58, 20)
        Me.txtDescW.TabIndex = 5
        '
        'tabOkraj
        '
        Me.tabOkraj.Controls.Add(Me.chkOkraj)
        Me.tabOkraj.Controls.Add(Me.Label10)
        Me.tabOkraj.Controls.Add(Me.cmdColor)
        Me.tabOkraj.Controls.Add(Me.Label9)
        Me.tabOkraj.Controls.Add(Me.txtOkrajWdt)
        Me.tabOkraj.Controls.Add(Me.Label8)
        Me.tabOkraj.Location = New System.Drawing.Point(4, 22)
        Me.tabOkraj.Name = "tabOkraj"
        Me.tabOkraj.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOkraj.Size = New System.Drawing.Size(220, 211)
        Me.tabOkraj.TabIndex = 1
        Me.tabOkraj.Text = "Okraj"
        Me.tabOkraj.UseVisualStyleBackColor = True
        '
        'chkOkraj
        '
        Me.chkOkraj.AutoSize = True
        Me.chkOkraj.Location = New System.Drawing.Point(10, 10)
        Me.chkOkraj.Name = "chkOkraj"
        Me.chkOkraj.Size = New System.Drawing.Size(88, 17)
        Me.chkOkraj.TabIndex = 0
        Me.chkOkraj.Text = "Vytvořit okraj"
        Me.chkOkraj.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(144, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "px"
        '
        'cmdColor
        '
        Me.cmdColor.Enabled = False
        Me.cmdColor.Location = New System.Drawing.Point(90, 90)
        Me.cmdColor.Name = "cmdColor"
        Me.cmdColor.Size = New System.Drawing.Size(75, 23)
        Me.cmdColor.TabIndex = 2
        Me.cmdColor.Text = "Změnit"
        Me.cmdColor.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(37, 95)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Barva:"
        '
        'txtOkrajWdt
        '
        Me.txtOkrajWdt.Enabled = False
        Me.txtOkrajWdt.Location = New System.Drawing.Point(90, 64)
        Me.txtOkrajWdt.Name = "txtOkrajWdt"
        Me.txtOkrajWdt.Size = New System.Drawing.Size(48, 20)
        Me.txtOkrajWdt.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(37, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Šířka:"
        '
        'tabDatum
        '
        Me.tabDatum.Controls.Add(Me.grbPodklad)
        Me.tabDatum.Controls.Add(Me.Label13)
        Me.tabDatum.Controls.Add(Me.grbAlign)
        Me.tabDatum.Controls.Add(Me.chkShowTime)
        Me.tabDatum.Controls.Add(Me.Label15)
        Me.tabDatum.Controls.Add(Me.cbTextFormat)
        Me.tabDatum.Controls.Add(Me.Label14)
        Me.tabDatum.Controls.Add(Me.btnFontColor)
        Me.tabDatum.Controls.Add(Me.Label12)
        Me.tabDatum.Controls.Add(Me.cbFontSize)
        Me.tabDatum.Controls.Add(Me.chkCreateDate)
        Me.tabDatum.Location = New System.Drawing.Point(4, 22)
        Me.tabDatum.Name = "tabDatum"
        Me.tabDatum.Size = New System.Drawing.Size(220, 211)
        Me.tabDatum.TabIndex = 2
        Me.tabDatum.Text = "Datum"
        Me.tabDatum.UseVisualStyleBackColor = True
        '
        'grbPodklad
        '
        Me.grbPodklad.Controls.Add(Me.chkPodklad)
        Me.grbPodklad.Controls.Add(Me.cmdPodkladBarva)
        Me.grbPodklad.Location = New System.Drawing.Point(136, 115)
        Me.grbPodklad.Name = "grbPodklad"
        Me.grbPodklad.Size = New System.Drawing.Size(70, 75)
        Me.grbPodklad.TabIndex = 19
        Me.grbPodklad.TabStop = False
        Me.grbPodklad.Text = "Podklad"
        '
        'chkPodklad
        '
        Me.chkPodklad.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkPodklad.AutoSize = True
        Me.chkPodklad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.chkPodklad.Location = New System.Drawing.Point(6, 14)
        Me.chkPodklad.Name = "chkPodklad"
        Me.chkPodklad.Size = New System.Drawing.Size(57, 23)
        Me.chkPodklad.TabIndex = 9
        Me.chkPodklad.Text = "Zapnout"
        Me.chkPodklad.UseVisualStyleBackColor = True
        '
        'cmdPodkladBarva
        '
        Me.cmdPodkladBarva.Location = New System.Drawing.Point(9, 43)
        Me.cmdPodkladBarva.Name = "cmdPodkladBarva"
        Me.cmdPodkladBarva.Size = New System.Drawing.Size(52, 23)
        Me.cmdPodkladBarva.TabIndex = 10
        Me.cmdPodkladBarva.Text = "Barva"
        Me.cmdPodkladBarva.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(22, 66)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 13)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Barva:"
        '
        'grbAlign
        '
        Me.grbAlign.Controls.Add(Me.rdTextAlTR)
        Me.grbAlign.Controls.Add(Me.rdTextAlBR)
        Me.grbAlign.Controls.Add(Me.rdTextAlTL)
        Me.grbAlign.Controls.Add(Me.rdTextAlBL)
        Me.grbAlign.Enabled = False
        Me.grbAlign.Location = New System.Drawing.Point(77, 130)
        Me.grbAlign.Name = "grbAlign"
        Me.grbAlign.Size = New System.Drawing.Size(51, 56)
        Me.grbAlign.TabIndex = 16
        Me.grbAlign.TabStop = False
        '
        'rdTextAlTR
        '
        Me.rdTextAlTR.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdTextAlTR.Location = New System.Drawing.Point(27, 10)
        Me.rdTextAlTR.Name = "rdTextAlTR"
        Me.rdTextAlTR.Size = New System.Drawing.Size(20, 20)
        Me.rdTextAlTR.TabIndex = 6
        Me.rdTextAlTR.UseVisualStyleBackColor = True
        '
        'rdTextAlBR
        '
        Me.rdTextAlBR.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdTextAlBR.Location = New System.Drawing.Point(27, 32)
        Me.rdTextAlBR.Name = "rdTextAlBR"
        Me.rdTextAlBR.Size = New System.Drawing.Size(20, 20)
        Me.rdTextAlBR.TabIndex = 8
        Me.rdTextAlBR.UseVisualStyleBackColor = True
        '
        'rdTextAlTL
        '
        Me.rdTextAlTL.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdTextAlTL.Location = New System.Drawing.Point(5, 10)
        Me.rdTextAlTL.Name = "rdTextAlTL"
        Me.rdTextAlTL.Size = New System.Drawing.Size(20, 20)
        Me.rdTextAlTL.TabIndex = 5
        Me.rdTextAlTL.UseVisualStyleBackColor = True
        '
        'rdTextAlBL
        '
        Me.rdTextAlBL.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdTextAlBL.Location = New System.Drawing.Point(5, 32)
        Me.rdTextAlBL.Name = "rdTextAlBL"
        Me.rdTextAlBL.Size = New System.Drawing.Size(20, 20)
        Me.rdTextAlBL.TabIndex = 7
        Me.rdTextAlBL.UseVisualStyleBackColor = True
        '
        'chkShowTime
        '
        Me.chkShowTime.AutoSize = True
        Me.chkShowTime.Enabled = False
        Me.chkShowTime.Location = New System.Drawing.Point(40, 115)
        Me.chkShowTime.Name = "chkShowTime"
        Me.chkShowTime.Size = New System.Drawing.Size(84, 17)
        Me.chkShowTime.TabIndex = 4
        Me.chkShowTime.Text = "Zobrazit čas"
        Me.chkShowTime.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(18, 93)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 13)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Formát:"
        '
        'cbTextFormat
        '
        Me.cbTextFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTextFormat.Enabled = False
        Me.cbTextFormat.FormattingEnabled = True
        Me.cbTextFormat.Location = New System.Drawing.Point(83, 90)
        Me.cbTextFormat.Name = "cbTextFormat"
        Me.cbTextFormat.Size = New System.Drawing.Size(123, 21)
        Me.cbTextFormat.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(17, 140)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Zarovnání:"
        '
        'btnFontColor
        '
        Me.btnFontColor.Enabled = False
        Me.btnFontColor.Location = New System.Drawing.Point(82, 60)
        Me.btnFontColor.Name = "btnFontColor"
        Me.btnFontColor.Size = New System.Drawing.Size(50, 23)
        Me.btnFontColor.TabIndex = 2
        Me.btnFontColor.Text = "Změnit"
        Me.btnFontColor.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 13)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Velikost:"
        '
        'cbFontSize
        '
        Me.cbFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFontSize.Enabled = False
        Me.cbFontSize.FormattingEnabled = True
        Me.cbFontSize.Location = New System.Drawing.Point(83, 33)
        Me.cbFontSize.Name = "cbFontSize"
        Me.cbFontSize.Size = New System.Drawing.Size(77, 21)
        Me.cbFontSize.TabIndex = 1
        '
        'chkCreateDate
        '
        Me.chkCreateDate.AutoSize = True
        Me.chkCreateDate.Location = New System.Drawing.Point(10, 10)
        Me.chkCreateDate.Name = "chkCreateDate"
        Me.chkCreateDate.Size = New System.Drawing.Size(132, 17)
        Me.chkCreateDate.TabIndex = 0
        Me.chkCreateDate.Text = "Vložit datum vytvoření"
        Me.chkCreateDate.UseVisualStyleBackColor = True
        '
        'tabRotate
        '
        Me.tabRotate.Controls.Add(Me.Label16)
        Me.tabRotate.Controls.Add(Me.cbRotate)
        Me.tabRotate.Controls.Add(Me.chkSetRotate)
        Me.tabRotate.Location = New System.Drawing.Point(4, 22)
        Me.tabRotate.Name = "tabRotate"
        Me.tabRotate.Size = New System.Drawing.Size(220, 211)
        Me.tabRotate.TabIndex = 3
        Me.tabRotate.Text = "Otočení"
        Me.tabRotate.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(17, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 13)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "Otočit o:"
        '
        'cbRotate
        '
        Me.cbRotate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRotate.Enabled = False
        Me.cbRotate.FormattingEnabled = True
        Me.cbRotate.Location = New System.Drawing.Point(70, 33)
        Me.cbRotate.Name = "cbRotate"
        Me.cbRotate.Size = New System.Drawing.Size(101, 21)
        Me.cbRotate.TabIndex = 1
        '
        'chkSetRotate
        '
        Me.chkSetRotate.AutoSize = True
        Me.chkSetRotate.Location = New System.Drawing.Point(10, 10)
        Me.chkSetRotate.Name = "chkSetRotate"
        Me.chkSetRotate.Size = New System.Drawing.Size(106, 17)
        Me.chkSetRotate.TabIndex = 0
        Me.chkSetRotate.Text = "Zapnout otáčení"
        Me.chkSetRotate.UseVisualStyleBackColor = True
        '
        'ntf
        '
        Me.ntf.Text = "NotifyIcon1"
        Me.ntf.Visible = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblInfoCreated)
        Me.GroupBox2.Controls.Add(Me.lblInfoSize)
        Me.GroupBox2.Controls.Add(Me.lblInfoRes)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.lblInfo)
        Me.GroupBox2.Controls.Add(Me.lblInfoDim)
        Me.GroupBox2.Location = New System.Drawing.Point(217, 216)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(166, 120)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Informace o souboru"
        '
        'lblInfoCreated
        '
        Me.lblInfoCreated.AutoSize = True
        Me.lblInfoCreated.Location = New System.Drawing.Point(58, 98)
        Me.lblInfoCreated.Name = "lblInfoCreated"
        Me.lblInfoCreated.Size = New System.Drawing.Size(13, 13)
        Me.lblInfoCreated.TabIndex = 19
        Me.lblInfoCreated.Text = "0"
        '
        'lblInfoSize
        '
        Me.lblInfoSize.AutoSize = True
        Me.lblInfoSize.Location = New System.Drawing.Point(58, 78)
        Me.lblInfoSize.Name = "lblInfoSize"
        Me.lblInfoSize.Size = New System.Drawing.Size(13, 13)
        Me.lblInfoSize.TabIndex = 18
        Me.lblInfoSize.Text = "0"
        '
        'lblInfoRes
        '
        Me.lblInfoRes.AutoSize = True
        Me.lblInfoRes.Location = New System.Drawing.Point(58, 58)
        Me.lblInfoRes.Name = "lblInfoRes"
        Me.lblInfoRes.Size = New System.Drawing.Size(13, 13)
        Me.lblInfoRes.TabIndex = 17
        Me.lblInfoRes.Text = "0"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 98)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 13)
        Me.Label21.TabIndex = 16
        Me.Label21.Text = "Vytvořen:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 78)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 13)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "Velikost:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 58)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, 13)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Rozlišení:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(51, 13)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Rozměry:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(44, 13)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "Soubor:"
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Location = New System.Drawing.Point(56, 18)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(0, 13)
        Me.lblInfo.TabIndex = 11
        '
        'lblInfoDim
        '
        Me.lblInfoDim.AutoSize = True
        Me.lblInfoDim.Location = New System.Drawing.Point(58, 38)
        Me.lblInfoDim.Name = "lblInfoDim"
        Me.lblInfoDim.Size = New System.Drawing.Size(13, 13)
        Me.lblInfoDim.TabIndex = 10
        Me.lblInfoDim.Text = "0"
        '
        'ToolImage
        '
        Me.ToolImage.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolImage.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolImage.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolImage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsRotLeft, Me.ToolStripSeparator1, Me.tsRotRight, Me.ToolStripSeparator4, Me.tbLeft, Me.tbRight, Me.ToolStripSeparator5, Me.tbOpt})
        Me.ToolImage.Location = New System.Drawing.Point(210, 180)
        Me.ToolImage.Name = "ToolImage"
        Me.ToolImage.Size = New System.Drawing.Size(170, 31)
        Me.ToolImage.TabIndex = 12
        Me.ToolImage.Text = "ToolStrip1"
        '
        'tsRotLeft
        '
        Me.tsRotLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsRotLeft.Image = CType(resources.GetObject("tsRotLeft.Image"), System.Drawing.Image)
        Me.tsRotLeft.ImageTransparentColor = System.Drawing.Color.White
        Me.tsRotLeft.Name = "tsRotLeft"
        Me.tsRotLeft.Size = New System.Drawing.Size(28, 28)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tsRotRight
        '
        Me.tsRotRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsRotRight.Image = CType(resources.GetObject("tsRotRight.Image"), System.Drawing.Image)
        Me.tsRotRight.ImageTransparentColor = System.Drawing.Color.White
        Me.tsRotRight.Name = "tsRotRight"
        Me.tsRotRight.Size = New System.Drawing.Size(28, 28)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'tbLeft
        '
        Me.tbLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbLeft.Image = CType(resources.GetObject("tbLeft.Image"), System.Drawing.Image)
        Me.tbLeft.ImageTransparentColor = System.Drawing.Color.White
        Me.tbLeft.Name = "tbLeft"
        Me.tbLeft.Size = New System.Drawing.Size(28, 28)
        Me.tbLeft.Text = "ToolStripButton1"
        '
        'tbRight
        '
        Me.tbRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbRight.Image = CType(resources.GetObject("tbRight.Image"), System.Drawing.Image)
        Me.tbRight.ImageTransparentColor = System.Drawing.Color.White
        Me.tbRight.Name = "tbRight"
        Me.tbRight.Size = New System.Drawing.Size(28, 28)
        Me.tbRight.Text = "ToolStripButton1"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 31)
        '
        'tbOpt
        '
        Me.tbOpt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbOpt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.tbARNot, Me.tbARBack, Me.tbARFront})
        Me.tbOpt.Image = CType(resources.GetObject("tbOpt.Image"), System.Drawing.Image)
        Me.tbOpt.ImageTransparentColor = System.Drawing.Color.White
        Me.tbOpt.Name = "tbOpt"
        Me.tbOpt.Size = New System.Drawing.Size(37, 28)
        Me.tbOpt.Text = "ToolStripDropDownButton1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Enabled = False
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(240, 22)
        Me.ToolStripMenuItem1.Text = "Po rotaci automaticky přesunout"
        '
        'tbARNot
        '
        Me.tbARNot.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbARNot.Name = "tbARNot"
        Me.tbARNot.Size = New System.Drawing.Size(240, 22)
        Me.tbARNot.Text = "    Nedělat nic"
        '
        'tbARBack
        '
        Me.tbARBack.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbARBack.Name = "tbARBack"
        Me.tbARBack.Size = New System.Drawing.Size(240, 22)
        Me.tbARBack.Text = "    Zpět"
        '
        'tbARFront
        '
        Me.tbARFront.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tbARFront.Name = "tbARFront"
        Me.tbARFront.Size = New System.Drawing.Size(240, 22)
        Me.tbARFront.Text = "    Vpřed"
        '
        'ToolFile
        '
        Me.ToolFile.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolFile.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbOnWdtHgt, Me.ToolStripSeparator2, Me.tbRefresh})
        Me.ToolFile.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolFile.Location = New System.Drawing.Point(180, 183)
        Me.ToolFile.Name = "ToolFile"
        Me.ToolFile.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolFile.Size = New System.Drawing.Size(24, 63)
        Me.ToolFile.TabIndex = 13
        Me.ToolFile.Text = "ToolStrip2"
        '
        'tbOnWdtHgt
        '
        Me.tbOnWdtHgt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbOnWdtHgt.Image = CType(resources.GetObject("tbOnWdtHgt.Image"), System.Drawing.Image)
        Me.tbOnWdtHgt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbOnWdtHgt.Name = "tbOnWdtHgt"
        Me.tbOnWdtHgt.Size = New System.Drawing.Size(22, 20)
        Me.tbOnWdtHgt.Text = "Rozdělit soubory na výšku a šířku"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(22, 6)
        '
        'tbRefresh
        '
        Me.tbRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbRefresh.Image = CType(resources.GetObject("tbRefresh.Image"), System.Drawing.Image)
        Me.tbRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbRefresh.Name = "tbRefresh"
        Me.tbRefresh.Size = New System.Drawing.Size(22, 20)
        Me.tbRefresh.Text = "Obnovit"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.mnuProgramEnd})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(639, 24)
        Me.MenuStrip1.TabIndex = 15
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuHelp
        '
        Me.mnuHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpOnline, Me.ToolStripSeparator3, Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(68, 20)
        Me.mnuHelp.Text = "&Nápověda"
        '
        'mnuHelpOnline
        '
        Me.mnuHelpOnline.Name = "mnuHelpOnline"
        Me.mnuHelpOnline.Size = New System.Drawing.Size(166, 22)
        Me.mnuHelpOnline.Text = "Online &nápověda"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(163, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(166, 22)
        Me.mnuHelpAbout.Text = "&O Programu"
        '
        'mnuProgramEnd
        '
        Me.mnuProgramEnd.Name = "mnuProgramEnd"
        Me.mnuProgramEnd.Size = New System.Drawing.Size(54, 20)
        Me.mnuProgramEnd.Text = "Ukončit"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(639, 361)
        Me.Controls.Add(Me.ToolFile)
        Me.Controls.Add(Me.ToolImage)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.picPreview)
        Me.Controls.Add(Me.lblFolderCount)
        Me.Controls.Add(Me.lvImage)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lv)
        Me.Controls.Add(Me.lblFilesCount)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.typ.ResumeLayout(False)
        Me.tabZmensit.ResumeLayout(False)
        Me.tabZmensit.PerformLayout()
        Me.tabOkraj.ResumeLayout(False)
        Me.tabOkraj.PerformLayout()
        Me.tabDatum.ResumeLayout(False)
        Me.tabDatum.PerformLayout()
        Me.grbPodklad.ResumeLayout(False)
        Me.grbPodklad.PerformLayout()
        Me.grbAlign.ResumeLayout(False)
        Me.tabRotate.ResumeLayout(False)
        Me.tabRotate.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ToolImage.ResumeLayout(False)
        Me.ToolImage.PerformLayout()
        Me.ToolFile.ResumeLayout(False)
        Me.ToolFile.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
