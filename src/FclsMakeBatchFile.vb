Imports System.IO

''' <summary>
''' Writes a batch file of one line that starts this program in parameter mode (mdlMain.Main) with
''' the arguments set here, in the order that Main reads them.
''' </summary>
Public Class FclsMakeBatchFile

#Region "フォームロード"
    ''' <summary>
    ''' Every box starts from the current global settings, so the batch file repeats the present
    ''' conversion setup. The input folder is the last folder added in the main window.
    ''' </summary>
    Private Sub FclsMakeBatchFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtInDir.Text = g_strPath
        txtOutDir.Text = g_strSavePath
        txtFName.Text = g_strFName
        txtLName.Text = g_strLName
        cboKind.SelectedIndex = g_intKind
        txtQuality.Text = g_strQuality
        ' Parameter mode takes the types 0 to 6.
        cboType.SelectedIndex = Math.Min(g_intType, 6)
        txtSize.Text = g_strSize
        txtWidth.Text = g_strBgWidth
        txtHeight.Text = g_strBgHeight
        txtRate.Text = g_strRate
        cboMethod.SelectedIndex = g_intMethod
        txtDpi.Text = g_intDPI.ToString
        chkWriteCom.Checked = (g_strWriteCom = "1")
        chkWriteImg.Checked = (g_strWriteImg = "1")
        chkExif.Checked = (g_strExif = "1")
        chkDeleteMargin.Checked = (g_strDeleteMargin = "1")
        txtCaseSmall.Text = g_intCaseSmall.ToString
        txtCaseBig.Text = g_intCaseBig.ToString
        txtPoint0.Text = g_intPoint(0).ToString
        txtPoint1.Text = g_intPoint(1).ToString
        txtPoint2.Text = g_intPoint(2).ToString
        txtPoint3.Text = g_intPoint(3).ToString
        txtPoint4.Text = g_intPoint(4).ToString
        ' The panel's BackColor is what StrMakeCommand later writes as "R,G,B".
        pnlBgColor.BackColor = ColorFromSetting(g_strColor)
    End Sub
#End Region

#Region "入力"
    Private Sub BtnInDir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInDir.Click, btnOutDir.Click
        ' One handler serves both Browse buttons. The sender decides which box receives the chosen
        ' folder, and the dialog opens at that box's current text.
        Dim txtDir As TextBox = If(sender Is btnInDir, txtInDir, txtOutDir)
        fbdDir.SelectedPath = txtDir.Text
        If fbdDir.ShowDialog(Me) = DialogResult.OK Then txtDir.Text = fbdDir.SelectedPath
    End Sub

    Private Sub CboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        ' Type 4 takes width and height, type 6 a rate, the others one size.
        txtSize.Visible = (cboType.SelectedIndex <> 4 And cboType.SelectedIndex <> 6)
        txtWidth.Visible = (cboType.SelectedIndex = 4)
        lblX.Visible = txtWidth.Visible
        txtHeight.Visible = txtWidth.Visible
        txtRate.Visible = (cboType.SelectedIndex = 6)
        ' The caption shows the rate wording when the rate box is visible, and the size wording
        ' otherwise.
        lblSize.Text = If(txtRate.Visible, "縮小率", "サイズ")
    End Sub

    Private Sub BtnBgColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBgColor.Click
        ' The dialog opens on the current colour. Cancel leaves the panel unchanged.
        cdlBgColor.Color = pnlBgColor.BackColor
        If cdlBgColor.ShowDialog(Me) = DialogResult.OK Then pnlBgColor.BackColor = cdlBgColor.Color
    End Sub

    Private Sub BtnSizeDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSizeDetail.Click
        ' A filled txtType makes FclsSizeDetail write its choices into this form's boxes.
        Dim frm As New FclsSizeDetail
        ' The type is passed as its index in text form.
        frm.txtType.Text = cboType.SelectedIndex.ToString
        frm.ShowDialog(Me)
        frm.Dispose()
    End Sub
#End Region

