' Prices a lot of olives as kilograms times unit price plus VAT at the form's rate, then prints
' either an invoice or a self-invoice for it. The producer id, lot number, date and print options
' come from the Frmpartite form held in myform. The print button reads the producer's
' Emissionefattura flag to pick Emissionefattura or emissioneautofattura. Both fill a new
' frmfatturamodulo with a header, a counterparty block, one goods line, one free-text line, one
' VAT summary row and a footer. They then print it through a spreadsheet template if one exists,
' or through the module's own report otherwise.
Imports System.Math

Public Class FrmPartitaAutofatturaOlive
    ''' <summary>
    ''' The lot form that every method here reads and writes, so it must be assigned before the form
    ''' is shown or the print button is clicked.
    ''' </summary>
    Public myform As Frmpartite

    ''' <summary>
    ''' Chooses the document type from the producer record, prints it, closes the recordset and then
    ''' closes this form.
    ''' </summary>
    Private Sub btn_stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_stampa.Click
        Dim rs As New ADODB.Recordset
        ' Val turns non-numeric id text into 0, so the query still runs with idnum=0.
        rs.Open("select * from produttori where idnum=" & Val(myform.Idproduttore.Text), Conn, 3, 3)
        ' True prints a plain invoice with the producer as issuer; false prints a self-invoice
        ' with the company as issuer.
        If rs!Emissionefattura Then
            Emissionefattura()
        Else
            emissioneautofattura()
        End If
        rs.Close()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Refreshes the on-screen taxable, VAT and total boxes; for example 100 kg at 0.85 with rate
    ''' 10 gives taxable 85, VAT 8.5 and total 93.5.
    ''' </summary>
    Public Sub Calcola()
        imponibile.Text = Format(CdblX(olivekg.Text) * CdblX(prezzoolive.Text), SFormato)
        ' VAT is rounded by Arrot to NDec decimals; the rate text is divided directly by implicit
        ' conversion rather than going through CdblX like the other operands.
        siva.Text = Format(Arrot(CdblX(olivekg.Text) * CdblX(prezzoolive.Text) * aliq.Text / 100, NDec, 0), SFormato)

        ' The total is rebuilt from the two formatted boxes, so it adds the values as displayed
        ' after SFormato and Arrot, not the raw product.
        totale.Text = Format(CdblX(RpE(imponibile.Text)) + CdblX(RpE(siva.Text)), SFormato)
    End Sub

    Private Sub FrmPartitaAutofatturaOlive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Self-invoice: the company's parameters fill the header and the producer is the counterparty;
    ''' a new self-invoice number is taken when the lot has none.
    ''' </summary>
    Public Sub emissioneautofattura()
        Dim frmstampa As frmfatturamodulo
        Dim rs As New ADODB.Recordset
        Dim rs2 As New ADODB.Recordset
        Dim rsr As ADODB.Recordset
        Dim testo As String
        Dim testo2 As String
        Dim filtro As String
        Dim aliquota As Single, imposta As Double

        rs.Open("select * from produttori where idnum=" & Val(myform.Idproduttore.Text), Conn, 3, 3)

        ' Numbering runs only when the lot's self-invoice number reads as zero; it starts after
        ' the progressiv counter and keeps incrementing while that number is already used in the
        ' same year as databoll (e.g. counter 41 with 42 and 43 taken gives 44); the counter
        ' itself is not updated here.
        If CdblX(myform.Autofatturanumolive.Text) = 0 Then
            myform.Autofatturanumolive.Text = progressiv!autofatturanumolive
            While True
                myform.Autofatturanumolive.Text = myform.Autofatturanumolive.Text + 1
                ' The number is compared as text and the year comes from databoll, so numbering
                ' restarts per year.
                rs2.Open("select * from partite where year(databoll)=" & Year(myform.databoll.Text) & " and autofatturanumolive='" & myform.Autofatturanumolive.Text & "'", Conn, 3, 3)
                ' An empty recordset (BOF) means no lot of that year uses the number, so it is
                ' kept.
                If rs2.BOF = True Then
                    rs2.Close()
                    Exit While
                Else
                    rs2.Close()
                End If
            End While
        End If

        frmstampa = New frmfatturamodulo

        rsr = New ADODB.Recordset
        testo = ""


        ' Company header: name on its own line, then address, postcode/city/province, VAT and tax
        ' codes and two free header lines.
        frmstampa.Intestazione1.Text = Parametri!Ragione
        testo = ""
        testo = testo & Parametri!indirizzo & vbCrLf
        testo = testo & Parametri!Cap & " " & Parametri!città & " (" & Parametri!Provincia & ")" & vbCrLf
        testo = testo & "P.I. " & Parametri!PartitaIva & " C.F. " & Parametri!codicefiscale & vbCrLf
        testo = testo & Parametri!Rigatestata1 & vbCrLf
        testo = testo & Parametri!rigatestata2
        frmstampa.Intestazione2.Text = testo

        testo = ""
        ' Producer as counterparty: surname and name, address, then postcode, city and province.
        testo = testo & Trim(rs!COGNOME) & " " & Trim(rs!NOME) & vbCrLf
        testo = testo & Trim(rs!indirizzo) & vbCrLf
        testo = testo & rs!Cap + " " + Trim(rs!città) + " " + rs!provincia & vbCrLf
        frmstampa.clientedenominazione.Text = testo

        testo = rs!PartitaIva & " " & rs!CODICEFISCALE
        frmstampa.Partitaiva.Text = testo
        testo = myform.Idproduttore.Text
        frmstampa.CodCliente.Text = testo
        frmstampa.tipodocumento.Text = "Autofattura"

        frmstampa.Fatturanumero.Text = myform.Autofatturanumolive.Text
        frmstampa.Fatturadata.Text = myform.databoll.Text
        testo = ""
        ' Header notes always cite the lot number and date; organic text is added only when
        ' flagbiologico is checked and the text is non-empty, and origin code 12 appends
        ' Parametri!Descrizionedop.
        testo = testo & "Riferimento molitura n. " & myform.progressivo.Text & " del " & myform.databoll.Text & vbCrLf
        If myform.flagbiologico.Checked = True AndAlso Parametri!Descrizionerestituzioneoliobiologico <> "" Then
            testo = testo & Parametri!Descrizionerestituzioneoliobiologico & vbCrLf
        End If
        If myform.flagbiologico.Checked = True AndAlso myform.Descrizioneaggiuntivafattura.Text <> "" Then
            testo = testo & myform.Descrizioneaggiuntivafattura.Text & vbCrLf
        End If
        If CdblX(myform.Origineolive.Text) = 12 Then
            testo = testo & Parametri!Descrizionedop & vbCrLf
        End If
        If Parametri!DescrizioneFatt1 <> "" Then
            testo = testo & Parametri!DescrizioneFatt1 & vbCrLf
        End If
        frmstampa.Notetestata.Text = testo


        ' Single goods line; the quantity is copied as typed and the unit price is shown with four
        ' decimals, so 0.85 prints as 0.8500.
        frmstampa.griglia.Rows.Add()
        frmstampa.griglia.Item("codice", frmstampa.griglia.RowCount - 1).Value = ""
        frmstampa.griglia.Item("descrizione", frmstampa.griglia.RowCount - 1).Value = "Olive di origine italiana"
        frmstampa.griglia.Item("um", frmstampa.griglia.RowCount - 1).Value = "KG"
        frmstampa.griglia.Item("quantita", frmstampa.griglia.RowCount - 1).Value = olivekg.Text
        Dim prezzolive As Double = CdblX(prezzoolive.Text)
        frmstampa.griglia.Item("prezzou", frmstampa.griglia.RowCount - 1).Value = Format(prezzolive, "#,##0.###0")
        ' The line amount is the unrounded kg times price product; it is reused for the VAT row
        ' and all totals so they agree with the line.
        Dim prezzoolivedouem As Decimal = CdblX(olivekg.Text) * prezzolive
        frmstampa.griglia.Item("prezzot", frmstampa.griglia.RowCount - 1).Value = Format(prezzoolivedouem, SFormato)

        frmstampa.griglia.Item("codiceiva", frmstampa.griglia.RowCount - 1).Value = aliq.Text

        'riga di testo aggiuntiva
        frmstampa.griglia.Rows.Add()
        frmstampa.griglia.Item("codice", frmstampa.griglia.RowCount - 1).Value = ""
        frmstampa.griglia.Item("descrizione", frmstampa.griglia.RowCount - 1).Value = myform.descrizione2riga.Text
        frmstampa.griglia.Item("um", frmstampa.griglia.RowCount - 1).Value = ""
        frmstampa.griglia.Item("quantita", frmstampa.griglia.RowCount - 1).Value = ""
        frmstampa.griglia.Item("prezzou", frmstampa.griglia.RowCount - 1).Value = ""
        frmstampa.griglia.Item("prezzot", frmstampa.griglia.RowCount - 1).Value = ""
        frmstampa.griglia.Item("codiceiva", frmstampa.griglia.RowCount - 1).Value = ""

        ' VAT is recomputed here from the text boxes rather than taken from Calcola; for example
        ' 1234 kg at 0.55 is 678.7, and at rate 10 that gives 67.87 before Arrot.
        imposta = Arrot(prezzoolivedouem * CdblX(aliq.Text) / 100, NDec, 0)

        frmstampa.grigliaiva.Rows.Add()
        ' The rate text fills both the code and rate columns; there is one VAT row because there
        ' is one priced line.
        frmstampa.grigliaiva.Item("ci", frmstampa.grigliaiva.RowCount - 1).Value = aliq.Text.ToString
        frmstampa.grigliaiva.Item("aliquota", frmstampa.grigliaiva.RowCount - 1).Value = aliq.Text.ToString
        frmstampa.grigliaiva.Item("imponibile", frmstampa.grigliaiva.RowCount - 1).Value = Format(prezzoolivedouem, SFormato)
        frmstampa.grigliaiva.Item("imposta", frmstampa.grigliaiva.RowCount - 1).Value = Format(imposta, SFormato)

        frmstampa.Totaleimponibile.Text = Format(prezzoolivedouem, SFormato)
        frmstampa.Totaleimposta.Text = Format(imposta, SFormato)

        ' CDbl lets the Decimal amount be added to the Double tax.
        frmstampa.totalefattura.Text = Format(CDbl(prezzoolivedouem) + imposta, SFormato)


        testo = ""
        ' The land-origin declaration appears only when the producer's contrada is neither null
        ' nor empty.
        If NullotoVuoto(rs!contrada) <> "" Then
            testo = testo & "Dichiaro che le olive indicate provengono dai terreni siti in C.da " & rs!contrada & vbCrLf
        End If
        testo = testo & vbCrLf
        testo = testo & "D.L.196/2003:TUTELA DELLA PRIVACY" & vbCrLf
        testo = testo & "Vi informiamo che i vostri dati anagrafici sono inseriti in una banca dati e vengono utilizzati per fini amministrativi e per adempimento di obblighi di legge." & vbCrLf
        testo = testo & Parametri!dichiarazionefascicoloaziendale
        frmstampa.piepagina.Text = testo
        ' Both document types take their annotation from Parametri!annotazioneautofatturasansa.
        frmstampa.annotazioni.Text = Parametri!annotazioneautofatturasansa.ToString
        ' With NonInviare checked nothing is printed, though a newly generated self-invoice number
        ' has already been written to myform.
        If myform.NonInviare.Checked = False Then
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.xlsx") = True Then
                ' The template and PDF paths are fixed under the application folder, so each print
                ' writes the same PDF file, which is opened with its associated program when
                ' chk_pdf is checked and the file exists.
                Stampaxlsx(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.xlsx", frmstampa, Nothing, myform.cmbstampanti.Text, myform.chk_pdf.Checked, My.Application.Info.DirectoryPath & "\filecampione\modellofattura.pdf", False, CdblX(myform.ncopie.Text), False)
                If myform.chk_pdf.Checked = True And System.IO.File.Exists(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.pdf") = True Then
                    Process.Start(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.pdf")
                End If
            Else
                ' Without the template, the module's own report prints using the copy count and
                ' printer chosen on myform.
                frmstampa.NCopie = CdblX(myform.ncopie.Text)
                frmstampa.Nomestampante = myform.cmbstampanti.Text
                frmstampa.StampaReport()
            End If


        End If
        ' Disposed after printing or skipping, then the producer recordset is closed.
        frmstampa.Dispose()
        rs.Close()

    End Sub
    ''' <summary>
    ''' Plain invoice with the roles swapped: the producer fills the header, the company is the
    ''' counterparty, and the number is fatturanumolive as entered, with no numbering search.
    ''' </summary>
    Public Sub Emissionefattura()
        Dim frmstampa As frmfatturamodulo
        Dim rs As New ADODB.Recordset
        Dim rs2 As New ADODB.Recordset
        Dim rsr As ADODB.Recordset
        Dim testo As String
        Dim testo2 As String
        Dim filtro As String
        Dim aliquota As Single, imposta As Double

        rs.Open("select * from produttori where idnum=" & Val(myform.Idproduttore.Text), Conn, 3, 3)
        rsr = New ADODB.Recordset
        testo = ""
        frmstampa = New frmfatturamodulo
        testo = ""
        testo = testo & RTrim(rs!Cognome) & " " & RTrim(rs!Nome) & vbCrLf
        testo = testo & RTrim(rs!indirizzo) & vbCrLf
        testo = testo & rs!Cap & " " & RTrim(rs!città) & " (" & rs!Provincia & ")" & vbCrLf
        ' The producer's VAT and tax-code lines are added only when non-empty after null handling
        ' and trimming.
        If RTrim(NullotoVuoto(rs!PartitaIva)) <> "" Then
            testo = testo & "P.I. " & RTrim(NullotoVuoto(rs!PartitaIva)) & vbCrLf
        End If
        If RTrim(NullotoVuoto(rs!codicefiscale)) <> "" Then
            testo = testo & "C.F. " & RTrim(NullotoVuoto(rs!codicefiscale))
        End If
        frmstampa.Intestazione2.Text = testo
        testo = ""
        testo = testo & Parametri!Ragione & vbCrLf
        testo = testo & Parametri!indirizzo & vbCrLf
        testo = testo & Parametri!Cap & " " & Parametri!città & " (" & Parametri!Provincia & ")" & vbCrLf
        frmstampa.clientedenominazione.Text = testo
        testo = Parametri!PartitaIva & " C.F. " & Parametri!codicefiscale
        frmstampa.Partitaiva.Text = testo
        frmstampa.tipodocumento.Text = "Fattura"
        frmstampa.Fatturanumero.Text = myform.fatturanumolive.Text
        frmstampa.Fatturadata.Text = myform.databoll.Text
        testo = ""
        testo = testo & "Riferimento molitura n. " & myform.progressivo.Text & " del " & myform.databoll.Text & vbCrLf

        If myform.flagbiologico.Checked = True AndAlso Parametri!Descrizionerestituzioneoliobiologico <> "" Then
            testo = testo & Parametri!Descrizionerestituzioneoliobiologico & vbCrLf
        End If
        If myform.flagbiologico.Checked = True AndAlso myform.Descrizioneaggiuntivafattura.Text <> "" Then
            testo = testo & myform.Descrizioneaggiuntivafattura.Text & vbCrLf
        End If
        If CdblX(myform.Origineolive.Text) = 12 Then
            testo = testo & Parametri!Descrizionedop & vbCrLf
        End If

        If Parametri!DescrizioneFatt1 <> "" Then
            testo = testo & Parametri!DescrizioneFatt1 & vbCrLf
        End If
        frmstampa.Notetestata.Text = testo
        ' From here on the goods line, VAT row, totals, footer and printing match the self-invoice
        ' path.
        frmstampa.griglia.Rows.Add()
        frmstampa.griglia.Item("codice", frmstampa.griglia.RowCount - 1).Value = ""
        frmstampa.griglia.Item("descrizione", frmstampa.griglia.RowCount - 1).Value = "Olive di origine italiana"
        frmstampa.griglia.Item("um", frmstampa.griglia.RowCount - 1).Value = "KG"
        frmstampa.griglia.Item("quantita", frmstampa.griglia.RowCount - 1).Value = olivekg.Text
        Dim prezzolive As Double = CdblX(prezzoolive.Text)
        frmstampa.griglia.Item("prezzou", frmstampa.griglia.RowCount - 1).Value = Format(prezzolive, "#,##0.###0")
        Dim prezzoolivedouem As Decimal = CdblX(olivekg.Text) * prezzolive
        frmstampa.griglia.Item("prezzot", frmstampa.griglia.RowCount - 1).Value = Format(prezzoolivedouem, SFormato)

        frmstampa.griglia.Item("codiceiva", frmstampa.griglia.RowCount - 1).Value = aliq.Text

        'riga di testo aggiuntiva
        frmstampa.griglia.Rows.Add()
        frmstampa.griglia.Item("codice", frmstampa.griglia.RowCount - 1).Value = ""
        frmstampa.griglia.Item("descrizione", frmstampa.griglia.RowCount - 1).Value = myform.descrizione2riga.Text
        frmstampa.griglia.Item("um", frmstampa.griglia.RowCount - 1).Value = ""
        frmstampa.griglia.Item("quantita", frmstampa.griglia.RowCount - 1).Value = ""
        frmstampa.griglia.Item("prezzou", frmstampa.griglia.RowCount - 1).Value = ""
        frmstampa.griglia.Item("prezzot", frmstampa.griglia.RowCount - 1).Value = ""
        frmstampa.griglia.Item("codiceiva", frmstampa.griglia.RowCount - 1).Value = ""

        imposta = Arrot(prezzoolivedouem * CdblX(aliq.Text) / 100, NDec, 0)

        frmstampa.grigliaiva.Rows.Add()
        frmstampa.grigliaiva.Item("ci", frmstampa.grigliaiva.RowCount - 1).Value = aliq.Text.ToString
        frmstampa.grigliaiva.Item("aliquota", frmstampa.grigliaiva.RowCount - 1).Value = aliq.Text.ToString
        frmstampa.grigliaiva.Item("imponibile", frmstampa.grigliaiva.RowCount - 1).Value = Format(prezzoolivedouem, SFormato)
        frmstampa.grigliaiva.Item("imposta", frmstampa.grigliaiva.RowCount - 1).Value = Format(imposta, SFormato)

        frmstampa.Totaleimponibile.Text = Format(prezzoolivedouem, SFormato)
        frmstampa.Totaleimposta.Text = Format(imposta, SFormato)

        frmstampa.totalefattura.Text = Format(CDbl(prezzoolivedouem) + imposta, SFormato)
        testo = ""
        If NullotoVuoto(rs!contrada) <> "" Then
            testo = testo & "Dichiaro che le olive indicate provengono dai terreni siti in C.da " & rs!contrada & vbCrLf
        End If
        testo = testo & vbCrLf
        testo = testo & "D.L.196/2003:TUTELA DELLA PRIVACY" & vbCrLf
        testo = testo & "Vi informiamo che i vostri dati anagrafici sono inseriti in una banca dati e vengono utilizzati per fini amministrativi e per adempimento di obblighi di legge." & vbCrLf
        testo = testo & Parametri!dichiarazionefascicoloaziendale
        frmstampa.piepagina.Text = testo
        frmstampa.annotazioni.Text = Parametri!annotazioneautofatturasansa.ToString
        If myform.NonInviare.Checked = False Then
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.xlsx") = True Then
                Stampaxlsx(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.xlsx", frmstampa, Nothing, myform.cmbstampanti.Text, myform.chk_pdf.Checked, My.Application.Info.DirectoryPath & "\filecampione\modellofattura.pdf", False, CdblX(myform.ncopie.Text), False)
                If myform.chk_pdf.Checked = True And System.IO.File.Exists(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.pdf") = True Then
                    Process.Start(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.pdf")
                End If
            Else
                frmstampa.NCopie = CdblX(myform.ncopie.Text)
                frmstampa.Nomestampante = myform.cmbstampanti.Text
                frmstampa.StampaReport()
            End If
        End If
        frmstampa.Dispose()
        rs.Close()

    End Sub

    ''' <summary>
    ''' Only a price change triggers the recalculation; edits to kilograms or rate do not call
    ''' Calcola here.
    ''' </summary>
    Private Sub prezzoolive_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prezzoolive.TextChanged
        Calcola()
    End Sub
End Class
