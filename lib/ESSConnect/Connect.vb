' Stands in for the maker's ESSConnect.Connect: the program's shared way to the database.
' Every text goes through the T-SQL stand-in (stubs/SqlServer), which rewrites it for PostgreSQL
' and runs it through Npgsql. The connection string is app.config's "Admission" unless set.
Imports System.Configuration
Imports System.Data.SqlClient
Imports SqlServer

Namespace ESSConnect
    Public Class Connect
        Private Shared mConnectionString As String

        ''' <summary>The PostgreSQL connection string; app.config's connection string "Admission" until set (tests point it at their own database).</summary>
        Public Shared Property ConnectionString As String
            Get
                If String.IsNullOrEmpty(mConnectionString) Then
                    Dim cs = ConfigurationManager.ConnectionStrings("Admission")
                    If cs Is Nothing Then Throw New ConfigurationErrorsException("app.config has no connection string named ""Admission"".")
                    mConnectionString = cs.ConnectionString
                End If
                Return mConnectionString
            End Get
            Set(value As String)
                mConnectionString = value
            End Set
        End Property

        Private Shared Function Server() As TSqlServer
            Return New TSqlServer(ConnectionString)
        End Function

        ''' <summary>Runs a T-SQL text (its values @parameters, if any) and returns its first result set.</summary>
        Public Shared Function SelectTable(ByVal sql As String, ByVal ParamArray parameters() As SqlParameter) As DataTable
            Return Server().Fill(sql, parameters)
        End Function

        ''' <summary>Runs a T-SQL text (one or more statements) and returns the rows it changed.</summary>
        Public Shared Function Execute(ByVal sql As String, ByVal ParamArray parameters() As SqlParameter) As Integer
            Return Server().ExecuteNonQuery(sql, parameters)
        End Function

        ''' <summary>The first column of the first row of the text's first result set.</summary>
        Public Shared Function ExecuteScalar(ByVal sql As String, ByVal ParamArray parameters() As SqlParameter) As Object
            Return Server().ExecuteScalar(sql, parameters)
        End Function

        ''' <summary>Runs a stored procedure (a PostgreSQL function in dbo returning a table).</summary>
        Public Shared Function SelectTableSP(ByVal name As String, ByVal ParamArray parameters() As SqlParameter) As DataTable
            Return Server().FillProcedure(name, parameters)
        End Function
    End Class
End Namespace
