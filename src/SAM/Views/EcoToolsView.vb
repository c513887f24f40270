' Provides a small tool window that applies bulk edits to the owning EcoSystemView's item grid,
' dgvScumItems. Each Set or Multiply button passes a parameter name to SetValues, which walks all
' rows or only the selected ones and hands each to SetValueToCell; there the name picks the target
' column and whether a text box value is copied in or an existing integer cell is multiplied. Text
' boxes validate themselves on every change and enable their buttons. Load must run first, because
' it captures the owner that every edit goes through and restores the window position that OK
' saves.
Namespace SAM.Views
Public Class EcoToolsView
    Private Const HTCLIENT As Integer = &H1
    Private Const HTCAPTION As Integer = &H2
    Private Const WM_NCHITTEST As Integer = &H84
    Public MyParentForm As EcoSystemView
    Public VersionNumber As String
    Public Const AppName As String = "App Name"

    ''' <summary>
    ''' After the default hit-test, a point reported as client area is re-reported as caption, so
    ''' the window can be dragged by clicking anywhere on its empty body.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
        If m.Msg = WM_NCHITTEST AndAlso m.Result = HTCLIENT Then
            m.Result = HTCAPTION
        End If
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub BlackForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Owner must be an EcoSystemView; the read-only check below and every grid edit go through
        ' this reference.
        MyParentForm = Owner
        ' Setting the index raises SelectedIndexChanged, which enables the purchase-state button
        ' if the first entry has text.
        cmbPurchaseState.SelectedIndex = 0
        ' A stored 0 on either axis counts as no saved position, so both coordinates must be
        ' non-zero before the position saved by OK is restored.
        If My.Settings.EcoToolsX <> 0 And My.Settings.EcoToolsY <> 0 Then
            Left = My.Settings.EcoToolsX
            Top = My.Settings.EcoToolsY
        End If

        With MyParentForm
            ' The parent's red view label (its main data) turns this window read-only. Only controls
            ' placed directly inside a group box are reached by this loop.
            If .lblCurrentView.ForeColor = Color.Red Then

                For Each GroupBox As System.Windows.Forms.GroupBox In Me.Controls.OfType(Of System.Windows.Forms.GroupBox)()
                    For Each ct As Control In GroupBox.Controls
                        ' Type names are compared exactly, so only plain Label and GroupBox
                        ' controls are skipped, not subclasses of them.
                        If ct.GetType().Name <> "Label" And ct.GetType().Name <> "GroupBox" Then

                            Select Case ct.Name.ToString().ToLower()
                                ' These controls are left untouched, so in read-only mode the
                                ' window can still be closed and marks can still be set on all or
                                ' selected rows.
                                Case "btok",
                                     "rball",
                                     "rbselected",
                                     "tbmark",
                                     "btsetmark"
                                ' The base-price checkboxes are hidden rather than disabled.
                                Case "chbbaseispurchaseprice", "chbbaseissellprice"
                                    ct.Visible = False
                                Case Else
                                    ct.Enabled = False
                            End Select

                        End If
                    Next
                Next
                ' The mark box stays editable in read-only mode and is tinted to stand out.
                tbMark.BackColor = Color.Wheat
            End If


        End With
    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        ' Stores the current position for the next Load to restore.
        My.Settings.EcoToolsX = Left
        My.Settings.EcoToolsY = Top
        My.Settings.Save()
        Close()
    End Sub

    Private Sub cmbPurchaseState_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPurchaseState.SelectedIndexChanged
        btSetPurchaseState.Enabled = cmbPurchaseState.Text <> ""
    End Sub

    Private Sub tbMultiplicator_TextChanged(sender As Object, e As EventArgs) Handles tbMultiplicator.TextChanged
        ' Text that IsInteger rejects is replaced by -1, which raises TextChanged again; excluding
        ' -1 from the reset lets that re-entry stop whatever IsInteger says about -1.
        If Not Utils.Tools.IsInteger(tbMultiplicator.Text) And tbMultiplicator.Text <> "-1" Then
            tbMultiplicator.Text = "-1"
            Exit Sub
        End If

        btSetMultiplicator.Enabled = tbMultiplicator.Text <> ""
    End Sub

    Private Sub tbPurchasePrice_TextChanged(sender As Object, e As EventArgs) Handles tbPurchasePrice.TextChanged

        If Not Utils.Tools.IsInteger(tbPurchasePrice.Text) And tbPurchasePrice.Text <> "-1" Then
            tbPurchasePrice.Text = "-1"
            Exit Sub
        End If

        btSetPurchasePrice.Enabled = tbPurchasePrice.Text <> ""
    End Sub

    Private Sub tbSellPrice_TextChanged(sender As Object, e As EventArgs) Handles tbSellPrice.TextChanged

        If Not Utils.Tools.IsInteger(tbSellPrice.Text) And tbSellPrice.Text <> "-1" Then
            tbSellPrice.Text = "-1"
            Exit Sub
        End If

        btSetSellPrice.Enabled = tbSellPrice.Text <> ""
    End Sub

    Private Sub tbMultiplicateSellPrice_TextChanged(sender As Object, e As EventArgs) Handles tbMultiplicateSellPrice.TextChanged

        ' Unlike the value boxes, a rejected factor falls back to 1, and the reset re-enters this
        ' handler, so it only settles because IsInteger accepts 1.
        If Not Utils.Tools.IsInteger(tbMultiplicateSellPrice.Text) Then
            tbMultiplicateSellPrice.Text = "1"
            Exit Sub
        End If

        btMultiplicateSellPrice.Enabled = tbMultiplicateSellPrice.Text <> ""
    End Sub

    Private Sub tbMultiplicatePurchasePrice_TextChanged(sender As Object, e As EventArgs) Handles tbMultiplicatePurchasePrice.TextChanged

        If Not Utils.Tools.IsInteger(tbMultiplicatePurchasePrice.Text) Then
            tbMultiplicatePurchasePrice.Text = "1"
            Exit Sub
        End If

        btMultiplicatePurchasePrice.Enabled = tbMultiplicatePurchasePrice.Text <> ""
    End Sub

    Private Sub btSetPurchaseState_Click(sender As Object, e As EventArgs) Handles btSetPurchaseState.Click
        SetValues("PurchaseState")
    End Sub

    Private Sub btSetMultiplicator_Click(sender As Object, e As EventArgs) Handles btSetMultiplicator.Click
        SetValues("Multiplicator")
    End Sub

    Private Sub btSetPurchasePrice_Click(sender As Object, e As EventArgs) Handles btSetPurchasePrice.Click
        SetValues("PurchasePrice")
    End Sub

    Private Sub btSetSellPrice_Click(sender As Object, e As EventArgs) Handles btSetSellPrice.Click
        SetValues("SellPrice")
    End Sub

    Private Sub btMultiplicatePurchasePrice_Click(sender As Object, e As EventArgs) Handles btMultiplicatePurchasePrice.Click
        ' The checkbox chooses the source column: checked multiplies the sell price into the
        ' purchase price, unchecked scales the purchase price in place.
        If chbBaseIsSellPrice.Checked Then
            SetValues("MultiplicatePurchasePriceBasedOnSellPrice")
        Else
            SetValues("MultiplicatePurchasePrice")
        End If

    End Sub

    Private Sub btMultiplicateSellPrice_Click(sender As Object, e As EventArgs) Handles btMultiplicateSellPrice.Click
        If chbBaseIsPurchasePrice.Checked Then
            SetValues("MultiplicateSellPriceBasedOnPurchasePrice")
        Else
            SetValues("MultiplicateSellPrice")
        End If
    End Sub

    ''' <summary>
    ''' rbAll applies the edit to every grid row, rbSelected only to selected rows; if neither is
    ''' checked nothing changes.
    ''' </summary>
    Private Sub SetValues(ParamName As String)
        If rbAll.Checked Then
            Dim GridViewRows As DataGridViewRowCollection = MyParentForm.dgvScumItems.Rows
            For Each GridViewRow As DataGridViewRow In GridViewRows
                SetValueToCell(GridViewRow, ParamName)
            Next
        End If

        If rbSelected.Checked Then
            Dim SelectedRows As DataGridViewSelectedRowCollection = MyParentForm.dgvScumItems.SelectedRows
            For Each SelectedRow As DataGridViewRow In SelectedRows
                SetValueToCell(SelectedRow, ParamName)
            Next
        End If

        ' The selection is cleared after every apply, so a later selected-rows edit needs a fresh
        ' selection.
        MyParentForm.dgvScumItems.ClearSelection()
        MyParentForm.dgvScumItems.Refresh()
    End Sub

    Private Sub SetValueToCell(CurrentRow As DataGridViewRow, ParamName As String)
        ' And binds tighter than Or, so in selected mode only rows that are still selected
        ' qualify; rows whose first cell is empty are always skipped.
        If Convert.ToString(CurrentRow.Cells(0).Value) <> "" AndAlso (rbAll.Checked Or rbSelected.Checked And CurrentRow.Selected) Then
            Select Case ParamName
                Case "RequiredFamePoints"
                    CurrentRow.Cells("RequiredFamePoints").Value = tbFamePoints.Text
                Case "MultiplicateFamePoints"
                    ' Cells holding -1 or a non-integer are left alone; for example 120 points
                    ' times 3 becomes 360.
                    If CheckPriceValue(CurrentRow.Cells("RequiredFamePoints").Value.ToString) Then
                        CurrentRow.Cells("RequiredFamePoints").Value = Math.Round(CLng(CurrentRow.Cells("RequiredFamePoints").Value) * CDbl(tbMultiplicateFamePoints.Text), 0)
                    End If
                Case "PurchaseState"
                    CurrentRow.Cells("CanPurchased").Value = cmbPurchaseState.Text
                Case "Multiplicator"
                    CurrentRow.Cells("Multiplication").Value = tbMultiplicator.Text
                Case "PurchasePrice"
                    CurrentRow.Cells("PriceBuy").Value = tbPurchasePrice.Text
                Case "MultiplicatePurchasePrice"
                    If CheckPriceValue(CurrentRow.Cells("PriceBuy").Value.ToString) Then
                        ' The cell is read as Long, multiplied by the factor as Double and rounded
                        ' to a whole number, so PriceBuy 150 with factor 2 becomes 300.
                        CurrentRow.Cells("PriceBuy").Value = Math.Round(CLng(CurrentRow.Cells("PriceBuy").Value) * CDbl(tbMultiplicatePurchasePrice.Text), 0)
                    End If
                Case "MultiplicatePurchasePriceBasedOnSellPrice"
                    If CheckPriceValue(CurrentRow.Cells("PriceSell").Value.ToString) Then
                        ' Reads PriceSell but writes PriceBuy; PriceSell 200 with factor 3 sets
                        ' PriceBuy to 600, and a -1 sell price leaves PriceBuy unchanged.
                        CurrentRow.Cells("PriceBuy").Value = Math.Round(CLng(CurrentRow.Cells("PriceSell").Value) * CDbl(tbMultiplicatePurchasePrice.Text), 0)
                    End If
                Case "SellPrice"
                    CurrentRow.Cells("PriceSell").Value = tbSellPrice.Text
                Case "MultiplicateSellPrice"
                    If CheckPriceValue(CurrentRow.Cells("PriceSell").Value.ToString) Then
                        CurrentRow.Cells("PriceSell").Value = Math.Round(CLng(CurrentRow.Cells("PriceSell").Value) * CDbl(tbMultiplicateSellPrice.Text), 0)
                    End If
                Case "MultiplicateSellPriceBasedOnPurchasePrice"
                    If CheckPriceValue(CurrentRow.Cells("PriceBuy").Value.ToString) Then
                        ' Mirror of the purchase case: PriceBuy 50 with factor 4 sets PriceSell to
                        ' 200.
                        CurrentRow.Cells("PriceSell").Value = Math.Round(CLng(CurrentRow.Cells("PriceBuy").Value) * CDbl(tbMultiplicateSellPrice.Text), 0)
                    End If
                Case "Comment"
                    CurrentRow.Cells("Comments").Value = tbComment.Text
                Case "Mark"
                    CurrentRow.Cells("Mark").Value = tbMark.Text
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Gates every multiply case: -1 marks a cell with no value, so it is refused, and any other
    ''' text must pass IsInteger before CLng is applied.
    ''' </summary>
    Private Function CheckPriceValue(Price As String) As Boolean
        If Price = "-1" Then
            Return False
        End If

        If Utils.Tools.IsInteger(Price) Then
            Return True
        End If

        Return False
    End Function

    Private Sub btSetComment_Click(sender As Object, e As EventArgs) Handles btSetComment.Click
        SetValues("Comment")
    End Sub

    Private Sub btSetMark_Click(sender As Object, e As EventArgs) Handles btSetMark.Click
        SetValues("Mark")
    End Sub

    Private Sub btSetFamePoints_Click(sender As Object, e As EventArgs) Handles btSetFamePoints.Click
        SetValues("RequiredFamePoints")
    End Sub

    Private Sub btMultiplicateFamePoints_Click(sender As Object, e As EventArgs) Handles btMultiplicateFamePoints.Click
        SetValues("MultiplicateFamePoints")

    End Sub

    Private Sub tbFamePoints_TextChanged(sender As Object, e As EventArgs) Handles tbFamePoints.TextChanged
        ' Same rule as the price boxes: rejected text becomes -1, and the -1 exclusion stops the
        ' re-raised TextChanged from repeating.
        If Not Utils.Tools.IsInteger(tbFamePoints.Text) And tbFamePoints.Text <> "-1" Then
            tbFamePoints.Text = "-1"
            Exit Sub
        End If

        btSetFamePoints.Enabled = tbFamePoints.Text <> ""
    End Sub

    Private Sub tbMultiplicateFamePoints_TextChanged(sender As Object, e As EventArgs) Handles tbMultiplicateFamePoints.TextChanged
        ' A rejected fame factor falls back to 1, matching the price multipliers.
        If Not Utils.Tools.IsInteger(tbMultiplicateFamePoints.Text) Then
            tbMultiplicateFamePoints.Text = "1"
            Exit Sub
        End If

        btMultiplicateFamePoints.Enabled = tbMultiplicateFamePoints.Text <> ""
    End Sub
End Class

End Namespace
