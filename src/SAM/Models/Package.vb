Namespace SAM.Models
''' <summary>
''' A named package whose Content is read from PackageFolder\Name.pack on each access.
''' </summary>
Public Class Package
    Private Property Config As AppConfig
    Private _Name As String
    ''' <summary>
    ''' The stored name is kept as given and trimmed only on read, so the file path always uses the
    ''' trimmed name.
    ''' </summary>
    Public Property Name As String
        Get
            Return _Name.Trim
        End Get
        Private Set(value As String)
            _Name = value
        End Set
    End Property
    Public ReadOnly Property Content As String
        Get
            Return GetContent().Trim()
        End Get
    End Property

    Public Sub New(ByVal value As String)
        Config = New AppConfig
        Name = value
    End Sub

    ''' <summary>
    ''' Joins all non-empty lines with Environment.NewLine. For example, lines "a", "" and "b" give
    ''' "a", a newline, "b" and a newline. The result then goes to
    ''' Tools.RemoveNewLinesAtEndOfString. A missing file gives "".
    ''' </summary>
    Private Function GetContent() As String
        Dim tmpValue As String = ""
        ' Reading PackageFolder creates the Packages folder if it is missing.
        Dim FilePath As String = String.Format("{0}\{1}{2}", Config.PackageFolder, Name, Models.FileExtension.Packages)
        If IO.File.Exists(FilePath) Then
            Dim PackageFile As IO.StreamReader = IO.File.OpenText(FilePath)
            Do
                Dim content As String = PackageFile.ReadLine()
                If content <> "" Then
                    tmpValue &= content & Environment.NewLine
                End If
            Loop Until PackageFile.EndOfStream
            PackageFile.Close()
            tmpValue = Utils.Tools.RemoveNewLinesAtEndOfString(tmpValue)
        End If
        Return tmpValue
    End Function

End Class
End Namespace
