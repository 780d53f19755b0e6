' The form's menu handlers issue an olive-oil sales invoice and detach the current entry so it can
' be stored again. The invoice handler checks the date, producer and quantity, and takes a number
' from the IMMEDIATA counter when none is set. It then fills and shows one invoice form for each
' configured copy. Finally it deletes any stored type-5 invoice with the same year and number and
' adds a new row. Its company data, price and rate come from the Parametri and progressiv
' recordsets, which must already be open on Conn.
Partial Public Class frmRegistroOlio
    Inherits System.Windows.Forms.Form

    Private Sub EmissioneFatturaVenditaOlioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmissioneFatturaVenditaOlioToolStripMenuItem.Click
        'Il ciclo For stampa tante copie quante sono specificate nel parametro
        'NCopieDoc (copie documento immediata-fatturazione).
        Dim rs As New ADODB.Recordset
        Dim Imponibile As Decimal
        Dim imposta As Decimal
        If Not IsDate(Giustificativodata.Text) Then
            MsgBox("Data documento obbligatorio", vbCritical)
            Giustificativodata.Focus()
            Exit Sub
        End If
        ' The producer is only looked up here to confirm it exists. Val turns a non-numeric id
        ' into 0, so the handler stops unless a producer with idnum 0 exists.
        rs.Open("select * from produttori where idnum=" & Val(idproduttore.Text), Conn, 3, 3)
        If rs.BOF Then
            MsgBox("Produttore obbligatorio", vbCritical)
            idproduttore.Focus()
            rs.Close()
            Exit Sub
        End If
        rs.Close()
        ' A quantity that converts to zero stops the handler before any number is taken from the
        ' counter.
        If CdblX(Olioscarico.Text) = 0 Then
            MsgBox("Quantitativo olio obbligatorio", vbCritical)
            Olioscarico.Focus()
            Exit Sub
        End If
        ' A number is generated only when the field reads as zero. A number already entered is
        ' kept and the counter is not advanced.
        If CdblX(GiustificativoNumero.Text) = 0 Then
            '            carica numero e lettera contatore
            Dim letteracontatore As String
            letteracontatore = ""
            Dim numerocontatore As String
            numerocontatore = ""
            '-------------------------------------------------------------
            Dim ProgressiviContatori As New ADODB.Recordset
            ProgressiviContatori.Open("select * from Progressivi1 WHERE TIPO='IMMEDIATA'", Conn, 3, 3)
            If Not ProgressiviContatori.BOF Then
                letteracontatore = ProgressiviContatori.Fields("LETTERA").Value
                ' The stored counter plus one becomes the new number and is written back at once,
                ' so it is used up even if a later step fails. For example, a stored 41 with
                ' letter A gives 42/A.
                numerocontatore = Nulloto0(ProgressiviContatori.Fields("numero").Value) + 1
                ProgressiviContatori.Fields("NUMERO").Value = numerocontatore
                ProgressiviContatori.Update()
            Else
                ' Without a counter row, the entry is numbered 1 and no counter is stored.
                numerocontatore = 1
            End If
            ProgressiviContatori.Close()
            ' When there is no counter row the letter stays empty, so the number reads "1/".
            GiustificativoNumero.Text = numerocontatore & "/" & letteracontatore
        End If
        ' qui va leggere 2 volte la stessa cosa
        rs.Open("select * from produttori where idnum=" & Val(idproduttore.Text), Conn, 3, 3)

        Imponibile = 0
        imposta = 0
        ' Each copy is a separate modal form, shown and disposed before the next one. Imponibile
        ' and imposta get the same values on every pass. If NCopieDoc is zero or less the loop
        ' does not run, and zero amounts are saved.
        For y As Object = 1 To Parametri.Fields("NCopieDoc").Value
            '          apre una form vuota
            Dim f As New frmfatturamodulo
            With f
                .Intestazione1.Text = Parametri.Fields("Ragione").Value
                Dim a As String
                a = ""
                a = a & Parametri.Fields("Indirizzo").Value & vbNewLine
                a = a & Parametri.Fields("cap").Value & " " & Parametri.Fields("città").Value & " (" & Parametri.Fields("provincia").Value & ")" & vbNewLine
                a = a & "P.I. " & Parametri.Fields("PartitaIva").Value & " C.F. " & Parametri.Fields("codicefiscale").Value & vbNewLine
                a = a & Parametri.Fields("Rigatestata1").Value & vbNewLine
                a = a & Parametri.Fields("rigatestata2").Value
                .Intestazione2.Text = a
                .tipodocumento.Text = "Fattura"
                .Fatturanumero.Text = GiustificativoNumero.Text
                .Fatturadata.Text = Giustificativodata.Text
                a = "Spett.:" & vbNewLine
                a = a & RTrim(rs.Fields("Cognome").Value) & " " & RTrim(rs.Fields("Nome").Value) & vbNewLine
                a = a & RTrim(rs.Fields("Indirizzo").Value) & vbNewLine
                a = a & rs.Fields("cap").Value & " " & RTrim(rs.Fields("città").Value) & " (" & rs.Fields("provincia").Value & ")"
                .clientedenominazione.Text = a
                .Partitaiva.Text = "P.I./C.F. " & RTrim(NullotoVuoto(rs.Fields("codicefiscale").Value)) & " " & RTrim(rs.Fields("PartitaIva").Value)
                .CodCliente.Text = idproduttore.Text
                .Notetestata.Text = ""
                .descrizione1.Text = "Olio extra-vergine d'oliva di origine italiana"
                'Cosi almeno scrive l'U.M.K.g
                .Um1.Text = "KG"
                .Quantita1.Text = Olioscarico.Text
                .prezzo1.Text = Format(progressiv.Fields("PrezzoFatturaOlio").Value, SFormato)
                .iva1.Text = progressiv.Fields("AliquotaFatturaOlio").Value
                .codiva1.Text = progressiv.Fields("AliquotaFatturaOlio").Value

                ' The taxable amount is quantity times the configured price. For example, 100 kg
                ' at 5.50 gives 550, and with a rate of 4 the tax computed below is 22 and the
                ' total is 572, before any rounding Arrot applies with NDec.
                Imponibile = CdblX(Olioscarico.Text) * progressiv.Fields("PrezzoFatturaOlio").Value
                .prezzot1.Text = Format(Imponibile, SFormato)
                .Totaleimponibile.Text = Format(Imponibile, SFormato)
                .totaleimponibile1.Text = Format(Imponibile, SFormato)
                ' The rate is read back from the iva1 text box, which holds AliquotaFatturaOlio.
                imposta = Arrot(CDbl(Imponibile) * .iva1.Text / 100, NDec, 0)
                .Imposta1.Text = Format(imposta, SFormato)
                .totalefattura.Text = Format(Imponibile + imposta, SFormato)
                ' Note a piè pagina
                a = ""
                a = a & "D.L.196/2003:TUTELA DELLA PRIVACY" & vbNewLine
                a = a & "Vi informiamo che i vostri dati anagrafici sono inseriti in una banca dati e vengono utilizzati per fini amministrativi e per adempimento di obblighi di legge."
                a = a & vbNewLine & vbNewLine
                .piepagina.Text = a
            End With
            f.ShowDialog()
            f.Dispose()
        Next
        rs.Close()
        Dim DocumentoEmesso As New ADODB.Recordset
        Dim numeroDocumento As String = GiustificativoNumero.Text
        Dim cmdCancella As New ADODB.Command
        cmdCancella.ActiveConnection = Conn
        ' Deleting first means that issuing the same number again in the same year replaces the
        ' earlier type-5 row instead of adding a second one. The number is passed as a parameter
        ' whose declared size is never below 1.
        cmdCancella.CommandText = "DELETE * FROM FATTURE WHERE YEAR(DATA)=" & Year(Giustificativodata.Text) & " AND NUMERO=? and tipo=5"
        cmdCancella.Parameters.Append(cmdCancella.CreateParameter("numero", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, numeroDocumento.Length), numeroDocumento))
        cmdCancella.Execute()
        ' The whole Fatture table is opened only to append one row.
        DocumentoEmesso.Open("Select * from Fatture", Conn, 3, 3)
        DocumentoEmesso.AddNew()
        DocumentoEmesso.Fields("data").Value = Giustificativodata.Text
        DocumentoEmesso.Fields("Numero").Value = GiustificativoNumero.Text
        DocumentoEmesso.Fields("IDcliente").Value = idproduttore.Text
        DocumentoEmesso.Fields("Tipo").Value = 5
        DocumentoEmesso.Fields("Quantità").Value = CdblX(Olioscarico.Text)
        DocumentoEmesso.Fields("Imponibile").Value = Imponibile
        DocumentoEmesso.Fields("Imposta").Value = imposta
        ' The rate is stored as read from progressiv at save time, alongside the amounts from the
        ' last printed copy.
        DocumentoEmesso.Fields("Aliquota").Value = progressiv.Fields("AliquotaFatturaOlio").Value
        DocumentoEmesso.Update()
        DocumentoEmesso.Close()
        MsgBox("Stampa completata", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' For an entry that already has an id, the user is asked to confirm. On Yes the NonPulire flag
    ''' is set and id is cleared, while the other fields are left in place.
    ''' </summary>
    Private Sub GeneraNuovaRigaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeneraNuovaRigaToolStripMenuItem.Click
        If CdblX(id.Text) <> 0 Then
            If MsgBox("Attenzione, la registrazione corrente verrà inserita come nuova", MsgBoxStyle.Information + vbYesNo) = vbNo Then Exit Sub
            NonPulire = True
            id.Text = ""
        End If
    End Sub
End Class
