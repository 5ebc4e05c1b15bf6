Option Strict On

Imports System.Drawing.Imaging
Imports System.IO
Imports System.Threading

''' <summary>
''' Runs the conversion of every column of g_strSelPath on a worker thread, with a progress bar and
''' cancel, and writes each result into the save folder.
''' </summary>
Public Class FclsProgressPractice

    ''' <summary>
    ''' The worker thread passes these delegates to Me.Invoke, so each change to the controls runs
    ''' on the UI thread.
    ''' </summary>
    Delegate Sub SetProgressValueDelegate(ByVal num As Integer) ' デリゲートの宣言
    Delegate Sub SetLabelDelegate(ByVal str As String) ' デリゲートの宣言
    Delegate Sub CloseDelegate() ' デリゲートの宣言
    Delegate Function AskDelegate() As DialogResult ' デリゲートの宣言
    Delegate Function MessageDelegate(ByVal str As String, ByVal style As MsgBoxStyle) As MsgBoxResult ' デリゲートの宣言

    ''' <summary>
    ''' The worker thread reads _canceled and the UI thread writes it; both go through the lock in
    ''' Canceled.
    ''' </summary>
    Dim _canceled As Boolean = False
    Private ReadOnly canceledSyncObject As New Object()
    Dim thread As Thread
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

    Private Sub FclsProgressPractice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lblCount.Text = "0 %"
        ' The total is the number of columns in g_strSelPath, and the bar runs from 0 to that
        ' count.
        g_intMaxNum = UBound(g_strSelPath, 2) + 1
        ' "すべて はい" and "すべて いいえ" hold for one run only.
        g_intOWFlg = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = g_intMaxNum
        ' As a background thread, the worker does not keep the process alive on exit. The form's
        ' handle exists by Load, which Invoke needs.
        thread = New Thread(New ThreadStart(AddressOf CountUp)) With {
        .IsBackground = True
        }
        thread.Start()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' This only sets the flag. The worker checks it before each file, so the current file
        ' still finishes. Disabling the button makes further clicks do nothing.
        Me.Canceled = True
        Me.btnCancel.Enabled = False
    End Sub

    ''' <summary>
    ''' Me.Invoke waits until the UI thread has run the delegate, so AskOverwrite's answer comes
    ''' back into this loop.
    ''' </summary>
    Private Sub CountUp()
        Dim SetProgressValue As New SetProgressValueDelegate(AddressOf Me.SetProgressValue)
        Dim SetLabel As New SetLabelDelegate(AddressOf Me.SetLabel)
        Dim closeInstance As New CloseDelegate(AddressOf CloseMe)
        Dim message As New MessageDelegate(AddressOf ShowMessage)

        Dim ImageCodecInfo As ImageCodecInfo = Nothing
        Dim myEncoderParameters As New EncoderParameters()
        Dim strExt As String
        Dim blnEnd As Boolean = True

        Try
            If g_intKind = 1 Then
                ImageCodecInfo = GetEncoderInfo("image/jpeg")
                If ImageCodecInfo Is Nothing Then
                    Me.Invoke(message, "ImageCodeInfoオブジェクトが取得できませんでした。", MsgBoxStyle.Critical)
                    Exit Try
                End If
                ' The default EncoderParameters constructor has one slot. If g_strQuality is not a
                ' number, CLng throws, and the Catch below shows the message.
                myEncoderParameters.Param(0) = New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, CLng(g_strQuality))
            End If
            strExt = StrKindExtension(g_intKind)

            ' The same sizes as FclsProgressPreview: type 6 the rate, type 4 width and height.
            Dim intSize() As Integer = {g_intSize(2), g_intSize(2)}
            If g_intType = 6 Then
                intSize = New Integer() {g_intSize(3), g_intSize(3)}
            ElseIf g_intType = 4 Then
                intSize = New Integer() {g_intSize(0), g_intSize(1)}
            End If
            ' Transparency applies only to kind 3, and only with g_blnTransparent set.
            Dim blnTransparent As Boolean = (g_intKind = 3 And g_blnTransparent)

            For p1 As Integer = 0 To g_intMaxNum - 1
                If Me.Canceled Then
                    blnEnd = False
                    Exit For
                End If
                Me.Invoke(SetProgressValue, p1 + 1)
                ' For example, with 3 files the first gives Floor(1 / 3 * 100) = 33 %, and the
                ' last gives 100 %.
                Me.Invoke(SetLabel, CInt(System.Math.Floor((p1 + 1) / g_intMaxNum * 100D)).ToString & " %")

                Dim strFile As String = g_strSelPath(0, p1)
                ' For example, prefix "s_", file "photo.bmp" and suffix "_m" give "s_photo_m"
                ' followed by strExt.
                Dim strFileName As String = g_strFName & Path.GetFileNameWithoutExtension(g_strSelPath(2, p1)) & g_strLName & strExt
                ' The folder text is joined to the file name without adding a separator.
                Dim strSFol As String = StrSaveFolder(strFile)

                ' An existing file is asked about, unless "all" or "none" was answered before.
                If File.Exists(strSFol & strFileName) Then
                    ' g_intOWFlg: 0 asks each time, 1 overwrites all, and 2 skips all. Load resets
                    ' it to 0 for each run.
                    If g_intOWFlg = 2 Then Continue For
                    If g_intOWFlg = 0 Then
                        g_strErrFile = strFileName
                        Select Case CType(Me.Invoke(New AskDelegate(AddressOf AskOverwrite)), DialogResult)
                            ' OK has no body, so control falls through to MakeImg and overwrites
                            ' this one file. g_intOWFlg stays 0, so the next clash asks again.
                            Case DialogResult.OK
                            Case DialogResult.Yes
                                g_intOWFlg = 1
                            Case DialogResult.No
                                Continue For
                            Case DialogResult.Ignore
                                g_intOWFlg = 2
                                Continue For
                            Case Else
                                blnEnd = False
                                Exit For
                        End Select
                    End If
                End If

                ' intNum is the column, so the CSV rows' g_strInsertData apply.
                Dim intImgSize() As Integer = {intSize(0), intSize(1)}
                ' A new array is made for each file, so intSize stays the same for every file,
                ' whatever MakeImg does with the array it is given. An empty return string means
                ' success.
                Dim strError As String = MakeImg("", 1, p1, strFile, ImageCodecInfo, myEncoderParameters, g_objMyBrush, g_intMethod, g_intType, g_intKind, g_strSelPath(1, p1), strFileName, strSFol, intImgSize, g_intCaseSmall, g_intCaseBig, g_intDPI, g_intPoint(0), g_intPoint(1), g_intPoint(2), g_intPoint(3), g_intPoint(4), blnTransparent, "")
                If strError <> "" Then
                    Me.Invoke(message, "画像のサイズ変更・保存処理でエラーが発生しました。" & vbCrLf & "エラー内容：" & strError, MsgBoxStyle.Critical)
                    blnEnd = False
                    Exit For
                End If
                ' When g_blnUser is False, the loop stops after the first file has been made.
                If g_blnUser = False Then
                    Me.Invoke(message, "ユーザー登録未済みの為、１ファイルのみで終了しました。", MsgBoxStyle.Information)
                    blnEnd = False
                    Exit For
                End If
            Next
            ' The completion message appears only when the loop ran to the end. It is also skipped
            ' when Exit Try leaves early because no JPEG encoder was found.
            If blnEnd Then Me.Invoke(message, "サイズ変換処理が終了しました。", MsgBoxStyle.Information)
        Catch ex As Exception
            Me.Invoke(message, ex.Message, MsgBoxStyle.Critical)
        Finally
            ' The form closes on the UI thread however the worker ends: finished, cancelled,
            ' failed or thrown.
            Me.Invoke(closeInstance)
        End Try
    End Sub

    Private Sub SetProgressValue(ByVal num As Integer)
        ProgressBar1.Value = num
    End Sub

    Private Sub SetLabel(ByVal str As String)
        lblCount.Text = str
    End Sub

    ''' <summary>OK this one, Yes all, No not this one, Ignore none, Cancel stop.</summary>
    Private Function AskOverwrite() As DialogResult
        Using frm As New fclsMsgBox
            ' The question is shown modally over this form.
            Return frm.ShowDialog(Me)
        End Using
    End Function

    Private Function ShowMessage(ByVal str As String, ByVal style As MsgBoxStyle) As MsgBoxResult
        Return MsgBox(str, style, g_strTitle)
    End Function

    Private Sub CloseMe()
        ' g_frm is enabled again before this form closes.
        g_frm.Enabled = True
        Me.Close()
    End Sub

End Class
