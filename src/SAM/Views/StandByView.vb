' Keeps server stats refreshed in the background until a double-click returns to the main view. On
' load it builds a ServerInfo for the saved server ID and starts a thread that reloads the stats
' every 150 seconds. Restoring shows the main view, saves this window's position, stops the thread
' and closes.
Imports SAM.Models

Namespace SAM.Views
Public Class StandByView
    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84
    Public ServerInfoThread As Threading.Thread
    Public clScumServerInfos As ServerInfo

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        If m.Msg = WM_NCHITTEST AndAlso m.Result = HTCLIENT Then
            m.Result = CType(HTCAPTION, IntPtr)
        End If
    End Sub

    Private Sub RefreshServerInfos()
        While True
            clScumServerInfos.LoadServerStats()
            Threading.Thread.Sleep(150000)
        End While
    End Sub

    Private Sub ResizeMainForm()
        My.Forms.MainView.Show()
        My.Settings.StandByX = Me.Left
        My.Settings.StandByY = Me.Top
        My.Settings.Save()
        ' The refresh loop never exits by itself, so it is aborted here.
        ServerInfoThread.Abort()
        Me.Close()
    End Sub

    Private Sub SAM_DoubleClick(sender As Object, e As EventArgs) Handles SAM.DoubleClick
        ResizeMainForm()
    End Sub

    Private Sub frmStandBy_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        clScumServerInfos = New ServerInfo(My.Settings.ServerID, SAM)
        ServerInfoThread = New Threading.Thread(AddressOf RefreshServerInfos) With {.IsBackground = True}
        ServerInfoThread.Start()
    End Sub

    Private Sub pbSam_DoubleClick(sender As Object, e As EventArgs) Handles pbSam.DoubleClick
        ResizeMainForm()
    End Sub
End Class
End Namespace
