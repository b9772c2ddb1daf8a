' Stand-in helper: the reading of an Excel sheet that the Jet 4.0 / ACE 12.0 Excel drivers and
' Spire.Xls do, handed on to NPOI. This one file is compiled into stubs/OleDb, and linked into
' stubs/ADODB and stubs/Spire.Xls, so the three stand-ins read a sheet the same way. Friend: no
' caller of the program sees it.
'
' A sheet is read as the drivers read it with HDR=YES: the first used row gives the column names
' (a blank header becomes F1, F2... by position), the rows under it are the data. A cell keeps
' its value: a number is a Double, text a String, a date a DateTime, TRUE/FALSE a Boolean, an
' empty cell DBNull. A column whose cells hold one kind of value takes that type; a column
' that mixes kinds holds each cell's text as Excel shows it.
Imports System.IO
Imports System.Text.RegularExpressions
Imports NPOI.SS.UserModel

Friend NotInheritable Class ExcelSheetReader

    Private Sub New()
    End Sub

    ''' <summary>Opens an .xls or .xlsx file; the whole workbook is read into memory.</summary>
    Friend Shared Function OpenWorkbook(fileName As String) As IWorkbook
        Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Return WorkbookFactory.Create(fs)
        End Using
    End Function

    ''' <summary>The file named by "Data Source" in an OLE DB connection string.</summary>
    Friend Shared Function DataSourceOf(connectionString As String) As String
        Dim b As New System.Data.Common.DbConnectionStringBuilder()
        b.ConnectionString = connectionString
        Dim v As Object = Nothing
        If b.TryGetValue("Data Source", v) Then Return CStr(v)
        Throw New ArgumentException("No Data Source in the connection string.")
    End Function

    ''' <summary>
    ''' The table name the drivers give a sheet: its name and "$"; a name holding anything but
    ''' letters, digits and "_" (or starting with a digit) is put in single quotes.
    ''' </summary>
    Friend Shared Function TableNameOf(sheetName As String) As String
        Dim name As String = sheetName & "$"
        If Regex.IsMatch(sheetName, "^[A-Za-z_\p{L}][\w]*$") Then Return name
        Return "'" & name.Replace("'", "''") & "'"
    End Function

    ''' <summary>The drivers' Tables schema: one row per sheet, TABLE_NAME as they give it ("Sheet1$"), ordered by name as they list them.</summary>
    Friend Shared Function TablesSchema(wb As IWorkbook) As DataTable
        Dim names As New List(Of String)
        For i As Integer = 0 To wb.NumberOfSheets - 1
            names.Add(TableNameOf(wb.GetSheetName(i)))
        Next
        names.Sort(StringComparer.OrdinalIgnoreCase)
        Dim dt As New DataTable("Tables")
        dt.Columns.Add("TABLE_CATALOG", GetType(String))
        dt.Columns.Add("TABLE_SCHEMA", GetType(String))
        dt.Columns.Add("TABLE_NAME", GetType(String))
        dt.Columns.Add("TABLE_TYPE", GetType(String))
        For Each name As String In names
            dt.Rows.Add(DBNull.Value, DBNull.Value, name, "TABLE")
        Next
        Return dt
    End Function

    ''' <summary>
    ''' The sheet a driver query reads: "SELECT * FROM [Sheet1$]" (brackets, quotes and the "$"
    ''' optional, names compared without case as the drivers do).
    ''' </summary>
    Friend Shared Function SheetOfQuery(wb As IWorkbook, sql As String) As ISheet
        Dim m As Match = Regex.Match(sql, "^\s*SELECT\s+\*\s+FROM\s+(\[(?<t>[^\]]+)\]|(?<t>\S+))\s*;?\s*$", RegexOptions.IgnoreCase)
        If Not m.Success Then Throw New NotSupportedException("Only SELECT * FROM [sheet$] is read from an Excel file: " & sql)
        Dim t As String = m.Groups("t").Value.Trim()
        If t.Length >= 2 AndAlso t.StartsWith("'") AndAlso t.EndsWith("'") Then t = t.Substring(1, t.Length - 2).Replace("''", "'")
        If t.EndsWith("$") Then t = t.Substring(0, t.Length - 1)
        For i As Integer = 0 To wb.NumberOfSheets - 1
            If String.Equals(wb.GetSheetName(i), t, StringComparison.OrdinalIgnoreCase) Then Return wb.GetSheetAt(i)
        Next
        Throw New InvalidOperationException("The Microsoft Access database engine could not find the object '" & m.Groups("t").Value & "'.")
    End Function

    ''' <summary>Reads a sheet into a DataTable: header row, then data rows.</summary>
    Friend Shared Function ReadSheet(sheet As ISheet) As DataTable
        Dim dt As New DataTable(sheet.SheetName)
        Dim fmt As New DataFormatter()

        ' The used range: the rows that hold cells, and the columns any of them spans.
        Dim firstRow As Integer = -1, lastRow As Integer = -1
        Dim firstCol As Integer = Integer.MaxValue, lastCol As Integer = -1
        For r As Integer = sheet.FirstRowNum To sheet.LastRowNum
            Dim row As IRow = sheet.GetRow(r)
            If row Is Nothing OrElse row.FirstCellNum < 0 Then Continue For
            Dim used As Boolean = False
            For c As Integer = row.FirstCellNum To row.LastCellNum - 1
                If Not IsDBNull(ValueOf(row.GetCell(c))) Then
                    used = True
                    firstCol = Math.Min(firstCol, c)
                    lastCol = Math.Max(lastCol, c)
                End If
            Next
            If used Then
                If firstRow < 0 Then firstRow = r
                lastRow = r
            End If
        Next
        If firstRow < 0 Then Return dt

        Dim nCols As Integer = lastCol - firstCol + 1
        Dim header As IRow = sheet.GetRow(firstRow)
        For c As Integer = 0 To nCols - 1
            Dim cell As ICell = header.GetCell(firstCol + c)
            Dim name As String = If(cell Is Nothing, "", fmt.FormatCellValue(cell).Trim())
            If name = "" Then name = "F" & (c + 1)
            dt.Columns.Add(name)
        Next

        ' Values and shown texts, row by row; then each column's type.
        Dim values As New List(Of Object())
        Dim texts As New List(Of String())
        For r As Integer = firstRow + 1 To lastRow
            Dim row As IRow = sheet.GetRow(r)
            Dim v(nCols - 1) As Object
            Dim s(nCols - 1) As String
            For c As Integer = 0 To nCols - 1
                Dim cell As ICell = If(row Is Nothing, Nothing, row.GetCell(firstCol + c))
                v(c) = ValueOf(cell)
                s(c) = If(cell Is Nothing, "", fmt.FormatCellValue(cell))
            Next
            values.Add(v)
            texts.Add(s)
        Next

        Dim mixed(nCols - 1) As Boolean
        For c As Integer = 0 To nCols - 1
            Dim t As Type = Nothing
            For Each v As Object() In values
                If IsDBNull(v(c)) Then Continue For
                If t Is Nothing Then
                    t = v(c).GetType()
                ElseIf t IsNot v(c).GetType() Then
                    mixed(c) = True
                End If
            Next
            dt.Columns(c).DataType = If(t Is Nothing OrElse mixed(c), GetType(String), t)
        Next

        For i As Integer = 0 To values.Count - 1
            Dim v As Object() = values(i)
            For c As Integer = 0 To nCols - 1
                If mixed(c) AndAlso Not IsDBNull(v(c)) Then v(c) = texts(i)(c)
            Next
            dt.Rows.Add(v)
        Next
        Return dt
    End Function

    ''' <summary>A cell's value: Double, DateTime, String, Boolean, or DBNull when empty.</summary>
    Private Shared Function ValueOf(cell As ICell) As Object
        If cell Is Nothing Then Return DBNull.Value
        Dim kind As CellType = cell.CellType
        If kind = CellType.Formula Then kind = cell.CachedFormulaResultType
        Select Case kind
            Case CellType.Numeric
                If DateUtil.IsCellDateFormatted(cell) Then
                    Dim d As Object = cell.DateCellValue
                    If d Is Nothing Then Return DBNull.Value
                    Return CDate(d)
                End If
                Return cell.NumericCellValue
            Case CellType.String
                Dim s As String = cell.StringCellValue
                If s Is Nothing OrElse s = "" Then Return DBNull.Value
                Return s
            Case CellType.Boolean
                Return cell.BooleanCellValue
            Case Else
                Return DBNull.Value
        End Select
    End Function
End Class
