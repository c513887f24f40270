' Loads the text of a named announcement from a file in the configured announcement folder. The
' constructor builds a fresh AppConfig and stores the trimmed name. Every read of Content goes
' back to the file through GetContent, so edits on disk show up on the next read.
Imports SAM.Utils.Tools
Imports SAM.Utils
Namespace SAM.Models
Public Class Announcement
    Private _Config As AppConfig
    Private _Name As String
    Private Property Config As AppConfig
        Get
            Return _Config
        End Get
        Set(value As AppConfig)
            Me._Config = value
        End Set
    End Property

    Public Property Name As String
        Get
            Return Me._Name
        End Get
        Private Set(value As String)
            Me._Name = value.Trim
        End Set
    End Property

    Public ReadOnly Property Content As String
        Get
            Return GetContent()
        End Get
    End Property

    Public Sub New(value As String)
        Config = New AppConfig
        Name = value.Trim
    End Sub

    ''' <summary>
    ''' Reads the file line by line, drops blank lines and ends each kept line with a newline, then
    ''' strips the trailing newlines. A missing file gives an empty string.
    ''' </summary>
    Private Function GetContent() As String
        Dim content As String = ""
        Dim fileName As String = String.Format("{0}\{1}{2}", Config.AnnouncementFolder, Name, FileExtension.Announcements)
        If IO.File.Exists(fileName) Then
            Dim fileReader As IO.StreamReader
            fileReader = IO.File.OpenText(fileName)
            Do
                Dim s As String = fileReader.ReadLine
                If Not s = "" Then content = content & s & Environment.NewLine
            Loop Until fileReader.EndOfStream
            fileReader.Close()
            content = RemoveNewLinesAtEndOfString(content)
        End If
        Return content
    End Function
End Class
End Namespace
