' Confezionamento conto terzi (FrmConfezionamento); dal menu: codici soggetto SIAN da
' Excel, registrazioni e anagrafiche "non inviate", totali da un CSV del SIAN.
Imports System.Reflection
Imports ClosedXML.Excel
Imports Oleificio

Public Class ConfezionamentoTests
    ' Button1 con T5: le schede frmRegistroOlio salvano T5, TL e T9; F2 elenca i lotti; Button2
    ' stampa la bolla. Olio biologico: TL e T9 lo restano (campi 21 e 22 dei codici TL/TL1), il
    ' lotto è uno solo.
    <Test>
    Public Sub ConfezionamentoCreaT5TLT9EStampaBolla()
        Archivio.Nuovo()
        Conn.Execute("insert into anagraficasilos (codice, capacità, giacenzainiziale, codicecategoriaolio, origineolive, flagbiologico) values ('S1', 1000, 500, 2, 1, true)")
        Conn.Execute("insert into produttori (idnum, cognome, nome, codicefiscale, città, statoditta, tipologiasoggetto, codicesoggettosian, origineolive) values (7, 'Rossi', 'Mario', '01234567897', 'Cefalù', 'IT', 'FO', 4321, 1)")
        Dim errori As New List(Of String), inizio = Now
        Using d As New Dialoghi(), f As New FrmConfezionamento
            d.Su("frmRegistroOlio", Sub(r)
                                        DirectCast(r, frmRegistroOlio).btn_salva_Click(Nothing, Nothing)
                                        If r.Visible Then errori.Add(String.Join("|", d.Messaggi)) : r.Close()
                                    End Sub)
            f.Show()
            f.chk_t5.Checked = True
            f.idproduttore.Text = "7"
            f.biologico.Checked = True
            f.giustificativodata1.Text = Today.ToShortDateString : f.giustificativonumero1.Text = "T5/1"
            f.Giustificativodata.Text = Today.ToShortDateString : f.GiustificativoNumero.Text = "9"
            f.RecipienteDiStoccaggio.Text = "S1" : f.lotto.Text = "L1"
            f.Confezionatocarico.Text = "100" : f.Olioscarico.Text = "91,6"
            f.Button1.PerformClick()
            Check.Equal("", String.Join("/", errori), "salvate")
            Check.Equal("Operazione completata", d.Messaggi.Last, "fine")
            Dim lotti As String = Nothing
            d.Su("FrmListaGen", Sub(l)
                                    lotti = String.Join("|", CType(l, FrmListaGen).Lista.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Descrizione").Value))
                                    l.Close()
                                End Sub)
            f.GetType().GetMethod("lotto_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.lotto, New KeyEventArgs(Keys.F2)})
            Check.Equal("|L1", lotti, "F2 lotti")
            f.cmbstampanti.Text = "PDF"
            f.Button2.PerformClick()
        End Using
        Check.Equal("T5 T5/1 91.6 0 0 0  -1|TL  0 91.6 100 0 L1 -1|T9 9 0 0 0 100 L1 -1", Archivio.Valore("select group_concat(codiceoperazione & ' ' & giustificativonumero & ' ' & oliocarico & ' ' & olioscarico & ' ' & confezionatocarico & ' ' & confezionatoscarico & ' ' & lotto & ' ' & biologico, '|') from registroolio"), "righe")
        Dim bolla = PdfStampato(inizio, "Rossi Mario")
        Check.IsTrue(bolla.Contains("T5/1") AndAlso bolla.Contains("91,6"), bolla)
    End Sub

    ' Il menu dopo l'accesso, chiuso frmProtez; file è la scelta in OpenFileDialog1.
    Private Shared Function Menu(d As Dialoghi, Optional file As String = Nothing) As frmmenu
        Dim m = ApriMenu(d)
        ' In una cartella con immagini il thread delle miniature di Mono può bloccare il clic.
        If file IsNot Nothing Then m.OpenFileDialog1.InitialDirectory = IO.Path.GetDirectoryName(file)
        d.Scegli(m.OpenFileDialog1, file)
        Return m
    End Function

    ' Dalla riga 30: colonna 3 (primo carattere scartato) codice fiscale o partita IVA, colonna 1
    ' il codice soggetto; il terzo produttore non è nel foglio.
    <Test>
    Public Sub ImportCodiciSoggettiSian()
        Dim file = IO.Path.Combine(Archivio.Nuovo(), "codicisian.xlsx")
        Conn.Execute("insert into produttori (idnum, cognome, codicefiscale, partitaiva, inviata) values (1, 'Rossi', 'RSSMRA80A01H501U', '', false), (2, 'Bianchi', '', '01234567897', false), (3, 'Verdi', 'VRDLGU70A01H501X', '', true)")
        Using wb As New XLWorkbook()
            Dim ws = wb.Worksheets.Add("Foglio1")
            ws.Cell(30, 1).Value = 1001 : ws.Cell(30, 3).Value = " RSSMRA80A01H501U "
            ws.Cell(31, 1).Value = 1002 : ws.Cell(31, 3).Value = " 01234567897"
            ws.Cell(32, 1).Value = 1003 : ws.Cell(32, 3).Value = " ZZZZZZ99Z99Z999Z"
            ws.Cell(34, 1).Value = 1004 : ws.Cell(34, 3).Value = " VRDLGU70A01H501X"
            wb.SaveAs(file)
        End Using
        Using d As New Dialoghi()
            Dim m = Menu(d, file)
            m.AnagraficaAConvenzionaleToolStripMenuItem.PerformClick()
            Check.Equal("2 codici soggetti aggiornati", d.Messaggi.Last, "messaggio")
            m.Dispose()
        End Using
        Check.Equal("1001 -1|1002 -1|0 0", Archivio.Valore("select group_concat(codicesoggettosian & ' ' & inviata, '|') from produttori"), "codici e inviata")
    End Sub

    ' SIAN CSV: colonne 9 e 10 (carico, scarico) sommate, con il punto delle migliaia e la virgola
    ' dei decimali fra virgolette; una riga vuota non conta.
    <Test>
    Public Sub CaricoOliveDaCsv()
        Dim file = IO.Path.Combine(Archivio.Nuovo(), "giacenze.csv")
        IO.File.WriteAllLines(file, {"a,b,c,d,e,f,g,h,Carico,Scarico", "1,2,3,4,5,6,7,8,""1.250"",""0""", "1,2,3,4,5,6,7,8,""2.000"",""300""", "1,2,3,4,5,6,7,8,"""",""1.000""", "", "1,2,3,4,5,6,7,8,""1.000,5"",""0"""})
        Using d As New Dialoghi()
            Dim m = Menu(d, file)
            m.ToolStripMenuItem27.PerformClick()
            Check.Equal("Carico: 4250,5" & vbCrLf & "Scarico: 1300" & vbCrLf & "-------------------" & vbCrLf & "Giacenza: 2950,5", d.Messaggi.Last)
            m.Dispose()
        End Using
    End Sub

    ' Sblocco registro olio: solo con la password "ole" di frmlogin1; "Tutte le registrazioni olio
    ' a Non inviate" senza password.
    <Test>
    Public Sub SbloccoENonInviate()
        Archivio.Nuovo()
        Conn.Execute("insert into produttori (idnum, cognome, inviata) values (1, 'Rossi', true)")
        Conn.Execute("insert into registroolio (id, codiceoperazione, inviata) values (1, 'T5', true)")
        Dim inviate = Function() Archivio.Valore("select inviata from produttori") & " " & Archivio.Valore("select inviata from registroolio")
        Using d As New Dialoghi()
            Dim m = Menu(d), password = "x"
            d.Su("frmlogin1", Sub(f)
                                  CType(f, frmlogin1).PasswordTextBox.Text = password
                                  CType(f, frmlogin1).OK.PerformClick()
                                  If f.Visible Then f.Close()
                              End Sub)
            m.AnagraficaProduttoriToolStripMenuItem.PerformClick()
            Check.Equal("True True", inviate(), "password errata")
            password = "ole"
            m.AnagraficaProduttoriToolStripMenuItem.PerformClick()
            Check.Equal("False True", inviate(), "anagrafiche")
            Conn.Execute("update produttori set inviata=true")
            m.OperazioniDiRegistroOlioToolStripMenuItem.PerformClick()
            Check.Equal("True False", inviate(), "registro")
            Conn.Execute("update registroolio set inviata=true")
            m.TutteLeRegistrazioniOlioANonInviateToolStripMenuItem.PerformClick()
            Check.Equal("True False", inviate(), "non inviate")
            m.Dispose()
        End Using
    End Sub
End Class
