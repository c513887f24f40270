Imports SAM.Models.Renderer
Imports SAM.Models
Imports SAM.Controller
Imports System.IO

Namespace SAM.Views
''' <summary>
''' Shows and searches the server log files.
''' </summary>
Public Class LogFileViewerView

    ' get mose movement to move the form
    Private Const HTCLIENT As Integer = &H1
    Private Const HTCAPTION As Integer = &H2
    Private Const WM_NCHITTEST As Integer = &H84

    Public LogFileFolder As DirectoryInfo
    Public VersionNumber As String
    Public Const AppName As String = "SCUM Log File Viewer"
    Public ServerLogCtrl As New SAM.Controller.ServerLogController
    Public Scum As New SAM.Controller.ScumController

    Public TeleportCtrl As New SAM.Controller.TeleportController(Scum)
    Public SrvLogs As ServerLogs = Nothing
    Public DateNode As TreeNode
    Public TypeNode As TreeNode
    ' new added to selected and unselected node
    Public LastSelectedNode As TreeNode = Nothing
    Public SelectedNodeFont As Font
    Public StandardNodeFont As Font
    Public MyParentForm As MainView
    ''' <summary>
    ''' Holds ScumUser objects only; AddUniqueEntry and the list view code cast every element.
    ''' </summary>
    Public UserList As New List(Of Object)
    Public UserListContentLoaded As Boolean = False
    ' True while the loop of Search or GetUserList runs; its DoEvents lets other clicks in, and
    ' Search, GetUserList and LoadLogFiles do nothing until the loop ends.
    Private LoopIsRunning As Boolean = False

    ' get mouse movement to move the form
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' The base handler runs first so m.Result holds the real hit-test. A client-area hit is
        ' then reported as caption, so the borderless form can be dragged by any bare area not
        ' covered by a child control.
        MyBase.WndProc(m)
        ' When in the upper part of the form, treat as caption
        If (m.Msg = WM_NCHITTEST) Then
            If (CType(m.Result, Int32) = HTCLIENT) Then
                m.Result = CType(HTCAPTION, IntPtr)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the form depending on the language chosen by the user.
    ''' </summary>
    Public Sub New()
        ' The culture must be set before InitializeComponent, because ApplyResources picks the
        ' localized texts and layout by CurrentUICulture. Any value other than "de" gets the same
        ' culture as "en".
        Select Case My.Settings.Language
            Case "de"
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("de-DE")
            Case "en"
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
            Case Else
                System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
        End Select

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        ' Set the renderer of the context menue
        Me.cmsLogContentListVIew.Renderer = New ContextMenueRenderer
        Me.cmsLogFileTree.Renderer = New ContextMenueRenderer
    End Sub

    ''' <summary>
    ''' Here some basic settings gets ready to work with everything
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub BlackForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        VersionNumber = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        lblTitel.Text = AppName
        Me.Text = Me.lblTitel.Text
        If System.IO.Directory.Exists(My.Settings.LogFileFolderPath) Then tbLogFilePath.Text = My.Settings.LogFileFolderPath
        ' Reads the text box, so a saved path that no longer exists loads nothing.
        If System.IO.Directory.Exists(tbLogFilePath.Text) Then LoadLogFiles()
        tvLogFiles.Sort()

        ' get Font to choose the selected and unselected node from TreView
        SelectedNodeFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold)
        StandardNodeFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
        ManageContextMenues()

        ' Add form on top  
        Me.TopMost = My.Settings.AlwaysOnTop
        ' If this changes the check state, CheckedChanged saves the setting again.
        Me.cbRecursiv.Checked = My.Settings.IncludeSubLogFolder
    End Sub

    ''' <summary>
    ''' This function closes all opened TreeNodes
    ''' </summary>
    Private Sub CollapsNodes()
        If tvLogFiles.SelectedNode IsNot Nothing Then
            tvLogFiles.SelectedNode.Collapse(False)
        Else
            For Each node As TreeNode In tvLogFiles.Nodes()
                node.Collapse(True)
            Next
        End If
    End Sub

    ''' <summary>
    ''' This function expands the selected TreeNode and its sub nodes.
    ''' </summary>
    Private Sub ExpandNodes()
        If tvLogFiles.SelectedNode IsNot Nothing Then
            tvLogFiles.SelectedNode.ExpandAll()
        End If
    End Sub

    ''' <summary>
    ''' Add all log files that contain the search key into a directory and
    ''' create an entry in the TreeView control. This is searched in all 
    ''' files and is not related to log files found by SAM.
    ''' This function searches in real time.
    ''' </summary>
    Private Sub Search()
        If tbLogFileSearchText.Text <> "" Then
            'first data validation
            If Not ValidateDateInputFromUser() Then
                Dim msgbox As MsgBoxView = New MsgBoxView(Utils.Tools.GetStr("WrongDateInput"))
            Else
                'continue whith searching
                If SrvLogs IsNot Nothing AndAlso Not LoopIsRunning Then
                    Dim mainSearchNode As TreeNode
                    ' A root whose text before "(" equals this label is reused with its counter
                    ' stripped and its old results cleared, and the new count is appended after
                    ' the loop.
                    mainSearchNode = GetSearchNode(Utils.Tools.GetStr("SearchNode") & " " & tbLogFileSearchText.Text)
                    mainSearchNode.Nodes.Clear()

                    ' These assign the form fields TypeNode and DateNode; GetLogFiles uses
                    ' same-named locals instead.
                    TypeNode = mainSearchNode.Nodes.Add(Utils.Tools.GetStr("TypeNode"))
                    DateNode = mainSearchNode.Nodes.Add(Utils.Tools.GetStr("DateNode"))

                    Dim TreeNodeCounter As Integer = 0
                    LoopIsRunning = True
                    For Each ServerLog As ServerLog In SrvLogs.List
                        ' Maximum is the list count set in GetLogFiles and Value goes back to 0 at
                        ' the end; stepping past Maximum makes ProgressBar throw.
                        Me.ProcessProgressBar.Value += 1
                        Me.ProcessProgressBar.Update()
                        ' DoEvents keeps the form painting during the reads, but it also lets
                        ' other clicks run in the middle of this loop; LoopIsRunning turns them
                        ' away.
                        Application.DoEvents()

                        ' Each file is read whole as UTF-16 before the type and date filters run,
                        ' so every listed file is read even when it is filtered out.
                        Dim FileContent As String = My.Computer.FileSystem.ReadAllText(ServerLog.FullName, System.Text.Encoding.Unicode)
                        ' Or and And evaluate both sides; only the content test behind AndAlso is
                        ' skipped when the type or date test fails. An empty type selection
                        ' matches every type, and all comparisons ignore case.
                        If (cmbLogType.Text = "" Or cmbLogType.Text.ToLower = ServerLog.LogType.ToLower) _
                            And LogFileMatchWithUserDate(ServerLog.LogDate) _
                            AndAlso FileContent.ToLower.Contains(tbLogFileSearchText.Text.ToLower) Then

                            Dim FoundTypeNode As TreeNode
                            Dim FoundDateNode As TreeNode

                            ' Each hit is added twice, under type then date and under date then
                            ' type, so TreeNodeCounter counts files, not nodes.
                            FoundTypeNode = GetParentNode(ServerLog.LogType, TypeNode)
                            FoundTypeNode = GetParentNode(ServerLog.LogDate, FoundTypeNode)
                            FoundTypeNode = FoundTypeNode.Nodes.Add(ServerLog.Name)

                            ' The full path in Tag is what ShowLogFileContent, OpenLogFile and
                            ' CopyLogFile read back.
                            FoundTypeNode.Tag = ServerLog.FullName

                            FoundDateNode = GetParentNode(ServerLog.LogDate, DateNode)
                            FoundDateNode = GetParentNode(ServerLog.LogType, FoundDateNode)
                            FoundDateNode = FoundDateNode.Nodes.Add(ServerLog.Name)
                            FoundDateNode.Tag = ServerLog.FullName
                            TreeNodeCounter += 1
                        End If
                    Next
                    LoopIsRunning = False
                    mainSearchNode.Text &= "(" & TreeNodeCounter & ")"
                    Me.ProcessProgressBar.Value = 0

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Here all the log folders get created 
    ''' </summary>
    Private Sub LoadLogFiles()
        If LoopIsRunning Then Exit Sub
        ' Clearing removes every root, including search and Players nodes.
        Me.tvLogFiles.Nodes.Clear()
        ServerLogCtrl.Read(Me.tbLogFilePath.Text, True)
        ' The setting decides here; the check box only writes the setting when toggled.
        If My.Settings.IncludeSubLogFolder AndAlso Utils.Tools.CheckFolderExist(Me.tbLogFilePath.Text, False) Then GetLogFilderSubFolders(Me.tbLogFilePath.Text)
        Me.GetLogFiles()
    End Sub

    Private Sub GetLogFilderSubFolders(ByVal Path As String)
        Dim CurentDir As New System.IO.DirectoryInfo(Path)
        If CurentDir.GetDirectories.Count > 0 Then
            For Each SubFolder As DirectoryInfo In CurentDir.GetDirectories()
                ServerLogCtrl.Read(SubFolder.FullName, False)
                ' Depth-first: each subfolder is read before its own subfolders.
                If SubFolder.GetDirectories.Count > 0 Then Me.GetLogFilderSubFolders(SubFolder.FullName)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Checks the log folder for files and adds them to the Treeview.
    ''' </summary>
    Private Sub GetLogFiles()
        ' RegEx LogFileName Format "%UnrealVersion"_"%DateTime: YYYY.MM.DD_mm-ss_SSS.%LogType"_"GlobalCounterVariableInt.log
        Me.ProcessProgressBar.Value = 0
        Dim parentNodeDateNode As TreeNode
        ' Roots are found by key, not text, because their text carries the localized label plus a
        ' counter.
        If tvLogFiles.Nodes("DateNode") IsNot Nothing Then
            parentNodeDateNode = tvLogFiles.Nodes("DateNode")
        Else
            parentNodeDateNode = tvLogFiles.Nodes.Add("DateNode", Utils.Tools.GetStr("DateNode"))
        End If

        Dim parentNode As TreeNode
        If tvLogFiles.Nodes("TypeNode") IsNot Nothing Then
            parentNode = tvLogFiles.Nodes("TypeNode")
        Else
            parentNode = tvLogFiles.Nodes.Add("TypeNode", Utils.Tools.GetStr("TypeNode"))
        End If
        ' These locals shadow the form fields of the same name, so this method leaves Me.TypeNode
        ' and Me.DateNode untouched.
        Dim TypeNode As New TreeNode
        Dim DateNode As New TreeNode
        Me.SrvLogs = ServerLogCtrl.ServerLogs

        ' Search and GetUserList step the same bar without resetting Maximum, so they rely on it
        ' matching SrvLogs.List.Count.
        Me.ProcessProgressBar.Maximum = Me.SrvLogs.List.Count

        For Each ServerLog As ServerLog In Me.SrvLogs.List
            Me.ProcessProgressBar.Value += 1
            Me.ProcessProgressBar.Update()
            ' Entries whose Size equals "98" are left out of the tree and the type list, but they
            ' stay in SrvLogs.List, so Search and GetUserList still visit them.
            If ServerLog.Size <> "98" Then
                ' add log file by type

                TypeNode = GetParentNode(ServerLog.LogType, parentNode)
                TypeNode = GetParentNode(ServerLog.LogDate, TypeNode)
                ' The full path is the node key, while only the file name is shown.
                TypeNode = TypeNode.Nodes.Add(ServerLog.FullName, ServerLog.Name)
                TypeNode.Tag = ServerLog.FullName

                ' add log files by date
                DateNode = GetParentNode(ServerLog.LogDate, parentNodeDateNode)
                DateNode = GetParentNode(ServerLog.LogType, DateNode)
                DateNode = DateNode.Nodes.Add(ServerLog.FullName, ServerLog.Name)
                DateNode.Tag = ServerLog.FullName

                AddLogFileType(ServerLog.LogType)
            End If
        Next
        Dim NodeCount As Integer
        ' Only childless nodes are counted, so this is the number of files; the date tree holds
        ' the same files, hence both roots get the same number.
        NodeCount += GetCountOfNodeEntries(parentNode, NodeCount)
        parentNode.Text = $"{Utils.Tools.GetStr("TypeNode")}({NodeCount})"
        parentNodeDateNode.Text = $"{Utils.Tools.GetStr("DateNode")}({NodeCount})"
        Me.ProcessProgressBar.Value = 0
    End Sub

    ''' <summary>
    ''' Returns the child node with the given text or adds it if there is none.
    ''' </summary>
    Private Function GetParentNode(ByVal Value As String, ByVal ParentNode As TreeNode) As TreeNode
        For Each Node As TreeNode In ParentNode.Nodes
            If Node.Text = Value Then
                Return Node
            End If
        Next
        Return ParentNode.Nodes.Add(Value)
    End Function

    ''' <summary>
    ''' In the name of type and date nodes the total number of log files contained is entered. 
    ''' </summary>
    ''' <param name="CurrentNode"></param>
    ''' <param name="NodeCount"></param>
    ''' <returns></returns>
    Private Function GetCountOfNodeEntries(ByVal CurrentNode As TreeNode, ByRef NodeCount As Integer) As Integer
        For Each Node As TreeNode In CurrentNode.Nodes
            If Node.Nodes.Count > 0 Then
                GetCountOfNodeEntries(Node, NodeCount)
            End If

            If Node.Nodes.Count = 0 Then
                NodeCount += 1
            End If
        Next
        Return NodeCount
    End Function

    ''' <summary>
    ''' Logfilde Types sorted into combboxitems
    ''' Just for better search
    ''' </summary>
    Private Sub AddLogFileType(ByVal value As String)
        For Index As Integer = 0 To cmbLogType.Items.Count - 1
            If cmbLogType.Items(Index).ToString = value Then Exit Sub
        Next
        cmbLogType.Items.Add(value)
    End Sub

    Private Sub AddToLogFileTreeView(ByVal ParentNode As TreeNode,
                                     ByVal LogFileName As String)
        ParentNode.Nodes.Add(LogFileName)
    End Sub

    ''' <summary>
    ''' Resets every row to white with a regular 9.75 font, then shades rows 0, 2, 4 and so on in
    ''' wheat. It wipes any green marking, so it has to run before rows are highlighted.
    ''' </summary>
    Private Sub ColorUp()
        'define new font
        Dim _FontBold As New Font("Microsoft Sans Serif", 9.75)
        'reset every listview entry
        For Each ctItem As ListViewItem In lvLogFileContent.Items
            ctItem.BackColor = Color.White
            ctItem.Font = _FontBold
        Next
        For ItemID As Integer = 0 To (lvLogFileContent.Items.Count - 1) Step 2
            lvLogFileContent.Items(ItemID).BackColor = Color.Wheat
        Next
    End Sub

    ''' <summary>
    ''' Displays a readable form of the text entries from the selected log file in the ListView control.
    ''' </summary>
    Private Sub ShowLogFileContent()
        If Me.tvLogFiles.SelectedNode Is Nothing Then Exit Sub
        ' change listentries color
        Dim nodeBoldFont As New Font("Microsoft Sans Serif", 9.75, FontStyle.Bold)


        ' look at node if it is from Playerlist of not
        If tvLogFiles.SelectedNode.Parent IsNot Nothing AndAlso tvLogFiles.SelectedNode.Parent.Text.Contains(Utils.Tools.GetStr("Players")) Then
            ColorUp()
            LoadUserListIntoListView()
            ' Player nodes read "UserName(SteamID)", e.g. "Bob(123)" gives SteamId "123" and
            ' UserName "Bob"; a name containing "(" shifts the split.
            Dim SteamId As String = tvLogFiles.SelectedNode.Text.Split(Convert.ToChar("("))(1).Replace(")", "")
            Dim UserName As String = tvLogFiles.SelectedNode.Text.Split(Convert.ToChar("("))(0)
            ' this case want to show all entry containing this user in loadded log file in listview
            For Each lvi As ListViewItem In lvLogFileContent.Items
                If lvi.Text.Contains(SteamId) Then
                    lvi.Selected = True
                    lvi.EnsureVisible()
                    ' Selecting and then deselecting scrolls the line into view without leaving it
                    ' selected; the green background marks it instead.
                    lvi.Selected = False
                    lvi.BackColor = Color.LightGreen
                    lvi.Font = nodeBoldFont
                    Me.tbLogFileSearchText.Text = UserName
                End If
            Next
            Exit Sub
        End If

        Dim FileName As String = $"{tvLogFiles.SelectedNode.Tag}"
        ' Group and player nodes carry no Tag, so the name is empty and nothing is loaded.
        If Not File.Exists(FileName) Then
            Exit Sub
        End If


        Me.lvLogFileContent.Items.Clear()
        Me.lvLogFileContent.Sorting = Windows.Forms.SortOrder.None
        ' Split on LF only: with CRLF files each entry keeps its trailing CR, and only completely
        ' empty pieces are skipped.
        Dim Lines As String() = File.ReadAllText(FileName, System.Text.Encoding.Unicode).Split(Convert.ToChar(vbLf))
        For Each Line As String In Lines
            If Line <> "" Then
                lvLogFileContent.Items.Add(Line)
            End If
        Next

        ' change listentries color
        ColorUp()

        ' it is possible to select more than one entry now so also the copy all item of the contextmenue should be dissabled
        UserListContentLoaded = False
        If lvLogFileContent.Items.Count > 0 Then
            tsmiCopyAll.Enabled = True
        Else
            tsmiCopyAll.Enabled = False
        End If

        ' marke every entry with search text if there is one and select parent node and select the nodes the search key has been found in
        Dim FileSearchCounter As Integer = 0
        If Me.tbLogFileSearchText.Text <> "" Then
            ' Leaf nodes under a search node sit four levels deep (search node, type or date
            ' group, first key, second key, file), so a fourth parent exists only for search
            ' results; in the normal tree the fourth parent of a file is Nothing.
            If tvLogFiles.SelectedNode.Parent.Parent.Parent.Parent IsNot Nothing Then
                Dim SearchString As String
                ' The key is taken from the search node's text, not from the text box, so
                ' highlighting matches the key that produced this result.
                SearchString = Me.GetSearchStringFromNode(tvLogFiles.SelectedNode.Parent.Parent.Parent.Parent.Text)
                If tvLogFiles.SelectedNode.Parent.Parent.Parent.Parent.Text.ToLower.Contains(SearchString.ToLower) Then

                    ' make the enntry recouded the search key bold
                    For Each lvi As ListViewItem In lvLogFileContent.Items
                        If lvi.Text.ToLower.Contains(SearchString.ToLower) Then
                            FileSearchCounter += 1
                            lvi.Selected = True
                            lvi.EnsureVisible()
                            'Allow multi select
                            lvi.Selected = False
                            lvi.BackColor = Color.LightGreen
                            lvi.Font = nodeBoldFont
                        End If
                    Next

                    ' manage the node the search key have been found in
                    tvLogFiles.SelectedNode.Text = Me.CleanUpNodeName(Me.tvLogFiles.SelectedNode.Text) & "(" & FileSearchCounter & ")"
                End If
            End If
        End If

    End Sub

    Private Sub tsmiCopy_Click(sender As Object, e As EventArgs) Handles tsmiCopy.Click
        Me.CopySelectedLogContentEntries()
    End Sub

    ''' <summary>
    ''' Copy the selected entries to the clipboard.
    ''' </summary>
    Private Sub CopySelectedLogContentEntries()
        Dim Value As String = ""
        Dim SelectedItemsCount As Integer
        SelectedItemsCount = lvLogFileContent.SelectedItems.Count
        ' Clipboard.SetText rejects an empty string, hence the exit with no selection. One entry
        ' is copied without a trailing LF; with several, each ends with LF.
        Select Case SelectedItemsCount
            Case 0 ' do nothing
                Exit Sub
            Case 1
                Value = lvLogFileContent.SelectedItems(0).Text
            Case Is > 1
                For Each LogEntry As ListViewItem In Me.lvLogFileContent.SelectedItems
                    Value &= LogEntry.Text & Convert.ToChar(vbLf)

                Next
        End Select

        Clipboard.SetText(Value)
    End Sub

    ''' <summary>
    ''' Copy all entries to the clipboard.
    ''' </summary>
    Private Sub CopyAllLogContentEntries()
        Dim Text As String = ""
        ' The count check keeps an empty string away from Clipboard.SetText.
        If Me.lvLogFileContent.Items.Count > 0 Then
            For Each LogEntry As ListViewItem In Me.lvLogFileContent.Items
                Text &= LogEntry.Text & Convert.ToChar(vbLf)
            Next
            Clipboard.SetText(Text)
        End If
    End Sub

    ''' <summary>
    ''' Start the selected Logfile to read
    ''' </summary>
    Private Sub OpenLogFile()
        ' The Tag is the full path; the menu item is enabled only when that file exists.
        Utils.Tools.StartProcess($"{tvLogFiles.SelectedNode.Tag}")
    End Sub

    ''' <summary>
    '''  copy file to clipboard
    ''' </summary>
    Private Sub CopyLogFile()
        Dim myList = New List(Of String) From {$"{tvLogFiles.SelectedNode.Tag}"}
        ' FileDrop with a path array lets the file itself be pasted into Explorer; True keeps the
        ' data on the clipboard after the program exits.
        Clipboard.SetDataObject(New DataObject(DataFormats.FileDrop, myList.ToArray), True)
    End Sub

    Private Sub GetUserList()
        If Utils.Tools.CheckFolderExist(Me.tbLogFilePath.Text, False) AndAlso SrvLogs IsNot Nothing AndAlso Not LoopIsRunning Then
            Me.UserList.Clear()

            ' UserList will be filled from every "Login" Log Files
            Dim ScumUser As ScumUser

            ' Cleared so LoadUserListIntoListView rebuilds the list instead of keeping the
            ' previous one.
            Me.UserListContentLoaded = False

            ' Get every "Login" log files from "SrvLogs" object and
            ' going through line by line and looking for steam-id
            ' also there is a check if the filename   '"UnrealVersion"_"DateTime.LogTypeParam"'
            ' match the user selected date range.
            LoopIsRunning = True
            For Each LogEntry In SrvLogs.List
                ' SrvLogs is filled by GetLogFiles, so nothing is listed before log files are
                ' loaded; the bar steps once per file, login or not.
                Me.ProcessProgressBar.Value += 1
                Me.ProcessProgressBar.Update()
                Application.DoEvents()
                ' The file date is checked here, and each login line is checked again by its own
                ' date.
                If LogEntry.LogType.ToLower = "login" And LogFileMatchWithUserDate(LogEntry.LogDate) Then
                    Dim file As IO.StreamReader

                    file = My.Computer.FileSystem.OpenTextFileReader(LogEntry.FullName, System.Text.Encoding.Unicode)
                    Do While file.EndOfStream = False
                        Dim Line As String = file.ReadLine()
                        If Line.Contains("logged in at") Then
                            ' The text before the first ":" is the timestamp; FormatLoginDate
                            ' reverses its dotted parts and keeps hours and minutes, e.g.
                            ' "22.01.2023-18.30.45" becomes "2023.01.22 18:30".
                            Dim LoginDate As String = FormatLoginDate(Line.Split(Convert.ToChar(":"))(0))
                            ' Removes the first two space-separated words of the line.
                            Line = Line.Replace(Line.Split(Convert.ToChar(" "))(0) & " " & Line.Split(Convert.ToChar(" "))(1), "")
                            Line = Line.Trim
                            Line = Line.Replace("(as drone)", "")
                            ' Everything from the last "(" on is dropped; a line without "(" makes
                            ' Substring throw, and nothing here catches it.
                            Line = Line.Substring(0, Line.LastIndexOf("("))

                            ' Only the date part before the space is compared with the range.
                            If LogFileMatchWithUserDate(LoginDate.Split(Convert.ToChar(" "))(0)) Then
                                ScumUser = New ScumUser(Line.Split(Convert.ToChar(":"))(1), Line.Split(Convert.ToChar(":"))(0), LoginDate)
                                ' AddUniqueEntry matches by UserName only and keeps the latest
                                ' login date for that name.
                                Me.UserList = Me.AddUniqueEntry(Me.UserList, ScumUser, LoginDate)
                            End If
                        End If
                    Loop
                    file.Close()
                End If
            Next
            LoopIsRunning = False


            Dim UserListTreeviewItem As TreeNode = tvLogFiles.Nodes.Add(Utils.Tools.GetStr("Players"))

            For Each User In Me.UserList
                UserListTreeviewItem.Nodes.Add(DirectCast(User, ScumUser).UserName & "(" & DirectCast(User, ScumUser).SteamID & ")")
            Next
            UserListTreeviewItem.Text &= "(" & UserListTreeviewItem.Nodes.Count.ToString & ")"
            Me.lvLogFileContent.Sorting = Windows.Forms.SortOrder.Ascending
            Me.lvLogFileContent.Items.Clear()
            Me.LoadUserListIntoListView()
            Me.ProcessProgressBar.Value = 0

        End If

    End Sub

    ''' <summary>
    ''' When the user list is displayed, it should not be regenerated unnecessarily. 
    ''' </summary>
    Private Sub LoadUserListIntoListView()
        ' Rebuilt only while the flag is False; ShowLogFileContent sets it False after loading a
        ' file.
        If Me.UserListContentLoaded = False Then
            Me.lvLogFileContent.Items.Clear()
            For Each User As ScumUser In Me.UserList
                Me.lvLogFileContent.Items.Add(Utils.Tools.GetStr("LastLogin") & " " & User.UserInfos)
            Next
            ' Every line starts with the same LastLogin prefix, so the ascending sort follows the
            ' UserInfos text.
            Me.lvLogFileContent.Sorting = Windows.Forms.SortOrder.Ascending
            UserListContentLoaded = True
            Me.ColorUp()
        End If
    End Sub

