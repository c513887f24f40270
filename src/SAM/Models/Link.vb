' Parses one comma-separated line into a title, a link value and a tooltip, each trimmed.
Namespace SAM.Models
Public Class Link
    Private _LinkValue As String
    Private _LinkTitel As String
    Private _LinkToolTip As String
    Public Property LinkValue As String
        Get
            Return Me._LinkValue
        End Get
        Private Set(value As String)
            Me._LinkValue = value.Trim
        End Set
    End Property
    Public Property LinkTitel As String
        Get
            Return Me._LinkTitel
        End Get
        Private Set(value As String)
            Me._LinkTitel = value.Trim
        End Set
    End Property
    Public Property LinkToolTip As String
        Get
            Return Me._LinkToolTip
        End Get
        Private Set(value As String)
            Me._LinkToolTip = value.Trim
        End Set
    End Property

    ''' <summary>
    ''' The line needs at least one comma, since part 1 is always read. The third part becomes the
    ''' tooltip only when there are exactly three parts; otherwise the whole trimmed line is used,
    ''' so "Home,page1,Start" gives "Start" but "Home,page1" gives "Home,page1".
    ''' </summary>
    Public Sub New(LinkInfo As String)
        Me.LinkTitel = LinkInfo.Split(Convert.ToChar(","))(0)
        Me.LinkValue = LinkInfo.Split(Convert.ToChar(","))(1)
        If LinkInfo.Split(Convert.ToChar(",")).GetUpperBound(0) = 2 Then
            Me.LinkToolTip = LinkInfo.Split(Convert.ToChar(","))(2).Trim
        Else
            Me.LinkToolTip = LinkInfo.Trim
        End If
    End Sub
End Class
End Namespace
