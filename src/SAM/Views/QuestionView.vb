' Shows a modal yes/no prompt: the message constructor sets the label text and, by default, opens
' itself as a dialog. The caller can then read DialogResult (OK or Cancel) as soon as construction
' returns.
Namespace SAM.Views
Public Class QuestionView
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(message As String, Optional show As Boolean = True)
        InitializeComponent()
        Prompt.Text = message
        If show Then ShowDialog()
    End Sub

    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        ' Reporting client-area hits as caption hits lets the user drag the window by its body.
        If m.Msg = WM_NCHITTEST AndAlso m.Result = HTCLIENT Then
            m.Result = CType(HTCAPTION, IntPtr)
        End If
    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btYes.Click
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
