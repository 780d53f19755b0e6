' Stands in for Microsoft.Reporting.WinForms (the Report Viewer control and its local report
' renderer): a plain viewer that shows the report's title, parameters and data rows as text and
' prints them, and exports them as PDF through PDFsharp. The .rdlc is read only for its
' description and its declared parameters.
Imports System.Collections.ObjectModel
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace Microsoft.Reporting.WinForms

    Public Enum DisplayMode
        Normal
        PrintLayout
    End Enum

    Public Enum ProcessingMode
        Local
        Remote
    End Enum

    Public Class ReportParameter
        Public Property Name As String
        Public ReadOnly Property Values As New Specialized.StringCollection

        Public Sub New(name As String, value As String)
            Me.Name = name
            Values.Add(value)
        End Sub
    End Class

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        Public Sub New(name As String, dataSourceValue As DataTable)
            Me.Name = name
            Value = dataSourceValue
        End Sub
    End Class

    Public Class LocalReport
        ' Width of a text line in characters: the viewer, the printout and the PDF all use it.
        Private Const Colonne As Integer = 90
        Public ReadOnly Property DataSources As New Collection(Of ReportDataSource)
        ''' <summary>
        ''' Only stored here; in the real LocalReport it allows the report to load images from
        ''' external URLs.
        ''' </summary>
        Public Property EnableExternalImages As Boolean
        Public Property ReportPath As String
        Private ReadOnly valori As New Dictionary(Of String, String)

        ' The report's description (or file name) and its parameters as (name, prompt).
        Private Function Definizione() As (Titolo As String, Parametri As List(Of (Nome As String, Etichetta As String)))
            Dim x As XElement
            Using f = System.IO.File.OpenRead(ReportPath)
                x = XDocument.Load(f).Root
            End Using
            Dim ns = x.Name.Namespace
            Dim pars = x.Descendants(ns + "ReportParameter").Select(Function(p) (CStr(p.Attribute("Name")), If(CStr(p.Element(ns + "Prompt")), CStr(p.Attribute("Name"))))).ToList()
            Return (If(CStr(x.Element(ns + "Description")), System.IO.Path.GetFileNameWithoutExtension(ReportPath.Replace("\", "/"))), pars)
        End Function

        Public Sub SetParameters(parameter As ReportParameter)
            If Not Definizione().Parametri.Any(Function(p) p.Nome = parameter.Name) Then
                Throw New InvalidOperationException("The report parameter '" & parameter.Name & "' is not defined in " & ReportPath)
            End If
            valori(parameter.Name) = String.Join(vbCrLf, parameter.Values.Cast(Of String))
        End Sub

        ' The report as text lines: title, each parameter set (in the report's order), then the
        ' data rows of each source under their column names; long lines wrap at Colonne.
        Public Function TextLines() As List(Of String)
            Dim d = Definizione()
            Dim righe As New List(Of String) From {d.Titolo.ToUpper(), ""}
            For Each p In d.Parametri.Where(Function(q) valori.ContainsKey(q.Nome) AndAlso valori(q.Nome) <> "")
                Dim testo = valori(p.Nome).Replace(vbCrLf, vbLf).TrimEnd(CChar(vbLf)).Split(CChar(vbLf))
                righe.Add(p.Etichetta & ": " & testo(0))
                righe.AddRange(testo.Skip(1).Select(Function(t) "    " & t))
            Next
            For Each t In DataSources.Select(Function(s) TryCast(s.Value, DataTable)).Where(Function(s) s IsNot Nothing AndAlso s.Rows.Count > 0)
                righe.Add("")
                righe.Add(String.Join(" | ", t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
                For Each r As DataRow In t.Rows
                    righe.Add(String.Join(" | ", r.ItemArray.Select(Function(v) Convert.ToString(v))))
                Next
            Next
            Dim a_capo As New List(Of String)
            For Each r In righe
                Do
                    a_capo.Add(Left(r, Colonne))
                    r = Mid(r, Colonne + 1)
                Loop While r <> ""
            Next
            Return a_capo
        End Function
        ' The renderer's export: "PDF" gives A4 pages of the text lines in a fixed-pitch font.
        Public Function Render(format As String) As Byte()
            ' Only "PDF" is accepted here. The real LocalReport.Render also produces formats such
            ' as Excel, Word and images, and it lays out the report's design rather than plain
            ' text lines.
            If format.ToUpper() <> "PDF" Then Throw New NotSupportedException(format)
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New CaratteriDiSistema
            Dim testo = TextLines()
            Dim font As New XFont("DejaVu Sans Mono", 9, XFontStyleEx.Regular, New XPdfFontOptions(PdfFontEncoding.WinAnsi))
            Using doc As New PdfDocument(), m As New System.IO.MemoryStream()
                Dim i = 0
                Do
                    Dim pagina = doc.AddPage()
                    Using g = XGraphics.FromPdfPage(pagina)
                        Dim y = 50.0
                        Do While i < testo.Count AndAlso y < pagina.Height.Point - 40
                            g.DrawString(testo(i), font, XBrushes.Black, 40, y)
                            y += 12
                            i += 1
                        Loop
                    End Using
                Loop While i < testo.Count
                doc.Save(m, False)
                Return m.ToArray()
            End Using
        End Function
    End Class

    ' Gives PDFsharp the system's DejaVu fonts (Debian fonts-dejavu-core): the family by its file
    ' name without spaces, "-Bold"/"-Oblique" when that file exists, DejaVu Sans for any other family.
    Friend Class CaratteriDiSistema
        Implements IFontResolver
        Private Const Cartella = "/usr/share/fonts/truetype/dejavu/"

        Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Dim nome = familyName.Replace(" ", "")
            If Not System.IO.File.Exists(Cartella & nome & ".ttf") Then nome = "DejaVuSans"
            Dim stile = nome & "-" & If(bold, "Bold", "") & If(italic, "Oblique", "")
            Return New FontResolverInfo(If(System.IO.File.Exists(Cartella & stile & ".ttf"), stile, nome))
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            Return System.IO.File.ReadAllBytes(Cartella & faceName & ".ttf")
        End Function
    End Class

    ' Prints text lines page after page in a fixed-pitch font.
    Public Class TextPrintDocument
        Inherits PrintDocument
        Private ReadOnly righe As List(Of String)
        Private prossima As Integer

        Public Sub New(lines As IEnumerable(Of String))
            righe = lines.ToList()
        End Sub

        Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
            prossima = 0
            MyBase.OnBeginPrint(e)
        End Sub

        Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Dim area = Rectangle.Inflate(e.PageBounds, -50, -50)
            Using f As New Font(FontFamily.GenericMonospace, 9)
                Dim y As Single = area.Top
                Do While prossima < righe.Count AndAlso y + f.GetHeight(e.Graphics) <= area.Bottom
                    e.Graphics.DrawString(righe(prossima), f, Brushes.Black, area.Left, y)
                    y += f.GetHeight(e.Graphics)
                    prossima += 1
                Loop
            End Using
            e.HasMorePages = prossima < righe.Count
        End Sub
    End Class

    Public Class ReportViewer
        Inherits UserControl
        Public ReadOnly Property LocalReport As New LocalReport
        ''' <summary>
        ''' Only stored here; the real viewer uses it to choose between processing LocalReport
        ''' itself and fetching the report from a report server.
        ''' </summary>
        Public Property ProcessingMode As ProcessingMode
        Private pagina As PageSettings
        Private ReadOnly testo As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9)}

        Public Sub New()
            Dim barra As New ToolStrip With {.Dock = DockStyle.Top}
            ' This is the toolbar's only button, whereas the real viewer's toolbar also offers
            ' page navigation, zoom, search and export.
            barra.Items.Add("Stampa", Nothing, AddressOf Stampa)
            Controls.Add(testo)
            Controls.Add(barra)
        End Sub

        ' The text view has a single layout.
        Public Sub SetDisplayMode(mode As DisplayMode)
        End Sub

        ''' <summary>
        ''' The settings are used here only by the Stampa printout; the real viewer also applies
        ''' them to its print layout.
        ''' </summary>
        Public Sub SetPageSettings(pageSettings As PageSettings)
            pagina = pageSettings
        End Sub

        Public Sub RefreshReport()
            testo.Lines = LocalReport.TextLines().ToArray()
        End Sub

        Private Sub Stampa(sender As Object, e As EventArgs)
            Using doc As New TextPrintDocument(LocalReport.TextLines()), dlg As New PrintDialog With {.Document = doc}
                If pagina IsNot Nothing Then doc.DefaultPageSettings = pagina
                If dlg.ShowDialog() = DialogResult.OK Then doc.Print()
            End Using
        End Sub
    End Class

End Namespace
