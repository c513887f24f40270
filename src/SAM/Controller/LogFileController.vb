' Builds a LogFile from a path and returns it only when its isValid check passes, otherwise
' Nothing; it also declares a LogFileChanged event carrying a path and an action.
Imports SAM.Models

Namespace SAM.Controller
    Public Class LogFileController
        Public Delegate Sub LogFileChangedEventHandler(LogFilePath As String, Action As String)
        Public Event LogFileChanged As LogFileChangedEventHandler

        Public Function GetLogFile(Path As String) As LogFile
            Dim newLogFile As New LogFile(Path)
            If newLogFile.isValid Then
                Return newLogFile
            Else
                Return Nothing
            End If
        End Function


    End Class
End Namespace
