' Stand-in for SHLWAPI.DLL's StrFormatByteSize64A, which this machine does not have. It writes the
' size with three significant digits in the current culture's number format, and the unit that
' LngChangSize reads back ("バイト", "KB", "MB", "GB").
Module Shlwapi
    Public Function StrFormatByteSize64A(ByVal qdw As Long, ByRef pszBuf As String, ByVal uiBufSize As Integer) As Integer
        If qdw < 1024 Then
            pszBuf = qdw.ToString & " バイト"
            Return pszBuf.Length
        End If
        Dim units() As String = {"KB", "MB", "GB"}
        Dim dblSize As Double = qdw / 1024.0
        Dim intUnit As Integer = 0
        Do While dblSize >= 1000 And intUnit < UBound(units)
            dblSize = dblSize / 1024.0
            intUnit += 1
        Loop
        Dim intDigits As Integer = If(dblSize < 10, 2, If(dblSize < 100, 1, 0))
        dblSize = Math.Floor(dblSize * 10 ^ intDigits) / 10 ^ intDigits
        pszBuf = dblSize.ToString("F" & intDigits) & " " & units(intUnit)
        Return pszBuf.Length
    End Function
End Module