#Region "保存"
    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Input is checked before the save dialog opens, so no file is chosen for invalid input.
        ' Only the first failing rule's message is shown.
        Dim strMsg As String = StrInputCheck()
        If strMsg <> "" Then
            MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        If sfdBatch.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' The system's code page, with no byte order mark, which a command line cannot start with.
        Dim objEncoding As System.Text.Encoding = System.Text.Encoding.Default
        ' 65001 is the UTF-8 code page. In that case a UTF8Encoding built with False is used, so
        ' no byte order mark is written.
        If objEncoding.CodePage = 65001 Then objEncoding = New System.Text.UTF8Encoding(False)
        ' False overwrites an existing file instead of appending to it.
        Using objWriter As New StreamWriter(sfdBatch.FileName, False, objEncoding)
            objWriter.WriteLine(StrMakeCommand())
        End Using
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>The command line: this program and the arguments of parameter mode, quoted where needed.</summary>
    Private Function StrMakeCommand() As String
        ' The size argument is one number normally, "W:H" for type 4 (for example, 800 and 600
        ' give "800:600"), or the rate for type 6.
        Dim strSize As String = txtSize.Text
        If cboType.SelectedIndex = 4 Then strSize = txtWidth.Text & ":" & txtHeight.Text
        If cboType.SelectedIndex = 6 Then strSize = txtRate.Text
        ' The executable path comes first. Checking chkSetting replaces the prefix and suffix pair
        ' with "0"; otherwise the pair is "prefix,suffix", for example "s_," when there is no
        ' suffix. The colour gives, for example, "255,255,255" for white.
        Dim strArgs() As String = {Application.ExecutablePath, txtInDir.Text, txtOutDir.Text,
            If(chkSetting.Checked, "0", txtFName.Text & "," & txtLName.Text),
            cboKind.SelectedIndex.ToString, txtQuality.Text, strSize, cboType.SelectedIndex.ToString,
            cboMethod.SelectedIndex.ToString, txtCaseSmall.Text, txtCaseBig.Text, txtDpi.Text,
            pnlBgColor.BackColor.R & "," & pnlBgColor.BackColor.G & "," & pnlBgColor.BackColor.B,
            If(chkWriteCom.Checked, "1", "0"), If(chkExif.Checked, "1", "0"),
            If(chkDeleteMargin.Checked, "1", "0"), If(chkWriteImg.Checked, "1", "0"),
            txtPoint0.Text, txtPoint1.Text, txtPoint2.Text, txtPoint3.Text, txtPoint4.Text}
        For i As Integer = 0 To UBound(strArgs)
            ' Spaces, commas and the other separators of a command line need quotes.
            If strArgs(i) = "" Or strArgs(i).IndexOfAny(" ,;=&".ToCharArray()) >= 0 Then strArgs(i) = """" & strArgs(i) & """"
        Next
        ' The arguments are joined with single spaces, in the order they were built.
        Return String.Join(" ", strArgs)
    End Function

    ''' <summary>The rules of FclsSizeChange.StrInputCheck for the same fields, with its messages.</summary>
    Private Function StrInputCheck() As String
        ' intNum is reused by every check. A value that IsNumeric accepts but Integer.TryParse
        ' rejects, such as 12.5, leaves intNum at 0, and the range test then judges that 0.
        Dim intNum As Integer

        If Trim(txtInDir.Text) = "" Then Return "入力フォルダを指定してください。"
        ' Only the input folder must already exist; the output folder only needs to be filled in.
        If Not Directory.Exists(Trim(txtInDir.Text)) Then Return "入力フォルダが見つかりません。"
        If Trim(txtOutDir.Text) = "" Then Return "保存先フォルダを指定してください。"

        ' StrChkNGFileName returns the characters that are not allowed in a file name, or an empty
        ' string when there are none.
        Dim strMSG As String = StrChkNGFileName(Me.txtFName.Text)
        If strMSG <> "" Then Return "接頭語にファイル名に使用できない以下の文字が含まれています。" & vbNewLine & vbNewLine & strMSG
        strMSG = StrChkNGFileName(Me.txtLName.Text)
        If strMSG <> "" Then Return "接尾語にファイル名に使用できない以下の文字が含まれています。" & vbNewLine & vbNewLine & strMSG

        ' The box checked follows the type, in the same way StrMakeCommand chooses which box to
        ' write.
        If cboType.SelectedIndex = 4 Then
            If Me.txtWidth.Text = "" Then Return "幅を指定して下さい。"
            If Not IsNumeric(Me.txtWidth.Text) Then Return "幅に数値以外が指定されています。"
            Integer.TryParse(Me.txtWidth.Text, intNum)
            If intNum < c_lngMinSize Or intNum > c_lngMaxSize Then Return "幅を " & CStr(c_lngMinSize) & " ～ " & CStr(c_lngMaxSize) & "px の範囲で指定してください。"
            If Me.txtHeight.Text = "" Then Return "高さを指定して下さい。"
            If Not IsNumeric(Me.txtHeight.Text) Then Return "高さに数値以外が指定されています。"
            Integer.TryParse(Me.txtHeight.Text, intNum)
            If intNum < c_lngMinSize Or intNum > c_lngMaxSize Then Return "高さを " & CStr(c_lngMinSize) & " ～ " & CStr(c_lngMaxSize) & "px の範囲で指定してください。"
        ElseIf cboType.SelectedIndex = 6 Then
            If Me.txtRate.Text = "" Then Return "縮小率を指定して下さい。"
            If Not IsNumeric(Me.txtRate.Text) Then Return "縮小率に数値以外が指定されています。"
            Integer.TryParse(Me.txtRate.Text, intNum)
            ' The rate must be a whole number from 10 to 100; for example, 5 is rejected.
            If intNum < 10 Or intNum > 100 Then Return "'縮小率を 10 ～ 100 の範囲の整数で指定してください。"
        Else
            If Me.txtSize.Text = "" Then Return "サイズを指定して下さい。"
            If Not IsNumeric(Me.txtSize.Text) Then Return "サイズに数値以外が指定されています。"
            Integer.TryParse(Me.txtSize.Text, intNum)
            If intNum < c_lngMinSize Or intNum > c_lngMaxSize Then Return "サイズを " & CStr(c_lngMinSize) & " ～ " & CStr(c_lngMaxSize) & "px の範囲で指定してください。"
        End If

        ' Quality is checked only for kind 1, the kind the conversion saves with the JPEG encoder.
        ' An empty box fails IsNumeric.
        If Me.cboKind.SelectedIndex = 1 Then
            If Not IsNumeric(Me.txtQuality.Text) Then Return "画質に数値以外が指定されています。"
            Integer.TryParse(Me.txtQuality.Text, intNum)
            If intNum < 10 Or intNum > 100 Then Return "画質は 10 - 100 の範囲の整数で指定してください。"
        End If
        ' An empty string means every check passed.
        Return ""
    End Function
#End Region

End Class
