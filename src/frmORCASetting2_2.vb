''' <summary>
''' Edits the ORCA connection settings kept in modORCA's shared fields. Load copies the fields into
''' the text boxes. Save trims every value except the password, writes them back into the fields and
''' saves them with Put_Sys_ORCA2. Cancel closes without changing anything. If the write throws, its
''' message is shown and the dialog stays open.
''' </summary>
Public Class frmORCASetting2_2

    Private Sub frmORCASetting2_2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtIPAddress.Text = strORCAIPAddress
        txtPort.Text = strORCAPort
        txtDBName.Text = strORCADBName
        txtUser.Text = strORCAUser
        txtPassword.Text = strORCAPassword
    End Sub

    ''' <summary>
    ''' 保存：設定ファイルと共有の値に書き込む
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        strORCAIPAddress = txtIPAddress.Text.Trim
        strORCAPort = txtPort.Text.Trim
        strORCADBName = txtDBName.Text.Trim
        strORCAUser = txtUser.Text.Trim
        strORCAPassword = txtPassword.Text

        Try
            Put_Sys_ORCA2()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "保存エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
