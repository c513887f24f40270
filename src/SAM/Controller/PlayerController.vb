' Fetches the server's player list, keeps it as a Players model, and sends account, fame and
' fake-name commands through the ScumController while mirroring each change in that cached model.
' Read rebuilds Players either from a debug file or from clipboard text read 1.5 s after the
' player-list command is sent. Command methods first send to the server and then call
' UpdatePlayerInfo. That method reads the list if it was never loaded and edits the matching
' Player in memory. GetFilteredPlayer and UpdatePlayerAccount work on the last list read and need
' Players to be set.
Imports SAM.Models
Namespace SAM.Controller
    Public Class PlayerController
        Private _Players As Players
        ''' <summary>
        ''' Only Read assigns this, so it is Nothing until the first Read and afterwards always a
        ''' Players instance, possibly empty.
        ''' </summary>
        Public Property Players As Players
            Get
                Return _Players
            End Get
            Private Set(value As Players)
                _Players = value
            End Set
        End Property
        Private ReadOnly Scum As ScumController


        Public Sub New(ScumController As Controller.ScumController)
            Scum = ScumController
        End Sub

        Public Function Read() As Players
            ' The new, empty Players is assigned before any source is checked, so a failed read
            ' still replaces the previous list while returning Nothing.
            Players = New Players
            If MainView.isDebugging Then
                ' GetDebugLists returns the key itself when no debug file exists, which shows a
                ' not-found message; an empty result falls through to Nothing.
                Dim f As String = Utils.Tools.GetDebugLists("players")
                If f = "players" Then
                    MessageBox.Show("Debugdatei: " & f & " nicht gefunden!")
                    Return Nothing
                ElseIf Not f = "" Then
                    Players.ReadPlayers(f)
                    Return Players
                End If
            Else
                Dim strPlayers As String = GetPlayerList()
                ' Empty player-list text counts as failure and returns Nothing.
                If Not strPlayers = "" Then
                    Players.ReadPlayers(strPlayers)
                    Return Players
                End If
            End If
            Return Nothing
        End Function


        Public Function UpdatePlayerAccount(PropertyName As String, Value As String, SteamID As String, Optional AddAmount As Boolean = False) As Boolean
            Dim Player As Player = Nothing
            ' Linear search by SteamID; the first match is updated and any later duplicates are
            ' ignored.
            For Each pl As Player In Players.List
                If pl.SteamID = SteamID Then
                    Player = pl
                    Exit For
                End If
            Next
            If Player Is Nothing Then Return False
            ' Add mode supports only Gold and Bank and parses both the stored amount and Value
            ' with Integer.Parse, which throws on non-numeric text. For example, GoldAmount 100
            ' with Value -30 stores 70.
            If AddAmount Then
                Select Case PropertyName
                    Case "Gold"
                        Player.GoldAmount = CStr(Integer.Parse(Player.GoldAmount) + Integer.Parse(Value))
                    Case "Bank"
                        Player.BankAccountAmount = CStr(Integer.Parse(Player.BankAccountAmount) + Integer.Parse(Value))
                    Case Else
                        Return False
                End Select
            Else
                ' Set mode stores Value as given for Gold, Bank, Fame or FakeName; any other
                ' property name returns False, as an unknown player does.
                Select Case PropertyName
                    Case "Gold"
                        Player.GoldAmount = Value
                    Case "Bank"
                        Player.BankAccountAmount = Value
                    Case "Fame"
                        Player.FamePoints = Value
                    Case "FakeName"
                        Player.FakeName = Value
                    Case Else
                        Return False
                End Select
            End If
            Return True
        End Function

        Public Sub UpdatePlayerInfo(PropertyName As String, value As String, SteamID As String, Optional AddAmount As Boolean = False)
            ' Loads the list only when it has never been read; an already loaded list is not
            ' refreshed, so the edit goes to the cached copy.
            If Players Is Nothing Then
                Read()
            End If
            ' Updates only the in-memory Player; callers send the matching server command
            ' beforehand.
            If Not UpdatePlayerAccount(PropertyName, value, SteamID, AddAmount) Then
                Utils.Tools.SendMsg(Utils.Tools.GetStr("ErrorPlayerInfoUpdate"))
            End If
        End Sub

        Public Sub SetFakeName(SteamID As String, FakeName As String)
            ' GetSteamID normalises the input; an empty result means no command is sent and
            ' nothing is updated.
            SteamID = Utils.Tools.GetSteamID(SteamID)
            If Not SteamID = "" Then
                Scum.Send(ScumController.cmd.SetFakeName & " " & SteamID & " " & FakeName, False, True)
                UpdatePlayerInfo("FakeName", FakeName, SteamID, False)
            End If
        End Sub
        Public Sub ManipulatePlayerAccount(Type As String, SteamID As String, Optional DefaultValue As String = "")
            SteamID = Utils.Tools.GetSteamID(SteamID)
            If SteamID = "" Then Exit Sub
            Dim ReadAccountAmount As String
            ' Each case prompts with DefaultValue prefilled, sends its command with the amount and
            ' then the SteamID, and mirrors the value locally. The Change cases pass AddAmount
            ' True, so the cached amount is increased by the entered delta rather than replaced.
            ' An empty checked input cancels, and an unknown Type does nothing.
            Select Case Type
                Case "SetNormal"
                    ReadAccountAmount = Utils.Tools.CheckUserValueInput(Utils.Tools.GetUserInput(Utils.Tools.GetStr("InsertBankAmount"), DefaultValue))
                    If ReadAccountAmount = "" Then Exit Sub
                    Scum.Send(ScumController.cmd.SetNormalCurrency & ReadAccountAmount & " " & SteamID, False, True)
                    UpdatePlayerInfo("Bank", ReadAccountAmount, SteamID, False)
                Case "ChangeNormal"
                    ReadAccountAmount = Utils.Tools.CheckUserValueInput(Utils.Tools.GetUserInput(Utils.Tools.GetStr("ChangeBankAmount"), DefaultValue))
                    If ReadAccountAmount = "" Then Exit Sub
                    Scum.Send(ScumController.cmd.ChangeNormalCurrency & ReadAccountAmount & " " & SteamID, False, True)
                    UpdatePlayerInfo("Bank", ReadAccountAmount, SteamID, True)
                Case "SetGold"
                    ReadAccountAmount = Utils.Tools.CheckUserValueInput(Utils.Tools.GetUserInput(Utils.Tools.GetStr("InsertGoldAmount"), DefaultValue))
                    If ReadAccountAmount = "" Then Exit Sub
                    Scum.Send(ScumController.cmd.SetGoldCurrency & ReadAccountAmount & " " & SteamID, False, True)
                    UpdatePlayerInfo("Gold", ReadAccountAmount, SteamID, False)
                Case "ChangeGold"
                    ReadAccountAmount = Utils.Tools.CheckUserValueInput(Utils.Tools.GetUserInput(Utils.Tools.GetStr("ChangeGoldAmount"), DefaultValue))
                    If ReadAccountAmount = "" Then Exit Sub
                    Scum.Send(ScumController.cmd.ChangeGoldCurrency & ReadAccountAmount & " " & SteamID, False, True)
                    UpdatePlayerInfo("Gold", ReadAccountAmount, SteamID, True)
                Case "Fame"
                    ReadAccountAmount = Utils.Tools.CheckUserValueInput(Utils.Tools.GetUserInput(Utils.Tools.GetStr("InsertFamePoints"), DefaultValue))
                    If ReadAccountAmount = "" Then Exit Sub
                    Scum.Send(ScumController.cmd.SetFamePoints & ReadAccountAmount & " " & SteamID, False, True)
                    UpdatePlayerInfo("Fame", ReadAccountAmount, SteamID, False)
                ' AddFame treats DefaultValue as the current fame and the input as the amount to
                ' add, then sends the sum as an absolute set: current 200 and input 50 send 250.
                Case "AddFame"
                    ReadAccountAmount = Utils.Tools.CheckUserValueInput(Utils.Tools.GetUserInput(Utils.Tools.GetStr("AddFamePoints"), ""))
                    If Not ReadAccountAmount = "" Then
                        ReadAccountAmount = CalculateFamePoints(DefaultValue, ReadAccountAmount)
                        If Not ReadAccountAmount = "" Then
                            Scum.Send(ScumController.cmd.SetFamePoints & ReadAccountAmount & " " & SteamID, False, True)
                            UpdatePlayerInfo("Fame", ReadAccountAmount, SteamID, False)
                        End If
                    End If
            End Select
        End Sub

        Private Function CalculateFamePoints(CurrentValue As String, OperatorValue As String) As String
            ' If either value is not an integer, the result is an empty string, which makes
            ' AddFame send nothing.
            If Utils.Tools.IsInteger(CurrentValue) And Utils.Tools.IsInteger(OperatorValue) Then
                Return (Integer.Parse(CurrentValue) + Integer.Parse(OperatorValue)).ToString
            End If
            Return ""
        End Function
        Public Function GetFilteredPlayer(Search As String) As List(Of Player)
            Dim FilteredPlayers As New List(Of Player)
            For Each Player As Player In Players.List
                ' And binds tighter than Or, so an empty search keeps every player. Otherwise,
                ' FullPlayerBaseInfos must contain the search text, ignoring case; searching 7656
                ' keeps any player whose info contains it.
                If (Not Search = "" And Player.FullPlayerBaseInfos.ToLower.Contains(Search.ToLower) Or Search = "") Then
                    FilteredPlayers.Add(Player)
                End If
            Next
            Return FilteredPlayers
        End Function

        Private Function GetPlayerList() As String
            ' Nothing is read when Send reports failure.
            If Scum.Send(ScumController.cmd.PlayerList, False, True) Then
                Try
                    ' Waits a fixed 1.5 s before reading, then returns whatever text the clipboard
                    ' holds at that moment.
                    Threading.Thread.Sleep(1500)
                    Return Windows.Forms.Clipboard.GetText
                Catch STAException As Exception
                    ' Clipboard access throws when not on an STA thread or when the clipboard is
                    ' busy; the error is logged and treated as an empty list.
                    Utils.Log.WriteLog(STAException)
                    Return ""
                End Try

            End If
            Return ""
        End Function


    End Class
End Namespace
