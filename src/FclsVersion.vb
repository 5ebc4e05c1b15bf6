''' <summary>
''' An about and registration dialog: on load it shows either the licensed or the unlicensed layout
''' according to the shared g_blnUser flag, shows g_strTitle and reads the version from the running
''' assembly's file. The two serial parts entered are checked by ABCXYZ, and its result overwrites
''' g_blnUser. On success the keys and a " Pro" title are saved to shared fields, WriteKeys is
''' called and the entry fields are hidden.
''' </summary>
Public Class FclsVersion

    ''' <summary>
    ''' フォームロード
    ''' </summary>
    Private Sub FclsVersion_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' When licensed, the serial controls are hidden and taken out of tab order, and the form
        ' shrinks by Panel1's height.
        If g_blnUser Then

            Me.lblSerial1.Visible = False
            Me.lblSerial2.Visible = False
            Me.txtSerial1.Visible = False
            Me.txtSerial1.TabStop = False
            Me.txtSerial2.Visible = False
            Me.txtSerial2.TabStop = False
            Me.Height = Me.Height - Me.Panel1.Height
        Else
            Me.lblSerial1.Visible = True
            Me.lblSerial2.Visible = True
            ' Both boxes are cleared, so each opening starts with empty entries.
            Me.txtSerial1.Text = ""
            Me.txtSerial1.Visible = True
            Me.txtSerial1.TabStop = True
            Me.txtSerial2.Text = ""
            Me.txtSerial2.Visible = True
            Me.txtSerial2.TabStop = True
        End If

        picFree.Location = New Point(8, 4)
        If g_blnUser Then

            picPro.Visible = True
            picFree.Visible = False
        Else
            picPro.Visible = False
            picFree.Visible = True
        End If

        lblJpTitle.Text = g_strTitle

        Dim ver As FileVersionInfo = FileVersionInfo.GetVersionInfo _
            (System.Reflection.Assembly.GetExecutingAssembly.Location)
        lblVersion.Text = "Ver." & ver.FileMajorPart & "." & _
               ver.FileMinorPart & "." & ver.FileBuildPart
    End Sub

    Private Sub LlbHomeURL_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llbHomeURL.LinkClicked
        ' Hands the address to the shell, which opens the default browser.
        System.Diagnostics.Process.Start("https://www.imagetools.example/")
    End Sub

    Private Sub LlbEMail_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llbEMail.LinkClicked
        ' The mailto address opens the default mail client.
        System.Diagnostics.Process.Start("mailto:support@imagetools.example")
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnSerial_Click(sender As Object, e As EventArgs) Handles btnSerial.Click

        ' A rejected entry sets the shared flag to False.
        g_blnUser = ABCXYZ(Me.txtSerial1.Text, Me.txtSerial2.Text)
        If g_blnUser Then
            g_strKey1 = Me.txtSerial1.Text
            g_strKey2 = Me.txtSerial2.Text
            g_strTitle = c_strMainFormName & " Pro"
            Call WriteKeys()
            Me.lblSerial1.Visible = False
            Me.lblSerial2.Visible = False
            Me.txtSerial1.Visible = False
            Me.txtSerial2.Visible = False
            ' After success the form takes a fixed height rather than subtracting Panel1 as on
            ' load.
            Me.Height = 260
            MsgBox("シリアルナンバーを認証しました。",
                   MsgBoxStyle.Information, "画像サイズ一括変換")

        Else
            MsgBox("入力したシリアルナンバーに誤りがあります。",
            MsgBoxStyle.Critical, "画像サイズ一括変換")
        End If
    End Sub

End Class
