<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsMsgBox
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fclsMsgBox))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnAllNo = New System.Windows.Forms.Button()
        Me.btnNo = New System.Windows.Forms.Button()
        Me.btnAllYes = New System.Windows.Forms.Button()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.btnYes = New System.Windows.Forms.Button()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(386, 83)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "中止"
        '
        'btnAllNo
        '
        Me.btnAllNo.DialogResult = System.Windows.Forms.DialogResult.Ignore
        Me.btnAllNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAllNo.Location = New System.Drawing.Point(290, 83)
        Me.btnAllNo.Name = "btnAllNo"
        Me.btnAllNo.Size = New System.Drawing.Size(88, 23)
        Me.btnAllNo.TabIndex = 7
        Me.btnAllNo.Text = "すべて いいえ"
        '
        'btnNo
        '
        Me.btnNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnNo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNo.Location = New System.Drawing.Point(194, 83)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(88, 23)
        Me.btnNo.TabIndex = 6
        Me.btnNo.Text = "いいえ"
        '
        'btnAllYes
        '
        Me.btnAllYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnAllYes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAllYes.Location = New System.Drawing.Point(102, 83)
        Me.btnAllYes.Name = "btnAllYes"
        Me.btnAllYes.Size = New System.Drawing.Size(88, 23)
        Me.btnAllYes.TabIndex = 11
        Me.btnAllYes.Text = "すべて はい"
        '
        'picIcon
        '
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(6, 5)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.TabIndex = 8
        Me.picIcon.TabStop = False
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(62, 7)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(412, 68)
        Me.lblMsg.TabIndex = 12
        Me.lblMsg.Text = "同じ名前のファイルが存在します。　上書き保存してよろしいですか？"
        '
        'btnYes
        '
        Me.btnYes.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnYes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnYes.Location = New System.Drawing.Point(6, 83)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(88, 23)
        Me.btnYes.TabIndex = 10
        Me.btnYes.Text = "はい"
        '
        'fclsMsgBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 110)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAllNo)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnAllYes)
        Me.Controls.Add(Me.picIcon)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.btnYes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsMsgBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "上書き保存の確認"
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAllNo As System.Windows.Forms.Button
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents btnAllYes As System.Windows.Forms.Button
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents btnYes As System.Windows.Forms.Button
End Class
