''' <summary>The trial and pass dialog decides intUserComplet.</summary>
Public Class TrialTests

    ''' <summary>
    ''' intFreeDay is fixed at 20 before the dialog opens, so every test counts days against 20; the
    ''' test's answer handles only frmKaniPass, any dialog it raises is answered by default, and
    ''' every caption seen is returned.
    ''' </summary>
    Private Shared Function Show_Pass(answer As Action(Of frmKaniPass)) As List(Of String)
        Dim objCaptions As New List(Of String)
        intFreeDay = 20
        TestUI.Run(Sub()
                       Using objDialogs As New Dialogs, frm As New frmKaniPass
                           objDialogs.Answer = Sub(f)
                                                   If f Is frm Then answer(frm) Else Dialogs.Answer_Default(f)
                                               End Sub
                           ' ShowDialog blocks until an answer closes the form, while the Dialogs
                           ' timer keeps ticking in its message loop.
                           frm.ShowDialog()
                           objCaptions = objDialogs.Captions
                       End Using
                   End Sub)
        Return objCaptions
    End Function

    <Fact>
    Public Sub Days_left_are_counted_from_the_stored_first_start_and_Continue_is_the_trial()
        Dim strDays As String = ""
        ' The first start is five days back, so 20 − 5 = 15 days should be left on the label.
        TestUI.With_FirstDay(Date.Today.AddDays(-5), Sub() Show_Pass(Sub(f)
                                                                         strDays = f.lblDays.Text
                                                                         f.cmdTrial.PerformClick()
                                                                     End Sub))
        Assert.Contains(" 15 日", strDays)
        Assert.Equal(0, intUserComplet)
    End Sub

    <Fact>
    Public Sub Continue_is_refused_once_the_days_are_over_and_closing_ends_the_program()
        Dim blnStillOpen As Boolean
        ' Twenty days back leaves 20 − 20 = 0 days, so the trial click must leave the form open,
        ' and the test closes it itself.
        TestUI.With_FirstDay(Date.Today.AddDays(-20), Sub() Show_Pass(Sub(f)
                                                                          f.cmdTrial.PerformClick()
                                                                          blnStillOpen = f.Visible
                                                                          f.Close()
                                                                      End Sub))
        Assert.True(blnStillOpen)
        Assert.Equal(-1, intUserComplet)
    End Sub

    <Fact>
    Public Sub A_pass_is_refused_and_the_dialog_stays_in_the_trial()
        Dim blnStillOpen As Boolean
        Dim objCaptions As New List(Of String)
        ' With the first start set to today the trial is not over, so only the pass decides; the
        ' refusal dialog is captured and closed by default.
        TestUI.With_FirstDay(Date.Today, Sub() objCaptions = Show_Pass(Sub(f)
                                                             f.txtPass.Text = "1234-5678-9012"
                                                             f.cmdPass.PerformClick()
                                                             blnStillOpen = f.Visible
                                                             f.Close()
                                                         End Sub))
        Assert.Contains("パス登録", objCaptions)
        Assert.True(blnStillOpen)
        Assert.Equal(-1, intUserComplet)
    End Sub

End Class
