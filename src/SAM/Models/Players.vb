' Splits a newline-separated player list into Player objects. Each player takes seven consecutive
' lines, which are joined with "|" into the string the Player constructor parses. Every call
' replaces the earlier contents of List.
Namespace SAM.Models
Public Class Players

    Public Sub New()
        _List = New List(Of Player)
    End Sub

    Public ReadOnly Property List As List(Of Player)

    Public Sub ReadPlayers(ByVal ScumPlayerList As String)
        ' The list is rebuilt from scratch on each call, so stale players never remain.
        Me.List.Clear()
#Region "Read players"
        Dim PlayerInfoSize As Integer = 6
        If ScumPlayerList.Contains(Convert.ToChar(10)) Then
            Dim Lines As String() = ScumPlayerList.Split(Convert.ToChar(10))
            For i = 0 To ScumPlayerList.Split(Convert.ToChar(10)).GetUpperBound(0)
                Dim tmpValue As String = ScumPlayerList.Split(Convert.ToChar(10))(i)
                If tmpValue = "" Then
                    Continue For
                End If
                ' Only the name and Steam lines are escaped, because only those fields are
                ' expected to hold "|", " :" or " ." that would break the later split.
                Dim tmpPlayerString As String = RemoveSpecialCharsFromPlayerInfo(Lines(i)) & "|" & RemoveSpecialCharsFromPlayerInfo(Lines(i + 1)) & "|" & Lines(i + 2) & "|" & Lines(i + 3) & "|" & Lines(i + 4) & "|" & Lines(i + 5) & "|" & Lines(i + 6)
                Me.List.Add(New Player(tmpPlayerString))
                i = i + PlayerInfoSize
                If i >= Lines.GetUpperBound(0) Then Exit For
            Next
        End If
#End Region
    End Sub


    ''' <summary>
    ''' Swaps separator characters for placeholder tokens; Player.HandleSpecialCharsFromPlayerInfo
    ''' converts them back after the split.
    ''' </summary>
    Private Function RemoveSpecialCharsFromPlayerInfo(ByVal value As String) As String
        If value.Contains("|") Then
            value = value.Replace("|", "HOCHSTRICH")
        End If
        If value.Contains(" :") Then
            value = value.Replace(" :", "DOPPELPUNKT")
        End If
        If value.Contains(" .") Then
            value = value.Replace(" .", "PUNKT")
        End If
        Return value
    End Function

End Class
End Namespace
