Namespace SAM.Models
''' <summary>
''' A named location whose Content is read from LocationFolder\Name.loc.
''' </summary>
Public Class Location
    Private Property Config As AppConfig
    Private _Name As String
    Public Property Name As String
        Get
            Return _Name
        End Get
        Private Set(value As String)
            _Name = value.Trim
        End Set
    End Property
    ''' <summary>
    ''' Reads the file on every access, so edits on disk show up without building a new Location.
    ''' </summary>
    Public ReadOnly Property Content As String
        Get
            Return GetContent()
        End Get
    End Property

    Public Sub New(ByVal value As String)
        ' Reading LocationFolder later creates the Locations folder if it is missing.
        Config = New AppConfig
        Name = value.Trim
    End Sub

    ''' <summary>
    ''' Keeps only the last non-empty line, because each one overwrites tmpValue. A missing or empty
    ''' file gives "".
    ''' </summary>
    Private Function GetContent() As String
        Dim tmpValue As String = ""
        Dim FilePath As String = String.Format("{0}\{1}{2}", Config.LocationFolder, Name, Models.FileExtension.Locations)
        If IO.File.Exists(FilePath) Then
            Dim PackageFile As IO.StreamReader = IO.File.OpenText(FilePath)
            Do
                Dim content As String = PackageFile.ReadLine()
                If content <> "" Then
                    tmpValue = content
                End If
            Loop Until PackageFile.EndOfStream
            PackageFile.Close()
            ' Keys.Enter converts to a carriage return, so any trailing carriage returns are
            ' removed.
            tmpValue = tmpValue.TrimEnd(Convert.ToChar(Keys.Enter))
        End If
        Return tmpValue
    End Function

End Class

End Namespace
