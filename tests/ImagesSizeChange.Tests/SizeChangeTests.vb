''' <summary>The conversion rules behind every job: the margin finder and MakeImg.</summary>
Public Class SizeChangeTests

    <Fact>
    Public Sub GetDrawPositionFindsTheMarginLessTheBuffer()
        ' A near-white 250 background with a black 60 x 40 block at (12, 5) gives margins of 5
        ' top, 80 - 45 = 35 bottom, 12 left and 100 - 72 = 28 right.
        Using objBmp As New Bitmap(100, 80), objGr As Graphics = Graphics.FromImage(objBmp)
            objGr.Clear(Color.FromArgb(250, 250, 250))
            objGr.FillRectangle(Brushes.Black, 12, 5, 60, 40)
            ' Rows 0-4 and 45-79, columns 0-11 and 72-99 lie within the tolerance of white.
            Assert.Equal({5, 35, 12, 28}, mdlSizeChange.GetDrawPosition(objBmp, "255:255:255", 1, 1, 1, 1, 0, 10))
            ' The seventh argument is a buffer taken off every margin: 3 turns 5, 35, 12, 28 into
            ' 2, 32, 9, 25.
            Assert.Equal({2, 32, 9, 25}, mdlSizeChange.GetDrawPosition(objBmp, "255:255:255", 1, 1, 1, 1, 3, 10))
            ' A side whose start is 0 is not scanned, and outside the tolerance nothing is margin.
            Assert.Equal({5, 0, 12, 0}, mdlSizeChange.GetDrawPosition(objBmp, "255:255:255", 1, 0, 1, 0, 0, 10))
            ' With a tolerance of 2, 250 is 5 away from 255, so no row or column counts as margin.
            Assert.Equal({0, 0, 0, 0}, mdlSizeChange.GetDrawPosition(objBmp, "255:255:255", 1, 1, 1, 1, 0, 2))
        End Using
        Using objBmp As New Bitmap(30, 20), objGr As Graphics = Graphics.FromImage(objBmp)
            ' All margin: one row and one column stay.
            objGr.Clear(Color.White)
            ' A tolerance of 0 on pure white makes everything margin, and one row and one column
            ' are kept, so the margins add up to 20 - 1 and 30 - 1.
            Dim intPos() As Integer = mdlSizeChange.GetDrawPosition(objBmp, "255:255:255", 1, 1, 1, 1, 0, 0)
            Assert.Equal(19, intPos(0) + intPos(1))
            Assert.Equal(29, intPos(2) + intPos(3))
        End Using
    End Sub

    <Fact>
    Public Sub MarginTrimCropsThePictureWithTheDefaultColour()
        ResetState()
        Dim strIn As String = NewFolder()
        Dim strFile As String = MakeImage(Path.Combine(strIn, "m.png"), 100, 60, 10)
        ReDim g_strSelPath(5, 0)
        g_strSelPath(3, 0) = "100" : g_strSelPath(4, 0) = "60" : g_strSelPath(5, 0) = "PNG"
        ' The trim is switched on for this call only; Finally puts back "0" so that other tests
        ' are unaffected.
        g_strDeleteMargin = "1"
        Dim strOut As String = NewFolder() & Path.DirectorySeparatorChar
        Dim strName As String = "m.png"
        Dim intSize() As Integer = {80, 80}
        Try
            ' After the call strOut holds the written file's path rather than the folder, which is
            ' why the Bitmap below can open it.
            Assert.Equal("", MakeImg("", 1, 0, strFile, Nothing, New Imaging.EncoderParameters, New SolidBrush(Color.White), 0, 1, 3, "0", strName, strOut, intSize, 0, 0, 72, 1, 2, 2, 5, 5, False, ""))
        Finally
            g_strDeleteMargin = "0"
        End Try
        ' The 80 x 40 content fills the output with no white border.
        Using objBmp As New Bitmap(strOut)
            Assert.Equal(New Size(80, 40), objBmp.Size)
            For Each objPoint As Point In {New Point(0, 0), New Point(40, 20), New Point(79, 39)}
                ' Blue at both corners and the centre shows that no white border survived the
                ' trim.
                Assert.Equal(Color.Blue.ToArgb(), objBmp.GetPixel(objPoint.X, objPoint.Y).ToArgb())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub MakeImgWritesAWebpCopyOfAJpegWhenTheBoxIsSet()
        ResetState()
        Dim strFile As String = MakeImage(Path.Combine(NewFolder(), "w.png"), 50, 50)
        ReDim g_strSelPath(5, 0)
        g_strSelPath(3, 0) = "50" : g_strSelPath(4, 0) = "50" : g_strSelPath(5, 0) = "PNG"
        Dim objParams As New Imaging.EncoderParameters
        ' The JPEG encoder gets quality 90.
        objParams.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, 90L)
        ' Case 0 has the box off, case 1 saves, case 2 is a preview (intFlg 0): only case 1 gets a copy.
        For intCase As Integer = 0 To 2
            ' g_blnWebp mirrors the WebP box; it is shared state, so it is put back to False at
            ' the end.
            g_blnWebp = intCase > 0
            Dim strOut As String = NewFolder() & Path.DirectorySeparatorChar & If(intCase = 2, "w", "")
            Dim strName As String = "w.jpg"
            ' The second argument is 1 for a save and 0 for the preview case.
            Assert.Equal("", MakeImg("", If(intCase = 2, 0, 1), 0, strFile, GetEncoderInfo("image/jpeg"), objParams, New SolidBrush(Color.White), 0, 3, 1, "0", strName, strOut, {40, 40}, 0, 0, 72, 1, 2, 2, 5, 5, False, ""))
            ' strOut now names the written file, so the WebP copy differs only in its extension.
            Dim strWebp As String = Path.ChangeExtension(strOut, ".webp")
            Assert.Equal(intCase = 1, File.Exists(strWebp))
            ' A WebP file is a RIFF container whose bytes 8 to 11 read WEBP.
            If intCase = 1 Then Assert.Equal("WEBP", Text.Encoding.ASCII.GetString(File.ReadAllBytes(strWebp), 8, 4))
        Next
        g_blnWebp = False
    End Sub

End Class
