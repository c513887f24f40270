' Parses one squad member line with labelled fields, for example "SteamId: 765 SteamName: bob
' CharacterName: Bob MemberRank: 4". That line yields SteamID "765", SteamName "bob", CharName
' "Bob" and SquadRank "Boss". Each value is the text after its label, cut where the next label
' begins. The squad name and ID come from the caller, not from the line.
Imports SAM.Utils
Namespace SAM.Models
''' <summary>
''' SquadMember
''' </summary>
Public Class SquadMember

    Public Property [SteamID] As String
    Public Property [SquadID] As String
    Public Property [Squad] As String
    Public Property [SteamName] As String
    Public Property [CharName] As String
    Private _SquadRank As String
    Public Property SquadRank As String
        Get
            Return Me._SquadRank
        End Get
        Private Set(value As String)
            ' Rank codes 1–3 become localized names, 4 becomes the fixed "Boss", and any other
            ' value becomes "none". The setter is private, so only the constructor assigns a rank.
            Dim RankStr As String = "none"
            Dim tmpValue As String = value.Trim()
            Select Case tmpValue
                Case "1"
                    RankStr = Tools.GetStr("Member")
                Case "2"
                    RankStr = Tools.GetStr("Kapo")
                Case "3"
                    RankStr = Tools.GetStr("CoBoss")
                Case "4"
                    RankStr = "Boss"
            End Select
            Me._SquadRank = RankStr.Trim()
        End Set
    End Property
    Public ReadOnly Property MemberInfoLong As String
        Get
            Return Me.SteamID & " | " & Me.SteamName & " | " & Me.CharName & " | " & Tools.GetStr("Rank") & Me.SquadRank
        End Get
    End Property
    Public ReadOnly Property MemberInfoShort As String
        Get
            Return Me.SteamID & " | " & Me.SteamName & " | " & Me.CharName
        End Get
    End Property

    Public Sub New()
    End Sub

    Public Sub New(ByVal SquadMemberInfos As String, ByVal sSquadName As String, ByVal sSquadID As String)
        Dim SplittKey As String() = {"SteamId: "}
        If SquadMemberInfos.Contains(SplittKey(0)) Then
            Me.[SteamID] = SquadMemberInfos.Split(SplittKey, StringSplitOptions.None)(1)
        End If

        ' A SteamID runs up to the first space, because the next label follows it directly.
        If Me.[SteamID].Contains(" ") Then
            SplittKey(0) = " "
            Me.[SteamID] = Me.[SteamID].Split(SplittKey, StringSplitOptions.None)(0).Trim()
        End If

        If SquadMemberInfos.Contains("SteamName: ") Then
            SplittKey(0) = "SteamName: "
            Me.[SteamName] = SquadMemberInfos.Split(SplittKey, StringSplitOptions.None)(1)
        End If

        ' SteamName is cut at "CharacterName: ", and CharName below is cut at "MemberRank: ". This
        ' relies on the labels appearing in that order.
        If Me.[SteamName].Contains("CharacterName: ") Then
            SplittKey(0) = "CharacterName: "
            Me.[SteamName] = Me.[SteamName].Split(SplittKey, StringSplitOptions.None)(0).Trim()
        End If
        If SquadMemberInfos.Contains("CharacterName: ") Then
            SplittKey(0) = "CharacterName: "
            Me.[CharName] = SquadMemberInfos.Split(SplittKey, StringSplitOptions.None)(1)
        End If

        If Me.[CharName].Contains("MemberRank: ") Then
            SplittKey(0) = "MemberRank: "
            Me.[CharName] = Me.[CharName].Split(SplittKey, StringSplitOptions.None)(0).Trim()
        End If
        If SquadMemberInfos.Contains("MemberRank: ") Then
            SplittKey(0) = "MemberRank: "
            Me.SquadRank = SquadMemberInfos.Split(SplittKey, StringSplitOptions.None)(1)
        End If

        Me.[Squad] = sSquadName
        Me.[SquadID] = sSquadID



    End Sub

End Class

End Namespace
