Imports Microsoft.Win32
Imports SAM
Imports SAM.Utils
Imports SAM.Views

' Starts the game client stand-in (stubs/start-scum.sh) with its sample data for the game tests. It is
' started as no child of this process: Mono names its own children's processes by their full path.
Public Class ScumClientFixture
    Implements IDisposable
    Public Shared ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs"))
    Public ReadOnly LogFile As String = Path.Combine(Path.GetTempPath(), "sam-game-" & Path.GetRandomFileName(), "chat.log")
    Private ReadOnly GameId As Integer

    Public Sub New()
        Dim Start As New ProcessStartInfo("bash", $"-c ""'{Stubs}/start-scum.sh' >/dev/null & echo $!""") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Start.EnvironmentVariables("SCUM_DIR") = Path.GetDirectoryName(LogFile)
        Using Shell = Process.Start(Start)
            GameId = CInt(Shell.StandardOutput.ReadLine())
        End Using
        For Attempt = 1 To 150
            Try
                AppActivate(GameId)
                Exit For
            Catch ex As ArgumentException
                Threading.Thread.Sleep(200)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.GetProcessById(GameId).Kill()
        Directory.Delete(Path.GetDirectoryName(LogFile), True)
    End Sub
End Class

' The command jobs of the main window, each run as the user starts it against the stand-in.
<Collection("UI")>
Public Class GameTests
    Implements IClassFixture(Of ScumClientFixture)
    Private ReadOnly Game As ScumClientFixture
    Private ReadOnly Main As MainView = My.MyProject.Forms.MainView
    Private Const Bert = "76561198000000002"

    Public Sub New(fixture As ScumClientFixture)
        Game = fixture
        Main.Show()
    End Sub

    ' Runs the job, answering its questions with Yes and its input boxes with the given texts in turn.
    ' Returns the lines the game's chat got, and "MSG: text" for each message box the job showed.
    Private Function Sent(job As Action, ParamArray answers As String()) As List(Of String)
        Dim Before = If(File.Exists(Game.LogFile), File.ReadAllLines(Game.LogFile).Length, 0)
        Dim Inputs As New Queue(Of String)(answers), Shown As New List(Of String)
        Dim Poll As New Timer With {.Interval = 200}
        AddHandler Poll.Tick, Sub()
                                  For Each Box In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Visible).ToList()
                                      If Box.DialogResult <> DialogResult.None Then Continue For
                                      If TypeOf Box Is QuestionView Then CType(Box, QuestionView).btYes.PerformClick()
                                      If TypeOf Box Is InputView Then CType(Box, InputView).Input.Text = Inputs.Dequeue() : CType(Box, InputView).btOk.PerformClick()
                                      If TypeOf Box Is MsgBoxView Then Shown.Add("MSG: " & CType(Box, MsgBoxView).Prompt.Text) : CType(Box, MsgBoxView).btOk.PerformClick()
                                  Next
                              End Sub
        Poll.Start()
        job()
        ' The last keys, later pages and late questions may still be on their way: wait until the
        ' game's log has been quiet for two seconds.
        Dim Count = -1, Quiet = 0
        While Quiet < 20
            Application.DoEvents() : Threading.Thread.Sleep(100)
            Dim Seen = If(File.Exists(Game.LogFile), File.ReadAllLines(Game.LogFile).Length, 0)
            Quiet = If(Seen = Count, Quiet + 1, 0) : Count = Seen
        End While
        Poll.Stop()
        Return File.ReadAllLines(Game.LogFile).Skip(Before).Concat(Shown).ToList()
    End Function

    ' Clicks the buttons as the user does, each on its tab.
    Private Sub Press(ParamArray Buttons As Button())
        For Each Button In Buttons
            Dim Page As Control = Button
            Do : Page = Page.Parent : Loop Until TypeOf Page Is TabPage
            Main.TabControl1.SelectedTab = CType(Page, TabPage)
            Button.PerformClick()
        Next
    End Sub

    Private Sub SelectPlayer(SteamID As String)
        If Main.clbPlayers.Items.Count = 0 Then Press(Main.btGetPlayers)
        Main.clbPlayers.SelectedItem = Main.clbPlayers.Items.Cast(Of String)().First(Function(p) p.StartsWith(SteamID))
    End Sub

