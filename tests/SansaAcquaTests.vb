' Movimenti di acqua e sansa (Frmacqua, Frmsansa), destinazioni e fattura mensile della sansa.
Imports System.Drawing.Printing
Imports Oleificio

''' <summary>
''' Each test rebuilds the archive with Archivio.Nuovo, so the bollaacqua, bollasansa and
''' FATTURASANSA counters start from the seed, and the messages the forms show are read back from
''' the Dialoghi object's Messaggi list.
''' </summary>
Public Class SansaAcquaTests
    <Test> Public Sub AcquaStampaSalvaRileggeEdElimina()
        Archivio.Nuovo()
        Using d As New Dialoghi(), f As New Frmacqua
            f.Show()
            ' PreviewPrintController renders the pages in memory without sending them to a
            ' printer, so the sheet can be printed with no printer attached.
            f.PrintDocument2.PrintController = New PreviewPrintController
            f.quantità.Text = "1500" : f.destinazione.Text = "2" : f.Vettore.Text = "1"
            ' Printing the sheet also stores the movement: it is found later as bolletta number 1
            ' with 1500 kg.
            f.BtnStampaScheda.PerformClick()
            Check.Equal("STAMPA COMPLETATA", d.Messaggi.Last)
            f.quantità.Text = "800" : f.destinazione.Text = "1"
            ' The save takes bolletta 2. Afterwards the copies field is 1, the form offers 3 as
            ' the next number, and progressivi.bollaacqua holds 2, the last number used.
            f.Salvabutt.PerformClick()
            Check.Equal("1", f.ncopie.Text, "copie dopo il salvataggio senza vettore")
            Check.Equal("3", f.numbolletta.Text, "prossimo numero")
            Check.Equal(2, CInt(Archivio.Valore("select bollaacqua from progressivi")))
            ' Setting Idnum reloads that record. Its destination code 2 and carrier code 1 are
            ' shown again as the descriptions of the seeded destinazione rows.
            f.Idnum.Text = CStr(Archivio.Valore("select idnum from acqua where numbolletta=1"))
            Check.Equal("1500", f.quantità.Text)
            Check.IsTrue(f.dest.Text.Contains("Azienda agricola Rossi"), "destinazione")
            Check.IsTrue(f.vett.Text.Contains("Sansificio Esempio"), "vettore")
            ' Only the loaded row, bolletta 1, is deleted, and bolletta 2 stays.
            f.btnEliminaCliente.PerformClick()
            Check.Equal(2, CInt(Archivio.Valore("select numbolletta from acqua")), "resta la seconda")
            Check.Equal(1, CInt(Archivio.Valore("select count(*) from acqua")))
        End Using
    End Sub

    <Test> Public Sub SansaSalvaPassaIlG3ERilegge()
        Archivio.Nuovo()
        Dim g3 As String = Nothing
        Using d As New Dialoghi(), f As New Frmsansa
            ' Saving a pomace movement opens frmRegistroOlio. The handler records operation code,
            ' document number and unloaded kg, then closes the form so the save can finish: "G3 1
            ' 12000" means code G3, bolletta 1 and 12000 kg.
            d.Su("frmRegistroOlio", Sub(r)
                                        Dim reg = DirectCast(r, frmRegistroOlio)
                                        g3 = reg.CodiceOperazione.Text & " " & reg.GiustificativoNumero.Text & " " & reg.sansascarico.Text
                                        r.Close()
                                    End Sub)
            f.Show()
            f.NuovoToolStripButton.PerformClick()
            f.quantità.Text = "12000" : f.destinazione.Text = "1"
            f.Salvabutt.PerformClick()
            Check.Equal("G3 1 12000", g3)
            ' The saved row takes its campagna from the configuration record.
            Check.Equal(Module1.Parametri!campagna.Value, Archivio.Valore("select campagna from sansa"), "campagna")
            Check.Equal("", f.dest.Text, "destinazione svuotata")
            f.Idnum.Text = CStr(Archivio.Valore("select idnum from sansa"))
            Check.Equal("1", f.numbolletta.Text)
            Check.Equal("12000", f.quantità.Text)
            Check.IsTrue(f.dest.Text.Contains("Sansificio Esempio"), "destinazione")
            Check.Equal(1, CInt(Archivio.Valore("select bollasansa from progressivi")))
        End Using
    End Sub

    ''' <summary>
    ''' Frmdestinazioni fills its fields on Show and writes them back on Close. Setting codicetemp
    ''' to 3 selects the seeded row to be overwritten.
    ''' </summary>
    <Test> Public Sub DestinazioniCaricaESalvaAllaChiusura()
        Archivio.Nuovo()
        Dim f As New Frmdestinazioni
        f.Show()
        Check.Equal("Sansificio Esempio srl", f.destinatario1.Text)
        f.codicetemp.Value = 3
        f.destinatario1.Text = "Trasporti Bianchi"
        f.Close()
        Check.Equal("Trasporti Bianchi", Archivio.Valore("select destinatario1 from destinazione where codice=3"))
        ' The count stays at 3, so closing the form updated the existing row and added no empty
        ' one.
        Check.Equal(3, CInt(Archivio.Valore("select count(*) from destinazione")), "nessuna riga 100 vuota")
    End Sub

    ' Fattura sulla stampante PDF; le quattro righe dell'indirizzo del cliente stanno sopra
    ' l'elenco delle bolle, non sovrastampate.
    <Test> Public Sub FatturaSansaSommaIMovimentiDelMese()
        Archivio.Nuovo()
        ' Two movements fall in March (1000 + 500) and one on 1 April falls outside 01/03–31/03,
        ' so the invoice must total 1500 kg.
        For Each m In {"2024-03-01 00:00:00|1000", "2024-03-31 00:00:00|500", "2024-04-01 00:00:00|700"}
            Module1.Conn.Execute("insert into sansa (data, numbolletta, quantità, destinazione) values ('" & m.Split("|"c)(0) & "', 1, " & m.Split("|"c)(1) & ", 1)")
        Next
        ' Producer 5 is the invoice's customer, chosen through TXTdestinazione.
        Module1.Conn.Execute("insert into produttori (idnum, cognome, nome, indirizzo, cap, città, provincia, codicefiscale) values (5, 'Rossi', 'Mario', 'Via Roma 1', '70121', 'Bari', 'BA', 'RSSMRA80A01A662X')")
        ' The invoice's own rate (10%) differs from the campaign's pomace rate (22%).
        Module1.Conn.Execute("update progressivi1 set aliquota=10 where tipo='FATTURASANSA'")
        Dim inizio = Now
        Using d As New Dialoghi(), f As New Frmsansafattura
            f.Show()
            ' The form opens on the current month, from its first day to the end date FineMese
            ' gives.
            Check.Equal(Format(Today, "01/MM/yyyy"), f.Dalladata.Text, "inizio mese")
            Check.Equal(FineMese(f.Dalladata.Text), f.Alladata.Text)
            f.Dalladata.Text = "01/03/2024" : f.Alladata.Text = "31/03/2024" : f.TXTdestinazione.Text = "5"
            f.BtnStampaScheda.PerformClick()
            Check.Equal("1", f.nfattura.Text)
        End Using
        ' The lines of the PDF printed since inizio are split on LF. The riga function returns the
        ' index of the first line holding a text, or -1, so the chain checks that name, town, tax
        ' code and the bolle header come in that order above the first quantity.
        Dim righe = PdfStampato(inizio, "Rif. bolle sansa").Split(CChar(vbLf)).ToList()
        Dim riga = Function(t As String) righe.FindIndex(Function(x) x.Contains(t))
        Check.IsTrue(riga("Rossi Mario") >= 0 AndAlso riga("Rossi Mario") < riga("70121 Bari (BA)") AndAlso riga("70121 Bari (BA)") < riga("P.I. RSSMRA80A01A662X") AndAlso riga("P.I. RSSMRA80A01A662X") < riga("Rif. bolle sansa") AndAlso riga("Rif. bolle sansa") < riga("Kg. 1000"), "indirizzo sopra le bolle: " & String.Join(vbLf, righe))
        Check.Equal(1500.0, CDbl(Archivio.Valore("select quantità from fatture where tipo=4 and numero='1'")))
        ' 45 over 1500 kg is 0.03 per kg. The tax of 4.5 is 45 × 10 / 100, so the invoice's own
        ' 10% rate is used and not 22%.
        Check.Equal(45D, CDec(Archivio.Valore("select imponibile from fatture")))
        Check.Equal("4.5|10.0", Archivio.Valore("select imposta & '|' & aliquota from fatture"))
        ' The FATTURASANSA counter moves to 1, the number shown in nfattura.
        Check.Equal(1, CInt(Archivio.Valore("select numero from progressivi1 where tipo='FATTURASANSA'")))
    End Sub
End Class
