' Builds and prints an invoice issued in the name of a producer for the sansa handed over,
' optionally with a second line for oil returned. The producer record supplies the issuer header,
' the shared Parametri recordset supplies the receiving company, and the shared progressiv
' recordset supplies the sansa price and both VAT rates. Everything is written into a new
' frmfatturamodulo that is never shown: it only carries the data to Stampaxlsx or to its own
' StampaReport. The form is disposed once printing has been handed off.
Imports ADODB
Imports System.IO

Partial Public Class Frmpartite
    Inherits System.Windows.Forms.Form


#Region "fatture per conto produttori sansa"
    Public Sub EmissioneFatturaContoProduttoreSansa()
        ' An empty document number is only a warning: if the user answers Yes, the invoice is
        ' built with a blank number.
        If numfatturasansa.Text = "" Then
            If MsgBox("Attenzione, nimero documento non indicato. Continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                numfatturasansa.Focus()
                Exit Sub
            End If
        End If

        Dim rs As New Recordset
        Dim rsfattura As New Recordset
        ' Val turns the producer id text into a number, so empty text queries idnum=0.
        rs.Open("select * from produttori where idnum=" & Val(Idproduttore.Text), Conn, 3, 3)
        Dim frm As New frmfatturamodulo

        Dim rsclienti As New Recordset


        Dim intestazione As String
        intestazione = ""

        intestazione = ""
        ' The producer goes into Intestazione2 as the issuing party, while the company from
        ' Parametri fills the customer fields further down. Partita IVA and codice fiscale lines
        ' are added only when they are not blank after NullotoVuoto.
        intestazione = intestazione & RTrim(rs.Fields("Cognome").Value) & " " & RTrim(rs.Fields("Nome").Value) & vbCrLf
        intestazione &= RTrim(rs.Fields("indirizzo").Value) & vbCrLf & rs.Fields("Cap").Value & " " & RTrim(rs.Fields("città").Value) & " (" & rs.Fields("Provincia").Value & ")" & vbCrLf
        If Not RTrim(NullotoVuoto(rs.Fields("PartitaIva").Value)) = "" Then
            intestazione = intestazione & "P.I. " & RTrim(NullotoVuoto(rs.Fields("PartitaIva").Value)) & vbCrLf
        End If
        If Not RTrim(NullotoVuoto(rs.Fields("codicefiscale").Value)) = "" Then
            intestazione = intestazione & "C.F. " & RTrim(NullotoVuoto(rs.Fields("codicefiscale").Value))
        End If

        frm.Intestazione2.Text = intestazione
        rs.Close()

        intestazione = ""
        intestazione &= Parametri.Fields("Ragione").Value & vbCrLf
        intestazione &= Parametri.Fields("indirizzo").Value & vbCrLf
        intestazione &= Parametri.Fields("Cap").Value & " " & Parametri.Fields("città").Value & " (" & Parametri.Fields("Provincia").Value & ")" & vbCrLf
        frm.clientedenominazione.Text = intestazione
        intestazione = Parametri.Fields("PartitaIva").Value & " C.F. " & Parametri.Fields("codicefiscale").Value
        frm.Partitaiva.Text = intestazione
        frm.tipodocumento.Text = "Fattura"
        frm.Fatturanumero.Text = numfatturasansa.Text
        frm.Fatturadata.Text = databoll.Text
        frm.Notetestata.Text = noteintestata.Text


        ' The first row of the grid is always the sansa line. Its total is kilograms times
        ' PrezzoFatturaSansa, for example 1000 kg at 0.05 gives 50.00.
        frm.griglia.Rows.Add()
        frm.griglia.Item("codice", frm.griglia.RowCount - 1).Value = ""
        frm.griglia.Item("descrizione", frm.griglia.RowCount - 1).Value = "Sanza vergine d'oliva ceduta"
        frm.griglia.Item("um", frm.griglia.RowCount - 1).Value = "KG"
        frm.griglia.Item("quantita", frm.griglia.RowCount - 1).Value = kgsansapro.Text
        Dim prezzo As Decimal = progressiv.Fields("PrezzoFatturaSansa").Value

        frm.griglia.Item("prezzou", frm.griglia.RowCount - 1).Value = Format(prezzo, "#,##0.###0")
        Dim Totaleimponibile As Double
        Totaleimponibile = CdblX(kgsansapro.Text) * prezzo
        frm.griglia.Item("prezzot", frm.griglia.RowCount - 1).Value = Format(Totaleimponibile, SFormato)

        frm.griglia.Item("codiceiva", frm.griglia.RowCount - 1).Value = progressiv.Fields("AliquotaFatturaSansa").Value


        Dim imponibileolio As Decimal
        imponibileolio = 0
        ' The oil line and its VAT row are added only when the deposited-oil quantity converts to
        ' a non-zero number.
        If Not CdblX(oliodepositatomolenda.Text) = 0 Then

            frm.griglia.Rows.Add()


            frm.griglia.Item("codice", frm.griglia.RowCount - 1).Value = ""
            frm.griglia.Item("descrizione", frm.griglia.RowCount - 1).Value = Descrizionerestituzioneolio.Text
            frm.griglia.Item("um", frm.griglia.RowCount - 1).Value = "KG"
            frm.griglia.Item("quantita", frm.griglia.RowCount - 1).Value = oliodepositatomolenda.Text


            ' prezzoolio is treated as VAT-inclusive, so VAT is removed before Arrot is applied
            ' with a 0.01 step. For example, 12.20 at AliquotaIvaOlio 22 gives 12.20 / 1.22 =
            ' 10.00 per kg.
            prezzo = Arrot(CdblX(prezzoolio.Text) / (1 + progressiv.Fields("AliquotaIvaOlio").Value / 100), 0.01, 0)

            frm.griglia.Item("prezzou", frm.griglia.RowCount - 1).Value = Format(prezzo, "#,##0.###0")
            imponibileolio = CdblX(oliodepositatomolenda.Text) * prezzo
            frm.griglia.Item("prezzot", frm.griglia.RowCount - 1).Value = Format(imponibileolio, SFormato)

            frm.griglia.Item("codiceiva", frm.griglia.RowCount - 1).Value = progressiv.Fields("AliquotaIvaOlio").Value



        End If

        Dim impostatotale As Double

        ' VAT is computed separately on each line's taxable amount and rounded to NDec decimals.
        ' For example, 50.00 at 10% gives 5.00.
        impostatotale = Arrot(Totaleimponibile * progressiv.Fields("AliquotaFatturaSansa").Value / 100, NDec, 0)

        ' Each block gets its own VAT summary row. The rate value is written both as code ("ci")
        ' and as rate ("aliquota").
        frm.grigliaiva.Rows.Add()

        frm.grigliaiva.Item("ci", frm.grigliaiva.RowCount - 1).Value = progressiv.Fields("AliquotaFatturaSansa").Value.ToString
        frm.grigliaiva.Item("aliquota", frm.grigliaiva.RowCount - 1).Value = progressiv.Fields("AliquotaFatturaSansa").Value.ToString

        frm.grigliaiva.Item("imponibile", frm.grigliaiva.RowCount - 1).Value = Format(Totaleimponibile, SFormato)
        frm.grigliaiva.Item("imposta", frm.grigliaiva.RowCount - 1).Value = Format(impostatotale, SFormato)


        ' This value stays 0 when there is no oil line, so the totals below still add up
        ' correctly.
        Dim impostatotaleOlio As Decimal = 0


        If Not CdblX(oliodepositatomolenda.Text) = 0 Then

            impostatotaleOlio = Arrot(imponibileolio * progressiv.Fields("AliquotaIvaOlio").Value / 100, NDec, 0)

            frm.grigliaiva.Rows.Add()

            frm.grigliaiva.Item("ci", frm.grigliaiva.RowCount - 1).Value = progressiv.Fields("AliquotaIvaOlio").Value.ToString
            frm.grigliaiva.Item("aliquota", frm.grigliaiva.RowCount - 1).Value = progressiv.Fields("AliquotaIvaOlio").Value.ToString

            frm.grigliaiva.Item("imponibile", frm.grigliaiva.RowCount - 1).Value = Format(imponibileolio, SFormato)
            frm.grigliaiva.Item("imposta", frm.grigliaiva.RowCount - 1).Value = Format(impostatotaleOlio, SFormato)
        End If


        ' The document totals are sums of the two blocks, where the oil block contributes zero
        ' when it is absent.
        frm.Totaleimponibile.Text = Format(Totaleimponibile + imponibileolio, SFormato)
        frm.Totaleimposta.Text = Format(impostatotale + impostatotaleOlio, SFormato)
        frm.totalefattura.Text = Format(Totaleimponibile + imponibileolio + impostatotale + impostatotaleOlio, SFormato)

        Dim Notefatturaultima As String = ""

        ' Line breaks in Contrada are turned into " - " so the declaration stays on a single
        ' footer line.
        If Not Contrada.Text = "" Then
            Notefatturaultima &= "Dichiaro che le olive indicate provengono dai terreni siti in C.da " & Contrada.Text.Replace(vbCrLf, " - ") & vbCrLf
        End If

        Notefatturaultima &= vbCrLf
        Notefatturaultima &= "D.L.196/2003:TUTELA DELLA PRIVACY" & vbCrLf
        Notefatturaultima &= "Vi informiamo che i vostri dati anagrafici sono inseriti in una banca dati e vengono utilizzati per fini amministrativi e per adempimento " & vbCrLf & "di obblighi di legge."
        Notefatturaultima &= vbCrLf
        Notefatturaultima &= vbCrLf
        Notefatturaultima &= vbCrLf
        Notefatturaultima &= "Firma __________________________________________"
        frm.piepagina.Text = Notefatturaultima


        frm.annotazioni.Text = Parametri.Fields("annotazioneautofatturasansa").Value.ToString

        ' When NonInviare is checked, nothing is printed and the form is only disposed.
        If NonInviare.Checked = False Then
            ' The Excel template in filecampione takes precedence. StampaReport is used only when
            ' that file is absent.
            If File.Exists(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.xlsx") Then


                Stampaxlsx(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.xlsx", frm, Nothing, cmbstampanti.Text, chk_pdf.Checked, My.Application.Info.DirectoryPath & "\filecampione\modellofattura.pdf", False, CdblX(ncopie.Text), False)
                ' After template printing, the produced PDF is opened with the system's default
                ' handler, but only when PDF output was requested and the file exists.
                If chk_pdf.Checked And File.Exists(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.pdf") Then System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\filecampione\modellofattura.pdf")

            Else


                ' In the report path, the copy count and printer name must be set on the form
                ' before StampaReport is called.
                frm.NCopie = CdblX(ncopie.Text)
                frm.Nomestampante = cmbstampanti.Text
                frm.StampaReport()
            End If
        End If

        ' The form is disposed here, so any printing that depends on frm must complete before this
        ' line.
        frm.Dispose()

    End Sub

#End Region

End Class
