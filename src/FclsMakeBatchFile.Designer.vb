<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FclsMakeBatchFile
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblInDir = New System.Windows.Forms.Label
        Me.txtInDir = New System.Windows.Forms.TextBox
        Me.btnInDir = New System.Windows.Forms.Button
        Me.lblOutDir = New System.Windows.Forms.Label
        Me.txtOutDir = New System.Windows.Forms.TextBox
        Me.btnOutDir = New System.Windows.Forms.Button
        Me.chkSetting = New System.Windows.Forms.CheckBox
        Me.lblFName = New System.Windows.Forms.Label
        Me.txtFName = New System.Windows.Forms.TextBox
        Me.lblLName = New System.Windows.Forms.Label
        Me.txtLName = New System.Windows.Forms.TextBox
        Me.lblKind = New System.Windows.Forms.Label
        Me.cboKind = New System.Windows.Forms.ComboBox
        Me.lblQuality = New System.Windows.Forms.Label
        Me.txtQuality = New System.Windows.Forms.TextBox
        Me.lblType = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.lblSize = New System.Windows.Forms.Label
        Me.txtSize = New System.Windows.Forms.TextBox
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.lblX = New System.Windows.Forms.Label
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.txtRate = New System.Windows.Forms.TextBox
        Me.lblMethod = New System.Windows.Forms.Label
        Me.cboMethod = New System.Windows.Forms.ComboBox
        Me.lblDpi = New System.Windows.Forms.Label
        Me.txtDpi = New System.Windows.Forms.TextBox
        Me.lblBgColor = New System.Windows.Forms.Label
        Me.pnlBgColor = New System.Windows.Forms.Panel
        Me.btnBgColor = New System.Windows.Forms.Button
        Me.chkWriteCom = New System.Windows.Forms.CheckBox
        Me.chkWriteImg = New System.Windows.Forms.CheckBox
        Me.chkExif = New System.Windows.Forms.CheckBox
        Me.chkDeleteMargin = New System.Windows.Forms.CheckBox
        Me.lblDetail = New System.Windows.Forms.Label
        Me.txtCaseSmall = New System.Windows.Forms.TextBox
        Me.txtCaseBig = New System.Windows.Forms.TextBox
        Me.txtPoint0 = New System.Windows.Forms.TextBox
        Me.txtPoint1 = New System.Windows.Forms.TextBox
        Me.txtPoint2 = New System.Windows.Forms.TextBox
        Me.txtPoint3 = New System.Windows.Forms.TextBox
        Me.txtPoint4 = New System.Windows.Forms.TextBox
        Me.btnSizeDetail = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.fbdDir = New System.Windows.Forms.FolderBrowserDialog
        Me.sfdBatch = New System.Windows.Forms.SaveFileDialog
        Me.cdlBgColor = New System.Windows.Forms.ColorDialog
        Me.SuspendLayout()
        '
        'lblInDir
        '
        Me.lblInDir.AutoSize = True
        Me.lblInDir.Location = New System.Drawing.Point(12, 15)
        Me.lblInDir.Name = "lblInDir"
        Me.lblInDir.TabIndex = 0
        Me.lblInDir.Text = "入力フォルダ"
        '
        'txtInDir
        '
        Me.txtInDir.Location = New System.Drawing.Point(110, 12)
        Me.txtInDir.Name = "txtInDir"
        Me.txtInDir.Size = New System.Drawing.Size(330, 19)
        Me.txtInDir.TabIndex = 1
        Me.txtInDir.Text = ""
        '
        'btnInDir
        '
        Me.btnInDir.Location = New System.Drawing.Point(446, 10)
        Me.btnInDir.Name = "btnInDir"
        Me.btnInDir.Size = New System.Drawing.Size(60, 23)
        Me.btnInDir.TabIndex = 2
        Me.btnInDir.Text = "参照..."
        Me.btnInDir.UseVisualStyleBackColor = True
        '
        'lblOutDir
        '
        Me.lblOutDir.AutoSize = True
        Me.lblOutDir.Location = New System.Drawing.Point(12, 43)
        Me.lblOutDir.Name = "lblOutDir"
        Me.lblOutDir.TabIndex = 3
        Me.lblOutDir.Text = "出力フォルダ"
        '
        'txtOutDir
        '
        Me.txtOutDir.Location = New System.Drawing.Point(110, 40)
        Me.txtOutDir.Name = "txtOutDir"
        Me.txtOutDir.Size = New System.Drawing.Size(330, 19)
        Me.txtOutDir.TabIndex = 4
        Me.txtOutDir.Text = ""
        '
        'btnOutDir
        '
        Me.btnOutDir.Location = New System.Drawing.Point(446, 38)
        Me.btnOutDir.Name = "btnOutDir"
        Me.btnOutDir.Size = New System.Drawing.Size(60, 23)
        Me.btnOutDir.TabIndex = 5
        Me.btnOutDir.Text = "参照..."
        Me.btnOutDir.UseVisualStyleBackColor = True
        '
        'chkSetting
        '
        Me.chkSetting.Location = New System.Drawing.Point(110, 66)
        Me.chkSetting.Name = "chkSetting"
        Me.chkSetting.Size = New System.Drawing.Size(330, 20)
        Me.chkSetting.TabIndex = 6
        Me.chkSetting.Text = "保存されている設定で変換する"
        '
        'lblFName
        '
        Me.lblFName.AutoSize = True
        Me.lblFName.Location = New System.Drawing.Point(12, 95)
        Me.lblFName.Name = "lblFName"
        Me.lblFName.TabIndex = 7
        Me.lblFName.Text = "接頭語"
        '
        'txtFName
        '
        Me.txtFName.Location = New System.Drawing.Point(110, 92)
        Me.txtFName.Name = "txtFName"
        Me.txtFName.Size = New System.Drawing.Size(120, 19)
        Me.txtFName.TabIndex = 8
        Me.txtFName.Text = ""
        '
        'lblLName
        '
        Me.lblLName.AutoSize = True
        Me.lblLName.Location = New System.Drawing.Point(250, 95)
        Me.lblLName.Name = "lblLName"
        Me.lblLName.TabIndex = 9
        Me.lblLName.Text = "接尾語"
        '
        'txtLName
        '
        Me.txtLName.Location = New System.Drawing.Point(320, 92)
        Me.txtLName.Name = "txtLName"
        Me.txtLName.Size = New System.Drawing.Size(120, 19)
        Me.txtLName.TabIndex = 10
        Me.txtLName.Text = ""
        '
        'lblKind
        '
        Me.lblKind.AutoSize = True
        Me.lblKind.Location = New System.Drawing.Point(12, 123)
        Me.lblKind.Name = "lblKind"
        Me.lblKind.TabIndex = 11
        Me.lblKind.Text = "形式"
        '
        'cboKind
        '
        Me.cboKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKind.Items.AddRange(New Object() {"BMP", "JPEG", "GIF", "PNG", "TIFF"})
        Me.cboKind.Location = New System.Drawing.Point(110, 120)
        Me.cboKind.Name = "cboKind"
        Me.cboKind.Size = New System.Drawing.Size(120, 20)
        Me.cboKind.TabIndex = 12
        '
        'lblQuality
        '
        Me.lblQuality.AutoSize = True
        Me.lblQuality.Location = New System.Drawing.Point(250, 123)
        Me.lblQuality.Name = "lblQuality"
        Me.lblQuality.TabIndex = 13
        Me.lblQuality.Text = "画質"
        '
        'txtQuality
        '
        Me.txtQuality.Location = New System.Drawing.Point(320, 120)
        Me.txtQuality.Name = "txtQuality"
        Me.txtQuality.Size = New System.Drawing.Size(60, 19)
        Me.txtQuality.TabIndex = 14
        Me.txtQuality.Text = ""
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(12, 151)
        Me.lblType.Name = "lblType"
        Me.lblType.TabIndex = 15
        Me.lblType.Text = "変更タイプ"
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Items.AddRange(New Object() {"長辺を合わせる", "横幅を合わせる", "縦幅を合わせる", "正方形に統一", "縦横サイズ指定", "短辺を合わせる", "縮小率を指定する"})
        Me.cboType.Location = New System.Drawing.Point(110, 148)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(200, 20)
        Me.cboType.TabIndex = 16
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(12, 179)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.TabIndex = 17
        Me.lblSize.Text = "サイズ"
        '
        'txtSize
        '
        Me.txtSize.Location = New System.Drawing.Point(110, 176)
        Me.txtSize.Name = "txtSize"
        Me.txtSize.Size = New System.Drawing.Size(60, 19)
        Me.txtSize.TabIndex = 18
        Me.txtSize.Text = ""
        '
        'txtWidth
        '
        Me.txtWidth.Location = New System.Drawing.Point(110, 176)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(60, 19)
        Me.txtWidth.TabIndex = 19
        Me.txtWidth.Text = ""
        '
        'lblX
        '
        Me.lblX.AutoSize = True
        Me.lblX.Location = New System.Drawing.Point(176, 179)
        Me.lblX.Name = "lblX"
        Me.lblX.TabIndex = 20
        Me.lblX.Text = "×"
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(196, 176)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(60, 19)
        Me.txtHeight.TabIndex = 21
        Me.txtHeight.Text = ""
        '
        'txtRate
        '
        Me.txtRate.Location = New System.Drawing.Point(110, 176)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(60, 19)
        Me.txtRate.TabIndex = 22
        Me.txtRate.Text = ""
        '
        'lblMethod
        '
        Me.lblMethod.AutoSize = True
        Me.lblMethod.Location = New System.Drawing.Point(12, 207)
        Me.lblMethod.Name = "lblMethod"
        Me.lblMethod.TabIndex = 23
        Me.lblMethod.Text = "補間方法"
        '
        'cboMethod
        '
        Me.cboMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMethod.Items.AddRange(New Object() {"既定", "低品質", "高品質", "ニアレストネイバー", "バイリニア", "バイキュービック", "バイリニア(高)", "バイキュービック(高)", "バイキュービック(特殊)"})
        Me.cboMethod.Location = New System.Drawing.Point(110, 204)
        Me.cboMethod.Name = "cboMethod"
        Me.cboMethod.Size = New System.Drawing.Size(330, 20)
        Me.cboMethod.TabIndex = 24
        '
        'lblDpi
        '
        Me.lblDpi.AutoSize = True
        Me.lblDpi.Location = New System.Drawing.Point(12, 235)
        Me.lblDpi.Name = "lblDpi"
        Me.lblDpi.TabIndex = 25
        Me.lblDpi.Text = "解像度"
        '
        'txtDpi
        '
        Me.txtDpi.Location = New System.Drawing.Point(110, 232)
        Me.txtDpi.Name = "txtDpi"
        Me.txtDpi.Size = New System.Drawing.Size(60, 19)
        Me.txtDpi.TabIndex = 26
        Me.txtDpi.Text = ""
        '
        'lblBgColor
        '
        Me.lblBgColor.AutoSize = True
        Me.lblBgColor.Location = New System.Drawing.Point(250, 235)
        Me.lblBgColor.Name = "lblBgColor"
        Me.lblBgColor.TabIndex = 27
        Me.lblBgColor.Text = "背景色"
        '
        'pnlBgColor
        '
        Me.pnlBgColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBgColor.BackColor = System.Drawing.Color.White
        Me.pnlBgColor.Location = New System.Drawing.Point(320, 232)
        Me.pnlBgColor.Name = "pnlBgColor"
        Me.pnlBgColor.Size = New System.Drawing.Size(40, 19)
        Me.pnlBgColor.TabIndex = 28
        '
        'btnBgColor
        '
        Me.btnBgColor.Location = New System.Drawing.Point(366, 230)
        Me.btnBgColor.Name = "btnBgColor"
        Me.btnBgColor.Size = New System.Drawing.Size(60, 23)
        Me.btnBgColor.TabIndex = 29
        Me.btnBgColor.Text = "変更..."
        Me.btnBgColor.UseVisualStyleBackColor = True
        '
        'chkWriteCom
        '
        Me.chkWriteCom.Location = New System.Drawing.Point(110, 260)
        Me.chkWriteCom.Name = "chkWriteCom"
        Me.chkWriteCom.Size = New System.Drawing.Size(150, 20)
        Me.chkWriteCom.TabIndex = 30
        Me.chkWriteCom.Text = "文字を入れる"
        '
        'chkWriteImg
        '
        Me.chkWriteImg.Location = New System.Drawing.Point(270, 260)
        Me.chkWriteImg.Name = "chkWriteImg"
        Me.chkWriteImg.Size = New System.Drawing.Size(150, 20)
        Me.chkWriteImg.TabIndex = 31
        Me.chkWriteImg.Text = "画像を入れる"
        '
        'chkExif
        '
        Me.chkExif.Location = New System.Drawing.Point(110, 284)
        Me.chkExif.Name = "chkExif"
        Me.chkExif.Size = New System.Drawing.Size(150, 20)
        Me.chkExif.TabIndex = 32
        Me.chkExif.Text = "Exif情報を残す"
        '
        'chkDeleteMargin
        '
        Me.chkDeleteMargin.Location = New System.Drawing.Point(270, 284)
        Me.chkDeleteMargin.Name = "chkDeleteMargin"
        Me.chkDeleteMargin.Size = New System.Drawing.Size(150, 20)
        Me.chkDeleteMargin.TabIndex = 33
        Me.chkDeleteMargin.Text = "余白を切り取る"
        '
        'lblDetail
        '
        Me.lblDetail.AutoSize = True
        Me.lblDetail.Location = New System.Drawing.Point(12, 315)
        Me.lblDetail.Name = "lblDetail"
        Me.lblDetail.TabIndex = 34
        Me.lblDetail.Text = "詳細設定"
        '
        'txtCaseSmall
        '
        Me.txtCaseSmall.ReadOnly = True
        Me.txtCaseSmall.Location = New System.Drawing.Point(110, 312)
        Me.txtCaseSmall.Name = "txtCaseSmall"
        Me.txtCaseSmall.Size = New System.Drawing.Size(28, 19)
        Me.txtCaseSmall.TabIndex = 35
        Me.txtCaseSmall.Text = ""
        '
        'txtCaseBig
        '
        Me.txtCaseBig.ReadOnly = True
        Me.txtCaseBig.Location = New System.Drawing.Point(142, 312)
        Me.txtCaseBig.Name = "txtCaseBig"
        Me.txtCaseBig.Size = New System.Drawing.Size(28, 19)
        Me.txtCaseBig.TabIndex = 36
        Me.txtCaseBig.Text = ""
        '
        'txtPoint0
        '
        Me.txtPoint0.ReadOnly = True
        Me.txtPoint0.Location = New System.Drawing.Point(180, 312)
        Me.txtPoint0.Name = "txtPoint0"
        Me.txtPoint0.Size = New System.Drawing.Size(28, 19)
        Me.txtPoint0.TabIndex = 37
        Me.txtPoint0.Text = ""
        '
        'txtPoint1
        '
        Me.txtPoint1.ReadOnly = True
        Me.txtPoint1.Location = New System.Drawing.Point(212, 312)
        Me.txtPoint1.Name = "txtPoint1"
        Me.txtPoint1.Size = New System.Drawing.Size(28, 19)
        Me.txtPoint1.TabIndex = 38
        Me.txtPoint1.Text = ""
        '
        'txtPoint2
        '
        Me.txtPoint2.ReadOnly = True
        Me.txtPoint2.Location = New System.Drawing.Point(244, 312)
        Me.txtPoint2.Name = "txtPoint2"
        Me.txtPoint2.Size = New System.Drawing.Size(28, 19)
        Me.txtPoint2.TabIndex = 39
        Me.txtPoint2.Text = ""
        '
        'txtPoint3
        '
        Me.txtPoint3.ReadOnly = True
        Me.txtPoint3.Location = New System.Drawing.Point(276, 312)
        Me.txtPoint3.Name = "txtPoint3"
        Me.txtPoint3.Size = New System.Drawing.Size(28, 19)
        Me.txtPoint3.TabIndex = 40
        Me.txtPoint3.Text = ""
        '
        'txtPoint4
        '
        Me.txtPoint4.ReadOnly = True
        Me.txtPoint4.Location = New System.Drawing.Point(308, 312)
        Me.txtPoint4.Name = "txtPoint4"
        Me.txtPoint4.Size = New System.Drawing.Size(28, 19)
        Me.txtPoint4.TabIndex = 41
        Me.txtPoint4.Text = ""
        '
        'btnSizeDetail
        '
        Me.btnSizeDetail.Location = New System.Drawing.Point(346, 310)
        Me.btnSizeDetail.Name = "btnSizeDetail"
        Me.btnSizeDetail.Size = New System.Drawing.Size(94, 23)
        Me.btnSizeDetail.TabIndex = 42
        Me.btnSizeDetail.Text = "詳細設定..."
        Me.btnSizeDetail.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(320, 350)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 25)
        Me.btnSave.TabIndex = 43
        Me.btnSave.Text = "保存..."
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(416, 350)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 25)
        Me.btnClose.TabIndex = 44
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'sfdBatch
        '
        Me.sfdBatch.Filter = "バッチファイル (*.bat)|*.bat|すべてのファイル (*.*)|*.*"
        Me.sfdBatch.Title = "バッチファイルの保存"
        '
        'FclsMakeBatchFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 387)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnSizeDetail)
        Me.Controls.Add(Me.txtPoint4)
        Me.Controls.Add(Me.txtPoint3)
        Me.Controls.Add(Me.txtPoint2)
        Me.Controls.Add(Me.txtPoint1)
        Me.Controls.Add(Me.txtPoint0)
        Me.Controls.Add(Me.txtCaseBig)
        Me.Controls.Add(Me.txtCaseSmall)
        Me.Controls.Add(Me.lblDetail)
        Me.Controls.Add(Me.chkDeleteMargin)
        Me.Controls.Add(Me.chkExif)
        Me.Controls.Add(Me.chkWriteImg)
        Me.Controls.Add(Me.chkWriteCom)
        Me.Controls.Add(Me.btnBgColor)
        Me.Controls.Add(Me.pnlBgColor)
        Me.Controls.Add(Me.lblBgColor)
        Me.Controls.Add(Me.txtDpi)
        Me.Controls.Add(Me.lblDpi)
        Me.Controls.Add(Me.cboMethod)
        Me.Controls.Add(Me.lblMethod)
        Me.Controls.Add(Me.txtRate)
        Me.Controls.Add(Me.txtHeight)
        Me.Controls.Add(Me.lblX)
        Me.Controls.Add(Me.txtWidth)
        Me.Controls.Add(Me.txtSize)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.txtQuality)
        Me.Controls.Add(Me.lblQuality)
        Me.Controls.Add(Me.cboKind)
        Me.Controls.Add(Me.lblKind)
        Me.Controls.Add(Me.txtLName)
        Me.Controls.Add(Me.lblLName)
        Me.Controls.Add(Me.txtFName)
        Me.Controls.Add(Me.lblFName)
        Me.Controls.Add(Me.chkSetting)
        Me.Controls.Add(Me.btnOutDir)
        Me.Controls.Add(Me.txtOutDir)
        Me.Controls.Add(Me.lblOutDir)
        Me.Controls.Add(Me.btnInDir)
        Me.Controls.Add(Me.txtInDir)
        Me.Controls.Add(Me.lblInDir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FclsMakeBatchFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "バッチファイルの作成"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInDir As System.Windows.Forms.Label
    Friend WithEvents txtInDir As System.Windows.Forms.TextBox
    Friend WithEvents btnInDir As System.Windows.Forms.Button
    Friend WithEvents lblOutDir As System.Windows.Forms.Label
    Friend WithEvents txtOutDir As System.Windows.Forms.TextBox
    Friend WithEvents btnOutDir As System.Windows.Forms.Button
    Friend WithEvents chkSetting As System.Windows.Forms.CheckBox
    Friend WithEvents lblFName As System.Windows.Forms.Label
    Friend WithEvents txtFName As System.Windows.Forms.TextBox
    Friend WithEvents lblLName As System.Windows.Forms.Label
    Friend WithEvents txtLName As System.Windows.Forms.TextBox
    Friend WithEvents lblKind As System.Windows.Forms.Label
    Friend WithEvents cboKind As System.Windows.Forms.ComboBox
    Friend WithEvents lblQuality As System.Windows.Forms.Label
    Friend WithEvents txtQuality As System.Windows.Forms.TextBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents txtSize As System.Windows.Forms.TextBox
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblX As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents lblMethod As System.Windows.Forms.Label
    Friend WithEvents cboMethod As System.Windows.Forms.ComboBox
    Friend WithEvents lblDpi As System.Windows.Forms.Label
    Friend WithEvents txtDpi As System.Windows.Forms.TextBox
    Friend WithEvents lblBgColor As System.Windows.Forms.Label
    Friend WithEvents pnlBgColor As System.Windows.Forms.Panel
    Friend WithEvents btnBgColor As System.Windows.Forms.Button
    Friend WithEvents chkWriteCom As System.Windows.Forms.CheckBox
    Friend WithEvents chkWriteImg As System.Windows.Forms.CheckBox
    Friend WithEvents chkExif As System.Windows.Forms.CheckBox
    Friend WithEvents chkDeleteMargin As System.Windows.Forms.CheckBox
    Friend WithEvents lblDetail As System.Windows.Forms.Label
    Friend WithEvents txtCaseSmall As System.Windows.Forms.TextBox
    Friend WithEvents txtCaseBig As System.Windows.Forms.TextBox
    Friend WithEvents txtPoint0 As System.Windows.Forms.TextBox
    Friend WithEvents txtPoint1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPoint2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPoint3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPoint4 As System.Windows.Forms.TextBox
    Friend WithEvents btnSizeDetail As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents fbdDir As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents sfdBatch As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cdlBgColor As System.Windows.Forms.ColorDialog
End Class
