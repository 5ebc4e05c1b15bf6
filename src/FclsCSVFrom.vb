' Declares the controls and private state of a Windows Forms dialog in a designer-generated
' Partial class. Each control is Friend WithEvents, so Handles clauses in the class can bind to
' its events, and assigning a new control to the field moves those bindings to it. Importing
' System.Drawing.Color brings its shared members into scope, so colour names such as Red can be
' used without the Color prefix.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color
Imports System.Drawing.Imaging

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FclsCSVFrom
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkShadow As System.Windows.Forms.CheckBox
    Friend WithEvents lblComSpace As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtComAlpha As System.Windows.Forms.TextBox
    Friend WithEvents tkbComAlpha As System.Windows.Forms.TrackBar
    Friend WithEvents txtComSpace2 As System.Windows.Forms.TextBox
    Friend WithEvents txtComSpace1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAlpha As System.Windows.Forms.Label
    Friend WithEvents pnlColor As System.Windows.Forms.Panel
    Friend WithEvents btnColor As System.Windows.Forms.Button
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents lblComIti As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' RadioButtons are exclusive only within their shared parent container, so the X and Y choices
    ''' stay independent only while their buttons sit in different containers.
    ''' </summary>
    Friend WithEvents optComXKind3 As System.Windows.Forms.RadioButton
    Friend WithEvents lblComXKind As System.Windows.Forms.Label
    Friend WithEvents optComXKind2 As System.Windows.Forms.RadioButton
    Friend WithEvents optComXKind1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents optComYKind3 As System.Windows.Forms.RadioButton
    Friend WithEvents lblComYKind As System.Windows.Forms.Label
    Friend WithEvents optComYKind2 As System.Windows.Forms.RadioButton
    Friend WithEvents optComYKind1 As System.Windows.Forms.RadioButton
    Friend WithEvents btnFontDialog As System.Windows.Forms.Button
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents txtFontInfo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblImgSpace As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtImgSpace2 As System.Windows.Forms.TextBox
    Friend WithEvents txtImgSpace1 As System.Windows.Forms.TextBox
    Friend WithEvents lblImgIti As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents optImgXKind3 As System.Windows.Forms.RadioButton
    Friend WithEvents lblImgXKind As System.Windows.Forms.Label
    Friend WithEvents optImgXKind2 As System.Windows.Forms.RadioButton
    Friend WithEvents optImgXKind1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents optImgYKind3 As System.Windows.Forms.RadioButton
    Friend WithEvents lblImgYKind As System.Windows.Forms.Label
    Friend WithEvents optImgYKind2 As System.Windows.Forms.RadioButton
    Friend WithEvents optImgYKind1 As System.Windows.Forms.RadioButton
    Friend WithEvents lblImgAlpha As System.Windows.Forms.Label
    Friend WithEvents lblAlpha2 As System.Windows.Forms.Label
    Friend WithEvents tkbImgAlpha As System.Windows.Forms.TrackBar
    Friend WithEvents txtImgAlpha As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The short names Button, TextBox and Label resolve only because System.Windows.Forms is
    ''' imported at project level, since this part imports just System.Drawing namespaces.
    ''' </summary>
    Friend WithEvents btnImgDir As Button
    Friend WithEvents txtImgPth As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents btnPractice As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents lblLineBreak As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtLineBreak As TextBox
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handlers can touch these
    ''' controls directly, and a handler that runs long will hold up the form.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer

    ''' <summary>
    ''' As a Const, this text is fixed at compile time.
    ''' </summary>
    Private Const c_strTitle As String = "CSVファイルで画像指定"        'タイトルも兼ねる
    Private m_strColor As String    'COLOR_PICKerForm　で使用するパラメータ
    ''' <summary>
    ''' Integer fields start at 0 until assigned, so 0 is a valid index as well as the unset value.
    ''' </summary>
    Private m_intDetailBt_T As Integer  '大きさ詳細ボタンのテクストインデックス
    Private m_intDetailBt_L As Integer  '大きさ詳細ボタンのレングスインデックス
    '----------------------------------------------------------------
    Private hwnd As IntPtr       'デスクトップのハンドル
    ''' <summary>
    ''' Both handles start as IntPtr.Zero, which is the only way to tell that no desktop handle or
    ''' device context is held.
    ''' </summary>
    Private hdc As IntPtr        'デスクトップのデバイス・コンテキスト
    ''' <summary>
    ''' Cursor implements IDisposable, so a cursor built for the eyedropper keeps its native handle
    ''' until it is disposed.
    ''' </summary>
    Private m_objCursor As Cursor   'スポイトのカーソル（MouseUpで解放）
    ''' <summary>
    ''' Both arrays start as Nothing, so code reading them must check for Nothing before using
    ''' Length, an index or For Each.
    ''' </summary>
    Private m_strText() As String   '抽出した文字列 入力されて有
    Private m_strImg() As String   'バックグラウンド画像 入力されて有

End Class
