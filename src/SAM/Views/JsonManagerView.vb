' Loads an economy JSON file into a TreeView, lets the user edit values and exchange item prices
' with a user list, and writes the tree back to the file as hand-built JSON text. The JSON becomes
' one root node per top-level property, a node per trader, an "Item" node per tradeable and one
' child per property line; LoadJson builds this shape through ScanJson and ReadSubToken, and
' RecursivScanTreeNode depends on it when writing. User lists live in the UserDB dataset, shown in
' the UserEcoItems grid through bsUserDB and stored as XML under sXMLPath. AddToJson copies grid
' rows into the selected trader node, and StartAddFromJson copies tree items into UserDB using the
' ScumDB catalogue. SearchResults, LastSelectedNode and UserListWasLoading hold state shared
' between the event handlers, and sXMLPath must be set in the Load handler before any list or
' database method runs.
Imports SAM.Controller
Imports System.ComponentModel
Imports SAM.Models
Imports System.IO
Imports SAM.Models.Renderer
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports SAM.Utils

Namespace SAM.Views
Public Class JsonManagerView

    ' Variablen
    Public sXMLPath As String
    ''' <summary>
    ''' Both paths are set in the Load handler; sXMLPath ends with a backslash, so callers append a
    ''' file name directly to it.
    ''' </summary>
    Public sAppFolder As String
    ''' <summary>
    ''' Win32 hit-test codes used by WndProc; turning a client-area hit into a caption hit lets the
    ''' user drag the borderless window by any empty spot of the form.
    ''' </summary>
    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84

    ' finale Variablen

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        ' The base call runs first so that m.Result holds the default hit-test answer; only plain
        ' client hits are replaced, so borders and child controls keep their normal behaviour.
        MyBase.WndProc(m)

        If m.Msg = WM_NCHITTEST Then

            If m.Result = HTCLIENT Then

                m.Result = HTCAPTION

            End If

        End If

    End Sub

    Public VersionNumber As String
    Public Const AppName As String = "Json Manager"
    ''' <summary>
    ''' Text that starts every item node: ReadSubToken strips the `"tradeable-code": ` part from the
    ''' property line, so `"tradeable-code": "X"` becomes the node text `"Item": "X"`, with the
    ''' value still quoted.
    ''' </summary>
    Public Const ItemPrefix As String = """Item"": "
    ''' <summary>
    ''' Stays True while lists load, so bsUserDB_ListChanged does not show the unsaved icon for
    ''' changes made by loading itself.
    ''' </summary>
    Public UserListWasLoading As Boolean = True
    ''' <summary>
    ''' Filled by StartSearch and RecursivSearch in tree order; nudSearchResult holds a 1-based
    ''' position in this list.
    ''' </summary>
    Public SearchResults As New List(Of TreeNode)
    Public SearchResultIndex As Integer
    Public MyParentForm As Form
    ''' <summary>
    ''' Remembers the previously highlighted node, so AfterSelect can reset its colour before
    ''' highlighting the new one.
    ''' </summary>
    Public LastSelectedNode As TreeNode
    Public SelectedNodeFont As Font
    Public StandardNodeFont As Font

    ' Form laden
    Public Sub New()

        ' Sprache einstellen
        Select Case My.Settings.Language

            ' Any setting other than "de" falls back to English; the culture is set before
            ' InitializeComponent so localized resources load in that language.
            Case "de"

                Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("de-DE")

            Case "en"

                Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en")

            Case Else

                Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en")

        End Select


        ' Das ganze LayOut
        InitializeComponent()

        ' Set after InitializeComponent, because the context menu only exists once the designer
        ' code has built it.
        JsonTreeContextMenue.Renderer = New ContextMenueRenderer

    End Sub

    ' Auf Formular-Load reagieren
    Private Sub BlackForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        VersionNumber = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build

        ' Titelleiste
        lblTitel.Text = AppName & " " & VersionNumber
        Text = lblTitel.Text

        sAppFolder = My.Application.Info.DirectoryPath
        sXMLPath = String.Format("{0}\xml\", sAppFolder)

        SelectedNodeFont = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
        StandardNodeFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

        ' The JSON tree and the user list names load while UserListWasLoading is still True, so
        ' their list events do not mark the user list as unsaved.
        LoadJson()
        LoadUserLists()

        UserListWasLoading = False

        ' Restores the window position that CloseMe stored.
        Left = My.Settings.JsonMngrX
        Top = My.Settings.JsonMngrY

        TopMost = My.Settings.AlwaysOnTop

    End Sub

    ''' <summary>
    ''' Fills the combo with an empty first entry, meaning "no list", followed by each user list
    ''' file name with the extension removed; if the folder is missing the combo stays empty.
    ''' </summary>
    Private Sub LoadUserLists()
        cmbUserLists.Items.Clear()

        If Directory.Exists(sXMLPath) Then
            cmbUserLists.Items.Add("")

            Dim di As New IO.DirectoryInfo(sXMLPath)
            Dim aryFi As IO.FileInfo() = di.GetFiles(String.Format("*{0}", My.Settings.UserListExtension))
            Dim fi As IO.FileInfo

            For Each fi In aryFi
                cmbUserLists.Items.Add(fi.Name.Replace(My.Settings.UserListExtension, ""))
            Next fi
        End If
    End Sub

    ''' <summary>
    ''' Clears the filter and the whole dataset, then reloads the main-tag and trader tables from
    ''' XML files named after their tables; these must be present before item rows are read, because
    ''' items refer to them by ID.
    ''' </summary>
    Private Sub LoadUserItemsDB()
        bsUserDB.Filter = ""
        UserDB.Clear()
        UserDB.ReadXml(String.Format("{0}{1}.xml", sXMLPath, UserDB.SAM_MainTags.TableName))
        UserDB.ReadXml(String.Format("{0}{1}.xml", sXMLPath, UserDB.SAM_Traders.TableName))
    End Sub

    ''' <summary>
    ''' Builds the same path that the ReadXml call below uses, so nothing is reloaded when the
    ''' chosen list file is missing.
    ''' </summary>
    Private Sub LoadUserList()
        Dim FileName = String.Format("{0}{1}{2}", sXMLPath, cmbUserLists.Text, My.Settings.UserListExtension)
        If Tools.CheckFileExist(FileName, False) Then
            ' The grid is detached while the dataset is cleared and refilled, and reattached only
            ' after a successful read.
            UserEcoItems.DataSource = Nothing
            LoadUserItemsDB()
            Try
                UserDB.ReadXml(String.Format("{0}{1}{2}", sXMLPath, cmbUserLists.Text, My.Settings.UserListExtension))
                UserEcoItems.DataSource = bsUserDB
            Catch ex As Exception
                Tools.SendMsg(Tools.GetStr("ErrorReadingUserList"))
                ' On a read error the combo text is cleared, so the failed name is not used by a
                ' later save.
                cmbUserLists.Text = ""
            End Try
            UpdateUserItemCount()
        End If
    End Sub

    Private Sub UpdateUserItemCount()
        UserItemsCount.Text = UserEcoItems.RowCount.ToString
    End Sub

    ''' <summary>
    ''' A saved path from the settings takes precedence; if that file is gone, whatever path is
    ''' already in the text box is tried.
    ''' </summary>
    Private Sub LoadJson()

        ' Pfad anzeigen, wenn Datei vorhanden ist
        If File.Exists(My.Settings.JsonFilePath) Then tbJsonFilePath.Text = My.Settings.JsonFilePath

        ' Wenn Datei vorhanden ist, einlesen
        If File.Exists(tbJsonFilePath.Text) Then

            ' The tree is cleared before parsing, so a parse error leaves it empty rather than
            ' showing the old content.
            tvJsonTree.Nodes.Clear()

            Dim Filestr = File.ReadAllText(tbJsonFilePath.Text)

            Dim Data As JObject

            Try

                Data = JObject.Parse(Filestr)

            Catch ex As Exception

                Tools.SendMsg(Tools.GetStr("JsonReadError"))
                Exit Sub

            End Try

            ' Each top-level property becomes a root node, and ScanJson fills in its children.
            For Each p As JProperty In Data.Children.ToList()
                Dim Node As TreeNode = tvJsonTree.Nodes.Add(p.Name)

                ScanJson(Node, p)

            Next

            ' Only the first root is expanded, so the trader list is visible without opening every
            ' item.
            If tvJsonTree.Nodes.Count > 0 Then

                tvJsonTree.Nodes(0).Expand()

            End If

            ProcessProgressBar.Value = 0

        End If

    End Sub

    ''' <summary>
    ''' Walks the value of a top-level property. Properties whose value has children get a named
    ''' node and are passed to ReadSubToken. Scalar properties have a Count of 0, so they are added
    ''' as their whole text, such as `"name": "5"`, which RecursivScanTreeNode later writes back
    ''' unchanged.
    ''' </summary>
    Private Sub ScanJson(treeNode As TreeNode, JsonProp As JProperty)
        ProcessProgressBar.Value = 0
        For Each JsonToken In JsonProp.Children()
            ' The progress maximum is the number of properties in this value, and the bar advances
            ' once per property.
            ProcessProgressBar.Maximum = JsonToken.Count
            For Each JsonTraderProp As JProperty In JsonToken
                ProcessProgressBar.Value += 1
                ProcessProgressBar.Update()
                If JsonTraderProp.Value.Count > 0 Then
                    Dim TraderNode As TreeNode = treeNode.Nodes.Add(JsonTraderProp.Name)
                    ReadSubToken(TraderNode, JsonTraderProp)
                Else
                    Dim TraderNode As TreeNode = treeNode.Nodes.Add(JsonTraderProp.ToString)
                End If

            Next

        Next

    End Sub

    ''' <summary>
    ''' Copies the current JSON file into its own folder as a six-digit date prefix plus
    ''' "EconomyOverride.json"; because overwrite is True, a second backup on the same day replaces
    ''' the first.
    ''' </summary>
    Private Sub CreateBackUpFile()

        Dim fi As New System.IO.FileInfo(tbJsonFilePath.Text)

        System.IO.File.Copy(tbJsonFilePath.Text, String.Format("{0}\{1}EconomyOverride.json", fi.Directory, GetToDayPrefix), True)

    End Sub

    ''' <summary>
    ''' Rebuilds the whole file as text from the tree, starting with `{"root":{` for the first root
    ''' node, where "root" is that node's text. Nothing is written when the tree is empty or the
    ''' target file does not exist.
    ''' </summary>
    Private Sub WriteTreeToJson()
        ' Wenn der Baum zum Schreiben gefÃ¼llt ist, dann in die Json schreiben
        If tvJsonTree.Nodes.Count <> 0 AndAlso File.Exists(tbJsonFilePath.Text) Then

            ' Erster Node ist der öffnende Json-String
            Dim sJsonString As String = "{""" & tvJsonTree.Nodes.Item(0).Text & """:{"

            ' Traders per Rekursivität durchlaufen
            Dim NodeCount = 0
            ' GetNodesCount and RecursivScanTreeNode both visit every descendant of the first
            ' root, so the count is an exact maximum for the progress bar.
            ProcessProgressBar.Value = 0
            GetNodesCount(tvJsonTree.Nodes(0), NodeCount)
            ProcessProgressBar.Maximum = NodeCount
            RecursivScanTreeNode(tvJsonTree.Nodes.Item(0), sJsonString)

            ' The text now ends with "]," and a line break from the last trader. The closing step
            ' cuts these, then closes the last array, "traders", the root object and the
            ' outer brace.
            ProcessProgressBar.Value = 0

            ' Json-String abschließen
            sJsonString = sJsonString.Substring(0, sJsonString.Length - ("]," & Environment.NewLine).Length) & Environment.NewLine & "]" & Environment.NewLine & "}" & Environment.NewLine & "}" & Environment.NewLine & "}"

            ' The backup is taken just before the file is overwritten, so the previous content
            ' survives in it.
            CreateBackUpFile()

            ' Json-File Ã¼berschreiben
            File.WriteAllText(tbJsonFilePath.Text, sJsonString)

        End If

    End Sub

    ''' <summary>
    ''' Counts every descendant of n, but not n itself, and adds the total to the ByRef counter.
    ''' </summary>
    Private Sub GetNodesCount(n As TreeNode, ByRef counter As Integer)

        For Each NextNode As TreeNode In n.Nodes

            counter += 1

            If NextNode.Nodes.Count > 0 Then

                GetNodesCount(NextNode, counter)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Depth-first, pre-order walk that appends each node's JSON text before recursing into its
    ''' children, so an opener always comes before its content. A "traders" node opens an object. A
    ''' trader name directly under "traders" opens `"name":[{`, or `"name":[],` when it has no
    ''' items. Item nodes carry the "ItemNode" Tag or contain ItemPrefix, so they write nothing
    ''' themselves; their child property lines do.
    ''' </summary>
    Private Sub RecursivScanTreeNode(n As TreeNode, ByRef JsonString As String)

        For Each NextNode As TreeNode In n.Nodes
            ProcessProgressBar.Value += 1
            ProcessProgressBar.Update()
            ' DoEvents lets the progress bar repaint and the window respond during long writes.
            Application.DoEvents()

            ' Werte analysieren, um den Node mit dem Json-Inhalt füllen zu können
            If NextNode.Text = "traders" Then

                ' Trader names are checked for more than four characters first, because IsTrader
                ' reads the character at index 4.
                If Not NextNode.Text.Contains(ItemPrefix) Then JsonString = JsonString & """" & NextNode.Text.Trim & """" & ":" & "{" & Environment.NewLine

            ElseIf NextNode.Text.Length > 4 AndAlso IsTrader(NextNode.Text) Then

                ' Wenn nicht Item Then schreibe Traderstring
                If NextNode.Parent.Text = "traders" Then

                    ' In "Traders" ist der erste Eintrag ohne Komma, daher so:

                    If NextNode.Nodes.Count > 0 Then

                        JsonString = JsonString & """" & NextNode.Text.Trim & """" & ":[" & Environment.NewLine & "{" & Environment.NewLine

                    Else

                        JsonString = JsonString & """" & NextNode.Text.Trim & """" & ":[]," & Environment.NewLine

                    End If

                Else

                    ' A trader-like name that does not sit directly under "traders" closes the
                    ' previous array with `]` and opens a new `"name":[{`.
                    If Not NextNode.Text.Contains(ItemPrefix) Then JsonString = JsonString & "]" & "," & """" & NextNode.Text.Trim & """" & ":" & "[" & Environment.NewLine & "{" & Environment.NewLine

                End If

            Else

                If NextNode.Tag Is Nothing Then

                    ' "required-famepoints" is treated as the last property of an item. For two
                    ' items under one trader the text becomes `... "required-famepoints": "0"},{
                    ' ... "required-famepoints": "0"` then `}` and `],`: the last item, which has
                    ' no following sibling, closes both its object and the trader's array.
                    If NextNode.Text.Contains("required-famepoints") Then

                        ' Item (also die letzten EintrÃ¤ge) abschließen
                        If NextNode.Parent.NextNode Is Nothing Then

                            JsonString = JsonString & NextNode.Text & Environment.NewLine &
                            "}" & Environment.NewLine &
                            "]" & "," & Environment.NewLine

                        Else

                            If Not NextNode.Text.Contains(ItemPrefix) Then JsonString = JsonString & NextNode.Text.Trim & "}," & Environment.NewLine & "{" & Environment.NewLine

                        End If

                    Else
                        ' Every other property line is written with a trailing comma; item nodes
                        ' created by GetItemNode have no Tag but are still skipped here by the
                        ' ItemPrefix check.
                        If Not NextNode.Text.Contains(ItemPrefix) Then JsonString = JsonString & NextNode.Text.Trim & "," & Environment.NewLine

                    End If

                End If

            End If

            If NextNode.Nodes.Count > 0 Then

                RecursivScanTreeNode(NextNode, JsonString)

            End If

        Next

    End Sub

    ''' <summary>
    ''' Turns the trader-level properties into nodes. Properties with content are streamed with a
    ''' JTokenReader: trader-like values start a trader node, a "tradeable-code" property starts an
    ''' item node, and every other property name is added as a child of the current node. The walk
    ''' depends on a trader name or a "tradeable-code" appearing before other properties, since
    ''' TraderNode starts out as Nothing.
    ''' </summary>
    Private Sub ReadSubToken(treeNode As TreeNode, JsonToken As JProperty)

        Dim TraderNode As TreeNode = Nothing

        For Each ItemProp As JProperty In JsonToken.Values

            If ItemProp.Count > 0 Then

                Dim ItemReader As New JTokenReader(ItemProp)

                While ItemReader.Read()
                    ' Tokens such as StartObject or StartArray carry no value and are skipped.
                    If ItemReader.Value IsNot Nothing Then
                        If ItemReader.Value.ToString.Length > 4 AndAlso IsTrader(ItemReader.Value.ToString) Then

                            TraderNode = treeNode.Nodes.Add(ItemReader.Value.ToString())

                        Else

                            ' Only property-name tokens are used; at such a token CurrentToken is
                            ' the whole JProperty, so its text is the full `"key": value` line.
                            If ItemReader.TokenType.ToString.ToLower.Contains("property") Then

                                If ItemReader.Value.ToString = "tradeable-code" Then

                                    ' When the current node is still an item, the walk first
                                    ' climbs back to its trader, so consecutive items become
                                    ' siblings instead of nesting inside each other.
                                    If TraderNode.Tag IsNot Nothing AndAlso TraderNode.Tag.ToString = "ItemNode" Then

                                        TraderNode = TraderNode.Parent

                                    End If

                                    TraderNode = TraderNode.Nodes.Add(ItemPrefix & ItemReader.CurrentToken.ToString.Replace("""tradeable-code"": ", ""))
                                    TraderNode.Tag = "ItemNode"

                                    ' The tradeable-code line is also kept as the first child,
                                    ' which puts price, sell price, multiplier, purchasable and
                                    ' fame points at child indexes 1 to 5 when the file lists them
                                    ' in that order; AddToJson updates items by those indexes.
                                    TraderNode.Nodes.Add(ItemReader.CurrentToken.ToString)

                                Else

                                    TraderNode.Nodes.Add(ItemReader.CurrentToken.ToString)

                                End If

                            End If

                        End If

                    End If

                End While

            Else

                If ItemProp.ToString.Length > 4 AndAlso IsTrader(ItemProp.ToString) Then

                    If ItemProp.ToString.Contains("[]") Then

                        ' Quotes, brackets and colons are stripped, so `"T": []` becomes the text
                        ' "T " with a trailing space that RecursivScanTreeNode trims when writing.
                        treeNode.Nodes.Add(ItemProp.ToString.Replace("""", "").Replace("[", "").Replace("]", "").Replace(":", ""))

                    Else

                        treeNode.Nodes.Add(String.Format(ItemProp.ToString))

                    End If

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Records that the form is no longer running and stores the window position, then shows the
    ''' parent form again before closing.
    ''' </summary>
    Private Sub CloseMe()

        ' Status setzen, das Formular lÃ¤uft nicht mehr
        My.Settings.JsonFormIsRuning = False
        My.Settings.Save()

        ' Koordinaten merken
        My.Settings.JsonMngrX = Left
        My.Settings.JsonMngrY = Top
        My.Settings.Save()

        If MyParentForm IsNot Nothing Then

            MyParentForm.Show()

        End If

        Close()

    End Sub

    ''' <summary>
    ''' Copies user-list rows into the selected trader node, updating items that already exist and
    ''' creating the rest; nothing happens unless a trader node is selected and at least one grid
    ''' row is selected.
    ''' </summary>
    Private Sub AddToJson()

        ProcessProgressBar.Value = 0

        If IsTraderNode() Then

            ProcessProgressBar.Maximum = UserEcoItems.Rows.Count

            If UserEcoItems.SelectedRows.Count > 0 Then

                For Each SamRow As DataGridViewRow In UserEcoItems.Rows

                    ProcessProgressBar.Value += 1
                    ProcessProgressBar.Update()
                    Application.DoEvents()
                    ' And binds tighter than Or, so this means (only-selected checked And row
                    ' selected) Or not checked.
                    If cbOnlySelectedRows.Checked And SamRow.Selected Or Not cbOnlySelectedRows.Checked Then

                        ProcessProgressBar.Update()
                        Application.DoEvents()

                        ' A grid row index is used as a position in bsUserDB, so the grid rows
                        ' must follow the binding source order.
                        Dim Item As UserDB.SAM_ItemsRow = DirectCast(DirectCast(bsUserDB(SamRow.Index), DataRowView).Row, UserDB.SAM_ItemsRow)

                        ' A node created by GetItemNode has the text `"Item": X` without quotes,
                        ' so it fails the comparison below and receives its full text and six
                        ' children in the Else branch.
                        Dim ItemNode As TreeNode = GetItemNode(tvJsonTree.SelectedNode, Item.ItemName)

                        ' Wenn Treenode = vorhandener ItemNode - dann Werte updaten, sonst alle hinzufügen
                        If ItemNode.Text = """Item"": """ & Item.ItemName & """" Then

                            ' Existing items are updated by child position; child 0, the
                            ' tradeable-code line, is left as it is.
                            ItemNode.Nodes(1).Text = BuildString(ScumController.EcoVariables.Price, Item.PriceBuy)
                            ItemNode.Nodes(2).Text = BuildString(ScumController.EcoVariables.SellPrice, Item.PriceSell)
                            ItemNode.Nodes(3).Text = BuildString(ScumController.EcoVariables.Multiplicator, Item.Multiplication)
                            ItemNode.Nodes(4).Text = BuildString(ScumController.EcoVariables.CanPurchased, Item.CanPurchased)
                            ItemNode.Nodes(5).Text = BuildString(ScumController.EcoVariables.RequiredFamePoints, Item.RequiredFamePoints)

                        Else
                            ItemNode.Text = """Item"": """ & Item.ItemName & """"

                            ItemNode.Nodes.Add(BuildString(ScumController.EcoVariables.ItemName, Item.ItemName))
                            ItemNode.Nodes.Add(BuildString(ScumController.EcoVariables.Price, Item.PriceBuy))
                            ItemNode.Nodes.Add(BuildString(ScumController.EcoVariables.SellPrice, Item.PriceSell))
                            ItemNode.Nodes.Add(BuildString(ScumController.EcoVariables.Multiplicator, Item.Multiplication))
                            ItemNode.Nodes.Add(BuildString(ScumController.EcoVariables.CanPurchased, Item.CanPurchased))
                            ItemNode.Nodes.Add(BuildString(ScumController.EcoVariables.RequiredFamePoints, Item.RequiredFamePoints))

                        End If
                    End If
                Next
            End If

            ' The search is reset because nodes were added, which can make stored results and the
            ' count label stale.
            tbSearch.Text = ""
            lblSearchResultCount.Text = "/0"

        End If

        ProcessProgressBar.Value = 0

    End Sub

    ''' <summary>
    ''' Reloads the ScumDB catalogue from its three XML files, then feeds either every child of the
    ''' selected trader or the single selected item into AddFromJson; one ScumItem instance is
    ''' reused and refilled for each node.
    ''' </summary>
    Private Sub StartAddFromJson()

        ScumDB.Clear()
        ScumDB.ReadXml(String.Format("{0}{1}.xml", sXMLPath, ScumDB.SAM_MainTags.TableName))
        ScumDB.ReadXml(String.Format("{0}{1}.xml", sXMLPath, ScumDB.SAM_Traders.TableName))
        ScumDB.ReadXml(String.Format("{0}{1}.xml", sXMLPath, ScumDB.SAM_Items.TableName))

        Dim si As New ScumItem

        ' Traders einlesen
        If IsTraderNode() Then

            ProcessProgressBar.Value = 0
            ProcessProgressBar.Maximum = tvJsonTree.SelectedNode.Nodes.Count

            For Each myNode As TreeNode In tvJsonTree.SelectedNode.Nodes
                ProcessProgressBar.Value += 1
                ProcessProgressBar.Update()
                Application.DoEvents()

                si.SetParamsFromTreeNode(myNode)
                AddFromJson(si)

            Next
            ProcessProgressBar.Value = 0

            ' Item einlesen
        ElseIf IsItemNode() Then
            ProcessProgressBar.Update()
            Application.DoEvents()

            si.SetParamsFromTreeNode(tvJsonTree.SelectedNode)
            AddFromJson(si)
        End If
    End Sub

    ''' <summary>
    ''' Copies the catalogue row's ID and descriptive columns but takes price, sell price,
    ''' multiplier, purchasable flag and fame points from the JSON item; the main tag and trader are
    ''' found by primary key in UserDB, so those tables must already be loaded.
    ''' </summary>
    Private Sub AddRowToUserItems(item As ScumItem, row As ScumDB.SAM_ItemsRow)

        Dim MainTagRow As UserDB.SAM_MainTagsRow = UserDB.SAM_MainTags.Rows.Find(row.MainTagID)
        Dim TraderRow As UserDB.SAM_TradersRow = UserDB.SAM_Traders.Rows.Find(row.TraderID)

        UserDB.SAM_Items.AddSAM_ItemsRow(row.ID,
                                         row.ItemName,
                                         MainTagRow,
                                         item.Price,
                                         item.SellPrice,
                                         item.Multiplicator,
                                         item.Purchasable,
                                         row.SubTagsAsText,
                                         row.IsPartOfEcoSystem,
                                         row.SpawnCommand,
                                         row.Comments,
                                         row.Mark,
                                         item.FamePoints,
                                         TraderRow)

    End Sub

    ''' <summary>
    ''' For each catalogue row whose name matches the item, adds a new user row when neither the ID
    ''' nor the name exists yet; otherwise it updates the existing row, preferring an ID match over
    ''' a name match.
    ''' </summary>
    Private Sub AddFromJson(item As ScumItem)

        ' Als erstes all die Items ermitteln, 
        For Each MainItem As ScumDB.SAM_ItemsRow In ScumDB.SAM_Items.Rows

            If item.ItemName = MainItem.ItemName Then

                For Each UserItem As UserDB.SAM_ItemsRow In UserDB.SAM_Items.Rows

                    Dim ExistingItemID As Integer = ItemNameExist(MainItem.ItemName)

                    If UserDB.SAM_Items.FindByID(MainItem.ID) Is Nothing And ExistingItemID = -1 Then

                        AddRowToUserItems(item, MainItem)
                        ' Leaving the loop right after the add avoids going on enumerating a table
                        ' that has just changed.
                        Exit For

                    Else

                        If UserDB.SAM_Items.FindByID(MainItem.ID) IsNot Nothing Then

                            ExistingItemID = MainItem.ID

                        End If

                        Dim SamTableRow As UserDB.SAM_ItemsRow = UserDB.SAM_Items.FindByID(ExistingItemID)

                        SamTableRow.PriceBuy = item.Price
                        SamTableRow.PriceSell = item.SellPrice
                        SamTableRow.Multiplication = item.Multiplicator
                        SamTableRow.CanPurchased = item.Purchasable
                        SamTableRow.RequiredFamePoints = item.FamePoints

                    End If

                Next
                ' An empty user table means the inner loop never ran, so the lookup tables are
                ' reloaded and the row is added here instead.
                If UserDB.SAM_Items.Rows.Count = 0 Then
                    Try
                        UserDB.ReadXml(String.Format("{0}{1}.xml", sXMLPath, UserDB.SAM_MainTags.TableName))
                        UserDB.ReadXml(String.Format("{0}{1}.xml", sXMLPath, UserDB.SAM_Traders.TableName))
                    Catch ex As Exception
                        Log.WriteLog(ex)

                    End Try

                    AddRowToUserItems(item, MainItem)
                End If
            End If
        Next

        UserItemsCount.Text = UserEcoItems.RowCount.ToString

    End Sub

    ''' <summary>
    ''' Case-insensitive substring match on node text, appending matches to SearchResults
    ''' depth-first in tree order.
    ''' </summary>
    Private Sub RecursivSearch(node As TreeNode)

        ' Nodes prüfen
        For Each n As TreeNode In node.Nodes

            If n.Text.ToLower.Contains(tbSearch.Text.ToLower) Then SearchResults.Add(n)

            If n.Nodes.Count > 0 Then

                RecursivSearch(n)

            End If
        Next

    End Sub

    ''' <summary>
    ''' An empty combo forces a new name. A missing file or SaveAsNewFile asks for a name; an
    ''' existing file is overwritten under the current name when OverWrite is True, and otherwise
    ''' gets a name made unique by GetNewUniqueFileName.
    ''' </summary>
    Private Sub SaveUserList(SaveAsNewFile As Boolean, Optional OverWrite As Boolean = True)
        ' OverWrite = True - Ãœberschreiben, wenns Exsistiert

        ' SaveAsNewFile = True - neues File anbieten, wenn Datei schon exsistiert

        Dim FileName As String = ""

        ' Die Datei soll sowieso als neue Datei Gespeichert werden
        If cmbUserLists.Text = "" Then SaveAsNewFile = True

        ' Pfad + File für die Anzeige im Dateidialog anlegen
        Dim File As String = String.Format("{0}{1}{2}", sXMLPath, cmbUserLists.Text, My.Settings.UserListExtension)

        If Not Tools.CheckFileExist(File, False) OrElse SaveAsNewFile Then

            ' Nutzer nach Dateinamen fragen
            FileName = GetFileName()
            WriteUserXML(FileName)

        ElseIf Tools.CheckFileExist(File, False) And OverWrite Then

            FileName = cmbUserLists.Text
            WriteUserXML(FileName)

        ElseIf Tools.CheckFileExist(File, False) And Not OverWrite Then

            FileName = GetNewUniqueFileName(GetFileName())
            WriteUserXML(FileName)

        End If

        ' Wenn abgebrochen wurde, den Wert "Nothing" aufnehmen
        If FileName <> "" Then

            LoadUserLists()
            cmbUserLists.Text = FileName

        End If
    End Sub

    ''' <summary>
    ''' Writes only the items table; the main-tag and trader tables come from their own XML files
    ''' when a list is loaded again.
    ''' </summary>
    Private Sub WriteUserXML(FileName As String)

        If FileName <> "" Then

            UserDB.SAM_Items.WriteXml(String.Format("{0}{1}{2}", sXMLPath, FileName, My.Settings.UserListExtension))
            btSave.Image = My.Resources.SAM_Save_22x22

        End If

    End Sub

    ''' <summary>
    ''' Splits the node text at colons: `"price": "100"` yields the key `"price"` and the value 100.
    ''' Entering 150 gives `"price": "150"`, always quoted, and empty input leaves the node
    ''' unchanged.
    ''' </summary>
    Private Sub EditValue()

        Dim Value As String = tvJsonTree.SelectedNode.Text.Split(Convert.ToChar(":"))(1)
        Value = Value.Replace("""", "").Trim

        Dim newValue As String = Tools.GetUserInput(Tools.GetStr("InsertValue") & " (" & tvJsonTree.SelectedNode.Text.Split(Convert.ToChar(":"))(0) & ")", Value)

        If newValue <> "" Then

            newValue = tvJsonTree.SelectedNode.Text.Split(Convert.ToChar(":"))(0) & ": " & """" & newValue & """"
            tvJsonTree.SelectedNode.Text = newValue

        End If

    End Sub

    ''' <summary>
    ''' Writes a header and one comma-separated line per grid row, or only per selected row when the
    ''' checkbox is set, to a .csv file on the desktop, then opens it.
    ''' </summary>
    Private Sub ExportToCSV()

        ' CSV Datei muss erst mal erzeugt werden, weil sonst der Text nicht eingelesen wird
        If UserEcoItems.RowCount <> 0 Then

            Dim FileName As String = Tools.GetFileNameFromUser(My.Computer.FileSystem.SpecialDirectories.Desktop, ".csv", cmbUserLists.Text)

            If FileName <> "" Then

                FileName = String.Format("{0}\{1}.csv", My.Computer.FileSystem.SpecialDirectories.Desktop, FileName)

                ' Datei mit Headern erstellen
                Using sw As New StreamWriter(FileName)

                    Dim Text As String = ""

                    ProcessProgressBar.Value = 0

                    If UserEcoItems.Rows.Count > 0 Then

                        ProcessProgressBar.Maximum = UserEcoItems.Rows.Count

                        Text = String.Format("{0},{1},{2},{3},{4},{5}{6}", ScumController.EcoVariables.ItemName, ScumController.EcoVariables.Price, ScumController.EcoVariables.SellPrice, ScumController.EcoVariables.Multiplicator, ScumController.EcoVariables.CanPurchased, ScumController.EcoVariables.RequiredFamePoints, Environment.NewLine)

                        For Each SamRow As DataGridViewRow In UserEcoItems.Rows
                            ProcessProgressBar.Value += 1
                            ProcessProgressBar.Update()
                            If (cbOnlySelectedRows.Checked And SamRow.Selected) Or Not cbOnlySelectedRows.Checked Then

                                Dim UserItemRow As UserDB.SAM_ItemsRow = DirectCast(DirectCast(bsUserDB(SamRow.Index), DataRowView).Row, UserDB.SAM_ItemsRow)

                                Text = Text & String.Format("{0},{1},{2},{3},{4},{5}{6}", UserItemRow.ItemName, UserItemRow.PriceBuy, UserItemRow.PriceSell, UserItemRow.Multiplication, UserItemRow.CanPurchased, UserItemRow.RequiredFamePoints, Environment.NewLine)

                            End If

                        Next

                        ' Dropping the last character removes the final line-feed and trimming
                        ' character 13 removes the carriage return, so the file does not end with
                        ' an empty line.
                        Text = Text.Substring(0, Text.Length - 1).Trim(Convert.ToChar(13))

                        Try

                            sw.Write(Text)

                        Catch ex As Exception

                            Log.WriteLog(ex)

                            Tools.SendMsg(Tools.GetStr("ErrorWritingFile"))

                        End Try

                        ' The writer is closed before the file is opened, so the whole text has
                        ' been flushed to disk first.
                        sw.Close()

                        Tools.StartProcess(FileName)

                    End If

                End Using

                ProcessProgressBar.Value = 0

            End If
        End If

    End Sub

    ''' <summary>
    ''' Searches only the descendants of the selected node when it has children, otherwise the whole
    ''' tree, then jumps to the first match.
    ''' </summary>
    Private Sub StartSearch()

        Dim SearchChildNodesOnly As Boolean = False

        SearchResults.Clear()
        SearchResultIndex = 0

        If tvJsonTree.SelectedNode IsNot Nothing AndAlso tvJsonTree.SelectedNode.Nodes.Count > 0 Then

            SearchChildNodesOnly = True

        End If

        If SearchChildNodesOnly Then

            ' Nodes prüfen
            For Each n As TreeNode In tvJsonTree.SelectedNode.Nodes

                If n.Text.ToLower.Contains(tbSearch.Text.ToLower) Then SearchResults.Add(n)

                If n.Nodes.Count > 0 Then

                    RecursivSearch(n)

                End If
            Next

        Else

            ' Nodes prüfen
            For Each n As TreeNode In tvJsonTree.Nodes

                If n.Text.ToLower.Contains(tbSearch.Text.ToLower) Then SearchResults.Add(n)

                If n.Nodes.Count > 0 Then
                    RecursivSearch(n)
                End If
            Next
        End If

        ' The up-down control ranges over 1 to the number of matches and is disabled when nothing
        ' matched.
        nudSearchResult.Enabled = SearchResults.Count > 0
        nudSearchResult.Maximum = SearchResults.Count

        lblSearchResultCount.Text = String.Format("/{0}", SearchResults.Count)

        If SearchResults.Count > 0 Then

            nudSearchResult.Value = 1D
            ' Setting SelectedNode raises AfterSelect, which colours the node coral; the green set
            ' on the next line is therefore the colour that stays.
            tvJsonTree.SelectedNode = SearchResults(0)
            tvJsonTree.SelectedNode.BackColor = Color.Green

        End If
    End Sub

    ''' <summary>
    ''' A name counts as a trader when it does not start with "BP_" and has underscores at indexes 1
    ''' and 3 ("A_0_X") or at indexes 2 and 4 ("AB_1_Y"); the value needs at least five characters.
    ''' </summary>
    Private Function IsTrader(value As String) As Boolean

        If value.StartsWith("BP_") Then

            Return False

        End If

        Return (value.Substring(1, 1) = "_" AndAlso value.Substring(3, 1) = "_") OrElse
            (value.Substring(2, 1) = "_" AndAlso value.Substring(4, 1) = "_")

    End Function

    ''' <summary>
    ''' Drops the last dotted segment, so "a.b.c" becomes "a.b"; a value without a dot is returned
    ''' unchanged.
    ''' </summary>
    Private Function GetParentPath(value As String) As String

        Dim returnValue As String = value

        If value.Contains(".") Then

            Dim sHelper() As String = value.Split(Convert.ToChar("."))
            returnValue = value.Replace(String.Format(".{0}", sHelper(sHelper.GetUpperBound(0))), "")

        End If

        Return returnValue

    End Function

    ''' <summary>
    ''' Root nodes are excluded by the parent check; any other node counts as a trader when its text
    ''' passes IsTrader.
    ''' </summary>
    Private Function IsTraderNode() As Boolean

        If tvJsonTree.SelectedNode IsNot Nothing AndAlso tvJsonTree.SelectedNode.Parent IsNot Nothing Then
            Return IsTrader(tvJsonTree.SelectedNode.Text)
        End If

        Return False

    End Function

    ''' <summary>
    ''' BuildString("price", "100") returns `"price": "100"`; values are always quoted.
    ''' </summary>
    Private Function BuildString(ValueName As String, Value As String) As String
        Return """" & ValueName & """: """ & Value & """"
    End Function

    ''' <summary>
    ''' Returns the child whose text is exactly `"Item": "name"`; otherwise it adds and returns a
    ''' new node whose name is not quoted.
    ''' </summary>
    Private Function GetItemNode(TraderNode As TreeNode, ItemName As String) As TreeNode

        For Each Child As TreeNode In TraderNode.Nodes
            If Child.Text = """Item"": """ & ItemName & """" Then
                Return Child
            End If
        Next

        Return TraderNode.Nodes.Add(ItemPrefix & ItemName)

    End Function

    ''' <summary>
    ''' Builds a yyMMdd_ prefix from today's date, independent of the current short date format.
    ''' </summary>
    Private Function GetToDayPrefix() As String
        Return Date.Today.ToString("yyMMdd", Globalization.CultureInfo.InvariantCulture) & "_"
    End Function

    ''' <summary>
    ''' Any node whose text contains ItemPrefix counts as an item, whatever its Tag.
    ''' </summary>
    Private Function IsItemNode() As Boolean
        If tvJsonTree.SelectedNode IsNot Nothing Then
            If tvJsonTree.SelectedNode.Text.Contains(ItemPrefix) Then
                Return True
            End If
        End If
        Return False
    End Function

    Private Function IsTradersNode() As Boolean
        If tvJsonTree.SelectedNode IsNot Nothing AndAlso tvJsonTree.SelectedNode.Parent IsNot Nothing AndAlso tvJsonTree.SelectedNode.Parent.Tag IsNot Nothing Then

            If tvJsonTree.SelectedNode.Parent.Tag.ToString = "traders" Then
                Return True
            End If

        End If

        Return False

    End Function

    Private Function SelectedNodeHasNoChildren() As Boolean

        Return (tvJsonTree.SelectedNode IsNot Nothing And tvJsonTree.SelectedNode.Nodes.Count = 0)

    End Function

    ''' <summary>
    ''' Linear search returning the ID of the first row with that name, or -1 when none matches.
    ''' </summary>
    Private Function ItemNameExist(value As String) As Integer

        For Each ItemRow As UserDB.SAM_ItemsRow In UserDB.SAM_Items.Rows

            If ItemRow.ItemName = value Then
                Return ItemRow.ID
            End If

        Next

        Return -1

    End Function

    ''' <summary>
    ''' The prompt is prefilled with the current list name.
    ''' </summary>
    Private Function GetFileName() As String
        Return Tools.GetUserInput(Tools.GetStr("InsertFileName"), cmbUserLists.Text)
    End Function

    ''' <summary>
    ''' For a name that already exists, it tries suffixes (1) to (1000) placed before the extension,
    ''' cutting off any earlier "(n)" first so the suffixes do not stack. It returns the first free
    ''' name without the extension, or the original name when all 1000 are taken.
    ''' </summary>
    Private Function GetNewUniqueFileName(CurrentFileName As String) As String

        ' Existiert schon, deshalb neuer versuch
        If File.Exists(String.Format("{0}{1}", sXMLPath, CurrentFileName)) Then

            Dim NewFileName As String = CurrentFileName

            For i As Integer = 1 To 1000

                If NewFileName.Contains("(") Then

                    NewFileName = NewFileName.Split(Convert.ToChar("("))(0) & My.Settings.UserListExtension

                End If

                NewFileName = NewFileName.Replace(My.Settings.UserListExtension, "(" & i & ")" & My.Settings.UserListExtension)

                If Not File.Exists(sXMLPath & "\" & NewFileName) Then Return NewFileName.Replace(My.Settings.UserListExtension, "")

            Next

            Return CurrentFileName.Replace(My.Settings.UserListExtension, "")

        Else

            Return CurrentFileName.Replace(My.Settings.UserListExtension, "")

        End If

    End Function

    Private Sub UserEcoItems_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles UserEcoItems.RowsAdded

        btExportToCSV.Enabled = UserEcoItems.RowCount > 0

    End Sub

    ' Search-Keyevents
    Private Sub tbSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSearch.KeyDown

        ' Enter with an empty box clears the count and turns earlier matches back to beige; with
        ' text it runs a new search.
        If e.KeyCode = Keys.Enter Then

            If tbSearch.Text = "" Then

                lblSearchResultCount.Text = "/0"

                If SearchResults.Count > 0 Then

                    For Each lEntry As TreeNode In SearchResults

                        lEntry.BackColor = Color.Beige

                    Next

                End If

            Else

                StartSearch()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Enables the menu items and buttons for the kind of node selected, then moves the coral
    ''' highlight from the previous node to this one.
    ''' </summary>
    Private Sub tvJsonTree_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tvJsonTree.AfterSelect
        tsmiDeleteNode.Enabled = IsItemNode()
        tsmiDeleteAllSubNodes.Enabled = IsTraderNode() And Not SelectedNodeHasNoChildren()
        btAddUserListToJsonTree.Enabled = (IsItemNode() Or IsTraderNode()) And UserEcoItems.RowCount > 0
        btAddFromJsonToUserList.Enabled = (IsItemNode() Or IsTraderNode())
        tsmiEditValue.Enabled = Not IsTraderNode() And SelectedNodeHasNoChildren()
        tsmiCollapseNodes.Enabled = Not SelectedNodeHasNoChildren() And tvJsonTree.SelectedNode.IsExpanded
        tsmiExpandNodes.Enabled = Not SelectedNodeHasNoChildren() And Not tvJsonTree.SelectedNode.IsExpanded

        ' Markiert die aktuelle Zeile
        If LastSelectedNode IsNot Nothing Then LastSelectedNode.BackColor = Color.Beige
        LastSelectedNode = tvJsonTree.SelectedNode
        LastSelectedNode.BackColor = Color.Coral
        tvJsonTree.Refresh()

    End Sub

    Private Sub ManageButtons()

        btAddUserListToJsonTree.Enabled = (IsItemNode() Or IsTraderNode()) And UserEcoItems.RowCount > 0

    End Sub

    ''' <summary>
    ''' The 1-based value picks a result; the previous selection turns white and the new one red,
    ''' overriding the coral that AfterSelect sets during the assignment.
    ''' </summary>
    Private Sub nudSearchResult_ValueChanged(sender As Object, e As EventArgs) Handles nudSearchResult.ValueChanged

        If SearchResults.Count > 0 Then

            If tvJsonTree.SelectedNode IsNot Nothing Then

                tvJsonTree.SelectedNode.BackColor = Color.White

            End If

            tvJsonTree.SelectedNode = SearchResults(Convert.ToInt32(nudSearchResult.Value) - 1)
            tvJsonTree.SelectedNode.BackColor = Color.Red

        End If

    End Sub

    ''' <summary>
    ''' The flag is raised around the reload so that list events caused by loading do not show the
    ''' unsaved icon; the empty entry loads only the lookup tables, which leaves no items.
    ''' </summary>
    Private Sub cmbUserLists_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUserLists.SelectedIndexChanged

        ' Notbremse ;-)
        UserListWasLoading = True

        If cmbUserLists.Text = "" Then

            LoadUserItemsDB()

        Else

            LoadUserList()

        End If

        ManageButtons()

        ' Notbremse ;-)
        UserListWasLoading = False

    End Sub

    ''' <summary>
    ''' Any change made outside loading switches the save button to the unsaved icon until
    ''' WriteUserXML resets it.
    ''' </summary>
    Private Sub bsUserDB_ListChanged(sender As Object, e As ListChangedEventArgs) Handles bsUserDB.ListChanged

        If Not UserListWasLoading Then

            btSave.Image = My.Resources.SAM_UnSaved_22x22

        End If

    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    Private Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click

        ' Overwrites the current list file when it exists, and asks for a name otherwise.
        SaveUserList(False)

    End Sub

    Private Sub btSaveAs_Click(sender As Object, e As EventArgs) Handles btSaveAs.Click

        SaveUserList(True, False)

    End Sub

    Private Sub tsmiEditValue_Click(sender As Object, e As EventArgs) Handles tsmiEditValue.Click
        EditValue()
    End Sub

    ' Json schreiben
    Private Sub btWriteJson_Click(sender As Object, e As EventArgs) Handles btWriteJson.Click

        WriteTreeToJson()

    End Sub

    Private Sub btClose_Click(sender As Object, e As EventArgs) Handles btClose.Click

        CloseMe()

    End Sub

    Private Sub tsmiDeleteNode_Click(sender As Object, e As EventArgs) Handles tsmiDeleteNode.Click

        ' Item aus der Json entfernen
        If IsItemNode() Then
            tvJsonTree.SelectedNode.Remove()
        End If

    End Sub

    Private Sub btAddFromJsonToUserList_Click(sender As Object, e As EventArgs) Handles btAddFromJsonToUserList.Click

        StartAddFromJson()

    End Sub

    ''' <summary>
    ''' The dialog starts at the current file. Only when the chosen file exists is the path stored
    ''' in the settings, which LoadJson then reads first.
    ''' </summary>
    Private Sub btSelectJsonFile_Click(sender As Object, e As EventArgs) Handles btSelectJsonFile.Click
        ' Json laden
        If File.Exists(tbJsonFilePath.Text) Then ofdJson.FileName = tbJsonFilePath.Text

        ofdJson.Filter = "Json Documents|*.json"

        ofdJson.ShowDialog()

        If IO.File.Exists(ofdJson.FileName) Then

            tbJsonFilePath.Text = ofdJson.FileName

            My.Settings.JsonFilePath = tbJsonFilePath.Text

            My.Settings.Save()

            LoadJson()

        End If
    End Sub

    Private Sub btExportToCSV_Click(sender As Object, e As EventArgs) Handles btExportToCSV.Click

        ExportToCSV()

    End Sub

    ''' <summary>
    ''' Removes children from the last index down, so removing one does not shift the indexes still
    ''' to be removed.
    ''' </summary>
    Private Sub tsmiDeleteAllSubNodes_Click(sender As Object, e As EventArgs) Handles tsmiDeleteAllSubNodes.Click

        For Index As Integer = tvJsonTree.SelectedNode.Nodes.Count - 1 To 0 Step -1

            tvJsonTree.SelectedNode.Nodes.RemoveAt(Index)

        Next

    End Sub

    Private Sub btAddUserListToJsonTree_Click(sender As Object, e As EventArgs) Handles btAddUserListToJsonTree.Click

        AddToJson()

    End Sub

    Private Sub tsmiExpandNodes_Click(sender As Object, e As EventArgs) Handles tsmiExpandNodes.Click

        If Not tvJsonTree.SelectedNode.IsExpanded Then

            tvJsonTree.SelectedNode.ExpandAll()
            tsmiExpandNodes.Enabled = False
            tsmiCollapseNodes.Enabled = True

        End If

    End Sub

    Private Sub tsmiCollapseNodes_Click(sender As Object, e As EventArgs) Handles tsmiCollapseNodes.Click

        If tvJsonTree.SelectedNode.IsExpanded Then

            tvJsonTree.SelectedNode.Collapse(False)
            tsmiExpandNodes.Enabled = True
            tsmiCollapseNodes.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Re-reads the file, so tree edits that were not written are discarded.
    ''' </summary>
    Private Sub btReload_Click(sender As Object, e As EventArgs) Handles btReload.Click

        LoadJson()

    End Sub

    Private Sub tvJsonTree_KeyDown(sender As Object, e As KeyEventArgs) Handles tvJsonTree.KeyDown

        ' Delete acts only when the delete menu item is enabled and an item node is selected, the
        ' same rule as the context menu.
        If e.KeyCode = Keys.Delete AndAlso tsmiDeleteNode.Enabled AndAlso IsItemNode() Then

            ' Item aus der Json entfernen
            tvJsonTree.SelectedNode.Remove()

        End If

    End Sub

End Class
End Namespace
