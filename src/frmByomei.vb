''' <summary>
''' Lets the user search a disease-name table and pick one entry, which is written into the Text of
''' the shared objMotoByomei control. On load the grid gets three fixed columns. Each search builds
''' a SELECT with an optional name filter and passes it to Set_Data, which clears the grid and fills
''' it from the shared NpgsqlDataRdr after Execute_QueryNpgSQL runs. OK copies the name from the row
''' holding the current cell and closes the form, while Cancel closes it without writing anything.
''' </summary>
Public Class frmByomei

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim index As Integer
        Dim strByomei As String


        ' With no rows there is nothing to pick, so the form stays open and the target is left
        ' unchanged.
        If dgvData.Rows.Count = 0 Then Return

        ' Any failure, such as a cell whose value is Nothing, is swallowed, so the form still
        ' closes without changing the target.
        Try
            With Me.dgvData
                ' The Y of the current cell address is the row index, so the choice follows the
                ' focused cell rather than a selected row.
                index = .CurrentCellAddress.Y
                strByomei = .Rows(index).Cells(1).Value.ToString.Trim
            End With

            objMotoByomei.Text = strByomei
        Catch ex As Exception
        End Try

        Me.Close()
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim wsql As String = "SELECT * FROM tbl_byomei"
        Dim strTmp As String = ""

        If Me.txtSByomei.Text.Length > 0 Then
            ' Doubling single quotes keeps the typed text inside the SQL literal, so O'Brien
            ' becomes O''Brien.
            strTmp = " WHERE byomei Like '%" & Me.txtSByomei.Text.Replace("'", "''") & "%'"
        End If

        ' An empty search box lists the whole table, sorted by the kana reading.
        Set_Data(wsql & strTmp & " Order BY byomeikana")
    End Sub

    Private Sub frmByomei_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Icon = frmMain.Icon

        Set_Grid()

    End Sub

    Private Function Set_Data(ByVal strWSQL As String) As Integer
        Try
            Cursor.Current = Cursors.WaitCursor

            With Me.dgvData
                .Visible = False
                If .Rows.Count > 0 Then
                    ' The row count is fixed when the loop starts, and RemoveAt(0) is called that
                    ' many times to empty the grid.
                    For i As Integer = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            ' The rows are then read from the shared NpgsqlDataRdr rather than from a return
            ' value.
            Execute_QueryNpgSQL(strWSQL, 1)

            Cursor.Current = Cursors.WaitCursor
            ' A missing reader or an empty result leaves the grid cleared and empty.
            If NpgsqlDataRdr IsNot Nothing AndAlso NpgsqlDataRdr.HasRows Then
                ' The grid was just emptied, so the counter always matches the index of the row
                ' added by Rows.Add.
                Dim index As Integer = -1
                With Me.dgvData
                    While NpgsqlDataRdr.Read
                        index += 1
                        '行追加
                        .Rows.Add()
                        .Rows(index).Cells(0).Value = NpgsqlDataRdr("byomeicd").ToString.Trim
                        .Rows(index).Cells(1).Value = NpgsqlDataRdr("byomei").ToString.Trim
                        .Rows(index).Cells(2).Value = NpgsqlDataRdr("icd10_1").ToString.Trim
                        ' Lets the form repaint and respond while a long result is being loaded.
                        Application.DoEvents()
                    End While
                End With
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Cursor.Current = Cursors.Default
    End Function

    Private Function Set_Grid() As Integer
        Dim ret As Integer = -1

        Try
            Cursor.Current = Cursors.WaitCursor

            With Me.dgvData
                .Visible = False
                If .Rows.Count > 0 Then
                    For i As Integer = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            With Me.dgvData
                .Visible = False

                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                ' The column order matters, because Set_Data writes cells 0 to 2 by position and
                ' OK reads cell 1 as the name.
                .Columns.Add("column1", "病名CD")
                .Columns(0).HeaderText = "病名CD"
                .Columns(0).Width = 90
                .Columns.Add("column2", "病名")
                .Columns(1).HeaderText = "病名"
                .Columns(1).Width = 300
                .Columns.Add("column3", "ICD10")
                .Columns(2).HeaderText = "ICD10"
                .Columns(2).Width = 80

                '描画処理を許可
                .Visible = True
            End With

            Cursor.Current = Cursors.Default

            ' The function returns 0 on success and -1 if any step throws.
            ret = 0
        Catch ex As Exception
            ret = -1
        End Try

        Return ret
    End Function
End Class
