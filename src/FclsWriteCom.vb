' A settings form for the text that gets inserted into images, with a live preview. Load copies
' the shared settings array g_strText into the snapshot m_strText and fills in defaults. The event
' handlers then write each edit straight back into g_strText. SaveData copies g_strText into the
' snapshot again, and FormClosing compares the two arrays to offer keeping or dropping the
' changes. When g_strSelPath holds images, SetControl picks the current one and DrawPreview loads
' its rendered copy from the tmp folder, scales it and places it in a scrolling panel that hand
' mode can drag.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Drawing

Public Class FclsWriteCom

    '初期表示時に画像を中央へ移動
    Private m_blnLoadFlg As Boolean = True

    '画像保存用パス
    Private ReadOnly m_strPath() As String = {"", "", "", "", "", ""}

    '対象のインデックス
    Private m_intIndex As Integer = 0

    '画像の幅・高さ
    Private m_intImgWidth As Integer = 0
    ''' <summary>
    ''' Both dimensions start as the bitmap's pixel size, but DrawPreview then overwrites them with
    ''' the scaled size, so Resize and the hand-mode checks always compare the displayed size with
    ''' the panel.
    ''' </summary>
    Private m_intImgHeight As Integer = 0

    '画像の倍率
    Private m_dblScale As Double = 1.0

    'プレビュー表示フラグ
    Private m_intShowFlg As Integer = 0

    ''' <summary>
    ''' A value of -1 tells DrawPreview to centre the picture on that axis. Fit mode sets the axis
    ''' that fills the panel to 0 instead.
    ''' </summary>
    Private m_intPicLeft As Integer = -1
    Private m_intPicTop As Integer = -1

    ''' <summary>
    ''' Resize sets these to half the overflow of the picture over the panel and uses them as the
    ''' scroll position. They stay -1 on an axis that has never overflowed.
    ''' </summary>
    Private m_intPnlLeft As Integer = -1
    Private m_intPnlTop As Integer = -1

    'デスクトップのハンドル、デバイスコンテキストハンドル
    Private hwnd As IntPtr
    ''' <summary>
    ''' Screen device context from GetDC with a zero window handle. The eyedropper timers read
    ''' pixels through it, and FormClosing releases it.
    ''' </summary>
    Private hdc As IntPtr

    '編集文字一時保存
    Private m_strText(16) As String

    ''' <summary>
    ''' True while the hand toolbar button is pushed. PicPreview_MouseDown only starts a drag when
    ''' this is set.
    ''' </summary>
    Private m_blnFlg As Boolean = False

    '移動元・先の座標を保存しておく変数
    Private m_pntTarget As Point
    ''' <summary>
    ''' Set by MouseDown in hand mode and cleared by MouseUp. MouseMove scrolls only while it is
    ''' set.
    ''' </summary>
    Private m_blnMoveFlg As Boolean = False
    ''' <summary>
    ''' These hold AutoScrollPosition as the panel reports it (zero or negative) while dragging.
    ''' DrawPreview briefly stores a positive scroll offset here and then negates it to match that
    ''' sign.
    ''' </summary>
    Private m_intMoveX As Integer = 0
    Private m_intMoveY As Integer = 0
    ' The eyedropper cursor, from MouseDown on a colour panel until MouseUp releases it.
    Private m_objCursor As Cursor

    '画像枚数
    Private m_intMax As Integer = -1

    '起動中フラグ
    Private m_blnStart As Boolean = False

    ''' <summary>
    ''' Any index where the snapshot differs from g_strText counts as a change. Defaults that Load
    ''' writes go into both arrays, so they never count.
    ''' </summary>
    Private Sub FclsWriteCom_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim blnChgFlg As Boolean = False
        Dim intRet As Integer

        ' m_strText was resized to the same bound at Load, so both arrays can be indexed together.
        For i As Integer = 0 To UBound(g_strText)
            If (m_strText(i) <> g_strText(i)) Then
                blnChgFlg = True
                Exit For
            End If
        Next

        If blnChgFlg = True Then
            ' Yes keeps the edits already in g_strText, No restores the snapshot taken at load or
            ' save, and Cancel keeps the form open.
            intRet = MsgBox("変更内容を反映しますか？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, c_strMainFormName)

            ' Copying the snapshot back element by element leaves g_strText exactly as it was at
            ' Load or at the last save.
            If intRet = vbNo Then
                For i As Integer = 0 To UBound(g_strText)
                    g_strText(i) = m_strText(i)
                Next
            ElseIf intRet = vbCancel Then
                e.Cancel = True
            End If
        End If
        ' The screen device context taken at load is given back once the window really closes.
        If Not e.Cancel Then ReleaseDC(hwnd, hdc)

    End Sub

    Private Sub FclsWriteCom_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strColor() As String

        '最大インデックスを取得
        If Not g_strSelPath Is Nothing Then
            ' The second dimension of g_strSelPath indexes the images. An absent array leaves
            ' m_intMax at -1, which switches the form to its compact, settings-only layout further
            ' down.
            m_intMax = UBound(g_strSelPath, 2)
        End If

        Me.Text = "挿入文字設定"

        tsslPath.Text = ""
        tsslScale.Text = ""

        '移動処理用タイマーの間隔設定
        Timer1.Interval = 10
        Timer2.Interval = 10

        '取得
        hwnd = IntPtr.Zero
        ' With IntPtr.Zero, GetDC returns the device context of the whole screen. This lets the
        ' eyedropper read any pixel under the mouse, even outside this form.
        hdc = GetDC(hwnd)

        '前回のウィンドウサイズに設定
        pnlPreview.Width = Me.Width - 14
        ' The offsets here (14 wide, 185 high, top at 130) keep the panel below the settings
        ' controls. DrawPreview's first centring uses matching offsets of 12 and 183.
        pnlPreview.Height = Me.Height - 185
        pnlPreview.Location = New Point(0, 130)

        'クリックされたキーを取得⇒初期表示情報取得
        For i As Integer = 0 To UBound(g_strText)
            ' Growing the array one element at a time leaves m_strText with the same upper bound
            ' as g_strText, whatever its declared size was.
            ReDim Preserve m_strText(i)
            m_strText(i) = g_strText(i)
        Next

        txtTextLen.Text = m_strText(0)
        ' Each default is written to both arrays, so an empty setting never shows up as an unsaved
        ' change when the form closes.
        If m_strText(1) = "" Then
            m_strText(1) = "ＭＳ ゴシック"
            g_strText(1) = "ＭＳ ゴシック"
        End If
        If m_strText(2) = "" Then
            m_strText(2) = "14.25"
            g_strText(2) = "14.25"
        End If
        If m_strText(3) = "" Then
            m_strText(3) = "0:0:0"
            g_strText(3) = "0:0:0"
        End If
        ' Colours are stored as "R:G:B" decimal text. RGB packs them in Win32 COLORREF order,
        ' which FromWin32 expects.
        strColor = Split(m_strText(3), ":")
        pnlColor.BackColor = System.Drawing.ColorTranslator.FromWin32(RGB(Integer.Parse(strColor(0)), Integer.Parse(strColor(1)), Integer.Parse(strColor(2))))
        If m_strText(4) = "" Then
            m_strText(4) = "標準"
            g_strText(4) = "標準"
        End If
        txtFontInfo.Text = m_strText(1) & " ｜ " & m_strText(4) & " ｜ " & m_strText(2)

        ' Any value other than "2" or "3", empty included, falls back to option 1 and is written
        ' back as "1".
        Select Case m_strText(5)
            Case "2"
                optXKind2.Checked = True
            Case "3"
                optXKind3.Checked = True
            Case Else
                optXKind1.Checked = True
                m_strText(5) = "1"
                g_strText(5) = "1"
        End Select

        Select Case m_strText(6)
            Case "2"
                optYKind2.Checked = True
            Case "3"
                optYKind3.Checked = True
            Case Else
                optYKind1.Checked = True
                m_strText(6) = "1"
                g_strText(6) = "1"
        End Select
        txtSpace1.Text = "0"
        txtSpace2.Text = "0"
        ' Spacing is stored as "x:y". Either part that is missing or not numeric stays "0", so
        ' "12" becomes "12:0" and "a:5" becomes "0:5".
        If m_strText(7) <> "" Then
            strColor = Split(g_strText(7), ":")
            If IsNumeric(strColor(0)) = True Then
                txtSpace1.Text = strColor(0)
            End If
            If UBound(strColor) > 0 Then
                If IsNumeric(strColor(1)) = True Then
                    txtSpace2.Text = strColor(1)
                End If
            End If
        End If
        ' The normalised "x:y" string is written back even when the input was empty, so both
        ' arrays always hold two numeric parts from here on.
        m_strText(7) = txtSpace1.Text & ":" & txtSpace2.Text
        g_strText(7) = txtSpace1.Text & ":" & txtSpace2.Text

        If m_strText(8) = "" Then
            m_strText(8) = "255"
            g_strText(8) = "255"
        End If
        ' Opacity is stored as 0 to 255 but shown as a percentage. The default 255 gives 100 here.
        txtAlpha.Text = Math.Round((Integer.Parse(m_strText(8)) / 255) * 100).ToString
        ' The Double is converted implicitly when assigned to the Integer Value, which rounds it.
        ' 150 stored gives 58.82 and then 59.
        tkbAlpha.Value = (Integer.Parse(m_strText(8)) / 255) * 100

        If m_strText(9) = "" Then
            m_strText(9) = "0"
            g_strText(9) = "0"
        End If
        If m_strText(10) = "" Then
            m_strText(10) = "0"
            g_strText(10) = "0"
        End If
        ' Only "1" turns the shadow on. An empty or any other value leaves it off without
        ' rewriting the stored value.
        If m_strText(11) = "1" Then
            chkShadow.Checked = True
        Else
            chkShadow.Checked = False
        End If
        If m_strText(12) = "" Then
            m_strText(12) = "0:0:0"
            g_strText(12) = "0:0:0"
        End If
        strColor = Split(m_strText(12), ":")
        pnlShadow.BackColor = System.Drawing.ColorTranslator.FromWin32(RGB(Integer.Parse(strColor(0)), Integer.Parse(strColor(1)), Integer.Parse(strColor(2))))

        If m_strText(13) = "" Then
            m_strText(13) = "150"
            g_strText(13) = "150"
        End If
        ' The default shadow opacity of 150 becomes 59 percent. SetLenSite turns that back into
        ' Math.Round(255*59/100) = 150.
        txtShadow.Text = Math.Round((Integer.Parse(m_strText(13)) / 255) * 100).ToString
        tkbShadow.Value = (Integer.Parse(m_strText(13)) / 255) * 100

        ' The shadow offsets default to 5 when missing or not numeric. SetLenSite uses 3 for the
        ' same case once the form is running.
        txtShadowX.Text = "5"
        If m_strText(14) <> "" Then
            If IsNumeric(m_strText(14)) Then
                txtShadowX.Text = m_strText(14)
            End If
        End If
        m_strText(14) = txtShadowX.Text
        g_strText(14) = txtShadowX.Text

        txtShadowY.Text = "5"
        If m_strText(15) <> "" Then
            If IsNumeric(m_strText(15)) Then
                txtShadowY.Text = m_strText(15)
            End If
        End If
        m_strText(15) = txtShadowY.Text
        g_strText(15) = txtShadowY.Text

        ' Only "0" selects antialiasing off, so an empty value means on.
        If m_strText(16) = "0" Then
            optAntiAliasOff.Checked = True
        Else
            optAntiAliasOn.Checked = True
        End If


        '最初に一枚読み込み
        If m_intMax < 0 Then
            ' With no images there is nothing to preview or page through. The navigation and zoom
            ' buttons are hidden, and the form is fixed at a height that shows only the settings.
            lblNumber.Text = ""

            tbbNext.Visible = False
            tbbLast.Visible = False
            tbbFirst.Visible = False
            tbbPre.Visible = False
            tbbSeparator2.Visible = False
            tbbHand.Visible = False
            tbbFit.Visible = False
            tbb100.Visible = False
            tbbPlus.Visible = False
            tbbMinus.Visible = False

            btnPreview.Visible = False

            pnlPreview.Visible = False

            Me.MinimumSize = New Size(885, 190)
            Me.MaximumSize = New Size(885, 190)
            Me.Height = 190
        Else
            ' The form opens on the image index given by g_intPreImg. This must lie within
            ' 0..m_intMax, or SetControl will fail to index g_strSelPath.
            m_intIndex = g_intPreImg

            lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1
            SetControl()
        End If

        picPreview.BorderStyle = BorderStyle.None

        ' Load itself changed no settings, so saving starts disabled. The change handlers enable
        ' it once m_blnStart is set.
        tbbSave.Enabled = False

        ' The change handlers ignore events until this point, so filling the controls above does
        ' not mark the form dirty.
        m_blnStart = True

    End Sub

    ''' <summary>
    ''' Copies the text, alignment and spacing controls into g_strText, refreshes the measured size
    ''' and shadow fields through SetLenSite, and then redraws in the current fit-or-zoom mode.
    ''' </summary>
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click

        g_strText(0) = txtTextLen.Text
        If optXKind1.Checked = True Then
            g_strText(5) = "1"
        ElseIf optXKind2.Checked = True Then
            g_strText(5) = "2"
        Else
            g_strText(5) = "3"
        End If

        If optYKind1.Checked = True Then
            g_strText(6) = "1"
        ElseIf optYKind2.Checked = True Then
            g_strText(6) = "2"
        Else
            g_strText(6) = "3"
        End If
        '数字の検証
        If IsNumeric(txtSpace1.Text) = False Then
            txtSpace1.Text = "0"
        End If
        '数字の検証
        If IsNumeric(txtSpace2.Text) = False Then
            txtSpace2.Text = "0"
        End If
        g_strText(7) = txtSpace1.Text & ":" & txtSpace2.Text


        SetLenSite()
        DrawPreview(m_intShowFlg)
    End Sub

    ''' <summary>
    ''' The slider gives a percentage. Setting the text box fires TxtAlpha_TextChanged, which stores
    ''' it scaled to 0 to 255.
    ''' </summary>
    Private Sub TkbAlpha_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbAlpha.Scroll
        txtAlpha.Text = tkbAlpha.Value.ToString
    End Sub

    Private Sub TkbShadow_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbShadow.Scroll
        txtShadow.Text = tkbShadow.Value.ToString
    End Sub

    ''' <summary>
    ''' Copies the six path entries for m_intIndex from g_strSelPath and enables only the navigation
    ''' buttons that can move. Passing False updates state without redrawing.
    ''' </summary>
    Private Sub SetControl(Optional ByVal flg As Boolean = True)

        m_strPath(0) = g_strSelPath(0, m_intIndex)
        m_strPath(1) = g_strSelPath(1, m_intIndex)
        m_strPath(2) = g_strSelPath(2, m_intIndex)
        m_strPath(3) = g_strSelPath(3, m_intIndex)
        m_strPath(4) = g_strSelPath(4, m_intIndex)
        m_strPath(5) = g_strSelPath(5, m_intIndex)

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

        If flg Then
            DrawPreview(m_intShowFlg)
        End If

    End Sub

    ''' <summary>
    ''' Redraws the preview for the current image. With intKind 1 the image is scaled to fit the
    ''' panel. Otherwise the stored m_dblScale is used. The image is placed, the scroll position
    ''' set, and hand mode enabled only when the picture overflows.
    ''' </summary>
    Private Sub DrawPreview(Optional ByVal intKind As Integer = 0)

        Dim objbmpImg As Bitmap = Nothing
        Dim objGraphics As Drawing.Graphics
        Dim frmLoad As FclsProgressPreview

        ' The form is disabled and handed through g_frm before the modal progress form runs for
        ' the current index. The bitmap below is read from the tmp folder only after that form
        ' closes.
        g_frm = Me
        g_frm.Enabled = False
        frmLoad = New FclsProgressPreview
        frmLoad.txtNo.Text = m_intIndex.ToString
        frmLoad.StartPosition = FormStartPosition.CenterScreen
        frmLoad.ShowInTaskbar = False
        frmLoad.ShowDialog(Me)
        '後処理
        frmLoad.Dispose()

        Try
            ' AutoScroll is off while the picture is replaced and moved, and turned back on after
            ' placement, so the scroll range is then worked out from the new size.
            pnlPreview.AutoScroll = False
            ' The old preview bitmap is disposed before its reference is dropped, so each redraw
            ' frees the previous image's memory.
            If picPreview.Image IsNot Nothing Then picPreview.Image.Dispose()
            picPreview.Image = Nothing
            Application.DoEvents()

            ' The bitmap holds its file open until disposed. It is disposed below, or in Finally
            ' after an error, before Finally deletes the tmp folder.
            objbmpImg = New Bitmap(g_strDataPath & "tmp\" & Path.GetFileName(g_strSelPath(2, m_intIndex)) & StrKindExtension(g_intKind))

            ' These are the unscaled pixel sizes. They are replaced below by the scaled sizes,
            ' floored to whole pixels.
            m_intImgWidth = objbmpImg.Width
            m_intImgHeight = objbmpImg.Height

            m_intPicLeft = -1
            m_intPicTop = -1

            '全体表示の場合倍率を計算
            If intKind = 1 Then
                ' Fit mode first scales to the width, minus a 4-pixel margin. If the height then
                ' overflows, it scales to the height instead. Example: a 1600x1200 image in an
                ' 804x504 panel gives 800/1600 = 0.5. Then 1200*0.5 = 600 exceeds 500, so the
                ' scale becomes 500/1200 = 0.4166.
                m_dblScale = (pnlPreview.Width - 4) / m_intImgWidth

                If m_intImgHeight * m_dblScale > (pnlPreview.Height - 4) Then
                    m_dblScale = (pnlPreview.Height - 4) / m_intImgHeight
                    m_intPicTop = 0
                Else
                    m_intPicLeft = 0
                End If
            End If

            ' Flooring keeps the picture box within the scaled size. 1600*0.4166 gives 666 wide,
            ' and the status bar shows floor(41.66) = 41%.
            m_intImgWidth = Math.Floor(m_intImgWidth * m_dblScale)
            m_intImgHeight = Math.Floor(m_intImgHeight * m_dblScale)
            tsslScale.Text = Math.Floor(m_dblScale * 100) & "%"

            'プレビュー画像の中央配置位置を計算()
            If m_blnLoadFlg = True Then

                ' Only the first draw after opening centres against the form size. Later draws
                ' centre against the panel, and only on axes still marked -1.
                m_intPicLeft = Math.Floor((Me.Width - 12 - m_intImgWidth) / 2)
                m_intPicTop = Math.Floor((Me.Height - 183 - m_intImgHeight) / 2)

                m_blnLoadFlg = False
            Else
                If m_intPicLeft < 0 Then
                    m_intPicLeft = Math.Floor((pnlPreview.Width - m_intImgWidth) / 2)
                End If
                If m_intPicTop < 0 Then
                    m_intPicTop = Math.Floor((pnlPreview.Height - m_intImgHeight) / 2)
                End If
            End If

            ' A picture larger than its container would get a negative offset. Pinning it to 0
            ' leaves the overflow to be reached by scrolling.
            If m_intPicLeft < 0 Then
                m_intPicLeft = 0
            End If
            If m_intPicTop < 0 Then
                m_intPicTop = 0
            End If

            '位置・大きさ調整
            picPreview.Width = m_intImgWidth
            picPreview.Height = m_intImgHeight
            picPreview.Location = New System.Drawing.Point(m_intPicLeft, m_intPicTop)

            '前回の位置を取得
            pnlPreview.AutoScroll = True
            ' For an oversized picture the scroll target is half the overflow, which centres the
            ' view. On an axis that does not overflow, the previous value is kept.
            If m_intImgWidth > pnlPreview.Width Then m_intMoveX = Math.Floor((m_intImgWidth - pnlPreview.Width) / 2)
            If m_intImgHeight > pnlPreview.Height Then m_intMoveY = Math.Floor((m_intImgHeight - pnlPreview.Height) / 2)

            '前回の位置にスクロール
            pnlPreview.AutoScrollPosition = New Point(m_intMoveX, m_intMoveY)

            ' Negating matches the sign that AutoScrollPosition reports, which the hand-drag code
            ' reads and adds to.
            m_intMoveX *= -1
            m_intMoveY *= -1

            ' The preview is a fresh bitmap of the scaled size. Nearest-neighbour interpolation
            ' keeps pixel edges hard when zooming in, rather than blurring them.
            picPreview.Image = New Bitmap(m_intImgWidth, m_intImgHeight)
            objGraphics = Drawing.Graphics.FromImage(picPreview.Image)
            objGraphics.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.NearestNeighbor
            'プレビュー画像を作成し表示
            objGraphics.DrawImage(objbmpImg, 0, 0, m_intImgWidth, m_intImgHeight)
            objbmpImg.Dispose()
            objGraphics.Dispose()

            '移動モードを利用できるかをチェック
            If m_intImgWidth > pnlPreview.Width Or m_intImgHeight > pnlPreview.Height Then
                tbbHand.Enabled = True
            Else
                tbbHand.Pushed = False
                tbbHand.Enabled = False
            End If

            'ステータスバー表示
            tsslPath.Text = m_strPath(0)

        Catch ex As Exception
            MsgBox("予期せぬエラーが発生しました。" & vbNewLine _
                    & "エラー：" & ex.Message, MsgBoxStyle.Critical, c_strMainFormName)
        Finally
            ' Disposing a second time is harmless. It releases the file lock when an exception
            ' skipped the Dispose above, and that must happen before the tmp folder can be
            ' deleted.
            If objbmpImg IsNot Nothing Then objbmpImg.Dispose()
            Try
                ' The whole tmp folder is removed after each draw, so a later redraw of any image
                ' needs the rendered file to be produced again. Errors deleting it are ignored.
                If Directory.Exists(g_strDataPath & "tmp") = True Then
                    Directory.Delete(g_strDataPath & "tmp", True)
                End If

            Catch ex As Exception
            End Try
        End Try

    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        ' Buttons are identified by their position in the toolbar. Positions 2 and 7 do nothing.
        Select Case ToolBar1.Buttons.IndexOf(e.Button)
            Case 0
                Me.Close()

            Case 1
                SaveData()

            Case 2

            Case 3

                ' The paging cases rely on SetControl's enabling: Previous is disabled at index 0
                ' and Next at m_intMax, so the index stays in range.
                m_intIndex = 0
                lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1
                SetControl()

            Case 4

                m_intIndex -= 1
                lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1
                SetControl()

            Case 5

                m_intIndex += 1
                lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1
                SetControl()

            Case 6

                m_intIndex = m_intMax
                lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1
                SetControl()

            Case 7

            Case 8
                ' Hand mode is a toggle button. The cursor change shows the mode, and m_blnFlg
                ' lets MouseDown on the picture begin a drag.
                If tbbHand.Pushed Then
                    '手のひらモードON
                    pnlPreview.Cursor = Cursors.SizeAll	'カーソルを変更
                    m_blnFlg = True
                Else
                    '手のひらモードOFF
                    pnlPreview.Cursor = Cursors.Default	'カーソルを変更
                    m_blnFlg = False
                End If

            Case 9
                'プレビュー全体表示
                m_intShowFlg = 1
                ' m_intShowFlg remembers fit mode, so BtnPreview and paging redraw in fit mode
                ' until a zoom button clears it.
                DrawPreview(1)

            Case 10
                'プレビュー倍率・フラグリセット
                m_dblScale = 1
                m_intShowFlg = 0

                '画面再描画
                DrawPreview()

            Case 11
                'プレビュー拡大
                m_dblScale += 0.1
                ' Rounding to one decimal stops floating-point drift when the scale is stepped
                ' many times. 1.0 + 0.1 stays exactly 1.1 rather than collecting error.
                m_dblScale = Math.Round(m_dblScale * 10) / 10
                m_intShowFlg = 0

                '画面再描画
                DrawPreview()

            Case 12
                'プレビュー縮小
                m_dblScale -= 0.1
                m_dblScale = Math.Round(m_dblScale * 10) / 10

                ' The scale never drops below 10%, so repeated zoom-out clicks stop at 0.1.
                If m_dblScale < 0.1 Then
                    m_dblScale = 0.1
                End If
                m_intShowFlg = 0

                '画面再描画
                DrawPreview()

        End Select

    End Sub

    ''' <summary>
    ''' Pushes every control value into g_strText and then snapshots it into m_strText. After that,
    ''' FormClosing finds no differences until the next edit.
    ''' </summary>
    Private Sub SaveData()

        g_strText(0) = txtTextLen.Text

        ' SetLenSite refreshes the measured size, the shadow flag, the shadow opacity and the
        ' offsets before the snapshot is taken below.
        SetLenSite()

        If optXKind1.Checked = True Then
            g_strText(5) = "1"
        ElseIf optXKind2.Checked = True Then
            g_strText(5) = "2"
        Else
            g_strText(5) = "3"
        End If

        If optYKind1.Checked = True Then
            g_strText(6) = "1"
        ElseIf optYKind2.Checked = True Then
            g_strText(6) = "2"
        Else
            g_strText(6) = "3"
        End If

        '数字の検証
        If IsNumeric(txtSpace1.Text) = False Then
            txtSpace1.Text = "0"
        End If
        '数字の検証
        If IsNumeric(txtSpace2.Text) = False Then
            txtSpace2.Text = "0"
        End If
        g_strText(7) = txtSpace1.Text & ":" & txtSpace2.Text

        ' Converts the percentage back to 0 to 255. 50 gives 127.5, which Math.Round's default
        ' to-even rounding makes 128.
        g_strText(8) = Math.Round((255 * Integer.Parse(txtAlpha.Text)) / 100).ToString

        '保存用テキスト
        For i As Integer = 0 To UBound(g_strText)
            ' Keeps m_strText the same length as g_strText before each copy, as Load does.
            ReDim Preserve m_strText(i)
            m_strText(i) = g_strText(i)
        Next

        tbbSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Records the drag start in screen coordinates and the current scroll position. The picture
    ''' moves under the cursor as it scrolls, so its own coordinates would drift during the drag.
    ''' </summary>
    Private Sub PicPreview_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPreview.MouseDown

        If m_blnFlg = True Then

            '移動元の座標を保存しておく（これでpicPreviewの相対座標になる）
            m_pntTarget = New Point(e.X, e.Y)
            'さらにスクリーン座標に変換しておく
            m_pntTarget = picPreview.PointToScreen(m_pntTarget)

            Dim pnt As Point = pnlPreview.AutoScrollPosition
            m_intMoveX = pnt.X
            m_intMoveY = pnt.Y

            m_blnMoveFlg = True

        End If

    End Sub

    Private Sub PicPreview_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPreview.MouseUp

        m_intMoveX = pnlPreview.AutoScrollPosition.X
        m_intMoveY = pnlPreview.AutoScrollPosition.Y

        m_blnMoveFlg = False

    End Sub

    Private Sub PicPreview_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPreview.MouseMove

        ' The scroll position is the starting position minus the cursor's screen movement.
        ' Example: a start position of (-100,-50) and a drag 30 to the right gives -70, so the
        ' panel is set to (70,50) and the image follows the cursor.
        If m_blnMoveFlg Then
            Dim pntMovePoint As New Point(e.X, e.Y)
            Dim pntTarget As Point
            Dim intMoveX As Integer
            Dim intMoveY As Integer


            ' Mouse coordinates come relative to the picture, which itself moves while scrolling.
            ' Converting to screen coordinates keeps the delta measured from a fixed frame.
            pntMovePoint = picPreview.PointToScreen(pntMovePoint)

            '画像上座標がフォーム外に出たら移動しないようにする
            If pntMovePoint.X < Me.Left Or pntMovePoint.Y < Me.Top Or pntMovePoint.X > Me.Left + Me.Width Or pntMovePoint.Y > Me.Top + Me.Height Then
                Exit Sub
            End If

            'カーソルの移動量を求めdAutoScrollPositionに加算
            intMoveX = (pntMovePoint.X - m_pntTarget.X) + m_intMoveX
            intMoveY = (pntMovePoint.Y - m_pntTarget.Y) + m_intMoveY


            'スクロール位置
            pntTarget = New Point(intMoveX * -1, intMoveY * -1)

            'スクロール
            pnlPreview.AutoScrollPosition = pntTarget

        End If
    End Sub

    ''' <summary>
    ''' The picture is recentred and rescrolled on resize only at 100% zoom, where
    ''' m_intImgWidth/Height are the real pixel sizes. At any zoom level the hand button still
    ''' tracks whether the picture overflows the resized panel.
    ''' </summary>
    Private Sub FclsWriteCom_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If m_dblScale = 1 Then
            'プレビュー画像の中央配置位置を計算
            If m_intImgWidth > pnlPreview.Width Then m_intPnlLeft = Math.Floor((m_intImgWidth - pnlPreview.Width) / 2)
            If m_intImgHeight > pnlPreview.Height Then m_intPnlTop = Math.Floor((m_intImgHeight - pnlPreview.Height) / 2)

            pnlPreview.AutoScrollPosition = New Point(m_intPnlLeft, m_intPnlTop)

            ' This centres against the form size with the same 12 and 183 offsets that DrawPreview
            ' uses on its first draw.
            m_intPicLeft = Math.Floor((Me.Width - 12 - m_intImgWidth * m_dblScale) / 2)
            m_intPicTop = Math.Floor((Me.Height - 183 - m_intImgHeight * m_dblScale) / 2)
            ' A picture larger than the form is pinned to 0, as DrawPreview pins it.
            If m_intPicLeft < 0 Then m_intPicLeft = 0
            If m_intPicTop < 0 Then m_intPicTop = 0
            picPreview.Location = New Point(m_intPicLeft, m_intPicTop)
        End If


        '移動モードを利用できるかをチェック
        If m_intImgWidth > pnlPreview.Width Or m_intImgHeight > pnlPreview.Height Then
            tbbHand.Enabled = True
        Else
            tbbHand.Pushed = False
            tbbHand.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the font dialog on the stored font. If the user confirms, it writes back the name, the
    ''' size and a style word that the Select Case here and in SetLenSite understand.
    ''' </summary>
    Private Sub BtnFontDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFontDialog.Click

        Dim objDfontDialog As New FontDialog
        Dim objFont As Font
        With objDfontDialog
            .ShowColor = False
            .ShowEffects = False
            ' The stored style words map back to FontStyle flags. Any unknown value, empty
            ' included, opens the dialog as Regular.
            Select Case g_strText(4)
                Case "斜体"
                    objFont = New Font(g_strText(1), Single.Parse(g_strText(2)), FontStyle.Italic)
                Case "太字"
                    objFont = New Font(g_strText(1), Single.Parse(g_strText(2)), FontStyle.Bold)
                Case "太字 斜体"
                    objFont = New Font(g_strText(1), Single.Parse(g_strText(2)), FontStyle.Italic Or FontStyle.Bold)
                Case Else
                    objFont = New Font(g_strText(1), Single.Parse(g_strText(2)), FontStyle.Regular)
            End Select

            .Font = objFont

            'ダイアログを表示する
            If .ShowDialog() = DialogResult.OK Then
                ' Setting txtFontInfo fires its TextChanged handler, which runs SetLenSite again
                ' and enables saving once the form has started.
                g_strText(1) = .Font.Name
                g_strText(2) = .Font.Size.ToString
                g_strText(4) = .Font.Style.ToString
                g_strText(4) = Replace(g_strText(4), "Regular", "標準")
                ' The combined "Bold, Italic" must be replaced before the single words. Otherwise
                ' it would turn into two words with a comma, which matches no case in SetLenSite.
                g_strText(4) = Replace(g_strText(4), "Bold, Italic", "太字 斜体")
                g_strText(4) = Replace(g_strText(4), "Italic", "斜体")
                g_strText(4) = Replace(g_strText(4), "Bold", "太字")
                txtFontInfo.Text = g_strText(1) & " ｜ " & g_strText(4) & " ｜ " & g_strText(2)

                SetLenSite()
            End If

        End With

    End Sub

    ''' <summary>
    ''' Seeds the colour dialog with the stored text colour, also as its single custom colour. On
    ''' OK, it stores the chosen colour as "R:G:B".
    ''' </summary>
    Private Sub BtnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click

        Dim objDcolorDialog As New ColorDialog
        Dim strColor() As String
        Dim strRgb As String

        strColor = Split(g_strText(3), ":")
        ' RGB returns a COLORREF integer, which is the format the dialog's CustomColors array
        ' takes.
        objDcolorDialog.CustomColors = New Integer() {RGB(Integer.Parse(strColor(0)), Integer.Parse(strColor(1)), Integer.Parse(strColor(2)))}
        objDcolorDialog.Color = pnlColor.BackColor

        'ダイアログを表示する
        If objDcolorDialog.ShowDialog() = DialogResult.OK Then
            pnlColor.BackColor = objDcolorDialog.Color

            strRgb = objDcolorDialog.Color.R.ToString
            strRgb = strRgb & ":" & objDcolorDialog.Color.G.ToString
            strRgb = strRgb & ":" & objDcolorDialog.Color.B.ToString
            g_strText(3) = strRgb

        End If

    End Sub

    ''' <summary>
    ''' Runs every 10 ms while the mouse is held on pnlColor. It reads the screen pixel under the
    ''' cursor from the desktop device context and stores it live as the text colour.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Dim strR As String
        Dim strG As String
        Dim strB As String

        '現在のマウス位置の色を得る
        strR = System.Drawing.ColorTranslator.FromWin32(GetPixel(hdc, MousePosition.X, MousePosition.Y)).R.ToString
        strG = System.Drawing.ColorTranslator.FromWin32(GetPixel(hdc, MousePosition.X, MousePosition.Y)).G.ToString
        strB = System.Drawing.ColorTranslator.FromWin32(GetPixel(hdc, MousePosition.X, MousePosition.Y)).B.ToString

        ' The colour is stored directly, so releasing the mouse leaves the last sampled pixel as
        ' the setting. It does not mark the form unsaved.
        pnlColor.BackColor = Color.FromArgb(Integer.Parse(strR), Integer.Parse(strG), Integer.Parse(strB))
        g_strText(3) = strR & ":" & strG & ":" & strB

    End Sub

    ''' <summary>
    ''' Starts the eyedropper. The timer samples colour until MouseUp. The control that received
    ''' MouseDown captures the mouse, so the release is seen even when it happens outside the panel.
    ''' </summary>
    Private Sub PnlColor_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlColor.MouseDown
        Timer1.Start()

        'カーソル取得
        Dim ic As System.Drawing.Icon

        'カーソル変更
        ic = My.Resources.cur
        ' A cursor is built from the icon resource. The icon is disposed straight away, and the
        ' cursor is kept in m_objCursor so MouseUp can dispose it.
        m_objCursor = CursorFromIcon(ic)
        ic.Dispose()
        Cursor.Current = m_objCursor

        pnlColor.Focus()
    End Sub

    ''' <summary>
    ''' Stops sampling and restores the cursor. The last colour Timer1 read stays in g_strText(3).
    ''' </summary>
    Private Sub PnlColor_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlColor.MouseUp

        Timer1.Stop()
        Cursor.Current = Cursors.Default
        m_objCursor.Dispose()

    End Sub

    ''' <summary>
    ''' Works the same way as BtnColor_Click, but for the shadow colour, stored at index 12.
    ''' </summary>
    Private Sub BtnShadow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShadow.Click

        Dim objDcolorDialog As New ColorDialog
        Dim strColor() As String
        Dim strRgb As String

        strColor = Split(g_strText(12), ":")
        objDcolorDialog.CustomColors = New Integer() {RGB(Integer.Parse(strColor(0)), Integer.Parse(strColor(1)), Integer.Parse(strColor(2)))}
        objDcolorDialog.Color = pnlShadow.BackColor

        'ダイアログを表示する
        If objDcolorDialog.ShowDialog() = DialogResult.OK Then
            pnlShadow.BackColor = objDcolorDialog.Color

            strRgb = objDcolorDialog.Color.R.ToString
            strRgb = strRgb & ":" & objDcolorDialog.Color.G.ToString
            strRgb = strRgb & ":" & objDcolorDialog.Color.B.ToString
            g_strText(12) = strRgb
        End If

    End Sub

    ''' <summary>
    ''' The shadow counterpart of Timer1_Tick. It is driven by pnlShadow and writes index 12.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        Dim strR As String
        Dim strG As String
        Dim strB As String

        strR = System.Drawing.ColorTranslator.FromWin32(GetPixel(hdc, MousePosition.X, MousePosition.Y)).R.ToString
        strG = System.Drawing.ColorTranslator.FromWin32(GetPixel(hdc, MousePosition.X, MousePosition.Y)).G.ToString
        strB = System.Drawing.ColorTranslator.FromWin32(GetPixel(hdc, MousePosition.X, MousePosition.Y)).B.ToString

        pnlShadow.BackColor = Color.FromArgb(Integer.Parse(strR), Integer.Parse(strG), Integer.Parse(strB))
        g_strText(12) = strR & ":" & strG & ":" & strB

    End Sub

    ''' <summary>
    ''' Starts shadow-colour sampling with Timer2, with the same cursor handling as
    ''' PnlColor_MouseDown.
    ''' </summary>
    Private Sub PnlShadow_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlShadow.MouseDown

        Timer2.Start()

        'カーソル取得
        Dim ic As System.Drawing.Icon

        'カーソル変更
        ic = My.Resources.cur
        m_objCursor = CursorFromIcon(ic)
        ic.Dispose()
        Cursor.Current = m_objCursor

        pnlShadow.Focus()

    End Sub

    ''' <summary>
    ''' Stops shadow sampling and frees the cursor that MouseDown created.
    ''' </summary>
    Private Sub PnlShadow_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlShadow.MouseUp

        Timer2.Stop()
        Cursor.Current = Cursors.Default
        m_objCursor.Dispose()

    End Sub

    ''' <summary>
    ''' Measures the text by setting it on a hidden label in the chosen font, and stores the label's
    ''' width and height at indices 9 and 10. It also stores the shadow flag, the shadow opacity as
    ''' 0 to 255, and the shadow offsets.
    ''' </summary>
    Private Sub SetLenSite()

        Dim objFont As Font
        Dim sngSize As Single

        ' The stored size is passed through PixelsToPoints before the font is built. At 96 dpi,
        ' 14.25 becomes 14.25*72/96 = 10.6875.
        sngSize = PixelsToPoints(Single.Parse(g_strText(2)), True)

        Select Case g_strText(4)
            Case "斜体"
                objFont = New Font(g_strText(1), sngSize, FontStyle.Italic)
            Case "太字"
                objFont = New Font(g_strText(1), sngSize, FontStyle.Bold)
            Case "太字 斜体"
                objFont = New Font(g_strText(1), sngSize, FontStyle.Italic Or FontStyle.Bold)
            Case Else
                objFont = New Font(g_strText(1), sngSize, FontStyle.Regular)
        End Select

        lblDumy.Font = objFont
        lblDumy.Text = g_strText(0)
        ' Width and height are read after the font and text are set, so they reflect that text in
        ' that font.
        g_strText(9) = lblDumy.Width.ToString
        g_strText(10) = lblDumy.Height.ToString

        If chkShadow.Checked = True Then
            g_strText(11) = "1"
        Else
            g_strText(11) = "0"
        End If

        ' Shadow opacity goes from a percentage to 0 to 255. 59 gives round(150.45) = 150.
        g_strText(13) = Math.Round((255 * Integer.Parse(txtShadow.Text)) / 100).ToString

        '数字の検証
        If IsNumeric(txtShadowX.Text) = False Then
            ' Invalid offsets fall back to 3 here. Load uses 5 for the same case.
            txtShadowX.Text = "3"
        End If
        g_strText(14) = txtShadowX.Text
        '数字の検証
        If IsNumeric(txtShadowY.Text) = False Then
            txtShadowY.Text = "3"
        End If
        g_strText(15) = txtShadowY.Text

    End Sub

    ''' <summary>
    ''' Every change handler below is gated on m_blnStart, so values set during Load are neither
    ''' stored again nor treated as edits.
    ''' </summary>
    Private Sub TxtTextLen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTextLen.TextChanged
        If m_blnStart Then
            g_strText(0) = txtTextLen.Text
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The font info box changes only after the font dialog, so any change re-measures the text
    ''' with the new font.
    ''' </summary>
    Private Sub TxtFontInfo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFontInfo.TextChanged
        If m_blnStart Then
            SetLenSite()
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The two antialias options each write the flag, so whichever event fires last leaves "1" for
    ''' on and "0" for off.
    ''' </summary>
    Private Sub OptAntiAliasOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAntiAliasOn.CheckedChanged
        If m_blnStart Then
            tbbSave.Enabled = True
            If optAntiAliasOn.Checked = True Then
                g_strText(16) = "1"
            Else
                g_strText(16) = "0"
            End If
        End If
    End Sub

    Private Sub OptAntiAliasOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAntiAliasOff.CheckedChanged
        If m_blnStart Then
            tbbSave.Enabled = True
            If optAntiAliasOff.Checked = True Then
                g_strText(16) = "0"
            Else
                g_strText(16) = "1"
            End If
        End If
    End Sub

    Private Sub OptXKind1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optXKind1.CheckedChanged
        If m_blnStart Then
            If optXKind1.Checked = True Then
                g_strText(5) = "1"
            End If
            tbbSave.Enabled = True
        End If
    End Sub

    Private Sub OptXKind2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optXKind2.CheckedChanged
        If m_blnStart Then
            If optXKind2.Checked = True Then
                g_strText(5) = "2"
            End If
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Horizontal option 3 disables the first spacing box, and vertical option 3 does the same for
    ''' the second box.
    ''' </summary>
    Private Sub OptXKind3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optXKind3.CheckedChanged
        If m_blnStart Then
            If optXKind3.Checked = True Then
                g_strText(5) = "3"
            End If
            tbbSave.Enabled = True
            txtSpace1.Enabled = Not optXKind3.Checked
        End If
    End Sub

    Private Sub OptYKind1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optYKind1.CheckedChanged
        If m_blnStart Then
            If optYKind1.Checked = True Then
                g_strText(6) = "1"
            End If
            tbbSave.Enabled = True
        End If
    End Sub

    Private Sub OptYKind2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optYKind2.CheckedChanged
        If m_blnStart Then
            If optYKind2.Checked = True Then
                g_strText(6) = "2"
            End If
            tbbSave.Enabled = True
        End If
    End Sub

    Private Sub OptYKind3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optYKind3.CheckedChanged
        If m_blnStart Then
            If optYKind3.Checked = True Then
                g_strText(6) = "3"
            End If
            tbbSave.Enabled = True
            txtSpace2.Enabled = Not optYKind3.Checked
        End If
    End Sub

    ''' <summary>
    ''' Only digits and backspace can be typed. A box can still end up empty, which is why Preview
    ''' and Save check IsNumeric and reset to "0".
    ''' </summary>
    Private Sub TxtSpace1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpace1.KeyPress

        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Both spacing boxes rebuild the whole "x:y" string, so editing either one keeps the pair
    ''' together.
    ''' </summary>
    Private Sub TxtSpace1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpace1.TextChanged
        If m_blnStart Then
            g_strText(7) = txtSpace1.Text & ":" & txtSpace2.Text
            tbbSave.Enabled = True
        End If
    End Sub

    Private Sub TxtSpace2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpace2.KeyPress

        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    Private Sub TxtSpace2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpace2.TextChanged
        If m_blnStart Then
            g_strText(7) = txtSpace1.Text & ":" & txtSpace2.Text
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the typed percentage as 0 to 255, using the same conversion as SaveData.
    ''' </summary>
    Private Sub TxtAlpha_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAlpha.TextChanged
        If m_blnStart Then
            g_strText(8) = Math.Round((255 * Integer.Parse(txtAlpha.Text)) / 100).ToString
            tbbSave.Enabled = True
        End If
    End Sub

    Private Sub ChkShadow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShadow.CheckedChanged
        If m_blnStart Then
            If chkShadow.Checked = True Then
                g_strText(11) = "1"
            Else
                g_strText(11) = "0"
            End If
            tbbSave.Enabled = True
        End If

    End Sub

    Private Sub TxtShadow_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShadow.TextChanged
        If m_blnStart Then
            g_strText(13) = Math.Round((255 * Integer.Parse(txtShadow.Text)) / 100).ToString
            tbbSave.Enabled = True
        End If
    End Sub

    Private Sub TxtShadowX_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShadowX.TextChanged
        If m_blnStart Then
            g_strText(14) = txtShadowX.Text
            tbbSave.Enabled = True
        End If
    End Sub

    Private Sub TxtShadowY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShadowY.TextChanged
        If m_blnStart Then
            g_strText(15) = txtShadowY.Text
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Converts a length in pixels to points, using the form's vertical or horizontal DPI: points =
    ''' pixels * 72 / dpi.
    ''' </summary>
    Private Function PixelsToPoints(ByVal Pixels As Single, _
                    ByVal fVertical As Boolean) As Single

        Dim Dpi As Single
        Dim gr As System.Drawing.Graphics

        ' A temporary Graphics for this form supplies the screen DPI and is disposed straight
        ' after.
        gr = Me.CreateGraphics()
        Dpi = If(fVertical, gr.DpiY, gr.DpiX)
        gr.Dispose()

        Return Pixels * 72 / Dpi

    End Function

    ''' <summary>
    ''' The Save button runs the same save as toolbar button 1 and then confirms.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveData()
        MsgBox("保存しました。", MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
