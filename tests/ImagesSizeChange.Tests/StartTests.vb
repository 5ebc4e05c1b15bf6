Imports System.Reflection

''' <summary>The start: parameter mode, files on the command line, the main window and the settings.</summary>
Public Class StartTests

    ''' <summary>
    ''' Each test starts from the settings of a first start, saved to disk, because Main and the
    ''' forms read the shared globals and the saved settings that earlier tests may have changed.
    ''' </summary>
    Public Sub New()
        ResetState()
    End Sub

    ''' <summary>
    ''' Two images go in but only one file comes out, as the free edition stops after the first
    ''' file; which of a and b comes first depends on the folder listing, so the name is matched
    ''' with [ab].
    ''' </summary>
    <Fact>
    Public Sub ParameterModeConvertsTheFirstFileInTheFreeEdition()
        Dim strIn As String = NewFolder()
        MakeImage(Path.Combine(strIn, "a.png"), 200, 100)
        MakeImage(Path.Combine(strIn, "b.png"), 100, 200)
        ' The folder out is not created here, so Main has to create it before it can write into
        ' it.
        Dim strOut As String = Path.Combine(NewFolder(), "out")

        ' Main returns False when it ends without opening the main window, as every parameter-mode
        ' run here does; the fourth argument, ",_s", gives the _s on the output name.
        Assert.False(mdlMain.Main({"isc_pro.exe", strIn, strOut, ",_s", "1", "90", "50", "3"}))

        Dim strFiles() As String = Directory.GetFiles(strOut)
        Assert.Single(strFiles)
        Assert.Matches("[ab]_s\.jpg$", strFiles(0))
        ' With type 3 and size 50, the 200 x 100 or 100 x 200 picture comes out with its longer
        ' side at 50, whichever file was taken.
        Assert.Equal(50, Math.Max(ImageSize(strFiles(0)).Width, ImageSize(strFiles(0)).Height))
    End Sub

    <Fact>
    Public Sub ParameterModeWritesErrTxtWhenAFileFails()
        Dim strIn As String = NewFolder()
        MakeImage(Path.Combine(strIn, "a.png"), 40, 40)
        Dim strOut As String = NewFolder()
        ' A folder in the place of the output file makes the save fail.
        Directory.CreateDirectory(Path.Combine(strOut, "a.png"))

        ' Kind 3 keeps the name a.png, so the save targets the folder made above and fails; the
        ' run still ends without a window.
        Assert.False(mdlMain.Main({"isc_pro.exe", strIn, strOut, ",", "3", "90", "20", "3"}))

        ' err.txt is read with code page 932, so that its Japanese message compares equal to the
        ' expected text.
        Dim strErr As String = File.ReadAllText(Path.Combine(strOut, "err.txt"), Text.Encoding.GetEncoding(932))
        Assert.StartsWith("エラーが発生しましたので処理を中止しました。", strErr)
    End Sub

    ''' <summary>A CMYK JPEG, metadata kept with Exif on (a PNG's gamma, a camera JPEG's tags), and method 8.</summary>
    <Theory>
    <InlineData("cmyk.jpg", "7", "0", True)>
    <InlineData("", "7", "1", False)>
    <InlineData("exif6.jpg", "8", "1", False)>
    Public Sub ParameterModeConvertsWhatTheGraphicsLibraryAloneCannot(ByVal strData As String, ByVal strMethod As String, ByVal strExif As String, ByVal blnRed As Boolean)
        Dim strIn As String = NewFolder()
        ' With no data file, the input is a 60 x 40 PNG from MakeImage, blue all over because no
        ' margin is asked for; the other rows copy a prepared picture from the data folder.
        If strData = "" Then MakeImage(Path.Combine(strIn, "a.png"), 60, 40) Else File.Copy(Path.Combine("data", strData), Path.Combine(strIn, strData))
        Dim strOut As String = NewFolder()

        ' The long form passes seventeen arguments, and only the ninth (the method) and the
        ' fifteenth (the Exif switch) come from the row; type 0 is used with size 100.
        Assert.False(mdlMain.Main({"isc_pro.exe", strIn, strOut, ",_s", "3", "90", "100", "0", strMethod, "0", "0", "72", "255,255,255", "0", strExif, "0", "0"}))

        ' A missing err.txt shows that no file failed, and Single requires exactly one output
        ' file.
        Assert.False(File.Exists(Path.Combine(strOut, "err.txt")))
        Using objBmp As New Bitmap(Directory.GetFiles(strOut).Single())
            ' Only the centre pixel is tested; the two asserts together require it to be either
            ' clearly red or clearly blue, as the row says, and never anything in between.
            Dim objPixel As Color = objBmp.GetPixel(objBmp.Width \ 2, objBmp.Height \ 2)
            Assert.Equal(blnRed, objPixel.R > 200 And objPixel.B < 60)
            Assert.Equal(Not blnRed, objPixel.B > 200 And objPixel.R < 60)
        End Using
    End Sub

    ''' <summary>
    ''' Each row pairs output kind 1 with a size and type that the program refuses; a refused run
    ''' writes nothing at all, not even err.txt, so the output folder must stay empty.
    ''' </summary>
    <Theory>
    <InlineData("1", "abc", "3")>
    <InlineData("1", "5:50", "4")>
    <InlineData("1", "200", "6")>
    <InlineData("1", "50", "9")>
    Public Sub ParameterModeRefusesBadArguments(ByVal strKind As String, ByVal strSize As String, ByVal strType As String)
        Dim strIn As String = NewFolder()
        MakeImage(Path.Combine(strIn, "a.png"), 40, 40)
        Dim strOut As String = NewFolder()

        Assert.False(mdlMain.Main({"isc_pro.exe", strIn, strOut, ",_s", strKind, "90", strSize, strType}))
        Assert.Empty(Directory.GetFileSystemEntries(strOut))
    End Sub

    <Fact>
    Public Sub ParameterModeNeedsAnExistingInputFolderAndAnOutputKind()
        Dim strOut As String = NewFolder()
        Assert.False(mdlMain.Main({"isc_pro.exe", Path.Combine(strOut, "none"), strOut, ",_s", "1", "90", "50", "3"}))
        ' An output kind outside 0 to 4 is no parameter mode: the main window opens.
        Assert.True(mdlMain.Main({"isc_pro.exe", NewFolder(), strOut, ",_s", "7", "90", "50", "3"}))
        ' Neither run wrote into the output folder; the second one returned True only to ask for
        ' the window, which this test never shows.
        Assert.Empty(Directory.GetFileSystemEntries(strOut))
    End Sub

    <Fact>
    Public Sub AProgramUnderAnotherNameDeletesTheOldDataBesideItAndNotItself()
        Dim strDir As String = NewFolder()
        ' Every file of the test build except the .pdb files is copied, with isc_pro.exe renamed
        ' to Isc_Pro.exe, so the program runs from a folder of its own under a name that differs
        ' only in case.
        For Each strFile As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory).Where(Function(x) Not x.EndsWith(".pdb"))
            File.Copy(strFile, Path.Combine(strDir, Path.GetFileName(strFile).Replace("isc_pro.exe", "Isc_Pro.exe")))
        Next
        Directory.CreateDirectory(Path.Combine(strDir, "data"))
        ' A data folder and a dat file are placed beside the program as old data for it to delete.
        File.WriteAllText(Path.Combine(strDir, "dat"), "old")
        ' Parameter mode with an input folder that does not exist ends at once, with no window.
        Dim strArgs As String = String.Format("""{0}"" /nonexistent ""{1}"" ,_s 1 90 50 3", Path.Combine(strDir, "Isc_Pro.exe"), strDir)
        ' The copy runs under mono in a process of its own, so the deletion works on the files
        ' beside that copy; the run must end within 60 seconds.
        Using objProcess As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", strArgs) With {.UseShellExecute = False})
            Assert.True(objProcess.WaitForExit(60000))
        End Using
        ' The renamed program itself stays, while both old entries are gone.
        Assert.True(File.Exists(Path.Combine(strDir, "Isc_Pro.exe")))
        Assert.False(Directory.Exists(Path.Combine(strDir, "data")))
        Assert.False(File.Exists(Path.Combine(strDir, "dat")))
    End Sub

    <Fact>
    Public Sub FilesOnTheCommandLineAreConvertedWithBatchKind2()
        Dim strIn As String = NewFolder()
        Dim strFile As String = MakeImage(Path.Combine(strIn, "photo.png"), 300, 150)
        Dim strOut As String = NewFolder()
        ' These settings are saved by WriteKeys before Main runs, because Main given only file
        ' paths works by the saved settings.
        g_intBatchKind = 2
        g_strSavePath = strOut
        g_intSaveKind = 0
        g_intKind = 3
        ' Type 6 scales by the rate, not by the size.
        g_intType = 6
        g_strRate = "20"
        g_strSize = "100"
        WriteKeys()
        ' ResetState in Finally puts the saved settings back even when an assert fails, so later
        ' tests do not start with batch kind 2.
        Try
            Using objAnswer As New ModalAnswer()
                ' ModalAnswer presses OK in the single message box the free edition shows and
                ' records its text.
                Assert.False(mdlMain.Main({"isc_pro.exe", strFile}))
                Assert.Equal({"ユーザー登録未済みの為、１ファイルのみで終了しました。"}, objAnswer.Messages)
            End Using
        Finally
            ResetState()
        End Try
        ' Rate 20 on a 300 x 150 picture gives 60 x 30, and the file keeps the name photo.png in
        ' the save folder.
        Assert.Equal(New Size(60, 30), ImageSize(Path.Combine(strOut, "photo.png")))
    End Sub

    <Fact>
    Public Sub WriteKeysAndReadKeysBringTheSettingsBack()
        g_intBatchKind = 1
        g_strSavePath = "/tmp/saved"
        g_strQuality = "75"
        g_intType = 6
        g_strRate = "40"
        g_strMargin(7) = "33"
        g_blnWebp = True
        g_intMainFormWidth = 900
        WriteKeys()
        ' SetDefaultValue wipes the values written above; g_blnWebp and g_intBatchKind are also
        ' set by hand, as ResetState does, so their restored values can only come from ReadKeys.
        SetDefaultValue()
        g_blnWebp = False
        g_intBatchKind = 0
        ReadKeys()
        Assert.Equal(1, g_intBatchKind)
        Assert.Equal("/tmp/saved", g_strSavePath)
        Assert.Equal("75", g_strQuality)
        Assert.Equal(6, g_intType)
        Assert.Equal("40", g_strRate)
        Assert.Equal("33", g_strMargin(7))
        Assert.True(g_blnWebp)
        Assert.Equal(900, g_intMainFormWidth)
        ResetState()
    End Sub

    <Fact>
    Public Sub TheMainWindowListsTheImagesAddedToIt()
        Dim strIn As String = NewFolder()
        MakeImage(Path.Combine(strIn, "wide.png"), 90, 30)
        MakeImage(Path.Combine(strIn, "tall.jpg"), 20, 60)
        ' The text file is dropped along with the images but left out of the list, so three of the
        ' four files are listed.
        File.WriteAllText(Path.Combine(strIn, "note.txt"), "no image")
        ' A camera picture whose Exif orientation (6) asks for a quarter turn.
        File.Copy(Path.Combine("data", "exif6.jpg"), Path.Combine(strIn, "turned.jpg"))
        Dim objMain As FclsMain = Global.Images_Size_Change.My.MyProject.Forms.FclsMain
        objMain.Show()
        Try
            Drop(objMain, strIn)
            Assert.Equal(3, objMain.lvwSelectFile.Items.Count)
            ' g_intSNum holds the index of the last entry, 2 for three entries, and g_strPath
            ' holds the dropped folder.
            Assert.Equal(2, g_intSNum)
            Assert.Equal(strIn, g_strPath)
            Dim objRow As ListViewItem = objMain.lvwSelectFile.Items.Cast(Of ListViewItem).First(Function(x) x.Text = "tall.jpg")
            ' The subitems hold the name, the width and height in pixels, the size in bytes and
            ' the format; column 7 reads 1 for the picture turned by Exif.
            Assert.Equal({"tall.jpg", "20", "60"}, {objRow.SubItems(0).Text, objRow.SubItems(1).Text, objRow.SubItems(2).Text})
            Assert.Matches("^\d+ バイト$", objRow.SubItems(3).Text)
            Assert.Equal("JPEG", objRow.SubItems(4).Text)
            Assert.Equal("1", objMain.lvwSelectFile.Items.Cast(Of ListViewItem).First(Function(x) x.Text = "turned.jpg").SubItems(7).Text)

            ' The thumbnail menu switches to large icons and builds one thumbnail per listed
            ' image, each g_intThumSize wide; a second click returns to the detail view with the
            ' list unchanged.
            objMain.mnuThumbnail.PerformClick()
            Assert.Equal(View.LargeIcon, objMain.lvwSelectFile.View)
            Assert.All(objMain.iltSelectThum.Images.Cast(Of Image), Sub(x) Assert.Equal(g_intThumSize, x.Width))
            Assert.Equal(3, objMain.iltSelectThum.Images.Count)
            objMain.mnuThumbnail.PerformClick()
            Assert.Equal(View.Details, objMain.lvwSelectFile.View)
            Assert.Equal(3, objMain.lvwSelectFile.Items.Count)
        Finally
            objMain.Close()
            g_intFileFlg = 1
        End Try
    End Sub

    <Fact>
    Public Sub SortingKeepsTheListAndGStrSelPathInOneOrderAndClearEmptiesBoth()
        Dim strIn As String = NewFolder()
        Dim strFiles() As String = {MakeImage(Path.Combine(strIn, "b.png"), 30, 10), MakeImage(Path.Combine(strIn, "a.png"), 10, 10), MakeImage(Path.Combine(strIn, "c.png"), 20, 10)}
        Dim objMain As FclsMain = Global.Images_Size_Change.My.MyProject.Forms.FclsMain
        objMain.Show()
        Try
            Drop(objMain, strFiles)
            ' The column-click handler is private, so it is called through reflection; column 1
            ' sorts by width, giving a (10), c (20), b (30).
            objMain.GetType().GetMethod("LvwSelectFile_ColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(objMain, {objMain.lvwSelectFile, New ColumnClickEventArgs(1)})
            Assert.Equal({"a.png", "c.png", "b.png"}, objMain.lvwSelectFile.Items.Cast(Of ListViewItem).Select(Function(x) x.Text))
            ' Row 2 of g_strSelPath holds the names and row 0 the full paths; both are reordered
            ' with the list, so the path of c.png is now at index 1.
            Assert.Equal({"a.png", "c.png", "b.png"}, Enumerable.Range(0, 3).Select(Function(i) g_strSelPath(2, i)))
            Assert.Equal(strFiles(2), g_strSelPath(0, 1))

            ' Clearing leaves g_intSNum at -1 and g_strSelPath with a single column, the same
            ' shape ResetState gives it.
            objMain.mnuClear.PerformClick()
            Assert.Empty(objMain.lvwSelectFile.Items)
            Assert.Equal(-1, g_intSNum)
            Assert.Equal(0, UBound(g_strSelPath, 2))
        Finally
            objMain.Close()
        End Try
    End Sub

End Class
