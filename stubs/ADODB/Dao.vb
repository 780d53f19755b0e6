' Stands in for the DAO members the program uses: DBEngine.OpenDatabase, Database.TableDefs (the
' table names), Database.Close, the Relation built by frmmenu.AdeguaTabelle and DataTypeEnum.dbBoolean, over the SQLite file.

Namespace DAO
    Public Enum DataTypeEnum
        dbBoolean = 1
    End Enum

    Public Class DBEngine
        Public Function OpenDatabase(Name As String, Optional Options As Object = Nothing, Optional [ReadOnly] As Object = Nothing, Optional Connect As Object = Nothing) As Database
            ' Options, ReadOnly and Connect are ignored. The file is opened only to check that it
            ' exists and is closed again, so every later member opens it anew from Path rather
            ' than holding it open as DAO does.
            ADODB.Connection.OpenFile(Name).Dispose()
            Return New Database With {.Path = Name}
        End Function
    End Class

    Public Class DBEngineClass
        Inherits DBEngine
    End Class

    Public Class Database
        Friend Path As String

        Private Function Names(type As String) As List(Of String)
            Dim l As New List(Of String)
            Using db = ADODB.Connection.OpenFile(Path), c = db.CreateCommand()
                c.CommandText = "select name from sqlite_master where type='" & type & "' and name not like 'sqlite%' order by name"
                Using r = c.ExecuteReader()
                    While r.Read()
                        l.Add(r.GetString(0))
                    End While
                End Using
            End Using
            Return l
        End Function

        Public Sub Close()
            Path = Nothing
        End Sub

        Public ReadOnly Property TableDefs As List(Of TableDef)
            Get
                Return Names("table").Select(Function(n) New TableDef With {.Name = n}).ToList()
            End Get
        End Property

        ' Relations are kept as the triggers that enforce them.
        Public ReadOnly Property Relations As Relations
            Get
                Return New Relations(Path, Names("trigger"))
            End Get
        End Property

        Public Function CreateRelation(Name As String, Table As String, ForeignTable As String, Attributes As Integer) As Relation
            Return New Relation With {.Name = Name, .Table = Table, .ForeignTable = ForeignTable, .Attributes = Attributes}
        End Function
    End Class

    Public Class TableDef
        Public Property Name As String
    End Class

    Public Class QueryDef
    End Class

    Public Class Relations
        Private ReadOnly Path As String, Names As List(Of String)

        Friend Sub New(path As String, names As List(Of String))
            Me.Path = path
            Me.Names = names
        End Sub

        Default Public ReadOnly Property Item(Name As String) As Relation
            Get
                Dim n = Names.FirstOrDefault(Function(x) String.Equals(x, Name, StringComparison.OrdinalIgnoreCase))
                If n Is Nothing Then Throw New ArgumentException("Item not found in this collection: " & Name)
                ' The relation returned carries only its name, with no tables, attributes or
                ' fields, unlike the stored relation DAO returns.
                Return New Relation With {.Name = n}
            End Get
        End Property

        ' A relation with dbRelationDeleteCascade (4096) deletes the foreign rows with their key row.
        Public Sub Append(r As Relation)
            ' Unlike DAO, which appends relations of any kind, this accepts only a cascade-delete
            ' relation with at least one field, and only its first field takes part.
            If r.Fields.Count = 0 OrElse (r.Attributes And 4096) = 0 Then Throw New InvalidOperationException("Relation not supported: " & r.Name)
            Dim f = r.Fields(0)
            Using db = ADODB.Connection.OpenFile(Path), c = db.CreateCommand()
                c.CommandText = String.Format("create trigger [{0}] after delete on [{1}] begin delete from [{2}] where [{3}]=old.[{4}]; end", r.Name, r.Table, r.ForeignTable, f.ForeignName, f.Name)
                c.ExecuteNonQuery()
            End Using
        End Sub
    End Class

    Public Class Relation
        Public Property Name As String
        Friend Table, ForeignTable As String, Attributes As Integer
        Public ReadOnly Property Fields As New Fields

        Public Function CreateField(Name As String) As Field
            Return New Field With {.Name = Name, .ForeignName = Name}
        End Function
    End Class

    Public Class Fields
        Inherits List(Of Field)

        Public Sub Append(f As Field)
            Add(f)
        End Sub

        Default Public Overloads ReadOnly Property Item(Name As Object) As Field
            Get
                If TypeOf Name Is Integer Then Return MyBase.Item(Name)
                Dim f = Find(Function(x) String.Equals(x.Name, CStr(Name), StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then Throw New ArgumentException("Item not found in this collection: " & CStr(Name))
                Return f
            End Get
        End Property
    End Class

    Public Class Field
        Public Property Name As String
        Public Property ForeignName As String
        Public Property Value As Object
    End Class
End Namespace
