' Keeps one ServerLogs collection built from log file folders; callers can read it, but only Read
' replaces it.
Imports SAM.Models

Namespace SAM.Controller
    Public Class ServerLogController

        Private _ServerLogs As Models.ServerLogs
        Public Property ServerLogs As Models.ServerLogs
            Get
                Return Me._ServerLogs
            End Get
            Private Set(value As Models.ServerLogs)
                Me._ServerLogs = value
            End Set
        End Property

        Public Sub New()

        End Sub
        ''' <summary>
        ''' By default the old collection is dropped and rebuilt from the folder; with ClearList
        ''' False the folder's files are added to the existing one, which is created if none exists
        ''' yet.
        ''' </summary>
        Public Sub Read(LogFileFolderPath As String, Optional ClearList As Boolean = True)
            If ClearList = True Then
                Me.ServerLogs = Nothing
            End If

            If Me.ServerLogs Is Nothing Then
                Me.ServerLogs = New Models.ServerLogs(LogFileFolderPath)
            Else
                Me.ServerLogs.AddLogFiles(LogFileFolderPath, False)
            End If
        End Sub
    End Class
End Namespace
