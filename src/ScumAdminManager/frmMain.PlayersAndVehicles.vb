' Lets the main form run player and vehicle admin actions on a SCUM server by sending "#" text
' commands through SendToScum, then updates the local caches and lists to match. The prompt
' wrappers check and trim user input before handing it to the *ToPlayer methods, which send the
' command and then adjust the cached player through UpdatePlayerInfo. Silence, mute and ban
' actions are also kept in plain-text log files. WriteLog, CheckIfLogEntryExists and LoadLog keep
' each file at one line per SteamID and rebuild the matching unban/unmute/unsilence menu from it.
' Player, squad, flag and vehicle collections are loaded lazily the first time they are found
' empty, so later calls reuse the same cached data.
Imports System.IO

Namespace ScumAdminManager
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cache of players keyed by SteamID, which UpdatePlayerInfo relies on; GetPlayerInfo also
    ''' walks it by 1-based index and refills it through GetPlayers when it is empty.
    ''' </summary>
    Public colPlayers As Collection
    Public colSquads As Collection
    ''' <summary>
    ''' Keyed by the text before the first " | " of a squad-member list item, as
    ''' GetPlayerInfoFromSquadList looks members up that way.
    ''' </summary>
    Public colSquadMembers As Collection
    ''' <summary>
    ''' Keyed by vehicle ID, because the delete methods remove entries by the ID taken from a list
    ''' item; an empty collection makes the vehicle methods reload it through GetVehicles.
    ''' </summary>
    Public colVehicles As Collection
    ''' <summary>
    ''' Loaded on first use by GetPlayerInfo through GetFlagInfos(1) and reused for every later
    ''' player lookup.
    ''' </summary>
    Private CurrentFlagInfos As clsData.FlagInfos
    Public sBanLogFilePath As String
    Public sMuteLogFilePath As String
    Public sSilenceLogFilePath As String
    ''' <summary>
    ''' Checked right after the lazy loads, so a load that sets it stops the player lookup before
    ''' any form is filled.
    ''' </summary>
    Public bNoScum As Boolean

    Private Sub StartVehicleSearch()

        ' The trimmed text is passed on as a case-insensitive substring filter over the whole
        ' vehicle line, on top of the type filter.
        Dim SearchString As String = GetUserInput(GetStr("InsertSearchString"), "")
        SearchString = Trim(SearchString)
        LoadVehicles(True, SearchString)

    End Sub

    Private Sub SetFamePoints(sValue As String)

        If sValue = "" Then Exit Sub

        ' An empty or non-numeric answer cancels silently. The value is trimmed only after
        ' IsNumeric accepts it, and is passed on as text.
        Dim Value As String = GetUserInput(GetStr("InsertFamePoints"), 0)
        If Value = "" Or Not IsNumeric(Value) Then
            Exit Sub
        Else
            Value = Trim(Value)
            SetFamePointsToPlayer(Value, sValue)
        End If

    End Sub

    Private Sub SetBankAmount(sValue As String)

        If sValue = "" Then Exit Sub

        Dim Value As String = GetUserInput(GetStr("InsertBankAmount"), 0)
        If Value = "" Or Not IsNumeric(Value) Then
            Exit Sub
        Else
            Value = Trim(Value)
            SetBankAmountToPlayer(Value, sValue)
        End If

    End Sub

    Private Sub ChangeBankAmount(sValue As String)

        If sValue = "" Then Exit Sub

        ' The amount is a delta; a negative number such as -50 lowers the balance through the
        ' #ChangeCurrencyBalance command.
        Dim Value As String = GetUserInput(GetStr("ChangeAmount"), 0)
        If Value = "" Or Not IsNumeric(Value) Then
            Exit Sub
        Else
            Value = Trim(Value)
            ChangeBankAmountToPlayer(Value, sValue)
        End If

    End Sub

    Private Sub ChangeGoldAmount(sValue As String)

        If sValue = "" Then Exit Sub

        Dim Value As String = GetUserInput(GetStr("ChangeAmount"), 0)
        If Value = "" Or Not IsNumeric(Value) Then
            Exit Sub
        Else
            Value = Trim(Value)
            ChangeGoldAmountToPlayer(Value, sValue)
        End If

    End Sub

    Private Sub SetGoldAmount(sValue As String)

        If sValue = "" Then Exit Sub

        Dim Value As String = GetUserInput(GetStr("InsertGoldAmount"), 0)
        If Value = "" Or Not IsNumeric(Value) Then
            Exit Sub
        Else
            Value = Trim(Value)
            SetGoldAmountToPlayer(Value, sValue)
        End If

    End Sub

    Public Sub SetFamePointsToPlayer(FamePoints As String, SteamID As String)

        ' The server command is built as "command value SteamID"; the local cache is updated right
        ' away without waiting for a server reply.
        SendToScum("#SetFamePoints " & FamePoints & " " & SteamID, False, True)
        UpdatePlayerInfo("Fame", FamePoints, SteamID)

    End Sub

    Public Sub SetBankAmountToPlayer(BankAmount As String, SteamID As String)

        SendToScum("#SetCurrencyBalance normal " & BankAmount & " " & SteamID, False, True)
        UpdatePlayerInfo("Bank", BankAmount, SteamID)

    End Sub

    Public Sub ChangeBankAmountToPlayer(BankAmount As String, SteamID As String)

        SendToScum("#ChangeCurrencyBalance normal " & BankAmount & " " & SteamID, False, True)
        ' The True flag makes UpdatePlayerInfo add the amount to the cached balance instead of
        ' replacing it.
        UpdatePlayerInfo("Bank", BankAmount, SteamID, True)

    End Sub

    Public Sub ChangeGoldAmountToPlayer(GoldAmount As String, SteamID As String)

        SendToScum("#ChangeCurrencyBalance Gold " & GoldAmount & " " & SteamID, False, True)
        UpdatePlayerInfo("Gold", GoldAmount, SteamID, True)

    End Sub

    Public Sub SetGoldAmountToPlayer(GoldAmount As String, SteamID As String)

        SendToScum("#SetCurrencyBalance Gold " & GoldAmount & " " & SteamID, False, True)
        UpdatePlayerInfo("Gold", GoldAmount, SteamID)

    End Sub

    ''' <summary>
    ''' Mirrors a sent command in the cached Player so lists and info forms show the new values
    ''' without a reload. Set mode copies the text into Gold, Bank or Fame. Add mode does integer
    ''' addition for Gold and Bank only; for example, a cached bank of 1000 and a value of "-250"
    ''' give 750. Any other property name is ignored.
    ''' </summary>
    Private Sub UpdatePlayerInfo(PropertyName As String, value As String, SteamID As String, Optional AddAmount As Boolean = False)

        Dim oPlayer As clsData.Player = Nothing

        ' A SteamID that is not a key in colPlayers throws; the exception is swallowed, so oPlayer
        ' stays Nothing and no cache update happens.
        Try
            oPlayer = colPlayers(SteamID)
        Catch ex As Exception

        End Try

        If oPlayer IsNot Nothing Then

            If AddAmount Then
                Select Case PropertyName
                    Case "Gold"
                        ' CInt converts both sides, so a fractional value is rounded before it is
                        ' added.
                        oPlayer.GoldAmount = CInt(oPlayer.GoldAmount) + CInt(value)
                    Case "Bank"
                        oPlayer.BankAccountAmount = CInt(oPlayer.BankAccountAmount) + CInt(value)
                    Case Else
                End Select
            Else
                Select Case PropertyName
                    Case "Gold"
                        oPlayer.GoldAmount = value
                    Case "Bank"
                        oPlayer.BankAccountAmount = value
                    Case "Fame"
                        oPlayer.FamePoints = value
                    Case Else
                End Select
            End If

        End If

    End Sub

    Private Sub KickPlayer(sValue As String)

        If sValue = "" Then Exit Sub
        ' Nothing is sent unless the user confirms.
        If AskUser(GetStr("AskKickPlayer")) = False Then Exit Sub

        SendToScum("#Kick " & sValue, False, True)

    End Sub

    Private Sub SilencePlayer(sValue As String)

        If sValue = "" Then Exit Sub
        If AskUser(GetStr("AskSilencePlayer")) = False Then Exit Sub

        SendToScum("#Silence " & sValue, False, True)
        ' The log line comes from the selected item in clbPlayers, not from sValue, so a player
        ' must be selected there when this runs.
        WriteLog("Silenced", sSilenceLogFilePath, clbPlayers.SelectedItem.ToString)
        ' Reloading the log rebuilds the unsilence menu so the new entry appears in it at once.
        LoadLog(sSilenceLogFilePath, tsmiUnsilence)

    End Sub

    Private Sub MutePlayer(sValue As String)

        If sValue = "" Then Exit Sub
        If AskUser(GetStr("AskMutePlayer")) = False Then Exit Sub

        SendToScum("#Mute " & sValue, False, True)
        WriteLog("Muted", sMuteLogFilePath, clbPlayers.SelectedItem.ToString)
        LoadLog(sMuteLogFilePath, tsmiUnMute)

    End Sub

    Private Sub BanPlayer(sValue As String, PlayerInfo As String)

        If sValue = "" Then Exit Sub
        ' The confirmation shows the full PlayerInfo text, and that same text becomes the ban log
        ' line.
        If AskUser(GetStr("AskBanPlayer") & vbNewLine & PlayerInfo & "?") = False Then Exit Sub

        SendToScum("#Ban " & sValue, False, True)
        WriteLog("Banned", sBanLogFilePath, PlayerInfo)
        LoadLog(sBanLogFilePath, tsmiUnban)

    End Sub

    ''' <summary>
    ''' Rebuilds a menu's drop-down from a log file, one clickable item per line. Because the loop
    ''' runs its body before testing EndOfStream, an empty file still adds one item with empty text;
    ''' the check after the loop turns that single blank item into the localized "no entry" text.
    ''' </summary>
    Private Sub LoadLog(sLogFilePath As String, oToolStripMenuItem As ToolStripMenuItem)

        If CreateLogFile(sLogFilePath) = False Then Exit Sub

        'loads log entries from logfile and adds all entries to the toolstip menu

        Dim reader As StreamReader = File.OpenText(sLogFilePath)

        oToolStripMenuItem.DropDownItems.Clear()

        Do
            oToolStripMenuItem.DropDownItems.Add(reader.ReadLine)
            oToolStripMenuItem.DropDownItems(oToolStripMenuItem.DropDownItems.Count - 1).ForeColor = Color.White
            ' Every item shares one click handler, which receives the full log line as the item
            ' text.
            AddHandler oToolStripMenuItem.DropDownItems(oToolStripMenuItem.DropDownItems.Count - 1).Click, AddressOf DropDownItemPlayersEntryClicked
        Loop Until reader.EndOfStream

        reader.Close()

        ' Only matches the empty-file case; one real log line has non-empty text and is kept.
        If oToolStripMenuItem.DropDownItems.Count = 1 And oToolStripMenuItem.DropDownItems(oToolStripMenuItem.DropDownItems.Count - 1).Text = "" Then
            oToolStripMenuItem.DropDownItems(oToolStripMenuItem.DropDownItems.Count - 1).Text = GetStr("NoPlayerEntry")
            oToolStripMenuItem.DropDownItems(oToolStripMenuItem.DropDownItems.Count - 1).ForeColor = Color.White
        End If

    End Sub

    Private Sub WriteLog(sAction As String, sLogFilePath As String, sPlayerEntry As String)

        ' Lines have the form "SteamID | ... (Action on date)", and the Un* methods parse them
        ' back in that form.
        If CreateLogFile(sLogFilePath) = False Then Exit Sub

        'writes the selected entry to the log file if the unique ID (SteamID) is numeric
        'the unique ID won't be numeric in the players list if you haven't activated the alternate tooltips in A.I.

        If IsNumeric(Split(sPlayerEntry, " | ", -1, CompareMethod.Text)(0)) = False Then Exit Sub
        ' Any existing line containing this SteamID is removed before the append, so a player who
        ' is silenced twice still has a single line.
        CheckIfLogEntryExists(Split(sPlayerEntry, " | ", -1, CompareMethod.Text)(0), sLogFilePath)
        Try
            Dim oWriter As StreamWriter = File.AppendText(sLogFilePath)
            ' For example, "123 | Name | Char" with action "Muted" is written as "123 | Name |
            ' Char (Muted on <short date>)".
            oWriter.WriteLine(sPlayerEntry & " (" & sAction & " on " & Now.ToShortDateString & ")")
            oWriter.Close()
        Catch ex As Exception
            SendMsg(GetStr("ErrorWritingLog"))
        End Try

    End Sub

    ''' <summary>
    ''' sValue is the text of a clicked log menu item; text without " | ", such as the "no entry"
    ''' placeholder, is ignored.
    ''' </summary>
    Private Sub UnSilencePlayer(sValue As String)

        'extracts the selected player from the log file at first, after this it removes the selected player from the log file (function CheckIfLogEntryExists)
        If sValue = "" Or InStr(sValue, " | ", CompareMethod.Text) = 0 Then Exit Sub

        Dim sPlayerName As String = sValue
        ' The name shown in the confirmation is the text before the first "(", which drops the
        ' "(Silenced on …)" suffix that WriteLog added.
        If InStr(sValue, "(", CompareMethod.Text) <> 0 Then sPlayerName = Split(sValue, "(", -1, CompareMethod.Text)(0)
        ' The first " | " segment is the SteamID, which is used both for the server command and to
        ' find the log line to remove.
        Dim sLogEntry As String = Split(sValue, " | ", -1, CompareMethod.Text)(0)

        If AskUser(GetStr("AskUnsilencePlayer") & vbNewLine & sPlayerName) = False Then Exit Sub

        SendToScum("#Unsilence " & sLogEntry, False, True)
        ' Called here for its side effect: removing the player's line from the silence log.
        CheckIfLogEntryExists(sLogEntry, sSilenceLogFilePath)
        LoadLog(sSilenceLogFilePath, tsmiUnsilence)

    End Sub

    Private Sub UnBanPlayer(sValue As String)

        'extracts the selected player from the log file at first, after this it removes the selected player from the log file (function CheckIfLogEntryExists)
        If sValue = "" Or InStr(sValue, " | ", CompareMethod.Text) = 0 Then Exit Sub

        Dim sPlayerName As String = sValue
        If InStr(sValue, "(", CompareMethod.Text) <> 0 Then sPlayerName = Split(sValue, "(", -1, CompareMethod.Text)(0)
        Dim sLogEntry As String = Split(sValue, " | ", -1, CompareMethod.Text)(0)

        If AskUser(GetStr("AskUnbanPlayer") & vbNewLine & sPlayerName) = False Then Exit Sub

        SendToScum("#Unban " & sLogEntry, False, True)
        CheckIfLogEntryExists(sLogEntry, sBanLogFilePath)
        LoadLog(sBanLogFilePath, tsmiUnban)

    End Sub

    Private Sub UnMutePlayer(sValue As String)

        'extracts the selected player from the log file at first, after this it removes the selected player from the log file (function CheckIfLogEntryExists)
        If sValue = "" Or InStr(sValue, " | ", CompareMethod.Text) = 0 Then Exit Sub

        Dim sPlayerName As String = sValue
        If InStr(sValue, "(", CompareMethod.Text) <> 0 Then sPlayerName = Split(sValue, "(", -1, CompareMethod.Text)(0)
        Dim sLogEntry As String = Split(sValue, " | ", -1, CompareMethod.Text)(0)

        If AskUser(GetStr("AskUnmutePlayer") & vbNewLine & sPlayerName) = False Then Exit Sub

        SendToScum("#Unmute " & sLogEntry, False, True)
        CheckIfLogEntryExists(sLogEntry, sMuteLogFilePath)
        LoadLog(sMuteLogFilePath, tsmiUnMute)

    End Sub

    ''' <summary>
    ''' Rewrites the file without every line that contains sEntry anywhere, compared
    ''' case-insensitively, and returns nothing. If the file is missing, nothing happens. If every
    ''' line matches, the file ends up empty.
    ''' </summary>
    Private Sub CheckIfLogEntryExists(sEntry As String, sFilePath As String)

        Dim sReadLog As String = ""
        If File.Exists(sFilePath) Then
            For Each line In File.ReadLines(sFilePath)
                If InStr(line, sEntry, CompareMethod.Text) = 0 Then
                    If sReadLog = "" Then
                        sReadLog = line & vbNewLine
                    Else
                        sReadLog &= line & vbNewLine
                    End If
                End If
            Next
            ' The whole file is rebuilt in memory and then overwritten, so each call rewrites the
            ' file even when no line matched.
            File.WriteAllText(sFilePath, sReadLog)
        End If

    End Sub

    ''' <summary>
    ''' Copies the server's list of silenced players into the silence log, then refreshes the
    ''' unsilence menu.
    ''' </summary>
    Private Sub LoadSilencedPlayers()

        'loads all silenced players and adds the silenced player to the silence log file

        Dim sSilencedPlayers As String = SilencedPlayers()
        If sSilencedPlayers = "" Then Exit Sub

        ' The clipboard text is split on line feeds only. A lone carriage return before each feed
        ' stays at the end of the line and is passed to clsData.Player.
        Dim AllSilencedPlayer As Array = Split(sSilencedPlayers, vbLf, -1, CompareMethod.Text)
        ' UBound of 0 means the text had no line feed, so a single line without a trailing feed is
        ' not processed.
        If UBound(AllSilencedPlayer, 1) = 0 Then Exit Sub
        Dim Player As clsData.Player
        Dim sEntry As String
        For x = 0 To UBound(AllSilencedPlayer, 1)
            Player = New clsData.Player(AllSilencedPlayer(x))
            ' The entry is built in the "SteamID | ..." form so that WriteLog's numeric SteamID
            ' check and the later unsilence parsing both work.
            sEntry = Player.SteamID & " | " & Player.SteamName & "| " & Player.CharName
            WriteLog("Silenced", sSilenceLogFilePath, sEntry)
        Next

        LoadLog(sSilenceLogFilePath, tsmiUnsilence)

    End Sub

    Private Function SilencedPlayers() As String

        'sends the command to the scum server to list all silenced players, gets the information from the scum-clipbord and returns them in a single string
        'returns "" if there are no silenced players

        Dim sReturn As String
        ' The command is expected to put its result on the clipboard. The 600 ms wait gives it
        ' time before the clipboard is read, so a slower reply may return old clipboard text.
        If SendToScum("#ListSilencedPlayers true", False, True) = True Then
            Threading.Thread.Sleep(600)
            sReturn = Clipboard.GetText
        Else
            sReturn = ""
        End If

        SilencedPlayers = sReturn

    End Function

    Public Sub GetPlayerInfoFromSquadList()

        'if there is a selected squad member from the squadmember listbox, it will take the selected SteamID to get the correct player and its informations
        'it also calles the GetPlayerInfo function

        If lsbSquadMembers.SelectedItems.Count <> 1 Then Exit Sub
        If colPlayers.Count = 0 Then GetPlayers()
        If bNoScum = True Then Exit Sub

        ' The list item's first " | " segment is used as the key into colSquadMembers.
        Dim sItem As String = Split(lsbSquadMembers.SelectedItem.ToString, " | ", -1, CompareMethod.Text)(0)
        Dim oSquadMember As clsData.SquadMember = colSquadMembers(sItem)
        ' The looked-up member's SteamID goes to GetPlayerInfo with a new form, so each call opens
        ' a separate info window.
        GetPlayerInfo(oSquadMember.SteamID, New frmPlayerInfo, True)

    End Sub

    ''' <summary>
    ''' Fills a player info form from the cached players, squad members, squads and flags for one
    ''' SteamID. It shows the form only when StartDialog is True; otherwise the caller gets the form
    ''' filled but hidden.
    ''' </summary>
    Public Sub GetPlayerInfo(sValue As String, PlayerInfoForm As frmPlayerInfo, Optional StartDialog As Boolean = True)

        If sValue = "" Then Exit Sub
        If colSquads.Count = 0 Then GetSquads()
        If bNoScum = True Then Exit Sub
        If colPlayers.Count = 0 Then GetPlayers()

        CheckSpace(sValue)

        'gets the entrys collection and searches for the matching uniqueID (SteamID) with help of a for next loop
        Dim oPlayer As clsData.Player = Nothing
        Dim oSquadMember As clsData.SquadMember = Nothing
        Dim x As Integer
        Dim bSquadFound As Boolean = False
        Dim bPlayerFound As Boolean = False

        ' The loop leaves oPlayer set to the last player checked, so the next line clears it when
        ' no SteamID matched.
        For x = 1 To colPlayers.Count
            oPlayer = colPlayers(x)
            If oPlayer.SteamID = sValue Then
                bPlayerFound = True
                Exit For
            End If
        Next
        If bPlayerFound = False Then oPlayer = Nothing

        For x = 1 To colSquadMembers.Count
            oSquadMember = colSquadMembers(x)
            If oSquadMember.SteamID = sValue Then
                bSquadFound = True
                Exit For
            End If
            ' Clearing it at the end of each non-matching pass means oSquadMember is Nothing after
            ' the loop unless a match ended it early.
            oSquadMember = Nothing
        Next

        ' Either oPlayer or oSquadMember may be Nothing at this point; clsData.PlayerInfo receives
        ' them as they are, together with all squads.
        Dim oPlayerInfo As New clsData.PlayerInfo(oPlayer, oSquadMember, colSquads)

        PlayerInfoForm.cmbSquadmembers.Items.Clear()
        PlayerInfoForm.tbSquadLeader.Text = ""

        If bSquadFound = True Then

            'loads the information of the player with all squadmembers and the squadleader

            PlayerInfoForm.cmbSquadmembers.Enabled = True
            Dim oPlayerInfoMember As clsData.SquadMember

            For x = 1 To oPlayerInfo.Members.Count
                oPlayerInfoMember = oPlayerInfo.Members(x)
                PlayerInfoForm.cmbSquadmembers.Items.Add(oPlayerInfoMember.SteamID & " | " & oPlayerInfoMember.SteamName & " | " & oPlayerInfoMember.CharName)
            Next

            Dim oSquadLeader As clsData.Squad

            ' The leader is taken from the first squad whose SquadID equals the player's; when
            ' none matches, the "-" default below is used.
            For Each oSquadLeader In colSquads
                If oSquadLeader.SquadID = oPlayerInfo.SquadID Then
                    PlayerInfoForm.tbSquadLeader.Text = oSquadLeader.Leader
                    Exit For
                End If
            Next

        Else
            'loads the information of the player without squadmembers and squadleader
            PlayerInfoForm.cmbSquadmembers.Enabled = False

        End If

        If PlayerInfoForm.tbSquadLeader.Text = "" Then
            PlayerInfoForm.tbSquadLeader.Text = "-"
        End If

        PlayerInfoForm.tbSteamID.Text = oPlayerInfo.SteamID
        PlayerInfoForm.tbSteamName.Text = oPlayerInfo.SteamName
        PlayerInfoForm.tbPlayerName.Text = oPlayerInfo.CharName
        PlayerInfoForm.lblPlayerName.Text = oPlayerInfo.CharName
        PlayerInfoForm.tbFamePoints.Text = oPlayerInfo.FamePoints
        PlayerInfoForm.tbSquadID.Text = oPlayerInfo.SquadID
        PlayerInfoForm.tbSquadRank.Text = oPlayerInfo.SquadRank
        PlayerInfoForm.tbSquad.Text = oPlayerInfo.SquadName
        PlayerInfoForm.tbBankAmount.Text = oPlayerInfo.BankAccountAmount
        PlayerInfoForm.tbGoldAmount.Text = oPlayerInfo.GoldAmount
        PlayerInfoForm.tbFakeName.Text = oPlayerInfo.FakeName
        PlayerInfoForm.tbMemberCount.Text = oPlayerInfo.MemberCount & " " & GetStr("MemberCount")

        ' This overrides the Enabled state set above: a squad of 0 or 1 members leaves nothing
        ' else to pick, so the list is disabled even when a member record was found.
        Select Case oPlayerInfo.MemberCount
            Case 1, 0
                PlayerInfoForm.cmbSquadmembers.Enabled = False
            Case > 1
                PlayerInfoForm.cmbSquadmembers.Enabled = True
        End Select

        If CurrentFlagInfos Is Nothing Then GetFlagInfos(1)

        PlayerInfoForm.cmbFlagID.Items.Clear()
        PlayerInfoForm.cmbFlagLocation.Items.Clear()

        Dim oFlagInfos As clsData.FlagInfo

        ' Flags owned by this SteamID are added to both combos in the same order, so a flag's ID
        ' and location share an index.
        For Each oFlagInfos In CurrentFlagInfos.Flags
            If sValue = oFlagInfos.SteamID Then
                PlayerInfoForm.cmbFlagID.Items.Add(oFlagInfos.FlagId)
                PlayerInfoForm.cmbFlagLocation.Items.Add(oFlagInfos.FlagLocation)
            End If
        Next

        ' With no flags, a "-" placeholder is selected in both combos; with one flag, it is
        ' selected and the combos are locked; with more, the first is selected and the user can
        ' switch.
        Select Case PlayerInfoForm.cmbFlagID.Items.Count
            Case 0
                PlayerInfoForm.cmbFlagID.Items.Add("-")
                PlayerInfoForm.cmbFlagLocation.Items.Add("-")
                PlayerInfoForm.cmbFlagID.SelectedIndex = 0
                PlayerInfoForm.cmbFlagLocation.SelectedIndex = 0
                PlayerInfoForm.cmbFlagID.Enabled = False
                PlayerInfoForm.cmbFlagLocation.Enabled = False
            Case 1
                PlayerInfoForm.cmbFlagID.SelectedIndex = 0
                PlayerInfoForm.cmbFlagLocation.SelectedIndex = 0
                PlayerInfoForm.cmbFlagID.Enabled = False
                PlayerInfoForm.cmbFlagLocation.Enabled = False
            Case > 1
                PlayerInfoForm.cmbFlagID.SelectedIndex = 0
                PlayerInfoForm.cmbFlagLocation.SelectedIndex = 0
                PlayerInfoForm.cmbFlagID.Enabled = True
                PlayerInfoForm.cmbFlagLocation.Enabled = True
        End Select

        PlayerInfoForm.TopMost = True
        If StartDialog = False Then Exit Sub
        PlayerInfoForm.Show()

    End Sub

    Private Sub ActivateMe()

        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' Opens a statistics window built from the cached vehicles, grouped by the entries of the
    ''' vehicle filter combo, which are copied as plain strings.
    ''' </summary>
    Private Sub LoadVehicleStatistic()

        Dim FilterCol As New Collection

        If colVehicles.Count = 0 Then GetVehicles(False)

        For Each RAWValue In cmbVehicleFilter.Items
            FilterCol.Add(RAWValue.ToString)
        Next

        Dim VehicleStatistic As New clsData.VehicleStatistic(colVehicles, FilterCol)

        Dim frmVehicleStatistic As New frmVehicleStatistic

        For Each RAWValue In VehicleStatistic.Statistic
            frmVehicleStatistic.lsbStatisticText.Items.Add(RAWValue.ToString)
        Next

        frmVehicleStatistic.Show()


    End Sub

    ''' <summary>
    ''' Rebuilds the vehicle list box and the teleport menu together, so both always hold the same
    ''' lines in the form "ID | Alias | Type | Coordinates".
    ''' </summary>
    Private Sub LoadVehicles(Optional Search As Boolean = False, Optional SearchString As String = "")

        'loads the vehicles from the vehicle collection into the listbox.
        'if the search button was pressed, it will only show the searched entry

        If colVehicles.Count = 0 Then GetVehicles(False)
        lsbVehicles.Items.Clear()
        tsmiTeleportToVehicle.DropDownItems.Clear()

        Dim sFilter As String
        Dim oVehicle As clsData.Vehicle

        For x = 1 To colVehicles.Count
            sFilter = cmbVehicleFilter.Text
            oVehicle = colVehicles(x)
            ' A filter entry such as "Quad (5)" is cut to "Quad" and then matched as a
            ' case-insensitive substring of the type name.
            If InStr(sFilter, " (", CompareMethod.Text) <> 0 Then
                sFilter = Split(sFilter, " (", -1, CompareMethod.Text)(0)
            End If
            ' "All" and an empty filter are tested against the untrimmed combo text, and either
            ' one shows every vehicle.
            If InStr(oVehicle.VehicleTypeName, sFilter, CompareMethod.Text) <> 0 Or cmbVehicleFilter.Text = "All" Or cmbVehicleFilter.Text = "" Then

                Dim VehicleInfo As String = oVehicle.ID & " | " & oVehicle.VehicleAlias & " | " & oVehicle.VehicleTypeName & " | " & oVehicle.Coordinates

                ' An empty search string shows every vehicle that passes the type filter, the same
                ' as when no search is run.
                If Search = True And SearchString <> "" Then
                    If InStr(VehicleInfo, SearchString, CompareMethod.Text) <> 0 Then
                        lsbVehicles.Items.Add(VehicleInfo)
                        tsmiTeleportToVehicle.DropDownItems.Add(VehicleInfo)
                        tsmiTeleportToVehicle.DropDownItems(tsmiTeleportToVehicle.DropDownItems.Count - 1).BackColor = Color.Black
                        tsmiTeleportToVehicle.DropDownItems(tsmiTeleportToVehicle.DropDownItems.Count - 1).ForeColor = Color.White
                        AddHandler tsmiTeleportToVehicle.DropDownItems(tsmiTeleportToVehicle.DropDownItems.Count - 1).Click, AddressOf DropDownItemTeleportToVehicleClicked
                    End If
                Else
                    lsbVehicles.Items.Add(VehicleInfo)
                    tsmiTeleportToVehicle.DropDownItems.Add(VehicleInfo)
                    tsmiTeleportToVehicle.DropDownItems(tsmiTeleportToVehicle.DropDownItems.Count - 1).BackColor = Color.Black
                    tsmiTeleportToVehicle.DropDownItems(tsmiTeleportToVehicle.DropDownItems.Count - 1).ForeColor = Color.White
                    AddHandler tsmiTeleportToVehicle.DropDownItems(tsmiTeleportToVehicle.DropDownItems.Count - 1).Click, AddressOf DropDownItemTeleportToVehicleClicked
                End If
            End If
        Next
        ' The count shows only the vehicles that passed the filter and search, not the size of the
        ' collection.
        lblVehicleCount.Text = lsbVehicles.Items.Count

    End Sub

    Private Sub DeleteVehiclesFromList()

        If lsbVehicles.Items.Count = 0 Then Exit Sub

        If AskUser(GetStr("AskDeleteAllVehicle")) = True Then

            ' With no filter, the single server command destroys every vehicle rather than only
            ' the listed ones.
            If cmbVehicleFilter.Text = "" Or cmbVehicleFilter.Text = "All" Then
                'if no filter is used and delete all vehicles button will be pressed, it will gently KILL EVERY VEHICLE EVERYWHERE ON THE SERVER.
                '*There is no undo after this, there is no more garage record, there will be nothing left*
                SendToScum("#DestroyAllVehicles please", False, True)
                lsbVehicles.Items.Clear()
                ' Clearing the cache makes the LoadVehicles call below fetch vehicles again
                ' through GetVehicles.
                colVehicles.Clear()
            Else
                Dim sVehicleID As String

                'if a filter is used, the function only delete all shown vehicles in the lsbVehicles listbox

                For x = (lsbVehicles.Items.Count - 1) To 0 Step -1
                    lsbVehicles.SelectedItems.Add(lsbVehicles.Items(x))
                    sVehicleID = Split(lsbVehicles.Items(x).ToString, " | ", -1, CompareMethod.Text)(0)
                    SendToScum("#DestroyVehicle " & sVehicleID, False, True)
                    ' Removal by key assumes the list item's ID segment is the key the vehicle was
                    ' stored under in colVehicles.
                    colVehicles.Remove(sVehicleID)
                    lsbVehicles.Items.RemoveAt(x)
                    lsbVehicles.Refresh()
                Next
            End If

        End If
        ' Rebuilds the list and teleport menu from the updated cache, then brings the main form
        ' back to the front.
        LoadVehicles(False)
        ActivateMe()

    End Sub

    Private Sub DeleteVehicle()

        'deletes just the selected vehicle
        'if only one vehicle is visible after the search press, this vehicle will be deleted from the server
        If lsbVehicles.SelectedItems.Count = 1 Or lsbVehicles.Items.Count = 1 Then

            Dim oVehicleItem As Object = lsbVehicles.SelectedItem
            If oVehicleItem Is Nothing Then oVehicleItem = lsbVehicles.Items(0)
            Dim sVehicleID As String = Split(oVehicleItem.ToString, " | ", -1, CompareMethod.Text)(0)

            If AskUser(GetStr("AskAreYouSure") & vbNewLine & GetStr("VehicleToDelete") & sVehicleID) = True Then
                SendToScum("#DestroyVehicle " & sVehicleID, False, True)
                lsbVehicles.Items.Remove(oVehicleItem)
                colVehicles.Remove(sVehicleID)
            End If

        End If
        ' Runs even when nothing was deleted, so the list is rebuilt from the full cache and any
        ' search filter is dropped.
        LoadVehicles(False)

    End Sub

    Private Sub TeleportToVehicle()

        ' The same selection rule as DeleteVehicle: one selected item, or the only item in the
        ' list.
        If lsbVehicles.SelectedItems.Count <> 1 And lsbVehicles.Items.Count <> 1 Then Exit Sub

        Dim oVehicleItem As Object = lsbVehicles.SelectedItem
        If oVehicleItem Is Nothing Then oVehicleItem = lsbVehicles.Items(0)
        ' Despite the variable name, this is the first " | " segment of the line, that is, the
        ' vehicle ID that the teleport command needs.
        Dim sCoordinatsLocation As String = Split(oVehicleItem.ToString, " | ", -1, CompareMethod.Text)(0)

        SendToScum("#TeleportToVehicle " & sCoordinatsLocation, False, True)
        If chbAlwaysGetUserLocation.Checked = True Then
            ' The label gets the text after the first " X" with the "X" put back; for example, a
            ' line ending " | X=10 Y=20" shows "X=10 Y=20".
            lblCharLocation.Text = "X" & Split(oVehicleItem.ToString, " X", -1, CompareMethod.Text)(1)
        End If

    End Sub

End Class
End Namespace
