''' <summary>
''' Lets the user edit shared settings held in globals: whether a background image is used (its path
''' in g_strBgImg) and the width and height choices in g_intPoint(1) and g_intPoint(2). Load fills
''' defaults for unset entries and mirrors the globals into the radio buttons. Only BtnOK_Click
''' writes them back, so closing the form any other way leaves them as they were, apart from those
''' defaults.
''' </summary>
Public Class FclsSizeDetail2
    Private Sub FclsSizeDetail2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If g_strBgImg = "" Then
            optBgImg0.Checked = True
        Else
            optBgImg1.Checked = True
            txtBgImgDir.Text = g_strBgImg
        End If

        ' Zero marks an entry as unset. Indices 0 to 4 default to 1, 2, 2, 5 and 5, and these
        ' defaults are written to the globals even if the form is never confirmed.
        If g_intPoint(0) = 0 Then
            g_intPoint(0) = 1
        End If

        If g_intPoint(1) = 0 Then
            g_intPoint(1) = 2
        End If

        If g_intPoint(2) = 0 Then
            g_intPoint(2) = 2
        End If

        If g_intPoint(3) = 0 Then
            g_intPoint(3) = 5
        End If

        If g_intPoint(4) = 0 Then
            g_intPoint(4) = 5
        End If

        ' Only 1 and 3 have their own buttons. Any other value, such as 7, selects the middle
        ' button, so pressing OK then stores 2.
        If g_intPoint(1) = 1 Then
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

    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        If optBgImg0.Checked = True Then
            g_strBgImg = ""
        Else
            ' Returning here keeps the form open with neither the path nor the width and height
            ' choices saved.
            If txtBgImgDir.Text = "" Then
                MsgBox("「背景画像あり」の場合、背景画像を指定して下さい。", vbCritical, g_strTitle)
                Exit Sub
            Else
                g_strBgImg = txtBgImgDir.Text
            End If
        End If

        If optPoint_w1.Checked = True Then
            g_intPoint(1) = 1
        ElseIf optPoint_w3.Checked = True Then
            g_intPoint(1) = 3
        Else
            g_intPoint(1) = 2
        End If

        If optPoint_h1.Checked = True Then
            g_intPoint(2) = 1
        ElseIf optPoint_h3.Checked = True Then
            g_intPoint(2) = 3
        Else
            g_intPoint(2) = 2
        End If

        Me.Close()

    End Sub

    Private Sub BtnSaveDir_Click(sender As Object, e As EventArgs) Handles btnSaveDir.Click

        'OpenFileDialogクラスのインスタンスを作成
        Dim dlgOpen As New OpenFileDialog()

        'ファイル名に既定値を指定
        dlgOpen.FileName = ""

        '初期表示するフォルダを指定
        dlgOpen.InitialDirectory = If(txtBgImgDir.Text = "", "", IO.Path.GetDirectoryName(txtBgImgDir.Text))

        '[ファイルの種類]に表示される選択肢を指定する
        With dlgOpen

            ' Six choices are offered, and FilterIndex 1 starts the dialog on JPEG.
            .Filter = "JPEG (*.jpg)|*.jpg|GIF (*.gif)|*.gif|ビットマップ (*.bmp)|*.bmp|TIFF (*.tif)|*.tif|TIFF (*.tiff)|*.tiff|全て (*.*)|*.*"

            '[ファイルの種類]で初期表示する選択肢インデックスを指定
            .FilterIndex = 1

            'ダイアログボックスのタイトルを指定
            .Title = "背景画像ファイルを選択してください"

            'ダイアログボックスを閉じる前に現在のディレクトリを復元する
            .RestoreDirectory = True

            '指定されたファイル名が存在しない場合は警告を表示する
            .CheckFileExists = True

            .CheckPathExists = True
        End With


        'ダイアログボックスを表示する
        If dlgOpen.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            ' Only an OK result replaces the text box; the global path changes later, in
            ' BtnOK_Click.
            txtBgImgDir.Text = dlgOpen.FileName

        End If

    End Sub

    Private Sub OptBgImg0_CheckedChanged(sender As Object, e As EventArgs) Handles optBgImg0.CheckedChanged

        ' Clearing the box does not touch g_strBgImg, so switching back restores the last
        ' confirmed path and drops any browsed path not yet saved.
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
