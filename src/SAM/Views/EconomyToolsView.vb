' Provides a floating tool window that applies bulk edits to item rows of the owning
' EconomyManagerView. Edits either set a field to a fixed value (purchase state, multiplier,
' prices, fame points, comment, mark) or scale prices and fame points by a factor. Each button
' Click and each Enter KeyDown passes a string key to SetValues. SetValues walks all grid rows or
' only the selected ones, maps each to its typed UserDB row through the parent's binding source,
' and hands it to SetValueToCell, which writes the field named by the key. TextChanged handlers
' validate the inputs and toggle the matching buttons, while window position and TopMost come from
' user settings and the position is written back on close.
Imports SAM.Utils
Imports SAM.Views

Namespace SAM.Views
Public Class EconomyToolsView
#Region "Arrange controls"
    ''' <summary>
    ''' Hit-test result codes and the non-client hit-test message used by WndProc below.
    ''' </summary>
    Private Const HTCLIENT As Integer = &H1I
    Private Const HTCAPTION As Integer = &H2I
    Private Const WM_NCHITTEST As Integer = &H84I
    ''' <summary>
    ''' Lets the user drag the window by any bare part of its client area. The base handler computes
    ''' the hit-test result first, and a result of HTCLIENT is then rewritten to HTCAPTION, so
    ''' Windows treats the press as a grab of the title bar. Points over child controls are
    ''' hit-tested by those controls, so they keep working normally.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        If m.Msg = WM_NCHITTEST Then
            If m.Result = CType(HTCLIENT, IntPtr) Then m.Result = CType(HTCAPTION, IntPtr)
        End If
    End Sub

    ''' <summary>
    ''' Set in Load from Owner; every edit and the close handler reach the parent's grid, binding
    ''' source and button through it, so the form must be shown with an EconomyManagerView as its
    ''' owner.
    ''' </summary>
    Public MyParentForm As EconomyManagerView
    Public VersionNumber As String
    Public Const AppName As String = "App Name"

#End Region

#Region "Load Form"

    Private Sub BlackForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'get parent form to gain access to public values
        MyParentForm = CType(Me.Owner, EconomyManagerView)

        ' Selecting the first entry raises SelectedIndexChanged, which enables the purchase-state
        ' button if that entry's text is not empty.
        cmbPurchaseState.SelectedIndex = 0

        ' Zero in either saved coordinate is treated as no saved position, so the window keeps its
        ' default location.
        If My.MySettings.Default.EcoToolsX <> 0 And My.MySettings.Default.EcoToolsY <> 0 Then
            Me.Left = My.MySettings.Default.EcoToolsX
            Me.Top = My.MySettings.Default.EcoToolsY
        End If

        ' With the parent's first panel collapsed, the tool is cut down to marking. Inside each
        ' GroupBox placed directly on the form, the OK button, the scope radio buttons and the
        ' mark controls stay usable, the two base-price check boxes are hidden, and every other
        ' non-Label, non-GroupBox control is disabled. Controls outside a GroupBox, and anything
        ' inside a nested GroupBox, are not touched.
        If MyParentForm.MainSplitter.Panel1Collapsed = True Then
            For Each ctl As Control In Me.Controls
                ' Matching by exact type name means a control of a type derived from GroupBox or
                ' Label does not match.
                If ctl.GetType().Name = "GroupBox" Then

                    For Each btn As Control In ctl.Controls
                        If btn.GetType().Name <> "Label" And btn.GetType().Name <> "GroupBox" Then

                            ' Names are compared lower-cased, so "btOK" and "rbAll" match "btok"
                            ' and "rball".
                            Select Case btn.Name.ToString.ToLower
                                ' Empty case: these controls are left as they are.
                                Case "btok",
                                     "rball",
                                     "rbselected",
                                     "tbmark",
                                     "btsetmark"
                                Case "chbbaseispurchaseprice",
                                     "chbbaseissellprice"
                                    btn.Visible = False
                                Case Else
                                    btn.Enabled = False
                            End Select
                        End If
                    Next
                End If
            Next
            ' Highlights the mark box as the field still meant for input.
            tbMark.BackColor = Color.Wheat
        End If
        TopMost = My.MySettings.Default.AlwaysOnTop
    End Sub
#End Region

#Region "Setters"

    ''' <summary>
    ''' Applies the operation named by ParamName to every grid row when rbAll is checked, and to the
    ''' selected grid rows when rbSelected is checked. The two checks are independent; with neither
    ''' checked, no row changes, but the selection is still cleared and the grid refreshed. The
    ''' progress bar counts processed rows and is reset to 0 at the end.
    ''' </summary>
    Private Sub SetValues(ParamName As String)
        Me.ProcessProgressBar.Value = 0
        Dim currRow As UserDB.SAM_ItemsRow
        If rbAll.Checked Then

            Dim DataGridRows = MyParentForm.UserEcoItems.Rows
            Me.ProcessProgressBar.Maximum = DataGridRows.Count
            For Each Row As DataGridViewRow In DataGridRows
                Me.ProcessProgressBar.Value += 1
                Me.ProcessProgressBar.Update()
                ' Pumps pending messages so the window repaints during a long run over all rows;
                ' the selected-rows loop below only repaints the bar.
                Application.DoEvents()
                ' The grid row index is used as the position in the parent's binding source, so
                ' this relies on the grid showing bsUserDB rows in the same order; the DataRowView
                ' is then unwrapped to the typed SAM_ItemsRow.
                currRow = CType(CType(MyParentForm.bsUserDB(Row.Index), DataRowView).Row, UserDB.SAM_ItemsRow)
                SetValueToCell(currRow, ParamName)
            Next
        End If

        If rbSelected.Checked Then

            Dim DataGridRows = Me.MyParentForm.UserEcoItems.SelectedRows
            Me.ProcessProgressBar.Maximum = DataGridRows.Count
            For Each Row As DataGridViewRow In DataGridRows
                Me.ProcessProgressBar.Value += 1
                Me.ProcessProgressBar.Update()
                currRow = CType(CType(MyParentForm.bsUserDB(Row.Index), DataRowView).Row, UserDB.SAM_ItemsRow)
                SetValueToCell(currRow, ParamName)
            Next
        End If
        ' Clearing the selection means a following run with rbSelected checked finds no rows until
        ' the user selects again.
        MyParentForm.UserEcoItems.ClearSelection()
        MyParentForm.UserEcoItems.Refresh()
        Me.ProcessProgressBar.Value = 0
    End Sub
    ''' <summary>
    ''' Chooses whether the sell factor scales the current sell price or is applied to the purchase
    ''' price.
    ''' </summary>
    Private Sub MultiplicateSellPrice()
        If chbBaseIsPurchasePrice.Checked = True Then
            SetValues("MultiplicateSellPriceBasedOnPurchasePrice")
        Else
            SetValues("MultiplicateSellPrice")
        End If
    End Sub

    Private Sub SetValueToCell(CurrentRow As UserDB.SAM_ItemsRow, ParamName As String)
        Select Case ParamName
            Case "RequiredFamePoints"
                CurrentRow.RequiredFamePoints = tbFamePoints.Text
            Case "MultiplicateFamePoints"
                ' Rows whose value fails CheckPriceValue, such as 0 or -1, keep their value.
                If CheckPriceValue(CurrentRow.RequiredFamePoints) Then
                    ' Math.Round with no mode rounds halves to even: 15 points times 1.5 gives
                    ' 22.5, stored as "22"; 25 times 1.5 gives 37.5, stored as "38".
                    CurrentRow.RequiredFamePoints = Math.Round(Convert.ToDouble(CurrentRow.RequiredFamePoints) * Convert.ToDouble(tbMultiplicateFamePoints.Text), 0).ToString
                End If
            Case "PurchaseState"
                CurrentRow.CanPurchased = cmbPurchaseState.Text
            Case "Multiplicator"
                CurrentRow.Multiplication = tbMultiplicator.Text
            Case "PurchasePrice"
                CurrentRow.PriceBuy = tbPurchasePrice.Text
            Case "MultiplicatePurchasePrice"
                If CheckPriceValue(CurrentRow.PriceBuy) Then
                    ' The test runs on lower-cased text, so "G" counts too; every "g" is stripped
                    ' for the arithmetic and a single lower-case "g" is appended to the result, so
                    ' in this branch "10G" with factor 2 is stored as "20g".
                    If CurrentRow.PriceBuy.ToLower.Contains("g") Then
                        CurrentRow.PriceBuy = Math.Round(Convert.ToDouble(CurrentRow.PriceBuy.ToLower.Replace("g", "")) * Convert.ToDouble(tbMultiplicatePurchasePrice.Text), 0).ToString & "g"
                    Else
                        CurrentRow.PriceBuy = Math.Round(Convert.ToDouble(CurrentRow.PriceBuy) * Convert.ToDouble(tbMultiplicatePurchasePrice.Text), 0).ToString
                    End If
                End If
            ' Derives the purchase price from the current sell price times the purchase factor;
            ' the "g" suffix follows the sell price, and the sell price itself is unchanged.
            Case "MultiplicatePurchasePriceBasedOnSellPrice"
                If CheckPriceValue(CurrentRow.PriceSell) Then
                    If CurrentRow.PriceSell.ToLower.Contains("g") Then
                        CurrentRow.PriceBuy = Math.Round(Convert.ToDouble(CurrentRow.PriceSell.ToLower.Replace("g", "")) * Convert.ToDouble(tbMultiplicatePurchasePrice.Text), 0).ToString & "g"
                    Else
                        CurrentRow.PriceBuy = Math.Round(Convert.ToDouble(CurrentRow.PriceSell) * Convert.ToDouble(tbMultiplicatePurchasePrice.Text), 0).ToString
                    End If
                End If
            Case "SellPrice"
                CurrentRow.PriceSell = tbSellPrice.Text
            Case "MultiplicateSellPrice"
                ' CheckSellPriceValue applies only the integer and positive test, without the
                ' check on the text with "g" removed.
                If CheckSellPriceValue(CurrentRow.PriceSell) Then
                    If CurrentRow.PriceSell.ToLower.Contains("g") Then
                        CurrentRow.PriceSell = Math.Round(Convert.ToDouble(CurrentRow.PriceSell.ToLower.Replace("g", "")) * Convert.ToDouble(tbMultiplicateSellPrice.Text), 0).ToString & "g"
                    Else
                        CurrentRow.PriceSell = Math.Round(Convert.ToDouble(CurrentRow.PriceSell) * Convert.ToDouble(tbMultiplicateSellPrice.Text), 0).ToString
                    End If
                End If
            ' Mirror of the purchase case: the new sell price is the purchase price times the sell
            ' factor, so purchase 40 with factor 1.5 gives sell "60".
            Case "MultiplicateSellPriceBasedOnPurchasePrice"
                If CheckSellPriceValue(CurrentRow.PriceBuy) Then
                    If CurrentRow.PriceBuy.ToLower.Contains("g") Then
                        CurrentRow.PriceSell = Math.Round(Convert.ToDouble(CurrentRow.PriceBuy.ToLower.Replace("g", "")) * Convert.ToDouble(tbMultiplicateSellPrice.Text), 0).ToString & "g"
                    Else
                        CurrentRow.PriceSell = Math.Round(Convert.ToDouble(CurrentRow.PriceBuy) * Convert.ToDouble(tbMultiplicateSellPrice.Text), 0).ToString
                    End If
                End If
            ' Comment and Mark take the text as typed, with no validation.
            Case "Comment"
                CurrentRow.Comments = tbComment.Text
            Case "Mark"
                CurrentRow.Mark = tbMark.Text
        End Select
    End Sub

    ''' <summary>
    ''' True when Price passes Tools.IsInteger, parses to an Int32 above zero, and still passes
    ''' Tools.IsInteger after every "g" is removed. AndAlso stops at the first failing test, so
    ''' Convert.ToInt32 only runs on text that IsInteger accepted.
    ''' </summary>
    Private Function CheckPriceValue(Price As String) As Boolean
        Dim result As Boolean = (Tools.IsInteger(Price) AndAlso Convert.ToInt32(Price) > 0) AndAlso Tools.IsInteger(Price.ToLower.Replace("g", ""))
        Return result
    End Function

    ''' <summary>
    ''' Same as CheckPriceValue without the test on the text with "g" removed.
    ''' </summary>
    Private Function CheckSellPriceValue(Price As String) As Boolean
        Dim result As Boolean = (Tools.IsInteger(Price) AndAlso Convert.ToInt32(Price) > 0)
        Return result
    End Function

    ''' <summary>
    ''' The button is enabled only while the combo shows some text.
    ''' </summary>
    Private Sub cmbPurchaseState_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPurchaseState.SelectedIndexChanged
        btSetPurchaseState.Enabled = If(cmbPurchaseState.Text <> "", True, False)
    End Sub

    ''' <summary>
    ''' Text that fails Tools.IsInteger is replaced by "-1". That assignment raises TextChanged
    ''' again, and the nested call sets the button state, so this pass exits without touching it.
    ''' </summary>
    Private Sub tbMultiplicator_TextChanged(sender As Object, e As EventArgs) Handles tbMultiplicator.TextChanged
        If Tools.IsInteger(tbMultiplicator.Text) = False Then
            tbMultiplicator.Text = "-1"
            Exit Sub
        End If
        btSetMultiplicator.Enabled = If(tbMultiplicator.Text <> "", True, False)
    End Sub

    ''' <summary>
    ''' A purchase price is accepted either as an integer or as an integer once every "g" is
    ''' removed, so "25g" passes whenever "25" does; anything else becomes "-1".
    ''' </summary>
    Private Sub tbPurchasePrice_TextChanged(sender As Object, e As EventArgs) Handles tbPurchasePrice.TextChanged
        If Tools.IsInteger(tbPurchasePrice.Text) = False And Tools.IsInteger(tbPurchasePrice.Text.ToLower.Replace("g", "")) = False Then
            tbPurchasePrice.Text = "-1"
            Exit Sub
        End If
        btSetPurchasePrice.Enabled = If(tbPurchasePrice.Text <> "", True, False)
    End Sub

    ''' <summary>
    ''' Unlike the purchase price, the sell price accepts plain integers only.
    ''' </summary>
    Private Sub tbSellPrice_TextChanged(sender As Object, e As EventArgs) Handles tbSellPrice.TextChanged
        If Tools.IsInteger(tbSellPrice.Text) = False Then
            tbSellPrice.Text = "-1"
            Exit Sub
        End If
        btSetSellPrice.Enabled = If(tbSellPrice.Text <> "", True, False)
    End Sub

    ''' <summary>
    ''' Factor boxes fall back to "1" rather than "-1", so a rejected entry leaves a factor that
    ''' multiplies values by one.
    ''' </summary>
    Private Sub tbMultiplicateSellPrice_TextChanged(sender As Object, e As EventArgs) Handles tbMultiplicateSellPrice.TextChanged
        If Tools.IsDouble(tbMultiplicateSellPrice.Text) = False Then
            tbMultiplicateSellPrice.Text = "1"
            Exit Sub
        End If
        btMultiplicateSellPrice.Enabled = If(tbMultiplicateSellPrice.Text <> "", True, False)
    End Sub

    Private Sub tbMultiplicatePurchasePrice_TextChanged(sender As Object, e As EventArgs) Handles tbMultiplicatePurchasePrice.TextChanged
        If Tools.IsDouble(tbMultiplicatePurchasePrice.Text) = False Then
            tbMultiplicatePurchasePrice.Text = "1"
            Exit Sub
        End If
        btMultiplicatePurchasePrice.Enabled = If(tbMultiplicatePurchasePrice.Text <> "", True, False)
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

    ''' <summary>
    ''' Routes through MultiplicatePurchasedPrice so that chbBaseIsSellPrice picks the source price.
    ''' </summary>
    Private Sub btMultiplicatePurchasePrice_Click(sender As Object, e As EventArgs) Handles btMultiplicatePurchasePrice.Click
        MultiplicatePurchasedPrice()
    End Sub

    Private Sub btMultiplicateSellPrice_Click(sender As Object, e As EventArgs) Handles btMultiplicateSellPrice.Click
        MultiplicateSellPrice()
    End Sub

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


    ''' <summary>
    ''' Fame points follow the same integer rule and "-1" fallback as the multiplier box.
    ''' </summary>
    Private Sub tbFamePoints_TextChanged(sender As Object, e As EventArgs) Handles tbFamePoints.TextChanged
        If Tools.IsInteger(tbFamePoints.Text) = False Then
            tbFamePoints.Text = "-1"
            Exit Sub
        End If
        btSetFamePoints.Enabled = If(tbFamePoints.Text <> "", True, False)
    End Sub


    Private Sub tbMultiplicateFamePoints_TextChanged(sender As Object, e As EventArgs) Handles tbMultiplicateFamePoints.TextChanged
        If Tools.IsDouble(tbMultiplicateFamePoints.Text) = False Then
            tbMultiplicateFamePoints.Text = "1"
            Exit Sub
        End If
        btMultiplicateFamePoints.Enabled = If(tbMultiplicateFamePoints.Text <> "", True, False)
    End Sub

#End Region

#Region "Keypress"
    ''' <summary>
    ''' Enter in an input applies the same operation as its button; these handlers do not look at
    ''' that button's Enabled state.
    ''' </summary>
    Private Sub cmbPurchaseState_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPurchaseState.KeyDown
        If e.KeyCode = Keys.Enter Then
            SetValues("PurchaseState")
        End If
    End Sub

    Private Sub tbMultiplicator_KeyDown(sender As Object, e As KeyEventArgs) Handles tbMultiplicator.KeyDown
        If e.KeyCode = Keys.Enter Then
            SetValues("Multiplicator")
        End If
    End Sub

    Private Sub tbComment_KeyDown(sender As Object, e As KeyEventArgs) Handles tbComment.KeyDown
        If e.KeyCode = Keys.Enter Then
            SetValues("Comment")
        End If
    End Sub

    ''' <summary>
    ''' The mark box keeps working after Load has disabled the other inputs in collapsed mode.
    ''' </summary>
    Private Sub tbMark_KeyDown(sender As Object, e As KeyEventArgs) Handles tbMark.KeyDown
        If e.KeyCode = Keys.Enter Then
            SetValues("Mark")
        End If
    End Sub
    Private Sub tbPurchasePrice_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPurchasePrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            SetValues("PurchasePrice")
        End If
    End Sub

    Private Sub tbMultiplicatePurchasePrice_KeyDown(sender As Object, e As KeyEventArgs) Handles tbMultiplicatePurchasePrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            MultiplicatePurchasedPrice()
        End If
    End Sub
    ''' <summary>
    ''' Chooses between scaling the current purchase price and deriving it from the sell price.
    ''' </summary>
    Private Sub MultiplicatePurchasedPrice()
        If chbBaseIsSellPrice.Checked = True Then
            SetValues("MultiplicatePurchasePriceBasedOnSellPrice")
        Else
            SetValues("MultiplicatePurchasePrice")
        End If
    End Sub
    Private Sub tbSellPrice_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSellPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            SetValues("SellPrice")
        End If
    End Sub

    ''' <summary>
    ''' Same branch as MultiplicateSellPrice, written out inline.
    ''' </summary>
    Private Sub tbMultiplicateSellPrice_KeyDown(sender As Object, e As KeyEventArgs) Handles tbMultiplicateSellPrice.KeyDown
        If e.KeyCode = Keys.Enter Then
            If chbBaseIsPurchasePrice.Checked = True Then
                SetValues("MultiplicateSellPriceBasedOnPurchasePrice")
            Else
                SetValues("MultiplicateSellPrice")
            End If
        End If
    End Sub


    Private Sub tbFamePoints_KeyDown(sender As Object, e As KeyEventArgs) Handles tbFamePoints.KeyDown
        If e.KeyCode = Keys.Enter Then
            SetValues("RequiredFamePoints")
        End If
    End Sub


    Private Sub tbMultiplicateFamePoints_KeyDown(sender As Object, e As KeyEventArgs) Handles tbMultiplicateFamePoints.KeyDown
        If e.KeyCode = Keys.Enter Then
            SetValues("MultiplicateFamePoints")
        End If
    End Sub
#End Region

#Region "Close"
    ''' <summary>
    ''' Stores the window position and re-enables the parent's JSON manager button, then saves
    ''' settings before closing so that the next Load can restore the position.
    ''' </summary>
    Private Sub btClose_Click(sender As Object, e As EventArgs) Handles btClose.Click
        My.MySettings.Default.EcoToolsX = Me.Left
        My.MySettings.Default.EcoToolsY = Me.Top

        Me.MyParentForm.btOpenJsonManager.Enabled = True

        My.Settings.Save()
        Me.Close()
    End Sub

#End Region
End Class
End Namespace
