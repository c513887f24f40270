' Loads a master item table and two lookup tables (main tags and traders) from XML files in an
' "xml" folder next to the executable. It shows the items in one grid, lets the user filter them,
' and saves filtered or selected rows as ".userxml" user lists. It can also load, merge and delete
' those lists, and export rows as JSON-style lines to a text file on the desktop. The lookup
' tables are read first because the filter combo boxes and the grid's drop-down cells take their
' items from them. The colour of lblCurrentView is shared state: red means the master table is
' shown and yellow means a user list is shown, and the filter and new-row logic both test it.
' FormIsLoading and UserListIsLoading stop the event handlers from filtering or filling in row
' defaults while the grid is being rebuilt. The nested DataFilter class reads the filter controls
' each time and turns them into a RowFilter expression.
Imports System.IO
Imports Newtonsoft.Json
Imports System.Globalization
Imports System.Threading

Namespace ScumAdminManager
Public Class frmEcoSystem


    ''' <summary>
    ''' Each DataSet receives one XML file. After ReadXml, the matching DataTable field is replaced
    ''' by the table of that name, so the initial New DataTable instances only matter until loading
    ''' succeeds.
    ''' </summary>
    Public ItemsDataSet As New DataSet
    Public MainTagsDataSet As New DataSet
    Public TradersDataSet As New DataSet
    Public ItemsDataTable As New DataTable
    Public MainTagDataTable As New DataTable
    Public TraderDataTable As New DataTable
    ''' <summary>
    ''' Wraps the master table. Setting its Filter is what narrows the master view.
    ''' </summary>
    Public ItemsBindingSource As New BindingSource
    ''' <summary>
    ''' Wraps the table read from a user list file. SetFilterOnDGV copies the master filter onto it
    ''' so both views react to the same controls.
    ''' </summary>
    Public UserItemBindingSource As New BindingSource
    Public MainTagsBindingSource As New BindingSource
    Public TradersBindingSource As New BindingSource
    Public ItemFilter As New DataFilter
    ''' <summary>
    ''' Stays True until Load finishes. While it is set, SetFilterOnDGV skips filtering, because
    ''' ClearAllFilters and the data binding raise TextChanged events before the tables are ready.
    ''' </summary>
    Public FormIsLoading As Boolean = True
    ''' <summary>
    ''' True while a user list is being bound or refiltered. AddRowToUserList then ignores the
    ''' RowsAdded events this causes instead of treating them as rows typed by the user.
    ''' </summary>
    Public UserListIsLoading As Boolean
    Public sXMLPath As String
    Public sAppFolder As String
    ''' <summary>
    ''' File name, including ".userxml", of the list shown in the grid, or "" in the master view.
    ''' SaveUserList treats "" as "ask for a name".
    ''' </summary>
    Public sCurrentUserList As String
    ''' <summary>
    ''' Each of these three names is both the file name without ".xml" and the table name looked up
    ''' in the DataSet after ReadXml.
    ''' </summary>
    Public Const TraderXML As String = "Traders"
    Public Const MainTagsXML As String = "MainTags"
    Public Const ScumItemsXML As String = "ScumItems"
    ''' <summary>
    ''' Created in LoadEcoXML before any XML is read, so the error message in the Load handler can
    ''' still call GetStr when reading fails.
    ''' </summary>
    Public AppRessource As System.Resources.ResourceManager

    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84

    Public MyParentForm As frmMain

    Public VersionNumber As String

    Public Const AppName As String = "App Name"
    ''' <summary>
    ''' After default processing, a hit test that lands on the form's own client area is reported as
    ''' the caption, so dragging the form's background moves the window. Child controls get their
    ''' own messages and are not affected.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        If (m.Msg = WM_NCHITTEST) AndAlso
                (m.Result = HTCLIENT) Then

            m.Result = CType(HTCAPTION, IntPtr)
        End If
    End Sub

    Public Sub New()

        ' The UI culture is set before InitializeComponent so anything it reads from
        ' culture-specific resources uses it. Every value other than "de" falls back to the
        ' English culture name.
        Select Case My.Settings.Language
            Case "de"
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("de-DE")
            Case "en"
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-EN")
            Case Else
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-EN")
        End Select

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The order matters. The lookup tables are read before the master table because
    ''' ChangeDataGridViewCellTypes fills the drop-down cells from them, and formatting needs the
    ''' master columns to be bound first.
    ''' </summary>
    Private Sub BlackForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        sAppFolder = My.Application.Info.DirectoryPath
        sXMLPath = String.Format("{0}\xml", sAppFolder)

        ' Binds the main-tag and trader filter combos and fills the lookup tables used later for
        ' the grid's drop-down cells.
        PrepareDataGridViewFilters()

        ' Fills the user-list combo and creates the xml folder if it does not exist.
        LoadUserLists()

        ' A stored position is used only when both coordinates are non-zero. A zero on either axis
        ' counts as "never saved", so the form keeps its default position.
        If (My.Settings.EcoManagerX) <> 0 And (My.Settings.EcoManagerY) <> 0 Then
            Me.Left = My.Settings.EcoManagerX
            Me.Top = My.Settings.EcoManagerY
        End If

        ' If the master file cannot be read, a message is shown and Load stops with an empty grid.
        ' FormIsLoading is still cleared so the filter controls respond.
        Try
            LoadEcoXML()
        Catch ex As Exception
            Dim msg As New frmMsgBox

            msg.Prompt.Text = GetStr("ErrorReadingMainDataBase")
            msg.ShowDialog()

            FormIsLoading = False
            Return
        End Try

        ' A red label marks the master view. SetFilterOnDGV and AddRowToUserList compare this
        ' colour against yellow to tell the views apart.
        lblCurrentView.Text = GetStr("MainDataView")
        lblCurrentView.ForeColor = System.Drawing.Color.Red

        ' Rows cannot be added in the master view. New rows are only offered once a user list is
        ' loaded.
        dgvScumItems.AllowUserToAddRows = False
        FormatDataGridView(False)
        ChangeDataGridViewCellTypes(False)

        ' Runs while FormIsLoading is still True, so resetting each control does not filter yet
        ' but still updates the counter and buttons.
        ClearAllFilters()

        FormIsLoading = False

        Me.TopMost = My.Settings.AlwaysOnTop

    End Sub

    ''' <summary>
    ''' Lists the ".userxml" files as bare names. For example, "Weapons.userxml" appears as
    ''' "Weapons". A file named only ".userxml" fails the length check and is skipped.
    ''' </summary>
    Private Sub LoadUserLists()
        cmbUserLists.Items.Clear()

        If Directory.Exists(sXMLPath) Then
            Dim directoryInfo As DirectoryInfo = New DirectoryInfo(sXMLPath)
            Dim myFileInfos() As FileInfo = directoryInfo.GetFiles
            Dim myFileInfo As FileInfo

            For Each myFileInfo In myFileInfos
                If Strings.Right(myFileInfo.Name, 8) = ".userxml" And myFileInfo.Name.Length > 8 Then
                    cmbUserLists.Items.Add(Replace(myFileInfo.Name, ".userxml", "", , , CompareMethod.Text))
                End If
            Next

        Else
            ' Creating the folder gives later saves a place to write to.
            Directory.CreateDirectory(sXMLPath)
        End If
    End Sub

    Private Sub LoadEcoXML()

        ' The resource set name is built from the language setting. For example, "de" selects the
        ' resources ending in "strings_de-DE".
        AppRessource = New System.Resources.ResourceManager(
            "ScumAdminManager.strings_" + My.Settings.Language + "-" + My.Settings.Language.ToUpper,
            GetType(frmMain).Assembly)

        ItemsDataSet.ReadXml(String.Format("{0}\{1}.xml", sXMLPath, ScumItemsXML))
        ItemsDataTable = ItemsDataSet.Tables(ScumItemsXML)

        ItemsBindingSource.DataSource = ItemsDataTable
        dgvScumItems.DataSource = ItemsDataTable

        ' The master view has no current user list, so a later Save asks for a name.
        sCurrentUserList = ""

        CalcItemsCount()
        ManageSaveAndMergeControl()

    End Sub

    ''' <summary>
    ''' In the master view, ID and spawn columns are hidden. A user-list table built by
    ''' CreateDataTableFromDataGridView has no such columns, so they are only touched when
    ''' isUserList is False.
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

        ' When the bound table has no Mark column, an unbound column is added. Its name and header
        ' are the localized "Marker" text, and it fills the remaining width.
        If dgvScumItems.Columns("Mark") Is Nothing Then
            dgvScumItems.Columns.Add(GetStr("Marker"), GetStr("Marker"))
            dgvScumItems.Columns(GetStr("Marker")).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Else
            dgvScumItems.Columns("Mark").HeaderText = GetStr("Marker")
        End If

        ' The display order is fixed no matter what column order the bound table has, with Mark
        ' always last.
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
        ' German headers are longer, so the eco-system column gets extra width.
        Select Case My.Settings.Language
            Case "de"
                dgvScumItems.Columns("IsPartOfEcoSystem").Width = 160
            Case Else
                dgvScumItems.Columns("IsPartOfEcoSystem").Width = 142
        End Select
        dgvScumItems.Columns("ItemName").Width = 200
        dgvScumItems.Columns("Comments").Width = 180
        dgvScumItems.Columns("Mark").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

    End Sub
    ''' <summary>
    ''' Builds four drop-down cell templates and replaces the matching cell in every existing row
    ''' with a clone. A clone is needed for each row because one cell instance can belong to only
    ''' one row. Rows added later are handled separately by AddRowToUserList.
    ''' </summary>
    Private Sub ChangeDataGridViewCellTypes(Optional UserListLoaded As Boolean = False)

        Dim cboUsedBefore As New DataGridViewComboBoxCell
        Dim cboDefault As New DataGridViewComboBoxCell
        Dim cboTrader As New DataGridViewComboBoxCell
        Dim cboMainTag As New DataGridViewComboBoxCell

        'Create a combo box cell template with our two different options. We can then clone this cell
        'to create as many dropdownlists as we need.
        cboUsedBefore.Items.Add("1")
        cboUsedBefore.Items.Add("0")
        cboDefault.Items.Add("true")
        cboDefault.Items.Add("false")
        cboDefault.Items.Add("default")
        For i As Integer = 0 To TraderDataTable.Rows.Count - 1
            cboTrader.Items.Add(TraderDataTable.Rows(i).Item("TraderType").ToString)
        Next
        For i As Integer = 0 To MainTagDataTable.Rows.Count - 1
            cboMainTag.Items.Add(MainTagDataTable.Rows(i).Item("MainTag").ToString)
        Next

        'Loop through each row and set the type of drop down list
        For i As Integer = 0 To dgvScumItems.Rows.Count - 1

            'These are the datagrid cells that will be changed to a combo box
            dgvScumItems.Rows(i).Cells("IsPartOfEcoSystem") = cboUsedBefore.Clone
            dgvScumItems.Rows(i).Cells("TraderType") = cboTrader.Clone
            dgvScumItems.Rows(i).Cells("MainTag") = cboMainTag.Clone
            dgvScumItems.Rows(i).Cells("CanPurchased") = cboDefault.Clone

        Next

    End Sub
    Private Sub PrepareDataGridViewFilters()

        'Fill MainTag ComboBox
        MainTagsDataSet.ReadXml(String.Format("{0}\{1}.xml", sXMLPath, MainTagsXML))
        MainTagDataTable = MainTagsDataSet.Tables(MainTagsXML)

        MainTagsBindingSource.DataSource = MainTagDataTable
        cmbMainTag.DataSource = MainTagsBindingSource
        cmbMainTag.ValueMember = "MainTag"
        cmbMainTag.DisplayMember = "MainTag"

        'Fill Trader ComboBox
        TradersDataSet.ReadXml(String.Format("{0}\{1}.xml", sXMLPath, TraderXML))
        TraderDataTable = TradersDataSet.Tables(TraderXML)

        TradersBindingSource.DataSource = TraderDataTable
        cmbTrader.DataSource = TradersBindingSource
        cmbTrader.ValueMember = "TraderType"
        cmbTrader.DisplayMember = "TraderType"

    End Sub
    ''' <summary>
    ''' Each reset raises its control's TextChanged or CheckStateChanged event, which refilters with
    ''' the remaining values. Clearing Filter last leaves the master source unfiltered.
    ''' </summary>
    Private Sub ClearAllFilters()

        cmbCanPurchased.Text = ""
        cmbMainTag.Text = ""
        cmbTrader.Text = ""
        tbSubTag.Text = ""
        tbItemName.Text = ""
        tbComments.Text = ""
        tbMark.Text = ""
        ' Indeterminate is the "any" state, which DataFilter turns into the pattern '*'.
        cbIsPartOfEcoSystem.CheckState = CheckState.Indeterminate
        ItemsBindingSource.Filter = ""

    End Sub
    ''' <summary>
    ''' The count is kept as label text. AddRowToUserList parses it back with CInt to find the index
    ''' of a row the user has just started.
    ''' </summary>
    Private Sub CalcItemsCount()

        lblItemsCount.Text = dgvScumItems.Rows.Count

    End Sub
    ''' <summary>
    ''' Rebuilds the filter from all controls and applies it to both binding sources, then refreshes
    ''' the buttons and the row count.
    ''' </summary>
    Sub SetFilterOnDGV()

        If Not FormIsLoading Then

            ' In the user-list view, refiltering can raise RowsAdded. Setting the flag keeps
            ' AddRowToUserList from filling defaults into rows that already exist.
            If lblCurrentView.ForeColor = Color.Yellow Then UserListIsLoading = True

            Try
                ItemsBindingSource.Filter = ItemFilter.GetFilterString(rbAnd.Checked, Me)

                UserItemBindingSource.Filter = ItemsBindingSource.Filter

            Catch ex As Exception
                Dim msg As New frmMsgBox

                msg.Prompt.Text = GetStr("FilterError")
                msg.ShowDialog()
            End Try

        End If

        ' Reset outside the FormIsLoading check, so the flag is cleared even when filtering was
        ' skipped.
        If lblCurrentView.ForeColor = Color.Yellow Then UserListIsLoading = False

        ManageSaveAndMergeControl()
        CalcItemsCount()

    End Sub

    Private Sub BuildFilterString()

        Dim Logic As String

        If rbOr.Checked Then
            Logic = " OR "

        Else
            Logic = " AND "

        End If

    End Sub

    ''' <summary>
    ''' Appends each non-empty filter text to the base name with "_", replaces "*", "," and ";" with
    ''' "_", and drops one trailing "_". For example, base "MyList", item "ak*" and trader "Armory"
    ''' give "MyList_ak__Armory". The result is passed through GetNewUniqueFileName, which returns
    ''' the name without an extension.
    ''' </summary>
    Private Function BuildFileNameProposal(FileName As String) As String

        If tbItemName.Text <> "" Then FileName = FileName + "_" + tbItemName.Text
        If cmbMainTag.Text <> "" Then FileName = FileName + "_" + cmbMainTag.Text
        If tbSubTag.Text <> "" Then FileName = FileName + "_" + tbSubTag.Text
        If cmbTrader.Text <> "" Then FileName = FileName + "_" + cmbTrader.Text

        FileName = Replace(FileName, "*", "_", , , CompareMethod.Text)
        FileName = Replace(FileName, ",", "_", , , CompareMethod.Text)
        FileName = Replace(FileName, ";", "_", , , CompareMethod.Text)
        If FileName(FileName.Length - 1) = "_" Then FileName = FileName.Substring(0, FileName.Length - 1)

        Return GetNewUniqueFileName(FileName + ".userxml")

    End Function

    ''' <summary>
    ''' Writes one JSON-style object per line, each followed by a comma, with every value quoted as
    ''' a string. The file goes to the desktop and is then opened.
    ''' </summary>
    Private Sub ExportToJson()

        Dim objJsonString As String
        Dim TradeableCode As String = ""
        Dim BasePurchasePrice As String = ""
        Dim BaseSellPrice As String = ""
        Dim DeltaPrice As String = ""
        Dim CanBePurchased As String = ""
        Dim RequiredFamePoints As String = ""
        Dim ExportPath As String = ""
        Dim sw As StreamWriter
        Dim FileName As String = ""
        Dim Exportok As Boolean = False

        ' Rows whose first cell is DBNull are removed first. An empty grid ends the export before
        ' any dialog is shown.
        DeleteEmptyRows()
        If dgvScumItems.Rows.Count = 0 Then Exit Sub

        FileName = BuildFileNameProposal("JsonExport_" + lblCurrentView.Text)

        ' The proposal has no extension. ".txt" is added and a "_" left before it is collapsed, so
        ' "JsonExport_Weapons_.txt" becomes "JsonExport_Weapons.txt".
        FileName = FileName + ".txt"
        FileName = Replace(FileName, "_.txt", ".txt", , , CompareMethod.Text)

        Dim frmInput As New frmInput

        frmInput.tbInput.Text = FileName
        frmInput.lblPrompt.Text = GetStr("InsertFileName")

        If frmInput.ShowDialog() = DialogResult.OK Then

            FileName = frmInput.tbInput.Text
            If Not FileName.Contains(".txt") Then FileName = FileName + ".txt"
            ExportPath = My.Computer.FileSystem.SpecialDirectories.Desktop + "\" + FileName
            ' CreateText replaces any existing file of that name.
            sw = File.CreateText(ExportPath)

            For i As Integer = 0 To dgvScumItems.Rows.Count - 1

                ' This branch is taken whenever "only selected rows" is unchecked. When it is
                ' checked, the next branch exports only selected rows.
                If Not cbOnlySelectedRows.Checked And dgvScumItems.Rows.Count > 0 Or
                    Not cbOnlySelectedRows.Checked Then

                    ' Cells are read by column index. In a table built by
                    ' CreateDataTableFromDataGridView, indexes 0 to 5 are the item name, buy
                    ' price, sell price, multiplication, purchase option and fame points.
                    TradeableCode = dgvScumItems.Rows(i).Cells.Item(0).Value  'TradeableCode
                    BasePurchasePrice = dgvScumItems.Rows(i).Cells.Item(1).Value  'BasePurchasePrice
                    BaseSellPrice = dgvScumItems.Rows(i).Cells.Item(2).Value  'BaseSellPrice
                    DeltaPrice = dgvScumItems.Rows(i).Cells.Item(3).Value  'DeltaPrice
                    CanBePurchased = dgvScumItems.Rows(i).Cells.Item(4).Value  'Default Selection
                    RequiredFamePoints = dgvScumItems.Rows(i).Cells.Item(5).Value  'RequiredFamePoints
                    Exportok = True

                ElseIf cbOnlySelectedRows.Checked And dgvScumItems.SelectedRows.Count > 0 Then

                    If dgvScumItems.Rows(i).Selected Then
                        TradeableCode = dgvScumItems.Rows(i).Cells.Item(0).Value  'TradeableCode
                        BasePurchasePrice = dgvScumItems.Rows(i).Cells.Item(1).Value  'BasePurchasePrice
                        BaseSellPrice = dgvScumItems.Rows(i).Cells.Item(2).Value  'BaseSellPrice
                        DeltaPrice = dgvScumItems.Rows(i).Cells.Item(3).Value  'DeltaPrice
                        CanBePurchased = dgvScumItems.Rows(i).Cells.Item(4).Value  'Default Selection
                        RequiredFamePoints = dgvScumItems.Rows(i).Cells.Item(5).Value  'RequiredFamePoints
                        Exportok = True

                    Else
                        Exportok = False

                    End If
                Else
                    Exportok = False

                End If

                ' A row with an empty first value is not written.
                If Exportok And TradeableCode <> "" Then
                    objJsonString =
                        "{" +
                        """tradeable-code"" : """ + TradeableCode + """, " +
                        """base-purchase-price"" : """ + BasePurchasePrice + """, " +
                        """base-sell-price"" : """ + BaseSellPrice + """, " +
                        """delta-price"" : """ + DeltaPrice + """, " +
                        """can-be-purchased"" : """ + CanBePurchased + """, " +
                        """required-famepoints"" : """ + RequiredFamePoints + """" +
                        "}" +
                        ","
                    sw.WriteLine(objJsonString)
                End If
            Next
            sw.Close()
            ' Hands the written file to Process.Start to open it.
            Process.Start(ExportPath)
        End If

    End Sub

    ''' <summary>
    ''' Looks up a localized string in the resource set created in LoadEcoXML, so it must not be
    ''' called before that. A missing key yields Nothing.
    ''' </summary>
    Public Function GetStr(sValue As String) As String

        Return AppRessource.GetString(sValue)

    End Function
    ''' <summary>
    ''' Copies the grid into a new twelve-column table with string columns, in the layout user-list
    ''' files use. Values are matched by column name, so the grid's display order does not matter.
    ''' Returns Nothing for an empty grid, and every caller checks for that.
    ''' </summary>
    Private Function CreateDataTableFromDataGridView() As DataTable

        If dgvScumItems.Rows.Count = 0 Then
            Return Nothing
        End If

        Dim UserDataTable As New DataTable("ScumUserItems")

        UserDataTable.Columns.Add("ItemName")
        UserDataTable.Columns.Add("PriceBuy")
        UserDataTable.Columns.Add("PriceSell")
        UserDataTable.Columns.Add("Multiplication")
        UserDataTable.Columns.Add("CanPurchased")
        UserDataTable.Columns.Add("RequiredFamePoints")
        UserDataTable.Columns.Add("MainTag")
        UserDataTable.Columns.Add("SubTagsAsText")
        UserDataTable.Columns.Add("TraderType")
        UserDataTable.Columns.Add("IsPartOfEcoSystem")
        UserDataTable.Columns.Add("Comments")
        UserDataTable.Columns.Add("Mark")

        ' One array is reused for every row. Rows.Add copies its values into the new row, so
        ' overwriting it on the next pass does not change earlier rows.
        Dim newRowData(11) As Object

        For i As Integer = 0 To dgvScumItems.Rows.Count - 1

            ' And binds tighter than Or. A row is taken when it is selected with the box checked,
            ' or whenever the box is unchecked.
            If cbOnlySelectedRows.Checked And dgvScumItems.Rows(i).Selected Or Not cbOnlySelectedRows.Checked Then

                newRowData(0) = dgvScumItems.Rows(i).Cells("ItemName").Value
                newRowData(1) = dgvScumItems.Rows(i).Cells("PriceBuy").Value
                newRowData(2) = dgvScumItems.Rows(i).Cells("PriceSell").Value
                newRowData(3) = dgvScumItems.Rows(i).Cells("Multiplication").Value
                newRowData(4) = dgvScumItems.Rows(i).Cells("CanPurchased").Value
                newRowData(5) = dgvScumItems.Rows(i).Cells("RequiredFamePoints").Value
                newRowData(6) = dgvScumItems.Rows(i).Cells("MainTag").Value
                newRowData(7) = dgvScumItems.Rows(i).Cells("SubTagsAsText").Value
                newRowData(8) = dgvScumItems.Rows(i).Cells("TraderType").Value
                newRowData(9) = dgvScumItems.Rows(i).Cells("IsPartOfEcoSystem").Value
                newRowData(10) = dgvScumItems.Rows(i).Cells("Comments").Value
                newRowData(11) = dgvScumItems.Rows(i).Cells("Mark").Value

                UserDataTable.Rows.Add(newRowData)

            End If

        Next

        Return UserDataTable

    End Function

    ''' <summary>
    ''' Fills defaults into a row the user starts in the user-list view. Example: after a list with
    ''' 5 rows loads, the counter shows 5. When editing begins in the new row, the grid adds another
    ''' placeholder, Rows.Count becomes 7, 5 &lt; 7 passes, and the edited row is both Rows.Count -
    ''' 2 and index 5. Prices get "-1", text fields get "none" or "-", and the four drop-down cells
    ''' get fresh clones with "Others", "default", "Trader" and "1". The counter then becomes 6.
    ''' </summary>
    Private Sub AddRowToUserList()

        If CInt(lblItemsCount.Text) < dgvScumItems.Rows.Count AndAlso
            (lblCurrentView.ForeColor = Color.Yellow And
            Not UserListIsLoading) Then
            'Create a combo box cell template with our two different options. We can then clone this cell
            'to create as many dropdownlists as we need.
            Dim cboUsedBefore As New DataGridViewComboBoxCell
            Dim cboDefault As New DataGridViewComboBoxCell
            Dim cboTrader As New DataGridViewComboBoxCell
            Dim cboMainTag As New DataGridViewComboBoxCell

            cboUsedBefore.Items.Add("1")
            cboUsedBefore.Items.Add("0")
            cboDefault.Items.Add("true")
            cboDefault.Items.Add("false")
            cboDefault.Items.Add("default")
            For i As Integer = 0 To TraderDataTable.Rows.Count - 1
                cboTrader.Items.Add(TraderDataTable.Rows(i).Item("TraderType").ToString)
            Next
            For i As Integer = 0 To MainTagDataTable.Rows.Count - 1
                cboMainTag.Items.Add(MainTagDataTable.Rows(i).Item("MainTag").ToString)
            Next

            dgvScumItems.Rows(dgvScumItems.Rows.Count - 2).Cells("PriceBuy").Value = "-1"
            dgvScumItems.Rows(dgvScumItems.Rows.Count - 2).Cells("PriceSell").Value = "-1"
            dgvScumItems.Rows(dgvScumItems.Rows.Count - 2).Cells("Multiplication").Value = "-1"
            dgvScumItems.Rows(dgvScumItems.Rows.Count - 2).Cells("SubTagsAsText").Value = "none"
            dgvScumItems.Rows(dgvScumItems.Rows.Count - 2).Cells("Comments").Value = "-"
            dgvScumItems.Rows(dgvScumItems.Rows.Count - 2).Cells("Mark").Value = "-"

            dgvScumItems.Item(5, CInt(lblItemsCount.Text)) = cboMainTag.Clone
            DirectCast(dgvScumItems.Rows(lblItemsCount.Text).Cells("MainTag"), DataGridViewComboBoxCell).Value = "Others"

            dgvScumItems.Item(4, CInt(lblItemsCount.Text)) = cboDefault.Clone
            DirectCast(dgvScumItems.Rows(lblItemsCount.Text).Cells("CanPurchased"), DataGridViewComboBoxCell).Value = "default"

            dgvScumItems.Item(7, CInt(lblItemsCount.Text)) = cboTrader.Clone
            DirectCast(dgvScumItems.Rows(lblItemsCount.Text).Cells("TraderType"), DataGridViewComboBoxCell).Value = "Trader"

            dgvScumItems.Item(8, CInt(lblItemsCount.Text)) = cboUsedBefore.Clone
            DirectCast(dgvScumItems.Rows(lblItemsCount.Text).Cells("IsPartOfEcoSystem"), DataGridViewComboBoxCell).Value = "1"

            ' Raising the counter means the next RowsAdded for the following placeholder is
            ' compared against the new total.
            lblItemsCount.Text = CInt(lblItemsCount.Text) + 1

        End If

    End Sub
    ''' <summary>
    ''' Save passes SaveAs False, which reuses sCurrentUserList without a name prompt. Save As
    ''' always prompts. Empty rows are removed first, and saving only selected rows needs a
    ''' confirmation.
    ''' </summary>
    Private Sub SaveUserList(Optional SaveAs As Boolean = True, Optional Overwriting As Boolean = False)

        Dim UserDataTable As DataTable
        Dim newUserListFileName As String = ""

        Dim frmInput As New frmInput
        Dim frmQuestion As New frmQuestion

        DeleteEmptyRows()

        If cbOnlySelectedRows.Checked Then

            frmQuestion.Prompt.Text = GetStr("SaveOnlySelected")
            If frmQuestion.ShowDialog(Me) = DialogResult.Cancel Then Return

        End If

        ' Without a current list name, Save behaves like Save As.
        If SaveAs Or sCurrentUserList = "" Then

            ' An empty combo falls back to the current list so the proposal starts from its name.
            If cmbUserLists.Text = "" And sCurrentUserList <> "" Then
                cmbUserLists.Text = sCurrentUserList
            End If

            If cmbUserLists.Text <> "" Then
                frmInput.tbInput.Text = BuildFileNameProposal(cmbUserLists.Text)
            Else
                frmInput.tbInput.Text = BuildFileNameProposal(GetStr("UserListName"))
            End If

            'If not clear already remove any "_Userlist" from the file name
            If InStr(frmInput.tbInput.Text, "_Userlist", CompareMethod.Text) Then frmInput.tbInput.Text = Replace(frmInput.tbInput.Text, "_Userlist", "")
            frmInput.lblPrompt.Text = GetStr("InsertFileName")

            If frmInput.ShowDialog() = DialogResult.OK Then

                newUserListFileName = frmInput.tbInput.Text
                newUserListFileName = GetNewUniqueFileName(newUserListFileName)
                newUserListFileName = newUserListFileName + ".userxml"
                ' "_.userxml" is collapsed to ".userxml" in case the proposal ended in an
                ' underscore.
                newUserListFileName = Replace(newUserListFileName, "_.userxml", ".userxml", , , CompareMethod.Text)


                sCurrentUserList = newUserListFileName
            Else
                Return
            End If
        Else
            newUserListFileName = sCurrentUserList
        End If

        ' Prompt overwriting
        If File.Exists(String.Format("{0}\{1}", sXMLPath, newUserListFileName)) And
            Not Overwriting Then

            frmQuestion.Prompt.Text = GetStr("FileExist")
            If frmQuestion.ShowDialog(Me) = DialogResult.Cancel Then
                SaveUserList(True, False)
                Return
            End If


        End If
        UserDataTable = CreateDataTableFromDataGridView()

        If UserDataTable IsNot Nothing Then
            ' The schema is written with the data so a later ReadXml restores the twelve string
            ' columns.
            UserDataTable.WriteXml(String.Format("{0}\{1}", sXMLPath, newUserListFileName), XmlWriteMode.WriteSchema)
            ' Refreshes the list names, sets the combo text from the name dialog and calls
            ' LoadUserList, which reloads the grid from the file.
            LoadUserLists()

            cmbUserLists.Text = frmInput.tbInput.Text
            LoadUserList()
        End If


    End Sub
    ''' <summary>
    ''' Takes a name that ends in ".userxml" and returns a free name without the extension. If the
    ''' name is taken, it tries "(1)" up to "(1000)", cutting the name at its first "(" before each
    ''' try. Example: with "Guns.userxml" and "Guns(1).userxml" both present, the first try
    ''' "Guns(1)" is taken and the second gives "Guns(2)". After 1000 taken names, the original is
    ''' returned without the extension.
    ''' </summary>
    Private Function GetNewUniqueFileName(CurrentFileName As String) As String

        If Not File.Exists(String.Format("{0}\{1}", sXMLPath, CurrentFileName)) Then Return Replace(CurrentFileName, ".userxml", "", , , CompareMethod.Text)

        Dim newFileName As String = CurrentFileName
        Dim value As Integer = 1

        Do While value <= 1000
            If InStr(newFileName, "(", CompareMethod.Text) Then
                newFileName = Split(newFileName, "(", , CompareMethod.Text)(0) + ".userxml"
            End If

            newFileName = Replace(newFileName, ".userxml", "(" + CStr(value) + ").userxml", , , CompareMethod.Text)

            If Not File.Exists(String.Format("{0}\{1}", sXMLPath, newFileName)) Then
                Return Replace(newFileName, ".userxml", "", , , CompareMethod.Text)
            End If
            value = value + 1
        Loop

        Return Replace(CurrentFileName, ".userxml", "", , , CompareMethod.Text)

    End Function
    ''' <summary>
    ''' Removes grid rows whose first cell holds DBNull, which is how saves and exports drop rows
    ''' with no item name.
    ''' </summary>
    Private Sub DeleteEmptyRows()
        For Each R As DataGridViewRow In dgvScumItems.Rows
            If IsDBNull(R.Cells(0).Value) Then dgvScumItems.Rows.Remove(R)
        Next
    End Sub
    ''' <summary>
    ''' Reads the chosen list file, appends the current grid contents (only selected rows when that
    ''' box is checked) and writes the result back. Merge is called on a table without a primary
    ''' key, so rows are appended rather than matched and duplicates stay. preserveChanges True
    ''' keeps the file's values. The merged list is then shown.
    ''' </summary>
    Private Sub MergeData()

        Dim UserDataTable As New DataTable("ScumUserItems")

        UserDataTable.ReadXml(String.Format("{0}\{1}.userxml", sXMLPath, cmbUserLists.Text))

        Dim UserList As DataTable = CreateDataTableFromDataGridView()

        If UserList IsNot Nothing Then
            UserDataTable.Merge(UserList, True)

            UserDataTable.WriteXml(String.Format("{0}\{1}.userxml", sXMLPath, cmbUserLists.Text), XmlWriteMode.WriteSchema)
            LoadUserList()
        End If


    End Sub
    ''' <summary>
    ''' Deletes the chosen list file without asking, then returns the grid to the master view and
    ''' refreshes the list names.
    ''' </summary>
    Private Sub DeleteUserList()

        If cmbUserLists.Text = "" Then Return

        Dim UserListFullPath As String = String.Format("{0}\{1}.userxml", sXMLPath, cmbUserLists.Text)

        If File.Exists(UserListFullPath) Then
            File.Delete(UserListFullPath)
        End If

        Reload()
        LoadUserLists()

    End Sub

    ''' <summary>
    ''' Replaces the grid contents with a user list file. The file's columns are upgraded if needed,
    ''' and the grid switches to the editable user-list view. UserListIsLoading is set first so the
    ''' RowsAdded events from rebinding leave the rows untouched.
    ''' </summary>
    Private Sub LoadUserList()
        Dim UserDataTable As New DataTable("ScumUserItems")

        UserListIsLoading = True

        If cmbUserLists.Text = "" Then Exit Sub

        ClearAllFilters()
        Dim fname As String = String.Format("{0}\{1}.userxml", sXMLPath, cmbUserLists.Text)

        If File.Exists(fname) Then

            Try
                ' When the file cannot be read, a message is shown and the grid goes back to the
                ' master view.
                UserDataTable.ReadXml(String.Format("{0}\{1}.userxml", sXMLPath, cmbUserLists.Text))

            Catch ex As Exception
                Dim msg As New frmMsgBox

                msg.Prompt.Text = GetStr("ErrorReadingUserList")
                msg.ShowDialog()

                Reload()
                Return
            End Try

            ' The master binding is removed before the new table is bound, so no master rows or
            ' columns remain.
            dgvScumItems.DataSource = Nothing
            dgvScumItems.Rows.Clear()

            ' The two upgrade steps chain together. A 10-column file ending in Comments gets Mark
            ' and becomes 11 columns. Its last column is then Mark, not RequiredFamePoints, so the
            ' next check also adds RequiredFamePoints, giving 12 columns in one load. Each step
            ' writes the file back right away.
            If UserDataTable.Columns.Count = 10 And UserDataTable.Columns(UserDataTable.Columns.Count - 1).ColumnName <> "Mark" Then ' This is for compatibility reasons, new column 'Marker' added in version 3.3.0.0

                UserDataTable.Columns.Add("Mark").DefaultValue = "-"

                For i As Integer = 0 To UserDataTable.Rows.Count - 1
                    UserDataTable.Rows(i)("Mark") = "-"
                Next i

                UserDataTable.WriteXml(String.Format("{0}\{1}.userxml", sXMLPath, cmbUserLists.Text), XmlWriteMode.WriteSchema)

            End If

            If UserDataTable.Columns.Count = 11 And UserDataTable.Columns(UserDataTable.Columns.Count - 1).ColumnName <> "RequiredFamePoints" Then ' This is for compatibility reasons, new column 'RequiredFamePoints' added in version 3.3.0.0

                UserDataTable.Columns.Add("RequiredFamePoints").DefaultValue = "-1"

                For i As Integer = 0 To UserDataTable.Rows.Count - 1
                    UserDataTable.Rows(i)("RequiredFamePoints") = "-1"
                Next i

                UserDataTable.WriteXml(String.Format("{0}\{1}.userxml", sXMLPath, cmbUserLists.Text), XmlWriteMode.WriteSchema)

            End If


            UserItemBindingSource.DataSource = UserDataTable

            dgvScumItems.DataSource = UserItemBindingSource

            dgvScumItems.Columns("Comments").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            dgvScumItems.Columns("TraderType").HeaderText = "Trader"
            dgvScumItems.Columns("SubTagsAsText").HeaderText = "SubTags"

            ' Stored with the extension because SaveUserList uses it directly as the file name.
            sCurrentUserList = cmbUserLists.Text + ".userxml"

            lblCurrentView.Text = cmbUserLists.Text
            ' Yellow marks the user-list view for SetFilterOnDGV and AddRowToUserList.
            lblCurrentView.ForeColor = Color.Yellow
            btEcoTools.Enabled = True

            DeleteEmptyRows()

            ' Counted before new rows are allowed, so the counter holds only data rows. The
            ' placeholder added next raises RowsAdded while UserListIsLoading is still True.
            CalcItemsCount()
            dgvScumItems.AllowUserToAddRows = True
            FormatDataGridView(True)
            ChangeDataGridViewCellTypes(True)
            dgvScumItems.AllowUserToDeleteRows = True

        Else
            Dim msg As New frmMsgBox()

            msg.Prompt.Text = GetStr("File") + fname + GetStr("NotFound")
            msg.ShowDialog()

        End If

        UserListIsLoading = False
    End Sub
    ''' <summary>
    ''' Returns to the master view. Clearing the columns removes the unbound Mark column and any
    ''' replaced drop-down cells, so binding recreates the master columns before they are formatted
    ''' and converted.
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

        FormatDataGridView(False)
        ChangeDataGridViewCellTypes(False)
        ClearAllFilters()
        CalcItemsCount()

        dgvScumItems.AllowUserToAddRows = False
        dgvScumItems.AllowUserToDeleteRows = False

        LoadUserLists()

    End Sub
    ''' <summary>
    ''' Merge needs both a target list name and at least one grid row to add.
    ''' </summary>
    Private Function UserListsAndDataGridViewAreNotEmpty() As Boolean

        If cmbUserLists.Text <> "" And dgvScumItems.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If

    End Function
    Private Sub btLoad_Click(sender As Object, e As EventArgs) Handles btLoad.Click

        LoadUserList()

    End Sub
    Private Sub btJsonExport_Click(sender As Object, e As EventArgs) Handles btJsonExport.Click

        ExportToJson()

    End Sub

    Private Sub btReload_Click(sender As Object, e As EventArgs) Handles btReload.Click
        Reload()

    End Sub
    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click

        ' Tells the main form the eco window is no longer open, saves the window position used by
        ' the Load handler and shows the parent form again before closing.
        frmMain.EcoFormIsRuning = False

        My.Settings.EcoManagerX = Me.Left
        My.Settings.EcoManagerY = Me.Top
        My.Settings.Save()

        If MyParentForm IsNot Nothing Then MyParentForm.Show()

        Me.Close()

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
    ''' FindString matches by prefix without regard to case. Text that starts no trader name, such
    ''' as "Xyz" when no trader begins with it, is cleared. That raises this event again with "",
    ''' which refilters without a trader condition.
    ''' </summary>
    Private Sub cmbTrader_TextChanged(sender As Object, e As EventArgs) Handles cmbTrader.TextChanged
        If cmbTrader.FindString(cmbTrader.Text) = -1 Then
            cmbTrader.Text = ""
        End If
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
        SaveUserList(False)

    End Sub

    Private Sub btMergeDataTables_Click(sender As Object, e As EventArgs) Handles btMergeDataTables.Click
        MergeData()

    End Sub

    Private Sub cmbUserLists_TextChanged(sender As Object, e As EventArgs) Handles cmbUserLists.TextChanged
        ManageSaveAndMergeControl()

    End Sub
    ''' <summary>
    ''' Save and Save As need rows in the grid, Load needs a list name, and Merge needs both.
    ''' </summary>
    Private Sub ManageSaveAndMergeControl()
        btSave.Enabled = dgvScumItems.Rows.Count > 0
        btSaveAs.Enabled = dgvScumItems.Rows.Count > 0
        btLoad.Enabled = cmbUserLists.Text <> ""
        btMergeDataTables.Enabled = UserListsAndDataGridViewAreNotEmpty()

    End Sub

    Private Sub btSaveAs_Click(sender As Object, e As EventArgs) Handles btSaveAs.Click
        SaveUserList(True)

    End Sub

    Private Sub pbDeleteUserList_Click(sender As Object, e As EventArgs) Handles pbDeleteUserList.Click
        DeleteUserList()

    End Sub
    Private Sub btEcoTools_Click(sender As Object, e As EventArgs) Handles btEcoTools.Click

        Dim EcoTools As New frmEcoTools
        frmEcoTools.Show(Me)


    End Sub

    ''' <summary>
    ''' Raised for every row that is added, including rows created by binding and filtering.
    ''' AddRowToUserList decides for itself whether a row was started by the user.
    ''' </summary>
    Private Sub dgvScumItems_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles dgvScumItems.RowsAdded
        AddRowToUserList()

    End Sub

    ''' <summary>
    ''' Keeps the counter equal to the number of data rows, so the new-row check in AddRowToUserList
    ''' stays aligned.
    ''' </summary>
    Private Sub dgvScumItems_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles dgvScumItems.UserDeletedRow
        CalcItemsCount()

    End Sub

    Private Sub tbMark_TextChanged(sender As Object, e As EventArgs) Handles tbMark.TextChanged
        SetFilterOnDGV()
    End Sub

    ''' <summary>
    ''' Turns the filter controls of one form into a DataView filter expression. Each value property
    ''' reads its control when called, strips "*", and wraps the text as '*text*' so Like matches
    ''' substrings. Empty text gives '*', which matches any value. GetFilterString must set
    ''' CurrentUserForm before any value property is read.
    ''' </summary>
    Public Class DataFilter

        Private _ItemNameValue As String
        Private _MainTagValue As String
        Private _SubTagValue As String
        Private _CanPurchasedValue As String
        Private _CommentsValue As String
        Private _TraderValue As String
        Private _IsPartOfEcoSystemValue As String
        Private _MarkValue As String

        Private CurrentUserForm As frmEcoSystem
        Private _SearchLogic As String

        ''' <summary>
        ''' The leading space in the empty pattern only spaces out the expression. Like treats "
        ''' '*'" the same as "'*'".
        ''' </summary>
        Private ReadOnly Property ItemNameValue As String
            Get
                _ItemNameValue = Replace(CurrentUserForm.tbItemName.Text, "*", "")
                If _ItemNameValue = "" Then
                    _ItemNameValue = " '*'"
                Else
                    _ItemNameValue = String.Format("'*{0}*'", _ItemNameValue)

                End If
                Return _ItemNameValue
            End Get
        End Property

        Private ReadOnly Property MainTagValue As String
            Get
                _MainTagValue = Replace(CurrentUserForm.cmbMainTag.Text, "*", "")
                If _MainTagValue = "" Then
                    _MainTagValue = "'*'"
                Else
                    _MainTagValue = String.Format("'*{0}*'", _MainTagValue)
                End If
                Return _MainTagValue
            End Get
        End Property

        ''' <summary>
        ''' "*" is treated as a separator like ",". Each separator ends the current pattern and
        ''' starts another Like clause on the same column, joined by the And/Or radio choice.
        ''' Example: "ammo,rifle" with And gives '*ammo *' and SubTagsAsText Like '*rifle*'.
        ''' </summary>
        Private ReadOnly Property SubTagValue As String
            Get
                _SubTagValue = Replace(CurrentUserForm.tbSubTag.Text, "*", ",")

                If _SubTagValue = "" Then
                    _SubTagValue = "'*'"
                Else
                    If _SubTagValue.Contains(",") Then
                        If CurrentUserForm.rbAnd.Checked Then 'AND

                            _SubTagValue = _SubTagValue.Replace(",", " *' and SubTagsAsText Like '*")
                        Else 'OR
                            _SubTagValue = _SubTagValue.Replace(",", " *' or SubTagsAsText Like '*")
                        End If

                    End If
                    _SubTagValue = String.Format("'*{0}*'", _SubTagValue)
                End If
                Return _SubTagValue
            End Get
        End Property

        Private ReadOnly Property CanPurchasedValue As String
            Get
                _CanPurchasedValue = Replace(CurrentUserForm.cmbCanPurchased.Text, "*", "")
                If _CanPurchasedValue = "" Then
                    _CanPurchasedValue = "'*'"
                Else
                    _CanPurchasedValue = String.Format("'*{0}*'", _CanPurchasedValue)
                End If
                Return _CanPurchasedValue
            End Get
        End Property

        Private ReadOnly Property CommentsValue As String
            Get
                _CommentsValue = Replace(CurrentUserForm.tbComments.Text, "*", "")
                If _CommentsValue = "" Then
                    _CommentsValue = "'*'"
                Else
                    _CommentsValue = String.Format("'*{0}*'", _CommentsValue)
                End If
                Return _CommentsValue
            End Get
        End Property

        Private ReadOnly Property MarkValue As String
            Get
                _MarkValue = Replace(CurrentUserForm.tbMark.Text, "*", "")
                If _MarkValue = "" Then
                    _MarkValue = "'*'"
                Else
                    _MarkValue = String.Format("'*{0}*'", _MarkValue)
                End If
                Return _MarkValue
            End Get
        End Property

        Private ReadOnly Property TraderValue As String
            Get
                _TraderValue = Replace(CurrentUserForm.cmbTrader.Text, "*", "")
                If _TraderValue = "" Then
                    _TraderValue = "'*'"
                Else
                    _TraderValue = String.Format("'*{0}*'", _TraderValue)
                End If
                Return _TraderValue
            End Get
        End Property

        ''' <summary>
        ''' The three check states map to '1', '0' and '*', matching the "1"/"0" values of the
        ''' eco-system drop-down.
        ''' </summary>
        Private ReadOnly Property IsPartOfEcoSystemValue As String
            Get

                Select Case Me.CurrentUserForm.cbIsPartOfEcoSystem.CheckState.ToString().ToLower()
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

        ''' <summary>
        ''' Joins eight "column Like pattern" clauses with " And " or " Or ". Example: item text
        ''' "ak" with And logic and all other controls empty gives "ItemName Like '*ak*' And MainTag
        ''' Like '*' And ..." through to "Mark Like '*'". Any name used here must exist as a column
        ''' in the bound table, or setting the filter throws.
        ''' </summary>
        Public Overloads Function GetFilterString(AndLogic As Boolean, UserForm As frmEcoSystem) As String

            If AndLogic Then
                _SearchLogic = " And "
            Else
                _SearchLogic = " Or "
            End If

            CurrentUserForm = UserForm

            Return String.Format("{0} Like {1}{2}" +
                                "{3} Like {4}{5}" +
                                "{6} Like {7}{8}" +
                                "{9} Like {10}{11}" +
                                "{12} Like {13}{14}" +
                                "{15} Like {16}{17}" +
                                "{18} Like {19}{20}" +
                                "{21} Like {22}",
                                    Me.ItemName, ItemNameValue, _SearchLogic,
                                    Me.MainTag, MainTagValue, _SearchLogic,
                                    Me.SubTag, SubTagValue, _SearchLogic,
                                    Me.CanPurchased, CanPurchasedValue, _SearchLogic,
                                    Me.Comments, CommentsValue, _SearchLogic,
                                    Me.Trader, TraderValue, _SearchLogic,
                                    Me.IsPartOfEcoSystem, IsPartOfEcoSystemValue, _SearchLogic,
                                    Me.Mark, MarkValue
                                )
        End Function

        ''' <summary>
        ''' Column names used in the expression. They must match the columns of both the master
        ''' table and the user-list table built by CreateDataTableFromDataGridView.
        ''' </summary>
        Private Const _ItemName As String = "ItemName"
        Private Const _MainTag As String = "MainTag"
        Private Const _SubTag As String = "SubTagsAsText"
        Private Const _CanPurchased As String = "CanPurchased"
        Private Const _Comments As String = "Comments"
        Private Const _Trader As String = "TraderType"
        Private Const _IsPartOfEcoSystem As String = "IsPartOfEcoSystem"

        Private Const _Mark As String = "Mark"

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

    End Class

End Class
End Namespace
