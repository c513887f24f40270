' Looks up one player's record, squad and squad membership by SteamID in collections passed in at
' construction. Player and Squad rerun a linear search on every read, so they follow changes to
' the shared collections. Reading Squad also stores the found squad's ID in SquadID, and
' SquadMember searches by that ID. As a result, SquadMember returns Nothing until Squad has been
' read with a result.
Imports SAM.Models
Namespace SAM.Controller
    Public Class PlayerInfoController
        Public Sub New(ID As String, Players As Players, Squads As Squads, Flags As Flags)
            Me.Players = Players
            Me.Squads = Squads
            Me.Flags = Flags
            Me.IdentNo = ID
        End Sub
        Private Property Players As Players
        Private Property Squads As Squads
        Public Property Flags As Flags

        Public Property IdentNo As String

        Public ReadOnly Property Player As Player
            Get
                Return GetPlayer()
            End Get
        End Property
        Public ReadOnly Property Squad As Squad
            Get
                Dim TmpSquad As Squad = GetSquad()
                If Not TmpSquad Is Nothing Then
                    ' This side effect is the only place SquadID is set; a later read that finds
                    ' no squad leaves the old ID in place.
                    _SquadID = TmpSquad.SquadID
                    Return TmpSquad
                Else
                    Return Nothing
                End If
            End Get

        End Property
        Public ReadOnly Property SquadMember As SquadMember
            Get
                Dim member As SquadMember = GetSquadMember(SquadID)
                If Not member Is Nothing Then
                    Return member
                Else
                    Return Nothing
                End If
            End Get
        End Property
        Public ReadOnly Property SquadID As String


        Private Function GetPlayer() As Player
            For Each Player As Player In Players.List
                If Player.SteamID = IdentNo Then
                    Return Player
                End If
            Next
            Return Nothing
        End Function

        Private Function GetSquadMember(SquadID As String) As SquadMember
            For Each Squad As Squad In Squads.List
                ' Only the first squad with this ID is checked; if the player is not among its
                ' members, the search ends with Nothing.
                If Squad.SquadID = SquadID Then
                    For Each Member As SquadMember In Squad.Members
                        If Member.SteamID = IdentNo Then
                            Return Member
                        End If
                    Next
                    Return Nothing
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Copies the members into a new list, so adding to or removing from it leaves
        ''' Squad.Members unchanged.
        ''' </summary>
        Private Function GetSquadMembers(Squad As Squad) As List(Of SquadMember)
            Dim TmpList As New List(Of SquadMember)
            For Each Member As SquadMember In Squad.Members
                TmpList.Add(Member)
            Next
            Return TmpList
        End Function

        Private Function GetSquad() As Squad
            For Each Squad As Squad In Squads.List
                For Each Member As SquadMember In Squad.Members
                    ' Returns the first squad whose members include this SteamID.
                    If Member.SteamID = IdentNo Then
                        Return Squad
                    End If
                Next
            Next
            Return Nothing
        End Function

    End Class
End Namespace
