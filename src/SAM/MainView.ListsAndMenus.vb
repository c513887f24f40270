' Drives the main form's list panels and menus. The player, flag and squad lists turn their
' buttons, context menus and tooltips on or off according to how many entries are selected. The
' vehicle panel reads vehicles through VehiclesCtrl and rebuilds a list box and a teleport
' drop-down from the current type filter and search text. Each vehicle action parses the vehicle
' ID back out of an entry's text with Tools.GetSteamID, so entry text and IDs must stay in step.
' Other handlers save choices to My.Settings, open files and web pages, send game commands through
' Scum.Send, build link labels from LinksCtrl and poll server stats.
Imports SAM.Models
Imports SAM.Utils
Imports SAM.Controller
Imports SAM.Views

Namespace SAM
Partial Public Class MainView
    Inherits Form

    Private Sub clbFlags_Click(sender As Object, e As EventArgs) Handles clbFlags.Click
        ' Copying, the context menu and both teleport actions need exactly one flag, so all four
        ' controls follow the same single-selection test.
        clbFlags.ContextMenuStrip.Enabled = clbFlags.SelectedItems.Count = 1
        tsmiCopyFlagInfo.Enabled = clbFlags.SelectedItems.Count = 1
        TeleportToToolStripMenuItem.Enabled = clbFlags.SelectedItems.Count = 1
        btTeleportToFlag.Enabled = clbFlags.SelectedItems.Count = 1
    End Sub

    Private Sub clbPlayers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles clbPlayers.SelectedIndexChanged
        clbPlayers.ContextMenuStrip.Enabled = clbPlayers.SelectedItems.Count = 1
        btTeleportTo.Enabled = clbPlayers.SelectedItems.Count = 1
        ' The tooltip is cleared first so that it never shows the text of an earlier entry when
        ' the selection is empty or spans several entries.
        MainToolTip.SetToolTip(clbPlayers, "")
        If clbPlayers.SelectedItems.Count = 1 Then
            MainToolTip.SetToolTip(clbPlayers, clbPlayers.SelectedItem.ToString())
        End If
        ' When any players are checked, teleport-to-me acts on them and stays enabled. With none
        ' checked, it needs exactly one selected player.
        Dim checkedCount As Integer = clbPlayers.CheckedItems.Count
        If checkedCount = 0 Then
            btTeleportToMe.Enabled = clbPlayers.SelectedItems.Count = 1
        Else
            btTeleportToMe.Enabled = True
        End If
    End Sub

    Private Sub lsbSquadMembers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsbSquadMembers.SelectedIndexChanged
        lsbSquadMembers.ContextMenuStrip.Enabled = lsbSquadMembers.SelectedItems.Count = 1
        MainToolTip.SetToolTip(lsbSquadMembers, "")
        If lsbSquadMembers.SelectedItems.Count = 1 Then
            MainToolTip.SetToolTip(lsbSquadMembers, lsbSquadMembers.SelectedItem.ToString())
        End If
    End Sub

    Private Sub lblVehicleCount_TextChanged(sender As Object, e As EventArgs) Handles lblVehicleCount.TextChanged
        ' Every path that changes the vehicle list rewrites this label, so reacting to its text
        ' keeps these buttons tied to whether the list has entries.
        btTeleportToVehicle.Enabled = lsbVehicles.Items.Count <> 0
        btDeleteAllEntriesFromVehilcle.Enabled = lsbVehicles.Items.Count <> 0
    End Sub

    Private Sub btListAllPlayersInSquad_Click(sender As Object, e As EventArgs) Handles btListAllPlayersInSquad.Click
        LoadSquadPlayerList()
    End Sub

    Private Sub btGetSquads_Click(sender As Object, e As EventArgs) Handles btGetSquads.Click
        GetSquads()
    End Sub

    Private Sub tsmiCopyFlagInfo_Click(sender As Object, e As EventArgs) Handles tsmiCopyFlagInfo.Click
        If clbFlags.SelectedItems.Count = 1 Then
            Clipboard.SetText(clbFlags.SelectedItem.ToString())
        End If
    End Sub

    Private Sub tsmiKopie_Click(sender As Object, e As EventArgs) Handles tsmiKopie.Click
        CopySelectedPlayer()
    End Sub

    Private Sub btGetFlags_Click(sender As Object, e As EventArgs) Handles btGetFlags.Click
        LoadFlags(True)
    End Sub

    Private Sub btGetPlayers_Click(sender As Object, e As EventArgs) Handles btGetPlayers.Click
        GetPlayers()
    End Sub

    Private Sub btDeleteSquad_Click(sender As Object, e As EventArgs) Handles btDeleteSquad.Click
        ' The selected squad's text is used as the squad name that is passed on.
        ResetSquad(lsbSquads.SelectedItem.ToString())
    End Sub

    Private Sub btShowSquadPlayers_Click(sender As Object, e As EventArgs) Handles btShowSquadPlayers.Click
        If lsbSquadMembers.SelectedItems.Count = 1 Then
            GetPlayerInfoFromSquadList()
        End If
    End Sub

    Private Sub LoadVehicleFilter()
        ' The type list is cleared and refilled, so choosing an entry raises
        ' cmbVehicleFilter_SelectedIndexChanged, which reloads the vehicles.
        ScumController.GetVehicleTypeList()
        cmbVehicleFilter.Items.Clear()
        For Each vehicleType As String In ScumController.GetVehicleTypeList()
            cmbVehicleFilter.Items.Add(vehicleType)
        Next
    End Sub

    ''' <summary>
    ''' Reloads vehicle data from VehiclesCtrl.Read, then rebuilds the list through
    ''' LoadVehicles(""), which drops any active search. When RefreshUserLocation is True, the form
    ''' is not activated here and the character location is fetched afterwards instead.
    ''' </summary>
    Private Sub GetVehicles(Optional RefreshUserLocation As Boolean = False)
        lsbVehicles.Items.Clear()
        ' The count is reset first so that the label changes, and the dependent buttons update,
        ' even when reading finds no vehicles.
        lblVehicleCount.Text = "000"
        VehiclesCtrl.Read()
        If VehiclesCtrl.Vehicles IsNot Nothing Then
            If Not RefreshUserLocation Then
                MainViewController.ActivateMe(Me)
            End If
            If lsbVehicles.Items.Count = 1 Then
                lsbVehicles.SelectedItems.Add(lsbVehicles.Items(0))
            End If
            btTeleportToVehicle.Enabled = lsbVehicles.Items.Count = 1
            ' The total count shown here is only temporary, because LoadVehicles below replaces it
            ' with the count of filtered entries.
            lblVehicleCount.Text = VehiclesCtrl.Vehicles.List.Count.ToString()
            tsmiResetSearchVehicle.Tag = ""
            lblVehicleFilter.ForeColor = Color.White
            LoadVehicles("")
            If RefreshUserLocation Then
                GetCharLocation()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list box and the teleport drop-down together, in the same order, from the
    ''' vehicles that match both the type filter text and SearchString. The search label turns red
    ''' while a search is active, and the count label then shows the filtered count.
    ''' </summary>
    Private Sub LoadVehicles(Optional SearchString As String = "")
        ' GetVehicles ends by calling LoadVehicles(""), so on first use the list is built there
        ' and then rebuilt here with SearchString. If the read still yields no vehicles,
        ' GetVehicles makes no further call, so this cannot recurse without end.
        If VehiclesCtrl.Vehicles Is Nothing Then
            GetVehicles(False)
        End If
        lsbVehicles.Items.Clear()
        tsmiTeleportToVehicle.DropDownItems.Clear()
        If VehiclesCtrl.Vehicles IsNot Nothing Then
            For Each vehicleItem As Vehicle In VehiclesCtrl.GetFilteredVehicles(cmbVehicleFilter.Text, SearchString)
                AddVehicleToForm(vehicleItem)
            Next
            tsmiResetSearchVehicle.Enabled = SearchString <> ""
            ' The Tag holds the active search text; DeleteVehiclesFromList reads it to tell a
            ' filtered list from the full one.
            tsmiResetSearchVehicle.Tag = SearchString
            If SearchString <> "" Then
                lblVehicleFilter.ForeColor = Color.Red
            Else
                lblVehicleFilter.ForeColor = Color.White
            End If
            lblVehicleCount.Text = lsbVehicles.Items.Count.ToString()
            tsmiSearchVehicle.Enabled = lsbVehicles.Items.Count <> 0
            btTeleportToVehicle.Enabled = lsbVehicles.Items.Count <> 0
            btDeleteAllEntriesFromVehilcle.Enabled = lsbVehicles.Items.Count <> 0
            btVehicleStatistic.Enabled = lsbVehicles.Items.Count <> 0
        End If
    End Sub

    ''' <summary>
    ''' Each vehicle appears twice, as a list entry and as a teleport menu item with the same text.
    ''' The new menu item is reached through the last index, just after it is added, to colour it
    ''' and attach its click handler.
    ''' </summary>
    Private Sub AddVehicleToForm(VehicleItem As Vehicle)
        lsbVehicles.Items.Add(VehicleItem.VehicleInfoLong)
        tsmiTeleportToVehicle.DropDownItems.Add(VehicleItem.VehicleInfoLong)
        Tools.SetColorForDropDownItem(tsmiTeleportToVehicle.DropDownItems(tsmiTeleportToVehicle.DropDownItems.Count - 1))
        AddHandler tsmiTeleportToVehicle.DropDownItems(tsmiTeleportToVehicle.DropDownItems.Count - 1).Click, AddressOf DropDownItemTeleportToVehicleClicked
    End Sub

    Private Sub StartVehicleSearch()
        ' The input is trimmed, so blank or whitespace-only input cancels the search and leaves
        ' the list unchanged.
        Dim searchString As String = Tools.GetUserInput(Tools.GetStr("InsertSearchString"), "").Trim()
        If searchString <> "" Then
            lsbVehicles.SelectedItems.Clear()
            lsbVehicles.SelectedItems.Clear()
            LoadVehicles(searchString)
            tsmiResetSearchVehicle.Tag = searchString
            lblVehicleFilter.ForeColor = Color.Red
            tsmiResetSearchVehicle.Enabled = True
            lblVehicleCount.Text = lsbVehicles.Items.Count.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Loads the vehicles first if none are held, then asks the vehicle collection to build its
    ''' statistic lines and lists them in a VehicleStatisticView shown without blocking.
    ''' </summary>
    Private Sub LoadVehicleStatistic()
        If VehiclesCtrl.Vehicles Is Nothing OrElse VehiclesCtrl.Vehicles.List.Count = 0 Then
            GetVehicles(False)
        End If
        Dim statisticView As New VehicleStatisticView()
        Using New VehicleStatisticView()
            VehiclesCtrl.Vehicles.LoadStatistic()
            For Each statisticLine As String In VehiclesCtrl.Vehicles.Statistic
                statisticView.lsbStatisticText.Items.Add(statisticLine)
            Next
            statisticView.Show()
        End Using
    End Sub

    ''' <summary>
    ''' Asks once before deleting. With no type filter (empty or "All") and no active search, it
    ''' asks again and deletes every vehicle through the controller. Otherwise it deletes only the
    ''' vehicles listed, one at a time by ID: with a filter that shows 3 of 40 vehicles, 3 delete
    ''' calls are made and the other 37 stay.
    ''' </summary>
    Private Sub DeleteVehiclesFromList()
        If lsbVehicles.Items.Count <> 0 AndAlso Tools.AskUser(Tools.GetStr("AskDeleteAllVehicle")) Then
            If (cmbVehicleFilter.Text = "" Or cmbVehicleFilter.Text = "All") And tsmiResetSearchVehicle.Tag.ToString() = "" Then
                If Tools.AskUser(Tools.GetStr("DeleteALLVehicles")) Then
                    VehiclesCtrl.DeleteAllVehicles()
                    VehiclesCtrl.Vehicles.List.Clear()
                    lsbVehicles.Items.Clear()
                    LoadVehicles("")
                End If
            Else
                Dim vehicleID As String
                ' The loop runs from the last entry to the first, and an entry whose text yields
                ' no ID is skipped rather than sent to DeleteVehicle.
                For i As Integer = lsbVehicles.Items.Count - 1 To 0 Step -1
                    lsbVehicles.SelectedItems.Add(lsbVehicles.Items(i))
                    vehicleID = Tools.GetSteamID(lsbVehicles.Items(i).ToString())
                    If vehicleID <> "" Then
                        VehiclesCtrl.DeleteVehicle(vehicleID)
                    End If
                Next
                ' The search is dropped and the list reloaded, so afterwards the view shows
                ' whatever vehicles remain under the current type filter.
                tsmiResetSearchVehicle.Tag = ""
                lblVehicleFilter.ForeColor = Color.White
                LoadVehicles("")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows details only when exactly one entry is selected. It finds the vehicle whose ID equals
    ''' the ID parsed from the entry's text, fills the dialog and stops at the first match. When
    ''' nothing matches, no dialog appears, and the Using block still disposes the view.
    ''' </summary>
    Private Sub VehicleInfos()
        Dim vehicleID As String
        Using infoView As New VehicleInfoView(VehiclesCtrl, TeleportCtrl)
            If lsbVehicles.SelectedItems.Count = 1 Then
                vehicleID = Tools.GetSteamID(lsbVehicles.SelectedItem.ToString())
                For Each vehicleItem As Vehicle In VehiclesCtrl.Vehicles.List
                    If vehicleItem.ID = vehicleID Then
                        infoView.lblVehicleID.Text = Tools.GetStr("VehicleInfos")
                        infoView.tbVehicleID.Text = vehicleItem.ID
                        infoView.tbVehicleName.Text = vehicleItem.VehicleTypeName
                        infoView.tbSpawnDate.Text = vehicleItem.SpawnDate
                        infoView.tbCoordinates.Text = vehicleItem.Position
                        infoView.tbVehicleAlias.Text = vehicleItem.VehicleAlias
                        infoView.ShowDialog()
                        Return
                    End If
                Next
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The confirmation text includes the ID. After deleting, only the matching entry is removed
    ''' from the list rather than reloading everything, so the current filter and search stay in
    ''' place.
    ''' </summary>
    Private Sub DeleteVehicle()
        If lsbVehicles.SelectedItems.Count = 1 Then
            Dim vehicleID As String = Tools.GetSteamID(lsbVehicles.SelectedItem.ToString())
            If vehicleID <> "" AndAlso Tools.AskUser(Tools.GetStr("AskAreYouSure") & Environment.NewLine & Tools.GetStr("VehicleToDelete") & vehicleID) Then
                VehiclesCtrl.DeleteVehicle(vehicleID)
                RemoveVehicleFromList(vehicleID)
            End If
        End If
    End Sub

    Public Sub RemoveVehicleFromList(VehicleID As String)
        For Each item As String In lsbVehicles.Items
            ' The ID parsed from each entry's text must equal the given ID, so only that entry is removed.
            ' Exit For is required because the collection changes during the For Each, and the
            ' loop must not continue.
            If Tools.GetSteamID(item) = VehicleID Then
                lsbVehicles.Items.Remove(item)
                lsbVehicles.Refresh()
                Exit For
            End If
        Next
        lblVehicleCount.Text = lsbVehicles.Items.Count.ToString()
    End Sub

    Private Sub SetVehicleAlias()
        Dim aliasName As String
        ' The single-vehicle case applies when one entry is selected or when the list holds only
        ' one entry. In that case If() picks the selected entry, or the first entry when nothing
        ' is selected.
        If lsbVehicles.SelectedItems.Count = 1 Or lsbVehicles.Items.Count = 1 Then
            aliasName = Tools.GetUserInput(Tools.GetStr("InsertVehicleAlias"), "")
            SetVehicleAlias(If(lsbVehicles.SelectedItem, lsbVehicles.Items(0)).ToString(), aliasName)
            LoadVehicles("")
            Return
        End If
        Dim counter As Integer
        ' With several entries selected, one name is numbered per vehicle. For example, "Quad"
        ' gives "Quad1", "Quad2" and so on, in selection order. An empty name changes nothing.
        ' The selection is copied first, as each alias reloads the list (VehicleRenamed).
        If lsbVehicles.Items.Count > 1 And lsbVehicles.SelectedItems.Count > 1 Then
            counter = 1
            aliasName = Tools.GetUserInput(Tools.GetStr("InsertVehicleAlias"), "")
            If aliasName <> "" Then
                For Each item As String In lsbVehicles.SelectedItems.Cast(Of String).ToList()
                    SetVehicleAlias(item, aliasName & counter.ToString())
                    counter += 1
                    Tools.GetSteamID(item)
                Next
            End If
            LoadVehicles("")
        End If
    End Sub

    ''' <summary>
    ''' Does nothing for an empty name or for entry text that yields no ID, so cancelling the input
    ''' dialog leaves the alias as it was.
    ''' </summary>
    Private Sub SetVehicleAlias(item As String, NewName As String)
        Dim vehicleID As String = Tools.GetSteamID(item)
        If NewName <> "" And vehicleID <> "" Then
            VehiclesCtrl.SetAliasNameToVehicle(vehicleID, NewName)
        End If
    End Sub

    Private Sub chbAlwaysGetUserLocation_CheckedChanged(sender As Object, e As EventArgs) Handles chbAlwaysGetUserLocation.CheckedChanged
        ' Settings are saved straight away so that the choice survives a restart; the value is
        ' also passed to GetVehicles when vehicles are read.
        My.Settings.AlwaysGetPlayerLocation = chbAlwaysGetUserLocation.Checked
        My.Settings.Save()
    End Sub

    Private Sub chbShowVehicleInfos_CheckedChanged(sender As Object, e As EventArgs) Handles chbShowVehicleInfos.CheckedChanged
        ' While RelogWatcher is unchecking boxes, isReloged is True, so the reset itself sends no
        ' show or hide command to the game.
        If Not isReloged Then
            If chbShowVehicleInfos.Checked Then
                Scum.Send(ScumController.cmd.SetShowVehicleInfo, False, True)
            Else
                Scum.Send(ScumController.cmd.UnSetShowVehicleLocations, False, True)
            End If
        End If
    End Sub

    Private Sub cmbVehicleFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVehicleFilter.SelectedIndexChanged
        LoadVehicles("")
    End Sub

    Private Sub lsbVehicles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsbVehicles.SelectedIndexChanged
        ' Copy and alias accept several entries, while delete, info, teleport and statistics need
        ' exactly one.
        tsmiVehicleCopy.Enabled = lsbVehicles.SelectedItems.Count > 0
        btDeleteVehicle.Enabled = lsbVehicles.SelectedItems.Count = 1
        tsmiVehicleInfo.Enabled = lsbVehicles.SelectedItems.Count = 1
        tsmiSetAlias.Enabled = lsbVehicles.SelectedItems.Count > 0
        btTeleportToVehicle.Enabled = lsbVehicles.SelectedItems.Count = 1
        btVehicleStatistic.Enabled = lsbVehicles.SelectedItems.Count = 1
        If lsbVehicles.SelectedItems.Count = 1 Then
            MainToolTip.SetToolTip(lsbVehicles, lsbVehicles.SelectedItem.ToString())
        Else
            MainToolTip.SetToolTip(lsbVehicles, "")
        End If
    End Sub

    ''' <summary>
    ''' Clears the search state (menu item, Tag and red label) and reloads, so the list returns to
    ''' showing only the type filter.
    ''' </summary>
    Private Sub tsmiResetSearchVehicle_Click(sender As Object, e As EventArgs) Handles tsmiResetSearchVehicle.Click
        tsmiResetSearchVehicle.Enabled = False
        tsmiResetSearchVehicle.Tag = ""
        lblVehicleFilter.ForeColor = Color.White
        LoadVehicles("")
    End Sub

    Private Sub btGetVehicles_Click(sender As Object, e As EventArgs) Handles btGetVehicles.Click
        ' The checkbox decides whether the character location is refreshed after the vehicles are
        ' read.
        GetVehicles(chbAlwaysGetUserLocation.Checked)
    End Sub

    Private Sub tsmiSetAlias_Click(sender As Object, e As EventArgs) Handles tsmiSetAlias.Click
        SetVehicleAlias()
    End Sub

    Private Sub tsmiSearchVehicle_Click(sender As Object, e As EventArgs) Handles tsmiSearchVehicle.Click
        StartVehicleSearch()
    End Sub

    Private Sub pbVehicleInfo_Click(sender As Object, e As EventArgs)
        VehicleInfos()
    End Sub

    Private Sub tsmiVehicleCopy_Click(sender As Object, e As EventArgs) Handles tsmiVehicleCopy.Click
        Dim clipboardText As String
        If lsbVehicles.SelectedItems.Count > 0 Then
            clipboardText = ""
            ' Every selected entry is copied on its own line, with a trailing line break after the
            ' last one.
            For Each item As String In lsbVehicles.SelectedItems
                clipboardText = clipboardText & item & Environment.NewLine
            Next
            Clipboard.SetText(clipboardText)
        End If
    End Sub

    Private Sub btDeleteVehicle_Click(sender As Object, e As EventArgs) Handles btDeleteVehicle.Click
        DeleteVehicle()
    End Sub

    Private Sub btDeleteAllEntriesFromVehilcle_Click(sender As Object, e As EventArgs) Handles btDeleteAllEntriesFromVehilcle.Click
        DeleteVehiclesFromList()
    End Sub

    Private Sub btVehicleStatistic_Click(sender As Object, e As EventArgs) Handles btVehicleStatistic.Click
        LoadVehicleStatistic()
    End Sub

    Private Sub btVehicleInfo_Click(sender As Object, e As EventArgs) Handles btVehicleInfo.Click
        VehicleInfos()
    End Sub

    Private Sub tbPlayerSearch_TextChanged(sender As Object, e As EventArgs) Handles tbPlayerSearch.TextChanged
        ' The search text is lower-cased before it is passed on.
        SearchPlayerByString(tbPlayerSearch.Text.ToLower())
    End Sub

    Private Sub tsmiTeleportToVehicle_Click(sender As Object, e As EventArgs) Handles tsmiTeleportToVehicle.Click
        ' Opening the teleport menu rereads the vehicles first, so its drop-down items are rebuilt
        ' from fresh data.
        GetVehicles(False)
    End Sub

    ''' <summary>
    ''' Acts only when exactly one player is selected, using the ID parsed from that entry's text.
    ''' </summary>
    Private Sub DestroyPuppetCommandSender(Radius As String)
        If clbPlayers.SelectedItems.Count = 1 Then
            DestroyPuppets(Tools.GetSteamID(clbPlayers.SelectedItem.ToString()), Radius)
        End If
    End Sub

    ''' <summary>
    ''' Sends a location query for the player, then waits one second and reads the result from the
    ''' clipboard. Text before ": " is stripped: a clipboard of "Pos: 10 20 30" gives "10 20 30",
    ''' which is appended after the radius to the destroy command. If the first send fails, the form
    ''' is only activated again.
    ''' </summary>
    Public Sub DestroyPuppets(PlayerID As String, Radius As String)
        If Scum.Send(String.Format("{0}{1} true", ScumController.cmd.GetLocation, PlayerID), False, False) Then
            System.Threading.Thread.Sleep(1000)
            ' The clipboard is read as a whole, so anything copied during the one-second wait
            ' would be used as the location.
            Dim location As String = Clipboard.GetText()
            If location.Contains(": ") Then
                Dim separator As String() = {": "}
                location = location.Split(separator, StringSplitOptions.None)(1)
            End If
            Scum.Send(String.Format("{0}{1} {2}", ScumController.cmd.DestroyZombiesInRange, Radius, location), False, True)
        Else
            MainViewController.ActivateMe(Me)
        End If
    End Sub

    ''' <summary>
    ''' An empty answer cancels. Input that passes Tools.IsInteger becomes the saved default radius
    ''' and is sent for the selected player; any other input only shows a message.
    ''' </summary>
    Private Sub GetRadiusSizeFromUserInput()
        Using New InputView()
            Dim radius As String = Tools.GetUserInput(Tools.GetStr("RadiusSize"), My.Settings.Radius.ToString())
            If radius = "" Then
                Return
            End If
            If Tools.IsInteger(radius) Then
                If radius.Contains(".") Then
                    radius = radius.Replace(".", ",")
                End If
                If radius.Contains(",") Then
                    radius = Math.Round(CDec(CLng(radius)), 0).ToString()
                End If
                My.Settings.Radius = radius
                My.Settings.Save()
                DestroyPuppetCommandSender(radius)
                Return
            End If
            Tools.SendMsg(Tools.GetStr("OnlyNumbers"))
        End Using
    End Sub

    Private Sub tsmiUserDefinedRadius_Click(sender As Object, e As EventArgs) Handles tsmiUserDefinedRadius.Click
        GetRadiusSizeFromUserInput()
    End Sub

    Private Sub tsmiRadius10_Click(sender As Object, e As EventArgs) Handles tsmiRadius10.Click
        DestroyPuppetCommandSender("10")
    End Sub

    Private Sub tsmiRadius100_Click(sender As Object, e As EventArgs) Handles tsmiRadius100.Click
        DestroyPuppetCommandSender("100")
    End Sub

    Private Sub tsmiRadius50_Click(sender As Object, e As EventArgs) Handles tsmiRadius50.Click
        DestroyPuppetCommandSender("50")
    End Sub

    Private Sub tsmiRadius200_Click(sender As Object, e As EventArgs) Handles tsmiRadius200.Click
        DestroyPuppetCommandSender("200")
    End Sub

    ''' <summary>
    ''' The link is accepted only if it starts with the Discord prefix checked here, and only then
    ''' is it shown and saved. Any other input leaves the old value in place.
    ''' </summary>
    Private Sub SetDiscordLink()
        Dim discordLink As String = Tools.GetUserInput(Tools.GetStr("InsertDiscordLink"), My.Settings.DiscordLink)
        If discordLink <> "" And discordLink.StartsWith("https://discord") Then
            tbDiscordLink.Text = discordLink
            My.Settings.DiscordLink = discordLink
            My.Settings.Save()
        End If
    End Sub

    Private Sub StartBattlemetricsServerBrowser()
        Using browserView As New ServerBrowserView()
            If browserView.ShowDialog() = DialogResult.OK Then
                ScumServerInfo = New ServerInfo(My.Settings.ServerID, lblPlayers)
                ScumServerInfo.LoadServerStats()
            End If
        End Using
    End Sub

    Private Sub tsmiGerman_CheckedChanged(sender As Object, e As EventArgs) Handles tsmiGerman.CheckedChanged
        ' Setting the other item raises its handler, which sets this item to the value it already
        ' has, so the pair stays mutually exclusive without looping.
        tsmiEnglish.Checked = Not tsmiGerman.Checked
    End Sub

    Private Sub tsmiEnglish_CheckedChanged(sender As Object, e As EventArgs) Handles tsmiEnglish.CheckedChanged
        tsmiGerman.Checked = Not tsmiEnglish.Checked
    End Sub

    Private Sub tbDiscordLink_TextChanged(sender As Object, e As EventArgs) Handles tbDiscordLink.TextChanged
        ' Clearing the box prompts for a new link. If the input is rejected the box stays empty,
        ' and setting a valid link gives non-empty text, so the prompt does not repeat.
        If tbDiscordLink.Text = "" Then
            SetDiscordLink()
        End If
    End Sub

    Private Sub AlwaysOnTopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmAoT.Click
        My.Settings.AlwaysOnTop = tsmAoT.Checked
        My.Settings.Save()
        TopMost = tsmAoT.Checked
    End Sub

    Private Sub tsmiSetDiscordLink_Click(sender As Object, e As EventArgs) Handles tsmiSetDiscordLink.Click
        SetDiscordLink()
    End Sub

    Private Sub tsmiSetChatLetter_Click(sender As Object, e As EventArgs) Handles tsmiSetChatLetter.Click
        Dim chatLetter As String = Tools.GetUserInput(Tools.GetStr("InsertChatLetter"), My.Settings.ChatLetter)
        ' Only input of exactly one character is stored.
        If chatLetter <> "" And chatLetter.Length = 1 Then
            My.Settings.ChatLetter = chatLetter
            My.Settings.Save()
        End If
    End Sub

    Private Sub tsmiEditLinks_Click(sender As Object, e As EventArgs) Handles tsmiEditLinks.Click
        If System.IO.File.Exists(Config.LinksFilePath) Then
            Tools.StartProcess("notepad.exe", Config.LinksFilePath)
        End If
    End Sub

    Private Sub tsmiTraderSystem_Click(sender As Object, e As EventArgs) Handles tsmiTraderSystem.Click
        ' EcoFormIsRuning stops a second trader window from opening. The main form is hidden and
        ' passed to the new view as MyParentForm.
        If Not EcoFormIsRuning Then
            Dim ecoView As New EcoSystemView() With {.MyParentForm = Me}
            ecoView.Show()
            Me.Hide()
            EcoFormIsRuning = True
        End If
    End Sub

    Private Sub tsmiProgramFolder_Click(sender As Object, e As EventArgs) Handles tsmiProgramFolder.Click
        Tools.StartProcess(Config.AppFolder)
    End Sub

    Private Sub tsmiSAMSupportDiscord_Click(sender As Object, e As EventArgs) Handles tsmiSAMSupportDiscord.Click
        Tools.StartProcess("https://support.example/discord")
    End Sub

    Private Sub tsmiBattlemetics_Click(sender As Object, e As EventArgs) Handles tsmiBattlemetics.Click
        ' TopMost is switched off while the server browser is open and then restored from the
        ' saved setting, whatever it was before.
        If My.Settings.AlwaysOnTop Then
            TopMost = False
        End If
        StartBattlemetricsServerBrowser()
        TopMost = My.Settings.AlwaysOnTop
    End Sub

    Private Sub tsmiServerRestartSettings_Click(sender As Object, e As EventArgs) Handles tsmiServerRestartSettings.Click
        ' The current restart times are offered as the default. An empty answer keeps them and
        ' leaves the tooltips alone.
        Dim restartTimes As String = Tools.GetUserInput(Tools.GetStr("InsertRestartTimes"), My.Settings.ServerRestartTime)
        If restartTimes <> "" Then
            My.Settings.ServerRestartTime = restartTimes
            UpdateRestartToolTips(restartTimes)
        End If
    End Sub

    ''' <summary>
    ''' The same restart text is put on the menu item and on all three warning buttons, so they stay
    ''' consistent.
    ''' </summary>
    Private Sub UpdateRestartToolTips(value As String)
        tsmiServerRestartSettings.ToolTipText = Tools.GetStr("ServerRestartOn") & value
        MainToolTip.SetToolTip(btRestartWarning1, Tools.GetStr("ServerRestartOn") & value)
        MainToolTip.SetToolTip(btServerRestartWarning, Tools.GetStr("ServerRestartOn") & value)
        MainToolTip.SetToolTip(btChatRestartWarning, Tools.GetStr("ServerRestartOn") & value)
    End Sub

    Private Sub tsmiDroneMode_CheckedChanged(sender As Object, e As EventArgs) Handles tsmiDroneMode.CheckedChanged
        ' The setting is written here without Save. The title colour and, when a standby form
        ' exists, its image follow the checked state.
        My.Settings.DroneMode = tsmiDroneMode.Checked
        If tsmiDroneMode.Checked Then
            lblTitel.ForeColor = Color.Gold
            If ofrmStandBy IsNot Nothing Then
                ofrmStandBy.pbSam.Image = My.Resources.SAM_Gold_83x39
            End If
        Else
            lblTitel.ForeColor = Color.Silver
            If ofrmStandBy IsNot Nothing Then
                ofrmStandBy.pbSam.Image = My.Resources.SAM_83x39
            End If
        End If
    End Sub

    Private Sub OpenManual()
        Tools.StartProcess(Config.AppDocumentationFilePath)
    End Sub

    Private Sub Manualtsmi_Click(sender As Object, e As EventArgs) Handles Manualtsmi.Click
        OpenManual()
    End Sub

    Private Sub Infotsmi_Click(sender As Object, e As EventArgs) Handles Infotsmi.Click
        Using infoView As New AppInfoView()
            infoView.ShowDialog()
        End Using
    End Sub

    Private Sub tsmiDonation_Click(sender As Object, e As EventArgs) Handles tsmiDonation.Click
        Tools.StartProcess("https://donate.example/sam")
    End Sub

    Private Sub tsmiCheckForUpdate_Click(sender As Object, e As EventArgs) Handles tsmiCheckForUpdate.Click
        Config.CheckUpdate(True)
    End Sub

    Private Sub tsmiChangelog_Click(sender As Object, e As EventArgs) Handles tsmiChangelog.Click
        If System.IO.File.Exists(String.Format("{0}\{1}", Config.AppFolder, Config.ChangeLogFileName)) Then
            Tools.StartProcess(String.Format("{0}\{1}", Config.AppFolder, Config.ChangeLogFileName))
        Else
            Tools.SendMsg(Tools.GetStr("NoChangeLog"))
        End If
    End Sub

    Private Sub tsmiLicense_Click(sender As Object, e As EventArgs) Handles tsmiLicense.Click
        Using licenseForm As New LicenseView()
            licenseForm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Builds one LinkLabel per stored link on the Links tab, each carrying its target in Tag.
    ''' Labels are laid out three to a row: left positions 12, 182 and 352, then 522 exceeds 365, so
    ''' the next label goes back to 12 and 28 pixels lower. After the 21st label linkNumber reaches
    ''' 22, a message is shown and any further links are skipped.
    ''' </summary>
    Private Sub CreateLinks()
        Dim linkNumber As Integer = 1
        Dim posLeft As Integer = 12
        Dim posTop As Integer = 12
        Dim newLinkLabel As LinkLabel
        Dim linkFont As New Font("Microsoft Sans Serif", 8.0F, FontStyle.Italic)
        LinksCtrl.Read()
        For Each linkItem As Link In LinksCtrl.Links.List
            newLinkLabel = New LinkLabel() With {.Name = "LinkLabel." & linkNumber.ToString()}
            TabControl1.TabPages("Links").Controls.Add(newLinkLabel)
            MainToolTip.SetToolTip(newLinkLabel, linkItem.LinkToolTip)
            newLinkLabel.Font = linkFont
            newLinkLabel.Text = linkItem.LinkTitel
            newLinkLabel.Left = posLeft
            newLinkLabel.Top = posTop
            newLinkLabel.Tag = linkItem.LinkValue
            newLinkLabel.AutoSize = True
            newLinkLabel.LinkColor = Color.FromArgb(153, 180, 209)
            AddHandler newLinkLabel.Click, AddressOf DynamicLinkLabelClicked
            posLeft += 170
            If posLeft > 365 Then
                posLeft = 12
                posTop += 28
            End If
            linkNumber += 1
            If linkNumber = 22 Then
                Tools.SendMsg(Tools.GetStr("MaxLinksReached"))
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens whatever target CreateLinks stored in the clicked label's Tag.
    ''' </summary>
    Private Sub DynamicLinkLabelClicked(sender As Object, e As EventArgs)
        If TypeOf sender Is LinkLabel Then
            Tools.StartProcess(DirectCast(sender, LinkLabel).Tag.ToString())
        End If
    End Sub

    Private Sub btCopyDCLink_Click(sender As Object, e As EventArgs) Handles btCopyDCLink.Click
        Clipboard.SetText(tbDiscordLink.Text)
    End Sub

    ''' <summary>
    ''' Never returns: it waits 10 seconds, refreshes the server stats, then waits 150 seconds, so
    ''' one cycle lasts 160 seconds. Errors are logged so that the loop keeps going. Called on the
    ''' UI thread, it would freeze the form.
    ''' </summary>
    Private Sub RefreshServerInfos()
        Do
            System.Threading.Thread.Sleep(10000)
            Try
                ScumServerInfo.LoadServerStats()
            Catch ex As Exception
                Log.WriteLog(ex)
            End Try
            System.Threading.Thread.Sleep(150000)
        Loop
    End Sub

    Private Sub lblPlayers_DoubleClick(sender As Object, e As EventArgs) Handles lblPlayers.DoubleClick
        ' The browser opens only while the label text contains no "|".
        If Not lblPlayers.Text.Contains("|") Then
            StartBattlemetricsServerBrowser()
        End If
    End Sub

    Private Sub RelogWatcher(Result As Boolean)
        ' isReloged is set around the three unchecks so that their CheckedChanged handlers send no
        ' game commands. It must be cleared afterwards, or the checkboxes would stop sending
        ' commands altogether.
        isReloged = True
        chbShowFlagInfos.Checked = False
        chbShowPlayerInfos.Checked = False
        chbShowVehicleInfos.Checked = False
        isReloged = False
    End Sub

    Private Sub DroneModeWatcher(Result As Boolean)
        ' Setting Checked raises tsmiDroneMode_CheckedChanged, which stores the setting and
        ' updates the colours.
        tsmiDroneMode.Checked = Result
    End Sub

    Private Sub btClose_Click(sender As Object, e As EventArgs) Handles btClose.Click
        CloseSAM()
    End Sub

End Class
End Namespace
