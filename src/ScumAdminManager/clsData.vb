' Parses text output from game-server admin commands, and JSON from the BattleMetrics web API,
' into simple data objects: command definitions, players, squads, vehicles, flags and server
' summaries. Player and SquadMember lines are taken apart by splitting on fixed labels. Squad
' collects SquadMember objects keyed by trimmed Steam name, and PlayerInfo merges an online Player
' with its SquadMember and with the Squad looked up in a collection keyed "Name (SquadID: id)".
' ScumServerInfos fetches server status over HTTP, passes the JSON to BattleMetricInfos and writes
' the summary into a label on the UI thread. UserConfig stores application settings as JSON and
' migrates a legacy key=value file once. Option Compare Text makes InStr and string =/<>
' comparisons case-insensitive throughout the file.
Option Compare Text

Imports System.IO
Imports System.Net

Namespace ScumAdminManager
''' <summary>
''' Serves only as a container for the nested types below; it has no members of its own.
''' </summary>
Public Class clsData

    ''' <summary>
    ''' Holds one command definition parsed from a text entry of the form name,parameterType, where
    ''' parameterType may hold two values joined by a pipe.
    ''' </summary>
    Public Class Command
        Private _Command As String
        Private _ParameterType As String
        Private _Parameters As New Collection

        ''' <summary>
        ''' For example, "Teleport,Player|Location" gives Command "Teleport", ParameterType
        ''' "Player|Location" and Parameters ("Player", "Location"); "Teleport,Player" gives
        ''' Parameters ("Player").
        ''' </summary>
        Public Sub New(sCommandInfos As String)

            If InStr(sCommandInfos, ",") Then
                ' Only the first two comma-separated fields are used, so any text after a second
                ' comma is ignored.
                Command = Split(sCommandInfos, ",")(0)
                ParameterType = Split(sCommandInfos, ",")(1)

                'Parameters holen, wenn vorhanden
                If InStr(sCommandInfos, "|") Then
                    ' Collection indexes start at 1, so Parameters(1) is the sub value and
                    ' Parameters(2) the category; anything after a second pipe is dropped.
                    Parameters.Add(Split(ParameterType, "|")(0)) 'SUB
                    Parameters.Add(Split(ParameterType, "|")(1)) 'CATEGORY
                Else
                    Parameters.Add(ParameterType)
                End If

            Else
                ' Without a comma the whole entry is the command name, and ParameterType and the
                ' single Parameters entry both become "none", so callers can always read
                ' Parameters(1).
                Command = sCommandInfos
                ParameterType = "none"
                Parameters.Add(ParameterType)
            End If

        End Sub

        Public Property Parameters() As Collection
            Get
                Return _Parameters
            End Get
            Set(ByVal Value As Collection)
                _Parameters = Value
            End Set
        End Property

        Public Property Command As String
            Get
                Return _Command
            End Get
            Set(ByVal value As String)
                _Command = value
            End Set
        End Property

        Public Property ParameterType As String
            Get
                Return _ParameterType
            End Get
            Set(ByVal value As String)
                _ParameterType = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Read-only view of one player that merges live data from a Player with squad data from a
    ''' SquadMember and its Squad; it works for online players without a squad and for squad members
    ''' who are offline.
    ''' </summary>
    Public Class PlayerInfo
        Private _SteamID As String
        Private _SteamName As String
        Private _CharName As String
        Private _FamePoints As String
        Private _SquadRank As String
        Private _SquadName As String
        Private _SquadID As String
        Private _MemberCount As String
        Private _BankAccountAmount As String
        Private _FakeName As String
        Private _GoldAmount As String
        Private _Members As New Collection

        ''' <summary>
        ''' The squad is looked up in colSquads by the key Squad &amp; " (SquadID: " &amp; SquadID
        ''' &amp; ")", for example "Wolves (SquadID: 12)", so colSquads must have been filled with
        ''' that exact key (compared without regard to case) or the indexer raises an error. Either
        ''' argument may be Nothing, but not both if Steam and character data are wanted.
        ''' </summary>
        Public Sub New(clPlayer As Player, clSquadMember As SquadMember, colSquads As Collection)
            If Not clSquadMember Is Nothing Then
                'Member ist in einem Squad enthalten
                Dim mySquad As Squad = colSquads(clSquadMember.Squad & " (SquadID: " & clSquadMember.SquadID & ")")
                SquadID = mySquad.SquadID
                MemberCount = mySquad.Members.Count.ToString()
                ' Members refers to the same Collection object as the squad, so members added to
                ' the squad later also appear here.
                Members = mySquad.Members
                SquadName = clSquadMember.Squad
                SquadRank = clSquadMember.SquadRank
                'Member ist offline und wird hier komplett angelegt.
                If clPlayer Is Nothing Then
                    ' Steam and character data come from the squad roster only when no Player is
                    ' given; FamePoints then carries a text marker instead of a number, and the
                    ' bank, gold and fake-name fields stay Nothing.
                    SteamID = clSquadMember.SteamID
                    SteamName = clSquadMember.SteamName
                    CharName = clSquadMember.CharName
                    FamePoints = "Player not online!"
                End If
            Else
                'Player ist nicht Mitglied eines Squads
                SquadID = ""
                ' With no squad member, Members remains the empty Collection created by the field
                ' initializer, and SquadName carries a display marker.
                SquadRank = ""
                SquadName = "Single Player!"
                MemberCount = ""
            End If


            ' This block runs after the squad block, so for an online player the live Player
            ' values replace any roster values.
            If Not clPlayer Is Nothing Then
                SteamID = clPlayer.SteamID
                SteamName = clPlayer.SteamName
                CharName = clPlayer.CharName
                FamePoints = clPlayer.FamePoints
                BankAccountAmount = clPlayer.BankAccountAmount
                GoldAmount = clPlayer.GoldAmount
                FakeName = clPlayer.FakeName
            End If

        End Sub


        Public Property FakeName As String
            Get
                Return _FakeName
            End Get
            Set(value As String)
                _FakeName = value
            End Set
        End Property

        Public Property GoldAmount As String
            Get
                Return _GoldAmount
            End Get
            Private Set(value As String)
                _GoldAmount = value
            End Set
        End Property

        Public Property BankAccountAmount As String
            Get
                Return _BankAccountAmount
            End Get
            Private Set(value As String)
                _BankAccountAmount = value
            End Set
        End Property

        Public Property Members As Collection
            Get
                Return _Members
            End Get
            Private Set(value As Collection)
                _Members = value
            End Set
        End Property

        Public Property MemberCount As String
            Get
                Return _MemberCount
            End Get
            Set(ByVal value As String)
                _MemberCount = value
            End Set
        End Property

        Public Property SquadID As String
            Get
                Return _SquadID
            End Get
            Set(ByVal value As String)
                _SquadID = value
            End Set
        End Property

        Public Property SteamID As String
            Get
                Return _SteamID
            End Get
            Private Set(ByVal value As String)
                _SteamID = value
            End Set
        End Property

        Public Property SteamName As String
            Get
                Return _SteamName
            End Get
            Private Set(ByVal value As String)
                _SteamName = value
            End Set
        End Property

        Public Property CharName As String
            Get
                Return _CharName
            End Get
            Private Set(ByVal value As String)
                _CharName = value
            End Set
        End Property

        Public Property FamePoints As String
            Get
                Return _FamePoints
            End Get
            Private Set(ByVal value As String)
                _FamePoints = value
            End Set
        End Property

        Public Property SquadName As String
            Get
                Return _SquadName
            End Get
            Private Set(ByVal value As String)
                ' Trimmed because the squad and rank text arrives from split command output that
                ' can carry padding spaces.
                _SquadName = Trim(value)
            End Set
        End Property

        Public Property SquadRank As String
            Get
                Return _SquadRank
            End Get
            Private Set(ByVal value As String)
                _SquadRank = Trim(value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' One online player parsed from a single pipe-separated line of the player list.
    ''' </summary>
    Public Class Player

        Private _SteamID As String
        Private _SteamName As String
        Private _CharName As String
        Private _FamePoints As String
        Private _MemberCount As String
        Private _BankAccountAmount As String
        Private _FakeName As String
        Private _GoldAmount As String
        Private _FullPlayerBaseInfos As String

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Expected field order after splitting on "|": "N. CharName", "Steam: Name (ID)", "Fame:
        ''' x", "Account balance: x", "Gold balance: x", then the fake name. For example, "1. Bob |
        ''' Steam: Bobby (7656) | Fame: 10 | Account balance: 500 | Gold balance: 3 | Ghost" gives
        ''' CharName "Bob", SteamName "Bobby", SteamID "7656", FamePoints "10", BankAccountAmount
        ''' "500", GoldAmount "3" and FakeName "Ghost". Any parsing error is swallowed, so fields
        ''' assigned before the failure keep their values and the rest stay Nothing.
        ''' </summary>
        Public Sub New(PlayerInfos As String)
            Try
                Dim myPArray As Array
                ' A line without a pipe leaves every property Nothing.
                If InStr(PlayerInfos, "|") Then
                    myPArray = Split(PlayerInfos, "|")
                    ' Takes the text after the first ". " of the numbered prefix; placeholder
                    ' words are turned back into punctuation only after splitting, so the restored
                    ' "|" and "." cannot disturb the field splits.
                    CharName = HandleSpecialCharsFromPlayerInfo(Trim(Split(myPArray(0), ". ")(1)))
                    FamePoints = Trim(Split(myPArray(2), "Fame: ")(1))
                    BankAccountAmount = Trim(Split(myPArray(3), "Account balance: ")(1))
                    GoldAmount = Trim(Split(myPArray(4), "Gold balance: ")(1))
                    'SteamInfos
                    SteamName = HandleSpecialCharsFromPlayerInfo(Trim(Replace(myPArray(1), "Steam:", "")))
                    ' Cuts off the " (ID)" part, so "Bobby (7656)" becomes "Bobby"; the
                    ' placeholder conversion runs on both passes.
                    SteamName = HandleSpecialCharsFromPlayerInfo(Trim(Split(SteamName, " (")(0)))
                    ' Uses the text after the last "(", so a Steam name that itself contains "("
                    ' still yields the ID; the closing ")" is removed on the next line.
                    SteamID = Trim(Split(myPArray(1), "(")(UBound(Split(myPArray(1), "("))))
                    SteamID = Trim(Replace(SteamID, ")", ""))

                    FullPlayerBaseInfos = SteamID & " | " & SteamName & " | " & CharName
                    ' Mid from position 2 drops the first character, which is the space left after
                    ' splitting on "|", so " Ghost" becomes "Ghost".
                    FakeName = Trim(Mid(myPArray(5), 2, Len(myPArray(5)) - 1))
                End If
            Catch ex As Exception

            End Try

        End Sub

        ''' <summary>
        ''' Turns placeholder words back into characters: HOCHSTRICH into "|", DOPPELPUNKT into " :"
        ''' and PUNKT into ".". DOPPELPUNKT must be handled before PUNKT, because it contains PUNKT
        ''' and would otherwise become "DOPPEL." instead of " :".
        ''' </summary>
        Private Function HandleSpecialCharsFromPlayerInfo(value As String) As String
            ' InStr here ignores case because of Option Compare Text, while String.Replace matches
            ' case exactly, so a differently cased placeholder passes the test but is left
            ' unchanged.
            If InStr(value, "HOCHSTRICH") Then value = value.Replace("HOCHSTRICH", "|")
            If InStr(value, "DOPPELPUNKT") Then value = value.Replace("DOPPELPUNKT", " :")
            If InStr(value, "PUNKT") Then value = value.Replace("PUNKT", ".")
            Return value
        End Function

        Public Property FakeName As String
            Get
                Return _FakeName
            End Get
            Set(ByVal Value As String)
                _FakeName = Value
            End Set
        End Property

        Public Property GoldAmount As String
            Get
                Return _GoldAmount
            End Get
            Set(value As String)
                _GoldAmount = value
            End Set
        End Property

        Public Property BankAccountAmount As String
            Get
                Return _BankAccountAmount
            End Get
            Set(value As String)
                _BankAccountAmount = value
            End Set
        End Property

        Public Property FullPlayerBaseInfos As String
            Get
                Return _FullPlayerBaseInfos
            End Get
            Private Set(value As String)
                _FullPlayerBaseInfos = value
            End Set
        End Property

        Public Property SteamID As String
            Get
                Return _SteamID
            End Get
            Private Set(ByVal value As String)
                _SteamID = value
            End Set
        End Property

        Public Property SteamName As String
            Get
                Return _SteamName
            End Get
            Private Set(ByVal value As String)
                _SteamName = value
            End Set
        End Property

        Public Property CharName As String
            Get
                Return _CharName
            End Get
            Private Set(ByVal value As String)
                _CharName = value
            End Set
        End Property

        Public Property FamePoints As String
            Get
                Return _FamePoints
            End Get
            Set(ByVal value As String)
                _FamePoints = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' One member of a squad, parsed from a roster line that holds labelled Steam, character and
    ''' rank fields.
    ''' </summary>
    Public Class SquadMember

        Private _SteamID As String
        Private _SteamName As String
        Private _CharName As String
        Private _SquadRank As String
        Private _Squad As String
        Private _SquadID As String

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Expects text like "SteamId: 7656 SteamName: Bobby CharacterName: Bob MemberRank: 4";
        ''' each value is the text between its label and the next label or space, and the setters
        ''' trim it. A missing label makes the (1) index raise an error.
        ''' </summary>
        Public Sub New(SquadMemberInfos As String, sSquadName As String, sSquadID As String)

            SteamID = Split(Split(SquadMemberInfos, "SteamId: ")(1), " ")(0)
            ' The label is matched without a trailing space and the value runs up to
            ' "CharacterName:", so Steam names containing spaces stay whole once trimmed.
            SteamName = Split(Split(SquadMemberInfos, "SteamName:")(1), "CharacterName:")(0)
            CharName = Split(Split(SquadMemberInfos, "CharacterName:")(1), "MemberRank: ")(0)
            SquadRank = Split(Split(SquadMemberInfos, "MemberRank: ")(1), " ")(0)
            Squad = sSquadName
            SquadID = sSquadID

        End Sub

        Public Property SteamID As String
            Get
                Return _SteamID
            End Get
            Private Set(ByVal value As String)
                _SteamID = Trim(value)
            End Set
        End Property

        Public Property SquadID As String
            Get
                Return _SquadID
            End Get
            Private Set(value As String)
                _SquadID = Trim(value)
            End Set
        End Property

        Public Property Squad As String
            Get
                Return _Squad
            End Get
            Private Set(ByVal value As String)
                _Squad = Trim(value)
            End Set
        End Property

        Public Property SteamName As String
            Get
                Return _SteamName
            End Get
            Private Set(ByVal value As String)
                _SteamName = Trim(value)
            End Set
        End Property

        Public Property CharName As String
            Get
                Return _CharName
            End Get
            Private Set(ByVal value As String)
                _CharName = Trim(value)
            End Set
        End Property

        Public Property SquadRank As String
            Get
                Return _SquadRank
            End Get
            Private Set(ByVal value As String)
                ' Maps the numeric rank code to display text: 1 to 3 go through frmMain.GetStr, 4
                ' always becomes the literal "Boss" that Squad.AddMember checks for, and any other
                ' value gives "none".
                Dim sRet As String = "none"
                Select Case Trim(value)
                    Case "1"
                        sRet = frmMain.GetStr("Member")
                    Case "2"
                        sRet = frmMain.GetStr("Kapo")
                    Case "3"
                        sRet = frmMain.GetStr("CoBoss")
                    Case "4"
                        sRet = "Boss"
                End Select
                _SquadRank = Trim(sRet)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' One squad with its members, keyed by trimmed Steam name, and a leader text built from its
    ''' Boss member.
    ''' </summary>
    Public Class Squad
        Private _SquadName As String
        Private _SquadID As String
        Private _Members As New Collection
        Private _Leader As String

        Public Sub New()

        End Sub

        ''' <summary>
        ''' From text containing "SquadId: 12 SquadName: Wolves]", SquadID becomes "12" and
        ''' SquadName "Wolves"; the name is everything after "SquadName: " with every "]" removed.
        ''' </summary>
        Public Sub New(SquadInfo As String)
            SquadName = Trim(Replace(Trim(Split(SquadInfo, "SquadName: ")(1)), "]", ""))
            SquadID = Trim(Split(Split(SquadInfo, "SquadId: ")(1), " ")(0))
        End Sub

        ''' <summary>
        ''' Parses one roster line into a SquadMember, stores it under its trimmed Steam name and
        ''' returns it so the caller can index it elsewhere.
        ''' </summary>
        Public Function AddMember(MemberInfos As String, sSquadName As String, sSquadID As String) As SquadMember
            Dim TempSquadMember As SquadMember
            TempSquadMember = New SquadMember(MemberInfos, sSquadName, sSquadID)
            ' Collection keys ignore case, so a second member whose trimmed Steam name matches an
            ' existing one without regard to case makes Add raise an error.
            Members.Add(TempSquadMember, Trim(TempSquadMember.SteamName))
            ' For example, a member with rank code 4, Steam name "Bobby" and character "Bob" sets
            ' Leader to "Bobby | Bob"; if several members have that rank, the last one added wins.
            If TempSquadMember.SquadRank = "Boss" Then
                Leader = TempSquadMember.SteamName & " | " & TempSquadMember.CharName
            End If
            Return TempSquadMember
        End Function

        Public Property Leader As String
            Get
                Return _Leader
            End Get
            Set(ByVal value As String)
                ' An empty leader text is stored as "-" so a display never shows a blank cell.
                If value = "" Then value = "-"
                _Leader = value
            End Set
        End Property

        Public Property SquadID As String
            Get
                Return _SquadID
            End Get
            Set(ByVal value As String)
                _SquadID = value
            End Set
        End Property

        Public Property SquadName As String
            Get
                Return _SquadName
            End Get
            Private Set(ByVal Value As String)
                _SquadName = Value
            End Set
        End Property

        Public Property Members As Collection
            Get
                Return _Members
            End Get
            Private Set(ByVal Value As Collection)
                _Members = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Fetches the status of one server from the BattleMetrics API and shows a short summary in a
    ''' label owned by the UI.
    ''' </summary>
    Public Class ScumServerInfos
        Private _InfoText As String
        Private _ScumServerID As String
        Private _MyLabel As Control

        ''' <summary>
        ''' The label is stored and later updated through Invoke, so it must belong to a form whose
        ''' handle exists when RefreshServerInfos runs.
        ''' </summary>
        Sub New(ServerID As String, ByRef InfoLabel As Label)
            ScumServerID = ServerID
            MyLabel = InfoLabel
        End Sub

        ''' <summary>
        ''' Builds InfoText and pushes it to the label; it can be called from a worker thread
        ''' because the label update is marshalled to the UI thread.
        ''' </summary>
        Public Sub RefreshServerInfos()
            Try
                ' Only a numeric server id triggers the web request; any other value shows the
                ' zero placeholder.
                If ScumServerID <> "" And IsNumeric(ScumServerID) Then
                    Dim request As System.Net.HttpWebRequest

                    Dim ApiCall As String = "https://api.battlemetrics.com/servers/" & ScumServerID
                    Dim ApiKey As String = ""    'If present in future
                    request = CType(WebRequest.Create(ApiCall), HttpWebRequest)
                    request.Headers.Add("token", ApiKey)

                    ' GetResponse raises a WebException for network failures and non-success HTTP
                    ' statuses, which the outer Catch turns into "Network error".
                    Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
                        Using streamReader As New StreamReader(response.GetResponseStream())
                            Dim ResponseString As String = streamReader.ReadToEnd
                            ' An empty body leaves InfoText as it was, so the label keeps showing
                            ' the previous summary.
                            If ResponseString <> "" Then
                                Dim BMI As New BattleMetricInfos(ResponseString)

                                ' For example, 12 players, 64 slots and rank 45 give "12/64 |
                                ' Rank: 45"; fields the JSON lacked show "?".
                                InfoText = BMI.PlayerCount & "/" & BMI.MaxPlayers & " | Rank: " & BMI.ServerRank
                                ' Any status other than "online" replaces the counts, for example
                                ' "Server: offline".
                                If BMI.ServerStatus <> "online" Then InfoText = "Server: " & BMI.ServerStatus
                            End If
                        End Using
                    End Using
                Else
                    InfoText = "000/000 | Rank: 000"
                End If
                ' For the German setting the label is replaced including its trailing space, so
                ' "12/64 | Rank: 45" becomes "12/64 | Rang:45".
                If My.Settings.Language = "de" Then
                    InfoText = Replace(InfoText, "Rank: ", "Rang:")
                End If
            Catch ex As Exception
                ' Any failure, including a bad id format or a network error, yields this text
                ' instead of an exception.
                InfoText = "Network error"
            End Try
            ' Invoke blocks until the UI thread has set the text; it sits outside the Try, so an
            ' error raised by Invoke reaches the caller.
            MyLabel.Invoke(New MethodInvoker(Sub() MyLabel.Text = InfoText))
        End Sub

        Private Property MyLabel() As Label
            Get
                Return _MyLabel
            End Get
            Set(value As Label)
                _MyLabel = value
            End Set
        End Property

        Public Property ScumServerID() As String
            Get
                Return _ScumServerID
            End Get
            Private Set(value As String)
                _ScumServerID = value
            End Set
        End Property

        Public Property InfoText As String
            Get
                Return _InfoText
            End Get
            Private Set(value As String)
                _InfoText = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Extracts rank, player count, slot count and status from a BattleMetrics server JSON
    ''' document.
    ''' </summary>
    Public Class BattleMetricInfos
        Private _MaxPlayers As String
        Private _PlayerCount As String
        Private _ServerRank As String
        Private _ServerStatus As String

        Sub New(sValue As String)
            LoadInfos(sValue)
        End Sub

        ''' <summary>
        ''' Every value starts as "?" so that a missing token or unparsable JSON still leaves
        ''' displayable text; the Catch swallows the error.
        ''' </summary>
        Private Sub LoadInfos(sValue As String)
            MaxPlayers = "?"
            PlayerCount = "?"
            ServerRank = "?"
            ServerStatus = "?"
            Try
                Dim response = Newtonsoft.Json.Linq.JObject.Parse(sValue)
                ' All four values come from data.attributes; if a token is missing, calling
                ' SelectToken on Nothing raises an error and the values not yet read keep "?".
                ServerRank = response.SelectToken("data").SelectToken("attributes").SelectToken("rank")
                PlayerCount = response.SelectToken("data").SelectToken("attributes").SelectToken("players")
                MaxPlayers = response.SelectToken("data").SelectToken("attributes").SelectToken("maxPlayers")
                ServerStatus = response.SelectToken("data").SelectToken("attributes").SelectToken("status")
            Catch ex As Exception

            End Try
        End Sub

        Public Property ServerStatus As String
            Get
                Return _ServerStatus
            End Get
            Private Set(ByVal value As String)
                _ServerStatus = value
            End Set
        End Property

        Public Property MaxPlayers As String
            Get
                Return _MaxPlayers
            End Get
            Private Set(ByVal value As String)
                _MaxPlayers = value
            End Set
        End Property

        Public Property PlayerCount As String
            Get
                Return _PlayerCount
            End Get
            Private Set(ByVal value As String)
                _PlayerCount = value
            End Set
        End Property

        Public Property ServerRank As String
            Get
                Return _ServerRank
            End Get
            Private Set(ByVal value As String)
                _ServerRank = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Turns a BattleMetrics server search response into display lines, one per server.
    ''' </summary>
    Public Class ServerInfos
        Private _ServerID As String
        Private _ServerIP As String
        Private _ServerName As String
        Private _ServerRank As String
        Private _ServerList As Collection

        Sub New(sValue As String)
            LoadInfos(sValue)
        End Sub

        ''' <summary>
        ''' The single-value properties are overwritten on each pass, so after loading they hold the
        ''' last server in the list; ServerList holds every server in response order.
        ''' </summary>
        Private Sub LoadInfos(sValue As String)
            Dim colServers As New Collection
            ' Text without a comma cannot hold a server entry, so it skips parsing and yields an
            ' empty list.
            If InStr(sValue, ",") Then
                Dim response = Newtonsoft.Json.Linq.JObject.Parse(sValue)
                Dim dataArray As Newtonsoft.Json.Linq.JToken = response.SelectToken("data")
                If dataArray.Count > 0 Then
                    For i As Integer = 0 To dataArray.Count - 1
                        ' Each array element is reparsed as its own object so that attributes can
                        ' be read relative to it.
                        response = Newtonsoft.Json.Linq.JObject.Parse(dataArray(i).ToString())
                        ServerID = response.SelectToken("attributes").SelectToken("id").ToString()
                        ServerName = response.SelectToken("attributes").SelectToken("name").ToString()
                        ServerIP = response.SelectToken("attributes").SelectToken("ip").ToString()
                        ServerRank = response.SelectToken("attributes").SelectToken("rank").ToString()
                        ' Each line reads "id | name | Rank:rank | IP:ip", with no spaces after
                        ' the Rank and IP labels.
                        colServers.Add(ServerID & " | " & ServerName & " | Rank:" & ServerRank & " | IP:" & ServerIP)
                    Next
                End If
            End If
            ' ServerList is always replaced with a new Collection, empty when nothing matched.
            ServerList = colServers
        End Sub

        Public Property ServerRank As String
            Get
                Return _ServerRank
            End Get
            Private Set(ByVal value As String)
                _ServerRank = value
            End Set
        End Property

        Public Property ServerList As Collection
            Get
                Return _ServerList
            End Get
            Private Set(ByVal value As Collection)
                _ServerList = value
            End Set
        End Property

        Public Property ServerID As String
            Get
                Return _ServerID
            End Get
            Private Set(ByVal value As String)
                _ServerID = value
            End Set
        End Property

        Public Property ServerIP As String
            Get
                Return _ServerIP
            End Get
            Private Set(ByVal value As String)
                _ServerIP = value
            End Set
        End Property

        Public Property ServerName As String
            Get
                Return _ServerName
            End Get
            Private Set(ByVal value As String)
                _ServerName = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Counts vehicles per filter entry and stores the results as "filter: count" text lines in
    ''' filter order.
    ''' </summary>
    Public Class VehicleStatistic
        Private _Vehicles As Collection
        Private _VehicleFilter As Collection
        Private _Statistic As Collection

        Public Sub New(VehicleCollection As Collection, Filter As Collection)
            Vehicles = VehicleCollection
            VehicleFilter = Filter
            LoadStatistic()
        End Sub


        ''' <summary>
        ''' Vehicles must hold objects with a VehicleTypeName member; it is accessed late-bound, so
        ''' other items fail at run time.
        ''' </summary>
        Private Sub LoadStatistic()
            Dim colStatistic As New Collection
            Dim vFilter As String
            For Each d In VehicleFilter
                vFilter = d.ToString()
                If vFilter <> "All" Then
                    ' Display suffixes are cut off, so a filter "Bike (old)" searches for "Bike",
                    ' while the result line keeps the full text, for example "Bike (old): 2".
                    If InStr(vFilter, " (") Then vFilter = Split(vFilter, " (")(0)
                    Dim IntCount As Integer = 0
                    For i As Integer = 1 To Vehicles.Count
                        ' A substring match that ignores case, so "Bike" counts both "Bike_A" and
                        ' "bike_b"; one vehicle can be counted under several filters.
                        If InStr(Vehicles(i).VehicleTypeName, vFilter) Then
                            IntCount += 1
                        End If
                    Next
                    colStatistic.Add(d.ToString() & ": " & IntCount.ToString)
                Else
                    ' The "All" entry, matched without regard to case, reports the total count
                    ' instead of searching.
                    colStatistic.Add("All: " & Vehicles.Count.ToString)
                End If

            Next
            Statistic = colStatistic
        End Sub


        Public Property Statistic As Collection
            Get
                Return _Statistic
            End Get
            Private Set(ByVal value As Collection)
                _Statistic = value
            End Set
        End Property

        Public Property Vehicles As Collection
            Get
                Return _Vehicles
            End Get
            Private Set(ByVal value As Collection)
                _Vehicles = value
            End Set
        End Property

        Public Property VehicleFilter As Collection
            Get
                Return _VehicleFilter
            End Get
            Private Set(ByVal value As Collection)
                _VehicleFilter = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One vehicle parsed from a line made of an id prefix and fields separated by three spaces.
    ''' </summary>
    Public Class Vehicle
        Private _ID As String
        Private _VehicleTypeName As String
        Private _Coordinates As String
        Private _SpawnDate As String
        Private _VehicleAlias As String

        ''' <summary>
        ''' For example, "#12: Quad_01   S   C   A   " gives ID "12", VehicleTypeName "Quad_01",
        ''' SpawnDate "S", Coordinates "C" and VehicleAlias "A". A line with fewer than three space
        ''' triples makes the (1) or (2) index raise an error.
        ''' </summary>
        Public Sub New(VehicleInfos As String)
            ID = Replace(Trim(Split(VehicleInfos, ": ")(0)), "#", "")
            ' The type name is the second single-space token, which assumes "#id:" and the type
            ' are separated by exactly one space.
            VehicleTypeName = Split(VehicleInfos, " ")(1)
            SpawnDate = Trim(Split(VehicleInfos, "   ")(1))
            Coordinates = Trim(Split(VehicleInfos, "   ")(2))
            ' The alias is read only when the line splits into exactly five parts, that is, when a
            ' trailing separator follows it; otherwise, or when it is blank, the alias is "-".
            If UBound(Split(VehicleInfos, "   ")) = 4 Then
                VehicleAlias = Trim(Split(VehicleInfos, "   ")(3))
                If VehicleAlias = "" Then VehicleAlias = "-"
            Else
                VehicleAlias = "-"
            End If
        End Sub

        Public Property ID As String
            Get
                Return _ID
            End Get
            Private Set(ByVal value As String)
                _ID = value
            End Set
        End Property

        Public Property VehicleTypeName As String
            Get
                Return _VehicleTypeName
            End Get
            Private Set(ByVal value As String)
                _VehicleTypeName = value
            End Set
        End Property

        Public Property Coordinates As String
            Get
                Return _Coordinates
            End Get
            Private Set(value As String)
                _Coordinates = value
            End Set
        End Property

        Public Property SpawnDate As String
            Get
                Return _SpawnDate
            End Get
            Private Set(value As String)
                _SpawnDate = value
            End Set
        End Property

        Public Property VehicleAlias As String
            Get
                Return _VehicleAlias
            End Get
            Set(value As String)
                _VehicleAlias = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Stores and restores My.Settings as a JSON file at SettingPath\SettingFileName.
    ''' </summary>
    Public Class UserConfig

        ''' <summary>
        ''' Creates the folder if needed and overwrites the file with every setting serialized by
        ''' Newtonsoft.Json.
        ''' </summary>
        Public Sub Save()
            If Not IO.Directory.Exists(My.Settings.SettingPath) Then IO.Directory.CreateDirectory(My.Settings.SettingPath)
            Dim myConfig As String = String.Empty

            Dim json As String = Newtonsoft.Json.JsonConvert.SerializeObject(My.Settings)
            My.Computer.FileSystem.WriteAllText(My.Settings.SettingPath & "\" & My.Settings.SettingFileName, json, False)

        End Sub

        ''' <summary>
        ''' Migration runs first: legacy values are loaded and saved as JSON, and only then is the
        ''' legacy file deleted, so an error while saving leaves it in place for the next start.
        ''' </summary>
        Public Sub Load()
            If System.IO.File.Exists(My.Settings.SettingPath & "\SAM.config") Then
                LoadOldSettings()
                Save()
                System.IO.File.Delete(My.Settings.SettingPath & "\SAM.config")
            Else
                If System.IO.File.Exists(My.Settings.SettingPath & "\" & My.Settings.SettingFileName) Then
                    'Read Settings and apply
                    Dim jsonObject = Newtonsoft.Json.Linq.JObject.Parse(System.IO.File.ReadAllText(My.Settings.SettingPath & "\" & My.Settings.SettingFileName))
                    ' Settings absent from the JSON keep their current values, and an error on one
                    ' property skips only that property.
                    For Each prop As System.Configuration.SettingsPropertyValue In My.Settings.PropertyValues
                        Try
                            Dim propToken = jsonObject.SelectToken(prop.Name)
                            If propToken IsNot Nothing Then
                                ' The JSON text of the token is assigned as the serialized form of
                                ' the setting, keyed by the setting's name.
                                prop.SerializedValue = propToken.ToString()
                            End If
                        Catch ex As Exception

                        End Try
                    Next

                    ' Persists the applied values through the settings system in addition to the
                    ' JSON file.
                    My.Settings.Save()
                End If

            End If
        End Sub

        ''' <summary>
        ''' Reads the legacy file, where each entry is "Name=Value" and entries end with "%EOL%"
        ''' followed by CRLF; empty entries are skipped.
        ''' </summary>
        Private Sub LoadOldSettings()
            If IO.File.Exists(My.Settings.SettingPath & "\SAM.config") Then
                Dim SteamAccountStr As String = My.Computer.FileSystem.ReadAllText(My.Settings.SettingPath & "\SAM.config")
                Dim seps As String() = New String() {"%EOL%" & vbCrLf}
                Dim configs = SteamAccountStr.Split(seps, StringSplitOptions.RemoveEmptyEntries)

                For Each prop As System.Configuration.SettingsPropertyValue In My.Settings.PropertyValues
                    For Each config In configs
                        ' The limit of 2 keeps any "=" inside the value, so "Path=a=b" gives the
                        ' value "a=b".
                        Dim parts = Split(config, "=", 2)

                        ' Names are compared without regard to case; if an entry appears more than
                        ' once, the last one wins.
                        If parts.Length = 2 AndAlso prop.Name = parts(0) Then
                            prop.SerializedValue = parts(1)
                        End If
                    Next
                Next
                My.Settings.Save()
            End If
        End Sub

    End Class

    ''' <summary>
    ''' One flag parsed from a line with an id, an owner part and a location.
    ''' </summary>
    Public Class FlagInfo
        Private _SteamID As String
        Private _FlagId As String
        Private _Owner As String
        Private _FlagLocation As String

        Sub New()

        End Sub

        ''' <summary>
        ''' For example, "7 | Owner: [7656] Bob (3) | Location: X Y" gives FlagId "7", SteamID
        ''' "7656", Owner "Bob" and FlagLocation "X Y". An empty string leaves every property
        ''' Nothing.
        ''' </summary>
        Sub New(FlagInfoString As String)
            If FlagInfoString <> "" Then
                FlagId = Split(FlagInfoString, " | ")(0)
                Dim tmpResult As String = Split(FlagInfoString, " | Owner: ")(1)
                ' Takes the text between " | Owner: " and the first "] ", then strips the "[".
                SteamID = Split(tmpResult, "] ")(0)
                SteamID = Replace(SteamID, "[", "")

                If InStr(FlagInfoString, "] ") Then
                    tmpResult = Split(FlagInfoString, "] ")(1)
                Else
                    ' When the line has no "] ", the owner text is taken after "(-1) " instead.
                    tmpResult = Split(FlagInfoString, "(-1) ")(1)
                End If

                tmpResult = Split(tmpResult, " | Location: ")(0)
                ' Owner is set only when the owner text ends with ")"; any line containing "No
                ' Owner", matched without regard to case, is stored as exactly "No Owner", and
                ' otherwise Owner stays Nothing.
                If Right(tmpResult, 1) = ")" Then
                    If InStr(tmpResult, "No Owner") = 0 Then
                        Owner = Split(tmpResult, " (")(0)
                    Else
                        Owner = "No Owner"
                    End If
                End If
                ' Everything after the first "Location: " is kept unchanged as the location.
                FlagLocation = Split(FlagInfoString, "Location: ")(1)
            End If
        End Sub

        Public Property SteamID As String
            Get
                Return _SteamID
            End Get
            Private Set(value As String)
                _SteamID = value
            End Set
        End Property

        Public Property FlagId As String
            Get
                Return _FlagId
            End Get
            Private Set(value As String)
                _FlagId = value
            End Set
        End Property

        Public Property Owner As String
            Get
                Return _Owner
            End Get
            Private Set(value As String)
                _Owner = value
            End Set
        End Property

        Public Property FlagLocation As String
            Get
                Return _FlagLocation
            End Get
            Private Set(value As String)
                _FlagLocation = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Keeps the flags of one listing in a Collection keyed by flag id.
    ''' </summary>
    Public Class FlagInfos
        Private _Flags As New Collection

        Public Sub New()
        End Sub

        Public Sub New(FlagInfoList As String)
            LoadFlagInfos(FlagInfoList)
        End Sub


        ''' <summary>
        ''' Clears and refills the same Collection, so references to Flags held elsewhere see the
        ''' new contents.
        ''' </summary>
        Public Sub LoadFlagInfos(FlagInfoList As String)
            Flags.Clear()
            If InStr(FlagInfoList, "Flag ID: ") Then
                Dim strValue As String = FlagInfoList
                Dim FlagArray As String() = Split(strValue, "Flag ID: ")
                ' Starts at 1 because the element before the first "Flag ID: " marker is header
                ' text.
                For i As Integer = 1 To UBound(FlagArray)
                    ' A chunk containing "Page " is replaced by the second line of the whole input
                    ' when the input has exactly three lines; otherwise it is dropped.
                    If InStr(FlagArray(i), "Page ") Then
                        If UBound(Split(FlagInfoList, vbLf)) = 2 Then
                            FlagArray(i) = Split(FlagInfoList, vbLf)(1)
                        Else
                            FlagArray(i) = ""
                        End If
                    End If

                    If FlagArray(i) <> "" Then
                        Dim FlagInfo As FlagInfo = New FlagInfo(FlagArray(i))
                        ' Keys are flag ids, so a repeated id makes Add raise an error.
                        Flags.Add(FlagInfo, FlagInfo.FlagId)
                    End If
                Next
            End If
        End Sub


        Public Property Flags As Collection
            Get
                Return _Flags
            End Get
            Private Set(value As Collection)
                _Flags = value
            End Set
        End Property

    End Class
End Class
End Namespace
