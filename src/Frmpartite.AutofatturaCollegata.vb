Imports System.Data.OleDb
Imports ADODB
Imports System.Drawing.Printing

Partial Public Class Frmpartite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Issues the olive-oil self-invoice in the linked archive, the Access file named by Parametri
    ''' "archiviocollegato". It reads producer idnum_collegata, that archive's configuration, and
    ''' its progressivi row for the current campagna, and expects each to have a row. It fills a
    ''' frmfatturamodulo and prints it unless NonInviare is checked.
    ''' </summary>
    Public Sub EmissioneAutofatturaOlioCollegata(ByVal idnum_collegata As Long)

        Dim connCollegato As New ADODB.Connection
        connCollegato.Open("DRIVER={Microsoft Access Driver (*.mdb)};PWD=YOUR_DB_PASSWORD;DBQ=" & Parametri.Fields("archiviocollegato").Value)

        Dim Rs_produttorecollegato As New ADODB.Recordset
        Dim Rs_ConfigurazioneCollegato As New ADODB.Recordset
        Dim rs_partite_collegata As New ADODB.Recordset
        Dim rs_progressivicollegata As New ADODB.Recordset
        Dim partita_progressivo_collegat As Integer

        Rs_produttorecollegato.Open("select * from produttori where idnum=" & idnum_collegata, connCollegato, 3, 3)

        Rs_ConfigurazioneCollegato.Open("select * from configurazione", connCollegato, 3, 3)


        ' Single quotes in campagna are doubled so the value fits inside the SQL literal.
        rs_progressivicollegata.Open("select * from progressivi where campagna='" & Replace(NullotoVuoto(Parametri.Fields("campagna").Value), "'", "''") & "'", connCollegato, 3, 3)


        ' A non-zero number already in the box is kept. Otherwise the search starts from the last
        ' number stored in the linked progressivi and counts up until no other partita of the same
        ' databoll year uses it. With 14 stored and 15 taken, the result is 16. The uniqueness
        ' check runs on Conn, the main archive, and the counter is not written back here.
        If CdblX(NumAutofattOliocollegata.Text) = 0 Then
            NumAutofattOliocollegata.Text = rs_progressivicollegata.Fields("numautofattolio").Value
            Do While True
                ' The text is converted to a number for the addition, and the result is assigned
                ' back as text.
                NumAutofattOliocollegata.Text = NumAutofattOliocollegata.Text + 1
                rs_partite_collegata.Open("select * from partite where  idnum<>" & CdblX(idnum.Text) & " and year(databoll)=" & Year(databoll.Text) & " and numautofattoliocollegata=" + NumAutofattOliocollegata.Text, Conn, 3, 3)
                If rs_partite_collegata.BOF() Then
                    rs_partite_collegata.Close()
                    Exit Do
                Else
                    rs_partite_collegata.Close()
                End If
            Loop
        End If
        partita_progressivo_collegat = 1000
        Dim RPT As New frmfatturamodulo()

        With RPT
            .Intestazione1.Text = Rs_ConfigurazioneCollegato.Fields("Ragione").Value
            Dim stringa As String = ""
            Stringa = Stringa & Rs_ConfigurazioneCollegato.Fields("indirizzo").Value & vbNewLine
            Stringa = Stringa & Rs_ConfigurazioneCollegato.Fields("Cap").Value & " " & Rs_ConfigurazioneCollegato.Fields("città").Value & " (" & Rs_ConfigurazioneCollegato.Fields("Provincia").Value & ")" & vbNewLine
            Stringa = Stringa & "P.I. " & Rs_ConfigurazioneCollegato.Fields("PartitaIva").Value & " C.F. " & Rs_ConfigurazioneCollegato.Fields("codicefiscale").Value & vbNewLine
            Stringa = Stringa & Rs_ConfigurazioneCollegato.Fields("Rigatestata1").Value & vbNewLine
            Stringa = Stringa & Rs_ConfigurazioneCollegato.Fields("rigatestata2").Value
            .Intestazione2.Text = Stringa
            .tipodocumento.Text = "Autofattura"

            ' The printed number is the numeric part followed by carnumautofattolio from the
            ' linked progressivi, so 16 with "/C" gives "16/C".
            .Fatturanumero.Text = NumAutofattOliocollegata.Text & rs_progressivicollegata.Fields("carnumautofattolio").Value
            .Fatturadata.Text = databoll.Text
            stringa = ""
            stringa = stringa & RTrim(Rs_produttorecollegato.Fields("Cognome").Value) & " " & RTrim(Rs_produttorecollegato.Fields("Nome").Value) & vbNewLine
            stringa = stringa & RTrim(Rs_produttorecollegato.Fields("indirizzo").Value) & vbNewLine
            stringa = stringa & Rs_produttorecollegato.Fields("Cap").Value & " " & RTrim(Rs_produttorecollegato.Fields("città").Value) & " (" & Rs_produttorecollegato.Fields("Provincia").Value & ")"
            .clientedenominazione.Text = stringa
            .CodCliente.Text = idnum_collegata
            ' Codice fiscale and partita IVA are shown side by side, with nulls turned into empty
            ' strings.
            .Partitaiva.Text = NullotoVuoto(Rs_produttorecollegato.Fields("codicefiscale").Value) & " " & NullotoVuoto(Rs_produttorecollegato.Fields("PartitaIva").Value)
            .descrizione1.Text = "Olio extra-vergine d'oliva di origine italiana"
            .Um1.Text = "KG"
            .Quantita1.Text = Olioacquistatoctrasferimento.Text

            .Descrizione2.Text = Nullotovuoto(Parametri.Fields("Descrizioneautofatturacollegata").Value)
            Dim v As Double
            ' The net unit price treats prezzoolio as VAT-inclusive and divides it by 1 +
            ' rate/100, then passes it through Arrot with step 0.01. At 5.50 and rate 10 this
            ' gives 5.00. The rate comes from progressiv, not from the linked archive.
            v = Arrot(CdblX(prezzoolio.Text) / (1 + (progressiv.Fields("AliquotaIvaOlio").Value / 100)), 0.01D, 0)
            .prezzo1.Text = Format(v, SFormatoL)
            .iva1.Text = progressiv.Fields("AliquotaIvaOlio").Value
            .codiva1.Text = progressiv.Fields("AliquotaIvaOlio").Value
            Dim TotOlio As Double
            ' The line total uses the already rounded net price, so 100 kg at 5.00 gives 500.00.
            ' IvaDocumento then computes the tax at the line's rate, and RigaDocumento records the
            ' line in RPT.
            TotOlio = (CdblX(Olioacquistatoctrasferimento.Text) * v)
            .prezzot1.Text = Format(TotOlio, SFormato)
            .Totaleimponibile.Text = Format(TotOlio, SFormato)

            .totaleimponibile1.Text = Format((TotOlio), SFormato)
            Dim imposta As Double
            imposta = IvaDocumento(RPT, CdblX(.iva1.Text), TotOlio)
            .Imposta1.Text = Format(imposta, SFormato)
            .totalefattura.Text = Format(TotOlio + imposta, SFormato)
            .Totaleimposta.Text = .Imposta1.Text
            RigaDocumento(RPT, .descrizione1.Text, "KG", .Quantita1.Text, v, TotOlio, .iva1.Text)

            Dim vv As String
            vv = ""
            ' Newlines in Contrada become " - " so the declaration stays on one line.
            If Contrada.Text <> "" Then vv = vv & "Dichiaro che le olive indicate provengono dai terreni siti in C.da " & Contrada.Text.Replace(vbNewLine, " - ") & vbNewLine
            vv = vv & "Il sottoscritto dichiara di essere esonerato dall'obbligo della fatturazione ai sensi dell'Art.34 D.P.R. 26/10/1972 N. 633 e successive modifiche" & vbNewLine
            vv = vv & "D.L.196/2003:TUTELA DELLA PRIVACY" & vbNewLine
            vv = vv & "Vi informiamo che i vostri dati anagrafici sono inseriti in una banca dati e vengono utilizzati per fini amministrativi e per adempimento " & vbNewLine & _
           "di obblighi di legge."
            vv = vv & vbNewLine
            vv = vv & vbNewLine
            vv = vv & "IL PRODUTTORE"

            vv = vv & vbNewLine
            vv = vv & vbNewLine
            vv = vv & "___________________________"

            .piepagina.Text = vv
            .annotazioni.Text = Parametri.Fields("annotazioneautofatturasansa").Value
            .PrintDocument1.DefaultPageSettings.PrinterSettings.PrinterName = cmbstampanti.Text
        End With
        ' If a modellofattura.xlsx template exists in filecampione, the document goes through
        ' Stampaxlsx with the copy count from the linked configuration. The PDF is opened when
        ' chk_pdf is checked and the file exists. Without the template, RPT prints its own report
        ' with the same copies and printer.
        If Not NonInviare.Checked Then
            If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.xlsx") Then

                Stampaxlsx(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.xlsx", RPT, Nothing, cmbstampanti.Text, False, "", False, Rs_ConfigurazioneCollegato.Fields("NCopieDoc").Value, False)
                If chk_pdf.Checked And System.IO.File.Exists(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.pdf") Then System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.pdf")
            Else
                RPT.NCopie = Rs_ConfigurazioneCollegato.Fields("NCopieDoc").Value
                RPT.Nomestampante = cmbstampanti.Text
                RPT.StampaReport()
            End If
        End If
        Rs_produttorecollegato.Close()
        Rs_ConfigurazioneCollegato.Close()
        rs_progressivicollegata.Close()
        connCollegato.Close()

        RPT.Dispose()

    End Sub

    Private Sub TabPage2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub RESA_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RESA.DoubleClick


    End Sub

    Private Sub RESA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RESA.LostFocus
        ' Oil kg comes from olive kg times yield percent, truncated: 1250 kg at 14.5 gives 181,
        ' from 181.25.
        Oliokg.Text = Int(CdblX(olivekg.Text) * CdblX(RESA.Text) / 100)
    End Sub

    Private Sub RESA_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RESA.TextChanged

    End Sub

    Private Sub Importo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Importo.LostFocus
        ' Derives the molitura price per kg by dividing Importo by 1.04 and by olive kg, with
        ' Arrot step 0.0001. For example, 520 with 1000 kg gives 0.5.
        prezzomolitura.Text = Arrot(CdblX(Importo.Text) / 1.04 / CdblX(olivekg.Text), 0.0001D, 0)
    End Sub

    Private Sub Importo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Importo.TextChanged

    End Sub

    Private Sub Label63_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label63.Click

    End Sub

    ''' <summary>
    ''' Double-clicking the label unlocks Importo for manual entry; the labels at 541 and 630 do the
    ''' same for RESA and sansaprodotta.
    ''' </summary>
    Private Sub Label63_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label63.DoubleClick
        Importo.Enabled = True
    End Sub

    Private Sub Label15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label15.Click

    End Sub

    Private Sub Label15_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label15.DoubleClick
        RESA.Enabled = True
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Registra_Regitro_olio_collegata()

    End Sub

    ''' <summary>
    ''' Runs only when some oil is transferred and the linked archive file exists. The producer's
    ''' Emissionefattura flag, read from the linked archive, chooses between an invoice on the
    ''' producer's behalf and the self-invoice above. This connection is used only to read that
    ''' flag.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If CdblX(Olioacquistatoctrasferimento.Text) = 0 Then Exit Sub
        If System.IO.File.Exists(Parametri.Fields("archiviocollegato").Value) Then
            Dim connCollegato As New ADODB.Connection
            connCollegato.Open("DRIVER={Microsoft Access Driver (*.mdb)};PWD=YOUR_DB_PASSWORD;DBQ=" & Parametri.Fields("archiviocollegato").Value)

            Dim rs_partite_collegata As New ADODB.Recordset
            Dim rs_progressivicollegata As New ADODB.Recordset
            Dim Rs_produttorecollegato As New ADODB.Recordset
            Dim idproduttorecollegatas As Double
            idproduttorecollegatas = CdblX(idproduttorecollegata.Text)
            Rs_produttorecollegato.Open("select * from produttori where idnum=" & Val(idproduttorecollegatas), connCollegato, 3, 3)
            If Rs_produttorecollegato.Fields("Emissionefattura").Value Then
                EmissioneFatturaContoProduttorecollegata(idproduttorecollegatas)
            Else
                EmissioneAutofatturaOlioCollegata(idproduttorecollegatas)
            End If
            Rs_produttorecollegato.Close()
            connCollegato.Close()
        End If

    End Sub

    ''' <summary>
    ''' Sets FlagChange, then looks up the producer in the main archive and stops with a warning if
    ''' none is found. A document is printed only when Parametri enables stampaautofatturasansa;
    ''' Emissionefattura decides which document.
    ''' </summary>
    Public Sub btn_stampaautofatturasansa_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbtn_stampaautofatturasansa.Click
        FlagChange = True
        Dim produttore As New ADODB.Recordset
        produttore.Open("select * from produttori where idnum=" & Val(Idproduttore.Text), Conn, 3, 3)
        If produttore.EOF Then
            produttore.Close()
            MsgBox("Produttore non trovato.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If produttore.Fields("Emissionefattura").Value Then
            If Parametri.Fields("stampaautofatturasansa").Value Then EmissioneFatturaContoProduttoreSansa()
        Else
            If Parametri.Fields("stampaautofatturasansa").Value Then EmissioneAutofatturasansa()
        End If
        produttore.Close()


    End Sub


    Private Sub categoriaoliodepositato_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles categoriaoliodepositato.TextChanged
        Registroolio()
    End Sub

    ''' <summary>
    ''' Shows the progressivo of the partita already holding the typed invoice number in the year of
    ''' datafatt. The label stays blank when the number is free, and only the first match is shown.
    ''' </summary>
    Private Sub testNumerofattura_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles testNumerofattura.TextChanged
        Dim RS_testo As New ADODB.Recordset
        RS_testo.Open("select * from partite where year(datafatt)=" & Year(datafatt.Text) & " and numfattu=" & CdblX(testNumerofattura.Text), Conn, 3, 3)
        lbl_testnumerofattura.Text = ""
        If Not RS_testo.BOF Then
            lbl_testnumerofattura.Text = RS_testo.Fields("progressivo").Value
        End If
        RS_testo.Close()

    End Sub

    ''' <summary>
    ''' Restoring the default text fires its TextChanged handler, which rebuilds the header notes.
    ''' </summary>
    Private Sub btn_ripristinadescddt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ripristinadescddt.Click
        Descrizionerestituzioneolio.Text = Parametri.Fields("Descrizionerestituzioneolio").Value
    End Sub

    ''' <summary>
    ''' Clearing the box fires the shared TextChanged handler, so the combined total is recomputed.
    ''' </summary>
    Private Sub totalesansamolenda_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totalesansamolenda.DoubleClick
        sender.text = ""
    End Sub

    Private Sub totalesansamolenda_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totalesansamolenda.TextChanged

    End Sub

    ''' <summary>
    ''' One handler serves all three boxes, so a change in any of them refreshes Tot_ac_olio_sa_mol
    ''' with the sum of the three, each read through CdblX.
    ''' </summary>
    Private Sub totaleimportoolio_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totaleimportoolio.TextChanged, totalesansamolenda.TextChanged, totaleacquistoolive.TextChanged
        Tot_ac_olio_sa_mol.Text = CdblX(totaleimportoolio.Text) + CdblX(totalesansamolenda.Text) + CdblX(totaleacquistoolive.Text)
    End Sub


    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click

    End Sub

    Private Sub Label14_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label14.DoubleClick
        sansaprodotta.Enabled = True
    End Sub


    ''' <summary>
    ''' Checking the flag loads the campaign oil price from progressiv. Unchecking leaves the price
    ''' as it is. Either way the header notes are rebuilt.
    ''' </summary>
    Private Sub FlagConvenzionale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagConvenzionale.CheckedChanged
        If FlagConvenzionale.Checked Then prezzoolio.Text = progressiv.Fields("prezzoolio").Value
        NoteTestata()
    End Sub

    ''' <summary>
    ''' Builds the header notes in a fixed order. First comes the molitura reference, only for entry
    ''' type 0, with the temperature when cold-extracted. Then the organic text, the Descrizionedop
    ''' text for origin 12, the extra description, oil kg obtained, returned oil, deposited oil, and
    ''' finally DescrizioneFatt1. It writes to noteintestata only while chk_Variazionenoteintestata
    ''' is unchecked, and always returns the text.
    ''' </summary>
    Private Function NoteTestata(Optional ByVal DaSansa As Boolean = False) As String
        Dim RS_produttore As New ADODB.Recordset
        NoteTestata = ""
        If TipoEntrataOlive.SelectedIndex = 0 Then
            NoteTestata = NoteTestata & "Riferimento molitura n. " & progressivo.Text & " del " & databoll.Text & vbNewLine
            If estrattoafreddo.Checked Then NoteTestata = NoteTestata & "Modalità molitura: estratto a freddo (Temperatura " & temperatura.Text & "°)" + vbNewLine
        End If

        If flagbiologico.Checked AndAlso Parametri.Fields("Descrizionerestituzioneoliobiologico").Value <> "" Then
            NoteTestata = NoteTestata & Parametri.Fields("Descrizionerestituzioneoliobiologico").Value & vbNewLine
        End If

        If Origineolive.Text = "12" Then
            NoteTestata = NoteTestata & Parametri.Fields("Descrizionedop").Value & vbNewLine
        End If

        If Descrizioneaggiuntivafattura.Text <> "" Then NoteTestata = NoteTestata & Descrizioneaggiuntivafattura.Text & vbNewLine

        If CdblX(Oliokg.Text) <> 0 Then NoteTestata = NoteTestata & "Olio ottenuto dalla lavorazione Kg. " & CdblX(Oliokg.Text) & vbNewLine

        ' When called with DaSansa, the returned-oil line is dropped if no oil was deposited.
        ' Otherwise that line appears whenever olioriti is non-zero.
        If Not (DaSansa And CdblX(oliodepositatomolenda.Text) = 0) Then
            If CdblX(olioriti.Text) <> 0 Then
                Dim AppDesc As String = ""
                If Descrizionerestituzioneolio.Text <> "" Then AppDesc = Descrizionerestituzioneolio.Text
                AppDesc = AppDesc & " kg. " & CdblX(olioriti.Text) & vbNewLine
                NoteTestata = NoteTestata & AppDesc

            End If
        End If

        ' Mid from position 6 drops the first five characters of causale, so "ABCD Deposito"
        ' contributes "Deposito".
        If Not CdblX(Oliodepositatototale.Text) = 0 Then NoteTestata = NoteTestata & Mid(causale.Text, 6) & " Olio Kg. " & Oliodepositatototale.Text & vbNewLine
        If Parametri.Fields("DescrizioneFatt1").Value <> "" Then NoteTestata = NoteTestata & Parametri.Fields("DescrizioneFatt1").Value & vbNewLine

        If Not chk_Variazionenoteintestata.Checked Then
            noteintestata.Text = NoteTestata
        End If

        Return NoteTestata
    End Function

    ''' <summary>
    ''' An origin change updates the description and the oil registry. For origin 12 it also loads
    ''' the campaign price, then rebuilds the notes.
    ''' </summary>
    Private Sub Origineolive_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Origineolive.TextChanged
        d_origineolive.Text = DescrizioneOrgineOlive(sender.text)
        Registroolio()
        If CdblX(Origineolive.Text) = 12 Then prezzoolio.Text = progressiv.Fields("prezzoolio").Value
        NoteTestata()
    End Sub

    Private Sub temperatura_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles temperatura.TextChanged
        NoteTestata()
    End Sub

    Private Sub Descrizionerestituzioneolio_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Descrizionerestituzioneolio.TextChanged
        NoteTestata()
    End Sub

    ''' <summary>
    ''' Any key typed in the notes marks them as hand-edited, so later NoteTestata calls stop
    ''' overwriting them.
    ''' </summary>
    Private Sub noteintestata_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles noteintestata.KeyPress

        chk_Variazionenoteintestata.Checked = True
    End Sub

    Private Sub noteintestata_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noteintestata.TextChanged

    End Sub

    ''' <summary>
    ''' Clears the hand-edited mark first so that NoteTestata writes the regenerated text back into
    ''' the box.
    ''' </summary>
    Private Sub btn_aggiornanoteintestata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_aggiornanoteintestata.Click
        chk_Variazionenoteintestata.Checked = False

        NoteTestata()

    End Sub

    Private Sub grigliabilancioolio_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grigliabilancioolio.CellContentClick

    End Sub

End Class
