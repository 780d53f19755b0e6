' Stand-in for the Calendar DayView control (not available here): a plain day planner with the
' members frmmenu uses. DaysToShow days from StartDate are columns and half hours are rows; the
' appointments ResolveAppointments hands back are drawn as boxes with their Title and Color. The
' DrawTool set as ActiveTool selects with a click and moves an appointment by dragging.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Calendar

    Public Class Appointment
        Public Property StartDate As Date
        Public Property EndDate As Date
        Public Property Title As String = ""
        Public Property Id As Long
        Public Property Color As Color = Color.White
    End Class

    Public Class AppointmentEventArgs
        Inherits EventArgs
        Public Sub New(appointment As Appointment)
            Me.Appointment = appointment
        End Sub
        Public ReadOnly Property Appointment As Appointment
    End Class

    Public Class NewAppointmentEventArgs
        Inherits EventArgs
        Public Sub New(title As String, startDate As Date, endDate As Date)
            Me.Title = title : Me.StartDate = startDate : Me.EndDate = endDate
        End Sub
        Public ReadOnly Property Title As String
        Public ReadOnly Property StartDate As Date
        Public ReadOnly Property EndDate As Date
    End Class

    Public Class ResolveAppointmentsEventArgs
        Inherits EventArgs
        Public Sub New(startDate As Date, endDate As Date)
            Me.StartDate = startDate : Me.EndDate = endDate
        End Sub
        Public ReadOnly Property StartDate As Date
        Public ReadOnly Property EndDate As Date
        Public Property Appointments As New List(Of Appointment)
    End Class

    Public Class DrawTool
        Public Property DayView As DayView
        Private m_Moving As Appointment
        Private m_Offset As TimeSpan
        Private m_From As Date

        Friend Sub MouseDown(e As MouseEventArgs)
            Dim t = DayView.GetTimeAt(e.X, e.Y)
            m_Moving = DayView.AppointmentAt(e.X, e.Y)
            If m_Moving IsNot Nothing Then m_Offset = t - m_Moving.StartDate : m_From = m_Moving.StartDate
            DayView.SelectAt(m_Moving, t)
        End Sub

        Friend Sub MouseMove(e As MouseEventArgs)
            If m_Moving Is Nothing OrElse e.Button <> MouseButtons.Left Then Return
            Dim len = m_Moving.EndDate - m_Moving.StartDate
            m_Moving.StartDate = DayView.GetTimeAt(e.X, e.Y) - m_Offset
            m_Moving.EndDate = m_Moving.StartDate + len
            DayView.Invalidate()
        End Sub

        Friend Sub MouseUp(e As MouseEventArgs)
            Dim a = m_Moving
            m_Moving = Nothing
            If a IsNot Nothing AndAlso a.StartDate <> m_From Then DayView.RaiseMove(a)
        End Sub
    End Class

    Public Class DayView
        Inherits Control
        Private Const Rows = 48, TimeW = 44
        Private ReadOnly m_Scroll As New VScrollBar With {.Dock = DockStyle.Right, .Maximum = Rows - 1, .Value = 16}
        Private m_Start As Date
        Private m_Days As Integer = 1
        Private m_Selected As Appointment

        Public Event ResolveAppointments(sender As Object, args As ResolveAppointmentsEventArgs)
        Public Event NewAppointment(sender As Object, args As NewAppointmentEventArgs)
        Public Event AppoinmentMove(sender As Object, e As AppointmentEventArgs)
        Public Event SelectionChanged(sender As Object, e As EventArgs)

        Public Property ActiveTool As DrawTool
        Public Property AllowInplaceEditing As Boolean
        Public Property AllowNew As Boolean = True
        Public Property SelectionStart As Date
        Public Property SelectionEnd As Date

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.Selectable, True)
            BackColor = Color.White
            Controls.Add(m_Scroll)
            AddHandler m_Scroll.ValueChanged, Sub() Invalidate()
        End Sub

        Public Property StartDate As Date
            Get
                Return m_Start
            End Get
            Set(value As Date)
                m_Start = value : Invalidate()
            End Set
        End Property

        Public Property DaysToShow As Integer
            Get
                Return m_Days
            End Get
            Set(value As Integer)
                m_Days = Math.Max(1, value) : Invalidate()
            End Set
        End Property

        Public ReadOnly Property SelectedAppointment As Appointment
            Get
                Return m_Selected
            End Get
        End Property

        Private ReadOnly Property RowH As Integer
            Get
                Return Font.Height + 6
            End Get
        End Property

        Private ReadOnly Property ColW As Single
            Get
                Return Math.Max(1, ClientSize.Width - TimeW - m_Scroll.Width) / CSng(m_Days)
            End Get
        End Property

        Public Function GetTimeAt(x As Integer, y As Integer) As Date
            Dim day = Math.Min(m_Days - 1, Math.Max(0, CInt(Math.Floor((x - TimeW) / ColW))))
            Dim row = Math.Min(Rows - 1, Math.Max(0, m_Scroll.Value + CInt(Math.Floor((y - RowH) / RowH))))
            Return m_Start.Date.AddDays(day).AddMinutes(row * 30)
        End Function

        Private Function YOf(t As Date) As Single
            Return RowH + CSng((t - t.Date).TotalMinutes / 30 - m_Scroll.Value) * RowH
        End Function

        ' The appointments of the days shown and their boxes; overlapping ones share the column.
        Private Function Boxes() As List(Of KeyValuePair(Of Appointment, RectangleF))
            Dim args As New ResolveAppointmentsEventArgs(m_Start.Date, m_Start.Date.AddDays(m_Days).AddSeconds(-1))
            RaiseEvent ResolveAppointments(Me, args)
            Dim res As New List(Of KeyValuePair(Of Appointment, RectangleF))
            If args.Appointments Is Nothing Then Return res
            For d = 0 To m_Days - 1
                Dim day = m_Start.Date.AddDays(d)
                Dim apps = args.Appointments.Where(Function(a) a.StartDate.Date = day).OrderBy(Function(a) a.StartDate).ToList()
                Dim ends As New List(Of Date), lane(apps.Count) As Integer
                For i = 0 To apps.Count - 1
                    Dim s = apps(i).StartDate
                    lane(i) = ends.FindIndex(Function(x) x <= s)
                    If lane(i) < 0 Then lane(i) = ends.Count : ends.Add(s)
                    ends(lane(i)) = apps(i).EndDate
                Next
                For i = 0 To apps.Count - 1
                    Dim w = ColW / ends.Count
                    Dim h = Math.Max(RowH, CSng((apps(i).EndDate - apps(i).StartDate).TotalMinutes / 30) * RowH)
                    res.Add(New KeyValuePair(Of Appointment, RectangleF)(apps(i), New RectangleF(TimeW + d * ColW + lane(i) * w + 2, YOf(apps(i).StartDate), w - 4, h)))
                Next
            Next
            Return res
        End Function

        Friend Function AppointmentAt(x As Integer, y As Integer) As Appointment
            If y < RowH Then Return Nothing
            Return Boxes().Where(Function(b) b.Value.Contains(x, y)).Select(Function(b) b.Key).LastOrDefault()
        End Function

        Friend Sub SelectAt(a As Appointment, t As Date)
            m_Selected = a : SelectionStart = t : SelectionEnd = t.AddMinutes(30)
            Invalidate()
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Friend Sub RaiseMove(a As Appointment)
            RaiseEvent AppoinmentMove(Me, New AppointmentEventArgs(a))
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            m_Scroll.LargeChange = Math.Max(1, (ClientSize.Height - RowH) \ RowH)
            m_Scroll.Value = Math.Min(m_Scroll.Value, Math.Max(0, Rows - m_Scroll.LargeChange))
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics, right = ClientSize.Width - m_Scroll.Width
            Dim sd = (SelectionStart.Date - m_Start.Date).Days
            If m_Selected Is Nothing AndAlso sd >= 0 AndAlso sd < m_Days Then
                g.FillRectangle(Brushes.LightSteelBlue, TimeW + sd * ColW, YOf(SelectionStart), ColW, CSng((SelectionEnd - SelectionStart).TotalMinutes / 30) * RowH)
            End If
            For r = 0 To Math.Min(Rows - 1 - m_Scroll.Value, ClientSize.Height \ RowH)
                Dim y = RowH * (r + 1), row = m_Scroll.Value + r
                g.DrawLine(If(row Mod 2 = 0, Pens.Silver, Pens.Gainsboro), TimeW, y, right, y)
                If row Mod 2 = 0 Then g.DrawString((row \ 2).ToString("00") & ":00", Font, Brushes.Black, 2, y + 2)
            Next
            Using fmt As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                For d = 0 To m_Days - 1
                    g.DrawLine(Pens.Gray, TimeW + d * ColW, 0, TimeW + d * ColW, ClientSize.Height)
                    g.DrawString(m_Start.Date.AddDays(d).ToString("ddd dd/MM"), Font, Brushes.Black, New RectangleF(TimeW + d * ColW, 0, ColW, RowH), fmt)
                Next
            End Using
            g.DrawLine(Pens.Gray, TimeW, RowH, right, RowH)
            g.SetClip(New Rectangle(TimeW, RowH, right - TimeW, ClientSize.Height - RowH))
            For Each b In Boxes()
                Dim r = b.Value
                Using br As New SolidBrush(b.Key.Color), p As New Pen(Color.Black, If(b.Key Is m_Selected, 3, 1))
                    g.FillRectangle(br, r)
                    g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height)
                End Using
                g.DrawString(b.Key.Title, Font, Brushes.Black, RectangleF.Inflate(r, -2, -2))
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Focus()
            If e.Button = MouseButtons.Left AndAlso ActiveTool IsNot Nothing Then ActiveTool.MouseDown(e)
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            If ActiveTool IsNot Nothing Then ActiveTool.MouseMove(e)
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            If e.Button = MouseButtons.Left AndAlso ActiveTool IsNot Nothing Then ActiveTool.MouseUp(e)
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If AllowNew AndAlso m_Selected Is Nothing AndAlso Not Char.IsControl(e.KeyChar) AndAlso SelectionEnd > SelectionStart Then
                RaiseEvent NewAppointment(Me, New NewAppointmentEventArgs(e.KeyChar, SelectionStart, SelectionEnd))
                Invalidate()
            End If
        End Sub
    End Class

End Namespace
