' Renames the entries of a shared file list in one of two ways. It either numbers them (number
' only, a typed prefix plus a number, or the last-modified date plus a four-digit counter) or
' converts the case and character width of the name, the extension, or both. Load restores the
' last choices from shared globals, and ListRename writes them back before computing each new name
' into column 2 of g_strSelPath. Both action buttons go through ListRename, and only btnReName
' passes True so that files are also moved on disk. ChangeNameEnabled runs on load and on radio
' changes so that only the controls the current choice uses are enabled.
Imports System.IO

Public Class FclsReName

    Private Sub FclsReName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' g_intReNameKind holds three saved choices: index 0 the mode, index 1 the numbering
        ' method, index 2 the conversion scope, in the same encoding ListRename writes.
        If g_intReNameKind(0) = 0 Then
            '初期値が０の時、ファイル名一括変更を選択
            btnFile.Checked = True
        Else
            '初期値が０以外の時、書式変換を選択
            btnLen.Checked = True
        End If
        '変換方法の初期値を選択していない値に設定
        If g_intReNameKind(1) = 0 Then
            optFile1.Checked = True
        ElseIf g_intReNameKind(1) = 1 Then
            optFile2.Checked = True
        Else
            ' Any saved value other than 0 or 1 selects date naming, and the scope below treats
            ' other values the same way by picking extension only.
            optFile3.Checked = True
        End If
        If g_intReNameKind(2) = 0 Then
            optLenAll.Checked = True
        ElseIf g_intReNameKind(2) = 1 Then
            optFileName.Checked = True
        Else
            optExtension.Checked = True
        End If
        txtName.Text = g_strReName
        ' Saved values below 1 fall back to the defaults, 3 for the digit count and 1 for the
        ' start value below.
        If g_intDigits < 1 Then
            txtDigits.Text = "3"
        Else
            txtDigits.Text = g_intDigits.ToString
        End If
        ' The empty menu replaces the built-in right-click menu, so its Paste item is not offered;
        ' typed input is limited by TxtDigits_KeyPress.
        txtDigits.ContextMenu = New ContextMenu
        If g_intStart < 1 Then
            txtStart.Text = "1"
        Else
            txtStart.Text = g_intStart.ToString
        End If
        txtStart.ContextMenu = New ContextMenu

        ' The index picks one of the conversions numbered 0 to 7 in ListRename.
        cmbLen.SelectedIndex = g_intFormIndex

        ' Setting Checked above raises CheckedChanged only when the state actually changes, so
        ' this call makes enablement match the restored choice even when no event fired.
        Call ChangeNameEnabled()

        ' These texts are shown through the HelpProvider when the user asks for help on a control.
        With HelpProvider1
            .SetHelpString(optFile1, _
            "ファイル名を連番に変更します。" & vbCrLf & _
            "連番は連番設定で指定した開始番号から始まる数値を、連番設定で指定した桁数で'0'埋めした文字列になります。")
            .SetHelpString(optFile2, _
            "名称欄に入力した文字列の末尾に連番を付加したファイル名に変更します。" & vbCrLf & _
            "連番は連番設定で指定した開始番号から始まる数値を、連番設定で指定した桁数で'0'埋めした文字列になります。")
            .SetHelpString(optFile3, _
            "ファイルの更新日の末尾に'0001'を付加したファイル名に変更します。" & vbCrLf & _
            "同じ更新日のファイルがある場合は、末尾の数字が加算されます。")
            .SetHelpString(lblName, _
            "変換方法で「指定名称＋連番」を選択した場合に変更される名称を入力します。" & vbCrLf & _
            "ブランクにした場合は「連番のみ」と同じ結果になります。")
            .SetHelpString(txtName, _
            "変換方法で「指定名称＋連番」を選択した場合に変更される名称を入力します。" & vbCrLf & _
            "ブランクにした場合は「連番のみ」と同じ結果になります。")
            .SetHelpString(lblDigits, _
            "連番の桁数を指定します。" & vbCrLf & _
            "'3'にした場合は「001」「010」、'5'にした場合は「00001」「00010」等になります。")
            .SetHelpString(lblStart, _
            "連番の開始番号をしてします。'1'の場合 1 から、'5' にした場合は 5 から番号を増やしていきます。" & vbCrLf & _
            "'0'以上の整数を入力して下さい。")
            .SetHelpString(txtStart, _
            "連番の開始番号をしてします。'1'の場合 1 から、'5' にした場合は 5 から番号を増やしていきます。" & vbCrLf & _
            "'0'以上の整数を入力して下さい。")
            .SetHelpString(btnReName, _
            "ファイル名を変更して、この画面を閉じます。" & vbCrLf & _
            "元ファイルのファイル名が変更されます。")
            .SetHelpString(btnSetup, _
            "ファイル名を変更して、この画面を閉じます。" & vbCrLf & _
            "元ファイルは変更しないで、サイズ変換されたファイル名が変更されます。")
            .SetHelpString(btnClose, _
            "何もしないで、この画面を閉じます。" & vbCrLf)
        End With


    End Sub

    ''' <summary>
    ''' 設定ボタンがクリックされた時
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BtnSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetup.Click

        Dim strRet As String

        ' It passes False, so only the new names are set and no file on disk is moved.
        If MsgBox("画像サイズを変換したファイルのファイル名を変更します。" & vbCrLf _
                  & "元ファイルのファイル名は変更されません。" & vbCrLf _
                  & "よろしいですか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "ファイル名の一括変換") = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        ' Disabling the form blocks a second click while the list is being processed.
        Me.Enabled = False

        '設定値からファイル名を変換
        strRet = ListRename(False)

        ' An empty string means the whole list was converted without an exception.
        If strRet <> "" Then

            MsgBox("エラーが発生しました。" & vbCrLf & strRet, MsgBoxStyle.Critical, "ファイル名変更設定")

        Else

            ' The dialog closes only on success. On error it stays open and is enabled again.
            ' A disabled form ignores Close, so it is enabled first.
            Me.Enabled = True
            Me.Close()

        End If

        ' Also reached after an error, so the dialog can be used again.
        Me.Enabled = True

    End Sub

    Private Sub BtnReName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReName.Click

        Dim strRet As String

        ' Unlike btnSetup, this path renames the real files, and the dialog stays open afterwards.
        If MsgBox("元ファイルのファイル名を変更します。" & vbCrLf _
                  & "元に戻せませんが、よろしいですか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "ファイル名の一括変換") = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        Me.Enabled = False

        '設定値からファイル名を変換
        strRet = ListRename(True)

        If strRet = "" Then

            MsgBox("ファイル名を変更しました。", MsgBoxStyle.Information, "ファイル名変更")

        Else

            MsgBox("エラーが発生しました。" & vbCrLf & strRet, MsgBoxStyle.Critical, "ファイル名変更")

        End If

        Me.Enabled = True

    End Sub

    ''' <summary>
    ''' Returns "" on success or the error message. When blnMove is True, each file is also moved on
    ''' disk to its new name.
    ''' </summary>
    Private Function ListRename(ByVal blnMove As Boolean) As String

        Dim strRet As String
        Dim i As Integer
        Dim k As Integer
        Dim intDigits As Integer
        Dim strName As String
        Dim strExtension As String

        Dim strCnt As String
        Dim strWork As String

        ' This check sits outside the Try, so a non-numeric count returns at once without saving
        ' any settings or touching the list.
        If IsNumeric(txtDigits.Text) = False Then
            strRet = "連番桁数に数値以外が入力されています。"
            Return strRet
        End If

        intDigits = Integer.Parse(txtDigits.Text)
        ' The current choices are saved to the globals first, in the encoding FclsReName_Load
        ' reads, so they persist even if renaming then fails.
        Try

            '初期値チェック設定
            If btnFile.Checked = True Then
                '初期値が０の時、ファイル名一括変更を選択
                g_intReNameKind(0) = 0
            Else
                '初期値が０以外の時、書式変換を選択
                g_intReNameKind(0) = 1
            End If
            '変換方法の初期値を選択していない値に設定
            If optFile1.Checked = True Then
                g_intReNameKind(1) = 0
            ElseIf optFile2.Checked = True Then
                g_intReNameKind(1) = 1
            Else
                g_intReNameKind(1) = 2
            End If
            If optLenAll.Checked = True Then
                g_intReNameKind(2) = 0
            ElseIf optFileName.Checked = True Then
                g_intReNameKind(2) = 1
            Else
                g_intReNameKind(2) = 2
            End If
            g_strReName = txtName.Text
            If IsNumeric(txtDigits.Text) = True Then
                g_intDigits = Integer.Parse(txtDigits.Text)
            Else
                g_intDigits = 3
                txtDigits.Text = "3"
            End If
            If IsNumeric(txtStart.Text) = True Then
                g_intStart = Integer.Parse(txtStart.Text)
            Else
                g_intStart = 1
                txtStart.Text = "1"
            End If
            g_intFormIndex = cmbLen.SelectedIndex

            ' The loop runs from 0 through g_intSNum inclusive. Column 0 of g_strSelPath is used
            ' as the file's full path, and column 2 holds the name that is rewritten here and
            ' shown in the list.
            For i = 0 To g_intSNum
                If btnFile.Checked = True Then
                    If optFile3.Checked = True Then
                        Dim ff As System.IO.FileInfo
                        ' Date naming reads the last-write time of the file at the column-0 path,
                        ' so that file must exist even when nothing is moved.
                        ff = New System.IO.FileInfo(g_strSelPath(0, i))
                        ' The name starts with the last-modified date as yyyyMMdd, for example
                        ' 20230115.
                        strCnt = ff.LastWriteTime.ToString("yyyyMMdd")
                        strWork = ""
                        ' Only entries before i are scanned, and they already got their new names
                        ' in this pass, so a matching eight-character prefix means the date is
                        ' taken. strWork keeps the last four characters of the last match, which
                        ' is the highest counter so far because counters are handed out in order.
                        For k = 0 To i - 1
                            If Microsoft.VisualBasic.Left(System.IO.Path.GetFileNameWithoutExtension(g_strSelPath(2, k)), 8) = strCnt Then
                                '更新日が過去に登録されている場合加算
                                strWork = Microsoft.VisualBasic.Right(System.IO.Path.GetFileNameWithoutExtension(g_strSelPath(2, k)), 4)
                            End If
                        Next k
                        If strWork = "" Then
                            strCnt = strCnt & "0001"
                        Else
                            ' For example, if earlier names are D0001 and D0002 for the same date
                            ' D, strWork is "0002"; it becomes 3 and is padded to "0003", so this
                            ' entry gets D0003 plus its extension.
                            strWork = (Integer.Parse(strWork) + 1).ToString
                            strWork = Microsoft.VisualBasic.Right("000" & strWork, 4)
                            strCnt = strCnt & strWork
                        End If
                    Else
                        ' The number is the start value plus the entry index, so start 5 gives 5,
                        ' 6, 7 and so on.
                        strCnt = (i + Integer.Parse(txtStart.Text)).ToString
                        If intDigits > 0 Then
                            ' Padding happens only when the number fits in intDigits digits: Right
                            ' keeps the last intDigits characters, and if they parse back to the
                            ' same value nothing was cut. With 3 digits, 10 becomes "010" while
                            ' 1234 stays "1234"; a count of 0 skips padding.
                            If i + Integer.Parse(txtStart.Text) = Integer.Parse(Microsoft.VisualBasic.Right(strCnt, intDigits)) Then
                                strCnt = Microsoft.VisualBasic.Right(StrDup(intDigits, "0") & strCnt, intDigits)
                            End If
                        End If
                        ' An empty txtName leaves just the number, the same result as number-only
                        ' naming.
                        If optFile2.Checked = True Then
                            strCnt = txtName.Text & strCnt
                        End If
                    End If
                    ' The extension is taken from the current name in column 2, not from the path,
                    ' and is kept as it is.
                    g_strSelPath(2, i) = strCnt & System.IO.Path.GetExtension(g_strSelPath(2, i))
                Else
                    strName = System.IO.Path.GetFileNameWithoutExtension(g_strSelPath(2, i))
                    strExtension = System.IO.Path.GetExtension(g_strSelPath(2, i))

                    ' The name is converted when the scope is all or name only, and the extension
                    ' below when the scope is all or extension only.
                    If optLenAll.Checked = True Or optFileName.Checked = True Then
                        ' Index 0 is lowercase, 1 uppercase, 2 narrow (half-width) and 3 wide
                        ' (full-width); 4 to 7 apply a case change and then a width change. Any
                        ' other index leaves the text unchanged, and an exception from StrConv
                        ' ends in the Catch and is returned as the message.
                        Select Case cmbLen.SelectedIndex
                            Case 0
                                strName = StrConv(strName, VbStrConv.Lowercase)
                            Case 1
                                strName = StrConv(strName, VbStrConv.Uppercase)
                            Case 2
                                strName = StrConv(strName, VbStrConv.Narrow)
                            Case 3
                                strName = StrConv(strName, VbStrConv.Wide)
                            Case 4
                                strName = StrConv(strName, VbStrConv.Lowercase)
                                strName = StrConv(strName, VbStrConv.Narrow)
                            Case 5
                                strName = StrConv(strName, VbStrConv.Lowercase)
                                strName = StrConv(strName, VbStrConv.Wide)
                            Case 6
                                strName = StrConv(strName, VbStrConv.Uppercase)
                                strName = StrConv(strName, VbStrConv.Narrow)
                            Case 7
                                strName = StrConv(strName, VbStrConv.Uppercase)
                                strName = StrConv(strName, VbStrConv.Wide)
                        End Select
                    End If
                    ' GetExtension includes the leading dot, so the dot goes through the same
                    ' conversion as the letters.
                    If optLenAll.Checked = True Or optExtension.Checked = True Then
                        Select Case cmbLen.SelectedIndex
                            Case 0
                                strExtension = StrConv(strExtension, VbStrConv.Lowercase)
                            Case 1
                                strExtension = StrConv(strExtension, VbStrConv.Uppercase)
                            Case 2
                                strExtension = StrConv(strExtension, VbStrConv.Narrow)
                            Case 3
                                strExtension = StrConv(strExtension, VbStrConv.Wide)
                            Case 4
                                strExtension = StrConv(strExtension, VbStrConv.Lowercase)
                                strExtension = StrConv(strExtension, VbStrConv.Narrow)
                            Case 5
                                strExtension = StrConv(strExtension, VbStrConv.Lowercase)
                                strExtension = StrConv(strExtension, VbStrConv.Wide)
                            Case 6
                                strExtension = StrConv(strExtension, VbStrConv.Uppercase)
                                strExtension = StrConv(strExtension, VbStrConv.Narrow)
                            Case 7
                                strExtension = StrConv(strExtension, VbStrConv.Uppercase)
                                strExtension = StrConv(strExtension, VbStrConv.Wide)
                        End Select
                    End If
                    g_strSelPath(2, i) = strName & strExtension
                End If

                ' When g_intFileFlg is -1, row i is rebuilt from all six columns; otherwise only
                ' the first subitem text of row i in FclsMain's list is replaced. Both rely on
                ' list row i matching entry i.
                If g_intFileFlg = -1 Then
                    SetlvwSelectFile(g_strSelPath(0, i), g_strSelPath(1, i), g_strSelPath(2, i), g_strSelPath(3, i), _
                                 g_strSelPath(4, i), g_strSelPath(5, i), i)
                Else
                    FclsMain.lvwSelectFile.Items(i).SubItems(0).Text = g_strSelPath(2, i)
                End If
                ' The target stays in the source's folder. If File.Move throws, for example
                ' because the target already exists, the loop stops there, and entries before i
                ' stay renamed and moved.
                If blnMove = True Then
                    Dim strNewPath As String = System.IO.Path.GetDirectoryName(g_strSelPath(0, i)) & System.IO.Path.DirectorySeparatorChar _
                        & g_strSelPath(2, i)
                    System.IO.File.Move(g_strSelPath(0, i), strNewPath)
                    ' Column 0 is updated so it keeps pointing at the file after the move.
                    g_strSelPath(0, i) = strNewPath
                End If
            Next i
            strRet = ""

        Catch exc As Exception

            ' The caller shows this text in its error dialog.
            strRet = exc.Message

        End Try

        Return strRet

    End Function


    ''' <summary>
    ''' ファイル名一括変換がチェックされている時
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BtnFile_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFile.CheckedChanged

        ' Both mode radios re-run the enablement, since the choice between numbering and format
        ' conversion decides which group boxes are usable.
        Call ChangeNameEnabled()

    End Sub
    ''' <summary>
    ''' 書式変換がチェックされている時
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BtnLen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLen.CheckedChanged

        Call ChangeNameEnabled()

    End Sub

    ''' <summary>
    ''' Each numbering radio re-runs the enablement, because the name field and gpbSet depend on
    ''' which one is checked.
    ''' </summary>
    Private Sub OptFile1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFile1.CheckedChanged

        Call ChangeNameEnabled()

    End Sub
    Private Sub OptFile2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFile2.CheckedChanged

        Call ChangeNameEnabled()

    End Sub
    Private Sub OptFile3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optFile3.CheckedChanged

        Call ChangeNameEnabled()

    End Sub

    ''' <summary>
    ''' コントールの使用を可能にする
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ChangeNameEnabled()

        Dim ctl As Control

        '初期化
        For Each ctl In Me.Controls
            ' Every top-level control whose name does not start with "btn" is disabled first, so
            ' the mode radios and action buttons stay usable while the rest is switched off and
            ' then re-enabled below.
            If Microsoft.VisualBasic.Left(ctl.Name, 3) <> "btn" Then
                ctl.Enabled = False
            End If
        Next

        If btnFile.Checked = True Then

            gpbFile.Enabled = True
            ' Children are enabled one by one as well, because an earlier call may have left some
            ' of them disabled.
            For Each ctl In gpbFile.Controls
                ctl.Enabled = True
            Next

            gpbSet.Enabled = True
            For Each ctl In gpbSet.Controls
                ctl.Enabled = True
            Next

            ' Prefix naming needs the name field. Date naming uses neither the name nor the digit
            ' and start values, so gpbSet is disabled. Number-only naming keeps gpbSet but not the
            ' name.
            If optFile2.Checked = True Then
                lblName.Enabled = True
                txtName.Enabled = True
                gpbSet.Enabled = True

            ElseIf optFile3.Checked = True Then
                lblName.Enabled = False
                txtName.Enabled = False
                gpbSet.Enabled = False
            Else
                lblName.Enabled = False
                txtName.Enabled = False
                gpbSet.Enabled = True
            End If


        ElseIf btnLen.Checked = True Then

            ' Format mode enables only gpbLen, and gpbFile and gpbSet stay as the first loop left
            ' them.
            gpbLen.Enabled = True
            For Each ctl In gpbLen.Controls
                ctl.Enabled = True
            Next



        End If

    End Sub

    ''' <summary>
    ''' 入力時の処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TxtDigits_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDigits.KeyPress

        ' Only 0 to 9 and Backspace get through; setting Handled drops any other character, so
        ' signs and decimal points cannot be typed.
        If (e.KeyChar < ("0"c) Or (e.KeyChar > "9"c)) And _
            e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' 入力後の処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TxtDigits_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDigits.Leave

        ' Leaving an empty or non-numeric field sets it to 0, which for the digit count means no
        ' zero padding. A number is rewritten without leading zeros, so "007" becomes "7".
        If IsNumeric(txtDigits.Text) = False Then
            txtDigits.Text = "0"
        Else
            txtDigits.Text = Integer.Parse(txtDigits.Text).ToString
        End If

    End Sub

    ''' <summary>
    ''' 入力時の処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TxtStart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStart.KeyPress

        If (e.KeyChar < ("0"c) Or (e.KeyChar > "9"c)) And _
            e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' 入力後の処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TxtStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStart.Leave

        ' This is the same normalisation for the start value; an empty field becomes 0, so
        ' numbering would begin at 0.
        If IsNumeric(txtStart.Text) = False Then
            txtStart.Text = "0"
        Else
            txtStart.Text = Integer.Parse(txtStart.Text).ToString
        End If

    End Sub


End Class
