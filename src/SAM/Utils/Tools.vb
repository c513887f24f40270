Option Strict On
Imports System.Drawing
Imports System.IO
Imports System.Resources
Imports System.Windows.Forms
Imports SAM.Models
Imports SAM.Views

Namespace SAM.Utils
    Public Class Tools

        <Runtime.InteropServices.DllImport("user32", CharSet:=Runtime.InteropServices.CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)>
        Private Shared Sub keybd_event(
     ByVal bVk As Byte,
     ByVal bScan As Byte,
     ByVal dwFlags As Integer,
     ByVal dwExtraInfo As Integer
 )
        End Sub


        ''' <summary>
        ''' Zugriff auf die AppConfig-Instanz
        ''' </summary>
        Private Property Config As AppConfig

        ''' <summary>
        ''' Zugriff auf die sprachabhängigen Ressourcen, liefert Ressource-Strings und einen Fallback wenn 
        ''' eine vorhandene Sprache kein entsprechendes Segment enthält
        ''' </summary>
        Private Shared Function ResMgr() As ResourceManager
            ' The base name is built from the language setting. For example, "de" gives
            ' "SAM.strings_de-DE". A new manager is created on every call.
            Return New ResourceManager(
     "SAM.strings_" & My.Settings.Language & "-" & My.Settings.Language.ToUpper() _
     , GetType(Tools).Assembly
 )
        End Function

        ''' <summary>
        ''' Übergeben wird ein Schlüsselname aus dem sprachabhängigen strings.de.rsx File.
        ''' Daraus wird ein Wert als String zurückgeliefert.
        ''' Der Schlüssel ist in der Programmiersprache definiert, Die Werte in den RSX-Files
        ''' können übersetzt werden. 
        ''' </summary>
        Public Shared Function GetStr(value As String) As String
            ' ResourceManager.GetString returns Nothing for a key that does not exist.
            Return ResMgr().GetString(value)
        End Function

        Public Shared Sub SendMsg(Prompt As String)
            Using msgBox = New MsgBoxView(Prompt)
            End Using
        End Sub

        Public Shared Function AskUser(Prompt As String) As Boolean
            Using msgBox = New QuestionView(Prompt, False)
                ' Any result other than OK, including closing the dialog, counts as No.
                If msgBox.ShowDialog() = DialogResult.OK Then
                    Return True
                End If
                Return False
            End Using
        End Function

        Public Shared Function GetDebugLists(ListName As String) As String
            Dim sListFileName As String = ""
            Select Case ListName.ToLower
                Case "players"
                    sListFileName = "DebugScumPlayerList.txt"
                Case "squads"
                    sListFileName = "DebugScumSquadList.txt"
                Case "vehicles"
                    sListFileName = "DebugScumVehicleList.txt"
                Case "flags"
                    sListFileName = "DebugScumFlagList.txt"
                Case "flags1"
                    sListFileName = "DebugScumFlagList_page1.txt"
                Case "flags2"
                    sListFileName = "DebugScumFlagList_page2.txt"
                Case Else
                    ' An unknown list name is returned unchanged instead of file content.
                    Return ListName
            End Select

            Dim appConfig = New AppConfig()
            Dim sListFile As String = $"{appConfig.AppFolder}\{sListFileName}"
            If CheckFileExist(sListFile) Then
                ' Carriage returns are removed, so the lines are separated by LF only.
                Return IO.File.ReadAllText(sListFile).Replace(Convert.ToChar(13), "")
            End If
            ' If the file is missing, the file name is returned instead of its content.
            Return sListFileName
        End Function

        ''' <summary>
        '''     Prüfen des Datentyps des Wertes, Etwaige Leerzeichen trimmen
        ''' </summary>
        Public Shared Function CheckUserValueInput(value As String) As String
            ' An empty value passes. Integer.TryParse accepts surrounding spaces, so " 5 " passes
            ' and is then trimmed.
            If value <> "" And Not IsInteger(value) Then
                SendMsg(GetStr("ErrorInputType"))
                Return ""
            End If
            Return value.Trim
        End Function

        Public Shared Function CleanCoordFromLog(value As String) As String
            ' The whole value is lowercased. Only the y and z markers, in JSON and "y=" form, are
            ' removed.
            value = value.ToLower.Replace(",""y"":", "")
            value = value.ToLower.Replace(",""z"":", "")
            value = value.ToLower.Replace("y=", "")
            value = value.ToLower.Replace("z=", "")
            Return value
        End Function

        Public Shared Function CleanCoord(sCoordValue As String) As String
            If sCoordValue = "" Then Return sCoordValue
            ' These replacements are case-sensitive, so only the uppercase markers are removed.
            sCoordValue = sCoordValue.Replace("X=", "")
            sCoordValue = sCoordValue.Replace("Y=", "")
            sCoordValue = sCoordValue.Replace("Z=", "")
            sCoordValue = sCoordValue.Replace("}", "")
            sCoordValue = sCoordValue.Replace("{", "")
            If sCoordValue.Contains("|") Then
                ' Only the part before the first "|" is kept. For example, "{X=1 Y=2 Z=3}|a" gives
                ' "1 2 3".
                sCoordValue = sCoordValue.Split(Convert.ToChar("|"))(0)
            End If
            Return sCoordValue
        End Function

        ''' <summary>
        '''     Eingabe des Benutzers als String anfordern und das Ergebnis zurückgeben.
        ''' </summary>
        Public Shared Function GetUserInput(Prompt As String, Optional Defaultvalue As String = "") As String
            Using msgBox = New InputView(Prompt, Defaultvalue, False)
                If msgBox.ShowDialog() = DialogResult.OK Then Return msgBox.Input.Text
                Return ""
            End Using
        End Function

        ''' <summary>
        '''     SteamID aus einem String der Form "STEAMID | Playername" extahieren
        ''' </summary>
        ''' <returns>String</returns>
        Public Shared Function GetSteamID(Value As String) As String
            If Value <> "" AndAlso Value.Contains(" | ") Then
                ' For example, "123 | Name" gives "123". Text without " | " is returned unchanged.
                Value = Value.Split({" | "}, StringSplitOptions.None)(0)
            End If
            Return Value
        End Function

        Public Shared Function CheckSpace(Value As String) As String
            ' Quotes are added only when a space lies inside the text. Leading or trailing spaces
            ' alone do not trigger quoting.
            If Value.Trim.Contains(" ") Then
                Value = """" & Value & """"
            End If
            Return Value
        End Function

        ''' <summary>
        '''     Abfrage eines Datei- Ordnernames, bei Bedarf auf Existenz prüfen und optional
        '''     den Benutzer entscheiden lassen ob eine bereits existierende Datei überschrieben
        '''     werden kann. Gibt einen leeren String zurück wenn der Benutzer die Eingabe verweigert.
        ''' </summary>
        Public Shared Function GetFileNameFromUser(Path As String, FileExtension As String,
                                                   Optional DefaultValue As String = "") As String
            Dim sFileName As String = GetUserInput(GetStr("InsertFileName"), DefaultValue)

            If sFileName = "" Then Return sFileName
            If CheckFileExist($"{Path}\{sFileName}{FileExtension}") Then
                If Not AskUser(GetStr("FileExist")) Then
                    ' If the user refuses to overwrite, the prompt is shown again with the same
                    ' default until a name is accepted or left empty.
                    Return GetFileNameFromUser(Path, FileExtension, DefaultValue)
                End If
            End If
            Return sFileName
        End Function

        Public Shared Function IsInteger(value As String) As Boolean
            Dim intValue As Integer
            Return Integer.TryParse(value, intValue)
        End Function

        Public Shared Function IsDouble(value As String) As Boolean
            Dim dblValue As Double
            Return Double.TryParse(value, dblValue)
        End Function

        Public Shared Function IsLong(value As String) As Boolean
            Dim lngValue As Long
            Return Long.TryParse(value, lngValue)
        End Function

        Public Shared Function RemoveNewLinesAtEndOfString(value As String) As String
            value = value.TrimEnd(Convert.ToChar(13))
            value = value.TrimEnd(Convert.ToChar(10))
            ' For text ending in CR LF, the CR is not trimmed first because LF is last. This Trim
            ' removes the CR that is left over.
            value = value.Trim
            Return value
        End Function

        Public Shared Function ReplaceNewLines(value As String, delimitter As String) As String
            ' A CR LF pair becomes two delimiters. For example, "a" CR LF "b" with ";" gives
            ' "a;;b".
            value = value.Replace(Convert.ToChar(13), delimitter)
            value = value.Replace(Convert.ToChar(10), delimitter)
            Return value
        End Function

        ''' <summary>
        ''' Farben im DropDownButton ändern
        ''' </summary>
        ''' <param name="item">das Objekt sollte vom Type ToolStripMenuItem</param>
        Public Shared Sub SetColorForDropDownItem(item As ToolStripItem)
            item.BackColor = Color.Black
            item.ForeColor = Color.White
        End Sub

        Public Shared Sub StartProcess(Value As String)
            Try
                ' Mono looks up xdg-open for a document, folder or URL but never starts it, so it is
                ' started here; the path's backslashes would be lost as escapes on its command line.
                If Environment.OSVersion.Platform = PlatformID.Unix Then Process.Start("xdg-open", """" & Value.Replace("\", "/") & """") Else Process.Start(Value)
            Catch ex As Exception
                Log.WriteLog(ex)
                SendMsg(ex.Message & Environment.NewLine & Value)
            End Try
        End Sub

        Public Shared Sub StartProcess(Value As String, arg As String)
            Try
                Process.Start(Value, arg)
            Catch ex As Exception
                Log.WriteLog(ex)
                SendMsg(ex.Message & Environment.NewLine & Value)
            End Try
        End Sub

        Public Shared Function CheckFileExist(FilePath As String, Optional showMessage As Boolean = False) As Boolean
            If File.Exists(FilePath) Then Return True
            If showMessage = True Then SendMsg(GetStr("File") & FilePath & GetStr("NotFound"))
            Return False
        End Function

        Public Shared Function CheckFolderExist(FolderPath As String, Optional showMessage As Boolean = False) As _
            Boolean
            If Directory.Exists(FolderPath) Then Return True
            If showMessage = True Then SendMsg(GetStr("File") & FolderPath & GetStr("NotFound"))
            Return False
        End Function

        Public Shared Function CheckCapsLock() As Boolean
            Const VK_CAPS_LOCK As Byte = &H14

            If My.Computer.Keyboard.CapsLock = True Then
                Try
                    ' This sends a Caps Lock key-down and key-up, which toggles the lock off. The method
                    ' returns True only when this call throws.
                    keybd_event(VK_CAPS_LOCK, VK_CAPS_LOCK, 0, 0)
                    keybd_event(VK_CAPS_LOCK, VK_CAPS_LOCK, 2, 0)
                    Return False
                Catch ex As Exception
                    Log.WriteLog(ex)
                    SendMsg(GetStr("CapslockActivated") & Environment.NewLine & GetStr("DeactivateCapslock"))
                    Return True
                End Try
            End If
            Return False
        End Function

        Public Shared Function GetServerRestartWarning() As String
            Dim serverTimes As List(Of String) = GetServerTimes()
            ' Minutes left to the next full hour; if that hour is a restart hour, this is the
            ' whole result. Example: at 13:20 this is 40 and the next full hour is 14.
            Dim iMinutesTillFullHour As Integer = 60 - DateTime.Now.Minute
            Dim iNextFullHour As Integer = DateTime.Now.Hour + 1

            For Each Value As String In serverTimes
                If Value.ToString = iNextFullHour.ToString Then
                    ' The next full hour is a restart hour, so the hour search and the added hours
                    ' are skipped. Values are compared as text, so "14" matches hour 14.
                    GoTo weiterMachen
                End If
            Next

            Dim iNextServerTime As Integer
            Dim iNextServerWaitTime As Integer = 0
            For Each sivalue In serverTimes
                ' Whole hours from the next full hour to this restart hour. Earlier hours
                ' wrap to the next day; only gaps greater than 0 count.
                iNextServerTime = Integer.Parse(sivalue) - iNextFullHour
                If iNextServerTime < 0 Then iNextServerTime += 24
                If iNextServerTime > 0 Then
                    ' Zero means no later restart hour has been found yet, so the first positive
                    ' gap becomes the starting minimum.
                    If iNextServerWaitTime = 0 Then
                        iNextServerWaitTime = iNextServerTime
                    End If

                    If iNextServerTime < iNextServerWaitTime Then
                        iNextServerWaitTime = iNextServerTime
                    End If
                End If
            Next

            ' Example: at 13:20 with restart hour 18, the gap is 18 - 14 = 4, so 40 + 4 * 60 = 280
            ' minutes.
            iMinutesTillFullHour += iNextServerWaitTime * 60

weiterMachen:
            If iMinutesTillFullHour = 1 Then
                Return GetStr("ServerrestartIn") & iMinutesTillFullHour & GetStr("Minute")
            End If
            Return GetStr("ServerrestartIn") & iMinutesTillFullHour & GetStr("Minutes")

        End Function

        ''' <summary>
        ''' Liest die Restart Zeit des Servers aus den Settings aus, gibt eine Liste mit allen Times zurück, 
        ''' die mit , getrennt sind
        ''' </summary>
        ''' <returns>List</returns>
        Private Shared Function GetServerTimes() As List(Of String)
            Dim sServerRestartTimes As List(Of String) = New List(Of String)

            Dim svalue As String = My.Settings.ServerRestartTime
            If svalue.Contains(",") Then
                ' Entries that are not integers are dropped, so "4,x,16" gives the list 4 and 16.
                For i As Integer = 0 To svalue.Split(Convert.ToChar(",")).GetUpperBound(0)
                    If IsInteger(svalue.Split(Convert.ToChar(","))(i)) Then
                        ' A restart at 0 is stored as 24 so it can match the next full hour, which
                        ' is Hour + 1 and gives 24 at 23:xx.
                        If svalue.Split(Convert.ToChar(","))(i) = "0" Then
                            sServerRestartTimes.Add("24")
                        Else
                            sServerRestartTimes.Add(svalue.Split(Convert.ToChar(","))(i))
                        End If
                    End If
                Next
            Else
                If IsInteger(svalue) Then
                    If svalue = "0" Then
                        sServerRestartTimes.Add("24")
                    Else
                        sServerRestartTimes.Add(svalue)
                    End If
                End If
            End If

            Return sServerRestartTimes
        End Function

    End Class
End Namespace
