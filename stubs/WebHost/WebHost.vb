' Stand-in for the two web hosts SAM reaches that this machine lacks: the BattleMetrics API and SAM's
' update server (see README). It listens on 127.0.0.1 only and answers, in the JSON shape SAM reads:
'   GET /servers/<id>                                  data.attributes of the server with that ID
'   GET /servers?page[size]=<n>&filter[search]=<text>  data[].attributes of the first n servers whose
'                                                      name contains the text (any case)
'   GET /<any path>/<file name>                        that file from the update folder
' The servers come from a JSON data file, read again on each request; anything else is 404.
' Usage: mono WebHost.exe <port> <servers file> <update folder>
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json.Linq

Public Module WebHost
    Public Sub Main(args As String())
        Dim Listener As New HttpListener()
        Listener.Prefixes.Add($"http://127.0.0.1:{args(0)}/")
        Listener.Start()
        Do
            Dim Context = Listener.GetContext()
            Dim Query = Context.Request.QueryString
            Dim UrlPath = Context.Request.Url.AbsolutePath
            Dim Servers = JArray.Parse(File.ReadAllText(args(1)))
            Dim Body As Byte() = Nothing
            If UrlPath = "/servers" Then
                Dim Found = Servers.Where(Function(s) s("name").ToString().IndexOf(If(Query("filter[search]"), ""), StringComparison.OrdinalIgnoreCase) >= 0)
                Body = Encoding.UTF8.GetBytes(New JObject From {{"data", New JArray(Found.Take(CInt(If(Query("page[size]"), "10"))).Select(AddressOf Entry))}}.ToString())
            ElseIf UrlPath.StartsWith("/servers/") Then
                Dim Server = Servers.FirstOrDefault(Function(s) s("id").ToString() = UrlPath.Substring("/servers/".Length))
                If Server IsNot Nothing Then Body = Encoding.UTF8.GetBytes(New JObject From {{"data", Entry(Server)}}.ToString())
            ElseIf File.Exists(Path.Combine(args(2), Path.GetFileName(UrlPath))) Then
                Body = File.ReadAllBytes(Path.Combine(args(2), Path.GetFileName(UrlPath)))
            End If
            Console.WriteLine($"{Context.Request.HttpMethod} {Context.Request.RawUrl} -> {If(Body Is Nothing, 404, 200)}")
            If Body Is Nothing Then
                Context.Response.StatusCode = 404
            Else
                Context.Response.OutputStream.Write(Body, 0, Body.Length)
            End If
            Context.Response.Close()
        Loop
    End Sub

    ' One server as the API lists it: its attributes, which also hold the ID SAM reads.
    Private Function Entry(Server As JToken) As JObject
        Return New JObject From {{"type", "server"}, {"id", Server("id")}, {"attributes", Server}}
    End Function
End Module
