' Stand-in for the user32.dll functions that the eyedroppers call, which this machine does not
' have. The screen needs no device context here: GetPixel (stubs/Gdi32.vb) reads the screen itself,
' so there is none to give back either.
Module User32
    Public Function GetDC(ByVal hwnd As IntPtr) As IntPtr
        Return IntPtr.Zero
    End Function

    Public Function ReleaseDC(ByVal hwnd As IntPtr, ByVal hdc As IntPtr) As Integer
        Return 1
    End Function
End Module
