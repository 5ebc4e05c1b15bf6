Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Answers the modal windows that open while a test drives the program.</summary>
Friend NotInheritable Class ModalAnswer
    Implements IDisposable

    ''' <summary>The texts of the message boxes that were answered.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly m_answer As DialogResult
    Private ReadOnly m_handler As Action(Of Form)
    Private ReadOnly m_handled As New HashSet(Of Form)
    Private WithEvents m_timer As New Timer With {.Interval = 100}

    ''' <param name="answer">The button pressed in each message box.</param>
    ''' <param name="handler">Works in each other modal form, then closes it.</param>
    Public Sub New(Optional ByVal answer As DialogResult = DialogResult.OK, Optional ByVal handler As Action(Of Form) = Nothing)
        m_answer = answer
        m_handler = handler
        m_timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles m_timer.Tick
        For Each objForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' The progress windows run and close by themselves.
            If Not objForm.Modal OrElse Not objForm.Visible OrElse m_handled.Contains(objForm) OrElse TypeOf objForm Is FclsProgressPreview OrElse TypeOf objForm Is FclsProgressPractice Then Continue For
            m_handled.Add(objForm)
            Dim objText As FieldInfo = objForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If objText IsNot Nothing Then
                Messages.Add(CStr(objText.GetValue(objForm)))
                objForm.DialogResult = m_answer
            ElseIf m_handler IsNot Nothing Then
                ' Posted, so that the timer ticks again for the message boxes that the handler opens.
                Dim objDialog As Form = objForm
                objForm.BeginInvoke(Sub()
                                        m_handler(objDialog)
                                        If objDialog.DialogResult = DialogResult.None Then objDialog.Close()
                                    End Sub)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_timer.Dispose()
    End Sub
End Class

Friend Module TestFiles
    ''' <summary>Default settings, saved, and an empty list: the state of a first start.</summary>
    Public Sub ResetState()
        SetDefaultValue()
        g_intBatchKind = 0
        g_intSaveFlg = 0
        g_blnWebp = False
        WriteKeys()
        ReDim g_strSelPath(5, 0)
        ReDim g_strInsertData(1, 0)
        g_intSNum = -1
        g_strCmd = Nothing
    End Sub

    ''' <summary>A new empty folder under the temporary folder.</summary>
    Public Function NewFolder() As String
        Dim strPath As String = Path.Combine(Path.GetTempPath(), "isc_pro-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(strPath)
        Return strPath
    End Function

    ''' <summary>Writes a picture of one colour, with a margin of another colour when intMargin is above 0.</summary>
    Public Function MakeImage(ByVal strPath As String, ByVal intW As Integer, ByVal intH As Integer, Optional ByVal intMargin As Integer = 0) As String
        Using objBmp As New Bitmap(intW, intH), objGr As Graphics = Graphics.FromImage(objBmp)
            objGr.Clear(Color.White)
            objGr.FillRectangle(Brushes.Blue, intMargin, intMargin, intW - intMargin * 2, intH - intMargin * 2)
            Select Case Path.GetExtension(strPath)
                Case ".jpg" : objBmp.Save(strPath, Imaging.ImageFormat.Jpeg)
                Case Else : objBmp.Save(strPath, Imaging.ImageFormat.Png)
            End Select
        End Using
        Return strPath
    End Function

    ''' <summary>Clicks a control that has no PerformClick, such as a check box, as the user does.</summary>
    Public Sub ClickControl(ByVal objControl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(objControl, {EventArgs.Empty})
    End Sub

    ''' <summary>Clicks a button of a toolbar, as the user does.</summary>
    Public Sub ClickToolBar(ByVal objToolBar As ToolBar, ByVal intButton As Integer)
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(objToolBar, {New ToolBarButtonClickEventArgs(objToolBar.Buttons(intButton))})
    End Sub

    ''' <summary>Starts the program with no arguments and shows its main window, as Sub Main does.</summary>
    Public Function StartMainWindow() As FclsMain
        Assert.True(mdlMain.Main({"isc_pro.exe"}))
        Dim objMain As FclsMain = Global.Images_Size_Change.My.MyProject.Forms.FclsMain
        objMain.Show()
        Return objMain
    End Function

    ''' <summary>Drops files and folders on the main window's list.</summary>
    Public Sub Drop(ByVal objMain As FclsMain, ByVal ParamArray strPaths() As String)
        Dim objData As New DataObject(DataFormats.FileDrop, strPaths)
        objMain.GetType().GetMethod("LvwSelectFile_DragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(objMain, {objMain.lvwSelectFile, New DragEventArgs(objData, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
    End Sub

    ''' <summary>Types a path into Mono's open or save dialog and presses its OK button.</summary>
    Public Sub AnswerFileDialog(ByVal objForm As Form, ByVal strPath As String)
        objForm.Controls.OfType(Of ComboBox)().First(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown).Text = strPath
        objForm.Controls.OfType(Of Button)().First(Function(x) x.Text = "Save" Or x.Text = "Open").PerformClick()
    End Sub

    ''' <summary>Width and height of a picture file.</summary>
    Public Function ImageSize(ByVal strPath As String) As Size
        Using objBmp As New Bitmap(strPath)
            Return objBmp.Size
        End Using
    End Function
End Module
