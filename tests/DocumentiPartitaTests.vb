' The documents of a saved lot (Frmpartite), their numbers from progressivi, what they
' record in fatture and on the lot, and what their printed page shows.
Imports Oleificio

Public Class DocumentiPartitaTests

    ' The lot idnum of Rossi Mario on 01/12/2026 (1250 kg of olives milled for 150,00 + 4% iva),
    ' on the form as it shows a loaded lot, or a new lot not saved yet for idnum 0; nuovo starts
    ' a fresh archive with the counters at tens.
    Private Shared Function Lotto(idnum As Integer, Optional nuovo As Boolean = True) As Frmpartite
        If nuovo Then
            Archivio.Nuovo()
            IO.Directory.CreateDirectory(PercorsoArchivio & "/docum")
            Conn.Execute("insert into produttori (idnum,cognome,nome,indirizzo,cap,città,provincia,codicefiscale,contrada) values (7,'Rossi','Mario','Via Olivi 3','90015','Cefalù','PA','RSSMRA80A01H501U','Pizzo')")
            For Each v In "fattura=10 autofattura=20 numautofattolio=30 ddtnumolio=40 bollaacqua=50 ricevuta=60 autofatturanumolive=70 prezzosansa=0.05 aliquotaivasansa=10 aliquotaivaolio=4 aliquotaivaolive=4".Split(" "c)
                progressiv.Fields(v.Split("="c)(0)).Value = Val(v.Split("="c)(1))
            Next
            progressiv.Update()
        End If
        If idnum <> 0 Then Conn.Execute("insert into partite (idnum,progressivo,campagna,idproduttore,databoll,olivekg,contrada) values (" & idnum & "," & idnum & ",'" & Parametri!campagna.Value & "',7,'2026-12-01',1250,'Pizzo')")
        Dim f As New Frmpartite
        f.Idproduttore.Text = "7"
        f.Show()
        f.idnum.Text = idnum
        f.databoll.Text = "01/12/2026"
        f.datafatt.Text = "01/12/2026"
        f.TipoEntrataOlive.SelectedIndex = 0
        f.olivekg.Text = "1250"
        f.ncopie.Text = "0"
        f.prezzomolitura.Text = "0,12"
        f.aliquota.Text = "4"
        Return f
    End Function

    Private Shared Function Valore(conn As ADODB.Connection, sql As String) As Object
        Dim rs As New ADODB.Recordset
        rs.Open(sql, conn, 3, 3)
        Return rs.Fields(0).Value
    End Function

    ' The text of the PDF the invoice report writes (frmfatturamodulo.StampaReport).
    Private Shared Function Modulo() As String
        Return TestoPdf(IO.Path.Combine(My.Application.Info.DirectoryPath, "fatturacorrente.pdf"))
    End Function

    ' The text of the pages the PDF printer writes while a runs, once one shows segno.
    Private Shared Function Stampato(a As Action, segno As String) As String
        Dim prima = IO.Directory.GetFiles(CartellaPdf)
        a()
        Dim t = ""
        For i = 1 To 60
            Threading.Thread.Sleep(500)
            t = String.Join(vbLf, IO.Directory.GetFiles(CartellaPdf).Except(prima).Select(Function(n) TestoPdf(n)))
            If t.Contains(segno) Then Exit For
        Next
        Return t
    End Function

    Private Shared Sub Contiene(testo As String, ParamArray attesi() As String)
        For Each a In attesi
            Check.IsTrue(testo.Contains(a), a & " in:" & vbLf & testo)
        Next
    End Sub

    ' Loading note, then the milling invoice: number after progressivi.fattura, fatture row
    ' tipo 1, number on the lot; a reprint keeps number and row; the next lot takes the next
    ' number, paid in oil (molenda).
    <Test>
    Public Sub BollaEFatturaMolitura()
        Dim f = Lotto(1)
        f.btn_stampaBolla.PerformClick()
        Check.Equal("1", f.numbolle.Text, "bolla")
        Contiene(Modulo(), "Bolla di carico", "Rossi Mario", "1250")
        f.btn_stampa_fattura.PerformClick()
        Check.Equal("11", f.numfattu.Text, "numero")
        Check.Equal(11, Archivio.Valore("select numfattu from partite where idnum=1"), "sulla partita")
        Check.Equal(11, Archivio.Valore("select fattura from progressivi"), "progressivo")
        Check.Equal("11", Archivio.Valore("select numero from fatture where tipo=1 and idpartita=1"), "fatture")
        Check.Equal(150, Archivio.Valore("select imponibile from fatture where idpartita=1"), "imponibile")
        Contiene(Modulo(), "Rossi Mario", "Molitura olive", "1250", "150,00", "156,00", "Numero: 11")
        f.btn_stampa_fattura.PerformClick()
        Check.Equal("11", f.numfattu.Text, "ristampa")
        Check.Equal(1, Archivio.Valore("select count(*) from fatture"), "una riga")
        Dim g = Lotto(2, False)
        g.Percoliocmolenda.Text = "2"
        g.btn_stampa_fattura.PerformClick()
        Check.Equal("12", g.numfattu.Text, "lotto seguente")
        Contiene(Modulo(), "pagato in natura", "25")
        Parametri.Fields("fatturaaccompagnatoria").Value = True
        Parametri.Update()
        Dim h = Lotto(3, False)
        h.olioriti.Text = "200"
        h.btn_stampa_fattura.PerformClick()
        Contiene(Modulo(), "Fattura accompagnatoria", "Numero: 13", "| KG | 200 |")
        f.Dispose()
        g.Dispose()
        h.Dispose()
    End Sub

    ' Self-invoices of the mill for pomace (fatture tipo 4) and deposited oil (tipo 3); the
    ' producer who invoices himself gets his own number and no row.
    <Test>
    Public Sub AutofattureSansaEOlio()
        Dim f = Lotto(1)
        Parametri.Fields("stampaautofatturasansa").Value = True
        Parametri.Update()
        f.kgsansapro.Text = "1000"
        f.btnbtn_stampaautofatturasansa.PerformClick()
        Check.Equal("21", f.autofattura.Text, "autofattura sansa")
        Check.Equal(21, Archivio.Valore("select autofattura from partite where idnum=1"), "sulla partita")
        Check.Equal(50, Archivio.Valore("select imponibile from fatture where tipo=4 and numero='21'"), "fatture")
        Contiene(Modulo(), "Autofattura", "Rossi Mario", "Sansa vergine", "1000", "50,00", "55,00", "Numero: 21")
        f.Oliodepositatototale.Text = "100"
        f.prezzoolio.Text = "5,20"
        f.btn_stampaautofattura.PerformClick()
        Check.Equal("31", f.NumAutofattOlio.Text, "autofattura olio")
        Check.Equal(31, Archivio.Valore("select numautofattolio from partite where idnum=1"), "olio sulla partita")
        Check.Equal(31, Archivio.Valore("select numautofattolio from progressivi"), "progressivo")
        Check.Equal(500, Archivio.Valore("select imponibile from fatture where tipo=3"), "fatture olio")
        Contiene(Modulo(), "Olio extra-vergine", "100", "500,00", "520,00", "Numero: 31")
        Conn.Execute("update produttori set emissionefattura=true")
        f.NumFattOlio.Text = "8"
        f.btn_stampaautofattura.PerformClick()
        Contiene(Modulo(), "Destinatario: " & Parametri!Ragione.Value, "Numero: 8")
        Check.Equal(2, Archivio.Valore("select count(*) from fatture"), "nessuna riga per la fattura del produttore")
        f.Dispose()
    End Sub

    ' Transport notes: oil and pomace given back share ddtnumolio; the water note is numbered
    ' and recorded in acqua as frmacqua's, and printing it again reuses it.
    <Test>
    Public Sub DDTRestituzioni()
        Dim f = Lotto(1)
        f.olioriti.Text = "200"
        f.datariti.Text = "05/12/2026"
        f.btn_stampaddtolio.PerformClick()
        Check.Equal("41", f.ddtnumolio.Text, "DDT olio")
        Check.Equal(41, Archivio.Valore("select ddtnumolio from partite where idnum=1"), "sulla partita")
        Contiene(Modulo(), "Documento di trasporto", "Rossi Mario", "200", "Numero: 41", "05/12/2026")
        f.TabControl1.SelectedTab = f.TabPage2
        f.kgsansapro.Text = "1000"
        f.Button3.PerformClick()
        Check.Equal("41", f.ddtnumolio.Text, "stesso DDT per la sansa")
        Contiene(Modulo(), "Sansa vergine", "1000")
        f.acquaprodotta.Text = "800"
        f.Button1.PerformClick()
        f.Button1.PerformClick()
        Check.Equal(51, Archivio.Valore("select numbolletta from acqua"), "DDT acqua")
        Check.Equal(1, Archivio.Valore("select count(*) from acqua"), "una sola uscita d'acqua")
        Contiene(Modulo(), "Acque di vegetazione", "800", "Numero: 51")
        Dim g = Lotto(2, False)
        g.olioriti.Text = "100"
        g.btn_stampaddtolio.PerformClick()
        Check.Equal("42", g.ddtnumolio.Text, "lotto seguente")
        f.Dispose()
        g.Dispose()
    End Sub

    ' Receipts on the shared counter progressivi.ricevuta, and the producer's declaration, as
    ' the PDF printer writes them.
    <Test>
    Public Sub RicevuteEDichiarazione()
        Dim f = Lotto(1)
        f.ncopie.Text = "1"
        f.TabControl1.SelectedTab = f.TabPage2
        f.kgsansapro.Text = "1000"
        Dim pagina As String
        Using d As New Dialoghi()
            pagina = Stampato(Sub() f.Button2.PerformClick(), "Ricevuta n.")
        End Using
        Check.Equal("61", f.autofattura.Text, "ricevuta sansa")
        Check.Equal(61, Archivio.Valore("select autofattura from partite where idnum=1"), "sulla partita")
        Contiene(pagina, "Ricevuta n. 61 del 01/12/2026", "Rossi Mario", "KG. 1000", "50,00")
        f.TabControl1.SelectedTab = f.TabPage1
        f.prezzoolive.Text = "0,50"
        Using d As New Dialoghi()
            f.btn_stamparicevuta.PerformClick()
        End Using
        Check.Equal("62", f.Autofatturanumolive.Text, "ricevuta olive")
        Check.Equal(62, Archivio.Valore("select ricevuta from progressivi"), "progressivo")
        pagina = Stampato(Sub() f.btn_stampadichiarazione.PerformClick(), "DICHIARAZIONE")
        Contiene(pagina, "DICHIARAZIONE DEL PRODUTTORE", "Rossi Mario", "kg. 1250", "C.da Pizzo")
        f.Dispose()
    End Sub

    ' The olive self-invoice through FrmPartitaAutofatturaOlive, numbered from
    ' progressivi.autofatturanumolive and kept on the lot.
    <Test>
    Public Sub AutofatturaOlive()
        Dim f = Lotto(1)
        f.prezzoolive.Text = "0,80"
        Using d As New Dialoghi()
            d.Su("FrmPartitaAutofatturaOlive", Sub(x) CType(x, FrmPartitaAutofatturaOlive).btn_stampa.PerformClick())
            f.btn_stampaautofatturaolive.PerformClick()
        End Using
        Check.Equal("71", f.Autofatturanumolive.Text, "numero")
        Check.Equal("71", Archivio.Valore("select autofatturanumolive from partite where idnum=1"), "sulla partita")
        Check.Equal(71, Archivio.Valore("select autofatturanumolive from progressivi"), "progressivo")
        Contiene(Modulo(), "Autofattura", "Rossi Mario", "Olive di origine italiana", "1250", "1.000,00", "1.040,00", "Numero: 71")
        f.Dispose()
    End Sub

    ' Attachments: copied into docum\ with the lot's number in front, listed, deleted; none
    ' for a lot not saved.
    <Test>
    Public Sub Allegati()
        Dim f = Lotto(1)
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "analisi.txt")
        IO.File.WriteAllText(file, "acidità 0,3")
        f.TabControl1.SelectedTab = f.TabPage3
        Using d As New Dialoghi()
            d.Scegli(f.OpenFileDialog1, file)
            f.Button9.PerformClick()
        End Using
        Check.Equal("00001_analisi.txt", f.File1.Items(0), "elenco")
        Check.Equal("acidità 0,3", IO.File.ReadAllText(PercorsoArchivio & "/docum/00001_analisi.txt"), "copia")
        f.File1.SelectedIndex = 0
        Using d As New Dialoghi()
            f.Button10.PerformClick()
        End Using
        Check.Equal(0, f.File1.Items.Count, "eliminato")
        Check.IsFalse(IO.File.Exists(PercorsoArchivio & "/docum/00001_analisi.txt"), "file eliminato")
        f.idnum.Text = ""
        Using d As New Dialoghi()
            f.Button9.PerformClick()
            Check.Equal("Scheda non salvata. Impossibile continuare", d.Messaggi.Single(), "non salvata")
        End Using
        f.Dispose()
    End Sub

    ' The linked archive: the oil self-invoice numbered from its progressivi, taxed at the oil
    ' rate (not the pomace one) with its VAT summary row, then its register row and counter
    ' written there.
    <Test>
    Public Sub ArchivioCollegato()
        Dim f = Lotto(1)
        Dim collegato = PercorsoArchivio & "/collegato.mmd"
        IO.File.Copy(PercorsoArchivio & "/oleifici.mmd", collegato)
        Dim c As New ADODB.Connection
        c.Open("DRIVER={Microsoft Access Driver (*.mdb)};PWD=123;DBQ=" & collegato)
        c.Execute("insert into produttori (idnum,cognome,nome,codicefiscale) values (3,'Bianchi','Luca','BNCLCU70A01G273X')")
        c.Execute("update progressivi set numautofattolio=80, carnumautofattolio='/C', aliquotaivasansa=10")
        Parametri.Fields("archiviocollegato").Value = collegato
        Parametri.Update()
        f.TabControl1.SelectedTab = f.TabPage2
        f.datalavo.Text = "02/12/2026"
        f.prezzoolio.Text = "5,20"
        f.idproduttorecollegata.Text = "3"
        f.Olioacquistatoctrasferimento.Text = "150"
        f.Button6.PerformClick()
        Check.Equal("81", f.NumAutofattOliocollegata.Text, "numero")
        Contiene(Modulo(), "Autofattura", "Bianchi Luca", "81/C", "| 150 |", "750,00", "Aliquota: 4", "Imposta: 30,00", "Totale imposta: 30,00", "780,00")
        f.Button5.PerformClick()
        Check.Equal(81, Valore(c, "select numautofattolio from progressivi"), "progressivo collegato")
        Check.Equal("81/C", Valore(c, "select giustificativonumero from registroolio where idpartita=1"), "registro collegato")
        Check.Equal(150, Valore(c, "select oliocarico from registroolio where idpartita=1"), "olio")
        c.Close()
        f.Dispose()
    End Sub

    ' Documents printed on a new lot, which is then saved; "Ritampa fatture" and "Ristampa
    ' DDT olio" on the home grid print them again with the same numbers and one invoice row.
    <Test>
    Public Sub RistampeDallaHome()
        Dim f = Lotto(0)
        f.olioriti.Text = "200"
        f.btn_stampa_fattura.PerformClick()
        f.btn_stampaddtolio.PerformClick()
        Using d As New Dialoghi()
            f.Btn_Salva.PerformClick()
            Dim m = ApriMenu(d)
            m.griglia.Rows(0).Cells(1).Selected = True
            m.RitampaFattureToolStripMenuItem.PerformClick()
            Contiene(Modulo(), "Rossi Mario", "Numero: 11", "156,00")
            m.RistampaDDTOlioToolStripMenuItem.PerformClick()
            Contiene(Modulo(), "Documento di trasporto", "Numero: 41", "200")
            Check.IsTrue(d.Messaggi.Contains("Attenzione, n. 1 documenti verranno stampati. Continuare?"), "conferma")
            m.Dispose()
        End Using
        Check.Equal(11, Archivio.Valore("select numfattu from partite"), "numero")
        Check.Equal(Archivio.Valore("select idnum from partite"), Archivio.Valore("select idpartita from fatture"), "una riga, della partita")
    End Sub
End Class
