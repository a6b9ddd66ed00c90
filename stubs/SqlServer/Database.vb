' The SQLite side of the SQL Server stand-in: one SQLite file through Microsoft.Data.Sqlite, the T-SQL
' helper functions the translation calls, the table → column → declared type map, SQL Server's
' implicit conversions, and the execution of a batch into result sets and row counts.

Public Enum Kind
    Unknown
    Text
    Int
    BigInt
    Bit
    Money
    Float
    Bin
End Enum

Public Class SqlError
    Inherits Exception
    Public Number As Integer
    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

Public Class Column
    Public Name As String
    Public Kind As Kind
    Public IsLong As Boolean   ' nvarchar(max) / varbinary(max)
End Class

Public Class Result
    Public Columns As List(Of Column)      ' Nothing for statements without a result set
    Public Rows As New List(Of Object())
    Public Count As Long
    Public CurCmd As Integer
    Public HasCount As Boolean
    Public ErrorNumber As Integer
    Public ErrorText As String
End Class

Public Module Types
    Public Function KindOf(declared As String) As Kind
        If String.IsNullOrEmpty(declared) Then Return Kind.Unknown
        Dim t = declared.ToLowerInvariant.Split({"("c, " "c})(0)
        Select Case t
            Case "nvarchar", "varchar", "nchar", "char", "ntext", "text", "date", "datetime", "datetime2", "smalldatetime", "uniqueidentifier", "sysname", "xml"
                Return Kind.Text
            Case "int", "smallint", "tinyint" : Return Kind.Int
            Case "bigint" : Return Kind.BigInt
            Case "bit" : Return Kind.Bit
            Case "money", "smallmoney", "decimal", "numeric" : Return Kind.Money
            Case "float", "real" : Return Kind.Float
            Case "varbinary", "binary", "image" : Return Kind.Bin
        End Select
        Return Kind.Unknown
    End Function

    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    ' SQL Server's conversion of a value to a column or CAST type (values as SQLite holds them).
    Public Function Convert(v As Object, k As Kind) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return Nothing
        Dim s = TryCast(v, String)
        If TypeOf v Is Boolean Then v = If(CBool(v), 1L, 0L)
        Select Case k
            Case Kind.Text
                If s IsNot Nothing Then Return s
                ' A double becomes plain decimals with up to 14 places and no exponent, so
                ' 1234567.0 gives 1234567, unlike SQL Server's default float-to-text style, which
                ' keeps six significant digits (1.23457e+006).
                If TypeOf v Is Double Then Return CDbl(v).ToString("0.##############", Inv)
                ' Bytes are read as UTF-16 for every text type here; SQL Server does so only for
                ' the n-types and reads varchar bytes one per character.
                If TypeOf v Is Byte() Then Return Encoding.Unicode.GetString(CType(v, Byte()))
                Return System.Convert.ToString(v, Inv)
            Case Kind.Int, Kind.BigInt
                If s Is Nothing Then Return CLng(Math.Truncate(System.Convert.ToDouble(v, Inv)))
                Dim l As Long
                If s.Trim = "" Then Return 0L
                If Long.TryParse(s.Trim, NumberStyles.AllowLeadingSign Or NumberStyles.AllowLeadingWhite Or NumberStyles.AllowTrailingWhite, Inv, l) Then Return l
                Throw New SqlError(245, "Conversion failed when converting the nvarchar value '" & s & "' to data type int.")
            Case Kind.Float
                If s Is Nothing Then Return System.Convert.ToDouble(v, Inv)
                Dim f As Double
                If s.Trim = "" Then Return 0.0
                If Double.TryParse(s.Trim, NumberStyles.Float, Inv, f) Then Return f
                Throw New SqlError(8114, "Error converting data type nvarchar to float.")
            Case Kind.Money
                If s Is Nothing Then Return Math.Round(System.Convert.ToDouble(v, Inv), 4)
                Dim m As Decimal
                Dim t = s.Trim.Replace(",", "").TrimStart("$"c)
                If t = "" Then Return 0.0
                If Decimal.TryParse(t, NumberStyles.Float, Inv, m) Then Return CDbl(Math.Round(m, 4))
                Throw New SqlError(235, "Cannot convert a char value to money. The char value has incorrect syntax.")
            Case Kind.Bit
                If s Is Nothing Then Return If(System.Convert.ToDouble(v, Inv) <> 0, 1L, 0L)
                Dim t = s.Trim
                If t.Equals("True", StringComparison.OrdinalIgnoreCase) Then Return 1L
                If t.Equals("False", StringComparison.OrdinalIgnoreCase) OrElse t = "" Then Return 0L
                Dim f As Double
                If Double.TryParse(t, NumberStyles.Float, Inv, f) Then Return If(f <> 0, 1L, 0L)
                Throw New SqlError(245, "Conversion failed when converting the nvarchar value '" & s & "' to data type bit.")
            Case Kind.Bin
                If s IsNot Nothing Then Return Encoding.Unicode.GetBytes(s)
        End Select
        Return v
    End Function

    ' A SQLite value as the .NET value SqlClient gives for the column's type.
    Public Function ToClr(v As Object, k As Kind) As Object
        v = Convert(v, k)
        If v Is Nothing Then Return Nothing
        Select Case k
            Case Kind.Int : Return CInt(v)
            Case Kind.Bit : Return CLng(v) <> 0
            Case Kind.Money : Return CDec(Math.Round(CDbl(v), 4))
        End Select
        Return v
    End Function
