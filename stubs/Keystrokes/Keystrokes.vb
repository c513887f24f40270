' Stand-ins for AppActivate (Microsoft.VisualBasic) and SendKeys (System.Windows.Forms), built into
' SAM only where the build is not on Windows: under Mono those reach no other process's window. These
' drive the X display through Debian's xdotool. In the global namespace, these names are found before
' the imported ones, so the program's calls stay as they are.
Public Module Keystrokes

    ''' <summary>Gives the X keyboard focus to the window of the process with this ID.</summary>
    Public Sub AppActivate(ProcessId As Integer)
        Xdotool("windowfocus --sync " & Xdotool($"search --onlyvisible --pid {ProcessId}").Split(vbLf)(0))
    End Sub

    ''' <summary>Runs xdotool with Text as its input and returns its output; throws when it fails.</summary>
    Friend Function Xdotool(Arguments As String, Optional Text As String = Nothing) As String
        Using Run = Process.Start(New ProcessStartInfo("xdotool", Arguments) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
            Run.StandardInput.Write(Text)
            Run.StandardInput.Close()
            Dim Output = Run.StandardOutput.ReadToEnd()
            Run.WaitForExit()
            If Run.ExitCode <> 0 Then Throw New ArgumentException("xdotool " & Arguments)
            Return Output
        End Using
    End Function
End Module

''' <summary>Sends the keys SAM uses ({ESCAPE}, {BACKSPACE}, {Enter}, ^a, ^v, else plain text) to the focused X window.</summary>
Public Class SendKeys
    Public Shared Sub Send(keys As String)
        Select Case keys.ToUpper()
            Case "{ESCAPE}" : Xdotool("key Escape")
            Case "{BACKSPACE}" : Xdotool("key BackSpace")
            Case "{ENTER}" : Xdotool("key Return")
            Case "^A" : Xdotool("key ctrl+a")
            Case "^V"
                ' Under X the copied text stays with SAM, which hands it over while it handles its messages.
                Application.DoEvents()
                Xdotool("key ctrl+v")
                Dim Until = Now.AddMilliseconds(500)
                Do : Application.DoEvents() : Loop Until Now > Until
            Case Else
                ' Line by line with Return between: a typed line break does not reach the chat as Return.
                Dim Lines = keys.Split({vbCrLf, vbLf}, StringSplitOptions.None)
                For i = 0 To Lines.Length - 1
                    If i > 0 Then Xdotool("key Return")
                    Xdotool("type --file -", Lines(i))
                Next
        End Select
    End Sub
End Class
