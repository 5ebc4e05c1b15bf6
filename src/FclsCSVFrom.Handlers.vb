' Collects the settings for a conversion run driven by a CSV file, then starts that run. On load
' the form copies the global settings into its controls and into two working arrays, m_strText for
' the text overlay and m_strImg for the image overlay. Colour dialogs, trackbars and option
' buttons then edit those copies and m_strColor, while three timers sample the screen pixel under
' the mouse as long as a colour panel is held down. The run button validates the input through
' StrInputCheck and its own folder and CSV checks. Next SaveData writes everything back to the
' globals, and only then are the CSV rows read into g_strSelPath and g_strInsertData and the
' progress form shown. Cancel closes the form without SaveData, so the working copies are dropped.
Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class FclsCSVFrom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every control from the globals. Because m_strText and m_strImg are clones, edits made
    ''' on this form reach g_strText and g_strImg only when SaveData copies them back. Parsing
    ''' assumes well-formed stored strings: a colour without three colon-separated numbers makes
    ''' Integer.Parse throw, and so does a text opacity outside its trackbar's range when Value is
    ''' set.
    ''' </summary>
    Private Sub FclsCSVFrom_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strList() As String

        Me.Text = c_strTitle
        ' All three eyedropper timers tick every 10 ms, so a held panel follows the colour under
        ' the cursor almost continuously.
        Timer1.Interval = 10
        Timer2.Interval = 10
        Timer3.Interval = 10
        ' A zero window handle stands for the whole screen, so the timers read any pixel on it.
        hwnd = IntPtr.Zero
        ' The device context is fetched once here and shared by Timer1, Timer2 and Timer3 for
        ' every GetPixel call.
        hdc = GetDC(hwnd)
        ' The designer position of btnSizeDetail is kept so CboType_SelectedIndexChanged can move
        ' the button back after type 4 has shifted it beside pnlSize.
        m_intDetailBt_T = btnSizeDetail.Top
        m_intDetailBt_L = btnSizeDetail.Left

        '＜変換の設定＞
        txtSize.Text = g_strSize
        txtWidth.Text = g_strBgWidth
        txtHeight.Text = g_strBgHeight
        txtRate.Text = g_strRate
        ' The CSV list has the types 0 to 6.
        cboType.SelectedIndex = Math.Min(g_intType, 6)
        cboMethod.SelectedIndex = g_intMethod
        cboKind.SelectedIndex = g_intKind
        txtQuality.Text = g_strQuality
        txtDpi.Text = g_intDPI.ToString
        txtFName.Text = g_strFName
        txtLName.Text = g_strLName
        txtSaveDir.Text = g_strSavePath
        txtSubFld.Text = g_strSubFrd
        ' Any stored value other than 1 selects the fixed save folder (optSave0).
        If g_intSaveKind = 1 Then
            optSave1.Checked = True
        Else
            optSave0.Checked = True
        End If
        ' Only the string "1" counts as on; any other stored value leaves the box unchecked.
        chkExif.Checked = (g_strExif = "1")
        chkDeleteMargin.Checked = (g_strDeleteMargin = "1")
        ' Set explicitly because CheckedChanged does not fire when an assignment leaves Checked
        ' unchanged.
        btnDeleteMargin.Enabled = chkDeleteMargin.Checked
        ' The same edition rule as FclsSizeChange.
        If g_blnUser = False Then
            chkDeleteMargin.Checked = False
            chkDeleteMargin.Enabled = False
        End If

        ' A colour name such as the default "White" is kept as "R,G,B".
        m_strColor = g_strColor
        pnlBgColor.BackColor = ColorFromSetting(m_strColor)
        ' Three comma parts mean the setting is already numeric. Otherwise the string is rebuilt
        ' from the panel, so a panel that came out white gives "255,255,255", the form SaveData
        ' later stores in g_strColor.
        If UBound(Split(m_strColor, ",")) <> 2 Then m_strColor = pnlBgColor.BackColor.R.ToString & "," & pnlBgColor.BackColor.G.ToString & "," & pnlBgColor.BackColor.B.ToString

        '＜文字の設定＞ (g_strText, as FclsWriteCom reads it; the opacities are 0 to 255 here)
        m_strText = CType(g_strText.Clone(), String())
        ' Index 1 holds the font name, index 2 the size and index 4 the style name; the info box
        ' shows them as name ｜ style ｜ size.
        txtFontInfo.Text = m_strText(1) & " ｜ " & m_strText(4) & " ｜ " & m_strText(2)
        ' Text colours are kept as "R:G:B" with colons, unlike the comma-separated background
        ' colour; "0:0:255" gives a blue panel.
        strList = Split(m_strText(3), ":")
        pnlColor.BackColor = Drawing.Color.FromArgb(Integer.Parse(strList(0)), Integer.Parse(strList(1)), Integer.Parse(strList(2)))
        optComXKind2.Checked = (m_strText(5) = "2")
        optComXKind3.Checked = (m_strText(5) = "3")
        ' Any value other than "2" or "3", an empty one included, falls back to kind 1. The same
        ' rule applies to the Y kind and to both image kinds below.
        optComXKind1.Checked = Not (optComXKind2.Checked Or optComXKind3.Checked)
        optComYKind2.Checked = (m_strText(6) = "2")
        optComYKind3.Checked = (m_strText(6) = "3")
        optComYKind1.Checked = Not (optComYKind2.Checked Or optComYKind3.Checked)
        ' Appending ":" guarantees a second element: "5" becomes {"5", ""}, which leaves the Y
        ' margin empty, while "5:7" becomes {"5", "7", ""}.
        strList = Split(m_strText(7) & ":", ":")
        txtComSpace1.Text = strList(0)
        txtComSpace2.Text = strList(1)
        ' The stored opacity must lie within the trackbar's Minimum to Maximum, or setting Value
        ' throws.
        tkbComAlpha.Value = Integer.Parse(m_strText(8))
        txtComAlpha.Text = m_strText(8)
        chkShadow.Checked = (m_strText(11) = "1")
        strList = Split(m_strText(12), ":")
        pnlShadow.BackColor = Drawing.Color.FromArgb(Integer.Parse(strList(0)), Integer.Parse(strList(1)), Integer.Parse(strList(2)))
        tkbShadow.Value = Integer.Parse(m_strText(13))
        txtShadow.Text = m_strText(13)
        txtShadowX.Text = m_strText(14)
        txtShadowY.Text = m_strText(15)
        ' Only "0" turns anti-aliasing off; any other value selects on.
        optAntiAliasOff.Checked = (m_strText(16) = "0")
        optAntiAliasOn.Checked = Not optAntiAliasOff.Checked
        txtLineBreak.Text = m_strText(17)

        '＜画像の設定＞ (g_strImg, as FclsWriteImg reads it; the opacity is 10 to 100 here)
        m_strImg = CType(g_strImg.Clone(), String())
        optImgXKind2.Checked = (m_strImg(1) = "2")
        optImgXKind3.Checked = (m_strImg(1) = "3")
        optImgXKind1.Checked = Not (optImgXKind2.Checked Or optImgXKind3.Checked)
        optImgYKind2.Checked = (m_strImg(2) = "2")
        optImgYKind3.Checked = (m_strImg(2) = "3")
        optImgYKind1.Checked = Not (optImgYKind2.Checked Or optImgYKind3.Checked)
        ' The image margins are unset until FclsWriteImg stores them; they start as the text's default.
        strList = Split(m_strImg(3) & ":", ":")
        ' For example, an empty m_strImg(3) splits into {"", ""}, so both boxes get "10", and
        ' "4:abc" gives "4" and "10".
        txtImgSpace1.Text = If(IsNumeric(strList(0)), strList(0), "10")
        txtImgSpace2.Text = If(IsNumeric(strList(1)), strList(1), "10")
        ' A value that is not an integer, or lies outside 10 to 100, is ignored. The trackbar then
        ' keeps its designer value, and the next line shows that value instead.
        If Integer.TryParse(m_strImg(4), Nothing) AndAlso Integer.Parse(m_strImg(4)) >= 10 AndAlso Integer.Parse(m_strImg(4)) <= 100 Then
            tkbImgAlpha.Value = Integer.Parse(m_strImg(4))
        End If
        txtImgAlpha.Text = tkbImgAlpha.Value.ToString
    End Sub

    Private Sub BtnBgColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBgColor.Click
        ' The dialog opens on the current panel colour; on Cancel neither the panel nor m_strColor
        ' changes.
        Dim objColorDialog As New ColorDialog With {.Color = pnlBgColor.BackColor}
        If objColorDialog.ShowDialog() = DialogResult.OK Then
            pnlBgColor.BackColor = objColorDialog.Color
            ' Stored comma-separated, the same form that Load builds and SaveData copies into
            ' g_strColor.
            m_strColor = objColorDialog.Color.R.ToString & "," & objColorDialog.Color.G.ToString & "," & objColorDialog.Color.B.ToString()
        End If
    End Sub

    Private Sub BtnDeleteMargin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteMargin.Click
        ' The margin settings form is shown modally, owned by this form, and disposed as soon as
        ' it closes.
        Dim frm1 As New FclsMarginSetUp
        frm1.StartPosition = FormStartPosition.CenterScreen
        frm1.ShowInTaskbar = False
        frm1.ShowDialog(Me)
        frm1.Dispose()
    End Sub

    Private Sub ChkDeleteMargin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDeleteMargin.CheckedChanged
        btnDeleteMargin.Enabled = chkDeleteMargin.Checked
    End Sub

    Private Sub BtnSaveDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDir.Click
        ' The browser opens at the path currently typed and only OK replaces the text. Whether the
        ' folder exists is checked later, in BtnPractice_Click.
        Dim objFolderDialog As New Ookii.Dialogs.VistaFolderBrowserDialog With {
            .RootFolder = Environment.SpecialFolder.Desktop,
            .Description = "保存先フォルダを指定してください。",
            .SelectedPath = txtSaveDir.Text
        }
        If objFolderDialog.ShowDialog(Me) = DialogResult.OK Then txtSaveDir.Text = objFolderDialog.SelectedPath
    End Sub

    Private Sub BtnSizeDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSizeDetail.Click
        ' The selected type is written to g_intType before the detail form opens, so that form
        ' sees the current choice even though SaveData has not run yet.
        g_intType = cboType.SelectedIndex
        Dim frm1 As New FclsSizeDetail
        frm1.StartPosition = FormStartPosition.CenterScreen
        frm1.ShowInTaskbar = False
        frm1.ShowDialog(Me)
        frm1.Dispose()
    End Sub

    Private Sub CboKind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKind.SelectedIndexChanged
        ' The quality applies to JPEG only.
        lblQuality.Enabled = (cboKind.SelectedIndex = 1)
        txtQuality.Enabled = lblQuality.Enabled
        tkbQuality.Enabled = lblQuality.Enabled
    End Sub

    Private Sub CboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        ' Type 4 takes width and height, type 6 a rate, the others one size.
        pnlSize.Visible = (cboType.SelectedIndex = 4)
        pnlRate.Visible = (cboType.SelectedIndex = 6)
        txtSize.Visible = (cboType.SelectedIndex <> 6)
        lblPx.Visible = txtSize.Visible
        btnSizeDetail.Visible = (cboType.SelectedIndex <> 6)
        If cboType.SelectedIndex = 6 Then
            lblSize.Text = "縮小率"
        Else
            lblSize.Text = "サイズ"
        End If
        ' For type 4 the button sits just right of pnlSize at its original height; every other
        ' type restores the position captured in Load.
        If cboType.SelectedIndex = 4 Then
            btnSizeDetail.Location = New Point(pnlSize.Left + pnlSize.Width, m_intDetailBt_T)
        Else
            btnSizeDetail.Location = New Point(m_intDetailBt_L, m_intDetailBt_T)
        End If
    End Sub

    Private Sub OptSave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSave0.CheckedChanged, optSave1.CheckedChanged
        ' Both option buttons share this handler and it reads both states, so the layout comes out
        ' the same whichever button raises the event.
        txtSaveDir.Visible = optSave0.Checked
        btnSaveDir.Visible = optSave0.Checked
        txtSubFld.Visible = optSave1.Checked
        lblSubFld.Visible = optSave1.Checked
        If optSave1.Checked Then
            lblSaveDir.Text = "元画像フォルダの配下にサブフォルダを作成 -> サブフォルダ名"
        Else
            lblSaveDir.Text = "保存フォルダ"
        End If
    End Sub

    Private Sub TxtSubFld_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSubFld.TextChanged
        ' This field goes to g_strSubFrd on every keystroke, while the other fields reach the
        ' globals only in SaveData, so this value survives Cancel.
        g_strSubFrd = Trim(txtSubFld.Text)
    End Sub

    Private Sub TkbQuality_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbQuality.Scroll
        ' Changing the text fires TxtQuality_TextChanged, which only sets the trackbar to the
        ' value it already has.
        txtQuality.Text = tkbQuality.Value.ToString()
    End Sub

    Private Sub TkbRate_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbRate.Scroll
        txtRate.Text = tkbRate.Value.ToString()
    End Sub

    Private Sub TxtQuality_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQuality.TextChanged, txtRate.TextChanged
        ' The trackbars take 10 to 100 only, so only text in that range moves them.
        Dim txtBox As TextBox = CType(sender, TextBox)
        If Not IsNumeric(txtBox.Text) Then Exit Sub
        If Integer.Parse(txtBox.Text) < 10 Or Integer.Parse(txtBox.Text) > 100 Then Exit Sub
        ' One handler serves both boxes and the sender decides which trackbar moves. For example,
        ' "55" in txtRate sets tkbRate to 55, while "150" or "" leaves it where it was.
        If txtBox Is txtQuality Then tkbQuality.Value = Integer.Parse(txtBox.Text) Else tkbRate.Value = Integer.Parse(txtBox.Text)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs) Handles Timer1.Tick
        ' ColorTranslator.FromWin32 reads the GetPixel result as a Win32 colour value. The pixel
        ' is read at the cursor's screen position on every tick.
        Dim strR As String = Drawing.ColorTranslator.FromWin32(GetPixel(hdc, Control.MousePosition.X, Control.MousePosition.Y)).R.ToString()
        Dim strG As String = Drawing.ColorTranslator.FromWin32(GetPixel(hdc, Control.MousePosition.X, Control.MousePosition.Y)).G.ToString()
        Dim strB As String = Drawing.ColorTranslator.FromWin32(GetPixel(hdc, Control.MousePosition.X, Control.MousePosition.Y)).B.ToString()

        ' The panel previews the sampled colour live. m_strColor is updated in step, so releasing
        ' the mouse keeps the last colour sampled.
        pnlBgColor.BackColor = Drawing.Color.FromArgb(Integer.Parse(strR), Integer.Parse(strG), Integer.Parse(strB))

        m_strColor = strR & "," & strG & "," & strB
    End Sub

    Private Sub PnlBgColor_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlBgColor.MouseDown
        ' Sampling runs only between MouseDown and MouseUp on this panel; PnlBgColor_MouseUp stops
        ' the timer and restores the cursor.
        Timer1.Start()

        'マウスカーソルをアイコンに変える
        Dim iconResource As Icon = My.Resources.cur
        ' All three colour panels share m_objCursor, and each MouseUp disposes it, so a new cursor
        ' is built on every press.
        m_objCursor = CursorFromIcon(iconResource)
        iconResource.Dispose()

        Cursor.Current = m_objCursor

        pnlBgColor.Focus()  'フォーカス外れた際の不具合回避
    End Sub

    Private Sub PnlBgColor_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlBgColor.MouseUp
        Timer1.Stop()
        Cursor.Current = Cursors.Default
        m_objCursor.Dispose()
    End Sub

    Private Sub BtnFontDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFontDialog.Click
        ' A Font is built from the stored name, size and style name so that the dialog opens on
        ' the current choice.
        Dim objFntDlg As New System.Windows.Forms.FontDialog

        With objFntDlg
            .ShowColor = False
            .ShowEffects = False

            Dim objFont As Font
            Dim strFSty As String = m_strText(4)

            ' The stored style is a Japanese style name; any name other than the three matched
            ' here opens as regular.
            Select Case strFSty
                Case "斜体"
                    objFont = New Font(m_strText(1), CSng(m_strText(2)), FontStyle.Italic)
                Case "太字"
                    objFont = New Font(m_strText(1), CSng(m_strText(2)), FontStyle.Bold)
                Case "太字 斜体"
                    objFont = New Font(m_strText(1), CSng(m_strText(2)), FontStyle.Bold Or FontStyle.Italic)
                Case Else
                    objFont = New Font(m_strText(1), CSng(m_strText(2)), FontStyle.Regular)
            End Select

            .Font = objFont

            If .ShowDialog() = DialogResult.OK Then
                m_strText(1) = .Font.Name                       'フォント
                m_strText(2) = .Font.Size.ToString              'フォントサイズ
                m_strText(4) = .Font.Style.ToString             'フォントスタイル

                ' "Bold, Italic" is the Style enum's text when both flags are set, so it is
                ' replaced first. Replacing "Bold" and "Italic" separately would give "太字, 斜体",
                ' which neither the Select Case above nor the one in SetLenSite would match.
                m_strText(4) = Replace(m_strText(4), "Bold, Italic", "太字 斜体")
                m_strText(4) = Replace(m_strText(4), "Regular", "標準")
                m_strText(4) = Replace(m_strText(4), "Italic", "斜体")
                m_strText(4) = Replace(m_strText(4), "Bold", "太字")

                txtFontInfo.Text = m_strText(1) & " ｜ " & m_strText(4) & " ｜ " & m_strText(2)
            End If
        End With
    End Sub

    Private Sub BtnColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColor.Click
        Dim objColorDialog As New ColorDialog

        Dim strColor As String() = Split(m_strText(3), ":")
        ' RGB packs red into the low byte (R + G*256 + B*65536), the layout CustomColors expects,
        ' so the stored colour appears in the first custom slot; "255:0:0" gives 255.
        Dim intColors() As Integer = {RGB(Integer.Parse(strColor(0)), Integer.Parse(strColor(1)), Integer.Parse(strColor(2)))}
        objColorDialog.CustomColors = intColors

        objColorDialog.Color = pnlColor.BackColor

        If objColorDialog.ShowDialog() = DialogResult.OK Then
            pnlColor.BackColor = objColorDialog.Color
            ' Saved colon-separated, matching how Load parses index 3.
            m_strText(3) = objColorDialog.Color.R.ToString() & ":" & objColorDialog.Color.G.ToString() & ":" & objColorDialog.Color.B.ToString()
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs) Handles Timer2.Tick
        Dim strR As String = Drawing.ColorTranslator.FromWin32(GetPixel(hdc, Control.MousePosition.X, Control.MousePosition.Y)).R.ToString()
        Dim strG As String = Drawing.ColorTranslator.FromWin32(GetPixel(hdc, Control.MousePosition.X, Control.MousePosition.Y)).G.ToString()
        Dim strB As String = Drawing.ColorTranslator.FromWin32(GetPixel(hdc, Control.MousePosition.X, Control.MousePosition.Y)).B.ToString()

        pnlColor.BackColor = Drawing.Color.FromArgb(Integer.Parse(strR), Integer.Parse(strG), Integer.Parse(strB))

        ' The same live sampling as Timer1, but it writes the colon-separated text colour into
        ' m_strText(3).
        m_strText(3) = strR & ":" & strG & ":" & strB
    End Sub

    Private Sub PnlColor_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlColor.MouseDown
        ' The same pattern as the background panel: sampling runs while the button is held, and
        ' PnlColor_MouseUp stops it and disposes m_objCursor.
        Timer2.Start()

        'マウスカーソルをアイコンに変える
        Dim iconResource As Icon = My.Resources.cur
        m_objCursor = CursorFromIcon(iconResource)
        iconResource.Dispose()

        Cursor.Current = m_objCursor

        pnlColor.Focus()  'フォーカス外れた際の不具合回避
    End Sub

    Private Sub PnlColor_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlColor.MouseUp
        Timer2.Stop()
        Cursor.Current = Cursors.Default
        m_objCursor.Dispose()
    End Sub

    Private Sub BtnShadow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShadow.Click
        Dim objColorDialog As New ColorDialog

        ' The same as BtnColor_Click, but for the shadow colour at index 12.
        Dim strColor As String() = Split(m_strText(12), ":")
        Dim intColors() As Integer = {RGB(Integer.Parse(strColor(0)), Integer.Parse(strColor(1)), Integer.Parse(strColor(2)))}
        objColorDialog.CustomColors = intColors

        objColorDialog.Color = pnlShadow.BackColor

        If objColorDialog.ShowDialog() = DialogResult.OK Then
            pnlShadow.BackColor = objColorDialog.Color
            m_strText(12) = objColorDialog.Color.R.ToString() & ":" & objColorDialog.Color.G.ToString() & ":" & objColorDialog.Color.B.ToString()
        End If
    End Sub

    Private Sub Timer3_Tick(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs) Handles Timer3.Tick
        Dim strR As String = Drawing.ColorTranslator.FromWin32(GetPixel(hdc, Control.MousePosition.X, Control.MousePosition.Y)).R.ToString()
        Dim strG As String = Drawing.ColorTranslator.FromWin32(GetPixel(hdc, Control.MousePosition.X, Control.MousePosition.Y)).G.ToString()
        Dim strB As String = Drawing.ColorTranslator.FromWin32(GetPixel(hdc, Control.MousePosition.X, Control.MousePosition.Y)).B.ToString()

        pnlShadow.BackColor = Drawing.Color.FromArgb(Integer.Parse(strR), Integer.Parse(strG), Integer.Parse(strB))

        ' Writes the shadow colour to index 12 in the colon form that Load expects.
        m_strText(12) = strR & ":" & strG & ":" & strB
    End Sub

    Private Sub PnlShadow_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlShadow.MouseDown
        ' Hold-to-sample for the shadow colour; PnlShadow_MouseUp ends it.
        Timer3.Start()

        'マウスカーソルをアイコンに変える
        Dim iconResource As Icon = My.Resources.cur
        m_objCursor = CursorFromIcon(iconResource)
        iconResource.Dispose()

        Cursor.Current = m_objCursor

        pnlShadow.Focus()  'フォーカス外れた際の不具合回避
    End Sub

    Private Sub PnlShadow_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlShadow.MouseUp
        Timer3.Stop()
        Cursor.Current = Cursors.Default
        m_objCursor.Dispose()
    End Sub

    Private Sub TkbComAlpha_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbComAlpha.Scroll
        txtComAlpha.Text = tkbComAlpha.Value.ToString

        ' The opacity goes into the working copy at once; SaveData also copies txtComAlpha.Text
        ' into g_strText(8).
        m_strText(8) = txtComAlpha.Text
    End Sub

    Private Sub TkbShadow_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbShadow.Scroll
        txtShadow.Text = tkbShadow.Value.ToString

        ' Index 13 is set here and again from txtShadow in SetLenSite, so both paths store the
        ' same value.
        m_strText(13) = txtShadow.Text
    End Sub

    Private Sub OptComXKind3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optComXKind3.CheckedChanged
        ' Kind 3 needs no X margin. StrInputCheck skips a disabled box, and SaveData still stores
        ' its text, replacing non-numeric text with "0".
        txtComSpace1.Enabled = Not optComXKind3.Checked
    End Sub

    Private Sub OptComYKind3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optComYKind3.CheckedChanged
        txtComSpace2.Enabled = Not optComYKind3.Checked
    End Sub

    Private Sub TkbImgAlpha_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbImgAlpha.Scroll
        txtImgAlpha.Text = tkbImgAlpha.Value.ToString

        ' Only the trackbar writes the image opacity; the text box just displays it, and SaveData
        ' copies that text to g_strImg(4).
        m_strImg(4) = txtImgAlpha.Text
    End Sub

    Private Sub OptImgXKind3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optImgXKind3.CheckedChanged
        txtImgSpace1.Enabled = Not optImgXKind3.Checked
    End Sub

    Private Sub OptImgYKind3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optImgYKind3.CheckedChanged
        txtImgSpace2.Enabled = Not optImgYKind3.Checked
    End Sub


#Region "入力チェック"
    ''' <summary>
    ''' 入力値チェック
    ''' </summary>
    ''' <returns>エラーメッセージ</returns>
    ''' <remarks></remarks>
    Private Function StrInputCheck() As String
        ' Returns only the first failing check's message, or "" when everything passes.
        ' BtnPractice_Click then appends the folder and CSV checks to this result. Text that
        ' IsNumeric takes but that is no whole number (a decimal, one too large) leaves the value
        ' at 0 from TryParse (-1 for the line break), so the range checks refuse it.
        Dim strErrMsg As String

        'サイズ
        If pnlSize.Visible = True Then
            'サイズ変更の場合
            '''幅
            If txtWidth.Text = "" Then Return "幅を指定して下さい。"

            If IsNumeric(txtWidth.Text) = False Then Return "幅に数値以外が指定されています。"

            Dim intNum As Integer
            Integer.TryParse(txtWidth.Text, intNum)

            ' Width, height and single-size values share the range c_lngMinSize to c_lngMaxSize px.
            ' Only the fields of the visible panel are checked, and SaveData parses the same fields.
            If intNum < c_lngMinSize Or intNum > c_lngMaxSize Then Return "幅を " & c_lngMinSize & " ～ " & c_lngMaxSize & "px の範囲で指定してください。"

            '''高さ
            If txtHeight.Text = "" Then Return "高さを指定して下さい。"

            If IsNumeric(txtHeight.Text) = False Then Return "高さに数値以外が指定されています。"

            Integer.TryParse(txtHeight.Text, intNum)

            If intNum < c_lngMinSize Or intNum > c_lngMaxSize Then Return "高さを " & c_lngMinSize & " ～ " & c_lngMaxSize & "px の範囲で指定してください。"
        ElseIf pnlRate.Visible = True Then
            '縮小率指定の場合

            '''縮小率
            If txtRate.Text = "" Then Return "縮小率を指定して下さい。"

            If IsNumeric(txtRate.Text) = False Then Return "縮小率に数値以外が指定されています。"

            Dim intNum As Integer
            Integer.TryParse(txtRate.Text, intNum)

            ' The rate uses the trackbar's range of 10 to 100 rather than the pixel limits.
            If intNum < 10 Or intNum > 100 Then Return "'縮小率を 10 ～ 100 の範囲の整数で指定してください。"
        Else
            If txtSize.Text = "" Then Return "サイズを指定して下さい。"

            If IsNumeric(txtSize.Text) = False Then Return "サイズに数値以外が指定されています。"

            Dim intNum As Integer
            Integer.TryParse(txtSize.Text, intNum)

            If intNum < c_lngMinSize Or intNum > c_lngMaxSize Then Return "サイズを " & c_lngMinSize & " ～ " & c_lngMaxSize & "px の範囲で指定してください。"
        End If

        '画質
        If cboKind.SelectedIndex = 1 Then
            If IsNumeric(txtQuality.Text) = False Then Return "画質に数値以外が指定されています。"

            Dim intNum As Integer
            Integer.TryParse(txtQuality.Text, intNum)

            ' For example, "5" or "101" is refused; "abc" was already stopped by IsNumeric.
            If intNum < 10 Or intNum > 100 Then Return "画質は 10 - 100 の範囲の整数で指定してください。"
        End If

        '解像度
        If IsNumeric(txtDpi.Text) = False Then Return "解像度に数値以外が指定されています。"

        Dim intDpi As Integer
        Integer.TryParse(txtDpi.Text, intDpi)

        ' The DPI must be at least 1, so "0" fails here. The KeyPress filters do not cover txtDpi,
        ' so text such as "-3" also reaches this check and is refused.
        If intDpi < 1 Then Return "解像度は整数で指定してください。"

        '保存時ファイル接頭語
        strErrMsg = mdlCommon.StrChkNGFileName(txtFName.Text)

        ' A non-empty result from StrChkNGFileName counts as a failure and is shown after the
        ' message. The suffix and, in BtnPractice_Click, the subfolder name are tested the same
        ' way.
        If strErrMsg <> "" Then
            strErrMsg = "接頭語にファイル名に使用できない以下の文字が含まれています。" & vbCrLf & vbCrLf & strErrMsg
            Return strErrMsg
        End If

        '保存時ファイル接尾語
        strErrMsg = mdlCommon.StrChkNGFileName(txtLName.Text)

        If strErrMsg <> "" Then
            strErrMsg = "接尾語にファイル名に使用できない以下の文字が含まれています。" & vbCrLf & vbCrLf & strErrMsg
            Return strErrMsg
        End If

        '陰の横位置（X）
        If IsNumeric(txtShadowX.Text) = False Then Return "陰の横位置（X）に数値以外が指定されています。"

        Dim intShadowX As Integer
        Integer.TryParse(txtShadowX.Text, intShadowX)

        ' Shadow offsets must be at least 1, so "0" is refused; the KeyPress filters stop a minus
        ' sign from being typed.
        If intShadowX < 1 Then Return "陰の横位置（X）は整数で指定してください。"

        '陰の縦位置（Y）
        If IsNumeric(txtShadowY.Text) = False Then Return "陰の縦位置（Y）に数値以外が指定されています。"

        Dim intShadowY As Integer
        Integer.TryParse(txtShadowY.Text, intShadowY)

        If intShadowY < 1 Then Return "陰の縦位置（Y）は整数で指定してください。"

        '文字の横位置（X）
        If txtComSpace1.Enabled = True Then
            ' Only enabled margin boxes are checked, so choosing kind 3 removes this check.
            If IsNumeric(txtComSpace1.Text) = False Then Return "文字の横位置（X）に数値以外が指定されています。"

            Dim intComSpace1 As Integer
            Integer.TryParse(txtComSpace1.Text, intComSpace1)

            If intComSpace1 < 1 Then Return "文字の横位置（X）は1以上の整数で指定してください。"
        End If

        '文字の縦位置（Y）
        If txtComSpace2.Enabled = True Then
            If IsNumeric(txtComSpace2.Text) = False Then Return "文字の縦位置（Y）に数値以外が指定されています。"

            Dim intComSpace2 As Integer
            Integer.TryParse(txtComSpace2.Text, intComSpace2)

            If intComSpace2 < 1 Then Return "文字の縦位置（Y）は1以上の整数で指定してください。"
        End If

        '改行
        If IsNumeric(txtLineBreak.Text) = False Then Return "改行に数値以外が指定されています。"

        Dim intLineBreak As Integer
        ' -1 is the failure value here because 0 is a valid line-break setting and must not pass
        ' for text that failed to parse.
        If Not Integer.TryParse(txtLineBreak.Text, intLineBreak) Then intLineBreak = -1

        If intLineBreak < 0 Then Return "改行は0以上の整数で指定してください。"

        '画像の横位置（X）
        If txtImgSpace1.Enabled = True Then
            If IsNumeric(txtImgSpace1.Text) = False Then Return "画像の横位置（X）に数値以外が指定されています。"

            Dim intImgSpace1 As Integer
            Integer.TryParse(txtImgSpace1.Text, intImgSpace1)

            If intImgSpace1 < 1 Then Return "画像の横位置（X）は1以上の整数で指定してください。"
        End If

        '画像の縦位置（Y）
        If txtImgSpace2.Enabled = True Then
            If IsNumeric(txtImgSpace2.Text) = False Then Return "画像の縦位置（Y）に数値以外が指定されています。"

            Dim intImgSpace2 As Integer
            Integer.TryParse(txtImgSpace2.Text, intImgSpace2)

            If intImgSpace2 < 1 Then Return "画像の縦位置（Y）は1以上の整数で指定してください。"
        End If

        ' An empty string means every check passed; BtnPractice_Click tests for "" after adding
        ' its own checks.
        Return ""
    End Function

    ''' <summary>グローバル変数にデータを設定</summary>
    ''' <remarks></remarks>
    Private Sub SaveData()
        ' Runs only after every check has passed, so each Integer.Parse below reads text that
        ' StrInputCheck already accepted for the visible panel.
        g_intType = cboType.SelectedIndex                               '変換タイプ

        ' The previous brush is disposed before a new one replaces it, so repeated runs do not
        ' pile up undisposed brushes.
        If g_objMyBrush IsNot Nothing Then g_objMyBrush.Dispose()
        g_objMyBrush = New System.Drawing.SolidBrush(pnlBgColor.BackColor)     '背景色
        g_strColor = m_strColor

        g_strSize = txtSize.Text                                        'サイズ
        ' For example, type 4 with 800 by 600 gives g_intSize = {800, 600, 0, 0}, and type 6 with
        ' 50 gives {0, 0, 0, 50}. Any other type puts the size at index 2.
        g_intSize(0) = 0                                                '|
        g_intSize(1) = 0                                                '| 幅・高さ・サイズ・率の数値指定　未使用の場合は 0 を設定
        g_intSize(2) = 0                                                '|
        g_intSize(3) = 0                                                '|

        If pnlSize.Visible = True Then
            '幅位置
            g_intSize(0) = Integer.Parse(txtWidth.Text)
            g_intSize(1) = Integer.Parse(txtHeight.Text)

        Else
            If pnlRate.Visible = True Then
                g_intSize(3) = Integer.Parse(txtRate.Text)
            Else
                g_intSize(2) = Integer.Parse(txtSize.Text)
            End If
        End If

        ' The raw texts of all three modes are saved whatever the type, so reopening the form
        ' restores every box.
        g_strBgWidth = txtWidth.Text
        g_strBgHeight = txtHeight.Text
        g_strRate = txtRate.Text

        g_intMethod = cboMethod.SelectedIndex                           '補完処理
        g_intKind = cboKind.SelectedIndex                               '拡張子
        g_strQuality = txtQuality.Text                                  '品質
        ' txtDpi has already parsed as an integer of at least 1 in StrInputCheck.
        g_intDPI = Integer.Parse(txtDpi.Text)                           '解像度
        g_strFName = txtFName.Text                                      '接頭語
        g_strLName = txtLName.Text                                      '接尾語

        If optSave0.Checked = True Then                                 '保存先区分
            g_intSaveKind = 0
        Else
            g_intSaveKind = 1
        End If

        g_strSavePath = txtSaveDir.Text                                 '保存パス
        g_strSubFrd = Trim(txtSubFld.Text)                              'サブフォルダ名

        If chkExif.Checked = True Then                                  'Exif情報
            g_strExif = "1"
        Else
            g_strExif = "0"
        End If

        If chkDeleteMargin.Checked = True Then                                  '余白削除
            g_strDeleteMargin = "1"
        Else
            g_strDeleteMargin = "0"
        End If

        '文字入力の設定データ
        g_strText(1) = m_strText(1)
        g_strText(2) = m_strText(2)
        g_strText(3) = m_strText(3)
        g_strText(4) = m_strText(4)

        'X座標(区分)
        If optComXKind1.Checked = True Then
            ' Kinds are stored as "1", "2" or "3"; with kinds 1 and 2 unchecked, the Else branch
            ' stores kind 3.
            g_strText(5) = "1"
        ElseIf optComXKind2.Checked = True Then
            g_strText(5) = "2"
        Else
            g_strText(5) = "3"
        End If

        'Y座標(区分)
        If optComYKind1.Checked = True Then
            g_strText(6) = "1"
        ElseIf optComYKind2.Checked = True Then
            g_strText(6) = "2"
        Else
            g_strText(6) = "3"
        End If

        ' A disabled margin box is not validated, so non-numeric text there becomes "0" before the
        ' two values are joined as "X:Y"; "" and "12" give "0:12".
        If IsNumeric(txtComSpace1.Text) = False Then txtComSpace1.Text = "0"
        If IsNumeric(txtComSpace2.Text) = False Then txtComSpace2.Text = "0"
        g_strText(7) = txtComSpace1.Text & ":" & txtComSpace2.Text      '間隔（ドット）

        g_strText(8) = txtComAlpha.Text                                 'アルファチャンネル

        'グローバル変数に数値指定された文字入力データを設定
        SetLenSite()

        '残りの文字入力の設定データ
        Dim Cnt As Integer
        ' SetLenSite must run first because it refreshes m_strText(11) to (17) from the controls.
        ' This loop then copies indices 9 to 17, with 9 and 10 passing through as they were
        ' loaded.
        For Cnt = 9 To 17
            g_strText(Cnt) = m_strText(Cnt)
        Next

        '＜画像関連の入力データ保存＞
        'X座標(区分)
        If optImgXKind1.Checked = True Then
            g_strImg(1) = "1"
        ElseIf optImgXKind2.Checked = True Then
            g_strImg(1) = "2"
        Else
            g_strImg(1) = "3"
        End If

        'Y座標(区分)
        If optImgYKind1.Checked = True Then
            g_strImg(2) = "1"
        ElseIf optImgYKind2.Checked = True Then
            g_strImg(2) = "2"
        Else
            g_strImg(2) = "3"
        End If

        ' The same "0" substitution and "X:Y" form as the text margins, stored for the image
        ' overlay.
        If IsNumeric(txtImgSpace1.Text) = False Then txtImgSpace1.Text = "0"
        If IsNumeric(txtImgSpace2.Text) = False Then txtImgSpace2.Text = "0"
        g_strImg(3) = txtImgSpace1.Text & ":" & txtImgSpace2.Text        '間隔（ドット）

        g_strImg(4) = txtImgAlpha.Text                                  'アルファチャンネル
    End Sub

    ''' <summary>
    ''' 数値指定された文字入力データをグローバル変数に設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetLenSite()
        ' The stored size is treated as pixels and converted to points with the form's vertical
        ' DPI; see PixelsToPoints.
        Dim FntSize As Single = PixelsToPoints(Single.Parse(m_strText(2)), True)

        Dim ftFont As Font
        Dim strFSty As String = m_strText(4)

        Select Case strFSty
            Case "斜体"
                ftFont = New Font(m_strText(1), FntSize, FontStyle.Italic)
            Case "太字"
                ftFont = New Font(m_strText(1), FntSize, FontStyle.Bold)
            Case "太字 斜体"
                ftFont = New Font(m_strText(1), FntSize, FontStyle.Bold Or FontStyle.Italic)
            Case Else
                ftFont = New Font(m_strText(1), FntSize, FontStyle.Regular)
        End Select

        ' Indices 11 and 13 to 17 are refreshed from the controls so that SaveData's copy of 9 to
        ' 17 carries the current values.
        If chkShadow.Checked = True Then
            m_strText(11) = "1"                 '陰の有無
        Else
            m_strText(11) = "0"
        End If

        m_strText(13) = txtShadow.Text          '陰のアルファチャンネル

        ' A non-numeric shadow offset falls back to "3", and the box is updated too, so the form
        ' shows what is stored.
        If IsNumeric(txtShadowX.Text) = False Then txtShadowX.Text = "3"
        m_strText(14) = txtShadowX.Text         '陰の横位置（X）

        If IsNumeric(txtShadowY.Text) = False Then txtShadowY.Text = "3"
        m_strText(15) = txtShadowY.Text         '陰の縦位置（Y）

        If optAntiAliasOff.Checked = True Then              'アンチエイリアス
            m_strText(16) = "0"
        Else
            m_strText(16) = "1"
        End If

        ' The line break is stored as typed; StrInputCheck has already required a whole number of
        ' at least 0.
        m_strText(17) = txtLineBreak.Text       '改行
    End Sub

    ''' <summary>
    ''' PixelsをPointsに変換する
    ''' </summary>
    ''' <param name="Pixels">Pixels</param>
    ''' <param name="fVertical">垂直(Y) = TRUE; 水平(X) = FALSE</param>
    ''' <returns>Points</returns>
    ''' <remarks></remarks>
    Private Function PixelsToPoints(ByVal Pixels As Single, ByVal fVertical As Boolean) As Single
        ' For example, on a 96 DPI display 16 px gives 16 * 72 / 96 = 12 points, and at 120 DPI
        ' the same 16 px gives 9.6 points.
        Dim g As Graphics
        Dim sngDpi As Single
        ' The DPI comes from a Graphics object for this form, created and disposed on each call.
        g = Me.CreateGraphics()
        sngDpi = If(fVertical, g.DpiY, g.DpiX)
        g.Dispose()
        Return Pixels * 72 / sngDpi
    End Function
