''' <summary>
''' Shows an overwrite-confirmation message naming g_strErrFile, which must be set before the form
''' loads.
''' </summary>
Public Class fclsMsgBox

    Private Sub FclsMsgBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblMsg.Text = "同じ名前のファイルが存在します。　上書き保存してよろしいですか？" & vbCrLf & vbCrLf & "ファイル名 : " & g_strErrFile
    End Sub
End Class
