''' <summary>The preview, rename and version windows, opened from the main window's menu.</summary>
Public Class WindowTests
    Implements IDisposable

    Private ReadOnly m_objMain As FclsMain
    Private ReadOnly m_strFolder As String = NewFolder()

    Public Sub New()
        ResetState()
        m_objMain = StartMainWindow()
        Drop(m_objMain, MakeImage(Path.Combine(m_strFolder, "one.png"), 40, 20), MakeImage(Path.Combine(m_strFolder, "two.png"), 20, 40))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_objMain.Close()
    End Sub

    <Fact>
    Public Sub ThePreviewAppliesARotationAndANameToTheList()
        m_objMain.lvwSelectFile.Items(1).Selected = True
        Using New ModalAnswer(handler:=Sub(objForm)
                                           Dim objPreview As FclsPreview = DirectCast(objForm, FclsPreview)
                                           ClickToolBar(objPreview.ToolBar1, 16)
                                           objPreview.txtName.Text = "turned"
                                           ClickToolBar(objPreview.ToolBar1, 1)
                                       End Sub)
            m_objMain.mnuPreview.PerformClick()
        End Using
        Assert.Equal({"turned.png", "1"}, {g_strSelPath(2, 1), g_strSelPath(1, 1)})
        Assert.Equal("turned.png", m_objMain.lvwSelectFile.Items(1).SubItems(0).Text)
        Assert.Equal("1", m_objMain.lvwSelectFile.Items(1).SubItems(7).Text)
        Assert.Equal("one.png", m_objMain.lvwSelectFile.Items(0).Text)
    End Sub

    ''' <summary>
    ''' Opens the rename window, asks for the names pic01 and pic02 and presses the button that pickButton
    ''' picks (変更 or 設定). Returns the message boxes' texts, the window, and whether it had closed itself.
    ''' </summary>
    Private Function RunReName(ByVal pickButton As Func(Of FclsReName, Button), ByRef objShown As FclsReName, ByRef blnClosed As Boolean) As List(Of String)
        Dim objWindow As FclsReName = Nothing
        Dim blnHidden As Boolean
        Using objAnswer As New ModalAnswer(handler:=Sub(objForm)
                                                        objWindow = DirectCast(objForm, FclsReName)
                                                        objWindow.btnFile.Checked = True
                                                        objWindow.optFile2.Checked = True
                                                        objWindow.txtName.Text = "pic"
                                                        objWindow.txtBeam.Text = "2"
                                                        objWindow.txtStart.Text = "1"
                                                        pickButton(objWindow).PerformClick()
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
        Assert.Contains("ファイル名を変更しました。", RunReName(Function(x) x.btnReName, Nothing, False))
        Assert.Equal({"pic01.png", "pic02.png"}, Directory.GetFiles(m_strFolder).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x))
        Assert.Equal(Path.Combine(m_strFolder, "pic02.png"), g_strSelPath(0, 1))
        Assert.Equal({"pic01.png", "pic02.png"}, m_objMain.lvwSelectFile.Items.Cast(Of ListViewItem).Select(Function(x) x.Text))
    End Sub

    <Fact>
    Public Sub SettingNewNamesChangesTheListOnlyAndClosesTheWindow()
        Dim objShown As FclsReName = Nothing
        Dim blnClosed As Boolean
        RunReName(Function(x) x.btnSetup, objShown, blnClosed)
        Assert.True(blnClosed)
        Assert.True(objShown.IsDisposed)
        Assert.Equal({"pic01.png", "pic02.png"}, m_objMain.lvwSelectFile.Items.Cast(Of ListViewItem).Select(Function(x) x.Text))
        Assert.Equal({"one.png", "two.png"}, Directory.GetFiles(m_strFolder).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub AWrongSerialLeavesTheFreeEdition()
        Using objAnswer As New ModalAnswer(handler:=Sub(objForm)
                                                        Dim objVersion As FclsVersion = DirectCast(objForm, FclsVersion)
                                                        objVersion.txtSerial1.Text = "A"
                                                        objVersion.txtSerial2.Text = "1"
                                                        objVersion.btnSerial.PerformClick()
                                                    End Sub)
            m_objMain.mnuVersion.PerformClick()
            Assert.Equal({"入力したシリアルナンバーに誤りがあります。"}, objAnswer.Messages)
        End Using
        Assert.False(g_blnUser)
        Assert.EndsWith(" Free", m_objMain.Text)
    End Sub

End Class
