' Stand-in for the game client (a host this machine lacks), so that SAM's keystroke jobs can run here.
' stubs/start-scum.sh starts it as a process named SCUM. Its chat box holds the keyboard focus; each
' line entered with Enter is one admin command: shown in the window and appended to the log file.
' The commands whose reply SAM reads back put that reply on the clipboard, computed from the data
' folder's files (players, squads, vehicles, flags, muted, silenced; ";"-separated, first line names
' the columns). Nothing else of the game is rebuilt.
Module ScumClient
    Private ReadOnly Shown As New ListBox With {.Dock = DockStyle.Fill}
    Private ReadOnly Chat As New TextBox With {.Dock = DockStyle.Bottom, .ShortcutsEnabled = False}
    Private DataFolder, LogFile As String
    Private Const FlagsPerPage = 5

    Sub Main(args As String())
        DataFolder = args(0)
        LogFile = args(1)
        Dim Window As New Form With {.Text = "SCUM", .Width = 640, .Height = 360}
        Window.Controls.AddRange({Shown, Chat})
        AddHandler Window.Shown, Sub() Chat.Focus()
        AddHandler Window.HandleCreated, Sub() MarkPid(Window.Handle)
        AddHandler Chat.KeyDown, AddressOf Chat_KeyDown
        Application.Run(Window)
    End Sub

    ' A game's X window carries its process ID (_NET_WM_PID), by which AppActivate finds it; Mono's don't.
    Private Declare Function XOpenDisplay Lib "libX11.so.6" (Name As IntPtr) As IntPtr
    Private Declare Function XInternAtom Lib "libX11.so.6" (Display As IntPtr, Name As String, OnlyIfExists As Boolean) As IntPtr
    Private Declare Function XChangeProperty Lib "libX11.so.6" (Display As IntPtr, Window As IntPtr, Name As IntPtr, Type As IntPtr, Format As Integer, Mode As Integer, ByRef Data As IntPtr, Count As Integer) As Integer
    Private Declare Function XCloseDisplay Lib "libX11.so.6" (Display As IntPtr) As Integer

    Private Sub MarkPid(Window As IntPtr)
        Dim Display = XOpenDisplay(IntPtr.Zero)
        XChangeProperty(Display, Window, XInternAtom(Display, "_NET_WM_PID", False), New IntPtr(6), 32, 0, New IntPtr(Process.GetCurrentProcess().Id), 1)
        XCloseDisplay(Display)
    End Sub

    Private Sub Chat_KeyDown(sender As Object, e As KeyEventArgs)
        Select Case e.KeyData
            Case Keys.Control Or Keys.A
                Chat.SelectAll()
            Case Keys.Control Or Keys.V
                Chat.SelectedText = Clipboard.GetText()
            Case Keys.Escape
                Chat.Clear()
            Case Keys.Enter
                Shown.Items.Add(Chat.Text)
                File.AppendAllText(LogFile, Chat.Text & vbLf)
                Dim Reply = Answer(Chat.Text.Trim().ToLower().Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
                If Reply <> "" Then Clipboard.SetText(Reply)
                Chat.Clear()
            Case Else
                Return
        End Select
        e.SuppressKeyPress = True
    End Sub

    ' The reply to a command SAM reads back, or "" for any other line. Lines end in CR LF as on Windows.
    Private Function Answer(Words As String()) As String
        If Words.Length < 2 OrElse Words.Last() <> "true" Then Return ""
        Select Case Words(0)
            Case "#listplayers"
                Return String.Concat(Rows("players").Select(Function(p, i) String.Join(vbCrLf, PlayerLines(p, i)) & vbCrLf))
            Case "#listmutedplayers", "#listsilencedplayers"
                ' One player a block, its lines joined by "|", blocks parted by an empty line.
                Dim Punished = Rows(Words(0).Replace("#list", "").Replace("players", "")).Select(Function(r) r(0)).ToList()
                Return String.Concat(Rows("players").Where(Function(p) Punished.Contains(p(0))).Select(Function(p, i) String.Join("|", PlayerLines(p, i)) & vbCrLf & vbCrLf))
            Case "#location"
                Dim Player = Rows("players").FirstOrDefault(Function(p) p(0) = Words(1))
                If Player IsNot Nothing Then Return $"Location of {Player(0)}: {Coord(Player, 6)}"
            Case "#dumpallsquadsinfolist"
                Return String.Concat(Rows("squads").GroupBy(Function(s) s(0)).Select(Function(g) $"[SquadId: {g.Key} SquadName: {g.First()(1)}]" & vbCrLf &
                    String.Concat(g.Select(Function(m) $"    SteamId: {m(2)} SteamName: {Player(m(2))(1)} CharacterName: {Player(m(2))(2)} MemberRank: {m(3)}" & vbCrLf)) & vbCrLf))
            Case "#listspawnedvehicles"
                Dim Vehicles = Rows("vehicles")
                Return $"Spawned vehicles: {Vehicles.Count}" & vbCrLf & String.Concat(Vehicles.Select(Function(v) $"#{v(0)}: {v(1)}   {v(2)}   {Coord(v, 3)}" & If(v(6) = "", "", "   " & v(6)) & vbCrLf))
            Case "#listflags"
                Dim Flags = Rows("flags")
                Dim Page = CInt(Words(1)), Pages = Math.Max(1, (Flags.Count + FlagsPerPage - 1) \ FlagsPerPage)
                Return $"Page {Page}/{Pages}" & vbCrLf & String.Concat(Flags.Skip((Page - 1) * FlagsPerPage).Take(FlagsPerPage).Select(Function(f) $"Flag ID: {f(0)} | Owner: " &
                    If(Player(f(1)) Is Nothing, "(-1) No Owner ()", $"[{f(1)}] {Player(f(1))(1)} ({Player(f(1))(2)})") & $" | Location: {Coord(f, 2)}" & vbCrLf))
        End Select
        Return ""
    End Function

    ' The seven lines the game gives for a player: number and character name, Steam name and ID, fame,
    ' bank, gold, location, fake name (after one space).
    Private Function PlayerLines(p As String(), i As Integer) As String()
        Return {$"{i + 1}. {p(2)}", $"Steam: {p(1)} ({p(0)})", $"Fame: {p(3)}", $"Account balance: {p(4)}", $"Gold balance: {p(5)}", $"Location: {Coord(p, 6)}", " " & p(9)}
    End Function

    Private Function Player(SteamID As String) As String()
        Return Rows("players").FirstOrDefault(Function(p) p(0) = SteamID)
    End Function

    Private Function Coord(Row As String(), i As Integer) As String
        Return $"X={Row(i)} Y={Row(i + 1)} Z={Row(i + 2)}"
    End Function

    Private Function Rows(Name As String) As List(Of String())
        Return File.ReadAllLines(Path.Combine(DataFolder, Name & ".csv")).Skip(1).Where(Function(l) l.Trim() <> "").Select(Function(l) l.Split(";"c)).ToList()
    End Function
End Module
