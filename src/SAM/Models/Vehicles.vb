' Holds the vehicles parsed from a newline-separated listing and builds per-type counts from them.
' Read keeps only the lines that start with "#". LoadStatistic then takes its filter from the
' controller's vehicle type list. For each filter entry it produces a "Name: count" line, and the
' special entry "All" gives the total.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Serialization
Imports SAM.Utils

Namespace SAM.Models
Public Class Vehicles

    Public ReadOnly Property [List] As List(Of Vehicle)
    Public ReadOnly Property [Statistic] As List(Of String)
    Public Property VehicleFilter As List(Of String)

    Public Sub New(ByVal VehicleInfoList As String)
        Me._List = New List(Of Vehicle)()
        Me._Statistic = New List(Of String)()
        Me.Read(VehicleInfoList)
    End Sub

    Public Sub Read(ByVal VehicleInfoList As String)

        Me.List.Clear()
        Me.Statistic.Clear()
        Dim Lines As String()

        Try
            If VehicleInfoList.Split(Convert.ToChar(10)).GetUpperBound(0) > 0 Then
                Lines = VehicleInfoList.Split(Convert.ToChar(10))
                ' Fewer than three lines is treated as an empty listing, and no vehicles are
                ' added.
                If Lines.GetUpperBound(0) > 1 Then
                    For i = 0 To Lines.GetUpperBound(0)
                        If Lines(i).Length > 0 AndAlso Lines(i).ToString().Substring(0, 1) = "#" Then
                            List.Add(New Vehicle(Lines(i)))
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            ' A read error shows a localized message to the user; any vehicles already added stay
            ' in List.
            Tools.SendMsg(Tools.GetStr("ErrorReadVehicles"))
        End Try
    End Sub

    Public Sub LoadStatistic()
        Me.Statistic.Clear()
        Me.VehicleFilter = Controller.ScumController.GetVehicleTypeList
        If Me.VehicleFilter.Count > 0 Then
            For Each Vhc In Me.VehicleFilter
                Dim VehicleName As String = Vhc
                If VehicleName <> "All" Then
                    ' A suffix in brackets is dropped, so "Quad (12)" is counted as "Quad".
                    If VehicleName.Contains(" (") Then
                        Dim Splitt As String() = {" ("}
                        VehicleName = VehicleName.Split(Splitt, StringSplitOptions.None)(0)
                    End If
                    Dim VehicleCount As Integer = 0
                    Dim TheVehicle As Vehicle = Nothing
                    For Each v In Me.List
                        TheVehicle = v
                        ' The match is a case-insensitive substring test. For example, "Quad"
                        ' counts every vehicle whose type name contains "quad".
                        If TheVehicle.VehicleTypeName.ToLower().Contains(VehicleName.ToLower()) Then
                            VehicleCount += 1
                        End If
                    Next
                    ' TheVehicle stays Nothing only when List is empty, so in that case only the
                    ' "All" entry is added.
                    If TheVehicle IsNot Nothing Then
                        Me.Statistic.Add(VehicleName & ": " & VehicleCount.ToString())
                    End If
                Else
                    Me.Statistic.Add("All: " & Me.List.Count.ToString())
                End If
            Next
        End If
    End Sub

End Class
End Namespace
