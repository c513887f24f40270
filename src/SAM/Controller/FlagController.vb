' Fetches the server's flag list, which may span several pages, and keeps it as a Flags object for
' lookups. In normal runs each page is requested with the flags-list command and read back from
' the clipboard, and the page count is taken from the first page's text. In debug mode the text
' comes from debug lists instead. GetFlagLocationByID searches the Flags of the last successful
' Read, so Read must run first.
Imports SAM.Models
Imports SAM.Utils

Namespace SAM.Controller
    Public Class FlagController
        Private ReadOnly Scum As ScumController

        Private _Flags As Flags
        Public Property Flags As Flags
            Get
                Return Me._Flags
            End Get
            Private Set(value As Flags)
                Me._Flags = value
            End Set
        End Property

        Public Sub New(ScumController As ScumController)
            Me.Scum = ScumController
        End Sub

        ''' <summary> Reads all Flags from Server to List </summary>
        Public Function Read() As Flags
            If MainView.isDebugging Then
                Dim strFlag As String = Tools.GetDebugLists("flags")
                ' A returned text of "flags1" is treated as a missing debug file: a message box is
                ' shown and Nothing returned.
                If strFlag = "flags1" Then
                    MessageBox.Show("Debugdatei: " & strFlag & " nicht gefunden!")
                    Return Nothing
                End If
                ' Empty debug text skips this block, so Read falls through to the server path
                ' below.
                If strFlag <> "" Then
                    ' ermitteln von wieviele Seiten wir haben
                    Dim countFlagPages As Integer = Me.GetCountOfFlagPages(strFlag)
                    If countFlagPages = 0 Then Return Nothing

                    If countFlagPages > 1 Then
                        For i = 2 To countFlagPages
                            ' Every extra page appends the text of the same "flags2" debug list.
                            Dim strFlagCont As String = Tools.GetDebugLists("flags2")
                            If strFlagCont = "flags2" Then
                                MessageBox.Show("Debugdatei: " & strFlagCont & " nicht gefunden!")
                                Return Nothing
                            End If
                            If strFlagCont <> "" Then
                                strFlag &= Environment.NewLine & strFlagCont
                            End If
                        Next
                    End If
                    ' Flags is stored as well as returned, so later lookups use this result.
                    Me.Flags = New Flags(strFlag)
                    Return Me.Flags
                End If
            End If

            Dim FlagListContent As String = Me.GetFlagList("1")
            If FlagListContent <> "" Then
                ' ermitteln aller vorhanden Seiten
                Dim countFlagPages As Integer = Me.GetCountOfFlagPages(FlagListContent)
                If countFlagPages = 0 Then Return Nothing

                If countFlagPages > 1 Then
                    For i = 2 To countFlagPages
                        ' Each later page is requested with the same command and read from the
                        ' clipboard, which is checked every 300 ms until it holds other text than
                        ' before or about 1 s has passed. Empty or unchanged clipboard text is not
                        ' appended.
                        Dim PreviousPage As String = Clipboard.GetText
                        Me.Scum.Send($"{ScumController.cmd.FlagsList}{i.ToString} True", False, True)
                        Dim waited As Integer = 0
                        Do
                            Threading.Thread.Sleep(300)
                            waited += 300
                        Loop While Clipboard.GetText = PreviousPage AndAlso waited < 1000
                        If Clipboard.GetText <> "" AndAlso Clipboard.GetText <> PreviousPage Then
                            FlagListContent &= Environment.NewLine & Clipboard.GetText
                        End If
                    Next
                End If
                Me.Flags = New Flags(FlagListContent)
                Return Me.Flags
            Else
                ' Nothing is returned and Flags keeps its previous value when the first page
                ' yields no text.
                Return Nothing
            End If
        End Function

        ''' <summary> Gets location from external ID of Flag. </summary>
        Public Function GetFlagLocationByID(FlagInfo As String) As String
            Dim ID As String = GetIDFromFlagInfo(FlagInfo)

            If ID = "" Then
                Return ""
            End If

            ' Me.Flags is Nothing until Read succeeds, so this loop needs a prior successful Read;
            ' the first flag with a matching ID wins.
            For Each currentFlag As Flag In Me.Flags.List
                If currentFlag.ID = ID Then
                    Return currentFlag.Position
                End If
            Next

            Return ""
        End Function


        ''' <summary> Return ID of Flag info string </summary>
        Private Function GetIDFromFlagInfo(FlagInfo As String) As String
            If FlagInfo.Contains("|") AndAlso FlagInfo.Split(Convert.ToChar("|")).GetUpperBound(0) >= 2 Then
                ' The ID is the third "|"-separated field, trimmed: "a | b | 42 | c" gives "42";
                ' fewer than three fields gives an empty ID and an empty result.
                Return FlagInfo.Split(Convert.ToChar("|"))(2).Trim
            Else
                Return ""
            End If
        End Function

        ''' <summary> Return the count of FlagPages from a string </summary>
        Private Function GetCountOfFlagPages(FlagInfoString As String) As Integer
            If FlagInfoString <> "" Then

                Dim lineBreak(0) As String
                ' The separator is a line feed followed by a carriage return; the next split then
                ' cuts the first part at its first line feed, so plain line feeds are handled too.
                lineBreak(0) = Convert.ToChar(10) & Convert.ToChar(13)
                Dim Lines() As String = FlagInfoString.Split(lineBreak, StringSplitOptions.None)
                Dim strLine As String = Lines(0)

                strLine = strLine.Replace("Page 1/", "")
                strLine = strLine.Split(Convert.ToChar(10))(0)

                ' For a first line "Page 1/3" followed by a line feed, the text reduces to "3" and
                ' 3 is returned; anything not an integer counts as a single page, and empty input
                ' gives 0.
                If Tools.IsInteger(strLine) Then
                    Return Integer.Parse(strLine)
                Else
                    Return 1
                End If
            Else
                Return 0
            End If
        End Function

        ''' <summary> Gets a special page of flag list </summary>
        Private Function GetFlagList(FlagListPage As String) As String
            'Copy Flags to Clipboard
            If Me.Scum.Send($"{ScumController.cmd.FlagsList}{FlagListPage} true", False, True) Then
                Try                               'IF DOESN'T WORK: INCREASE TIME
                    ' The pause gives the server output time to reach the clipboard; a clipboard
                    ' read failure is logged and yields an empty page.
                    Threading.Thread.Sleep(1000)
                    Return Clipboard.GetText
                Catch ex As Exception
                    Utils.Log.WriteLog(ex)
                    Return ""
                End Try
            Else
                Return ""
            End If
        End Function
    End Class
End Namespace
