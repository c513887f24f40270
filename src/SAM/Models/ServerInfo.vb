' Fetches one server's status from the BattleMetrics servers endpoint and writes a one-line
' summary to a label supplied by the caller. Placeholder text is shown when the server ID is
' missing or not an integer. A localized network-error text is shown when the request or parsing
' fails. The label is updated through Invoke, so LoadServerStats can run on a background thread,
' provided the label's handle already exists.
Imports System.IO
Imports System.Net
Imports SAM.Utils
Namespace SAM.Models
Public Class ServerInfo

    Public Sub New(ByVal ServerID As String, ByRef InfoLabel As Windows.Forms.Label)
        Me.ScumServerID = ServerID
        Me.MyLabel = InfoLabel
    End Sub

    Private Property MyLabel As Windows.Forms.Label
    Public Property ScumServerID As String
    Public Property InfoText As String
    Public Property ServerTime As String

    Public Sub LoadServerStats()
        ' These defaults are what the label shows if no request is made or the response body is
        ' empty.
        Me.InfoText = "000/000 | Rank: 000"
        Me.ServerTime = "??:??"
        Try
            If Me.ScumServerID <> "" And Tools.IsInteger(Me.ScumServerID) Then
                Dim MyUri = My.Settings.BattleMetricsUrl & "servers/" & Me.ScumServerID
                Dim token = ""
                Dim Request As HttpWebRequest = WebRequest.Create(MyUri)
                Request.Headers.Add("token", token)

                Using Response As HttpWebResponse = Request.GetResponse()
                    Using ReaderObject As New StreamReader(Response.GetResponseStream)
                        Dim JSONString As String = ReaderObject.ReadToEnd
                        If JSONString <> "" Then
                            Dim ServerData = New BattleMetricInfos(JSONString)
                            Me.InfoText = $"{ServerData.PlayerCount}/{ServerData.MaxPlayers} | {Tools.GetStr("Rank")} {ServerData.ServerRank}   {Tools.GetStr("Time")}{ServerData.ServerTime}".Trim()
                            ' Any status other than "online" replaces the player and rank summary
                            ' with the bare status.
                            If ServerData.ServerStatus <> "online" Then
                                Me.InfoText = $"Server: {ServerData.ServerStatus}"
                            End If
                        End If
                    End Using
                End Using
            End If
        Catch ex As Exception
            Log.WriteLog(ex)
            Me.InfoText = Tools.GetStr("NetworkError")
        End Try
        ' Invoke marshals the text assignment onto the label's UI thread; setting Text directly
        ' from a worker thread is not allowed in Windows Forms.
        Me.MyLabel.Invoke(New MethodInvoker(Sub()
                                                Me.MyLabel.Text = Me.InfoText
                                            End Sub))
    End Sub

End Class
End Namespace
