' Turns control events into command text, saved locations, packages, announcements and player
' moderation actions, and passes storage and sending to controller objects such as LocationsCtrl,
' PackagesCtrl, AnnouncementsCtrl, PlayersCtrl, SquadsCtrl, FlagsCtrl, LogFilesCtrl and Scum. The
' command editor runs on chained TextChanged handlers: writing tbCommandCoord rebuilds
' tbCurrentCommand from Command.CommandBase, and each change of tbCurrentCommand re-checks the
' save button. List refreshes follow one pattern: clear the combo boxes, list boxes and menu
' drop-downs, read from the controller, then add the items again in controller order and attach
' click handlers to the new menu items. Player, squad and flag data are loaded on demand, so info
' dialogs first read whichever list is still Nothing. Mute, silence and ban actions keep a log
' file and its undo menu in step with the command sent to the game.
Imports System.Threading
Imports SAM.Controller
Imports SAM.Models
Imports SAM.Utils
Imports SAM.Views

Namespace SAM
Partial Public Class MainView
    Inherits System.Windows.Forms.Form

#Region "Commands Control"


    Private Sub btCommandLocation_Click(sender As Object, e As EventArgs) Handles btCommandLocation.Click


        ' The coordinate from SetYourLocationInLocation goes into tbCommandCoord, which already
        ' raises tbCommandCoord_TextChanged. The command is then rebuilt again here before the
        ' input check and before the form is handed to MainViewController.ActivateMe.
        tbCommandCoord.Text() = SetYourLocationInLocation()

        tbCurrentCommand.Text = Command.CommandBase & " " & tbCommandCoord.Text()

        CheckCommandInput()
        MainViewController.ActivateMe(Me)


    End Sub

    ''' <summary>
    ''' btCopyCurrentCoord stays usable only while there is coordinate text to copy;
    ''' LoadLocationContent is the shown code that writes tbCurrentCoord.
    ''' </summary>
    Private Sub tbCurrentCoord_TextChanged(sender As Object, e As EventArgs) Handles tbCurrentCoord.TextChanged


        If tbCurrentCoord.Text() <> "" Then
            btCopyCurrentCoord.Enabled = True
            Return
        End If

        btCopyCurrentCoord.Enabled = False


    End Sub

    Private Sub cmbLocation_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation.TextChanged

        ' Only text that exactly matches an existing item is kept. Anything else, including a
        ' partly typed name that is not itself an item, is cleared at once.
        If cmbLocation.Text() <> "" Then
            If Not cmbLocation.Items.Contains(cmbLocation.Text()) Then cmbLocation.Text() = ""
        End If

    End Sub


    Private Sub cmbBoolean_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBoolean.TextChanged

        ' The check is enforced only while the box is enabled, so a disabled box can hold any
        ' text. The comparison is case-sensitive: "true" is cleared while "True" stays.
        If cmbBoolean.Enabled Then

            If cmbBoolean.Text() <> "True" And cmbBoolean.Text() <> "False" Then cmbBoolean.Text() = ""

        End If

    End Sub

    Private Sub tbCommandCoord_TextChanged(sender As Object, e As EventArgs) Handles tbCommandCoord.TextChanged

        ' Any coordinate edit rebuilds the whole command as base, one space and coordinates, so
        ' anything appended earlier, such as a player SteamID, is dropped.
        tbCurrentCommand.Text = Command.CommandBase & " " & tbCommandCoord.Text()
        CheckCommandInput()

    End Sub

    Private Sub tbCurrentCommand_TextChanged(sender As Object, e As EventArgs) Handles tbCurrentCommand.TextChanged

        ' Empty text is tested first so Substring(0, 1) never runs on an empty string. Save is
        ' allowed only for text that starts with "#" and is longer than four characters: "#abcd"
        ' (5) enables it, while "#ab" or "abcde" does not.
        If tbCurrentCommand.Text() <> "" Then
            If tbCurrentCommand.Text().Substring(0, 1) = "#" And tbCurrentCommand.Text().Length > 4 Then
                btCommandSave.Enabled = True
            Else
                btCommandSave.Enabled = False
            End If
        Else
            btCommandSave.Enabled = False
        End If


        ' Each pass collapses pairs of spaces. When the text changes, the assignment raises this
        ' handler again, so three spaces become two and then one, and the save state is re-checked
        ' on every pass.
        tbCurrentCommand.Text() = tbCurrentCommand.Text().Replace("  ", " ")

    End Sub

    Private Sub cmbPlayer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPlayer.SelectedIndexChanged
        ' This appends rather than replaces: each selection adds another space and the SteamID
        ' that Tools.GetSteamID takes from the selected entry text.
        tbCurrentCommand.Text() += " " & Tools.GetSteamID(cmbPlayer.Text())
        CheckCommandInput()
    End Sub

    Private Sub cmbLocation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLocation.SelectedIndexChanged
        ' The location's stored content goes through Tools.CleanCoord before it is shown. This
        ' assignment fires tbCommandCoord_TextChanged, and the next line then replaces that
        ' handler's result.
        tbCommandCoord.Text() = Tools.CleanCoord(LocationsCtrl.GetLocationContent(cmbLocation.Text()))
        tbCurrentCommand.Text() = Command.CommandBase & tbCommandCoord.Text()
        CheckCommandInput()
    End Sub

    Private Sub cmbZombies_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbZombies.SelectedIndexChanged
        tbCurrentCommand.Text() = Command.CommandBase & " " & cmbZombies.Text()
        ' The count from tbNumber is added as a third part only when it is non-empty, giving
        ' CommandBase & " name 5" for a count of 5.
        If tbNumber.Text() <> "" Then tbCurrentCommand.Text() = Command.CommandBase & " " & cmbZombies.Text() & " " & tbNumber.Text()

        CheckCommandInput()
    End Sub

    Private Sub cmbAnimals_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAnimals.SelectedIndexChanged
        tbCurrentCommand.Text() = Command.CommandBase & " " & cmbAnimals.Text()
        ' Same layout as the zombie command: base, name and, when present, the count from
        ' tbNumber.
        If tbNumber.Text() <> "" Then tbCurrentCommand.Text() = Command.CommandBase & " " & cmbAnimals.Text() & " " & tbNumber.Text()
        CheckCommandInput()
    End Sub

    Private Sub cmbBoolean_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBoolean.SelectedIndexChanged
        tbCurrentCommand.Text() = Command.CommandBase & " " & cmbBoolean.Text()
        CheckCommandInput()
    End Sub

    Private Sub lsbCommands_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsbCommands.SelectedIndexChanged

        ' Only a single selection rebuilds the command. The new Command is made before the
        ' controls are deactivated, so the handlers raised by clearing them check the new one.
        If lsbCommands.SelectedItems.Count = 1 Then

            ' The Command model is built from the list item's display text, so CommandBase depends
            ' on how Models.Command reads that string.
            Me.Command = New Models.Command(lsbCommands.SelectedItem.ToString())

            DeactivateCommandControls()

            ' The editor is reset to the bare base; the tbCurrentCommand handler then decides
            ' whether Save is available.
            tbCurrentCommand.Text() = Command.CommandBase

            CheckCommandInput()
            btDeleteCommand.Enabled = True

            'Start examine Parameters
            CheckCommandInput()

        End If

    End Sub


    Private Sub btCommandSave_Click(sender As Object, e As EventArgs) Handles btCommandSave.Click
        SaveCommand()
    End Sub

    Private Sub btDeleteCommand_Click(sender As Object, e As EventArgs) Handles btDeleteCommand.Click
        RemoveCommand()
    End Sub

    Private Sub btSendCurrentCommand_Click(sender As Object, e As EventArgs) Handles btSendCurrentCommand.Click
        SendCommand()
    End Sub

    Private Sub tbNumber_TextChanged(sender As Object, e As EventArgs) Handles tbNumber.TextChanged
        CommandNumberChanged()
    End Sub

