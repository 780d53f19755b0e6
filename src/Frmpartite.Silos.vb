' Event handlers of the form Frmpartite that deal with oil containers, using the shared ADODB
' connection Conn and the current campaign from Parametri. Container codes typed into cells or
' text boxes are looked up in anagraficasilos to show the oil type. riempisilos rebuilds the
' container grid, computing each container's stock from its opening stock plus the campaign
' movements in registroolio. Individuasilos_Click picks containers automatically for the deposited
' quantities. Several TextChanged handlers keep the derived quantity boxes in step, and writing to
' one box can fire another handler in a chain.
Imports ADODB
Partial Public Class Frmpartite
    Inherits System.Windows.Forms.Form

    Private Sub grigliabilancioolio_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grigliabilancioolio.CellValueChanged
        Dim rs As ADODB.Recordset = New ADODB.RecordsetClass
        Dim ris As ADODB.Recordset = New ADODB.RecordsetClass
        ' The column name is upper-cased before comparing, so the column's own casing does not
        ' matter.
        If sender.columns(e.ColumnIndex).name.ToString.ToUpper = "CODICE" Then
            sender.ROWS(e.RowIndex).CELLS("DESCRIZIONE").VALUE = DescrizioneCodiceOperazione(sender.ROWS(e.RowIndex).CELLS(e.ColumnIndex).VALUE)
        End If
        If sender.columns(e.ColumnIndex).name.ToString.ToUpper = "CONTENITORE" Then
            Dim Giacenza As Integer = 0
            ' If no anagraficasilos row has the code, the recordset is empty and BOF is true, so
            ' the type cell keeps its previous value.
            rs.Open("select * from anagraficasilos where codice='" & Rp(sender.ROWS(e.RowIndex).CELLS(e.ColumnIndex).VALUE) & "'", Conn, 3, 3)
            If Not rs.BOF Then
                Giacenza = rs.Fields("capacità").Value - Nulloto0(rs.Fields("giacenzainiziale").Value)
                sender.ROWS(e.RowIndex).CELLS("TIPO CONTENITORE").VALUE = DescrizionetipoOlio(rs.Fields("flagconvenzionale").Value, rs.Fields("Flagbiologico").Value, rs.Fields("flagestrattoafreddo").Value, rs.Fields("origineolive").Value, rs.Fields("contoterzi").Value)
            End If
            rs.Close()
        End If
    End Sub

    Private Sub grigliabilancioolio_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles grigliabilancioolio.ColumnWidthChanged
        ScriviLarghezzaColonne(sender)
    End Sub

    ''' <summary>
    ''' Despite its name, this method handles oliodepositatomolenda.TextChanged. It recalculates
    ''' first and then mirrors the molenda quantity into oliocmolenda.
    ''' </summary>
    Private Sub oliocmolenda_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oliodepositatomolenda.TextChanged
        CalcoloOlioDepositato()
        oliocmolenda.Text = oliodepositatomolenda.Text
    End Sub
    ''' <summary>
    ''' Rebuilds grigliasilos from scratch with one row per container. Quantity is stock for the
    ''' current campaign, and residuo is capacità minus that stock.
    ''' </summary>
    Private Sub riempisilos()
        Dim indice As Integer

        Dim containgressi As ADODB.Recordset = New ADODB.RecordsetClass
        Dim tot As Decimal
        Dim ris As ADODB.Recordset = New ADODB.RecordsetClass
        Dim rs As ADODB.Recordset = New ADODB.RecordsetClass
        Dim progresscolumn As ProgressColumn
        Dim TotGiacenzaSilos As Decimal
        tot = 0
        progresscolumn = New ProgressColumn

        progresscolumn.Name = "progressbar"
        progresscolumn.HeaderText = ""


        ' Rows and columns are cleared first, so row indices start at 0 again and stay aligned
        ' with indice below.
        grigliasilos.Rows.Clear()
        grigliasilos.ColumnCount = 0
        grigliasilos.Columns.Add("tipo", "Tipo")
        grigliasilos.Columns.Add("codice", "Codice")
        grigliasilos.Columns.Add("quantità", "Quantità")
        grigliasilos.Columns.Add("residuo", "Residuo")
        grigliasilos.Columns("quantità").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grigliasilos.Columns("residuo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        LeggilarghezzaColonne(grigliasilos)
        TotGiacenzaSilos = 0
        ' The sort order groups containers by conto terzi and oil flags, so containers of the same
        ' kind sit together in the grid.
        rs.Open("SELECT * FROM anagraficasilos ORDER BY contoterzi, flagestrattoafreddo,flagconvenzionale,flagbiologico, CODICE", Conn, 3, 3)
        indice = -1
        Do While Not rs.EOF
            ' The running stock starts from the container's opening stock, with a null value taken
            ' as 0.
            tot = Nulloto0(rs.Fields("giacenzainiziale").Value)
            indice += 1
            grigliasilos.Rows.Add()
            ' Biological containers get a yellow type cell. The orange for cold-extracted oil is
            ' applied later, after this yellow.
            If rs.Fields("flagbiologico").Value Then grigliasilos.Rows(indice).Cells("Tipo").Style.BackColor = Color.Yellow
            grigliasilos("tipo", indice).Value = DescrizionetipoOlio(rs.Fields("flagconvenzionale").Value, rs.Fields("Flagbiologico").Value, rs.Fields("flagestrattoafreddo").Value, rs.Fields("origineolive").Value, rs.Fields("contoterzi").Value)
            grigliasilos("codice", indice).Value = rs.Fields("codice").Value

            Dim SQL As String

            ' Three sums are taken per container. This first one covers movements where this
            ' container appears and exactly one of source and destination is filled (the xor),
            ' which excludes transfers between two containers. It adds loads and subtracts
            ' unloads.
            SQL = "select "
            SQL = SQL & "sum(oliocarico) as S_oliocarico, "
            SQL = SQL & "sum(olioscarico) as S_olioscarico "
            SQL = SQL & " from  registroolio where true "
            SQL = SQL & " and campagna='" & Parametri.Fields("Campagna").Value & "'"
            SQL = SQL & " and ("
            SQL = SQL & " recipientedistoccaggio ='" & rs.Fields("codice").Value & "'"
            SQL = SQL & " or RecipienteDiStoccaggioDiDestinazione ='" & rs.Fields("codice").Value & "'"
            SQL = SQL & ")"
            SQL = SQL & " and ("
            SQL = SQL & " recipientedistoccaggio <>''"
            SQL = SQL & " xor RecipienteDiStoccaggioDiDestinazione <>''"
            SQL = SQL & ")"
            containgressi.Open(SQL, Conn, 3, 3)
            tot = tot + (Nulloto0(containgressi.Fields("s_OlioCarico").Value) - Nulloto0(containgressi.Fields("s_OliosCarico").Value))
            containgressi.Close()

            ' The second sum covers transfers out, where this container is the source and a
            ' destination is set. Only the unloaded quantity is subtracted.
            SQL = "select "
            SQL = SQL & "sum(oliocarico) as S_oliocarico, "
            SQL = SQL & "sum(olioscarico) as S_olioscarico "
            SQL = SQL & " from  registroolio where true "
            SQL = SQL & " and campagna='" & Parametri.Fields("Campagna").Value & "'"
            SQL = SQL & " and recipientedistoccaggio ='" & rs.Fields("codice").Value & "'"
            SQL = SQL & " and RecipienteDiStoccaggioDiDestinazione <>''"

            containgressi.Open(SQL, Conn, 3, 3)
            tot = tot - Nulloto0(containgressi.Fields("s_OliosCarico").Value)

            containgressi.Close()

            ' The third sum covers transfers in, where this container is the destination and a
            ' source is set. Only the loaded quantity is added. Worked example: opening 100, own
            ' loads 500 and unloads 50, transfer out 30, transfer in 20 gives a stock of 540. With
            ' capacity 1000, the residue is 460.
            SQL = "select "
            SQL = SQL & "sum(oliocarico) as S_oliocarico, "
            SQL = SQL & "sum(olioscarico) as S_olioscarico "
            SQL = SQL & " from  registroolio where true "
            SQL = SQL & " and campagna='" & Parametri.Fields("Campagna").Value & "'"
            SQL = SQL & " and RecipienteDiStoccaggioDiDestinazione ='" & rs.Fields("codice").Value & "'"
            SQL = SQL & " and RecipienteDiStoccaggio <>''"

            containgressi.Open(SQL, Conn, 3, 3)
            tot = tot + Nulloto0(containgressi.Fields("s_OlioCarico").Value)

            containgressi.Close()


            grigliasilos("quantità", indice).Value = tot
            grigliasilos("residuo", indice).Value = rs.Fields("capacità").Value - tot
            If rs.Fields("flagestrattoafreddo").Value Then grigliasilos.Rows(indice).Cells("tipo").Style.BackColor = Color.Orange
            TotGiacenzaSilos = TotGiacenzaSilos + tot
            rs.MoveNext()
        Loop
        rs.Close()

    End Sub

    ''' <summary>
    ''' F2 opens the container picker, passing this text box as the target.
    ''' </summary>
    Private Sub CONTENITOREMOLENDA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CONTENITOREMOLENDA.KeyDown
        If e.KeyCode = Keys.F2 Then
            tabellasilos(sender)
        End If
    End Sub

    ''' <summary>
    ''' Registroolio runs before the lookup. The type description for the molenda container is then
    ''' shown in tiposilosmolenda, or left unchanged when the code is not found.
    ''' </summary>
    Private Sub CONTENITOREMOLENDA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CONTENITOREMOLENDA.TextChanged
        Registroolio()
        Dim rs As ADODB.Recordset = New ADODB.RecordsetClass
        Dim ris As ADODB.Recordset = New ADODB.RecordsetClass
        Dim Giacenza As Integer = 0
        rs.Open("select * from anagraficasilos where codice='" & Rp(sender.Text) & "'", Conn, 3, 3)
        If Not rs.BOF Then
            tiposilosmolenda.Text = DescrizionetipoOlio(rs.Fields("flagconvenzionale").Value, rs.Fields("Flagbiologico").Value, rs.Fields("flagestrattoafreddo").Value, rs.Fields("origineolive").Value, rs.Fields("contoterzi").Value)
        End If
        rs.Close()

    End Sub

    Private Sub grigliasilos_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub grigliasilos_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs)
        ScriviLarghezzaColonne(sender)
    End Sub

    Private Sub Label54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' The grid and the second toolbar are hidden only while StampaSchermo runs, then shown again.
    ''' The white background colours are left in place afterwards.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        grigliasilos.Visible = False
        ToolStrip2.Visible = False

        btn_stampaBolla.Focus()
        Me.BackColor = Color.White
        TabPage1.BackColor = Color.White
        StampaSchermo()
        ToolStrip2.Visible = True
        grigliasilos.Visible = True

    End Sub

    Private Sub griglia_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellContentClick

    End Sub

    Private Sub griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles griglia.ColumnWidthChanged
        ScriviLarghezzaColonne(sender)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ddtacqua()


    End Sub

    Private Sub prezzoolive_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles prezzoolive.LostFocus
        ' The warning is shown when a purchase price is entered while TipoEntrataOlive is on its
        ' first entry. The message text names that first entry as 'LAVORAZIONE'.
        If CdblX(prezzoolive.Text) <> 0 And TipoEntrataOlive.SelectedIndex = 0 Then MsgBox("Attenzione, tipo molitura in 'LAVORAZIONE', con indicazione prezzo acquisto olive", MsgBoxStyle.Critical)
    End Sub

    Private Sub prezzoolive_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prezzoolive.TextChanged
        CalcoloImporti()
    End Sub


    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim login As frmlogin1
        Dim PROGRESSIVI As frmprogressivi1

        login = New frmlogin1
        login.ShowDialog()
        login.Dispose()
        ' The progressivi form opens only if loginresponse is True once the login dialog has
        ' closed.
        If loginresponse = False Then Exit Sub


        PROGRESSIVI = New frmprogressivi1
        PROGRESSIVI.ShowDialog()
        PROGRESSIVI.Dispose()


    End Sub

    Private Sub contenitore_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles contenitore.TextChanged

    End Sub

    Private Sub descrizione2riga_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles descrizione2riga.TextChanged
    End Sub

    Private Sub contenitore1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles contenitore1.KeyDown
        If e.KeyCode = Keys.F2 Then
            tabellasilos(sender)
        End If
    End Sub

    Private Sub contenitore1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles contenitore1.TextChanged


    End Sub


    Private Sub oliodepositatocopia_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oliodepositato.TextChanged
        ' Calls the contenitore handler directly so that its logic runs whenever the deposited
        ' quantity changes, and then refreshes the total of both deposited quantities.
        contenitore_TextChanged(contenitore, e)
        Oliodepositatototale.Text = CdblX(oliodepositato.Text) + CdblX(oliodepositato1.Text)
    End Sub

    Private Sub oliodepositato1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oliodepositato1.TextChanged
        ' The first deposit takes whatever is left after olioriti, the molenda share and the
        ' second deposit. Example: Oliokg 1000, olioriti 200, molenda 100 and oliodepositato1 150
        ' give 550, for a total of 700. Writing oliodepositato also fires its own handler, which
        ' recomputes the same total.
        oliodepositato.Text = CdblX(Oliokg.Text) - CdblX(olioriti.Text) - CdblX(oliodepositatomolenda.Text) - CdblX(oliodepositato1.Text)
        Oliodepositatototale.Text = CdblX(oliodepositato.Text) + CdblX(oliodepositato1.Text)
    End Sub


    Private Sub calcoloolioritirato_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calcoloolioritirato.TextChanged

    End Sub


    Private Sub Olioacquistatoctrasferimento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Olioacquistatoctrasferimento.TextChanged


    End Sub

    ''' <summary>
    ''' Walks the containers that match the conventional and biological flags and the olive origin,
    ''' in code order. It fills up to three targets in turn: contenitore, then contenitore1, then
    ''' CONTENITOREMOLENDA. A target whose condition is never met keeps its previous text.
    ''' </summary>
    Private Sub Individuasilos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim SQL As String
        Dim rs As ADODB.Recordset = New ADODB.RecordsetClass
        Dim riempito1, riempito2, riempito3 As Boolean
        riempito1 = False
        riempito2 = False
        riempito3 = False
        SQL = ""
        SQL = "select * from anagraficasilos where true "
        SQL = SQL & " and flagconvenzionale=" & FlagConvenzionale.Checked
        SQL = SQL & " and flagbiologico=" & flagbiologico.Checked
        ' Val and the invariant culture keep the number in the SQL free of locale decimal
        ' separators.
        SQL = SQL & " and origineolive=" & Val(Origineolive.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
        SQL = SQL & " order by codice"
        rs.Open(SQL, Conn, 3, 3)
        While Not rs.EOF

            If Not riempito1 Then
                ' A causale starting with T4 may use only conto terzi containers, and any other
                ' causale only non-conto terzi ones.
                If Strings.Left(causale.Text, 2) = "T4" And Not rs.Fields("contoterzi").Value Then
                    GoTo prox
                End If
                If Not Strings.Left(causale.Text, 2) = "T4" And rs.Fields("contoterzi").Value Then
                    GoTo prox
                End If
                If GiacenzaResiduoSilos("R", rs.Fields("codice").Value, CdblX(idnum.Text)) = 0 Then
                    GoTo prox
                End If

                If GiacenzaResiduoSilos("R", rs.Fields("codice").Value, CdblX(idnum.Text)) >= CdblX(oliodepositato.Text) Then
                    contenitore.Text = rs.Fields("codice").Value
                    riempito1 = True

                Else
                    contenitore.Text = rs.Fields("codice").Value
                    ' When the residue is too small, the first container is still used and the
                    ' overflow goes to oliodepositato1. That write fires
                    ' oliodepositato1_TextChanged, which recomputes oliodepositato. Example:
                    ' residue 300 with 500 to deposit sets oliodepositato1 to 200. If
                    ' oliodepositato had held Oliokg minus olioriti minus molenda with
                    ' oliodepositato1 at 0, it drops to 300.
                    oliodepositato1.Text = Math.Abs(GiacenzaResiduoSilos("R", rs.Fields("codice").Value, CdblX(idnum.Text)) - CdblX(oliodepositato.Text))
                    riempito1 = True
                End If
            End If

            ' This phase runs in the same iteration in which the first target was set, so the same
            ' container can also take the second deposit. Its residue is reduced by the first
            ' deposit when the codes match.
            If riempito1 And Not riempito2 Then
                If Strings.Left(causale1.Text, 2) = "T4" And Not rs.Fields("contoterzi").Value Then
                    GoTo prox
                End If
                If Not Strings.Left(causale1.Text, 2) = "T4" And rs.Fields("contoterzi").Value Then
                    GoTo prox
                End If
                If GiacenzaResiduoSilos("R", rs.Fields("codice").Value, CdblX(idnum.Text)) - IIf(contenitore.Text = rs.Fields("codice").Value, CdblX(oliodepositato.Text), 0) >= CdblX(oliodepositato1.Text) Then
                    contenitore1.Text = rs.Fields("codice").Value
                    riempito2 = True
                End If
            End If
            If riempito1 And riempito2 And Not riempito3 Then
                If rs.Fields("contoterzi").Value Then GoTo prox
                ' The molenda container is never conto terzi. It needs room for the molenda
                ' quantity after subtracting whatever the two earlier phases assigned to the same
                ' container.
                If GiacenzaResiduoSilos("R", rs.Fields("codice").Value, CdblX(idnum.Text)) - IIf(contenitore.Text = rs.Fields("codice").Value, CdblX(oliodepositato.Text), 0) - IIf(contenitore1.Text = rs.Fields("codice").Value, CdblX(oliodepositato1.Text), 0) >= CdblX(oliodepositatomolenda.Text) Then
                    CONTENITOREMOLENDA.Text = rs.Fields("codice").Value
                    riempito3 = True
                End If
            End If
            ' The scan stops once all three targets are set, and the shared exit still closes the
            ' recordset.
            If riempito1 And riempito2 And riempito3 Then
                GoTo fine
            End If
prox:
            rs.MoveNext()
        End While
fine:
        rs.Close()
    End Sub

    Private Sub tiposilosmolenda_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tiposilosmolenda.TextChanged

    End Sub


    Private Sub oliocmolenda_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oliocmolenda.TextChanged


    End Sub

    Private Sub grigliasilos_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grigliasilos.CellContentClick

    End Sub

    Private Sub Percoliocmolendacalcolo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Percoliocmolendacalcolo.TextChanged
        ' When olivekg is 0 the division is skipped and the percentage keeps its old text.
        ' Otherwise, for example, 150 out of 1000 kg of olives gives 15, passed through Arrot with
        ' step 0.01.
        If CdblX(olivekg.Text) <> 0 Then
            Percoliocmolenda.Text = Arrot(CdblX(Percoliocmolendacalcolo.Text) * 100 / CdblX(olivekg.Text), 0.01D, 0)
        End If
    End Sub

End Class
