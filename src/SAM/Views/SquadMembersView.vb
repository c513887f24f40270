' Shows a squad-member list that the user can drag from anywhere in its client area and filter
' live from a search box. The constructor stores three controllers and fills the list from the
' squad controller. Each edit of the search text lowercases it and rebuilds the list. Player and
' flag data are read only when a member's info dialog is first requested.
Imports SAM.Controller
Imports SAM.Models
Imports SAM.Utils

Namespace SAM.Views
Public Class SquadMembersView
    ' Define Win32 Api constants
    Private Const HTCLIENT As Integer = 1
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCHITTEST As Integer = &H84

    Private ReadOnly colSquadPlayer As List(Of String) = New List(Of String)
    Private Property SquadCtrl As SquadController
    Private Property PlayerCtrl As PlayerController
    Private Property FlagCrtl As FlagController

    ''' <summary>
    ''' Default hit-testing runs first, then client-area hits are reported as caption hits so
    ''' Windows drags the window; border and other results are left unchanged.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
        ' Ignore WM_NCHITTEST
        If (m.Msg = WM_NCHITTEST) AndAlso (m.Result = New IntPtr(HTCLIENT)) Then
            ' translate HTCLIENT to HTCAPTION
            m.Result = New IntPtr(HTCAPTION)
        End If
    End Sub
    Sub New(SquadControl As SquadController, PlayerControl As PlayerController, FlagController As FlagController)

        InitializeComponent()
        SquadCtrl = SquadControl
        PlayerCtrl = PlayerControl
        FlagCrtl = FlagController
        LoadSquadMemberList()
    End Sub

    ''' <summary>
    ''' Clears before refilling so the count label always matches the shown items; the default empty
    ''' search is passed on to the controller unchanged.
    ''' </summary>
    Private Sub LoadSquadMemberList(Optional ByVal Search As String = "")
        lsbSquadPlayerList.Items.Clear()
        For Each Member As SquadMember In SquadCtrl.GetFilteredSquadMembers(Search)
            lsbSquadPlayerList.Items.Add(Member.MemberInfoLong)
        Next
        lblPlayerCount.Text = lsbSquadPlayerList.Items.Count.ToString
    End Sub

    Private Sub BlackForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Copies the item texts as they stand after the constructor's initial fill.
        colSquadPlayer.Clear()
        For i As Integer = 0 To lsbSquadPlayerList.Items.Count - 1
            colSquadPlayer.Add(lsbSquadPlayerList.Items.Item(i).ToString)
        Next
        lblPlayerCount.Text = lsbSquadPlayerList.Items.Count.ToString
    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub SearchPlayerByString(value As String)
        ' A search for "Bob" reaches the controller as "bob".
        LoadSquadMemberList(value.ToLower)
    End Sub

    Private Sub tbPlayerSearch_TextChanged(sender As Object, e As EventArgs) Handles tbPlayerSearch.TextChanged
        SearchPlayerByString(tbPlayerSearch.Text)
    End Sub

    Private Sub btOk_Click_1(sender As Object, e As EventArgs) Handles btOk.Click
        Me.Close()
    End Sub

    Private Sub GetPlayerInfoFromSquadList()
        ' Only one selected member opens the dialog; zero or several do nothing.
        If lsbSquadPlayerList.SelectedItems.Count = 1 Then
            If PlayerCtrl.Players Is Nothing Then PlayerCtrl.Read()
            If FlagCrtl.Flags Is Nothing Then FlagCrtl.Read
            ' The Steam ID comes from the selected item's displayed text, and Using disposes the
            ' dialog once it closes.
            Using PlayerInfoWin As New PlayerInfoView(New PlayerInfoController(Tools.GetSteamID(lsbSquadPlayerList.SelectedItem.ToString), PlayerCtrl.Players, SquadCtrl.Squads, FlagCrtl.Flags), PlayerCtrl)
                PlayerInfoWin.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub tsmiInfo_Click(sender As Object, e As EventArgs) Handles tsmiInfo.Click
        GetPlayerInfoFromSquadList()
    End Sub

    Private Sub btPlayerInfoFromSquadMemberList_Click(sender As Object, e As EventArgs) Handles btPlayerInfoFromSquadMemberList.Click
        GetPlayerInfoFromSquadList()
    End Sub
End Class
End Namespace
