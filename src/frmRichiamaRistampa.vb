''' <summary>
''' Searches the saved documents in Fatture1, joined to produttori for the customer name, by
''' customer id, document type and date range, and lists them in griglia. It then runs actions on
''' the selected row: a list with totals, copying its detail lines into vendite before opening
''' frmMagazzinoScarico, deleting the document, editing its lines in FrmElenco, and opening it in
''' frmfattura through temporary vendite rows under sub-till 9. Every action reads the document id
''' from cell 0 of the current row, so ok_Click must fill the grid before any of them can run. All
''' handlers share the connection Conn and the globals cassan and SottoCassaN.
''' </summary>
Public Class frmRichiamaRistampa
    Private Sub btn_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Rebuilds the same filter as ok_Click with its own query and fills a new FrmElenco with one
    ''' row per document. It also sums taxable amount, VAT and net total, and adds a blank row and a
    ''' totals row at the end.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ris As New FrmElenco
        Dim r As Integer
        Dim rs As ADODB.Recordset
        Dim critstr As String
        Dim TotIm As Decimal = 0
        Dim TotIVA As Decimal = 0
        Dim TotDoc As Decimal = 0
        ris.Text = "Elenco documenti"
        ' Setting the count creates columns 0 to 7; column 0 receives the document id and is
        ' hidden below.
        ris.griglia.ColumnCount = 8
        ris.griglia.Columns(1).HeaderText = "Dizione"
        ris.griglia.Columns(2).HeaderText = "Data"
        ris.griglia.Columns(3).HeaderText = "Numero"
        ris.griglia.Columns(4).HeaderText = "Cliente"
        ris.griglia.Columns(5).HeaderText = "Imponibile"
        ris.griglia.Columns(6).HeaderText = "Iva"
        ris.griglia.Columns(7).HeaderText = "Totale"
        ris.griglia.Columns(0).Visible = False

        rs = New ADODB.Recordset
        critstr = "select Fatture1.*,produttori.cognome & ' ' & produttori.nome as nominativo  from Fatture1 inner join produttori on fatture1.idanagrafica=produttori.idnum "
        ' "where 1=1" lets each active filter be appended as " and ..." whether or not any filter
        ' before it was added.
        critstr = critstr & " where 1=1 "
        ' An empty, zero or negative customer id adds no customer condition.
        If CdblX(idcliente.Text) > 0 Then
            critstr = critstr & " and idanagrafica= " & Val(idcliente.Text)
        End If
        If tipodocumento.Text <> "" Then
            ' Doubling apostrophes keeps a type that contains ' inside the SQL string literal.
            critstr = critstr & " and tipodocumento = '" & Replace(tipodocumento.Text, "'", "''") & "' "
        End If
        ' Date text that IsDate rejects leaves that end of the range open; Access's datevalue
        ' converts the text inside the query.
        If IsDate(dalladata.Text) Then
            critstr = critstr & " and datadoc >= datevalue('" & dalladata.Text & "') "
        End If
        If IsDate(alladata.Text) Then
            critstr = critstr & " and datadoc <= datevalue('" & alladata.Text & "') "
        End If
        critstr = critstr & " order by datadoc,numdoc "
        ' 3, 3 are the ADO values adOpenStatic and adLockOptimistic, used for every recordset in
        ' this form.
        rs.Open(critstr, Conn, 3, 3)
        ' Starting at -1 makes the first added row index 0 after the increment.
        r = -1
        With rs
            Do While Not .EOF
                r = r + 1
                ris.griglia.Rows.Add()

                ris.griglia.Item(0, r).Value = !Id.Value
                ris.griglia.Item(1, r).Value = !Dizione.Value
                ris.griglia.Item(2, r).Value = Format(!DataDoc.Value, "d")
                ' The letter is appended after a slash only when present, e.g. number 15 with
                ' letter "A" shows "15/A".
                ris.griglia.Item(3, r).Value = !NumDoc.Value & IIf(!Lettera.Value <> "", "/" & !Lettera.Value, "")
                ris.griglia.Item(4, r).Value = NullotoVuoto(!nominativo.Value)
                ' Only imponibile1 is added as read; bands 2–4 pass through Nulloto0. For example
                ' 100 + null + 50 + null shows 150.
                ris.griglia.Item(5, r).Value = Format(!imponibile1.Value + Nulloto0(!imponibile2.Value) + Nulloto0(!imponibile3.Value) + Nulloto0(!imponibile4.Value), SFormato)
                ris.griglia.Item(6, r).Value = Format(!iva1.Value + Nulloto0(!iva2.Value) + Nulloto0(!iva3.Value) + Nulloto0(!iva4.Value), SFormato)
                ris.griglia.Item(7, r).Value = Format(!NettoDaPagare.Value, SFormato)
                ' Totals accumulate the raw values, not the formatted text shown in the cells.
                TotIm = TotIm + !imponibile1.Value + Nulloto0(!imponibile2.Value) + Nulloto0(!imponibile3.Value) + Nulloto0(!imponibile4.Value)
                TotIVA = TotIVA + !iva1.Value + Nulloto0(!iva2.Value) + Nulloto0(!iva3.Value) + Nulloto0(!iva4.Value)
                TotDoc = TotDoc + !NettoDaPagare.Value

                .MoveNext()
            Loop
        End With
        ' After the loop r is the last data row; two more rows are added, so r + 2 is the totals
        ' row. With 3 documents r goes from 2 to 4, and row 3 stays blank. With none, r goes from
        ' -1 to 1.
        r = r + 2
        ris.griglia.Rows.Add()
        ris.griglia.Rows.Add()
        ris.griglia.Item(5, r).Value = Format(TotIm, SFormato)
        ris.griglia.Item(6, r).Value = Format(TotIVA, SFormato)
        ris.griglia.Item(7, r).Value = Format(TotDoc, SFormato)
        ' Modal; the form is disposed only after the user closes it.
        ris.ShowDialog()
        ris.Dispose()
    End Sub


    ''' <summary>
    ''' Copies the detail lines of the selected document into vendite for the current till (cassan,
    ''' SottoCassaN, tipo 1), then opens frmMagazzinoScarico. If that till already holds rows, the
    ''' user chooses whether to append; No cancels before anything is written.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim rs As ADODB.Recordset
        Dim Rd As ADODB.Recordset
        Dim rsvendite As ADODB.Recordset
        Dim sf As frmMagazzinoScarico

        ' A row with no id (empty or 0) does nothing.
        If CdblX(griglia.CurrentRow.Cells(0).Value) = 0 Then Exit Sub
        rsvendite = New ADODB.Recordset
        rs = New ADODB.Recordset
        Rd = New ADODB.Recordset
        ' This filtered recordset is both the check for existing rows and the target of AddNew
        ' below.
        rsvendite.Open("select * from vendite where tipo=1 and cassan=" & cassan & " and sottocassan=" & SottoCassaN, Conn, 3, 3)
        ' RecordCount is available here because the cursor is static.
        If rsvendite.RecordCount > 0 Then
            If MsgBox("L'archivio VENDITE contiene degli articoli, aggiungere gli articoli?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        rs.Open("select * from Fatture1 where id=" & CdblX(griglia.CurrentRow.Cells(0).Value), Conn, 3, 3)
        Rd.Open("selEct * from FattureDETT where IDFATTURA=" & rs!Id.Value & " order by id", Conn, 3, 3)
        With Rd
            ' The choice rests on the type selected in the filter box, not the stored document
            ' type. For "DDT" a reference line "Rif.doc <number> del <date>" is written before the
            ' copied lines.
            If tipodocumento.Text = "DDT" Then
                rsvendite.AddNew()
                SvuotaRecord(rsvendite)
                rsvendite!SottoCassaN.Value = SottoCassaN
                rsvendite!CassaN.Value = cassan
                rsvendite!tipo.Value = 1
                rsvendite!descrizione.Value = "Rif.doc " & rs!numdoc.Value & " del " & rs!datadoc.Value
                rsvendite.Update()
            End If
            Do While Not .EOF
                rsvendite.AddNew()
                ' After CopiaRecord the till fields and tipo are overwritten, so each copied line
                ' lands in the current till whatever Rd held.
                CopiaRecord(Rd, rsvendite)
                rsvendite.Fields("SottoCassaN").Value = SottoCassaN
                rsvendite.Fields("CassaN").Value = cassan
                rsvendite.Fields("tipo").Value = 1
                rsvendite.Update()
                .MoveNext()
            Loop
        End With
        Rd.Close()
        sf = New frmMagazzinoScarico
        sf.ShowDialog()
        sf.Dispose()
    End Sub


    ''' <summary>
    ''' Deletes the selected document after confirmation. If its number equals the counter in
    ''' progressivi1 for its type, the counter is decremented so the number can be reused. For
    ''' example, with the counter at 42, deleting document 42 sets it to 41, while deleting document
    ''' 40 leaves it at 42.
    ''' </summary>
    Private Sub btn_elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim idd As Double
        Dim rs As New ADODB.Recordset
        Dim rsp As New ADODB.Recordset
        Dim rsr As New ADODB.Recordset
        Dim cf As ADODB.Field
        Dim rsP1 As ADODB.Recordset
        rsP1 = New ADODB.Recordset
        idd = CdblX(griglia.CurrentRow.Cells(0).Value)
        If idd > 0 Then
            rs.Open("select * from fatture1 where id=" & idd, Conn, 3, 3)
            If MsgBox("Eliminare il documento " & rs!Dizione.Value & " n. " & rs!NumDoc.Value & " del " & rs!DataDoc.Value & "?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                'ELIMINARE RIFERIMENTO DI PROGRESSIVO
                rsP1.Open("select * from progressivi1 where tipo='" & Replace(rs!TipoDocumento.Value & "", "'", "''") & "'", Conn, 3, 3)
                ' The decrement happens only for the latest number of that type.
                If rsP1.Fields("numero").Value = rs.Fields("NumDoc").Value Then

                    cf = rsP1.Fields("numero")
                    cf.Value = cf.Value - 1
                    rsP1.Update()
                    rsP1.Close()
                    MsgBox("Decremento progressivo effettuato", MsgBoxStyle.Information)
                End If
                ' The grid row is removed before the database deletes run.
                griglia.Rows.Remove(griglia.CurrentRow)
                rsp.Open("select * from partitario where iddocumento=" & idd, Conn, 3, 3)
                ' Not BOF means at least one partitario entry refers to the document; declining
                ' keeps those entries.
                If Not rsp.BOF Then
                    If MsgBox("Ci sono partite in partitario clienti riferite a questo documento. Eliminarli?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Conn.Execute("delete * from partitario where iddocumento=" & idd)
                    End If
                End If
                ' Detail lines are deleted before the header row they refer to.
                Conn.Execute("delete * from fattureDETT where IDFATTURA=" & idd)
                Conn.Execute("delete * from fatture1 where id=" & idd)
                MsgBox("Operazione completata", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the search and rebuilds griglia from scratch with the matching documents, ordered by
    ''' date then number.
    ''' </summary>
    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        Dim r As Integer
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        Dim critstr As String

        ' Columns are qualified with fatture1 because the join also brings in produttori.
        critstr = "select Fatture1.*,produttori.cognome & ' ' & produttori.nome as nominativo from (Fatture1 inner join produttori on fatture1.idanagrafica=produttori.idnum) "
        critstr = critstr & " where 1=1 "
        If CdblX(idcliente.Text) > 0 Then
            critstr = critstr & " and idanagrafica = " & Val(idcliente.Text)
        End If
        If tipodocumento.Text <> "" Then
            critstr = critstr & " and tipodocumento = '" & Replace(tipodocumento.Text, "'", "''") & "' "
        End If
        If IsDate(dalladata.Text) Then
            critstr = critstr & " and fatture1.datadoc >= datevalue('" & dalladata.Text & "') "
        End If
        If IsDate(alladata.Text) Then
            critstr = critstr & " and fatture1.datadoc <= datevalue('" & alladata.Text & "') "
        End If
        critstr = critstr & " order by fatture1.datadoc,numdoc "
        rs1.Open(critstr, Conn, 3, 3)
        With rs1
            griglia.Rows.Clear()
            ' Setting the count to zero drops the columns of the previous search, so repeated
            ' searches don't duplicate them.
            griglia.ColumnCount = 0
            griglia.Columns.Add("id", "id")
            griglia.Columns.Add("TipoDocumento", "Tipo doc.")
            griglia.Columns.Add("DataDoc", "Data")
            griglia.Columns.Add("NumDoc", "Numero")
            griglia.Columns.Add("Cliente", "Cliente")
            griglia.Columns.Add("NettoDaPagare", "Importo")
            griglia.Columns("NettoDaPagare").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Column 0 holds the document id. The other handlers read it as Cells(0), so it must
            ' stay first.
            ' Mono trova le colonne per nome solo con le stesse maiuscole: i nomi passano in
            ' maiuscolo, come li leggono le righe sotto.
            For Each c As DataGridViewColumn In griglia.Columns : c.Name = UCase(c.Name) : Next
            ' The id stays in the grid for the other handlers but is hidden from the user.
            griglia.Columns("ID").Visible = False
            r = -1
            Do Until .EOF
                r = r + 1
                griglia.Rows.Add()
                ' Cells are addressed by the upper-case names set just above.
                griglia.Item("ID", r).Value = !Id.Value
                griglia.Item("TIPODOCUMENTO", r).Value = !TipoDocumento.Value
                griglia.Item("DATADOC", r).Value = Format(!DataDoc.Value, "d")
                griglia.Item("NUMDOC", r).Value = !NumDoc.Value & IIf(!Lettera.Value <> "", "/" & !Lettera.Value, "")
                griglia.Item("CLIENTE", r).Value = NullotoVuoto(!nominativo.Value)
                griglia.Item("NETTODAPAGARE", r).Value = Format(!NettoDaPagare.Value, SFormato)
                .MoveNext()
            Loop
            ' Closing inside the With releases the recordset once the grid is filled.
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Presets the date range to the current month, fills the type filter and applies column widths
    ''' to griglia.
    ''' </summary>
    Private Sub frmRichiamaRistampa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        ' The first day of the current month: "01/" and the month and year of the short date.
        dalladata.Text = "01/" & Microsoft.VisualBasic.Right(Today.ToShortDateString, 7)
        ' The upper bound defaults to today.
        alladata.Text = Today.ToShortDateString
        tipodocumento.Items.Clear()
        ' The empty first item lets the user choose no type, which the searches treat as no type
        ' condition.
        tipodocumento.Items.Add("")
        ' The types offered are exactly those already stored in fatture1.
        rs.Open("Select distinct tipodocumento from fatture1", Conn, 3, 3)
        With rs
            Do Until .EOF
                tipodocumento.Items.Add(rs.Fields("TipoDocumento").Value)
                .MoveNext()
            Loop
            rs.Close()
        End With
        ' Paired with ScriviLarghezzaColonne in griglia_ColumnWidthChanged.
        LeggilarghezzaColonne(griglia)
    End Sub

    Private Sub griglia_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens the detail lines of the double-clicked document in FrmElenco as an editable grid. It
    ''' passes Flag and IdFattura so FrmElenco knows which document the lines belong to.
    ''' </summary>
    Private Sub griglia_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellDoubleClick
        Dim ris As FrmElenco
        Dim r As Integer
        Dim rs As ADODB.Recordset
        Dim critstr As String

        ' Rows without an id, such as an empty grid row, are ignored.
        If CdblX(griglia.CurrentRow.Cells(0).Value) = 0 Then Exit Sub
        rs = New ADODB.Recordset
        ris = New FrmElenco
        ris.Flag = 520
        With ris.griglia
            .Rows.Clear()
            .ColumnCount = 0
            ' Rows grow to fit wrapped text so long descriptions show in full.
            ris.griglia.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            ris.griglia.RowTemplate.DefaultCellStyle.WrapMode = DataGridViewTriState.True

            .Columns.Add("id", "id")
            .Columns.Add("codice", "codice")
            .Columns.Add("descrizione", "Descrizione")
            .Columns.Add("um", "UM")
            .Columns.Add("Quantita", "Quantità")
            .Columns.Add("prezzo", "Prezzo U.")
            .Columns.Add("sconto1", "Sconto 1")
            .Columns.Add("sconto2", "Sconto 2")
            .Columns.Add("Prezzo tot.", "Prezzo tot.")
            .Columns.Add("codiceiva", "Iva")
            .Columns(0).Visible = False
        End With

        ' The grid is opened for editing: cell selection, typing or F2 to edit, adding and
        ' deleting rows.
        ris.griglia.SelectionMode = DataGridViewSelectionMode.CellSelect
        ris.griglia.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        ris.griglia.AllowUserToDeleteRows = True
        ris.griglia.AllowUserToAddRows = True

        ' The line total is computed here, so the user cannot edit it.
        ris.griglia.Columns("Prezzo tot.").ReadOnly = True
        critstr = "select fatturedett.* from (Fatturedett inner join fatture1 "
        critstr = critstr & " on fatturedett.idfattura=fatture1.id) "
        ' Cells("ID") works because ok_Click renamed its columns to upper case.
        critstr = critstr & " where fatture1.id=" & griglia.CurrentRow.Cells("ID").Value
        critstr = critstr & " order by fatturedett.id"
        rs.Open(critstr, Conn, 3, 3)
        ris.IdFattura = griglia.CurrentRow.Cells("ID").Value
        r = -1
        With rs
            Do While Not .EOF
                r = r + 1
                ris.griglia.Rows.Add()
                ris.griglia("id", r).Value = !id.Value
                ris.griglia("codice", r).Value = !codice.Value
                ris.griglia("descrizione", r).Value = !Descrizione.Value
                ris.griglia("um", r).Value = !UM.Value
                ris.griglia("Quantita", r).Value = !Quantita.Value
                ris.griglia("prezzo", r).Value = Format(!Prezzo.Value, SFormato)
                ' Str puts a leading space before non-negative numbers and always uses a period,
                ' which Trim then strips: 10 becomes "10", 2.5 becomes "2.5".
                ris.griglia("sconto1", r).Value = Trim(Str(Nulloto0(!Sconto1.Value)))
                ris.griglia("sconto2", r).Value = Trim(Str(Nulloto0(!Sconto2.Value)))
                ' The total is price times quantity with no discount applied: price 12.50 and
                ' quantity 4 show 50.00 even with a discount set.
                ris.griglia("Prezzo tot.", r).Value = Format(!Prezzo.Value * !Quantita.Value, SFormato)
                ris.griglia("codiceiva", r).Value = !codiceiva.Value

                .MoveNext()
            Loop
        End With
        rs.Close()
        ris.ShowDialog()
        ris.Dispose()
    End Sub


    ''' <summary>
    ''' Puts the document's detail lines into vendite under sub-till 9, switches the global
    ''' SottoCassaN to 9 while frmfattura is open on that document, then deletes those rows and
    ''' restores the previous sub-till.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim sf As frmfattura
        Dim objField As Object
        Dim i As Integer
        Dim rsvendite As ADODB.Recordset
        Dim rs As ADODB.Recordset
        Dim rd As ADODB.Recordset
        Dim s As Integer
        If CdblX(griglia.CurrentRow.Cells(0).Value) = 0 Then Exit Sub
        rsvendite = New ADODB.Recordset
        rs = New ADODB.Recordset
        rd = New ADODB.Recordset
        s = 9
        ' Clears any leftover rows of sub-till 9 for this till before copying.
        Conn.Execute("delete * from vendite where tipo=1 and cassan=" & cassan & " and  sottocassan=" & s)
        ' The whole table is opened only to append new rows.
        rsvendite.Open("select * from vendite", Conn, 3, 3)
        rs.Open("select * from Fatture1 where id=" & griglia.CurrentRow.Cells(0).Value, Conn, 3, 3)
        rd.Open("selEct * from FattureDETT where IDFATTURA=" & rs!Id.Value & " order by id", Conn, 3, 3)
        With rd
            Do While Not .EOF
                rsvendite.AddNew()
                For Each objField In rd.Fields
                    ' Fields whose Attributes equal exactly 16 are skipped. The rest are copied by
                    ' name, and a field vendite lacks or rejects is silently skipped by the empty
                    ' Catch.
                    If objField.Attributes <> 16 Then
                        Try
                            rsvendite.Fields(objField.Name).Value = objField.Value
                        Catch ex As Exception

                        End Try
                    End If
                Next
                ' These three fields are set after the copy so the rows belong to tipo 1, this
                ' till and sub-till 9.
                rsvendite.Fields("tipo").Value = 1
                rsvendite.Fields("cassan").Value = cassan
                rsvendite.Fields("SottoCassaN").Value = s
                rsvendite.Update()
                .MoveNext()
            Loop
        End With
        rd.Close()
        ' Keeps the current sub-till so it can be restored after the dialog.
        i = SottoCassaN
        SottoCassaN = s   '9 per registrazioni di vendita
        sf = New frmfattura
        ' The id is read before rs is closed on the next line.
        sf.idfattura.Text = rs!Id.Value
        rs.Close()
        sf.ShowDialog()
        ' Cleanup runs while SottoCassaN is still 9, so it removes exactly the rows added above;
        ' restoring first would delete from the wrong sub-till.
        Conn.Execute("delete from vendite where tipo=1 and cassan=" & cassan & " and sottocassan=" & SottoCassaN)
        SottoCassaN = i
    End Sub


    ''' <summary>
    ''' Saves widths each time a column of griglia is resized, for LeggilarghezzaColonne to apply on
    ''' the next load.
    ''' </summary>
    Private Sub griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles griglia.ColumnWidthChanged
        ScriviLarghezzaColonne(griglia)
    End Sub

    Private Sub Btn_modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
