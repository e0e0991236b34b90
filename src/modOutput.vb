''' <summary>
''' 一覧グリッドのCSV出力と印刷
''' </summary>
''' <remarks></remarks>
Module modOutput

    ' 帳票テンプレートの見出し行（0から）。明細はその次の行から
    Private Const EXCEL_HEADER_ROW As Integer = 2

    ''' <summary>
    ''' 保存するファイル名を指定させる（キャンセルは空文字）
    ''' </summary>
    Public Function Get_FileName(strDefaultName As String, strInitialDir As String, strFilter As String, strTitle As String) As String
        ' Using disposes the dialog on every path, including the early Return.
        Using dlgSave As New SaveFileDialog
            dlgSave.FileName = strDefaultName
            dlgSave.InitialDirectory = strInitialDir
            dlgSave.Filter = strFilter
            dlgSave.Title = strTitle
            ' 同一名の確認は呼び出し元で行う
            dlgSave.OverwritePrompt = False
            If dlgSave.ShowDialog() = DialogResult.OK Then
                Return dlgSave.FileName
            End If
        End Using

        Return ""
    End Function

    ''' <summary>
    ''' 一覧グリッドをCSV(Shift_JIS)に出力する。ファイルがあれば追加する。0:正常
    ''' </summary>
    Public Function DGV2CSV(dgv As DataGridView, strFileName As String) As Integer
        Dim aryField() As String

        Try
            ' With append set to True, a second call adds a new header line and the rows after the
            ' existing content instead of replacing it.
            Using objWriter As New System.IO.StreamWriter(strFileName, True, System.Text.Encoding.GetEncoding("Shift_JIS"))
                ' One array is reused for the header and every row, because each line has one
                ' field per grid column.
                ReDim aryField(dgv.Columns.Count - 1)
                For intCol As Integer = 0 To dgv.Columns.Count - 1
                    aryField(intCol) = Quote_CSV(dgv.Columns(intCol).HeaderText)
                Next
                objWriter.WriteLine(String.Join(",", aryField))

                For intRow As Integer = 0 To dgv.Rows.Count - 1
                    For intCol As Integer = 0 To dgv.Columns.Count - 1
                        ' FormattedValue writes the text as the grid displays it; Convert.ToString
                        ' turns Nothing into an empty field.
                        aryField(intCol) = Quote_CSV(Convert.ToString(dgv.Rows(intRow).Cells(intCol).FormattedValue))
                    Next
                    objWriter.WriteLine(String.Join(",", aryField))
                Next
            End Using
        Catch ex As Exception
            ' Any failure, such as an empty file name, returns 1 without a message, so the caller
            ' reports it.
            Return 1
        End Try

        Return 0
    End Function

    Private Function Quote_CSV(strValue As String) As String
        ' Every field is quoted and inner quotes are doubled: a"b is written as "a""b", so commas
        ' and quotes stay inside one field.
        Return """" & strValue.Replace("""", """""") & """"
    End Function

    ''' <summary>
    ''' 一覧グリッドをExcelテンプレートの帳票で印刷する（intPageRows行で1ページ）。0:正常
    ''' </summary>
    Public Function DGV2EXCEL(ctrl As VBReport.XlsReportCtrl.XlsReportCtrl, dgv As DataGridView, strTemplate As String, strSheet As String, intPageRows As Integer) As Integer
        ' A missing template returns 1 before the control is opened, so nothing is built.
        If Not System.IO.File.Exists(strTemplate) Then
            MessageBox.Show("帳票のテンプレート(" & strTemplate & ")がありません。", "印刷エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 1
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            ctrl.Open(strTemplate)
            ' intPageRows must be at least 1. With 13 rows and 5 rows per page, intStart takes the
            ' values 0, 5 and 10, giving three pages.
            For intStart As Integer = 0 To dgv.Rows.Count - 1 Step intPageRows
                ctrl.NewPage(strSheet)
                For intCol As Integer = 0 To dgv.Columns.Count - 1
                    ' The column headings are written onto every page at the template's heading
                    ' row.
                    ctrl.Cell(EXCEL_HEADER_ROW, intCol, dgv.Columns(intCol).HeaderText)
                    For intRow As Integer = intStart To Math.Min(intStart + intPageRows, dgv.Rows.Count) - 1
                        ' A grid row's offset within its page gives its sheet row. For example,
                        ' grid row 12 on the page starting at row 10 goes to row 2+1+12-10 = 5.
                        ctrl.Cell(EXCEL_HEADER_ROW + 1 + intRow - intStart, intCol, Convert.ToString(dgv.Rows(intRow).Cells(intCol).FormattedValue))
                    Next
                Next
            Next
            ' The cursor is reset before PrintOut, because the control shows its own message
            ' there.
            Cursor.Current = Cursors.Default
            ctrl.PrintOut(strSheet)
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, "印刷エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Failures while building or printing return 2, which callers can tell apart from a
            ' missing template (1).
            Return 2
        End Try

        Return 0
    End Function

End Module
