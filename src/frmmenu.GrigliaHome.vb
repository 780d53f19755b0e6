' Builds the home screen of the menu form. Riempigriglia rebuilds griglia with the current
' campaign's lots (partite) joined to their producers. It then fills griglia2 with olive and oil
' totals taken from partite and from registroolio side by side, and writes three summary labels
' from further aggregate queries. Every query goes through the shared Conn connection, and most
' filter on Parametri("Campagna"), so both must be ready before the method is called. OnPaint
' paints the form background with a horizontal gradient running from white on the left to blue on
' the right.
Partial Public Class frmmenu
    Inherits System.Windows.Forms.Form

    Private Sub Riempigriglia()
        With griglia
            ' Rows and columns are dropped first so each call rebuilds the grid from nothing. The
            ' column names added below are the keys later used by Item(name, row), so renaming one
            ' here means renaming every lookup.
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("id", "id")
            .Columns.Add("databoll", "Data")
            .Columns.Add("progressivo", "Num.")
            .Columns.Add("olivekg", "Kg.olive")

            .Columns.Add("oliokg", "Kg.olio")

            .Columns.Add("cognomenome", "Cognome e nome")
            .Columns.Add("NumFattu", "N.Fattura")
            .Columns.Add("autofattura", "N.a.sansa")
            .Columns.Add("numautofattolio", "N.a.olio")
            .Columns.Add("ddtnumolio", "N.entr.olive")
            .Columns.Add("Olioacquistatoctrasferimento", "Olio trasf.")
            .Columns.Add("note", "Note")

            .Columns.Add("ricavo prod.", "Ricavo prod.")
            .Columns.Add("costo prod.", "Costo prod.")
            LeggilarghezzaColonne(griglia)
            ' Every column is locked first, and then only the note column is reopened for editing.
            For Each colonna As DataGridViewColumn In .Columns
                colonna.ReadOnly = True
            Next
            .Columns("note").ReadOnly = False

            .Columns("progressivo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("olivekg").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("oliokg").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Olioacquistatoctrasferimento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("ricavo prod.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("costo prod.").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' The hidden id column keeps each row's partite key (partite_idnum) without showing
            ' it.
            .Columns("id").Visible = False
            LeggilarghezzaColonne(griglia)

            Dim Rs As New ADODB.Recordset

            Dim SQL As String = "select  "
            ' Without chk_tutti only 100 rows come back, and because of the descending order on
            ' progressivo these are the 100 highest numbers.
            If chk_tutti.Checked = False Then SQL += " top 100 "
            ' partite.idnum and partite.Note are given their own aliases so they stay reachable by
            ' a distinct name even though produttori.* is also selected. "where true" lets every
            ' later condition start with "and".
            SQL += " partite.idnum as idnumpartite,partite.Note as partite_Note,partite.idnum as partite_idnum,partite.*,produttori.* from partite inner join produttori on produttori.idnum=partite.idproduttore where true "

            SQL += " and campagna='" & Parametri("Campagna").Value & "' "
            ' Matches names starting with the typed text, so "Ross" keeps "Rossi Mario" but not
            ' "De Rossi Anna".
            If Trim(FiltroProduttore.Text) <> "" Then SQL += " and produttori.cognome & ' ' & produttori.nome like '" & Rp(Trim(FiltroProduttore.Text)) & "%'"
            SQL += " order by progressivo desc "
            Rs.Open(SQL, Conn, 3, 3)
            ' Riga starts at -1 and is bumped before each Rows.Add, so it always equals the index
            ' of the row just added, provided the grid was empty after Rows.Clear.
            Dim Riga As Integer = -1
            ' These running totals are shown only in the summary row added when a producer filter
            ' is set.
            Dim lKgOlive As Single = 0, lKgOlio As Single = 0, lRicav As Decimal = 0, lCosto As Decimal = 0
            Do While Not Rs.EOF
                Riga = Riga + 1
                .Rows.Add()

                .Item("id", Riga).Value = Rs.Fields("partite_idnum").Value
                .Item("databoll", Riga).Value = NullotoVuoto(Rs.Fields("databoll").Value)
                .Item("progressivo", Riga).Value = Rs.Fields("progressivo").Value
                .Item("olivekg", Riga).Value = Rs.Fields("olivekg").Value
                lKgOlive += Rs.Fields("olivekg").Value
                .Item("oliokg", Riga).Value = Rs.Fields("OlioKg").Value
                lKgOlio += Rs.Fields("OlioKg").Value
                .Item("cognomenome", Riga).Value = Rs.Fields("Cognome").Value & " " & Rs.Fields("Nome").Value
                .Item("NumFattu", Riga).Value = Rs.Fields("NumFattu").Value
                ' The number appears only when it is non-zero, followed by NumFatturaSansa in
                ' brackets when that is not empty. For example, 12 with "A5" gives "12 (A5)", and
                ' 0 with an empty value gives "".
                .Item("autofattura", Riga).Value = IIf(Rs.Fields("autofattura").Value <> 0, Rs.Fields("autofattura").Value, "") & IIf(NullotoVuoto(Rs.Fields("NumFatturaSansa").Value) <> "", " (" & NullotoVuoto(Rs.Fields("NumFatturaSansa").Value) & ")", "")
                .Item("numautofattolio", Riga).Value = IIf(Rs.Fields("numautofattolio").Value <> 0, Rs.Fields("numautofattolio").Value, "") & IIf(NullotoVuoto(Rs.Fields("NumFattOlio").Value) <> "", " (" & NullotoVuoto(Rs.Fields("NumFattOlio").Value) & ")", "")
                ' The three parts are always joined with spaces, so missing parts leave blanks.
                ' For example, 7, "F3" and "" give "7 (F3) ".
                .Item("ddtnumolio", Riga).Value = IIf(Rs.Fields("ddtnumolio").Value <> 0, Rs.Fields("ddtnumolio").Value, "") & " " & IIf(Rs.Fields("fatturanumolive").Value <> "", "(" & Rs.Fields("fatturanumolive").Value & ")", "") & " " & IIf(Rs.Fields("Autofatturanumolive").Value <> "", Rs.Fields("Autofatturanumolive").Value, "")
                .Item("Olioacquistatoctrasferimento", Riga).Value = Rs.Fields("Olioacquistatoctrasferimento").Value
                .Item("note", Riga).Value = Rs.Fields("partite_Note").Value
                ' For ACQUISTO lots the revenue is the olive purchase total and the cost cell
                ' stays empty. Otherwise revenue is oil plus sansa molenda (for example 100 + 20
                ' shows 120), and cost is importo.
                If Rs.Fields("tipoentrataolive").Value.ToString.ToUpper = "ACQUISTO" Then
                    .Item("ricavo prod.", Riga).Value = Format(Rs.Fields("totaleacquistoolive").Value, SFormato)
                    lRicav += Rs.Fields("totaleacquistoolive").Value
                Else
                    .Item("ricavo prod.", Riga).Value = Format(Rs.Fields("totaleimportoolio").Value + Rs.Fields("totalesansamolenda").Value, SFormato)
                    lRicav += Rs.Fields("totaleimportoolio").Value + Rs.Fields("totalesansamolenda").Value

                    .Item("costo prod.", Riga).Value = Format(Rs.Fields("importo").Value, SFormato)
                    lCosto += Rs.Fields("importo").Value
                End If
                ' Lots whose datalavo is not a valid date are painted red with white text; the
                ' query for "Scarico olive" below counts only the opposite case.
                If IsDate(Rs.Fields("datalavo").Value) = False Then
                    .Rows(Riga).DefaultCellStyle.BackColor = Color.Red
                    .Rows(Riga).DefaultCellStyle.ForeColor = Color.White
                End If

                Rs.MoveNext()
            Loop
            Rs.Close()


            ' The totals row is added only with a producer filter, and it sums just the rows
            ' loaded above, so it is limited to 100 lots unless chk_tutti is checked.
            If Trim(FiltroProduttore.Text) <> "" Then
                Riga += 1
                .Rows.Add()
                .Item("olivekg", Riga).Value = lKgOlive
                .Item("oliokg", Riga).Value = lKgOlio
                .Item("ricavo prod.", Riga).Value = Format(lRicav, SFormato)
                .Item("costo prod.", Riga).Value = Format(lCosto, SFormato)

            End If
        End With
        With griglia2
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("descrizione", "")
            .Columns.Add("dapartite", "da partite")
            .Columns.Add("daregolio", "da reg.olio")

            .Columns("dapartite").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("daregolio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Rows 0 to 4 are fixed slots: olive in, olive out, oil in, oil out and oil stock,
            ' filled in both value columns.
            .Rows.Add(6)
            .Item("descrizione", 0).Value = "Carico olive"
            .Item("descrizione", 1).Value = "Scarico olive"
            .Item("descrizione", 2).Value = "Carico olio"
            .Item("descrizione", 3).Value = "Scarico olio"
            .Item("descrizione", 4).Value = "Giacenza olio"
            LeggilarghezzaColonne(griglia2)
            Dim Rs2 As New ADODB.Recordset
            Dim SQL As String = "select sum(olivekg) as t_c_olive,sum(oliokg) as t_c_olio,sum(olioriti) as t_s_olio from partite where true "
            SQL += " and campagna='" & Parametri("Campagna").Value & "' "
            Rs2.Open(SQL, Conn, 3, 3)
            .Item("dapartite", 0).Value = Nulloto0(Rs2.Fields("t_c_olive").Value)
            .Item("dapartite", 2).Value = Nulloto0(Rs2.Fields("t_c_olio").Value)
            .Item("dapartite", 3).Value = Nulloto0(Rs2.Fields("t_s_olio").Value)
            ' Oil stock from partite is oil produced minus olioriti, for example 500 - 120 = 380.
            .Item("dapartite", 4).Value = Nulloto0(Rs2.Fields("t_c_olio").Value) - Nulloto0(Rs2.Fields("t_s_olio").Value)
            Rs2.Close()
            SQL = "select sum(olivekg) as t_c_olive,sum(oliokg) as t_c_olio from partite where true "
            SQL += " and isdate(datalavo) "
            SQL += " and campagna='" & Parametri("Campagna").Value & "' "
            Rs2.Open(SQL, Conn, 3, 3)
            ' Olive out counts only lots with a valid datalavo. NullotoVuoto leaves the cell empty
            ' when there are none, whereas the other cells show 0.
            .Item("dapartite", 1).Value = NullotoVuoto(Rs2.Fields("t_c_olive").Value)
            Rs2.Close()


            SQL = "select sum(giacenzainiziale) as t_c_olive from anagraficasilos where true "
            Rs2.Open(SQL, Conn, 3, 3)
            ' The initial silo stock is summed over every row of anagraficasilos, with no campaign
            ' filter.
            Dim gioliainiziale As Decimal = Nulloto0(Rs2.Fields("t_c_olive").Value)
            Rs2.Close()

            SQL = "select sum(olivecarico) as t_c_olive,sum(olivescarico) as t_s_olive ,sum(oliocarico) as t_c_olio,sum(olioscarico) as t_s_olio from registroolio where true "
            SQL += " and campagna='" & Parametri("Campagna").Value & "' "
            ' When conteggiogiornaliero is true the register totals cover only today. If reading
            ' that parameter throws, the error is swallowed and the totals span the whole
            ' campaign.
            Try
                If Parametri("conteggiogiornaliero").Value Then SQL += " and operazionedata=date()"
            Catch ex As Exception

            End Try
            Rs2.Open(SQL, Conn, 3, 3)

            .Item("daregolio", 0).Value = Nulloto0(Rs2.Fields("t_c_olive").Value)
            .Item("daregolio", 1).Value = Nulloto0(Rs2.Fields("t_s_olive").Value)

            .Item("daregolio", 2).Value = Int(Nulloto0(Rs2.Fields("t_c_olio").Value))
            .Item("daregolio", 3).Value = Int(Nulloto0(Rs2.Fields("t_s_olio").Value))
            ' Register stock is initial stock plus oil in minus oil out, truncated by Int. For
            ' example, 1000 + 250.7 - 100 = 1150.7 is shown as 1150.
            .Item("daregolio", 4).Value = Int(gioliainiziale + Nulloto0(Rs2.Fields("t_c_olio").Value) - Nulloto0(Rs2.Fields("t_s_olio").Value))
            Rs2.Close()
            ' The three summary labels are shown or hidden together with griglia.
            Me.partitedainviare.Visible = griglia.Visible
            Me.progressividocumenti.Visible = griglia.Visible
            Me.giacenza.Visible = griglia.Visible
        End With
        Dim rsf As New ADODB.Recordset, rsacqua As New ADODB.Recordset, rsolio As New ADODB.Recordset
        rsf.Open("select count(*) as t from registroolio where not inviata ", Conn, 3, 3)
        ' The label is rewritten only when there are unsent register rows; otherwise it keeps
        ' whatever text it already had.
        If Nulloto0(rsf.Fields("T").Value) <> 0 Then
            partitedainviare.Text = "Registrazioni da inviare" & vbCrLf & "a SIAN: " & rsf.Fields("T").Value
        End If
        rsf.Close()
        rsf.Open("select * from progressivi where campagna='" & Rp(Parametri("Campagna").Value) & "'", Conn, 3, 3)
        ' BOF is false only when a progressivi row exists for the campaign; without one the label
        ' keeps its previous text.
        If rsf.BOF = False Then
            progressividocumenti.Text = "Prog.   P=" & rsf.Fields("Partita").Value & " - F=" & rsf.Fields("fattura").Value & vbCrLf & "AF=" & rsf.Fields("autofattura").Value & " - DDT=" & rsf.Fields("ddtnumolio").Value
        End If
        rsf.Close()
        rsf.Open("select sum(acquaprodotta) as ap,sum(sansaprodotta) as sp from partite where   campagna='" & Rp(Parametri("Campagna").Value) & "'", Conn, 3, 3)
        rsacqua.Open("select sum(quantità) as t from acqua where campagna='" & Rp(Parametri("Campagna").Value) & "'", Conn, 3, 3)
        rsolio.Open("select sum(olivescarico) as t from registroolio where campagna='" & Rp(Parametri("Campagna").Value) & "' ", Conn, 3, 3)
        Dim olivicaricati As Long = CLng(Nulloto0(rsolio.Fields("t").Value))
        rsolio.Close()
        ' The net sansa figure sums sansascarico minus sansacarico per row, so more sansa loaded
        ' than discharged gives a negative value.
        rsolio.Open("select sum(sansascarico-sansacarico) as t from registroolio where campagna='" & Rp(Parametri("Campagna").Value) & "'", Conn, 3, 3)

        Dim sansascaricata As Long = CLng(Nulloto0(rsolio.Fields("t").Value))
        rsolio.Close()

        ' Because & binds more loosely than -, the subtraction runs first. Water stock is water
        ' produced in partite minus the quantities recorded in acqua; rsf and rsacqua stay open
        ' until here because their fields are read now.
        giacenza.Text = "Giacenza ACQUA: " & Nulloto0(rsf.Fields("ap").Value) - Nulloto0(rsacqua.Fields("T").Value) & vbCrLf
        ' Sansa stock is giacenzasansa read from progressiv, plus the sansaprodotta total passed
        ' through Arrot, minus the net sansa discharged from the register.
        giacenza.Text &= "SANSA: " & progressiv.Fields("giacenzasansa").Value + Arrot(Nulloto0(rsf.Fields("sp").Value), 0.01D, 0) - sansascaricata
        rsf.Close()
        rsacqua.Close()
    End Sub
    ''' <summary>
    ''' The brush spans from x=0 to the form's current Width, so the gradient stretches across the
    ''' whole client area. The brush is disposed right after the fill.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Dim g As Graphics = e.Graphics
        Dim linearBrush As New _
        System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), _
                                                    New Point(Width, 0), _
                                                    Color.White, _
                                                     Color.Blue)

        g.FillRectangle(linearBrush, ClientRectangle)
        linearBrush.Dispose()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs)
        ' Every listed node name maps to an empty case, so clicking any node currently runs no
        ' statements.
        Select Case e.Node.Name
            Case "TreeListaSaldiCliente"

            Case "treeListaClienti"

            Case "Treefatturadabolle"

            Case "Ristampafattura"

            Case "elencofatture"

            Case "progressivi"

            Case "bolleelenco"

            Case "parametri"

            Case "condominiemissionefattura"

            Case "condominiemissionelettura"

            Case "elencoletture"

        End Select
    End Sub

    Private Sub ToolInvioEmailSingola_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

End Class
