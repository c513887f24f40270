Imports System.Threading
Imports SAM.Controller
Imports SAM.Utils
Imports SAM.Models
Imports SAM.Views
Imports System.ComponentModel

Namespace SAM
Partial Public Class MainView
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Turns a hit on the client area into a caption hit, so the whole form can be dragged like a
    ''' title bar. Other hit results are left unchanged.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
        If m.Msg = WM_NCHITTEST AndAlso m.Result = New IntPtr(HTCLIENT) Then
            m.Result = New IntPtr(HTCAPTION)
        End If

    End Sub

    Public Sub New()
        ' The UI culture has to be set before InitializeComponent, because the localized form
        ' resources are read there. Any language other than "de" falls back to English.
        Select Case My.Settings.Language
            Case "de"
                Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("de-DE")
            Case "en"
                Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
            Case Else
                Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
        End Select

        InitializeComponent()

        MenuStrip1.Renderer = New Models.Renderer.ContextMenueRenderer()
        cmsPlayers.Renderer = New Models.Renderer.ContextMenueRenderer()
        cmsSquadMember.Renderer = New Models.Renderer.ContextMenueRenderer()
        cmsVehicles.Renderer = New Models.Renderer.ContextMenueRenderer()
        cmsFlags.Renderer = New Models.Renderer.ContextMenueRenderer()
    End Sub

#Region "Variables, Objects and Load"

    Public ReadOnly ofrmStandBy As New StandByView

    Public ReadOnly Config As New AppConfig
    Public ReadOnly Scum As New ScumController
    Public ReadOnly RelogWatch As New RelogWatcher
    Public ReadOnly LocationsCtrl As New LocationController
    Public ReadOnly AnnouncementsCtrl As New AnnouncementController(Scum)
    Public ReadOnly PackagesCtrl As New PackagesController(Scum)
    Public ReadOnly CommandsCtrl As New CommandController(Scum)
    Public ReadOnly PlayersCtrl As New PlayerController(Scum)
    Public ReadOnly FlagsCtrl As New FlagController(Scum)

    Public ReadOnly SquadsCtrl As New SquadController(Scum)
    Public ReadOnly LogFilesCtrl As New LogFileController

    Public ReadOnly VehiclesCtrl As New VehicleController(Scum)
    Public ReadOnly TeleportCtrl As New TeleportController(Scum)

    Public ReadOnly LinksCtrl As New LinkController(Config)

    Private isReloged As Boolean = False

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' This is registered before any later step touches a controller, so referenced DLLs kept
        ' in the bin subfolder can still be resolved.
        Try
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf MyResolveEventHandler
        Catch ex As Exception
            Log.WriteLog(ex)
            End
        End Try

        AddHandler RelogWatch.Relogged, AddressOf RelogWatcher
        AddHandler RelogWatch.IsDroneMode, AddressOf DroneModeWatcher

        AddHandler VehiclesCtrl.VehicleDeleted, AddressOf RemoveVehicleFromList
        AddHandler VehiclesCtrl.VehicleRenamed, Sub()
                                                    LoadVehicles("")
                                                End Sub


        AddHandler LocationsCtrl.LocationsChanged, AddressOf LoadLocations

        AddHandler AnnouncementsCtrl.AnnouncementsChanged, AddressOf LoadAnnouncements

        AddHandler PackagesCtrl.PackagesChanged, AddressOf LoadPackages
        AddHandler CommandsCtrl.CommandsChanged, AddressOf LoadCommands

        AddHandler Scum.ScumCommandSent, AddressOf ActivateMainForm
        AddHandler MyBase.KeyDown, AddressOf MainViewKeyDown

        AddHandler tsmiGerman.Click, AddressOf Config.SetLanguage
        AddHandler tsmiEnglish.Click, AddressOf Config.SetLanguage

        ' The settings path has to be assigned before LoadUserSettings reads from it.
        My.Settings.SettingPath = Config.SettingsPath

        SettingController.LoadUserSettings()
        lblTitel.Text = Config.AppTitle
        Me.Text = lblTitel.Text
        clbPlayers.ContextMenuStrip.Enabled = False
        lsbSquadMembers.ContextMenuStrip.Enabled = False
        tsmiTraderSystem.Visible = System.IO.Directory.Exists(Config.XMLPath)

        LoadAndSetSettings()

        LoadLocations()
        LoadPackages()
        LoadCommands()
        LoadAnnouncements()

        LoadLogFile(New LogFile(Config.BanLogFilePath), tsmiUnban)
        LoadLogFile(New LogFile(Config.MuteLogFilePath), tsmiUnMute)
        LoadLogFile(New LogFile(Config.SilenceLogFilePath), tsmiUnsilence)

        CreateLinks()

        ScumServerInfo = New ServerInfo(My.Settings.ServerID, lblPlayers)
        ScumServerInfo.LoadServerStats()

        Try
            ' Create & initialize the thread
            ServerInfoThread = New Thread(AddressOf RefreshServerInfos) With {
                .IsBackground = True
            }
            ServerInfoThread.Start()
        Catch ex As Exception
            Log.WriteLog(ex)
        End Try

        ' The program exits here if the configuration is invalid. This happens after the server
        ' info thread has started.
        If Config.IsValid = False Then End

        Config.CheckUpdate()

        LoadVehicleFilter()

        ' Drone mode always starts off at launch, whatever was saved before.
        My.Settings.DroneMode = False
    End Sub


    ''' <summary>
    ''' Matches only on the simple assembly name, the text before the first comma, against this
    ''' assembly's references. For example, "Newtonsoft.Json, Version=..., Culture=..." loads
    ''' "&lt;app dir&gt;\bin\Newtonsoft.Json.dll". Both names are expected to contain a comma.
    ''' </summary>
    Public Function MyResolveEventHandler(ByVal sender As Object, ByVal args As System.ResolveEventArgs) As System.Reflection.Assembly
        'This handler is called only when the common language runtime tries to bind to the assembly and fails.

        For Each asm As System.Reflection.AssemblyName In System.Reflection.Assembly.GetExecutingAssembly().GetReferencedAssemblies()
            If asm.FullName.Substring(0, asm.FullName.IndexOf(",")) = args.Name.Substring(0, args.Name.IndexOf(",")) Then
                Return System.Reflection.Assembly.LoadFrom(My.Application.Info.DirectoryPath & "\bin\" & args.Name.Substring(0, args.Name.IndexOf(",")) & ".dll")
            End If
        Next

        ' Returning Nothing for an unreferenced name lets the runtime report its normal load
        ' failure.
        Return Nothing
    End Function

    Private Sub LoadAndSetSettings()
        tsmAoT.Checked = My.Settings.AlwaysOnTop
        Me.TopMost = My.Settings.AlwaysOnTop

        ' The saved values are applied as CheckState, so a tri-state Indeterminate value survives
        ' a restart.
        cbGodMode.CheckState = My.Settings.GodeMode
        cbPlayerNames.CheckState = My.Settings.PlayerNames
        cbPlayerOnMap.CheckState = My.Settings.PlayerOnMap
        cbListPlayers.CheckState = My.Settings.ListPlayers
        tbDiscordLink.Text = My.Settings.DiscordLink
        chbAlwaysGetUserLocation.Checked = My.Settings.AlwaysGetPlayerLocation
        tsmiServerID.Text = My.Settings.ServerName
        tsmiServerID.ToolTipText = My.Settings.ServerID

        UpdateRestartToolTips(My.Settings.ServerRestartTime)

        Select Case My.Settings.Language
            Case "de"
                tsmiGerman.Checked = True
            Case "en"
                tsmiEnglish.Checked = True
            Case Else
                tsmiEnglish.Checked = True
        End Select

        Me.Top = My.Settings.MainViewY
        Me.Left = My.Settings.MainViewX

    End Sub

#End Region

    ''' <summary>
    ''' Each box is tri-state. Checked sends the "set" command, Unchecked sends the "unset" command,
    ''' and Indeterminate sends nothing. The first send that fails stops the rest, and the form is
    ''' then not reactivated.
    ''' </summary>
    Private Sub SetAdminCommands()

        If cbGodMode.CheckState = CheckState.Checked Then
            If Not Scum.Send(ScumController.cmd.SetGodeMode, False, True) Then Exit Sub
            ' The 300 ms pause follows only the "set" commands, before the next command is sent.
            Thread.Sleep(300)
        ElseIf cbGodMode.CheckState = CheckState.Unchecked Then
            If Not Scum.Send(ScumController.cmd.UnsetGodeMode, False, True) Then Exit Sub
        End If
        If cbPlayerNames.CheckState = CheckState.Checked Then
            If Not Scum.Send(ScumController.cmd.SetShowPlayerNames, False, True) Then Exit Sub
            Thread.Sleep(300)
        ElseIf cbPlayerNames.CheckState = CheckState.Unchecked Then
            If Not Scum.Send(ScumController.cmd.SetShowPlayerNamesUn, False, True) Then Exit Sub
        End If
        If cbPlayerOnMap.CheckState = CheckState.Checked Then
            chbShowPlayerInfos.Checked = True
            If Not Scum.Send(ScumController.cmd.SetShowPlayerLocations, False, True) Then Exit Sub
            Thread.Sleep(300)
        ElseIf cbPlayerOnMap.CheckState = CheckState.Unchecked Then
            chbShowPlayerInfos.Checked = False
            If Not Scum.Send(ScumController.cmd.UnSetShowPlayerLocations, False, True) Then Exit Sub
        End If
        If cbListPlayers.CheckState = CheckState.Checked Then
            ' The player list is fetched only when its box is Checked.
            If Not GetPlayers() Then Exit Sub
        End If

        MainViewController.ActivateMe(Me)

    End Sub


    Private Sub btSet_Click(sender As Object, e As EventArgs) Handles btSet.Click
        SetAdminCommands()
    End Sub


    Private Sub cbListPlayers_Click(sender As Object, e As EventArgs) Handles cbListPlayers.Click
        ' After a click the box is only ever Checked or Indeterminate; it never stays Unchecked.
        If cbListPlayers.CheckState = CheckState.Unchecked Then
            cbListPlayers.CheckState = CheckState.Checked
        Else
            cbListPlayers.CheckState = CheckState.Indeterminate
        End If
    End Sub


    Private Sub GetCharLocation()
        If SteamController.CurrentSteamInfos() Then
            ' The location reply is read from the clipboard after a 1000 ms wait. The reply must
            ' contain a colon, and only the text after the first colon is shown.
            If Scum.Send(ScumController.cmd.GetLocation & SteamController.UserSteamID & " true", False, True) Then
                Thread.Sleep(1000)
                lblCharLocation.Text = Clipboard.GetText().Split(Convert.ToChar(":"))(1)
            End If
        End If

        MainViewController.ActivateMe(Me)
    End Sub

    ''' <summary>
    ''' Returns "" when Steam info is missing or the send fails. The form is reactivated only in
    ''' that case.
    ''' </summary>
    Private Function SetYourLocationInLocation() As String
        If SteamController.CurrentSteamInfos() Then
            If Scum.Send(ScumController.cmd.GetLocation & SteamController.UserSteamID & " true", False, True) Then
                Thread.Sleep(500)
                Return Tools.CleanCoord(Clipboard.GetText().Split(Convert.ToChar(":"))(1))
            End If
        End If
        MainViewController.ActivateMe(Me)
        Return ""
    End Function

    Private Sub btGetUserLocation_Click(sender As Object, e As EventArgs) Handles btGetUserLocation.Click
        GetCharLocation()
    End Sub

    Private Sub btSetYourLocation_Click(sender As Object, e As EventArgs) Handles btSetYourLocation.Click

        tbLocationCoord.Text = SetYourLocationInLocation()
    End Sub

    Private Sub TeleportTo()
        If clbPlayers.SelectedItems.Count = 1 Then
            Dim TargetSteamID As String = Tools.GetSteamID(clbPlayers.SelectedItem.ToString())
            Scum.Send("#teleportto " & TargetSteamID, False, True)
        End If
    End Sub

    Private Sub TeleportToVehicle(TargetVehicle As String)
        TeleportCtrl.TeleportToVehicle(TargetVehicle)

        ' Takes the coordinates from the list item text after " X" and puts the "X" back. For
        ' example, "Quad X=1 Y=2 Z=3" becomes "X=1 Y=2 Z=3".
        If chbAlwaysGetUserLocation.Checked Then lblCharLocation.Text = "X" & lsbVehicles.SelectedItem.ToString().Split(New String() {" X"}, StringSplitOptions.None)(1)

    End Sub

    Private Sub TeleportToVehicleLocation(TargetVehicle As String, sPlayer As String)

        Dim TargetVehicleSteamID As String = Tools.GetSteamID(TargetVehicle)
        ' A vehicle entry with no extractable Steam ID is ignored.
        If TargetVehicleSteamID = "" Then Exit Sub

        Dim TargetVehicleLocation As String = VehiclesCtrl.GetVehicleLocationByID(TargetVehicleSteamID)
        TeleportCtrl.Teleport(TargetVehicleLocation, sPlayer)

    End Sub

    Private Sub TeleportToLocation(sLocation As String, sPlayer As String)

        ' The first location with a matching name wins. An unknown name does nothing.
        For Each vLocation In LocationsCtrl.List

            If vLocation.Name = sLocation Then
                TeleportCtrl.Teleport(vLocation.Content, sPlayer)
                Exit Sub
            End If
        Next

    End Sub

    Private Sub TeleportToFlag(TargetFlag As String, Player As String)

        ' The player text is replaced by its Steam ID. If none is found, nothing is sent.
        Player = Tools.GetSteamID(Player)
        If Player = "" Then Exit Sub
        Dim TargetFlagLocation As String = FlagsCtrl.GetFlagLocationByID(TargetFlag)
        If TargetFlagLocation = "" Then Exit Sub
        TeleportCtrl.Teleport(Tools.CleanCoord(TargetFlagLocation), Player)

    End Sub

    Private Sub TeleportPlayerToPlayer(sPlayerToTeleport As String, sTargetPlayer As String)

        ' The target player's location comes back through the clipboard, just as in
        ' GetCharLocation. It is then cleaned and sent together with the player being teleported.
        If Scum.Send($"{ScumController.cmd.GetLocation}{sTargetPlayer} true", False, False) Then
            Thread.Sleep(1000)
            Dim Location As String = Clipboard.GetText().Split(Convert.ToChar(":"))(1)
            Location = Tools.CleanCoord(Location.Split(Convert.ToChar(":"))(0))
            TeleportCtrl.Teleport($"{Location} {sPlayerToTeleport}", "")
        End If

    End Sub

    Private Sub TeleportToFlag()
        If clbFlags.SelectedItems.Count <> 1 Then Exit Sub
        ' Only items containing " | " carry a teleport target. The target is the last " | "
        ' segment, for example "Base | A1 | X=1 Y=2" gives "X=1 Y=2".
        If clbFlags.SelectedItem.ToString().Contains(" | ") = False Then Exit Sub
        Dim x As String = clbFlags.SelectedItem.ToString().Split(New String() {" | "}, StringSplitOptions.None)(clbFlags.SelectedItem.ToString().Split(New String() {" | "}, StringSplitOptions.None).GetUpperBound(0))

        If Scum.Send("#Teleport " & x, False, True) Then
            MainViewController.ActivateMe(Me)
        End If
    End Sub

    Private Sub TeleportToMe()
        ' Checked players take precedence over the selection. After they are teleported, every
        ' check is cleared so the next click does not repeat them.
        If clbPlayers.CheckedItems.Count > 0 Then
            For i = 0 To clbPlayers.CheckedItems.Count - 1
                TeleportCtrl.TeleportToMe(clbPlayers.CheckedItems(i).ToString())
                ' When several players are checked, a 1500 ms pause follows each teleport.
                If clbPlayers.CheckedItems.Count > 1 Then Thread.Sleep(1500)
            Next
            For i = 0 To clbPlayers.Items.Count - 1
                clbPlayers.SetItemChecked(i, False)
            Next
        ElseIf clbPlayers.SelectedItems.Count = 1 Then
            TeleportCtrl.TeleportToMe(clbPlayers.SelectedItem.ToString())
        End If


    End Sub

    Private Sub btTeleport_Click(sender As Object, e As EventArgs) Handles btTeleport.Click
        If cmbLocations.Text <> "" Then
            TeleportToLocation(cmbLocations.Text, "")
        End If
    End Sub

    Private Sub btMapTeleport_Click(sender As Object, e As EventArgs) Handles btMapTeleport.Click
        TeleportCtrl.MapTeleport()
    End Sub

    Private Sub btTeleportTo_Click(sender As Object, e As EventArgs) Handles btTeleportTo.Click
        TeleportTo()
    End Sub

    Private Sub btTeleportToFlag_Click(sender As Object, e As EventArgs) Handles btTeleportToFlag.Click
        TeleportToFlag()
    End Sub

    Private Sub btTeleportToMe_Click(sender As Object, e As EventArgs) Handles btTeleportToMe.Click

        TeleportToMe()

    End Sub

    Private Sub btTeleportToVehicle_Click(sender As Object, e As EventArgs) Handles btTeleportToVehicle.Click
        If lsbVehicles.SelectedItems.Count <> 1 Then Exit Sub
        TeleportToVehicle(lsbVehicles.SelectedItem.ToString())
    End Sub

    Private Sub TeleportToToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TeleportToToolStripMenuItem.Click
        TeleportToFlag()
    End Sub

    Private Sub DropDownItemTeleportToFlagClicked(sender As Object, e As EventArgs)
        If TypeOf sender Is ToolStripItem Then
            Dim ClickedItem As ToolStripItem = sender
            TeleportToFlag(ClickedItem.Text, clbPlayers.SelectedItem.ToString())
        End If
    End Sub

    Private Sub DropDownItemTeleportToVehicleClicked(sender As Object, e As EventArgs)
        If TypeOf sender Is ToolStripItem Then
            Dim ClickedItem As ToolStripItem = sender
            TeleportToVehicleLocation(ClickedItem.Text, clbPlayers.SelectedItem.ToString())
        End If
    End Sub

    Private Sub DropDownItemTeleportToPlayerClicked(sender As Object, e As EventArgs)
        If TypeOf sender Is ToolStripItem Then
            Dim TargetPlayerItem As ToolStripItem = sender
            TeleportPlayerToPlayer(Tools.GetSteamID(clbPlayers.SelectedItem.ToString()), Tools.GetSteamID(TargetPlayerItem.Text))
        End If
    End Sub

    Private Sub DropDownItemTeleportLocationClicked(sender As Object, e As EventArgs)
        If TypeOf sender Is ToolStripItem Then
            Dim ClickedItem As ToolStripItem = sender
            TeleportToLocation(ClickedItem.Text, clbPlayers.SelectedItem.ToString())
        End If
    End Sub

    Private Sub tbLocationName_TextChanged(sender As Object, e As EventArgs) Handles tbLocationName.TextChanged

        CheckLocationInput()
    End Sub

    Private Sub tbLocationCoord_TextChanged(sender As Object, e As EventArgs) Handles tbLocationCoord.TextChanged
        CheckLocationInput()
    End Sub

    Private Sub LoadCommands()
        lsbCommands.Items.Clear()

        tbCurrentCommand.Text = ""
        For Each vCommand In CommandsCtrl.List
            lsbCommands.Items.Add(vCommand.Command)
        Next
        ' Sorting is switched on after filling, so the list shows alphabetically regardless of
        ' storage order.
        lsbCommands.Sorted = True

        lblCommandCount.Text = lsbCommands.Items.Count.ToString()
    End Sub

    Private Sub SaveCommand()
        CommandsCtrl.Save(tbCurrentCommand.Text)
        DeactivateCommandControls()
        tbCurrentCommand.Text = ""
        btCommandSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Requires exactly one selected entry and removes the command selected in the list.
    ''' </summary>
    Private Sub RemoveCommand()
        If lsbCommands.SelectedItems.Count <> 1 Then Exit Sub
        CommandsCtrl.Remove(lsbCommands.SelectedItem.ToString())
    End Sub

    Private Sub SendCommand()
        Dim Command As New Command(tbCurrentCommand.Text)
        If Command.IsValid Then
            ' Commands whose lowercased base starts with the spawn prefix go through the package
            ' controller. All others are sent as plain commands.
            If Command.CommandBase.ToLower.StartsWith(ScumController.cmd.SpawnGeneralPrefix) Then
                PackagesCtrl.SpawnItemFromPackage(Command.Command)
            Else
                CommandsCtrl.SendCommand(Command.Command)
            End If
        Else
            Tools.SendMsg($"{Tools.GetStr("InvalidCommand")}{Environment.NewLine}{Command.Command}")
        End If
    End Sub

    Private Sub CheckCommandInput()
        ' Send is disabled first and re-enabled only by a matching parameter type. With several
        ' parameters, the last one processed decides the final button state.
        btSendCurrentCommand.Enabled = False
        If Command IsNot Nothing AndAlso Command.IsValid = True Then
            If Command.Parameters.Count = 0 Then
                btSendCurrentCommand.Enabled = True
            Else
                For Each ParamterTyp In Command.Parameters
                    ' The parameter is lowercased before matching, so a ParameterTyp value only
                    ' matches if it is lowercase.
                    Select Case ParamterTyp.ToLower()
                        Case Command.ParameterTyp.None
                            btSendCurrentCommand.Enabled = True
                            btCommandSave.Enabled = True
                        Case Command.ParameterTyp.Animal
                            btSendCurrentCommand.Enabled = cmbAnimals.Text <> "" And tbNumber.Text <> ""
                            btCommandSave.Enabled = cmbAnimals.Text <> "" And tbNumber.Text <> ""
                            cmbAnimals.Enabled = True
                            cmbAnimals.BackColor = Color.Wheat
                            lblAnimal.ForeColor = Color.Wheat
                        Case Command.ParameterTyp.Zombie
                            btSendCurrentCommand.Enabled = cmbZombies.Text <> "" And tbNumber.Text <> ""
                            btCommandSave.Enabled = cmbZombies.Text <> "" And tbNumber.Text <> ""
                            cmbZombies.Enabled = True
                            cmbZombies.BackColor = Color.Wheat
                            lblZombies.ForeColor = Color.Wheat
                        Case Command.ParameterTyp.Loacation
                            btSendCurrentCommand.Enabled = tbCommandCoord.Text <> ""
                            btCommandSave.Enabled = tbCommandCoord.Text <> ""
                            btCommandLocation.Enabled = True
                            cmbLocation.BackColor = Color.Wheat
                            lblLocation.ForeColor = Color.Wheat
                            tbCommandCoord.BackColor = Color.Wheat
                            cmbLocation.Enabled = True
                        Case Command.ParameterTyp.Number
                            btSendCurrentCommand.Enabled = tbNumber.Text <> ""
                            btCommandSave.Enabled = tbNumber.Text <> ""
                            tbNumber.BackColor = Color.Wheat
                            lblNumber.ForeColor = Color.Wheat
                            tbNumber.Enabled = True
                        Case Command.ParameterTyp.Player
                            btSendCurrentCommand.Enabled = cmbPlayer.Text <> ""
                            btCommandSave.Enabled = cmbPlayer.Text <> ""
                            cmbPlayer.BackColor = Color.Wheat
                            cmbPlayer.Enabled = cmbPlayer.Items.Count > 0
                        Case Command.ParameterTyp.Bool
                            btSendCurrentCommand.Enabled = cmbBoolean.Text <> ""
                            btCommandSave.Enabled = cmbBoolean.Text <> ""
                            cmbBoolean.Enabled = True
                            cmbBoolean.BackColor = Color.Wheat
                            lblbool.ForeColor = Color.Wheat
                    End Select
                Next
            End If
        Else
            btSendCurrentCommand.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only a command of exactly three space-separated tokens gets its third token replaced. For
    ''' example, "a b 2" with 5 entered becomes "a b 5". Other shapes are left as they are.
    ''' </summary>
    Private Sub InsertNumberIntoCommand()
        If tbCurrentCommand.Text.Contains(" ") Then
            If tbCurrentCommand.Text.Split(Convert.ToChar(" ")).GetUpperBound(0) = 2 Then
                tbCurrentCommand.Text = tbCurrentCommand.Text.Split(Convert.ToChar(" "))(0) & " " & tbCurrentCommand.Text.Split(Convert.ToChar(" "))(1) & " " & tbNumber.Text
            End If
        End If
        CheckCommandInput()
    End Sub

    Private Sub DeactivateCommandControls()
        cmbAnimals.Enabled = False
        cmbZombies.Enabled = False
        cmbLocation.Enabled = False
        cmbBoolean.Enabled = False
        tbNumber.Enabled = False
        tbCommandCoord.Enabled = False
        cmbLocation.Enabled = False
        btCommandLocation.Enabled = False
        cmbPlayer.Enabled = False
        ' The number is cleared while both combo boxes are off, so no "choose first" message
        ' comes up. SelectedIndex is cleared before Text so that no combo box keeps a selected
        ' item behind an empty text.
        tbNumber.Text = ""
        cmbZombies.SelectedIndex = -1
        cmbAnimals.SelectedIndex = -1
        cmbLocation.SelectedIndex = -1
        cmbBoolean.SelectedIndex = -1
        cmbPlayer.SelectedIndex = -1
        cmbAnimals.Text = ""
        cmbZombies.Text = ""
        cmbLocation.Text = ""
        cmbBoolean.Text = ""
        tbCommandCoord.Text = ""
        cmbLocation.Text = ""
        cmbPlayer.Text = ""

        cmbLocation.BackColor = Color.White
        cmbAnimals.BackColor = Color.White
        cmbZombies.BackColor = Color.White
        cmbLocation.BackColor = Color.White
        cmbBoolean.BackColor = Color.White
        cmbPlayer.BackColor = Color.White
        tbNumber.BackColor = Color.White
        lblAnimal.ForeColor = Color.White
        lblbool.ForeColor = Color.White
        lblZombies.ForeColor = Color.White
        lblNumber.ForeColor = Color.White
        lblCoord.ForeColor = Color.White
        lblLocation.ForeColor = Color.White
        tbCommandCoord.BackColor = Color.White

    End Sub

    Private Sub CommandNumberChanged()
        btSendCurrentCommand.Enabled = False
        ' Empty input is allowed through here, while any non-integer text is rejected.
        If Tools.IsInteger(tbNumber.Text) = False And tbNumber.Text <> "" Then
            Tools.SendMsg(Tools.GetStr("OnlyNumbers"))
            Exit Sub
        End If
        ' An animal or zombie has to be chosen before a number, because the rebuilt command is
        ' "<base> <name> <number>".
        If cmbAnimals.Enabled = True And cmbAnimals.Text = "" Then
            Tools.SendMsg(Tools.GetStr("AnimalFirst"))
            Exit Sub
        End If
        If cmbZombies.Enabled = True And cmbZombies.Text = "" Then
            Tools.SendMsg(Tools.GetStr("ZombieFirst"))
            Exit Sub
        Else
            If cmbZombies.Enabled = True And cmbZombies.Text <> "" Then
                InsertNumberIntoCommand()
                tbCurrentCommand.Text = Command.CommandBase & " " & cmbZombies.Text & " " & tbNumber.Text
                btSendCurrentCommand.Enabled = True
            End If
        End If
        If cmbAnimals.Enabled = True Then
            If cmbAnimals.Text <> "" Then
                InsertNumberIntoCommand()
                tbCurrentCommand.Text = Command.CommandBase & " " & cmbAnimals.Text & " " & tbNumber.Text
                btSendCurrentCommand.Enabled = True
            End If
        End If
        ' With neither combo box active, the command becomes "<base> <number>", the base of the
        ' command chosen in the list.
        If cmbAnimals.Enabled = False And cmbZombies.Enabled = False Then
            InsertNumberIntoCommand()
            tbCurrentCommand.Text = Command.CommandBase & " " & tbNumber.Text
            btSendCurrentCommand.Enabled = True
        End If
        CheckCommandInput()
    End Sub


End Class
End Namespace
