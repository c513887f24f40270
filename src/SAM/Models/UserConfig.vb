' Stores the application settings as JSON in SettingPath under SettingFileName, and reads them
' back into My.Settings. If a legacy SAM.config file exists, Load migrates it instead: it reads
' the old key=value entries, writes them out as JSON and deletes the legacy file. That file is
' then absent on every later load.
Imports System.Configuration
Imports Newtonsoft.Json.Linq
Imports SAM.Utils

Namespace SAM.Models
Public Class UserConfig

    Public Sub New()
    End Sub

    Public Sub Save()
        If Not IO.Directory.Exists(My.Settings.SettingPath) Then
            IO.Directory.CreateDirectory(My.Settings.SettingPath)
        End If

        ' The whole My.Settings object is serialized, and the existing file is overwritten because
        ' append is False.
        Dim jsonString = Newtonsoft.Json.JsonConvert.SerializeObject(My.Settings)
        My.Computer.FileSystem.WriteAllText(My.Settings.SettingPath & "\" & My.Settings.SettingFileName, jsonString, False)

    End Sub

    Public Sub Load()
        If IO.File.Exists(My.Settings.SettingPath & "\SAM.config") Then
            ' The legacy file takes precedence over the JSON file, and it is deleted only after
            ' the JSON has been saved.
            LoadOldSettings() : Save() : System.IO.File.Delete(My.Settings.SettingPath & "\SAM.config")
        ElseIf IO.File.Exists(My.Settings.SettingPath & "\" & My.Settings.SettingFileName) Then
            Dim jString = JObject.Parse(IO.File.ReadAllText(My.Settings.SettingPath & "\" & My.Settings.SettingFileName))
            ' Each setting is looked up by its property name. Settings missing from the JSON keep
            ' their current values, and a failure on one setting is logged without stopping the
            ' rest.
            For Each sValue As SettingsPropertyValue In My.Settings.PropertyValues
                Try
                    Dim jValue As JToken = jString.SelectToken(sValue.Name)
                    If jValue IsNot Nothing Then
                        sValue.SerializedValue = jValue.ToString()
                    End If
                Catch ex As Exception
                    Log.WriteLog(ex)
                End Try
            Next
            My.Settings.Save()
        End If
    End Sub

    Private Sub LoadOldSettings()
        If IO.File.Exists(My.Settings.SettingPath & "\SAM.config") Then
            Dim Line As String = My.Computer.FileSystem.ReadAllText(My.Settings.SettingPath & "\SAM.config")
            ' Legacy entries are separated by "%EOL%" followed by a newline, and each entry has
            ' the form Name=Value.
            Dim lineSeps As String() = {"%EOL%" & Environment.NewLine}
            Dim tLine As String() = Line.Split(lineSeps, StringSplitOptions.RemoveEmptyEntries)

            For Each sv As SettingsPropertyValue In My.Settings.PropertyValues
                For Each item In tLine
                    Dim tSplit = item.Split(Convert.ToChar("="))
                    ' An entry whose value itself contains "=" splits into more than two parts and
                    ' is skipped. When a name appears twice, the later entry wins.
                    If tSplit.Length = 2 Then
                        If sv.Name = tSplit(0) Then
                            sv.SerializedValue = tSplit(1)
                        End If
                    End If
                Next
            Next
            My.Settings.Save()
        End If
    End Sub

End Class
End Namespace
