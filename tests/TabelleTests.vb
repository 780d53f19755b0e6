' Parametri, modalità di pagamento e libro cassa (FrmParametri, frmpagamento, contabilità).
Imports System.Reflection
Imports Oleificio

Public Class TabelleTests
    ' Tabelle > Parametri and the campaign counters, behind "ole": the form loads the
    ' row when it is activated and writes it back on closing.
    Private Shared Sub DaMenu(voce As Func(Of frmmenu, ToolStripMenuItem), nomeForm As String, campo As Func(Of Form, TextBox), cambia As Action(Of Form))
        ' The Dialoghi instance has to stay alive across the menu click, because its timer is what
        ' runs the two actions below once their forms open.
        Using d As New Dialoghi()
            d.Su("frmlogin1", Sub(f)
                                  DirectCast(f, frmlogin1).PasswordTextBox.Text = "ole"
                                  DirectCast(f, frmlogin1).OK.PerformClick()
                              End Sub)
            d.Su(nomeForm, Sub(f)
                               ' The form fills its fields only when it is activated, so this
                               ' waits up to ten seconds for the chosen field to show text; if it
                               ' stays empty, the action goes on anyway and the caller's check of
                               ' what was read fails.
                               Dim fine = Now.AddSeconds(10)
                               Do While campo(f).Text = "" AndAlso Now < fine
                                   Application.DoEvents()
                               Loop
                               ' Closing comes last because closing is what writes the edited row
                               ' back, and the test's checks read the archive only after this.
                               cambia(f)
                               f.Close()
                           End Sub)
            ' The menu form is never shown; only the click handler of the chosen item is run.
            voce(New frmmenu).PerformClick()
        End Using
    End Sub

    <Test> Public Sub ParametroSalvatoLettoDalProgramma()
        Archivio.Nuovo()
        ' The campaign is read before the form opens so it can be compared twice: with what the
        ' form showed on opening, and with the saved row, which must keep the fields the test did
        ' not touch.
        Dim campagna = Module1.Parametri.Fields("campagna").Value, letto As String = Nothing
        DaMenu(Function(m) m.ParametriToolStripMenuItem1, "FrmParametri", Function(f) DirectCast(f, FrmParametri).campagna,
               Sub(x)
                   Dim f = DirectCast(x, FrmParametri)
                   letto = f.campagna.Text
                   f.ragione.Text = "Frantoio Prova srl"
                   f.NCopieDoc.Text = "3"
                   f.StampaIntestazione.Checked = True
               End Sub)
        Check.Equal(campagna, letto, "caricato all'apertura")
        Check.Equal("Frantoio Prova srl", Module1.Parametri.Fields("ragione").Value)
        Check.Equal(3, CInt(Module1.Parametri.Fields("ncopiedoc").Value))
        Check.IsTrue(Module1.Parametri.Fields("stampaintestazione").Value, "casella")
        Check.Equal(campagna, Module1.Parametri.Fields("campagna").Value, "gli altri restano")
    End Sub

    <Test> Public Sub ProgressiviCampagnaSalvati()
        Archivio.Nuovo()
        ' The price is read from the first row of progressivi, whatever its campaign, so the
        ' form's field and the saved row are compared with the same value.
        Dim prezzo = Archivio.Valore("select prezzomolitura from progressivi"), letto As String = Nothing
        DaMenu(Function(m) m.ProgressiviToolStripMenuItem, "frmprogressivi1", Function(f) DirectCast(f, frmprogressivi1).PrezzoMolitura,
               Sub(x)
                   Dim f = DirectCast(x, frmprogressivi1)
                   letto = f.PrezzoMolitura.Text
                   f.fattura.Text = "41"
               End Sub)
        Check.Equal(CDbl(prezzo), CdblX(letto), "caricato all'apertura")
        ' Equal compares numbers by value, so 41 matches whatever numeric type the column returns.
        Check.Equal(41, Archivio.Valore("select fattura from progressivi"), "salvato")
        Check.Equal(CDbl(prezzo), CDbl(Archivio.Valore("select prezzomolitura from progressivi")), "gli altri restano")
    End Sub

    <Test> Public Sub PagamentoSalvatoDaLeRateDiCalcoloScadenze()
        Archivio.Nuovo()
        Using d As New Dialoghi(), f As New frmpagamento
            f.Show()
            f.Codice.Text = "7" : f.Descrizione.Text = "RIBA 30/60/90 FM"
            ' A first save without a number of instalments must be refused with a message, which
            ' Dialoghi records and answers.
            f.btn_salva.PerformClick()
            Check.Equal("Numero rate previste inferiore a 1", d.Messaggi.Last)
            f.Nrate.Text = "3" : f.Scadenzagg.Text = "30" : f.Decorrenza.Text = "60" : f.Frequenzagg.Text = "30" : f.Tiposcadenza1.Text = "1"
            f.btn_salva.PerformClick()
            ' A successful save clears the fields; typing the code again must bring the saved row
            ' back.
            Check.Equal("", f.Descrizione.Text, "campi svuotati")
            f.Codice.Text = "7"
            Check.Equal("RIBA 30/60/90 FM", f.Descrizione.Text, "ricaricato dal codice")
        End Using
        ' Without the new row, the grid holds only the computed instalments, so none is an empty
        ' line in the joined text.
        Dim g As New DataGridView With {.AllowUserToAddRows = False}
        Module1.CalcoloScadenze("15/01/2024", 100, 7, g)
        Dim rate = g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("scadenza").Value & " " & r.Cells("importo").Value)
        ' The amount of 100 is split into three: 33,33 twice and the remainder, 100 - 66,66 =
        ' 33,34, on the last, so the instalments add up to exactly 100.
        Check.Equal("29/02/2024 33,33|31/03/2024 33,33|30/04/2024 33,34", String.Join("|", rate))
    End Sub

    <Test> Public Sub ComuneEliminatoColTastoCanc()
        Archivio.Nuovo()
        Using d As New Dialoghi(), f As New frmcomuni
            f.Show()
            f.filtro.Text = "Bari"
            f.griglia.CurrentCell = f.griglia("denominazione", 0)
            ' OnKeyDown is protected, so it is invoked by reflection to run the grid's own Delete
            ' handling without keyboard focus.
            GetType(DataGridView).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.griglia, New Object() {New KeyEventArgs(Keys.Delete)})
            ' Exactly one message, the confirmation, is expected; Dialoghi answers it Yes when it
            ' offers Yes/No.
            Check.Equal("Sei sicuro di eliminare la riga selezionata?", d.Messaggi.Single())
        End Using
        ' Valore returns Nothing when the query finds no row, so the town must be gone.
        Check.Equal(Nothing, Archivio.Valore("select idcomune from tcomuni where denominazione='Bari'"))
    End Sub

    ' A town typed cell after cell into the grid's new row is one town with all its values.
    <Test> Public Sub ComuneNuovoDallaRigaNuova()
        Archivio.Nuovo()
        Dim prima = CLng(Archivio.Valore("select count(*) from tcomuni"))
        Using f As New frmcomuni
            f.Show()
            ' With a filter that matches no town, row 0 is the new row that the typing goes into.
            f.filtro.Text = "Zaff"
            For Each v In {"denominazione=Zafferana Etnea", "siglaprovincia=CT", "cap=95019", "cfcomune=M139"}
                Digita(f.griglia, v.Split("="c)(0), 0, v.Split("="c)(1))
            Next
        End Using
        ' Four cells typed one after the other must add one row, not one per cell.
        Check.Equal(prima + 1, CLng(Archivio.Valore("select count(*) from tcomuni")), "una riga")
        Check.Equal("CT 95019 M139", Archivio.Valore("select siglaprovincia & ' ' & cap & ' ' & cfcomune from tcomuni where denominazione='Zafferana Etnea'"))
    End Sub

    <Test> Public Sub MovimentiDiCassaSalvatiETrovatiConITotali()
        Archivio.Nuovo()
        ' Printing the grid: empty here, from its first row on in a form opened with rows.
        Dim stampa = GetType(FrmContabilita).GetMethod("StampaToolStripButton_Click", BindingFlags.NonPublic Or BindingFlags.Instance)
        Using f As New FrmContabilita
            f.Show()
            Using d As New Dialoghi()
                ' On an empty grid, printing must show no message box; the messages are joined
                ' into the failure text to show which appeared.
                stampa.Invoke(f, {Nothing, EventArgs.Empty})
                Check.Equal(0, d.Messaggi.Count, "griglia vuota: " & String.Join("|", d.Messaggi))
            End Using
            f.data.Value = #3/10/2024# : f.conto.Text = "OLIO" : f.clifor.Text = "ROSSI" : f.Entrata.Text = "150,50"
            f.SalvaToolStripButton.PerformClick()
            f.data.Value = #3/12/2024# : f.conto.Text = "GASOLIO" : f.Uscita.Text = "40"
            f.SalvaToolStripButton.PerformClick()
            ' The grid of the last entries shows each entry's own amounts only.
            Dim righe = f.griglia.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(2).Value & " " & r.Cells(4).Value & "|" & r.Cells(5).Value)
            ' The newest entry comes first, and each row shows only its own amount, so GASOLIO has
            ' no income and OLIO has no expense.
            Check.Equal("GASOLIO |40,00;OLIO 150,50|", String.Join(";", righe), "ultimi movimenti")
        End Using
        Using f As New FrmContabilita
            f.Show()
            ' The time is taken before printing so that only PDF files written from then on are
            ' searched.
            Dim inizio = Now
            stampa.Invoke(f, {Nothing, EventArgs.Empty})
            ' 12/03 is the date of the newest entry, which is the grid's first row in a form
            ' opened with entries.
            Check.IsFalse(PdfStampato(inizio, "12/03") = "", "stampata la prima riga (12/03)")
        End Using
        Dim aperto As String = Nothing
        Using d As New Dialoghi(), r As New frmcontabilitaRic
            d.Su("FrmContabilita", Sub(m)
                                       Dim c = DirectCast(m, FrmContabilita)
                                       aperto = c.conto.Text & " " & c.clifor.Text & " " & c.Entrata.Text
                                       m.Close()
                                   End Sub)
            r.Show()
            ' The totals cover both entries: 150,50 in, 40,00 out, balance 150,50 - 40,00 =
            ' 110,50.
            Check.Equal("150,50 40,00 110,50", r.TotaleEntrate.Text & " " & r.TotaleUscite.Text & " " & r.Saldo.Text)
            r.Dal.Text = "11/03/2024"
            ' From 11/03 only the 12/03 expense is left, so the balance is -40,00.
            Check.Equal(1, r.Griglia.RowCount, "dal 11/03")
            Check.Equal("-40,00", r.Saldo.Text)
            ' The account filter matches initials: OL keeps OLIO but not GASOLIO, which contains
            ' OL only in the middle.
            r.Dal.Text = "" : r.Conto.Text = "OL"
            Check.Equal("150,50", r.Saldo.Text, "conto per iniziali")
            ' The double-click on column 1 of row 0, the OLIO entry, must open the entry in
            ' FrmContabilita, where the action registered above reads its fields and closes it.
            GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(r.Griglia, New Object() {New DataGridViewCellEventArgs(1, 0)})
        End Using
        Check.Equal("OLIO ROSSI 150,5", aperto, "aperto col doppio clic")
    End Sub
End Class
