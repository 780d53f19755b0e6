' Stands in for ADODB.Connection, ADODB.Command and its Parameters: the Access archive named by
' DBQ= in the program's ODBC string is opened as an SQLite database through Mono.Data.Sqlite.
Imports System.Collections
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB
    Public Class Connection
        Friend Db As SqliteConnection
        Friend ReadOnly Shapes As New Dictionary(Of String, Column())

        Shared Sub New()
            JetFunction.RegisterAll()
        End Sub

        ' Backslashes become slashes: SQLite does not go through Mono's path mapping.
        Friend Shared Function OpenFile(path As String) As SqliteConnection
            Dim c As New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = path.Replace("\", "/"), .FailIfMissing = True}.ToString())
            c.Open()
            Return c
        End Function

        Public ReadOnly Property State As Integer
            Get
                Return If(Db Is Nothing, 0, 1)
            End Get
        End Property

        Public Sub Open(ConnectionString As String)
            If Db IsNot Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
            ' Only the DBQ= part of the string is read and the driver name and every other keyword
            ' are ignored, where ADO hands the whole string to the ODBC driver.
            Dim m = Regex.Match(ConnectionString, "DBQ=([^;]*)", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New ArgumentException("No DBQ= in the connection string.")
            Db = OpenFile(m.Groups(1).Value.Trim())
        End Sub

        Public Sub Close()
            If Db Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            Db.Dispose()
            Db = Nothing
        End Sub

        ''' <summary>
        ''' Unlike ADO's Connection.Execute, this returns no Recordset and takes no RecordsAffected
        ''' or Options arguments.
        ''' </summary>
        Public Sub Execute(CommandText As String)
            Jet.Execute(Me, CommandText, Nothing)
        End Sub

        Friend Function Command(sql As String, params As IEnumerable) As SqliteCommand
            If Db Is Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
            Dim c = Db.CreateCommand()
            c.CommandText = sql
            If params IsNot Nothing Then
                For Each p In params
                    c.Parameters.Add(New SqliteParameter With {.Value = Jet.DbValue(p)})
                Next
            End If
            Return c
        End Function
    End Class

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New Parameters

        ''' <summary>
        ''' Name, Type, Direction and Size are ignored and only Value is kept, unlike ADO, where the
        ''' parameter carries all of them.
        ''' </summary>
        Public Function CreateParameter(Optional Name As String = "", Optional Type As DataTypeEnum = DataTypeEnum.adVarWChar, Optional Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional Size As Integer = 0, Optional Value As Object = Nothing) As Parameter
            Return New Parameter With {.Value = Value}
        End Function

        Public Sub Execute()
            Jet.Execute(ActiveConnection, CommandText, Parameters.Select(Function(p) p.Value))
        End Sub
    End Class

    Public Class Parameters
        Inherits List(Of Parameter)

        Public Sub Append(p As Parameter)
            Add(p)
        End Sub
    End Class

    Public Class Parameter
        Public Property Value As Object
    End Class
End Namespace
