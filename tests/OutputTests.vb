Imports NPOI.HSSF.UserModel

''' <summary>CSV and print: the searched grid written through DGV2CSV and DGV2EXCEL.</summary>
Public Class OutputTests

    <Fact>
    Public Sub DGV2CSV_writes_the_headers_and_each_row_in_Shift_JIS_and_adds_to_a_kept_file()
        ' A unique name means the first DGV2CSV call starts with no file; Finally deletes the
        ' file.
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv")
        Dim objSJIS As Text.Encoding = Text.Encoding.GetEncoding("Shift_JIS")
        Dim intRows As Integer
        Dim aryLine() As String = Nothing
        Try
            TestUI.With_Main(Sub(frm, objDialogs)
                                 intRows = TestUI.Search(frm).Count
                                 ' The lines are read between the two calls so that the first
                                 ' write can be checked on its own.
                                 Assert.Equal(0, DGV2CSV(frm.dgvData, strFile))
                                 aryLine = IO.File.ReadAllLines(strFile, objSJIS)
                                 ' The second call appends to the kept file instead of replacing
                                 ' it.
                                 Assert.Equal(0, DGV2CSV(frm.dgvData, strFile))
                             End Sub)

            ' The file has one header line plus one line per row, so no field holds a line break.
            Assert.Equal(intRows + 1, aryLine.Length)
            ' Appending repeats the header as well, so the line count doubles exactly.
            Assert.Equal(2 * aryLine.Length, IO.File.ReadAllLines(strFile, objSJIS).Length)
            ' Every heading is quoted by Quote_CSV, commas between them.
            Assert.StartsWith("""患者番号"",""氏名"",""カナ氏名"",""性"",""生年月日""", aryLine(0))
            ' TextFieldParser honours the quotes, so a comma inside a quoted field does not split
            ' it.
            Using objParser As New FileIO.TextFieldParser(New IO.StringReader(String.Join(vbCrLf, aryLine)))
                objParser.SetDelimiters(",")
                Dim objRecords As New List(Of String())
                Do Until objParser.EndOfData
                    objRecords.Add(objParser.ReadFields())
                Loop
                Assert.All(objRecords, Sub(r) Assert.Equal(18, r.Length))
                ' In the file the address's quotes are doubled; the parser turns them back into
                ' single quotes and keeps the comma, so column 17 comes back exactly.
                Assert.Contains(objRecords, Function(r) r(1) = "山田 太郎" AndAlso r(17) = "東京都千代田区千代田1-2-3 ""コーポ,山田"" 201")
            End Using
        Finally
            IO.File.Delete(strFile)
        End Try
    End Sub

    <Fact>
    Public Sub DGV2CSV_fails_when_the_save_dialog_gave_no_name()
        TestUI.Run(Sub()
                       Using dgv As New DataGridView
                           dgv.Columns.Add("column1", "患者番号")
                           ' An empty path makes StreamWriter throw; DGV2CSV catches this and
                           ' returns 1.
                           Assert.NotEqual(0, DGV2CSV(dgv, ""))
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub DGV2EXCEL_prints_a_page_sheet_per_page_of_rows_from_the_template()
        ' The unique folder becomes TempPath, so the only file in it is the one PrintOut saved.
        Dim strFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        IO.Directory.CreateDirectory(strFolder)
        Dim aryGrid()() As String = Nothing
        Dim objCaptions As List(Of String) = Nothing
        Try
            TestUI.With_Main(Sub(frm, objDialogs)
                                 TestUI.Search(frm)
                                 ' The raw cell values are captured here to compare with the sheet
                                 ' cells afterwards.
                                 aryGrid = frm.dgvData.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)).ToArray()).ToArray()
                                 frm.XlsReportCtrl1.TempPath = strFolder
                                 Assert.Equal(0, DGV2EXCEL(frm.XlsReportCtrl1, frm.dgvData, Get_AppPath2() & "\病名検索.xls", "病名検索", 5))
                                 objCaptions = objDialogs.Captions
                             End Sub)

            ' This caption comes from the message PrintOut shows after saving.
            Assert.Contains("印刷", objCaptions)
            Dim objBook As HSSFWorkbook
            ' Single() fails unless exactly one workbook was saved.
            Using objStream As New IO.FileStream(IO.Directory.GetFiles(strFolder).Single(), IO.FileMode.Open)
                objBook = New HSSFWorkbook(objStream)
            End Using
            Assert.Equal(13, aryGrid.Length)
            ' The 13 grid rows at 5 per page make three page sheets, and the template's own sheets
            ' are removed before saving.
            Assert.Equal(3, objBook.NumberOfSheets)
            ' Row 0 still holds the template's title, because each page is cloned from the
            ' template sheet.
            Assert.Equal("病名検索", objBook.GetSheetAt(0).GetRow(0).GetCell(0).StringCellValue)
            ' The headings go to row 2, EXCEL_HEADER_ROW, on every page, including the last.
            Assert.Equal("傷病名", objBook.GetSheetAt(2).GetRow(2).GetCell(8).StringCellValue)
            ' The first grid row lands right under the headings, in row 3.
            Assert.Equal(aryGrid(0)(8), objBook.GetSheetAt(0).GetRow(3).GetCell(8).StringCellValue)
            ' Grid row 12 is the third row of the page that starts at 10: 2+1+12-10 = 5.
            Assert.Equal(aryGrid(12)(17), objBook.GetSheetAt(2).GetRow(5).GetCell(17).StringCellValue)
            ' The last page holds rows 10 to 12 only, so no row is written after row 5.
            Assert.Equal(5, objBook.GetSheetAt(2).LastRowNum)
        Finally
            IO.Directory.Delete(strFolder, True)
        End Try
    End Sub

    <Fact>
    Public Sub DGV2EXCEL_says_so_and_writes_nothing_without_the_template()
        Dim strFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        IO.Directory.CreateDirectory(strFolder)
        Dim objCaptions As List(Of String) = Nothing
        Try
            TestUI.Run(Sub()
                           Using objDialogs As New Dialogs, ctrl As New VBReport.XlsReportCtrl.XlsReportCtrl, dgv As New DataGridView
                               ctrl.TempPath = strFolder
                               dgv.Columns.Add("column1", "患者番号")
                               dgv.Rows.Add("00001")
                               ' With no template file, DGV2EXCEL returns before opening the
                               ' control.
                               Assert.NotEqual(0, DGV2EXCEL(ctrl, dgv, IO.Path.Combine(strFolder, "none.xls"), "病名検索", 50))
                               objCaptions = objDialogs.Captions
                           End Using
                       End Sub)
            ' Only the error message appears, and no save message follows it.
            Assert.Equal({"印刷エラー"}, objCaptions)
            ' The folder stays empty, so nothing was built or saved.
            Assert.Empty(IO.Directory.GetFiles(strFolder))
        Finally
            IO.Directory.Delete(strFolder, True)
        End Try
    End Sub

End Class
