<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FclsReName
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FclsReName))
        Me.btnReName = New System.Windows.Forms.Button
        Me.btnKind = New System.Windows.Forms.GroupBox
        Me.btnLen = New System.Windows.Forms.RadioButton
        Me.btnFile = New System.Windows.Forms.RadioButton
        Me.gpbLen = New System.Windows.Forms.GroupBox
        Me.lblLen = New System.Windows.Forms.Label
        Me.cmbLen = New System.Windows.Forms.ComboBox
        Me.optExtension = New System.Windows.Forms.RadioButton
        Me.optFileName = New System.Windows.Forms.RadioButton
        Me.optLenAll = New System.Windows.Forms.RadioButton
        Me.gpbSet = New System.Windows.Forms.GroupBox
        Me.txtStart = New System.Windows.Forms.TextBox
        Me.lblStart = New System.Windows.Forms.Label
        Me.lblDigits = New System.Windows.Forms.Label
        Me.txtDigits = New System.Windows.Forms.TextBox
        Me.gpbFile = New System.Windows.Forms.GroupBox
        Me.optFile3 = New System.Windows.Forms.RadioButton
        Me.optFile2 = New System.Windows.Forms.RadioButton
        Me.optFile1 = New System.Windows.Forms.RadioButton
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.btnSetup = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnKind.SuspendLayout()
        Me.gpbLen.SuspendLayout()
        Me.gpbSet.SuspendLayout()
        Me.gpbFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnReName
        '
        Me.btnReName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnReName.Location = New System.Drawing.Point(290, 141)
        Me.btnReName.Name = "btnReName"
        Me.btnReName.Size = New System.Drawing.Size(110, 35)
        Me.btnReName.TabIndex = 4
        Me.btnReName.Text = "変換" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（元ファイルを変更）"
        '
        'btnKind
        '
        Me.btnKind.Controls.Add(Me.btnLen)
        Me.btnKind.Controls.Add(Me.btnFile)
        Me.btnKind.Location = New System.Drawing.Point(290, 5)
        Me.btnKind.Name = "btnKind"
        Me.btnKind.Size = New System.Drawing.Size(296, 40)
        Me.btnKind.TabIndex = 2
        Me.btnKind.TabStop = False
        '
        'btnLen
        '
        Me.btnLen.Location = New System.Drawing.Point(152, 12)
        Me.btnLen.Name = "btnLen"
        Me.btnLen.Size = New System.Drawing.Size(104, 24)
        Me.btnLen.TabIndex = 1
        Me.btnLen.Text = "書式変換"
        '
        'btnFile
        '
        Me.btnFile.Checked = True
        Me.btnFile.Location = New System.Drawing.Point(24, 12)
        Me.btnFile.Name = "btnFile"
        Me.btnFile.Size = New System.Drawing.Size(104, 24)
        Me.btnFile.TabIndex = 0
        Me.btnFile.TabStop = True
        Me.btnFile.Text = "ファイル名変換"
        '
        'gpbLen
        '
        Me.gpbLen.Controls.Add(Me.lblLen)
        Me.gpbLen.Controls.Add(Me.cmbLen)
        Me.gpbLen.Controls.Add(Me.optExtension)
        Me.gpbLen.Controls.Add(Me.optFileName)
        Me.gpbLen.Controls.Add(Me.optLenAll)
        Me.gpbLen.Location = New System.Drawing.Point(290, 53)
        Me.gpbLen.Name = "gpbLen"
        Me.gpbLen.Size = New System.Drawing.Size(296, 74)
        Me.gpbLen.TabIndex = 3
        Me.gpbLen.TabStop = False
        Me.gpbLen.Text = "書式変換"
        '
        'lblLen
        '
        Me.lblLen.AutoSize = True
        Me.lblLen.Location = New System.Drawing.Point(127, 44)
        Me.lblLen.Name = "lblLen"
        Me.lblLen.Size = New System.Drawing.Size(38, 12)
        Me.lblLen.TabIndex = 4
        Me.lblLen.Text = "に変換"
        '
        'cmbLen
        '
        Me.cmbLen.Items.AddRange(New Object() {"小文字", "大文字", "半角", "全角", "小文字＋半角", "小文字＋全角", "大文字＋半角", "大文字＋全角"})
        Me.cmbLen.Location = New System.Drawing.Point(23, 40)
        Me.cmbLen.Name = "cmbLen"
        Me.cmbLen.Size = New System.Drawing.Size(104, 20)
        Me.cmbLen.TabIndex = 3
        Me.cmbLen.Text = "小文字"
        '
        'optExtension
        '
        Me.optExtension.AutoSize = True
        Me.optExtension.Location = New System.Drawing.Point(184, 16)
        Me.optExtension.Name = "optExtension"
        Me.optExtension.Size = New System.Drawing.Size(80, 16)
        Me.optExtension.TabIndex = 2
        Me.optExtension.Text = "拡張子のみ"
        '
        'optFileName
        '
        Me.optFileName.AutoSize = True
        Me.optFileName.Location = New System.Drawing.Point(88, 16)
        Me.optFileName.Name = "optFileName"
        Me.optFileName.Size = New System.Drawing.Size(90, 16)
        Me.optFileName.TabIndex = 1
        Me.optFileName.Text = "ファイル名のみ"
        '
        'optLenAll
        '
        Me.optLenAll.AutoSize = True
        Me.optLenAll.Checked = True
        Me.optLenAll.Location = New System.Drawing.Point(24, 16)
        Me.optLenAll.Name = "optLenAll"
        Me.optLenAll.Size = New System.Drawing.Size(52, 16)
        Me.optLenAll.TabIndex = 0
        Me.optLenAll.TabStop = True
        Me.optLenAll.Text = "すべて"
        '
        'gpbSet
        '
        Me.gpbSet.Controls.Add(Me.txtStart)
        Me.gpbSet.Controls.Add(Me.lblStart)
        Me.gpbSet.Controls.Add(Me.lblDigits)
        Me.gpbSet.Controls.Add(Me.txtDigits)
        Me.gpbSet.Location = New System.Drawing.Point(2, 128)
        Me.gpbSet.Name = "gpbSet"
        Me.gpbSet.Size = New System.Drawing.Size(276, 48)
        Me.gpbSet.TabIndex = 1
        Me.gpbSet.TabStop = False
        Me.gpbSet.Text = "連番設定"
        '
        'txtStart
        '
        Me.txtStart.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtStart.Location = New System.Drawing.Point(184, 16)
        Me.txtStart.MaxLength = 4
        Me.txtStart.Name = "txtStart"
        Me.txtStart.Size = New System.Drawing.Size(32, 19)
        Me.txtStart.TabIndex = 3
        Me.txtStart.Text = "9999"
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.Location = New System.Drawing.Point(128, 20)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(53, 12)
        Me.lblStart.TabIndex = 2
        Me.lblStart.Text = "開始番号"
        '
        'lblDigits
        '
        Me.lblDigits.AutoSize = True
        Me.lblDigits.Location = New System.Drawing.Point(20, 20)
        Me.lblDigits.Name = "lblDigits"
        Me.lblDigits.Size = New System.Drawing.Size(53, 12)
        Me.lblDigits.TabIndex = 0
        Me.lblDigits.Text = "連番桁数"
        '
        'txtDigits
        '
        Me.txtDigits.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDigits.Location = New System.Drawing.Point(76, 16)
        Me.txtDigits.MaxLength = 2
        Me.txtDigits.Name = "txtDigits"
        Me.txtDigits.Size = New System.Drawing.Size(20, 19)
        Me.txtDigits.TabIndex = 1
        Me.txtDigits.Text = "99"
        '
        'gpbFile
        '
        Me.gpbFile.Controls.Add(Me.optFile3)
        Me.gpbFile.Controls.Add(Me.optFile2)
        Me.gpbFile.Controls.Add(Me.optFile1)
        Me.gpbFile.Controls.Add(Me.txtName)
        Me.gpbFile.Controls.Add(Me.lblName)
        Me.gpbFile.Location = New System.Drawing.Point(2, 5)
        Me.gpbFile.Name = "gpbFile"
        Me.gpbFile.Size = New System.Drawing.Size(276, 117)
        Me.gpbFile.TabIndex = 0
        Me.gpbFile.TabStop = False
        Me.gpbFile.Text = "ファイル名変更"
        '
        'optFile3
        '
        Me.optFile3.Location = New System.Drawing.Point(16, 86)
        Me.optFile3.Name = "optFile3"
        Me.optFile3.Size = New System.Drawing.Size(140, 16)
        Me.optFile3.TabIndex = 4
        Me.optFile3.Text = "ファイル更新日"
        '
        'optFile2
        '
        Me.optFile2.Location = New System.Drawing.Point(16, 39)
        Me.optFile2.Name = "optFile2"
        Me.optFile2.Size = New System.Drawing.Size(140, 16)
        Me.optFile2.TabIndex = 1
        Me.optFile2.Text = "指定名称＋連番"
        '
        'optFile1
        '
        Me.optFile1.Checked = True
        Me.optFile1.Location = New System.Drawing.Point(16, 16)
        Me.optFile1.Name = "optFile1"
        Me.optFile1.Size = New System.Drawing.Size(140, 16)
        Me.optFile1.TabIndex = 0
        Me.optFile1.TabStop = True
        Me.optFile1.Text = "連番のみ"
        '
        'txtName
        '
        Me.txtName.Enabled = False
        Me.txtName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtName.Location = New System.Drawing.Point(64, 59)
        Me.txtName.MaxLength = 40
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(200, 19)
        Me.txtName.TabIndex = 3
        Me.txtName.Text = "abc"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Enabled = False
        Me.lblName.Location = New System.Drawing.Point(32, 63)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(29, 12)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "名称"
        '
        'btnSetup
        '
        Me.btnSetup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSetup.Location = New System.Drawing.Point(406, 141)
        Me.btnSetup.Name = "btnSetup"
        Me.btnSetup.Size = New System.Drawing.Size(110, 35)
        Me.btnSetup.TabIndex = 5
        Me.btnSetup.Text = "設定" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（サイズ変更時変更）"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(522, 141)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(64, 35)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "閉じる"
        '
        'FclsReName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(589, 180)
        Me.Controls.Add(Me.btnReName)
        Me.Controls.Add(Me.btnKind)
        Me.Controls.Add(Me.gpbLen)
        Me.Controls.Add(Me.gpbSet)
        Me.Controls.Add(Me.gpbFile)
        Me.Controls.Add(Me.btnSetup)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FclsReName"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ファイル名一括変換"
        Me.btnKind.ResumeLayout(False)
        Me.gpbLen.ResumeLayout(False)
        Me.gpbLen.PerformLayout()
        Me.gpbSet.ResumeLayout(False)
        Me.gpbSet.PerformLayout()
        Me.gpbFile.ResumeLayout(False)
        Me.gpbFile.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnReName As System.Windows.Forms.Button
    Friend WithEvents btnKind As System.Windows.Forms.GroupBox
    Friend WithEvents btnLen As System.Windows.Forms.RadioButton
    Friend WithEvents btnFile As System.Windows.Forms.RadioButton
    Friend WithEvents gpbLen As System.Windows.Forms.GroupBox
    Friend WithEvents lblLen As System.Windows.Forms.Label
    Friend WithEvents cmbLen As System.Windows.Forms.ComboBox
    Friend WithEvents optExtension As System.Windows.Forms.RadioButton
    Friend WithEvents optFileName As System.Windows.Forms.RadioButton
    Friend WithEvents optLenAll As System.Windows.Forms.RadioButton
    Friend WithEvents gpbSet As System.Windows.Forms.GroupBox
    Friend WithEvents txtStart As System.Windows.Forms.TextBox
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents lblDigits As System.Windows.Forms.Label
    Friend WithEvents txtDigits As System.Windows.Forms.TextBox
    Friend WithEvents gpbFile As System.Windows.Forms.GroupBox
    Friend WithEvents optFile3 As System.Windows.Forms.RadioButton
    Friend WithEvents optFile2 As System.Windows.Forms.RadioButton
    Friend WithEvents optFile1 As System.Windows.Forms.RadioButton
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnSetup As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
