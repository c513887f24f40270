' Shows a topmost change-log dialog that can be dragged from anywhere in its body, displays the
' application version and opens a PDF kept beside the executable.
Namespace ScumAdminManager
Public Class frmChangeLog
    Const HTCLIENT As Integer = 1
    Const HTCAPTION As Integer = 2
    Const WM_NCHITTEST As Integer = &H84

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)

        ' Default handling runs first; if it reports the client area, the result is changed to the
        ' caption so Windows treats a press there as a title-bar drag.
        If m.Msg = WM_NCHITTEST AndAlso m.Result = CType(HTCLIENT, IntPtr) Then
            m.Result = CType(HTCAPTION, IntPtr)
        End If
    End Sub

    Private Sub frmChangeLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
        lblAppVersion.Text = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        Me.Close()
    End Sub

    Private Sub btCompleteChangeLog_Click(sender As Object, e As EventArgs) Handles btCompleteChangeLog.Click
        ' When the PDF is missing from the application folder, the click does nothing.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\ChangeLog.pdf") = True Then
            System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\ChangeLog.pdf")
        End If
    End Sub
End Class
End Namespace