#Region " Helper for user search date range selection"


    ''' <summary>
    ''' check if usere add inconsistent value into the date field in search tool
    ''' </summary>
    ''' <returns></returns>
    Private Function ValidateDateInputFromUser() As Boolean
        If dtpDateUntil.Checked And dtpDateFrom.Checked Then
            ' From must be strictly earlier, so equal dates are rejected. One-sided or empty
            ' ranges always pass.
            If dtpDateFrom.Value < dtpDateUntil.Value Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If

    End Function


    ''' <summary>
    ''' Checks if the log file is in the correct date range for support function search tool
    ''' </summary>
    ''' <returns></returns>
    Private Function LogFileMatchWithUserDate(ByVal value As String) As Boolean
        ' if dateuntil is checked but from is not, the files up to that day match
        If Not Me.dtpDateFrom.Checked And Me.dtpDateUntil.Checked Then Return CDate(value) <= CDate(dtpDateUntil.Text)

        ' CDate parses with the current culture, so value must be in a form it accepts.
        Dim CheckValue As Date = CDate(value)
        ' The picker Text in short format has no time of day, so both bounds are midnight; a value
        ' without time matches whole days.
        Dim FormDate As Date = CDate(dtpDateFrom.Text)
        Dim UntilDate As Date = CDate(dtpDateUntil.Text)
        ' 1. case user set date range
        If dtpDateFrom.Checked And (dtpDateUntil.Checked) Then
            ' Both bounds are inclusive.
            If CheckValue >= FormDate AndAlso CheckValue <= UntilDate Then
                Return True
            Else
                Return False
            End If
        End If

        ' 2. case user all files should be searched
        If Not Me.dtpDateFrom.Checked And Not Me.dtpDateUntil.Checked Then
            Return True
        End If

        ' 3. case no until date is selected
        If dtpDateFrom.Checked Then
            If CheckValue >= FormDate Then
                Return True
            Else
                Return False
            End If
        End If
        Return True
    End Function

    Private Function GetSearchNode(ByVal value As String) As TreeNode
        For Each Node As TreeNode In Me.tvLogFiles.Nodes
            ' Comparing the text before "(" finds a node already suffixed with its count; the
            ' suffix is stripped so the new count can be appended.
            If Node.Text.Split(Convert.ToChar("("))(0) = value Then
                Node.Text = Node.Text.Split(Convert.ToChar("("))(0)
                Return Node
            End If
        Next
        Return tvLogFiles.Nodes.Add(value)
    End Function

