Imports SAM.Views

' The trader system as a user runs it: Options > Trader system in the main window, on the shipped xml data.
<Collection("UI")>
Public Class TraderSystemTests

    Private Shared Function OpenTraderSystem() As EcoSystemView
        My.MyProject.Forms.MainView.Show()
        My.MyProject.Forms.MainView.tsmiTraderSystem.PerformClick()
        Return Application.OpenForms.OfType(Of EcoSystemView)().Single()
    End Function

    ' Save as from the grid, naming the list.
    Private Shared Sub SaveAs(eco As EcoSystemView, name As String)
        EconomyManagerTests.Answer(Of InputView)(Sub(f)
                                                     f.Input.Text = name
                                                     f.btOk.PerformClick()
                                                 End Sub)
        eco.btSaveAs.PerformClick()
    End Sub

    Private Shared Function Column(eco As EcoSystemView, name As String) As IEnumerable(Of String)
        Return From row In eco.dgvScumItems.Rows.Cast(Of DataGridViewRow)() Where Not row.IsNewRow Select Value = row.Cells(name).Value.ToString()
    End Function

    <Fact>
    Public Sub DropDownCellsStandInTheirColumnsAlsoAfterFilterChanges()
        Dim eco = OpenTraderSystem()
        Dim grid = eco.dgvScumItems
        Try
            For Each SetFilter As Action In {Sub() eco.tbItemName.Text = "", Sub() eco.tbItemName.Text = "a",
                                             Sub() eco.cmbTrader.Text = "Armory", Sub() eco.tbSubTag.Text = "Ammo"}
                SetFilter()
                Assert.NotEmpty(grid.Rows)
                For Each row As DataGridViewRow In grid.Rows
                    Assert.Equal(grid.ColumnCount, row.Cells.Count)
                    Assert.Equal({"CanPurchased", "MainTag", "TraderType", "IsPartOfEcoSystem"},
                                 From c In row.Cells.OfType(Of DataGridViewComboBoxCell)() Select grid.Columns(c.ColumnIndex).Name)
                Next
            Next
        Finally
            eco.btOk.PerformClick()
        End Try
    End Sub

    ' Types each name into the current cell and presses Enter, as a user does from the new-row line on.
    Private Shared Sub TypeRows(grid As DataGridView, ParamArray names As String())
        For Each name In names
            grid.BeginEdit(True)
            grid.EditingControl.Text = name
            grid.NotifyCurrentCellDirty(True)
            Press(grid, Keys.Enter)
        Next
    End Sub

    Private Shared Sub Press(grid As DataGridView, key As Keys)
        GetType(DataGridView).GetMethod("ProcessDialogKey", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {key})
    End Sub

    Private Shared Sub Save(eco As EcoSystemView)
        EconomyManagerTests.Answer(Of QuestionView)(Sub(f) f.btYes.PerformClick())
        eco.btSave.PerformClick()
    End Sub

    Private Shared Sub Load(eco As EcoSystemView, name As String)
        eco.cmbUserLists.SelectedItem = name
        Assert.True(eco.btLoad.Enabled)
        eco.btLoad.PerformClick()
    End Sub

    Private Shared Function Saved(file As String) As DataRow()
        Dim table As New DataTable("ScumUserItems")
        table.ReadXml(file)
        Return table.Rows.Cast(Of DataRow)().ToArray()
    End Function

    <Fact>
    Public Sub UserListIsSavedChosenLoadedMergedGivenNewRowsAndSavedAgain()
        Dim eco = OpenTraderSystem()
        Dim file = eco.sXMLPath & "\TraderTest.userxml"
        Dim OneRowFile = eco.sXMLPath & "\TraderOne.userxml"
        Dim grid = eco.dgvScumItems
        Dim Defaults = {"-1", "-1", "-1", "default", "", "Others", "none", "Trader", "1", "-", "-"}
        Try
            Assert.Equal("8", eco.lblItemsCount.Text)
            eco.tbItemName.Text = "Weapon"
            SaveAs(eco, "TraderTest")
            ' Loaded again in the same window, then three rows typed one after another.
            Load(eco, "TraderTest")
            Assert.Equal("2", eco.lblItemsCount.Text)
            grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells("ItemName")
            TypeRows(grid, "Weapon_SVD", "Weapon_MP5", "Weapon_Glock")
            Save(eco)
            Assert.Equal({"Weapon_AK47", "Weapon_M1911", "Weapon_SVD", "Weapon_MP5", "Weapon_Glock"}, From r In Saved(file) Select r("ItemName"))
            For Each row In Saved(file).Skip(2)
                Assert.Equal(Defaults, row.ItemArray.Skip(1).Select(Function(v) v.ToString()))
            Next

            eco.btReload.PerformClick()
            ' The main data again, without its new-row line, and no list chosen.
            Assert.Equal("8", eco.lblItemsCount.Text)
            Assert.False(eco.btLoad.Enabled OrElse eco.btMergeDataTables.Enabled)
            Load(eco, "TraderTest")
            Assert.Equal({"Weapon_AK47", "Weapon_M1911", "Weapon_SVD", "Weapon_MP5", "Weapon_Glock"}, Column(eco, "ItemName"))

            eco.btReload.PerformClick()
            eco.tbItemName.Text = "Apple"
            eco.cmbUserLists.SelectedItem = "TraderTest"
            Assert.True(eco.btMergeDataTables.Enabled)
            eco.btMergeDataTables.PerformClick()
            Assert.Equal({"Weapon_AK47", "Weapon_M1911", "Weapon_SVD", "Weapon_MP5", "Weapon_Glock", "Apple"}, Column(eco, "ItemName"))

            ' Saved, then a typed row, and a row started and left with Escape.
            Save(eco)
            grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells("ItemName")
            TypeRows(grid, "Weapon_AWM")
            grid.BeginEdit(True)
            grid.EditingControl.Text = "Weapon_"
            Press(grid, Keys.Escape)
            Press(grid, Keys.Escape)
            Save(eco)
            Dim names = {"Weapon_AK47", "Weapon_M1911", "Weapon_SVD", "Weapon_MP5", "Weapon_Glock", "Apple", "Weapon_AWM"}
            Assert.Equal(names, From r In Saved(file) Select r("ItemName"))
            Assert.Equal(Defaults, Saved(file)(6).ItemArray.Skip(1).Select(Function(v) v.ToString()))

            ' The row typed last stays after Reload and Load, and in the next Save.
            eco.btReload.PerformClick()
            Load(eco, "TraderTest")
            Assert.Equal(names, Column(eco, "ItemName"))
            Save(eco)
            Assert.Equal(names, From r In Saved(file) Select r("ItemName"))

            ' A one-row list takes two typed rows, with a click on the existing row and an edit there
            ' between them, then a row left with Escape and one more typed row.
            eco.btReload.PerformClick()
            eco.tbItemName.Text = "Apple"
            SaveAs(eco, "TraderOne")
            eco.btReload.PerformClick()
            Load(eco, "TraderOne")
            grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells("ItemName")
            TypeRows(grid, "Weapon_SVD")
            grid.CurrentCell = grid.Rows(0).Cells("PriceBuy")
            TypeRows(grid, "99")
            grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells("ItemName")
            TypeRows(grid, "Weapon_MP5")
            grid.BeginEdit(True)
            grid.EditingControl.Text = "Weapon_"
            Press(grid, Keys.Escape)
            Press(grid, Keys.Escape)
            TypeRows(grid, "Weapon_AWM")
            Save(eco)
            Assert.Equal({"Apple", "Weapon_SVD", "Weapon_MP5", "Weapon_AWM"}, From r In Saved(OneRowFile) Select r("ItemName"))
            Assert.Equal("99", Saved(OneRowFile)(0)("PriceBuy"))
            For Each row In Saved(OneRowFile).Skip(1)
                Assert.Equal(Defaults, row.ItemArray.Skip(1).Select(Function(v) v.ToString()))
            Next

            ' A row with an empty name in the file, as Mono's grid saved rows left without a name: Load
            ' drops it, and a row typed after that is saved.
            Dim table As New DataTable("ScumUserItems")
            table.ReadXml(OneRowFile)
            table.Rows.Add({""}.Concat(Defaults).ToArray())
            table.WriteXml(OneRowFile, XmlWriteMode.WriteSchema)
            eco.btReload.PerformClick()
            Load(eco, "TraderOne")
            grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells("ItemName")
            TypeRows(grid, "Weapon_Kar98")
            Save(eco)
            Assert.Equal({"Apple", "Weapon_SVD", "Weapon_MP5", "Weapon_AWM", "Weapon_Kar98"}, From r In Saved(OneRowFile) Select r("ItemName"))
        Finally
            IO.File.Delete(file)
            IO.File.Delete(OneRowFile)
            eco.btOk.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub EcoToolsSetAllRowsOfAUserListButOnlyTheMarkOfTheMainData()
        Dim eco = OpenTraderSystem()
        Dim file = eco.sXMLPath & "\TraderTools.userxml"
        Try
            eco.btEcoTools.PerformClick()
            Dim tools = eco.OwnedForms.OfType(Of EcoToolsView)().Single()
            Assert.Equal({"btSetMark", "tbMark"}, From box In tools.Controls.OfType(Of GroupBox)() From c In box.Controls.Cast(Of Control)()
                                                  Where c.Enabled AndAlso c.Visible AndAlso TypeOf c IsNot Label Select c.Name Order By Name)
            tools.btOk.PerformClick()

            eco.tbItemName.Text = "Weapon"
            SaveAs(eco, "TraderTools")
            eco.btEcoTools.PerformClick()
            tools = eco.OwnedForms.OfType(Of EcoToolsView)().Single()
            tools.rbAll.Checked = True
            tools.tbPurchasePrice.Text = "70"
            tools.btSetPurchasePrice.PerformClick()
            tools.tbMultiplicateSellPrice.Text = "2"
            tools.btMultiplicateSellPrice.PerformClick()
            tools.btOk.PerformClick()
            Assert.Equal({"70", "70"}, Column(eco, "PriceBuy"))
            Assert.Equal({"3000", "800"}, Column(eco, "PriceSell"))
        Finally
            IO.File.Delete(file)
            eco.btOk.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub ExportJsonWritesTheFileAndHandsItToTheOpener()
        Dim OpenerLog = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "trader-opener.log")
        File.Delete(OpenerLog)
        Environment.SetEnvironmentVariable("SAM_OPENER_LOG", OpenerLog)
        Environment.SetEnvironmentVariable("PATH", Path.Combine(ScumClientFixture.Stubs, "shell") & ":" & Environment.GetEnvironmentVariable("PATH"))
        ' As stubs/start.sh makes it.
        Dim Export = Path.Combine(Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop)).FullName, "TraderExport.txt")
        Dim eco = OpenTraderSystem()
        Dim list = eco.sXMLPath & "\TraderExport.userxml"
        Try
            ' From a user list, whose grid ends in the new-row placeholder.
            eco.tbItemName.Text = "Apple"
            SaveAs(eco, "TraderExport")
            EconomyManagerTests.Answer(Of InputView)(Sub(f)
                                                         f.Input.Text = "TraderExport"
                                                         f.btOk.PerformClick()
                                                     End Sub)
            eco.btJsonExport.PerformClick()
            HostsTests.WaitFor(Function() File.Exists(OpenerLog))
            Assert.Equal({"xdg-open " & Export}, File.ReadAllLines(OpenerLog))
            Assert.Equal({"{""tradeable-code"" : ""Apple"", ""base-purchase-price"" : ""10"", ""base-sell-price"" : ""3"", ""delta-price"" : ""1.0"", ""can-be-purchased"" : ""true"", ""required-famepoints"" : ""-1""},"},
                         File.ReadAllLines(Export))
        Finally
            File.Delete(list)
            File.Delete(Export)
            eco.btOk.PerformClick()
        End Try
    End Sub
End Class
