' Shows one player's details in a form and lets the user copy them, edit fame and money, and
' teleport. Every refresh goes through LoadPlayerInfos, which builds a PlayerInfo from the shared
' PlayerInfoCtrl and writes it into the controls. It raises DeactivateControlEvents while it fills
' the combo boxes so that the selection handlers skip those changes. Picking a squad member writes
' that member's SteamID to PlayerInfoCtrl.IdentNo before reloading. The account buttons send text
' box values through PlayerCtrl and then reload, and each teleport button builds a
' TeleportController around Scum.
Imports SAM.Models
Imports SAM.Controller
Imports SAM.Utils

Namespace SAM.Views
Public Class PlayerInfoView

#Region "Properties"

    ''' <summary>
    ''' These are Win32 hit-test values used by WndProc: answering HTCAPTION instead of HTCLIENT to
    ''' WM_NCHITTEST lets the window be dragged by any point of its client area.
    ''' </summary>
    Const HTCLIENT = 1
    Const HTCAPTION = 2
    Const WM_NCHITTEST = &H84

    Public Scum As New ScumController
    Private Property PlayerInfoCtrl As PlayerInfoController
    Private Property PlayerCtrl As PlayerController
    ''' <summary>
    ''' Raised during LoadPlayerInfos so that handlers ignore selection changes made by the code
    ''' itself rather than by the user.
    ''' </summary>
    Private Property DeactivateControlEvents As Boolean

#End Region

#Region "Constructor"

    Public Sub New(PlayerInfoControl As PlayerInfoController, PlayerController As PlayerController)

        PlayerInfoCtrl = PlayerInfoControl
        PlayerCtrl = PlayerController
        InitializeComponent()
        LoadPlayerInfos()
        DeactivateControlEvents = False

    End Sub

#End Region

#Region "Methods"

#Region "Load Player infos"

    ''' <summary>
    ''' With isUpdate = True everything is refreshed except the squad member list, so choosing a
    ''' member from that list does not clear and rebuild the list being chosen from.
    ''' </summary>
    Private Sub LoadPlayerInfos(Optional ByVal isUpdate As Boolean = False)

        Dim PlayerInfo = New PlayerInfo(PlayerInfoCtrl)

        DeactivateControlEvents = True

        cmbFlagID.Items.Clear()
        cmbFlagLocation.Items.Clear()

        tbPlayerName.Text = PlayerInfo.CharName
        tbSteamID.Text = PlayerInfo.SteamID
        tbSteamName.Text = PlayerInfo.SteamName
        tbFakeName.Text = PlayerInfo.FakeName
        tbFamePoints.Text = PlayerInfo.FamePoints
        tbBankAmount.Text = PlayerInfo.BankAccountAmount
        tbGoldAmount.Text = PlayerInfo.GoldAmount
        tbSquadID.Text = PlayerInfo.SquadID
        tbMemberCount.Text = PlayerInfo.MemberCount & " " & Tools.GetStr("MemberCount")
        tbSquad.Text = PlayerInfo.SquadName
        tbSquadRank.Text = PlayerInfo.SquadRank
        tbSquadLeader.Text = PlayerInfo.SquadLeader

        ' Only flags owned by this SteamID are listed. ID and position are added in pairs, so one
        ' index names the same flag in both boxes, which the two flag SelectedIndexChanged
        ' handlers rely on.
        For Each flag As Flag In PlayerInfo.Flags.List
            If flag.SteamID = PlayerInfo.SteamID Then
                cmbFlagID.Items.Add(flag.ID)
                cmbFlagLocation.Items.Add(flag.Position)
            End If
        Next
        If cmbFlagID.Items.Count > 0 Then
            cmbFlagID.Text = cmbFlagID.Items.Item(0).ToString
        Else
            cmbFlagID.Text = "-"
        End If

        ' A box is only selectable with two or more entries: with one flag it shows that flag but
        ' stays fixed, and with none cmbFlagID reads "-".
        cmbFlagID.Enabled = (cmbFlagID.Items.Count > 1)
        cmbFlagLocation.Enabled = (cmbFlagLocation.Items.Count > 1)

        If Not isUpdate Then

            cmbSquadmembers.Items.Clear()

            For Each member As SquadMember In PlayerInfo.Members

                cmbSquadmembers.Items.Add(member.CharName)

            Next

            If cmbSquadmembers.Items.Count > 0 Then
                cmbSquadmembers.Text = cmbSquadmembers.Items.Item(0).ToString
            End If

            cmbSquadmembers.Enabled = (cmbSquadmembers.Items.Count > 1)

        End If

        DeactivateControlEvents = False

    End Sub

