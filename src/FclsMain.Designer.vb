<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FclsMain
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
        Me.components = New System.ComponentModel.Container
        Me.mnsMain = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddFolder = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClear = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuThumbnail = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTool = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBatchKind0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBatchKind1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBatchKind2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSaveFlg = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCSVFrom = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSizeChange = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMakeBatchFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuVersion = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReName = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.lvwSelectFile = New System.Windows.Forms.ListView
        Me.clmName = New System.Windows.Forms.ColumnHeader
        Me.clmWidth = New System.Windows.Forms.ColumnHeader
        Me.clmHeight = New System.Windows.Forms.ColumnHeader
        Me.clmSize = New System.Windows.Forms.ColumnHeader
        Me.clmType = New System.Windows.Forms.ColumnHeader
        Me.clmDate = New System.Windows.Forms.ColumnHeader
        Me.clmPath = New System.Windows.Forms.ColumnHeader
        Me.clmAngle = New System.Windows.Forms.ColumnHeader
        Me.iltSelectThum = New System.Windows.Forms.ImageList(Me.components)
        Me.ofdAddFile = New System.Windows.Forms.OpenFileDialog
        Me.fbdAddFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.mnsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnsMain
        '
        Me.mnsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuTool, Me.mnuSetting, Me.mnuHelp})
        Me.mnsMain.Location = New System.Drawing.Point(0, 0)
        Me.mnsMain.Name = "mnsMain"
        Me.mnsMain.Size = New System.Drawing.Size(772, 24)
        Me.mnsMain.TabIndex = 0
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddFile, Me.mnuAddFolder, Me.mnuClear, Me.mnuSeparator1, Me.mnuCSVFrom, Me.mnuMakeBatchFile, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mnuAddFile
        '
        Me.mnuAddFile.Name = "mnuAddFile"
        Me.mnuAddFile.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuAddFile.Text = "画像を追加(&O)..."
        '
        'mnuAddFolder
        '
        Me.mnuAddFolder.Name = "mnuAddFolder"
        Me.mnuAddFolder.Text = "フォルダから追加(&D)..."
        '
        'mnuClear
        '
        Me.mnuClear.Name = "mnuClear"
        Me.mnuClear.Text = "一覧をクリア(&C)"
        '
        'mnuSeparator1
        '
        Me.mnuSeparator1.Name = "mnuSeparator1"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "終了(&X)"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuThumbnail})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Text = "表示(&V)"
        '
        'mnuThumbnail
        '
        Me.mnuThumbnail.Name = "mnuThumbnail"
        Me.mnuThumbnail.Text = "サムネイル表示(&T)"
        '
        'mnuTool
        '
        Me.mnuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSizeChange, Me.mnuPreview, Me.mnuReName})
        Me.mnuTool.Name = "mnuTool"
        Me.mnuTool.Text = "ツール(&T)"
        '
        'mnuSetting
        '
        Me.mnuSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBatchKind0, Me.mnuBatchKind1, Me.mnuBatchKind2, Me.mnuSeparator2, Me.mnuSaveFlg})
        Me.mnuSetting.Name = "mnuSetting"
        Me.mnuSetting.Text = "設定(&S)"
        '
        'mnuBatchKind0
        '
        Me.mnuBatchKind0.Name = "mnuBatchKind0"
        Me.mnuBatchKind0.Text = "起動時のファイル：一覧に表示する"
        '
        'mnuBatchKind1
        '
        Me.mnuBatchKind1.Name = "mnuBatchKind1"
        Me.mnuBatchKind1.Text = "起動時のファイル：確認して変換する"
        '
        'mnuBatchKind2
        '
        Me.mnuBatchKind2.Name = "mnuBatchKind2"
        Me.mnuBatchKind2.Text = "起動時のファイル：そのまま変換する"
        '
        'mnuSeparator2
        '
        Me.mnuSeparator2.Name = "mnuSeparator2"
        '
        'mnuSaveFlg
        '
        Me.mnuSaveFlg.Name = "mnuSaveFlg"
        Me.mnuSaveFlg.Text = "設定を保存しない"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuVersion})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "ヘルプ(&H)"
        '
        'mnuPreview
        '
        Me.mnuPreview.Name = "mnuPreview"
        Me.mnuPreview.Text = "プレビュー(&P)"
        '
        'mnuReName
        '
        Me.mnuReName.Name = "mnuReName"
        Me.mnuReName.Text = "ファイル名の一括変換(&R)"
        '
        'mnuVersion
        '
        Me.mnuVersion.Name = "mnuVersion"
        Me.mnuVersion.Text = "バージョン情報(&A)"
        '
        'mnuMakeBatchFile
        '
        Me.mnuMakeBatchFile.Name = "mnuMakeBatchFile"
        Me.mnuMakeBatchFile.Text = "バッチファイルの作成(&B)..."
        '
        'mnuSizeChange
        '
        Me.mnuSizeChange.Name = "mnuSizeChange"
        Me.mnuSizeChange.Text = "サイズ変換(&S)..."
        '
        'mnuCSVFrom
        '
        Me.mnuCSVFrom.Name = "mnuCSVFrom"
        Me.mnuCSVFrom.Text = "CSVファイルで画像指定(&V)..."
        '
        'lvwSelectFile
        '
        Me.lvwSelectFile.AllowDrop = True
        Me.lvwSelectFile.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmName, Me.clmWidth, Me.clmHeight, Me.clmSize, Me.clmType, Me.clmDate, Me.clmPath, Me.clmAngle})
        Me.lvwSelectFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwSelectFile.FullRowSelect = True
        Me.lvwSelectFile.HideSelection = False
        Me.lvwSelectFile.LargeImageList = Me.iltSelectThum
        Me.lvwSelectFile.Location = New System.Drawing.Point(0, 24)
        Me.lvwSelectFile.Name = "lvwSelectFile"
        Me.lvwSelectFile.Size = New System.Drawing.Size(772, 522)
        Me.lvwSelectFile.TabIndex = 1
        Me.lvwSelectFile.UseCompatibleStateImageBehavior = False
        Me.lvwSelectFile.View = System.Windows.Forms.View.Details
        '
        'clmName
        '
        Me.clmName.Text = "ファイル名"
        Me.clmName.Width = 160
        '
        'clmWidth
        '
        Me.clmWidth.Text = "幅"
        Me.clmWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmWidth.Width = 50
        '
        'clmHeight
        '
        Me.clmHeight.Text = "高さ"
        Me.clmHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmHeight.Width = 50
        '
        'clmSize
        '
        Me.clmSize.Text = "サイズ"
        Me.clmSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.clmSize.Width = 70
        '
        'clmType
        '
        Me.clmType.Text = "種類"
        Me.clmType.Width = 50
        '
        'clmDate
        '
        Me.clmDate.Text = "作成日時"
        Me.clmDate.Width = 130
        '
        'clmPath
        '
        Me.clmPath.Text = "パス"
        Me.clmPath.Width = 200
        '
        'clmAngle
        '
        Me.clmAngle.Text = "向き"
        Me.clmAngle.Width = 40
        '
        'iltSelectThum
        '
        Me.iltSelectThum.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.iltSelectThum.ImageSize = New System.Drawing.Size(80, 80)
        Me.iltSelectThum.TransparentColor = System.Drawing.Color.Transparent
        '
        'ofdAddFile
        '
        Me.ofdAddFile.Filter = "画像ファイル|*.bmp;*.jpg;*.jpeg;*.gif;*.png;*.tif;*.tiff|すべてのファイル|*.*"
        Me.ofdAddFile.Multiselect = True
        Me.ofdAddFile.Title = "画像を追加"
        '
        'FclsMain
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 546)
        Me.Controls.Add(Me.lvwSelectFile)
        Me.Controls.Add(Me.mnsMain)
        Me.MainMenuStrip = Me.mnsMain
        Me.Name = "FclsMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.mnsMain.ResumeLayout(False)
        Me.mnsMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnsMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuThumbnail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBatchKind0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBatchKind1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBatchKind2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSaveFlg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCSVFrom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSizeChange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMakeBatchFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lvwSelectFile As System.Windows.Forms.ListView
    Friend WithEvents clmName As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmWidth As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmHeight As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmType As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmAngle As System.Windows.Forms.ColumnHeader
    Friend WithEvents iltSelectThum As System.Windows.Forms.ImageList
    Friend WithEvents ofdAddFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents fbdAddFolder As System.Windows.Forms.FolderBrowserDialog
End Class
