Imports System.IO

Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Set the application's current culture
        Application.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("DE")

        'Change the thread of the application to German; language will be resolved
        'From the application's current culture
        Threading.Thread.CurrentThread.CurrentCulture = Application.CurrentCulture
        Threading.Thread.CurrentThread.CurrentUICulture = Application.CurrentCulture

        UltraGrid1.TextRenderingMode = Infragistics.Win.TextRenderingMode.GdiPlus ' necessary to export unhide autochanged columns and other by autochange atomically changed properties

        ' Walks three folders up from the executable folder, e.g. C:\Src\App\bin\Debug gives
        ' C:\Src.
        UltraTextEditor1.Text = IO.Directory.GetParent(IO.Directory.GetParent(IO.Directory.GetParent(My.Application.Info.DirectoryPath).ToString()).ToString()).ToString()

    End Sub

    Private Sub btnStartExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartExport.Click

        ' One workbook collects every file's export and is saved once after the loop.
        Dim wb As New Infragistics.Documents.Excel.Workbook()
        UltraGridExcelExporter1.ExportFormulas = True

        ' Data beyond the file format's limits is cut off rather than stopping the export.
        UltraGridExcelExporter1.FileLimitBehaviour = Infragistics.Win.UltraWinGrid.ExcelExport.FileLimitBehaviour.TruncateData

        For Each currentFile As FileInfo In New DirectoryInfo(UltraTextEditor1.Text).GetFiles("Data_*.xml")

            Dim dt As New DataTable
            dt.ReadXml(currentFile.FullName)

            UltraGrid1.DataSource = dt
            ' The layout stands beside its data file: C:\x\Data_A.xml expects C:\x\Layout_A.xml.
            UltraGrid1.DisplayLayout.LoadFromXml(Path.Combine(currentFile.DirectoryName, Replace(currentFile.Name, "Data_", "Layout_")), Infragistics.Win.UltraWinGrid.PropertyCategories.All)

            ' Each export starts at row and column index 2.
            UltraGridExcelExporter1.Export(UltraGrid1, wb, 2, 2)
        Next

        wb.Save("D:\TestEx.xls")
        System.Diagnostics.Process.Start("D:\TestEx.xls")

    End Sub

    Private Sub UltraGridExcelExporter1_FormulaExportError(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinGrid.ExcelExport.FormulaExportErrorEventArgs) Handles UltraGridExcelExporter1.FormulaExportError

    End Sub
End Class
