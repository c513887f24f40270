Imports SAM.Views

<Collection("UI")>
Public Class ViewsTests

    ' Under the UI culture de-DE (set from Language "de") a view reads its texts from the German
    ' satellite and its places and combo items from the neutral resources.
    <Fact>
    Public Sub EcoToolsViewOpensInGerman()
        Dim culture = Threading.Thread.CurrentThread.CurrentUICulture
        Try
            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("de-DE")
            Using view As New EcoToolsView()
                Assert.Equal("Kaufbar:", view.Label4.Text)
                Assert.Equal(New Drawing.Point(250, 20), view.btSetPurchaseState.Location)
                Assert.Equal({"true", "false", "default"}, view.cmbPurchaseState.Items.Cast(Of String)())
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentUICulture = culture
        End Try
    End Sub
End Class
