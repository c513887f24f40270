' Flattens the player, squad, squad member and flags taken from a PlayerInfoController into
' trimmed display strings, once, at construction. CollectPlayerInfos fills fields in layers. Squad
' data comes first, then identity from the squad member when the player object is absent, then
' defaults when there is no member record. Last come identity and money from the online player,
' which overwrite earlier values. FamePoints reads "Player not online!" when only squad-member
' data exists.
Imports SAM.Utils

Namespace SAM.Models
Public Class PlayerInfo

    Public Property FakeName As String
    Public Property GoldAmount As String
    Public Property BankAccountAmount As String
    ''' <summary>
    ''' Replaced by the squad's own member list whenever a Squad is present.
    ''' </summary>
    Public Property Members As New List(Of Object)
    Public Property MemberCount As String
    Public Property SquadID As String
    Public Property SquadLeader As String
    Public Property SteamID As String
    Public Property SteamName As String
    Public Property CharName As String
    Public Property FamePoints As String

    Public Property Flags As Flags
    Private Property Squad As Squad
    Private Property Player As Player
    Private Property Squad_Member As SquadMember
    Public Property SquadName As String
        Get
            Return _SquadName
        End Get
        Private Set(value As String)
            _SquadName = value.Trim
        End Set
    End Property

    Public Property SquadRank As String

    Private _SquadName As String

    Public Sub New(PlayerInfoControl As Controller.PlayerInfoController)
        InitializeMe(PlayerInfoControl)

    End Sub


    Private Sub InitializeMe(PlayerInfoControl As Controller.PlayerInfoController)
        Player = PlayerInfoControl.Player
        Squad = PlayerInfoControl.Squad
        Squad_Member = PlayerInfoControl.SquadMember
        Flags = PlayerInfoControl.Flags
        CollectPlayerInfos()
    End Sub

    Private Sub CollectPlayerInfos()

        If Squad IsNot Nothing Then
            Me.SquadID = Squad.SquadID.Trim
            Me.MemberCount = Squad.Members.Count.ToString.Trim
            Me.Members = Squad.Members
            Me.SquadName = Squad.SquadName.Trim
            ' Squad_Member is read here without its own check, so a controller that supplies a
            ' Squad must also supply a SquadMember.
            Me.SquadRank = Squad_Member.SquadRank.Trim
            Me.SquadLeader = Squad.Leader.Trim

        End If

        ' And evaluates both sides. This is the same offline fallback as inside the next block,
        ' and both take identity from Squad_Member.
        If Player Is Nothing And Squad IsNot Nothing Then
            Me.SteamID = Squad_Member.SteamID.Trim
            Me.SteamName = Squad_Member.SteamName.Trim
            Me.CharName = Squad_Member.CharName.Trim
            Me.FamePoints = "Player not online!"
        End If

        If Squad_Member IsNot Nothing Then

            If Squad IsNot Nothing Then
                Me.SquadID = Squad.SquadID.Trim
                Me.MemberCount = Squad.Members.Count.ToString
                Me.Members = Squad.Members
                ' SquadName here comes from the member's own Squad text, replacing the
                ' Squad.SquadName value set above.
                Me.SquadName = Squad_Member.Squad.Trim
                Me.SquadRank = Squad_Member.SquadRank.Trim
                If Player Is Nothing Then
                    Me.SteamID = Squad_Member.SteamID.Trim
                    Me.SteamName = Squad_Member.SteamName.Trim
                    Me.CharName = Squad_Member.CharName.Trim
                    Me.FamePoints = "Player not online!"
                End If
            End If

        Else
            ' With no member record, the squad fields are blanked and SquadName shows "Single
            ' Player!".
            Me.SquadID = ""
            Me.SquadRank = ""
            Me.SquadName = "Single Player!"
            Me.MemberCount = ""

        End If


        ' Runs last, so online data wins over squad-member values. BankAccountAmount, GoldAmount
        ' and FakeName are only set here, so they stay Nothing for offline players.
        If Player IsNot Nothing Then
            Me.SteamID = Player.SteamID.Trim
            Me.SteamName = Player.SteamName.Trim
            Me.CharName = Player.CharName.Trim
            Me.FamePoints = Player.FamePoints.Trim
            Me.BankAccountAmount = Player.BankAccountAmount.Trim
            Me.GoldAmount = Player.GoldAmount.Trim
            Me.FakeName = Player.FakeName.Trim
        End If
    End Sub


End Class
End Namespace
