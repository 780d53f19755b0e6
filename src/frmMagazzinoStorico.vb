''' <summary>
''' Storico movimenti di magazzino (storico), per articolo e per date; la stampa passa per
''' FrmElenco.
''' </summary>
Public Class frmMagazzinoStorico

    Private Sub frmMagazzinoStorico_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmMagazzinoStorico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim t() As String = {"Data", "Ora", "Codice", "Descrizione", "Movimento", "Quantità", "UM", "Prezzo", "Documento", "Cliente", "Lotto"}
        ' The default range runs from 1 January of this year to today; 01/01 reads the same
        ' whether the culture puts day or month first.
        dalladata.Text = "01/01/" & Today.Year
        alladata.Text = Today.ToShortDateString
        griglia.ColumnCount = t.Length
        For i As Integer = 0 To t.Length - 1
            griglia.Columns(i).HeaderText = t(i)
        Next
        ' The grid is filled with the default range on load, before LeggilarghezzaColonne runs on
        ' the columns set just above.
        ok_Click(ok, e)
        LeggilarghezzaColonne(griglia)
    End Sub

    Private Sub codicearticolo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codicearticolo.KeyDown
        If e.KeyCode = Keys.F2 Then frmMagazzinoAnagrafica.ElencoArticoli(codicearticolo)
    End Sub

    Private Sub codicearticolo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codicearticolo.TextChanged
        Dim rs As New ADODB.Recordset
        rs.Open(Comando("select * from magazzinoanagrafica where codice=?", codicearticolo.Text), , 3, 3)
        ' An unknown code leaves articolo_d empty; the grid is not refiltered until ok is clicked.
        articolo_d.Text = If(rs.BOF, "", NullotoVuoto(rs.Fields("descrizione").Value))
        rs.Close()
    End Sub

    ''' <summary>Un codice articolo vuoto o una data non valida non filtrano.</summary>
    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        Dim rs As New ADODB.Recordset
        Dim Documento As String
        ' where 1=1 lets each optional filter start with and; left joins keep movements whose
        ' article, causal or customer row is missing, with those columns null.
        Dim cmd = Comando("select storico.*, magazzinoanagrafica.codice, causalimovimento.descrizione as movimento, produttori.cognome, produttori.nome from ((storico left join magazzinoanagrafica on magazzinoanagrafica.id=storico.idarticolo) left join causalimovimento on causalimovimento.id=storico.idmovimento) left join produttori on produttori.idnum=storico.idcliente where 1=1 ")
        If codicearticolo.Text <> "" Then Filtra(cmd, " and magazzinoanagrafica.codice=?", codicearticolo.Text)
        ' A date field that IsDate rejects adds no bound, so that side of the range stays open.
        If IsDate(dalladata.Text) Then Filtra(cmd, " and storico.data>=?", CDate(dalladata.Text))
        ' The <= bound includes the whole end day only when storico.data holds no time part.
        If IsDate(alladata.Text) Then Filtra(cmd, " and storico.data<=?", CDate(alladata.Text))
        ' Movements of the same day come out in id order.
        cmd.CommandText &= " order by storico.data, storico.id"
        rs.Open(cmd, , 3, 3)
        griglia.Rows.Clear()
        Do While Not rs.EOF
            ' For example, type DDT and number 12 give DDT 12; with both missing the text is
            ' empty, and a valid datadoc appends del and the date.
            Documento = Trim(NullotoVuoto(rs.Fields("tipodocumento").Value) & " " & NullotoVuoto(rs.Fields("numerodoc").Value))
            If IsDate(rs.Fields("datadoc").Value) Then Documento &= " del " & Format(rs.Fields("datadoc").Value, "dd/MM/yyyy")
            ' Surname and name are trimmed together, so a movement with no customer shows an empty
            ' Cliente cell.
            griglia.Rows.Add(Format(rs.Fields("data").Value, "dd/MM/yyyy"), rs.Fields("ora").Value, rs.Fields("codice").Value, rs.Fields("descrizione").Value, rs.Fields("movimento").Value, rs.Fields("quantita").Value, rs.Fields("um").Value, Format(rs.Fields("prezzo").Value, SFormato), Documento, Trim(NullotoVuoto(rs.Fields("cognome").Value) & " " & NullotoVuoto(rs.Fields("nome").Value)), rs.Fields("lotto").Value)
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    Private Sub btn_stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_stampa.Click
        Dim f As New FrmElenco
        ' The title repeats the fields as typed, including an empty code or a date that ok_Click
        ' ignored.
        f.Text = "Storico movimenti " & codicearticolo.Text & " dal " & dalladata.Text & " al " & alladata.Text
        DuplicaGriglia(griglia, f.griglia)
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub btn_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub

    Private Sub griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles griglia.ColumnWidthChanged
        ScriviLarghezzaColonne(griglia)
    End Sub
End Class
