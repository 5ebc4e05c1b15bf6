' Stand-in for Ookii.Dialogs' VistaFolderBrowserDialog, which NuGet does not serve. It has the
' members that FclsSizeChange uses and hands the work to Windows Forms' folder dialog.
Namespace Global.Ookii.Dialogs
    Public Class VistaFolderBrowserDialog
        Public Property RootFolder As Environment.SpecialFolder = Environment.SpecialFolder.Desktop
        Public Property Description As String = ""
        Public Property SelectedPath As String = ""

        Public Function ShowDialog(ByVal owner As IWin32Window) As DialogResult
            Using objDialog As New FolderBrowserDialog With {.RootFolder = RootFolder, .Description = Description, .SelectedPath = SelectedPath}
                Dim objResult As DialogResult = objDialog.ShowDialog(owner)
                If objResult = DialogResult.OK Then SelectedPath = objDialog.SelectedPath
                Return objResult
            End Using
        End Function
    End Class
End Namespace
