' Keeps the commands from the configured command file in a BindingList, so bound controls follow
' changes, and adds, removes and sends them through the shared ScumController. The file is the
' source of truth: Save appends a line and Remove rewrites the file, and both then reload List
' from it before raising CommandsChanged.
Imports System.ComponentModel
Imports System.IO
Imports SAM.Models
Imports SAM.Utils


Namespace SAM.Controller
    Public Class CommandController

        Public ReadOnly Property List As New BindingList(Of Command)
        Private Property Config As New AppConfig
        Private ReadOnly Scum As ScumController


        Public Sub New(ScumController As ScumController)
            Me.Scum = ScumController
            Me.ReadCommands()
        End Sub


        ''' <summary> Reads all Commands from CommandFilePath to List </summary>
        Public Sub ReadCommands()
            Me.List.Clear()

            ' Without the file List stays empty; only non-empty lines starting with "#" that parse
            ' into a valid Command are kept, so other lines are skipped.
            If Tools.CheckFileExist(Config.CommandFilePath, False) Then
                Dim reader As StreamReader = File.OpenText(Config.CommandFilePath)
                While reader.EndOfStream = False
                    Dim line As String = reader.ReadLine()

                    If line <> "" Then
                        If line.Substring(0, 1) = "#" Then
                            Dim obj As New Command(line)
                            If obj.IsValid Then
                                Me.List.Add(obj)
                            End If
                        End If
                    End If
                End While
                reader.Close()
            End If
        End Sub

        ''' <summary> Saves a new command to filesystem and raises an event that the list has changed </summary>
        Public Sub Save(value As String)
            If value.Substring(0, 1) <> "#" Then
                Tools.SendMsg(Tools.GetStr("CommandInvalid"))
                Exit Sub
            End If

            Dim tmpCommand As Command = New Command(value)

            ' Duplicates are judged by CommandBase, so a second entry with the same base but
            ' different full text is refused.
            For Each cmd As Command In List
                If cmd.CommandBase = tmpCommand.CommandBase Then
                    Tools.SendMsg(Tools.GetStr("CommandExists"))
                    Exit Sub
                End If
            Next

            If tmpCommand.IsValid Then
                ' The reload after the file write replaces this in-memory add; if the file does
                ' not exist, the command stays only in List and no event is raised.
                Me.List.Add(tmpCommand)
            Else
                Tools.SendMsg($"{Tools.GetStr("InvalidCommand")}{Environment.NewLine}{tmpCommand.CommandFullString}")
                Exit Sub
            End If

            If Tools.CheckFileExist(Config.CommandFilePath, False) Then
                Try
                    Using sw As StreamWriter = File.AppendText(Config.CommandFilePath)
                        ' The leading newline puts the new command on its own line after the last
                        ' existing one.
                        sw.Write(Environment.NewLine & tmpCommand.CommandFullString)
                        sw.Close()
                    End Using
                    Me.ReadCommands()
                    RaiseEvent CommandsChanged()
                Catch ex As Exception
                    Log.WriteLog(ex)
                    Tools.SendMsg($"{Tools.GetStr("SaveError")} {Config.CommandFilePath}")
                End Try
            End If
        End Sub


        ''' <summary> Deletes a command for filesystem </summary>
        Public Sub Remove(value As String)
            Dim completeString As String = ""
            Dim _removed As Boolean = False

            For Each cmd As Command In Me.List
                If cmd.Command = value Then
                    ' Only the first command whose Command equals value is removed, and the loop
                    ' is left at once because List has just changed under the enumeration.
                    Me.List.Remove(cmd)
                    _removed = True
                    Exit For
                End If
            Next

            If _removed Then
                For Each cmd As Command In Me.List
                    ' The file is rebuilt from the remaining commands alone, one CommandFullString
                    ' per line.
                    completeString &= cmd.CommandFullString & Environment.NewLine
                Next

                IO.File.WriteAllText(Config.CommandFilePath, completeString)
                Me.ReadCommands()
                RaiseEvent CommandsChanged()
            End If
        End Sub

        ''' <summary> Send a command to the Server </summary>
        Public Sub SendCommand(CommandLine As String)
            Me.Scum.Send(CommandLine, False, True)
        End Sub

        Public Event CommandsChanged()
    End Class
End Namespace