#End Region

    ''' <summary>
    ''' The base handler runs first so m.Result holds the real hit-test answer; only a client-area
    ''' hit is rewritten, leaving borders and title buttons working.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        MyBase.WndProc(m)
        If m.Msg = WM_NCHITTEST Then
            If m.Result = CType(HTCLIENT, IntPtr) Then
                m.Result = CType(HTCAPTION, IntPtr)
            End If
        End If

    End Sub

    Private Sub btOk_Click(sender As Object, e As EventArgs) Handles btOk.Click
        Me.Close()
    End Sub

    Private Sub btCopySteamID_Click(sender As Object, e As EventArgs) Handles btCopySteamID.Click
        Clipboard.SetText(tbSteamID.Text)
    End Sub

    Private Sub btCopyPlayerName_Click(sender As Object, e As EventArgs) Handles btCopyPlayerName.Click
        Clipboard.SetText(tbPlayerName.Text)
    End Sub

    Private Sub btCopySteamName_Click(sender As Object, e As EventArgs) Handles btCopySteamName.Click
        Clipboard.SetText(tbSteamName.Text)
    End Sub

    Private Sub cmbSquadmembers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSquadmembers.SelectedIndexChanged
        ' The member is matched by character name, so if two members share a name the first one
        ' wins.
        If cmbSquadmembers.Text <> "" And Not DeactivateControlEvents Then
            For Each member In PlayerInfoCtrl.Squad.Members
                If CType(member, SquadMember).CharName = cmbSquadmembers.SelectedItem.ToString Then
                    PlayerInfoCtrl.IdentNo = CType(member, SquadMember).SteamID
                    Dim member_sname As String = CType(member, SquadMember).CharName
                    Exit For
                End If
            Next
            ' Update mode keeps the member list and its current selection.
            Me.LoadPlayerInfos(True)
        End If
    End Sub

    Private Sub frmPlayerInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.TopMost = True
    End Sub

    Private Sub cmbFlagID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFlagID.SelectedIndexChanged
        ' Keeps the location box on the same index as the ID box, which works because both were
        ' filled pairwise.
        cmbFlagLocation.SelectedIndex = cmbFlagID.SelectedIndex
    End Sub

    Private Sub cmbFlagLocation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFlagLocation.SelectedIndexChanged
        ' Guarded so that changes made by the loader are not copied back into cmbFlagID.
        If Not DeactivateControlEvents Then cmbFlagID.SelectedIndex = cmbFlagLocation.SelectedIndex
    End Sub

    Private Sub btTeleportToFlag_Click(sender As Object, e As EventArgs) Handles btTeleportToFlag.Click

        If cmbFlagLocation.Text <> "" Then
            Dim tpCtrl As New TeleportController(Scum)
            tpCtrl.Teleport(cmbFlagLocation.Text, "")
        End If

    End Sub

    Private Sub cmbFlagLocation_TextChanged(sender As Object, e As EventArgs) Handles cmbFlagLocation.TextChanged

        ' Both empty text and the "-" placeholder mean there is no flag to teleport to.
        Select Case cmbFlagLocation.Text

            Case "-", ""
                btTeleportToFlag.Enabled = False

            Case Else
                btTeleportToFlag.Enabled = True

        End Select

    End Sub

    Private Sub btSetFakeName_Click(sender As Object, e As EventArgs) Handles btSetFakeName.Click
        PlayerCtrl.SetFakeName(tbSteamID.Text, tbFakeName.Text)
    End Sub

    Private Sub btSetFamePoints_Click(sender As Object, e As EventArgs) Handles btSetFamePoints.Click

        ' Each account button passes an operation name, the SteamID shown and, where used, the
        ' typed value, then reloads so the boxes show the stored result.
        PlayerCtrl.ManipulatePlayerAccount("Fame", tbSteamID.Text, tbFamePoints.Text)
        LoadPlayerInfos(True)

    End Sub

    Private Sub btSetBankAmount_Click(sender As Object, e As EventArgs) Handles btSetBankAmount.Click
        PlayerCtrl.ManipulatePlayerAccount("SetNormal", tbSteamID.Text, tbBankAmount.Text)
        LoadPlayerInfos(True)
    End Sub

    Private Sub btSetGoldAmount_Click(sender As Object, e As EventArgs) Handles btSetGoldAmount.Click
        PlayerCtrl.ManipulatePlayerAccount("SetGold", tbSteamID.Text, tbGoldAmount.Text)
        LoadPlayerInfos(True)
    End Sub

    Private Sub btChangeFamePoints_Click(sender As Object, e As EventArgs) Handles btChangeFamePoints.Click
        PlayerCtrl.ManipulatePlayerAccount("AddFame", tbSteamID.Text, tbFamePoints.Text)
        LoadPlayerInfos(True)
    End Sub

    Private Sub btChangeBankAmount_Click(sender As Object, e As EventArgs) Handles btChangeBankAmount.Click
        PlayerCtrl.ManipulatePlayerAccount("ChangeNormal", tbSteamID.Text, "")
        LoadPlayerInfos(True)
    End Sub

    Private Sub btChangeGoldAmount_Click(sender As Object, e As EventArgs) Handles btChangeGoldAmount.Click
        PlayerCtrl.ManipulatePlayerAccount("ChangeGold", tbSteamID.Text, "")
        LoadPlayerInfos(True)
    End Sub

    Private Sub btTeleportToPlayer_Click(sender As Object, e As EventArgs) Handles btTeleportToPlayer.Click
        Dim tpCtrl As New TeleportController(Scum)
        tpCtrl.TeleportToPlayer(tbSteamID.Text)
    End Sub

    Private Sub tbSteamID_TextChanged(sender As Object, e As EventArgs) Handles tbSteamID.TextChanged
        ' Teleporting to a player needs a SteamID, so the button is enabled only when one is
        ' shown.
        btTeleportToPlayer.Enabled = (tbSteamID.Text <> "")
    End Sub

    Private Sub btTeleportToUser_Click(sender As Object, e As EventArgs) Handles btTeleportToUser.Click
        Dim tpCtrl As New TeleportController(Scum)
        tpCtrl.TeleportToMe(tbSteamID.Text)
    End Sub
#End Region

End Class
End Namespace
