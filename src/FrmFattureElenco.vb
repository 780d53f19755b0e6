''' <summary>
''' Registro dei documenti emessi tra due date: le fatture di molitura, olio e sansa (fatture) e i
''' documenti di vendita (fatture1) tranne i DDT, per data; la stampa passa per FrmElenco.
''' </summary>
Public Class FrmFattureElenco
    ''' <summary>
    ''' Labels indexed by fatture.tipo, with index 0 left blank. Reads clamp tipo above 5 to 5, so
    ''' such rows show "Fattura olio".
    ''' </summary>
    Dim TipiFatture() As String = {"", "Fattura molitura", "Fattura olio", "Autofattura olio", "Fattura sansa", "Fattura olio"}

    Private Sub FrmFattureElenco_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Sets up seven columns, right-aligning the last three (the amounts). The default range runs
    ''' from 1 January of the current year to today. The query runs once before saved column widths
    ''' are restored.
    ''' </summary>
    Private Sub FrmFattureElenco_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim t() As String = {"Data", "Numero", "Documento", "Cliente", "Imponibile", "Imposta", "Totale"}
        dalladata.Text = "01/01/" & Today.Year
        alladata.Text = Today.ToShortDateString
        griglia.ColumnCount = t.Length
        For i As Integer = 0 To t.Length - 1
            griglia.Columns(i).HeaderText = t(i)
            If i >= 4 Then griglia.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        ok_Click(ok, e)
        LeggilarghezzaColonne(griglia)
    End Sub

    ''' <summary>Le date dei filtri come parametri di cmd; una data non valida non filtra.</summary>
    Private Function ComandoDate(ByVal sql As String, ByVal campo As String) As ADODB.Command
        ' Each valid date appends a bound condition through Filtra, and both bounds are inclusive.
        ' Both queries already carry a WHERE clause ("1=1" or the DDT test), so the " and ..."
        ' fragments attach to an existing condition.
        Dim cmd = Comando(sql)
        If IsDate(dalladata.Text) Then Filtra(cmd, " and " & campo & ">=?", CDate(dalladata.Text))
        If IsDate(alladata.Text) Then Filtra(cmd, " and " & campo & "<=?", CDate(alladata.Text))
        Return cmd
    End Function

    ''' <summary>
    ''' Rows from both tables go into one list as {date, number, document, customer, taxable, tax}.
    ''' The merged list is then sorted by date so the two sources interleave. The total column is
    ''' computed only when the grid is filled.
    ''' </summary>
    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        Dim rs As New ADODB.Recordset
        Dim Righe As New List(Of Object())
        Dim Imponibile, Imposta, TotImp, TotIva As Decimal
        rs.Open(ComandoDate("select fatture.*, produttori.cognome, produttori.nome from fatture left join produttori on produttori.idnum=fatture.idcliente where 1=1", "fatture.data"), , 3, 3)
        Do While Not rs.EOF
            ' Null tipo, imponibile and imposta become 0. The customer is cognome and nome joined
            ' by a space and is trimmed when shown.
            Righe.Add({rs.Fields("data").Value, rs.Fields("numero").Value, TipiFatture(Math.Min(Nulloto0(rs.Fields("tipo").Value), 5)), rs.Fields("cognome").Value & " " & rs.Fields("nome").Value, Nulloto0(rs.Fields("imponibile").Value), Nulloto0(rs.Fields("imposta").Value)})
            rs.MoveNext()
        Loop
        rs.Close()
        rs.Open(ComandoDate("select fatture1.*, produttori.cognome, produttori.nome from fatture1 left join produttori on produttori.idnum=fatture1.idanagrafica where tipodocumento<>'DDT'", "fatture1.datadoc"), , 3, 3)
        Do While Not rs.EOF
            Imponibile = 0
            Imposta = 0
            ' Each fatture1 row carries four taxable/VAT pairs, which are summed: imponibile1 100
            ' and imponibile2 50 give a taxable amount of 150.
            For i As Integer = 1 To 4
                Imponibile = Imponibile + Nulloto0(rs.Fields("imponibile" & i).Value)
                Imposta = Imposta + Nulloto0(rs.Fields("iva" & i).Value)
            Next
            ' The number gets "/lettera" only when lettera is not empty, so 12 with "A" gives
            ' "12/A".
            Righe.Add({rs.Fields("datadoc").Value, rs.Fields("numdoc").Value & IIf(NullotoVuoto(rs.Fields("lettera").Value) <> "", "/" & rs.Fields("lettera").Value, ""), rs.Fields("dizione").Value, rs.Fields("cognome").Value & " " & rs.Fields("nome").Value, Imponibile, Imposta})
            rs.MoveNext()
        Loop
        rs.Close()
        griglia.Rows.Clear()
        ' LINQ OrderBy is stable, so rows with the same date keep fatture before fatture1. The
        ' totals add up every listed row.
        For Each r As Object() In Righe.OrderBy(Function(x) x(0))
            griglia.Rows.Add(Format(r(0), "dd/MM/yyyy"), r(1), r(2), Trim(NullotoVuoto(r(3))), Format(r(4), SFormato), Format(r(5), SFormato), Format(r(4) + r(5), SFormato))
            TotImp = TotImp + r(4)
            TotIva = TotIva + r(5)
        Next
        ' Una riga vuota e poi i totali.
        griglia.Rows.Add()
        griglia.Rows.Add("", "", "Totale", "", Format(TotImp, SFormato), Format(TotIva, SFormato), Format(TotImp + TotIva, SFormato))
    End Sub

    ''' <summary>
    ''' The copy includes the blank row and the totals row. The title repeats the dates exactly as
    ''' typed.
    ''' </summary>
    Private Sub btn_stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_stampa.Click
        Dim f As New FrmElenco
        f.Text = "Registro documenti emessi dal " & dalladata.Text & " al " & alladata.Text
        DuplicaGriglia(griglia, f.griglia)
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub btn_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every width change is saved, and Load restores the widths through LeggilarghezzaColonne.
    ''' </summary>
    Private Sub griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles griglia.ColumnWidthChanged
        ScriviLarghezzaColonne(griglia)
    End Sub
End Class
