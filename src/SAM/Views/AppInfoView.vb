Imports SAM.Models

Namespace SAM.Views
Public Class AppInfoView
    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        ' Reporting client-area hits as caption lets the borderless window be dragged by its body.
        If m.Msg = WM_NCHITTEST AndAlso m.Result = CType(HTCLIENT, IntPtr) Then
            m.Result = CType(HTCAPTION, IntPtr)
        End If
    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        Me.Close()
    End Sub

    Private Sub AppInfoView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
        lblAppTitle.Text = New AppConfig().AppTitle
    End Sub

    ''' <summary>
    ''' Creates a new instance of AppInfoView.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
