' A draggable, topmost dialog that searches BattleMetrics for SCUM servers and stores the picked
' one as the current server. SearchServer sends the search text as a query, parses the JSON reply
' with clsData.ServerInfos and fills the list with one text line per server. Selecting exactly one
' line enables the accept button. Accepting splits the chosen line on " | ", shows both parts on
' frmMain's server menu item and saves them in My.Settings.
Namespace ScumAdminManager
Public Class frmServerBrowser
    ''' <summary>
    ''' Any hit test that lands in the client area is reported as caption, so dragging anywhere on
    ''' the borderless form moves it.
    ''' </summary>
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
    Private Sub SearchServer()
        ' Accept stays disabled until the user picks a line from the new results.
        btYes.Enabled = False
        ' The search text is escaped, so spaces and symbols cannot break the query; at most 100
        ' servers come back in one page.
        Dim url As String = "https://api.battlemetrics.com/servers?filter[game]=scum&page[size]=100&filter[search]=" & Uri.EscapeDataString(tbSearchString.Text)
        Dim bearer As String = ""
        Try
            Dim httpReq As System.Net.HttpWebRequest = System.Net.WebRequest.Create(url)
            httpReq.Headers.Add("token", bearer)

            Using httpResponse As System.Net.HttpWebResponse = httpReq.GetResponse()
                Using reader As IO.StreamReader = New IO.StreamReader(httpResponse.GetResponseStream())
                    Dim json As String = reader.ReadToEnd

                    ' The list is cleared only after a reply arrives, so a failed request leaves
                    ' the old results in place.
                    lsbSearchResult.Items.Clear()

                    Dim clServer As New clsData.ServerInfos(json)

                    If clServer.ServerList.Count > 0 Then
                        For i As Integer = 1 To clServer.ServerList.Count
                            lsbSearchResult.Items.Add(clServer.ServerList.Item(i).ToString)
                        Next

                    End If

                End Using
            End Using
        Catch ex As System.Net.WebException
            MessageBox.Show(Me, ex.Message)
        End Try
    End Sub

    Private Sub tbSearchString_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSearchString.KeyDown
        ' Enter searches only when the box has text, but the Search button searches even when it
        ' is empty.
        If tbSearchString.Text <> "" Then
            If e.KeyCode = Keys.Enter Then
                SearchServer()
            End If
        End If
    End Sub

    Private Sub btSearch_Click(sender As Object, e As EventArgs) Handles btSearch.Click
        SearchServer()
    End Sub

    Private Sub Accept()
        If lsbSearchResult.SelectedItems.Count <> 0 Then
            DialogResult = DialogResult.OK
            Try
                ' A line such as "A | B" puts B on the menu item's text (saved as ServerName) and
                ' A in its tooltip (saved as ServerID).
                frmMain.tsmiServerID.Text = Split(lsbSearchResult.SelectedItem.ToString, " | ", -1, CompareMethod.Text)(1)
                frmMain.tsmiServerID.ToolTipText = Split(lsbSearchResult.SelectedItem.ToString, " | ", -1, CompareMethod.Text)(0)

                My.Settings.ServerName = frmMain.tsmiServerID.Text
                My.Settings.ServerID = frmMain.tsmiServerID.ToolTipText
                My.Settings.Save()
            Catch ex As Exception
            End Try
            Close()
        End If
    End Sub

    Private Sub btYes_Click(sender As Object, e As EventArgs) Handles btYes.Click
            Accept()
    End Sub

    Private Sub btNo_Click(sender As Object, e As EventArgs) Handles btNo.Click
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub lsbSearchResult_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsbSearchResult.SelectedIndexChanged
        If lsbSearchResult.SelectedItems.Count = 1 Then
            btYes.Enabled = True
        Else
            btYes.Enabled = False
        End If
    End Sub

    Private Sub lsbSearchResult_DoubleClick(sender As Object, e As EventArgs) Handles lsbSearchResult.DoubleClick
        Accept()
    End Sub

    Private Sub frmServerBrowser_Load(sender As Object, e As EventArgs) Handles Me.Load
        TopMost = True
    End Sub
End Class
End Namespace
