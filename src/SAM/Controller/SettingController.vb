Imports System.Configuration
Imports System.IO
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports SAM.Utils

Namespace SAM.Controller


    ''' <summary>
    ''' Settings are stored as JSON of My.Settings in SettingPath\SettingFileName. An older
    ''' SAM.config in key=value form is moved over once.
    ''' </summary>
    Public Class SettingController

        Public Shared Sub Save()

            If Not Directory.Exists(My.Settings.SettingPath) Then
                Directory.CreateDirectory(My.Settings.SettingPath)
            End If
            Dim SettingFileContent As String = String.Empty
            Dim JsonString As String = JsonConvert.SerializeObject(My.Settings)

            ' False overwrites the file instead of appending.
            My.Computer.FileSystem.WriteAllText(My.Settings.SettingPath + "\" + My.Settings.SettingFileName, JsonString, False)

        End Sub

        Public Shared Sub LoadUserSettings()
            ' The order matters: old values are loaded, then written as JSON, then the old file is
            ' deleted. If saving throws, SAM.config stays and the migration runs again on the next
            ' start.
            If File.Exists(My.Settings.SettingPath + "\SAM.config") Then
                LoadOldSettings()
                Save()
                File.Delete(My.Settings.SettingPath + "\SAM.config")
            Else
                If File.Exists(My.Settings.SettingPath + "\" + My.Settings.SettingFileName) Then
                    Dim json As JObject = JObject.Parse(File.ReadAllText(My.Settings.SettingPath + "\" + My.Settings.SettingFileName))
                    For Each settingsProperty As SettingsPropertyValue In My.Settings.PropertyValues
                        Try
                            ' Properties missing from the JSON keep their current value. A value
                            ' that fails to load is logged and the rest still load.
                            Dim currentToken As JToken = json.SelectToken(settingsProperty.Name)
                            If currentToken IsNot Nothing Then
                                settingsProperty.SerializedValue = currentToken.ToString()
                            End If
                        Catch ex As Exception
                            Log.WriteLog(ex)
                        End Try
                    Next
                    ' Stores the loaded values in the regular user settings as well.
                    My.Settings.Save()

                End If
            End If
        End Sub

        Private Shared Sub LoadOldSettings()
            If File.Exists(My.Settings.SettingPath + "\SAM.config") Then
                Dim SettingFileContent As String = My.Computer.FileSystem.ReadAllText(My.Settings.SettingPath + "\SAM.config")

                ' Split Content per Setting
                Dim SplittedContent() As String = SettingFileContent.Split({"%EOL%" + Environment.NewLine}, System.StringSplitOptions.RemoveEmptyEntries)
                ' Split Setting into Name and Value
                For Each settingsProperty As SettingsPropertyValue In My.Settings.PropertyValues
                    For Each ConfigValue As String In SplittedContent
                        Dim Setting() As String = ConfigValue.Split(Convert.ToChar("="))
                        ' An entry with more than one "=" splits into more than two parts and is
                        ' ignored, for example "A=b=c".
                        If Setting.Length = 2 Then
                            If settingsProperty.Name = Setting(0) Then
                                settingsProperty.SerializedValue = Setting(1)
                            End If
                        End If
                    Next
                Next
                My.Settings.Save()
            End If
        End Sub

    End Class

End Namespace
