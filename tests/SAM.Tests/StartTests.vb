Imports SAM.Models

' WinForms tests share one UI thread of the program, so they run one after another.
<Collection("UI")>
Public Class StartTests

    <Fact>
    Public Sub StartBuildsMainWindowWithAppTitle()
        Dim main = My.MyProject.Forms.MainView
        main.Show()
        Assert.Equal(New AppConfig().AppTitle, main.Text)
        Assert.StartsWith("Scum Admin Manager ", main.Text)
    End Sub
End Class
