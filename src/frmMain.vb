Option Explicit On

''' <summary>
''' Patient disease-name search screen. The load handler opens the Npgsql connection and prepares
''' the grid and pick lists. cmdSearch_Click turns the filter controls into one SELECT, and Set_Data
''' fills dgvData from the reader. The CSV and print buttons then work from the rows already in the
''' grid. The five name-picker buttons share intNowByomeiNumber and objMotoByomei with Show_Byomei
''' to say which name text box the picker serves.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' 一覧グリッドが書き込み可能かのチェック
    ''' </summary>
    ''' <remarks></remarks>
    Dim intWFlag As Integer = 0 ' 一覧グリッドが書き込み可能かのチェック

    ''' <summary>
    ''' 検索条件で、新しい病名などを求めた
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub cmdByomei1_Click(sender As System.Object, e As System.EventArgs) Handles cmdByomei1.Click
        ' The number picks which of the five name text boxes Show_Byomei hands to the picker
        ' dialog; buttons 2 to 5 do the same with their own number.
        intNowByomeiNumber = 1
        Show_Byomei()

    End Sub
    Private Sub cmdByomei2_Click(sender As System.Object, e As System.EventArgs) Handles cmdByomei2.Click
        intNowByomeiNumber = 2
        Show_Byomei()

    End Sub
    Private Sub cmdByomei3_Click(sender As System.Object, e As System.EventArgs) Handles cmdByomei3.Click
        intNowByomeiNumber = 3
        Show_Byomei()

    End Sub
    Private Sub cmdByomei4_Click(sender As System.Object, e As System.EventArgs) Handles cmdByomei4.Click
        intNowByomeiNumber = 4
        Show_Byomei()

    End Sub
    Private Sub cmdByomei5_Click(sender As System.Object, e As System.EventArgs) Handles cmdByomei5.Click
        intNowByomeiNumber = 5
        Show_Byomei()

    End Sub

    ''' <summary>
    ''' 終了を押した
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub cmdEnd_Click(sender As System.Object, e As System.EventArgs) Handles cmdEnd.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' CSV出力を押した
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub cmdOut_Click(sender As System.Object, e As System.EventArgs) Handles cmdOut.Click

        Dim intRtn As Integer
        Dim strFileName As String
        Dim dteDate As Date

        ' The CSV is written from the grid, not from the database, so nothing can be written until
        ' a search has filled at least one row.
        If dgvData.Rows.Count = 0 Then
            MessageBox.Show("検索実行後にCSV出力を実行して下さい。", "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        dteDate = DateTime.Now
        ' The suggested name carries a yyyyMMdd-HHmmss time stamp, so exports made at different
        ' seconds get different names; the folder offered comes from Get_AppPath2.
        strFileName = Get_FileName("病名検索-" & dteDate.ToString("yyyyMMdd-HHmmss") & ".csv", Get_AppPath2, "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*", "保存するファイル名の指定")

        ' An existing file is deleted only after the user confirms; declining leaves it untouched
        ' and ends without writing anything.
        If System.IO.File.Exists(strFileName) Then
            If MessageBox.Show("同一名のファイルがあります。削除後に実施しますか？", "削除確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                System.IO.File.Delete(strFileName)
            Else
                Exit Sub
            End If
        End If

        Cursor.Current = Cursors.WaitCursor
        ' DGV2CSV returns 0 on success; any other value is reported as a failure below.
        intRtn = DGV2CSV(dgvData, strFileName)

        If intRtn = 0 Then
            MessageBox.Show(strFileName & "で出力しました。", "CSVファイル出力", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("CSVファイルに失敗しました。", "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' 印刷を押した
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub cmdPrint_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrint.Click

        ' Like CSV output, printing works only from the rows already shown in the grid.
        If dgvData.Rows.Count = 0 Then
            MessageBox.Show("検索を行って実行して下さい。", "病名検索発行不可", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The filled grid is handed to DGV2EXCEL together with the 病名検索.xls file in the
        ' application folder.
        DGV2EXCEL(XlsReportCtrl1, dgvData, Get_AppPath2() & "\病名検索.xls", "病名検索", 50)

    End Sub

    ''' <summary>
    ''' 検索が選択された時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdSearch_Click(sender As System.Object, e As System.EventArgs) Handles cmdSearch.Click

        Dim strSQLPatient As String
        Dim strSQLJoinInf As String
        Dim strWKWhere As String
        Dim strWKOrder As String
        Dim strWKByomei1 As String
        Dim strWKByomei2 As String
        Dim strWKByomei3 As String
        Dim strWKByomei4 As String
        Dim strWKByomei5 As String
        Dim strWKJoubun As String

        ' 基本部分
        strSQLPatient = "SELECT tbl_ptnum.ptnum, tbl_ptinf.kananame, tbl_ptinf.name, tbl_ptinf.sex, tbl_ptinf.birthday, " & _
                        "tbl_ptinf.home_tel1, tbl_ptinf.home_post, tbl_ptinf.home_adrs, tbl_ptinf.home_banti," & _
                        "tbl_ptbyomei.nyugaikbn,tbl_ptbyomei.sryka,tbl_ptbyomei.syubyoflg,tbl_ptbyomei.byomei,tbl_ptbyomei.sryymd,tbl_ptbyomei.tenkikbn," & _
                        "tbl_ptbyomei.tenkiymd,tbl_ptbyomei.utagaiflg,tbl_ptbyomei.rezemm,tbl_byomei.icd10_1_2"
        ' Inner joins keep only patients that have both a patient number and disease records. The
        ' master table is a LEFT JOIN, so a record whose khnbyomeicd has no master row still
        ' appears, with an empty ICD10 column.
        strSQLJoinInf = " FROM ((tbl_ptinf INNER JOIN tbl_ptnum ON tbl_ptinf.ptid = tbl_ptnum.ptid) INNER JOIN tbl_ptbyomei ON tbl_ptinf.ptid = tbl_ptbyomei.ptid) " & _
                        "LEFT JOIN tbl_byomei ON tbl_ptbyomei.khnbyomeicd = tbl_byomei.byomeicd"
        strWKWhere = ""
        strWKOrder = ""
        strWKJoubun = ""
        ' 病名の文字列
        strWKByomei1 = ""
        strWKByomei2 = ""
        strWKByomei3 = ""
        strWKByomei4 = ""
        strWKByomei5 = ""

        ' 削除フラグは必須
        strWKWhere = " WHERE dltflg<>'1'"

        ' ICD10が指定されていれば
        If cmbICD10.Text.Length > 0 Then
            ' ICD10 items have the form code-name from icd.dat, and only their first three
            ' characters are compared with the first three of icd10_1_2, so a selection matches a
            ' whole three-character category. The text must have at least three characters or
            ' Substring throws. Dates are compared as yyyyMMdd text, which sorts in date order as
            ' long as sryymd uses the same eight-digit form.
            strWKWhere = strWKWhere & " AND substr(ICD10_1_2,1,3)='" & Escape_SQL(cmbICD10.Text.Substring(0, 3)) & "' AND tbl_ptbyomei.sryymd>='" & txtICDSDay.Value.ToString("yyyyMMdd") & "' AND tbl_ptbyomei.sryymd<='" & txtICDEDay.Value.ToString("yyyyMMdd") & "'"
        End If

        ' 難病が指定されていれば
        If cmbNanbyo.Text.Length > 0 Then
            ' Any non-empty selection adds the same nanbyocd=9 test; the text of the chosen item
            ' is not used.
            strWKJoubun = " tbl_byomei.nanbyocd=9"
            strWKWhere = strWKWhere & " AND " & strWKJoubun
        End If

        ' 外入区分
        strWKJoubun = ""
        ' A blank nyugaikbn marks a record that belongs to both settings, so it is kept for either
        ' choice; Set_Data shows it as 両方.
        If cmbGainyu.Text.Length > 0 Then
            If cmbGainyu.Text = "外来" Then
                strWKJoubun = " (tbl_ptbyomei.nyugaikbn='2' or tbl_ptbyomei.nyugaikbn=' ')"
            ElseIf cmbGainyu.Text = "入院" Then
                strWKJoubun = " (tbl_ptbyomei.nyugaikbn='1' or tbl_ptbyomei.nyugaikbn=' ')"
            End If
            strWKWhere = strWKWhere & " AND " & strWKJoubun
        End If

        ' 診療科
        strWKJoubun = ""
        If cmbKa.Text.Length > 0 Then
            ' Items are code-name strings built by Set_Ka_Data, and the first two characters are
            ' taken back as the sryka code; for example, an item 01-内科 gives sryka='01'.
            strWKJoubun = " sryka='" & Escape_SQL(cmbKa.Text.Substring(0, 2)) & "'"
            strWKWhere = strWKWhere & " AND " & strWKJoubun
        End If

        ' 転帰なしについて
        strWKJoubun = ""
        ' Flag values follow Set_Data's labels: 1 suspected, 2 acute, 3 acute and suspected. Acute
        ' selects 2 or 3 and suspected selects 1 or 3, while both checked ORs the two tests so any
        ' of 1, 2 or 3 qualifies. In every case only records whose trimmed tenkiymd is empty are
        ' kept, and with neither box checked no condition is added.
        If (chkKyusei.Checked = True And chkUtagai.Checked = True) Then
            strWKJoubun = " (((tbl_ptbyomei.utagaiflg='2' or tbl_ptbyomei.utagaiflg='3') AND trim(tenkiymd)='') or ((tbl_ptbyomei.utagaiflg='1' or tbl_ptbyomei.utagaiflg='3') AND trim(tenkiymd)=''))"
        ElseIf (chkKyusei.Checked = True And chkUtagai.Checked = False) Then
            strWKJoubun = " ((tbl_ptbyomei.utagaiflg='2' or tbl_ptbyomei.utagaiflg='3') AND trim(tenkiymd)='')"
        ElseIf (chkKyusei.Checked = False And chkUtagai.Checked = True) Then
            strWKJoubun = " ((tbl_ptbyomei.utagaiflg='1' or tbl_ptbyomei.utagaiflg='3') AND trim(tenkiymd)='')"
        End If
        If strWKJoubun.Length > 0 Then
            strWKWhere = strWKWhere & " AND " & strWKJoubun
        End If

        ' 主病名
        If cmbSyubyo.Text.Length > 0 Then
            strWKJoubun = ""
            ' 主病名のみ keeps records whose syubyoflg is '1', and 主病名以外 keeps those holding a single
            ' blank.
            If cmbSyubyo.Text = "主病名のみ" Then
                strWKJoubun = " tbl_ptbyomei.syubyoflg='1'"
            ElseIf cmbSyubyo.Text = "主病名以外" Then
                strWKJoubun = " tbl_ptbyomei.syubyoflg=' '"
            End If
            strWKWhere = strWKWhere & " AND " & strWKJoubun

        End If

        ' 病名作成
        ' 一つ目
        If txtByomei1.Text.Length > 0 Then
            ' Each name condition starts with the column and then takes the comparison chosen in
            ' its combo: 先頭一致 gives LIKE 'x%', 完全一致 gives equality, 最後一致 gives LIKE '%x' and 部分一致
            ' gives LIKE '%x%'. Escape_SQL leaves % and _ alone, so any the user types still act
            ' as LIKE wildcards.
            strWKByomei1 = " tbl_ptbyomei.byomei"
            If cmbByomei1.Text = "先頭一致" Then
                strWKByomei1 = strWKByomei1 & " Like '" & Escape_SQL(txtByomei1.Text) & "%'"
            ElseIf cmbByomei1.Text = "完全一致" Then
                strWKByomei1 = strWKByomei1 & " ='" & Escape_SQL(txtByomei1.Text) & "'"
            ElseIf cmbByomei1.Text = "最後一致" Then
                strWKByomei1 = strWKByomei1 & " Like '%" & Escape_SQL(txtByomei1.Text) & "'"
            ElseIf cmbByomei1.Text = "部分一致" Then
                strWKByomei1 = strWKByomei1 & " Like '%" & Escape_SQL(txtByomei1.Text) & "%'"
            End If

            ' 開始日　開始日が指定されていれば
            If chkDay.Checked = True Then
                ' With chkDay on, each name is paired with its own date pair and wrapped in
                ' parentheses, so when names are joined with OR each range stays tied to its own
                ' name.
                strWKByomei1 = "(" & strWKByomei1 & " AND (tbl_ptbyomei.sryymd>='" & txtSDay1.Value.ToString("yyyyMMdd") & "' AND tbl_ptbyomei.sryymd<='" & txtEDay1.Value.ToString("yyyyMMdd") & "'))"
            End If
        End If

        ' 二つ目
        If txtByomei2.Text.Length > 0 Then
            ' Built the same way as the first name, but from the second text box, combo and date
            ' pair.
            strWKByomei2 = " tbl_ptbyomei.byomei"
            If cmbByomei2.Text = "先頭一致" Then
                strWKByomei2 = strWKByomei2 & " Like '" & Escape_SQL(txtByomei2.Text) & "%'"
            ElseIf cmbByomei2.Text = "完全一致" Then
                strWKByomei2 = strWKByomei2 & " ='" & Escape_SQL(txtByomei2.Text) & "'"
            ElseIf cmbByomei2.Text = "最後一致" Then
                strWKByomei2 = strWKByomei2 & " Like '%" & Escape_SQL(txtByomei2.Text) & "'"
            ElseIf cmbByomei2.Text = "部分一致" Then
                strWKByomei2 = strWKByomei2 & " Like '%" & Escape_SQL(txtByomei2.Text) & "%'"
            End If

            ' 開始日　開始日が指定されていれば
            If chkDay.Checked = True Then
                strWKByomei2 = "(" & strWKByomei2 & " AND (tbl_ptbyomei.sryymd>='" & txtSDay2.Value.ToString("yyyyMMdd") & "' AND tbl_ptbyomei.sryymd<='" & txtEDay2.Value.ToString("yyyyMMdd") & "'))"
            End If
        End If

        ' 三つ目
        If txtByomei3.Text.Length > 0 Then
            ' Same construction for the third name, text box and date pair.
            strWKByomei3 = " tbl_ptbyomei.byomei"
            If cmbByomei3.Text = "先頭一致" Then
                strWKByomei3 = strWKByomei3 & " Like '" & Escape_SQL(txtByomei3.Text) & "%'"
            ElseIf cmbByomei3.Text = "完全一致" Then
                strWKByomei3 = strWKByomei3 & " ='" & Escape_SQL(txtByomei3.Text) & "'"
            ElseIf cmbByomei3.Text = "最後一致" Then
                strWKByomei3 = strWKByomei3 & " Like '%" & Escape_SQL(txtByomei3.Text) & "'"
            ElseIf cmbByomei3.Text = "部分一致" Then
                strWKByomei3 = strWKByomei3 & " Like '%" & Escape_SQL(txtByomei3.Text) & "%'"
            End If

            ' 開始日　開始日が指定されていれば
            If chkDay.Checked = True Then
                strWKByomei3 = "(" & strWKByomei3 & " AND (tbl_ptbyomei.sryymd>='" & txtSDay3.Value.ToString("yyyyMMdd") & "' AND tbl_ptbyomei.sryymd<='" & txtEDay3.Value.ToString("yyyyMMdd") & "'))"
            End If
        End If

        ' 四つ目
        If txtByomei4.Text.Length > 0 Then
            ' Same construction for the fourth name, text box and date pair.
            strWKByomei4 = " tbl_ptbyomei.byomei"
            If cmbByomei4.Text = "先頭一致" Then
                strWKByomei4 = strWKByomei4 & " Like '" & Escape_SQL(txtByomei4.Text) & "%'"
            ElseIf cmbByomei4.Text = "完全一致" Then
                strWKByomei4 = strWKByomei4 & " ='" & Escape_SQL(txtByomei4.Text) & "'"
            ElseIf cmbByomei4.Text = "最後一致" Then
                strWKByomei4 = strWKByomei4 & " Like '%" & Escape_SQL(txtByomei4.Text) & "'"
            ElseIf cmbByomei4.Text = "部分一致" Then
                strWKByomei4 = strWKByomei4 & " Like '%" & Escape_SQL(txtByomei4.Text) & "%'"
            End If

            ' 開始日　開始日が指定されていれば
            If chkDay.Checked = True Then
                strWKByomei4 = "(" & strWKByomei4 & " AND (tbl_ptbyomei.sryymd>='" & txtSDay4.Value.ToString("yyyyMMdd") & "' AND tbl_ptbyomei.sryymd<='" & txtEDay4.Value.ToString("yyyyMMdd") & "'))"
            End If
        End If

        ' 五つ目
        If txtByomei5.Text.Length > 0 Then
            ' Same construction for the fifth name, text box and date pair.
            strWKByomei5 = " tbl_ptbyomei.byomei"
            If cmbByomei5.Text = "先頭一致" Then
                strWKByomei5 = strWKByomei5 & " Like '" & Escape_SQL(txtByomei5.Text) & "%'"
            ElseIf cmbByomei5.Text = "完全一致" Then
                strWKByomei5 = strWKByomei5 & " ='" & Escape_SQL(txtByomei5.Text) & "'"
            ElseIf cmbByomei5.Text = "最後一致" Then
                strWKByomei5 = strWKByomei5 & " Like '%" & Escape_SQL(txtByomei5.Text) & "'"
            ElseIf cmbByomei5.Text = "部分一致" Then
                strWKByomei5 = strWKByomei5 & " Like '%" & Escape_SQL(txtByomei5.Text) & "%'"
            End If

            ' 開始日　開始日が指定されていれば
            If chkDay.Checked = True Then
                strWKByomei5 = "(" & strWKByomei5 & " AND (tbl_ptbyomei.sryymd>='" & txtSDay5.Value.ToString("yyyyMMdd") & "' AND tbl_ptbyomei.sryymd<='" & txtEDay5.Value.ToString("yyyyMMdd") & "'))"
            End If
        End If
        strWKJoubun = ""
        ' 病名条件の結合
        ' 病名文字列１～５があれば
        If strWKByomei1.Length > 0 Or _
           strWKByomei2.Length > 0 Or _
           strWKByomei3.Length > 0 Or _
           strWKByomei4.Length > 0 Or _
           strWKByomei5.Length > 0 Then

            If optAND.Checked = True Then

                ' Empty name strings are dropped before joining, so names 1 and 3 alone give ( A
                ' AND C ) with no dangling operator; optOR joins the same filtered list with OR.
                strWKJoubun = " (" & String.Join(" AND ", Array.FindAll({strWKByomei1, strWKByomei2, strWKByomei3, strWKByomei4, strWKByomei5}, Function(s) s.Length > 0)) & ")"

            ElseIf optOR.Checked = True Then

                strWKJoubun = " (" & String.Join(" OR ", Array.FindAll({strWKByomei1, strWKByomei2, strWKByomei3, strWKByomei4, strWKByomei5}, Function(s) s.Length > 0)) & ")"

            End If

            ' The whole name group is added as one parenthesized term, so an OR between names
            ' cannot leak into the other AND conditions.
            strWKWhere = strWKWhere & " AND " & strWKJoubun

        End If

        ' 性別は男のみ
        If intUserComplet = 0 Then
            ' In trial mode (intUserComplet 0, decided at load) every search is limited to
            ' SEX='1', and the notice appears on each search.
            MessageBox.Show("試用中は、男性のみが対象となります。", "試用制限", MessageBoxButtons.OK, MessageBoxIcon.Information)
            strWKWhere = strWKWhere & " AND SEX='1'"
        End If

        ' 並び替え文字列
        strWKOrder = ""
        If optSort1.Checked = True Then
            strWKOrder = " ORDER BY kananame"
        ElseIf optSort2.Checked = True Then
            strWKOrder = " ORDER BY ptnum"
        ElseIf optSort3.Checked = True Then
            ' This sorts by the last two characters of ptnum, then by the full number. For ptnum
            ' 00123, LENGTH is 5 and the start is 5-2+1=4, which gives 23. The third argument is a
            ' length that only needs to reach the end of the string.
            strWKOrder = " ORDER BY SUBSTR(ptnum,LENGTH(ptnum)-2+1,LENGTH(ptnum)),ptnum"
        End If

        ' SQL文発行
        Set_Data(strSQLPatient & strSQLJoinInf & strWKWhere & strWKOrder)

    End Sub

    Private Sub dgvData_SelectionChanged(sender As Object, e As System.EventArgs) Handles dgvData.SelectionChanged
        '一覧グリッドのカーソルが移動した
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' データベース指定関連
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' 簡易パス
        Dim frmKaniPass As frmKaniPass

        Dim strCommandLine As String
        Try
            ' 初期デフォルト解説
            txtSDay1.Value = Date.Today
            txtSDay2.Value = Date.Today
            txtSDay3.Value = Date.Today
            txtSDay4.Value = Date.Today
            txtSDay5.Value = Date.Today
            txtEDay1.Value = Date.Today
            txtEDay2.Value = Date.Today
            txtEDay3.Value = Date.Today
            txtEDay4.Value = Date.Today
            txtEDay5.Value = Date.Today
            txtICDSDay.Value = Date.Today
            txtICDEDay.Value = Date.Today
            Get_Sys_ORCA2()

            ' The manual menu item is enabled only when manual.pdf exists in the application
            ' folder; mnuHelpManual_Click opens that file.
            mnuHelpManual.Enabled = System.IO.File.Exists(Get_AppPath2() & "\manual.pdf")

            ' 4)簡易パスが必要ならば設定
            intFreeDay = 20
            ' These shared values are set before frmKaniPass is shown, and intUserComplet is
            ' tested only after the dialog closes.
            strProductID1 = "YOUR_PRODUCT_ID1"
            strProductID2 = "YOUR_PRODUCT_ID2"
            intPassHoushiki = 1
            strMemberHP = "http://www.vendor.example/pass/member_orca_byomei_search.htm"

            frmKaniPass = New frmKaniPass
            frmKaniPass.ShowInTaskbar = False
            ' ShowDialog blocks until the dialog closes, so all the setup below waits for its
            ' outcome.
            frmKaniPass.ShowDialog(Me)
            frmKaniPass.Dispose()

            ' 起動オプションでDebug55なら、正規ユーザとして扱う
            strCommandLine = Get_CommandLine()

            ' A command line that is exactly Debug55 after trimming sets intUserComplet to 1,
            ' whatever the dialog decided.
            If strCommandLine.Length > 0 Then
                If strCommandLine.Trim() = "Debug55" Then
                    intUserComplet = 1
                End If
            End If

            ' A value of -1 ends the process at once with End, skipping the connection and grid
            ' setup. A value of 0 keeps running with 試用中 in the title and the male-only limit
            ' applied in cmdSearch_Click.
            If intUserComplet = -1 Then
                End
            ElseIf intUserComplet = 0 Then
                Me.Text = Me.Text & " - 試用中"
            End If

            ' ORCAの設定があるか？（必要であれば）
            If strORCAIPAddress.Length = 0 Then
                ' On a start with no address stored, the setting dialog is shown modally before
                ' the connection string is built from the settings.
                MessageBox.Show("ORCAの接続設定を行って下さい。", "初回起動", MessageBoxButtons.OK, MessageBoxIcon.Information)
                frmORCASetting2_2.ShowDialog(Me)
            End If

            ' データベース指定
            strNpgsqlConnection = Create_Connection_Npgsql2()

            ' DBを開く
            NpgsqlConn = New Npgsql.NpgsqlConnection(strNpgsqlConnection)
            NpgsqlCmd = New Npgsql.NpgsqlCommand
            ' Open comes before Set_Grid, Set_ICD10 and Set_Ka_Data. If it throws, control jumps
            ' to the Catch, none of the three run, and the grid is left without columns.
            NpgsqlConn.Open()

            ' 一覧グリッドの定義
            Set_Grid()

            Set_ICD10()

            ' ORCA診療科情報
            Set_Ka_Data()

            ' Each name combo starts at prefix match, so a typed name has a comparison even if its
            ' combo is never touched.
            cmbByomei1.Text = "先頭一致"
            cmbByomei2.Text = "先頭一致"
            cmbByomei3.Text = "先頭一致"
            cmbByomei4.Text = "先頭一致"
            cmbByomei5.Text = "先頭一致"

        Catch oExcept As Exception

            ' A connection failure is recognised by that text inside the exception message and
            ' recorded in NpgsqlConnOpen; any other error only shows its message.
            If oExcept.Message.IndexOf("接続の確立に失敗") >= 0 Then
                MessageBox.Show("ORCAに接続できません。", "ORCA接続エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                NpgsqlConnOpen = False
            Else
                MessageBox.Show(oExcept.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        End Try

    End Sub

    Private Sub mnuFileEnd_Click(sender As System.Object, e As System.EventArgs) Handles mnuFileEnd.Click

        Me.Close()

    End Sub

    Private Sub mnuToolORCA_Click(sender As System.Object, e As System.EventArgs) Handles mnuToolORCA.Click
        Dim frmORCASetting As frmORCASetting2_2
        ' A fresh settings dialog is created for each use and disposed once it closes.
        frmORCASetting = New frmORCASetting2_2
        frmORCASetting.ShowInTaskbar = False
        frmORCASetting.ShowDialog(Me)
        frmORCASetting.Dispose()
    End Sub
    ''' <summary>
    ''' ヘルプ:アバウト
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuHelpAbout_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpAbout.Click
        Dim frmAbout As frmAbout
        frmAbout = New frmAbout
        frmAbout.ShowInTaskbar = False
        frmAbout.ShowDialog(Me)
        frmAbout.Dispose()
    End Sub

    Private Sub mnuHelpManual_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpManual.Click
        ' Opens manual.pdf with whatever program the shell associates with PDF files.
        System.Diagnostics.Process.Start(Get_AppPath2() & "\manual.pdf")
    End Sub

    Private Sub mnuHelpVerUp_Click(sender As System.Object, e As System.EventArgs) Handles mnuHelpVerUp.Click
        ' The page address reaches Auto_Update only through the shared strUpdateURL, so it is
        ' assigned before the call.
        strUpdateURL = "http://www.vendor.example/update/ORCA_Byomei_Search.html"

        Auto_Update()

    End Sub

    ''' <summary>
    ''' Clears the grid, runs the query through Execute_QueryNpgSQL, then reads the shared
    ''' NpgsqlDataRdr row by row into the 18 columns made by Set_Grid, turning codes into labels.
    ''' intWFlag stays 0 while the grid is rewritten; an exception shows its message and leaves it
    ''' at 0.
    ''' </summary>
    Private Function Set_Data(strWSQL As String) As Integer

        Dim intRow As Integer
        Dim strWKData As String
        Dim i As Integer


        Try

            Cursor.Current = Cursors.WaitCursor

            intWFlag = 0


            With dgvData

                ' Hiding the grid avoids a repaint on every removal. Removing index 0 Count times
                ' empties it, because the loop bound is read once when the loop starts.
                .Visible = False

                If .Rows.Count > 0 Then
                    For i = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If

                .Visible = True

            End With

            Execute_QueryNpgSQL(strWSQL, 1)

            Cursor.Current = Cursors.WaitCursor

            ' When there is no reader or no rows, the grid is simply left empty, with no message.
            If NpgsqlDataRdr IsNot Nothing AndAlso NpgsqlDataRdr.HasRows Then
                intRow = -1
                With dgvData

                    Do While NpgsqlDataRdr.Read()
                        ' intRow starts at -1, so the first Add gives index 0 and the index always
                        ' matches the row just added.
                        intRow = intRow + 1
                        .Rows.Add()
                        ' Cell indexes must follow Set_Grid's column order: 0 number, 1 name, 2
                        ' kana, and so on through 17 for the address.
                        .Rows(intRow).Cells(0).Value = NpgsqlDataRdr("ptnum").ToString.Trim
                        .Rows(intRow).Cells(1).Value = NpgsqlDataRdr("name").ToString.Trim
                        .Rows(intRow).Cells(2).Value = NpgsqlDataRdr("kananame").ToString.Trim
                        strWKData = "男"
                        ' Only code 2 shows 女; any other value, blank included, shows 男.
                        If NpgsqlDataRdr("sex").ToString().Trim() = "2" Then
                            strWKData = "女"
                        End If
                        .Rows(intRow).Cells(3).Value = strWKData
                        .Rows(intRow).Cells(4).Value = Convert_ORCADate_Wareki2(NpgsqlDataRdr("birthday").ToString.Trim)
                        strWKData = "両方"
                        ' A blank nyugaikbn, which the search keeps under either setting, shows as
                        ' 両方.
                        If NpgsqlDataRdr("nyugaikbn").ToString.Trim() = "1" Then
                            strWKData = "入院"
                        ElseIf NpgsqlDataRdr("nyugaikbn").ToString.Trim() = "2" Then
                            strWKData = "外来"
                        End If
                        .Rows(intRow).Cells(5).Value = strWKData

                        strWKData = NpgsqlDataRdr("sryka").ToString.Trim
                        .Rows(intRow).Cells(6).Value = ORCA_Get_KaName(strWKData)

                        ' Only syubyoflg 1 fills this column; every other value leaves the cell
                        ' empty.
                        If NpgsqlDataRdr("syubyoflg").ToString.Trim() = "1" Then
                            .Rows(intRow).Cells(7).Value = "主"
                        End If

                        .Rows(intRow).Cells(8).Value = NpgsqlDataRdr("byomei").ToString.Trim
                        .Rows(intRow).Cells(9).Value = Convert_ORCADate_Wareki2(NpgsqlDataRdr("sryymd").ToString.Trim)
                        strWKData = ""
                        ' Outcome codes 1, 2, 3 and 8 get labels; any other code, blank included,
                        ' leaves the cell empty.
                        If NpgsqlDataRdr("tenkikbn").ToString.Trim() = "1" Then
                            strWKData = "治癒"
                        ElseIf NpgsqlDataRdr("tenkikbn").ToString.Trim() = "2" Then
                            strWKData = "死亡"
                        ElseIf NpgsqlDataRdr("tenkikbn").ToString.Trim() = "3" Then
                            strWKData = "中止"
                        ElseIf NpgsqlDataRdr("tenkikbn").ToString.Trim() = "8" Then
                            strWKData = "移行"
                        End If
                        .Rows(intRow).Cells(10).Value = strWKData
                        .Rows(intRow).Cells(11).Value = Convert_ORCADate_Wareki2(NpgsqlDataRdr("tenkiymd").ToString.Trim)
                        strWKData = ""

                        If NpgsqlDataRdr("utagaiflg").ToString.Trim() = "1" Then
                            strWKData = "疑い"
                        ElseIf NpgsqlDataRdr("utagaiflg").ToString.Trim() = "2" Then
                            strWKData = "急性"
                        ElseIf NpgsqlDataRdr("utagaiflg").ToString.Trim() = "3" Then
                            strWKData = "急性疑い"
                        End If
                        .Rows(intRow).Cells(12).Value = strWKData

                        ' A value of 0 is left blank, so only non-zero month counts show.
                        If NpgsqlDataRdr("rezemm").ToString.Trim() <> "0" Then
                            .Rows(intRow).Cells(13).Value = NpgsqlDataRdr("rezemm").ToString.Trim
                        End If
                        .Rows(intRow).Cells(14).Value = NpgsqlDataRdr("icd10_1_2").ToString.Trim

                        .Rows(intRow).Cells(15).Value = NpgsqlDataRdr("home_tel1").ToString.Trim

                        .Rows(intRow).Cells(16).Value = NpgsqlDataRdr("home_post").ToString.Trim
                        ' The address and its block-number part are joined with no separator
                        ' between them.
                        strWKData = NpgsqlDataRdr("home_adrs").ToString.Trim & NpgsqlDataRdr("home_banti").ToString.Trim
                        .Rows(intRow).Cells(17).Value = strWKData

                        ' DoEvents lets the form repaint and handle clicks between rows, so a long
                        ' result keeps the window responsive while it fills.
                        Application.DoEvents()

                    Loop

                End With

            End If

            ' This line is reached only when no exception was thrown, so intWFlag 1 means the grid
            ' holds a complete result.
            intWFlag = 1

        Catch ex As Exception

            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

        Cursor.Current = Cursors.Default

    End Function

    Private Function Set_Data2(strWWData As String) As Integer

    End Function

    ''' <summary>
    ''' Appends the 18 columns whose order Set_Data's cell indexes depend on, and returns 0 or -1.
    ''' Columns.Add appends rather than replaces, so a second call would duplicate them; in this
    ''' form it runs only from frmMain_Load.
    ''' </summary>
    Private Function Set_Grid() As Integer
        Dim i As Integer

        Try

            Cursor.Current = Cursors.WaitCursor

            intWFlag = 0

            With dgvData

                .Visible = False

                If .Rows.Count > 0 Then
                    For i = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If

                .Visible = True

            End With

            With dgvData

                .Visible = False

                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column1", "患者番号")
                .Columns(0).HeaderText = "患者番号"
                .Columns(0).Width = 90

                .Columns.Add("column2", "氏名")
                .Columns(1).HeaderText = "氏名"
                .Columns(1).Width = 140

                .Columns.Add("column3", "カナ氏名")
                .Columns(2).HeaderText = "カナ氏名"
                .Columns(2).Width = 140

                .Columns.Add("column4", "性")
                .Columns(3).HeaderText = "性"
                .Columns(3).Width = 25

                .Columns.Add("column5", "生年月日")
                .Columns(4).HeaderText = "生年月日"
                .Columns(4).Width = 90

                .Columns.Add("column6", "外入")
                .Columns(5).HeaderText = "外入"
                .Columns(5).Width = 60

                .Columns.Add("column7", "診療科")
                .Columns(6).HeaderText = "診療科"
                .Columns(6).Width = 120

                .Columns.Add("column8", "主")
                .Columns(7).HeaderText = "主"
                .Columns(7).Width = 40

                .Columns.Add("column9", "傷病名")
                .Columns(8).HeaderText = "傷病名"
                .Columns(8).Width = 260

                .Columns.Add("column10", "開始日")
                .Columns(9).HeaderText = "開始日"
                .Columns(9).Width = 100

                .Columns.Add("column11", "転帰")
                .Columns(10).HeaderText = "転帰"
                .Columns(10).Width = 100

                .Columns.Add("column12", "転帰日")
                .Columns(11).HeaderText = "転帰日"
                .Columns(11).Width = 100

                .Columns.Add("column13", "疑/急")
                .Columns(12).HeaderText = "疑/急"
                .Columns(12).Width = 100

                .Columns.Add("column14", "表示月数")
                .Columns(13).HeaderText = "表示月数"
                .Columns(13).Width = 100
                ' The month-count column is right-aligned so numbers line up.
                .Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column15", "ICD10")
                .Columns(14).HeaderText = "ICD10"
                .Columns(14).Width = 70

                .Columns.Add("column16", "電話番号")
                .Columns(15).HeaderText = "電話番号"
                .Columns(15).Width = 120

                .Columns.Add("column17", "郵便番号")
                .Columns(16).HeaderText = "〒"
                .Columns(16).Width = 70

                .Columns.Add("column18", "自宅住所")
                .Columns(17).HeaderText = "自宅住所"
                .Columns(17).Width = 300


                ' Freezing column 1 also freezes every column to its left, so the patient number
                ' and name stay in view while scrolling sideways.
                .Columns(1).Frozen = True

                .Visible = True

            End With

            Cursor.Current = Cursors.Default

            Return (0)

        Catch ex As Exception

            Return (-1)

        End Try

    End Function

    Private Function Set_Grid2() As Integer

    End Function

    ''' <summary>
    ''' Fills the ICD10 combo from icd.dat in the application folder, a comma-delimited Shift_JIS
    ''' file. Each record's first two fields become a code-name item, and cmdSearch_Click reuses its
    ''' first three characters. The function returns 0 after reading to the end, or 1 on any error,
    ''' such as a missing file or a record with fewer than two fields; items added before the error
    ''' stay. Finally closes the parser in both cases.
    ''' </summary>
    Private Function Set_ICD10() As Integer

        Dim objCSVFile As Microsoft.VisualBasic.FileIO.TextFieldParser = Nothing
        Dim strICDFile As String
        Dim aryList() As String

        Try

            strICDFile = Get_AppPath2() & "\icd.dat"
            objCSVFile = New Microsoft.VisualBasic.FileIO.TextFieldParser(strICDFile, System.Text.Encoding.GetEncoding("Shift_JIS"))

            objCSVFile.TextFieldType = FileIO.FieldType.Delimited
            objCSVFile.SetDelimiters(",")

            ' 検索対象のクリア
            cmbICD10.Items.Clear()

            Do While objCSVFile.EndOfData = False

                aryList = objCSVFile.ReadFields()
                cmbICD10.Items.Add(aryList(0) & "-" & aryList(1))
                Application.DoEvents()
            Loop

        Catch ex As Exception
            Return (1)

        Finally
            If objCSVFile IsNot Nothing Then objCSVFile.Close()
        End Try

        Return (0)

    End Function

    ''' <summary>
    ''' ORCA_Get_Ka_Data returns a count, and the code and name arrays are read from index 1 through
    ''' that count. A zero count leaves the combo's existing items unchanged, and errors are shown
    ''' in a message box.
    ''' </summary>
    Private Function Set_Ka_Data() As Integer
        Dim i As Integer

        Try
            ' ORCA診療科コンボに登録
            intORCAKaCount = ORCA_Get_Ka_Data()
            If intORCAKaCount > 0 Then
                cmbKa.Items.Clear()
                For i = 1 To intORCAKaCount
                    ' Items take the form code-name; cmdSearch_Click takes the first two
                    ' characters back as the department code.
                    cmbKa.Items.Add(strORCAKaCode(i) & "-" & strORCAKaName(i))
                Next i

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Function

    ''' <summary>
    ''' Points the shared objMotoByomei at the text box chosen by intNowByomeiNumber, opens
    ''' frmByomei modally, and clears the reference after the dialog closes. The shared reference is
    ''' therefore set only while the dialog is open. A number outside 1 to 5 leaves objMotoByomei at
    ''' whatever it held, which is Nothing after any earlier call.
    ''' </summary>
    Private Function Show_Byomei() As Integer

        Dim frmByomei As frmByomei

        If intNowByomeiNumber = 1 Then
            objMotoByomei = txtByomei1
        ElseIf intNowByomeiNumber = 2 Then
            objMotoByomei = txtByomei2
        ElseIf intNowByomeiNumber = 3 Then
            objMotoByomei = txtByomei3
        ElseIf intNowByomeiNumber = 4 Then
            objMotoByomei = txtByomei4
        ElseIf intNowByomeiNumber = 5 Then
            objMotoByomei = txtByomei5
        End If

        frmByomei = New frmByomei
        frmByomei.ShowInTaskbar = False
        frmByomei.ShowDialog(Me)
        frmByomei.Dispose()

        objMotoByomei = Nothing

    End Function

    ''' <summary>
    ''' SQL文字列リテラル用のエスケープ
    ''' </summary>
    ''' <remarks></remarks>
    Private Function Escape_SQL(strValue As String) As String

        ' Doubles backslashes and single quotes so the value stays inside a quoted SQL literal;
        ' for example, a'b\c becomes a''b\\c.
        Return strValue.Replace("\", "\\").Replace("'", "''")

    End Function

End Class
