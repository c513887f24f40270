' Shows a modal prompt with a text field prefilled from a default value and reports the user's
' choice through DialogResult. Clicking OK and pressing Enter in the field both go through OK,
' while Cancel sets Cancel; either path closes the form.
Namespace SAM.Views
Public Class InputView
    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        ' The base hit test runs first, and only a client-area answer is turned into a caption
        ' answer, so dragging the form body moves the window while borders keep their normal
        ' behaviour.
        If m.Msg = WM_NCHITTEST AndAlso m.Result = CType(HTCLIENT, IntPtr) Then
            m.Result = CType(HTCAPTION, IntPtr)
        End If
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Public Sub New(message As String, Defaultvalue As String, Optional show As Boolean = True)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.Prompt.Text = message
        Me.Input.Text = Defaultvalue
        ' With show set to False the dialog is only built, and the caller must call ShowDialog
        ' itself; otherwise this constructor blocks until the dialog closes.
        If show Then Me.ShowDialog()

    End Sub


    Private Sub btCancel_Click(sender As Object, e As EventArgs) Handles btCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        OK()
    End Sub


    'local functions -------------------------------------------------------------------------

    Private Sub OK()
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub tbInput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Input.KeyDown
        If e.KeyCode = Keys.Enter Then
            OK()
        End If
    End Sub

    Private Sub frmInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
    End Sub
End Class
End Namespace
