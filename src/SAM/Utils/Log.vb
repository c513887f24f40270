' Appends timestamped lines to SAM.log in the application folder. Each write opens the file,
' writes one line and closes it. A file larger than 10000 bytes is deleted and started again with
' a header that holds the assembly name and version.
Imports SAM.Utils.Tools
Imports System.IO
Namespace SAM.Utils
Public Class Log

    Private Shared Function GetLogFife() As System.IO.StreamWriter

        Dim FullPath As String = $"{My.Application.Info.DirectoryPath}\SAM.log"

        If Not CheckFileExist(FullPath, False) Then
            Return InitializeLogFile(FullPath)
        Else
            Dim fi As System.IO.FileInfo = New System.IO.FileInfo(FullPath)
            If fi.Length > 10000 Then
                System.IO.File.Delete(FullPath)
                Return InitializeLogFile(FullPath)
            End If
            Return System.IO.File.AppendText(FullPath)
        End If

    End Function

    ''' <summary>
    ''' The header is written through a create stream, which is then closed and reopened for
    ''' appending. Nothing is returned if the file check fails, and the callers then skip the write.
    ''' </summary>
    Private Shared Function InitializeLogFile(ByVal Path As String) As System.IO.StreamWriter
        Dim SW As System.IO.StreamWriter = System.IO.File.CreateText(Path)
        If CheckFileExist(Path, False) Then
            SW.WriteLine($"{My.Application.Info.AssemblyName} - {My.Application.Info.Version.Major}.{My.Application.Info.Version.Minor}.{My.Application.Info.Version.Build}{Environment.NewLine}----------------")
            SW.Close()
            SW = System.IO.File.AppendText(Path)
            Return SW
        End If
        Return Nothing
    End Function

    Public Shared Sub WriteLog(ByVal ex As Exception)
        Dim SW As System.IO.StreamWriter = GetLogFife()
        If SW IsNot Nothing Then
            ' Newlines in the stack trace are replaced with " - ", so each exception takes exactly
            ' one log line.
            SW.WriteLine($"{DateTime.Now.ToShortDateString()}-{DateTime.Now.ToLongTimeString()}: Exception Type: {ex.GetType} : Exception: Name: {ex.TargetSite.Name} - Message -> {ex.Message} - Source: {ex.Source} - {ReplaceNewLines(ex.StackTrace, " - ")}")
            SW.Close()
        End If
    End Sub


    ''' <summary>
    ''' Writes a plain message; the level defaults to "Info".
    ''' </summary>
    Public Shared Sub WriteLog(ByVal value As String, Optional ByVal LogType As String = "Info")
        Dim SW As System.IO.StreamWriter = GetLogFife()
        If SW IsNot Nothing Then
            SW.WriteLine($"{DateTime.Now.ToShortDateString()}-{DateTime.Now.ToLongTimeString()}: {LogType}: {value}")
            SW.Close()
        End If
    End Sub

End Class
End Namespace
