' Lets the user view and edit the margin-cropping settings held in the shared g_strMargin array,
' where element 0 is a colour kept as "R:G:B" and elements 1 to 7 are whole-number pixel values
' shown in seven text boxes. On load the stored values fill the controls and, when g_strSelPath
' holds images, one image at a time is drawn into a scrollable preview that can be stepped
' through, zoomed, fitted to the panel and dragged. The colour comes either from a ColorDialog or
' from an eyedropper: pressing on the colour panel starts a timer that samples the screen pixel
' under the pointer through the device context taken at load, until the button is released.
' SaveData writes the controls back to g_strMargin and CheckData compares them, so closing asks
' before discarding changes. Closing also records the form size in shared globals and deletes the
' tmp folder that DrawPreview fills with converted copies.
Option Explicit On

Imports System.IO
Imports System.Runtime.InteropServices

Public Class FclsMarginSetUp


    ''' <summary>
    ''' Caption of the form and of the message boxes.
    ''' </summary>
    Private Const c_strTitle As String = "余白切り取り設定"

    ''' <summary>
    ''' True until the first DrawPreview, which centres that first picture against the form size
    ''' rather than the panel size.
    ''' </summary>
    Private m_blnLoadFlg As Boolean = True
    ''' <summary>
    ''' Working colour as "R:G:B". Timer1_Tick and the colour dialog update it, CheckData compares
    ''' it with g_strMargin(0), and SaveData stores it there.
    ''' </summary>
    Private m_strColor As String
    ''' <summary>
    ''' hwnd stays IntPtr.Zero, so hdc is the device context of the whole screen. Timer1_Tick reads
    ''' pixels through it until FormClosing releases it.
    ''' </summary>
    Private hwnd, hdc As IntPtr

    ''' <summary>
    ''' Six entries copied from one column of g_strSelPath by SetControl. Entry 0 is the file
    ''' DrawPreview opens, entry 1 selects the rotation and entry 2 names the temporary converted
    ''' copy.
    ''' </summary>
    Private ReadOnly m_strPath() As String = New String() {"", "", "", "", "", ""}
    ''' <summary>
    ''' Zero-based column of g_strSelPath now shown, or -1 when nothing is selected.
    ''' </summary>
    Private m_intIndex As Integer = 0
    ''' <summary>
    ''' Width and height of the preview after scaling, set by DrawPreview and read by the resize and
    ''' mouse handlers.
    ''' </summary>
    Private m_intImgWidth As Integer = 0
    Private m_intImgHeight As Integer = 0
    ''' <summary>
    ''' Zoom factor, where 1.0 is the original size. Zoom out never lets it fall below 0.1.
    ''' </summary>
    Private m_dblScale As Double = 1.0
    ''' <summary>
    ''' Last valid column of g_strSelPath, or -1 when nothing is selected.
    ''' </summary>
    Private m_intMax As Integer = 0
    ''' <summary>
    ''' 1 while the preview is fitted to the panel, 0 while it uses m_dblScale. SetControl passes it
    ''' on, so moving to another image keeps the same mode.
    ''' </summary>
    Private m_intShowFlg As Integer = 0
    ''' <summary>
    ''' Picture position inside the panel. DrawPreview treats -1 as "centre on this axis".
    ''' </summary>
    Private m_intPicLeft As Integer = -1
    Private m_intPicTop As Integer = -1
    ''' <summary>
    ''' Scroll offset that centres an oversized picture, passed to AutoScrollPosition.
    ''' </summary>
    Private m_intPnlLeft As Integer = -1
    Private m_intPnlTop As Integer = -1
    ''' <summary>
    ''' True while the hand button is pushed, so a press on the picture starts a drag.
    ''' </summary>
    Private m_blnFlg As Boolean = False
    ''' <summary>
    ''' Screen point where the drag began, so moving the picture under the pointer does not shift
    ''' the reference.
    ''' </summary>
    Private m_pntTarget As Point
    ''' <summary>
    ''' True only between a MouseDown in hand mode and the next MouseUp.
    ''' </summary>
    Private m_blnMoveFlg As Boolean = False
    ''' <summary>
    ''' Scroll position when the drag began. AutoScrollPosition reads back as negative numbers, so
    ''' these are zero or negative.
    ''' </summary>
    Private m_intMoveX As Integer = 0
    Private m_intMoveY As Integer = 0
    ' The eyedropper cursor, from MouseDown on the colour panel until MouseUp releases it.
    Private m_objCursor As Cursor

    Private Sub FclsMarginSetUp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' CheckData also rewrites invalid or empty text boxes to their defaults before it compares
        ' them, so the values seen after this point are already normalised.
        If CheckData() = True Then
            ' Yes saves, Cancel keeps the form open, and No closes without saving.
            Select Case MsgBox("変更された内容を保存しますか？", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Information, c_strTitle)
                Case MsgBoxResult.Yes
                    SaveData()
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If

        ' A maximized window's size is not kept. The default size is stored instead, so the next
        ' open is not full screen.
        If WindowState = FormWindowState.Maximized Then
            g_intPreFormWidth = c_intMarginFormWidth
            g_intPreFormHeight = c_intMarginFormHeight
        Else
            g_intPreFormWidth = Width
            g_intPreFormHeight = Height
        End If

        ' The folder holds CMYK images converted by DrawPreview and is deleted with its contents.
        If Directory.Exists(g_strDataPath & "tmp") Then
            Directory.Delete(g_strDataPath & "tmp", True)
        End If
        ' The screen device context taken at load is given back; a cancelled close left above.
        ReleaseDC(hwnd, hdc)

    End Sub

    Private Sub FclsMarginSetUp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            tsslPath.Text = ""
            tsslScale.Text = ""

            ' Poll every 10 ms so the eyedropper colour follows the pointer closely.
            Timer1.Interval = 10

            hwnd = IntPtr.Zero
            ' GetDC with a zero handle returns the screen's context, so GetPixel can take the
            ' screen coordinates in MousePosition directly.
            hdc = GetDC(hwnd)
            Me.Text = c_strTitle

            txtS1.Text = g_strMargin(1)
            txtS2.Text = g_strMargin(2)
            txtS3.Text = g_strMargin(3)
            txtS4.Text = g_strMargin(4)
            txtBuffer.Text = g_strMargin(5)
            txtImgMargin.Text = g_strMargin(6)
            txtGosa.Text = g_strMargin(7)

            m_strColor = g_strMargin(0)
            ' A stored value with no colon falls back to white.
            If InStr(m_strColor, ":") = 0 Then m_strColor = "255:255:255"
            Try
                ' First try the plain "R:G:B" form, for example "255:255:255". A parse failure
                ' drops to the Catch.
                Dim strColors() As String = Split(m_strColor, ":")
                pnlBgColor.BackColor = ColorTranslator.FromWin32(RGB(Integer.Parse(strColors(0)), Integer.Parse(strColors(1)), Integer.Parse(strColors(2))))
            Catch ex As Exception
                ' For a form like "A=255:R=10:G=20:B=30", the prefixes are stripped to
                ' "255:10:20:30" and items 1 to 3 give red 10, green 20 and blue 30. The alpha
                ' item is skipped.
                If Strings.Left(m_strColor, 2) = "A=" Then
                    Dim strColor As String = Replace(Replace(Replace(Replace(m_strColor, "A=", ""), "R=", ""), "G=", ""), "B=", "")
                    Dim strColors() As String = Split(strColor, ":")
                    pnlBgColor.BackColor = ColorTranslator.FromWin32(RGB(Integer.Parse(strColors(1)), Integer.Parse(strColors(2)), Integer.Parse(strColors(3))))
                Else
                    ' Any other string is handed to FromHtml.
                    pnlBgColor.BackColor = System.Drawing.ColorTranslator.FromHtml(m_strColor)
                End If
                ' Whatever form was read is normalised to "R:G:B" and also copied to g_strColor.
                m_strColor = pnlBgColor.BackColor.R.ToString & ":" & pnlBgColor.BackColor.G.ToString & ":" & pnlBgColor.BackColor.B.ToString
                g_strColor = m_strColor
            End Try
            ' Storing the normalised colour back means a change of format alone does not count as
            ' an unsaved change in CheckData.
            g_strMargin(0) = m_strColor

            ' With no images selected, the toolbar is disabled and the height is locked at 150 by
            ' equal minimum and maximum heights, so only the settings area shows.
            If g_strSelPath Is Nothing Then
                m_intMax = -1
                m_intIndex = -1
                ToolBar1.Enabled = False
                Me.Height = 150
                Me.MinimumSize = New System.Drawing.Size(595, 150)
                Me.MaximumSize = New System.Drawing.Size(5000, 150)
            Else
                ' Images are the columns of g_strSelPath, so the upper bound of its second
                ' dimension is the last index. The start index comes from g_intPreImg.
                m_intMax = UBound(g_strSelPath, 2)
                m_intIndex = g_intPreImg
            End If

            pnlPreview.Width = Me.Width - 14
            pnlPreview.Height = Me.Height - 147
            picPreview.BorderStyle = BorderStyle.None

            ' The counter is one-based. For example, index 0 of a last index 4 shows "1 / 5", and
            ' no selection shows "0 / 0".
            lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1

            Dim strHelpString As String = ""
            With HelpProvider1

                strHelpString = "余白位置のチェックを開始する位置を指定して下さい" _
                                & vbCrLf _
                                & "上下左右とも 0 にすると切り取りを行いません" _
                                & vbCrLf
                .SetHelpString(lblStart, strHelpString)
                .SetHelpString(lblTop, strHelpString)
                .SetHelpString(txtS1, strHelpString)
                .SetHelpString(lblTop_px, strHelpString)
                .SetHelpString(lblUnder, strHelpString)
                .SetHelpString(txtS2, strHelpString)
                .SetHelpString(lblUnder_px, strHelpString)
                .SetHelpString(lblLeft, strHelpString)
                .SetHelpString(txtS3, strHelpString)
                .SetHelpString(lblLeft_px, strHelpString)
                .SetHelpString(lblRight, strHelpString)
                .SetHelpString(txtS4, strHelpString)
                .SetHelpString(lblRight_px, strHelpString)

                strHelpString = "切り取らないで残しておく余白を指定して下さい" & vbCrLf
                .SetHelpString(lblBuffer, strHelpString)
                .SetHelpString(txtBuffer, strHelpString)
                .SetHelpString(lblBuffer_px, strHelpString)

                strHelpString = "変換後の余白を指定して下さい" & vbCrLf
                .SetHelpString(lblImgMargin, strHelpString)
                .SetHelpString(txtImgMargin, strHelpString)
                .SetHelpString(lblImgMargin_px, strHelpString)

                strHelpString = "切り取り部分の色を指定して下さい" _
                                & vbCrLf _
                                & "パネル上からポインターをドラッグすると画面から色を取得出来ます" _
                                & vbCrLf
                .SetHelpString(lblBgColor, strHelpString)
                strHelpString = "クリックすると「色の設定」ダイアログボックスを開いて色を設定出来ます" _
                                & vbCrLf
                .SetHelpString(btnBgColor, strHelpString)

                strHelpString = "余白の誤差許容範囲を指定して下さい" & vbCrLf
                .SetHelpString(lblGosa, strHelpString)
                .SetHelpString(txtGosa, strHelpString)

            End With

            ' SetControl returns at once when nothing is selected, so no preview is drawn in that
            ' case.
            SetControl()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Each tick builds a colour from the screen pixel under the pointer. The pixel is read
    ''' separately for each channel and converted from a Win32 COLORREF.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object,
            ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim strRed As String = ColorTranslator.FromWin32(GetPixel(hdc, MousePosition.X, MousePosition.Y)).R.ToString()
        Dim strGrn As String = ColorTranslator.FromWin32(GetPixel(hdc, MousePosition.X, MousePosition.Y)).G.ToString()
        Dim strBlu As String = ColorTranslator.FromWin32(GetPixel(hdc, MousePosition.X, MousePosition.Y)).B.ToString()

        ' The three-argument FromArgb gives an opaque colour, so the panel shows the sampled
        ' colour at full opacity.
        pnlBgColor.BackColor = Color.FromArgb(Integer.Parse(strRed), Integer.Parse(strGrn), Integer.Parse(strBlu))

        ' The text is rewritten on every tick, so the last colour sampled before MouseUp is the
        ' one kept.
        m_strColor = strRed & ":" & strGrn & ":" & strBlu

    End Sub

    ''' <summary>
    ''' Starts the eyedropper. Pressing captures the mouse to the panel, so its MouseUp also arrives
    ''' when the button is released over another window.
    ''' </summary>
    Private Sub PnlBgColor_MouseDown(ByVal sender As Object,
            ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlBgColor.MouseDown

        ' Sampling runs only while the timer runs, and PnlBgColor_MouseUp stops it.
        Timer1.Start()

        Dim ico As Icon = My.Resources.cur
        m_objCursor = CursorFromIcon(ico)
        ico.Dispose()
        Cursor.Current = m_objCursor

        pnlBgColor.Focus()

    End Sub

    ''' <summary>
    ''' Ends the eyedropper, restores the normal cursor and disposes the cursor created in
    ''' PnlBgColor_MouseDown.
    ''' </summary>
    Private Sub PnlBgColor_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlBgColor.MouseUp
        Timer1.Stop()
        Cursor.Current = Cursors.Default
        m_objCursor.Dispose()
    End Sub

    ''' <summary>
    ''' Opens a colour dialog on the current colour, with that colour also preloaded as its one
    ''' custom colour.
    ''' </summary>
    Private Sub BtnBgColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBgColor.Click

        Dim colorDialog1 As New ColorDialog()

        Try
            Dim strColor() As String = Split(m_strColor, ":")
            ' VB's RGB returns the COLORREF integer that CustomColors expects. An "A=" colour
            ' takes its three values from items 1 to 3, as in the load code.
            colorDialog1.CustomColors = New Integer() {RGB(Integer.Parse(strColor(0)), Integer.Parse(strColor(1)), Integer.Parse(strColor(2)))}
        Catch ex As Exception
            If Strings.Left(m_strColor, 2) = "A=" Then
                Dim strColor As String = Replace(Replace(Replace(Replace(m_strColor, "A=", ""), "R=", ""), "G=", ""), "B=", "")
                Dim strColors() As String = Split(strColor, ":")
                colorDialog1.CustomColors = New Integer() {RGB(Integer.Parse(strColors(1)), Integer.Parse(strColors(2)), Integer.Parse(strColors(3)))}
            End If
        End Try

        ' The dialog opens on the panel colour, whichever way the text parse went.
        colorDialog1.Color = pnlBgColor.BackColor

        If (colorDialog1.ShowDialog() = DialogResult.OK) Then
            pnlBgColor.BackColor = colorDialog1.Color
            ' A chosen colour only changes the working value, and g_strMargin(0) keeps the old one
            ' until SaveData runs.
            m_strColor = colorDialog1.Color.R.ToString & ":" & colorDialog1.Color.G.ToString & ":" & colorDialog1.Color.B.ToString
        End If

    End Sub

    ''' <summary>
    ''' Loads the current column of g_strSelPath into m_strPath, sets the navigation buttons for
    ''' that position and redraws the preview in the current mode.
    ''' </summary>
    Private Sub SetControl()

        If g_strSelPath Is Nothing Then Exit Sub

        ' ソースパス
        m_strPath(0) = g_strSelPath(0, m_intIndex)
        m_strPath(1) = g_strSelPath(1, m_intIndex)
        m_strPath(2) = g_strSelPath(2, m_intIndex)
        m_strPath(3) = g_strSelPath(3, m_intIndex)
        m_strPath(4) = g_strSelPath(4, m_intIndex)
        m_strPath(5) = g_strSelPath(5, m_intIndex)

        ' The toolbar handler does not check bounds itself, so disabling the buttons at each end
        ' is what keeps m_intIndex within 0 to m_intMax. With a single image, all four buttons are
        ' disabled.
        If m_intIndex = m_intMax Then
            tbbNext.Enabled = False
            tbbLast.Enabled = False
        Else
            tbbNext.Enabled = True
            tbbLast.Enabled = True
        End If
        If m_intIndex = 0 Then
            tbbFirst.Enabled = False
            tbbPre.Enabled = False
        Else
            tbbFirst.Enabled = True
            tbbPre.Enabled = True
        End If
        DrawPreview(m_intShowFlg)  ' プレビュー

    End Sub

    ''' <summary>
    ''' Buttons are chosen by their position in the toolbar. Navigation updates the counter before
    ''' SetControl redraws, and zoom actions change m_dblScale or m_intShowFlg before DrawPreview.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(sender As System.Object, e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        Select Case ToolBar1.Buttons.IndexOf(e.Button)
            Case 0  ' 最初の画像
                m_intIndex = 0
                lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1
                SetControl()
            Case 1  ' 前の画像
                m_intIndex -= 1
                lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1
                SetControl()
            Case 2  ' 次の画像
                m_intIndex += 1
                lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1
                SetControl()
            Case 3  ' 最後の画像
                m_intIndex = m_intMax
                lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1
                SetControl()
            Case 4
            Case 5  ' 動かす
                ' Pushing the hand button turns on drag mode and shows the move cursor over the
                ' panel, and releasing it turns drag mode off.
                If tbbHand.Pushed = True Then
                    pnlPreview.Cursor = Cursors.SizeAll
                    m_blnFlg = True
                Else
                    pnlPreview.Cursor = Cursors.Default
                    m_blnFlg = False
                End If
            Case 6  '「画面に合わせる」ボタン
                ' Fit mode: DrawPreview(1) works out m_dblScale itself.
                m_intShowFlg = 1
                DrawPreview(1)  ' プレビュー
            Case 7  '「元の大きさに戻す」ボタン
                m_dblScale = 1
                m_intShowFlg = 0
                DrawPreview()  ' プレビュー
            Case 8  '「拡大する」ボタン
                m_dblScale += 0.1
                ' Rounding to one decimal stops binary drift. For example, 1.1 + 0.1 gives
                ' 1.2000000000000002 and is rounded to 1.2. After fitting, a scale of 0.37 steps
                ' to 0.47 and then rounds to 0.5.
                m_dblScale = Math.Round(m_dblScale * 10) / 10
                m_intShowFlg = 0
                DrawPreview()  ' プレビュー
            Case 9  '「縮小する」ボタン
                m_dblScale -= 0.1
                m_dblScale = Math.Round(m_dblScale * 10) / 10
                ' The scale is held at 0.1 or more, so the scaled sizes never reach zero.
                If m_dblScale < 0.1 Then m_dblScale = 0.1
                m_intShowFlg = 0
                DrawPreview()  ' プレビュー
        End Select

    End Sub

    '--------------------------------------------
    'プレビューの表示処理
    '--------------------------------------------
    Private Sub DrawPreview(Optional ByVal intKind As Integer = 0)

        Dim g As Graphics
        Dim bmp As Bitmap
        Dim picBox As PictureBox = picPreview
        ' Scrolling is off while the picture is swapped and resized, and is turned back on once
        ' the new size is set.
        pnlPreview.AutoScroll = False

        ' The old preview bitmap is disposed before the reference is dropped, and DoEvents lets
        ' the panel repaint empty.
        If picBox.Image IsNot Nothing Then picBox.Image.Dispose()
        picBox.Image = Nothing  ' 一旦クリア
        Application.DoEvents()  ' ウインドウをカラにする

        ' PreView
        If CMYKCheck(m_strPath(0)) = True Then
            If Directory.Exists(g_strDataPath & "tmp") = False Then
                Directory.CreateDirectory(g_strDataPath & "tmp")
            End If
            Dim strTmp As String = g_strDataPath & "tmp\" & m_strPath(2)
            If CMYKConvert(m_strPath(0), strTmp) = "" Then
                m_strPath(0) = strTmp
            End If
        End If
        bmp = New Bitmap(m_strPath(0))

        ' 回転・反転
        Select Case m_strPath(1)
            Case "1"
                bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
            Case "2"
                bmp.RotateFlip(RotateFlipType.Rotate180FlipNone)
            Case "3"
                bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
            Case Else
        End Select

        ' 幅・高さを取得
        m_intImgWidth = bmp.Width
        m_intImgHeight = bmp.Height

        m_intPicLeft = -1
        m_intPicTop = -1
        ' Fit mode scales to the panel width minus 4, or to the height if the width would make it
        ' too tall, and pins that axis to 0. For example, a 1200 x 1600 image in a 604 x 404 panel
        ' gives 0.5 by width. 1600 x 0.5 = 800 is more than 400, so the scale becomes 0.25 and the
        ' top is pinned to 0.
        If intKind = 1 Then
            m_dblScale = (pnlPreview.Width - 4) / m_intImgWidth
            If m_intImgHeight * m_dblScale > pnlPreview.Height - 4 Then
                m_dblScale = (pnlPreview.Height - 4) / m_intImgHeight
                m_intPicTop = 0
            Else
                m_intPicLeft = 0
            End If
        End If

        ' 新しい幅・高さを取得
        m_intImgWidth = CInt(Math.Floor(m_intImgWidth * m_dblScale))
        m_intImgHeight = CInt(Math.Floor(m_intImgHeight * m_dblScale))
        tsslScale.Text = Math.Floor(m_dblScale * 100).ToString & "%"

        ' Only the first draw centres against the form. Later draws centre each axis still at -1
        ' within the panel, so the 300 x 400 fitted example lands at left (604 - 300) / 2 = 152.
        If m_blnLoadFlg = True Then
            m_intPicLeft = CInt(Math.Floor((Me.Width - 12 - m_intImgWidth) / 2))
            m_intPicTop = CInt(Math.Floor((Me.Height - 81 - m_intImgHeight) / 2))
            m_blnLoadFlg = False
        Else
            If m_intPicLeft < 0 Then
                m_intPicLeft = CInt(Math.Floor((pnlPreview.Width - m_intImgWidth) / 2))
            End If
            If m_intPicTop < 0 Then
                m_intPicTop = CInt(Math.Floor((pnlPreview.Height - m_intImgHeight) / 2))
            End If
        End If
        ' A picture wider or taller than the panel starts at 0 on that axis and is reached by
        ' scrolling.
        If m_intPicLeft < 0 Then m_intPicLeft = 0
        If m_intPicTop < 0 Then m_intPicTop = 0

        picBox.Width = m_intImgWidth
        picBox.Height = m_intImgHeight
        picBox.Location = New Point(m_intPicLeft, m_intPicTop)

        pnlPreview.AutoScroll = True
        ' An oversized picture is scrolled to its middle. For example, a 1000-wide image in a
        ' 600-wide panel scrolls to 200. When the picture fits, the previous offsets are kept.
        If m_intImgWidth > pnlPreview.Width Then
            m_intPnlLeft = CInt(Math.Floor((m_intImgWidth - pnlPreview.Width) / 2))
        End If
        If m_intImgHeight > pnlPreview.Height Then
            m_intPnlTop = CInt(Math.Floor((m_intImgHeight - pnlPreview.Height) / 2))
        End If
        pnlPreview.AutoScrollPosition = New Point(m_intPnlLeft, m_intPnlTop)
        m_intPnlLeft *= -1
        m_intPnlLeft *= -1

        ' The picture box gets its own scaled copy, so the source bitmap can be disposed.
        ' Nearest-neighbour drawing keeps pixels sharp when enlarged.
        picBox.Image = New Bitmap(m_intImgWidth, m_intImgHeight)
        g = Graphics.FromImage(picBox.Image)
        g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
        g.DrawImage(bmp, 0, 0, m_intImgWidth, m_intImgHeight)
        bmp.Dispose()
        g.Dispose()

        ' Panning is offered only when the picture is larger than the panel. Otherwise the hand is
        ' released and disabled.
        If m_intImgWidth > pnlPreview.Width _
            Or m_intImgHeight > pnlPreview.Height Then

            tbbHand.Enabled = True

        Else

            tbbHand.Pushed = False
            tbbHand.Enabled = False

        End If

        ' The status bar shows the file actually loaded, which can be the tmp copy.
        tsslPath.Text = m_strPath(0)

    End Sub

    ''' <summary>
    ''' In hand mode, records the pointer in screen coordinates and the current scroll position as
    ''' the start of a drag.
    ''' </summary>
    Private Sub PicPreview_MouseDown(
            sender As Object, e As System.Windows.Forms.MouseEventArgs) _
            Handles picPreview.MouseDown

        If m_blnFlg = True Then
            m_pntTarget = New Point(e.X, e.Y)
            m_pntTarget = picPreview.PointToScreen(m_pntTarget)
            Dim pnt As Point = pnlPreview.AutoScrollPosition
            m_intMoveX = pnt.X
            m_intMoveY = pnt.Y
            m_blnMoveFlg = True
        End If

    End Sub

    ''' <summary>
    ''' Keeps the final scroll position and ends the drag.
    ''' </summary>
    Private Sub PicPreview_MouseUp(
            sender As Object, e As System.Windows.Forms.MouseEventArgs) _
            Handles picPreview.MouseUp

        m_intMoveX = pnlPreview.AutoScrollPosition.X
        m_intMoveY = pnlPreview.AutoScrollPosition.Y
        m_blnMoveFlg = False

    End Sub

    ''' <summary>
    ''' While dragging, scrolls by the pointer's movement since MouseDown. For example, with a start
    ''' scroll of -200 and the pointer 30 px to the right, intX is -170 and the panel scrolls to
    ''' 170, so the image follows the pointer.
    ''' </summary>
    Private Sub PicPreview_MouseMove(
            sender As Object, e As System.Windows.Forms.MouseEventArgs) _
            Handles picPreview.MouseMove

        Dim pntCurrent As Point

        If m_blnMoveFlg = True Then
            pntCurrent = New Point(e.X, e.Y)
            pntCurrent = picPreview.PointToScreen(pntCurrent)
            ' Pointer positions outside the form's bounds are ignored, so the scroll stays where
            ' it was.
            If pntCurrent.X < Me.Left _
                Or pntCurrent.Y < Me.Top _
                Or pntCurrent.X > Me.Left + Me.Width _
                Or pntCurrent.Y > Me.Top + Me.Height Then

                Exit Sub
            Else
                Dim intX As Integer = pntCurrent.X - m_pntTarget.X + m_intMoveX
                Dim intY As Integer = pntCurrent.Y - m_pntTarget.Y + m_intMoveY
                pnlPreview.AutoScrollPosition = New Point(intX * -1, intY * -1)
            End If
        End If

        ' The hand button is re-checked on every move, so its state follows any change in panel
        ' size.
        If m_intImgWidth > pnlPreview.Width _
            Or m_intImgHeight > pnlPreview.Height Then

            tbbHand.Enabled = True

        Else

            tbbHand.Pushed = False
            tbbHand.Enabled = False

        End If

    End Sub

    Private Sub FclsMarginSetUp_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize

        ' Recomputes the scroll offsets that centre an oversized picture in the resized panel, in
        ' the same way as DrawPreview.
        If m_intImgWidth > pnlPreview.Width Then
            m_intPnlLeft = CInt(Math.Floor((m_intImgWidth - pnlPreview.Width) / 2))
        End If
        If m_intImgHeight > pnlPreview.Height Then
            m_intPnlTop = CInt(Math.Floor((m_intImgHeight - pnlPreview.Height) / 2))
        End If
        pnlPreview.AutoScrollPosition = New Point(m_intPnlLeft, m_intPnlTop)
        ' This recentres the picture against the form after a resize, using the same -12 / -81
        ' form offsets as the first draw in DrawPreview. The image sizes are already scaled, and a
        ' picture larger than the form is pinned to 0 as DrawPreview pins it.
        m_intPicLeft = CInt(Math.Floor((Me.Width - 12 - m_intImgWidth) / 2))
        m_intPicTop = CInt(Math.Floor((Me.Height - 81 - m_intImgHeight) / 2))
        If m_intPicLeft < 0 Then m_intPicLeft = 0
        If m_intPicTop < 0 Then m_intPicTop = 0
        picPreview.Location = New Point(m_intPicLeft, m_intPicTop)

    End Sub

    ''' <summary>
    ''' Lets through only digits and backspace. The other six numeric boxes below use the same
    ''' filter.
    ''' </summary>
    Private Sub TxtS1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtS1.KeyPress

        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub TxtS2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtS2.KeyPress

        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub TxtS3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtS3.KeyPress

        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub TxtS4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtS4.KeyPress

        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub TxtBuffer_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuffer.KeyPress

        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub TxtImgMargin_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtImgMargin.KeyPress

        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub TxtGosa_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtGosa.KeyPress

        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Saves the normalised values to g_strMargin and confirms with a message.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        SaveData()
        MsgBox("保存しました。", MsgBoxStyle.Information, Me.Text)

    End Sub

    Private Sub SaveData()

        ' The colour is copied as it stands. Each value below is written back into its box and
        ' then into g_strMargin, so the box and the stored value match.
        g_strMargin(0) = m_strColor

        Dim str As String = txtS1.Text
        ' KeyPress blocks non-digits but pasted text can still arrive, so each value is checked
        ' here, and text that is no whole number (a decimal, one too large) counts as empty. Scan
        ' start positions (1 to 4) become at least 1, while buffer, output margin and tolerance
        ' become 0 when below 1.
        Dim intNum As Integer
        ' Text is kept as typed when valid, so "007" is stored as "007" and "0" becomes "1".
        If Integer.TryParse(str, intNum) = False Then
            str = "1"
        Else
            If Integer.Parse(str.Replace(",", "")) < 1 Then str = "1"
        End If
        txtS1.Text = str
        g_strMargin(1) = txtS1.Text

        str = txtS2.Text
        If Integer.TryParse(str, intNum) = False Then
            str = "1"
        Else
            If Integer.Parse(str.Replace(",", "")) < 1 Then str = "1"
        End If
        txtS2.Text = str
        g_strMargin(2) = txtS2.Text

        str = txtS3.Text
        If Integer.TryParse(str, intNum) = False Then
            str = "1"
        Else
            If Integer.Parse(str.Replace(",", "")) < 1 Then str = "1"
        End If
        txtS3.Text = str
        g_strMargin(3) = txtS3.Text

        str = txtS4.Text
        If Integer.TryParse(str, intNum) = False Then
            str = "1"
        Else
            If Integer.Parse(str.Replace(",", "")) < 1 Then str = "1"
        End If
        txtS4.Text = str
        g_strMargin(4) = txtS4.Text

        str = txtBuffer.Text
        ' For the last three values, "0" or an invalid entry stays "0".
        If Integer.TryParse(str, intNum) = False Then
            str = "0"
        Else
            If Integer.Parse(str.Replace(",", "")) < 1 Then str = "0"
        End If
        txtBuffer.Text = str
        g_strMargin(5) = txtBuffer.Text

        str = txtImgMargin.Text
        If Integer.TryParse(str, intNum) = False Then
            str = "0"
        Else
            If Integer.Parse(str.Replace(",", "")) < 1 Then str = "0"
        End If
        txtImgMargin.Text = str
        g_strMargin(6) = txtImgMargin.Text

        str = txtGosa.Text
        If Integer.TryParse(str, intNum) = False Then
            str = "0"
        Else
            If Integer.Parse(str.Replace(",", "")) < 1 Then str = "0"
        End If
        txtGosa.Text = str
        g_strMargin(7) = txtGosa.Text

    End Sub

    ''' <summary>
    ''' Normalises the seven boxes as SaveData does and writes the results back into them. It then
    ''' returns True if the colour or any box text differs from g_strMargin.
    ''' </summary>
    Private Function CheckData() As Boolean

        Dim blnFlg As Boolean = False
        Dim str As String
        Dim intNum As Integer

        If g_strMargin(0) <> m_strColor Then blnFlg = True

        str = txtS1.Text
        If Integer.TryParse(str, intNum) = False Then
            str = "1"
        Else
            If Integer.Parse(str.Replace(",", "")) < 1 Then str = "1"
        End If
        txtS1.Text = str
        ' The comparison is on text, so "05" against a stored "5" counts as a change.
        If g_strMargin(1) <> txtS1.Text Then blnFlg = True

        str = txtS2.Text
        If Integer.TryParse(str, intNum) = False Then
            str = "1"
        Else
            If Integer.Parse(str.Replace(",", "")) < 1 Then str = "1"
        End If
        txtS2.Text = str
        If g_strMargin(2) <> txtS2.Text Then blnFlg = True

        str = txtS3.Text
        If Integer.TryParse(str, intNum) = False Then
            str = "1"
        Else
            If Integer.Parse(str.Replace(",", "")) < 1 Then str = "1"
        End If
        txtS3.Text = str
        If g_strMargin(3) <> txtS3.Text Then blnFlg = True

        str = txtS4.Text
        If Integer.TryParse(str, intNum) = False Then
            str = "1"
        Else
            If Integer.Parse(str.Replace(",", "")) < 1 Then str = "1"
        End If
        txtS4.Text = str
        If g_strMargin(4) <> txtS4.Text Then blnFlg = True

        str = txtBuffer.Text
        If Integer.TryParse(str, intNum) = False Then
            str = "0"
        Else
            If Integer.Parse(str.Replace(",", "")) < 1 Then str = "0"
        End If
        txtBuffer.Text = str
        If g_strMargin(5) <> txtBuffer.Text Then blnFlg = True

        str = txtImgMargin.Text
        If Integer.TryParse(str, intNum) = False Then
            str = "0"
        Else
            If Integer.Parse(str.Replace(",", "")) < 1 Then str = "0"
        End If
        txtImgMargin.Text = str
        If g_strMargin(6) <> txtImgMargin.Text Then blnFlg = True

        str = txtGosa.Text
        If Integer.TryParse(str, intNum) = False Then
            str = "0"
        Else
            If Integer.Parse(str.Replace(",", "")) < 1 Then str = "0"
        End If
        txtGosa.Text = str
        If g_strMargin(7) <> txtGosa.Text Then blnFlg = True

        Return blnFlg

    End Function

    ''' <summary>
    ''' Closing from the button goes through FormClosing, so unsaved changes are still asked about.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
