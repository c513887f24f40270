' Parses a server JSON document into five display strings: rank, players, maxPlayers and status
' from data.attributes, and time from its details object. Parsing runs once, from the constructor.
' If the text is not valid JSON or any path is missing, the error is logged and all five
' properties become "?".
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports SAM.Utils

Namespace SAM.Models
Public Class BattleMetricInfos
    Public Sub New(sValue As String)
        LoadInfos(sValue)

    End Sub

    Private Sub LoadInfos(sValue As String)
        Try
            Dim tmp_value = sValue
            Dim Obj As JObject = JObject.Parse(tmp_value)
            ' A missing token makes SelectToken return Nothing, so ToString throws. The Catch then
            ' overwrites all five values, including ones already assigned above.
            Me.ServerRank = Obj.SelectToken("data").SelectToken("attributes").SelectToken("rank").ToString
            Me.PlayerCount = Obj.SelectToken("data").SelectToken("attributes").SelectToken("players").ToString
            Me.MaxPlayers = Obj.SelectToken("data").SelectToken("attributes").SelectToken("maxPlayers").ToString
            Me.ServerStatus = Obj.SelectToken("data").SelectToken("attributes").SelectToken("status").ToString
            Me.ServerTime = Obj.SelectToken("data").SelectToken("attributes").SelectToken("details").SelectToken("time").ToString
        Catch ex As Exception
            Utils.Log.WriteLog(ex)
            Me.MaxPlayers = "?"
            Me.PlayerCount = "?"
            Me.ServerRank = "?"
            Me.ServerStatus = "?"
            Me.ServerTime = "?"
        End Try
    End Sub

    Public Property ServerStatus As String
    Public Property MaxPlayers As String
    Public Property PlayerCount As String
    Public Property ServerRank As String
    Public Property ServerTime As String
End Class
End Namespace