#Region "Admin and players"
    <Fact>
    Public Sub SetSendsTheTickedAdminCommandsAndListsPlayers()
        Main.cbGodMode.CheckState = CheckState.Checked
        Main.cbPlayerNames.CheckState = CheckState.Unchecked
        Main.cbPlayerOnMap.CheckState = CheckState.Indeterminate
        Main.cbListPlayers.CheckState = CheckState.Checked
        Assert.Equal({"#setgodmode true ", "#shownameplates false ", "#listplayers true "}, Sent(Sub() Press(Main.btSet)))
        Assert.Equal(6, Main.clbPlayers.Items.Count)
    End Sub

    ' The warning names the minutes left, which may pass between the two.
    <Fact>
    Public Sub RestartWarningGoesOutAsAnnouncementOrChat()
        Dim Minutes = Function(Text As String) Text.Split(" "c).Where(Function(w) Not Tools.IsInteger(w))
        Dim Warning = Minutes(Tools.GetServerRestartWarning())
        Dim Lines = Sent(Sub() Press(Main.btServerRestartWarning, Main.btChatRestartWarning))
        Assert.Equal({"#announce"}.Concat(Warning), Minutes(Lines(0)))
        Assert.Equal(Warning, Minutes(Lines(1)))
        ' The only restart hour has just passed, so the next restart is tomorrow.
        My.Settings.ServerRestartTime = Date.Now.Hour.ToString()
        Dim Wait = Sent(Sub() Press(Main.btChatRestartWarning))(0).Split(" "c).Single(Function(w) Tools.IsInteger(w))
        My.Settings.ServerRestartTime = ""
        Assert.InRange(CInt(Wait), 23 * 60, 24 * 60)
    End Sub

    <Fact>
    Public Sub GetPlayersListsThePlayersOfTheGame()
        Assert.Equal({"#listplayers true "}, Sent(Sub() Press(Main.btGetPlayers)))
        Assert.Equal("6", Main.lblPlayerCount.Text)
        Assert.Equal("76561198000000003 | Carla | Carla K", Main.clbPlayers.Items(2))
    End Sub

    <Fact>
    Public Sub TeleportToAndToMe()
        SelectPlayer(Bert)
        Assert.Equal({"#teleportto " & Bert, "#teleporttome " & Bert}, Sent(Sub() Press(Main.btTeleportTo, Main.btTeleportToMe)))
    End Sub

    <Fact>
    Public Sub KickAsksThenKicks()
        SelectPlayer(Bert)
        Assert.Equal({"#kick " & Bert}, Sent(Sub() Main.tsmiKick.PerformClick()))
    End Sub

    ' Punishing logs the player and adds him to the menu; his entry there lifts the punishment again.
    <Fact>
    Public Sub BanMuteSilenceAndLiftFromTheMenu()
        SelectPlayer(Bert)
        For Each Job In {(Main.tsmiBan, Main.tsmiUnban, Main.Config.BanLogFilePath, "#ban ", "#unban "),
                         (Main.tsmiMute, Main.tsmiUnMute, Main.Config.MuteLogFilePath, "#mute ", "#unmute "),
                         (Main.tsmiSilence, Main.tsmiUnsilence, Main.Config.SilenceLogFilePath, "#silence ", "#Unsilence ")}
            File.WriteAllText(Job.Item3, "")
            Assert.Equal({Job.Item4 & Bert}, Sent(Sub() Job.Item1.PerformClick()))
            Dim Entry = Job.Item2.DropDownItems(0)
            Assert.StartsWith(Bert & " | Bert | Bertram (", Entry.Text)
            Assert.Equal({Job.Item5 & Bert}, Sent(Sub() Entry.PerformClick()))
            Assert.Equal(Tools.GetStr("NoPlayerEntry"), Job.Item2.DropDownItems(0).Text)
        Next
    End Sub

    <Fact>
    Public Sub LoadMutedAndSilencedPlayersIntoTheirMenus()
        File.WriteAllText(Main.Config.MuteLogFilePath, "")
        File.WriteAllText(Main.Config.SilenceLogFilePath, "")
        Assert.Equal({"#ListMutedPlayers true ", "#ListSilencedPlayers true "}, Sent(Sub()
                                                                                         Main.tsmiLoadMutedPlayers.PerformClick()
                                                                                         Main.tsmiLoadSilencedPlayers.PerformClick()
                                                                                     End Sub))
        Dim Texts = Function(m As ToolStripMenuItem) m.DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text.Split("("c)(0)).ToList()
        Assert.Equal({"76561198000000003 | Carla| Carla K ", "76561198000000005 | Emil| Emil "}, Texts(Main.tsmiUnMute))
        Assert.Equal({Bert & " | Bert| Bertram "}, Texts(Main.tsmiUnsilence))
    End Sub

    <Fact>
    Public Sub FakeNameFameBankAndGoldAskForTheValue()
        SelectPlayer(Bert)
        Assert.Equal({"#setfakename  " & Bert & " Ghosty", "#setfamepoints 500 " & Bert,
                      "#setcurrencybalance normal 100 " & Bert, "#changecurrencybalance normal 20 " & Bert,
                      "#setcurrencybalance gold 5 " & Bert, "#changecurrencybalance gold 2 " & Bert},
                     Sent(Sub()
                              For Each Item In {Main.tsmiSetFakeName, Main.tsmiSetFamePoints, Main.tsmiSetBankAmount, Main.tsmiChangeBankBalance, Main.tsmiSetGoldAmount, Main.tsmiChangeGoldInventory}
                                  Item.PerformClick()
                              Next
                          End Sub, "Ghosty", "500", "100", "20", "5", "2"))
        Assert.Equal("120", Main.PlayersCtrl.Players.List(1).BankAccountAmount)
    End Sub

    <Fact>
    Public Sub TeleportPlayerToLocationPlayerVehicleAndFlag()
        Main.LocationsCtrl.Save("Trader", "{X=100 Y=200 Z=300}")
        SelectPlayer(Bert)
        Press(Main.btGetFlags)
        Main.tsmiTeleportToVehicle.PerformClick()
        Dim Target = Function(m As ToolStripMenuItem, text As String) m.DropDownItems.Cast(Of ToolStripItem)().First(Function(i) i.Text.Contains(text))
        Assert.Equal({"#teleport 100 200 300 " & Bert,
                      "#location 76561198000000006 true", "#teleport  45000.0 -45000.0 800.0 " & Bert & " ",
                      "#teleport -117000.0 -66000.0 36100.0 " & Bert,
                      "#teleport -5600.0 7800.0 120.0 " & Bert},
                     Sent(Sub()
                              Target(Main.tsmiTeleport, "Trader").PerformClick()
                              Target(Main.tsmiTeleportToPlayer, "Frida").PerformClick()
                              Target(Main.tsmiTeleportToVehicle, "1001").PerformClick()
                              Target(Main.tsmiTeleportToFlag, "| 206 |").PerformClick()
                          End Sub))
    End Sub

    <Fact>
    Public Sub DestroyZombiesAroundThePlayer()
        SelectPlayer(Bert)
        Assert.Equal({"#location " & Bert & " true", "#destroyzombieswithinradius 30 X=-320.0 Y=12500.7 Z=5200.3"},
                     Sent(Sub() Main.tsmiUserDefinedRadius.PerformClick(), "30"))
    End Sub
