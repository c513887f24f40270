' Searches the BattleMetrics server list for SCUM by user text and turns the JSON reply into one
' display line per server. GetServerListByUserSearch builds the URL from the BattleMetricsUrl
' setting, reads the whole response and hands it to LoadInfos. Any failure is logged and a message
' box is shown instead. After a load, ServerList holds the lines. ServerID, ServerName, ServerIP
' and ServerRank keep the values of the last server in the data array.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net
Imports System.IO
Imports SAM.Views
Imports SAM.Utils

Namespace SAM.Models
Public Class ScumServer

    Public Sub New()

    End Sub

    Public Sub New(sValue As String)
        LoadInfos(sValue)
    End Sub

    Private Sub LoadInfos(sValue As String)
        Dim tmp_list As New List(Of String)
        ' Text without a comma is treated as having no results and yields an empty list.
        If sValue.Contains(",") Then
            Dim tmp_value = sValue
            Dim Obj As JObject = JObject.Parse(tmp_value)

            'get Server Info
            Dim SearchResult As JToken = Obj.SelectToken("data")
            If SearchResult.Count > 0 Then
                For a As Integer = 0 To SearchResult.Count - 1
                    Obj = JObject.Parse(SearchResult(a).ToString)
                    Me.ServerID = Obj.SelectToken("attributes").SelectToken("id").ToString
                    Me.ServerName = Obj.SelectToken("attributes").SelectToken("name").ToString
                    Me.ServerIP = Obj.SelectToken("attributes").SelectToken("ip").ToString
                    Me.ServerRank = Obj.SelectToken("attributes").SelectToken("rank").ToString
                    ' Each line reads "id | name | Rank:rank | IP:address", built from the
                    ' properties just overwritten for this server.
                    tmp_list.Add(ServerID & " | " & ServerName & " | Rank:" & ServerRank & " | IP:" & ServerIP)
                Next
            End If
        End If

        ' The list is replaced only when parsing gets this far. A parse error propagates, and when
        ' called from GetServerListByUserSearch it is caught there, so the previous list stays.
        Me.ServerList = tmp_list
    End Sub

    Sub GetServerListByUserSearch(search_value As String)
        ' Asks for up to 100 servers per page, filtered to the game scum and to the given search
        ' text.
        Dim ReqPath As String = $"{My.Settings.BattleMetricsUrl}servers?filter[game]=scum&page[size]=100&filter[search]={search_value}"
        Dim myToken As String = ""
        Dim wRq As HttpWebRequest = WebRequest.Create(ReqPath)
        wRq.Headers.Add("token", myToken)
        Try
            Using WebResp As HttpWebResponse = wRq.GetResponse
                Using WResp_Stream As StreamReader = New StreamReader(WebResp.GetResponseStream)
                    Dim sValue = WResp_Stream.ReadToEnd

                    LoadInfos(sValue)
                End Using
            End Using
        Catch ThrownException As Exception
            Utils.Log.WriteLog(ThrownException)
            Dim tmp_msg_box = New MsgBoxView(Tools.GetStr("BattlemetricError"))
        End Try

    End Sub

    Public Property ServerRank As String
    Public Property ServerList As List(Of String)
    Public Property ServerID As String
    Public Property ServerIP As String
    Public Property ServerName As String
End Class
End Namespace
