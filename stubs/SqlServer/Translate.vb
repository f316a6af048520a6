' SQL Server stand-in for ixmeLia (stubs/SqlServer): T-SQL -> SQLite.
' Splits a batch into statements and rewrites what SQLite reads otherwise or lacks: dbo. prefixes, N'..' literals,
' string + concatenation, ISNULL, CONVERT/CAST, YEAR/MONTH/DAY, GETDATE, SCOPE_IDENTITY, IDENT_CURRENT, text compared
' with a date column read as SQL Server reads it (month first), 'True'/'False' for bit, master..sysdatabases, and in CREATE TABLE the
' IDENTITY keys, (max) lengths and case-insensitive text. The functions named tsql_* are registered in Database.vb.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Public Enum TokenKind
    Space
    Word       ' identifier or keyword, [bracketed] or "quoted" too
    Variable   ' @name, @@name
    Str        ' 'text' (an N prefix is dropped)
    Number
    Symbol
End Enum

Public Class Token
    Public Kind As TokenKind
    Public Text As String
    Public Sub New(kind As TokenKind, text As String)
        Me.Kind = kind : Me.Text = text
    End Sub
    ' the name without brackets or quotes, upper case
    Public ReadOnly Property Name As String
        Get
            If Kind <> TokenKind.Word Then Return ""
            Dim t = Text
            If t.StartsWith("[") OrElse t.StartsWith("""") Then t = t.Substring(1, t.Length - 2)
            Return t.ToUpperInvariant()
        End Get
    End Property
    Public ReadOnly Property StrValue As String
        Get
            Return Text.Substring(1, Text.Length - 2).Replace("''", "'")
        End Get
    End Property
    Public Shared Function Literal(value As String) As Token
        Return New Token(TokenKind.Str, "'" & value.Replace("'", "''") & "'")
    End Function
    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class

' One statement of a batch, ready for SQLite
Public Class Statement
    Public Sql As String
    Public Verb As String                                    ' SELECT, INSERT, UPDATE, DELETE, CREATE, ... (upper case)
    Public Skip As Boolean                                   ' a T-SQL setting that SQLite has no use for (SET NOCOUNT ON, USE ...)
    Public Hints As New Dictionary(Of Integer, String)       ' result column -> T-SQL type of a CONVERT/CAST in the select list
End Class

Public Module Translate

    ' The statements of a batch; stringParams names the parameters that carry text (for + between strings),
    ' dateColumns the columns of a date type (a text compared with them is read as a date)
    Public Function Batch(sql As String, stringParams As ICollection(Of String), dateColumns As IDictionary(Of String, String), databaseNames As IList(Of String)) As List(Of Statement)
        Dim result As New List(Of Statement)
        For Each part In Split(Tokenize(sql))
            result.Add(Rewrite(part, New Context With {.StringParams = stringParams, .DateColumns = dateColumns, .DatabaseNames = databaseNames}))
        Next
        Return result
    End Function

    Private Class Context
        Public StringParams As ICollection(Of String)
        Public DatabaseNames As IList(Of String)
        Public DateColumns As IDictionary(Of String, String)
        Public Creating As Boolean
    End Class

    Public Function Tokenize(sql As String) As List(Of Token)
        Dim tokens As New List(Of Token)
        Dim i = 0
        While i < sql.Length
            Dim c = sql(i)
            Dim start = i
            If Char.IsWhiteSpace(c) Then
                While i < sql.Length AndAlso Char.IsWhiteSpace(sql(i)) : i += 1 : End While
                tokens.Add(New Token(TokenKind.Space, sql.Substring(start, i - start)))
            ElseIf c = "-"c AndAlso At(sql, i + 1) = "-"c Then
                While i < sql.Length AndAlso sql(i) <> vbLf : i += 1 : End While
                tokens.Add(New Token(TokenKind.Space, " "))
            ElseIf c = "/"c AndAlso At(sql, i + 1) = "*"c Then
                Dim e = sql.IndexOf("*/", i + 2)
                i = If(e < 0, sql.Length, e + 2)
                tokens.Add(New Token(TokenKind.Space, " "))
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso At(sql, i + 1) = "'"c) Then
                If c <> "'"c Then i += 1 : start = i
                i += 1
                Do While i < sql.Length
                    If sql(i) = "'"c Then
                        If At(sql, i + 1) = "'"c Then i += 2 : Continue Do
                        Exit Do
                    End If
                    i += 1
                Loop
                i = Math.Min(i + 1, sql.Length)
                tokens.Add(New Token(TokenKind.Str, sql.Substring(start, i - start)))
            ElseIf c = "["c OrElse c = """"c Then
                Dim e = sql.IndexOf(If(c = "["c, "]"c, """"c), i + 1)
                i = If(e < 0, sql.Length, e + 1)
                tokens.Add(New Token(TokenKind.Word, sql.Substring(start, i - start)))
            ElseIf c = "@"c Then
                i += 1
                While i < sql.Length AndAlso (IsWordChar(sql(i)) OrElse sql(i) = "@"c) : i += 1 : End While
                tokens.Add(New Token(TokenKind.Variable, sql.Substring(start, i - start)))
            ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso Char.IsDigit(At(sql, i + 1))) Then
                While i < sql.Length AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c) : i += 1 : End While
                tokens.Add(New Token(TokenKind.Number, sql.Substring(start, i - start)))
            ElseIf IsWordChar(c) Then
                While i < sql.Length AndAlso IsWordChar(sql(i)) : i += 1 : End While
                tokens.Add(New Token(TokenKind.Word, sql.Substring(start, i - start)))
            Else
                i += 1
                If i < sql.Length AndAlso "<>!".Contains(c) AndAlso "=>".Contains(sql(i)) Then i += 1
                tokens.Add(New Token(TokenKind.Symbol, sql.Substring(start, i - start)))
            End If
        End While
        Return tokens
    End Function

    Private Function At(s As String, i As Integer) As Char
        Return If(i < s.Length, s(i), ChrW(0))
    End Function

    Private Function IsWordChar(c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "#"c OrElse c = "$"c
    End Function

    ' Statements end at ; or at a line that says GO
    Private Function Split(tokens As List(Of Token)) As List(Of List(Of Token))
        Dim parts As New List(Of List(Of Token))
        Dim current As New List(Of Token)
        Dim depth = 0
        For i = 0 To tokens.Count - 1
            Dim t = tokens(i)
            If t.Text = "(" Then depth += 1
            If t.Text = ")" Then depth -= 1
            Dim isGo = t.Name = "GO" AndAlso depth = 0 AndAlso
                       (i = 0 OrElse tokens(i - 1).Text.Contains(vbLf)) AndAlso
                       (i = tokens.Count - 1 OrElse tokens(i + 1).Text.Contains(vbLf))
            If (t.Text = ";" AndAlso depth = 0) OrElse isGo Then
                parts.Add(current) : current = New List(Of Token)
            Else
                current.Add(t)
            End If
        Next
        parts.Add(current)
        Return parts.Where(Function(p) p.Any(Function(t) t.Kind <> TokenKind.Space)).ToList()
    End Function

    Private Function Rewrite(tokens As List(Of Token), ctx As Context) As Statement
        Dim st As New Statement
        Dim words = tokens.Where(Function(t) t.Kind <> TokenKind.Space).ToList()
        st.Verb = words(0).Name
        Select Case st.Verb
            ' Every statement that starts with SET, USE or PRINT is dropped whole, SET @variable =
            ' ... included. SQL Server runs these: it applies the option, switches the database,
            ' assigns the variable or sends the message.
            Case "SET", "USE", "PRINT"
                st.Skip = True : Return st
            Case "BEGIN", "COMMIT", "ROLLBACK"     ' BEGIN TRAN[SACTION], COMMIT [TRAN], ROLLBACK [TRAN]
                ' Any statement that starts with BEGIN becomes a bare transaction start, a BEGIN
                ' ... END block too, and the rest of its tokens are dropped. SQL Server nests
                ' BEGIN TRAN by counting @@TRANCOUNT, while SQLite rejects a BEGIN inside an open
                ' transaction.
                st.Sql = If(st.Verb = "BEGIN", "BEGIN", st.Verb) : Return st
        End Select

        ctx.Creating = st.Verb = "CREATE" AndAlso words.Count > 1 AndAlso words(1).Name = "TABLE"
        RewriteTokens(tokens, ctx)
        If st.Verb = "SELECT" Then FindHints(tokens, st.Hints)
        st.Sql = String.Concat(tokens.Select(Function(t) t.Text))
        Return st
    End Function

    Private Sub RewriteTokens(tokens As List(Of Token), ctx As Context)
        Dim creating = ctx.Creating
        Dim i = 0
        While i < tokens.Count
            Dim t = tokens(i)
            Dim nextIndex = NextWord(tokens, i)
            Dim nx = If(nextIndex < 0, Nothing, tokens(nextIndex))
            Select Case t.Kind
                Case TokenKind.Word
                    Dim name = t.Name
                    If name = "DBO" AndAlso nx IsNot Nothing AndAlso nx.Text = "." Then
                        tokens.RemoveRange(i, nextIndex - i + 1) : Continue While
                    ElseIf name = "MASTER" AndAlso nx IsNot Nothing AndAlso nx.Text = "." Then
                        ' master..sysdatabases (or master.dbo.sysdatabases): the databases of the data folder
                        Dim last = i
                        While last + 1 < tokens.Count AndAlso (tokens(last + 1).Text = "." OrElse tokens(last + 1).Name = "DBO") : last += 1 : End While
                        If last + 1 < tokens.Count AndAlso tokens(last + 1).Name = "SYSDATABASES" Then
                            tokens.RemoveRange(i, last - i + 2)
                            tokens.Insert(i, New Token(TokenKind.Word, SysDatabases(ctx.DatabaseNames)))
                        End If
                    ElseIf creating AndAlso name = "IDENTITY" Then
                        ' <name> int IDENTITY(1,1) ... PRIMARY KEY  ->  <name> INTEGER PRIMARY KEY AUTOINCREMENT
                        Dim close = FindClose(tokens, NextWord(tokens, i))
                        ' The seed and increment inside IDENTITY(...) are discarded, so keys start
                        ' at 1 and step by 1, as SQLite's AUTOINCREMENT does. SQL Server honours
                        ' both values.
                        tokens.RemoveRange(i, close - i + 1)
                        Dim typeIndex = PreviousWord(tokens, i)
                        tokens(typeIndex) = New Token(TokenKind.Word, "INTEGER PRIMARY KEY AUTOINCREMENT")
                        Dim j = i
                        While j < tokens.Count AndAlso tokens(j).Text <> "," AndAlso tokens(j).Text <> ")"
                            If tokens(j).Name = "PRIMARY" Then tokens.RemoveRange(j, NextWord(tokens, j) - j + 1) : Continue While
                            j += 1
                        End While
                        Continue While
                    ElseIf creating AndAlso (name = "CLUSTERED" OrElse name = "NONCLUSTERED") Then
                        tokens.RemoveAt(i) : Continue While
                    ElseIf creating AndAlso IsTypePosition(tokens, i) AndAlso t.Text.StartsWith("[") Then
                        ' [nvarchar](50): SQLite keeps a column type without brackets only
                        tokens(i) = New Token(TokenKind.Word, t.Text.Trim("["c, "]"c)) : Continue While
                    ElseIf creating AndAlso IsTextType(name) AndAlso IsTypePosition(tokens, i) Then
                        ' text columns compare as SQL Server's default collation does: case-insensitive, trailing spaces ignored
                        Dim last = i
                        If nx IsNot Nothing AndAlso nx.Text = "(" Then last = FindClose(tokens, nextIndex)
                        tokens.Insert(last + 1, New Token(TokenKind.Word, " COLLATE TSQL"))
                    ElseIf creating AndAlso name = "MAX" AndAlso i > 0 AndAlso tokens(PreviousWord(tokens, i)).Text = "(" Then
                        tokens(i) = New Token(TokenKind.Number, "-1")
                    ElseIf nx IsNot Nothing AndAlso nx.Text = "(" Then
                        RewriteCall(tokens, i, nextIndex, name, ctx)
                    End If
                Case TokenKind.Variable
                    If t.Text.Equals("@@IDENTITY", StringComparison.OrdinalIgnoreCase) Then
                        ' @@IDENTITY becomes the connection's last inserted rowid. SQLite gives 0
                        ' when nothing was inserted, where SQL Server gives NULL.
                        tokens(i) = New Token(TokenKind.Word, "last_insert_rowid()")
                    ElseIf IsComparedToDate(tokens, i, ctx) IsNot Nothing Then
                        tokens(i) = New Token(TokenKind.Word, "tsql_convert(" & t.Text & ", '" & IsComparedToDate(tokens, i, ctx) & "', NULL)")
                    End If
                Case TokenKind.Str
                    Dim value = t.StrValue
                    If IsComparedToDate(tokens, i, ctx) IsNot Nothing Then
                        ' a date written as text, read the way SQL Server reads it (DATEFORMAT mdy: 05.31.2024 23:59:59), as the column's type
                        tokens(i) = New Token(TokenKind.Word, "tsql_convert(" & t.Text & ", '" & IsComparedToDate(tokens, i, ctx) & "', NULL)")
                    ElseIf value.Equals("true", StringComparison.OrdinalIgnoreCase) OrElse value.Equals("false", StringComparison.OrdinalIgnoreCase) Then
                        ' Only 'True'/'False' right after =, <> or != become 1/0. SQL Server
                        ' converts these strings to bit wherever they meet a bit value, INSERT ...
                        ' VALUES included.
                        If IsComparedOrSet(tokens, i) Then tokens(i) = New Token(TokenKind.Number, If(value.Length = 4, "1", "0"))
                    End If
                Case TokenKind.Symbol
                    If t.Text = "+" AndAlso (IsString(tokens, PreviousWord(tokens, i), ctx) OrElse IsString(tokens, nextIndex, ctx)) Then
                        tokens(i) = New Token(TokenKind.Symbol, "||")
                    End If
            End Select
            i += 1
        End While
    End Sub

    ' name( ... ) at tokens(i), its ( at open
    Private Sub RewriteCall(tokens As List(Of Token), i As Integer, open As Integer, name As String, ctx As Context)
        Select Case name
            Case "ISNULL"
                ' SQL Server's ISNULL returns the type of its first argument, cutting a longer
                ' replacement to fit. SQLite's IFNULL returns the replacement unchanged.
                tokens(i) = New Token(TokenKind.Word, "IFNULL")
            Case "GETDATE", "SYSDATETIME", "CURRENT_TIMESTAMP"
                tokens(i) = New Token(TokenKind.Word, "tsql_getdate")
            Case "SCOPE_IDENTITY"
                ' SQL Server's SCOPE_IDENTITY returns NULL when the current scope inserted no
                ' identity value. last_insert_rowid returns the connection's last rowid from any
                ' table, or 0.
                tokens(i) = New Token(TokenKind.Word, "last_insert_rowid")
            Case "IDENT_CURRENT"
                ' the last identity value of a table, or the seed 1 of a table that never had a row
                Dim close = FindClose(tokens, open)
                Dim table = Plain(tokens.GetRange(open + 1, close - open - 1), ctx)
                tokens.RemoveRange(i, close - i + 1)
                ' A table with no sqlite_sequence row gives a fixed 1, even one that does not
                ' exist. SQL Server returns the declared seed for an empty table and NULL for an
                ' unknown one.
                tokens.Insert(i, New Token(TokenKind.Word, "IFNULL((SELECT seq FROM sqlite_sequence WHERE name = " & table & " COLLATE NOCASE), 1)"))
            Case "YEAR", "MONTH", "DAY"
                ' CAST gives the result a numeric affinity, so YEAR(Data)=@An matches a text parameter '2015' too
                Dim close = FindClose(tokens, open)
                tokens.Insert(close + 1, New Token(TokenKind.Word, " AS INTEGER)"))
                tokens(i) = New Token(TokenKind.Word, "CAST(tsql_" & name.ToLowerInvariant())
            Case "CONVERT"
                ' CONVERT(type, value[, style]) -> tsql_convert(value, 'type', style)
                Dim close = FindClose(tokens, open)
                Dim args = Arguments(tokens, open, close)
                Dim typeText = Plain(args(0), ctx)
                Dim style = If(args.Count > 2, Plain(args(2), ctx), "NULL")
                tokens.RemoveRange(i, close - i + 1)
                tokens.Insert(i, New Token(TokenKind.Word, "tsql_convert(" & Plain(args(1), ctx) & ", '" & typeText & "', " & style & ")"))
            Case "CAST"
                ' CAST(value AS type) -> tsql_convert(value, 'type', NULL)
                Dim close = FindClose(tokens, open)
                Dim asIndex = -1, depth = 0
                For k = open + 1 To close - 1
                    If tokens(k).Text = "(" Then depth += 1
                    If tokens(k).Text = ")" Then depth -= 1
                    If depth = 0 AndAlso tokens(k).Name = "AS" Then asIndex = k
                Next
                Dim value = Plain(tokens.GetRange(open + 1, asIndex - open - 1), ctx)
                Dim typeText = Plain(tokens.GetRange(asIndex + 1, close - asIndex - 1), ctx)
                tokens.RemoveRange(i, close - i + 1)
                tokens.Insert(i, New Token(TokenKind.Word, "tsql_convert(" & value & ", '" & typeText & "', NULL)"))
        End Select
    End Sub

    ' The text of tokens, rewritten on their own (a nested CONVERT, ISNULL...)
    Private Function Plain(tokens As List(Of Token), ctx As Context) As String
        Dim copy As New List(Of Token)(tokens)
        RewriteTokens(copy, ctx)
        Return String.Concat(copy.Select(Function(t) t.Text)).Trim()
    End Function

    Private Function Arguments(tokens As List(Of Token), open As Integer, close As Integer) As List(Of List(Of Token))
        Dim args As New List(Of List(Of Token)) From {New List(Of Token)}
        Dim depth = 0
        For k = open + 1 To close - 1
            Dim t = tokens(k)
            If t.Text = "(" Then depth += 1
            If t.Text = ")" Then depth -= 1
            If depth = 0 AndAlso t.Text = "," Then args.Add(New List(Of Token)) Else args.Last().Add(t)
        Next
        Return args
    End Function

    Private Function FindClose(tokens As List(Of Token), open As Integer) As Integer
        Dim depth = 0
        For k = open To tokens.Count - 1
            If tokens(k).Text = "(" Then depth += 1
            If tokens(k).Text = ")" Then depth -= 1 : If depth = 0 Then Return k
        Next
        Return tokens.Count - 1
    End Function

    Private Function NextWord(tokens As List(Of Token), i As Integer) As Integer
        For k = i + 1 To tokens.Count - 1
            If tokens(k).Kind <> TokenKind.Space Then Return k
        Next
        Return -1
    End Function

    Private Function PreviousWord(tokens As List(Of Token), i As Integer) As Integer
        For k = i - 1 To 0 Step -1
            If tokens(k).Kind <> TokenKind.Space Then Return k
        Next
        Return -1
    End Function

    ' a string operand of +: a literal, a text parameter, or a CONVERT/CAST to a character type
    Private Function IsString(tokens As List(Of Token), k As Integer, ctx As Context) As Boolean
        If k < 0 Then Return False
        Dim t = tokens(k)
        If t.Kind = TokenKind.Str Then Return True
        If t.Kind = TokenKind.Variable Then Return ctx.StringParams.Contains(t.Text.ToUpperInvariant())
        If t.Kind = TokenKind.Word AndAlso t.Text.StartsWith("tsql_convert(") Then Return Regex.IsMatch(t.Text, "'n?(var)?char", RegexOptions.IgnoreCase)
        Return False
    End Function

    ' a value compared with a date column: Data = x, Data < x, Data BETWEEN x AND y; gives the column's type, else Nothing
    Private Function IsComparedToDate(tokens As List(Of Token), i As Integer, ctx As Context) As String
        Dim p = PreviousWord(tokens, i)
        If p < 0 OrElse ctx.DateColumns Is Nothing Then Return Nothing
        Dim column As Integer
        If {"=", "<>", "!=", "<", ">", "<=", ">="}.Contains(tokens(p).Text) OrElse tokens(p).Name = "BETWEEN" Then
            column = PreviousWord(tokens, p)
        ElseIf tokens(p).Name = "AND" Then
            Dim b = PreviousWord(tokens, PreviousWord(tokens, p))
            If b < 0 OrElse tokens(b).Name <> "BETWEEN" Then Return Nothing
            column = PreviousWord(tokens, b)
        Else
            Return Nothing
        End If
        If column < 0 OrElse Not ctx.DateColumns.ContainsKey(tokens(column).Name) Then Return Nothing
        Return ctx.DateColumns(tokens(column).Name)
    End Function

    ' 'True' / 'False' stand for a bit where they are compared or assigned
    Private Function IsComparedOrSet(tokens As List(Of Token), i As Integer) As Boolean
        Dim p = PreviousWord(tokens, i)
        Return p >= 0 AndAlso {"=", "<>", "!="}.Contains(tokens(p).Text)
    End Function

    ' the word after a column's name in CREATE TABLE: its type
    Private Function IsTypePosition(tokens As List(Of Token), i As Integer) As Boolean
        Dim p = PreviousWord(tokens, i)
        If p < 0 OrElse tokens(p).Kind <> TokenKind.Word Then Return False
        Dim pp = PreviousWord(tokens, p)
        Return pp >= 0 AndAlso (tokens(pp).Text = "(" OrElse tokens(pp).Text = ",")
    End Function

    Private Function IsTextType(name As String) As Boolean
        Return {"CHAR", "VARCHAR", "NCHAR", "NVARCHAR", "TEXT", "NTEXT"}.Contains(name)
    End Function

    ' A date written as text the way SQL Server reads it (DATEFORMAT mdy: 05.31.2024, 05/31/2024 23:59:59), as ISO text
    Public Function DateLiteral(value As String) As String
        Dim m = Regex.Match(value.Trim(), "^(\d{1,2})([./-])(\d{1,2})\2(\d{4})(?:\s+(\d{1,2}):(\d{2})(?::(\d{2})(?:\.(\d{1,3}))?)?)?$")
        If Not m.Success Then Return Nothing
        Dim month = CInt(m.Groups(1).Value), day = CInt(m.Groups(3).Value), year = CInt(m.Groups(4).Value)
        If month < 1 OrElse month > 12 OrElse day < 1 OrElse day > DateTime.DaysInMonth(year, month) Then Return Nothing
        Dim d As New DateTime(year, month, day)
        If m.Groups(5).Success Then d = d.Add(New TimeSpan(CInt(m.Groups(5).Value), CInt(m.Groups(6).Value), If(m.Groups(7).Success, CInt(m.Groups(7).Value), 0)))
        If m.Groups(8).Success Then d = d.AddMilliseconds(CInt(m.Groups(8).Value.PadRight(3, "0"c)))
        Return IsoDate(d)
    End Function

    Public Function IsoDate(d As DateTime) As String
        Return d.ToString(If(d.Millisecond = 0, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff"), CultureInfo.InvariantCulture)
    End Function

    Private Function SysDatabases(names As IList(Of String)) As String
        ' These rows carry only name and dbid. The four system databases get fixed ids 1 to 4, and
        ' the data folder's databases follow from 5 in list order. SQL Server's sysdatabases has
        ' many more columns.
        Dim rows As New List(Of String) From {"SELECT 'master' AS name, 1 AS dbid", "SELECT 'tempdb', 2", "SELECT 'model', 3", "SELECT 'msdb', 4"}
        For k = 0 To names.Count - 1
            rows.Add("SELECT '" & names(k).Replace("'", "''") & "', " & (k + 5))
        Next
        Return "(" & String.Join(" UNION ALL ", rows) & ")"
    End Function

    ' The type of each select-list item that is a CONVERT or CAST: the result column then has that type
    Private Sub FindHints(tokens As List(Of Token), hints As Dictionary(Of Integer, String))
        Dim depth = 0, column = 0, itemStart = True
        For Each t In tokens
            If t.Kind = TokenKind.Space Then Continue For
            If depth = 0 AndAlso t.Name = "FROM" Then Exit For
            If depth = 0 AndAlso (t.Name = "SELECT" OrElse t.Name = "DISTINCT") Then Continue For
            If itemStart AndAlso t.Text.StartsWith("tsql_convert(") Then
                Dim m = Regex.Match(t.Text, "'([^']*)', [^,]*\)$")
                If m.Success Then hints(column) = m.Groups(1).Value
            End If
            itemStart = False
            If t.Text = "(" Then depth += 1
            If t.Text = ")" Then depth -= 1
            If depth = 0 AndAlso t.Text = "," Then column += 1 : itemStart = True
        Next
    End Sub
End Module
