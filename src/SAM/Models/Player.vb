' Builds one player record from a single pipe-joined string of seven fields, which Players
' assembles from seven consecutive lines of a player list. The fields are the numbered character
' name, the Steam name and ID, fame, bank balance, gold balance and a final name field.
' Placeholder tokens that Players inserts for separator characters in the first two fields are
' turned back into those characters here. Any parse failure is logged, and the properties filled
' before the failure keep their values.
Namespace SAM.Models
''' <summary>
''' ScumPlayer
''' </summary>
Public Class Player

#Region "Properties"
    Public Property [FakeName] As String
    Public Property [GoldAmount] As String
    Public Property [BankAccountAmount] As String
    Public Property [FullPlayerBaseInfos] As String
    Public Property [SteamID] As String
    Public Property [SteamName] As String
    Public Property [CharName] As String
    Public Property [FamePoints] As String
#End Region

    Public Sub New()
    End Sub

    Public Sub New(ByVal PlayerInfos As String)
        Try
            ' FakeName starts as an empty string so it is never Nothing, even when the input has
            ' no pipe or parsing stops early.
            Me.[FakeName] = ""
            If PlayerInfos.Contains("|") Then
                Dim Items As String() = PlayerInfos.Split(Convert.ToChar("|"))
                Dim SplittKey As String() = {". "}
                ' The name field carries a ". " prefix, so "1. Bob" yields CharName "Bob"; without
                ' that separator CharName stays unset.
                If HandleSpecialCharsFromPlayerInfo(Items(0)).Contains(". ") Then
                    Me.CharName = HandleSpecialCharsFromPlayerInfo(Items(0).Split(SplittKey, StringSplitOptions.None)(1).Trim())
                End If
                If Items(2).Contains("Fame: ") Then
                    SplittKey(0) = "Fame: "
                    Me.[FamePoints] = Items(2).Split(SplittKey, StringSplitOptions.None)(1).Trim()
                End If
                If Items(3).Contains("Account balance: ") Then
                    SplittKey(0) = "Account balance: "
                    Me.[BankAccountAmount] = Items(3).Split(SplittKey, StringSplitOptions.None)(1).Trim()
                End If
                If Items(4).Contains("Gold balance: ") Then
                    SplittKey(0) = "Gold balance: "
                    Me.[GoldAmount] = Items(4).Split(SplittKey, StringSplitOptions.None)(1).Trim()
                End If

                ' Field 1 looks like "Steam: bob (7656)", which gives SteamName "bob" once the "
                ' (" suffix is cut below.
                Me.[SteamName] = HandleSpecialCharsFromPlayerInfo(Items(1).Replace("Steam:", "").Trim())
                If HandleSpecialCharsFromPlayerInfo(Me.[SteamName]).Contains(" (") Then
                    SplittKey(0) = " ("
                    Me.[SteamName] = HandleSpecialCharsFromPlayerInfo(Me.[SteamName].Split(SplittKey, StringSplitOptions.None)(0).Trim())
                End If
                If Items(1).Contains("(") Then
                    ' The SteamID is the text after the last "(", so with "bob (x) (7656)" the
                    ' result is still "7656)", and the closing bracket is removed next.
                    Me.[SteamID] = Items(1).Split(Convert.ToChar("("))(Items(1).Split(Convert.ToChar("(")).GetUpperBound(0)).Trim()
                End If
                Me.[SteamID] = Me.[SteamID].Replace(")", "").Trim()
                Me.[FullPlayerBaseInfos] = (Me.[SteamID] & " | " & Me.[SteamName] & " | " & Me.[CharName]).Trim()
                ' Substring(1, ...) drops the first character of field 6 before trimming.
                Me.[FakeName] = Items(6).Substring(1, Items(6).Length - 1).Trim()
            End If
        Catch ex As Exception
            Utils.Log.WriteLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' DOPPELPUNKT is replaced before PUNKT because PUNKT occurs inside DOPPELPUNKT; the reverse
    ''' order would leave a stray fragment.
    ''' </summary>
    Private Function HandleSpecialCharsFromPlayerInfo(ByVal value As String) As String
        If value.Contains("HOCHSTRICH") Then
            value = value.Replace("HOCHSTRICH", "|")
        End If
        If value.Contains("DOPPELPUNKT") Then
            value = value.Replace("DOPPELPUNKT", " :")
        End If
        If value.Contains("PUNKT") Then
            value = value.Replace("PUNKT", ".")
        End If
        Return value
    End Function


End Class
End Namespace
