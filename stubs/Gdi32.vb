' Stand-in for gdi32.dll's GetPixel, which this machine does not have. It reads the screen pixel at
' (nXPos, nYPos) and returns it as a COLORREF (red in the low byte, then green, then blue).
Module Gdi32
    Public Function GetPixel(ByVal hdc As IntPtr, ByVal nXPos As Integer, ByVal nYPos As Integer) As Integer
        Using objBmp As New Bitmap(1, 1), objGr As Graphics = Graphics.FromImage(objBmp)
            objGr.CopyFromScreen(nXPos, nYPos, 0, 0, New Size(1, 1))
            Dim objColor As Color = objBmp.GetPixel(0, 0)
            Return objColor.R Or (CInt(objColor.G) << 8) Or (CInt(objColor.B) << 16)
        End Using
    End Function
End Module
