' Displays a topmost license dialog that can be dragged by its body and closes on OK; the link
' opens the Creative Commons licenses page using the language stored in My.Settings.Language.
Namespace SAM.Views
Public Class LicenseView
    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84


    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        ' Only client-area hits become caption hits; other hit areas are left as the base handler
        ' returned them.
        If m.Msg = WM_NCHITTEST AndAlso m.Result = CType(HTCLIENT, IntPtr) Then
            m.Result = CType(HTCAPTION, IntPtr)
        End If
    End Sub


    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Utils.Tools.StartProcess("https://creativecommons.org/licenses/?lang=" & My.Settings.Language)
    End Sub

    Private Sub frmLicense_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
    End Sub

    ''' <summary>
    ''' Creates a new instance of LicenseView.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
