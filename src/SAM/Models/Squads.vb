' Builds the squad list from a multi-line squad listing. A line starting with "[" opens a new
' squad. Each line containing "SteamId:" is added as a member of the most recently opened squad.
' ReadSquads clears the list first, and text with no line feed yields no squads.
Imports SAM.Utils

Namespace SAM.Models
Public Class Squads

    Public Sub New()

    End Sub
    Public ReadOnly Property List As New List(Of Squad)

    ''' <summary>
    ''' Get All Squads with list of members
    ''' </summary>
    ''' <param name="ScumSquadList"></param>
    Public Sub ReadSquads(ScumSquadList As String)
        List.Clear()
        ' Splits on line feed (character 10) only, so any carriage return stays at the end of each
        ' line.
        Dim SquadLine = ScumSquadList.Split(Convert.ToChar(10))
        Dim CurrentSquad As Squad = Nothing
        If ScumSquadList.Contains(Convert.ToChar(10)) Then
            For a As Integer = 0 To SquadLine.GetUpperBound(0)
                If SquadLine(a) <> "" Then
                    If SquadLine(a).ToString.Substring(0, 1) = "[" Then
                        CurrentSquad = New Squad(SquadLine(a))
                        List.Add(CurrentSquad)
                    End If

                    'Read Members
                    If SquadLine(a).ToString.Contains("SteamId:") AndAlso CurrentSquad IsNot Nothing Then
                        CurrentSquad.AddMember(SquadLine(a), CurrentSquad.SquadName, CurrentSquad.SquadID)

                    End If
                End If
            Next
        End If


    End Sub


End Class
End Namespace
