Imports Oleificio

Public Class RegistroOlioTests
    ' A silo S1 (extra vergine, Italia, convenzionale, 10 kg iniziali), a producer with SIAN code;
    ' a load A1 of 100,5 kg and an unload S1 of 30 kg saved through frmRegistroOlio.
    Private Shared Sub Registra()
        Archivio.Nuovo()
        Conn.Execute("insert into anagraficasilos (codice, capacità, giacenzainiziale, codicecategoriaolio, origineolive, flagconvenzionale) values ('S1', 1000, 10, 2, 1, true)")
        Conn.Execute("insert into produttori (idnum, cognome, nome, codicefiscale, città, statoditta, tipologiasoggetto, codicesoggettosian) values (7, 'Rossi', 'Mario', '01234567897', 'Cefalù', 'IT', 'FO', 4321)")
        For Each op In {New With {.id = "1", .campo = "Oliocarico", .kg = "100,5", .num = "12"}, New With {.id = "8", .campo = "Olioscarico", .kg = "30", .num = "5/A"}}
            Dim f As New frmRegistroOlio
            f.Show()
            f.idcodiceoperazione.Text = op.id
            f.GiustificativoNumero.Text = op.num
            f.Giustificativodata.Text = Today.AddDays(-1).ToShortDateString
            f.OperazioneData.Text = Today.ToShortDateString
            f.idproduttore.Text = "7"
            f.RecipienteDiStoccaggio.Text = "S1"
            f.Controls(op.campo).Text = op.kg
            Using d As New Dialoghi()
                f.btn_salva_Click(Nothing, Nothing)
                Check.Equal(0, d.Messaggi.Count, String.Join("|", d.Messaggi))
            End Using
            f.Close()
        Next
    End Sub

    Private Shared Function Riga(id As Integer) As String()
        Return CStr(Archivio.Valore("select rigaexport1 & rigaexport2 & rigaexport3 & rigaexport4 from registroolio where id=" & id)).Split(";"c)
    End Function

    ' CreaRigaExportNuova: fixed-width fields, quantities in grams, subject code for FO only.
    <Test>
    Public Sub RigaExportCaricoScarico()
        Registra()
        Dim c = Riga(1), s = Riga(2)
        Check.Equal("01234567897     |0000000001|0000000001|" & Format(Today, "ddMMyyyy") & "|12        |" & Format(Today.AddDays(-1), "ddMMyyyy") & "|A1        |0000004321|          ", String.Join("|", c.Take(9)), "testa carico")
        Check.Equal("S1        |          |          |02|00|01", String.Join("|", c.Skip(11).Take(6)), "silos e categoria")
        Check.Equal("0000000100500|0000000000000", c(22) & "|" & c(23), "olio carico")
        Check.Equal("0000000002|5/A       |S1        |0000000000000|0000000030000", s(2) & "|" & s(4) & "|" & s(6) & "|" & s(22) & "|" & s(23), "scarico")
        Check.Equal("I", c(c.Length - 2), "tipo record")
        Check.Equal("", s(s.Length - 1), "chiude con ;")
        ' A code whose required fields are null shows no optional field and saves.
        Conn.Execute("insert into registroolicodici (id, codice, descrizione, categoriaolio, campiobbligatori) values (90, 'X9', 'Prova', 2, null)")
        Dim f As New frmRegistroOlio
        f.Show()
        f.idcodiceoperazione.Text = "90"
        Check.IsFalse(f.Oliocarico.Visible, "campi nascosti")
        f.OperazioneData.Text = Today.ToShortDateString
        Using d As New Dialoghi()
            f.btn_salva_Click(Nothing, Nothing)
        End Using
        f.Close()
        Check.Equal("X9", Archivio.Valore("select codiceoperazione from registroolio where id=3"), "salvata")
    End Sub

    ' The organic purchase (A1) and sales (S1) registers filtered by producer id show only that
    ' producer's rows (row 0 stays empty).
    <Test>
    Public Sub RegistriBiologiciPerProduttore()
        Archivio.Nuovo()
        Conn.Execute("insert into produttori (idnum, cognome, nome, statoditta) values (7, 'Rossi', 'Mario', ''), (8, 'Bianchi', 'Anna', '')")
        Conn.Execute("insert into registroolio (codiceoperazione, idproduttore, fornitoredestinatario) values ('A1', 7, 'Rossi Mario'), ('A1', 8, 'Bianchi Anna'), ('S1', 7, 'Rossi Mario'), ('S1', 8, 'Bianchi Anna')")
        Conn.Execute("update registroolio set biologico=true, campagna=(select campagna from configurazione)")
        Dim f As New frmRegistroOlioelenco
        f.Show()
        f.filtroproduttore.Text = "7"
        Dim righe As New List(Of String)
        Using d As New Dialoghi()
            d.Su("FrmElenco", Sub(el)
                                  For r = 1 To DirectCast(el, FrmElenco).griglia.RowCount - 1
                                      righe.Add(el.Text & " " & DirectCast(el, FrmElenco).griglia.Item("ragione sociale", r).Value)
                                  Next
                                  el.Close()
                              End Sub)
            f.Button2.PerformClick()
            f.Button3.PerformClick()
        End Using
        f.Close()
        Check.Equal("Registro acquisti Rossi Mario|Registro vendite Rossi Mario", String.Join("|", righe))
    End Sub

    ' frmregistroolioTotali: initial stock plus loads less unloads (GiacenzaResiduoSilos).
    <Test>
    Public Sub GiacenzaSilosDopoCaricoEScarico()
        Registra()
        Dim f As New frmregistroolioTotali
        f.Show()
        Dim r = f.griglia.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells("Codice").Value) = "S1")
        Check.Equal(80.5D, r.Cells("Giacenza").Value, "giacenza")
        Check.Equal(919.5D, r.Cells("Residuo").Value, "residuo")
        Check.Equal(80.5D, f.griglia.Rows(f.griglia.RowCount - 1).Cells("Giacenza").Value, "giacenza totale")
        f.Close()
    End Sub

    ' Frmregistrooliopar: loads configurazione on opening, saves it on closing and the SIAN
    ' lines read the new CUAA through Parametri.
    <Test>
    Public Sub ParametriSianCaricaESalva()
        Archivio.Nuovo()
        Dim letto As String = Nothing
        Using d As New Dialoghi()
            d.Su("Frmregistrooliopar", Sub(f)
                                           letto = DirectCast(f, Frmregistrooliopar).cuaa.Text
                                           DirectCast(f, Frmregistrooliopar).cuaa.Text = "RSSMRA80A01H501U"
                                           f.Close()
                                       End Sub)
            Dim p As New Frmregistrooliopar
            p.ShowDialog()
        End Using
        Check.Equal("01234567897", letto, "caricato")
        Check.Equal("RSSMRA80A01H501U", Parametri.Fields("cuaa").Value, "salvato")
    End Sub

    ' The producer looked up by id: an Italian one with a wrong tax code and no SIAN code stays KO
    ' after both messages; one with no country skips the Italian checks.
    <Test>
    Public Sub ProduttoreControlli()
        Archivio.Nuovo()
        Conn.Execute("insert into produttori (idnum, cognome, nome, codicefiscale, città, statoditta, codicesoggettosian) values (1, 'Rossi', 'Mario', 'XX', 'Cefalù', 'IT', null), (2, 'Bianchi', 'Anna', '01234567897', '', '', 5)")
        Dim f As New frmRegistroOlio
        f.Show()
        Using d As New Dialoghi()
            f.idproduttore.Text = "1"
            f.GetType().GetMethod("idproduttore_LostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.idproduttore, EventArgs.Empty})
            Check.Equal("Codice fiscale errato|Codice soggetto SIAN assente|KO", String.Join("|", d.Messaggi.Distinct()) & "|" & f.okproduttore.Text, "codice fiscale errato")
            f.idproduttore.Text = "2"
            Check.Equal("Bianchi Anna|OK", f.fornitoredestinatario.Text & "|" & f.okproduttore.Text, "senza stato")
        End Using
        f.Close()
    End Sub

    ' The sales invoice of the unload row, its number cleared, takes the next one ("1/", no
    ' letter); printed again from the saved row, it keeps it and its one fatture row (tipo 5).
    <Test>
    Public Sub FatturaVenditaOlioRistampa()
        Registra()
        For i = 1 To 2
            Dim f As New frmRegistroOlio
            f.Show()
            f.id.Text = "2"
            If i = 1 Then f.GiustificativoNumero.Text = ""
            Using d As New Dialoghi()
                f.EmissioneFatturaVenditaOlioToolStripMenuItem.PerformClick()
                Check.Equal("Stampa completata", String.Join("|", d.Messaggi), "messaggi")
                Check.Equal("1/", f.GiustificativoNumero.Text, "numero")
                f.btn_salva_Click(Nothing, Nothing)
            End Using
            f.Close()
        Next
        Check.Equal("1/", Archivio.Valore("select giustificativonumero from registroolio where id=2"), "sulla registrazione")
        Check.Equal(1, Archivio.Valore("select numero from progressivi1 where tipo='IMMEDIATA'"), "progressivo")
        Check.Equal("1|1/", Archivio.Valore("select count(*) & '|' & max(numero) from fatture where tipo=5"), "una riga")
        ' Without the IMMEDIATA counter row the entry is numbered 1 and printed all the same.
        Conn.Execute("delete from progressivi1 where tipo='IMMEDIATA'")
        Dim g As New frmRegistroOlio
        g.Show()
        g.id.Text = "2"
        g.GiustificativoNumero.Text = ""
        Using d As New Dialoghi()
            g.EmissioneFatturaVenditaOlioToolStripMenuItem.PerformClick()
            Check.Equal("Stampa completata|1/", String.Join("|", d.Messaggi) & "|" & g.GiustificativoNumero.Text, "senza progressivo")
        End Using
        g.Close()
        ' The self-invoice of the load row, printed twice with a letter after the numbers: one
        ' fatture row (tipo 3).
        progressiv.Fields("carnumautofattolio").Value = "/C" : progressiv.Update()
        For i = 1 To 2
            Dim f As New frmRegistroOlio
            f.Show()
            f.id.Text = "1"
            Using d As New Dialoghi()
                f.EmissioneAutofatturaAcquistoOliveToolStripMenuItem.PerformClick()
            End Using
            f.Close()
        Next
        Check.Equal("1|12", Archivio.Valore("select count(*) & '|' & max(numero) from fatture where tipo=3"), "una autofattura")
    End Sub

    ' frmRegistroOlioExport: the file holds the unsent lines, the rows become sent and are
    ' refused for change; a second export finds nothing.
    <Test>
    Public Sub ExportScriveESegnaInviate()
        Registra()
        Dim f As New frmRegistroOlioExport
        f.Show()
        Dim file = f.CreaFile()
        Check.Equal("01234567897_1_" & Format(Today, "yyyyMMdd") & "_00001_OPERREGI.txt", IO.Path.GetFileName(file.Replace("\", "/")), "nome")
        Dim righe = IO.File.ReadAllLines(file, System.Text.Encoding.GetEncoding(1252))
        Check.Equal(String.Join(";", Riga(1)) & vbLf & String.Join(";", Riga(2)), String.Join(vbLf, righe), "righe")
        Check.Equal("2|3|1", Archivio.Valore("select count(*) & '|' & sum(numerorecord) & '|' & count(distinct nomefile) from registroolio where inviata"), "inviate")
        Check.Equal(1, Archivio.Valore("select progressivoinvio from configurazione"), "progressivo")
        Using d As New Dialoghi()
            Check.Equal("", f.CreaFile(), "secondo export")
            Check.Equal("Nessuna registrazione da inviare", d.Messaggi.Single(), "messaggio")
        End Using
        f.Close()
        Dim r As New frmRegistroOlio
        r.Show()
        r.id.Text = "1"
        r.Oliocarico.Text = "200"
        Using d As New Dialoghi()
            r.btn_salva_Click(Nothing, Nothing)
            Check.Equal("Registrazione non modificabile perchè già inviata a SIAN", d.Messaggi.Single(), "rifiuto")
        End Using
        Check.Equal(100.5, Archivio.Valore("select oliocarico from registroolio where id=1"), "invariata")
        r.Close()
    End Sub
End Class
