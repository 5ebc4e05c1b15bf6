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

    <Fact>
    Public Sub RenamingOnDiskMovesTheFilesWithinTheirFolder()
        Using objAnswer As New ModalAnswer(handler:=Sub(objForm)
                                                        Dim objReName As FclsReName = DirectCast(objForm, FclsReName)
                                                        objReName.btnFile.Checked = True
                                                        objReName.optFile2.Checked = True
                                                        objReName.txtName.Text = "pic"
                                                        objReName.txtBeam.Text = "2"
                                                        objReName.txtStart.Text = "1"
                                                        objReName.btnReName.PerformClick()
                                                    End Sub)
            m_objMain.mnuReName.PerformClick()
            Assert.Contains("ファイル名を変更しました。", objAnswer.Messages)
        End Using
        Assert.Equal({"pic01.png", "pic02.png"}, Directory.GetFiles(m_strFolder).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x))
        Assert.Equal(Path.Combine(m_strFolder, "pic02.png"), g_strSelPath(0, 1))
        Assert.Equal({"pic01.png", "pic02.png"}, m_objMain.lvwSelectFile.Items.Cast(Of ListViewItem).Select(Function(x) x.Text))
    End Sub

    <Fact>
    Public Sub SettingNewNamesChangesTheListOnlyAndClosesTheWindow()
        Dim objShown As Form = Nothing
        Dim blnClosed As Boolean
        Using New ModalAnswer(handler:=Sub(objForm)
                                           objShown = objForm
                                           Dim objReName As FclsReName = DirectCast(objForm, FclsReName)
                                           objReName.btnFile.Checked = True
                                           objReName.optFile2.Checked = True
                                           objReName.txtName.Text = "pic"
                                           objReName.txtBeam.Text = "2"
                                           objReName.txtStart.Text = "1"
                                           objReName.btnSetup.PerformClick()
                                           blnClosed = Not objForm.Visible
                                       End Sub)
            m_objMain.mnuReName.PerformClick()
        End Using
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
