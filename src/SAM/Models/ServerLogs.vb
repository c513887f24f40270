' Describes server log files and pulls coordinates out of their entries. ServerLogs scans a folder
' for .log files and wraps each in a ServerLog, which derives a type and a date from the file
' name's last underscore segment. GetCoordinates picks a parser by log type and entry shape. Each
' parser splits the entry on fixed marker text, prefixes a label from Tools.GetStr, and returns an
' empty string when its markers are absent.
Imports SAM.Controller
Imports SAM.Utils
Imports System.IO

Namespace SAM.Models
Public Class ServerLog
    Public Property Name As String
    Public Property FileName As String
    Public Property FullName As String
    Public Property Path As String
    Public Property LogType As String
    Public Property LogDate As String
    Public Property Size As String
    Public Sub New(LogFileInfo As FileInfo)
        ' Every ".log" occurrence is removed from the name, and the type and date are then parsed
        ' from that stripped name.
        Name = LogFileInfo.Name.Replace(".log", "")
        FileName = LogFileInfo.Name.Trim
        FullName = LogFileInfo.FullName.Trim
        Path = LogFileInfo.DirectoryName.Trim
        LogType = GetLogFileType(Name).Trim
        LogDate = GetLogFileDate(Name)
        Size = LogFileInfo.Length.ToString.Trim
    End Sub

    Private Function GetLogFileType(value As String) As String
        ' Removes "_" plus the last underscore segment, so "kill_123" becomes "kill". A name
        ' without "_" comes back unchanged, because "_kill" never matches "kill".
        Return value.Replace("_" & value.Split(Convert.ToChar("_"))(value.Split(Convert.ToChar("_")).GetUpperBound(0)), "")
    End Function
    Private Function GetLogFileDate(value As String) As String
        ' Takes the last underscore segment and joins its first eight characters with dots as 4, 2
        ' and 2, so segment 12345678xx gives 1234.56.78. A segment shorter than eight characters
        ' makes Substring throw.
        Dim tmp As String = value.Split(Convert.ToChar("_"))(value.Split(Convert.ToChar("_")).GetUpperBound(0))
        tmp = String.Format("{0}.{1}.{2}", tmp.Substring(0, 4), tmp.Substring(4, 2), tmp.Substring(6, 2))
        Return tmp.Trim
    End Function

    Public Function GetCoordinates(LogFileType As String, LogFileEntry As String) As String
        ' Any other type gives an empty string. Kill entries containing "Died" go to the
        ' bracketed-text parser; the rest go to the JSON-like parser only when they carry the
        ' killer ServerLocation key.
        Select Case LogFileType
            Case ScumController.ServerLogFileType.Login
                Return GetLoginCoordinates(LogFileEntry)
            Case ScumController.ServerLogFileType.Kill
                If LogFileEntry.Contains("Died") Then
                    Return GetKillCoordinatesVarianteTwo(LogFileEntry)
                ElseIf LogFileEntry.Contains("Killer"":{""ServerLocation") AndAlso Not LogFileEntry.Contains("Died") Then
                    Return GetKillCoordinatesVarianteOne(LogFileEntry)
                Else
                    Return ""
                End If
            Case ScumController.ServerLogFileType.GamePlay
                Return GetTrapCoordinates(LogFileEntry)
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Handles only entries containing "Trap] ". The coordinate text is everything after "Location:
    ''' X=", cleaned by CleanCoordFromLog and given the TrapLocation label.
    ''' </summary>
    Private Function GetTrapCoordinates(LogFileEntry As String) As String
        Dim t(0) As String
        Dim value As String = ""

        If LogFileEntry.Contains("Trap] ") Then
            If LogFileEntry.Contains("Location: X=") Then
                t(0) = "Location: X="
                value = LogFileEntry.Split(t, StringSplitOptions.None)(1).ToString
            End If
            If Not value = "" Then value = Tools.GetStr("TrapLocation") & " " & Tools.CleanCoordFromLog(value)
            Return value
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Takes everything after " logged in at: " and cleans it with CleanCoord rather than
    ''' CleanCoordFromLog.
    ''' </summary>
    Private Function GetLoginCoordinates(LogFileEntry As String) As String
        Dim t(0) As String
        Dim value As String = ""
        If LogFileEntry.Contains(" logged in at: ") Then
            t(0) = " logged in at: "
            value = LogFileEntry.Split(t, StringSplitOptions.None)(1).ToString
        End If
        If Not value = "" Then value = Tools.GetStr("LastLogInCoord") & " " & Tools.CleanCoord(value)
        Return value
    End Function
    ''' <summary>
    ''' Cuts the killer and victim server locations out of the entry: the text after each
    ''' ServerLocation X key, up to the following ClientLocation key. The result is "killer|victim",
    ''' each part labelled, and is returned only when both parts were found.
    ''' </summary>
    Private Function GetKillCoordinatesVarianteOne(LogFileEntry As String) As String
        Dim t(0) As String
        Dim Killervalue As String = ""
        Dim VictimValue As String = ""

        'Killer
        If LogFileEntry.Contains("{""Killer"":{""ServerLocation"":{""X"": ") Then
            t(0) = "{""Killer"":{""ServerLocation"":{""X"": "
            Killervalue = LogFileEntry.Split(t, StringSplitOptions.None)(1).ToString
        End If
        If Killervalue.Contains("},""ClientLocation""") Then
            t(0) = "},""ClientLocation"""
            Killervalue = Killervalue.Split(t, StringSplitOptions.None)(0).ToString
        End If
        If Not Killervalue = "" Then Killervalue = Tools.GetStr("KillerLocation") & " " & Tools.CleanCoordFromLog(Killervalue)
        'Victim
        If LogFileEntry.Contains("""Victim"":{""ServerLocation"":{""X"": ") Then
            t(0) = """Victim"":{""ServerLocation"":{""X"": "
            VictimValue = LogFileEntry.Split(t, StringSplitOptions.None)(1).ToString
        End If
        If LogFileEntry.Contains("},""ClientLocation"":{""X"": ") Then
            t(0) = "},""ClientLocation"":{""X"": "
            VictimValue = VictimValue.Split(t, StringSplitOptions.None)(0).ToString
        End If
        If Not VictimValue = "" Then VictimValue = Tools.GetStr("VictimLocation") & " " & Tools.CleanCoordFromLog(VictimValue)
        If Not VictimValue = "" AndAlso Not Killervalue = "" Then
            Return String.Format("{0}|{1}", Killervalue, VictimValue)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' The killer text follows C[KillerLoc, S[KillerLoc or S:[KillerLoc, tried in that order, with
    ''' the last form assumed when neither earlier one appears. The victim text follows VictimLoc,
    ''' is cut before the next C[KillerLoc and has its brackets removed. Both parts must be
    ''' non-empty for the pipe-joined result.
    ''' </summary>
    Private Function GetKillCoordinatesVarianteTwo(LogFileEntry As String) As String
        Dim t(0) As String
        Dim Killervalue As String = ""
        Dim VictimValue As String = ""
        'Killer
        If LogFileEntry.Contains(" C[KillerLoc : ") Then
            t(0) = " C[KillerLoc : "
            Killervalue = LogFileEntry.Split(t, StringSplitOptions.None)(1).ToString
        ElseIf LogFileEntry.Contains(" S[KillerLoc : ") Then
            t(0) = " S[KillerLoc : "
            Killervalue = LogFileEntry.Split(t, StringSplitOptions.None)(1).ToString
        Else
            t(0) = " S:[KillerLoc : "
            Killervalue = LogFileEntry.Split(t, StringSplitOptions.None)(1).ToString
        End If

        ' The KillerLocation label is added, and the text cut, only when VictimLoc follows the
        ' killer text.
        If Killervalue.Contains(" VictimLoc: ") Then
            t(0) = " VictimLoc: "
            If Not Killervalue = "" Then Killervalue = Tools.GetStr("KillerLocation") & " " & Killervalue.Split(t, StringSplitOptions.None)(0).ToString
        End If
        'Victim
        If LogFileEntry.Contains(" VictimLoc: ") Then
            t(0) = " VictimLoc: "
            VictimValue = LogFileEntry.Split(t, StringSplitOptions.None)(1).ToString
        End If
        If VictimValue.Contains("] C[KillerLoc: ") Then
            t(0) = "] C[KillerLoc: "
            VictimValue = VictimValue.Split(t, StringSplitOptions.None)(0).ToString
        End If
        If Not VictimValue = "" Then VictimValue = Tools.GetStr("VictimLocation") & " " & VictimValue.Replace("]", "")
        If Not VictimValue = "" AndAlso Not Killervalue = "" Then
            Return String.Format("{0}|{1}", Killervalue, VictimValue)
        End If
        Return ""
    End Function

End Class
Public Class ServerLogs
    Public Property List As List(Of ServerLog)
    Public Sub New(LogFileFolderPath As String)
        List = New List(Of ServerLog)
        AddLogFiles(LogFileFolderPath)
    End Sub

    ''' <summary>
    ''' A missing folder leaves the list untouched. ClearList True replaces the list, while False
    ''' appends, so scanning the same folder twice gives duplicates. Files of 98 bytes or less are
    ''' skipped.
    ''' </summary>
    Public Sub AddLogFiles(LogFileFolderPath As String, Optional ClearList As Boolean = True)
        If Tools.CheckFolderExist(LogFileFolderPath, False) Then
            If ClearList Then Me.Clear()
            Dim DirInfo As DirectoryInfo = New DirectoryInfo(LogFileFolderPath)
            Dim DirFilesInfo As FileInfo() = DirInfo.GetFiles("*.log")
            For Each File As FileInfo In DirFilesInfo
                If File.Length > 98 Then List.Add(New ServerLog(File))
            Next
        End If
    End Sub
    Public Sub Clear()
        List.Clear()
    End Sub
End Class
End Namespace
