' Shows one entry of the global table g_strSelPath at a time as a scaled, rotatable preview, and
' lets the user page through all entries and edit each entry's orientation and output name.
' SetControl copies the current column into m_strPath and calls DrawPreview, which loads the
' image, rotates, scales, centres and paints it into picPreview; CMYK files are shown from a
' converted copy in the tmp folder. Toolbar handlers change m_intIndex, m_dblScale or the
' orientation and then redraw. Any pending edit enables tbbSave, and SaveConfirmation runs before
' paging or closing. SaveData writes m_strPath back to the table and to the main form's list.
Option Strict On
Option Explicit On
Imports Microsoft.VisualBasic
Imports System.IO
Public Class FclsPreview
    Private m_blnLoadFlg As Boolean = True                                      'フォームロード完了フラグ
    ''' <summary>
    ''' Holds the current entry's copy of the six table fields, and edits go here first: they reach
    ''' g_strSelPath only in SaveData. Index 1 holds the orientation as "0" to "3", each step a
    ''' quarter turn clockwise.
    ''' </summary>
    Private ReadOnly m_strPath() As String = New String() {"", "", "", "", "", ""}       '0)変更前パス,1)向き,2)ファイル名,3)品質,4)大きさ,5)サイズ
    Private m_intIndex As Integer = 0                                           '登録番号
    Private m_intImgWidth As Integer = 0                                        '画像サイズ
    Private m_intImgHeight As Integer = 0                                       '画像サイズ
    Private m_dblScale As Double = 1                                            '拡大率
    ''' <summary>
    ''' This is the upper bound of the second dimension, so there are m_intMax + 1 entries, indexed
    ''' 0 to m_intMax. It is read once when the form object is created.
    ''' </summary>
    Private ReadOnly m_intMax As Integer = UBound(g_strSelPath, 2)              '登録画像数
    Private m_intShowFlg As Integer = 0                                         '0=拡大率そのまま、1=フォームに合わせる
    ''' <summary>
    ''' -1 means the edge is not pinned. DrawPreview resets both values to -1, sets one to 0 when
    ''' fitting pins that edge, and then centres on each axis still negative.
    ''' </summary>
    Private m_intPicLeft As Integer = -1                                        '画像座上座標
    Private m_intPicTop As Integer = -1                                         '画像上座標
    ''' <summary>
    ''' Scroll offsets used for centring. Each is overwritten only when the picture overflows the
    ''' panel on that axis; otherwise the previous value is applied again.
    ''' </summary>
    Private m_intPnlLeft As Integer = -1                                        'スクロールバー初期位置（横）
    Private m_intPnlTop As Integer = -1                                         'スクロールバー初期位置（縦）
    ''' <summary>
    ''' Set while the hand button is pushed. MouseDown starts a drag only when it is True, and it is
    ''' cleared whenever the picture fits the panel.
    ''' </summary>
    Private m_blnFlg As Boolean = False                                         '描画中に重ねて実行されないようにする
    '画像ドラッグ
    Private m_pntTarget As Point
    Private m_blnMoveFlg As Boolean = False
    ''' <summary>
    ''' Holds the AutoScrollPosition at the start of a drag; WinForms reports it as negative
    ''' offsets, which MouseMove relies on.
    ''' </summary>
    Private m_intMoveX As Integer = 0
    Private m_intMoveY As Integer = 0

#Region "フォームロード・クローズ"
    Private Sub FclsPreview_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'フォームサイズ記録
        If Me.WindowState = FormWindowState.Maximized Then
            ' A maximized size is not recorded; the default size is the form's MinimumSize.
            g_intPreFormWidth = c_intPreFormWidth
            g_intPreFormHeight = c_intPreFormHeight
        Else
            g_intPreFormWidth = Me.Width
            g_intPreFormHeight = Me.Height
        End If

        '保存確認
        If SaveConfirmation() Then
            ' SaveConfirmation returns True only for Cancel, which keeps the form open.
            e.Cancel = True
        End If

        'CMYK変換ファイル破棄
        If Directory.Exists(g_strDataPath & "tmp") Then
            ' This runs even when the close was cancelled; DrawPreview recreates the folder for
            ' the next CMYK image.
            Directory.Delete(g_strDataPath & "tmp", True)
        End If
    End Sub

    Private Sub FclsPreview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tsslPath.Text = ""
        tsslScale.Text = ""
        ' The panel is sized from the form with fixed margins for the toolbar and status bar;
        ' DrawPreview and Resize centre against the form using similar margins (12 and 81).
        pnlPreview.Width = Me.Width - 14
        pnlPreview.Height = Me.Height - 83
        pnlDetail1.Location = New Point(4, 29)
        pnlDetail2.Location = New Point(8, 33)
        pnlDetail1.Visible = False
        pnlDetail2.Visible = False
        picPreview.BorderStyle = BorderStyle.None
        ' g_intPreImg picks the entry to open with, and the label counts from one: index 0 of
        ' three entries shows "1 / 3".
        m_intIndex = g_intPreImg
        lblNumber.Text = CStr(m_intIndex + 1) & " / " & CStr(m_intMax + 1)
        SetControl()
    End Sub
#End Region

#Region "共通処理"
    Private Sub SetControl()

        '初期設定
        m_strPath(0) = g_strSelPath(0, m_intIndex)
        m_strPath(1) = g_strSelPath(1, m_intIndex)
        m_strPath(2) = g_strSelPath(2, m_intIndex)
        m_strPath(3) = g_strSelPath(3, m_intIndex)
        m_strPath(4) = g_strSelPath(4, m_intIndex)
        m_strPath(5) = g_strSelPath(5, m_intIndex)
        txtName.Text = Path.GetFileNameWithoutExtension(m_strPath(2))

        ' With a single entry m_intMax is 0, so both checks disable their buttons and all four
        ' navigation buttons are off.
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
        ' Uses the current mode: after Fit, every entry paged to is fitted, while in zoom mode the
        ' last m_dblScale carries over.
        DrawPreview(m_intShowFlg)
    End Sub

    '向き変更時の保存ボタン処理
    Private Sub SaveButtonChange()
        ' Saving stays possible while either edit is pending: the orientation or the name in
        ' txtName.
        If g_strSelPath(1, m_intIndex) <> m_strPath(1) Or txtName.Text <> Path.GetFileNameWithoutExtension(m_strPath(2)) Then
            tbbSave.Enabled = True
        Else
            tbbSave.Enabled = False
        End If
    End Sub

    '保存確認
    Private Function SaveConfirmation() As Boolean
        If tbbSave.Enabled Then
            Dim intRes As Integer
            intRes = CInt(MsgBox("変更内容を反映しますか？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, c_strMainFormName))
            If intRes = MsgBoxResult.Yes Then
                SaveData()
                ' No also returns False. The edits then live only in m_strPath, which SetControl
                ' overwrites when paging.
                Return False
            ElseIf intRes = MsgBoxResult.Cancel Then
                ' True tells the caller to abort paging or closing.
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    'データ保存
    Private Sub SaveData()
        g_strSelPath(1, m_intIndex) = m_strPath(1)
        ' The typed name gets the stored extension back; "photo" with "a.jpg" stored becomes
        ' "photo.jpg", so the extension cannot be changed here.
        m_strPath(2) = txtName.Text & Path.GetExtension(m_strPath(2))
        Me.Text = m_strPath(2)
        g_strSelPath(2, m_intIndex) = m_strPath(2)
        ' g_intFileFlg picks how the main form's list is refreshed. -1 rebuilds the row through
        ' SetlvwSelectFile with all six fields; other values patch only the name column (subitem
        ' 0) and the orientation column (subitem 7).
        If g_intFileFlg = -1 Then
            SetlvwSelectFile(g_strSelPath(0, m_intIndex), g_strSelPath(1, m_intIndex), g_strSelPath(2, m_intIndex), _
                                                                          g_strSelPath(3, m_intIndex), _
                                                                          g_strSelPath(4, m_intIndex), _
                                                                          g_strSelPath(5, m_intIndex), _
                                                                          m_intIndex)
        Else
            '直接書き換えないとサイズ未更新？でエラー
            FclsMain.lvwSelectFile.Items(m_intIndex).SubItems(0).Text = m_strPath(2)
            FclsMain.lvwSelectFile.Items(m_intIndex).SubItems(7).Text = m_strPath(1)
        End If
        ' The table and m_strPath now agree, so nothing is pending.
        tbbSave.Enabled = False
    End Sub

    ''' <summary>
    ''' intKind 1 computes a fit-to-panel scale; any other value draws at the current m_dblScale.
    ''' </summary>
    Private Sub DrawPreview(Optional ByVal intKind As Integer = 0)
        Dim fsFile As FileStream = Nothing
        Dim Img As Image = Nothing
        Dim grp As Graphics = Nothing
        ' The file drawn: the source, or for CMYK its converted copy in tmp.
        Dim strImgPath As String = m_strPath(0)
        Try
            pnlPreview.AutoScroll = False
            ' picPreview owns the previous bitmap, so it is freed here; the Finally block disposes
            ' only the loaded source and the Graphics.
            If picPreview.Image IsNot Nothing Then picPreview.Image.Dispose()
            picPreview.Image = Nothing
            Application.DoEvents() 'フォーム切り替えがスムーズに

            'CMYKは変換後表示
            If CMYKCheck(m_strPath(0)) Then
                If Not Directory.Exists(g_strDataPath & "tmp") Then
                    Directory.CreateDirectory(g_strDataPath & "tmp")
                End If
                Dim strFile As String = g_strDataPath & "tmp\" & m_strPath(2)
                ' An empty return counts as success; any other return leaves the source file to be
                ' drawn as it is.
                If CMYKConvert(m_strPath(0), strFile) = "" Then
                    strImgPath = strFile
                End If
            End If

            'ストリームで処理（ロックなしで高速？小サイズでも早い）
            fsFile = File.OpenRead(strImgPath)
            ' Embedded colour management and image data validation are both turned off.
            Img = Image.FromStream(fsFile, False, False)
            Select Case m_strPath(1)
                Case "1"   '右90度
                    Img.RotateFlip(RotateFlipType.Rotate90FlipNone)
                Case "2"   '180度
                    Img.RotateFlip(RotateFlipType.Rotate180FlipNone)
                Case "3"   '右270度
                    Img.RotateFlip(RotateFlipType.Rotate270FlipNone)
                Case Else
            End Select
            ' These are read after rotating, so a quarter turn swaps width and height.
            m_intImgWidth = Img.Width
            m_intImgHeight = Img.Height
            m_intPicLeft = -1
            m_intPicTop = -1

            '拡大率を選択
            If intKind = 1 Then
                ' Fitting leaves 4 pixels of margin. A 804x604 panel and a 1600x900 image give
                ' 0.5; the height of 450 fits, so the left edge is pinned. A 1000x2000 image gives
                ' 0.8, but the height of 1600 overflows, so the scale becomes 600/2000 = 0.3 and
                ' the top is pinned.
                m_dblScale = (pnlPreview.Width - 4) / m_intImgWidth
                If m_intImgHeight * m_dblScale > pnlPreview.Height - 4 Then
                    m_dblScale = (pnlPreview.Height - 4) / m_intImgHeight
                    m_intPicTop = 0
                Else
                    m_intPicLeft = 0
                End If
            End If
            '小数点以下の数MATHFloor関数で切捨て
            m_intImgWidth = CInt(Math.Floor(m_intImgWidth * m_dblScale))
            m_intImgHeight = CInt(Math.Floor(m_intImgHeight * m_dblScale))
            tsslScale.Text = Math.Floor(m_dblScale * 100).ToString & "%"

            '中央寄せ
            If m_blnLoadFlg Then
                '再表示時
                m_intPicLeft = CInt(Math.Floor(((Me.Width - 12) - m_intImgWidth) / 2))
                ' Only the first draw after loading centres against the form size less fixed
                ' margins; later draws centre in the panel. A picture 300 wide in a panel 804 wide
                ' sits at (804-300)/2 = 252.
                m_intPicTop = CInt(Math.Floor(((Me.Height - 81) - m_intImgHeight) / 2))
                m_blnLoadFlg = False
            Else
                '左寄せにならない時
                If m_intPicLeft < 0 Then m_intPicLeft = CInt(Math.Floor((pnlPreview.Width - m_intImgWidth) / 2))
                '上寄せにならない時
                If m_intPicTop < 0 Then m_intPicTop = CInt(Math.Floor((pnlPreview.Height - m_intImgHeight) / 2))
            End If
            ' A picture larger than the view would centre at a negative offset, so it is pinned to
            ' 0 and AutoScroll can reach all of it.
            If m_intPicLeft < 0 Then m_intPicLeft = 0
            If m_intPicTop < 0 Then m_intPicTop = 0

            picPreview.Width = m_intImgWidth
            picPreview.Height = m_intImgHeight
            picPreview.Location = New Point(m_intPicLeft, m_intPicTop)

            'スクロールバーを中央に
            pnlPreview.AutoScroll = True
            ' Centres the scrollbars on the overflow: a picture 1000 wide in a panel 800 wide
            ' scrolls to 100.
            If m_intImgWidth > pnlPreview.Width Then m_intPnlLeft = CInt(Math.Floor((m_intImgWidth - pnlPreview.Width) / 2))
            If m_intImgHeight > pnlPreview.Height Then m_intPnlTop = CInt(Math.Floor((m_intImgHeight - pnlPreview.Height) / 2))
            pnlPreview.AutoScrollPosition = New Point(m_intPnlLeft, m_intPnlTop)

            m_intPnlLeft *= -1 '最初の位置記録はドラッグで戻る
            m_intPnlLeft *= -1

            '描画
            picPreview.Image = New Bitmap(m_intImgWidth, m_intImgHeight)
            grp = Graphics.FromImage(picPreview.Image)
            grp.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor 'リサンプリングしない
            grp.DrawImage(Img, 0, 0, m_intImgWidth, m_intImgHeight)

            '画像が表示範囲より大きい時
            If (m_intImgWidth > pnlPreview.Width) Or (m_intImgHeight > pnlPreview.Height) Then
                tbbHand.Enabled = True
            Else
                tbbHand.Pushed = False
                tbbHand.Enabled = False
                pnlPreview.Cursor = Cursors.Default
                m_blnFlg = False
            End If

            '画像情報表示
            Me.Text = m_strPath(2)
            tsslPath.Text = m_strPath(0)
            ' The details come from the source file, not from the CMYK copy.
            Dim fi As FileInfo = New FileInfo(m_strPath(0))
            lblBName.Text = Path.GetFileNameWithoutExtension(m_strPath(0))
            lblKind.Text = GetImageFormat(m_strPath(0), m_intImgWidth, m_intImgHeight, "0")
            ' GetImageFormat takes the sizes ByRef and puts the file's own pixel size back into
            ' them, so this shows that size, and Resize scales it again by m_dblScale.
            lblSize1.Text = CStr(m_intImgWidth) & " X " & CStr(m_intImgHeight)
            lblSize2.Text = StrGetFormatByteSize(fi.Length) & " ( " & CStr(fi.Length) & " バイト )"
            lblCreatTime.Text = fi.CreationTime.ToString
            txtDirectory.Text = fi.DirectoryName

        Catch ex As Exception
            MsgBox("予期せぬエラーが発生しました。" & vbCrLf & "エラー：" & ex.Message, MsgBoxStyle.Critical, c_strMainFormName)
        Finally '必ず後処理が行なわれる
            'メモリー解放
            Try
                ' Each release has its own Try, because any of the three can still be Nothing if
                ' an earlier step failed, and one failure must not skip the others.
                Img.Dispose()
            Catch ex As Exception
            End Try
            Try
                fsFile.Close()
            Catch ex As Exception
            End Try
            Try
                grp.Dispose()
            Catch ex As Exception
            End Try
        End Try
    End Sub

