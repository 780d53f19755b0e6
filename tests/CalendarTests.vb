' The day planner stand-in as frmmenu uses it: a point maps to its day and half hour (GetTimeAt),
' and dragging an appointment there selects it and raises AppoinmentMove with its new times.
Public Class CalendarTests
    Private Class View
        Inherits Calendar.DayView
        Sub Drag(a As Point, b As Point)
            OnMouseDown(New MouseEventArgs(MouseButtons.Left, 1, a.X, a.Y, 0))
            OnMouseMove(New MouseEventArgs(MouseButtons.Left, 0, b.X, b.Y, 0))
            OnMouseUp(New MouseEventArgs(MouseButtons.Left, 1, b.X, b.Y, 0))
        End Sub
    End Class

    <Test> Public Sub DragMovesAppointment()
        Dim v As New View With {.Size = New Size(500, 400), .DaysToShow = 3, .StartDate = New Date(2024, 11, 4)}
        v.ActiveTool = New Calendar.DrawTool With {.DayView = v}
        Dim a As New Calendar.Appointment With {.StartDate = New Date(2024, 11, 4, 9, 0, 0), .EndDate = New Date(2024, 11, 4, 10, 0, 0)}
        Dim moved As Calendar.Appointment = Nothing
        AddHandler v.ResolveAppointments, Sub(s, e) e.Appointments = New List(Of Calendar.Appointment) From {a}
        AddHandler v.AppoinmentMove, Sub(s, e) moved = e.Appointment
        Dim at = Function(t As Date)
                     Dim p = (From x In Enumerable.Range(0, 500) From y In Enumerable.Range(0, 400) Where v.GetTimeAt(x, y) = t Select New Point(x, y)).ToList()
                     Return New Point(CInt(p.Average(Function(q) q.X)), CInt(p.Average(Function(q) q.Y)))
                 End Function
        v.Drag(at(a.StartDate), at(New Date(2024, 11, 6, 11, 30, 0)))
        Check.IsTrue(moved Is a AndAlso v.SelectedAppointment Is a, "moved and selected")
        Check.Equal(New Date(2024, 11, 6, 12, 30, 0), a.EndDate, "end keeps the length")
    End Sub
End Class
