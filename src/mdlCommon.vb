Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text
Imports System.Windows.Media.Imaging
Imports System.Windows.Media

''' <summary>
''' Helpers for an image-listing form: they read image files for format, size and orientation,
''' convert CMYK images to RGB, build letterboxed thumbnails and fill the selection list, and also
''' parse settings, format and parse byte sizes, check file names, check a license key and encrypt
''' and decrypt strings. GetImageFormat returns an angle code "1", "2" or "3", and SetlvwSelectFile
''' turns the same codes into 90, 180 and 270 degree rotations before it calls CreateThumbnail.
''' EncryptString and DecryptString both build their DES key and IV through ResizeBytesArray from
''' one fixed string, so a change to that derivation leaves earlier ciphertext unreadable.
''' StrChkNGFileName and CheckFileName test the same eleven characters and must stay in step.
''' </summary>
Module mdlCommon


    ''' <summary>イメージファイルの形式を取得します</summary>
    Public Function GetImageFormat(ByVal strPath As String, ByRef intW As Integer, ByRef intH As Integer, Optional ByRef strAngle As String = "0") As String

        Dim imgWk As Image = Nothing

        ' The angle is reset first, so any return leaves "0" unless an Orientation tag of 3, 6 or
        ' 8 is found.
        strAngle = "0"
        Try

            'ファイルを開く
            ' Read by path: an image read from a stream gives no property items under libgdiplus.
            imgWk = System.Drawing.Image.FromFile(strPath)

            '画像の横サイズを取得
            intW = imgWk.Width
            '画像の縦サイズを取得
            intH = imgWk.Height

            ' ExifのPropertyIDを確認
            For Each pi As PropertyItem In imgWk.PropertyItems

                ' Only the first byte of the Orientation value is read. Values 3, 6 and 8 map to
                ' the angle codes "2", "1" and "3" that SetlvwSelectFile rotates by, and any other
                ' value leaves "0".
                If pi.Id = 274 Then 'Orientation

                    Select Case pi.Value(0)
                        Case 3 '180度回転
                            strAngle = "2"
                            Exit For
                        Case 6 '時計回りで90度回転
                            strAngle = "1"
                            Exit For
                        Case 8 '時計回りで270度回転
                            strAngle = "3"
                            Exit For
                    End Select

                End If

            Next pi

            ' RawFormat is read before the Finally block disposes the image. A format outside this
            ' list, and any load failure, gives "", and the caller treats "" as not an image.
            If imgWk.RawFormat.Equals(ImageFormat.Bmp) Then
                Return "BMP"
            ElseIf imgWk.RawFormat.Equals(ImageFormat.Gif) Then
                Return "GIF"
            ElseIf imgWk.RawFormat.Equals(ImageFormat.Jpeg) Then
                Return "JPEG"
            ElseIf imgWk.RawFormat.Equals(ImageFormat.Png) Then
                Return "PNG"
            ElseIf imgWk.RawFormat.Equals(ImageFormat.Exif) Then
                Return "EXIF"
            ElseIf imgWk.RawFormat.Equals(ImageFormat.Tiff) Then
                Return "TIFF"
            ElseIf imgWk.RawFormat.Equals(ImageFormat.Icon) Then
                Return "ICON"
            ElseIf imgWk.RawFormat.Equals(ImageFormat.Emf) Then
                Return "EMF"
            ElseIf imgWk.RawFormat.Equals(ImageFormat.Wmf) Then
                Return "WMF"
            ElseIf imgWk.RawFormat.Equals(ImageFormat.MemoryBmp) Then
                Return "MemoryBmp"
            Else
                Return ""
            End If

        Catch ex As Exception
            Return ""
        Finally
            ' If FromFile threw, imgWk is still Nothing, and this inner Try absorbs the failed
            ' Dispose so the outer Return "" still takes effect.
            Try
                'オブジェクトの解放
                imgWk.Dispose()
            Catch ex As Exception
                'ｷｬｯﾁ処理なし
            End Try
        End Try

    End Function

    ''' <summary>ファイルがCMYK形式かを判定します</summary>
    Public Function CMYKCheck(ByVal src As String) As Boolean
        Dim objImage As FileStream = Nothing
        Try
            objImage = New FileStream(src, FileMode.Open, FileAccess.Read)
            ' PreservePixelFormat keeps the decoded frame in its stored pixel format, so a CMYK
            ' file reports Cmyk32 here instead of a converted format.
            Dim decoder As BitmapDecoder = BitmapDecoder.Create(objImage, BitmapCreateOptions.PreservePixelFormat, BitmapCacheOption.Default)
            Dim frame As BitmapFrame = decoder.Frames(0)
            ' Only the first frame is tested. A file that cannot be opened or decoded counts as
            ' not CMYK.
            If frame.Format = PixelFormats.Cmyk32 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        Finally
            ' If the FileStream constructor threw, objImage is Nothing and the failed Close is
            ' absorbed here.
            Try
                'オブジェクトの解放
                objImage.Close()
                objImage = Nothing
            Catch ex As Exception
                'ｷｬｯﾁ処理なし
            End Try
        End Try
    End Function

    ''' <summary>画像をRGBへ変換します</summary>
    ''' <returns>エラーメッセージ（正常時は空文字）</returns>
    Public Function CMYKConvert(ByVal src As String, ByVal dest As String) As String

        Dim stream As FileStream = Nothing
        Dim newStream As MemoryStream = Nothing
        Dim bmp As Bitmap = Nothing

        ' The result is an error text instead of an exception, so an empty string is the only
        ' success signal the caller gets.
        Try
            stream = New FileStream(src, FileMode.Open, FileAccess.Read)

            'デコーダー
            Dim bmpFrame As BitmapFrame = BitmapFrame.Create(stream)
            ' CMYKのプロファイルを取得
            Dim bmpContexts As ColorContext = bmpFrame.ColorContexts(0)

            'BGRAのプロファイルを作成(PixelFormats.Bgr32)
            Dim BGRAContexts As New ColorContext(PixelFormats.Bgra32)

            'プロファイル変換
            Dim newBmp As New ColorConvertedBitmap(bmpFrame, bmpContexts, BGRAContexts, PixelFormats.Bgr32)

            'エンコーダーとファイル作成
            newStream = New MemoryStream
            ' The converted Bgr32 pixels are JPEG-encoded into memory and then reloaded as a
            ' System.Drawing Bitmap, which is what writes the file at dest.
            Dim jcb As BitmapEncoder = New JpegBitmapEncoder
            jcb.Frames.Add(BitmapFrame.Create(newBmp))

            jcb.Save(newStream)

            ''上書き保存
            bmp = New Bitmap(newStream)

            ' newStream must stay open until this Save, because the Bitmap was loaded from it. It
            ' is closed only in the Finally block.
            bmp.Save(dest)

            Return ""

        Catch ex As Exception
            ' Any failure, from a missing profile to a write error on dest, returns its message,
            ' and dest may then be left unwritten.
            Return ex.Message
        Finally
            ' Each release has its own Try, so an object still Nothing after an early failure does
            ' not stop the others from being released.
            Try
                'オブジェクトの解放
                stream.Close()
                stream = Nothing
            Catch ex As Exception
                'ｷｬｯﾁ処理なし
            End Try
            Try
                'オブジェクトの解放
                newStream.Close()
                newStream = Nothing
            Catch ex As Exception
                'ｷｬｯﾁ処理なし
            End Try
            Try
                'オブジェクトの解放
                bmp.Dispose()
                bmp = Nothing
            Catch ex As Exception
                'ｷｬｯﾁ処理なし
            End Try
        End Try

    End Function
    ''' <summary>サムネイル作成</summary>
    Public Function CreateThumbnail(ByVal image As Image, ByVal w As Integer, ByVal h As Integer) As Image

        ' The caller owns the returned bitmap and disposes it. The source image is only drawn from
        ' and stays the caller's.
        Dim resizeImage As New Bitmap(w, h)
        Dim gr As Graphics = Graphics.FromImage(resizeImage)

        '背景を白色で塗る
        gr.FillRectangle(Brushes.White, 0, 0, w, h)

        '最大の長方形を指定する
        Dim widthRate As Double = w / image.Width
        Dim heightRate As Double = h / image.Height
        ' The smaller ratio keeps the aspect ratio inside the box, and images smaller than the box
        ' are scaled up. For example, a 400x200 image in a 100x100 box gives rates 0.25 and 0.5,
        ' so rate is 0.25.
        Dim rate As Double = Math.Min(widthRate, heightRate)

        '描画サイズを計算する
        Dim drawWidth As Integer = CType(Math.Floor(image.Width * rate), Integer)
        ' Continuing the example, the draw size is 100x50, placed at (0, 25), which leaves white
        ' bands of 25 pixels above and below.
        Dim drawHeight As Integer = CType(Math.Floor(image.Height * rate), Integer)

        '画像を中心に描画する
        gr.DrawImage(image, (w - drawWidth) \ 2, (h - drawHeight) \ 2, drawWidth, drawHeight)

        'リソースを解放する
        gr.Dispose()

        Return resizeImage

    End Function

    ''' <summary>背景色の設定値（"R,G,B" または "White" などの色名）から色を返します</summary>
    Public Function ColorFromSetting(ByVal strColor As String) As System.Drawing.Color
        Dim strList() As String = Split(strColor, ",")
        ' Exactly three comma-separated parts are read as red, green and blue, so "255,128,0"
        ' gives an opaque orange. A non-numeric part, or a value outside 0 to 255, throws to the
        ' caller.
        If UBound(strList) = 2 Then Return System.Drawing.Color.FromArgb(Integer.Parse(strList(0)), Integer.Parse(strList(1)), Integer.Parse(strList(2)))
        ' Any other text, including a two-part value such as "1,2", goes to FromHtml, which
        ' accepts colour names such as "White" and "#RRGGBB" forms.
        Return System.Drawing.ColorTranslator.FromHtml(strColor)
    End Function

    ''' <summary>アイコンからカーソルを作成します</summary>
    ''' <remarks>Mono takes no icon handle for a cursor, so the cursor is read from the icon's data.</remarks>
    Public Function CursorFromIcon(ByVal objIcon As Icon) As Cursor
        Dim msIcon As New MemoryStream
        objIcon.Save(msIcon)
        ' Save leaves the stream at its end, so the position is rewound or the Cursor constructor
        ' would read nothing.
        msIcon.Position = 0
        Return New Cursor(msIcon)
    End Function

    ''' <summary>単位を変換する</summary>
    Public Function StrGetFormatByteSize(ByVal lngSize As Long) As String
        ' The 64-character null-filled buffer and its length are passed to StrFormatByteSize64A,
        ' which writes the formatted size into it. The nulls left after its text are trimmed off
        ' on return.
        Dim strWk As String = New String(vbNullChar, 64)
        StrFormatByteSize64A(lngSize, strWk, strWk.Length)
        Return strWk.TrimEnd(vbNullChar)
    End Function

    ''' <summary>サイズ変換</summary>
    Public Function LngChangSize(ByVal strSize As String) As Long
        ' This reverses the formatted sizes shown in the list. The unit is found by suffix, spaces
        ' are removed, and the number is scaled by powers of 1024.
        If Microsoft.VisualBasic.Right(strSize, 3) = "バイト" Then
            Return Math.Floor(Double.Parse(Replace(Replace(strSize, " ", ""), "バイト", "")))
        ElseIf Microsoft.VisualBasic.Right(strSize, 2) = "KB" Then
            Return Math.Floor(Double.Parse(Replace(Replace(strSize, " ", ""), "KB", "")) * 1024.0)
        ElseIf Microsoft.VisualBasic.Right(strSize, 2) = "MB" Then
            ' For example, "1.5 MB" becomes "1.5", and 1.5 * 2^20 gives 1572864.
            Return Math.Floor(Double.Parse(Replace(Replace(strSize, " ", ""), "MB", "")) * 2 ^ 20)
        ElseIf Microsoft.VisualBasic.Right(strSize, 2) = "GB" Then
            Return Math.Floor(Double.Parse(Replace(Replace(strSize, " ", ""), "GB", "")) * 2 ^ 30)
        Else
            ' An unknown suffix gives 0. A known suffix with a non-numeric number throws from
            ' Double.Parse.
            Return 0
        End If
    End Function

    ''' <summary> イメージファイルがEXIF系の場合はEXIF情報を取得</summary>
    Public Function StrExifName(ByVal strPath As String) As String

        ' An empty path returns "" before the Bitmap constructor can throw on it.
        If strPath.Length <= 0 Then
            Return ""
        End If

        Dim idx As Integer
        Dim ids() As Integer
        ' The bitmap is disposed on every way out: no date tag, a short one, or the date.
        Using btm As Bitmap = New Bitmap(strPath)
            '全てのプロパティIDを取得
            ids = btm.PropertyIdList

            'プロパティID:デジカメで撮影した日を取得
            idx = Array.IndexOf(ids, 36867)
            If idx = -1 Then
                Return ""
            End If

            ' PropertyIdList and PropertyItems are in the same order, so the index found in the ID
            ' list picks the matching item.
            Dim pi As PropertyItem = btm.PropertyItems(idx)
            ' EXIF date-time values take the 19-character form "YYYY:MM:DD HH:MM:SS". The
            ' terminating null and anything after it are dropped.
            Return System.Text.Encoding.ASCII.GetString(pi.Value, 0, 19)
        End Using
    End Function

    ''' <summary>一覧表示を設定します</summary>
    ''' <param name="strPath">ファイルのフルパス</param>
    ''' <param name="strAngle">ファイルの回転角度</param>
    ''' <param name="strName">ファイル名</param>
    ''' <param name="strWidth">画像の横サイズ</param>
    ''' <param name="strHeight">画像の縦サイズ</param>
    ''' <param name="strType">画像タイプ</param>
    Public Sub SetlvwSelectFile(ByVal strPath As String, ByVal strAngle As String, ByVal strName As String, ByVal strWidth As String, ByVal strHeight As String, ByVal strType As String, ByVal intIndex As Integer)

        Dim intW As Integer = 0
        Dim intH As Integer = 0
        Dim fs As FileStream = Nothing
        Dim img As Image = Nothing
        Dim img2 As Image = Nothing
        Dim isImage As Boolean = False
        ' A width or height from the caller marks the file as already known to be an image, so the
        ' format probe below is skipped.
        If strWidth <> "" Then
            intW = Integer.Parse(strWidth)
            isImage = True
        End If
        If strHeight <> "" Then
            intH = Integer.Parse(strHeight)
            isImage = True
        End If

        Try
            With FclsMain
                If IO.File.Exists(strPath) Then

                    If isImage = False Then
                        ' No angle argument is passed, so the orientation that GetImageFormat
                        ' reads is discarded here. The strAngle from the caller is the one used
                        ' for display.
                        strType = GetImageFormat(strPath, intW, intH)
                        Select Case strType
                            ' Only these five formats are listed. Files found as EXIF, ICON, EMF,
                            ' WMF or MemoryBmp are left out without any message.
                            Case "BMP", "JPEG", "GIF", "PNG", "TIFF"
                                isImage = True
                            Case Else
                                isImage = False
                        End Select
                    End If

                    If isImage Then
                        'ファイル情報を表示
                        Dim fiSelectFile As New IO.FileInfo(strPath)

                        ' A dimension of 0, as when the caller passed none and the probe did not
                        ' run, is shown as "-".
                        Dim strW As String = "-"
                        If intW > 0 Then
                            strW = intW.ToString
                        End If
                        Dim strH As String = "-"
                        If intH > 0 Then
                            strH = intH.ToString
                        End If

                        ' An intIndex of -1 appends a new row. Any other value rewrites the
                        ' existing row at that index, which must already exist.
                        If intIndex = -1 Then
                            ' g_intFileFlg = -1 selects the thumbnail view. Any other value fills
                            ' the detail columns instead.
                            If mdlMain.g_intFileFlg = -1 Then
                                ' The stream stays open until the thumbnail is built, because an
                                ' image loaded from a stream reads from it while it is in use.
                                fs = System.IO.File.OpenRead(strPath)

                                'カレントディレクトリにあるファイルをFileStreamで開く
                                img = Image.FromStream(fs, False, False)
                                '画像を回転する
                                Select Case strAngle
                                    '時計回りに90度回転
                                    Case "1"
                                        img.RotateFlip(RotateFlipType.Rotate90FlipNone)
                                        '180度回転
                                    Case "2"
                                        img.RotateFlip(RotateFlipType.Rotate180FlipNone)
                                        '時計回りに270度回転
                                    Case "3"
                                        img.RotateFlip(RotateFlipType.Rotate270FlipNone)

                                End Select
                                ' The thumbnail is a square of g_intThumSize pixels, built after
                                ' rotation so that its letterboxing matches the turned image.
                                img2 = mdlCommon.CreateThumbnail(img, mdlMain.g_intThumSize, mdlMain.g_intThumSize)
                                .iltSelectThum.Images.Add(img2)
                                ' The new image is the last one in iltSelectThum, so its index is
                                ' the image list count minus one.
                                Dim intSelect As Integer = .iltSelectThum.Images.Count - 1
                                .lvwSelectFile.Items.Add(strName, intSelect)
                                img.Dispose()
                                fs.Close()
                                img2.Dispose()
                                ' DoEvents lets the form repaint between files while a long list
                                ' is loading.
                                Application.DoEvents()
                            Else
                                ' The column order is name, width, height, formatted size, type,
                                ' creation time, full path and angle. Row updates below write the
                                ' same order into SubItems 0 to 7.
                                .lvwSelectFile.Items.Add(New ListViewItem(New String() {strName, strW, strH,
                                    StrGetFormatByteSize(fiSelectFile.Length), strType, fiSelectFile.CreationTime.ToString, strPath, strAngle}))
                            End If
                        Else
                            If mdlMain.g_intFileFlg = -1 Then
                                fs = System.IO.File.OpenRead(strPath)

                                'カレントディレクトリにあるファイルをFileStreamで開く
                                img = Image.FromStream(fs, False, False)
                                '画像を回転する
                                Select Case strAngle
                                    '時計回りに90度回転
                                    Case "1"
                                        img.RotateFlip(RotateFlipType.Rotate90FlipNone)
                                        '180度回転
                                    Case "2"
                                        img.RotateFlip(RotateFlipType.Rotate180FlipNone)
                                        '時計回りに270度回転
                                    Case "3"
                                        img.RotateFlip(RotateFlipType.Rotate270FlipNone)

                                End Select

                                img2 = mdlCommon.CreateThumbnail(img, mdlMain.g_intThumSize, mdlMain.g_intThumSize)
                                .iltSelectThum.Images.Add(img2)
                                Dim intSelect As Integer = .iltSelectThum.Images.Count - 1
                                ' In thumbnail mode an existing row gets a new image appended to
                                ' the list and is pointed at it.
                                .lvwSelectFile.Items(intIndex).Text = strName
                                .lvwSelectFile.Items(intIndex).ImageIndex = intSelect
                                img.Dispose()
                                fs.Close()
                                img2.Dispose()
                                Application.DoEvents()
                            Else
                                ' The row must already have eight subitems. A shorter row throws
                                ' ArgumentOutOfRangeException, which is reported by the message
                                ' box below.
                                .lvwSelectFile.Items(intIndex).SubItems(0).Text = strName
                                .lvwSelectFile.Items(intIndex).SubItems(1).Text = strW
                                .lvwSelectFile.Items(intIndex).SubItems(2).Text = strH
                                .lvwSelectFile.Items(intIndex).SubItems(3).Text = StrGetFormatByteSize(fiSelectFile.Length)
                                .lvwSelectFile.Items(intIndex).SubItems(4).Text = strType
                                .lvwSelectFile.Items(intIndex).SubItems(5).Text = fiSelectFile.CreationTime.ToString
                                .lvwSelectFile.Items(intIndex).SubItems(6).Text = strPath
                                .lvwSelectFile.Items(intIndex).SubItems(7).Text = strAngle
                            End If
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            ' Every failure in this method, including a bad width or height string, is reported to
            ' the user rather than thrown to the caller.
            MsgBox("一覧表示でエラーが発生しました。" & vbCrLf & "エラー内容：" & ex.Message, MsgBoxStyle.Critical, "一覧表示")
        Finally
            ' These releases repeat the ones in the normal path, so the objects are still released
            ' when an exception cuts that path short.
            Try
                If img IsNot Nothing Then
                    img.Dispose()
                End If
            Catch ex As Exception
                ''
            End Try
            Try
                If fs IsNot Nothing Then
                    fs.Close()
                End If
            Catch ex As Exception
                ''
            End Try
            Try
                If img2 IsNot Nothing Then
                    img2.Dispose()
                End If
            Catch ex As Exception
                ''
            End Try
        End Try
    End Sub

    ''' <summary>ファイル名に含まれる使用禁止文字を取得します</summary>
    ''' <param name="strFileName">ファイル名</param>
    Public Function StrChkNGFileName(ByVal strFileName As String) As String
        Dim strReturn As String = ""
        ' Each forbidden character found is appended with a leading space, in this fixed order.
        ' For example, "a:b?" gives " : ?".
        If InStr(strFileName, "\") > 0 Then
            strReturn = strReturn & " \"
        End If
        If InStr(strFileName, "/") > 0 Then
            strReturn = strReturn & " /"
        End If
        If InStr(strFileName, ":") > 0 Then
            strReturn = strReturn & " :"
        End If
        If InStr(strFileName, ",") > 0 Then
            strReturn = strReturn & " ,"
        End If
        If InStr(strFileName, ";") > 0 Then
            strReturn = strReturn & " ;"
        End If
        If InStr(strFileName, "*") > 0 Then
            strReturn = strReturn & " *"
        End If
        If InStr(strFileName, "?") > 0 Then
            strReturn = strReturn & " ?"
        End If
        If InStr(strFileName, """") > 0 Then
            strReturn = strReturn & " """
        End If
        If InStr(strFileName, "<") > 0 Then
            strReturn = strReturn & " <"
        End If
        If InStr(strFileName, ">") > 0 Then
            strReturn = strReturn & " >"
        End If
        If InStr(strFileName, "|") > 0 Then
            strReturn = strReturn & " |"
        End If
        ' An empty result means the name is acceptable.
        If strReturn = "" Then
            Return ""
        Else
            ' The offending characters come first, then a blank line and the full forbidden list,
            ' ready to be shown as one message.
            strReturn = strReturn & vbCrLf & vbCrLf & "以下の文字は使用できません。" & vbCrLf
            strReturn = strReturn & " \ / : , ; * ? "" < > | "
            Return strReturn
        End If
    End Function

    ''' <summary>
    ''' Finds the installed GDI+ encoder for a MIME type such as "image/jpeg".
    ''' </summary>
    Public Function GetEncoderInfo(ByVal mimeType As String) As ImageCodecInfo

        Dim theInfoList() As ImageCodecInfo

        Dim theInfo As ImageCodecInfo

        theInfoList = ImageCodecInfo.GetImageEncoders()

        For Each theInfo In theInfoList

            ' The first encoder whose MimeType equals the argument is returned.
            If theInfo.MimeType = mimeType Then

                Return theInfo

            End If

        Next theInfo

        ' An unmatched type gives Nothing, so the caller must check before passing the result to
        ' Save.
        Return Nothing

    End Function

    ''' <summary>ライセンスキー比較</summary>
    Public Function ABCXYZ(ByVal strLen1 As String, ByVal strLen2 As String) As Boolean

        ' One fixed name and key pair is accepted before any calculation.
        If strLen1 = "<MASTER_LICENSE_NAME>" And strLen2 = "<MASTER_LICENSE_KEY>" Then
            Return True
        End If

        Dim k() As String
        ' The letter table gives A to Z the values 0 to 25 and a to z the values 26 to 51. Any
        ' other character in the name adds nothing.
        ReDim k(51)
        k(0) = "A"
        k(1) = "B"
        k(2) = "C"
        k(3) = "D"
        k(4) = "E"
        k(5) = "F"
        k(6) = "G"
        k(7) = "H"
        k(8) = "I"
        k(9) = "J"
        k(10) = "K"
        k(11) = "L"
        k(12) = "M"
        k(13) = "N"
        k(14) = "O"
        k(15) = "P"
        k(16) = "Q"
        k(17) = "R"
        k(18) = "S"
        k(19) = "T"
        k(20) = "U"
        k(21) = "V"
        k(22) = "W"
        k(23) = "X"
        k(24) = "Y"
        k(25) = "Z"
        k(26) = "a"
        k(27) = "b"
        k(28) = "c"
        k(29) = "d"
        k(30) = "e"
        k(31) = "f"
        k(32) = "g"
        k(33) = "h"
        k(34) = "i"
        k(35) = "j"
        k(36) = "k"
        k(37) = "l"
        k(38) = "m"
        k(39) = "n"
        k(40) = "o"
        k(41) = "p"
        k(42) = "q"
        k(43) = "r"
        k(44) = "s"
        k(45) = "t"
        k(46) = "u"
        k(47) = "v"
        k(48) = "w"
        k(49) = "x"
        k(50) = "y"
        k(51) = "z"

        Try

            Dim strWk As String = ""
            Dim ikaSum As Integer = 0

            Dim getz As String
            Dim intLen1 As Integer = strLen1.Length

            ' Each letter of the name adds its table value. For example, "D" adds 3.
            For i As Integer = 1 To intLen1
                strWk = Mid(strLen1, i, 1)
                For j As Integer = 0 To UBound(k)
                    If k(j) = strWk Then
                        ikaSum = ikaSum + j
                        Exit For
                    End If
                Next j
            Next i

            ' The total is reduced by repeated digit sums until one digit remains. For example, 55
            ' gives 10, and 10 gives 1.
            getz = ikaSum.ToString()
            Dim intLen As Integer = getz.Length
            Do While intLen > 1
                ikaSum = Integer.Parse(Left(getz, 1))
                For i As Integer = 2 To intLen
                    ikaSum = ikaSum + Integer.Parse(Mid(getz, i, 1))
                Next i
                getz = ikaSum.ToString()
                intLen = getz.Length
            Loop

            ' Only a final digit of 3, 5 or 7 can pass. A name that sums to 0 leaves ikaSum at 0
            ' and fails here.
            If ikaSum <> 3 And ikaSum <> 5 And ikaSum <> 7 Then
                Return False
            End If

            Dim Sum As Integer = 0

            Dim intLen2 As Integer = strLen2.Length
            For i As Integer = 1 To intLen2
                ' Every character of the key must be a digit. Any other character makes
                ' Integer.Parse throw, and the Catch returns False.
                Sum = Sum + Integer.Parse(Mid(strLen2, i, 1))
            Next i

            ' The key passes when its digit sum divides evenly by the name's digit. For example,
            ' name "D" gives 3, and key "12" sums to 3, so the check returns True.
            If Sum Mod ikaSum = 0 Then
                ABCXYZ = True
            Else
                ABCXYZ = False
            End If

        Catch
            ' Any failure, including a Nothing argument, counts as an invalid key.
            ABCXYZ = False
        End Try
    End Function

    ''' <summary>文字列を暗号化する</summary>
    ''' <param name="str">暗号化する文字列</param>
    ''' <returns>暗号化された文字列</returns>
    Public Function EncryptString(ByVal str As String) As String
        Dim p As String = "<ENCRYPTION_KEY>"
        Dim enctext As String = ""
        Try
            '文字列をバイト型配列に変換
            Dim bytesEnc As Byte() =
                System.Text.Encoding.UTF8.GetBytes(str)

            'DESCryptoServiceProviderオブジェクトの作成
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            '共有鍵を設定
            Dim bytesKey As Byte() = System.Text.Encoding.UTF8.GetBytes(p)
            '鍵と初期化ベクトルのサイズは、DESCryptoServiceProviderとTripleDESCryptoServiceProvider固定
            '必要な場合は、Key.Lengthプロパティで
            'TripleDESCryptoServiceProviderを使うこともできる
            des.Key = ResizeBytesArray(bytesKey, des.Key.Length)
            ' The IV is taken from the same key bytes, folded to the DES block size of 8 bytes.
            ' DecryptString must derive both the key and the IV in exactly this way.
            des.IV = ResizeBytesArray(bytesKey, des.IV.Length)

            'メモリストリームを作成
            Dim ms As New System.IO.MemoryStream()
            '暗号化するためのCryptoStreamオブジェクトを作成
            Dim enc As System.Security.Cryptography.ICryptoTransform =
                des.CreateEncryptor()
            ' The default CBC mode and PKCS7 padding of the provider apply, since neither is set.
            Dim cs As New System.Security.Cryptography.CryptoStream(
                ms, enc, System.Security.Cryptography.CryptoStreamMode.Write)
            '書き込む
            cs.Write(bytesEnc, 0, bytesEnc.Length)
            ' FlushFinalBlock writes the last padded block. Without it, ToArray would miss the
            ' final block and decryption would fail.
            cs.FlushFinalBlock()

            '暗号化されたデータを取得
            Dim encdata As Byte() = ms.ToArray()

            '閉じる
            cs.Close()
            ms.Close()

            'Base64で文字列に変更して結果を返す
            enctext = System.Convert.ToBase64String(encdata)
        Catch ex As Exception
        End Try
        ' Any failure leaves the empty string, so "" is also the result for an input that could
        ' not be encrypted.
        Return enctext
    End Function

    ''' <summary>暗号化された文字列を復号化する</summary>
    ''' <param name="str">暗号化された文字列</param>
    Public Function DecryptString(ByVal str As String) As String
        Dim p As String = "<ENCRYPTION_KEY>"
        Dim enctext As String = ""
        Try
            'DESCryptoServiceProviderオブジェクトの作成
            Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
            '共有鍵を設定
            Dim bytesKey As Byte() = System.Text.Encoding.UTF8.GetBytes(p)
            '鍵と初期化ベクトルのサイズは、DESCryptoServiceProviderとTripleDESCryptoServiceProvider固定
            '必要な場合は、Key.Lengthプロパティで
            'TripleDESCryptoServiceProviderを使うこともできる
            des.Key = ResizeBytesArray(bytesKey, des.Key.Length)
            ' This key and IV must match the ones EncryptString derived, or the padding check
            ' fails and "" is returned.
            des.IV = ResizeBytesArray(bytesKey, des.IV.Length)

            'Base64で文字列をバイト型配列に変換
            Dim bytesEnc As Byte() =
                System.Convert.FromBase64String(str)

            '復号化されたデータを受信するMemoryStreamオブジェクトを作成
            Dim msDec As New System.IO.MemoryStream(bytesEnc)
            '復号化するためのCryptoStreamオブジェクトを作成
            Dim dec As System.Security.Cryptography.ICryptoTransform =
                des.CreateDecryptor()
            ' The CryptoStream decrypts as the StreamReader pulls bytes from the ciphertext held
            ' in memory.
            Dim csDec As New System.Security.Cryptography.CryptoStream(
                msDec, dec,
                System.Security.Cryptography.CryptoStreamMode.Read)
            '復号化されたデータを取得する
            Dim sr As New System.IO.StreamReader(
                csDec, System.Text.Encoding.UTF8)
            ' Padding is checked when the end of the stream is reached, so a wrong key or damaged
            ' text throws here, and the Catch turns that into "".
            enctext = sr.ReadToEnd()

            '閉じる
            sr.Close()
            csDec.Close()
            msDec.Close()
        Catch ex As Exception
        End Try
        ' Invalid Base64 and failed decryption both give "", the same as an empty plaintext.
        Return enctext

    End Function

    ''' <summary>バイト型配列を指定された長さに調節する</summary>
    ''' <param name="bytes">調節するバイト型配列</param>
    ''' <param name="newSize">新しい配列のサイズ</param>
    ''' <returns>調節された配列</returns>
    Private Function ResizeBytesArray(ByVal bytes As Byte(), ByVal newSize As Integer) As Byte()
        ' The new array starts as all zeros, so an input shorter than newSize is padded with zeros
        ' at the end.
        Dim newBytes As Byte() = New Byte(newSize - 1) {}
        If bytes.Length <= newSize Then
            '元の配列の方が小さいときは、そのままコピー
            For i As Integer = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next
        Else
            '元の配列の方が大きいときは、XORで畳み込む
            Dim j As Integer = 0
            ' A longer input wraps around and is XORed over what is already there. For example, 10
            ' bytes into 8 XOR bytes 8 and 9 into positions 0 and 1.
            For i As Integer = 0 To bytes.Length - 1
                newBytes(j) = CByte(newBytes(j) Xor bytes(i))
                j += 1
                ' The index goes back to 0 when it reaches newSize, so the folding can wrap any
                ' number of times.
                If newBytes.Length <= j Then
                    j = 0
                End If
            Next
        End If
        Return newBytes
    End Function

    ''' <summary>使用禁止文字のチェック</summary>
    Public Function CheckFileName(ByVal strName As String) As Boolean
        ' These are the same eleven characters that StrChkNGFileName reports. True means the name
        ' contains at least one of them.
        If InStr(strName, "\") > 0 _
        Or InStr(strName, "/") > 0 _
        Or InStr(strName, ":") > 0 _
        Or InStr(strName, ",") > 0 _
        Or InStr(strName, ";") > 0 _
        Or InStr(strName, "*") > 0 _
        Or InStr(strName, "?") > 0 _
        Or InStr(strName, """") > 0 _
        Or InStr(strName, "<") > 0 _
        Or InStr(strName, ">") > 0 _
        Or InStr(strName, "|") > 0 _
            Then
            Return True
        End If
        ' False means none of the forbidden characters is present.
        Return False
    End Function


End Module
