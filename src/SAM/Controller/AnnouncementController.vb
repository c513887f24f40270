' Loads announcement files from the configured announcement folder into List, and writes, deletes
' and reads them by name. After each successful write or delete it reloads List and raises
' AnnouncementsChanged, so listeners see the refreshed list. Stored text has the global-message
' command removed, and SendAnnouncement puts that command back in front unless the text goes to
' chat, so saved files hold only the message body.
Imports System.IO
Imports SAM.Models
Imports SAM.Utils

Namespace SAM.Controller
    Public Class AnnouncementController
        Public ReadOnly Property List As New List(Of Announcement)   'Holds all announcements from files
        Private Property Config As New AppConfig
        Private ReadOnly Scum As ScumController

        Public Sub New(ScumController As ScumController)
            Me.Scum = ScumController
            ' Config is already set by its field initializer when this runs, so the folder path is
            ' available for the first load.
            Me.ReadAnnouncements()
        End Sub

        ''' <summary> Reads all announcements from filesystem and save it to List </summary>
        Public Sub ReadAnnouncements()
            Me.List.Clear()
            Dim dirInfo = New DirectoryInfo(Config.AnnouncementFolder)

            For Each fi As FileInfo In dirInfo.GetFiles("*" & FileExtension.Announcements)
                Me.List.Add(New Announcement(fi.Name.Replace(FileExtension.Announcements, "")))
            Next
        End Sub


        ''' <summary> Saves a new announcement to filesystem and raises an event that the list has changed </summary>
        Public Sub Save(Name As String, Value As String)
            If Name = "" Or Value = "" Then Exit Sub

            Try
                ' CreateText replaces a file of the same name, so saving an existing name
                ' overwrites its content.
                Using sw As StreamWriter = File.CreateText($"{Config.AnnouncementFolder}\{Name}{FileExtension.Announcements}")
                    sw.Write(PrepareValue(Value))
                    sw.Close()
                End Using
                ' Reloading before the event means handlers read the new List; on any failure the
                ' user gets a message and no event is raised.
                Me.ReadAnnouncements()
                RaiseEvent AnnouncementsChanged()
            Catch ex As Exception
                Tools.SendMsg($"{Tools.GetStr("SaveError")} {Config.AnnouncementFolder}")
            End Try
        End Sub


        Private Function PrepareValue(value As String) As String
            ' The check and the removal both ignore letter case, and every occurrence is removed,
            ' so text pasted with the command in any case is stored as the bare message.
            If value.ToLower.Contains(ScumController.cmd.GlobalMessage.ToLower) Then
                value = Replace(value, ScumController.cmd.GlobalMessage, "", Compare:=CompareMethod.Text)
            End If

            value = Tools.RemoveNewLinesAtEndOfString(value)
            Return value
        End Function

        ''' <summary> Deletes a announcement for filesystem </summary>
        Public Sub Remove(value As String)
            If value = "" Then Exit Sub
            Dim sPath As String = $"{Config.AnnouncementFolder}\{value}{FileExtension.Announcements}"

            If Tools.CheckFileExist(sPath, False) Then
                File.Delete(sPath)
                Me.ReadAnnouncements()
                RaiseEvent AnnouncementsChanged()
            End If
        End Sub

        ''' <summary> Get content from announcement </summary>
        Public Function GetAnnoucementContent(value As String) As String
            If Tools.CheckFileExist($"{Config.AnnouncementFolder}\{value}{FileExtension.Announcements}", False) Then
                Return New Announcement(value).Content
            Else
                Return ""
            End If
        End Function

        ''' <summary> Sends a announcement to the server </summary>
        Public Sub SendAnnouncement(AnnouncementName As String, Optional SendToChat As Boolean = False)
            If AnnouncementName = "" Then Exit Sub

            ' A missing announcement file gives empty content here.
            If Not SendToChat Then
                Me.Scum.Send(ScumController.cmd.GlobalMessage & Me.GetAnnoucementContent(AnnouncementName), False, True)
            Else
                Me.Scum.Send(Me.GetAnnoucementContent(AnnouncementName), False, True)
            End If
        End Sub

        Public Event AnnouncementsChanged()
    End Class
End Namespace
