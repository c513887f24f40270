Imports SAM.Utils

Public Class ResourceTests

    ' The language is switched as AppConfig.SetLanguage does, by the setting Tools.ResMgr reads.
    <Fact>
    Public Sub GetStrReadsTheTableOfTheLanguageSetting()
        Dim language = My.Settings.Language
        Try
            My.Settings.Language = "en"
            Assert.Matches("^Server restart in \d+ minutes?$", Tools.GetServerRestartWarning())
            My.Settings.Language = "de"
            Assert.Equal("Spieler", Tools.GetStr("Players"))
            ' EcoSystemView names its added column by this text and then looks it up as "Mark".
            Assert.Equal("Mark", Tools.GetStr("Marker"))
        Finally
            My.Settings.Language = language
        End Try
    End Sub

    <Fact>
    Public Sub MyResourcesGivesAnImageOfTheSizeInItsName()
        Assert.Equal(New Drawing.Size(22, 22), My.Resources.Resources.SAM_Abort_22x22.Size)
    End Sub
End Class
