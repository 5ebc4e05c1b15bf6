' Runs the resize-settings dialog. Load fills the controls from the shared g_ settings, change
' handlers keep several of those settings current, and FormClosing writes every control back.
' StrInputCheck validates the fields and copies them into the globals before a preview,
' comparison, run or overlay dialog starts, so that work reads only checked values. Preview runs a
' modal progress form and then lays out the files it left in the tmp folder; comparison stores two
' separate settings sets, left and right, and converts the image at m_intNum with each through
' MakeImg.
Option Explicit On
Option Strict On
Imports Ookii.Dialogs
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Math

''' <summary>
''' The form's size follows its mode: a fixed settings-only height after load, which
''' BtnPreview_Click or BtnComparison_Click enlarges to show pnlPreview or pnlComp below pnlSetup.
''' </summary>
Public Class FclsSizeChange
#Region "宣言・定数"
    ''' <summary>
    ''' Width and height the form is locked to at load; the preview and comparison panels are sized
    ''' as the form height minus m_intHeight and a small margin.
    ''' </summary>
    Private m_intWidth As Integer       ' このフォームの幅
    Private m_intHeight As Integer      ' このフォームの高さ
    Private m_strColor As String        ' 背景色
    ''' <summary>
    ''' Cursor saved by CursorWait(0) and put back by CursorWait(1).
    ''' </summary>
    Private m_preCursor As Cursor       ' カーソル状態保存用
    ''' <summary>
    ''' Built from the cur resource on each MouseDown of the colour panel and disposed on MouseUp,
    ''' so each press makes and frees one cursor.
    ''' </summary>
    Private m_objCursor As Cursor       ' スポイトのカーソル（MouseUpで解放）
    ''' <summary>
    ''' Designer position of btnSizeDetail; CboType_SelectedIndexChanged moves the button back here
    ''' for the single-size types.
    ''' </summary>
    Private m_intDetailBt_T As Integer  ' 「詳細設定」ボタンの座標（上）
    Private m_intDetailBt_L As Integer  ' 「詳細設定」ボタンの座標（左）

    '色情報のコピー
    Private hwnd As IntPtr
    ''' <summary>
    ''' hwnd stays Nothing, so GetDC returns the device context of the whole screen; it is taken in
    ''' Load, read by Timer1_Tick and released in FormClosing.
    ''' </summary>
    Private hdc As IntPtr

    ''' <summary>
    ''' PictureListShow keeps its flow-layout state in these four: the tallest height in the current
    ''' row, and the left, width and top of the picture box placed last, so the next box can go
    ''' beside it or start a new row.
    ''' </summary>
    Private m_intBH As Integer              ' 比較機能で使用する
    Private m_intBL As Integer              ' 比較機能で使用する
    Private m_intBW As Integer              ' 比較機能で使用する
    Private m_intBT As Integer              ' 比較機能で使用する

    ''' <summary>
    ''' Ten settings per side in a fixed slot order: 0 kind index, 1 quality, 2 size, 3 type index,
    ''' 4 interpolation index, 5 g_intCaseSmall, 6 g_intCaseBig, 7 width, 8 height, 9 rate.
    ''' StoreSide fills them, DrawSide reads them and the Decision buttons put them back into the
    ''' dialog.
    ''' </summary>
    Private ReadOnly m_intLData(9) As Integer                 ' 左側のサイズ設定情報
    Private ReadOnly m_intRData(9) As Integer                 ' 右側のサイズ設定情報
    Private ReadOnly m_strLName(1) As String
    Private ReadOnly m_strRName(1) As String
    ''' <summary>
    ''' Five position values copied from g_intPoint by StoreSide and passed to MakeImg as its five
    ''' point arguments.
    ''' </summary>
    Private ReadOnly m_intLPoint(4) As Integer
    Private ReadOnly m_intRPoint(4) As Integer
    ''' <summary>
    ''' Background brush per side, index 0 left and 1 right; DrawPreview makes a new one each time
    ''' it stores that side.
    ''' </summary>
    Private ReadOnly m_objBrush(1) As SolidBrush

    ''' <summary>
    ''' Background colour per side, taken from pnlBgColor when that side is stored from the dialog
    ''' and put back into pnlBgColor by the matching Decision button.
    ''' </summary>
    Private m_BgClrL As Color
    Private m_BgClrR As Color

    ''' <summary>
    ''' Index into the second dimension of g_strSelPath of the image both comparison sides convert;
    ''' the navigation buttons move it between 0 and m_intMax.
    ''' </summary>
    Private m_intNum As Integer = 0                           ' 表示している画像の押し
    ''' <summary>
    ''' Last index of g_strSelPath's second dimension, or -1 when no images were passed; set once in
    ''' Load.
    ''' </summary>
    Private m_intMax As Integer = 0                           ' 表示している画像の最大数

#End Region


#Region "フォーム終了時の処理"
    ''' <summary>
    ''' Copies every control back into its shared setting without validating, so the next opening of
    ''' the dialog starts from what was on screen.
    ''' </summary>
    Private Sub FclsSizeChange_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every exception in the copy is swallowed so closing goes on; settings after the line
        ' that failed keep their old values.
        Try
            g_strFName = txtFName.Text   'ファイル名の先頭へ付け足す文字列
            g_strLName = txtLName.Text   'ファイル名の末尾へ付け足す文字列
            g_strSize = txtSize.Text     'サイズ変更の基点となる辺などに指定する数値
            g_strBgWidth = txtWidth.Text       'サイズ変更時のサイズ（幅、長辺）
            g_strBgHeight = txtHeight.Text     'サイズ変更時のサイズ（高さ、短辺）
            g_strRate = txtRate.Text           '縮小率
            ' SelectedIndex is -1 when nothing is selected, and that value is stored as it is.
            g_intType = cboType.SelectedIndex    'サイズ変更方法
            g_strColor = m_strColor  '背景色の設定値
            g_blnTransparent = chkTransparent.Checked   '背景色を透過にするかチェック
            g_intMethod = cboMethod.SelectedIndex     '補間方法（高品質か低品質か）          
            g_intKind = cboKind.SelectedIndex    'サイズ変更時の画像形式
            If ChkWebp.Checked Then
                g_blnWebp = True
            Else
                g_blnWebp = False
            End If
            g_strQuality = txtQuality.Text       '画質
            ' Empty or non-numeric text keeps the last resolution, and the settings below are
            ' still stored.
            Dim intDpi As Integer
            If Integer.TryParse(txtDpi.Text, intDpi) Then g_intDPI = intDpi  '解像度
            g_strSavePath = txtSaveDir.Text    'サイズ変更後の画像保存先
            ' Stored trimmed, in the same form StrInputCheck and TxtSubFld_TextChanged store it.
            g_strSubFrd = Trim(txtSubFld.Text)   'サブフォルダ名
            If chkExif.Checked Then                'Exif情報のコピー設定
                g_strExif = "1"
            Else
                g_strExif = "0"
            End If
            If chkWriteCom.Checked Then          'コメント書き込み有り無し
                g_strWriteCom = "1"
            Else
                g_strWriteCom = "0"
            End If
            If chkWriteImg.Checked Then          '画像書き込み有り無し
                g_strWriteImg = "1"
            Else
                g_strWriteImg = "0"
            End If
            If chkDeleteMargin.Checked Then     '余白削除の有無
                g_strDeleteMargin = "1"
            Else
                g_strDeleteMargin = "0"
            End If
            ' A checked optSave0 means the fixed folder (0); every other state counts as the
            ' sub-folder mode (1).
            If Me.optSave0.Checked Then        '保存先
                g_intSaveKind = 0
            Else
                g_intSaveKind = 1
            End If

        Catch ex As Exception

        End Try
        ' The screen device context taken at load is given back.
        ReleaseDC(hwnd, hdc)

    End Sub
