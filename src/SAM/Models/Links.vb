' Loads Link entries from a text file, one per line. ReadLinks clears the list only when the file
' exists, so a missing file leaves earlier entries in place. Blank lines and lines without a comma
' are skipped, which keeps Link's second part available.
Imports System.IO

Namespace SAM.Models
Public Class Links
    Public List As List(Of Link)

    Public Sub New(LinkFile As String)
        List = New List(Of Link)
        ReadLinks(LinkFile)
    End Sub
    Public Sub ReadLinks(LinkFile As String)
        If Utils.Tools.CheckFileExist(LinkFile, False) Then

            List.Clear()
            Dim SteamGroupFile As StreamReader = File.OpenText(LinkFile)
            Do
                Dim LineStr As String = SteamGroupFile.ReadLine
                If Not LineStr = "" AndAlso LineStr.Contains(",") Then
                    Me.List.Add(New Link(LineStr))
                End If
            Loop Until (SteamGroupFile.EndOfStream)
            SteamGroupFile.Close()
        End If
    End Sub

End Class
End Namespace