#End Region

#Region "Locations, announcements, packages, commands"
    <Fact>
    Public Sub TeleportToALocationAndByMap()
        Main.LocationsCtrl.Save("Bunker", "{X=1 Y=2 Z=3}")
        Main.cmbLocations.SelectedItem = "Bunker"
        Assert.Equal({"#teleport 1 2 3 ", "#MapTeleport"}, Sent(Sub() Press(Main.btTeleport, Main.btMapTeleport)))
    End Sub

    <Fact>
    Public Sub OwnLocationOfTheSteamUserGoesToLocationsAndVehicles()
        Registry.CurrentUser.CreateSubKey("SOFTWARE\Valve\Steam").SetValue("SteamPath", Path.Combine(ScumClientFixture.Stubs, "steam"))
        Dim Anna = "#location 76561198000000001 true"
        Assert.Equal({Anna, Anna}, Sent(Sub() Press(Main.btSetYourLocation, Main.btGetUserLocation)))
        Assert.Equal(" -117520.5 -66730.2 36120.0", Main.tbLocationCoord.Text)
        Assert.Equal(" X=-117520.5 Y=-66730.2 Z=36120.0", Main.lblCharLocation.Text)
    End Sub

    <Fact>
    Public Sub ShowInfoBoxesSwitchTheGamesInfos()
        Dim Boxes = {Main.chbShowPlayerInfos, Main.chbShowVehicleInfos, Main.chbShowFlagInfos}
        For Each Box In Boxes : Box.CheckState = CheckState.Unchecked : Next
        Assert.Equal({"#showotherplayerInfo true", "#showvehicleinfo true", "#showflaginfo true"},
                     Sent(Sub()
                              For Each Box In Boxes : Box.CheckState = CheckState.Checked : Next
                          End Sub))
    End Sub

    <Fact>
    Public Sub AnnouncementGoesOutAsAnnouncementOrChat()
        Main.AnnouncementsCtrl.Save("Restart", "Restart in 5 minutes!")
        Main.cmbAnnouncement.SelectedItem = "Restart"
        Assert.Equal({"#announce Restart in 5 minutes!", "Restart in 5 minutes!"}, Sent(Sub() Press(Main.btAnnounce, Main.btSendToChat)))
    End Sub

    ' The package's items go out pasted, more than ten in batches of ten after the rest.
    <Fact>
    Public Sub PackageSpawnsItsItemsInBatchesOfTen()
        Main.PackagesCtrl.Save("Food", "#SpawnItem Apple 25" & vbCrLf & "#spawnitem Water_05l")
        Main.cmbPackages.SelectedItem = "Food"
        Assert.Equal({"#spawnitem apple 5", "#spawnitem apple 10", "#spawnitem apple 10", "#spawnitem Water_05l"},
                     Sent(Sub() Press(Main.btSpawn)))
    End Sub

    ' A saved command that takes a location gets the own location (see above) and is sent.
    <Fact>
    Public Sub CommandWithOwnLocationIsSent()
        Registry.CurrentUser.CreateSubKey("SOFTWARE\Valve\Steam").SetValue("SteamPath", Path.Combine(ScumClientFixture.Stubs, "steam"))
        Main.CommandsCtrl.Remove("#teleport,location ")
        Main.CommandsCtrl.Save("#teleport,location")
        Main.lsbCommands.SelectedItem = Main.lsbCommands.Items.Cast(Of String)().First(Function(c) c.StartsWith("#teleport,"))
        Assert.Equal({"#location 76561198000000001 true", "#teleport -117520.5 -66730.2 36120.0 "}, Sent(Sub() Press(Main.btCommandLocation, Main.btSendCurrentCommand)))
    End Sub

    ' Saves and deletes from the list leave the other lines of Commands.lst as they are, and a send
    ' leaves the chosen command in place for the next one.
    <Fact>
    Public Sub CommandsAreSavedDeletedAndSentTwice()
        File.WriteAllLines(Main.Config.CommandFilePath, {"#setweather,number", "#teleport,location", "#spawnanimal,animal|number", "#settime 12", "#MapTeleport"})
        Main.CommandsCtrl.ReadCommands()
        Assert.Equal({"#setweather 2 ", "#setweather 3 ", "MSG: Invalid command:" & Environment.NewLine & "#nosuchcommand"},
                     Sent(Sub()
                              For Each Line In {"#spawnzombie,zombie|number", "#showflaginfo true", "#nosuchcommand"}
                                  Main.tbCurrentCommand.Text = Line : Press(Main.btCommandSave)
                              Next
                              For Each Line In {"#settime 12 ", "#teleport,location ", "#spawnanimal,animal|number "}
                                  Main.lsbCommands.SelectedItem = Line : Press(Main.btDeleteCommand)
                              Next
                              Main.lsbCommands.SelectedItem = "#setweather,number "
                              Main.tbNumber.Text = "2" : Press(Main.btSendCurrentCommand)
                              Main.tbNumber.Text = "3" : Press(Main.btSendCurrentCommand)
                          End Sub))
        Dim Kept = {"#setweather,number", "#MapTeleport", "#spawnzombie,zombie|number", "#showflaginfo true"}
        Assert.Equal(Kept, File.ReadAllLines(Main.Config.CommandFilePath))
        Main.CommandsCtrl.ReadCommands()
        Assert.Equal(Kept, Main.CommandsCtrl.List.Select(Function(c) c.CommandFullString))
    End Sub

    ' Choosing another command after a zombie command leaves no zombie or number behind.
    <Fact>
    Public Sub CommandChosenAfterAZombieCommandStartsClean()
        File.WriteAllLines(Main.Config.CommandFilePath, {"#spawnzombie,zombie|number", "#spawnanimal,animal|number"})
        Main.CommandsCtrl.ReadCommands()
        Main.tbCurrentCommand.Text = "#setweather,number" : Press(Main.btCommandSave)
        Dim Zombie = Main.cmbZombies.Items(1), Animal = Main.cmbAnimals.Items(1)
        Assert.Equal({$"#spawnzombie {Zombie} 2 ", "#setweather 1 ", $"#spawnanimal {Animal} 2 "},
                     Sent(Sub()
                              Main.lsbCommands.SelectedItem = "#spawnzombie,zombie|number "
                              Main.cmbZombies.SelectedItem = Zombie : Main.tbNumber.Text = "2" : Press(Main.btSendCurrentCommand)
                              Main.lsbCommands.SelectedItem = "#setweather,number "
                              Assert.False(Main.cmbZombies.Enabled)
                              Main.tbNumber.Text = "1" : Press(Main.btSendCurrentCommand)
                              Main.lsbCommands.SelectedItem = "#spawnzombie,zombie|number "
                              Main.cmbZombies.SelectedItem = Zombie : Main.tbNumber.Text = "3"
                              Main.lsbCommands.SelectedItem = "#spawnanimal,animal|number "
                              Assert.Equal({True, False}, {Main.cmbAnimals.Enabled, Main.cmbZombies.Enabled})
                              Main.cmbAnimals.SelectedItem = Animal : Main.tbNumber.Text = "2" : Press(Main.btSendCurrentCommand)
                          End Sub))
    End Sub
