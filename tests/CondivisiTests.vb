' Pezzi comuni a molti lavori: la lista F2 (FrmListaGen), l'elenco FrmElenco (stampa sulla stampante
' PDF, anteprima, copia) e frmfatturamodulo (stampa nel load; StampaReport).
Imports System.Reflection
Imports Oleificio

Public Class CondivisiTests
    ' F2 su un campo silos (tabellasilos): Invio sulla riga scelta ne mette il codice nel campo.
    <Test>
    Public Sub ListaSilosRiempieIlCampo()
        Archivio.Nuovo()
        Module1.Conn.Execute("insert into anagraficasilos (codice, capacità) values ('S1', 1000)")
        Module1.Conn.Execute("insert into anagraficasilos (codice, capacità) values ('S2', 2000)")
        Dim campo As New TextBox
        Using d As New Dialoghi()
            d.Su("FrmListaGen", Sub(f)
                                    Dim l = CType(f, FrmListaGen).Lista
                                    l.CurrentCell = l(0, Enumerable.Range(0, l.RowCount).First(Function(r) CStr(l(0, r).Value) = "S2"))
                                    Dim m As New Message
                                    f.GetType().GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {m, Keys.Enter})
                                End Sub)
            tabellasilos(campo)
        End Using
        Check.Equal("S2", campo.Text, "silos scelto")
    End Sub

    ' Come "Stampa griglia home": DuplicaGriglia riempie l'elenco, che stampa sulla stampante PDF, va
    ' in anteprima e copia negli appunti. Stampa segue "Orientamento": l'ultima
    ' colonna, oltre la larghezza di una pagina verticale, sta su quella orizzontale.
    <Test>
    Public Sub ElencoStampaAnteprimaCopia()
        Archivio.Nuovo()
        ' Una seconda stampante, che scarta i lavori, da scegliere nell'elenco.
        Process.Start("lpadmin", "-p Nulla -E -v file:/dev/null").WaitForExit()
        Dim g As New DataGridView
        g.Columns.Add("campo", "Campo")
        g.Columns.Add("valore", "Valore")
        g.Columns.Add("note", "Note")
        g.Columns("valore").Width = 750
        g.Columns("note").Width = 200
        g.Rows.Add("Olive", "Leccino 1250", "Ultima colonna")
        Dim f As New FrmElenco With {.Text = "Elenco campi"}
        DuplicaGriglia(g, f.griglia)
        Using d As New Dialoghi()
            d.Su("PrintPreviewDialog", Sub(p) p.Close())
            f.Show()
            f.Orientamento.Text = "Orizzontale"
            Dim inizio = Now
            f.StampaToolStripButton.PerformClick()
            Dim testo = PdfStampato(inizio, "Leccino 1250")
            Check.IsTrue(testo.Contains("Elenco campi - pag. 1") AndAlso testo.Contains("Valore"), "stampa: " & testo)
            Check.IsTrue(testo.Contains("Ultima colonna"), "stampa orizzontale: " & testo)
            ' Stampa va alla stampante scelta nell'elenco.
            Dim stampante As String = ""
            AddHandler f.PrintDocument1.PrintPage, Sub(s, e) stampante = DirectCast(s, Printing.PrintDocument).PrinterSettings.PrinterName
            f.CMBSTAMPANTI.SelectedItem = "Nulla"
            f.StampaToolStripButton.PerformClick()
            Process.Start("lpadmin", "-x Nulla").WaitForExit()
            Check.Equal("Nulla", stampante, "stampante scelta")
            f.ToolStripButton1.PerformClick()
            f.ToolStripButton2.PerformClick()
            Check.IsTrue(Clipboard.GetText().Contains("Leccino 1250"), "appunti")
            Check.Equal("Copia completata", String.Join("|", d.Messaggi), "anteprima e copia senza errori")
        End Using
        f.Close()
    End Sub

    ' frmfatturamodulo mostrata stampa i valori ricevuti, sotto le intestazioni anche con una colonna
    ' nascosta; StampaReport li scrive in fatturacorrente.pdf tramite Frmreport e StampaReportdemo.
    <Test>
    Public Sub FatturaModuloStampaEReport()
        Archivio.Nuovo()
        Dim pdf = My.Application.Info.DirectoryPath & "/fatturacorrente.pdf"
        IO.File.Delete(pdf)
        For Each stampa In {True, False}
            Dim f As New frmfatturamodulo
            f.clientedenominazione.Text = "Frantoio Rossi"
            f.Fatturanumero.Text = "F-4711"
            f.totalefattura.Text = "1.234,50"
            f.griglia.Rows.Add(0, "", "Molitura olive", "KG", "1250", "0,10", "", "125,00", "4")
            f.grigliaiva.Rows.Add(0, "4", "125,00", "4", "5,00")
            If stampa Then
                f.griglia.Columns("id").Visible = False
                Dim inizio = Now
                f.ShowDialog()
                Dim testo = PdfStampato(inizio, "F-4711")
                ' With the id column hidden, the values stand under their headers.
                Dim righe = testo.Split(CChar(vbLf))
                Dim colonna = Function(t As String) righe.First(Function(r) r.Contains(t)).IndexOf(t)
                Check.IsTrue(Math.Abs(colonna("descrizione") - colonna("Molitura olive")) <= 2, "colonna nascosta: " & testo)
                For Each v In {"Frantoio Rossi", "Molitura olive", "5,00"}
                    Check.IsTrue(testo.Contains(v), "stampa " & v)
                Next
            Else
                f.Nomestampante = "PDF"
                f.StampaReport()
                Dim testo = TestoPdf(pdf)
                For Each v In {"Frantoio Rossi", "F-4711", "Molitura olive", "1.234,50"}
                    Check.IsTrue(testo.Contains(v), "report " & v)
                Next
            End If
            f.Dispose()
        Next
    End Sub
End Class
