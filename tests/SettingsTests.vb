''' <summary>Connection settings and queries against the stand-in ORCA database.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub On_a_first_start_the_settings_dialog_asks_and_what_is_typed_is_used_at_once_and_kept()
        Dim objCaptions As List(Of String) = Nothing
        IO.File.Delete(Get_AppPath2() & "\" & ORCA_SETTING_FILE)
        TestUI.With_Main(Sub(frm, objDialogs)
                             ' The captions list is taken inside the UI thread's body so it can be
                             ' checked after Run returns and the Dialogs object is disposed.
                             objCaptions = objDialogs.Captions
                             Assert.Equal(3, frm.cmbKa.Items.Count)
                             Assert.Contains("I10-本態性（原発性＜一次性＞）高血圧（症）", frm.cmbICD10.Items.Cast(Of String))
                             Assert.Equal(13, TestUI.Search(frm).Count)
                         End Sub,
                         Sub(f)
                             If TypeOf f Is frmORCASetting2_2 Then
                                 Dim dlg As frmORCASetting2_2 = DirectCast(f, frmORCASetting2_2)
                                 dlg.txtIPAddress.Text = "127.0.0.1"
                                 dlg.txtDBName.Text = "orca"
                                 dlg.txtUser.Text = "orca"
                                 dlg.txtPassword.Text = "orca"
                                 dlg.cmdSave.PerformClick()
                             Else
                                 Dialogs.Answer_Default(f)
                             End If
                         End Sub, False)
        ' The captions are in the order the timer first saw each modal dialog, so the settings
        ' dialog must open after 初回起動 and before 試用制限.
        Assert.Equal({"簡易パス", "初回起動", "ORCA接続設定", "試用制限"}, objCaptions)

        ' Clearing the globals forces Get_Sys_ORCA2 to read everything back from the saved file;
        ' the port was never typed, yet 5432 is expected.
        strORCAIPAddress = "" : strORCADBName = "" : strORCAUser = "" : strORCAPassword = "" : strORCAPort = ""
        Get_Sys_ORCA2()
        ' The builder parses the program's connection string so each part can be compared on its
        ' own.
        Dim objBuilder As New Npgsql.NpgsqlConnectionStringBuilder(Create_Connection_Npgsql2())
        Assert.Equal({"127.0.0.1", "5432", "orca", "orca", "orca"}, {objBuilder.Host, objBuilder.Port.ToString(), objBuilder.Database, objBuilder.Username, objBuilder.Password})
    End Sub

    <Fact>
    Public Sub Cancel_in_the_settings_dialog_keeps_the_saved_settings()
        TestUI.Use_StandIn_Settings()
        TestUI.Run(Sub()
                       Using frm As New frmORCASetting2_2
                           frm.Show()
                           Assert.Equal("orca", frm.txtDBName.Text)
                           frm.txtIPAddress.Text = "other-host"
                           ' The host is changed and then cancelled; the global is checked before
                           ' and after rereading the saved file.
                           frm.cmdCancel.PerformClick()
                       End Using
                   End Sub)
        Assert.Equal("127.0.0.1", strORCAIPAddress)
        Get_Sys_ORCA2()
        Assert.Equal("127.0.0.1", strORCAIPAddress)
    End Sub

    <Fact>
    Public Sub Execute_QueryNpgSQL_reads_rows_and_a_second_query_replaces_the_open_reader()
        TestUI.Open_StandIn()
        Try
            Execute_QueryNpgSQL("SELECT ptnum FROM tbl_ptnum ORDER BY ptnum", 1)
            Assert.True(NpgsqlDataRdr.Read())
            Assert.Equal("00001", NpgsqlDataRdr("ptnum"))

            ' The first reader is still open: one connection holds one reader.
            Execute_QueryNpgSQL("SELECT count(*) AS n FROM tbl_ptinf", 1)
            Assert.True(NpgsqlDataRdr.Read())
            ' PostgreSQL's count(*) is bigint, which Npgsql returns as Long, hence 5L.
            Assert.Equal(5L, NpgsqlDataRdr("n"))
        Finally
            ' The connection is a shared global, and tests run one at a time, so it is closed even
            ' when an assertion fails.
            NpgsqlConn.Close()
        End Try
    End Sub

End Class
