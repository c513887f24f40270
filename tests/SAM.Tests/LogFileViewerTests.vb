Imports SAM.Views

' The log file viewer as the user opens it from the main window, on a log folder of its own.
<Collection("UI")>
Public Class LogFileViewerTests

    <Fact>
    Public Sub PlayersSearchAndASecondSearchInTheMiddleOfTheFirst()
        Dim Folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "sam-logs")).FullName
        For Each Log In {("login_20240501120000.log", "22.01.2023-18.30.45: '127.0.0.1 76561198000000002:Bert(2)' logged in at: X=1.0 Y=2.0 Z=3.0" & vbLf &
                                                      "22.01.2023-19.30.45: '127.0.0.1 76561198000000003:Carl(3)' logged in at: X=4.0 Y=5.0 Z=6.0"),
                         ("chat_20240502120000.log", "2024.05.02-12.10.00: '76561198000000002:Bert(2)' 'Global: hello from Bert, hello to all of you'"),
                         ("kill_20240503120000.log", "2024.05.03-12.10.00: Died: Carl (76561198000000003), Killer: Anna (76561198000000001)")}
            File.WriteAllText(Path.Combine(Folder, Log.Item1), Log.Item2 & vbLf, Text.Encoding.Unicode)
        Next
        My.Settings.LogFileFolderPath = ""
        My.Settings.IncludeSubLogFolder = False
        My.MyProject.Forms.MainView.Show()
        My.MyProject.Forms.MainView.tsmiLFV.PerformClick()
        Dim Viewer = Application.OpenForms.OfType(Of LogFileViewerView)().Single()
        Viewer.tbLogFilePath.Text = Folder
        ' The player list before the log files are loaded lists nothing.
        Viewer.btLoadUserList.PerformClick()
        Assert.Equal(0, Viewer.tvLogFiles.Nodes.Count)
        Viewer.btLoadLogFiles.PerformClick()
        Viewer.btLoadUserList.PerformClick()
        Assert.Equal({"Bert", "Carl"}, Viewer.UserList.Select(Function(u) DirectCast(u, SAM.Models.ScumUser).UserName))
        ' The same search twice, and a third pressed while the second reads its files.
        Viewer.tbLogFileSearchText.Text = "Bert"
        Viewer.btLogSearch.PerformClick()
        Viewer.BeginInvoke(Sub() Viewer.btLogSearch.PerformClick())
        Viewer.btLogSearch.PerformClick()
        Application.DoEvents()
        Dim Found = Viewer.tvLogFiles.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text.Contains("Bert"))
        ' The login hit, viewed, offers its line's login location to teleport to.
        Dim Hit = Found.Nodes.Cast(Of TreeNode)().SelectMany(Function(g) g.Nodes.Cast(Of TreeNode)()).Single(Function(n) n.Text = "login").Nodes(0).Nodes(0)
        Viewer.tvLogFiles.SelectedNode = Hit
        GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(Viewer.tvLogFiles, {New TreeNodeMouseClickEventArgs(Hit, MouseButtons.Left, 2, 0, 0)})
        Viewer.lvLogFileContent.Focus()
        Viewer.lvLogFileContent.Items(0).Selected = True
        Dim Locations = Viewer.tsmiTeleportToLFV.DropDownItems.Count
        Viewer.btClose.PerformClick()
        Directory.Delete(Folder, True)
        Assert.EndsWith("Bert(2)", Found.Text)
        Assert.Equal(2, Found.Nodes.Count)
        Assert.Equal(1, Locations)
    End Sub
End Class
