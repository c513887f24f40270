' Shows a message in a topmost dialog that can be dragged by its body, whose only action is OK,
' which closes it.
Namespace SAM.Views
Public Class MsgBoxView
    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        If m.Msg = WM_NCHITTEST AndAlso m.Result = CType(HTCLIENT, IntPtr) Then
            m.Result = CType(HTCAPTION, IntPtr)
        End If
    End Sub

    Public Sub New(message As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Prompt.Text = message
        ' The constructor blocks here until the user closes the dialog, so New returns only
        ' afterwards.
        Me.ShowDialog()
    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        Me.Close()
    End Sub

    Private Sub frmMsgBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
    End Sub
End Class
End Namespace
