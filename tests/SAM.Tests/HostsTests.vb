Imports System.Net
Imports Microsoft.Win32
Imports SAM
Imports SAM.Utils
Imports SAM.Views

' The jobs that reach BattleMetrics, the update server, Steam, the desktop shell and the game's log,
' run against the stand-ins of stubs/ (see README) as stubs/start.sh sets them up.
<Collection("UI")>
Public Class HostsTests
    Private Shared ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs"))
    Private Shared ReadOnly Update As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "sam-hosts-update")).FullName

    ' The web stand-in on a free port of 127.0.0.1, serving the update files of the given folder.
    Private Shared Function WebHostAt(updateFolder As String) As String
        Dim Free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        Free.Start() : Dim Port = CType(Free.LocalEndpoint, IPEndPoint).Port : Free.Stop()
        Dim Host As New Threading.Thread(Sub() WebHost.Main({Port.ToString(), Path.Combine(Stubs, "WebHost/servers.json"), updateFolder})) With {.IsBackground = True}
        Host.Start()
        WaitFor(Function()
                    Try
                        Using New Sockets.TcpClient("127.0.0.1", Port) : End Using
                        Return True
                    Catch ex As Sockets.SocketException
                        Return False
                    End Try
                End Function)
        Return $"http://127.0.0.1:{Port}/"
    End Function

    Friend Shared Sub WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 10)
        Dim Until = DateTime.Now.AddSeconds(seconds)
        While Not done() AndAlso DateTime.Now < Until
            Application.DoEvents() : Threading.Thread.Sleep(50)
        End While
    End Sub

    ' Runs the job; each modal window of type T that it opens is handed to the reply, which closes it.
    Private Shared Sub Reply(Of T As Form)(job As Action, reply As Action(Of T))
        Dim Poll As New Timer With {.Interval = 300}
        AddHandler Poll.Tick, Sub()
                                  Dim Shown = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                  Poll.Stop()
                                  If Shown IsNot Nothing Then reply(Shown)
                                  Poll.Start()
                              End Sub
        Poll.Start()
        Try
            job()
        Finally
            Poll.Dispose()
        End Try
    End Sub

    ' The texts of the message boxes the job shows; each is closed.
    Private Shared Function Messages(job As Action) As List(Of String)
        Dim Seen As New List(Of String)
        Reply(Of MsgBoxView)(job, Sub(box)
                                      Seen.Add(box.Prompt.Text)
                                      box.Close()
                                  End Sub)
        Return Seen
    End Function

    ' Each test reaches this machine only: both addresses point at a web stand-in, whose update
    ' folder holds no version until a test writes one.
    Public Sub New()
        File.Delete(Path.Combine(Update, "version.txt"))
        My.Settings.BattleMetricsUrl = WebHostAt(Update)
        My.Settings.UpdateUrl = My.Settings.BattleMetricsUrl & "SAM/"
    End Sub

    <Fact>
    Public Sub StandByShowsPlayersAndRankOfTheStoredServer()
        My.Settings.ServerID = "4711002"
        Using StandBy As New StandByView()
            StandBy.Show()
            WaitFor(Function() StandBy.SAM.Text.Contains("|"))
            ' As going back to the main window does, so that the refresh does not outlive the window.
            StandBy.ServerInfoThread.Abort()
            Assert.Equal($"5/32 | {Tools.GetStr("Rank")} 1208   {Tools.GetStr("Time")}03:05", StandBy.SAM.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ServerBrowserFindsServersByNameAndStoresTheChosenOne()
        Dim Main = My.MyProject.Forms.MainView
        Main.Show()
        Dim Found As New List(Of String)
        Reply(Of ServerBrowserView)(Sub() Main.tsmiBattlemetics.PerformClick(),
                                    Sub(browser)
                                        browser.tbSearchString.Text = "elder isle"
                                        browser.btSearch.PerformClick()
                                        Found.AddRange(browser.lsbSearchResult.Items.Cast(Of String))
                                        browser.lsbSearchResult.SelectedIndex = 1
                                        browser.btYes.PerformClick()
                                    End Sub)
        Assert.Equal({"4711001 | Elder Isle PvE - Trader - 2x Loot | Rank:152 | IP:203.0.113.10",
                      "4711002 | Elder Isle PvP Hardcore | Rank:1208 | IP:203.0.113.11"}, Found)
        Assert.Equal("4711002", My.Settings.ServerID)
        Assert.Equal("Elder Isle PvP Hardcore", Main.tsmiServerID.Text)
        Assert.StartsWith($"5/32 | {Tools.GetStr("Rank")} 1208", Main.lblPlayers.Text)
    End Sub

    <Fact>
    Public Sub CheckForUpdateReportsWhatTheUpdateServerHolds()
        Dim Main = My.MyProject.Forms.MainView
        Main.Show()
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "/temp")
        File.WriteAllText(Path.Combine(Update, "version.txt"), Main.Config.AppVersion)
        Assert.Equal({Tools.GetStr("UpdateNotExist")}, Messages(Sub() Main.tsmiCheckForUpdate.PerformClick()))
        ' The check at start stays silent.
        Assert.Empty(Messages(Sub() Main.Config.CheckUpdate()))
        File.WriteAllText(Path.Combine(Update, "version.txt"), "9.9.9")
        Dim Asked As New List(Of String)
        Reply(Of QuestionView)(Sub() Main.tsmiCheckForUpdate.PerformClick(),
                               Sub(question)
                                   Asked.Add(question.Prompt.Text)
                                   question.btNo.PerformClick()
                               End Sub)
        Assert.Equal({Tools.GetStr("UpdateExist")}, Asked)
        File.Delete(Path.Combine(Update, "version.txt"))
        Assert.Equal({Tools.GetStr("ErrorLoadingUpdateInfos")}, Messages(Sub() Main.tsmiCheckForUpdate.PerformClick()))
    End Sub

    <Fact>
    Public Sub OwnLocationTakesTheSteamIdOfTheMostRecentLogin()
        Registry.CurrentUser.CreateSubKey("SOFTWARE\Valve\Steam").SetValue("SteamPath", Path.Combine(Stubs, "steam"))
        Dim Main = My.MyProject.Forms.MainView
        Main.Show()
        ' "Your location" on the locations tab, "get user location" on the vehicles tab; each asks the game.
        For Each Button In {Main.btSetYourLocation, Main.btGetUserLocation}
            Main.TabControl1.SelectedTab = If(Button Is Main.btSetYourLocation, Main.TabPage1, Main.TabPage5)
            My.Settings.SteamID = ""
            Dim Clicked = Button
            Messages(Sub() Clicked.PerformClick())
            Assert.Equal("76561198000000001", My.Settings.SteamID)
            Assert.Equal("Admin Anna", My.Settings.SteamName)
        Next
    End Sub

    <Fact>
    Public Sub LinksFoldersPdfsAndEditorGoToTheDesktopShell()
        Dim OpenerLog = Path.Combine(Path.GetTempPath(), "sam-hosts-opener.log")
        File.Delete(OpenerLog)
        Environment.SetEnvironmentVariable("SAM_OPENER_LOG", OpenerLog)
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Stubs, "shell") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim Main = My.MyProject.Forms.MainView
        Main.Show()
        Dim Items = {Main.tsmiProgramFolder, Main.tsmiDonation, Main.Manualtsmi, Main.tsmiEditLinks}
        For Each Item In Items
            Item.PerformClick()
            Dim Lines = Array.IndexOf(Items, Item) + 1
            WaitFor(Function() File.Exists(OpenerLog) AndAlso File.ReadAllLines(OpenerLog).Length = Lines)
        Next
        Assert.Equal({"xdg-open " & Main.Config.AppFolder, "xdg-open https://donate.example/sam",
                      "xdg-open " & Main.Config.AppDocumentationFilePath, "notepad.exe " & Main.Config.LinksFilePath},
                     File.ReadAllLines(OpenerLog))
    End Sub

    ' RelogWatcher reads the log 10 s after the window is made (the baseline) and again 30 s later.
    <Fact>
    Public Sub LoginLineInTheGamesLogUnticksTheShowInfoBoxes()
        ' The main window made before the log is there does not watch it; only the new one does.
        My.MyProject.Forms.MainView.Show()
        Dim GameLog = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "/SCUM/Saved/Logs/SCUM.log"
        Directory.CreateDirectory(Path.GetDirectoryName(GameLog))
        Dim Login = "LogSCUM: '76561198000000001:Anna(1)' logged in at: ?" & Environment.NewLine
        File.WriteAllText(GameLog, Login)
        Using Main As New MainView()
            Main.Show()
            Messages(Sub() Main.chbShowPlayerInfos.Checked = True)
            WaitFor(Function() False, 15)
            File.AppendAllText(GameLog, Login)
            WaitFor(Function() Not Main.chbShowPlayerInfos.Checked, 40)
            Main.RelogWatch.Dispose()
            Assert.False(Main.chbShowPlayerInfos.Checked)
        End Using
        File.Delete(GameLog)
    End Sub
End Class
