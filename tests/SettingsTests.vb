''' <summary>Build issue: connection settings and queries against the stand-in ORCA database.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub Settings_dialog_saves_what_Get_Sys_ORCA2_and_the_connection_string_read_back()
        TestUI.Run(Sub()
                       Using frm As New frmORCASetting2_2
                           frm.Show()
                           frm.txtIPAddress.Text = "127.0.0.1"
                           frm.txtPort.Text = "5432"
                           frm.txtDBName.Text = "orca"
                           frm.txtUser.Text = "orca"
                           frm.txtPassword.Text = "orca"
                           frm.cmdSave.PerformClick()
                       End Using
                   End Sub)
        strORCAIPAddress = "" : strORCADBName = "" : strORCAUser = "" : strORCAPassword = "" : strORCAPort = ""

        Get_Sys_ORCA2()

        Assert.Equal("127.0.0.1", strORCAIPAddress)
        Dim objBuilder As New Npgsql.NpgsqlConnectionStringBuilder(Create_Connection_Npgsql2())
        Assert.Equal("127.0.0.1", objBuilder.Host)
        Assert.Equal(5432, objBuilder.Port)
        Assert.Equal("orca", objBuilder.Database)
        Assert.Equal("orca", objBuilder.Username)
        Assert.Equal("orca", objBuilder.Password)
    End Sub

    <Fact>
    Public Sub No_settings_file_leaves_the_server_empty_so_the_first_start_asks()
        Dim strFile As String = Get_AppPath2() & "\" & ORCA_SETTING_FILE
        IO.File.Delete(strFile)
        Try
            strORCAIPAddress = "old"
            Assert.NotEqual(0, Get_Sys_ORCA2())
            Assert.Equal("", strORCAIPAddress)
        Finally
            TestUI.Use_StandIn_Settings()
        End Try
    End Sub

    <Fact>
    Public Sub Execute_QueryNpgSQL_reads_rows_and_a_second_query_replaces_the_open_reader()
        TestUI.Open_StandIn()
        Try
            Execute_QueryNpgSQL("SELECT ptnum FROM tbl_ptnum ORDER BY ptnum", 1)
            Assert.True(NpgsqlDataRdr.Read())
            Assert.Equal("00001", NpgsqlDataRdr("ptnum"))

            ' The first reader is still open: one connection holds one reader.
            Execute_QueryNpgSQL("SELECT count(*) AS n FROM tbl_ptinf WHERE sex = '2'", 1)
            Assert.True(NpgsqlDataRdr.Read())
            Assert.Equal(1L, NpgsqlDataRdr("n"))
        Finally
            NpgsqlConn.Close()
        End Try
    End Sub

End Class
