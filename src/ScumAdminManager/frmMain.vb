' Option Compare Text makes the string comparisons and InStr searches in this file
' case-insensitive. The code drives a game admin console through SendToScum, which is called with
' a command text or with an empty text after the command has been put on the clipboard. Query
' commands ending in " true" are followed by a short sleep, then the code reads the clipboard and
' splits that text into lines to rebuild the player, vehicle and squad collections and the lists
' that show them. Package, announcement and location files live in configured folders and are
' named after the selected combo box text plus a fixed extension. Most actions end with
' ActivateMe.
Option Compare Text
Option Strict Off

Imports System.IO
Imports System.Threading

Namespace ScumAdminManager
Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Only lines beginning with "#spawn" (in any case) are sent, one per SendToScum call. A line
    ''' of exactly three space-separated parts with a count above 10 is split into batches of 10
    ''' plus a remainder. Any failed send stops the whole package.
    ''' </summary>
    Private Sub SpawnPackage()
        Dim sTmp As String = sPackageFolder & "\" & cmbPackages.Text & ".pack"

        If IO.File.Exists(sTmp) Then
            Dim sFileStream As StreamReader = IO.File.OpenText(sTmp)
            Try

                Do
                    Dim i As Integer
                    Dim bItemsOverTen As String
                    Dim bProzCount As String
                    Dim sItem As String = sFileStream.ReadLine
                    If LCase(Strings.Left(sItem, 6)) = "#spawn" Then
                        bItemsOverTen = ""
                        If sItem <> "" Then
                            ' UBound 2 means three parts, such as "#spawnitem Name 25", with the
                            ' count last.
                            If UBound(Split(sItem, " ")) = 2 Then

                                i = CInt(Split(sItem, " ")(2))

                                bProzCount = Split(sItem, " ")(0) & " " & Split(sItem, " ")(1)

                                If i > 10 Then

                                    ' i / 10 keeps at most one decimal place, so the digit after
                                    ' the comma is the remainder. For 25 the text "2,5" gives two
                                    ' sends of "... 10" and one of "... 5". For 20 the text is
                                    ' "2", which gives two batches of 10 and no remainder.
                                    Dim sTmp2 As String = CStr(i / 10)
                                    If InStr(sTmp2, ",") Then

                                        bItemsOverTen = Split(sTmp2, ",")(1)
                                        sTmp2 = Split(sTmp2, ",")(0)

                                    End If

                                    ' sTmp2 now holds only the whole-number part, which is the
                                    ' number of full batches of 10.
                                    For g = 1 To CInt(sTmp2)
                                        Clipboard.SetText(bProzCount & " " & "10")

                                        If SendToScum("", True, False) = False Then
                                            sFileStream.Close()
                                            Exit Sub
                                        End If
                                    Next

                                    If bItemsOverTen <> "" Then
                                        Clipboard.SetText(bProzCount & " " & bItemsOverTen)

                                        If SendToScum("", True, False) = False Then
                                            sFileStream.Close()
                                            Exit Sub
                                        End If
                                    End If
                                Else
                                    ' A count of 10 or less is sent unchanged, as the original
                                    ' line.
                                    Clipboard.SetText(sItem)

                                    If SendToScum("", True, False) = False Then
                                        sFileStream.Close()
                                        Exit Sub
                                    End If
                                End If

                            Else
                                ' Lines without exactly three parts cannot be split, so they are
                                ' passed through as written.
                                Clipboard.SetText(sItem)

                                If SendToScum("", True, False) = False Then
                                    sFileStream.Close()
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If

                Loop Until sFileStream.EndOfStream = True
            Finally
                ' Finally closes the reader on every exit from the loop, including the early Exit
                ' Sub paths. Those paths skip the closing SendToScum call and ActivateMe.
                sFileStream.Close()
            End Try

            ' This runs only once every spawn line has been sent successfully.
            SendToScum("", False, False)
        Else
            SendMsg(GetStr("File") & sTmp & GetStr("NotFound"))
        End If
        ActivateMe()
    End Sub

    ''' <summary>
    ''' Copies the package file into the editor boxes, joining its lines with vbNewLine. While the
    ''' box is still empty, each line replaces it, so leading blank lines are dropped. Any read
    ''' error is swallowed and leaves whatever text was loaded so far.
    ''' </summary>
    Private Sub LoadPackageContent()
        Dim sTmp As String = sPackageFolder & "\" & cmbPackages.Text & ".pack"

        Try

            If IO.File.Exists(sTmp) Then
                Dim sFileStream As StreamReader = IO.File.OpenText(sTmp)

                tbPackageName.Text = cmbPackages.Text
                tbPackageContent.Text = ""
                Do
                    Dim sTmp2 As String = sFileStream.ReadLine
                    If tbPackageContent.Text = "" Then
                        tbPackageContent.Text = sTmp2
                    Else
                        tbPackageContent.Text = tbPackageContent.Text & vbNewLine & sTmp2
                    End If

                Loop Until sFileStream.EndOfStream = True
                sFileStream.Close()
            Else
                SendMsg(GetStr("File") & sTmp & GetStr("NotFound"))
            End If
        Catch ex As Exception

        End Try
        ActivateMe()
    End Sub

    ''' <summary>
    ''' Sends every line of the announcement file to chat, in order. It stops at the first line that
    ''' SendToScum reports as failed, and in that case ActivateMe is skipped.
    ''' </summary>
    Private Sub SendAnnounceToChat()
        Dim sTmp As String = sAnnouncementFolder & "\" & cmbAnnouncement.Text & ".announce"
        If IO.File.Exists(sTmp) Then
            Dim sFileStream As StreamReader = IO.File.OpenText(sTmp)

            Do
                Dim sMsg As String = sFileStream.ReadLine
                If SendToScum(sMsg, False, True) = False Then
                    sFileStream.Close()
                    Exit Sub
                End If
            Loop Until sFileStream.EndOfStream = True
            sFileStream.Close()
        Else
            SendMsg(GetStr("File") & sTmp & GetStr("NotFound"))
        End If
        ActivateMe()
    End Sub

    ''' <summary>
    ''' Only the first line of the file is used, and it is sent as a single "#Announce" command.
    ''' </summary>
    Private Sub SetAnnounce()
        Dim sTmp As String = sAnnouncementFolder & "\" & cmbAnnouncement.Text & ".announce"
        If IO.File.Exists(sTmp) Then
            Dim sFileStream As StreamReader = IO.File.OpenText(sTmp)

            Dim sMsg As String = "#Announce " & sFileStream.ReadLine
            sFileStream.Close()

            SendToScum(sMsg, False, True)

        Else
            SendMsg(GetStr("File") & sTmp & GetStr("NotFound"))
        End If
        ActivateMe()
    End Sub
    ''' <summary>
    ''' The setting holds restart hours as a comma-separated list. Non-numeric entries are skipped,
    ''' and in a list 0 is stored as "24" so that it can match the hour after 23:xx. For "0,6,30,x"
    ''' the result is {"24","6"}, because 30 falls outside 0–24.
    ''' </summary>
    Private Function GetServerTimes() As Collection
        Dim i As Integer
        Dim colTimes As New Collection

        Dim sTmp As String = My.Settings.ServerRestartTime

        Dim iMax As Integer

        If InStr(sTmp, ",") Then
            iMax = UBound(Split(sTmp, ","))
            For i = 0 To iMax
                If IsNumeric(Split(sTmp, ",")(i)) Then
                    If CDbl(Split(sTmp, ",")(i)) = 0 Then
                        colTimes.Add("24")
                    Else
                        colTimes.Add(Split(sTmp, ",")(i))
                    End If

                End If
            Next
        Else
            ' A single value with no comma is taken as it is, so a lone 0 stays "0".
            If IsNumeric(sTmp) Then
                colTimes.Add(sTmp)
            End If
        End If

        iMax = colTimes.Count
        ' Entries are removed from the end backwards so that each removal does not shift entries
        ' that have not been checked yet.
        For i = iMax To 1 Step -1
            If CInt(colTimes(i)) < 0 Or CInt(colTimes(i)) > 24 Then
                colTimes.Remove(i)
            End If
        Next

        Return colTimes
    End Function
    ''' <summary>
    ''' Announces the minutes left until the next configured restart hour, or posts them to chat
    ''' when bInChat is True.
    ''' </summary>
    Private Sub SendServerRestartWarning(Optional bInChat As Boolean = False)
        Dim sTmp As String
        Dim iMinutes As Integer
        Dim ServerTimes As Collection = GetServerTimes()

        ' Characters 15–16 of the time string are read as minutes, and characters 12–13 below as
        ' the hour. This fits a layout such as dd.MM.yyyy HH:mm:ss. At 14:35 iMinutes is 25 and i
        ' is 15.
        iMinutes = CInt(60 - CDbl(Mid(CStr(Now), 15, 2)))

        Dim i = CInt(Mid(Now.ToString, 12, 2)) + 1

        ' If the coming full hour is itself a restart hour, only the minutes up to it are
        ' reported. At 14:35 with hour 15 configured, the message says 25.
        For Each s In ServerTimes
            If CDbl(s.ToString) = i Then
                GoTo hopp
            End If
        Next
        Dim i2 As Integer = 0
        ' Otherwise the nearest later restart hour is added. For example, at 14:35 with hours 6
        ' and 18 the result is 25 + (18 - 15) * 60 = 205. Hours before i wrap to the next day.
        For Each s In ServerTimes
            Dim i3 As Integer = CInt(s) - i
            ' The wrap to the next day works like this: at 22:10 with only hour 6, i is 23 and i3
            ' = 6 - 23 + 24 = 7, giving 50 + 420 = 470. If no hours are configured, i2 stays 0 and
            ' only the minutes to the next hour are reported.
            If i3 < 0 Then i3 += 24
            If i3 > 0 Then

                If i2 = 0 Then
                    i2 = i3
                End If

                If i3 < i2 Then
                    i2 = i3
                End If
            End If
        Next

        iMinutes = iMinutes + (i2 * 60)

