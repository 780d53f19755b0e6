' Stand-in for System.Windows.Forms.DataVisualization.Charting (Mono's Chart throws
' NotImplementedException): a plain control with the members frmmenu's chart uses, drawing the
' points of its series as bars with the X labels below and the Y scale at the left.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum ChartColorPalette
        None
        Excel
    End Enum
    Public Enum SeriesChartType
        Column
    End Enum
    Public Enum ChartValueType
        Auto
        [Double]
        Int32
    End Enum
    Public Enum AxisType
        Primary
        Secondary
    End Enum
    Public Enum GradientStyle
        None
        TopBottom
    End Enum

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Legends As New List(Of Legend)
        Public ReadOnly Property Series As New List(Of Series)
        Public Property Palette As ChartColorPalette

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>
        ''' Only Series(0) is drawn here, always as bars scaled from zero to its largest Y. The real
        ''' Chart draws every series by its ChartType, with legends and axis label intervals, and
        ''' none of those settings are used here.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Series.Count = 0 Then Return
            Dim pts = Series(0).Points
            Dim g = e.Graphics
            Dim lab = If(ChartAreas.Count > 0, ChartAreas(0).AxisX.LabelStyle, New LabelStyle)
            Dim lf = If(lab.Font, Font)
            Dim maxY = Math.Max(1.0, pts.Select(Function(p) p.Y).DefaultIfEmpty(0).Max())
            Dim left = CInt(g.MeasureString(maxY.ToString("0"), Font).Width) + 4
            Dim labH = If(pts.Count = 0, 0, CInt(pts.Max(Function(p) g.MeasureString(p.X, lf).Width) * Math.Abs(Math.Sin(lab.Angle * Math.PI / 180)) + lf.Height))
            Dim plot As New Rectangle(left, 4, Width - left - 4, Height - 8 - labH)
            If plot.Width <= 0 OrElse plot.Height <= 0 Then Return
            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawLine(Pens.Black, plot.Left, plot.Bottom, plot.Right, plot.Bottom)
            g.DrawString(maxY.ToString("0"), Font, Brushes.Black, 1, plot.Top)
            g.DrawString("0", Font, Brushes.Black, 1, plot.Bottom - Font.Height)
            If pts.Count = 0 Then Return
            Dim s = Series(0)
            Dim colW = plot.Width / pts.Count
            Dim top = If(Palette = ChartColorPalette.Excel, Color.FromArgb(153, 153, 255), Color.SteelBlue)
            For i = 0 To pts.Count - 1
                Dim h = CInt(plot.Height * Math.Max(0, pts(i).Y) / maxY)
                Dim r As New Rectangle(CInt(plot.Left + i * colW + colW * 0.15), plot.Bottom - h, Math.Max(1, CInt(colW * 0.7)), h)
                If h > 0 Then
                    Using b As Brush = If(s.BackGradientStyle = GradientStyle.TopBottom, New LinearGradientBrush(r, top, s.BackSecondaryColor, LinearGradientMode.Vertical), New SolidBrush(top))
                        g.FillRectangle(b, r)
                    End Using
                End If
                Dim st = g.Save()
                g.TranslateTransform(CSng(plot.Left + (i + 0.5) * colW), plot.Bottom + 2)
                g.RotateTransform(lab.Angle)
                Dim w = g.MeasureString(pts(i).X, lf).Width
                g.DrawString(pts(i).X, lf, Brushes.Black, If(lab.Angle < 0, -w, If(lab.Angle = 0, -w / 2, 0)), 0)
                g.Restore(st)
            Next
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public ReadOnly Property CursorX As New Cursor
        Public ReadOnly Property CursorY As New Cursor
        Public ReadOnly Property AxisX As New Axis
    End Class

    ''' <summary>
    ''' IsUserEnabled and IsUserSelectionEnabled are only stored here. In the real Chart they let
    ''' the user place the cursor and select a range with the mouse.
    ''' </summary>
    Public Class Cursor
        Public Property IsUserEnabled As Boolean
        Public Property IsUserSelectionEnabled As Boolean
    End Class

    Public Class Axis
        Public ReadOnly Property LabelStyle As New LabelStyle
    End Class

    Public Class LabelStyle
        Public Property Interval As Double
        Public Property Angle As Integer
        Public Property Font As Font
    End Class

    Public Class Legend
        Public Property Name As String
        Public Property Enabled As Boolean = True
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public ReadOnly Property Points As New DataPointCollection
        Public Property ChartType As SeriesChartType
        Public Property XValueType As ChartValueType
        Public Property YValueType As ChartValueType
        Public Property YAxisType As AxisType
        Public Property IsXValueIndexed As Boolean
        Public Property BackGradientStyle As GradientStyle
        Public Property BackSecondaryColor As Color
    End Class

    Public Class DataPoint
        Public Property X As String
        Public Property Y As Double
    End Class

    Public Class DataPointCollection
        Inherits List(Of DataPoint)
        Public Sub AddXY(xValue As Object, yValue As Object)
            Add(New DataPoint With {.X = Convert.ToString(xValue), .Y = Convert.ToDouble(yValue)})
        End Sub
    End Class

End Namespace
