' Handles the main window's shutdown, its keyboard shortcuts and the opening of secondary windows.
' CloseSAM stops the background workers, stores the checkbox states and window position in the
' settings, and then closes the form. Each menu handler opens one manager window, hides this form
' and sets a flag, so a second copy is not opened while the first is marked as running. The
' standby button hides this form and shows a modal standby window at either a saved or a computed
' position.
Imports System.Threading
Imports SAM.Controller
Imports SAM.Views

Namespace SAM
Partial Public Class MainView
    Inherits System.Windows.Forms.Form

    '-- Forms


    '-- Other

    'Obligatorisch für den Windows Form-Designer


    Private Sub CloseSAM()
        '-- Close Threads
        ServerInfoThread.Abort()
        RelogWatch.Dispose()
        '-- Save Settings
        My.Settings.GodeMode = cbGodMode.CheckState
        My.Settings.PlayerNames = cbPlayerNames.CheckState
        My.Settings.PlayerOnMap = cbPlayerOnMap.CheckState
        My.Settings.ListPlayers = cbListPlayers.CheckState
        My.Settings.MainViewY = Me.Top
        My.Settings.MainViewX = Me.Left

        '-- Close Application
        My.Settings.Save()
        SettingController.Save()
        Me.Close()
    End Sub

    Private Sub MainViewKeyDown(sender As Object, e As KeyEventArgs)
        ' Keys are routed by the name of the focused control, compared in lower case. If no
        ' control has focus, the key is ignored.
        Dim c As Control = MainViewController.FindFocussedControl(CType(sender, Control))
        If c Is Nothing Then Return
        Select Case c.Name.ToLower()
            Case cmbLocations.Name.ToLower()
                If e.KeyCode = Keys.Enter Then TeleportToLocation(cmbLocations.Text, "")
            Case tbLocationName.Name.ToLower(),
                 tbLocationCoord.Name.ToLower()
                If e.KeyCode = Keys.Enter Then SaveLocation()
            Case tbAnnouncementName.Name.ToLower()
                If e.KeyCode = Keys.Enter Then SaveAnnouncement()
            Case tbPackageName.Name.ToLower()
                If e.KeyCode = Keys.Enter Then SavePackage()
            ' F1 opens the manual only when focus is on a control that is not listed above.
            Case Else
                If e.KeyCode = Keys.F1 Then OpenManual()
        End Select
    End Sub

    Private Sub ActivateMainForm()
        MainViewController.ActivateMe(Me)
    End Sub

    Private Sub tsmiEconomyManager_Click(sender As Object, e As EventArgs) _
        Handles tsmiEconomyManager.Click
        If Not EcoFormIsRuning Then
            Dim f As New EconomyManagerView With {.MyParentForm = Me}
            f.Show()
            Me.Hide()
            EcoFormIsRuning = True
        End If
    End Sub

    Private Sub tsmiLFV_Click(sender As Object, e As EventArgs) Handles tsmiLFV.Click
        If Not LogViewerFormIsRuning Then
            Dim f As New LogFileViewerView With {.MyParentForm = Me}
            f.Show()
            Me.Hide()
            LogViewerFormIsRuning = True
        End If
    End Sub

    Private Sub btStandBy_Click(sender As Object, e As EventArgs) Handles _
        btStandBy.Click
        Me.Hide()

        ' Saved coordinates are used only when both are nonzero. Otherwise the standby window's
        ' top-left corner goes to the centre of this form; for example, Left 100 and Width 800
        ' give x = 500.
        If My.Settings.StandByX <> 0 And My.Settings.StandByY <> 0 Then
            ofrmStandBy.Left = My.Settings.StandByX
            ofrmStandBy.Top = My.Settings.StandByY
        Else
            Dim x = Math.Round(Me.Left + (Me.Width / 2), 0)
            Dim y = Math.Round(Me.Top + Me.Height / 2, 0)

            ofrmStandBy.Left = Integer.Parse(x.ToString)
            ofrmStandBy.Top = Integer.Parse(y.ToString)
        End If

        ofrmStandBy.SAM.Text = lblPlayers.Text
        ofrmStandBy.ShowDialog()
    End Sub

    Private Sub tsmiJsonManager_Click(sender As Object, e As EventArgs) Handles tsmiJsonManager.Click
        If Not My.Settings.JsonFormIsRuning Then
            Dim f As New JsonManagerView With {.MyParentForm = Me}
            f.Show()
            Me.Hide()
            ' Unlike the other two flags, this one lives in the user settings and is saved at
            ' once.
            My.Settings.JsonFormIsRuning = True
            My.Settings.Save()
        End If
    End Sub

    Private Sub tsmiVehicleInfo_Click(sender As Object, e As EventArgs) Handles tsmiVehicleInfo.Click
        VehicleInfos()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
