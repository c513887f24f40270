' Holds a user's name, SteamID and last login text. The name and ID are fixed at construction, and
' the login value can be changed later.
Namespace SAM.Models
Public Class ScumUser


    Public Sub New(ByVal name As String, ByVal id As String, ByVal lastlogin As String)
        _UserName = name
        _SteamID = id
        Me.LastLoginDate = lastlogin
    End Sub

    Public ReadOnly Property UserName As String

    Public ReadOnly Property SteamID As String

    Private _LastLoginDate As String
    Public Property LastLoginDate As String
        Get
            Return Me._LastLoginDate
        End Get
        Set(value As String)
            Me._LastLoginDate = value
        End Set
    End Property
    ''' <summary>
    ''' Formats the user on one line, for example "2020 - SteamID: 7656 - Name: bob" when those
    ''' three values are set.
    ''' </summary>
    Public ReadOnly Property UserInfos As String
        Get
            Return $"{Me.LastLoginDate} - SteamID: {Me.SteamID} - Name: {Me.UserName}".Trim()
        End Get
    End Property

End Class
End Namespace
