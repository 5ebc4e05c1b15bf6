<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FclsSizeDetail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FclsSizeDetail))
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnSaveDir = New System.Windows.Forms.Button
        Me.txtBgImgDir = New System.Windows.Forms.TextBox
        Me.optBgImg1 = New System.Windows.Forms.RadioButton
        Me.optBgImg0 = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.pnlTypeB3 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.optPoint_h3 = New System.Windows.Forms.RadioButton
        Me.optPoint_h2 = New System.Windows.Forms.RadioButton
        Me.optPoint_h1 = New System.Windows.Forms.RadioButton
        Me.pnlPcB3 = New System.Windows.Forms.Panel
        Me.PictureBox22 = New System.Windows.Forms.PictureBox
        Me.PictureBox23 = New System.Windows.Forms.PictureBox
        Me.PictureBox25 = New System.Windows.Forms.PictureBox
        Me.pnlTypeB2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.optPoint_w3 = New System.Windows.Forms.RadioButton
        Me.optPoint_w2 = New System.Windows.Forms.RadioButton
        Me.optPoint_w1 = New System.Windows.Forms.RadioButton
        Me.pnlPcB2 = New System.Windows.Forms.Panel
        Me.PictureBox21 = New System.Windows.Forms.PictureBox
        Me.PictureBox24 = New System.Windows.Forms.PictureBox
        Me.PictureBox26 = New System.Windows.Forms.PictureBox
        Me.pnlTypeB1 = New System.Windows.Forms.Panel
        Me.pnlPcB1 = New System.Windows.Forms.Panel
        Me.PictureBox20 = New System.Windows.Forms.PictureBox
        Me.PictureBox19 = New System.Windows.Forms.PictureBox
        Me.optPoint_2 = New System.Windows.Forms.RadioButton
        Me.optPoint_1 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlTypeD = New System.Windows.Forms.Panel
        Me.pnlPcD = New System.Windows.Forms.Panel
        Me.PictureBox18 = New System.Windows.Forms.PictureBox
        Me.PictureBox17 = New System.Windows.Forms.PictureBox
        Me.PictureBox16 = New System.Windows.Forms.PictureBox
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.optPoint_b9 = New System.Windows.Forms.RadioButton
        Me.optPoint_b8 = New System.Windows.Forms.RadioButton
        Me.optPoint_b7 = New System.Windows.Forms.RadioButton
        Me.optPoint_b6 = New System.Windows.Forms.RadioButton
        Me.optPoint_b5 = New System.Windows.Forms.RadioButton
        Me.optPoint_b4 = New System.Windows.Forms.RadioButton
        Me.optPoint_b3 = New System.Windows.Forms.RadioButton
        Me.optPoint_b2 = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.optPoint_b1 = New System.Windows.Forms.RadioButton
        Me.pnlTypeC = New System.Windows.Forms.Panel
        Me.pnlPcC = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.optPoint_s9 = New System.Windows.Forms.RadioButton
        Me.optPoint_s8 = New System.Windows.Forms.RadioButton
        Me.optPoint_s7 = New System.Windows.Forms.RadioButton
        Me.optPoint_s6 = New System.Windows.Forms.RadioButton
        Me.optPoint_s5 = New System.Windows.Forms.RadioButton
        Me.optPoint_s4 = New System.Windows.Forms.RadioButton
        Me.optPoint_s3 = New System.Windows.Forms.RadioButton
        Me.optPoint_s2 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.optPoint_s1 = New System.Windows.Forms.RadioButton
        Me.pnlTypeA = New System.Windows.Forms.Panel
        Me.lblCaseSmall = New System.Windows.Forms.Label
        Me.cmbCaseSmall = New System.Windows.Forms.ComboBox
        Me.lblCaseBig = New System.Windows.Forms.Label
        Me.cmbCaseBig = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtType = New System.Windows.Forms.TextBox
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
        Me.pnlTypeB1.SuspendLayout()
        Me.pnlPcB1.SuspendLayout()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTypeD.SuspendLayout()
        Me.pnlPcD.SuspendLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTypeC.SuspendLayout()
        Me.pnlPcC.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTypeA.SuspendLayout()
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
        Me.Panel1.Size = New System.Drawing.Size(595, 32)
        Me.Panel1.TabIndex = 16
        '
        'btnSaveDir
        '
        Me.btnSaveDir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveDir.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDir.Location = New System.Drawing.Point(545, 3)
        Me.btnSaveDir.Name = "btnSaveDir"
        Me.btnSaveDir.Size = New System.Drawing.Size(40, 23)
        Me.btnSaveDir.TabIndex = 25
        Me.btnSaveDir.Text = "参照"
        '
        'txtBgImgDir
        '
        Me.txtBgImgDir.Location = New System.Drawing.Point(152, 5)
        Me.txtBgImgDir.Name = "txtBgImgDir"
        Me.txtBgImgDir.Size = New System.Drawing.Size(390, 19)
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
        Me.pnlTypeB3.Location = New System.Drawing.Point(292, 174)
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
        Me.pnlTypeB2.Location = New System.Drawing.Point(292, 78)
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
        'pnlTypeB1
        '
        Me.pnlTypeB1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTypeB1.Controls.Add(Me.pnlPcB1)
        Me.pnlTypeB1.Controls.Add(Me.optPoint_2)
        Me.pnlTypeB1.Controls.Add(Me.optPoint_1)
        Me.pnlTypeB1.Controls.Add(Me.Label3)
        Me.pnlTypeB1.Location = New System.Drawing.Point(4, 78)
        Me.pnlTypeB1.Name = "pnlTypeB1"
        Me.pnlTypeB1.Size = New System.Drawing.Size(284, 188)
        Me.pnlTypeB1.TabIndex = 13
        '
        'pnlPcB1
        '
        Me.pnlPcB1.Controls.Add(Me.PictureBox20)
        Me.pnlPcB1.Controls.Add(Me.PictureBox19)
        Me.pnlPcB1.Location = New System.Drawing.Point(60, 72)
        Me.pnlPcB1.Name = "pnlPcB1"
        Me.pnlPcB1.Size = New System.Drawing.Size(128, 60)
        Me.pnlPcB1.TabIndex = 19
        '
        'PictureBox20
        '
        Me.PictureBox20.Image = CType(resources.GetObject("PictureBox20.Image"), System.Drawing.Image)
        Me.PictureBox20.Location = New System.Drawing.Point(70, 3)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox20.TabIndex = 12
        Me.PictureBox20.TabStop = False
        '
        'PictureBox19
        '
        Me.PictureBox19.Image = CType(resources.GetObject("PictureBox19.Image"), System.Drawing.Image)
        Me.PictureBox19.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox19.TabIndex = 11
        Me.PictureBox19.TabStop = False
        '
        'optPoint_2
        '
        Me.optPoint_2.Location = New System.Drawing.Point(24, 52)
        Me.optPoint_2.Name = "optPoint_2"
        Me.optPoint_2.Size = New System.Drawing.Size(156, 16)
        Me.optPoint_2.TabIndex = 2
        Me.optPoint_2.Text = "指定サイズに合わせて伸縮"
        '
        'optPoint_1
        '
        Me.optPoint_1.Checked = True
        Me.optPoint_1.Location = New System.Drawing.Point(24, 28)
        Me.optPoint_1.Name = "optPoint_1"
        Me.optPoint_1.Size = New System.Drawing.Size(212, 16)
        Me.optPoint_1.TabIndex = 1
        Me.optPoint_1.TabStop = True
        Me.optPoint_1.Text = "アスペクト比を維持して長辺を合わせる"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "サイズ変更"
        '
        'pnlTypeD
        '
        Me.pnlTypeD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTypeD.Controls.Add(Me.pnlPcD)
        Me.pnlTypeD.Controls.Add(Me.optPoint_b9)
        Me.pnlTypeD.Controls.Add(Me.optPoint_b8)
        Me.pnlTypeD.Controls.Add(Me.optPoint_b7)
        Me.pnlTypeD.Controls.Add(Me.optPoint_b6)
        Me.pnlTypeD.Controls.Add(Me.optPoint_b5)
        Me.pnlTypeD.Controls.Add(Me.optPoint_b4)
        Me.pnlTypeD.Controls.Add(Me.optPoint_b3)
        Me.pnlTypeD.Controls.Add(Me.optPoint_b2)
        Me.pnlTypeD.Controls.Add(Me.Label2)
        Me.pnlTypeD.Controls.Add(Me.optPoint_b1)
        Me.pnlTypeD.Location = New System.Drawing.Point(4, 382)
        Me.pnlTypeD.Name = "pnlTypeD"
        Me.pnlTypeD.Size = New System.Drawing.Size(595, 108)
        Me.pnlTypeD.TabIndex = 12
        '
        'pnlPcD
        '
        Me.pnlPcD.Controls.Add(Me.PictureBox18)
        Me.pnlPcD.Controls.Add(Me.PictureBox17)
        Me.pnlPcD.Controls.Add(Me.PictureBox16)
        Me.pnlPcD.Controls.Add(Me.PictureBox15)
        Me.pnlPcD.Controls.Add(Me.PictureBox14)
        Me.pnlPcD.Controls.Add(Me.PictureBox13)
        Me.pnlPcD.Controls.Add(Me.PictureBox12)
        Me.pnlPcD.Controls.Add(Me.PictureBox11)
        Me.pnlPcD.Controls.Add(Me.PictureBox10)
        Me.pnlPcD.Location = New System.Drawing.Point(13, 23)
        Me.pnlPcD.Name = "pnlPcD"
        Me.pnlPcD.Size = New System.Drawing.Size(572, 60)
        Me.pnlPcD.TabIndex = 19
        '
        'PictureBox18
        '
        Me.PictureBox18.Image = CType(resources.GetObject("PictureBox18.Image"), System.Drawing.Image)
        Me.PictureBox18.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox18.TabIndex = 10
        Me.PictureBox18.TabStop = False
        '
        'PictureBox17
        '
        Me.PictureBox17.Image = CType(resources.GetObject("PictureBox17.Image"), System.Drawing.Image)
        Me.PictureBox17.Location = New System.Drawing.Point(67, 3)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox17.TabIndex = 11
        Me.PictureBox17.TabStop = False
        '
        'PictureBox16
        '
        Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
        Me.PictureBox16.Location = New System.Drawing.Point(131, 3)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox16.TabIndex = 12
        Me.PictureBox16.TabStop = False
        '
        'PictureBox15
        '
        Me.PictureBox15.Image = CType(resources.GetObject("PictureBox15.Image"), System.Drawing.Image)
        Me.PictureBox15.Location = New System.Drawing.Point(195, 3)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox15.TabIndex = 13
        Me.PictureBox15.TabStop = False
        '
        'PictureBox14
        '
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(259, 3)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox14.TabIndex = 14
        Me.PictureBox14.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(323, 3)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox13.TabIndex = 15
        Me.PictureBox13.TabStop = False
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(387, 3)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox12.TabIndex = 16
        Me.PictureBox12.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(451, 3)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox11.TabIndex = 17
        Me.PictureBox11.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(515, 3)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox10.TabIndex = 18
        Me.PictureBox10.TabStop = False
        '
        'optPoint_b9
        '
        Me.optPoint_b9.Location = New System.Drawing.Point(536, 80)
        Me.optPoint_b9.Name = "optPoint_b9"
        Me.optPoint_b9.Size = New System.Drawing.Size(48, 24)
        Me.optPoint_b9.TabIndex = 9
        Me.optPoint_b9.Text = "右下"
        '
        'optPoint_b8
        '
        Me.optPoint_b8.Location = New System.Drawing.Point(464, 80)
        Me.optPoint_b8.Name = "optPoint_b8"
        Me.optPoint_b8.Size = New System.Drawing.Size(60, 24)
        Me.optPoint_b8.TabIndex = 8
        Me.optPoint_b8.Text = "下中央"
        '
        'optPoint_b7
        '
        Me.optPoint_b7.Location = New System.Drawing.Point(408, 80)
        Me.optPoint_b7.Name = "optPoint_b7"
        Me.optPoint_b7.Size = New System.Drawing.Size(48, 24)
        Me.optPoint_b7.TabIndex = 7
        Me.optPoint_b7.Text = "左下"
        '
        'optPoint_b6
        '
        Me.optPoint_b6.Location = New System.Drawing.Point(336, 80)
        Me.optPoint_b6.Name = "optPoint_b6"
        Me.optPoint_b6.Size = New System.Drawing.Size(60, 24)
        Me.optPoint_b6.TabIndex = 6
        Me.optPoint_b6.Text = "右中央"
        '
        'optPoint_b5
        '
        Me.optPoint_b5.Checked = True
        Me.optPoint_b5.Location = New System.Drawing.Point(280, 80)
        Me.optPoint_b5.Name = "optPoint_b5"
        Me.optPoint_b5.Size = New System.Drawing.Size(48, 24)
        Me.optPoint_b5.TabIndex = 5
        Me.optPoint_b5.TabStop = True
        Me.optPoint_b5.Text = "中央"
        '
        'optPoint_b4
        '
        Me.optPoint_b4.Location = New System.Drawing.Point(208, 80)
        Me.optPoint_b4.Name = "optPoint_b4"
        Me.optPoint_b4.Size = New System.Drawing.Size(60, 24)
        Me.optPoint_b4.TabIndex = 4
        Me.optPoint_b4.Text = "左中央"
        '
        'optPoint_b3
        '
        Me.optPoint_b3.Location = New System.Drawing.Point(152, 80)
        Me.optPoint_b3.Name = "optPoint_b3"
        Me.optPoint_b3.Size = New System.Drawing.Size(48, 24)
        Me.optPoint_b3.TabIndex = 3
        Me.optPoint_b3.Text = "右上"
        '
        'optPoint_b2
        '
        Me.optPoint_b2.Location = New System.Drawing.Point(80, 80)
        Me.optPoint_b2.Name = "optPoint_b2"
        Me.optPoint_b2.Size = New System.Drawing.Size(60, 24)
        Me.optPoint_b2.TabIndex = 2
        Me.optPoint_b2.Text = "上中央"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(208, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "元の画像が指定サイズより大きい時の配置"
        '
        'optPoint_b1
        '
        Me.optPoint_b1.Location = New System.Drawing.Point(24, 80)
        Me.optPoint_b1.Name = "optPoint_b1"
        Me.optPoint_b1.Size = New System.Drawing.Size(48, 24)
        Me.optPoint_b1.TabIndex = 0
        Me.optPoint_b1.Text = "左上"
        '
        'pnlTypeC
        '
        Me.pnlTypeC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTypeC.Controls.Add(Me.pnlPcC)
        Me.pnlTypeC.Controls.Add(Me.optPoint_s9)
        Me.pnlTypeC.Controls.Add(Me.optPoint_s8)
        Me.pnlTypeC.Controls.Add(Me.optPoint_s7)
        Me.pnlTypeC.Controls.Add(Me.optPoint_s6)
        Me.pnlTypeC.Controls.Add(Me.optPoint_s5)
        Me.pnlTypeC.Controls.Add(Me.optPoint_s4)
        Me.pnlTypeC.Controls.Add(Me.optPoint_s3)
        Me.pnlTypeC.Controls.Add(Me.optPoint_s2)
        Me.pnlTypeC.Controls.Add(Me.Label1)
        Me.pnlTypeC.Controls.Add(Me.optPoint_s1)
        Me.pnlTypeC.Location = New System.Drawing.Point(4, 270)
        Me.pnlTypeC.Name = "pnlTypeC"
        Me.pnlTypeC.Size = New System.Drawing.Size(595, 108)
        Me.pnlTypeC.TabIndex = 11
        '
        'pnlPcC
        '
        Me.pnlPcC.Controls.Add(Me.PictureBox1)
        Me.pnlPcC.Controls.Add(Me.PictureBox3)
        Me.pnlPcC.Controls.Add(Me.PictureBox2)
        Me.pnlPcC.Controls.Add(Me.PictureBox4)
        Me.pnlPcC.Controls.Add(Me.PictureBox5)
        Me.pnlPcC.Controls.Add(Me.PictureBox6)
        Me.pnlPcC.Controls.Add(Me.PictureBox7)
        Me.pnlPcC.Controls.Add(Me.PictureBox8)
        Me.pnlPcC.Controls.Add(Me.PictureBox9)
        Me.pnlPcC.Location = New System.Drawing.Point(13, 23)
        Me.pnlPcC.Name = "pnlPcC"
        Me.pnlPcC.Size = New System.Drawing.Size(572, 60)
        Me.pnlPcC.TabIndex = 19
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(131, 3)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox3.TabIndex = 12
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(67, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(195, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox4.TabIndex = 13
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(259, 3)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox5.TabIndex = 14
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(323, 3)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox6.TabIndex = 15
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(387, 3)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox7.TabIndex = 16
        Me.PictureBox7.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(451, 3)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox8.TabIndex = 17
        Me.PictureBox8.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(515, 3)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox9.TabIndex = 18
        Me.PictureBox9.TabStop = False
        '
        'optPoint_s9
        '
        Me.optPoint_s9.Location = New System.Drawing.Point(536, 80)
        Me.optPoint_s9.Name = "optPoint_s9"
        Me.optPoint_s9.Size = New System.Drawing.Size(48, 24)
        Me.optPoint_s9.TabIndex = 9
        Me.optPoint_s9.Text = "右下"
        '
        'optPoint_s8
        '
        Me.optPoint_s8.Location = New System.Drawing.Point(464, 80)
        Me.optPoint_s8.Name = "optPoint_s8"
        Me.optPoint_s8.Size = New System.Drawing.Size(60, 24)
        Me.optPoint_s8.TabIndex = 8
        Me.optPoint_s8.Text = "下中央"
        '
        'optPoint_s7
        '
        Me.optPoint_s7.Location = New System.Drawing.Point(408, 80)
        Me.optPoint_s7.Name = "optPoint_s7"
        Me.optPoint_s7.Size = New System.Drawing.Size(48, 24)
        Me.optPoint_s7.TabIndex = 7
        Me.optPoint_s7.Text = "左下"
        '
        'optPoint_s6
        '
        Me.optPoint_s6.Location = New System.Drawing.Point(336, 80)
        Me.optPoint_s6.Name = "optPoint_s6"
        Me.optPoint_s6.Size = New System.Drawing.Size(60, 24)
        Me.optPoint_s6.TabIndex = 6
        Me.optPoint_s6.Text = "右中央"
        '
        'optPoint_s5
        '
        Me.optPoint_s5.Checked = True
        Me.optPoint_s5.Location = New System.Drawing.Point(280, 80)
        Me.optPoint_s5.Name = "optPoint_s5"
        Me.optPoint_s5.Size = New System.Drawing.Size(48, 24)
        Me.optPoint_s5.TabIndex = 5
        Me.optPoint_s5.TabStop = True
        Me.optPoint_s5.Text = "中央"
        '
        'optPoint_s4
        '
        Me.optPoint_s4.Location = New System.Drawing.Point(208, 80)
        Me.optPoint_s4.Name = "optPoint_s4"
        Me.optPoint_s4.Size = New System.Drawing.Size(60, 24)
        Me.optPoint_s4.TabIndex = 4
        Me.optPoint_s4.Text = "左中央"
        '
        'optPoint_s3
        '
        Me.optPoint_s3.Location = New System.Drawing.Point(152, 80)
        Me.optPoint_s3.Name = "optPoint_s3"
        Me.optPoint_s3.Size = New System.Drawing.Size(48, 24)
        Me.optPoint_s3.TabIndex = 3
        Me.optPoint_s3.Text = "右上"
        '
        'optPoint_s2
        '
        Me.optPoint_s2.Location = New System.Drawing.Point(80, 80)
        Me.optPoint_s2.Name = "optPoint_s2"
        Me.optPoint_s2.Size = New System.Drawing.Size(60, 24)
        Me.optPoint_s2.TabIndex = 2
        Me.optPoint_s2.Text = "上中央"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(207, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "元の画像が指定サイズより小さい時の配置"
        '
        'optPoint_s1
        '
        Me.optPoint_s1.Location = New System.Drawing.Point(24, 80)
        Me.optPoint_s1.Name = "optPoint_s1"
        Me.optPoint_s1.Size = New System.Drawing.Size(48, 24)
        Me.optPoint_s1.TabIndex = 0
        Me.optPoint_s1.Text = "左上"
        '
        'pnlTypeA
        '
        Me.pnlTypeA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTypeA.Controls.Add(Me.lblCaseSmall)
        Me.pnlTypeA.Controls.Add(Me.cmbCaseSmall)
        Me.pnlTypeA.Controls.Add(Me.lblCaseBig)
        Me.pnlTypeA.Controls.Add(Me.cmbCaseBig)
        Me.pnlTypeA.Location = New System.Drawing.Point(4, 42)
        Me.pnlTypeA.Name = "pnlTypeA"
        Me.pnlTypeA.Size = New System.Drawing.Size(595, 32)
        Me.pnlTypeA.TabIndex = 9
        '
        'lblCaseSmall
        '
        Me.lblCaseSmall.AutoSize = True
        Me.lblCaseSmall.Location = New System.Drawing.Point(8, 8)
        Me.lblCaseSmall.Name = "lblCaseSmall"
        Me.lblCaseSmall.Size = New System.Drawing.Size(181, 12)
        Me.lblCaseSmall.TabIndex = 0
        Me.lblCaseSmall.Text = "元の画像が指定サイズより　小さい時"
        '
        'cmbCaseSmall
        '
        Me.cmbCaseSmall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCaseSmall.Items.AddRange(New Object() {"もサイズを変更する", "はサイズを変更しない"})
        Me.cmbCaseSmall.Location = New System.Drawing.Point(194, 4)
        Me.cmbCaseSmall.Name = "cmbCaseSmall"
        Me.cmbCaseSmall.Size = New System.Drawing.Size(128, 20)
        Me.cmbCaseSmall.TabIndex = 1
        '
        'lblCaseBig
        '
        Me.lblCaseBig.AutoSize = True
        Me.lblCaseBig.Location = New System.Drawing.Point(340, 8)
        Me.lblCaseBig.Name = "lblCaseBig"
        Me.lblCaseBig.Size = New System.Drawing.Size(48, 12)
        Me.lblCaseBig.TabIndex = 2
        Me.lblCaseBig.Text = "大きい時"
        '
        'cmbCaseBig
        '
        Me.cmbCaseBig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCaseBig.Items.AddRange(New Object() {"もサイズを変更する", "はサイズを変更しない"})
        Me.cmbCaseBig.Location = New System.Drawing.Point(392, 4)
        Me.cmbCaseBig.Name = "cmbCaseBig"
        Me.cmbCaseBig.Size = New System.Drawing.Size(128, 20)
        Me.cmbCaseBig.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(222, 498)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(306, 498)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "キャンセル"
        '
        'txtType
        '
        Me.txtType.Location = New System.Drawing.Point(527, 500)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(47, 19)
        Me.txtType.TabIndex = 18
        Me.txtType.Visible = False
        '
        'FclsSizeDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 529)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlTypeB3)
        Me.Controls.Add(Me.pnlTypeB2)
        Me.Controls.Add(Me.pnlTypeB1)
        Me.Controls.Add(Me.pnlTypeD)
        Me.Controls.Add(Me.pnlTypeC)
        Me.Controls.Add(Me.pnlTypeA)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FclsSizeDetail"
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
        Me.pnlTypeB1.ResumeLayout(False)
        Me.pnlTypeB1.PerformLayout()
        Me.pnlPcB1.ResumeLayout(False)
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTypeD.ResumeLayout(False)
        Me.pnlTypeD.PerformLayout()
        Me.pnlPcD.ResumeLayout(False)
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTypeC.ResumeLayout(False)
        Me.pnlTypeC.PerformLayout()
        Me.pnlPcC.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTypeA.ResumeLayout(False)
        Me.pnlTypeA.PerformLayout()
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
    Friend WithEvents pnlTypeB1 As System.Windows.Forms.Panel
    Friend WithEvents pnlPcB1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents optPoint_2 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlTypeD As System.Windows.Forms.Panel
    Friend WithEvents pnlPcD As System.Windows.Forms.Panel
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents optPoint_b9 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_b8 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_b7 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_b6 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_b5 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_b4 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_b3 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_b2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents optPoint_b1 As System.Windows.Forms.RadioButton
    Friend WithEvents pnlTypeC As System.Windows.Forms.Panel
    Friend WithEvents pnlPcC As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents optPoint_s9 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_s8 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_s7 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_s6 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_s5 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_s4 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_s3 As System.Windows.Forms.RadioButton
    Friend WithEvents optPoint_s2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents optPoint_s1 As System.Windows.Forms.RadioButton
    Friend WithEvents pnlTypeA As System.Windows.Forms.Panel
    Friend WithEvents lblCaseSmall As System.Windows.Forms.Label
    Friend WithEvents cmbCaseSmall As System.Windows.Forms.ComboBox
    Friend WithEvents lblCaseBig As System.Windows.Forms.Label
    Friend WithEvents cmbCaseBig As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtType As System.Windows.Forms.TextBox
End Class
