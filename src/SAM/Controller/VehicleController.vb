' Keeps a cached vehicle list and sends vehicle commands through the shared ScumController. Read
' fills the cache from a debug file or by sending the list command and parsing the clipboard. The
' filter and lookup methods read that cache, while rename and delete send their command first,
' then update the cache and raise an event.
Imports SAM.Utils

Namespace SAM.Controller
    Public Class VehicleController
        Private ReadOnly Scum As ScumController

        Public Sub New(ScumController As ScumController)
            Me.Scum = ScumController
        End Sub

        Private _Vehicles As Models.Vehicles
        Public Property Vehicles As Models.Vehicles
            Get
                Return _Vehicles
            End Get
            Private Set(value As Models.Vehicles)
                _Vehicles = value
            End Set
        End Property

        Public Function Read() As Models.Vehicles
            ' In debug mode the game is never queried; a result equal to the requested name counts
            ' as a missing file, and an empty one leaves Vehicles unchanged.
            If MainView.isDebugging Then
                Dim DebugList As String = GetDebugLists("vehicles")
                If DebugList = "vehicles" Then
                    MessageBox.Show("Debugdatei: " & DebugList & " nicht gefunden!")
                    Return Nothing
                ElseIf DebugList <> "" Then
                    Vehicles = New Models.Vehicles(DebugList)
                    Return Vehicles
                Else
                    Return Nothing
                End If
            End If

            If Scum.Send(ScumController.cmd.VehicleList, False, True) Then
                ' The listing is read from the clipboard after a fixed 1.2 second wait; if Send
                ' fails or the clipboard is empty, Nothing is returned and the previous Vehicles
                ' stays.
                Threading.Thread.Sleep(1200)

                If Clipboard.GetText() <> "" Then
                    Dim VehicleListing As String = Clipboard.GetText()
                    Vehicles = New Models.Vehicles(VehicleListing)
                    Return Vehicles
                End If
            End If
            Return Nothing
        End Function

        Public Function GetFilteredVehicles(VehicleFilter As String, Optional SearchString As String = "") As List(Of Models.Vehicle)
            Dim FilteredVehicles As New List(Of Models.Vehicle)
            ' "Car (12)" is cut to "Car", then matched case-insensitively as a substring of the
            ' type name; "All" passes every vehicle, and an empty search string skips the
            ' VehicleInfoLong test.
            If VehicleFilter.Contains(" (") Then
                VehicleFilter = VehicleFilter.Split({" ("}, StringSplitOptions.None)(0)
            End If
            For Each Vehicle In Vehicles.List
                If Vehicle.VehicleTypeName.ToLower.Contains(VehicleFilter.ToLower()) Or VehicleFilter = "All" Then
                    If (SearchString <> "" AndAlso Vehicle.VehicleInfoLong.ToLower.Contains(SearchString.ToLower)) _
                        Or SearchString = "" Then
                        FilteredVehicles.Add(Vehicle)
                    End If
                End If
            Next
            Return FilteredVehicles
        End Function

        Public Function GetVehicleLocationByID(VehicleID As String) As String
            ' Loads the list on first use; if that load fails too, "" is returned, just as for an
            ' unknown ID.
            If Vehicles Is Nothing = True Then
                Read()
            End If
            If Vehicles Is Nothing Then Return ""
            For Each Vehicle In Vehicles.List
                If Vehicle.ID = VehicleID Then
                    Return Vehicle.Position
                End If
            Next
            Return ""
        End Function


        Public Event VehicleRenamed()
        Public Sub SetAliasNameToVehicle(VehicleID As String, VehicleAlias As String)
            ' Only the first cached vehicle with the ID is renamed, and the event fires only when
            ' one is found.
            Scum.Send(ScumController.cmd.RenameVehicle & VehicleID & " " & VehicleAlias, False, True)
            For Each Vehicle In Vehicles.List
                If Vehicle.ID = VehicleID Then
                    Vehicle.VehicleAlias = VehicleAlias
                    RaiseEvent VehicleRenamed()
                    Exit Sub
                End If
            Next
        End Sub

        Private Sub RemoveVehicleFromVehicles(VehicleID As String)
            ' Exiting right after Remove stops enumerating the changed list, and the recursive
            ' call rescans from the start, so every entry with the ID is removed.
            For Each Vehicle In Vehicles.List
                If Vehicle.ID = VehicleID Then
                    Vehicles.List.Remove(Vehicle)
                    RemoveVehicleFromVehicles(VehicleID)
                    Exit Sub
                End If
            Next
        End Sub

        Public Event VehicleDeleted(VehicleID As String)
        Public Sub DeleteVehicle(VehicleID As String)
            Scum.Send(ScumController.cmd.DestroyVehicle & VehicleID, False, True)
            RemoveVehicleFromVehicles(VehicleID)
            ' Fires even when no cached vehicle had that ID.
            RaiseEvent VehicleDeleted(VehicleID)
        End Sub

        Public Sub DeleteAllVehicles()
            ' Only sends the command; the cached Vehicles list stays as it is until the next Read.
            Scum.Send(ScumController.cmd.DestroyAllVehiclesWithoutRequest, False, True)
        End Sub

    End Class

End Namespace
