' Prints an invoice form by redrawing its own controls, or alternatively by feeding the same data
' into an RDLC report. Showing the form triggers Load, which chooses a printer, runs
' PrintDocument1 and closes the form, so the form is only a print template. The PrintPage handler
' redraws the form's picture boxes, labels, text boxes and data grids at their on-screen
' positions. It shifts them by a horizontal margin and can scale them by values read from
' Parametri. A static counter repeats the page once per copy. StampaReport fills the report's
' parameters and a row table from the form's controls and passes them to StampaReportdemo for
' printing and PDF saving, so NCopie and Nomestampante must be set before either path runs.
Imports System.Drawing.Printing
Public Class frmfatturamodulo
    ''' <summary>
    ''' Number of copies; the PrintPage handler treats zero as one, but in StampaReport a value of
    ''' zero makes the print loop run no times.
    ''' </summary>
    Public NCopie As Short
    ''' <summary>
    ''' Printer to use; when empty, Load replaces it with the printer PrintDocument1 already holds,
    ''' while StampaReport passes it on unchanged.
    ''' </summary>
    Public Nomestampante As String = ""

    Private Sub frmClientifattura_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub
    ''' <summary>
    ''' Printing happens entirely inside Load: Print blocks while it raises PrintPage once per page,
    ''' and then the form closes itself.
    ''' </summary>
    Private Sub frmSchedaMolitura_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\logo.png") Then
            Dim logo1 As Image = Image.FromFile(My.Application.Info.DirectoryPath & "/logo.png") ' "/": libgdiplus apre il file senza MONO_IOMAP
        End If
        Try
            ' Forces portrait orientation; the control coordinates are copied onto the page as
            ' they are and are not rotated.
            PrintDocument1.DefaultPageSettings.Landscape = False
            'se nomestampante è vuota allora va presa quella di windows
            If Nomestampante = "" Then
                Nomestampante = PrintDocument1.PrinterSettings.PrinterName
            End If
            PrintDocument1.DefaultPageSettings.PrinterSettings.PrinterName = Nomestampante
            ' Any exception from printing, such as a printer name that does not exist, is shown in
            ' a message box, and the form still closes below.
            PrintDocument1.Print()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        Me.Close()
    End Sub
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        PaginaInPunti(sender, e)
        'fattura con intestazione e calcoli 
        Static pnPages As Short = 0

        'leggo i margini in cui la stampante non stampa e in seguito me li tolgo dalle coord dei controlli
        Dim marginex As Object = Parametri.Fields("fatturamodulomarginex").Value
        Dim marginey As Object = Parametri.Fields("fatturamodulomarginey").Value
        'se nei parametri è stata impostata la scala allora la applico adesso
        If Parametri.Fields("fatturamoduloscalax").Value <> 0 And Parametri.Fields("fatturamoduloscalay").Value <> 0 Then
            e.Graphics.ScaleTransform(Parametri.Fields("fatturamoduloscalax").Value, Parametri.Fields("fatturamoduloscalay").Value)
        End If
        Dim carattere As Font = New Font(Me.Font.FontFamily, 12, FontStyle.Regular)

        Dim oMargin As Short = 0
        oMargin = CShort(marginey)
        Dim testo As String = ""
        Dim rettangolo As New RectangleF
        Dim rettangoloRect As Rectangle
        Dim TextFormat As New StringFormat(System.Drawing.StringFormatFlags.LineLimit)

        'righe
        Dim ControlRect As Rectangle
        Dim ControlRectF As RectangleF
        Dim ControlTextRect As Rectangle
        Dim ControlTextRectF As RectangleF
        Dim cb As Brush


        'carattere normale
        carattere = New System.Drawing.Font("Verdana", 14, FontStyle.Regular)

        ' A zero copy count is turned into one here, so the job always prints at least one page.
        If NCopie = 0 Then NCopie = 1
        pnPages += 1

        ' The page origin is marginex horizontally and 0 vertically, and ControlSize 1 maps each
        ' control pixel to one page unit; a label at (120, 40) with marginex 15 is drawn at (135,
        ' 40).
        Dim Pagina1CoordX As Object = marginex
        Dim pagina1CoordY As Integer = -1
        Dim ControlSize As Integer = 1
        pagina1CoordY = 0

        ' Only the form's direct children are visited, so controls nested inside panels or group
        ' boxes are not printed; later controls in the collection draw over earlier ones.
        For Each c As Control In Me.Controls

            If TypeOf c Is PictureBox Then
                Dim pic As PictureBox = DirectCast(c, PictureBox)
                Dim immagine As Image = pic.Image
                ' The image is stretched to the picture box's bounds, whatever its SizeMode.
                rettangolo = New RectangleF(Pagina1CoordX + (CInt(c.Location.X) * ControlSize), pagina1CoordY + (CInt(c.Location.Y) * ControlSize), CInt(c.Size.Width) * ControlSize, CInt(c.Size.Height) * ControlSize)
                e.Graphics.DrawImage(immagine, rettangolo)
            End If

            If TypeOf c Is Label Then
                Dim l As Label = DirectCast(c, Label)
                testo = c.Text
                carattere = c.Font

                rettangolo = New RectangleF(Pagina1CoordX + (c.Location.X * ControlSize), pagina1CoordY + (CInt(c.Location.Y) * ControlSize), CInt(c.Size.Width) * ControlSize, CInt(c.Size.Height) * ControlSize)
                ' An integer copy of the same rectangle is used for the border and background; the
                ' Single values are rounded by VB's implicit conversion.
                rettangoloRect = New Rectangle(rettangolo.X, rettangolo.Y, rettangolo.Width, rettangolo.Height)

                ' The label's TextAlign is split into a horizontal and a vertical StringAlignment
                ' by the two helper functions below.
                TextFormat.Alignment = Alignment(CShort(l.TextAlign))
                TextFormat.LineAlignment = lineAlignment(CShort(l.TextAlign))
                If l.BorderStyle <> BorderStyle.None Then
                    e.Graphics.DrawRectangle(Pens.Black, rettangoloRect)
                End If

                ' White counts as no background, so only a non-white BackColor is filled. The text
                ' is drawn afterwards, always in black, so it stays on top of the fill.
                If l.BackColor <> Color.White Then
                    cb = New SolidBrush(l.BackColor)
                    e.Graphics.FillRectangle(cb, rettangoloRect)
                End If

                ' LineLimit makes DrawString drop a last line that would only partly fit inside
                ' the rectangle, instead of clipping it.
                e.Graphics.DrawString(testo, carattere, Brushes.Black, rettangolo, TextFormat)
            End If
            ' Text boxes are printed the same way as labels: same position rule, border test,
            ' background rule and black text.
            If TypeOf c Is TextBox Then
                Dim t As TextBox = DirectCast(c, TextBox)
                testo = c.Text
                carattere = c.Font

                rettangolo = New RectangleF(Pagina1CoordX + (c.Location.X * ControlSize), pagina1CoordY + (CInt(c.Location.Y) * ControlSize), CInt(c.Size.Width) * ControlSize, CInt(c.Size.Height) * ControlSize)
                rettangoloRect = New Rectangle(rettangolo.X, rettangolo.Y, rettangolo.Width, rettangolo.Height)

                TextFormat.Alignment = Alignment(CShort(t.TextAlign))
                TextFormat.LineAlignment = lineAlignment(CShort(t.TextAlign))
                If t.BorderStyle <> BorderStyle.None Then
                    e.Graphics.DrawRectangle(Pens.Black, rettangoloRect)
                End If
                If t.BorderStyle <> BorderStyle.None Then
                    e.Graphics.DrawRectangle(Pens.Black, rettangoloRect)
                End If

                If t.BackColor <> Color.White Then
                    cb = New SolidBrush(t.BackColor)
                    e.Graphics.FillRectangle(cb, rettangoloRect)
                End If

                e.Graphics.DrawString(testo, carattere, Brushes.Black, rettangolo, TextFormat)
            End If
            ' The grid is printed as a header row followed by one row per grid row, all on this
            ' same page; rows that run past the printable area are not carried to another page.
            If TypeOf c Is DataGridView Then
                Dim gridV As DataGridView = DirectCast(c, DataGridView)
                'stampa l'intestazioni
                Dim xH As Integer = 0
                Dim yH As Integer = 0
                Dim oColumn As Short = 0
                Dim oRow As Short = 0
                'stampa le intestazioni colonna
                For oColumn = 0 To gridV.ColumnCount - 1
                    If gridV.Columns(oColumn).Visible Then
                        ControlRectF = New RectangleF(Pagina1CoordX + (CInt(gridV.Location.X) * ControlSize) + xH, pagina1CoordY + (CInt(gridV.Location.Y) * ControlSize) + yH, CInt(gridV.Columns(oColumn).Width) * ControlSize, gridV.ColumnHeadersHeight)
                        ControlRect = New Rectangle(ControlRectF.X, ControlRectF.Y, ControlRectF.Width, ControlRectF.Height)
                        TextFormat.Alignment = StringAlignment.Near
                        ' Only MiddleCenter and MiddleRight change the horizontal alignment; every
                        ' other cell alignment, including the top and bottom variants, prints
                        ' left-aligned.
                        If gridV.Columns(oColumn).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                            TextFormat.Alignment = StringAlignment.Center
                        End If
                        If gridV.Columns(oColumn).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                            TextFormat.Alignment = StringAlignment.Far
                        End If
                        TextFormat.LineAlignment = StringAlignment.Center
                        carattere = gridV.DefaultCellStyle.Font

                        ' The header cell is filled light gray first and then outlined, so the
                        ' border stays visible over the fill.
                        e.Graphics.FillRectangle(Brushes.LightGray, ControlRect)
                        e.Graphics.DrawRectangle(Pens.Black, ControlRect)
                        e.Graphics.DrawString(gridV.Columns(oColumn).HeaderText, carattere, Brushes.Black, ControlRectF, TextFormat)

                        xH = xH + (gridV.Columns(oColumn).Width * ControlSize)
                    End If
                Next
                yH = yH + (gridV.ColumnHeadersHeight())
                ' RowCount includes the new-row placeholder when the grid allows adding rows, and
                ' that row prints as empty cells.
                For oRow = 0 To gridV.RowCount - 1
                    xH = 0
                    For oColumn = 0 To gridV.ColumnCount - 1
                        If gridV.Columns(oColumn).Visible Then
                            ' Every data row uses ColumnHeadersHeight as its height rather than
                            ' its own row height; with a 23-unit header, the row at index 2 starts
                            ' at Location.Y + 69.
                            ControlTextRectF = New RectangleF(Pagina1CoordX + (CInt(gridV.Location.X) * ControlSize) + xH, pagina1CoordY + (CInt(gridV.Location.Y) * ControlSize) + yH, CInt(gridV.Columns(oColumn).Width) * ControlSize, gridV.ColumnHeadersHeight)

                            ControlTextRect = New Rectangle(ControlTextRectF.X, ControlTextRectF.Y, ControlTextRectF.Width, ControlTextRectF.Height)
                            TextFormat.Alignment = StringAlignment.Near
                            If gridV.Columns(oColumn).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                                TextFormat.Alignment = StringAlignment.Center
                            End If
                            If gridV.Columns(oColumn).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                                TextFormat.Alignment = StringAlignment.Far
                            End If
                            TextFormat.LineAlignment = StringAlignment.Center
                            carattere = gridV.DefaultCellStyle.Font
                            e.Graphics.DrawRectangle(Pens.Black, ControlTextRect)
                            e.Graphics.DrawString(NullotoVuoto(gridV.Item(oColumn, oRow).Value), carattere, Brushes.Black, ControlTextRectF, TextFormat)
                            xH = xH + (CInt(gridV.Columns(oColumn).Width) * ControlSize)
                        End If

                    Next
                    yH = yH + (CInt(gridV.ColumnHeadersHeight()))
                Next
            End If

        Next

        ' Requests another page until the counter reaches NCopie; with NCopie 2, the first call
        ' leaves pnPages at 1 and asks for more, and the second call stops at 2 and resets the
        ' counter.
        If pnPages < NCopie Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            pnPages = 0
        End If
    End Sub
    'returns a .NET friendly "Alignment" equal to the one passed.
    Private Function Alignment(ByVal myTextAlign As Short) As Short
        ' Each case groups the top, middle and bottom variants of one column. A value matching no
        ' case returns the Short default 0, which equals StringAlignment.Near.
        Select Case myTextAlign
            Case ContentAlignment.BottomLeft, ContentAlignment.MiddleLeft, ContentAlignment.TopLeft
                Return StringAlignment.Near
            Case ContentAlignment.BottomCenter, ContentAlignment.MiddleCenter, ContentAlignment.TopCenter
                Return StringAlignment.Center
            Case ContentAlignment.BottomRight, ContentAlignment.MiddleRight, ContentAlignment.TopRight
                Return StringAlignment.Far
        End Select
    End Function
    'returns a .NET friendly "LineAlignment" equal to the one passed.
    Private Function lineAlignment(ByVal myTextAlign As Short) As Short
        ' Groups the three horizontal variants of each row, giving Near for top, Center for middle
        ' and Far for bottom. An unmatched value again falls back to 0, which is Near.
        Select Case myTextAlign
            Case ContentAlignment.TopCenter, ContentAlignment.TopLeft, ContentAlignment.TopRight
                Return StringAlignment.Near
            Case ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft, ContentAlignment.MiddleRight
                Return StringAlignment.Center
            Case ContentAlignment.BottomCenter, ContentAlignment.BottomLeft, ContentAlignment.BottomRight
                Return StringAlignment.Far
        End Select
    End Function
    Private Sub totalefattura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totalefattura.Click

    End Sub
    ''' <summary>
    ''' Builds a local RDLC report from the form's current control values, then prints it and saves
    ''' it as a PDF through StampaReportdemo.
    ''' </summary>
    Public Sub StampaReport()
        Dim sv As New Frmreport
        Dim tav As New ADODB.Recordset
        Dim sqlQ As String

        sqlQ = ""


        sv.ReportViewer1.LocalReport.EnableExternalImages = True
        sv.ReportViewer1.LocalReport.ReportPath = My.Application.Info.DirectoryPath & "\reportfatturamolitura.rdlc"
        Dim PSet As New Printing.PrinterSettings
        PSet.PrinterName = Nomestampante
        ' All margins are zeroed and the page is set to A4, given in hundredths of an inch (827 x
        ' 1169 means 8.27 x 11.69 inches); the settings are applied again after the paper size is
        ' set.
        Dim pageSettings As New System.Drawing.Printing.PageSettings(PSet)
        pageSettings.Margins.Top = 0
        pageSettings.Margins.Bottom = 0
        pageSettings.Margins.Left = 0
        pageSettings.Margins.Right = 0
        sv.ReportViewer1.SetPageSettings(pageSettings)
        pageSettings.Margins = New System.Drawing.Printing.Margins(0, 0, 0, 0)
        pageSettings.PaperSize = New System.Drawing.Printing.PaperSize("A4", 827, 1169) 'formato a4
        sv.ReportViewer1.SetPageSettings(pageSettings)
        sv.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)


        Dim ds As DataSet = New DataSet

        'dati della fattura
        Dim ti As DataTable
        ti = New DataTable
        ti.TableName = "tabella0"
        ' Every column is typed as String. "sconto" is never filled, so it stays DBNull in each
        ' row, and "codice" is always an empty string.
        ti.Columns.Add(New DataColumn("codice", Type.GetType("System.String")))
        ti.Columns.Add(New DataColumn("descrizione", Type.GetType("System.String")))
        ti.Columns.Add(New DataColumn("um", Type.GetType("System.String")))
        ti.Columns.Add(New DataColumn("quantita", Type.GetType("System.String")))
        ti.Columns.Add(New DataColumn("prezzo", Type.GetType("System.String")))
        ti.Columns.Add(New DataColumn("prezzot", Type.GetType("System.String")))
        ti.Columns.Add(New DataColumn("sconto", Type.GetType("System.String")))
        ti.Columns.Add(New DataColumn("codiceiva", Type.GetType("System.String")))

        Dim Rpar As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource("DataSet1", New DataTable)
        sv.ReportViewer1.LocalReport.DataSources.Add(Rpar)

        'intestazione
        sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("intestazione", Intestazione1.Text & vbCrLf & Intestazione2.Text))
        'inserisci immagine
        Dim Logom As String = My.Application.Info.DirectoryPath & "/logo.png"
        If System.IO.File.Exists(Logom) = True Then
            Dim Logo As Image = Image.FromFile(Logom)
            ' When a logo file exists, its path goes to the report and the text heading is reset
            ' to empty so that it does not overlap the image.
            sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("percorsoimmaginelogo", "file:///" & Logom))
            sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("intestazione", "")) 'sovrascrivo l'intestazione per lasciare spazio al logo

        End If


        sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("cliente", clientedenominazione.Text))
        sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("partitaiva", Partitaiva.Text))
        sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("idcliente", CodCliente.Text))
        sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("dizione", tipodocumento.Text))
        sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("numerofattura", Fatturanumero.Text))
        sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("datafattura", Fatturadata.Text))
        sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("riferimento", Notetestata.Text))

        'righe della fattura
        For i As Integer = 0 To griglia.RowCount - 1
            Dim Riga As DataRow
            Riga = ti.NewRow
            Riga("codice") = ""
            Riga("descrizione") = griglia("descrizione", i).Value
            Riga("um") = griglia("um", i).Value
            Riga("quantita") = griglia("quantita", i).Value
            Riga("prezzo") = griglia("prezzou", i).Value
            Riga("prezzot") = griglia("prezzot", i).Value
            Riga("codiceiva") = griglia("codiceiva", i).Value
            ti.Rows.Add(Riga)
        Next

        ds.Tables.Add(ti)

        ' The source name "DataSet1" must match the dataset name inside the RDLC. Clearing the
        ' collection first drops the empty placeholder added earlier, so exactly one source with
        ' that name remains.
        Dim rpd As Microsoft.Reporting.WinForms.ReportDataSource = New Microsoft.Reporting.WinForms.ReportDataSource("DataSet1", ti)
        sv.ReportViewer1.LocalReport.DataSources.Clear()
        sv.ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
        sv.ReportViewer1.LocalReport.DataSources.Add(rpd)

        ' Only the first VAT summary row reaches the report as the ...0 parameters; further rows
        ' are ignored, and with an empty grid these parameters are not set.
        If grigliaiva.RowCount > 0 Then
            sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("ci0", grigliaiva("ci", 0).Value.ToString))
            sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("aliquota0", grigliaiva("aliquota", 0).Value.ToString))
            sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("imponibile0", grigliaiva("imponibile", 0).Value.ToString))
            sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("imposta0", grigliaiva("imposta", 0).Value.ToString))
        End If
        ' Totals are passed as the text the form shows, not recomputed from the rows.
        sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("imponibilet", Totaleimponibile.Text))
        sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("impostat", Totaleimposta.Text))
        sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("nettodapagare", totalefattura.Text))


        sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("piede", piepagina.Text))
        sv.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("annotazioni", annotazioni.Text))

        Dim clsr = New StampaReportdemo

        Try
            ' Exports and prints once per copy, so NCopie 3 sends the report to Nomestampante
            ' three times; the PDF is saved once, after all copies.
            For I As Short = 1 To NCopie
                clsr.Export(sv.ReportViewer1.LocalReport)
                clsr.Print(Nomestampante)
                clsr.Dispose()
            Next
            clsr.SavePDF(sv.ReportViewer1, My.Application.Info.DirectoryPath & "\fatturacorrente.pdf")
        Finally
            ' The Finally block disposes the helper even when printing throws; the exception still
            ' reaches the caller.
            If clsr IsNot Nothing Then clsr.Dispose()
        End Try

        sv.Dispose()
    End Sub
End Class
