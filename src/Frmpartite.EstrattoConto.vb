Imports System.IO

Partial Public Class Frmpartite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when Olioacquistatoctrasferimento holds a non-zero quantity and the file named by
    ''' Parametri!archiviocollegato exists; otherwise no connection is opened and nothing is
    ''' written. When it runs, it opens the linked archive database. It may assign an auto-invoice
    ''' number for the linked producer. It then replaces this partita's rows in that archive's
    ''' registroolio with a single load row. Because the delete at the top of the registroolio step
    ''' comes before the insert, calling it again for the same partita rewrites the row instead of
    ''' adding a second one.
    ''' </summary>
    Private Sub Registra_Regitro_olio_collegata()
        Dim ArchiviaCollegato As Boolean
        Dim ConnessioneCollegato As ADODB.Connection
        Dim Cla1 As Object
        Dim IdProdCollegato As Double
        Dim Rs4 As ADODB.Recordset
        Dim Rsmax As ADODB.Recordset
        Dim ProgrOperazione As Long
        Dim rs2 As ADODB.Recordset
        Dim Querymax As Object
        Dim Rs3 As ADODB.Recordset
        Dim Rs1 As ADODB.Recordset
        'verifico se è indicata con archivio collegato e se l'arvchivio collegato è presente

        ArchiviaCollegato = (mylibreria.CdblX(Olioacquistatoctrasferimento.Text) <> 0) AndAlso (System.IO.File.Exists(CStr(Parametri!archiviocollegato.Value)) = True)

        If ArchiviaCollegato = True Then
            ConnessioneCollegato = New ADODB.Connection
            Cla1 = "DRIVER={Microsoft Access Driver (*.mdb)};PWD=123;" & "DBQ=" & Parametri!archiviocollegato.Value
            ConnessioneCollegato.Open(Cla1)

            rsmax = New ADODB.Recordset
            rs1 = New ADODB.Recordset
            rs2 = New ADODB.Recordset
            rs3 = New ADODB.Recordset
            Rs4 = New ADODB.Recordset
            Rs1 = New ADODB.Recordset
            ' Rs1 is the campaign's counters row in the linked archive. It supplies
            ' numautofattolio (read and written back) and carnumautofattolio (appended to the
            ' document number later). It must stay open until after giustificativonumero is built,
            ' which is why it is closed only further down.
            Rs1.Open("select * from progressivi where campagna='" & Parametri!campagna.Value & "'", ConnessioneCollegato, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

            IdProdCollegato = mylibreria.CdblX(idproduttorecollegata.Text)
            ' The producer is looked up in the linked archive by idproduttorecollegata, not in the
            ' main database. This row supplies Emissionefattura, the tax code and the name written
            ' to the register.
            Rs4.Open("select * from produttori where idnum=" & Val(IdProdCollegato), ConnessioneCollegato, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            'Numero Automatico
            If Not Rs4!Emissionefattura.Value Then
                ' A number is generated only when the producer does not issue its own invoices and
                ' the box is empty or zero. A number already typed in is kept. Either way,
                ' whatever ends up in the box is stored back into the counter at esci.
                If mylibreria.CdblX(NumAutofattOliocollegata.Text) = 0 Then
                    NumAutofattOliocollegata.Text = CStr(Rs1!numautofattolio.value)
nuovonum:
                    ' The text is converted to a number, incremented and put back in the box. For
                    ' example, a counter of 41 makes 42 the first candidate.
                    NumAutofattOliocollegata.Text = NumAutofattOliocollegata.Text + 1
                    ' Uniqueness is checked against the main connection Conn, not the linked one.
                    ' Only other partite whose databoll falls in the same year are considered. If
                    ' 42 is already used and 43 is not, the loop tries 42, then 43, and stops at
                    ' 43.
                    rs2.Open("select * from partite where  idnum<>" & mylibreria.CdblX(idnum.Text) & " and year(databoll)=" & Year(databoll.Text) & " and numautofattoliocollegata=" & NumAutofattOliocollegata.Text, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                    ' BOF right after Open means the query returned no rows, so the candidate
                    ' number is free.
                    If rs2.BOF Then
                        rs2.Close()
                        GoTo esci
                    Else
                        rs2.Close()
                        GoTo nuovonum
                    End If
                End If
esci:
                ' Writing the chosen number back makes the next generation start from it. With the
                ' example above, the counter becomes 43.
                Rs1!numautofattolio.value = NumAutofattOliocollegata.Text
                Rs1.Update()
            End If
            'cancello gli eventuali inserimento effettuati
            ConnessioneCollegato.Execute("delete from registroolio where idpartita=" & mylibreria.CdblX(idnum.Text))
            ' The new operation number is the campaign's highest operazionenumero plus one, or 1
            ' when the campaign has no rows yet. The delete runs first, so if this partita held
            ' the highest number, that same number is reused: deleting 57 when 56 remains gives 57
            ' again.
            ProgrOperazione = 0
            Querymax = "select * from  registroolio where campagna='" & Parametri!campagna.Value & "'"
            Querymax = Querymax & " order by operazionenumero desc"

            rsmax.Open(Querymax, ConnessioneCollegato, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not rsmax.BOF Then
                ProgrOperazione = rsmax!operazionenumero.value
            End If

            ProgrOperazione = ProgrOperazione + 1

            ' The whole table is opened only so that AddNew can append to it.
            rs3.Open("select * from registroolio", ConnessioneCollegato, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)


            ' The row records a purchase load of oil for this partita. Only oliocarico takes a
            ' real quantity; every other movement column is set to zero. The operation and
            ' giustificativo dates both come from datalavo.
            rs3.AddNew()
            rs3.Fields("campagna").Value = Parametri!campagna.Value
            rs3.Fields("tiporecord").Value = "I"
            rs3.Fields("idpartita").Value = mylibreria.CdblX(idnum.Text)
            rs3.Fields("codicefiscale").Value = Rs4!Codicefiscale.Value

            rs3.Fields("fornitoredestinatario").Value = Rs4!Cognome.Value & " " & Rs4!Nome.Value
            rs3.Fields("Operazionedata").Value = datalavo.Text
            rs3.Fields("OperazioneNumero").Value = ProgrOperazione
            rs3.Fields("codiceoperazione").Value = "C0"
            rs3.Fields("idcodiceoperazione").Value = 17
            rs3.Fields("olivecarico").Value = 0
            rs3.Fields("olivescarico").Value = 0
            rs3.Fields("olioscarico").Value = 0
            rs3.Fields("idproduttore").Value = IdProdCollegato
            rs3.Fields("tipologiasoggetto").Value = "FO"
            rs3.Fields("giustificativodata").Value = datalavo.Text

            ' With an auto-invoice number, the document number is that number followed by the
            ' counters row's carnumautofattolio, for example "43" plus that suffix. With an empty
            ' box, the invoice number typed in NumFattOliocollegata is used instead.
            If Trim(NumAutofattOliocollegata.Text) <> "" Then
                rs3.Fields("giustificativonumero").Value = NumAutofattOliocollegata.Text & Rs1!carnumautofattolio.value
            Else
                rs3.Fields("giustificativonumero").Value = NumFattOliocollegata.Text
            End If
            ' Closed only here because the line above may read carnumautofattolio from it.
            Rs1.Close()
            rs3.Fields("contoterzi").Value = False
            rs3.Fields("oliocarico").Value = mylibreria.CdblX(Olioacquistatoctrasferimento.Text)
            rs3.Fields("recipientedistoccaggio").Value = contenitore.Text
            rs3.Fields("RecipienteDiStoccaggioDiDestinazione").Value = ""
            rs3.Fields("categoria").Value = 2
            rs3.Fields("origineolive").Value = 2
            rs3.Fields("categoriadopo").Value = 0
            rs3.Fields("confezionatocarico").Value = 0
            rs3.Fields("confezionatoscarico").Value = 0
            rs3.Fields("Perdite").Value = 0
            rs3.Update()
            rs3.Close()
        End If
    End Sub




    ''' <summary>
    ''' Builds the campaign statement of account for the producer in Idproduttore. Deliveries come
    ''' from a, and oil payments come from b; both are ordered by date. They are merged into one
    ''' chronological list of rows in a FrmElenco grid. A blank row, a totals row and a balance row
    ''' are then added, and the grid is shown modally.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_silos.Click 'estratto conto


        Dim m As Double
        Dim f As FrmElenco
        Dim b As ADODB.Recordset
        Dim a As New ADODB.Recordset
        Dim t As Double
        Dim r As Double
        Dim y As Integer
        Dim tol1, tos1, tom As Decimal
        b = New ADODB.Recordset
        t = 0
        r = 0
        f = New FrmElenco
        f.Flag = 20
        With f.griglia
            .ColumnCount = 0
            .Columns.Add("id", "Id")
            .Columns.Add("data", "data")
            .Columns.Add("N. partita", "N. partita")
            .Columns.Add("Kg. olive lavorazione", "Kg. olive lavorazione")
            .Columns.Add("Kg. olive acquisto", "Kg. olive acquisto")
            .Columns.Add("Kg. olio", "Kg. olio")

            .Columns.Add("Importo molenda", "Importo molenda")
            .Columns.Add("Importo acq. olio", "Importo acq. olio/olive")
            .Columns.Add("pagamento olio", "Pagamento olio/olive")
            .Columns.Add("causale", "Causale")
            .Columns.Add("note", "Note")
            ' The hidden id column holds the idnum of the partita each row comes from, for
            ' delivery rows and payment rows alike.
            .Columns("id").Visible = False
            .Columns("Kg. olive lavorazione").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Kg. olive acquisto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Kg. olio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Importo molenda").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Importo acq. olio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        ' partite.note and partite.idnum are aliased so that the partita's own values can be read
        ' apart from the joined producer columns with the same names.
        a.Open("select partite.note as partite_note,partite.idnum as idnumpartite,partite.*,produttori.* from partite inner join produttori on produttori.idnum=partite.idproduttore where campagna='" & Parametri!Campagna.Value & "' and idproduttore=" & Val(Idproduttore.Text) & " order by databoll,progressivo", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        ' Only partite with a non-zero oil payment count as payments, taken in order of payment
        ' date.
        b.Open("select * from partite where importopagamentoolio<>0 and  campagna='" & Parametri!Campagna.Value & "' and idproduttore=" & Val(Idproduttore.Text) & " order by datapagamentoolio,progressivo", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        With a
            ' With no partite for this producer, the method returns before the grid is shown, even
            ' if payments exist.
            If .BOF Then Exit Sub
            f.Text = "Estratto conto del sig.: " & .Fields("Cognome").Value & " " & .Fields("Nome").Value & " in data " & Today.ToShortDateString
            tol1 = 0
            tos1 = 0
            tom = 0
            y = -1
            ' Each pass adds at most one delivery row and then at most one payment row, until both
            ' recordsets are exhausted. On equal dates the delivery comes first, because it uses
            ' <= while the payment side uses >. The payment test looks at the next delivery, since
            ' a has already moved. For example, a delivery on 1 Nov and a payment on 5 Nov are
            ' listed delivery first, then payment. A payment with a null date satisfies both
            ' tests, so it is listed right after the current delivery.
            Do Until a.EOF And b.EOF
                If Not a.EOF Then
                    If b.EOF OrElse IsDBNull(b.Fields("datapagamentoolio").Value) OrElse a!databoll.Value <= b!datapagamentoolio.Value Then

                        y = y + 1
                        f.griglia.Rows.Add()
                        f.griglia("id", y).Value = .Fields("idnumpartite").Value
                        f.griglia("data", y).Value = mylibreria.NullotoVuoto(a.Fields("databoll").Value)
                        f.griglia("N. partita", y).Value = a.Fields("progressivo").Value
                        f.griglia("causale", y).Value = mylibreria.NullotoVuoto(a.Fields("TipoEntrataOlive").Value)
                        f.griglia("Kg. olive lavorazione", y).Value = a.Fields("olivekg").Value
                        t = t + a.Fields("olivekg").Value

                        ' The milling amount counts only for the entry type "LAVORAZIONE", in any
                        ' letter case. A null type turns into an empty string and never matches.
                        If a.Fields("TipoEntrataOlive").Value.ToString.ToUpper = "LAVORAZIONE" Then
                            f.griglia("Importo molenda", y).Value = Format(a.Fields("Importo").Value, SFormato)
                            tol1 = tol1 + a.Fields("Importo").Value
                        End If

                        ' Oil purchases and olive purchases share the "Importo acq. olio" column.
                        ' If both are non-zero, the olive values overwrite the cell and the
                        ' causale, but tos1 still adds both amounts.
                        If a!totaleimportoolio.Value <> 0 Then
                            f.griglia("Importo acq. olio", y).Value = Format(a.Fields("totaleimportoolio").Value, SFormato)
                            tos1 = tos1 + a.Fields("totaleimportoolio").Value
                            f.griglia("causale", y).Value = "Acquisto olio"
                        End If

                        If a!totaleacquistoolive.Value <> 0 Then
                            f.griglia("Importo acq. olio", y).Value = Format(a.Fields("totaleacquistoolive").Value, SFormato)
                            tos1 = tos1 + a.Fields("totaleacquistoolive").Value
                            f.griglia("causale", y).Value = "Acquisto olive"
                            ' Kilograms of olives bought are counted in r and also in t, because t
                            ' takes olivekg for every delivery.
                            f.griglia("Kg. olive acquisto", y).Value = a.Fields("olivekg").Value
                            r = r + a.Fields("olivekg").Value
                        End If

                        ' Column 5 is "Kg. olio", counting from the hidden id at index 0. m starts
                        ' at the Double default of 0.
                        f.griglia(5, y).Value = a.Fields("OlioKg").Value
                        m = m + a.Fields("OlioKg").Value

                        f.griglia("note", y).Value = mylibreria.NullotoVuoto(a.Fields("partite_Note").Value)
                        a.MoveNext()
                    End If

                End If
                If Not b.EOF Then
                    If a.EOF OrElse IsDBNull(b.Fields("datapagamentoolio").Value) OrElse a!databoll.Value > b!datapagamentoolio.Value Then

                        y = y + 1
                        f.griglia.Rows.Add()
                        f.griglia("id", y).Value = b.Fields("idnum").Value
                        f.griglia("data", y).Value = mylibreria.NullotoVuoto(b.Fields("datapagamentoolio").Value)
                        f.griglia("N. partita", y).Value = b.Fields("progressivo").Value
                        f.griglia("pagamento olio", y).Value = Format(b.Fields("importopagamentoolio").Value, SFormato)
                        f.griglia("note", y).Value = mylibreria.NullotoVuoto(b.Fields("notepagamentoolio").Value)
                        tom = tom + b.Fields("importopagamentoolio").Value
                        b.MoveNext()

                    End If

                End If





            Loop


            ' Skipping one index leaves a blank separator row. The totals then go on the second of
            ' the two rows added here.
            y = y + 2
            f.griglia.Rows.Add()
            f.griglia.Rows.Add()
            f.griglia(3, y).Value = t
            f.griglia(4, y).Value = r
            f.griglia(5, y).Value = m
            f.griglia("Importo molenda", y).Value = Format(tol1, SFormato)
            f.griglia("Importo acq. olio", y).Value = Format(tos1, SFormato)
            f.griglia("pagamento olio", y).Value = Format(tom, SFormato)
            y = y + 1
            f.griglia.Rows.Add()
            ' The balance row shows purchases minus oil payments. For example, 1500 bought and
            ' 1000 paid show 500.
            f.griglia("Importo acq. olio", y).Value = Format(tos1 - tom, SFormato)

            f.ShowDialog()
            f.Dispose()

        End With
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_annulla.Click
        Close()
    End Sub

    ''' <summary>
    ''' F2 opens a picker listing every clienti row, with its id and ragione, sorted by ragione. The
    ''' focused control is saved in ActControl before the picker is shown.
    ''' </summary>
    Private Sub idagente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim sLIST As FrmListaGen
        Dim K As Short
        Dim r As ADODB.Recordset
        If e.KeyCode = Windows.Forms.Keys.F2 Then
            ActControl = Me.ActiveControl
            r = New ADODB.Recordset
            Dim campo, tabella As String
            campo = "ragione"
            tabella = "clienti"
            r.Open("select * from " & tabella & " order by " & campo, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            sLIST = New FrmListaGen()
            sLIST.Text = "Elenco voci"
            sLIST.Lista.ColumnCount = 2
            ' The grid is sized to 10000 rows before filling. It is then cut down to the filled
            ' rows plus one.
            sLIST.Lista.RowCount = 10000
            sLIST.Lista.Columns(0).HeaderText = "Codice"
            sLIST.Lista.Columns(1).HeaderText = "Descrizione"
            sLIST.Lista.Columns(0).Width = 100
            sLIST.Lista.Columns(1).Width = sLIST.Lista.Width
            sLIST.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            sLIST.Lista.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            K = -1
            Do While Not r.EOF
                K += 1
                sLIST.Lista(0, K).Value = r.Fields("id").Value
                sLIST.Lista(1, K).Value = r.Fields(campo).Value
                r.MoveNext()
            Loop
            ' An empty clienti table leaves K at -1, so the picker is disposed without being
            ' shown.
            If K > -1 Then
                sLIST.Lista.RowCount = K + 2
                sLIST.ShowDialog()
            End If
            sLIST.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Same F2 picker over clienti, sorted by ragione, as idagente_KeyDown.
    ''' </summary>
    Private Sub Idsegnalatore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim sLIST As FrmListaGen
        Dim K As Short
        Dim r As ADODB.Recordset
        If e.KeyCode = Windows.Forms.Keys.F2 Then
            ActControl = Me.ActiveControl
            r = New ADODB.Recordset
            Dim campo, tabella As String
            campo = "ragione"
            tabella = "clienti"
            r.Open("select * from " & tabella & " order by " & campo, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            sLIST = New FrmListaGen()
            sLIST.Text = "Elenco voci"
            sLIST.Lista.ColumnCount = 2
            sLIST.Lista.RowCount = 10000
            sLIST.Lista.Columns(0).HeaderText = "Codice"
            sLIST.Lista.Columns(1).HeaderText = "Descrizione"
            sLIST.Lista.Columns(0).Width = 100
            sLIST.Lista.Columns(1).Width = sLIST.Lista.Width
            sLIST.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            sLIST.Lista.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            K = -1
            Do While Not r.EOF
                K += 1
                sLIST.Lista(0, K).Value = r.Fields("id").Value
                sLIST.Lista(1, K).Value = r.Fields(campo).Value
                r.MoveNext()
            Loop
            If K > -1 Then
                sLIST.Lista.RowCount = K + 2
                sLIST.ShowDialog()
            End If
            sLIST.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Lists in File1 the files under PercorsoArchivio\docum whose names start with the prefix
    ''' built by mylibreria.giust from idnum, followed by an underscore. Button9 names copied
    ''' documents with the same prefix, which is how attachments are tied to this partita.
    ''' </summary>
    Private Sub RiempiFile1()
        File1.Items.Clear()
        Dim Arraydifile() As System.IO.FileInfo
        Dim mydir As DirectoryInfo
        Dim x As FileInfo
        Dim b As String = ""

        mydir = New DirectoryInfo(PercorsoArchivio & "\docum")

        Arraydifile = mydir.GetFiles(mylibreria.giust(idnum.Text, "0", 5) & "_*.*")

        For Each x In Arraydifile
            File1.Items.Add(x.Name)
        Next x
    End Sub

    ''' <summary>
    ''' Attaches a document to this partita. The form must already be saved, so that idnum is
    ''' non-zero and can form the file-name prefix. The chosen file is copied into the docum folder
    ''' as prefix_originalname, and the list is refreshed.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim Name, source, destination As String
        If mylibreria.CdblX(idnum.Text) = 0 Then
            MsgBox("Scheda non salvata. Impossibile continuare", vbCritical)
            Exit Sub
        End If
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        source = OpenFileDialog1.FileName
        Name = OpenFileDialog1.SafeFileName
        If source = "" Then Exit Sub
        destination = mylibreria.giust(idnum.Text, "0", 5) & "_" & Name
        ' This overload of CopyFile does not overwrite. Attaching a second file with the same name
        ' to the same partita throws instead of replacing the first.
        My.Computer.FileSystem.CopyFile(source, PercorsoArchivio & "\docum\" & destination) 'copia il file
        RiempiFile1()
    End Sub

    Private Sub Button10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim source1 As String

        ' File1.Text is the selected name exactly as listed, without a folder, so the full path is
        ' rebuilt from PercorsoArchivio before the delete.
        If File1.Text <> "" Then
            If MsgBox("Eliminare il file selezionato?", vbQuestion + vbYesNo) = MsgBoxResult.Yes Then
                source1 = PercorsoArchivio & "\docum\" & File1.Text
                My.Computer.FileSystem.DeleteFile(source1)
                RiempiFile1()

            End If

        End If

    End Sub
End Class
