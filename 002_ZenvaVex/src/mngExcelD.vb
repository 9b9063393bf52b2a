''' <summary>
''' Excel output. Creating it starts Excel by late binding with a new workbook; the DataTable goes
''' into its first worksheet, the column names in row 1 and each row below.
''' </summary>
Public Class mngExcelD
    Private m_objExcel As Object
    Private m_objBook As Object

    Public Sub New()
        m_objExcel = CreateObject("Excel.Application")
        m_objBook = m_objExcel.Workbooks.Add()
    End Sub

    '-- データテーブルをシートへ書き込み
    Public Sub gsub_setDataTable(ByVal dtTable As DataTable)
        Dim objSheet As Object = m_objBook.Worksheets(1)
        Dim intRow, intCol As Integer

        For intCol = 0 To dtTable.Columns.Count - 1
            objSheet.Cells(1, intCol + 1).Value = dtTable.Columns(intCol).ColumnName
        Next
        For intRow = 0 To dtTable.Rows.Count - 1
            For intCol = 0 To dtTable.Columns.Count - 1
                objSheet.Cells(intRow + 2, intCol + 1).Value = dtTable.Rows(intRow)(intCol)
            Next
        Next
    End Sub

    '-- Excelを表示
    Public Sub gsub_ShowFile()
        m_objExcel.Visible = True
    End Sub
End Class
