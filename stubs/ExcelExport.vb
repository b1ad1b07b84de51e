' A small replacement for the unavailable vendor grid exporter and workbook, written for
' this project from its callers: not the vendor's code. NPOI's HSSF writes the .xls file.

Imports System.IO
Imports System.Text.RegularExpressions
Imports Infragistics.Documents.Excel
Imports NPOI.HSSF.UserModel
Imports NPOI.SS
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Namespace Infragistics.Win.UltraWinGrid.ExcelExport

    Public Class UltraGridExcelExporter
        Inherits Component

        Public Property ExportFormulas As Boolean
        Public Property FileLimitBehaviour As FileLimitBehaviour

        ' Raised for a formula that can't be written; its cell gets the computed value.
        Public Event FormulaExportError As EventHandler(Of FormulaExportErrorEventArgs)

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ' Writes a new worksheet: the captions of the visible columns at startRow from
        ' startColumn on, then a row per grid row. A formula cell's [Key] becomes the
        ' reference of that row's cell of column Key.
        Public Sub Export(ByVal grid As UltraGrid, ByVal workbook As Workbook, ByVal startRow As Integer, ByVal startColumn As Integer)
            Dim sheet As ISheet = workbook.Book.CreateSheet()
            Dim dateStyle As ICellStyle = workbook.Book.CreateCellStyle()
            dateStyle.DataFormat = HSSFDataFormat.GetBuiltinFormat("m/d/yy")
            Dim table As DataTable = CType(grid.DataSource, DataTable)
            Dim columns = grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
            Dim place = columns.ToDictionary(Function(c) c.Name, Function(c) startColumn + columns.IndexOf(c))
            Dim rows = grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToList()
            For r As Integer = -1 To rows.Count - 1
                If Truncated(startRow + 1 + r, SpreadsheetVersion.EXCEL97.LastRowIndex) Then Exit For
                Dim sheetRow As IRow = sheet.CreateRow(startRow + 1 + r)
                For Each column As DataGridViewColumn In columns
                    If Truncated(place(column.Name), SpreadsheetVersion.EXCEL97.LastColumnIndex) Then Exit For
                    Dim cell As ICell = sheetRow.CreateCell(place(column.Name))
                    If r < 0 Then
                        cell.SetCellValue(column.HeaderText)
                        Continue For
                    End If
                    Dim value As Object = rows(r).Cells(column.Index).Value
                    Dim formula As String = table.Columns(column.DataPropertyName).Expression
                    Try
                        If ExportFormulas AndAlso formula <> "" Then
                            cell.SetCellFormula(Regex.Replace(formula, "\[([^\]]+)\]", Function(m) New CellReference(cell.RowIndex, place(m.Groups(1).Value)).FormatAsString()))
                            Continue For
                        End If
                    Catch
                        RaiseEvent FormulaExportError(Me, New FormulaExportErrorEventArgs())
                    End Try
                    Select Case Convert.GetTypeCode(value)
                        Case TypeCode.Empty, TypeCode.DBNull
                        Case TypeCode.Boolean
                            cell.SetCellValue(CBool(value))
                        Case TypeCode.DateTime
                            cell.SetCellValue(CDate(value))
                            cell.CellStyle = dateStyle
                        Case TypeCode.SByte To TypeCode.Decimal
                            cell.SetCellValue(CDbl(value))
                        Case Else
                            cell.SetCellValue(value.ToString())
                    End Select
                Next
            Next
        End Sub

        Private Function Truncated(ByVal index As Integer, ByVal last As Integer) As Boolean
            Return FileLimitBehaviour = FileLimitBehaviour.TruncateData AndAlso index > last
        End Function
    End Class

    Public Enum FileLimitBehaviour
        ThrowException
        TruncateData
    End Enum

    ''' <summary>
    ''' The vendor's event arguments describe the failed formula and its error, but these carry
    ''' nothing, so a handler learns only that some formula could not be written.
    ''' </summary>
    Public Class FormulaExportErrorEventArgs
        Inherits EventArgs
    End Class

End Namespace

Namespace Infragistics.Documents.Excel

    ' An Excel 97-2003 workbook.
    Public Class Workbook
        Friend ReadOnly Property Book As New HSSFWorkbook

        Public Sub Save(ByVal fileName As String)
            Using stream As New FileStream(fileName, FileMode.Create)
                Book.Write(stream)
            End Using
        End Sub
    End Class

End Namespace
