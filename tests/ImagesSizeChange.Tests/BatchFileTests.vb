Imports System.Text.RegularExpressions

''' <summary>The batch-file maker, opened from the main window.</summary>
Public Class BatchFileTests
    Implements IDisposable

    ''' <summary>
    ''' The main window for this test; xUnit builds a new instance of the class for each test, so
    ''' every test opens its own window and closes it in Dispose.
    ''' </summary>
    Private ReadOnly m_objMain As FclsMain

    Public Sub New()
        ' ResetState runs before the window opens, so the window starts from the same globals in
        ' every test.
        ResetState()
        m_objMain = StartMainWindow()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_objMain.Close()
    End Sub

    ''' <summary>Fills the maker through setUp, presses save and answers the save dialog with strBatch.</summary>
    Private Function MakeBatchFile(ByVal setUp As Action(Of FclsMakeBatchFile), ByVal strBatch As String) As List(Of String)
        ' Every modal form raised during the menu click reaches this handler: the maker is filled
        ' and saved, and any other form, the save dialog, is answered with strBatch.
        Using objAnswer As New ModalAnswer(handler:=Sub(objForm)
                                                        If TypeOf objForm Is FclsMakeBatchFile Then
                                                            setUp(DirectCast(objForm, FclsMakeBatchFile))
                                                            ' Save is pressed while the maker is still modal, so
                                                            ' the file dialog it opens comes back into this same
                                                            ' handler through the Else branch.
                                                            DirectCast(objForm, FclsMakeBatchFile).btnSave.PerformClick()
                                                        Else
                                                            AnswerFileDialog(objForm, strBatch)
                                                        End If
                                                    End Sub)
            m_objMain.mnuMakeBatchFile.PerformClick()
            ' The texts of the message boxes shown during the click; an empty list means the maker
            ' raised no error.
            Return objAnswer.Messages
        End Using
    End Function

    <Fact>
    Public Sub TheBatchLineConvertsAFolderInParameterMode()
        Dim strIn As String = NewFolder()
        MakeImage(Path.Combine(strIn, "big.png"), 400, 200)
        Dim strOut As String = Path.Combine(NewFolder(), "out dir")
        ' Set before the maker opens, so the colour reaches the batch line as argument 12,
        ' asserted below.
        g_strColor = "0,128,64"
        Dim strBatch As String = Path.Combine(NewFolder(), "run.bat")
        Dim strMessages As List(Of String) = MakeBatchFile(Sub(objForm)
                                                               objForm.txtInDir.Text = strIn
                                                               objForm.txtOutDir.Text = strOut
                                                               objForm.txtLName.Text = "_small"
                                                               ' The kind index shows up in the line as the
                                                               ' argument "3" checked below.
                                                               objForm.cboKind.SelectedIndex = 3
                                                               objForm.cboType.SelectedIndex = 4
                                                               objForm.txtWidth.Text = "100"
                                                               objForm.txtHeight.Text = "80"
                                                               ' The detail dialog fills the position boxes.
                                                               Using New ModalAnswer(handler:=Sub(objDetail)
                                                                                                  DirectCast(objDetail, FclsSizeDetail).optPoint_2.Checked = True
                                                                                                  DirectCast(objDetail, FclsSizeDetail).btnOK.PerformClick()
                                                                                              End Sub)
                                                                   ' The detail dialog is modal too, so a nested
                                                                   ' ModalAnswer handles it; choosing optPoint_2 and
                                                                   ' pressing OK puts "2" into txtPoint0.
                                                                   objForm.btnSizeDetail.PerformClick()
                                                               End Using
                                                               Assert.Equal("2", objForm.txtPoint0.Text)
                                                           End Sub, strBatch)
        Assert.Empty(strMessages)

        Dim strLines() As String = File.ReadAllLines(strBatch)
        Assert.Single(strLines)
        ' Splits the line as a command line would: a quoted run gives its inside without the
        ' quotes, and any other run of non-spaces gives itself, so "out dir" stays one argument;
        ' for example a "b c" d gives a, b c and d.
        Dim strArgs() As String = Regex.Matches(strLines(0), """([^""]*)""|(\S+)").Cast(Of Match)().Select(Function(x) If(x.Groups(1).Success, x.Groups(1).Value, x.Value)).ToArray()
        Assert.Equal(22, strArgs.Length)
        ' Skip(1) passes over the first token, the program, which sits where
        ' Environment.GetCommandLineArgs puts it; the name suffix comes with a leading comma.
        Assert.Equal({strIn, strOut, ",_small", "3"}, strArgs.Skip(1).Take(4))
        Assert.Equal("0,128,64", strArgs(12))
        Assert.Equal("2", strArgs(17))

        ResetState()
        ' The parsed line is handed to Main with its first entry still in place; False means the
        ' batch ran without asking for a window, since mdlStart opens FclsMain only on True.
        Assert.False(mdlMain.Main(strArgs))
        ' Stretched to the given width and height.
        Assert.Equal(New Size(100, 80), ImageSize(Path.Combine(strOut, "big_small.png")))
    End Sub

    <Fact>
    Public Sub AnEmptyInputFolderIsRefusedAndNothingIsWritten()
        Dim strBatch As String = Path.Combine(NewFolder(), "run.bat")
        ' With an empty input folder the maker refuses, saying the input folder must be given.
        Dim strMessages As List(Of String) = MakeBatchFile(Sub(objForm) objForm.txtInDir.Text = "", strBatch)
        Assert.Equal({"入力フォルダを指定してください。"}, strMessages)
        ' A refused input writes no batch file.
        Assert.False(File.Exists(strBatch))
    End Sub

End Class
