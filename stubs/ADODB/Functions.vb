' Stands in for the Jet functions the program's SQL calls (Year, Month, DatePart, DateValue, IsDate,
' Val, Right, Sgn, First, Date(), Now()), as SQLite functions bound to every connection.
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace ADODB
    Friend MustInherit Class JetFunction
        Inherits SqliteFunction

        Friend Shared Sub RegisterAll()
            For Each t In GetType(JetFunction).Assembly.GetTypes().Where(Function(x) x.IsSubclassOf(GetType(JetFunction)))
                RegisterFunction(t)
            Next
        End Sub

        Private ReadOnly Name As String = DirectCast(Attribute.GetCustomAttribute(Me.GetType(), GetType(SqliteFunctionAttribute)), SqliteFunctionAttribute).Name

        ' A date from ISO text (as stored), Italian text or a date; Nothing when it is none.
        Friend Shared Function AsDate(v As Object) As Date?
            Dim d As Date
            If TypeOf v Is Date Then Return v
            If TypeOf v Is String AndAlso (Date.TryParse(v, Jet.It, DateTimeStyles.None, d) OrElse Date.TryParse(v, CultureInfo.InvariantCulture, DateTimeStyles.None, d)) Then Return d
            Return Nothing
        End Function

        Public Overrides Function Invoke(args() As Object) As Object
            If Name = "jnow" Then Return Jet.Iso(Now)
            If Name = "jdate" Then Return Jet.Iso(Today.AddDays(CDbl(args(0))))
            If Name = "isdate" Then Return If(AsDate(args(0)).HasValue, -1, 0)
            If TypeOf args(0) Is DBNull Then Return DBNull.Value
            Select Case Name
                Case "val" : Return Conversion.Val(Jet.AsText(Jet.Read(args(0), 0)))
                Case "jright" : Return Strings.Right(Jet.AsText(Jet.Read(args(0), 0)), CInt(args(1)))
                Case "sgn" : Return Math.Sign(CDbl(args(0)))
            End Select
            Dim d = AsDate(args(If(Name = "datepart", 1, 0)))
            If Not d.HasValue Then Return DBNull.Value
            Select Case Name
                Case "year" : Return d.Value.Year
                Case "month" : Return d.Value.Month
                Case "datevalue" : Return Jet.Iso(d.Value.Date)
                Case Else : Return DateAndTime.DatePart(CStr(args(0)), d.Value, CType(If(args.Length > 2, CInt(args(2)), 1), FirstDayOfWeek), CType(If(args.Length > 3, CInt(args(3)), 1), FirstWeekOfYear))
            End Select
        End Function

        ' First(x): the value of the group's first row.
        Public Overrides Sub [Step](args() As Object, stepNumber As Integer, ByRef contextData As Object)
            If stepNumber = 1 Then contextData = args(0)
        End Sub

        Public Overrides Function Final(contextData As Object) As Object
            Return contextData
        End Function
    End Class

    <SqliteFunction(Name:="jnow", Arguments:=0, FuncType:=FunctionType.Scalar)> Friend Class JetNow : Inherits JetFunction : End Class
    <SqliteFunction(Name:="jdate", Arguments:=1, FuncType:=FunctionType.Scalar)> Friend Class JetDate : Inherits JetFunction : End Class
    <SqliteFunction(Name:="isdate", Arguments:=1, FuncType:=FunctionType.Scalar)> Friend Class JetIsDate : Inherits JetFunction : End Class
    <SqliteFunction(Name:="val", Arguments:=1, FuncType:=FunctionType.Scalar)> Friend Class JetVal : Inherits JetFunction : End Class
    <SqliteFunction(Name:="jright", Arguments:=2, FuncType:=FunctionType.Scalar)> Friend Class JetRight : Inherits JetFunction : End Class
    <SqliteFunction(Name:="sgn", Arguments:=1, FuncType:=FunctionType.Scalar)> Friend Class JetSgn : Inherits JetFunction : End Class
    <SqliteFunction(Name:="year", Arguments:=1, FuncType:=FunctionType.Scalar)> Friend Class JetYear : Inherits JetFunction : End Class
    <SqliteFunction(Name:="month", Arguments:=1, FuncType:=FunctionType.Scalar)> Friend Class JetMonth : Inherits JetFunction : End Class
    <SqliteFunction(Name:="datevalue", Arguments:=1, FuncType:=FunctionType.Scalar)> Friend Class JetDateValue : Inherits JetFunction : End Class
    <SqliteFunction(Name:="datepart", Arguments:=-1, FuncType:=FunctionType.Scalar)> Friend Class JetDatePart : Inherits JetFunction : End Class
    <SqliteFunction(Name:="first", Arguments:=1, FuncType:=FunctionType.Aggregate)> Friend Class JetFirst : Inherits JetFunction : End Class
End Namespace
