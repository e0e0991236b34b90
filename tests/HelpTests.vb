''' <summary>Help: the About dialog and the update check.</summary>
Public Class HelpTests

    <Fact>
    Public Sub The_About_dialog_shows_the_assembly_title_and_version()
        Dim strVersion As String = ""
        Dim strTitle As String = ""
        TestUI.With_Main(Sub(frm, objDialogs)
                             ' The handler reads both labels and then closes the dialog with its
                             ' OK button, so the menu click can return.
                             objDialogs.Answer = Sub(f)
                                                     Dim dlg As frmAbout = DirectCast(f, frmAbout)
                                                     strTitle = dlg.lblTitle.Text
                                                     strVersion = dlg.lblVersion.Text
                                                     dlg.cmdOK.PerformClick()
                                                 End Sub
                             frm.mnuHelpAbout.PerformClick()
                         End Sub)
        ' This is the assembly's Title attribute, which is also used in the window caption.
        Assert.Equal("ORCA 病名検索", strTitle)
        ' Contains is used because the label puts "バージョン " before the version number.
        Assert.Contains(GetType(frmAbout).Assembly.GetName().Version.ToString(), strVersion)
    End Sub

    <Fact>
    Public Sub The_update_check_says_so_when_the_page_cannot_be_opened()
        Dim objCaptions As List(Of String) = Nothing
        TestUI.With_Main(Sub(frm, objDialogs)
                             ' The menu click and the direct call each fail to open the page and
                             ' each show a message with this caption, which is why the count below
                             ' is 2.
                             frm.mnuHelpVerUp.PerformClick()
                             Assert.NotEqual(0, Auto_Update())
                             objCaptions = objDialogs.Captions
                         End Sub)
        Assert.Equal(2, objCaptions.Where(Function(s) s = "バージョンアップ確認").Count())
        ' The address is not empty, so the failure comes from opening the page and not from a
        ' missing URL.
        Assert.StartsWith("http", strUpdateURL)
    End Sub

    <Fact>
    Public Sub End_and_File_End_close_the_main_window()
        TestUI.With_Main(Sub(frm, objDialogs)
                             frm.cmdEnd.PerformClick()
                             ' A disposed form shows that Close ran on the main window.
                             Assert.True(frm.IsDisposed)
                         End Sub)
        TestUI.With_Main(Sub(frm, objDialogs)
                             frm.mnuFileEnd.PerformClick()
                             Assert.True(frm.IsDisposed)
                         End Sub)
    End Sub

End Class