#End Region

#Region "Vehicles, squads, flags"
    <Fact>
    Public Sub GetVehiclesListsTheSpawnedVehicles()
        Assert.Equal({"#listspawnedvehicles true"}, Sent(Sub() Press(Main.btGetVehicles)))
        Assert.Equal("8", Main.lblVehicleCount.Text)
        Assert.Contains("1004 | Bus | BPC_WolfsWagen | X=250000.0 Y=-80000.0 Z=900.0", Main.lsbVehicles.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub VehicleTeleportAliasAndDelete()
        Press(Main.btGetVehicles)
        Main.lsbVehicles.SelectedItem = Main.lsbVehicles.Items.Cast(Of String)().First(Function(v) v.StartsWith("1003 "))
        Assert.Equal({"#teleporttovehicle 1003", "#renamevehicle 1003 Quad", "#DestroyVehicle 1003", "#destroyallvehicles please"},
                     Sent(Sub()
                              Press(Main.btTeleportToVehicle)
                              Main.tsmiSetAlias.PerformClick()
                              Main.lsbVehicles.SelectedItem = Main.lsbVehicles.Items.Cast(Of String)().First(Function(v) v.StartsWith("1003 "))
                              Press(Main.btDeleteVehicle)
                              Press(Main.btDeleteAllEntriesFromVehilcle)
                          End Sub, "Quad"))
    End Sub

    <Fact>
    Public Sub AliasSetInVehicleInfoShowsInTheList()
        Press(Main.btGetVehicles)
        Main.lsbVehicles.SelectedItem = Main.lsbVehicles.Items.Cast(Of String)().First(Function(v) v.StartsWith("1003 "))
        EconomyManagerTests.Answer(Of VehicleInfoView)(Sub(f)
                                                           f.tbVehicleAlias.Text = "Dirt"
                                                           f.btRenameCurrentVehicle.PerformClick()
                                                           f.Close()
                                                       End Sub)
        Assert.Equal({"#renamevehicle 1003 Dirt"}, Sent(Sub() Main.tsmiVehicleInfo.PerformClick()))
        Assert.Contains(Main.lsbVehicles.Items.Cast(Of String), Function(v) v.StartsWith("1003 | Dirt |"))
    End Sub

    <Fact>
    Public Sub GetSquadsListsSquadsAndTheirMembers()
        Assert.Equal({"#dumpallsquadsinfolist true"}, Sent(Sub() Press(Main.btGetSquads)))
        Assert.Equal({"Night Bears [NB] (SquadID: 12)", "Wolves (SquadID: 11)"}, Main.lsbSquads.Items.Cast(Of String))
        Main.lsbSquads.SelectedIndex = 1
        Assert.Equal(3, Main.lsbSquadMembers.Items.Count)
        Assert.StartsWith(Bert & " | Bert | Bertram | ", Main.lsbSquadMembers.Items(0))
    End Sub

    <Fact>
    Public Sub DeleteSquadAndBanMember()
        File.WriteAllText(Main.Config.BanLogFilePath, "")
        Press(Main.btGetSquads)
        Main.lsbSquads.SelectedIndex = 1
        Main.lsbSquadMembers.SelectedIndex = 0
        Assert.Equal({"#ban " & Bert, "#resetsquadinfo 11", "#dumpallsquadsinfolist true"}, Sent(Sub()
                                                                                                   Main.tmsiSquadListBan.PerformClick()
                                                                                                   Press(Main.btDeleteSquad)
                                                                                               End Sub))
    End Sub

    <Fact>
    Public Sub GetFlagsReadsEveryPage()
        Assert.Equal({"#listflags 1 true", "#listflags 2 True", "#listflags 3 True"}, Sent(Sub() Press(Main.btGetFlags)))
        Assert.Equal("12", Main.lblFlagCount.Text)
        Assert.Contains("| No Owner | 205 | X=10000.0 Y=10000.0 Z=10.0", Main.clbFlags.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub TeleportToFlag()
        Press(Main.btGetFlags)
        Main.clbFlags.SelectedItem = Main.clbFlags.Items.Cast(Of String)().First(Function(f) f.Contains("| 210 |"))
        Assert.Equal({"#Teleport X=500.0 Y=600.0 Z=310.0"}, Sent(Sub() Press(Main.btTeleportToFlag)))
    End Sub
#End Region
End Class