#End Region
#Region "フォームロード時の処理"
    ''' <summary>
    ''' Fixes the form at its compact settings-only size, centres it in the working area, then fills
    ''' each control from the g_ settings. Several of these assignments raise the controls' change
    ''' handlers, which rewrite layout and globals as they run.
    ''' </summary>
    Private Sub FclsSizeChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strMsg As String

        Me.pnlSetup.Height = 124        'パネルの高さを調整
        ' Example: pnlSetup at 124 gives a locked form height of 124 + 65 = 189.
        m_intWidth = Me.Width       'フォームの幅をメンバー変数に格納
        m_intHeight = Me.pnlSetup.Height + 65 'フォームの高さをメンバー変数に格納
        m_intDetailBt_T = Me.btnSizeDetail.Top  '詳細設定ボタンの座標（上）を記憶
        m_intDetailBt_L = Me.btnSizeDetail.Left '詳細設定ボタンの座標（左）を記憶
        ' The width-and-height panel sits 8 pixels left of the size box, on the row the size box
        ' uses.
        Me.pnlSize.Location = New Point(Me.txtSize.Left - 8, 4) 'サイズ変更幅高さのパネルの位置を設定
        Me.lblSaveDir.Location = New Point(17, 94)      '保存先の場所
        ' Sampling rate of the eyedropper: Timer1_Tick reads the screen pixel every 10 ms while
        ' the colour panel is held down.
        Me.Timer1.Interval = 10

        hwnd = Nothing
        hdc = GetDC(hwnd)
        Me.Width = m_intWidth
        Me.Height = m_intHeight
        ' フォームの最大幅、最大高さ、最小幅、最小高さを固定値に設定
        Me.MinimumSize = New Size(m_intWidth, m_intHeight)
        Me.MaximumSize = New Size(m_intWidth, m_intHeight)
        'フォームをデスクトップの中央に表示
        'フォーム上部をタイトルバーが隠れない位置に設定
        If Screen.GetWorkingArea(Me).Height < Me.Height Then
            Me.Top = 0
        Else
            ' Example: a working area 1040 high and a form 189 high give Top = Floor(851 / 2) =
            ' 425; a working area lower than the form puts the top at 0 so the title bar stays
            ' reachable.
            Me.Top = CInt(Floor((Screen.GetWorkingArea(Me).Height - Me.Height) / 2))
        End If
        'フォームを画面の中央に表示する
        If Screen.GetWorkingArea(Me).Width < Me.Width Then
            Me.Left = 0
        Else
            Me.Left = CInt(Floor((Screen.GetWorkingArea(Me).Width - Me.Width) / 2))
        End If
        Me.tsslComment.Text = ""
        ' The sub-folder box starts where the label text ends and its caption follows the box, on
        ' the rows of the fixed-folder controls that optSave1 hides.
        Me.txtSubFld.Location = New Point(Me.lblSaveDir.Left + Me.lblSaveDir.Width, Me.txtSaveDir.Top)
        Me.lblSubFld.Location = New Point(Me.txtSubFld.Left + Me.txtSubFld.Width, Me.lblSaveDir.Top)
        Me.lblSaveDir.Text = "保存フォルダ"

        ' Setting the index raises CboType_SelectedIndexChanged when it changes the selection,
        ' which shows the size inputs for that type and writes g_intType back.
        Me.cboType.SelectedIndex = g_intType


        m_strColor = g_strColor
        Try
            ' The stored colour is read in three forms: plain "R,G,B" decimals, tried first; a
            ' string starting with "A=" whose tags are stripped so fields 1 to 3 are red, green
            ' and blue; anything else through ColorTranslator.FromHtml, which takes forms such as
            ' #RRGGBB and named colours.
            Dim strRGB As String() = Split(m_strColor, ",")

            ' RGB packs the channels into a Win32 colour value and FromWin32 unpacks it, giving an
            ' opaque colour with those channels.
            Me.pnlBgColor.BackColor = System.Drawing.ColorTranslator.FromWin32(RGB(Integer.Parse(strRGB(0)), _
                        Integer.Parse(strRGB(1)), Integer.Parse(strRGB(2))))
        Catch ex As Exception
            If Strings.Left(m_strColor, 2) = "A=" Then
                ' Example: "A=255,R=10,G=20,B=30" becomes "255,10,20,30", and fields 1 to 3 give
                ' RGB(10, 20, 30).
                Dim wkStr As String = Replace(Replace(Replace(Replace(m_strColor, "A=", ""), "R=", ""), "G=", ""), "B=", "")
                Dim wkStrA As String() = Split(wkStr, ",")
                Me.pnlBgColor.BackColor = System.Drawing.ColorTranslator.FromWin32(RGB(Integer.Parse(wkStrA(1)), _
                            Integer.Parse(wkStrA(2)), Integer.Parse(wkStrA(3))))
            Else
                Me.pnlBgColor.BackColor = System.Drawing.ColorTranslator.FromHtml(m_strColor)
            End If
            ' Whichever fallback form was read, the setting is rewritten as "R,G,B" so later reads
            ' succeed on the first branch.
            m_strColor = Me.pnlBgColor.BackColor.R.ToString & "," & _
                    Me.pnlBgColor.BackColor.G.ToString & "," & _
                    Me.pnlBgColor.BackColor.B.ToString()
            g_strColor = m_strColor
        End Try
        '-------------------------------------------------------------------------
        ' 背景色を透過にするかチェック
        Me.chkTransparent.Checked = g_blnTransparent

        ' サイズ変更のサイズ指定
        Me.txtSize.Text = g_strSize   'サイズ変更後の画像サイズ
        ' An empty context menu replaces the text box's built-in one, so right-click offers no
        ' cut, copy or paste; typed input to the size box is limited to digits by
        ' TxtSize_KeyPress.
        Me.txtSize.ContextMenu = New ContextMenu


        ' サイズ指定（幅、高さ）
        Me.txtWidth.Text = g_strBgWidth       'サイズ変更後の画像幅
        Me.txtWidth.ContextMenu = New ContextMenu

        Me.txtHeight.Text = g_strBgHeight
        Me.txtHeight.ContextMenu = New ContextMenu

        '補間方法
        Me.cboMethod.SelectedIndex = g_intMethod

        '形式
        Me.cboKind.SelectedIndex = g_intKind  'サイズ変更後の画像おフォーマット（ファイルの種類）
        ' The index set above raises CboKind_SelectedIndexChanged only when the selection changes,
        ' so the transparency box is set here by the same index-3 rule.
        If g_intKind = 3 Then
            Me.chkTransparent.Visible = True
        Else
            Me.chkTransparent.Visible = False
        End If
        ChkWebp.Checked = g_blnWebp

        'JPEG時の画質
        Me.txtQuality.Text = g_strQuality     'サイズ変更後の画質（JPEG時のみ有効
        Me.txtDpi.Text = g_intDPI.ToString()             '解像度
        Me.txtQuality.ContextMenu = New ContextMenu

        ' 接頭語・接尾語
        Me.txtFName.Text = g_strFName     'サイズ変更後のファイル名（先頭へ付け足す文字列
        Me.txtFName.ContextMenu = New ContextMenu

        Me.txtLName.Text = g_strLName     'サイズ変更後のファイル名（末尾へ付け足す文字列
        Me.txtLName.ContextMenu = New ContextMenu

        ' 保存先
        Me.txtSaveDir.Text = g_strSavePath   'サイズ変更後の画像保存フォルダ

        ' 保存先
        If g_intSaveKind = 1 Then
            Me.optSave1.Checked = True  'サイズ変更実行時の保存先指定
        Else
            Me.optSave0.Checked = True  'サイズ変更実行時の保存先指定
        End If
        Me.txtSubFld.Text = g_strSubFrd        'サブフォルダ

        ' Each button's Enabled is set with its check box because CheckedChanged, which also sets
        ' it, fires only when the value really changes.
        If g_strWriteCom = "1" Then  '文字の書き込み有り無し
            Me.chkWriteCom.Checked = True
            Me.btnWriteCom.Enabled = True
        Else
            Me.chkWriteCom.Checked = False
            Me.btnWriteCom.Enabled = False
        End If
        If g_strWriteImg = "1" Then  '画像の書き込み有り無し
            Me.chkWriteImg.Checked = True
            Me.btnWriteImg.Enabled = True
        Else
            Me.chkWriteImg.Checked = False
            Me.btnWriteImg.Enabled = False
        End If
        If g_strDeleteMargin = "1" Then  '余白削除の有無
            Me.chkDeleteMargin.Checked = True
            Me.btnDeleteMargin.Enabled = True
        Else
            Me.chkDeleteMargin.Checked = False
            Me.btnDeleteMargin.Enabled = False
        End If
        If g_strExif = "1" Then                'Exif情報のコピー設定
            Me.chkExif.Checked = True
        Else
            Me.chkExif.Checked = False
        End If

        ' Both comparison pictures sit at their panel's origin; DrawSide resizes each to its
        ' image.
        Me.picComp1.BorderStyle = BorderStyle.None
        Me.picComp2.BorderStyle = BorderStyle.None
        Me.picComp1.Location = New Point(0, 0)
        Me.picComp2.Location = New Point(0, 0)

        ' 表示している画像の押し
        ' 表示している画像の最大数
        If g_strSelPath Is Nothing Then       ' もし画像が設定されていない場合
            m_intMax = -1
        Else
            ' Only the second dimension of g_strSelPath counts images; the first holds the
            ' per-image fields PictureListShow and DrawSide read.
            m_intMax = UBound(g_strSelPath, 2)
        End If


        ' Example: one image gives m_intMax 0, equal to m_intNum, so forward navigation is off and
        ' the page reads "1 / 1".
        If m_intNum = m_intMax Then            ' 表示している画像数が１の場合
            ' 進むボタンと最後へボタンを使用不可にする
            Me.btnNext.Enabled = False     ' 進むボタンを使用不可にする
            Me.btnEnd.Enabled = False      ' 最後へボタンを使用不可にする
            Me.lblView.Enabled = False
        End If
        Me.lblPage.Text = "1" & " / " & CStr(m_intMax + 1)  'ページ数

        ' With g_blnUser False the three add-on options are forced off; where this unchecks a box,
        ' its CheckedChanged handler also writes "0" into the matching global.
        If g_blnUser = False Then
            chkDeleteMargin.Checked = False
            chkDeleteMargin.Enabled = False
            chkWriteCom.Checked = False
            chkWriteCom.Enabled = False
            chkWriteImg.Checked = False
            chkWriteImg.Enabled = False
        End If

        'ヘルプ設定
        With HelpProvider1
            strMsg = "ファイル名の先頭、及び末尾に文字列を付加する場合に指定します。（任意）" & vbNewLine
            .SetHelpString(Me.lblName, strMsg)
            strMsg = "ここに入力された文字列がファイル名の先頭に付加されます。（任意）" & vbNewLine
            .SetHelpString(Me.lblTName, strMsg)
            .SetHelpString(Me.txtFName, strMsg)
            strMsg = "ここに入力された文字列がファイル名の末尾に付加されます。（任意）" & vbNewLine
            .SetHelpString(Me.lblLName, strMsg)
            .SetHelpString(Me.txtLName, strMsg)
            strMsg = "サイズ変換時の画像フォーマット（ファイルの種類）を指定します。" & vbNewLine
            .SetHelpString(Me.lblKind, strMsg)
            .SetHelpString(Me.cboKind, strMsg)

            strMsg = "画像フォーマット（ファイルの種類）が JPEG の時の画質を指定します。" & vbNewLine
            strMsg = strMsg & "（JPEG の時のみ必須）" & vbNewLine
            strMsg = strMsg & "数値が高いほどきれいですがファイルサイズも大きくなります。" & vbNewLine
            .SetHelpString(Me.lblQuality, strMsg)
            .SetHelpString(Me.txtQuality, strMsg)
            .SetHelpString(Me.tkbQuality, strMsg)
            ' The pixel range in the text comes from the same c_lngMinSize and c_lngMaxSize that
            ' StrInputCheck enforces.
            strMsg = "変更するサイズをピクセル単位（ " & CStr(c_lngMinSize) & " ～ " & CStr(c_lngMaxSize) & " ）で指定します。" & vbNewLine
            .SetHelpString(Me.lblSize, strMsg)
            .SetHelpString(Me.txtSize, strMsg)
            .SetHelpString(Me.lblPx, strMsg)
            strMsg = "幅、高さをサイズ指定する時にピクセル単位（ " & CStr(c_lngMinSize) & " ～ " & CStr(c_lngMaxSize) & " ）で指定します。" & vbNewLine
            .SetHelpString(Me.pnlSize, strMsg)
            strMsg = "指定したサイズを元にアスペクト比を保ったままサイズ変更しますが、その基点となる辺を指定します。" & vbNewLine
            strMsg = strMsg & "「正方形」を選択した場合は、長辺に合わせてサイズ変更し、背景色で指定した色で余白を埋めます。" & vbNewLine
            .SetHelpString(Me.lblType, strMsg)
            .SetHelpString(Me.cboType, strMsg)
            strMsg = "画像の背景色を指定します。余白がある場合にこの色で塗られます。" & vbNewLine
            .SetHelpString(Me.lblBgColor, strMsg)
            .SetHelpString(Me.pnlBgColor, strMsg)
            .SetHelpString(Me.btnBgColor, strMsg)
            strMsg = "画像の背景を透過する場合にチェックします。" & vbNewLine
            strMsg = strMsg & "PNG と GIF の時のみ有効になります。" & vbNewLine
            .SetHelpString(Me.chkTransparent, strMsg)
            strMsg = "画像サイズを変更する時の補間方法を指定します。" & vbNewLine
            strMsg = strMsg & "「バイキュービック」は境界線が滑らかになりますが、少しぼけた感じになります。" & vbNewLine
            strMsg = strMsg & "「ニアレストネイバー」は画像がはっきりしますが、境界線がギザギザになります。" & vbNewLine
            .SetHelpString(Me.lblMethod, strMsg)
            .SetHelpString(Me.cboMethod, strMsg)
            strMsg = "画像に文字を挿入する場合はこちらにチェックを付けます。" & vbNewLine
            .SetHelpString(Me.chkWriteCom, strMsg)
            strMsg = "画像に挿入する文字の設定を行います。" & vbNewLine
            .SetHelpString(Me.btnWriteCom, strMsg)
            strMsg = "画像に画像を挿入する場合はこちらにチェックを付けます。" & vbNewLine
            .SetHelpString(Me.chkWriteImg, strMsg)
            strMsg = "画像に挿入する画像の設定を行います。" & vbNewLine
            .SetHelpString(Me.btnWriteImg, strMsg)
            strMsg = "サイズ変更後の画像ファイルを保存する場所を切り替えます。" & vbNewLine
            .SetHelpString(Me.lblSaveKind, strMsg)
            strMsg = "既存のフォルダに保存します。" & vbNewLine
            .SetHelpString(Me.optSave0, strMsg)
            strMsg = "元画像のフォルダに新たにサブフォルダを自動作成して保存します。" & vbNewLine
            .SetHelpString(Me.optSave1, strMsg)
            strMsg = "元画像のディレクトリ（フォルダ）の配下に作成するサブフォルダの名称を記入します。" & vbNewLine
            strMsg = strMsg & "ブランクにすると同じフォルダに作成します。" & vbNewLine
            .SetHelpString(Me.txtSubFld, strMsg)
            strMsg = "サイズ変更後の画像ファイルを保存するディレクトリ（フォルダ）を指定します。" & vbNewLine
            strMsg = strMsg & "ブランクにすると同じフォルダに作成します。" & vbNewLine
            .SetHelpString(Me.txtSaveDir, strMsg)
            .SetHelpString(Me.btnSaveDir, strMsg)
            strMsg = "実際に保存されるイメージを表示して確認することが出来ます。" & vbNewLine
            .SetHelpString(Me.btnPreview, strMsg)
            strMsg = "左右２つの画像を並べ、それぞれ別の変換内容を指定して比べることが出来ます。" & vbNewLine
            strMsg = strMsg & "画質とファイルサイズのバランスを検討するのに有効です。" & vbNewLine
            .SetHelpString(Me.btnComparison, strMsg)
            strMsg = "変換、保存処理を実行します。" & vbNewLine
            .SetHelpString(Me.btnPractice, strMsg)
            strMsg = "この作業画面を閉じて、メイン画面を表示します。" & vbNewLine
            .SetHelpString(Me.btnCancel, strMsg)
            strMsg = "画像を複数指定している場合、画像を切り替えることが出来ます。" & vbNewLine
            .SetHelpString(Me.lblView, strMsg)
            .SetHelpString(Me.btnPrevious, strMsg)
            .SetHelpString(Me.btnNext, strMsg)
            strMsg = "右側のパネルに表示されている画像の内容を設定値に反映します。" & vbNewLine
            .SetHelpString(Me.btnDecision1, strMsg)
            strMsg = "左側のパネルに表示されている画像の内容を設定値に反映します。" & vbNewLine
            .SetHelpString(Me.btnDecision2, strMsg)
            strMsg = "右側のパネルに表示されている画像を設定内容で再表示します。" & vbNewLine
            .SetHelpString(Me.btnComp1, strMsg)
            strMsg = "左側のパネルに表示されている画像を設定内容で再表示します。" & vbNewLine
            .SetHelpString(Me.btnComp2, strMsg)
            strMsg = "右側のパネルに表示されている画像の情報を表示します。" & vbNewLine
            .SetHelpString(Me.pnlLeftText, strMsg)
            .SetHelpString(Me.lblCompL1, strMsg)
            .SetHelpString(Me.lblCompL2, strMsg)
            strMsg = "左側のパネルに表示されている画像の情報を表示します。" & vbNewLine
            .SetHelpString(Me.pnlRightText, strMsg)
            .SetHelpString(Me.lblCompR1, strMsg)
            .SetHelpString(Me.lblCompR2, strMsg)
        End With


    End Sub
#End Region

#Region "比較パネルのサイズ変更"
    ''' <summary>
    ''' Splits pnlComp into two near-equal halves with a 2-pixel gap. Example: a 1000-wide pnlComp
    ''' gives pnlComp1 Floor(500 - 2) = 498 and pnlComp2 1000 - 498 - 2 = 500, the right column
    ''' starting at x 501 with its caption panel at 554; each caption panel is 53 narrower than its
    ''' half.
    ''' </summary>
    Private Sub PnlComp_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlComp.Resize
        '比較パネルが表示中の場合
        If Me.pnlComp.Visible = True Then
            Me.pnlComp1.Width = CInt(Floor(Me.pnlComp.Width / 2 - 2))
            Me.pnlLeftText.Width = Me.pnlComp1.Width - 53
            Me.pnlComp2.Width = CInt(Floor(Me.pnlComp.Width - Me.pnlComp1.Width - 2))
            Me.pnlRightText.Width = Me.pnlComp2.Width - 53

            Me.btnDecision2.Location = New Point(Me.pnlComp1.Width + 3, 20)
            Me.btnComp2.Location = New Point(Me.pnlComp1.Width + 3, 41)
            Me.pnlComp2.Location = New Point(Me.pnlComp1.Width + 3, 64)
            Me.pnlRightText.Location = New Point((Me.pnlComp1.Width + 56), 20)
        End If
    End Sub
#End Region

#Region "背景色選択"
    ''' <summary>
    ''' Opens a colour dialog starting at the current colour; only OK changes pnlBgColor and
    ''' m_strColor, which is written as "R,G,B".
    ''' </summary>
    Private Sub BtnBgColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBgColor.Click
        Dim ColorDialog As New ColorDialog
        Try
            ' The current setting is also offered as the single custom colour, parsed in the two
            ' forms Load accepts; a string in neither form leaves the custom colours untouched.
            Dim strRGB As String() = Split(Me.m_strColor, ",")
            ColorDialog.CustomColors = New Integer() {RGB(Integer.Parse(strRGB(0)), Integer.Parse(strRGB(1)), Integer.Parse(strRGB(2)))}
        Catch ex As Exception
            If Strings.Left(m_strColor, 2) = "A=" Then
                Dim wkStr As String = Replace(Replace(Replace(Replace(m_strColor, "A=", ""), "R=", ""), "G=", ""), "B=", "")
                Dim wkStrA As String() = Split(wkStr, ",")
                ColorDialog.CustomColors = New Integer() {RGB(Integer.Parse(wkStrA(1)), Integer.Parse(wkStrA(2)), Integer.Parse(wkStrA(3)))}
            End If
        End Try
        ColorDialog.Color = Me.pnlBgColor.BackColor

        If ColorDialog.ShowDialog() = DialogResult.OK Then
            Me.pnlBgColor.BackColor = ColorDialog.Color
            m_strColor = ColorDialog.Color.R.ToString & "," & _
                    ColorDialog.Color.G.ToString & "," & _
                    ColorDialog.Color.B.ToString()
        End If

    End Sub
#End Region

#Region "背景色のドラッグ＆ドロップ"
    ''' <summary>
    ''' Eyedropper step: reads the pixel under the mouse through the screen device context and makes
    ''' it the background colour. Control.MousePosition is in screen coordinates, the same as the
    ''' screen DC, so no conversion is needed.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim wkR As String = System.Drawing.ColorTranslator.FromWin32(GetPixel(hdc, Control.MousePosition.X, Control.MousePosition.Y)).R.ToString()
        Dim wkG As String = System.Drawing.ColorTranslator.FromWin32(GetPixel(hdc, Control.MousePosition.X, Control.MousePosition.Y)).G.ToString()
        Dim wkB As String = System.Drawing.ColorTranslator.FromWin32(GetPixel(hdc, Control.MousePosition.X, Control.MousePosition.Y)).B.ToString()

        Me.pnlBgColor.BackColor = System.Drawing.Color.FromArgb(Integer.Parse(wkR), Integer.Parse(wkG), Integer.Parse(wkB))
        m_strColor = wkR & "," & wkG & "," & wkB
    End Sub

    ''' <summary>
    ''' Pressing the colour panel starts the eyedropper and shows its cursor; Windows Forms captures
    ''' the mouse for the pressed control, so MouseUp comes back here even when the button is
    ''' released over another window. The icon is disposed once the cursor has been made from it.
    ''' </summary>
    Private Sub PnlBgColor_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlBgColor.MouseDown
        Timer1.Start()
        Dim objIcon As Icon
        objIcon = My.Resources.cur
        m_objCursor = CursorFromIcon(objIcon)
        objIcon.Dispose()
        Cursor.Current = m_objCursor
        Me.pnlBgColor.Focus()
    End Sub
    ''' <summary>
    ''' Stopping the timer leaves the last sampled colour as the choice.
    ''' </summary>
    Private Sub PnlBgColor_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlBgColor.MouseUp
        Timer1.Stop()
        Cursor.Current = Cursors.Default
        m_objCursor.Dispose()
    End Sub
#End Region

#Region "保存時に編集可能にする画質調整ボックスの制御"
    ''' <summary>
    ''' Quality controls and the WebP option are live only while the selected item is the "JPEG"
    ''' entry, and the transparency box shows only at index 3; StrInputCheck and DrawSide treat
    ''' index 1 as JPEG.
    ''' </summary>
    Private Sub CboKind_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKind.SelectedIndexChanged
        If Me.cboKind.SelectedItem Is "JPEG" Then
            Me.lblQuality.Enabled = True
            Me.txtQuality.Enabled = True
            Me.tkbQuality.Enabled = True
            ChkWebp.Visible = True     'webP保存可能）（Ａ）
        Else
            Me.lblQuality.Enabled = False
            Me.txtQuality.Enabled = False
            Me.tkbQuality.Enabled = False
            ChkWebp.Visible = False
        End If
        If Me.cboKind.SelectedIndex = 3 Then
            Me.chkTransparent.Visible = True
        Else
            Me.chkTransparent.Visible = False
        End If
    End Sub
