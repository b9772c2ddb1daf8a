' Reading spreadsheets through the three stand-ins (stubs/Spire.Xls, stubs/ADODB, stubs/OleDb): an .xls
' and an .xlsx made here with NPOI are read through each path, in the calls the program's files make,
' into the same sheet names and the same DataTable contents.
Imports System.Collections.Generic
Imports System.Data
Imports System.IO
Imports System.Linq
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel
Imports Xunit

Public Class SpreadsheetTests
    Implements IDisposable

    Private ReadOnly mFolder As String = Path.Combine(Path.GetTempPath(), "xls-tests-" & Guid.NewGuid().ToString("N"))

    Private Shared ReadOnly Rows As Object()() = {
        New Object() {"012345678", "Nguyễn Văn An", 24.5, New DateTime(2006, 3, 14)},
        New Object() {"098765432", "Trần Thị Bình", 27.0, New DateTime(2005, 12, 1)},
        New Object() {"111222333", "Lê Công", 19.75, New DateTime(2006, 7, 30)}}

    Public Sub New()
        Directory.CreateDirectory(mFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(mFolder, True)
    End Sub

    ''' <summary>A workbook with sheets DanhSach (header + Rows) and Nganh, saved as .xls or .xlsx.</summary>
    Private Function MakeFile(ext As String) As String
        Dim wb As IWorkbook = If(ext = "xls", CType(New HSSFWorkbook(), IWorkbook), New XSSFWorkbook())
        Dim dateStyle As ICellStyle = wb.CreateCellStyle()
        dateStyle.DataFormat = wb.CreateDataFormat().GetFormat("dd/MM/yyyy")
        Dim ws As ISheet = wb.CreateSheet("DanhSach")
        Dim header As IRow = ws.CreateRow(0)
        header.CreateCell(0).SetCellValue("CMTND")
        header.CreateCell(1).SetCellValue("Ho_ten")
        header.CreateCell(2).SetCellValue("Diem")
        header.CreateCell(3).SetCellValue("Ngay_sinh")
        For i As Integer = 0 To Rows.Length - 1
            Dim r As IRow = ws.CreateRow(i + 1)
            r.CreateCell(0).SetCellValue(CStr(Rows(i)(0)))
            r.CreateCell(1).SetCellValue(CStr(Rows(i)(1)))
            r.CreateCell(2).SetCellValue(CDbl(Rows(i)(2)))
            Dim d As ICell = r.CreateCell(3)
            d.SetCellValue(CDate(Rows(i)(3)))
            d.CellStyle = dateStyle
        Next
        Dim ws2 As ISheet = wb.CreateSheet("Nganh")
        ws2.CreateRow(0).CreateCell(0).SetCellValue("Ma_nganh")
        ws2.CreateRow(1).CreateCell(0).SetCellValue("7140201")
        Dim fileName As String = Path.Combine(mFolder, "DanhSach." & ext)
        Using fs As New FileStream(fileName, FileMode.Create)
            wb.Write(fs)
        End Using
        Return fileName
    End Function

    ''' <summary>The sheet DanhSach as every path must give it.</summary>
    Private Shared Sub AssertDanhSach(dt As DataTable)
        Assert.Equal({"CMTND", "Ho_ten", "Diem", "Ngay_sinh"}, dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray())
        Assert.Equal({GetType(String), GetType(String), GetType(Double), GetType(DateTime)}, dt.Columns.Cast(Of DataColumn).Select(Function(c) c.DataType).ToArray())
        Assert.Equal(Rows.Length, dt.Rows.Count)
        For i As Integer = 0 To Rows.Length - 1
            Assert.Equal(Rows(i), dt.Rows(i).ItemArray)
        Next
        ' The callers filter the sheet by its ID column, as frmESS_PhuongAn_XetTuyenSinh does.
        dt.DefaultView.RowFilter = "CMTND='098765432'"
        Assert.Equal("Trần Thị Bình", dt.DefaultView(0)("Ho_ten"))
    End Sub

    <Theory>
    <InlineData("xls")>
    <InlineData("xlsx")>
    Public Sub SpireXls_ListsSheetsAndExportsDataTable(ext As String)
        Dim xlsFileName As String = MakeFile(ext)
        Dim workbook As Spire.Xls.Workbook = New Spire.Xls.Workbook
        workbook.LoadFromFile(xlsFileName)
        Dim names As New List(Of Object)
        For i1 As Integer = 0 To workbook.Worksheets.Count - 1
            names.Add(workbook.Worksheets(i1).Name)
        Next
        Assert.Equal(New Object() {"DanhSach", "Nganh"}, names.ToArray())

        Dim selectedItem As Object = names(0)
        Dim ws As Spire.Xls.Worksheet = workbook.Worksheets.Item(selectedItem)
        AssertDanhSach(ws.ExportDataTable())
    End Sub

    <Theory>
    <InlineData("xls")>
    <InlineData("xlsx")>
    Public Sub Adodb_ListsSheetsAndOpensSheetRecordset(ext As String)
        Dim xlsFileName As String = MakeFile(ext)
        Dim cn As ADODB.Connection = New ADODB.Connection()
        Dim rs As ADODB.Recordset = New ADODB.Recordset()
        cn.Open("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & xlsFileName & ";Extended Properties=""Excel 8.0;HDR=YES;""")
        rs = cn.OpenSchema(ADODB.SchemaEnum.adSchemaTables)
        Dim names As New List(Of Object)
        While Not rs.EOF
            names.Add(rs.Fields("TABLE_NAME").Value)
            rs.MoveNext()
        End While
        rs.Close()
        Assert.Equal(New Object() {"DanhSach$", "Nganh$"}, names.ToArray())

        ' The sheet's rows: a Recordset on SELECT * FROM [sheet$], copied field by field.
        rs = New ADODB.Recordset()
        rs.Open("SELECT * FROM [" & names(0) & "]", cn)
        Dim dt As New DataTable
        For f As Integer = 0 To rs.Fields.Count - 1
            dt.Columns.Add(rs.Fields(f).Name, rs.Fields(f).Value.GetType())
        Next
        While Not rs.EOF
            dt.Rows.Add(Enumerable.Range(0, rs.Fields.Count).Select(Function(f) rs.Fields(f).Value).ToArray())
            rs.MoveNext()
        End While
        rs.Close()
        cn.Close()
        AssertDanhSach(dt)
    End Sub

    <Theory>
    <InlineData("xls")>
    <InlineData("xlsx")>
    Public Sub OleDb_ListsSheetsAndFillsDataTable(ext As String)
        Dim xlsFileName As String = MakeFile(ext)
        ' Written as frmTS_DanhSachThiSinh_DotThi_TongHop writes it: OleDb.X with System.Data imported.
        Dim conn As New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & xlsFileName & ";Extended Properties=""Excel 12.0;HDR=YES;""")
        conn.Open()
        Dim schemaTable As DataTable = conn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing)
        conn.Close()
        Assert.Equal(New Object() {"DanhSach$", "Nganh$"}, schemaTable.Rows.Cast(Of DataRow).Select(Function(r) r("TABLE_NAME")).ToArray())

        Dim dt = New DataTable
        Dim conn2 = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & xlsFileName & ";Extended Properties=""Excel 12.0;HDR=YES;""")
        Dim myCommand = New OleDb.OleDbDataAdapter("SELECT * FROM [" & schemaTable.Rows(0)("TABLE_NAME") & "]", conn2)
        myCommand.Fill(dt)
        AssertDanhSach(dt)
    End Sub
End Class
