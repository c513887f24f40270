' Keeps a list of the package files found in the configured package folder, and turns a package's
' lines into game commands sent through the ScumController. The constructor and each successful
' Save or Remove rebuild List from the folder. Only Save and Remove raise PackagesChanged, and
' they do so after the rebuild, so handlers see the new list. Every method builds the same path
' (folder, backslash, name, package extension), so names passed in must be bare names as listed.
' SpawnPackage feeds each content line to SpawnItemFromPackage, which splits large spawn counts
' into batches of ten.
Imports SAM.Utils
Imports SAM.Models

Namespace SAM.Controller
    Public Class PackagesController
        Public Delegate Sub PackagesChangedEventHandler()
        ''' <summary>
        ''' Raised only after a successful Save or Remove, once List has been rebuilt.
        ''' </summary>
        Public Event PackagesChanged As PackagesChangedEventHandler
        ''' <summary>
        ''' Holds one Package per file with the package extension; it is cleared and refilled, never
        ''' edited in place.
        ''' </summary>
        Public ReadOnly Property List As New List(Of Package)
        'Package(Name)
        Private ReadOnly Scum As ScumController

        ''' <summary>
        ''' Supplies PackageFolder, the base of every path built here; each controller instance
        ''' creates its own AppConfig.
        ''' </summary>
        Private Property Config As New AppConfig


        Public Sub New(ScumController As Controller.ScumController)
            Scum = ScumController
            ' List is filled before the constructor returns, so it reflects the folder at creation
            ' time.
            ReadPackages()
        End Sub

        Public Sub ReadPackages()
            ' Clearing first means a file deleted outside this class also drops out of the list on
            ' the next call.
            List.Clear()

            Dim di As New IO.DirectoryInfo(Config.PackageFolder)
            Dim diar1 = di.GetFiles("*" & FileExtension.Packages)
            Dim dra As IO.FileInfo

            'list the names of all files in the specified directory
            For Each dra In diar1
                ' Replace removes every occurrence of the extension text from the file name, not
                ' just the suffix; the result is the bare name that the other methods append the
                ' extension to again.
                List.Add(New Package(dra.Name.Replace(FileExtension.Packages, "")))
            Next
        End Sub

        Public Sub Save(ByVal Name As String, ByVal Value As String)
            ' An empty name or empty content writes nothing and raises no event.
            If Name = "" Or Value = "" Then Exit Sub
            Try
                Dim FILE_NAME As String = Config.PackageFolder & "\" & Name & FileExtension.Packages
                ' CreateText replaces any existing file of the same name, so saving under an
                ' existing name overwrites that package.
                Using objWriter As IO.StreamWriter = IO.File.CreateText(FILE_NAME)
                    objWriter.WriteLine(Value)
                    objWriter.Close()
                End Using
                ReadPackages()
                RaiseEvent PackagesChanged()
            Catch Ex As Exception
                ' Any failure in writing or refreshing is logged and reported with the folder
                ' path; the event is not raised and the exception does not propagate.
                Log.WriteLog(Ex)
                Tools.SendMsg($"{Tools.GetStr("SaveError")} {Config.PackageFolder}")
                Exit Sub
            End Try
        End Sub

        Public Sub Open(ByVal value As String)
            Dim PackagePath As String = $"{Config.PackageFolder}\{value}{FileExtension.Packages}"
            ' Nothing is started when the package file does not exist.
            If (Tools.CheckFileExist(PackagePath, False)) Then
                Tools.StartProcess(PackagePath)
            End If
        End Sub


        Public Sub Remove(ByVal value As String)
            ' An empty name is ignored; a missing file is neither deleted nor followed by a
            ' refresh or event.
            If value = "" Then Exit Sub
            Dim PackagePath As String = $"{Config.PackageFolder}\{value}{FileExtension.Packages}"
            If Tools.CheckFileExist(PackagePath, False) Then
                System.IO.File.Delete(PackagePath)
                ReadPackages()
                RaiseEvent PackagesChanged()
            End If
        End Sub


        Public Function GetPackageContent(ByVal value As String) As String
            Dim PackagePath As String = $"{Config.PackageFolder}\{value}{FileExtension.Packages}"
            If (Tools.CheckFileExist(PackagePath, False)) Then
                ' The file check only gates the read; the text itself comes from a new Package
                ' built from the name and is passed through Tools.RemoveNewLinesAtEndOfString.
                Return Tools.RemoveNewLinesAtEndOfString(New Package(value).Content)
            Else
                ' An empty string doubles as the not-found result, which SpawnPackage treats as
                ' nothing to spawn.
                Return ""
            End If
        End Function

        Private Function isSpawnCommand(ScumCommand As String) As Boolean

            ' The argument is the lowercased first token with one trailing space, as
            ' SpawnItemFromPackage builds it; only the six listed spawn commands return True.
            Select Case ScumCommand
                Case ScumController.cmd.SpawnAnimal, ScumController.cmd.SpawnItem, ScumController.cmd.SpawnZombie,
                         ScumController.cmd.SpawnVehicle, ScumController.cmd.SpawnRandomAnimal, ScumController.cmd.SpawnRandomZombie
                    Return True
                Case Else
                    Return False
            End Select

        End Function

        Private Function CleanUpDecimalString(value As String) As String
            'Clean Up German and English Numbers
            If value.Contains(".") Then
                Return value.Replace(".", ",")
            End If
            Return value
        End Function

        Public Sub SpawnItemFromPackage(ItemLine As String)
            ' Lines not starting with the general spawn prefix are sent unchanged, followed by a
            ' 300 ms pause and, unless DroneMode is on, an escape.
            If Not ItemLine.ToLower.StartsWith(ScumController.cmd.SpawnGeneralPrefix) Then
                Scum.Send(ItemLine, True, False)
                Threading.Thread.Sleep(300)
                If Not My.Settings.DroneMode Then
                    Scum.SendEscape()
                End If
            Else
                ' A spawn-prefixed line with no space, or whose first token is not one of the
                ' spawn commands, sends nothing.
                If ItemLine.Contains(" ") Then
                    Dim TmpSpawnCmd As String = $"{ItemLine.Split(Convert.ToChar(" "))(0).ToLower} "
                    If isSpawnCommand(TmpSpawnCmd) Then
                        ' Upper bound of the tokens after trailing spaces are trimmed: 1 means
                        ' exactly two tokens (command and item), and anything higher means a count
                        ' follows.
                        Dim BiggestUpperBound As Integer = ItemLine.TrimEnd(Convert.ToChar(" ")).Split(Convert.ToChar(" ")).GetUpperBound(0)
                        If BiggestUpperBound = 1 Then
                            '!spawnItem BA_1stAidKit.BA_1stAidKit_C
                            Scum.Send(ItemLine, False, True)
                        Else
                            '!spawnItem BA_1stAidKit.BA_1stAidKit_C 25
                            TmpSpawnCmd += $"{ItemLine.Split(Convert.ToChar(" "))(1).ToLower} "
                            ' When the third token is not an integer, the line is not sent.
                            If Tools.IsInteger(ItemLine.Split(Convert.ToChar(" "))(2)) Then
                                'Workaround because spawning more than 10 items at once is bugged on the server
                                Dim SpawnAmount As Integer = Convert.ToInt32(ItemLine.Split(Convert.ToChar(" "))(2))
                                ' Counts above 10 go out as batches of 10 plus one remainder
                                ' command; counts of 10 or less are sent as written.
                                If SpawnAmount > 10 Then
                                    Dim TotalOffersAmountStr As String = ""
                                    Dim AdditionalItemStr As String = ""
                                    ' A whole-number quotient means no remainder; for example, 30
                                    ' gives 3 batches and no extra command.
                                    If Math.Round(SpawnAmount / 10, 0) = (SpawnAmount / 10) Then
                                        TotalOffersAmountStr = (SpawnAmount / 10).ToString
                                    Else
                                        ' For 25, the quotient 2.5 becomes 2,5: the part before
                                        ' the comma (2) is the batch count and the digit after it
                                        ' (5) is the remainder, sent first as its own command.
                                        ' With a divisor of 10, that digit equals SpawnAmount mod
                                        ' 10.
                                        TotalOffersAmountStr = CleanUpDecimalString(Convert.ToString(SpawnAmount / 10)).Split(Convert.ToChar(","))(0)
                                        AdditionalItemStr = CleanUpDecimalString(Convert.ToString(SpawnAmount / 10)).Split(Convert.ToChar(","))(1)
                                        Scum.Send($"{TmpSpawnCmd}{AdditionalItemStr}", True, False)
                                    End If
                                    ' Sends one command for 10 items per batch, pausing 100 ms
                                    ' after each.
                                    For index As Integer = 1 To Convert.ToInt32(TotalOffersAmountStr)
                                        Scum.Send($"{TmpSpawnCmd}10", True, False)
                                        Threading.Thread.Sleep(100)
                                    Next

                                Else
                                    Scum.Send(ItemLine, True, False)
                                    Threading.Thread.Sleep(300)
                                End If
                                ' The escape is sent once after the whole run, not after each
                                ' batch command.
                                If Not My.Settings.DroneMode Then
                                    Scum.SendEscape()
                                End If
                            End If
                        End If

                    End If

                End If
            End If

        End Sub
        ''' <summary>
        ''' Splits on Environment.NewLine, which joins the lines of Package.Content. Content without
        ''' one is sent as a single line.
        ''' </summary>
        Public Sub SpawnPackage(ByVal PackageName As String)
            If PackageName = "" Then
                Exit Sub
            End If
            ' A missing package yields an empty string, so nothing is sent.
            Dim PackageContent As String = GetPackageContent(PackageName)
            Dim stringSeparators() As String = {Environment.NewLine}
            If (Not PackageContent = "") Then
                If PackageContent.Contains(Environment.NewLine) Then
                    ' StringSplitOptions.None keeps empty entries, so blank lines inside the
                    ' content are passed on as well.
                    Dim result As String() = PackageContent.Split(stringSeparators, StringSplitOptions.None)
                    For Each Item As String In result
                        SpawnItemFromPackage(Item)
                    Next
                    Exit Sub
                Else
                    SpawnItemFromPackage(PackageContent)
                    Exit Sub
                End If
            End If
        End Sub


    End Class
End Namespace
