<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FclsMarginSetUp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FclsMarginSetUp))
        Me.imgButtonsPictures = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsslPath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslScale = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.tbbFirst = New System.Windows.Forms.ToolBarButton()
        Me.tbbPre = New System.Windows.Forms.ToolBarButton()
        Me.tbbNext = New System.Windows.Forms.ToolBarButton()
        Me.tbbLast = New System.Windows.Forms.ToolBarButton()
        Me.tbbSeparator3 = New System.Windows.Forms.ToolBarButton()
        Me.tbbHand = New System.Windows.Forms.ToolBarButton()
        Me.tbbFit = New System.Windows.Forms.ToolBarButton()
        Me.tbb100 = New System.Windows.Forms.ToolBarButton()
        Me.tbbPlus = New System.Windows.Forms.ToolBarButton()
        Me.tbbMinus = New System.Windows.Forms.ToolBarButton()
        Me.pnlPreview = New System.Windows.Forms.Panel()
        Me.picPreview = New System.Windows.Forms.PictureBox()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtGosa = New System.Windows.Forms.TextBox()
        Me.lblGosa = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblBgColor = New System.Windows.Forms.Label()
        Me.pnlBgColor = New System.Windows.Forms.Panel()
        Me.btnBgColor = New System.Windows.Forms.Button()
        Me.lblImgMargin_px = New System.Windows.Forms.Label()
        Me.lblImgMargin = New System.Windows.Forms.Label()
        Me.txtImgMargin = New System.Windows.Forms.TextBox()
        Me.lblBuffer = New System.Windows.Forms.Label()
        Me.txtBuffer = New System.Windows.Forms.TextBox()
        Me.lblBuffer_px = New System.Windows.Forms.Label()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.txtS1 = New System.Windows.Forms.TextBox()
        Me.lblTop_px = New System.Windows.Forms.Label()
        Me.lblRight = New System.Windows.Forms.Label()
        Me.lblTop = New System.Windows.Forms.Label()
        Me.lblRight_px = New System.Windows.Forms.Label()
        Me.txtS3 = New System.Windows.Forms.TextBox()
        Me.lblUnder_px = New System.Windows.Forms.Label()
        Me.lblLeft_px = New System.Windows.Forms.Label()
        Me.lblUnder = New System.Windows.Forms.Label()
        Me.lblLeft = New System.Windows.Forms.Label()
        Me.txtS4 = New System.Windows.Forms.TextBox()
        Me.txtS2 = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.StatusStrip1.SuspendLayout()
        Me.pnlPreview.SuspendLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.imgButtonsPictures.Images.SetKeyName(11, "")
        Me.imgButtonsPictures.Images.SetKeyName(12, "")
        Me.imgButtonsPictures.Images.SetKeyName(13, "")
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslPath, Me.tsslScale})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 389)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(699, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsslPath
        '
        Me.tsslPath.Name = "tsslPath"
        Me.tsslPath.Size = New System.Drawing.Size(633, 17)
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
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbFirst, Me.tbbPre, Me.tbbNext, Me.tbbLast, Me.tbbSeparator3, Me.tbbHand, Me.tbbFit, Me.tbb100, Me.tbbPlus, Me.tbbMinus})
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.imgButtonsPictures
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(699, 28)
        Me.ToolBar1.TabIndex = 4
        Me.ToolBar1.TabStop = True
        Me.ToolBar1.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.ToolBar1.Wrappable = False
        '
        'tbbFirst
        '
        Me.tbbFirst.ImageIndex = 8
        Me.tbbFirst.Name = "tbbFirst"
        Me.tbbFirst.ToolTipText = "初めの画像"
        '
        'tbbPre
        '
        Me.tbbPre.ImageIndex = 9
        Me.tbbPre.Name = "tbbPre"
        Me.tbbPre.ToolTipText = "前の画像"
        '
        'tbbNext
        '
        Me.tbbNext.ImageIndex = 10
        Me.tbbNext.Name = "tbbNext"
        Me.tbbNext.ToolTipText = "次の画像"
        '
        'tbbLast
        '
        Me.tbbLast.ImageIndex = 11
        Me.tbbLast.Name = "tbbLast"
        Me.tbbLast.ToolTipText = "最後の画像"
        '
        'tbbSeparator3
        '
        Me.tbbSeparator3.Name = "tbbSeparator3"
        Me.tbbSeparator3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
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
        'pnlPreview
        '
        Me.pnlPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPreview.AutoScroll = True
        Me.pnlPreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPreview.Controls.Add(Me.picPreview)
        Me.pnlPreview.Location = New System.Drawing.Point(0, 91)
        Me.pnlPreview.Name = "pnlPreview"
        Me.pnlPreview.Size = New System.Drawing.Size(575, 106)
        Me.pnlPreview.TabIndex = 6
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
        'lblNumber
        '
        Me.lblNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNumber.Location = New System.Drawing.Point(602, 8)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(92, 16)
        Me.lblNumber.TabIndex = 8
        Me.lblNumber.Text = "9999 / 9999"
        Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.txtGosa)
        Me.Panel1.Controls.Add(Me.lblGosa)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.lblBgColor)
        Me.Panel1.Controls.Add(Me.pnlBgColor)
        Me.Panel1.Controls.Add(Me.btnBgColor)
        Me.Panel1.Controls.Add(Me.lblImgMargin_px)
        Me.Panel1.Controls.Add(Me.lblImgMargin)
        Me.Panel1.Controls.Add(Me.txtImgMargin)
        Me.Panel1.Controls.Add(Me.lblBuffer)
        Me.Panel1.Controls.Add(Me.txtBuffer)
        Me.Panel1.Controls.Add(Me.lblBuffer_px)
        Me.Panel1.Controls.Add(Me.lblStart)
        Me.Panel1.Controls.Add(Me.txtS1)
        Me.Panel1.Controls.Add(Me.lblTop_px)
        Me.Panel1.Controls.Add(Me.lblRight)
        Me.Panel1.Controls.Add(Me.lblTop)
        Me.Panel1.Controls.Add(Me.lblRight_px)
        Me.Panel1.Controls.Add(Me.txtS3)
        Me.Panel1.Controls.Add(Me.lblUnder_px)
        Me.Panel1.Controls.Add(Me.lblLeft_px)
        Me.Panel1.Controls.Add(Me.lblUnder)
        Me.Panel1.Controls.Add(Me.lblLeft)
        Me.Panel1.Controls.Add(Me.txtS4)
        Me.Panel1.Controls.Add(Me.txtS2)
        Me.Panel1.Location = New System.Drawing.Point(5, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(689, 58)
        Me.Panel1.TabIndex = 9
        '
        'txtGosa
        '
        Me.txtGosa.Location = New System.Drawing.Point(490, 28)
        Me.txtGosa.Name = "txtGosa"
        Me.txtGosa.Size = New System.Drawing.Size(25, 19)
        Me.txtGosa.TabIndex = 95
        Me.txtGosa.Text = "20"
        '
        'lblGosa
        '
        Me.lblGosa.AutoSize = True
        Me.lblGosa.Location = New System.Drawing.Point(395, 31)
        Me.lblGosa.Name = "lblGosa"
        Me.lblGosa.Size = New System.Drawing.Size(89, 12)
        Me.lblGosa.TabIndex = 94
        Me.lblGosa.Text = "余白色許容範囲"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(605, 26)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 93
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(524, 26)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 92
        Me.btnSave.Text = "保 存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblBgColor
        '
        Me.lblBgColor.AutoSize = True
        Me.lblBgColor.Location = New System.Drawing.Point(292, 31)
        Me.lblBgColor.Name = "lblBgColor"
        Me.lblBgColor.Size = New System.Drawing.Size(41, 12)
        Me.lblBgColor.TabIndex = 89
        Me.lblBgColor.Text = "余白色"
        '
        'pnlBgColor
        '
        Me.pnlBgColor.BackColor = System.Drawing.Color.White
        Me.pnlBgColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlBgColor.Location = New System.Drawing.Point(338, 27)
        Me.pnlBgColor.Name = "pnlBgColor"
        Me.pnlBgColor.Size = New System.Drawing.Size(32, 20)
        Me.pnlBgColor.TabIndex = 90
        '
        'btnBgColor
        '
        Me.btnBgColor.BackgroundImage = CType(resources.GetObject("btnBgColor.BackgroundImage"), System.Drawing.Image)
        Me.btnBgColor.Location = New System.Drawing.Point(371, 27)
        Me.btnBgColor.Name = "btnBgColor"
        Me.btnBgColor.Size = New System.Drawing.Size(18, 18)
        Me.btnBgColor.TabIndex = 91
        '
        'lblImgMargin_px
        '
        Me.lblImgMargin_px.AutoSize = True
        Me.lblImgMargin_px.Location = New System.Drawing.Point(258, 35)
        Me.lblImgMargin_px.Name = "lblImgMargin_px"
        Me.lblImgMargin_px.Size = New System.Drawing.Size(17, 12)
        Me.lblImgMargin_px.TabIndex = 88
        Me.lblImgMargin_px.Text = "px"
        '
        'lblImgMargin
        '
        Me.lblImgMargin.AutoSize = True
        Me.lblImgMargin.Location = New System.Drawing.Point(155, 31)
        Me.lblImgMargin.Name = "lblImgMargin"
        Me.lblImgMargin.Size = New System.Drawing.Size(53, 12)
        Me.lblImgMargin.TabIndex = 87
        Me.lblImgMargin.Text = "画像余白"
        '
        'txtImgMargin
        '
        Me.txtImgMargin.Location = New System.Drawing.Point(214, 28)
        Me.txtImgMargin.Name = "txtImgMargin"
        Me.txtImgMargin.Size = New System.Drawing.Size(41, 19)
        Me.txtImgMargin.TabIndex = 86
        Me.txtImgMargin.Text = "0"
        '
        'lblBuffer
        '
        Me.lblBuffer.AutoSize = True
        Me.lblBuffer.Location = New System.Drawing.Point(32, 31)
        Me.lblBuffer.Name = "lblBuffer"
        Me.lblBuffer.Size = New System.Drawing.Size(37, 12)
        Me.lblBuffer.TabIndex = 83
        Me.lblBuffer.Text = "バッファ"
        '
        'txtBuffer
        '
        Me.txtBuffer.Location = New System.Drawing.Point(75, 28)
        Me.txtBuffer.Name = "txtBuffer"
        Me.txtBuffer.Size = New System.Drawing.Size(41, 19)
        Me.txtBuffer.TabIndex = 84
        Me.txtBuffer.Text = "0"
        '
        'lblBuffer_px
        '
        Me.lblBuffer_px.AutoSize = True
        Me.lblBuffer_px.Location = New System.Drawing.Point(119, 35)
        Me.lblBuffer_px.Name = "lblBuffer_px"
        Me.lblBuffer_px.Size = New System.Drawing.Size(17, 12)
        Me.lblBuffer_px.TabIndex = 85
        Me.lblBuffer_px.Text = "px"
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.Location = New System.Drawing.Point(5, 6)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(64, 12)
        Me.lblStart.TabIndex = 70
        Me.lblStart.Text = "スタート位置"
        '
        'txtS1
        '
        Me.txtS1.Location = New System.Drawing.Point(98, 3)
        Me.txtS1.Name = "txtS1"
        Me.txtS1.Size = New System.Drawing.Size(25, 19)
        Me.txtS1.TabIndex = 71
        Me.txtS1.Text = "30"
        '
        'lblTop_px
        '
        Me.lblTop_px.AutoSize = True
        Me.lblTop_px.Location = New System.Drawing.Point(126, 10)
        Me.lblTop_px.Name = "lblTop_px"
        Me.lblTop_px.Size = New System.Drawing.Size(17, 12)
        Me.lblTop_px.TabIndex = 72
        Me.lblTop_px.Text = "px"
        '
        'lblRight
        '
        Me.lblRight.AutoSize = True
        Me.lblRight.Location = New System.Drawing.Point(310, 6)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(23, 12)
        Me.lblRight.TabIndex = 82
        Me.lblRight.Text = "右："
        '
        'lblTop
        '
        Me.lblTop.AutoSize = True
        Me.lblTop.Location = New System.Drawing.Point(73, 6)
        Me.lblTop.Name = "lblTop"
        Me.lblTop.Size = New System.Drawing.Size(23, 12)
        Me.lblTop.TabIndex = 73
        Me.lblTop.Text = "上："
        '
        'lblRight_px
        '
        Me.lblRight_px.AutoSize = True
        Me.lblRight_px.Location = New System.Drawing.Point(365, 10)
        Me.lblRight_px.Name = "lblRight_px"
        Me.lblRight_px.Size = New System.Drawing.Size(17, 12)
        Me.lblRight_px.TabIndex = 81
        Me.lblRight_px.Text = "px"
        '
        'txtS3
        '
        Me.txtS3.Location = New System.Drawing.Point(253, 3)
        Me.txtS3.Name = "txtS3"
        Me.txtS3.Size = New System.Drawing.Size(25, 19)
        Me.txtS3.TabIndex = 74
        Me.txtS3.Text = "30"
        '
        'lblUnder_px
        '
        Me.lblUnder_px.AutoSize = True
        Me.lblUnder_px.Location = New System.Drawing.Point(203, 10)
        Me.lblUnder_px.Name = "lblUnder_px"
        Me.lblUnder_px.Size = New System.Drawing.Size(17, 12)
        Me.lblUnder_px.TabIndex = 79
        Me.lblUnder_px.Text = "px"
        '
        'lblLeft_px
        '
        Me.lblLeft_px.AutoSize = True
        Me.lblLeft_px.Location = New System.Drawing.Point(281, 10)
        Me.lblLeft_px.Name = "lblLeft_px"
        Me.lblLeft_px.Size = New System.Drawing.Size(17, 12)
        Me.lblLeft_px.TabIndex = 75
        Me.lblLeft_px.Text = "px"
        '
        'lblUnder
        '
        Me.lblUnder.AutoSize = True
        Me.lblUnder.Location = New System.Drawing.Point(148, 6)
        Me.lblUnder.Name = "lblUnder"
        Me.lblUnder.Size = New System.Drawing.Size(23, 12)
        Me.lblUnder.TabIndex = 78
        Me.lblUnder.Text = "下："
        '
        'lblLeft
        '
        Me.lblLeft.AutoSize = True
        Me.lblLeft.Location = New System.Drawing.Point(226, 6)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(23, 12)
        Me.lblLeft.TabIndex = 76
        Me.lblLeft.Text = "左："
        '
        'txtS4
        '
        Me.txtS4.Location = New System.Drawing.Point(337, 3)
        Me.txtS4.Name = "txtS4"
        Me.txtS4.Size = New System.Drawing.Size(25, 19)
        Me.txtS4.TabIndex = 80
        Me.txtS4.Text = "30"
        '
        'txtS2
        '
        Me.txtS2.Location = New System.Drawing.Point(175, 3)
        Me.txtS2.Name = "txtS2"
        Me.txtS2.Size = New System.Drawing.Size(25, 19)
        Me.txtS2.TabIndex = 77
        Me.txtS2.Text = "30"
        '
        'Timer1
        '
        '
        'HelpProvider1
        '
        '
        'FclsMarginSetUp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(699, 411)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.pnlPreview)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(715, 450)
        Me.Name = "FclsMarginSetUp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fclsMarginSetUp"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlPreview.ResumeLayout(False)
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgButtonsPictures As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents tbbFirst As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbPre As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbNext As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbLast As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbSeparator3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbHand As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbFit As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbb100 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbPlus As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbMinus As System.Windows.Forms.ToolBarButton
    Friend WithEvents pnlPreview As System.Windows.Forms.Panel
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents tsslPath As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslScale As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents txtS1 As System.Windows.Forms.TextBox
    Friend WithEvents lblTop_px As System.Windows.Forms.Label
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents lblTop As System.Windows.Forms.Label
    Friend WithEvents lblRight_px As System.Windows.Forms.Label
    Friend WithEvents txtS3 As System.Windows.Forms.TextBox
    Friend WithEvents lblUnder_px As System.Windows.Forms.Label
    Friend WithEvents lblLeft_px As System.Windows.Forms.Label
    Friend WithEvents lblUnder As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents txtS4 As System.Windows.Forms.TextBox
    Friend WithEvents txtS2 As System.Windows.Forms.TextBox
    Friend WithEvents lblBuffer As System.Windows.Forms.Label
    Friend WithEvents txtBuffer As System.Windows.Forms.TextBox
    Friend WithEvents lblImgMargin_px As System.Windows.Forms.Label
    Friend WithEvents lblImgMargin As System.Windows.Forms.Label
    Friend WithEvents txtImgMargin As System.Windows.Forms.TextBox
    Friend WithEvents lblBgColor As System.Windows.Forms.Label
    Friend WithEvents pnlBgColor As System.Windows.Forms.Panel
    Friend WithEvents btnBgColor As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblBuffer_px As System.Windows.Forms.Label
    Friend WithEvents txtGosa As System.Windows.Forms.TextBox
    Friend WithEvents lblGosa As System.Windows.Forms.Label
End Class
