' Sets up the program's shared constants and settings and decides at start-up whether to run a
' conversion from the command line without the main form. Main runs SetDefaultValue and ReadKeys
' before anything else. It then copies the arguments and takes one of two routes. Parameter mode
' reads a positional list: input folder, output folder, name format, kind, quality, size and
' further options. Batch mode takes a list of files and folders and reads every option from the
' globals. Both routes record each image in g_strSelPath, build one encoder setting and one brush,
' and call MakeImg once per file; StrKindExtension supplies the extension and StrSaveFolder the
' batch output folder. With Option Strict Off, numbers and strings mix freely, for example
' integers stored in the string array g_strSelPath.
Option Strict Off
Option Explicit On
Imports System.Drawing
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices

Module mdlMain

    '**********************************************************************************************************
    '* MODULE      mdlMain                                                                                    *
    '*                                                                                                        *
    '* (function)  main module of program                                                                     *
    '*                                                                                                        *
    '* argument    cmds                                                                                       *
    '*                                                                                                        *
    '* value       True or False                                                                              *
    '**********************************************************************************************************

    Public Const c_gstrREGLK As String = "Software\tortezo\pg\lk"
    ''' <summary>
    ''' These registry subkey paths, together with the one declared above them, are only declared
    ''' here; nothing in this module reads them.
    ''' </summary>
    Public Const c_gstrSFlg As String = "Software\tortezo\pg\sf"
    Public Const c_gstrBKind As String = "Software\tortezo\pg\bk"
    Public Const c_gstrDmyLk As String = "Software\quavomex\isc\License"

    ''' <summary>
    ''' Shared form and brush references; Main neither assigns nor reads them.
    ''' </summary>
    Public g_frm As Form
    Public g_objMyBrush As SolidBrush

    '<大域定数>
    '画面
    Public Const c_strMainFormName As String = "画像サイズ一括変換"
    '画像保存
    '<初期値>
    Public Const c_strURL As String = "https://www.quavomex.example/"
    Public Const c_strMail As String = "mailto:support@quavomex.example"
    Public Const c_intMainFormWidth As Integer = 780    'メインフォーム横幅(デフォルト）
    Public Const c_intMainFormHeight As Integer = 580   'メインフォーム縦幅(デフォルト）
    Public Const c_intThumSize As Integer = 80          'サムネイル初期幅
    Public Const c_intPreFormWidth As Integer = 500     'プレビューフォーム横幅(デフォルト)
    Public Const c_intPreFormHeight As Integer = 450    'プレビューフォーム縦幅(デフォルト)
    Public Const c_intMarginFormWidth As Integer = 500  '余白切り取りフォーム横幅(デフォルト)
    Public Const c_intMarginFormHeight As Integer = 450 '余白切り取りフォーム縦幅(デフォルト)
    ''' <summary>
    ''' Main does not apply these limits; parameter mode checks sizes against its own lower bound of
    ''' 10.
    ''' </summary>
    Public Const c_lngMinSize As Long = 5L            '変換用サイズ最小値
    Public Const c_lngMaxSize As Long = 10000L          '変換用サイズ最大値
    Public Const c_strImgFName As String = ""           '画像情報初期値
    Public Const c_strImgLName As String = ""
    Public Const c_strImgSize As String = "100"
    Public Const c_strBgWidth As String = "100"
    Public Const c_strBgHeight As String = "100"
    Public Const c_intImgType As Integer = 3
    Public Const c_strImgBgClr As String = "White"
    Public Const c_intImgMethod As Integer = 0
    Public Const c_intImgKind As Integer = 1
    ''' <summary>
    ''' Besides serving as a default, this value replaces a non-numeric JPEG quality argument in
    ''' parameter mode.
    ''' </summary>
    Public Const c_strImgQuality As String = "90"
    ''' <summary>
    ''' Parameter mode also falls back to this DPI when the DPI argument is below 10 or not numeric.
    ''' </summary>
    Public Const c_intDPI As Integer = 72
    Public Const c_intSaveKind As Integer = 0
    Public Const c_intCaseSmall As Integer = 0
    Public Const c_intCaseBig As Integer = 0
    'HTML初期値
    Public Const c_strListTitle As String = "画像リスト"
    ''' <summary>
    ''' Defaults for the HTML list output; Main reads none of them.
    ''' </summary>
    Public Const c_intRows As Integer = 6
    Public Const c_intCols As Integer = 6
    Public Const c_intPicSize As Integer = 800
    Public Const c_intHtmlSize As Integer = 300
    Public Const c_intMargin As Integer = 5
    Public Const c_strFileName As String = "list"
    Public Const c_strImgFolder As String = "images"
    Public Const c_strThumFolder As String = "thumbnail"
    Public Const c_strHtmlFName As String = ""            'html共通前後
    Public Const c_strHtmlLName As String = ""
    '</初期値>

    '起動時コマンドライン引数格納変数
    Public g_strCmd() As String
    Public g_preCursor As Cursor

    '<共有項目>
    Public g_intMaxNum As Integer = 0           '選択画像総数
    Public g_intSize(3) As Integer              'サイズ比較一時格納用
    Public g_intPreNum As Integer = 0           'プレビュー時選択数
    Public g_intQuality As Integer = 90
    Public g_strKey1 As String = ""             '認証キー
    Public g_strKey2 As String = ""
    ''' <summary>
    ''' Set in Main from ABCXYZ; when False, the title gets the Free suffix and both command-line
    ''' routes stop after the first converted file.
    ''' </summary>
    Public g_blnUser As Boolean = False
    Public g_strDataPath As String = ""
    Public g_strPath As String = ""
    ''' <summary>
    ''' One column per selected image with six rows: 0 full path, 1 angle, 2 file name, 3 width, 4
    ''' height, 5 format name as GetImageFormat reports it. Columns grow with ReDim Preserve on the
    ''' second dimension only.
    ''' </summary>
    Public g_strSelPath(5, 0) As String
    Public g_strInsertData(1, 0) As String
    ''' <summary>
    ''' Index of the last filled column of g_strSelPath; -1 means no image has been added, which is
    ''' how batch mode detects an empty selection.
    ''' </summary>
    Public g_intSNum As Integer = -1
    Public g_intPreImg As Integer = 0
    Public g_blnSortFlg As Boolean = False
    Public g_intSaveFlg As Integer = 0
    ''' <summary>
    ''' Main enters batch mode only for 1, which asks for confirmation first, or 2, which converts
    ''' straight away; any other value opens no batch run.
    ''' </summary>
    Public g_intBatchKind As Integer = 0
    Public g_strErrFile As String = ""          'エラーファイル名
    Public g_intOWFlg As Integer = 0
    Public g_intVCheck As Integer = 0
    Public g_intMainMaxFlg As Integer = 0
    Public g_intMainFormWidth As Integer = 0
    Public g_intMainFormHeight As Integer = 0
    Public g_intFileFlg As Integer = 1
    Public g_intThumSize As Integer = 100
    Public g_intPreFormWidth As Integer = 0
    Public g_intPreFormHeight As Integer = 0
    ''' <summary>
    ''' Prefix, and below it the suffix, placed around the source base name to build output file
    ''' names.
    ''' </summary>
    Public g_strFName As String = ""
    Public g_strLName As String = ""
    Public g_strSize As String = ""
    Public g_strBgWidth As String = ""
    Public g_strBgHeight As String = ""
    Public g_strRate As String = ""
    ''' <summary>
    ''' Size type passed to MakeImg; Main treats 4 as a width and height pair and 6 as a rate, and
    ''' all other types as one size value.
    ''' </summary>
    Public g_intType As Integer = 0
    ''' <summary>
    ''' Either "r,g,b" or the labelled form "A=a,R=r,G=g,B=b"; batch mode handles both forms, but
    ''' parameter mode splits only on commas.
    ''' </summary>
    Public g_strColor As String = ""
    ''' <summary>
    ''' Honoured only when the output kind is PNG (3); for any other kind Main passes False to
    ''' MakeImg.
    ''' </summary>
    Public g_blnTransparent As Boolean = False
    Public g_strBgImg As String = ""
    Public g_intMethod As Integer = 0
    ''' <summary>
    ''' Output kind code in the numbering StrKindExtension uses; 1 (JPEG) also makes Main build a
    ''' quality encoder parameter.
    ''' </summary>
    Public g_intKind As Integer = 0
    Public g_strQuality As String = "90"
    ''' <summary>
    ''' With the two fields below, these feed StrSaveFolder: kind 1 saves beside each source file,
    ''' optionally in the sub folder, and any other kind uses this fixed path.
    ''' </summary>
    Public g_strSavePath As String = ""
    Public g_intDPI As Integer = 90
    Public g_intSaveKind As Integer = 0
    Public g_strSubFrd As String = ""
    ''' <summary>
    ''' "0"/"1" flags; parameter mode overwrites all four from arguments 12 to 15 unless the name
    ''' argument is "0".
    ''' </summary>
    Public g_strWriteCom As String = "0"
    Public g_strWriteImg As String = "0"
    Public g_strExif As String = "0"
    Public g_strDeleteMargin As String = "0"
    Public g_blnWebp As Boolean = False
    Public g_strText(17) As String
    Public g_strImg(6) As String
    Public g_strMargin(7) As String
    Public g_intCaseSmall As Integer = 0
    Public g_intCaseBig As Integer = 0
    ''' <summary>
    ''' In batch mode these five values fill the same MakeImg positions that parameter mode fills
    ''' from arguments 16 to 20.
    ''' </summary>
    Public g_intPoint(4) As Integer
    Public g_intReNameKind(2) As Integer
    Public g_strReName As String = ""           '保存連番開始位置
    Public g_intDigits As Integer = 3
    Public g_intStart As Integer = 1
    Public g_intFormIndex As Integer = 0
    Public g_strListTitle As String = ""
    Public g_strHtmlClr As String = ""
    Public g_intRows As Integer = 1
    Public g_intCols As Integer = -1
    Public g_intBig As Integer = 0
    Public g_strTemplateFile As String = ""
    Public g_intOriginal As Integer = 0
    Public g_intPicSizeSet As Integer = 0
    Public g_intPicSize As Integer = 0
    Public g_intHtmlSize As Integer = 0
    Public g_intMargin As Integer = 5
    Public g_intAlt As Integer = 0
    Public g_strHtmlQuality As String = "90"
    Public g_intHtmlMethod As Integer = 0
    Public g_strFileName As String = ""
    Public g_intExtension As Integer = 0
    Public g_intEncoding As Integer = 0
    Public g_strImgFolder As String = ""
    Public g_strHtmlFName As String = ""
    Public g_strHtmlLName As String = ""
    Public g_strHtmlSave As String = ""
    Public g_strThumFolder As String = ""
    ''' <summary>
    ''' Window and message title, given a Pro or Free suffix in Main.
    ''' </summary>
    Public g_strTitle As String = ""
    ''' <summary>
    ''' Both special folders are resolved once, when the module is initialised.
    ''' </summary>
    Public g_strMyPicture As String = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
    Public g_strMyDocuments As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    '</共有項目>

    '****************************************************************************
    'Module Procedures
    '****************************************************************************

    'プログラム起動
    Function Main(ByVal cmds As String()) As Boolean

        ' Counts the copied arguments; parameter mode later reuses it as a loop index, after its
        ' last use as a count.
        Dim intC As Integer = 0
        Dim intFTotal As Integer
        Dim strSelFile() As String = {""}
        Dim blnCond As Boolean
        Dim intI As Integer

        ' Defaults and keys are loaded before any global setting is read, because the "0" name
        ' mode and batch mode take their values from those globals.
        Call SetDefaultValue()
        Call ReadKeys()
        g_blnUser = ABCXYZ(g_strKey1, g_strKey2)
        If g_blnUser Then
            g_strTitle = c_strMainFormName & " Pro"
        Else
            g_strTitle = c_strMainFormName & " Free"
        End If

        ' Arguments are copied from index 1 on, skipping entry 0. When cmds has one entry or none,
        ' the loop never runs and g_strCmd stays unassigned.
        For intI = 1 To UBound(cmds)
            ReDim Preserve g_strCmd(intC)
            g_strCmd(intC) = cmds(intI)
            ReDim Preserve strSelFile(intC)
            strSelFile(intC) = g_strCmd(intC)
            intC = intC + 1
        Next

        '指定モードでcmdsチェック 
        blnCond = False
        ' Parameter mode needs at least three arguments, and either the third is "0" or there are
        ' seven or more. For example, "in out 0" qualifies, while three image paths whose third is
        ' not "0" go to batch mode.
        If intC >= 2 Then
            If UBound(strSelFile) >= 2 Then
                If strSelFile(2) = "0" Or intC >= 7 Then       '6種の場合
                    blnCond = True
                    ' The array is padded to 21 entries so that indexes up to 20 can be read
                    ' without a range error. Added entries are Nothing, which VB compares equal to
                    ' "", and arguments past the 21st are dropped.
                    ReDim Preserve strSelFile(20)
                End If
            End If
        End If

        If blnCond Then

            '共通チェック
            If strSelFile(3) = "" And strSelFile(2) <> "0" Then Return 0
            ' Layout: 0 input folder, 1 output folder, 2 name format, 3 kind, 4 quality, 5 size, 6
            ' type, 7 method, 8 and 9 case options, 10 DPI, 11 colour, 12-15 flags, 16-20 text
            ' lengths. A kind outside 0 to 4 does not end the run; control falls through to the
            ' batch check below, which treats the arguments as paths.
            If strSelFile(3) = "0" Or strSelFile(3) = "1" Or strSelFile(3) = "2" Or strSelFile(3) = "3" Or strSelFile(3) = "4" Or strSelFile(2) = "0" Then

                Dim blnFlg As Boolean = False
                ' A name argument of "0" switches every option to its global setting instead of
                ' its argument.
                If strSelFile(2) = "0" Then blnFlg = True

                ' The trailing separator is removed so that the later separator append gives
                ' exactly one.
                If Right(strSelFile(0), 1) = "\" Then
                    strSelFile(0) = Left(strSelFile(0), Len(strSelFile(0)) - 1)
                End If
                '入力フォルダ存在チェック
                If Directory.Exists(strSelFile(0)) = False Then Return 0

                '保存フォルダ(出力先)チェック
                If Directory.Exists(Path.GetPathRoot(strSelFile(1))) = False Then
                    Return 0
                End If

                ' The output folder's drive root must already exist; the folder itself is created
                ' when missing, and CreateDirectory also creates any missing parent folders.
                If Right(strSelFile(1), 1) = "\" Then
                    strSelFile(1) = Left(strSelFile(1), Len(strSelFile(1)) - 1)
                End If

                If Directory.Exists(strSelFile(1)) = False Then
                    Directory.CreateDirectory(strSelFile(1))
                End If

                ' Output folder with one trailing separator, prefixed to every output and error
                ' file name.
                Dim strSFol As String = strSelFile(1) & Path.DirectorySeparatorChar

                '保存ファイル名書式または拡張子未指定の場合
                If blnFlg = True Then strSelFile(2) = g_strFName & "," & g_strLName

                ' A format without a comma is taken as a suffix: "_s" becomes ",_s", giving prefix
                ' "" and suffix "_s", so "a.bmp" is saved as "a_s" plus the new extension.
                If InStr(strSelFile(2), ",") = 0 Then strSelFile(2) = "," & strSelFile(2)
                ' A format with more than one comma, or with any character that is invalid in file
                ' names, ends the run.
                Dim strName() As String = Split(strSelFile(2), ",")
                'ファイル名書式の「/」「\」「:」「;」「*」「?」「""」「<」「>」「|」禁止文字
                If UBound(strName) > 1 Or InStr(strSelFile(2), "\") > 0 Or InStr(strSelFile(2), "/") > 0 Or InStr(strSelFile(2), ":") > 0 Or InStr(strSelFile(2), ";") > 0 Or InStr(strSelFile(2), "*") > 0 Or InStr(strSelFile(2), "?") > 0 Or InStr(strSelFile(2), """") > 0 Or InStr(strSelFile(2), "<") > 0 Or InStr(strSelFile(2), ">") > 0 Or InStr(strSelFile(2), "|") > 0 Then
                    Return 0
                End If

                If blnFlg = True Then
                    ' In "0" name mode, kind and quality come from the globals and are not
                    ' range-checked here.
                    strSelFile(3) = g_intKind.ToString
                    strSelFile(4) = g_strQuality
                Else
                    ' Only JPEG quality is checked: a non-numeric value becomes "90", and numbers
                    ' are clamped to 50..100, so "30" becomes "50" and "120" becomes "100".
                    If strSelFile(3) = "1" Then '拡張子がjpg の場合のみ
                        If IsNumeric(strSelFile(4)) = False Then
                            strSelFile(4) = c_strImgQuality
                        Else
                            If CInt(strSelFile(4)) < 50 Then
                                strSelFile(4) = "50"                               '未設定時は範囲を超えていればデフォルト値へ
                            ElseIf CInt(strSelFile(4)) > 100 Then
                                strSelFile(4) = "100"
                            End If
                        End If
                    End If
                End If
                'サイズ　10:10以上半角ｺﾛﾝ区切り: 10:10または比率（10以上指定の場合）
                If blnFlg = True Then
                    ' The size string from the globals takes the same forms the argument does: a
                    ' rate for type 6, "width:height" for type 4, otherwise one size.
                    If g_intType = 6 Then
                        strSelFile(5) = g_strRate
                    Else
                        If g_intType = 4 Then
                            strSelFile(5) = g_strBgWidth & ":" & g_strBgHeight
                        Else
                            strSelFile(5) = g_strSize
                        End If
                    End If
                Else
                    ' "640:480" needs both parts numeric and at least 10. A single value only
                    ' needs to be numeric, unless the raw type argument is "6", in which case it
                    ' must lie in 10..100. More than one colon is not numeric and is rejected.
                    Dim strSize() As String = Split(strSelFile(5), ":")
                    If UBound(strSize) = 1 Then
                        '半角コロン区切り
                        If IsNumeric(strSize(0)) = False Or IsNumeric(strSize(1)) = False Then
                            Return 0
                        ElseIf CInt(strSize(0)) < 10 Or CInt(strSize(1)) < 10 Then
                            Return 0
                        End If
                    Else
                        If IsNumeric(strSelFile(5)) = False Then                          'サイズまたは比率
                            Return 0
                        End If
                        If strSelFile(6) = "6" And (CInt(strSelFile(5)) < 10 Or CInt(strSelFile(5)) > 100) Then
                            Return 0
                        End If
                    End If
                End If
                If blnFlg = True Then
                    ' The type, already used above as a raw string, is checked here; only "0" to
                    ' "6" pass.
                    strSelFile(6) = g_intType.ToString
                Else
                    If strSelFile(6) <> "0" And strSelFile(6) <> "1" And strSelFile(6) <> "2" And strSelFile(6) <> "3" _
                    And strSelFile(6) <> "4" And strSelFile(6) <> "5" And strSelFile(6) <> "6" Then
                        Return 0
                    End If
                End If
                Dim intMethod As Integer = 0
                If blnFlg = True Then
                    intMethod = g_intMethod
                Else
                    ' Options 7 to 10 are read only when that many arguments were given. An absent
                    ' or non-numeric value leaves method and both case options at 0.
                    If intC >= 8 Then
                        If IsNumeric(strSelFile(7)) = True Then intMethod = CInt(strSelFile(7))
                    End If
                End If
                Dim intCaseSmall As Integer = 0
                If blnFlg = True Then
                    intCaseSmall = g_intCaseSmall
                Else
                    If intC >= 9 Then
                        If IsNumeric(strSelFile(8)) = True Then intCaseSmall = CInt(strSelFile(8))
                    End If
                End If
                Dim intCaseBig As Integer = 0
                If blnFlg = True Then
                    intCaseBig = g_intCaseBig
                Else
                    If intC >= 10 Then
                        If IsNumeric(strSelFile(9)) = True Then intCaseBig = CInt(strSelFile(9))
                    End If
                End If
                Dim intDPI As Integer = c_intDPI
                If blnFlg = True Then
                    intDPI = g_intDPI
                Else
                    If intC >= 11 Then
                        If IsNumeric(strSelFile(10)) = True Then intDPI = CInt(strSelFile(10))
                        ' A DPI below 10, or a non-numeric one, keeps 72.
                        If intDPI < 10 Then intDPI = c_intDPI
                    End If
                End If
                Dim sColor() As String = {""}
                ' Without a colour argument, sColor stays a one-element array and falls into the
                ' white branch below.
                If blnFlg = True Then sColor = Split(g_strColor, ",") Else If intC >= 12 Then sColor = Split(strSelFile(11), ",")
                If UBound(sColor) <> 2 Then         'R,G,Bがない場合エラー
                    ReDim sColor(2)
                    sColor(0) = "255" : sColor(1) = "255" : sColor(2) = "255"
                Else
                    ' blnCond is reused as a validity flag. One non-numeric component, or one
                    ' outside 0..255, turns all three to white; for example "10,300,20" gives
                    ' 255,255,255.
                    blnCond = True
                    For intI = 0 To 2
                        If IsNumeric(sColor(intI)) = False Then
                            blnCond = False
                        Else
                            If CInt(sColor(intI)) > 255 Or CInt(sColor(intI)) < 0 Then
                                blnCond = False
                            End If
                        End If
                    Next
                    If blnCond = False Then
                        sColor(0) = "255"
                        sColor(1) = "255"
                        sColor(2) = "255"
                    End If
                End If
                If blnFlg = False Then
                    g_strBgImg = ""
                    ' Only the exact value "1" sets a flag; anything else, including an absent
                    ' argument, clears it.
                    If strSelFile(12) = "1" Then g_strWriteCom = "1" Else g_strWriteCom = "0"
                    If strSelFile(13) = "1" Then g_strExif = "1" Else g_strExif = "0"
                    If strSelFile(14) = "1" Then g_strDeleteMargin = "1" Else g_strDeleteMargin = "0"
                    If strSelFile(15) = "1" Then g_strWriteImg = "1" Else g_strWriteImg = "0"
                End If

                Dim intSize(1) As Integer
                Dim strSelFileList() As String = Nothing
                ' Only files directly in the input folder are scanned. A file must carry one of
                ' the six listed extensions and also be recognised by GetImageFormat as one of the
                ' five supported formats.
                Dim strImgFiles() As String = Directory.GetFiles(strSelFile(0))
                intFTotal = 0
                For intC = 0 To UBound(strImgFiles)
                    Dim ext As String = LCase(Path.GetExtension(strImgFiles(intC))) 'Path.GetExtensionメソッドで拡張子取得
                    If ext <> ".bmp" AndAlso ext <> ".jpg" AndAlso ext <> ".gif" AndAlso ext <> ".png" _
                        AndAlso ext <> ".tiff" AndAlso ext <> ".tif" Then
                        '上記以外の拡張子は処理しない
                        Continue For
                    End If
                    Dim strAngle As String = "0"
                    Dim sImgType As String = GetImageFormat(strImgFiles(intC), intSize(0), intSize(1), strAngle)
                    If sImgType <> "BMP" AndAlso sImgType <> "JPEG" AndAlso sImgType <> "GIF" _
                        AndAlso sImgType <> "PNG" AndAlso sImgType <> "TIFF" Then
                        Continue For
                    End If
                    ' strSelFileList and the columns of g_strSelPath share one index. This route
                    ' fills only rows 3 to 5 and passes the path itself to MakeImg.
                    ReDim Preserve strSelFileList(intFTotal)
                    strSelFileList(intFTotal) = strImgFiles(intC)
                    ReDim Preserve g_strSelPath(5, intFTotal)
                    g_strSelPath(3, intFTotal) = intSize(0)
                    g_strSelPath(4, intFTotal) = intSize(1)
                    g_strSelPath(5, intFTotal) = sImgType
                    intFTotal = intFTotal + 1
                Next
                ' A folder without a usable image ends the run with nothing written.
                If intFTotal = 0 Then Return 0
                Dim pImgEinfo As Imaging.ImageCodecInfo = Nothing
                ' The parameterless EncoderParameters holds one slot, which the JPEG quality
                ' fills; for other kinds it is passed unchanged.
                Dim pEncoderParams As New Imaging.EncoderParameters
                If strSelFile(3) = "1" Then
                    'JPEGimageのImageCodecInfoを取得
                    pImgEinfo = GetEncoderInfo("image/jpeg")
                    If pImgEinfo Is Nothing Then Return 0
                    pEncoderParams.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, CInt(strSelFile(4)))
                End If
                Dim pSBrush As New SolidBrush(Color.FromArgb(CInt(sColor(0)), CInt(sColor(1)), CInt(sColor(2))))
                Dim blnTra As Boolean = False
                ' Transparency needs both PNG output (kind "3") and the global transparency
                ' setting.
                If strSelFile(3) = "3" And g_blnTransparent = True Then blnTra = True          'pngかつ透過指定ありの場合
                Dim TextLen(4) As String
                ' Missing or non-numeric values default to 1, 2, 2, 5 and 5. Concatenating "" lets
                ' the padded Nothing entries pass IsNumeric.
                If Not IsNumeric(strSelFile(16) & "") Then TextLen(0) = 1 Else TextLen(0) = CInt(strSelFile(16))
                If Not IsNumeric(strSelFile(17) & "") Then TextLen(1) = 2 Else TextLen(1) = CInt(strSelFile(17))
                If Not IsNumeric(strSelFile(18) & "") Then TextLen(2) = 2 Else TextLen(2) = CInt(strSelFile(18))
                If Not IsNumeric(strSelFile(19) & "") Then TextLen(3) = 5 Else TextLen(3) = CInt(strSelFile(19))
                If Not IsNumeric(strSelFile(20) & "") Then TextLen(4) = 5 Else TextLen(4) = CInt(strSelFile(20))
                'MakeImg実行
                For intC = 0 To UBound(strSelFileList)

                    ' Prefix, base name, suffix and extension are joined; for example "a" with
                    ' prefix "s_", empty suffix and kind "3" gives "s_a.png".
                    Dim strOFile As String = Path.GetFileNameWithoutExtension(strSelFileList(intC))
                    strOFile = strName(0) & strOFile & strName(1)
                    strOFile = strOFile & StrKindExtension(CInt(strSelFile(3)))

                    Dim intRateSize(1) As Integer
                    Dim strSSFol As String = strSFol
                    Dim strSize() As String = Nothing
                    'サイズ比率
                    strSize = Split(strSelFile(5), ":")
                    ' "640:480" gives width 640 and height 480, while a single "800" is used for
                    ' both sides.
                    If UBound(strSize) = 1 Then
                        intRateSize(0) = CInt(strSize(0))
                        intRateSize(1) = CInt(strSize(1))
                    Else
                        intRateSize(0) = CInt(strSelFile(5))
                        intRateSize(1) = CInt(strSelFile(5))
                    End If
                    Dim intImgSize As Integer() = {intRateSize(0), intRateSize(1)}
                    ' The angle passed is always "0" on this route; any non-empty result is
                    ' treated as an error text.
                    Dim strError = MakeImg("", 1, intC, strSelFileList(intC), pImgEinfo, pEncoderParams, pSBrush, intMethod, CInt(strSelFile(6)), CInt(strSelFile(3)), "0", strOFile, strSSFol, intImgSize, intCaseSmall, intCaseBig, intDPI, TextLen(0), TextLen(1), TextLen(2), TextLen(3), TextLen(4), blnTra, "")
                    If strError <> "" Then
                        ' The error report overwrites err.txt in the output folder, written with
                        ' code page 932, and stops the run.
                        Dim sWriter As New StreamWriter(strSFol & "err.txt", False, System.Text.Encoding.GetEncoding(932))
                        sWriter.Write("エラーが発生しましたので処理を中止しました。" & vbCrLf & vbCrLf & strError)
                        sWriter.Close()
                        Return False
                    End If
                    ' Without the user flag, only the first image is converted.
                    If g_blnUser = False Then Exit For
                Next
                ' Every path through parameter mode ends with False.
                Return False
            End If
        End If

        '通常実行時
        If IsArray(g_strCmd) = True And (g_intBatchKind = 1 Or g_intBatchKind = 2) Then
            ' Batch mode needs copied arguments and batch kind 1 or 2; it is also reached when
            ' parameter mode was chosen but the kind argument was not 0 to 4.
            Dim intFlg As Integer
            If g_intBatchKind = 1 Then
                ' Yes converts, No opens the main form with no conversion, and Cancel ends the
                ' run.
                intFlg = MsgBox("画像サイズ変換処理を行います。" & vbCrLf & "同名ファイルがある場合は上書きされます。" & vbCrLf & "よろしいですか？", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, g_strTitle)
            Else
                intFlg = MsgBoxResult.Yes
            End If
            '処理実行判断
            If intFlg = MsgBoxResult.No Then
                ' Application.Run blocks until the main form closes; Main then returns False.
                Application.Run(FclsMain)
            Else
                If intFlg = MsgBoxResult.Cancel Then Return False

                Dim blnKind As Boolean
                Dim intSW As Integer = 0
                Dim intSH As Integer = 0
                Dim strAngle As String = "0"
                Dim sImgType As String
                Dim pImgEinfo As Imaging.ImageCodecInfo
                Dim pEncoderParams As Imaging.EncoderParameters

                For intC = 0 To UBound(g_strCmd)

                    ' A folder argument adds every file directly inside it; any other argument is
                    ' probed as a single file.
                    If Directory.Exists(g_strCmd(intC)) Then               'フォルダ参照指定の場合
                        Dim sFile As String() = Directory.GetFiles(g_strCmd(intC))
                        Dim sF As String
                        For Each sF In sFile
                            ' Here the extension does not matter; only the format that
                            ' GetImageFormat reports decides inclusion.
                            sImgType = GetImageFormat(sF, intSW, intSH, strAngle)
                            Select Case sImgType
                                Case "BMP"
                                    blnKind = True
                                Case "JPEG"
                                    blnKind = True
                                Case "GIF"
                                    blnKind = True
                                Case "PNG"
                                    blnKind = True
                                Case "TIFF"
                                    blnKind = True
                                Case Else
                                    blnKind = False
                            End Select
                            If blnKind = True Then

                                ' Each accepted image appends one column, and that column index
                                ' later matches the MakeImg loop index.
                                g_intSNum = g_intSNum + 1
                                ReDim Preserve g_strSelPath(5, g_intSNum)
                                g_strSelPath(0, g_intSNum) = sF
                                g_strSelPath(1, g_intSNum) = strAngle
                                g_strSelPath(2, g_intSNum) = Path.GetFileName(sF)
                                g_strSelPath(3, g_intSNum) = intSW
                                g_strSelPath(4, g_intSNum) = intSH
                                g_strSelPath(5, g_intSNum) = sImgType
                            End If
                        Next
                    Else
                        sImgType = GetImageFormat(g_strCmd(intC), intSW, intSH, strAngle)
                        Select Case sImgType
                            Case "BMP"
                                blnKind = True
                            Case "JPEG"
                                blnKind = True
                            Case "GIF"
                                blnKind = True
                            Case "PNG"
                                blnKind = True
                            Case "TIFF"
                                blnKind = True
                            Case Else
                                blnKind = False
                        End Select
                        If blnKind = True Then

                            g_intSNum = g_intSNum + 1
                            ReDim Preserve g_strSelPath(5, g_intSNum)
                            g_strSelPath(0, g_intSNum) = g_strCmd(intC)
                            g_strSelPath(1, g_intSNum) = strAngle
                            g_strSelPath(2, g_intSNum) = Path.GetFileName(g_strCmd(intC))
                            g_strSelPath(3, g_intSNum) = intSW
                            g_strSelPath(4, g_intSNum) = intSH
                            g_strSelPath(5, g_intSNum) = sImgType
                        End If
                    End If
                Next
                ' With no image among them the run ends here, as parameter mode does, instead of
                ' converting the empty column that g_strSelPath starts with.
                If g_intSNum = -1 Then Return False

                pImgEinfo = Nothing
                pEncoderParams = New Imaging.EncoderParameters
                ' Only JPEG output gets a quality parameter; a missing JPEG encoder stops the run
                ' with a message.
                If g_intKind = 1 Then
                    'JPEGimageのImageCodecInfoを取得
                    pImgEinfo = GetEncoderInfo("image/jpeg")
                    If pImgEinfo Is Nothing Then
                        MsgBox("ImageCodeInfoオブジェクトが取得できませんでした。", MsgBoxStyle.Critical, g_strTitle)
                        Return False
                    End If
                    pEncoderParams.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, CInt(g_strQuality))
                End If
                Dim strKind As String = StrKindExtension(g_intKind)
                Dim intRateSize(1) As Integer
                ' Type 4 takes the background width and height, type 6 the rate g_strRate, and every
                ' other type uses g_strSize for both sides.
                If g_intType = 4 Then
                    intRateSize(0) = CInt(g_strBgWidth)
                    intRateSize(1) = CInt(g_strBgHeight)
                ElseIf g_intType = 6 Then
                    intRateSize(0) = CInt(g_strRate)
                    intRateSize(1) = CInt(g_strRate)
                Else
                    intRateSize(0) = CInt(g_strSize)
                    intRateSize(1) = CInt(g_strSize)
                End If
                Dim pSBrush As SolidBrush
                ' The labelled form drops its alpha: "A=255,R=10,G=20,B=30" becomes
                ' "255,10,20,30", and entries 1 to 3 give RGB 10,20,30.
                If Left(g_strColor, 2) = "A=" Then
                    Dim strColor As String = Replace(Replace(Replace(Replace(g_strColor, "A=", ""), "R=", ""), "G=", ""), "B=", "")
                    Dim sClr() As String = Split(strColor, ",")
                    pSBrush = New SolidBrush(Color.FromArgb(CInt(sClr(1)), CInt(sClr(2)), CInt(sClr(3))))
                Else
                    Dim sClr() As String = Split(g_strColor, ",")
                    ' A plain colour without exactly three parts falls back to white.
                    If UBound(sClr) <> 2 Then
                        ReDim sClr(2)
                        sClr(0) = "255" : sClr(1) = "255" : sClr(2) = "255"
                    End If
                    pSBrush = New SolidBrush(Color.FromArgb(CInt(sClr(0)), CInt(sClr(1)), CInt(sClr(2))))
                End If
                Dim blnTra As Boolean = False
                If g_intKind = 3 And g_blnTransparent = True Then blnTra = True          'pngかつ透過指定ありの場合

                For intC = 0 To UBound(g_strSelPath, 2)

                    Dim strFile As String = g_strSelPath(0, intC)
                    Dim strOFile As String = Path.GetFileNameWithoutExtension(g_strSelPath(2, intC))
                    ' Built from the name stored in row 2, so the source extension is replaced by
                    ' that of g_intKind.
                    strOFile = g_strFName & strOFile & g_strLName & strKind
                    ' Resolved per file, because with save kind 1 each image is saved beside its
                    ' own source.
                    Dim strSFol As String = StrSaveFolder(strFile)
                    Dim intImgSize As Integer() = {intRateSize(0), intRateSize(1)}

                    ' The angle from row 1 is passed, and g_intPoint fills the five positions that
                    ' parameter mode fills from arguments 16 to 20.
                    Dim strError As String = MakeImg("", 1, intC, strFile, pImgEinfo, pEncoderParams, pSBrush, g_intMethod, g_intType, g_intKind, g_strSelPath(1, intC), strOFile, strSFol, intImgSize, g_intCaseSmall, g_intCaseBig, g_intDPI, g_intPoint(0), g_intPoint(1), g_intPoint(2), g_intPoint(3), g_intPoint(4), blnTra, "")
                    If strError <> "" Then
                        MsgBox("画像のサイズ変更・保存処理でエラーが発生しました。" & vbCrLf & "エラー内容：" & strError, MsgBoxStyle.Critical, g_strTitle)
                        Return False
                    End If
                    ' The limit applies after the first file succeeds, with a message, so the
                    ' completion message below is not shown.
                    If g_blnUser = False Then
                        MsgBox("ユーザー登録未済みの為、１ファイルのみで終了しました。", MsgBoxStyle.Information, g_strTitle)
                        Return False
                    End If
                Next
                MsgBox("サイズ変換処理が終了しました。", MsgBoxStyle.Information, g_strTitle)
            End If
            Return False
        Else
            ' True is returned only when no batch run was started; every other path returns False.
            Return True
        End If

    End Function

    ''' <summary>The extension of the output kind intKind: 0 BMP, 1 JPEG, 2 GIF, 3 PNG, any other TIFF.</summary>
    Public Function StrKindExtension(ByVal intKind As Integer) As String
        ' Kind 4, the last kind that parameter mode accepts, reaches Case Else and gets ".tiff".
        Select Case intKind
            Case 0
                Return ".bmp"
            Case 1
                Return ".jpg"
            Case 2
                Return ".gif"
            Case 3
                Return ".png"
            Case Else
                Return ".tiff"
        End Select
    End Function

    ''' <summary>The folder that the output of strFile is saved in, ending with a path separator.</summary>
    Public Function StrSaveFolder(ByVal strFile As String) As String
        ' Any save kind other than 1 uses the fixed path as stored, without checking or creating
        ' it.
        Dim strSFol As String = g_strSavePath
        If g_intSaveKind = 1 Then
            ' Keeps the source folder with its trailing separator: "C:\pics\a.jpg" with sub folder
            ' "small" gives "C:\pics\small\". A path without a separator gives an empty base.
            strSFol = Left(strFile, InStrRev(strFile, Path.DirectorySeparatorChar))
            If g_strSubFrd <> "" Then
                strSFol = strSFol & g_strSubFrd
                ' The sub folder is created on first use, so later files into the same folder skip
                ' creation.
                If Directory.Exists(strSFol) = False Then
                    Directory.CreateDirectory(strSFol)
                End If
            End If
        End If
        ' The save folder ends with a path separator in both cases.
        If Right(strSFol, 1) <> Path.DirectorySeparatorChar Then strSFol = strSFol & Path.DirectorySeparatorChar
        Return strSFol
    End Function

End Module