#End Region

#Region "ツールボタンー押下処理"
    '******************************************************************************************************
    '**　名称：   ツールボタンー押下処理
    '******************************************************************************************************
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are identified by their position in ToolBar1.Buttons, so inserting or reordering
        ' buttons shifts these cases.
        Select Case ToolBar1.Buttons.IndexOf(e.Button)
            Case 0          '　閉じる
                Me.Close()
            Case 1          '　反映
                SaveData()
            Case 2          '　セパレータ
                '
            Case 3          '　先頭へ
                ' Cancel leaves the index unchanged, Yes saves first, and No drops the pending
                ' edits.
                If SaveConfirmation() Then Return
                m_intIndex = 0
                lblNumber.Text = CStr(m_intIndex + 1) & " / " & CStr(m_intMax + 1)
                SetControl()
            Case 4          '　前へ
                If SaveConfirmation() Then Return
                ' SetControl disables tbbPre at index 0, so the index cannot go below 0.
                m_intIndex -= 1
                lblNumber.Text = CStr(m_intIndex + 1) & " / " & CStr(m_intMax + 1)
                SetControl()
            Case 5          '　次へ
                If SaveConfirmation() Then Return
                m_intIndex += 1
                lblNumber.Text = CStr(m_intIndex + 1) & " / " & CStr(m_intMax + 1)
                SetControl()
            Case 6          '　末尾へ
                If SaveConfirmation() Then Return
                m_intIndex = m_intMax
                lblNumber.Text = CStr(m_intIndex + 1) & " / " & CStr(m_intMax + 1)
                SetControl()
            Case 7          '　セパレータ
                '
            Case 8          '　詳細表示
                If tbbDetail.Pushed = True Then
                    tbbDetail.ToolTipText = "画像情報を隠す"
                    pnlDetail1.Visible = True
                    pnlDetail2.Visible = True
                    txtName.TabStop = True
                Else
                    tbbDetail.ToolTipText = "画像情報を表示"
                    pnlDetail1.Visible = False
                    pnlDetail2.Visible = False
                    txtName.TabStop = False
                    ' Moves focus away from txtName, which is hidden along with the panels.
                    ToolBar1.Focus() 'navigateしてない
                End If
            Case 9          '　セパレータ
                '
            Case 10         '　手の平（画像を動かす）
                If tbbHand.Pushed = True Then
                    pnlPreview.Cursor = Cursors.SizeAll
                    m_blnFlg = True
                Else
                    pnlPreview.Cursor = Cursors.Default
                    m_blnFlg = False
                End If
            Case 11         '　全体表示
                ' Keeping m_intShowFlg at 1 makes paging keep fitting.
                m_intShowFlg = 1
                DrawPreview(1)
            Case 12         '　実寸
                m_dblScale = 1
                m_intShowFlg = 0
                DrawPreview()
            Case 13         '　＋
                m_dblScale += 0.1
                ' Rounds to one decimal so repeated steps do not drift: a fitted 0.333 plus 0.1 is
                ' 0.433, which rounds to 0.4.
                m_dblScale = Math.Round(m_dblScale * 10) / 10
                m_intShowFlg = 0
                DrawPreview()
            Case 14         '　－
                m_dblScale -= 0.1
                m_dblScale = Math.Round(m_dblScale * 10) / 10
                ' 10% is the lower limit: stepping down from 0.1 gives 0, which is clamped back to
                ' 0.1.
                If m_dblScale < 0.1 Then m_dblScale = 0.1
                m_intShowFlg = 0
                DrawPreview()
            Case 15         '　左90度回転
                ' A left turn from "0" gives "-1", which wraps to "3".
                m_strPath(1) = (Integer.Parse(m_strPath(1)) - 1).ToString
                If Integer.Parse(m_strPath(1)) < 0 Then m_strPath(1) = "3"
                SaveButtonChange()
                ' Redraws at the current m_dblScale even in fit mode, since intKind defaults to 0.
                DrawPreview()
            Case 16         '　右90度回転
                m_strPath(1) = (Integer.Parse(m_strPath(1)) + 1).ToString
                ' A right turn from "3" gives "4", which wraps to "0".
                If m_strPath(1) = "4" Then m_strPath(1) = "0"
                SaveButtonChange()
                DrawPreview()
        End Select
    End Sub

