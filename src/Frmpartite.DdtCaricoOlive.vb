' Builds and prints a delivery note (DDT) for an olive load, and adds a few small grid and lookup
' handlers to the form. Button8_Click fills report parameters from the selected producer's row,
' from the shared Parametri recordset and from form fields, then binds a two-row table and prints
' the requested copies. Button12_Click copies the latest delivery date from partite.
' ToolStripButton4_Click lists the producer's oil register movements with totals and stock in a
' separate list form. Grid column widths are saved through ScriviLarghezzaColonne and read back
' through LeggilarghezzaColonne, both using the shared Conn for data access.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports ADODB
Imports System.Math
Imports System.Data.OleDb

Partial Public Class Frmpartite
    Inherits System.Windows.Forms.Form

#Region "varie"

    ''' <summary>
    ''' Expects Idproduttore to identify an existing producer, because fields are read straight from
    ''' the recordset's current row. Output goes to the printer and never to a visible preview.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        Dim rs As New ADODB.Recordset

        Dim Rsfatture As New ADODB.Recordset

        ' Val turns the text into a number, so non-numeric text gives 0 and "12abc" gives 12.
        ' Cursor type 3 is static and lock type 3 is optimistic.
        rs.Open("select * from produttori where idnum=" & Val(Idproduttore.Text), Conn, 3, 3)
        Dim Frmstampareport As New Frmreport
        Dim Rsdettaglio As New ADODB.Recordset
        Dim testorif As String = ""

        Frmstampareport.ReportViewer1.LocalReport.EnableExternalImages = True
        ' The layout is loaded from the application folder, and every parameter name passed to
        ' SetParameters below must exist in this file.
        Frmstampareport.ReportViewer1.LocalReport.ReportPath() = My.Application.Info.DirectoryPath & "\reportfatturamolitura.rdlc"

        'lunghezza carta
        Dim printerSettings As New Printing.PrinterSettings()
        ' Margins are zeroed and the paper is set to A4 before the display mode changes. PaperSize
        ' takes hundredths of an inch, so 827 x 1169 means 8.27 x 11.69 inches.
        Dim pageSettings As New Printing.PageSettings(printerSettings)
        pageSettings.Margins.Top = 0
        pageSettings.Margins.Bottom = 0
        pageSettings.Margins.Left = 0
        pageSettings.Margins.Right = 0
        Frmstampareport.ReportViewer1.SetPageSettings(pageSettings)
        pageSettings.Margins = New Printing.Margins(0, 0, 0, 0)
        pageSettings.PaperSize = New Printing.PaperSize("A4", 827, 1169)
        Frmstampareport.ReportViewer1.SetPageSettings(pageSettings)
        Frmstampareport.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)

        Dim dstabella As DataSet = New DataSet()
        Dim dttabella As System.Data.DataTable = New System.Data.DataTable()

        Dim drttabella As DataRow

        dttabella.TableName = "tabella0"

        ' Every column is a string, so quantities appear exactly as typed and prices can stay
        ' blank.
        dttabella.Columns.Add(New DataColumn("codice", System.Type.GetType("System.String")))
        dttabella.Columns.Add(New DataColumn("descrizione", System.Type.GetType("System.String")))
        dttabella.Columns.Add(New DataColumn("um", System.Type.GetType("System.String")))
        dttabella.Columns.Add(New DataColumn("quantita", System.Type.GetType("System.String")))
        dttabella.Columns.Add(New DataColumn("prezzo", System.Type.GetType("System.String")))
        dttabella.Columns.Add(New DataColumn("prezzot", System.Type.GetType("System.String")))
        dttabella.Columns.Add(New DataColumn("sconto", System.Type.GetType("System.String")))
        dttabella.Columns.Add(New DataColumn("codiceiva", System.Type.GetType("System.String")))

        'precarico report

        Frmstampareport.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("DataSet1", New System.Data.DataTable))

        Dim testo As String

        testo = ""
        Dim totimposta As Decimal
        Dim totimponibile As Decimal

        'intestazione
        testo = testo & RTrim(rs.Fields("Cognome").Value) & " " & RTrim(rs.Fields("Nome").Value) & vbCrLf
        ' Cap and Provincia are added untrimmed. The address block ends with a line break so the
        ' optional tax lines follow on new lines.
        testo += RTrim(rs.Fields("indirizzo").Value) & vbCrLf & rs.Fields("Cap").Value & " " & RTrim(rs.Fields("città").Value) & " (" & rs.Fields("Provincia").Value & ")" & vbCrLf
        ' The P.I. and C.F. lines appear only when the trimmed value is non-blank. C.F. is last
        ' and has no trailing line break.
        If RTrim(NullotoVuoto(rs.Fields("PartitaIva").Value)) <> "" Then
            testo += "P.I. " & RTrim(NullotoVuoto(rs.Fields("PartitaIva").Value)) & vbCrLf
        End If
        If RTrim(NullotoVuoto(rs.Fields("codicefiscale").Value)) <> "" Then
            testo += "C.F. " & RTrim(NullotoVuoto(rs.Fields("codicefiscale").Value))
        End If

        Frmstampareport.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("intestazione", testo))

        'clientei

        testo = ""
        ' The issuing company's header comes from Parametri, not from the producer.
        testo += Parametri.Fields("Ragione").Value & vbCrLf
        testo += Parametri.Fields("indirizzo").Value & vbCrLf
        testo += Parametri.Fields("Cap").Value & " " & Parametri.Fields("città").Value & " (" & Parametri.Fields("Provincia").Value & ")" & vbCrLf
        Frmstampareport.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("cliente", testo))

        testo = Parametri.Fields("PartitaIva").Value & " " & Parametri.Fields("codicefiscale").Value
        Frmstampareport.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("partitaiva", testo))
        Frmstampareport.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("dizione", "DDT"))
        Frmstampareport.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("numerofattura", numbolle.Text))
        Frmstampareport.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("datafattura", fatturadataolive.Text))


        testo = ""
        ' The riferimento text is built in a fixed order: organic parameter text, extra form text
        ' (organic loads only), DOP text, then DescrizioneFatt1. Each piece ends with a line
        ' break.
        If flagbiologico.Checked AndAlso Parametri.Fields("Descrizionerestituzioneoliobiologico").Value <> "" Then
            testo = testo & Parametri.Fields("Descrizionerestituzioneoliobiologico").Value & vbCrLf
        End If

        If flagbiologico.Checked Then
            If Descrizioneaggiuntivafattura.Text <> "" Then
                testo = testo & Descrizioneaggiuntivafattura.Text & vbCrLf
            End If
        End If
        ' The DOP description is added only when Origineolive converts to 12.
        If CdblX(Origineolive.Text) = 12 Then
            testo = testo & Parametri.Fields("Descrizionedop").Value & vbCrLf
        End If

        If Parametri.Fields("DescrizioneFatt1").Value <> "" Then
            testo = testo & Parametri.Fields("DescrizioneFatt1").Value & vbCrLf
        End If
        Frmstampareport.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("riferimento", testo))

        drttabella = dttabella.NewRow

        drttabella("codice") = ""
        ' When the box is unchecked, IIf adds an empty string and the description keeps its
        ' trailing space.
        drttabella("descrizione") = "Olive di origine italiana " & IIf(flagbiologico.Checked, "biologiche", "")
        drttabella("um") = "KG"
        ' The weight is copied as text from olivekg. Price, total and VAT code cells stay empty,
        ' so the note shows no amounts.
        drttabella("quantita") = olivekg.Text
        totimposta = 0
        drttabella("prezzo") = ""

        totimponibile = 0
        drttabella("prezzot") = ""
        drttabella("codiceiva") = ""
        dttabella.Rows.Add(drttabella)


        ' The second row carries only the free text from descrizione2riga, with every other cell
        ' blank.
        drttabella = dttabella.NewRow

        drttabella("codice") = ""
        drttabella("descrizione") = descrizione2riga.Text
        drttabella("um") = ""
        drttabella("quantita") = ""

        drttabella("prezzo") = ""
        drttabella("prezzot") = ""
        drttabella("codiceiva") = ""
        dttabella.Rows.Add(drttabella)

        dstabella.Tables.Add(dttabella)

        Dim rptDataSource As New Microsoft.Reporting.WinForms.ReportDataSource("DataSet1", dttabella)
        ' Clearing the sources removes the empty placeholder added earlier, so only one "DataSet1"
        ' source stays bound.
        Frmstampareport.ReportViewer1.LocalReport.DataSources.Clear()


        Frmstampareport.ReportViewer1.ProcessingMode = Microsoft.Reporting.WinForms.ProcessingMode.Local
        Frmstampareport.ReportViewer1.LocalReport.DataSources.Add(rptDataSource)


        Dim Descrizione As String = ""
        ' The origin declaration appears only when the producer has a contrada.
        If NullotoVuoto(rs.Fields("contrada").Value) <> "" Then
            Descrizione = Descrizione & "Dichiaro che le olive indicate provengono dai terreni siti in C.da " & rs.Fields("contrada").Value & vbCrLf
        End If
        ' The recordset is closed here because contrada is the last producer field read.
        rs.Close()
        Descrizione = Descrizione & vbCrLf
        Descrizione = Descrizione & "D.L.196/2003:TUTELA DELLA PRIVACY" & vbCrLf
        Descrizione = Descrizione & "Vi informiamo che i vostri dati anagrafici sono inseriti in una banca dati e vengono utilizzati per fini amministrativi e per adempimento di obblighi di legge." & vbCrLf
        Descrizione = Descrizione & Parametri.Fields("dichiarazionefascicoloaziendale").Value

        Frmstampareport.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("piede", Descrizione))

        ' ToString turns the stored value into the string that ReportParameter needs.
        Frmstampareport.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("annotazioni", Parametri.Fields("annotazioneautofatturasansa").Value.ToString))

        'stampa
        Using AStampareport As New StampaReportdemo
            ' Each copy exports the LocalReport again and sends it to the printer named in
            ' cmbstampanti. For example, ncopie 2 gives two export-and-print passes.
            For i As Int16 = 1 To CdblX(ncopie.Text)
                AStampareport.Export(Frmstampareport.ReportViewer1.LocalReport)
                AStampareport.Print(cmbstampanti.Text)
                AStampareport.Dispose()
            Next

        End Using
        ' The report form was only a holder for the viewer and is disposed without ever being
        ' shown.
        Frmstampareport.Dispose()

    End Sub

#End Region
    ''' <summary>
    ''' Every column resize saves the widths at once, passing the grid as sender.
    ''' </summary>
    Private Sub grigliasilos_ColumnWidthChanged1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles grigliasilos.ColumnWidthChanged
        ScriviLarghezzaColonne(sender)

    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.DoubleClick

    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim rsult As New ADODB.Recordset
        ' Only the row with the latest databoll is fetched.
        rsult.Open("Select top 1 * from partite order by  databoll desc ", Conn, 3, 3)
        ' BOF is False only when partite has at least one row. With an empty table the date field
        ' is left unchanged.
        If rsult.BOF = False Then


            databoll.Text = rsult.Fields("databoll").Value


            ' Focus moves to the weight field for the next entry.
            olivekg.Focus()

        End If
        rsult.Close()


    End Sub

    ''' <summary>
    ''' Shows the current producer's oil register movements in a modal list, followed by totals and
    ''' stock.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Dim rsult As New ADODB.Recordset
        Dim riga As Integer
        Dim apprefresh As New FrmElenco
        Dim testosql As String
        Dim totcarico, totscarico As Single
        With apprefresh.griglia
            ' Setting ColumnCount to 0 clears any columns left on the grid before the six used
            ' here are added.
            .RowCount = 0
            .ColumnCount = 0
            .Columns.Add("soggetto", "Soggetto")
            .Columns.Add("codice", "Codice operazione")
            .Columns.Add("data", "Data")
            .Columns.Add("Silos", "Silos")
            .Columns.Add("carico", "Olio Carico")
            .Columns.Add("scarico", "Olio Scarico")


            .Columns.Item("carico").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns.Item("scarico").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Saved widths are applied only after the columns exist, so each width has a column to
            ' match.
            LeggilarghezzaColonne(apprefresh.griglia)

            testosql = "Select registroolio.codiceoperazione,recipientedistoccaggio,cognome,nome,oliocarico,olioscarico,operazionedata from (registroolio "
            testosql += " left JOIN RegistroOliCodici on registroolio.idcodiceoperazione=RegistroOliCodici.id)"
            testosql += " left JOIN produttori on registroolio.idproduttore=produttori.idnum"
            ' "where true" lets every later condition start with "and".
            testosql += " where true"
            ' Only movements with a storage container and an operation code starting with T are
            ' kept, for the producer in Idproduttore.
            testosql += " and recipientedistoccaggio<>''"
            testosql += " and codiceoperazione like 'T%'"
            testosql += " and produttori.idnum=" & CdblX(Idproduttore.Text)
            testosql += " ORDER BY cognome,nome,operazionedata,registroolio.id"


            rsult.Open(testosql, Conn, 3, 3)
            totcarico = 0
            totscarico = 0

            ' riga starts at -1 so the first Rows.Add in the loop lands at index 0 and riga tracks
            ' the last added row.
            riga = -1
            Do While rsult.EOF = False
                riga = riga + 1
                .Rows.Add()
                .Item("soggetto", riga).Value = rsult.Fields("cognome").Value & " " & rsult.Fields("nome").Value
                .Item("data", riga).Value = Format(rsult.Fields("operazionedata").Value, "d")
                .Item("codice", riga).Value = rsult.Fields("codiceoperazione").Value
                .Item("Silos", riga).Value = rsult.Fields("recipientedistoccaggio").Value
                .Item("carico", riga).Value = rsult.Fields("oliocarico").Value
                ' The unload value is converted to Single for display, while the load value is
                ' stored as read.
                .Item("scarico", riga).Value = CSng(rsult.Fields("olioscarico").Value)
                ' The totals build up as Single across all rows shown.
                totcarico += rsult.Fields("oliocarico").Value
                totscarico += rsult.Fields("olioscarico").Value
                rsult.MoveNext()
            Loop
            rsult.Close()
            ' One blank separator row is added, then a totals row, then a Giacenza row holding
            ' load minus unload. For example, one load of 100 and unloads of 30 and 20 give totals
            ' 100 and 50 and a Giacenza of 50.
            riga = riga + 1
            .Rows.Add()
            riga = riga + 1
            .Rows.Add()
            .Item("carico", riga).Value = totcarico
            .Item("scarico", riga).Value = totscarico
            riga = riga + 1
            .Rows.Add()
            .Item("soggetto", riga).Value = "Giacenza"
            .Item("carico", riga).Value = totcarico - totscarico

            ' The list is modal, and the form is disposed only after the user closes it.
            apprefresh.ShowDialog()
            apprefresh.Dispose()
        End With
    End Sub

End Class
