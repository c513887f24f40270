Namespace SAM.Views
Public Class VehicleStatisticView

    Const HTCLIENT = 1
    Const HTCAPTION = 2
    Const WM_NCHITTEST = &H84

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Base handling must run first, since it fills m.Result with the hit-test value the check
        ' below rewrites.
        MyBase.WndProc(m)

        'The code below allows the form to be moved from anywhere within its client area.
        If m.Msg = WM_NCHITTEST AndAlso m.Result = HTCLIENT Then
            m.Result = HTCAPTION
        End If
    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click

        Me.Close()
    End Sub

    Private Sub frmVehicleStatistic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
    End Sub
End Class
End Namespace