hopp:
        ' The singular text is used for exactly 1 minute, and the plural for every other value, 0
        ' included.
        If iMinutes = 1 Then
            sTmp = GetStr("ServerrestartIn") & CStr(iMinutes) & GetStr("Minute")
        Else
            sTmp = GetStr("ServerrestartIn") & CStr(iMinutes) & GetStr("Minutes")
        End If

        If bInChat Then
            SendToScum(sTmp, False, True)
        Else
            SendToScum("#Announce " & sTmp, False, True)
        End If

        ActivateMe()

    End Sub

    ''' <summary>
    ''' The dependent controls are cleared before LoadLocations, so the locations combo and the
    ''' teleport menu are rebuilt from the files that remain.
    ''' </summary>
    Private Sub DeleteLocation()
        Dim sFileName As String = sLocationFolder & "\" & cmbLocations.Text & ".loc"
        If IO.File.Exists(sFileName) Then
            IO.File.Delete(sFileName)
            cmbLocations.Items.Clear()
            tsmiTeleport.DropDownItems.Clear()
            tbCurrentCoord.Text = ""
            LoadLocations()
        End If
    End Sub

    ''' <summary>
    ''' Saving needs both a name and some content. Deleting and spawning need a package selected in
    ''' the combo box.
    ''' </summary>
    Private Sub ManagePackageButtons()
        If tbPackageName.Text <> "" And tbPackageContent.Text <> "" Then
            btSavePackage.Enabled = True
        Else
            btSavePackage.Enabled = False
        End If

        If cmbPackages.Text <> "" Then
            pbDeletePackage.Enabled = True
            btSpawn.Enabled = True
        Else
            pbDeletePackage.Enabled = False
            btSpawn.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' If the delete throws, the exception is swallowed and the lists and editor are left
    ''' untouched.
    ''' </summary>
    Private Sub DeletePackage()
        Dim sFileName As String = sPackageFolder & "\" & cmbPackages.Text & ".pack"
        If IO.File.Exists(sFileName) Then
            Try
                IO.File.Delete(sFileName)
                cmbPackages.Items.Clear()
                tbPackageContent.Text = ""
                tbPackageName.Text = ""
                LoadPackages()

            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub DeleteAnnouncement()
        Dim sFileName As String = sAnnouncementFolder & "\" & cmbAnnouncement.Text & ".announce"
        If IO.File.Exists(sFileName) Then

            IO.File.Delete(sFileName)

            ' The editor is cleared only when it was showing the announcement that has just been
            ' deleted.
            If cmbAnnouncement.Text = tbAnnouncementName.Text Then
                tbAnnouncementName.Text = ""
                tbAnnouncementText.Text = ""
            End If
            cmbAnnouncement.Items.Clear()
            LoadAnnouncements()
        End If
    End Sub

    Private Sub TeleportToMe()
        Dim sPlayer As String

        ' Checked players take priority over the selection. Each of them is teleported in turn,
        ' and afterwards every check mark is cleared.
        If clbPlayers.CheckedItems.Count > 0 Then

            For i = 0 To clbPlayers.CheckedItems.Count - 1

                sPlayer = CleanNameListEntry(clbPlayers.CheckedItems(i).ToString)
                SendToScum("#teleporttome " & sPlayer, False, True)

                ' The 1.5 s pause runs only when more than one player is checked, and it also
                ' follows the last command.
                If clbPlayers.CheckedItems.Count > 1 Then Thread.Sleep(1500)

            Next

            For i = 0 To clbPlayers.Items.Count - 1
                clbPlayers.SetItemChecked(i, False)
            Next

        ElseIf clbPlayers.SelectedItems.Count = 1 Then
            sPlayer = CleanNameListEntry(clbPlayers.SelectedItem.ToString)
            SendToScum("#teleporttome " & sPlayer, False, True)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the vehicle list from aVehicleList by substring match on the filter text.
    ''' </summary>
    Private Sub SetVehicleFilter()
        Dim sVehicle As String
        Dim sTmp As String

        lsbVehicles.Items.Clear()

        For i = 0 To aVehicleList.Count - 1

            sTmp = cmbVehicleFilter.Text
            ' The part from " (" onwards is cut off, so the filter "Car (12)" matches on "Car".
            ' "All" disables filtering.
            If InStr(sTmp, " (") Then
                sTmp = Split(sTmp, " (")(0)
            End If

            If InStr(CStr(aVehicleList(i)), sTmp) Or cmbVehicleFilter.Text = "All" Then

                sVehicle = aVehicleList(i).ToString
                lsbVehicles.Items.Add(sVehicle)
            End If
        Next

        lblVehicleCount.Text = CStr(lsbVehicles.Items.Count)
    End Sub

    ''' <summary>
    ''' Asks the game for the spawned vehicles and reads the answer from the clipboard after 500 ms,
    ''' one vehicle per line.
    ''' </summary>
    Private Sub GetVehicles(Optional RefreshUserLocation As Boolean = False)
        Dim cFilePath As String
        Dim vehicleList As Array

        lsbVehicles.Items.Clear()
        colVehicles.Clear()
        lblVehicleCount.Text = "000"

        If SendToScum("#ListSpawnedVehicles true", False, True) = True Then

            Thread.Sleep(500)

            cFilePath = Clipboard.GetText()

            vehicleList = Split(cFilePath, vbLf)


            Try
                Dim newVehicle As clsData.Vehicle

                aVehicleList.Clear()
                For i = 0 To UBound(vehicleList)
                    ' Every line must start with "#". The first line that does not, including an
                    ' empty line after a trailing line feed, clears the list and leaves the method
                    ' before LoadVehicles runs.
                    If Strings.Left(vehicleList(i), 1) <> "#" Then

                        lsbVehicles.Items.Clear()
                        ActivateMe()
                        Exit Sub
                    End If
                    newVehicle = New clsData.Vehicle(vehicleList(i))
                    ' Vehicles are keyed by ID. A duplicate ID throws; the exception is caught,
                    ' parsing stops, and the vehicles added so far are kept.
                    colVehicles.Add(newVehicle, newVehicle.ID)
                Next

            Catch ex As Exception
            End Try

            ' During a location refresh ActivateMe is deferred until after GetCharLocation.
            If RefreshUserLocation = False Then ActivateMe()
        End If

        If lsbVehicles.Items.Count = 1 Then
            lsbVehicles.SelectedItems.Add(lsbVehicles.Items(0))
            btTeleportToVehicle.Enabled = True
        Else
            btTeleportToVehicle.Enabled = False
        End If

        LoadVehicles(False, "")

        lblVehicleCount.Text = CStr(lsbVehicles.Items.Count)

        If RefreshUserLocation = True Then
            GetCharLocation(My.Settings.SteamID)
        End If
        ActivateMe()
    End Sub

    ''' <summary>
    ''' Walks the squad dump line by line. A line starting with "[" opens a new squad. Each later
    ''' line containing "SteamId:" becomes a member of the squad opened most recently.
    ''' </summary>
    Private Sub GetSquads()
        Dim ActCharName As Array
        Dim cFilePath As String

        lsbSquadMembers.Items.Clear()
        lsbSquads.Items.Clear()
        colSquads.Clear()
        colSquadMembers.Clear()
        lblSquadCount.Text = "00"

        If SendToScum("#DumpAllSquadsInfoList true", False, True) = True Then

            Thread.Sleep(1000)
            cFilePath = Clipboard.GetText()

            ActCharName = Split(cFilePath, vbLf)
            Try
                Dim i As Integer
                Dim tmpMember As clsData.SquadMember
                Dim nSquad As New clsData.Squad

                For i = 0 To UBound(ActCharName)
                    If ActCharName(i) <> "" Then

                        If Strings.Left(ActCharName(i), 1) = "[" Then
                            nSquad = New clsData.Squad(ActCharName(i)) 'hier soll nun ein Squad erstellt werden

                            ' The key is the same text that LoadSquads shows, so a selected list
                            ' entry can be used to look up its squad.
                            colSquads.Add(nSquad, nSquad.SquadName & " (SquadID: " & nSquad.SquadID & ")") 'und das muß eigentlich immer passieren.
                        End If

                        If InStr(ActCharName(i), "SteamId:") Then
                            ' Member lines that come before any squad header go to the initial
                            ' Squad object, which is never added to colSquads.
                            tmpMember = nSquad.AddMember(ActCharName(i), nSquad.SquadName, nSquad.SquadID) 'der soll eigentlich auch direkt in den colSquadMembers

                            ' Members are keyed by their trimmed SteamID. A duplicate key throws,
                            ' and the catch then skips LoadSquads and the count update.
                            colSquadMembers.Add(tmpMember, CheckSpace(Trim(tmpMember.SteamID)))
                        End If

                    End If
                Next
                LoadSquads()
                lblSquadCount.Text = CStr(lsbSquads.Items.Count)
            Catch ex As Exception

            End Try
        End If
        ActivateMe()
    End Sub

    Private Sub LoadSquads()
        lsbSquads.Items.Clear()
        Dim j As Integer
        Dim curSquad As clsData.Squad

        If colSquads.Count = 0 Then Exit Sub

        For j = 1 To colSquads.Count
            curSquad = colSquads(j)
            lsbSquads.Items.Add(curSquad.SquadName & " (SquadID: " & curSquad.SquadID & ")")
        Next
        ' Setting Sorted after the entries are added orders the list alphabetically, so it no
        ' longer follows colSquads order.
        lsbSquads.Sorted = True
    End Sub

    ''' <summary>
    ''' Returns the coordinates of the configured SteamID as plain numbers, or an empty string when
    ''' the command fails. For "Location: X=-57061.500 Y=27818.273 Z=19096.746" the text after the
    ''' first ":" goes through CleanCoord, leaving " -57061.500 27818.273 19096.746".
    ''' </summary>
    Private Function SetYourLocationInLocation() As String
        Dim aLocationName As Array

        SetCurrentSteamInfos()

        If SendToScum("#Location " & My.Settings.SteamID & " true", False, True) = True Then

            Thread.Sleep(500)
            aLocationName = Split(Clipboard.GetText, ":")

            Dim sLocation As String = aLocationName(1)
            ActivateMe()

            SetYourLocationInLocation = CleanCoord(sLocation)
        Else
            ActivateMe()

            SetYourLocationInLocation = ""
        End If
    End Function

    ''' <summary>
    ''' Strips the axis labels and braces from the coordinate text and keeps only the part before
    ''' the first "|".
    ''' </summary>
    Private Function CleanCoord(sCoordValue As String) As String
        sCoordValue = Replace(sCoordValue, "X=", "")
        sCoordValue = Replace(sCoordValue, "Y=", "")
        sCoordValue = Replace(sCoordValue, "Z=", "")
        sCoordValue = Replace(sCoordValue, "}", "")
        sCoordValue = Replace(sCoordValue, "{", "")

        If InStr(sCoordValue, "|") Then sCoordValue = Split(sCoordValue, "|")(0)

        Return sCoordValue
    End Function

    ''' <summary>
    ''' Shows the text after the first colon of the location answer. The query uses
    ''' My.Settings.SteamID, not sValue.
    ''' </summary>
    Private Sub GetCharLocation(sValue As String)

        SetCurrentSteamInfos()

        If SendToScum("#Location " & My.Settings.SteamID & " true", False, True) = True Then
            Thread.Sleep(1000)
            lblCharLocation.Text = Split(Clipboard.GetText, ":")(1)
        End If
        'Location: X=-57061.500 Y=27818.273 Z=19096.746
        ActivateMe()
    End Sub

    ''' <summary>
    ''' The player dump is read in blocks of six lines. The first two lines of each block are
    ''' escaped, then all six are joined with "|" for clsData.Player. The method returns False when
    ''' the command fails or when the clipboard text contains no line feed.
    ''' </summary>
    Private Function GetPlayers() As Boolean
        tsmiTeleportToPlayer.DropDownItems.Clear()
        clbPlayers.Items.Clear()
        colPlayers.Clear()
        cmbPlayer.Items.Clear()
        lblPlayerCount.Text = "0"

        If SendToScum("#ListPlayers true", False, True) = True Then
            Try
                Thread.Sleep(1000)
                Dim ActCharName As Array
                Dim cFilePath As String

                cFilePath = Clipboard.GetText()

                ActCharName = Split(cFilePath, vbLf)

                If UBound(ActCharName) = 0 Then
                    Return False
                End If

                ' The loop never starts a block on the last line. A block with fewer than six
                ' lines throws an index error, which is caught, and the players read so far are
                ' kept.
                For i = 0 To UBound(ActCharName) - 1

                    If ActCharName(i) <> "" Then

                        Dim tmpPlayerObject As New clsData.Player(RemoveSpecialCharsFromPlayerInfo(ActCharName(i)) & "|" _
                                                & RemoveSpecialCharsFromPlayerInfo(ActCharName(i + 1)) & "|" _
                                                & ActCharName(i + 2) & "|" _
                                                & ActCharName(i + 3) & "|" _
                                                & ActCharName(i + 4) & "|" _
                                                & ActCharName(i + 5))

                        colPlayers.Add(tmpPlayerObject, tmpPlayerObject.SteamID)
                        clbPlayers.Items.Add(tmpPlayerObject.FullPlayerBaseInfos)
                        cmbPlayer.Items.Add(tmpPlayerObject.FullPlayerBaseInfos)
                        tsmiTeleportToPlayer.DropDownItems.Add(tmpPlayerObject.FullPlayerBaseInfos)
                        tsmiTeleportToPlayer.DropDownItems(tsmiTeleportToPlayer.DropDownItems.Count - 1).BackColor = Color.Black
                        tsmiTeleportToPlayer.DropDownItems(tsmiTeleportToPlayer.DropDownItems.Count - 1).ForeColor = Color.White
                        ' Each menu item gets the same handler, so the handler has to identify the
                        ' player from the clicked item.
                        AddHandler tsmiTeleportToPlayer.DropDownItems(tsmiTeleportToPlayer.DropDownItems.Count - 1).Click, AddressOf DropDownItemTeleporToPlayerClicked

                        i = i + 5

                        If i >= UBound(ActCharName) Then Exit For
                    End If
                Next
            Catch ex As Exception
            End Try

            ActivateMe()

            lblPlayerCount.Text = CStr(clbPlayers.Items.Count)
            ' An active search is applied again so that the refreshed list keeps its filter.
            If tbPlayerSearch.Text <> "" Then
                SearchPlayerByString(tbPlayerSearch.Text)
            End If
            Return True
        Else
            ActivateMe()
            lblPlayerCount.Text = "0"
            Return False
        End If

    End Function

    ''' <summary>
    ''' Opens a new list window on each call, with one line per squad member across all squads. If
    ''' the squad list is empty, squads are fetched first.
    ''' </summary>
    Private Sub LoadSquadPlayerList()
        Dim j As Integer
        Dim curSquad As clsData.Squad
        Dim curMember As clsData.SquadMember
        Dim frmDesk As New frmSquadPlayerList


        If lsbSquads.Items.Count = 0 Then GetSquads()

        frmDesk.lsbSquadPlayerList.Items.Clear()
        For Each curSquad In colSquads
            For j = 1 To curSquad.Members.Count
                curMember = curSquad.Members(j)
                frmDesk.lsbSquadPlayerList.Items.Add(curMember.SteamID & " | " & curMember.SteamName & " | " & curMember.CharName & " | " & GetStr("Rank") & curMember.SquadRank & " | Squad: " & curMember.Squad)
            Next
        Next

        frmDesk.Show()
    End Sub

    ''' <summary>
    ''' Rebuilds the checked list from colPlayers, which removes all check marks. Matching is a
    ''' case-insensitive substring search on the full info text, and an empty value lists everyone.
    ''' </summary>
    Private Sub SearchPlayerByString(value As String)
        Dim curPlayer As clsData.Player
        Dim i As Integer

        clbPlayers.Items.Clear()
        If value <> "" Then
            For i = 1 To colPlayers.Count
                curPlayer = colPlayers(i)

                If InStr(curPlayer.FullPlayerBaseInfos, value) Then clbPlayers.Items.Add(curPlayer.FullPlayerBaseInfos)
            Next
        Else
            For i = 1 To colPlayers.Count
                curPlayer = colPlayers(i)

                clbPlayers.Items.Add(curPlayer.FullPlayerBaseInfos)
            Next
        End If
    End Sub

    Private Function RemoveSpecialCharsFromPlayerInfo(value As String) As String

        ' "|" is replaced because GetPlayers joins the fields with "|", and a literal "|" inside a
        ' name would add an extra field.
        If InStr(value, "|") Then value = value.Replace("|", "HOCHSTRICH")
        If InStr(value, " :") Then value = value.Replace(" :", "DOPPELPUNKT")
        If InStr(value, " .") Then value = value.Replace(" .", "PUNKT")

        Return value

    End Function

    ''' <summary>
    ''' Acts only when exactly one player is selected; check marks are ignored here.
    ''' </summary>
    Private Sub DestroyPuppetCommandSender(Radius As String)
        If clbPlayers.SelectedItems.Count = 1 Then
            DestroyPuppets(CleanNameListEntry(clbPlayers.SelectedItem.ToString), Radius)
        End If
    End Sub

    Public Sub DestroyPuppets(PlayerID As String, Radius As String)
        Dim sTmp$

        If SendToScum("#Location " & PlayerID & " true", False, False) = True Then
            Thread.Sleep(300)

            sTmp = Clipboard.GetText

            ' The text after the first ": " is passed on unchanged as the position part of the
            ' destroy command. If there is no ": ", the whole clipboard text is used.
            If InStr(sTmp, ": ") Then
                sTmp = Split(sTmp, ": ", -1, CompareMethod.Binary)(1)
            End If

            SendToScum("#DestroyZombiesWithinRadius " & Radius & " " & sTmp, False, True)

            '#DestroyZombiesWithinRadius <Radius> <X> <Y> <Z>

        End If
        ActivateMe()
    End Sub

    Private Sub TeleportPlayerToPlayer(sPlayerToTeleport$, sTargetPlayer$)
        Dim sTmp$

        If SendToScum("#Location " & sTargetPlayer & " true", False, False) = True Then

            Thread.Sleep(1000)

            ' The text after the first ":" has its X=, Y= and Z= labels removed. The numbers are
            ' then sent as "#Teleport <x> <y> <z> <player>".
            sTmp = Split(Clipboard.GetText, ":")(1)

            sTmp = Replace(sTmp, "X=", "")
            sTmp = Replace(sTmp, "Y=", "")
            sTmp = Replace(sTmp, "Z=", "")
            SendToScum("#Teleport " & sTmp & " " & sPlayerToTeleport, False, False)

        End If
    End Sub

End Class
End Namespace