End Module

Public Class Database
    Private ReadOnly Conn As SqliteConnection
    Private ReadOnly Gate As New Object
    Private ReadOnly Trace As Boolean = Environment.GetEnvironmentVariable("SQLSERVER_TRACE") = "1"
    Private Tables As New Dictionary(Of String, List(Of (Name As String, Type As String)))(StringComparer.OrdinalIgnoreCase)

    Public Sub New(file As String)
        Conn = New SqliteConnection("Data Source=" & file)
        Conn.Open()
        Using c = Conn.CreateCommand()
            c.CommandText = "PRAGMA journal_mode = WAL; PRAGMA synchronous = NORMAL"
            c.ExecuteNonQuery()
        End Using
        Conn.CreateFunction(Of Object, Object, Object)("tsql_left", Function(v, n) If(IsNull(v) OrElse IsNull(n), Nothing, Left(Convert(v, Kind.Text), CInt(n))), True)
        Conn.CreateFunction(Of Object, Object, Object)("tsql_right", Function(v, n) If(IsNull(v) OrElse IsNull(n), Nothing, Right(Convert(v, Kind.Text), CInt(n))), True)
        Conn.CreateFunction(Of Object, String, Object)("tsql_cast", Function(v, t) If(IsNull(v), Nothing, Convert(v, KindOf(t))), True)
        Conn.CreateFunction(Of String, Byte())("tsql_file", AddressOf ReadBulkFile, False)
        ' GETDATE yields the local time as text in yyyy-MM-dd HH:mm:ss.fff, not a datetime value
        ' as in SQL Server.
        Conn.CreateFunction("tsql_getdate", Function() Date.Now.ToString("yyyy-MM-dd HH:mm:ss.fff"), False)
        ' nvarchar text compares as SQL Server's Chinese_Taiwan_Stroke_CI_AS: by the zh-TW culture (strokes), any case.
        Dim 中文 = CultureInfo.GetCultureInfo("zh-TW").CompareInfo
        Conn.CreateCollation("ZH_TW", Function(a, b) 中文.Compare(a, b, CompareOptions.IgnoreCase))
    End Sub

    Private Shared Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse TypeOf v Is DBNull
    End Function

    ''' <summary>
    ''' A negative length gives an empty string here, unlike SQL Server, whose LEFT and RIGHT raise
    ''' an invalid length error.
    ''' </summary>
    Private Shared Function Left(s As String, n As Integer) As String
        Return If(n >= s.Length, s, s.Substring(0, Math.Max(n, 0)))
    End Function

    Private Shared Function Right(s As String, n As Integer) As String
        Return If(n >= s.Length, s, s.Substring(s.Length - Math.Max(n, 0)))
    End Function

    ' OPENROWSET(BULK 'path', SINGLE_BLOB): the file's bytes; a Windows path's backslashes are read as /.
    Private Shared Function ReadBulkFile(path As String) As Byte()
        Dim p = path.Replace("\"c, "/"c)
        If Not File.Exists(p) Then Throw New SqlError(4860, "Cannot bulk load. The file """ & path & """ does not exist or you don't have file access rights.")
        Return File.ReadAllBytes(p)
    End Function

    Public ReadOnly Property IsEmpty As Boolean
        Get
            Return Tables.Count = 0
        End Get
    End Property

    Public Sub LoadMap()
        Dim map As New Dictionary(Of String, List(Of (String, String)))(StringComparer.OrdinalIgnoreCase)
        Dim names As New List(Of String)
        Using c = Conn.CreateCommand()
            c.CommandText = "SELECT name FROM sqlite_master WHERE type = 'table'"
            Using r = c.ExecuteReader()
                While r.Read() : names.Add(r.GetString(0)) : End While
            End Using
            For Each t In names
                c.CommandText = "PRAGMA table_info(""" & t.Replace("""", """""") & """)"
                Dim cols As New List(Of (String, String))
                Using r = c.ExecuteReader()
                    While r.Read() : cols.Add((r.GetString(1), r.GetString(2))) : End While
                End Using
                map(t) = cols
            Next
        End Using
        Tables = map
    End Sub

    Public Function Columns(table As String) As List(Of String)
        Dim cols As List(Of (Name As String, Type As String)) = Nothing
        If table Is Nothing OrElse Not Tables.TryGetValue(table, cols) Then Return Nothing
        Return cols.Select(Function(c) c.Name).ToList
    End Function

    ' Kind of a column: of that table when it is a table name, else of every table that has the column
    ' (Unknown when they disagree or none has it).
    Public Function ColumnKind(table As String, column As String) As Kind
        Dim found = Kind.Unknown
        Dim scope = Tables.Where(Function(t) table Is Nothing OrElse Not Tables.ContainsKey(table) OrElse t.Key.Equals(table, StringComparison.OrdinalIgnoreCase))
        For Each t In scope
            For Each c In t.Value
                If c.Name.Equals(column, StringComparison.OrdinalIgnoreCase) Then
                    Dim k = KindOf(c.Type)
                    If found <> Kind.Unknown AndAlso found <> k Then Return Kind.Unknown
                    found = k
                End If
            Next
        Next
        Return found
    End Function

    ' Runs a T-SQL batch; stops at the first error (which ends the list).
    Public Function Execute(batch As String, params As List(Of KeyValuePair(Of String, Object))) As List(Of Result)
        Dim results As New List(Of Result)
        SyncLock Gate
            Try
                For Each stmt In SplitStatements(Tokenize(batch))
                    Dim r = RunStatement(stmt, params)
                    If r IsNot Nothing Then results.Add(r)
                Next
            Catch ex As Exception
                results.Add(ErrorResult(ex))
            End Try
        End SyncLock
        Return results
    End Function

    Private Function RunStatement(stmt As List(Of Token), params As List(Of KeyValuePair(Of String, Object))) As Result
        Dim first = stmt(0)
        ' SET, USE and PRINT are dropped with no effect and no reply, unlike SQL Server, which
        ' applies the option, switches database or sends the message.
        If first.IsWord("SET", "USE", "PRINT") Then Return Nothing
        Dim res As New Result
        Dim hints As List(Of ItemHint) = Nothing
        Dim text As String
        If first.IsWord("CREATE") AndAlso stmt.Count > 1 AndAlso stmt(1).IsWord("TABLE") Then
            text = TranslateCreate(stmt)
        Else
            If first.IsWord("SELECT") Then hints = SelectHints(stmt, Me)
            text = Translate(stmt, Me)
        End If
        res.CurCmd = If(first.IsWord("SELECT"), &HC1, If(first.IsWord("INSERT"), &HC3, If(first.IsWord("DELETE"), &HC4, If(first.IsWord("UPDATE"), &HC5, 0))))
        If Trace Then Console.Error.WriteLine("sqlite> " & text)
        Using c = Conn.CreateCommand()
            c.CommandText = text
            For Each p In params
                If text.IndexOf(p.Key, StringComparison.OrdinalIgnoreCase) >= 0 Then c.Parameters.AddWithValue(p.Key, BindValue(p.Value))
            Next
            Using r = c.ExecuteReader()
                If r.FieldCount > 0 Then
                    ReadResult(r, res, hints)
                Else
                    res.Count = Math.Max(r.RecordsAffected, 0)
                    res.HasCount = res.CurCmd <> 0
                End If
            End Using
        End Using
        If first.IsWord("CREATE", "DROP", "ALTER") Then LoadMap()
        Return res
    End Function

    Private Shared Function BindValue(v As Object) As Object
        If v Is Nothing Then Return DBNull.Value
        ' Decimal parameters are bound as Double, so values beyond about 15 significant digits
        ' lose precision, unlike SQL Server's exact decimal and money types.
        If TypeOf v Is Decimal Then Return CDbl(v)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Date Then
            Dim dt = CDate(v)
            ' Dates are bound as slash-separated text, with the time left out when it is midnight
            ' and milliseconds always dropped, whereas SQL Server keeps a datetime parameter as a
            ' datetime.
            Return dt.ToString(If(dt.TimeOfDay = TimeSpan.Zero, "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss"), CultureInfo.InvariantCulture)
        End If
        Return v
    End Function

    ' Reads all rows, then fixes each column's type: the declared type of a table column, else the
    ' type of its SELECT expression, else the type of its values.
    Private Sub ReadResult(r As SqliteDataReader, res As Result, hints As List(Of ItemHint))
        Dim n = r.FieldCount
        Dim raw As New List(Of Object())
        While r.Read()
            Dim row(n - 1) As Object
            For i = 0 To n - 1
                row(i) = If(r.IsDBNull(i), Nothing, r.GetValue(i))
            Next
            raw.Add(row)
        End While
        If hints IsNot Nothing AndAlso hints.Count <> n Then hints = Nothing
        res.Columns = New List(Of Column)
        For i = 0 To n - 1
            ' SQLite names a repeated column of a nested join "名稱:1"; SQL Server keeps the name.
            Dim col As New Column With {.Name = System.Text.RegularExpressions.Regex.Replace(r.GetName(i), ":\d+$", "")}
            Dim decl As String = Nothing
            Try
                decl = r.GetDataTypeName(i)
            Catch ex As Exception
            End Try
            If decl IsNot Nothing AndAlso {"INTEGER", "REAL", "TEXT", "BLOB"}.Contains(decl) Then decl = Nothing
            col.Kind = KindOf(decl)
            If hints IsNot Nothing Then
                If col.Kind = Kind.Unknown Then col.Kind = hints(i).Kind
                If hints(i).Unnamed AndAlso decl Is Nothing Then col.Name = ""
            End If
            Dim ci = i
            If col.Kind = Kind.Unknown Then col.Kind = KindOfValues(raw.Select(Function(x) x(ci)))
            If col.Kind = Kind.Int AndAlso raw.Any(Function(x) TypeOf x(ci) Is Long AndAlso (CLng(x(ci)) > Integer.MaxValue OrElse CLng(x(ci)) < Integer.MinValue)) Then col.Kind = Kind.BigInt
            res.Columns.Add(col)
        Next
        For Each row In raw
            Dim outRow(n - 1) As Object
            For i = 0 To n - 1
                outRow(i) = ToClr(row(i), res.Columns(i).Kind)
            Next
            res.Rows.Add(outRow)
        Next
        For i = 0 To n - 1
            Dim k = res.Columns(i).Kind, ci = i
            ' Whether a text column is long is judged from its values, over 4000 characters in
            ' some row, while SQL Server reports it from the declared type, so a declared
            ' nvarchar(max) column holding only short values goes out as non-long here.
            res.Columns(i).IsLong = k = Kind.Bin OrElse (k = Kind.Text AndAlso res.Rows.Any(Function(x) x(ci) IsNot Nothing AndAlso CStr(x(ci)).Length > 4000))
        Next
        res.Count = res.Rows.Count
        res.HasCount = True
    End Sub

    Private Shared Function KindOfValues(values As IEnumerable(Of Object)) As Kind
        Dim k = Kind.Unknown
        For Each v In values
            Dim vk = If(TypeOf v Is Long, Kind.Int, If(TypeOf v Is Double, Kind.Float, If(TypeOf v Is Byte(), Kind.Bin, If(v Is Nothing, Kind.Unknown, Kind.Text))))
            If vk = Kind.Unknown OrElse vk = k Then Continue For
            If k = Kind.Unknown OrElse (k = Kind.Int AndAlso vk = Kind.Float) Then
                k = vk
            ElseIf Not (k = Kind.Float AndAlso vk = Kind.Int) Then
                Return Kind.Text
            End If
        Next
        Return If(k = Kind.Unknown, Kind.Text, k)
    End Function

    Private Shared Function ErrorResult(ex As Exception) As Result
        Dim res As New Result With {.ErrorNumber = 50000, .ErrorText = ex.Message}
        Dim se = TryCast(ex, SqlError)
        If se IsNot Nothing Then
            res.ErrorNumber = se.Number
        ElseIf TypeOf ex Is SqliteException Then
            Dim m = ex.Message
            Dim q = m.IndexOf("'")
            If m.StartsWith("SQLite Error") AndAlso q > 0 AndAlso m.LastIndexOf("'") > q Then m = m.Substring(q + 1, m.LastIndexOf("'") - q - 1)
            res.ErrorText = m
            If m.StartsWith("no such table: ") Then
                res.ErrorNumber = 208 : res.ErrorText = "Invalid object name '" & m.Substring(15) & "'."
            ElseIf m.StartsWith("no such column: ") Then
                res.ErrorNumber = 207 : res.ErrorText = "Invalid column name '" & m.Substring(16) & "'."
            ElseIf m.Contains("syntax error") Then
                res.ErrorNumber = 102 : res.ErrorText = "Incorrect syntax: " & m
            ElseIf m.StartsWith("Conversion failed") Then
                res.ErrorNumber = 245
            ElseIf m.StartsWith("Cannot bulk load") Then
                res.ErrorNumber = 4860
            End If
        End If
        Return res
    End Function

    ' Runs schema.sql (GO lines separate batches) on a new database.
    Public Sub RunScript(path As String)
        Dim script = File.ReadAllText(path)
        Dim batches = System.Text.RegularExpressions.Regex.Split(script, "^\s*GO\s*$", System.Text.RegularExpressions.RegexOptions.Multiline Or System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Using c = Conn.CreateCommand()
            c.CommandText = "BEGIN" : c.ExecuteNonQuery()
            For Each b In batches
                For Each r In Execute(b, New List(Of KeyValuePair(Of String, Object)))
                    If r.ErrorText IsNot Nothing Then
                        c.CommandText = "ROLLBACK" : c.ExecuteNonQuery()
                        Throw New Exception(path & ": " & r.ErrorText)
                    End If
                Next
            Next
            c.CommandText = "COMMIT" : c.ExecuteNonQuery()
        End Using
    End Sub
End Class
