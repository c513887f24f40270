Namespace SAM
Partial Class MainView
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainView))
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
        Me.btLocationSave = New System.Windows.Forms.Button()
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
        Me.tsmiLFV = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEconomyManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiJsonManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLanguage = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEnglish = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiGerman = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiBattlemetics = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiServerID = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiTraderSystem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiSetDiscordLink = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiServerRestartSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSetChatLetter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiEditLinks = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiProgramFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiDroneMode = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.tsmiSAMSupportDiscord = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDonation = New System.Windows.Forms.ToolStripMenuItem()
        Me.btServerRestartWarning = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btAnnounce = New System.Windows.Forms.Button()
        Me.cmbAnnouncement = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbAnnouncementText = New System.Windows.Forms.TextBox()
        Me.btAnnouncementSave = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btClearAnnouncementContent = New System.Windows.Forms.Button()
        Me.tbAnnouncementName = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btPlayerInfo = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbPlayerSearch = New System.Windows.Forms.TextBox()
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
        Me.tsmiSetFakeName = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSetFamePoints = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSetBankAmount = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiChangeBankBalance = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSetGoldAmount = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiChangeGoldInventory = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeleport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeleportToPlayer = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeleportToVehicle = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTeleportToFlag = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiDestroyPuppetsWithinRadius = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRadius10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRadius50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRadius100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRadius200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiUserDefinedRadius = New System.Windows.Forms.ToolStripMenuItem()
        Me.btGetPlayers = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btMapTeleport = New System.Windows.Forms.Button()
        Me.btDeleteLocation = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chbShowPlayerInfos = New System.Windows.Forms.CheckBox()
        Me.chbShowVehicleInfos = New System.Windows.Forms.CheckBox()
        Me.chbShowFlagInfos = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btRestartWarning1 = New System.Windows.Forms.Button()
        Me.btChatRestartWarning = New System.Windows.Forms.Button()
        Me.btSendToChat = New System.Windows.Forms.Button()
        Me.btDeleteAnnouncement = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.chbAlwaysGetUserLocation = New System.Windows.Forms.CheckBox()
        Me.btGetUserLocation = New System.Windows.Forms.Button()
        Me.lblCharLocation = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblVehicleCount = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btTeleportToVehicle = New System.Windows.Forms.Button()
        Me.lblVehicleFilter = New System.Windows.Forms.Label()
        Me.cmbVehicleFilter = New System.Windows.Forms.ComboBox()
        Me.btGetVehicles = New System.Windows.Forms.Button()
        Me.btDeleteAllEntriesFromVehilcle = New System.Windows.Forms.Button()
        Me.btVehicleStatistic = New System.Windows.Forms.Button()
        Me.btDeleteVehicle = New System.Windows.Forms.Button()
        Me.btVehicleInfo = New System.Windows.Forms.Button()
        Me.lsbVehicles = New System.Windows.Forms.ListBox()
        Me.cmsVehicles = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiVehicleInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiVehicleCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSetAlias = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSearchVehicle = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiResetSearchVehicle = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.btListAllPlayersInSquad = New System.Windows.Forms.Button()
        Me.lblSquadMemberCount = New System.Windows.Forms.Label()
        Me.lblSquadCount = New System.Windows.Forms.Label()
        Me.btGetSquads = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btDeleteSquad = New System.Windows.Forms.Button()
        Me.btShowSquadPlayers = New System.Windows.Forms.Button()
        Me.lsbSquadMembers = New System.Windows.Forms.ListBox()
        Me.cmsSquadMember = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.msiSquadInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmsiSquadListBan = New System.Windows.Forms.ToolStripMenuItem()
        Me.lsbSquads = New System.Windows.Forms.ListBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.clbFlags = New System.Windows.Forms.ListBox()
        Me.cmsFlags = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TeleportToToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCopyFlagInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbFlagSearch = New System.Windows.Forms.TextBox()
        Me.btTeleportToFlag = New System.Windows.Forms.Button()
        Me.lblFlagCount = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btGetFlags = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.btDeletePackage = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbPackageContent = New System.Windows.Forms.TextBox()
        Me.btPackageSave = New System.Windows.Forms.Button()
        Me.btOpenPackageInEditor = New System.Windows.Forms.Button()
        Me.btClearPackageContent = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbPackageName = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbPackages = New System.Windows.Forms.ComboBox()
        Me.btSpawn = New System.Windows.Forms.Button()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.btDeleteCommand = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cmbPlayer = New System.Windows.Forms.ComboBox()
        Me.btCommandLocation = New System.Windows.Forms.Button()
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
        Me.btCommandSave = New System.Windows.Forms.Button()
        Me.lsbCommands = New System.Windows.Forms.ListBox()
        Me.Links = New System.Windows.Forms.TabPage()
        Me.MainToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btStandBy = New System.Windows.Forms.Button()
        Me.btClose = New System.Windows.Forms.Button()
        Me.lblPlayers = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.gbAdminCommands.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.cmsPlayers.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.cmsVehicles.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.cmsSquadMember.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.cmsFlags.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Links.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.AutoEllipsis = True
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.ForeColor = System.Drawing.Color.Silver
        Me.lblTitel.Name = "lblTitel"
        Me.MainToolTip.SetToolTip(Me.lblTitel, resources.GetString("lblTitel.ToolTip"))
        '
        'gbAdminCommands
        '
        resources.ApplyResources(Me.gbAdminCommands, "gbAdminCommands")
        Me.gbAdminCommands.Controls.Add(Me.btSet)
        Me.gbAdminCommands.Controls.Add(Me.cbListPlayers)
        Me.gbAdminCommands.Controls.Add(Me.cbPlayerOnMap)
        Me.gbAdminCommands.Controls.Add(Me.cbPlayerNames)
        Me.gbAdminCommands.Controls.Add(Me.cbGodMode)
        Me.gbAdminCommands.ForeColor = System.Drawing.Color.White
        Me.gbAdminCommands.Name = "gbAdminCommands"
        Me.gbAdminCommands.TabStop = False
        Me.MainToolTip.SetToolTip(Me.gbAdminCommands, resources.GetString("gbAdminCommands.ToolTip"))
        '
        'btSet
        '
        resources.ApplyResources(Me.btSet, "btSet")
        Me.btSet.BackColor = System.Drawing.Color.White
        Me.btSet.ForeColor = System.Drawing.Color.Black
        Me.btSet.Name = "btSet"
        Me.MainToolTip.SetToolTip(Me.btSet, resources.GetString("btSet.ToolTip"))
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
        Me.MainToolTip.SetToolTip(Me.cbListPlayers, resources.GetString("cbListPlayers.ToolTip"))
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
        Me.MainToolTip.SetToolTip(Me.cbPlayerOnMap, resources.GetString("cbPlayerOnMap.ToolTip"))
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
        Me.MainToolTip.SetToolTip(Me.cbPlayerNames, resources.GetString("cbPlayerNames.ToolTip"))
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
        Me.MainToolTip.SetToolTip(Me.cbGodMode, resources.GetString("cbGodMode.ToolTip"))
        Me.cbGodMode.UseVisualStyleBackColor = False
        '
        'btCopyCurrentCoord
        '
        resources.ApplyResources(Me.btCopyCurrentCoord, "btCopyCurrentCoord")
        Me.btCopyCurrentCoord.BackColor = System.Drawing.Color.White
        Me.btCopyCurrentCoord.ForeColor = System.Drawing.Color.Black
        Me.btCopyCurrentCoord.Name = "btCopyCurrentCoord"
        Me.MainToolTip.SetToolTip(Me.btCopyCurrentCoord, resources.GetString("btCopyCurrentCoord.ToolTip"))
        Me.btCopyCurrentCoord.UseVisualStyleBackColor = False
        '
        'tbCurrentCoord
        '
        resources.ApplyResources(Me.tbCurrentCoord, "tbCurrentCoord")
        Me.tbCurrentCoord.BackColor = System.Drawing.Color.Silver
        Me.tbCurrentCoord.Name = "tbCurrentCoord"
        Me.MainToolTip.SetToolTip(Me.tbCurrentCoord, resources.GetString("tbCurrentCoord.ToolTip"))
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.btSetYourLocation)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btLocationSave)
        Me.GroupBox1.Controls.Add(Me.tbLocationName)
        Me.GroupBox1.Controls.Add(Me.tbLocationCoord)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.MainToolTip.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'btSetYourLocation
        '
        resources.ApplyResources(Me.btSetYourLocation, "btSetYourLocation")
        Me.btSetYourLocation.BackColor = System.Drawing.Color.White
        Me.btSetYourLocation.ForeColor = System.Drawing.Color.Black
        Me.btSetYourLocation.Name = "btSetYourLocation"
        Me.MainToolTip.SetToolTip(Me.btSetYourLocation, resources.GetString("btSetYourLocation.ToolTip"))
        Me.btSetYourLocation.UseVisualStyleBackColor = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.MainToolTip.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.MainToolTip.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'btLocationSave
        '
        resources.ApplyResources(Me.btLocationSave, "btLocationSave")
        Me.btLocationSave.BackColor = System.Drawing.Color.Black
        Me.btLocationSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btLocationSave.FlatAppearance.BorderSize = 0
        Me.btLocationSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btLocationSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btLocationSave.ForeColor = System.Drawing.Color.Black
        Me.btLocationSave.Image = My.Resources.Resources.SAM_Save_22x22
        Me.btLocationSave.Name = "btLocationSave"
        Me.MainToolTip.SetToolTip(Me.btLocationSave, resources.GetString("btLocationSave.ToolTip"))
        Me.btLocationSave.UseVisualStyleBackColor = False
        '
        'tbLocationName
        '
        resources.ApplyResources(Me.tbLocationName, "tbLocationName")
        Me.tbLocationName.Name = "tbLocationName"
        Me.MainToolTip.SetToolTip(Me.tbLocationName, resources.GetString("tbLocationName.ToolTip"))
        '
        'tbLocationCoord
        '
        resources.ApplyResources(Me.tbLocationCoord, "tbLocationCoord")
        Me.tbLocationCoord.Name = "tbLocationCoord"
        Me.MainToolTip.SetToolTip(Me.tbLocationCoord, resources.GetString("tbLocationCoord.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.MainToolTip.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'btTeleport
        '
        resources.ApplyResources(Me.btTeleport, "btTeleport")
        Me.btTeleport.BackColor = System.Drawing.Color.White
        Me.btTeleport.ForeColor = System.Drawing.Color.Black
        Me.btTeleport.Name = "btTeleport"
        Me.MainToolTip.SetToolTip(Me.btTeleport, resources.GetString("btTeleport.ToolTip"))
        Me.btTeleport.UseVisualStyleBackColor = False
        '
        'cmbLocations
        '
        resources.ApplyResources(Me.cmbLocations, "cmbLocations")
        Me.cmbLocations.AllowDrop = True
        Me.cmbLocations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocations.FormattingEnabled = True
        Me.cmbLocations.Name = "cmbLocations"
        Me.MainToolTip.SetToolTip(Me.cmbLocations, resources.GetString("cmbLocations.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Name = "Label5"
        Me.MainToolTip.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'btCopyDCLink
        '
        resources.ApplyResources(Me.btCopyDCLink, "btCopyDCLink")
        Me.btCopyDCLink.BackColor = System.Drawing.Color.White
        Me.btCopyDCLink.ForeColor = System.Drawing.Color.Black
        Me.btCopyDCLink.Name = "btCopyDCLink"
        Me.MainToolTip.SetToolTip(Me.btCopyDCLink, resources.GetString("btCopyDCLink.ToolTip"))
        Me.btCopyDCLink.UseVisualStyleBackColor = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.MainToolTip.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'tbDiscordLink
        '
        resources.ApplyResources(Me.tbDiscordLink, "tbDiscordLink")
        Me.tbDiscordLink.BackColor = System.Drawing.Color.Cyan
        Me.tbDiscordLink.Name = "tbDiscordLink"
        Me.MainToolTip.SetToolTip(Me.tbDiscordLink, resources.GetString("tbDiscordLink.ToolTip"))
        '
        'MenuStrip1
        '
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.BackColor = System.Drawing.Color.Black
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLFV, Me.tsmiEconomyManager, Me.tsmiJsonManager, Me.OptionsToolStripMenuItem, Me.tsmiPlayer, Me.Helptsmi})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.ShowItemToolTips = True
        Me.MainToolTip.SetToolTip(Me.MenuStrip1, resources.GetString("MenuStrip1.ToolTip"))
        '
        'tsmiLFV
        '
        resources.ApplyResources(Me.tsmiLFV, "tsmiLFV")
        Me.tsmiLFV.AutoToolTip = True
        Me.tsmiLFV.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmiLFV.Name = "tsmiLFV"
        '
        'tsmiEconomyManager
        '
        resources.ApplyResources(Me.tsmiEconomyManager, "tsmiEconomyManager")
        Me.tsmiEconomyManager.AutoToolTip = True
        Me.tsmiEconomyManager.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsmiEconomyManager.Image = My.Resources.Resources.SAM_EconomyManager_22x22
        Me.tsmiEconomyManager.Name = "tsmiEconomyManager"
        '
        'tsmiJsonManager
        '
        resources.ApplyResources(Me.tsmiJsonManager, "tsmiJsonManager")
        Me.tsmiJsonManager.AutoToolTip = True
        Me.tsmiJsonManager.Image = My.Resources.Resources.SAM_JsonManager_Logo_22x22
        Me.tsmiJsonManager.Name = "tsmiJsonManager"
        '
        'OptionsToolStripMenuItem
        '
        resources.ApplyResources(Me.OptionsToolStripMenuItem, "OptionsToolStripMenuItem")
        Me.OptionsToolStripMenuItem.AutoToolTip = True
        Me.OptionsToolStripMenuItem.BackColor = System.Drawing.Color.Black
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLanguage, Me.tsmiBattlemetics, Me.ToolStripSeparator4, Me.tsmiTraderSystem, Me.ToolStripSeparator5, Me.tsmiSetDiscordLink, Me.tsmiServerRestartSettings, Me.tsmiSetChatLetter, Me.tsmiEditLinks, Me.tsmiProgramFolder, Me.ToolStripSeparator6, Me.tsmiDroneMode, Me.tsmAoT})
        Me.OptionsToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        '
        'tsmiLanguage
        '
        resources.ApplyResources(Me.tsmiLanguage, "tsmiLanguage")
        Me.tsmiLanguage.BackColor = System.Drawing.Color.Black
        Me.tsmiLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiEnglish, Me.tsmiGerman})
        Me.tsmiLanguage.ForeColor = System.Drawing.Color.White
        Me.tsmiLanguage.Image = My.Resources.Resources.SAM_Language_22x22
        Me.tsmiLanguage.Name = "tsmiLanguage"
        '
        'tsmiEnglish
        '
        resources.ApplyResources(Me.tsmiEnglish, "tsmiEnglish")
        Me.tsmiEnglish.BackColor = System.Drawing.Color.Black
        Me.tsmiEnglish.ForeColor = System.Drawing.Color.White
        Me.tsmiEnglish.Name = "tsmiEnglish"
        Me.tsmiEnglish.Tag = "en"
        '
        'tsmiGerman
        '
        resources.ApplyResources(Me.tsmiGerman, "tsmiGerman")
        Me.tsmiGerman.BackColor = System.Drawing.Color.Black
        Me.tsmiGerman.ForeColor = System.Drawing.Color.White
        Me.tsmiGerman.Name = "tsmiGerman"
        Me.tsmiGerman.Tag = "de"
        '
        'tsmiBattlemetics
        '
        resources.ApplyResources(Me.tsmiBattlemetics, "tsmiBattlemetics")
        Me.tsmiBattlemetics.BackColor = System.Drawing.Color.Black
        Me.tsmiBattlemetics.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiServerID})
        Me.tsmiBattlemetics.ForeColor = System.Drawing.Color.White
        Me.tsmiBattlemetics.Image = My.Resources.Resources.SAM_Battlemetrics_22x22
        Me.tsmiBattlemetics.Name = "tsmiBattlemetics"
        '
        'tsmiServerID
        '
        resources.ApplyResources(Me.tsmiServerID, "tsmiServerID")
        Me.tsmiServerID.ForeColor = System.Drawing.Color.White
        Me.tsmiServerID.Name = "tsmiServerID"
        '
        'ToolStripSeparator4
        '
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        Me.ToolStripSeparator4.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.ForeColor = System.Drawing.Color.Black
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'tsmiTraderSystem
        '
        resources.ApplyResources(Me.tsmiTraderSystem, "tsmiTraderSystem")
        Me.tsmiTraderSystem.BackColor = System.Drawing.Color.Black
        Me.tsmiTraderSystem.ForeColor = System.Drawing.Color.White
        Me.tsmiTraderSystem.Image = My.Resources.Resources.SAM_EconomyManager_22x22
        Me.tsmiTraderSystem.Name = "tsmiTraderSystem"
        '
        'ToolStripSeparator5
        '
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        Me.ToolStripSeparator5.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator5.ForeColor = System.Drawing.Color.Black
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'tsmiSetDiscordLink
        '
        resources.ApplyResources(Me.tsmiSetDiscordLink, "tsmiSetDiscordLink")
        Me.tsmiSetDiscordLink.BackColor = System.Drawing.Color.Black
        Me.tsmiSetDiscordLink.ForeColor = System.Drawing.Color.White
        Me.tsmiSetDiscordLink.Image = My.Resources.Resources.SAM_Discord_22x22
        Me.tsmiSetDiscordLink.Name = "tsmiSetDiscordLink"
        '
        'tsmiServerRestartSettings
        '
        resources.ApplyResources(Me.tsmiServerRestartSettings, "tsmiServerRestartSettings")
        Me.tsmiServerRestartSettings.BackColor = System.Drawing.Color.Black
        Me.tsmiServerRestartSettings.ForeColor = System.Drawing.Color.White
        Me.tsmiServerRestartSettings.Image = My.Resources.Resources.SAM_RestartSettings_22x22
        Me.tsmiServerRestartSettings.Name = "tsmiServerRestartSettings"
        '
        'tsmiSetChatLetter
        '
        resources.ApplyResources(Me.tsmiSetChatLetter, "tsmiSetChatLetter")
        Me.tsmiSetChatLetter.BackColor = System.Drawing.Color.Black
        Me.tsmiSetChatLetter.ForeColor = System.Drawing.Color.White
        Me.tsmiSetChatLetter.Image = My.Resources.Resources.SAM_Chat_22x22
        Me.tsmiSetChatLetter.Name = "tsmiSetChatLetter"
        '
        'tsmiEditLinks
        '
        resources.ApplyResources(Me.tsmiEditLinks, "tsmiEditLinks")
        Me.tsmiEditLinks.BackColor = System.Drawing.Color.Black
        Me.tsmiEditLinks.ForeColor = System.Drawing.Color.White
        Me.tsmiEditLinks.Image = My.Resources.Resources.SAM_Open_22x22
        Me.tsmiEditLinks.Name = "tsmiEditLinks"
        '
        'tsmiProgramFolder
        '
        resources.ApplyResources(Me.tsmiProgramFolder, "tsmiProgramFolder")
        Me.tsmiProgramFolder.BackColor = System.Drawing.Color.Black
        Me.tsmiProgramFolder.ForeColor = System.Drawing.Color.White
        Me.tsmiProgramFolder.Image = My.Resources.Resources.SAM_Folder_22x22
        Me.tsmiProgramFolder.Name = "tsmiProgramFolder"
        '
        'ToolStripSeparator6
        '
        resources.ApplyResources(Me.ToolStripSeparator6, "ToolStripSeparator6")
        Me.ToolStripSeparator6.BackColor = System.Drawing.Color.Black
        Me.ToolStripSeparator6.ForeColor = System.Drawing.Color.Black
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        '
        'tsmiDroneMode
        '
        resources.ApplyResources(Me.tsmiDroneMode, "tsmiDroneMode")
        Me.tsmiDroneMode.BackColor = System.Drawing.Color.Black
        Me.tsmiDroneMode.ForeColor = System.Drawing.Color.White
        Me.tsmiDroneMode.Name = "tsmiDroneMode"
        '
        'tsmAoT
        '
        resources.ApplyResources(Me.tsmAoT, "tsmAoT")
        Me.tsmAoT.BackColor = System.Drawing.Color.Black
        Me.tsmAoT.CheckOnClick = True
        Me.tsmAoT.ForeColor = System.Drawing.Color.White
        Me.tsmAoT.Name = "tsmAoT"
        '
        'tsmiPlayer
        '
        resources.ApplyResources(Me.tsmiPlayer, "tsmiPlayer")
        Me.tsmiPlayer.AutoToolTip = True
        Me.tsmiPlayer.BackColor = System.Drawing.Color.Black
        Me.tsmiPlayer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiUnban, Me.tsmiUnMute, Me.tsmiLoadMutedPlayers, Me.tsmiUnsilence, Me.tsmiLoadSilencedPlayers})
        Me.tsmiPlayer.ForeColor = System.Drawing.Color.White
        Me.tsmiPlayer.Name = "tsmiPlayer"
        '
        'tsmiUnban
        '
        resources.ApplyResources(Me.tsmiUnban, "tsmiUnban")
        Me.tsmiUnban.BackColor = System.Drawing.Color.Black
        Me.tsmiUnban.ForeColor = System.Drawing.Color.White
        Me.tsmiUnban.Image = My.Resources.Resources.SAM_Unban_22x22
        Me.tsmiUnban.Name = "tsmiUnban"
        '
        'tsmiUnMute
        '
        resources.ApplyResources(Me.tsmiUnMute, "tsmiUnMute")
        Me.tsmiUnMute.BackColor = System.Drawing.Color.Black
        Me.tsmiUnMute.ForeColor = System.Drawing.Color.White
        Me.tsmiUnMute.Image = My.Resources.Resources.SAM_UnMute_22x22
        Me.tsmiUnMute.Name = "tsmiUnMute"
        '
        'tsmiLoadMutedPlayers
        '
        resources.ApplyResources(Me.tsmiLoadMutedPlayers, "tsmiLoadMutedPlayers")
        Me.tsmiLoadMutedPlayers.BackColor = System.Drawing.Color.Black
        Me.tsmiLoadMutedPlayers.ForeColor = System.Drawing.Color.White
        Me.tsmiLoadMutedPlayers.Image = My.Resources.Resources.SAM_LoadMutedPlayers_22x22
        Me.tsmiLoadMutedPlayers.Name = "tsmiLoadMutedPlayers"
        '
        'tsmiUnsilence
        '
        resources.ApplyResources(Me.tsmiUnsilence, "tsmiUnsilence")
        Me.tsmiUnsilence.BackColor = System.Drawing.Color.Black
        Me.tsmiUnsilence.ForeColor = System.Drawing.Color.White
        Me.tsmiUnsilence.Image = My.Resources.Resources.SAM_UnSilence_22x22
        Me.tsmiUnsilence.Name = "tsmiUnsilence"
        '
        'tsmiLoadSilencedPlayers
        '
        resources.ApplyResources(Me.tsmiLoadSilencedPlayers, "tsmiLoadSilencedPlayers")
        Me.tsmiLoadSilencedPlayers.BackColor = System.Drawing.Color.Black
        Me.tsmiLoadSilencedPlayers.ForeColor = System.Drawing.Color.White
        Me.tsmiLoadSilencedPlayers.Image = My.Resources.Resources.SAM_LoadSilencedPlayers_22x22
        Me.tsmiLoadSilencedPlayers.Name = "tsmiLoadSilencedPlayers"
        '
        'Helptsmi
        '
        resources.ApplyResources(Me.Helptsmi, "Helptsmi")
        Me.Helptsmi.AutoToolTip = True
        Me.Helptsmi.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Helptsmi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Manualtsmi, Me.Infotsmi, Me.tsmiCheckForUpdate, Me.tsmiChangelog, Me.tsmiLicense, Me.tsmiSAMSupportDiscord, Me.tsmiDonation})
        Me.Helptsmi.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Helptsmi.Name = "Helptsmi"
        '
        'Manualtsmi
        '
        resources.ApplyResources(Me.Manualtsmi, "Manualtsmi")
        Me.Manualtsmi.BackColor = System.Drawing.Color.Black
        Me.Manualtsmi.ForeColor = System.Drawing.Color.White
        Me.Manualtsmi.Image = My.Resources.Resources.SAM_Manuel_22x22
        Me.Manualtsmi.Name = "Manualtsmi"
        '
        'Infotsmi
        '
        resources.ApplyResources(Me.Infotsmi, "Infotsmi")
        Me.Infotsmi.BackColor = System.Drawing.Color.Black
        Me.Infotsmi.ForeColor = System.Drawing.Color.White
        Me.Infotsmi.Image = My.Resources.Resources.SAM_Info_22x22
        Me.Infotsmi.Name = "Infotsmi"
        '
        'tsmiCheckForUpdate
        '
        resources.ApplyResources(Me.tsmiCheckForUpdate, "tsmiCheckForUpdate")
        Me.tsmiCheckForUpdate.BackColor = System.Drawing.Color.Black
        Me.tsmiCheckForUpdate.ForeColor = System.Drawing.Color.White
        Me.tsmiCheckForUpdate.Name = "tsmiCheckForUpdate"
        '
        'tsmiChangelog
        '
        resources.ApplyResources(Me.tsmiChangelog, "tsmiChangelog")
        Me.tsmiChangelog.BackColor = System.Drawing.Color.Black
        Me.tsmiChangelog.ForeColor = System.Drawing.Color.White
        Me.tsmiChangelog.Image = My.Resources.Resources.SAM_ChangeLog_22x22
        Me.tsmiChangelog.Name = "tsmiChangelog"
        '
        'tsmiLicense
        '
        resources.ApplyResources(Me.tsmiLicense, "tsmiLicense")
        Me.tsmiLicense.BackColor = System.Drawing.Color.Black
        Me.tsmiLicense.ForeColor = System.Drawing.Color.White
        Me.tsmiLicense.Image = My.Resources.Resources.SAM_License_22x22
        Me.tsmiLicense.Name = "tsmiLicense"
        '
        'tsmiSAMSupportDiscord
        '
        resources.ApplyResources(Me.tsmiSAMSupportDiscord, "tsmiSAMSupportDiscord")
        Me.tsmiSAMSupportDiscord.BackColor = System.Drawing.Color.Black
        Me.tsmiSAMSupportDiscord.ForeColor = System.Drawing.Color.White
        Me.tsmiSAMSupportDiscord.Image = My.Resources.Resources.SAM_22x22
        Me.tsmiSAMSupportDiscord.Name = "tsmiSAMSupportDiscord"
        '
        'tsmiDonation
        '
        resources.ApplyResources(Me.tsmiDonation, "tsmiDonation")
        Me.tsmiDonation.BackColor = System.Drawing.Color.Black
        Me.tsmiDonation.ForeColor = System.Drawing.Color.White
        Me.tsmiDonation.Image = My.Resources.Resources.SAM_Donation_22x22
        Me.tsmiDonation.Name = "tsmiDonation"
        '
        'btServerRestartWarning
        '
        resources.ApplyResources(Me.btServerRestartWarning, "btServerRestartWarning")
        Me.btServerRestartWarning.BackColor = System.Drawing.Color.FromArgb(128, 255, 128)
        Me.btServerRestartWarning.ForeColor = System.Drawing.Color.Black
        Me.btServerRestartWarning.Name = "btServerRestartWarning"
        Me.MainToolTip.SetToolTip(Me.btServerRestartWarning, resources.GetString("btServerRestartWarning.ToolTip"))
        Me.btServerRestartWarning.UseVisualStyleBackColor = False
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.MainToolTip.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'btAnnounce
        '
        resources.ApplyResources(Me.btAnnounce, "btAnnounce")
        Me.btAnnounce.BackColor = System.Drawing.Color.White
        Me.btAnnounce.ForeColor = System.Drawing.Color.Black
        Me.btAnnounce.Name = "btAnnounce"
        Me.MainToolTip.SetToolTip(Me.btAnnounce, resources.GetString("btAnnounce.ToolTip"))
        Me.btAnnounce.UseVisualStyleBackColor = False
        '
        'cmbAnnouncement
        '
        resources.ApplyResources(Me.cmbAnnouncement, "cmbAnnouncement")
        Me.cmbAnnouncement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnnouncement.FormattingEnabled = True
        Me.cmbAnnouncement.Name = "cmbAnnouncement"
        Me.MainToolTip.SetToolTip(Me.cmbAnnouncement, resources.GetString("cmbAnnouncement.ToolTip"))
        '
        'GroupBox4
        '
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.tbAnnouncementText)
        Me.GroupBox4.Controls.Add(Me.btAnnouncementSave)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.btClearAnnouncementContent)
        Me.GroupBox4.Controls.Add(Me.tbAnnouncementName)
        Me.GroupBox4.ForeColor = System.Drawing.Color.White
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        Me.MainToolTip.SetToolTip(Me.GroupBox4, resources.GetString("GroupBox4.ToolTip"))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.MainToolTip.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        '
        'tbAnnouncementText
        '
        resources.ApplyResources(Me.tbAnnouncementText, "tbAnnouncementText")
        Me.tbAnnouncementText.Name = "tbAnnouncementText"
        Me.MainToolTip.SetToolTip(Me.tbAnnouncementText, resources.GetString("tbAnnouncementText.ToolTip"))
        '
        'btAnnouncementSave
        '
        resources.ApplyResources(Me.btAnnouncementSave, "btAnnouncementSave")
        Me.btAnnouncementSave.BackColor = System.Drawing.Color.White
        Me.btAnnouncementSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btAnnouncementSave.FlatAppearance.BorderSize = 2
        Me.btAnnouncementSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btAnnouncementSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btAnnouncementSave.ForeColor = System.Drawing.Color.Black
        Me.btAnnouncementSave.Image = My.Resources.Resources.SAM_Save_22x22
        Me.btAnnouncementSave.Name = "btAnnouncementSave"
        Me.MainToolTip.SetToolTip(Me.btAnnouncementSave, resources.GetString("btAnnouncementSave.ToolTip"))
        Me.btAnnouncementSave.UseVisualStyleBackColor = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.MainToolTip.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        '
        'btClearAnnouncementContent
        '
        resources.ApplyResources(Me.btClearAnnouncementContent, "btClearAnnouncementContent")
        Me.btClearAnnouncementContent.BackColor = System.Drawing.Color.White
        Me.btClearAnnouncementContent.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btClearAnnouncementContent.FlatAppearance.BorderSize = 0
        Me.btClearAnnouncementContent.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btClearAnnouncementContent.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btClearAnnouncementContent.ForeColor = System.Drawing.Color.Black
        Me.btClearAnnouncementContent.Image = My.Resources.Resources.SAM_Clear_22x22
        Me.btClearAnnouncementContent.Name = "btClearAnnouncementContent"
        Me.MainToolTip.SetToolTip(Me.btClearAnnouncementContent, resources.GetString("btClearAnnouncementContent.ToolTip"))
        Me.btClearAnnouncementContent.UseVisualStyleBackColor = False
        '
        'tbAnnouncementName
        '
        resources.ApplyResources(Me.tbAnnouncementName, "tbAnnouncementName")
        Me.tbAnnouncementName.Name = "tbAnnouncementName"
        Me.MainToolTip.SetToolTip(Me.tbAnnouncementName, resources.GetString("tbAnnouncementName.ToolTip"))
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.Links)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.MainToolTip.SetToolTip(Me.TabControl1, resources.GetString("TabControl1.ToolTip"))
        '
        'TabPage3
        '
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.BackColor = System.Drawing.Color.Black
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.btServerRestartWarning)
        Me.TabPage3.Controls.Add(Me.gbAdminCommands)
        Me.TabPage3.Name = "TabPage3"
        Me.MainToolTip.SetToolTip(Me.TabPage3, resources.GetString("TabPage3.ToolTip"))
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackColor = System.Drawing.Color.Black
        Me.GroupBox2.Controls.Add(Me.btPlayerInfo)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.tbPlayerSearch)
        Me.GroupBox2.Controls.Add(Me.lblPlayerCount)
        Me.GroupBox2.Controls.Add(Me.btTeleportToMe)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.btTeleportTo)
        Me.GroupBox2.Controls.Add(Me.clbPlayers)
        Me.GroupBox2.Controls.Add(Me.btGetPlayers)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        Me.MainToolTip.SetToolTip(Me.GroupBox2, resources.GetString("GroupBox2.ToolTip"))
        '
        'btPlayerInfo
        '
        resources.ApplyResources(Me.btPlayerInfo, "btPlayerInfo")
        Me.btPlayerInfo.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btPlayerInfo.FlatAppearance.BorderSize = 0
        Me.btPlayerInfo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btPlayerInfo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btPlayerInfo.ForeColor = System.Drawing.Color.Black
        Me.btPlayerInfo.Image = My.Resources.Resources.SAM_Info_22x22
        Me.btPlayerInfo.Name = "btPlayerInfo"
        Me.MainToolTip.SetToolTip(Me.btPlayerInfo, resources.GetString("btPlayerInfo.ToolTip"))
        Me.btPlayerInfo.UseVisualStyleBackColor = False
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.MainToolTip.SetToolTip(Me.Label19, resources.GetString("Label19.ToolTip"))
        '
        'tbPlayerSearch
        '
        resources.ApplyResources(Me.tbPlayerSearch, "tbPlayerSearch")
        Me.tbPlayerSearch.Name = "tbPlayerSearch"
        Me.MainToolTip.SetToolTip(Me.tbPlayerSearch, resources.GetString("tbPlayerSearch.ToolTip"))
        '
        'lblPlayerCount
        '
        resources.ApplyResources(Me.lblPlayerCount, "lblPlayerCount")
        Me.lblPlayerCount.Name = "lblPlayerCount"
        Me.MainToolTip.SetToolTip(Me.lblPlayerCount, resources.GetString("lblPlayerCount.ToolTip"))
        '
        'btTeleportToMe
        '
        resources.ApplyResources(Me.btTeleportToMe, "btTeleportToMe")
        Me.btTeleportToMe.BackColor = System.Drawing.Color.White
        Me.btTeleportToMe.ForeColor = System.Drawing.Color.Black
        Me.btTeleportToMe.Name = "btTeleportToMe"
        Me.MainToolTip.SetToolTip(Me.btTeleportToMe, resources.GetString("btTeleportToMe.ToolTip"))
        Me.btTeleportToMe.UseVisualStyleBackColor = False
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.MainToolTip.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        '
        'btTeleportTo
        '
        resources.ApplyResources(Me.btTeleportTo, "btTeleportTo")
        Me.btTeleportTo.BackColor = System.Drawing.Color.White
        Me.btTeleportTo.ForeColor = System.Drawing.Color.Black
        Me.btTeleportTo.Name = "btTeleportTo"
        Me.MainToolTip.SetToolTip(Me.btTeleportTo, resources.GetString("btTeleportTo.ToolTip"))
        Me.btTeleportTo.UseVisualStyleBackColor = False
        '
        'clbPlayers
        '
        resources.ApplyResources(Me.clbPlayers, "clbPlayers")
        Me.clbPlayers.ContextMenuStrip = Me.cmsPlayers
        Me.clbPlayers.FormattingEnabled = True
        Me.clbPlayers.Name = "clbPlayers"
        Me.MainToolTip.SetToolTip(Me.clbPlayers, resources.GetString("clbPlayers.ToolTip"))
        '
        'cmsPlayers
        '
        resources.ApplyResources(Me.cmsPlayers, "cmsPlayers")
        Me.cmsPlayers.AllowMerge = False
        Me.cmsPlayers.BackColor = System.Drawing.Color.White
        Me.cmsPlayers.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiInfo, Me.tsmiKopie, Me.ToolStripSeparator2, Me.tsmiMute, Me.tsmiSilence, Me.tsmiKick, Me.tsmiBan, Me.ToolStripSeparator1, Me.tsmiSetFakeName, Me.tsmiSetFamePoints, Me.tsmiSetBankAmount, Me.tsmiChangeBankBalance, Me.tsmiSetGoldAmount, Me.tsmiChangeGoldInventory, Me.tsmiTeleport, Me.tsmiTeleportToPlayer, Me.tsmiTeleportToVehicle, Me.tsmiTeleportToFlag, Me.ToolStripSeparator3, Me.tsmiDestroyPuppetsWithinRadius})
        Me.cmsPlayers.Name = "cmsPlayers"
        Me.MainToolTip.SetToolTip(Me.cmsPlayers, resources.GetString("cmsPlayers.ToolTip"))
        '
        'tsmiInfo
        '
        resources.ApplyResources(Me.tsmiInfo, "tsmiInfo")
        Me.tsmiInfo.BackColor = System.Drawing.Color.Black
        Me.tsmiInfo.ForeColor = System.Drawing.Color.White
        Me.tsmiInfo.Image = My.Resources.Resources.SAM_Info_22x22
        Me.tsmiInfo.Name = "tsmiInfo"
        '
        'tsmiKopie
        '
        resources.ApplyResources(Me.tsmiKopie, "tsmiKopie")
        Me.tsmiKopie.BackColor = System.Drawing.Color.Black
        Me.tsmiKopie.ForeColor = System.Drawing.Color.White
        Me.tsmiKopie.Image = My.Resources.Resources.SAM_CopyEntry_22x22
        Me.tsmiKopie.Name = "tsmiKopie"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'tsmiMute
        '
        resources.ApplyResources(Me.tsmiMute, "tsmiMute")
        Me.tsmiMute.BackColor = System.Drawing.Color.Black
        Me.tsmiMute.ForeColor = System.Drawing.Color.White
        Me.tsmiMute.Image = My.Resources.Resources.SAM_Mute_22x22
        Me.tsmiMute.Name = "tsmiMute"
        '
        'tsmiSilence
        '
        resources.ApplyResources(Me.tsmiSilence, "tsmiSilence")
        Me.tsmiSilence.BackColor = System.Drawing.Color.Black
        Me.tsmiSilence.ForeColor = System.Drawing.Color.White
        Me.tsmiSilence.Image = My.Resources.Resources.SAM_Silence_22x22
        Me.tsmiSilence.Name = "tsmiSilence"
        '
        'tsmiKick
        '
        resources.ApplyResources(Me.tsmiKick, "tsmiKick")
        Me.tsmiKick.BackColor = System.Drawing.Color.Black
        Me.tsmiKick.ForeColor = System.Drawing.Color.White
        Me.tsmiKick.Image = My.Resources.Resources.SAM_Kick_22x22
        Me.tsmiKick.Name = "tsmiKick"
        '
        'tsmiBan
        '
        resources.ApplyResources(Me.tsmiBan, "tsmiBan")
        Me.tsmiBan.BackColor = System.Drawing.Color.Black
        Me.tsmiBan.ForeColor = System.Drawing.Color.White
        Me.tsmiBan.Image = My.Resources.Resources.SAM_Ban_22x22
        Me.tsmiBan.Name = "tsmiBan"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'tsmiSetFakeName
        '
        resources.ApplyResources(Me.tsmiSetFakeName, "tsmiSetFakeName")
        Me.tsmiSetFakeName.BackColor = System.Drawing.Color.Black
        Me.tsmiSetFakeName.ForeColor = System.Drawing.Color.White
        Me.tsmiSetFakeName.Image = My.Resources.Resources.SAM_SetFakeName_22x22
        Me.tsmiSetFakeName.Name = "tsmiSetFakeName"
        '
        'tsmiSetFamePoints
        '
        resources.ApplyResources(Me.tsmiSetFamePoints, "tsmiSetFamePoints")
        Me.tsmiSetFamePoints.BackColor = System.Drawing.Color.Black
        Me.tsmiSetFamePoints.ForeColor = System.Drawing.Color.White
        Me.tsmiSetFamePoints.Image = My.Resources.Resources.SAM_FamePoints_22x22
        Me.tsmiSetFamePoints.Name = "tsmiSetFamePoints"
        '
        'tsmiSetBankAmount
        '
        resources.ApplyResources(Me.tsmiSetBankAmount, "tsmiSetBankAmount")
        Me.tsmiSetBankAmount.BackColor = System.Drawing.Color.Black
        Me.tsmiSetBankAmount.ForeColor = System.Drawing.Color.White
        Me.tsmiSetBankAmount.Image = My.Resources.Resources.SAM_Money_22x22
        Me.tsmiSetBankAmount.Name = "tsmiSetBankAmount"
        '
        'tsmiChangeBankBalance
        '
        resources.ApplyResources(Me.tsmiChangeBankBalance, "tsmiChangeBankBalance")
        Me.tsmiChangeBankBalance.BackColor = System.Drawing.Color.Black
        Me.tsmiChangeBankBalance.ForeColor = System.Drawing.Color.White
        Me.tsmiChangeBankBalance.Image = My.Resources.Resources.SAM_MoneyAdd_22x22
        Me.tsmiChangeBankBalance.Name = "tsmiChangeBankBalance"
        '
        'tsmiSetGoldAmount
        '
        resources.ApplyResources(Me.tsmiSetGoldAmount, "tsmiSetGoldAmount")
        Me.tsmiSetGoldAmount.BackColor = System.Drawing.Color.Black
        Me.tsmiSetGoldAmount.ForeColor = System.Drawing.Color.White
        Me.tsmiSetGoldAmount.Image = My.Resources.Resources.SAM_Gold_22x22
        Me.tsmiSetGoldAmount.Name = "tsmiSetGoldAmount"
        '
        'tsmiChangeGoldInventory
        '
        resources.ApplyResources(Me.tsmiChangeGoldInventory, "tsmiChangeGoldInventory")
        Me.tsmiChangeGoldInventory.BackColor = System.Drawing.Color.Black
        Me.tsmiChangeGoldInventory.ForeColor = System.Drawing.Color.White
        Me.tsmiChangeGoldInventory.Image = My.Resources.Resources.SAM_GoldAdd_22x22
        Me.tsmiChangeGoldInventory.Name = "tsmiChangeGoldInventory"
        '
        'tsmiTeleport
        '
        resources.ApplyResources(Me.tsmiTeleport, "tsmiTeleport")
        Me.tsmiTeleport.BackColor = System.Drawing.Color.Black
        Me.tsmiTeleport.ForeColor = System.Drawing.Color.White
        Me.tsmiTeleport.Image = My.Resources.Resources.SAM_TeleportToLocation_22x22
        Me.tsmiTeleport.Name = "tsmiTeleport"
        '
        'tsmiTeleportToPlayer
        '
        resources.ApplyResources(Me.tsmiTeleportToPlayer, "tsmiTeleportToPlayer")
        Me.tsmiTeleportToPlayer.BackColor = System.Drawing.Color.Black
        Me.tsmiTeleportToPlayer.ForeColor = System.Drawing.Color.White
        Me.tsmiTeleportToPlayer.Image = My.Resources.Resources.SAM_TeleportToPlayer_22x22
        Me.tsmiTeleportToPlayer.Name = "tsmiTeleportToPlayer"
        '
        'tsmiTeleportToVehicle
        '
        resources.ApplyResources(Me.tsmiTeleportToVehicle, "tsmiTeleportToVehicle")
        Me.tsmiTeleportToVehicle.BackColor = System.Drawing.Color.Black
        Me.tsmiTeleportToVehicle.ForeColor = System.Drawing.Color.White
        Me.tsmiTeleportToVehicle.Image = My.Resources.Resources.SAM_TeleportToVehicle_22x22
        Me.tsmiTeleportToVehicle.Name = "tsmiTeleportToVehicle"
        '
        'tsmiTeleportToFlag
        '
        resources.ApplyResources(Me.tsmiTeleportToFlag, "tsmiTeleportToFlag")
        Me.tsmiTeleportToFlag.BackColor = System.Drawing.Color.Black
        Me.tsmiTeleportToFlag.ForeColor = System.Drawing.Color.White
        Me.tsmiTeleportToFlag.Image = My.Resources.Resources.SAM_TeleportToFlag_22x22
        Me.tsmiTeleportToFlag.Name = "tsmiTeleportToFlag"
        '
        'ToolStripSeparator3
        '
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'tsmiDestroyPuppetsWithinRadius
        '
        resources.ApplyResources(Me.tsmiDestroyPuppetsWithinRadius, "tsmiDestroyPuppetsWithinRadius")
        Me.tsmiDestroyPuppetsWithinRadius.BackColor = System.Drawing.Color.Black
        Me.tsmiDestroyPuppetsWithinRadius.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRadius10, Me.tsmiRadius50, Me.tsmiRadius100, Me.tsmiRadius200, Me.tsmiUserDefinedRadius})
        Me.tsmiDestroyPuppetsWithinRadius.ForeColor = System.Drawing.Color.White
        Me.tsmiDestroyPuppetsWithinRadius.Image = My.Resources.Resources.SAM_DestroySkull_22x22
        Me.tsmiDestroyPuppetsWithinRadius.Name = "tsmiDestroyPuppetsWithinRadius"
        '
        'tsmiRadius10
        '
        resources.ApplyResources(Me.tsmiRadius10, "tsmiRadius10")
        Me.tsmiRadius10.BackColor = System.Drawing.Color.Black
        Me.tsmiRadius10.ForeColor = System.Drawing.Color.White
        Me.tsmiRadius10.Name = "tsmiRadius10"
        '
        'tsmiRadius50
        '
        resources.ApplyResources(Me.tsmiRadius50, "tsmiRadius50")
        Me.tsmiRadius50.BackColor = System.Drawing.Color.Black
        Me.tsmiRadius50.ForeColor = System.Drawing.Color.White
        Me.tsmiRadius50.Name = "tsmiRadius50"
        '
        'tsmiRadius100
        '
        resources.ApplyResources(Me.tsmiRadius100, "tsmiRadius100")
        Me.tsmiRadius100.BackColor = System.Drawing.Color.Black
        Me.tsmiRadius100.ForeColor = System.Drawing.Color.White
        Me.tsmiRadius100.Name = "tsmiRadius100"
        '
        'tsmiRadius200
        '
        resources.ApplyResources(Me.tsmiRadius200, "tsmiRadius200")
        Me.tsmiRadius200.BackColor = System.Drawing.Color.Black
        Me.tsmiRadius200.ForeColor = System.Drawing.Color.White
        Me.tsmiRadius200.Name = "tsmiRadius200"
        '
        'tsmiUserDefinedRadius
        '
        resources.ApplyResources(Me.tsmiUserDefinedRadius, "tsmiUserDefinedRadius")
        Me.tsmiUserDefinedRadius.BackColor = System.Drawing.Color.Black
        Me.tsmiUserDefinedRadius.ForeColor = System.Drawing.Color.White
        Me.tsmiUserDefinedRadius.Name = "tsmiUserDefinedRadius"
        '
        'btGetPlayers
        '
        resources.ApplyResources(Me.btGetPlayers, "btGetPlayers")
        Me.btGetPlayers.BackColor = System.Drawing.Color.White
        Me.btGetPlayers.ForeColor = System.Drawing.Color.Black
        Me.btGetPlayers.Name = "btGetPlayers"
        Me.MainToolTip.SetToolTip(Me.btGetPlayers, resources.GetString("btGetPlayers.ToolTip"))
        Me.btGetPlayers.UseVisualStyleBackColor = False
        '
        'TabPage1
        '
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.BackColor = System.Drawing.Color.Black
        Me.TabPage1.Controls.Add(Me.btMapTeleport)
        Me.TabPage1.Controls.Add(Me.btDeleteLocation)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.btCopyCurrentCoord)
        Me.TabPage1.Controls.Add(Me.tbCurrentCoord)
        Me.TabPage1.Controls.Add(Me.cmbLocations)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.btTeleport)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Name = "TabPage1"
        Me.MainToolTip.SetToolTip(Me.TabPage1, resources.GetString("TabPage1.ToolTip"))
        '
        'btMapTeleport
        '
        resources.ApplyResources(Me.btMapTeleport, "btMapTeleport")
        Me.btMapTeleport.BackColor = System.Drawing.Color.White
        Me.btMapTeleport.ForeColor = System.Drawing.Color.Black
        Me.btMapTeleport.Name = "btMapTeleport"
        Me.MainToolTip.SetToolTip(Me.btMapTeleport, resources.GetString("btMapTeleport.ToolTip"))
        Me.btMapTeleport.UseVisualStyleBackColor = False
        '
        'btDeleteLocation
        '
        resources.ApplyResources(Me.btDeleteLocation, "btDeleteLocation")
        Me.btDeleteLocation.BackColor = System.Drawing.Color.Black
        Me.btDeleteLocation.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btDeleteLocation.FlatAppearance.BorderSize = 0
        Me.btDeleteLocation.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btDeleteLocation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btDeleteLocation.ForeColor = System.Drawing.Color.Black
        Me.btDeleteLocation.Image = My.Resources.Resources.SAM_Delete_22x22
        Me.btDeleteLocation.Name = "btDeleteLocation"
        Me.MainToolTip.SetToolTip(Me.btDeleteLocation, resources.GetString("btDeleteLocation.ToolTip"))
        Me.btDeleteLocation.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Controls.Add(Me.chbShowPlayerInfos)
        Me.GroupBox6.Controls.Add(Me.chbShowVehicleInfos)
        Me.GroupBox6.Controls.Add(Me.chbShowFlagInfos)
        Me.GroupBox6.ForeColor = System.Drawing.Color.White
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        Me.MainToolTip.SetToolTip(Me.GroupBox6, resources.GetString("GroupBox6.ToolTip"))
        '
        'chbShowPlayerInfos
        '
        resources.ApplyResources(Me.chbShowPlayerInfos, "chbShowPlayerInfos")
        Me.chbShowPlayerInfos.BackColor = System.Drawing.Color.Transparent
        Me.chbShowPlayerInfos.Name = "chbShowPlayerInfos"
        Me.MainToolTip.SetToolTip(Me.chbShowPlayerInfos, resources.GetString("chbShowPlayerInfos.ToolTip"))
        Me.chbShowPlayerInfos.UseVisualStyleBackColor = False
        '
        'chbShowVehicleInfos
        '
        resources.ApplyResources(Me.chbShowVehicleInfos, "chbShowVehicleInfos")
        Me.chbShowVehicleInfos.Name = "chbShowVehicleInfos"
        Me.MainToolTip.SetToolTip(Me.chbShowVehicleInfos, resources.GetString("chbShowVehicleInfos.ToolTip"))
        Me.chbShowVehicleInfos.UseVisualStyleBackColor = True
        '
        'chbShowFlagInfos
        '
        resources.ApplyResources(Me.chbShowFlagInfos, "chbShowFlagInfos")
        Me.chbShowFlagInfos.Name = "chbShowFlagInfos"
        Me.MainToolTip.SetToolTip(Me.chbShowFlagInfos, resources.GetString("chbShowFlagInfos.ToolTip"))
        Me.chbShowFlagInfos.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.BackColor = System.Drawing.Color.Black
        Me.TabPage2.Controls.Add(Me.btRestartWarning1)
        Me.TabPage2.Controls.Add(Me.btChatRestartWarning)
        Me.TabPage2.Controls.Add(Me.btSendToChat)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.cmbAnnouncement)
        Me.TabPage2.Controls.Add(Me.btAnnounce)
        Me.TabPage2.Controls.Add(Me.btDeleteAnnouncement)
        Me.TabPage2.Name = "TabPage2"
        Me.MainToolTip.SetToolTip(Me.TabPage2, resources.GetString("TabPage2.ToolTip"))
        '
        'btRestartWarning1
        '
        resources.ApplyResources(Me.btRestartWarning1, "btRestartWarning1")
        Me.btRestartWarning1.BackColor = System.Drawing.Color.FromArgb(128, 255, 128)
        Me.btRestartWarning1.ForeColor = System.Drawing.Color.Black
        Me.btRestartWarning1.Name = "btRestartWarning1"
        Me.MainToolTip.SetToolTip(Me.btRestartWarning1, resources.GetString("btRestartWarning1.ToolTip"))
        Me.btRestartWarning1.UseVisualStyleBackColor = False
        '
        'btChatRestartWarning
        '
        resources.ApplyResources(Me.btChatRestartWarning, "btChatRestartWarning")
        Me.btChatRestartWarning.BackColor = System.Drawing.Color.FromArgb(255, 255, 128)
        Me.btChatRestartWarning.ForeColor = System.Drawing.Color.Black
        Me.btChatRestartWarning.Name = "btChatRestartWarning"
        Me.MainToolTip.SetToolTip(Me.btChatRestartWarning, resources.GetString("btChatRestartWarning.ToolTip"))
        Me.btChatRestartWarning.UseVisualStyleBackColor = False
        '
        'btSendToChat
        '
        resources.ApplyResources(Me.btSendToChat, "btSendToChat")
        Me.btSendToChat.BackColor = System.Drawing.Color.FromArgb(255, 255, 128)
        Me.btSendToChat.ForeColor = System.Drawing.Color.Black
        Me.btSendToChat.Name = "btSendToChat"
        Me.MainToolTip.SetToolTip(Me.btSendToChat, resources.GetString("btSendToChat.ToolTip"))
        Me.btSendToChat.UseVisualStyleBackColor = False
        '
        'btDeleteAnnouncement
        '
        resources.ApplyResources(Me.btDeleteAnnouncement, "btDeleteAnnouncement")
        Me.btDeleteAnnouncement.BackColor = System.Drawing.Color.White
        Me.btDeleteAnnouncement.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btDeleteAnnouncement.FlatAppearance.BorderSize = 0
        Me.btDeleteAnnouncement.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btDeleteAnnouncement.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btDeleteAnnouncement.ForeColor = System.Drawing.Color.Black
        Me.btDeleteAnnouncement.Image = My.Resources.Resources.SAM_Delete_22x22
        Me.btDeleteAnnouncement.Name = "btDeleteAnnouncement"
        Me.MainToolTip.SetToolTip(Me.btDeleteAnnouncement, resources.GetString("btDeleteAnnouncement.ToolTip"))
        Me.btDeleteAnnouncement.UseVisualStyleBackColor = False
        '
        'TabPage5
        '
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.BackColor = System.Drawing.Color.Black
        Me.TabPage5.Controls.Add(Me.chbAlwaysGetUserLocation)
        Me.TabPage5.Controls.Add(Me.btGetUserLocation)
        Me.TabPage5.Controls.Add(Me.lblCharLocation)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.lblVehicleCount)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.btTeleportToVehicle)
        Me.TabPage5.Controls.Add(Me.lblVehicleFilter)
        Me.TabPage5.Controls.Add(Me.cmbVehicleFilter)
        Me.TabPage5.Controls.Add(Me.btGetVehicles)
        Me.TabPage5.Controls.Add(Me.btDeleteAllEntriesFromVehilcle)
        Me.TabPage5.Controls.Add(Me.btVehicleStatistic)
        Me.TabPage5.Controls.Add(Me.btDeleteVehicle)
        Me.TabPage5.Controls.Add(Me.btVehicleInfo)
        Me.TabPage5.Controls.Add(Me.lsbVehicles)
        Me.TabPage5.ForeColor = System.Drawing.Color.White
        Me.TabPage5.Name = "TabPage5"
        Me.MainToolTip.SetToolTip(Me.TabPage5, resources.GetString("TabPage5.ToolTip"))
        '
        'chbAlwaysGetUserLocation
        '
        resources.ApplyResources(Me.chbAlwaysGetUserLocation, "chbAlwaysGetUserLocation")
        Me.chbAlwaysGetUserLocation.Name = "chbAlwaysGetUserLocation"
        Me.MainToolTip.SetToolTip(Me.chbAlwaysGetUserLocation, resources.GetString("chbAlwaysGetUserLocation.ToolTip"))
        Me.chbAlwaysGetUserLocation.UseVisualStyleBackColor = True
        '
        'btGetUserLocation
        '
        resources.ApplyResources(Me.btGetUserLocation, "btGetUserLocation")
        Me.btGetUserLocation.BackColor = System.Drawing.Color.White
        Me.btGetUserLocation.ForeColor = System.Drawing.Color.Black
        Me.btGetUserLocation.Name = "btGetUserLocation"
        Me.MainToolTip.SetToolTip(Me.btGetUserLocation, resources.GetString("btGetUserLocation.ToolTip"))
        Me.btGetUserLocation.UseVisualStyleBackColor = False
        '
        'lblCharLocation
        '
        resources.ApplyResources(Me.lblCharLocation, "lblCharLocation")
        Me.lblCharLocation.Name = "lblCharLocation"
        Me.MainToolTip.SetToolTip(Me.lblCharLocation, resources.GetString("lblCharLocation.ToolTip"))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.MainToolTip.SetToolTip(Me.Label14, resources.GetString("Label14.ToolTip"))
        '
        'lblVehicleCount
        '
        resources.ApplyResources(Me.lblVehicleCount, "lblVehicleCount")
        Me.lblVehicleCount.Name = "lblVehicleCount"
        Me.MainToolTip.SetToolTip(Me.lblVehicleCount, resources.GetString("lblVehicleCount.ToolTip"))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.MainToolTip.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        '
        'btTeleportToVehicle
        '
        resources.ApplyResources(Me.btTeleportToVehicle, "btTeleportToVehicle")
        Me.btTeleportToVehicle.BackColor = System.Drawing.Color.White
        Me.btTeleportToVehicle.ForeColor = System.Drawing.Color.Black
        Me.btTeleportToVehicle.Name = "btTeleportToVehicle"
        Me.MainToolTip.SetToolTip(Me.btTeleportToVehicle, resources.GetString("btTeleportToVehicle.ToolTip"))
        Me.btTeleportToVehicle.UseVisualStyleBackColor = False
        '
        'lblVehicleFilter
        '
        resources.ApplyResources(Me.lblVehicleFilter, "lblVehicleFilter")
        Me.lblVehicleFilter.Name = "lblVehicleFilter"
        Me.MainToolTip.SetToolTip(Me.lblVehicleFilter, resources.GetString("lblVehicleFilter.ToolTip"))
        '
        'cmbVehicleFilter
        '
        resources.ApplyResources(Me.cmbVehicleFilter, "cmbVehicleFilter")
        Me.cmbVehicleFilter.BackColor = System.Drawing.Color.White
        Me.cmbVehicleFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVehicleFilter.FormattingEnabled = True
        Me.cmbVehicleFilter.Name = "cmbVehicleFilter"
        Me.MainToolTip.SetToolTip(Me.cmbVehicleFilter, resources.GetString("cmbVehicleFilter.ToolTip"))
        '
        'btGetVehicles
        '
        resources.ApplyResources(Me.btGetVehicles, "btGetVehicles")
        Me.btGetVehicles.BackColor = System.Drawing.Color.White
        Me.btGetVehicles.ForeColor = System.Drawing.Color.Black
        Me.btGetVehicles.Name = "btGetVehicles"
        Me.MainToolTip.SetToolTip(Me.btGetVehicles, resources.GetString("btGetVehicles.ToolTip"))
        Me.btGetVehicles.UseVisualStyleBackColor = False
        '
        'btDeleteAllEntriesFromVehilcle
        '
        resources.ApplyResources(Me.btDeleteAllEntriesFromVehilcle, "btDeleteAllEntriesFromVehilcle")
        Me.btDeleteAllEntriesFromVehilcle.BackColor = System.Drawing.Color.Black
        Me.btDeleteAllEntriesFromVehilcle.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btDeleteAllEntriesFromVehilcle.FlatAppearance.BorderSize = 0
        Me.btDeleteAllEntriesFromVehilcle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btDeleteAllEntriesFromVehilcle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btDeleteAllEntriesFromVehilcle.ForeColor = System.Drawing.Color.White
        Me.btDeleteAllEntriesFromVehilcle.Image = My.Resources.Resources.SAM_DeleteAll_22x22
        Me.btDeleteAllEntriesFromVehilcle.Name = "btDeleteAllEntriesFromVehilcle"
        Me.MainToolTip.SetToolTip(Me.btDeleteAllEntriesFromVehilcle, resources.GetString("btDeleteAllEntriesFromVehilcle.ToolTip"))
        Me.btDeleteAllEntriesFromVehilcle.UseVisualStyleBackColor = False
        '
        'btVehicleStatistic
        '
        resources.ApplyResources(Me.btVehicleStatistic, "btVehicleStatistic")
        Me.btVehicleStatistic.BackColor = System.Drawing.Color.Black
        Me.btVehicleStatistic.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btVehicleStatistic.FlatAppearance.BorderSize = 0
        Me.btVehicleStatistic.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btVehicleStatistic.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btVehicleStatistic.ForeColor = System.Drawing.Color.White
        Me.btVehicleStatistic.Image = My.Resources.Resources.SAM_Statistic_22x22
        Me.btVehicleStatistic.Name = "btVehicleStatistic"
        Me.MainToolTip.SetToolTip(Me.btVehicleStatistic, resources.GetString("btVehicleStatistic.ToolTip"))
        Me.btVehicleStatistic.UseVisualStyleBackColor = False
        '
        'btDeleteVehicle
        '
        resources.ApplyResources(Me.btDeleteVehicle, "btDeleteVehicle")
        Me.btDeleteVehicle.BackColor = System.Drawing.Color.Black
        Me.btDeleteVehicle.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btDeleteVehicle.FlatAppearance.BorderSize = 0
        Me.btDeleteVehicle.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btDeleteVehicle.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btDeleteVehicle.ForeColor = System.Drawing.Color.White
        Me.btDeleteVehicle.Image = My.Resources.Resources.SAM_Delete_22x22
        Me.btDeleteVehicle.Name = "btDeleteVehicle"
        Me.MainToolTip.SetToolTip(Me.btDeleteVehicle, resources.GetString("btDeleteVehicle.ToolTip"))
        Me.btDeleteVehicle.UseVisualStyleBackColor = False
        '
        'btVehicleInfo
        '
        resources.ApplyResources(Me.btVehicleInfo, "btVehicleInfo")
        Me.btVehicleInfo.BackColor = System.Drawing.Color.Black
        Me.btVehicleInfo.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btVehicleInfo.FlatAppearance.BorderSize = 0
        Me.btVehicleInfo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btVehicleInfo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btVehicleInfo.ForeColor = System.Drawing.Color.Black
        Me.btVehicleInfo.Image = My.Resources.Resources.SAM_Info_22x22
        Me.btVehicleInfo.Name = "btVehicleInfo"
        Me.MainToolTip.SetToolTip(Me.btVehicleInfo, resources.GetString("btVehicleInfo.ToolTip"))
        Me.btVehicleInfo.UseVisualStyleBackColor = False
        '
        'lsbVehicles
        '
        resources.ApplyResources(Me.lsbVehicles, "lsbVehicles")
        Me.lsbVehicles.BackColor = System.Drawing.Color.White
        Me.lsbVehicles.ContextMenuStrip = Me.cmsVehicles
        Me.lsbVehicles.FormattingEnabled = True
        Me.lsbVehicles.Name = "lsbVehicles"
        Me.lsbVehicles.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lsbVehicles.Sorted = True
        Me.MainToolTip.SetToolTip(Me.lsbVehicles, resources.GetString("lsbVehicles.ToolTip"))
        '
        'cmsVehicles
        '
        resources.ApplyResources(Me.cmsVehicles, "cmsVehicles")
        Me.cmsVehicles.BackColor = System.Drawing.Color.White
        Me.cmsVehicles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiVehicleInfo, Me.tsmiVehicleCopy, Me.tsmiSetAlias, Me.tsmiSearchVehicle, Me.tsmiResetSearchVehicle})
        Me.cmsVehicles.Name = "cmsVehicles"
        Me.MainToolTip.SetToolTip(Me.cmsVehicles, resources.GetString("cmsVehicles.ToolTip"))
        '
        'tsmiVehicleInfo
        '
        resources.ApplyResources(Me.tsmiVehicleInfo, "tsmiVehicleInfo")
        Me.tsmiVehicleInfo.BackColor = System.Drawing.Color.Black
        Me.tsmiVehicleInfo.ForeColor = System.Drawing.Color.White
        Me.tsmiVehicleInfo.Image = My.Resources.Resources.SAM_Info_22x22
        Me.tsmiVehicleInfo.Name = "tsmiVehicleInfo"
        '
        'tsmiVehicleCopy
        '
        resources.ApplyResources(Me.tsmiVehicleCopy, "tsmiVehicleCopy")
        Me.tsmiVehicleCopy.BackColor = System.Drawing.Color.Black
        Me.tsmiVehicleCopy.ForeColor = System.Drawing.Color.White
        Me.tsmiVehicleCopy.Image = My.Resources.Resources.SAM_CopyEntry_22x22
        Me.tsmiVehicleCopy.Name = "tsmiVehicleCopy"
        '
        'tsmiSetAlias
        '
        resources.ApplyResources(Me.tsmiSetAlias, "tsmiSetAlias")
        Me.tsmiSetAlias.BackColor = System.Drawing.Color.Black
        Me.tsmiSetAlias.ForeColor = System.Drawing.Color.White
        Me.tsmiSetAlias.Image = My.Resources.Resources.SAM_Rename_22x22
        Me.tsmiSetAlias.Name = "tsmiSetAlias"
        '
        'tsmiSearchVehicle
        '
        resources.ApplyResources(Me.tsmiSearchVehicle, "tsmiSearchVehicle")
        Me.tsmiSearchVehicle.BackColor = System.Drawing.Color.Black
        Me.tsmiSearchVehicle.ForeColor = System.Drawing.Color.White
        Me.tsmiSearchVehicle.Image = My.Resources.Resources.SAM_Search_22x22
        Me.tsmiSearchVehicle.Name = "tsmiSearchVehicle"
        '
        'tsmiResetSearchVehicle
        '
        resources.ApplyResources(Me.tsmiResetSearchVehicle, "tsmiResetSearchVehicle")
        Me.tsmiResetSearchVehicle.BackColor = System.Drawing.Color.Black
        Me.tsmiResetSearchVehicle.ForeColor = System.Drawing.Color.White
        Me.tsmiResetSearchVehicle.Image = My.Resources.Resources.SAM_ResetSearch_22x22
        Me.tsmiResetSearchVehicle.Name = "tsmiResetSearchVehicle"
        '
        'TabPage6
        '
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.BackColor = System.Drawing.Color.Black
        Me.TabPage6.Controls.Add(Me.btListAllPlayersInSquad)
        Me.TabPage6.Controls.Add(Me.lblSquadMemberCount)
        Me.TabPage6.Controls.Add(Me.lblSquadCount)
        Me.TabPage6.Controls.Add(Me.btGetSquads)
        Me.TabPage6.Controls.Add(Me.Label15)
        Me.TabPage6.Controls.Add(Me.Label12)
        Me.TabPage6.Controls.Add(Me.btDeleteSquad)
        Me.TabPage6.Controls.Add(Me.btShowSquadPlayers)
        Me.TabPage6.Controls.Add(Me.lsbSquadMembers)
        Me.TabPage6.Controls.Add(Me.lsbSquads)
        Me.TabPage6.Name = "TabPage6"
        Me.MainToolTip.SetToolTip(Me.TabPage6, resources.GetString("TabPage6.ToolTip"))
        '
        'btListAllPlayersInSquad
        '
        resources.ApplyResources(Me.btListAllPlayersInSquad, "btListAllPlayersInSquad")
        Me.btListAllPlayersInSquad.BackColor = System.Drawing.Color.White
        Me.btListAllPlayersInSquad.ForeColor = System.Drawing.Color.Black
        Me.btListAllPlayersInSquad.Name = "btListAllPlayersInSquad"
        Me.MainToolTip.SetToolTip(Me.btListAllPlayersInSquad, resources.GetString("btListAllPlayersInSquad.ToolTip"))
        Me.btListAllPlayersInSquad.UseVisualStyleBackColor = False
        '
        'lblSquadMemberCount
        '
        resources.ApplyResources(Me.lblSquadMemberCount, "lblSquadMemberCount")
        Me.lblSquadMemberCount.Name = "lblSquadMemberCount"
        Me.MainToolTip.SetToolTip(Me.lblSquadMemberCount, resources.GetString("lblSquadMemberCount.ToolTip"))
        '
        'lblSquadCount
        '
        resources.ApplyResources(Me.lblSquadCount, "lblSquadCount")
        Me.lblSquadCount.Name = "lblSquadCount"
        Me.MainToolTip.SetToolTip(Me.lblSquadCount, resources.GetString("lblSquadCount.ToolTip"))
        '
        'btGetSquads
        '
        resources.ApplyResources(Me.btGetSquads, "btGetSquads")
        Me.btGetSquads.BackColor = System.Drawing.Color.White
        Me.btGetSquads.ForeColor = System.Drawing.Color.Black
        Me.btGetSquads.Name = "btGetSquads"
        Me.MainToolTip.SetToolTip(Me.btGetSquads, resources.GetString("btGetSquads.ToolTip"))
        Me.btGetSquads.UseVisualStyleBackColor = False
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.MainToolTip.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.MainToolTip.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        '
        'btDeleteSquad
        '
        resources.ApplyResources(Me.btDeleteSquad, "btDeleteSquad")
        Me.btDeleteSquad.BackColor = System.Drawing.Color.White
        Me.btDeleteSquad.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btDeleteSquad.FlatAppearance.BorderSize = 0
        Me.btDeleteSquad.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btDeleteSquad.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btDeleteSquad.ForeColor = System.Drawing.Color.Black
        Me.btDeleteSquad.Image = My.Resources.Resources.SAM_Delete_22x22
        Me.btDeleteSquad.Name = "btDeleteSquad"
        Me.MainToolTip.SetToolTip(Me.btDeleteSquad, resources.GetString("btDeleteSquad.ToolTip"))
        Me.btDeleteSquad.UseVisualStyleBackColor = False
        '
        'btShowSquadPlayers
        '
        resources.ApplyResources(Me.btShowSquadPlayers, "btShowSquadPlayers")
        Me.btShowSquadPlayers.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btShowSquadPlayers.FlatAppearance.BorderSize = 0
        Me.btShowSquadPlayers.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btShowSquadPlayers.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btShowSquadPlayers.ForeColor = System.Drawing.Color.Black
        Me.btShowSquadPlayers.Image = My.Resources.Resources.SAM_Info_22x22
        Me.btShowSquadPlayers.Name = "btShowSquadPlayers"
        Me.MainToolTip.SetToolTip(Me.btShowSquadPlayers, resources.GetString("btShowSquadPlayers.ToolTip"))
        Me.btShowSquadPlayers.UseVisualStyleBackColor = False
        '
        'lsbSquadMembers
        '
        resources.ApplyResources(Me.lsbSquadMembers, "lsbSquadMembers")
        Me.lsbSquadMembers.ContextMenuStrip = Me.cmsSquadMember
        Me.lsbSquadMembers.FormattingEnabled = True
        Me.lsbSquadMembers.Name = "lsbSquadMembers"
        Me.MainToolTip.SetToolTip(Me.lsbSquadMembers, resources.GetString("lsbSquadMembers.ToolTip"))
        '
        'cmsSquadMember
        '
        resources.ApplyResources(Me.cmsSquadMember, "cmsSquadMember")
        Me.cmsSquadMember.BackColor = System.Drawing.SystemColors.Control
        Me.cmsSquadMember.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.msiSquadInfo, Me.tmsiSquadListBan})
        Me.cmsSquadMember.Name = "cmsSquadMember"
        Me.MainToolTip.SetToolTip(Me.cmsSquadMember, resources.GetString("cmsSquadMember.ToolTip"))
        '
        'msiSquadInfo
        '
        resources.ApplyResources(Me.msiSquadInfo, "msiSquadInfo")
        Me.msiSquadInfo.BackColor = System.Drawing.Color.Black
        Me.msiSquadInfo.ForeColor = System.Drawing.Color.White
        Me.msiSquadInfo.Image = My.Resources.Resources.SAM_Info_22x22
        Me.msiSquadInfo.Name = "msiSquadInfo"
        '
        'tmsiSquadListBan
        '
        resources.ApplyResources(Me.tmsiSquadListBan, "tmsiSquadListBan")
        Me.tmsiSquadListBan.BackColor = System.Drawing.Color.Black
        Me.tmsiSquadListBan.ForeColor = System.Drawing.Color.White
        Me.tmsiSquadListBan.Image = My.Resources.Resources.SAM_Ban_22x22
        Me.tmsiSquadListBan.Name = "tmsiSquadListBan"
        '
        'lsbSquads
        '
        resources.ApplyResources(Me.lsbSquads, "lsbSquads")
        Me.lsbSquads.FormattingEnabled = True
        Me.lsbSquads.Name = "lsbSquads"
        Me.lsbSquads.Sorted = True
        Me.MainToolTip.SetToolTip(Me.lsbSquads, resources.GetString("lsbSquads.ToolTip"))
        '
        'TabPage10
        '
        resources.ApplyResources(Me.TabPage10, "TabPage10")
        Me.TabPage10.BackColor = System.Drawing.Color.Black
        Me.TabPage10.Controls.Add(Me.clbFlags)
        Me.TabPage10.Controls.Add(Me.Label20)
        Me.TabPage10.Controls.Add(Me.tbFlagSearch)
        Me.TabPage10.Controls.Add(Me.btTeleportToFlag)
        Me.TabPage10.Controls.Add(Me.lblFlagCount)
        Me.TabPage10.Controls.Add(Me.Label26)
        Me.TabPage10.Controls.Add(Me.btGetFlags)
        Me.TabPage10.Name = "TabPage10"
        Me.MainToolTip.SetToolTip(Me.TabPage10, resources.GetString("TabPage10.ToolTip"))
        '
        'clbFlags
        '
        resources.ApplyResources(Me.clbFlags, "clbFlags")
        Me.clbFlags.ContextMenuStrip = Me.cmsFlags
        Me.clbFlags.FormattingEnabled = True
        Me.clbFlags.Name = "clbFlags"
        Me.clbFlags.Sorted = True
        Me.MainToolTip.SetToolTip(Me.clbFlags, resources.GetString("clbFlags.ToolTip"))
        '
        'cmsFlags
        '
        resources.ApplyResources(Me.cmsFlags, "cmsFlags")
        Me.cmsFlags.BackColor = System.Drawing.Color.White
        Me.cmsFlags.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TeleportToToolStripMenuItem, Me.tsmiCopyFlagInfo})
        Me.cmsFlags.Name = "cmsFlags"
        Me.MainToolTip.SetToolTip(Me.cmsFlags, resources.GetString("cmsFlags.ToolTip"))
        '
        'TeleportToToolStripMenuItem
        '
        resources.ApplyResources(Me.TeleportToToolStripMenuItem, "TeleportToToolStripMenuItem")
        Me.TeleportToToolStripMenuItem.BackColor = System.Drawing.Color.Black
        Me.TeleportToToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.TeleportToToolStripMenuItem.Image = My.Resources.Resources.SAM_TeleportToFlag_22x22
        Me.TeleportToToolStripMenuItem.Name = "TeleportToToolStripMenuItem"
        '
        'tsmiCopyFlagInfo
        '
        resources.ApplyResources(Me.tsmiCopyFlagInfo, "tsmiCopyFlagInfo")
        Me.tsmiCopyFlagInfo.BackColor = System.Drawing.Color.Black
        Me.tsmiCopyFlagInfo.ForeColor = System.Drawing.Color.White
        Me.tsmiCopyFlagInfo.Image = My.Resources.Resources.SAM_CopyEntry_22x22
        Me.tsmiCopyFlagInfo.Name = "tsmiCopyFlagInfo"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.MainToolTip.SetToolTip(Me.Label20, resources.GetString("Label20.ToolTip"))
        '
        'tbFlagSearch
        '
        resources.ApplyResources(Me.tbFlagSearch, "tbFlagSearch")
        Me.tbFlagSearch.Name = "tbFlagSearch"
        Me.MainToolTip.SetToolTip(Me.tbFlagSearch, resources.GetString("tbFlagSearch.ToolTip"))
        '
        'btTeleportToFlag
        '
        resources.ApplyResources(Me.btTeleportToFlag, "btTeleportToFlag")
        Me.btTeleportToFlag.BackColor = System.Drawing.Color.White
        Me.btTeleportToFlag.ForeColor = System.Drawing.Color.Black
        Me.btTeleportToFlag.Name = "btTeleportToFlag"
        Me.MainToolTip.SetToolTip(Me.btTeleportToFlag, resources.GetString("btTeleportToFlag.ToolTip"))
        Me.btTeleportToFlag.UseVisualStyleBackColor = False
        '
        'lblFlagCount
        '
        resources.ApplyResources(Me.lblFlagCount, "lblFlagCount")
        Me.lblFlagCount.Name = "lblFlagCount"
        Me.MainToolTip.SetToolTip(Me.lblFlagCount, resources.GetString("lblFlagCount.ToolTip"))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        Me.MainToolTip.SetToolTip(Me.Label26, resources.GetString("Label26.ToolTip"))
        '
        'btGetFlags
        '
        resources.ApplyResources(Me.btGetFlags, "btGetFlags")
        Me.btGetFlags.BackColor = System.Drawing.Color.White
        Me.btGetFlags.ForeColor = System.Drawing.Color.Black
        Me.btGetFlags.Name = "btGetFlags"
        Me.MainToolTip.SetToolTip(Me.btGetFlags, resources.GetString("btGetFlags.ToolTip"))
        Me.btGetFlags.UseVisualStyleBackColor = False
        '
        'TabPage7
        '
        resources.ApplyResources(Me.TabPage7, "TabPage7")
        Me.TabPage7.BackColor = System.Drawing.Color.Black
        Me.TabPage7.Controls.Add(Me.btDeletePackage)
        Me.TabPage7.Controls.Add(Me.GroupBox3)
        Me.TabPage7.Controls.Add(Me.Label16)
        Me.TabPage7.Controls.Add(Me.cmbPackages)
        Me.TabPage7.Controls.Add(Me.btSpawn)
        Me.TabPage7.ForeColor = System.Drawing.Color.White
        Me.TabPage7.Name = "TabPage7"
        Me.MainToolTip.SetToolTip(Me.TabPage7, resources.GetString("TabPage7.ToolTip"))
        '
        'btDeletePackage
        '
        resources.ApplyResources(Me.btDeletePackage, "btDeletePackage")
        Me.btDeletePackage.BackColor = System.Drawing.Color.Black
        Me.btDeletePackage.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btDeletePackage.FlatAppearance.BorderSize = 0
        Me.btDeletePackage.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btDeletePackage.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btDeletePackage.ForeColor = System.Drawing.Color.White
        Me.btDeletePackage.Image = My.Resources.Resources.SAM_Delete_22x22
        Me.btDeletePackage.Name = "btDeletePackage"
        Me.MainToolTip.SetToolTip(Me.btDeletePackage, resources.GetString("btDeletePackage.ToolTip"))
        Me.btDeletePackage.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.tbPackageContent)
        Me.GroupBox3.Controls.Add(Me.btPackageSave)
        Me.GroupBox3.Controls.Add(Me.btOpenPackageInEditor)
        Me.GroupBox3.Controls.Add(Me.btClearPackageContent)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.tbPackageName)
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        Me.MainToolTip.SetToolTip(Me.GroupBox3, resources.GetString("GroupBox3.ToolTip"))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.MainToolTip.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
        '
        'tbPackageContent
        '
        resources.ApplyResources(Me.tbPackageContent, "tbPackageContent")
        Me.tbPackageContent.Name = "tbPackageContent"
        Me.MainToolTip.SetToolTip(Me.tbPackageContent, resources.GetString("tbPackageContent.ToolTip"))
        '
        'btPackageSave
        '
        resources.ApplyResources(Me.btPackageSave, "btPackageSave")
        Me.btPackageSave.BackColor = System.Drawing.Color.Black
        Me.btPackageSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btPackageSave.FlatAppearance.BorderSize = 0
        Me.btPackageSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btPackageSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btPackageSave.ForeColor = System.Drawing.Color.Black
        Me.btPackageSave.Image = My.Resources.Resources.SAM_Save_22x22
        Me.btPackageSave.Name = "btPackageSave"
        Me.MainToolTip.SetToolTip(Me.btPackageSave, resources.GetString("btPackageSave.ToolTip"))
        Me.btPackageSave.UseVisualStyleBackColor = False
        '
        'btOpenPackageInEditor
        '
        resources.ApplyResources(Me.btOpenPackageInEditor, "btOpenPackageInEditor")
        Me.btOpenPackageInEditor.BackColor = System.Drawing.Color.Black
        Me.btOpenPackageInEditor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btOpenPackageInEditor.FlatAppearance.BorderSize = 0
        Me.btOpenPackageInEditor.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btOpenPackageInEditor.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btOpenPackageInEditor.ForeColor = System.Drawing.Color.White
        Me.btOpenPackageInEditor.Image = My.Resources.Resources.SAM_Open_22x22
        Me.btOpenPackageInEditor.Name = "btOpenPackageInEditor"
        Me.MainToolTip.SetToolTip(Me.btOpenPackageInEditor, resources.GetString("btOpenPackageInEditor.ToolTip"))
        Me.btOpenPackageInEditor.UseVisualStyleBackColor = False
        '
        'btClearPackageContent
        '
        resources.ApplyResources(Me.btClearPackageContent, "btClearPackageContent")
        Me.btClearPackageContent.BackColor = System.Drawing.Color.Black
        Me.btClearPackageContent.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btClearPackageContent.FlatAppearance.BorderSize = 0
        Me.btClearPackageContent.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btClearPackageContent.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btClearPackageContent.ForeColor = System.Drawing.Color.White
        Me.btClearPackageContent.Image = My.Resources.Resources.SAM_Clear_22x22
        Me.btClearPackageContent.Name = "btClearPackageContent"
        Me.MainToolTip.SetToolTip(Me.btClearPackageContent, resources.GetString("btClearPackageContent.ToolTip"))
        Me.btClearPackageContent.UseVisualStyleBackColor = False
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.MainToolTip.SetToolTip(Me.Label18, resources.GetString("Label18.ToolTip"))
        '
        'tbPackageName
        '
        resources.ApplyResources(Me.tbPackageName, "tbPackageName")
        Me.tbPackageName.Name = "tbPackageName"
        Me.MainToolTip.SetToolTip(Me.tbPackageName, resources.GetString("tbPackageName.ToolTip"))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.MainToolTip.SetToolTip(Me.Label16, resources.GetString("Label16.ToolTip"))
        '
        'cmbPackages
        '
        resources.ApplyResources(Me.cmbPackages, "cmbPackages")
        Me.cmbPackages.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPackages.FormattingEnabled = True
        Me.cmbPackages.Name = "cmbPackages"
        Me.cmbPackages.Sorted = True
        Me.MainToolTip.SetToolTip(Me.cmbPackages, resources.GetString("cmbPackages.ToolTip"))
        '
        'btSpawn
        '
        resources.ApplyResources(Me.btSpawn, "btSpawn")
        Me.btSpawn.BackColor = System.Drawing.Color.White
        Me.btSpawn.ForeColor = System.Drawing.Color.Black
        Me.btSpawn.Name = "btSpawn"
        Me.MainToolTip.SetToolTip(Me.btSpawn, resources.GetString("btSpawn.ToolTip"))
        Me.btSpawn.UseVisualStyleBackColor = False
        '
        'TabPage8
        '
        resources.ApplyResources(Me.TabPage8, "TabPage8")
        Me.TabPage8.BackColor = System.Drawing.Color.Black
        Me.TabPage8.Controls.Add(Me.btDeleteCommand)
        Me.TabPage8.Controls.Add(Me.Label24)
        Me.TabPage8.Controls.Add(Me.cmbPlayer)
        Me.TabPage8.Controls.Add(Me.btCommandLocation)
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
        Me.TabPage8.Controls.Add(Me.btCommandSave)
        Me.TabPage8.Controls.Add(Me.lsbCommands)
        Me.TabPage8.Name = "TabPage8"
        Me.MainToolTip.SetToolTip(Me.TabPage8, resources.GetString("TabPage8.ToolTip"))
        '
        'btDeleteCommand
        '
        resources.ApplyResources(Me.btDeleteCommand, "btDeleteCommand")
        Me.btDeleteCommand.BackColor = System.Drawing.Color.Black
        Me.btDeleteCommand.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btDeleteCommand.FlatAppearance.BorderSize = 0
        Me.btDeleteCommand.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btDeleteCommand.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btDeleteCommand.ForeColor = System.Drawing.Color.Black
        Me.btDeleteCommand.Image = My.Resources.Resources.SAM_Delete_22x22
        Me.btDeleteCommand.Name = "btDeleteCommand"
        Me.MainToolTip.SetToolTip(Me.btDeleteCommand, resources.GetString("btDeleteCommand.ToolTip"))
        Me.btDeleteCommand.UseVisualStyleBackColor = False
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        Me.MainToolTip.SetToolTip(Me.Label24, resources.GetString("Label24.ToolTip"))
        '
        'cmbPlayer
        '
        resources.ApplyResources(Me.cmbPlayer, "cmbPlayer")
        Me.cmbPlayer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayer.DropDownWidth = 300
        Me.cmbPlayer.FormattingEnabled = True
        Me.cmbPlayer.Name = "cmbPlayer"
        Me.MainToolTip.SetToolTip(Me.cmbPlayer, resources.GetString("cmbPlayer.ToolTip"))
        '
        'btCommandLocation
        '
        resources.ApplyResources(Me.btCommandLocation, "btCommandLocation")
        Me.btCommandLocation.BackColor = System.Drawing.Color.White
        Me.btCommandLocation.ForeColor = System.Drawing.Color.Black
        Me.btCommandLocation.Name = "btCommandLocation"
        Me.MainToolTip.SetToolTip(Me.btCommandLocation, resources.GetString("btCommandLocation.ToolTip"))
        Me.btCommandLocation.UseVisualStyleBackColor = False
        '
        'btSendCurrentCommand
        '
        resources.ApplyResources(Me.btSendCurrentCommand, "btSendCurrentCommand")
        Me.btSendCurrentCommand.BackColor = System.Drawing.Color.White
        Me.btSendCurrentCommand.ForeColor = System.Drawing.Color.Black
        Me.btSendCurrentCommand.Name = "btSendCurrentCommand"
        Me.MainToolTip.SetToolTip(Me.btSendCurrentCommand, resources.GetString("btSendCurrentCommand.ToolTip"))
        Me.btSendCurrentCommand.UseVisualStyleBackColor = False
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        Me.MainToolTip.SetToolTip(Me.Label25, resources.GetString("Label25.ToolTip"))
        '
        'tbCurrentCommand
        '
        resources.ApplyResources(Me.tbCurrentCommand, "tbCurrentCommand")
        Me.tbCurrentCommand.Name = "tbCurrentCommand"
        Me.MainToolTip.SetToolTip(Me.tbCurrentCommand, resources.GetString("tbCurrentCommand.ToolTip"))
        '
        'tbCommandCoord
        '
        resources.ApplyResources(Me.tbCommandCoord, "tbCommandCoord")
        Me.tbCommandCoord.Name = "tbCommandCoord"
        Me.MainToolTip.SetToolTip(Me.tbCommandCoord, resources.GetString("tbCommandCoord.ToolTip"))
        '
        'lblCoord
        '
        resources.ApplyResources(Me.lblCoord, "lblCoord")
        Me.lblCoord.Name = "lblCoord"
        Me.MainToolTip.SetToolTip(Me.lblCoord, resources.GetString("lblCoord.ToolTip"))
        '
        'lblLocation
        '
        resources.ApplyResources(Me.lblLocation, "lblLocation")
        Me.lblLocation.Name = "lblLocation"
        Me.MainToolTip.SetToolTip(Me.lblLocation, resources.GetString("lblLocation.ToolTip"))
        '
        'cmbLocation
        '
        resources.ApplyResources(Me.cmbLocation, "cmbLocation")
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.Name = "cmbLocation"
        Me.MainToolTip.SetToolTip(Me.cmbLocation, resources.GetString("cmbLocation.ToolTip"))
        '
        'lblbool
        '
        resources.ApplyResources(Me.lblbool, "lblbool")
        Me.lblbool.Name = "lblbool"
        Me.MainToolTip.SetToolTip(Me.lblbool, resources.GetString("lblbool.ToolTip"))
        '
        'cmbBoolean
        '
        resources.ApplyResources(Me.cmbBoolean, "cmbBoolean")
        Me.cmbBoolean.FormattingEnabled = True
        Me.cmbBoolean.Items.AddRange(New Object() {resources.GetString("cmbBoolean.Items"), resources.GetString("cmbBoolean.Items1")})
        Me.cmbBoolean.Name = "cmbBoolean"
        Me.MainToolTip.SetToolTip(Me.cmbBoolean, resources.GetString("cmbBoolean.ToolTip"))
        '
        'tbNumber
        '
        resources.ApplyResources(Me.tbNumber, "tbNumber")
        Me.tbNumber.Name = "tbNumber"
        Me.MainToolTip.SetToolTip(Me.tbNumber, resources.GetString("tbNumber.ToolTip"))
        '
        'lblNumber
        '
        resources.ApplyResources(Me.lblNumber, "lblNumber")
        Me.lblNumber.Name = "lblNumber"
        Me.MainToolTip.SetToolTip(Me.lblNumber, resources.GetString("lblNumber.ToolTip"))
        '
        'lblAnimal
        '
        resources.ApplyResources(Me.lblAnimal, "lblAnimal")
        Me.lblAnimal.Name = "lblAnimal"
        Me.MainToolTip.SetToolTip(Me.lblAnimal, resources.GetString("lblAnimal.ToolTip"))
        '
        'lblZombies
        '
        resources.ApplyResources(Me.lblZombies, "lblZombies")
        Me.lblZombies.Name = "lblZombies"
        Me.MainToolTip.SetToolTip(Me.lblZombies, resources.GetString("lblZombies.ToolTip"))
        '
        'cmbAnimals
        '
        resources.ApplyResources(Me.cmbAnimals, "cmbAnimals")
        Me.cmbAnimals.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAnimals.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnimals.FormattingEnabled = True
        Me.cmbAnimals.Items.AddRange(New Object() {resources.GetString("cmbAnimals.Items"), resources.GetString("cmbAnimals.Items1"), resources.GetString("cmbAnimals.Items2"), resources.GetString("cmbAnimals.Items3"), resources.GetString("cmbAnimals.Items4"), resources.GetString("cmbAnimals.Items5"), resources.GetString("cmbAnimals.Items6"), resources.GetString("cmbAnimals.Items7"), resources.GetString("cmbAnimals.Items8"), resources.GetString("cmbAnimals.Items9"), resources.GetString("cmbAnimals.Items10")})
        Me.cmbAnimals.Name = "cmbAnimals"
        Me.cmbAnimals.Sorted = True
        Me.MainToolTip.SetToolTip(Me.cmbAnimals, resources.GetString("cmbAnimals.ToolTip"))
        '
        'cmbZombies
        '
        resources.ApplyResources(Me.cmbZombies, "cmbZombies")
        Me.cmbZombies.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZombies.FormattingEnabled = True
        Me.cmbZombies.Items.AddRange(New Object() {resources.GetString("cmbZombies.Items"), resources.GetString("cmbZombies.Items1"), resources.GetString("cmbZombies.Items2"), resources.GetString("cmbZombies.Items3"), resources.GetString("cmbZombies.Items4"), resources.GetString("cmbZombies.Items5"), resources.GetString("cmbZombies.Items6"), resources.GetString("cmbZombies.Items7"), resources.GetString("cmbZombies.Items8"), resources.GetString("cmbZombies.Items9"), resources.GetString("cmbZombies.Items10"), resources.GetString("cmbZombies.Items11"), resources.GetString("cmbZombies.Items12"), resources.GetString("cmbZombies.Items13"), resources.GetString("cmbZombies.Items14"), resources.GetString("cmbZombies.Items15"), resources.GetString("cmbZombies.Items16"), resources.GetString("cmbZombies.Items17"), resources.GetString("cmbZombies.Items18"), resources.GetString("cmbZombies.Items19"), resources.GetString("cmbZombies.Items20"), resources.GetString("cmbZombies.Items21"), resources.GetString("cmbZombies.Items22"), resources.GetString("cmbZombies.Items23")})
        Me.cmbZombies.Name = "cmbZombies"
        Me.cmbZombies.Sorted = True
        Me.MainToolTip.SetToolTip(Me.cmbZombies, resources.GetString("cmbZombies.ToolTip"))
        '
        'lblCommandCount
        '
        resources.ApplyResources(Me.lblCommandCount, "lblCommandCount")
        Me.lblCommandCount.Name = "lblCommandCount"
        Me.MainToolTip.SetToolTip(Me.lblCommandCount, resources.GetString("lblCommandCount.ToolTip"))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.MainToolTip.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'btCommandSave
        '
        resources.ApplyResources(Me.btCommandSave, "btCommandSave")
        Me.btCommandSave.BackColor = System.Drawing.Color.Black
        Me.btCommandSave.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btCommandSave.FlatAppearance.BorderSize = 0
        Me.btCommandSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btCommandSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btCommandSave.ForeColor = System.Drawing.Color.Black
        Me.btCommandSave.Image = My.Resources.Resources.SAM_Save_22x22
        Me.btCommandSave.Name = "btCommandSave"
        Me.MainToolTip.SetToolTip(Me.btCommandSave, resources.GetString("btCommandSave.ToolTip"))
        Me.btCommandSave.UseVisualStyleBackColor = False
        '
        'lsbCommands
        '
        resources.ApplyResources(Me.lsbCommands, "lsbCommands")
        Me.lsbCommands.FormattingEnabled = True
        Me.lsbCommands.Name = "lsbCommands"
        Me.MainToolTip.SetToolTip(Me.lsbCommands, resources.GetString("lsbCommands.ToolTip"))
        '
        'Links
        '
        resources.ApplyResources(Me.Links, "Links")
        Me.Links.BackColor = System.Drawing.Color.Black
        Me.Links.Controls.Add(Me.btCopyDCLink)
        Me.Links.Controls.Add(Me.Label6)
        Me.Links.Controls.Add(Me.tbDiscordLink)
        Me.Links.Name = "Links"
        Me.MainToolTip.SetToolTip(Me.Links, resources.GetString("Links.ToolTip"))
        '
        'MainToolTip
        '
        Me.MainToolTip.IsBalloon = True
        '
        'btStandBy
        '
        resources.ApplyResources(Me.btStandBy, "btStandBy")
        Me.btStandBy.BackColor = System.Drawing.Color.Black
        Me.btStandBy.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btStandBy.FlatAppearance.BorderSize = 0
        Me.btStandBy.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btStandBy.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.btStandBy.ForeColor = System.Drawing.Color.Black
        Me.btStandBy.Image = My.Resources.Resources.SAM_StandBy_22x22
        Me.btStandBy.Name = "btStandBy"
        Me.MainToolTip.SetToolTip(Me.btStandBy, resources.GetString("btStandBy.ToolTip"))
        Me.btStandBy.UseVisualStyleBackColor = False
        '
        'btClose
        '
        resources.ApplyResources(Me.btClose, "btClose")
        Me.btClose.BackColor = System.Drawing.Color.Black
        Me.btClose.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btClose.FlatAppearance.BorderSize = 0
        Me.btClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Black
        Me.btClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Black
        Me.btClose.ForeColor = System.Drawing.Color.Black
        Me.btClose.Image = My.Resources.Resources.SAM_Abort_22x22
        Me.btClose.Name = "btClose"
        Me.MainToolTip.SetToolTip(Me.btClose, resources.GetString("btClose.ToolTip"))
        Me.btClose.UseVisualStyleBackColor = False
        '
        'lblPlayers
        '
        resources.ApplyResources(Me.lblPlayers, "lblPlayers")
        Me.lblPlayers.Name = "lblPlayers"
        Me.MainToolTip.SetToolTip(Me.lblPlayers, resources.GetString("lblPlayers.ToolTip"))
        '
        'GroupBox5
        '
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.BackColor = System.Drawing.Color.Black
        Me.GroupBox5.Controls.Add(Me.lblPlayers)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Silver
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        Me.MainToolTip.SetToolTip(Me.GroupBox5, resources.GetString("GroupBox5.ToolTip"))
        '
        'OpenFileDialog
        '
        resources.ApplyResources(Me.OpenFileDialog, "OpenFileDialog")
        '
        'MainView
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.Controls.Add(Me.btStandBy)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblTitel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "MainView"
        Me.MainToolTip.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.gbAdminCommands.ResumeLayout(False)
        Me.gbAdminCommands.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.cmsPlayers.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.cmsVehicles.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.cmsSquadMember.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.cmsFlags.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.Links.ResumeLayout(False)
        Me.Links.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
