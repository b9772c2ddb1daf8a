' Stand-in for Spire.Xls (e-iceblue), as frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa uses it:
' New Workbook, LoadFromFile, Worksheets (Count, item by index or by name, Name) and
' Worksheet.ExportDataTable(). The workbook (.xls or .xlsx) is read through NPOI; a sheet is
' exported as ExcelSheetReader.vb (shared with stubs/OleDb) reads it: the first row names the
' columns (a repeated name raises, as the caller's message expects), cells keep their values.
Imports NPOI.SS.UserModel

Namespace Spire.Xls

    Public Class Workbook
        Private mWorksheets As New WorksheetsCollection()

        Public Sub LoadFromFile(fileName As String)
            Dim wb As IWorkbook = ExcelSheetReader.OpenWorkbook(fileName)
            mWorksheets = New WorksheetsCollection()
            For i As Integer = 0 To wb.NumberOfSheets - 1
                mWorksheets.Add(New Worksheet(wb.GetSheetAt(i)))
            Next
        End Sub

        Public ReadOnly Property Worksheets As WorksheetsCollection
            Get
                Return mWorksheets
            End Get
        End Property
    End Class

    ''' <summary>The sheets in workbook order, by position or by name.</summary>
    Public Class WorksheetsCollection
        Private ReadOnly mList As New List(Of Worksheet)

        Friend Sub Add(ws As Worksheet)
            mList.Add(ws)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Worksheet
            Get
                Return mList(index)
            End Get
        End Property

        ''' <summary>The sheet of that name, or Nothing.</summary>
        Default Public ReadOnly Property Item(sheetName As String) As Worksheet
            Get
                For Each ws As Worksheet In mList
                    If String.Equals(ws.Name, sheetName, StringComparison.OrdinalIgnoreCase) Then Return ws
                Next
                Return Nothing
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly mSheet As ISheet

        Friend Sub New(sheet As ISheet)
            mSheet = sheet
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return mSheet.SheetName
            End Get
        End Property

        ''' <summary>The used range as a DataTable: first row = column names.</summary>
        Public Function ExportDataTable() As DataTable
            Return ExcelSheetReader.ReadSheet(mSheet)
        End Function
    End Class

End Namespace
