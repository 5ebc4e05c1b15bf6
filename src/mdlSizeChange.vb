' Converts one image file into a resized BMP, JPEG, GIF, PNG or TIFF output, optionally trimming a
' uniform-colour border, tiling a background file and drawing a faded image watermark and a text
' caption with a shadow. MakeImg is the entry point: it ensures the tmp folder exists, replaces
' the source with CMYKConvert's output when CMYKCheck returns True, calls StrImgSave, puts back
' the watermark and caption globals that StrImgSave overwrites per item, and may add a WebP copy.
' StrImgSave rotates and trims the image, works out the fitted box and the draw offset from
' intType and the placement options, draws onto a new canvas and saves it with the source's
' creation time. GetDrawPosition and IntScanMargin measure the border to trim, and DrawCopy draws
' clones during the mosaic pass of intMethod 8. Most settings come from module-wide globals, and
' failures come back as the exception's message, with an empty string meaning success.
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.IO

Module mdlSizeChange


    ''' <summary>
    ''' Produces one output image from strFilePath and returns "" or the caught exception's message.
    ''' intSize is both input and output: type 7 replaces it with a square size, and an "HTML" run
    ''' receives the drawn size in it. strSavePath and strFileName come back holding the saved path
    ''' and name. intMethod picks the interpolation, and 8 adds a JPEG re-encode and a mosaic pass.
    ''' intType picks the fitting rule and intKind the file format. Several globals read here are
    ''' rewritten during the call.
    ''' </summary>
    Public Function StrImgSave(ByVal strKind As String, ByVal strFilePath As String, ByVal intMethod As Integer, ByVal intType As Integer, ByRef intSize() As Integer, ByVal intKind As Integer, ByRef strFileName As String, ByVal strAngle As String, ByVal encInfo As System.Drawing.Imaging.ImageCodecInfo, ByVal encParams As System.Drawing.Imaging.EncoderParameters, ByVal objMyBrush As System.Drawing.SolidBrush, ByVal intFlg As Integer, ByRef strSavePath As String, ByVal intNum As Integer, Optional ByVal intCaseSmall As Integer = 0, Optional ByVal intCaseBig As Integer = 0, Optional ByVal intDPI As Integer = c_intDPI, Optional ByVal intPoint0 As Integer = 1, Optional ByVal intPoint1 As Integer = 2, Optional ByVal intPoint2 As Integer = 2, Optional ByVal intPoint3 As Integer = 5, Optional ByVal intPoint4 As Integer = 5, Optional blnTransparent As Boolean = False) As String
        Dim strMsg As String
        Dim FS As FileStream = Nothing
        Dim Before_Img As Bitmap = Nothing
        Dim After_Img As Bitmap = Nothing
        Dim objImg As System.Drawing.Image = Nothing
        Dim objGr_wm As Graphics = Nothing
        ' intCnt drops to -1 when an intMethod 8 drawing pass throws, which triggers a single
        ' retry.
        Dim intCnt As Integer = 0
        Try
' The retry jumps back here and rebuilds everything. strFilePath may already point to the
' re-encoded JPEG copy by then, and globals changed on the first pass keep their new values.
RollBack:
            Dim dtWritingTime As Date

            ' The source's creation time is read before anything is written. Each saved file gets
            ' it back, while its write and access times are set to the moment of saving.
            dtWritingTime = System.IO.File.GetCreationTime(strFilePath)

            Before_Img = New Bitmap(strFilePath)

            ' Rows 3, 4 and 5 of g_strSelPath column intNum hold this source's width, height and
            ' type name. The width and height are used only by the JPEG re-encode below.
            Dim intBefore_Img_W As Integer = g_strSelPath(3, intNum)
            Dim intBefore_Img_H As Integer = g_strSelPath(4, intNum)
            Dim strBefType As String = g_strSelPath(5, intNum)

            ' With intMethod 8, a JPEG source is first redrawn at its recorded size onto a 24-bit
            ' bitmap at intDPI and saved as a new JPEG, and that copy becomes the source for the
            ' rest of the call.
            If intMethod = 8 And strBefType = "JPEG" Then
                ' When the caller passes no encoder, the JPEG encoder is looked up and quality 100
                ' is written into slot 0 of encParams, which changes the caller's
                ' EncoderParameters object as well. If no encoder is found, the re-encode is
                ' skipped and the original bitmap is used.
                If encInfo Is Nothing Then
                    encInfo = GetEncoderInfo("image/jpeg")
                    If encInfo Is Nothing Then GoTo canExit
                    encParams.Param(0) = New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, 100L)
                End If

                Dim _imgBitmap As New Bitmap(intBefore_Img_W, intBefore_Img_H, Imaging.PixelFormat.Format24bppRgb)
                _imgBitmap.SetResolution(intDPI, intDPI)

                ' With g_strExif "1", the source's property items are copied onto the new bitmap.
                ' The item with id &H112 has its first value byte set to 0 first, and items &H11A
                ' and &H11B of type 5 are not copied.
                If g_strExif = "1" Then
                    If Not Before_Img.PropertyItems Is Nothing OrElse Before_Img.PropertyItems.Length > 0 Then
                        For ii As Integer = 0 To Before_Img.PropertyItems.Length - 1
                            Dim mypi As System.Drawing.Imaging.PropertyItem
                            mypi = Before_Img.PropertyItems(ii)
                            If mypi.Id = &H112 Then
                                mypi.Value(0) = 0
                            End If
                            If (mypi.Id = &H11A Or mypi.Id = &H11B) And mypi.Type = 5 Then
                            Else
                                ' A graphics library that refuses the property leaves it out.
                                Try
                                    _imgBitmap.SetPropertyItem(mypi)
                                Catch ex As NotSupportedException
                                End Try
                            End If
                        Next
                    End If
                End If

                ' This redraw always uses HighQualityBicubic, whatever intMethod is, and
                ' Before_Img is disposed before the copy is reopened below.
                Dim objGraphicsJpg As Graphics = Graphics.FromImage(_imgBitmap)
                objGraphicsJpg.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

                objGraphicsJpg.DrawImage(Before_Img, 0, 0, intBefore_Img_W, intBefore_Img_H)
                Before_Img.Dispose()
                objGraphicsJpg.Dispose()

                Dim strJpgPath As String = ""
                ' intFlg 0 writes the copy beside the destination with a .jpg extension. intFlg 1
                ' writes it into the tmp folder that MakeImg creates, under the source's file
                ' name.
                If intFlg = 0 Then
                    strJpgPath = Path.GetDirectoryName(strSavePath) & "\" & Path.GetFileNameWithoutExtension(strSavePath) & ".jpg"
                Else
                    strJpgPath = g_strDataPath & "tmp\" & Path.GetFileName(strFilePath)
                End If
                _imgBitmap.Save(strJpgPath, encInfo, encParams)
                _imgBitmap.Dispose()

                System.IO.File.SetCreationTime(strJpgPath, dtWritingTime)
                System.IO.File.SetLastWriteTime(strJpgPath, DateTime.Now)
                System.IO.File.SetLastAccessTime(strJpgPath, DateTime.Now)

                ' From here on, strFilePath names the re-encoded copy, so a retry from RollBack
                ' reads that copy and not the original.
                strFilePath = strJpgPath
                Before_Img = New Bitmap(strFilePath)
            End If
