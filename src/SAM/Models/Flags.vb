Namespace SAM.Models
''' <summary>
''' Parses a block of flag text into Flag objects, one per "Flag ID: " marker. A Nothing argument
''' throws on Contains.
''' </summary>
Public Class Flags
    Public ReadOnly Property List As List(Of Flag)
    Public Sub New(ByVal FlagInfoList As String)
        _List = New List(Of Flag)
        List.Clear()

        If FlagInfoList.Contains("Flag ID: ") Then
            Dim array As String() = FlagInfoList.Split(New String() {"Flag ID: "}, StringSplitOptions.None)

            ' Starts at 1 because element 0 holds the text before the first marker and is never a
            ' flag.
            For i As Integer = 1 To array.GetUpperBound(0)
                If array(i).Contains("Page ") Then
                    ' Keys.LineFeed converts to the newline character. With at least two line
                    ' feeds in the whole input, a segment is cut at "Page ". Otherwise a segment
                    ' containing "Page " is dropped entirely.
                    If FlagInfoList.Split(Convert.ToChar(Keys.LineFeed)).GetUpperBound(0) > 1 Then
                        array(i) = array(i).Split({"Page "}, StringSplitOptions.None)(0)
                    Else
                        array(i) = ""
                    End If
                End If

                If Not array(i) = "" Then
                    List.Add(New Flag(array(i)))
                End If
            Next
        End If
    End Sub
End Class

End Namespace
