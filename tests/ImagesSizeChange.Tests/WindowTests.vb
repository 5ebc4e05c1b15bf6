''' <summary>The preview, rename and version windows, opened from the main window's menu.</summary>
Public Class WindowTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own main window and its own
    ''' folder, with one.png (40 x 20) and two.png (20 x 40) listed as items 0 and 1.
    ''' </summary>
    Private ReadOnly m_objMain As FclsMain
    Private ReadOnly m_strFolder As String = NewFolder()

    Public Sub New()
        ' ResetState comes first, so the window opens with first-start settings and an empty list
        ' before the two files are dropped.
        ResetState()
        m_objMain = StartMainWindow()
        Drop(m_objMain, MakeImage(Path.Combine(m_strFolder, "one.png"), 40, 20), MakeImage(Path.Combine(m_strFolder, "two.png"), 20, 40))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_objMain.Close()
    End Sub

    ''' <summary>Opens the preview on the listed image intItem and runs work in it. Returns the message boxes' texts.</summary>
    Private Function RunPreview(ByVal intItem As Integer, ByVal work As Action(Of FclsPreview), Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        ' The preview opens on the selected item; PerformClick returns only after ModalAnswer has
        ' run work in the preview and closed it, with every message box on the way answered with
        ' answer.
        m_objMain.lvwSelectFile.Items(intItem).Selected = True
        Using objAnswer As New ModalAnswer(answer, Sub(objForm) work(DirectCast(objForm, FclsPreview)))
            m_objMain.mnuPreview.PerformClick()
            Return objAnswer.Messages
        End Using
    End Function

    <Fact>
    Public Sub ThePreviewAppliesARotationAndANameToTheList()
        ' Button 16 turns the picture and button 1 applies the changes; the turn shows as 1 in row
        ' 1 of g_strSelPath and in column 7, and the new name keeps the .png extension.
        RunPreview(1, Sub(objPreview)
                          ClickToolBar(objPreview.ToolBar1, 16)
                          objPreview.txtName.Text = "turned"
                          ClickToolBar(objPreview.ToolBar1, 1)
                      End Sub)
        Assert.Equal({"turned.png", "1"}, {g_strSelPath(2, 1), g_strSelPath(1, 1)})
        Assert.Equal("turned.png", m_objMain.lvwSelectFile.Items(1).SubItems(0).Text)
        Assert.Equal("1", m_objMain.lvwSelectFile.Items(1).SubItems(7).Text)
        ' The other item keeps its name.
        Assert.Equal("one.png", m_objMain.lvwSelectFile.Items(0).Text)
    End Sub

    <Fact>
    Public Sub ANewNameStaysPendingWhileThePictureIsTurnedAndTurnedBack()
        Dim blnPending As Boolean
        ' Turning with 16 and back with 15 must not drop the typed name: the save button stays
        ' enabled, the text is kept, and the stored turn ends at 0.
        RunPreview(1, Sub(objPreview)
                          objPreview.txtName.Text = "kept"
                          ClickToolBar(objPreview.ToolBar1, 16)
                          ClickToolBar(objPreview.ToolBar1, 15)
                          blnPending = objPreview.tbbSave.Enabled And objPreview.txtName.Text = "kept"
                          ClickToolBar(objPreview.ToolBar1, 1)
                      End Sub)
        Assert.True(blnPending)
        Assert.Equal({"kept.png", "0"}, {g_strSelPath(2, 1), g_strSelPath(1, 1)})
    End Sub

    <Fact>
    Public Sub ACmykPictureIsDrawnConvertedWithTheDetailsOfItsFile()
        ' The CMYK file becomes item 2, after the two files from the constructor.
        Dim strCmyk As String = Path.Combine(m_strFolder, "cmyk.jpg")
        File.Copy(Path.Combine("data", "cmyk.jpg"), strCmyk)
        Drop(m_objMain, strCmyk)
        Dim strTexts As New List(Of String)
        Dim objPixel As Color
        ' Cancel answers the save question, so the close is cancelled after the converted copy was
        ' deleted; turning the picture back draws it again.
        Dim strMessages As List(Of String) = RunPreview(2, Sub(objPreview)
                                                               ClickToolBar(objPreview.ToolBar1, 16)
                                                               ClickToolBar(objPreview.ToolBar1, 0)
                                                               ClickToolBar(objPreview.ToolBar1, 15)
                                                               ' The status bar must show the file's own path and
                                                               ' the folder box its folder, even though a converted
                                                               ' copy is what was drawn.
                                                               strTexts.AddRange({objPreview.tsslPath.Text, objPreview.txtDirectory.Text})
                                                               Dim objImage As Bitmap = DirectCast(objPreview.picPreview.Image, Bitmap)
                                                               ' If no image is shown, the pixel stays empty and
                                                               ' the red check below fails.
                                                               If objImage IsNot Nothing Then objPixel = objImage.GetPixel(objImage.Width \ 2, objImage.Height \ 2)
                                                           End Sub, DialogResult.Cancel)
        ' Only one message box appeared: the save question.
        Assert.Equal({"変更内容を反映しますか？"}, strMessages)
        Assert.Equal({strCmyk, m_strFolder}, strTexts)
        Assert.True(objPixel.R > 200 And objPixel.B < 60)
    End Sub

    <Fact>
    Public Sub AResizedPreviewPlacesThePictureByItsShownSize()
        ' big.png becomes item 2, while the preview opens on item 0, the 40 x 20 one.png.
        Drop(m_objMain, MakeImage(Path.Combine(m_strFolder, "big.png"), 900, 700))
        ' Where the picture is after each resize, and where its shown size puts it then (0 at most).
        Dim objPlaces As New List(Of Point)
        Dim objCentres As New List(Of Point)
        RunPreview(0, Sub(objPreview)
                          ' Each Resize records the picture's place and the place the test
                          ' expects: half the room the window leaves beside the shown picture,
                          ' less 12 across and 81 down, and never below 0; a window 312 wide with
                          ' a picture 52 wide gives (312 - 12 - 52) \ 2 = 124.
                          AddHandler objPreview.Resize, Sub()
                                                            objPlaces.Add(objPreview.picPreview.Location)
                                                            objCentres.Add(New Point(Math.Max((objPreview.Width - 12 - objPreview.picPreview.Width) \ 2, 0), Math.Max((objPreview.Height - 81 - objPreview.picPreview.Height) \ 2, 0)))
                                                        End Sub
                          ' 40 x 20 at 130 % is shown 52 x 26.
                          For i As Integer = 1 To 3
                              ClickToolBar(objPreview.ToolBar1, 13)
                          Next
                          ' Growing the window fires Resize, so the small picture has to move to
                          ' its new centre.
                          objPreview.Size = New Size(objPreview.Width + 100, objPreview.Height + 60)
                          ' A picture larger than the window stays where all of it can be scrolled to.
                          ClickToolBar(objPreview.ToolBar1, 6)
                          ClickToolBar(objPreview.ToolBar1, 12)
                          ' After buttons 6 and 12 the picture is larger than the room, so
                          ' shrinking the window expects the place 0, 0.
                          objPreview.Size = New Size(objPreview.Width - 50, objPreview.Height - 30)
                      End Sub)
        ' The lists match only if every resize placed the picture where its shown size puts it,
        ' and Last needs at least one resize to have happened.
        Assert.Equal(objCentres, objPlaces)
        Assert.Equal(Point.Empty, objPlaces.Last())
    End Sub

    ''' <summary>
    ''' Opens the rename window, asks for the names pic01 and pic02 and presses the button that pickButton
    ''' picks (変更 or 設定). Returns the message boxes' texts, the window, and whether it had closed itself.
    ''' </summary>
    Private Function RunReName(ByVal pickButton As Func(Of FclsReName, Button), ByRef objShown As FclsReName, ByRef blnClosed As Boolean) As List(Of String)
        ' objWindow and blnHidden are set inside the handler while the modal window is open, and
        ' are copied to the ByRef results once PerformClick has returned.
        Dim objWindow As FclsReName = Nothing
        Dim blnHidden As Boolean
        Using objAnswer As New ModalAnswer(handler:=Sub(objForm)
                                                        objWindow = DirectCast(objForm, FclsReName)
                                                        objWindow.btnFile.Checked = True
                                                        objWindow.optFile2.Checked = True
                                                        objWindow.txtName.Text = "pic"
                                                        objWindow.txtDigits.Text = "2"
                                                        objWindow.txtStart.Text = "1"
                                                        pickButton(objWindow).PerformClick()
                                                        ' Visibility is read straight after the click,
                                                        ' before ModalAnswer would close the window itself,
                                                        ' so it tells whether the button closed it.
                                                        blnHidden = Not objWindow.Visible
                                                    End Sub)
            m_objMain.mnuReName.PerformClick()
            objShown = objWindow
            blnClosed = blnHidden
            Return objAnswer.Messages
        End Using
    End Function

    <Fact>
    Public Sub RenamingOnDiskMovesTheFilesWithinTheirFolder()
        ' The literals passed ByRef are ignored; the name pic with two digits from 1 gives pic01
        ' and pic02.
        Assert.Contains("ファイル名を変更しました。", RunReName(Function(x) x.btnReName, Nothing, False))
        Assert.Equal({"pic01.png", "pic02.png"}, Directory.GetFiles(m_strFolder).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x))
        ' The full path in the list follows the file on disk.
        Assert.Equal(Path.Combine(m_strFolder, "pic02.png"), g_strSelPath(0, 1))
        Assert.Equal({"pic01.png", "pic02.png"}, m_objMain.lvwSelectFile.Items.Cast(Of ListViewItem).Select(Function(x) x.Text))
    End Sub

    <Fact>
    Public Sub SettingNewNamesChangesTheListOnlyAndClosesTheWindow()
        Dim objShown As FclsReName = Nothing
        Dim blnClosed As Boolean
        ' btnSetup closes the rename window itself: it is hidden straight after the click and
        ' disposed by the time the menu call returns, while the files on disk keep their old
        ' names.
        RunReName(Function(x) x.btnSetup, objShown, blnClosed)
        Assert.True(blnClosed)
        Assert.True(objShown.IsDisposed)
        Assert.Equal({"pic01.png", "pic02.png"}, m_objMain.lvwSelectFile.Items.Cast(Of ListViewItem).Select(Function(x) x.Text))
        Assert.Equal({"one.png", "two.png"}, Directory.GetFiles(m_strFolder).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub RenamingByDateNamesTheFilesByTheirLastModifiedDate()
        ' Here a creation time reads no later than the modification, so a modified date ahead of
        ' today is what tells the two apart.
        Dim strDate As String = Date.Today.AddYears(1).ToString("yyyyMMdd")
        For Each strFile As String In Directory.GetFiles(m_strFolder)
            File.SetLastWriteTime(strFile, Date.Today.AddYears(1))
        Next
        RunReName(Function(x)
                      ' Checking optFile3 in the button picker overrides the optFile2 choice the
                      ' handler made just before.
                      x.optFile3.Checked = True
                      Return x.btnReName
                  End Function, Nothing, False)
        Assert.Equal({strDate & "0001.png", strDate & "0002.png"}, Directory.GetFiles(m_strFolder).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub AWrongSerialLeavesTheFreeEdition()
        Using objAnswer As New ModalAnswer(handler:=Sub(objForm)
                                                        Dim objVersion As FclsVersion = DirectCast(objForm, FclsVersion)
                                                        objVersion.txtSerial1.Text = "A"
                                                        objVersion.txtSerial2.Text = "1"
                                                        ' The serial is rejected; ModalAnswer records the
                                                        ' one error message and presses OK.
                                                        objVersion.btnSerial.PerformClick()
                                                    End Sub)
            m_objMain.mnuVersion.PerformClick()
            Assert.Equal({"入力したシリアルナンバーに誤りがあります。"}, objAnswer.Messages)
        End Using
        ' The user flag stays False and the window title still ends with Free.
        Assert.False(g_blnUser)
        Assert.EndsWith(" Free", m_objMain.Text)
    End Sub

End Class
