' Stands in for SQL Server's T-SQL dialect: rewrites one T-SQL statement into PostgreSQL.
' The batch (several statements, IF ... ELSE, BEGIN ... END) is split by TSqlBatch and run by TSqlServer;
' the T-SQL built-ins that stay as calls (ISNULL, LEN, CHARINDEX, GETDATE, + on text, bit = 0/1 ...)
' are PostgreSQL functions and operators made by tsql_builtins.sql.
Imports System.Text

Namespace SqlServer

    Public Enum TokKind
        Word        ' identifier or keyword, unquoted
        Quoted      ' [name] or "name": Text is the bare name
        Str         ' 'text' (an N prefix is dropped): Text is the value
        Num
        Var         ' @name, @@IDENTITY
        Op          ' operators and punctuation, one of ( ) , ; . and the rest
    End Enum

    Public Class Tok
        Public Kind As TokKind
        Public Text As String
        Public Sub New(k As TokKind, t As String)
            Kind = k : Text = t
        End Sub
        Public ReadOnly Property Upper As String
            Get
                Return If(Kind = TokKind.Word, Text.ToUpperInvariant(), "")
            End Get
        End Property
        Public Function IsWord(ParamArray words() As String) As Boolean
            If Kind <> TokKind.Word Then Return False
            For Each w In words
                If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function
        Public Function IsOp(s As String) As Boolean
            Return Kind = TokKind.Op AndAlso Text = s
        End Function
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>A token, or a parenthesised group of nodes.</summary>
    Public Class Node
        Public Tok As Tok
        Public Items As List(Of Node)
        Public ReadOnly Property IsGroup As Boolean
            Get
                Return Items IsNot Nothing
            End Get
        End Property
        Public Function IsWord(ParamArray words() As String) As Boolean
            Return Tok IsNot Nothing AndAlso Tok.IsWord(words)
        End Function
        Public Function IsOp(s As String) As Boolean
            Return Tok IsNot Nothing AndAlso Tok.IsOp(s)
        End Function
        Public Shared Function Of_(t As Tok) As Node
            Return New Node With {.Tok = t}
        End Function
        Public Shared Function W(text As String) As Node
            Return New Node With {.Tok = New Tok(TokKind.Word, text)}
        End Function
    End Class

    ''' <summary>What the rewriter knows of the database: column types (for '' written into a number and the like) and dbo function result types.</summary>
    Public Class SchemaInfo
        ''' <summary>column name (lower case) -> "n" number, "t" text, "b" bit, "d" date, "m" differs between tables.</summary>
        Public ColumnKinds As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        ''' <summary>"table.column" (lower case) -> kind.</summary>
        Public TableColumnKinds As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        ''' <summary>dbo function name -> kind of its result.</summary>
        Public FunctionKinds As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Shared Function KindOf(pgType As String) As String
            Select Case pgType.ToLowerInvariant()
                Case "integer", "smallint", "bigint", "double precision", "real", "numeric" : Return "n"
                Case "boolean" : Return "b"
                Case "text", "citext", "character varying", "character", "user-defined" : Return "t"
                Case Else
                    If pgType.StartsWith("timestamp") OrElse pgType = "date" OrElse pgType.StartsWith("time") Then Return "d"
                    Return "?"
            End Select
        End Function

        Public Sub AddColumn(table As String, column As String, pgType As String)
            Dim k = KindOf(pgType)
            TableColumnKinds(table & "." & column) = k
            Dim old As String = Nothing
            If ColumnKinds.TryGetValue(column, old) Then
                If old <> k Then ColumnKinds(column) = "m"
            Else
                ColumnKinds(column) = k
            End If
        End Sub

        Public Function ColumnKind(column As String) As String
            Dim k As String = Nothing
            If ColumnKinds.TryGetValue(column, k) Then Return k
            Return "?"
        End Function
    End Class

    Public Class TSqlRewriter

        ' Words PostgreSQL reserves: a [bracketed] name that is one of them is quoted in lower case.
        Private Shared ReadOnly Reserved As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "all", "analyse", "analyze", "and", "any", "array", "as", "asc", "asymmetric", "both", "case", "cast", "check",
            "collate", "column", "constraint", "create", "current_catalog", "current_date", "current_role", "current_time",
            "current_timestamp", "current_user", "default", "deferrable", "desc", "distinct", "do", "else", "end", "except",
            "false", "fetch", "for", "foreign", "from", "grant", "group", "having", "in", "initially", "intersect", "into",
            "lateral", "leading", "limit", "localtime", "localtimestamp", "not", "null", "offset", "on", "only", "or", "order",
            "placing", "primary", "references", "returning", "select", "session_user", "some", "symmetric", "table", "then",
            "to", "trailing", "true", "union", "unique", "user", "using", "variadic", "when", "where", "window", "with",
            "authorization", "binary", "collation", "concurrently", "cross", "current_schema", "freeze", "full", "ilike",
            "inner", "is", "isnull", "join", "left", "like", "natural", "notnull", "outer", "overlaps", "right", "similar",
            "tablesample", "verbose"}

        Private ReadOnly mSchema As SchemaInfo

        Public Sub New(Optional schema As SchemaInfo = Nothing)
            mSchema = If(schema, New SchemaInfo())
        End Sub

        ' ---------------------------------------------------------------- tokens

        Public Shared Function Tokenize(sql As String) As List(Of Tok)
            Dim r As New List(Of Tok)
            Dim i = 0, n = sql.Length
            While i < n
                Dim c = sql(i)
                If Char.IsWhiteSpace(c) Then
                    i += 1
                ElseIf c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                    While i < n AndAlso sql(i) <> vbLf : i += 1 : End While
                ElseIf c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                    Dim e = sql.IndexOf("*/", i + 2)
                    i = If(e < 0, n, e + 2)
                ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c AndAlso (i = 0 OrElse Not IsIdentChar(sql(i - 1)))) Then
                    If c <> "'"c Then i += 1
                    Dim sb As New StringBuilder()
                    i += 1
                    ' An unterminated string runs to the end of the text here, unlike SQL Server,
                    ' which raises an unclosed quotation mark error.
                    While i < n
                        If sql(i) = "'"c Then
                            If i + 1 < n AndAlso sql(i + 1) = "'"c Then
                                sb.Append("'"c) : i += 2
                            Else
                                i += 1 : Exit While
                            End If
                        Else
                            sb.Append(sql(i)) : i += 1
                        End If
                    End While
                    r.Add(New Tok(TokKind.Str, sb.ToString()))
                ElseIf c = "["c Then
                    ' The bracketed name ends at the first ], so a doubled ]] inside it is not
                    ' read as one ], unlike SQL Server. An unclosed [ takes the rest of the text
                    ' without an error.
                    Dim e = sql.IndexOf("]"c, i + 1)
                    If e < 0 Then e = n
                    r.Add(New Tok(TokKind.Quoted, sql.Substring(i + 1, e - i - 1)))
                    i = e + 1
                ElseIf c = """"c Then
                    ' A doubled "" inside a quoted name is not read as one quote here, unlike SQL
                    ' Server, which reads "" as a single quote in a quoted identifier.
                    Dim e = sql.IndexOf(""""c, i + 1)
                    If e < 0 Then e = n
                    r.Add(New Tok(TokKind.Quoted, sql.Substring(i + 1, e - i - 1)))
                    i = e + 1
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                    Dim s = i
                    While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                    If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) AndAlso i + 1 < n AndAlso (Char.IsDigit(sql(i + 1)) OrElse sql(i + 1) = "-"c OrElse sql(i + 1) = "+"c) Then
                        i += 2
                        While i < n AndAlso Char.IsDigit(sql(i)) : i += 1 : End While
                    End If
                    r.Add(New Tok(TokKind.Num, sql.Substring(s, i - s)))
                ElseIf c = "@"c Then
                    Dim s = i
                    i += 1
                    If i < n AndAlso sql(i) = "@"c Then i += 1
                    While i < n AndAlso IsIdentChar(sql(i)) : i += 1 : End While
                    r.Add(New Tok(TokKind.Var, sql.Substring(s, i - s)))
                ElseIf IsIdentStart(c) Then
                    Dim s = i
                    While i < n AndAlso IsIdentChar(sql(i)) : i += 1 : End While
                    r.Add(New Tok(TokKind.Word, sql.Substring(s, i - s)))
                Else
                    Dim two = If(i + 1 < n, sql.Substring(i, 2), "")
                    If two = "<>" OrElse two = "!=" OrElse two = "<=" OrElse two = ">=" OrElse two = "::" OrElse two = "||" OrElse two = "!<" OrElse two = "!>" Then
                        r.Add(New Tok(TokKind.Op, two)) : i += 2
                    Else
                        r.Add(New Tok(TokKind.Op, c.ToString())) : i += 1
                    End If
                End If
            End While
            Return r
        End Function

        Private Shared Function IsIdentStart(c As Char) As Boolean
            Return Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c
        End Function

        Private Shared Function IsIdentChar(c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "$"c OrElse c = "#"c
        End Function

        ''' <summary>Nests the tokens of one statement by their parentheses.</summary>
        Public Shared Function Nest(toks As IList(Of Tok)) As List(Of Node)
            Dim stack As New Stack(Of List(Of Node))
            Dim cur As New List(Of Node)
            For Each t In toks
                If t.IsOp("(") Then
                    stack.Push(cur)
                    Dim g As New Node With {.Items = New List(Of Node)}
                    cur.Add(g)
                    cur = g.Items
                ElseIf t.IsOp(")") AndAlso stack.Count > 0 Then
                    cur = stack.Pop()
                Else
                    cur.Add(Node.Of_(t))
                End If
            Next
            While stack.Count > 0 : cur = stack.Pop() : End While
            Return cur
        End Function

        ' ---------------------------------------------------------------- statements

        ''' <summary>Rewrites one T-SQL statement (no IF / BEGIN ... END) into PostgreSQL.</summary>
        Public Function RewriteStatement(toks As IList(Of Tok)) As String
            Dim nodes = Nest(toks)
            If nodes.Count = 0 Then Return ""
            If nodes(0).IsWord("INSERT") AndAlso nodes.Count > 1 AndAlso Not nodes(1).IsWord("INTO") Then
                nodes.Insert(1, Node.W("INTO"))
            End If
            If nodes(0).IsWord("DELETE") AndAlso nodes.Count > 1 AndAlso Not nodes(1).IsWord("FROM") Then
                nodes.Insert(1, Node.W("FROM"))
            End If
            If nodes(0).IsWord("INSERT") Then EmptyIntoNumberInInsert(nodes)
            If nodes(0).IsWord("UPDATE") Then nodes = RewriteUpdate(nodes)
            Return EmitList(nodes)
        End Function

        ''' <summary>Rewrites a condition (the part after IF) into a PostgreSQL boolean expression.</summary>
        Public Function RewriteCondition(toks As IList(Of Tok)) As String
            Return EmitList(Nest(toks))
        End Function

        ' INSERT INTO t (c1, c2) VALUES ('', ...): SQL Server writes 0 into a number column for ''.
        Private Sub EmptyIntoNumberInInsert(nodes As List(Of Node))
            Dim iCols = -1, table As String = Nothing
            For i = 2 To nodes.Count - 1
                If nodes(i).IsGroup Then
                    iCols = i
                    If nodes(i - 1).Tok IsNot Nothing Then table = nodes(i - 1).Tok.Text
                    Exit For
                End If
            Next
            If iCols < 0 OrElse table Is Nothing Then Return
            Dim cols = SplitByComma(nodes(iCols).Items)
            For i = iCols + 1 To nodes.Count - 1
                If Not nodes(i).IsGroup Then Continue For
                If Not (nodes(i - 1).IsWord("VALUES") OrElse nodes(i - 1).IsOp(",")) Then Continue For
                Dim vals = SplitByComma(nodes(i).Items)
                For k = 0 To Math.Min(cols.Count, vals.Count) - 1
                    If cols(k).Count = 1 AndAlso vals(k).Count = 1 AndAlso vals(k)(0).Tok IsNot Nothing AndAlso vals(k)(0).Tok.Kind = TokKind.Str AndAlso vals(k)(0).Tok.Text.Trim() = "" Then
                        Dim kind As String = Nothing
                        ' Kind "n" also covers numeric columns. For those, SQL Server raises a
                        ' conversion error on '' instead of storing 0, but here the 0 is written
                        ' all the same.
                        If mSchema.TableColumnKinds.TryGetValue(table & "." & cols(k)(0).Tok.Text, kind) AndAlso kind = "n" Then
                            vals(k)(0).Tok = New Tok(TokKind.Num, "0")
                        End If
                    End If
                Next
            Next
        End Sub

        ' UPDATE x SET ... FROM t a JOIN b ON ... WHERE ...  ->  UPDATE t a SET ... FROM b WHERE <on> AND (<where>)
        Private Function RewriteUpdate(nodes As List(Of Node)) As List(Of Node)
            Dim iSet = nodes.FindIndex(Function(x) x.IsWord("SET"))
            If iSet < 0 Then Return nodes
            Dim iFrom = -1, iWhere = -1
            For i = iSet + 1 To nodes.Count - 1
                If iFrom < 0 AndAlso nodes(i).IsWord("FROM") Then iFrom = i
                If nodes(i).IsWord("WHERE") Then iWhere = i : Exit For
            Next
            Dim target = nodes.GetRange(1, iSet - 1)
            Dim setEnd = If(iFrom >= 0, iFrom, If(iWhere >= 0, iWhere, nodes.Count))
            Dim setItems = SplitByComma(nodes.GetRange(iSet + 1, setEnd - iSet - 1))
            ' SET targets are bare column names in PostgreSQL.
            For Each it In setItems
                Dim iEq = it.FindIndex(Function(x) x.IsOp("="))
                If iEq > 1 Then it.RemoveRange(0, iEq - 1)
            Next
            Dim setList = JoinByComma(setItems)
            Dim whereNodes = If(iWhere >= 0, nodes.GetRange(iWhere + 1, nodes.Count - iWhere - 1), New List(Of Node))
            Dim result As New List(Of Node)
            result.Add(nodes(0))
            If iFrom < 0 Then
                result.AddRange(target) : result.Add(Node.W("SET")) : result.AddRange(setList)
                If iWhere >= 0 Then result.Add(Node.W("WHERE")) : result.AddRange(whereNodes)
                Return result
            End If
            Dim fromNodes = nodes.GetRange(iFrom + 1, If(iWhere >= 0, iWhere, nodes.Count) - iFrom - 1)
            Dim items = SplitFromItems(fromNodes)
            Dim targetName = target(target.Count - 1).Tok.Text
            Dim k = -1
            ' UPDATE a ... FROM T a, or UPDATE T ... FROM T a: both name the FROM's T a.
            For i = 0 To items.Count - 1
                If String.Equals(items(i).Alias, targetName, StringComparison.OrdinalIgnoreCase) Then k = i : Exit For
            Next
            If k < 0 Then
                For i = 0 To items.Count - 1
                    If String.Equals(items(i).Name, targetName, StringComparison.OrdinalIgnoreCase) Then k = i : Exit For
                Next
            End If
            Dim conds As New List(Of List(Of Node))
            Dim fromOut As New List(Of Node)
            If k < 0 OrElse Not (items(k).Join = "" OrElse items(k).Join = "INNER" OrElse items(k).Join = ",") Then
                ' The target is not in FROM (already PostgreSQL's form), or is outer-joined: leave the FROM as it is.
                result.AddRange(target) : result.Add(Node.W("SET")) : result.AddRange(setList)
                result.Add(Node.W("FROM")) : result.AddRange(fromNodes)
                If iWhere >= 0 Then result.Add(Node.W("WHERE")) : result.AddRange(whereNodes)
                Return result
            End If
            Dim anyOuter = items.Any(Function(x) x.Join <> "" AndAlso x.Join <> "INNER" AndAlso x.Join <> "," AndAlso x.Join <> "CROSS")
            If items(k).On IsNot Nothing Then conds.Add(items(k).On)
            Dim first = True
            For i = 0 To items.Count - 1
                If i = k Then Continue For
                Dim it = items(i)
                If first Then
                    fromOut.AddRange(it.Ref)
                    If it.On IsNot Nothing Then conds.Add(it.On)
                    first = False
                ElseIf Not anyOuter AndAlso (it.Join = "INNER" OrElse it.Join = "," OrElse it.Join = "CROSS") Then
                    fromOut.Add(Node.Of_(New Tok(TokKind.Op, ",")))
                    fromOut.AddRange(it.Ref)
                    If it.On IsNot Nothing Then conds.Add(it.On)
                Else
                    fromOut.AddRange(it.JoinNodes) : fromOut.AddRange(it.Ref)
                    If it.On IsNot Nothing Then fromOut.Add(Node.W("ON")) : fromOut.AddRange(it.On)
                End If
            Next
            result.AddRange(items(k).Ref)
            result.Add(Node.W("SET")) : result.AddRange(setList)
            If fromOut.Count > 0 Then result.Add(Node.W("FROM")) : result.AddRange(fromOut)
            If iWhere >= 0 Then conds.Add(whereNodes)
            If conds.Count > 0 Then
                result.Add(Node.W("WHERE"))
                For i = 0 To conds.Count - 1
                    If i > 0 Then result.Add(Node.W("AND"))
                    result.Add(New Node With {.Items = conds(i)})
                Next
            End If
            Return result
        End Function

        Private Class FromItem
            Public Join As String = ""          ' "", ",", INNER, LEFT, RIGHT, FULL, CROSS
            Public JoinNodes As New List(Of Node)
            Public Ref As New List(Of Node)
            Public [On] As List(Of Node)
            Public Name As String
            Public [Alias] As String
        End Class

        Private Shared Function SplitFromItems(nodes As List(Of Node)) As List(Of FromItem)
            Dim r As New List(Of FromItem)
            Dim cur As New FromItem
            Dim inOn = False
            Dim i = 0
            While i < nodes.Count
                Dim nd = nodes(i)
                Dim joinStart = nd.IsOp(",") OrElse nd.IsWord("JOIN", "INNER", "LEFT", "RIGHT", "FULL", "CROSS")
                If joinStart Then
                    r.Add(cur)
                    cur = New FromItem
                    inOn = False
                    If nd.IsOp(",") Then
                        cur.Join = "," : cur.JoinNodes.Add(nd) : i += 1
                    Else
                        cur.Join = If(nd.IsWord("JOIN"), "INNER", nd.Tok.Upper)
                        While i < nodes.Count AndAlso Not nodes(i).IsWord("JOIN")
                            cur.JoinNodes.Add(nodes(i)) : i += 1
                        End While
                        If i < nodes.Count Then cur.JoinNodes.Add(nodes(i)) : i += 1
                    End If
                    Continue While
                End If
                If nd.IsWord("ON") AndAlso Not inOn Then
                    inOn = True : cur.On = New List(Of Node) : i += 1 : Continue While
                End If
                If inOn Then cur.On.Add(nd) Else cur.Ref.Add(nd)
                i += 1
            End While
            r.Add(cur)
            For Each it In r
                Dim words = it.Ref.Where(Function(x) x.Tok IsNot Nothing AndAlso (x.Tok.Kind = TokKind.Word OrElse x.Tok.Kind = TokKind.Quoted) AndAlso Not x.IsWord("AS")).ToList()
                Dim iLastDot = it.Ref.FindLastIndex(Function(x) x.IsOp("."))
                If it.Ref.Count > 0 AndAlso it.Ref(0).IsGroup Then
                    it.Alias = If(words.Count > 0, words(words.Count - 1).Tok.Text, Nothing)
                ElseIf words.Count > 0 Then
                    ' name, schema.name, name alias, name AS alias
                    Dim nameIdx = If(iLastDot >= 0, iLastDot + 1, 0)
                    it.Name = it.Ref(nameIdx).Tok.Text
                    If it.Ref.Count > nameIdx + 1 Then it.Alias = words(words.Count - 1).Tok.Text
                End If
            Next
            Return r
        End Function

        Private Shared Function SplitByComma(nodes As List(Of Node)) As List(Of List(Of Node))
            Dim r As New List(Of List(Of Node))
            Dim cur As New List(Of Node)
            For Each nd In nodes
                If nd.IsOp(",") Then
                    r.Add(cur) : cur = New List(Of Node)
                Else
                    cur.Add(nd)
                End If
            Next
            r.Add(cur)
            Return r
        End Function

        Private Shared Function JoinByComma(parts As List(Of List(Of Node))) As List(Of Node)
            Dim r As New List(Of Node)
            For i = 0 To parts.Count - 1
                If i > 0 Then r.Add(Node.Of_(New Tok(TokKind.Op, ",")))
                r.AddRange(parts(i))
            Next
            Return r
        End Function

        ' ---------------------------------------------------------------- expressions

        ''' <summary>Emits one level of nodes (a statement or the inside of parentheses) as PostgreSQL.</summary>
        Private Function EmitList(nodesIn As List(Of Node)) As String
            Dim nodes = New List(Of Node)(nodesIn)
            ' SELECT [DISTINCT] TOP n ... -> SELECT ... LIMIT n
            Dim limit As String = Nothing
            Dim iSel = nodes.FindIndex(Function(x) x.IsWord("SELECT"))
            If iSel >= 0 Then
                Dim j = iSel + 1
                If j < nodes.Count AndAlso nodes(j).IsWord("DISTINCT", "ALL") Then j += 1
                If j + 1 < nodes.Count AndAlso nodes(j).IsWord("TOP") Then
                    limit = If(nodes(j + 1).IsGroup, EmitList(nodes(j + 1).Items), nodes(j + 1).Tok.Text)
                    nodes.RemoveRange(j, 2)
                    ' With PERCENT dropped, TOP 10 PERCENT becomes LIMIT 10 rows, unlike SQL
                    ' Server, which returns that share of the rows. WITH TIES is not handled.
                    If j < nodes.Count AndAlso nodes(j).IsWord("PERCENT") Then nodes.RemoveAt(j) ' not used by the program
                End If
            End If
            ' Literals: '' into / compared with a number column becomes 0; a number compared with a text column is quoted.
            FixLiteralComparisons(nodes)

            Dim sb As New StringBuilder()
            Dim inOrder = False, orderDesc = False, orderHasNulls = False
            Dim i = 0
            While i < nodes.Count
                Dim nd = nodes(i)
                If inOrder Then
                    If nd.IsOp(",") OrElse nd.IsWord("LIMIT", "OFFSET", "FOR", "UNION", "EXCEPT", "INTERSECT", "ROWS", "RANGE", "FETCH") Then
                        If Not orderHasNulls Then sb.Append(If(orderDesc, " NULLS LAST", " NULLS FIRST"))
                        orderDesc = False : orderHasNulls = False
                        If Not nd.IsOp(",") Then inOrder = False
                    ElseIf nd.IsWord("DESC") Then
                        orderDesc = True
                    ElseIf nd.IsWord("NULLS") Then
                        orderHasNulls = True
                    End If
                End If
                If nd.IsWord("ORDER") AndAlso i + 1 < nodes.Count AndAlso nodes(i + 1).IsWord("BY") Then
                    Append(sb, "ORDER BY")
                    inOrder = True : orderDesc = False : orderHasNulls = False
                    i += 2
                    Continue While
                End If
                ' function calls
                If nd.Tok IsNot Nothing AndAlso nd.Tok.Kind = TokKind.Word AndAlso i + 1 < nodes.Count AndAlso nodes(i + 1).IsGroup AndAlso Not (i > 0 AndAlso nodes(i - 1).IsOp(".")) Then
                    Dim f = EmitFunction(nd.Tok.Text, nodes(i + 1).Items)
                    If f IsNot Nothing Then
                        Append(sb, f)
                        i += 2
                        Continue While
                    End If
                End If
                Append(sb, EmitNode(nd))
                i += 1
            End While
            If inOrder AndAlso Not orderHasNulls Then sb.Append(If(orderDesc, " NULLS LAST", " NULLS FIRST"))
            If limit IsNot Nothing Then sb.Append(" LIMIT " & limit)
            Return sb.ToString()
        End Function

        Private Shared Sub Append(sb As StringBuilder, s As String)
            If sb.Length > 0 Then
                Dim last = sb(sb.Length - 1)
                Dim first = If(s.Length > 0, s(0), " "c)
                If Not (last = "."c OrElse last = "("c OrElse first = "."c OrElse first = ","c OrElse first = ")"c OrElse (last = ":"c AndAlso first <> ":"c) OrElse (first = ":"c AndAlso s.StartsWith("::"))) Then sb.Append(" "c)
            End If
            sb.Append(s)
        End Sub

        Private Function EmitNode(nd As Node) As String
            If nd.IsGroup Then Return "(" & EmitList(nd.Items) & ")"
            Dim t = nd.Tok
            Select Case t.Kind
                Case TokKind.Str
                    Return "'" & t.Text.Replace("'", "''") & "'"
                Case TokKind.Quoted
                    Return QuoteName(t.Text)
                Case TokKind.Var
                    ' @@IDENTITY and SCOPE_IDENTITY() both become dbo.tsql_identity() here, unlike
                    ' SQL Server, where @@IDENTITY can also return a value inserted by a trigger
                    ' in another scope.
                    If String.Equals(t.Text, "@@IDENTITY", StringComparison.OrdinalIgnoreCase) Then Return "dbo.tsql_identity()"
                    Return t.Text
                Case Else
                    Return t.Text
            End Select
        End Function

        ''' <summary>[Name]: a plain name stays unquoted (PostgreSQL folds it as the schema does); a reserved word is quoted in lower case; anything else is quoted as written.</summary>
        Public Shared Function QuoteName(name As String) As String
            Dim plain = name.Length > 0 AndAlso (Char.IsLetter(name(0)) OrElse name(0) = "_"c) AndAlso name.All(Function(c) Char.IsLetterOrDigit(c) OrElse c = "_"c)
            If plain Then
                If Reserved.Contains(name) Then Return """" & name.ToLowerInvariant() & """"
                Return name
            End If
            Return """" & name.Replace("""", """""") & """"
        End Function

        ' CONVERT, CAST, IIF, DATEDIFF, DATEADD, DATEPART, SCOPE_IDENTITY, ISNULL(text, number); Nothing = an ordinary call.
        Private Function EmitFunction(name As String, args As List(Of Node)) As String
            Select Case name.ToUpperInvariant()
                Case "CONVERT"
                    Dim a = SplitByComma(args)
                    If a.Count < 2 Then Return Nothing
                    Dim typeName = If(a(0).Count > 0 AndAlso a(0)(0).Tok IsNot Nothing, a(0)(0).Tok.Text, "")
                    Dim typeArg = If(a(0).Count > 1 AndAlso a(0)(1).IsGroup, EmitList(a(0)(1).Items), Nothing)
                    Dim pgType = MapType(typeName, typeArg)
                    Dim expr = EmitList(a(1))
                    If a.Count >= 3 AndAlso pgType.StartsWith("varchar") OrElse a.Count >= 3 AndAlso pgType = "text" Then
                        Dim fmt = DateStyle(EmitList(a(2)).Trim())
                        If fmt IsNot Nothing Then Return "to_char(CAST(" & expr & " AS timestamp), '" & fmt & "')"
                    End If
                    If pgType = "int" Then Return "dbo.tsql_int(" & expr & ")" ' SQL Server drops the fraction where PostgreSQL rounds
                    Return "CAST(" & expr & " AS " & pgType & ")"
                Case "CAST"
                    Dim iAs = args.FindLastIndex(Function(x) x.IsWord("AS"))
                    If iAs < 0 OrElse iAs + 1 >= args.Count Then Return Nothing
                    Dim typeName = args(iAs + 1).Tok.Text
                    Dim typeArg = If(iAs + 2 < args.Count AndAlso args(iAs + 2).IsGroup, EmitList(args(iAs + 2).Items), Nothing)
                    Return "CAST(" & EmitList(args.GetRange(0, iAs)) & " AS " & MapType(typeName, typeArg) & ")"
                Case "IIF"
                    Dim a = SplitByComma(args)
                    If a.Count <> 3 Then Return Nothing
                    Return "(CASE WHEN " & EmitList(a(0)) & " THEN " & EmitList(a(1)) & " ELSE " & EmitList(a(2)) & " END)"
                Case "DATEDIFF", "DATEADD"
                    Dim a = SplitByComma(args)
                    If a.Count <> 3 OrElse a(0).Count <> 1 Then Return Nothing
                    Return "dbo." & name.ToLowerInvariant() & "('" & DatePart(a(0)(0).Tok.Text) & "', " & EmitList(a(1)) & ", " & EmitList(a(2)) & ")"
                Case "DATEPART"
                    Dim a = SplitByComma(args)
                    If a.Count <> 2 OrElse a(0).Count <> 1 Then Return Nothing
                    Dim part = DatePart(a(0)(0).Tok.Text)
                    ' Sunday is always 1 here, so the result matches SQL Server only under its
                    ' default SET DATEFIRST 7. SQL Server shifts this number when DATEFIRST is
                    ' changed.
                    If part = "weekday" Then Return "(CAST(date_part('dow', " & EmitList(a(1)) & ") AS int) + 1)"
                    Return "CAST(date_part('" & part & "', " & EmitList(a(1)) & ") AS int)"
                Case "SCOPE_IDENTITY"
                    Return "dbo.tsql_identity()"
                Case "ISNULL"
                    Dim a = SplitByComma(args)
                    If a.Count <> 2 Then Return Nothing
                    ' ISNULL(text, 0): SQL Server converts 0 to the text '0'.
                    If a(1).Count = 1 AndAlso a(1)(0).Tok IsNot Nothing AndAlso a(1)(0).Tok.Kind = TokKind.Num AndAlso ExprKind(a(0)) = "t" Then
                        Return "isnull(" & EmitList(a(0)) & ", '" & a(1)(0).Tok.Text & "')"
                    End If
                    Return Nothing
            End Select
            Return Nothing
        End Function

        ''' <summary>The kind (see SchemaInfo) of a column reference or dbo function call; "?" when not known.</summary>
        Private Function ExprKind(expr As List(Of Node)) As String
            Dim words = expr.Where(Function(x) Not x.IsGroup).ToList()
            If expr.Count >= 2 AndAlso expr(expr.Count - 1).IsGroup AndAlso expr(expr.Count - 2).Tok IsNot Nothing Then
                Dim k As String = Nothing
                If mSchema.FunctionKinds.TryGetValue(expr(expr.Count - 2).Tok.Text, k) Then Return k
                Return "?"
            End If
            If expr.Count = 1 OrElse (expr.Count = 3 AndAlso expr(1).IsOp(".")) Then
                Dim t = expr(expr.Count - 1).Tok
                If t IsNot Nothing AndAlso (t.Kind = TokKind.Word OrElse t.Kind = TokKind.Quoted) Then Return mSchema.ColumnKind(t.Text)
            End If
            Return "?"
        End Function

        ' col = ''  (number column) -> col = 0;   col = 123 (text column) -> col = '123'
        Private Sub FixLiteralComparisons(nodes As List(Of Node))
            For i = 1 To nodes.Count - 1
                Dim nd = nodes(i)
                If nd.Tok Is Nothing OrElse nd.Tok.Kind <> TokKind.Op Then Continue For
                Dim op = nd.Tok.Text
                If Not (op = "=" OrElse op = "<>" OrElse op = "!=") Then Continue For
                If i + 1 >= nodes.Count Then Continue For
                Dim left = nodes(i - 1), right = nodes(i + 1)
                If IsColumnTok(left) AndAlso Not IsCompound(nodes, i + 1) Then
                    FixLiteral(left.Tok.Text, right)
                ElseIf IsColumnTok(right) AndAlso Not (i + 2 < nodes.Count AndAlso nodes(i + 2).IsOp(".")) AndAlso Not (i >= 2 AndAlso nodes(i - 2).Tok IsNot Nothing AndAlso nodes(i - 2).Tok.Kind = TokKind.Op AndAlso nodes(i - 2).Tok.Text <> ",") Then
                    FixLiteral(right.Tok.Text, left)
                End If
            Next
        End Sub

        Private Shared Function IsCompound(nodes As List(Of Node), i As Integer) As Boolean
            ' the literal is followed by an operator that joins it to more (e.g. '' + x): leave it
            If i + 1 < nodes.Count AndAlso nodes(i + 1).Tok IsNot Nothing AndAlso nodes(i + 1).Tok.Kind = TokKind.Op Then
                Dim o = nodes(i + 1).Tok.Text
                Return o = "+" OrElse o = "-" OrElse o = "*" OrElse o = "/" OrElse o = "||" OrElse o = "%"
            End If
            Return False
        End Function

        Private Shared Function IsColumnTok(nd As Node) As Boolean
            Return nd.Tok IsNot Nothing AndAlso (nd.Tok.Kind = TokKind.Word OrElse nd.Tok.Kind = TokKind.Quoted) AndAlso
                   Not nd.IsWord("NULL", "AND", "OR", "NOT", "WHERE", "ON", "SET", "WHEN", "THEN", "ELSE", "CASE", "END")
        End Function

        Private Sub FixLiteral(column As String, lit As Node)
            If lit.Tok Is Nothing Then Return
            Dim kind = mSchema.ColumnKind(column)
            If lit.Tok.Kind = TokKind.Str AndAlso lit.Tok.Text.Trim() = "" AndAlso kind = "n" Then
                lit.Tok = New Tok(TokKind.Num, "0")
            ElseIf lit.Tok.Kind = TokKind.Num AndAlso kind = "t" Then
                lit.Tok = New Tok(TokKind.Str, lit.Tok.Text)
            End If
        End Sub

        Public Shared Function MapType(typeName As String, typeArg As String) As String
            Dim t = typeName.ToLowerInvariant()
            Dim len = If(typeArg Is Nothing OrElse typeArg.Trim().ToLowerInvariant() = "max", Nothing, typeArg.Trim())
            Select Case t
                Case "nvarchar", "varchar", "nchar", "char", "ntext", "text", "sysname"
                    ' A varchar, nvarchar, char or nchar with no length becomes unbounded text. In
                    ' CAST and CONVERT, SQL Server gives these a length of 30. char(n) and
                    ' nchar(n) become varchar(n), which is not blank-padded like SQL Server's
                    ' fixed-length types.
                    Return If(len Is Nothing, "text", "varchar(" & len & ")")
                Case "bit" : Return "boolean"
                Case "int", "integer" : Return "int"
                Case "bigint" : Return "bigint"
                ' tinyint maps to smallint, which accepts negative values and values above 255,
                ' unlike SQL Server's tinyint, which is limited to 0 through 255.
                Case "smallint", "tinyint" : Return "smallint"
                ' Any float(n) argument is dropped here. In SQL Server, float(1) through float(24)
                ' is the 4-byte real.
                Case "float", "real" : Return "double precision"
                ' A decimal or numeric with no precision becomes unconstrained numeric and keeps
                ' its fraction. In SQL Server it means decimal(18,0), which rounds to a whole
                ' number.
                Case "decimal", "numeric" : Return If(typeArg Is Nothing, "numeric", "numeric(" & typeArg & ")")
                Case "money", "smallmoney" : Return "numeric(19,4)"
                Case "datetime", "datetime2", "smalldatetime" : Return "timestamp"
                Case "date" : Return "date"
                Case "time" : Return "time"
                Case "uniqueidentifier" : Return "uuid"
                Case Else : Return t
            End Select
        End Function

        ' CONVERT(varchar, date, style) -> to_char format
        Private Shared Function DateStyle(style As String) As String
            Select Case style
                Case "101" : Return "MM/DD/YYYY"
                Case "103" : Return "DD/MM/YYYY"
                Case "104" : Return "DD.MM.YYYY"
                Case "105" : Return "DD-MM-YYYY"
                Case "108" : Return "HH24:MI:SS"
                Case "111" : Return "YYYY/MM/DD"
                Case "112" : Return "YYYYMMDD"
                Case "23" : Return "YYYY-MM-DD"
                Case "120" : Return "YYYY-MM-DD HH24:MI:SS"
                ' SQL Server's style 126 also shows milliseconds when they are not zero. This
                ' format never shows them.
                Case "126" : Return "YYYY-MM-DD""T""HH24:MI:SS"
            End Select
            Return Nothing
        End Function

        Private Shared Function DatePart(unit As String) As String
            Select Case unit.ToLowerInvariant()
                Case "year", "yy", "yyyy" : Return "year"
                Case "month", "mm", "m" : Return "month"
                Case "day", "dd", "d", "dayofyear", "dy", "y" : Return If(unit.ToLowerInvariant().StartsWith("dayof") OrElse unit.ToLowerInvariant() = "dy" OrElse unit.ToLowerInvariant() = "y", "doy", "day")
                ' PostgreSQL's date_part('week') gives the ISO week. SQL Server's DATEPART(week)
                ' counts weeks from January 1, with weeks starting on the DATEFIRST day, so the
                ' two numbers can differ.
                Case "week", "wk", "ww" : Return "week"
                Case "weekday", "dw" : Return "weekday"
                Case "hour", "hh" : Return "hour"
                Case "minute", "mi", "n" : Return "minute"
                Case "second", "ss", "s" : Return "second"
                Case Else : Return unit.ToLowerInvariant()
            End Select
        End Function
    End Class
End Namespace
