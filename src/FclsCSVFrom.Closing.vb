Partial Public Class FclsCSVFrom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the window closes. Saves only if StrInputCheck reports no errors. Otherwise the
    ''' user chooses between closing unsaved and staying to correct the entries.
    ''' </summary>
    Private Sub FclsCSVFrom_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim TmpStr As String
        ' An empty result means every entry passed the checks. Any other text is the error list
        ' shown to the user below.
        TmpStr = StrInputCheck()
        If TmpStr <> "" Then
            ' The message says the input has errors and asks whether to close without saving, then
            ' lists the errors. Choosing OK lets the close go ahead with nothing saved.
            If MsgBox("入力内容にエラーがあります。" + vbCrLf + "保存しないで閉じてよろしいですか？" + vbCrLf + "エラー内容" + vbCrLf _
                   + TmpStr, vbInformation + vbOKCancel, c_strTitle) = vbCancel Then
                ' Cancelling the close keeps the form open with the entered values, so they can be
                ' corrected. Nothing is saved on this path.
                e.Cancel = True
            End If
        Else
            ' This is the only save in the handler and it runs only when there are no errors, so
            ' entries that fail the checks are never saved here.
            SaveData()
        End If
        ' The screen device context taken at load is given back once the window really closes.
        If Not e.Cancel Then ReleaseDC(hwnd, hdc)
    End Sub

End Class
