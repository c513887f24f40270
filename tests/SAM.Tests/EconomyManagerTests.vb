Imports SAM.Views

' The economy manager as a user runs it: the main window's icon opens it on the shipped xml folder.
<Collection("UI")>
Public Class EconomyManagerTests

    Private Shared Function OpenEconomyManager() As EconomyManagerView
        My.MyProject.Forms.MainView.Show()
        My.MyProject.Forms.MainView.tsmiEconomyManager.PerformClick()
        Return Application.OpenForms.OfType(Of EconomyManagerView)().Single()
    End Function

    ' Adds main-grid rows to the user list as the user does: select them, then the add button.
    Private Shared Sub AddToUserList(eco As EconomyManagerView, ParamArray rows As Integer())
        eco.MainEcoItems.ClearSelection()
        For Each i In rows
            eco.MainEcoItems.Rows(i).Selected = True
        Next
        eco.btAddToUserList.PerformClick()
    End Sub

    ' Answers the next modal dialog of type T from within its own message loop.
    Friend Shared Sub Answer(Of T As Form)(act As Action(Of T))
        Dim tick As New Timer With {.Interval = 50}
        AddHandler tick.Tick, Sub()
                                  Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                  If f Is Nothing Then Return
                                  tick.Stop()
                                  act(f)
                              End Sub
        tick.Start()
    End Sub

    <Fact>
    Public Sub IconOpensTheShippedItemsAndCloseReturnsToTheMainWindow()
        Dim main = My.MyProject.Forms.MainView
        Dim eco = OpenEconomyManager()
        Assert.False(main.Visible)
        Assert.NotEmpty(eco.ScumDB.SAM_Items)
        Assert.Equal(eco.ScumDB.SAM_Items.Count, eco.MainEcoItems.RowCount)
        eco.btClose.PerformClick()
        Assert.True(main.Visible)
        Assert.True(eco.IsDisposed)
        Assert.False(main.EcoFormIsRuning)
    End Sub

    <Fact>
    Public Sub EachFilterControlNarrowsTheMainGrid()
        Dim eco = OpenEconomyManager()
        Try
            Dim all = eco.MainEcoItems.RowCount
            For Each SetFilter As Action In {Sub() eco.tbItemName.Text = "Weapon", Sub() eco.cmbMainTag.SelectedIndex = 0,
                                             Sub() eco.tbSubTag.Text = "Ammo", Sub() eco.cmbCanPurchased.SelectedIndex = 1,
                                             Sub() eco.tbComments.Text = "<>-", Sub() eco.cmbTrader.SelectedIndex = 1,
                                             Sub() eco.tbMark.Text = "<>-"}
                SetFilter()
                Assert.InRange(eco.MainEcoItems.RowCount, 0, all - 1)
                eco.btClear.PerformClick()
                Assert.Equal(all, eco.MainEcoItems.RowCount)
            Next
        Finally
            eco.btClose.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub UserListIsSavedReloadedAndSeenByTheJsonManager()
        Dim eco = OpenEconomyManager()
        Dim file = eco.sXMLPath & "EcoTest" & My.Settings.UserListExtension
        Try
            AddToUserList(eco, 0, 2)
            AddToUserList(eco, 2)
            Assert.Equal(2, eco.UserEcoItems.RowCount)
            Answer(Of InputView)(Sub(f)
                                     f.Input.Text = "EcoTest"
                                     f.btOk.PerformClick()
                                 End Sub)
            eco.btSave.PerformClick()
            eco.cmbUserLists.SelectedIndex = 0
            Assert.Equal(0, eco.UserEcoItems.RowCount)
            eco.cmbUserLists.SelectedItem = "EcoTest"
            Assert.Equal(2, eco.UserEcoItems.RowCount)

            eco.btOpenJsonManager.PerformClick()
            Dim json = Application.OpenForms.OfType(Of JsonManagerView)().Single()
            Assert.False(eco.Visible)
            json.cmbUserLists.SelectedItem = "EcoTest"
            Assert.Equal(2, json.UserEcoItems.RowCount)
            json.btClose.PerformClick()
            Assert.True(eco.Visible)
        Finally
            IO.File.Delete(file)
            eco.btClose.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub EachToolActionChangesOnlyTheChosenUserListRows()
        Dim eco = OpenEconomyManager()
        Try
            AddToUserList(eco, 0, 1)
            eco.btEcoTools.PerformClick()
            Assert.False(eco.btOpenJsonManager.Enabled)
            Dim tools = eco.OwnedForms.OfType(Of EconomyToolsView)().Single()
            tools.rbSelected.Checked = True
            Dim chosen = eco.UserDB.SAM_Items(1)
            Dim other = eco.UserDB.SAM_Items(0)
            For Each a In {(tools.tbFamePoints, "30", tools.btSetFamePoints, "RequiredFamePoints", "30"),
                           (tools.tbMultiplicateFamePoints, "2", tools.btMultiplicateFamePoints, "RequiredFamePoints", "60"),
                           (tools.tbMultiplicator, "3", tools.btSetMultiplicator, "Multiplication", "3"),
                           (tools.tbPurchasePrice, "70", tools.btSetPurchasePrice, "PriceBuy", "70"),
                           (tools.tbMultiplicatePurchasePrice, "2", tools.btMultiplicatePurchasePrice, "PriceBuy", "140"),
                           (tools.tbSellPrice, "40", tools.btSetSellPrice, "PriceSell", "40"),
                           (tools.tbMultiplicateSellPrice, "3", tools.btMultiplicateSellPrice, "PriceSell", "120"),
                           (tools.tbComment, "cheap", tools.btSetComment, "Comments", "cheap"),
                           (tools.tbMark, "x", tools.btSetMark, "Mark", "x")}
                eco.UserEcoItems.Rows(1).Selected = True
                a.Item1.Text = a.Item2
                a.Item3.PerformClick()
                Assert.Equal(a.Item5, chosen(a.Item4).ToString())
                Assert.NotEqual(a.Item5, other(a.Item4).ToString())
            Next
            eco.UserEcoItems.Rows(1).Selected = True
            tools.cmbPurchaseState.SelectedIndex = 1
            tools.btSetPurchaseState.PerformClick()
            Assert.Equal(tools.cmbPurchaseState.Text, chosen.CanPurchased)
            tools.btClose.PerformClick()
            Assert.True(eco.btOpenJsonManager.Enabled)
        Finally
            eco.btClose.PerformClick()
        End Try
    End Sub

    <Fact>
    Public Sub UpdateCopiesTheChosenFieldsFromTheMainDatabase()
        Dim eco = OpenEconomyManager()
        Try
            AddToUserList(eco, 0)
            Dim item = eco.UserDB.SAM_Items(0)
            Dim main = eco.ScumDB.SAM_Items.FindByID(item.ID)
            item.ItemName = "Renamed"
            item.PriceBuy = "1"
            item.PriceSell = "2"
            Answer(Of EconomyUpdateView)(Sub(f)
                                             f.cbPrice.Checked = True
                                             f.btOk.PerformClick()
                                         End Sub)
            eco.btUpdate.PerformClick()
            Assert.Equal(main.ItemName, item.ItemName)
            Assert.Equal(main.PriceBuy, item.PriceBuy)
            Assert.Equal("2", item.PriceSell)
        Finally
            eco.btClose.PerformClick()
        End Try
    End Sub
End Class
