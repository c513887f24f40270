' Presents the item price table read from an XML file in a grid. The user can filter it, save
' filtered or selected rows as named .userxml lists, load, merge or delete those lists, and write
' rows to a text file on the desktop. The filter boxes feed DataFilter, whose expression is set on
' ItemsBindingSource and copied to UserItemBindingSource; after each change the drop-down cells
' are rebuilt and the count label refreshed. The colour of lblCurrentView is the shared mode
' switch: red while the main data is shown, yellow while a user list is shown, and the filter,
' new-row and save paths test it. FormIsLoading and UserListIsLoading keep filtering and new-row
' defaults from running while the grid is being filled, and the main tag and trader tables must be
' read before any drop-down cell is built.
Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports SAM.Utils
Imports My

Namespace SAM.Views
''' <summary>
''' Runs on both .NET and Mono; where their grids differ, a non-Nothing MonoNewRowEditing or a Unix
''' platform selects the Mono path.
''' </summary>
Public Class EcoSystemView

    ''' <summary>
    ''' Win32 hit-test codes and the hit-test message, used only by WndProc below.
    ''' </summary>
    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84

    ''' <summary>
    ''' ItemsDataSet receives the main item file in LoadEcoXML; the two other sets receive the main
    ''' tag and trader files in PrepareDataGridViewFilters, whose tables fill the filter boxes and
    ''' the drop-down cells.
    ''' </summary>
    Public ItemsDataSet As New DataSet
    Public MainTagsDataSet As New DataSet
    Public TradersDataSet As New DataSet
    Public ItemsDataTable As New DataTable
    Public MainTagDataTable As New DataTable
    Public TraderDataTable As New DataTable
    ''' <summary>
    ''' ItemsBindingSource carries the main-data filter; UserItemBindingSource is the grid source
    ''' while a user list is shown and gets a copy of the same filter string.
    ''' </summary>
    Public ItemsBindingSource As New BindingSource
    Public UserItemBindingSource As New BindingSource
    Public MainTagsBindingSource As New BindingSource
    Public TradersBindingSource As New BindingSource
    Public ItemFilter As New DataFilter
    ''' <summary>
    ''' Stays True until Load has cleared the filters or failed to read the main data; while it is
    ''' set, SetFilterOnDGV applies no filter, so change events raised during setup and by
    ''' ClearAllFilters do not filter a half-built grid.
    ''' </summary>
    Public FormIsLoading As Boolean = True
    ''' <summary>
    ''' Raised while rows are bound or re-filtered in the user-list view, so that AddRowToUserList
    ''' does not take those rows for rows the user added.
    ''' </summary>
    Public UserListIsLoading As Boolean
    Public sXMLPath As String
    Public sAppFolder As String
    ''' <summary>
    ''' File name of the shown user list including .userxml, or empty while the main data is shown;
    ''' when it is empty, SaveUserList asks for a name even for a plain save.
    ''' </summary>
    Public sCurrentUserList As String
    ''' <summary>
    ''' Each constant is used as a file base name in the xml folder and as a table name inside that
    ''' file, e.g. xml\Traders.xml is read and then looked up as table Traders.
    ''' </summary>
    Public Const TraderXML As String = "Traders"
    Public Const MainTagsXML As String = "MainTags"
    Public Const ScumItemsXML As String = "ScumItems"
    ''' <summary>
    ''' Shown again when the form is closed through btOk, unless it is Nothing.
    ''' </summary>
    Public MyParentForm As MainView
    Public VersionNumber As String
    Public Const AppName As String = "App Name"
    ' Mono's grid marks a row being added in this private field, which .NET's grid lacks.
    Private ReadOnly MonoNewRowEditing As Reflection.FieldInfo = GetType(DataGridView).GetField("new_row_editing", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)


    ''' <summary>
    ''' The base handler runs first so that its hit-test result is known; a hit in the client area
    ''' is then reported as a caption hit, which lets the user drag the window by any point of its
    ''' background. Hits on borders or controls keep their result.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)

        If m.Msg = WM_NCHITTEST Then
            If m.Result = CType(HTCLIENT, IntPtr) Then

                m.Result = CType(HTCAPTION, IntPtr)
            End If
        End If
    End Sub
