' A small draggable standby window that shows live server information in place of the main form.
' On load it builds ScumServerInfos for the saved ServerID, bound to the SAM control, refreshes
' once, then starts a background thread that refreshes every 150 seconds. Double-clicking SAM or
' the logo saves the window position, shows frmMain again, stops the thread and closes.
Namespace ScumAdminManager
Public Class frmStandBy
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
        If m.Msg = WM_NCHITTEST Then
            If (m.Result = CType(HTCLIENT, IntPtr)) Then
                m.Result = CType(HTCAPTION, IntPtr)
            End If
        End If
    End Sub
    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84

    Public ServerInfoThread As Threading.Thread
    Public clScumServerInfos As clsData.ScumServerInfos

    Private Sub RefreshServerInfos()
        Do While True
            clScumServerInfos.RefreshServerInfos()
            ' 150000 ms is 2.5 minutes between refreshes.
            System.Threading.Thread.Sleep(150000)
        Loop
    End Sub

    Private Sub ResizeMainForm()
        frmMain.Show()
        My.Settings.StandByX = Me.Left
        My.Settings.StandByY = Me.Top
        My.Settings.Save()
        ' The thread must be stopped here, because it otherwise keeps refreshing after the window
        ' is gone.
        ServerInfoThread.Abort()
        Me.Close()
    End Sub

    Private Sub SAM_DoubleClick(sender As Object, e As EventArgs) Handles SAM.DoubleClick
        ResizeMainForm()
    End Sub

    Private Sub frmStandBy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MaximizeBox = False

        clScumServerInfos = New clsData.ScumServerInfos(My.Settings.ServerID, SAM)
        ' This first refresh runs at once on the UI thread, so data shows before the first
        ' 150-second wait.
        clScumServerInfos.RefreshServerInfos()
        ServerInfoThread = New Threading.Thread(AddressOf RefreshServerInfos)
        ' As a background thread it does not keep the application running once the forms have
        ' closed.
        ServerInfoThread.IsBackground = True
        ServerInfoThread.Start()

    End Sub

    Private Sub pbLogo_DoubleClick(sender As Object, e As EventArgs) Handles pbLogo.DoubleClick
        ResizeMainForm()
    End Sub
End Class
End Namespace
