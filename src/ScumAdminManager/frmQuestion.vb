' A topmost yes/no dialog that reports the choice through DialogResult and can be dragged from
' anywhere on its surface.
Namespace ScumAdminManager
Public Class frmQuestion

    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Call parent sub
        MyBase.WndProc(m)
        If m.Msg = WM_NCHITTEST Then
            ' Turning client hits into caption hits makes Windows treat a press on the form body
            ' as a title-bar drag.
            If m.Result = HTCLIENT Then
                m.Result = HTCAPTION
            End If
        End If
    End Sub
    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btYes.Click
        ' Yes maps to OK and No to Cancel, and ShowDialog callers receive that value as its
        ' return.
        DialogResult = DialogResult.OK
        Close()

    End Sub

    Private Sub btNo_Click(sender As Object, e As EventArgs) Handles btNo.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub frmQuestion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TopMost = True
    End Sub
End Class
End Namespace
