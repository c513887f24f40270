' Holds a named point with integer X and Y coordinates.
Namespace SAM.Models
Public Class MapPoint
    Public Property Name As String
    Public Property X As Integer
    Public Property Y As Integer

End Class
End Namespace
