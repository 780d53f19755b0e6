' Producers: the card FrmAnagrafica with its search, list print and tax-code calculator
' FormCF_genera, and Module1.CheckProduttore.
Imports System.Reflection
Imports Oleificio

''' <summary>
''' Drives the producer forms the way a user would, filling fields and clicking buttons, then checks
''' the database and the captured message texts. Each test starts with Archivio.Nuovo() so it works
''' on an empty archive. Message boxes and forms opened by a click are caught inside a Dialoghi
''' scope: Messaggi collects the texts, and Su runs a handler on the named form when it opens, so
''' each Su is registered before the click that opens that form. Private event handlers are reached
''' through reflection with NonPublic and Instance flags.
''' </summary>
Public Class ProduttoriTests
    ''' <summary>
    ''' Builds a card that is already shown, with a fixed first name and address and invoicing
    ''' ticked; the caller supplies surname, town and tax code. Show runs first, so anything the
    ''' form fills in on loading is overwritten by these values.
    ''' </summary>
    Private Shared Function Scheda(cognome As String, citta As String, cf As String) As FrmAnagrafica
        Dim f As New FrmAnagrafica
        f.Show()
        f.cognome.Text = cognome : f.Nome.Text = "Mario" : f.Indirizzo.Text = "Via Roma 1" : f.città.Text = citta
        f.codicefiscale.Text = cf : f.Emissionefattura.Checked = True
        Return f
    End Function

    ' A card filled with the code from the calculator ("Calcolo", then "<") and saved,
    ' found by the search (DaDoveVieni 1) and opened with the same fields.
    <Test>
    Public Sub SchedaSalvataERilettaDallaRicerca()
        Archivio.Nuovo()
        ' The tax code is left empty so that the calculator has to supply it.
        Dim f = Scheda("Rossi", "Roma", "")
        f.datanascita.Text = "01/01/1980" : f.Luogonascita.Text = "Roma" : f.telefono.Text = "0921123456"
        f.socio.Checked = True : f.flagbiologico.Checked = True
        Using d As New Dialoghi()
            ' The calculator takes its data from the card. This handler computes the code and
            ' closes the form, and the code reaches the card only when Button1 is clicked below.
            d.Su("FormCF_genera", Sub(c)
                                      CType(c, FormCF_genera).btnCalcola.PerformClick()
                                      c.Close()
                                  End Sub)
            f.CalcoloCF.PerformClick()
        End Using
        f.Button1.PerformClick()
        f.Salvabutt.PerformClick()
        Check.IsFalse(f.Visible, "la scheda si chiude dopo il salvataggio")
        Dim r As New frmanagraficaricerca
        ' DaDoveVieni is a global that the search form reads. It is set before Show, and with
        ' value 1 a double-click opens the card.
        DaDoveVieni = 1
        r.Show()
        ' Typing alone refreshes the grid: the lowercase fragment "ross" matches Rossi, so one row
        ' is expected.
        r.nominativo.Text = "ross"
        Check.Equal(1, r.griglia.RowCount, "trovati")
        Dim letta = ""
        Using d As New Dialoghi()
            d.Su("FrmAnagrafica", Sub(c)
                                      Dim a = CType(c, FrmAnagrafica)
                                      letta = String.Join("|", a.cognome.Text, a.Nome.Text, a.Indirizzo.Text, a.cap.Text, a.città.Text, a.Provincia.Text, a.codicefiscale.Text, a.contr.Text,
                                          a.datanascita.Text, a.Luogonascita.Text, a.telefono.Text, a.socio.Checked, a.flagbiologico.Checked, a.Emissionefattura.Checked,
                                          a.Tipologiasoggetto.Text, a.Statoditta.Text, a.codicesoggettosian.Text)
                                      c.Close()
                                  End Sub)
            ' Calls the private double-click handler with Nothing as its event arguments. The card
            ' it opens is read by the Su handler above and then closed.
            r.GetType().GetMethod("griglia_CellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(r, {r.griglia, Nothing})
        End Using
        r.Close()
        ' The test never typed cap 00118, province RM, contr U, the subject type, the country or
        ' SIAN code 1; the program fills these in by the time the card is reopened.
        Check.Equal("Rossi|Mario|Via Roma 1|00118|Roma|RM|RSSMRA80A01H501U|U|01/01/1980|Roma|0921123456|True|True|True|OL-Olivicultore|IT-Nazionale|1", letta)
    End Sub

    ' Salvabutt_Click_1 refuses an empty surname, a wrong VAT number as tax code, a town not in
    ' tcomuni, each with the program's message, and saves nothing.
    <Test>
    Public Sub SchedaRifiutaCognomeVuotoPartitaIvaErrataCittaIgnota()
        Archivio.Nuovo()
        ' Each case is surname|town|code|expected message; in the first case v(0) is empty.
        ' 12345678903 and 12345678904 differ only in the final check digit, so the second case
        ' fails on that digit alone.
        For Each c In {"|Roma|12345678903|Scheda incompleta", "Bianchi srl|Roma|12345678904|Codice fiscale o partita iva errata",
                       "Bianchi srl|Atlantide|12345678903|Città inesistente o provincia errata in tabella Istat. Obbligatorio per registro olio"}
            Dim v = c.Split("|"c), f = Scheda(v(0), v(1), v(2))
            Using d As New Dialoghi()
                f.Salvabutt.PerformClick()
                Check.Equal(v(3), String.Join("|", d.Messaggi), c)
            End Using
            f.Close()
        Next
        ' None of the three refused cards leaves a row, even though each one is closed afterwards.
        Check.Equal(0, Archivio.Valore("select count(*) from produttori"))
    End Sub

    ' Leaving telefono (VAT number) or codicefiscale warns when another producer has the same one.
    <Test>
    Public Sub AvvisiDoppioniSuTelefonoECodiceFiscale()
        Archivio.Nuovo()
        ' The existing producer holds the same number as both VAT number and tax code, so both
        ' lookups find it.
        Conn.Execute("insert into produttori (idnum, cognome, nome, partitaiva, codicefiscale) values (1, 'Bianchi', 'Luca', '12345678903', '12345678903')")
        Dim f = Scheda("Verdi", "Roma", "12345678903")
        f.partitaiva.Text = "12345678903"
        Using d As New Dialoghi()
            ' The handlers run in this order, and the expected messages follow the same order.
            For Each h In {"telefono_LostFocus", "codicefiscale_LostFocus"}
                f.GetType().GetMethod(h, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
            Next
            Check.Equal("Partita iva già utilizzata nel cliente: Bianchi Luca|Codice fiscale già utilizzata nel cliente: Bianchi Luca", String.Join("|", d.Messaggi))
        End Using
        f.Close()
    End Sub

    ' The calculator on known people: woman (day + 40), short surname, name with four consonants,
    ' apostrophe and accents; a town missing from tcomuni gives no code.
    <Test>
    Public Sub CodiceFiscaleDiPersoneNote()
        Archivio.Nuovo()
        ' Each entry is surname|name|date|town|sex|code. For a woman born on the 15th the day
        ' becomes 15+40=55 (H55). Fo is padded to FOX. The consonants G N F R N C of Gianfranco
        ' give the 1st, 3rd and 4th: GFR. Lowercase napoli still matches. 29/02/1984 gives B69.
        For Each p In {"Bianchi|Maria|15/06/1975|Milano|F|BNCMRA75H55F205O", "Fo|Gianfranco|5/11/1990|Cefalù|M|FOXGFR90S05C421R",
                       "D'Amico|Anna Maria|29/02/1984|napoli|F|DMCNMR84B69F839O", "Rossi|Mario|01/01/1980|Atlantide|M|"}
            Dim v = p.Split("|"c), f As New FormCF_genera
            f.Show()
            ' Only rbFemmina is set, so the M cases rely on the form's default sex.
            f.txtCognome.Text = v(0) : f.txtNome.Text = v(1) : f.txtDataNascita.Text = v(2) : f.comune.Text = v(3) : f.rbFemmina.Checked = v(4) = "F"
            Using d As New Dialoghi()
                f.btnCalcola.PerformClick()
                ' An empty expected code means the town message is expected; otherwise no message
                ' at all.
                Check.Equal(If(v(5) = "", "Comune di nascita inesistente in tabella Istat", ""), String.Join("|", d.Messaggi), p)
            End Using
            Check.Equal(v(5), f.txtCodiceFiscale.Text, p)
            f.Close()
        Next
    End Sub

    ' Module1.CheckProduttore: a complete producer passes; no surname, no address, an unknown
    ' town or a wrong VAT number fail.
    <Test>
    Public Sub CheckProduttoreRifiutaSchedeIncomplete()
        Archivio.Nuovo()
        ' Producer 1 is complete, and each of rows 2 to 5 breaks one rule while keeping the rest,
        ' so each failure is tested on its own.
        Dim ins = "insert into produttori (idnum, cognome, indirizzo, città, provincia, partitaiva, codicefiscale) values "
        Conn.Execute(ins & "(1, 'Rossi', 'Via Roma 1', 'Roma', 'RM', '12345678903', 'RSSMRA80A01H501U')")
        Conn.Execute(ins & "(2, '', 'Via Roma 1', 'Roma', 'RM', '12345678903', '')")
        Conn.Execute(ins & "(3, 'Rossi', '', 'Roma', 'RM', '12345678903', '')")
        Conn.Execute(ins & "(4, 'Rossi', 'Via Roma 1', 'Atlantide', 'RM', '12345678903', '')")
        Conn.Execute(ins & "(5, 'Rossi', 'Via Roma 1', 'Roma', 'RM', '12345678904', '')")
        ' CheckProduttore is called for ids 1 to 5, and its Boolean results are joined with
        ' spaces.
        Check.Equal("True False False False False", String.Join(" ", Enumerable.Range(1, 5).Select(Function(i) CheckProduttore(i))))
    End Sub

    ' BtnStampaScheda prints the card to the PDF printer; a producer with lots is not deleted, one
    ' without is, after the confirmation.
    <Test>
    Public Sub SchedaStampataEdEliminata()
        Archivio.Nuovo()
        Conn.Execute("insert into produttori (idnum, cognome, nome, indirizzo, città, provincia, statoditta) values (1, 'Verdiano', 'Giuseppe', 'Via Garibaldi 3', 'Palermo', 'PA', 'IT-Nazionale')")
        ' This lot refers to producer 1, so it blocks the first deletion attempt.
        Conn.Execute("insert into partite (idnum, idproduttore) values (1, 1)")
        ' inizio is taken before printing so that PdfStampato looks only for a PDF produced after
        ' this moment that contains "Verdiano".
        Dim inizio = Now, f As New FrmAnagrafica
        f.idnum.Text = "1"
        f.Show()
        f.BtnStampaScheda.PerformClick()
        Dim testo = PdfStampato(inizio, "Verdiano")
        Check.IsTrue(testo.Contains("Scheda cliente") AndAlso testo.Contains("Via Garibaldi 3") AndAlso testo.Contains("Cognome/Ragione sociale"), testo)
        Using d As New Dialoghi()
            f.btnEliminaCliente.PerformClick()
            ' Removing the lots between the two clicks turns the refusal into the confirmation,
            ' and the parameterless Dialoghi lets the deletion go ahead.
            Conn.Execute("delete from partite")
            f.btnEliminaCliente.PerformClick()
            Check.Equal("Questo produttore non può essere eliminato perchè incluso in partite|Sei sicuro di voler eliminare questo produttore e tutte le sue partite?", String.Join("|", d.Messaggi))
        End Using
        Check.Equal(0, Archivio.Valore("select count(*) from produttori"))
    End Sub

    ' The card's register movements (Button2, with totals) and deposited oil (Button3: codes T...
    ' with a container, then the balance) in FrmElenco.
    <Test>
    Public Sub MovimentiEOlioDepositato()
        Archivio.Nuovo()
        Conn.Execute("insert into produttori (idnum, cognome, nome, statoditta) values (1, 'Rossi', 'Mario', 'IT-Nazionale')")
        ' The three movements are C4 loading 1000 kg of olives and 150 of oil, T1 loading 500 of
        ' oil, and T2 unloading 120.
        Conn.Execute("insert into registroolio (idproduttore, codiceoperazione, operazionedata, recipientedistoccaggio, olivecarico, oliocarico, olioscarico) values " &
                     "(1, 'C4', '2026-11-02', 'S1', 1000, 150, 0), (1, 'T1', '2026-11-03', 'S1', 0, 500, 0), (1, 'T2', '2026-11-04', 'S1', 0, 0, 120)")
        Dim f As New FrmAnagrafica, righe = ""
        f.idnum.Text = "1"
        f.Show()
        Using d As New Dialoghi()
            d.Su("FrmElenco", Sub(e)
                                  Dim g = CType(e, FrmElenco).griglia
                                  ' Records each opened list's row count and its last row, the
                                  ' totals or balance, separated by "/".
                                  righe &= g.RowCount & ":" & String.Join(" ", g.Rows(g.RowCount - 1).Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)) & "/"
                                  e.Close()
                              End Sub)
            f.Button2.PerformClick()
            f.Button3.PerformClick()
        End Using
        ' Movements total olives 1000, oil loaded 150+500=650, oil unloaded 120. The deposited oil
        ' counts only T codes: 500−120=380, and C4's 150 is left out.
        Check.Equal("5:   1000 0  650 120/5:Giacenza    380 /", righe)
    End Sub

    ' frmAnagraficaElenco: members only, first all of them, then only those with lots this
    ' season (conmolitura), with the season's totals; then "Non soci" alone lists no member.
    <Test>
    Public Sub ElencoAnagraficaSociConMolitura()
        Archivio.Nuovo()
        Conn.Execute("insert into produttori (idnum, cognome, città, socio) values (1, 'Rossi', 'Roma', 1), (2, 'Bianchi', 'Roma', 0), (3, 'Verdi', 'Milano', 1)")
        ' The campaign is taken from Parametri so that the lot falls in the current season.
        Conn.Execute("insert into partite (idnum, idproduttore, campagna, olivekg, oliokg) values (1, 1, '" & Parametri.Fields("Campagna").Value & "', 1000, 150)")
        Dim e As New frmAnagraficaElenco, righe = ""
        e.Show()
        ' With nonsoci cleared, only members are listed.
        e.nonsoci.Checked = False
        Using d As New Dialoghi()
            d.Su("FrmElenco", Sub(f)
                                  righe &= String.Join(";", CType(f, FrmElenco).griglia.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value & " " & r.Cells(8).Value & " " & r.Cells(9).Value)) & "/"
                                  f.Close()
                              End Sub)
            e.conmolitura.Checked = False
            e.btn_ok.PerformClick()
            e.conmolitura.Checked = True
            e.btn_ok.PerformClick()
            e.conmolitura.Checked = False
            e.soci.Checked = False
            e.nonsoci.Checked = True
            e.btn_ok.PerformClick()
        End Using
        ' Each list ends with an empty row and a Totali row counting producers and summing olive
        ' kg. The results are two members and 1000 kg, then Rossi alone, then Bianchi alone with
        ' 0.
        Check.Equal("Rossi  1000;Verdi  0;  ;Totali 2 1000/Rossi  1000;  ;Totali 1 1000/Bianchi  0;  ;Totali 1 0/", righe)
    End Sub
End Class
