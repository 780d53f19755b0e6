Partial Public Class Frmpartite

    ''' <summary>
    ''' Le causali dell'olio depositato sono i codici del registro olio C0 (acquistato dal frantoio)
    ''' e T4 (resta conto terzi); le liste servono prima del caricamento della partita.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Fills both causale lists with the same C0 and T4 entries, each shown as code and
        ' description cut to 50 characters. It then loads the printer list, plus the default
        ' number of copies and the register auto-update option from Parametri. Conn must already
        ' be open when the form is created.
        Dim rs As New ADODB.Recordset
        rs.Open("select * from registroolicodici where codice in ('C0','T4') order by codice", Conn, 3, 3)
        Do Until rs.EOF
            causale.Items.Add(Strings.Left(rs.Fields("codice").Value & " - " & rs.Fields("descrizione").Value, 50))
            ' The second list reuses the item just added to the first, so both lists hold the same
            ' entries in the same order.
            causale1.Items.Add(causale.Items(causale.Items.Count - 1))
            rs.MoveNext()
        Loop
        rs.Close()
        RiempiStampanti(cmbstampanti)
        ncopie.Text = Nulloto0(Parametri.Fields("ncopiedoc").Value)
        chkAggiornaRegistroOli.Checked = CdblX(Parametri.Fields("autoaggiorna").Value) <> 0
    End Sub

    Private Sub Frmpartite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A new lot never sets idnum, so its TextChanged never fires; calling it here applies the
        ' new-lot defaults. When idnum was set before loading, the event has already run.
        If CdblX(idnum.Text) = 0 Then idnum_TextChanged(idnum, e)
    End Sub

    ''' <summary>
    ''' Carica la partita di idnum nei controlli omonimi alle colonne; senza id imposta i valori di
    ''' una nuova partita da progressivi e configurazione, poi quelli del produttore.
    ''' </summary>
    Private Sub idnum_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idnum.TextChanged
        ' Giavenuto stays False while the controls are filled. This stops the handlers that
        ' loading triggers from reaching Registroolio, which checks the flag, and rewriting the
        ' register from half-loaded values. It is set True only after the lists are filled.
        Giavenuto = False
        If CdblX(idnum.Text) <> 0 Then
            Dim rs As New ADODB.Recordset
            rs.Open("select * from partite where idnum=" & CdblX(idnum.Text), Conn, 3, 3)
            If Not rs.BOF Then
                ' Il secondo passaggio rimette i valori salvati che i ricalcoli del primo hanno cambiato.
                LeggiCampiToForm(rs, Me)
                LeggiCampiToForm(rs, Me)
                CalcoloImporti()
            End If
            rs.Close()
        Else
            ' For a new lot, progressivo shows the next counter value only as a preview, since
            ' memorizza picks the free number at save time. The first causale is C0 when both
            ' codes exist, because the list is ordered by code.
            campagna.Text = Parametri.Fields("campagna").Value
            progressivo.Text = CdblX(progressiv.Fields("partita").Value) + 1
            databoll.Text = Today.ToShortDateString
            TipoEntrataOlive.SelectedIndex = 0
            tiporitirosansa.SelectedIndex = 0
            If causale.Items.Count > 0 Then causale.SelectedIndex = 0 : causale1.SelectedIndex = 0
            prezzomolitura.Text = progressiv.Fields("prezzomolitura").Value
            aliquota.Text = progressiv.Fields("aliquotaivamolitura").Value
            prezzoolio.Text = progressiv.Fields("prezzoolio").Value
            duefasi.Checked = CdblX(Parametri.Fields("duefasi").Value) <> 0
            estrattoafreddo.Checked = CdblX(Parametri.Fields("estrattoafreddo").Value) <> 0
            temperatura.Text = NullotoVuoto(Parametri.Fields("temperatura").Value)
            Descrizionerestituzioneolio.Text = NullotoVuoto(Parametri.Fields("Descrizionerestituzioneolio").Value)
            descrizioneacquistoolivebiologiche.Text = NullotoVuoto(Parametri.Fields("descrizioneacquistoolivebiologiche").Value)
            ' Silos, origine, prezzo di molitura particolare del produttore prevalgono sui valori generali.
            Dim p As String = Idproduttore.Text
            ' Assigning the same text raises no TextChanged, so the field is cleared first to
            ' force the producer's handler to run.
            Idproduttore.Text = ""
            Idproduttore.Text = p
        End If
        RiempiFile1()
        riempisilos()
        RiempiRegistro()
        ' FlagChange is cleared last, so the changes made by loading do not count as user edits.
        Giavenuto = True
        FlagChange = False
    End Sub

    ''' <summary>
    ''' Salva la partita (nuova o esistente) in partite dai controlli omonimi alle colonne. Una
    ''' partita nuova prende il numero successivo a progressivi.partita della campagna.
    ''' </summary>
    Function memorizza() As Boolean
        ' Checks, in order, the producer, the producer record, the load-note date, positive olive
        ' kg and, when a processing date is typed or oil kg are nonzero, a valid processing date.
        ' The first failure shows a message, focuses the field where there is one, and returns
        ' False without writing. Example: datalavo blank with Oliokg 0 passes; datalavo blank with
        ' Oliokg 200 fails.
        If Nominativo.Text = "" Then
            MsgBox("Produttore non indicato", MsgBoxStyle.Critical)
            Return False
        End If
        If Not CheckProduttore(Idproduttore.Text) Then
            MsgBox("Anagrafica produttore incompleta", MsgBoxStyle.Critical)
            Return False
        End If
        If Not IsDate(pdata(databoll.Text)) Then
            MsgBox("Data bolla di carico obbligatoria", MsgBoxStyle.Critical)
            databoll.Focus()
            Return False
        End If
        If CdblX(olivekg.Text) <= 0 Then
            MsgBox("Kg. olive obbligatori", MsgBoxStyle.Critical)
            olivekg.Focus()
            Return False
        End If
        If Not IsDate(pdata(datalavo.Text)) And (datalavo.Text.Trim <> "" Or CdblX(Oliokg.Text) <> 0) Then
            MsgBox("Data lavorazione obbligatoria", MsgBoxStyle.Critical)
            datalavo.Focus()
            Return False
        End If
        Dim rs As New ADODB.Recordset
        rs.Open("select * from partite where idnum=" & CdblX(idnum.Text), Conn, 3, 3)
        ' No record with this id means a new lot. It takes the first progressivo above the counter
        ' that is unused in the campaign and writes it back to the counter. Example: counter 120,
        ' with 121 taken, gives 122, and the counter becomes 122.
        If rs.BOF Then
            Dim n As Long = CdblX(progressiv.Fields("partita").Value)
            Dim rsn As New ADODB.Recordset
            Do
                n = n + 1
                rsn.Open("select * from partite where campagna='" & Rp(Parametri.Fields("campagna").Value) & "' and progressivo=" & n, Conn, 3, 3)
                If rsn.BOF Then Exit Do
                rsn.Close()
            Loop
            ' Exit Do leaves rsn open on the free number, so it is closed here.
            rsn.Close()
            progressiv.Fields("partita").Value = n
            progressiv.Update()
            progressivo.Text = n
            campagna.Text = Parametri.Fields("campagna").Value
            rs.AddNew()
        End If
        ScriviCampiDaForm(rs, Me, False)
        rs.Fields("biologico").Value = flagbiologico.Checked
        rs.Update()
        ' After Update the recordset holds the id of the new or existing row. Assigning a changed
        ' id to idnum reloads the lot through idnum_TextChanged; an existing lot keeps its id and
        ' is not reloaded.
        Dim id As Long = rs.Fields("idnum").Value
        rs.Close()
        FlagChange = False
        If CdblX(idnum.Text) <> id Then idnum.Text = id
        Registroolio()
        Return True
    End Function

    ''' <summary>
    ''' Riscrive le righe del registro olio della partita: carico (T1) e scarico (T2) olive, olio
    ''' ottenuto conto terzi (T3, nel silos per i depositi con causale T4), olio che esce dal conto
    ''' terzi (T4: ritirato, molenda, acquistato), molenda (C4) e depositi acquistati nei loro silos.
    ''' </summary>
    Sub Registroolio()
        ' Runs only after loading, for a saved lot, with auto-update on and a valid load-note
        ' date.
        If Not Giavenuto OrElse CdblX(idnum.Text) = 0 OrElse Not chkAggiornaRegistroOli.Checked OrElse Not IsDate(pdata(databoll.Text)) Then Exit Sub
        Dim id As Long = CdblX(idnum.Text)
        Dim rs As New ADODB.Recordset, prod As New ADODB.Recordset
        ' Rows already sent (inviata) or printed (definitivo) block the rewrite. With
        ' chkforzasalvataggio checked, only printed rows block it, so sent rows are deleted and
        ' written again.
        rs.Open("select * from registroolio where idpartita=" & id & " and " & IIf(chkforzasalvataggio.Checked, "definitivo", "(inviata or definitivo)"), Conn, 3, 3)
        If Not rs.BOF Then
            MsgBox("Registro olio non aggiornato: registrazioni della partita già inviate a SIAN o stampate", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        rs.Close()
        ' All of the lot's rows are replaced; none are updated in place.
        Conn.Execute("delete * from registroolio where idpartita=" & id)
        prod.Open("select * from produttori where idnum=" & CdblX(Idproduttore.Text), Conn, 3, 3)
        ' New rows continue after the campaign's highest operazionenumero, read after this lot's
        ' rows were deleted. RigaRegistro raises Numero by reference. Example: a highest number of
        ' 57 gives 58, 59 and so on.
        rs.Open("select * from registroolio where campagna='" & Rp(Parametri.Fields("campagna").Value) & "' order by operazionenumero desc", Conn, 3, 3)
        Dim Numero As Long = If(rs.BOF, 0, CdblX(rs.Fields("operazionenumero").Value))
        ' The document reference is the invoice number followed by the carnumfattura text when the
        ' lot is invoiced, otherwise the lot progressivo.
        Dim Doc As String = IIf(CdblX(numfattu.Text) <> 0, numfattu.Text & progressiv.Fields("carnumfattura").Value, progressivo.Text)
        ' Olive load (T1) on the load-note date, referencing numbolle or, if it is blank, the
        ' progressivo.
        RigaRegistro(rs, prod, Numero, "T1", databoll.Text, IIf(numbolle.Text <> "", numbolle.Text, progressivo.Text), CdblX(olivekg.Text), 0, "", 0)
        ' Unloading and oil rows exist only once a processing date is set.
        If IsDate(pdata(datalavo.Text)) Then
            Dim Qta() As Double = {CdblX(oliodepositato.Text), CdblX(oliodepositato1.Text)}
            Dim Cod() As String = {Strings.Left(causale.Text, 2), Strings.Left(causale1.Text, 2)}
            Dim Sil() As String = {contenitore.Text, contenitore1.Text}
            ' All produced oil starts as third-party oil. Deposits with causale T4 load their
            ' share into their silos as T3, and that share is subtracted. The rest is loaded as T3
            ' without a silos and at once leaves as T4 on the pickup date, or else the processing
            ' date. Example: 200 kg of oil with a first deposit of 30 kg T4 gives T3 30 in its
            ' silos, T3 170 and T4 -170.
            Dim ContoTerzi As Double = CdblX(Oliokg.Text)
            RigaRegistro(rs, prod, Numero, "T2", datalavo.Text, Doc, -CdblX(olivekg.Text), 0, "", 0)
            For i = 0 To 1
                If Cod(i) = "T4" Then
                    RigaRegistro(rs, prod, Numero, "T3", datalavo.Text, Doc, 0, Qta(i), Sil(i), CdblX(categoriaoliodepositato.Text))
                    ContoTerzi = ContoTerzi - Qta(i)
                End If
            Next
            RigaRegistro(rs, prod, Numero, "T3", datalavo.Text, Doc, 0, ContoTerzi, "", CdblX(Categoriaolio.Text))
            RigaRegistro(rs, prod, Numero, "T4", IIf(IsDate(pdata(datariti.Text)), datariti.Text, datalavo.Text), IIf(CdblX(ddtnumolio.Text) <> 0, ddtnumolio.Text, Doc), 0, -ContoTerzi, "", CdblX(Categoriaolio.Text))
            RigaRegistro(rs, prod, Numero, "C4", datalavo.Text, Doc, 0, CdblX(oliodepositatomolenda.Text), CONTENITOREMOLENDA.Text, CdblX(categoriaoliodepositato.Text))
            ' Purchased deposits reference the oil self-invoice number with its carnumautofattolio
            ' text, else NumFattOlio, else the lot document.
            Dim DocAcquisto As String = IIf(CdblX(NumAutofattOlio.Text) <> 0, NumAutofattOlio.Text & progressiv.Fields("carnumautofattolio").Value, IIf(NumFattOlio.Text <> "", NumFattOlio.Text, Doc))
            For i = 0 To 1
                ' Any causale other than T4 writes a row with that code; a blank causale writes
                ' none.
                If Cod(i) <> "T4" And Cod(i) <> "" Then RigaRegistro(rs, prod, Numero, Cod(i), datalavo.Text, DocAcquisto, 0, Qta(i), Sil(i), CdblX(categoriaoliodepositato.Text))
            Next
        End If
        rs.Close()
        ' Le righe SIAN dell'export, dalla routine del registro sulle registrazioni appena scritte.
        Using r As New frmRegistroOlio
            rs.Open("select * from registroolio where idpartita=" & id, Conn, 3, 3)
            Do Until rs.EOF
                r.id.Text = rs.Fields("id").Value
                Dim m As String = r.CreaRigaExportNuova()
                rs.Fields("rigaexport1").Value = m.Substring(0, 250)
                rs.Fields("rigaexport2").Value = m.Substring(250, 250)
                rs.Fields("rigaexport3").Value = m.Substring(500, 250)
                rs.Fields("rigaexport4").Value = Mid(m, 751)
                rs.Update()
                rs.MoveNext()
            Loop
            rs.Close()
        End Using
        RiempiRegistro()
    End Sub

    ''' <summary>Una riga del registro olio della partita; olive e olio positivi caricano, negativi scaricano.</summary>
    Private Sub RigaRegistro(ByVal rs As ADODB.Recordset, ByVal prod As ADODB.Recordset, ByRef Numero As Long, ByVal Codice As String, ByVal Data As String, ByVal Documento As String, ByVal Olive As Double, ByVal Olio As Double, ByVal Silos As String, ByVal Categoria As Double)
        ' Rows with no olive and no oil quantity are skipped without using a number. The operation
        ' code record supplies its id and, when Categoria is 0, its default oil category. Both
        ' dates take the given date. Producer fields are written only when the producer exists;
        ' the tax code comes from codicefiscale when CON_CF_PI accepts it and it is not blank,
        ' otherwise from partitaiva.
        If Olive = 0 And Olio = 0 Then Exit Sub
        Dim cod As New ADODB.Recordset
        cod.Open("select * from registroolicodici where codice='" & Rp(Codice) & "'", Conn, 3, 3)
        Numero = Numero + 1
        rs.AddNew()
        rs.Fields("campagna").Value = Parametri.Fields("campagna").Value
        rs.Fields("tiporecord").Value = "I"
        rs.Fields("idpartita").Value = CdblX(idnum.Text)
        rs.Fields("operazionenumero").Value = Numero
        rs.Fields("operazionedata").Value = CDate(pdata(Data))
        rs.Fields("giustificativonumero").Value = Documento
        rs.Fields("giustificativodata").Value = CDate(pdata(Data))
        rs.Fields("codiceoperazione").Value = Codice
        rs.Fields("idcodiceoperazione").Value = If(cod.BOF, 0, cod.Fields("id").Value)
        rs.Fields("categoria").Value = If(Categoria = 0 And Not cod.BOF, cod.Fields("categoriaolio").Value, Categoria)
        If Not prod.BOF Then
            rs.Fields("idproduttore").Value = prod.Fields("idnum").Value
            rs.Fields("fornitoredestinatario").Value = prod.Fields("cognome").Value & " " & prod.Fields("nome").Value
            rs.Fields("codicefiscale").Value = IIf(CON_CF_PI(NullotoVuoto(prod.Fields("codicefiscale").Value)) And NullotoVuoto(prod.Fields("codicefiscale").Value) <> "", NullotoVuoto(prod.Fields("codicefiscale").Value), NullotoVuoto(prod.Fields("partitaiva").Value))
            rs.Fields("tipologiasoggetto").Value = prod.Fields("tipologiasoggetto").Value
            rs.Fields("codicesoggettosian").Value = prod.Fields("codicesoggettosian").Value
        End If
        ' Positive quantities go to the carico columns and negated negatives to scarico; for
        ' example, -1250 olives gives olivescarico 1250. Codes starting with T mark third-party
        ' oil.
        rs.Fields("olivecarico").Value = IIf(Olive > 0, Olive, 0)
        rs.Fields("olivescarico").Value = IIf(Olive < 0, -Olive, 0)
        rs.Fields("oliocarico").Value = IIf(Olio > 0, Olio, 0)
        rs.Fields("olioscarico").Value = IIf(Olio < 0, -Olio, 0)
        rs.Fields("recipientedistoccaggio").Value = Silos
        rs.Fields("origineolive").Value = CdblX(Origineolive.Text)
        rs.Fields("biologico").Value = flagbiologico.Checked
        rs.Fields("inconversione").Value = flaginconversione.Checked
        rs.Fields("estrattoafreddo").Value = estrattoafreddo.Checked
        rs.Fields("contoterzi").Value = Strings.Left(Codice, 1) = "T"
        rs.Update()
        cod.Close()
    End Sub

    ''' <summary>Le righe del registro olio della partita nella griglia della pagina "Destinazione olio".</summary>
    Private Sub RiempiRegistro()
        Dim rs As New ADODB.Recordset
        ' Columns are rebuilt on every call, and saved widths are applied once they exist; rows
        ' follow operation number order.
        griglia.Rows.Clear()
        griglia.Columns.Clear()
        For Each c In {"N. operazione", "Data", "Codice", "Olive carico", "Olive scarico", "Olio carico", "Olio scarico", "Silos", "Inviata"}
            griglia.Columns.Add(c, c)
        Next
        LeggilarghezzaColonne(griglia)
        rs.Open("select * from registroolio where idpartita=" & CdblX(idnum.Text) & " order by operazionenumero", Conn, 3, 3)
        Do Until rs.EOF
            griglia.Rows.Add(rs.Fields("operazionenumero").Value, Format(rs.Fields("operazionedata").Value, "d"), rs.Fields("codiceoperazione").Value, rs.Fields("olivecarico").Value, rs.Fields("olivescarico").Value, rs.Fields("oliocarico").Value, rs.Fields("olioscarico").Value, rs.Fields("recipientedistoccaggio").Value, IIf(rs.Fields("inviata").Value, "Sì", ""))
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    ''' <summary>
    ''' Molitura: prezzo al kg scontato per i kg di olive, iva all'aliquota (solo in lavorazione);
    ''' acquisto olive: kg per prezzo olive.
    ''' </summary>
    Sub CalcoloImporti()
        ' Milling amounts are computed only for entry type index 0; otherwise they are zero. The
        ' discounted unit price is rounded to 0.0001 before multiplying by kg, and the taxable
        ' amount and VAT are rounded to 0.01. Example: 1000 kg, price 0.12, discount 10, rate 10
        ' gives 0.108 per kg, 108.00 taxable, 10.80 VAT and 118.80 total. The olive purchase total
        ' is computed for every type and shown blank when zero.
        Dim imponibilex As Decimal = 0, ivax As Decimal = 0
        If TipoEntrataOlive.SelectedIndex = 0 Then
            imponibilex = Arrot(CdblX(olivekg.Text) * Arrot(CdblX(prezzomolitura.Text) * (1 - CdblX(Sconto.Text) / 100), 0.0001D), 0.01D)
            ivax = Arrot(imponibilex * CdblX(aliquota.Text) / 100, 0.01D)
        End If
        Imponibile.Text = Format(imponibilex, SFormato)
        Iva.Text = Format(ivax, SFormato)
        Importo.Text = Format(imponibilex + ivax, SFormato)
        totaleacquistoolive.Text = zerotoVuoto(Format(CdblX(olivekg.Text) * CdblX(prezzoolive.Text), SFormato))
    End Sub

    ''' <summary>Sansa e acqua prodotte dai kg di olive con le percentuali della configurazione (2 fasi: niente acqua).</summary>
    Sub calcoloproduzionesansaacqua()
        ' Int truncates: 1234 kg at 55 percent gives 678.7, shown as 678. Two-phase processing
        ' uses its own pomace percentage and produces no water.
        If duefasi.Checked Then
            sansaprodotta.Text = Int(CdblX(olivekg.Text) * Nulloto0(Parametri.Fields("sansaperc2fasi").Value) / 100)
            acquaprodotta.Text = 0
        Else
            sansaprodotta.Text = Int(CdblX(olivekg.Text) * Nulloto0(Parametri.Fields("sansaperc").Value) / 100)
            acquaprodotta.Text = Int(CdblX(olivekg.Text) * Nulloto0(Parametri.Fields("acquaperc").Value) / 100)
        End If
        kgsansapro.Text = sansaprodotta.Text
    End Sub

    ''' <summary>Stampa la scheda (PrintDocument1_PrintPage) sulla stampante scelta.</summary>
    Sub StampaSchermo()
        Try
            ' A blank printer choice keeps the default printer; printing errors are shown, not
            ' raised.
            If cmbstampanti.Text <> "" Then PrintDocument1.PrinterSettings.PrinterName = cmbstampanti.Text
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintDocument1.Print()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Oliokg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Oliokg.TextChanged, olivekg.TextChanged
        ' Also runs on olivekg changes. Yield percent is oil over olives: 200 kg from 1250 kg
        ' gives 16.00. With zero olives the yield is left as it was.
        If CdblX(olivekg.Text) <> 0 Then RESA.Text = Arrot(CdblX(Oliokg.Text) * 100 / CdblX(olivekg.Text), 0.01D)
        CalcoloOlioDepositato()
        calcoloproduzionesansaacqua()
    End Sub

    Private Sub Oliokg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Oliokg.LostFocus
        NoteTestata()
    End Sub

    Private Sub btn_auto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_auto.Click
        calcoloproduzionesansaacqua()
    End Sub

    Private Sub TipoEntrataOlive_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipoEntrataOlive.SelectedIndexChanged
        ' Switching to entry type 1 fills the olive price from progressiv only when none is set.
        If TipoEntrataOlive.SelectedIndex = 1 And CdblX(prezzoolive.Text) = 0 Then prezzoolive.Text = progressiv.Fields("prezzoolive").Value
        CalcoloOlioDepositato()
        CalcoloImporti()
        NoteTestata()
    End Sub

    Private Sub TipoEntrataOlive_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipoEntrataOlive.LostFocus
        prezzoolive_LostFocus(sender, e)
    End Sub

    Private Sub aliquota_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles aliquota.TextChanged
        CalcoloImporti()
    End Sub

    Private Sub flagbiologico_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles flagbiologico.CheckedChanged
        ' Checking sets the organic oil price; unchecking leaves the price as it is.
        If flagbiologico.Checked Then prezzoolio.Text = progressiv.Fields("prezzooliobiologico").Value
        NoteTestata()
    End Sub

    Private Sub Note_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles estrattoafreddo.CheckedChanged, databoll.TextChanged, Descrizioneaggiuntivafattura.TextChanged
        NoteTestata()
    End Sub

    Private Sub Registro_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Categoriaolio.TextChanged, causale.SelectedIndexChanged, causale1.SelectedIndexChanged
        ' Only the first causale changes the header notes; all three fields feed the register
        ' rows.
        If sender Is causale Then NoteTestata()
        Registroolio()
    End Sub

    ''' <summary>Tipo e residuo del silos dell'olio depositato, come per il silos molenda.</summary>
    Private Sub contenitore_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles contenitore.TextChanged
        Dim rs As New ADODB.Recordset
        tiposilos.Text = ""
        residuosilos.Text = ""
        rs.Open("select * from anagraficasilos where codice='" & Rp(contenitore.Text) & "'", Conn, 3, 3)
        If Not rs.BOF Then
            tiposilos.Text = DescrizionetipoOlio(rs.Fields("flagconvenzionale").Value, rs.Fields("Flagbiologico").Value, rs.Fields("flagestrattoafreddo").Value, rs.Fields("origineolive").Value, rs.Fields("contoterzi").Value)
            ' The residue is GiacenzaResiduoSilos for this silos, given this lot's id, minus this
            ' lot's deposited kg. The register is rewritten because the deposit rows carry the
            ' silos.
            residuosilos.Text = GiacenzaResiduoSilos("R", contenitore.Text, CdblX(idnum.Text)) - CdblX(oliodepositato.Text)
        End If
        rs.Close()
        Registroolio()
    End Sub

    ' I numeri dei documenti si sbloccano col doppio clic; F2 sulle date mette oggi.
    Private Sub NumeroDocumento_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Autofatturanumolive.DoubleClick, NumAutofattOlio.DoubleClick, NumAutofattOliocollegata.DoubleClick, autofattura.DoubleClick, ddtnumolio.DoubleClick, numbolle.DoubleClick, numfattu.DoubleClick
        ' Document numbers become editable only after a double click.
        DirectCast(sender, TextBox).ReadOnly = False
    End Sub

    Private Sub Data_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataAutofatturaSansa.KeyDown, databoll.KeyDown, datafatt.KeyDown, datalavo.KeyDown, datariti.KeyDown, fatturadataolive.KeyDown
        If e.KeyCode = Keys.F2 Then DirectCast(sender, Control).Text = Today.ToShortDateString
    End Sub

    Private Sub Descrizione_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Descrizioneaggiuntivafattura.KeyDown, descrizione2riga.KeyDown
        If e.KeyCode = Keys.F2 Then TabellaDistinct(sender, "partite", "", True, "")
    End Sub

    Private Sub Nessuna_Azione(ByVal sender As Object, ByVal e As System.EventArgs) Handles Autofatturanumolive.TextChanged, NumAutofattOlio.TextChanged, autofattura.TextChanged, ddtnumolio.TextChanged, numbolle.TextChanged, numfattu.TextChanged, numfatturasansa.TextChanged, DataAutofatturaSansa.TextChanged, datafatt.TextChanged, datalavo.TextChanged, datariti.TextChanged, fatturadataolive.TextChanged, File1.SelectedIndexChanged, Label6.Click, Label6.DoubleClick, TabPage1.Click, TabPage4.Click, idnum.Click

    End Sub

    Private Sub btn_anagrafica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_anagrafica.Click
        If CdblX(Idproduttore.Text) = 0 Then Exit Sub
        Dim f As New FrmAnagrafica
        f.idnum.Text = Idproduttore.Text
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub btn_schedaserbatoio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_schedaserbatoio.Click
        If CdblX(idnum.Text) = 0 Then Exit Sub
        Dim f As New frmRegistroOlioelenco
        ' The register list dialog receives this form and the lot id; the grid is refilled
        ' afterwards because the dialog may change the rows.
        f.f_frmpartita = Me
        f.idpartita.Text = CdblX(idnum.Text)
        f.RiempiGriglia()
        f.ShowDialog()
        f.Dispose()
        RiempiRegistro()
    End Sub

    ''' <summary>Elimina la partita, le sue righe del registro olio e i suoi documenti.</summary>
    Private Sub btn_elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_elimina.Click
        ' Printed register rows block deletion; sent but unprinted rows do not. After
        ' confirmation, the register rows, the invoices and the lot are deleted, and FlagChange is
        ' cleared before closing.
        Dim id As Long = CdblX(idnum.Text)
        If id = 0 Then Exit Sub
        Dim rs As New ADODB.Recordset
        rs.Open("select * from registroolio where definitivo and idpartita=" & id, Conn, 3, 3)
        If Not rs.BOF Then
            MsgBox("Partita non eliminabile perchè il suo registro olio è già stampato", MsgBoxStyle.Critical)
            Exit Sub
        End If
        rs.Close()
        If MsgBox("Confermi l'eliminazione della partita?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Conn.Execute("delete * from registroolio where idpartita=" & id)
        Conn.Execute("delete * from fatture where idpartita=" & id)
        Conn.Execute("delete * from partite where idnum=" & id)
        FlagChange = False
        Me.Close()
    End Sub
End Class
