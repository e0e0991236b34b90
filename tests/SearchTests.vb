''' <summary>Search: frmMain's search over the stand-in database, the lookup dialog and the helpers.</summary>
Public Class SearchTests

    <Fact>
    Public Sub A_disease_name_search_lists_the_records_of_men_with_their_details()
        TestUI.With_Main(Sub(frm, objDialogs)
                             frm.txtByomei1.Text = "胃炎"
                             frm.cmbByomei1.Text = "部分一致"

                             ' Search returns one "patient number:disease name" string for each
                             ' grid row, in grid order, and Equal checks that order.
                             Assert.Equal({"00003:慢性胃炎", "00001:急性胃炎"}, TestUI.Search(frm))

                             ' Without a registered pass the caption marks the trial, and a
                             ' message captioned 試用制限 is shown during the search.
                             Assert.EndsWith(" - 試用中", frm.Text)
                             Assert.Contains("試用制限", objDialogs.Captions)
                             Dim aryRow = frm.dgvData.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToArray()
                             ' Birth and start dates come out in era form through
                             ' Convert_ORCADate_Wareki2. Column 13 of this row holds Nothing
                             ' rather than an empty string.
                             Assert.Equal(New Object() {"00003", "鈴木 一郎", "スズキ イチロウ", "男", "H01.01.08", "入院", "内科", "主", "慢性胃炎", "R05.03.01", "", "", "", Nothing, "K295", "052-345-6789", "4500002", "愛知県名古屋市中村区名駅3-4-5"}, aryRow)
                             ' The second row carries the outcome, its era date and the 急性 mark in
                             ' columns 10 to 12.
                             Assert.Equal({"治癒", "R06.12.15", "急性"}, {frm.dgvData.Rows(1).Cells(10).Value, frm.dgvData.Rows(1).Cells(11).Value, frm.dgvData.Rows(1).Cells(12).Value})
                         End Sub)
    End Sub

    <Fact>
    Public Sub Name_conditions_match_by_kind_join_by_AND_or_OR_and_keep_to_their_dates()
        TestUI.With_Main(Sub(frm, objDialogs)
                             frm.txtByomei1.Text = "高血圧症"
                             frm.cmbByomei1.Text = "完全一致"
                             ' 完全一致 keeps only the exact name, so names that merely contain 高血圧症
                             ' drop out.
                             Assert.Equal({"00105:高血圧症"}, TestUI.Search(frm))

                             frm.txtByomei1.Text = "急性"
                             frm.cmbByomei1.Text = "先頭一致"
                             frm.txtByomei2.Text = "胃炎"
                             frm.cmbByomei2.Text = "最後一致"
                             ' By default the conditions are joined by AND, so the name must both
                             ' begin with 急性 and end with 胃炎.
                             Assert.Equal({"00001:急性胃炎"}, TestUI.Search(frm))

                             ' An empty field between filled ones is passed over
                             frm.txtByomei3.Text = frm.txtByomei2.Text
                             frm.cmbByomei3.Text = "最後一致"
                             frm.txtByomei2.Text = ""
                             Assert.Equal({"00001:急性胃炎"}, TestUI.Search(frm))
                             ' With the first field cleared, only the 胃炎 ending condition in field
                             ' 3 is left, so both gastritis records return.
                             frm.txtByomei1.Text = ""
                             ' Equivalent with strict set ignores order but requires exactly these
                             ' items.
                             Assert.Equivalent({"00003:慢性胃炎", "00001:急性胃炎"}, TestUI.Search(frm), strict:=True)
                             frm.txtByomei1.Text = "急性"
                             frm.txtByomei2.Text = frm.txtByomei3.Text
                             frm.txtByomei3.Text = ""

                             frm.optOR.Checked = True
                             ' With OR, a name that meets either condition is listed, so both 急性
                             ' names and both 胃炎 names appear.
                             Assert.Equivalent({"00003:慢性胃炎", "00010:急性上気道炎", "00001:急性胃炎", "00001:急性上気道炎"}, TestUI.Search(frm), strict:=True)

                             frm.txtByomei2.Text = ""
                             frm.chkDay.Checked = True
                             ' The date range applies to the first condition, so of the names
                             ' starting with 急性 only those dated in December 2024 are kept.
                             frm.txtSDay1.Value = #12/5/2024#
                             frm.txtEDay1.Value = #12/31/2024#
                             Assert.Equal({"00010:急性上気道炎", "00001:急性上気道炎"}, TestUI.Search(frm))
                         End Sub)
    End Sub

    <Fact>
    Public Sub Record_conditions_narrow_the_list_as_their_SQL_says()
        TestUI.With_Main(Sub(frm, objDialogs)
                             ' The ICD-10 item is picked by its code prefix I10. Together with the
                             ' next query this shows the start bound is inclusive: one record
                             ' falls on 2015-01-01.
                             frm.cmbICD10.Text = frm.cmbICD10.Items.Cast(Of String).First(Function(s) s.StartsWith("I10"))
                             frm.txtICDSDay.Value = #1/1/2015#
                             frm.txtICDEDay.Value = #12/31/2020#
                             Assert.Equivalent({"00105:高血圧症", "00001:本態性高血圧症"}, TestUI.Search(frm), strict:=True)
                             frm.txtICDSDay.Value = #1/2/2015#
                             Assert.Equivalent({"00001:本態性高血圧症"}, TestUI.Search(frm), strict:=True)
                             frm.cmbICD10.Text = ""

                             frm.cmbNanbyo.Text = "難病"
                             Assert.Equivalent({"00003:パーキンソン病"}, TestUI.Search(frm), strict:=True)
                             frm.cmbNanbyo.Text = ""

                             frm.cmbGainyu.Text = "入院"
                             ' 入院 keeps only inpatient records; 外来 then returns the ten others.
                             Assert.Equivalent({"00003:慢性胃炎", "00003:狭心症", "00105:逆流性食道炎", "00001:２型糖尿病"}, TestUI.Search(frm), strict:=True)
                             frm.cmbGainyu.Text = "外来"
                             Assert.Equal(10, TestUI.Search(frm).Count)
                             frm.cmbGainyu.Text = ""

                             ' The department item is picked by its code 11, the one that
                             ' ORCA_Get_KaName maps to 整形外科 below.
                             frm.cmbKa.Text = frm.cmbKa.Items.Cast(Of String).First(Function(s) s.StartsWith("11"))
                             Assert.Equivalent({"00105:変形性膝関節症", "00105:腰痛症"}, TestUI.Search(frm), strict:=True)
                             frm.cmbKa.Text = ""

                             frm.cmbSyubyo.Text = "主病名のみ"
                             ' 主病名のみ keeps only the records marked as main disease names.
                             Assert.Equivalent({"00003:慢性胃炎", "00003:パーキンソン病", "00105:変形性膝関節症", "00010:急性上気道炎", "00001:本態性高血圧症"}, TestUI.Search(frm), strict:=True)
                             frm.cmbSyubyo.Text = ""

                             frm.chkKyusei.Checked = True
                             ' Each check box narrows the list on its own: chkKyusei, then
                             ' chkUtagai after the first is cleared.
                             Assert.Equivalent({"00010:急性上気道炎", "00001:急性上気道炎"}, TestUI.Search(frm), strict:=True)
                             frm.chkKyusei.Checked = False
                             frm.chkUtagai.Checked = True
                             Assert.Equivalent({"00003:狭心症", "00010:急性上気道炎"}, TestUI.Search(frm), strict:=True)
                         End Sub)
    End Sub

    <Fact>
    Public Sub The_three_sort_orders_sort_by_kana_number_and_terminal_digits()
        TestUI.With_Main(Sub(frm, objDialogs)
                             ' The first five characters are the patient number; Distinct keeps
                             ' each number at the place it first appears.
                             Dim Patients = Function() TestUI.Search(frm).Select(Function(s) s.Substring(0, 5)).Distinct().ToArray()
                             ' This is the default order before either other sort option is
                             ' chosen.
                             Assert.Equal({"00003", "00105", "00010", "00001"}, Patients())
                             frm.optSort2.Checked = True
                             Assert.Equal({"00001", "00003", "00010", "00105"}, Patients())
                             frm.optSort3.Checked = True
                             ' Sorting by the last two digits gives 01, 03, 05, 10, so 00105 comes
                             ' before 00010.
                             Assert.Equal({"00001", "00003", "00105", "00010"}, Patients())
                         End Sub)
    End Sub

    <Fact>
    Public Sub The_lookup_dialog_finds_names_by_part_and_puts_the_chosen_one_into_its_field()
        Dim aryFound() As String = Nothing
        TestUI.With_Main(Sub(frm, objDialogs)
                             objDialogs.Answer = Sub(f)
                                                     Dim dlg As frmByomei = DirectCast(f, frmByomei)
                                                     dlg.txtSByomei.Text = "胃炎"
                                                     dlg.cmdSearch.PerformClick()
                                                     ' The names found are read from column 1 of the
                                                     ' dialog's grid before one is chosen.
                                                     aryFound = dlg.dgvData.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
                                                     ' Selecting row 1 chooses 慢性胃炎, the second name
                                                     ' found.
                                                     dlg.dgvData.CurrentCell = dlg.dgvData.Rows(1).Cells(0)
                                                     dlg.cmdOK.PerformClick()
                                                 End Sub
                             ' Each lookup button fills only its own field, so txtByomei1 stays
                             ' empty.
                             frm.cmdByomei3.PerformClick()
                             Assert.Equal("慢性胃炎", frm.txtByomei3.Text)
                             Assert.Equal("", frm.txtByomei1.Text)
                         End Sub)
        Assert.Equal({"急性胃炎", "慢性胃炎"}, aryFound)
    End Sub

    <Fact>
    Public Sub Era_dates_change_at_each_era_boundary_and_a_blank_date_stays_blank()
        ' Each pair checks the last day of one era and the first day of the next. For example,
        ' 19120729 gives 1912-1868+1 = 45 in Meiji, and the next day starts Taisho at 01.
        Assert.Equal("M45.07.29", Convert_ORCADate_Wareki2("19120729"))
        Assert.Equal("T01.07.30", Convert_ORCADate_Wareki2("19120730"))
        Assert.Equal("T15.12.24", Convert_ORCADate_Wareki2("19261224"))
        Assert.Equal("S01.12.25", Convert_ORCADate_Wareki2("19261225"))
        Assert.Equal("S64.01.07", Convert_ORCADate_Wareki2("19890107"))
        Assert.Equal("H01.01.08", Convert_ORCADate_Wareki2("19890108"))
        Assert.Equal("H31.04.30", Convert_ORCADate_Wareki2("20190430"))
        Assert.Equal("R01.05.01", Convert_ORCADate_Wareki2("20190501"))
        ' The spaces are trimmed away, so the input counts as blank and returns an empty string.
        Assert.Equal("", Convert_ORCADate_Wareki2("        "))
    End Sub

    <Fact>
    Public Sub Department_names_come_from_ORCA_and_an_unknown_code_has_none()
        ' ORCA_Get_Ka_Data runs on the shared NpgsqlConn and NpgsqlCmd, so they must be ready
        ' first; Finally closes the connection for later tests.
        TestUI.Open_StandIn()
        Try
            Assert.Equal(3, ORCA_Get_Ka_Data())
            Assert.Equal("整形外科", ORCA_Get_KaName("11"))
            ' A code that is not in the loaded arrays gives an empty name and no error.
            Assert.Equal("", ORCA_Get_KaName("99"))
        Finally
            NpgsqlConn.Close()
        End Try
    End Sub

End Class
