Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ORCA_Byomei_Search.frmMain
        End Sub

    End Class

End Namespace
