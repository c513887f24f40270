' Manages saved locations as one file per location in the configured location folder, in the same
' way as AnnouncementController: List is rebuilt from file names, and Save and Remove reload it
' before raising LocationsChanged. Saved text has the teleport command stripped and trailing
' carriage returns cut, and GetLocationContent also strips trailing newlines on read.
Imports System.IO
Imports SAM.Models
Imports SAM.Utils

Namespace SAM.Controller
    Public Class LocationController
        Public ReadOnly Property List As New List(Of Location)   'Holds all telespots from files
        Private Property Config As New AppConfig

        Public Sub New()
            Me.ReadLocations()
        End Sub

        ''' <summary> Reads all locations for filesystem and save it to List </summary>
        Public Sub ReadLocations()
            Me.List.Clear()
            Dim dirInfo As DirectoryInfo = New DirectoryInfo(Config.LocationFolder)

            For Each fi As FileInfo In dirInfo.GetFiles("*" & FileExtension.Locations)
                Me.List.Add(New Location(fi.Name.Replace(FileExtension.Locations, "")))
            Next
        End Sub

        ''' <summary> Saves a new locations to filesystem and raises an event that the list has changed </summary>
        Public Sub Save(Name As String, Value As String)
            If Name = "" Or Value = "" Then Exit Sub

            Try
                ' CreateText overwrites a location of the same name; after a write failure the
                ' exception is logged, the user is told, and no event is raised.
                Using sw As StreamWriter = File.CreateText(Config.LocationFolder & "\" & Name & FileExtension.Locations)
                    sw.Write(PrepareValue(Value))
                    sw.Close()
                End Using
                Me.ReadLocations()
                RaiseEvent LocationsChanged()
            Catch ex As Exception
                Log.WriteLog(ex)
                Tools.SendMsg($"{Tools.GetStr("SaveError")} {Config.LocationFolder}")
            End Try
        End Sub

        Private Function PrepareValue(Value As String) As String
            ' Every occurrence of the teleport command is removed regardless of letter case, so a
            ' copied teleport line is stored without its command.
            If Value.ToLower.Contains(ScumController.cmd.Teleport.ToLower) Then
                Value = Replace(Value, ScumController.cmd.Teleport, "", Compare:=CompareMethod.Text)
            End If
            ' Only carriage-return characters at the end are trimmed; a trailing line feed stays
            ' in the file.
            Value = Value.TrimEnd(Convert.ToChar(13))
            Return Value
        End Function

        ''' <summary> Deletes a location for filesystem </summary>
        Public Sub Remove(value As String)
            If value = "" Then Exit Sub
            Dim sPath As String = Config.LocationFolder & "\" & value & FileExtension.Locations

            If Tools.CheckFileExist(sPath, False) Then
                File.Delete(sPath)
                Me.ReadLocations()
                RaiseEvent LocationsChanged()
            End If
        End Sub
        ''' <summary> Get content from a location </summary>
        Public Function GetLocationContent(value As String) As String
            ' A missing file gives empty content.
            If Tools.CheckFileExist(Config.LocationFolder & "\" & value & FileExtension.Locations, False) Then
                Return Tools.RemoveNewLinesAtEndOfString(New Location(value).Content)
            Else
                Return ""
            End If
        End Function

        Public Event LocationsChanged()
    End Class
End Namespace
