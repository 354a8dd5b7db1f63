Partial Class frmPile
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPile))
        Me.lblSoilLayers = New System.Windows.Forms.Label()
        Me.cmbShaftInstallType = New System.Windows.Forms.ComboBox()
        Me.SeventhLabel = New System.Windows.Forms.Label()
        Me.txtShaftEs = New System.Windows.Forms.TextBox()
        Me.SixthLabel = New System.Windows.Forms.Label()
        Me.cmbMaterial = New System.Windows.Forms.ComboBox()
        Me.FourthLabel = New System.Windows.Forms.Label()
        Me.txtShaftUnitWeight = New System.Windows.Forms.TextBox()
        Me.FifthLabel = New System.Windows.Forms.Label()
        Me.txtBellRatio = New System.Windows.Forms.TextBox()
        Me.chkBell = New System.Windows.Forms.CheckBox()
        Me.txtDia_Top = New System.Windows.Forms.TextBox()
        Me.ThirdLabel = New System.Windows.Forms.Label()
        Me.SecondLabel = New System.Windows.Forms.Label()
        Me.txtDia_Bottom = New System.Windows.Forms.TextBox()
        Me.txtGWT = New System.Windows.Forms.TextBox()
        Me.chkGWT = New System.Windows.Forms.CheckBox()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.FirstTabPage = New System.Windows.Forms.TabPage()
        Me.ContactLink = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PileGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.ResetLabel = New System.Windows.Forms.Label()
        Me.HeightLabel = New System.Windows.Forms.Label()
        Me.TypeLabel = New System.Windows.Forms.Label()
        Me.PileValueLabel = New System.Windows.Forms.Label()
        Me.PileNameLabel = New System.Windows.Forms.Label()
        Me.PileTitleLabel = New System.Windows.Forms.Label()
        Me.PrintLabel = New System.Windows.Forms.Label()
        Me.VolumeLabel = New System.Windows.Forms.Label()
        Me.LevelLabel = New System.Windows.Forms.Label()
        Me.LevelTrackBar = New System.Windows.Forms.TrackBar()
        Me.TypeSelector = New System.Windows.Forms.ComboBox()
        Me.CountLabel = New System.Windows.Forms.Label()
        Me.TotalLabel = New System.Windows.Forms.Label()
        Me.PileValueBox = New System.Windows.Forms.TextBox()
        Me.PileNameBox = New System.Windows.Forms.TextBox()
        Me.PileSelector = New System.Windows.Forms.ComboBox()
        Me.PileGroup = New System.Windows.Forms.GroupBox()
        Me.DensityLabel = New System.Windows.Forms.Label()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.UnitLabel = New System.Windows.Forms.Label()
        Me.WeightLabel = New System.Windows.Forms.Label()
        Me.IconList = New System.Windows.Forms.ImageList(Me._components)
        Me.PileComboBox = New System.Windows.Forms.ComboBox()
        Me.FirstLabel2 = New System.Windows.Forms.Label()
        Me.TenthLabel2 = New System.Windows.Forms.Label()
        Me.EleventhLabel2 = New System.Windows.Forms.Label()
        Me.txtFSs = New System.Windows.Forms.TextBox()
        Me.EleventhLabel = New System.Windows.Forms.Label()
        Me.chkLimitEnd = New System.Windows.Forms.CheckBox()
        Me.txtFSb = New System.Windows.Forms.TextBox()
        Me.chkLimitSkin = New System.Windows.Forms.CheckBox()
        Me.TwelfthLabel = New System.Windows.Forms.Label()
        Me.cmbAnalysisMethod = New System.Windows.Forms.ComboBox()
        Me.FirstTabPage2 = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtt = New System.Windows.Forms.TextBox()
        Me.chkIsPipe = New System.Windows.Forms.CheckBox()
        Me.SixthLabel2 = New System.Windows.Forms.Label()
        Me.txtLsteps = New System.Windows.Forms.TextBox()
        Me.TenthLabel = New System.Windows.Forms.Label()
        Me.SecondLabel2 = New System.Windows.Forms.Label()
        Me.txtLmin = New System.Windows.Forms.TextBox()
        Me.EighthLabel = New System.Windows.Forms.Label()
        Me.txtLmax = New System.Windows.Forms.TextBox()
        Me.NinthLabel = New System.Windows.Forms.Label()
        Me.SeventhLabel2 = New System.Windows.Forms.Label()
        Me.EighthLabel2 = New System.Windows.Forms.Label()
        Me.NinthLabel2 = New System.Windows.Forms.Label()
        Me.FifthLabel2 = New System.Windows.Forms.Label()
        Me.txtMaximumSettlement = New System.Windows.Forms.TextBox()
        Me.ThirdLabel2 = New System.Windows.Forms.Label()
        Me.txtMinimumCapacity = New System.Windows.Forms.TextBox()
        Me.txtMaximumStructuralCapacity = New System.Windows.Forms.TextBox()
        Me.FourthLabel2 = New System.Windows.Forms.Label()
        Me.ThirdStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FirstStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SecondStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MainMenuBar = New System.Windows.Forms.MenuStrip()
        Me.FirstMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThirdMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FourthMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.FifthMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SixthMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SeventhMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FourthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.EighthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FifthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.NinthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TenthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThirdMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FourthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferencesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreferencesSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SkinMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FifthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SixthMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LookupMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HomePageMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TutorialVideosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LanguageMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AppleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlatformSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SupportContactMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FeedbackMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FeedbackSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SecondMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageTabControl = New System.Windows.Forms.TabControl()
        Me.SecondTabPage = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FourthTabPage = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SecondTabControl = New System.Windows.Forms.TabControl()
        Me.ThirdTabPage = New System.Windows.Forms.TabPage()
        Me.TwelfthLabel2 = New System.Windows.Forms.Label()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolbarLabel = New System.Windows.Forms.ToolStripLabel()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.StatusMessageLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusPositionLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusTimeLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.HelpLink = New System.Windows.Forms.LinkLabel()
        Me.PictureBox = New System.Windows.Forms.PictureBox()
        Me.MainTabControl.SuspendLayout()
        Me.FirstTabPage.SuspendLayout()
        CType(Me.PileGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.LevelTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PileGroup.SuspendLayout()
        Me.FirstTabPage2.SuspendLayout()
        Me.MainMenuBar.SuspendLayout()
        Me.PageTabControl.SuspendLayout()
        Me.SecondTabPage.SuspendLayout()
        Me.FourthTabPage.SuspendLayout()
        Me.SecondTabControl.SuspendLayout()
        Me.ThirdTabPage.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'lblSoilLayers
        Me.lblSoilLayers.AutoSize = True
        Me.lblSoilLayers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSoilLayers.Location = New System.Drawing.Point(2, 13)
        Me.lblSoilLayers.Name = "lblSchema"
        Me.lblSoilLayers.Size = New System.Drawing.Size(192, 13)
        Me.lblSoilLayers.TabIndex = 0
        Me.lblSoilLayers.Text = "Nom du schéma pris dans la définition"
        'cmbShaftInstallType
        Me.cmbShaftInstallType.BackColor = System.Drawing.Color.White
        Me.cmbShaftInstallType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShaftInstallType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbShaftInstallType.FormattingEnabled = True
        Me.cmbShaftInstallType.Items.AddRange(New Object() {"Fonçage", "Percussion"})
        Me.cmbShaftInstallType.Location = New System.Drawing.Point(151, 33)
        Me.cmbShaftInstallType.Name = "cbSchema"
        Me.cmbShaftInstallType.Size = New System.Drawing.Size(121, 21)
        Me.cmbShaftInstallType.TabIndex = 1
        'SeventhLabel
        Me.SeventhLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SeventhLabel.Location = New System.Drawing.Point(10, 36)
        Me.SeventhLabel.Name = "lblTypePile"
        Me.SeventhLabel.Size = New System.Drawing.Size(140, 13)
        Me.SeventhLabel.TabIndex = 16
        Me.SeventhLabel.Text = "Schéma de pile de fondation"
        Me.SeventhLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtShaftEs
        Me.txtShaftEs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtShaftEs.Location = New System.Drawing.Point(151, 129)
        Me.txtShaftEs.Name = "txtDiametre"
        Me.txtShaftEs.Size = New System.Drawing.Size(51, 20)
        Me.txtShaftEs.TabIndex = 4
        'SixthLabel
        Me.SixthLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SixthLabel.Location = New System.Drawing.Point(10, 132)
        Me.SixthLabel.Name = "lblLongP"
        Me.SixthLabel.Size = New System.Drawing.Size(140, 13)
        Me.SixthLabel.TabIndex = 13
        Me.SixthLabel.Text = "Longueur de la pile (m)"
        Me.SixthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbMaterial
        Me.cmbMaterial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaterial.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbMaterial.FormattingEnabled = True
        Me.cmbMaterial.Items.AddRange(New Object() {"0%", "10%", "20%"})
        Me.cmbMaterial.Location = New System.Drawing.Point(151, 65)
        Me.cmbMaterial.Name = "cbLongP"
        Me.cmbMaterial.Size = New System.Drawing.Size(121, 21)
        Me.cmbMaterial.TabIndex = 2
        'FourthLabel
        Me.FourthLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FourthLabel.Location = New System.Drawing.Point(10, 68)
        Me.FourthLabel.Name = "lblMethode"
        Me.FourthLabel.Size = New System.Drawing.Size(140, 13)
        Me.FourthLabel.TabIndex = 10
        Me.FourthLabel.Text = "Longueur de pile en porte-à-faux"
        Me.FourthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtShaftUnitWeight
        Me.txtShaftUnitWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtShaftUnitWeight.Location = New System.Drawing.Point(151, 98)
        Me.txtShaftUnitWeight.Name = "txtQNref"
        Me.txtShaftUnitWeight.Size = New System.Drawing.Size(51, 20)
        Me.txtShaftUnitWeight.TabIndex = 3
        'FifthLabel
        Me.FifthLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FifthLabel.Location = New System.Drawing.Point(10, 101)
        Me.FifthLabel.Name = "lblFsref"
        Me.FifthLabel.Size = New System.Drawing.Size(140, 13)
        Me.FifthLabel.TabIndex = 11
        Me.FifthLabel.Text = "qN (MPa)"
        Me.FifthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtBellRatio
        Me.txtBellRatio.BackColor = System.Drawing.Color.White
        Me.txtBellRatio.Enabled = False
        Me.txtBellRatio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtBellRatio.Location = New System.Drawing.Point(251, 174)
        Me.txtBellRatio.Name = "txtFSref"
        Me.txtBellRatio.Size = New System.Drawing.Size(43, 20)
        Me.txtBellRatio.TabIndex = 9
        Me.txtBellRatio.Text = "1.4"
        'chkBell
        Me.chkBell.AutoSize = True
        Me.chkBell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkBell.Location = New System.Drawing.Point(7, 177)
        Me.chkBell.Name = "cbActive"
        Me.chkBell.Size = New System.Drawing.Size(241, 17)
        Me.chkBell.TabIndex = 8
        Me.chkBell.Text = "Ajuster la capacité limite pour atteindre ce facteur"
        Me.chkBell.UseVisualStyleBackColor = True
        'txtDia_Top
        Me.txtDia_Top.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtDia_Top.Location = New System.Drawing.Point(73, 31)
        Me.txtDia_Top.Name = "txtAlphaMini"
        Me.txtDia_Top.Size = New System.Drawing.Size(43, 20)
        Me.txtDia_Top.TabIndex = 1
        'ThirdLabel
        Me.ThirdLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ThirdLabel.Location = New System.Drawing.Point(4, 33)
        Me.ThirdLabel.Name = "lblAlphaMini"
        Me.ThirdLabel.Size = New System.Drawing.Size(69, 14)
        Me.ThirdLabel.TabIndex = 4
        Me.ThirdLabel.Text = "Alpha Min"
        Me.ThirdLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'SecondLabel
        Me.SecondLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SecondLabel.Location = New System.Drawing.Point(182, 33)
        Me.SecondLabel.Name = "lblQsref"
        Me.SecondLabel.Size = New System.Drawing.Size(69, 14)
        Me.SecondLabel.TabIndex = 6
        Me.SecondLabel.Text = "qSU (MPa)"
        Me.SecondLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtDia_Bottom
        Me.txtDia_Bottom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtDia_Bottom.Location = New System.Drawing.Point(251, 31)
        Me.txtDia_Bottom.Name = "txtQSU"
        Me.txtDia_Bottom.Size = New System.Drawing.Size(43, 20)
        Me.txtDia_Bottom.TabIndex = 2
        'txtGWT
        Me.txtGWT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGWT.BackColor = System.Drawing.Color.White
        Me.txtGWT.Enabled = False
        Me.txtGWT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtGWT.Location = New System.Drawing.Point(547, 5)
        Me.txtGWT.Name = "txtFactSM"
        Me.txtGWT.Size = New System.Drawing.Size(43, 20)
        Me.txtGWT.TabIndex = 3
        'chkGWT
        Me.chkGWT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkGWT.AutoSize = True
        Me.chkGWT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkGWT.Location = New System.Drawing.Point(413, 7)
        Me.chkGWT.Name = "cbSMPressiometrique"
        Me.chkGWT.Size = New System.Drawing.Size(136, 17)
        Me.chkGWT.TabIndex = 2
        Me.chkGWT.Text = "Fact. Selon pressiométrie"
        Me.chkGWT.UseVisualStyleBackColor = True
        'MainTabControl
        Me.MainTabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainTabControl.Controls.Add(Me.FirstTabPage)
        Me.MainTabControl.HotTrack = True
        Me.MainTabControl.ImageList = Me.IconList
        Me.MainTabControl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MainTabControl.Location = New System.Drawing.Point(4, 55)
        Me.MainTabControl.Multiline = True
        Me.MainTabControl.Name = "tbDefinition"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(926, 286)
        Me.MainTabControl.TabIndex = 5
        'FirstTabPage
        Me.FirstTabPage.Controls.Add(Me.ContactLink)
        Me.FirstTabPage.Controls.Add(Me.Label6)
        Me.FirstTabPage.Controls.Add(Me.lblSoilLayers)
        Me.FirstTabPage.Controls.Add(Me.txtGWT)
        Me.FirstTabPage.Controls.Add(Me.Button1)
        Me.FirstTabPage.Controls.Add(Me.chkGWT)
        Me.FirstTabPage.Controls.Add(Me.PileGrid)
        Me.FirstTabPage.Controls.Add(Me.GroupBox1)
        Me.FirstTabPage.Controls.Add(Me.PileGroup)
        Me.FirstTabPage.ImageIndex = 0
        Me.FirstTabPage.Location = New System.Drawing.Point(4, 23)
        Me.FirstTabPage.Name = "tpPileRef"
        Me.FirstTabPage.Size = New System.Drawing.Size(918, 259)
        Me.FirstTabPage.TabIndex = 3
        Me.FirstTabPage.Text = "Paramètres de définition"
        Me.FirstTabPage.UseVisualStyleBackColor = True
        'ContactLink
        Me.ContactLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ContactLink.Image = My.Resources.Resources.InlineHelp
        Me.ContactLink.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ContactLink.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ContactLink.LinkArea = New System.Windows.Forms.LinkArea(6, 61)
        Me.ContactLink.Location = New System.Drawing.Point(5, 234)
        Me.ContactLink.Name = "llblManual"
        Me.ContactLink.Size = New System.Drawing.Size(330, 17)
        Me.ContactLink.TabIndex = 117
        Me.ContactLink.TabStop = True
        Me.ContactLink.Text = "Données non comprises entre les plages de valeur recommandées"
        Me.ContactLink.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ContactLink.UseCompatibleTextRendering = True
        'Label6
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Image = My.Resources.Resources.icon_Water
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(591, 6)
        Me.Label6.Name = "Label2"
        Me.Label6.Size = New System.Drawing.Size(20, 19)
        Me.Label6.TabIndex = 99
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Button1
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = My.Resources.Resources.Delete
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(512, 230)
        Me.Button1.Name = "btnDeleteRows"
        Me.Button1.Size = New System.Drawing.Size(99, 24)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Supprimer"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        'PileGrid
        Me.PileGrid.AllowAddNew = True
        Me.PileGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PileGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        Me.PileGrid.CausesValidation = False
        Me.PileGrid.ColumnInfo = resources.GetString("GrdDefinition.ColumnInfo")
        Me.PileGrid.EditOptions = CType(126, C1.Win.C1FlexGrid.EditFlags)
        Me.PileGrid.ExtendLastCol = True
        Me.PileGrid.Location = New System.Drawing.Point(5, 31)
        Me.PileGrid.Name = "GrdDefinition"
        Me.PileGrid.NewRowWatermark = ""
        Me.PileGrid.Rows.Count = 3
        Me.PileGrid.Rows.DefaultSize = 17
        Me.PileGrid.Rows.MinSize = 26
        Me.PileGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.PileGrid.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.AlwaysVisible
        Me.PileGrid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.PileGrid.Size = New System.Drawing.Size(606, 196)
        Me.PileGrid.StyleInfo = resources.GetString("GrdDefinition.StyleInfo")
        Me.PileGrid.TabIndex = 1
        Me.PileGrid.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2007Blue
        'GroupBox1
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.HintLabel)
        Me.GroupBox1.Controls.Add(Me.ResetLabel)
        Me.GroupBox1.Controls.Add(Me.HeightLabel)
        Me.GroupBox1.Controls.Add(Me.TypeLabel)
        Me.GroupBox1.Controls.Add(Me.PileValueLabel)
        Me.GroupBox1.Controls.Add(Me.PileNameLabel)
        Me.GroupBox1.Controls.Add(Me.PileTitleLabel)
        Me.GroupBox1.Controls.Add(Me.PrintLabel)
        Me.GroupBox1.Controls.Add(Me.VolumeLabel)
        Me.GroupBox1.Controls.Add(Me.LevelLabel)
        Me.GroupBox1.Controls.Add(Me.LevelTrackBar)
        Me.GroupBox1.Controls.Add(Me.TypeSelector)
        Me.GroupBox1.Controls.Add(Me.CountLabel)
        Me.GroupBox1.Controls.Add(Me.TotalLabel)
        Me.GroupBox1.Controls.Add(Me.PileValueBox)
        Me.GroupBox1.Controls.Add(Me.PileNameBox)
        Me.GroupBox1.Controls.Add(Me.PileSelector)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(617, 4)
        Me.GroupBox1.Name = "GroupBox3"
        Me.GroupBox1.Size = New System.Drawing.Size(292, 246)
        Me.GroupBox1.TabIndex = 100
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Paramètres K-Sol"
        'HintLabel
        Me.HintLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HintLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HintLabel.ForeColor = System.Drawing.Color.DimGray
        Me.HintLabel.Image = My.Resources.Resources.InlineHelp
        Me.HintLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.HintLabel.Location = New System.Drawing.Point(273, 142)
        Me.HintLabel.Name = "Label25"
        Me.HintLabel.Size = New System.Drawing.Size(16, 16)
        Me.HintLabel.TabIndex = 101
        Me.HintLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'ResetLabel
        Me.ResetLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetLabel.ForeColor = System.Drawing.Color.DimGray
        Me.ResetLabel.Image = My.Resources.Resources.InlineHelp
        Me.ResetLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ResetLabel.Location = New System.Drawing.Point(273, 54)
        Me.ResetLabel.Name = "Label26"
        Me.ResetLabel.Size = New System.Drawing.Size(16, 16)
        Me.ResetLabel.TabIndex = 100
        Me.ResetLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'HeightLabel
        Me.HeightLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.HeightLabel.Location = New System.Drawing.Point(22, 141)
        Me.HeightLabel.Name = "Label27"
        Me.HeightLabel.Size = New System.Drawing.Size(107, 14)
        Me.HeightLabel.TabIndex = 29
        Me.HeightLabel.Text = "Ampleur de Khs (MN/m3)"
        Me.HeightLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TypeLabel
        Me.TypeLabel.BackColor = System.Drawing.Color.Transparent
        Me.TypeLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TypeLabel.Location = New System.Drawing.Point(22, 54)
        Me.TypeLabel.Name = "Label35"
        Me.TypeLabel.Size = New System.Drawing.Size(107, 13)
        Me.TypeLabel.TabIndex = 28
        Me.TypeLabel.Text = "Coefficient réaction du sol"
        Me.TypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'PileValueLabel
        Me.PileValueLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PileValueLabel.Location = New System.Drawing.Point(22, 111)
        Me.PileValueLabel.Name = "Label36"
        Me.PileValueLabel.Size = New System.Drawing.Size(107, 14)
        Me.PileValueLabel.TabIndex = 24
        Me.PileValueLabel.Text = "Longueur g (m)"
        Me.PileValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'PileNameLabel
        Me.PileNameLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PileNameLabel.Location = New System.Drawing.Point(22, 82)
        Me.PileNameLabel.Name = "Label37"
        Me.PileNameLabel.Size = New System.Drawing.Size(107, 14)
        Me.PileNameLabel.TabIndex = 22
        Me.PileNameLabel.Text = "Longueur de battage (m)"
        Me.PileNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'PileTitleLabel
        Me.PileTitleLabel.BackColor = System.Drawing.Color.Transparent
        Me.PileTitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PileTitleLabel.Location = New System.Drawing.Point(22, 25)
        Me.PileTitleLabel.Name = "Label38"
        Me.PileTitleLabel.Size = New System.Drawing.Size(107, 13)
        Me.PileTitleLabel.TabIndex = 20
        Me.PileTitleLabel.Text = "Schéma de résistance"
        Me.PileTitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'PrintLabel
        Me.PrintLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PrintLabel.ForeColor = System.Drawing.Color.DimGray
        Me.PrintLabel.Image = My.Resources.Resources.InlineHelp
        Me.PrintLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PrintLabel.Location = New System.Drawing.Point(273, 25)
        Me.PrintLabel.Name = "Label39"
        Me.PrintLabel.Size = New System.Drawing.Size(16, 16)
        Me.PrintLabel.TabIndex = 99
        Me.PrintLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'VolumeLabel
        Me.VolumeLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VolumeLabel.BackColor = System.Drawing.Color.Transparent
        Me.VolumeLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VolumeLabel.Image = My.Resources.Resources.LineDevider
        Me.VolumeLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VolumeLabel.Location = New System.Drawing.Point(10, 171)
        Me.VolumeLabel.Name = "Label40"
        Me.VolumeLabel.Size = New System.Drawing.Size(271, 3)
        Me.VolumeLabel.TabIndex = 32
        Me.VolumeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'LevelLabel
        Me.LevelLabel.AutoSize = True
        Me.LevelLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LevelLabel.Location = New System.Drawing.Point(256, 142)
        Me.LevelLabel.Name = "Label41"
        Me.LevelLabel.Size = New System.Drawing.Size(13, 13)
        Me.LevelLabel.TabIndex = 31
        Me.LevelLabel.Text = "%"
        Me.LevelLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'LevelTrackBar
        Me.LevelTrackBar.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LevelTrackBar.LargeChange = 1
        Me.LevelTrackBar.Location = New System.Drawing.Point(124, 138)
        Me.LevelTrackBar.Margin = New System.Windows.Forms.Padding(0)
        Me.LevelTrackBar.Maximum = 90
        Me.LevelTrackBar.Minimum = 50
        Me.LevelTrackBar.Name = "TBarKS"
        Me.LevelTrackBar.Size = New System.Drawing.Size(130, 45)
        Me.LevelTrackBar.SmallChange = 2
        Me.LevelTrackBar.TabIndex = 4
        Me.LevelTrackBar.TickFrequency = 5
        Me.LevelTrackBar.Value = 75
        'TypeSelector
        Me.TypeSelector.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TypeSelector.BackColor = System.Drawing.Color.White
        Me.TypeSelector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TypeSelector.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TypeSelector.FormattingEnabled = True
        Me.TypeSelector.Items.AddRange(New Object() {"Cu en vrac et Cu en semelle", "Cu en vrac", "Cu en semelles", "qc", "pl"})
        Me.TypeSelector.Location = New System.Drawing.Point(135, 51)
        Me.TypeSelector.Name = "cbU"
        Me.TypeSelector.Size = New System.Drawing.Size(134, 21)
        Me.TypeSelector.TabIndex = 1
        'CountLabel
        Me.CountLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.CountLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CountLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CountLabel.Location = New System.Drawing.Point(18, 226)
        Me.CountLabel.Name = "Label44"
        Me.CountLabel.Size = New System.Drawing.Size(268, 14)
        Me.CountLabel.TabIndex = 6
        Me.CountLabel.Text = "Report write message here!"
        Me.CountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TotalLabel
        Me.TotalLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TotalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TotalLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TotalLabel.Location = New System.Drawing.Point(11, 205)
        Me.TotalLabel.Name = "Label45"
        Me.TotalLabel.Size = New System.Drawing.Size(120, 14)
        Me.TotalLabel.TabIndex = 5
        Me.TotalLabel.Text = "For Information"
        Me.TotalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'PileValueBox
        Me.PileValueBox.BackColor = System.Drawing.Color.White
        Me.PileValueBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PileValueBox.Location = New System.Drawing.Point(135, 108)
        Me.PileValueBox.Name = "txtR"
        Me.PileValueBox.Size = New System.Drawing.Size(43, 20)
        Me.PileValueBox.TabIndex = 3
        Me.PileValueBox.Text = "1.4"
        'PileNameBox
        Me.PileNameBox.BackColor = System.Drawing.Color.White
        Me.PileNameBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PileNameBox.Location = New System.Drawing.Point(135, 80)
        Me.PileNameBox.Name = "txtC"
        Me.PileNameBox.Size = New System.Drawing.Size(43, 20)
        Me.PileNameBox.TabIndex = 2
        'PileSelector
        Me.PileSelector.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PileSelector.BackColor = System.Drawing.Color.White
        Me.PileSelector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PileSelector.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PileSelector.FormattingEnabled = True
        Me.PileSelector.Items.AddRange(New Object() {StringTable.StringLookup.GetString(3786), StringTable.StringLookup.GetString(3806), StringTable.StringLookup.GetString(3832), StringTable.StringLookup.GetString(3864)})
        Me.PileSelector.Location = New System.Drawing.Point(135, 22)
        Me.PileSelector.Name = "cbMeth"
        Me.PileSelector.Size = New System.Drawing.Size(134, 21)
        Me.PileSelector.TabIndex = 0
        'PileGroup
        Me.PileGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PileGroup.Controls.Add(Me.DensityLabel)
        Me.PileGroup.Controls.Add(Me.InfoLabel)
        Me.PileGroup.Controls.Add(Me.UnitLabel)
        Me.PileGroup.Controls.Add(Me.WeightLabel)
        Me.PileGroup.ForeColor = System.Drawing.Color.Green
        Me.PileGroup.Location = New System.Drawing.Point(617, 4)
        Me.PileGroup.Name = "GroupBox2"
        Me.PileGroup.Size = New System.Drawing.Size(292, 246)
        Me.PileGroup.TabIndex = 101
        Me.PileGroup.TabStop = False
        Me.PileGroup.Text = "Paramètres Givé"
        'DensityLabel
        Me.DensityLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DensityLabel.BackColor = System.Drawing.Color.Transparent
        Me.DensityLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DensityLabel.Image = My.Resources.Resources.LineDevider
        Me.DensityLabel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DensityLabel.Location = New System.Drawing.Point(11, 168)
        Me.DensityLabel.Name = "Label18"
        Me.DensityLabel.Size = New System.Drawing.Size(271, 3)
        Me.DensityLabel.TabIndex = 33
        Me.DensityLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'InfoLabel
        Me.InfoLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.InfoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.InfoLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.InfoLabel.Location = New System.Drawing.Point(18, 226)
        Me.InfoLabel.Name = "Label19"
        Me.InfoLabel.Size = New System.Drawing.Size(268, 14)
        Me.InfoLabel.TabIndex = 26
        Me.InfoLabel.Text = "Report write message here!"
        Me.InfoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'UnitLabel
        Me.UnitLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UnitLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.UnitLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.UnitLabel.Location = New System.Drawing.Point(11, 205)
        Me.UnitLabel.Name = "Label20"
        Me.UnitLabel.Size = New System.Drawing.Size(120, 14)
        Me.UnitLabel.TabIndex = 25
        Me.UnitLabel.Text = "For Information"
        Me.UnitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'WeightLabel
        Me.WeightLabel.AutoSize = True
        Me.WeightLabel.BackColor = System.Drawing.Color.Transparent
        Me.WeightLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.WeightLabel.Location = New System.Drawing.Point(11, 25)
        Me.WeightLabel.Name = "Label21"
        Me.WeightLabel.Size = New System.Drawing.Size(156, 13)
        Me.WeightLabel.TabIndex = 20
        Me.WeightLabel.Text = "Schéma pour le frottement latéral"
        Me.WeightLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'IconList
        Me.IconList.ImageStream = CType(resources.GetObject("imlIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconList.Images.SetKeyName(0, "ico_33.ico")
        'PileComboBox
        Me.PileComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PileComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PileComboBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PileComboBox.FormattingEnabled = True
        Me.PileComboBox.Items.AddRange(New Object() {"Cu en vrac et Cu en semelle", "Cu en vrac"})
        Me.PileComboBox.Location = New System.Drawing.Point(233, 36)
        Me.PileComboBox.Name = "txtCu"
        Me.PileComboBox.Size = New System.Drawing.Size(96, 21)
        Me.PileComboBox.TabIndex = 1
        'FirstLabel2
        Me.FirstLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FirstLabel2.BackColor = System.Drawing.Color.Transparent
        Me.FirstLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FirstLabel2.Location = New System.Drawing.Point(9, 39)
        Me.FirstLabel2.Name = "lblCu"
        Me.FirstLabel2.Size = New System.Drawing.Size(223, 13)
        Me.FirstLabel2.TabIndex = 18
        Me.FirstLabel2.Text = "Tension admissible"
        Me.FirstLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TenthLabel2
        Me.TenthLabel2.AutoSize = True
        Me.TenthLabel2.BackColor = System.Drawing.Color.Transparent
        Me.TenthLabel2.ForeColor = System.Drawing.Color.Black
        Me.TenthLabel2.Location = New System.Drawing.Point(6, 137)
        Me.TenthLabel2.Name = "lblQst"
        Me.TenthLabel2.Size = New System.Drawing.Size(75, 13)
        Me.TenthLabel2.TabIndex = 18
        Me.TenthLabel2.Text = "Type de Sol"
        'EleventhLabel2
        Me.EleventhLabel2.BackColor = System.Drawing.Color.Transparent
        Me.EleventhLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EleventhLabel2.Location = New System.Drawing.Point(3, 12)
        Me.EleventhLabel2.Name = "Label34"
        Me.EleventhLabel2.Size = New System.Drawing.Size(229, 13)
        Me.EleventhLabel2.TabIndex = 17
        Me.EleventhLabel2.Text = "Méthode de calcul avec la résistance de pointe"
        Me.EleventhLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtFSs
        Me.txtFSs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFSs.Location = New System.Drawing.Point(233, 190)
        Me.txtFSs.Name = "txtGamaPile"
        Me.txtFSs.Size = New System.Drawing.Size(43, 20)
        Me.txtFSs.TabIndex = 5
        Me.txtFSs.Text = "24"
        'EleventhLabel
        Me.EleventhLabel.BackColor = System.Drawing.Color.Transparent
        Me.EleventhLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EleventhLabel.Location = New System.Drawing.Point(120, 193)
        Me.EleventhLabel.Name = "Label28"
        Me.EleventhLabel.Size = New System.Drawing.Size(110, 13)
        Me.EleventhLabel.TabIndex = 4
        Me.EleventhLabel.Text = "Poids volumique (kN/m3)"
        Me.EleventhLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'chkLimitEnd
        Me.chkLimitEnd.AutoSize = True
        Me.chkLimitEnd.BackColor = System.Drawing.Color.Transparent
        Me.chkLimitEnd.Checked = True
        Me.chkLimitEnd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLimitEnd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkLimitEnd.Location = New System.Drawing.Point(9, 90)
        Me.chkLimitEnd.Name = "ckbPression"
        Me.chkLimitEnd.Size = New System.Drawing.Size(194, 17)
        Me.chkLimitEnd.TabIndex = 3
        Me.chkLimitEnd.Text = "Appliquer un facteur de sécurité"
        Me.chkLimitEnd.UseVisualStyleBackColor = False
        'txtFSb
        Me.txtFSb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtFSb.Location = New System.Drawing.Point(233, 164)
        Me.txtFSb.Name = "txtPress"
        Me.txtFSb.Size = New System.Drawing.Size(43, 20)
        Me.txtFSb.TabIndex = 4
        Me.txtFSb.Text = "2.7"
        'chkLimitSkin
        Me.chkLimitSkin.AutoSize = True
        Me.chkLimitSkin.BackColor = System.Drawing.Color.Transparent
        Me.chkLimitSkin.Checked = True
        Me.chkLimitSkin.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLimitSkin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkLimitSkin.Location = New System.Drawing.Point(9, 67)
        Me.chkLimitSkin.Name = "ck_Cu"
        Me.chkLimitSkin.Size = New System.Drawing.Size(212, 17)
        Me.chkLimitSkin.TabIndex = 2
        Me.chkLimitSkin.Text = "Appliquer un facteur de sécurité"
        Me.chkLimitSkin.UseVisualStyleBackColor = False
        'TwelfthLabel
        Me.TwelfthLabel.BackColor = System.Drawing.Color.Transparent
        Me.TwelfthLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TwelfthLabel.Location = New System.Drawing.Point(120, 167)
        Me.TwelfthLabel.Name = "Label29"
        Me.TwelfthLabel.Size = New System.Drawing.Size(110, 13)
        Me.TwelfthLabel.TabIndex = 6
        Me.TwelfthLabel.Text = "Fact. Sécurité (RBD, Givé)"
        Me.TwelfthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'cmbAnalysisMethod
        Me.cmbAnalysisMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnalysisMethod.Enabled = False
        Me.cmbAnalysisMethod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmbAnalysisMethod.FormattingEnabled = True
        Me.cmbAnalysisMethod.Items.AddRange(New Object() {"Granulaire"})
        Me.cmbAnalysisMethod.Location = New System.Drawing.Point(233, 9)
        Me.cmbAnalysisMethod.Name = "cbTypeGrp"
        Me.cmbAnalysisMethod.Size = New System.Drawing.Size(96, 21)
        Me.cmbAnalysisMethod.TabIndex = 0
        'FirstTabPage2
        Me.FirstTabPage2.Controls.Add(Me.Label7)
        Me.FirstTabPage2.Controls.Add(Me.Label5)
        Me.FirstTabPage2.Controls.Add(Me.Label3)
        Me.FirstTabPage2.Controls.Add(Me.txtt)
        Me.FirstTabPage2.Controls.Add(Me.chkIsPipe)
        Me.FirstTabPage2.Controls.Add(Me.SixthLabel2)
        Me.FirstTabPage2.Controls.Add(Me.txtBellRatio)
        Me.FirstTabPage2.Controls.Add(Me.txtLsteps)
        Me.FirstTabPage2.Controls.Add(Me.chkBell)
        Me.FirstTabPage2.Controls.Add(Me.TenthLabel)
        Me.FirstTabPage2.Controls.Add(Me.txtDia_Top)
        Me.FirstTabPage2.Controls.Add(Me.SecondLabel2)
        Me.FirstTabPage2.Controls.Add(Me.ThirdLabel)
        Me.FirstTabPage2.Controls.Add(Me.txtLmin)
        Me.FirstTabPage2.Controls.Add(Me.EighthLabel)
        Me.FirstTabPage2.Controls.Add(Me.txtDia_Bottom)
        Me.FirstTabPage2.Controls.Add(Me.SecondLabel)
        Me.FirstTabPage2.Controls.Add(Me.txtLmax)
        Me.FirstTabPage2.Controls.Add(Me.NinthLabel)
        Me.FirstTabPage2.Location = New System.Drawing.Point(4, 22)
        Me.FirstTabPage2.Name = "tpCourbeG"
        Me.FirstTabPage2.Size = New System.Drawing.Size(329, 263)
        Me.FirstTabPage2.TabIndex = 4
        Me.FirstTabPage2.Text = "Courbe Refus"
        Me.FirstTabPage2.UseVisualStyleBackColor = True
        'Label7
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Image = My.Resources.Resources.BellPile2
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(221, 202)
        Me.Label7.Name = StringTable.StringLookup.GetString(5120)
        Me.Label7.Size = New System.Drawing.Size(103, 54)
        Me.Label7.TabIndex = 100
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Visible = False
        'Label5
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Image = My.Resources.Resources.InlineHelp
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(298, 176)
        Me.Label5.Name = StringTable.StringLookup.GetString(5138)
        Me.Label5.Size = New System.Drawing.Size(16, 16)
        Me.Label5.TabIndex = 99
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label3
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Image = My.Resources.Resources.LineDevider
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(6, 129)
        Me.Label3.Name = StringTable.StringLookup.GetString(5156)
        Me.Label3.Size = New System.Drawing.Size(315, 3)
        Me.Label3.TabIndex = 20
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtt
        Me.txtt.BackColor = System.Drawing.Color.White
        Me.txtt.Enabled = False
        Me.txtt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtt.Location = New System.Drawing.Point(251, 146)
        Me.txtt.Name = StringTable.StringLookup.GetString(5174)
        Me.txtt.Size = New System.Drawing.Size(43, 20)
        Me.txtt.TabIndex = 7
        'chkIsPipe
        Me.chkIsPipe.AutoSize = True
        Me.chkIsPipe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkIsPipe.Location = New System.Drawing.Point(7, 146)
        Me.chkIsPipe.Name = StringTable.StringLookup.GetString(5186)
        Me.chkIsPipe.Size = New System.Drawing.Size(200, 17)
        Me.chkIsPipe.TabIndex = 6
        Me.chkIsPipe.Text = StringTable.StringLookup.GetString(5208)
        Me.chkIsPipe.UseVisualStyleBackColor = True
        'SixthLabel2
        Me.SixthLabel2.AutoSize = True
        Me.SixthLabel2.ForeColor = System.Drawing.Color.Gray
        Me.SixthLabel2.Location = New System.Drawing.Point(3, 6)
        Me.SixthLabel2.Name = "Label15"
        Me.SixthLabel2.Size = New System.Drawing.Size(195, 13)
        Me.SixthLabel2.TabIndex = 0
        Me.SixthLabel2.Text = "Méthode de calcul avec la résistance de pointe"
        'txtLsteps
        Me.txtLsteps.Location = New System.Drawing.Point(105, 278)
        Me.txtLsteps.Name = StringTable.StringLookup.GetString(5398)
        Me.txtLsteps.Size = New System.Drawing.Size(43, 20)
        Me.txtLsteps.TabIndex = 8
        Me.txtLsteps.Text = StringTable.StringLookup.GetString(5420)
        'TenthLabel
        Me.TenthLabel.ForeColor = System.Drawing.SystemColors.Desktop
        Me.TenthLabel.Location = New System.Drawing.Point(36, 280)
        Me.TenthLabel.Name = StringTable.StringLookup.GetString(5432)
        Me.TenthLabel.Size = New System.Drawing.Size(69, 14)
        Me.TenthLabel.TabIndex = 8
        Me.TenthLabel.Text = StringTable.StringLookup.GetString(5450)
        Me.TenthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'SecondLabel2
        Me.SecondLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondLabel2.ForeColor = System.Drawing.Color.Gray
        Me.SecondLabel2.Location = New System.Drawing.Point(6, 65)
        Me.SecondLabel2.Name = StringTable.StringLookup.GetString(5472)
        Me.SecondLabel2.Size = New System.Drawing.Size(316, 32)
        Me.SecondLabel2.TabIndex = 3
        Me.SecondLabel2.Text = StringTable.StringLookup.GetString(5490)
        'txtLmin
        Me.txtLmin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtLmin.Location = New System.Drawing.Point(73, 100)
        Me.txtLmin.Name = StringTable.StringLookup.GetString(5668)
        Me.txtLmin.Size = New System.Drawing.Size(43, 20)
        Me.txtLmin.TabIndex = 4
        'EighthLabel
        Me.EighthLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EighthLabel.Location = New System.Drawing.Point(4, 102)
        Me.EighthLabel.Name = StringTable.StringLookup.GetString(5686)
        Me.EighthLabel.Size = New System.Drawing.Size(69, 14)
        Me.EighthLabel.TabIndex = 4
        Me.EighthLabel.Text = StringTable.StringLookup.GetString(5704)
        Me.EighthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtLmax
        Me.txtLmax.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtLmax.Location = New System.Drawing.Point(251, 100)
        Me.txtLmax.Name = StringTable.StringLookup.GetString(5730)
        Me.txtLmax.Size = New System.Drawing.Size(43, 20)
        Me.txtLmax.TabIndex = 5
        'NinthLabel
        Me.NinthLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.NinthLabel.Location = New System.Drawing.Point(182, 102)
        Me.NinthLabel.Name = StringTable.StringLookup.GetString(5748)
        Me.NinthLabel.Size = New System.Drawing.Size(69, 14)
        Me.NinthLabel.TabIndex = 6
        Me.NinthLabel.Text = StringTable.StringLookup.GetString(5766)
        Me.NinthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'SeventhLabel2
        Me.SeventhLabel2.AutoSize = True
        Me.SeventhLabel2.ForeColor = System.Drawing.Color.DimGray
        Me.SeventhLabel2.Location = New System.Drawing.Point(3, 3)
        Me.SeventhLabel2.Name = StringTable.StringLookup.GetString(5792)
        Me.SeventhLabel2.Size = New System.Drawing.Size(253, 13)
        Me.SeventhLabel2.TabIndex = 0
        Me.SeventhLabel2.Text = StringTable.StringLookup.GetString(5810)
        'EighthLabel2
        Me.EighthLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EighthLabel2.ForeColor = System.Drawing.Color.Gray
        Me.EighthLabel2.Location = New System.Drawing.Point(3, 89)
        Me.EighthLabel2.Name = "Label43"
        Me.EighthLabel2.Size = New System.Drawing.Size(325, 29)
        Me.EighthLabel2.TabIndex = 3
        Me.EighthLabel2.Text = "If 'ECU' is selected, no analysis is done for" & vbCrLf & "under-reaming."
        'NinthLabel2
        Me.NinthLabel2.AutoSize = True
        Me.NinthLabel2.ForeColor = System.Drawing.Color.Gray
        Me.NinthLabel2.Location = New System.Drawing.Point(3, 5)
        Me.NinthLabel2.Name = "Label13"
        Me.NinthLabel2.Size = New System.Drawing.Size(247, 13)
        Me.NinthLabel2.TabIndex = 0
        Me.NinthLabel2.Text = "Méthode de calcul avec la résistance de pointe:"
        'FifthLabel2
        Me.FifthLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FifthLabel2.Location = New System.Drawing.Point(29, 160)
        Me.FifthLabel2.Name = "Label12"
        Me.FifthLabel2.Size = New System.Drawing.Size(175, 13)
        Me.FifthLabel2.TabIndex = 6
        Me.FifthLabel2.Text = "Résistance maximum au cisaillement"
        Me.FifthLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'txtMaximumSettlement
        Me.txtMaximumSettlement.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtMaximumSettlement.Location = New System.Drawing.Point(207, 157)
        Me.txtMaximumSettlement.Name = "txtGamaPile_3"
        Me.txtMaximumSettlement.Size = New System.Drawing.Size(58, 20)
        Me.txtMaximumSettlement.TabIndex = 7
        'ThirdLabel2
        Me.ThirdLabel2.AutoSize = True
        Me.ThirdLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ThirdLabel2.Location = New System.Drawing.Point(83, 33)
        Me.ThirdLabel2.Name = "cbActiveCG"
        Me.ThirdLabel2.Size = New System.Drawing.Size(121, 13)
        Me.ThirdLabel2.TabIndex = 1
        Me.ThirdLabel2.Text = "Ajuster la résistance"
        Me.ThirdLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'txtMinimumCapacity
        Me.txtMinimumCapacity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtMinimumCapacity.Location = New System.Drawing.Point(207, 127)
        Me.txtMinimumCapacity.Name = "txtC_CG2"
        Me.txtMinimumCapacity.Size = New System.Drawing.Size(58, 20)
        Me.txtMinimumCapacity.TabIndex = 5
        'txtMaximumStructuralCapacity
        Me.txtMaximumStructuralCapacity.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtMaximumStructuralCapacity.Location = New System.Drawing.Point(207, 30)
        Me.txtMaximumStructuralCapacity.Name = "txtQSCG_3"
        Me.txtMaximumStructuralCapacity.Size = New System.Drawing.Size(58, 20)
        Me.txtMaximumStructuralCapacity.TabIndex = 2
        'FourthLabel2
        Me.FourthLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FourthLabel2.Location = New System.Drawing.Point(29, 130)
        Me.FourthLabel2.Name = "Label14"
        Me.FourthLabel2.Size = New System.Drawing.Size(175, 13)
        Me.FourthLabel2.TabIndex = 4
        Me.FourthLabel2.Text = "Cohésion (kPa)"
        Me.FourthLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'ThirdStatusLabel
        Me.ThirdStatusLabel.Name = "VsStatusBar"
        Me.ThirdStatusLabel.Size = New System.Drawing.Size(37, 17)
        Me.ThirdStatusLabel.Text = "Result"
        'FirstStatusLabel
        Me.FirstStatusLabel.Name = "VsStatusBarText"
        Me.FirstStatusLabel.Size = New System.Drawing.Size(37, 17)
        Me.FirstStatusLabel.Text = "message"
        'SecondStatusLabel
        Me.SecondStatusLabel.Name = "VsStatusBarProgress"
        Me.SecondStatusLabel.Size = New System.Drawing.Size(37, 17)
        Me.SecondStatusLabel.Text = "Progress"
        'MainMenuBar
        Me.MainMenuBar.BackColor = System.Drawing.Color.Transparent
        Me.MainMenuBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FirstMenuItem, Me.TenthMenuItem, Me.SecondMenuItem, Me.ToolsMenuItem, Me.FifthMenuItem})
        Me.MainMenuBar.Location = New System.Drawing.Point(0, 0)
        Me.MainMenuBar.Name = "MenuStrip1"
        Me.MainMenuBar.Size = New System.Drawing.Size(932, 24)
        Me.MainMenuBar.TabIndex = 0
        'FirstMenuItem
        Me.FirstMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ThirdMenuItem2, Me.FourthMenuItem2, Me.SecondSeparator, Me.FifthMenuItem2, Me.SixthMenuItem2, Me.ThirdSeparator, Me.SeventhMenuItem, Me.FourthSeparator, Me.EighthMenuItem, Me.FifthSeparator, Me.NinthMenuItem})
        Me.FirstMenuItem.Name = "FichierToolStripMenuItem"
        Me.FirstMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FirstMenuItem.Text = "&File"
        'ThirdMenuItem2
        Me.ThirdMenuItem2.Image = CType(resources.GetObject("InfoDuProjetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ThirdMenuItem2.Name = "InfoDuProjetToolStripMenuItem"
        Me.ThirdMenuItem2.Size = New System.Drawing.Size(114, 22)
        Me.ThirdMenuItem2.Text = "Job Info"
        'FourthMenuItem2
        Me.FourthMenuItem2.Image = CType(resources.GetObject("CalculOptionsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FourthMenuItem2.Name = "CalculOptionsToolStripMenuItem"
        Me.FourthMenuItem2.Size = New System.Drawing.Size(114, 22)
        Me.FourthMenuItem2.Text = "Options"
        'SecondSeparator
        Me.SecondSeparator.Name = "ToolStripSeparator5"
        Me.SecondSeparator.Size = New System.Drawing.Size(111, 6)
        'FifthMenuItem2
        Me.FifthMenuItem2.Image = CType(resources.GetObject("ImprimerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FifthMenuItem2.Name = "ImprimerToolStripMenuItem"
        Me.FifthMenuItem2.Size = New System.Drawing.Size(114, 22)
        Me.FifthMenuItem2.Text = "Print"
        'SixthMenuItem2
        Me.SixthMenuItem2.Image = CType(resources.GetObject("ApercuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SixthMenuItem2.Name = "ApercuToolStripMenuItem"
        Me.SixthMenuItem2.Size = New System.Drawing.Size(114, 22)
        Me.SixthMenuItem2.Text = "Preview"
        'ThirdSeparator
        Me.ThirdSeparator.Name = "ToolStripMenuItem4"
        Me.ThirdSeparator.Size = New System.Drawing.Size(111, 6)
        'SeventhMenuItem
        Me.SeventhMenuItem.Image = My.Resources.Resources.export
        Me.SeventhMenuItem.Name = "QuitterToolStripMenuItem"
        Me.SeventhMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.SeventhMenuItem.Text = "Quit"
        'FourthSeparator
        Me.FourthSeparator.Name = "ToolStripMenuItem3"
        Me.FourthSeparator.Size = New System.Drawing.Size(111, 6)
        'EighthMenuItem
        Me.EighthMenuItem.Enabled = False
        Me.EighthMenuItem.Image = CType(resources.GetObject("mnuItemExit.Image"), System.Drawing.Image)
        Me.EighthMenuItem.Name = "mnuItemExit"
        Me.EighthMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.EighthMenuItem.Text = "Exit"
        'FifthSeparator
        Me.FifthSeparator.Name = "ToolStripMenuItem1"
        Me.FifthSeparator.Size = New System.Drawing.Size(111, 6)
        'NinthMenuItem
        Me.NinthMenuItem.Image = CType(resources.GetObject("NouveauToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NinthMenuItem.Name = "NouveauToolStripMenuItem"
        Me.NinthMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.NinthMenuItem.Text = "New"
        'TenthMenuItem
        Me.TenthMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem7, Me.ToolStripMenuItem8})
        Me.TenthMenuItem.Name = StringTable.StringLookup.GetString(7662)
        Me.TenthMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.TenthMenuItem.Text = StringTable.StringLookup.GetString(7708)
        'ToolStripMenuItem7
        Me.ToolStripMenuItem7.Image = My.Resources.Resources.JobInfo
        Me.ToolStripMenuItem7.Name = StringTable.StringLookup.GetString(7720)
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem7.Text = StringTable.StringLookup.GetString(7744)
        'ToolStripMenuItem8
        Me.ToolStripMenuItem8.Image = My.Resources.Resources.Layers_Icon
        Me.ToolStripMenuItem8.Name = StringTable.StringLookup.GetString(7774)
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(138, 22)
        Me.ToolStripMenuItem8.Text = StringTable.StringLookup.GetString(7804)
        'SecondMenuItem
        Me.SecondMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ThirdMenuItem, Me.FourthMenuItem, Me.ToolStripSeparator5, Me.ToolStripMenuItem9, Me.ToolStripSeparator6, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11})
        Me.SecondMenuItem.Name = StringTable.StringLookup.GetString(7830)
        Me.SecondMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.SecondMenuItem.Text = StringTable.StringLookup.GetString(7874)
        'ThirdMenuItem
        Me.ThirdMenuItem.Image = My.Resources.Resources.Edit12
        Me.ThirdMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ThirdMenuItem.Name = "GenerationMainLevee3TensionExcelToolStripMenuItem"
        Me.ThirdMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.ThirdMenuItem.Text = "Refusal curve generation with Excel"
        'FourthMenuItem
        Me.FourthMenuItem.Image = My.Resources.Resources.CalculatorSmall
        Me.FourthMenuItem.Name = "ConvertisseurRbcEkToolStripMenuItem"
        Me.FourthMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.FourthMenuItem.Text = "Conversion calculator"
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = StringTable.StringLookup.GetString(7988)
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(241, 6)
        'ToolStripMenuItem9
        Me.ToolStripMenuItem9.Image = My.Resources.Resources.arrowBullet
        Me.ToolStripMenuItem9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripMenuItem9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem9.Name = StringTable.StringLookup.GetString(8028)
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(244, 22)
        Me.ToolStripMenuItem9.Text = StringTable.StringLookup.GetString(8096)
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Name = StringTable.StringLookup.GetString(8162)
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(241, 6)
        'ToolStripMenuItem10
        Me.ToolStripMenuItem10.Image = My.Resources.Resources.arrowBullet
        Me.ToolStripMenuItem10.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripMenuItem10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem10.Name = StringTable.StringLookup.GetString(8204)
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(244, 22)
        Me.ToolStripMenuItem10.Text = StringTable.StringLookup.GetString(8274)
        'ToolStripMenuItem11
        Me.ToolStripMenuItem11.Image = My.Resources.Resources.arrowBullet
        Me.ToolStripMenuItem11.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripMenuItem11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem11.Name = StringTable.StringLookup.GetString(8312)
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(244, 22)
        Me.ToolStripMenuItem11.Text = StringTable.StringLookup.GetString(8386)
        'ToolsMenuItem
        Me.ToolsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreferencesMenuItem, Me.PreferencesSeparator, Me.OptionsMenuItem, Me.SkinMenuItem})
        Me.ToolsMenuItem.Name = "OutilsToolStripMenuItem"
        Me.ToolsMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsMenuItem.Text = "Tools"
        'PreferencesMenuItem
        Me.PreferencesMenuItem.Image = My.Resources.Resources.preferences
        Me.PreferencesMenuItem.Name = "tbsOption"
        Me.PreferencesMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.PreferencesMenuItem.Text = "Preferences"
        Me.PreferencesMenuItem.Visible = False
        'PreferencesSeparator
        Me.PreferencesSeparator.Name = "ToolStripMenuItem7"
        Me.PreferencesSeparator.Size = New System.Drawing.Size(182, 6)
        Me.PreferencesSeparator.Visible = False
        'OptionsMenuItem
        Me.OptionsMenuItem.Image = My.Resources.Resources.earth
        Me.OptionsMenuItem.Name = "tbsSetLanguage"
        Me.OptionsMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.OptionsMenuItem.Text = "Set Language"
        'SkinMenuItem
        Me.SkinMenuItem.Image = My.Resources.Resources.color_wheel
        Me.SkinMenuItem.Name = "tbsSetSkin"
        Me.SkinMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.SkinMenuItem.Text = "Skin"
        Me.SkinMenuItem.Visible = False
        'FifthMenuItem
        Me.FifthMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SixthMenuItem, Me.ExitMenuItem, Me.OpenMenuItem, Me.FirstSeparator, Me.AboutMenuItem, Me.CalculateMenuItem, Me.MenuSeparator, Me.ViewMenuItem, Me.FeedbackSeparator, Me.SecondMenuItem2})
        Me.FifthMenuItem.Name = "HelpToolStripMenuItem"
        Me.FifthMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.FifthMenuItem.Text = "Help"
        'SixthMenuItem
        Me.SixthMenuItem.Image = My.Resources.Resources.help
        Me.SixthMenuItem.Name = "ApideToolStripMenuItem"
        Me.SixthMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.SixthMenuItem.Text = "Help"
        'ExitMenuItem
        Me.ExitMenuItem.Image = My.Resources.Resources.pdf
        Me.ExitMenuItem.Name = "PDFToolStripMenuItem"
        Me.ExitMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.ExitMenuItem.Text = "User Manual (PDF)"
        'OpenMenuItem
        Me.OpenMenuItem.Name = "mmuHelpOnline"
        Me.OpenMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.OpenMenuItem.Text = "Online Help"
        'FirstSeparator
        Me.FirstSeparator.Name = "ToolStripSeparator6"
        Me.FirstSeparator.Size = New System.Drawing.Size(260, 6)
        'AboutMenuItem
        Me.AboutMenuItem.Image = My.Resources.Resources.Information
        Me.AboutMenuItem.Name = "AProposToolStripMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.AboutMenuItem.Text = "About"
        'CalculateMenuItem
        Me.CalculateMenuItem.Image = My.Resources.Resources.Register
        Me.CalculateMenuItem.Name = "EnregistrerMnuItem"
        Me.CalculateMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.CalculateMenuItem.Text = "Software registration"
        'MenuSeparator
        Me.MenuSeparator.Name = "ToolStripMenuItem8"
        Me.MenuSeparator.Size = New System.Drawing.Size(260, 6)
        'ViewMenuItem
        Me.ViewMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LookupMenuItem, Me.HomePageMenuItem, Me.TutorialVideosMenuItem, Me.LanguageMenuItem, Me.PlatformSeparator, Me.SupportContactMenuItem, Me.FeedbackMenuItem})
        Me.ViewMenuItem.Image = My.Resources.Resources.earth
        Me.ViewMenuItem.Name = StringTable.StringLookup.GetString(9350)
        Me.ViewMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.ViewMenuItem.Text = StringTable.StringLookup.GetString(9390)
        'LookupMenuItem
        Me.LookupMenuItem.Name = StringTable.StringLookup.GetString(9426)
        Me.LookupMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.LookupMenuItem.Text = StringTable.StringLookup.GetString(9468)
        'HomePageMenuItem
        Me.HomePageMenuItem.Name = StringTable.StringLookup.GetString(9502)
        Me.HomePageMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.HomePageMenuItem.Text = StringTable.StringLookup.GetString(9570)
        'TutorialVideosMenuItem
        Me.TutorialVideosMenuItem.Name = StringTable.StringLookup.GetString(9608)
        Me.TutorialVideosMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.TutorialVideosMenuItem.Text = StringTable.StringLookup.GetString(9674)
        'LanguageMenuItem
        Me.LanguageMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WindowsMenuItem, Me.WebMenuItem, Me.AppleMenuItem})
        Me.LanguageMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LanguageMenuItem.Name = "tbsParamInternes"
        Me.LanguageMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.LanguageMenuItem.Text = "Special parameters"
        'WindowsMenuItem
        Me.WindowsMenuItem.Image = My.Resources.Resources.Windows
        Me.WindowsMenuItem.Name = "tbsWindows"
        Me.WindowsMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.WindowsMenuItem.Text = "Windows"
        'WebMenuItem
        Me.WebMenuItem.Image = My.Resources.Resources.earth
        Me.WebMenuItem.Name = "tbsLinux"
        Me.WebMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.WebMenuItem.Text = "Linux"
        'AppleMenuItem
        Me.AppleMenuItem.Image = My.Resources.Resources.iOS
        Me.AppleMenuItem.Name = "tbsIOsystem"
        Me.AppleMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.AppleMenuItem.Text = "iOS"
        'PlatformSeparator
        Me.PlatformSeparator.Name = StringTable.StringLookup.GetString(10018)
        Me.PlatformSeparator.Size = New System.Drawing.Size(234, 6)
        'SupportContactMenuItem
        Me.SupportContactMenuItem.Image = My.Resources.Resources.email
        Me.SupportContactMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SupportContactMenuItem.Name = "tbsEmailSupport"
        Me.SupportContactMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.SupportContactMenuItem.Text = "Get support by email"
        'FeedbackMenuItem
        Me.FeedbackMenuItem.Name = StringTable.StringLookup.GetString(10162)
        Me.FeedbackMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.FeedbackMenuItem.Text = StringTable.StringLookup.GetString(10228)
        'FeedbackSeparator
        Me.FeedbackSeparator.Name = StringTable.StringLookup.GetString(10290)
        Me.FeedbackSeparator.Size = New System.Drawing.Size(260, 6)
        'SecondMenuItem2
        Me.SecondMenuItem2.Name = "ContacterLeSupportToolStripMenuItem"
        Me.SecondMenuItem2.Size = New System.Drawing.Size(263, 22)
        Me.SecondMenuItem2.Text = "Contact support by email"
        'PageTabControl
        Me.PageTabControl.Controls.Add(Me.SecondTabPage)
        Me.PageTabControl.Controls.Add(Me.FourthTabPage)
        Me.PageTabControl.Location = New System.Drawing.Point(4, 350)
        Me.PageTabControl.Name = "tbPileSol"
        Me.PageTabControl.SelectedIndex = 0
        Me.PageTabControl.Size = New System.Drawing.Size(343, 289)
        Me.PageTabControl.TabIndex = 2
        'SecondTabPage
        Me.SecondTabPage.Controls.Add(Me.Label4)
        Me.SecondTabPage.Controls.Add(Me.Label1)
        Me.SecondTabPage.Controls.Add(Me.TenthLabel2)
        Me.SecondTabPage.Controls.Add(Me.PileComboBox)
        Me.SecondTabPage.Controls.Add(Me.FirstLabel2)
        Me.SecondTabPage.Controls.Add(Me.EleventhLabel2)
        Me.SecondTabPage.Controls.Add(Me.txtFSs)
        Me.SecondTabPage.Controls.Add(Me.EleventhLabel)
        Me.SecondTabPage.Controls.Add(Me.cmbAnalysisMethod)
        Me.SecondTabPage.Controls.Add(Me.txtFSb)
        Me.SecondTabPage.Controls.Add(Me.chkLimitSkin)
        Me.SecondTabPage.Controls.Add(Me.TwelfthLabel)
        Me.SecondTabPage.Controls.Add(Me.chkLimitEnd)
        Me.SecondTabPage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SecondTabPage.Location = New System.Drawing.Point(4, 22)
        Me.SecondTabPage.Name = "TabPage4"
        Me.SecondTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.SecondTabPage.Size = New System.Drawing.Size(335, 263)
        Me.SecondTabPage.TabIndex = 0
        Me.SecondTabPage.Text = "Données relatives au site"
        Me.SecondTabPage.UseVisualStyleBackColor = True
        'Label4
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Image = My.Resources.Resources.InlineHelp
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(311, 84)
        Me.Label4.Name = "Label6"
        Me.Label4.Size = New System.Drawing.Size(18, 16)
        Me.Label4.TabIndex = 98
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label1
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Image = My.Resources.Resources.LineDevider
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(4, 120)
        Me.Label1.Name = "Label17"
        Me.Label1.Size = New System.Drawing.Size(322, 3)
        Me.Label1.TabIndex = 19
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'FourthTabPage
        Me.FourthTabPage.Controls.Add(Me.Label2)
        Me.FourthTabPage.Controls.Add(Me.EighthLabel2)
        Me.FourthTabPage.Controls.Add(Me.NinthLabel2)
        Me.FourthTabPage.Controls.Add(Me.FourthLabel2)
        Me.FourthTabPage.Controls.Add(Me.FifthLabel2)
        Me.FourthTabPage.Controls.Add(Me.txtMaximumStructuralCapacity)
        Me.FourthTabPage.Controls.Add(Me.txtMaximumSettlement)
        Me.FourthTabPage.Controls.Add(Me.txtMinimumCapacity)
        Me.FourthTabPage.Controls.Add(Me.ThirdLabel2)
        Me.FourthTabPage.Location = New System.Drawing.Point(4, 22)
        Me.FourthTabPage.Name = "TabPage1"
        Me.FourthTabPage.Size = New System.Drawing.Size(335, 263)
        Me.FourthTabPage.TabIndex = 1
        Me.FourthTabPage.Text = "Données relatives pile"
        Me.FourthTabPage.UseVisualStyleBackColor = True
        'Label2
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Image = My.Resources.Resources.LineDevider
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(5, 71)
        Me.Label2.Name = StringTable.StringLookup.GetString(10582)
        Me.Label2.Size = New System.Drawing.Size(320, 3)
        Me.Label2.TabIndex = 26
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'SecondTabControl
        Me.SecondTabControl.Controls.Add(Me.ThirdTabPage)
        Me.SecondTabControl.Controls.Add(Me.FirstTabPage2)
        Me.SecondTabControl.Location = New System.Drawing.Point(349, 350)
        Me.SecondTabControl.Name = StringTable.StringLookup.GetString(10600)
        Me.SecondTabControl.SelectedIndex = 0
        Me.SecondTabControl.Size = New System.Drawing.Size(337, 289)
        Me.SecondTabControl.TabIndex = 3
        'ThirdTabPage
        Me.ThirdTabPage.Controls.Add(Me.cmbShaftInstallType)
        Me.ThirdTabPage.Controls.Add(Me.txtShaftEs)
        Me.ThirdTabPage.Controls.Add(Me.txtShaftUnitWeight)
        Me.ThirdTabPage.Controls.Add(Me.cmbMaterial)
        Me.ThirdTabPage.Controls.Add(Me.SeventhLabel2)
        Me.ThirdTabPage.Controls.Add(Me.SeventhLabel)
        Me.ThirdTabPage.Controls.Add(Me.FifthLabel)
        Me.ThirdTabPage.Controls.Add(Me.FourthLabel)
        Me.ThirdTabPage.Controls.Add(Me.SixthLabel)
        Me.ThirdTabPage.Location = New System.Drawing.Point(4, 22)
        Me.ThirdTabPage.Name = StringTable.StringLookup.GetString(10626)
        Me.ThirdTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ThirdTabPage.Size = New System.Drawing.Size(329, 263)
        Me.ThirdTabPage.TabIndex = 0
        Me.ThirdTabPage.Text = StringTable.StringLookup.GetString(10646)
        Me.ThirdTabPage.UseVisualStyleBackColor = True
        'TwelfthLabel2
        Me.TwelfthLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TwelfthLabel2.AutoSize = True
        Me.TwelfthLabel2.ForeColor = System.Drawing.Color.DimGray
        Me.TwelfthLabel2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TwelfthLabel2.Location = New System.Drawing.Point(794, 348)
        Me.TwelfthLabel2.Name = "Label16"
        Me.TwelfthLabel2.Size = New System.Drawing.Size(132, 13)
        Me.TwelfthLabel2.TabIndex = 4
        Me.TwelfthLabel2.Text = "Legende circulaire de essais "
        Me.TwelfthLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'ToolStrip
        Me.ToolStrip.BackColor = System.Drawing.Color.White
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator1, Me.ToolStripSplitButton1, Me.ToolStripButton4, Me.ToolStripSeparator3, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripSeparator4, Me.SaveButton, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripButton9, Me.ToolbarLabel})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolbarIcons32"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip.Size = New System.Drawing.Size(932, 25)
        Me.ToolStrip.TabIndex = 1
        'ToolStripButton1
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("tbArrow.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "tbArrow"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "tbArrow"
        'ToolStripButton2
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.open16
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "tbNewJob"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "New Job"
        'ToolStripButton3
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources.save16
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "tbOpenJob"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "Open Job"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'ToolStripSplitButton1
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripSeparator2, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6})
        Me.ToolStripSplitButton1.Enabled = False
        Me.ToolStripSplitButton1.Image = My.Resources.Resources.SmartSync16
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "tbsPrint"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton1.Text = "Print"
        Me.ToolStripSplitButton1.Visible = False
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.import
        Me.ToolStripMenuItem1.Name = "mnuPrintDesign"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(282, 22)
        Me.ToolStripMenuItem1.Text = "Print Design Output"
        'ToolStripMenuItem2
        Me.ToolStripMenuItem2.Image = My.Resources.Resources.import
        Me.ToolStripMenuItem2.Name = "mnuPrintBordereau"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(282, 22)
        Me.ToolStripMenuItem2.Text = "Print Bordereau"
        'ToolStripMenuItem3
        Me.ToolStripMenuItem3.Image = My.Resources.Resources.import
        Me.ToolStripMenuItem3.Name = StringTable.StringLookup.GetString(11260)
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(282, 22)
        Me.ToolStripMenuItem3.Text = StringTable.StringLookup.GetString(11296)
        'ToolStripMenuItem4
        Me.ToolStripMenuItem4.Image = My.Resources.Resources.Import16
        Me.ToolStripMenuItem4.Name = "mnuPrintGeneral"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(282, 22)
        Me.ToolStripMenuItem4.Text = "Print General Report"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(279, 6)
        'ToolStripMenuItem5
        Me.ToolStripMenuItem5.Image = My.Resources.Resources.Excel16
        Me.ToolStripMenuItem5.Name = "mnuPrintAnalytical"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(282, 22)
        Me.ToolStripMenuItem5.Text = "Print Analytical Report"
        'ToolStripMenuItem6
        Me.ToolStripMenuItem6.Image = My.Resources.Resources.import
        Me.ToolStripMenuItem6.Name = "UtiliserLesDonnesClientsToolStripMenuItem"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(282, 22)
        Me.ToolStripMenuItem6.Text = "Import from Excel"
        'ToolStripButton4
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.export
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "tbSaveJob"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "Save Job"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "tbSaveAs"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        'ToolStripButton5
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources.CalculatorSmall
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "tbToolItem"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "tbToolItem"
        'ToolStripButton6
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = My.Resources.Resources.Correlation
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "tbMenuAudit"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "tbMenueAudit"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        'SaveButton
        Me.SaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveButton.Image = My.Resources.Resources.color_wheel
        Me.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveButton.Name = "tbToolReportX"
        Me.SaveButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveButton.Text = "ReportX"
        Me.SaveButton.Visible = False
        'ToolStripButton7
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = My.Resources.Resources.preferences
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "tbToolCharts"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "tbToolCharts"
        Me.ToolStripButton7.Visible = False
        'ToolStripButton8
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Enabled = False
        Me.ToolStripButton8.Image = CType(resources.GetObject("tbToolPreference.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "tbToolPreference"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "tbToolPreference"
        'ToolStripButton9
        Me.ToolStripButton9.ForeColor = System.Drawing.Color.Green
        Me.ToolStripButton9.Image = My.Resources.Resources.help
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "tbtOptions"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        'ToolbarLabel
        Me.ToolbarLabel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolbarLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolbarLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ToolbarLabel.Name = "ContextHelpToolStripButton"
        Me.ToolbarLabel.Size = New System.Drawing.Size(90, 22)
        Me.ToolbarLabel.Text = "&Context Help"
        'StatusBar
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusMessageLabel, Me.StatusPositionLabel, Me.StatusTimeLabel})
        Me.StatusBar.Location = New System.Drawing.Point(0, 644)
        Me.StatusBar.Name = "StatusBar1"
        Me.StatusBar.Size = New System.Drawing.Size(932, 22)
        Me.StatusBar.TabIndex = 118
        'StatusMessageLabel
        Me.StatusMessageLabel.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.StatusMessageLabel.Name = "txtStatusBarResult"
        Me.StatusMessageLabel.Size = New System.Drawing.Size(81, 17)
        Me.StatusMessageLabel.Text = "End Calculation"
        'StatusPositionLabel
        Me.StatusPositionLabel.Name = "txtStatusBarMessage"
        Me.StatusPositionLabel.Size = New System.Drawing.Size(731, 17)
        Me.StatusPositionLabel.Spring = True
        Me.StatusPositionLabel.Text = "message"
        Me.StatusPositionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'StatusTimeLabel
        Me.StatusTimeLabel.ForeColor = System.Drawing.Color.Maroon
        Me.StatusTimeLabel.Name = "txtStatusBarBlank"
        Me.StatusTimeLabel.Size = New System.Drawing.Size(105, 17)
        Me.StatusTimeLabel.Text = "RalmeZa 3.0 Demo"
        Me.StatusTimeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'HelpLink
        Me.HelpLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HelpLink.Image = My.Resources.Resources.save16
        Me.HelpLink.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HelpLink.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.HelpLink.Location = New System.Drawing.Point(824, 618)
        Me.HelpLink.Name = "llblOnlineHelp"
        Me.HelpLink.Size = New System.Drawing.Size(99, 17)
        Me.HelpLink.TabIndex = 116
        Me.HelpLink.TabStop = True
        Me.HelpLink.Text = "Online Help"
        Me.HelpLink.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'PictureBox
        Me.PictureBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox.Location = New System.Drawing.Point(690, 363)
        Me.PictureBox.Name = "pbxLogo"
        Me.PictureBox.Size = New System.Drawing.Size(236, 276)
        Me.PictureBox.TabIndex = 111
        Me.PictureBox.TabStop = False
        Me.PictureBox.Tag = "InputKS"
        'frmPile
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(932, 666)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.HelpLink)
        Me.Controls.Add(Me.TwelfthLabel2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.SecondTabControl)
        Me.Controls.Add(Me.PageTabControl)
        Me.Controls.Add(Me.MainMenuBar)
        Me.Controls.Add(Me.PictureBox)
        MyBase.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenuBar
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(940, 700)
        Me.Name = "frmPile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RalmeZa 3.0"
        Me.MainTabControl.ResumeLayout(False)
        Me.FirstTabPage.ResumeLayout(False)
        Me.FirstTabPage.PerformLayout()
        CType(Me.PileGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.LevelTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PileGroup.ResumeLayout(False)
        Me.PileGroup.PerformLayout()
        Me.FirstTabPage2.ResumeLayout(False)
        Me.FirstTabPage2.PerformLayout()
        Me.MainMenuBar.ResumeLayout(False)
        Me.MainMenuBar.PerformLayout()
        Me.PageTabControl.ResumeLayout(False)
        Me.SecondTabPage.ResumeLayout(False)
        Me.SecondTabPage.PerformLayout()
        Me.FourthTabPage.ResumeLayout(False)
        Me.FourthTabPage.PerformLayout()
        Me.SecondTabControl.ResumeLayout(False)
        Me.ThirdTabPage.ResumeLayout(False)
        Me.ThirdTabPage.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        CType(Me.PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContactLink As System.Windows.Forms.LinkLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PileGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ResetLabel As System.Windows.Forms.Label
    Friend WithEvents HeightLabel As System.Windows.Forms.Label
    Friend WithEvents TypeLabel As System.Windows.Forms.Label
    Friend WithEvents PileValueLabel As System.Windows.Forms.Label
    Friend WithEvents PileNameLabel As System.Windows.Forms.Label
    Friend WithEvents PileTitleLabel As System.Windows.Forms.Label
    Friend WithEvents PrintLabel As System.Windows.Forms.Label
    Friend WithEvents VolumeLabel As System.Windows.Forms.Label
    Friend WithEvents LevelTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents TypeSelector As System.Windows.Forms.ComboBox
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents PileValueBox As System.Windows.Forms.TextBox
    Friend WithEvents PileNameBox As System.Windows.Forms.TextBox
    Friend WithEvents PileSelector As System.Windows.Forms.ComboBox
    Friend WithEvents PileGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DensityLabel As System.Windows.Forms.Label
    Friend WithEvents UnitLabel As System.Windows.Forms.Label
    Friend WithEvents WeightLabel As System.Windows.Forms.Label
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents PileComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents FirstLabel2 As System.Windows.Forms.Label
    Friend WithEvents TenthLabel2 As System.Windows.Forms.Label
    Friend WithEvents EleventhLabel2 As System.Windows.Forms.Label
    Friend WithEvents FirstTabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents SixthLabel2 As System.Windows.Forms.Label
    Friend WithEvents SecondLabel2 As System.Windows.Forms.Label
    Friend WithEvents SeventhLabel2 As System.Windows.Forms.Label
    Friend WithEvents EighthLabel2 As System.Windows.Forms.Label
    Friend WithEvents NinthLabel2 As System.Windows.Forms.Label
    Friend WithEvents FifthLabel2 As System.Windows.Forms.Label
    Friend WithEvents ThirdLabel2 As System.Windows.Forms.Label
    Friend WithEvents FourthLabel2 As System.Windows.Forms.Label
    Friend WithEvents MainMenuBar As System.Windows.Forms.MenuStrip
    Friend WithEvents ThirdMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FourthMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FifthMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SixthMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeventhMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FourthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EighthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FifthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NinthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TenthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CalculateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TutorialVideosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageTabControl As System.Windows.Forms.TabControl
    Friend WithEvents SecondTabPage As System.Windows.Forms.TabPage
    Friend WithEvents FourthTabPage As System.Windows.Forms.TabPage
    Friend WithEvents SecondTabControl As System.Windows.Forms.TabControl
    Friend WithEvents ThirdTabPage As System.Windows.Forms.TabPage
    Friend WithEvents TwelfthLabel2 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents StatusMessageLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusPositionLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusTimeLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents HelpLink As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox As System.Windows.Forms.PictureBox
End Class
