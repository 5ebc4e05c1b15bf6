Imports System.IO

''' <summary>
''' The main window. Its list shows g_strSelPath, one row (or thumbnail) per column, in the same
''' order, because the other forms index g_strSelPath by list position.
''' </summary>
Public Class FclsMain

    ''' <summary>
    ''' One mode per list column, in column order, tells the sorter how to compare that column:
    ''' text, integer, file size or date and time. LvwSelectFile_ColumnClick sets Column before each
    ''' sort.
    ''' </summary>
    Private ReadOnly m_objSorter As New ClsListViewItemComparer With {
        .ColumnModes = New ClsListViewItemComparer.ComparerMode() {
            ClsListViewItemComparer.ComparerMode.String, ClsListViewItemComparer.ComparerMode.Integer,
            ClsListViewItemComparer.ComparerMode.Integer, ClsListViewItemComparer.ComparerMode.FileSize,
            ClsListViewItemComparer.ComparerMode.String, ClsListViewItemComparer.ComparerMode.DateTime,
            ClsListViewItemComparer.ComparerMode.String, ClsListViewItemComparer.ComparerMode.Integer}}

#Region "フォームロード・クローズ"
    ''' <summary>
    ''' SetList runs before AddPaths, so the view and the thumbnail size are already set when
    ''' AddPaths appends the command-line images.
    ''' </summary>
    Private Sub FclsMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_strTitle
        Me.Width = g_intMainFormWidth
        Me.Height = g_intMainFormHeight
        If g_intMainMaxFlg = 1 Then Me.WindowState = FormWindowState.Maximized
        SetMenu()
        SetList()
        ' Paths given on the command line are listed here (batch kind 0, or No when kind 1 asks).
        If IsArray(g_strCmd) Then AddPaths(g_strCmd)
    End Sub

    ''' <summary>
    ''' The width and height are saved only while the window is not maximized, so a maximized window
    ''' keeps its last normal size for the next start. The globals are updated before WriteKeys is
    ''' called, so it sees the new values.
    ''' </summary>
    Private Sub FclsMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Me.WindowState = FormWindowState.Maximized Then
            g_intMainMaxFlg = 1
        Else
            g_intMainMaxFlg = 0
            g_intMainFormWidth = Me.Width
            g_intMainFormHeight = Me.Height
        End If
        Call WriteKeys()
    End Sub
#End Region

