' Stand-in for the commercial Excel report and print control VBReport.XlsReportCtrl, which can't be had.
' It builds the report with NPOI: one sheet per page copied from the template's sheet, and in place of
' a printer saves the finished workbook under TempPath and tells the user where.
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace VBReport.XlsReportCtrl

    Public Enum xlCtrlMode
        Normal = 0
    End Enum

    Public Class XlsReportCtrl
        Inherits UserControl

        Private objBook As HSSFWorkbook
        Private intTemplateCount As Integer
        Private objPage As ISheet

        Public Property CtrlMode As xlCtrlMode
        Public Property TempPath As String = ""

        ''' <summary>Opens the template workbook for a new report.</summary>
        Public Sub Open(strTemplate As String)
            Using objStream As New System.IO.FileStream(strTemplate, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                objBook = New HSSFWorkbook(objStream)
            End Using
            intTemplateCount = objBook.NumberOfSheets
        End Sub

        ''' <summary>Adds a page copied from the template's sheet; Cell writes to it from then on.</summary>
        Public Sub NewPage(strSheet As String)
            objPage = objBook.CloneSheet(objBook.GetSheetIndex(strSheet))
            objBook.SetSheetName(objBook.GetSheetIndex(objPage), strSheet & "-" & (objBook.NumberOfSheets - intTemplateCount))
        End Sub

        ''' <summary>Writes a value into the current page (row and column from 0).</summary>
        Public Sub Cell(intRow As Integer, intCol As Integer, strValue As String)
            Dim objRow As IRow = If(objPage.GetRow(intRow), objPage.CreateRow(intRow))
            objRow.CreateCell(intCol).SetCellValue(strValue)
        End Sub

        ''' <summary>Drops the template's sheets, saves the pages and tells where; returns the file's path.</summary>
        Public Function PrintOut(strTitle As String) As String
            Dim strFolder As String = If(TempPath.Length > 0, TempPath, System.IO.Path.GetTempPath())
            Dim strFile As String = System.IO.Path.Combine(strFolder, strTitle & "-印刷-" & DateTime.Now.ToString("yyyyMMdd-HHmmss") & ".xls")

            For i As Integer = 1 To intTemplateCount
                objBook.RemoveSheetAt(0)
            Next
            Using objStream As New System.IO.FileStream(strFile, System.IO.FileMode.Create)
                objBook.Write(objStream)
            End Using
            MessageBox.Show("印刷の代わりに " & strFile & " に保存しました。", "印刷", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return strFile
        End Function

    End Class

End Namespace
