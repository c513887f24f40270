Imports Newtonsoft.Json.Linq
Imports SAM.Views

' The JSON manager as the user opens it from the main window, on a JSON file of its own.
<Collection("UI")>
Public Class JoinsTests

    <Fact>
    Public Sub DeletedItemIsGoneFromTheWrittenJsonWithItsEmptyLastTrader()
        Dim Folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "sam-joins")).FullName
        Dim Json = Path.Combine(Folder, "EconomyOverride.json")
        File.WriteAllText(Json, "{""economy-override"":{""traders"":{""A_0_Armory"":[{""tradeable-code"":""Apple"",""required-famepoints"":""-1""}," &
                                "{""tradeable-code"":""Pear"",""required-famepoints"":""-1""}],""B_4_GeneralGoods"":[]}}}")
        My.Settings.JsonFilePath = Json
        My.MyProject.Forms.MainView.Show()
        My.MyProject.Forms.MainView.tsmiJsonManager.PerformClick()
        Dim Manager = Application.OpenForms.OfType(Of JsonManagerView)().Single()
        Manager.tvJsonTree.SelectedNode = Manager.tvJsonTree.Nodes(0).Nodes(0).Nodes(0).Nodes(0)
        Manager.tsmiDeleteNode.PerformClick()
        Manager.btWriteJson.PerformClick()
        Manager.btClose.PerformClick()
        Dim Written = File.ReadAllText(Json)
        Dim BackupKept = File.Exists(Path.Combine(Folder, Date.Today.ToString("yyMMdd") & "_EconomyOverride.json"))
        Directory.Delete(Folder, True)
        Assert.True(BackupKept)
        Dim Traders = JObject.Parse(Written)("economy-override")("traders")
        Assert.Equal({"Pear"}, Traders("A_0_Armory").Select(Function(i) i("tradeable-code").ToString()))
        Assert.Empty(Traders("B_4_GeneralGoods"))
    End Sub
End Class
