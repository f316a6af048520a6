' SQL Server stand-in for ixmeLia (stubs/SqlServer): the databases, kept by SQLite through Microsoft.Data.Sqlite.
' Store: the data folder, one SQLite file per database, a new one made from pelvoDor.sql on first use.
' Database: one session's connection; runs translated statements and hands back their rows with the SQL Server types
' of their columns; keeps values as SQL Server stores them (decimal scale, smalldatetime minutes, bit) with triggers.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite

' A SQL Server error, sent to the client as an ERROR token
Public Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer
    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

' A SQL Server type: int, bigint, smallint, tinyint, bit, decimal(p,s), float, real, datetime, smalldatetime,
' nvarchar(n) and varbinary(n) (Length -1 = max); the other names map onto these
Public Class SqlType
    Public Name As String
    Public Length As Integer
    Public Precision As Byte
    Public Scale As Byte

    Public Sub New(name As String, Optional length As Integer = 0, Optional precision As Byte = 0, Optional scale As Byte = 0)
        Me.Name = name : Me.Length = length : Me.Precision = precision : Me.Scale = scale
    End Sub

    Public Shared Function Parse(declared As String) As SqlType
        If String.IsNullOrWhiteSpace(declared) Then Return Nothing
        Dim m = Regex.Match(declared.ToLowerInvariant().Replace("[", "").Replace("]", ""), "^\s*(\w+)\s*(?:\(\s*(max|-?\d+)\s*(?:,\s*(\d+)\s*)?\))?")
        Dim n = m.Groups(1).Value
        Dim size = If(Not m.Groups(2).Success, 0, If(m.Groups(2).Value = "max", -1, CInt(m.Groups(2).Value)))
        Select Case n
            Case "int", "integer" : Return New SqlType("int")
            Case "bigint", "smallint", "tinyint", "bit", "float", "real", "datetime", "smalldatetime" : Return New SqlType(n)
            Case "date", "datetime2" : Return New SqlType("datetime")
            Case "decimal", "numeric"
                Return New SqlType("decimal", 0, CByte(If(size > 0, size, 18)), CByte(If(m.Groups(3).Success, CInt(m.Groups(3).Value), 0)))
            Case "money" : Return New SqlType("decimal", 0, 19, 4)
            Case "smallmoney" : Return New SqlType("decimal", 0, 10, 4)
            ' A char or varchar given no length gets 30 characters here, in a table's declaration
            ' as well, whereas SQL Server uses 30 only inside CAST and CONVERT and 1 in a
            ' declaration.
            Case "char", "varchar", "nchar", "nvarchar" : Return New SqlType("nvarchar", If(size = 0, 30, size))
            Case "text", "ntext", "xml" : Return New SqlType("nvarchar", -1)
            Case "uniqueidentifier" : Return New SqlType("nvarchar", 36)
            Case "binary", "varbinary" : Return New SqlType("varbinary", If(size = 0, 30, size))
            Case "image" : Return New SqlType("varbinary", -1)
        End Select
        Return Nothing
    End Function
End Class

' What one statement gives back: rows with their columns, and/or a count of rows (-1: none)
Public Class Result
    Public Verb As String
    Public Names As New List(Of String)
    Public Types As New List(Of SqlType)
    Public Rows As New List(Of Object())
    Public Count As Integer = -1
    Public ReadOnly Property HasRows As Boolean
        Get
            Return Names.Count > 0
        End Get
    End Property
End Class

