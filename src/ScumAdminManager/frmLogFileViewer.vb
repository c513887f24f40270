' Log file browser for a folder of .log files, shown as a borderless window that can be dragged by
' its client area. LoadLogFiles fills the tree twice, once by type then date and once by date then
' type, and Search adds its own root with the same two branches for matching files.
' ShowLogFileContent lists a chosen file's lines and highlights lines matching the search term of
' the root it sits under. Type and date both come from the part of the file name after the last
' underscore. GetStr needs AppRessource, which is only set in the Load handler, so text lookups
' must come after Load.
Imports System.Globalization
Imports System.Threading.Thread
Imports System.IO
Namespace ScumAdminManager
Public Class frmLogFileViewer

    Const HTCLIENT = &H1 'client area
    Const HTCAPTION = &H2 'title(caption) area
    Const WM_NCHITTEST = &H84 ' this is the constant representing a windows message

    Public AppRessource As Resources.ResourceManager
    Public LogFileFolder As DirectoryInfo
    Public VersionNumber As String
    Public Const AppName As String = "SCUM Log File Viewer"

    Public MyParentForm As frmMain

    ''' <summary>
    ''' Windows sends WM_NCHITTEST to ask which part of the window is under the cursor. Answering
    ''' "caption" for a plain client-area hit lets the user drag the window from anywhere inside it.
    ''' The base call must run first so m.Result holds the default answer being checked.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
        If m.Msg = WM_NCHITTEST AndAlso m.Result = HTCLIENT Then
            m.Result = CType(HTCAPTION, IntPtr)
        End If

    End Sub

    Public Sub New()

        ' The UI culture is set before InitializeComponent so the localized designer resources
        ' load in the chosen language. Any value other than "de" falls back to the English
        ' culture.
        Select Case My.Settings.Language

            Case Is = "de"
                CurrentThread.CurrentUICulture = New CultureInfo("de-DE")
            Case Is = "en"
                CurrentThread.CurrentUICulture = New CultureInfo("en-EN")
            Case Else
                CurrentThread.CurrentUICulture = New CultureInfo("en-EN")
        End Select

        InitializeComponent()


        ' Fügen Sie der InitializeComponent-Anforderung alle Initialisierungen hinzu.

    End Sub

    Private Sub BlackForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        VersionNumber = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        lblTitel.Text = AppName
        Me.Text = lblTitel.Text
        ' The resource base name is built from the language setting, so "de" gives
        ' "strings_de-DE". It is looked up in the assembly that holds frmMain.
        AppRessource = New Resources.ResourceManager("ScumAdminManager.strings_" & My.Settings.Language & "-" & My.Settings.Language.ToUpper, GetType(frmMain).Assembly)
        If Directory.Exists(My.Settings.LogFileFolderPath) Then

            tbLogFilePath.Text = My.Settings.LogFileFolderPath
        End If
        ' This checks the text box rather than the setting, so a saved folder that no longer
        ' exists leaves the tree empty without a message box.
        If Directory.Exists(tbLogFilePath.Text) Then

            LoadLogFiles()
        End If

    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click

        ' Clears the shared running flag on frmMain before showing the parent again. When
        ' MyParentForm was never assigned, the button only closes this form.
        frmMain.LogViewerFormIsRuning = False
        If Not MyParentForm Is Nothing Then
            MyParentForm.Show()

        End If
        Me.Close()

    End Sub

    Private Sub btSelectLogFilePath_Click(sender As Object, e As EventArgs) Handles btSelectLogFilePath.Click

        If Directory.Exists(tbLogFilePath.Text) Then

            fbLogFileDir.SelectedPath = tbLogFilePath.Text
        End If

        ' The dialog result is not checked. After Cancel, SelectedPath keeps its earlier value, so
        ' an existing earlier path is simply saved again.
        fbLogFileDir.ShowDialog()

        If IO.Directory.Exists(fbLogFileDir.SelectedPath) Then

            tbLogFilePath.Text = fbLogFileDir.SelectedPath
            My.Settings.LogFileFolderPath = tbLogFilePath.Text
            My.Settings.Save()

        End If

    End Sub

    Private Sub btLogSearch_Click(sender As Object, e As EventArgs) Handles btLogSearch.Click

        Search()

    End Sub

    ''' <summary>
    ''' With nothing selected, each root is collapsed and its children keep their own state.
    ''' Otherwise the selected node is collapsed together with its children.
    ''' </summary>
    Private Sub CollapsNodes()

        If tvLogFiles.SelectedNode Is Nothing Then

            For Each treeNode As TreeNode In tvLogFiles.Nodes
                treeNode.Collapse(True)
            Next

        Else
            tvLogFiles.SelectedNode.Collapse(False)

        End If

    End Sub

    Private Sub ExpandNodes()

        If Not tvLogFiles.SelectedNode Is Nothing Then
            tvLogFiles.SelectedNode.ExpandAll()

        End If

    End Sub

    ''' <summary>
    ''' Applies only when both pickers are checked. From must be strictly earlier than Until, so
    ''' equal values are rejected. The comparison includes time of day.
    ''' </summary>
    Private Function ValidateDateInputFromUser() As Boolean

        If dtpDateUntil.Checked And dtpDateFrom.Checked Then

            Return dtpDateFrom.Value < dtpDateUntil.Value
        End If

        Return True
    End Function

    Private Sub Search()


        If ValidateDateInputFromUser() = False Then

            MsgBox(GetStr("WrongDateInput"))
            Exit Sub

        End If

        If IO.Directory.Exists(tbLogFilePath.Text) = False Then
            MsgBox(GetStr("FolderNotExist"))
            Exit Sub

        End If
        LogFileFolder = New DirectoryInfo(tbLogFilePath.Text)
        Dim LogFileContent As String
        ' A root for the same search text is reused and emptied, so searching the same term twice
        ' does not stack up duplicate roots. GetSearchNode strips the old "(n)" count so it can be
        ' added again at the end.
        Dim SearchNode As TreeNode = GetSearchNode(GetStr("SearchNode") & " " & tbLogFileSearchText.Text)

        If SearchNode.Nodes.Count > 0 Then
            SearchNode.Nodes.Clear()
        End If

        ' Runs while the search root is still selected or nothing is selected, so earlier branches
        ' fold away before new results appear.
        CollapsNodes()

        Dim LogFileType As String
        Dim LogFileDate As String
        Dim ParentTypeNode As TreeNode
        Dim ParentDateNode As TreeNode
        Dim TypeNode As TreeNode = SearchNode.Nodes.Add(GetStr("TypeNode"))
        Dim DateNode As TreeNode = SearchNode.Nodes.Add(GetStr("DateNode"))

        Dim ResultCount As Integer = 0
        Dim ProcessCount As Integer = 0
        ProcessProgressBar.Value = ProcessCount
        ' The progress maximum is the count of all .log files, including those skipped below, so
        ' the bar reaches the end on the last file.
        ProcessProgressBar.Maximum = LogFileFolder.GetFiles("*.log").Count
        'Type
        For Each LogFile As FileInfo In LogFileFolder.GetFiles("*.log")

            ProcessCount += 1
            ProcessProgressBar.Value = ProcessCount
            ProcessProgressBar.Update()
            ' Files of exactly 98 bytes are left out here and in LoadLogFiles, so they never show
            ' in the tree or count as results.
            If LogFile.Length.ToString <> "98" Then

                ' Read as UTF-16, the same encoding ShowLogFileContent uses. Text in another
                ' encoding would not match.
                LogFileContent = My.Computer.FileSystem.ReadAllText(LogFile.FullName, System.Text.Encoding.Unicode)

                LogFileType = GetLogFileType(LogFile.Name)
                LogFileDate = GetLogFileDate(LogFile.Name)
                ' An empty type box means all types. The date filter uses the date part of the
                ' file name, not the file's timestamp.
                If (cmbLogType.Text = "" Or cmbLogType.Text = LogFileType) And LogFileMatchWithUserDate(LogFileDate) Then

                    ' A case-insensitive substring test. InStr returns 1 for an empty search text,
                    ' so every file would match, which is why the button and Enter key are
                    ' disabled for empty text. ResultCount counts matching files, not lines.
                    If InStr(LCase(LogFileContent), LCase(tbLogFileSearchText.Text)) Then

                        ' Each hit is filed twice, under type then date and under date then type,
                        ' mirroring the layout LoadLogFiles builds.
                        ParentTypeNode = GetParentNode(LogFileType, TypeNode)
                        Dim ParantDateNode As TreeNode = GetParentNode(LogFileDate, ParentTypeNode)
                        ParantDateNode.Nodes.Add(LogFile.Name)

                        ParentDateNode = GetParentNode(LogFileDate, DateNode)
                        Dim ParantTypeNode As TreeNode = GetParentNode(LogFileType, ParentDateNode)
                        ParantTypeNode.Nodes.Add(LogFile.Name)

                        ResultCount += 1

                    End If

                End If

            End If

        Next
        SearchNode.Text &= "(" & ResultCount & ")"
        ProcessProgressBar.Value = 0

    End Sub

    ''' <summary>
    ''' Takes a "dd.MM.yyyy" string from GetLogFileDate and rebuilds it as the number yyyyMMdd, so
    ''' numeric order matches calendar order. Example: "78.56.1234" gives 12345678. The picker
    ''' values are reduced to the same form, which drops their time of day, so the bounds here are
    ''' inclusive.
    ''' </summary>
    Private Function LogFileMatchWithUserDate(value As String) As Boolean

        Dim selectedDate As Double
        Dim dateParts() As String = Split(value, ".")
        selectedDate = CDbl(dateParts(2) & dateParts(1) & dateParts(0))
        Dim DateFrom As String = CDbl(dtpDateFrom.Value.ToString("yyyyMMdd", CultureInfo.InvariantCulture))
        Dim DateUntil As String = CDbl(dtpDateUntil.Value.ToString("yyyyMMdd", CultureInfo.InvariantCulture))

        If dtpDateFrom.Checked And dtpDateUntil.Checked Then
            If selectedDate >= DateFrom And selectedDate <= DateUntil Then

                Return True
            Else
                Return False
            End If

        ElseIf dtpDateFrom.Checked = False And dtpDateUntil.Checked = False Then

            Return True
        ElseIf dtpDateFrom.Checked Then
            Return selectedDate >= DateFrom
        ElseIf dtpDateUntil.Checked Then
            Return selectedDate <= DateUntil

        End If

        Return True

    End Function

    ''' <summary>
    ''' Finds a child by exact text or creates it. Repeated calls with the same value therefore
    ''' share one group node.
    ''' </summary>
    Private Function GetParentNode(value As String, ParentNode As TreeNode) As TreeNode

        For Each RessultNode As TreeNode In ParentNode.Nodes

            If RessultNode.Text = value Then

                Return RessultNode
            End If

        Next

        Return ParentNode.Nodes.Add(value)

    End Function

    ''' <summary>
    ''' Matches root nodes on their text before the first "(", ignoring the "(n)" count that Search
    ''' appends. The matched node's text is reset to that bare prefix.
    ''' </summary>
    Private Function GetSearchNode(value As String) As TreeNode

        For Each RessultNode As TreeNode In tvLogFiles.Nodes

            If Split(RessultNode.Text, "(")(0) = value Then

                RessultNode.Text = Split(RessultNode.Text, "(")(0)
                Return RessultNode

            End If

        Next

        Return tvLogFiles.Nodes.Add(value)

    End Function

    Private Sub btLoadLogFiles_Click(sender As Object, e As EventArgs) Handles btLoadLogFiles.Click

        LoadLogFiles()

    End Sub

    Private Sub LoadLogFiles()

        If IO.Directory.Exists(tbLogFilePath.Text) = False Then
            MsgBox(GetStr("FolderNotExist"))
            Exit Sub
        End If

        ' Clearing the whole tree also removes any search result roots.
        tvLogFiles.Nodes.Clear()
        LogFileFolder = New DirectoryInfo(tbLogFilePath.Text)

        If LogFileFolder.GetFiles("*.log").Count = 0 Then

            MsgBox(GetStr("NoLogFiles"))
            Exit Sub
        End If

        ProcessProgressBar.Value = 0

        Dim LogFileType As String
        Dim LogFileDate As String
        Dim TypeNode As TreeNode = tvLogFiles.Nodes.Add(GetStr("TypeNode"))
        Dim DateNode As TreeNode = tvLogFiles.Nodes.Add(GetStr("DateNode"))
        Dim ParantTypeNode As TreeNode
        Dim ParantDateNode As TreeNode

        ProcessProgressBar.Maximum = LogFileFolder.GetFiles("*.log").Count

        For Each LogFile As FileInfo In LogFileFolder.GetFiles("*.log")

            ProcessProgressBar.Value += 1
            ProcessProgressBar.Update()
            If LogFile.Length.ToString <> "98" Then

                LogFileType = GetLogFileType(LogFile.Name)
                LogFileDate = GetLogFileDate(LogFile.Name)

                ParantTypeNode = GetParentNode(LogFileType, TypeNode)
                Dim TypeDateNode As TreeNode = GetParentNode(LogFileDate, ParantTypeNode)
                TypeDateNode.Nodes.Add(LogFile.Name)

                ParantDateNode = GetParentNode(LogFileDate, DateNode)
                Dim DateTypeNode As TreeNode = GetParentNode(LogFileType, ParantDateNode)
                DateTypeNode.Nodes.Add(LogFile.Name)
                ' Types are only ever added to the filter box, never removed, so types from an
                ' earlier folder stay listed after switching folders.
                AddLogFileType(LogFileType)

            End If

        Next

        ProcessProgressBar.Value = 0

    End Sub

    Private Sub AddLogFileType(value As String)

        For index = 0 To cmbLogType.Items.Count - 1

            If cmbLogType.Items.Item(index).ToString = value Then
                Exit Sub

            End If
        Next
        cmbLogType.Items.Add(value)

    End Sub

    Private Sub AddToLogFileTreeView(ParentNode As TreeNode, LogFileName As String)

        ParentNode.Nodes.Add(LogFileName)

    End Sub

    ''' <summary>
    ''' Removes "_" plus the last underscore segment. Example: "admin_chat_12345678.log" has last
    ''' segment "12345678.log", so it returns "admin_chat".
    ''' </summary>
    Private Function GetLogFileType(value As String) As String
        Return value.Replace("_" & Split(value, "_", -1, CompareMethod.Text)(UBound(Split(value, "_", -1, CompareMethod.Text))), "")

    End Function

    ''' <summary>
    ''' Takes the last underscore segment, drops ".log", and reorders characters 1-4, 5-6 and 7-8
    ''' into "dd.MM.yyyy" form. Example: "12345678" becomes "78.56.1234".
    ''' </summary>
    Private Function GetLogFileDate(value As String) As String

        Dim date1 As String = Split(value, "_", -1, CompareMethod.Text)(UBound(Split(value, "_", -1, CompareMethod.Text)))

        date1 = date1.Replace(".log", "")
        date1 = Mid(date1, 7, 2) & "." & Mid(date1, 5, 2) & "." & Mid(date1, 1, 4)

        Return date1

    End Function

    Public Function GetStr(sValue As String) As String

        Return AppRessource.GetString(sValue)
    End Function

    Private Sub ShowLogFileContent()

        If Not tvLogFiles.SelectedNode Is Nothing Then
            ' The file path is the folder plus the node text without its "(n)" suffix. Type and
            ' date group nodes name no existing file, so double-clicking them does nothing.
            Dim LogFilePath As String = tbLogFilePath.Text & "\" & CleanUpNodeName(tvLogFiles.SelectedNode.Text)

            If File.Exists(LogFilePath) Then

                lvLogFileContent.Items.Clear()
                ' Lines are split on line feed only, and empty entries are skipped in the next
                ' loop.
                Dim str() As String = File.ReadAllText(LogFilePath, System.Text.Encoding.Unicode).Split(New String() {vbLf}, StringSplitOptions.None)
                For Each item In str
                    If item <> "" Then

                        lvLogFileContent.Items.Add(item)

                    End If
                Next


                ' Every other row is shaded first. Matching rows below then override that color
                ' with green and bold.
                For i = 0 To lvLogFileContent.Items.Count - 1 Step 2
                    If lvLogFileContent.Items.Count >= i Then

                        lvLogFileContent.Items(i).BackColor = Color.Wheat

                    End If
                Next

                If lvLogFileContent.Items.Count > 0 Then
                    tsmiCopyAll.Enabled = True
                Else

                    tsmiCopyAll.Enabled = False
                End If
                Dim ResultColor As Color = Color.LightGreen
                Dim ResultFont As New Font("Microsoft Sans Serif", 9.75, FontStyle.Bold)
                Dim SearchString As String = ""
                Dim ResultCount As Integer = 0

                If tbLogFileSearchText.Text <> "" Then
                    ' Only file nodes under a search root have a fourth ancestor (search root,
                    ' branch, group, subgroup). File nodes from LoadLogFiles stop at three levels,
                    ' so they get no highlighting.
                    If Not tvLogFiles.SelectedNode.Parent.Parent.Parent.Parent Is Nothing Then
                        ' The highlight term comes from the search root's text, not the current
                        ' text box, so lines are marked with the term that found the file.
                        SearchString = GetSearchStringFromNode(tvLogFiles.SelectedNode.Parent.Parent.Parent.Parent.Text)
                        If InStr(LCase(tvLogFiles.SelectedNode.Parent.Parent.Parent.Parent.Text), SearchString, CompareMethod.Text) Then
                            For Each ResultItem As ListViewItem In lvLogFileContent.Items

                                If InStr(LCase(ResultItem.Text), SearchString, CompareMethod.Text) Then
                                    ResultCount += 1
                                    ResultItem.BackColor = ResultColor
                                    ResultItem.Font = ResultFont

                                End If


                            Next

                            ' The file node's label gets the number of matching lines.
                            ' CleanUpNodeName removes an older count first, so repeated
                            ' double-clicks do not stack counts.
                            tvLogFiles.SelectedNode.Text = CleanUpNodeName(tvLogFiles.SelectedNode.Text) & "(" & ResultCount & ")"

                        End If

                    End If

                End If


            End If

        End If

    End Sub

    ''' <summary>
    ''' Removes the localized search prefix and its space, cuts at the first "(", and lowercases the
    ''' rest. Example: the prefix, a space and "Error(3)" give "error".
    ''' </summary>
    Private Function GetSearchStringFromNode(value As String) As String

        value = value.Replace(GetStr("SearchNode") & " ", "")

        If InStr(value, "(", CompareMethod.Text) Then

            Return LCase(Split(value, "(", -1, CompareMethod.Text)(0))

        End If

        Return LCase(value)

    End Function

    ''' <summary>
    ''' Example: "x_12345678.log(5)" returns "x_12345678.log". Text without "(" is returned
    ''' unchanged.
    ''' </summary>
    Private Function CleanUpNodeName(value As String) As String

        If InStr(value, "(", CompareMethod.Text) Then
            Return Split(value, "(")(0)

        End If
        Return value

    End Function

    Private Sub tvLogFiles_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvLogFiles.NodeMouseDoubleClick

        ShowLogFileContent()

    End Sub

    Private Sub tsmiCopy_Click(sender As Object, e As EventArgs) Handles tsmiCopy.Click

        CopySelectedLogContentEntries()

    End Sub

    ''' <summary>
    ''' A single selection is copied with no trailing line feed. With several selected, each line is
    ''' followed by a line feed. With none selected, the clipboard is left alone.
    ''' </summary>
    Private Sub CopySelectedLogContentEntries()

        Dim copytext As String = ""

        Select Case lvLogFileContent.SelectedItems.Count

            Case Is = 1

                Clipboard.SetText(lvLogFileContent.SelectedItems(0).Text)

            Case Is > 1

                For Each item As ListViewItem In lvLogFileContent.SelectedItems

                    copytext &= item.Text & vbLf

                Next

                Clipboard.SetText(copytext)

        End Select

    End Sub

    Private Sub CopyAllLogContentEntries()

        Dim copytext As String = ""

        If lvLogFileContent.Items.Count > 0 Then
            For Each item As ListViewItem In lvLogFileContent.Items
                copytext &= item.Text & vbLf
            Next
            Clipboard.SetText(copytext)

        End If

    End Sub

    Private Sub lvLogFileContent_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvLogFileContent.SelectedIndexChanged

        ' Copy is enabled only while something is selected. The second check keeps Copy All
        ' enabled whenever any lines are listed.
        If lvLogFileContent.Items.Count = 0 Or lvLogFileContent.SelectedItems.Count = 0 Then
            tsmiCopy.Enabled = False
            tsmiCopyAll.Enabled = False

        Else
            tsmiCopy.Enabled = True
            tsmiCopyAll.Enabled = True

        End If

        If lvLogFileContent.Items.Count > 0 Then
            tsmiCopyAll.Enabled = True

        End If

    End Sub

    Private Sub tsmiCopyAll_Click(sender As Object, e As EventArgs) Handles tsmiCopyAll.Click

        CopyAllLogContentEntries()

    End Sub

    Private Sub OpenLogFile()
        ' Starting a file path hands it to the shell, which opens it in the program associated
        ' with .log files.
        Process.Start(tbLogFilePath.Text & "\" & CleanUpNodeName(tvLogFiles.SelectedNode.Text))

    End Sub

    Private Sub CopyLogFile()
        Dim FileList As New List(Of String)
        FileList.Add(tbLogFilePath.Text & "\" & CleanUpNodeName(tvLogFiles.SelectedNode.Text))
        ' A FileDrop entry puts the file itself on the clipboard, so it can be pasted in Explorer.
        ' True keeps the data after this program exits.
        Dim data As DataObject = New DataObject(DataFormats.FileDrop, FileList.ToArray())
        Clipboard.SetDataObject(data, True)


    End Sub

    ''' <summary>
    ''' File nodes enable the copy and open items and disable expand and collapse. Group nodes get
    ''' expand or collapse depending on their current state.
    ''' </summary>
    Private Sub tvLogFiles_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles tvLogFiles.NodeMouseClick

        If Not tvLogFiles.SelectedNode Is Nothing Then

            If tvLogFiles.SelectedNode.IsExpanded And File.Exists(tbLogFilePath.Text & "\" & CleanUpNodeName(tvLogFiles.SelectedNode.Text)) = False Then
                tsmiCollapseNodes.Enabled = True
                tsmiExpandNodes.Enabled = False

            End If

            If tvLogFiles.SelectedNode.IsExpanded = False And File.Exists(tbLogFilePath.Text & "\" & CleanUpNodeName(tvLogFiles.SelectedNode.Text)) = False Then
                tsmiCollapseNodes.Enabled = False
                tsmiExpandNodes.Enabled = True

            End If

            If File.Exists(tbLogFilePath.Text & "\" & CleanUpNodeName(tvLogFiles.SelectedNode.Text)) Then

                tsmiCopyFile.Enabled = True
                tsmiOpenFile.Enabled = True
                tsmiCollapseNodes.Enabled = False
                tsmiExpandNodes.Enabled = False

            Else
                tsmiCopyFile.Enabled = False
                tsmiOpenFile.Enabled = False

            End If

        End If

    End Sub

    Private Sub tsmiOpenFile_Click(sender As Object, e As EventArgs) Handles tsmiOpenFile.Click

        OpenLogFile()

    End Sub

    Private Sub tsmiCopyFile_Click(sender As Object, e As EventArgs) Handles tsmiCopyFile.Click

        CopyLogFile()

    End Sub

    Private Sub btOpenFolder_Click(sender As Object, e As EventArgs) Handles btOpenFolder.Click

        If IO.Directory.Exists(tbLogFilePath.Text) Then

            Process.Start(tbLogFilePath.Text)

        End If

    End Sub

    Private Sub tbLogFileSearchText_TextChanged(sender As Object, e As EventArgs) Handles tbLogFileSearchText.TextChanged

        ' Keeps Search from running with empty text, which would match every file.
        btLogSearch.Enabled = Not tbLogFileSearchText.Text = ""

    End Sub

    Private Sub tbLogFileSearchText_KeyDown(sender As Object, e As KeyEventArgs) Handles tbLogFileSearchText.KeyDown

        If e.KeyCode = Keys.Return And tbLogFileSearchText.Text <> "" Then

            Search()
        End If

    End Sub

    Private Sub tsmiExpandNodes_Click(sender As Object, e As EventArgs) Handles tsmiExpandNodes.Click

        ExpandNodes()

    End Sub

    Private Sub tsmiCollapseNodes_Click(sender As Object, e As EventArgs) Handles tsmiCollapseNodes.Click

        CollapsNodes()

    End Sub

    ''' <summary>
    ''' Returns false for a date in the future, and otherwise applies the same strict
    ''' From-before-Until rule as ValidateDateInputFromUser, without checking whether the pickers
    ''' are checked.
    ''' </summary>
    Private Function CheckDateInput(vaule As Date) As Boolean

        If vaule > Now Then
            Return False
        End If

        Return dtpDateFrom.Value < dtpDateUntil.Value

    End Function

    Private Sub tbLogFilePath_TextChanged(sender As Object, e As EventArgs) Handles tbLogFilePath.TextChanged

        ' The open-folder button follows the text box, so a typed path that does not exist
        ' disables it straight away.
        btOpenFolder.Enabled = IO.Directory.Exists(tbLogFilePath.Text)

    End Sub

End Class
End Namespace
