' Fills the grid griglia with the oil register rows of the current campaign, as chosen by the
' filter boxes on the form, with a carried-forward row at the top and a column-total row at the
' bottom; each of those two rows comes from its own summing query. Every query is SQL text built
' by concatenation and opened as an ADODB recordset on the shared Conn, and wherever a query
' filters by campaign the value comes from the shared Parametri recordset. Double-clicking a grid
' row opens frmRegistroOlio on the hidden id kept in column 0. The toolbar opens side lists in
' FrmElenco: organic purchases, organic sales, a running sansa balance and a plain copy of the
' grid, and the first two reuse most of the same filter boxes. F2 on a filter box opens a pick
' list, F8 on a quantity box rescales it by ConvKgLt, and column widths are read back on load and
' after each refill, then written whenever a width changes.
Imports System.Data.OleDb
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Public Class frmRegistroOlioelenco
    Public f_frmpartita As Form
    Public f_frmconfezionamento As Form

    Private FlagChange As Boolean = False
    ''' <summary>
    ''' Table name spliced into most queries here; the joins in the purchase and sales lists qualify
    ''' fields as registroolio., and the F2 lookups name registroolio directly, so those places do
    ''' not follow a change to this value.
    ''' </summary>
    Dim MyTabella = "RegistroOlio"
    Private NonPulire As Boolean
    ''' <summary>
    ''' Rebuilds the whole grid from scratch on each call, so a filter change shows only after
    ''' another call, which the refresh button makes. Row layout: row 0 holds the carried-forward
    ''' sums and row 1 is blank. Each register record then takes two rows, and the grid ends with a
    ''' blank row and the column totals.
    ''' </summary>
    Public Sub RiempiGriglia()
        Dim Idoperazione As Integer
        Dim Giacenza(100) As Integer
        Dim GiacenzaSf(100) As Long
        Dim RigheSelezionate() As Integer
        Dim myriga As Integer
        Dim olivacarico As Object
        Dim olivascarico As Object
        Dim UltimoRegIdPrg As Integer
        Dim CarSansaOperazione As Integer
        Dim ScaSansaOperazione As Integer
        Dim GiacenzaSl As Integer
        Dim mycol, myrow, mytotRighe As Integer
        Dim GiacenzaConf As Integer
        Dim idx As Integer
        Dim idrecord As Integer
        Dim MyFiltroRicerca As String

        ' Column 0 holds the record id and is hidden; columns 1 to 21 are the visible register
        ' fields, and some fields put a second value on the record's second row, such as the
        ' number under the date or the fiscal code under the name.
        griglia.ColumnCount = 22
        griglia.Rows.Clear()
        griglia.RowCount = 0
        griglia.Columns(1).HeaderText = "Operazione Data/Numero"
        griglia.Columns(2).HeaderText = "Giustificativo Data/Numero"
        griglia.Columns(3).HeaderText = "Codice operazione"
        griglia.Columns(4).HeaderText = "Fornitore/Destinatario Codice fiscale"
        griglia.Columns(5).HeaderText = "Carico olive KG."
        griglia.Columns(6).HeaderText = "Scarico olive KG."

        griglia.Columns(7).HeaderText = "Recipente Stoccaggio"
        griglia.Columns(8).HeaderText = "Recipente Stocc.dest"
        griglia.Columns(9).HeaderText = "Carico Olio sfuso"
        griglia.Columns(10).HeaderText = "Scarico Olio sfuso"
        griglia.Columns(11).HeaderText = "Lotto"
        griglia.Columns(12).HeaderText = "Categoria"
        griglia.Columns(13).HeaderText = "Categoria dest."
        griglia.Columns(14).HeaderText = "Carico Olio confezionato LT."
        griglia.Columns(15).HeaderText = "Scarico Olio confezionato LT."
        griglia.Columns(16).HeaderText = "Carico sansa KG."
        griglia.Columns(17).HeaderText = "Scarico sansa KG."
        griglia.Columns(18).HeaderText = "Perdita"
        griglia.Columns(19).HeaderText = "Note"
        griglia.Columns(20).HeaderText = "N. rec."
        griglia.Columns(21).HeaderText = "Nome file"

        griglia.Columns(0).Visible = False

        ' Widths are applied again here because the column set was just reset; the same call also
        ' runs on form load.
        LeggilarghezzaColonne(griglia)
        Dim rs As New ADODB.Recordset
        Dim s
        ' Puts the highest OperazioneNumero among rows flagged definitivo into UltimoRegIdPrg; the
        ' descending sort places that row first.
        s = "select * from  " & MyTabella & " where true "
        s = s & " and definitivo "
        s = s & " order by operazionenumero desc"
        ' The final argument 3 is adLockOptimistic, used the same way on every Open in this form.
        rs.Open(s, Conn, ADODB.CursorTypeEnum.adOpenStatic, 3)
        ' On an empty recordset BOF is true, so no field is read and the value falls back to 0.
        If Not rs.BOF Then
            UltimoRegIdPrg = rs.Fields("OperazioneNumero").Value
        Else
            UltimoRegIdPrg = 0
        End If
        rs.Close()

        ' myriga tracks the index of the last grid row written; starting at -1 makes the first
        ' added row index 0.
        myriga = -1

        ' PERFORMANCE ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++ 
        s = "select " &
        "sum(olivecarico) as S_olivecarico," &
        "sum(olivescarico) as S_olivescarico," &
        "sum(oliocarico) as S_oliocarico," &
        "sum(olioscarico) as S_olioscarico," &
        "sum(sfusocarico) as S_sfusocarico," &
        "sum(sfusoscarico) as S_sfusoscarico," &
        "sum(confezionatocarico) as S_confezionatocarico," &
        "sum(confezionatoscarico) as S_confezionatoscarico," &
        "sum(perdite) as S_perdite"

        ' Carried-forward sums: only the source recipient, the exact lot and the start date narrow
        ' this query, so the row totals everything dated strictly before dalladata.
        s = s & " from  " & MyTabella & " where true "
        If filtrorecipiente.Text <> "" Then s = s & " and recipientedistoccaggio ='" & Rp(filtrorecipiente.Text) & "'"

        If filtrolotto.Text <> "" Then s = s & " and lotto ='" & Rp(filtrolotto.Text) & "'"

        ' The start date goes into a #…# literal after passing through DataItToUs, unlike the
        ' datevalue('…') text used in the other queries; without a valid start date the clause is
        ' false, and the sums run over no rows.
        If IsDate(dalladata.Text) Then
            s = s & " and operazionedata<#" & DataItToUs(DateValue(dalladata.Text)) & "#"
        Else
            s = s & " and false"
        End If
        rs.Open(s, Conn, ADODB.CursorTypeEnum.adOpenStatic, 3)

        myriga = myriga + 1

        griglia.Rows.Add()
        griglia.Item(4, myriga).Value = "Riporto pagina precedente"
        ' Each sum goes through Nulloto0, which receives Null whenever no row matched, because SQL
        ' SUM over zero rows yields Null.
        griglia.Item(5, myriga).Value = Nulloto0(rs.Fields("s_OliveCarico").Value)
        griglia.Item(6, myriga).Value = Nulloto0(rs.Fields("s_OlivesCarico").Value)
        griglia.Item(9, myriga).Value = Nulloto0(rs.Fields("s_OlioCarico").Value)
        griglia.Item(10, myriga).Value = Nulloto0(rs.Fields("s_OliosCarico").Value)
        griglia.Item(12, myriga).Value = Nulloto0(rs.Fields("s_SfusoCarico").Value)
        griglia.Item(13, myriga).Value = Nulloto0(rs.Fields("s_SfusoScarico").Value)
        griglia.Item(14, myriga).Value = Nulloto0(rs.Fields("s_Confezionatocarico").Value)
        griglia.Item(15, myriga).Value = Nulloto0(rs.Fields("s_ConfezionatoScarico").Value)
        griglia.Item(16, myriga).Value = Nulloto0(rs.Fields("s_perdite").Value)

        rs.Close()

        ' Row 1 stays empty as a separator, so the first record starts at row 2.
        myriga = myriga + 1
        griglia.Rows.Add()

        ' Main list: the campaign condition always applies, and each further condition is appended
        ' only when its box holds a usable value.
        s = "select * from  " & MyTabella & " where true "

        s = s & " and campagna='" & Parametri.Fields("Campagna").Value & "'"

        ' With the box ticked only rows not yet marked inviata are listed; the constructor presets
        ' the tick from Parametri.
        If chk_solorighedainviare.Checked = True Then
            s = s & " and not inviata "
        End If

        If nomefile.Text <> "" Then
            s = s & " and nomefile='" & Rp(nomefile.Text) & "'"
        End If


        ' Numeric boxes go through CdblX and add their condition only when the value is above
        ' zero, so a box whose value is zero adds no condition at all.
        If CdblX(numerorecord.Text) > 0 Then
            s = s & " and numerorecord=" & CdblX(numerorecord.Text)
        End If

        If CdblX(dalprogressivo.Text) > 0 Then
            s = s & " and OperazioneNumero>=" & CdblX(dalprogressivo.Text)
        End If

        ' Each product radio button keeps rows where either the load or the unload of that product
        ' is non-zero, because the sum of absolute values is zero only when both are zero. With
        ' none of the four checked, no product condition is added.
        If rb_olive.Checked Then
            s = s & " and abs(olivecarico)+abs(olivescarico)<>0 "
        End If
        If rb_oliosf.Checked Then
            s = s & " and abs(OLIOcarico)+abs(OLIOscarico)<>0 "
        End If
        If rb_olioconf.Checked Then
            s = s & " and abs(confezionatocarico)+abs(confezionatoscarico)<>0 "
        End If
        If rb_sansa.Checked Then
            s = s & " and abs(sansacarico)+abs(sansascarico)<>0 "
        End If
        ' Unlike the other numeric boxes, any non-zero idpartita value filters, negative ones
        ' included.
        If CdblX(idpartita.Text) <> 0 Then
            s = s & " and idpartita=" & CdblX(idpartita.Text)
        End If
        ' A recipient matches as source or as destination, so a transfer shows under both tanks;
        ' the two sum queries match the source field only.
        If filtrorecipiente.Text <> "" Then
            s = s & " and ("
            s = s & " recipientedistoccaggio ='" & Rp(filtrorecipiente.Text) & "'"
            s = s & " or RecipienteDiStoccaggioDiDestinazione ='" & Rp(filtrorecipiente.Text) & "'"
            s = s & ")"
        End If
        If filtroproduttore.Text <> "" Then
            ' The producer box holds an idnum, normally set through the F2 list or typed directly.
            s = s & " and idproduttore = " & CdblX(filtroproduttore.Text)
        End If

        ' LIKE takes the text exactly as typed, so any wildcard entered in the box takes effect;
        ' the sum queries compare the lot with '=' instead.
        If filtrolotto.Text <> "" Then
            s = s & " and lotto like '" & Rp(filtrolotto.Text) & "'"
        End If
        If filtrocausale.Text <> "" Then
            s = s & " and codiceoperazione ='" & Rp(filtrocausale.Text) & "'"
        End If
        ' Here dates are inserted as the text DateValue produces, inside datevalue('…'), and the
        ' database parses them.
        If IsDate(dalladata.Text) Then
            s = s & " and operazionedata>=datevalue('" & DateValue(dalladata.Text) & "')"
        End If

        If IsDate(alladata.Text) Then
            s = s & " and operazionedata<=datevalue('" & DateValue(alladata.Text) & "')"
        End If

        ' Ordering by date, then register number, then id gives a fixed order for records that
        ' share a date and a number.
        s = s & " order by operazionedata ,operazionenumero,id "
        ' Opened without a connection argument: it runs on the ActiveConnection left by the
        ' previous Open, which Close does not clear.
        rs.Open(s)

        CarSansaOperazione = 0
        ScaSansaOperazione = 0
        idx = 0
        GiacenzaSl = 0
        GiacenzaConf = 0

        ' Each record writes its main values on row myriga and its secondary values on row
        ' myriga+1, then myriga moves past both rows; with three records the data fill rows 2 to
        ' 7.
        Do Until rs.EOF
            myriga = myriga + 1
            griglia.Rows.Add()
            griglia.Rows.Add()
            griglia.Item(0, myriga).Value = rs.Fields("id").Value
            griglia.Item(1, myriga).Value = NullotoVuoto(rs.Fields("OperazioneData").Value)
            ' A record whose tiporecord is "C" shows its number with " - C" appended.
            griglia.Item(1, myriga + 1).Value = NullotoVuoto(rs.Fields("OperazioneNumero").Value) & IIf(rs.Fields("tiporecord").Value = "C", " - " & rs.Fields("tiporecord").Value, "")
            griglia.Item(2, myriga).Value = NullotoVuoto(rs.Fields("GiustificativoData").Value)
            griglia.Item(2, myriga + 1).Value = NullotoVuoto(rs.Fields("GiustificativoNumero").Value)
            griglia.Item(3, myriga).Value = rs.Fields("CodiceOperazione").Value
            griglia.Item(4, myriga).Value = rs.Fields("FornitoreDestinatario").Value
            griglia.Item(4, myriga + 1).Value = rs.Fields("codicefiscale").Value
            ' Quantities that are zero or negative show as an empty cell, so only positive
            ' movements are visible; IIf evaluates both branches, so the field is read twice.
            griglia.Item(5, myriga).Value = IIf(rs.Fields("OliveCarico").Value > 0, rs.Fields("OliveCarico").Value, "")
            griglia.Item(6, myriga).Value = IIf(rs.Fields("OliveScarico").Value > 0, rs.Fields("OliveScarico").Value, "")

            GiacenzaSl = GiacenzaSl + rs.Fields("OliveCarico").Value - rs.Fields("OliveScarico").Value

            griglia.Item(7, myriga).Value = rs.Fields("RecipienteDiStoccaggio").Value
            griglia.Item(8, myriga).Value = rs.Fields("RecipienteDiStoccaggioDiDestinazione").Value
            ' olivacarico and olivascarico act as scratch holders for each load/unload pair in
            ' turn: bulk oil, packaged oil, sansa and loss.
            olivacarico = rs.Fields("OlioCarico").Value
            griglia.Item(9, myriga).Value = IIf(olivacarico > 0, olivacarico, "")

            olivascarico = rs.Fields("OlioScarico").Value
            griglia.Item(10, myriga).Value = IIf(olivascarico > 0, olivascarico, "")
            griglia.Item(11, myriga).Value = rs.Fields("Lotto").Value
            griglia.Item(12, myriga).Value = NullotoVuoto(rs.Fields("categoria").Value)

            ' Column 13 is filled only when categoriadopo is non-zero; otherwise the cell stays
            ' empty.
            If rs.Fields("categoriadopo").Value <> 0 Then
                griglia.Item(13, myriga).Value = rs.Fields("categoriadopo").Value
            End If

            olivacarico = rs.Fields("confezionatocarico").Value
            griglia.Item(14, myriga).Value = IIf(olivacarico > 0, olivacarico, "")

            olivascarico = rs.Fields("confezionatoscarico").Value
            griglia.Item(15, myriga).Value = IIf(olivascarico > 0, olivascarico, "")

            ' At this point the two holders carry the packaged-oil load and unload, so
            ' GiacenzaConf accumulates the packaged balance over the listed records.
            GiacenzaConf = GiacenzaConf + olivacarico - olivascarico

            olivacarico = rs.Fields("sansacarico").Value
            griglia.Item(16, myriga).Value = IIf(olivacarico > 0, olivacarico, "")
            olivascarico = rs.Fields("sansascarico").Value
            griglia.Item(17, myriga).Value = IIf(olivascarico > 0, olivascarico, "")

            olivacarico = rs.Fields("Perdite").Value
            griglia.Item(18, myriga).Value = IIf(olivacarico > 0, olivacarico, "")

            griglia.Item(19, myriga).Value = rs.Fields("NoteRegistro").Value
            ' Record number and file name fill columns 20 and 21, the same fields that the
            ' numerorecord and nomefile filters test.
            griglia.Item(20, myriga).Value = Nulloto0(rs.Fields("numerorecord").Value)
            griglia.Item(21, myriga).Value = NullotoVuoto(rs.Fields("nomefile").Value)
            ' Second step past the secondary row; together with the step at the top of the loop,
            ' each record uses exactly two row indices.
            myriga = myriga + 1
            rs.MoveNext()
        Loop
        rs.Close()

        ' PERFORMANCE ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++ 
        s = "select " &
        "sum(olivecarico) as S_olivecarico," &
        "sum(olivescarico) as S_olivescarico," &
        "sum(oliocarico) as S_oliocarico," &
        "sum(olioscarico) as S_olioscarico," &
        "sum(sfusocarico) as S_sfusocarico," &
        "sum(sfusoscarico) as S_sfusoscarico," &
        "sum(sansacarico) as S_sansacarico," &
        "sum(sansascarico) as S_sansascarico," &
        "sum(confezionatocarico) as S_confezionatocarico," &
        "sum(confezionatoscarico) as S_confezionatoscarico," &
        "sum(perdite) as S_perdite"
        ' Column totals: campaign, source recipient and exact lot apply, but only the end date
        ' bounds the range, so totals run from the start of the campaign up to alladata, whatever
        ' dalladata and the other list filters say.
        s = s & " from  " & MyTabella & " where true "
        s = s & " and campagna='" & Parametri.Fields("Campagna").Value & "'"
        If filtrorecipiente.Text <> "" Then s = s & " and recipientedistoccaggio ='" & Rp(filtrorecipiente.Text) & "'"
        If filtrolotto.Text <> "" Then s = s & " and lotto ='" & Rp(filtrolotto.Text) & "'"
        ' With no valid end date this query totals the whole campaign for the chosen recipient and
        ' lot.
        If IsDate(alladata.Text) Then
            s = s & " and operazionedata<=datevalue('" & DateValue(alladata.Text) & "')"
        End If
        rs.Open(s, Conn, ADODB.CursorTypeEnum.adOpenStatic, 3)
        ' Skips one blank row before the totals: after n records myriga is 2n+1, so the totals
        ' land on row 2n+3, the last of 2n+4 rows; with three records that is row 9.
        myriga = myriga + 2
        griglia.Rows.Add()
        griglia.Rows.Add()
        griglia.Item(4, myriga).Value = "Totale di colonna"
        griglia.Item(5, myriga).Value = Nulloto0(rs.Fields("s_OliveCarico").Value)
        griglia.Item(6, myriga).Value = Nulloto0(rs.Fields("s_OlivesCarico").Value)
        griglia.Item(9, myriga).Value = Nulloto0(rs.Fields("s_OlioCarico").Value)
        griglia.Item(10, myriga).Value = Nulloto0(rs.Fields("s_OliosCarico").Value)
        griglia.Item(12, myriga).Value = Nulloto0(rs.Fields("s_SfusoCarico").Value)
        griglia.Item(13, myriga).Value = Nulloto0(rs.Fields("s_SfusoScarico").Value)
        griglia.Item(14, myriga).Value = Nulloto0(rs.Fields("s_Confezionatocarico").Value)
        griglia.Item(15, myriga).Value = Nulloto0(rs.Fields("s_ConfezionatoScarico").Value)
        griglia.Item(16, myriga).Value = Nulloto0(rs.Fields("s_sansacarico").Value)
        griglia.Item(17, myriga).Value = Nulloto0(rs.Fields("s_sansascarico").Value)
        griglia.Item(18, myriga).Value = Nulloto0(rs.Fields("s_perdite").Value)
        rs.Close()
        ' Without a starting progressive number the view scrolls down to the totals row; with one,
        ' it stays at the top so the first matching record is visible.
        If CdblX(dalprogressivo.Text) = 0 Then
            griglia.FirstDisplayedScrollingRowIndex = myriga
        End If

        ' Column 1 is the first visible column, since column 0 is hidden.
        griglia.FirstDisplayedScrollingColumnIndex = 1

    End Sub


    ''' <summary>
    ''' Escape closes the window from the keyboard.
    ''' </summary>
    Private Sub frmRegistroOlioelenco_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Applies the saved column widths as soon as the form opens, before any fill.
    ''' </summary>
    Private Sub frmRegistroOlio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LeggilarghezzaColonne(griglia)
    End Sub

    Private Sub alladata_TextChanged(sender As Object, e As EventArgs) Handles alladata.TextChanged

    End Sub

    Private Sub ToolStripButton18_Click(sender As Object, e As EventArgs)
        puliscicampi(Me)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth-first and empties every TextBox, including those inside panels
    ''' and group boxes, since any control with children is visited recursively; other control types
    ''' keep their values.
    ''' </summary>
    Sub puliscicampi(ByVal Container As Control)
        For Each c As Control In Container.Controls
            If TypeOf c Is TextBox Then c.Text = ""
            If c.HasChildren Then puliscicampi(c)
        Next
    End Sub

    ''' <summary>
    ''' Opens the totals window modally and disposes it once it closes; ToolStripButton2 routes here
    ''' as well.
    ''' </summary>
    Private Sub TotaliGiacenzaOlioToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim f As New frmregistroolioTotali
        f.ShowDialog()
        f.Dispose()
    End Sub


    ''' <summary>
    ''' F8 rescales a non-zero value in the focused box by dividing it by ConvKgLt and passing the
    ''' result to Arrot with 0.01D; zero or empty input is left as it is. The oil and loss boxes
    ''' multiply instead.
    ''' </summary>
    Private Sub Conferionatocarico_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F8 Then
            If CdblX(ActiveControl.Text) <> 0 Then
                ActiveControl.Text = Arrot(CdblX(ActiveControl.Text) / ConvKgLt, 0.01D, 0)
            End If

        End If
    End Sub

    Private Sub Conferionatocarico_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Same division by ConvKgLt as the packaged-load box, applied to whichever control has focus.
    ''' </summary>
    Private Sub confezionatoscarico_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F8 Then
            If CdblX(ActiveControl.Text) <> 0 Then
                ActiveControl.Text = Arrot(CdblX(ActiveControl.Text) / ConvKgLt, 0.01D, 0)
            End If

        End If

    End Sub

    Private Sub confezionatoscarico_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub dalladata_TextChanged(sender As Object, e As EventArgs) Handles dalladata.TextChanged

    End Sub

    ''' <summary>
    ''' F2 opens the distinct lotto values of registroolio through TabellaDistinct for the lot
    ''' filter.
    ''' </summary>
    Private Sub filtroolio_KeyDown(sender As Object, e As KeyEventArgs) Handles filtrolotto.KeyDown
        If e.KeyCode = Keys.F2 Then
            TabellaDistinct(sender, "registroolio", "lotto", True, "")
        End If

    End Sub

    Private Sub filtroolio_TextChanged(sender As Object, e As EventArgs) Handles filtrolotto.TextChanged

    End Sub

    ''' <summary>
    ''' F2 lists every distinct operation code found in registroolio in a one-column FrmListaGen;
    ''' the focused box is stored in ActControl first.
    ''' </summary>
    Private Sub filtrocausale_KeyDown(sender As Object, e As KeyEventArgs) Handles filtrocausale.KeyDown
        Dim rs As New ADODB.Recordset
        If e.KeyCode = Keys.F2 Then

            ActControl = ActiveControl
            Dim elenco As New FrmListaGen
            Dim campo As String
            Dim tab As String

            campo = "codiceoperazione"
            tab = "registroolio"
            rs.Open("select distinct " + campo + " from " + tab + " order by " & campo, Conn, ADODB.CursorTypeEnum.adOpenStatic, 3)
            elenco.Text = campo
            elenco.Lista.Rows.Clear()
            elenco.Lista.ColumnCount = 1
            elenco.Lista.Columns(0).HeaderText = "Descrizione"
            Dim k As Integer
            k = -1
            Do Until rs.EOF
                k = k + 1
                elenco.Lista.Rows.Add()
                elenco.Lista.Item(0, k).Value = NullotoVuoto(rs.Fields(campo))
                rs.MoveNext()

            Loop
            ' The list opens only when at least one code exists; k stays -1 on an empty table.
            If k > -1 Then
                elenco.ShowDialog()
                elenco.Dispose()
            End If
        End If

    End Sub

    Private Sub filtrocausale_TextChanged(sender As Object, e As EventArgs) Handles filtrocausale.TextChanged

    End Sub

    Private Sub filtrorecipiente_TextChanged(sender As Object, e As EventArgs) Handles filtrorecipiente.TextChanged

    End Sub


    Private Sub dalprogressivo_TextChanged(sender As Object, e As EventArgs) Handles dalprogressivo.TextChanged

    End Sub

    ''' <summary>
    ''' F2 opens the producer registry lookup through TabellaAnagrafica.
    ''' </summary>
    Private Sub filtroproduttore_KeyDown(sender As Object, e As KeyEventArgs) Handles filtroproduttore.KeyDown
        If e.KeyCode = Keys.F2 Then
            TabellaAnagrafica(sender, "")
        End If
    End Sub

    ''' <summary>
    ''' Every edit of the producer box first clears the name shown beside it; for a non-zero id it
    ''' then looks the producer up by idnum and shows surname and name.
    ''' </summary>
    Private Sub filtroproduttore_TextChanged(sender As Object, e As EventArgs) Handles filtroproduttore.TextChanged
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        fornitoredestinatario.Text = ""
        If CdblX(filtroproduttore.Text) <> 0 Then
            rs.Open("Select * from produttori where idnum=" & CdblX(filtroproduttore.Text), Conn, ADODB.CursorTypeEnum.adOpenStatic, 3)
            If Not rs.BOF Then
                fornitoredestinatario.Text = rs.Fields("Cognome").Value & " " & rs.Fields("Nome").Value
                ' For producers whose Statoditta starts with "IT", the città must be found in
                ' tcomuni by exact denominazione; otherwise a critical message says the register
                ' needs it, and the id still stays in the filter.
                If Microsoft.VisualBasic.Left(rs.Fields("Statoditta").Value.ToString, 2) = "IT" Then

                    rs1.Open("select * from tcomuni where denominazione='" & Rp(rs.Fields("città").Value) & "'", Conn, ADODB.CursorTypeEnum.adOpenStatic, 3)

                    If rs1.BOF Then
                        MsgBox("Città inesistente in tabella Istat. Obbligatorio per registro olio", MsgBoxStyle.Critical)
                        fornitoredestinatario.Focus()
                        fornitoredestinatario.Focus()
                    Else

                    End If

                Else

                End If


            Else
                fornitoredestinatario.Text = ""
            End If
        Else
        End If


    End Sub

    ''' <summary>
    ''' F2 search of producers whose surname and name, joined by a space, start with the typed text;
    ''' the hidden column 0 carries idnum.
    ''' </summary>
    Private Sub idproduttore_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            Dim elenco As FrmListaGen
            Dim rs As ADODB.Recordset
            Dim campo As String
            Dim tabella As String
            Dim k As Integer
            ActControl = ActiveControl

            rs = New ADODB.Recordset
            campo = "Nominativo"
            tabella = "produttori"
            ' The '%' wildcard follows the typed text, so an empty box lists every producer.
            rs.Open("select * from produttori where cognome & ' ' & nome like '" & Rp(ActControl.Text) & "%' order by cognome,nome", Conn, ADODB.CursorTypeEnum.adOpenStatic, 3)
            elenco = New FrmListaGen
            elenco.Text = "Elenco produttori"
            elenco.Lista.Rows.Clear()
            elenco.Lista.ColumnCount = 6

            elenco.Lista.Columns(1).HeaderText = "Cognome"
            elenco.Lista.Columns(2).HeaderText = "Nome"
            elenco.Lista.Columns(3).HeaderText = "Codice fiscale"
            elenco.Lista.Columns(4).HeaderText = "Indirizzo"
            elenco.Lista.Columns(5).HeaderText = "Città"

            ' Hiding column 0 keeps idnum in each row without showing it to the user.
            elenco.Lista.Columns(0).Visible = False

            k = -1
            Do Until rs.EOF
                k = k + 1
                elenco.Lista.Rows.Add()
                elenco.Lista.Item(0, k).Value = rs.Fields("idnum").Value
                elenco.Lista.Item(1, k).Value = rs.Fields("Cognome").Value
                elenco.Lista.Item(2, k).Value = rs.Fields("Nome").Value
                elenco.Lista.Item(3, k).Value = NullotoVuoto(rs.Fields("codicefiscale").Value)
                elenco.Lista.Item(4, k).Value = rs.Fields("Indirizzo").Value
                elenco.Lista.Item(5, k).Value = rs.Fields("città").Value
                rs.MoveNext()
            Loop
            rs.Close()
            If k > -1 Then
                elenco.ShowDialog()
                elenco.Dispose()
                ' After the list closes, a non-zero id left in the box is checked against
                ' produttori before being copied into filtroproduttore; that assignment raises
                ' TextChanged, which runs the name lookup above.
                If CdblX(ActControl.Text) <> 0 Then
                    rs.Open("Select * from produttori where idnum=" & CdblX(ActControl.Text), Conn, ADODB.CursorTypeEnum.adOpenStatic, 3)
                    If Not rs.BOF Then
                        filtroproduttore.Text = rs.Fields("idnum").Value
                    End If

                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Opens the single-record form for the id in column 0 of the current row; only the first row
    ''' of each record pair holds an id, and the grid is not refilled when the form closes.
    ''' </summary>
    Private Sub griglia_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles griglia.CellDoubleClick

        Dim frm As New frmRegistroOlio
        frm.id.Text = CdblX(griglia.CurrentRow.Cells(0).Value)
        frm.ShowDialog()
        frm.Dispose()

    End Sub
    Private Sub id_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' F8 multiplies a non-zero value by ConvKgLt, the opposite direction to the packaged-oil
    ''' boxes.
    ''' </summary>
    Private Sub Oliocarico_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F8 Then
            If CdblX(ActiveControl.Text) <> 0 Then
                ActiveControl.Text = Arrot(CdblX(ActiveControl.Text) * ConvKgLt, 0.01D, 0)
            End If
        End If
    End Sub

    Private Sub Oliocarico_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Olioscarico_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F8 Then
            If CdblX(ActiveControl.Text) <> 0 Then
                ActiveControl.Text = Arrot(CdblX(ActiveControl.Text) * ConvKgLt, 0.01D, 0)
            End If
        End If
    End Sub

    Private Sub Olioscarico_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' F2 writes today's date into the focused box.
    ''' </summary>
    Private Sub Operazionedata_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            ActiveControl.Text = Today()
        End If
    End Sub

    Private Sub Operazionedata_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Loss values use the same multiplication by ConvKgLt as the bulk oil boxes.
    ''' </summary>
    Private Sub perdita_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F8 Then
            If CdblX(ActiveControl.Text) <> 0 Then
                ActiveControl.Text = Arrot(CdblX(ActiveControl.Text) * ConvKgLt, 0.01D, 0)
            End If
        End If

    End Sub

    Private Sub perdita_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' F2 on the recipient filter opens the storage tank list through tabellasilos.
    ''' </summary>
    Private Sub RecipienteDiStoccaggio_KeyDown(sender As Object, e As KeyEventArgs) Handles filtrorecipiente.KeyDown
        If e.KeyCode = Keys.F2 Then
            tabellasilos(sender)
        End If
    End Sub

    ''' <summary>
    ''' Saves the widths each time any column is resized, so that RiempiGriglia and the next load
    ''' apply them again.
    ''' </summary>
    Private Sub griglia_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles griglia.ColumnWidthChanged
        ScriviLarghezzaColonne(griglia)
    End Sub


    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        TotaliGiacenzaOlioToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStrip2_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked

    End Sub

    Private Sub btn_chiudi_Click(sender As Object, e As EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Although it is named after saving, this handles btn_nuova: it opens an empty record form
    ''' modally and leaves the grid as it was.
    ''' </summary>
    Public Sub btn_salva_Click(sender As Object, e As EventArgs) Handles btn_nuova.Click

        Dim f = New frmRegistroOlio
        f.ShowDialog()
        f.Dispose()


    End Sub
    Private Sub chktutti_CheckedChanged(sender As Object, e As EventArgs) Handles chk_solorighedainviare.CheckedChanged

    End Sub


    ''' <summary>
    ''' InitializeComponent must run first, because it creates the checkbox that the next line sets.
    ''' </summary>
    Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Needs Parametri open on a row before the form is built; the grid itself stays empty
        ' until RiempiGriglia runs.
        chk_solorighedainviare.Checked = Parametri.Fields("tuttiinregistroolio").Value

    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs)
        RiempiGriglia()
    End Sub

    ''' <summary>
    ''' Copies the grid as it stands, with headers, column styles, visibility and every cell value,
    ''' into a FrmElenco shown separately.
    ''' </summary>
    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
        Dim el As New FrmElenco
        Dim k, j As Integer

        el.griglia.RowCount = griglia.RowCount
        el.griglia.ColumnCount = griglia.ColumnCount

        For k = 0 To griglia.ColumnCount - 1
            el.griglia.Columns(k).HeaderText = griglia.Columns(k).HeaderText
            el.griglia.Columns(k).DefaultCellStyle = griglia.Columns(k).DefaultCellStyle
            el.griglia.Columns(k).Visible = griglia.Columns(k).Visible
        Next
        For k = 0 To griglia.RowCount - 1
            For j = 0 To griglia.ColumnCount - 1
                el.griglia(j, k).Value = griglia(j, k).Value
            Next
        Next

        el.ShowDialog()
        el.Dispose()


    End Sub


    ''' <summary>
    ''' Refresh button: rebuilds the grid with the current filters.
    ''' </summary>
    Public Sub Btn_aggiona_click(sender As Object, e As EventArgs) Handles Button1.Click
        RiempiGriglia()
    End Sub

    Private Sub ToolStripButton16_Click(sender As Object, e As EventArgs) Handles ToolStripButton16.Click
        Dim f = New FrmAnagrafica
        f.ShowDialog()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the export window modally and disposes it afterwards.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim f = New frmRegistroOlioExport
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub griglia_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles griglia.CellContentClick

    End Sub

    ''' <summary>
    ''' Organic purchase list: registroolio rows with codes A1, C0 or C4 and the biologico flag,
    ''' joined to produttori for address, VAT number and fiscal code. It applies the campaign,
    ''' progressive, recipient, producer, lot, operation code and date filters as the main grid
    ''' does.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim rs As New ADODB.Recordset
        Dim el As New FrmElenco
        With el

            el.Text = "Registro acquisti"
            .griglia.ColumnCount = 0
            .griglia.Rows.Clear()
            .griglia.RowCount = 0
            .griglia.Columns.Add("id", "id")
            .griglia.Columns.Add("OperazioneData", "Data operazione")
            .griglia.Columns.Add("descrizioneprodotto", "Descrizione prodotto")
            .griglia.Columns.Add("Um", "unità di misura")
            .griglia.Columns.Add("biologico", "Biologico")
            .griglia.Columns.Add("Convenzionale", "Convenzionale")
            .griglia.Columns.Add("n. etichetta", "N. etichetta")
            .griglia.Columns.Add("n. documento", "N. documento")
            .griglia.Columns.Add("ragione sociale", "Ragione sociale")
            .griglia.Columns.Add("indirizzo", "Indirizzo")
            .griglia.Columns.Add("partitaiva", "Partita iva/Codice fiscale")
            .griglia.Columns(0).Visible = False

            LeggilarghezzaColonne(griglia)

            Dim k As Integer
            Dim s As String
            Dim idsubarg As String
            Dim x As Object
            Dim nomeprodotto As String

            k = -1
            s = ""
            k = k + 1
            ' Row 0 is left blank, so records start at row 1 and k ends on the last record row.
            .griglia.Rows.Add()

            s = "select * from  " & MyTabella & "  "
            s = s & " left join produttori on produttori.idnum=registroolio.idproduttore "
            s = s & "  where true "
            ' An operation code typed in the filter box narrows the result further within these
            ' three codes.
            s = s & " and codiceoperazione in ('A1','C0','C4')"
            s = s & " and  biologico "

            s = s & " and campagna='" & Parametri.Fields("Campagna").Value & "'"
            If CdblX(dalprogressivo.Text) > 0 Then
                s = s & " and OperazioneNumero>=" & CdblX(dalprogressivo.Text)
            End If
            If filtrorecipiente.Text <> "" Then
                s = s & " and ("
                s = s & " recipientedistoccaggio ='" & Rp(filtrorecipiente.Text) & "'"
                s = s & " or RecipienteDiStoccaggioDiDestinazione ='" & Rp(filtrorecipiente.Text) & "'"
                s = s & ")"
            End If
            ' The producer box holds an idnum, compared with idproduttore as in the main grid.
            If filtroproduttore.Text <> "" Then
                s = s & " and idproduttore = " & CdblX(filtroproduttore.Text)

            End If
            If filtrolotto.Text <> "" Then
                s = s & " and lotto like '" & Rp(filtrolotto.Text) & "'"
            End If
            If filtrocausale.Text <> "" Then
                s = s & " and codiceoperazione ='" & Rp(filtrocausale.Text) & "'"
            End If

            If IsDate(dalladata.Text) Then
                s = s & " and operazionedata>=datevalue('" & DateValue(dalladata.Text) & "')"
            End If

            If IsDate(alladata.Text) Then
                s = s & " and operazionedata<=datevalue('" & DateValue(alladata.Text) & "')"
            End If
            ' Same ordering as the main grid, so rows appear in register order.
            s = s & " order by operazionedata ,operazionenumero,id "
            rs.Open(s, Conn, ADODB.CursorTypeEnum.adOpenStatic, 3)


            Dim totalepartenza As Integer
            Dim totaleacquistato As Integer
            Dim totaleconfezionato As Integer
            Dim totalesfuso As Integer
            Dim totaleAlimentazione As Integer


            totalepartenza = 0
            totaleacquistato = 0
            totaleconfezionato = 0
            totalesfuso = 0
            totaleAlimentazione = 0
            Do Until rs.EOF
                k = k + 1
                .griglia.Rows.Add()
                ' Mono trova le colonne per nome solo con le stesse maiuscole: i nomi delle
                ' colonne sono scritti come li leggono queste righe.
                .griglia.Item("id", k).Value = rs.Fields("id").Value


                .griglia.Item("OperazioneData", k).Value = NullotoVuoto(rs.Fields("OperazioneData").Value)
                .griglia.Item("n. documento", k).Value = NullotoVuoto(rs.Fields("GiustificativoNumero").Value)

                .griglia.Item("ragione sociale", k).Value = rs.Fields("FornitoreDestinatario").Value

                .griglia.Item("indirizzo", k).Value = rs.Fields("indirizzo").Value & " " & rs.Fields("città").Value


                .griglia.Item("partitaiva", k).Value = rs.Fields("partitaiva").Value & " " & rs.Fields("codicefiscale").Value
                .griglia.Item("Um", k).Value = "KG"
                ' The oil load is the default quantity and description; a positive olive load
                ' replaces both, so a row with both shows olives.
                x = rs.Fields("OlioCarico").Value
                nomeprodotto = "Olio extra-vergine di oliva biologico"

                If rs.Fields("OliveCarico").Value > 0 Then
                    x = rs.Fields("OliveCarico").Value
                    nomeprodotto = "Olive biologiche"
                End If
                .griglia.Item("descrizioneprodotto", k).Value = nomeprodotto
                .griglia.Item("biologico", k).Value = x
                .griglia.Item("n. etichetta", k).Value = rs.Fields("Lotto").Value

                rs.MoveNext()

            Loop


            rs.Close()

            ' Scrolls to the last row; with no matches k is 0, which is the blank row.
            .griglia.FirstDisplayedScrollingRowIndex = k
            .griglia.FirstDisplayedScrollingColumnIndex = 1

            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub nomefile_KeyDown(sender As Object, e As KeyEventArgs) Handles nomefile.KeyDown
        If e.KeyCode = Keys.F2 Then
            TabellaDistinct(sender, "registroolio", "", True, "")

        End If
    End Sub

    Private Sub nomefile_TextChanged(sender As Object, e As EventArgs) Handles nomefile.TextChanged

    End Sub

    ''' <summary>
    ''' Organic sales list, built like the purchase list but on codes S0, S1 and S2 and on unload
    ''' quantities.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim rs As New ADODB.Recordset
        Dim el As New FrmElenco
        With el

            el.Text = "Registro vendite"
            .griglia.ColumnCount = 0
            .griglia.Rows.Clear()
            .griglia.RowCount = 0
            .griglia.Columns.Add("id", "id")
            .griglia.Columns.Add("OperazioneData", "Data operazione")
            .griglia.Columns.Add("descrizioneprodotto", "Descrizione prodotto")
            .griglia.Columns.Add("Um", "unità di misura")
            .griglia.Columns.Add("biologico", "Biologico")
            .griglia.Columns.Add("Convenzionale", "Convenzionale")
            .griglia.Columns.Add("n. etichetta", "N. etichetta")
            .griglia.Columns.Add("n. documento", "N. documento")
            .griglia.Columns.Add("ragione sociale", "Ragione sociale")
            .griglia.Columns.Add("indirizzo", "Indirizzo")
            .griglia.Columns.Add("partitaiva", "Partita iva/Codice fiscale")
            .griglia.Columns(0).Visible = False

            LeggilarghezzaColonne(griglia)

            Dim k As Integer
            Dim s As String
            Dim idsubarg As String
            Dim x As Object
            Dim nomeprodotto As String

            k = -1
            s = ""
            k = k + 1
            .griglia.Rows.Add()

            s = "select * from  " & MyTabella & "  "
            s = s & " left join produttori on produttori.idnum=registroolio.idproduttore "
            s = s & "  where true "
            ' Same filters as the purchase list apply on top of these three codes and the
            ' biologico flag.
            s = s & " and codiceoperazione in ('S0','S1','S2')"
            s = s & " and  biologico "

            s = s & " and campagna='" & Parametri.Fields("Campagna").Value & "'"
            If CdblX(dalprogressivo.Text) > 0 Then
                s = s & " and OperazioneNumero>=" & CdblX(dalprogressivo.Text)
            End If
            If filtrorecipiente.Text <> "" Then
                s = s & " and ("
                s = s & " recipientedistoccaggio ='" & Rp(filtrorecipiente.Text) & "'"
                s = s & " or RecipienteDiStoccaggioDiDestinazione ='" & Rp(filtrorecipiente.Text) & "'"
                s = s & ")"
            End If
            If filtroproduttore.Text <> "" Then
                s = s & " and idproduttore = " & CdblX(filtroproduttore.Text)

            End If
            If filtrolotto.Text <> "" Then
                s = s & " and lotto like '" & Rp(filtrolotto.Text) & "'"
            End If
            If filtrocausale.Text <> "" Then
                s = s & " and codiceoperazione ='" & Rp(filtrocausale.Text) & "'"
            End If

            If IsDate(dalladata.Text) Then
                s = s & " and operazionedata>=datevalue('" & DateValue(dalladata.Text) & "')"
            End If

            If IsDate(alladata.Text) Then
                s = s & " and operazionedata<=datevalue('" & DateValue(alladata.Text) & "')"
            End If
            s = s & " order by operazionedata ,operazionenumero,id "
            rs.Open(s, Conn, ADODB.CursorTypeEnum.adOpenStatic, 3)


            Dim totalepartenza As Integer
            Dim totaleacquistato As Integer
            Dim totaleconfezionato As Integer
            Dim totalesfuso As Integer
            Dim totaleAlimentazione As Integer


            totalepartenza = 0
            totaleacquistato = 0
            totaleconfezionato = 0
            totalesfuso = 0
            totaleAlimentazione = 0
            Do Until rs.EOF
                k = k + 1
                .griglia.Rows.Add()
                .griglia.Item("id", k).Value = rs.Fields("id").Value


                .griglia.Item("OperazioneData", k).Value = NullotoVuoto(rs.Fields("OperazioneData").Value)
                .griglia.Item("n. documento", k).Value = NullotoVuoto(rs.Fields("GiustificativoNumero").Value)

                .griglia.Item("ragione sociale", k).Value = rs.Fields("FornitoreDestinatario").Value

                .griglia.Item("indirizzo", k).Value = rs.Fields("indirizzo").Value & " " & rs.Fields("città").Value


                .griglia.Item("partitaiva", k).Value = rs.Fields("partitaiva").Value & " " & rs.Fields("codicefiscale").Value
                .griglia.Item("Um", k).Value = "KG"
                ' The oil unload is the default; a positive olive unload takes its place and the
                ' description changes with it.
                x = rs.Fields("Olioscarico").Value
                nomeprodotto = "Olio extra-vergine di oliva biologico"

                If rs.Fields("OlivesCarico").Value > 0 Then
                    x = rs.Fields("OlivesCarico").Value
                    nomeprodotto = "Olive biologiche"
                End If
                .griglia.Item("descrizioneprodotto", k).Value = nomeprodotto
                .griglia.Item("biologico", k).Value = x
                .griglia.Item("n. etichetta", k).Value = rs.Fields("Lotto").Value

                rs.MoveNext()

            Loop


            rs.Close()

            .griglia.FirstDisplayedScrollingRowIndex = k
            .griglia.FirstDisplayedScrollingColumnIndex = 1

            .ShowDialog()
            .Dispose()
        End With
    End Sub


    ''' <summary>
    ''' Running sansa balance for the campaign in date order: each olive unload adds the
    ''' sansaprodotta of its lot from partite, and every other row adds its own sansa load minus
    ''' sansa unload.
    ''' </summary>
    Public Sub Riepologoascalare_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Dim idpartita As Integer
        Dim el As New FrmElenco
        Dim rs, rs1 As New ADODB.Recordset

        El.Flag = 21
        el.griglia.RowCount = 0
        el.griglia.ColumnCount = 0

        el.griglia.Columns.Add("id", "id")
        el.griglia.Columns.Add("Data", "Data")
        el.griglia.Columns.Add("N. partita", "N. partita")
        el.griglia.Columns.Add("N. prog", "N. Prog. reg.")
        el.griglia.Columns.Add("Operazione", "Operazione")
        el.griglia.Columns.Add("Giustificativo numero", "Giustificativo numero")
        el.griglia.Columns.Add("kg. olive", "Kg. olive")
        el.griglia.Columns.Add("Carico sansa", "Carico sansa")
        el.griglia.Columns.Add("Scarico sansa", "Scarico sansa")
        el.griglia.Columns.Add("Giacenza", "Giacenza")
        ' Mono trova le colonne per nome solo con le stesse maiuscole: i nomi passano in
        ' minuscolo, come li leggono le righe sotto.
        For Each c As DataGridViewColumn In el.griglia.Columns : c.Name = LCase(c.Name) : Next

        el.griglia.Columns.Item("id").Visible = False


        el.griglia.Columns.Item("n. partita").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        el.griglia.Columns.Item("n. prog").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        el.griglia.Columns.Item("kg. olive").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        el.griglia.Columns.Item("carico sansa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        el.griglia.Columns.Item("scarico sansa").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        el.griglia.Columns.Item("giacenza").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        Dim s
        ' Only rows with an olive unload or a sansa movement are read; the left join keeps rows
        ' without a lot, whose partite fields come back Null.
        s = "select * from registroolio left join partite on partite.idnum=registroolio.idpartita where registroolio.campagna='" & Parametri.Fields("campagna").Value & "' and (olivescarico<>0 or sansacarico<>0 or sansascarico<>0)  order by operazionedata,id"
        rs.Open(s, Conn, ADODB.CursorTypeEnum.adOpenStatic, 3)

        ' Decimal keeps the fractional sansa amounts while summing; only the value shown in the
        ' grid is truncated.
        Dim giacenza As Decimal = 0
        Dim k As Integer = -1
        Do Until rs.EOF
            k = k + 1
            el.griglia.Rows.Add()


            el.griglia.Item("id", k).Value = rs.Fields("id").Value
            el.griglia.Item("data", k).Value = Format(rs.Fields("operazionedata").Value, "d")


            el.griglia.Item("n. prog", k).Value = rs.Fields("operazionenumero").Value
            el.griglia.Item("operazione", k).Value = rs.Fields("codiceoperazione").Value
            el.griglia.Item("giustificativo numero", k).Value = rs.Fields("giustificativonumero").Value


            ' Olive-unload rows take the sansa amount from the lot record rather than from the
            ' register's own sansa fields.
            If rs.Fields("olivescarico").Value <> 0 Then
                el.griglia.Item("n. partita", k).Value = rs.Fields("progressivo").Value
                el.griglia.Item("kg. olive", k).Value = Nulloto0(rs.Fields("olivescarico").Value)
                el.griglia.Item("carico sansa", k).Value = rs.Fields("sansaprodotta").Value
                giacenza = giacenza + rs.Fields("sansaprodotta").Value
                ' Int rounds toward negative infinity: a balance of 120.7 shows as 120, and -3.5
                ' shows as -4.
                el.griglia.Item("giacenza", k).Value = Int(giacenza)


            Else
                el.griglia.Item("carico sansa", k).Value = zerotoVuoto(rs.Fields("sansacarico").Value)
                el.griglia.Item("scarico sansa", k).Value = zerotoVuoto(rs.Fields("sansascarico").Value)
                ' For example, after an unload whose sansaprodotta is 350 the balance is 350; a
                ' later row with sansascarico 200 and no load brings it to 150.
                giacenza = giacenza + (rs.Fields("sansacarico").Value - rs.Fields("sansascarico").Value)
                el.griglia.Item("giacenza", k).Value = Int(giacenza)

            End If
            rs.MoveNext()
        Loop

        ' The list opens modally and is disposed as soon as it closes.
        el.ShowDialog()
        el.Dispose()

    End Sub

End Class
