' Stands in for ADODB.Recordset (and RecordsetClass), Fields and Field: the rows of a query are
' held in memory; AddNew/Update and edits write back to the row's table by its key.
Imports System.Collections
Imports System.Data
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB
    Friend Class Column
        Public Name, Table, Base As String
        Public Type, Attributes As Integer
        Public Key As Boolean

        Public Function Clone() As Column
            Return DirectCast(MemberwiseClone(), Column)
        End Function
    End Class

    Public Class Recordset
        Friend Conn As Connection
        Friend Cols As Column()
        Private Rows As List(Of Object())
        ' The rows' SQLite rowid when the query reads one whole table: Jet finds a row of a table
        ' without a key by its bookmark, so an update does not depend on the row's old values.
        Private RowIds As List(Of Long)
        Private Pos As Integer
        Private Edit As Object(), Dirty As Boolean(), IsNew As Boolean
        Private FieldList As Fields

        ''' <summary>
        ''' ADO's Open defaults to a forward-only, read-only cursor and honours CursorType, LockType
        ''' and Options. This stub ignores all three, so every recordset can scroll, can be edited
        ''' and reports its row count.
        ''' </summary>
        Public Sub Open(Source As Object, Optional ActiveConnection As Connection = Nothing, Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenStatic, Optional LockType As LockTypeEnum = LockTypeEnum.adLockOptimistic, Optional Options As Integer = -1)
            If Rows IsNot Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
            Dim sql As String, params As IEnumerable = Nothing
            If TypeOf Source Is Command Then
                Dim cmd = DirectCast(Source, Command)
                sql = cmd.CommandText
                params = cmd.Parameters.Select(Function(p) p.Value).ToList()
                Conn = If(ActiveConnection, cmd.ActiveConnection)
            Else
                sql = CStr(Source).Trim()
                If ActiveConnection IsNot Nothing Then Conn = ActiveConnection
            End If
            If Conn Is Nothing Then Throw New InvalidOperationException("The connection cannot be used to perform this operation.")
            If Not sql.Contains(" ") Then sql = "select * from [" & sql.Trim("["c, "]"c) & "]"
            Dim l As New List(Of Object())
            Dim tsql = Jet.Translate(sql)
            Dim rid = Regex.IsMatch(tsql, "^select\s+\*\s+from\s+\[?[^\s\],]+\]?(\s+(where|order)\b.*)?$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If rid Then tsql = "select rowid," & tsql.Substring(6)
            RowIds = If(rid, New List(Of Long), Nothing)
            Dim o = If(rid, 1, 0)
            Using c = Conn.Command(tsql, params), r = c.ExecuteReader()
                ' The columns' description is slow to get and depends only on the query's shape.
                Dim shape = Regex.Replace(c.CommandText, "'(?:[^']|'')*'|\b\d+(\.\d+)?\b", "?")
                If Not Conn.Shapes.TryGetValue(shape, Cols) Then
                    Cols = Describe(r).Skip(o).ToArray()
                    Conn.Shapes(shape) = Cols
                End If
                Cols = Cols.Select(Function(x) x.Clone()).ToArray()
                While r.Read()
                    Dim row(Cols.Length - 1) As Object
                    For i = 0 To row.Length - 1
                        row(i) = Jet.Read(Raw(r, i + o), Cols(i).Type)
                    Next
                    l.Add(row)
                    If rid Then RowIds.Add(r.GetInt64(0))
                End While
            End Using
            For i = 0 To Cols.Length - 1
                If Cols(i).Type = 0 Then Cols(i).Type = ExprType(l.Select(Function(x) x(i)).FirstOrDefault(Function(v) Not TypeOf v Is DBNull))
            Next
            Rows = l
            Pos = 0
            Edit = Nothing
            FieldList = New Fields(Me)
        End Sub

        ' The type of a computed column, from its first value.
        Private Shared Function ExprType(v As Object) As Integer
            If TypeOf v Is Date Then Return 135
            If TypeOf v Is Integer OrElse TypeOf v Is Long Then Return 3
            Return If(TypeOf v Is Double, 5, 202)
        End Function

        ' A value that SQLite's declared type cannot give (text in a date column) comes as stored.
        Private Shared Function Raw(r As SqliteDataReader, i As Integer) As Object
            Try
                Return r.GetValue(i)
            Catch ex As FormatException
                Return r.GetString(i)
            End Try
        End Function

        ' A name that two tables share keeps its plain name: by name, the first one is found. The
        ' autonumber (an INTEGER PRIMARY KEY) has the attributes 16.
        Private Shared Function Describe(r As SqliteDataReader) As Column()
            Dim S = Function(x As DataRow, n As String) If(TypeOf x(n) Is DBNull, "", CStr(x(n)))
            Return r.GetSchemaTable().Rows.Cast(Of DataRow)().Select(Function(x) New Column With {
                .Name = S(x, "ColumnName"), .Table = S(x, "BaseTableName"), .Base = S(x, "BaseColumnName"), .Key = S(x, "IsKey") = "True",
                .Type = Jet.AdoType(S(x, "DataTypeName")),
                .Attributes = If(S(x, "IsAutoIncrement") = "True" OrElse .Key AndAlso S(x, "DataTypeName") = "INTEGER", 16, 100)}).ToArray()
        End Function

        Private Function Check() As List(Of Object())
            If Rows Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            Return Rows
        End Function

        Public ReadOnly Property EOF As Boolean
            Get
                Return Check().Count = 0 OrElse Pos >= Rows.Count
            End Get
        End Property

        Public ReadOnly Property BOF As Boolean
            Get
                Return Check().Count = 0 OrElse Pos < 0
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                ' With a forward-only cursor ADO gives -1 here; this stub always gives the number
                ' of rows it holds.
                Return Check().Count
            End Get
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                Check()
                Return FieldList
            End Get
        End Property

        ' rs!x and rs("x") give the Field, which reads as its value; assigning sets its value.
        Default Public Property Item(Index As Object) As Object
            Get
                Return Fields(Index)
            End Get
            Set(value As Object)
                Fields(Index).Value = value
            End Set
        End Property

        Private Sub Move(p As Integer)
            Check()
            If Edit IsNot Nothing Then Update()
            Pos = p
        End Sub

        Public Sub MoveFirst()
            Move(0)
        End Sub

        Public Sub MoveLast()
            Move(Check().Count - 1)
        End Sub

        Public Sub MoveNext()
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Move(Pos + 1)
        End Sub

        Public Sub MovePrevious()
            If BOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Move(Pos - 1)
        End Sub

        Public Sub Close()
            Check()
            Rows = Nothing
            Edit = Nothing
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(Rows Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        Public ReadOnly Property EditMode As EditModeEnum
            Get
                Check()
                Return If(Edit Is Nothing, EditModeEnum.adEditNone, If(IsNew, EditModeEnum.adEditAdd, EditModeEnum.adEditInProgress))
            End Get
        End Property

        ''' <summary>
        ''' After AddNew, ADO's CancelUpdate goes back to the record that was current before. Here
        ''' the position stays one past the last row, so EOF is True afterwards.
        ''' </summary>
        Public Sub CancelUpdate()
            Check()
            Edit = Nothing
        End Sub

        Friend Function Current() As Object()
            If Edit IsNot Nothing Then Return Edit
            If BOF OrElse EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
            Return Rows(Pos)
        End Function

        Friend Sub SetValue(i As Integer, v As Object)
            If Edit Is Nothing Then
                Edit = CType(Current().Clone(), Object())
                Dirty = New Boolean(Cols.Length - 1) {}
                IsNew = False
            End If
            Edit(i) = Jet.Coerce(v, Cols(i).Type)
            Dirty(i) = True
        End Sub

        Public Sub AddNew()
            Move(Check().Count)
            Edit = Enumerable.Repeat(Of Object)(DBNull.Value, Cols.Length).ToArray()
            Dirty = New Boolean(Cols.Length - 1) {}
            IsNew = True
        End Sub

        ' Writes the new or changed row: an insert into the query's first table, or an update of
        ' each table whose fields changed, found by its key (without one, by its rowid when the
        ' query read the whole table, else by all its old values).
        Public Sub Update()
            Check()
            If Edit Is Nothing Then Return
            Dim set_ = Enumerable.Range(0, Cols.Length).Where(Function(i) Dirty(i) AndAlso Cols(i).Table <> "").ToList()
            If IsNew Then
                Dim table = Cols.Select(Function(c) c.Table).FirstOrDefault(Function(t) t <> "")
                set_ = set_.Where(Function(i) Cols(i).Table = table).GroupBy(Function(i) Cols(i).Base).Select(Function(g) g.First()).ToList()
                Dim sql = "insert into [" & table & "] " & If(set_.Count = 0, "default values", "(" & String.Join(",", set_.Select(Function(i) "[" & Cols(i).Base & "]")) & ") values (" & String.Join(",", set_.Select(Function(i) "?")) & ")")
                ' The row is read back: the autonumber and the defaults come with it.
                Using c = Conn.Command(sql, set_.Select(Function(i) Edit(i)).ToList())
                    c.ExecuteNonQuery()
                    c.CommandText = "select last_insert_rowid()"
                    If RowIds IsNot Nothing Then RowIds.Add(CLng(c.ExecuteScalar()))
                    c.CommandText = "select * from [" & table & "] where rowid=last_insert_rowid()"
                    c.Parameters.Clear()
                    Using r = c.ExecuteReader()
                        r.Read()
                        For i = 0 To Cols.Length - 1
                            If Cols(i).Table = table Then Edit(i) = Jet.Read(Raw(r, r.GetOrdinal(Cols(i).Base)), Cols(i).Type)
                        Next
                    End Using
                End Using
                Rows.Add(Edit)
                Pos = Rows.Count - 1
            Else
                For Each g In set_.GroupBy(Function(i) Cols(i).Table)
                    Dim where = Enumerable.Range(0, Cols.Length).Where(Function(i) Cols(i).Table = g.Key AndAlso Cols(i).Key).ToList()
                    Dim sets = g.GroupBy(Function(i) Cols(i).Base).Select(Function(x) x.Last()).ToList()
                    Dim sql = "update [" & g.Key & "] set " & String.Join(",", sets.Select(Function(i) "[" & Cols(i).Base & "]=?")) & " where "
                    Dim args = sets.Select(Function(i) Edit(i)).ToList()
                    If where.Count = 0 AndAlso RowIds IsNot Nothing Then
                        sql &= "rowid=?"
                        args.Add(RowIds(Pos))
                    Else
                        If where.Count = 0 Then where = Enumerable.Range(0, Cols.Length).Where(Function(i) Cols(i).Table = g.Key).ToList()
                        sql &= String.Join(" and ", where.Select(Function(i) "[" & Cols(i).Base & "] is ?"))
                        args.AddRange(where.Select(Function(i) Rows(Pos)(i)))
                    End If
                    Using c = Conn.Command(sql, args)
                        If c.ExecuteNonQuery() = 0 Then Throw New InvalidOperationException("Row cannot be located for updating.")
                    End Using
                Next
                Rows(Pos) = Edit
            End If
            Edit = Nothing
        End Sub
    End Class

    Public Class RecordsetClass
        Inherits Recordset
    End Class

    Public Class Fields
        Implements IEnumerable(Of Field)
        Private ReadOnly List As Field()
        Private ReadOnly ByName As New Dictionary(Of String, Field)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(rs As Recordset)
            List = Enumerable.Range(0, rs.Cols.Length).Select(Function(i) New Field(rs, i)).ToArray()
            For Each f In List.Reverse()
                ByName(f.Name) = f
            Next
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Dim f As Field = Nothing
                If TypeOf Index Is String Then
                    If ByName.TryGetValue(Index, f) Then Return f
                ElseIf IsNumeric(Index) AndAlso Index >= 0 AndAlso Index < List.Length Then
                    Return List(CInt(Index))
                End If
                Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal: " & CStr(Index))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Field) Implements IEnumerable(Of Field).GetEnumerator
            Return CType(List, IEnumerable(Of Field)).GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class
End Namespace
