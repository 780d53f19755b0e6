' Saves an invoice or similar document from this form's controls into the database and lets the
' user switch the document's letter series. MemFattura writes the header to Fatture1 and rebuilds
' its detail rows in Fatturedett from the current till's rows in Vendite. It then optionally
' writes one Partitario row per installment, plus an immediate partitariopagam payment when the
' payment terms are cash. For a document saved for the first time, it can open frmRegistroOlio and
' copies the document data into myform. Button1_Click moves LETTERA to the next letter listed in
' Progressivi1 for FlagProvenienza and proposes that series' next number.
Partial Public Class frmfattura
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in a fixed order: header first, because a new invoice's id is only known after its
    ''' insert; then details; then the ledger; then the oil register. The ledger and oil steps read
    ''' that id from iddocumento.
    ''' </summary>
    Private Sub MemFattura()

        Dim rec, rec1, rec2 As ADODB.Recordset
        Dim rec_verificanumero As New ADODB.Recordset
        rec = New ADODB.Recordset
        rec1 = New ADODB.Recordset
        rec2 = New ADODB.Recordset
        ' Reads the current till's sale rows (tipo=1) together with their article data. Because
        ' magazzinoanagrafica.* can bring a second prezzo column, the sale price is aliased
        ' prezzoU.
        rec.Open("select *, vendite.id as idpos,magazzinoanagrafica.*,vendite.prezzo as prezzoU from Vendite left join magazzinoanagrafica on magazzinoanagrafica.id=vendite.idarticolo  where tipo=1 and cassan=" & cassan & " and sottocassan=" & SottoCassaN & " order by vendite.id", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        ' Existing detail rows are deleted before the copy below, so saving the same invoice again
        ' replaces its lines instead of duplicating them.
        Conn.Execute("delete * from Fatturedett where idfattura=" & mylibreria.CdblX(idfattura.Text))
        rec2.Open("select * from Fatture1 where id=" & mylibreria.CdblX(idfattura.Text), Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        rec1.Open("Fatturedett", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        ' An empty recordset means no header exists for this id, so a new one is added; otherwise
        ' the existing row is overwritten in place.
        If rec2.BOF Then
            rec2.AddNew()
        End If

        rec2.Fields("idanagrafica").Value = idcliente.Text
        rec2.Fields("luogodestinazione").Value = luogodestinazione.Text
        rec2.Fields("Dizione").Value = dizione.Text
        rec2.Fields("NumDoc").Value = Nfattura.Text
        rec2.Fields("Lettera").Value = LETTERA.Text
        rec2.Fields("DataDoc").Value = datafattura.Text
        rec2.Fields("CodAgente").Value = Val(idagente.Text)
        rec2.Fields("Nordine").Value = nordine.Text
        ' The order date is written only when the text parses as a date, so an invalid entry
        ' leaves the stored value unchanged.
        If IsDate(dataordine.Text) = True Then
            rec2.Fields("DataOrdine").Value = dataordine.Text
        End If
        rec2.Fields("NConferma").Value = nconferma.Text
        rec2.Fields("idCausaletrasporto").Value = mylibreria.CdblX(idcausale.Text)
        rec2.Fields("idpagamento").Value = Val(idpagamento.Text)
        rec2.Fields("BancaAppoggio").Value = bancaappoggio.Text
        rec2.Fields("Sconto").Value = mylibreria.CdblX(Sconto.Text)
        rec2.Fields("Trasporto").Value = mylibreria.CdblX(trasporto.Text)
        rec2.Fields("Imballo").Value = mylibreria.CdblX(imballo.Text)
        rec2.Fields("Spese").Value = mylibreria.CdblX(spese.Text)
        rec2.Fields("Arrotondamento").Value = mylibreria.CdblX(Arrotondamento.Text)
        rec2.Fields("NettoDaPagare").Value = mylibreria.CdblX(nettodapagare.Text)
        rec2.Fields("Annotazioni").Value = annotazioni.Text
        rec2.Fields("NColli").Value = Ncolli.Text
        rec2.Fields("AspettoEsteriore").Value = aspettoesteriore.Text
        If IsDate(dataritiro.Text) = True Then
            rec2.Fields("datapartenza").Value = dataritiro.Text
        End If
        rec2.Fields("orapartenza").Value = oraritiro.Text
        rec2.Fields("peso").Value = peso.Text
        ' Packs the three option buttons into one code. CInt(True) is -1 in VB, and Math.Abs turns
        ' it into 1. With only opt_destinatario checked the value is 0+2+0 = 2; with none checked
        ' it is 0.
        rec2.Fields("TrasportoACura").Value = CInt(Math.Abs(CInt(CBool(opt_mittente.Checked)) * 1) + Math.Abs(CInt(CBool(opt_destinatario.Checked)) * 2) + _
                                            Math.Abs(CInt(CBool(opt_vettore.Checked)) * 3))
        rec2.Fields("vettore").Value = vettore.Text

        rec2.Fields("TipoDocumento").Value = FlagProvenienza
        ' The loop stops one row before the grid's last row. Row i fills numbered columns with
        ' suffix i+1, so three grid rows write aliquota1/imponibile1/iva1 and
        ' aliquota2/imponibile2/iva2.
        For i = 0 To grigliaiva.RowCount - 2
            rec2.Fields("aliquota" & i + 1).Value = mylibreria.CdblX(grigliaiva("aliquota", i).Value)
            rec2.Fields("imponibile" & i + 1).Value = mylibreria.CdblX(grigliaiva("imponibile", i).Value)
            rec2.Fields("iva" & i + 1).Value = mylibreria.CdblX(grigliaiva("imposta", i).Value)
        Next

        rec2.Fields("SegueFattura").Value = seguefattura.Checked
        rec2.Fields("MemorizzaInPartitario").Value = memorizza.Checked
        rec2.Fields("StampaCodiciArticolo").Value = stampacodice.Checked
        rec2.Fields("PrezziInBolla").Value = Prezziinbolla.Checked
        rec2.Fields("Prezziivainclusa").Value = Prezziivainclusa.Checked
        rec2.Fields("Annotazioni").Value = annotazioni.Text

        rec2.Update()
        rec2.Close()

        ' When idfattura is blank or 0, the header was just inserted, and its id is taken as the
        ' highest id in fatture1.
        Dim iddocumento As Double = mylibreria.CdblX(idfattura.Text)
        If iddocumento = CDbl(0) Then
            rec2.Open("select * from fatture1 order by id desc", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            iddocumento = rec2.Fields("id").Value
            rec2.Close()
        End If
        While rec.EOF = False
            rec1.AddNew()

            ' After the generic field copy, prezzo and idfattura are set explicitly, so the detail
            ' line gets the sale price and points to this invoice.
            mylibreria.CopiaRecord(rec, rec1)
            rec1.Fields("prezzo").Value = rec.Fields("prezzou").Value
            rec1.Fields("idfattura").Value = iddocumento

            rec1.Update()

            rec.MoveNext()

        End While

        rec.Close()

        'memorizzo sul partitario
        Dim insertrata As New ADODB.Recordset
        Dim rec_verifica_produttori As New ADODB.Recordset
        Dim insertpart_pagam As New ADODB.Recordset
        Dim rec_condizioni_pagam As New ADODB.Recordset

        ' Ledger rows are written only for documents other than DDT, only when memorizza is
        ' checked, and only for a customer id greater than 0.
        If Not FlagProvenienza = "DDT" Then
            If memorizza.Checked = True AndAlso Val(idcliente.Text) > 0 Then
                Dim stringaricerca As String
                ' This clause is shared by the check below and by the delete. It matches the
                ' number as "number/letter", the document type, and the last two characters of the
                ' stored date against the last two characters of the typed date.
                stringaricerca = " from Partitario where numdoc='" & Replace(Nfattura.Text, "'", "''") & "/" & Replace(LETTERA.Text, "'", "''") & "' and right(data,2)=right('" & Replace(datafattura.Text, "'", "''") & "',2) and Tipodocumento = '" & Replace(FlagProvenienza, "'", "''") & "'"

                rec_verificanumero.Open("Select * " & stringaricerca, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

                ' A match shows the surname and name from produttori for the existing row's
                ' idanagrafica. No is the default button, and answering No exits with the header
                ' and details already saved.
                If rec_verificanumero.BOF = False Then
                    rec_verifica_produttori.Open("select * from produttori where idnum=" & rec_verificanumero.Fields("idanagrafica").Value, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    Dim msg_verifica_partitario As String
                    msg_verifica_partitario = "Attenzione, numero fattura già presente in partitario, associato al cliente "
                    msg_verifica_partitario = msg_verifica_partitario + rec_verifica_produttori.Fields("cognome").Value & " " & rec_verifica_produttori.Fields("nome").Value & ", sovrascrivo?"

                    If (MsgBox(msg_verifica_partitario, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2)) = MsgBoxResult.No Then
                        rec_verificanumero.Close()
                        Exit Sub
                    End If
                    rec_verifica_produttori.Close()
                    ' Removes every ledger row that matches the clause, so the installments
                    ' written below replace them.
                    Conn.Execute("Delete " & stringaricerca)
                End If

                rec_verificanumero.Close()
                ' The payment terms row gives the contanti flag, which is checked once per
                ' installment.
                rec_condizioni_pagam.Open("select * from pagamento where codice=" & mylibreria.CdblX(idpagamento.Text), Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

                insertrata.Open("select * from partitario", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                Dim i As Integer

                ' Each row of the due-dates grid becomes one ledger row, with NRata counted from
                ' 0. Unlike the VAT loop, this range includes the last grid row.
                For i = 0 To grigliascadenze.RowCount - 1
                    insertrata.AddNew()
                    insertrata.Fields("idanagrafica").Value = idcliente.Text
                    insertrata.Fields("iddocumento").Value = iddocumento
                    insertrata.Fields("Tipo").Value = ""
                    insertrata.Fields("Data").Value = datafattura.Text

                    insertrata.Fields("NumDoc").Value = Nfattura.Text & "/" & LETTERA.Text
                    insertrata.Fields("orario").Value = Now.ToShortTimeString
                    insertrata.Fields("TipoDocumento").Value = FlagProvenienza
                    insertrata.Fields("TotaleDoc").Value = mylibreria.CdblX(nettodapagare.Text)
                    insertrata.Fields("NRata").Value = i
                    ' Column 1 of the due-dates grid holds the due date and column 2 the amount.
                    ' The due date is stored only if it parses as a date.
                    If IsDate(grigliascadenze.Item(1, i).Value) Then insertrata.Fields("Scadenza").Value = grigliascadenze.Item(1, i).Value
                    insertrata.Fields("Totale").Value = grigliascadenze.Item(2, i).Value
                    insertrata.Fields("Note").Value = annotazioni.Text

                    insertrata.Update()
                    ' The recordset is closed and reopened in descending id order so that the
                    ' first row is the installment just inserted. The next iteration then adds its
                    ' row to this reopened recordset.
                    insertrata.Close()

                    Dim N_partitario As Integer = 0
                    insertrata.Open("select * from partitario order by id desc", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    N_partitario = insertrata.Fields("id").Value

                    ' For cash terms, each installment also gets a payment record linked through
                    ' idpartita, with the installment's own amount and date.
                    If rec_condizioni_pagam.Fields("contanti").Value Then

                        insertpart_pagam.Open("partitariopagam", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                        insertpart_pagam.AddNew()
                        insertpart_pagam.Fields("idpartita").Value = N_partitario
                        insertpart_pagam.Fields("Importo").Value = grigliascadenze.Item(2, i).Value
                        insertpart_pagam.Fields("Data").Value = grigliascadenze.Item(1, i).Value
                        insertpart_pagam.Update()
                        insertpart_pagam.Close()
                    End If
                Next
                insertrata.Close()
                rec_condizioni_pagam.Close()

            End If
        End If


        ' The oil register and the myform transfer happen only when idfattura was blank or 0,
        ' meaning a first save.
        If mylibreria.CdblX(idfattura.Text) = 0 Then
            If (mylibreria.CdblX(myform.tot_kg.Text) <> 0 Or mylibreria.CdblX(myform.tot_lt.Text) <> 0) Then
                If MsgBox("Effettuare l'inserimento nel REGISTRO OLIO?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Declining the deletion keeps the earlier register entries, and the register
                    ' form still opens.
                    rec_verificanumero.Open("select * from registroolio where iddocumento=" & iddocumento, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    If Not rec_verificanumero.BOF Then
                        If MsgBox("Nel registro olio esiste già una registrazione su questo documento, eliminare la precedente registrazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Conn.Execute("delete from registroolio where iddocumento=" & iddocumento)
                        End If
                    End If
                    rec_verificanumero.Close()
                    Dim frm As New frmRegistroOlio
                    frm.idproduttore.Text = idcliente.Text
                    frm.iddocumento.Text = iddocumento
                    frm.Giustificativodata.Text = datafattura.Text
                    ' The voucher number is shown as "number/letter", or just the number when
                    ' LETTERA is empty.
                    frm.GiustificativoNumero.Text = IIf(LETTERA.Text <> "", Nfattura.Text & "/" & LETTERA.Text, Nfattura.Text)
                    ' A non-zero kg total selects the S1 code whose campiobbligatori contains 13
                    ' and fills Olioscarico. Otherwise the S1 code containing 25 is used with the
                    ' litres total. If no code matches, the operation fields stay empty.
                    If mylibreria.CdblX(myform.tot_kg.Text) <> 0 Then
                        rec_verificanumero.Open("select * from RegistroOliCodici where codice='S1' and campiobbligatori like '%13%'", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                        If Not rec_verificanumero.BOF Then
                            frm.CodiceOperazione.Text = "S1"
                            frm.idcodiceoperazione.Text = rec_verificanumero.Fields("id").Value
                        End If
                        rec_verificanumero.Close()
                        frm.Olioscarico.Text = myform.tot_kg.Text
                    Else
                        rec_verificanumero.Open("select * from RegistroOliCodici where codice='S1' and campiobbligatori like '%25%'", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                        If Not rec_verificanumero.BOF Then
                            frm.CodiceOperazione.Text = "S1"
                            frm.idcodiceoperazione.Text = rec_verificanumero.Fields("id").Value
                        End If
                        rec_verificanumero.Close()
                        frm.confezionatoscarico.Text = myform.tot_lt.Text
                    End If

                    ' The register form is modal, so disposal waits until the user closes it.
                    frm.ShowDialog()
                    frm.Dispose()
                End If
            End If
            'facciamo il carico del destinatario
            myform.datadoc.Text = datafattura.Text
            ' myform receives the full number from nfattura_completo rather than the separate
            ' number and letter.
            myform.numerodoc.Text = nfattura_completo.Text
            myform.idanagrafica.Text = idcliente.Text
            myform.tipodocumento.Text = FlagProvenienza
        End If

    End Sub

    ''' <summary>
    ''' Steps through the letters in alphabetical order. When the row matching LETTERA is found, the
    ''' next row supplies the letter and its numero+1. Past the last letter it wraps to the first,
    ''' and if LETTERA is not listed, nothing changes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim rec As New ADODB.Recordset
        rec.Open("select * from Progressivi1 WHERE TIPO='" & Replace(FlagProvenienza, "'", "''") & "' order by lettera", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        While rec.EOF = False
            If rec.Fields("lettera").Value = LETTERA.Text Then
                rec.MoveNext()
                If rec.EOF = False Then
                    LETTERA.Text = rec.Fields("lettera").Value
                    Nfattura.Text = mylibreria.Nulloto0(rec.Fields("numero").Value) + 1
                    Exit While
                Else
                    ' After wrapping, the loop keeps going from the first row. With letters A, B,
                    ' C and current C, the result is A, then the scan continues through B and C
                    ' without another match.
                    rec.MoveFirst()
                    LETTERA.Text = rec.Fields("lettera").Value
                    Nfattura.Text = mylibreria.Nulloto0(rec.Fields("numero").Value) + 1
                End If
            End If

            rec.MoveNext()
        End While
        rec.Close()
    End Sub

End Class
