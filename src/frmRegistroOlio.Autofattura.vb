' Manages part of an oil register form. It shows or hides input fields according to the
' required-field list of the selected operation code, offers an F2 lookup of lots with their net
' packaged stock, shows the stock of the typed lot, and prints and records a self-invoice for
' olive purchases. All data access goes through ADODB recordsets on the shared Conn connection.
' The invoice routine also reads settings from Parametri and reads and advances counters in the
' shared progressiv recordset. It checks date, producer and quantity first, then assigns a number,
' prints the copies and finally rewrites the matching Fatture row.
Partial Public Class frmRegistroOlio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' First makes every TestoG visible. Then, only if the operation code row exists, it hides
    ''' every TestoG and CheckBox except the fixed header names and shows again each control listed
    ''' as a required field. If the code is not found, all TestoG stay visible and checkboxes are
    ''' left as they were.
    ''' </summary>
    Private Sub NascondiCampiTesto()
        Dim Rec As New ADODB.Recordset
        Dim RecR As New ADODB.Recordset
        Dim ctl2
        Dim CamposBlg() As String
        Dim NCampo As String
        Dim NomeCampo As String
        Dim DatoCampo As String
        For Each ctl2 In Me.Controls
            If TypeOf ctl2 Is TestoG Then
                ctl2.Visible = True
            End If
        Next

        ' The numeric id is concatenated into the SQL; the cursor and lock arguments 3, 3 are
        ' ADO's static cursor with optimistic locking, the same pair used throughout this class.
        Rec.Open("select * from registroolicodici where id=" & mylibreria.CdblX(idcodiceoperazione.Text), Conn, 3, 3)
        ' BOF on a freshly opened recordset means it holds no rows, so this branch runs only when
        ' the operation code exists.
        If Not Rec.BOF Then
            For Each ctl2 In Me.Controls
                If TypeOf ctl2 Is TestoG Or TypeOf ctl2 Is CheckBox Then
                    Select Case ctl2.Name
                        ' These Case branches are empty on purpose: header, note and origin
                        ' controls keep the visibility they got in the first loop and are never
                        ' hidden here.
                        Case "OperazioneData", "OperazioneNumero", "CodiceOperazione", "idcodiceoperazione", "Inviata"
                        Case "tiporecord", "d_codiceoperazione", "NoteRegistro", "d_categoria", "d_categoriadopo"

                        Case "d_origineolive", "d_origineolivedopo"

                        Case Else
                            ctl2.Visible = False
                    End Select


                End If
            Next
            ' campiobbligatori holds codes separated by semicolons. For example, "A1; B2" splits
            ' into "A1" and " B2", and the Trim below strips the space before the lookup.
            CamposBlg = Split(NullotoVuoto(Rec.Fields("campiobbligatori").Value), ";")
            For Each NCampo In CamposBlg
                NomeCampo = ""
                DatoCampo = ""

                ' Each code is mapped through registroolicampi to a control name. RecR is closed
                ' after every pass so that the same object can be reopened for the next code.
                RecR.Open("select * from registroolicampi where codice='" & Rp(NCampo.Trim) & "'", Conn, 3, 3)
                If Not RecR.BOF Then
                    ' Field names with no matching control on the form are skipped instead of
                    ' raising an error.
                    If Me.Controls.ContainsKey(RecR.Fields("nomecampo").Value) Then
                        Me.Controls.Item(RecR.Fields("nomecampo").Value).Visible = True
                    End If
                End If
                RecR.Close()
            Next

        End If

        Rec.Close()
    End Sub

    ''' <summary>
    ''' On F2, lists every lot with its net packaged stock and its cold-press, cold-extraction and
    ''' organic flags in a FrmListaGen dialog. The focused control is stored in ActControl before
    ''' the dialog opens.
    ''' </summary>
    Private Sub lotto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lotto.KeyDown
        Dim Rec As New ADODB.Recordset
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl()
            Dim Testo As String
            Dim Tabella As String
            Dim FrmLista As FrmListaGen
            Testo = "lotto"
            Tabella = "registroolio"
            ' Grouping also by the three flags means that one lot with differing flag values
            ' across rows appears on several lines.
            Rec.Open("select lotto, sum(Confezionatocarico - confezionatoscarico) as t,spremituraafreddo,estrattoafreddo,biologico from " & Tabella & " group by lotto,spremituraafreddo,estrattoafreddo,biologico order by lotto", Conn, 3, 3)

            FrmLista = New FrmListaGen()
            FrmLista.Text = Testo
            FrmLista.Lista.Rows.Clear()
            FrmLista.Lista.ColumnCount = 0
            FrmLista.Lista.Columns.Add("descrizione", "Descrizione")
            FrmLista.Lista.Columns.Add("giacenza", "Giacenza")
            FrmLista.Lista.Columns.Add("Spremituraafreddo", "Spremitura a freddo")
            FrmLista.Lista.Columns.Add("Estrattoafreddo", "Estratto a freddo")
            FrmLista.Lista.Columns.Add("biologico", "Biologico")
            Dim Riga As Integer
            ' Riga starts at -1 and is incremented before each Rows.Add, so it always indexes the
            ' row just added. If there are no lots it stays -1 and the dialog is not shown.
            Riga = -1
            Do Until Rec.EOF
                Riga = Riga + 1
                FrmLista.Lista.Rows.Add()
                FrmLista.Lista.Item("descrizione", Riga).Value = Rec.Fields("lotto").Value.ToString
                ' A null or zero stock leaves the cell blank instead of showing 0. The flag
                ' columns likewise show "SI" only when the flag is true.
                If Nulloto0(Rec.Fields("t").Value) <> 0 Then FrmLista.Lista.Item("giacenza", Riga).Value = Rec.Fields("t").Value.ToString
                If Rec.Fields("Spremituraafreddo").Value Then FrmLista.Lista.Item("Spremituraafreddo", Riga).Value = "SI"
                If Rec.Fields("Estrattoafreddo").Value Then FrmLista.Lista.Item("Estrattoafreddo", Riga).Value = "SI"
                If Rec.Fields("biologico").Value Then FrmLista.Lista.Item("biologico", Riga).Value = "SI"
                Rec.MoveNext()
            Loop
            Rec.Close()
            If Riga > -1 Then
                FrmLista.ShowDialog()
                FrmLista.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the label on every edit: "Lotto" alone, plus a second line with the summed
    ''' loaded-minus-unloaded packaged quantity when a lot is typed. The text goes through Rp before
    ''' being placed inside the quoted SQL.
    ''' </summary>
    Private Sub lotto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lotto.TextChanged
        lbl_q_lotto.Text = "Lotto"
        If lotto.Text <> "" Then
            Dim Rec As New ADODB.Recordset
            Rec.Open("select sum(confezionatocarico-confezionatoscarico) as t from registroolio where lotto='" & Rp(lotto.Text) & "'", Conn, 3, 3)
            lbl_q_lotto.Text = lbl_q_lotto.Text & vbCrLf & Rec.Fields("t").Value.ToString
            Rec.Close()
        End If

    End Sub

    Private Sub EmissioneAutofatturaAcquistoOliveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmissioneAutofatturaAcquistoOliveToolStripMenuItem.Click
        ' The checks run in order (date, existing producer, non-zero quantity). Each failure
        ' focuses its field and exits before any counter is changed.
        If Not IsDate(Giustificativodata.Text) Then
            MsgBox("Data documento obbligatorio", MsgBoxStyle.Critical)
            Giustificativodata.Focus()
            Exit Sub
        End If
        Dim Rec As New ADODB.Recordset
        Dim Recr As New ADODB.Recordset

        Rec.Open("select * from produttori where idnum=" & Val(idproduttore.Text), Conn, 3, 3)
        If Rec.BOF Then
            MsgBox("Produttore obbligatorio", MsgBoxStyle.Critical)
            Rec.Close()
            idproduttore.Focus()
            Exit Sub
        End If
        Rec.Close()
        If mylibreria.CdblX(Oliocarico.Text) = 0 Then
            MsgBox("Quantitativo olio obbligatorio", MsgBoxStyle.Critical)
            Oliocarico.Focus()
            Exit Sub
        End If
        ' With no number entered, the number is the counter plus one followed by the
        ' carnumautofattolio suffix, and the counter is saved at once. For example, counter 41
        ' with suffix "/A" gives "42/A" and stores 42. Reprinting with the number already filled
        ' in leaves the counter alone.
        If mylibreria.CdblX(GiustificativoNumero.Text) = 0 Then
            GiustificativoNumero.Text = progressiv.Fields("numautofattolio").Value + 1 & progressiv.Fields("carnumautofattolio").Value
            progressiv.Fields("numautofattolio").Value = progressiv.Fields("numautofattolio").Value + 1
            progressiv.Update()
        End If
        Dim id As Object
        ' The producer is reopened because its record was closed after validation. It feeds the
        ' recipient block and the contrada note of every copy.
        Rec.Open("select * from produttori where idnum=" & Val(idproduttore.Text), Conn, 3, 3)
        id = progressiv.Fields("numautofattolio").Value
        ' Scans upward from the counter plus one for the first numautofattolio not used by any
        ' partite row of the current campaign. Recr is closed inside the loop for each used value,
        ' and the close after the loop releases the one left open on exit.
        While True
            id = id + 1
            Recr.Open("select * from partite where campagna='" & Parametri.Fields("Campagna").Value & "' and numautofattolio=" & id, Conn, 3, 3)
            If Recr.BOF Then Exit While
            Recr.Close()
        End While
        Recr.Close()
        Dim NC As Decimal
        Dim Ni As Decimal
        Dim PrezzoUnitario As Double

        Dim contatore As Object
        ' Prints one copy per NCopieDoc. Each copy is a new frmfatturamodulo, shown modally and
        ' then disposed.
        For contatore = 1 To Parametri.Fields("NCopieDoc").Value
            Dim Frm As New frmfatturamodulo
            With Frm
                .Intestazione1.Text = Parametri.Fields("Ragione").Value
                Dim varappo As String
                varappo = ""
                varappo = varappo & Parametri.Fields("Indirizzo").Value & vbCrLf
                varappo = varappo & Parametri.Fields("cap").Value & " " & Parametri.Fields("città").Value & " (" & Parametri.Fields("provincia").Value & ")" & vbCrLf
                varappo = varappo & "P.I. " & Parametri.Fields("PartitaIva").Value & " C.F. " & Parametri.Fields("codicefiscale").Value & vbCrLf
                varappo = varappo & Parametri.Fields("Rigatestata1").Value & vbCrLf
                varappo = varappo & Parametri.Fields("rigatestata2").Value
                .Intestazione2.Text = varappo

                .tipodocumento.Text = "Autofattura"
                .Fatturanumero.Text = GiustificativoNumero.Text
                .Fatturadata.Text = Giustificativodata.Text
                varappo = "Spett.:" & vbCrLf
                varappo = varappo & RTrim(Rec.Fields("Cognome").Value) & " " & RTrim(Rec.Fields("Nome").Value) & vbCrLf
                varappo = varappo & RTrim(Rec.Fields("Indirizzo").Value) & vbCrLf
                varappo = varappo & Rec.Fields("cap").Value & " " & RTrim(Rec.Fields("città").Value) & " (" & Rec.Fields("provincia").Value & ")"
                .clientedenominazione.Text = varappo
                .Partitaiva.Text = "P.I./C.F. " & RTrim(NullotoVuoto(Rec.Fields("codicefiscale").Value)) & " " & RTrim(Rec.Fields("PartitaIva").Value)
                .CodCliente.Text = idproduttore.Text
                .Notetestata.Text = ""
                .descrizione1.Text = "Olio extra-vergine d'oliva di origine italiana"
                .Um1.Text = "KG"
                .Quantita1.Text = Oliocarico.Text

                ' prezzoolio is treated as VAT-inclusive, so the rate is backed out before Arrot
                ' with step 0.01. For example, 5.00 at 10% gives 4.5454… before Arrot.
                PrezzoUnitario = Arrot(progressiv.Fields("prezzoolio").Value / (1 + (progressiv.Fields("AliquotaIvaOlio").Value / 100)), 0.01, 0)
                .prezzo1.Text = Format(PrezzoUnitario, SFormato)
                .iva1.Text = CStr(progressiv.Fields("AliquotaIvaOlio").Value)
                .codiva1.Text = CStr(progressiv.Fields("AliquotaIvaOlio").Value)
                ' Taxable amount is quantity × unit price with no further rounding. Tax is that
                ' amount × rate / 100 through Arrot at NDec decimals. For example, 100 kg × 4.55 =
                ' 455.00, tax at 10% is 45.50, total 500.50.
                NC = mylibreria.CdblX(Oliocarico.Text) * PrezzoUnitario
                .prezzot1.Text = Format(NC, SFormato)
                .Totaleimponibile.Text = Format(NC, SFormato)
                Ni = Arrot(NC * progressiv.Fields("AliquotaIvaOlio").Value / 100, NDec, 0)
                .Imposta1.Text = Format(Ni, SFormato)
                .totalefattura.Text = Format(NC + Ni, SFormato)

                varappo = ""
                ' The land-origin sentence is added only when the producer has a contrada.
                If NullotoVuoto(Rec.Fields("contrada").Value) <> "" Then
                    varappo = varappo & "Dichiaro che le olive indicate provengono dai terreni siti in C.da " & Rec.Fields("contrada").Value & vbCrLf
                End If
                varappo = varappo & "Il sottoscritto dichiara di essere esonerato dall'obbligo della fatturazione ai sensi dell'Art.34 D.P.R. 26/10/1972 N. 633 e successive modifiche" & vbCrLf
                varappo = varappo & "D.L.196/2003:TUTELA DELLA PRIVACY" & vbCrLf
                varappo = varappo & "Vi informiamo che i vostri dati anagrafici sono inseriti in una banca dati e vengono utilizzati per fini amministrativi e per adempimento di obblighi di legge."
                varappo = varappo & vbCrLf
                varappo = varappo & vbCrLf
                varappo = varappo & "IL PRODUTTORE"
                varappo = varappo & vbCrLf
                varappo = varappo & vbCrLf
                varappo = varappo & "___________________________"

                .piepagina.Text = varappo
            End With
            Frm.ShowDialog()
            Frm.Dispose()
        Next
        ' The producer recordset stays open until every copy has been filled, since each copy
        ' reads from it.
        Rec.Close()
        Dim RecF As New ADODB.Recordset
        ' Any existing type-3 invoice with the same year and number is deleted before AddNew, so
        ' reprinting a self-invoice replaces its record instead of duplicating it.
        Conn.Execute("DELETE * FROM FATTURE WHERE YEAR(DATA)=" & Year(Giustificativodata.Text) & " AND NUMERO='" & Rp(GiustificativoNumero.Text) & "' and tipo=3")
        RecF.Open("Select * from Fatture", Conn, 3, 3)
        RecF.AddNew()
        RecF.Fields("data").Value = Giustificativodata.Text
        RecF.Fields("Numero").Value = GiustificativoNumero.Text
        RecF.Fields("IDcliente").Value = idproduttore.Text

        RecF.Fields("Tipo").Value = 3
        RecF.Fields("Quantità").Value = mylibreria.CdblX(Oliocarico.Text)
        ' NC and Ni come from the last printed copy; all copies compute the same values. If
        ' NCopieDoc is 0 the loop never runs and both stay 0.
        RecF.Fields("Imponibile").Value = NC
        RecF.Fields("Imposta").Value = Ni
        RecF.Fields("Aliquota").Value = progressiv.Fields("AliquotaIvaOlio").Value
        RecF.Update()
        RecF.Close()
        MsgBox("Stampa completata", MsgBoxStyle.Information)
    End Sub


End Class
