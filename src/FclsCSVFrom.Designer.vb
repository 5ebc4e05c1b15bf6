Imports System.ComponentModel

Partial Class FclsCSVFrom
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FclsCSVFrom))
        Me.btnDeleteMargin = New System.Windows.Forms.Button()
        Me.chkDeleteMargin = New System.Windows.Forms.CheckBox()
        Me.chkExif = New System.Windows.Forms.CheckBox()
        Me.lblSubFld = New System.Windows.Forms.Label()
        Me.txtSubFld = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optSave1 = New System.Windows.Forms.RadioButton()
        Me.optSave0 = New System.Windows.Forms.RadioButton()
        Me.lblSaveKind = New System.Windows.Forms.Label()
        Me.lblDpi2 = New System.Windows.Forms.Label()
        Me.txtDpi = New System.Windows.Forms.TextBox()
        Me.lblDpi = New System.Windows.Forms.Label()
        Me.pnlSize = New System.Windows.Forms.Panel()
        Me.lblHPx = New System.Windows.Forms.Label()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.txtHeight = New System.Windows.Forms.TextBox()
        Me.lblWPx = New System.Windows.Forms.Label()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.txtWidth = New System.Windows.Forms.TextBox()
        Me.btnSizeDetail = New System.Windows.Forms.Button()
        Me.lblPercent = New System.Windows.Forms.Label()
        Me.tkbQuality = New System.Windows.Forms.TrackBar()
        Me.lblBgColor = New System.Windows.Forms.Label()
        Me.cboMethod = New System.Windows.Forms.ComboBox()
        Me.lblMethod = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.txtFName = New System.Windows.Forms.TextBox()
        Me.lblLName = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblSize = New System.Windows.Forms.Label()
        Me.lblTName = New System.Windows.Forms.Label()
        Me.txtLName = New System.Windows.Forms.TextBox()
        Me.lblPx = New System.Windows.Forms.Label()
        Me.pnlBgColor = New System.Windows.Forms.Panel()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.lblKind = New System.Windows.Forms.Label()
        Me.btnBgColor = New System.Windows.Forms.Button()
        Me.txtQuality = New System.Windows.Forms.TextBox()
        Me.txtSize = New System.Windows.Forms.TextBox()
        Me.lblQuality = New System.Windows.Forms.Label()
        Me.cboKind = New System.Windows.Forms.ComboBox()
        Me.txtSaveDir = New System.Windows.Forms.TextBox()
        Me.btnSaveDir = New System.Windows.Forms.Button()
        Me.lblSaveDir = New System.Windows.Forms.Label()
        Me.pnlRate = New System.Windows.Forms.Panel()
        Me.lblRate = New System.Windows.Forms.Label()
        Me.tkbRate = New System.Windows.Forms.TrackBar()
        Me.txtRate = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsslComment = New System.Windows.Forms.ToolStripStatusLabel()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblLineBreak = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLineBreak = New System.Windows.Forms.TextBox()
        Me.lblAntiAlias = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.optAntiAliasOff = New System.Windows.Forms.RadioButton()
        Me.optAntiAliasOn = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtShadowY = New System.Windows.Forms.TextBox()
        Me.txtShadowX = New System.Windows.Forms.TextBox()
        Me.txtShadow = New System.Windows.Forms.TextBox()
        Me.tkbShadow = New System.Windows.Forms.TrackBar()
        Me.lblShadow = New System.Windows.Forms.Label()
        Me.pnlShadow = New System.Windows.Forms.Panel()
        Me.btnShadow = New System.Windows.Forms.Button()
        Me.chkShadow = New System.Windows.Forms.CheckBox()
        Me.lblComSpace = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtComAlpha = New System.Windows.Forms.TextBox()
        Me.tkbComAlpha = New System.Windows.Forms.TrackBar()
        Me.txtComSpace2 = New System.Windows.Forms.TextBox()
        Me.txtComSpace1 = New System.Windows.Forms.TextBox()
        Me.lblAlpha = New System.Windows.Forms.Label()
        Me.pnlColor = New System.Windows.Forms.Panel()
        Me.btnColor = New System.Windows.Forms.Button()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.lblComIti = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.optComXKind3 = New System.Windows.Forms.RadioButton()
        Me.lblComXKind = New System.Windows.Forms.Label()
        Me.optComXKind2 = New System.Windows.Forms.RadioButton()
        Me.optComXKind1 = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.optComYKind3 = New System.Windows.Forms.RadioButton()
        Me.lblComYKind = New System.Windows.Forms.Label()
        Me.optComYKind2 = New System.Windows.Forms.RadioButton()
        Me.optComYKind1 = New System.Windows.Forms.RadioButton()
        Me.btnFontDialog = New System.Windows.Forms.Button()
        Me.lblFont = New System.Windows.Forms.Label()
        Me.txtFontInfo = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblImgSpace = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtImgSpace2 = New System.Windows.Forms.TextBox()
        Me.txtImgSpace1 = New System.Windows.Forms.TextBox()
        Me.lblImgIti = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.optImgXKind3 = New System.Windows.Forms.RadioButton()
        Me.lblImgXKind = New System.Windows.Forms.Label()
        Me.optImgXKind2 = New System.Windows.Forms.RadioButton()
        Me.optImgXKind1 = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.optImgYKind3 = New System.Windows.Forms.RadioButton()
        Me.lblImgYKind = New System.Windows.Forms.Label()
        Me.optImgYKind2 = New System.Windows.Forms.RadioButton()
        Me.optImgYKind1 = New System.Windows.Forms.RadioButton()
        Me.lblImgAlpha = New System.Windows.Forms.Label()
        Me.lblAlpha2 = New System.Windows.Forms.Label()
        Me.tkbImgAlpha = New System.Windows.Forms.TrackBar()
        Me.txtImgAlpha = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnImgDir = New System.Windows.Forms.Button()
        Me.txtImgPth = New System.Windows.Forms.TextBox()
        Me.btnPractice = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.pnlSize.SuspendLayout()
        CType(Me.tkbQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRate.SuspendLayout()
        CType(Me.tkbRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.tkbShadow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbComAlpha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.tkbImgAlpha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDeleteMargin
        '
        Me.btnDeleteMargin.Location = New System.Drawing.Point(647, 73)
        Me.btnDeleteMargin.Name = "btnDeleteMargin"
        Me.btnDeleteMargin.Size = New System.Drawing.Size(40, 23)
        Me.btnDeleteMargin.TabIndex = 31
        Me.btnDeleteMargin.Text = "設定"
        Me.btnDeleteMargin.UseVisualStyleBackColor = True
        '
        'chkDeleteMargin
        '
        Me.chkDeleteMargin.AutoSize = True
        Me.chkDeleteMargin.Location = New System.Drawing.Point(574, 77)
        Me.chkDeleteMargin.Name = "chkDeleteMargin"
        Me.chkDeleteMargin.Size = New System.Drawing.Size(72, 16)
        Me.chkDeleteMargin.TabIndex = 30
        Me.chkDeleteMargin.Text = "余白削除"
        Me.chkDeleteMargin.UseVisualStyleBackColor = True
        '
        'chkExif
        '
        Me.chkExif.AutoSize = True
        Me.chkExif.Location = New System.Drawing.Point(462, 77)
        Me.chkExif.Name = "chkExif"
        Me.chkExif.Size = New System.Drawing.Size(105, 16)
        Me.chkExif.TabIndex = 29
        Me.chkExif.Text = "Exif情報のコピー"
        Me.chkExif.UseVisualStyleBackColor = True
        '
        'lblSubFld
        '
        Me.lblSubFld.AutoSize = True
        Me.lblSubFld.Location = New System.Drawing.Point(490, 112)
        Me.lblSubFld.Name = "lblSubFld"
        Me.lblSubFld.Size = New System.Drawing.Size(108, 12)
        Me.lblSubFld.TabIndex = 35
        Me.lblSubFld.Text = "（ブランクは同フォルダ）"
        '
        'txtSubFld
        '
        Me.txtSubFld.Location = New System.Drawing.Point(318, 109)
        Me.txtSubFld.Name = "txtSubFld"
        Me.txtSubFld.Size = New System.Drawing.Size(169, 19)
        Me.txtSubFld.TabIndex = 34
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optSave1)
        Me.Panel1.Controls.Add(Me.optSave0)
        Me.Panel1.Location = New System.Drawing.Point(61, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(141, 30)
        Me.Panel1.TabIndex = 23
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
        Me.lblSaveKind.Location = New System.Drawing.Point(20, 80)
        Me.lblSaveKind.Name = "lblSaveKind"
        Me.lblSaveKind.Size = New System.Drawing.Size(41, 12)
        Me.lblSaveKind.TabIndex = 22
        Me.lblSaveKind.Text = "保存先"
        '
        'lblDpi2
        '
        Me.lblDpi2.AutoSize = True
        Me.lblDpi2.Location = New System.Drawing.Point(681, 49)
        Me.lblDpi2.Name = "lblDpi2"
        Me.lblDpi2.Size = New System.Drawing.Size(20, 12)
        Me.lblDpi2.TabIndex = 14
        Me.lblDpi2.Text = "dpi"
        '
        'txtDpi
        '
        Me.txtDpi.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtDpi.Location = New System.Drawing.Point(651, 45)
        Me.txtDpi.MaxLength = 3
        Me.txtDpi.Name = "txtDpi"
        Me.txtDpi.Size = New System.Drawing.Size(28, 19)
        Me.txtDpi.TabIndex = 13
        Me.txtDpi.Text = "72"
        '
        'lblDpi
        '
        Me.lblDpi.AutoSize = True
        Me.lblDpi.Location = New System.Drawing.Point(605, 48)
        Me.lblDpi.Name = "lblDpi"
        Me.lblDpi.Size = New System.Drawing.Size(41, 12)
        Me.lblDpi.TabIndex = 12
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
        Me.pnlSize.Location = New System.Drawing.Point(521, 14)
        Me.pnlSize.Name = "pnlSize"
        Me.pnlSize.Size = New System.Drawing.Size(164, 28)
        Me.pnlSize.TabIndex = 10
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
        Me.btnSizeDetail.Location = New System.Drawing.Point(423, 18)
        Me.btnSizeDetail.Name = "btnSizeDetail"
        Me.btnSizeDetail.Size = New System.Drawing.Size(64, 23)
        Me.btnSizeDetail.TabIndex = 8
        Me.btnSizeDetail.Text = "詳細設定"
        '
        'lblPercent
        '
        Me.lblPercent.AutoSize = True
        Me.lblPercent.Location = New System.Drawing.Point(395, 51)
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.Size = New System.Drawing.Size(11, 12)
        Me.lblPercent.TabIndex = 21
        Me.lblPercent.Text = "%"
        '
        'tkbQuality
        '
        Me.tkbQuality.AutoSize = False
        Me.tkbQuality.Location = New System.Drawing.Point(407, 43)
        Me.tkbQuality.Maximum = 100
        Me.tkbQuality.Minimum = 10
        Me.tkbQuality.Name = "tkbQuality"
        Me.tkbQuality.Size = New System.Drawing.Size(195, 24)
        Me.tkbQuality.TabIndex = 11
        Me.tkbQuality.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tkbQuality.Value = 90
        '
        'lblBgColor
        '
        Me.lblBgColor.AutoSize = True
        Me.lblBgColor.Location = New System.Drawing.Point(229, 23)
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
        Me.cboMethod.Location = New System.Drawing.Point(67, 47)
        Me.cboMethod.MaxDropDownItems = 9
        Me.cboMethod.Name = "cboMethod"
        Me.cboMethod.Size = New System.Drawing.Size(160, 20)
        Me.cboMethod.TabIndex = 16
        '
        'lblMethod
        '
        Me.lblMethod.AutoSize = True
        Me.lblMethod.Location = New System.Drawing.Point(8, 51)
        Me.lblMethod.Name = "lblMethod"
        Me.lblMethod.Size = New System.Drawing.Size(53, 12)
        Me.lblMethod.TabIndex = 15
        Me.lblMethod.Text = "補間方法"
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(8, 23)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(53, 12)
        Me.lblType.TabIndex = 0
        Me.lblType.Text = "変換方法"
        '
        'txtFName
        '
        Me.txtFName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtFName.Location = New System.Drawing.Point(314, 75)
        Me.txtFName.Name = "txtFName"
        Me.txtFName.Size = New System.Drawing.Size(44, 19)
        Me.txtFName.TabIndex = 26
        '
        'lblLName
        '
        Me.lblLName.AutoSize = True
        Me.lblLName.Location = New System.Drawing.Point(364, 80)
        Me.lblLName.Name = "lblLName"
        Me.lblLName.Size = New System.Drawing.Size(41, 12)
        Me.lblLName.TabIndex = 27
        Me.lblLName.Text = "接尾語"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(220, 80)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(51, 12)
        Me.lblName.TabIndex = 24
        Me.lblName.Text = "ファイル名"
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(331, 23)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(34, 12)
        Me.lblSize.TabIndex = 5
        Me.lblSize.Text = "サイズ"
        '
        'lblTName
        '
        Me.lblTName.AutoSize = True
        Me.lblTName.Location = New System.Drawing.Point(273, 80)
        Me.lblTName.Name = "lblTName"
        Me.lblTName.Size = New System.Drawing.Size(41, 12)
        Me.lblTName.TabIndex = 25
        Me.lblTName.Text = "接頭語"
        '
        'txtLName
        '
        Me.txtLName.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtLName.Location = New System.Drawing.Point(405, 75)
        Me.txtLName.Name = "txtLName"
        Me.txtLName.Size = New System.Drawing.Size(44, 19)
        Me.txtLName.TabIndex = 28
        '
        'lblPx
        '
        Me.lblPx.AutoSize = True
        Me.lblPx.Location = New System.Drawing.Point(407, 27)
        Me.lblPx.Name = "lblPx"
        Me.lblPx.Size = New System.Drawing.Size(17, 12)
        Me.lblPx.TabIndex = 7
        Me.lblPx.Text = "px"
        '
        'pnlBgColor
        '
        Me.pnlBgColor.BackColor = System.Drawing.Color.White
        Me.pnlBgColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlBgColor.Location = New System.Drawing.Point(275, 19)
        Me.pnlBgColor.Name = "pnlBgColor"
        Me.pnlBgColor.Size = New System.Drawing.Size(32, 20)
        Me.pnlBgColor.TabIndex = 3
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.ItemHeight = 12
        Me.cboType.Items.AddRange(New Object() {"長辺を合わせる", "横幅を合わせる", "縦幅を合わせる", "正方形に統一", "縦横サイズ指定", "短辺を合わせる", "縮小率を指定する"})
        Me.cboType.Location = New System.Drawing.Point(67, 19)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(160, 20)
        Me.cboType.TabIndex = 1
        '
        'lblKind
        '
        Me.lblKind.AutoSize = True
        Me.lblKind.Location = New System.Drawing.Point(242, 51)
        Me.lblKind.Name = "lblKind"
        Me.lblKind.Size = New System.Drawing.Size(29, 12)
        Me.lblKind.TabIndex = 17
        Me.lblKind.Text = "種類"
        '
        'btnBgColor
        '
        Me.btnBgColor.BackgroundImage = CType(resources.GetObject("btnBgColor.BackgroundImage"), System.Drawing.Image)
        Me.btnBgColor.Location = New System.Drawing.Point(308, 19)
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
        Me.txtQuality.Location = New System.Drawing.Point(374, 49)
        Me.txtQuality.MaxLength = 3
        Me.txtQuality.Name = "txtQuality"
        Me.txtQuality.Size = New System.Drawing.Size(20, 13)
        Me.txtQuality.TabIndex = 20
        Me.txtQuality.TabStop = False
        Me.txtQuality.Text = "99"
        Me.txtQuality.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSize
        '
        Me.txtSize.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSize.Location = New System.Drawing.Point(371, 19)
        Me.txtSize.MaxLength = 5
        Me.txtSize.Name = "txtSize"
        Me.txtSize.Size = New System.Drawing.Size(35, 19)
        Me.txtSize.TabIndex = 6
        Me.txtSize.Text = "100000"
        '
        'lblQuality
        '
        Me.lblQuality.AutoSize = True
        Me.lblQuality.Location = New System.Drawing.Point(343, 51)
        Me.lblQuality.Name = "lblQuality"
        Me.lblQuality.Size = New System.Drawing.Size(29, 12)
        Me.lblQuality.TabIndex = 19
        Me.lblQuality.Text = "画質"
        '
        'cboKind
        '
        Me.cboKind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboKind.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cboKind.ItemHeight = 12
        Me.cboKind.Items.AddRange(New Object() {"BMP", "JPEG", "GIF", "PNG", "TIFF"})
        Me.cboKind.Location = New System.Drawing.Point(275, 47)
        Me.cboKind.Name = "cboKind"
        Me.cboKind.Size = New System.Drawing.Size(56, 20)
        Me.cboKind.TabIndex = 18
        '
        'txtSaveDir
        '
        Me.txtSaveDir.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSaveDir.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSaveDir.Location = New System.Drawing.Point(90, 102)
        Me.txtSaveDir.Name = "txtSaveDir"
        Me.txtSaveDir.Size = New System.Drawing.Size(681, 19)
        Me.txtSaveDir.TabIndex = 33
        '
        'btnSaveDir
        '
        Me.btnSaveDir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveDir.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDir.Location = New System.Drawing.Point(777, 100)
        Me.btnSaveDir.Name = "btnSaveDir"
        Me.btnSaveDir.Size = New System.Drawing.Size(40, 23)
        Me.btnSaveDir.TabIndex = 36
        Me.btnSaveDir.Text = "参照"
        '
        'lblSaveDir
        '
        Me.lblSaveDir.Location = New System.Drawing.Point(20, 105)
        Me.lblSaveDir.Name = "lblSaveDir"
        Me.lblSaveDir.Size = New System.Drawing.Size(292, 12)
        Me.lblSaveDir.TabIndex = 32
        Me.lblSaveDir.Text = "元画像フォルダの配下にサブフォルダを作成 -> サブフォルダ名"
        '
        'pnlRate
        '
        Me.pnlRate.Controls.Add(Me.lblRate)
        Me.pnlRate.Controls.Add(Me.tkbRate)
        Me.pnlRate.Controls.Add(Me.txtRate)
        Me.pnlRate.Location = New System.Drawing.Point(488, 21)
        Me.pnlRate.Name = "pnlRate"
        Me.pnlRate.Size = New System.Drawing.Size(251, 32)
        Me.pnlRate.TabIndex = 9
        '
        'lblRate
        '
        Me.lblRate.AutoSize = True
        Me.lblRate.Location = New System.Drawing.Point(26, 10)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(11, 12)
        Me.lblRate.TabIndex = 1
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
        Me.txtRate.TabIndex = 0
        Me.txtRate.TabStop = False
        Me.txtRate.Text = "100"
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslComment})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 574)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(844, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsslComment
        '
        Me.tsslComment.Name = "tsslComment"
        Me.tsslComment.Size = New System.Drawing.Size(75, 17)
        Me.tsslComment.Text = "tsslComment"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblLineBreak)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtLineBreak)
        Me.GroupBox2.Controls.Add(Me.lblAntiAlias)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtShadowY)
        Me.GroupBox2.Controls.Add(Me.txtShadowX)
        Me.GroupBox2.Controls.Add(Me.txtShadow)
        Me.GroupBox2.Controls.Add(Me.tkbShadow)
        Me.GroupBox2.Controls.Add(Me.lblShadow)
        Me.GroupBox2.Controls.Add(Me.pnlShadow)
        Me.GroupBox2.Controls.Add(Me.btnShadow)
        Me.GroupBox2.Controls.Add(Me.chkShadow)
        Me.GroupBox2.Controls.Add(Me.lblComSpace)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtComAlpha)
        Me.GroupBox2.Controls.Add(Me.tkbComAlpha)
        Me.GroupBox2.Controls.Add(Me.txtComSpace2)
        Me.GroupBox2.Controls.Add(Me.txtComSpace1)
        Me.GroupBox2.Controls.Add(Me.lblAlpha)
        Me.GroupBox2.Controls.Add(Me.pnlColor)
        Me.GroupBox2.Controls.Add(Me.btnColor)
        Me.GroupBox2.Controls.Add(Me.lblColor)
        Me.GroupBox2.Controls.Add(Me.lblComIti)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.btnFontDialog)
        Me.GroupBox2.Controls.Add(Me.lblFont)
        Me.GroupBox2.Controls.Add(Me.txtFontInfo)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 147)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(830, 136)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "文字挿入設定"
        '
        'lblLineBreak
        '
        Me.lblLineBreak.AutoSize = True
        Me.lblLineBreak.Location = New System.Drawing.Point(125, 106)
        Me.lblLineBreak.Name = "lblLineBreak"
        Me.lblLineBreak.Size = New System.Drawing.Size(510, 12)
        Me.lblLineBreak.TabIndex = 30
        Me.lblLineBreak.Text = "文字目で改行する（改行しない場合は 0 ）　文字列の中に「#CRLF#」がある場合もその位置で改行します。"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(54, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "改行"
        '
        'txtLineBreak
        '
        Me.txtLineBreak.Location = New System.Drawing.Point(90, 103)
        Me.txtLineBreak.Name = "txtLineBreak"
        Me.txtLineBreak.Size = New System.Drawing.Size(32, 19)
        Me.txtLineBreak.TabIndex = 29
        '
        'lblAntiAlias
        '
        Me.lblAntiAlias.AutoSize = True
        Me.lblAntiAlias.Location = New System.Drawing.Point(8, 50)
        Me.lblAntiAlias.Name = "lblAntiAlias"
        Me.lblAntiAlias.Size = New System.Drawing.Size(75, 12)
        Me.lblAntiAlias.TabIndex = 9
        Me.lblAntiAlias.Text = "アンチエイリアス"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.optAntiAliasOff)
        Me.Panel3.Controls.Add(Me.optAntiAliasOn)
        Me.Panel3.Location = New System.Drawing.Point(85, 44)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(103, 25)
        Me.Panel3.TabIndex = 10
        '
        'optAntiAliasOff
        '
        Me.optAntiAliasOff.AutoSize = True
        Me.optAntiAliasOff.Location = New System.Drawing.Point(50, 4)
        Me.optAntiAliasOff.Name = "optAntiAliasOff"
        Me.optAntiAliasOff.Size = New System.Drawing.Size(40, 16)
        Me.optAntiAliasOff.TabIndex = 1
        Me.optAntiAliasOff.Text = "オフ"
        Me.optAntiAliasOff.UseVisualStyleBackColor = True
        '
        'optAntiAliasOn
        '
        Me.optAntiAliasOn.AutoSize = True
        Me.optAntiAliasOn.Checked = True
        Me.optAntiAliasOn.Location = New System.Drawing.Point(7, 4)
        Me.optAntiAliasOn.Name = "optAntiAliasOn"
        Me.optAntiAliasOn.Size = New System.Drawing.Size(41, 16)
        Me.optAntiAliasOn.TabIndex = 0
        Me.optAntiAliasOn.TabStop = True
        Me.optAntiAliasOn.Text = "オン"
        Me.optAntiAliasOn.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(777, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(12, 12)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Y"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(731, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 12)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "X"
        '
        'txtShadowY
        '
        Me.txtShadowY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShadowY.Location = New System.Drawing.Point(792, 47)
        Me.txtShadowY.MaxLength = 6
        Me.txtShadowY.Name = "txtShadowY"
        Me.txtShadowY.Size = New System.Drawing.Size(25, 19)
        Me.txtShadowY.TabIndex = 20
        '
        'txtShadowX
        '
        Me.txtShadowX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShadowX.Location = New System.Drawing.Point(746, 47)
        Me.txtShadowX.MaxLength = 6
        Me.txtShadowX.Name = "txtShadowX"
        Me.txtShadowX.Size = New System.Drawing.Size(25, 19)
        Me.txtShadowX.TabIndex = 18
        '
        'txtShadow
        '
        Me.txtShadow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShadow.BackColor = System.Drawing.SystemColors.Control
        Me.txtShadow.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtShadow.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShadow.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtShadow.Location = New System.Drawing.Point(535, 51)
        Me.txtShadow.MaxLength = 3
        Me.txtShadow.Name = "txtShadow"
        Me.txtShadow.ReadOnly = True
        Me.txtShadow.Size = New System.Drawing.Size(22, 13)
        Me.txtShadow.TabIndex = 15
        Me.txtShadow.TabStop = False
        Me.txtShadow.Text = "50"
        Me.txtShadow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tkbShadow
        '
        Me.tkbShadow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tkbShadow.AutoSize = False
        Me.tkbShadow.Location = New System.Drawing.Point(562, 45)
        Me.tkbShadow.Maximum = 255
        Me.tkbShadow.Name = "tkbShadow"
        Me.tkbShadow.Size = New System.Drawing.Size(165, 24)
        Me.tkbShadow.TabIndex = 16
        Me.tkbShadow.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tkbShadow.Value = 50
        '
        'lblShadow
        '
        Me.lblShadow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblShadow.AutoSize = True
        Me.lblShadow.Location = New System.Drawing.Point(488, 51)
        Me.lblShadow.Name = "lblShadow"
        Me.lblShadow.Size = New System.Drawing.Size(41, 12)
        Me.lblShadow.TabIndex = 14
        Me.lblShadow.Text = "透明度"
        '
        'pnlShadow
        '
        Me.pnlShadow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlShadow.BackColor = System.Drawing.Color.White
        Me.pnlShadow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlShadow.Location = New System.Drawing.Point(432, 47)
        Me.pnlShadow.Name = "pnlShadow"
        Me.pnlShadow.Size = New System.Drawing.Size(30, 20)
        Me.pnlShadow.TabIndex = 12
        '
        'btnShadow
        '
        Me.btnShadow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShadow.BackgroundImage = CType(resources.GetObject("btnShadow.BackgroundImage"), System.Drawing.Image)
        Me.btnShadow.Location = New System.Drawing.Point(463, 48)
        Me.btnShadow.Name = "btnShadow"
        Me.btnShadow.Size = New System.Drawing.Size(18, 18)
        Me.btnShadow.TabIndex = 13
        '
        'chkShadow
        '
        Me.chkShadow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShadow.AutoSize = True
        Me.chkShadow.Location = New System.Drawing.Point(392, 50)
        Me.chkShadow.Name = "chkShadow"
        Me.chkShadow.Size = New System.Drawing.Size(36, 16)
        Me.chkShadow.TabIndex = 11
        Me.chkShadow.Text = "影"
        Me.chkShadow.UseVisualStyleBackColor = True
        '
        'lblComSpace
        '
        Me.lblComSpace.AutoSize = True
        Me.lblComSpace.Location = New System.Drawing.Point(547, 77)
        Me.lblComSpace.Name = "lblComSpace"
        Me.lblComSpace.Size = New System.Drawing.Size(29, 12)
        Me.lblComSpace.TabIndex = 24
        Me.lblComSpace.Text = "余白"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(644, 77)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 12)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Y"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(582, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 12)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "X"
        '
        'txtComAlpha
        '
        Me.txtComAlpha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComAlpha.BackColor = System.Drawing.SystemColors.Control
        Me.txtComAlpha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtComAlpha.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtComAlpha.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtComAlpha.Location = New System.Drawing.Point(535, 23)
        Me.txtComAlpha.MaxLength = 3
        Me.txtComAlpha.Name = "txtComAlpha"
        Me.txtComAlpha.ReadOnly = True
        Me.txtComAlpha.Size = New System.Drawing.Size(22, 13)
        Me.txtComAlpha.TabIndex = 7
        Me.txtComAlpha.TabStop = False
        Me.txtComAlpha.Text = "255"
        Me.txtComAlpha.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tkbComAlpha
        '
        Me.tkbComAlpha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tkbComAlpha.AutoSize = False
        Me.tkbComAlpha.Location = New System.Drawing.Point(562, 19)
        Me.tkbComAlpha.Maximum = 255
        Me.tkbComAlpha.Name = "tkbComAlpha"
        Me.tkbComAlpha.Size = New System.Drawing.Size(165, 24)
        Me.tkbComAlpha.TabIndex = 8
        Me.tkbComAlpha.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tkbComAlpha.Value = 255
        '
        'txtComSpace2
        '
        Me.txtComSpace2.Location = New System.Drawing.Point(659, 74)
        Me.txtComSpace2.MaxLength = 6
        Me.txtComSpace2.Name = "txtComSpace2"
        Me.txtComSpace2.Size = New System.Drawing.Size(41, 19)
        Me.txtComSpace2.TabIndex = 28
        '
        'txtComSpace1
        '
        Me.txtComSpace1.Location = New System.Drawing.Point(597, 74)
        Me.txtComSpace1.MaxLength = 6
        Me.txtComSpace1.Name = "txtComSpace1"
        Me.txtComSpace1.Size = New System.Drawing.Size(41, 19)
        Me.txtComSpace1.TabIndex = 26
        '
        'lblAlpha
        '
        Me.lblAlpha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAlpha.AutoSize = True
        Me.lblAlpha.Location = New System.Drawing.Point(488, 24)
        Me.lblAlpha.Name = "lblAlpha"
        Me.lblAlpha.Size = New System.Drawing.Size(41, 12)
        Me.lblAlpha.TabIndex = 6
        Me.lblAlpha.Text = "透明度"
        '
        'pnlColor
        '
        Me.pnlColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlColor.BackColor = System.Drawing.Color.White
        Me.pnlColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlColor.Location = New System.Drawing.Point(432, 21)
        Me.pnlColor.Name = "pnlColor"
        Me.pnlColor.Size = New System.Drawing.Size(30, 20)
        Me.pnlColor.TabIndex = 4
        '
        'btnColor
        '
        Me.btnColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnColor.BackgroundImage = CType(resources.GetObject("btnColor.BackgroundImage"), System.Drawing.Image)
        Me.btnColor.Location = New System.Drawing.Point(462, 21)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(18, 18)
        Me.btnColor.TabIndex = 5
        '
        'lblColor
        '
        Me.lblColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblColor.AutoSize = True
        Me.lblColor.Location = New System.Drawing.Point(398, 24)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(32, 12)
        Me.lblColor.TabIndex = 3
        Me.lblColor.Text = "カラー"
        '
        'lblComIti
        '
        Me.lblComIti.AutoSize = True
        Me.lblComIti.Location = New System.Drawing.Point(30, 77)
        Me.lblComIti.Name = "lblComIti"
        Me.lblComIti.Size = New System.Drawing.Size(53, 12)
        Me.lblComIti.TabIndex = 21
        Me.lblComIti.Text = "位置指定"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optComXKind3)
        Me.Panel2.Controls.Add(Me.lblComXKind)
        Me.Panel2.Controls.Add(Me.optComXKind2)
        Me.Panel2.Controls.Add(Me.optComXKind1)
        Me.Panel2.Location = New System.Drawing.Point(85, 72)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(220, 25)
        Me.Panel2.TabIndex = 22
        '
        'optComXKind3
        '
        Me.optComXKind3.AutoSize = True
        Me.optComXKind3.Location = New System.Drawing.Point(167, 3)
        Me.optComXKind3.Name = "optComXKind3"
        Me.optComXKind3.Size = New System.Drawing.Size(47, 16)
        Me.optComXKind3.TabIndex = 3
        Me.optComXKind3.TabStop = True
        Me.optComXKind3.Text = "中央"
        Me.optComXKind3.UseVisualStyleBackColor = True
        '
        'lblComXKind
        '
        Me.lblComXKind.AutoSize = True
        Me.lblComXKind.Location = New System.Drawing.Point(3, 5)
        Me.lblComXKind.Name = "lblComXKind"
        Me.lblComXKind.Size = New System.Drawing.Size(41, 12)
        Me.lblComXKind.TabIndex = 0
        Me.lblComXKind.Text = "横位置"
        '
        'optComXKind2
        '
        Me.optComXKind2.AutoSize = True
        Me.optComXKind2.Location = New System.Drawing.Point(109, 3)
        Me.optComXKind2.Name = "optComXKind2"
        Me.optComXKind2.Size = New System.Drawing.Size(53, 16)
        Me.optComXKind2.TabIndex = 2
        Me.optComXKind2.TabStop = True
        Me.optComXKind2.Text = "右から"
        Me.optComXKind2.UseVisualStyleBackColor = True
        '
        'optComXKind1
        '
        Me.optComXKind1.AutoSize = True
        Me.optComXKind1.Location = New System.Drawing.Point(50, 3)
        Me.optComXKind1.Name = "optComXKind1"
        Me.optComXKind1.Size = New System.Drawing.Size(53, 16)
        Me.optComXKind1.TabIndex = 1
        Me.optComXKind1.TabStop = True
        Me.optComXKind1.Text = "左から"
        Me.optComXKind1.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.optComYKind3)
        Me.Panel4.Controls.Add(Me.lblComYKind)
        Me.Panel4.Controls.Add(Me.optComYKind2)
        Me.Panel4.Controls.Add(Me.optComYKind1)
        Me.Panel4.Location = New System.Drawing.Point(316, 72)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(218, 25)
        Me.Panel4.TabIndex = 23
        '
        'optComYKind3
        '
        Me.optComYKind3.AutoSize = True
        Me.optComYKind3.Location = New System.Drawing.Point(164, 3)
        Me.optComYKind3.Name = "optComYKind3"
        Me.optComYKind3.Size = New System.Drawing.Size(47, 16)
        Me.optComYKind3.TabIndex = 3
        Me.optComYKind3.TabStop = True
        Me.optComYKind3.Text = "中央"
        Me.optComYKind3.UseVisualStyleBackColor = True
        '
        'lblComYKind
        '
        Me.lblComYKind.AutoSize = True
        Me.lblComYKind.Location = New System.Drawing.Point(3, 5)
        Me.lblComYKind.Name = "lblComYKind"
        Me.lblComYKind.Size = New System.Drawing.Size(41, 12)
        Me.lblComYKind.TabIndex = 0
        Me.lblComYKind.Text = "縦位置"
        '
        'optComYKind2
        '
        Me.optComYKind2.AutoSize = True
        Me.optComYKind2.Location = New System.Drawing.Point(105, 3)
        Me.optComYKind2.Name = "optComYKind2"
        Me.optComYKind2.Size = New System.Drawing.Size(53, 16)
        Me.optComYKind2.TabIndex = 2
        Me.optComYKind2.TabStop = True
        Me.optComYKind2.Text = "下から"
        Me.optComYKind2.UseVisualStyleBackColor = True
        '
        'optComYKind1
        '
        Me.optComYKind1.AutoSize = True
        Me.optComYKind1.Location = New System.Drawing.Point(50, 3)
        Me.optComYKind1.Name = "optComYKind1"
        Me.optComYKind1.Size = New System.Drawing.Size(53, 16)
        Me.optComYKind1.TabIndex = 1
        Me.optComYKind1.TabStop = True
        Me.optComYKind1.Text = "上から"
        Me.optComYKind1.UseVisualStyleBackColor = True
        '
        'btnFontDialog
        '
        Me.btnFontDialog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFontDialog.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFontDialog.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.btnFontDialog.Location = New System.Drawing.Point(362, 21)
        Me.btnFontDialog.Name = "btnFontDialog"
        Me.btnFontDialog.Size = New System.Drawing.Size(23, 19)
        Me.btnFontDialog.TabIndex = 2
        Me.btnFontDialog.Text = "▼"
        Me.btnFontDialog.UseVisualStyleBackColor = True
        '
        'lblFont
        '
        Me.lblFont.AutoSize = True
        Me.lblFont.Location = New System.Drawing.Point(45, 24)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(38, 12)
        Me.lblFont.TabIndex = 0
        Me.lblFont.Text = "フォント"
        '
        'txtFontInfo
        '
        Me.txtFontInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFontInfo.BackColor = System.Drawing.SystemColors.Window
        Me.txtFontInfo.Location = New System.Drawing.Point(90, 21)
        Me.txtFontInfo.Name = "txtFontInfo"
        Me.txtFontInfo.ReadOnly = True
        Me.txtFontInfo.Size = New System.Drawing.Size(271, 19)
        Me.txtFontInfo.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblImgSpace)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtImgSpace2)
        Me.GroupBox3.Controls.Add(Me.txtImgSpace1)
        Me.GroupBox3.Controls.Add(Me.lblImgIti)
        Me.GroupBox3.Controls.Add(Me.Panel5)
        Me.GroupBox3.Controls.Add(Me.Panel6)
        Me.GroupBox3.Controls.Add(Me.lblImgAlpha)
        Me.GroupBox3.Controls.Add(Me.lblAlpha2)
        Me.GroupBox3.Controls.Add(Me.tkbImgAlpha)
        Me.GroupBox3.Controls.Add(Me.txtImgAlpha)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 289)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(830, 85)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "画像挿入設定"
        '
        'lblImgSpace
        '
        Me.lblImgSpace.AutoSize = True
        Me.lblImgSpace.Location = New System.Drawing.Point(551, 54)
        Me.lblImgSpace.Name = "lblImgSpace"
        Me.lblImgSpace.Size = New System.Drawing.Size(29, 12)
        Me.lblImgSpace.TabIndex = 7
        Me.lblImgSpace.Text = "余白"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(648, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(12, 12)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Y"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(586, 54)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(12, 12)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "X"
        '
        'txtImgSpace2
        '
        Me.txtImgSpace2.Location = New System.Drawing.Point(663, 51)
        Me.txtImgSpace2.MaxLength = 6
        Me.txtImgSpace2.Name = "txtImgSpace2"
        Me.txtImgSpace2.Size = New System.Drawing.Size(41, 19)
        Me.txtImgSpace2.TabIndex = 11
        '
        'txtImgSpace1
        '
        Me.txtImgSpace1.Location = New System.Drawing.Point(601, 51)
        Me.txtImgSpace1.MaxLength = 6
        Me.txtImgSpace1.Name = "txtImgSpace1"
        Me.txtImgSpace1.Size = New System.Drawing.Size(41, 19)
        Me.txtImgSpace1.TabIndex = 9
        '
        'lblImgIti
        '
        Me.lblImgIti.AutoSize = True
        Me.lblImgIti.Location = New System.Drawing.Point(30, 54)
        Me.lblImgIti.Name = "lblImgIti"
        Me.lblImgIti.Size = New System.Drawing.Size(53, 12)
        Me.lblImgIti.TabIndex = 4
        Me.lblImgIti.Text = "位置指定"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.optImgXKind3)
        Me.Panel5.Controls.Add(Me.lblImgXKind)
        Me.Panel5.Controls.Add(Me.optImgXKind2)
        Me.Panel5.Controls.Add(Me.optImgXKind1)
        Me.Panel5.Location = New System.Drawing.Point(89, 49)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(220, 25)
        Me.Panel5.TabIndex = 5
        '
        'optImgXKind3
        '
        Me.optImgXKind3.AutoSize = True
        Me.optImgXKind3.Location = New System.Drawing.Point(167, 3)
        Me.optImgXKind3.Name = "optImgXKind3"
        Me.optImgXKind3.Size = New System.Drawing.Size(47, 16)
        Me.optImgXKind3.TabIndex = 3
        Me.optImgXKind3.TabStop = True
        Me.optImgXKind3.Text = "中央"
        Me.optImgXKind3.UseVisualStyleBackColor = True
        '
        'lblImgXKind
        '
        Me.lblImgXKind.AutoSize = True
        Me.lblImgXKind.Location = New System.Drawing.Point(3, 5)
        Me.lblImgXKind.Name = "lblImgXKind"
        Me.lblImgXKind.Size = New System.Drawing.Size(41, 12)
        Me.lblImgXKind.TabIndex = 0
        Me.lblImgXKind.Text = "横位置"
        '
        'optImgXKind2
        '
        Me.optImgXKind2.AutoSize = True
        Me.optImgXKind2.Location = New System.Drawing.Point(109, 3)
        Me.optImgXKind2.Name = "optImgXKind2"
        Me.optImgXKind2.Size = New System.Drawing.Size(53, 16)
        Me.optImgXKind2.TabIndex = 2
        Me.optImgXKind2.TabStop = True
        Me.optImgXKind2.Text = "右から"
        Me.optImgXKind2.UseVisualStyleBackColor = True
        '
        'optImgXKind1
        '
        Me.optImgXKind1.AutoSize = True
        Me.optImgXKind1.Location = New System.Drawing.Point(50, 3)
        Me.optImgXKind1.Name = "optImgXKind1"
        Me.optImgXKind1.Size = New System.Drawing.Size(53, 16)
        Me.optImgXKind1.TabIndex = 1
        Me.optImgXKind1.TabStop = True
        Me.optImgXKind1.Text = "左から"
        Me.optImgXKind1.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.optImgYKind3)
        Me.Panel6.Controls.Add(Me.lblImgYKind)
        Me.Panel6.Controls.Add(Me.optImgYKind2)
        Me.Panel6.Controls.Add(Me.optImgYKind1)
        Me.Panel6.Location = New System.Drawing.Point(320, 49)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(218, 25)
        Me.Panel6.TabIndex = 6
        '
        'optImgYKind3
        '
        Me.optImgYKind3.AutoSize = True
        Me.optImgYKind3.Location = New System.Drawing.Point(164, 3)
        Me.optImgYKind3.Name = "optImgYKind3"
        Me.optImgYKind3.Size = New System.Drawing.Size(47, 16)
        Me.optImgYKind3.TabIndex = 3
        Me.optImgYKind3.TabStop = True
        Me.optImgYKind3.Text = "中央"
        Me.optImgYKind3.UseVisualStyleBackColor = True
        '
        'lblImgYKind
        '
        Me.lblImgYKind.AutoSize = True
        Me.lblImgYKind.Location = New System.Drawing.Point(3, 5)
        Me.lblImgYKind.Name = "lblImgYKind"
        Me.lblImgYKind.Size = New System.Drawing.Size(41, 12)
        Me.lblImgYKind.TabIndex = 0
        Me.lblImgYKind.Text = "縦位置"
        '
        'optImgYKind2
        '
        Me.optImgYKind2.AutoSize = True
        Me.optImgYKind2.Location = New System.Drawing.Point(105, 3)
        Me.optImgYKind2.Name = "optImgYKind2"
        Me.optImgYKind2.Size = New System.Drawing.Size(53, 16)
        Me.optImgYKind2.TabIndex = 2
        Me.optImgYKind2.TabStop = True
        Me.optImgYKind2.Text = "下から"
        Me.optImgYKind2.UseVisualStyleBackColor = True
        '
        'optImgYKind1
        '
        Me.optImgYKind1.AutoSize = True
        Me.optImgYKind1.Location = New System.Drawing.Point(50, 3)
        Me.optImgYKind1.Name = "optImgYKind1"
        Me.optImgYKind1.Size = New System.Drawing.Size(53, 16)
        Me.optImgYKind1.TabIndex = 1
        Me.optImgYKind1.TabStop = True
        Me.optImgYKind1.Text = "上から"
        Me.optImgYKind1.UseVisualStyleBackColor = True
        '
        'lblImgAlpha
        '
        Me.lblImgAlpha.AutoSize = True
        Me.lblImgAlpha.Location = New System.Drawing.Point(42, 24)
        Me.lblImgAlpha.Name = "lblImgAlpha"
        Me.lblImgAlpha.Size = New System.Drawing.Size(41, 12)
        Me.lblImgAlpha.TabIndex = 0
        Me.lblImgAlpha.Text = "透明度"
        '
        'lblAlpha2
        '
        Me.lblAlpha2.AutoSize = True
        Me.lblAlpha2.Location = New System.Drawing.Point(111, 25)
        Me.lblAlpha2.Name = "lblAlpha2"
        Me.lblAlpha2.Size = New System.Drawing.Size(11, 12)
        Me.lblAlpha2.TabIndex = 2
        Me.lblAlpha2.Text = "%"
        '
        'tkbImgAlpha
        '
        Me.tkbImgAlpha.AutoSize = False
        Me.tkbImgAlpha.Location = New System.Drawing.Point(123, 19)
        Me.tkbImgAlpha.Maximum = 100
        Me.tkbImgAlpha.Minimum = 10
        Me.tkbImgAlpha.Name = "tkbImgAlpha"
        Me.tkbImgAlpha.Size = New System.Drawing.Size(195, 24)
        Me.tkbImgAlpha.TabIndex = 3
        Me.tkbImgAlpha.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tkbImgAlpha.Value = 100
        '
        'txtImgAlpha
        '
        Me.txtImgAlpha.BackColor = System.Drawing.SystemColors.Control
        Me.txtImgAlpha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtImgAlpha.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtImgAlpha.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtImgAlpha.Location = New System.Drawing.Point(89, 23)
        Me.txtImgAlpha.MaxLength = 3
        Me.txtImgAlpha.Name = "txtImgAlpha"
        Me.txtImgAlpha.Size = New System.Drawing.Size(20, 13)
        Me.txtImgAlpha.TabIndex = 1
        Me.txtImgAlpha.TabStop = False
        Me.txtImgAlpha.Text = "100"
        Me.txtImgAlpha.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnlSize)
        Me.GroupBox1.Controls.Add(Me.lblPercent)
        Me.GroupBox1.Controls.Add(Me.tkbQuality)
        Me.GroupBox1.Controls.Add(Me.lblSubFld)
        Me.GroupBox1.Controls.Add(Me.txtSubFld)
        Me.GroupBox1.Controls.Add(Me.lblType)
        Me.GroupBox1.Controls.Add(Me.btnDeleteMargin)
        Me.GroupBox1.Controls.Add(Me.pnlRate)
        Me.GroupBox1.Controls.Add(Me.chkDeleteMargin)
        Me.GroupBox1.Controls.Add(Me.chkExif)
        Me.GroupBox1.Controls.Add(Me.btnSaveDir)
        Me.GroupBox1.Controls.Add(Me.txtSaveDir)
        Me.GroupBox1.Controls.Add(Me.cboKind)
        Me.GroupBox1.Controls.Add(Me.lblQuality)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.txtSize)
        Me.GroupBox1.Controls.Add(Me.lblSaveKind)
        Me.GroupBox1.Controls.Add(Me.txtQuality)
        Me.GroupBox1.Controls.Add(Me.lblDpi2)
        Me.GroupBox1.Controls.Add(Me.btnBgColor)
        Me.GroupBox1.Controls.Add(Me.txtDpi)
        Me.GroupBox1.Controls.Add(Me.lblKind)
        Me.GroupBox1.Controls.Add(Me.lblDpi)
        Me.GroupBox1.Controls.Add(Me.cboType)
        Me.GroupBox1.Controls.Add(Me.pnlBgColor)
        Me.GroupBox1.Controls.Add(Me.btnSizeDetail)
        Me.GroupBox1.Controls.Add(Me.lblPx)
        Me.GroupBox1.Controls.Add(Me.txtLName)
        Me.GroupBox1.Controls.Add(Me.lblTName)
        Me.GroupBox1.Controls.Add(Me.lblBgColor)
        Me.GroupBox1.Controls.Add(Me.lblSize)
        Me.GroupBox1.Controls.Add(Me.cboMethod)
        Me.GroupBox1.Controls.Add(Me.lblName)
        Me.GroupBox1.Controls.Add(Me.lblMethod)
        Me.GroupBox1.Controls.Add(Me.lblLName)
        Me.GroupBox1.Controls.Add(Me.txtFName)
        Me.GroupBox1.Controls.Add(Me.lblSaveDir)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(830, 134)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "画像サイズ変更設定"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.btnImgDir)
        Me.GroupBox4.Controls.Add(Me.txtImgPth)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 380)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(830, 151)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "CSVファイルの指定"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(533, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 12)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "文字コード ＝ Shift JIS"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(55, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(394, 12)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "挿入画像 ＝ 挿入する画像をフルパスで指定　（画像を挿入しない場合はブランク）"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(55, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(347, 12)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "挿入文字 ＝ 挿入する文字を入力　（文字を挿入しない場合はブランク）"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(45, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(442, 12)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "画像ファイル ＝ フルパスでファイルを指定　例）C:\Users\xxxx\Pictures\商品画像\001.jpg"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(498, 12)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "読み込むCSVファイルの項目 ＝ 画像ファイル,挿入文字,挿入画像　（１行目からデータを入力して下さい）"
        '
        'btnImgDir
        '
        Me.btnImgDir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImgDir.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImgDir.Location = New System.Drawing.Point(777, 23)
        Me.btnImgDir.Name = "btnImgDir"
        Me.btnImgDir.Size = New System.Drawing.Size(40, 23)
        Me.btnImgDir.TabIndex = 51
        Me.btnImgDir.Text = "参照"
        '
        'txtImgPth
        '
        Me.txtImgPth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImgPth.Location = New System.Drawing.Point(22, 25)
        Me.txtImgPth.Name = "txtImgPth"
        Me.txtImgPth.Size = New System.Drawing.Size(749, 19)
        Me.txtImgPth.TabIndex = 50
        '
        'btnPractice
        '
        Me.btnPractice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPractice.Location = New System.Drawing.Point(681, 540)
        Me.btnPractice.Name = "btnPractice"
        Me.btnPractice.Size = New System.Drawing.Size(75, 24)
        Me.btnPractice.TabIndex = 5
        Me.btnPractice.Text = "実　行"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(762, 540)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "終 了"
        '
        'Timer1
        '
        '
        'Timer2
        '
        '
        'Timer3
        '
        '
        'FclsCSVFrom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(844, 596)
        Me.Controls.Add(Me.btnPractice)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(860, 635)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(860, 635)
        Me.Name = "FclsCSVFrom"
        Me.Text = "fclsCSVFrom"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlSize.ResumeLayout(False)
        Me.pnlSize.PerformLayout()
        CType(Me.tkbQuality, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRate.ResumeLayout(False)
        Me.pnlRate.PerformLayout()
        CType(Me.tkbRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.tkbShadow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbComAlpha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.tkbImgAlpha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
