' T-SQL to SQLite translation for the SQL Server stand-in: a tokenizer, a statement splitter and the
' rewrites that the program's SQL needs (TOP, N'', ISNULL, LEFT/RIGHT, CAST, DELETE without FROM,
' nested JOIN ... ON ... ON, OPENROWSET(BULK), + on text, 'True'/'False' flags), plus the type hints
' of a SELECT list so that result columns get SQL Server types.

Public Enum TK
    Word
    Quoted
    Str
    Num
    Param
    Op
End Enum

Public Class Token
    Public Kind As TK
    Public Text As String
    Public Space As Boolean
    Public Before As String = ""
    Public After As String = ""
    Public Removed As Boolean

    Public Function IsWord(ParamArray words As String()) As Boolean
        If Kind <> TK.Word Then Return False
        For Each w In words
            If String.Equals(Text, w, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function

    Public Function IsOp(op As String) As Boolean
        Return Kind = TK.Op AndAlso Text = op
    End Function

    ' Identifier name without brackets or quotes.
    Public ReadOnly Property Name As String
        Get
            If Kind = TK.Quoted Then Return Text.Substring(1, Text.Length - 2).Replace("]]", "]")
            Return Text
        End Get
    End Property

    Public ReadOnly Property IsIdent As Boolean
        Get
            Return Kind = TK.Word OrElse Kind = TK.Quoted
        End Get
    End Property

    ' Content of a string literal.
    Public ReadOnly Property StrValue As String
        Get
            Return Text.Substring(1, Text.Length - 2).Replace("''", "'")
        End Get
    End Property
End Class

Public Module Sql
    Public Function Tokenize(s As String) As List(Of Token)
        Dim list As New List(Of Token)
        Dim i = 0, n = s.Length
        Dim space = False
        While i < n
            Dim c = s(i)
            Dim nx = If(i + 1 < n, s(i + 1), ChrW(0))
            Dim start = i
            Dim kind As TK
            If Char.IsWhiteSpace(c) Then
                space = True : i += 1 : Continue While
            ElseIf c = "-"c AndAlso nx = "-"c Then
                While i < n AndAlso s(i) <> vbLf : i += 1 : End While
                space = True : Continue While
            ElseIf c = "/"c AndAlso nx = "*"c Then
                Dim e = s.IndexOf("*/", i + 2)
                i = If(e < 0, n, e + 2) : space = True : Continue While
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso nx = "'"c) Then
                ' The N prefix is skipped, so N'abc' and 'abc' give the same token and the same
                ' SQLite literal, while SQL Server types the first as nvarchar and the second as
                ' varchar.
                If c <> "'"c Then i += 1 : start = i
                i += 1
                While i < n
                    If s(i) = "'"c Then
                        If i + 1 < n AndAlso s(i + 1) = "'"c Then i += 2 : Continue While
                        Exit While
                    End If
                    i += 1
                End While
                If i >= n Then Throw New SqlError(105, "Unclosed quotation mark after the character string '" & s.Substring(start + 1) & "'.")
                i += 1 : kind = TK.Str
            ElseIf c = "["c OrElse c = """"c Then
                Dim close = If(c = "["c, "]"c, """"c)
                i += 1
                While i < n
                    If s(i) = close Then
                        If i + 1 < n AndAlso s(i + 1) = close Then i += 2 : Continue While
                        Exit While
                    End If
                    i += 1
                End While
                i = Math.Min(i + 1, n) : kind = TK.Quoted
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(nx)) Then
                While i < n AndAlso (Char.IsDigit(s(i)) OrElse s(i) = "."c) : i += 1 : End While
                If i < n AndAlso (s(i) = "e"c OrElse s(i) = "E"c) Then
                    i += 1
                    If i < n AndAlso (s(i) = "+"c OrElse s(i) = "-"c) Then i += 1
                    While i < n AndAlso Char.IsDigit(s(i)) : i += 1 : End While
                End If
                kind = TK.Num
            ElseIf c = "@"c Then
                i += 1
                While i < n AndAlso (IsWordChar(s(i)) OrElse s(i) = "@"c) : i += 1 : End While
                kind = TK.Param
            ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                While i < n AndAlso IsWordChar(s(i)) : i += 1 : End While
                kind = TK.Word
            Else
                Dim two = If(i + 1 < n, s.Substring(i, 2), "")
                i += If(two = "<>" OrElse two = "!=" OrElse two = ">=" OrElse two = "<=" OrElse two = "||", 2, 1)
                kind = TK.Op
            End If
            list.Add(New Token With {.Kind = kind, .Text = s.Substring(start, i - start), .Space = space})
            space = False
        End While
        Return list
    End Function

    Private Function IsWordChar(c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "#"c OrElse c = "$"c
    End Function

    Public Function Render(toks As List(Of Token)) As String
        Dim sb As New StringBuilder
        For Each t In toks
            If t.Space Then sb.Append(" ")
            sb.Append(t.Before)
            If Not t.Removed Then sb.Append(t.Text)
            sb.Append(t.After)
        Next
        Return sb.ToString.Trim
    End Function

    ' Paren depth of each token ('(' and ')' count at the outer depth).
    Public Function Depths(toks As List(Of Token)) As Integer()
        Dim d(toks.Count - 1) As Integer
        Dim depth = 0
        For i = 0 To toks.Count - 1
            If toks(i).IsOp(")") Then depth -= 1
            d(i) = depth
            If toks(i).IsOp("(") Then depth += 1
        Next
        Return d
    End Function

    Private Function MatchParen(toks As List(Of Token), open As Integer) As Integer
        Dim depth = 0
        For i = open To toks.Count - 1
            If toks(i).IsOp("(") Then depth += 1
            If toks(i).IsOp(")") Then
                depth -= 1
                If depth = 0 Then Return i
            End If
        Next
        Throw New SqlError(102, "Incorrect syntax: missing ')'.")
    End Function

    ' Splits a batch into statements: at ';' and where a new statement keyword starts at depth 0.
    Public Function SplitStatements(toks As List(Of Token)) As List(Of List(Of Token))
        Dim result As New List(Of List(Of Token))
        Dim cur As New List(Of Token)
        Dim depth = 0
        For Each t In toks
            If t.IsOp("(") Then depth += 1
            If t.IsOp(")") Then depth -= 1
            If depth = 0 AndAlso t.IsOp(";") Then
                If cur.Count > 0 Then result.Add(cur)
                cur = New List(Of Token) : Continue For
            End If
            If depth = 0 AndAlso cur.Count > 0 AndAlso StartsStatement(t, cur) Then
                result.Add(cur) : cur = New List(Of Token)
            End If
            cur.Add(t)
        Next
        If cur.Count > 0 Then result.Add(cur)
        Return result
    End Function

    Private Function StartsStatement(t As Token, cur As List(Of Token)) As Boolean
        ' Only INSERT, DELETE, CREATE, DROP, ALTER, USE, UPDATE, SET and SELECT open a new
        ' statement without a ';', so keywords such as IF, DECLARE, EXEC or BEGIN stay inside the
        ' statement before them, whereas SQL Server parses each of those as a statement of its
        ' own.
        If t.IsWord("INSERT", "DELETE", "CREATE", "DROP", "ALTER", "USE") Then Return True
        If t.IsWord("UPDATE") Then Return True
        If t.IsWord("SET") Then Return Not cur(0).IsWord("UPDATE")
        If Not t.IsWord("SELECT") Then Return False
        If cur(cur.Count - 1).IsWord("UNION", "ALL", "EXCEPT", "INTERSECT") Then Return False
        If cur(0).IsWord("INSERT") Then
            Dim d = Depths(cur)
            For i = 0 To cur.Count - 1
                If d(i) = 0 AndAlso cur(i).IsWord("VALUES", "SELECT") Then Return True
            Next
            Return False
        End If
        Return True
    End Function

    ' ---- Translation of one statement (tokens are changed in place; nothing is inserted or deleted) ----

    Public Function Translate(toks As List(Of Token), db As Database) As String
        Dim d = Depths(toks)
        Dim funcNames As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"ISNULL", "IFNULL"}, {"LEN", "LENGTH"}, {"SUBSTRING", "SUBSTR"}, {"GETDATE", "tsql_getdate"},
            {"LEFT", "tsql_left"}, {"RIGHT", "tsql_right"}, {"SCOPE_IDENTITY", "last_insert_rowid"}}
        For i = 0 To toks.Count - 1
            Dim t = toks(i)
            Dim nextIsParen = i + 1 < toks.Count AndAlso toks(i + 1).IsOp("(")
            If t.IsIdent AndAlso t.Name.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso NextIsDot(toks, i) Then
                t.Removed = True : toks(i + 1).Removed = True
            ElseIf t.Kind = TK.Param AndAlso t.Text.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase) Then
                t.Text = "last_insert_rowid()"
            ElseIf t.IsWord("TOP") AndAlso i > 0 AndAlso PrevWord(toks, i).IsWord("SELECT", "DISTINCT", "ALL") Then
                RewriteTop(toks, d, i)
            ElseIf t.IsWord("CAST") AndAlso nextIsParen Then
                Dim q = MatchParen(toks, i + 1)
                For a = q - 1 To i + 2 Step -1
                    If d(a) = d(i) + 1 AndAlso toks(a).IsWord("AS") Then
                        t.Text = "tsql_cast"
                        toks(a).Text = ", '" & toks(a + 1).Text.ToLowerInvariant & "'"
                        For r = a + 1 To q - 1 : toks(r).Removed = True : Next
                        Exit For
                    End If
                Next
            ElseIf t.IsWord("OPENROWSET") AndAlso nextIsParen Then
                Dim q = MatchParen(toks, i + 1)
                Dim path = toks.Skip(i + 1).Take(q - i).FirstOrDefault(Function(x) x.Kind = TK.Str)
                If path Is Nothing Then Throw New SqlError(102, "Incorrect syntax near 'OPENROWSET'.")
                t.Text = "(SELECT tsql_file(" & path.Text & ") AS BulkColumn)"
                For r = i + 1 To q : toks(r).Removed = True : Next
            ElseIf t.Kind = TK.Word AndAlso nextIsParen AndAlso funcNames.ContainsKey(t.Text) Then
                t.Text = funcNames(t.Text)
            ElseIf t.IsOp("+") AndAlso i > 0 AndAlso i + 1 < toks.Count Then
                ' Concatenation is chosen only when a string literal or a column known as text
                ' stands next to the +, so '1' + 1 concatenates here, where SQL Server converts
                ' '1' to int and gives 2, and two text-returning expressions such as function
                ' calls keep a numeric +, where SQL Server concatenates.
                If IsTextOperand(toks(i - 1), db) OrElse IsTextOperand(toks(i + 1), db) Then t.Text = "||"
            ElseIf t.Kind = TK.Str AndAlso i >= 2 AndAlso (toks(i - 1).IsOp("=") OrElse toks(i - 1).IsOp("<>") OrElse toks(i - 1).IsOp("!=")) Then
                Dim v = t.StrValue.Trim
                If (v.Equals("True", StringComparison.OrdinalIgnoreCase) OrElse v.Equals("False", StringComparison.OrdinalIgnoreCase)) AndAlso
                   toks(i - 2).IsIdent AndAlso db.ColumnKind(Nothing, toks(i - 2).Name) = Kind.Bit Then
                    t.Text = If(v.Equals("True", StringComparison.OrdinalIgnoreCase), "1", "0")
                End If
            End If
        Next
        If toks(0).IsWord("DELETE") AndAlso toks.Count > 1 AndAlso Not toks(1).IsWord("FROM") Then toks(0).After = " FROM"
        NestJoins(toks, d)
        If toks(0).IsWord("INSERT") Then WrapInsert(toks, d, db)
        If toks(0).IsWord("UPDATE") Then WrapUpdate(toks, d, db)
        Return Render(toks)
    End Function

    Private Function NextIsDot(toks As List(Of Token), i As Integer) As Boolean
        Return i + 2 < toks.Count AndAlso toks(i + 1).IsOp(".") AndAlso toks(i + 2).IsIdent
    End Function

    Private Function PrevWord(toks As List(Of Token), i As Integer) As Token
        For j = i - 1 To 0 Step -1
            If Not toks(j).Removed Then Return toks(j)
        Next
        Return toks(0)
    End Function

    Private Function IsTextOperand(t As Token, db As Database) As Boolean
        Return t.Kind = TK.Str OrElse (t.IsIdent AndAlso db.ColumnKind(Nothing, t.Name) = Kind.Text)
    End Function

    ' SELECT TOP (n) ... → SELECT ... LIMIT n (at the end of that SELECT).
    Private Sub RewriteTop(toks As List(Of Token), d As Integer(), i As Integer)
        Dim count As String
        toks(i).Removed = True
        If toks(i + 1).IsOp("(") Then
            Dim q = MatchParen(toks, i + 1)
            count = String.Join(" ", toks.Skip(i + 2).Take(q - i - 2).Select(Function(x) x.Text))
            For r = i + 1 To q : toks(r).Removed = True : Next
        Else
            count = toks(i + 1).Text
            toks(i + 1).Removed = True
        End If
        Dim last = i
        For j = i + 1 To toks.Count - 1
            If d(j) < d(i) Then Exit For
            last = j
        Next
        toks(last).After &= " LIMIT " & count
    End Sub

    ' T-SQL's "A JOIN B JOIN C ON c1 ON c2" → "A JOIN (B JOIN C ON c1) ON c2".
    Private Sub NestJoins(toks As List(Of Token), d As Integer())
        Dim pending As New Dictionary(Of Integer, Stack(Of Integer))
        For i = 0 To toks.Count - 1
            Dim t = toks(i)
            If t.IsWord("JOIN") AndAlso i + 1 < toks.Count Then
                If Not pending.ContainsKey(d(i)) Then pending(d(i)) = New Stack(Of Integer)
                pending(d(i)).Push(i + 1)
            ElseIf t.IsWord("ON") AndAlso pending.ContainsKey(d(i)) AndAlso pending(d(i)).Count > 0 Then
                Dim s = pending(d(i)).Pop()
                For j = s To i - 1
                    If d(j) = d(i) AndAlso toks(j).IsWord("JOIN") Then
                        toks(s).Before = "(" & toks(s).Before
                        t.Before &= ")"
                        Exit For
                    End If
                Next
            ElseIf t.IsOp(")") AndAlso pending.ContainsKey(d(i) + 1) Then
                pending(d(i) + 1).Clear()
            End If
        Next
    End Sub

    ' Values written into int, bit, money and float columns get SQL Server's implicit conversion.
    Private Sub Wrap(toks As List(Of Token), first As Integer, last As Integer, k As Kind)
        If last < first OrElse (first = last AndAlso toks(first).IsWord("DEFAULT", "NULL")) Then Return
        If k <> Kind.Int AndAlso k <> Kind.BigInt AndAlso k <> Kind.Bit AndAlso k <> Kind.Money AndAlso k <> Kind.Float Then Return
        toks(first).Before = "tsql_cast(" & toks(first).Before
        toks(last).After &= ", '" & k.ToString.ToLowerInvariant & "')"
    End Sub

    ' Ranges of comma-separated items between from and until (exclusive) at the given depth.
    Private Function Items(toks As List(Of Token), d As Integer(), from As Integer, until As Integer, depth As Integer) As List(Of (First As Integer, Last As Integer))
        Dim list As New List(Of (Integer, Integer))
        Dim s = from
        For j = from To until
            If j = until OrElse (d(j) = depth AndAlso toks(j).IsOp(",")) Then
                Dim a = s, b = j - 1
                While a <= b AndAlso toks(a).Removed : a += 1 : End While
                list.Add((a, b))
                s = j + 1
            End If
        Next
        Return list
    End Function

    Private Sub WrapInsert(toks As List(Of Token), d As Integer(), db As Database)
        Dim i = 1
        If toks(i).IsWord("INTO") Then i += 1
        While i + 2 < toks.Count AndAlso toks(i + 1).IsOp(".") : i += 2 : End While
        Dim table = toks(i).Name
        Dim cols As List(Of String)
        i += 1
        If i < toks.Count AndAlso toks(i).IsOp("(") Then
            Dim q = MatchParen(toks, i)
            cols = toks.Skip(i + 1).Take(q - i - 1).Where(Function(x) x.IsIdent).Select(Function(x) x.Name).ToList
            i = q + 1
        Else
            cols = db.Columns(table)
        End If
        If cols Is Nothing OrElse i >= toks.Count Then Return
        If toks(i).IsWord("VALUES") Then
            For j = i + 1 To toks.Count - 1
                If d(j) = 0 AndAlso toks(j).IsOp("(") Then
                    Dim q = MatchParen(toks, j)
                    Dim its = Items(toks, d, j + 1, q, 1)
                    For k = 0 To Math.Min(its.Count, cols.Count) - 1
                        Wrap(toks, its(k).First, its(k).Last, db.ColumnKind(table, cols(k)))
                    Next
                    j = q
                End If
            Next
        ElseIf toks(i).IsWord("SELECT") Then
            Dim its = Items(toks, d, i + 1, EndOfList(toks, d, i + 1), 0)
            For k = 0 To Math.Min(its.Count, cols.Count) - 1
                Wrap(toks, its(k).First, its(k).Last, db.ColumnKind(table, cols(k)))
            Next
        End If
    End Sub

    Private Sub WrapUpdate(toks As List(Of Token), d As Integer(), db As Database)
        Dim i = 1
        While i + 2 < toks.Count AndAlso toks(i + 1).IsOp(".") : i += 2 : End While
        Dim table = toks(i).Name
        Dim setAt = toks.FindIndex(Function(x) x.IsWord("SET"))
        If setAt < 0 Then Return
        Dim until = setAt + 1
        While until < toks.Count AndAlso Not (d(until) = 0 AndAlso toks(until).IsWord("FROM", "WHERE")) : until += 1 : End While
        For Each it In Items(toks, d, setAt + 1, until, 0)
            For e = it.First To it.Last
                If d(e) = 0 AndAlso toks(e).IsOp("=") AndAlso e > it.First Then
                    Wrap(toks, e + 1, it.Last, db.ColumnKind(table, toks(e - 1).Name))
                    Exit For
                End If
            Next
        Next
    End Sub

    ' End of a SELECT list starting at from (index of FROM or the end).
    Private Function EndOfList(toks As List(Of Token), d As Integer(), from As Integer) As Integer
        Dim depth = If(from < toks.Count, d(from), 0)
        For j = from To toks.Count - 1
            If d(j) < depth Then Return j
            If d(j) = depth AndAlso toks(j).IsWord("FROM", "WHERE", "GROUP", "ORDER", "HAVING", "UNION", "INTO", "EXCEPT", "INTERSECT") Then Return j
        Next
        Return toks.Count
    End Function

    ' ---- Type hints of the outer SELECT list (read before translation) ----

    Public Class ItemHint
        Public Kind As Kind = Kind.Unknown
        Public Name As String
        Public Unnamed As Boolean   ' an expression without alias: SQL Server gives it no name
    End Class

    Public Function SelectHints(toks As List(Of Token), db As Database) As List(Of ItemHint)
        Dim d = Depths(toks)
        Dim s = toks.FindIndex(Function(x) x.IsWord("SELECT"))
        If s < 0 OrElse d(s) <> 0 Then Return Nothing
        Dim i = s + 1
        If i < toks.Count AndAlso toks(i).IsWord("DISTINCT", "ALL") Then i += 1
        If i < toks.Count AndAlso toks(i).IsWord("TOP") Then
            i += 1
            i = If(i < toks.Count AndAlso toks(i).IsOp("("), MatchParen(toks, i) + 1, i + 1)
            If i < toks.Count AndAlso toks(i).IsWord("PERCENT") Then i += 1
        End If
        Dim hints As New List(Of ItemHint)
        For Each it In Items(toks, d, i, EndOfList(toks, d, i), 0)
            Dim item = toks.Skip(it.First).Take(it.Last - it.First + 1).ToList
            Dim h As New ItemHint
            If item.Count = 0 OrElse item(item.Count - 1).IsOp("*") Then Return Nothing   ' * or t.*
            Dim n = item.Count
            Dim aliased = n >= 2 AndAlso (item(n - 1).IsIdent OrElse item(n - 1).Kind = TK.Str) AndAlso
                Not item(n - 1).IsWord("END") AndAlso Not item(n - 2).IsOp(".") AndAlso
                (item(n - 2).IsWord("AS") OrElse Not (item(n - 2).Kind = TK.Op AndAlso item(n - 2).Text <> ")"))
            h.Name = item(n - 1).Name
            If aliased Then
                item.RemoveAt(n - 1)
                If item(item.Count - 1).IsWord("AS") Then item.RemoveAt(item.Count - 1)
            End If
            Dim isColumn = item.Count = 1 AndAlso item(0).IsIdent OrElse
                (item.Count = 3 AndAlso item(0).IsIdent AndAlso item(1).IsOp(".") AndAlso item(2).IsIdent)
            h.Unnamed = Not aliased AndAlso Not isColumn
            h.Kind = ExprKind(item, db, toks)
            hints.Add(h)
        Next
        Return hints
    End Function

    Private ReadOnly TextFunctions As String() = {"LEFT", "RIGHT", "SUBSTRING", "UPPER", "LOWER", "LTRIM", "RTRIM", "REPLACE"}
    Private ReadOnly Precedence As Kind() = {Kind.Bit, Kind.Int, Kind.BigInt, Kind.Money, Kind.Float}

    ' Kind of a column of a derived table "(SELECT ...) AS name" of the statement.
    Private Function DerivedKind(all As List(Of Token), name As String, column As String, db As Database) As Kind
        Dim d = Depths(all)
        For i = 1 To all.Count - 1
            If Not (all(i).IsIdent AndAlso all(i).Name.Equals(name, StringComparison.OrdinalIgnoreCase)) Then Continue For
            Dim j = If(all(i - 1).IsWord("AS"), i - 2, i - 1)
            If j < 1 OrElse Not all(j).IsOp(")") Then Continue For
            Dim open = j - 1
            While open > 0 AndAlso Not (d(open) = d(j) AndAlso all(open).IsOp("(")) : open -= 1 : End While
            If Not all(open + 1).IsWord("SELECT") Then Continue For
            Dim hints = SelectHints(all.Skip(open + 1).Take(j - open - 1).ToList, db)
            Dim h = hints?.FirstOrDefault(Function(x) String.Equals(x.Name, column, StringComparison.OrdinalIgnoreCase))
            Return If(h Is Nothing, Kind.Unknown, h.Kind)
        Next
        Return Kind.Unknown
    End Function

    Private Function ColumnRefKind(all As List(Of Token), table As String, column As String, db As Database) As Kind
        Dim k = db.ColumnKind(table, column)
        If k = Kind.Unknown AndAlso table IsNot Nothing AndAlso db.Columns(table) Is Nothing Then k = DerivedKind(all, table, column, db)
        Return k
    End Function

    Private Function ExprKind(e As List(Of Token), db As Database, all As List(Of Token)) As Kind
        While e.Count > 2 AndAlso e(0).IsOp("(") AndAlso MatchParen(e, 0) = e.Count - 1
            e = e.Skip(1).Take(e.Count - 2).ToList
        End While
        If e.Count = 0 Then Return Kind.Unknown
        If e.Count = 1 Then
            Select Case e(0).Kind
                Case TK.Str : Return Kind.Text
                ' A number with a decimal point is typed money and one without it int, whatever
                ' its size, whereas SQL Server types 1.5 as numeric and an integer literal beyond
                ' the int range as numeric as well; the same rule is used for numbers inside
                ' longer expressions below.
                Case TK.Num : Return If(e(0).Text.Contains("."), Kind.Money, Kind.Int)
                Case TK.Word, TK.Quoted : Return db.ColumnKind(Nothing, e(0).Name)
            End Select
            Return Kind.Unknown
        End If
        If e.Count = 3 AndAlso e(1).IsOp(".") AndAlso e(2).IsIdent Then Return ColumnRefKind(all, e(0).Name, e(2).Name, db)
        Dim whole = e(0).Kind = TK.Word AndAlso e(1).IsOp("(") AndAlso MatchParen(e, 1) = e.Count - 1
        If whole Then
            If e(0).IsWord("COUNT") Then Return Kind.Int
            If e(0).IsWord("LEN", "CHARINDEX") Then Return Kind.Int
            If e(0).IsWord(TextFunctions) Then Return Kind.Text
            If e(0).IsWord("ISNULL", "COALESCE") Then
                Dim arg = Items(e, Depths(e), 2, e.Count - 1, 1)(0)
                Dim k = ExprKind(e.Skip(arg.First).Take(arg.Last - arg.First + 1).ToList, db, all)
                If k <> Kind.Unknown Then Return k
            End If
        End If
        ' Numbers and columns give the highest numeric type among them; text (a literal, a text column or a
        ' text function at the top level, as in a + concatenation) makes the whole expression text.
        Dim d = Depths(e)
        Dim best = Kind.Unknown
        Dim sawText = False
        Dim i = 0
        While i < e.Count
            Dim k = Kind.Unknown
            Dim isCall = e(i).Kind = TK.Word AndAlso i + 1 < e.Count AndAlso e(i + 1).IsOp("(")
            If isCall AndAlso e(i).IsWord("CAST") Then
                Dim q = MatchParen(e, i + 1)
                k = KindOf(e(e.FindLastIndex(q - 1, Function(x) x.IsWord("AS")) + 1).Text)
                i = q
            ElseIf isCall AndAlso e(i).IsWord(TextFunctions) Then
                k = Kind.Text
                i = MatchParen(e, i + 1)
            ElseIf e(i).IsIdent AndAlso i + 2 < e.Count AndAlso e(i + 1).IsOp(".") Then
                k = ColumnRefKind(all, e(i).Name, e(i + 2).Name, db)
                i += 2
            ElseIf e(i).IsIdent AndAlso Not isCall Then
                k = db.ColumnKind(Nothing, e(i).Name)
            ElseIf e(i).Kind = TK.Num AndAlso d(i) = 0 Then
                k = If(e(i).Text.Contains("."), Kind.Money, Kind.Int)
            ElseIf e(i).Kind = TK.Str AndAlso d(i) = 0 Then
                k = Kind.Text
            End If
            If k = Kind.Text AndAlso d(i) = 0 Then sawText = True
            If Array.IndexOf(Precedence, k) > Array.IndexOf(Precedence, best) Then best = k
            i += 1
        End While
        If sawText Then Return Kind.Text
        Return If(best = Kind.Bit, Kind.Int, best)
    End Function

    ' ---- CREATE TABLE: SQL Server column types kept as declared types SQLite understands ----

    Public Function TranslateCreate(toks As List(Of Token)) As String
        Dim open = toks.FindIndex(Function(x) x.IsOp("("))
        Dim q = MatchParen(toks, open)
        Dim d = Depths(toks)
        Dim sb As New StringBuilder("CREATE TABLE """ & toks(open - 1).Name & """ (")
        Dim defs As New List(Of String)
        For Each it In Items(toks, d, open + 1, q, 1)
            Dim def = toks.Skip(it.First).Take(it.Last - it.First + 1).ToList
            If def.Count = 0 Then Continue For
            For Each t In def
                If t.IsWord("CLUSTERED", "NONCLUSTERED") Then t.Removed = True
            Next
            If def(0).IsWord("CONSTRAINT", "PRIMARY", "UNIQUE", "CHECK", "FOREIGN") Then defs.Add(Render(def)) : Continue For
            Dim typeName = def(1).Name.ToLowerInvariant
            Dim rest = 2
            Dim size = ""
            If def.Count > 2 AndAlso def(2).IsOp("(") Then
                rest = MatchParen(def, 2) + 1
                size = String.Concat(def.Skip(2).Take(rest - 2).Select(Function(x) x.Text))
                If size.ToLowerInvariant.Contains("max") Then size = ""
            End If
            For r = rest To def.Count - 1
                ' IDENTITY is removed together with its (seed, increment) list, so a seed or step
                ' other than 1 has no effect here, unlike SQL Server, which starts and steps the
                ' identity by them.
                If def(r).IsWord("IDENTITY") Then
                    def(r).Removed = True
                    If r + 1 < def.Count AndAlso def(r + 1).IsOp("(") Then
                        For x = r + 1 To MatchParen(def, r + 1) : def(x).Removed = True : Next
                    End If
                End If
            Next
            Dim k = KindOf(typeName)
            Dim decl = typeName & size
            If k = Kind.Bin Then decl = typeName & " blob"
            If k = Kind.Text Then decl &= " COLLATE ZH_TW"
            defs.Add("""" & def(0).Name & """ " & decl & " " & Render(def.Skip(rest).ToList))
        Next
        Return sb.Append(String.Join(", ", defs)).Append(")").ToString
    End Function
End Module
