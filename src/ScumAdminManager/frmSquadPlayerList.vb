' Shows a squad's player list in a borderless form that can be dragged by any point on its
' surface. On load, the list box entries are copied into a collection, and the search box rebuilds
' the list from that copy on every keystroke. Selected entries lead to a player info lookup or a
' fame point prompt, both carried out through frmMain. The copy must be taken before any search,
' because filtering clears the list box.
Imports System.Windows.Forms

Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.Logging

Namespace ScumAdminManager
Public Class frmSquadPlayerList

    ' create borderless form and with moveable
    Const HTCLIENT As Integer = 1
    Const HTCAPTION As Integer = 2
    Const WM_NCHITTEST As Integer = &H84


    ''' <summary>
    ''' Snapshot of the list entries taken on load and the only source for filtering, since the list
    ''' box itself is emptied by each search.
    ''' </summary>
    Private colSquadPlayer As New Collection
    Public VersionNumber As String
    Public Const AppName As String = "App Name"

    ''' <summary>
    ''' After the base hit test, a hit in the client area is reported as the caption, so Windows
    ''' lets the user drag the form from anywhere.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        MyBase.WndProc(m)
        If m.Msg = WM_NCHITTEST AndAlso m.Result = CType(HTCLIENT, IntPtr) Then
            m.Result = CType(HTCAPTION, IntPtr)
        End If
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub BlackForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim i As Integer

        ' Cleared first so that a repeated load does not duplicate entries.
        colSquadPlayer.Clear()
        For i = 0 To lsbSquadPlayerList.Items.Count - 1
            colSquadPlayer.Add(lsbSquadPlayerList.Items(i).ToString)
        Next
        lblPlayerCount.Text = lsbSquadPlayerList.Items.Count.ToString
    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub GetPlayerInfoFromSquadList()
        Dim sValue As String

        If lsbSquadPlayerList.SelectedItems.Count <> 1 Then Exit Sub
        If colSquadPlayer.Count = 0 Then Exit Sub

        ' The ID is the text before the first " | ", so "12345 | Name" gives "12345". An entry
        ' without the separator is taken whole and passes only if it is numeric.
        sValue = Split(lsbSquadPlayerList.SelectedItem.ToString, " | ", -1, CompareMethod.Text)(0)

        If sValue = "" Or Not IsNumeric(sValue) Then Exit Sub

        frmMain.GetPlayerInfo(sValue, New frmPlayerInfo, True)
    End Sub

    Private Sub SearchPlayerByString(value As String)

        Dim i As Integer

        lsbSquadPlayerList.Items.Clear()
        If value <> "" Then
            ' Collection indexes start at 1.
            For i = 1 To colSquadPlayer.Count
                ' Text comparison ignores case, so "bob" matches "7 | Bob".
                If InStr(colSquadPlayer.Item(i).ToString, value, CompareMethod.Text) <> 0 Then
                    lsbSquadPlayerList.Items.Add(colSquadPlayer.Item(i).ToString)
                End If
            Next
        Else
            For i = 1 To colSquadPlayer.Count
                lsbSquadPlayerList.Items.Add(colSquadPlayer.Item(i).ToString)
            Next
        End If
        lblPlayerCount.Text = lsbSquadPlayerList.Items.Count.ToString
    End Sub

    Private Sub SetFamePoints(sValue As String)
        Dim itemvalue As String

        If sValue = "" Then Exit Sub
        itemvalue = frmMain.GetUserInput(frmMain.GetStr("InsertFamePoints"), 0)
        ' IsNumeric accepts surrounding spaces, so the value is checked first and trimmed
        ' afterwards.
        If itemvalue = "" Or Not IsNumeric(itemvalue) Then Exit Sub
        itemvalue = Trim(itemvalue)
        frmMain.SetFamePointsToPlayer(itemvalue, sValue)
    End Sub

    Private Sub tbPlayerSearch_TextChanged(sender As Object, e As EventArgs) Handles tbPlayerSearch.TextChanged
        SearchPlayerByString(tbPlayerSearch.Text)
    End Sub

    Private Sub btOk_Click_1(sender As Object, e As EventArgs) Handles btOk.Click
        Me.Close()
    End Sub


    Private Sub pbPlayerInfo_Click(sender As Object, e As EventArgs) Handles pbPlayerInfo.Click
        GetPlayerInfoFromSquadList()
    End Sub

    Private Sub tsmiInfo_Click(sender As Object, e As EventArgs) Handles tsmiInfo.Click
        GetPlayerInfoFromSquadList()
    End Sub

    Private Sub tsmiSetFamePoints_Click(sender As Object, e As EventArgs) Handles tsmiSetFamePoints.Click
        If lsbSquadPlayerList.SelectedItems.Count <> 1 Then Exit Sub
        SetFamePoints(frmMain.CleanNameListEntry(lsbSquadPlayerList.SelectedItem.ToString))
    End Sub
End Class
End Namespace
