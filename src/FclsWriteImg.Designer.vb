<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FclsWriteImg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FclsWriteImg))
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
        Me.tbbHand = New System.Windows.Forms.ToolBarButton()
        Me.tbbFit = New System.Windows.Forms.ToolBarButton()
        Me.tbb100 = New System.Windows.Forms.ToolBarButton()
        Me.tbbPlus = New System.Windows.Forms.ToolBarButton()
        Me.tbbMinus = New System.Windows.Forms.ToolBarButton()
        Me.imgButtonsPictures = New System.Windows.Forms.ImageList(Me.components)
        Me.txtImgPth = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnImgDir = New System.Windows.Forms.Button()
        Me.lblAlpha2 = New System.Windows.Forms.Label()
        Me.tkbAlpha = New System.Windows.Forms.TrackBar()
        Me.txtAlpha = New System.Windows.Forms.TextBox()
        Me.lblAlpha = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSpace2 = New System.Windows.Forms.TextBox()
        Me.txtSpace1 = New System.Windows.Forms.TextBox()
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
        Me.pnlPreview = New System.Windows.Forms.Panel()
        Me.picPreview = New System.Windows.Forms.PictureBox()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.lblRatio = New System.Windows.Forms.Label()
        Me.tkbRatio = New System.Windows.Forms.TrackBar()
        Me.txtRatio = New System.Windows.Forms.TextBox()
        Me.chkRatio = New System.Windows.Forms.CheckBox()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.tkbAlpha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlPreview.SuspendLayout()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tkbRatio, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolBar1.TabIndex = 6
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
        'txtImgPth
        '
        Me.txtImgPth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImgPth.Location = New System.Drawing.Point(77, 27)
        Me.txtImgPth.Name = "txtImgPth"
        Me.txtImgPth.Size = New System.Drawing.Size(734, 19)
        Me.txtImgPth.TabIndex = 47
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "挿入画像"
        '
        'btnImgDir
        '
        Me.btnImgDir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImgDir.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImgDir.Location = New System.Drawing.Point(817, 25)
        Me.btnImgDir.Name = "btnImgDir"
        Me.btnImgDir.Size = New System.Drawing.Size(40, 23)
        Me.btnImgDir.TabIndex = 49
        Me.btnImgDir.Text = "参照"
        '
        'lblAlpha2
        '
        Me.lblAlpha2.AutoSize = True
        Me.lblAlpha2.Location = New System.Drawing.Point(99, 58)
        Me.lblAlpha2.Name = "lblAlpha2"
        Me.lblAlpha2.Size = New System.Drawing.Size(11, 12)
        Me.lblAlpha2.TabIndex = 51
        Me.lblAlpha2.Text = "%"
        '
        'tkbAlpha
        '
        Me.tkbAlpha.AutoSize = False
        Me.tkbAlpha.Location = New System.Drawing.Point(111, 52)
        Me.tkbAlpha.Maximum = 100
        Me.tkbAlpha.Minimum = 10
        Me.tkbAlpha.Name = "tkbAlpha"
        Me.tkbAlpha.Size = New System.Drawing.Size(195, 24)
        Me.tkbAlpha.TabIndex = 52
        Me.tkbAlpha.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tkbAlpha.Value = 100
        '
        'txtAlpha
        '
        Me.txtAlpha.BackColor = System.Drawing.SystemColors.Control
        Me.txtAlpha.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAlpha.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAlpha.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtAlpha.Location = New System.Drawing.Point(77, 56)
        Me.txtAlpha.MaxLength = 3
        Me.txtAlpha.Name = "txtAlpha"
        Me.txtAlpha.Size = New System.Drawing.Size(20, 13)
        Me.txtAlpha.TabIndex = 50
        Me.txtAlpha.TabStop = False
        Me.txtAlpha.Text = "100"
        Me.txtAlpha.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAlpha
        '
        Me.lblAlpha.AutoSize = True
        Me.lblAlpha.Location = New System.Drawing.Point(30, 57)
        Me.lblAlpha.Name = "lblAlpha"
        Me.lblAlpha.Size = New System.Drawing.Size(41, 12)
        Me.lblAlpha.TabIndex = 60
        Me.lblAlpha.Text = "透明度"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(808, 82)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(49, 23)
        Me.Button1.TabIndex = 89
        Me.Button1.Text = "閉じる"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(754, 82)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(49, 23)
        Me.btnSave.TabIndex = 88
        Me.btnSave.Text = "保 存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.Location = New System.Drawing.Point(699, 82)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(49, 23)
        Me.btnPreview.TabIndex = 84
        Me.btnPreview.Text = "確 認"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(539, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 12)
        Me.Label9.TabIndex = 87
        Me.Label9.Text = "余白"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(636, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 12)
        Me.Label7.TabIndex = 86
        Me.Label7.Text = "Y"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(574, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 12)
        Me.Label6.TabIndex = 85
        Me.Label6.Text = "X"
        '
        'txtSpace2
        '
        Me.txtSpace2.Location = New System.Drawing.Point(651, 84)
        Me.txtSpace2.MaxLength = 6
        Me.txtSpace2.Name = "txtSpace2"
        Me.txtSpace2.Size = New System.Drawing.Size(41, 19)
        Me.txtSpace2.TabIndex = 82
        '
        'txtSpace1
        '
        Me.txtSpace1.Location = New System.Drawing.Point(589, 84)
        Me.txtSpace1.MaxLength = 6
        Me.txtSpace1.Name = "txtSpace1"
        Me.txtSpace1.Size = New System.Drawing.Size(41, 19)
        Me.txtSpace1.TabIndex = 83
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "位置指定"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optXKind3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.optXKind2)
        Me.Panel2.Controls.Add(Me.optXKind1)
        Me.Panel2.Location = New System.Drawing.Point(77, 82)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(220, 25)
        Me.Panel2.TabIndex = 80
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
        Me.Panel1.Location = New System.Drawing.Point(308, 82)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(218, 25)
        Me.Panel1.TabIndex = 79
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
        'pnlPreview
        '
        Me.pnlPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPreview.AutoScroll = True
        Me.pnlPreview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPreview.Controls.Add(Me.picPreview)
        Me.pnlPreview.Location = New System.Drawing.Point(41, 195)
        Me.pnlPreview.Name = "pnlPreview"
        Me.pnlPreview.Size = New System.Drawing.Size(737, 203)
        Me.pnlPreview.TabIndex = 90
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
        Me.lblNumber.Location = New System.Drawing.Point(769, 8)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(92, 16)
        Me.lblNumber.TabIndex = 91
        Me.lblNumber.Text = "9999 / 9999"
        Me.lblNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRatio
        '
        Me.lblRatio.AutoSize = True
        Me.lblRatio.Location = New System.Drawing.Point(494, 58)
        Me.lblRatio.Name = "lblRatio"
        Me.lblRatio.Size = New System.Drawing.Size(11, 12)
        Me.lblRatio.TabIndex = 94
        Me.lblRatio.Text = "%"
        '
        'tkbRatio
        '
        Me.tkbRatio.AutoSize = False
        Me.tkbRatio.Location = New System.Drawing.Point(506, 52)
        Me.tkbRatio.Maximum = 100
        Me.tkbRatio.Minimum = 10
        Me.tkbRatio.Name = "tkbRatio"
        Me.tkbRatio.Size = New System.Drawing.Size(195, 24)
        Me.tkbRatio.TabIndex = 95
        Me.tkbRatio.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tkbRatio.Value = 100
        '
        'txtRatio
        '
        Me.txtRatio.BackColor = System.Drawing.SystemColors.Control
        Me.txtRatio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtRatio.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRatio.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtRatio.Location = New System.Drawing.Point(472, 56)
        Me.txtRatio.MaxLength = 3
        Me.txtRatio.Name = "txtRatio"
        Me.txtRatio.Size = New System.Drawing.Size(20, 13)
        Me.txtRatio.TabIndex = 93
        Me.txtRatio.TabStop = False
        Me.txtRatio.Text = "100"
        Me.txtRatio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkRatio
        '
        Me.chkRatio.AutoSize = True
        Me.chkRatio.Location = New System.Drawing.Point(330, 57)
        Me.chkRatio.Name = "chkRatio"
        Me.chkRatio.Size = New System.Drawing.Size(136, 16)
        Me.chkRatio.TabIndex = 96
        Me.chkRatio.Text = "画像横幅に対する比率"
        Me.chkRatio.UseVisualStyleBackColor = True
        '
        'fclsWriteImg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(869, 512)
        Me.Controls.Add(Me.chkRatio)
        Me.Controls.Add(Me.lblRatio)
        Me.Controls.Add(Me.tkbRatio)
        Me.Controls.Add(Me.txtRatio)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.pnlPreview)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSpace2)
        Me.Controls.Add(Me.txtSpace1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblAlpha)
        Me.Controls.Add(Me.lblAlpha2)
        Me.Controls.Add(Me.tkbAlpha)
        Me.Controls.Add(Me.txtAlpha)
        Me.Controls.Add(Me.btnImgDir)
        Me.Controls.Add(Me.txtImgPth)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(885, 550)
        Me.Name = "fclsWriteImg"
        Me.Text = "fclsWriteImg"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.tkbAlpha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlPreview.ResumeLayout(False)
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tkbRatio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslPath As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslScale As System.Windows.Forms.ToolStripStatusLabel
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
    Friend WithEvents imgButtonsPictures As System.Windows.Forms.ImageList
    Friend WithEvents txtImgPth As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnImgDir As System.Windows.Forms.Button
    Friend WithEvents lblAlpha2 As System.Windows.Forms.Label
    Friend WithEvents tkbAlpha As System.Windows.Forms.TrackBar
    Friend WithEvents txtAlpha As System.Windows.Forms.TextBox
    Friend WithEvents lblAlpha As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSpace2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSpace1 As System.Windows.Forms.TextBox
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
    Friend WithEvents pnlPreview As System.Windows.Forms.Panel
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents lblRatio As System.Windows.Forms.Label
    Friend WithEvents tkbRatio As System.Windows.Forms.TrackBar
    Friend WithEvents txtRatio As System.Windows.Forms.TextBox
    Friend WithEvents chkRatio As System.Windows.Forms.CheckBox
End Class
