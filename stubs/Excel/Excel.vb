' Stands in for the Excel interop (Microsoft.Office.Interop.Excel) and for the object that
' CreateObject("excel.application") gives: workbooks are real .xlsx files, read and written through
' ClosedXML; a workbook prints (PrintDocument) and exports as PDF (PDFsharp) its sheets' non-empty
' cells where the column widths and row heights put them on A4 pages, scaled to fit the width.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports ClosedXML.Excel
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace Microsoft.Office.Interop.Excel

    <System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application
        ''' <summary>
        ''' Only stored here; on Excel's Application it shows or hides the Excel window.
        ''' </summary>
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As Workbooks
        Friend Property ActiveWorkbook As Workbook

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        ' The sheet that was active when the active workbook was saved.
        Public ReadOnly Property ActiveSheet As Object
            Get
                If ActiveWorkbook Is Nothing Then Return Nothing
                Dim libro = ActiveWorkbook.Libro
                Return New Worksheet(If(libro.Worksheets.FirstOrDefault(Function(w) w.TabActive), libro.Worksheet(1)))
            End Get
        End Property

        ' Closes every workbook still open, without saving.
        Public Sub Quit()
            ' Excel's Quit also ends the Excel process and can prompt about unsaved workbooks;
            ' here the open workbooks are only disposed.
            For Each w In Workbooks.Aperti.ToList()
                w.Close()
            Next
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly app As Application
        Friend ReadOnly Aperti As New List(Of Workbook)

        Friend Sub New(app As Application)
            Me.app = app
        End Sub

        Public Function Open(Filename As String) As Workbook
            Dim w As New Workbook(app, New XLWorkbook(Filename))
            Aperti.Add(w)
            app.ActiveWorkbook = w
            Return w
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly app As Application
        Friend ReadOnly Libro As XLWorkbook

        Friend Sub New(app As Application, libro As XLWorkbook)
            Me.app = app
            Me.Libro = libro
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return New Sheets(Libro)
            End Get
        End Property

        Public Sub Activate()
            app.ActiveWorkbook = Me
        End Sub

        ' Each page: the cells' text with its top-left corner and size, in points.
        Private Function Impagina() As List(Of List(Of (X As Double, Y As Double, Testo As String, Punti As Double, Grassetto As Boolean)))
            Dim pagine As New List(Of List(Of (X As Double, Y As Double, Testo As String, Punti As Double, Grassetto As Boolean)))
            For Each foglio In Libro.Worksheets
                Dim usato = foglio.RangeUsed()
                If usato Is Nothing Then Continue For
                Dim ultima = usato.LastColumn().ColumnNumber()
                Dim sx(ultima) As Double
                For c = 1 To ultima
                    sx(c) = sx(c - 1) + (7 * foglio.Column(c).Width + 5) * 0.75
                Next
                Dim scala = Math.Min(1, 535 / sx(ultima))
                Dim y = 842.0
                For r = 1 To usato.LastRow().RowNumber()
                    Dim h = foglio.Row(r).Height * scala
                    If y + h > 812 Then
                        pagine.Add(New List(Of (Double, Double, String, Double, Boolean)))
                        y = 30
                    End If
                    For Each cella In foglio.Row(r).CellsUsed().Where(Function(k) k.Address.ColumnNumber <= ultima AndAlso Not k.Value.IsBlank)
                        Dim punti = cella.Style.Font.FontSize * scala
                        pagine.Last().Add((30 + sx(cella.Address.ColumnNumber - 1) * scala, y + Math.Max(0, h - punti * 1.2), cella.GetFormattedString(), punti, cella.Style.Font.Bold))
                    Next
                    y += h
                Next
            Next
            If pagine.Count = 0 Then pagine.Add(New List(Of (Double, Double, String, Double, Boolean)))
            Return pagine
        End Function

        ' Type 0 is PDF, the only one there is here.
        Public Sub ExportAsFixedFormat(Type As Integer, Filename As String)
            ' Excel exports with the sheets' page setup, formatting and borders; here only each
            ' cell's text, font size and boldness reach the PDF.
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New CaratteriDejaVu
            Using pdf As New PdfDocument()
                For Each p In Impagina()
                    Using g = XGraphics.FromPdfPage(pdf.AddPage())
                        For Each t In p
                            g.DrawString(t.Testo, New XFont("DejaVu Sans", t.Punti, If(t.Grassetto, XFontStyleEx.Bold, XFontStyleEx.Regular), New XPdfFontOptions(PdfFontEncoding.WinAnsi)), XBrushes.Black, t.X, t.Y + t.Punti)
                        Next
                    End Using
                Next
                pdf.Save(Filename)
            End Using
        End Sub

        ''' <summary>
        ''' Copies is the first parameter here, whereas Excel's PrintOut takes From and To first,
        ''' then Copies, Preview and ActivePrinter, so positional arguments land differently and
        ''' only named ones mean the same in both.
        ''' </summary>
        Public Sub PrintOut(Optional Copies As Integer = 1, Optional Preview As Boolean = False, Optional ActivePrinter As String = "")
            Dim pagine = Impagina()
            Dim n = 0
            Using doc As New PrintDocument
                If ActivePrinter <> "" Then doc.PrinterSettings.PrinterName = ActivePrinter
                AddHandler doc.BeginPrint, Sub() n = 0
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        e.Graphics.PageUnit = GraphicsUnit.Point
                        For Each t In pagine(n)
                            Using f As New Font("DejaVu Sans", CSng(t.Punti), If(t.Grassetto, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.Point)
                                e.Graphics.DrawString(t.Testo, f, Brushes.Black, CSng(t.X), CSng(t.Y))
                            End Using
                        Next
                        n += 1
                        e.HasMorePages = n < pagine.Count
                    End Sub
                If Preview Then
                    Using anteprima As New PrintPreviewDialog With {.Document = doc}
                        anteprima.ShowDialog()
                    End Using
                Else
                    For i = 1 To Copies
                        doc.Print()
                    Next
                End If
            End Using
        End Sub

        ''' <summary>
        ''' SaveChanges defaults to False here, so leaving it out discards changes without asking;
        ''' Excel prompts the user when the argument is omitted and the workbook has changes.
        ''' </summary>
        Public Sub Close(Optional SaveChanges As Boolean = False)
            If SaveChanges Then Libro.Save()
            Libro.Dispose()
            app.Workbooks.Aperti.Remove(Me)
            If app.ActiveWorkbook Is Me Then app.ActiveWorkbook = app.Workbooks.Aperti.LastOrDefault()
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly libro As XLWorkbook

        Friend Sub New(libro As XLWorkbook)
            Me.libro = libro
        End Sub

        ' By position from 1 or by name.
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                Return New Worksheet(If(TypeOf Index Is String, libro.Worksheet(CStr(Index)), libro.Worksheet(CInt(Index))))
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly foglio As IXLWorksheet

        Friend Sub New(foglio As IXLWorksheet)
            Me.foglio = foglio
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(foglio.Cell(1, 1))
            End Get
        End Property
    End Class

    ' One cell; Item(row, column) counts from this cell, so Cells(r, c) is the sheet's cell r, c.
    Public Class Range
        Private ReadOnly cella As IXLCell

        Friend Sub New(cella As IXLCell)
            Me.cella = cella
        End Sub

        Default Public ReadOnly Property Item(RowIndex As Object, ColumnIndex As Object) As Range
            Get
                Return New Range(cella.Worksheet.Cell(cella.Address.RowNumber + CInt(RowIndex) - 1, cella.Address.ColumnNumber + CInt(ColumnIndex) - 1))
            End Get
        End Property

        ' Nothing for an empty cell, else a Double, String, Boolean or Date as Excel gives them.
        Public Property Value As Object
            Get
                Dim v = cella.Value
                If v.IsBlank Then Return Nothing
                If v.IsText Then Return v.GetText()
                If v.IsBoolean Then Return v.GetBoolean()
                If v.IsDateTime Then Return v.GetDateTime()
                If v.IsUnifiedNumber Then Return v.GetUnifiedNumber()
                Return v.ToString()
            End Get
            Set(value As Object)
                cella.Value = XLCellValue.FromObject(value, Globalization.CultureInfo.CurrentCulture)
            End Set
        End Property
    End Class

    ' PDFsharp's fonts here: the system's DejaVu Sans (Debian fonts-dejavu-core).
    Friend Class CaratteriDejaVu
        Implements IFontResolver

        Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(bold, "DejaVuSans-Bold", "DejaVuSans"))
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            Return System.IO.File.ReadAllBytes("/usr/share/fonts/truetype/dejavu/" & faceName & ".ttf")
        End Function
    End Class

End Namespace
