Imports System.ComponentModel
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports Xunit

' Runs Form1 as the program shows it: set the folder box, click the button, read the
' saved workbook back.
Public Class FormTests

    <Fact>
    Public Sub ShowsTheFolderThreeLevelsUpInGerman()
        Using form As New Form1()
            form.Show()
            Dim expected As String = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "..", "..", ".."))
            Assert.Equal(expected.TrimEnd(Path.DirectorySeparatorChar), form.Controls("UltraTextEditor1").Text)
            Assert.Equal("de-DE", Threading.Thread.CurrentThread.CurrentCulture.Name)
        End Using
    End Sub

    Private Shared Function NewFolder() As String
        ' "Data_" in the folder's name too: only the file's name leads to its layout.
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "Data_" & Guid.NewGuid().ToString("N"))).FullName
    End Function

    Private Shared Sub WriteFiles(ByVal folder As String, ByVal table As DataTable, ByVal layout As XElement)
        table.WriteXml(Path.Combine(folder, "Data_" & table.TableName & ".xml"), XmlWriteMode.WriteSchema)
        layout.Save(Path.Combine(folder, "Layout_" & table.TableName & ".xml"))
    End Sub

    Private Shared Function Export(ByVal folder As String) As HSSFWorkbook
        File.Delete("D:\TestEx.xls")
        Using form As New Form1()
            form.Show()
            form.Controls("UltraTextEditor1").Text = folder
            Try
                CType(form.Controls("btnStartExport"), Button).PerformClick()
            Catch ex As Win32Exception
                ' Mono hands no saved document to a viewer.
            End Try
        End Using
        Using stream As New FileStream("D:\TestEx.xls", FileMode.Open)
            Return New HSSFWorkbook(stream)
        End Using
    End Function

    Private Shared Function Table(ByVal name As String, ByVal ParamArray columns() As Type) As DataTable
        Table = New DataTable(name)
        For Each column As Type In columns
            Table.Columns.Add("C" & Table.Columns.Count, column)
        Next
    End Function

    ''' <summary>
    ''' The Orders layout hides C3 and adds Total, a formula column that is not in the data, so the
    ''' sheet should get the four columns Item, C1, C2 and Total, in that order.
    ''' </summary>
    <Fact>
    Public Sub ExportsEveryDataFileWithItsLayoutIntoOneWorkbook()
        Dim folder As String = NewFolder()
        Dim orders As DataTable = Table("Orders", GetType(String), GetType(Integer), GetType(Decimal), GetType(String))
        orders.Rows.Add("Pen", 2, 1.5D, "x")
        WriteFiles(folder, orders, <Layout>
                                       <Column Key="C0" Caption="Item"/>
                                       <Column Key="C3" Hidden="true"/>
                                       <Column Key="Total" Caption="Total" Formula="[C1] * [C2]"/>
                                   </Layout>)
        Dim days As DataTable = Table("Days", GetType(DateTime), GetType(Boolean))
        days.Rows.Add(New DateTime(2026, 12, 15), True)
        days.Rows.Add(Nothing, Nothing)
        ' An empty layout keeps every data column, each captioned with its own name.
        WriteFiles(folder, days, <Layout/>)

        Dim book As HSSFWorkbook = Export(folder)

        Assert.Equal(2, book.NumberOfSheets)
        Dim sheets = {book.GetSheetAt(0), book.GetSheetAt(1)}
        ' The test does not rely on the order of the two sheets, and picks the Orders sheet as the
        ' one whose header cell at row index 2, column index 2 reads Item. Headers sit at row
        ' index 2 and data starts at index 3, both from column index 2 on.
        Dim first As ISheet = sheets.Single(Function(s) s.GetRow(2).GetCell(2).StringCellValue = "Item")
        Assert.Equal({"Item", "C1", "C2", "Total"}, first.GetRow(2).Cells.Select(Function(c) c.StringCellValue))
        Assert.Equal(2.0, first.GetRow(3).GetCell(3).NumericCellValue)
        Assert.Equal(1.5, first.GetRow(3).GetCell(4).NumericCellValue)
        ' Row index 3 with column indexes 3 and 4 gives the A1 references D4 and E4, so [C1] *
        ' [C2] is written as D4*E4.
        Assert.Equal("D4*E4", first.GetRow(3).GetCell(5).CellFormula)
        Dim second As ISheet = sheets.Single(Function(s) s IsNot first)
        ' The cell reads back as a date because the export gives date cells a date format. Without
        ' that format it would hold only a serial number.
        Assert.Equal(New DateTime(2026, 12, 15), second.GetRow(3).GetCell(2).DateCellValue.Value)
        Assert.True(second.GetRow(3).GetCell(3).BooleanCellValue)
        ' The second row has no values, so its Boolean cell is created but left blank.
        Assert.Equal(CellType.Blank, second.GetRow(4).GetCell(3).CellType)
    End Sub

    ''' <summary>
    ''' C1 is hidden, so it has no place on the sheet and the rewrite of [C1] fails its lookup. The
    ''' cell then gets the value the DataTable computed: 2+3=5 and 4+5=9. Sum lands at column index
    ''' 3, right after C0 at index 2.
    ''' </summary>
    <Fact>
    Public Sub FormulaOverAHiddenColumnGetsItsValue()
        Dim folder As String = NewFolder()
        Dim sums As DataTable = Table("Sums", GetType(Integer), GetType(Integer))
        sums.Rows.Add(2, 3)
        sums.Rows.Add(4, 5)
        WriteFiles(folder, sums, <Layout>
                                     <Column Key="C1" Hidden="true"/>
                                     <Column Key="Sum" Formula="[C0] + [C1]"/>
                                 </Layout>)

        Dim sheet As ISheet = Export(folder).GetSheetAt(0)

        Assert.Equal(5.0, sheet.GetRow(3).GetCell(3).NumericCellValue)
        Assert.Equal(9.0, sheet.GetRow(4).GetCell(3).NumericCellValue)
    End Sub

    ''' <summary>
    ''' There are 300 columns C0 to C299, holding the values 0 to 299. Placed from column index 2,
    ''' they reach the sheet's last column index, 255, with C253, whose value is 253. The export
    ''' stops there.
    ''' </summary>
    <Fact>
    Public Sub CutsATableWiderThanTheSheetAtItsLastColumn()
        Dim folder As String = NewFolder()
        Dim wide As DataTable = Table("Wide", Enumerable.Repeat(GetType(Integer), 300).ToArray())
        wide.Rows.Add(Enumerable.Range(0, 300).Cast(Of Object)().ToArray())
        WriteFiles(folder, wide, <Layout/>)

        Dim sheet As ISheet = Export(folder).GetSheetAt(0)

        ' LastCellNum is one past the last cell's index, so 256 means index 255 is the last cell
        ' written.
        Assert.Equal(256S, sheet.GetRow(3).LastCellNum)
        Assert.Equal(253.0, sheet.GetRow(3).GetCell(255).NumericCellValue)
    End Sub

End Class
