''' <summary>
''' Builds a per-user data folder path under the roaming application data folder and creates each of
''' its three nested levels if missing. It then resets every global setting to its default value.
''' Most defaults come from c_ constants, and the rest are literals. The settings cover window and
''' thumbnail sizes, image output options, text overlay, frame, renaming numbers and HTML export.
''' g_strMyPicture and g_strMyDocuments are copied as they stand, so they must be set before this
''' runs.
''' </summary>
Module mdlSetDefaultValue
    ''' <summary>
    ''' 変数にデフォルト値を設定する
    ''' </summary>
    Public Sub SetDefaultValue()
        'データパスを取得する
        g_strDataPath = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        ' Adds a separator only when one is missing, so the path never gets a doubled backslash.
        If Right(g_strDataPath, 1) <> "\" Then
            g_strDataPath &= "\"
        End If
        g_strDataPath &= "quavomex"
        ' Each level is checked and created before the next segment is appended, so the full
        ' folder chain exists when the path is complete.
        If System.IO.Directory.Exists(g_strDataPath) = False Then
            System.IO.Directory.CreateDirectory(g_strDataPath)
        End If
        g_strDataPath &= "\"
        g_strDataPath &= "Images Size Change"
        If System.IO.Directory.Exists(g_strDataPath) = False Then
            System.IO.Directory.CreateDirectory(g_strDataPath)
        End If
        g_strDataPath &= "\"
        g_strDataPath &= "data"
        If System.IO.Directory.Exists(g_strDataPath) = False Then
            System.IO.Directory.CreateDirectory(g_strDataPath)
        End If
        ' The path ends with a separator so that a file name can be appended directly.
        g_strDataPath &= "\"
        g_intVCheck = 0
        g_intMainMaxFlg = 0
        g_intFileFlg = 1
        ' This copies whatever g_strMyPicture holds at call time.
        g_strPath = g_strMyPicture
        g_intMainFormWidth = c_intMainFormWidth
        g_intMainFormHeight = c_intMainFormHeight
        g_intThumSize = c_intThumSize
        g_intPreFormWidth = c_intPreFormWidth
        g_intPreFormHeight = c_intPreFormHeight
        g_strFName = c_strImgFName
        g_strLName = c_strImgLName
        g_strSize = c_strImgSize
        g_strBgWidth = c_strBgWidth
        g_strBgHeight = c_strBgHeight
        g_intType = c_intImgType
        g_strColor = c_strImgBgClr
        g_blnTransparent = False
        g_intMethod = c_intImgMethod
        g_intKind = c_intImgKind
        g_strQuality = c_strImgQuality
        g_strSavePath = g_strMyDocuments
        g_intDPI = c_intDPI
        g_intSaveKind = c_intSaveKind
        g_strSubFrd = ""
        ' These switches are kept as the strings "0" and "1", not as Boolean values like
        ' g_blnTransparent.
        g_strWriteCom = "0"
        g_strExif = "0"
        g_strDeleteMargin = "0"
        '文字追加
        g_strText(0) = ""
        g_strText(1) = "ＭＳ ゴシック"
        g_strText(2) = "14.25"
        g_strText(3) = "0:0:0"
        g_strText(4) = "標準"
        g_strText(5) = "1"
        g_strText(6) = "2"
        g_strText(7) = "10:10"
        g_strText(8) = "255"
        g_strText(9) = "0"
        g_strText(10) = "0"
        g_strText(11) = "0"
        g_strText(12) = "0:0:0"
        g_strText(13) = "150" '拡大率
        g_strText(14) = "5"
        g_strText(15) = "5"
        g_strText(16) = "1"
        g_strText(17) = "0"
        'フレーム追加
        g_strMargin(0) = "0"
        g_strMargin(1) = "1" 'フレーム
        g_strMargin(2) = "1"
        g_strMargin(3) = "1"
        g_strMargin(4) = "1"
        g_strMargin(5) = "0" '挿入する位置
        g_strMargin(6) = "0" '印刷
        g_strMargin(7) = "20" 'フレーム幅
        'アルファベットコンボボックスの初期化
        g_intCaseSmall = c_intCaseSmall
        g_intCaseBig = c_intCaseBig
        '通し番号の開始数値
        g_intPoint(0) = 1
        g_intPoint(1) = 2
        g_intPoint(2) = 2
        g_intPoint(3) = 5
        g_intPoint(4) = 5
        'ラジオボタン
        g_intReNameKind(0) = 0
        g_intReNameKind(1) = 0
        g_intReNameKind(2) = 0
        '名前変換
        g_strReName = ""
        '区切り文字
        g_intDigits = 3
        g_intStart = 1
        '現在のフォーム
        g_intFormIndex = 0
        '------変数-----------------------
        'HTML書き出し用（追加した）
        g_strListTitle = c_strListTitle 'タイトル
        g_strHtmlClr = "White" '背景色
        g_intRows = c_intRows '行数
        g_intCols = c_intCols '列数
        g_intBig = 0 'リンク先
        g_intOriginal = 0 'リンク先ファイル名
        g_intPicSizeSet = 0 '画像サイズの設定
        g_intPicSize = c_intPicSize '画像サイズ
        g_intHtmlSize = c_intHtmlSize 'サムネイルサイズ
        g_intMargin = c_intMargin '余白
        g_intAlt = 0 '代替表示
        g_strFileName = c_strFileName 'HTML名
        g_intExtension = 0 '拡張子
        g_intEncoding = 0 '文字コード
        ' The HTML save folder starts at the same g_strMyDocuments value as the image save path.
        g_strHtmlSave = g_strMyDocuments '保存先パス
        g_strImgFolder = c_strImgFolder 'フォルダ名
        g_strThumFolder = c_strThumFolder 'フォルダ名
        g_strHtmlFName = c_strHtmlFName '拡張子なしファイル名(前に付ける文字)
        g_strHtmlLName = c_strHtmlLName '拡張子なしファイル名(後ろに付ける文字)
    End Sub
End Module
