' Looks up the Steam install folder in the current user's registry and reads its loginusers.vdf to
' get the Steam ID and persona name of the most recently logged-in account. SteamFolder queries
' the registry again on every access. CurrentSteamInfos fills the shared UserSteamID and
' UserSteamName fields and copies them into the application settings, so those properties stay
' empty until it has run.
Imports System.IO
Imports Microsoft.Win32
Imports SAM.Utils

Namespace SAM.Controller

    Public Class SteamController

        Private Shared _UserSteamID As String
        Private Shared _UserSteamName As String
        Private Shared ReadOnly _SteamFolder As String

        Public Shared Property UserSteamID As String
            Get
                Return _UserSteamID
            End Get
            Private Set(value As String)
                _UserSteamID = value
            End Set
        End Property

        Public Shared Property UserSteamName As String
            Get
                Return _UserSteamName
            End Get
            Private Set(value As String)
                _UserSteamName = value
            End Set
        End Property

        Public Shared ReadOnly Property SteamFolder As String
            Get
                Return GetSteamFolder()
            End Get
        End Property

        Public Shared Function CurrentSteamInfos() As Boolean

            Dim Loginusers As String = SteamFolder & "\config\loginusers.vdf"
            Dim LoginuserLine As String
            Dim LoginUsrReader As StreamReader

            If File.Exists(Loginusers) Then
                LoginUsrReader = File.OpenText(Loginusers)
                While True
                    LoginuserLine = LoginUsrReader.ReadLine()
                    ' Splitting on the double quote puts the first quoted token at index 1, so a
                    ' line holding only a numeric token such as "12345" is taken as the start of
                    ' an account.
                    If LoginuserLine.Contains(Convert.ToChar(34)) AndAlso IsLong(LoginuserLine.Split(Convert.ToChar(34))(1)) Then
                        UserSteamID = LoginuserLine.Split(Convert.ToChar(34))(1)
                    End If
                    If LoginuserLine.Contains("PersonaName") Then
                        ' For a key/value line such as "PersonaName" "name", the split gives tab,
                        ' key, tabs, value, so index 3 is the value.
                        UserSteamName = LoginuserLine.Split(Convert.ToChar(34))(3)
                    End If

                    ' Stopping here keeps the ID and name seen last; if no account has MostRecent
                    ' "1", reading runs to the end and the last account's values remain.
                    If LoginuserLine.Contains("MostRecent") AndAlso LoginuserLine.Split(Convert.ToChar(34))(3) = "1" Then
                        Exit While
                    End If
                    If LoginUsrReader.EndOfStream Then
                        Exit While
                    End If
                End While

                LoginUsrReader.Close()

                My.Settings.SteamName = UserSteamName
                My.Settings.SteamID = UserSteamID
                My.Settings.Save()

                Return True

            Else
                Return False
            End If

        End Function

        Private Shared Function GetSteamFolder() As String
            Dim steamRegistryPath As RegistryKey
            Try
                steamRegistryPath = (Registry.CurrentUser.OpenSubKey("SOFTWARE\Valve\Steam"))
                ' A missing key makes OpenSubKey return Nothing, so GetValue throws into the catch
                ' and "" is returned; a key without SteamPath yields "none", whose vdf path does
                ' not exist, so CurrentSteamInfos returns False.
                Return CStr(steamRegistryPath.GetValue("SteamPath", "none"))
            Catch ex As Exception
                Log.WriteLog(ex)
                Return ""
            End Try
        End Function

    End Class

End Namespace
