<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FclsWriteCom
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FclsWriteCom))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsslPath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslScale = New System.Windows.Forms.ToolStripStatusLabel()
        Me.imgButtonsPictures = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.tbbEnd = New System.Windows.Forms.ToolBarButton()
        Me.tbbSave = New System.Windows.Forms.ToolBarButton()
        Me.tbbSeparator1 = New System.Windows.Forms.ToolBarButton()
        Me.tbbFirst = New System.Windows.Forms.ToolBarButton()
        Me.tbbPre = New System.Windows.Forms.ToolBarButton()
        Me.tbbNext = New System.Windows.Forms.ToolBarButton()
        Me.tbbLast = New System.Windows.Forms.ToolBarButton()
        Me.tbbSeparator2 = New System.Windows.Forms.ToolBarButton()
        Me.tbbHand = New System.Windows.Forms.ToolBarButton()
        Me.tbbFit = New System.Windows.Forms.ToolBarButton()
        Me.tbb100 = New System.Windows.Forms.ToolBarButton()
        Me.tbbPlus = New System.Windows.Forms.ToolBarButton()
        Me.tbbMinus = New System.Windows.Forms.ToolBarButton()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtShadowY = New System.Windows.Forms.TextBox()
        Me.txtShadowX = New System.Windows.Forms.TextBox()
        Me.txtShadow = New System.Windows.Forms.TextBox()
        Me.tkbShadow = New System.Windows.Forms.TrackBar()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlShadow = New System.Windows.Forms.Panel()
        Me.btnShadow = New System.Windows.Forms.Button()
        Me.chkShadow = New System.Windows.Forms.CheckBox()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAlpha = New System.Windows.Forms.TextBox()
        Me.tkbAlpha = New System.Windows.Forms.TrackBar()
        Me.txtSpace2 = New System.Windows.Forms.TextBox()
        Me.txtSpace1 = New System.Windows.Forms.TextBox()
        Me.lblAlpha = New System.Windows.Forms.Label()
        Me.pnlColor = New System.Windows.Forms.Panel()
        Me.btnColor = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.optXKind3 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.optXKind2 = New System.Windows.Forms.RadioButton()
        Me.optXKind1 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optYKind3 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.optYKind2 = New System.Windows.Forms.RadioButton()
        Me.optYKind1 = New System.Windows.Forms.RadioButton()
        Me.btnFontDialog = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFontInfo = New System.Windows.Forms.TextBox()
        Me.txtTextLen = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlPreview = New System.Windows.Forms.Panel()
        Me.lblDumy = New System.Windows.Forms.Label()
        Me.picPreview = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.optAntiAliasOff = New System.Windows.Forms.RadioButton()
        Me.optAntiAliasOn = New System.Windows.Forms.RadioButton()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblPercent = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1.SuspendLayout()
        CType(Me.tkbShadow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbAlpha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlPreview.SuspendLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslPath, Me.tsslScale})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 490)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(869, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsslPath
        '
        Me.tsslPath.Name = "tsslPath"
        Me.tsslPath.Size = New System.Drawing.Size(803, 17)
        Me.tsslPath.Spring = True
        Me.tsslPath.Text = "tsslPath"
        Me.tsslPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsslScale
        '
        Me.tsslScale.Name = "tsslScale"
        Me.tsslScale.Size = New System.Drawing.Size(51, 17)
        Me.tsslScale.Text = "tsslScale"
        Me.tsslScale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'imgButtonsPictures
        '
        Me.imgButtonsPictures.ImageStream = CType(resources.GetObject("imgButtonsPictures.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgButtonsPictures.TransparentColor = System.Drawing.Color.White
        Me.imgButtonsPictures.Images.SetKeyName(0, "")
        Me.imgButtonsPictures.Images.SetKeyName(1, "")
        Me.imgButtonsPictures.Images.SetKeyName(2, "")
        Me.imgButtonsPictures.Images.SetKeyName(3, "")
        Me.imgButtonsPictures.Images.SetKeyName(4, "")
        Me.imgButtonsPictures.Images.SetKeyName(5, "")
        Me.imgButtonsPictures.Images.SetKeyName(6, "")
        Me.imgButtonsPictures.Images.SetKeyName(7, "")
        Me.imgButtonsPictures.Images.SetKeyName(8, "")
        Me.imgButtonsPictures.Images.SetKeyName(9, "")
        Me.imgButtonsPictures.Images.SetKeyName(10, "")
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbEnd, Me.tbbSave, Me.tbbSeparator1, Me.tbbFirst, Me.tbbPre, Me.tbbNext, Me.tbbLast, Me.tbbSeparator2, Me.tbbHand, Me.tbbFit, Me.tbb100, Me.tbbPlus, Me.tbbMinus})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.imgButtonsPictures
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(869, 28)
        Me.ToolBar1.TabIndex = 5
        Me.ToolBar1.TabStop = True
        Me.ToolBar1.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.ToolBar1.Wrappable = False
        '
        'tbbEnd
        '
        Me.tbbEnd.ImageIndex = 10
        Me.tbbEnd.Name = "tbbEnd"
        '
        'tbbSave
        '
        Me.tbbSave.Enabled = False
        Me.tbbSave.ImageIndex = 5
        Me.tbbSave.Name = "tbbSave"
        Me.tbbSave.ToolTipText = "反映"
        '
        'tbbSeparator1
        '
        Me.tbbSeparator1.Name = "tbbSeparator1"
        Me.tbbSeparator1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbFirst
        '
        Me.tbbFirst.ImageIndex = 6
        Me.tbbFirst.Name = "tbbFirst"
        Me.tbbFirst.ToolTipText = "初めの画像"
        '
        'tbbPre
        '
        Me.tbbPre.ImageIndex = 7
        Me.tbbPre.Name = "tbbPre"
        Me.tbbPre.ToolTipText = "前の画像"
        '
        'tbbNext
        '
        Me.tbbNext.ImageIndex = 8
        Me.tbbNext.Name = "tbbNext"
        Me.tbbNext.ToolTipText = "次の画像"
        '
        'tbbLast
        '
        Me.tbbLast.ImageIndex = 9
        Me.tbbLast.Name = "tbbLast"
        Me.tbbLast.ToolTipText = "最後の画像"
        '
        'tbbSeparator2
        '
        Me.tbbSeparator2.Name = "tbbSeparator2"
        Me.tbbSeparator2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbHand
        '
        Me.tbbHand.Enabled = False
        Me.tbbHand.ImageIndex = 3
        Me.tbbHand.Name = "tbbHand"
        Me.tbbHand.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbbHand.ToolTipText = "画像を動かす"
        '
        'tbbFit
        '
        Me.tbbFit.ImageIndex = 0
        Me.tbbFit.Name = "tbbFit"
        Me.tbbFit.ToolTipText = "画面サイズに合わせる"
        '
        'tbb100
        '
        Me.tbb100.ImageIndex = 4
        Me.tbb100.Name = "tbb100"
        Me.tbb100.ToolTipText = "元の大きさに戻す"
        '
        'tbbPlus
        '
        Me.tbbPlus.ImageIndex = 1
        Me.tbbPlus.Name = "tbbPlus"
        Me.tbbPlus.ToolTipText = "拡大する"
        '
        'tbbMinus
        '
        Me.tbbMinus.ImageIndex = 2
        Me.tbbMinus.Name = "tbbMinus"
        Me.tbbMinus.ToolTipText = "縮小する"
        '
        'lblNumber
        '
        Me.lblNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNumber.Location = New System.Drawing.Point(769, 8)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(92, 16)
        Me.lblNumber.TabIndex = 6
        Me.lblNumber.Text = "9999 / 9999"
        Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(806, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(12, 12)
        Me.Label13.TabIndex = 74
        Me.Label13.Text = "Y"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(744, 79)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 12)
        Me.Label14.TabIndex = 73
        Me.Label14.Text = "X"
        '
        'txtShadowY
        '
        Me.txtShadowY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShadowY.Location = New System.Drawing.Point(821, 77)
        Me.txtShadowY.MaxLength = 6
        Me.txtShadowY.Name = "txtShadowY"
        Me.txtShadowY.Size = New System.Drawing.Size(41, 19)
        Me.txtShadowY.TabIndex = 71
        '
        'txtShadowX
        '
        Me.txtShadowX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShadowX.Location = New System.Drawing.Point(759, 76)
        Me.txtShadowX.MaxLength = 6
        Me.txtShadowX.Name = "txtShadowX"
        Me.txtShadowX.Size = New System.Drawing.Size(41, 19)
        Me.txtShadowX.TabIndex = 72
        '
        'txtShadow
        '
        Me.txtShadow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShadow.BackColor = System.Drawing.SystemColors.Control
        Me.txtShadow.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtShadow.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtShadow.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtShadow.Location = New System.Drawing.Point(543, 80)
        Me.txtShadow.MaxLength = 3
        Me.txtShadow.Name = "txtShadow"
        Me.txtShadow.ReadOnly = True
        Me.txtShadow.Size = New System.Drawing.Size(22, 13)
        Me.txtShadow.TabIndex = 69
        Me.txtShadow.TabStop = False
        Me.txtShadow.Text = "50"
        Me.txtShadow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tkbShadow
        '
        Me.tkbShadow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tkbShadow.AutoSize = False
        Me.tkbShadow.Location = New System.Drawing.Point(573, 76)
        Me.tkbShadow.Maximum = 100
        Me.tkbShadow.Name = "tkbShadow"
        Me.tkbShadow.Size = New System.Drawing.Size(165, 24)
        Me.tkbShadow.TabIndex = 70
        Me.tkbShadow.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tkbShadow.Value = 50
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(499, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 12)
        Me.Label10.TabIndex = 68
        Me.Label10.Text = "透明度"
        '
        'pnlShadow
        '
        Me.pnlShadow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlShadow.BackColor = System.Drawing.Color.White
        Me.pnlShadow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlShadow.Location = New System.Drawing.Point(443, 76)
        Me.pnlShadow.Name = "pnlShadow"
        Me.pnlShadow.Size = New System.Drawing.Size(30, 20)
        Me.pnlShadow.TabIndex = 66
        '
        'btnShadow
        '
        Me.btnShadow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShadow.BackgroundImage = CType(resources.GetObject("btnShadow.BackgroundImage"), System.Drawing.Image)
        Me.btnShadow.Location = New System.Drawing.Point(474, 77)
        Me.btnShadow.Name = "btnShadow"
        Me.btnShadow.Size = New System.Drawing.Size(18, 18)
        Me.btnShadow.TabIndex = 67
        '
        'chkShadow
        '
        Me.chkShadow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShadow.AutoSize = True
        Me.chkShadow.Location = New System.Drawing.Point(403, 79)
        Me.chkShadow.Name = "chkShadow"
        Me.chkShadow.Size = New System.Drawing.Size(36, 16)
        Me.chkShadow.TabIndex = 65
        Me.chkShadow.Text = "影"
        Me.chkShadow.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.Location = New System.Drawing.Point(704, 101)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(49, 23)
        Me.btnPreview.TabIndex = 55
        Me.btnPreview.Text = "確 認"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(544, 106)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 64
        Me.Label9.Text = "余白"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(641, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 12)
        Me.Label7.TabIndex = 63
        Me.Label7.Text = "Y"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(579, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 12)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = "X"
        '
        'txtAlpha
        '
        Me.txtAlpha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAlpha.BackColor = System.Drawing.SystemColors.Control
        Me.txtAlpha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAlpha.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAlpha.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtAlpha.Location = New System.Drawing.Point(543, 52)
        Me.txtAlpha.MaxLength = 3
        Me.txtAlpha.Name = "txtAlpha"
        Me.txtAlpha.ReadOnly = True
        Me.txtAlpha.Size = New System.Drawing.Size(22, 13)
        Me.txtAlpha.TabIndex = 60
        Me.txtAlpha.TabStop = False
        Me.txtAlpha.Text = "100"
        Me.txtAlpha.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tkbAlpha
        '
        Me.tkbAlpha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tkbAlpha.AutoSize = False
        Me.tkbAlpha.Location = New System.Drawing.Point(573, 48)
        Me.tkbAlpha.Maximum = 100
        Me.tkbAlpha.Name = "tkbAlpha"
        Me.tkbAlpha.Size = New System.Drawing.Size(165, 24)
        Me.tkbAlpha.TabIndex = 61
        Me.tkbAlpha.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tkbAlpha.Value = 100
        '
        'txtSpace2
        '
        Me.txtSpace2.Location = New System.Drawing.Point(656, 103)
        Me.txtSpace2.MaxLength = 6
        Me.txtSpace2.Name = "txtSpace2"
        Me.txtSpace2.Size = New System.Drawing.Size(41, 19)
        Me.txtSpace2.TabIndex = 53
        '
        'txtSpace1
        '
        Me.txtSpace1.Location = New System.Drawing.Point(594, 103)
        Me.txtSpace1.MaxLength = 6
        Me.txtSpace1.Name = "txtSpace1"
        Me.txtSpace1.Size = New System.Drawing.Size(41, 19)
        Me.txtSpace1.TabIndex = 54
        '
        'lblAlpha
        '
        Me.lblAlpha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAlpha.AutoSize = True
        Me.lblAlpha.Location = New System.Drawing.Point(499, 53)
        Me.lblAlpha.Name = "lblAlpha"
        Me.lblAlpha.Size = New System.Drawing.Size(41, 12)
        Me.lblAlpha.TabIndex = 59
        Me.lblAlpha.Text = "透明度"
        '
        'pnlColor
        '
        Me.pnlColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlColor.BackColor = System.Drawing.Color.White
        Me.pnlColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlColor.Location = New System.Drawing.Point(443, 50)
        Me.pnlColor.Name = "pnlColor"
        Me.pnlColor.Size = New System.Drawing.Size(30, 20)
        Me.pnlColor.TabIndex = 57
        '
        'btnColor
        '
        Me.btnColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnColor.BackgroundImage = CType(resources.GetObject("btnColor.BackgroundImage"), System.Drawing.Image)
        Me.btnColor.Location = New System.Drawing.Point(473, 50)
        Me.btnColor.Name = "btnColor"
        Me.btnColor.Size = New System.Drawing.Size(18, 18)
        Me.btnColor.TabIndex = 58
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(409, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 12)
        Me.Label8.TabIndex = 56
        Me.Label8.Text = "カラー"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 52
        Me.Label5.Text = "位置指定"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optXKind3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.optXKind2)
        Me.Panel2.Controls.Add(Me.optXKind1)
        Me.Panel2.Location = New System.Drawing.Point(82, 101)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(220, 25)
        Me.Panel2.TabIndex = 51
        '
        'optXKind3
        '
        Me.optXKind3.AutoSize = True
        Me.optXKind3.Location = New System.Drawing.Point(167, 3)
        Me.optXKind3.Name = "optXKind3"
        Me.optXKind3.Size = New System.Drawing.Size(47, 16)
        Me.optXKind3.TabIndex = 14
        Me.optXKind3.TabStop = True
        Me.optXKind3.Text = "中央"
        Me.optXKind3.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "横位置"
        '
        'optXKind2
        '
        Me.optXKind2.AutoSize = True
        Me.optXKind2.Location = New System.Drawing.Point(109, 3)
        Me.optXKind2.Name = "optXKind2"
        Me.optXKind2.Size = New System.Drawing.Size(53, 16)
        Me.optXKind2.TabIndex = 2
        Me.optXKind2.TabStop = True
        Me.optXKind2.Text = "右から"
        Me.optXKind2.UseVisualStyleBackColor = True
        '
        'optXKind1
        '
        Me.optXKind1.AutoSize = True
        Me.optXKind1.Location = New System.Drawing.Point(50, 3)
        Me.optXKind1.Name = "optXKind1"
        Me.optXKind1.Size = New System.Drawing.Size(53, 16)
        Me.optXKind1.TabIndex = 0
        Me.optXKind1.TabStop = True
        Me.optXKind1.Text = "左から"
        Me.optXKind1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optYKind3)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.optYKind2)
        Me.Panel1.Controls.Add(Me.optYKind1)
        Me.Panel1.Location = New System.Drawing.Point(313, 101)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(218, 25)
        Me.Panel1.TabIndex = 50
        '
        'optYKind3
        '
        Me.optYKind3.AutoSize = True
        Me.optYKind3.Location = New System.Drawing.Point(164, 3)
        Me.optYKind3.Name = "optYKind3"
        Me.optYKind3.Size = New System.Drawing.Size(47, 16)
        Me.optYKind3.TabIndex = 15
        Me.optYKind3.TabStop = True
        Me.optYKind3.Text = "中央"
        Me.optYKind3.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "縦位置"
        '
        'optYKind2
        '
        Me.optYKind2.AutoSize = True
        Me.optYKind2.Location = New System.Drawing.Point(105, 3)
        Me.optYKind2.Name = "optYKind2"
        Me.optYKind2.Size = New System.Drawing.Size(53, 16)
        Me.optYKind2.TabIndex = 2
        Me.optYKind2.TabStop = True
        Me.optYKind2.Text = "下から"
        Me.optYKind2.UseVisualStyleBackColor = True
        '
        'optYKind1
        '
        Me.optYKind1.AutoSize = True
        Me.optYKind1.Location = New System.Drawing.Point(50, 3)
        Me.optYKind1.Name = "optYKind1"
        Me.optYKind1.Size = New System.Drawing.Size(53, 16)
        Me.optYKind1.TabIndex = 0
        Me.optYKind1.TabStop = True
        Me.optYKind1.Text = "上から"
        Me.optYKind1.UseVisualStyleBackColor = True
        '
        'btnFontDialog
        '
        Me.btnFontDialog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFontDialog.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFontDialog.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.btnFontDialog.Location = New System.Drawing.Point(374, 50)
        Me.btnFontDialog.Name = "btnFontDialog"
        Me.btnFontDialog.Size = New System.Drawing.Size(23, 19)
        Me.btnFontDialog.TabIndex = 49
        Me.btnFontDialog.Text = "▼"
        Me.btnFontDialog.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(42, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 12)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "フォント"
        '
        'txtFontInfo
        '
        Me.txtFontInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFontInfo.BackColor = System.Drawing.SystemColors.Window
        Me.txtFontInfo.Location = New System.Drawing.Point(82, 50)
        Me.txtFontInfo.Name = "txtFontInfo"
        Me.txtFontInfo.ReadOnly = True
        Me.txtFontInfo.Size = New System.Drawing.Size(290, 19)
        Me.txtFontInfo.TabIndex = 47
        '
        'txtTextLen
        '
        Me.txtTextLen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTextLen.Location = New System.Drawing.Point(82, 27)
        Me.txtTextLen.Name = "txtTextLen"
        Me.txtTextLen.Size = New System.Drawing.Size(540, 19)
        Me.txtTextLen.TabIndex = 45
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "表示文字"
        '
        'pnlPreview
        '
        Me.pnlPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPreview.AutoScroll = True
        Me.pnlPreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPreview.Controls.Add(Me.lblDumy)
        Me.pnlPreview.Controls.Add(Me.picPreview)
        Me.pnlPreview.Location = New System.Drawing.Point(22, 182)
        Me.pnlPreview.Name = "pnlPreview"
        Me.pnlPreview.Size = New System.Drawing.Size(737, 203)
        Me.pnlPreview.TabIndex = 44
        '
        'lblDumy
        '
        Me.lblDumy.AutoSize = True
        Me.lblDumy.Location = New System.Drawing.Point(630, 46)
        Me.lblDumy.Name = "lblDumy"
        Me.lblDumy.Size = New System.Drawing.Size(31, 12)
        Me.lblDumy.TabIndex = 43
        Me.lblDumy.Text = "ダミー"
        Me.lblDumy.Visible = False
        '
        'picPreview
        '
        Me.picPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPreview.Location = New System.Drawing.Point(8, 8)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(84, 64)
        Me.picPreview.TabIndex = 0
        Me.picPreview.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 79)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 12)
        Me.Label11.TabIndex = 76
        Me.Label11.Text = "アンチエイリアス"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.optAntiAliasOff)
        Me.Panel3.Controls.Add(Me.optAntiAliasOn)
        Me.Panel3.Location = New System.Drawing.Point(82, 73)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(103, 25)
        Me.Panel3.TabIndex = 75
        '
        'optAntiAliasOff
        '
        Me.optAntiAliasOff.AutoSize = True
        Me.optAntiAliasOff.Location = New System.Drawing.Point(50, 4)
        Me.optAntiAliasOff.Name = "optAntiAliasOff"
        Me.optAntiAliasOff.Size = New System.Drawing.Size(40, 16)
        Me.optAntiAliasOff.TabIndex = 2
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
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(759, 101)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(49, 23)
        Me.btnSave.TabIndex = 77
        Me.btnSave.Text = "保 存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.Location = New System.Drawing.Point(813, 101)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(49, 23)
        Me.BtnClose.TabIndex = 78
        Me.BtnClose.Text = "閉じる"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(629, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(233, 12)
        Me.Label12.TabIndex = 79
        Me.Label12.Text = "改行する場合は、改行位置に「#CRLF#」を入力"
        '
        'lblPercent
        '
        Me.lblPercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPercent.AutoSize = True
        Me.lblPercent.Location = New System.Drawing.Point(566, 53)
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.Size = New System.Drawing.Size(11, 12)
        Me.lblPercent.TabIndex = 80
        Me.lblPercent.Text = "%"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(566, 81)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(11, 12)
        Me.Label15.TabIndex = 81
        Me.Label15.Text = "%"
        '
        'FclsWriteCom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(869, 512)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblPercent)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtShadowY)
        Me.Controls.Add(Me.txtShadowX)
        Me.Controls.Add(Me.txtShadow)
        Me.Controls.Add(Me.tkbShadow)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.pnlShadow)
        Me.Controls.Add(Me.btnShadow)
        Me.Controls.Add(Me.chkShadow)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtAlpha)
        Me.Controls.Add(Me.tkbAlpha)
        Me.Controls.Add(Me.txtSpace2)
        Me.Controls.Add(Me.txtSpace1)
        Me.Controls.Add(Me.lblAlpha)
        Me.Controls.Add(Me.pnlColor)
        Me.Controls.Add(Me.btnColor)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnFontDialog)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFontInfo)
        Me.Controls.Add(Me.txtTextLen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlPreview)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(885, 550)
        Me.Name = "FclsWriteCom"
        Me.ShowInTaskbar = False
        Me.Text = "fclsWriteCom"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.tkbShadow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbAlpha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlPreview.ResumeLayout(False)
        Me.pnlPreview.PerformLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents imgButtonsPictures As System.Windows.Forms.ImageList
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents tbbEnd As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbSeparator1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbFirst As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbPre As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbNext As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbLast As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbSeparator2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbHand As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbFit As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbb100 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbPlus As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbMinus As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtShadowY As System.Windows.Forms.TextBox
    Friend WithEvents txtShadowX As System.Windows.Forms.TextBox
    Friend WithEvents txtShadow As System.Windows.Forms.TextBox
    Friend WithEvents tkbShadow As System.Windows.Forms.TrackBar
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents pnlShadow As System.Windows.Forms.Panel
    Friend WithEvents btnShadow As System.Windows.Forms.Button
    Friend WithEvents chkShadow As System.Windows.Forms.CheckBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAlpha As System.Windows.Forms.TextBox
    Friend WithEvents tkbAlpha As System.Windows.Forms.TrackBar
    Friend WithEvents txtSpace2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSpace1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAlpha As System.Windows.Forms.Label
    Friend WithEvents pnlColor As System.Windows.Forms.Panel
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents optXKind3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents optXKind2 As System.Windows.Forms.RadioButton
    Friend WithEvents optXKind1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optYKind3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents optYKind2 As System.Windows.Forms.RadioButton
    Friend WithEvents optYKind1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnFontDialog As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFontInfo As System.Windows.Forms.TextBox
    Friend WithEvents txtTextLen As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlPreview As System.Windows.Forms.Panel
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents tsslPath As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslScale As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents optAntiAliasOff As System.Windows.Forms.RadioButton
    Friend WithEvents optAntiAliasOn As System.Windows.Forms.RadioButton
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblDumy As System.Windows.Forms.Label
    Friend WithEvents lblPercent As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
