Imports System.IO
Imports SAM.Models
Imports SAM.Utils

Namespace SAM.Models
''' <summary>
''' Wraps a ban, mute or silence log, keeping LogEntries in step with the file's non-empty lines.
''' </summary>
Public Class LogFile
    Public Property _isValid As Boolean
    Private Property ResponsibleAction As String
    Private Property LogFileName As String
    Public Property Path As String
        Get
            Return _Path
        End Get
        Private Set(value As String)
            _Path = value.Trim
        End Set
    End Property
    Private _Path As String
    ''' <summary>
    ''' Reads and writes the _isValid property.
    ''' </summary>
    Public Property isValid As Boolean
        Get
            Return _isValid
        End Get
        Private Set(value As Boolean)
            _isValid = value
        End Set
    End Property
    Public ReadOnly Property LogEntries As List(Of String)

    ''' <summary>
    ''' Order matters here: LogEntries must exist before ReadLogFile, and LogFileName must be set
    ''' before SetResponsibleAction.
    ''' </summary>
    Public Sub New(LogFilePath As String)
        _LogEntries = New List(Of String)
        Path = LogFilePath
        ' FileInfo.Name strips the folder, so "...\Logs\ban.log" becomes "ban.log".
        LogFileName = New IO.FileInfo(Path).Name
        SetResponsibleAction()
        ReadLogFile()
    End Sub

    Private Sub SetResponsibleAction()
        ' The ".log" replace is case-sensitive and runs before ToLower. "Mute.log" maps to
        ' "Muted", but "ban.LOG" falls to the empty default.
        Select Case LogFileName.Replace(".log", "").ToLower
            Case "ban"
                ResponsibleAction = "Banned"
            Case "mute"
                ResponsibleAction = "Muted"
            Case "silence"
                ResponsibleAction = "Silenced"
            Case Else
                ResponsibleAction = ""
        End Select
    End Sub

    ''' <summary>
    ''' Reloads every non-empty line. A missing file clears Path to "" and marks the log invalid,
    ''' while the existing entries are left as they were.
    ''' </summary>
    Private Sub ReadLogFile()
        If Tools.CheckFileExist(Path, False) Then
            LogEntries.Clear()

            Dim LogFile As IO.StreamReader = System.IO.File.OpenText(Path)
            Do
                Dim line As String = LogFile.ReadLine
                If line <> "" Then
                    LogEntries.Add(line)
                End If
            Loop Until LogFile.EndOfStream
            LogFile.Close()
            isValid = True
        Else
            Path = ""
            isValid = False
        End If
    End Sub

    ''' <summary>
    ''' Rejects an entry whose text before the first " | " is empty, or one already contained in any
    ''' line of the file. For example, "id | name" is stored as "id | name (Banned on &lt;short
    ''' date&gt;)".
    ''' </summary>
    Public Function AddEntry(ByVal Entry As String) As Boolean
        If Entry.Split(New String() {" | "}, StringSplitOptions.None)(0) = "" Then
            Return False
        ElseIf Entry = "" Then
            Return False
        ElseIf CheckIfEntryAlreadyExist(Entry, Path) Then
            Return False
        Else
            Dim tmpEntry As String = Entry & " (" & ResponsibleAction & " on " & Date.Today.ToShortDateString & ")"
            Try
                ' The file is written before the list is updated, so a failed write leaves
                ' LogEntries unchanged.
                Using LogFileWriter As IO.StreamWriter = IO.File.AppendText(Path)
                    LogFileWriter.WriteLine(tmpEntry)
                    LogFileWriter.Close()
                End Using
                LogEntries.Add(tmpEntry)
            Catch ex As Exception
                Log.WriteLog(ex)
                Tools.SendMsg(Tools.GetStr("ErrorWritingLog"))
                Return False
            End Try
            Return True
        End If
    End Function

    ''' <summary>
    ''' Removes every file line containing the key from GetSteamID, rewrites the file, and reloads
    ''' LogEntries from it. Returns True even when no line matched.
    ''' </summary>
    Public Function RemoveEntry(ByVal LogFileEntry As String) As Boolean
        If Not Tools.CheckFileExist(Path, False) Then
            Return False
        ElseIf LogFileEntry = "" Then
            Return False
        Else
            LogFileEntry = GetSteamID(LogFileEntry)
            ' This local list shadows the LogEntries property; it holds only the lines to keep.
            Dim LogEntries As New List(Of String)
            For Each chLine As String In System.IO.File.ReadLines(Path)
                If Not chLine.Contains(LogFileEntry) Then
                    LogEntries.Add(chLine)
                End If
            Next
            Dim LogFileWriter As IO.StreamWriter
            LogFileWriter = IO.File.CreateText(Path)
            If LogEntries.Count > 0 Then
                For Each entry As String In LogEntries
                    LogFileWriter.WriteLine(entry)
                Next
            End If
            LogFileWriter.Close()
            ReadLogFile()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Cuts at the first "(" and then at the first " | ". For example, "id | name (Banned on x)"
    ''' gives "id | name ", which then gives "id".
    ''' </summary>
    Private Function GetSteamID(ByVal value As String) As String
        If value.Contains("(") Then
            value = value.Split(Convert.ToChar("("))(0)
        End If
        If value.Contains(" | ") Then
            value = value.Split(New String() {" | "}, StringSplitOptions.None)(0)
        End If

        Return value
    End Function

    ''' <summary>
    ''' Substring test on each line, so an entry matches any line that contains it, not only an
    ''' identical line.
    ''' </summary>
    Private Function CheckIfEntryAlreadyExist(ByVal LogFileEntry As String, ByVal FilePath As String) As Boolean
        If Not Tools.CheckFileExist(FilePath, False) Then
            Return False
        ElseIf LogFileEntry = "" Then
            Return False
        Else
            For Each chLine As String In System.IO.File.ReadLines(FilePath)
                If chLine.Contains(LogFileEntry) Then
                    Return True
                End If
            Next
            Return False
        End If
    End Function

End Class
End Namespace
