''' <summary>The size-change dialog, opened from the main window on two listed images.</summary>
Public Class SizeChangeDialogTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh main window per test, with two listed images of opposite shape.
    ''' </summary>
    Private ReadOnly m_objMain As FclsMain
    Private ReadOnly m_strFolder As String = NewFolder()
    Private ReadOnly m_strOut As String = NewFolder()

    Public Sub New()
        ResetState()
        m_objMain = StartMainWindow()
        ' At a longer side of 50, wide.png (200 x 100) becomes 50 x 25 and tall.png (100 x 200)
        ' becomes 25 x 50.
        Drop(m_objMain, MakeImage(Path.Combine(m_strFolder, "wide.png"), 200, 100), MakeImage(Path.Combine(m_strFolder, "tall.png"), 100, 200))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_objMain.Close()
    End Sub

    ''' <summary>
    ''' Opens the dialog, sets a PNG of longer side 50 saved into m_strOut, then runs work in it.
    ''' An overwrite question is answered with strOverwrite. Returns the message boxes' texts.
    ''' </summary>
    Private Function RunDialog(ByVal work As Action(Of FclsSizeChange), Optional ByVal strOverwrite As String = "btnNo") As List(Of String)
        ' The handler acts on fclsMsgBox and FclsSizeChange only; the overwrite question's text is
        ' kept in objAnswer_Asked.
        Using objAnswer As New ModalAnswer(handler:=Sub(objForm)
                                                        If TypeOf objForm Is fclsMsgBox Then
                                                            objAnswer_Asked = DirectCast(objForm, fclsMsgBox).lblMsg.Text
                                                            ' The button is found by control name, so
                                                            ' strOverwrite must name one of the message box's
                                                            ' buttons, such as btnNo.
                                                            DirectCast(objForm.Controls(strOverwrite), Button).PerformClick()
                                                        ElseIf TypeOf objForm Is FclsSizeChange Then
                                                            Dim objDialog As FclsSizeChange = DirectCast(objForm, FclsSizeChange)
                                                            ' Kind 3, type 0 and size 50 give the PNG with a
                                                            ' longer side of 50 that the summary describes.
                                                            objDialog.cboKind.SelectedIndex = 3
                                                            objDialog.cboType.SelectedIndex = 0
                                                            objDialog.txtSize.Text = "50"
                                                            objDialog.optSave0.Checked = True
                                                            objDialog.txtSaveDir.Text = m_strOut
                                                            ' work runs while the dialog is modal and after
                                                            ' these defaults, so it may override any of them.
                                                            work(objDialog)
                                                        End If
                                                    End Sub)
            m_objMain.mnuSizeChange.PerformClick()
            Return objAnswer.Messages
        End Using
    End Function

    ''' <summary>
    ''' Filled inside the handler and read after RunDialog returns.
    ''' </summary>
    Private objAnswer_Asked As String = ""

    <Fact>
    Public Sub PreviewShowsTheConvertedImages()
        Dim objSizes As New List(Of Size)
        Dim strMessages As List(Of String) = RunDialog(Sub(objDialog)
                                                           objDialog.btnPreview.PerformClick()
                                                           ' Preview adds one PictureBox per listed image to
                                                           ' pnlPreview; their sizes are read before the dialog
                                                           ' closes.
                                                           objSizes.AddRange(objDialog.pnlPreview.Controls.OfType(Of PictureBox)().Select(Function(x) x.Image.Size))
                                                       End Sub)
        Assert.Empty(strMessages)
        Assert.Equal({New Size(50, 25), New Size(25, 50)}, objSizes)
        ' A preview writes no file.
        Assert.Empty(Directory.GetFiles(m_strOut))
    End Sub

    <Fact>
    Public Sub ComparisonFillsBothSidesAndReflectReturnsTheLeftSettings()
        Dim objSizes As New List(Of Size)
        Dim strTexts As New List(Of String)
        RunDialog(Sub(objDialog)
                      ' Comparison draws both sides with the current settings; btnComp2 then
                      ' redraws only the right side after the size and colour change.
                      objDialog.btnComparison.PerformClick()
                      ' The right side is redrawn at 80, then the left settings are put back.
                      objDialog.txtSize.Text = "80"
                      ' Blue chosen for the right side, as the colour dialog sets it.
                      objDialog.pnlBgColor.BackColor = Color.Blue
                      ' Besides the panel colour, the colour dialog also sets the private
                      ' m_strColor, so reflection writes the same blue as comma-separated RGB.
                      objDialog.GetType().GetField("m_strColor", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(objDialog, "0,0,255")
                      objDialog.btnComp2.PerformClick()
                      objSizes.Add(objDialog.picComp1.Image.Size)
                      objSizes.Add(objDialog.picComp2.Image.Size)
                      strTexts.Add(objDialog.lblCompL1.Text)
                      strTexts.Add(objDialog.lblCompR2.Text)
                      ' btnDecision1 copies the left side's settings back into the form, so
                      ' txtSize returns to 50.
                      objDialog.btnDecision1.PerformClick()
                      strTexts.Add(objDialog.txtSize.Text)
                  End Sub)
        ' The left side stays 50 x 25; at 80, 200 x 100 becomes 80 x 40 on the right.
        Assert.Equal({New Size(50, 25), New Size(80, 40)}, objSizes)
        ' The label is name, a space, then the size in full-width parentheses.
        Assert.Equal("wide.png （50 x 25 px）", strTexts(0))
        ' Any byte count is accepted; the byte unit appears only for sizes under 1024.
        Assert.Matches("^ファイルサイズ：\d+ バイト$", strTexts(1))
        Assert.Equal("50", strTexts(2))
        ' Closing keeps the left side's white.
        Assert.Equal("255,255,255", g_strColor)
    End Sub

    <Fact>
    Public Sub ExecutionWritesTheFirstFileAndItsWebpCopyAndStopsInTheFreeEdition()
        Dim strMessages As List(Of String) = RunDialog(Sub(objDialog)
                                                           ' Kind 1 gives the .jpg name asserted below, and the
                                                           ' WebP box is clicked as a user would.
                                                           objDialog.cboKind.SelectedIndex = 1
                                                           ClickControl(objDialog.ChkWebp)
                                                           objDialog.btnPractice.PerformClick()
                                                       End Sub)
        Assert.Equal({"ユーザー登録未済みの為、１ファイルのみで終了しました。"}, strMessages)
        ' Only the first image is written, with its WebP copy beside it, before the run stops.
        Assert.Equal({"wide.jpg", "wide.webp"}, Directory.GetFiles(m_strOut).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x))
        Assert.Equal(New Size(50, 25), ImageSize(Path.Combine(m_strOut, "wide.jpg")))
    End Sub

    <Fact>
    Public Sub AnExistingOutputIsAskedAboutThroughFclsMsgBox()
        ' A file already at wide.png's output path raises the overwrite question.
        File.WriteAllText(Path.Combine(m_strOut, "wide.png"), "old")
        Dim strMessages As List(Of String) = RunDialog(Sub(objDialog) objDialog.btnPractice.PerformClick(), "btnNo")
        ' The question names the file it would overwrite.
        Assert.Contains("ファイル名 : wide.png", objAnswer_Asked)
        ' "No" keeps the old file and goes on to the next image.
        Assert.Equal("old", File.ReadAllText(Path.Combine(m_strOut, "wide.png")))
        ' Declining the overwrite does not use up the one-file limit: tall.png is still written
        ' before the run stops.
        Assert.True(File.Exists(Path.Combine(m_strOut, "tall.png")))
        Assert.Equal({"ユーザー登録未済みの為、１ファイルのみで終了しました。"}, strMessages)
    End Sub

    <Fact>
    Public Sub ASubfolderBesideTheSourceIsCreated()
        RunDialog(Sub(objDialog)
                      ' optSave1 saves into a subfolder, named by txtSubFld, inside the source
                      ' image's folder.
                      objDialog.optSave1.Checked = True
                      objDialog.txtSubFld.Text = "small"
                      objDialog.btnPractice.PerformClick()
                  End Sub)
        Assert.Equal(New Size(50, 25), ImageSize(Path.Combine(m_strFolder, "small", "wide.png")))
    End Sub

    <Fact>
    Public Sub AQualityBelowTheSliderIsKeptAndTheNextOpeningStillLocksTheFreeEdition()
        ' Quality 5 is kept as typed in g_strQuality, though it lies below the slider's range.
        RunDialog(Sub(objDialog) objDialog.txtQuality.Text = "5")
        Assert.Equal("5", g_strQuality)
        Dim blnLocked As Boolean
        ' A second opening still disables chkWriteCom.
        RunDialog(Sub(objDialog) blnLocked = Not objDialog.chkWriteCom.Enabled)
        Assert.True(blnLocked)
    End Sub

    ''' <summary>An empty size, one that is no whole number, and an empty resolution.</summary>
    <Theory>
    <InlineData("", "72", "サイズを指定して下さい。")>
    <InlineData("50.5", "72", "サイズを 5 ～ 10000px の範囲で指定してください。")>
    <InlineData("50", "", "解像度に数値以外が指定されています。")>
    Public Sub TheInputCheckRefusesWhatItCannotConvert(ByVal strSize As String, ByVal strDpi As String, ByVal strMessage As String)
        Dim strMessages As List(Of String) = RunDialog(Sub(objDialog)
                                                           objDialog.txtSize.Text = strSize
                                                           objDialog.txtDpi.Text = strDpi
                                                           objDialog.btnPractice.PerformClick()
                                                       End Sub)
        ' Each case gives exactly one refusal message.
        Assert.Equal({strMessage}, strMessages)
        ' A refused input writes nothing.
        Assert.Empty(Directory.GetFiles(m_strOut))
    End Sub

End Class