#End Region

#Region " Helper functions "

    ''' <summary>
    ''' get log file by name from treenode text which is a substring before the date 
    ''' </summary>
    Private Function GetLogFileType(ByVal value As String) As String
        ' Removes the last "_" segment with its underscore, e.g. "Login_20230122.log" becomes
        ' "Login".
        Return value.Replace("_" & value.Split(Convert.ToChar("_"))(value.Split(Convert.ToChar("_")).GetUpperBound(0)), "")
    End Function

    ''' <summary>
    ''' get log file date from node name
    ''' </summary>
    Private Function GetLogFileDate(ByVal value As String) As String
        Dim Date_and_Counter As String = value.Split(Convert.ToChar("_"))(value.Split(Convert.ToChar("_")).GetUpperBound(0))
        Dim Date_only As String = Date_and_Counter.Replace(".log", "")
        ' Reorders an eight-digit yyyyMMdd start, e.g. "20230122" into "22.01.2023"; a shorter
        ' segment makes Substring throw.
        Date_only = Date_only.Substring(6, 2) & "." & Date_only.Substring(4, 2) & "." & Date_only.Substring(0, 4)
        Return Date_only
    End Function


    ''' <summary>
    ''' get the search key from the name of a search node
    ''' </summary>
    ''' <returns></returns>
    Private Function GetSearchStringFromNode(ByVal value As String) As String
        ' Strips the localized prefix and any counter and lowercases, e.g. "<SearchNode> Foo(3)"
        ' gives "foo".
        Dim txt As String = value.Replace(Utils.Tools.GetStr("SearchNode") & " ", "")
        If txt.Contains(Convert.ToChar("(")) Then
            Return txt.ToLower.Split(Convert.ToChar("("))(0)
        Else

            Return txt.ToLower
        End If
    End Function

    Private Function FormatLoginDate(ByVal value As String) As String
        Dim Day As String = value.Split(Convert.ToChar("."))(0)
        Dim Month As String = value.Split(Convert.ToChar("."))(1)
        Dim Year As String = value.Split(Convert.ToChar("."))(2).Split(Convert.ToChar("-"))(0)
        Dim Time As String = value.Split(Convert.ToChar("-"))(1)
        ' Needs at least five characters after the first "-"; "18.30.45" becomes "18:30".
        Time = Time.Replace(".", ":").Substring(0, 5)
        Return Year & "." & Month & "." & Day & " " & Time
    End Function

    ''' <summary>
    ''' remove counter from Treenode text
    ''' </summary>
    Private Function CleanUpNodeName(ByVal value As String) As String
        If value.Contains(Convert.ToChar("(")) Then
            ' Everything from the first "(" is dropped, so a name containing "(" is cut there too.
            Return value.Split(Convert.ToChar("("))(0)
        Else
            Return value
        End If
    End Function

    ''' <summary>
    ''' check user input dates entries
    ''' </summary>
    Private Function CheckDateInput(ByVal vaule As Date) As Boolean
        ' Future dates fail; otherwise the result depends only on the two pickers, not on the
        ' passed date.
        If vaule > Date.Now Then
            Return False
        Else
            Return Me.dtpDateFrom.Value < Me.dtpDateUntil.Value
        End If
    End Function

    ''' <summary>
    ''' check if the login date is older 
    ''' </summary>
    ''' <returns>true if the new login date is minor to check else false</returns>
    Private Function LoginDateIsOlder(ByVal LoginDate As String, ByVal User As ScumUser) As Boolean
        Dim LoggDate As Date = CDate(LoginDate)
        Dim InUserListDate As Date = CDate(User.LastLoginDate)
        ' Strict comparison: an equal date counts as not older, so the entry is overwritten with
        ' the same value.
        Return LoggDate < InUserListDate
    End Function

    ''' <summary>
    ''' add only accont with last login date into userlist
    ''' </summary>
    ''' <param name="list"></param>
    ''' <param name="User"></param>
    ''' <param name="LoginDate"></param>
    ''' <returns></returns>
    Private Function AddUniqueEntry(ByVal list As List(Of Object), ByVal User As ScumUser, ByVal LoginDate As String) As List(Of Object)
        For Each listUser As ScumUser In list
            ' The same name with a different SteamID is merged into the existing entry.
            If listUser.UserName = User.UserName Then
                If Not Me.LoginDateIsOlder(LoginDate, listUser) Then
                    listUser.LastLoginDate = LoginDate
                End If
                Return list
            End If
        Next
        list.Add(User)
        Return list
    End Function

    Private Function GetCoordFromEntry(ByVal SelectedNode As String,
                                       ByVal SelectedEntry As String) As String
        ' read value coordinates

        For Each ServerLog As ServerLog In Me.SrvLogs.List
            ' Matches the node text without the "(n)" counter that a viewed search hit gets.
            If ServerLog.Name = Me.CleanUpNodeName(SelectedNode) Then
                Select Case ServerLog.LogType
                    Case ScumController.ServerLogFileType.Login,
                     ScumController.ServerLogFileType.Kill,
                     ScumController.ServerLogFileType.GamePlay
                        Return ServerLog.GetCoordinates(ServerLog.LogType, SelectedEntry)
                    Case Else
                        Return ""
                End Select
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' add context menue entries in ListView contextmenue to teleport location
    ''' if existen
    ''' </summary>
    ''' <param name="NewContextEntries"></param>
    Private Sub ModifyContentContextMenue(ByVal NewContextEntries As String)

        ' Old items go together with their Click handlers, so handlers do not pile up between
        ' selections.
        Me.tsmiTeleportToLFV.DropDownItems.Clear()
        Me.tsmiTeleportToLFV.Enabled = NewContextEntries <> ""
        ' show context menue entry to teleport to localisaiton name in LFV
        If NewContextEntries <> "" Then

            ' At most two locations are taken from a "|"-separated value; further parts are
            ' ignored.
            If NewContextEntries.Contains(Convert.ToChar("|")) Then
                ' allow to add more than one location if it is
                Me.tsmiTeleportToLFV.DropDownItems.Add(NewContextEntries.Split(Convert.ToChar("|"))(0))
                Me.tsmiTeleportToLFV.DropDownItems.Add(NewContextEntries.Split(Convert.ToChar("|"))(1))
            Else
                'just one entry
                Me.tsmiTeleportToLFV.DropDownItems.Add(NewContextEntries)
            End If

            For Each SubMenuItem As ToolStripDropDownItem In Me.tsmiTeleportToLFV.DropDownItems
                Utils.Tools.SetColorForDropDownItem(SubMenuItem)
                AddHandler SubMenuItem.Click, AddressOf TeleportTo
            Next
        End If
    End Sub

    Private Sub TeleportTo(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf sender Is ToolStripItem Then
            Dim Selected As ToolStripItem = DirectCast(sender, ToolStripItem)
            ' Item text is "label: value"; only the text between the first and second colon is
            ' passed, trimmed.
            If Selected.Text.Contains(": ") Then
                Me.TeleportCtrl.Teleport(Selected.Text.Split(Convert.ToChar(":"))(1).Trim, "")
            End If

        End If
    End Sub

#End Region


    ''' <summary>
    ''' Decides which context menue entries got enabled or disabled.
    ''' </summary>
    Private Sub ManageContextMenues()
        ' Focus is required so that selecting in the tree does not rebuild the teleport menu; And
        ' evaluates all three tests.
        If Me.lvLogFileContent.SelectedItems.Count = 1 And Me.lvLogFileContent.Focused And tvLogFiles.SelectedNode IsNot Nothing Then ' it need focus on listview
            ' Lookup errors are only logged so the menu state below is still updated.
            Try
                Me.ModifyContentContextMenue(Me.GetCoordFromEntry(tvLogFiles.SelectedNode.Text, lvLogFileContent.SelectedItems(0).Text))
            Catch ex As Exception
                Utils.Log.WriteLog(ex)
            End Try
        End If

        ' but data is zero so set to false
        tsmiCopyFile.Enabled = False
        ' Everything starts disabled and is enabled below only for a selected node.
        tsmiOpenFile.Enabled = False
        tsmiCopyName.Enabled = False
        tsmiCollapseNodes.Enabled = False
        tsmiExpandNodes.Enabled = False
        tsmiCopy.Enabled = False
        tsmiCopyAll.Enabled = False
        If tvLogFiles.SelectedNode IsNot Nothing Then
            ' File actions need a leaf node.
            tsmiCopyFile.Enabled = tvLogFiles.SelectedNode.Nodes.Count = 0
            tsmiOpenFile.Enabled = tvLogFiles.SelectedNode.Nodes.Count = 0
            tsmiCopyName.Enabled = tvLogFiles.SelectedNode.Nodes.Count = 0
            'manage expand and collaps nodes
            If tvLogFiles.SelectedNode.Nodes.Count <> 0 Then
                If tvLogFiles.SelectedNode.IsExpanded Then
                    tsmiCollapseNodes.Enabled = True
                    tsmiExpandNodes.Enabled = False
                Else
                    tsmiCollapseNodes.Enabled = False
                    tsmiExpandNodes.Enabled = True
                End If
            End If

            ' A leaf without an existing file, such as a player entry, loses the file actions; a
            ' file never offers expand or collapse.
            If Utils.Tools.CheckFileExist($"{tvLogFiles.SelectedNode.Tag}", False) Then
                tsmiCollapseNodes.Enabled = False
                tsmiExpandNodes.Enabled = False
            Else
                tsmiCopyFile.Enabled = False
                tsmiOpenFile.Enabled = False
                tsmiCopyName.Enabled = False
            End If
            tsmiCopy.Enabled = lvLogFileContent.SelectedItems.Count >= 1
            tsmiCopyAll.Enabled = lvLogFileContent.Items.Count > 1
        End If
    End Sub

    Private Sub tbLogFileSearchText_KeyDown(sender As Object, e As KeyEventArgs) Handles tbLogFileSearchText.KeyDown
        ' Search checks the text again itself.
        If e.KeyCode = Keys.Enter And Me.tbLogFileSearchText.Text <> "" Then
            Search()
        End If
    End Sub

    Private Sub tbLogFilePath_TextChanged(sender As Object, e As EventArgs) Handles tbLogFilePath.TextChanged
        Me.btOpenFolder.Enabled = System.IO.Directory.Exists(Me.tbLogFilePath.Text)
    End Sub

    Private Sub tbLogFileSearchText_TextChanged(sender As Object, e As EventArgs) Handles tbLogFileSearchText.TextChanged
        Me.btLogSearch.Enabled = Me.tbLogFileSearchText.Text <> ""
    End Sub

    Private Sub lvLogFileContent_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvLogFileContent.SelectedIndexChanged
        ' react when the selected index is changed by user
        ManageContextMenues()
    End Sub

    Private Sub tvLogFiles_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvLogFiles.NodeMouseDoubleClick
        ' Only one file node is bold at a time; the previous one gets the standard font back.
        If LastSelectedNode IsNot Nothing Then
            LastSelectedNode.NodeFont = StandardNodeFont
        End If

        If tvLogFiles.SelectedNode IsNot Nothing Then
            ' Only leaves are marked; the fonts are created in Load.
            If tvLogFiles.SelectedNode.Nodes.Count = 0 Then
                LastSelectedNode = tvLogFiles.SelectedNode
                LastSelectedNode.NodeFont = SelectedNodeFont
            End If
        End If
        ShowLogFileContent()
    End Sub

    Private Sub tvLogFiles_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvLogFiles.NodeMouseClick
        ManageContextMenues()
    End Sub

    Private Sub tsmiCopyAll_Click(sender As Object, e As EventArgs) Handles tsmiCopyAll.Click
        Me.CopyAllLogContentEntries()
    End Sub

    Private Sub btLoadLogFiles_Click(sender As Object, e As EventArgs) Handles btLoadLogFiles.Click
        LoadLogFiles()
    End Sub

    Private Sub tsmiCopyFile_Click(sender As Object, e As EventArgs) Handles tsmiCopyFile.Click
        CopyLogFile()
    End Sub

    Private Sub tsmiOpenFile_Click(sender As Object, e As EventArgs) Handles tsmiOpenFile.Click
        OpenLogFile()
    End Sub

    Private Sub btOpenFolder_Click(sender As Object, e As EventArgs) Handles btOpenFolder.Click
        If Utils.Tools.CheckFolderExist(Me.tbLogFilePath.Text, False) Then
            Utils.Tools.StartProcess(Me.tbLogFilePath.Text)
        End If
    End Sub

    Private Sub tsmiExpandNodes_Click(sender As Object, e As EventArgs) Handles tsmiExpandNodes.Click
        ExpandNodes()
    End Sub

    Private Sub tsmiCollapseNodes_Click(sender As Object, e As EventArgs) Handles tsmiCollapseNodes.Click
        CollapsNodes()
    End Sub

    Private Sub btLoadUserList_Click(sender As Object, e As EventArgs) Handles btLoadUserList.Click
        GetUserList()
    End Sub

    Private Sub btSelectLogFilePath_Click(sender As Object, e As EventArgs) Handles btSelectLogFilePath.Click

        If System.IO.Directory.Exists(Me.tbLogFilePath.Text) Then
            Me.fbLogFileDir.SelectedPath = Me.tbLogFilePath.Text
        End If
        ' The dialog result is not checked; after Cancel, SelectedPath keeps the preset folder,
        ' which passes the test below and is loaded again.
        Me.fbLogFileDir.ShowDialog()
        If System.IO.Directory.Exists(Me.fbLogFileDir.SelectedPath) Then
            Me.tbLogFilePath.Text = Me.fbLogFileDir.SelectedPath
            ' Saved so Load opens this folder next time.
            My.Settings.LogFileFolderPath = tbLogFilePath.Text
            My.Settings.Save()

            LoadLogFiles()
        End If
    End Sub

    Private Sub tsmiCopyName_Click(sender As Object, e As EventArgs) Handles tsmiCopyName.Click
        ' The counter suffix is removed before copying.
        Clipboard.SetText(Me.CleanUpNodeName(Me.tvLogFiles.SelectedNode.Text))
    End Sub


    Private Sub btLogSearch_Click(sender As Object, e As EventArgs) Handles btLogSearch.Click
        Search()
    End Sub

    ''' <summary>
    ''' close this form
    ''' </summary>
    Private Sub CloseMe()
        MainView.LogViewerFormIsRuning = False
        ' MyParentForm is set from outside and may be Nothing.
        If MyParentForm IsNot Nothing Then MyParentForm.Show()
        Me.Close()
    End Sub

    Private Sub tsmiHideLogFileTree_Click(sender As Object, e As EventArgs) Handles tsmiHideLogFileTree.Click
        Me.scLogFileViewer.Panel1Collapsed = Not Me.scLogFileViewer.Panel1Collapsed
    End Sub

    Private Sub cbRecursiv_CheckedChanged(sender As Object, e As EventArgs) Handles cbRecursiv.CheckedChanged
        ' Saved at once; it takes effect on the next LoadLogFiles.
        My.Settings.IncludeSubLogFolder = Me.cbRecursiv.Checked
        My.Settings.Save()
    End Sub

    Private Sub btClose_Click(sender As Object, e As EventArgs) Handles btClose.Click
        Me.CloseMe()
    End Sub

End Class
End Namespace
