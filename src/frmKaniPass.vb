''' <summary>
''' 簡易パス：試用期間の残り日数とパスの登録
''' </summary>
''' <remarks>intUserComplet に -1:終了 0:試用 1:正規ユーザ を返す</remarks>
Public Class frmKaniPass

    ' 初回起動日（yyyyMMdd）の保存先：利用者のアプリケーションデータ
    Friend Shared ReadOnly strFirstDayFile As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "ORCA_Byomei_Search", "kanipass.dat")

    Private Sub frmKaniPass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim intDays As Integer

        ' 終了以外で閉じても終了
        intUserComplet = -1

        ' Any result of zero or below shows the ended message, including the negative values
        ' returned once the period has passed.
        intDays = Get_TrialDays()
        If intDays > 0 Then
            lblDays.Text = "試用期間（" & intFreeDay & "日間）の残りは " & intDays & " 日です。"
        Else
            lblDays.Text = "試用期間（" & intFreeDay & "日間）は終了しました。"
        End If
        ' cmdTrial can be pressed only while days remain, so a result of 0 can only be reached
        ' from this form during the trial.
        cmdTrial.Enabled = (intDays > 0)
    End Sub

    ''' <summary>
    ''' 試用期間の残り日数（初回起動日から数える）
    ''' </summary>
    Private Function Get_TrialDays() As Integer
        Dim dteFirst As Date

        ' The first call stores today's date, so the trial is counted from the first time this
        ' dialog loads; every later call only reads the file.
        If Not System.IO.File.Exists(strFirstDayFile) Then
            ' WriteAllText does not create folders, so the folder is created first;
            ' CreateDirectory does nothing when it already exists.
            System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(strFirstDayFile))
            System.IO.File.WriteAllText(strFirstDayFile, Date.Today.ToString("yyyyMMdd"))
        End If

        ' 読めない日付や、初回起動日より前の今日は試用終了
        If Not Date.TryParseExact(System.IO.File.ReadAllText(strFirstDayFile).Trim, "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, dteFirst) OrElse Date.Today < dteFirst Then
            Return 0
        End If

        ' With intFreeDay = 30 and a first day ten days ago, this returns 20. On the thirtieth day
        ' it returns 0, and after that it returns negative numbers.
        Return intFreeDay - (Date.Today - dteFirst).Days
    End Function

    ''' <summary>
    ''' 試用を続ける（残り日数がある時だけ押せる）
    ''' </summary>
    Private Sub cmdTrial_Click(sender As Object, e As EventArgs) Handles cmdTrial.Click
        intUserComplet = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' パス登録：パスの確認サービスに問い合わせる
    ''' </summary>
    Private Sub cmdPass_Click(sender As Object, e As EventArgs) Handles cmdPass.Click
        ' The trimmed pass is sent with the product IDs and pass method from modCommon. Only a
        ' True answer marks the user as registered and closes the form; otherwise the form stays
        ' open for another try.
        If KaniPass.KaniPassServer.Check_Pass(txtPass.Text.Trim, strProductID1, strProductID2, intPassHoushiki) Then
            intUserComplet = 1
            Me.Close()
        Else
            MessageBox.Show("パスが正しくありません。", "パス登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub lnkMember_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkMember.LinkClicked
        Try
            ' Any exception raised while opening the page is turned into a message that names the
            ' address, so the form stays usable.
            System.Diagnostics.Process.Start(strMemberHP)
        Catch ex As Exception
            MessageBox.Show("パスの購入ページ(" & strMemberHP & ")を開けませんでした。", "パスの購入", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        ' This gives the same result as closing the window any other way, which stops the program.
        intUserComplet = -1
        Me.Close()
    End Sub

End Class
