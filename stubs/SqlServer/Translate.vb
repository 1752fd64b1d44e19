' Stand-in for Microsoft SQL Server used for runs and tests: T-SQL to SQLite translation.
' Rule-based and small: it covers only the T-SQL forms the ERP program and its schema files use.
Imports System.Text

Public Class Tok
    Public Kind As Char     ' "w" word/number/@var, "s" string literal, "q" quoted identifier, " " blank/comment, "p" punctuation
    Public Text As String
    Public Sub New(k As Char, t As String)
        Kind = k : Text = t
    End Sub
    Public Function IsWord(ParamArray words As String()) As Boolean
        If Kind <> "w"c Then Return False
        For Each x In words
            If String.Equals(Text, x, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
    Public Function Isp(c As String) As Boolean
        Return Kind = "p"c AndAlso Text = c
    End Function
End Class

Public Module Translator
    Private Function IsWordChar(c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c OrElse c = "$"c OrElse AscW(c) > 127
    End Function

    Public Function Tokenize(sql As String) As List(Of Tok)
        Dim l As New List(Of Tok), i = 0, n = sql.Length
        While i < n
            Dim c = sql(i), j = i + 1
            If Char.IsWhiteSpace(c) Then
                While j < n AndAlso Char.IsWhiteSpace(sql(j)) : j += 1 : End While
                l.Add(New Tok(" "c, sql.Substring(i, j - i)))
            ElseIf c = "-"c AndAlso j < n AndAlso sql(j) = "-"c Then
                While j < n AndAlso sql(j) <> vbLf : j += 1 : End While
                l.Add(New Tok(" "c, " "))
            ElseIf c = "/"c AndAlso j < n AndAlso sql(j) = "*"c Then
                Dim e = sql.IndexOf("*/", j + 1)
                j = If(e < 0, n, e + 2)
                l.Add(New Tok(" "c, " "))
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso j < n AndAlso sql(j) = "'"c) Then
                ' string literal; the N prefix is dropped (SQLite strings are Unicode already)
                Dim start = If(c = "'"c, i, i + 1)
                j = start + 1
                Do While j < n
                    If sql(j) = "'"c Then
                        If j + 1 < n AndAlso sql(j + 1) = "'"c Then j += 2 : Continue Do
                        Exit Do
                    End If
                    j += 1
                Loop
                j = Math.Min(j + 1, n)
                l.Add(New Tok("s"c, sql.Substring(start, j - start)))
            ElseIf c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c)
                Dim e = sql.IndexOf(close, j)
                j = If(e < 0, n, e + 1)
                l.Add(New Tok("q"c, sql.Substring(i, j - i)))
            ElseIf IsWordChar(c) Then
                While j < n AndAlso IsWordChar(sql(j)) : j += 1 : End While
                l.Add(New Tok("w"c, sql.Substring(i, j - i)))
            Else
                l.Add(New Tok("p"c, c.ToString()))
            End If
            i = j
        End While
        Return l
    End Function

    Public Function Render(toks As IEnumerable(Of Tok)) As String
        Dim sb As New StringBuilder()
        For Each t In toks : sb.Append(t.Text) : Next
        Return sb.ToString()
    End Function

    ' Splits a batch into statements on top-level ";" (and, for schema files, on GO lines).
    Public Function SplitStatements(sql As String) As List(Of String)
        Dim result As New List(Of String), cur As New List(Of Tok), depth = 0
        Dim toks = Tokenize(sql)
        For k = 0 To toks.Count - 1
            Dim t = toks(k)
            If t.Isp("(") Then depth += 1
            If t.Isp(")") Then depth -= 1
            Dim isGo = t.IsWord("GO") AndAlso (k = 0 OrElse toks(k - 1).Text.Contains(vbLf)) AndAlso
                       (k = toks.Count - 1 OrElse toks(k + 1).Text.Contains(vbLf))
            If (t.Isp(";") AndAlso depth <= 0) OrElse isGo Then
                If Render(cur).Trim() <> "" Then result.Add(Render(cur).Trim())
                cur.Clear() : depth = 0
            Else
                cur.Add(t)
            End If
        Next
        If Render(cur).Trim() <> "" Then result.Add(Render(cur).Trim())
        Return result
    End Function

    Private Function NextSolid(t As List(Of Tok), k As Integer) As Integer
        k += 1
        While k < t.Count AndAlso t(k).Kind = " "c : k += 1 : End While
        Return k
    End Function

    Private Function PrevSolid(t As List(Of Tok), k As Integer) As Integer
        k -= 1
        While k >= 0 AndAlso t(k).Kind = " "c : k -= 1 : End While
        Return k
    End Function

    Private Function MatchParen(t As List(Of Tok), open As Integer) As Integer
        Dim d = 0
        For k = open To t.Count - 1
            If t(k).Isp("(") Then d += 1
            If t(k).Isp(")") Then d -= 1 : If d = 0 Then Return k
        Next
        Return t.Count - 1
    End Function

    Public Function Unquote(name As String) As String
        If name.StartsWith("[") OrElse name.StartsWith("""") Then Return name.Substring(1, name.Length - 2)
        Return name
    End Function

    ' Translates one T-SQL statement. catalogs receives the other catalogs it names (to be attached).
    Public Function ToSqlite(sql As String, currentCatalog As String, catalogs As ISet(Of String)) As String
        Dim t = Tokenize(sql)
        Dim k = 0
        While k < t.Count
            Dim x = t(k)
            ' catalog.dbo.table and dbo.table
            If (x.IsWord("dbo") OrElse x.Text.Equals("[dbo]", StringComparison.OrdinalIgnoreCase)) AndAlso
               k + 1 < t.Count AndAlso t(k + 1).Isp(".") Then
                If k > 0 AndAlso t(k - 1).Isp(".") Then
                    ' collect the catalog name: [X] or X-Y-Z written without blanks
                    Dim s = k - 2
                    If s >= 0 AndAlso t(s).Kind = "w"c Then
                        While s - 2 >= 0 AndAlso t(s - 1).Isp("-") AndAlso t(s - 2).Kind = "w"c : s -= 2 : End While
                    End If
                    Dim cat = Unquote(Render(t.GetRange(s, k - 1 - s)))
                    t.RemoveRange(s, k + 2 - s)
                    If String.Equals(cat, currentCatalog, StringComparison.OrdinalIgnoreCase) Then
                        k = s
                    Else
                        catalogs.Add(cat)
                        t.Insert(s, New Tok("q"c, "[" & cat & "]")) : t.Insert(s + 1, New Tok("p"c, "."))
                        k = s + 2
                    End If
                    Continue While
                End If
                t.RemoveRange(k, 2)
                Continue While
            End If
            If x.Kind = "w"c Then
                Dim nx = NextSolid(t, k)
                Dim isCall = nx < t.Count AndAlso t(nx).Isp("(")
                ' SQL Server's LEN ignores trailing blanks, but SQLite's LENGTH counts them, so
                ' 'ab  ' measures 4 here instead of 2.
                If isCall AndAlso x.IsWord("ISNULL") Then x.Text = "IFNULL"
                If isCall AndAlso x.IsWord("LEN") Then x.Text = "LENGTH"
                If isCall AndAlso x.IsWord("SUBSTRING") Then x.Text = "SUBSTR"
                If isCall AndAlso x.IsWord("GETDATE") Then
                    t.RemoveRange(k, MatchParen(t, nx) - k + 1)
                    ' Unlike SQL Server's GETDATE, which returns a datetime value, this gives the
                    ' local time as text with fractional seconds, e.g. '2000-01-02 03:04:05.678'.
                    t.Insert(k, New Tok("w"c, "strftime('%Y-%m-%d %H:%M:%f','now','localtime')"))
                End If
                If x.IsWord("TRAN") Then x.Text = "TRANSACTION"
                If x.IsWord("TOP") Then TopToLimit(t, k) : Continue While
            End If
            ' + next to a string literal is concatenation
            If x.Isp("+") Then
                Dim p = PrevSolid(t, k), nx = NextSolid(t, k)
                ' Only a + that has a string literal beside it becomes concatenation. A + between
                ' two text columns stays SQLite addition, which converts both sides to numbers,
                ' whereas SQL Server joins the strings.
                If (p >= 0 AndAlso t(p).Kind = "s"c) OrElse (nx < t.Count AndAlso t(nx).Kind = "s"c) Then x.Text = "||"
            End If
            k += 1
        End While
        Dim first = NextSolid(t, -1)
        ' DELETE table WHERE ... -> DELETE FROM table WHERE ...
        If first < t.Count AndAlso t(first).IsWord("DELETE") Then
            Dim nx = NextSolid(t, first)
            If nx < t.Count AndAlso Not t(nx).IsWord("FROM") Then t.Insert(nx, New Tok("w"c, "FROM "))
        End If
        ' nested joins: A RIGHT JOIN B LEFT JOIN C ON x ON y -> A RIGHT JOIN (B LEFT JOIN C ON x) ON y
        For j = t.Count - 1 To 0 Step -1
            If t(j).IsWord("FROM") Then JoinChain(t, j + 1)
        Next
        If first < t.Count AndAlso t(first).IsWord("CREATE") Then
            Dim nx = NextSolid(t, first)
            If nx < t.Count AndAlso t(nx).IsWord("TABLE") Then Return CreateTable(t)
        End If
        If first < t.Count AndAlso t(first).IsWord("ALTER") Then Return AlterTable(t)
        Return RenderCalls(t, 0, t.Count - 1)
    End Function

    Private Function IsJoinAt(t As List(Of Tok), k As Integer) As Boolean
        If k >= t.Count Then Return False
        If t(k).IsWord("JOIN", "INNER", "CROSS") Then Return True
        If t(k).IsWord("LEFT", "RIGHT", "FULL") Then
            Dim nx = NextSolid(t, k)
            Return nx < t.Count AndAlso t(nx).IsWord("OUTER", "JOIN")
        End If
        Return False
    End Function

    ' Skips a table, a (subquery) and an optional alias, starting at p; returns the index after it.
    Private Function SkipPrimary(t As List(Of Tok), p As Integer) As Integer
        p = NextSolid(t, p - 1)
        If p >= t.Count Then Return p
        If t(p).Isp("(") Then
            p = MatchParen(t, p) + 1
        Else
            p += 1
            While p + 1 < t.Count AndAlso t(p).Isp(".") : p += 2 : End While ' schema.table
        End If
        Dim a = NextSolid(t, p - 1)
        If a < t.Count AndAlso t(a).IsWord("AS") Then a = NextSolid(t, a)
        If a < t.Count AndAlso (t(a).Kind = "q"c OrElse (t(a).Kind = "w"c AndAlso Not IsJoinAt(t, a) AndAlso
            Not t(a).IsWord("ON", "WHERE", "GROUP", "ORDER", "HAVING", "UNION", "LEFT", "RIGHT", "FULL", "OUTER", "LIMIT"))) Then p = a + 1
        Return p
    End Function

    ' Skips a join keyword run (LEFT OUTER JOIN etc.); returns the index after JOIN.
    Private Function SkipJoinWords(t As List(Of Tok), p As Integer) As Integer
        p = NextSolid(t, p - 1)
        While p < t.Count AndAlso Not t(p).IsWord("JOIN") : p = NextSolid(t, p) : End While
        Return p + 1
    End Function

    ' Skips an ON condition: up to the next join, ON, clause keyword or closing parenthesis at this level.
    Private Function SkipCondition(t As List(Of Tok), p As Integer) As Integer
        While p < t.Count
            If t(p).Isp("(") Then p = MatchParen(t, p) + 1 : Continue While
            If t(p).Isp(")") OrElse t(p).Isp(";") OrElse IsJoinAt(t, p) OrElse
               t(p).IsWord("ON", "WHERE", "GROUP", "ORDER", "HAVING", "UNION") Then Exit While
            p += 1
        End While
        Return p
    End Function

    ' Walks "primary {join right ON cond}" from p. When a right operand is followed by another join
    ' instead of its ON (T-SQL's nested form), that operand chain is wrapped in parentheses.
    Private Sub JoinChain(t As List(Of Tok), ByRef p As Integer)
        p = SkipPrimary(t, p)
        Do
            Dim j = NextSolid(t, p - 1)
            If Not IsJoinAt(t, j) Then Return
            Dim isCross = t(j).IsWord("CROSS")
            p = SkipJoinWords(t, j)
            Dim rightStart = NextSolid(t, p - 1)
            p = SkipPrimary(t, p)
            Dim o = NextSolid(t, p - 1)
            If isCross Then Continue Do
            If IsJoinAt(t, o) Then
                p = rightStart
                JoinChain(t, p)
                t.Insert(p, New Tok("p"c, ")")) : t.Insert(rightStart, New Tok("p"c, "("))
                p += 2
                o = NextSolid(t, p - 1)
            End If
            If o < t.Count AndAlso t(o).IsWord("ON") Then p = SkipCondition(t, o + 1) Else Return
        Loop
    End Sub

    ' SELECT TOP (n) [PERCENT] ... -> SELECT ... LIMIT n (at the end of the enclosing query).
    Private Sub TopToLimit(t As List(Of Tok), k As Integer)
        Dim e = NextSolid(t, k), n As String
        If e < t.Count AndAlso t(e).Isp("(") Then
            Dim c = MatchParen(t, e)
            n = Render(t.GetRange(e + 1, c - e - 1)).Trim()
            e = c
        Else
            n = t(e).Text
        End If
        Dim pc = NextSolid(t, e)
        Dim percent = pc < t.Count AndAlso t(pc).IsWord("PERCENT")
        If percent Then e = pc
        t.RemoveRange(k, e - k + 1)
        ' TOP n PERCENT sets no limit at all, unlike SQL Server, which returns that percentage of
        ' the rows.
        If percent Then Return ' TOP (100) PERCENT in subqueries: no limit
        Dim d = 0, j = k
        While j < t.Count
            If t(j).Isp("(") Then d += 1
            If t(j).Isp(")") Then d -= 1 : If d < 0 Then Exit While
            If t(j).Isp(";") AndAlso d = 0 Then Exit While
            j += 1
        End While
        t.Insert(j, New Tok("w"c, " LIMIT " & n & " "))
    End Sub

    ' Renders tokens a..b, rewriting LEFT/RIGHT/CONVERT/CAST/DATENAME calls.
    Private Function RenderCalls(t As List(Of Tok), a As Integer, b As Integer) As String
        Dim sb As New StringBuilder(), k = a
        While k <= b
            Dim x = t(k)
            If x.IsWord("LEFT", "RIGHT", "CONVERT", "CAST", "DATENAME") Then
                Dim o = NextSolid(t, k)
                If o <= b AndAlso t(o).Isp("(") Then
                    Dim c = MatchParen(t, o)
                    Dim args = SplitArgs(t, o + 1, c - 1)
                    Dim f = x.Text.ToUpperInvariant()
                    Select Case f
                        Case "LEFT" : sb.Append("SUBSTR(" & args(0) & ", 1, " & args(1) & ")")
                        Case "RIGHT" : sb.Append("SUBSTR(" & args(0) & ", -(" & args(1) & "))")
                        ' CONVERT's optional third argument, the style, is never used, so output
                        ' is not formatted the way SQL Server formats it for a given style.
                        Case "CONVERT" : sb.Append(CastTo(args(1), args(0)))
                        ' The first argument, the datepart, is ignored: any DATENAME call yields a
                        ' fixed weekday name, while SQL Server returns the part that was asked for
                        ' (month, year and so on) in the session language.
                        Case "DATENAME"
                            sb.Append("(CASE strftime('%w', REPLACE(" & args(1) & ", '/', '-')) WHEN '0' THEN '星期日' WHEN '1' THEN '星期一' " &
                                      "WHEN '2' THEN '星期二' WHEN '3' THEN '星期三' WHEN '4' THEN '星期四' WHEN '5' THEN '星期五' WHEN '6' THEN '星期六' END)")
                        Case "CAST"
                            ' split "expr AS type" on the last top-level AS
                            Dim asAt = -1, d = 0
                            For j = o + 1 To c - 1
                                If t(j).Isp("(") Then d += 1
                                If t(j).Isp(")") Then d -= 1
                                If d = 0 AndAlso t(j).IsWord("AS") Then asAt = j
                            Next
                            sb.Append(CastTo(RenderCalls(t, o + 1, asAt - 1), Render(t.GetRange(asAt + 1, c - asAt - 1))))
                    End Select
                    k = c + 1
                    Continue While
                End If
            End If
            sb.Append(x.Text)
            k += 1
        End While
        Return sb.ToString()
    End Function

    Private Function SplitArgs(t As List(Of Tok), a As Integer, b As Integer) As List(Of String)
        Dim res As New List(Of String), d = 0, s = a
        For j = a To b
            If t(j).Isp("(") Then d += 1
            If t(j).Isp(")") Then d -= 1
            If d = 0 AndAlso t(j).Isp(",") Then res.Add(RenderCalls(t, s, j - 1)) : s = j + 1
        Next
        res.Add(RenderCalls(t, s, b))
        Return res
    End Function

    ' CAST/CONVERT target types: numbers become REAL/INTEGER, strings TEXT, dates stay as stored text.
    Private Function CastTo(expr As String, sqlType As String) As String
        Dim ty = sqlType.Trim().Trim("["c, "]"c).ToLowerInvariant()
        Dim baseName = ty.Split("("c)(0).Trim().Trim("]"c)
        Select Case baseName
            Case "decimal", "numeric", "money", "smallmoney"
                Dim scale = If(baseName.EndsWith("money"), "4", "0")
                Dim m = RegularExpressions.Regex.Match(ty, "\(\s*\d+\s*,\s*(\d+)\s*\)")
                If m.Success Then scale = m.Groups(1).Value
                ' SQL Server keeps decimal and money values exact. Here they become binary REAL
                ' rounded to the scale, e.g. decimal(10,2) gives ROUND(CAST(x AS REAL), 2), so
                ' sums can drift in the last digits.
                Return "ROUND(CAST(" & expr & " AS REAL), " & scale & ")"
            Case "float", "real" : Return "CAST(" & expr & " AS REAL)"
            Case "int", "bigint", "smallint", "tinyint", "bit" : Return "CAST(" & expr & " AS INTEGER)"
            Case "char", "varchar", "nchar", "nvarchar", "text", "ntext" : Return "CAST(" & expr & " AS TEXT)"
            ' Date and time targets leave the expression unchanged. Nothing is converted or
            ' checked, whereas SQL Server converts the value and raises an error on text that is
            ' not a date.
            Case "date", "datetime", "datetime2", "smalldatetime" : Return "(" & expr & ")"
            Case Else : Return "CAST(" & expr & " AS " & sqlType & ")"
        End Select
    End Function

    ' Column definition: [type](n) -> type(n), (max) dropped, IDENTITY -> INTEGER PRIMARY KEY AUTOINCREMENT,
    ' T-SQL collations -> NOCASE, text columns compare case-insensitively as in SQL Server.
    Private Function ColumnDef(t As List(Of Tok), a As Integer, b As Integer, ByRef identity As Boolean) As String
        Dim parts As New List(Of Tok)(t.GetRange(a, b - a + 1))
        Dim n = NextSolid(parts, -1), ty = NextSolid(parts, n)
        If ty >= parts.Count Then Return Render(parts)
        Dim typeName = Unquote(parts(ty).Text).ToLowerInvariant()
        parts(ty) = New Tok("w"c, typeName)
        Dim sb As New StringBuilder(Render(parts.GetRange(0, ty + 1)))
        Dim k = ty + 1, hasCollate = False
        Dim o = NextSolid(parts, ty)
        If o < parts.Count AndAlso parts(o).Isp("(") Then
            Dim c = MatchParen(parts, o)
            Dim args = Render(parts.GetRange(o, c - o + 1))
            If args.ToLowerInvariant().Contains("max") Then args = ""
            sb.Append(args)
            k = c + 1
        End If
        Dim isText = typeName.Contains("char") OrElse typeName.Contains("text")
        While k < parts.Count
            Dim x = parts(k)
            If x.IsWord("IDENTITY") Then
                identity = True
                sb.Length = 0
                ' IDENTITY's seed and increment are skipped along with their parentheses, so
                ' IDENTITY(100,5) still numbers rows from 1 in steps of 1, unlike SQL Server.
                sb.Append(Render(parts.GetRange(0, n + 1)) & " INTEGER PRIMARY KEY AUTOINCREMENT")
                Dim p = NextSolid(parts, k)
                If p < parts.Count AndAlso parts(p).Isp("(") Then k = MatchParen(parts, p)
            ElseIf x.IsWord("PRIMARY") AndAlso identity Then
                k = NextSolid(parts, k) ' drop PRIMARY KEY after IDENTITY
            ElseIf x.IsWord("CLUSTERED", "NONCLUSTERED") Then
            ElseIf x.IsWord("COLLATE") Then
                ' Any collation, including a case-sensitive one, becomes NOCASE. SQLite's NOCASE
                ' folds only ASCII letters, while SQL Server collations also fold other letters.
                sb.Append("COLLATE NOCASE") : hasCollate = True
                k = NextSolid(parts, k)
            Else
                sb.Append(RenderCalls(parts, k, k))
            End If
            k += 1
        End While
        Dim def = sb.ToString().Trim()
        ' Every char or text column compares without regard to case even when SQL Server's column
        ' collation is case-sensitive, and only ASCII letters are folded.
        If isText AndAlso Not hasCollate Then def &= " COLLATE NOCASE"
        Return def
    End Function

    Private Function CreateTable(t As List(Of Tok)) As String
        Dim o = 0
        While Not t(o).Isp("(") : o += 1 : End While
        Dim c = MatchParen(t, o)
        ' the elements between the parentheses
        Dim elems As New List(Of Tuple(Of Integer, Integer)), d = 0, s = o + 1
        For j = o + 1 To c
            If t(j).Isp("(") Then d += 1
            If t(j).Isp(")") Then d -= 1
            If (d = 0 AndAlso t(j).Isp(",")) OrElse j = c Then elems.Add(Tuple.Create(s, j - 1)) : s = j + 1
        Next
        Dim identity = False, defs As New List(Of String)
        For Each e In elems
            Dim f = NextSolid(t, e.Item1 - 1)
            If f > e.Item2 Then Continue For
            If t(f).IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "FOREIGN", "CHECK") Then
                defs.Add(TableConstraint(t, f, e.Item2))
            Else
                defs.Add(ColumnDef(t, f, e.Item2, identity))
            End If
        Next
        ' a table PRIMARY KEY next to an IDENTITY column would be a second key
        If identity Then defs.RemoveAll(Function(x) x.ToUpperInvariant().Contains("PRIMARY KEY") AndAlso Not x.ToUpperInvariant().Contains("AUTOINCREMENT"))
        defs.RemoveAll(Function(x) x = "")
        Return Render(t.GetRange(0, o)) & "(" & String.Join(", ", defs) & ")"
    End Function

    ' CONSTRAINT [PK] PRIMARY KEY CLUSTERED ([a] ASC) WITH (...) ON [PRIMARY] -> PRIMARY KEY ([a] ASC)
    Private Function TableConstraint(t As List(Of Tok), a As Integer, b As Integer) As String
        Dim sb As New StringBuilder(), k = a
        While k <= b
            If t(k).IsWord("CLUSTERED", "NONCLUSTERED") Then
            ElseIf t(k).IsWord("WITH") Then
                Dim p = NextSolid(t, k)
                If p <= b AndAlso t(p).Isp("(") Then k = MatchParen(t, p)
            ElseIf t(k).IsWord("ON") AndAlso NextSolid(t, k) <= b AndAlso t(NextSolid(t, k)).Text.Trim("["c, "]"c).Equals("PRIMARY", StringComparison.OrdinalIgnoreCase) Then
                k = NextSolid(t, k)
            Else
                sb.Append(t(k).Text)
            End If
            k += 1
        End While
        Return sb.ToString().Trim()
    End Function

    ' ALTER TABLE t ADD col type ... -> ALTER TABLE t ADD COLUMN col type ...
    Private Function AlterTable(t As List(Of Tok)) As String
        For k = 0 To t.Count - 1
            If t(k).IsWord("ADD") Then
                Dim nx = NextSolid(t, k)
                If nx < t.Count AndAlso t(nx).IsWord("COLUMN") Then nx = NextSolid(t, nx)
                Dim dummy = False
                Return Render(t.GetRange(0, k)) & "ADD COLUMN " & ColumnDef(t, nx, t.Count - 1, dummy)
            End If
        Next
        Return RenderCalls(t, 0, t.Count - 1)
    End Function
End Module
