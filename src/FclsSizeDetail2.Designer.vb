<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FclsSizeDetail2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FclsSizeDetail2))
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnSaveDir = New System.Windows.Forms.Button()
        Me.txtBgImgDir = New System.Windows.Forms.TextBox()
        Me.optBgImg1 = New System.Windows.Forms.RadioButton()
        Me.optBgImg0 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlTypeB3 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.optPoint_h3 = New System.Windows.Forms.RadioButton()
        Me.optPoint_h2 = New System.Windows.Forms.RadioButton()
        Me.optPoint_h1 = New System.Windows.Forms.RadioButton()
        Me.pnlPcB3 = New System.Windows.Forms.Panel()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.pnlTypeB2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.optPoint_w3 = New System.Windows.Forms.RadioButton()
        Me.optPoint_w2 = New System.Windows.Forms.RadioButton()
        Me.optPoint_w1 = New System.Windows.Forms.RadioButton()
        Me.pnlPcB2 = New System.Windows.Forms.Panel()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.Panel1.SuspendLayout()
        Me.pnlTypeB3.SuspendLayout()
        Me.pnlPcB3.SuspendLayout()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTypeB2.SuspendLayout()
        Me.pnlPcB2.SuspendLayout()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnSaveDir)
        Me.Panel1.Controls.Add(Me.txtBgImgDir)
        Me.Panel1.Controls.Add(Me.optBgImg1)
        Me.Panel1.Controls.Add(Me.optBgImg0)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(618, 32)
        Me.Panel1.TabIndex = 16
        '
        'btnSaveDir
        '
        Me.btnSaveDir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveDir.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDir.Location = New System.Drawing.Point(568, 3)
        Me.btnSaveDir.Name = "btnSaveDir"
        Me.btnSaveDir.Size = New System.Drawing.Size(40, 23)
        Me.btnSaveDir.TabIndex = 25
        Me.btnSaveDir.Text = "参照"
        '
        'txtBgImgDir
        '
        Me.txtBgImgDir.Location = New System.Drawing.Point(152, 5)
        Me.txtBgImgDir.Name = "txtBgImgDir"
        Me.txtBgImgDir.Size = New System.Drawing.Size(410, 19)
        Me.txtBgImgDir.TabIndex = 3
        '
        'optBgImg1
        '
        Me.optBgImg1.AutoSize = True
        Me.optBgImg1.Location = New System.Drawing.Point(111, 6)
        Me.optBgImg1.Name = "optBgImg1"
        Me.optBgImg1.Size = New System.Drawing.Size(41, 16)
        Me.optBgImg1.TabIndex = 2
        Me.optBgImg1.TabStop = True
        Me.optBgImg1.Text = "あり"
        Me.optBgImg1.UseVisualStyleBackColor = True
        '
        'optBgImg0
        '
        Me.optBgImg0.AutoSize = True
        Me.optBgImg0.Checked = True
        Me.optBgImg0.Location = New System.Drawing.Point(63, 6)
        Me.optBgImg0.Name = "optBgImg0"
        Me.optBgImg0.Size = New System.Drawing.Size(42, 16)
        Me.optBgImg0.TabIndex = 1
        Me.optBgImg0.TabStop = True
        Me.optBgImg0.Text = "なし"
        Me.optBgImg0.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "背景画像"
        '
        'pnlTypeB3
        '
        Me.pnlTypeB3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTypeB3.Controls.Add(Me.Label5)
        Me.pnlTypeB3.Controls.Add(Me.optPoint_h3)
        Me.pnlTypeB3.Controls.Add(Me.optPoint_h2)
        Me.pnlTypeB3.Controls.Add(Me.optPoint_h1)
        Me.pnlTypeB3.Controls.Add(Me.pnlPcB3)
        Me.pnlTypeB3.Location = New System.Drawing.Point(316, 42)
        Me.pnlTypeB3.Name = "pnlTypeB3"
        Me.pnlTypeB3.Size = New System.Drawing.Size(306, 92)
        Me.pnlTypeB3.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 12)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "横長の時"
        '
        'optPoint_h3
        '
        Me.optPoint_h3.Location = New System.Drawing.Point(232, 64)
        Me.optPoint_h3.Name = "optPoint_h3"
        Me.optPoint_h3.Size = New System.Drawing.Size(48, 24)
        Me.optPoint_h3.TabIndex = 21
        Me.optPoint_h3.Text = "下"
        '
        'optPoint_h2
        '
        Me.optPoint_h2.Checked = True
        Me.optPoint_h2.Location = New System.Drawing.Point(164, 64)
        Me.optPoint_h2.Name = "optPoint_h2"
        Me.optPoint_h2.Size = New System.Drawing.Size(60, 24)
        Me.optPoint_h2.TabIndex = 20
        Me.optPoint_h2.TabStop = True
        Me.optPoint_h2.Text = "中央"
        '
        'optPoint_h1
        '
        Me.optPoint_h1.Location = New System.Drawing.Point(104, 64)
        Me.optPoint_h1.Name = "optPoint_h1"
        Me.optPoint_h1.Size = New System.Drawing.Size(48, 24)
        Me.optPoint_h1.TabIndex = 19
        Me.optPoint_h1.Text = "上"
        '
        'pnlPcB3
        '
        Me.pnlPcB3.Controls.Add(Me.PictureBox22)
        Me.pnlPcB3.Controls.Add(Me.PictureBox23)
        Me.pnlPcB3.Controls.Add(Me.PictureBox25)
        Me.pnlPcB3.Location = New System.Drawing.Point(92, 4)
        Me.pnlPcB3.Name = "pnlPcB3"
        Me.pnlPcB3.Size = New System.Drawing.Size(188, 60)
        Me.pnlPcB3.TabIndex = 18
        '
        'PictureBox22
        '
        Me.PictureBox22.Image = CType(resources.GetObject("PictureBox22.Image"), System.Drawing.Image)
        Me.PictureBox22.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox22.TabIndex = 13
        Me.PictureBox22.TabStop = False
        '
        'PictureBox23
        '
        Me.PictureBox23.Image = CType(resources.GetObject("PictureBox23.Image"), System.Drawing.Image)
        Me.PictureBox23.Location = New System.Drawing.Point(67, 3)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox23.TabIndex = 15
        Me.PictureBox23.TabStop = False
        '
        'PictureBox25
        '
        Me.PictureBox25.Image = CType(resources.GetObject("PictureBox25.Image"), System.Drawing.Image)
        Me.PictureBox25.Location = New System.Drawing.Point(131, 3)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox25.TabIndex = 17
        Me.PictureBox25.TabStop = False
        '
        'pnlTypeB2
        '
        Me.pnlTypeB2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTypeB2.Controls.Add(Me.Label4)
        Me.pnlTypeB2.Controls.Add(Me.optPoint_w3)
        Me.pnlTypeB2.Controls.Add(Me.optPoint_w2)
        Me.pnlTypeB2.Controls.Add(Me.optPoint_w1)
        Me.pnlTypeB2.Controls.Add(Me.pnlPcB2)
        Me.pnlTypeB2.Location = New System.Drawing.Point(4, 42)
        Me.pnlTypeB2.Name = "pnlTypeB2"
        Me.pnlTypeB2.Size = New System.Drawing.Size(306, 92)
        Me.pnlTypeB2.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 12)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "縦長の時"
        '
        'optPoint_w3
        '
        Me.optPoint_w3.Location = New System.Drawing.Point(232, 64)
        Me.optPoint_w3.Name = "optPoint_w3"
        Me.optPoint_w3.Size = New System.Drawing.Size(48, 24)
        Me.optPoint_w3.TabIndex = 21
        Me.optPoint_w3.Text = "右"
        '
        'optPoint_w2
        '
        Me.optPoint_w2.Checked = True
        Me.optPoint_w2.Location = New System.Drawing.Point(164, 64)
        Me.optPoint_w2.Name = "optPoint_w2"
        Me.optPoint_w2.Size = New System.Drawing.Size(60, 24)
        Me.optPoint_w2.TabIndex = 20
        Me.optPoint_w2.TabStop = True
        Me.optPoint_w2.Text = "中央"
        '
        'optPoint_w1
        '
        Me.optPoint_w1.Location = New System.Drawing.Point(104, 64)
        Me.optPoint_w1.Name = "optPoint_w1"
        Me.optPoint_w1.Size = New System.Drawing.Size(48, 24)
        Me.optPoint_w1.TabIndex = 19
        Me.optPoint_w1.Text = "左"
        '
        'pnlPcB2
        '
        Me.pnlPcB2.Controls.Add(Me.PictureBox21)
        Me.pnlPcB2.Controls.Add(Me.PictureBox24)
        Me.pnlPcB2.Controls.Add(Me.PictureBox26)
        Me.pnlPcB2.Location = New System.Drawing.Point(92, 4)
        Me.pnlPcB2.Name = "pnlPcB2"
        Me.pnlPcB2.Size = New System.Drawing.Size(188, 60)
        Me.pnlPcB2.TabIndex = 18
        '
        'PictureBox21
        '
        Me.PictureBox21.Image = CType(resources.GetObject("PictureBox21.Image"), System.Drawing.Image)
        Me.PictureBox21.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox21.TabIndex = 13
        Me.PictureBox21.TabStop = False
        '
        'PictureBox24
        '
        Me.PictureBox24.Image = CType(resources.GetObject("PictureBox24.Image"), System.Drawing.Image)
        Me.PictureBox24.Location = New System.Drawing.Point(67, 3)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox24.TabIndex = 15
        Me.PictureBox24.TabStop = False
        '
        'PictureBox26
        '
        Me.PictureBox26.Image = CType(resources.GetObject("PictureBox26.Image"), System.Drawing.Image)
        Me.PictureBox26.Location = New System.Drawing.Point(131, 3)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox26.TabIndex = 17
        Me.PictureBox26.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(233, 140)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(317, 140)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "キャンセル"
        '
        'txtType
        '
        Me.txtType.Location = New System.Drawing.Point(567, 144)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(47, 19)
        Me.txtType.TabIndex = 19
        Me.txtType.Visible = False
        '
        'FclsSizeDetail2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(629, 174)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlTypeB3)
        Me.Controls.Add(Me.pnlTypeB2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FclsSizeDetail2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "詳細設定"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlTypeB3.ResumeLayout(False)
        Me.pnlTypeB3.PerformLayout()
        Me.pnlPcB3.ResumeLayout(False)
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTypeB2.ResumeLayout(False)
        Me.pnlTypeB2.PerformLayout()
        Me.pnlPcB2.ResumeLayout(False)
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSaveDir As System.Windows.Forms.Button
    Friend WithEvents txtBgImgDir As System.Windows.Forms.TextBox
    Friend WithEvents optBgImg1 As System.Windows.Forms.RadioButton
    Friend WithEvents optBgImg0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pnlTypeB3 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents optPoint_h3 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_h2 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_h1 As System.Windows.Forms.RadioButton
    Friend WithEvents pnlPcB3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlTypeB2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents optPoint_w3 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_w2 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_w1 As System.Windows.Forms.RadioButton
    Friend WithEvents pnlPcB2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtType As System.Windows.Forms.TextBox
End Class
