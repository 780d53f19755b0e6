Imports System.Drawing.Printing

Partial Public Class Frmpartite

#Region "Documenti della partita"

    ' Numero nuovo dal progressivo: il primo dopo il contatore che nessun'altra partita dello
    ' stesso anno usa già, come le altre numerazioni della partita.
    Private Function NumeroLibero(ByVal contatore As String, ByVal colonna As String) As Long
        ' NumeroLibero tries the stored counter plus 1, plus 2 and so on, and returns the first
        ' number that no other batch of the same year already holds in colonna. For example, with
        ' a counter of 15 and numbers 16 and 17 taken by other batches, it returns 18. It does not
        ' move the counter; RegistraDocumento raises it once the document is issued.
        Dim n As Long = Nulloto0(progressiv.Fields(contatore).Value)
        Dim rs As ADODB.Recordset
        Do
            n += 1
            rs = New ADODB.Recordset
            ' colonna is pasted into the SQL text, so callers must pass a real column name, while
            ' the values travel as parameters. idnum<>? skips the current batch, so its own
            ' earlier number never counts as taken. The year comes from databoll, so that box must
            ' hold a valid date or CDate throws.
            rs.Open(Comando("select idnum from partite where idnum<>? and year(databoll)=? and " & colonna & "=?", CdblX(idnum.Text), Year(CDate(databoll.Text)), n), , 3, 3)
            ' BOF on a freshly opened recordset means no row matched, so n is free.
            If rs.BOF Then Return n
            rs.Close()
        Loop
    End Function

    ' Registra il documento emesso: numero (e data) sulla partita, il progressivo se superato e,
    ' per le fatture del frantoio (tipo <> 0), la riga in fatture che una ristampa sostituisce.
    Private Sub RegistraDocumento(ByVal colonna As String, ByVal numero As String, ByVal contatore As String, ByVal colonnadata As String, ByVal data As String, Optional ByVal tipo As Integer = 0, Optional ByVal quantita As Double = 0, Optional ByVal imponibile As Double = 0, Optional ByVal imposta As Double = 0, Optional ByVal aliquota As Double = 0)
        ' When no date column is given, only the number is written. Otherwise the number and the
        ' date go in one update, and data must parse as a date.
        If colonnadata = "" Then
            Comando("update partite set " & colonna & "=? where idnum=?", numero, CdblX(idnum.Text)).Execute()
        Else
            Comando("update partite set " & colonna & "=?, " & colonnadata & "=? where idnum=?", numero, CDate(data), CdblX(idnum.Text)).Execute()
        End If
        ' The counter only moves upward. With a counter of 20, a reprint numbered 18 leaves it at
        ' 20, while a hand-typed 25 raises it to 25.
        If CdblX(numero) > Nulloto0(progressiv.Fields(contatore).Value) Then
            progressiv.Fields(contatore).Value = CdblX(numero)
            progressiv.Update()
        End If
        ' With the default tipo 0 (delivery notes, receipts, the olive self-invoice), only the
        ' batch and the counter are updated, and no Fatture row is written.
        If tipo = 0 Then Exit Sub
        ' La fattura stampata prima di salvare la partita ha idpartita 0; le fatture sansa di
        ' Frmsansafattura (tipo 4, altra numerazione) restano.
        Comando("DELETE * FROM FATTURE WHERE YEAR(DATA)=? AND NUMERO=? and tipo=? and idpartita in (?,?)", Year(CDate(data)), numero, tipo, CdblX(idnum.Text), IIf(tipo = 4, CdblX(idnum.Text), 0)).Execute()
        ' A new Fatture row is appended after the delete above, so a reprint with the same year,
        ' number and type replaces the earlier row instead of adding a second one.
        Dim rs As New ADODB.Recordset
        rs.Open("Select * from Fatture", Conn, 3, 3)
        rs.AddNew()
        rs.Fields("data").Value = data
        rs.Fields("Numero").Value = numero
        rs.Fields("IDcliente").Value = Val(Idproduttore.Text)
        rs.Fields("Tipo").Value = tipo
        rs.Fields("Quantità").Value = quantita
        rs.Fields("Imponibile").Value = imponibile
        rs.Fields("Imposta").Value = imposta
        rs.Fields("Aliquota").Value = aliquota
        rs.Fields("idpartita").Value = CdblX(idnum.Text)
        rs.Update()
        rs.Close()
    End Sub

    ' Modulo del documento: il frantoio in testata e il produttore come cliente, o il contrario
    ' per i documenti che il produttore emette.
    Private Function ModuloDocumento(ByVal tipo As String, ByVal numero As String, ByVal data As String, Optional ByVal DalProduttore As Boolean = False) As frmfatturamodulo
        ' The producer record is read once and turned into three text blocks: name, address and
        ' tax codes. DalProduttore then decides whether these fill the header or the customer
        ' area. Callers add rows, VAT, totals and footer to the returned form and hand it to
        ' StampaDocumento, which disposes it.
        Dim rs As New ADODB.Recordset
        rs.Open("select * from produttori where idnum=" & Val(Idproduttore.Text), Conn, 3, 3)
        Dim frm As New frmfatturamodulo
        Dim produttore As String = RTrim(rs!Cognome.Value) & " " & RTrim(rs!Nome.Value)
        Dim indirizzo As String = RTrim(rs!indirizzo.Value) & vbCrLf & rs!Cap.Value & " " & RTrim(rs!città.Value) & " (" & rs!Provincia.Value & ")"
        ' Trim drops the separating space when one code is missing, so a producer with only a tax
        ' code shows just that code.
        Dim fiscali As String = Trim(NullotoVuoto(rs!PartitaIva.Value) & " " & NullotoVuoto(rs!codicefiscale.Value))
        Dim frantoio As String = Parametri!indirizzo.Value & vbCrLf & Parametri!Cap.Value & " " & Parametri!città.Value & " (" & Parametri!Provincia.Value & ")"
        ' A producer-issued document puts the producer in the header and the mill as customer. A
        ' mill document shows the mill's two extra header lines and gives the producer's id as
        ' customer code.
        If DalProduttore Then
            frm.Intestazione1.Text = produttore
            frm.Intestazione2.Text = indirizzo & vbCrLf & "P.I./C.F. " & fiscali
            frm.clientedenominazione.Text = Parametri!Ragione.Value & vbCrLf & frantoio
            frm.Partitaiva.Text = Parametri!PartitaIva.Value & " C.F. " & Parametri!codicefiscale.Value
        Else
            frm.Intestazione1.Text = Parametri!Ragione.Value
            frm.Intestazione2.Text = frantoio & vbCrLf & "P.I. " & Parametri!PartitaIva.Value & " C.F. " & Parametri!codicefiscale.Value & vbCrLf & Parametri!Rigatestata1.Value & vbCrLf & Parametri!rigatestata2.Value
            frm.clientedenominazione.Text = produttore & vbCrLf & indirizzo
            frm.Partitaiva.Text = fiscali
            frm.CodCliente.Text = Idproduttore.Text
        End If
        rs.Close()
        frm.tipodocumento.Text = tipo
        frm.Fatturanumero.Text = numero
        frm.Fatturadata.Text = data
        ' Every document starts with these annotations; StampaDDT blanks them again for delivery
        ' notes.
        frm.annotazioni.Text = Parametri!annotazioneautofatturasansa.Value.ToString
        Return frm
    End Function

    ''' <summary>
    ''' Each call appends one row and fills the last row of the grid. Omitted price and total leave
    ''' their cells blank, so description-only lines show no figures. The unit price gets a finer
    ''' decimal pattern than the SFormato used for the line total.
    ''' </summary>
    Private Sub RigaDocumento(ByVal frm As frmfatturamodulo, ByVal descrizione As String, Optional ByVal um As String = "", Optional ByVal quantita As String = "", Optional ByVal prezzo As Object = Nothing, Optional ByVal totale As Object = Nothing, Optional ByVal codiceiva As String = "")
        frm.griglia.Rows.Add()
        With frm.griglia.Rows(frm.griglia.RowCount - 1)
            .Cells("codice").Value = ""
            .Cells("descrizione").Value = descrizione
            .Cells("um").Value = um
            .Cells("quantita").Value = quantita
            .Cells("prezzou").Value = IIf(prezzo Is Nothing, "", Format(prezzo, "#,##0.###0"))
            .Cells("prezzot").Value = IIf(totale Is Nothing, "", Format(totale, SFormato))
            .Cells("codiceiva").Value = codiceiva
        End With
    End Sub

    ' Riga del riepilogo iva; l'imposta è calcolata sul totale imponibile dell'aliquota.
    Private Function IvaDocumento(ByVal frm As frmfatturamodulo, ByVal aliquota As Double, ByVal imponibile As Double) As Double
        ' Tax is computed once per rate on that rate's whole taxable amount, not line by line. For
        ' example, 1250 at 10 gives 125 before Arrot is applied with NDec. The value is returned
        ' so callers can add up tax across rates.
        Dim imposta As Double = Arrot(imponibile * aliquota / 100, NDec, 0)
        frm.grigliaiva.Rows.Add()
        With frm.grigliaiva.Rows(frm.grigliaiva.RowCount - 1)
            ' The rate itself is written as the VAT code.
            .Cells("ci").Value = aliquota.ToString
            .Cells("aliquota").Value = aliquota.ToString
            .Cells("imponibile").Value = Format(imponibile, SFormato)
            .Cells("imposta").Value = Format(imposta, SFormato)
        End With
        Return imposta
    End Function

    Private Sub TotaliDocumento(ByVal frm As frmfatturamodulo, ByVal imponibile As Double, ByVal imposta As Double)
        frm.Totaleimponibile.Text = Format(imponibile, SFormato)
        frm.Totaleimposta.Text = Format(imposta, SFormato)
        ' The grand total is taxable plus tax, e.g. 1250 + 125 = 1375.
        frm.totalefattura.Text = Format(imponibile + imposta, SFormato)
    End Sub

    ''' <summary>
    ''' Esonerato adds the exemption statement and the producer's signature line. The sansa
    ''' self-invoice always passes True, and the olive-oil document passes True only when the mill
    ''' issues it; mill invoices and delivery notes pass False.
    ''' </summary>
    Private Function PiedeDocumento(ByVal Esonerato As Boolean) As String
        Dim testo As String = ""
        ' A contrada typed over several lines is joined into one, so "A" and "B" on two lines
        ' become "A - B".
        If Contrada.Text <> "" Then testo &= "Dichiaro che le olive indicate provengono dai terreni siti in C.da " & Contrada.Text.Replace(vbCrLf, " - ") & vbCrLf
        If Esonerato Then testo &= "Il sottoscritto dichiara di essere esonerato dall'obbligo della fatturazione ai sensi dell'Art.34 D.P.R. 26/10/1972 N. 633 e successive modifiche" & vbCrLf
        testo &= "D.L.196/2003:TUTELA DELLA PRIVACY" & vbCrLf
        testo &= "Vi informiamo che i vostri dati anagrafici sono inseriti in una banca dati e vengono utilizzati per fini amministrativi e per adempimento di obblighi di legge."
        If Esonerato Then testo &= vbCrLf & vbCrLf & "IL PRODUTTORE" & vbCrLf & vbCrLf & "___________________________"
        Return testo
    End Function

    ' Stampa come le altre fatture della partita: il modello xlsx se c'è, altrimenti il report.
    Private Sub StampaDocumento(ByVal frm As frmfatturamodulo)
        ' One base path serves both the xlsx template and the PDF output, each obtained by adding
        ' its extension.
        Dim modello As String = My.Application.Info.DirectoryPath & "\filecampione\modellofattura"
        ' When NonInviare is checked, nothing is printed but the form is still disposed. Callers
        ' go on to register the document either way.
        If NonInviare.Checked = False Then
            If IO.File.Exists(modello & ".xlsx") Then
                Stampaxlsx(modello & ".xlsx", frm, Nothing, cmbstampanti.Text, chk_pdf.Checked, modello & ".pdf", False, CdblX(ncopie.Text), False)
                ' The PDF is opened only when it was requested and the file exists after
                ' Stampaxlsx.
                If chk_pdf.Checked And IO.File.Exists(modello & ".pdf") Then Process.Start(modello & ".pdf")
            Else
                ' Without a template, the copy count and printer go to the form's own report
                ' printing.
                frm.NCopie = CdblX(ncopie.Text)
                frm.Nomestampante = cmbstampanti.Text
                frm.StampaReport()
            End If
        End If
        ' The form is disposed here, so callers must not touch it after StampaDocumento.
        frm.Dispose()
    End Sub

    ' Fattura di molitura del frantoio al produttore; righe aggiunte secondo il tipo di fattura.
    Private Sub FatturaMolitura(ByVal tipo As String, ByVal descrizione As String, Optional ByVal quantita As String = "")
        ' The printed number is the numeric part followed by the CarnumFattura suffix, while only
        ' the bare numfattu value is registered. For example, 42 with suffix S prints "42S" and
        ' stores 42.
        Dim frm As frmfatturamodulo = ModuloDocumento(tipo, numfattu.Text & progressiv.Fields("CarnumFattura").Value, datafatt.Text)
        frm.Notetestata.Text = noteintestata.Text
        ' The milling line is always the first row, which is why the discount below is written
        ' into row 0.
        RigaDocumento(frm, "Molitura olive", "KG", olivekg.Text, CdblX(prezzomolitura.Text), CdblX(Imponibile.Text), aliquota.Text)
        If CdblX(Sconto.Text) <> 0 Then frm.griglia.Rows(0).Cells("sconto").Value = Sconto.Text
        ' The optional second row gets the KG unit only when a quantity comes with it.
        If descrizione <> "" Then RigaDocumento(frm, descrizione, IIf(quantita = "", "", "KG"), quantita)
        If descrizione2riga.Text <> "" Then RigaDocumento(frm, descrizione2riga.Text)
        ' The VAT row is built from the Imponibile box. The totals take the tax already held in
        ' the Iva box and ignore the value returned here.
        IvaDocumento(frm, CdblX(aliquota.Text), CdblX(Imponibile.Text))
        TotaliDocumento(frm, CdblX(Imponibile.Text), CdblX(Iva.Text))
        frm.piepagina.Text = PiedeDocumento(False)
        StampaDocumento(frm)
        ' Type 1 registers the number and date on the batch and writes the matching Fatture row.
        RegistraDocumento("numfattu", numfattu.Text, "fattura", "datafatt", datafatt.Text, 1, CdblX(olivekg.Text), CdblX(Imponibile.Text), CdblX(Iva.Text), CdblX(aliquota.Text))
    End Sub

    Sub EmissioneFatturaMolenda()
        ' Oil paid as the milling fee is shown by its kg, with the per-100 kg rate written into
        ' the description.
        FatturaMolitura("Fattura", "Corrispettivo della molitura pagato in natura con olio (" & Percoliocmolenda.Text & " kg. ogni 100 kg. di olive)", oliodepositatomolenda.Text)
    End Sub

    Sub fatturaaccompagnatoria()
        ' Without a return description a default text is used. When no oil is returned the
        ' quantity is blank, so the row carries no unit either.
        FatturaMolitura("Fattura accompagnatoria", IIf(Descrizionerestituzioneolio.Text <> "", Descrizionerestituzioneolio.Text, "Olio extra-vergine d'oliva restituito al produttore"), IIf(CdblX(olioriti.Text) <> 0, olioriti.Text, ""))
    End Sub

    Sub EmissioneFatturaMolituradenaro()
        ' For milling paid in money only the milling line and the optional descrizione2riga row
        ' appear.
        FatturaMolitura("Fattura", "")
    End Sub

    ' Autofattura del frantoio per la sansa (e l'olio di molenda) ceduti dal produttore.
    Sub EmissioneAutofatturasansa()
        FlagChange = True
        ' A number is assigned only while the box is zero or empty, so a reprint keeps its
        ' original number.
        If CdblX(autofattura.Text) = 0 Then autofattura.Text = NumeroLibero("autofattura", "autofattura")
        ' Without a valid self-invoice date the delivery date is used.
        If Not IsDate(DataAutofatturaSansa.Text) Then DataAutofatturaSansa.Text = databoll.Text
        Dim frm As frmfatturamodulo = ModuloDocumento("Autofattura", autofattura.Text & progressiv.Fields("carnumautofattsansa").Value, DataAutofatturaSansa.Text)
        frm.Notetestata.Text = noteintestata.Text
        Dim prezzo As Double = progressiv.Fields("PrezzoSansa").Value
        Dim aliquotasansa As Double = progressiv.Fields("AliquotaIvaSansa").Value
        ' Taxable amount is kg times the stored price, e.g. 2000 kg at 0.05 gives 100.
        Dim imponibile As Double = CdblX(kgsansapro.Text) * prezzo
        RigaDocumento(frm, "Sansa vergine d'oliva ceduta", "KG", kgsansapro.Text, prezzo, imponibile, aliquotasansa)
        Dim imposta As Double = IvaDocumento(frm, aliquotasansa, imponibile)
        Dim totimponibile As Double = imponibile
        If CdblX(oliodepositatomolenda.Text) <> 0 Then
            Dim aliquotaolio As Double = progressiv.Fields("AliquotaIvaOlio").Value
            ' The oil price in the form includes VAT and is divided by 1 plus the rate. At 5.50
            ' with a 10 rate this gives 5.00 per kg, so 30 kg is 150 taxable.
            prezzo = Arrot(CdblX(prezzoolio.Text) / (1 + aliquotaolio / 100), 0.01, 0)
            imponibile = CdblX(oliodepositatomolenda.Text) * prezzo
            RigaDocumento(frm, Descrizionerestituzioneolio.Text, "KG", oliodepositatomolenda.Text, prezzo, imponibile, aliquotaolio)
            ' With molenda oil there are two VAT rows, one per rate, and their taxes are added
            ' together.
            imposta += IvaDocumento(frm, aliquotaolio, imponibile)
            totimponibile += imponibile
        End If
        TotaliDocumento(frm, totimponibile, imposta)
        frm.piepagina.Text = PiedeDocumento(True)
        StampaDocumento(frm)
        ' Type 4 records the sansa kg and the sansa rate even when an oil row was added; only the
        ' taxable and tax totals include the oil. With no date column, just the number is written
        ' to the batch.
        RegistraDocumento("autofattura", autofattura.Text, "autofattura", "", DataAutofatturaSansa.Text, 4, CdblX(kgsansapro.Text), totimponibile, imposta, aliquotasansa)
    End Sub

    ' Fattura del produttore (numero di entrata olio) o autofattura del frantoio per l'olio depositato.
    Private Sub btn_stampaautofattura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_stampaautofattura.Click
        FlagChange = True
        ' Without deposited oil there is nothing to invoice, and a message is shown.
        If CdblX(Oliodepositatototale.Text) = 0 Then
            MsgBox("Nessun olio depositato", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim produttore As New ADODB.Recordset
        produttore.Open("select * from produttori where idnum=" & Val(Idproduttore.Text), Conn, 3, 3)
        ' The producer's Emissionefattura flag decides who issues the document: the producer with
        ' their own invoice, or the mill with a self-invoice.
        Dim DalProduttore As Boolean = produttore.Fields("Emissionefattura").Value
        produttore.Close()
        ' The producer's own invoice number must be typed in, because nothing generates it here.
        If DalProduttore And CdblX(NumFattOlio.Text) = 0 Then
            MsgBox("Numero documento entrata olio non indicato", MsgBoxStyle.Critical)
            NumFattOlio.Focus()
            Exit Sub
        End If
        ' The mill's self-invoice number is generated only when the box is still zero.
        If Not DalProduttore And CdblX(NumAutofattOlio.Text) = 0 Then NumAutofattOlio.Text = NumeroLibero("numautofattolio", "numautofattolio")
        ' The producer's number is printed as typed, while the mill's number gets the
        ' carnumautofattolio suffix.
        Dim frm As frmfatturamodulo = ModuloDocumento(IIf(DalProduttore, "Fattura", "Autofattura"), IIf(DalProduttore, NumFattOlio.Text, NumAutofattOlio.Text & progressiv.Fields("carnumautofattolio").Value), databoll.Text, DalProduttore)
        frm.Notetestata.Text = noteintestata.Text
        Dim aliquotaolio As Double = progressiv.Fields("AliquotaIvaOlio").Value
        Dim prezzo As Double = Arrot(CdblX(prezzoolio.Text) / (1 + aliquotaolio / 100), 0.01, 0)
        Dim imponibile As Double = CdblX(Oliodepositatototale.Text) * prezzo
        RigaDocumento(frm, "Olio extra-vergine d'oliva di origine italiana", "KG", Oliodepositatototale.Text, prezzo, imponibile, aliquotaolio)
        Dim imposta As Double = IvaDocumento(frm, aliquotaolio, imponibile)
        TotaliDocumento(frm, imponibile, imposta)
        ' Only the mill's self-invoice carries the exemption statement and the producer's
        ' signature.
        frm.piepagina.Text = PiedeDocumento(Not DalProduttore)
        StampaDocumento(frm)
        ' Only the mill's self-invoice is registered, as type 3. A producer invoice updates
        ' neither the batch nor Fatture.
        If Not DalProduttore Then RegistraDocumento("numautofattolio", NumAutofattOlio.Text, "numautofattolio", "", databoll.Text, 3, CdblX(Oliodepositatototale.Text), imponibile, imposta, aliquotaolio)
    End Sub

    ' Documento di trasporto del frantoio al produttore per una sola merce.
    Private Sub StampaDDT(ByVal numero As String, ByVal data As String, ByVal causale As String, ByVal descrizione As String, ByVal um As String, ByVal quantita As String)
        ' A delivery note has a single goods line and no annotations. The header notes carry the
        ' transport reason and the milling reference.
        Dim frm As frmfatturamodulo = ModuloDocumento("Documento di trasporto", numero, data)
        frm.annotazioni.Text = ""
        frm.Notetestata.Text = "Causale del trasporto: " & causale & vbCrLf & "Riferimento molitura n. " & progressivo.Text & " del " & databoll.Text
        RigaDocumento(frm, descrizione, um, quantita)
        ' The driver's and recipient's signature line is placed above the usual footer.
        frm.piepagina.Text = "Firma del conducente ______________________    Firma del destinatario ______________________" & vbCrLf & vbCrLf & PiedeDocumento(False)
        StampaDocumento(frm)
    End Sub

    ' Il DDT dell'olio e quello della sansa restituiti hanno la stessa numerazione (ddtnumolio).
    Private Sub DDTRestituzione(ByVal descrizione As String, ByVal quantita As String)
        FlagChange = True
        ' The number is assigned only once; after that, both the oil note and the sansa note reuse
        ' the number already in ddtnumolio.
        If CdblX(ddtnumolio.Text) = 0 Then ddtnumolio.Text = NumeroLibero("ddtnumolio", "ddtnumolio")
        ' Unlike the invoices, a missing return date defaults to today, not to the delivery date.
        If Not IsDate(datariti.Text) Then datariti.Text = Today.ToShortDateString
        StampaDDT(ddtnumolio.Text & progressiv.Fields("carddtnumolio").Value, datariti.Text, "restituzione al produttore", descrizione, "KG", quantita)
        ' No tipo is passed, so only the number and datariti are written to the batch, with no
        ' Fatture row.
        RegistraDocumento("ddtnumolio", ddtnumolio.Text, "ddtnumolio", "datariti", datariti.Text)
    End Sub

    Public Sub btn_stampaddtolio_click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_stampaddtolio.Click
        ' The handler exits without a message when no oil was returned, so btn_stampadocumenti can
        ' call it without checking first.
        If CdblX(olioriti.Text) = 0 Then Exit Sub
        DDTRestituzione(IIf(Descrizionerestituzioneolio.Text <> "", Descrizionerestituzioneolio.Text, "Olio extra-vergine d'oliva"), olioriti.Text)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If CdblX(kgsansapro.Text) = 0 Then
            MsgBox("Nessuna sansa indicata", MsgBoxStyle.Critical)
            Exit Sub
        End If
        DDTRestituzione("Sansa vergine d'oliva", kgsansapro.Text)
    End Sub

    ' DDT delle acque di vegetazione restituite: numerato e registrato in acqua come quelli di
    ' frmacqua; la causale riporta la partita, così una ristampa ritrova il suo documento.
    Sub ddtacqua()
        If CdblX(acquaprodotta.Text) = 0 Then
            MsgBox("Nessuna acqua prodotta", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim riferimento As String = "Partita n. " & progressivo.Text & " del " & databoll.Text
        Dim rs As New ADODB.Recordset
        ' The note is found by campaign and reference text. Because the reference includes
        ' progressivo and databoll, changing either one makes the next print create a new record
        ' with a new number.
        rs.Open(Comando("select * from acqua where campagna=? and causaletrasporto1=?", Parametri!campagna.Value, riferimento), , 3, 3)
        ' A new note takes the next bollaacqua value directly, without NumeroLibero, and the
        ' counter is saved before the note record itself.
        If rs.BOF Then
            rs.AddNew()
            progressiv!bollaacqua.Value = progressiv!bollaacqua.Value + 1
            progressiv.Update()
            rs!numbolletta.Value = progressiv!bollaacqua.Value
            rs!campagna.Value = Parametri!campagna.Value
            rs!causaletrasporto1.Value = riferimento
        End If
        ' The date is the processing date when valid, else the delivery date.
        Dim data As String = IIf(IsDate(datalavo.Text), datalavo.Text, databoll.Text)
        ' Date and quantity are rewritten on every print, so a reprint also brings an existing
        ' note up to date.
        rs!data.Value = data
        rs!quantità.Value = CdblX(acquaprodotta.Text)
        rs!causaletrasporto.Value = "Restituzione al produttore"
        rs.Update()
        ' The number is read before Close and gets the carnumbollacqua suffix for printing.
        Dim numero As String = rs!numbolletta.Value & progressiv!carnumbollacqua.Value
        rs.Close()
        StampaDDT(numero, data, "restituzione al produttore - " & riferimento, IIf(NullotoVuoto(Parametri!Dicituraacqua.Value) <> "", Parametri!Dicituraacqua.Value, "Acque di vegetazione"), "LT", acquaprodotta.Text)
    End Sub

    Private Sub btn_stampaautofatturaolive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_stampaautofatturaolive.Click
        ' The number is remembered before the dialog opens. The dialog gets this form through
        ' myform, and a changed number afterwards is taken to mean a document was issued.
        Dim numero As String = Autofatturanumolive.Text
        Dim f As New FrmPartitaAutofatturaOlive
        f.myform = Me
        f.olivekg.Text = olivekg.Text
        f.aliq.Text = progressiv.Fields("AliquotaIvaOlive").Value
        f.prezzoolive.Text = prezzoolive.Text
        f.ShowDialog()
        f.Dispose()
        If Autofatturanumolive.Text <> numero Then
            FlagChange = True
            ' Type 0 with no date column writes only the number, so the empty date is never used.
            RegistraDocumento("autofatturanumolive", Autofatturanumolive.Text, "autofatturanumolive", "", "")
        End If
    End Sub

    Private Sub btn_stamparicevuta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_stamparicevuta.Click
        If CdblX(olivekg.Text) = 0 Then Exit Sub
        FlagChange = True
        PrintRicevutaOlive.Print()
        ' The receipt is registered under the autofatturanumolive column but raises the separate
        ' ricevuta counter.
        RegistraDocumento("autofatturanumolive", Autofatturanumolive.Text, "ricevuta", "", "")
        MsgBox("Operazione completata", MsgBoxStyle.Information)
    End Sub

    ' Ricevuta per la sansa ceduta da chi non ha partita IVA, sul numero dell'autofattura sansa.
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If CdblX(kgsansapro.Text) = 0 Then
            MsgBox("Nessuna sansa indicata", MsgBoxStyle.Critical)
            Exit Sub
        End If
        FlagChange = True
        ' A new receipt number comes from the ricevuta counter but is checked against the
        ' autofattura column, so sansa receipts and sansa self-invoices do not reuse each other's
        ' numbers within a year.
        If CdblX(autofattura.Text) = 0 Then autofattura.Text = NumeroLibero("ricevuta", "autofattura")
        If Not IsDate(DataAutofatturaSansa.Text) Then DataAutofatturaSansa.Text = databoll.Text
        ' tipodocauto is set to 3 before printing.
        tipodocauto.Text = 3
        PrintDocumentricevuta.Print()
        ' Registered with type 0, so unlike the sansa self-invoice (type 4) no Fatture row is
        ' written.
        RegistraDocumento("autofattura", autofattura.Text, "ricevuta", "", "")
        MsgBox("Operazione completata", MsgBoxStyle.Information)
    End Sub

    Private Sub PrintDocumentricevuta_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocumentricevuta.PrintPage
        PaginaInPunti(sender, e)
        Dim rs As New ADODB.Recordset
        rs.Open("select * from produttori where idnum=" & Val(Idproduttore.Text), Conn, 3, 3)
        Dim f As New Font("arial", 10, FontStyle.Regular)
        ' x is the left column and a is the offset of the right one. Each AllineaPrn line is
        ' paired with an AllineaPrnCR at x + a on the same y, giving producer data on the left and
        ' mill data on the right.
        Dim x As Single = 20, a As Single = 400, y As Single = 10
        Dim prezzo As Decimal = progressiv.Fields("PrezzoSansa").Value
        ' All copies are drawn on the same page, one below the other.
        For copia As Double = 1 To CdblX(ncopie.Text)
            AllineaPrnCR(e, "Documento non IVA - Ricevuta per cessione esclusa ai sensi dell'Art. 2 del D.P.R. 633/72", f, Brushes.Black, x, y)
            AllineaPrnCR(e, "Valido ai fini delle Imposte Dirette", f, Brushes.Black, x, y)
            AllineaPrnCR(e, " ", f, Brushes.Black, x, y)
            AllineaPrnCR(e, "Ricevuta n. " & autofattura.Text & " del " & DataAutofatturaSansa.Text, New Font("arial", 14, FontStyle.Regular), Brushes.Black, x, y)
            ' y0 marks the top of the boxed area drawn after the text.
            Dim y0 As Single = y
            AllineaPrn(e, "Produttore:", f, Brushes.Black, x, y)
            AllineaPrnCR(e, "Rilasciata a favore di:", f, Brushes.Black, x + a, y)
            AllineaPrn(e, Trim(rs!Cognome.Value) & " " & Trim(rs!Nome.Value), f, Brushes.Black, x, y)
            AllineaPrnCR(e, Trim(Parametri!Ragione.Value), f, Brushes.Black, x + a, y)
            AllineaPrn(e, RTrim(rs!indirizzo.Value), f, Brushes.Black, x, y)
            AllineaPrnCR(e, Trim(Parametri!indirizzo.Value), f, Brushes.Black, x + a, y)
            AllineaPrn(e, rs!Cap.Value & " " & RTrim(rs!città.Value) & " (" & rs!Provincia.Value & ")", f, Brushes.Black, x, y)
            AllineaPrnCR(e, Parametri!Cap.Value & " " & Trim(Parametri!città.Value) & " (" & Parametri!Provincia.Value & ")", f, Brushes.Black, x + a, y)
            AllineaPrn(e, "C.F. " & rs!codicefiscale.Value, f, Brushes.Black, x, y)
            AllineaPrnCR(e, "P.I. " & Parametri!PartitaIva.Value, f, Brushes.Black, x + a, y)
            AllineaPrn(e, "Si dichiara di non essere in possesso di partita IVA", f, Brushes.Black, x, y)
            ' The amount is kg times the stored sansa price, e.g. 2000 × 0.05 = 100.
            AllineaPrnCR(e, "per la somma di  " & Format(CdblX(kgsansapro.Text) * prezzo, SFormato), f, Brushes.Black, x + a, y)
            AllineaPrn(e, "e di non dover emettere fattura ai sensi", f, Brushes.Black, x, y)
            AllineaPrnCR(e, "a fronte di:", f, Brushes.Black, x + a, y)
            AllineaPrn(e, "dell'Art. 2 del D.P.R. n. 633/72", f, Brushes.Black, x, y)
            AllineaPrnCR(e, "KG. " & kgsansapro.Text & " sansa vergine d'oliva a €. " & Format(prezzo, "#,##0.###0"), f, Brushes.Black, x + a, y)
            AllineaPrnCR(e, " ", f, Brushes.Black, x, y)
            AllineaPrnCR(e, "Firma ______________________________________", f, Brushes.Black, x, y)
            ' These draw the top and bottom rules and a vertical divider 10 units left of the
            ' right column.
            e.Graphics.DrawLine(Pens.Black, x, y0, 750, y0)
            e.Graphics.DrawLine(Pens.Black, x, y, 750, y)
            e.Graphics.DrawLine(Pens.Black, a - 10, y0, a - 10, y)
            ' InizioCopia2 is in centimetres: dividing by 2.54 and multiplying by 72 gives points,
            ' so 14.85 becomes Int(420.9) = 420. The next copy starts there.
            y = Int((Parametri!InizioCopia2.Value / 2.54) * 72)
        Next
        rs.Close()
    End Sub

    Private Sub btn_stampadichiarazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_stampadichiarazione.Click
        PrintDocumentDichiarazione.Print()
    End Sub

    ' Dichiarazione del produttore sulla partita, col testo scritto nei parametri.
    Private Sub PrintDocumentDichiarazione_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocumentDichiarazione.PrintPage
        PaginaInPunti(sender, e)
        Dim rs As New ADODB.Recordset
        rs.Open("select * from produttori where idnum=" & Val(Idproduttore.Text), Conn, 3, 3)
        Dim f As New Font("arial", 11, FontStyle.Regular)
        Dim titolo As New Font("arial", 14, FontStyle.Bold)
        Dim x As Single = 40, y As Single = 40
        AllineaPrnCR(e, Parametri!Ragione.Value, titolo, Brushes.Black, x, y)
        AllineaPrnCR(e, Parametri!indirizzo.Value & " - " & Parametri!Cap.Value & " " & Parametri!città.Value & " (" & Parametri!Provincia.Value & ")", f, Brushes.Black, x, y)
        ' Fixed y jumps add the blank space between the blocks of the declaration.
        y += 40
        AllineaPrnCR(e, "DICHIARAZIONE DEL PRODUTTORE", titolo, Brushes.Black, x, y)
        y += 20
        AllineaPrnCR(e, "Il sottoscritto " & Trim(rs!Cognome.Value) & " " & Trim(rs!Nome.Value) & " - C.F. " & rs!codicefiscale.Value, f, Brushes.Black, x, y)
        AllineaPrnCR(e, "residente in " & RTrim(rs!indirizzo.Value) & ", " & rs!Cap.Value & " " & RTrim(rs!città.Value) & " (" & rs!Provincia.Value & ")", f, Brushes.Black, x, y)
        AllineaPrnCR(e, "per la partita n. " & progressivo.Text & " del " & databoll.Text & " di kg. " & olivekg.Text & " di olive", f, Brushes.Black, x, y)
        If Contrada.Text <> "" Then AllineaPrnCR(e, "provenienti dai terreni siti in C.da " & Contrada.Text.Replace(vbCrLf, " - "), f, Brushes.Black, x, y)
        y += 20
        ' Both parameter texts use the same 750 right edge as the receipt lines; the privacy and
        ' dossier text is set in a smaller 8-point font.
        AllineaPrnPar(e, Parametri!dichiarazionedelproduttore.Value, f, Brushes.Black, x, y, 750, 0)
        y += 20
        AllineaPrnPar(e, Parametri!dichiarazionefascicoloaziendale.Value, New Font("arial", 8, FontStyle.Regular), Brushes.Black, x, y, 750, 0)
        y += 40
        AllineaPrnCR(e, "Data " & databoll.Text & "                    Firma ______________________________", f, Brushes.Black, x, y)
        rs.Close()
        ' The declaration always fits on one page, so printing ends here.
        e.HasMorePages = False
    End Sub

    ' Tutti i documenti della partita; ciascuno salta se mancano i suoi dati.
    Private Sub btn_stampadocumenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_stampadocumenti.Click
        ' The documents print in this order: delivery note, invoice, oil return note, then the two
        ' self-invoices. The sansa and deposited-oil checks here keep those handlers from showing
        ' their "nothing to print" messages during a batch run.
        btn_stampaBolla_Click(sender, e)
        btn_stampa_fattura_Click(sender, e)
        btn_stampaddtolio_click(sender, e)
        If CdblX(kgsansapro.Text) <> 0 Then btn_stampaautofatturasansa_click(sender, e)
        If CdblX(Oliodepositatototale.Text) <> 0 Then btn_stampaautofattura_Click(sender, e)
    End Sub

    ' Apre l'allegato col programma del desktop (xdg-open: Process.Start di un documento non lo
    ' apre sotto Mono).
    Private Sub File1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles File1.DoubleClick
        ' The path is wrapped in quotes so that file names with spaces reach xdg-open as a single
        ' argument.
        If File1.Text <> "" Then Process.Start("xdg-open", """" & PercorsoArchivio & "/docum/" & File1.Text & """")
    End Sub

#End Region

End Class