Public Class Store
    Public ReadOnly Folder As String
    Private ReadOnly schemaFile As String
    Private ReadOnly creating As New Object

    Public Sub New(folder As String, schemaFile As String)
        Me.Folder = folder : Me.schemaFile = schemaFile
        Directory.CreateDirectory(folder)
    End Sub

    Public Function Names() As List(Of String)
        Return Directory.GetFiles(Folder, "*.db").Select(Function(f) Path.GetFileNameWithoutExtension(f)).OrderBy(Function(n) n).ToList()
    End Function

    ' The database of a login: master has no tables; any other name is a file, made from the schema script on first use
    Public Function Open(name As String) As Database
        ' Master opens as an empty in-memory database here, unlike SQL Server, whose master holds
        ' system tables and views such as sys.databases.
        If String.IsNullOrEmpty(name) OrElse name.Equals("master", StringComparison.OrdinalIgnoreCase) Then Return New Database(Me, "master", "Data Source=:memory:")
        If Not Regex.IsMatch(name, "^[\w\- ]+$") Then Throw New SqlError(4060, "Cannot open database """ & name & """ requested by the login. The login failed.")
        name = If(Names().FirstOrDefault(Function(n) n.Equals(name, StringComparison.OrdinalIgnoreCase)), name)
        Dim file = Path.Combine(Folder, name & ".db")
        SyncLock creating
            ' A name with no file yet gets a new database built from the schema script here,
            ' whereas SQL Server refuses such a login with error 4060 when the requested database
            ' does not exist.
            If Not IO.File.Exists(file) Then
                Dim newFile = file & ".new"
                IO.File.Delete(newFile)
                Using db As New Database(Me, name, "Data Source=" & newFile & ";Pooling=False")
                    Dim ignored = db.Execute(IO.File.ReadAllText(schemaFile), New Dictionary(Of String, Object))
                End Using
                IO.File.Move(newFile, file)
            End If
        End SyncLock
        Return New Database(Me, name, "Data Source=" & file & ";Pooling=False")
    End Function
End Class

Public Class Database
    Implements IDisposable

    Public Shared Trace As Boolean           ' --trace: each statement as SQLite gets it, on the console
    Public ReadOnly Name As String
    Private ReadOnly store As Store
    Private ReadOnly conn As SqliteConnection
    ' table -> column -> declared type
    Private ReadOnly tables As New Dictionary(Of String, Dictionary(Of String, SqlType))(StringComparer.OrdinalIgnoreCase)

    Public Sub New(store As Store, name As String, connectionString As String)
        Me.store = store : Me.Name = name
        conn = New SqliteConnection(connectionString)
        conn.Open()
        AddFunctions()
        LoadSchema()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        conn.Dispose()
    End Sub

    Public Sub Run(sql As String)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' Runs a T-SQL batch with its parameters (name with @ -> value); each statement's result goes to the list,
    ' and a failing statement ends the batch with a SqlError (sent after the results before it)
    Public Function Execute(sql As String, parameters As Dictionary(Of String, Object), Optional results As List(Of Result) = Nothing) As List(Of Result)
        If results Is Nothing Then results = New List(Of Result)
        Dim textParams = parameters.Where(Function(p) TypeOf p.Value Is String).Select(Function(p) p.Key.ToUpperInvariant()).ToList()
        ' date columns with their type: smalldatetime where every table has it so (a text compared with it is rounded to the minute)
        Dim dateColumns = (From t In tables.Values From c In t Where c.Value.Name.EndsWith("datetime") Group c By k = c.Key.ToUpperInvariant() Into g = Group).
            ToDictionary(Function(x) x.k, Function(x) If(x.g.All(Function(c) c.Value.Name = "smalldatetime"), "smalldatetime", "datetime"))
        Dim statements = Translate.Batch(sql, textParams, dateColumns, store.Names())
        ' Any failing statement stops the rest of the batch here. In SQL Server, many errors end
        ' only their own statement, and the statements after it still run; a duplicate key (2627)
        ' and a NULL in a NOT NULL column (515) are two such errors.
        Try
            For Each st In statements
                If Not st.Skip Then results.Add(ExecuteStatement(st, parameters))
            Next
        Catch ex As SqliteException
            Throw ToSqlError(ex)
        Finally
            If statements.Any(Function(st) {"CREATE", "ALTER", "DROP"}.Contains(st.Verb)) Then LoadSchema()
        End Try
        Return results
    End Function

    Private Function ExecuteStatement(st As Statement, parameters As Dictionary(Of String, Object)) As Result
        Dim result As New Result With {.Verb = st.Verb}
        If Trace Then Console.WriteLine(Name & ": " & st.Sql)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = st.Sql
            ' each parameter as the statement spells it (SQL Server reads their names case-insensitively)
            For Each m As Match In Regex.Matches(st.Sql, "@\w+")
                Dim value As Object = Nothing
                If Not cmd.Parameters.Contains(m.Value) AndAlso parameters.TryGetValue(m.Value, value) Then cmd.Parameters.AddWithValue(m.Value, If(value, DBNull.Value))
            Next
            Using reader = cmd.ExecuteReader()
                If reader.FieldCount > 0 Then
                    While reader.Read()
                        Dim row(reader.FieldCount - 1) As Object
                        reader.GetValues(row)
                        result.Rows.Add(row)
                    End While
                    Dim schema = reader.GetSchemaTable()
                    For i = 0 To reader.FieldCount - 1
                        result.Names.Add(reader.GetName(i))
                        result.Types.Add(ColumnType(result, i, schema.Rows(i), st.Hints))
                    Next
                    result.Count = result.Rows.Count
                ElseIf {"INSERT", "UPDATE", "DELETE"}.Contains(st.Verb) Then
                    result.Count = reader.RecordsAffected
                End If
            End Using
        End Using
        Return result
    End Function

    ' The type of a result column: the declared type of the table column it comes from, the type of a CONVERT/CAST,
    ' or else what its values are
    Private Function ColumnType(result As Result, i As Integer, schema As System.Data.DataRow, hints As Dictionary(Of Integer, String)) As SqlType
        Dim table = TryCast(schema("BaseTableName"), String), column = TryCast(schema("BaseColumnName"), String)
        Dim columns As Dictionary(Of String, SqlType) = Nothing, t As SqlType = Nothing
        If table IsNot Nothing AndAlso column IsNot Nothing AndAlso tables.TryGetValue(table, columns) AndAlso columns.TryGetValue(column, t) Then Return t
        If hints.ContainsKey(i) Then t = SqlType.Parse(hints(i))
        If t IsNot Nothing Then Return t
        ' A computed column takes its type from the values it happens to hold, so one query can
        ' report int, float or nvarchar depending on its data, and an empty result reports int.
        ' SQL Server types such a column by its expression alone.
        Dim values = result.Rows.Select(Function(r) r(i)).Where(Function(v) v IsNot DBNull.Value).ToList()
        If values.Count = 0 OrElse values.All(Function(v) TypeOf v Is Long) Then
            Return New SqlType(If(values.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), "int", "bigint"))
        ElseIf values.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double) Then
            Return New SqlType("float")
        ElseIf values.All(Function(v) TypeOf v Is String AndAlso Regex.IsMatch(CStr(v), "^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d(\.\d+)?$")) Then
            Return New SqlType("datetime")
        ElseIf values.All(Function(v) TypeOf v Is Byte()) Then
            Return New SqlType("varbinary", -1)
        End If
        Return New SqlType("nvarchar", If(values.All(Function(v) v.ToString().Length <= 4000), 4000, -1))
    End Function

    Private Function ToSqlError(ex As SqliteException) As SqlError
        Dim inner = Regex.Replace(ex.Message, "^SQLite Error \d+: '(.*)'\.?$", "$1", RegexOptions.Singleline)
        Dim m = Regex.Match(inner, "no such table: (?:\w+\.)?(.+)$")
        If m.Success Then Return New SqlError(208, "Invalid object name '" & m.Groups(1).Value & "'.")
        m = Regex.Match(inner, "no such column: (.+)$")
        If m.Success Then Return New SqlError(207, "Invalid column name '" & m.Groups(1).Value & "'.")
        m = Regex.Match(inner, "UNIQUE constraint failed: (.+)$")
        ' This message lists SQLite's table.column names and no constraint or object, unlike SQL
        ' Server's 2627 text, which names the constraint, the object and the duplicate key value.
        If m.Success Then Return New SqlError(2627, "Violation of PRIMARY KEY or UNIQUE KEY constraint. Cannot insert duplicate key (" & m.Groups(1).Value & ").")
        m = Regex.Match(inner, "NOT NULL constraint failed: (.+)$")
        If m.Success Then Return New SqlError(515, "Cannot insert the value NULL into column '" & m.Groups(1).Value & "'; column does not allow nulls.")
        If inner.Contains("Arithmetic overflow") Then Return New SqlError(8115, inner)
        ' Any SQLite error not matched above is reported as 102, a number SQL Server gives only
        ' for a syntax error.
        Return New SqlError(102, inner)
    End Function

    ' The declared types of the tables' columns, and the triggers that store values the way SQL Server does
    Private Sub LoadSchema()
        tables.Clear()
        Dim names As New List(Of String)
        Using cmd = conn.CreateCommand()
            cmd.CommandText = "SELECT name FROM sqlite_master WHERE type='table' AND name NOT LIKE 'sqlite_%'"
            Using r = cmd.ExecuteReader()
                While r.Read() : names.Add(r.GetString(0)) : End While
            End Using
        End Using
        For Each table In names
            Dim columns As New Dictionary(Of String, SqlType)(StringComparer.OrdinalIgnoreCase)
            Using cmd = conn.CreateCommand()
                cmd.CommandText = "SELECT name, type FROM pragma_table_info($t)"
                cmd.Parameters.AddWithValue("$t", table)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        columns(r.GetString(0)) = If(SqlType.Parse(r.GetString(1)), New SqlType("nvarchar", -1))
                    End While
                End Using
            End Using
            tables(table) = columns
            Dim sets = columns.Select(Function(c) Normalizer(c.Key, c.Value)).Where(Function(s) s IsNot Nothing).ToList()
            Dim q = """" & table & """"
            For Each action In {"INSERT", "UPDATE"}
                Dim trigger = """tsql_" & action.ToLowerInvariant() & "_" & table & """"
                Run("DROP TRIGGER IF EXISTS " & trigger)
                If sets.Count > 0 Then Run("CREATE TRIGGER " & trigger & " AFTER " & action & " ON " & q & " BEGIN UPDATE " & q & " SET " & String.Join(", ", sets) & " WHERE rowid = NEW.rowid; END")
            Next
        Next
    End Sub

    Private Function Normalizer(column As String, t As SqlType) As String
        Dim c = """" & column & """"
        Select Case t.Name
            Case "decimal" : Return c & " = round(" & c & ", " & t.Scale & ")"
            Case "datetime", "smalldatetime", "bit" : Return c & " = tsql_convert(" & c & ", '" & t.Name & "', NULL)"
        End Select
        Return Nothing
    End Function

    ' --- The T-SQL functions and collation that SQLite lacks ---

    Private Sub AddFunctions()
        conn.CreateCollation("TSQL", Function(a, b) String.Compare(a.TrimEnd(" "c), b.TrimEnd(" "c), CultureInfo.InvariantCulture, CompareOptions.IgnoreCase))
        conn.CreateFunction("tsql_getdate", Function() Translate.IsoDate(DateTime.Now), False)
        conn.CreateFunction(Of Object, Object)("tsql_year", Function(v) DatePart(v, Function(d) d.Year))
        conn.CreateFunction(Of Object, Object)("tsql_month", Function(v) DatePart(v, Function(d) d.Month))
        conn.CreateFunction(Of Object, Object)("tsql_day", Function(v) DatePart(v, Function(d) d.Day))
        conn.CreateFunction(Of Object, Object)("len", Function(v) If(IsNull(v), Nothing, CObj(CLng(v.ToString().TrimEnd(" "c).Length))))
        conn.CreateFunction(Of Object, Object)("datalength", Function(v) If(IsNull(v), Nothing, CObj(CLng(If(TypeOf v Is Byte(), DirectCast(v, Byte()).Length, Encoding.Unicode.GetByteCount(v.ToString()))))))
        conn.CreateFunction(Of Object, String, Object, Object)("tsql_convert", Function(v, t, style) Convert(v, SqlType.Parse(t), t, style))
        conn.CreateFunction(Of String, String, Object)("like", Function(pattern, value) If(pattern Is Nothing OrElse value Is Nothing, Nothing, CObj(LikeMatch(value, pattern))))
    End Sub

    Private Shared Function IsNull(v As Object) As Boolean
        Return v Is Nothing OrElse v Is DBNull.Value
    End Function

    Private Shared Function DatePart(v As Object, part As Func(Of DateTime, Integer)) As Object
        If IsNull(v) Then Return Nothing
        Return CLng(part(ToDate(v)))
    End Function

    ' A stored date (ISO text) or a date written as text the way SQL Server reads it (DATEFORMAT mdy; '' is 1900-01-01)
    Public Shared Function ToDate(v As Object) As DateTime
        Dim s = v.ToString().Trim()
        Dim d As DateTime
        If s = "" Then Return New DateTime(1900, 1, 1)
        If DateTime.TryParseExact(s, {"yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "yyyyMMdd"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        Dim iso = Translate.DateLiteral(s)
        If iso IsNot Nothing Then Return DateTime.ParseExact(iso, "yyyy-MM-dd HH:mm:ss.FFF", CultureInfo.InvariantCulture)
        Throw New SqlError(241, "Conversion failed when converting date and/or time from character string.")
    End Function

    ' CONVERT(type, value, style) / CAST(value AS type): the value as SQLite keeps that type
    Private Shared Function Convert(v As Object, t As SqlType, typeText As String, style As Object) As Object
        If IsNull(v) OrElse t Is Nothing Then Return v
        Dim invariant = CultureInfo.InvariantCulture
        Select Case t.Name
            Case "int", "bigint", "smallint", "tinyint"
                ' A text with a fraction such as '1.5' is parsed as a decimal and rounded by CLng
                ' (to 2), with no range check for smallint or tinyint. SQL Server fails such a
                ' text with error 245 and reports an out-of-range value as an overflow.
                If TypeOf v Is String Then Return CLng(Decimal.Parse(CStr(v).Trim(), invariant))
                Return CLng(Math.Truncate(System.Convert.ToDouble(v)))
            Case "bit"
                If TypeOf v Is String Then
                    Dim s = CStr(v).Trim()
                    If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1L
                    If s.Equals("false", StringComparison.OrdinalIgnoreCase) Then Return 0L
                    Return If(Decimal.Parse(s, invariant) <> 0, 1L, 0L)
                End If
                Return If(System.Convert.ToDouble(v) <> 0, 1L, 0L)
            Case "decimal"
                Dim d = If(TypeOf v Is String, Decimal.Parse(CStr(v).Trim(), invariant), System.Convert.ToDecimal(v))
                d = Math.Round(d, t.Scale, MidpointRounding.AwayFromZero)
                If Math.Abs(d) >= CDec(Math.Pow(10, t.Precision - t.Scale)) Then Throw New SqlError(8115, "Arithmetic overflow error converting numeric to data type numeric.")
                Return CDbl(d)
            Case "float", "real"
                Return If(TypeOf v Is String, Double.Parse(CStr(v), invariant), System.Convert.ToDouble(v))
            Case "datetime", "smalldatetime"
                Dim d = ToDate(v)
                If t.Name = "smalldatetime" Then d = New DateTime(d.Year, d.Month, d.Day, d.Hour, d.Minute, 0).AddMinutes(If(d.Second >= 30, 1, 0))
                Return Translate.IsoDate(d)
            Case "varbinary"
                Return If(TypeOf v Is Byte(), v, Encoding.Unicode.GetBytes(v.ToString()))
        End Select
        ' to text: dates by their style (104 dd.mm.yyyy, 103 dd/mm/yyyy, 101 mm/dd/yyyy, 120 ISO), numbers as SQL Server writes them
        Dim text As String
        If TypeOf v Is String AndAlso Regex.IsMatch(CStr(v), "^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d") Then
            Dim d = ToDate(v)
            Select Case If(IsNull(style), 0, System.Convert.ToInt32(style))
                Case 104 : text = d.ToString("dd.MM.yyyy", invariant)
                Case 103 : text = d.ToString("dd/MM/yyyy", invariant)
                Case 101 : text = d.ToString("MM/dd/yyyy", invariant)
                Case 120 : text = d.ToString("yyyy-MM-dd HH:mm:ss", invariant)
                ' The default style writes the day and the hour without padding, whereas SQL
                ' Server's default style pads each to two places with a space.
                Case Else : text = d.ToString("MMM d yyyy h:mmtt", invariant)
            End Select
        ElseIf TypeOf v Is Double Then
            text = CDec(CDbl(v)).ToString(invariant)
        ElseIf TypeOf v Is Byte() Then
            text = Encoding.Unicode.GetString(DirectCast(v, Byte()))
        Else
            text = System.Convert.ToString(v, invariant)
        End If
        If t.Length > 0 AndAlso text.Length > t.Length Then text = text.Substring(0, t.Length)
        If t.Length > 0 AndAlso Regex.IsMatch(typeText, "^\s*n?char", RegexOptions.IgnoreCase) Then text = text.PadRight(t.Length)
        Return text
    End Function

    ' T-SQL LIKE: % _ [abc] [^abc], case-insensitive as the default collation
    Private Shared ReadOnly patterns As New Dictionary(Of String, Regex)
    Private Shared Function LikeMatch(value As String, pattern As String) As Boolean
        Dim re As Regex = Nothing
        SyncLock patterns
            If Not patterns.TryGetValue(pattern, re) Then
                Dim sb As New StringBuilder("^")
                Dim i = 0
                While i < pattern.Length
                    Dim c = pattern(i)
                    If c = "%"c Then
                        sb.Append(".*")
                    ElseIf c = "_"c Then
                        sb.Append(".")
                    ElseIf c = "["c AndAlso pattern.IndexOf("]"c, i + 1) > i + 1 Then
                        Dim e = pattern.IndexOf("]"c, i + 1)
                        Dim inside = pattern.Substring(i + 1, e - i - 1)
                        Dim negate = inside.StartsWith("^")
                        If negate Then inside = inside.Substring(1)
                        sb.Append(If(negate, "[^", "[")).Append(Regex.Escape(inside).Replace("\-", "-")).Append("]")
                        i = e
                    Else
                        sb.Append(Regex.Escape(c))
                    End If
                    i += 1
                End While
                re = New Regex(sb.Append("$").ToString(), RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant Or RegexOptions.Singleline)
                patterns(pattern) = re
            End If
        End SyncLock
        Return re.IsMatch(value)
    End Function
End Class
