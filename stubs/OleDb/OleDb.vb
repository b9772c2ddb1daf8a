' Stand-in for System.Data.OleDb with the Microsoft ACE 12.0 (and Jet 4.0) Excel driver behind it:
' the classes frmTS_DanhSachThiSinh_DotThi_TongHop calls as OleDb.OleDbConnection,
' OleDb.OleDbSchemaGuid and OleDb.OleDbDataAdapter. Mono has System.Data.OleDb but no Excel driver;
' this reads the workbook named by "Data Source" through NPOI (ExcelSheetReader.vb).
'
' Why its own library (stubs/OleDb) and a top-level namespace OleDb: the caller writes
' "OleDb.OleDbConnection" with System.Data imported; VB looks a name up in the namespaces that
' contain the code (out to the global namespace) before the imported ones, so a global namespace
' OleDb is found before System.Data.OleDb and the first-commit lines stay as they are. Other
' files that import System.Data.OleDb are left with the real classes. It is an OLE DB driver,
' not ADO, so it stands apart from stubs/ADODB (the two share only ExcelSheetReader.vb).
Imports NPOI.SS.UserModel

Namespace OleDb

    ''' <summary>A connection to an Excel workbook (its file is read on Open).</summary>
    Public Class OleDbConnection
        Implements IDisposable

        Private mWorkbook As IWorkbook

        Public Property ConnectionString As String

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(mWorkbook Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Sub Open()
            mWorkbook = ExcelSheetReader.OpenWorkbook(ExcelSheetReader.DataSourceOf(ConnectionString))
        End Sub

        Public Sub Close()
            If mWorkbook IsNot Nothing Then mWorkbook.Close()
            mWorkbook = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        Friend ReadOnly Property Workbook As IWorkbook
            Get
                If mWorkbook Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
                Return mWorkbook
            End Get
        End Property

        ''' <summary>The Tables rowset: one row per sheet, TABLE_NAME as the driver gives it ("Sheet1$").</summary>
        Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
            If schema <> OleDbSchemaGuid.Tables Then Throw New NotSupportedException("Only the Tables schema is read from an Excel file.")
            Return ExcelSheetReader.TablesSchema(Workbook)
        End Function
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Private Sub New()
        End Sub

        ''' <summary>DBSCHEMA_TABLES, as in System.Data.OleDb.</summary>
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    ''' <summary>Fills a DataTable from "SELECT * FROM [Sheet1$]": the header row names the columns.</summary>
    Public Class OleDbDataAdapter
        Private ReadOnly mSelectCommandText As String
        Private ReadOnly mConnection As OleDbConnection

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            mSelectCommandText = selectCommandText
            mConnection = selectConnection
        End Sub

        ''' <summary>As DbDataAdapter.Fill: opens a closed connection for the read and closes it again; adds missing columns, then the rows.</summary>
        Public Function Fill(dataTable As DataTable) As Integer
            Dim opened As Boolean = mConnection.State = ConnectionState.Closed
            If opened Then mConnection.Open()
            Try
                Dim read As DataTable = ExcelSheetReader.ReadSheet(ExcelSheetReader.SheetOfQuery(mConnection.Workbook, mSelectCommandText))
                read.TableName = dataTable.TableName
                dataTable.Merge(read, False, MissingSchemaAction.Add)
                Return read.Rows.Count
            Finally
                If opened Then mConnection.Close()
            End Try
        End Function
    End Class

End Namespace