#End Region

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing here skips SaveData, so edits to the working copies and controls are dropped.
        ' The exception is g_strSubFrd, which TxtSubFld_TextChanged sets directly.
        Me.Close()
    End Sub

    Private Sub BtnImgDir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImgDir.Click
        Dim fileDlg As New OpenFileDialog()

        ' The dialog starts in the folder of the current CSV path only when that folder exists;
        ' otherwise the dialog picks its own starting folder.
        If txtImgPth.Text <> "" Then
            If Directory.Exists(Path.GetDirectoryName(txtImgPth.Text)) = True Then
                fileDlg.InitialDirectory = Path.GetDirectoryName(txtImgPth.Text)
            End If
        End If

        fileDlg.FileName = ""
        fileDlg.Filter = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
        fileDlg.FilterIndex = 1
        fileDlg.Title = "CSVファイルを選択してください"
        ' RestoreDirectory puts the process's current directory back after the dialog closes.
        fileDlg.RestoreDirectory = True

        If fileDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtImgPth.Text = fileDlg.FileName
        End If
    End Sub

    Private Sub BtnPractice_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPractice.Click
        ' The first failure from StrInputCheck, if any, comes first, and each further problem
        ' found here is appended after a line break, so several messages can appear at once.
        Dim strErrMsg As String = StrInputCheck()

        If optSave0.Checked = True Then
            '保存先の入力チェック
            If Trim(txtSaveDir.Text) = "" Then
                strErrMsg &= vbCrLf & "保存先フォルダを指定してください。"
            End If

            Dim strTmpSaDir As String = Trim(txtSaveDir.Text)

            ' A trailing separator is added before the existence check, so "C:\out" and "C:\out\"
            ' are treated the same.
            If Strings.Right(strTmpSaDir, 1) <> Path.DirectorySeparatorChar Then
                strTmpSaDir &= Path.DirectorySeparatorChar
            End If

            If Directory.Exists(strTmpSaDir) = False Then    '保存先フォルダ存在チェック
                strErrMsg &= vbCrLf & "保存先フォルダが見つかりません。"
            End If
        Else
            '保存先の入力チェック
            Dim strTmpSFld As String = StrChkNGFileName(Trim(txtSubFld.Text))

            ' The subfolder name is trimmed before the check, the same trim that SaveData and
            ' TxtSubFld_TextChanged apply.
            If strTmpSFld <> "" Then
                strErrMsg &= vbCrLf & "サブフォルダ名に使用できない以下の文字が含まれています。" & vbCrLf & vbCrLf & strTmpSFld
            End If
        End If

        'CSVの入力チェック
        If txtImgPth.Text = "" Then
            strErrMsg &= vbCrLf & "CSVファイルを指定して下さい。"
        ElseIf File.Exists(txtImgPth.Text) = False Then
            strErrMsg &= vbCrLf & "指定されたCSVファイルがありません。"
        End If

        ' Any message stops the run before SaveData, so the globals stay unchanged.
        If strErrMsg <> "" Then
            MsgBox(strErrMsg, MsgBoxStyle.Critical, Me.Text)
            Return
        End If

        'グローバル変数にデータを設定
        SaveData()

        'CSVを読込み
        g_intSNum = -1

        ' The main form's list is emptied before the CSV is read; FclsMain.SetList fills it again
        ' after the run.
        fclsMain.lvwSelectFile.Items.Clear()

        ' Both arrays are reset to one empty column so that rows from an earlier run cannot
        ' remain; ReDim Preserve below grows them by one column per kept row.
        ReDim g_strSelPath(5, 0)
        ReDim g_strInsertData(1, 0)

        ' The text and image data written by a previous run are cleared before loading.
        g_strWriteCom = ""                              '名前フォルダ書き込み用
        g_strText(0) = ""

        g_strWriteImg = ""                              '名前フォルダ書き込み用
        g_strImg(0) = ""

        Dim frCSV As FileIO.TextFieldParser = Nothing
        Dim blnImgChk As Boolean = True
        Dim intWidth As Integer = 0
        Dim intHeight As Integer = 0
        Dim strAngle As String = "0"

        'ファイル読込み用
        Try
            ' TextFieldParser splits on commas and by default treats quoted fields as one value,
            ' so a quoted path containing a comma stays a single field.
            frCSV = New FileIO.TextFieldParser(txtImgPth.Text, System.Text.Encoding.GetEncoding(932))   '読込み

            frCSV.Delimiters = New String() {","}       'カンマ区切り

            Do While frCSV.EndOfData = False            '全てのデータが読込まれるまで繰り返し
                Dim strLine() As String = frCSV.ReadFields()

                ' Rows with any other field count are skipped without a message; "a.jpg,x,y" is
                ' kept and "a.jpg,x" is skipped.
                If strLine.Length = 3 Then      'カラム数が3の場合
                    ' intWidth, intHeight and strAngle are passed to this call and stored below as
                    ' they are. They are declared once outside the loop, so a row keeps the
                    ' previous row's values unless this call sets them.
                    Dim strImg As String = GetImageFormat(strLine(0), intWidth, intHeight, strAngle)              '拡張子判定

                    ' Only these five format names keep a row; any other result from
                    ' GetImageFormat skips it.
                    Select Case strImg
                        Case "BMP"
                            blnImgChk = True
                        Case "JPEG"
                            blnImgChk = True
                        Case "GIF"
                            blnImgChk = True
                        Case "PNG"
                            blnImgChk = True
                        Case "TIFF"
                            blnImgChk = True
                        Case Else
                            blnImgChk = False
                    End Select

                    If blnImgChk = True Then               'ファイル指定がある場合
                        ' g_intSNum starts at -1 and is incremented before each store, so the
                        ' first kept row lands at index 0 and the final value is the last index
                        ' used.
                        g_intSNum += 1

                        ' ReDim Preserve can only resize the last dimension, so the row index is
                        ' the second subscript. Columns: 0 path, 1 orientation, 2 file name, 3 width, 4
                        ' height, 5 format.
                        ReDim Preserve g_strSelPath(5, g_intSNum)
                        ReDim Preserve g_strInsertData(1, g_intSNum)
                        g_strSelPath(0, g_intSNum) = strLine(0)
                        g_strSelPath(1, g_intSNum) = strAngle
                        g_strSelPath(2, g_intSNum) = Path.GetFileName(strLine(0))
                        g_strSelPath(3, g_intSNum) = CStr(intWidth)
                        g_strSelPath(4, g_intSNum) = CStr(intHeight)
                        g_strSelPath(5, g_intSNum) = strImg

                        ' The CSV row's second and third fields go to columns 0 and 1 of
                        ' g_strInsertData, under the same row index as the image.
                        g_strInsertData(0, g_intSNum) = strLine(1)
                        g_strInsertData(1, g_intSNum) = strLine(2)
                    End If
                End If
            Loop

            ' When no row was kept, the user is told and the method returns; the Finally block
            ' still closes the parser.
            If g_intSNum = -1 Then
                MsgBox("データがありませんでした。", MsgBoxStyle.Information, c_strTitle)
                Return
            End If

            '一括実験進捗画面表示
            g_frm = Me
            ' g_frm is pointed at this form, and the form is disabled while the progress dialog
            ' runs.
            g_frm.Enabled = False

            Dim objPracProg As New Images_Size_Change.FclsProgressPractice

            objPracProg.StartPosition = FormStartPosition.CenterScreen
            objPracProg.ShowInTaskbar = False

            ' The progress form runs modally, owned by this form, once SaveData has run and the
            ' arrays are ready.
            objPracProg.ShowDialog(Me)

            objPracProg.Dispose()
            ' The main list shows the CSV's images.
            FclsMain.SetList()
        Catch ex As Exception
            ' Any exception while reading or running is shown as a message, and the Finally block
            ' still runs.
            MsgBox(ex.Message, MsgBoxStyle.Critical, c_strTitle)
            Return
        Finally
            Try
                ' frCSV is still Nothing when opening the file threw; the inner Try absorbs any
                ' error from Close, so the Finally block cannot raise one itself.
                frCSV.Close()
            Catch ex As Exception
                '何もしない
            End Try
        End Try
    End Sub

    Private Sub TxtShadowX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtShadowX.KeyPress
        ' Only digits and Backspace get through; setting Handled drops any other typed character,
        ' such as "-" or ".".
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> ChrW(Keys.Back) Then e.Handled = True
    End Sub

    Private Sub TxtShadowY_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtShadowY.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> ChrW(Keys.Back) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' One handler filters seven boxes, so the margins, the line break, the quality and the rate
    ''' accept only digits when typed.
    ''' </summary>
    Private Sub TxtComSpace1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtComSpace1.KeyPress, txtComSpace2.KeyPress, txtImgSpace1.KeyPress, txtImgSpace2.KeyPress, txtLineBreak.KeyPress, txtQuality.KeyPress, txtRate.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> ChrW(Keys.Back) Then e.Handled = True
    End Sub

End Class
