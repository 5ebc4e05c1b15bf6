''' <summary>The CSV batch (FclsCSVFrom), opened from the main window.</summary>
Public Class CsvTests
    Implements IDisposable

    Private ReadOnly m_objMain As FclsMain
    ''' <summary>
    ''' Each test gets its own input and output folders, so the output listings below see only this
    ''' test's files.
    ''' </summary>
    Private ReadOnly m_strFolder As String = NewFolder()
    Private ReadOnly m_strOut As String = NewFolder()
    ' The size that RunCsv types into the form.
    Private m_strSize As String = "120"

    Public Sub New()
        ResetState()
        m_objMain = StartMainWindow()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_objMain.Close()
    End Sub

    ''' <summary>A white picture.</summary>
    Private Function WhiteImage(ByVal strName As String) As String
        Dim strPath As String = Path.Combine(m_strFolder, strName)
        ' All white at 120 x 80, so any dark pixel in an output can only come from drawn text.
        Using objBmp As New Bitmap(120, 80), objGr As Graphics = Graphics.FromImage(objBmp)
            objGr.Clear(Color.White)
            objBmp.Save(strPath, Imaging.ImageFormat.Png)
        End Using
        Return strPath
    End Function

    Private Shared Function DarkPixels(ByVal strPath As String) As Integer
        Using objBmp As New Bitmap(strPath)
            ' Counts pixels whose HSL brightness is below 0.5; white scores 1, so on a white
            ' picture this counts the strokes of the text.
            Return (From x In Enumerable.Range(0, objBmp.Width) From y In Enumerable.Range(0, objBmp.Height) Where objBmp.GetPixel(x, y).GetBrightness() < 0.5).Count()
        End Using
    End Function

    ''' <summary>Writes strLines as a Shift_JIS CSV, runs it through the form and returns the message boxes' texts.</summary>
    Private Function RunCsv(ByVal ParamArray strLines() As String) As List(Of String)
        Dim strCsv As String = Path.Combine(m_strFolder, "list.csv")
        ' Written in code page 932, the Shift_JIS the summary names; each string becomes one CSV
        ' row.
        File.WriteAllLines(strCsv, strLines, Text.Encoding.GetEncoding(932))
        ' The handler fills FclsCSVFrom as a user would and presses the execute button; message
        ' boxes raised meanwhile end up in Messages.
        Using objAnswer As New ModalAnswer(handler:=Sub(objForm)
                                                        Dim objCsv As FclsCSVFrom = DirectCast(objForm, FclsCSVFrom)
                                                        objCsv.txtImgPth.Text = strCsv
                                                        objCsv.cboKind.SelectedIndex = 3
                                                        objCsv.cboType.SelectedIndex = 1
                                                        objCsv.txtSize.Text = m_strSize
                                                        ' The text opacity slider, moved as the user moves it.
                                                        objCsv.tkbComAlpha.Value = 128
                                                        ' Setting Value from code raises no Scroll event, so
                                                        ' the private handler is invoked by reflection to do
                                                        ' what a drag would; its result shows in
                                                        ' g_strText(8) in the first test.
                                                        objCsv.GetType().GetMethod("TkbComAlpha_Scroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(objCsv, {objCsv.tkbComAlpha, EventArgs.Empty})
                                                        objCsv.optSave0.Checked = True
                                                        objCsv.optComYKind1.Checked = True
                                                        objCsv.txtSaveDir.Text = m_strOut
                                                        objCsv.btnPractice.PerformClick()
                                                    End Sub)
            m_objMain.mnuCSVFrom.PerformClick()
            Return objAnswer.Messages
        End Using
    End Function

    <Fact>
    Public Sub TheFirstRowIsWrittenWithItsTextAndTheListShowsTheRows()
        Dim strFirst As String = WhiteImage("first.png")
        Dim strThird As String = WhiteImage("third.png")
        ' Three rows: a path with text and an empty third field, a row of only two fields, and a
        ' row whose text is empty.
        Dim strMessages As List(Of String) = RunCsv(strFirst & ",テスト文字,", WhiteImage("second.png") & ",two fields", strThird & ",,")

        ' The only message says that, unregistered, the run ended after one file.
        Assert.Equal({"ユーザー登録未済みの為、１ファイルのみで終了しました。"}, strMessages)
        Assert.Equal({"first.png"}, Directory.GetFiles(m_strOut).Select(Function(x) Path.GetFileName(x)))
        ' More than 20 dark pixels shows that the first row's text was drawn onto the white
        ' picture.
        Assert.True(DarkPixels(Path.Combine(m_strOut, "first.png")) > 20)
        ' The row with two fields is skipped.
        Assert.Equal({"first.png", "third.png"}, m_objMain.lvwSelectFile.Items.Cast(Of ListViewItem).Select(Function(x) x.Text))
        ' Column i of g_strSelPath is list entry i; with the two-field row skipped, third.png
        ' lands in column 1.
        Assert.Equal(strThird, g_strSelPath(0, 1))
        ' The slider's opacity is kept as text in g_strText(8).
        Assert.Equal("128", g_strText(8))
    End Sub

    <Fact>
    Public Sub ASizeThatIsNoWholeNumberIsRefusedByTheInputCheck()
        ' 100.5 is no whole number, and it is refused with the range message.
        m_strSize = "100.5"
        Dim strMessages As List(Of String) = RunCsv(WhiteImage("a.png") & ",x,")
        ' The second message is the closing window's question about the same error.
        Assert.Equal("サイズを 5 ～ 10000px の範囲で指定してください。", strMessages(0))
        Assert.Empty(Directory.GetFiles(m_strOut))
    End Sub

    <Fact>
    Public Sub ACsvWithNoUsableRowReportsNoData()
        ' Type 7 was chosen in the size dialog: the CSV list has no such entry.
        g_intType = 7
        ' Neither row can be used: the first has only two fields and the second names a file that
        ' doesn't exist, so only the no-data message appears.
        Dim strMessages As List(Of String) = RunCsv(WhiteImage("a.png") & ",only two", Path.Combine(m_strFolder, "missing.png") & ",x,")
        Assert.Equal({"データがありませんでした。"}, strMessages)
        Assert.Empty(Directory.GetFiles(m_strOut))
    End Sub

    <Fact>
    Public Sub EachRowGetsOnlyItsOwnText()
        ' MakeImg is called directly here, without the form, after filling the globals it reads.
        g_strWriteCom = "0"
        g_strText(6) = "1"
        ReDim g_strSelPath(5, 1)
        ReDim g_strInsertData(1, 1)
        For i As Integer = 0 To 1
            g_strSelPath(0, i) = WhiteImage("row" & i & ".png")
            ' Rows 0, 3, 4 and 5 of each column hold the path, the 120 x 80 size and PNG, as the
            ' other tests fill them.
            g_strSelPath(1, i) = "0" : g_strSelPath(3, i) = "120" : g_strSelPath(4, i) = "80" : g_strSelPath(5, i) = "PNG"
        Next
        ' Row 0 gets text and row 1 an empty string, so only out0.png should gain dark pixels.
        g_strInsertData(0, 0) = "文字"
        g_strInsertData(0, 1) = ""
        For i As Integer = 0 To 1
            Dim strName As String = "out" & i & ".png"
            Dim strSave As String = m_strOut & Path.DirectorySeparatorChar
            ' An empty string back means success; strSave is the output folder ending in a
            ' separator, and strName the file name.
            Assert.Equal("", MakeImg("", 1, i, g_strSelPath(0, i), Nothing, New Imaging.EncoderParameters, New SolidBrush(Color.White), 0, 1, 3, "0", strName, strSave, {120, 120}, 0, 0, 72, 1, 2, 2, 5, 5, False, ""))
        Next
        Assert.True(DarkPixels(Path.Combine(m_strOut, "out0.png")) > 20)
        Assert.Equal(0, DarkPixels(Path.Combine(m_strOut, "out1.png")))
        ' Drawing each row's text leaves g_strWriteCom at the "0" set above.
        Assert.Equal("0", g_strWriteCom)
    End Sub

End Class
