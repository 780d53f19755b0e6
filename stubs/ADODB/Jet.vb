' Stands in for the Jet engine behind ADODB: turns the Jet SQL the program sends into SQLite SQL,
' runs Access DDL (alter column and constraints by rebuilding the table, select into from another
' archive) and converts values between ADO's types and SQLite's storage.
Imports System.Collections
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB
    Friend Module Jet
        Friend ReadOnly It As CultureInfo = CultureInfo.GetCultureInfo("it-IT")
        Private ReadOnly Tok As New Regex("'(?:[^']|'')*'|""(?:[^""]|"""")*""|#[^#]*#|\[[^\]]*\]|[\p{L}_][\p{L}\p{N}_]*|\d+(?:\.\d+)?|<>|<=|>=|\S")
        Private ReadOnly SelectInto As New Regex("^\s*select\s+(.+?)\s+into\s+(\S+)\s+from\s+\[;database=([^;\]]*)[^\]]*\]\.(\S+)\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Private ReadOnly OtherArchive As New Regex("\[;database=([^;\]]*)[^\]]*\]\.", RegexOptions.IgnoreCase)
        Private ReadOnly Compare As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"=", "<>", "<", ">", "<=", ">=", "like", "is", "in", "between", "not", "exists", "null", "("}

        Friend Function Iso(d As Date) As String
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        Private Function Eq(a As String, b As String) As Boolean
            Return String.Equals(a, b, StringComparison.OrdinalIgnoreCase)
        End Function

        Private Function IsName(t As String) As Boolean
            Return t <> "" AndAlso (t(0) = "["c OrElse t(0) = "_"c OrElse Char.IsLetter(t(0)))
        End Function

        Private Function At(t As List(Of String), i As Integer) As String
            Return If(i >= 0 AndAlso i < t.Count, t(i), "")
        End Function

        ' The index of the bracket that closes (dir 1) or opens (dir -1) the one at i.
        Private Function Match(t As List(Of String), i As Integer, dir As Integer) As Integer
            Dim depth = 0
            Do
                If t(i) = "(" Then depth += 1
                If t(i) = ")" Then depth -= 1
                If depth = 0 Then Return i
                i += dir
            Loop
        End Function

        ' The far end of the operand next to an operator: a name (a.b), a call f(...) or a bracket.
        Private Function Operand(t As List(Of String), i As Integer, dir As Integer) As Integer
            If dir < 0 Then
                If t(i) = ")" Then
                    i = Match(t, i, -1)
                    If IsName(At(t, i - 1)) Then i -= 1
                End If
                While At(t, i - 1) = "." : i -= 2 : End While
            Else
                While At(t, i + 1) = "." : i += 2 : End While
                If At(t, i + 1) = "(" AndAlso IsName(t(i)) Then i += 1
                If t(i) = "(" Then i = Match(t, i, 1)
            End If
            Return i
        End Function

        Friend Function Tokens(sql As String) As List(Of String)
            Return Tok.Matches(sql).Cast(Of Match)().Select(Function(m) m.Value).ToList()
        End Function

        Friend Function Translate(sql As String) As String
            Dim t = Tokens(sql), o As New List(Of String), limit = ""
            Dim i = 0
            While i < t.Count
                Dim x = t(i), lx = x.ToLowerInvariant()
                If x.StartsWith("#") Then
                    o.Add("'" & Iso(Date.Parse(x.Trim("#"c), CultureInfo.InvariantCulture)) & "'")
                ElseIf x = "*" AndAlso Eq(At(t, i - 1), "delete") Then
                ElseIf lx = "true" OrElse lx = "false" Then
                    o.Add(If(lx = "true", "-1", "0"))
                ElseIf lx = "top" AndAlso (Eq(At(t, i - 1), "select") OrElse Eq(At(t, i - 1), "distinct")) Then
                    ' Jet's TOP n also returns the rows that tie with the nth on the ORDER BY
                    ' columns, and it accepts TOP n PERCENT. This stub appends a plain limit n
                    ' after the whole statement, which cuts at exactly n rows and passes PERCENT
                    ' through as an ordinary token.
                    limit = " limit " & t(i + 1)
                    i += 1
                ElseIf (lx = "date" OrElse lx = "now") AndAlso At(t, i + 1) = "(" AndAlso At(t, i + 2) = ")" Then
                    i += 2
                    Dim days = "0"
                    If lx = "date" AndAlso (At(t, i + 1) = "-" OrElse At(t, i + 1) = "+") AndAlso Char.IsDigit(At(t, i + 2) & "x", 0) Then
                        days = If(t(i + 1) = "-", "-", "") & t(i + 2)
                        i += 2
                    End If
                    o.Add(If(lx = "date", "jdate(" & days & ")", "jnow()"))
                ElseIf lx = "right" AndAlso At(t, i + 1) = "(" Then
                    o.Add("jright") ' Right is an SQLite keyword
                ElseIf lx = "not" AndAlso IsName(At(t, i + 1)) AndAlso Not Compare.Contains(t(i + 1)) AndAlso IsName(t(Operand(t, i + 1, 1))) AndAlso Not Compare.Contains(At(t, Operand(t, i + 1, 1) + 1)) Then
                    o.Add("~") ' Jet's Not on a column is bitwise: Not -1 = 0, Not 0 = -1
                Else
                    o.Add(x)
                End If
                i += 1
            End While
            Concat(o)
            Xor_(o)
            Return String.Join(" ", o) & limit
        End Function

        ' Jet's & counts Null as "": a & b becomes ifnull(a,'') || ifnull(b,'').
        Private Sub Concat(t As List(Of String))
            Dim spans As New HashSet(Of Tuple(Of Integer, Integer))
            For i = 0 To t.Count - 1
                If t(i) = "&" Then
                    t(i) = "||"
                    spans.Add(Tuple.Create(Operand(t, i - 1, -1), i - 1))
                    spans.Add(Tuple.Create(i + 1, Operand(t, i + 1, 1)))
                End If
            Next
            For Each s In spans.Where(Function(p) Not t(p.Item1).StartsWith("'"))
                t(s.Item1) = "ifnull(" & t(s.Item1)
                t(s.Item2) &= ",'')"
            Next
        End Sub

        ' a xor b, with Xor below And and Or, becomes ((a)<>0) <> ((b)<>0) within its brackets.
        Private Sub Xor_(t As List(Of String))
            Dim i = t.FindIndex(Function(x) Eq(x, "xor"))
            While i >= 0
                Dim l = i - 1, r = i + 1
                While l >= 0 AndAlso t(l) <> "(" AndAlso Not Eq(t(l), "where")
                    If t(l) = ")" Then l = Match(t, l, -1)
                    l -= 1
                End While
                While r < t.Count AndAlso t(r) <> ")"
                    If t(r) = "(" Then r = Match(t, r, 1)
                    r += 1
                End While
                ' Jet's Xor gives -1 or 0 on True/False and works bit by bit on other numbers.
                ' Here the result is SQLite's comparison value, 1 or 0, so a true Xor reads 1
                ' rather than Jet's -1.
                t(i) = ")<>0) <> (("
                t(l + 1) = "(((" & t(l + 1)
                t(r - 1) &= ")<>0))"
                i = t.FindIndex(Function(x) Eq(x, "xor"))
            End While
        End Sub

        Friend Sub Execute(c As Connection, sql As String, params As IEnumerable)
            Dim m = SelectInto.Match(sql)
            If m.Success Then
                c.Shapes.Clear()
                CopyFrom(c, m.Groups(3).Value, m.Groups(4).Value, m.Groups(2).Value, m.Groups(1).Value)
                Return
            End If
            m = OtherArchive.Match(sql)
            If m.Success Then
                ' A statement on a table of another archive reads it from the attached file.
                Attach(c, m.Groups(1).Value)
                Try
                    Run(c, Translate(OtherArchive.Replace(sql, "jet_src.")))
                Finally
                    Run(c, "detach database jet_src")
                End Try
                Return
            End If
            Dim t = Tokens(sql)
            If Not {"insert", "update", "delete"}.Contains(t(0).ToLowerInvariant()) Then c.Shapes.Clear()
            If t.Count > 3 AndAlso Eq(t(0), "alter") AndAlso Eq(t(1), "table") Then
                AlterTable(c, t)
            ElseIf t.Count > 3 AndAlso Eq(t(0), "create") AndAlso Eq(t(1), "table") Then
                Dim b = t.IndexOf("(")
                Run(c, String.Join(" ", t.Take(b)) & " (" & String.Join(", ", Defs(t.Skip(b + 1).Take(t.Count - b - 2).ToList()).Select(AddressOf ColumnDef)) & ")")
            Else
                Using cmd = c.Command(Translate(sql), params)
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End Sub

        Private Sub Run(c As Connection, sql As String)
            Using cmd = c.Command(sql, Nothing)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Private Function Scalar(c As Connection, sql As String, ParamArray p() As Object) As Object
            Using cmd = c.Command(sql, p)
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ' The comma-separated items of a bracketed list, each as its text.
        Private Function Defs(t As List(Of String)) As List(Of String)
            Dim l As New List(Of String), cur As New List(Of String), depth = 0
            For Each x In t.Concat({","})
                If x = "(" Then depth += 1
                If x = ")" Then depth -= 1
                If x = "," AndAlso depth = 0 Then
                    If cur.Count > 0 Then l.Add(String.Join(" ", cur))
                    cur.Clear()
                Else
                    cur.Add(x)
                End If
            Next
            Return l
        End Function

        ' An Access column definition in SQLite's words; text columns compare without case, as Jet's.
        Private Function ColumnDef(d As String) As String
            Dim t = Tokens(d)
            If t.Count < 2 OrElse Not IsName(t(1)) Then Return d
            Dim type = t(1).ToLowerInvariant(), rest = t.Skip(2).ToList(), size = ""
            If rest.Count > 2 AndAlso rest(0) = "(" Then
                size = "(" & rest(1) & ")"
                rest.RemoveRange(0, 3)
            End If
            Select Case type
                Case "autoincrement"
                    type = "INTEGER"
                    Dim k = rest.FindIndex(Function(x) Eq(x, "key"))
                    If k >= 0 Then rest.Insert(k + 1, "AUTOINCREMENT")
                Case "long", "integer" : type = "INT" ' Jet's Integer in DDL is the 4-byte Long
                Case "single" : type = "SINGLE"
                Case "currency" : type = "CURRENCY"
                Case "datetime" : type = "DATETIME"
                Case "bit" : type = "BIT DEFAULT 0" ' Jet's Yes/No is never Null: rows already there read No
                Case "memo" : type = "LONGTEXT COLLATE NOCASE"
                Case "text" : type = "TEXT" & size & " COLLATE NOCASE"
                Case Else : type = t(1) & size
            End Select
            Return t(0) & " " & type & If(rest.Count > 0, " " & String.Join(" ", rest), "")
        End Function

        Private Function Unquote(n As String) As String
            Return n.Trim("["c, "]"c, """"c, "`"c)
        End Function

        ' alter table T add [column] def | add constraint N primary key (c) | alter column def | drop constraint N
        Private Sub AlterTable(c As Connection, t As List(Of String))
            Dim table = Unquote(t(2)), verb = t(3).ToLowerInvariant(), k = 4
            If Eq(At(t, 4), "column") Then k = 5
            Dim def = String.Join(" ", t.Skip(k))
            If verb = "add" AndAlso Eq(t(4), "constraint") Then
                Rebuild(c, table, Sub(d) d.Add(def))
            ElseIf verb = "add" AndAlso Not def.ToLowerInvariant().Contains("primary") Then
                Run(c, "alter table [" & table & "] add column " & ColumnDef(def))
            ElseIf verb = "add" Then
                Rebuild(c, table, Sub(d) d.Add(ColumnDef(def)))
            ElseIf verb = "alter" Then
                Rebuild(c, table, Sub(d)
                                      Dim i = d.FindIndex(Function(x) Eq(Unquote(Tokens(x)(0)), Unquote(t(k))))
                                      If i < 0 Then Throw New SqliteException("no such column: " & t(k))
                                      d(i) = ColumnDef(def)
                                  End Sub)
            ElseIf verb = "drop" AndAlso Eq(t(4), "constraint") Then
                Dim name = Unquote(t(5))
                If Scalar(c, "select count(*) from sqlite_master where type='index' and name=? collate nocase", name) > 0 Then
                    Run(c, "drop index [" & name & "]")
                Else
                    Rebuild(c, table, Sub(d)
                                          If d.RemoveAll(Function(x) Tokens(x).Count > 1 AndAlso Eq(Tokens(x)(0), "constraint") AndAlso Eq(Unquote(Tokens(x)(1)), name)) = 0 Then Throw New SqliteException("no such constraint: " & name)
                                      End Sub)
                End If
            Else
                Run(c, Translate(String.Join(" ", t)))
            End If
        End Sub

        ' SQLite cannot change a column or a key in place: the table is made anew and its rows copied.
        Private Sub Rebuild(c As Connection, table As String, change As Action(Of List(Of String)))
            Dim sql = TryCast(Scalar(c, "select sql from sqlite_master where type='table' and name=? collate nocase", table), String)
            If sql Is Nothing Then Throw New SqliteException("no such table: " & table)
            Dim t = Tokens(sql), b = t.IndexOf("(")
            Dim d = Defs(t.GetRange(b + 1, t.Count - b - 2))
            Dim isCol As Func(Of String, Boolean) = Function(x) Not {"constraint", "primary", "unique", "check", "foreign"}.Contains(Tokens(x)(0).ToLowerInvariant())
            Dim before = d.Where(isCol).Select(Function(x) Unquote(Tokens(x)(0))).ToList()
            change(d)
            Dim cols = String.Join(",", d.Where(isCol).Select(Function(x) Unquote(Tokens(x)(0))).Where(Function(n) before.Contains(n, StringComparer.OrdinalIgnoreCase)).Select(Function(n) "[" & n & "]"))
            Dim others As New List(Of String)
            Using cmd = c.Command("select sql from sqlite_master where type in ('index','trigger') and tbl_name=? collate nocase and sql is not null", {table}), r = cmd.ExecuteReader()
                While r.Read() : others.Add(r.GetString(0)) : End While
            End Using
            Using tr = c.Db.BeginTransaction()
                Run(c, "create table [jet_new] (" & String.Join(", ", d) & ")")
                Run(c, "insert into [jet_new] (" & cols & ") select " & cols & " from [" & table & "]")
                Run(c, "drop table [" & table & "]")
                Run(c, "alter table [jet_new] rename to [" & table & "]")
                others.ForEach(Sub(s) Run(c, s))
                tr.Commit()
            End Using
        End Sub

        ' select * into T from [;database=file;pwd=...].S: T takes S's definition and rows.
        Private Sub Attach(c As Connection, file As String)
            file = file.Replace("\", "/")
            If Not IO.File.Exists(file) Then Throw New IO.FileNotFoundException("Could not find file", file)
            Run(c, "attach database '" & file.Replace("'", "''") & "' as jet_src")
        End Sub

        Private Sub CopyFrom(c As Connection, file As String, source As String, target As String, list As String)
            Attach(c, file)
            Try
                Dim sql = TryCast(Scalar(c, "select sql from jet_src.sqlite_master where type='table' and name=? collate nocase", Unquote(source)), String)
                If sql Is Nothing Then Throw New SqliteException("no such table: " & source)
                ' Jet's select into builds the new table from the selected columns' types only,
                ' without keys or indexes. Here the new table takes the source table's whole
                ' definition, constraints included, whatever the column list is.
                Run(c, "create table [" & Unquote(target) & "] " & sql.Substring(sql.IndexOf("("c)))
                Run(c, "insert into [" & Unquote(target) & "] select " & list & " from jet_src.[" & Unquote(source) & "]")
            Finally
                Run(c, "detach database jet_src")
            End Try
        End Sub

        ' ADO's type number for a declared SQLite column type.
        Friend Function AdoType(decl As String) As Integer
            Select Case Regex.Match(If(decl, ""), "^\w*").Value.ToUpperInvariant()
                Case "" : Return 0
                ' Jet reports a Date/Time field as adDate (7) and a Decimal field as adNumeric
                ' (131). This stub gives 135 for dates and 6 for DECIMAL and NUMERIC alike.
                Case "DATETIME", "DATE" : Return 135
                Case "BIT", "BOOLEAN" : Return 11
                Case "CURRENCY", "DECIMAL", "NUMERIC" : Return 6
                Case "DOUBLE", "FLOAT", "REAL" : Return 5
                Case "SINGLE" : Return 4
                Case "SMALLINT" : Return 2
                Case "INTEGER", "INT", "LONG" : Return 3
                Case "LONGTEXT" : Return 203
                Case Else : Return 202
            End Select
        End Function

        Private Function Num(v As Object) As Object
            If TypeOf v Is String Then Return Decimal.Parse(v, NumberStyles.Any, It)
            If TypeOf v Is Boolean Then Return If(v, -1, 0)
            If TypeOf v Is Date Then Return CDate(v).ToOADate()
            Return v
        End Function

        Friend Function AsText(v As Object) As String
            If TypeOf v Is Date Then Return CDate(v).ToString(If(CDate(v).TimeOfDay.Ticks = 0, "dd/MM/yyyy", "dd/MM/yyyy HH:mm:ss"), It)
            Return Convert.ToString(v, It)
        End Function

        ' A value given to a field, as the field's type holds it (Italian text for numbers and dates).
        Friend Function Coerce(v As Object, type As Integer) As Object
            If TypeOf v Is Field Then v = DirectCast(v, Field).Value
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If TypeOf v Is String AndAlso type <> 0 AndAlso type < 200 AndAlso CStr(v).Trim() = "" Then Return DBNull.Value
            Select Case type
                ' ADO turns text into a date or a number by the system's locale, whereas this stub
                ' always uses the Italian one. The dot is then a thousands separator, so "1.5"
                ' given to a numeric field becomes 15.
                Case 7, 135 : Return If(TypeOf v Is String, Date.Parse(v, It), Convert.ToDateTime(v, It))
                Case 11 : Return If(TypeOf v Is String, CBool(v), Convert.ToBoolean(v))
                Case 2 : Return CShort(Num(v))
                Case 3 : Return CInt(Num(v))
                Case 4 : Return CSng(Num(v))
                Case 5 : Return CDbl(Num(v))
                Case 6 : Return CDec(Num(v))
                Case 202, 203 : Return AsText(v)
                Case Else : Return v
            End Select
        End Function

        Private ReadOnly IsoDate As New Regex("^\d{4}-\d\d-\d\d( \d\d:\d\d:\d\d)?$")

        ' A value read from SQLite, as ADO gives it for the field's type.
        Friend Function Read(v As Object, type As Integer) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If TypeOf v Is String Then
                If (type = 0 OrElse type = 7 OrElse type = 135) AndAlso IsoDate.IsMatch(v) Then Return Date.Parse(v, CultureInfo.InvariantCulture)
                Return v
            End If
            Select Case type
                Case 11 : Return Convert.ToBoolean(v)
                Case 2 : Return Convert.ToInt16(v)
                Case 3 : Return Convert.ToInt32(v)
                Case 4 : Return Convert.ToSingle(v)
                Case 5 : Return Convert.ToDouble(v)
                Case 6 : Return Convert.ToDecimal(v)
                Case 202, 203 : Return AsText(v)
                Case 0 : If TypeOf v Is Long AndAlso Math.Abs(CLng(v)) <= Integer.MaxValue Then Return CInt(v)
            End Select
            Return v
        End Function

        ' A value as SQLite stores it: dates as ISO text, Yes/No as -1/0 like Jet.
        Friend Function DbValue(v As Object) As Object
            If TypeOf v Is Field Then v = DirectCast(v, Field).Value
            If v Is Nothing Then Return DBNull.Value
            If TypeOf v Is Date Then Return Iso(v)
            If TypeOf v Is Boolean Then Return If(v, -1L, 0L)
            If TypeOf v Is Single Then Return CDbl(CDec(v))
            If TypeOf v Is Decimal Then Return CDbl(v)
            If TypeOf v Is [Enum] Then Return Convert.ToInt64(v)
            Return v
        End Function
    End Module
End Namespace
