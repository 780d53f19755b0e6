Imports Oleificio

Public Class PartiteTests
    ' Archivio con la cartella degli allegati, i silos S1 (proprio), S2 (conto terzi), M1 (molenda),
    ' il produttore 7 completo e l'8 senza codice fiscale né partita iva.
    Private Shared Sub Prepara()
        IO.Directory.CreateDirectory(Archivio.Nuovo() & "/docum")
        Conn.Execute("insert into produttori (idnum, cognome, nome, indirizzo, città, provincia, codicefiscale, tipologiasoggetto, codicesoggettosian) values (7, 'Rossi', 'Mario', 'Via Olivo 2', 'Cefalù', 'PA', '01234567897', 'OL', 4321)")
        Conn.Execute("insert into produttori (idnum, cognome, nome, indirizzo, città, provincia) values (8, 'Bianchi', 'Anna', 'Via Ulivo 3', 'Cefalù', 'PA')")
        Conn.Execute("insert into anagraficasilos (codice, capacità, codicecategoriaolio, origineolive, flagconvenzionale, contoterzi) values ('S1', 1000, 2, 1, true, false), ('S2', 1000, 3, 1, true, true), ('M1', 500, 3, 1, true, false)")
    End Sub

    ' Una partita nuova come la apre "Nuova partita" (Idproduttore, poi Load): 1000 kg di olive, 150 di olio.
    Private Shared Function Nuova(idproduttore As Integer) As Frmpartite
        Dim f As New Frmpartite
        f.Idproduttore.Text = idproduttore
        f.Show()
        f.olivekg.Text = "1000"
        f.datalavo.Text = Today.ToShortDateString
        f.Oliokg.Text = "150"
        Return f
    End Function

    ' Salvata con il numero successivo a progressivi.partita, riaperta dall'id come fa la
    ' griglia della home, modificata e risalvata resta la stessa partita. I kg di olive
    ' cambiati ricalcolano resa, sansa e acqua; l'olio ritirato digitato rifà il bilancio olio.
    <Test>
    Public Sub NuovaSalvataERiaperta()
        Prepara()
        Dim f = Nuova(7)
        Check.Equal("1|lavorazione|0,12|22|" & Today.ToShortDateString, f.progressivo.Text & "|" & f.TipoEntrataOlive.Text & "|" & f.prezzomolitura.Text & "|" & f.aliquota.Text & "|" & f.databoll.Text, "valori iniziali")
        Using d As New Dialoghi()
            f.Btn_Salva.PerformClick()
            Check.Equal(0, d.Messaggi.Count, String.Join("|", d.Messaggi))
        End Using
        Check.IsFalse(f.Visible, "chiusa")
        Check.Equal(1, Archivio.Valore("select partita from progressivi"), "progressivi")
        Dim g As New Frmpartite
        g.idnum.Text = Archivio.Valore("select idnum from partite where progressivo=1")
        Check.Equal("Rossi Mario|1000|150|15,00|" & Today.ToShortDateString, g.Nominativo.Text & "|" & g.olivekg.Text & "|" & g.Oliokg.Text & "|" & g.RESA.Text & "|" & g.datalavo.Text, "riletta")
        g.Show()
        g.Oliokg.Text = "160"
        g.olivekg.Text = "1200"
        Check.Equal("13,33|600|480", g.RESA.Text & "|" & g.sansaprodotta.Text & "|" & g.acquaprodotta.Text, "olive cambiate")
        g.olioriti.Text = "100"
        Dim bilancio = g.grigliabilancioolio.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("codice").Value & " " & r.Cells("carico").Value & " " & r.Cells("scarico").Value)
        Check.Equal("T3 160 |T3  100|T4  60", String.Join("|", bilancio), "bilancio olio")
        Check.IsTrue(g.memorizza(), "risalvata")
        Check.Equal("600|480|100", String.Join("|", {"sansaprodotta", "acquaprodotta", "olioriti"}.Select(Function(c) Archivio.Valore("select " & c & " from partite"))), "sansa, acqua e ritiro salvati")
        Check.Equal(1, Archivio.Valore("select count(*) from partite"), "stessa partita")
        Check.Equal(160, Archivio.Valore("select oliokg from partite"), "olio risalvato")
        Check.Equal(1, Archivio.Valore("select partita from progressivi"), "numero invariato")
        g.Close()
    End Sub

    ' memorizza rifiuta il produttore senza codice fiscale né partita iva (CheckProduttore), la
    ' partita senza kg di olive e l'olio senza data di lavorazione.
    <Test>
    Public Sub SalvataggioRifiutato()
        Prepara()
        Dim f = Nuova(8)
        Using d As New Dialoghi()
            Check.IsFalse(f.memorizza(), "produttore")
            f.Idproduttore.Text = "7"
            f.olivekg.Text = ""
            Check.IsFalse(f.memorizza(), "kg")
            f.olivekg.Text = "1000"
            f.datalavo.Text = ""
            Check.IsFalse(f.memorizza(), "data")
            Check.Equal("Anagrafica produttore incompleta|Kg. olive obbligatori|Data lavorazione obbligatoria", String.Join("|", d.Messaggi))
        End Using
        Check.Equal(0, Archivio.Valore("select count(*) from partite"), "nulla salvato")
        f.Close()
    End Sub

    ' Molitura (prezzo x kg, sconto, iva), resa, molenda, olio ritirato e depositato col suo
    ' importo, sansa e acqua a 3 e a 2 fasi.
    <Test>
    Public Sub Calcoli()
        Prepara()
        Dim f = Nuova(7)
        f.Sconto.Text = "10"
        Check.Equal("108,00|23,76|131,76", f.Imponibile.Text & "|" & f.Iva.Text & "|" & f.Importo.Text, "importi")
        f.Percoliocmolenda.Text = "2"
        Check.Equal("15,00|20|130|0", f.RESA.Text & "|" & f.oliodepositatomolenda.Text & "|" & f.olioriti.Text & "|" & f.Oliodepositatototale.Text, "olio")
        f.olioriti.Text = "100"
        Check.Equal("30|180,00", f.Oliodepositatototale.Text & "|" & f.totaleimportoolio.Text, "depositato")
        Check.Equal("500|400", f.sansaprodotta.Text & "|" & f.acquaprodotta.Text, "3 fasi")
        f.duefasi.Checked = True
        Check.Equal("700|0", f.sansaprodotta.Text & "|" & f.acquaprodotta.Text, "2 fasi")
        f.Close()
    End Sub

    ' Registroolio: olive caricate (T1) e molite (T2), olio ottenuto conto terzi (T3, nel silos per
    ' il deposito T4), olio uscito dal conto terzi (T4), molenda (C4) e olio acquistato (C0) nei silos.
    <Test>
    Public Sub RigheDelRegistroOlio()
        Prepara()
        Dim f = Nuova(7)
        f.chkAggiornaRegistroOli.Checked = True
        f.Percoliocmolenda.Text = "2"
        f.CONTENITOREMOLENDA.Text = "M1"
        f.olioriti.Text = "100"
        f.oliodepositato1.Text = "10"
        f.causale1.SelectedIndex = 1
        f.contenitore.Text = "S1"
        f.contenitore1.Text = "S2"
        Check.IsTrue(f.memorizza(), "salvata")
        Dim righe = Archivio.Valore("select group_concat(codiceoperazione & ' ' & olivecarico & ' ' & olivescarico & ' ' & oliocarico & ' ' & olioscarico & ' ' & recipientedistoccaggio, '|') from (select * from registroolio where idpartita=" & f.idnum.Text & " order by operazionenumero)")
        Check.Equal("T1 1000 0 0 0 |T2 0 1000 0 0 |T3 0 0 10 0 S2|T3 0 0 140 0 |T4 0 0 0 140 |C4 0 0 20 0 M1|C0 0 0 20 0 S1", righe, "righe")
        Check.Equal("7|1|Rossi Mario|OL", Archivio.Valore("select max(operazionenumero) & '|' & min(operazionenumero) & '|' & max(fornitoredestinatario) & '|' & max(tipologiasoggetto) from registroolio"), "soggetto")
        Check.Equal(0, Archivio.Valore("select count(*) from registroolio where rigaexport1=''"), "righe SIAN")
        Check.Equal(7, f.griglia.RowCount, "griglia")
        f.Close()
    End Sub

    ' btn_elimina: la partita e le sue righe del registro olio spariscono, l'altra partita resta.
    <Test>
    Public Sub EliminaPartitaERegistro()
        Prepara()
        For i = 1 To 2
            Dim f = Nuova(7)
            f.chkAggiornaRegistroOli.Checked = True
            f.Btn_Salva.PerformClick()
        Next
        Dim g As New Frmpartite
        g.idnum.Text = Archivio.Valore("select idnum from partite where progressivo=2")
        g.Show()
        Using d As New Dialoghi(MsgBoxResult.Yes)
            g.btn_elimina.PerformClick()
            Check.Equal("Confermi l'eliminazione della partita?", String.Join("|", d.Messaggi))
        End Using
        Check.Equal("1|1", Archivio.Valore("select count(*) & '|' & max(progressivo) from partite"), "partite")
        Check.Equal("0|4", Archivio.Valore("select sum(idpartita not in (select idnum from partite)) & '|' & count(*) from registroolio"), "registro")
    End Sub
End Class
