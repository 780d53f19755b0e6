Imports ADODB
Imports System.IO
Partial Public Class Frmpartite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and prints the lot's delivery document on a frmfatturamodulo instance, filling its
    ''' header, recipient, notes, one goods row and footer from the producer record, Parametri and
    ''' the form's controls. Nothing happens when olive kg are zero. When the producer's
    ''' emissionefattura flag is set and numdocbollaproduttore is not blank, the document is a
    ''' transport note headed with the producer and addressed to the mill; in every other case it is
    ''' a loading note headed with the mill and addressed to the producer.
    ''' </summary>
    Private Sub btn_stampaBolla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_stampaBolla.Click
        ' Set before any exit, so a number assigned to numbolle below counts as an unsaved change
        ' of the lot.
        FlagChange = True
        If CdblX(olivekg.Text) = 0 Then
            Exit Sub
        End If

        Dim ricproduttori As New Recordset
        ricproduttori.Open("select * from produttori where idnum=" & Val(Idproduttore.Text), Conn, 3, 3)

        ' With no number yet, the search starts from the BollettaCarico counter and steps up until
        ' no lot of the current campaign has that NumBolle. Example: counter 41, with lots already
        ' numbered 42 and 43, gives 44. Only the text box receives the number here.
        If CdblX(numbolle.Text) = 0 Then
            numbolle.Text = progressiv("BollettaCarico").Value
            Dim rstpartite1 As New Recordset
            Do While True
                numbolle.Text = CDbl(numbolle.Text) + 1
                rstpartite1.Open("select * from partite where campagna='" & Parametri("Campagna").Value & "' and NumBolle='" & numbolle.Text & "'", Conn, 3, 3)
                If rstpartite1.BOF Then
                    rstpartite1.Close()
                    Exit Do
                End If
                rstpartite1.Close()
            Loop
        End If
        ' With NonInviare checked the number is still assigned, but nothing is built or printed.
        If NonInviare.Checked = True Then
            ricproduttori.Close()
            Exit Sub
        End If
        Dim report As New frmfatturamodulo
        Dim respbolla As New Recordset
        Dim intesta As String

        intesta = ""


        ' The same two-part test (the producer issues documents and has given a document number)
        ' drives every producer-versus-mill choice below. Here it picks the header: line one is
        ' the producer's name and line two the address, with P.I. and C.F. lines only when those
        ' fields are not blank.
        If ricproduttori!emissionefattura.Value And Not numdocbollaproduttore.Text.Trim = "" Then
            intesta = ""
            intesta = intesta & RTrim(ricproduttori!Cognome.Value) & " " & RTrim(ricproduttori!Nome.Value) & vbCrLf
            report.Intestazione1.Text = intesta
            intesta = RTrim(ricproduttori!indirizzo.Value) & vbCrLf & ricproduttori!Cap.Value & " " & RTrim(ricproduttori!città.Value) & " (" & ricproduttori!Provincia.Value & ")" & vbCrLf
            If RTrim(NullotoVuoto(ricproduttori!PartitaIva.Value)) <> "" Then intesta = intesta & "P.I. " & RTrim(NullotoVuoto(ricproduttori!PartitaIva.Value)) & vbCrLf
            If RTrim(NullotoVuoto(ricproduttori!codicefiscale.Value)) <> "" Then intesta = intesta & "C.F. " & RTrim(NullotoVuoto(ricproduttori!codicefiscale.Value))
        Else
            ' Mill header from Parametri: the company name, then the address, the tax codes and
            ' the two free header lines.
            intesta = ""
            intesta = intesta & Parametri("Ragione").Value & vbCrLf
            report.Intestazione1.Text = intesta
            intesta = Parametri("indirizzo").Value & vbCrLf
            intesta = intesta & Parametri("Cap").Value & " " & Parametri("città").Value & " (" & Parametri("Provincia").Value & ")" & vbCrLf
            intesta = intesta & "P.I. " & Parametri("PartitaIva").Value & " C.F. " & Parametri("codicefiscale").Value & vbCrLf
            intesta = intesta & Parametri("Rigatestata1").Value & vbCrLf
            intesta = intesta & Parametri("rigatestata2").Value
        End If
        report.Intestazione2.Text = intesta
        ' The recipient block is the other party: the mill when the producer issues the document,
        ' otherwise the producer, whose P.I. and C.F. are always printed.
        If ricproduttori!emissionefattura.Value And Not numdocbollaproduttore.Text.Trim = "" Then
            intesta = ""
            intesta = intesta & Parametri("Ragione").Value & vbCrLf
            intesta = intesta & Parametri("indirizzo").Value & vbCrLf
            intesta = intesta & Parametri("Cap").Value & " " & Parametri("città").Value & " (" & Parametri("Provincia").Value & ")" & vbCrLf
            report.clientedenominazione.Text = intesta
            intesta = Parametri("PartitaIva").Value & " C.F. " & Parametri("codicefiscale").Value
            report.Partitaiva.Text = intesta
        Else
            intesta = ""
            intesta = intesta & Trim(ricproduttori!COGNOME.Value) & " " & Trim(ricproduttori!NOME.Value) & vbCrLf
            intesta = intesta & Trim(ricproduttori!indirizzo.Value) & vbCrLf
            intesta = intesta & (ricproduttori!Cap.Value + " " + Trim(ricproduttori!città.Value) + " " + ricproduttori!provincia.Value & vbCrLf)

            report.clientedenominazione.Text = intesta
            intesta = ricproduttori!PartitaIva.Value & " C.F. " & ricproduttori!codicefiscale.Value
            report.Partitaiva.Text = intesta
        End If
        If ricproduttori!emissionefattura.Value And Not numdocbollaproduttore.Text.Trim = "" Then
            report.tipodocumento.Text = "Bolla di trasporto"
        Else
            report.tipodocumento.Text = "Bolla di carico"
        End If
        ' Transport notes carry the producer's own document number; loading notes carry numbolle.
        If ricproduttori!emissionefattura.Value And Not numdocbollaproduttore.Text.Trim = "" Then
            report.Fatturanumero.Text = numdocbollaproduttore.Text
        Else
            report.Fatturanumero.Text = numbolle.Text
        End If
        report.Fatturadata.Text = databoll.Text
        intesta = ""
        ' Transport notes state own-account carriage. Loading notes name Olivericda, when it is
        ' filled, and say whether the olives were received for the producer or the buyer according
        ' to ProduttoreSN; with Olivericda blank nothing is added here.
        If ricproduttori!emissionefattura.Value And Not numdocbollaproduttore.Text.Trim = "" Then
            intesta = intesta & "Trasporto di Olive di origine italiana " & IIf(flagbiologico.Checked, "biologiche", "") & " per  conto proprio "
        Else
            If Trim(Olivericda.Text) <> "" Then intesta = intesta & "Olive ricevute  da " & RTrim(Olivericda.Text) & " per conto di (" & IIf(ProduttoreSN.Checked, "Produttore", "Acquirente") & ")"
            If Trim(Olivericda.Text) = "" Then
            End If
        End If

        ' The farming line is always added, and the extra invoice description follows it on the
        ' same line with no separator.
        intesta = intesta & "Olive provenienti da agricoltura " & IIf(flagbiologico.Checked, "biologica", "convenzionale")
        intesta = intesta & Descrizioneaggiuntivafattura.Text & vbCrLf

        intesta = intesta & vbCrLf
        ' The form's own header notes go only on loading notes.
        If Not (ricproduttori!emissionefattura.Value And Not numdocbollaproduttore.Text.Trim = "") Then
            intesta = intesta & noteintestata.Text
        End If
        report.Notetestata.Text = intesta
        ' One goods row with the olive kg; the price, discount and VAT cells stay blank because
        ' the note carries no amounts.
        report.griglia.Rows.Add()
        report.griglia.Rows(report.griglia.RowCount - 1).Cells("codice").Value = ""
        If ricproduttori!emissionefattura.Value And Not numdocbollaproduttore.Text.Trim = "" Then
            report.griglia.Rows(report.griglia.RowCount - 1).Cells("descrizione").Value = "Olive di origine italiana " & IIf(flagbiologico.Checked, "biologica", "")
        Else
            report.griglia.Rows(report.griglia.RowCount - 1).Cells("descrizione").Value = "Olive di origine italiana ricevute in conto " & Me.TipoEntrataOlive.Text
        End If
        report.griglia.Rows(report.griglia.RowCount - 1).Cells("um").Value = "KG"
        report.griglia.Rows(report.griglia.RowCount - 1).Cells("quantita").Value = olivekg.Text
        report.griglia.Rows(report.griglia.RowCount - 1).Cells("prezzou").Value = ""
        report.griglia.Rows(report.griglia.RowCount - 1).Cells("prezzot").Value = ""
        report.griglia.Rows(report.griglia.RowCount - 1).Cells("sconto").Value = ""
        report.griglia.Rows(report.griglia.RowCount - 1).Cells("codiceiva").Value = ""
        Dim altrotesto As String = ""
        ' This footer choice tests emissionefattura alone, without the document number. A producer
        ' with the flag but no number therefore gets a loading note whose footer cites the
        ' producer's accompanying note from fatturanumolive and fatturadataolive.
        If ricproduttori.Fields!Emissionefattura.Value Then
            altrotesto = altrotesto & "Bolla di Accompagnamento del produttore delle olive n. " & _
                                    Me.fatturanumolive.Text & " del " & Me.fatturadataolive.Text

            altrotesto = altrotesto & vbCrLf
        Else
            altrotesto = altrotesto & "Soggetto produttore agricolo esonerato dalla Bolla di Accompagnamento ai sensi art. 4, comma 4 del "
            altrotesto = altrotesto & "DPR 627 del 6-10-78 e DPR 472/96 e successive modifiche ed integrazioni. "
        End If

        ' The producer's declaration and signature line follow both footer variants.
        altrotesto = altrotesto & vbCrLf
        altrotesto = altrotesto & "Il sottoscritto dichiara sotto la propria responsabilità di avere rispettato i tempi di decadenza "
        altrotesto = altrotesto & "dei principi attivi utilizzati nella propria coltura e di avere osservato le adeguate condizioni "
        altrotesto = altrotesto & "igieniche per la raccolta ed il trasporto delle olive. "

        altrotesto = altrotesto & vbCrLf
        altrotesto = altrotesto & vbCrLf
        altrotesto = altrotesto & "IL PRODUTTORE" & vbCrLf
        altrotesto = altrotesto & vbCrLf
        altrotesto = altrotesto & "___________________________" & vbCrLf
        report.piepagina.Text = altrotesto
        ' A modellofattura.xlsx template in filecampione under the program folder selects printing
        ' through Stampaxlsx, with the chosen printer and number of copies. When chk_pdf is
        ' checked and the PDF path passed along exists afterwards, that file is opened. Without
        ' the template, the report form prints itself.
        If Me.NonInviare.Checked = False Then

            If File.Exists(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.xlsx") = True Then
                Call Stampaxlsx(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.xlsx", report, Nothing, cmbstampanti.Text, chk_pdf.Checked, My.Application.Info.DirectoryPath & "\filecampione\modellofattura.pdf", False, CInt(CdblX(ncopie.Text)), False)
                If chk_pdf.Checked And File.Exists(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.pdf") = True Then
                    Process.Start(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.pdf")
                End If

            Else
                report.NCopie = CShort(CdblX(ncopie.Text))
                report.Nomestampante = cmbstampanti.Text
                report.StampaReport()
            End If
        End If
        ' The report form is disposed whether or not it printed.
        report.Dispose()
        ricproduttori.Close()

    End Sub


    ''' <summary>
    ''' Two-phase processing changes the percentages used for pomace and water, so both are
    ''' recalculated.
    ''' </summary>
    Private Sub duefasi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles duefasi.CheckedChanged

        calcoloproduzionesansaacqua()
    End Sub
    ''' <summary>
    ''' Issues the milling invoice for the lot. It needs a valid datafatt and entry type index 0;
    ''' any other entry type leaves without invoicing. Retained oil picks the invoice kind: molenda
    ''' kg give a molenda invoice, otherwise Parametri chooses between an accompanying invoice and a
    ''' cash milling invoice. Except after the accompanying invoice, the oil register is then
    ''' rewritten, because its document references use numfattu.
    ''' </summary>
    Public Sub btn_stampa_fattura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_stampa_fattura.Click
        FlagChange = True
        If Not IsDate(datafatt.Text) Then
            Exit Sub
        End If
        If Me.TipoEntrataOlive.SelectedIndex <> 0 Then
            Exit Sub
        End If

        Dim ricproduttori As New Recordset
        Dim ricpartite As New Recordset
        ricproduttori.Open("select * from produttori where idnum=" & Val(Idproduttore.Text), Conn, 3, 3)
        ' With no number yet, the search starts from the fattura counter and steps up until no
        ' other lot uses that number in the year of datafatt, so numbering restarts each year.
        ' Example: counter 15, with 16 already taken this year, gives 17.
        If CdblX(numfattu.Text) = 0 Then
            numfattu.Text = progressiv("fattura").Value
            Do While True
                numfattu.Text = CDbl(numfattu.Text) + 1
                ricpartite.Open("select * from partite where  idnum<>" & CdblX(idnum.Text) & " and year(datafatt)=" & Year(datafatt.Text) & " and numfattu=" & numfattu.Text, Conn, 3, 3)
                If ricpartite.BOF Then
                    ricpartite.Close()
                    Exit Do
                Else
                    ricpartite.Close()
                End If
            Loop
        End If
        ricproduttori.Close()

        If CdblX(oliodepositatomolenda.Text) <> 0 Then
            EmissioneFatturaMolenda()
        Else
            If Parametri.Fields!fatturaaccompagnatoria.Value Then
                fatturaaccompagnatoria()
                ' Return skips the register rewrite below.
                Return
            Else
                EmissioneFatturaMolituradenaro()
            End If
        End If
        Registroolio()
    End Sub

    Private Sub prezzomolitura_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prezzomolitura.TextChanged
        CalcoloImporti()
    End Sub

    Private Sub Sconto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sconto.TextChanged
        CalcoloImporti()
    End Sub

    ''' <summary>
    ''' Retained oil (molenda) is olive kg times Percoliocmolenda percent, rounded half up by Int(x
    ''' + 0.5). Example: 1250 kg at 1.5 gives 18.75, then 19.25, so 19 kg. Oliokg_TextChanged also
    ''' handles this event.
    ''' </summary>
    Private Sub olivekg_TextChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles olivekg.TextChanged
        oliodepositatomolenda.Text = Int(CdblX(olivekg.Text) / 100 * CdblX(Percoliocmolenda.Text) + 0.5)
        CalcoloImporti()
    End Sub

    Private Sub Percoliocmolenda_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Percoliocmolenda.KeyDown

    End Sub

    Private Sub Percoliocmolenda_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Percoliocmolenda.KeyPress

    End Sub

    ''' <summary>
    ''' Same molenda formula. For milling, the returned oil is produced oil minus molenda (200 - 19
    ''' = 181); for other entry types it is zero. Writing olioriti fires olioriti_TextChanged, which
    ''' recomputes the deposit.
    ''' </summary>
    Private Sub Percoliocmolenda_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Percoliocmolenda.TextChanged
        oliodepositatomolenda.Text = Int(CdblX(olivekg.Text) / 100 * CdblX(Percoliocmolenda.Text) + 0.5)

        If Me.TipoEntrataOlive.SelectedIndex = 0 Then
            olioriti.Text = CdblX(Oliokg.Text) - CdblX(oliodepositatomolenda.Text)
        Else
            olioriti.Text = 0
        End If

        CalcoloOlioDepositato()
        CalcoloImporti()
    End Sub

    ''' <summary>
    ''' Oil left in deposit is what is neither returned, retained as molenda nor in the second
    ''' deposit: 200 - 181 - 19 - 0 = 0. The register is rewritten because its quantities come from
    ''' these fields.
    ''' </summary>
    Private Sub olioriti_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles olioriti.TextChanged
        olioritiratopoduttore.Text = olioriti.Text
        oliodepositato.Text = CdblX(Oliokg.Text) - CdblX(olioriti.Text) - CdblX(oliodepositatomolenda.Text) - CdblX(oliodepositato1.Text)
        CalcoloOlioDepositato(True)
        Registroolio()
    End Sub

    Private Sub Oliodepositatototale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Oliodepositatototale.TextChanged
        ' The value of deposited oil at prezzoolio is shown only for milling with a nonzero total;
        ' otherwise the field is blank.
        If Me.TipoEntrataOlive.SelectedIndex = 0 And CdblX(Oliodepositatototale.Text) <> 0 Then
            totaleimportoolio.Text = Format((CdblX(Oliodepositatototale.Text) * CdblX(prezzoolio.Text)), SFormato)
        Else
            totaleimportoolio.Text = ""
        End If
        NoteTestata(False)
    End Sub
    Private Sub contenitore_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles contenitore.KeyDown
        ' F2 opens the silos lookup for the container field.
        If e.KeyCode = Keys.F2 Then
            Call tabellasilos(sender)

        End If
    End Sub
End Class