#End Region


#Region "Location"

    Private Sub RemoveLocation()
        LocationsCtrl.Remove(cmbLocations.Text)
    End Sub


    Private Sub SaveLocation()
        LocationsCtrl.Save(tbLocationName.Text(), tbLocationCoord.Text())
    End Sub


    ''' <summary>
    ''' All three location views are rebuilt from LocationsCtrl.List, so cmbLocations, cmbLocation
    ''' and the teleport menu hold the same names in the same order. The name and coordinate boxes
    ''' are emptied first.
    ''' </summary>
    Private Sub LoadLocations()
        tsmiTeleport.DropDownItems.Clear()
        cmbLocations.Items.Clear()
        cmbLocation.Items.Clear()
        tbLocationName.Text() = ""
        tbLocationCoord.Text() = ""

        For Each myLocation As Location In LocationsCtrl.List

            cmbLocations.Items.Add(myLocation.Name)
            cmbLocation.Items.Add(myLocation.Name)
            tsmiTeleport.DropDownItems.Add(myLocation.Name)

            ' DropDownItems(Count - 1) is the item added just above. It is styled and wired to
            ' DropDownItemTeleportLocationClicked, and because the old items were cleared, each
            ' handler is attached to a fresh item.
            Tools.SetColorForDropDownItem(tsmiTeleport.DropDownItems(tsmiTeleport.DropDownItems.Count - 1))
            AddHandler tsmiTeleport.DropDownItems(tsmiTeleport.DropDownItems.Count - 1).Click, AddressOf DropDownItemTeleportLocationClicked

        Next

    End Sub

    Private Sub LoadLocationContent()
        ' The shown text is the teleport command prefix followed by the stored location content.
        ' Setting it toggles btCopyCurrentCoord through tbCurrentCoord_TextChanged.
        tbCurrentCoord.Text() = ScumController.cmd.Teleport & LocationsCtrl.GetLocationContent(cmbLocations.Text())
        tbLocationName.Text() = cmbLocations.Text()

        ' Teleport and delete both need a chosen name; an empty selection disables both.
        If cmbLocations.Text() <> "" Then
            btTeleport.Enabled = True
            btDeleteLocation.Enabled = True
        Else
            btDeleteLocation.Enabled = False
            btTeleport.Enabled = False
        End If


    End Sub

    Private Sub CheckLocationInput()

        ' Save needs both a name and coordinates; if either box is empty, it is disabled.
        If tbLocationCoord.Text() <> "" And tbLocationName.Text() <> "" Then
            btLocationSave.Enabled = True
        Else
            btLocationSave.Enabled = False
        End If

    End Sub

    Private Sub btCopyCurrentCoord_Click(sender As Object, e As EventArgs) Handles btCopyCurrentCoord.Click
        ' Copies the full teleport command text, prefix included.
        Clipboard.SetText(tbCurrentCoord.Text)
    End Sub

    Private Sub btDeleteLocation_Click(sender As Object, e As EventArgs) Handles btDeleteLocation.Click
        RemoveLocation()
    End Sub

    Private Sub tbLocationName_KeyDown(sender As Object, e As KeyEventArgs) Handles tbLocationName.KeyDown
        ' Pressing Enter in the name box saves, the same as the Save button.
        If e.KeyCode = Keys.Enter Then SaveLocation()
    End Sub

    Private Sub btLocationSave_Click(sender As Object, e As EventArgs) Handles btLocationSave.Click
        SaveLocation()
    End Sub

    Private Sub cmbLocations_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLocations.SelectedIndexChanged
        LoadLocationContent()
    End Sub

#End Region


#Region "Packages"

    Private Sub RemovePackage()
        PackagesCtrl.Remove(cmbPackages.Text)
    End Sub

    ''' <summary>
    ''' Same clear-then-fill pattern as LoadLocations: cmbPackages is filled in PackagesCtrl.List
    ''' order and the edit boxes are blanked.
    ''' </summary>
    Private Sub LoadPackages()
        cmbPackages.Items.Clear()
        tbPackageContent.Text() = ""
        tbPackageName.Text() = ""

        'loadPackageListCombo
        For Each myPackage As Package In PackagesCtrl.List
            cmbPackages.Items.Add(myPackage.Name)
        Next
    End Sub

    Private Sub LoadPackageContent()
        ' Selecting a package copies its content and name into the edit boxes, so Save passes that
        ' name back to PackagesCtrl.Save unless the name box is edited.
        tbPackageContent.Text() = PackagesCtrl.GetPackageContent(cmbPackages.Text())
        tbPackageName.Text() = cmbPackages.Text()
    End Sub

    Private Sub SavePackage()
        PackagesCtrl.Save(tbPackageName.Text(), tbPackageContent.Text())
    End Sub

    Private Sub SpawnPackage()
        PackagesCtrl.SpawnPackage(cmbPackages.Text())
    End Sub

    Private Sub btSpawn_Click(sender As Object, e As EventArgs) Handles btSpawn.Click
        ' Spawning with no package chosen is skipped here.
        If cmbPackages.Text <> "" Then SpawnPackage()
    End Sub

    Private Sub btOpenPackageInEditor_Click(sender As Object, e As EventArgs) Handles btOpenPackageInEditor.Click
        ' Opens by the name in the edit box, not by the selection in cmbPackages.
        PackagesCtrl.Open(tbPackageName.Text())
    End Sub

    Private Sub btClearPackageContent_Click(sender As Object, e As EventArgs) Handles btClearPackageContent.Click
        ' Only the edit boxes are cleared; the selection in cmbPackages is left as it is.
        tbPackageContent.Text() = ""
        tbPackageName.Text() = ""
    End Sub

    Private Sub btPackageSave_Click(sender As Object, e As EventArgs) Handles btPackageSave.Click
        SavePackage()
    End Sub

    Private Sub btDeletePackage_Click(sender As Object, e As EventArgs) Handles btDeletePackage.Click
        RemovePackage()
    End Sub

    Private Sub cmbPackages_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPackages.SelectedIndexChanged
        LoadPackageContent()
    End Sub

#End Region

#Region "Announcement"


    Private Sub SendServerRestartWarning(Optional bInChat As Boolean = False)

        ' In chat mode the warning text is sent as is; otherwise it is prefixed with the global
        ' message command. Both paths pass the same two flags to Scum.Send.
        If bInChat Then
            Scum.Send(Tools.GetServerRestartWarning(), False, True)
            Return
        End If

        Scum.Send(ScumController.cmd.GlobalMessage & Tools.GetServerRestartWarning(), False, True)

    End Sub

    Private Sub RemoveAnnouncement()
        AnnouncementsCtrl.Remove(cmbAnnouncement.Text())
    End Sub


    Private Sub SaveAnnouncement()
        AnnouncementsCtrl.Save(tbAnnouncementName.Text(), tbAnnouncementText.Text())
    End Sub

    Private Sub LoadAnnouncements()
        ' Fills cmbAnnouncement from AnnouncementsCtrl.List() after clearing the combo box and
        ' both edit boxes.
        cmbAnnouncement.Items.Clear()
        tbAnnouncementName.Text() = ""
        tbAnnouncementText.Text() = ""

        For Each myAnnouncement As Announcement In AnnouncementsCtrl.List()
            cmbAnnouncement.Items.Add(myAnnouncement.Name)
        Next
    End Sub

    Private Sub LoadAnnouncementContent()
        tbAnnouncementText.Text() = ""
        tbAnnouncementName.Text() = cmbAnnouncement.Text()
        tbAnnouncementText.Text() = AnnouncementsCtrl.GetAnnoucementContent(cmbAnnouncement.Text())
    End Sub


    Private Sub SendAnnouncement(Optional SendToChat As Boolean = False)
        ' Sends by the name selected in cmbAnnouncement. The chat button passes True and the
        ' announce button passes False.
        AnnouncementsCtrl.SendAnnouncement(cmbAnnouncement.Text(), SendToChat)
    End Sub

    Private Sub btDeleteAnnouncement_Click(sender As Object, e As EventArgs) Handles btDeleteAnnouncement.Click
        RemoveAnnouncement()
    End Sub

    Private Sub btSendToChat_Click(sender As Object, e As EventArgs) Handles btSendToChat.Click
        SendAnnouncement(True)
    End Sub

    Private Sub btAnnounce_Click(sender As Object, e As EventArgs) Handles btAnnounce.Click
        SendAnnouncement(False)
    End Sub

    Private Sub btServerRestartWarning_Click(sender As Object, e As EventArgs) Handles btServerRestartWarning.Click
        ' btServerRestartWarning and btRestartWarning1 both send the global form; only
        ' btChatRestartWarning uses chat mode.
        SendServerRestartWarning(False)
    End Sub

    Private Sub btRestartWarning1_Click(sender As Object, e As EventArgs) Handles btRestartWarning1.Click
        SendServerRestartWarning(False)
    End Sub

    Private Sub btChatRestartWarning_Click(sender As Object, e As EventArgs) Handles btChatRestartWarning.Click
        SendServerRestartWarning(True)
    End Sub


    Private Sub btClearAnnouncementContent_Click(sender As Object, e As EventArgs) Handles btClearAnnouncementContent.Click
        tbAnnouncementName.Text() = ""
        tbAnnouncementText.Text() = ""
    End Sub

    Private Sub btAnnouncementSave_Click(sender As Object, e As EventArgs) Handles btAnnouncementSave.Click
        SaveAnnouncement()
    End Sub

    Private Sub tbAnnouncementName_KeyDown(sender As Object, e As KeyEventArgs) Handles tbAnnouncementName.KeyDown
        If e.KeyCode = Keys.Enter Then SaveAnnouncement()
    End Sub

    Private Sub cmbAnnouncement_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAnnouncement.SelectedIndexChanged
        LoadAnnouncementContent()
    End Sub

#End Region


#Region "Players"

    Private Sub tsmiSetFakeName_Click(sender As Object, e As EventArgs) Handles tsmiSetFakeName.Click

        ' The prompt appears before the selection is checked, so with zero or several players
        ' selected the entered name is discarded.
        Dim oInput As String = Tools.GetUserInput(Tools.GetStr("InsertFakeName"), "")

        If clbPlayers.SelectedItems.Count = 1 Then PlayersCtrl.SetFakeName(clbPlayers.SelectedItem.ToString(), oInput)

    End Sub

    Private Sub tsmiSetFamePoints_Click(sender As Object, e As EventArgs) Handles tsmiSetFamePoints.Click

        ' Each account action needs exactly one selected player. It passes a mode string and an
        ' empty third argument, so no value is supplied from this form.
        If clbPlayers.SelectedItems.Count = 1 Then PlayersCtrl.ManipulatePlayerAccount("Fame", clbPlayers.SelectedItem.ToString(), "")

    End Sub

    Private Sub tsmiSetBankAmount_Click(sender As Object, e As EventArgs) Handles tsmiSetBankAmount.Click

        'check if only 1 player selected
        If clbPlayers.SelectedItems.Count = 1 Then PlayersCtrl.ManipulatePlayerAccount("SetNormal", clbPlayers.SelectedItem.ToString(), "")

    End Sub

    Private Sub tsmiSetGoldAmount_Click(sender As Object, e As EventArgs) Handles tsmiSetGoldAmount.Click

        'check if only 1 player selected
        If clbPlayers.SelectedItems.Count = 1 Then PlayersCtrl.ManipulatePlayerAccount("SetGold", clbPlayers.SelectedItem.ToString(), "")

    End Sub

    Private Sub tsmiChangeGoldInventory_Click(sender As Object, e As EventArgs) Handles tsmiChangeGoldInventory.Click

        'check if only 1 player selected
        If clbPlayers.SelectedItems.Count = 1 Then PlayersCtrl.ManipulatePlayerAccount("ChangeGold", clbPlayers.SelectedItem.ToString(), "")

    End Sub

    Private Sub tsmiChangeBankBalance_Click(sender As Object, e As EventArgs) Handles tsmiChangeBankBalance.Click

        'check if only 1 player selected
        If clbPlayers.SelectedItems.Count = 1 Then PlayersCtrl.ManipulatePlayerAccount("ChangeNormal", clbPlayers.SelectedItem.ToString(), "")

    End Sub

    Private Sub UnPunishPlayer(PlayerInfo As String, ScumCommand As String, LogFilePath As String, DependedToolStripItem As ToolStripMenuItem)
        ' This is the reverse of PunishPlayer. The entry is removed from the log file first, and
        ' only when RemoveEntry reports success is the menu rebuilt and the undo command sent with
        ' the SteamID taken from PlayerInfo. A missing or invalid log file does nothing.
        Dim oLogFile As LogFile = LogFilesCtrl.GetLogFile(LogFilePath)

        If oLogFile IsNot Nothing Then

            If oLogFile.isValid Then

                If oLogFile.RemoveEntry(PlayerInfo) Then
                    LoadLogFile(oLogFile, DependedToolStripItem)
                    Scum.Send(ScumCommand & Tools.GetSteamID(PlayerInfo), False, True)
                End If

            End If

        End If

    End Sub

    Private Sub PunishPlayer(ByVal PlayerInfo As String, ScumCommand As String, LogFilePath As String, DependedToolStripItem As ToolStripMenuItem)

        Dim oLogFile As LogFile = LogFilesCtrl.GetLogFile(LogFilePath)

        If oLogFile IsNot Nothing Then

            If oLogFile.isValid Then

                ' The log entry is added first. The command goes to the game only when AddEntry
                ' returns True, so a failed add sends nothing; the given menu is then rebuilt from
                ' the same LogFile object.
                If oLogFile.AddEntry(PlayerInfo) Then
                    Scum.Send(ScumCommand & Tools.GetSteamID(PlayerInfo), False, True)
                    LoadLogFile(oLogFile, DependedToolStripItem)
                End If

            End If

        End If

    End Sub

    Private Sub ResetToolStripItemToNoEntry(ByVal oToolStripMenuItem As ToolStripMenuItem)
        ' Adds a placeholder with no click handler. Callers clear the drop-down first, so index 0
        ' is the placeholder.
        oToolStripMenuItem.DropDownItems.Add(Tools.GetStr("NoPlayerEntry"))
        Tools.SetColorForDropDownItem(oToolStripMenuItem.DropDownItems(0))
    End Sub

    Private Sub tsmiMute_Click(sender As Object, e As EventArgs) Handles tsmiMute.Click
        ' AndAlso keeps the confirmation from appearing unless exactly one player is selected. The
        ' full list text becomes PlayerInfo, and tsmiUnMute is the menu refreshed afterwards.
        If clbPlayers.SelectedItems.Count = 1 AndAlso Tools.AskUser(Tools.GetStr("AskMutePlayer") & Environment.NewLine & clbPlayers.SelectedItem.ToString() & "?") Then PunishPlayer(clbPlayers.SelectedItem.ToString(), ScumController.cmd.Mute, Config.MuteLogFilePath, tsmiUnMute)
    End Sub

    Private Sub tsmiSilence_Click(sender As Object, e As EventArgs) Handles tsmiSilence.Click
        If clbPlayers.SelectedItems.Count = 1 AndAlso Tools.AskUser(Tools.GetStr("AskSilencePlayer") & Environment.NewLine & clbPlayers.SelectedItem.ToString() & "?") Then PunishPlayer(clbPlayers.SelectedItem.ToString(), ScumController.cmd.Silence, Config.SilenceLogFilePath, tsmiUnsilence)
    End Sub

    Private Sub BanPlayer(Value As String)
        ' Shared by the player list and the squad member list; both pass the selected item's full
        ' text.
        If Tools.AskUser(Tools.GetStr("AskBanPlayer") & Environment.NewLine & Value & "?") Then PunishPlayer(Value, ScumController.cmd.Ban, Config.BanLogFilePath, tsmiUnban)
    End Sub

    Private Sub tsmiBan_Click(sender As Object, e As EventArgs) Handles tsmiBan.Click
        If clbPlayers.SelectedItems.Count = 1 Then BanPlayer(clbPlayers.SelectedItem.ToString())
    End Sub

    Private Sub tmsiSquadListBan_Click(sender As Object, e As EventArgs) Handles tmsiSquadListBan.Click
        If lsbSquadMembers.SelectedItems.Count = 1 Then BanPlayer(lsbSquadMembers.SelectedItem.ToString())
    End Sub

    Private Sub LoadLogFile(LogFile As LogFile, oToolStripMenuItem As ToolStripMenuItem)

        ' Rebuilds a menu from a log file's entries, each made clickable through
        ' DropDownItemPlayersEntryClicked; an empty log shows the placeholder instead.
        oToolStripMenuItem.DropDownItems.Clear()

        If LogFile.LogEntries.Count > 0 Then

            For Each entry As String In LogFile.LogEntries
                oToolStripMenuItem.DropDownItems.Add(entry)
                Tools.SetColorForDropDownItem(oToolStripMenuItem.DropDownItems(oToolStripMenuItem.DropDownItems.Count - 1))
                AddHandler oToolStripMenuItem.DropDownItems(oToolStripMenuItem.DropDownItems.Count - 1).Click, AddressOf DropDownItemPlayersEntryClicked
            Next

        Else
            ResetToolStripItemToNoEntry(oToolStripMenuItem)
        End If

    End Sub

    Private Sub DropDownItemPlayersEntryClicked(sender As Object, e As EventArgs)

        If TypeOf sender Is ToolStripItem Then
            Dim oToolStripItem As ToolStripItem = CType(sender, ToolStripItem)

            ' The action is chosen by a marker in the entry text ("(Banned", "(Muted" or
            ' "(Silenced"), and each marker maps to its own undo command, log path and menu. The
            ' checks are separate Ifs, so text with several markers raises each matching prompt,
            ' and text with none does nothing.
            If oToolStripItem.Text.Contains("(Banned") Then
                If Tools.AskUser(Tools.GetStr("AskUnbanPlayer") & Environment.NewLine & oToolStripItem.Text & "?") Then UnPunishPlayer(oToolStripItem.Text, ScumController.cmd.Unban, Config.BanLogFilePath, tsmiUnban)
            End If


            If oToolStripItem.Text.Contains("(Muted") Then
                If Tools.AskUser(Tools.GetStr("AskUnmutePlayer") & Environment.NewLine & oToolStripItem.Text & "?") Then UnPunishPlayer(oToolStripItem.Text, ScumController.cmd.Unmute, Config.MuteLogFilePath, tsmiUnMute)
            End If

            If oToolStripItem.Text.Contains("(Silenced") Then
                If Tools.AskUser(Tools.GetStr("AskUnsilencePlayer") & Environment.NewLine & oToolStripItem.Text & "?") Then UnPunishPlayer(oToolStripItem.Text, ScumController.cmd.Unsilence, Config.SilenceLogFilePath, tsmiUnsilence)
            End If

        End If

    End Sub

    Private Sub LoadPunishedPlayerFromServer(ScumCommand As String, LogFilePath As String, DependedToolStripItem As ToolStripMenuItem)
        ' Asks the game for a list of punished players, then turns the clipboard text into log
        ' entries. The 600 ms Thread.Sleep runs on the UI thread, so the form does not respond
        ' during the wait, and the clipboard is read with whatever it then holds.
        Dim oLogFile As LogFile = New LogFile(LogFilePath)
        Dim sUserSteamID As String

        If oLogFile IsNot Nothing And oLogFile.isValid Then

            'send command to server
            If Scum.Send(ScumCommand, False, True) Then

                'wait and copy & process clipboard
                Thread.Sleep(600)

                sUserSteamID = Clipboard.GetText()

                If sUserSteamID <> "" Then

                    'Add Name to listentries===================================
                    Dim seperator() As String = {Convert.ToChar(10) & Convert.ToChar(13)}
                    ' Splits on the two-character sequence of codes 10 then 13; text without that
                    ' sequence gives a single piece.
                    Dim words As String() = sUserSteamID.Split(seperator, StringSplitOptions.None)

                    ' GetUpperBound(0) > 0 needs at least two pieces, so single-piece clipboard
                    ' text is ignored. When the check passes, every piece, empty ones included,
                    ' becomes a Player.
                    If words.GetUpperBound(0) > 0 Then

                        For Each myStr As String In words

                            Dim newPlayer As Player = New Player(myStr)

                            ' Entries are written as SteamID, " | ", SteamName, "| ", CharName, so
                            ' a player gives text shaped like "123 | Name| Char".
                            oLogFile.AddEntry(newPlayer.SteamID & " | " & newPlayer.SteamName & "| " & newPlayer.CharName)

                        Next

                        ' The menu is rebuilt from a new LogFile built for the same path, not from
                        ' oLogFile.
                        LoadLogFile(New LogFile(LogFilePath), DependedToolStripItem)

                    End If

                End If

            End If
        End If
    End Sub

    Private Sub tsmiLoadSilencedPlayers_Click(sender As Object, e As EventArgs) Handles tsmiLoadSilencedPlayers.Click
        LoadPunishedPlayerFromServer(ScumController.cmd.ListSilencedPlayers, Config.SilenceLogFilePath, tsmiUnsilence)
    End Sub

    Private Sub tsmiLoadMutedPlayers_Click(sender As Object, e As EventArgs) Handles tsmiLoadMutedPlayers.Click
        LoadPunishedPlayerFromServer(ScumController.cmd.ListMutedPlayers, Config.MuteLogFilePath, tsmiUnMute)
    End Sub

    Private Sub tsmiKick_Click(sender As Object, e As EventArgs) Handles tsmiKick.Click
        ' Kick keeps no log file; after confirmation it sends the kick command with the SteamID
        ' taken from the list text.
        If clbPlayers.SelectedItems.Count = 1 AndAlso Tools.AskUser(Tools.GetStr("AskKickPlayer") & Environment.NewLine & clbPlayers.SelectedItem.ToString() & "?") Then Scum.Send(ScumController.cmd.Kick & Tools.GetSteamID(clbPlayers.SelectedItem.ToString()), False, True)
    End Sub

    Public Sub GetPlayerInfo(SteamID As String)

        ' Callers pass full list entries, which Tools.GetSteamID reduces, and an empty result
        ' shows nothing. Squads and flags are read only while still Nothing; the modal
        ' PlayerInfoView is then shown and disposed by the Using block when it closes.
        If SteamID <> "" Then

            Dim mySteamID As String = Tools.GetSteamID(SteamID)
            If mySteamID <> "" Then
                If SquadsCtrl.Squads Is Nothing Then GetSquads()
                If FlagsCtrl.Flags Is Nothing Then LoadFlags(True)

                Using oPlayerInfoView As PlayerInfoView = New PlayerInfoView(New PlayerInfoController(mySteamID, PlayersCtrl.Players, SquadsCtrl.Squads, FlagsCtrl.Flags), PlayersCtrl)
                    oPlayerInfoView.ShowDialog()

                End Using
            End If

        End If

    End Sub

    Public Sub GetPlayerInfoFromSquadList()
        If lsbSquadMembers.SelectedItems.Count = 1 Then
            ' Makes sure the player list is loaded before the squad member text is looked up.
            If PlayersCtrl.Players Is Nothing Then GetPlayers()
            GetPlayerInfo(lsbSquadMembers.SelectedItem.ToString())
        End If
    End Sub

    Private Sub msiSquadInfo_Click(sender As Object, e As EventArgs) Handles msiSquadInfo.Click
        If lsbSquadMembers.SelectedItems.Count = 1 Then GetPlayerInfoFromSquadList()
    End Sub

    Private Sub tsmiInfo_Click(sender As Object, e As EventArgs) Handles tsmiInfo.Click
        ' Unlike btPlayerInfo, this only needs some item selected rather than exactly one.
        If clbPlayers.SelectedItem IsNot Nothing Then GetPlayerInfo(clbPlayers.SelectedItem.ToString())
    End Sub

    Private Sub btPlayerInfo_Click(sender As Object, e As EventArgs) Handles btPlayerInfo.Click
        If clbPlayers.SelectedItems.Count = 1 Then GetPlayerInfo(clbPlayers.SelectedItem.ToString())
    End Sub

    Private Function GetPlayers() As Boolean

        ' All three player views are cleared and the count set to "0" before reading, so a failed
        ' read leaves them empty and returns False. Each player is added as FullPlayerBaseInfos
        ' text to clbPlayers, cmbPlayer and the teleport menu.
        tsmiTeleportToPlayer.DropDownItems.Clear()
        clbPlayers.Items.Clear()
        cmbPlayer.Items.Clear()
        lblPlayerCount.Text() = "0"

        'Load string and create Objects
        PlayersCtrl.Read()

        If PlayersCtrl.Players IsNot Nothing Then

            For Each myPlayer As Player In PlayersCtrl.Players.List
                clbPlayers.Items.Add(myPlayer.FullPlayerBaseInfos)
                cmbPlayer.Items.Add(myPlayer.FullPlayerBaseInfos)
                tsmiTeleportToPlayer.DropDownItems.Add(myPlayer.FullPlayerBaseInfos)
                Tools.SetColorForDropDownItem(tsmiTeleportToPlayer.DropDownItems(tsmiTeleportToPlayer.DropDownItems.Count - 1))
                AddHandler tsmiTeleportToPlayer.DropDownItems(tsmiTeleportToPlayer.DropDownItems.Count - 1).Click, AddressOf DropDownItemTeleportToPlayerClicked
            Next

            ' The count is first the full list size. A non-empty search box then refilters
            ' clbPlayers only, and SearchPlayerByString overwrites the count with the number of
            ' matches, while cmbPlayer and the teleport menu keep every player.
            lblPlayerCount.Text() = PlayersCtrl.Players.List.Count.ToString()

            If tbPlayerSearch.Text() <> "" Then
                SearchPlayerByString(tbPlayerSearch.Text())
            End If

            Return True
        End If

        Return False


    End Function


    Private Sub SearchPlayerByString(ByVal value As String)
        ' Shows only the players PlayersCtrl.GetFilteredPlayer returns for value and sets the
        ' count to the number of matches; players are read first if none are loaded.
        clbPlayers.Items.Clear()

        If PlayersCtrl.Players Is Nothing Then GetPlayers()

        'load filtered items
        For Each myPlayer As Player In PlayersCtrl.GetFilteredPlayer(value)
            clbPlayers.Items.Add(myPlayer.FullPlayerBaseInfos)
        Next

        lblPlayerCount.Text() = clbPlayers.Items.Count.ToString()
    End Sub

    Private Sub GetSquads()

        lsbSquadMembers.Items.Clear()
        lsbSquads.Items.Clear()

        lblSquadCount.Text() = "00"

        SquadsCtrl.Read()

        If SquadsCtrl.Squads IsNot Nothing Then

            For Each mySquad As Squad In SquadsCtrl.Squads.List
                ' Squads are listed as "name (SquadID: id)", and GetSquadMember relies on this
                ' format to find the selected squad. When no list is read, the form is handed back
                ' through MainViewController.ActivateMe.
                lsbSquads.Items.Add($"{mySquad.SquadName} (SquadID: {mySquad.SquadID})")
            Next

            lblSquadCount.Text() = SquadsCtrl.Squads.List.Count.ToString()

        Else
            MainViewController.ActivateMe(Me)
        End If

    End Sub

    Private Sub LoadFlags(Optional ReadFlags As Boolean = True)

        lblFlagCount.Text() = "000"
        tsmiTeleportToFlag.DropDownItems.Clear()
        clbFlags.Items.Clear()

        Dim sFlag As String = ""

        ' ReadFlags False refilters the list FlagsCtrl already holds without reading again, which
        ' is how the search box uses it.
        If ReadFlags Then FlagsCtrl.Read()

        If FlagsCtrl.Flags IsNot Nothing Then

            For Each myFlag As Flag In FlagsCtrl.Flags.List

                ' Newlines are removed so each flag fits one list line and one menu entry. The
                ' search is a case-insensitive substring match, and an empty search box keeps
                ' every flag.
                sFlag = myFlag.FlagInfo.Replace(Environment.NewLine, "")

                If tbFlagSearch.Text() = "" OrElse sFlag.ToLower.Contains(tbFlagSearch.Text().ToLower()) Then

                    clbFlags.Items.Add(sFlag)

                    tsmiTeleportToFlag.DropDownItems.Add(sFlag)
                    Tools.SetColorForDropDownItem(tsmiTeleportToFlag.DropDownItems(tsmiTeleportToFlag.DropDownItems.Count - 1))
                    AddHandler tsmiTeleportToFlag.DropDownItems(tsmiTeleportToFlag.DropDownItems.Count - 1).Click, AddressOf DropDownItemTeleportToFlagClicked

                End If

            Next

            ' The count reflects the flags shown after filtering, not the full list.
            lblFlagCount.Text() = clbFlags.Items.Count.ToString()

        End If

    End Sub

    Private Sub tbFlagSearch_TextChanged(sender As Object, e As EventArgs) Handles tbFlagSearch.TextChanged
        LoadFlags(False)
    End Sub


    Private Sub ResetSquad(Value As String)
        SquadsCtrl.ResetSquad(Value)
    End Sub

    Private Sub GetSquadMember()

        'Find the selected squad entry
        Dim mySquad As Squad = Nothing

        ' Expects SquadsCtrl.Squads to be loaded, since it walks its List directly.
        For Each element As Squad In SquadsCtrl.Squads.List

            ' The lowercased entry must contain "(squadid: " & id & ")". "Wolves (SquadID: 12)"
            ' becomes "wolves (squadid: 12)", which matches squad 12 but not squad 1, because the
            ' closing parenthesis is part of the pattern.
            If lsbSquads.SelectedItem IsNot Nothing AndAlso lsbSquads.SelectedItem.ToString().ToLower.Contains("(squadid: " & element.SquadID & ")") Then
                mySquad = element
                Exit For
            End If
        Next

        ' The member list is cleared even when nothing matches, but the member count label changes
        ' only when a squad is found.
        lsbSquadMembers.Items.Clear()

        If mySquad IsNot Nothing Then

            For Each myMember As SquadMember In mySquad.Members
                lsbSquadMembers.Items.Add(myMember.MemberInfoLong)

            Next

            lblSquadMemberCount.Text() = lsbSquadMembers.Items.Count.ToString()

        End If

    End Sub

    Private Sub CopySelectedPlayer()
        If clbPlayers.SelectedItems.Count = 1 Then Clipboard.SetText(clbPlayers.SelectedItem.ToString())
    End Sub

#End Region


    Private Sub LoadSquadPlayerList()
        ' Squads are read first if needed. After the modal SquadMembersView closes, TopMost is
        ' restored from My.Settings.AlwaysOnTop.
        If SquadsCtrl.Squads Is Nothing Then GetSquads()

        Using myPlayerForm As SquadMembersView = New SquadMembersView(SquadsCtrl, PlayersCtrl, FlagsCtrl)
            myPlayerForm.ShowDialog()

            Me.TopMost = My.Settings.AlwaysOnTop

        End Using

    End Sub

    Private Sub chbShowFlagInfos_CheckStateChanged(sender As Object, e As EventArgs) Handles chbShowFlagInfos.CheckStateChanged

        ' While isReloged is set, changes to the box send nothing to the game.
        If isReloged Then Return

        If chbShowFlagInfos.Checked Then
            Scum.Send(ScumController.cmd.SetShowFlagInfo, False, True)
        Else
            Scum.Send(ScumController.cmd.UnSetShowFlagLocations, False, True)
        End If

    End Sub

    Private Sub chbShowPlayerInfos_CheckedChanged(sender As Object, e As EventArgs) Handles chbShowPlayerInfos.CheckedChanged

        If isReloged Then Return

        ' Checked sends the show command; only an Unchecked state sends the hide command.
        If chbShowPlayerInfos.Checked Then
            Scum.Send(ScumController.cmd.SetShowPlayerInfos, False, True)
        Else

            If chbShowPlayerInfos.CheckState = CheckState.Unchecked Then
                chbShowPlayerInfos.Checked = False
                Scum.Send(ScumController.cmd.UnSetShowPlayerLocations, False, True)
            End If

        End If

    End Sub

    Private Sub lsbSquads_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsbSquads.SelectedIndexChanged
        GetSquadMember()
        ' The tooltip shows the full entry text, which may be wider than the list.
        If lsbSquads.SelectedItems.Count = 1 Then MainToolTip.SetToolTip(lsbSquads, lsbSquads.SelectedItem.ToString())
    End Sub

End Class
End Namespace