#End Region

#Region "詳細変更処理"

    Private Sub TxtDirectory_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDirectory.MouseHover
        ToolTip1.SetToolTip(txtDirectory, txtDirectory.Text)
    End Sub
    Private Sub TxtDirectory_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDirectory.KeyPress
        ' Every typed key is discarded, so the path box is display-only.
        e.Handled = True
    End Sub
    Private Sub TxtDirectory_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDirectory.Enter
        ' Focus arriving here is passed on, so the path box never keeps it.
        txtName.Focus()
    End Sub

    Private Sub TxtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        ' Compared against the stored output name without extension, so retyping the original name
        ' disables saving again, unless the orientation was changed too.
        SaveButtonChange()
    End Sub

#End Region

#Region "マウスイベント"

    Private Sub PicPreview_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPreview.MouseDown
        If m_blnFlg Then
            ' Screen coordinates are used because scrolling moves the picture itself, which would
            ' shift its client coordinates.
            m_pntTarget = picPreview.PointToScreen(New Point(e.X, e.Y))
            With pnlPreview.AutoScrollPosition
                m_intMoveX = .X
                m_intMoveY = .Y
            End With
            m_blnMoveFlg = True
        End If
    End Sub

    Private Sub PicPreview_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPreview.MouseUp
        m_intMoveX = pnlPreview.AutoScrollPosition.X
        m_intMoveY = pnlPreview.AutoScrollPosition.Y
        m_blnMoveFlg = False
    End Sub

    Private Sub PicPreview_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPreview.MouseMove
        If m_blnMoveFlg Then
            Dim pntPicture As Point = picPreview.PointToScreen(New Point(e.X, e.Y))
            ' Moves outside the form's bounds are ignored, leaving the last scroll position.
            If pntPicture.X < Me.Left Or pntPicture.Y < Me.Top Or pntPicture.X > (Me.Left + Me.Width) Or pntPicture.Y > (Me.Top + Me.Height) Then
                Exit Sub
            End If
            ' Adds the drag distance to the start position, then negates the result for the
            ' setter, which takes positive offsets. Example: starting at (-200,-100) and moving
            ' the cursor 50 right gives intX -150 and a scroll to (150,100), so the picture
            ' follows the cursor.
            Dim intX As Integer = pntPicture.X - m_pntTarget.X + m_intMoveX
            Dim intY As Integer = pntPicture.Y - m_pntTarget.Y + m_intMoveY
            pnlPreview.AutoScrollPosition = New Point(intX * -1, intY * -1)
        End If

        '画像が表示範囲より大きい時
        If (m_intImgWidth > pnlPreview.Width) Or (m_intImgHeight > pnlPreview.Height) Then
            tbbHand.Enabled = True
        Else
            tbbHand.Pushed = False
            tbbHand.Enabled = False
            pnlPreview.Cursor = Cursors.Default
            m_blnFlg = False
        End If
    End Sub
#End Region

#Region "リサイズ"

    Private Sub FclsPreview_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Recentres the scrollbars for the current panel size; an axis that no longer overflows
        ' keeps its previous offset.
        If m_intImgWidth > pnlPreview.Width Then m_intPnlLeft = CInt(Math.Floor((m_intImgWidth - pnlPreview.Width) / 2))
        If m_intImgHeight > pnlPreview.Height Then m_intPnlTop = CInt(Math.Floor((m_intImgHeight - pnlPreview.Height) / 2))
        pnlPreview.AutoScrollPosition = New Point(m_intPnlLeft, m_intPnlTop)
        '中央寄せ (a picture larger than the form is pinned to 0 as DrawPreview pins it, so that all of
        ' it can be scrolled to)
        m_intPicLeft = CInt(Math.Floor(((Me.Width - 12) - (m_intImgWidth * m_dblScale)) / 2))
        m_intPicTop = CInt(Math.Floor(((Me.Height - 81) - ((m_intImgHeight * m_dblScale))) / 2))
        If m_intPicLeft < 0 Then m_intPicLeft = 0
        If m_intPicTop < 0 Then m_intPicTop = 0
        picPreview.Location = New Point(m_intPicLeft, m_intPicTop)
    End Sub

#End Region

End Class