' canExit is also reached straight from the encoder lookup when no JPEG encoder exists, with
' Before_Img still the original bitmap.
canExit:
            ' Rotation happens before any measuring, so for "1" and "3" the width and height swap,
            ' and every size and margin below works on the rotated image. Any other strAngle
            ' leaves the image as loaded.
            Select Case strAngle
                Case "1"
                    Before_Img.RotateFlip(RotateFlipType.Rotate90FlipNone)
                Case "2"
                    Before_Img.RotateFlip(RotateFlipType.Rotate180FlipNone)
                Case "3"
                    Before_Img.RotateFlip(RotateFlipType.Rotate270FlipNone)
            End Select

            Dim intCutMargin As Integer = 0

            ' Trimming runs only when strKind is empty and g_strDeleteMargin is "1". It replaces
            ' Before_Img with a cropped copy and sets intCutMargin, the space left between the
            ' scaled image and each edge of the target size.
            If strKind = "" Then
                If g_strDeleteMargin = "1" Then
                    ' For intType 3, a stored cut margin of "0" is raised to "1" in the global
                    ' itself, so later calls see "1" as well.
                    If intType = 3 And g_strMargin(6) = "0" Then
                        g_strMargin(6) = "1"
                    End If
                    Dim _PosMgn() As Integer = {0, 0, 0, 0}

                    ' The result is used as top, bottom, left, right amounts: indexes 2 and 3
                    ' shrink the width, 0 and 1 shrink the height.
                    ' A colour without ":" is read as white, as FclsMarginSetUp reads it.
                    If InStr(g_strMargin(0), ":") = 0 Then g_strMargin(0) = "255:255:255"
                    ' g_strMargin(1) to (4) are the scan start positions for top, bottom, left and
                    ' right, (5) is the buffer left uncut, and (7) is the per-channel colour
                    ' tolerance, in the order GetDrawPosition takes them.
                    _PosMgn = GetDrawPosition(Before_Img, g_strMargin(0), g_strMargin(1), g_strMargin(2), g_strMargin(3), g_strMargin(4), CInt(g_strMargin(5)), CInt(g_strMargin(7)))
                    ' A negative draw offset crops. With _PosMgn(2) = 10 the image is drawn at x =
                    ' -10, so its first 10 columns fall outside poImage.
                    Dim xMgn As Integer = _PosMgn(2) * -1
                    Dim yMgn As Integer = _PosMgn(0) * -1
                    ' With a 400-pixel width and margins of 10 on the left and 20 on the right,
                    ' the cropped width is 370.
                    Dim wMgn As Integer = Before_Img.Width - _PosMgn(2) - _PosMgn(3)
                    Dim hMgn As Integer = Before_Img.Height - _PosMgn(0) - _PosMgn(1)

                    Dim poImage As New Bitmap(wMgn, hMgn, PixelFormat.Format24bppRgb)
                    ' For a transparent result, the canvas is filled with objMyBrush, made
                    ' transparent and round-tripped through tmpx.png in the current working
                    ' directory. The reopened bitmap is the one drawn on, and the Finally block
                    ' deletes the file.
                    If blnTransparent Then
                        Dim objGrTransparent As Graphics = Graphics.FromImage(poImage)
                        objGrTransparent.FillRectangle(objMyBrush, 0, 0, poImage.Width, poImage.Height)
                        poImage.MakeTransparent()
                        poImage.Save("tmpx.png", System.Drawing.Imaging.ImageFormat.Png)
                        objGrTransparent.Dispose()
                        poImage.Dispose()
                        poImage = New Bitmap("tmpx.png")
                    End If
                    ' The crop keeps the source's resolution. The output DPI is set later, on
                    ' After_Img.
                    poImage.SetResolution(Before_Img.HorizontalResolution, Before_Img.VerticalResolution)

                    Dim poGr As Graphics = Graphics.FromImage(poImage)
                    poGr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

                    If Not blnTransparent Then
                        ' The first three parts of g_strMargin(0) give the opaque background
                        ' colour behind the cropped image.
                        Dim Argb() As String = g_strMargin(0).Split(":"c)
                        Dim myBrush As New SolidBrush(Color.FromArgb(CInt(Argb(0)), CInt(Argb(1)), CInt(Argb(2))))
                        poGr.FillRectangle(myBrush, 0, 0, wMgn, hMgn)
                    End If

                    ' Drawing at the source's own size means nothing is scaled here; the only
                    ' change is the crop.
                    poGr.DrawImage(Before_Img, xMgn, yMgn, Before_Img.Width, Before_Img.Height)
                    Before_Img.Dispose()
                    poGr.Dispose()
                    ' Before_Img now refers to the cropped bitmap, and its width and height drive
                    ' all the sizing below.
                    Before_Img = poImage

                    ' The cut margin is reduced when the target cannot hold it twice. With a
                    ' margin of 50 and intSize(0) = 80, 80 is not above 100, so the margin becomes
                    ' 50 - ((50 - 40) + 1) = 39, which leaves 2 pixels of width. intType 6 is
                    ' skipped because its intSize(0) is a percentage.
                    If IsNumeric(g_strMargin(6)) Then
                        intCutMargin = Integer.Parse(g_strMargin(6))
                        If Not intType = 6 And intCutMargin > 0 Then
                            If Not intSize(0) > (intCutMargin * 2) Then
                                intCutMargin = intCutMargin - ((intCutMargin - intSize(0) / 2) + 1)
                            End If
                            If Not intSize(1) > (intCutMargin * 2) Then
                                intCutMargin = intCutMargin - ((intCutMargin - intSize(1) / 2) + 1)
                            End If
                        End If
                    End If
                End If
            End If

            Dim blnShrink As Boolean = False
            Dim blnEnlarge As Boolean = False
            ' Target size with the margin removed from both sides. blnShrink means the image
            ' would shrink, and blnEnlarge means it would grow.
            Dim tmp As Integer() = {intSize(0) - (intCutMargin * 2), intSize(1) - (intCutMargin * 2)}
            ' With intType 1, intSize(0) = 800 and a margin of 10, tmp(0) is 780. A 1000-wide
            ' image then sets blnShrink, a 600-wide one sets blnEnlarge, and a 780-wide one sets
            ' neither.
            Select Case intType
                Case 1 '幅に合わせる
                    If tmp(0) < Before_Img.Width Then blnShrink = True
                    If tmp(0) > Before_Img.Width Then blnEnlarge = True
                Case 2 '高さに合わせる
                    If tmp(1) < Before_Img.Height Then blnShrink = True
                    If tmp(1) > Before_Img.Height Then blnEnlarge = True
                Case 4 '幅と高さに合わせる
                    If tmp(0) < Before_Img.Width Or tmp(1) < Before_Img.Height Then blnShrink = True
                    If tmp(0) > Before_Img.Width Or tmp(1) > Before_Img.Height Then blnEnlarge = True
                Case 5 '幅と高さに合わせる
                    ' Each flag compares the target of the side that the resize below fits.
                    If Before_Img.Width < Before_Img.Height Then
                        If tmp(0) < Before_Img.Width Then blnShrink = True
                        If tmp(0) > Before_Img.Width Then blnEnlarge = True
                    Else
                        If tmp(1) < Before_Img.Height Then blnShrink = True
                        If tmp(1) > Before_Img.Height Then blnEnlarge = True
                    End If
                ' Scale mode sets no flags, so intCaseSmall and intCaseBig have no effect on it.
                Case 6 'スケール指定
                ' intType 7 makes a square target from the longer side plus the margin on both
                ' sides, and writes it into the caller's intSize: a 600x400 image with a margin of
                ' 10 gives 620x620.
                Case 7
                    If Before_Img.Width > Before_Img.Height Then
                        intSize(0) = Before_Img.Width + (intCutMargin * 2)
                        intSize(1) = Before_Img.Width + (intCutMargin * 2)
                    Else
                        intSize(0) = Before_Img.Height + (intCutMargin * 2)
                        intSize(1) = Before_Img.Height + (intCutMargin * 2)
                    End If
                ' Any other intType compares the longer side: the width for a landscape image, the
                ' height for a portrait or square one.
                Case Else '拡大・縮小
                    If Before_Img.Width > Before_Img.Height Then  '幅の方が大きい
                        If tmp(0) < Before_Img.Width Then blnShrink = True
                        If tmp(0) > Before_Img.Width Then blnEnlarge = True
                    Else
                        If tmp(1) < Before_Img.Height Then blnShrink = True
                        If tmp(1) > Before_Img.Height Then blnEnlarge = True
                    End If
            End Select

            ' intResizeW and intResizeH are the box the image is fitted into, margin included.
            ' intResizeTw and intResizeTh are the size the image itself is drawn at. All four
            ' start at the image's own size.
            Dim intResizeW As Integer = Before_Img.Width
            Dim intResizeH As Integer = Before_Img.Height
            Dim intResizeTw As Integer = Before_Img.Width
            Dim intResizeTh As Integer = Before_Img.Height

            ' intSize(0) is a percentage applied to both sides. A 1000x500 image at 50 gives a
            ' 500x250 box. With a margin of 10, the drawn height is 230 and the drawn width is
            ' floor(1000 * 230 / 500) = 460.
            If intType = 6 Then 'スケール指定
                intResizeW = Math.Floor(intResizeW * intSize(0) / 100)
                intResizeH = Math.Floor(intResizeH * intSize(0) / 100)

                If Before_Img.Width > Before_Img.Height Then  '幅の方が大きい
                    intResizeTh = intResizeH - (intCutMargin * 2)
                    intResizeTw = Math.Floor(Before_Img.Width * (intResizeTh / Before_Img.Height))
                Else
                    intResizeTw = intResizeW - (intCutMargin * 2)
                    intResizeTh = Math.Floor(Before_Img.Height * (intResizeTw / Before_Img.Width))
                End If

            ElseIf (intCaseSmall = 1 And blnEnlarge) Or (intCaseBig = 1 And blnShrink) Or intType = 7 Then
                ' The original size is kept when intCaseSmall = 1 refuses an enlargement, when
                ' intCaseBig = 1 refuses a shrink, and in every case for intType 7. No margin is
                ' applied then.
                intCutMargin = 0
                intResizeW = Before_Img.Width
                intResizeTw = intResizeW
                intResizeH = Before_Img.Height
                intResizeTh = intResizeH

            ElseIf (intType = 3 Or intType = 4) And intPoint0 = 2 Then
                ' For intType 3 or 4 with intPoint0 = 2, the image is stretched to exactly
                ' intSize, without keeping its proportions and without a margin.
                intCutMargin = 0
                intResizeW = intSize(0)
                intResizeTw = intResizeW
                intResizeH = intSize(1)
                intResizeTh = intResizeW
            Else
                Select Case intType
                    ' Fit to width: a 1000x500 image with intSize(0) = 800 gets an 800x400 box.
                    ' With a margin of 20, the landscape branch takes 360 as the drawn height and
                    ' floor(1000 * 360 / 500) = 720 as the drawn width, leaving 20 on every side.
                    Case 1 '幅に合わせる
                        intResizeW = intSize(0)
                        intResizeH = Math.Floor(Before_Img.Height * (intSize(0) / Before_Img.Width))

                        If Before_Img.Width > Before_Img.Height Then  '幅の方が大きい
                            intResizeTh = intResizeH - (intCutMargin * 2)
                            intResizeTw = Math.Floor(Before_Img.Width * (intResizeTh / Before_Img.Height))
                        Else
                            intResizeTw = intResizeW - (intCutMargin * 2)
                            intResizeTh = Math.Floor(Before_Img.Height * (intResizeTw / Before_Img.Width))
                        End If


                    ' Fit to height mirrors the width case: intSize(1) fixes the box height, and
                    ' the width follows the image's proportions.
                    Case 2 '高さに合わせる
                        intResizeW = Math.Floor(Before_Img.Width * (intSize(1) / Before_Img.Height))
                        intResizeH = intSize(1)

                        If Before_Img.Width > Before_Img.Height Then  '幅の方が大きい
                            intResizeTh = intResizeH - (intCutMargin * 2)
                            intResizeTw = Math.Floor(Before_Img.Width * (intResizeTh / Before_Img.Height))
                        Else
                            intResizeTw = intResizeW - (intCutMargin * 2)
                            intResizeTh = Math.Floor(Before_Img.Height * (intResizeTw / Before_Img.Width))
                        End If

                    ' When g_strDeleteMargin is not "1", the other side of the box follows the
                    ' proportions. At that point intResizeTw and intResizeTh still hold the
                    ' image's own width and height, so the expression is the image's aspect ratio.
                    ' With "1", the box is intSize in both directions.
                    Case 3 '幅と高さに合わせる
                        If Before_Img.Width > Before_Img.Height Then  '幅の方が大きい
                            intResizeW = intSize(0)
                            If g_strDeleteMargin = "1" Then
                                intResizeH = intSize(1)
                            Else
                                intResizeH = Math.Floor(intResizeW * (Before_Img.Height / intResizeTw))
                            End If
                            intResizeTw = intResizeW - (intCutMargin * 2)
                            intResizeTh = Math.Floor(Before_Img.Height * (intResizeTw / Before_Img.Width))
                        Else
                            intResizeH = intSize(1)
                            If g_strDeleteMargin = "1" Then
                                intResizeW = intSize(0)
                            Else
                                intResizeW = Math.Floor(intResizeH * (Before_Img.Width / intResizeTh))
                            End If
                            intResizeTh = intResizeH - (intCutMargin * 2)
                            intResizeTw = Math.Floor(Before_Img.Width * (intResizeTh / Before_Img.Height))
                        End If

                    ' Fit inside both sides: the width is tried first, and the height is fixed
                    ' instead when the result would be taller than intSize(1). A 1000x800 image
                    ' into 500x300 first gives 500x400, then 375x300. With a margin of 10, the
                    ' drawn size is 350x280.
                    Case 4 '幅と高さに合わせる 合成版
                        intResizeW = intSize(0)
                        intResizeTw = intResizeW - (intCutMargin * 2)
                        intResizeH = Math.Floor(Before_Img.Height * (intSize(0) / Before_Img.Width))
                        intResizeTh = Math.Floor(Before_Img.Height * (intResizeTw / Before_Img.Width))

                        If intResizeH > intSize(1) Then
                            intResizeH = intSize(1)
                            intResizeTh = intResizeH - (intCutMargin * 2)
                            intResizeW = Math.Floor(Before_Img.Width * (intSize(1) / Before_Img.Height))
                            intResizeTw = Math.Floor(Before_Img.Width * (intResizeTh / Before_Img.Height))
                        End If


                    ' The shorter side is fitted instead, so the longer side may exceed intSize
                    ' and the canvas grows with it: a 600x900 image into 400x400 gives a 400x600
                    ' result.
                    Case 5  '幅と高さに合わせる 合成版（大きい方に合わせる）
                        If Before_Img.Width < Before_Img.Height Then
                            intResizeW = intSize(0)
                            intResizeTw = intResizeW - (intCutMargin * 2)
                            intResizeH = Math.Floor(Before_Img.Height * (intSize(0) / Before_Img.Width))
                            intResizeTh = Math.Floor(Before_Img.Height * (intResizeTw / Before_Img.Width))
                        Else
                            intResizeH = intSize(1)
                            intResizeTh = intResizeH - (intCutMargin * 2)
                            intResizeW = Math.Floor(Before_Img.Width * (intSize(1) / Before_Img.Height))
                            intResizeTw = Math.Floor(Before_Img.Width * (intResizeTh / Before_Img.Height))
                        End If
                    ' The longer side is fitted: intSize(0) for a landscape image, intSize(1) for
                    ' a portrait or square one. The other side follows the proportions.
                    Case Else '拡大・縮小
                        If Before_Img.Width > Before_Img.Height Then  '幅の方が大きい
                            intResizeH = Math.Floor(Before_Img.Height * (intSize(0) / Before_Img.Width))
                            intResizeTh = intResizeH - (intCutMargin * 2)
                            intResizeW = intSize(0)
                            intResizeTw = Math.Floor(Before_Img.Width * (intResizeTh / Before_Img.Height))
                        Else
                            intResizeW = Math.Floor(Before_Img.Width * (intSize(1) / Before_Img.Height))
                            intResizeTw = intResizeW - (intCutMargin * 2)
                            intResizeH = intSize(1)
                            intResizeTh = Math.Floor(Before_Img.Height * (intResizeTw / Before_Img.Width))
                        End If
                End Select
            End If

            ' With no margin, the drawn size equals the box size, which replaces whatever the
            ' branches above put in intResizeTw and intResizeTh.
            If intCutMargin = 0 Then
                intResizeTw = intResizeW
                intResizeTh = intResizeH
            End If

            Dim intStartX As Integer = 0
            Dim intStartY As Integer = 0
            ' intType 4 centres the drawn image on the intSize canvas, and with g_strDeleteMargin
            ' "1" an offset smaller than the margin is raised to it. The 350x280 drawing in a
            ' 500x300 canvas with a margin of 10 starts at 75, 10.
            If intType = 4 Then
                intStartX = Math.Floor((intSize(0) - intResizeTw) / 2)
                intStartY = Math.Floor((intSize(1) - intResizeTh) / 2)
                If g_strDeleteMargin = "1" Then
                    If Math.Floor((intSize(0) - intResizeTw) / 2) < intCutMargin Then intStartX = intCutMargin
                    If Math.Floor((intSize(1) - intResizeTh) / 2) < intCutMargin Then intStartY = intCutMargin
                End If
            ElseIf (intType = 3 And intCutMargin > 0) Or (Not intType = 3 And Not intType = 4 And Not intType = 7) Or (intPoint0 = 2) Then
                intStartX = 0
                intStartY = 0
                If intCutMargin > 0 Then
                    If intResizeTh < intResizeTw Then
                        intStartX = intCutMargin
                        intStartY = Math.Floor((intResizeH - intResizeTh) / 2)
                    Else
                        intStartX = Math.Floor((intResizeW - intResizeTw) / 2)
                        intStartY = intCutMargin
                    End If
                End If
            Else
                ' This branch covers intType 3 without a positive margin and intType 7, when
                ' intPoint0 is not 2. intPoint3 and intPoint4 treat 1 to 9 as a 3x3 grid read row
                ' by row from the top left, and any other value, 5 included, centres the image.
                ' intPoint3 applies only when the canvas is larger than the image both ways and
                ' intCaseSmall is 1.
                If intSize(0) > Before_Img.Width And intSize(1) > Before_Img.Height And intCaseSmall = 1 Then
                    Select Case intPoint3
                        Case 1
                            intStartX = 0 + intCutMargin
                            intStartY = 0 + intCutMargin
                        Case 2
                            intStartX = Math.Floor((intSize(0) - intResizeW) / 2)
                            intStartY = 0 + intCutMargin
                        Case 3
                            intStartX = intSize(0) - intResizeW
                            intStartY = 0 + intCutMargin
                        Case 4
                            intStartX = 0 + intCutMargin
                            intStartY = Math.Floor((intSize(1) - intResizeH) / 2)
                        Case 6
                            intStartX = intSize(0) - intResizeW
                            intStartY = Math.Floor((intSize(1) - intResizeH) / 2)
                        Case 7
                            intStartX = 0 + intCutMargin
                            intStartY = intSize(1) - intResizeH
                        Case 8
                            intStartX = Math.Floor((intSize(0) - intResizeW) / 2)
                            intStartY = intSize(1) - intResizeH
                        Case 9
                            intStartX = intSize(0) - intResizeW
                            intStartY = intSize(1) - intResizeH
                        Case Else
                            intStartX = Math.Floor((intSize(0) - intResizeW) / 2)
                            intStartY = Math.Floor((intSize(1) - intResizeH) / 2)
                    End Select

                ElseIf (intSize(0) < Before_Img.Width Or intSize(1) < Before_Img.Height) And intCaseBig = 1 Then
                    ' intPoint4 applies when the canvas is smaller than the image in either
                    ' direction and intCaseBig is 1. Negative offsets then push part of the image
                    ' off the canvas.
                    Select Case intPoint4
                        Case 1
                            intStartX = 0 + intCutMargin
                            intStartY = 0 + intCutMargin
                        Case 2
                            intStartX = Math.Floor((intSize(0) - intResizeW) / 2)
                            intStartY = 0 + intCutMargin
                        Case 3
                            intStartX = intSize(0) - intResizeW
                            intStartY = 0 + intCutMargin
                        Case 4
                            intStartX = 0 + intCutMargin
                            intStartY = Math.Floor((intSize(1) - intResizeH) / 2)
                        Case 6
                            intStartX = intSize(0) - intResizeW
                            intStartY = Math.Floor((intSize(1) - intResizeH) / 2)
                        Case 7
                            intStartX = 0 + intCutMargin
                            intStartY = intSize(1) - intResizeH
                        Case 8
                            intStartX = Math.Floor((intSize(0) - intResizeW) / 2)
                            intStartY = intSize(1) - intResizeH
                        Case 9
                            intStartX = intSize(0) - intResizeW
                            intStartY = intSize(1) - intResizeH
                        Case Else
                            intStartX = Math.Floor((intSize(0) - intResizeW) / 2)
                            intStartY = Math.Floor((intSize(1) - intResizeH) / 2)
                    End Select
                ElseIf intSize(0) - intResizeW > 0 Then
                    ' Otherwise, leftover width is placed by intPoint1: 1 puts the image at the
                    ' left, 3 at the right, and any other value centres it.
                    Select Case intPoint1
                        Case 1
                            intStartX = 0 + intCutMargin
                            intStartY = 0 + intCutMargin
                        Case 3
                            intStartX = intSize(0) - intResizeW
                            intStartY = 0 + intCutMargin
                        Case Else
                            intStartX = Math.Floor((intSize(0) - intResizeTw) / 2)
                            intStartY = 0 + intCutMargin
                    End Select
                ElseIf intSize(1) - intResizeH > 0 Then
                    ' Leftover height is placed by intPoint2 in the same way: 1 top, 3 bottom,
                    ' anything else centred. With no leftover either way, the image stays at 0, 0.
                    Select Case intPoint2
                        Case 1
                            intStartX = 0 + intCutMargin
                            intStartY = 0 + intCutMargin
                        Case 3
                            intStartX = 0 + intCutMargin
                            intStartY = intSize(1) - intResizeH
                        Case Else
                            intStartX = 0 + intCutMargin
                            intStartY = Math.Floor((intSize(1) - intResizeTh) / 2)
                    End Select
                End If
            End If

            ' Types below 3, type 5 and type 6 get a canvas the size of the fitted box. Types 3,
            ' 4, 7 and any type above 7 get exactly intSize.
            If intType < 3 Or intType = 5 Or intType = 6 Then
                After_Img = New Bitmap(intResizeW, intResizeH, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
            Else
                After_Img = New Bitmap(intSize(0), intSize(1), System.Drawing.Imaging.PixelFormat.Format24bppRgb)
            End If

            ' Same transparent round trip as for the crop, this time through tmp.png.
            If blnTransparent Then
                Dim objGrTransparent As Graphics = Graphics.FromImage(After_Img)
                objGrTransparent.FillRectangle(objMyBrush, 0, 0, After_Img.Width, After_Img.Height)
                After_Img.MakeTransparent()
                After_Img.Save("tmp.png", System.Drawing.Imaging.ImageFormat.Png)
                objGrTransparent.Dispose()
                After_Img.Dispose()
                After_Img = New Bitmap("tmp.png")
            End If


            After_Img.SetResolution(intDPI, intDPI)


            ' Property items are copied onto the output with the same &H11A and &H11B type 5
            ' exclusion as the re-encode, but &H112 is copied unchanged.
            If strKind = "" Then
                If g_strExif = "1" Then
                    If Not Before_Img.PropertyItems Is Nothing OrElse Before_Img.PropertyItems.Length > 0 Then
                        For ii As Integer = 0 To Before_Img.PropertyItems.Length - 1
                            Dim mypi As System.Drawing.Imaging.PropertyItem
                            mypi = Before_Img.PropertyItems(ii)
                            If (mypi.Id = &H11A Or mypi.Id = &H11B) And mypi.Type = 5 Then
                            Else
                                Try
                                    After_Img.SetPropertyItem(mypi)
                                Catch ex As NotSupportedException
                                End Try
                            End If
                        Next
                    End If
                End If
            End If

            Dim objGraphics As Graphics = Graphics.FromImage(After_Img)

            ' intMethod 7 and 8 both draw with HighQualityBicubic. Values outside 0 to 8 keep the
            ' Graphics object's default mode.
            Select Case intMethod
                Case 0
                    objGraphics.InterpolationMode = Drawing2D.InterpolationMode.Default
                Case 1
                    objGraphics.InterpolationMode = Drawing2D.InterpolationMode.Low
                Case 2
                    objGraphics.InterpolationMode = Drawing2D.InterpolationMode.High
                Case 3
                    objGraphics.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
                Case 4
                    objGraphics.InterpolationMode = Drawing2D.InterpolationMode.Bilinear
                Case 5
                    objGraphics.InterpolationMode = Drawing2D.InterpolationMode.Bicubic
                Case 6
                    objGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear
                Case 7
                    objGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                Case 8
                    objGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            End Select

            ' Without transparency, the whole canvas is filled with objMyBrush first, so any area
            ' the image does not cover shows that colour.
            If Not blnTransparent Then objGraphics.FillRectangle(objMyBrush, 0, 0, After_Img.Width, After_Img.Height)

            ' Types below 3 and type 5 draw the image alone. The other types first tile the
            ' optional background file g_strBgImg.
            If intType < 3 Or intType = 5 Then
                ' The intMethod 8 pass builds a 2x2 mosaic of flipped copies in After_Img2, then
                ' scales Before_Img into After_Img3 at the drawn size and places After_Img3 on the
                ' canvas. Any exception inside the pass sets intCnt to -1 for the retry.
                If intMethod = 8 Then

                    Dim objGraphics2 As Graphics = Nothing
                    Dim After_Img2 As Bitmap = Nothing
                    Dim objGraphics3 As Graphics = Nothing
                    Dim After_Img3 As Bitmap = Nothing

                    Try
                        Dim intW As Integer
                        Dim intH As Integer
                        intW = Before_Img.Width
                        intH = Before_Img.Height
                        After_Img2 = New Bitmap(intW * 2, intH * 2, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
                        If blnTransparent Then
                            Dim objGrTransparent As Graphics = Graphics.FromImage(After_Img2)
                            objGrTransparent.FillRectangle(objMyBrush, 0, 0, After_Img2.Width, After_Img2.Height)
                            After_Img2.MakeTransparent()
                            After_Img2.Save("tmp2.png", System.Drawing.Imaging.ImageFormat.Png)
                            objGrTransparent.Dispose()
                            After_Img2.Dispose()
                            After_Img2 = New Bitmap("tmp2.png")
                        End If
                        After_Img2.SetResolution(intDPI, intDPI)

                        objGraphics2 = Graphics.FromImage(After_Img2)
                        If Not blnTransparent Then objGraphics2.FillRectangle(objMyBrush, 0, 0, intW * 2, intH * 2)

                        ' The four flips put a 180° turn at the top left, a vertical flip at the
                        ' top right, a horizontal flip at the bottom left and the loaded
                        ' orientation at the bottom right. Each flip acts on the result of the one
                        ' before, so their order matters.
                        Before_Img.RotateFlip(RotateFlipType.Rotate180FlipNone)
                        DrawCopy(objGraphics2, Before_Img, 0, 0, intW, intH)

                        Before_Img.RotateFlip(RotateFlipType.RotateNoneFlipX)
                        DrawCopy(objGraphics2, Before_Img, intW, 0, intW, intH)

                        Before_Img.RotateFlip(RotateFlipType.Rotate180FlipNone)
                        DrawCopy(objGraphics2, Before_Img, 0, intH, intW, intH)

                        Before_Img.RotateFlip(RotateFlipType.RotateNoneFlipX)
                        ' No flip follows this draw, and the four flips have cancelled out, so
                        ' Before_Img is back in its loaded orientation and is drawn directly.
                        objGraphics2.DrawImage(Before_Img, intW, intH, intW, intH)

                        ' objGraphics3 gets no InterpolationMode, so the scaling to intResizeTw x
                        ' intResizeTh happens at its default setting. After_Img3 is then placed on
                        ' the canvas at 1:1.
                        After_Img3 = New Bitmap(intResizeTw, intResizeTh, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
                        If blnTransparent Then
                            Dim objGrTransparent As Graphics = Graphics.FromImage(After_Img3)
                            objGrTransparent.FillRectangle(objMyBrush, 0, 0, After_Img3.Width, After_Img3.Height)
                            After_Img3.MakeTransparent()
                            After_Img3.Save("tmp3.png", System.Drawing.Imaging.ImageFormat.Png)
                            objGrTransparent.Dispose()
                            After_Img3.Dispose()
                            After_Img3 = New Bitmap("tmp3.png")
                        End If
                        After_Img3.SetResolution(intDPI, intDPI)

                        objGraphics3 = Graphics.FromImage(After_Img3)
                        If Not blnTransparent Then objGraphics3.FillRectangle(objMyBrush, 0, 0, intW * 2, intH * 2)

                        objGraphics3.DrawImage(Before_Img, 0, 0, intResizeTw, intResizeTh)


                        objGraphics.DrawImage(After_Img3, intStartX, intStartY, After_Img3.Width, After_Img3.Height)

                        ' intCnt is reset to 0 only when the whole pass succeeds.
                        intCnt = 0
                    Catch ex As Exception
                        intCnt = intCnt - 1
                    Finally
                        ' Each disposal is guarded on its own, because any of these objects may
                        ' still be Nothing when the pass failed early. Before_Img is disposed here
                        ' whether the pass succeeded or failed.
                        Try
                            objGraphics2.Dispose()
                        Catch
                        End Try
                        Try
                            After_Img2.Dispose()
                        Catch
                        End Try
                        Try
                            objGraphics3.Dispose()
                        Catch
                        End Try
                        Try
                            After_Img3.Dispose()
                        Catch
                        End Try
                        Try
                            Before_Img.Dispose()
                        Catch
                        End Try

                    End Try
                Else
                    objGraphics.DrawImage(Before_Img, intStartX, intStartY, intResizeTw, intResizeTh)
                    intCnt = 0
                End If
            Else
                ' The background file is tiled from the top-left corner. intPosY steps down by the
                ' tile height and intPosX steps across by the tile width. Tiles at the right and
                ' bottom edges run past the canvas and are clipped.
                If Not g_strBgImg = "" Then
                    If System.IO.File.Exists(g_strBgImg) Then
                        Dim objImgBg As New Bitmap(g_strBgImg)
                        Dim intPosY As Integer = 0
                        Dim intPosX As Integer = 0
                        Do While intPosY < intSize(1)
                            Do While intPosX < intSize(0)
                                objGraphics.DrawImage(objImgBg, intPosX, intPosY, objImgBg.Width, objImgBg.Height)
                                intPosX += objImgBg.Width
                            Loop
                            intPosY += objImgBg.Height
                            intPosX = 0
                        Loop

                        objImgBg.Dispose()
                    End If
                End If

                ' Same mosaic pass for the canvas types. 180° turns and horizontal flips never
                ' swap width and height, so Before_Img.Width and Height stay valid through every
                ' step.
                If intMethod = 8 Then
                    Dim objGraphics2 As Graphics = Nothing
                    Dim After_Img2 As Bitmap = Nothing
                    Dim objGraphics3 As Graphics = Nothing
                    Dim After_Img3 As Bitmap = Nothing

                    Try
                        After_Img2 = New Bitmap(Before_Img.Width * 2, Before_Img.Height * 2, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
                        If blnTransparent Then
                            Dim objGrTransparent As Graphics = Graphics.FromImage(After_Img2)
                            objGrTransparent.FillRectangle(objMyBrush, 0, 0, After_Img2.Width, After_Img2.Height)
                            After_Img2.MakeTransparent()
                            After_Img2.Save("tmp2.png", System.Drawing.Imaging.ImageFormat.Png)
                            objGrTransparent.Dispose()
                            After_Img2.Dispose()
                            After_Img2 = New Bitmap("tmp2.png")
                        End If
                        After_Img2.SetResolution(intDPI, intDPI)

                        objGraphics2 = Graphics.FromImage(After_Img2)
                        If Not blnTransparent Then objGraphics2.FillRectangle(objMyBrush, 0, 0, Before_Img.Width * 2, Before_Img.Height * 2)

                        Before_Img.RotateFlip(RotateFlipType.Rotate180FlipNone)
                        DrawCopy(objGraphics2, Before_Img, 0, 0, Before_Img.Width, Before_Img.Height)

                        Before_Img.RotateFlip(RotateFlipType.RotateNoneFlipX)
                        DrawCopy(objGraphics2, Before_Img, Before_Img.Width, 0, Before_Img.Width, Before_Img.Height)

                        Before_Img.RotateFlip(RotateFlipType.Rotate180FlipNone)
                        DrawCopy(objGraphics2, Before_Img, 0, Before_Img.Height, Before_Img.Width, Before_Img.Height)

                        Before_Img.RotateFlip(RotateFlipType.RotateNoneFlipX)
                        objGraphics2.DrawImage(Before_Img, Before_Img.Width, Before_Img.Height, Before_Img.Width, Before_Img.Height)

                        After_Img3 = New Bitmap(intResizeTw, intResizeTh, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
                        If blnTransparent Then
                            Dim objGrTransparent As Graphics = Graphics.FromImage(After_Img3)
                            objGrTransparent.FillRectangle(objMyBrush, 0, 0, After_Img3.Width, After_Img3.Height)
                            After_Img3.MakeTransparent()
                            After_Img3.Save("tmp3.png", System.Drawing.Imaging.ImageFormat.Png)
                            objGrTransparent.Dispose()
                            After_Img3.Dispose()
                            After_Img3 = New Bitmap("tmp3.png")
                        End If
                        After_Img3.SetResolution(intDPI, intDPI)

                        objGraphics3 = Graphics.FromImage(After_Img3)

                        If Not blnTransparent Then objGraphics3.FillRectangle(objMyBrush, 0, 0, Before_Img.Width * 2, Before_Img.Height * 2)

                        objGraphics3.DrawImage(Before_Img, 0, 0, intResizeTw, intResizeTh)


                        ' The scaled image is placed at the offset chosen above, on top of the
                        ' tiled background.
                        objGraphics.DrawImage(After_Img3, intStartX, intStartY, After_Img3.Width, After_Img3.Height)

                        intCnt = 0
                    Catch ex As Exception
                        intCnt = intCnt - 1
                    Finally
                        Try
                            objGraphics2.Dispose()
                        Catch
                        End Try
                        Try
                            objGraphics3.Dispose()
                        Catch
                        End Try
                        Try
                            After_Img3.Dispose()
                        Catch
                        End Try
                        Try
                            After_Img2.Dispose()
                        Catch
                        End Try
                        Try
                            Before_Img.Dispose()
                        Catch
                        End Try
                    End Try

                Else
                    objGraphics.DrawImage(Before_Img, intStartX, intStartY, intResizeTw, intResizeTh)
                    intCnt = 0
                End If
            End If

            ' A failed intMethod 8 pass discards this canvas and restarts from RollBack with
            ' intMethod 7, which runs none of the intMethod 8 steps, so there is at most one
            ' retry.
            If intCnt = -1 Then
                intMethod = 7
                objGraphics.Dispose()
                After_Img.Dispose()
                GoTo RollBack
            End If


            ' The source bitmap is released here because Before_Img is reused below for the
            ' watermark file.
            Before_Img.Dispose()

            If strKind = "" Then
                ' Per-item entries in g_strInsertData override the global watermark settings. This
                ' writes to globals, which MakeImg puts back after the call.
                If UBound(g_strInsertData, 2) >= intNum Then
                    If Not g_strInsertData(1, intNum) = "" Then
                        g_strWriteImg = "1"
                        g_strImg(0) = g_strInsertData(1, intNum)
                    End If
                End If

                ' The watermark is drawn only when it is switched on and its file exists; a
                ' missing file is skipped without an error.
                If g_strWriteImg = "1" And System.IO.File.Exists(g_strImg(0)) = True Then
                    Before_Img = New Bitmap(g_strImg(0))

                    Dim intWidth As Integer = Before_Img.Width
                    Dim intHeight As Integer = Before_Img.Height

                    If g_strImg(6) = "1" Then
                        ' Watermark scale is held to 10 through 100 percent of the output width,
                        ' and a value that is no whole number becomes 100. On a 1000-wide output at
                        ' 20, a 400x100 mark is drawn 200x50.
                        If Not Integer.TryParse(g_strImg(5), Nothing) Then
                            g_strImg(5) = "100"
                        ElseIf Integer.Parse(g_strImg(5)) < 10 Then
                            g_strImg(5) = "10"
                        ElseIf Integer.Parse(g_strImg(5)) > 100 Then
                            g_strImg(5) = "100"
                        End If

                        intWidth = Math.Floor(After_Img.Width * (Integer.Parse(g_strImg(5)) / 100))
                        ' The height keeps the watermark's own proportions.
                        intHeight = Math.Floor(Before_Img.Height * (intWidth / Before_Img.Width))
                    End If

                    ' g_strImg(3) holds the offsets as "x:y", and g_strImg(1) and (2) choose the
                    ' horizontal and vertical alignment.
                    Dim strImgSpace As String() = Split(g_strImg(3), ":")

                    intStartX = 0
                    ' Position mode "2" aligns to the right or bottom edge with strImgSpace's offset,
                    ' "3" centres, and anything else uses the offset from the left or top.
                    If g_strImg(1) = "2" Then
                        intStartX = After_Img.Width - intWidth - Integer.Parse(strImgSpace(0))
                    ElseIf g_strImg(1) = "3" Then
                        intStartX = Math.Floor((After_Img.Width - intWidth) / 2)
                    Else
                        intStartX = CInt(strImgSpace(0))
                    End If

                    intStartY = 0
                    ' A 200x50 mark aligned to the bottom of a 600-high output with a y offset of
                    ' 10 starts at y = 540.
                    If g_strImg(2) = "2" Then
                        intStartY = After_Img.Height - intHeight - Integer.Parse(strImgSpace(1))
                    ElseIf g_strImg(2) = "3" Then
                        intStartY = Math.Floor((After_Img.Height - intHeight) / 2)
                    Else
                        intStartY = CInt(strImgSpace(1))
                    End If


                    ' The watermark is first drawn at its own size onto a 32-bit ARGB bitmap, so
                    ' its opacity can be applied, and is then scaled onto the output.
                    Dim objWM_Img As New Bitmap(Before_Img.Width, Before_Img.Height)

                    objGr_wm = Graphics.FromImage(objWM_Img)

                    ' The file is opened a second time, through a stream. FS stays open until the
                    ' Finally block closes it.
                    FS = File.OpenRead(g_strImg(0))
                    objImg = System.Drawing.Image.FromStream(FS, False, False)

                    Dim objCM As New System.Drawing.Imaging.ColorMatrix()
                    objCM.Matrix00 = 1
                    objCM.Matrix11 = 1
                    objCM.Matrix22 = 1
                    ' Only the alpha row is scaled. g_strImg(4) is an opacity percentage, so "40"
                    ' multiplies every pixel's alpha by 0.4 and leaves the colours unchanged.
                    objCM.Matrix33 = Integer.Parse(g_strImg(4)) / 100
                    objCM.Matrix44 = 1
                    Dim objIA As New System.Drawing.Imaging.ImageAttributes()
                    objIA.SetColorMatrix(objCM)

                    objGr_wm.DrawImage( _
                        objImg, _
                        New Rectangle(0, 0, objImg.Width, objImg.Height), _
                        0, 0, objImg.Width, objImg.Height, _
                        GraphicsUnit.Pixel, _
                        objIA)

                    objImg.Dispose()
                    objGr_wm.Dispose()
                    ' The faded copy is scaled to intWidth x intHeight at the chosen position on
                    ' the output.
                    objGraphics.DrawImage(objWM_Img, intStartX, intStartY, intWidth, intHeight)
                    objWM_Img.Dispose()
                    objIA.Dispose()

                End If


                If UBound(g_strInsertData, 2) >= intNum Then
                    If Not g_strInsertData(0, intNum) = "" Then
                        g_strWriteCom = "1"
                        g_strText(0) = g_strInsertData(0, intNum)
                    End If
                End If

                ' A caption is drawn only when it is switched on and its text is not empty.
                ' Missing or invalid settings are replaced by defaults that are written back into
                ' g_strText.
                If g_strWriteCom = "1" And Not g_strText(0) = "" Then

                    ' A blank font name falls back to a fixed default, and a blank or non-numeric
                    ' size falls back to 14.25 points.
                    If g_strText(1) = "" Then
                        g_strText(1) = "ＭＳ ゴシック"
                    End If

                    If g_strText(2) = "" Then
                        g_strText(2) = "14.25"
                    ElseIf Not IsNumeric(g_strText(2)) Then
                        g_strText(2) = "14.25"
                    End If

                    Dim objFont As Font
                    ' g_strText(4) must match one of the three style names exactly; any other
                    ' value gives a regular font.
                    Select Case g_strText(4)
                        Case "斜体"
                            objFont = New Font(g_strText(1), CSng(g_strText(2)), System.Drawing.FontStyle.Italic)
                        Case "太字"
                            objFont = New Font(g_strText(1), CSng(g_strText(2)), System.Drawing.FontStyle.Bold)
                        Case "太字 斜体"
                            objFont = New Font(g_strText(1), CSng(g_strText(2)), System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
                        Case Else
                            objFont = New Font(g_strText(1), CSng(g_strText(2)), System.Drawing.FontStyle.Regular)
                    End Select

                    ' Non-numeric text extents become 0.
                    If Not IsNumeric(g_strText(9)) Then g_strText(9) = "0"
                    If Not IsNumeric(g_strText(10)) Then g_strText(10) = "0"
                    Dim MarX As Single = Single.Parse(g_strText(9))
                    Dim MarY As Single = Single.Parse(g_strText(10))
                    If g_strText(7) = "" Then
                        g_strText(7) = "10:10"
                    End If
                    ' g_strText(7) is the "x:y" distance from the edges. A value that does not
                    ' split into exactly two parts becomes 10, 10.
                    Dim strTextSpace As String() = Split(g_strText(7), ":")
                    If Not UBound(strTextSpace, 1) = 1 Then
                        ReDim strTextSpace(1)
                        strTextSpace(0) = "10"
                        strTextSpace(1) = "10"
                    End If

                    ' g_strText(9) and (10) are subtracted as the text's own extent, and strTextSpace
                    ' gives the distance from the edge. Right-aligned on an 800-wide image with an
                    ' extent of 200 and an edge distance of 10, x is 590.
                    If g_strText(5) = "2" Then
                        MarX = After_Img.Width - MarX - CSng(strTextSpace(0))
                    ElseIf g_strText(5) = "3" Then
                        ' When centring, the edge distance is not used: on an 800-wide image with
                        ' an extent of 200, x is 300.
                        MarX = (After_Img.Width - MarX) / 2
                    Else
                        MarX = CSng(strTextSpace(0))
                    End If

                    ' The vertical position follows the same three modes, using g_strText(6), the
                    ' extent g_strText(10) and the y distance.
                    If g_strText(6) = "2" Then
                        MarY = After_Img.Height - MarY - CSng(strTextSpace(1))
                    ElseIf g_strText(6) = "3" Then
                        MarY = (After_Img.Height - MarY) / 2
                    Else
                        MarY = CSng(strTextSpace(1))
                    End If


                    ' The marker "#CRLF#" separates lines in the stored text. Each line is wrapped
                    ' on its own, and the lines are joined with CRLF.
                    Dim strLines As String() = Split(g_strText(0), "#CRLF#")
                    Dim strText As String = ""

                    ' When g_strText(17) is above 0, a CRLF is inserted after every that many
                    ' characters: with 3, "abcdefg" becomes "abc", "def" and "g". g_strText(17)
                    ' must parse as an integer, or the call returns the parse error.
                    If Integer.Parse(g_strText(17)) > 0 Then
                        Dim str1 As String = strLines(0)
                        strLines(0) = ""
                        Dim intCnt1 As Integer = 0
                        For ii As Integer = 1 To Len(str1)
                            intCnt1 = intCnt1 + 1
                            If intCnt1 > Integer.Parse(g_strText(17)) Then
                                intCnt1 = 1
                                strLines(0) += vbCrLf
                            End If
                            strLines(0) += Mid(str1, ii, 1)
                        Next
                    End If
                    strText += strLines(0)


                    For ii As Integer = 1 To UBound(strLines, 1)
                        If Integer.Parse(g_strText(17)) > 0 Then
                            Dim str1 As String = strLines(ii)
                            strLines(ii) = ""
                            Dim intCnt1 As Integer = 0
                            For jj As Integer = 1 To Len(str1)
                                intCnt1 = intCnt1 + 1
                                If intCnt1 > Integer.Parse(g_strText(17)) Then
                                    intCnt1 = 1
                                    strLines(ii) += vbCrLf
                                End If
                                strLines(ii) += Mid(str1, jj, 1)
                            Next
                        End If

                        strText += vbCrLf + strLines(ii)
                    Next


                    ' The shadow is drawn first, offset by g_strText(14) and (15), so the text
                    ' drawn afterwards covers it. Its colour is g_strText(12) as "R:G:B" with
                    ' alpha from g_strText(13). The defaults are black, 150 and an offset of 5, 5.
                    If g_strText(11) = "1" Then
                        If g_strText(12) = "" Then
                            g_strText(12) = "0:0:0"
                        End If
                        Dim strShadowRGB() As String = Split(g_strText(12), ":")
                        If Not UBound(strShadowRGB, 1) = 2 Then
                            ReDim strShadowRGB(2)
                            strShadowRGB(0) = "0"
                            strShadowRGB(1) = "0"
                            strShadowRGB(2) = "0"
                        End If

                        If g_strText(13) = "" Then g_strText(13) = "150" Else If Not IsNumeric(g_strText(13)) Then g_strText(13) = "150"
                        If g_strText(14) = "" Then g_strText(14) = "5" Else If Not IsNumeric(g_strText(14)) Then g_strText(14) = "5"
                        If g_strText(15) = "" Then g_strText(15) = "5" Else If Not IsNumeric(g_strText(15)) Then g_strText(15) = "5"

                        ' RGB packs the three parts into a Win32 colour value, FromWin32 turns it
                        ' back into a Color, and FromArgb replaces its alpha with the stored
                        ' opacity.
                        Dim sbShadowBrush As SolidBrush = New SolidBrush(Color.FromArgb(Integer.Parse(g_strText(13)), ColorTranslator.FromWin32(RGB(Integer.Parse(strShadowRGB(0)), Integer.Parse(strShadowRGB(1)), Integer.Parse(strShadowRGB(2))))))
                        If g_strText(16) = "1" Then
                            objGraphics.TextRenderingHint = TextRenderingHint.AntiAlias
                        End If

                        objGraphics.DrawString(strText, objFont, sbShadowBrush, MarX + CSng(g_strText(14)), MarY + CSng(g_strText(15)))
                        sbShadowBrush.Dispose()
                    End If

                    If g_strText(3) = "" Then
                        g_strText(3) = "0:0:0"
                    End If

                    ' The text colour comes from g_strText(3) as "R:G:B", black when blank or
                    ' malformed, with alpha from g_strText(8), which is 255 when blank or
                    ' non-numeric.
                    Dim strTextRGB() As String = Split(g_strText(3), ":")
                    If Not UBound(strTextRGB, 1) = 2 Then
                        ReDim strTextRGB(2)
                        strTextRGB(0) = "0"
                        strTextRGB(1) = "0"
                        strTextRGB(2) = "0"
                    End If

                    If g_strText(8) = "" Then g_strText(8) = "255" Else If Not IsNumeric(g_strText(8)) Then g_strText(8) = "255"
                    Dim sbTextBrush As SolidBrush = New SolidBrush(Color.FromArgb(Integer.Parse(g_strText(8)), ColorTranslator.FromWin32(RGB(Integer.Parse(strTextRGB(0)), Integer.Parse(strTextRGB(1)), Integer.Parse(strTextRGB(2))))))

                    ' Anti-aliasing is turned on only when g_strText(16) is "1". The shadow branch
                    ' sets the same hint before the shadow is drawn.
                    If g_strText(16) = "1" Then
                        objGraphics.TextRenderingHint = TextRenderingHint.AntiAlias
                    End If

                    objGraphics.DrawString(strText, objFont, sbTextBrush, MarX, MarY)
                    sbTextBrush.Dispose()
                    objFont.Dispose()
                End If

            End If
            objGraphics.Dispose()


            ' intFlg 0 treats strSavePath as a path without an extension, adds the extension for
            ' intKind and returns the resulting name in strFileName. intFlg 1 treats strSavePath
            ' as a folder prefix and appends strFileName.
            If intFlg = 0 Then
                strSavePath = strSavePath & StrKindExtension(intKind)

                strFileName = Path.GetFileName(strSavePath)
            Else
                strSavePath = strSavePath & strFileName
            End If


            ' intKind 1 saves through the JPEG encoder and parameters, which the intMethod 8
            ' lookup may have filled in. Kinds 0, 2 and 3 use the built-in formats, and any other
            ' value writes TIFF.
            Select Case intKind
                Case 0 '"Bmp"
                    After_Img.Save(strSavePath, System.Drawing.Imaging.ImageFormat.Bmp)
                Case 1 '"Jpeg"
                    After_Img.Save(strSavePath, encInfo, encParams)
                Case 2 '"Gif"
                    After_Img.Save(strSavePath, System.Drawing.Imaging.ImageFormat.Gif)
                Case 3 '"Png"
                    ' Transparent PNG output gets MakeTransparent once more, on the finished
                    ' canvas, before it is saved.
                    If blnTransparent Then After_Img.MakeTransparent()
                    After_Img.Save(strSavePath, System.Drawing.Imaging.ImageFormat.Png)
                Case Else '"Tiff"
                    After_Img.Save(strSavePath, System.Drawing.Imaging.ImageFormat.Tiff)
            End Select

            System.IO.File.SetCreationTime(strSavePath, dtWritingTime)
            System.IO.File.SetLastWriteTime(strSavePath, DateTime.Now)
            System.IO.File.SetLastAccessTime(strSavePath, DateTime.Now)

            ' An "HTML" run hands the drawn size back to the caller through intSize.
            If strKind = "HTML" Then
                intSize(0) = intResizeTw
                intSize(1) = intResizeTh
            End If

            strMsg = ""
        Catch ex As Exception
            strMsg = ex.Message
        Finally
            ' Cleanup runs on success and on failure. The images are disposed before the temporary
            ' PNGs in the working directory are deleted, because a bitmap opened from a file keeps
            ' that file open.
            Try
                If Not FS Is Nothing Then FS.Close()
            Catch : End Try
            Try
                If Not objImg Is Nothing Then objImg.Dispose()
            Catch : End Try
            Try
                If Not objGr_wm Is Nothing Then objGr_wm.Dispose()
            Catch : End Try
            Try
                If Not After_Img Is Nothing Then After_Img.Dispose()
            Catch : End Try
            Try
                If Not Before_Img Is Nothing Then Before_Img.Dispose()
            Catch : End Try
            Try
                If System.IO.File.Exists("tmpx.png") Then System.IO.File.Delete("tmpx.png")
            Catch : End Try
            Try
                If System.IO.File.Exists("tmp.png") Then System.IO.File.Delete("tmp.png")
            Catch : End Try
            Try
                If System.IO.File.Exists("tmp2.png") Then System.IO.File.Delete("tmp2.png")
            Catch : End Try
            Try
                If System.IO.File.Exists("tmp3.png") Then System.IO.File.Delete("tmp3.png")
            Catch : End Try
        End Try
        Return strMsg
    End Function

    ''' <summary>
    ''' Converts one image through StrImgSave, with the tmp folder under g_strDataPath in place. With
    ''' g_blnWebp set, a saved JPEG is also written as a .webp file beside it. Returns "" or the error text.
    ''' </summary>
    Public Function MakeImg(ByVal strKind As String, ByVal intFlg As Integer, ByVal intNum As Integer, ByVal strFilePath As String, ByVal encInfo As ImageCodecInfo, ByVal encParams As EncoderParameters, ByVal objMyBrush As SolidBrush, ByVal intMethod As Integer, ByVal intType As Integer, ByVal intKind As Integer, ByVal strAngle As String, ByRef strFileName As String, ByRef strSavePath As String, ByRef intSize() As Integer, ByVal intCaseSmall As Integer, ByVal intCaseBig As Integer, ByVal intDPI As Integer, ByVal intPoint0 As Integer, ByVal intPoint1 As Integer, ByVal intPoint2 As Integer, ByVal intPoint3 As Integer, ByVal intPoint4 As Integer, ByVal blnTransparent As Boolean, ByVal strOption As String) As String
        ' The tmp folder receives the intMethod 8 JPEG copies made with intFlg 1, as well as the
        ' CMYK conversions.
        Try
            If Directory.Exists(g_strDataPath & "tmp") = False Then
                Directory.CreateDirectory(g_strDataPath & "tmp")
            End If
            ' StrImgSave switches the text and the image on for an item of g_strInsertData. They are
            ' put back afterwards, so that each item gets only its own.
            Dim strWriteCom As String = g_strWriteCom, strText As String = g_strText(0)
            Dim strWriteImg As String = g_strWriteImg, strImg As String = g_strImg(0)
            ' A CMYK source is converted to RGB in the tmp folder first.
            If CMYKCheck(strFilePath) Then
                ' The converted copy is named after the source without an extension. If
                ' CMYKConvert returns anything but "", the original path is kept.
                Dim strTmp As String = g_strDataPath & "tmp\" & Path.GetFileNameWithoutExtension(strFilePath)
                If CMYKConvert(strFilePath, strTmp) = "" Then strFilePath = strTmp
            End If
            ' StrImgSave catches its own exceptions and returns their message, so the restore
            ' below runs once it returns.
            Dim strMsg As String = StrImgSave(strKind, strFilePath, intMethod, intType, intSize, intKind, strFileName, strAngle, encInfo, encParams, objMyBrush, intFlg, strSavePath, intNum, intCaseSmall, intCaseBig, intDPI, intPoint0, intPoint1, intPoint2, intPoint3, intPoint4, blnTransparent)
            g_strWriteCom = strWriteCom : g_strText(0) = strText
            g_strWriteImg = strWriteImg : g_strImg(0) = strImg
            ' The WebP copy is made from the file just written, and only after a successful JPEG
            ' save with intFlg 1. If this step fails, its error is returned as the message, even
            ' though the JPEG exists.
            If strMsg = "" And intFlg = 1 And intKind = 1 And g_blnWebp Then
                Using objWebp As SixLabors.ImageSharp.Image = SixLabors.ImageSharp.Image.Load(strSavePath)
                    SixLabors.ImageSharp.ImageExtensions.SaveAsWebp(objWebp, Path.ChangeExtension(strSavePath, ".webp"))
                End Using
            End If
            Return strMsg
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>Draws a copy of objBmp, as libgdiplus can abort when it rotates a bitmap that has just been drawn.</summary>
    Private Sub DrawCopy(ByVal objGraphics As Graphics, ByVal objBmp As Bitmap, ByVal intX As Integer, ByVal intY As Integer, ByVal intW As Integer, ByVal intH As Integer)
        ' The clone is disposed as soon as it is drawn, so the caller's bitmap is only rotated
        ' afterwards and is never drawn here.
        Using objCopy As Bitmap = CType(objBmp.Clone(), Bitmap)
            objGraphics.DrawImage(objCopy, intX, intY, intW, intH)
        End Using
    End Sub

    ''' <summary>
    ''' Finds the margin of the colour strColor ("R:G:B") on each side whose start position is above 0.
    ''' From that position the scan moves inward past the rows or columns whose pixels all lie within
    ''' intTolerance of the colour. Returns top, bottom, left and right amounts, each less intBuffer and
    ''' never negative.
    ''' </summary>
    Public Function GetDrawPosition(ByVal objBmp As Bitmap, ByVal strColor As String, ByVal intTop As Integer, ByVal intBottom As Integer, ByVal intLeft As Integer, ByVal intRight As Integer, ByVal intBuffer As Integer, ByVal intTolerance As Integer) As Integer()
        ' strColor must hold at least three colon-separated integers. No alpha is given, so the
        ' colour is opaque.
        Dim strRGB() As String = Split(strColor, ":")
        Dim objColor As Color = Color.FromArgb(CInt(strRGB(0)), CInt(strRGB(1)), CInt(strRGB(2)))
        Dim intW As Integer = objBmp.Width
        Dim intH As Integer = objBmp.Height
        Dim intPos() As Integer = {0, 0, 0, 0}
        ' Each scan stops before the opposite side's margin, so at least one row and column stay.
        If intTop > 0 Then intPos(0) = IntScanMargin(objBmp, objColor, intTolerance, intTop - 1, intH - 1, False, False)
        ' The bottom limit leaves out the rows already cut at the top: with 100 rows and 30 cut at
        ' the top, at most 69 can be cut at the bottom.
        If intBottom > 0 Then intPos(1) = IntScanMargin(objBmp, objColor, intTolerance, intBottom - 1, intH - 1 - intPos(0), False, True)
        If intLeft > 0 Then intPos(2) = IntScanMargin(objBmp, objColor, intTolerance, intLeft - 1, intW - 1, True, False)
        If intRight > 0 Then intPos(3) = IntScanMargin(objBmp, objColor, intTolerance, intRight - 1, intW - 1 - intPos(2), True, True)
        ' The buffer gives back part of each margin: a 12-pixel margin with a buffer of 5 becomes
        ' 7, and a 3-pixel margin becomes 0.
        For i As Integer = 0 To 3
            intPos(i) = Math.Max(intPos(i) - intBuffer, 0)
        Next
        Return intPos
    End Function

    ''' <summary>Counts the lines from the edge to the first line, at or after intStart, that is not all margin; 0 when the start line is not margin.</summary>
    Private Function IntScanMargin(ByVal objBmp As Bitmap, ByVal objColor As Color, ByVal intTolerance As Integer, ByVal intStart As Integer, ByVal intLimit As Integer, ByVal blnColumn As Boolean, ByVal blnFromEnd As Boolean) As Integer
        ' intLength is the number of pixels along one line and intEdge is the last line index, so
        ' a column runs over the height and a row runs over the width.
        Dim intLength As Integer = If(blnColumn, objBmp.Height, objBmp.Width)
        Dim intEdge As Integer = If(blnColumn, objBmp.Width, objBmp.Height) - 1
        Dim intLine As Integer = intStart
        Do While intLine < intLimit
            Dim intIndex As Integer = If(blnFromEnd, intEdge - intLine, intLine)
            For j As Integer = 0 To intLength - 1
                Dim objPixel As Color = If(blnColumn, objBmp.GetPixel(intIndex, j), objBmp.GetPixel(j, intIndex))
                ' A pixel belongs to the margin when each of R, G and B lies within intTolerance
                ' of the colour; alpha is ignored.
                If Math.Abs(CInt(objPixel.R) - objColor.R) > intTolerance Or Math.Abs(CInt(objPixel.G) - objColor.G) > intTolerance Or Math.Abs(CInt(objPixel.B) - objColor.B) > intTolerance Then
                    Return If(intLine > intStart, intLine, 0)
                End If
            Next
            intLine += 1
        Loop
        ' Reaching intLimit returns intLimit. When intStart is not below intLimit, the loop never
        ' runs and the result is 0.
        Return If(intLine > intStart, intLine, 0)
    End Function
End Module
