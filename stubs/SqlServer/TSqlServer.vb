' Stands in for SQL Server itself: runs a T-SQL text (a batch: several statements, IF [NOT] EXISTS ... ELSE ...,
' IF <expr> BEGIN ... END) against PostgreSQL through Npgsql, one statement at a time in one transaction,
' each statement rewritten by TSqlRewriter. Results come back as SQL Server gives them: the first result set,
' its columns spelled as the query or the schema spells them (PostgreSQL folds unquoted names to lower case).
' Parameters come as System.Data.SqlClient.SqlParameter and go to PostgreSQL as Npgsql parameters.
Imports System.Data.SqlClient
Imports Npgsql
Imports NpgsqlTypes

Namespace SqlServer

    ''' <summary>One statement of a batch, or IF / BEGIN ... END around others.</summary>
    Public Class TSqlStatement
        Public Tokens As List(Of Tok)              ' a plain statement
        Public Condition As List(Of Tok)           ' IF <Condition> ThenPart [ELSE ElsePart]
        Public ThenPart As TSqlStatement
        Public ElsePart As TSqlStatement
        Public Block As List(Of TSqlStatement)     ' BEGIN ... END
    End Class

    Public Class TSqlBatch
        Private ReadOnly mToks As List(Of Tok)
        Private mPos As Integer

        ''' <summary>
        ''' Words missing from this set, such as CREATE, ALTER, MERGE, TRUNCATE or WHILE, do not end
        ''' a statement that lacks a ';'. So one written straight after another statement has its
        ''' tokens added to that statement, whereas SQL Server parses them as separate statements.
        ''' </summary>
        Private Shared ReadOnly StatementStarts As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "INSERT", "UPDATE", "DELETE", "IF", "BEGIN", "DECLARE", "PRINT", "RETURN", "EXEC", "EXECUTE", "COMMIT", "ROLLBACK"}

        Private Sub New(toks As List(Of Tok))
            mToks = toks
        End Sub

        ''' <summary>Splits a T-SQL text into its statements (T-SQL needs no ';' between them).</summary>
        Public Shared Function Parse(sql As String) As List(Of TSqlStatement)
            Dim b As New TSqlBatch(TSqlRewriter.Tokenize(sql))
            Return b.ParseBlock(False)
        End Function

        Private ReadOnly Property Cur As Tok
            Get
                Return If(mPos < mToks.Count, mToks(mPos), Nothing)
            End Get
        End Property

        Private Function ParseBlock(untilEnd As Boolean) As List(Of TSqlStatement)
            Dim r As New List(Of TSqlStatement)
            While mPos < mToks.Count
                If Cur.IsOp(";") Then mPos += 1 : Continue While
                If untilEnd AndAlso Cur.IsWord("END") Then mPos += 1 : Exit While
                Dim s = ParseStatement()
                If s IsNot Nothing Then r.Add(s)
            End While
            Return r
        End Function

        Private Function ParseStatement() As TSqlStatement
            While Cur IsNot Nothing AndAlso Cur.IsOp(";") : mPos += 1 : End While
            If Cur Is Nothing Then Return Nothing
            If Cur.IsWord("IF") Then
                mPos += 1
                Dim cond As New List(Of Tok)
                Dim depth = 0
                While Cur IsNot Nothing
                    If depth = 0 AndAlso Cur.Kind = TokKind.Word AndAlso (StatementStarts.Contains(Cur.Text) OrElse Cur.IsWord("SELECT", "SET")) AndAlso cond.Count > 0 Then Exit While
                    If Cur.IsOp("(") Then depth += 1
                    If Cur.IsOp(")") Then depth -= 1
                    cond.Add(Cur) : mPos += 1
                End While
                Dim s As New TSqlStatement With {.Condition = cond, .ThenPart = ParseStatement()}
                While Cur IsNot Nothing AndAlso Cur.IsOp(";") : mPos += 1 : End While
                If Cur IsNot Nothing AndAlso Cur.IsWord("ELSE") Then
                    mPos += 1
                    s.ElsePart = ParseStatement()
                End If
                Return s
            End If
            If Cur.IsWord("BEGIN") Then
                mPos += 1
                If Cur IsNot Nothing AndAlso Cur.IsWord("TRAN", "TRANSACTION") Then
                    mPos += 1
                    ' BEGIN TRAN becomes an empty block, so it opens no transaction of its own,
                    ' unlike SQL Server.
                    Return New TSqlStatement With {.Block = New List(Of TSqlStatement)}
                End If
                Return New TSqlStatement With {.Block = ParseBlock(True)}
            End If
            If Cur.IsWord("COMMIT", "ROLLBACK") Then
                ' The whole text runs in one transaction already.
                mPos += 1
                If Cur IsNot Nothing AndAlso Cur.IsWord("TRAN", "TRANSACTION") Then mPos += 1
                ' A ROLLBACK is dropped as well, so the work before it is still committed when the
                ' text ends without error, whereas SQL Server would undo that work.
                Return New TSqlStatement With {.Block = New List(Of TSqlStatement)}
            End If
            ' A plain statement: up to ';', END/ELSE of the enclosing block, or the start of the next statement.
            Dim toks As New List(Of Tok)
            Dim d = 0, caseDepth = 0
            Dim isInsert = Cur.IsWord("INSERT"), isWith = Cur.IsWord("WITH")
            Dim sawSource = False
            While Cur IsNot Nothing
                Dim t = Cur
                If d = 0 AndAlso caseDepth = 0 AndAlso toks.Count > 0 Then
                    If t.IsOp(";") Then mPos += 1 : Exit While
                    If t.IsWord("END", "ELSE") Then Exit While
                    If t.Kind = TokKind.Word AndAlso StatementStarts.Contains(t.Text) Then Exit While
                    If t.IsWord("SELECT") Then
                        Dim prev = toks(toks.Count - 1)
                        Dim continues = prev.IsWord("UNION", "ALL", "EXCEPT", "INTERSECT") OrElse ((isInsert OrElse isWith) AndAlso Not sawSource)
                        If Not continues Then Exit While
                        sawSource = True
                    End If
                    If t.IsWord("VALUES") Then sawSource = True
                End If
                If t.IsOp(";") AndAlso toks.Count = 0 Then mPos += 1 : Continue While
                If t.IsOp("(") Then d += 1
                If t.IsOp(")") Then d -= 1
                If t.IsWord("CASE") Then caseDepth += 1
                If t.IsWord("END") AndAlso caseDepth > 0 Then caseDepth -= 1
                toks.Add(t) : mPos += 1
            End While
            Return New TSqlStatement With {.Tokens = toks}
        End Function
    End Class

    ''' <summary>An error the database raised, with the PostgreSQL text the statement became.</summary>
    Public Class TSqlException
        Inherits Exception
        Public ReadOnly Property PostgreSql As String
        Public Sub New(inner As PostgresException, pg As String)
            MyBase.New(inner.MessageText & vbCrLf & "SQL: " & pg, inner)
            PostgreSql = pg
        End Sub
    End Class

    ''' <summary>Runs T-SQL texts against the PostgreSQL database named by a connection string.</summary>
    Public Class TSqlServer
        Private Shared ReadOnly mSchemas As New Dictionary(Of String, SchemaState)
        Private Shared ReadOnly mLock As New Object

        Private Class SchemaState
            Public Info As New SchemaInfo
            Public Spelling As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        End Class

        Public Property ConnectionString As String
        ''' <summary>Seconds a statement may run (SQL Server's default is 30; 0 waits for ever).</summary>
        Public Property CommandTimeout As Integer = 0

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>The first result set of the text (an empty table when it has none).</summary>
        Public Function Fill(sql As String, ParamArray parameters() As SqlParameter) As DataTable
            Dim res = Run(sql, parameters)
            Return If(res.Table, New DataTable())
        End Function

        ''' <summary>The rows the text's statements changed.</summary>
        Public Function ExecuteNonQuery(sql As String, ParamArray parameters() As SqlParameter) As Integer
            Return Run(sql, parameters).RowsAffected
        End Function

        ''' <summary>The first column of the first row of the first result set, or Nothing.</summary>
        Public Function ExecuteScalar(sql As String, ParamArray parameters() As SqlParameter) As Object
            Dim t = Run(sql, parameters).Table
            If t Is Nothing OrElse t.Rows.Count = 0 OrElse t.Columns.Count = 0 Then Return Nothing
            Return t.Rows(0)(0)
        End Function

        ''' <summary>A stored procedure: a PostgreSQL function of the same name returning a table, called with the parameters in order.</summary>
        Public Function FillProcedure(name As String, ParamArray parameters() As SqlParameter) As DataTable
            Dim args = String.Join(", ", (If(parameters, New SqlParameter() {})).Select(Function(p) ParamName(p)))
            Dim procName = If(name.Contains("."), name, "dbo." & name)
            Dim state = GetState()
            Using conn = Open()
                Using cmd As New NpgsqlCommand("SELECT * FROM " & procName & "(" & args & ")", conn)
                    cmd.CommandTimeout = CommandTimeout
                    AddParameters(cmd, parameters)
                    Using rd = cmd.ExecuteReader()
                        Return ReadTable(rd, state, Nothing)
                    End Using
                End Using
            End Using
        End Function

        Private Class RunResult
            Public Table As DataTable
            Public RowsAffected As Integer
        End Class

        Private Class RunContext
            Public Conn As NpgsqlConnection
            Public Tx As NpgsqlTransaction
            Public Rewriter As TSqlRewriter
            Public State As SchemaState
            Public Params As SqlParameter()
            Public Spell As Dictionary(Of String, String)
            Public Result As New RunResult
        End Class

        Private Function Run(sql As String, parameters As SqlParameter()) As RunResult
            Dim state = GetState()
            Dim stmts = TSqlBatch.Parse(sql)
            Using conn = Open()
                Dim ctx As New RunContext With {.Conn = conn, .State = state, .Params = parameters,
                    .Rewriter = New TSqlRewriter(state.Info), .Spell = QuerySpelling(sql)}
                ctx.Tx = conn.BeginTransaction()
                Try
                    For Each s In stmts
                        RunStatement(ctx, s)
                    Next
                    ctx.Tx.Commit()
                Catch
                    Try
                        ctx.Tx.Rollback()
                    Catch
                    End Try
                    ' Any error rolls back every statement the text already ran, whereas SQL
                    ' Server in autocommit mode keeps the statements that completed before the
                    ' failing one.
                    Throw
                End Try
                Return ctx.Result
            End Using
        End Function

        Private Sub RunStatement(ctx As RunContext, s As TSqlStatement)
            If s.Tokens IsNot Nothing Then
                If s.Tokens.Count = 0 Then Return
                ' These SET options are skipped. With NOCOUNT ON, SqlClient's ExecuteNonQuery
                ' would stop counting statements and return -1 when none count, but here
                ' RowsAffected still adds up the changed rows.
                If s.Tokens(0).IsWord("SET") AndAlso s.Tokens.Count >= 2 AndAlso s.Tokens(1).IsWord("NOCOUNT", "DATEFORMAT", "ANSI_NULLS", "QUOTED_IDENTIFIER", "XACT_ABORT") Then Return
                Dim pg = ctx.Rewriter.RewriteStatement(s.Tokens)
                Try
                    Using cmd = NewCommand(ctx, pg)
                        Using rd = cmd.ExecuteReader()
                            If rd.FieldCount > 0 Then
                                If ctx.Result.Table Is Nothing Then ctx.Result.Table = ReadTable(rd, ctx.State, ctx.Spell)
                            End If
                            If rd.RecordsAffected > 0 Then ctx.Result.RowsAffected += rd.RecordsAffected
                        End Using
                    End Using
                Catch ex As PostgresException
                    Throw New TSqlException(ex, pg)
                End Try
            ElseIf s.Condition IsNot Nothing Then
                Dim pg = "SELECT CASE WHEN " & ctx.Rewriter.RewriteCondition(s.Condition) & " THEN 1 ELSE 0 END"
                Dim yes As Boolean
                Try
                    Using cmd = NewCommand(ctx, pg)
                        yes = CInt(cmd.ExecuteScalar()) = 1
                    End Using
                Catch ex As PostgresException
                    Throw New TSqlException(ex, pg)
                End Try
                If yes Then
                    If s.ThenPart IsNot Nothing Then RunStatement(ctx, s.ThenPart)
                ElseIf s.ElsePart IsNot Nothing Then
                    RunStatement(ctx, s.ElsePart)
                End If
            ElseIf s.Block IsNot Nothing Then
                For Each x In s.Block
                    RunStatement(ctx, x)
                Next
            End If
        End Sub

        Private Function NewCommand(ctx As RunContext, pg As String) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(pg, ctx.Conn, ctx.Tx)
            cmd.CommandTimeout = CommandTimeout
            AddParameters(cmd, ctx.Params)
            Return cmd
        End Function

        Private Function Open() As NpgsqlConnection
            Dim conn As New NpgsqlConnection(ConnectionString)
            conn.Open()
            Return conn
        End Function

        ' ---------------------------------------------------------------- parameters

        Private Shared Function ParamName(p As SqlParameter) As String
            Return If(p.ParameterName.StartsWith("@"), p.ParameterName, "@" & p.ParameterName)
        End Function

        Private Shared Sub AddParameters(cmd As NpgsqlCommand, parameters As SqlParameter())
            If parameters Is Nothing Then Return
            For Each p In parameters
                If p Is Nothing Then Continue For
                ' A parameter whose Value is Nothing reaches the server as NULL here, while
                ' SqlClient treats such a parameter as not supplied.
                Dim np As New NpgsqlParameter(ParamName(p).Substring(1), If(p.Value, DBNull.Value))
                Dim t = PgType(p)
                If t.HasValue Then np.NpgsqlDbType = t.Value
                If Not cmd.Parameters.Contains(np.ParameterName) Then cmd.Parameters.Add(np)
            Next
        End Sub

        ' The SQL type a caller set (so a DBNull still reaches the server typed); Nothing lets Npgsql infer it from the value.
        Private Shared Function PgType(p As SqlParameter) As NpgsqlDbType?
            Dim v = p.Value
            Dim typed = v Is Nothing OrElse v Is DBNull.Value OrElse p.SqlDbType <> SqlDbType.NVarChar OrElse TypeOf v Is String
            If Not typed Then Return Nothing
            Select Case p.SqlDbType
                Case SqlDbType.Bit : Return NpgsqlDbType.Boolean
                Case SqlDbType.Int : Return NpgsqlDbType.Integer
                Case SqlDbType.BigInt : Return NpgsqlDbType.Bigint
                Case SqlDbType.SmallInt, SqlDbType.TinyInt : Return NpgsqlDbType.Smallint
                Case SqlDbType.Float : Return NpgsqlDbType.Double
                Case SqlDbType.Real : Return NpgsqlDbType.Real
                Case SqlDbType.Decimal, SqlDbType.Money, SqlDbType.SmallMoney : Return NpgsqlDbType.Numeric
                Case SqlDbType.DateTime, SqlDbType.DateTime2, SqlDbType.SmallDateTime : Return NpgsqlDbType.Timestamp
                Case SqlDbType.Date : Return NpgsqlDbType.Date
                Case SqlDbType.Time : Return NpgsqlDbType.Time
                Case SqlDbType.NVarChar, SqlDbType.VarChar, SqlDbType.NChar, SqlDbType.Char, SqlDbType.NText, SqlDbType.Text : Return NpgsqlDbType.Text
                Case SqlDbType.UniqueIdentifier : Return NpgsqlDbType.Uuid
            End Select
            Return Nothing
        End Function

        ' ---------------------------------------------------------------- results

        ''' <summary>The spelling of each name as the query text writes it (first time it appears).</summary>
        Private Shared Function QuerySpelling(sql As String) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each t In TSqlRewriter.Tokenize(sql)
                If (t.Kind = TokKind.Word OrElse t.Kind = TokKind.Quoted) AndAlso Not d.ContainsKey(t.Text) Then d(t.Text) = t.Text
            Next
            Return d
        End Function

        Private Shared Function ReadTable(rd As NpgsqlDataReader, state As SchemaState, spell As Dictionary(Of String, String)) As DataTable
            Dim dt As New DataTable()
            For i = 0 To rd.FieldCount - 1
                Dim name = rd.GetName(i)
                Dim s As String = Nothing
                If spell IsNot Nothing AndAlso spell.TryGetValue(name, s) Then
                    name = s
                ElseIf state.Spelling.TryGetValue(name, s) Then
                    name = s
                ElseIf name = "?column?" Then
                    name = ""
                End If
                If name = "" Then name = "Column" & (i + 1).ToString()
                ' duplicate names get 1, 2, ... as SqlDataAdapter gives them
                Dim unique = name, k = 0
                While dt.Columns.Contains(unique)
                    k += 1 : unique = name & k.ToString()
                End While
                Dim ft = rd.GetFieldType(i)
                dt.Columns.Add(unique, If(ft, GetType(Object)))
            Next
            Dim vals(rd.FieldCount - 1) As Object
            dt.BeginLoadData()
            While rd.Read()
                rd.GetValues(vals)
                dt.LoadDataRow(vals, True)
            End While
            dt.EndLoadData()
            Return dt
        End Function

        ' ---------------------------------------------------------------- schema

        Private Function GetState() As SchemaState
            SyncLock mLock
                Dim st As SchemaState = Nothing
                ' Columns, function kinds and spellings are read once per connection string and
                ' kept for the life of the process. Tables or columns created later are therefore
                ' not in the SchemaInfo the rewriter gets, while SQL Server always works from its
                ' current schema.
                If mSchemas.TryGetValue(ConnectionString, st) Then Return st
                st = New SchemaState
                Using conn = Open()
                    Using cmd As New NpgsqlCommand("SELECT table_name::text, column_name::text, data_type::text, udt_name::text FROM information_schema.columns WHERE table_schema = 'dbo'", conn)
                        Using rd = cmd.ExecuteReader()
                            While rd.Read()
                                st.Info.AddColumn(rd.GetString(0), rd.GetString(1), If(rd.GetString(2) = "USER-DEFINED", rd.GetString(3), rd.GetString(2)))
                            End While
                        End Using
                    End Using
                    Using cmd As New NpgsqlCommand("SELECT p.proname::text, format_type(p.prorettype, NULL) FROM pg_proc p JOIN pg_namespace n ON n.oid = p.pronamespace WHERE n.nspname = 'dbo'", conn)
                        Using rd = cmd.ExecuteReader()
                            While rd.Read()
                                Dim k = SchemaInfo.KindOf(rd.GetString(1))
                                Dim old As String = Nothing
                                If st.Info.FunctionKinds.TryGetValue(rd.GetString(0), old) AndAlso old <> k Then k = "m"
                                st.Info.FunctionKinds(rd.GetString(0)) = k
                            End While
                        End Using
                    End Using
                    Using cmd As New NpgsqlCommand("SELECT to_regclass('dbo.tsql_spelling') IS NOT NULL", conn)
                        If CBool(cmd.ExecuteScalar()) Then
                            Using cmd2 As New NpgsqlCommand("SELECT name_lower, spelling FROM dbo.tsql_spelling", conn)
                                Using rd = cmd2.ExecuteReader()
                                    While rd.Read()
                                        st.Spelling(rd.GetString(0)) = rd.GetString(1)
                                    End While
                                End Using
                            End Using
                        End If
                    End Using
                End Using
                mSchemas(ConnectionString) = st
                Return st
            End SyncLock
        End Function
    End Class
End Namespace
