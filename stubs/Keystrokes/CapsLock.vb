' Stand-in for My.Computer.Keyboard.CapsLock, built into SAM only where the build is not on Windows:
' under Mono it reads False while Caps Lock is on. This reads the X keyboard's Caps Lock indicator.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property Keyboard As New XKeyboard
    End Class

    Friend Class XKeyboard
        Private Declare Function XOpenDisplay Lib "libX11.so.6" (Name As IntPtr) As IntPtr
        Private Declare Function XkbGetIndicatorState Lib "libX11.so.6" (Display As IntPtr, Device As Integer, ByRef State As Integer) As Integer
        Private Declare Function XCloseDisplay Lib "libX11.so.6" (Display As IntPtr) As Integer

        Public ReadOnly Property CapsLock As Boolean
            Get
                Dim Display = XOpenDisplay(IntPtr.Zero), State = 0
                XkbGetIndicatorState(Display, &H100, State) ' the core keyboard; its first indicator is Caps Lock
                XCloseDisplay(Display)
                Return (State And 1) = 1
            End Get
        End Property
    End Class
End Namespace
