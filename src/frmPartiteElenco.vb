''' <summary>
''' Prints registers and summaries of the olive lots (partite) selected by the filter fields on this
''' form, and rewrites or reprints their invoices. Most buttons add a filter from CreaQuery to a
''' join of partite with produttori, open it through the shared Conn, fill the grid of a new
''' FrmElenco row by row, then show it modally and dispose it. Button3, Button5 and Button6 build
''' their own narrower filter, and instead of showing a grid they update stored amounts or drive a
''' Frmpartite per lot. Every query reads the current Campagna from the shared Parametri recordset,
''' and suffixes for document numbers come from the shared progressiv recordset. Load presets the
''' lot range so a plain OK covers the whole current campaign.
''' </summary>
Public Class frmPartiteElenco

    ''' <summary>
    ''' Builds the lot register, with the water (acqua) and pomace (sansa) discharges placed by date
    ''' between the lots. Each lot uses two grid rows. After each lot, every discharge dated before
    ''' the next lot's databoll is listed below it. Once the last lot is written, all remaining
    ''' discharges follow it.
    ''' </summary>
    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Dim rs As New ADODB.Recordset
        Dim rscap As New ADODB.Recordset
        Dim rsacq As New ADODB.Recordset
        Dim rssansa As New ADODB.Recordset
        Dim fine As Integer = 0
        Dim dda As String = ""
        Dim form As New FrmElenco
        form.Text = "REGISTRO DELLE PARTITE dalla data " & dalladata.Text & " al n. " & alladata.Text & " - dal n. " & dallapartita.Text & " al n. " & allapartita.Text & "   -   Frantoio: " & Parametri.Fields("Ragione").Value

        form.Flag = 20
        With form.griglia
            .Rows.Clear()
            .ColumnCount = 17
            .Columns(0).HeaderText = "Id"
            .Columns(1).HeaderText = "Num. partita"
            .Columns(2).HeaderText = "Num. bolletta"
            .Columns(3).HeaderText = "Data bolletta"
            .Columns(4).HeaderText = "Cognome e nome"
            .Columns(5).HeaderText = "C.F./P.I."
            .Columns(6).HeaderText = "Indirizzo e Città"
            .Columns(7).HeaderText = "Kg. olive"
            .Columns(8).HeaderText = "Data lavorazione"
            .Columns(9).HeaderText = "Kg. olio"
            .Columns(10).HeaderText = "Data ritiro"
            .Columns(11).HeaderText = "Kg. olio ritirato"
            .Columns(12).HeaderText = "Olio depositato"
            .Columns(13).HeaderText = "Acqua prodotta"
            .Columns(14).HeaderText = "Acqua scaricata"
            .Columns(15).HeaderText = "Sansa prodotta"
            .Columns(16).HeaderText = "Sansa scaricata"
            .Columns(0).Visible = False
            ' The base condition "where true" lets CreaQuery append clauses that each begin with "
            ' and".
            Dim sql As String = _
                   "select partite.idnum as idnumpartite,partite.*,produttori.* from partite inner join produttori on produttori.idnum=partite.idproduttore where true "
            sql = sql + CreaQuery()
            sql = sql + " order by progressivo"
            rs.Open(sql, Conn, 3, 3)
            Dim i As Integer = -1
            Dim totkgolive As Decimal = 0
            ' When no lot matches, no rows are added and the list window is never shown.
            If rs.BOF Then
            Else
                ' Rows are ordered by progressivo, so the first row's databoll is the lower bound
                ' for both discharge lists. Discharges older than the first listed lot never
                ' appear. Both recordsets are ordered by date so they can be merged in step with
                ' the lots.
                rsacq.Open("select * from acqua where data>=datevalue('" & rs.Fields("databoll").Value & "') order by data", Conn, 3, 3)
                rssansa.Open("select * from sansa where data>=datevalue('" & rs.Fields("databoll").Value & "') order by data", Conn, 3, 3)
                Do Until rs.EOF
                    i = i + 1
                    ' The lot's first row is i and its second row is i+1. The second row carries
                    ' Nome, PartitaIva, città and the pickup document text.
                    .Rows.Add()
                    .Rows.Add()
                    .Item(0, i).Value = rs.Fields("idnumpartite").Value
                    .Item(1, i).Value = rs.Fields("progressivo").Value
                    .Item(2, i).Value = rs.Fields("NumBolle").Value
                    .Item(3, i).Value = NullotoVuoto(rs.Fields("databoll").Value)
                    .Item(4, i).Value = rs.Fields("Cognome").Value
                    .Item(4, i + 1).Value = rs.Fields("Nome").Value
                    .Item(5, i).Value = rs.Fields("codicefiscale").Value
                    .Item(5, i + 1).Value = NullotoVuoto(rs.Fields("PartitaIva").Value)
                    .Item(6, i).Value = rs.Fields("indirizzo").Value
                    .Item(6, i + 1).Value = rs.Fields("città").Value
                    .Item(7, i).Value = rs.Fields("olivekg").Value
                    totkgolive = totkgolive + rs.Fields("olivekg").Value
                    .Item(8, i).Value = NullotoVuoto(rs.Fields("datalavo").Value)
                    .Item(9, i).Value = rs.Fields("OlioKg").Value
                    ' Data ritiro shows Datariti when it is a valid date and falls back to
                    ' datafatt otherwise.
                    .Item(10, i).Value = IIf(IsDate(NullotoVuoto(rs.Fields("Datariti").Value)), NullotoVuoto(rs.Fields("Datariti").Value), NullotoVuoto(rs.Fields("datafatt").Value))
                    ' Each later check overwrites testoritiro, so the invoice number wins over the
                    ' ddt number, which wins over the autofattura. For example, autofattura "12"
                    ' and NumFattu 5 give "5" followed by CarnumFattura. The autofattura suffix is
                    ' added only when its number is numeric.
                    Dim testoritiro As String = ""
                    If rs.Fields("autofatturanumolive").Value <> "" Then
                        testoritiro = rs.Fields("autofatturanumolive").Value & IIf(IsNumeric(rs.Fields("autofatturanumolive").Value), progressiv.Fields("carautofatturanumolive").Value, "")

                    End If
                    If Nulloto0(rs.Fields("ddtnumolio").Value) > 0 Then
                        testoritiro = NullotoVuoto(rs.Fields("ddtnumolio").Value) & progressiv.Fields("carnumautofattsansa").Value
                    End If
                    If Nulloto0(rs.Fields("NumFattu").Value) > 0 Then
                        testoritiro = NullotoVuoto(rs.Fields("NumFattu").Value) & progressiv.Fields("CarnumFattura").Value
                    End If
                    .Item(10, i + 1).Value = testoritiro
                    .Item(11, i).Value = rs.Fields("OlioRiti").Value
                    ' Deposited oil is the oil produced minus the oil taken back; for example, 100
                    ' kg produced and 60 kg taken back show 40.
                    .Item(12, i).Value = rs.Fields("OlioKg").Value - rs.Fields("OlioRiti").Value
                    ' Produced water and pomace are shown only for lots whose oil has already been
                    ' produced (OlioKg greater than 0).
                    If rs.Fields("OlioKg").Value > 0 Then
                        .Item(13, i).Value = rs.Fields("AcquaProdotta").Value
                        .Item(15, i).Value = rs.Fields("SansaProdotta").Value
                    End If


                    ' This moves i onto the lot's second row, so that each discharge row is added
                    ' right after it.
                    i = i + 1
                    rs.MoveNext()

                    ' After MoveNext, rs points at the next lot, and its databoll is compared with
                    ' the discharges not yet printed.
                    Do Until rsacq.EOF

                        ' The loop stops at the first discharge dated on or after the next lot's
                        ' databoll. On a tie the lot is printed first. For example, with the next
                        ' databoll on 10/11, a discharge dated 09/11 prints now and one dated
                        ' 10/11 waits. When rs is at EOF the check is skipped, so every remaining
                        ' discharge is flushed.
                        If Not rs.EOF AndAlso rs.Fields("databoll").Value <= rsacq.Fields("Data").Value Then Exit Do

                        i = i + 1
                        .Rows.Add()
                        .Item(2, i).Value = rsacq.Fields("numbolletta").Value & progressiv.Fields("carnumbollacqua").Value
                        .Item(3, i).Value = Format(rsacq.Fields("Data").Value, "d")
                        .Item(4, i).Value = "Scarico acqua"
                        .Item(14, i).Value = rsacq.Fields("Quantità").Value


                        rsacq.MoveNext()

                    Loop
                    ' The pomace loop follows the same date rule but runs separately after the
                    ' water loop. Within one gap, all water rows come before all pomace rows.
                    Do Until rssansa.EOF
                        If Not rs.EOF AndAlso rs.Fields("databoll").Value <= rssansa.Fields("Data").Value Then Exit Do
                        i = i + 1
                        .Rows.Add()
                        .Item(2, i).Value = rssansa.Fields("numbolletta").Value & progressiv.Fields("carnumbollsansa").Value
                        .Item(3, i).Value = Format(rssansa.Fields("Data").Value, "d")
                        .Item(4, i).Value = "Scarico sansa"
                        .Item(16, i).Value = rssansa.Fields("Quantità").Value


                        rssansa.MoveNext()
                    Loop
                Loop

                ' Two rows are added after the last filled row i. The total goes on the second
                ' one, leaving the first blank as a separator.
                i = i + 2
                .Rows.Add()
                .Rows.Add()
                .Item(7, i).Value = totkgolive

                ' The window is shown only inside the non-empty branch, after all rows are filled.
                form.ShowDialog()
                form.Dispose()
            End If

        End With
    End Sub

    ''' <summary>
    ''' Presets the range from lot 1 to the highest progressivo below 10000 in the current campaign.
    ''' An empty campaign gives 1.
    ''' </summary>
    Private Sub frmPartiteElenco_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim rsult As New ADODB.Recordset
        dallapartita.Text = "1"
        ' Sorting descending puts the highest progressivo on the first row, which is the only row
        ' read.
        rsult.Open("Select * from partite where campagna='" & Parametri.Fields("Campagna").Value & _
                       "' and progressivo<10000 order by progressivo desc", Conn, 3, 3)
        If rsult.BOF Then
            allapartita.Text = 1
        Else
            allapartita.Text = rsult.Fields("progressivo").Value
        End If
        rsult.Close()
    End Sub

    Private Sub btn_annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_annulla.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Builds the "merci in lavorazione" register. Each lot takes a five-row intake block, and its
    ''' outcome is shown either beside it or in a three-row discharge section below it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim form As New FrmElenco
        Dim rs2 As ADODB.Recordset
        With form.griglia
            form.Text = ""
            form.Flag = 20

            form.Text = "REGISTRO MERCI IN LAVORAZIONE DAL " & dalladata.Text & " al " & alladata.Text & "   -   Frantoio: " & Parametri.Fields("Ragione").Value
            .Rows.Clear()
            .ColumnCount = 10
            .Columns(1).HeaderText = "CARICO" + vbCrLf + "N. d'ordine"
            .Columns(2).HeaderText = "Docum.car. data e num."
            .Columns(3).HeaderText = "Ditta Cod.fisc. / Indirizzo / Città"
            .Columns(4).HeaderText = "Materiali consegnati per la lavorazione Natura e quantità"
            .Columns(5).HeaderText = "Lavorazione"
            .Columns(6).HeaderText = "SCARICO" + Chr(13) + Chr(10) + "Rifer.Scarico"
            .Columns(7).HeaderText = "Fattura lavor. data e num."
            .Columns(8).HeaderText = "Prodotti lavorati restit. Natura e quantità"
            .Columns(9).HeaderText = "Materiali eccedenti restituiti Natura e quantità"

            .Columns(0).Visible = False
            rs2 = New ADODB.Recordset
            ' "where 1=1" plays the same role as "where true": it lets CreaQuery's " and" clauses
            ' follow directly.
            Dim sql As String = _
                   "Select partite.idnum as partite_idnum,*,produttori.* from partite inner join produttori on partite.idproduttore=produttori.idnum where 1=1 "
            sql = sql + CreaQuery()
            sql = sql + " order by progressivo "
            rs2.Open(sql, Conn, 3, 3)


            Dim i As Integer = -1
            ' i is the first row of the block, and the five added rows are i to i+4. Column 3 uses
            ' four of them: name, CF and PI, address, city.
            Do Until rs2.EOF
                i = i + 1
                .Rows.Add()
                .Rows.Add()
                .Rows.Add()
                .Rows.Add()
                .Rows.Add()
                .Item(0, i).Value = rs2.Fields("partite_idnum").Value
                .Item(1, i).Value = rs2.Fields("progressivo").Value
                .Item(2, i).Value = Format(rs2.Fields("databoll").Value, "d")
                .Item(2, i + 1).Value = rs2.Fields("NumBolle").Value
                .Item(3, i).Value = Trim(rs2.Fields("Cognome").Value) & " " & Trim(rs2.Fields("Nome").Value)
                .Item(3, i + 1).Value = "CF. " & rs2.Fields("Codicefiscale").Value & IIf(NullotoVuoto(rs2.Fields("PartitaIva").Value) <> "", " P.I. " & rs2.Fields("PartitaIva").Value, "")
                .Item(3, i + 2).Value = rs2.Fields("Indirizzo").Value
                .Item(3, i + 3).Value = rs2.Fields("Città").Value

                .Item(4, i).Value = "Olive da olio"
                .Item(4, i + 1).Value = "KG. " & rs2.Fields("olivekg").Value

                .Item(5, i).Value = "Molitura"
                ' For a milled lot, the discharge data (invoice, oil returned, pomace) goes on the
                ' same rows in columns 6 to 9.
                If rs2.Fields("OlioKg").Value > 0 Then
                    .Item(6, i).Value = rs2.Fields("progressivo").Value
                    If IsDate(rs2.Fields("datafatt").Value) Then
                        .Item(7, i).Value = Format(rs2.Fields("datafatt").Value, "d")
                        .Item(7, i + 1).Value = rs2.Fields("NumFattu").Value & progressiv.Fields("CarnumFattura").Value
                    End If
                    .Item(8, i).Value = "Olio extra-vergine d'oliva"
                    .Item(8, i + 1).Value = "KG. " & rs2.Fields("OlioRiti").Value
                    ' The pomace line appears only when TipoRitiroSansa begins with "ri". The
                    ' length check comes first, so Substring is never called on a string shorter
                    ' than two characters.
                    If rs2.Fields("TipoRitiroSansa").Value.ToString.Length >= 2 AndAlso rs2.Fields("TipoRitiroSansa").Value.ToString.Substring(0, 2) = "ri" Then
                        .Item(9, i).Value = "Sansa vergine d'oliva"
                        ' Pomace kg is olivekg times Sansaperc percent, truncated by Int. For
                        ' example, 1234 kg at 45 gives 555.3, shown as 555.
                        .Item(9, i + 1).Value = "KG. " & Int(rs2.Fields("olivekg").Value * Parametri.Fields("Sansaperc").Value / 100)
                    End If
                Else
                    ' For an unmilled lot, i jumps past the five-row block and three more rows are
                    ' added. The outcome is then written there in columns 1 to 4 instead of 6 to
                    ' 9. A block starting at row 10 uses rows 10 to 14 for intake and 15 to 17 for
                    ' discharge, and the next lot starts at 18.
                    i = i + 5
                    .Rows.Add()
                    .Rows.Add()
                    .Rows.Add()
                    .Item(1, i).Value = "SCARICO"

                    If IsDate(rs2.Fields("datafatt").Value) Then
                        .Item(2, i).Value = Format(rs2.Fields("datafatt").Value, "d")
                        .Item(2, i + 1).Value = rs2.Fields("NumFattu").Value & progressiv.Fields("CarnumFattura").Value
                    End If
                    .Item(3, i).Value = "Olio extra-vergine d'oliva"
                    .Item(3, i + 1).Value = "KG. " & rs2.Fields("OlioRiti").Value
                    If rs2.Fields("TipoRitiroSansa").Value.ToString.Length >= 2 AndAlso rs2.Fields("TipoRitiroSansa").Value.ToString.Substring(0, 2) = "ri" Then

                        .Item(4, i).Value = "Sansa vergine d'oliva"
                        .Item(4, i + 1).Value = "KG. " & Int(rs2.Fields("olivekg").Value * Parametri.Fields("Sansaperc").Value / 100)
                    End If
                    ' The discharge takes the block's last three rows. With the four added below,
                    ' this puts i on the last of the eight rows.
                    i = i - 2
                End If

                ' On the milled path this puts i on the block's last row (first row + 4), so the
                ' next lot starts right after it.
                i = i + 4
                rs2.MoveNext()
            Loop
            rs2.Close()
        End With
        form.ShowDialog()
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a register with the olive intake split by type and columns for oil and pomace. Totals
    ''' for olives, oil and pomace go at the bottom.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim rs2 As New ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Dim totkgolive As Decimal = 0
        Dim form As New FrmElenco
        With form.griglia
            form.Text = ""
            form.Flag = 20

            form.Text = "REGISTRO MERCI IN LAVORAZIONE DAL " & dalladata.Text & " al " & alladata.Text & "   -   Frantoio: " & Parametri.Fields("Ragione").Value
            .Rows.Clear()
            .ColumnCount = 13
            .Columns(1).HeaderText = "N. d'ordine"
            .Columns(2).HeaderText = "Docum.car.data e num."
            .Columns(3).HeaderText = "Ditta cod.fisc. / Indirizzo / Città"
            .Columns(4).HeaderText = "Olive entrate"
            .Columns(5).HeaderText = "Data molitura"
            .Columns(6).HeaderText = "Olive molite"
            .Columns(7).HeaderText = "Olive molite di produzione del frantoio"
            .Columns(8).HeaderText = "Olive molite acquistate dal frantoio"
            .Columns(9).HeaderText = "Olio ottenuto"
            .Columns(10).HeaderText = "Olio restituito a produttori/acqu.delle olive"
            .Columns(11).HeaderText = "Sansa ceduta al frantoio"
            .Columns(12).HeaderText = "Sansa ritirata dal produttore"
            .Columns(0).Visible = False
            ' Every column except 3, the multi-line name and address column, is centered.
            For c As Integer = 0 To .ColumnCount - 1
                If c <> 3 Then
                    .Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If
            Next
            Dim sql As String = _
                   "Select PARTITE.IDNUM AS PARTITE_IDNUM,*,produttori.* from partite inner join produttori on partite.idproduttore=produttori.idnum where 1=1 "
            sql = sql + CreaQuery()
            sql = sql + " order by progressivo "
            rs.Open(sql, Conn, 3, 3)
            Dim i As Integer = -1
            Dim kgolive As Integer = 0
            Dim kgolio As Integer = 0
            Dim sansa As Integer = 0
            Do Until rs.EOF
                ' Lots with progressivo 0 are skipped without adding rows, and they are left out
                ' of the totals.
                If rs.Fields("progressivo").Value = 0 Then

                Else
                    i = i + 1
                    .Rows.Add()
                    .Rows.Add()
                    .Rows.Add()
                    .Rows.Add()
                    .Rows.Add()
                    .Item(0, i).Value = rs.Fields("partite_idnum").Value
                    .Item(1, i).Value = rs.Fields("progressivo").Value
                    .Item(2, i).Value = Format(rs.Fields("databoll").Value, "d")
                    .Item(2, i + 1).Value = rs.Fields("NumBolle").Value
                    .Item(3, i).Value = Trim(rs.Fields("Cognome").Value) & " " & Trim(rs.Fields("Nome").Value)
                    .Item(3, i + 1).Value = "CF. " & rs.Fields("Codicefiscale").Value
                    ' A lot with a PartitaIva gets a sixth row, and aggiunta shifts address and
                    ' city down by one. With PI, column 3 uses rows i to i+4. Without it, it uses
                    ' rows i to i+3. In both cases the block's last row is left blank.
                    Dim aggiunta As Integer = 0
                    If NullotoVuoto(rs.Fields("PartitaIva").Value) <> "" Then
                        aggiunta = 1
                        .Rows.Add()
                        .Item(3, i + 1 + aggiunta).Value = "PI. " & rs.Fields("PartitaIva").Value
                    End If
                    .Item(3, i + 2 + aggiunta).Value = rs.Fields("Indirizzo").Value
                    .Item(3, i + 3 + aggiunta).Value = rs.Fields("Città").Value
                    .Item(4, i).Value = rs.Fields("olivekg").Value
                    kgolive = kgolive + rs.Fields("olivekg").Value
                    .Item(5, i).Value = NullotoVuoto(rs.Fields("datalavo").Value)
                    ' The first three letters of TipoEntrataOlive decide which of columns 6, 7 or
                    ' 8 receives the olive kg ("lav", "pro" or "acq"). Any other prefix leaves all
                    ' three blank.
                    If rs.Fields("TipoEntrataOlive").Value <> "" Then
                        If rs.Fields("TipoEntrataOlive").Value.ToString.Substring(0, 3) = "lav" Then
                            .Item(6, i).Value = rs.Fields("olivekg").Value
                        End If
                        If rs.Fields("TipoEntrataOlive").Value.ToString.Substring(0, 3) = "pro" Then
                            .Item(7, i).Value = rs.Fields("olivekg").Value
                        End If
                        If rs.Fields("TipoEntrataOlive").Value.ToString.Substring(0, 3) = "acq" Then
                            .Item(8, i).Value = rs.Fields("olivekg").Value
                        End If
                    End If
                    .Item(9, i).Value = rs.Fields("OlioKg").Value
                    .Item(10, i).Value = rs.Fields("OlioRiti").Value
                    kgolio = kgolio + rs.Fields("OlioKg").Value
                    ' "ced" puts the computed pomace in the ceded column 11. Any other non-empty
                    ' value puts it in the withdrawn column 12.
                    If rs.Fields("TipoRitiroSansa").Value <> "" Then
                        If rs.Fields("TipoRitiroSansa").Value.ToString.Substring(0, 3) = "ced" Then

                            .Item(11, i).Value = Int(rs.Fields("olivekg").Value * Parametri.Fields("Sansaperc").Value / 100)
                        Else
                            .Item(12, i).Value = Int(rs.Fields("olivekg").Value * Parametri.Fields("Sansaperc").Value / 100)
                        End If
                    End If
                    ' The pomace total adds every printed lot's computed pomace, whatever
                    ' TipoRitiroSansa holds. It is shown under column 11.
                    sansa = sansa + Int(rs.Fields("olivekg").Value * Parametri.Fields("Sansaperc").Value / 100)
                    ' This leaves i on the block's last row: i+4 for five rows, or i+5 for six.
                    i = i + 4 + aggiunta

                End If
                rs.MoveNext()
            Loop
            rs.Close()

            ' As in the other registers, the totals go on the second of two new rows, after a
            ' blank one.
            i = i + 2
            .Rows.Add()
            .Rows.Add()
            .Item(4, i).Value = kgolive
            .Item(9, i).Value = kgolio
            .Item(11, i).Value = sansa


        End With
        form.ShowDialog()
        form.Dispose()
    End Sub

    ''' <summary>
    ''' After confirmation, recomputes the milling invoice amounts for the selected lots that have
    ''' an invoice date. It writes them into the lot and into its tipo 1 row in fatture. The price
    ''' is the current PrezzoMolitura from progressiv, not any price already stored on the lot.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Answering No leaves before any query runs.
        If MsgBox("Attenzione, questa operazione ristampa le fatture di molitura. Si consiglia di non eseguire tale operazione. Continuare?", vbYesNo + vbQuestion) = vbNo Then Exit Sub

        Dim i As Integer
        Dim rs As New ADODB.Recordset
        Dim str As String

        ' This inline filter applies only campaign, lot range, dates, DaMolire and dafatturare.
        ' The producer, origin and category filters of CreaQuery have no effect here.
        str = "select partite.idnum as idnumpartite,partite.*,produttori.* from partite inner join produttori on produttori.idnum=partite.idproduttore where true "
        str = str & " and campagna='" & Parametri.Fields("Campagna").Value & "' "
        If Val(dallapartita.Text) > 0 Then str = str & " and progressivo>= " & Val(dallapartita.Text)
        If Val(allapartita.Text) > 0 Then str = str & " and progressivo<= " & Val(allapartita.Text)
        If IsDate(dalladata.Text) Then str = str & " and databoll>=datevalue('" & dalladata.Text & "')"
        If IsDate(alladata.Text) Then str = str & " and databoll<=datevalue('" & alladata.Text & "')"
        If DaMolire.Checked Then str = str & " and oliokg=0 "
        If dafatturare.Checked Then str = str & " and numfattu=0 "
        str = str & " order by progressivo"
        rs.Open(str, Conn, 3, 3)
        i = -1
        Dim totkgolive As Decimal = 0
        Dim sansa As Single
        Dim prezzomolitura As Single
        Dim sconto As Single
        Dim kg As Single
        Dim imponibile As Single
        Dim aliquota As Single
        Dim imposta As Single
        Dim importo As Single

        Do Until rs.EOF
            ' The same price is read again for every lot and later stored into each lot's
            ' prezzomolitura.
            prezzomolitura = progressiv.Fields("PrezzoMolitura").Value
            sconto = rs.Fields("Sconto").Value
            ' sansa is reset to 0 on each row and is never loaded from the data, so the taxable
            ' amount is always based on kg.
            sansa = 0
            kg = rs.Fields("olivekg").Value
            imponibile = 0
            aliquota = rs.Fields("aliquota").Value
            imposta = 0
            importo = 0
            ' Lots without a date in datafatt are left untouched.
            If IsDate(rs.Fields("datafatt").Value) Then
                Dim molit As Double
                Dim idnum As Long

                ' molit is the price after the percentage discount. With price 0.12, discount 10,
                ' 1000 kg and rate 4, this gives 0.108, then 108.00, then a tax of 4.32 and a
                ' total of 112.32. These values already fall on Arrot's steps of 0.0001 and 0.01.
                molit = Arrot(prezzomolitura * (1 - CdblX(sconto) / 100), 0.0001, 0)
                If CdblX(sansa) <> 0 Then
                    imponibile = Arrot(sansa * molit, 0.01, 0)
                Else
                    imponibile = Arrot(kg * molit, 0.01, 0)
                End If
                imposta = Arrot(imponibile * CdblX(aliquota) / 100, 0.01, 0)
                importo = imponibile + imposta
                idnum = rs.Fields("idnumpartite").Value
                ' Importo, imponibile, iva and the price are written into the current row of the
                ' lot recordset, which was opened with lock type 3, and saved with Update.
                rs.Fields("importo").Value = importo
                rs.Fields("imponibile").Value = imponibile
                rs.Fields("iva").Value = imposta
                rs.Fields("prezzomolitura").Value = prezzomolitura
                rs.Update()
                Dim rs2 As New ADODB.Recordset
                ' The recordset is ordered by nothing and read only at its first row, so when
                ' several tipo 1 rows exist for the lot only one of them is changed. No fatture
                ' row is created when none exists.
                rs2.Open("select * from fatture where tipo=1 and idpartita=" & idnum, Conn, 3, 3)
                If Not rs2.BOF Then
                    rs2.Fields("imponibile").Value = imponibile
                    rs2.Fields("imposta").Value = imposta
                    rs2.Update()
                End If
                rs2.Close()
            End If
            rs.MoveNext()
        Loop
        rs.Close()
        MsgBox("Operazione completata", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Returns the filter clauses shared by the register buttons, each beginning with " and". The
    ''' caller's query must already contain a WHERE with an always-true condition. The campaign
    ''' clause is always included.
    ''' </summary>
    Private Function CreaQuery() As String
        Dim sql As String = ""
        sql = sql + " and campagna='" & Parametri.Fields("Campagna").Value & "' "
        ' Val gives 0 for empty or non-numeric text, so a blank bound adds no clause. For example,
        ' "5" and "" keep only progressivo >= 5.
        If Val(dallapartita.Text) > 0 Then sql = sql + " and progressivo>= " & Val(dallapartita.Text)
        If Val(allapartita.Text) > 0 Then sql = sql + " and progressivo<= " & Val(allapartita.Text)
        If IsDate(dalladata.Text) Then sql = sql + " and databoll>=datevalue('" & dalladata.Text & "')"
        If IsDate(alladata.Text) Then sql = sql + " and databoll<=datevalue('" & alladata.Text & "')"
        If DaMolire.Checked Then sql = sql + " and oliokg=0 "
        ' A producer or origin code of 0 means no filter on that field.
        If CdblX(filtroproduttore.Text) <> 0 Then sql = sql + " and idproduttore=" & CdblX(filtroproduttore.Text)
        If dafatturare.Checked Then sql = sql + " and numfattu=0 "
        If CdblX(Origineolive.Text) <> 0 Then sql = sql + " and partite.origineolive=" & CdblX(Origineolive.Text)
        ' The three category boxes work as inclusions: clearing a box excludes lots of that
        ' category, and checking it adds no clause.
        If Convenzionale.Checked = False Then sql = sql + " and  not partite.flagconvenzionale "
        If estrattoafreddo.Checked = False Then sql = sql + " and not estrattoafreddo "
        If Biologico.Checked = False Then sql = sql + " and not Biologico "
        Return sql
    End Function

    ''' <summary>
    ''' Keeps the origin description beside the code in step with each edit of the code.
    ''' </summary>
    Private Sub Origineolive_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Origineolive.TextChanged
        d_origineolive.Text = DescrizioneOrgineOlive(sender.text)
    End Sub

    ''' <summary>
    ''' F2 passes this text box to TabellaAnagrafica.
    ''' </summary>
    Private Sub filtroproduttore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles filtroproduttore.KeyDown
        If e.KeyCode = Keys.F2 Then

            TabellaAnagrafica(sender, "")
        End If

    End Sub

    ''' <summary>
    ''' Shows the name of the producer whose idnum is typed, and clears the name first so that an
    ''' unknown id leaves it blank.
    ''' </summary>
    Private Sub filtroproduttore_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles filtroproduttore.TextChanged
        Dim rs As New ADODB.Recordset
        Dim rs2 As New ADODB.Recordset
        fornitoredestinatario.Text = ""
        ' The CdblX result is used as a Boolean, so 0 skips the lookup.
        If CdblX(filtroproduttore.Text) Then
            rs.Open("Select * from produttori where idnum=" & CdblX(filtroproduttore.Text), Conn, 3, 3)
            If Not rs.BOF Then
                fornitoredestinatario.Text = rs.Fields("Cognome").Value & " " & rs.Fields("Nome").Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one row per lot with the stored milling price, taxable amount, VAT, total, oil and
    ''' invoice number and date, and adds totals at the bottom. The amounts are read from the lot as
    ''' stored, for example by Button3, and are not computed here.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim rs As New ADODB.Recordset
        Dim rs2 As New ADODB.Recordset
        Dim rsult As New ADODB.Recordset
        Dim rssansa As New ADODB.Recordset
        Dim fine As Integer = 0
        Dim dda As String = ""
        Dim form As New FrmElenco
        form.Orientamento.SelectedIndex = 1
        form.Text = "SCHEDA MOLITURA DITTA "
        With form.griglia
            .Rows.Clear()
            .ColumnCount = 0
            ' The columns are created by name, so the alignment lines below can refer to them by
            ' key instead of by index.
            .Columns.Add("id", "id")
            .Columns.Add("N. partita", "N. partita")
            .Columns.Add("Cliente", "Cliente")
            .Columns.Add("Data molitura", "Data molitura")
            .Columns.Add("KG", "kg.")
            .Columns.Add("eurokg", "€. al Kg.")
            .Columns.Add("imponibile", "Imponibile")
            .Columns.Add("Iva", "Iva al 4%")
            .Columns.Add("Importo", "Importo fattura")
            .Columns.Add("Olio", "Olio kg.")
            .Columns.Add("Nr. fattura", "Nr. fattura")
            .Columns.Add("Data fattura", "Data fattura")
            .Columns.Add("Stato fattura", "Stato fattura")

            .Columns("id").Visible = False
            .Columns("KG").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("eurokg").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("imponibile").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Iva").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Importo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Olio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' This uses the same base query, filter and order as the lot register.
            Dim sql As String = _
                   "select partite.idnum as idnumpartite,partite.*,produttori.* from partite inner join produttori on produttori.idnum=partite.idproduttore where true "
            sql = sql + CreaQuery()
            sql = sql + " order by progressivo"
            rs.Open(sql, Conn, 3, 3)

            Dim i As Integer = -1
            Dim totkgo As Decimal = 0
            Dim totkgolio As Decimal = 0
            Dim totimponibile As Decimal = 0
            Dim totiva As Decimal = 0
            Dim totimporto As Decimal = 0
            Do Until rs.EOF
                i = i + 1
                .Rows.Add()
                .Item(0, i).Value = rs.Fields("idnumpartite").Value
                .Item(1, i).Value = rs.Fields("progressivo").Value
                .Item(2, i).Value = rs.Fields("Cognome").Value & " " & rs.Fields("Nome").Value
                ' The "Data molitura" column is filled from databoll.
                .Item(3, i).Value = NullotoVuoto(rs.Fields("databoll").Value)
                .Item(4, i).Value = rs.Fields("olivekg").Value
                totkgo = totkgo + rs.Fields("olivekg").Value
                ' The per-row amounts are formatted with SFormato. The totals at the bottom are
                ' written unformatted.
                .Item(5, i).Value = Format(rs.Fields("prezzomolitura").Value, SFormato)
                .Item(6, i).Value = Format(rs.Fields("imponibile").Value, SFormato)
                totimponibile = totimponibile + rs.Fields("imponibile").Value
                .Item(7, i).Value = Format(rs.Fields("iva").Value, SFormato)
                totiva = totiva + rs.Fields("iva").Value
                .Item(8, i).Value = Format(rs.Fields("importo").Value, SFormato)
                totimporto = totimporto + rs.Fields("importo").Value
                .Item(9, i).Value = rs.Fields("OlioKg").Value
                totkgolio = totkgolio + rs.Fields("OlioKg").Value
                .Item(10, i).Value = NullotoVuoto(rs.Fields("NumFattu").Value) & progressiv.Fields("CarnumFattura").Value
                If IsDate(rs.Fields("dataFatt").Value) Then .Item(11, i).Value = Format(rs.Fields("dataFatt").Value, "d")
                ' Every row gets the fixed text "Pagata".
                .Item(12, i).Value = "Pagata"

                rs.MoveNext()
            Loop
            rs.Close()
            ' As elsewhere, the totals go on the second of two new rows after a blank one.
            i = i + 2
            .Rows.Add()
            .Rows.Add()

            .Item(4, i).Value = totkgo
            .Item(6, i).Value = totimponibile
            .Item(7, i).Value = totiva
            .Item(8, i).Value = totimporto
            .Item(9, i).Value = totkgolio
        End With
        form.ShowDialog()
        form.Dispose()
    End Sub

    ''' <summary>
    ''' After confirmation, opens a hidden Frmpartite for each selected lot and runs its invoice
    ''' print handler.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If MsgBox("Attenzione, questa operazione ristampa le fatture di molitura. Si consiglia di non eseguire tale operazione. Continuare?", vbYesNo + vbQuestion) = vbNo Then Exit Sub

        Dim i As Integer
        Dim rs As New ADODB.Recordset
        Dim str As String

        ' This uses the same reduced filter as Button3, without the producer, origin and category
        ' clauses.
        str = "select partite.idnum as idnumpartite,partite.*,produttori.* from partite inner join produttori on produttori.idnum=partite.idproduttore where true "
        str = str & " and campagna='" & Parametri.Fields("Campagna").Value & "' "
        If Val(dallapartita.Text) > 0 Then str = str & " and progressivo>= " & Val(dallapartita.Text)
        If Val(allapartita.Text) > 0 Then str = str & " and progressivo<= " & Val(allapartita.Text)
        If IsDate(dalladata.Text) Then str = str & " and databoll>=datevalue('" & dalladata.Text & "')"
        If IsDate(alladata.Text) Then str = str & " and databoll<=datevalue('" & alladata.Text & "')"
        If DaMolire.Checked Then str = str & " and oliokg=0 "
        If dafatturare.Checked Then str = str & " and numfattu=0 "
        str = str & " order by progressivo"
        rs.Open(str, Conn, 3, 3)
        i = -1
        Dim totkgolive As Decimal = 0
        Do Until rs.EOF
            ' The lot is chosen by setting idnum.Text before the call. The handler receives this
            ' form's sender and e, and the form is disposed without ever being shown.
            Dim f As New Frmpartite
            f.idnum.Text = rs.Fields("idnumpartite").Value
            f.btn_stampa_fattura_Click(sender, e)
            f.Dispose()
            rs.MoveNext()
        Loop
        rs.Close()
        MsgBox("Operazione completata", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Works like Button5, but runs the pomace self-invoice print handler of Frmpartite for each
    ''' selected lot.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If MsgBox("Attenzione, questa operazione ristampa le autofatture sansa. Si consiglia di non eseguire tale operazione. Continuare?", vbYesNo + vbQuestion) = vbNo Then Exit Sub

        Dim i As Integer
        Dim rs As New ADODB.Recordset
        Dim str As String

        str = "select partite.idnum as idnumpartite,partite.*,produttori.* from partite inner join produttori on produttori.idnum=partite.idproduttore where true "
        str = str & " and campagna='" & Parametri.Fields("Campagna").Value & "' "
        If Val(dallapartita.Text) > 0 Then str = str & " and progressivo>= " & Val(dallapartita.Text)
        If Val(allapartita.Text) > 0 Then str = str & " and progressivo<= " & Val(allapartita.Text)
        If IsDate(dalladata.Text) Then str = str & " and databoll>=datevalue('" & dalladata.Text & "')"
        If IsDate(alladata.Text) Then str = str & " and databoll<=datevalue('" & alladata.Text & "')"
        If DaMolire.Checked Then str = str & " and oliokg=0 "
        If dafatturare.Checked Then str = str & " and numfattu=0 "
        str = str & " order by progressivo"
        rs.Open(str, Conn, 3, 3)
        i = -1
        Dim totkgolive As Decimal = 0
        Do Until rs.EOF
            ' A new Frmpartite is created and disposed for each lot, so nothing carries over from
            ' one lot to the next on the Frmpartite side.
            Dim f As New Frmpartite
            f.idnum.Text = rs.Fields("idnumpartite").Value
            f.btn_stampaautofatturasansa_click(sender, e)
            f.Dispose()
            rs.MoveNext()
        Loop
        rs.Close()
        MsgBox("Operazione completata", MsgBoxStyle.Information)
    End Sub
End Class
