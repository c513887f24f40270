' Lets the user search for servers and pick one. A search fills the list from a ScumServer query,
' and selecting exactly one result enables the Yes button. Accepting, by that button or a
' double-click, copies the chosen entry's name and ID to the main view's server menu item and to
' saved settings.
Imports SAM.Models
Imports SAM.Utils

Namespace SAM.Views
Public Class ServerBrowserView
    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84

    Private Sub Accept()
        If lsbSearchResult.SelectedItems.Count = 0 Then Return

        DialogResult = DialogResult.OK
        Dim seperator As String() = New String() {" | "}
        Try
            ' Item text is split on " | ": part 0 becomes the tooltip and ServerID, and part 1 the
            ' menu text and ServerName. An item without the separator makes index 1 throw. That
            ' error is logged and reported, and the form still closes.
            My.Forms.MainView.tsmiServerID.Text = lsbSearchResult.SelectedItem.ToString().Split(seperator, StringSplitOptions.None)(1)
            My.Forms.MainView.tsmiServerID.ToolTipText = lsbSearchResult.SelectedItem.ToString().Split(seperator, StringSplitOptions.None)(0)

            My.Settings.ServerName = My.Forms.MainView.tsmiServerID.Text
            My.Settings.ServerID = My.Forms.MainView.tsmiServerID.ToolTipText
            My.Settings.Save()

        Catch ex As Exception
            Log.WriteLog(ex)
            Tools.SendMsg(Tools.GetStr("AddServerError"))
        End Try
        Me.Close()
    End Sub

    Private Sub SearchServer()
        ' Clearing the list drops the old selection, so Yes stays off until a new result is
        ' picked.
        btYes.Enabled = False
        lsbSearchResult.Items.Clear()
        Dim ServerList = New ScumServer
        ServerList.GetServerListByUserSearch(tbSearchString.Text)
        If ServerList.ServerList Is Nothing = False Then
            For Each ServerCluster In ServerList.ServerList
                lsbSearchResult.Items.Add(ServerCluster)
            Next ServerCluster
        End If
    End Sub

    Private Sub btNo_Click(sender As Object, e As EventArgs) Handles btNo.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btSearch_Click(sender As Object, e As EventArgs) Handles btSearch.Click
        SearchServer()
    End Sub

    Private Sub btYes_Click(sender As Object, e As EventArgs) Handles btYes.Click
        Accept()
    End Sub

    Private Sub frmServerBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
    End Sub

    Private Sub lsbSearchResult_DoubleClick(sender As Object, e As EventArgs) Handles lsbSearchResult.DoubleClick
        Accept()
    End Sub

    Private Sub lsbSearchResult_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsbSearchResult.SelectedIndexChanged
        If lsbSearchResult.SelectedItems.Count = 1 Then
            btYes.Enabled = True
        Else
            btYes.Enabled = False
        End If
    End Sub

    Private Sub tbSearchString_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSearchString.KeyDown
        ' Enter searches only when the box is non-empty, while the Search button searches even on
        ' empty text.
        If tbSearchString.Text <> "" AndAlso e.KeyCode = Keys.Enter Then
            SearchServer()
        End If
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        If m.Msg = WM_NCHITTEST AndAlso m.Result = HTCLIENT Then
            m.Result = CType(HTCAPTION, IntPtr)
        End If
    End Sub
End Class
End Namespace
