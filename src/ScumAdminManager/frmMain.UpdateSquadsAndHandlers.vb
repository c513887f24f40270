Option Compare Text

Imports System.IO
Imports System.Net
Imports Newtonsoft.Json
Imports System.IO.Compression
Imports System.Runtime.InteropServices
Imports System.Threading

Namespace ScumAdminManager
Partial Public Class frmMain
    Inherits Form

    Private Sub OpenManual()
        Dim sManuelFile As String = "ScumAdminManager_Manuel_" & My.Settings.Language & ".pdf"
        If File.Exists(sAppFolder & "\" & sManuelFile) = True Then
            Process.Start(sAppFolder & "\" & sManuelFile)
        Else
            sManuelFile = "ScumAdminManager_Manuel_en.pdf"
            If File.Exists(sAppFolder & "\" & sManuelFile) = True Then
                Process.Start(sAppFolder & "\" & sManuelFile)
            Else
                SendMsg(GetStr("DocumentationNotFound"))
            End If
        End If
    End Sub

    Private Sub SetVehicleAlias()
        If lsbVehicles.SelectedItems.Count = 1 Or lsbVehicles.Items.Count = 1 Then
            Dim sVehicleID As String = Split(If(lsbVehicles.SelectedItem, lsbVehicles.Items(0)).ToString(), " | ")(0)

            Dim sAlias As String = GetUserInput(GetStr("InsertVehicleAlias"), "")
            If sAlias <> "" And sVehicleID <> "" Then
                If SendToScum("#RenameVehicle " & sVehicleID & " " & sAlias, False, True) Then
                    CType(colVehicles(sVehicleID), clsData.Vehicle).VehicleAlias = sAlias
                End If
            End If
        End If

        ActivateMe()
    End Sub

    Private Sub VehicleInfos()
        Dim VehicleInfo As New frmVehicleInfo

        If lsbVehicles.SelectedItems.Count = 1 Or lsbVehicles.Items.Count = 1 Then
            Dim sVehicleID As String = Split(If(lsbVehicles.SelectedItem, lsbVehicles.Items(0)).ToString(), " | ")(0)
            Dim Vehicle As clsData.Vehicle
            For I = 1 To colVehicles.Count
                Vehicle = colVehicles(I)
                If Vehicle.ID = sVehicleID Then
                    Vehicle = colVehicles(I)
                    VehicleInfo.lblVehicleID.Text = GetStr("VehicleInfos")
                    VehicleInfo.tbVehicleID.Text = Vehicle.ID
                    VehicleInfo.tbVehicleName.Text = Vehicle.VehicleTypeName
                    VehicleInfo.tbSpawnDate.Text = Vehicle.SpawnDate
                    VehicleInfo.tbCoordinates.Text = Vehicle.Coordinates
                    VehicleInfo.tbVehicleAlias.Text = Vehicle.VehicleAlias

                    VehicleInfo.ShowDialog()

                    Exit For
                End If
            Next
        End If

    End Sub

    Private Sub LoadMutedPlayers()
        Dim sMutelist As String = MutedPlayers()
        If sMutelist <> "" Then
            Dim sMutedPlayer As Array = Split(sMutelist, vbLf)
            If UBound(sMutedPlayer) <> 0 Then
                For i = 0 To UBound(sMutedPlayer)
                    Dim player As New clsData.Player(sMutedPlayer(i))

                    Dim sText As String = player.SteamID & " | " & player.SteamName & "| " & player.CharName
                    WriteLog("Silenced", sMuteLogFilePath, sText)
                Next

                LoadLog(sMuteLogFileName, tsmiUnMute)
            End If
        End If
    End Sub

    Private Function MutedPlayers() As String
        If SendToScum("#ListMutedPlayers true", False, True) Then
            Thread.Sleep(600)
            MutedPlayers = Clipboard.GetText
        Else
            MutedPlayers = ""
        End If

    End Function

    Private Sub CheckLocationInput()
        If tbLocationCoord.Text <> "" And tbLocationName.Text <> "" Then
            btSave.Enabled = True
        Else
            btSave.Enabled = False
        End If
    End Sub

    Private Sub OpenPackageFileInNotepad()
        Dim sPackageFile As String = sPackageFolder & "\" & cmbPackages.Text & ".pack"
        If File.Exists(sPackageFile) Then
            Process.Start("notepad.exe", sPackageFile)
        End If
    End Sub

    Private Sub StartUpdate()
        Try
            Dim request As WebRequest = WebRequest.Create("https://updates.example/SAM/Setup_ScumAdminManager.exe")
            request.Method = "GET"

            Dim sZipPath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\temp\Setup_ScumAdminManager.exe"

            If File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\temp\ScumAdminManager.exe") Then
                File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\temp\ScumAdminManager.exe")
            End If

            If File.Exists(sZipPath) Then
                File.Delete(sZipPath)
            End If
            Using response = request.GetResponse()
                Using responseStream = response.GetResponseStream()
                    Using fileStream = New FileStream(sZipPath, FileMode.Create)
                        Dim buffer As Byte() = New Byte(1023) {}
                        While True
                            Dim bytesRead = responseStream.Read(buffer, 0, buffer.Length)
                            If bytesRead = 0 Then
                                Exit While
                            End If
                            fileStream.Write(buffer, 0, bytesRead)
                        End While
                    End Using
                End Using
            End Using
            If File.Exists(sZipPath) Then
                Process.Start(sZipPath)
                End
            End If
        Catch ex As Exception
            SendMsg(GetStr("ErrorLoadingUpdate"))
        End Try
    End Sub

    Private Sub CheckUpdate(Optional MessageNoUpdateAvailable As Boolean = True)
        If CheckNewProgramVersion(MessageNoUpdateAvailable) Then
            If AskUser(GetStr("UpdateExist")) = True Then
                StartUpdate()
            End If
        Else
            If MessageNoUpdateAvailable Then
                SendMsg(GetStr("UpdateNotExist"))
            End If

        End If
    End Sub

    Private Function CheckNewProgramVersion(Optional NoMessage As Boolean = True) As Boolean
        Try
            Dim sCurrentVersion As String
            Dim request As WebRequest = WebRequest.Create("http://updates.example/SAM/version.txt")
            request.Method = "GET"

            Dim sZipPath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\temp\version.txt"

            Using response = request.GetResponse()
                Using responseStream = response.GetResponseStream()
                    Using fileStream = New FileStream(sZipPath, FileMode.Create)
                        Dim buffer As Byte() = New Byte(1023) {}
                        While True
                            Dim bytesRead = responseStream.Read(buffer, 0, buffer.Length)
                            If bytesRead = 0 Then
                                Exit While
                            End If
                            fileStream.Write(buffer, 0, bytesRead)
                        End While
                    End Using
                End Using
            End Using
            Dim sr As StreamReader = File.OpenText(sZipPath)
            sCurrentVersion = sr.ReadLine()
            sr.Close()

            If File.Exists(sZipPath) Then
                File.Delete(sZipPath)
            End If

            CheckNewProgramVersion = New Version(Trim(sCurrentVersion)) > New Version(Trim(sVersion))


        Catch ex As Exception
            If NoMessage Then SendMsg(GetStr("ErrorLoadingUpdateInfos"))
            CheckNewProgramVersion = False

        End Try
    End Function

    Private Sub CheckAnnouncementInput()
        If tbAnnouncementName.Text <> "" And tbAnnouncementText.Text <> "" Then
            btAnnouncementSave.Enabled = True
        Else
            btAnnouncementSave.Enabled = False
        End If
    End Sub

    Private Function AskUser(ByVal sPrompt As String) As Boolean
        Dim VarQuestion As New frmQuestion

        VarQuestion.Prompt.Text = sPrompt

        If VarQuestion.ShowDialog(Me) = DialogResult.OK Then
            AskUser = True
        Else
            AskUser = False
        End If
    End Function

#Region "Inputbox - GetUserInput"
    Public Function GetUserInput(ByVal sPrompt As String, ByVal sDefault As String) As String
        Dim VarInput As New frmInput

        VarInput.lblPrompt.Text = sPrompt
        VarInput.tbInput.Text = sDefault

        If VarInput.ShowDialog() = DialogResult.OK Then
            GetUserInput = VarInput.tbInput.Text
        Else
            GetUserInput = ""
        End If
    End Function
#End Region

#Region "Discordlink eintragen"

    Private Sub SetDiscordLink()
        Dim sDiscordLink As String = GetUserInput(GetStr("InsertDiscordLink"), My.Settings.DiscordLink)

        If sDiscordLink <> "" And Strings.Left(sDiscordLink, 15) = "https://discord" Then
            tbDiscordLink.Text = sDiscordLink
            My.Settings.DiscordLink = sDiscordLink
            My.Settings.Save()
        End If
    End Sub
#End Region

    Private Sub GetSquadMember()
        Dim SquadObj As clsData.Squad
        Dim SquadMember As clsData.SquadMember

        If lsbSquads.SelectedItem Is Nothing Then Exit Sub
        SquadObj = colSquads(lsbSquads.SelectedItem.ToString())

        lsbSquadMembers.Items.Clear()
        Dim memberCount As Integer = SquadObj.Members.Count

        For i = 1 To memberCount
            SquadMember = SquadObj.Members(i)

            lsbSquadMembers.Items.Add(SquadMember.SteamID & " | " & SquadMember.SteamName & " | " & SquadMember.CharName & " | " & GetStr("Rank") & SquadMember.SquadRank)
        Next

        lblSquadMemberCount.Text = CStr(lsbSquadMembers.Items.Count)
    End Sub

    Private Function CheckSpace(ByVal svalue As String) As String
        If InStr(Trim(svalue), " ") <> 0 Then
            svalue = """" & svalue & """"
        End If
        CheckSpace = svalue
    End Function

    Private Sub ResetSquad(ByVal sValue As String)
        If AskUser(GetStr("AskDeleteSquad") & vbCrLf & GetStr("SquadToDelete") & sValue) = True Then
            If SendToScum("#ResetSquadInfo " & sValue, False, False) Then
                GetSquads()
            End If
        End If
    End Sub

    Private Sub SendCurrentCommand()
        Dim iAmountToSpawn As Integer
        Dim sCmdToSpaen As String
        If InStr(tbCurrentCommand.Text, ",") <> 0 Then
            sCmdToSpaen = Split(tbCurrentCommand.Text, ",")(0)

        Else
            sCmdToSpaen = tbCurrentCommand.Text

        End If
        If Strings.Left(LCase(sCmdToSpaen), 6) = "#spawn" Then
            If InStr(sCmdToSpaen, " ") <> 0 AndAlso Integer.TryParse(Split(sCmdToSpaen, " ")(UBound(Split(sCmdToSpaen, " "))), iAmountToSpawn) Then
                sCmdToSpaen = Strings.Left(sCmdToSpaen, Len(sCmdToSpaen) - Len(CStr(iAmountToSpawn)) - 1)

                If iAmountToSpawn > 10 Then
                    For i As Integer = 1 To iAmountToSpawn \ 10
                        SendToScum(sCmdToSpaen & " 10", False, True)
                    Next
                    If iAmountToSpawn Mod 10 <> 0 Then
                        SendToScum(sCmdToSpaen & " " & CStr(iAmountToSpawn Mod 10), False, True)
                    End If
                Else
                    SendToScum(sCmdToSpaen & " " & CStr(iAmountToSpawn), False, True)
                End If

            Else
                SendToScum(sCmdToSpaen, False, True)
            End If
        Else
            SendToScum(sCmdToSpaen, False, True)
        End If

        ActivateMe()
    End Sub

    Private Sub btTeleport_Click(sender As Object, e As EventArgs) Handles btTeleport.Click
        Teleport()
    End Sub

    Private Sub tbLocationName_TextChanged(sender As Object, e As EventArgs) Handles tbLocationName.TextChanged
        CheckLocationInput()
    End Sub

    Private Sub tbLocationCoord_TextChanged(sender As Object, e As EventArgs) Handles tbLocationCoord.TextChanged
        CheckLocationInput()
    End Sub

    Private Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        SaveLocation()
    End Sub

    Private Sub cmbAnnouncement_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAnnouncement.SelectedIndexChanged
        If cmbAnnouncement.Text <> "" Then
            btAnnounce.Enabled = True
            pbDeleteAnnouncement.Enabled = True
            btSendToChat.Enabled = True
        Else
            btAnnounce.Enabled = False
            pbDeleteAnnouncement.Enabled = False
            btSendToChat.Enabled = False
        End If

        LoadAnnouncement()
    End Sub

    Private Sub btAnnouncementSave_Click(sender As Object, e As EventArgs) Handles btAnnouncementSave.Click
        SaveAnnouncement()
    End Sub


    Private Sub btAnnounce_Click(sender As Object, e As EventArgs) Handles btAnnounce.Click
        SetAnnounce()
    End Sub

    Private Sub btServerRestartWarning_Click(sender As Object, e As EventArgs) Handles btServerRestartWarning.Click
        SendServerRestartWarning(False)
    End Sub

    Private Sub tbCurrentCoord_TextChanged(sender As Object, e As EventArgs) Handles tbCurrentCoord.TextChanged
        If tbCurrentCoord.Text <> "" Then
            btCopyCurrentCoord.Enabled = True
        Else
            btCopyCurrentCoord.Enabled = False
        End If
    End Sub

    Private Sub btCopyCurrentCoord_Click(sender As Object, e As EventArgs) Handles btCopyCurrentCoord.Click
        Clipboard.SetText(tbCurrentCoord.Text)
    End Sub

    Private Sub cmbVehicleFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVehicleFilter.SelectedIndexChanged
        LoadVehicles(False, "")
    End Sub

    Private Sub btTeleportToMe_Click(sender As Object, e As EventArgs) Handles btTeleportToMe.Click
        TeleportToMe()
    End Sub

    Private Sub btGetVehicles_Click(sender As Object, e As EventArgs) Handles btGetVehicles.Click
        GetVehicles(chbAlwaysGetUserLocation.Checked)
    End Sub

    Private Sub btGetPlayers_Click(sender As Object, e As EventArgs) Handles btGetPlayers.Click
        GetPlayers()
    End Sub

    Private Sub btTeleportToVehicle_Click(sender As Object, e As EventArgs) Handles btTeleportToVehicle.Click
        TeleportToVehicle()
    End Sub

    Private Sub lsbVehicles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsbVehicles.SelectedIndexChanged
        If lsbVehicles.SelectedItems.Count = 1 Then
            lsbVehicles.ContextMenuStrip.Enabled = True
            btTeleportToVehicle.Enabled = True
            ToolTip1.SetToolTip(lsbVehicles, lsbVehicles.SelectedItem.ToString())
        Else
            pbVehicleStatistic.Enabled = False
            lsbVehicles.ContextMenuStrip.Enabled = False

            ToolTip1.SetToolTip(lsbVehicles, "")
        End If
    End Sub

    Private Sub clbPlayers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles clbPlayers.SelectedIndexChanged
        If clbPlayers.SelectedItems.Count = 1 Then
            clbPlayers.ContextMenuStrip.Enabled = True
            btTeleportTo.Enabled = True
            ToolTip1.SetToolTip(clbPlayers, clbPlayers.SelectedItem.ToString())
        Else
            clbPlayers.ContextMenuStrip.Enabled = False
            btTeleportTo.Enabled = False
        End If

        Dim iSelected As Integer = clbPlayers.CheckedItems.Count

        If iSelected = 0 Then
            If clbPlayers.SelectedItems.Count = 1 Then
                btTeleportToMe.Enabled = True
            Else
                btTeleportToMe.Enabled = False
            End If
        Else
            btTeleportToMe.Enabled = True
        End If
    End Sub

    Private Sub btCopyDCLink_Click(sender As Object, e As EventArgs) Handles btCopyDCLink.Click
        Clipboard.SetText(tbDiscordLink.Text)
    End Sub

    Private Sub tbAnnouncementName_TextChanged(sender As Object, e As EventArgs) Handles tbAnnouncementName.TextChanged
        CheckAnnouncementInput()
    End Sub

    Private Sub tbAnnouncementText_TextChanged(sender As Object, e As EventArgs) Handles tbAnnouncementText.TextChanged
        CheckAnnouncementInput()
    End Sub

    Private Sub AlwaysOnTopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmAoT.Click
        My.Settings.AlwaysOnTop = tsmAoT.Checked
        My.Settings.Save()
        Me.TopMost = tsmAoT.Checked
    End Sub

    Private Sub CloseSAM()
        Me.ServerInfoThread.Abort()

        My.Settings.GodeMode = cbGodMode.CheckState
        My.Settings.PlayerNames = cbPlayerNames.CheckState
        My.Settings.PlayerOnMap = cbPlayerOnMap.CheckState
        My.Settings.ListPlayers = cbListPlayers.CheckState
        My.Settings.Save()

        Me.UserConfig.Save()
        UserConfig = Nothing

        Me.Close()
    End Sub

    Private Sub btExit_Click(sender As Object, e As EventArgs) Handles btExit.Click
        CloseSAM()
    End Sub

    Private Sub btSet_Click(sender As Object, e As EventArgs) Handles btSet.Click
        SetAdminCommands()
    End Sub

    Private Sub btTeleportTo_Click(sender As Object, e As EventArgs) Handles btTeleportTo.Click
        TeleportTo()
    End Sub

    Private Sub tsmiYourCharacter_Click(sender As Object, e As EventArgs) Handles tsmiYourCharacter.Click
        SetCurrentSteamInfos()
    End Sub

    Private Sub btGetSquads_Click(sender As Object, e As EventArgs) Handles btGetSquads.Click
        GetSquads()
    End Sub

    Private Sub lsbSquads_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsbSquads.SelectedIndexChanged
        GetSquadMember()

        If lsbSquads.SelectedItems.Count = 1 Then
            ToolTip1.SetToolTip(lsbSquads, lsbSquads.SelectedItem.ToString())
        End If
    End Sub

    Private Sub tbLocationName_KeyDown(sender As Object, e As KeyEventArgs) Handles tbLocationName.KeyDown
        If tbLocationCoord.Text <> "" AndAlso e.KeyCode = Keys.Enter Then
            SaveLocation()
        End If
    End Sub

    Private Sub tbAnnouncementName_KeyDown(sender As Object, e As KeyEventArgs) Handles tbAnnouncementName.KeyDown
        If tbAnnouncementName.Text <> "" AndAlso e.KeyCode = Keys.Enter Then
            SaveAnnouncement()
        End If
    End Sub

    Private Sub pbPlayerInfo_Click(sender As Object, e As EventArgs) Handles pbPlayerInfo.Click
        If clbPlayers.SelectedItems.Count = 1 Then
            GetPlayerInfo(CleanNameListEntry(clbPlayers.SelectedItem.ToString), New frmPlayerInfo, True)
        End If
    End Sub

    Private Sub pbDeleteLocation_Click(sender As Object, e As EventArgs) Handles pbDeleteLocation.Click
        DeleteLocation()
    End Sub

    Private Sub pbDeleteAnnouncement_Click(sender As Object, e As EventArgs) Handles pbDeleteAnnouncement.Click
        DeleteAnnouncement()
    End Sub

    Private Sub pbDeleteVehicle_Click(sender As Object, e As EventArgs) Handles pbDeleteVehicle.Click
        DeleteVehicle()
    End Sub

    Private Sub tbLocationCoord_KeyDown(sender As Object, e As KeyEventArgs) Handles tbLocationCoord.KeyDown
        If tbLocationCoord.Text <> "" AndAlso e.KeyCode = Keys.Enter Then
            SaveLocation()
        End If
    End Sub

    Private Sub cmbLocations_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbLocations.KeyDown
        If cmbLocations.Text <> "" AndAlso e.KeyCode = Keys.Enter Then
            Teleport()
        End If
    End Sub

    Private Sub tsmiInfo_Click(sender As Object, e As EventArgs) Handles tsmiInfo.Click
        If clbPlayers.SelectedItems.Count = 1 Then
            Dim PlayerInfoView As New frmPlayerInfo

            GetPlayerInfo(CleanNameListEntry(clbPlayers.SelectedItem.ToString), PlayerInfoView, True)
        End If
    End Sub

    Private Sub tsmiKick_Click(sender As Object, e As EventArgs) Handles tsmiKick.Click
        If clbPlayers.SelectedItems.Count = 1 Then
            KickPlayer(CleanNameListEntry(clbPlayers.SelectedItem.ToString))
        End If
    End Sub

    Private Sub tsmiBan_Click(sender As Object, e As EventArgs) Handles tsmiBan.Click
        If clbPlayers.SelectedItems.Count = 1 Then
            BanPlayer(CleanNameListEntry(clbPlayers.SelectedItem.ToString), clbPlayers.SelectedItem.ToString)
        End If
    End Sub

    Private Sub tsmiMute_Click(sender As Object, e As EventArgs) Handles tsmiMute.Click
        If clbPlayers.SelectedItems.Count = 1 Then
            MutePlayer(CleanNameListEntry(clbPlayers.SelectedItem.ToString))
        End If
    End Sub

    Private Sub obSquadMemberInfo_Click(sender As Object, e As EventArgs) Handles obSquadMemberInfo.Click
        If lsbSquadMembers.SelectedItems.Count = 1 Then
            GetPlayerInfoFromSquadList()
        End If
    End Sub

    Private Sub msiSquadInfo_Click(sender As Object, e As EventArgs) Handles msiSquadInfo.Click
        If lsbSquadMembers.SelectedItems.Count = 1 Then
            GetPlayerInfoFromSquadList()
        End If
    End Sub

    Private Sub lsbSquadMembers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsbSquadMembers.SelectedIndexChanged
        If lsbSquadMembers.SelectedItems.Count = 1 Then
            lsbSquadMembers.ContextMenuStrip.Enabled = True

            ToolTip1.SetToolTip(lsbSquadMembers, lsbSquadMembers.SelectedItem.ToString())
        End If
    End Sub

    Private Sub tmsiSquadListBan_Click(sender As Object, e As EventArgs) Handles tmsiSquadListBan.Click
        If lsbSquadMembers.SelectedItems.Count = 1 Then
            BanPlayer(CleanNameListEntry(lsbSquadMembers.SelectedItem.ToString), lsbSquadMembers.SelectedItem.ToString)
        End If
    End Sub

    Private Sub SetFamePointsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetFamePointsToolStripMenuItem.Click
        If clbPlayers.SelectedItems.Count = 1 Then
            SetFamePoints(CleanNameListEntry(clbPlayers.SelectedItem.ToString()))
        End If
    End Sub

    Private Sub btSpawn_Click(sender As Object, e As EventArgs) Handles btSpawn.Click
        If cmbPackages.Text <> "" Then
            SpawnPackage()
        End If
    End Sub

    Private Sub cmbPackages_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPackages.SelectedIndexChanged
        ManagePackageButtons()
        If cmbPackages.Text <> "" Then
            LoadPackageContent()
            pbEditor.Enabled = True
        Else
            pbEditor.Enabled = False
        End If
    End Sub

    Private Sub tbPackageName_TextChanged(sender As Object, e As EventArgs) Handles tbPackageName.TextChanged
        ManagePackageButtons()
    End Sub

    Private Sub btSavePackage_Click(sender As Object, e As EventArgs) Handles btSavePackage.Click
        SavePackage()
    End Sub

    Private Sub pbDeletePackage_Click(sender As Object, e As EventArgs) Handles pbDeletePackage.Click
        DeletePackage()
    End Sub

    Private Sub tbPackageContent_TextChanged(sender As Object, e As EventArgs) Handles tbPackageContent.TextChanged
        ManagePackageButtons()
    End Sub

    Private Sub pbClear_Click(sender As Object, e As EventArgs) Handles pbClear.Click
        tbPackageContent.Text = ""
        tbPackageName.Text = ""
    End Sub

    Private Sub tsmiHaendlerExcel_Click(sender As Object, e As EventArgs) Handles tsmiHaendlerExcel.Click
        ManageHaendlerExcelPath(True)
    End Sub

    Private Sub tsmiHaendlerExcelPath_Click(sender As Object, e As EventArgs) Handles tsmiHaendlerExcelPath.Click
        ManageHaendlerExcelPath(False)
    End Sub

    Private Sub LinkLabel8_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        If File.Exists(tsmiHaendlerExcelPath.Text) Then
            Process.Start(tsmiHaendlerExcelPath.Text)
        Else
            ManageHaendlerExcelPath(True)
        End If
    End Sub

    Private Sub tbPackageName_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPackageName.KeyDown
        If tbPackageName.Text <> "" AndAlso e.KeyCode = Keys.Enter Then
            SavePackage()
        End If
    End Sub

    Private Sub pbClearAnnouncement_Click(sender As Object, e As EventArgs) Handles pbClearAnnouncement.Click
        tbAnnouncementName.Text = ""
        tbAnnouncementText.Text = ""
    End Sub

    Private Sub DropDownItemTeleporToPlayerClicked(sender As Object, e As EventArgs)
        If TypeOf sender Is ToolStripItem Then
            Dim VarItem As ToolStripItem = CType(sender, ToolStripItem)

            TeleportPlayerToPlayer(CleanNameListEntry(clbPlayers.SelectedItem.ToString), CleanNameListEntry(VarItem.Text))
        End If
    End Sub

    Private Sub DropDownItemPlayersEntryClicked(sender As Object, e As EventArgs)
        If TypeOf sender Is ToolStripItem Then
            Dim VarItem As ToolStripItem = CType(sender, ToolStripItem)

            If InStr(VarItem.Text, "(Banned") <> 0 Then
                UnBanPlayer(VarItem.Text)
            End If

            If InStr(VarItem.Text, "(Muted") <> 0 Then
                UnMutePlayer(VarItem.Text)
            End If

            If InStr(VarItem.Text, "(Silenced") <> 0 Then
                UnSilencePlayer(VarItem.Text)
            End If
        End If
    End Sub

    Private Sub TeleportToFlag(sLocation As String, sPlayer As String)
        If InStr(sLocation, " | ") <> 0 Then
            sLocation = Split(sLocation, " | ")(UBound(Split(sLocation, " | ")))
            If CurrentFlagInfos IsNot Nothing Then
                SendToScum("#teleport " & sLocation & " " & CleanNameListEntry(sPlayer), False, False)
            End If
        End If
    End Sub

    Private Sub DropDownItemTeleportToFlagClicked(sender As Object, e As EventArgs)
        If TypeOf sender Is ToolStripItem Then
            Dim VarItem As ToolStripItem = CType(sender, ToolStripItem)

            TeleportToFlag(VarItem.Text, clbPlayers.SelectedItem.ToString)
        End If
    End Sub


    Private Sub DropDownItemTeleportToVehicleClicked(sender As Object, e As EventArgs)
        If TypeOf sender Is ToolStripItem Then
            Dim VarItem As ToolStripItem = CType(sender, ToolStripItem)

            TeleportToVehicleLocation(VarItem.Text, clbPlayers.SelectedItem.ToString)
        End If
    End Sub

    Private Sub DropDownItemTeleportLocationClicked(sender As Object, e As EventArgs)
        If TypeOf sender Is ToolStripItem Then
            Dim VarItem As ToolStripItem = CType(sender, ToolStripItem)

            TeleportToLocation(VarItem.Text, clbPlayers.SelectedItem.ToString)
        End If
    End Sub

    Private Sub btSendToChat_Click(sender As Object, e As EventArgs) Handles btSendToChat.Click
        SendAnnounceToChat()
    End Sub

    Private Sub btGetUserLocation_Click(sender As Object, e As EventArgs) Handles btGetUserLocation.Click
        GetCharLocation(My.Settings.SteamID)
    End Sub

    Private Sub btSetYourLocation_Click(sender As Object, e As EventArgs) Handles btSetYourLocation.Click
        tbLocationCoord.Text = SetYourLocationInLocation()
    End Sub

    Private Sub chbStandBy_CheckedChanged(sender As Object, e As EventArgs) Handles chbStandBy.CheckedChanged
        If chbStandBy.Checked Then
            Me.Hide()
            If My.Settings.StandByX <> 0 And My.Settings.StandByY <> 0 Then
                ofrmStandBy.Left = My.Settings.StandByX
                ofrmStandBy.Top = My.Settings.StandByY
            Else
                ofrmStandBy.Left = CInt(Me.Left + Me.Width / 2)
                ofrmStandBy.Top = CInt(Me.Top + Me.Height / 2)
            End If

            ofrmStandBy.SAM.Text = lblPlayers.Text
            chbStandBy.Checked = False
            ofrmStandBy.ShowDialog()
        End If

    End Sub

    Private Sub tsmiVehicleInfo_Click(sender As Object, e As EventArgs) Handles tsmiVehicleInfo.Click
        VehicleInfos()
    End Sub
End Class
End Namespace