#Region "共通処理"
    ''' <summary>Adds the images among the files and the files directly in the folders given.</summary>
    Private Sub AddPaths(ByVal strPaths() As String)
        ' Sorting is held off while items are added, so the list keeps the order of g_strSelPath.
        g_blnSortFlg = True
        ' Folders give only the files directly inside them, not those in subfolders. Paths that
        ' are neither a folder nor a file are skipped. g_strPath ends up as the folder of the last
        ' valid path, and the add dialogs start there.
        Me.Cursor = Cursors.WaitCursor
        For Each strPath As String In strPaths
            If Directory.Exists(strPath) Then
                For Each strFile As String In Directory.GetFiles(strPath)
                    AddImage(strFile)
                Next
                g_strPath = strPath
            ElseIf File.Exists(strPath) Then
                AddImage(strPath)
                g_strPath = Path.GetDirectoryName(strPath)
            End If
        Next
        Me.Cursor = Cursors.Default
        g_blnSortFlg = False
    End Sub

    ''' <summary>
    ''' GetImageFormat returns a type name and leaves the size and angle in the variables passed to
    ''' it. Only the five types listed are kept; any other result drops the file without a message.
    ''' </summary>
    Private Sub AddImage(ByVal strFile As String)
        Dim intW As Integer = 0
        Dim intH As Integer = 0
        Dim strAngle As String = "0"
        Dim strType As String = GetImageFormat(strFile, intW, intH, strAngle)
        Select Case strType
            Case "BMP", "JPEG", "GIF", "PNG", "TIFF"
                ' g_intSNum is the last column's index and is -1 for an empty list, so the first
                ' image goes to column 0. ReDim Preserve can change only the last dimension, which
                ' is why each image is a column. For example, with g_intSNum = 2 the new image
                ' becomes column 3 and the array grows to (5, 3).
                g_intSNum = g_intSNum + 1
                ReDim Preserve g_strSelPath(5, g_intSNum)
                ' Rows: 0 is the full path, 1 the angle, 2 the file name, 3 the width, 4 the
                ' height and 5 the type.
                g_strSelPath(0, g_intSNum) = strFile
                g_strSelPath(1, g_intSNum) = strAngle
                g_strSelPath(2, g_intSNum) = Path.GetFileName(strFile)
                g_strSelPath(3, g_intSNum) = intW
                g_strSelPath(4, g_intSNum) = intH
                g_strSelPath(5, g_intSNum) = strType
                SetlvwSelectFile(strFile, strAngle, g_strSelPath(2, g_intSNum), intW, intH, strType, -1)
        End Select
    End Sub

    ''' <summary>Rebuilds the list from g_strSelPath in the view that g_intFileFlg selects.</summary>
    Friend Sub SetList()
        ' BeginUpdate and EndUpdate wrap the whole rebuild, so the list redraws once, not once per
        ' item.
        lvwSelectFile.BeginUpdate()
        lvwSelectFile.Items.Clear()
        iltSelectThum.Images.Clear()
        ' The size is set after Clear, while the image list is empty.
        iltSelectThum.ImageSize = New Size(g_intThumSize, g_intThumSize)
        ' Mono's image list copies the images added to it only once its handle exists.
        Dim objHandle As IntPtr = iltSelectThum.Handle
        If g_intFileFlg = -1 Then
            lvwSelectFile.View = View.LargeIcon
        Else
            lvwSelectFile.View = View.Details
        End If
        mnuThumbnail.Checked = (g_intFileFlg = -1)
        ' Sorting is held off here, as in AddPaths, so row i of the list is column i of
        ' g_strSelPath.
        g_blnSortFlg = True
        ' When g_intSNum is -1 the loop adds nothing. Any empty column left by MnuClear stays out
        ' of the list.
        For i As Integer = 0 To g_intSNum
            SetlvwSelectFile(g_strSelPath(0, i), g_strSelPath(1, i), g_strSelPath(2, i), g_strSelPath(3, i), g_strSelPath(4, i), g_strSelPath(5, i), -1)
        Next
        g_blnSortFlg = False
        lvwSelectFile.EndUpdate()
    End Sub

    ''' <summary>
    ''' This mirrors the globals in the check marks. It is called again after each menu change.
    ''' </summary>
    Private Sub SetMenu()
        mnuBatchKind0.Checked = (g_intBatchKind = 0)
        mnuBatchKind1.Checked = (g_intBatchKind = 1)
        mnuBatchKind2.Checked = (g_intBatchKind = 2)
        mnuSaveFlg.Checked = (g_intSaveFlg = 1)
    End Sub
#End Region

#Region "メニュー"
    Private Sub MnuAddFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddFile.Click
        ofdAddFile.InitialDirectory = g_strPath
        If ofdAddFile.ShowDialog(Me) = DialogResult.OK Then AddPaths(ofdAddFile.FileNames)
    End Sub

    Private Sub MnuAddFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAddFolder.Click
        fbdAddFolder.SelectedPath = g_strPath
        If fbdAddFolder.ShowDialog(Me) = DialogResult.OK Then AddPaths(New String() {fbdAddFolder.SelectedPath})
    End Sub

    Private Sub MnuClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClear.Click
        ' One empty column remains, but g_intSNum = -1 marks the list as empty. g_strInsertData is
        ' reset together with the list.
        ReDim g_strSelPath(5, 0)
        ReDim g_strInsertData(1, 0)
        g_intSNum = -1
        SetList()
    End Sub

    Private Sub MnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub MnuThumbnail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuThumbnail.Click
        ' The view toggles between -1, which shows thumbnails, and 1, which shows details. The
        ' list is then rebuilt in the new view.
        If g_intFileFlg = -1 Then g_intFileFlg = 1 Else g_intFileFlg = -1
        SetList()
    End Sub

    Private Sub MnuBatchKind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBatchKind0.Click, mnuBatchKind1.Click, mnuBatchKind2.Click
        ' The kind is the last character of the item's name; for example, mnuBatchKind2 gives 2.
        ' This relies on each of these item names ending in its digit.
        g_intBatchKind = CInt(Strings.Right(CType(sender, ToolStripMenuItem).Name, 1))
        SetMenu()
    End Sub

    Private Sub MnuSaveFlg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSaveFlg.Click
        If g_intSaveFlg = 1 Then g_intSaveFlg = 0 Else g_intSaveFlg = 1
        SetMenu()
    End Sub
#End Region

#Region "他のフォーム"
    ''' <summary>The forms that work on images open only when the list holds some.</summary>
    Private Sub MnuTool_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTool.DropDownOpening
        ' Every item in this drop-down follows the rule, including CSV and batch file.
        For Each objItem As ToolStripItem In mnuTool.DropDownItems
            objItem.Enabled = (g_intSNum >= 0)
        Next
    End Sub

    Private Sub MnuSizeChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSizeChange.Click
        ' This check is repeated here, so this handler never opens the form on an empty list.
        If g_intSNum < 0 Then Exit Sub
        Dim frm As New FclsSizeChange
        frm.ShowDialog(Me)
        frm.Dispose()
    End Sub

    Private Sub MnuPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPreview.Click
        If g_intSNum < 0 Then Exit Sub
        ' Preview starts at the first selected row, or at row 0 when none is selected. Because the
        ' list keeps the order of g_strSelPath, the row index is also the column index.
        g_intPreImg = 0
        If lvwSelectFile.SelectedIndices.Count > 0 Then g_intPreImg = lvwSelectFile.SelectedIndices(0)
        Dim frm As New FclsPreview With {.Width = g_intPreFormWidth, .Height = g_intPreFormHeight}
        frm.ShowDialog(Me)
        frm.Dispose()
    End Sub

    Private Sub MnuReName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReName.Click
        If g_intSNum < 0 Then Exit Sub
        Dim frm As New FclsReName
        frm.ShowDialog(Me)
        frm.Dispose()
        ' The paths may have changed on disk as well as the names.
        SetList()
    End Sub

    Private Sub MnuCSVFrom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCSVFrom.Click
        Dim frm As New FclsCSVFrom
        frm.ShowDialog(Me)
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' No image check here: the batch file takes its input from a folder, not from the list.
    ''' </summary>
    Private Sub MnuMakeBatchFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMakeBatchFile.Click
        Dim frm As New FclsMakeBatchFile
        frm.ShowDialog(Me)
        frm.Dispose()
    End Sub

    Private Sub MnuVersion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuVersion.Click
        Dim frm As New FclsVersion
        frm.ShowDialog(Me)
        frm.Dispose()
        ' The title is re-read from g_strTitle once the dialog has closed.
        Me.Text = g_strTitle
    End Sub
#End Region

#Region "一覧"
    Private Sub LvwSelectFile_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvwSelectFile.DragEnter, MyBase.DragEnter
        ' Only file drops set Copy. Any other data leaves Effect at None, so the drop is refused.
        ' The form itself accepts drops as well as the list.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub LvwSelectFile_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvwSelectFile.DragDrop, MyBase.DragDrop
        ' Dropped files and folders go through the same path as the Add menus.
        AddPaths(CType(e.Data.GetData(DataFormats.FileDrop), String()))
    End Sub

    Private Sub LvwSelectFile_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwSelectFile.ColumnClick
        ' The items are copied before the sort, so objItems(i) is still the item that was at row
        ' i, and therefore column i.
        Dim objItems(lvwSelectFile.Items.Count - 1) As ListViewItem
        lvwSelectFile.Items.CopyTo(objItems, 0)
        m_objSorter.Column = e.Column
        lvwSelectFile.ListViewItemSorter = m_objSorter
        lvwSelectFile.Sort()
        ' The sorter is removed after one sort, so items added later are appended at the end and
        ' stay in step with the columns appended to g_strSelPath.
        lvwSelectFile.ListViewItemSorter = Nothing
        ' g_strSelPath takes the list's new order: each item's old index is its column before the sort.
        Dim strSelPath(5, UBound(g_strSelPath, 2)) As String
        ' For example, with A, B and C in columns 0 to 2, sorted to C, A, B: A's new Index is 1,
        ' so new column 1 takes old column 0.
        For i As Integer = 0 To UBound(objItems)
            For j As Integer = 0 To 5
                strSelPath(j, objItems(i).Index) = g_strSelPath(j, i)
            Next
        Next
        ' With an empty list, objItems has no elements and g_strSelPath is left as it was.
        If objItems.Length > 0 Then g_strSelPath = strSelPath
    End Sub
#End Region

End Class
