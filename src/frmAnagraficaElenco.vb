''' <summary>
''' Lists growers from the produttori table, filtered on screen, with each grower's olive and oil
''' totals for the current campaign taken from partite, and shows them in a modal FrmElenco grid.
''' btn_ok_Click runs one summary query per grower inside its main loop. It reuses a single
''' recordset, opening and closing it on every pass, and ends with a blank row and a totals row.
''' Pressing F2 in the città box fills the shared FrmListaGen list with the distinct cities already
''' stored in produttori.
''' </summary>
Public Class frmAnagraficaElenco

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click

        Dim ris As New ADODB.Recordset
        Dim rspartite As New ADODB.Recordset
        Dim stringasql As String
        Dim I As Integer
        Dim ElencoForm As FrmElenco
        Dim tot_oliveentr As Decimal
        Dim tot_olioprod As Decimal

        ElencoForm = New FrmElenco
        ElencoForm.Text = "- Elenco produttori"
        ElencoForm.Flag = 30

        Cursor = Cursors.WaitCursor

        With ElencoForm.griglia
            .Rows.Clear()
            .ColumnCount = 12
            .Columns(0).HeaderText = "Cod."
            .Columns(1).HeaderText = "Cognome"
            .Columns(2).HeaderText = "Nome"
            .Columns(3).HeaderText = "Indirizzo"
            .Columns(4).HeaderText = "Cap"
            .Columns(5).HeaderText = "Città"
            .Columns(6).HeaderText = "Prov"
            .Columns(7).HeaderText = "Codice fiscale"
            .Columns(8).HeaderText = "Socio"
            .Columns(9).HeaderText = "Olive entr"
            .Columns(10).HeaderText = "Olio prod."
            .Columns(11).HeaderText = "Codice SIAN"

            ' "where true" lets each optional filter be appended with a leading " and " without
            ' checking whether it is the first condition.
            stringasql = "select * from produttori where true "

            If città.Text <> "" Then
                stringasql = stringasql & " and città ='" & Rp(città.Text) & "'"
            End If
            ' The two member boxes work by exclusion: with only soci ticked the query keeps
            ' socio<>0, with only nonsoci ticked it keeps socio=0, with both ticked nothing is
            ' added, and with both clear no grower can match.
            If Not soci.Checked Then
                stringasql = stringasql & " and socio=0"
            End If
            If Not nonsoci.Checked Then
                stringasql = stringasql & " and socio<>0"
            End If

            stringasql = stringasql & " order by cognome,nome"
            ' Cursor type 3 and lock type 3 are ADO's static cursor and optimistic locking.
            ris.Open(stringasql, Conn, 3, 3, )
            I = -1
            tot_oliveentr = 0
            tot_olioprod = 0
            Do While Not ris.EOF
                ' Runs one aggregate query per grower, skipping partite whose tipopartita is 1 and
                ' keeping only the campaign held in the Parametri recordset.
                stringasql = "Select  sum(olivekg) as oliveentr,sum(OlioKg) as olioprod from partite where true "
                stringasql &= " and idproduttore=" & ris.Fields("idnum").Value & " and campagna='" & Parametri.Fields("Campagna").Value & "' AND tipopartita<>1"


                ' The duefasi and trefasi boxes filter the same way as the member boxes: if both
                ' are clear, no partita matches and both sums come back null.
                If Not chk_duefasi.Checked Then
                    stringasql = stringasql & " and not duefasi"
                End If
                If Not chk_trefasi.Checked Then
                    stringasql = stringasql & " and duefasi"
                End If
                rspartite.Open(stringasql, Conn, 3, 3, )
                ' When conmolitura is ticked, a grower whose olive sum is zero or null gets no
                ' row.
                If conmolitura.Checked Then
                    If Nulloto0(rspartite.Fields("oliveentr").Value) = 0 Then
                        ' Jumping here skips the row and the totals, but still closes rspartite,
                        ' which must be closed before it is opened again for the next grower.
                        GoTo prossimo
                    End If
                End If
                I = I + 1
                .Rows.Add()
                .Item(0, I).Value = ris.Fields("idnum").Value
                .Item(1, I).Value = ris.Fields("Cognome").Value
                .Item(2, I).Value = ris.Fields("Nome").Value
                .Item(3, I).Value = ris.Fields("indirizzo").Value
                .Item(4, I).Value = ris.Fields("Cap").Value
                .Item(5, I).Value = ris.Fields("città").Value
                .Item(6, I).Value = ris.Fields("Provincia").Value
                .Item(7, I).Value = NullotoVuoto(ris.Fields("codicefiscale").Value) & " " & ris.Fields("partitaiva").Value
                .Item(9, I).Value = Nulloto0(rspartite.Fields("oliveentr").Value)
                .Item(10, I).Value = Nulloto0(rspartite.Fields("olioprod").Value)
                .Item(11, I).Value = ris.Fields("codicesoggettosian").Value

                ' Only growers that received a row are added to the totals, so the totals match
                ' the visible list.
                tot_oliveentr = tot_oliveentr + Nulloto0(rspartite.Fields("oliveentr").Value)
                tot_olioprod = tot_olioprod + Nulloto0(rspartite.Fields("olioprod").Value)

prossimo:
                rspartite.Close()
                ris.MoveNext()
            Loop
            ' Adds an empty row between the growers and the totals.
            I = I + 1
            .Rows.Add()
            'totali
            I = I + 1
            .Rows.Add()
            .Item(1, I).Value = "Totali"
            .Item(8, I).Value = I - 1
            .Item(9, I).Value = tot_oliveentr
            .Item(10, I).Value = tot_olioprod
            ' ShowDialog blocks until the list is closed, so Dispose and the cursor reset run only
            ' afterwards.
            ElencoForm.ShowDialog()
            ElencoForm.Dispose()
        End With
        Cursor = Cursors.Default

    End Sub

    Private Sub btn_annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_annulla.Click
        Me.Close()
    End Sub

    Private Sub città_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles città.KeyDown
        Dim stringasql As String
        Dim I As Short
        Dim rstsol As ADODB.Recordset
        Dim campo As String
        Dim tabella As String

        If e.KeyCode = Keys.F2 Then
            ' ActControl is set to the focused città box before the shared list form is filled.
            ActControl = Me.ActiveControl

            rstsol = New ADODB.Recordset
            campo = "città"
            tabella = "produttori"
            rstsol.Open("select distinct(" & campo & ") from " & tabella & " order by " & campo, Conn, 3, 3, )

            My.Forms.FrmListaGen.Text = "Elenco voci"
            My.Forms.FrmListaGen.Lista.ColumnCount = 1
            ' The grid is preallocated with 1000 rows and cut to the real count once the loop
            ' ends; when no city is found the list is not shown.
            My.Forms.FrmListaGen.Lista.RowCount = 1000
            My.Forms.FrmListaGen.Lista.Columns(0).HeaderText = campo
            My.Forms.FrmListaGen.Lista.Columns(0).Width = My.Forms.FrmListaGen.Width
            My.Forms.FrmListaGen.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            I = -1
            Do While Not rstsol.EOF
                I = I + 1
                My.Forms.FrmListaGen.Lista.Item(0, I).Value = rstsol.Fields(campo).Value
                rstsol.MoveNext()
            Loop
            If I > -1 Then
                My.Forms.FrmListaGen.Lista.RowCount = I + 1
                My.Forms.FrmListaGen.Show()
            End If
        End If


    End Sub

    Private Sub città_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles città.TextChanged

    End Sub
End Class
