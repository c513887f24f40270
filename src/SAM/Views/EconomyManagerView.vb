Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports SAM.Models
Imports SAM.Utils

Namespace SAM.Views
''' <summary>
''' Borderless window over the main item database (ScumDB, filtered by DataBaseFilter) and a user
''' list (UserDB) that EconomyToolsView and EconomyUpdateView edit and JsonManagerView shares.
''' </summary>
Public Class EconomyManagerView

    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84

    Public MyParentForm As MainView
    Public VersionNumber As String
    Public Const AppName As String = "Economy Manager"
    Public sXMLPath As String
    ' True until Load has filled the tables, so the filter handlers raised by InitializeComponent
    ' and the data binding do nothing.
    Private FormIsLoading As Boolean = True

    ''' <summary>
    ''' Client-area hits are reported as the caption, so the borderless window is dragged by its body.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        If m.Msg = WM_NCHITTEST AndAlso m.Result = CType(HTCLIENT, IntPtr) Then m.Result = CType(HTCAPTION, IntPtr)
    End Sub

    Public Sub New()
        ' The UI culture is set before InitializeComponent so that ApplyResources loads its texts.
        Select Case My.Settings.Language
            Case "de"
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("de-DE")
            Case Else
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
        End Select
        InitializeComponent()
    End Sub

    Private Sub BlackForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VersionNumber = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        lblTitel.Text = AppName & " " & VersionNumber
        Text = lblTitel.Text
        sXMLPath = String.Format("{0}\xml\", My.Application.Info.DirectoryPath)

        Try
            ScumDB.ReadXml(String.Format("{0}{1}.xml", sXMLPath, ScumDB.SAM_MainTags.TableName))
            ScumDB.ReadXml(String.Format("{0}{1}.xml", sXMLPath, ScumDB.SAM_Traders.TableName))
            ScumDB.ReadXml(String.Format("{0}{1}.xml", sXMLPath, ScumDB.SAM_Items.TableName))
            LoadUserItemsDB()
        Catch ex As Exception
            Log.WriteLog(ex)
            Tools.SendMsg(Tools.GetStr("ErrorReadingMainDataBase"))
        End Try
        ClearFilters()
        LoadUserLists()
        FormIsLoading = False

        ' The grids make their columns from the tables; as in EcoSystemView, a column's text is
        ' the string of its name.
        For Each Column In MainEcoItems.Columns.Cast(Of DataGridViewColumn).Concat(UserEcoItems.Columns.Cast(Of DataGridViewColumn))
            Column.HeaderText = If(Tools.GetStr(Column.Name), Column.HeaderText)
        Next

        If My.Settings.EcoManagerX <> 0 And My.Settings.EcoManagerY <> 0 Then
            Left = My.Settings.EcoManagerX
            Top = My.Settings.EcoManagerY
        End If
        TopMost = My.Settings.AlwaysOnTop
    End Sub

#Region "Filter"
    Private Sub SetFilter(sender As Object, e As EventArgs) Handles tbItemName.TextChanged, tbSubTag.TextChanged,
        tbComments.TextChanged, tbMark.TextChanged, cmbMainTag.SelectedIndexChanged, cmbTrader.SelectedIndexChanged,
        cmbCanPurchased.SelectedIndexChanged, rbAnd.CheckedChanged
        If FormIsLoading Then Exit Sub
        Try
            bsScumDB.Filter = New DataBaseFilter().GetFilterString(rbAnd.Checked, Me)
        Catch ex As Exception
            Log.WriteLog(ex)
            Tools.SendMsg(Tools.GetStr("FilterError"))
        End Try
    End Sub

    ''' <summary>
    ''' A bound combo box selects an entry when its list fills or moves back to one when first set to
    ''' -1, so both are set to -1 twice; an empty text leaves their clause out of the filter.
    ''' </summary>
    Private Sub ClearFilters() Handles btClear.Click
        cmbMainTag.SelectedIndex = -1
        cmbMainTag.SelectedIndex = -1
        cmbTrader.SelectedIndex = -1
        cmbTrader.SelectedIndex = -1
        cmbCanPurchased.SelectedIndex = -1
        tbItemName.Text = ""
        tbSubTag.Text = ""
        tbComments.Text = ""
        tbMark.Text = ""
        bsScumDB.Filter = ""
    End Sub
#End Region

#Region "User list"
    ''' <summary>
    ''' The blank first entry stands for a new, unsaved list.
    ''' </summary>
    Private Sub LoadUserLists()
        cmbUserLists.Items.Clear()
        cmbUserLists.Items.Add("")
        If Directory.Exists(sXMLPath) Then
            For Each fi In New DirectoryInfo(sXMLPath).GetFiles("*" & My.Settings.UserListExtension)
                cmbUserLists.Items.Add(fi.Name.Replace(My.Settings.UserListExtension, ""))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Empties the user list and rereads the main tag and trader tables its rows point to.
    ''' </summary>
    Private Sub LoadUserItemsDB()
        UserDB.Clear()
        UserDB.ReadXml(String.Format("{0}{1}.xml", sXMLPath, UserDB.SAM_MainTags.TableName))
        UserDB.ReadXml(String.Format("{0}{1}.xml", sXMLPath, UserDB.SAM_Traders.TableName))
    End Sub

    Private Sub cmbUserLists_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUserLists.SelectedIndexChanged
        LoadUserItemsDB()
        If cmbUserLists.Text = "" Then Exit Sub
        Try
            UserDB.ReadXml(String.Format("{0}{1}{2}", sXMLPath, cmbUserLists.Text, My.Settings.UserListExtension))
        Catch ex As Exception
            Log.WriteLog(ex)
            Tools.SendMsg(Tools.GetStr("ErrorReadingUserList"))
        End Try
    End Sub

    ''' <summary>
    ''' Save writes the chosen list; Save As, or no list chosen, asks for a name first. An empty
    ''' name writes nothing.
    ''' </summary>
    Private Sub SaveUserList(SaveAs As Boolean)
        Dim FileName As String = cmbUserLists.Text
        If SaveAs OrElse FileName = "" Then FileName = Tools.GetUserInput(Tools.GetStr("InsertFileName"), FileName)
        If FileName = "" Then Exit Sub
        UserDB.SAM_Items.WriteXml(String.Format("{0}{1}{2}", sXMLPath, FileName, My.Settings.UserListExtension))
        LoadUserLists()
        cmbUserLists.Text = FileName
    End Sub

    ''' <summary>
    ''' Items already in the user list (same ID) are left as they are.
    ''' </summary>
    Private Sub btAddToUserList_Click(sender As Object, e As EventArgs) Handles btAddToUserList.Click
        For Each SamRow As DataGridViewRow In MainEcoItems.SelectedRows
            Dim Item = CType(CType(SamRow.DataBoundItem, DataRowView).Row, ScumDB.SAM_ItemsRow)
            If UserDB.SAM_Items.FindByID(Item.ID) Is Nothing Then UserDB.SAM_Items.ImportRow(Item)
        Next
    End Sub

    ''' <summary>
    ''' Copies the fields marked in EconomyUpdateView from the main item with the same ID into each
    ''' user-list item; items no longer in the main database are left as they are.
    ''' </summary>
    Private Sub btUpdate_Click(sender As Object, e As EventArgs) Handles btUpdate.Click
        Using f As New EconomyUpdateView
            If f.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            For Each UserItem As UserDB.SAM_ItemsRow In UserDB.SAM_Items.Rows
                Dim Item As ScumDB.SAM_ItemsRow = ScumDB.SAM_Items.FindByID(UserItem.ID)
                If Item Is Nothing Then Continue For
                If f.UpdateItemName Then UserItem.ItemName = Item.ItemName
                If f.UpdatePrice Then UserItem.PriceBuy = Item.PriceBuy
                If f.UpdateSellPrice Then UserItem.PriceSell = Item.PriceSell
                If f.UpdateMulitplicator Then UserItem.Multiplication = Item.Multiplication
                If f.UpdateCanPurchased Then UserItem.CanPurchased = Item.CanPurchased
                If f.UpdateRequiredFamePoints Then UserItem.RequiredFamePoints = Item.RequiredFamePoints
                If f.UpdateComments Then UserItem.Comments = Item.Comments
                ' Mark is the one column that may be empty (DBNull), which the typed property refuses.
                If f.UpdateMark Then UserItem("Mark") = Item("Mark")
                If f.UpdateMainTag Then UserItem.MainTagID = Item.MainTagID
                If f.UpdateSubTag Then UserItem.SubTagsAsText = Item.SubTagsAsText
                If f.UpdateSpawnCode Then UserItem.SpawnCommand = Item.SpawnCommand
                If f.UpdateTrader Then UserItem.TraderID = Item.TraderID
            Next
        End Using
    End Sub

    Private Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        SaveUserList(False)
    End Sub

    Private Sub btSaveAs_Click(sender As Object, e As EventArgs) Handles btSaveAs.Click
        SaveUserList(True)
    End Sub
#End Region

#Region "Other windows"
    ''' <summary>
    ''' The tool window reads this window as its Owner; its close button enables the JSON manager
    ''' button again.
    ''' </summary>
    Private Sub btEcoTools_Click(sender As Object, e As EventArgs) Handles btEcoTools.Click
        btOpenJsonManager.Enabled = False
        Dim f As New EconomyToolsView
        f.Show(Me)
    End Sub

    Private Sub btOpenJsonManager_Click(sender As Object, e As EventArgs) Handles btOpenJsonManager.Click
        If Not My.Settings.JsonFormIsRuning Then
            Dim f As New JsonManagerView With {.MyParentForm = Me}
            f.Show()
            Me.Hide()
            My.Settings.JsonFormIsRuning = True
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' With the main database hidden, EconomyToolsView offers only the actions on marks.
    ''' </summary>
    Private Sub btShowHideMainDB_Click(sender As Object, e As EventArgs) Handles btShowHideMainDB.Click
        MainSplitter.Panel1Collapsed = Not MainSplitter.Panel1Collapsed
    End Sub

    Private Sub btClose_Click(sender As Object, e As EventArgs) Handles btClose.Click
        My.Settings.EcoManagerX = Left
        My.Settings.EcoManagerY = Top
        My.Settings.Save()
        MyParentForm.EcoFormIsRuning = False
        MyParentForm.Show()
        Close()
    End Sub
#End Region
End Class
End Namespace
