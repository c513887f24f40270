Imports System.ComponentModel
Imports System.IO
Imports SAM.Utils

Namespace SAM.Controller
    ''' <summary>
    ''' Polls the game's local log on a background thread, roughly every 40 seconds. It raises
    ''' Relogged when the count of login lines grows, and IsDroneMode for the most recent login.
    ''' </summary>
    Public Class RelogWatcher
        Implements IDisposable
#Disable Warning BC42105 ' Funktion gibt nicht für alle Codepfade einen Wert zurück
#Disable Warning BC42106 ' Funktion gibt nicht für alle Codepfade einen Wert zurück.
        Private Property ScumLogPath As String = $"{Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)}\SCUM\Saved\Logs\SCUM.log"

        ''' <summary>
        ''' The operation is created with the object, so the events raised through Post run on the
        ''' synchronization context of the thread that constructed the watcher.
        ''' </summary>
        ReadOnly AsyncWatcherOp As AsyncOperation = AsyncOperationManager.CreateOperation(Nothing)
        ''' <summary>
        ''' Zero means no baseline yet: the first count read only sets it, so logins already in the
        ''' log never raise Relogged.
        ''' </summary>
        Dim LogCounts As Integer = 0
        Public Event Relogged(Result As Boolean)
        Public Event IsDroneMode(Result As Boolean)
        Public RelogWatchThread As Threading.Thread


        Protected Overridable Sub Dispose(Disposing As Boolean)
            If Disposing Then
                ' The polling loop has no exit condition, so aborting the thread is what stops it.
                RelogWatchThread.Abort()
                If Tools.CheckFileExist(ScumLogWorkingFilePath, False) Then File.Delete(ScumLogWorkingFilePath)
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub

        Public Sub New()
            Try
                RelogWatchThread = New Threading.Thread(AddressOf isRelogHappened) With {.IsBackground = True}
                RelogWatchThread.Start()
            Catch ex As Exception
                Log.WriteLog(ex)
            End Try
        End Sub
        Public ReadOnly Property ScumLogWorkingFilePath As String
            Get
                ' For example, ...\SCUM\Saved\Logs\SCUM.log becomes
                ' ...\SCUM\Saved\Logs\SAM_SCUM.log.
                Return ScumLogPath.Replace("SCUM.log", "SAM_SCUM.log")
            End Get
        End Property

        ''' <summary>
        ''' If the log does not exist when the thread starts, the method returns at once and no
        ''' later check is made.
        ''' </summary>
        Private Sub isRelogHappened()
            If Tools.CheckFileExist(ScumLogPath, False) Then
                Dim CopySourceString As String
                Dim CheckString() As String = {""}
                Do
                    Threading.Thread.Sleep(10000)
                    ScumLogPath.Replace("SCUM.log", "SAM_SCUM.log")
                    ' File.Copy without overwrite throws when the target exists, so the old copy
                    ' is deleted first.
                    If Tools.CheckFileExist(ScumLogWorkingFilePath, False) Then File.Delete(ScumLogWorkingFilePath)
                    File.Copy(ScumLogPath, ScumLogWorkingFilePath)

                    CopySourceString = File.ReadAllText(ScumLogWorkingFilePath)

                    ' check login count for login / relog
                    If CopySourceString.Contains("' logged in at: ?") Then
                        CheckString = {"' logged in at: ?"}
                        ' The number of markers is the split's upper bound: text with 3 markers
                        ' splits into 4 parts, giving 3.
                        Dim ReadCount As Integer = CopySourceString.Split(CheckString, StringSplitOptions.None).GetUpperBound(0)

                        If LogCounts = 0 Then LogCounts = ReadCount

                        If LogCounts < ReadCount Then
                            LogCounts = ReadCount
                            AsyncWatcherOp.Post(AddressOf Relog, True)
                        End If

                        ' The part at index ReadCount is the text after the last marker, so only
                        ' the newest login decides drone mode.
                        If CopySourceString.Split(CheckString, StringSplitOptions.None)(ReadCount).Contains("(as drone)") Then
                            AsyncWatcherOp.Post(AddressOf DroneMode, True)
                        Else
                            AsyncWatcherOp.Post(AddressOf DroneMode, False)
                        End If
                    End If

                    Threading.Thread.Sleep(30000)

                Loop
            End If

        End Sub
        Private Sub Relog(ByVal Result As Object)
            RaiseEvent Relogged(CBool(Result))
        End Sub

        Private Sub DroneMode(ByVal Result As Object)
            RaiseEvent IsDroneMode(CBool(Result))
        End Sub

#Enable Warning BC42105 ' Funktion gibt nicht für alle Codepfade einen Wert zurück
#Enable Warning BC42106 ' Funktion gibt nicht für alle Codepfade einen Wert zurück.
    End Class
End Namespace