#Region "FormStuff"
    ''' <summary>
    ''' The UI culture is set before InitializeComponent so that the designer's localized resources
    ''' load in the chosen language: "de" gives de-DE, while "en" and any other or empty setting
    ''' give en.
    ''' </summary>
    Public Sub New()


        Dim MySettinglanguage As String

        MySettinglanguage = My.MySettings.Default.Language


        Select Case MySettinglanguage
            Case "de"
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("de-DE")
            Case "en"
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
            Case Else
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
        End Select


        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Order matters: sXMLPath must be set before the tag, trader and list files are read, and
    ''' those tables must exist before ChangeDataGridViewCellTypes builds the drop-down cells. If
    ''' the main file cannot be read, the error is logged, FormIsLoading is cleared and formatting
    ''' and filter clearing are skipped.
    ''' </summary>
    Private Sub BlackForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ermitteln vom Anwendungspfad
        sAppFolder = My.Application.Info.DirectoryPath

        sXMLPath = $"{sAppFolder}\xml"

        'Add MainTags to DataGridView-Dropdown/Combmo-Lists to Choose Filters
        PrepareDataGridViewFilters()

        'Add all available UserLists to Combobox so Loading of a UserList is possible
        LoadUserLists()


        ' A stored position is used only when both coordinates are non-zero; with X = 0 or Y = 0,
        ' for instance when nothing was ever saved, the designer position stays.
        If (Not My.Settings.EcoManagerX = 0) And (Not My.Settings.EcoManagerY = 0) Then
            Me.Left = My.Settings.EcoManagerX
            Me.Top = My.Settings.EcoManagerY
        End If

        ' The main data takes no new rows; adding is switched on only for user lists in
        ' LoadUserList.
        dgvScumItems.AllowUserToAddRows = False

        'Read mainDatabase
        Try

            LoadEcoXML()

        Catch ex As Exception
            Log.WriteLog(ex)
            Dim msgView As New MsgBoxView(GetStr("ErrorReadingMainDataBase"))
            FormIsLoading = False
            Exit Sub
        End Try


        lblCurrentView.Text = GetStr("MainDataView")
        lblCurrentView.ForeColor = Color.Red
        FormatDataGridView()
        ChangeDataGridViewCellTypes()

        ' This runs while FormIsLoading is still True, so the change handlers fired by the
        ' clearing skip filtering.
        ClearAllFilters()

        FormIsLoading = False
        TopMost = My.MySettings.Default.AlwaysOnTop

    End Sub
#End Region

#Region "LoadDAta"

    ''' <summary>
    ''' Lists every *.userxml file in the xml folder under its name without the extension. A missing
    ''' folder leaves the box empty. Load and Merge are set here, as Mono raises no change event when
    ''' the box is emptied.
    ''' </summary>
    Private Sub LoadUserLists()
        cmbUserLists.Items.Clear()
        If Directory.Exists(sXMLPath) Then
            Dim di As New DirectoryInfo(sXMLPath)

            Dim File As FileInfo

            For Each File In di.GetFiles("*.userxml")
                cmbUserLists.Items.Add(File.Name.Replace(".userxml", ""))
            Next

        End If
        ManageSaveAndMergeControl()

    End Sub


    ''' <summary>
    ''' ReadXml adds the file's tables to ItemsDataSet, and the item table is then fetched by the
    ''' name ScumItems, so the file must hold a table of that name. Emptying sCurrentUserList marks
    ''' the main data as the current view for SaveUserList.
    ''' </summary>
    Private Sub LoadEcoXML()
        ItemsDataSet.ReadXml($"{sXMLPath}\{ScumItemsXML}.xml")
        ItemsDataTable = ItemsDataSet.Tables(ScumItemsXML)
        ItemsBindingSource.DataSource = ItemsDataTable
        dgvScumItems.DataSource = ItemsDataTable
        sCurrentUserList = ""

        CalcItemsCount()
        ManageSaveAndMergeControl()
    End Sub
#End Region

#Region "DataGridView"
    ''' <summary>
    ''' Headers come from GetStr, and DisplayIndex fixes the order from ItemName first to Mark last,
    ''' whatever the column order of the source table. The four ID-style columns exist only in the
    ''' main table; a list table built by CreateDataTableFromDataGridView has none of them, so
    ''' isUserList True skips hiding them, as the lookup would give Nothing.
    ''' </summary>
    Private Sub FormatDataGridView(Optional isUserList As Boolean = False)


        If Not isUserList Then
            dgvScumItems.Columns("TraderID").Visible = False
            dgvScumItems.Columns("ID").Visible = False
            dgvScumItems.Columns("MainTagID").Visible = False
            dgvScumItems.Columns("SpawnCommand").Visible = False
        End If


        dgvScumItems.Columns("ItemName").HeaderText = GetStr("ItemName")
        dgvScumItems.Columns("PriceBuy").HeaderText = GetStr("PriceBuy")
        dgvScumItems.Columns("PriceSell").HeaderText = GetStr("PriceSell")
        dgvScumItems.Columns("Multiplication").HeaderText = GetStr("Multiplication")
        dgvScumItems.Columns("CanPurchased").HeaderText = GetStr("CanPurchased")
        dgvScumItems.Columns("RequiredFamePoints").HeaderText = GetStr("RequiredFamePoints")
        dgvScumItems.Columns("MainTag").HeaderText = GetStr("MainTag")
        dgvScumItems.Columns("SubTagsAsText").HeaderText = GetStr("SubTagsAsText")
        dgvScumItems.Columns("TraderType").HeaderText = GetStr("TraderType")
        dgvScumItems.Columns("IsPartOfEcoSystem").HeaderText = GetStr("IsPartOfEcoSystem")
        dgvScumItems.Columns("Comments").HeaderText = GetStr("Comments")

        ' The main data may lack a Mark column; then an unbound column named by GetStr("Marker")
        ' is added to fill the remaining width. A user list always has Mark, so only its header is
        ' set.
        If dgvScumItems.Columns("Mark") Is Nothing Then
            dgvScumItems.Columns.Add(GetStr("Marker"), GetStr("Marker"))
            dgvScumItems.Columns(GetStr("Marker")).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Else
            dgvScumItems.Columns("Mark").HeaderText = GetStr("Marker")
        End If


        dgvScumItems.Columns("ItemName").DisplayIndex = 0
        dgvScumItems.Columns("PriceBuy").DisplayIndex = 1
        dgvScumItems.Columns("PriceSell").DisplayIndex = 2
        dgvScumItems.Columns("Multiplication").DisplayIndex = 3
        dgvScumItems.Columns("CanPurchased").DisplayIndex = 4
        dgvScumItems.Columns("RequiredFamePoints").DisplayIndex = 5
        dgvScumItems.Columns("MainTag").DisplayIndex = 6
        dgvScumItems.Columns("SubTagsAsText").DisplayIndex = 7
        dgvScumItems.Columns("TraderType").DisplayIndex = 8
        dgvScumItems.Columns("IsPartOfEcoSystem").DisplayIndex = 9
        dgvScumItems.Columns("Comments").DisplayIndex = 10
        dgvScumItems.Columns("Mark").DisplayIndex = 11

        dgvScumItems.Columns("PriceBuy").Width = 88
        dgvScumItems.Columns("PriceSell").Width = 90
        dgvScumItems.Columns("Multiplication").Width = 80
        dgvScumItems.Columns("CanPurchased").Width = 105
        dgvScumItems.Columns("RequiredFamePoints").Width = 90

        ' The IsPartOfEcoSystem column is 160 wide with the language setting "de" and 142 with any
        ' other.
        If My.Settings.Language = "de" Then
            dgvScumItems.Columns("IsPartOfEcoSystem").Width = 160
        Else
            dgvScumItems.Columns("IsPartOfEcoSystem").Width = 142
        End If


        dgvScumItems.Columns("ItemName").Width = 200
        dgvScumItems.Columns("Comments").Width = 180
        dgvScumItems.Columns("Mark").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

    End Sub

    ''' <summary>
    ''' Four template combo cells are built once and cloned for each row, since one cell object can
    ''' belong to one row only. IsPartOfEcoSystem offers 1 and 0, CanPurchased true, false and
    ''' default, TraderType the TraderType values of the trader table and MainTag the MainTag values
    ''' of the main tag table. It runs again after every filter change, reload and list load, so the
    ''' rows shown at that point get drop-downs too; each run replaces four cells per row.
    ''' </summary>
    Private Sub ChangeDataGridViewCellTypes()

        Dim Column0Cell As New DataGridViewComboBoxCell()
        Column0Cell.Items.Add("1")
        Column0Cell.Items.Add("0")

        Dim Column1Cell As New DataGridViewComboBoxCell()
        Column1Cell.Items.Add("true")
        Column1Cell.Items.Add("false")
        Column1Cell.Items.Add("default")

        Dim Column2Cell As New DataGridViewComboBoxCell()


        For i As Integer = 0 To TraderDataTable.Rows.Count - 1
            Column2Cell.Items.Add(TraderDataTable.Rows(i)("TraderType").ToString)
        Next


        Dim Column3Cell As New DataGridViewComboBoxCell()

        For i As Integer = 0 To MainTagDataTable.Rows.Count - 1
            Column3Cell.Items.Add(MainTagDataTable.Rows(i)("MainTag").ToString)
        Next

        ' Rows.Count includes the new-row line while adding is allowed, so that line is given
        ' drop-downs as well.
        For j As Integer = 0 To dgvScumItems.Rows.Count - 1
            ReplaceCell(dgvScumItems.Rows(j), "IsPartOfEcoSystem", Column0Cell.Clone)
            ReplaceCell(dgvScumItems.Rows(j), "TraderType", Column2Cell.Clone)
            ReplaceCell(dgvScumItems.Rows(j), "MainTag", Column3Cell.Clone)
            ReplaceCell(dgvScumItems.Rows(j), "CanPurchased", Column1Cell.Clone)
        Next

    End Sub

    ' Mono's cell indexer inserts the new cell before the old one instead of replacing it, so
    ' there the old one is removed.
    Private Sub ReplaceCell(Row As DataGridViewRow, ColumnName As String, Cell As DataGridViewCell)
        Row.Cells(ColumnName) = Cell
        ' After Mono's insertion the old cell follows the new one, so it is removed at the new
        ' cell's ColumnIndex + 1; a MainTag cell placed at index 6 has its old cell removed from
        ' index 7.
        If Environment.OSVersion.Platform = PlatformID.Unix Then Row.Cells.RemoveAt(Cell.ColumnIndex + 1)
    End Sub

    ''' <summary>
    ''' Fills the main tag and trader filter boxes from the second column (ItemArray(1)) of each row
    ''' and keeps both tables for the drop-down cells. Items are added without clearing the boxes
    ''' first; Load is the only caller.
    ''' </summary>
    Private Sub PrepareDataGridViewFilters()

        'Mainboxes
        MainTagsDataSet.ReadXml($"{sXMLPath}\{MainTagsXML}.xml")
        MainTagDataTable = MainTagsDataSet.Tables(MainTagsXML)
        For i As Integer = 0 To MainTagDataTable.Rows.Count - 1
            cmbMainTag.Items.Add(MainTagDataTable.Rows(i).ItemArray(1).ToString)
        Next


        'Traderboxes
        TradersDataSet.ReadXml($"{sXMLPath}\{TraderXML}.xml")
        TraderDataTable = TradersDataSet.Tables(TraderXML)


        For i As Integer = 0 To TraderDataTable.Rows.Count - 1
            cmbTrader.Items.Add(TraderDataTable.Rows(i).ItemArray(1).ToString)
        Next

    End Sub

    ''' <summary>
    ''' Each assignment fires that box's change handler and so SetFilterOnDGV; the indeterminate
    ''' check state means IsPartOfEcoSystem is not restricted. The last line empties the main-data
    ''' filter only.
    ''' </summary>
    Private Sub ClearAllFilters()

        cmbCanPurchased.Text = ""
        cmbMainTag.Text = ""
        cmbTrader.Text = ""
        tbSubTag.Text = ""
        tbItemName.Text = ""
        tbComments.Text = ""
        tbMark.Text = ""
        cbIsPartOfEcoSystem.CheckState = CheckState.Indeterminate

        ItemsBindingSource.Filter = ""

    End Sub

    ''' <summary>
    ''' Counts grid rows, including the new-row line while AllowUserToAddRows is on, which is why
    ''' LoadUserList and dgvScumItems_RowEnter switch adding off around this call. AddRowToUserList
    ''' compares the grid against this label.
    ''' </summary>
    Private Sub CalcItemsCount()
        lblItemsCount.Text = dgvScumItems.Rows.Count.ToString
    End Sub

    ''' <summary>
    ''' The filter string comes from DataFilter, with And or Or logic chosen by rbAnd. In the yellow
    ''' user-list view UserListIsLoading is raised for the duration, so rows that the filter brings
    ''' back are not given new-row defaults. Box text that breaks the expression, such as a single
    ''' quote that ends a literal early, throws here; the error is logged and reported. The buttons,
    ''' drop-down cells and count are refreshed even while the form is loading.
    ''' </summary>
    Public Sub SetFilterOnDGV()
        'Set the filter only if the form is not loading
        If Not FormIsLoading Then

            'Blocks Performing AddRowToUserList/AddRowEventMethod/HandlerShould if Filter=Yes/UserListisLoading=false/CurrentView=MainView/ShouldbePerformed!=MainData
            If lblCurrentView.ForeColor = Color.Yellow Then
                UserListIsLoading = True
            End If

            'SetFilter
            Try
                ItemsBindingSource.Filter = ItemFilter.GetFilterString(rbAnd.Checked, Me)
                ' The user-list source gets the same string; its table uses the same column names,
                ' so whichever source is bound is filtered.
                UserItemBindingSource.Filter = ItemsBindingSource.Filter

            Catch ex As Exception
                Log.WriteLog(ex)
                Dim msgView As New MsgBoxView(GetStr("FilterError"))
            End Try

        End If

        If lblCurrentView.ForeColor = Color.Yellow Then
            UserListIsLoading = False
        End If

        ManageSaveAndMergeControl()
        ChangeDataGridViewCellTypes()
        CalcItemsCount()

    End Sub

    ''' <summary>
    ''' Writes one line per exported row to a .txt file on the desktop. Each line is an object with
    ''' six quoted string values and ends in a comma, e.g. {"tradeable-code" : "name", ...
    ''' "required-famepoints" : "-1"},, so the file is a series of lines rather than one complete
    ''' JSON document. Empty rows are deleted first, and nothing is written for an empty grid or a
    ''' cancelled dialog.
    ''' </summary>
    Private Sub ExportToJson()

        DeleteEmptyRows()

        Dim JsonRowContent As String
        Dim JsonFile As StreamWriter

        Dim ItemName As String = ""
        Dim PriceBuy As String = ""
        Dim PriceSell As String = ""
        Dim Multiplication As String = ""
        Dim CanPurchased As String = ""
        Dim RequiredFamePoints As String = ""
        Dim FileName As String = ""
        Dim ExportPath As String = ""
        Dim ImportThisLine As Boolean = False

        If Not dgvScumItems.Rows.Count = 0 Then

            ' The proposal is "JsonExport_" plus the view label and the active filter texts, made
            ' unique against the .userxml files of the xml folder; a leftover "_" right before
            ' .txt is removed next.
            FileName = BuildFileNameProposal("JsonExport_" + lblCurrentView.Text)

            FileName = FileName + ".txt"

            FileName = FileName.Replace("_.txt", ".txt")

            Dim inputBox As New InputView

            inputBox.Input.Text = FileName
            inputBox.Prompt.Text = GetStr("InsertFileName")

            If inputBox.ShowDialog() = DialogResult.OK Then

                FileName = inputBox.Input.Text

                ' A name that contains .txt anywhere is kept as typed; any other gets .txt
                ' appended, so prices becomes prices.txt. File.CreateText replaces an existing
                ' desktop file of that name.
                If Not FileName.Contains(".txt") Then
                    FileName = FileName + ".txt"
                End If

                ExportPath = My.Computer.FileSystem.SpecialDirectories.Desktop + "\" + FileName

                JsonFile = File.CreateText(ExportPath)

                For i = 0 To dgvScumItems.Rows.Count - 1
                    ' The new-row placeholder of a user list holds no values.
                    If dgvScumItems.Rows(i).IsNewRow Then Continue For

                    ' With cbOnlySelectedRows off every row is taken; with it on only selected
                    ' rows are taken, and if none is selected the file is created but stays empty.
                    If (Not cbOnlySelectedRows.Checked And dgvScumItems.Rows.Count > 0) Or Not cbOnlySelectedRows.Checked Then

                        ItemName = dgvScumItems.Rows(i).Cells("ItemName").Value.ToString
                        PriceBuy = dgvScumItems.Rows(i).Cells("PriceBuy").Value.ToString
                        PriceSell = dgvScumItems.Rows(i).Cells("PriceSell").Value.ToString
                        Multiplication = dgvScumItems.Rows(i).Cells("Multiplication").Value.ToString
                        CanPurchased = dgvScumItems.Rows(i).Cells("CanPurchased").Value.ToString
                        RequiredFamePoints = dgvScumItems.Rows(i).Cells("RequiredFamePoints").Value.ToString

                        ImportThisLine = True

                    ElseIf cbOnlySelectedRows.Checked And dgvScumItems.SelectedRows.Count > 0 Then

                        If dgvScumItems.Rows(i).Selected Then

                            ItemName = dgvScumItems.Rows(i).Cells("ItemName").Value.ToString
                            PriceBuy = dgvScumItems.Rows(i).Cells("PriceBuy").Value.ToString
                            PriceSell = dgvScumItems.Rows(i).Cells("PriceSell").Value.ToString
                            Multiplication = dgvScumItems.Rows(i).Cells("Multiplication").Value.ToString
                            CanPurchased = dgvScumItems.Rows(i).Cells("CanPurchased").Value.ToString
                            RequiredFamePoints = dgvScumItems.Rows(i).Cells("RequiredFamePoints").Value.ToString

                            ImportThisLine = True

                        Else

                            ImportThisLine = False

                        End If

                    Else
                        ImportThisLine = False

                    End If

                    ' Rows whose ItemName is empty are not written.
                    If ImportThisLine And Not ItemName = "" Then

                        JsonRowContent = "{" + Convert.ToChar(34) +
                                                     "tradeable-code" + Convert.ToChar(34) + " : " + Convert.ToChar(34) + ItemName + Convert.ToChar(34) + ", " +
                                                     Convert.ToChar(34) + "base-purchase-price" + Convert.ToChar(34) + " : " + Convert.ToChar(34) + PriceBuy + Convert.ToChar(34) + ", " +
                                                     Convert.ToChar(34) + "base-sell-price" + Convert.ToChar(34) + " : " + Convert.ToChar(34) + PriceSell + Convert.ToChar(34) + ", " +
                                                     Convert.ToChar(34) + "delta-price" + Convert.ToChar(34) + " : " + Convert.ToChar(34) + Multiplication + Convert.ToChar(34) + ", " +
                                                     Convert.ToChar(34) + "can-be-purchased" + Convert.ToChar(34) + " : " + Convert.ToChar(34) + CanPurchased + Convert.ToChar(34) + ", " +
                                                     Convert.ToChar(34) + "required-famepoints" + Convert.ToChar(34) + " : " + Convert.ToChar(34) + RequiredFamePoints + Convert.ToChar(34) + "},"

                        JsonFile.WriteLine(JsonRowContent)


                    End If

                Next

                ' Closing flushes the writer before the path is passed to Tools.StartProcess.
                JsonFile.Close()
                Tools.StartProcess(ExportPath)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs from UserAddedRow. It fills the row the user has just started in a user list (the
    ''' current row) with default values and drop-down cells.
    ''' </summary>
    Private Sub AddRowToUserList()

        ' Exits unless the grid has more rows than the count label (so a row was really added),
        ' the view is a user list (yellow) and no list is being loaded or filtered. With the label
        ' at 5 and 6 grid rows the guard passes; the label then becomes 6, so a second event for
        ' the same row exits here.
        If Not CInt(lblItemsCount.Text) < dgvScumItems.Rows.Count OrElse Not lblCurrentView.ForeColor = Color.Yellow Or UserListIsLoading Then Exit Sub

        ' The same templates as in ChangeDataGridViewCellTypes, built again here for the one
        ' current row.
        Dim Column0Cell As New DataGridViewComboBoxCell()
        Column0Cell.Items.Add("1")
        Column0Cell.Items.Add("0")

        Dim Column1Cell As New DataGridViewComboBoxCell()
        Column1Cell.Items.Add("true")
        Column1Cell.Items.Add("false")
        Column1Cell.Items.Add("default")

        Dim Column2Cell As New DataGridViewComboBoxCell()

        For i As Integer = 0 To TraderDataTable.Rows.Count - 1
            Column2Cell.Items.Add(TraderDataTable.Rows(i)("TraderType").ToString)
        Next

        Dim Column3Cell As New DataGridViewComboBoxCell()

        For i As Integer = 0 To MainTagDataTable.Rows.Count - 1
            Column3Cell.Items.Add(MainTagDataTable.Rows(i)("MainTag").ToString)
        Next

        'Initialisierung mit Default Werten

        dgvScumItems.CurrentRow.Cells("PriceBuy").Value = "-1"
        ' The prices and the multiplier start at -1 and the subtags at none, in line with the -1
        ' that LoadUserList gives RequiredFamePoints in older files; the comment and mark start at
        ' -.
        dgvScumItems.CurrentRow.Cells("PriceSell").Value = "-1"
        dgvScumItems.CurrentRow.Cells("Multiplication").Value = "-1"
        dgvScumItems.CurrentRow.Cells("SubTagsAsText").Value = "none"
        dgvScumItems.CurrentRow.Cells("Comments").Value = "-"
        dgvScumItems.CurrentRow.Cells("Mark").Value = "-"

        ' Each cell becomes a drop-down before it gets its default: MainTag Others, CanPurchased
        ' default, TraderType Trader and IsPartOfEcoSystem 1.
        ReplaceCell(dgvScumItems.CurrentRow, "MainTag", Column3Cell.Clone)
        CType(dgvScumItems.CurrentRow.Cells("MainTag"), DataGridViewComboBoxCell).Value = "Others"
        ReplaceCell(dgvScumItems.CurrentRow, "CanPurchased", Column1Cell.Clone)
        CType(dgvScumItems.CurrentRow.Cells("CanPurchased"), DataGridViewComboBoxCell).Value = "default"
        ReplaceCell(dgvScumItems.CurrentRow, "TraderType", Column2Cell.Clone)
        CType(dgvScumItems.CurrentRow.Cells("TraderType"), DataGridViewComboBoxCell).Value = "Trader"
        ReplaceCell(dgvScumItems.CurrentRow, "IsPartOfEcoSystem", Column0Cell.Clone)
        CType(dgvScumItems.CurrentRow.Cells("IsPartOfEcoSystem"), DataGridViewComboBoxCell).Value = "1"

        ' Keeps the label in step with the added row, which the guard above compares against.
        lblItemsCount.Text = CInt(lblItemsCount.Text) + 1

    End Sub

#End Region

#Region "XML"

    ''' <summary>
    ''' SaveAs True, or no list being open, asks for a file name; otherwise the open list's file is
    ''' reused. With Overwriting False an existing file needs confirmation, and Cancel starts over
    ''' as Save As. The grid, or only its selected rows when cbOnlySelectedRows is on, is written
    ''' with its schema, and then the list named in the combo box is loaded into the grid.
    ''' </summary>
    Private Sub SaveUserList(Optional SaveAs As Boolean = True, Optional Overwriting As Boolean = False)

        Dim sUlName As String
        Dim myInputBox As New InputView
        Dim myInputBoxQuestion As New QuestionView

        'delete empty datagridviewrow(s)
        DeleteEmptyRows()

        If cbOnlySelectedRows.Checked Then
            myInputBoxQuestion.Prompt.Text = GetStr("SaveOnlySelected")
            If myInputBoxQuestion.ShowDialog(Me) = DialogResult.Cancel Then Exit Sub
        End If

        ' The proposal is built from the combo text, else from the open list's name, else from the
        ' localized default name, followed by the filter texts; "_Userlist" is then removed from
        ' it.
        If SaveAs = True Or sCurrentUserList = "" Then

            If cmbUserLists.Text = "" And Not sCurrentUserList = "" Then
                cmbUserLists.Text = sCurrentUserList
            End If


            If Not cmbUserLists.Text = "" Then
                'Text exists in Combo-Input-Box -> myInputBox.Input.Text can be set to a proposed Filename
                myInputBox.Input.Text = BuildFileNameProposal(cmbUserLists.Text)

            Else
                'No text in Combo-Input-Box
                myInputBox.Input.Text = BuildFileNameProposal(GetStr("UserListName"))

            End If

            If myInputBox.Input.Text.Contains("_Userlist") Then
                myInputBox.Input.Text = myInputBox.Input.Text.Replace("_Userlist", "")
            End If


            myInputBox.Prompt.Text = GetStr("InsertFileName")

            'Show the InputBox as an modal Form 
            If myInputBox.ShowDialog() = DialogResult.OK Then
                sUlName = myInputBox.Input.Text
            Else
                Exit Sub
            End If

            'Setting of current active Userlist-File
            sUlName = GetNewUniqueFileName(sUlName)
            ' The extension is added here, and an underscore right before it is dropped, so List_
            ' becomes List.userxml.
            sUlName = sUlName & ".userxml"
            sUlName = sUlName.Replace("_.userxml", ".userxml")
            sCurrentUserList = sUlName

        Else

            sUlName = sCurrentUserList

        End If

        ' True when the chosen file exists and Overwriting is False, which both save buttons pass.
        ' Cancel calls SaveUserList with its defaults, which is a fresh Save As, and this call
        ' ends.
        If File.Exists(sXMLPath & "\" & sUlName) And Not Overwriting Then

            myInputBoxQuestion.Prompt.Text = GetStr("FileExist")

            If myInputBoxQuestion.ShowDialog(Me) = DialogResult.Cancel Then
                SaveUserList()
                Exit Sub
            End If

        End If

        'All ok -> go Ahead with saving

        Dim UserDataTable As DataTable = CreateDataTableFromDataGridView()

        If Not UserDataTable Is Nothing Then
            ' WriteSchema stores the column definitions with the rows, so ReadXml in LoadUserList
            ' and MergeData rebuilds the same columns.
            UserDataTable.WriteXml(sXMLPath & "\" & sUlName, XmlWriteMode.WriteSchema)
            LoadUserLists()
            cmbUserLists.Text = myInputBox.Input.Text
            LoadUserList()
        End If

    End Sub

    ''' <summary>
    ''' Called before saving and exporting and after a list is loaded, so rows without a value in
    ''' the first cell are neither written nor counted.
    ''' </summary>
    Private Sub DeleteEmptyRows()

        ' Over a copy: Mono's row enumerator throws once a row is removed, .NET's skips the next row.
        For Each row As DataGridViewRow In dgvScumItems.Rows.Cast(Of DataGridViewRow)().ToList()

            'ID-Column=0 EmptyRow. Mono's grid stores an emptied name as empty text, .NET's as DBNull.
            If Convert.IsDBNull(row.Cells(0).Value) OrElse (MonoNewRowEditing IsNot Nothing AndAlso Equals(row.Cells(0).Value, "")) Then
                ' Through the bound item, as .NET's Rows.Remove does; Mono's keeps the item in the list.
                CType(row.DataBoundItem, DataRowView).Delete()
            End If

        Next

    End Sub

    ''' <summary>
    ''' Reads the list named in the combo box, appends the grid's rows (or only the selected ones)
    ''' and writes the result back with its schema. The tables have no primary key, so Merge adds
    ''' every incoming row instead of matching existing ones: a 3-row grid merged into a 10-row list
    ''' gives 13 rows, even with repeated names. A missing or unreadable file makes ReadXml throw
    ''' out of this method.
    ''' </summary>
    Private Sub MergeData()

        Dim UserDataTable As New DataTable("ScumUserItems")
        UserDataTable.ReadXml(sXMLPath & "\" & cmbUserLists.Text & ".userxml")

        Dim MergeDGVDataTable As DataTable = CreateDataTableFromDataGridView()

        If Not MergeDGVDataTable Is Nothing Then
            'Merge DGV in Userdatatable
            UserDataTable.Merge(MergeDGVDataTable, True)

            'Save to Disk
            UserDataTable.WriteXml(sXMLPath & "\" & cmbUserLists.Text & ".userxml", XmlWriteMode.WriteSchema)

            LoadUserList()
        End If

    End Sub

    ''' <summary>
    ''' With an empty combo box nothing happens; otherwise the named file is deleted if present and
    ''' the form returns to the main data, which also lists the remaining files again.
    ''' </summary>
    Private Sub DeleteUserList()
        If Not cmbUserLists.Text = "" Then

            Dim sUlName As String

            sUlName = sXMLPath & "\" & cmbUserLists.Text & ".userxml"
            If File.Exists(sUlName) Then
                File.Delete(sUlName)
            End If

            Reload()

            LoadUserLists()


        End If
    End Sub

    ''' <summary>
    ''' UserListIsLoading stays True until the end, and the error path leaves through Reload, which
    ''' clears it, so rows bound during loading never receive new-row defaults. With an empty combo
    ''' box only the flag is toggled.
    ''' </summary>
    Private Sub LoadUserList()
        Dim UserDataTable As New DataTable("ScumUserItems")

        'Blocks Performing AddRowToUserList/AddRowEventMethod/HandlerShould if Filter=Yes/UserListisLoading=false/CurrentView=MainView/ShouldbePerformed!=MainData
        UserListIsLoading = True

        If cmbUserLists.Text <> "" Then


            ClearAllFilters()

            'Check if XML File exists
            Dim xmlFile As String = sXMLPath & "\" & cmbUserLists.Text & ".userxml"

            If File.Exists(xmlFile) Then

                Try
                    UserDataTable.ReadXml(sXMLPath & "\" & cmbUserLists.Text & ".userxml")
                Catch ex As Exception

                    Log.WriteLog(ex)
                    Dim msgView As New MsgBoxView(GetStr("ErrorReadingUserList"))
                    Reload()
                    Exit Sub

                End Try


                dgvScumItems.DataSource = Nothing
                dgvScumItems.Rows.Clear()
                ' Mono keeps the mark through unbinding and would take the last row of this list for
                ' the row being added.
                MonoNewRowEditing?.SetValue(dgvScumItems, False)

                ' Upgrades older list files in place. A 10-column file whose last column is not
                ' Mark gets Mark = "-" and is saved; it then has 11 columns ending in Mark, so the
                ' next check also adds RequiredFamePoints = "-1" and saves again, giving the 12
                ' columns that CreateDataTableFromDataGridView writes. A file with 12 columns
                ' passes both checks unchanged.
                If UserDataTable.Columns.Count = 10 And Not UserDataTable.Columns(UserDataTable.Columns.Count - 1).ColumnName = "Mark" Then

                    UserDataTable.Columns.Add("Mark").DefaultValue = "-"

                    For i As Integer = 0 To UserDataTable.Rows.Count - 1

                        UserDataTable.Rows(i)("Mark") = "-"

                    Next

                    UserDataTable.WriteXml(sXMLPath & "\" & cmbUserLists.Text & ".userxml", XmlWriteMode.WriteSchema)

                End If

                If UserDataTable.Columns.Count = 11 And Not UserDataTable.Columns(UserDataTable.Columns.Count - 1).ColumnName = "RequiredFamePoints" Then

                    UserDataTable.Columns.Add("RequiredFamePoints").DefaultValue = "-1"

                    For i As Integer = 0 To UserDataTable.Rows.Count - 1

                        UserDataTable.Rows(i)("RequiredFamePoints") = "-1"

                    Next

                    UserDataTable.WriteXml(sXMLPath & "\" & cmbUserLists.Text & ".userxml", XmlWriteMode.WriteSchema)

                End If

                ' The grid is bound through UserItemBindingSource, so the filter that
                ' SetFilterOnDGV copies there applies to the list.
                UserItemBindingSource.DataSource = UserDataTable
                dgvScumItems.DataSource = UserItemBindingSource

                dgvScumItems.Columns("Comments").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                dgvScumItems.Columns("TraderType").HeaderText = "Trader"
                dgvScumItems.Columns("SubTagsAsText").HeaderText = "SubTags"

                sCurrentUserList = cmbUserLists.Text & ".userxml"
                lblCurrentView.Text = cmbUserLists.Text
                ' Yellow is the value that the rest of the form reads as the user-list view.
                lblCurrentView.ForeColor = Color.Yellow
                btEcoTools.Enabled = True

                ' Unnamed rows are removed before counting, so the label counts named rows only.
                DeleteEmptyRows()
                ' Off for the count, as the new-row line of a list already shown is still on.
                dgvScumItems.AllowUserToAddRows = False
                CalcItemsCount()

                ' Adding and deleting rows are allowed only while a list is shown; Reload switches
                ' both off again.
                dgvScumItems.AllowUserToAddRows = True

                FormatDataGridView(True)
                ChangeDataGridViewCellTypes()

                dgvScumItems.AllowUserToDeleteRows = True

            Else

                ' A missing file only shows a message; the grid and the current list stay as they
                ' were.
                Dim msgView As New MsgBoxView(GetStr("File") & xmlFile & GetStr("NotFound"))

            End If

        End If
        UserListIsLoading = False

    End Sub

#End Region

#Region "Helper"

    ''' <summary>
    ''' Returns to the main data. The columns are cleared too, because the list's columns differ and
    ''' rebinding to the main source brings back the ID columns that FormatDataGridView hides. The
    ''' grid is bound to ItemsBindingSource so the main-data filter applies, adding and deleting are
    ''' switched off, and the list names are read again.
    ''' </summary>
    Private Sub Reload()

        lblCurrentView.Text = GetStr("MainDataView")
        lblCurrentView.ForeColor = Color.Red
        UserListIsLoading = False

        dgvScumItems.DataSource = Nothing
        dgvScumItems.Rows.Clear()
        dgvScumItems.Columns.Clear()
        dgvScumItems.DataSource = ItemsBindingSource

        sCurrentUserList = ""
        ClearAllFilters()

        FormatDataGridView()
        ChangeDataGridViewCellTypes()

        dgvScumItems.AllowUserToAddRows = False
        dgvScumItems.AllowUserToDeleteRows = False

        CalcItemsCount()

        LoadUserLists()
    End Sub

    ''' <summary>
    ''' Save and Save As need at least one grid row, Load needs a name in the combo box, and Merge
    ''' needs both.
    ''' </summary>
    Private Sub ManageSaveAndMergeControl()

        btSave.Enabled = dgvScumItems.Rows.Count > 0
        btSaveAs.Enabled = dgvScumItems.Rows.Count > 0
        btLoad.Enabled = Not cmbUserLists.Text = ""
        btMergeDataTables.Enabled = UserListsAndDataGridViewAreNotEmpty()

    End Sub

    ''' <summary>
    ''' Copies grid rows into a new ScumUserItems table with twelve string columns, in the order
    ''' FormatDataGridView displays them. The new-row line is skipped, and with cbOnlySelectedRows
    ''' on only selected rows are taken. An empty grid gives Nothing, which SaveUserList and
    ''' MergeData treat as nothing to write.
    ''' </summary>
    Private Function CreateDataTableFromDataGridView() As DataTable

        If dgvScumItems.Rows.Count = 0 Then Return Nothing


        Dim currentDataTable As DataTable

        currentDataTable = New DataTable("ScumUserItems")

        currentDataTable.Columns.Add("ItemName")
        currentDataTable.Columns.Add("PriceBuy")
        currentDataTable.Columns.Add("PriceSell")
        currentDataTable.Columns.Add("Multiplication")
        currentDataTable.Columns.Add("CanPurchased")
        currentDataTable.Columns.Add("RequiredFamePoints")
        currentDataTable.Columns.Add("MainTag")
        currentDataTable.Columns.Add("SubTagsAsText")
        currentDataTable.Columns.Add("TraderType")
        currentDataTable.Columns.Add("IsPartOfEcoSystem")
        currentDataTable.Columns.Add("Comments")
        currentDataTable.Columns.Add("Mark")

        ' Create an array to hold the values,
        ' then put the values into the array
        ' before adding them to the table.
        ' This approach is much faster than
        ' setting each column value individually.
        Dim values(11) As String

        ' Now translate the contents of the grid to the table.
        For i As Integer = 0 To dgvScumItems.Rows.Count - 1
            ' The new-row placeholder at the end holds no values and is left out.
            If Not dgvScumItems.Rows(i).IsNewRow And ((cbOnlySelectedRows.Checked And dgvScumItems.Rows(i).Selected) Or Not cbOnlySelectedRows.Checked) Then
                ' values(11) declares indexes 0 to 11, one per column; the array is reused for
                ' every row, and each Rows.Add takes its current contents into a new row.
                values(0) = dgvScumItems.Rows(i).Cells("ItemName").Value.ToString
                values(1) = dgvScumItems.Rows(i).Cells("PriceBuy").Value.ToString
                values(2) = dgvScumItems.Rows(i).Cells("PriceSell").Value.ToString
                values(3) = dgvScumItems.Rows(i).Cells("Multiplication").Value.ToString
                values(4) = dgvScumItems.Rows(i).Cells("CanPurchased").Value.ToString
                values(5) = dgvScumItems.Rows(i).Cells("RequiredFamePoints").Value.ToString
                values(6) = dgvScumItems.Rows(i).Cells("MainTag").Value.ToString
                values(7) = dgvScumItems.Rows(i).Cells("SubTagsAsText").Value.ToString
                values(8) = dgvScumItems.Rows(i).Cells("TraderType").Value.ToString
                values(9) = dgvScumItems.Rows(i).Cells("IsPartOfEcoSystem").Value.ToString
                values(10) = dgvScumItems.Rows(i).Cells("Comments").Value.ToString
                values(11) = dgvScumItems.Rows(i).Cells("Mark").Value.ToString
                currentDataTable.Rows.Add(values)
            End If

        Next


        Return currentDataTable

    End Function

    ''' <summary>
    ''' Appends each non-empty filter text (item name, main tag, subtag, trader) after an
    ''' underscore, turns *, commas and semicolons into underscores and drops one trailing
    ''' underscore. Example: prefix UserList with item text AK* and main tag Weapons gives
    ''' UserList_AK*_Weapons and then UserList_AK__Weapons. The result is made unique against the
    ''' .userxml files and returned without the extension.
    ''' </summary>
    Private Function BuildFileNameProposal(FileName As String) As String

        If Not tbItemName.Text = "" Then FileName = FileName + "_" + tbItemName.Text
        If Not cmbMainTag.Text = "" Then FileName = FileName + "_" + cmbMainTag.Text
        If Not tbSubTag.Text = "" Then FileName = FileName + "_" + tbSubTag.Text
        If Not cmbTrader.Text = "" Then FileName = FileName + "_" + cmbTrader.Text

        FileName = FileName.Replace("*", "_")
        FileName = FileName.Replace(",", "_")
        FileName = FileName.Replace(";", "_")

        If FileName(FileName.Length - 1) = "_" Then FileName = FileName.Substring(0, FileName.Length - 1)

        Return GetNewUniqueFileName(FileName + ".userxml")

    End Function

    ''' <summary>
    ''' Expects a name ending in .userxml and returns it without the extension. A free name is
    ''' returned as it is; otherwise counters 1 to 1000 are tried, each time cutting at the first
    ''' "(" and inserting "(i)". Example: with List.userxml and List(1).userxml taken and
    ''' List(2).userxml free, the result is List(2). A name such as A(x).userxml is tried as
    ''' A(1).userxml. If all 1000 are taken, the original name comes back.
    ''' </summary>
    Private Function GetNewUniqueFileName(CurrentFileName As String) As String

        Dim workInputFileName As String

        'Test if File exists
        If File.Exists(sXMLPath + "\" + CurrentFileName) Then

            workInputFileName = CurrentFileName
            Dim i As Integer = 1

            'we try to find a "new" Filename with a counter behind 
            Do While i <= 1000
                If workInputFileName.Contains("(") Then
                    workInputFileName = workInputFileName.Split(Convert.ToChar("("))(0) + ".userxml"
                End If

                workInputFileName = workInputFileName.Replace(".userxml", "(" + i.ToString + ").userxml")

                If Not File.Exists(sXMLPath + "\" + workInputFileName) Then

                    'We Found a not used Filename with a counter behind
                    Return workInputFileName.Replace(".userxml", "")

                End If

                i += 1

            Loop

            'We havent Find a Filename with Counter 1-1000 we add no Counter
            Return CurrentFileName.Replace(".userxml", "")

        Else
            'File does not exist, we add no Counter
            Return CurrentFileName.Replace(".userxml", "")

        End If

    End Function

    Private Function UserListsAndDataGridViewAreNotEmpty() As Boolean
        Return Not cmbUserLists.Text = "" AndAlso dgvScumItems.Rows.Count > 0
    End Function


#End Region

#Region "Events"
    Private Sub btLoad_Click(sender As Object, e As EventArgs) Handles btLoad.Click
        LoadUserList()
    End Sub

    Private Sub btJsonExport_Click(sender As Object, e As EventArgs) Handles btJsonExport.Click
        ExportToJson()
    End Sub

    Private Sub btReload_Click(sender As Object, e As EventArgs) Handles btReload.Click
        Reload()
    End Sub

    ''' <summary>
    ''' Stores the window position for the next Load, clears MainView's shared running flag, shows
    ''' the parent form if one was given and closes.
    ''' </summary>
    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click

        MainView.EcoFormIsRuning = False
        My.Settings.EcoManagerX = Me.Left
        My.Settings.EcoManagerY = Me.Top
        My.Settings.Save()
        If Not MyParentForm Is Nothing Then MyParentForm.Show()
        Close()

    End Sub

    Private Sub tbSubTag_TextChanged(sender As Object, e As EventArgs) Handles tbSubTag.TextChanged
        SetFilterOnDGV()
    End Sub
    Private Sub tbItemName_TextChanged(sender As Object, e As EventArgs) Handles tbItemName.TextChanged
        SetFilterOnDGV()
    End Sub
    Private Sub tbComments_TextChanged(sender As Object, e As EventArgs) Handles tbComments.TextChanged
        SetFilterOnDGV()
    End Sub
    Private Sub cmbMainTag_TextChanged(sender As Object, e As EventArgs) Handles cmbMainTag.TextChanged
        SetFilterOnDGV()
    End Sub
    ''' <summary>
    ''' FindString matches the start of an item without regard to case, so text that begins no
    ''' trader name is cleared before filtering: tr stays if a Trader item exists, and xyz is
    ''' emptied. Clearing the text raises this handler again.
    ''' </summary>
    Private Sub cmbTrader_TextChanged(sender As Object, e As EventArgs) Handles cmbTrader.TextChanged
        If cmbTrader.FindString(cmbTrader.Text) = -1 Then cmbTrader.Text = ""
        SetFilterOnDGV()
    End Sub
    Private Sub cmbCanPurchased_TextChanged(sender As Object, e As EventArgs) Handles cmbCanPurchased.TextChanged
        SetFilterOnDGV()
    End Sub
    Private Sub btClear_Click(sender As Object, e As EventArgs) Handles btClear.Click
        ClearAllFilters()
    End Sub
    Private Sub cbIsPartOfEcoSystem_CheckStateChanged(sender As Object, e As EventArgs) Handles cbIsPartOfEcoSystem.CheckStateChanged
        SetFilterOnDGV()
    End Sub
    Private Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        SaveUserList(False, False)
    End Sub

    Private Sub btMergeDataTables_Click(sender As Object, e As EventArgs) Handles btMergeDataTables.Click
        MergeData()
    End Sub
    ''' <summary>
    ''' Handles both typing and picking, so the Load and Merge buttons follow the combo text either
    ''' way.
    ''' </summary>
    Private Sub cmbUserLists_TextChanged(sender As Object, e As EventArgs) Handles cmbUserLists.TextChanged, cmbUserLists.SelectedIndexChanged
        ManageSaveAndMergeControl()
    End Sub
    Private Sub btSaveAs_Click(sender As Object, e As EventArgs) Handles btSaveAs.Click
        SaveUserList(True, False)
    End Sub
    Private Sub pbDeleteUserList_Click(sender As Object, e As EventArgs) Handles pbDeleteUserList.Click
        DeleteUserList()
    End Sub
    ''' <summary>
    ''' Shows the form's default instance with this form as its owner.
    ''' </summary>
    Private Sub btEcoTools_Click(sender As Object, e As EventArgs) Handles btEcoTools.Click
        Dim myInputBox As New EcoToolsView

        EcoToolsView.Show(Me)
    End Sub
    ' Mono raises no RowsAdded for rows of a bound grid, but both raise UserAddedRow.
    Private Sub dgvScumItems_UserAddedRow(sender As Object, e As DataGridViewRowEventArgs) Handles dgvScumItems.UserAddedRow
        ' Mono: the count is taken from the grid, as a row left with Escape stays counted, and the row
        ' would get no defaults.
        If MonoNewRowEditing IsNot Nothing Then lblItemsCount.Text = (dgvScumItems.Rows.Count - 1).ToString
        ' Its guard compares the grid rows with the label as it stands at this point.
        AddRowToUserList()
        ' Mono: with the mark cleared, leaving the row commits it. Set, leaving it would cancel it
        ' and add new rows for each cancel.
        MonoNewRowEditing?.SetValue(dgvScumItems, False)
    End Sub
    ' Mono's grid cancels a new row left uncommitted when it moves on to the next one, so the row is
    ' committed here. Quietly: Mono would add a second grid row for the ItemAdded of the commit.
    Private Sub dgvScumItems_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvScumItems.CellEndEdit
        If Not Environment.OSVersion.Platform = PlatformID.Unix Then Exit Sub
        UserItemBindingSource.RaiseListChangedEvents = False
        Try
            UserItemBindingSource.EndEdit()
        Finally
            UserItemBindingSource.RaiseListChangedEvents = True
        End Try
    End Sub
    ' Mono only, with no row being added; nothing is done on .NET, whose grid lacks the field.
    Private Sub dgvScumItems_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgvScumItems.RowEnter
        If MonoNewRowEditing Is Nothing OrElse Not dgvScumItems.AllowUserToAddRows OrElse CBool(MonoNewRowEditing.GetValue(dgvScumItems)) Then Exit Sub
        ' A row committed without a name leaves the view, as the filter shows named rows only, and
        ' takes Mono's new-row line with it. The line is put back as LoadUserList does.
        If dgvScumItems.Rows.Count = UserItemBindingSource.Count Then
            dgvScumItems.AllowUserToAddRows = False
            CalcItemsCount()
            dgvScumItems.AllowUserToAddRows = True
        End If
        ' Entering the new-row line makes Mono's grid add a row, which first removes that line. Left
        ' on it, the current cell would cancel the row or add it twice, so it goes one row up first.
        If e.RowIndex = UserItemBindingSource.Count Then
            dgvScumItems.CurrentCell = If(e.RowIndex = 0, Nothing, dgvScumItems.Rows(e.RowIndex - 1).Cells(e.ColumnIndex))
        End If
    End Sub
    ''' <summary>
    ''' Brings the label up to date after the user deletes a row.
    ''' </summary>
    Private Sub dgvScumItems_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles dgvScumItems.UserDeletedRow
        CalcItemsCount()
    End Sub
    Private Sub tbMark_TextChanged(sender As Object, e As EventArgs) Handles tbMark.TextChanged
        SetFilterOnDGV()
    End Sub
#End Region

#Region "SupportClasses"
    ''' <summary>
    ''' Builds a DataView RowFilter string from the form's filter boxes: eight Like terms, one per
    ''' column, joined by And or Or. GetFilterString stores the form before it formats the string,
    ''' and each Value property reads its box from that form, so those properties depend on a call
    ''' having set it. The _...Value fields only hold the last piece built.
    ''' </summary>
    Public Class DataFilter

        ''' <summary>
        ''' Column names tested by the eight terms; they must exist in both the main table and the
        ''' list tables, since the same string filters both sources.
        ''' </summary>
        Private Const _ItemName As String = "ItemName"
        Private Const _MainTag As String = "MainTag"
        Private Const _SubTag As String = "SubTagsAsText"
        Private Const _CanPurchased As String = "CanPurchased"
        Private Const _Comments As String = "Comments"
        Private Const _Trader As String = "TraderType"
        Private Const _IsPartOfEcoSystem As String = "IsPartOfEcoSystem"
        Private Const _Mark As String = "Mark"

        Private _ItemNameValue As String
        Private _MainTagValue As String
        Private _SubTagValue As String
        Private _CanPurchasedValue As String
        Private _CommentsValue As String
        Private _TraderValue As String
        Private _IsPartOfEcoSystemValue As String
        Private _MarkValue As String
        Private CurrentUserForm As EcoSystemView
        Private _SearchLogic As String

        ''' <summary>
        ''' Example with And and only the item box holding ak: ItemName Like '*ak*' And MainTag Like
        ''' '*' And SubTagsAsText Like '*' And ... And Mark Like '*'. An empty box gives '*', which
        ''' matches any text in that column.
        ''' </summary>
        Public Function GetFilterString(AndLogic As Boolean, UserForm As EcoSystemView) As String

            If AndLogic Then
                _SearchLogic = " And "
            Else
                _SearchLogic = " Or "
            End If

            CurrentUserForm = UserForm

            GetFilterString = String.Format("{0} Like {1}{2}{3} Like {4}{5}{6} Like {7}{8}{9} Like {10}{11}{12} Like {13}{14}{15} Like {16}{17}{18} Like {19}{20}{21} Like {22}", ItemName, ItemNameValue, _SearchLogic, MainTag, MainTagValue, _SearchLogic, SubTag, SubTagValue, _SearchLogic, CanPurchased, CanPurchasedValue, _SearchLogic, Comments, CommentsValue, _SearchLogic, Trader, TraderValue, _SearchLogic, IsPartOfEcoSystem, IsPartOfEcoSystemValue, _SearchLogic, Mark, MarkValue)

            Return GetFilterString

        End Function
#Region "PropertyBoxValues"
        Private ReadOnly Property ItemNameValue As String
            Get
                ' Typed asterisks are removed and the text is wrapped in *...*, so it matches
                ' anywhere in the name: a*k gives '*ak*'. The leading space in the empty case is
                ' just whitespace in the expression.
                _ItemNameValue = CurrentUserForm.tbItemName.Text
                _ItemNameValue = _ItemNameValue.Replace("*", "")
                If _ItemNameValue = "" Then
                    _ItemNameValue = " " + "'*'"
                Else
                    _ItemNameValue = "'*" & _ItemNameValue & "*'"
                End If

                Return _ItemNameValue
            End Get
        End Property

        Private ReadOnly Property MainTagValue As String
            Get
                ' Same wrapping for the main tag: picking Weapons keeps rows whose tag contains
                ' Weapons.
                _MainTagValue = CurrentUserForm.cmbMainTag.Text
                _MainTagValue = _MainTagValue.Replace("*", "")
                If _MainTagValue = "" Then
                    _MainTagValue = "'*'"
                Else
                    _MainTagValue = "'*" & _MainTagValue & "*'"
                End If
                Return _MainTagValue
            End Get
        End Property

        Private ReadOnly Property SubTagValue As String
            Get
                _SubTagValue = CurrentUserForm.tbSubTag.Text
                ' Here * acts as a separator, as the comma does: each separator closes one Like
                ' and opens another on SubTagsAsText, joined by and or or as rbAnd says. With And,
                ' ammo,9mm gives '*ammo *' and SubTagsAsText Like '*9mm*'. The space before each
                ' inner closing *' is part of the pattern, so that tag only matches where a space
                ' follows it.
                _SubTagValue = _SubTagValue.Replace("*", ",")

                If _SubTagValue = "" Then
                    _SubTagValue = "'*'"
                Else
                    If _SubTagValue.Contains(",") Then
                        'Im Textfeld befindet sich mindestens ein , deshalb muss die überstehende Raute entfernt werden
                        If CurrentUserForm.rbAnd.Checked Then
                            _SubTagValue = _SubTagValue.Replace(",", " *' and SubTagsAsText Like '*")
                        Else
                            _SubTagValue = _SubTagValue.Replace(",", " *' or SubTagsAsText Like '*")
                        End If

                    End If
                    _SubTagValue = "'*" & _SubTagValue & "*'"
                End If

                Return _SubTagValue
            End Get
        End Property

        Private ReadOnly Property CanPurchasedValue As String
            Get
                ' The combo text is matched as a substring, so true also matches any value that
                ' contains true.
                _CanPurchasedValue = CurrentUserForm.cmbCanPurchased.Text
                _CanPurchasedValue = _CanPurchasedValue.Replace("*", "")
                If _CanPurchasedValue = "" Then
                    _CanPurchasedValue = "'*'"
                Else
                    _CanPurchasedValue = "'*" & _CanPurchasedValue & "*'"
                End If
                Return _CanPurchasedValue
            End Get
        End Property
        Private ReadOnly Property CommentsValue As String
            Get
                ' Comment text is matched anywhere within the Comments column.
                _CommentsValue = CurrentUserForm.tbComments.Text
                _CommentsValue = _CommentsValue.Replace("*", "")
                If _CommentsValue = "" Then
                    _CommentsValue = "'*'"
                Else
                    _CommentsValue = "'*" & _CommentsValue & "*'"
                End If
                Return _CommentsValue
            End Get
        End Property
        Private ReadOnly Property MarkValue As String
            Get
                ' The mark text is matched anywhere within the Mark column.
                _MarkValue = CurrentUserForm.tbMark.Text
                _MarkValue = _MarkValue.Replace("*", "")
                If _MarkValue = "" Then
                    _MarkValue = "'*'"
                Else
                    _MarkValue = "'*" & _MarkValue & "*'"
                End If
                Return _MarkValue
            End Get
        End Property
        Private ReadOnly Property TraderValue As String
            Get
                ' The trader text has already been limited by cmbTrader_TextChanged to text that
                ' begins a trader name.
                _TraderValue = CurrentUserForm.cmbTrader.Text
                _TraderValue = _TraderValue.Replace("*", "")

                If _TraderValue = "" Then
                    _TraderValue = "'*'"
                Else
                    _TraderValue = "'*" & _TraderValue & "*'"
                End If
                Return _TraderValue
            End Get
        End Property

        Private ReadOnly Property IsPartOfEcoSystemValue As String
            Get

                ' Checked gives '1', unchecked '0' and indeterminate '*'; without wildcards, '1'
                ' and '0' must equal the whole cell value. ClearAllFilters sets indeterminate, so
                ' by default this term does not narrow rows that hold a value.
                Select Case CurrentUserForm.cbIsPartOfEcoSystem.CheckState.ToString.ToLower
                    Case "checked"
                        _IsPartOfEcoSystemValue = "'1'"
                    Case "unchecked"
                        _IsPartOfEcoSystemValue = "'0'"
                    Case "indeterminate"
                        _IsPartOfEcoSystemValue = "'*'"
                End Select
                Return _IsPartOfEcoSystemValue
            End Get
        End Property

#End Region

#Region "PropertyBoxNames"
        ''' <summary>
        ''' Each of these returns its constant unchanged; GetFilterString places them before each
        ''' Like.
        ''' </summary>
        Private ReadOnly Property ItemName As String
            Get
                Return _ItemName
            End Get
        End Property

        Private ReadOnly Property MainTag As String
            Get
                Return _MainTag
            End Get
        End Property

        Private ReadOnly Property SubTag As String
            Get
                Return _SubTag
            End Get
        End Property

        Private ReadOnly Property CanPurchased As String
            Get
                Return _CanPurchased
            End Get
        End Property
        Private ReadOnly Property Comments As String
            Get
                Return _Comments
            End Get
        End Property

        Private ReadOnly Property Mark As String
            Get
                Return _Mark
            End Get
        End Property

        Private ReadOnly Property Trader As String
            Get
                Return _Trader
            End Get
        End Property

        Private ReadOnly Property IsPartOfEcoSystem As String
            Get
                Return _IsPartOfEcoSystem
            End Get
        End Property
#End Region

    End Class
#End Region

End Class
End Namespace
