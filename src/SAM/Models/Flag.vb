' Holds one flag as four strings parsed from a text line whose fields are separated by " | ".
' These are the leading ID, the bracketed owner SteamID, the owner name, and the text after " |
' Location: ". FlagInfo joins them back in the order SteamID, Owner, ID, Position. The
' parameterless constructor leaves all four as empty strings.
Imports SAM.Utils

Namespace SAM.Models
Public Class Flag

    Public Property SteamID As String = ""

    Public Property ID As String = ""

    Public Property Owner As String = ""

    Public Property Position As String = ""

    Public ReadOnly Property FlagInfo As String
        Get
            Return (Me.SteamID & " | " & Me.Owner & " | " & Me.ID & " | " & Me.Position).Trim
        End Get
    End Property

    Public Sub New()

    End Sub

    Public Sub New(FlagInfoString As String)
        Dim sOwner As String = ""
        If Not FlagInfoString = "" Then
            Dim sep As String() = {" | "}

            If FlagInfoString.Contains(" | ") Then
                Me.ID = FlagInfoString.Split(sep, StringSplitOptions.None)(0).Trim
            End If


            ' The owner part is whatever follows " | Owner: ". Its SteamID is the text before the
            ' first "] " with every "[" removed.
            If FlagInfoString.Contains(" | Owner") Then
                sep(0) = " | Owner: "
                sOwner = FlagInfoString.Split(sep, StringSplitOptions.None)(1)
            End If
            sep(0) = "] "
            If Not sOwner = "" AndAlso sOwner.Contains("] ") Then
                Me.SteamID = sOwner.Split(sep, StringSplitOptions.None)(0)
            End If

            Me.SteamID = Me.SteamID.Replace("[", "").Trim

            'Owner
            If FlagInfoString.Contains("] ") Then
                ' The owner name comes from the text after the first "] ", or after "(-1) " when
                ' there is no bracket. That text is cut at " | Location: ".
                sOwner = FlagInfoString.Split(sep, StringSplitOptions.None)(1)
            ElseIf FlagInfoString.Contains("(-1) ") Then
                sep(0) = "(-1) "
                sOwner = FlagInfoString.Split(sep, StringSplitOptions.None)(1)
            End If
            sep(0) = " | Location: "
            sOwner = sOwner.Split(sep, StringSplitOptions.None)(0)
            ' A name is taken only when the cut owner text ends with ")". The name is the part
            ' before " ("; otherwise Owner stays empty.
            If sOwner.Substring(sOwner.Length - 1, 1) = ")" Then
                If Not sOwner.Contains("No Owner") Then
                    sep(0) = " ("
                    If sOwner.Contains(" (") Then
                        Me.Owner = sOwner.Split(sep, StringSplitOptions.None)(0).Trim
                    End If

                Else
                    Me.Owner = "No Owner"
                End If
            End If


            sep(0) = " | Location: "
            ' Position is the text after the first " | Location: ", with trailing line breaks
            ' removed by the Tools helper.
            Me.Position = Tools.RemoveNewLinesAtEndOfString(FlagInfoString.Split(sep, StringSplitOptions.None)(1))
        End If
    End Sub

End Class
End Namespace
