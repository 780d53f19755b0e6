' Builds two period reports for an olive mill in the one grid griglia, both limited by the
' optional dates typed in dalladata and alladata. Button1 scans every lot in partite joined to its
' producer and adds olive, oil, pomace and water totals split into Socio and Non socio columns. It
' then appends grouped production rows, pomace and water balances, the invoiced total and the
' first and last invoice numbers. Button2 rebuilds the same grid as a stock register (opening,
' carico, scarico, closing) for olives, pomace, bulk oil and packaged oil, using partite or
' registroolio as chk_registroolio selects. The print button copies whichever report the grid
' holds into a FrmElenco dialog.
Imports ADODB

''' <summary>
''' Both report handlers read the shared Conn connection and the progressiv and Parametri recordsets
''' directly, so those must be open and have a current record before either button is pressed.
''' </summary>
Public Class frmtotali
    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Builds the four-column totals report in one pass over the lots, then runs separate aggregate
    ''' queries on sansa, partite, acqua and fatture. Each section writes rows by adding a row and
    ''' addressing it as RowCount - 1, so rows appear in exactly the order of the code.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim csocio As Single
        Dim cnonsocio As Single
        Dim rs As New ADODB.Recordset()
        Dim totlitricons As Single
        Dim totsansaprodotta As Single
        Dim t, gliogli, totkgcons As Single
        Dim s As String
        Dim d, da, lit As Single
        Dim totim As Single
        Dim consumogas As Double
        Dim datalav, fcausale, numero As String
        Dim totfatt As Single
        Dim sqlquery, rscat As String
        Dim l As Integer
        Dim nl As Object
        Dim totfattpreced As Decimal
        Dim totkg, totkgmol, totkgproprio, totkgaltri, totkgacquistato As Single
        Dim rs2 As New ADODB.Recordset
        Dim rse1 As New ADODB.Recordset()
        Dim rs1 As New ADODB.Recordset()
        ' Clearing rows and resetting ColumnCount lets the report be rebuilt over an earlier run
        ' or over the five-column layout that Button2 leaves behind.
        Me.griglia.Rows.Clear()
        Me.griglia.ColumnCount = 4
        Me.griglia.Columns(0).HeaderText = "Descrizione"
        Me.griglia.Columns(1).HeaderText = "Totale"
        Me.griglia.Columns(2).HeaderText = "Socio"
        Me.griglia.Columns(3).HeaderText = "Non socio"
        griglia.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        griglia.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        griglia.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Called only after the column count is fixed, so the stored widths are applied to the
        ' four columns this report uses.
        LeggilarghezzaColonne(Me.griglia)

        Dim kgLavAm, LitLavAm, ResaLavAm, PastaLavAm As Single
        Dim olivekglavma As Single
        Dim kgmolmt As Single
        Dim olivekglavac As Single
        Dim olivekglavpro As Single
        Dim olivekgacquistato As Single
        Dim sanskgprodim As Single
        Dim sanskgprodcessator As Single
        Dim sanskgprodcessog As Single
        Dim acquaprodkg As Single
        Dim differenzaacqua As Double
        Dim acquascaricatalav As Single
        Dim acquascaricatainc As Single
        Dim acquascaricataltro As Single
        Dim kgLavftsoc, LitLavftsoc, ResaLavftsoc, PastaLavftsoc As Single
        Dim olioottenutodamolitura As Single
        Dim sanskgprodmt As Single
        Dim consumofatt As Single
        Dim consumorete As Single
        Dim consumotot As Single

        Dim oliokgprodftsoc As Single
        Dim oliokgordftsoc As Single
        Dim oliokgprod As Single
        Dim oliokgord As Single
        Dim oliokgprodftnonsoc As Single
        Dim oliokgordftnonsoc As Single
        olivekgacquistato = 0
        acquaprodkg = 0
        sanskgprodim = 0
        kgLavAm = 0 : LitLavAm = 0 : ResaLavAm = 0 : PastaLavAm = 0
        olivekglavma = 0 : kgmolmt = 0
        olivekglavac = 0
        olivekglavpro = 0
        sanskgprodcessator = 0
        sanskgprodcessog = 0
        totsansaprodotta = 0
        sanskgprodmt = 0
        kgLavftsoc = 0 : LitLavftsoc = 0 : ResaLavftsoc = 0 : PastaLavftsoc = 0
        olioottenutodamolitura = 0
        oliokgprodftsoc = 0
        oliokgordftsoc = 0
        oliokgprod = 0
        oliokgord = 0
        oliokgprodftnonsoc = 0
        oliokgordftnonsoc = 0
        acquascaricatalav = 0 : acquascaricatainc = 0 : acquascaricataltro = 0

        Dim oliogiapestresche As Single = 0
        Dim olioacquistatodp As Single = 0
        Dim olioritiratodp As Single = 0
        Dim olioritiratoaqualsiastitolo As Single = 0
        Dim consumoNmc As Decimal = 0


        ' The "where true" base lets each optional filter be appended as " and ..." whether or not
        ' an earlier filter was added. Each row carries both the lot columns and its producer's
        ' columns, in date order.
        s = "Select *,produttori.* from partite inner join produttori on partite.idproduttore=produttori.idnum where true "

        ' A bound is added only when the text parses as a date, so a blank or invalid box leaves
        ' that side of the period open. The text is placed inside datevalue() exactly as typed.
        If IsDate(Me.dalladata.Text) Then
            s = s + " and databoll>=datevalue('" & dalladata.Text & "')"
        End If
        If IsDate(Me.alladata.Text) Then
            s = s + " and databoll<=datevalue('" & alladata.Text & "')"
        End If
        s = s + " ORDER BY DATABOLL"
        ' A static cursor returns a fixed snapshot of the rows, which the loop below walks once
        ' from start to end.
        rs2.Open(s, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        With rs2
            Do While Not .EOF
                ' tipopartita splits the lots three ways: 1 adds only to the three oil-by-causale
                ' totals, 2 is skipped, and any other value goes through the full olive, oil,
                ' pomace and water accounting.
                If .Fields("tipopartita").Value = 1 Then
                    ' Causale must hold at least two characters. A shorter value, or a Null whose
                    ' ToString is empty, makes Substring raise and stops the whole report.
                    If .Fields("Causale").Value.ToString().Substring(0, 2) = "AC" Then
                        ' Net oil is produced minus withdrawn: a lot with OlioKg 300 and OlioRiti
                        ' 50 adds 250.
                        oliokgprodftsoc = oliokgprodftsoc + (.Fields("OlioKg").Value - .Fields("OlioRiti").Value)
                    End If
                    If .Fields("Causale").Value.ToString().Substring(0, 2) = "LA" Then
                        oliokgordftsoc = oliokgordftsoc + (.Fields("OlioKg").Value - .Fields("OlioRiti").Value)
                    End If
                    If .Fields("Causale").Value.ToString().Substring(0, 2) = "CD" Then
                        olioacquistatodp = olioacquistatodp + (.Fields("OlioKg").Value - .Fields("OlioRiti").Value)
                    End If
                ElseIf .Fields("tipopartita").Value = 2 Then
                    ' Jumping to salta skips every later total for this lot, including pomace and
                    ' water, but still reaches MoveNext.
                    GoTo salta
                Else
                    ' A socio value of 1 sends the lot to the Socio column. Any other value sends
                    ' it to the Non socio branch.
                    If Nulloto0(rs2.Fields("socio").Value) = 1 Then
                        ' Every socio lot counts as olives entered, milled or not.
                        olivekglavma = olivekglavma + .Fields("olivekg").Value
                        ' OlioKg above zero is what marks a lot as milled. Only such lots count
                        ' toward kgmolmt and the three origin subtotals.
                        If .Fields("OlioKg").Value > 0 Then
                            kgmolmt = kgmolmt + .Fields("olivekg").Value
                            ' Compares the first three characters exactly, in lower case, unlike
                            ' the UCase test further down. TipoEntrataOlive needs at least three
                            ' characters for Substring.
                            If .Fields("TipoEntrataOlive").Value.ToString().Substring(0, 3) = "lav" Then

                                kgLavAm = kgLavAm + .Fields("olivekg").Value
                            End If
                            If .Fields("NumFattu").Value > 0 Then
                                consumoNmc = consumoNmc + .Fields("Importo").Value
                            End If
                            If .Fields("TipoEntrataOlive").Value.ToString().Substring(0, 3) = "pro" Then

                                olivekglavpro = olivekglavpro + .Fields("olivekg").Value
                            End If
                            If .Fields("TipoEntrataOlive").Value.ToString().Substring(0, 3) = "acq" Then
                                olivekglavac = olivekglavac + .Fields("olivekg").Value
                            End If
                        End If
                        ' Adds OlioKg for every socio lot, including those that failed the OlioKg
                        ' > 0 test above.
                        olioottenutodamolitura = CdblX(olioottenutodamolitura) + .Fields("OlioKg").Value

                    Else
                        ' Mirrors the socio branch for the Non socio column: kgLavftsoc is olives
                        ' entered, LitLavftsoc olives milled, and ResaLavAm, LitLavAm and
                        ' PastaLavAm are the lav, pro and acq subtotals. The names do not follow
                        ' the socio ones, so the grid rows below are the map between the two.
                        kgLavftsoc = CdblX(kgLavftsoc) + .Fields("olivekg").Value
                        If .Fields("OlioKg").Value > 0 Then
                            LitLavftsoc = CdblX(LitLavftsoc) + .Fields("olivekg").Value
                            If .Fields("TipoEntrataOlive").Value.ToString().Substring(0, 3) = "lav" Then
                                ResaLavAm = CdblX(ResaLavAm) + .Fields("olivekg").Value
                                Dim x As Double
                                Dim y As Double
                                Dim z As Double
                                x = Arrot(.Fields("olivekg").Value * progressiv.Fields("Prezzomolitura").Value * (1 - CdblX(.Fields("Sconto").Value) / 100), 0.01, 0)
                                y = Arrot(x * CdblX(.Fields("Aliquota").Value) / 100, NDec, 0)
                                z = x + y
                                consumoNmc = consumoNmc + z
                            End If
                            If .Fields("TipoEntrataOlive").Value.ToString().Substring(0, 3) = "pro" Then

                                LitLavAm = LitLavAm + .Fields("olivekg").Value
                            End If
                            If .Fields("TipoEntrataOlive").Value.ToString().Substring(0, 3) = "acq" Then
                                PastaLavAm = PastaLavAm + .Fields("olivekg").Value
                            End If
                        End If
                        ' Oil from non-socio lots, shown in the Non socio column of the
                        ' oil-from-milling row.
                        oliogiapestresche = CdblX(oliogiapestresche) + .Fields("OlioKg").Value
                    End If
                    oliokgprod = oliokgprod + .Fields("OlioKg").Value
                    ' For these lots the origin prefix is compared after UCase, so "pr" and "Pr"
                    ' both match. It feeds the same two totals as the AC and LA causali of type-1
                    ' lots, so each oil row combines both sources.
                    If UCase(.Fields("TipoEntrataOlive").Value.ToString().Substring(0, 2)) = "PR" Then oliokgprodftsoc = oliokgprodftsoc + (.Fields("OlioKg").Value - .Fields("OlioRiti").Value)
                    If UCase(.Fields("TipoEntrataOlive").Value.ToString().Substring(0, 2)) = "AC" Then oliokgordftsoc = oliokgordftsoc + (.Fields("OlioKg").Value - .Fields("OlioRiti").Value)

                    If .Fields("Causale").Value.ToString().Substring(0, 2) = "CD" Then olioacquistatodp = olioacquistatodp + (.Fields("OlioKg").Value - .Fields("OlioRiti").Value)
                    ' Withdrawn oil from every lot that is neither type 1 nor type 2 becomes the
                    ' row for oil returned to producers.
                    olioritiratodp = olioritiratodp + .Fields("OlioRiti").Value
                    ' Pomace and water are counted only for milled lots. The two-letter
                    ' TipoRitiroSansa prefix splits pomace into "ri" (taken by the producer) and
                    ' "ce" (given to the mill). Any other prefix adds only to the produced total.
                    If .Fields("OlioKg").Value > 0 Then
                        sanskgprodim = sanskgprodim + .Fields("SansaProdotta").Value
                        If .Fields("TipoRitiroSansa").Value.ToString().Substring(0, 2) = "ri" Then sanskgprodcessator = sanskgprodcessator + .Fields("SansaProdotta").Value
                        If .Fields("TipoRitiroSansa").Value.ToString().Substring(0, 2) = "ce" Then sanskgprodcessog = sanskgprodcessog + .Fields("SansaProdotta").Value

                        acquaprodkg = acquaprodkg + .Fields("AcquaProdotta").Value

                    End If
                End If
' Target of the type-2 jump. MoveNext must stay after this label, otherwise skipped lots would
' never advance the cursor and the loop would not end.
salta:

                .MoveNext()
            Loop
        End With
        rs2.Close()

        ' Total pomace quantity in the sansa table for the same period, shown as pomace sent to
        ' the sansificio.
        s = "select sum(Quantità) as t from sansa where true "
        If IsDate(Me.dalladata.Text) Then
            s = s + " and data>=datevalue('" & dalladata.Text & "')"
        End If
        If IsDate(Me.alladata.Text) Then
            s = s + " and data<=datevalue('" & alladata.Text & "')"
        End If
        rse1.Open(s, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        ' SUM returns Null when no rows match, so the result passes through Nulloto0 before it is
        ' used in the balance below.
        totsansaprodotta = Nulloto0(rse1.Fields("T").Value)
        rse1.Close()
        nl = Int(CdblX(sanskgprodcessog) * progressiv.Fields("PrezzoSansa").Value * 1.04)
        consumogas = Int(olivekgacquistato * Nulloto0(Parametri.Fields("ConsGas").Value) + 0.5)
        differenzaacqua = Val(acquaprodkg) - Val(acquascaricatalav) - Val(acquascaricatainc) - Val(acquascaricataltro)
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "Totale olive entrate nel frantoio"
        ' The Totale column is always Socio plus Non socio, for example 8000 + 2000 = 10000 kg.
        griglia.Item(1, griglia.RowCount - 1).Value = olivekglavma + kgLavftsoc
        griglia.Item(2, griglia.RowCount - 1).Value = olivekglavma
        griglia.Item(3, griglia.RowCount - 1).Value = kgLavftsoc
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "Totale olive molite"
        ' Milled totals come only from lots with OlioKg above zero, so they can be lower than the
        ' entered totals in the row above.
        griglia.Item(1, griglia.RowCount - 1).Value = kgmolmt + LitLavftsoc
        griglia.Item(2, griglia.RowCount - 1).Value = kgmolmt
        griglia.Item(3, griglia.RowCount - 1).Value = LitLavftsoc
        Me.griglia.Rows.Add()
        ' The three origin rows split milled olives by the lav, pro and acq prefixes. Milled lots
        ' with any other prefix appear only in the milled total, so these three rows need not add
        ' up to it.
        griglia.Item(0, griglia.RowCount - 1).Value = "   * Olive di produttori e di acquirenti"
        griglia.Item(1, griglia.RowCount - 1).Value = kgLavAm + ResaLavAm
        griglia.Item(2, griglia.RowCount - 1).Value = kgLavAm
        griglia.Item(3, griglia.RowCount - 1).Value = ResaLavAm
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "   * Olive di produzione del frantoio"
        griglia.Item(1, griglia.RowCount - 1).Value = olivekglavpro + LitLavAm
        griglia.Item(2, griglia.RowCount - 1).Value = olivekglavpro
        griglia.Item(3, griglia.RowCount - 1).Value = LitLavAm
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "   * Olive acquistate dal frantoiano"
        griglia.Item(1, griglia.RowCount - 1).Value = olivekglavac + PastaLavAm
        griglia.Item(2, griglia.RowCount - 1).Value = olivekglavac
        griglia.Item(3, griglia.RowCount - 1).Value = PastaLavAm

        ' One result row for each distinct combination of the five grouped columns, with olive and
        ' oil sums. This query reads partite without the producer join and without filtering on
        ' tipopartita.
        s = "Select sum(olivekg) as t_olivekg,sum(oliokg) as t_oliokg,estrattoafreddo,categoriaolio,flagconvenzionale,flagbiologico,origineolive from partite where true "
        If IsDate(Me.dalladata.Text) Then
            s = s + " and databoll>=datevalue('" & dalladata.Text & "')"
        End If
        If IsDate(Me.alladata.Text) Then
            s = s + " and databoll<=datevalue('" & alladata.Text & "')"
        End If
        s = s + " group by estrattoafreddo,categoriaolio,flagconvenzionale,flagbiologico,origineolive"
        rs.Open(s, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' The first added row stays blank as a spacer. The second carries the section heading and
        ' its column captions.
        Me.griglia.Rows.Add()
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "Ripartizione produzione"
        griglia.Item(1, griglia.RowCount - 1).Value = "Olive kg."
        griglia.Item(2, griglia.RowCount - 1).Value = "Olio kg."
        Do While Not rs.EOF
            Me.griglia.Rows.Add()
            ' The label joins the two description helpers. The Non socio column is blanked because
            ' these rows have no split.
            griglia.Item(0, griglia.RowCount - 1).Value = DescrizionetipoOlio(rs.Fields("flagconvenzionale").Value, rs.Fields("flagbiologico").Value, rs.Fields("estrattoafreddo").Value, rs.Fields("origineolive").Value, False) + " " + DescrizioneCategoriaOlio(rs.Fields("categoriaolio").Value, 1)
            griglia.Item(1, griglia.RowCount - 1).Value = rs.Fields("t_olivekg").Value
            griglia.Item(2, griglia.RowCount - 1).Value = rs.Fields("t_oliokg").Value
            griglia.Item(3, griglia.RowCount - 1).Value = ""
            rs.MoveNext()
        Loop
        rs.Close()


        Me.griglia.Rows.Add()
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "Quantità olio ottenuto dalla molitura"
        ' Socio oil plus non-socio oil, for example 4200 + 900 = 5100 kg.
        griglia.Item(1, griglia.RowCount - 1).Value = olioottenutodamolitura + oliogiapestresche
        griglia.Item(2, griglia.RowCount - 1).Value = olioottenutodamolitura
        griglia.Item(3, griglia.RowCount - 1).Value = oliogiapestresche

        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "   * Olio ottenuto da olive proprie"
        ' The detail rows below fill only the Totale column and leave the split columns empty.
        griglia.Item(1, griglia.RowCount - 1).Value = oliokgprodftsoc
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "   * Olio ottenuto da olive acquistate"
        griglia.Item(1, griglia.RowCount - 1).Value = oliokgordftsoc
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "   * Olio acquistato  dal frantoiano a titolo di deposito"
        griglia.Item(1, griglia.RowCount - 1).Value = olioacquistatodp
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "   * Olio restituito ai produttori olivicoli"
        griglia.Item(1, griglia.RowCount - 1).Value = olioritiratodp
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "   * Olio uscito dal frantoio a qualsiasi titolo"
        griglia.Item(1, griglia.RowCount - 1).Value = olioritiratoaqualsiastitolo

        Me.griglia.Rows.Add()
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "Giacenza sansa anno precedente"
        ' Opening pomace stock is read from the current progressiv record.
        griglia.Item(1, griglia.RowCount - 1).Value = progressiv.Fields("giacenzasansa").Value
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "Sansa prodotta"
        griglia.Item(1, griglia.RowCount - 1).Value = sanskgprodim
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "  - sansa ritirata dal produttore"
        griglia.Item(1, griglia.RowCount - 1).Value = sanskgprodcessator
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "  - sansa ceduta al frantoiano"
        griglia.Item(1, griglia.RowCount - 1).Value = sanskgprodcessog
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "Sansa inviata al sansificio"
        griglia.Item(1, griglia.RowCount - 1).Value = totsansaprodotta
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "Sansa altre destinazioni "
        griglia.Item(1, griglia.RowCount - 1).Value = sanskgprodmt
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "Sansa in giacenza"
        ' Remaining stock is pomace given to the mill, minus pomace sent, minus other
        ' destinations, plus last year's stock. For example, 3000 - 2000 - 0 + 500 = 1500 kg.
        griglia.Item(1, griglia.RowCount - 1).Value = sanskgprodcessog - totsansaprodotta - sanskgprodmt + Nulloto0(progressiv.Fields("giacenzasansa").Value)

        Me.griglia.Rows.Add()
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "Acqua prodotta"
        griglia.Item(1, griglia.RowCount - 1).Value = acquaprodkg

        ' Water leaving the mill is summed by destinazione and ordered by it, giving one grid row
        ' for each destination that has movements in the period.
        s = "select SUM(Quantità) AS Q,destinazione from acqua where true "
        If IsDate(Me.dalladata.Text) Then
            s = s + " and data>=datevalue('" & dalladata.Text & "')"
        End If
        If IsDate(Me.alladata.Text) Then
            s = s + " and data<=datevalue('" & alladata.Text & "')"
        End If
        s = s + " group BY DESTINAZIONE"
        s = s + " ORDER BY DESTINAZIONE"
        rs1.Open(s, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        rscat = ""
        t = 0 : d = 0 : da = 0
        ' da collects the quantity of every destination row, giving the total disposed shown
        ' below.
        With rs1
            Do While Not .EOF
                Me.griglia.Rows.Add()
                griglia.Item(0, griglia.RowCount - 1).Value = "   - Scarico acqua destinazione " & .Fields("destinazione").Value
                griglia.Item(1, griglia.RowCount - 1).Value = Nulloto0(.Fields("q").Value)
                da = da + Nulloto0(.Fields("q").Value)
                .MoveNext()
            Loop
        End With
        rs1.Close()
        ' Water left at the mill is water produced minus water disposed. For example, 10000
        ' produced and 7500 disposed leaves 2500 kg.
        acquascaricatalav = acquaprodkg - da - acquascaricatainc - acquascaricataltro
        acquascaricatainc = acquascaricatainc - t
        acquascaricataltro = acquascaricataltro - d
        Me.griglia.Rows.Add()
        Me.griglia.Item(0, griglia.RowCount - 1).Value = "Totale acqua smaltita"
        Me.griglia.Item(1, griglia.RowCount - 1).Value = da
        Me.griglia.Rows.Add()
        Me.griglia.Item(0, griglia.RowCount - 1).Value = "Acqua in giacenza frantoio"
        Me.griglia.Item(1, griglia.RowCount - 1).Value = acquascaricatalav
        ' Invoiced amount for type-1 invoices is the sum of taxable amount plus tax in the period,
        ' formatted with SFormato.
        sqlquery = "select   sum(imponibile+imposta) as t from fatture where true "
        sqlquery = sqlquery + " and tipo=1 "
        If IsDate(Me.dalladata.Text) Then
            sqlquery = sqlquery + " and data>=datevalue('" & dalladata.Text & "') "
        End If
        If IsDate(Me.alladata.Text) Then
            sqlquery = sqlquery + " and data<=datevalue('" & alladata.Text & "') "
        End If
        ' rs was closed after the grouped query. ADO refuses Open on a Recordset that is still
        ' open, so each reuse here depends on the Close before it.
        rs.Open(sqlquery, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        Me.griglia.Rows.Add()
        Me.griglia.Rows.Add()
        griglia.Item(0, griglia.RowCount - 1).Value = "Fatturato"
        griglia.Item(1, griglia.RowCount - 1).Value = Format(Nulloto0(rs.Fields("T").Value), SFormato)
        rs.Close()
        'controllo che il range delle fatture sia continuo
        sqlquery = "select numero from fatture where true "
        sqlquery = sqlquery + " and tipo=1 "
        If IsDate(Me.dalladata.Text) Then
            sqlquery = sqlquery + " and data>=datevalue('" & dalladata.Text & "') "
        End If
        If IsDate(Me.alladata.Text) Then
            sqlquery = sqlquery + " and data<=datevalue('" & alladata.Text & "') "
        End If
        ' Sorting on val(numero) orders the numbers as numbers, so "10" comes after "9" instead of
        ' before it as in a text sort.
        sqlquery = sqlquery + " order by val(numero) "
        rs.Open(sqlquery, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        numero = ""
        ' On an empty result BOF is true and no row is added. Otherwise the first row is the
        ' lowest number, and MoveLast, allowed by the static cursor, reaches the highest, giving
        ' text such as "1 - 57".
        If Not rs.BOF Then
            numero = rs.Fields("numero").Value
            rs.MoveLast()
            numero &= " - " & rs.Fields("numero").Value

            Me.griglia.Rows.Add()
            griglia.Item(0, griglia.RowCount - 1).Value = "Dal numero al numero"
            griglia.Item(1, griglia.RowCount - 1).Value = numero
        End If
        rs.Close()
    End Sub

    Private Sub griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles griglia.ColumnWidthChanged
        ' Each width change is handed to ScriviLarghezzaColonne, the counterpart of the
        ' LeggilarghezzaColonne call made when a report is built.
        ScriviLarghezzaColonne(Me.griglia)
    End Sub

    Private Sub btn_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies whatever report the grid currently holds, including the column count, into a new
    ''' FrmElenco. This works for either the four-column or the five-column layout.
    ''' </summary>
    Private Sub Btn_stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_stampa.Click
        Dim frmstampa As New FrmElenco
        With frmstampa
            ' The dialog title joins the ragione field of Parametri with the two date texts as
            ' typed, even when they are blank.
            .Text = Parametri.Fields("ragione").Value & " - Totali " & dalladata.Text & " - " & alladata.Text
            .griglia.RowCount = Me.griglia.RowCount
            .griglia.ColumnCount = Me.griglia.ColumnCount
            For i = 0 To griglia.ColumnCount - 1
                .griglia.Columns.Item(i).HeaderText = Me.griglia.Columns(i).HeaderText
                ' Column alignment reaches the copy through DefaultCellStyle. Row colours set by
                ' Button2 on individual rows are not copied.
                .griglia.Columns.Item(i).DefaultCellStyle = griglia.Columns(i).DefaultCellStyle
                For k = 0 To griglia.RowCount - 1
                    ' Item takes the column first and then the row, the same order used throughout
                    ' this form.
                    .griglia.Item(i, k).Value = Me.griglia.Item(i, k).Value
                Next
            Next
            ' ShowDialog blocks until the print form closes, and the form is then disposed.
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub dalladata_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dalladata.DoubleClick
        ' Double-click moves a valid start date forward one day. Text that is not a date is left
        ' unchanged.
        If IsDate(dalladata.Text) Then
            dalladata.Text = DateAdd(DateInterval.Day, 1, CDate(dalladata.Text))
        End If
    End Sub

    Private Sub dalladata_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dalladata.KeyDown
        ' F2 fills the start date with today's date.
        If e.KeyCode = Keys.F2 Then dalladata.Text = Today
    End Sub

    Private Sub dalladata_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dalladata.MouseDown
        ' Shifts a valid start date by e.Delta days. Text that is not a date is ignored.
        If IsDate(dalladata.Text) Then
            dalladata.Text = DateAdd(DateInterval.Day, e.Delta, CDate(dalladata.Text))
        End If
    End Sub

    Private Sub dalladata_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dalladata.TextChanged

    End Sub


    Private Sub alladata_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles alladata.KeyDown
        ' F2 fills the end date with today's date.
        If e.KeyCode = Keys.F2 Then alladata.Text = Today
    End Sub

    Private Sub alladata_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles alladata.MouseDown
        ' Same day shift for the end date, applied only when it parses as a date.
        If IsDate(alladata.Text) Then
            alladata.Text = DateAdd(DateInterval.Day, e.Delta, CDate(alladata.Text))
        End If
    End Sub

    ''' <summary>
    ''' Builds a five-column stock register in which closing stock is always opening plus carico
    ''' minus scarico for each row. Rows are written through the explicit index nr instead of
    ''' RowCount, and section headings are coloured Aqua.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim rs1 As New ADODB.Recordset()
        Dim rs2 As New ADODB.Recordset()
        Dim rsap As New ADODB.Recordset()
        Dim rspred As New ADODB.Recordset()
        Dim s As String
        Dim differenzacaricop, differenzascaricop As Double
        Dim differenzacaricos, differenzascaricos As Double
        Dim xx As Object
        Dim tipi As Integer
        Dim ntipi As Integer
        Dim nri As Integer
        Dim sqlquery As String
        ' Resets the grid to five columns, replacing any totals report left by Button1.
        Me.griglia.Rows.Clear()
        Me.griglia.ColumnCount = 5
        Me.griglia.Columns(0).HeaderText = "Categoria prodotto"
        Me.griglia.Columns(1).HeaderText = "Giaxcenza iniziale"
        Me.griglia.Columns(2).HeaderText = "Carico"
        Me.griglia.Columns(3).HeaderText = "Scarico"
        Me.griglia.Columns(4).HeaderText = "Giacenza finale"
        griglia.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        griglia.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        griglia.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        griglia.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        LeggilarghezzaColonne(Me.griglia)
        ' nr starts at -1 so the first increment addresses row 0. Each Rows.Add must be matched by
        ' exactly one increment, or later Item(col, nr) writes land on the wrong row.
        Dim nr As Integer = -1
        Dim sqlqueryreg As String = ""
        With griglia
            nr = nr + 1
            .Rows.Add()
            .Item(0, nr).Value = "Olive e sansa in Kg."
            .Rows(nr).DefaultCellStyle.BackColor = Color.Aqua
            ' The checkbox picks the source: unchecked reads olive kg from the lots in partite by
            ' delivery date, and checked reads olivecarico and olivescarico from registroolio by
            ' giustificativodata.
            If Not chk_registroolio.Checked Then
                sqlqueryreg = "Select sum(olivekg) as t from partite  where true "
                sqlqueryreg = sqlqueryreg + " and origineolive=1"
                If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and databoll>=datevalue('" & dalladata.Text & "')"
                If IsDate(Me.alladata.Text) Then sqlqueryreg = sqlqueryreg & " and databoll<=datevalue('" & alladata.Text & "')"
            Else
                sqlqueryreg = "Select sum(olivecarico) as t from registroolio  where true "
                sqlqueryreg = sqlqueryreg + " and origineolive=1"
                If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and giustificativodata>=datevalue('" & dalladata.Text & "')"
                If IsDate(Me.alladata.Text) Then sqlqueryreg = sqlqueryreg & " and giustificativodata<=datevalue('" & alladata.Text & "')"
            End If
            rs1.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            nr = nr + 1
            .Rows.Add()
            .Item(0, nr).Value = "Olive"
            ' Olives have no opening stock in this register; the row always starts at 0.
            .Item(1, nr).Value = 0
            .Item(2, nr).Value = Nulloto0(rs1.Fields("t").Value)
            rs1.Close()
            If Not chk_registroolio.Checked Then
                sqlqueryreg = "Select sum(olivekg) as t from partite  where true "
                sqlqueryreg = sqlqueryreg + " and origineolive=1"
                ' In partite mode, discharged olives are the lots whose datalavo holds a date,
                ' still filtered by delivery date.
                sqlqueryreg = sqlqueryreg & " and isdate(datalavo)"
                If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and databoll>=datevalue('" & dalladata.Text & "')"
                If IsDate(Me.alladata.Text) Then sqlqueryreg = sqlqueryreg & " and databoll<=datevalue('" & alladata.Text & "')"
            Else
                sqlqueryreg = "Select sum(olivescarico) as t from registroolio  where true "
                sqlqueryreg = sqlqueryreg + " and origineolive=1"
                If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and giustificativodata>=datevalue('" & dalladata.Text & "')"
                If IsDate(Me.alladata.Text) Then sqlqueryreg = sqlqueryreg & " and giustificativodata<=datevalue('" & alladata.Text & "')"
            End If
            rs1.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            .Item(3, nr).Value = Nulloto0(rs1.Fields("t").Value)
            rs1.Close()
            ' For example, 0 + 12000 carico - 11500 scarico gives a closing stock of 500 kg.
            .Item(4, nr).Value = .Item(1, nr).Value + .Item(2, nr).Value - .Item(3, nr).Value
            nr = nr + 1

            .Rows.Add()
            .Item(0, nr).Value = "Olive atte a dare olio DOP"
            .Item(1, nr).Value = 0
            If Not chk_registroolio.Checked Then
                sqlqueryreg = "Select sum(olivekg) as t from partite  where true "
                ' Same two queries as the row above, restricted to origineolive 12 for the DOP
                ' olive row.
                sqlqueryreg = sqlqueryreg + " and origineolive=12"
                If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and databoll>=datevalue('" & dalladata.Text & "')"
                If IsDate(Me.alladata.Text) Then sqlqueryreg = sqlqueryreg & " and databoll<=datevalue('" & alladata.Text & "')"
            Else
                sqlqueryreg = "Select sum(olivecarico) as t from registroolio  where true "
                sqlqueryreg = sqlqueryreg + " and origineolive=12"
                If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and giustificativodata>=datevalue('" & dalladata.Text & "')"
                If IsDate(Me.alladata.Text) Then sqlqueryreg = sqlqueryreg & " and giustificativodata<=datevalue('" & alladata.Text & "')"
            End If
            rs1.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            .Item(2, nr).Value = Nulloto0(rs1.Fields("t").Value)
            rs1.Close()


            If Not chk_registroolio.Checked Then
                sqlqueryreg = "Select sum(olivekg) as t from partite  where true "
                sqlqueryreg = sqlqueryreg + " and origineolive=12"
                sqlqueryreg = sqlqueryreg & " and isdate(datalavo)"
                If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and databoll>=datevalue('" & dalladata.Text & "')"
                If IsDate(Me.alladata.Text) Then sqlqueryreg = sqlqueryreg & " and databoll<=datevalue('" & alladata.Text & "')"
            Else
                sqlqueryreg = "Select sum(olivescarico) as t from registroolio  where true "
                sqlqueryreg = sqlqueryreg + " and origineolive=12"
                If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and giustificativodata>=datevalue('" & dalladata.Text & "')"
                If IsDate(Me.alladata.Text) Then sqlqueryreg = sqlqueryreg & " and giustificativodata<=datevalue('" & alladata.Text & "')"
            End If
            rs1.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            .Item(3, nr).Value = Nulloto0(rs1.Fields("t").Value)
            rs1.Close()
            .Item(4, nr).Value = .Item(1, nr).Value + .Item(2, nr).Value - .Item(3, nr).Value

            nr = nr + 1
            .Rows.Add()
            .Item(0, nr).Value = "Sansa"
            sqlqueryreg = "Select sum(sansaprodotta) as t from partite  where true "
            ' Opening pomace is the progressiv stock plus pomace produced before the start date,
            ' minus pomace sent before it. With no start date, both the partite and the sansa
            ' queries are forced empty by "and false".
            If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and databoll<datevalue('" & dalladata.Text & "')" Else sqlqueryreg = sqlqueryreg & " and false "
            rs1.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            sqlqueryreg = "select sum(Quantità) as t from sansa where true "
            If IsDate(Me.dalladata.Text) Then
                sqlqueryreg = sqlqueryreg & " and data<datevalue('" & dalladata.Text & "')"
            Else
                sqlqueryreg = sqlqueryreg + " and false "

            End If
            rs2.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            ' For example, 200 in progressiv, plus 1500 produced and minus 1000 sent before the
            ' start date, gives an opening stock of 700 kg.
            .Item(1, nr).Value = progressiv.Fields("giacenzasansa").Value + Nulloto0(rs1.Fields("t").Value) - Nulloto0(rs2.Fields("T").Value)

            rs1.Close()
            rs2.Close()

            ' Pomace carico is pomace produced by lots in the period, and scarico is the sansa
            ' table quantity in the period.
            sqlqueryreg = "Select sum(sansaprodotta) as t from partite  where true "
            If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and databoll>=datevalue('" & dalladata.Text & "')"
            If IsDate(Me.alladata.Text) Then sqlqueryreg = sqlqueryreg & " and databoll<=datevalue('" & alladata.Text & "')"
            rs1.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            .Item(2, nr).Value = Nulloto0(rs1.Fields("t").Value)
            rs1.Close()
            sqlqueryreg = "select sum(Quantità) as t from sansa where true "
            If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and data>=datevalue('" & dalladata.Text & "')"
            If IsDate(Me.alladata.Text) Then sqlqueryreg = sqlqueryreg & " and data<=datevalue('" & alladata.Text & "')"
            rs2.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            .Item(3, nr).Value = Nulloto0(rs2.Fields("T").Value)
            rs2.Close()
            .Item(4, nr).Value = .Item(1, nr).Value + .Item(2, nr).Value - .Item(3, nr).Value

            ' One blank spacer row, then the bulk-oil heading row, each with its own nr increment.
            nr = nr + 1

            .Rows.Add()
            nr = nr + 1

            .Rows.Add()
            .Item(0, nr).Value = "olio sfuso in Kg."
            .Rows(nr).DefaultCellStyle.BackColor = Color.Aqua

            ' With Step 11, tipi takes only the values 1 and 12, because the next value, 23, is
            ' past the limit.
            For tipi = 1 To 12 Step 11
                For ntipi = 1 To 4
                    nri = ntipi
                    ' Categories whose description is empty get no row. nr advances only inside
                    ' this test, so the indices stay matched to the rows added.
                    If (Not DescrizioneCategoriaOlio(nri, tipi) = "") Then
                        nr = nr + 1
                        .Rows.Add()
                        .Item(0, nr).Value = DescrizioneCategoriaOlio(nri, tipi)
                        ' Opening bulk oil is the initial silo stock for this category and origin,
                        ' found through codicecategoriaolio, plus the net register movements
                        ' before the start date.
                        sqlqueryreg = "select sum(giacenzainiziale) as t from anagraficasilos where true "
                        sqlqueryreg = sqlqueryreg + " and codicecategoriaolio= " & nri
                        sqlqueryreg = sqlqueryreg + " and origineolive=" & tipi
                        rsap.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                        sqlqueryreg = "Select sum(oliocarico-olioscarico) as t from registroolio  where true "
                        sqlqueryreg = sqlqueryreg + " and categoria= " & nri
                        sqlqueryreg = sqlqueryreg + " and origineolive=" & tipi
                        If IsDate(Me.dalladata.Text) Then
                            sqlqueryreg = sqlqueryreg + " and operazionedata<datevalue('" & dalladata.Text & "')"
                        Else
                            sqlqueryreg = sqlqueryreg + " and false "
                        End If

                        rspred.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                        ' For example, silo stock 1000 plus net movements of 250 before the start
                        ' gives an opening stock of 1250 kg. With no start date the register part
                        ' is forced empty, and only silo stock counts.
                        .Item(1, nr).Value = Nulloto0(rsap.Fields("t").Value) + Nulloto0(rspred.Fields("t").Value)
                        rsap.Close()
                        rspred.Close()
                        ' Carico and scarico each need their own query on registroolio, filtered
                        ' by operazionedata within the period.
                        sqlqueryreg = "Select sum(oliocarico) as t from registroolio  where true "
                        sqlqueryreg = sqlqueryreg + " and categoria= " & nri
                        sqlqueryreg = sqlqueryreg + " and origineolive=" & tipi
                        If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and operazionedata>=datevalue('" & dalladata.Text & "')"
                        If IsDate(Me.alladata.Text) Then sqlqueryreg = sqlqueryreg & " and operazionedata<=datevalue('" & alladata.Text & "')"
                        rspred.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                        .Item(2, nr).Value = Nulloto0(rspred.Fields("t").Value)
                        rspred.Close()
                        sqlqueryreg = "Select sum(olioscarico) as t from registroolio  where true "
                        sqlqueryreg = sqlqueryreg + " and categoria= " & nri
                        sqlqueryreg = sqlqueryreg + " and origineolive=" & tipi
                        If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and operazionedata>=datevalue('" & dalladata.Text & "')"
                        If IsDate(Me.alladata.Text) Then sqlqueryreg = sqlqueryreg & " and operazionedata<=datevalue('" & alladata.Text & "')"
                        rspred.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                        .Item(3, nr).Value = Nulloto0(rspred.Fields("t").Value)
                        rspred.Close()
                        ' For example, 1250 + 800 carico - 600 scarico gives a closing stock of
                        ' 1450 kg.
                        .Item(4, nr).Value = .Item(1, nr).Value + .Item(2, nr).Value - .Item(3, nr).Value
                    End If
                Next
            Next
            nr = nr + 1
            .Rows.Add()
            nr = nr + 1
            .Rows.Add()
            .Item(0, nr).Value = "Olio confezionato in LT."
            .Rows(nr).DefaultCellStyle.BackColor = Color.Aqua


            For tipi = 1 To 12 Step 11
                ' Packaged oil loops categories 2 then 1 for each origin without the
                ' empty-description test, so this section always adds four rows.
                For ntipi = 2 To 1 Step -1
                    nri = ntipi
                    nr = nr + 1
                    .Rows.Add()
                    .Item(0, nr).Value = DescrizioneCategoriaOlio(nri, tipi)

                    ' Opening packaged stock adds the net packaged movements for this category and
                    ' origin before the start date.
                    sqlqueryreg = "Select sum(confezionatocarico-confezionatoscarico) as t from registroolio  where true "
                    sqlqueryreg = sqlqueryreg + " and categoria=" & nri
                    sqlqueryreg = sqlqueryreg + " and origineolive=" & tipi
                    If IsDate(Me.dalladata.Text) Then
                        sqlqueryreg = sqlqueryreg + " and operazionedata<datevalue('" & dalladata.Text & "')"
                    Else
                        sqlqueryreg = sqlqueryreg + " and false"

                    End If

                    rspred.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                    ' Only the first row adds the single progressiv value giacenzaconfezionato. Each
                    ' row adds that category's net movements before the start date.
                    .Item(1, nr).Value = IIf(tipi = 1 And ntipi = 2, progressiv.Fields("giacenzaconfezionato").Value, 0) + Nulloto0(rspred.Fields("t").Value)
                    rspred.Close()
                    sqlqueryreg = "Select sum(confezionatocarico) as t from registroolio  where true "
                    sqlqueryreg = sqlqueryreg + " and categoria=" & nri
                    sqlqueryreg = sqlqueryreg + " and origineolive=" & tipi

                    If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and operazionedata>=datevalue('" & dalladata.Text & "')"
                    If IsDate(Me.alladata.Text) Then sqlqueryreg = sqlqueryreg & " and operazionedata<=datevalue('" & alladata.Text & "')"
                    rspred.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                    .Item(2, nr).Value = Nulloto0(rspred.Fields("t").Value)
                    rspred.Close()
                    sqlqueryreg = "Select sum(confezionatoscarico) as t from registroolio  where true "
                    sqlqueryreg = sqlqueryreg + " and categoria=" & nri
                    sqlqueryreg = sqlqueryreg + " and origineolive=" & tipi
                    If IsDate(Me.dalladata.Text) Then sqlqueryreg = sqlqueryreg & " and operazionedata>=datevalue('" & dalladata.Text & "')"
                    If IsDate(Me.alladata.Text) Then sqlqueryreg = sqlqueryreg & " and operazionedata<=datevalue('" & alladata.Text & "')"
                    rspred.Open(sqlqueryreg, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                    .Item(3, nr).Value = Nulloto0(rspred.Fields("t").Value)
                    rspred.Close()
                    ' For example, 40 + 300 carico - 280 scarico gives a closing stock of 60
                    ' litres.
                    .Item(4, nr).Value = .Item(1, nr).Value + .Item(2, nr).Value - .Item(3, nr).Value


                Next
            Next
        End With


    End Sub
End Class
