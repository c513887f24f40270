Namespace ScumAdminManager
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btExit = New System.Windows.Forms.Button()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.gbAdminCommands = New System.Windows.Forms.GroupBox()
        Me.btSet = New System.Windows.Forms.Button()
        Me.cbListPlayers = New System.Windows.Forms.CheckBox()
        Me.cbPlayerOnMap = New System.Windows.Forms.CheckBox()
        Me.cbPlayerNames = New System.Windows.Forms.CheckBox()
        Me.cbGodMode = New System.Windows.Forms.CheckBox()
        Me.btCopyCurrentCoord = New System.Windows.Forms.Button()
        Me.tbCurrentCoord = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btSetYourLocation = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btSave = New System.Windows.Forms.Button()
        Me.tbLocationName = New System.Windows.Forms.TextBox()
        Me.tbLocationCoord = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btTeleport = New System.Windows.Forms.Button()
        Me.cmbLocations = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btCopyDCLink = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbDiscordLink = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLanguage = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEnglish = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiGerman = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiBattlemetics = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiServerID = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTraderSystem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLogFileViewer = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHaendlerExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHaendlerExcelPath = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiYourCharacter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCharName = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSetDiscordLink = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiServerRestartSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSetChatLetter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditLinks = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiProgramFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAoT = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPlayer = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiUnban = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiUnMute = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLoadMutedPlayers = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiUnsilence = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLoadSilencedPlayers = New System.Windows.Forms.ToolStripMenuItem()
        Me.Helptsmi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Manualtsmi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Infotsmi = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCheckForUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiChangelog = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLicense = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDonation = New System.Windows.Forms.ToolStripMenuItem()
        Me.btServerRestartWarning = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btAnnounce = New System.Windows.Forms.Button()
        Me.cmbAnnouncement = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.pbClearAnnouncement = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbAnnouncementText = New System.Windows.Forms.TextBox()
        Me.btAnnouncementSave = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbAnnouncementName = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbPlayerSearch = New System.Windows.Forms.TextBox()
        Me.pbPlayerInfo = New System.Windows.Forms.PictureBox()
        Me.lblPlayerCount = New System.Windows.Forms.Label()
        Me.btTeleportToMe = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btTeleportTo = New System.Windows.Forms.Button()
        Me.clbPlayers = New System.Windows.Forms.CheckedListBox()
        Me.cmsPlayers = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiKopie = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiMute = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSilence = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiKick = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiBan = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SetFamePointsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSetBankAmount = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiChangeBankBalance = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSetGoldAmount = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiChangeGoldInventory = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeleport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeleportToPlayer = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeleportToVehicle = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeleportToFlag = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDestroyPuppetsWithinRadius = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRadius10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRadius50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRadius100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRadius200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiUserDefinedRadius = New System.Windows.Forms.ToolStripMenuItem()
        Me.btGetPlayers = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chbShowPlayerInfos = New System.Windows.Forms.CheckBox()
        Me.chbShowVehicleInfos = New System.Windows.Forms.CheckBox()
        Me.chbShowFlagInfos = New System.Windows.Forms.CheckBox()
        Me.pbDeleteLocation = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btRestartWarning1 = New System.Windows.Forms.Button()
        Me.btChatRestartWarning = New System.Windows.Forms.Button()
        Me.btSendToChat = New System.Windows.Forms.Button()
        Me.pbDeleteAnnouncement = New System.Windows.Forms.PictureBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.chbAlwaysGetUserLocation = New System.Windows.Forms.CheckBox()
        Me.btGetUserLocation = New System.Windows.Forms.Button()
        Me.lblCharLocation = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblVehicleCount = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btTeleportToVehicle = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbVehicleFilter = New System.Windows.Forms.ComboBox()
        Me.btGetVehicles = New System.Windows.Forms.Button()
        Me.pbVehicleStatistic = New System.Windows.Forms.PictureBox()
        Me.pbVehicleInfo = New System.Windows.Forms.PictureBox()
        Me.pbDeleteAllEntries = New System.Windows.Forms.PictureBox()
        Me.pbDeleteVehicle = New System.Windows.Forms.PictureBox()
        Me.lsbVehicles = New System.Windows.Forms.ListBox()
        Me.cmsVehicles = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiVehicleInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiVehicleCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSetAlias = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSearchVehicle = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiResetSearchVehicle = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblSquadMemberCount = New System.Windows.Forms.Label()
        Me.lblSquadCount = New System.Windows.Forms.Label()
        Me.btGetSquads = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.pbDeleteSquad = New System.Windows.Forms.PictureBox()
        Me.obSquadMemberInfo = New System.Windows.Forms.PictureBox()
        Me.lsbSquadMembers = New System.Windows.Forms.ListBox()
        Me.cmsSquadMember = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.msiSquadInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsiSquadListBan = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetFamePointsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lsbSquads = New System.Windows.Forms.ListBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.btTeleportToFlag = New System.Windows.Forms.Button()
        Me.lblFlagCount = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.clbFlags = New System.Windows.Forms.CheckedListBox()
        Me.cmsFlags = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TeleportToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCopyFlagInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.btGetFlags = New System.Windows.Forms.Button()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbCategory = New System.Windows.Forms.ComboBox()
        Me.tbItemFilter = New System.Windows.Forms.TextBox()
        Me.cmbItems = New System.Windows.Forms.ComboBox()
        Me.cmbSubCategory = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.nudItemCount = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.btnSpawnItem = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.pbEditor = New System.Windows.Forms.PictureBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.pbClear = New System.Windows.Forms.PictureBox()
        Me.tbPackageContent = New System.Windows.Forms.TextBox()
        Me.btSavePackage = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbPackageName = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbPackages = New System.Windows.Forms.ComboBox()
        Me.btSpawn = New System.Windows.Forms.Button()
        Me.pbDeletePackage = New System.Windows.Forms.PictureBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbPlayer = New System.Windows.Forms.ComboBox()
        Me.btCommandLocation = New System.Windows.Forms.Button()
        Me.btSaveCommand = New System.Windows.Forms.Button()
        Me.btSendCurrentCommand = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tbCurrentCommand = New System.Windows.Forms.TextBox()
        Me.tbCommandCoord = New System.Windows.Forms.TextBox()
        Me.lblCoord = New System.Windows.Forms.Label()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.cmbLocation = New System.Windows.Forms.ComboBox()
        Me.lblbool = New System.Windows.Forms.Label()
        Me.cmbBoolean = New System.Windows.Forms.ComboBox()
        Me.tbNumber = New System.Windows.Forms.TextBox()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.lblAnimal = New System.Windows.Forms.Label()
        Me.lblZombies = New System.Windows.Forms.Label()
        Me.cmbAnimals = New System.Windows.Forms.ComboBox()
        Me.cmbZombies = New System.Windows.Forms.ComboBox()
        Me.lblCommandCount = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pbDeleteCommand = New System.Windows.Forms.PictureBox()
        Me.lsbCommands = New System.Windows.Forms.ListBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chbStandBy = New System.Windows.Forms.CheckBox()
        Me.lblPlayers = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.gbAdminCommands.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.pbClearAnnouncement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbPlayerInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsPlayers.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.pbDeleteLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.pbDeleteAnnouncement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.pbVehicleStatistic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVehicleInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDeleteAllEntries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDeleteVehicle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsVehicles.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.pbDeleteSquad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.obSquadMemberInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsSquadMember.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.cmsFlags.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        CType(Me.nudItemCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.pbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDeletePackage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.pbDeleteCommand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'btExit
        '
        Me.btExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btExit, "btExit")
        Me.btExit.ForeColor = System.Drawing.Color.Black
        Me.btExit.Name = "btExit"
        Me.btExit.UseVisualStyleBackColor = False
        '
        'lblTitel
        '
        Me.lblTitel.AutoEllipsis = True
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        '
        'gbAdminCommands
        '
        Me.gbAdminCommands.Controls.Add(Me.btSet)
        Me.gbAdminCommands.Controls.Add(Me.cbListPlayers)
        Me.gbAdminCommands.Controls.Add(Me.cbPlayerOnMap)
        Me.gbAdminCommands.Controls.Add(Me.cbPlayerNames)
        Me.gbAdminCommands.Controls.Add(Me.cbGodMode)
        resources.ApplyResources(Me.gbAdminCommands, "gbAdminCommands")
        Me.gbAdminCommands.ForeColor = System.Drawing.Color.White
        Me.gbAdminCommands.Name = "gbAdminCommands"
        Me.gbAdminCommands.TabStop = False
        '
        'btSet
        '
        Me.btSet.BackColor = System.Drawing.Color.White
        Me.btSet.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btSet, "btSet")
        Me.btSet.Name = "btSet"
        Me.btSet.UseVisualStyleBackColor = False
        '
        'cbListPlayers
        '
        resources.ApplyResources(Me.cbListPlayers, "cbListPlayers")
        Me.cbListPlayers.BackColor = System.Drawing.Color.Transparent
        Me.cbListPlayers.Checked = True
        Me.cbListPlayers.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbListPlayers.ForeColor = System.Drawing.Color.White
        Me.cbListPlayers.Name = "cbListPlayers"
        Me.cbListPlayers.ThreeState = True
        Me.ToolTip1.SetToolTip(Me.cbListPlayers, resources.GetString("cbListPlayers.ToolTip"))
        Me.cbListPlayers.UseVisualStyleBackColor = False
        '
        'cbPlayerOnMap
        '
        resources.ApplyResources(Me.cbPlayerOnMap, "cbPlayerOnMap")
        Me.cbPlayerOnMap.BackColor = System.Drawing.Color.Transparent
        Me.cbPlayerOnMap.Checked = True
        Me.cbPlayerOnMap.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbPlayerOnMap.ForeColor = System.Drawing.Color.White
        Me.cbPlayerOnMap.Name = "cbPlayerOnMap"
        Me.cbPlayerOnMap.ThreeState = True
        Me.ToolTip1.SetToolTip(Me.cbPlayerOnMap, resources.GetString("cbPlayerOnMap.ToolTip"))
        Me.cbPlayerOnMap.UseVisualStyleBackColor = False
        '
        'cbPlayerNames
        '
        resources.ApplyResources(Me.cbPlayerNames, "cbPlayerNames")
        Me.cbPlayerNames.BackColor = System.Drawing.Color.Transparent
        Me.cbPlayerNames.Checked = True
        Me.cbPlayerNames.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbPlayerNames.ForeColor = System.Drawing.Color.White
        Me.cbPlayerNames.Name = "cbPlayerNames"
        Me.cbPlayerNames.ThreeState = True
        Me.ToolTip1.SetToolTip(Me.cbPlayerNames, resources.GetString("cbPlayerNames.ToolTip"))
        Me.cbPlayerNames.UseVisualStyleBackColor = False
        '
        'cbGodMode
        '
        resources.ApplyResources(Me.cbGodMode, "cbGodMode")
        Me.cbGodMode.BackColor = System.Drawing.Color.Transparent
        Me.cbGodMode.Checked = True
        Me.cbGodMode.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.cbGodMode.ForeColor = System.Drawing.Color.White
        Me.cbGodMode.Name = "cbGodMode"
        Me.cbGodMode.ThreeState = True
        Me.ToolTip1.SetToolTip(Me.cbGodMode, resources.GetString("cbGodMode.ToolTip"))
        Me.cbGodMode.UseVisualStyleBackColor = False
        '
        'btCopyCurrentCoord
        '
        Me.btCopyCurrentCoord.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btCopyCurrentCoord, "btCopyCurrentCoord")
        Me.btCopyCurrentCoord.ForeColor = System.Drawing.Color.Black
        Me.btCopyCurrentCoord.Name = "btCopyCurrentCoord"
        Me.btCopyCurrentCoord.UseVisualStyleBackColor = False
        '
        'tbCurrentCoord
        '
        Me.tbCurrentCoord.BackColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.tbCurrentCoord, "tbCurrentCoord")
        Me.tbCurrentCoord.Name = "tbCurrentCoord"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btSetYourLocation)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btSave)
        Me.GroupBox1.Controls.Add(Me.tbLocationName)
        Me.GroupBox1.Controls.Add(Me.tbLocationCoord)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btSetYourLocation
        '
        Me.btSetYourLocation.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btSetYourLocation, "btSetYourLocation")
        Me.btSetYourLocation.ForeColor = System.Drawing.Color.Black
        Me.btSetYourLocation.Name = "btSetYourLocation"
        Me.btSetYourLocation.UseVisualStyleBackColor = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'btSave
        '
        Me.btSave.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btSave, "btSave")
        Me.btSave.ForeColor = System.Drawing.Color.Black
        Me.btSave.Name = "btSave"
        Me.btSave.UseVisualStyleBackColor = False
        '
        'tbLocationName
        '
        resources.ApplyResources(Me.tbLocationName, "tbLocationName")
        Me.tbLocationName.Name = "tbLocationName"
        '
        'tbLocationCoord
        '
        resources.ApplyResources(Me.tbLocationCoord, "tbLocationCoord")
        Me.tbLocationCoord.Name = "tbLocationCoord"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'btTeleport
        '
        Me.btTeleport.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btTeleport, "btTeleport")
        Me.btTeleport.ForeColor = System.Drawing.Color.Black
        Me.btTeleport.Name = "btTeleport"
        Me.btTeleport.UseVisualStyleBackColor = False
        '
        'cmbLocations
        '
        Me.cmbLocations.AllowDrop = True
        Me.cmbLocations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocations.FormattingEnabled = True
        resources.ApplyResources(Me.cmbLocations, "cmbLocations")
        Me.cmbLocations.Name = "cmbLocations"
        Me.cmbLocations.Sorted = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Name = "Label5"
        '
        'btCopyDCLink
        '
        Me.btCopyDCLink.BackColor = System.Drawing.Color.White
        Me.btCopyDCLink.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btCopyDCLink, "btCopyDCLink")
        Me.btCopyDCLink.Name = "btCopyDCLink"
        Me.btCopyDCLink.UseVisualStyleBackColor = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'tbDiscordLink
        '
        Me.tbDiscordLink.BackColor = System.Drawing.Color.Cyan
        resources.ApplyResources(Me.tbDiscordLink, "tbDiscordLink")
        Me.tbDiscordLink.Name = "tbDiscordLink"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Black
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.tsmiPlayer, Me.Helptsmi})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolTip1.SetToolTip(Me.MenuStrip1, resources.GetString("MenuStrip1.ToolTip"))
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.BackColor = System.Drawing.Color.Black
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLanguage, Me.tsmiBattlemetics, Me.tsmiTraderSystem, Me.tsmiLogFileViewer, Me.tsmiHaendlerExcel, Me.tsmiYourCharacter, Me.tsmiSetDiscordLink, Me.tsmiServerRestartSettings, Me.tsmiSetChatLetter, Me.tsmiEditLinks, Me.tsmiProgramFolder, Me.tsmAoT})
        resources.ApplyResources(Me.OptionsToolStripMenuItem, "OptionsToolStripMenuItem")
        Me.OptionsToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        '
        'tsmiLanguage
        '
        Me.tsmiLanguage.BackColor = System.Drawing.Color.Black
        Me.tsmiLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiEnglish, Me.tsmiGerman})
        Me.tsmiLanguage.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.tsmiLanguage, "tsmiLanguage")
        Me.tsmiLanguage.Name = "tsmiLanguage"
        '
        'tsmiEnglish
        '
        Me.tsmiEnglish.BackColor = System.Drawing.Color.Black
        Me.tsmiEnglish.CheckOnClick = True
        Me.tsmiEnglish.ForeColor = System.Drawing.Color.White
        Me.tsmiEnglish.Name = "tsmiEnglish"
        resources.ApplyResources(Me.tsmiEnglish, "tsmiEnglish")
        '
        'tsmiGerman
        '
        Me.tsmiGerman.BackColor = System.Drawing.Color.Black
        Me.tsmiGerman.CheckOnClick = True
        Me.tsmiGerman.ForeColor = System.Drawing.Color.White
        Me.tsmiGerman.Name = "tsmiGerman"
        resources.ApplyResources(Me.tsmiGerman, "tsmiGerman")
        '
        'tsmiBattlemetics
        '
        Me.tsmiBattlemetics.BackColor = System.Drawing.Color.Black
        Me.tsmiBattlemetics.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiServerID})
        Me.tsmiBattlemetics.ForeColor = System.Drawing.Color.White
        Me.tsmiBattlemetics.Image = My.Resources.Resources.database_storage
        Me.tsmiBattlemetics.Name = "tsmiBattlemetics"
        resources.ApplyResources(Me.tsmiBattlemetics, "tsmiBattlemetics")
        '
        'tsmiServerID
        '
        Me.tsmiServerID.ForeColor = System.Drawing.Color.White
        Me.tsmiServerID.Name = "tsmiServerID"
        resources.ApplyResources(Me.tsmiServerID, "tsmiServerID")
        '
        'tsmiTraderSystem
        '
        Me.tsmiTraderSystem.BackColor = System.Drawing.Color.Black
        Me.tsmiTraderSystem.ForeColor = System.Drawing.Color.White
        Me.tsmiTraderSystem.Image = My.Resources.Resources.SAMDB
        Me.tsmiTraderSystem.Name = "tsmiTraderSystem"
        resources.ApplyResources(Me.tsmiTraderSystem, "tsmiTraderSystem")
        '
        'tsmiLogFileViewer
        '
        Me.tsmiLogFileViewer.BackColor = System.Drawing.Color.Black
        Me.tsmiLogFileViewer.ForeColor = System.Drawing.Color.White
        Me.tsmiLogFileViewer.Image = My.Resources.Resources.samlogviewer1
        Me.tsmiLogFileViewer.Name = "tsmiLogFileViewer"
        resources.ApplyResources(Me.tsmiLogFileViewer, "tsmiLogFileViewer")
        '
        'tsmiHaendlerExcel
        '
        Me.tsmiHaendlerExcel.BackColor = System.Drawing.Color.Black
        Me.tsmiHaendlerExcel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiHaendlerExcelPath})
        Me.tsmiHaendlerExcel.ForeColor = System.Drawing.Color.White
        Me.tsmiHaendlerExcel.Image = My.Resources.Resources.trader
        Me.tsmiHaendlerExcel.Name = "tsmiHaendlerExcel"
        resources.ApplyResources(Me.tsmiHaendlerExcel, "tsmiHaendlerExcel")
        '
        'tsmiHaendlerExcelPath
        '
        Me.tsmiHaendlerExcelPath.BackColor = System.Drawing.Color.Black
        Me.tsmiHaendlerExcelPath.ForeColor = System.Drawing.Color.White
        Me.tsmiHaendlerExcelPath.Name = "tsmiHaendlerExcelPath"
        resources.ApplyResources(Me.tsmiHaendlerExcelPath, "tsmiHaendlerExcelPath")
        '
        'tsmiYourCharacter
        '
        Me.tsmiYourCharacter.BackColor = System.Drawing.Color.Black
        Me.tsmiYourCharacter.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiCharName})
        Me.tsmiYourCharacter.ForeColor = System.Drawing.Color.White
        Me.tsmiYourCharacter.Image = My.Resources.Resources.steam
        Me.tsmiYourCharacter.Name = "tsmiYourCharacter"
        resources.ApplyResources(Me.tsmiYourCharacter, "tsmiYourCharacter")
        '
        'tsmiCharName
        '
        Me.tsmiCharName.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.tsmiCharName, "tsmiCharName")
        Me.tsmiCharName.ForeColor = System.Drawing.Color.White
        Me.tsmiCharName.Name = "tsmiCharName"
        '
        'tsmiSetDiscordLink
        '
        Me.tsmiSetDiscordLink.BackColor = System.Drawing.Color.Black
        Me.tsmiSetDiscordLink.ForeColor = System.Drawing.Color.White
        Me.tsmiSetDiscordLink.Image = My.Resources.Resources.discord
        Me.tsmiSetDiscordLink.Name = "tsmiSetDiscordLink"
        resources.ApplyResources(Me.tsmiSetDiscordLink, "tsmiSetDiscordLink")
        '
        'tsmiServerRestartSettings
        '
        Me.tsmiServerRestartSettings.BackColor = System.Drawing.Color.Black
        Me.tsmiServerRestartSettings.ForeColor = System.Drawing.Color.White
        Me.tsmiServerRestartSettings.Image = My.Resources.Resources.refresh
        Me.tsmiServerRestartSettings.Name = "tsmiServerRestartSettings"
        resources.ApplyResources(Me.tsmiServerRestartSettings, "tsmiServerRestartSettings")
        '
        'tsmiSetChatLetter
        '
        Me.tsmiSetChatLetter.BackColor = System.Drawing.Color.Black
        Me.tsmiSetChatLetter.ForeColor = System.Drawing.Color.White
        Me.tsmiSetChatLetter.Image = My.Resources.Resources.chatletter
        Me.tsmiSetChatLetter.Name = "tsmiSetChatLetter"
        resources.ApplyResources(Me.tsmiSetChatLetter, "tsmiSetChatLetter")
        '
        'tsmiEditLinks
        '
        Me.tsmiEditLinks.BackColor = System.Drawing.Color.Black
        Me.tsmiEditLinks.ForeColor = System.Drawing.Color.White
        Me.tsmiEditLinks.Image = My.Resources.Resources.edit_link
        Me.tsmiEditLinks.Name = "tsmiEditLinks"
        resources.ApplyResources(Me.tsmiEditLinks, "tsmiEditLinks")
        '
        'tsmiProgramFolder
        '
        Me.tsmiProgramFolder.BackColor = System.Drawing.Color.Black
        Me.tsmiProgramFolder.ForeColor = System.Drawing.Color.White
        Me.tsmiProgramFolder.Image = My.Resources.Resources.folder
        Me.tsmiProgramFolder.Name = "tsmiProgramFolder"
        resources.ApplyResources(Me.tsmiProgramFolder, "tsmiProgramFolder")
        '
        'tsmAoT
        '
        Me.tsmAoT.BackColor = System.Drawing.Color.Black
        Me.tsmAoT.CheckOnClick = True
        Me.tsmAoT.ForeColor = System.Drawing.Color.White
        Me.tsmAoT.Name = "tsmAoT"
        resources.ApplyResources(Me.tsmAoT, "tsmAoT")
        '
        'tsmiPlayer
        '
        Me.tsmiPlayer.BackColor = System.Drawing.Color.Black
        Me.tsmiPlayer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiUnban, Me.tsmiUnMute, Me.tsmiLoadMutedPlayers, Me.tsmiUnsilence, Me.tsmiLoadSilencedPlayers})
        Me.tsmiPlayer.ForeColor = System.Drawing.Color.White
        Me.tsmiPlayer.Name = "tsmiPlayer"
        resources.ApplyResources(Me.tsmiPlayer, "tsmiPlayer")
        '
        'tsmiUnban
        '
        Me.tsmiUnban.BackColor = System.Drawing.Color.Black
        Me.tsmiUnban.ForeColor = System.Drawing.Color.White
        Me.tsmiUnban.Image = My.Resources.Resources.unban
        Me.tsmiUnban.Name = "tsmiUnban"
        resources.ApplyResources(Me.tsmiUnban, "tsmiUnban")
        '
        'tsmiUnMute
        '
        Me.tsmiUnMute.BackColor = System.Drawing.Color.Black
        Me.tsmiUnMute.ForeColor = System.Drawing.Color.White
        Me.tsmiUnMute.Image = My.Resources.Resources.unmute_blue
        Me.tsmiUnMute.Name = "tsmiUnMute"
        resources.ApplyResources(Me.tsmiUnMute, "tsmiUnMute")
        '
        'tsmiLoadMutedPlayers
        '
        Me.tsmiLoadMutedPlayers.BackColor = System.Drawing.Color.Black
        Me.tsmiLoadMutedPlayers.ForeColor = System.Drawing.Color.White
        Me.tsmiLoadMutedPlayers.Image = My.Resources.Resources.loadsilence
        Me.tsmiLoadMutedPlayers.Name = "tsmiLoadMutedPlayers"
        resources.ApplyResources(Me.tsmiLoadMutedPlayers, "tsmiLoadMutedPlayers")
        '
        'tsmiUnsilence
        '
        Me.tsmiUnsilence.BackColor = System.Drawing.Color.Black
        Me.tsmiUnsilence.ForeColor = System.Drawing.Color.White
        Me.tsmiUnsilence.Image = My.Resources.Resources.unsilenceplayer
        Me.tsmiUnsilence.Name = "tsmiUnsilence"
        resources.ApplyResources(Me.tsmiUnsilence, "tsmiUnsilence")
        '
        'tsmiLoadSilencedPlayers
        '
        Me.tsmiLoadSilencedPlayers.BackColor = System.Drawing.Color.Black
        Me.tsmiLoadSilencedPlayers.ForeColor = System.Drawing.Color.White
        Me.tsmiLoadSilencedPlayers.Image = My.Resources.Resources.loadsilence
        Me.tsmiLoadSilencedPlayers.Name = "tsmiLoadSilencedPlayers"
        resources.ApplyResources(Me.tsmiLoadSilencedPlayers, "tsmiLoadSilencedPlayers")
        '
        'Helptsmi
        '
        Me.Helptsmi.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Helptsmi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Manualtsmi, Me.Infotsmi, Me.tsmiCheckForUpdate, Me.tsmiChangelog, Me.tsmiLicense, Me.tsmiDonation})
        resources.ApplyResources(Me.Helptsmi, "Helptsmi")
        Me.Helptsmi.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Helptsmi.Name = "Helptsmi"
        '
        'Manualtsmi
        '
        Me.Manualtsmi.BackColor = System.Drawing.Color.Black
        Me.Manualtsmi.ForeColor = System.Drawing.Color.White
        Me.Manualtsmi.Image = My.Resources.Resources.manual1
        Me.Manualtsmi.Name = "Manualtsmi"
        resources.ApplyResources(Me.Manualtsmi, "Manualtsmi")
        '
        'Infotsmi
        '
        Me.Infotsmi.BackColor = System.Drawing.Color.Black
        Me.Infotsmi.ForeColor = System.Drawing.Color.White
        Me.Infotsmi.Image = My.Resources.Resources.infoicon
        Me.Infotsmi.Name = "Infotsmi"
        resources.ApplyResources(Me.Infotsmi, "Infotsmi")
        '
        'tsmiCheckForUpdate
        '
        Me.tsmiCheckForUpdate.BackColor = System.Drawing.Color.Black
        Me.tsmiCheckForUpdate.ForeColor = System.Drawing.Color.White
        Me.tsmiCheckForUpdate.Image = My.Resources.Resources.update
        Me.tsmiCheckForUpdate.Name = "tsmiCheckForUpdate"
        resources.ApplyResources(Me.tsmiCheckForUpdate, "tsmiCheckForUpdate")
        '
        'tsmiChangelog
        '
        Me.tsmiChangelog.BackColor = System.Drawing.Color.Black
        Me.tsmiChangelog.ForeColor = System.Drawing.Color.White
        Me.tsmiChangelog.Image = My.Resources.Resources.changelog
        Me.tsmiChangelog.Name = "tsmiChangelog"
        resources.ApplyResources(Me.tsmiChangelog, "tsmiChangelog")
        '
        'tsmiLicense
        '
        Me.tsmiLicense.BackColor = System.Drawing.Color.Black
        Me.tsmiLicense.ForeColor = System.Drawing.Color.White
        Me.tsmiLicense.Image = My.Resources.Resources.license
        Me.tsmiLicense.Name = "tsmiLicense"
        resources.ApplyResources(Me.tsmiLicense, "tsmiLicense")
        '
        'tsmiDonation
        '
        Me.tsmiDonation.BackColor = System.Drawing.Color.Black
        Me.tsmiDonation.ForeColor = System.Drawing.Color.White
        Me.tsmiDonation.Image = My.Resources.Resources.donation
        Me.tsmiDonation.Name = "tsmiDonation"
        resources.ApplyResources(Me.tsmiDonation, "tsmiDonation")
        '
        'btServerRestartWarning
        '
        Me.btServerRestartWarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btServerRestartWarning.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btServerRestartWarning, "btServerRestartWarning")
        Me.btServerRestartWarning.Name = "btServerRestartWarning"
        Me.btServerRestartWarning.UseVisualStyleBackColor = False
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'btAnnounce
        '
        Me.btAnnounce.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btAnnounce, "btAnnounce")
        Me.btAnnounce.ForeColor = System.Drawing.Color.Black
        Me.btAnnounce.Name = "btAnnounce"
        Me.btAnnounce.UseVisualStyleBackColor = False
        '
        'cmbAnnouncement
        '
        Me.cmbAnnouncement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnnouncement.FormattingEnabled = True
        resources.ApplyResources(Me.cmbAnnouncement, "cmbAnnouncement")
        Me.cmbAnnouncement.Name = "cmbAnnouncement"
        Me.cmbAnnouncement.Sorted = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.pbClearAnnouncement)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.tbAnnouncementText)
        Me.GroupBox4.Controls.Add(Me.btAnnouncementSave)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.tbAnnouncementName)
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'pbClearAnnouncement
        '
        Me.pbClearAnnouncement.Image = My.Resources.Resources.rubber
        resources.ApplyResources(Me.pbClearAnnouncement, "pbClearAnnouncement")
        Me.pbClearAnnouncement.Name = "pbClearAnnouncement"
        Me.pbClearAnnouncement.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbClearAnnouncement, resources.GetString("pbClearAnnouncement.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'tbAnnouncementText
        '
        resources.ApplyResources(Me.tbAnnouncementText, "tbAnnouncementText")
        Me.tbAnnouncementText.Name = "tbAnnouncementText"
        '
        'btAnnouncementSave
        '
        Me.btAnnouncementSave.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btAnnouncementSave, "btAnnouncementSave")
        Me.btAnnouncementSave.ForeColor = System.Drawing.Color.Black
        Me.btAnnouncementSave.Name = "btAnnouncementSave"
        Me.btAnnouncementSave.UseVisualStyleBackColor = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'tbAnnouncementName
        '
        resources.ApplyResources(Me.tbAnnouncementName, "tbAnnouncementName")
        Me.tbAnnouncementName.Name = "tbAnnouncementName"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Black
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.btServerRestartWarning)
        Me.TabPage3.Controls.Add(Me.gbAdminCommands)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Black
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.tbPlayerSearch)
        Me.GroupBox2.Controls.Add(Me.pbPlayerInfo)
        Me.GroupBox2.Controls.Add(Me.lblPlayerCount)
        Me.GroupBox2.Controls.Add(Me.btTeleportToMe)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.btTeleportTo)
        Me.GroupBox2.Controls.Add(Me.clbPlayers)
        Me.GroupBox2.Controls.Add(Me.btGetPlayers)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'tbPlayerSearch
        '
        resources.ApplyResources(Me.tbPlayerSearch, "tbPlayerSearch")
        Me.tbPlayerSearch.Name = "tbPlayerSearch"
        '
        'pbPlayerInfo
        '
        resources.ApplyResources(Me.pbPlayerInfo, "pbPlayerInfo")
        Me.pbPlayerInfo.Image = My.Resources.Resources.info
        Me.pbPlayerInfo.Name = "pbPlayerInfo"
        Me.pbPlayerInfo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbPlayerInfo, resources.GetString("pbPlayerInfo.ToolTip"))
        '
        'lblPlayerCount
        '
        resources.ApplyResources(Me.lblPlayerCount, "lblPlayerCount")
        Me.lblPlayerCount.Name = "lblPlayerCount"
        '
        'btTeleportToMe
        '
        Me.btTeleportToMe.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btTeleportToMe, "btTeleportToMe")
        Me.btTeleportToMe.ForeColor = System.Drawing.Color.Black
        Me.btTeleportToMe.Name = "btTeleportToMe"
        Me.ToolTip1.SetToolTip(Me.btTeleportToMe, resources.GetString("btTeleportToMe.ToolTip"))
        Me.btTeleportToMe.UseVisualStyleBackColor = False
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'btTeleportTo
        '
        Me.btTeleportTo.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btTeleportTo, "btTeleportTo")
        Me.btTeleportTo.ForeColor = System.Drawing.Color.Black
        Me.btTeleportTo.Name = "btTeleportTo"
        Me.ToolTip1.SetToolTip(Me.btTeleportTo, resources.GetString("btTeleportTo.ToolTip"))
        Me.btTeleportTo.UseVisualStyleBackColor = False
        '
        'clbPlayers
        '
        Me.clbPlayers.ContextMenuStrip = Me.cmsPlayers
        Me.clbPlayers.FormattingEnabled = True
        resources.ApplyResources(Me.clbPlayers, "clbPlayers")
        Me.clbPlayers.Name = "clbPlayers"
        '
        'cmsPlayers
        '
        Me.cmsPlayers.AllowMerge = False
        Me.cmsPlayers.BackColor = System.Drawing.Color.White
        Me.cmsPlayers.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiInfo, Me.tsmiKopie, Me.ToolStripSeparator2, Me.tsmiMute, Me.tsmiSilence, Me.tsmiKick, Me.tsmiBan, Me.ToolStripSeparator1, Me.SetFamePointsToolStripMenuItem, Me.tsmiSetBankAmount, Me.tsmiChangeBankBalance, Me.tsmiSetGoldAmount, Me.tsmiChangeGoldInventory, Me.tsmiTeleport, Me.tsmiTeleportToPlayer, Me.tsmiTeleportToVehicle, Me.tsmiTeleportToFlag, Me.tsmiDestroyPuppetsWithinRadius})
        Me.cmsPlayers.Name = "cmsPlayers"
        resources.ApplyResources(Me.cmsPlayers, "cmsPlayers")
        '
        'tsmiInfo
        '
        Me.tsmiInfo.BackColor = System.Drawing.Color.Black
        Me.tsmiInfo.ForeColor = System.Drawing.Color.White
        Me.tsmiInfo.Image = My.Resources.Resources.infoicon
        resources.ApplyResources(Me.tsmiInfo, "tsmiInfo")
        Me.tsmiInfo.Name = "tsmiInfo"
        '
        'tsmiKopie
        '
        Me.tsmiKopie.BackColor = System.Drawing.Color.Black
        Me.tsmiKopie.ForeColor = System.Drawing.Color.White
        Me.tsmiKopie.Image = My.Resources.Resources.copy
        Me.tsmiKopie.Name = "tsmiKopie"
        resources.ApplyResources(Me.tsmiKopie, "tsmiKopie")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'tsmiMute
        '
        Me.tsmiMute.BackColor = System.Drawing.Color.Black
        Me.tsmiMute.ForeColor = System.Drawing.Color.White
        Me.tsmiMute.Image = My.Resources.Resources.mute2
        Me.tsmiMute.Name = "tsmiMute"
        resources.ApplyResources(Me.tsmiMute, "tsmiMute")
        '
        'tsmiSilence
        '
        Me.tsmiSilence.BackColor = System.Drawing.Color.Black
        Me.tsmiSilence.ForeColor = System.Drawing.Color.White
        Me.tsmiSilence.Image = My.Resources.Resources.silence_blue
        Me.tsmiSilence.Name = "tsmiSilence"
        resources.ApplyResources(Me.tsmiSilence, "tsmiSilence")
        '
        'tsmiKick
        '
        Me.tsmiKick.BackColor = System.Drawing.Color.Black
        Me.tsmiKick.ForeColor = System.Drawing.Color.White
        Me.tsmiKick.Image = My.Resources.Resources.kick_icon_0
        Me.tsmiKick.Name = "tsmiKick"
        resources.ApplyResources(Me.tsmiKick, "tsmiKick")
        '
        'tsmiBan
        '
        Me.tsmiBan.BackColor = System.Drawing.Color.Black
        Me.tsmiBan.ForeColor = System.Drawing.Color.White
        Me.tsmiBan.Image = My.Resources.Resources.ban_icon_5
        Me.tsmiBan.Name = "tsmiBan"
        resources.ApplyResources(Me.tsmiBan, "tsmiBan")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'SetFamePointsToolStripMenuItem
        '
        Me.SetFamePointsToolStripMenuItem.BackColor = System.Drawing.Color.Black
        Me.SetFamePointsToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.SetFamePointsToolStripMenuItem.Image = My.Resources.Resources.famepoints
        Me.SetFamePointsToolStripMenuItem.Name = "SetFamePointsToolStripMenuItem"
        resources.ApplyResources(Me.SetFamePointsToolStripMenuItem, "SetFamePointsToolStripMenuItem")
        '
        'tsmiSetBankAmount
        '
        Me.tsmiSetBankAmount.BackColor = System.Drawing.Color.Black
        Me.tsmiSetBankAmount.ForeColor = System.Drawing.Color.White
        Me.tsmiSetBankAmount.Image = My.Resources.Resources.bankbalance
        Me.tsmiSetBankAmount.Name = "tsmiSetBankAmount"
        resources.ApplyResources(Me.tsmiSetBankAmount, "tsmiSetBankAmount")
        '
        'tsmiChangeBankBalance
        '
        Me.tsmiChangeBankBalance.BackColor = System.Drawing.Color.Black
        Me.tsmiChangeBankBalance.ForeColor = System.Drawing.Color.White
        Me.tsmiChangeBankBalance.Image = My.Resources.Resources.changebank
        Me.tsmiChangeBankBalance.Name = "tsmiChangeBankBalance"
        resources.ApplyResources(Me.tsmiChangeBankBalance, "tsmiChangeBankBalance")
        '
        'tsmiSetGoldAmount
        '
        Me.tsmiSetGoldAmount.BackColor = System.Drawing.Color.Black
        Me.tsmiSetGoldAmount.ForeColor = System.Drawing.Color.White
        Me.tsmiSetGoldAmount.Image = My.Resources.Resources.gold
        Me.tsmiSetGoldAmount.Name = "tsmiSetGoldAmount"
        resources.ApplyResources(Me.tsmiSetGoldAmount, "tsmiSetGoldAmount")
        '
        'tsmiChangeGoldInventory
        '
        Me.tsmiChangeGoldInventory.BackColor = System.Drawing.Color.Black
        Me.tsmiChangeGoldInventory.ForeColor = System.Drawing.Color.White
        Me.tsmiChangeGoldInventory.Image = My.Resources.Resources.changegold
        Me.tsmiChangeGoldInventory.Name = "tsmiChangeGoldInventory"
        resources.ApplyResources(Me.tsmiChangeGoldInventory, "tsmiChangeGoldInventory")
        '
        'tsmiTeleport
        '
        Me.tsmiTeleport.BackColor = System.Drawing.Color.Black
        Me.tsmiTeleport.ForeColor = System.Drawing.Color.White
        Me.tsmiTeleport.Image = My.Resources.Resources.teleport
        Me.tsmiTeleport.Name = "tsmiTeleport"
        resources.ApplyResources(Me.tsmiTeleport, "tsmiTeleport")
        '
        'tsmiTeleportToPlayer
        '
        Me.tsmiTeleportToPlayer.BackColor = System.Drawing.Color.Black
        Me.tsmiTeleportToPlayer.ForeColor = System.Drawing.Color.White
        Me.tsmiTeleportToPlayer.Image = My.Resources.Resources.teleportplayer
        Me.tsmiTeleportToPlayer.Name = "tsmiTeleportToPlayer"
        resources.ApplyResources(Me.tsmiTeleportToPlayer, "tsmiTeleportToPlayer")
        '
        'tsmiTeleportToVehicle
        '
        Me.tsmiTeleportToVehicle.BackColor = System.Drawing.Color.Black
        Me.tsmiTeleportToVehicle.ForeColor = System.Drawing.Color.White
        Me.tsmiTeleportToVehicle.Image = My.Resources.Resources.vehicle_teleport_png
        Me.tsmiTeleportToVehicle.Name = "tsmiTeleportToVehicle"
        resources.ApplyResources(Me.tsmiTeleportToVehicle, "tsmiTeleportToVehicle")
        '
        'tsmiTeleportToFlag
        '
        Me.tsmiTeleportToFlag.BackColor = System.Drawing.Color.Black
        Me.tsmiTeleportToFlag.ForeColor = System.Drawing.Color.White
        Me.tsmiTeleportToFlag.Image = My.Resources.Resources.flag
        Me.tsmiTeleportToFlag.Name = "tsmiTeleportToFlag"
        resources.ApplyResources(Me.tsmiTeleportToFlag, "tsmiTeleportToFlag")
        '
        'tsmiDestroyPuppetsWithinRadius
        '
        Me.tsmiDestroyPuppetsWithinRadius.BackColor = System.Drawing.Color.Black
        Me.tsmiDestroyPuppetsWithinRadius.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRadius10, Me.tsmiRadius50, Me.tsmiRadius100, Me.tsmiRadius200, Me.tsmiUserDefinedRadius})
        Me.tsmiDestroyPuppetsWithinRadius.ForeColor = System.Drawing.Color.White
        Me.tsmiDestroyPuppetsWithinRadius.Image = My.Resources.Resources.destroy1
        Me.tsmiDestroyPuppetsWithinRadius.Name = "tsmiDestroyPuppetsWithinRadius"
        resources.ApplyResources(Me.tsmiDestroyPuppetsWithinRadius, "tsmiDestroyPuppetsWithinRadius")
        '
        'tsmiRadius10
        '
        Me.tsmiRadius10.BackColor = System.Drawing.Color.Black
        Me.tsmiRadius10.ForeColor = System.Drawing.Color.White
        Me.tsmiRadius10.Name = "tsmiRadius10"
        resources.ApplyResources(Me.tsmiRadius10, "tsmiRadius10")
        '
        'tsmiRadius50
        '
        Me.tsmiRadius50.BackColor = System.Drawing.Color.Black
        Me.tsmiRadius50.ForeColor = System.Drawing.Color.White
        Me.tsmiRadius50.Name = "tsmiRadius50"
        resources.ApplyResources(Me.tsmiRadius50, "tsmiRadius50")
        '
        'tsmiRadius100
        '
        Me.tsmiRadius100.BackColor = System.Drawing.Color.Black
        Me.tsmiRadius100.ForeColor = System.Drawing.Color.White
        Me.tsmiRadius100.Name = "tsmiRadius100"
        resources.ApplyResources(Me.tsmiRadius100, "tsmiRadius100")
        '
        'tsmiRadius200
        '
        Me.tsmiRadius200.BackColor = System.Drawing.Color.Black
        Me.tsmiRadius200.ForeColor = System.Drawing.Color.White
        Me.tsmiRadius200.Name = "tsmiRadius200"
        resources.ApplyResources(Me.tsmiRadius200, "tsmiRadius200")
        '
        'tsmiUserDefinedRadius
        '
        Me.tsmiUserDefinedRadius.BackColor = System.Drawing.Color.Black
        Me.tsmiUserDefinedRadius.ForeColor = System.Drawing.Color.White
        Me.tsmiUserDefinedRadius.Name = "tsmiUserDefinedRadius"
        resources.ApplyResources(Me.tsmiUserDefinedRadius, "tsmiUserDefinedRadius")
        '
        'btGetPlayers
        '
        Me.btGetPlayers.BackColor = System.Drawing.Color.White
        Me.btGetPlayers.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btGetPlayers, "btGetPlayers")
        Me.btGetPlayers.Name = "btGetPlayers"
        Me.ToolTip1.SetToolTip(Me.btGetPlayers, resources.GetString("btGetPlayers.ToolTip"))
        Me.btGetPlayers.UseVisualStyleBackColor = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Black
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.btCopyCurrentCoord)
        Me.TabPage1.Controls.Add(Me.tbCurrentCoord)
        Me.TabPage1.Controls.Add(Me.cmbLocations)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.btTeleport)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.pbDeleteLocation)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chbShowPlayerInfos)
        Me.GroupBox6.Controls.Add(Me.chbShowVehicleInfos)
        Me.GroupBox6.Controls.Add(Me.chbShowFlagInfos)
        Me.GroupBox6.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'chbShowPlayerInfos
        '
        resources.ApplyResources(Me.chbShowPlayerInfos, "chbShowPlayerInfos")
        Me.chbShowPlayerInfos.BackColor = System.Drawing.Color.Transparent
        Me.chbShowPlayerInfos.Name = "chbShowPlayerInfos"
        Me.chbShowPlayerInfos.UseVisualStyleBackColor = False
        '
        'chbShowVehicleInfos
        '
        resources.ApplyResources(Me.chbShowVehicleInfos, "chbShowVehicleInfos")
        Me.chbShowVehicleInfos.Name = "chbShowVehicleInfos"
        Me.chbShowVehicleInfos.UseVisualStyleBackColor = True
        '
        'chbShowFlagInfos
        '
        resources.ApplyResources(Me.chbShowFlagInfos, "chbShowFlagInfos")
        Me.chbShowFlagInfos.Name = "chbShowFlagInfos"
        Me.chbShowFlagInfos.UseVisualStyleBackColor = True
        '
        'pbDeleteLocation
        '
        Me.pbDeleteLocation.Image = My.Resources.Resources.delete1
        resources.ApplyResources(Me.pbDeleteLocation, "pbDeleteLocation")
        Me.pbDeleteLocation.Name = "pbDeleteLocation"
        Me.pbDeleteLocation.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbDeleteLocation, resources.GetString("pbDeleteLocation.ToolTip"))
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Black
        Me.TabPage2.Controls.Add(Me.btRestartWarning1)
        Me.TabPage2.Controls.Add(Me.btChatRestartWarning)
        Me.TabPage2.Controls.Add(Me.btSendToChat)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.cmbAnnouncement)
        Me.TabPage2.Controls.Add(Me.btAnnounce)
        Me.TabPage2.Controls.Add(Me.pbDeleteAnnouncement)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        '
        'btRestartWarning1
        '
        Me.btRestartWarning1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btRestartWarning1.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btRestartWarning1, "btRestartWarning1")
        Me.btRestartWarning1.Name = "btRestartWarning1"
        Me.btRestartWarning1.UseVisualStyleBackColor = False
        '
        'btChatRestartWarning
        '
        Me.btChatRestartWarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btChatRestartWarning.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btChatRestartWarning, "btChatRestartWarning")
        Me.btChatRestartWarning.Name = "btChatRestartWarning"
        Me.btChatRestartWarning.UseVisualStyleBackColor = False
        '
        'btSendToChat
        '
        Me.btSendToChat.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        resources.ApplyResources(Me.btSendToChat, "btSendToChat")
        Me.btSendToChat.ForeColor = System.Drawing.Color.Black
        Me.btSendToChat.Name = "btSendToChat"
        Me.btSendToChat.UseVisualStyleBackColor = False
        '
        'pbDeleteAnnouncement
        '
        Me.pbDeleteAnnouncement.Image = My.Resources.Resources.delete1
        resources.ApplyResources(Me.pbDeleteAnnouncement, "pbDeleteAnnouncement")
        Me.pbDeleteAnnouncement.Name = "pbDeleteAnnouncement"
        Me.pbDeleteAnnouncement.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbDeleteAnnouncement, resources.GetString("pbDeleteAnnouncement.ToolTip"))
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.Black
        Me.TabPage5.Controls.Add(Me.chbAlwaysGetUserLocation)
        Me.TabPage5.Controls.Add(Me.btGetUserLocation)
        Me.TabPage5.Controls.Add(Me.lblCharLocation)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.lblVehicleCount)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.btTeleportToVehicle)
        Me.TabPage5.Controls.Add(Me.Label1)
        Me.TabPage5.Controls.Add(Me.cmbVehicleFilter)
        Me.TabPage5.Controls.Add(Me.btGetVehicles)
        Me.TabPage5.Controls.Add(Me.pbVehicleStatistic)
        Me.TabPage5.Controls.Add(Me.pbVehicleInfo)
        Me.TabPage5.Controls.Add(Me.pbDeleteAllEntries)
        Me.TabPage5.Controls.Add(Me.pbDeleteVehicle)
        Me.TabPage5.Controls.Add(Me.lsbVehicles)
        Me.TabPage5.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        '
        'chbAlwaysGetUserLocation
        '
        resources.ApplyResources(Me.chbAlwaysGetUserLocation, "chbAlwaysGetUserLocation")
        Me.chbAlwaysGetUserLocation.Name = "chbAlwaysGetUserLocation"
        Me.chbAlwaysGetUserLocation.UseVisualStyleBackColor = True
        '
        'btGetUserLocation
        '
        Me.btGetUserLocation.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btGetUserLocation, "btGetUserLocation")
        Me.btGetUserLocation.ForeColor = System.Drawing.Color.Black
        Me.btGetUserLocation.Name = "btGetUserLocation"
        Me.btGetUserLocation.UseVisualStyleBackColor = False
        '
        'lblCharLocation
        '
        resources.ApplyResources(Me.lblCharLocation, "lblCharLocation")
        Me.lblCharLocation.Name = "lblCharLocation"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'lblVehicleCount
        '
        resources.ApplyResources(Me.lblVehicleCount, "lblVehicleCount")
        Me.lblVehicleCount.Name = "lblVehicleCount"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'btTeleportToVehicle
        '
        Me.btTeleportToVehicle.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btTeleportToVehicle, "btTeleportToVehicle")
        Me.btTeleportToVehicle.ForeColor = System.Drawing.Color.Black
        Me.btTeleportToVehicle.Name = "btTeleportToVehicle"
        Me.btTeleportToVehicle.UseVisualStyleBackColor = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmbVehicleFilter
        '
        Me.cmbVehicleFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVehicleFilter.FormattingEnabled = True
        Me.cmbVehicleFilter.Items.AddRange(New Object() {resources.GetString("cmbVehicleFilter.Items"), resources.GetString("cmbVehicleFilter.Items1"), resources.GetString("cmbVehicleFilter.Items2"), resources.GetString("cmbVehicleFilter.Items3"), resources.GetString("cmbVehicleFilter.Items4"), resources.GetString("cmbVehicleFilter.Items5"), resources.GetString("cmbVehicleFilter.Items6"), resources.GetString("cmbVehicleFilter.Items7"), resources.GetString("cmbVehicleFilter.Items8"), resources.GetString("cmbVehicleFilter.Items9")})
        resources.ApplyResources(Me.cmbVehicleFilter, "cmbVehicleFilter")
        Me.cmbVehicleFilter.Name = "cmbVehicleFilter"
        '
        'btGetVehicles
        '
        Me.btGetVehicles.BackColor = System.Drawing.Color.White
        Me.btGetVehicles.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btGetVehicles, "btGetVehicles")
        Me.btGetVehicles.Name = "btGetVehicles"
        Me.ToolTip1.SetToolTip(Me.btGetVehicles, resources.GetString("btGetVehicles.ToolTip"))
        Me.btGetVehicles.UseVisualStyleBackColor = False
        '
        'pbVehicleStatistic
        '
        Me.pbVehicleStatistic.Image = My.Resources.Resources.statistic
        resources.ApplyResources(Me.pbVehicleStatistic, "pbVehicleStatistic")
        Me.pbVehicleStatistic.Name = "pbVehicleStatistic"
        Me.pbVehicleStatistic.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbVehicleStatistic, resources.GetString("pbVehicleStatistic.ToolTip"))
        '
        'pbVehicleInfo
        '
        Me.pbVehicleInfo.Image = My.Resources.Resources.infoicon
        resources.ApplyResources(Me.pbVehicleInfo, "pbVehicleInfo")
        Me.pbVehicleInfo.Name = "pbVehicleInfo"
        Me.pbVehicleInfo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbVehicleInfo, resources.GetString("pbVehicleInfo.ToolTip"))
        '
        'pbDeleteAllEntries
        '
        resources.ApplyResources(Me.pbDeleteAllEntries, "pbDeleteAllEntries")
        Me.pbDeleteAllEntries.Image = My.Resources.Resources.destroy
        Me.pbDeleteAllEntries.Name = "pbDeleteAllEntries"
        Me.pbDeleteAllEntries.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbDeleteAllEntries, resources.GetString("pbDeleteAllEntries.ToolTip"))
        '
        'pbDeleteVehicle
        '
        Me.pbDeleteVehicle.Image = My.Resources.Resources.delete1
        resources.ApplyResources(Me.pbDeleteVehicle, "pbDeleteVehicle")
        Me.pbDeleteVehicle.Name = "pbDeleteVehicle"
        Me.pbDeleteVehicle.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbDeleteVehicle, resources.GetString("pbDeleteVehicle.ToolTip"))
        '
        'lsbVehicles
        '
        Me.lsbVehicles.ContextMenuStrip = Me.cmsVehicles
        Me.lsbVehicles.FormattingEnabled = True
        resources.ApplyResources(Me.lsbVehicles, "lsbVehicles")
        Me.lsbVehicles.Name = "lsbVehicles"
        '
        'cmsVehicles
        '
        Me.cmsVehicles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiVehicleInfo, Me.tsmiVehicleCopy, Me.tsmiSetAlias, Me.tsmiSearchVehicle, Me.tsmiResetSearchVehicle})
        Me.cmsVehicles.Name = "cmsVehicles"
        resources.ApplyResources(Me.cmsVehicles, "cmsVehicles")
        '
        'tsmiVehicleInfo
        '
        Me.tsmiVehicleInfo.BackColor = System.Drawing.Color.Black
        Me.tsmiVehicleInfo.ForeColor = System.Drawing.Color.White
        Me.tsmiVehicleInfo.Image = My.Resources.Resources.infoicon
        Me.tsmiVehicleInfo.Name = "tsmiVehicleInfo"
        resources.ApplyResources(Me.tsmiVehicleInfo, "tsmiVehicleInfo")
        '
        'tsmiVehicleCopy
        '
        Me.tsmiVehicleCopy.BackColor = System.Drawing.Color.Black
        Me.tsmiVehicleCopy.ForeColor = System.Drawing.Color.White
        Me.tsmiVehicleCopy.Image = My.Resources.Resources.copy
        Me.tsmiVehicleCopy.Name = "tsmiVehicleCopy"
        resources.ApplyResources(Me.tsmiVehicleCopy, "tsmiVehicleCopy")
        '
        'tsmiSetAlias
        '
        Me.tsmiSetAlias.BackColor = System.Drawing.Color.Black
        Me.tsmiSetAlias.ForeColor = System.Drawing.Color.White
        Me.tsmiSetAlias.Image = My.Resources.Resources.rename
        Me.tsmiSetAlias.Name = "tsmiSetAlias"
        resources.ApplyResources(Me.tsmiSetAlias, "tsmiSetAlias")
        '
        'tsmiSearchVehicle
        '
        Me.tsmiSearchVehicle.BackColor = System.Drawing.Color.Black
        Me.tsmiSearchVehicle.ForeColor = System.Drawing.Color.White
        Me.tsmiSearchVehicle.Image = My.Resources.Resources.search
        Me.tsmiSearchVehicle.Name = "tsmiSearchVehicle"
        resources.ApplyResources(Me.tsmiSearchVehicle, "tsmiSearchVehicle")
        '
        'tsmiResetSearchVehicle
        '
        Me.tsmiResetSearchVehicle.BackColor = System.Drawing.Color.Black
        Me.tsmiResetSearchVehicle.ForeColor = System.Drawing.Color.White
        Me.tsmiResetSearchVehicle.Image = My.Resources.Resources.reset
        Me.tsmiResetSearchVehicle.Name = "tsmiResetSearchVehicle"
        resources.ApplyResources(Me.tsmiResetSearchVehicle, "tsmiResetSearchVehicle")
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.Black
        Me.TabPage6.Controls.Add(Me.Button1)
        Me.TabPage6.Controls.Add(Me.lblSquadMemberCount)
        Me.TabPage6.Controls.Add(Me.lblSquadCount)
        Me.TabPage6.Controls.Add(Me.btGetSquads)
        Me.TabPage6.Controls.Add(Me.Label15)
        Me.TabPage6.Controls.Add(Me.Label12)
        Me.TabPage6.Controls.Add(Me.pbDeleteSquad)
        Me.TabPage6.Controls.Add(Me.obSquadMemberInfo)
        Me.TabPage6.Controls.Add(Me.lsbSquadMembers)
        Me.TabPage6.Controls.Add(Me.lsbSquads)
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.Name = "TabPage6"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'lblSquadMemberCount
        '
        resources.ApplyResources(Me.lblSquadMemberCount, "lblSquadMemberCount")
        Me.lblSquadMemberCount.Name = "lblSquadMemberCount"
        '
        'lblSquadCount
        '
        resources.ApplyResources(Me.lblSquadCount, "lblSquadCount")
        Me.lblSquadCount.Name = "lblSquadCount"
        '
        'btGetSquads
        '
        Me.btGetSquads.BackColor = System.Drawing.Color.White
        Me.btGetSquads.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btGetSquads, "btGetSquads")
        Me.btGetSquads.Name = "btGetSquads"
        Me.btGetSquads.UseVisualStyleBackColor = False
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'pbDeleteSquad
        '
        Me.pbDeleteSquad.Image = My.Resources.Resources.delete1
        resources.ApplyResources(Me.pbDeleteSquad, "pbDeleteSquad")
        Me.pbDeleteSquad.Name = "pbDeleteSquad"
        Me.pbDeleteSquad.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbDeleteSquad, resources.GetString("pbDeleteSquad.ToolTip"))
        '
        'obSquadMemberInfo
        '
        resources.ApplyResources(Me.obSquadMemberInfo, "obSquadMemberInfo")
        Me.obSquadMemberInfo.Image = My.Resources.Resources.infoicon
        Me.obSquadMemberInfo.Name = "obSquadMemberInfo"
        Me.obSquadMemberInfo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.obSquadMemberInfo, resources.GetString("obSquadMemberInfo.ToolTip"))
        '
        'lsbSquadMembers
        '
        Me.lsbSquadMembers.ContextMenuStrip = Me.cmsSquadMember
        Me.lsbSquadMembers.FormattingEnabled = True
        resources.ApplyResources(Me.lsbSquadMembers, "lsbSquadMembers")
        Me.lsbSquadMembers.Name = "lsbSquadMembers"
        '
        'cmsSquadMember
        '
        Me.cmsSquadMember.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.cmsSquadMember, "cmsSquadMember")
        Me.cmsSquadMember.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msiSquadInfo, Me.tmsiSquadListBan, Me.SetFamePointsToolStripMenuItem1})
        Me.cmsSquadMember.Name = "cmsSquadMember"
        '
        'msiSquadInfo
        '
        Me.msiSquadInfo.BackColor = System.Drawing.Color.Black
        Me.msiSquadInfo.ForeColor = System.Drawing.Color.White
        Me.msiSquadInfo.Image = My.Resources.Resources.infoicon
        Me.msiSquadInfo.Name = "msiSquadInfo"
        resources.ApplyResources(Me.msiSquadInfo, "msiSquadInfo")
        '
        'tmsiSquadListBan
        '
        Me.tmsiSquadListBan.BackColor = System.Drawing.Color.Black
        Me.tmsiSquadListBan.ForeColor = System.Drawing.Color.White
        Me.tmsiSquadListBan.Image = My.Resources.Resources.ban_icon_5
        Me.tmsiSquadListBan.Name = "tmsiSquadListBan"
        resources.ApplyResources(Me.tmsiSquadListBan, "tmsiSquadListBan")
        '
        'SetFamePointsToolStripMenuItem1
        '
        Me.SetFamePointsToolStripMenuItem1.BackColor = System.Drawing.Color.Black
        Me.SetFamePointsToolStripMenuItem1.ForeColor = System.Drawing.Color.White
        Me.SetFamePointsToolStripMenuItem1.Image = My.Resources.Resources.famepoints
        Me.SetFamePointsToolStripMenuItem1.Name = "SetFamePointsToolStripMenuItem1"
        resources.ApplyResources(Me.SetFamePointsToolStripMenuItem1, "SetFamePointsToolStripMenuItem1")
        '
        'lsbSquads
        '
        Me.lsbSquads.FormattingEnabled = True
        resources.ApplyResources(Me.lsbSquads, "lsbSquads")
        Me.lsbSquads.Name = "lsbSquads"
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.Black
        Me.TabPage10.Controls.Add(Me.btTeleportToFlag)
        Me.TabPage10.Controls.Add(Me.lblFlagCount)
        Me.TabPage10.Controls.Add(Me.Label26)
        Me.TabPage10.Controls.Add(Me.clbFlags)
        Me.TabPage10.Controls.Add(Me.btGetFlags)
        resources.ApplyResources(Me.TabPage10, "TabPage10")
        Me.TabPage10.Name = "TabPage10"
        '
        'btTeleportToFlag
        '
        Me.btTeleportToFlag.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btTeleportToFlag, "btTeleportToFlag")
        Me.btTeleportToFlag.ForeColor = System.Drawing.Color.Black
        Me.btTeleportToFlag.Name = "btTeleportToFlag"
        Me.btTeleportToFlag.UseVisualStyleBackColor = False
        '
        'lblFlagCount
        '
        resources.ApplyResources(Me.lblFlagCount, "lblFlagCount")
        Me.lblFlagCount.Name = "lblFlagCount"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'clbFlags
        '
        Me.clbFlags.ContextMenuStrip = Me.cmsFlags
        Me.clbFlags.FormattingEnabled = True
        resources.ApplyResources(Me.clbFlags, "clbFlags")
        Me.clbFlags.Name = "clbFlags"
        '
        'cmsFlags
        '
        Me.cmsFlags.BackColor = System.Drawing.Color.Black
        Me.cmsFlags.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TeleportToToolStripMenuItem, Me.tsmiCopyFlagInfo})
        Me.cmsFlags.Name = "cmsFlags"
        resources.ApplyResources(Me.cmsFlags, "cmsFlags")
        '
        'TeleportToToolStripMenuItem
        '
        resources.ApplyResources(Me.TeleportToToolStripMenuItem, "TeleportToToolStripMenuItem")
        Me.TeleportToToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.TeleportToToolStripMenuItem.Image = My.Resources.Resources.flag
        Me.TeleportToToolStripMenuItem.Name = "TeleportToToolStripMenuItem"
        '
        'tsmiCopyFlagInfo
        '
        resources.ApplyResources(Me.tsmiCopyFlagInfo, "tsmiCopyFlagInfo")
        Me.tsmiCopyFlagInfo.ForeColor = System.Drawing.Color.White
        Me.tsmiCopyFlagInfo.Image = My.Resources.Resources.copy
        Me.tsmiCopyFlagInfo.Name = "tsmiCopyFlagInfo"
        '
        'btGetFlags
        '
        Me.btGetFlags.BackColor = System.Drawing.Color.White
        Me.btGetFlags.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.btGetFlags, "btGetFlags")
        Me.btGetFlags.Name = "btGetFlags"
        Me.ToolTip1.SetToolTip(Me.btGetFlags, resources.GetString("btGetFlags.ToolTip"))
        Me.btGetFlags.UseVisualStyleBackColor = False
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.Color.Black
        Me.TabPage9.Controls.Add(Me.Label23)
        Me.TabPage9.Controls.Add(Me.cmbCategory)
        Me.TabPage9.Controls.Add(Me.tbItemFilter)
        Me.TabPage9.Controls.Add(Me.cmbItems)
        Me.TabPage9.Controls.Add(Me.cmbSubCategory)
        Me.TabPage9.Controls.Add(Me.Label20)
        Me.TabPage9.Controls.Add(Me.nudItemCount)
        Me.TabPage9.Controls.Add(Me.Label21)
        Me.TabPage9.Controls.Add(Me.Label22)
        Me.TabPage9.Controls.Add(Me.btnSpawnItem)
        resources.ApplyResources(Me.TabPage9, "TabPage9")
        Me.TabPage9.Name = "TabPage9"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'cmbCategory
        '
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbCategory, "cmbCategory")
        Me.cmbCategory.FormattingEnabled = True
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Sorted = True
        '
        'tbItemFilter
        '
        resources.ApplyResources(Me.tbItemFilter, "tbItemFilter")
        Me.tbItemFilter.Name = "tbItemFilter"
        '
        'cmbItems
        '
        Me.cmbItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbItems, "cmbItems")
        Me.cmbItems.FormattingEnabled = True
        Me.cmbItems.Name = "cmbItems"
        Me.cmbItems.Sorted = True
        '
        'cmbSubCategory
        '
        Me.cmbSubCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbSubCategory, "cmbSubCategory")
        Me.cmbSubCategory.FormattingEnabled = True
        Me.cmbSubCategory.Name = "cmbSubCategory"
        Me.cmbSubCategory.Sorted = True
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'nudItemCount
        '
        resources.ApplyResources(Me.nudItemCount, "nudItemCount")
        Me.nudItemCount.Name = "nudItemCount"
        Me.nudItemCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'btnSpawnItem
        '
        Me.btnSpawnItem.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btnSpawnItem, "btnSpawnItem")
        Me.btnSpawnItem.ForeColor = System.Drawing.Color.Black
        Me.btnSpawnItem.Name = "btnSpawnItem"
        Me.btnSpawnItem.UseVisualStyleBackColor = False
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.Black
        Me.TabPage7.Controls.Add(Me.GroupBox3)
        Me.TabPage7.Controls.Add(Me.Label16)
        Me.TabPage7.Controls.Add(Me.cmbPackages)
        Me.TabPage7.Controls.Add(Me.btSpawn)
        Me.TabPage7.Controls.Add(Me.pbDeletePackage)
        Me.TabPage7.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TabPage7, "TabPage7")
        Me.TabPage7.Name = "TabPage7"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.pbEditor)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.pbClear)
        Me.GroupBox3.Controls.Add(Me.tbPackageContent)
        Me.GroupBox3.Controls.Add(Me.btSavePackage)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.tbPackageName)
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'pbEditor
        '
        resources.ApplyResources(Me.pbEditor, "pbEditor")
        Me.pbEditor.Image = My.Resources.Resources.edit
        Me.pbEditor.Name = "pbEditor"
        Me.pbEditor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbEditor, resources.GetString("pbEditor.ToolTip"))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'pbClear
        '
        Me.pbClear.Image = My.Resources.Resources.rubber
        resources.ApplyResources(Me.pbClear, "pbClear")
        Me.pbClear.Name = "pbClear"
        Me.pbClear.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbClear, resources.GetString("pbClear.ToolTip"))
        '
        'tbPackageContent
        '
        resources.ApplyResources(Me.tbPackageContent, "tbPackageContent")
        Me.tbPackageContent.Name = "tbPackageContent"
        '
        'btSavePackage
        '
        Me.btSavePackage.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btSavePackage, "btSavePackage")
        Me.btSavePackage.ForeColor = System.Drawing.Color.Black
        Me.btSavePackage.Name = "btSavePackage"
        Me.btSavePackage.UseVisualStyleBackColor = False
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'tbPackageName
        '
        resources.ApplyResources(Me.tbPackageName, "tbPackageName")
        Me.tbPackageName.Name = "tbPackageName"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'cmbPackages
        '
        Me.cmbPackages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPackages.FormattingEnabled = True
        resources.ApplyResources(Me.cmbPackages, "cmbPackages")
        Me.cmbPackages.Name = "cmbPackages"
        Me.cmbPackages.Sorted = True
        '
        'btSpawn
        '
        Me.btSpawn.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btSpawn, "btSpawn")
        Me.btSpawn.ForeColor = System.Drawing.Color.Black
        Me.btSpawn.Name = "btSpawn"
        Me.btSpawn.UseVisualStyleBackColor = False
        '
        'pbDeletePackage
        '
        Me.pbDeletePackage.Image = My.Resources.Resources.delete1
        resources.ApplyResources(Me.pbDeletePackage, "pbDeletePackage")
        Me.pbDeletePackage.Name = "pbDeletePackage"
        Me.pbDeletePackage.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbDeletePackage, resources.GetString("pbDeletePackage.ToolTip"))
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.Black
        Me.TabPage8.Controls.Add(Me.Label24)
        Me.TabPage8.Controls.Add(Me.cmbPlayer)
        Me.TabPage8.Controls.Add(Me.btCommandLocation)
        Me.TabPage8.Controls.Add(Me.btSaveCommand)
        Me.TabPage8.Controls.Add(Me.btSendCurrentCommand)
        Me.TabPage8.Controls.Add(Me.Label25)
        Me.TabPage8.Controls.Add(Me.tbCurrentCommand)
        Me.TabPage8.Controls.Add(Me.tbCommandCoord)
        Me.TabPage8.Controls.Add(Me.lblCoord)
        Me.TabPage8.Controls.Add(Me.lblLocation)
        Me.TabPage8.Controls.Add(Me.cmbLocation)
        Me.TabPage8.Controls.Add(Me.lblbool)
        Me.TabPage8.Controls.Add(Me.cmbBoolean)
        Me.TabPage8.Controls.Add(Me.tbNumber)
        Me.TabPage8.Controls.Add(Me.lblNumber)
        Me.TabPage8.Controls.Add(Me.lblAnimal)
        Me.TabPage8.Controls.Add(Me.lblZombies)
        Me.TabPage8.Controls.Add(Me.cmbAnimals)
        Me.TabPage8.Controls.Add(Me.cmbZombies)
        Me.TabPage8.Controls.Add(Me.lblCommandCount)
        Me.TabPage8.Controls.Add(Me.Label10)
        Me.TabPage8.Controls.Add(Me.pbDeleteCommand)
        Me.TabPage8.Controls.Add(Me.lsbCommands)
        resources.ApplyResources(Me.TabPage8, "TabPage8")
        Me.TabPage8.Name = "TabPage8"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'cmbPlayer
        '
        Me.cmbPlayer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayer.DropDownWidth = 300
        resources.ApplyResources(Me.cmbPlayer, "cmbPlayer")
        Me.cmbPlayer.FormattingEnabled = True
        Me.cmbPlayer.Name = "cmbPlayer"
        '
        'btCommandLocation
        '
        Me.btCommandLocation.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btCommandLocation, "btCommandLocation")
        Me.btCommandLocation.ForeColor = System.Drawing.Color.Black
        Me.btCommandLocation.Name = "btCommandLocation"
        Me.btCommandLocation.UseVisualStyleBackColor = False
        '
        'btSaveCommand
        '
        Me.btSaveCommand.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btSaveCommand, "btSaveCommand")
        Me.btSaveCommand.ForeColor = System.Drawing.Color.Black
        Me.btSaveCommand.Name = "btSaveCommand"
        Me.btSaveCommand.UseVisualStyleBackColor = False
        '
        'btSendCurrentCommand
        '
        Me.btSendCurrentCommand.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.btSendCurrentCommand, "btSendCurrentCommand")
        Me.btSendCurrentCommand.ForeColor = System.Drawing.Color.Black
        Me.btSendCurrentCommand.Name = "btSendCurrentCommand"
        Me.btSendCurrentCommand.UseVisualStyleBackColor = False
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'tbCurrentCommand
        '
        resources.ApplyResources(Me.tbCurrentCommand, "tbCurrentCommand")
        Me.tbCurrentCommand.Name = "tbCurrentCommand"
        '
        'tbCommandCoord
        '
        resources.ApplyResources(Me.tbCommandCoord, "tbCommandCoord")
        Me.tbCommandCoord.Name = "tbCommandCoord"
        '
        'lblCoord
        '
        resources.ApplyResources(Me.lblCoord, "lblCoord")
        Me.lblCoord.Name = "lblCoord"
        '
        'lblLocation
        '
        resources.ApplyResources(Me.lblLocation, "lblLocation")
        Me.lblLocation.Name = "lblLocation"
        '
        'cmbLocation
        '
        Me.cmbLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbLocation, "cmbLocation")
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.Name = "cmbLocation"
        '
        'lblbool
        '
        resources.ApplyResources(Me.lblbool, "lblbool")
        Me.lblbool.Name = "lblbool"
        '
        'cmbBoolean
        '
        Me.cmbBoolean.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBoolean, "cmbBoolean")
        Me.cmbBoolean.FormattingEnabled = True
        Me.cmbBoolean.Items.AddRange(New Object() {resources.GetString("cmbBoolean.Items"), resources.GetString("cmbBoolean.Items1")})
        Me.cmbBoolean.Name = "cmbBoolean"
        '
        'tbNumber
        '
        resources.ApplyResources(Me.tbNumber, "tbNumber")
        Me.tbNumber.Name = "tbNumber"
        '
        'lblNumber
        '
        resources.ApplyResources(Me.lblNumber, "lblNumber")
        Me.lblNumber.Name = "lblNumber"
        '
        'lblAnimal
        '
        resources.ApplyResources(Me.lblAnimal, "lblAnimal")
        Me.lblAnimal.Name = "lblAnimal"
        '
        'lblZombies
        '
        resources.ApplyResources(Me.lblZombies, "lblZombies")
        Me.lblZombies.Name = "lblZombies"
        '
        'cmbAnimals
        '
        Me.cmbAnimals.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAnimals.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbAnimals, "cmbAnimals")
        Me.cmbAnimals.FormattingEnabled = True
        Me.cmbAnimals.Items.AddRange(New Object() {resources.GetString("cmbAnimals.Items"), resources.GetString("cmbAnimals.Items1"), resources.GetString("cmbAnimals.Items2"), resources.GetString("cmbAnimals.Items3"), resources.GetString("cmbAnimals.Items4"), resources.GetString("cmbAnimals.Items5"), resources.GetString("cmbAnimals.Items6"), resources.GetString("cmbAnimals.Items7"), resources.GetString("cmbAnimals.Items8"), resources.GetString("cmbAnimals.Items9"), resources.GetString("cmbAnimals.Items10")})
        Me.cmbAnimals.Name = "cmbAnimals"
        Me.cmbAnimals.Sorted = True
        '
        'cmbZombies
        '
        Me.cmbZombies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbZombies, "cmbZombies")
        Me.cmbZombies.FormattingEnabled = True
        Me.cmbZombies.Items.AddRange(New Object() {resources.GetString("cmbZombies.Items"), resources.GetString("cmbZombies.Items1"), resources.GetString("cmbZombies.Items2"), resources.GetString("cmbZombies.Items3"), resources.GetString("cmbZombies.Items4"), resources.GetString("cmbZombies.Items5"), resources.GetString("cmbZombies.Items6"), resources.GetString("cmbZombies.Items7"), resources.GetString("cmbZombies.Items8"), resources.GetString("cmbZombies.Items9"), resources.GetString("cmbZombies.Items10"), resources.GetString("cmbZombies.Items11"), resources.GetString("cmbZombies.Items12"), resources.GetString("cmbZombies.Items13"), resources.GetString("cmbZombies.Items14"), resources.GetString("cmbZombies.Items15"), resources.GetString("cmbZombies.Items16"), resources.GetString("cmbZombies.Items17"), resources.GetString("cmbZombies.Items18")})
        Me.cmbZombies.Name = "cmbZombies"
        Me.cmbZombies.Sorted = True
        '
        'lblCommandCount
        '
        resources.ApplyResources(Me.lblCommandCount, "lblCommandCount")
        Me.lblCommandCount.Name = "lblCommandCount"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'pbDeleteCommand
        '
        resources.ApplyResources(Me.pbDeleteCommand, "pbDeleteCommand")
        Me.pbDeleteCommand.Image = My.Resources.Resources.delete1
        Me.pbDeleteCommand.Name = "pbDeleteCommand"
        Me.pbDeleteCommand.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pbDeleteCommand, resources.GetString("pbDeleteCommand.ToolTip"))
        '
        'lsbCommands
        '
        Me.lsbCommands.FormattingEnabled = True
        resources.ApplyResources(Me.lsbCommands, "lsbCommands")
        Me.lsbCommands.Name = "lsbCommands"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Black
        Me.TabPage4.Controls.Add(Me.btCopyDCLink)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.tbDiscordLink)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        '
        'chbStandBy
        '
        resources.ApplyResources(Me.chbStandBy, "chbStandBy")
        Me.chbStandBy.BackColor = System.Drawing.Color.Transparent
        Me.chbStandBy.Name = "chbStandBy"
        Me.chbStandBy.UseVisualStyleBackColor = False
        '
        'lblPlayers
        '
        resources.ApplyResources(Me.lblPlayers, "lblPlayers")
        Me.lblPlayers.Name = "lblPlayers"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Black
        Me.GroupBox5.Controls.Add(Me.lblPlayers)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Silver
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.btExit
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.chbStandBy)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblTitel)
        Me.Controls.Add(Me.btExit)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.gbAdminCommands.ResumeLayout(False)
        Me.gbAdminCommands.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.pbClearAnnouncement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbPlayerInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsPlayers.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.pbDeleteLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.pbDeleteAnnouncement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.pbVehicleStatistic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVehicleInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDeleteAllEntries, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDeleteVehicle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsVehicles.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.pbDeleteSquad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.obSquadMemberInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsSquadMember.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.cmsFlags.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        CType(Me.nudItemCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.pbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDeletePackage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.pbDeleteCommand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
