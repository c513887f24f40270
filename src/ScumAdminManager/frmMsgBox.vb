' A topmost message dialog that closes on OK and can be dragged from anywhere on its surface.
Namespace ScumAdminManager
Public Class frmMsgBox
    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84

#Region "Catch User click and return as HTCAPTION"
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Call parent sub
        MyBase.WndProc(m)
        ' Base processing runs first so m.Result holds the default hit code; only client-area hits
        ' become caption hits, which lets Windows move the window when the user drags its body.
        If m.Msg = WM_NCHITTEST Then
            If m.Result = HTCLIENT Then
                m.Result = HTCAPTION
            End If
        End If
    End Sub
#End Region


    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        Close()
    End Sub

    Private Sub frmMsgBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TopMost = True
    End Sub
End Class
End Namespace
