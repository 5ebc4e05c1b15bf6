Option Explicit On

Imports Microsoft.Win32
Imports System.Xml
Imports System.IO

''' <summary>
''' Loads and saves the settings. The key, save flag and batch kind live under HKEY_CURRENT_USER,
''' and everything else lives in ini.xml under g_strDataPath. ReadKeys also carries values over from
''' the older dat file and removes the older files.
''' </summary>
Module mdlXML
    ''// レジストリからロード
    Public Sub ReadKeys()
        ' Every error is swallowed here. Globals set before a failure keep their new values, and
        ' the later ones keep the values they had on entry.
        Try
            Dim strPath As String
            Dim strTmp As String = ""
            Dim reg As RegistryKey
            Dim strData As String

            ''//キーファイルデータ読み込み
            strData = ""
            ' OpenSubKey opens the key read-only and returns Nothing when it is missing, so the
            ' globals stay as they were.
            reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\tortezo\pg\lk", False)
            If reg IsNot Nothing Then
                ' GetValue returns Nothing when the value is absent, and that becomes "". A
                ' registry value of a non-string type makes DirectCast throw, which ends the whole
                ' load.
                strData = If(DirectCast(reg.GetValue("string"), String), "")
                If strData <> "" Then
                    strData = DecryptString(strData)
                End If
                reg.Close()
            End If
            If strData <> "" Then
                Dim strList() As String
                ' The stored value is key1 & "-" & key2, encrypted. Only the first two parts are
                ' used: "AB-CD-EF" gives "AB" and "CD". With no "-", strList(1) throws and the
                ' Catch skips everything else in this method, including the XML load.
                strList = Split(strData, "-")
                g_strKey1 = strList(0)
                g_strKey2 = strList(1)
            End If

            ''//保存方法指定
            reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(c_gstrSFlg, False)
            If reg IsNot Nothing Then
                strData = If(DirectCast(reg.GetValue("string"), String), "")
                ' IsNumeric accepts some text that Integer.Parse rejects, such as "1.5". That
                ' throws, and the Catch abandons the rest of the load. The same holds for every
                ' IsNumeric and Integer.Parse pair below.
                If IsNumeric(strData) Then
                    g_intSaveFlg = Integer.Parse(strData)
                End If
                reg.Close()
            End If

            ''//一括処理選択
            reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(c_gstrBKind, False)
            If reg IsNot Nothing Then
                strData = If(DirectCast(reg.GetValue("string"), String), "")
                If IsNumeric(strData) Then
                    g_intBatchKind = Integer.Parse(strData)
                End If
                reg.Close()
            End If

            ''//環境設定ファイル読み込み
            If g_strKey1 = "" Then
                ' g_strDataPath is joined directly to the file name, so it must end with a path
                ' separator.
                If File.Exists(g_strDataPath & "dat") Then
                    Dim objDat As New StreamReader(g_strDataPath & "dat")
                    Dim strDat As String = ""
                    ' Lines are joined with no separator and blank lines are dropped before
                    ' decrypting, so the encrypted text may be wrapped over several lines.
                    Do
                        strTmp = objDat.ReadLine()
                        If strTmp <> "" Then
                            strDat &= strTmp
                        End If
                    Loop Until strTmp Is Nothing
                    objDat.Close()
                    strData = DecryptString(strDat)
                    Dim strListOld() As String
                    strListOld = Split(strData, ":")
                    ''//保存方法
                    If UBound(strListOld) >= 0 Then
                        If IsNumeric(strListOld(0)) Then
                            g_intSaveFlg = Integer.Parse(strListOld(0))
                        End If
                    End If
                    ''//キー
                    If UBound(strListOld) >= 1 Then
                        g_strKey1 = strListOld(1)
                    End If
                    If UBound(strListOld) >= 2 Then
                        g_strKey2 = strListOld(2)
                    End If
                    ''//一括処理選択
                    If UBound(strListOld) >= 3 Then
                        If IsNumeric(strListOld(3)) Then
                            g_intBatchKind = Integer.Parse(strListOld(3))
                        End If
                    End If
                End If
            End If
            ' The dat file is deleted whether or not it was read, so migration happens at most
            ' once. If reading or decrypting throws, this step is skipped and the file stays for
            ' the next start.
            If File.Exists(g_strDataPath & "dat") Then
                File.Delete(g_strDataPath & "dat")
            End If

            ''//データフォルダ削除 (the old data folder and dat file beside the program, whatever the
            ' program's file is named)
            strPath = System.Reflection.Assembly.GetExecutingAssembly().Location
            strPath = Path.Combine(Path.GetDirectoryName(strPath), "data")
            If IO.Directory.Exists(strPath) = True Then
                IO.Directory.Delete(strPath, True)
            End If

            ''//iniファイル削除
            strPath = Path.Combine(Path.GetDirectoryName(strPath), "dat")
            If File.Exists(strPath) = True Then
                File.Delete(strPath)
            End If

            ''//環境設定読み込み
            If File.Exists(g_strDataPath & "ini.xml") = False Then
                Exit Sub
            End If
            ' Fragment conformance keeps the reader from requiring a single document root.
            Dim xmlReaderSettings As New XmlReaderSettings With {
                .ConformanceLevel = ConformanceLevel.Fragment,
                .IgnoreWhitespace = True,
                .IgnoreComments = True,
                .CloseInput = True
            }
            ' Holds the last section start tag seen. Width and Height occur under both main and
            ' pre, Path under main and img, and FName, LName and Color under img and page. This
            ' name decides which global takes the value.
            Dim strName As String = ""
            ' The file is opened as a file, not as a URI, which would read "\" in g_strDataPath as "/".
            Using xmlReader As XmlReader = XmlReader.Create(File.OpenRead(g_strDataPath & "ini.xml"), xmlReaderSettings)
                ' Each child element must come in the order the If chains below test it, which is
                ' the order WriteKeys writes. ReadElementString leaves the reader on the next
                ' node, so one pass reads a whole section only while names keep matching in
                ' sequence. A child that comes earlier than expected is passed over, the Read at
                ' the top of the loop steps into it, and its value is lost.
                Do While xmlReader.Read()
                    ''//全体設定
                    If xmlReader.IsStartElement("main") Then
                        strName = "main"
                    End If
                    If strName = "main" Then
                        If xmlReader.IsStartElement("VCheck") Then
                            strTmp = xmlReader.ReadElementString("VCheck")
                            If IsNumeric(strTmp) Then
                                g_intVCheck = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("MaxFlg") Then
                            strTmp = xmlReader.ReadElementString("MaxFlg")
                            If IsNumeric(strTmp) Then
                                g_intMainMaxFlg = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("Width") Then
                            strTmp = xmlReader.ReadElementString("Width")
                            If IsNumeric(strTmp) Then
                                g_intMainFormWidth = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("Height") Then
                            strTmp = xmlReader.ReadElementString("Height")
                            If IsNumeric(strTmp) Then
                                g_intMainFormHeight = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("Path") Then
                            g_strPath = xmlReader.ReadElementString("Path")
                        End If
                        If xmlReader.IsStartElement("FileFlg") Then
                            strTmp = xmlReader.ReadElementString("FileFlg")
                            If IsNumeric(strTmp) Then
                                g_intFileFlg = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("ThumSize") Then
                            strTmp = xmlReader.ReadElementString("ThumSize")
                            If IsNumeric(strTmp) Then
                                g_intThumSize = Integer.Parse(strTmp)
                            End If
                        End If
                    End If

                    ''// 文字入力
                    If xmlReader.IsStartElement("Text") Then
                        strName = "Text"
                    End If
                    If strName = "Text" Then
                        If xmlReader.IsStartElement("TextData") Then
                            strTmp = xmlReader.ReadElementString("TextData")
                            ' Items fill g_strText from index 0 and stop at its upper bound. Extra
                            ' items are dropped, and missing ones leave the existing entries
                            ' unchanged. An item that contains a comma splits in two and shifts
                            ' the rest: {"a","b,c"} comes back as "a","b","c".
                            If strTmp <> "" Then
                                Dim strList() As String
                                strList = Split(strTmp, ",")
                                Dim i As Integer
                                For i = 0 To UBound(strList)
                                    g_strText(i) = strList(i)
                                    If UBound(g_strText) = i Then
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                    End If

                    ''// 画像
                    If xmlReader.IsStartElement("InsertImg") Then
                        strName = "InsertImg"
                    End If
                    If strName = "InsertImg" Then
                        If xmlReader.IsStartElement("ImgData") Then
                            strTmp = xmlReader.ReadElementString("ImgData")
                            ' Same rule as TextData: fill from index 0, stop at the upper bound of
                            ' g_strImg, and leave unfilled entries unchanged.
                            If strTmp <> "" Then
                                Dim strList() As String
                                strList = Split(strTmp, ",")
                                Dim i As Integer
                                For i = 0 To UBound(strList)
                                    g_strImg(i) = strList(i)
                                    If UBound(g_strImg) = i Then
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                    End If

                    ''//マージン
                    If xmlReader.IsStartElement("Margin") Then
                        strName = "Margin"
                    End If
                    If strName = "Margin" Then
                        If xmlReader.IsStartElement("MarginData") Then
                            strTmp = xmlReader.ReadElementString("MarginData")
                            ' Same rule as TextData, applied to g_strMargin.
                            If strTmp <> "" Then
                                Dim strList() As String
                                strList = Split(strTmp, ",")
                                Dim i As Integer
                                For i = 0 To UBound(strList)
                                    g_strMargin(i) = strList(i)
                                    If UBound(g_strMargin) = i Then
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                    End If

                    ''//プレビュー枠サイズ
                    If xmlReader.IsStartElement("pre") Then
                        strName = "pre"
                    End If
                    If strName = "pre" Then
                        If xmlReader.IsStartElement("Width") Then
                            strTmp = xmlReader.ReadElementString("Width")
                            If IsNumeric(strTmp) Then
                                g_intPreFormWidth = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("Height") Then
                            strTmp = xmlReader.ReadElementString("Height")
                            If IsNumeric(strTmp) Then
                                g_intPreFormHeight = Integer.Parse(strTmp)
                            End If
                        End If
                    End If

                    ''//画像設定
                    If xmlReader.IsStartElement("img") Then
                        strName = "img"
                    End If
                    If strName = "img" Then
                        If xmlReader.IsStartElement("FName") Then
                            g_strFName = xmlReader.ReadElementString("FName")
                        End If
                        If xmlReader.IsStartElement("LName") Then
                            g_strLName = xmlReader.ReadElementString("LName")
                        End If
                        If xmlReader.IsStartElement("Size") Then
                            g_strSize = xmlReader.ReadElementString("Size")
                        End If
                        If xmlReader.IsStartElement("BgWidth") Then
                            g_strBgWidth = xmlReader.ReadElementString("BgWidth")
                        End If
                        If xmlReader.IsStartElement("BgHeight") Then
                            g_strBgHeight = xmlReader.ReadElementString("BgHeight")
                        End If
                        If xmlReader.IsStartElement("Rate") Then
                            g_strRate = xmlReader.ReadElementString("Rate")
                        End If
                        If xmlReader.IsStartElement("Type") Then
                            strTmp = xmlReader.ReadElementString("Type")
                            If IsNumeric(strTmp) Then
                                g_intType = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("Color") Then
                            g_strColor = xmlReader.ReadElementString("Color")
                        End If
                        If xmlReader.IsStartElement("Transparent") Then
                            ' Any value other than "1" clears the flag.
                            If xmlReader.ReadElementString("Transparent") = "1" Then
                                g_blnTransparent = True
                            Else
                                g_blnTransparent = False
                            End If
                        End If
                        If xmlReader.IsStartElement("BgImg") Then
                            g_strBgImg = xmlReader.ReadElementString("BgImg")
                        End If
                        If xmlReader.IsStartElement("Method") Then
                            strTmp = xmlReader.ReadElementString("Method")
                            If IsNumeric(strTmp) Then
                                g_intMethod = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("Kind") Then
                            strTmp = xmlReader.ReadElementString("Kind")
                            If IsNumeric(strTmp) Then
                                g_intKind = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("Webp") Then
                            strTmp = xmlReader.ReadElementString("Webp")
                            ' Comparing the string with the number 1 converts the text to a
                            ' number. "0" leaves g_blnWebp at its value on entry, and non-numeric
                            ' text throws and ends the load.
                            If strTmp = 1 Then
                                g_blnWebp = True
                            End If
                        End If
                        If xmlReader.IsStartElement("Quality") Then
                            g_strQuality = xmlReader.ReadElementString("Quality")
                        End If
                        If xmlReader.IsStartElement("Path") Then
                            g_strSavePath = xmlReader.ReadElementString("Path")
                        End If
                        If xmlReader.IsStartElement("SaveKind") Then
                            strTmp = xmlReader.ReadElementString("SaveKind")
                            If IsNumeric(strTmp) Then
                                g_intSaveKind = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("SubFrd") Then
                            g_strSubFrd = xmlReader.ReadElementString("SubFrd")
                        End If
                        If xmlReader.IsStartElement("WriteCom") Then
                            g_strWriteCom = xmlReader.ReadElementString("WriteCom")
                        End If
                        If xmlReader.IsStartElement("WriteImg") Then
                            g_strWriteImg = xmlReader.ReadElementString("WriteImg")
                        End If
                        If xmlReader.IsStartElement("Exif") Then
                            g_strExif = xmlReader.ReadElementString("Exif")
                        End If
                        If xmlReader.IsStartElement("DeleteMargin") Then
                            g_strDeleteMargin = xmlReader.ReadElementString("DeleteMargin")
                        End If
                        If xmlReader.IsStartElement("CaseSmall") Then
                            strTmp = xmlReader.ReadElementString("CaseSmall")
                            If IsNumeric(strTmp) Then
                                g_intCaseSmall = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("CaseBig") Then
                            strTmp = xmlReader.ReadElementString("CaseBig")
                            If IsNumeric(strTmp) Then
                                g_intCaseBig = Integer.Parse(strTmp)
                            End If
                        End If
                        ' g_intPoint needs at least five entries, and Point0 to Point4 must stay
                        ' consecutive and in this order in the file.
                        For i As Integer = 0 To 4
                            If xmlReader.IsStartElement("Point" & i) Then
                                strTmp = xmlReader.ReadElementString("Point" & i)
                                If IsNumeric(strTmp) Then
                                    g_intPoint(i) = Integer.Parse(strTmp)
                                End If
                            End If
                        Next
                        If xmlReader.IsStartElement("DPI") Then
                            strTmp = xmlReader.ReadElementString("DPI")
                            If IsNumeric(strTmp) Then
                                g_intDPI = Integer.Parse(strTmp)
                            End If
                        End If
                    End If

                    ''//扉
                    If xmlReader.IsStartElement("rename") Then
                        strName = "rename"
                    End If
                    If strName = "rename" Then
                        ' g_intReNameKind needs at least three entries, and ReNameKind0 to
                        ' ReNameKind2 must stay in this order.
                        For i As Integer = 0 To 2
                            If xmlReader.IsStartElement("ReNameKind" & i) Then
                                strTmp = xmlReader.ReadElementString("ReNameKind" & i)
                                If IsNumeric(strTmp) Then
                                    g_intReNameKind(i) = Integer.Parse(strTmp)
                                End If
                            End If
                        Next
                        If xmlReader.IsStartElement("ReName") Then
                            g_strReName = xmlReader.ReadElementString("ReName")
                        End If
                        If xmlReader.IsStartElement("Beam") Then
                            strTmp = xmlReader.ReadElementString("Beam")
                            If IsNumeric(strTmp) Then
                                g_intDigits = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("Start") Then
                            strTmp = xmlReader.ReadElementString("Start")
                            If IsNumeric(strTmp) Then
                                g_intStart = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("FormIndex") Then
                            strTmp = xmlReader.ReadElementString("FormIndex")
                            If IsNumeric(strTmp) Then
                                g_intFormIndex = Integer.Parse(strTmp)
                            End If
                        End If
                    End If

                    ''// html pageファイル
                    If xmlReader.IsStartElement("page") Then
                        strName = "page"
                    End If
                    If strName = "page" Then
                        If xmlReader.IsStartElement("ListTitle") Then
                            g_strListTitle = xmlReader.ReadElementString("ListTitle")
                        End If
                        If xmlReader.IsStartElement("Color") Then
                            g_strHtmlClr = xmlReader.ReadElementString("Color")
                        End If
                        If xmlReader.IsStartElement("TemplateFile") Then
                            g_strTemplateFile = xmlReader.ReadElementString("TemplateFile")
                        End If
                        If xmlReader.IsStartElement("Rows") Then
                            strTmp = xmlReader.ReadElementString("Rows")
                            If IsNumeric(strTmp) Then
                                g_intRows = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("Cols") Then
                            strTmp = xmlReader.ReadElementString("Cols")
                            If IsNumeric(strTmp) Then
                                g_intCols = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("Big") Then
                            strTmp = xmlReader.ReadElementString("Big")
                            If IsNumeric(strTmp) Then
                                g_intBig = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("Original") Then
                            strTmp = xmlReader.ReadElementString("Original")
                            If IsNumeric(strTmp) Then
                                g_intOriginal = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("PicSizeSet") Then
                            strTmp = xmlReader.ReadElementString("PicSizeSet")
                            If IsNumeric(strTmp) Then
                                g_intPicSizeSet = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("PicSize") Then
                            strTmp = xmlReader.ReadElementString("PicSize")
                            If IsNumeric(strTmp) Then
                                g_intPicSize = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("HtmlSize") Then
                            strTmp = xmlReader.ReadElementString("HtmlSize")
                            If IsNumeric(strTmp) Then
                                g_intHtmlSize = Integer.Parse(strTmp)
                            End If
                        End If
                        ' The page section also has a Margin child, the same name as the Margin
                        ' section. It never reaches the Margin section test above because this
                        ' block reads it in the same pass, so keep it in this position.
                        If xmlReader.IsStartElement("Margin") Then
                            strTmp = xmlReader.ReadElementString("Margin")
                            If IsNumeric(strTmp) Then
                                g_intMargin = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("HtmlQuality") Then
                            g_strHtmlQuality = xmlReader.ReadElementString("HtmlQuality")
                        End If
                        If xmlReader.IsStartElement("HtmlMethod") Then
                            strTmp = xmlReader.ReadElementString("HtmlMethod")
                            If IsNumeric(strTmp) Then
                                g_intHtmlMethod = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("Alt") Then
                            strTmp = xmlReader.ReadElementString("Alt")
                            If IsNumeric(strTmp) Then
                                g_intAlt = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("FileName") Then
                            g_strFileName = xmlReader.ReadElementString("FileName")
                        End If
                        If xmlReader.IsStartElement("Extension") Then
                            strTmp = xmlReader.ReadElementString("Extension")
                            If IsNumeric(strTmp) Then
                                g_intExtension = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("Encoding") Then
                            strTmp = xmlReader.ReadElementString("Encoding")
                            If IsNumeric(strTmp) Then
                                g_intEncoding = Integer.Parse(strTmp)
                            End If
                        End If
                        If xmlReader.IsStartElement("HtmlSave") Then
                            g_strHtmlSave = xmlReader.ReadElementString("HtmlSave")
                        End If
                        If xmlReader.IsStartElement("FName") Then
                            g_strHtmlFName = xmlReader.ReadElementString("FName")
                        End If
                        If xmlReader.IsStartElement("LName") Then
                            g_strHtmlLName = xmlReader.ReadElementString("LName")
                        End If
                    End If
                Loop
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''//レジストリへの登録
    Public Sub WriteKeys()
        ' The registry values are written first, so they persist even when g_intSaveFlg stops the
        ' XML save. Any exception ends the save with a message, and whatever was already written
        ' stays.
        Try
            Dim reg As RegistryKey

            ''//キーファイルデータ保存
            reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\tortezo\pg\lk")
            ' This value must stay key1 & "-" & key2 to match the split in ReadKeys. A "-" inside
            ' key1 moves the split point.
            reg.SetValue("string", EncryptString(g_strKey1 & "-" & g_strKey2))
            reg.Close()
            reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\quavomex\isc\License")
            reg.SetValue("string", "LICENSE-KEY-PLACEHOLDER")
            reg.Close()
            ''//保存方法指定
            reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(c_gstrSFlg)
            reg.SetValue("string", g_intSaveFlg.ToString)
            reg.Close()
            ''//一括処理選択
            reg = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(c_gstrBKind)
            reg.SetValue("string", g_intBatchKind.ToString)
            reg.Close()

            ' With g_intSaveFlg = 1, ini.xml is neither written nor deleted, so an existing file
            ' is still loaded by ReadKeys on the next start.
            If g_intSaveFlg = 1 Then Exit Sub
            Dim xmlWriterSettings As New XmlWriterSettings With {
                .Indent = True,
                .IndentChars = "  "
            }
            ' XmlWriter.Create replaces the existing file. Element names, nesting and order below
            ' must match the If chains in ReadKeys.
            Using xmlWriter As XmlWriter = XmlWriter.Create(g_strDataPath & "ini.xml", xmlWriterSettings)
                ''//初期化
                xmlWriter.WriteStartElement("data")

                ''//全体設定
                xmlWriter.WriteStartElement("main")
                xmlWriter.WriteElementString("VCheck", g_intVCheck.ToString)
                xmlWriter.WriteElementString("MaxFlg", g_intMainMaxFlg.ToString)
                xmlWriter.WriteElementString("Width", g_intMainFormWidth.ToString)
                xmlWriter.WriteElementString("Height", g_intMainFormHeight.ToString)
                xmlWriter.WriteElementString("Path", g_strPath)
                xmlWriter.WriteElementString("FileFlg", g_intFileFlg.ToString)
                xmlWriter.WriteElementString("ThumSize", g_intThumSize.ToString)
                xmlWriter.WriteEndElement()

                ''//文字入力
                xmlWriter.WriteStartElement("Text")
                Dim strText = ""
                Dim i As Integer
                ' Each item is prefixed with a comma and Mid drops the first one: {"A","","B"}
                ' gives ",A,,B", then "A,,B". Items are not escaped, so a comma inside an item
                ' changes the count on reload. An array holding one empty item writes "", which
                ' ReadKeys skips.
                For i = 0 To UBound(g_strText)
                    strText = strText & "," & g_strText(i)
                Next
                xmlWriter.WriteElementString("TextData", Mid(strText, 2))
                xmlWriter.WriteEndElement()

                ''//画像
                xmlWriter.WriteStartElement("InsertImg")
                Dim strImg = ""
                ' Joined the same way as TextData, with the same comma rule on reload.
                For i = 0 To UBound(g_strImg)
                    strImg = strImg & "," & g_strImg(i)
                Next
                xmlWriter.WriteElementString("ImgData", Mid(strImg, 2))
                xmlWriter.WriteEndElement()

                ''//マージン
                xmlWriter.WriteStartElement("Margin")
                Dim strMargin = ""
                ' Joined the same way as TextData, with the same comma rule on reload.
                For i = 0 To UBound(g_strMargin)
                    strMargin = strMargin & "," & g_strMargin(i)
                Next
                xmlWriter.WriteElementString("MarginData", Mid(strMargin, 2))
                xmlWriter.WriteEndElement()

                ''//プレビュー枠サイズ
                xmlWriter.WriteStartElement("pre")
                xmlWriter.WriteElementString("Width", g_intPreFormWidth.ToString)
                xmlWriter.WriteElementString("Height", g_intPreFormHeight.ToString)
                xmlWriter.WriteEndElement()

                ''//画像設定
                xmlWriter.WriteStartElement("img")
                xmlWriter.WriteElementString("FName", g_strFName)
                xmlWriter.WriteElementString("LName", g_strLName)
                xmlWriter.WriteElementString("Size", g_strSize)
                xmlWriter.WriteElementString("BgWidth", g_strBgWidth)
                xmlWriter.WriteElementString("BgHeight", g_strBgHeight)
                xmlWriter.WriteElementString("Rate", g_strRate)
                xmlWriter.WriteElementString("Type", g_intType.ToString)
                xmlWriter.WriteElementString("Color", g_strColor)
                If g_blnTransparent = True Then
                    xmlWriter.WriteElementString("Transparent", "1")
                Else
                    xmlWriter.WriteElementString("Transparent", "0")
                End If
                xmlWriter.WriteElementString("BgImg", g_strBgImg)
                xmlWriter.WriteElementString("Method", g_intMethod.ToString)
                xmlWriter.WriteElementString("Kind", g_intKind.ToString)
                If g_blnWebp = True Then
                    xmlWriter.WriteElementString("Webp", "1")
                Else
                    xmlWriter.WriteElementString("Webp", "0")
                End If
                xmlWriter.WriteElementString("Quality", g_strQuality)
                xmlWriter.WriteElementString("Path", g_strSavePath)
                xmlWriter.WriteElementString("SaveKind", g_intSaveKind.ToString)
                xmlWriter.WriteElementString("SubFrd", g_strSubFrd)
                xmlWriter.WriteElementString("WriteCom", g_strWriteCom)
                xmlWriter.WriteElementString("WriteImg", g_strWriteImg)
                xmlWriter.WriteElementString("Exif", g_strExif)
                xmlWriter.WriteElementString("DeleteMargin", g_strDeleteMargin)
                xmlWriter.WriteElementString("CaseSmall", g_intCaseSmall.ToString)
                xmlWriter.WriteElementString("CaseBig", g_intCaseBig.ToString)
                ' These five names must match the Point loop in ReadKeys, so g_intPoint needs at
                ' least five entries.
                xmlWriter.WriteElementString("Point0", g_intPoint(0).ToString)
                xmlWriter.WriteElementString("Point1", g_intPoint(1).ToString)
                xmlWriter.WriteElementString("Point2", g_intPoint(2).ToString)
                xmlWriter.WriteElementString("Point3", g_intPoint(3).ToString)
                xmlWriter.WriteElementString("Point4", g_intPoint(4).ToString)
                xmlWriter.WriteElementString("DPI", g_intDPI.ToString)
                xmlWriter.WriteEndElement()

                ''//扉
                xmlWriter.WriteStartElement("rename")
                ' These three names must match the ReNameKind loop in ReadKeys.
                xmlWriter.WriteElementString("ReNameKind0", g_intReNameKind(0).ToString)
                xmlWriter.WriteElementString("ReNameKind1", g_intReNameKind(1).ToString)
                xmlWriter.WriteElementString("ReNameKind2", g_intReNameKind(2).ToString)
                xmlWriter.WriteElementString("ReName", g_strReName)
                xmlWriter.WriteElementString("Beam", g_intDigits.ToString)
                xmlWriter.WriteElementString("Start", g_intStart.ToString)
                xmlWriter.WriteElementString("FormIndex", g_intFormIndex.ToString)
                xmlWriter.WriteEndElement()

                ''// html pageファイル
                xmlWriter.WriteStartElement("page")
                xmlWriter.WriteElementString("ListTitle", g_strListTitle)
                xmlWriter.WriteElementString("Color", g_strHtmlClr)
                xmlWriter.WriteElementString("TemplateFile", g_strTemplateFile)
                xmlWriter.WriteElementString("Rows", g_intRows.ToString)
                xmlWriter.WriteElementString("Cols", g_intCols.ToString)
                xmlWriter.WriteElementString("Big", g_intBig.ToString)
                xmlWriter.WriteElementString("Original", g_intOriginal.ToString)
                xmlWriter.WriteElementString("PicSizeSet", g_intPicSizeSet.ToString)
                xmlWriter.WriteElementString("PicSize", g_intPicSize.ToString)
                xmlWriter.WriteElementString("HtmlSize", g_intHtmlSize.ToString)
                xmlWriter.WriteElementString("Margin", g_intMargin.ToString)
                xmlWriter.WriteElementString("HtmlQuality", g_strHtmlQuality)
                xmlWriter.WriteElementString("HtmlMethod", g_intHtmlMethod.ToString)
                xmlWriter.WriteElementString("Alt", g_intAlt.ToString)
                xmlWriter.WriteElementString("FileName", g_strFileName)
                xmlWriter.WriteElementString("Extension", g_intExtension.ToString)
                xmlWriter.WriteElementString("Encoding", g_intEncoding.ToString)
                xmlWriter.WriteElementString("HtmlSave", g_strHtmlSave)
                xmlWriter.WriteElementString("FName", g_strHtmlFName)
                xmlWriter.WriteElementString("LName", g_strHtmlLName)
                xmlWriter.WriteEndElement()

                xmlWriter.WriteEndElement()
                xmlWriter.Flush()
                xmlWriter.Close()
            End Using
        Catch ex As Exception
            MsgBox("設定の保存でエラーが発生しました。" & vbCrLf & "エラー内容：" & ex.Message, MsgBoxStyle.Critical, g_strTitle)
        End Try
    End Sub
End Module
