' Represents a squad parsed from one info line, together with a list of members added later
' through AddMember. AddMember creates a SquadMember, stores it, and sets Leader when that
' member's rank is "Boss".
Namespace SAM.Models
''' <summary>
''' Squad
''' </summary>
Public Class Squad
    Private _Leader As String
    Public Property Leader() As String
        Get
            Return Me._Leader
        End Get
        Set(ByVal value As String)
            ' An empty leader is stored as "-", so displays never show a blank.
            If value = "" Then
                value = "-"
            End If
            Me._Leader = value
        End Set
    End Property
    Public Property [SquadID] As String
    Public Property [SquadName] As String
    Public Property [Members] As List(Of Object)
    Public ReadOnly Property [InfoShort] As String
        Get
            Return Me.SquadName.Trim() & " (SquadID: " & Me.SquadID.Trim() & ")"
        End Get
    End Property

    Public Sub New()
        Me.Members = New List(Of Object)()
    End Sub

    Public Sub New(ByVal SquadInfo As String)
        Me.Members = New List(Of Object)()

        Dim SplittKey As String() = {"SquadName: "}
        If SquadInfo.Contains(SplittKey(0)) Then
            ' Everything after "SquadName: " counts as the name. A doubled "]]" collapses to one
            ' "]"; otherwise every "]" is removed.
            If SquadInfo.Contains("]]") Then
                Me.SquadName = SquadInfo.Split(SplittKey, StringSplitOptions.None)(1).Trim().Replace("]]", "]").Trim()
            Else
                Me.SquadName = SquadInfo.Split(SplittKey, StringSplitOptions.None)(1).Trim().Replace("]", "").Trim()
            End If
        End If

        If SquadInfo.Contains("SquadId: ") Then
            SplittKey(0) = "SquadId: "
            ' At this point SquadID holds all text after "SquadId: ", and the split below keeps
            ' only the part before the first space, so "12 x" becomes "12".
            Me.SquadID = SquadInfo.Split(SplittKey, StringSplitOptions.None)(1)
        End If

        If SquadInfo.Contains(" ") Then
            SplittKey(0) = " "
            Me.SquadID = Me.SquadID.Split(SplittKey, StringSplitOptions.None)(0).Trim()
        End If
    End Sub

    Public Function AddMember(ByVal MemberInfos As String, ByVal sSquadName As String, ByVal sSquadID As String) As SquadMember
        Dim Member = New SquadMember(MemberInfos, sSquadName, sSquadID)
        Me.Members.Add(Member)

        ' The comparison works in any language because SquadMember stores rank 4 as the literal
        ' "Boss" rather than a localized string.
        If Member.SquadRank = "Boss" Then
            Me.Leader = Member.SteamName.Trim() & " | " & Member.CharName.Trim()
        End If
        Return Member
    End Function

End Class
End Namespace
