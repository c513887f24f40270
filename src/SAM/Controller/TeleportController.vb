' Builds teleport commands and passes them to the shared ScumController's Send, with one method
' for each kind of teleport. Player and vehicle arguments are resolved with GetSteamID and
' coordinates with CleanCoord first; an empty result from either means nothing is sent.
Imports SAM.Utils

Namespace SAM.Controller
    Public Class TeleportController
        Private ReadOnly Scum As ScumController

        Public Sub New(ScumController As ScumController)
            Me.Scum = ScumController
        End Sub

        Public Sub TeleportToPlayer(TargetPlayer As String)
            TargetPlayer = GetSteamID(TargetPlayer)
            If TargetPlayer <> "" Then
                ' The Boolean arguments to Send differ between methods: player and map teleports
                ' pass True last, while coordinate and vehicle teleports pass False, so keep each
                ' pair as it is.
                Scum.Send($"{ScumController.cmd.TeleportTo}{TargetPlayer}", False, True)
            End If
        End Sub

        Public Sub Teleport(TargetLocation As String, Optional TargetPlayer As String = "")
            If TargetLocation = "" Then Exit Sub
            TargetLocation = CleanCoord(TargetLocation)
            If TargetLocation <> "" Then
                ' With no player, the command ends in a space after the coordinates; a named
                ' player whose ID resolves to empty aborts the call instead of sending the command
                ' without a target.
                If TargetPlayer <> "" Then
                    TargetPlayer = GetSteamID(TargetPlayer)
                    If TargetPlayer = "" Then Exit Sub
                End If
                Scum.Send($"{ScumController.cmd.Teleport}{TargetLocation} {TargetPlayer}", False, False)
            End If
        End Sub

        Public Sub MapTeleport()
            Scum.Send($"{ScumController.cmd.MapTeleport}", False, True)
        End Sub

        Public Sub TeleportToLocation(TargetLocation As String)
            TargetLocation = CleanCoord(TargetLocation)
            If TargetLocation <> "" Then
                Scum.Send($"{ScumController.cmd.TeleportTo}{TargetLocation}", False, False)
            End If
        End Sub

        Public Sub TeleportToVehicle(TargetVehicle As String)
            ' The vehicle argument is resolved through GetSteamID, like a player name, before it
            ' is appended.
            TargetVehicle = GetSteamID(TargetVehicle)
            If TargetVehicle <> "" Then
                Scum.Send($"{ScumController.cmd.TeleportToVehicle}{TargetVehicle}", False, False)
            End If
        End Sub

        Public Sub TeleportToMe(TargetPlayer As String)
            TargetPlayer = GetSteamID(TargetPlayer)
            If TargetPlayer <> "" Then
                Scum.Send($"{ScumController.cmd.TeleportToMe}{TargetPlayer}", False, True)
            End If
        End Sub
    End Class

End Namespace
