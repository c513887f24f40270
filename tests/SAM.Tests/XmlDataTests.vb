Imports SAM
Imports SAM.Models

Public Class XmlDataTests

    ' The shipped xml folder is the one MainView's load checks; its typed files load in the JSON
    ' manager's order, and ScumDB's keys refuse an item whose main tag or trader is missing.
    <Fact>
    Public Sub ShippedTypedFilesLoadThroughScumDB()
        Dim config As New AppConfig()
        Dim db As New ScumDB()
        For Each table In {db.SAM_MainTags.TableName, db.SAM_Traders.TableName, db.SAM_Items.TableName}
            db.ReadXml(Path.Combine(config.XMLPath, table & ".xml"))
        Next
        Assert.True(config.IsValid)
        Assert.NotEmpty(db.SAM_Items)
    End Sub
End Class
