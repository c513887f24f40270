Imports SAM.Controller
Imports SAM.Utils

Namespace SAM.Views
Public Class VehicleInfoView

    '------------------------------------------------------------------
    ' Us introduze a dragable window without border property for a 
    ' borderless window is to designate the form area of the form for 
    ' dragging. The windows operating system processes the mouse down 
    ' message differently depending on the area that the mouse is down 
    ' on. The form area is just empty space in the form where there is 
    ' no control. A mouse down on a control is processed differently. 
    ' For the operating system to process the mouse down message the 
    ' same as a mouse down on the form area, we first need to override 
    ' the WndProc (which receives all windows messages) then check for 
    ' a message named WM_NCHITTEST (a message used for hit testing). If 
    ' the position is in the form area of the form, then we want to change 
    ' that position to the caption of the form so the operating system 
    ' will move the form as through the caption bar was clicked. 
    ' This tricks the operating system into thinking a mouse down has 
    ' occurred on the caption bar of the form and will begin to move the 
    ' form accordingly.
    '------------------------------------------------------------------
    Private Const HTCLIENT As Integer = &H1
    Private Const HTCAPTION As Integer = &H2
    Private Const WM_NCHITTEST As Integer = &H84

    Private Property VehicleCtrl As VehicleController
    Private Property TeleportCtrl As TeleportController

    '------------------------------------------------------------------
    ' Constructor
    '------------------------------------------------------------------
    Public Sub New(ByVal VehicleControl As VehicleController, TeleportControl As TeleportController)
        ' Controls must exist before anything else in the form touches them.
        Me.InitializeComponent()
        Me.VehicleCtrl = VehicleControl
        Me.TeleportCtrl = TeleportControl
    End Sub

    '------------------------------------------------------------------
    ' Automatically moves form on move.
    '------------------------------------------------------------------
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' The base handler must run first so that m.Result holds the default hit-test answer that
        ' the next check reads.
        MyBase.WndProc(m)
        ' Only the empty form area answers HTCLIENT here. Child controls get their own hit-test
        ' messages, so buttons and text boxes still take clicks while the rest of the form drags
        ' like a caption bar.
        If m.Msg = WM_NCHITTEST AndAlso m.Result = CType(HTCLIENT, IntPtr) Then
            m.Result = CType(HTCAPTION, IntPtr)
        End If
    End Sub

    '------------------------------------------------------------------
    ' btn OK clicked event
    '------------------------------------------------------------------
    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        Me.Close()
    End Sub

    '------------------------------------------------------------------
    ' Form loads event
    '------------------------------------------------------------------
    Private Sub frmVehicleInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' This keeps the borderless dialog above other windows while it is open.
        Me.TopMost = True
    End Sub

    '------------------------------------------------------------------
    ' Destroy a specific vehicle ingame
    '------------------------------------------------------------------
    Private Sub btDestroyCurrentVehicle_Click(sender As Object, e As EventArgs) Handles btDestroyCurrentVehicle.Click
        ' The vehicle is deleted only after the user confirms. The prompt shows the same trimmed
        ' ID that is passed to the delete call.
        If Utils.Tools.AskUser(Utils.Tools.GetStr("AskAreYouSure") & Environment.NewLine & Utils.Tools.GetStr("VehicleToDelete") & Me.tbVehicleID.Text.Trim) Then
            Me.VehicleCtrl.DeleteVehicle(Me.tbVehicleID.Text.Trim)
            ' The dialog closes after deletion because the vehicle it shows no longer exists.
            Me.Close()
        End If
    End Sub

    '------------------------------------------------------------------
    ' Renames a specific vehicle and add a virtual name to it
    '------------------------------------------------------------------
    Private Sub btRenameCurrentVehicle_Click(sender As Object, e As EventArgs) Handles btRenameCurrentVehicle.Click
        ' The alias is sent as typed after trimming, with no check, so a blank box passes an empty
        ' string.
        Me.VehicleCtrl.SetAliasNameToVehicle(Me.tbVehicleID.Text.Trim, Me.tbVehicleAlias.Text.Trim)
    End Sub

    '------------------------------------------------------------------
    ' Teleports to current viewed vehicle
    '------------------------------------------------------------------
    Private Sub btTeleportToCurrentVehicle_Click(sender As Object, e As EventArgs) Handles btTeleportToCurrentVehicle.Click
        Me.TeleportCtrl.TeleportToVehicle(Me.tbVehicleID.Text.Trim)
    End Sub
End Class
End Namespace
