Imports System.Reflection
Imports Oleificio

Public Class MagazzinoTests
    ' Two articles made with frmMagazzinoAnagrafica; a producer, a 3-instalment term and the
    ' document layout beside the archive.
    Private Shared Sub Articoli()
        IO.File.Copy(My.Application.Info.DirectoryPath & "/Parammod.bia", Archivio.Nuovo() & "/Parammod.bia")
        Conn.Execute("insert into produttori (idnum, cognome, nome, indirizzo, città) values (7, 'Rossi', 'Mario', 'Via Olivo 1', 'Cefalù')")
        Conn.Execute("insert into pagamento (codice, descrizione, nrate, tiposcadenza1, scadenzagg, decorrenza, frequenzagg, contanti) values (5, 'Tre rate 30/60/90', 3, 0, 30, 60, 30, 0)")
        Dim a As New frmMagazzinoAnagrafica
        a.Show()
        For Each r In {({"OL5", "Olio extravergine lattina 5 l", "24,40", "1", "LT", "5"}), ({"SAP", "Sapone all'olio", "11", "2", "", ""})}
            a.btn_nuovo.PerformClick()
            a.codice.Text = r(0) : a.descrizione.Text = r(1) : a.prezzo.Text = r(2) : a.codiceiva.Text = r(3)
            a.um.Text = "PZ" : a.quantità.Text = "100" : a.um_r_o.Text = r(4) : a.quantitaequivalente.Text = r(5)
            a.btn_salva.PerformClick()
        Next
        Check.Equal(2, a.Griglia.RowCount, "articoli")
        a.Close()
    End Sub

    ' The cart as the program fills it: each code through FrmMagazzinoDatiScarico (2 lattine, 1 sapone),
    ' on a new unload form or on the one given.
    Private Shared Function Carrello(Optional c As frmMagazzinoScarico = Nothing) As frmMagazzinoScarico
        Dim q As String = ""
        If c Is Nothing Then c = New frmMagazzinoScarico : c.Show()
        Using d As New Dialoghi()
            d.Su("FrmMagazzinoDatiScarico", Sub(f) DirectCast(f, FrmMagazzinoDatiScarico).quantità.Text = q)
            d.Su("FrmMagazzinoDatiScarico", Sub(f) DirectCast(f, FrmMagazzinoDatiScarico).btn_ok.PerformClick())
            For Each r In {({"OL5", "2"}), ({"SAP", "1"})}
                c.codicearticolo.Text = r(0) : q = r(1)
                c.btn_aggiungi.PerformClick()
            Next
        End Using
        Return c
    End Function

    ' A document saved (not printed) from the cart on the 3-instalment term with the discount given
    ' (none by default), no oil register entry for its 10 litres; the unload it leads to is left.
    ' Buttons on modal forms are pressed through BeginInvoke so that the dialogs they open get answered.
    Private Shared Function Documento(Optional sconto As String = "") As frmMagazzinoScarico
        Articoli()
        Dim c = Carrello()
        c.idanagrafica.Text = "7"
        Using d As New Dialoghi(MsgBoxResult.No)
            d.Su("frmfattura", Sub(f)
                                   Dim ff = DirectCast(f, frmfattura)
                                   ff.datafattura.Text = "15/01/2025" : ff.idpagamento.Text = "5" : ff.Sconto.Text = sconto
                                   ff.BeginInvoke(New Action(AddressOf ff.btn_salvanonstampa.PerformClick))
                               End Sub)
            d.Su("FrmMagazzinoScaricoDati", Sub(f) DirectCast(f, FrmMagazzinoScaricoDati).btn_annulla.PerformClick())
            c.btn_documento.PerformClick()
            Check.Equal("Effettuare l'inserimento nel REGISTRO OLIO?", String.Join("|", d.Messaggi), "messaggi")
        End Using
        Return c
    End Function

    ' Totals of a two-line cart; the unload (with a DDT typed) writes storico, moves stock and
    ' empties vendite; a following unload without document has no document type in storico.
    <Test>
    Public Sub CarrelloTotaliEScarico()
        Articoli()
        Dim c = Carrello()
        Check.Equal(2, c.griglia.RowCount, "righe")
        Check.Equal("59,80", c.Totaleeuro.Text, "totale")
        Check.Equal("10", c.tot_lt.Text, "litri per il registro olio")
        c.ScontoL.Text = "1"
        Check.Equal("58,80", c.Totaleeuro.Text, "totale scontato")
        c.tipodocumento.Text = "DDT" : c.numerodoc.Text = "4"
        Using d As New Dialoghi()
            d.Su("FrmMagazzinoScaricoDati", Sub(f) DirectCast(f, FrmMagazzinoScaricoDati).btn_scarico.PerformClick())
            c.btn_scarico.PerformClick()
        End Using
        Check.Equal("2|0", Archivio.Valore("select count(*) & '|' & (select count(*) from vendite) from storico where idmovimento=1 and quantita>0"), "storico e vendite")
        Check.Equal(98, Archivio.Valore("select quantità from magazzinoanagrafica where codice='OL5'"), "giacenza")
        Check.Equal(0, c.griglia.RowCount, "carrello vuoto")
        Carrello(c)
        Using d As New Dialoghi()
            d.Su("FrmMagazzinoScaricoDati", Sub(f) DirectCast(f, FrmMagazzinoScaricoDati).btn_scarico.PerformClick())
            c.btn_scarico.PerformClick()
        End Using
        Check.Equal("DDT4|DDT4||", String.Join("|", Enumerable.Range(1, 4).Select(Function(i) Archivio.Valore("select tipodocumento & numerodoc from storico where id=" & i))), "documento nello storico")
        c.Close()
    End Sub

    ' MemFattura writes header, lines and three instalments (CalcoloScadenze) and hands the
    ' number back to the cart; net 40,00 + 10,00, VAT 8,80 + 1,00.
    <Test>
    Public Sub MemFatturaRigheERate()
        Dim c = Documento()
        Check.Equal("1|IMMEDIATA|7", Archivio.Valore("select numdoc & '|' & tipodocumento & '|' & idanagrafica from fatture1"), "testata")
        Check.Equal(59.8D, Archivio.Valore("select nettodapagare from fatture1"), "netto")
        Check.Equal("2|Sapone all'olio", Archivio.Valore("select count(*) & '|' & max(descrizione) from fatturedett"), "righe")
        Check.Equal(59.8D, Archivio.Valore("select sum(quantita*prezzo) from fatturedett"), "importo righe")
        Check.Equal(3, Archivio.Valore("select count(*) from partitario"), "rate")
        Check.Equal(59.8D, Archivio.Valore("select sum(totale) from partitario"), "somma rate")
        Check.Equal(#2/15/2025#, CDate(Archivio.Valore("select min(scadenza) from partitario")), "prima scadenza")
        Check.Equal(#4/15/2025#, CDate(Archivio.Valore("select max(scadenza) from partitario")), "ultima scadenza")
        Check.Equal(1, Archivio.Valore("select numero from progressivi1 where tipo='IMMEDIATA'"), "progressivo")
        Check.Equal("1|7|IMMEDIATA", c.numerodoc.Text & "|" & c.idanagrafica.Text & "|" & c.tipodocumento.Text, "dati per lo scarico")
        c.Close()
    End Sub

    ' Edit lines (FrmElenco, Flag 520, from a double click in the archive): each cell edited is
    ' written to its own line, twice on the same line too; a new line takes its id at once; Insert
    ' on the empty row moves no line.
    <Test>
    Public Sub ArchivioModificaRighe()
        Archivio.Nuovo()
        Conn.Execute("insert into produttori (idnum, cognome, nome) values (7, 'Rossi', 'Mario')")
        Conn.Execute("insert into fatture1 (id, tipodocumento, numdoc, datadoc, idanagrafica) values (1, 'DDT', 4, '2025-01-10', 7), (2, 'IMMEDIATA', 1, '2025-01-15', 7)")
        Conn.Execute("insert into fatturedett (id, idfattura, descrizione, quantita, prezzo) values (1, 1, 'Olio', 2, 24.4), (2, 2, 'Sapone', 1, 11)")
        Dim r As New frmRichiamaRistampa
        r.Show()
        r.dalladata.Text = "01/01/2025"
        r.ok.PerformClick()
        Dim inserisci As String = ""
        Using d As New Dialoghi()
            d.Su("FrmElenco", Sub(f)
                                  Dim g = DirectCast(f, FrmElenco).griglia
                                  For Each c In {({"descrizione", "0", "Olio extravergine"}), ({"Quantita", "0", "3"}), ({"descrizione", "1", "Tappo"}), ({"Quantita", "1", "5"})}
                                      Digita(g, c(0), CInt(c(1)), c(2))
                                  Next
                                  g.CurrentCell = g.Item("descrizione", g.RowCount - 1)
                                  Try
                                      f.GetType().GetMethod("griglia_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {g, New KeyEventArgs(Keys.Insert)})
                                  Catch ex As TargetInvocationException
                                      inserisci = ex.InnerException.Message
                                  End Try
                                  f.Close()
                              End Sub)
            GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(r.griglia, New Object() {New DataGridViewCellEventArgs(1, 0)})
        End Using
        Check.Equal("1 Olio extravergine 3.0|2 Sapone 1.0", Archivio.Valore("select idfattura & ' ' & descrizione & ' ' & quantita from fatturedett where id=1") & "|" & Archivio.Valore("select idfattura & ' ' & descrizione & ' ' & quantita from fatturedett where id=2"), "righe")
        Check.Equal("1|1|Tappo|5.0", Archivio.Valore("select count(*) & '|' & max(idfattura) & '|' & max(descrizione) & '|' & max(quantita) from fatturedett where id>2"), "riga nuova")
        Check.Equal("", inserisci, "Insert sulla riga vuota")
        r.Close()
    End Sub

    ' A document with discount "10%" is saved with it; the archive lists it; a reprint
    ' (printed on the PDF printer) keeps its number, lines, discount, net and instalments; the
    ' register shows it.
    <Test>
    Public Sub ArchivioRistampaERegistro()
        Documento("10%").Close()
        Check.Equal("10.0|53.82|53.82", Archivio.Valore("select sconto & '|' & nettodapagare & '|' & (select sum(totale) from partitario) from fatture1"), "sconto 10%")
        Dim r As New frmRichiamaRistampa
        r.Show()
        r.dalladata.Text = "01/01/2025"
        r.ok.PerformClick()
        Check.Equal("1|Rossi Mario|53,82", r.griglia.Item("NUMDOC", 0).Value & "|" & r.griglia.Item("CLIENTE", 0).Value & "|" & r.griglia.Item("NETTODAPAGARE", 0).Value, "elenco")
        r.griglia.CurrentCell = r.griglia.Item(1, 0)
        ' The layout moved 10 mm left (code 5): the grey band from 12 to 198 mm keeps its width,
        ' so it still crosses x 176 mm (pixel 499 at 72 dpi) between y 110 and 130 mm.
        Dim modello = PercorsoArchivio & "/Parammod.bia"
        IO.File.WriteAllText(modello, IO.File.ReadAllText(modello).Replace(vbLf & "5;0;", vbLf & "5;-10;"))
        Dim letto As String = ""
        Using d As New Dialoghi()
            d.Su("frmfattura", Sub(f)
                                   Dim ff = DirectCast(f, frmfattura)
                                   letto = ff.Nfattura.Text & "|" & ff.datafattura.Text & "|" & CdblX(ff.nettodapagare.Text)
                                   ff.BeginInvoke(New Action(AddressOf ff.btn_stampa.PerformClick))
                               End Sub)
            Dim inizio = Now
            r.Button3.PerformClick()
            ' Prices with VAT, as stored, under "Prezzi iva inclusa" (checked by default).
            Check.IsTrue(Text.RegularExpressions.Regex.IsMatch(PdfStampato(inizio, "Sapone"), "24,4000 +48,8000"), "prezzi iva inclusa")
            Dim pdf = New IO.DirectoryInfo(CartellaPdf).GetFiles("*.pdf").OrderBy(Function(x) x.LastWriteTime).Last().FullName
            Dim png = IO.Path.Combine(PercorsoArchivio, "pagina")
            Process.Start("pdftoppm", "-r 72 -png -singlefile """ & pdf & """ """ & png & """").WaitForExit()
            Using b As New Drawing.Bitmap(png & ".png")
                Dim grigi = Enumerable.Range(312, 57).Count(Function(y) b.GetPixel(499, y).ToArgb() = Drawing.Color.LightGray.ToArgb())
                Check.IsTrue(grigi > 5, "fascia grigia a 176 mm: " & grigi)
            End Using
            Check.IsTrue(d.Messaggi(0).StartsWith("Numero documento non consecutivo"), d.Messaggi(0))
        End Using
        Check.Equal("1|15/01/2025|53,82", letto, "documento riletto")
        Check.Equal("1|1|2|3|0", Archivio.Valore("select count(*) & '|' & max(numdoc) & '|' & (select count(*) from fatturedett where descrizione<>'') & '|' & (select count(*) from partitario) & '|' & (select count(*) from vendite where sottocassan=9) from fatture1"), "dopo la ristampa")
        Check.Equal("10.0|53.82|53.82", Archivio.Valore("select sconto & '|' & nettodapagare & '|' & (select sum(totale) from partitario) from fatture1"), "sconto dopo la ristampa")
        Check.Equal(1, Archivio.Valore("select numero from progressivi1 where tipo='IMMEDIATA'"), "progressivo")
        r.Close()
        Dim g As New FrmFattureElenco
        g.Show()
        g.dalladata.Text = "01/01/2025"
        g.ok.PerformClick()
        Check.Equal("15/01/2025|1|FATTURA|Rossi Mario|53,82", String.Join("|", {0, 1, 2, 3, 6}.Select(Function(i) g.griglia.Item(i, 0).Value)), "registro")
        g.Close()
    End Sub
End Class
