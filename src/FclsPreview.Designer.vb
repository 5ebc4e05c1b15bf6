<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FclsPreview
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub

	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FclsPreview))
		Me.imgButtonsPictures = New System.Windows.Forms.ImageList(Me.components)
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
		Me.tsslPath = New System.Windows.Forms.ToolStripStatusLabel()
		Me.tsslScale = New System.Windows.Forms.ToolStripStatusLabel()
		Me.ToolBar1 = New System.Windows.Forms.ToolBar()
		Me.tbbEnd = New System.Windows.Forms.ToolBarButton()
		Me.tbbSave = New System.Windows.Forms.ToolBarButton()
		Me.tbbSeparator1 = New System.Windows.Forms.ToolBarButton()
		Me.tbbFirst = New System.Windows.Forms.ToolBarButton()
		Me.tbbPre = New System.Windows.Forms.ToolBarButton()
		Me.tbbNext = New System.Windows.Forms.ToolBarButton()
		Me.tbbLast = New System.Windows.Forms.ToolBarButton()
		Me.tbbSeparator2 = New System.Windows.Forms.ToolBarButton()
		Me.tbbDetail = New System.Windows.Forms.ToolBarButton()
		Me.tbbSeparator3 = New System.Windows.Forms.ToolBarButton()
		Me.tbbHand = New System.Windows.Forms.ToolBarButton()
		Me.tbbFit = New System.Windows.Forms.ToolBarButton()
		Me.tbb100 = New System.Windows.Forms.ToolBarButton()
		Me.tbbPlus = New System.Windows.Forms.ToolBarButton()
		Me.tbbMinus = New System.Windows.Forms.ToolBarButton()
		Me.tbbRotation_l = New System.Windows.Forms.ToolBarButton()
		Me.tbbRotation_r = New System.Windows.Forms.ToolBarButton()
		Me.pnlDetail1 = New System.Windows.Forms.Panel()
		Me.txtDirectory = New System.Windows.Forms.TextBox()
		Me.lblDirectoryLabel = New System.Windows.Forms.Label()
		Me.lblCreatTime = New System.Windows.Forms.Label()
		Me.lblCreatTimeLabel = New System.Windows.Forms.Label()
		Me.lblSize2 = New System.Windows.Forms.Label()
		Me.lblSize2Label = New System.Windows.Forms.Label()
		Me.lblSize1 = New System.Windows.Forms.Label()
		Me.lblSize1Label = New System.Windows.Forms.Label()
		Me.lblKind = New System.Windows.Forms.Label()
		Me.lblKindLabel = New System.Windows.Forms.Label()
		Me.lblBName = New System.Windows.Forms.Label()
		Me.lblBNameLabel = New System.Windows.Forms.Label()
		Me.txtName = New System.Windows.Forms.TextBox()
		Me.lblName = New System.Windows.Forms.Label()
		Me.pnlDetail2 = New System.Windows.Forms.Panel()
		Me.pnlPreview = New System.Windows.Forms.Panel()
		Me.picPreview = New System.Windows.Forms.PictureBox()
		Me.lblNumber = New System.Windows.Forms.Label()
		Me.StatusStrip1.SuspendLayout()
		Me.pnlDetail1.SuspendLayout()
		Me.pnlPreview.SuspendLayout()
		CType(Me.picPreview,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'imgButtonsPictures
		'
		Me.imgButtonsPictures.ImageStream = CType(resources.GetObject("imgButtonsPictures.ImageStream"),System.Windows.Forms.ImageListStreamer)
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
		Me.StatusStrip1.Size = New System.Drawing.Size(484, 23)
		Me.StatusStrip1.TabIndex = 0
		Me.StatusStrip1.Text = "StatusStrip1"
		'
		'tsslPath
		'
		Me.tsslPath.Name = "tsslPath"
		Me.tsslPath.Size = New System.Drawing.Size(410, 18)
		Me.tsslPath.Spring = true
		Me.tsslPath.Text = "tsslPath"
		Me.tsslPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'tsslScale
		'
		Me.tsslScale.Name = "tsslScale"
		Me.tsslScale.Size = New System.Drawing.Size(59, 18)
		Me.tsslScale.Text = "tsslScale"
		Me.tsslScale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'ToolBar1
		'
		Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
		Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbEnd, Me.tbbSave, Me.tbbSeparator1, Me.tbbFirst, Me.tbbPre, Me.tbbNext, Me.tbbLast, Me.tbbSeparator2, Me.tbbDetail, Me.tbbSeparator3, Me.tbbHand, Me.tbbFit, Me.tbb100, Me.tbbPlus, Me.tbbMinus, Me.tbbRotation_l, Me.tbbRotation_r})
		Me.ToolBar1.DropDownArrows = true
		Me.ToolBar1.ImageList = Me.imgButtonsPictures
		Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
		Me.ToolBar1.Name = "ToolBar1"
		Me.ToolBar1.ShowToolTips = true
		Me.ToolBar1.Size = New System.Drawing.Size(484, 28)
		Me.ToolBar1.TabIndex = 4
		Me.ToolBar1.TabStop = true
		Me.ToolBar1.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
		Me.ToolBar1.Wrappable = false
		'
		'tbbEnd
		'
		Me.tbbEnd.ImageIndex = 12
		Me.tbbEnd.Name = "tbbEnd"
		'
		'tbbSave
		'
		Me.tbbSave.Enabled = false
		Me.tbbSave.ImageIndex = 7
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
		'tbbSeparator2
		'
		Me.tbbSeparator2.Name = "tbbSeparator2"
		Me.tbbSeparator2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
		'
		'tbbDetail
		'
		Me.tbbDetail.ImageIndex = 13
		Me.tbbDetail.Name = "tbbDetail"
		Me.tbbDetail.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
		Me.tbbDetail.ToolTipText = "画像情報を表示"
		'
		'tbbSeparator3
		'
		Me.tbbSeparator3.Name = "tbbSeparator3"
		Me.tbbSeparator3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
		'
		'tbbHand
		'
		Me.tbbHand.Enabled = false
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
		'tbbRotation_l
		'
		Me.tbbRotation_l.ImageIndex = 5
		Me.tbbRotation_l.Name = "tbbRotation_l"
		Me.tbbRotation_l.ToolTipText = "左に90度回転"
		'
		'tbbRotation_r
		'
		Me.tbbRotation_r.ImageIndex = 6
		Me.tbbRotation_r.Name = "tbbRotation_r"
		Me.tbbRotation_r.ToolTipText = "右に90度回転"
		'
		'pnlDetail1
		'
		Me.pnlDetail1.BackColor = System.Drawing.Color.White
		Me.pnlDetail1.Controls.Add(Me.txtDirectory)
		Me.pnlDetail1.Controls.Add(Me.lblDirectoryLabel)
		Me.pnlDetail1.Controls.Add(Me.lblCreatTime)
		Me.pnlDetail1.Controls.Add(Me.lblCreatTimeLabel)
		Me.pnlDetail1.Controls.Add(Me.lblSize2)
		Me.pnlDetail1.Controls.Add(Me.lblSize2Label)
		Me.pnlDetail1.Controls.Add(Me.lblSize1)
		Me.pnlDetail1.Controls.Add(Me.lblSize1Label)
		Me.pnlDetail1.Controls.Add(Me.lblKind)
		Me.pnlDetail1.Controls.Add(Me.lblKindLabel)
		Me.pnlDetail1.Controls.Add(Me.lblBName)
		Me.pnlDetail1.Controls.Add(Me.lblBNameLabel)
		Me.pnlDetail1.Controls.Add(Me.txtName)
		Me.pnlDetail1.Controls.Add(Me.lblName)
		Me.pnlDetail1.Location = New System.Drawing.Point(16, 148)
		Me.pnlDetail1.Name = "pnlDetail1"
		Me.pnlDetail1.Size = New System.Drawing.Size(260, 160)
		Me.pnlDetail1.TabIndex = 7
		Me.pnlDetail1.Visible = false
		'
		'txtDirectory
		'
		Me.txtDirectory.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtDirectory.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtDirectory.Location = New System.Drawing.Point(68, 136)
		Me.txtDirectory.Name = "txtDirectory"
		Me.txtDirectory.Size = New System.Drawing.Size(184, 12)
		Me.txtDirectory.TabIndex = 18
		Me.txtDirectory.TabStop = false
		Me.txtDirectory.Text = "C:\"
		'
		'lblDirectoryLabel
		'
		Me.lblDirectoryLabel.AutoSize = true
		Me.lblDirectoryLabel.Location = New System.Drawing.Point(34, 136)
		Me.lblDirectoryLabel.Name = "lblDirectoryLabel"
		Me.lblDirectoryLabel.Size = New System.Drawing.Size(29, 12)
		Me.lblDirectoryLabel.TabIndex = 16
		Me.lblDirectoryLabel.Text = "場所"
		'
		'lblCreatTime
		'
		Me.lblCreatTime.Location = New System.Drawing.Point(68, 116)
		Me.lblCreatTime.Name = "lblCreatTime"
		Me.lblCreatTime.Size = New System.Drawing.Size(184, 16)
		Me.lblCreatTime.TabIndex = 15
		Me.lblCreatTime.Text = "2005/11/11 00:00:00"
		'
		'lblCreatTimeLabel
		'
		Me.lblCreatTimeLabel.AutoSize = true
		Me.lblCreatTimeLabel.Location = New System.Drawing.Point(9, 116)
		Me.lblCreatTimeLabel.Name = "lblCreatTimeLabel"
		Me.lblCreatTimeLabel.Size = New System.Drawing.Size(53, 12)
		Me.lblCreatTimeLabel.TabIndex = 14
		Me.lblCreatTimeLabel.Text = "更新日時"
		'
		'lblSize2
		'
		Me.lblSize2.Location = New System.Drawing.Point(68, 96)
		Me.lblSize2.Name = "lblSize2"
		Me.lblSize2.Size = New System.Drawing.Size(184, 16)
		Me.lblSize2.TabIndex = 13
		Me.lblSize2.Text = "15KB ( 14800 バイト )"
		'
		'lblSize2Label
		'
		Me.lblSize2Label.AutoSize = true
		Me.lblSize2Label.Location = New System.Drawing.Point(29, 96)
		Me.lblSize2Label.Name = "lblSize2Label"
		Me.lblSize2Label.Size = New System.Drawing.Size(34, 12)
		Me.lblSize2Label.TabIndex = 12
		Me.lblSize2Label.Text = "サイズ"
		'
		'lblSize1
		'
		Me.lblSize1.Location = New System.Drawing.Point(68, 76)
		Me.lblSize1.Name = "lblSize1"
		Me.lblSize1.Size = New System.Drawing.Size(184, 16)
		Me.lblSize1.TabIndex = 11
		Me.lblSize1.Text = "1000 X 1000"
		'
		'lblSize1Label
		'
		Me.lblSize1Label.AutoSize = true
		Me.lblSize1Label.Location = New System.Drawing.Point(28, 76)
		Me.lblSize1Label.Name = "lblSize1Label"
		Me.lblSize1Label.Size = New System.Drawing.Size(34, 12)
		Me.lblSize1Label.TabIndex = 10
		Me.lblSize1Label.Text = "大きさ"
		'
		'lblKind
		'
		Me.lblKind.BackColor = System.Drawing.Color.White
		Me.lblKind.Location = New System.Drawing.Point(68, 10)
		Me.lblKind.Name = "lblKind"
		Me.lblKind.Size = New System.Drawing.Size(60, 16)
		Me.lblKind.TabIndex = 9
		Me.lblKind.Text = "JPEG"
		'
		'lblKindLabel
		'
		Me.lblKindLabel.AutoSize = true
		Me.lblKindLabel.Location = New System.Drawing.Point(34, 10)
		Me.lblKindLabel.Name = "lblKindLabel"
		Me.lblKindLabel.Size = New System.Drawing.Size(29, 12)
		Me.lblKindLabel.TabIndex = 8
		Me.lblKindLabel.Text = "種類"
		'
		'lblBName
		'
		Me.lblBName.Location = New System.Drawing.Point(68, 56)
		Me.lblBName.Name = "lblBName"
		Me.lblBName.Size = New System.Drawing.Size(184, 16)
		Me.lblBName.TabIndex = 7
		Me.lblBName.Text = "FileName"
		'
		'lblBNameLabel
		'
		Me.lblBNameLabel.AutoSize = true
		Me.lblBNameLabel.Location = New System.Drawing.Point(8, 56)
		Me.lblBNameLabel.Name = "lblBNameLabel"
		Me.lblBNameLabel.Size = New System.Drawing.Size(63, 12)
		Me.lblBNameLabel.TabIndex = 6
		Me.lblBNameLabel.Text = "（オリジナル）"
		'
		'txtName
		'
		Me.txtName.Location = New System.Drawing.Point(68, 30)
		Me.txtName.Name = "txtName"
		Me.txtName.Size = New System.Drawing.Size(184, 19)
		Me.txtName.TabIndex = 5
		'
		'lblName
		'
		Me.lblName.AutoSize = true
		Me.lblName.Location = New System.Drawing.Point(12, 34)
		Me.lblName.Name = "lblName"
		Me.lblName.Size = New System.Drawing.Size(51, 12)
		Me.lblName.TabIndex = 4
		Me.lblName.Text = "ファイル名"
		'
		'pnlDetail2
		'
		Me.pnlDetail2.BackColor = System.Drawing.Color.Silver
		Me.pnlDetail2.Location = New System.Drawing.Point(20, 152)
		Me.pnlDetail2.Name = "pnlDetail2"
		Me.pnlDetail2.Size = New System.Drawing.Size(260, 160)
		Me.pnlDetail2.TabIndex = 5
		Me.pnlDetail2.Visible = false
		'
		'pnlPreview
		'
		Me.pnlPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.pnlPreview.AutoScroll = true
		Me.pnlPreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.pnlPreview.Controls.Add(Me.picPreview)
		Me.pnlPreview.Location = New System.Drawing.Point(0, 25)
		Me.pnlPreview.Name = "pnlPreview"
		Me.pnlPreview.Size = New System.Drawing.Size(360, 107)
		Me.pnlPreview.TabIndex = 6
		'
		'picPreview
		'
		Me.picPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.picPreview.Location = New System.Drawing.Point(8, 8)
		Me.picPreview.Name = "picPreview"
		Me.picPreview.Size = New System.Drawing.Size(84, 64)
		Me.picPreview.TabIndex = 0
		Me.picPreview.TabStop = false
		'
		'lblNumber
		'
		Me.lblNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.lblNumber.Location = New System.Drawing.Point(387, 8)
		Me.lblNumber.Name = "lblNumber"
		Me.lblNumber.Size = New System.Drawing.Size(92, 16)
		Me.lblNumber.TabIndex = 8
		Me.lblNumber.Text = "9999 / 9999"
		Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'FclsPreview
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(484, 412)
		Me.Controls.Add(Me.lblNumber)
		Me.Controls.Add(Me.pnlDetail1)
		Me.Controls.Add(Me.pnlDetail2)
		Me.Controls.Add(Me.pnlPreview)
		Me.Controls.Add(Me.ToolBar1)
		Me.Controls.Add(Me.StatusStrip1)
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.MinimizeBox = false
		Me.MinimumSize = New System.Drawing.Size(500, 450)
		Me.Name = "fclsPreview"
		Me.ShowInTaskbar = false
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Preview"
		Me.StatusStrip1.ResumeLayout(false)
		Me.StatusStrip1.PerformLayout
		Me.pnlDetail1.ResumeLayout(false)
		Me.pnlDetail1.PerformLayout
		Me.pnlPreview.ResumeLayout(false)
		CType(Me.picPreview,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
		Me.PerformLayout

End Sub
	Friend WithEvents imgButtonsPictures As System.Windows.Forms.ImageList
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
	Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
	Friend WithEvents tbbEnd As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbSave As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbSeparator1 As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbFirst As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbPre As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbNext As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbLast As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbSeparator2 As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbDetail As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbSeparator3 As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbHand As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbFit As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbb100 As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbPlus As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbMinus As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbRotation_l As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbRotation_r As System.Windows.Forms.ToolBarButton
	Friend WithEvents pnlDetail1 As System.Windows.Forms.Panel
	Friend WithEvents txtDirectory As System.Windows.Forms.TextBox
	Friend WithEvents lblDirectoryLabel As System.Windows.Forms.Label
	Friend WithEvents lblCreatTime As System.Windows.Forms.Label
	Friend WithEvents lblCreatTimeLabel As System.Windows.Forms.Label
	Friend WithEvents lblSize2 As System.Windows.Forms.Label
	Friend WithEvents lblSize2Label As System.Windows.Forms.Label
	Friend WithEvents lblSize1 As System.Windows.Forms.Label
	Friend WithEvents lblSize1Label As System.Windows.Forms.Label
	Friend WithEvents lblKind As System.Windows.Forms.Label
	Friend WithEvents lblKindLabel As System.Windows.Forms.Label
	Friend WithEvents lblBName As System.Windows.Forms.Label
	Friend WithEvents lblBNameLabel As System.Windows.Forms.Label
	Friend WithEvents txtName As System.Windows.Forms.TextBox
	Friend WithEvents lblName As System.Windows.Forms.Label
	Friend WithEvents pnlDetail2 As System.Windows.Forms.Panel
	Friend WithEvents pnlPreview As System.Windows.Forms.Panel
	Friend WithEvents picPreview As System.Windows.Forms.PictureBox
	Friend WithEvents lblNumber As System.Windows.Forms.Label
	Friend WithEvents tsslPath As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents tsslScale As System.Windows.Forms.ToolStripStatusLabel
#End Region
End Class
