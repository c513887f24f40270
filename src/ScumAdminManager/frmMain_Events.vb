' Wires the main form's controls to their actions, mostly by forwarding to helper routines
' elsewhere in the partial class. The command builder rebuilds tbCurrentCommand from the command
' selected in lsbCommands plus whichever argument control changed, then calls CheckCommandInput.
' Flag listing sends paged "#ListFlags" requests and reads each reply from the clipboard after a
' short pause. It then fills both clbFlags and the teleport drop-down menu. Several handlers write
' user choices to My.Settings, and two Boolean fields stop a second economy or log-viewer window
' from opening while the main form is hidden. Option Compare Text makes the = and InStr string
' comparisons in this file case-insensitive.
Option Compare Text

Namespace ScumAdminManager
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Path of the links file that tsmiEditLinks opens in Notepad; if no file exists at this path,
    ''' that menu item does nothing.
    ''' </summary>
    Public sLinksFilePath As String
    ''' <summary>
    ''' Folder handed to Process.Start by OpenProgramFolder, so it opens with the shell's default
    ''' handler.
    ''' </summary>
    Public sAppFolder As String
    ''' <summary>
    ''' Set True when the economy form is opened from tsmiTraderSystem; while it stays True, that
    ''' menu item does nothing.
    ''' </summary>
    Public EcoFormIsRuning As Boolean
    ''' <summary>
    ''' Set True when the log viewer is opened from tsmiLogFileViewer; while it stays True, that
    ''' menu item does nothing.
    ''' </summary>
    Public LogViewerFormIsRuning As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub tsmiSetDiscordLink_Click(sender As Object, e As EventArgs) Handles tsmiSetDiscordLink.Click
        SetDiscordLink()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only for labels it was attached to with AddHandler. The
    ''' label's Tag is passed straight to Process.Start, so Tag must hold a path or address that the
    ''' shell can open.
    ''' </summary>
    Private Sub DynamicLinkLabelClicked(sender As Object, e As EventArgs)
        If TypeOf sender Is LinkLabel Then
            Dim label As LinkLabel
            label = DirectCast(sender, LinkLabel)
            Process.Start(label.Tag)
        End If
    End Sub

    Private Sub lsbCommands_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsbCommands.SelectedIndexChanged
        ' A command is loaded only when exactly one item is selected; the delete button is enabled
        ' here and is never disabled by this handler. CheckCommandInput runs on every selection
        ' change.
        If lsbCommands.SelectedItems.Count = 1 Then
            ManageCommand(lsbCommands.SelectedItem.ToString)
            pbDeleteCommand.Enabled = True
        End If
        CheckCommandInput()
    End Sub

    Private Sub tbCommandCoord_TextChanged(sender As Object, e As EventArgs) Handles tbCommandCoord.TextChanged
        ' The command text is rebuilt from scratch each time rather than appended to. For example,
        ' command "#Cmd" with coordinates "10 20 30" gives "#Cmd 10 20 30".
        tbCurrentCommand.Text = lsbCommands.SelectedItem.ToString & " " & tbCommandCoord.Text
        CheckCommandInput()
    End Sub

    Private Sub cmbZombies_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbZombies.SelectedIndexChanged
        ' The amount is added only when tbNumber has text. For example, zombie type "Z" with
        ' number "3" gives "#Cmd Z 3", and with an empty number box it gives "#Cmd Z".
        tbCurrentCommand.Text = lsbCommands.SelectedItem.ToString & " " & cmbZombies.Text
        If tbNumber.Text <> "" Then
            tbCurrentCommand.Text = lsbCommands.SelectedItem.ToString & " " & cmbZombies.Text & " " & tbNumber.Text
        End If
        CheckCommandInput()
    End Sub

    Private Sub cmbAnimals_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAnimals.SelectedIndexChanged
        ' Same building rule as the zombie combo: "<command> <animal>", followed by " <number>"
        ' only when tbNumber is filled.
        tbCurrentCommand.Text = lsbCommands.SelectedItem.ToString & " " & cmbAnimals.Text
        If tbNumber.Text <> "" Then
            tbCurrentCommand.Text = lsbCommands.SelectedItem.ToString & " " & cmbAnimals.Text & " " & tbNumber.Text
        End If
        CheckCommandInput()
    End Sub

    Private Sub cmbBoolean_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBoolean.SelectedIndexChanged
        tbCurrentCommand.Text = lsbCommands.SelectedItem.ToString & " " & cmbBoolean.Text
        CheckCommandInput()
    End Sub

    Private Sub cmbLocation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLocation.SelectedIndexChanged
        ' GetLocation runs before tbCurrentCoord is read, so the command carries whatever
        ' coordinates that call leaves in the box.
        GetLocation()
        tbCurrentCommand.Text = lsbCommands.SelectedItem.ToString & " " & tbCurrentCoord.Text
        CheckCommandInput()
    End Sub

    Private Sub btSaveCommand_Click(sender As Object, e As EventArgs) Handles btSaveCommand.Click
        SaveCommand()
    End Sub

    Private Sub btCommandLocation_Click(sender As Object, e As EventArgs) Handles btCommandLocation.Click
        ' Setting tbCommandCoord.Text also raises tbCommandCoord_TextChanged, which builds the
        ' same command text. The next line then writes that text once more with the same value.
        tbCommandCoord.Text = SetYourLocationInLocation()
        tbCurrentCommand.Text = lsbCommands.SelectedItem.ToString & " " & tbCommandCoord.Text
        CheckCommandInput()
        ActivateMe()
    End Sub

    Private Sub btSendCurrentCommand_Click(sender As Object, e As EventArgs) Handles btSendCurrentCommand.Click
        SendCurrentCommand()
    End Sub

    Private Sub tbNumber_TextChanged(sender As Object, e As EventArgs) Handles tbNumber.TextChanged
        ' Send stays disabled unless one of the three branches below accepts the input.
        btSendCurrentCommand.Enabled = False
        ' The checks run in this order: non-numeric text first, then an enabled but empty animal
        ' choice, then an enabled but empty zombie choice. Any failure shows a message and leaves
        ' Send disabled. An empty box passes the first check because of the <> "" test.
        If Not IsNumeric(tbNumber.Text) And tbNumber.Text <> "" Then
            SendMsg(GetStr("OnlyNumbers"))
            Exit Sub
        ElseIf cmbAnimals.Enabled And cmbAnimals.Text = "" Then
            SendMsg(GetStr("AnimalFirst"))
            Exit Sub
        ElseIf cmbZombies.Enabled And cmbZombies.Text = "" Then
            SendMsg(GetStr("ZombieFirst"))
            Exit Sub
        End If
        ' With the zombie combo enabled and "Z" chosen, typing "3" gives "#Cmd Z 3" and enables
        ' Send.
        If cmbZombies.Enabled And cmbZombies.Text <> "" Then
            InsertNumberIntoCommand()
            tbCurrentCommand.Text = lsbCommands.SelectedItem.ToString & " " & cmbZombies.Text & " " & tbNumber.Text
            btSendCurrentCommand.Enabled = True
        End If
        If cmbAnimals.Enabled And cmbAnimals.Text <> "" Then
            InsertNumberIntoCommand()
            tbCurrentCommand.Text = lsbCommands.SelectedItem.ToString & " " & cmbAnimals.Text & " " & tbNumber.Text
            btSendCurrentCommand.Enabled = True
        End If
        ' When neither creature combo is enabled, the number follows the command directly; for
        ' example, "#Cmd" with "5" gives "#Cmd 5".
        If Not cmbAnimals.Enabled And Not cmbZombies.Enabled Then
            InsertNumberIntoCommand()
            tbCurrentCommand.Text = lsbCommands.SelectedItem.ToString & " " & tbNumber.Text
            btSendCurrentCommand.Enabled = True
        End If
        CheckCommandInput()
    End Sub

    Private Sub pbDeleteCommand_Click(sender As Object, e As EventArgs) Handles pbDeleteCommand.Click
        DeleteCommand()
    End Sub

    Private Sub pbVehicleInfo_Click(sender As Object, e As EventArgs) Handles pbVehicleInfo.Click
        VehicleInfos()
    End Sub

    Private Sub btRestartWarning1_Click(sender As Object, e As EventArgs) Handles btRestartWarning1.Click
        SendServerRestartWarning(False)
    End Sub

    Private Sub btChatRestartWarning_Click(sender As Object, e As EventArgs) Handles btChatRestartWarning.Click
        SendServerRestartWarning(True)
    End Sub

    Private Sub tsmiKopie_Click(sender As Object, e As EventArgs) Handles tsmiKopie.Click
        CopySelectedPlayer()
    End Sub

    Private Sub Manualtsmi_Click(sender As Object, e As EventArgs) Handles Manualtsmi.Click
        OpenManual()
    End Sub

    Private Sub Infotsmi_Click(sender As Object, e As EventArgs) Handles Infotsmi.Click
        Dim frmAppinfoInstance As New frmAppInfo
        frmAppinfoInstance.ShowDialog()
    End Sub

    Private Sub tsmiSetAlias_Click(sender As Object, e As EventArgs) Handles tsmiSetAlias.Click
        SetVehicleAlias()
    End Sub

    Private Sub tsmiUnMute_Click(sender As Object, e As EventArgs) Handles tsmiUnMute.Click
        If clbPlayers.SelectedItems.Count = 1 Then
            UnMutePlayer(CleanNameListEntry(clbPlayers.SelectedItem.ToString))
        End If
    End Sub

    Private Sub tsmiSilence_Click(sender As Object, e As EventArgs) Handles tsmiSilence.Click
        If clbPlayers.SelectedItems.Count = 1 Then
            SilencePlayer(CleanNameListEntry(clbPlayers.SelectedItem.ToString))
        End If
    End Sub

    Private Sub tsmiLoadSilencedPlayers_Click(sender As Object, e As EventArgs) Handles tsmiLoadSilencedPlayers.Click
        LoadSilencedPlayers()
    End Sub

    Private Sub pbVehicleStatistic_Click(sender As Object, e As EventArgs) Handles pbVehicleStatistic.Click
        LoadVehicleStatistic()
    End Sub

    Private Sub pbDeleteAllEntries_Click(sender As Object, e As EventArgs) Handles pbDeleteAllEntries.Click
        DeleteVehiclesFromList()
    End Sub

    Private Sub lblVehicleCount_TextChanged(sender As Object, e As EventArgs) Handles lblVehicleCount.TextChanged
        ' A change to the count label acts as the signal that the vehicle list was refreshed. An
        ' empty list disables teleporting, and any other count enables the delete-all button.
        If lsbVehicles.Items.Count = 0 Then
            btTeleportToVehicle.Enabled = False
        Else
            pbDeleteAllEntries.Enabled = True
        End If
    End Sub

    Private Sub chbAlwaysGetUserLocation_CheckedChanged(sender As Object, e As EventArgs) Handles chbAlwaysGetUserLocation.CheckedChanged
        ' The setting is saved at once, so the choice persists without any further save step.
        My.Settings.AlwaysGetPlayerLocation = chbAlwaysGetUserLocation.Checked
        My.Settings.Save()
    End Sub

    Private Sub tsmiBattlemetics_Click(sender As Object, e As EventArgs) Handles tsmiBattlemetics.Click
        ' TopMost is dropped while the browser is started and is then restored from the saved
        ' setting. The restore runs even when the setting was off.
        If My.Settings.AlwaysOnTop Then
            Me.TopMost = False
        End If
        StartBattlemetricsServerBrowser()
        Me.TopMost = My.Settings.AlwaysOnTop
    End Sub

    Private Sub tsmiServerRestartSettings_Click(sender As Object, e As EventArgs) Handles tsmiServerRestartSettings.Click
        Dim sInput As String = GetUserInput(GetStr("InsertRestartTimes"), My.Settings.ServerRestartTime)
        ' An empty answer keeps the current restart times. Otherwise the new value is stored and
        ' also shown as the menu item's tooltip.
        If sInput <> "" Then
            My.Settings.ServerRestartTime = sInput
            tsmiServerRestartSettings.ToolTipText = sInput
        End If
    End Sub

    Private Sub lblPlayers_DoubleClick(sender As Object, e As EventArgs) Handles lblPlayers.DoubleClick
        ' The browser opens on double-click only while the label text contains no "|".
        If InStr(lblPlayers.Text, "|") = 0 Then
            StartBattlemetricsServerBrowser()
        End If
    End Sub

    Private Sub tbDiscordLink_TextChanged(sender As Object, e As EventArgs) Handles tbDiscordLink.TextChanged
        ' Clearing the link box starts the same prompt as the menu item.
        If tbDiscordLink.Text = "" Then
            SetDiscordLink()
        End If
    End Sub

    Private Sub tsmiLicense_Click(sender As Object, e As EventArgs) Handles tsmiLicense.Click
        Dim frmLicenseInstance As New frmLicense
        frmLicenseInstance.ShowDialog()
    End Sub

    Private Sub tsmiTeleportToVehicle_Click(sender As Object, e As EventArgs) Handles tsmiTeleportToVehicle.Click
        GetVehicles(False)
    End Sub

    Private Sub tsmiDonation_Click(sender As Object, e As EventArgs) Handles tsmiDonation.Click
        Process.Start("https://donations.example/admin-tool")
    End Sub

    Private Sub tsmiSetChatLetter_Click(sender As Object, e As EventArgs) Handles tsmiSetChatLetter.Click
        Dim sInput As String = GetUserInput(GetStr("InsertChatLetter"), My.Settings.ChatLetter)
        ' Only a one-character answer is stored. For example, "ab" or an empty answer leaves
        ' ChatLetter unchanged.
        If sInput <> "" And Len(sInput) = 1 Then
            My.Settings.ChatLetter = sInput
            My.Settings.Save()
        End If
    End Sub

    Private Sub tsmiCheckForUpdate_Click(sender As Object, e As EventArgs) Handles tsmiCheckForUpdate.Click
        CheckUpdate(True)
    End Sub

    Private Sub tsmiEnglish_Click(sender As Object, e As EventArgs) Handles tsmiEnglish.Click
        ' Both language items call the same SetLanguage. The CheckedChanged handlers below keep
        ' the two check marks opposite.
        SetLanguage()
    End Sub

    Private Sub tsmiGerman_Click(sender As Object, e As EventArgs) Handles tsmiGerman.Click
        SetLanguage()
    End Sub

    Private Sub tsmiGerman_CheckedChanged(sender As Object, e As EventArgs) Handles tsmiGerman.CheckedChanged
        ' Unchecking German checks English, which raises English's handler. That handler sets
        ' German to False, which it already is, so the exchange stops after one round.
        If tsmiGerman.Checked = False Then tsmiEnglish.Checked = True
        If tsmiGerman.Checked = True Then tsmiEnglish.Checked = False
    End Sub

    Private Sub tsmiEnglish_CheckedChanged(sender As Object, e As EventArgs) Handles tsmiEnglish.CheckedChanged
        If tsmiEnglish.Checked = False Then tsmiGerman.Checked = True
        If tsmiEnglish.Checked = True Then tsmiGerman.Checked = False
    End Sub

    Private Sub pbDeleteSquad_Click(sender As Object, e As EventArgs) Handles pbDeleteSquad.Click
        ' For an entry such as "X (SquadID: abc)", the text after the marker is "abc)". Carriage
        ' returns are then removed and the last character is dropped, leaving "abc". An entry
        ' without the marker is used whole, with only the carriage returns removed.
        Dim sSquadName As String = lsbSquads.SelectedItem.ToString
        If InStr(sSquadName, " (SquadID: ") <> 0 Then sSquadName = Split(sSquadName, " (SquadID: ")(1)
        sSquadName = Replace(sSquadName, vbCr, "")
        ' This tests the original list entry because sSquadName no longer contains the marker
        ' after the split.
        If InStr(lsbSquads.SelectedItem.ToString, " (SquadID: ") <> 0 Then sSquadName = Strings.Left(sSquadName, sSquadName.Length - 1)
        ResetSquad(CheckSpace(sSquadName))
    End Sub

    Private Sub tsmiChangelog_Click(sender As Object, e As EventArgs) Handles tsmiChangelog.Click
        ' The change log is looked up in the application's own directory. If it is there, it is
        ' opened with the default PDF handler; if not, the user is told.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\ChangeLog.pdf") Then
            Process.Start(My.Application.Info.DirectoryPath & "\ChangeLog.pdf")
        Else
            SendMsg(GetStr("NoChangeLog"))
        End If
    End Sub

    Private Sub cbListPlayers_Click(sender As Object, e As EventArgs) Handles cbListPlayers.Click
        ' Whatever state the click event finds, the box becomes Checked if it was Unchecked and
        ' Indeterminate otherwise. So this handler never leaves it Unchecked.
        If cbListPlayers.CheckState = CheckState.Unchecked Then
            cbListPlayers.CheckState = CheckState.Checked
        Else
            cbListPlayers.CheckState = CheckState.Indeterminate
        End If
    End Sub

    Private Sub tsmiLoadMutedPlayers_Click(sender As Object, e As EventArgs) Handles tsmiLoadMutedPlayers.Click
        LoadMutedPlayers()
    End Sub

    Private Sub tbCurrentCommand_TextChanged(sender As Object, e As EventArgs) Handles tbCurrentCommand.TextChanged
        ' Saving is allowed only for text that starts with "#" and is longer than four characters.
        ' For example, "#abc" (four characters) keeps Save disabled, while "#abcd" enables it.
        If tbCurrentCommand.Text <> "" And Strings.Left(tbCurrentCommand.Text, 1) = "#" And Len(tbCurrentCommand.Text) > 4 Then
            btSaveCommand.Enabled = True
        Else
            btSaveCommand.Enabled = False
        End If
    End Sub

    Private Sub frmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then OpenManual()
    End Sub

    Private Sub tbPlayerSearch_TextChanged(sender As Object, e As EventArgs) Handles tbPlayerSearch.TextChanged
        SearchPlayerByString(tbPlayerSearch.Text)
    End Sub

    Private Sub SetFamePointsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SetFamePointsToolStripMenuItem1.Click
        If lsbSquadMembers.SelectedItems.Count = 1 Then
            SetFamePoints(CleanNameListEntry(lsbSquadMembers.SelectedItem.ToString()))
        End If
    End Sub

    Private Sub tsmiEditLinks_Click(sender As Object, e As EventArgs) Handles tsmiEditLinks.Click
        ' If no file exists at the configured path, the menu item quietly does nothing.
        If System.IO.File.Exists(sLinksFilePath) Then
            Process.Start("notepad.exe", sLinksFilePath)
        End If
    End Sub

    Private Sub pbEditor_Click(sender As Object, e As EventArgs) Handles pbEditor.Click
        OpenPackageFileInNotepad()
    End Sub

    Private Sub tsmiTraderSystem_Click(sender As Object, e As EventArgs) Handles tsmiTraderSystem.Click
        ' The economy form gets this form as its parent, and the main form is hidden while it is
        ' open. The flag blocks a second instance.
        If EcoFormIsRuning = False Then
            Dim EcoForm As New frmEcoSystem With {
                    .MyParentForm = Me
                }
            EcoForm.Show()
            Me.Hide()
            EcoFormIsRuning = True
        End If
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        If lsbSquads.Items.Count <> 0 Then LoadSquadPlayerList()
    End Sub

    Private Sub CategoryFilter(sender As Object, e As EventArgs) Handles cmbCategory.SelectedIndexChanged
        ItemFilter()
    End Sub

    Private Sub btnSpawnItem_Click(sender As Object, e As EventArgs) Handles btnSpawnItem.Click
        SpawnItem()
    End Sub

    Private Sub nudItemCount_ValueChanged(sender As Object, e As EventArgs) Handles nudItemCount.ValueChanged
        ' Keeps the item count at 1 or above. Assigning Value raises this event once more, and
        ' that second pass makes no change.
        If nudItemCount.Value <= 0 Then
            nudItemCount.Value = 1
        End If
    End Sub

    Private Sub cmbItems_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbItems.SelectedIndexChanged
        ' Spawning is possible only while an item name is shown in the combo.
        btnSpawnItem.Enabled = cmbItems.Text <> ""
    End Sub

    Private Sub tbItemFilter_TextChanged(sender As Object, e As EventArgs) Handles tbItemFilter.TextChanged
        ItemFilter()
    End Sub

    Private Sub chbShowFlagInfos_CheckStateChanged(sender As Object, e As EventArgs) Handles chbShowFlagInfos.CheckStateChanged
        ' Checking and unchecking send two different commands; SendToScum's Boolean result is
        ' ignored here.
        If chbShowFlagInfos.Checked Then
            SendToScum("#ShowFlagInfo true", False, True)
        Else
            SendToScum("#ShowFlagLocations false", False, True)
        End If
    End Sub

    Private Sub chbShowVehicleInfos_CheckedChanged(sender As Object, e As EventArgs) Handles chbShowVehicleInfos.CheckedChanged
        If chbShowVehicleInfos.Checked Then
            SendToScum("#ShowVehicleInfo true", False, True)
        Else
            SendToScum("#ShowVehicleLocations false", False, True)
        End If
    End Sub

    Private Sub tsmiRadius10_Click(sender As Object, e As EventArgs) Handles tsmiRadius10.Click
        ' Each fixed-radius menu item passes its radius as text; the user-defined item below
        ' passes the stored value.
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

    Private Sub tsmiUserDefinedRadius_Click(sender As Object, e As EventArgs) Handles tsmiUserDefinedRadius.Click
        Dim dlg As New frmInput
        dlg.lblPrompt.Text = GetStr("RadiusSize")
        ' The dialog opens with the last saved radius already filled in.
        dlg.tbInput.Text = My.Settings.Radius.ToString
        If dlg.ShowDialog() = DialogResult.OK Then
            Dim sInput As String = dlg.tbInput.Text
            ' A value containing "." or "," has the dot turned into a comma and is then converted
            ' with CLng and Math.Round before storing. A whole number such as "75" passes through
            ' unchanged, is saved, and is used as the radius.
            If IsNumeric(sInput) = True Then
                If InStr(sInput, ".") <> 0 Then sInput = Replace(sInput, ".", ",")
                If InStr(sInput, ",") <> 0 Then sInput = Math.Round(CDec(CLng(sInput)), 0)
                My.Settings.Radius = sInput
                My.Settings.Save()
                DestroyPuppetCommandSender(sInput)
            Else
                Dim dialoginstance As New frmMsgBox()
                frmMsgBox.Prompt.Text = GetStr("OnlyNumbers")
                frmMsgBox.ShowDialog()
                Exit Sub
            End If
        Else
            ' Cancelling the dialog leaves the saved radius untouched and sends nothing.
            Exit Sub
        End If
    End Sub

    Private Sub btGetFlags_Click(sender As Object, e As EventArgs) Handles btGetFlags.Click
        GetFlagInfos(1)
    End Sub

    ''' <summary>
    ''' The parameter is first the page to request and is then overwritten with the total page count
    ''' read from the first reply. The count label shows "000" while loading, and the list and
    ''' teleport menu are emptied before any request is sent.
    ''' </summary>
    Private Sub GetFlagInfos(Optional NumberOfPages As Integer = 1)
        Dim lInput As String = ""
        If NumberOfPages = 1 Then clbFlags.Items.Clear()
        lblFlagCount.Text = "000"
        tsmiTeleportToFlag.DropDownItems.Clear()
        clbFlags.Items.Clear()
        If SendToScum("#ListFlags " & NumberOfPages & " True", False, True) Then

            ' Each reply is read from the clipboard, so the 300 ms pause gives the reply time to
            ' arrive before it is read.
            Threading.Thread.Sleep(300)
            ' The flag store is created on first use and reused by later refreshes.
            If CurrentFlagInfos Is Nothing Then CurrentFlagInfos = New clsData.FlagInfos()

            lInput = Clipboard.GetText()
            NumberOfPages = GetNumberOfPages(lInput)

            ' An empty clipboard gives zero pages and leaves early, so the count label stays at
            ' "000".
            If NumberOfPages = 0 Then Exit Sub

            If NumberOfPages > 1 Then
                ' Pages 2 to N are requested one at a time and joined with line feeds. For
                ' example, a first reply of "Page 1/3" leads to requests for pages 2 and 3, and
                ' any page whose clipboard read comes back empty is skipped.
                For i As Integer = 2 To NumberOfPages
                    SendToScum("#ListFlags " & i & " True", False, True)
                    Threading.Thread.Sleep(300)
                    If Clipboard.GetText <> "" Then
                        lInput = lInput & vbLf & Clipboard.GetText()
                    End If
                Next
            End If

            CurrentFlagInfos.LoadFlagInfos(lInput)
            tsmiTeleportToFlag.DropDownItems.Clear()
            For Each FlagItem As clsData.FlagInfo In CurrentFlagInfos.Flags

                ' Each flag is shown as "SteamID | Owner | FlagId | FlagLocation" with line feeds
                ' removed. TeleportToFlag depends on the location being the last " | " field.
                lInput = Replace(FlagItem.SteamID & " | " & FlagItem.Owner & " | " & FlagItem.FlagId & " | " & FlagItem.FlagLocation, vbLf, "")
                clbFlags.Items.Add(lInput)
                tsmiTeleportToFlag.DropDownItems.Add(lInput)


                ' Index Count - 1 is the menu item just added, so the styling and click handler go
                ' only to that new item.
                tsmiTeleportToFlag.DropDownItems(tsmiTeleportToFlag.DropDownItems.Count - 1).BackColor = Color.Black
                tsmiTeleportToFlag.DropDownItems(tsmiTeleportToFlag.DropDownItems.Count - 1).ForeColor = Color.White

                ' The menu is cleared before every rebuild, so click handlers are attached only to
                ' the freshly created items.
                AddHandler tsmiTeleportToFlag.DropDownItems(tsmiTeleportToFlag.DropDownItems.Count - 1).Click, AddressOf DropDownItemTeleportToFlagClicked
            Next

            ActivateMe()
        End If
        ' After a successful load this shows the number of listed flags; if the send failed, the
        ' list is empty and it shows 0.
        lblFlagCount.Text = clbFlags.Items.Count
    End Sub

    ''' <summary>
    ''' Reads the page count from the first line of the reply. For example, "Page 1/4" becomes "4",
    ''' which gives 4. A first line that is not numeric after the replacement gives 1, and empty
    ''' input gives 0, which tells the caller to stop.
    ''' </summary>
    Private Function GetNumberOfPages(FlagInfoString As String) As Integer
        If FlagInfoString <> "" Then
            Dim lineOne As String = Split(FlagInfoString, vbLf)(0)
            lineOne = Replace(lineOne, "Page 1/", "")
            If IsNumeric(lineOne) Then
                GetNumberOfPages = CInt(lineOne)
            Else
                GetNumberOfPages = 1
            End If
        Else
            GetNumberOfPages = 0
        End If
    End Function

    Private Sub TeleportToToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TeleportToToolStripMenuItem.Click
        TeleportToFlag()
    End Sub

    Private Sub TeleportToFlag()
        Dim sFlag As String
        If clbFlags.SelectedItems.Count = 1 Then
            If InStr(clbFlags.SelectedItem.ToString, " | ") <> 0 Then
                ' Takes the last " | " field of the selected entry, the location. For example, "A
                ' | B | C | D" sends "#Teleport D", and the form is reactivated only if the send
                ' reports success.
                sFlag = Split(clbFlags.SelectedItem.ToString, " | ")(UBound(Split(clbFlags.SelectedItem.ToString, " | ")))
                If SendToScum("#Teleport " & sFlag, False, True) = True Then
                    ActivateMe()
                End If
            End If
        End If
    End Sub

    Private Sub clbFlags_SelectedIndexChanged(sender As Object, e As EventArgs) Handles clbFlags.SelectedIndexChanged
        ' The context menu, copy item, menu teleport and button teleport are enabled together, and
        ' only for exactly one selected flag.
        If clbFlags.SelectedItems.Count = 1 Then
            clbFlags.ContextMenuStrip.Enabled = True
            tsmiCopyFlagInfo.Enabled = True
            TeleportToToolStripMenuItem.Enabled = True
            btTeleportToFlag.Enabled = True
        Else
            clbFlags.ContextMenuStrip.Enabled = False
            tsmiCopyFlagInfo.Enabled = False
            TeleportToToolStripMenuItem.Enabled = False
            btTeleportToFlag.Enabled = False
        End If
    End Sub


    Private Sub tsmiProgramFolder_Click(sender As Object, e As EventArgs) Handles tsmiProgramFolder.Click
        OpenProgramFolder()
    End Sub

    Private Sub OpenProgramFolder()
        Process.Start(sAppFolder)
    End Sub

    Private Sub chbShowPlayerInfos_CheckedChanged(sender As Object, e As EventArgs) Handles chbShowPlayerInfos.CheckedChanged


        ' Only Checked and Unchecked send a command; the Indeterminate state sends nothing.
        If chbShowPlayerInfos.CheckState = CheckState.Checked Then
            SendToScum("#ShowOtherPlayerInfo true", False, True)
        ElseIf chbShowPlayerInfos.CheckState = CheckState.Unchecked Then
            chbShowPlayerInfos.Checked = False
            SendToScum("#ShowOtherPlayerLocations false", False, True)
        End If

    End Sub

    Private Sub tsmiCopyFlagInfo_Click(sender As Object, e As EventArgs) Handles tsmiCopyFlagInfo.Click
        If clbFlags.SelectedItems.Count = 1 Then
            ' Copies the whole displayed flag entry, all four " | " fields included.
            Clipboard.SetText(clbFlags.SelectedItem.ToString)
        End If
    End Sub

    Private Sub tsmiVehicleCopy_Click(sender As Object, e As EventArgs) Handles tsmiVehicleCopy.Click
        If lsbVehicles.SelectedItems.Count = 1 Then
            Clipboard.SetText(lsbVehicles.SelectedItem.ToString)
        End If
    End Sub


    Private Sub tsmiSetBankAmount_Click(sender As Object, e As EventArgs) Handles tsmiSetBankAmount.Click
        SetBankAmount(CleanNameListEntry(clbPlayers.SelectedItem.ToString))
    End Sub

    Private Sub tsmiSetGoldAmount_Click(sender As Object, e As EventArgs) Handles tsmiSetGoldAmount.Click
        SetGoldAmount(CleanNameListEntry(clbPlayers.SelectedItem.ToString))
    End Sub

    Private Sub cmbPlayer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPlayer.SelectedIndexChanged

        If tbNumber.Text <> "" Then
            ' The number comes before the player name here. For example, "100" and player "P1"
            ' give "#Cmd 100 P1".
            tbCurrentCommand.Text = lsbCommands.SelectedItem.ToString & " " & tbNumber.Text & " " & CleanNameListEntry(cmbPlayer.Text)
        End If

        ' If a player is picked before the required number, the selection is reset to -1. That
        ' reset raises this event again, which skips this guard because the index is -1 and goes
        ' on to CheckCommandInput.
        If tbNumber.Enabled And tbNumber.Text = "" And cmbPlayer.SelectedIndex <> -1 Then
            SendMsg(GetStr("NumberFirst"))
            cmbPlayer.SelectedIndex = -1
            Exit Sub
        End If
        CheckCommandInput()
    End Sub

    Private Sub tsmiChangeGoldInventory_Click(sender As Object, e As EventArgs) Handles tsmiChangeGoldInventory.Click
        ChangeGoldAmount(CleanNameListEntry(clbPlayers.SelectedItem.ToString))
    End Sub

    Private Sub tsmiChangeBankBalance_Click(sender As Object, e As EventArgs) Handles tsmiChangeBankBalance.Click
        ChangeBankAmount(CleanNameListEntry(clbPlayers.SelectedItem.ToString))
    End Sub

    Private Sub btTeleportToFlag_Click(sender As Object, e As EventArgs) Handles btTeleportToFlag.Click
        TeleportToFlag()
    End Sub

    Private Sub tsmiSearchVehicle_Click(sender As Object, e As EventArgs) Handles tsmiSearchVehicle.Click
        StartVehicleSearch()
    End Sub

    Private Sub tsmiResetSearchVehicle_Click(sender As Object, e As EventArgs) Handles tsmiResetSearchVehicle.Click
        ' Reloads the vehicle list with an empty search string, which clears the search.
        LoadVehicles(False, "")
    End Sub

    Private Sub tsmiLogFileViewer_Click(sender As Object, e As EventArgs) Handles tsmiLogFileViewer.Click
        ' Same pattern as the economy form: the log viewer gets this form as its parent, the main
        ' form hides, and the flag blocks a second viewer.
        If LogViewerFormIsRuning = False Then
            Dim LogViewer As New frmLogFileViewer With {
                .MyParentForm = Me
            }
            LogViewer.Show()
            Me.Hide()
            LogViewerFormIsRuning = True
        End If
    End Sub

End Class
End Namespace
