' Runs a batch image conversion on a background thread while this form shows its progress. On load
' it copies the chosen columns of g_strSelPath into its own array, then the worker converts them
' one by one. The worker reaches the progress bar and percent label only through Invoke, so those
' controls are touched only on the UI thread. A lock-guarded cancel flag is set by the button and
' checked before each image. When the loop ends for any reason, the worker invokes CloseMe, which
' re-enables g_frm and closes this form.
Option Strict On

Imports System.Drawing.Imaging
Imports System.IO
Imports System.Threading

Public Class FclsProgressPreview

    Delegate Sub SetProgressValueDelegate(ByVal num As Integer) ' デリゲートの宣言
    Delegate Sub SetLabelDelegate(ByVal str As String) ' デリゲートの宣言
    Delegate Sub CloseDelegate() ' デリゲートの宣言

    ''' <summary>
    ''' One column per image and six rows each. Row 0 is the source path given to MakeImg, and row 2
    ''' supplies the base of the output and tmp names.
    ''' </summary>
    Dim m_strSelPath(,) As String = New String(5, 0) {}
    ' The column of g_strSelPath that txtNo selects, or 0 when the loop index is the column.
    Dim m_intNo As Integer = 0

    Dim _canceled As Boolean = False
    Private ReadOnly canceledSyncObject As New Object()
    Dim thread As Thread
    ''' <summary>
    ''' The worker thread reads this flag and the UI thread writes it, so both sides go through the
    ''' same lock.
    ''' </summary>
    Private Property Canceled() As Boolean
        Get
            SyncLock Me.canceledSyncObject

                Return Me._canceled

            End SyncLock
        End Get
        Set(ByVal value As Boolean)

            SyncLock Me.canceledSyncObject

                Me._canceled = value

            End SyncLock
        End Set
    End Property

    ''' <summary>
    ''' A number in txtNo limits the run to that single column, so g_intMaxNum becomes 1. Otherwise
    ''' every column is copied, so an upper bound of 2 gives 3 images. The thread starts only after
    ''' Maximum is set, so no value it sends can exceed the bar's range.
    ''' </summary>
    Private Sub FclsProgressPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.lblCount.Text = "0 %"

        If txtNo.Text <> "" Then
            g_intMaxNum = 1
            ' Integer.Parse throws on text that is not a number, and the parsed column must exist
            ' in g_strSelPath.
            m_intNo = Integer.Parse(txtNo.Text)
            ReDim m_strSelPath(5, 0)
            m_strSelPath(0, 0) = g_strSelPath(0, Integer.Parse(txtNo.Text))
            m_strSelPath(1, 0) = g_strSelPath(1, Integer.Parse(txtNo.Text))
            m_strSelPath(2, 0) = g_strSelPath(2, Integer.Parse(txtNo.Text))
            m_strSelPath(3, 0) = g_strSelPath(3, Integer.Parse(txtNo.Text))
            m_strSelPath(4, 0) = g_strSelPath(4, Integer.Parse(txtNo.Text))
            m_strSelPath(5, 0) = g_strSelPath(5, Integer.Parse(txtNo.Text))
        Else
            g_intMaxNum = UBound(g_strSelPath, 2) + 1
            For i2 As Integer = 0 To UBound(g_strSelPath, 2)
                ' ReDim Preserve can only resize the last dimension, which is why each image is a
                ' column rather than a row.
                ReDim Preserve m_strSelPath(5, i2)
                m_strSelPath(0, i2) = g_strSelPath(0, i2)
                m_strSelPath(1, i2) = g_strSelPath(1, i2)
                m_strSelPath(2, i2) = g_strSelPath(2, i2)
                m_strSelPath(3, i2) = g_strSelPath(3, i2)
                m_strSelPath(4, i2) = g_strSelPath(4, i2)
                m_strSelPath(5, i2) = g_strSelPath(5, i2)
            Next
        End If


        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = g_intMaxNum

        thread = New Thread(New ThreadStart(AddressOf CountUp)) With {
        .IsBackground = True
        }
        thread.Start()

    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancelling only raises the flag, so the image being converted still finishes and the
        ' loop stops before the next one.
        Me.Canceled = True
        Me.btnCancel.Enabled = False
    End Sub

    Private Sub CountUp()
        Dim SetProgressValue As New SetProgressValueDelegate(AddressOf Me.SetProgressValue) ' デリゲートの宣言
        Dim SetLabel As New SetLabelDelegate(AddressOf Me.SetLabel) ' デリゲートの宣言
        Dim closeInstance As New CloseDelegate(AddressOf CloseMe)

        Dim p1 As Integer = 0

        'クオリティーレベルを指定する
        Dim ImageCodecInfo As System.Drawing.Imaging.ImageCodecInfo = Nothing
        Dim myEncoderParameters As New System.Drawing.Imaging.EncoderParameters()

        Dim strFileName As String = ""
        Dim strError As String = ""
        Dim strExt As String = ""

        Dim intPercent As Integer = 0

        Try
            ' g_intPreNum counts the images converted without error in this run.
            g_intPreNum = 0
            If g_intKind = 1 Then
                Me.Invoke(SetLabel, "0 %")
                'JPEGで保存
                ImageCodecInfo = GetEncoderInfo("image/jpeg")
                ' With no JPEG encoder found, the GoTo skips the loop, and the Finally block still
                ' closes the form.
                If ImageCodecInfo Is Nothing Then
                    GoTo EndWith
                End If
                'クオリティーを設定
                myEncoderParameters.Param(0) = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, CLng(g_strQuality))
            End If
            If Directory.Exists(g_strDataPath & "tmp") = False Then
                Directory.CreateDirectory(g_strDataPath & "tmp")
            End If

            strExt = StrKindExtension(g_intKind)


            Dim intSize() As Integer = New Integer(1) {}
            ' Type 6 uses g_intSize(3) for both sides, type 4 uses g_intSize(0) and g_intSize(1),
            ' and any other type uses g_intSize(2) twice.
            If g_intType = 6 Then
                intSize(0) = g_intSize(3)
                intSize(1) = g_intSize(3)
            ElseIf g_intType = 4 Then
                intSize(0) = g_intSize(0)
                intSize(1) = g_intSize(1)
            Else
                intSize(0) = g_intSize(2)
                intSize(1) = g_intSize(2)
            End If
            Dim blnTransparent As Boolean = False
            If g_intKind = 3 And g_blnTransparent = True Then
                blnTransparent = True
            End If

            For p1 = 0 To g_intMaxNum - 1
                If Me.Canceled Then
                    Exit For
                End If

                Me.Invoke(SetProgressValue, p1 + 1)
                ' With 3 images, after the second one this gives Floor(2 / 3 * 100) = 66.
                intPercent = CInt(System.Math.Floor((p1 + 1) / g_intMaxNum * 100D))
                Me.Invoke(SetLabel, intPercent.ToString & " %")

                strFileName = Path.GetFileNameWithoutExtension(m_strSelPath(2, p1))
                strFileName = g_strFName & strFileName & g_strLName & strExt

                ' Named after the whole file name, so that sources differing only by extension get
                ' tmp files of their own.
                Dim strSavePath As String = g_strDataPath & "tmp\" & Path.GetFileName(m_strSelPath(2, p1))
                ' A CMYK source is converted to strSavePath first. Only if that conversion returns
                ' an empty string does the source path switch to the converted copy.
                If CMYKCheck(m_strSelPath(0, p1)) Then
                    If CMYKConvert(m_strSelPath(0, p1), strSavePath) = "" Then
                        m_strSelPath(0, p1) = strSavePath
                    End If
                End If

                ' A fresh array per image keeps intSize itself out of MakeImg's hands.
                Dim intImgSize() As Integer = {intSize(0), intSize(1)}
                ' p1 + m_intNo maps back to the column in g_strSelPath. For example, with txtNo
                ' set to 4, p1 0 becomes 4.
                strError = MakeImg("", 0, p1 + m_intNo, m_strSelPath(0, p1), ImageCodecInfo, myEncoderParameters, g_objMyBrush, g_intMethod, g_intType, g_intKind, m_strSelPath(1, p1), strFileName, strSavePath, intImgSize, g_intCaseSmall, g_intCaseBig, g_intDPI, g_intPoint(0), g_intPoint(1), g_intPoint(2), g_intPoint(3), g_intPoint(4), blnTransparent, "")

                ' The first error ends the batch, and images converted before it stay counted in
                ' g_intPreNum.
                If strError <> "" Then
                    MsgBox("画像のサイズ変更処理でエラーが発生しました。" & vbNewLine & "エラー内容：" & strError, vbCritical, g_strTitle)
                    Exit For
                Else
                    g_intPreNum = g_intPreNum + 1
                End If
            Next
EndWith:
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, g_strTitle)
        Finally
            ' Reached on success, cancel, error or exception, so the form always closes. Invoke
            ' makes the worker wait until CloseMe has run on the UI thread.
            Me.Invoke(closeInstance)
        End Try
    End Sub


    Private Sub SetProgressValue(ByVal num As Integer)
        ProgressBar1.Value = num
    End Sub

    Private Sub SetLabel(ByVal str As String)
        lblCount.Text = str
    End Sub

    Private Sub CloseMe()
        ' CloseMe runs on the UI thread through Invoke from the worker's Finally block.
        g_frm.Enabled = True
        Me.Close()
    End Sub

End Class
