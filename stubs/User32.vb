' Stand-in for the user32.dll functions that the eyedroppers call, which this machine does not
' have. The screen needs no device context here: GetPixel (stubs/Gdi32.vb) reads the screen itself.
Module User32
    Public Function GetDC(ByVal hwnd As IntPtr) As IntPtr
        Return IntPtr.Zero
    End Function
End Module
