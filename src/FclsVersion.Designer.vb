<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FclsVersion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FclsVersion))
        Me.picFree = New System.Windows.Forms.PictureBox()
        Me.picPro = New System.Windows.Forms.PictureBox()
        Me.lblJpTitle = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.llbEMail = New System.Windows.Forms.LinkLabel()
        Me.llbHomeURL = New System.Windows.Forms.LinkLabel()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSerial1 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblSerial2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSerial2 = New System.Windows.Forms.TextBox()
        Me.txtSerial1 = New System.Windows.Forms.TextBox()
        Me.btnSerial = New System.Windows.Forms.Button()
        CType(Me.picFree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'picFree
        '
        Me.picFree.Image = CType(resources.GetObject("picFree.Image"), System.Drawing.Image)
        Me.picFree.Location = New System.Drawing.Point(12, -10)
        Me.picFree.Name = "picFree"
        Me.picFree.Size = New System.Drawing.Size(315, 32)
        Me.picFree.TabIndex = 17
        Me.picFree.TabStop = False
        '
        'picPro
        '
        Me.picPro.Image = CType(resources.GetObject("picPro.Image"), System.Drawing.Image)
        Me.picPro.Location = New System.Drawing.Point(8, 4)
        Me.picPro.Name = "picPro"
        Me.picPro.Size = New System.Drawing.Size(315, 32)
        Me.picPro.TabIndex = 16
        Me.picPro.TabStop = False
        '
        'lblJpTitle
        '
        Me.lblJpTitle.AutoSize = True
        Me.lblJpTitle.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJpTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblJpTitle.Location = New System.Drawing.Point(87, 45)
        Me.lblJpTitle.Name = "lblJpTitle"
        Me.lblJpTitle.Size = New System.Drawing.Size(217, 19)
        Me.lblJpTitle.TabIndex = 18
        Me.lblJpTitle.Text = "画像サイズ一括変換 Pro"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(59, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 15)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "E-Mail :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(70, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 15)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "URL :"
        '
        'llbEMail
        '
        Me.llbEMail.ActiveLinkColor = System.Drawing.Color.Salmon
        Me.llbEMail.AutoSize = True
        Me.llbEMail.BackColor = System.Drawing.Color.White
        Me.llbEMail.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbEMail.LinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.llbEMail.Location = New System.Drawing.Point(108, 121)
        Me.llbEMail.Name = "llbEMail"
        Me.llbEMail.Size = New System.Drawing.Size(178, 19)
        Me.llbEMail.TabIndex = 24
        Me.llbEMail.TabStop = True
        Me.llbEMail.Text = "support@imagetools.example"
        '
        'llbHomeURL
        '
        Me.llbHomeURL.ActiveLinkColor = System.Drawing.Color.Salmon
        Me.llbHomeURL.AutoSize = True
        Me.llbHomeURL.BackColor = System.Drawing.Color.White
        Me.llbHomeURL.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llbHomeURL.LinkColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.llbHomeURL.Location = New System.Drawing.Point(108, 101)
        Me.llbHomeURL.Name = "llbHomeURL"
        Me.llbHomeURL.Size = New System.Drawing.Size(196, 19)
        Me.llbHomeURL.TabIndex = 22
        Me.llbHomeURL.TabStop = True
        Me.llbHomeURL.Text = "https://www.imagetools.example/"
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.White
        Me.lblVersion.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblVersion.Location = New System.Drawing.Point(68, 65)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(255, 36)
        Me.lblVersion.TabIndex = 19
        Me.lblVersion.Text = "Ver.1.0.0"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 37)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(-1, 141)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(333, 79)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.Control
        Me.btnClose.Location = New System.Drawing.Point(247, 51)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 20)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(324, 48)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "この製品は、日本国著作権法および国際条約により保護されています。この製品の全部または一部を無断で複製したり、無断で複製物を頒布すると、著作権の侵害となります" & _
    "のでご注意ください。"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lblSerial1)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.lblSerial2)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtSerial2)
        Me.Panel1.Controls.Add(Me.txtSerial1)
        Me.Panel1.Controls.Add(Me.btnSerial)
        Me.Panel1.Location = New System.Drawing.Point(-1, 218)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(332, 108)
        Me.Panel1.TabIndex = 26
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(159, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "ライセンスキーを入力して下さい。"
        '
        'lblSerial1
        '
        Me.lblSerial1.AutoSize = True
        Me.lblSerial1.Location = New System.Drawing.Point(9, 58)
        Me.lblSerial1.Name = "lblSerial1"
        Me.lblSerial1.Size = New System.Drawing.Size(70, 12)
        Me.lblSerial1.TabIndex = 2
        Me.lblSerial1.Text = "ライセンスキー"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Location = New System.Drawing.Point(171, 82)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 20)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'lblSerial2
        '
        Me.lblSerial2.AutoSize = True
        Me.lblSerial2.Location = New System.Drawing.Point(188, 58)
        Me.lblSerial2.Name = "lblSerial2"
        Me.lblSerial2.Size = New System.Drawing.Size(11, 12)
        Me.lblSerial2.TabIndex = 4
        Me.lblSerial2.Text = "-"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(320, 12)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "ライセンスキーを登録するまでは、１度に１フィルしか処理できません。"
        '
        'txtSerial2
        '
        Me.txtSerial2.Location = New System.Drawing.Point(200, 55)
        Me.txtSerial2.Name = "txtSerial2"
        Me.txtSerial2.Size = New System.Drawing.Size(100, 19)
        Me.txtSerial2.TabIndex = 5
        Me.txtSerial2.Text = "AAAAAAAAAA"
        '
        'txtSerial1
        '
        Me.txtSerial1.Location = New System.Drawing.Point(85, 55)
        Me.txtSerial1.Name = "txtSerial1"
        Me.txtSerial1.Size = New System.Drawing.Size(100, 19)
        Me.txtSerial1.TabIndex = 3
        Me.txtSerial1.Text = "AAAAAAAAAA"
        '
        'btnSerial
        '
        Me.btnSerial.BackColor = System.Drawing.SystemColors.Control
        Me.btnSerial.Location = New System.Drawing.Point(90, 82)
        Me.btnSerial.Name = "btnSerial"
        Me.btnSerial.Size = New System.Drawing.Size(75, 20)
        Me.btnSerial.TabIndex = 6
        Me.btnSerial.Text = "登録"
        Me.btnSerial.UseVisualStyleBackColor = False
        '
        'FclsVersion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(331, 326)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblJpTitle)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.llbEMail)
        Me.Controls.Add(Me.llbHomeURL)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.picFree)
        Me.Controls.Add(Me.picPro)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FclsVersion"
        Me.ShowInTaskbar = False
        Me.Text = "バージョン情報"
        CType(Me.picFree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picFree As PictureBox
    Friend WithEvents picPro As PictureBox
    Friend WithEvents lblJpTitle As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents llbEMail As LinkLabel
    Friend WithEvents llbHomeURL As LinkLabel
    Friend WithEvents lblVersion As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnClose As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents lblSerial1 As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents lblSerial2 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtSerial2 As TextBox
    Friend WithEvents txtSerial1 As TextBox
    Friend WithEvents btnSerial As Button
End Class
