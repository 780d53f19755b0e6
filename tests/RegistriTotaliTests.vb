Imports Oleificio

Public Class RegistriTotaliTests
    Private Shared ReadOnly A As Integer = Year(Today)

    ' Three producers (Rossi is a member) and three lots of this campaign: 1000 kg on 05/11 and 2000
    ' kg on 10/11, milled and invoiced, and 500 kg on 20/11 not yet milled.
    Private Shared Sub Partite()
        Archivio.Nuovo()
        Conn.Execute("insert into produttori (idnum, cognome, nome, codicefiscale, partitaiva, indirizzo, città, socio) values (1, 'Rossi', 'Mario', 'RSSMRA', '', 'Via A', 'Cefalù', 1), (2, 'Bianchi', 'Anna', 'BNCNNA', '0123', 'Via B', 'Palermo', 0), (3, 'Verdi', 'Luca', 'VRDLCU', '', 'Via C', 'Termini', 0)")
        Conn.Execute("insert into partite (idnum, progressivo, campagna, idproduttore, numbolle, databoll, datalavo, datafatt, numfattu, tipoentrataolive, tiporitirosansa, causale, olivekg, oliokg, olioriti, sansaprodotta, acquaprodotta, sconto, aliquota, imponibile, iva, importo) values " &
            "(11, 1, '" & A & "', 1, '1', '" & A & "-11-05', '" & A & "-11-06', '" & A & "-11-07', 1, 'lavorazione', 'ritirata', 'LA', 1000, 150, 150, 500, 300, 0, 4, 120, 4.8, 124.8), " &
            "(12, 2, '" & A & "', 2, '2', '" & A & "-11-10', '" & A & "-11-10', '" & A & "-11-12', 2, 'lavorazione', 'ceduta', 'LA', 2000, 300, 250, 1000, 600, 10, 4, 240, 9.6, 249.6), " &
            "(13, 3, '" & A & "', 3, '3', '" & A & "-11-20', null, null, 0, 'lavorazione', '', 'LA', 500, 0, 0, 0, 0, 0, 4, 0, 0, 0)")
        Conn.Execute("insert into fatture (data, numero, tipo, imponibile, imposta, idpartita) values ('" & A & "-11-07', '1', 1, 120, 4.8, 11), ('" & A & "-11-12', '2', 1, 240, 9.6, 12)")
    End Sub

    ' The rows of the FrmElenco that a button of frmPartiteElenco opens, as text.
    Private Shared Function Elenco(f As frmPartiteElenco, bottone As String) As List(Of String())
        Dim righe As New List(Of String())
        Using d As New Dialoghi()
            d.Su("FrmElenco", Sub(x)
                                  For Each r As DataGridViewRow In DirectCast(x, FrmElenco).griglia.Rows
                                      righe.Add(r.Cells.Cast(Of DataGridViewCell).Select(Function(c) NullotoVuoto(c.Value).ToString).ToArray())
                                  Next
                                  x.Close()
                              End Sub)
            CType(f.Controls(bottone), Button).PerformClick()
        End Using
        Return righe
    End Function

    ' The register, list A, list B and the milling sheet show the lots with their sums.
    <Test>
    Public Sub RegistriConSomme()
        Partite()
        Dim f As New frmPartiteElenco
        f.Show()
        Dim r = Elenco(f, "btn_ok")
        Check.Equal("3500", r.Last()(7), "registro: kg olive")
        Check.Equal("12|2000|300|250|50", String.Join("|", r(2)(0), r(2)(7), r(2)(9), r(2)(11), r(2)(12)), "registro: olio depositato")
        r = Elenco(f, "Button4")
        Check.Equal("3500|360|14,4|374,4|450", String.Join("|", r.Last().Skip(4).Take(6).Where(Function(x) x <> "")), "scheda molitura: totali")
        r = Elenco(f, "Button2")
        Check.Equal("3500|450|1750", String.Join("|", r.Last()(4), r.Last()(9), r.Last()(11)), "tipo B: olive, olio, sansa")
        ' Tipo B: pomace "ritirata" (lot 1) under "Sansa ritirata dal produttore", "ceduta" (lot 2)
        ' under "Sansa ceduta al frantoio".
        Dim B = Function(n As String) r.First(Function(x) x(1) = n)
        Check.Equal("|500|1000|", String.Join("|", B("1")(11), B("1")(12), B("2")(11), B("2")(12)), "tipo B: sansa ceduta / ritirata")
        ' Tipo A: the lot not milled keeps its producer lines and is discharged below them.
        r = Elenco(f, "Button1")
        Check.Equal("CF. VRDLCU|Via C|Termini|SCARICO", String.Join("|", r(11)(3), r(12)(3), r(13)(3), r(15)(1)), "tipo A: partita da molire")
        f.btn_annulla.PerformClick()
        Check.IsFalse(f.Visible, "Chiudi")
    End Sub

    ' The date range and the producer filter leave the other lots out.
    <Test>
    Public Sub FiltriDataEProduttore()
        Partite()
        Dim f As New frmPartiteElenco
        f.Show()
        f.dalladata.Text = "06/11/" & A
        f.alladata.Text = "30/11/" & A
        Dim r = Elenco(f, "btn_ok")
        Check.Equal("12|13|2500", String.Join("|", r(0)(0), r(2)(0), r.Last()(7)), "date")
        f.filtroproduttore.Text = "2"
        Check.Equal("Bianchi Anna", f.fornitoredestinatario.Text, "nome produttore")
        r = Elenco(f, "Button4")
        Check.Equal("12|2000", r(0)(0) & "|" & r.Last()(4), "produttore")
        f.Close()
    End Sub

    ' "Ricalcola fattura": the invoiced lots take the current price less their discount.
    <Test>
    Public Sub RicalcolaFattura()
        Partite()
        Dim f As New frmPartiteElenco
        f.Show()
        Using d As New Dialoghi()
            f.Button3.PerformClick()
            Check.Equal("Operazione completata", d.Messaggi.Last(), "messaggio")
        End Using
        ' 2000 kg at 0,12 less 10% = 216,00 + 4% = 8,64.
        Check.Equal("216|8.64|224.64|0.12", Archivio.Valore("select imponibile & '|' & iva & '|' & importo & '|' & prezzomolitura from partite where idnum=12"), "partita")
        Check.Equal("216|8.64", Archivio.Valore("select imponibile & '|' & imposta from fatture where idpartita=12"), "fattura")
        Check.Equal(0D, CDec(Archivio.Valore("select importo from partite where idnum=13")), "partita non fatturata")
        f.Close()
    End Sub

    ' The season totals add up the lots in the dates chosen; Stampa copies them to FrmElenco.
    <Test>
    Public Sub TotaliStagione()
        Partite()
        Dim t As New frmtotali
        t.Show()
        t.Button1.PerformClick()
        Dim V = Function(d As String) String.Join("|", t.griglia.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells(0).Value) = d).Cells.Cast(Of DataGridViewCell).Skip(1).Select(Function(c) NullotoVuoto(c.Value).ToString))
        Check.Equal("3500|1000|2500", V("Totale olive entrate nel frantoio"), "olive entrate")
        Check.Equal("3000|1000|2000", V("Totale olive molite"), "olive molite")
        Check.Equal("450|150|300", V("Quantità olio ottenuto dalla molitura"), "olio")
        Check.Equal("400||", V("   * Olio restituito ai produttori olivicoli"), "olio restituito")
        Check.Equal("1500||", V("Sansa prodotta"), "sansa")
        Check.Equal("374,40||", V("Fatturato"), "fatturato")
        Dim titolo = "", righe = 0
        Using d As New Dialoghi()
            d.Su("FrmElenco", Sub(x)
                                  titolo = x.Text
                                  righe = DirectCast(x, FrmElenco).griglia.RowCount
                                  x.Close()
                              End Sub)
            t.Btn_stampa.PerformClick()
        End Using
        Check.Equal("Oleificio Demo - Totali  - |" & t.griglia.RowCount, titolo & "|" & righe, "stampa")
        ' Stock without dates: the pomace opens at the campaign's stock, every lot's pomace is loaded.
        t.Button2.PerformClick()
        Check.Equal("0|1500|0|1500", V("Sansa"), "giacenza sansa")
        t.dalladata.Text = "08/11/" & A
        t.Button1.PerformClick()
        Check.Equal("2500|0|2500", V("Totale olive entrate nel frantoio"), "dalla data")
        Check.Equal("249,60||", V("Fatturato"), "fatturato dalla data")
        t.Close()
    End Sub
End Class