#End Region

#Region "比較出力時に表示するグラフ制御"
    ''' <summary>
    ''' Setting Text raises TxtRate_TextChanged, and its write to Value raises no Scroll event, so
    ''' the two handlers do not call each other in a loop.
    ''' </summary>
    Private Sub TkbRate_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbRate.Scroll
        Me.txtRate.Text = Me.tkbRate.Value.ToString()
    End Sub

    ''' <summary>
    ''' Only whole numbers from 10 to 100 move the slider; other text stays in the box for
    ''' StrInputCheck to refuse.
    ''' </summary>
    Private Sub TxtRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRate.TextChanged
        If Not IsNumeric(Me.txtRate.Text) Then Exit Sub
        If Integer.Parse(Me.txtRate.Text) < 10 Then Exit Sub
        If Integer.Parse(Me.txtRate.Text) > 100 Then Exit Sub
        Me.tkbRate.Value = Integer.Parse(Me.txtRate.Text)
    End Sub

    Private Sub TxtRate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRate.KeyPress
        '押されたキーが 0～9でバックスペースキー以外の時は、イベントをキャンセルする
        If ((e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TkbQuality_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tkbQuality.Scroll
        Me.txtQuality.Text = Me.tkbQuality.Value.ToString()
    End Sub

    ''' <summary>
    ''' Same 10 to 100 window as the rate box, the range StrInputCheck requires for JPEG quality.
    ''' </summary>
    Private Sub TxtQuality_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQuality.TextChanged
        If Not IsNumeric(Me.txtQuality.Text) Then Exit Sub
        If Integer.Parse(Me.txtQuality.Text) < 10 Then Exit Sub
        If Integer.Parse(Me.txtQuality.Text) > 100 Then Exit Sub
        Me.tkbQuality.Value = Integer.Parse(Me.txtQuality.Text)
    End Sub

    Private Sub TxtQuality_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuality.KeyPress
        '押されたキーが 0～9でバックスペースキー以外の時は、イベントをキャンセルする
        If ((e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TkbQuality_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles tkbQuality.Enter
        Me.tkbQuality.Focus()
    End Sub
    ''' <summary>
    ''' Every typed character is swallowed; arrow and page keys raise no KeyPress, so they still
    ''' move the slider.
    ''' </summary>
    Private Sub TkbQuality_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tkbQuality.KeyPress
        e.Handled = True
    End Sub
#End Region

#Region "テキストボックス制御"
    Private Sub TxtSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSize.KeyPress
        '押されたキーが 0～9でバックスペースキー以外の時は、イベントをキャンセルする
        If ((e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Digits only; an empty box is still refused later, since IsNumeric fails on empty text.
    ''' </summary>
    Private Sub TxtDpi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpi.KeyPress
        '押されたキーが 0～9でバックスペースキー以外の時は、イベントをキャンセルする
        If ((e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "保存先フォルダ選択"

    ''' <summary>
    ''' Picks the fixed save folder; a cancelled dialog leaves strMsg empty and the box unchanged.
    ''' </summary>
    Private Sub BtnSaveDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDir.Click
        Dim strMsg As String = ""
        'フォルダを選択するダイアログを表示する
        Dim FolderBrowserDialog1 As New VistaFolderBrowserDialog
        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.Desktop
        FolderBrowserDialog1.Description = "保存先フォルダを指定してください。"
        If FolderBrowserDialog1.ShowDialog(Me) = DialogResult.OK Then
            'ユーザーが選択したフォルダを取得する
            strMsg = FolderBrowserDialog1.SelectedPath
        End If
        ' The trailing separator matches the form StrInputCheck stores in g_strSavePath.
        If strMsg <> "" Then
            '最後に区切り文字をつける
            If Not Strings.Right(strMsg, 1) = Path.DirectorySeparatorChar Then strMsg = strMsg & Path.DirectorySeparatorChar
            '結果を表示する
            Me.txtSaveDir.Text = strMsg
        End If
    End Sub

    ''' <summary>
    ''' The tooltip shows the full path, which can be wider than the box.
    ''' </summary>
    Private Sub TxtSaveDir_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles txtSaveDir.MouseHover
        ToolTip1.SetToolTip(Me.txtSaveDir, Me.txtSaveDir.Text)
    End Sub

#End Region

#Region "指定内容を反映してプレビュー"
    ''' <summary>
    ''' Validates into the globals, makes the form almost as tall as the working area with
    ''' pnlPreview under the settings, then runs FclsProgressPreview modally and lays out the files
    ''' it leaves in the tmp folder, which is deleted afterwards.
    ''' </summary>
    Private Sub BtnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        Dim strMsg As String = StrInputCheck()    '入力値チェック        
        If strMsg <> "" Then
            MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        Me.pnlComp.Visible = False        '比較パネルを非表示にする
        ' Comparison bitmaps are disposed before their references are cleared, as only the preview
        ' is shown from here on.
        If Me.picComp1.Image IsNot Nothing Then Me.picComp1.Image.Dispose()
        If Me.picComp2.Image IsNot Nothing Then Me.picComp2.Image.Dispose()
        Me.picComp1.Image = Nothing
        Me.picComp2.Image = Nothing
        Me.Top = 0
        '最小幅、最大幅、最小高さ、最大高さの設定を解除
        Me.MinimumSize = New Size(m_intWidth, m_intHeight + 50)
        ' A MaximumSize of (0, 0) means no maximum, so the form can now grow.
        Me.MaximumSize = New Size(0, 0)
        Me.Width = m_intWidth
        ' Example: a working area 1040 high gives a form 1035 high and, with m_intHeight 189, a
        ' preview panel 1035 - 189 - 10 = 836 high.
        Me.Height = Screen.GetWorkingArea(Me).Height - 5

        'プレビューパネルを表示
        Me.pnlPreview.Visible = True
        Me.pnlPreview.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.pnlPreview.Location = New Point(4, Me.pnlSetup.Height + 12)
        Me.pnlPreview.Height = Me.Height - m_intHeight - 10


        ' The form is exposed through g_frm and disabled before the progress dialog runs;
        ' ShowDialog returns only when that dialog closes, so PictureListShow sees its finished
        ' files.
        g_frm = Me
        g_frm.Enabled = False
        'しばらくお待ち下さいフォームの表示中に各処理を行う
        Dim frm1 As New FclsProgressPreview
        frm1.StartPosition = FormStartPosition.CenterScreen
        frm1.ShowInTaskbar = False
        frm1.ShowDialog(Me)
        frm1.Dispose()

        'プレビュー内容を表示
        Try
            ' PictureListShow reports its own errors; anything escaping it is dropped here so the
            ' tmp folder is still removed.
            PictureListShow()
        Catch ex As Exception

        End Try
        ' Each shown picture is a copy and each file stream has been closed, so the tmp files are
        ' no longer open when the folder is deleted.
        If Directory.Exists(g_strDataPath & "tmp") = True Then
            'テンポラリフォルダを削除する
            Try
                Directory.Delete(g_strDataPath & "tmp", True)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "変更結果の確認")
            End Try
        End If

    End Sub
#End Region

#Region "比較出力をクリックした場合"
    ''' <summary>
    ''' Switches to comparison mode: clears the preview, moves the form to the screen corner at up
    ''' to 518 pixels high, shows pnlComp, and converts the current image with the current settings
    ''' for both sides.
    ''' </summary>
    Private Sub BtnComparison_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComparison.Click
        Dim strMsg As String = StrInputCheck()    '入力値チェック
        If strMsg <> "" Then
            MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        pnlPreview.Visible = False
        ' The preview's picture boxes and their bitmaps are released, not only removed.
        For Each picOld As PictureBox In pnlPreview.Controls.OfType(Of PictureBox)().ToArray()
            picOld.Image.Dispose()
            picOld.Dispose()
        Next
        pnlPreview.Controls.Clear()        '比較パネルの表示中は、プレビューパネルは非表示とする
        Me.Top = 0                            'フォームの左上を画面左上にする
        Me.Left = 0
        Me.MinimumSize = New Size(m_intWidth, m_intHeight + 50)
        Me.MaximumSize = New Size(0, 0)
        Dim intHeight As Integer = 518
        ' Example: a working area 700 high caps the height at 695; taller areas keep 518, leaving
        ' pnlComp 518 - 189 - 6 = 323 high.
        If intHeight > Screen.GetWorkingArea(Me).Height - 5 Then intHeight = Screen.GetWorkingArea(Me).Height - 5
        Me.Width = m_intWidth
        Me.Height = intHeight
        Me.pnlComp.Visible = True         '比較パネルを表示
        Me.pnlComp.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.pnlComp.Location = New Point(4, Me.pnlSetup.Height + 10)
        Me.pnlComp.Height = Me.Height - m_intHeight - 6

        '画面のリフレッシュ
        m_BgClrL = Me.pnlBgColor.BackColor
        m_BgClrR = Me.pnlBgColor.BackColor
        ' DoEvents lets the resized form and pnlComp paint before the conversion holds the UI
        ' thread.
        Application.DoEvents()

        'プレビュー内容を表示
        Call DrawPreview(0, 0)

    End Sub
#End Region

#Region "グラフ再表示"
    ''' <summary>
    ''' Stores the dialog's settings as the left side only and redraws just the left picture; the
    ''' right side keeps its own settings and image.
    ''' </summary>
    Private Sub BtnComp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComp1.Click
        Dim strMsg As String = StrInputCheck()    '入力値チェック
        If strMsg <> "" Then
            MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        m_BgClrL = Me.pnlBgColor.BackColor
        Call DrawPreview(0, 1)
    End Sub
#End Region

#Region "設定内容を反映"
    ''' <summary>
    ''' Puts the left side's stored settings back into the dialog so a run uses them. Each control
    ''' write raises its change handler: the kind index re-enables the quality controls, and the
    ''' type index rewrites txtRate and the slider from g_strRate, which is why the rate is set
    ''' after it.
    ''' </summary>
    Private Sub BtnDecision1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecision1.Click
        Me.cboKind.SelectedIndex = m_intLData(0)          '種類
        Me.txtQuality.Text = m_intLData(1).ToString()     '画質
        Me.tkbQuality.Value = m_intLData(1)     '画質
        Me.txtSize.Text = m_intLData(2).ToString()        'サイズ
        Me.cboType.SelectedIndex = m_intLData(3)          '変換方法
        Me.cboMethod.SelectedIndex = m_intLData(4)        '補間方法
        ' These two and g_intPoint have no control on this form, so the stored values go straight
        ' back into the globals StoreSide read them from.
        g_intCaseSmall = m_intLData(5)
        g_intCaseBig = m_intLData(6)
        Me.txtWidth.Text = m_intLData(7).ToString()       '幅
        Me.txtHeight.Text = m_intLData(8).ToString()      '高さ
        Me.txtRate.Text = m_intLData(9).ToString()        '縮小率
        Me.tkbRate.Value = m_intLData(9)        '縮小率
        ' The array itself is assigned, so from here g_intPoint and m_intLPoint are one array and
        ' a change through either shows in both.
        g_intPoint = m_intLPoint
        Me.pnlBgColor.BackColor = m_BgClrL          '背景色
        ' m_strColor is rebuilt as "R,G,B" so FormClosing saves this side's colour.
        m_strColor = m_BgClrL.R.ToString & "," & m_BgClrL.G.ToString & "," & m_BgClrL.B.ToString()
    End Sub

    ''' <summary>
    ''' Right-side counterpart of BtnComp1_Click: stores and redraws only the right picture.
    ''' </summary>
    Private Sub BtnComp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnComp2.Click
        Dim strMsg As String = StrInputCheck()    '入力値チェック
        If strMsg <> "" Then
            MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        m_BgClrR = Me.pnlBgColor.BackColor
        Call DrawPreview(0, 2)
    End Sub

    ''' <summary>
    ''' Right-side counterpart of BtnDecision1_Click, with the same order of writes and the same
    ''' shared array between g_intPoint and m_intRPoint.
    ''' </summary>
    Private Sub BtnDecision2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecision2.Click
        Me.cboKind.SelectedIndex = m_intRData(0)          '種類
        Me.txtQuality.Text = m_intRData(1).ToString()     '画質
        Me.tkbQuality.Value = m_intRData(1)     '画質
        Me.txtSize.Text = m_intRData(2).ToString()        'サイズ
        Me.cboType.SelectedIndex = m_intRData(3)          '変換方法
        Me.cboMethod.SelectedIndex = m_intRData(4)        '補間方法
        g_intCaseSmall = m_intRData(5)
        g_intCaseBig = m_intRData(6)
        Me.txtWidth.Text = m_intRData(7).ToString()       '幅
        Me.txtHeight.Text = m_intRData(8).ToString()      '高さ
        Me.txtRate.Text = m_intRData(9).ToString()        '縮小率
        Me.tkbRate.Value = m_intRData(9)        '縮小率
        g_intPoint = m_intRPoint
        Me.pnlBgColor.BackColor = m_BgClrR          '背景色
        m_strColor = m_BgClrR.R.ToString & "," & m_BgClrR.G.ToString & "," & m_BgClrR.B.ToString()
    End Sub
#End Region

#Region "画像を切り替える"
    ''' <summary>
    ''' Each navigation button redraws both comparison sides with their stored settings at the new
    ''' m_intNum, and its Enabled changes keep m_intNum within 0 to m_intMax.
    ''' </summary>
    Private Sub BtnTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTop.Click
        m_intNum = 0
        Me.btnPrevious.Enabled = False
        Me.btnTop.Enabled = False
        If m_intNum < m_intMax Then
            Me.btnNext.Enabled = True
            Me.btnEnd.Enabled = True
        End If
        Me.lblPage.Text = CStr(m_intNum + 1) & " / " & CStr(m_intMax + 1)
        Call DrawPreview(1, 0)
    End Sub

    Private Sub BtnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        m_intNum -= 1
        If m_intNum = 0 Then
            Me.btnPrevious.Enabled = False
            Me.btnTop.Enabled = False
        End If
        If m_intNum < m_intMax Then
            Me.btnNext.Enabled = True
            Me.btnEnd.Enabled = True
        End If
        Me.lblPage.Text = CStr(m_intNum + 1) & " / " & CStr(m_intMax + 1)
        Call DrawPreview(1, 0)
    End Sub

    ''' <summary>
    ''' Example: with m_intMax 2, two clicks from image 0 reach 2, which turns off Next and End and
    ''' shows "3 / 3".
    ''' </summary>
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        m_intNum += 1
        Me.btnPrevious.Enabled = True
        Me.btnTop.Enabled = True
        If m_intNum = m_intMax Then
            Me.btnNext.Enabled = False
            Me.btnEnd.Enabled = False
        End If
        Me.lblPage.Text = CStr(m_intNum + 1) & " / " & CStr(m_intMax + 1)
        Call DrawPreview(1, 0)
    End Sub

    Private Sub BtnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        m_intNum = m_intMax
        Me.btnPrevious.Enabled = True
        Me.btnTop.Enabled = True
        Me.btnNext.Enabled = False
        Me.btnEnd.Enabled = False
        Me.lblPage.Text = CStr(m_intNum + 1) & " / " & CStr(m_intMax + 1)
        Call DrawPreview(1, 0)
    End Sub
#End Region

#Region "実行ボタン処理"
    ''' <summary>
    ''' Validates into the globals, then hands the whole run to FclsProgressPractice as a modal
    ''' dialog, with this form disabled and reachable through g_frm.
    ''' </summary>
    Private Sub BtnPractice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPractice.Click
        Dim strMsg As String = StrInputCheck()    '入力値チェック
        If strMsg <> "" Then
            MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If


        g_frm = Me          '自分をグローバル変数に設定
        g_frm.Enabled = False      '自分を使用不可にする
        'プログレスバーフォームを使用
        Dim frm1 As New FclsProgressPractice
        frm1.StartPosition = FormStartPosition.CenterScreen
        frm1.ShowInTaskbar = False
        frm1.ShowDialog(Me)    ' 自分を親としてフォームを表示
        frm1.Dispose()         ' プログレスバーフォームを破棄

    End Sub
#End Region

#Region "入力チェック"
    ''' <summary>
    ''' Returns the first problem found as a message, or an empty string when all fields pass. Along
    ''' the way it writes each checked value into the shared globals, so callers must run it before
    ''' work that reads them; after a failure the globals checked earlier are already updated and
    ''' the later ones are not.
    ''' </summary>
    Private Function StrInputCheck() As String
        ' Text that IsNumeric takes but that is no whole number (a decimal, one too large) leaves
        ' intNum at 0 from TryParse, so the range checks refuse it.
        Dim intNum As Integer

        '接頭語
        Dim strMSG As String = StrChkNGFileName(Me.txtFName.Text)
        If strMSG <> "" Then Return "接頭語にファイル名に使用できない以下の文字が含まれています。" & vbNewLine & vbNewLine & strMSG
        g_strFName = Me.txtFName.Text       'ファイル名の先頭へ付け足す文字列（任意

        '接尾語
        strMSG = StrChkNGFileName(Me.txtLName.Text)
        If strMSG <> "" Then Return "接尾語にファイル名に使用できない以下の文字が含まれています。" & vbNewLine & vbNewLine & strMSG
        g_strLName = Me.txtLName.Text       'ファイル名の末尾へ付け足す文字列（任意

        'サイズ指定
        g_intSize(0) = 0
        g_intSize(1) = 0
        g_intSize(2) = 0
        g_intSize(3) = 0
        If pnlSize.Visible = True Then         '幅・高さ指定時
            If Me.txtWidth.Text = "" Then Return "幅を指定して下さい。"
            If Not IsNumeric(Me.txtWidth.Text) Then Return "幅に数値以外が指定されています。"
            Integer.TryParse(Me.txtWidth.Text, intNum)
            If intNum < c_lngMinSize Or intNum > c_lngMaxSize Then Return "幅を " & CStr(c_lngMinSize) & " ～ " & CStr(c_lngMaxSize) & "px の範囲で指定してください。"

            If Me.txtHeight.Text = "" Then Return "高さを指定して下さい。"
            If Not IsNumeric(Me.txtHeight.Text) Then Return "高さに数値以外が指定されています。"
            Integer.TryParse(Me.txtHeight.Text, intNum)
            If intNum < c_lngMinSize Or intNum > c_lngMaxSize Then Return "高さを " & CStr(c_lngMinSize) & " ～ " & CStr(c_lngMaxSize) & "px の範囲で指定してください。"

            ' Parse is used only after the checks, when the text is known to be a whole number in
            ' range.
            g_intSize(0) = Integer.Parse(Me.txtWidth.Text)
            g_intSize(1) = Integer.Parse(Me.txtHeight.Text)

        ElseIf pnlRate.Visible = True Then
            If Me.txtRate.Text = "" Then Return "縮小率を指定して下さい。"
            If Not IsNumeric(Me.txtRate.Text) Then Return "縮小率に数値以外が指定されています。"
            Integer.TryParse(Me.txtRate.Text, intNum)
            If intNum < 10 Or intNum > 100 Then Return "'縮小率を 10 ～ 100 の範囲の整数で指定してください。"
            g_intSize(3) = Integer.Parse(Me.txtRate.Text)
        Else                                  'サイズ指定時
            If Me.txtSize.Text = "" Then Return "サイズを指定して下さい。"
            If Not IsNumeric(Me.txtSize.Text) Then Return "サイズに数値以外が指定されています。"
            Integer.TryParse(Me.txtSize.Text, intNum)
            If intNum < c_lngMinSize Or intNum > c_lngMaxSize Then Return "サイズを " & CStr(c_lngMinSize) & " ～ " & CStr(c_lngMaxSize) & "px の範囲で指定してください。"
            g_intSize(2) = Integer.Parse(Me.txtSize.Text)
        End If

        '保存先
        If Me.optSave0.Checked = True Then
            g_intSaveKind = 0
            ' The fixed-folder mode needs an existing folder; the sub-folder mode needs only a
            ' name without forbidden characters, and an empty name passes.
            If Trim(Me.txtSaveDir.Text) = "" Then Return "保存先フォルダを指定してください。"
            g_strSavePath = Trim(Me.txtSaveDir.Text)
            ' The trailing separator lets file names be appended by plain concatenation.
            If Not Strings.Right(g_strSavePath, 1) = Path.DirectorySeparatorChar Then g_strSavePath = g_strSavePath & Path.DirectorySeparatorChar
            If Not Directory.Exists(g_strSavePath) Then Return "保存先フォルダが見つかりません。"
        Else
            g_intSaveKind = 1
            g_strSubFrd = Trim(Me.txtSubFld.Text)
            strMSG = StrChkNGFileName(g_strSubFrd)
            If strMSG <> "" Then Return "サブフォルダ名に使用できない以下の文字が含まれています。" & vbNewLine & vbNewLine & strMSG
        End If

        '画質
        If Me.cboKind.SelectedIndex = 1 Then                            'JPEGの場合
            If Not IsNumeric(Me.txtQuality.Text) Then Return "画質に数値以外が指定されています。"
            Integer.TryParse(Me.txtQuality.Text, intNum)
            If intNum < 10 Or intNum > 100 Then Return "画質は 10 - 100 の範囲の整数で指定してください。"
            g_strQuality = Me.txtQuality.Text    '画質（JPEG時のみ必須、数値が大きい程きれいだがファイル大きい
        End If

        '形式
        g_intKind = Me.cboKind.SelectedIndex        'サイズ変更後の画像おフォーマット（ファイルの種類）

        '変更タイプ
        g_intType = Me.cboType.SelectedIndex          'サイズ変更の基点となる辺

        '補間方法
        g_intMethod = Me.cboMethod.SelectedIndex        '補間方法（高品質か低品質か）

        '解像度 (the same rule as the CSV window)
        If Not IsNumeric(Me.txtDpi.Text) Then Return "解像度に数値以外が指定されています。"
        Integer.TryParse(Me.txtDpi.Text, intNum)
        ' TryParse leaves 0 for text it cannot read as an integer, so that case fails here as
        ' well.
        If intNum < 1 Then Return "解像度は整数で指定してください。"
        g_intDPI = intNum

        '背景
        If g_objMyBrush IsNot Nothing Then g_objMyBrush.Dispose()
        g_objMyBrush = New SolidBrush(Me.pnlBgColor.BackColor)      '背景色のブラシ生成

        ' 背景色を透過にするかチェック
        g_blnTransparent = Me.chkTransparent.Checked

        Return ""
    End Function
#End Region

#Region "コントロール制御"
    ''' <summary>
    ''' Enables or disables every direct child control of the form together: 0 disables, any other
    ''' value enables. Controls inside panels follow their disabled parent.
    ''' </summary>
    Private Sub ButtonControl(ByRef intFlg As Integer)

        If intFlg = 0 Then
            Dim ctrl As Control
            For Each ctrl In Me.Controls
                ctrl.Enabled = False
            Next
        Else
            Dim ctrl As Control
            For Each ctrl In Me.Controls
                ctrl.Enabled = True
            Next
        End If

    End Sub
#End Region

#Region "カーソルのウェイト処理"
    ''' <summary>
    ''' 0 saves the current cursor and shows the wait cursor; any other value restores the saved
    ''' one, so each call with 0 needs a later call with a non-zero value.
    ''' </summary>
    Private Sub CursorWait(ByRef intFlg As Integer)

        If intFlg = 0 Then
            m_preCursor = Cursor.Current
            Cursor.Current = Cursors.WaitCursor
        Else
            Cursor.Current = m_preCursor
        End If

    End Sub
#End Region

#Region "プレビュー表示制御"
    ''' <summary>
    ''' 変換済み画像一覧を表示する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PictureListShow()
        ' Lays the converted tmp files out left to right in pnlPreview, starting a new row when
        ' the next one would pass the panel's right edge, and gives each picture a tooltip with
        ' output and source names and sizes.
        Dim intL As Integer
        Dim intT As Integer
        Dim strName As String
        Dim strExt As String
        Dim lngSize As Long
        Dim strSize As String

        '操作不能にする
        Call ButtonControl(0)
        Call CursorWait(0)

        ' One picture box per image index in g_strSelPath's second dimension.
        Dim picArray(UBound(g_strSelPath, 2)) As PictureBox '一覧で表示するピクチャーボックス
        Dim fsImg As FileStream = Nothing                         '画像データを表示するためのFileStreamオブジェクト
        Dim objGraphics As Graphics = Nothing                     '画像データをリサンプルするためのGraphicsオブジェクト
        Dim img As Image = Nothing
        Dim fi As FileInfo = Nothing

        Try
            'プレビュー画面 (the last preview's picture boxes and bitmaps are released first)
            For Each picOld As PictureBox In Me.pnlPreview.Controls.OfType(Of PictureBox)().ToArray()
                picOld.Image.Dispose()
                picOld.Dispose()
            Next
            Me.pnlPreview.Controls.Clear()
            intL = 4
            intT = 4
            Dim intW As Integer
            Dim intH As Integer
            Dim ToolTipStr As String = ""


            ' The output extension is the same for every file, as it follows the single g_intKind.
            strExt = StrKindExtension(g_intKind)   '出力画像形式
            For i = 0 To UBound(g_strSelPath, 2)
                strName = Path.GetFileNameWithoutExtension(g_strSelPath(2, i))

                ' The tmp file name is the source's file name plus the output extension, as
                ' FclsProgressPreview writes it, so sources that differ only by extension keep
                ' tmp files of their own.
                fsImg = File.OpenRead(g_strDataPath & "tmp\" & Path.GetFileName(g_strSelPath(2, i)) & strExt)

                ' Image.FromStream needs its stream for the image's whole life, so the image is
                ' drawn into a new bitmap below and only that copy is kept, letting the stream
                ' close.
                img = Image.FromStream(fsImg, False, False)

                fi = New FileInfo(g_strDataPath & "tmp\" & Path.GetFileName(g_strSelPath(2, i)) & strExt)
                ' Sizes are kept in tenths: lngSize counts tenths of a KB, and above 10240 (1024
                ' KB) it switches to tenths of a MB. Example: 51,300 bytes give Floor(500.97) =
                ' 500, shown as 50 KB; 1,572,864 bytes give 15360 tenths of a KB, so 15 tenths of
                ' a MB, shown as 1.5 MB.
                lngSize = CLng(Floor(fi.Length / 1024 * 10))
                strSize = ""
                If lngSize > 10240 Then
                    lngSize = CLng(fi.Length / 1024 / 1024 * 10)
                    strSize = (lngSize / 10).ToString() & " MB"
                Else
                    strSize = (lngSize / 10).ToString() & " KB"
                End If

                ' The shown name follows the output naming: prefix, source name without extension,
                ' suffix and output extension.
                strName = g_strFName & strName & g_strLName & strExt

                intW = img.Width
                intH = img.Height
                ' Flow layout. Example in an 800-wide panel: a 300x200 image goes to (4, 4); a
                ' 400-wide one goes to x 4 + 300 + 4 = 308, as 308 + 400 + 4 = 712 fits; a further
                ' 200-wide one would end at 916, so it wraps to x 4 and y 4 + tallest height of
                ' the row + 4, and its own height starts the new row's tallest.
                If i = 0 Then   '1つめのファイルの場合
                    m_intBH = intH  ' データ上の高さを記憶
                Else       '2つ目のファイルの場合
                    intL = m_intBL + m_intBW + 4
                    If Me.pnlPreview.Width < intL + intW + 4 Then    '表示の幅を越えた場合
                        intL = 4
                        intT = m_intBT + m_intBH + 4
                        m_intBH = intH
                    Else
                        If m_intBH < intH Then m_intBH = intH
                    End If
                End If

                m_intBL = intL
                m_intBT = intT
                m_intBW = intW

                '画像表示部分の設定
                picArray(i) = New PictureBox
                With picArray(i)
                    .Name = "pic_" & CStr(i)
                    .SizeMode = PictureBoxSizeMode.Normal
                    .Location = New Point(intL, intT)   '表示している位置
                    .Width = intW
                    .Height = intH
                    ' The new bitmap has the image's own size, so nearest-neighbour drawing copies
                    ' the pixels without rescaling.
                    .Image = New Bitmap(intW, intH)
                    objGraphics = Graphics.FromImage(.Image)
                    objGraphics.InterpolationMode = InterpolationMode.NearestNeighbor
                    objGraphics.DrawImage(img, 0, 0, intW, intH)    ' 画像を描画
                    objGraphics.Dispose()
                End With
                img.Dispose()


                'ツールチップ
                ToolTipStr = ""
                ToolTipStr = ToolTipStr & "変換後：" & strName & " （サイズ：" & strSize & "）" & vbNewLine
                ' The second half of the tooltip describes the source file at g_strSelPath(0, i).
                fi = New FileInfo(g_strSelPath(0, i))
                lngSize = CLng(Floor(fi.Length / 1024 * 10))
                If lngSize > 10240 Then
                    lngSize = CLng(fi.Length / 1024 / 1024 * 10)
                    strSize = (lngSize / 10).ToString() & " MB"
                Else
                    strSize = (lngSize / 10).ToString() & " KB"
                End If
                ToolTipStr = ToolTipStr & "変換前：" & Path.GetFileName(g_strSelPath(0, i)) & " （サイズ：" & strSize & "）" & vbNewLine
                ToolTipStr = ToolTipStr & "変換元：" & g_strSelPath(0, i)


                ToolTip1.SetToolTip(picArray(i), ToolTipStr)
                Me.pnlPreview.Controls.AddRange(New Control() {picArray(i)})
                ' Closed at the end of each pass, so only one tmp file is open at a time.
                fsImg.Close()
                ' DoEvents lets each picture paint as it is added while the form's controls stay
                ' disabled.
                Application.DoEvents()
            Next

        Catch ex As Exception
            ' An error stops the loop; pictures already added stay in the panel.
            MsgBox("予期せぬエラーが発生しました。" & vbNewLine & "エラー内容：" & ex.Message, MsgBoxStyle.Critical, Nothing)
        Finally
            ' Objects left from a pass that failed are released here; ones already disposed in the
            ' loop are disposed again inside empty catches.
            If Not objGraphics Is Nothing Then
                Try
                    objGraphics.Dispose()
                Catch ex As Exception

                End Try
            End If

            If Not img Is Nothing Then
                Try
                    img.Dispose()
                Catch ex As Exception

                End Try
            End If

            If Not fsImg Is Nothing Then
                Try
                    fsImg.Close()
                Catch ex As Exception

                End Try
            End If

            '操作可能にする
            Call ButtonControl(1)
            Call CursorWait(1)
        End Try


    End Sub
#End Region


#Region "座標指定Y"

    ''' <summary>
    ''' Shows the size inputs for the chosen type and records it in g_intType: type 6 the rate
    ''' panel, type 4 the width-and-height panel, type 7 only the detail button beside its caption,
    ''' any other type the single size box with the button at its designer position. StrInputCheck
    ''' picks its size checks by which of these panels is visible.
    ''' </summary>
    Private Sub CboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        g_intType = Me.cboType.SelectedIndex
        If g_intType = 6 Then               '縮小率の場合
            'サイズの設定を見えなくする
            Me.pnlSize.Visible = False
            Me.txtSize.Visible = False
            Me.lblPx.Visible = False
            Me.btnSizeDetail.Visible = False

            'サイズを縮小率に変更
            Me.lblSize.Text = "縮小率"
            Me.pnlRate.Visible = True

            '場所を設定
            Me.pnlRate.Location = New Point(Me.txtQuality.Left - 5, 3)
            ' The stored rate is clamped into 10 to 100 before the slider takes it. Example: "5"
            ' becomes "10"; "250" and non-numeric text become "100".
            If Not IsNumeric(g_strRate) Then  '数値以外なら
                g_strRate = "100"
            ElseIf Integer.Parse(g_strRate) < 10 Then  '10より小さければ
                g_strRate = "10"  '10にする
            ElseIf Integer.Parse(g_strRate) > 100 Then  '100より大きければ
                g_strRate = "100"  '100にする
            End If
            Me.txtRate.Text = g_strRate
            Me.tkbRate.Value = Integer.Parse(g_strRate)
        ElseIf g_intType = 4 Then
            Me.pnlSize.Visible = True
            Me.txtSize.Visible = True
            Me.lblPx.Visible = True
            Me.btnSizeDetail.Visible = True
            Me.lblSize.Text = "サイズ"
            Me.pnlRate.Visible = False
            ' The detail button follows the right edge of the width-and-height panel.
            Me.btnSizeDetail.Location = New Point(Me.pnlSize.Left + Me.pnlSize.Width, Me.m_intDetailBt_T)
        ElseIf g_intType = 7 Then           '余白を加えて正方形にします。の場合
            Me.pnlSize.Visible = False
            Me.txtSize.Visible = False
            Me.lblPx.Visible = False
            Me.btnSizeDetail.Visible = True
            Me.lblSize.Text = "余白を加えて正方形にします"
            Me.pnlRate.Visible = False
            ' For type 7 the detail button follows the right edge of the caption instead.
            Me.btnSizeDetail.Location = New Point(Me.lblSize.Left + Me.lblSize.Width, Me.m_intDetailBt_T)
        Else
            Me.pnlSize.Visible = False
            Me.txtSize.Visible = True
            Me.lblPx.Visible = True
            Me.btnSizeDetail.Visible = True
            Me.lblSize.Text = "サイズ"
            Me.pnlRate.Visible = False
            Me.btnSizeDetail.Location = New Point(Me.m_intDetailBt_L, Me.m_intDetailBt_T)
        End If
    End Sub
#End Region

#Region "サイズ指定詳細設定"
    ''' <summary>
    ''' Opens the detail dialog for the current type, relying on g_intType kept current by
    ''' CboType_SelectedIndexChanged; type 7 has a dialog of its own.
    ''' </summary>
    Private Sub BtnSizeDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSizeDetail.Click
        Dim frm1 As Form
        If g_intType = 7 Then '余白を加えて正方形にしますの場合
            frm1 = New FclsSizeDetail2
        Else
            frm1 = New FclsSizeDetail
        End If
        frm1.StartPosition = FormStartPosition.CenterScreen      ' サイズ指定詳細設定フォームの表示位置を画面の中央にする
        frm1.ShowInTaskbar = False      ' サイズ指定詳細設定フォームをタスクバーに表示しない
        frm1.ShowDialog(Me)    ' サイズ指定詳細設定フォームを表示
        frm1.Dispose()                  ' サイズ指定詳細設定フォームを破棄

    End Sub
#End Region

#Region "保存先選択"
    ''' <summary>
    ''' Sub-folder mode: the fixed-folder path box and its button hide, the sub-folder name box
    ''' shows, and the label is rewritten to describe it.
    ''' </summary>
    Private Sub OptSave1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSave1.CheckedChanged
        Me.lblSaveDir.Text = "元画像フォルダの配下にサブフォルダを作成 -> サブフォルダ名"
        Me.txtSaveDir.Visible = False
        Me.btnSaveDir.Visible = False
        Me.txtSubFld.Visible = True
        Me.lblSubFld.Visible = True
    End Sub

    Private Sub OptSave0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSave0.CheckedChanged
        Me.lblSaveDir.Text = "保存フォルダ"
        Me.txtSaveDir.Visible = True
        Me.btnSaveDir.Visible = True
        Me.txtSubFld.Visible = False
        Me.lblSubFld.Visible = False
    End Sub

    ''' <summary>
    ''' Keeps g_strSubFrd current while typing, trimmed as FormClosing and StrInputCheck store it.
    ''' </summary>
    Private Sub TxtSubFld_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSubFld.TextChanged
        g_strSubFrd = Trim(Me.txtSubFld.Text)
    End Sub
#End Region
    'Exif情報のコピー指定
    Private Sub ChkExif_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExif.CheckedChanged
        ' The Exif choice is stored at once as "1" or "0", the strings Load reads back.
        If chkExif.Checked Then
            g_strExif = "1"
        Else
            g_strExif = "0"
        End If
    End Sub
    ''' <summary>
    ''' The comment dialog opens only after the settings validate, so it finds checked values in the
    ''' globals.
    ''' </summary>
    Private Sub BtnWriteCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteCom.Click
        Dim strMsg As String = StrInputCheck()    '入力値チェック
        If strMsg <> "" Then
            MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        Dim frm1 As New FclsWriteCom
        frm1.StartPosition = FormStartPosition.CenterScreen
        frm1.ShowInTaskbar = False
        frm1.ShowDialog(Me)    ' 自分を親としてフォームを表示
        frm1.Dispose()
    End Sub

    ''' <summary>
    ''' The button is usable only while the option is checked, and g_strWriteCom follows the box at
    ''' once.
    ''' </summary>
    Private Sub ChkWriteCom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWriteCom.CheckedChanged
        If chkWriteCom.Checked Then
            Me.btnWriteCom.Enabled = True
            g_strWriteCom = "1"
        Else
            Me.btnWriteCom.Enabled = False
            g_strWriteCom = "0"
        End If
    End Sub

    ''' <summary>
    ''' Same order as BtnWriteCom_Click, for the image overlay dialog.
    ''' </summary>
    Private Sub BtnWriteImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteImg.Click
        Dim strMsg As String = StrInputCheck()    '入力値チェック
        If strMsg <> "" Then
            MsgBox(strMsg, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        Dim frm1 As New FclsWriteImg
        frm1.StartPosition = FormStartPosition.CenterScreen
        frm1.ShowInTaskbar = False
        frm1.ShowDialog(Me)    ' 自分を親としてフォームを表示
        frm1.Dispose()
    End Sub

    Private Sub ChkWriteImg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWriteImg.CheckedChanged
        If chkWriteImg.Checked Then
            Me.btnWriteImg.Enabled = True
            g_strWriteImg = "1"
        Else
            Me.btnWriteImg.Enabled = False
            g_strWriteImg = "0"
        End If
    End Sub

    ''' <summary>
    ''' Opens the margin settings modally with this form as owner.
    ''' </summary>
    Private Sub BtnDeleteMargin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteMargin.Click
        Dim frm1 As New FclsMarginSetUp
        frm1.StartPosition = FormStartPosition.CenterScreen
        frm1.ShowInTaskbar = False
        frm1.ShowDialog(Me)    ' 自分を親としてフォームを表示
        frm1.Dispose()
    End Sub

    Private Sub ChkDeleteMargin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDeleteMargin.CheckedChanged
        If chkDeleteMargin.Checked Then
            Me.btnDeleteMargin.Enabled = True
            g_strDeleteMargin = "1"
        Else
            Me.btnDeleteMargin.Enabled = False
            g_strDeleteMargin = "0"
        End If
    End Sub

    ''' <summary>
    ''' Click, not CheckedChanged, records the WebP choice, so the assignment of Checked in Load
    ''' does not write it back.
    ''' </summary>
    Private Sub ChkWebp_Click(sender As Object, e As EventArgs) Handles ChkWebp.Click
        g_blnWebp = ChkWebp.Checked
    End Sub

#Region "比較表示"
    ''' <summary>
    ''' The left/right comparison. intSide 0 is both sides, 1 the left (picComp1), 2 the right
    ''' (picComp2). intFlg 0 first stores the dialog's settings for that side; intFlg 1 redraws both
    ''' sides with their stored settings at image m_intNum.
    ''' </summary>
    Private Sub DrawPreview(ByVal intFlg As Integer, ByVal intSide As Integer)
        ' Storing happens only for intFlg 0 and before any drawing: intSide 0 stores both sides, 1
        ' only the left, 2 only the right, each with a new brush from that side's colour.
        If intFlg = 0 Then
            If intSide <> 2 Then
                StoreSide(m_intLData, m_intLPoint)
                m_objBrush(0) = New SolidBrush(m_BgClrL)
            End If
            If intSide <> 1 Then
                StoreSide(m_intRData, m_intRPoint)
                m_objBrush(1) = New SolidBrush(m_BgClrR)
            End If
        End If
        Call ButtonControl(0)
        Call CursorWait(0)
        Try
            ' With intFlg 1 both sides are drawn whatever intSide is; with intFlg 0 the sides just
            ' stored are drawn. An exception on the left side skips the right.
            If intFlg = 1 Or intSide <> 2 Then DrawSide(m_intLData, m_intLPoint, m_objBrush(0), "L", Me.picComp1, Me.lblCompL1, Me.lblCompL2)
            If intFlg = 1 Or intSide <> 1 Then DrawSide(m_intRData, m_intRPoint, m_objBrush(1), "R", Me.picComp2, Me.lblCompR1, Me.lblCompR2)
        Catch ex As Exception
            MsgBox("予期せぬエラーが発生しました。" & vbNewLine & "エラー内容：" & ex.Message, MsgBoxStyle.Critical, Nothing)
        Finally
            ' The controls and cursor come back even when drawing fails.
            Call ButtonControl(1)
            Call CursorWait(1)
        End Try
    End Sub

    ''' <summary>Stores the dialog's settings in the slot order of m_intLData, and the positions.</summary>
    Private Sub StoreSide(ByVal intData() As Integer, ByVal intPoint() As Integer)
        ' Val reads the leading number of the text and gives 0 for text without one, so an empty
        ' box stores 0; quality and rate come from the sliders, not their boxes.
        intData(0) = Me.cboKind.SelectedIndex
        intData(1) = Me.tkbQuality.Value
        intData(2) = CInt(Val(Me.txtSize.Text))
        intData(3) = Me.cboType.SelectedIndex
        intData(4) = Me.cboMethod.SelectedIndex
        intData(5) = g_intCaseSmall
        intData(6) = g_intCaseBig
        intData(7) = CInt(Val(Me.txtWidth.Text))
        intData(8) = CInt(Val(Me.txtHeight.Text))
        intData(9) = Me.tkbRate.Value
        ' Copies the first five values of g_intPoint, one per slot of intPoint.
        Array.Copy(g_intPoint, intPoint, intPoint.Length)
    End Sub

    ''' <summary>Converts image m_intNum into the tmp folder with one side's settings and shows it.</summary>
    Private Sub DrawSide(ByVal intData() As Integer, ByVal intPoint() As Integer, ByVal objBrush As SolidBrush, ByVal strSide As String, ByVal picComp As PictureBox, ByVal lblComp1 As Label, ByVal lblComp2 As Label)
        ' Only kind 1 gets the JPEG encoder and a quality parameter from slot 1; for other kinds
        ' encInfo stays Nothing and the single parameter slot stays empty.
        Dim encInfo As Imaging.ImageCodecInfo = Nothing
        Dim encParams As New Imaging.EncoderParameters
        If intData(0) = 1 Then
            encInfo = GetEncoderInfo("image/jpeg")
            encParams.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, CLng(intData(1)))
        End If
        ' Type 4 takes width and height, type 6 the rate, the others one size for both sides.
        Dim intSize() As Integer = {intData(2), intData(2)}
        ' Example: type 4 with width 800 and height 600 gives {800, 600}; type 6 with rate 50
        ' gives {50, 50}; any other type with size 640 gives {640, 640}.
        If intData(3) = 4 Then intSize = New Integer() {intData(7), intData(8)}
        If intData(3) = 6 Then intSize = New Integer() {intData(9), intData(9)}
        ' Each side has its own tmp file, named after the source without its extension.
        Dim strSavePath As String = g_strDataPath & "tmp\" & strSide & Path.GetFileNameWithoutExtension(g_strSelPath(2, m_intNum))
        Dim strFileName As String = ""
        ' The transparency argument is True only for kind 3 with the box checked; a non-empty
        ' return is an error text, and the picture and labels then keep their last contents.
        Dim strMsg As String = MakeImg("", 0, m_intNum, g_strSelPath(0, m_intNum), encInfo, encParams, objBrush, intData(4), intData(3), intData(0), g_strSelPath(1, m_intNum), strFileName, strSavePath, intSize, intData(5), intData(6), g_intDPI, intPoint(0), intPoint(1), intPoint(2), intPoint(3), intPoint(4), intData(0) = 3 And Me.chkTransparent.Checked, "")
        If strMsg <> "" Then
            MsgBox("画像のサイズ変更処理でエラーが発生しました。" & vbNewLine & "エラー内容：" & strMsg, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' The picture is copied out of the file, so the tmp file is not held open.
        Dim bytImage() As Byte = File.ReadAllBytes(strSavePath)
        Using msImage As New MemoryStream(bytImage), img As Image = Image.FromStream(msImage)
            picComp.Image = New Bitmap(img)
        End Using
        picComp.Size = picComp.Image.Size
        ' The caption's extension is read from strSavePath as it stands after MakeImg returns; the
        ' size shown below is the byte count of the file just read.
        lblComp1.Text = g_strFName & Path.GetFileNameWithoutExtension(g_strSelPath(2, m_intNum)) & g_strLName & Path.GetExtension(strSavePath) & " （" & CStr(picComp.Image.Width) & " x " & CStr(picComp.Image.Height) & " px）"
        lblComp2.Text = "ファイルサイズ：" & StrGetFormatByteSize(bytImage.Length)
    End Sub
#End Region
End Class
