' Prints a non-VAT receipt for olives bought from a producer, and hosts two toolbar/button
' handlers of the same form. The page handler reads the producer from the produttori table, takes
' company details from the shared Parametri record, and draws every requested copy in one
' PrintPage event. Amounts come from the form's kilogram and price text boxes. Button4 checks the
' oil fields before starting the PrintRicevutaOlio print job, and ToolStripButton1 opens the oil
' totals register as a modal dialog.
Imports PdfSharp
Imports PdfSharp.Drawing
Imports System.Security.Permissions
Imports System.Drawing.Drawing2D
Imports PdfSharp.Pdf
Imports System.Windows.Forms
Imports ADODB
Imports System.Drawing.Printing


Partial Public Class Frmpartite
    Inherits System.Windows.Forms.Form

#Region "Ricevuta olio"
    Private Sub PrintRicevutaOlive_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintRicevutaOlive.PrintPage
        ' Called before any drawing so the page setup it applies is in place for all the
        ' coordinates used below.
        PaginaInPunti(sender, e)
        Dim nuova As Recordset
        nuova = New Recordset
        ' The producer id is read with Val, so a non-numeric box gives 0 and the query looks for
        ' idnum=0.
        nuova.Open("select * from produttori where idnum=" & Val(Idproduttore.Text), Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        Dim Y, x As Integer
        Dim rr As String
        Dim a As Integer
        ' Only an empty or zero number is filled in, taking the next value after
        ' progressiv!Ricevuta; an existing number is kept.
        If (CdblX(Autofatturanumolive.Text) = 0) Then
            Autofatturanumolive.Text = (progressiv!Ricevuta + 1)

        End If
        x = 20
        a = 400
        Y = 10
        ' Runs once per copy; a copy count of 0 skips the body, so nothing is drawn but the
        ' recordset is still opened and closed.
        For intIndex As Double = 1 To CdblX(ncopie.Text)
            AllineaPrnCR(e, "Documento non IVA - Ricevuta per cessione esclusa", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrnCR(e, "ai sensi dell'Art. 2 del D.P.R. 633/72", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrnCR(e, "Valido ai fini delle Imposte Dirette", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrnCR(e, " ", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrnCR(e, " ", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrnCR(e, "Ricevuta n. ______  del " & databoll.Text, New Font("arial", 14, FontStyle.Regular), Brushes.Black, x, Y)
            Dim Yy As Integer
            ' The current Y is kept so that the column divider drawn later starts under the title.
            Yy = Y
            e.Graphics.DrawLine(Pens.Black, New Point(x, Yy), New Point(15000, Yy))
            ' Each left-column call at x is paired with a right-column call at x + a (420) on the
            ' same row, producer on the left and company on the right.
            AllineaPrn(e, "Produttore:", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrnCR(e, "Rilasciata a favore di:", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x + a, Y)
            AllineaPrn(e, Trim(nuova!Cognome) & " " & Trim(nuova!Nome), New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrnCR(e, Trim(Parametri!Ragione), New Font("arial", 10, FontStyle.Regular), Brushes.Black, x + a, Y)
            AllineaPrn(e, RTrim(nuova!indirizzo), New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrnCR(e, Trim(Parametri!indirizzo), New Font("arial", 10, FontStyle.Regular), Brushes.Black, x + a, Y)
            AllineaPrn(e, nuova!Cap & " " & RTrim(nuova!città) & " (" & nuova!Provincia & ")", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrnCR(e, Parametri!Cap & " " & Trim(Parametri!città) & " (" & Parametri!Provincia & ")", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x + a, Y)
            AllineaPrn(e, "C.F. " & nuova!codicefiscale, New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrnCR(e, "P.I. " & Parametri!PartitaIva, New Font("arial", 10, FontStyle.Regular), Brushes.Black, x + a, Y)
            Dim Importo As Decimal
            Dim ImportoOlio As Decimal
            Importo = CdblX(prezzoolive.Text)
            ' The decimal price is turned back into text with commas replaced by dots before CdblX
            ' reads it again. If CdblX reads 120 kg and 0.80 as those numbers, the amount is 96.
            ImportoOlio = CdblX(olivekg.Text) * CdblX(Replace(Importo, ",", "."))
            AllineaPrn(e, "Si dichiara di non essere in possesso di partita IVA", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrnCR(e, "per la somma di  " & Format(ImportoOlio, SFormato), New Font("arial", 10, FontStyle.Regular), Brushes.Black, x + a, Y)
            AllineaPrnCR(e, "e di non dover emettere fattura ai sensi", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrn(e, "dell'Art. 2 del D.P.R. n. 633/72", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrnCR(e, "a fronte di:", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x + a, Y)
            ' The unit price is shown with at least four decimals, e.g. 0.8 prints as 0.8000.
            AllineaPrnCR(e, "KG. " & olivekg.Text & " olive italiane a €. " & Format(Importo, "#,##0.###0"), New Font("arial", 10, FontStyle.Regular), Brushes.Black, x + a, Y)
            AllineaPrnCR(e, " ", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrn(e, "Firma ______________________________________", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrnCR(e, "Modalitò di pagamento: [  ] Contanti   [  ] Rimessa diretta _________________", New Font("arial", 10, FontStyle.Regular), Brushes.Black, x + a, Y)
            Dim Yy2 As Integer
            Yy2 = Y
            e.Graphics.DrawLine(Pens.Black, New Point(x, Yy2), New Point(750, Yy2))
            ' Vertical divider at x = a - 10 (390), from the title line down to the closing line,
            ' separating the two columns.
            e.Graphics.DrawLine(Pens.Black, New Point(a - 10, Yy), New Point(a - 10, Yy2))
            rr = ""
            rr = rr & "D.L.196/2003:TUTELA DELLA PRIVACY e successive modificazioni" & vbNewLine
            rr = rr & "Vi informiamo che i vostri dati anagrafici sono inseriti in una banca dati e vengono utilizzati per fini amministrativi e per adempimento " & vbNewLine & "di obblighi di legge."

            AllineaPrnCR(e, " ", New Font("arial", 8, FontStyle.Regular), Brushes.Black, x, Y)
            ' The privacy text is wrapped within a width of 750, the same right edge as the
            ' closing line.
            AllineaPrnPar(e, rr, New Font("arial", 8, FontStyle.Regular), Brushes.Black, x, Y, 750, 0)
            AllineaPrnCR(e, " ", New Font("arial", 8, FontStyle.Regular), Brushes.Black, x, Y)
            AllineaPrnPar(e, Parametri!dichiarazionefascicoloaziendale, New Font("arial", 8, FontStyle.Regular), Brushes.Black, x, Y, 750, 0)
            ' Each copy after the first starts at InizioCopia2, read as centimetres and converted
            ' to points: 14.85 cm gives 14.85 / 2.54 * 72 = 420.9, truncated to 420.
            Y = Int((Parametri!InizioCopia2 / 2.54) * 72)

        Next
        nuova.Close()

    End Sub
    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim f As New frmregistroolioTotali
        ' Shown modally; Dispose runs only after the dialog closes.
        f.ShowDialog()
        f.Dispose()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' An invalid date ends the handler with no message, unlike the checks below.
        If (Not (IsDate(datalavo.Text))) Then
            Exit Sub
        End If
        If (CdblX(Oliodepositatototale.Text) = 0) Then
            MsgBox("Nessun olio depositato", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If (CdblX(NumFattOlio.Text) = 0) Then
            MsgBox("Numero documento entrata olio non indicato", MsgBoxStyle.Critical)
            NumFattOlio.Focus()
            Exit Sub
        End If

        ' Document type 3 is set on the form before printing, so it is already in place while the
        ' print job runs.
        Me.tipodocauto.Text = 3
        PrintRicevutaOlio.Print()
        MsgBox("Operazione completata", MsgBoxStyle.Information)

    End Sub

#End Region

End Class
