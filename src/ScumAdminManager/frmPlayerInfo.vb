' Displays one player's details in a borderless, always-on-top dialog and forwards admin actions
' for that player to frmMain. The fame, bank and gold handlers validate their text box and send it
' with the SteamID box as the target. Choosing a squad member asks frmMain.GetPlayerInfo to refill
' this same form. The flag ID and location lists share one index, and the location text decides
' whether the teleport button is enabled.
Namespace ScumAdminManager
Public Class frmPlayerInfo

    Private Const HTCLIENT = 1
    Private Const HTCAPTION = 2
    Private Const WM_NCHITTEST = &H84

    ''' <summary>
    ''' Runs the default hit test first and then rewrites its result, so dragging the form's bare
    ''' client area moves the window like a title bar.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        '<- Inherited Postmessage-Call
        MyBase.WndProc(m)

        '<- Preparing Postmessage-Call
        If m.Msg = WM_NCHITTEST Then

            ' Only client-area hits are changed, so border and other results keep their default
            ' behaviour.
            If m.Result = HTCLIENT Then

                m.Result = HTCAPTION

            End If

        End If

    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        Me.Close()

    End Sub

    Private Sub btCopySteamID_Click(sender As Object, e As EventArgs) Handles btCopySteamID.Click

        Clipboard.SetText(tbSteamID.Text)

    End Sub

    Private Sub btCopyPlayerName_Click(sender As Object, e As EventArgs) Handles btCopyPlayerName.Click
        Clipboard.SetText(tbPlayerName.Text)

    End Sub

    Private Sub btCopySteamName_Click(sender As Object, e As EventArgs) Handles btCopySteamName.Click
        Clipboard.SetText(tbSteamName.Text)

    End Sub

    Private Sub cmbSquadmembers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSquadmembers.SelectedIndexChanged

        If cmbSquadmembers.Text <> "" Then
            ' Passing Me makes frmMain reload this open dialog rather than open a new one.
            frmMain.GetPlayerInfo(frmMain.CleanNameListEntry(cmbSquadmembers.Text), Me, False)

        End If


    End Sub

    Private Sub frmPlayerInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True

    End Sub

    Private Sub btSetFamePoints_Click(sender As Object, e As EventArgs) Handles btSetFamePoints.Click
        ' Empty or non-numeric text is ignored; text such as "12.5" passes IsNumeric and is sent
        ' unchanged.
        If Not (tbFamePoints.Text = "" Or Not IsNumeric(tbFamePoints.Text)) Then

            '<- send command
            frmMain.SetFamePointsToPlayer(tbFamePoints.Text, tbSteamID.Text)

        End If

    End Sub

    Private Sub cmbFlagID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFlagID.SelectedIndexChanged
        ' Both lists are kept in lockstep by index, so item n of each must describe the same flag.
        cmbFlagLocation.SelectedIndex = cmbFlagID.SelectedIndex

    End Sub

    Private Sub cmbFlagLocation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFlagLocation.SelectedIndexChanged
        cmbFlagID.SelectedIndex = cmbFlagLocation.SelectedIndex

    End Sub

    Private Sub btTeleportToFlag_Click(sender As Object, e As EventArgs) Handles btTeleportToFlag.Click
        If cmbFlagLocation.Text <> "" Then
            ' A location of "X" is sent as "#Teleport X".
            frmMain.SendToScum("#Teleport " & cmbFlagLocation.Text, False, False)
        End If

    End Sub

    Private Sub cmbFlagLocation_TextChanged(sender As Object, e As EventArgs) Handles cmbFlagLocation.TextChanged
        ' The "-" entry and empty text leave nothing to teleport to.
        Select Case cmbFlagLocation.Text
            Case "-", ""
                btTeleportToFlag.Enabled = False
            Case Else
                btTeleportToFlag.Enabled = True
        End Select

    End Sub

    Private Sub tbPlayerName_TextChanged(sender As Object, e As EventArgs) Handles tbPlayerName.TextChanged

    End Sub

    Private Sub btSetBankAmount_Click(sender As Object, e As EventArgs) Handles btSetBankAmount.Click
        ' Same validation as fame points.
        If Not (tbBankAmount.Text = "" Or Not IsNumeric(tbBankAmount.Text)) Then

            '<- send command
            frmMain.SetBankAmountToPlayer(tbBankAmount.Text, tbSteamID.Text)

        End If

    End Sub

    Private Sub btSetGoldAmount_Click(sender As Object, e As EventArgs) Handles btSetGoldAmount.Click

        ' Same validation as fame points.
        If Not (tbGoldAmount.Text = "" Or Not IsNumeric(tbGoldAmount.Text)) Then

            '<- send command
            frmMain.SetGoldAmountToPlayer(tbGoldAmount.Text, tbSteamID.Text)

        End If

    End Sub
End Class
End Namespace
