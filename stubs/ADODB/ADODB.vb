' Stand-in for ADODB (Microsoft ActiveX Data Objects) with the Jet 4.0 Excel driver behind it, as
' frmESS_PhuongAn_XetTuyenSinh and frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan use it:
' Connection.Open(connection string), OpenSchema(adSchemaTables) listing the sheets as
' "Sheet1$", and a Recordset walked with EOF / Fields("...").Value / MoveNext / Close. A
' Recordset also opens on "SELECT * FROM [Sheet1$]" over the connection, for the sheet's rows
' (header row = field names). The workbook is read through NPOI (ExcelSheetReader.vb, shared
' with stubs/OleDb).
Imports NPOI.SS.UserModel

Namespace ADODB

    Public Enum SchemaEnum
        adSchemaTables = 20
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    ''' <summary>A connection to an Excel workbook, read when opened.</summary>
    Public Class Connection
        Private mWorkbook As IWorkbook

        Public Property ConnectionString As String = ""

        Public Sub Open(Optional ConnectionString As String = "", Optional UserID As String = "", Optional Password As String = "", Optional Options As Integer = -1)
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            mWorkbook = ExcelSheetReader.OpenWorkbook(ExcelSheetReader.DataSourceOf(Me.ConnectionString))
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(mWorkbook Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        Public Sub Close()
            If mWorkbook IsNot Nothing Then mWorkbook.Close()
            mWorkbook = Nothing
        End Sub

        Friend ReadOnly Property Workbook As IWorkbook
            Get
                If mWorkbook Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
                Return mWorkbook
            End Get
        End Property

        ''' <summary>adSchemaTables: one record per sheet, TABLE_NAME as Jet gives it ("Sheet1$").</summary>
        Public Function OpenSchema(Schema As SchemaEnum, Optional Restrictions As Object = Nothing, Optional SchemaID As Object = Nothing) As Recordset
            If Schema <> SchemaEnum.adSchemaTables Then Throw New NotSupportedException("Only adSchemaTables is read from an Excel file.")
            Dim rs As New Recordset()
            rs.Load(ExcelSheetReader.TablesSchema(Workbook))
            Return rs
        End Function
    End Class

    ''' <summary>Records read forward: EOF, MoveNext, Fields.</summary>
    Public Class Recordset
        Private mTable As DataTable
        Private mPosition As Integer

        ''' <summary>Opens "SELECT * FROM [Sheet1$]" over an open Connection.</summary>
        Public Sub Open(Optional Source As Object = Nothing, Optional ActiveConnection As Object = Nothing, Optional CursorType As Integer = -1, Optional LockType As Integer = -1, Optional Options As Integer = -1)
            Dim cn As Connection = CType(ActiveConnection, Connection)
            Load(ExcelSheetReader.ReadSheet(ExcelSheetReader.SheetOfQuery(cn.Workbook, CStr(Source))))
        End Sub

        Friend Sub Load(table As DataTable)
            mTable = table
            mPosition = 0
        End Sub

        Private ReadOnly Property Table As DataTable
            Get
                If mTable Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
                Return mTable
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                Return mPosition >= Table.Rows.Count
            End Get
        End Property

        Public Sub MoveNext()
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            mPosition += 1
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Me, Table)
            End Get
        End Property

        Friend ReadOnly Property Position As Integer
            Get
                Return mPosition
            End Get
        End Property

        Public Sub Close()
            mTable = Nothing
        End Sub
    End Class

    ''' <summary>The fields of the current record, by name or by position.</summary>
    Public Class Fields
        Private ReadOnly mRecordset As Recordset
        Private ReadOnly mTable As DataTable

        Friend Sub New(rs As Recordset, table As DataTable)
            mRecordset = rs
            mTable = table
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mTable.Columns.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Dim col As DataColumn
                If TypeOf Index Is String Then
                    col = mTable.Columns(CStr(Index))
                    If col Is Nothing Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
                Else
                    col = mTable.Columns(CInt(Index))
                End If
                Return New Field(mRecordset, mTable, col)
            End Get
        End Property
    End Class

    Public Class Field
        Private ReadOnly mRecordset As Recordset
        Private ReadOnly mTable As DataTable
        Private ReadOnly mColumn As DataColumn

        Friend Sub New(rs As Recordset, table As DataTable, column As DataColumn)
            mRecordset = rs
            mTable = table
            mColumn = column
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return mColumn.ColumnName
            End Get
        End Property

        ''' <summary>The current record's value (DBNull for an empty cell).</summary>
        Public ReadOnly Property Value As Object
            Get
                If mRecordset.EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
                Return mTable.Rows(mRecordset.Position)(mColumn)
            End Get
        End Property
    End Class

End Namespace
