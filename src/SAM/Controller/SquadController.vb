Imports SAM.Models
Imports SAM.Utils

Namespace SAM.Controller

    ''' <summary>
    ''' Reads squads from the game's output and resets single squads by ID.
    ''' </summary>
    Public Class SquadController


        Private ReadOnly Scum As ScumController

        Private _Squads As Squads

        Public Property Squads() As Squads
            Get
                Return _Squads
            End Get
            Private Set(ByVal value As Squads)
                _Squads = value
            End Set
        End Property

        Public Sub New(ScumController As ScumController)
            Scum = ScumController
        End Sub

        ''' <summary>
        ''' Returns Nothing when no list text was obtained. Squads is still replaced by a new, empty
        ''' instance in that case.
        ''' </summary>
        Public Function Read() As Squads
            Squads = New Squads()
            If MainView.isDebugging Then
                Dim TmpString As String
                TmpString = Tools.GetDebugLists("squads")

                ' A result equal to the requested name is treated as a missing debug file.
                If TmpString = "squads" Then
                    MessageBox.Show($"Debugdatei: {TmpString} nicht gefunden!")
                    Return Nothing
                ElseIf TmpString <> "" Then
                    Squads.ReadSquads(TmpString)
                    Return Squads
                Else
                    Return Nothing
                End If
            Else
                Dim TmpString = GetSquadList()
                If TmpString <> "" Then
                    Squads.ReadSquads(TmpString)
                    Return Squads
                Else
                    Return Nothing
                End If


            End If

        End Function

        Public Sub ResetSquad(Value As String)
            If Tools.AskUser(Tools.GetStr("AskDeleteSquad") + Environment.NewLine + Value) Then
                ' For "Name (SquadID: 42)" plus CR, the text after "SquadID: " is "42)" plus CR.
                ' Removing the CR and then the last character leaves "42".
                If Value.Contains(" (SquadID: ") Then
                    Dim SpaceString() As String = Value.Split(New String() {"SquadID: "}, StringSplitOptions.None)

                    Value = SpaceString(1)
                End If


                Value = Value.Replace(Convert.ToChar(13), "")
                ' Always drops one trailing character, so the value must have at least one
                ' character left after the CR is removed.
                Value = Value.Substring(0, Value.Length - 1)

                ' The list is read again only when the command was actually sent.
                If Scum.Send($"{ScumController.cmd.ResetSquadInfo}{Value}", False) Then Read()
            End If

        End Sub


        Public Function GetFilteredSquadMembers(Search As String) As List(Of SquadMember)
            Dim SquadMembers As New List(Of SquadMember)

            For Each SquadEntry As Squad In Squads.List
                For Each Member As SquadMember In SquadEntry.Members
                    ' An empty search returns every member; otherwise it is a case-insensitive
                    ' substring match on MemberInfoLong.
                    If (Search <> "" And Member.MemberInfoLong.ToLower.Contains(Search.ToLower)) Or Search = "" Then
                        SquadMembers.Add(Member)
                    End If

                Next
            Next

            Return SquadMembers
        End Function


        Private Function GetSquadList() As String
            ' The game's answer is expected on the clipboard, read after a 1 second wait.
            ' Clipboard access needs an STA thread; failures are logged and give "".
            If Scum.Send(ScumController.cmd.SquadList, False, True) Then
                Try
                    Threading.Thread.Sleep(1000)
                    Return Clipboard.GetText
                Catch ex As Exception
                    Log.WriteLog(ex)
                    Return ""
                End Try
            Else
                Return ""
            End If
        End Function

    End Class
End Namespace
