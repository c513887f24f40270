Imports System.IO
Imports SAM.Models
Imports SAM.Utils

Namespace SAM.Models
''' <summary>
''' Resolves every path the application uses under its install folder, creating missing folders and
''' files on each read, and checks for and downloads updates from My.Settings.UpdateUrl. Path
''' properties are recomputed on every access, so each read may touch the disk, and each failed
''' check warns the user again.
''' </summary>
Public Class AppConfig
    Public Event LanguageChanged(ByVal Language As String)

    Private Const AppName As String = "Scum Admin Manager"
    Private Const AppDocumentationBaseName As String = "ScumAdminManager_Manuel_"
    Private Const SettingFileName As String = "SAM_UserConfig.config"
    Private Const BanLogFileName As String = "ban.log"
    Private Const MuteLogFileName As String = "mute.log"
    Private Const SilenceLogFileName As String = "silence.log"
    Private Const LinksFileName As String = "Links.lst"
    Private Const CommandFileName As String = "Commands.lst"
    Private Const ChangeLog As String = "ChangeLog.pdf"
    Public Const ThreadSleepTime As Integer = 1000
    ''' <summary>
    ''' Starts True and can only go to False through the IsValid setter; nothing in this class sets
    ''' it back to True.
    ''' </summary>
    Private _IsValid As Boolean = True
    Private ReadOnly _isUpdateAvailable As Boolean = False
    ''' <summary>
    ''' Holds the path last passed to CheckAndCreateFolder or CheckAndCreateFile, so the IsValid
    ''' message can name it. It is cleared only after a successful create, so a failed create leaves
    ''' the offending path here.
    ''' </summary>
    Private _ErrorSource As String

    Private Property ErrorSource As String
        Get
            Return _ErrorSource
        End Get
        Set
            _ErrorSource = Value
        End Set
    End Property

    ''' <summary>
    ''' Each read makes a fresh network request through CheckNewProgramVersion with messages off, so
    ''' a failed request reads as False rather than raising.
    ''' </summary>
    Public ReadOnly Property isUpdateAvailable As Boolean
        Get
            Return CheckNewProgramVersion(False)
        End Get
    End Property

    Public ReadOnly Property ChangeLogFileName As String
        Get
            Return ChangeLog
        End Get
    End Property

    Public ReadOnly Property AppDocumentationFilePath As String
        Get
            ' For language "en" this gives AppFolder, a separator, AppDocumentationBaseName & "en"
            ' & ".pdf". The file is not checked or created here.
            Return AppFolder & System.IO.Path.DirectorySeparatorChar & AppDocumentationBaseName & My.Settings.Language & FileExtension.PDFs
        End Get
    End Property

    Public ReadOnly Property AppVersion As String
        Get
            Return My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        End Get
    End Property

    Public ReadOnly Property AppTitle As String
        Get
            Return String.Format("{0} {1}", AppName, AppVersion)
        End Get
    End Property

    Public ReadOnly Property SettingsPath() As String
        Get
            ' Builds UserProfile\AppData\Local\<CompanyName> from Application.CompanyName. Unlike
            ' the folder properties below, it does not check for or create the folder.
            Return String.Format("{0}{1}AppData{2}Local{3}{4}",
                                 Environment.GetFolderPath(Environment.SpecialFolder.UserProfile),
                                 System.IO.Path.DirectorySeparatorChar, System.IO.Path.DirectorySeparatorChar,
                                 System.IO.Path.DirectorySeparatorChar, Application.CompanyName)
        End Get
    End Property

    Public ReadOnly Property LocationFolder() As String
        Get
            ' Reading this property creates AppFolder\Locations if it is missing. If creation
            ' fails, IsValid turns False and the user is warned.
            Return CheckAndCreateFolder(String.Format("{0}{1}{2}", AppFolder, System.IO.Path.DirectorySeparatorChar,
                                                      SubFolders.Loacations))
        End Get
    End Property

    Public ReadOnly Property AnnouncementFolder() As String
        Get
            Return CheckAndCreateFolder(String.Format("{0}{1}{2}", AppFolder, System.IO.Path.DirectorySeparatorChar,
                                                      SubFolders.Announcements))
        End Get
    End Property

    Public ReadOnly Property ListPath() As String
        Get
            Return CheckAndCreateFolder(String.Format("{0}{1}{2}", AppFolder, System.IO.Path.DirectorySeparatorChar,
                                                      SubFolders.List))
        End Get
    End Property

    Public ReadOnly Property PackageFolder() As String
        Get
            Return CheckAndCreateFolder(String.Format("{0}{1}{2}", AppFolder, System.IO.Path.DirectorySeparatorChar,
                                                      SubFolders.Packages))
        End Get
    End Property

    Public ReadOnly Property LogFolder() As String
        Get
            Return CheckAndCreateFolder(String.Format("{0}{1}{2}", AppFolder, System.IO.Path.DirectorySeparatorChar,
                                                      SubFolders.Logs))
        End Get
    End Property

    ''' <summary>
    ''' Every other path here is built from this folder, the directory the running program was
    ''' started from.
    ''' </summary>
    Public ReadOnly Property AppFolder() As String
        Get
            Return My.Application.Info.DirectoryPath
        End Get
    End Property

    Public ReadOnly Property XMLPath() As String
        Get
            ' Passes CreateIfNotExist False, so a missing xml folder is not created. The Finally
            ' in CheckAndCreateFolder then still sets IsValid False and the user is warned.
            Return CheckAndCreateFolder(String.Format("{0}{1}{2}", AppFolder, System.IO.Path.DirectorySeparatorChar,
                                                      SubFolders.xmlDBs), False)
        End Get
    End Property

    Public ReadOnly Property BanLogFilePath() As String
        Get
            ' LogFolder is read first, so the Logs folder is ensured before the empty log file is
            ' created inside it.
            Return CheckAndCreateFile(String.Format("{0}{1}{2}", LogFolder, System.IO.Path.DirectorySeparatorChar,
                                                    BanLogFileName))
        End Get
    End Property

    Public ReadOnly Property MuteLogFilePath() As String
        Get
            Return CheckAndCreateFile(String.Format("{0}{1}{2}", LogFolder, System.IO.Path.DirectorySeparatorChar,
                                                    MuteLogFileName))
        End Get
    End Property

    Public ReadOnly Property SilenceLogFilePath() As String
        Get
            Return CheckAndCreateFile(String.Format("{0}{1}{2}", LogFolder, System.IO.Path.DirectorySeparatorChar,
                                                    SilenceLogFileName))
        End Get
    End Property

    Public ReadOnly Property LinksFilePath() As String
        Get
            ' ListPath creates the Lists folder first, so the file creation below has a parent
            ' folder to write into.
            Return CheckAndCreateFile(String.Format("{0}{1}{2}", ListPath, System.IO.Path.DirectorySeparatorChar,
                                                    LinksFileName))
        End Get
    End Property

    Public ReadOnly Property CommandFilePath() As String
        Get
            Return CheckAndCreateFile(String.Format("{0}{1}{2}", ListPath, System.IO.Path.DirectorySeparatorChar,
                                                    CommandFileName))
        End Get
    End Property

    Public Property IsValid As Boolean
        Get
            Return _IsValid
        End Get
        Private Set(value As Boolean)
            ' Only a False assignment has any effect: it shows InvalidConfig with ErrorSource,
            ' then stores False. Assigning True is ignored.
            If Not value Then
                Tools.SendMsg(Tools.GetStr("InvalidConfig") & Environment.NewLine & Environment.NewLine & ErrorSource & Environment.NewLine & Environment.NewLine & Tools.GetStr("ProgramAbort"))
                _IsValid = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns value in every path, even after a failed create, so callers must check IsValid to
    ''' learn of failure. An empty value sets IsValid False at once.
    ''' </summary>
    Private Function CheckAndCreateFolder(value As String, Optional CreateIfNotExist As Boolean = True) As String
        ErrorSource = value
        If Not value = "" Then
            If Not IO.Directory.Exists(value) Then
                Try
                    ' When CreateIfNotExist is False, value is returned without creating anything,
                    ' and the Finally below still marks the config invalid because the folder is
                    ' absent.
                    If CreateIfNotExist Then
                        IO.Directory.CreateDirectory(value)
                        ErrorSource = ""
                    End If
                    ' The Finally runs after this Return, so the existence check below decides
                    ' IsValid even on this path.
                    Return value
                Catch ex As AccessViolationException
                    Log.WriteLog(ex)
                Catch ex As IO.DirectoryNotFoundException
                    Log.WriteLog(ex)
                Catch ex As UnauthorizedAccessException
                    Log.WriteLog(ex)
                Catch ex As Exception
                    ' Every exception is logged and swallowed; control then falls through to the
                    ' final Return value.
                    Log.WriteLog(ex)
                Finally
                    ' Checks the disk rather than the outcome of the create, so a folder made by
                    ' another process still counts as valid.
                    If Not IO.Directory.Exists(value) Then
                        IsValid = False
                    End If
                End Try
            Else
                Return value
            End If
        Else
            IsValid = False
            Return value
        End If
        Return value
    End Function

    ''' <summary>
    ''' Works the same way as CheckAndCreateFolder but for files. CreateText(...).Close() leaves an
    ''' empty file, and any existing file is returned untouched.
    ''' </summary>
    Private Function CheckAndCreateFile(value As String, Optional CreateIfNotExist As Boolean = True) As String
        ErrorSource = value
        If Not value = "" Then
            If Not IO.File.Exists(value) Then
                Try
                    If CreateIfNotExist Then
                        IO.File.CreateText(value).Close()
                        ErrorSource = ""
                    End If
                    Return value
                Catch ex As AccessViolationException
                    Log.WriteLog(ex)
                Catch ex As IO.FileNotFoundException
                    Log.WriteLog(ex)
                Catch ex As UnauthorizedAccessException
                    Log.WriteLog(ex)
                Catch ex As Exception
                    Log.WriteLog(ex)
                Finally
                    If Not IO.File.Exists(value) Then
                        IsValid = False
                    End If
                End Try
            Else
                Return value
            End If
        Else
            IsValid = False
            Return value
        End If
        Return value
    End Function

    ''' <summary>
    ''' Has the shape of a click handler. The clicked item's Tag is the language code, so a menu
    ''' item with no Tag would throw on Tag.ToString.
    ''' </summary>
    Public Sub SetLanguage(sender As Object, e As EventArgs)
        Dim MenuItem As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
        If MenuItem IsNot Nothing Then
            ' Settings change only when the code differs, but the save and the culture check below
            ' run either way.
            If My.Settings.Language <> MenuItem.Tag.ToString Then
                MenuItem.Checked = True
                My.Settings.Language = MenuItem.Tag.ToString
            End If
        Else
            ' Any sender that is not a ToolStripMenuItem resets the language to "en".
            My.Settings.Language = "en"
        End If
        My.Settings.Save()

        ' Uses a Like prefix match on the current UI culture. For example, culture "de-DE" with
        ' language "de" needs no restart, while language "en" under "de-DE" asks for one.
        If Not Threading.Thread.CurrentThread.CurrentUICulture.ToString Like My.Settings.Language.ToLower & "*" Then
            Tools.SendMsg(Tools.GetStr("RestartRequired"))
        End If
    End Sub

    ''' <summary>
    ''' Defaults ShowMessage to False, unlike CheckNewProgramVersion. The user is asked only when a
    ''' newer version exists, and StartUpdate runs only on a yes.
    ''' </summary>
    Public Sub CheckUpdate(Optional ShowMessage As Boolean = False)
        If CheckNewProgramVersion(ShowMessage) Then
            If Tools.AskUser(Tools.GetStr("UpdateExist")) Then StartUpdate()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the first line of version.txt parses to a Version greater than
    ''' AppVersion. Network, file, parse or empty-file errors are logged and yield False, with a
    ''' message only when ShowMessage is True.
    ''' </summary>
    Public Function CheckNewProgramVersion(Optional ShowMessage As Boolean = True) As Boolean
        Try
            ' The file name is appended directly, so UpdateUrl must already end with a separator.
            Dim Request As Net.WebRequest = Net.HttpWebRequest.Create(My.Settings.UpdateUrl & "version.txt")
            Request.Method = "GET"
            ' Needs the temp folder under LocalApplicationData to exist. FileStream does not
            ' create it, and the resulting exception lands in the Catch.
            Dim TmpFilePath As String = Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\temp\version.txt"
            Using response As Net.WebResponse = Request.GetResponse
                Using fSFile As Stream = response.GetResponseStream
                    Using LocaSFile As FileStream = New FileStream(TmpFilePath, FileMode.Create)
                        Dim buffer(1023) As Byte
                        ' Copies the body in 1024-byte chunks until Read returns 0, which marks
                        ' the end of the stream.
                        While True
                            Dim bytesRead As Int32 = fSFile.Read(buffer, 0, buffer.Length)
                            If bytesRead = 0 Then Exit While
                            LocaSFile.Write(buffer, 0, bytesRead)
                        End While
                    End Using
                End Using
            End Using

            ' Only the first line is read. An empty file gives Nothing, so Trim below throws and
            ' the Catch returns False.
            Dim tmpReader As IO.StreamReader = IO.File.OpenText(TmpFilePath)
            Dim tmpNewVersion As String = tmpReader.ReadLine()
            tmpReader.Close()
            If IO.File.Exists(TmpFilePath) Then IO.File.Delete(TmpFilePath)

            ' For example, remote "1.3.0" against AppVersion "1.2.5" returns True, and an equal
            ' "1.2.5" returns False.
            If New Version(tmpNewVersion.Trim()) > New Version(AppVersion) Then
                Return True
            Else
                If ShowMessage Then
                    Tools.SendMsg(Tools.GetStr("UpdateNotExist"))
                End If
                Return False
            End If
        Catch ex As Exception
            Log.WriteLog(ex)
            If ShowMessage Then
                Tools.SendMsg(Tools.GetStr("ErrorLoadingUpdateInfos"))
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Downloads the installer to the temp folder, starts it, and ends this process. Any failure is
    ''' logged, a message is shown, and the program keeps running.
    ''' </summary>
    Public Sub StartUpdate()
        Try
            Dim Request As Net.WebRequest = Net.WebRequest.Create(My.Settings.UpdateUrl & "Setup_ScumAdminManager.exe")
            Request.Method = "GET"
            Dim TmpFilePath As String = Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\temp\Setup_ScumAdminManager.exe"

            ' Removes a leftover file of a different name in the same temp folder, plus any
            ' earlier download at TmpFilePath, before downloading.
            If IO.File.Exists(Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\temp\ScumAdminManager.exe") Then
                IO.File.Delete(Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\temp\ScumAdminManager.exe")
            End If
            If IO.File.Exists(TmpFilePath) Then IO.File.Delete(TmpFilePath)

            Using response As Net.WebResponse = Request.GetResponse
                Using fSFile As Stream = response.GetResponseStream
                    Using LocaSFile As FileStream = New FileStream(TmpFilePath, FileMode.Create)
                        Dim buffer(1023) As Byte
                        While True
                            Dim bytesRead As Int32 = fSFile.Read(buffer, 0, buffer.Length)
                            If bytesRead = 0 Then Exit While
                            LocaSFile.Write(buffer, 0, bytesRead)
                        End While
                    End Using
                End Using
            End Using

            ' End stops the application at once after the installer starts, so no further code in
            ' this program runs.
            If IO.File.Exists(TmpFilePath) Then
                Tools.StartProcess(TmpFilePath)
                End
            End If
        Catch ex As Exception
            Log.WriteLog(ex)
            Tools.SendMsg(Tools.GetStr("ErrorLoadingUpdate"))
        End Try
    End Sub

End Class

''' <summary>
''' Extensions appended to item names to build file paths, for example Name &amp; Locations in
''' Location.GetContent.
''' </summary>
Public Structure FileExtension
    Public Shared ReadOnly Locations As String = ".loc"
    Public Shared ReadOnly Announcements As String = ".announce"
    Public Shared ReadOnly Packages As String = ".pack"
    Public Shared ReadOnly PDFs As String = ".pdf"
End Structure

''' <summary>
''' Folder names appended to AppFolder by the AppConfig path properties.
''' </summary>
Public Structure SubFolders
    Public Shared ReadOnly List As String = "Lists"
    Public Shared ReadOnly Announcements As String = "Announcements"
    Public Shared ReadOnly Packages As String = "Packages"
    Public Shared ReadOnly Loacations As String = "Locations"
    Public Shared ReadOnly xmlDBs As String = "xml"
    Public Shared ReadOnly Logs As String = "Logs"
End Structure

End Namespace
