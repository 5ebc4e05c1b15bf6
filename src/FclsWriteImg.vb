' Edits the settings for an inserted picture and can show a scaled preview of each entry in a
' selection list. The settings live in the shared string array g_strImg as text: slot 0 is the
' picture path, 1 and 2 are option codes "1" to "3" for the X and Y placement, 3 holds both
' margins as "x:y", 4 is alpha, 5 is ratio and 6 is "1" when the ratio is switched on. Load checks
' and normalises those slots, copies them into m_strImg as a snapshot, and sets the controls
' before it raises m_blnStart. From then on, each control's change handler writes its slot of
' g_strImg at once and enables Save. Save copies g_strImg into the snapshot again, and closing
' compares the two arrays to decide whether to ask. The preview pages through the second dimension
' of g_strSelPath, draws through DrawPreview, and lets the user drag the scroll position by hand.
Imports System.IO

''' <summary>
''' g_strImg holds the live edits, while m_strImg keeps the values as they stood at load or at the
''' last save. A picture position of -1 tells DrawPreview to centre that axis on its next draw.
''' m_intShowFlg is 1 for fit-to-panel and 0 for drawing at m_dblScale. m_intMax is the last column
''' index of g_strSelPath, or -1 when there is no list.
''' </summary>
Public Class FclsWriteImg
    ''' <summary> 初回ロード時 </summary>
    Private m_blnLoadFlg As Boolean = True

    ''' <summary> 選択一覧 </summary>
    Private ReadOnly m_strPath() As String = {"", "", "", "", "", ""}

    ''' <summary> 選択インデックス </summary>
    Private m_intIndex As Integer = 0

    ''' <summary> 画像幅 </summary>
    Private m_intImgWidth As Integer = 0

    ''' <summary> 画像高さ </summary>
    Private m_intImgHeight As Integer = 0

    ''' <summary> 画像拡大率 </summary>
    Private m_dblScale As Double = 1

    ''' <summary> 画像表示区分 </summary>
    Private m_intShowFlg As Integer = 0

    ''' <summary> 画像左 </summary>
    Private m_intPicLeft As Integer = -1

    ''' <summary> 画像上 </summary>
    Private m_intPicTop As Integer = -1

    ''' <summary> パネル左 </summary>
    Private m_intPnlLeft As Integer = -1

    ''' <summary> パネル上 </summary>
    Private m_intPnlTop As Integer = -1

    ''' <summary> 保存情報 </summary>
    Private m_strImg(6) As String

    ''' <summary> 手動移動フラグ </summary>
    Private m_blnFlg As Boolean = False

    ''' <summary>ドラッグ開始時のマウス位置</summary> 
    Private m_pntTarget As Point

    ''' <summary>ドラッグ中かを表す値 True:ドラッグ中</summary> 
    Private m_blnMoveFlg As Boolean = False

    ''' <summary>ドラッグ開始時の画面位置</summary> 
    Private m_intMoveX As Integer = 0
    ''' <summary>
    ''' m_intMoveX and m_intMoveY hold a scroll offset in the negative sign that AutoScrollPosition
    ''' returns, so MouseMove can add the mouse distance to it directly.
    ''' </summary>
    Private m_intMoveY As Integer = 0

    ''' <summary> 最大インデックス </summary>
    Private m_intMax As Integer = -1

    ''' <summary> 読み込み完了区分 </summary>
    Private m_blnStart As Boolean = False

    ''' <summary>
    ''' FclsWriteImg_FormClosing
    ''' </summary>
    Private Sub FclsWriteImg_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' データ変更チェック
        Dim blnFlg As Boolean = False
        ' Any slot that differs from the snapshot counts as an unsaved change. Right after
        ' SaveData the two arrays match, so no prompt appears.
        For i As Integer = 0 To UBound(g_strImg)
            If m_strImg(i) <> g_strImg(i) Then
                blnFlg = True
                Exit For
            End If
        Next
        If blnFlg Then
            ' Yes leaves the edited values in g_strImg as they are.
            Select Case MsgBox("変更内容を反映しますか？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, c_strMainFormName)
                ' No copies the snapshot back into g_strImg, which discards every edit made since
                ' load or the last save.
                Case MsgBoxResult.No
                    For i As Integer = 0 To UBound(g_strImg)
                        g_strImg(i) = m_strImg(i)
                    Next
                ' Cancel keeps the form open with the edits intact.
                Case MsgBoxResult.Cancel : e.Cancel = True
            End Select
        End If

    End Sub

    ''' <summary>
    ''' FclsWriteImg_Load
    ''' </summary>
    Private Sub FclsWriteImg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 最大インデックス取得
        If IsNothing(g_strSelPath) = False Then
            ' UBound with dimension 2 gives the last column index, so a list of 5 entries gives 4.
            ' A missing list leaves m_intMax at -1, and the form then opens in its compact mode
            ' without a preview.
            m_intMax = UBound(g_strSelPath, 2)
        End If
        ' Formタイトル
        Me.Text = "挿入画像設定"
        ' ステータス初期化
        tsslPath.Text = ""
        tsslScale.Text = ""
        ' サイズ一括変換書込画面
        pnlPreview.Width = Me.Width - 14
        ' The preview panel is sized from the form's own size: 14 pixels narrower, 166 pixels
        ' shorter and placed 111 pixels from the top.
        pnlPreview.Height = Me.Height - 166
        pnlPreview.Location = New Point(0, 111)
        ' ReDim Preserve inside the loop leaves m_strImg with the same upper bound as g_strImg.
        ' Each element is copied, so the snapshot starts equal to the live values.
        For i As Integer = 0 To UBound(g_strImg)
            ReDim Preserve m_strImg(i)
            m_strImg(i) = g_strImg(i)
        Next
        ' A path to a file that no longer exists is cleared in both arrays, so it counts as
        ' neither a change nor a stored value.
        If File.Exists(m_strImg(0)) = False Then
            g_strImg(0) = ""
            m_strImg(0) = ""
        End If
        txtImgPth.Text = m_strImg(0)
        ' Only "2" and "3" are kept. Any other value, including an empty one, becomes option 1 and
        ' is written back to both arrays.
        Select Case m_strImg(1)
            Case "2"
                optXKind2.Checked = True
            Case "3"
                optXKind3.Checked = True
            Case Else
                optXKind1.Checked = True
                g_strImg(1) = "1"
                m_strImg(1) = "1"
        End Select
        Select Case m_strImg(2)
            Case "2"
                optYKind2.Checked = True
            Case "3"
                optYKind3.Checked = True
            Case Else
                optYKind1.Checked = True
                g_strImg(2) = "1"
                m_strImg(2) = "1"
        End Select
        txtSpace1.Text = "0"
        txtSpace2.Text = "0"
        ' The stored margins "12:34" give boxes 12 and 34, and "5" gives 5 and 0. A part that is
        ' not numeric keeps its 0, so "abc:7" gives 0 and 7.
        If m_strImg(3) <> "" Then
            Dim tmp() As String = Split(g_strImg(3), ":")
            If IsNumeric(tmp(0)) Then
                txtSpace1.Text = tmp(0)
            End If
            If UBound(tmp) > 0 Then
                If IsNumeric(tmp(1)) Then
                    txtSpace2.Text = tmp(1)
                End If
            End If
        End If
        ' Both arrays are rewritten in normalised "x:y" form, so the snapshot matches what the
        ' boxes show.
        g_strImg(3) = txtSpace1.Text & ":" & txtSpace2.Text
        m_strImg(3) = txtSpace1.Text & ":" & txtSpace2.Text
        ' The trackbars run from 10 to 100 and setting Value outside that range throws, so the
        ' stored alpha is clamped before it reaches tkbAlpha.Value; one that is no whole number
        ' (a decimal typed into the box) becomes 100.
        If Integer.TryParse(m_strImg(4), Nothing) = False Then
            g_strImg(4) = "100"
            m_strImg(4) = "100"
        ElseIf Int32.Parse(m_strImg(4)) < 10 Then
            g_strImg(4) = "10"
            m_strImg(4) = "10"
        ElseIf Int32.Parse(m_strImg(4)) > 100 Then
            g_strImg(4) = "100"
            m_strImg(4) = "100"
        End If
        txtAlpha.Text = m_strImg(4)
        tkbAlpha.Value = Int32.Parse(m_strImg(4))
        If Integer.TryParse(m_strImg(5), Nothing) = False Then
            g_strImg(5) = "100"
            m_strImg(5) = "100"
        ElseIf Int32.Parse(m_strImg(5)) < 10 Then
            g_strImg(5) = "10"
            m_strImg(5) = "10"
        ElseIf Int32.Parse(m_strImg(5)) > 100 Then
            g_strImg(5) = "100"
            m_strImg(5) = "100"
        End If
        txtRatio.Text = m_strImg(5)
        tkbRatio.Value = Int32.Parse(m_strImg(5))
        ' Only "1" turns the ratio on. The ratio controls are enabled here directly because
        ' ChkRatio_CheckedChanged does nothing until m_blnStart is set.
        If m_strImg(6) = "1" Then
            chkRatio.Checked = True
            txtRatio.Enabled = True
            lblRatio.Enabled = True
            tkbRatio.Enabled = True
        Else
            chkRatio.Checked = False
            txtRatio.Enabled = False
            lblRatio.Enabled = False
            tkbRatio.Enabled = False
        End If
        ' With no list, the form hides every navigation and zoom control along with the preview
        ' panel. It also fixes its size at 885 by 190 so it cannot be resized.
        If m_intMax < 0 Then
            ' インデックス小さい場合
            lblNumber.Text = ""
            tbbNext.Visible = False
            tbbLast.Visible = False
            tbbFirst.Visible = False
            tbbPre.Visible = False
            tbbSeparator2.Visible = False
            tbbHand.Visible = False
            tbbFit.Visible = False
            tbb100.Visible = False
            tbbPlus.Visible = False
            tbbMinus.Visible = False
            btnPreview.Visible = False
            pnlPreview.Visible = False
            Me.MinimumSize = New Size(885, 190)
            Me.MaximumSize = New Size(885, 190)
            Me.Height = 190
        Else
            ' プレビュー再表示
            m_intIndex = g_intPreImg
            ' The label counts from 1. Index 2 in a list whose m_intMax is 4 shows "3 / 5".
            lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1
            SetControl()
        End If
        ' 枠線なし
        picPreview.BorderStyle = BorderStyle.None
        ' 保存使用不可指定
        tbbSave.Enabled = False
        ' This flag is set last, so none of the control assignments above enabled Save or wrote to
        ' g_strImg through a change handler.
        m_blnStart = True
    End Sub

    ''' <summary> 
    ''' 確認ボタンクリック
    ''' </summary>
    Private Sub BtnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' 変数に保持情報設定
        g_strImg(0) = txtImgPth.Text
        ' The controls are pushed into g_strImg before drawing; non-numeric boxes are reset to
        ' their defaults first, and so are alpha and ratio boxes that hold no whole number.
        If optXKind1.Checked Then
            g_strImg(1) = "1"
        ElseIf optXKind2.Checked Then
            g_strImg(1) = "2"
        Else
            g_strImg(1) = "3"
        End If
        If optYKind1.Checked Then
            g_strImg(2) = "1"
        ElseIf optYKind2.Checked Then
            g_strImg(2) = "2"
        Else
            g_strImg(2) = "3"
        End If
        If IsNumeric(txtSpace1.Text) = False Then
            txtSpace1.Text = "0"
        End If
        If IsNumeric(txtSpace2.Text) = False Then
            txtSpace2.Text = "0"
        End If
        g_strImg(3) = txtSpace1.Text & ":" & txtSpace2.Text
        If Integer.TryParse(txtAlpha.Text, Nothing) = False Then
            txtAlpha.Text = "100"
        End If
        g_strImg(4) = txtAlpha.Text
        If Integer.TryParse(txtRatio.Text, Nothing) = False Then
            txtRatio.Text = "100"
        End If
        g_strImg(5) = txtRatio.Text
        ' メインウィンドウのプレビュー再表示
        DrawPreview(m_intShowFlg)
    End Sub

    ''' <summary> 透明度スライドバーイベント </summary>
    Private Sub TkbAlpha_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tkbAlpha.Scroll
        ' Setting txtAlpha.Text also raises TxtAlpha_TextChanged, which enables Save once loading
        ' is done. The trackbar range keeps the value between 10 and 100.
        txtAlpha.Text = tkbAlpha.Value.ToString
        g_strImg(4) = txtAlpha.Text
    End Sub

    ''' <summary> 比率スライドバーイベント </summary>
    Private Sub TkbRatio_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tkbRatio.Scroll
        txtRatio.Text = tkbRatio.Value.ToString
        g_strImg(5) = txtRatio.Text
    End Sub

    ''' <summary>
    ''' サムネイルパス情報取得 
    ''' </summary>
    ''' <param name="flg"></param>
    Private Sub SetControl(Optional flg As Boolean = True)
        ' 一覧情報格納変数初期化
        m_strPath(0) = g_strSelPath(0, m_intIndex)
        ' Rows 0 to 5 of column m_intIndex are copied. g_strSelPath must therefore have at least
        ' six rows, and m_intIndex must lie between 0 and m_intMax. Row 0 is the text DrawPreview
        ' puts in the status bar.
        m_strPath(1) = g_strSelPath(1, m_intIndex)
        m_strPath(2) = g_strSelPath(2, m_intIndex)
        m_strPath(3) = g_strSelPath(3, m_intIndex)
        m_strPath(4) = g_strSelPath(4, m_intIndex)
        m_strPath(5) = g_strSelPath(5, m_intIndex)

        ' 前後が存在しない場合
        If m_intIndex = m_intMax Then
            tbbNext.Enabled = False
            tbbLast.Enabled = False
        Else
            tbbNext.Enabled = True
            tbbLast.Enabled = True
        End If
        If m_intIndex = 0 Then
            tbbFirst.Enabled = False
            tbbPre.Enabled = False
        Else
            tbbFirst.Enabled = True
            tbbPre.Enabled = True
        End If
        ' Passing False refreshes the copied row and the buttons without redrawing.
        If flg Then
            DrawPreview(m_intShowFlg)
        End If
    End Sub

    ''' <summary>
    ''' プレビュー画像載せる
    ''' </summary>
    Private Sub DrawPreview(Optional ByVal intKind As Integer = 0)
        ' 使用不可指定
        g_frm = Me
        ' The form is disabled while the preview is prepared, so it takes no clicks during the
        ' modal wait dialog or the redraw.
        g_frm.Enabled = False
        Dim bmpImg As Bitmap = Nothing

        ' 待機メッセージ表示
        Dim Wait As New FclsProgressPreview()
        ' The bitmap read below comes from the tmp folder under g_strDataPath. Its name is the
        ' file name in row 2 plus StrKindExtension(g_intKind). The Finally block deletes that
        ' folder after every draw, so it must be filled again before each load.
        Wait.txtNo.Text = m_intIndex.ToString
        Wait.StartPosition = FormStartPosition.CenterScreen
        Wait.ShowInTaskbar = False
        Wait.ShowDialog(Me)
        Wait.Dispose()
        ' プレビュー表示
        Try
            ' スクロール一旦解除
            pnlPreview.AutoScroll = False
            ' 画像初期化
            If picPreview.Image IsNot Nothing Then picPreview.Image.Dispose()
            ' The old preview image is disposed before it is replaced, so its memory is released
            ' now rather than left for the garbage collector.
            picPreview.Image = Nothing
            ' 待機メッセージが消えるのを待つ
            Application.DoEvents()
            ' 画像選択
            bmpImg = New Bitmap(g_strDataPath & "tmp\" & Path.GetFileName(g_strSelPath(2, m_intIndex)) & StrKindExtension(g_intKind))
            ' 画像幅取得
            m_intImgWidth = bmpImg.Width
            ' 画像高さ取得
            m_intImgHeight = bmpImg.Height
            ' 大きさ初期化
            m_intPicLeft = -1
            m_intPicTop = -1
            ' 画面いっぱい表示
            If intKind = 1 Then
                ' Fit mode first scales to the panel width minus 4. If the height would then
                ' overflow, it scales to the height instead. For example, a 1600 x 1200 image in
                ' an 804 x 500 panel gives 0.5, which is too tall, so 496/1200 ≈ 0.413 is used.
                ' Top is then pinned at 0, and left stays -1 so it is centred below. In mode 0,
                ' m_dblScale keeps whatever zoom was set last.
                m_dblScale = (pnlPreview.Width - 4) / m_intImgWidth
                If m_intImgHeight * m_dblScale > pnlPreview.Height - 4 Then
                    m_dblScale = (pnlPreview.Height - 4) / m_intImgHeight
                    m_intPicTop = 0
                Else
                    m_intPicLeft = 0
                End If
            End If
            ' 大きさ調整
            m_intImgWidth = Math.Floor(m_intImgWidth * m_dblScale)
            ' The scaled size is rounded down to whole pixels. In the example above the width
            ' becomes Floor(1600 × 0.4133) = 661.
            m_intImgHeight = Math.Floor(m_intImgHeight * m_dblScale)
            ' The status bar shows the scale rounded down to a whole percent, so 0.4133 shows as
            ' "41%".
            tsslScale.Text = Math.Floor(m_dblScale * 100) & "%"

            ' 初回読み込み時に位置設定
            If m_blnLoadFlg Then
                ' On the very first draw the picture is centred using the form size less 12 and
                ' 183 rather than the panel size. After that, only an axis left at -1 is centred
                ' within the panel, so 661 wide in 804 gives left 71.
                m_intPicLeft = Math.Floor((Me.Width - 12 - m_intImgWidth) / 2)
                m_intPicTop = Math.Floor((Me.Height - 183 - m_intImgHeight) / 2)
                m_blnLoadFlg = False
            Else
                ' 真ん中配置
                If m_intPicLeft < 0 Then
                    m_intPicLeft = Math.Floor(((pnlPreview.Width) - m_intImgWidth) / 2)
                End If
                If m_intPicTop < 0 Then
                    m_intPicTop = Math.Floor(((pnlPreview.Height) - m_intImgHeight) / 2)
                End If
            End If
            ' A picture larger than the panel gives a negative centre, which is pinned to 0 so
            ' that the picture starts at the panel's top-left corner and can be scrolled.
            If m_intPicLeft < 0 Then
                m_intPicLeft = 0
            End If
            If m_intPicTop < 0 Then
                m_intPicTop = 0
            End If

            ' サイズ設定
            picPreview.Width = m_intImgWidth
            picPreview.Height = m_intImgHeight

            ' 位置指定
            picPreview.Location = New Point(m_intPicLeft, m_intPicTop)

            ' スクロールバー位置調整
            pnlPreview.AutoScroll = True
            ' When the picture is larger than the panel, scrolling starts centred on it. For
            ' example, 1000 wide in an 800-wide panel scrolls to 100.
            If m_intImgWidth > pnlPreview.Width Then
                m_intMoveX = Math.Floor((m_intImgWidth - pnlPreview.Width) / 2)
            End If
            If m_intImgHeight > pnlPreview.Height Then
                m_intMoveY = Math.Floor((m_intImgHeight - pnlPreview.Height) / 2)
            End If
            pnlPreview.AutoScrollPosition = New Point(m_intMoveX, m_intMoveY)
            ' The offsets are negated to match the sign AutoScrollPosition returns, which is the
            ' form MouseMove expects.
            m_intMoveX *= -1
            m_intMoveY *= -1

            ' 画像大きさ変更
            picPreview.Image = New Bitmap(m_intImgWidth, m_intImgHeight)
            Dim g As Graphics = Graphics.FromImage(picPreview.Image)
            ' The scaled copy is drawn once into a bitmap of the display size, so the PictureBox
            ' shows it at 1:1. Nearest-neighbour sampling keeps pixels hard-edged when zoomed in.
            g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.NearestNeighbor
            g.DrawImage(bmpImg, 0, 0, m_intImgWidth, m_intImgHeight)
            g.Dispose()
            bmpImg.Dispose()

            ' 画像サイズがパネルより大きい場合、手動移動
            If m_intImgWidth > pnlPreview.Width Or m_intImgHeight > pnlPreview.Height Then
                tbbHand.Enabled = True
            Else
                tbbHand.Pushed = False
                tbbHand.Enabled = False
            End If
            tsslPath.Text = m_strPath(0)
        Catch ex As Exception
            MsgBox("予期せぬエラーが発生しました。" & vbCrLf & "エラー：" & ex.Message, MsgBoxStyle.Critical, c_strMainFormName)
        Finally
            ' The source bitmap is released after an error too, so that the tmp file can go.
            If bmpImg IsNot Nothing Then bmpImg.Dispose()
            ' Tmpファイル削除
            Try
                ' Errors while deleting the tmp folder are ignored, so a locked file never turns a
                ' finished draw into an error.
                If Directory.Exists(g_strDataPath & "tmp") Then
                    Directory.Delete(g_strDataPath & "tmp", True)
                End If
            Catch ex As Exception
                ' 何もしない
            End Try
        End Try
    End Sub

    ''' <summary>ツールバーボタンイベント </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are identified by their position in ToolBar1.Buttons, so reordering or inserting
        ' toolbar buttons changes which case runs.
        Select Case ToolBar1.Buttons.IndexOf(e.Button)
            Case 0 ' 終了ボタン
                Me.Close()
            Case 1 ' 保存ボタン
                SaveData()
            Case 2 ' 区切り
            ' Each navigation case updates the label first and then lets SetControl copy the new
            ' row, reset the buttons and redraw.
            Case 3 ' Firstボタン
                ' インデックス0に変更
                m_intIndex = 0
                lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1
                ' ファイル自動抽出
                SetControl()
            ' Pre and Next do not check bounds themselves. They rely on SetControl having disabled
            ' them at the ends of the list.
            Case 4 ' Preボタン
                ' インデックス減らす
                m_intIndex -= 1
                lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1
                ' ファイル自動抽出
                SetControl()
            Case 5 ' Nextボタン
                ' インデックス増やす
                m_intIndex += 1
                lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1
                ' ファイル自動抽出
                SetControl()
            Case 6 ' Lastボタン
                ' インデックス最後に変更
                m_intIndex = m_intMax
                lblNumber.Text = m_intIndex + 1 & " / " & m_intMax + 1
                ' ファイル自動抽出
                SetControl()
            Case 7 ' 区切り
            Case 8 ' 手動移動ボタン
                If tbbHand.Pushed Then
                    pnlPreview.Cursor = Cursors.SizeAll
                    m_blnFlg = True
                Else
                    pnlPreview.Cursor = Cursors.Default
                    m_blnFlg = False
                End If
            Case 9 ' フィットボタン
                ' m_intShowFlg is remembered, so later page changes and the preview button keep
                ' fitting each picture.
                m_intShowFlg = 1
                DrawPreview(1)
            Case 10 ' 100%ボタン
                ' 100% resets the zoom and leaves fit mode, so the next draw uses the image's own
                ' size.
                m_dblScale = 1
                m_intShowFlg = 0
                DrawPreview(0)
            Case 11 ' プラスボタン
                m_dblScale += 0.1
                ' Rounding to one decimal removes the drift from repeated additions of 0.1, so 1.0
                ' steps cleanly to 1.1, 1.2 and so on.
                m_dblScale = Math.Round(m_dblScale * 10) / 10
                m_intShowFlg = 0
                DrawPreview(0)
            Case 12 ' マイナスボタン
                m_dblScale -= 0.1
                m_dblScale = Math.Round(m_dblScale * 10) / 10
                ' Zoom never goes below 10%. At 0.1, one more step gives 0, which is set back to
                ' 0.1.
                If m_dblScale < 0.1 Then
                    m_dblScale = 0.1
                End If
                m_intShowFlg = 0
                DrawPreview(0)
        End Select
    End Sub

    ''' <summary> データ保存 </summary>
    Private Sub SaveData()
        ' 変数に保持情報設定
        g_strImg(0) = txtImgPth.Text
        ' All settings are taken from the controls again, so g_strImg reflects the form even if a
        ' change handler was skipped.
        If optXKind1.Checked Then
            g_strImg(1) = "1"
        ElseIf optXKind2.Checked Then
            g_strImg(1) = "2"
        Else
            g_strImg(1) = "3"
        End If
        If optYKind1.Checked Then
            g_strImg(2) = "1"
        ElseIf optYKind2.Checked Then
            g_strImg(2) = "2"
        Else
            g_strImg(2) = "3"
        End If
        If IsNumeric(txtSpace1.Text) = False Then
            txtSpace1.Text = "0"
        End If
        If IsNumeric(txtSpace2.Text) = False Then
            txtSpace2.Text = "0"
        End If
        g_strImg(3) = txtSpace1.Text & ":" & txtSpace2.Text
        ' Unlike BtnPreview_Click, the alpha and ratio texts are copied here as typed. They are
        ' checked against the 10 to 100 range only at the next Load.
        g_strImg(4) = txtAlpha.Text
        g_strImg(5) = txtRatio.Text
        ' データコピー
        For i As Integer = 0 To UBound(g_strImg)
            ' The snapshot now equals the live values, so FormClosing finds no changes and does
            ' not prompt.
            ReDim Preserve m_strImg(i)
            m_strImg(i) = g_strImg(i)
        Next
        ' 保存使用不可指定
        tbbSave.Enabled = False
    End Sub

    ''' <summary>マウスの操作 MouseDown </summary>
    Private Sub PicPreview_MouseDown( _
        ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picPreview.MouseDown

        '初めてマウスが押されたとき
        If m_blnFlg = True Then
            'ドラッグ開始時のマウスの位置を記憶
            m_pntTarget = New Point(e.X, e.Y)
            ' The start point is kept in screen coordinates. The picture itself moves under the
            ' cursor as the panel scrolls, so picture-relative points would shift during the drag.
            m_pntTarget = picPreview.PointToScreen(m_pntTarget)
            'スクロールしている位置を取得
            With pnlPreview.AutoScrollPosition
                ' AutoScrollPosition returns the offset as negative numbers, and it is stored in
                ' that sign.
                m_intMoveX = .X
                m_intMoveY = .Y
            End With
            'ドラッグ開始
            m_blnMoveFlg = True
        End If
    End Sub

    ''' <summary>マウスの操作 MouseUp </summary>
    Private Sub PicPreview_MouseUp( _
        ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picPreview.MouseUp

        ' The final scroll position is stored when the button is released, so the next drag
        ' continues from it.
        m_intMoveX = pnlPreview.AutoScrollPosition.X
        m_intMoveY = pnlPreview.AutoScrollPosition.Y

        ' ドラック終了
        m_blnMoveFlg = False
    End Sub

    ''' <summary>マウスの操作 MouseMove </summary>
    Private Sub PicPreview_MouseMove( _
        ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picPreview.MouseMove

        'ドラッグ中のとき
        If m_blnMoveFlg Then
            '現在のマウス位置を取得
            Dim pntNow As Point = New Point(e.X, e.Y)
            pntNow = picPreview.PointToScreen(pntNow)
            '範囲外（画面外）に出る時は何もしない
            If (pntNow.X < Me.Left Or pntNow.Y < Me.Top Or _
                pntNow.X > Me.Left + Me.Width Or pntNow.Y > Me.Top + Me.Height) Then
                ' While the cursor is outside the form's screen rectangle the scroll stays put. It
                ' resumes once the cursor comes back.
                Exit Sub
            End If
            '移動距離を求める
            Dim intX As Integer = pntNow.X - m_pntTarget.X + m_intMoveX
            ' For example, if the drag starts at scroll offset -50 and the mouse has moved 20
            ' pixels right, intX is 20 - 50 = -30. The panel then scrolls to 30, so the picture
            ' follows the mouse.
            Dim intY As Integer = pntNow.Y - m_pntTarget.Y + m_intMoveY
            '移動先を決める
            pnlPreview.AutoScrollPosition = New Point(intX * -1, intY * -1)
        End If

    End Sub

    ''' <summary>
    ''' リサイズ処理
    ''' </summary>
    Private Sub FclsWriteImg_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Re-centring on resize happens only at 100% scale. At other zooms the picture keeps its
        ' position until the next draw.
        If m_dblScale = 1 Then
            ' 画像サイズ大きい場合
            If m_intImgWidth > pnlPreview.Width Then
                ' The scroll target is half the overflow, matching DrawPreview. An axis that does
                ' not overflow keeps its earlier value.
                m_intPnlLeft = Math.Floor((m_intImgWidth - pnlPreview.Width) / 2)
            End If
            If m_intImgHeight > pnlPreview.Height Then
                m_intPnlTop = Math.Floor((m_intImgHeight - pnlPreview.Height) / 2)
            End If
            pnlPreview.AutoScrollPosition = New Point(m_intPnlLeft, m_intPnlTop)

            ' The picture is re-centred with the same form-size offsets, 12 and 183, that the
            ' first draw uses.
            m_intPicLeft = Math.Floor((Me.Width - 12 - (m_intImgWidth * m_dblScale)) / 2)
            m_intPicTop = Math.Floor((Me.Height - 183 - m_intImgHeight * m_dblScale) / 2)
            ' A picture larger than the panel is pinned to 0, as DrawPreview pins it.
            If m_intPicLeft < 0 Then m_intPicLeft = 0
            If m_intPicTop < 0 Then m_intPicTop = 0
            picPreview.Location = New Point(m_intPicLeft, m_intPicTop)
        End If

        ' 画像サイズがパネルより大きい場合、手動移動
        If m_intImgWidth > pnlPreview.Width Or m_intImgHeight > pnlPreview.Height Then
            ' The hand tool is enabled only while the picture overflows the panel in either
            ' direction. Otherwise the button is released and disabled.
            tbbHand.Enabled = True
        Else
            tbbHand.Pushed = False
            tbbHand.Enabled = False
        End If

    End Sub

    ''' <summary> 画像参照ボタンクリック </summary>
    Private Sub BtnImgDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImgDir.Click
        ' Without an existing file, the dialog opens in g_strMyPicture with the PNG filter
        ' selected.
        Dim strFile As String = ""
        Dim strDir As String = g_strMyPicture
        Dim intFlg As Integer = 3
        If txtImgPth.Text <> "" Then
            If File.Exists(txtImgPth.Text) Then
                strFile = Path.GetFileName(txtImgPth.Text)
                strDir = Path.GetDirectoryName(txtImgPth.Text)
                ' The filter index is 1-based in the order of the Filter string: JPEG 1, GIF 2,
                ' PNG 3, BMP 4 and TIFF 5. An unknown extension keeps 3.
                Select Case LCase(System.IO.Path.GetExtension(txtImgPth.Text))
                    Case ".jpg", ".jpeg"
                        intFlg = 1
                    Case ".gif"
                        intFlg = 2
                    Case ".png"
                        intFlg = 3
                    Case ".bmp"
                        intFlg = 4
                    Case ".tif", ".tiff"
                        intFlg = 5
                End Select
            End If
        End If

        ' ファイル選択ダイアログ 
        Dim ofdImg As New OpenFileDialog() With {
            .FileName = strFile,
            .InitialDirectory = strDir,
            .Filter = "JPEGファイル(*.jpg;*.jpeg)|*.jpg;*.jpeg|GIFファイル(*.gif)|*.gif|PNGファイル(*.png)|*.png|BMPファイル(*.bmp)|*.bmp|TIFFファイル(*.tif;*.tiff)|*.tif;*.tiff",
            .FilterIndex = intFlg,
            .Title = "挿入する画像ファイルを選択してください",
            .RestoreDirectory = True
        }
        ' Choosing a file sets the text box, so TxtImgPth_TextChanged stores it and enables Save.
        ' Cancelling leaves everything unchanged.
        If ofdImg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtImgPth.Text = ofdImg.FileName
        End If
    End Sub

    ''' <summary> テキストボックス変更時 </summary>
    Private Sub TxtImgPth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImgPth.TextChanged
        ' The path is stored as typed. Load clears it later if the file does not exist.
        If m_blnStart Then
            g_strImg(0) = txtImgPth.Text
            ' 保存使用可能
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary> オプション変更時 </summary>
    Private Sub OptXKind1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optXKind1.CheckedChanged
        ' CheckedChanged fires on both the button being cleared and the one being set. Each
        ' handler reads all three buttons, so g_strImg(1) ends with the code of whichever one is
        ' checked.
        If m_blnStart Then
            If optXKind1.Checked Then
                g_strImg(1) = "1"
            ElseIf optXKind2.Checked Then
                g_strImg(1) = "2"
            Else
                g_strImg(1) = "3"
            End If
            ' 保存使用可能
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary> オプション変更時 </summary>
    Private Sub OptXKind2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optXKind2.CheckedChanged
        If m_blnStart Then
            If optXKind1.Checked Then
                g_strImg(1) = "1"
            ElseIf optXKind2.Checked Then
                g_strImg(1) = "2"
            Else
                g_strImg(1) = "3"
            End If
            ' 保存使用可能
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary> オプション変更時 </summary>
    Private Sub OptXKind3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optXKind3.CheckedChanged
        If m_blnStart Then
            If optXKind1.Checked Then
                g_strImg(1) = "1"
            ElseIf optXKind2.Checked Then
                g_strImg(1) = "2"
            Else
                g_strImg(1) = "3"
            End If
            ' 保存使用可能
            tbbSave.Enabled = True
        End If
        ' The X margin box is enabled only while horizontal centring is not selected, from load
        ' on.
        txtSpace1.Enabled = Not optXKind3.Checked
    End Sub

    ''' <summary> オプション変更時 </summary>
    Private Sub OptYKind1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optYKind1.CheckedChanged
        If m_blnStart Then
            If optYKind1.Checked Then
                g_strImg(2) = "1"
            ElseIf optYKind2.Checked Then
                g_strImg(2) = "2"
            Else
                g_strImg(2) = "3"
            End If
            ' 保存使用可能
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary> オプション変更時 </summary>
    Private Sub OptYKind2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optYKind2.CheckedChanged
        If m_blnStart Then
            If optYKind1.Checked Then
                g_strImg(2) = "1"
            ElseIf optYKind2.Checked Then
                g_strImg(2) = "2"
            Else
                g_strImg(2) = "3"
            End If
            ' 保存使用可能
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary> オプション変更時 </summary>
    Private Sub OptYKind3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optYKind3.CheckedChanged
        If m_blnStart Then
            If optYKind1.Checked Then
                g_strImg(2) = "1"
            ElseIf optYKind2.Checked Then
                g_strImg(2) = "2"
            Else
                g_strImg(2) = "3"
            End If
            ' 保存使用可能
            tbbSave.Enabled = True
        End If
        ' The Y margin box is enabled only while vertical centring is not selected, from load on.
        txtSpace2.Enabled = Not optYKind3.Checked
    End Sub

    ''' <summary> KeyPress </summary>
    Private Sub TxtSpace1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpace1.KeyPress
        ' Only digits and Backspace get through, so typed margins are non-negative whole numbers.
        ' Text arriving any other way is checked with IsNumeric when it is stored.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And _
                e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary> テキストボックス変更時 </summary>
    Private Sub TxtSpace1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpace1.TextChanged
        ' Both boxes are joined on every change, so slot 3 always holds the current "x:y" pair.
        If m_blnStart Then
            g_strImg(3) = txtSpace1.Text & ":" & txtSpace2.Text
            ' 保存使用可能
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary> KeyPress </summary>
    Private Sub TxtSpace2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpace2.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And _
                e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary> テキストボックス変更時 </summary>
    Private Sub TxtSpace2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpace2.TextChanged
        If m_blnStart Then
            g_strImg(3) = txtSpace1.Text & ":" & txtSpace2.Text
            ' 保存使用可能
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary> テキストボックス変更時 </summary>
    Private Sub TxtAlpha_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAlpha.TextChanged
        ' Any text is stored, including an empty string or a number outside 10 to 100.
        If m_blnStart Then
            g_strImg(4) = txtAlpha.Text
            ' 保存使用可能
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary> テキストボックス変更時 </summary>
    Private Sub TxtRatio_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRatio.TextChanged
        If m_blnStart Then
            g_strImg(5) = txtRatio.Text
            ' 保存使用可能
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary> チェックボックスクリック時 </summary>
    Private Sub ChkRatio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRatio.CheckedChanged
        ' Slot 6 becomes "1" or "0", and Load treats only "1" as on. The ratio controls are
        ' enabled or disabled along with the check box.
        If m_blnStart Then
            If chkRatio.Checked Then
                g_strImg(6) = "1"
                txtRatio.Enabled = True
                lblRatio.Enabled = True
                tkbRatio.Enabled = True
            Else
                g_strImg(6) = "0"
                txtRatio.Enabled = False
                lblRatio.Enabled = False
                tkbRatio.Enabled = False
            End If
            ' 保存使用可能
            tbbSave.Enabled = True
        End If
    End Sub

    ''' <summary> 保存ボタンクリック </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' データ保存
        SaveData()
        ' The message is titled with the form's own caption, which Load set.
        MsgBox("保存しました。", MsgBoxStyle.Information, Me.Text)
    End Sub

    ''' <summary> 閉じるボタンクリック </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Form終了
        Me.Close()
    End Sub

End Class
