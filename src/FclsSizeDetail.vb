' Shows the image-resize detail settings and writes them back when OK is pressed, either into
' global settings or into the owner FclsMakeBatchFile's text boxes. Load copies the globals (or a
' type from txtType) into the controls. Setting those controls raises the change handlers, which
' enable or hide the placement panels. m_blnLock, set first in Load, decides whether those
' handlers may reopen panels. BtnOK reads the same controls back using the same value codes that
' Load used to choose them.
Option Explicit On
Option Strict On

Public Class FclsSizeDetail

    ' True when Load locks the placement panels; the handlers below then leave them locked.
    Private m_blnLock As Boolean = False

    ''' <summary>
    ''' Setting Checked and SelectedIndex below raises the handlers further down, so panel
    ''' visibility ends up decided by both this method and those handlers.
    ''' </summary>
    Private Sub FclsSizeDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A non-empty txtType overrides the global type and also switches BtnOK to its
        ' owner-writing mode. Integer.Parse throws FormatException if the text is not a whole
        ' number.
        Dim intType As Integer = g_intType

        If txtType.Text <> "" Then
            intType = Integer.Parse(txtType.Text)
            Panel1.Visible = False
        End If

        '今回の作業に関係ない場所は専用以外入力無効
        If intType < 3 Or intType = 5 Then
            ' Types 0–2 and type 5 lock the panels, while types 3 and 4 and anything above 5 leave
            ' them open. The flag is set before any control value is assigned, because the
            ' handlers raised by those assignments read it.
            m_blnLock = True
            pnlTypeB1.Enabled = False
            pnlPcB1.Visible = False
            pnlTypeB2.Enabled = False
            pnlPcB2.Visible = False
            pnlTypeB3.Enabled = False
            pnlPcB3.Visible = False
            pnlTypeC.Enabled = False
            pnlPcC.Visible = False
            pnlTypeD.Enabled = False
            pnlPcD.Visible = False
        End If

        '背景画像
        If g_strBgImg = "" Then
            optBgImg0.Checked = True
        Else
            optBgImg1.Checked = True
            ' optBgImg0's handler copies g_strBgImg only when its state actually changes, so the
            ' path is set here as well for the case where no event fires.
            txtBgImgDir.Text = g_strBgImg
        End If

        'Ａタイプ
        cmbCaseSmall.SelectedIndex = g_intCaseSmall
        ' Each assignment raises SelectedIndexChanged only when the index differs from the current
        ' one, and that handler opens or closes the C or D panels. An index outside the list
        ' throws ArgumentOutOfRangeException.
        cmbCaseBig.SelectedIndex = g_intCaseBig

        'Ｂタイプ〜Ｄタイプ
        If g_intPoint(0) = 0 Then g_intPoint(0) = 1
        ' Zero counts as unset. The defaults are written into the global array itself, so they
        ' remain even if the form is closed without OK.
        If g_intPoint(1) = 0 Then g_intPoint(1) = 2
        If g_intPoint(2) = 0 Then g_intPoint(2) = 2
        If g_intPoint(3) = 0 Then g_intPoint(3) = 5
        If g_intPoint(4) = 0 Then g_intPoint(4) = 5
        'Ｂタイプ
        If g_intPoint(0) = 1 Then
            ' A value of 1 selects the first button, and any other value selects the second.
            optPoint_1.Checked = True
        Else
            optPoint_2.Checked = True
        End If
        If g_intPoint(1) = 1 Then
            ' Values 1 and 3 have their own buttons, and every other value, including out-of-range
            ' ones, lands on 2.
            optPoint_w1.Checked = True
        ElseIf g_intPoint(1) = 3 Then
            optPoint_w3.Checked = True
        Else
            optPoint_w2.Checked = True
        End If
        If g_intPoint(2) = 1 Then
            optPoint_h1.Checked = True
        ElseIf g_intPoint(2) = 3 Then
            optPoint_h3.Checked = True
        Else
            optPoint_h2.Checked = True
        End If
        'Ｃタイプ
        Select Case g_intPoint(3)
            Case 1
                optPoint_s1.Checked = True
            Case 2
                optPoint_s2.Checked = True
            Case 3
                optPoint_s3.Checked = True
            Case 4
                optPoint_s4.Checked = True
            Case 6
                optPoint_s6.Checked = True
            Case 7
                optPoint_s7.Checked = True
            Case 8
                optPoint_s8.Checked = True
            Case 9
                optPoint_s9.Checked = True
            Case Else
                ' Case Else covers 5 and any stored value outside 1–9. For example, a stored 12
                ' shows as 5 and is saved back as 5.
                optPoint_s5.Checked = True
        End Select
        'Ｄタイプ
        Select Case g_intPoint(4)
            Case 1
                optPoint_b1.Checked = True
            Case 2
                optPoint_b2.Checked = True
            Case 3
                optPoint_b3.Checked = True
            Case 4
                optPoint_b4.Checked = True
            Case 6
                optPoint_b6.Checked = True
            Case 7
                optPoint_b7.Checked = True
            Case 8
                optPoint_b8.Checked = True
            Case 9
                optPoint_b9.Checked = True
            Case Else
                optPoint_b5.Checked = True
        End Select

        'ヘルプ文をセット
        Dim strHelp As String
        ' The small-case and big-case controls share one help text, and both the label and the
        ' combo of each pair get it.
        With HelpProvider1
            strHelp = "元画像のサイズが指定サイズより小さい（大きい）時もサイズ変更するかどうか指定します。" & vbCrLf
            strHelp &= "画像は拡大すると少しぼけますので、「小さい時はサイズ変更しない」にすると拡大変更しません。" & vbCrLf
            .SetHelpString(lblCaseSmall, strHelp)
            .SetHelpString(cmbCaseSmall, strHelp)
            .SetHelpString(lblCaseBig, strHelp)
            .SetHelpString(cmbCaseBig, strHelp)

        End With
    End Sub

    ''' <summary>
    ''' With txtType filled, values go to the owner's text boxes as strings and the background image
    ''' is not passed on. Otherwise they go to the globals after checking the background path.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'ここで入力内容のエラーチェックをして
        '問題なければフォームへ値を渡す

        If txtType.Text <> "" Then

            ' CType throws InvalidCastException when the owner is a different form type.
            With CType(Owner, FclsMakeBatchFile)
                .txtCaseSmall.Text = cmbCaseSmall.SelectedIndex.ToString
                .txtCaseBig.Text = cmbCaseBig.SelectedIndex.ToString
                If optPoint_1.Checked Then
                    .txtPoint0.Text = "1"
                Else
                    .txtPoint0.Text = "2"
                End If
                If optPoint_w1.Checked Then
                    .txtPoint1.Text = "1"
                ElseIf optPoint_w3.Checked Then
                    .txtPoint1.Text = "3"
                Else
                    .txtPoint1.Text = "2"
                End If
                If optPoint_h1.Checked Then
                    .txtPoint2.Text = "1"
                ElseIf optPoint_h3.Checked Then
                    .txtPoint2.Text = "3"
                Else
                    .txtPoint2.Text = "2"
                End If
                ' Select Case True takes the first checked button in listed order. If none is
                ' checked, Case Else gives 5.
                Select Case True
                    Case optPoint_s1.Checked : .txtPoint3.Text = "1"
                    Case optPoint_s2.Checked : .txtPoint3.Text = "2"
                    Case optPoint_s3.Checked : .txtPoint3.Text = "3"
                    Case optPoint_s4.Checked : .txtPoint3.Text = "4"
                    Case optPoint_s6.Checked : .txtPoint3.Text = "6"
                    Case optPoint_s7.Checked : .txtPoint3.Text = "7"
                    Case optPoint_s8.Checked : .txtPoint3.Text = "8"
                    Case optPoint_s9.Checked : .txtPoint3.Text = "9"
                    Case Else : .txtPoint3.Text = "5"
                End Select
                Select Case True
                    Case optPoint_b1.Checked : .txtPoint4.Text = "1"
                    Case optPoint_b2.Checked : .txtPoint4.Text = "2"
                    Case optPoint_b3.Checked : .txtPoint4.Text = "3"
                    Case optPoint_b4.Checked : .txtPoint4.Text = "4"
                    Case optPoint_b6.Checked : .txtPoint4.Text = "6"
                    Case optPoint_b7.Checked : .txtPoint4.Text = "7"
                    Case optPoint_b8.Checked : .txtPoint4.Text = "8"
                    Case optPoint_b9.Checked : .txtPoint4.Text = "9"
                    Case Else : .txtPoint4.Text = "5"
                End Select
            End With

        Else
            '背景画像
            If optBgImg0.Checked = True Then
                g_strBgImg = ""
            Else
                If txtBgImgDir.Text = "" Then
                    ' Exit Sub leaves the form open so a file can still be chosen. No global has
                    ' been changed yet at this point.
                    MsgBox("「背景画像あり」の場合、背景画像を指定して下さい。", MsgBoxStyle.Critical, g_strTitle)
                    Exit Sub
                Else
                    g_strBgImg = txtBgImgDir.Text
                End If
            End If
            'Ａタイプ
            g_intCaseSmall = cmbCaseSmall.SelectedIndex
            ' SelectedIndex is -1 when nothing is selected, and that value is stored as it is.
            g_intCaseBig = cmbCaseBig.SelectedIndex
            'Ｂタイプ〜Ｄタイプ
            If optPoint_1.Checked Then
                g_intPoint(0) = 1
            Else
                g_intPoint(0) = 2
            End If
            If optPoint_w1.Checked Then
                g_intPoint(1) = 1
            ElseIf optPoint_w3.Checked Then
                g_intPoint(1) = 3
            Else
                g_intPoint(1) = 2
            End If
            If optPoint_h1.Checked Then
                g_intPoint(2) = 1
            ElseIf optPoint_h3.Checked Then
                g_intPoint(2) = 3
            Else
                g_intPoint(2) = 2
            End If
            ' The codes match Load's mapping, so reopening the form selects the same buttons
            ' again.
            Select Case True
                Case optPoint_s1.Checked : g_intPoint(3) = 1
                Case optPoint_s2.Checked : g_intPoint(3) = 2
                Case optPoint_s3.Checked : g_intPoint(3) = 3
                Case optPoint_s4.Checked : g_intPoint(3) = 4
                Case optPoint_s6.Checked : g_intPoint(3) = 6
                Case optPoint_s7.Checked : g_intPoint(3) = 7
                Case optPoint_s8.Checked : g_intPoint(3) = 8
                Case optPoint_s9.Checked : g_intPoint(3) = 9
                Case Else : g_intPoint(3) = 5
            End Select
            Select Case True
                Case optPoint_b1.Checked : g_intPoint(4) = 1
                Case optPoint_b2.Checked : g_intPoint(4) = 2
                Case optPoint_b3.Checked : g_intPoint(4) = 3
                Case optPoint_b4.Checked : g_intPoint(4) = 4
                Case optPoint_b6.Checked : g_intPoint(4) = 6
                Case optPoint_b7.Checked : g_intPoint(4) = 7
                Case optPoint_b8.Checked : g_intPoint(4) = 8
                Case optPoint_b9.Checked : g_intPoint(4) = 9
                Case Else : g_intPoint(4) = 5
            End Select
        End If

        ' Only reached after the background check passes, or in owner mode where that check is
        ' skipped.
        Me.Close()

    End Sub

    Private Sub CmbCaseSmall_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCaseSmall.SelectedIndexChanged
        ' Index 0 resizes smaller images too, so their placement has no effect. The panel opens
        ' only for index 1 and only when Load left the placement panels unlocked.
        If Not m_blnLock Then
            If cmbCaseSmall.SelectedIndex = 0 Then
                pnlTypeC.Enabled = False
                pnlPcC.Visible = False
            Else
                pnlTypeC.Enabled = True
                pnlPcC.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the small-image combo, applied to the D panels. Index 0 closes them, any other
    ''' index opens them, and a locked form ignores changes.
    ''' </summary>
    Private Sub CmbCaseBig_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCaseBig.SelectedIndexChanged
        If Not m_blnLock Then
            If cmbCaseBig.SelectedIndex = 0 Then
                pnlTypeD.Enabled = False
                pnlPcD.Visible = False
            Else
                pnlTypeD.Enabled = True
                pnlPcD.Visible = True
            End If
        End If
    End Sub

    Private Sub OptPoint_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPoint_1.CheckedChanged
        '長辺も短辺も「必ず指定サイズ内に収める」なら関係なし
        If Not m_blnLock Then
            ' Runs on every change of optPoint_1's state and does not read Checked, so it also
            ' runs when the button is being unchecked.
            pnlTypeB2.Enabled = True
            pnlPcB2.Visible = True
            pnlTypeB3.Enabled = True
            pnlPcB3.Visible = True
        End If
        pnlPcB1.Visible = False
    End Sub

    Private Sub OptPoint_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPoint_2.CheckedChanged
        '長辺は「必ず指定サイズ内に収める」なら短辺もそうなる関係んない
        If Not m_blnLock Then
            pnlTypeB2.Enabled = False
            pnlPcB2.Visible = False
            pnlTypeB3.Enabled = False
            pnlPcB3.Visible = False
        End If
        ' The B1 placement panel is shown only while the form is unlocked, and it stays hidden
        ' when locked.
        pnlPcB1.Visible = Not m_blnLock
    End Sub

    Private Sub BtnSaveDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDir.Click

        Dim dlgOpen As New OpenFileDialog
        With dlgOpen
            'デフォルトの設定
            .FileName = "" 'デフォルトのファイル
            ' An empty path leaves the dialog's own default folder. Otherwise it starts in the
            ' folder of the current image. GetDirectoryName throws ArgumentException on illegal
            ' path characters.
            .InitialDirectory = If(txtBgImgDir.Text = "", "", IO.Path.GetDirectoryName(txtBgImgDir.Text)) 'デフォルトのフォルダ（選んである画像のフォルダ）
            .Filter = "JPEG (*.jpg)|*.jpg|" & _
                      "GIF (*.gif)|*.gif|" & _
                      "ビットマップ (*.bmp)|*.bmp|" & _
                      "TIFF (*.tif)|*.tif|" & _
                      "TIFF (*.tiff)|*.tiff|" & _
                      "全て (*.*)|*.*" 'ワイルドカード
            ' FilterIndex is 1-based, so the JPEG entry is preselected.
            .FilterIndex = 1 'デフォルトのワイルドカード設定 最初は1
            .Title = "背景画像ファイルを選択してください"
            .RestoreDirectory = True 'Trueにすると、ファイルを開く時に前に指定したフォルダをカレントフォルダにする
            .CheckFileExists = True 'ファイルが存在しない場合、警告表示
            .CheckPathExists = True 'フォルダが存在しない場合、警告表示

            'ダイアログボックスを表示する
            If .ShowDialog() = DialogResult.OK Then
                ' The path changes only on OK, so Cancel keeps the previous text.
                txtBgImgDir.Text = .FileName
            End If

        End With
    End Sub

    Private Sub OptBgImg0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optBgImg0.CheckedChanged
        ' Choosing no background clears the path. Switching back restores g_strBgImg rather than
        ' any previously typed text, so BtnOK sees an empty path if the global was empty.
        If optBgImg0.Checked = True Then
            btnSaveDir.Visible = False
            txtBgImgDir.Visible = False
            txtBgImgDir.Text = ""
        Else
            btnSaveDir.Visible = True
            txtBgImgDir.Visible = True
            txtBgImgDir.Text = g_strBgImg
        End If
    End Sub

End Class
