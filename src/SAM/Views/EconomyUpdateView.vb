' A Windows Forms dialog whose twelve read-only flags each report live whether one checkbox is
' ticked, so a caller can read which item fields to update. It can be dragged by any empty part of
' its client area, and its OK button closes it.
Imports System.Windows.Forms

Namespace SAM.Views
Public Class EconomyUpdateView

    Private Const HTCLIENT As Integer = &H1
    Private Const HTCAPTION As Integer = &H2
    ''' <summary>
    ''' WM_NCHITTEST is the Win32 hit-test message; HTCLIENT and HTCAPTION are the results it
    ''' returns for the client area and the title bar.
    ''' </summary>
    Private Const WM_NCHITTEST As Integer = &H84
    Public Const AppName As String = "App Name"

    Public VersionNumber As String

    ''' <summary>
    ''' Each Update property reads its checkbox's Checked state at call time rather than keeping a
    ''' copy.
    ''' </summary>
    ReadOnly Property UpdateItemName As Boolean
        Get
            Return cbItemName.Checked
        End Get
    End Property

    ReadOnly Property UpdatePrice As Boolean
        Get
            Return cbPrice.Checked
        End Get
    End Property

    ReadOnly Property UpdateSellPrice As Boolean
        Get
            Return cbSellPrice.Checked
        End Get
    End Property

    ReadOnly Property UpdateMulitplicator As Boolean
        Get
            Return cbMultiplicator.Checked
        End Get
    End Property

    ReadOnly Property UpdateCanPurchased As Boolean
        Get
            Return cbCanBePurchased.Checked
        End Get
    End Property

    ReadOnly Property UpdateRequiredFamePoints As Boolean
        Get
            Return cbRequiredFamePoints.Checked
        End Get
    End Property

    ReadOnly Property UpdateComments As Boolean
        Get
            Return cbComments.Checked
        End Get
    End Property

    ReadOnly Property UpdateMark As Boolean
        Get
            Return cbMark.Checked
        End Get
    End Property

    ReadOnly Property UpdateMainTag As Boolean
        Get
            Return cbMainTag.Checked
        End Get
    End Property

    ReadOnly Property UpdateSubTag As Boolean
        Get
            Return cbSubTag.Checked
        End Get
    End Property

    ReadOnly Property UpdateSpawnCode As Boolean
        Get
            Return cbSpawnCode.Checked
        End Get
    End Property

    ReadOnly Property UpdateTrader As Boolean
        Get
            Return cbTrader.Checked
        End Get
    End Property

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' The base handler must run first so that m.Result holds the computed hit-test result
        ' before it is checked.
        MyBase.WndProc(m)

        ' Only client-area hits are turned into caption hits, so a drag there moves the window,
        ' while other results such as borders are left as they are.
        If m.Msg = WM_NCHITTEST AndAlso m.Result = New IntPtr(HTCLIENT) Then
            m.Result = New IntPtr(HTCAPTION)
        End If
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The form closes without setting DialogResult in this handler.
    ''' </summary>
    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        Me.Close()

    End Sub
End Class
End Namespace
