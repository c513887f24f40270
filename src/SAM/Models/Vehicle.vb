' Parses one vehicle line into ID, type name, spawn date, position and alias. It splits the same
' line on ": ", on a single space and on three spaces. VehicleInfoLong joins ID, alias, type name
' and position with " | " for display.
Namespace SAM.Models
Public Class Vehicle
    Public Sub New(VehicleInfos As String)

        Dim sep As String() = {": "}
        'Fetch Vehicle ID
        If VehicleInfos.Contains(": ") Then
            ' The ID is the text before the first ": " with "#" removed, so "#12: ..." gives "12".
            Me.ID = VehicleInfos.Split(sep, StringSplitOptions.None)(0).Trim.Replace("#", "").Trim
        End If

        sep(0) = " "
        'Fetch Vehicle Type Name
        If VehicleInfos.Contains(" ") Then
            ' The type name is the second single-space-separated word.
            Me.VehicleTypeName = VehicleInfos.Split(sep, StringSplitOptions.None)(1).Trim
        End If
        sep(0) = "   "
        'Fetch SpawnDate and Position
        If VehicleInfos.Contains("   ") Then
            ' Among the three-space-separated parts, part 1 is the spawn date, part 2 the position
            ' and part 3 the alias.
            Me.SpawnDate = VehicleInfos.Split(sep, StringSplitOptions.None)(1).Trim
            Me.Position = VehicleInfos.Split(sep, StringSplitOptions.None)(2).Trim
            Try
                Me.VehicleAlias = VehicleInfos.Split(sep, StringSplitOptions.None)(3).Trim
                If Me.VehicleAlias = "" Then Me.VehicleAlias = "-"
            Catch ex As Exception
                ' A line with no fourth part throws on the index, and the alias then shows "-", as
                ' it does for an empty alias.
                Me.VehicleAlias = "-"
            End Try

        End If
    End Sub



    Public Property ID As String
    Public Property VehicleTypeName As String
    Public Property Position As String
    Public Property SpawnDate As String
    Public Property VehicleAlias As String
    Public Property VehicleOwner As String

    Public ReadOnly Property VehicleInfoLong As String
        Get
            Return Me.ID & " | " & Me.VehicleAlias & " | " & Me.VehicleTypeName & " | " & Me.Position
        End Get
    End Property

End Class
End Namespace
