' Produces two kinds of olive-oil paperwork for the current batch on this form. The first is a
' non-VAT receipt drawn directly on a print page. The second is an invoice filled into a separate
' invoice form for the quantity in Olioacquistatoctrasferimento. The receipt handler reads the
' producer through Conn and the company data from the shared Parametri recordset, then draws
' ncopie copies of the same layout, moving the vertical position between copies. The invoice
' method opens its own connection to the archive whose path is stored in Parametri, takes the
' company data from that archive's configuration table and the VAT rate from progressiv, and shows
' one modal form per copy.
Imports System.Data.SqlClient
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports ADODB

Partial Public Class Frmpartite
    Inherits System.Windows.Forms.Form


#Region "Stampa Ricevuta olio"


    Private Sub PrintDocumentolio_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintRicevutaOlio.PrintPage
        PaginaInPunti(sender, e)
        ' All copies are drawn during this single page event, one below the other, and MySize
        ' serves as the running vertical position that the rules below read back as their y
        ' coordinate.
        Dim rsp, rspar, rsang As ADODB.Recordset
        rsp = New ADODB.Recordset
        ' Val turns a non-numeric producer id into 0. The fields are read below with no EOF check,
        ' so a matching produttori row must exist. Cursor type and lock type 3 are the ADO static
        ' cursor and optimistic lock.
        rsp.Open("select * from produttori where idnum=" & Val(Idproduttore.Text), Conn, 3, 3)
        Dim MyFont As Font
        Dim MyMargin = 20
        Dim MyColumn = 400
        Dim MySize = 10
        Dim iorizm As Integer, y, i As Double
        Dim stringax, stringa1 As String
        ' The copy count comes from the ncopie box; a value below 1 skips the loop, and the
        ' recordset is still opened and closed.
        For i = 1 To CdblX(ncopie.Text)
            AllineaPrnCR(e, "Documento non IVA - Ricevuta per cessione esclusa", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            AllineaPrnCR(e, "ai sensi dell'Art. 2 del D.P.R. 633/72", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            AllineaPrnCR(e, "Valido ai fini delle Imposte Dirette", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            AllineaPrnCR(e, " ", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            AllineaPrnCR(e, " ", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            AllineaPrnCR(e, "Ricevuta n. ______  del " & datalavo.Text, New Font("arial", 14, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            ' Records the height just under the title as the top of the two-column box; the
            ' vertical divider further down starts from this saved value.
            iorizm = MySize
            ' The end x of 15000 lies past any page width, so the rule simply runs to the right
            ' edge of the printable area.
            e.Graphics.DrawLine(Pens.Black, New Point(MyMargin, iorizm), New Point(15000, iorizm))
            ' Rows from here on come in pairs: producer text at x = MyMargin (20) and the
            ' company's own data from Parametri at x = MyMargin + MyColumn (420).
            AllineaPrn(e, "Produttore:", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            AllineaPrnCR(e, "Rilasciata a favore di:", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin + MyColumn, MySize) 'stampa contenuto x
            AllineaPrn(e, Trim(rsp.Fields("Cognome").Value) & " " & Trim(rsp.Fields("Nome").Value), New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x            
            AllineaPrnCR(e, Trim(Parametri.Fields("Ragione").Value), New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin + MyColumn, MySize) 'stampa contenuto x
            AllineaPrn(e, RTrim(rsp.Fields("indirizzo").Value), New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            AllineaPrnCR(e, Trim(Parametri.Fields("indirizzo").Value), New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin + MyColumn, MySize) 'stampa contenuto x
            AllineaPrn(e, rsp.Fields("Cap").Value & " " & RTrim(rsp.Fields("città").Value) & " (" & rsp.Fields("Provincia").Value & ")", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x                      
            AllineaPrnCR(e, Parametri.Fields("Cap").Value & " " & Trim(Parametri.Fields("città").Value) & " (" & Parametri.Fields("Provincia").Value & ")", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin + MyColumn, MySize) 'stampa contenuto x
            AllineaPrn(e, "C.F. " & rsp.Fields("codicefiscale").Value, New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            AllineaPrnCR(e, "P.I. " & Parametri.Fields("PartitaIva").Value, New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin + MyColumn, MySize) 'stampa contenuto x
            Dim prezzol As Decimal = CdblX(prezzoolio.Text)
            ' The total is the deposited kilograms times the unit price. For example, 100 kg at
            ' 8.50 gives 850.00, printed with SFormato; neither value is rounded before
            ' multiplying.
            Dim totaleolio As Decimal = CdblX(Oliodepositatototale.Text) * prezzol
            AllineaPrn(e, "Si dichiara di non essere soggetto a IVA", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            AllineaPrnCR(e, "per la somma di  " & VB.Format(totaleolio, SFormato), New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin + MyColumn, MySize) 'stampa contenuto x
            AllineaPrnCR(e, "e di non dover emettere fattura ai sensi", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            AllineaPrn(e, "dell'Art. 2 del D.P.R. n. 633/72", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            AllineaPrnCR(e, "a fronte di:", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin + MyColumn, MySize) 'stampa contenuto x
            AllineaPrnCR(e, "KG. " & Oliodepositatototale.Text & " olio extra-vergine di oliva italiano a €.   " & VB.Format(prezzol, "#,##0.###0"), New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin + MyColumn, MySize) 'stampa contenuto x
            ' The temperature line is printed only for cold-extracted oil, and the temperature
            ' text appears exactly as typed.
            If estrattoafreddo.Checked Then
                AllineaPrnCR(e, "Estratto a freddo (Temperatura " & temperatura.Text & ")", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin + MyColumn, MySize) 'stampa contenuto x            
            End If

            AllineaPrnCR(e, " ", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x 
            AllineaPrn(e, "Firma ______________________________________", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            AllineaPrnCR(e, "Modalitò di pagamento: [  ] Contanti   [  ] Rimessa diretta _________________", New Font("arial", 10, FontStyle.Regular), Brushes.Black, MyMargin + MyColumn, MySize) 'stampa contenuto x
            Dim iorizma = MySize
            e.Graphics.DrawLine(Pens.Black, New Point(MyMargin, iorizma), New Point(750, iorizma))
            e.Graphics.DrawLine(Pens.Black, New Point(MyColumn - 10, iorizm), New Point(MyColumn - 10, iorizma))
            stringax = ""
            stringax = stringax & "D.L.196/2003:TUTELA DELLA PRIVACY e successive modificazioni" & vbNewLine
            stringax = stringax & "Vi informiamo che i vostri dati anagrafici sono inseriti in una banca dati e vengono utilizzati per fini amministrativi e per adempimento " & vbNewLine & "di obblighi di legge."
            AllineaPrnCR(e, " ", New Font("arial", 8, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            AllineaPrnPar(e, stringax, New Font("arial", 8, FontStyle.Regular), Brushes.Black, MyMargin, MySize, 750, 0) 'stampa contenuto x
            AllineaPrnCR(e, " ", New Font("arial", 8, FontStyle.Regular), Brushes.Black, MyMargin, MySize) 'stampa contenuto x
            ' The declaration text is configured in Parametri and is wrapped to the same 750-point
            ' width as the privacy notice.
            AllineaPrnPar(e, Parametri.Fields("dichiarazionefascicoloaziendale").Value, New Font("arial", 8, FontStyle.Regular), Brushes.Black, MyMargin, MySize, 750, 0) 'stampa contenuto x
            ' Converts the configured start of the next copy from centimetres to points, truncated
            ' by Int. For example, 14.85 cm gives 14.85 / 2.54 * 72 = 420.9, so the next copy
            ' starts at 420.
            MySize = Int(((Parametri.Fields("InizioCopia2").Value / 2.54) * 72))

        Next i
        ' The producer recordset is opened once and closed only after every copy has been drawn.
        rsp.Close()

    End Sub
#End Region

    ''' <summary>
    ''' Shows a self-invoice for transferred oil in its own dialog for each copy. Producer and
    ''' configuration come from the linked Access archive whose path is in Parametri, the VAT rate
    ''' from the campaign's progressiv.
    ''' </summary>
    Public Sub EmissioneFatturaContoProduttorecollegata(idnum_collegata As Long)
        Dim connCollegato As ADODB.Connection
        connCollegato = New ADODB.Connection
        ' This connection is separate from Conn and points to the Access file whose path is stored
        ' in the archiviocollegato field of Parametri.
        connCollegato.Open("DRIVER={Microsoft Access Driver (*.mdb)};PWD=YOUR_DB_PASSWORD;DBQ=" & Parametri.Fields("archiviocollegato").Value)
        Dim rsc, rsp, rspar, rsitr As ADODB.Recordset
        rsc = New ADODB.Recordset
        rsp = New ADODB.Recordset
        rspar = New ADODB.Recordset
        rsc.Open("select * from produttori where idnum=" & idnum_collegata, connCollegato, 3, 3)
        ' Only the current row of configurazione is used, so its first row supplies the company
        ' data.
        rsp.Open("select * from configurazione", connCollegato, 3, 3)
        Dim q As Short
        Dim rif, stringa1 As String
        Dim importol, ivaolio, ntot As Double
        ' Each copy gets a fresh form shown modally, so the next copy appears only after the
        ' previous one is closed and disposed.
        For q = 1 To CdblX(ncopie.Text)
            Dim Fatture As New frmfatturamodulo
            With Fatture
                ' The roles are reversed compared with a normal invoice. The linked producer fills
                ' the header fields, and the company's own data from configurazione goes into the
                ' customer fields (clientedenominazione, Partitaiva).
                .Intestazione1.Text = RTrim(rsc.Fields("Cognome").Value) & " " & RTrim(rsc.Fields("Nome").Value)
                .Intestazione2.Text = RTrim(rsc.Fields("indirizzo").Value) & vbCrLf & rsc.Fields("Cap").Value & " " & RTrim(rsc.Fields("città").Value) & " (" & rsc.Fields("Provincia").Value & ")" & vbCrLf & "P.I./C.F. " & RTrim(NullotoVuoto(rsc.Fields("codicefiscale").Value) & " " & RTrim(NullotoVuoto(rsc.Fields("PartitaIva").Value)))

                .tipodocumento.Text = "Fattura"
                .Fatturanumero.Text = giust(NumFattOliocollegata.Text, " ", 10)

                ' The invoice date is taken from databoll, whereas the receipt prints datalavo.
                .Fatturadata.Text = databoll.Text
                ' Prendo i dati della propria ragione
                stringa1 = ""
                With rsp
                    stringa1 = stringa1 & .Fields("Ragione").Value & vbNewLine
                    stringa1 = stringa1 & .Fields("indirizzo").Value & vbNewLine
                    stringa1 = stringa1 & .Fields("Cap").Value & " " & .Fields("città").Value & " (" & .Fields("Provincia").Value & ")" & vbNewLine
                End With
                .clientedenominazione.Text = stringa1
                .CodCliente.Text = idnum_collegata
                .Partitaiva.Text = rsp.Fields("PartitaIva").Value & " C.F. " & rsp.Fields("codicefiscale").Value
                .descrizione1.Text = "Olio extra-vergine d'oliva di origine italiana"
                .Um1.Text = "KG"
                .Quantita1.Text = Olioacquistatoctrasferimento.Text
                ' Removes VAT from the entered price and rounds to cents. For example, 8.80 at a
                ' rate of 10 gives 8.80 / 1.10 = 8.00; 150 kg at that price makes ntot 1,200.00.
                importol = Arrot(CdblX(prezzoolio.Text) / (1 + (progressiv.Fields("AliquotaIvaOlio").Value / 100)), 0.01D, 0)
                .prezzo1.Text = VB.Format(importol, SFormatoL)
                .iva1.Text = progressiv.Fields("AliquotaIvaOlio").Value
                .codiva1.Text = progressiv.Fields("AliquotaIvaOlio").Value
                ' ntot is not rounded itself. Because importol already has two decimals, only a
                ' fractional quantity can add further digits, and those affect only the formatted
                ' display.
                ntot = CdblX(Olioacquistatoctrasferimento.Text) * importol
                .prezzot1.Text = VB.Format(ntot, SFormato)
                .Descrizione2.Text = NullotoVuoto(Parametri.Fields("Descrizioneautofatturacollegata").Value)
                .Totaleimponibile.Text = VB.Format(ntot, SFormato)
                .totaleimponibile1.Text = VB.Format(ntot, SFormato)
                ' VAT uses the campaign's rate in progressiv, the same rate used for the price and
                ' VAT column, so they agree. Example: 1,200.00 at 10% gives 120.00, so the total is
                ' 1,320.00.
                ivaolio = Arrot(ntot * progressiv.Fields("AliquotaIvaOlio").Value / 100, NDec, 0)
                .Imposta1.Text = VB.Format(ivaolio, SFormato)
                .totalefattura.Text = VB.Format(ntot + ivaolio, SFormato)
                rif = ""
                ' The origin declaration is added only when a contrada is filled in. Line breaks
                ' in that field become " - " so the place names stay on one line.
                If Contrada.Text <> "" Then
                    rif = rif & "Dichiaro che le olive indicate provengono dai terreni siti in C.da " & Contrada.Text.Replace(vbCrLf, " - ") & vbNewLine
                End If
                rif = rif & vbNewLine
                rif = rif & "D.L.196/2003:TUTELA DELLA PRIVACY e successive modificazioni" & vbNewLine
                rif = rif & "Vi informiamo che i vostri dati anagrafici sono inseriti in una banca dati e vengono utilizzati per fini amministrativi e per adempimento " & vbNewLine & "di obblighi di legge."
                .piepagina.Text = rif
                .annotazioni.Text = rsp.Fields("annotazioneautofatturasansa").Value
                ' Sends the form's print job to the printer picked in cmbstampanti, in case it is
                ' printed from the dialog.
                .PrintDocument1.DefaultPageSettings.PrinterSettings.PrinterName = cmbstampanti.Text
            End With
            Fatture.ShowDialog()
            Fatture.Dispose()
        Next q
        ' The recordsets and the linked connection stay open until every copy's dialog has been
        ' closed.
        rsc.Close()
        rsp.Close()
        connCollegato.Close()

    End Sub
End Class
