<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FclsSizeChange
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FclsSizeChange))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.tsslComment = New System.Windows.Forms.ToolStripStatusLabel
        Me.pnlButton = New System.Windows.Forms.Panel
        Me.btnComparison = New System.Windows.Forms.Button
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnPractice = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.pnlSetup = New System.Windows.Forms.Panel
        Me.chkTransparent = New System.Windows.Forms.CheckBox
        Me.btnWriteImg = New System.Windows.Forms.Button
        Me.chkWriteImg = New System.Windows.Forms.CheckBox
        Me.btnDeleteMargin = New System.Windows.Forms.Button
        Me.chkDeleteMargin = New System.Windows.Forms.CheckBox
        Me.chkExif = New System.Windows.Forms.CheckBox
        Me.btnWriteCom = New System.Windows.Forms.Button
        Me.chkWriteCom = New System.Windows.Forms.CheckBox
        Me.lblSubFld = New System.Windows.Forms.Label
        Me.txtSubFld = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optSave1 = New System.Windows.Forms.RadioButton
        Me.optSave0 = New System.Windows.Forms.RadioButton
        Me.lblSaveKind = New System.Windows.Forms.Label
        Me.lblDpi2 = New System.Windows.Forms.Label
        Me.txtDpi = New System.Windows.Forms.TextBox
        Me.lblDpi = New System.Windows.Forms.Label
        Me.pnlSize = New System.Windows.Forms.Panel
        Me.lblHPx = New System.Windows.Forms.Label
        Me.lblHeight = New System.Windows.Forms.Label
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.lblWPx = New System.Windows.Forms.Label
        Me.lblWidth = New System.Windows.Forms.Label
        Me.txtWidth = New System.Windows.Forms.TextBox
        Me.btnSizeDetail = New System.Windows.Forms.Button
        Me.lblPercent = New System.Windows.Forms.Label
        Me.tkbQuality = New System.Windows.Forms.TrackBar
        Me.lblBgColor = New System.Windows.Forms.Label
        Me.cboMethod = New System.Windows.Forms.ComboBox
        Me.lblMethod = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.txtFName = New System.Windows.Forms.TextBox
        Me.lblLName = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.lblSize = New System.Windows.Forms.Label
        Me.lblTName = New System.Windows.Forms.Label
        Me.txtLName = New System.Windows.Forms.TextBox
        Me.lblPx = New System.Windows.Forms.Label
        Me.pnlBgColor = New System.Windows.Forms.Panel
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.lblKind = New System.Windows.Forms.Label
        Me.btnBgColor = New System.Windows.Forms.Button
        Me.txtQuality = New System.Windows.Forms.TextBox
        Me.txtSize = New System.Windows.Forms.TextBox
        Me.lblQuality = New System.Windows.Forms.Label
        Me.cboKind = New System.Windows.Forms.ComboBox
        Me.txtSaveDir = New System.Windows.Forms.TextBox
        Me.btnSaveDir = New System.Windows.Forms.Button
        Me.lblSaveDir = New System.Windows.Forms.Label
        Me.pnlRate = New System.Windows.Forms.Panel
        Me.lblRate = New System.Windows.Forms.Label
        Me.tkbRate = New System.Windows.Forms.TrackBar
        Me.txtRate = New System.Windows.Forms.TextBox
        Me.pnlComp = New System.Windows.Forms.Panel
        Me.lblPage = New System.Windows.Forms.Label
        Me.btnTop = New System.Windows.Forms.Button
        Me.btnEnd = New System.Windows.Forms.Button
        Me.btnDecision2 = New System.Windows.Forms.Button
        Me.btnDecision1 = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.pnlRightText = New System.Windows.Forms.Panel
        Me.lblCompR2 = New System.Windows.Forms.Label
        Me.lblCompR1 = New System.Windows.Forms.Label
        Me.pnlLeftText = New System.Windows.Forms.Panel
        Me.lblCompL2 = New System.Windows.Forms.Label
        Me.lblCompL1 = New System.Windows.Forms.Label
        Me.btnComp2 = New System.Windows.Forms.Button
        Me.btnComp1 = New System.Windows.Forms.Button
        Me.pnlComp2 = New System.Windows.Forms.Panel
        Me.picComp2 = New System.Windows.Forms.PictureBox
        Me.pnlComp1 = New System.Windows.Forms.Panel
        Me.picComp1 = New System.Windows.Forms.PictureBox
        Me.lblView = New System.Windows.Forms.Label
        Me.pnlPreview = New System.Windows.Forms.Panel
        Me.pnlShowSize = New System.Windows.Forms.Panel
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ChkWebp = New System.Windows.Forms.CheckBox
        Me.StatusStrip1.SuspendLayout()
        Me.pnlButton.SuspendLayout()
        Me.pnlSetup.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlSize.SuspendLayout()
        CType(Me.tkbQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRate.SuspendLayout()
        CType(Me.tkbRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlComp.SuspendLayout()
        Me.pnlRightText.SuspendLayout()
        Me.pnlLeftText.SuspendLayout()
        Me.pnlComp2.SuspendLayout()
        CType(Me.picComp2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlComp1.SuspendLayout()
        CType(Me.picComp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPreview.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslComment})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 492)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(938, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsslComment
        '
        Me.tsslComment.Name = "tsslComment"
        Me.tsslComment.Size = New System.Drawing.Size(75, 17)
        Me.tsslComment.Text = "tsslComment"
        '
        'pnlButton
        '
        Me.pnlButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlButton.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlButton.Controls.Add(Me.btnComparison)
        Me.pnlButton.Controls.Add(Me.btnPreview)
        Me.pnlButton.Controls.Add(Me.btnPractice)
        Me.pnlButton.Controls.Add(Me.btnCancel)
        Me.pnlButton.Location = New System.Drawing.Point(840, 4)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(92, 124)
        Me.pnlButton.TabIndex = 3
        '
        'btnComparison
        '
        Me.btnComparison.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnComparison.Location = New System.Drawing.Point(8, 32)
        Me.btnComparison.Name = "btnComparison"
        Me.btnComparison.Size = New System.Drawing.Size(75, 24)
        Me.btnComparison.TabIndex = 1
        Me.btnComparison.Text = "比　較"
        '
        'btnPreview
        '
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPreview.Location = New System.Drawing.Point(8, 5)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(75, 24)
        Me.btnPreview.TabIndex = 0
        Me.btnPreview.Text = "確　認"
        '
        'btnPractice
        '
        Me.btnPractice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPractice.Location = New System.Drawing.Point(8, 59)
        Me.btnPractice.Name = "btnPractice"
        Me.btnPractice.Size = New System.Drawing.Size(75, 24)
        Me.btnPractice.TabIndex = 2
        Me.btnPractice.Text = "実　行"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(8, 86)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "終 了"
        '
        'pnlSetup
        '
        Me.pnlSetup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSetup.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSetup.Controls.Add(Me.ChkWebp)
        Me.pnlSetup.Controls.Add(Me.chkTransparent)
        Me.pnlSetup.Controls.Add(Me.btnWriteImg)
        Me.pnlSetup.Controls.Add(Me.chkWriteImg)
        Me.pnlSetup.Controls.Add(Me.btnDeleteMargin)
        Me.pnlSetup.Controls.Add(Me.chkDeleteMargin)
        Me.pnlSetup.Controls.Add(Me.chkExif)
        Me.pnlSetup.Controls.Add(Me.btnWriteCom)
        Me.pnlSetup.Controls.Add(Me.chkWriteCom)
        Me.pnlSetup.Controls.Add(Me.lblSubFld)
        Me.pnlSetup.Controls.Add(Me.txtSubFld)
        Me.pnlSetup.Controls.Add(Me.Panel1)
        Me.pnlSetup.Controls.Add(Me.lblSaveKind)
        Me.pnlSetup.Controls.Add(Me.lblDpi2)
        Me.pnlSetup.Controls.Add(Me.txtDpi)
        Me.pnlSetup.Controls.Add(Me.lblDpi)
        Me.pnlSetup.Controls.Add(Me.pnlSize)
        Me.pnlSetup.Controls.Add(Me.btnSizeDetail)
        Me.pnlSetup.Controls.Add(Me.lblPercent)
        Me.pnlSetup.Controls.Add(Me.tkbQuality)
        Me.pnlSetup.Controls.Add(Me.lblBgColor)
        Me.pnlSetup.Controls.Add(Me.cboMethod)
        Me.pnlSetup.Controls.Add(Me.lblMethod)
        Me.pnlSetup.Controls.Add(Me.lblType)
        Me.pnlSetup.Controls.Add(Me.txtFName)
        Me.pnlSetup.Controls.Add(Me.lblLName)
        Me.pnlSetup.Controls.Add(Me.lblName)
        Me.pnlSetup.Controls.Add(Me.lblSize)
        Me.pnlSetup.Controls.Add(Me.lblTName)
        Me.pnlSetup.Controls.Add(Me.txtLName)
        Me.pnlSetup.Controls.Add(Me.lblPx)
        Me.pnlSetup.Controls.Add(Me.pnlBgColor)
        Me.pnlSetup.Controls.Add(Me.cboType)
        Me.pnlSetup.Controls.Add(Me.lblKind)
        Me.pnlSetup.Controls.Add(Me.btnBgColor)
        Me.pnlSetup.Controls.Add(Me.txtQuality)
        Me.pnlSetup.Controls.Add(Me.txtSize)
        Me.pnlSetup.Controls.Add(Me.lblQuality)
        Me.pnlSetup.Controls.Add(Me.cboKind)
        Me.pnlSetup.Controls.Add(Me.txtSaveDir)
        Me.pnlSetup.Controls.Add(Me.btnSaveDir)
        Me.pnlSetup.Controls.Add(Me.lblSaveDir)
        Me.pnlSetup.Controls.Add(Me.pnlRate)
        Me.pnlSetup.Location = New System.Drawing.Point(4, 4)
        Me.pnlSetup.Name = "pnlSetup"
        Me.pnlSetup.Size = New System.Drawing.Size(830, 210)
        Me.pnlSetup.TabIndex = 2
        '
        'chkTransparent
        '
        Me.chkTransparent.AutoSize = True
        Me.chkTransparent.Location = New System.Drawing.Point(281, 11)
        Me.chkTransparent.Name = "chkTransparent"
        Me.chkTransparent.Size = New System.Drawing.Size(48, 16)
        Me.chkTransparent.TabIndex = 38
        Me.chkTransparent.Text = "透過"
        Me.chkTransparent.UseVisualStyleBackColor = True
        '
        'btnWriteImg
        '
        Me.btnWriteImg.Location = New System.Drawing.Point(774, 62)
        Me.btnWriteImg.Name = "btnWriteImg"
        Me.btnWriteImg.Size = New System.Drawing.Size(40, 23)
        Me.btnWriteImg.TabIndex = 37
        Me.btnWriteImg.Text = "設定"
        Me.btnWriteImg.UseVisualStyleBackColor = True
        '
        'chkWriteImg
        '
        Me.chkWriteImg.AutoSize = True
        Me.chkWriteImg.Location = New System.Drawing.Point(701, 66)
        Me.chkWriteImg.Name = "chkWriteImg"
        Me.chkWriteImg.Size = New System.Drawing.Size(72, 16)
        Me.chkWriteImg.TabIndex = 36
        Me.chkWriteImg.Text = "画像挿入"
        Me.chkWriteImg.UseVisualStyleBackColor = True
        '
        'btnDeleteMargin
        '
        Me.btnDeleteMargin.Location = New System.Drawing.Point(774, 7)
        Me.btnDeleteMargin.Name = "btnDeleteMargin"
        Me.btnDeleteMargin.Size = New System.Drawing.Size(40, 23)
        Me.btnDeleteMargin.TabIndex = 35
        Me.btnDeleteMargin.Text = "設定"
        Me.btnDeleteMargin.UseVisualStyleBackColor = True
        '
        'chkDeleteMargin
        '
        Me.chkDeleteMargin.AutoSize = True
        Me.chkDeleteMargin.Location = New System.Drawing.Point(701, 11)
        Me.chkDeleteMargin.Name = "chkDeleteMargin"
        Me.chkDeleteMargin.Size = New System.Drawing.Size(72, 16)
        Me.chkDeleteMargin.TabIndex = 34
        Me.chkDeleteMargin.Text = "余白削除"
        Me.chkDeleteMargin.UseVisualStyleBackColor = True
        '
        'chkExif
        '
        Me.chkExif.AutoSize = True
        Me.chkExif.Location = New System.Drawing.Point(459, 66)
        Me.chkExif.Name = "chkExif"
        Me.chkExif.Size = New System.Drawing.Size(105, 16)
        Me.chkExif.TabIndex = 33
        Me.chkExif.Text = "Exif情報のコピー"
        Me.chkExif.UseVisualStyleBackColor = True
        '
        'btnWriteCom
        '
        Me.btnWriteCom.Location = New System.Drawing.Point(646, 62)
        Me.btnWriteCom.Name = "btnWriteCom"
        Me.btnWriteCom.Size = New System.Drawing.Size(40, 23)
        Me.btnWriteCom.TabIndex = 27
        Me.btnWriteCom.Text = "設定"
        Me.btnWriteCom.UseVisualStyleBackColor = True
        '
        'chkWriteCom
        '
        Me.chkWriteCom.AutoSize = True
        Me.chkWriteCom.Location = New System.Drawing.Point(572, 66)
        Me.chkWriteCom.Name = "chkWriteCom"
        Me.chkWriteCom.Size = New System.Drawing.Size(72, 16)
        Me.chkWriteCom.TabIndex = 26
        Me.chkWriteCom.Text = "文字挿入"
        Me.chkWriteCom.UseVisualStyleBackColor = True
        '
        'lblSubFld
        '
        Me.lblSubFld.AutoSize = True
        Me.lblSubFld.Location = New System.Drawing.Point(483, 137)
        Me.lblSubFld.Name = "lblSubFld"
        Me.lblSubFld.Size = New System.Drawing.Size(108, 12)
        Me.lblSubFld.TabIndex = 31
        Me.lblSubFld.Text = "（ブランクは同フォルダ）"
        '
        'txtSubFld
        '
        Me.txtSubFld.Location = New System.Drawing.Point(311, 134)
        Me.txtSubFld.Name = "txtSubFld"
        Me.txtSubFld.Size = New System.Drawing.Size(169, 19)
        Me.txtSubFld.TabIndex = 30
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optSave1)
        Me.Panel1.Controls.Add(Me.optSave0)
        Me.Panel1.Location = New System.Drawing.Point(58, 59)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(141, 30)
        Me.Panel1.TabIndex = 20
        '
        'optSave1
        '
        Me.optSave1.AutoSize = True
        Me.optSave1.Location = New System.Drawing.Point(59, 8)
        Me.optSave1.Name = "optSave1"
        Me.optSave1.Size = New System.Drawing.Size(77, 16)
        Me.optSave1.TabIndex = 1
        Me.optSave1.Text = "サブフォルダ"
        Me.optSave1.UseVisualStyleBackColor = True
        '
        'optSave0
        '
        Me.optSave0.AutoSize = True
        Me.optSave0.Checked = True
        Me.optSave0.Location = New System.Drawing.Point(6, 8)
        Me.optSave0.Name = "optSave0"
        Me.optSave0.Size = New System.Drawing.Size(47, 16)
        Me.optSave0.TabIndex = 0
        Me.optSave0.TabStop = True
        Me.optSave0.Text = "指定"
        Me.optSave0.UseVisualStyleBackColor = True
        '
        'lblSaveKind
        '
        Me.lblSaveKind.AutoSize = True
        Me.lblSaveKind.Location = New System.Drawing.Point(17, 69)
        Me.lblSaveKind.Name = "lblSaveKind"
        Me.lblSaveKind.Size = New System.Drawing.Size(41, 12)
        Me.lblSaveKind.TabIndex = 19
        Me.lblSaveKind.Text = "保存先"
        '
        'lblDpi2
        '
        Me.lblDpi2.AutoSize = True
        Me.lblDpi2.Location = New System.Drawing.Point(678, 38)
        Me.lblDpi2.Name = "lblDpi2"
        Me.lblDpi2.Size = New System.Drawing.Size(20, 12)
        Me.lblDpi2.TabIndex = 18
        Me.lblDpi2.Text = "dpi"
        '
        'txtDpi
        '
        Me.txtDpi.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDpi.Location = New System.Drawing.Point(648, 34)
        Me.txtDpi.MaxLength = 3
        Me.txtDpi.Name = "txtDpi"
        Me.txtDpi.Size = New System.Drawing.Size(28, 19)
        Me.txtDpi.TabIndex = 17
        Me.txtDpi.Text = "72"
        '
        'lblDpi
        '
        Me.lblDpi.AutoSize = True
        Me.lblDpi.Location = New System.Drawing.Point(602, 37)
        Me.lblDpi.Name = "lblDpi"
        Me.lblDpi.Size = New System.Drawing.Size(41, 12)
        Me.lblDpi.TabIndex = 16
        Me.lblDpi.Text = "解像度"
        '
        'pnlSize
        '
        Me.pnlSize.Controls.Add(Me.lblHPx)
        Me.pnlSize.Controls.Add(Me.lblHeight)
        Me.pnlSize.Controls.Add(Me.txtHeight)
        Me.pnlSize.Controls.Add(Me.lblWPx)
        Me.pnlSize.Controls.Add(Me.lblWidth)
        Me.pnlSize.Controls.Add(Me.txtWidth)
        Me.pnlSize.Location = New System.Drawing.Point(480, 159)
        Me.pnlSize.Name = "pnlSize"
        Me.pnlSize.Size = New System.Drawing.Size(164, 28)
        Me.pnlSize.TabIndex = 8
        '
        'lblHPx
        '
        Me.lblHPx.AutoSize = True
        Me.lblHPx.Location = New System.Drawing.Point(144, 11)
        Me.lblHPx.Name = "lblHPx"
        Me.lblHPx.Size = New System.Drawing.Size(17, 12)
        Me.lblHPx.TabIndex = 5
        Me.lblHPx.Text = "px"
        '
        'lblHeight
        '
        Me.lblHeight.AutoSize = True
        Me.lblHeight.Location = New System.Drawing.Point(80, 8)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(25, 12)
        Me.lblHeight.TabIndex = 3
        Me.lblHeight.Text = "高さ"
        '
        'txtHeight
        '
        Me.txtHeight.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtHeight.Location = New System.Drawing.Point(108, 4)
        Me.txtHeight.MaxLength = 5
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(35, 19)
        Me.txtHeight.TabIndex = 4
        Me.txtHeight.Text = "10000"
        '
        'lblWPx
        '
        Me.lblWPx.AutoSize = True
        Me.lblWPx.Location = New System.Drawing.Point(60, 11)
        Me.lblWPx.Name = "lblWPx"
        Me.lblWPx.Size = New System.Drawing.Size(17, 12)
        Me.lblWPx.TabIndex = 2
        Me.lblWPx.Text = "px"
        '
        'lblWidth
        '
        Me.lblWidth.AutoSize = True
        Me.lblWidth.Location = New System.Drawing.Point(4, 8)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(17, 12)
        Me.lblWidth.TabIndex = 0
        Me.lblWidth.Text = "幅"
        '
        'txtWidth
        '
        Me.txtWidth.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtWidth.Location = New System.Drawing.Point(24, 4)
        Me.txtWidth.MaxLength = 5
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(35, 19)
        Me.txtWidth.TabIndex = 1
        Me.txtWidth.Text = "10000"
        '
        'btnSizeDetail
        '
        Me.btnSizeDetail.Location = New System.Drawing.Point(420, 7)
        Me.btnSizeDetail.Name = "btnSizeDetail"
        Me.btnSizeDetail.Size = New System.Drawing.Size(64, 23)
        Me.btnSizeDetail.TabIndex = 9
        Me.btnSizeDetail.Text = "詳細設定"
        '
        'lblPercent
        '
        Me.lblPercent.AutoSize = True
        Me.lblPercent.Location = New System.Drawing.Point(396, 40)
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.Size = New System.Drawing.Size(11, 12)
        Me.lblPercent.TabIndex = 14
        Me.lblPercent.Text = "%"
        '
        'tkbQuality
        '
        Me.tkbQuality.AutoSize = False
        Me.tkbQuality.Location = New System.Drawing.Point(404, 32)
        Me.tkbQuality.Maximum = 100
        Me.tkbQuality.Minimum = 10
        Me.tkbQuality.Name = "tkbQuality"
        Me.tkbQuality.Size = New System.Drawing.Size(195, 24)
        Me.tkbQuality.TabIndex = 15
        Me.tkbQuality.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tkbQuality.Value = 90
        '
        'lblBgColor
        '
        Me.lblBgColor.AutoSize = True
        Me.lblBgColor.Location = New System.Drawing.Point(185, 12)
        Me.lblBgColor.Name = "lblBgColor"
        Me.lblBgColor.Size = New System.Drawing.Size(41, 12)
        Me.lblBgColor.TabIndex = 2
        Me.lblBgColor.Text = "背景色"
        '
        'cboMethod
        '
        Me.cboMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMethod.DropDownWidth = 400
        Me.cboMethod.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cboMethod.ItemHeight = 12
        Me.cboMethod.Items.AddRange(New Object() {"既定                    Default              既定の補間モード", "低品質                  Low                  低品質補間", "高品質                  High                 高品質補間", "ニアレストネイバー      NearestNeighbor      最近傍補間", "バイリニア              Bilinear             双一次補間", "バイキュービック        Bicubic              双三次補間", "バイリニア(高)          HighQualityBilinear  高品質双一次補間", "バイキュービック(高)    HighQualityBicubic   高品質双三次補間", "バイキュービック(特殊)  HighQualityBicubic   高品質双三次補間"})
        Me.cboMethod.Location = New System.Drawing.Point(64, 36)
        Me.cboMethod.MaxDropDownItems = 9
        Me.cboMethod.Name = "cboMethod"
        Me.cboMethod.Size = New System.Drawing.Size(160, 20)
        Me.cboMethod.TabIndex = 10
        '
        'lblMethod
        '
        Me.lblMethod.AutoSize = True
        Me.lblMethod.Location = New System.Drawing.Point(5, 40)
        Me.lblMethod.Name = "lblMethod"
        Me.lblMethod.Size = New System.Drawing.Size(53, 12)
        Me.lblMethod.TabIndex = 9
        Me.lblMethod.Text = "補間方法"
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(5, 12)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(53, 12)
        Me.lblType.TabIndex = 0
        Me.lblType.Text = "変換方法"
        '
        'txtFName
        '
        Me.txtFName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFName.Location = New System.Drawing.Point(311, 64)
        Me.txtFName.Name = "txtFName"
        Me.txtFName.Size = New System.Drawing.Size(44, 19)
        Me.txtFName.TabIndex = 23
        '
        'lblLName
        '
        Me.lblLName.AutoSize = True
        Me.lblLName.Location = New System.Drawing.Point(361, 69)
        Me.lblLName.Name = "lblLName"
        Me.lblLName.Size = New System.Drawing.Size(41, 12)
        Me.lblLName.TabIndex = 24
        Me.lblLName.Text = "接尾語"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(217, 69)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(51, 12)
        Me.lblName.TabIndex = 21
        Me.lblName.Text = "ファイル名"
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(328, 12)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(34, 12)
        Me.lblSize.TabIndex = 5
        Me.lblSize.Text = "サイズ"
        '
        'lblTName
        '
        Me.lblTName.AutoSize = True
        Me.lblTName.Location = New System.Drawing.Point(271, 69)
        Me.lblTName.Name = "lblTName"
        Me.lblTName.Size = New System.Drawing.Size(41, 12)
        Me.lblTName.TabIndex = 22
        Me.lblTName.Text = "接頭語"
        '
        'txtLName
        '
        Me.txtLName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtLName.Location = New System.Drawing.Point(402, 64)
        Me.txtLName.Name = "txtLName"
        Me.txtLName.Size = New System.Drawing.Size(44, 19)
        Me.txtLName.TabIndex = 25
        '
        'lblPx
        '
        Me.lblPx.AutoSize = True
        Me.lblPx.Location = New System.Drawing.Point(404, 16)
        Me.lblPx.Name = "lblPx"
        Me.lblPx.Size = New System.Drawing.Size(17, 12)
        Me.lblPx.TabIndex = 7
        Me.lblPx.Text = "px"
        '
        'pnlBgColor
        '
        Me.pnlBgColor.BackColor = System.Drawing.Color.White
        Me.pnlBgColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlBgColor.Location = New System.Drawing.Point(231, 8)
        Me.pnlBgColor.Name = "pnlBgColor"
        Me.pnlBgColor.Size = New System.Drawing.Size(25, 20)
        Me.pnlBgColor.TabIndex = 3
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.ItemHeight = 12
        Me.cboType.Items.AddRange(New Object() {"長辺を合わせる", "横幅を合わせる", "縦幅を合わせる", "正方形に統一", "縦横サイズ指定", "短辺を合わせる", "縮小率を指定する", "サイズを変更しない"})
        Me.cboType.Location = New System.Drawing.Point(64, 8)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(115, 20)
        Me.cboType.TabIndex = 1
        '
        'lblKind
        '
        Me.lblKind.AutoSize = True
        Me.lblKind.Location = New System.Drawing.Point(239, 40)
        Me.lblKind.Name = "lblKind"
        Me.lblKind.Size = New System.Drawing.Size(29, 12)
        Me.lblKind.TabIndex = 11
        Me.lblKind.Text = "種類"
        '
        'btnBgColor
        '
        Me.btnBgColor.BackgroundImage = CType(resources.GetObject("btnBgColor.BackgroundImage"), System.Drawing.Image)
        Me.btnBgColor.Location = New System.Drawing.Point(257, 8)
        Me.btnBgColor.Name = "btnBgColor"
        Me.btnBgColor.Size = New System.Drawing.Size(18, 18)
        Me.btnBgColor.TabIndex = 4
        '
        'txtQuality
        '
        Me.txtQuality.BackColor = System.Drawing.SystemColors.Control
        Me.txtQuality.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQuality.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtQuality.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtQuality.Location = New System.Drawing.Point(371, 38)
        Me.txtQuality.MaxLength = 3
        Me.txtQuality.Name = "txtQuality"
        Me.txtQuality.Size = New System.Drawing.Size(20, 13)
        Me.txtQuality.TabIndex = 13
        Me.txtQuality.TabStop = False
        Me.txtQuality.Text = "99"
        Me.txtQuality.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize
        '
        Me.txtSize.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSize.Location = New System.Drawing.Point(368, 8)
        Me.txtSize.MaxLength = 5
        Me.txtSize.Name = "txtSize"
        Me.txtSize.Size = New System.Drawing.Size(35, 19)
        Me.txtSize.TabIndex = 6
        Me.txtSize.Text = "100000"
        '
        'lblQuality
        '
        Me.lblQuality.AutoSize = True
        Me.lblQuality.Location = New System.Drawing.Point(340, 40)
        Me.lblQuality.Name = "lblQuality"
        Me.lblQuality.Size = New System.Drawing.Size(29, 12)
        Me.lblQuality.TabIndex = 12
        Me.lblQuality.Text = "画質"
        '
        'cboKind
        '
        Me.cboKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKind.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboKind.ItemHeight = 12
        Me.cboKind.Items.AddRange(New Object() {"BMP", "JPEG", "GIF", "PNG", "TIFF"})
        Me.cboKind.Location = New System.Drawing.Point(272, 36)
        Me.cboKind.Name = "cboKind"
        Me.cboKind.Size = New System.Drawing.Size(56, 20)
        Me.cboKind.TabIndex = 12
        '
        'txtSaveDir
        '
        Me.txtSaveDir.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSaveDir.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSaveDir.Location = New System.Drawing.Point(87, 91)
        Me.txtSaveDir.Name = "txtSaveDir"
        Me.txtSaveDir.Size = New System.Drawing.Size(681, 19)
        Me.txtSaveDir.TabIndex = 29
        '
        'btnSaveDir
        '
        Me.btnSaveDir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveDir.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDir.Location = New System.Drawing.Point(774, 89)
        Me.btnSaveDir.Name = "btnSaveDir"
        Me.btnSaveDir.Size = New System.Drawing.Size(40, 23)
        Me.btnSaveDir.TabIndex = 32
        Me.btnSaveDir.Text = "参照"
        '
        'lblSaveDir
        '
        Me.lblSaveDir.Location = New System.Drawing.Point(17, 137)
        Me.lblSaveDir.Name = "lblSaveDir"
        Me.lblSaveDir.Size = New System.Drawing.Size(292, 12)
        Me.lblSaveDir.TabIndex = 28
        Me.lblSaveDir.Text = "元画像フォルダの配下にサブフォルダを作成 -> サブフォルダ名"
        '
        'pnlRate
        '
        Me.pnlRate.Controls.Add(Me.lblRate)
        Me.pnlRate.Controls.Add(Me.tkbRate)
        Me.pnlRate.Controls.Add(Me.txtRate)
        Me.pnlRate.Location = New System.Drawing.Point(210, 159)
        Me.pnlRate.Name = "pnlRate"
        Me.pnlRate.Size = New System.Drawing.Size(251, 32)
        Me.pnlRate.TabIndex = 6
        '
        'lblRate
        '
        Me.lblRate.AutoSize = True
        Me.lblRate.Location = New System.Drawing.Point(26, 10)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(11, 12)
        Me.lblRate.TabIndex = 17
        Me.lblRate.Text = "%"
        '
        'tkbRate
        '
        Me.tkbRate.AutoSize = False
        Me.tkbRate.Location = New System.Drawing.Point(38, 4)
        Me.tkbRate.Maximum = 100
        Me.tkbRate.Minimum = 10
        Me.tkbRate.Name = "tkbRate"
        Me.tkbRate.Size = New System.Drawing.Size(195, 24)
        Me.tkbRate.TabIndex = 18
        Me.tkbRate.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tkbRate.Value = 100
        '
        'txtRate
        '
        Me.txtRate.BackColor = System.Drawing.SystemColors.Control
        Me.txtRate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRate.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRate.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtRate.Location = New System.Drawing.Point(4, 8)
        Me.txtRate.MaxLength = 3
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(20, 13)
        Me.txtRate.TabIndex = 16
        Me.txtRate.TabStop = False
        Me.txtRate.Text = "100"
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlComp
        '
        Me.pnlComp.Controls.Add(Me.lblPage)
        Me.pnlComp.Controls.Add(Me.btnTop)
        Me.pnlComp.Controls.Add(Me.btnEnd)
        Me.pnlComp.Controls.Add(Me.btnDecision2)
        Me.pnlComp.Controls.Add(Me.btnDecision1)
        Me.pnlComp.Controls.Add(Me.btnNext)
        Me.pnlComp.Controls.Add(Me.btnPrevious)
        Me.pnlComp.Controls.Add(Me.pnlRightText)
        Me.pnlComp.Controls.Add(Me.pnlLeftText)
        Me.pnlComp.Controls.Add(Me.btnComp2)
        Me.pnlComp.Controls.Add(Me.btnComp1)
        Me.pnlComp.Controls.Add(Me.pnlComp2)
        Me.pnlComp.Controls.Add(Me.pnlComp1)
        Me.pnlComp.Controls.Add(Me.lblView)
        Me.pnlComp.Location = New System.Drawing.Point(4, 340)
        Me.pnlComp.Name = "pnlComp"
        Me.pnlComp.Size = New System.Drawing.Size(928, 146)
        Me.pnlComp.TabIndex = 5
        Me.pnlComp.Visible = False
        '
        'lblPage
        '
        Me.lblPage.Location = New System.Drawing.Point(7, 5)
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Size = New System.Drawing.Size(132, 12)
        Me.lblPage.TabIndex = 0
        Me.lblPage.Text = "99 / 99"
        '
        'btnTop
        '
        Me.btnTop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTop.Enabled = False
        Me.btnTop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTop.Location = New System.Drawing.Point(825, 0)
        Me.btnTop.Name = "btnTop"
        Me.btnTop.Size = New System.Drawing.Size(26, 20)
        Me.btnTop.TabIndex = 2
        Me.btnTop.Text = "|<"
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnd.Location = New System.Drawing.Point(902, 0)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(24, 20)
        Me.btnEnd.TabIndex = 5
        Me.btnEnd.Text = ">|"
        '
        'btnDecision2
        '
        Me.btnDecision2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDecision2.Location = New System.Drawing.Point(349, 20)
        Me.btnDecision2.Name = "btnDecision2"
        Me.btnDecision2.Size = New System.Drawing.Size(48, 20)
        Me.btnDecision2.TabIndex = 9
        Me.btnDecision2.Text = "反 映"
        '
        'btnDecision1
        '
        Me.btnDecision1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDecision1.Location = New System.Drawing.Point(0, 20)
        Me.btnDecision1.Name = "btnDecision1"
        Me.btnDecision1.Size = New System.Drawing.Size(48, 20)
        Me.btnDecision1.TabIndex = 6
        Me.btnDecision1.Text = "反 映"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(877, 0)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(24, 20)
        Me.btnNext.TabIndex = 4
        Me.btnNext.Text = ">"
        '
        'btnPrevious
        '
        Me.btnPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrevious.Enabled = False
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrevious.Location = New System.Drawing.Point(852, 0)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(24, 20)
        Me.btnPrevious.TabIndex = 3
        Me.btnPrevious.Text = "<"
        '
        'pnlRightText
        '
        Me.pnlRightText.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRightText.Controls.Add(Me.lblCompR2)
        Me.pnlRightText.Controls.Add(Me.lblCompR1)
        Me.pnlRightText.Location = New System.Drawing.Point(402, 20)
        Me.pnlRightText.Name = "pnlRightText"
        Me.pnlRightText.Size = New System.Drawing.Size(292, 40)
        Me.pnlRightText.TabIndex = 11
        '
        'lblCompR2
        '
        Me.lblCompR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompR2.Location = New System.Drawing.Point(4, 20)
        Me.lblCompR2.Name = "lblCompR2"
        Me.lblCompR2.Size = New System.Drawing.Size(276, 12)
        Me.lblCompR2.TabIndex = 1
        Me.lblCompR2.Text = "Label2"
        '
        'lblCompR1
        '
        Me.lblCompR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompR1.Location = New System.Drawing.Point(4, 4)
        Me.lblCompR1.Name = "lblCompR1"
        Me.lblCompR1.Size = New System.Drawing.Size(276, 12)
        Me.lblCompR1.TabIndex = 0
        Me.lblCompR1.Text = "Label1"
        '
        'pnlLeftText
        '
        Me.pnlLeftText.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlLeftText.Controls.Add(Me.lblCompL2)
        Me.pnlLeftText.Controls.Add(Me.lblCompL1)
        Me.pnlLeftText.Location = New System.Drawing.Point(54, 20)
        Me.pnlLeftText.Name = "pnlLeftText"
        Me.pnlLeftText.Size = New System.Drawing.Size(292, 40)
        Me.pnlLeftText.TabIndex = 8
        '
        'lblCompL2
        '
        Me.lblCompL2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompL2.Location = New System.Drawing.Point(4, 20)
        Me.lblCompL2.Name = "lblCompL2"
        Me.lblCompL2.Size = New System.Drawing.Size(276, 12)
        Me.lblCompL2.TabIndex = 1
        Me.lblCompL2.Text = "Label2"
        '
        'lblCompL1
        '
        Me.lblCompL1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompL1.Location = New System.Drawing.Point(4, 4)
        Me.lblCompL1.Name = "lblCompL1"
        Me.lblCompL1.Size = New System.Drawing.Size(276, 12)
        Me.lblCompL1.TabIndex = 0
        Me.lblCompL1.Text = "Label1"
        '
        'btnComp2
        '
        Me.btnComp2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnComp2.Location = New System.Drawing.Point(349, 41)
        Me.btnComp2.Name = "btnComp2"
        Me.btnComp2.Size = New System.Drawing.Size(48, 20)
        Me.btnComp2.TabIndex = 10
        Me.btnComp2.Text = "表 示"
        '
        'btnComp1
        '
        Me.btnComp1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnComp1.Location = New System.Drawing.Point(0, 41)
        Me.btnComp1.Name = "btnComp1"
        Me.btnComp1.Size = New System.Drawing.Size(48, 20)
        Me.btnComp1.TabIndex = 7
        Me.btnComp1.Text = "表 示"
        '
        'pnlComp2
        '
        Me.pnlComp2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlComp2.AutoScroll = True
        Me.pnlComp2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlComp2.Controls.Add(Me.picComp2)
        Me.pnlComp2.Location = New System.Drawing.Point(349, 64)
        Me.pnlComp2.Name = "pnlComp2"
        Me.pnlComp2.Size = New System.Drawing.Size(346, 82)
        Me.pnlComp2.TabIndex = 13
        '
        'picComp2
        '
        Me.picComp2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picComp2.Location = New System.Drawing.Point(4, 4)
        Me.picComp2.Name = "picComp2"
        Me.picComp2.Size = New System.Drawing.Size(40, 40)
        Me.picComp2.TabIndex = 1
        Me.picComp2.TabStop = False
        '
        'pnlComp1
        '
        Me.pnlComp1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlComp1.AutoScroll = True
        Me.pnlComp1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlComp1.Controls.Add(Me.picComp1)
        Me.pnlComp1.Location = New System.Drawing.Point(0, 64)
        Me.pnlComp1.Name = "pnlComp1"
        Me.pnlComp1.Size = New System.Drawing.Size(346, 82)
        Me.pnlComp1.TabIndex = 12
        '
        'picComp1
        '
        Me.picComp1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picComp1.Location = New System.Drawing.Point(4, 4)
        Me.picComp1.Name = "picComp1"
        Me.picComp1.Size = New System.Drawing.Size(40, 40)
        Me.picComp1.TabIndex = 0
        Me.picComp1.TabStop = False
        '
        'lblView
        '
        Me.lblView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblView.AutoSize = True
        Me.lblView.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblView.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblView.Location = New System.Drawing.Point(766, 5)
        Me.lblView.Name = "lblView"
        Me.lblView.Size = New System.Drawing.Size(53, 12)
        Me.lblView.TabIndex = 1
        Me.lblView.Text = "画像切替"
        '
        'pnlPreview
        '
        Me.pnlPreview.AutoScroll = True
        Me.pnlPreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPreview.Controls.Add(Me.pnlShowSize)
        Me.pnlPreview.Location = New System.Drawing.Point(4, 220)
        Me.pnlPreview.Name = "pnlPreview"
        Me.pnlPreview.Size = New System.Drawing.Size(928, 116)
        Me.pnlPreview.TabIndex = 4
        Me.pnlPreview.Visible = False
        '
        'pnlShowSize
        '
        Me.pnlShowSize.Location = New System.Drawing.Point(4, 4)
        Me.pnlShowSize.Name = "pnlShowSize"
        Me.pnlShowSize.Size = New System.Drawing.Size(40, 40)
        Me.pnlShowSize.TabIndex = 2
        '
        'Timer1
        '
        '
        'ChkWebp
        '
        Me.ChkWebp.AutoSize = True
        Me.ChkWebp.Location = New System.Drawing.Point(701, 38)
        Me.ChkWebp.Name = "ChkWebp"
        Me.ChkWebp.Size = New System.Drawing.Size(102, 16)
        Me.ChkWebp.TabIndex = 39
        Me.ChkWebp.Text = "webpも作成する"
        Me.ChkWebp.UseVisualStyleBackColor = True
        '
        'FclsSizeChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(938, 514)
        Me.Controls.Add(Me.pnlComp)
        Me.Controls.Add(Me.pnlPreview)
        Me.Controls.Add(Me.pnlButton)
        Me.Controls.Add(Me.pnlSetup)
        Me.Controls.Add(Me.StatusStrip1)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FclsSizeChange"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fclsSizeChange"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlButton.ResumeLayout(False)
        Me.pnlSetup.ResumeLayout(False)
        Me.pnlSetup.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlSize.ResumeLayout(False)
        Me.pnlSize.PerformLayout()
        CType(Me.tkbQuality, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRate.ResumeLayout(False)
        Me.pnlRate.PerformLayout()
        CType(Me.tkbRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlComp.ResumeLayout(False)
        Me.pnlComp.PerformLayout()
        Me.pnlRightText.ResumeLayout(False)
        Me.pnlLeftText.ResumeLayout(False)
        Me.pnlComp2.ResumeLayout(False)
        CType(Me.picComp2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlComp1.ResumeLayout(False)
        CType(Me.picComp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPreview.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslComment As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents btnComparison As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnPractice As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlSetup As System.Windows.Forms.Panel
    Friend WithEvents chkExif As System.Windows.Forms.CheckBox
    Friend WithEvents btnWriteCom As System.Windows.Forms.Button
    Friend WithEvents chkWriteCom As System.Windows.Forms.CheckBox
    Friend WithEvents lblSubFld As System.Windows.Forms.Label
    Friend WithEvents txtSubFld As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optSave1 As System.Windows.Forms.RadioButton
    Friend WithEvents optSave0 As System.Windows.Forms.RadioButton
    Friend WithEvents lblSaveKind As System.Windows.Forms.Label
    Friend WithEvents lblDpi2 As System.Windows.Forms.Label
    Friend WithEvents txtDpi As System.Windows.Forms.TextBox
    Friend WithEvents lblDpi As System.Windows.Forms.Label
    Friend WithEvents pnlSize As System.Windows.Forms.Panel
    Friend WithEvents lblHPx As System.Windows.Forms.Label
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblWPx As System.Windows.Forms.Label
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents btnSizeDetail As System.Windows.Forms.Button
    Friend WithEvents lblPercent As System.Windows.Forms.Label
    Friend WithEvents tkbQuality As System.Windows.Forms.TrackBar
    Friend WithEvents lblBgColor As System.Windows.Forms.Label
    Friend WithEvents cboMethod As System.Windows.Forms.ComboBox
    Friend WithEvents lblMethod As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents txtFName As System.Windows.Forms.TextBox
    Friend WithEvents lblLName As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents lblTName As System.Windows.Forms.Label
    Friend WithEvents txtLName As System.Windows.Forms.TextBox
    Friend WithEvents lblPx As System.Windows.Forms.Label
    Friend WithEvents pnlBgColor As System.Windows.Forms.Panel
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblKind As System.Windows.Forms.Label
    Friend WithEvents btnBgColor As System.Windows.Forms.Button
    Friend WithEvents txtQuality As System.Windows.Forms.TextBox
    Friend WithEvents txtSize As System.Windows.Forms.TextBox
    Friend WithEvents lblQuality As System.Windows.Forms.Label
    Friend WithEvents cboKind As System.Windows.Forms.ComboBox
    Friend WithEvents txtSaveDir As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveDir As System.Windows.Forms.Button
    Friend WithEvents lblSaveDir As System.Windows.Forms.Label
    Friend WithEvents pnlComp As System.Windows.Forms.Panel
    Friend WithEvents lblPage As System.Windows.Forms.Label
    Friend WithEvents btnTop As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents btnDecision2 As System.Windows.Forms.Button
    Friend WithEvents btnDecision1 As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents pnlRightText As System.Windows.Forms.Panel
    Friend WithEvents lblCompR2 As System.Windows.Forms.Label
    Friend WithEvents lblCompR1 As System.Windows.Forms.Label
    Friend WithEvents pnlLeftText As System.Windows.Forms.Panel
    Friend WithEvents lblCompL2 As System.Windows.Forms.Label
    Friend WithEvents lblCompL1 As System.Windows.Forms.Label
    Friend WithEvents btnComp2 As System.Windows.Forms.Button
    Friend WithEvents btnComp1 As System.Windows.Forms.Button
    Friend WithEvents pnlComp2 As System.Windows.Forms.Panel
    Friend WithEvents picComp2 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlComp1 As System.Windows.Forms.Panel
    Friend WithEvents picComp1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblView As System.Windows.Forms.Label
    Friend WithEvents pnlPreview As System.Windows.Forms.Panel
    Friend WithEvents pnlShowSize As System.Windows.Forms.Panel
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnDeleteMargin As System.Windows.Forms.Button
    Friend WithEvents chkDeleteMargin As System.Windows.Forms.CheckBox
    Friend WithEvents pnlRate As System.Windows.Forms.Panel
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents tkbRate As System.Windows.Forms.TrackBar
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents btnWriteImg As System.Windows.Forms.Button
    Friend WithEvents chkWriteImg As System.Windows.Forms.CheckBox
    Friend WithEvents chkTransparent As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ChkWebp As System.Windows.Forms.CheckBox
End Class
