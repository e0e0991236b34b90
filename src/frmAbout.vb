''' <summary>
''' バージョン情報：アセンブリのタイトル・バージョン・著作権
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim objInfo As New ApplicationServices.AssemblyInfo(GetType(frmAbout).Assembly)

        ' The icon is borrowed from the main window through its default instance.
        Me.Icon = frmMain.Icon
        Me.Text = objInfo.Title & " のバージョン情報"
        lblTitle.Text = objInfo.Title
        lblVersion.Text = "バージョン " & objInfo.Version.ToString
        lblCopyright.Text = objInfo.Copyright
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
