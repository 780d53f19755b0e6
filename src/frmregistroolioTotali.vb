''' <summary>
''' Giacenza di ogni silos nella campagna: giacenza iniziale più carichi meno scarichi, come la
''' calcola GiacenzaResiduoSilos, con i silos raggruppati per tipo di olio come in tabellasilos
''' (subtotale per tipo, poi conto terzi, conto proprio e giacenza totale).
''' </summary>
Public Class frmregistroolioTotali

    Private Sub frmregistroolioTotali_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RiempiGriglia()
    End Sub

    ''' <summary>
    ''' Rebuilds the columns and rows on every call. It reads the silos in query order and closes a
    ''' group only when the type differs from the previous row, so each type must come out
    ''' contiguous.
    ''' </summary>
    Sub RiempiGriglia()
        Dim rs As New ADODB.Recordset
        Dim tipo As String, tipoprec As String = Nothing
        Dim giacenza, capacita, subtotale, terzi, proprio As Decimal
        griglia.Rows.Clear()
        griglia.Columns.Clear()
        For Each c In {"Codice", "Categoria", "Origine", "Tipo", "Capacità", "Giacenza", "Residuo"}
            griglia.Columns.Add(c, c)
        Next
        For Each c In {"Capacità", "Giacenza", "Residuo"}
            griglia.Columns(c).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        ' The sort starts with the same five fields that DescrizionetipoOlio receives, so silos of
        ' one oil type sit together, ordered by code inside the group.
        rs.Open("select * from anagraficasilos order by flagconvenzionale,flagbiologico,flagestrattoafreddo,origineolive,contoterzi,codice", Conn, 3, 3)
        Do Until rs.EOF
            tipo = DescrizionetipoOlio(rs.Fields("flagconvenzionale").Value, rs.Fields("flagbiologico").Value, rs.Fields("flagestrattoafreddo").Value, rs.Fields("origineolive").Value, rs.Fields("contoterzi").Value)
            ' Cambiando tipo si chiude il gruppo precedente con il suo subtotale.
            If tipoprec IsNot Nothing AndAlso tipo <> tipoprec Then
                ' The subtotal goes in the sixth column (Giacenza) so it lines up under the stock
                ' values. The empty row that follows separates the groups.
                griglia.Rows.Add(Nothing, Nothing, Nothing, "Totale " & tipoprec, Nothing, subtotale)
                griglia.Rows.Add()
                subtotale = 0
            End If
            tipoprec = tipo
            ' Residuo is capacity minus stock. For example, capacity 1000 and stock 350 give 650.
            giacenza = CDec(GiacenzaResiduoSilos("G", rs.Fields("codice").Value))
            capacita = Nulloto0(rs.Fields("capacità").Value)
            griglia.Rows.Add(rs.Fields("codice").Value, rs.Fields("codicecategoriaolio").Value, DescrizioneOrgineOlive(NullotoVuoto(rs.Fields("origineolive").Value)), tipo, capacita, giacenza, capacita - giacenza)
            subtotale += giacenza
            ' Each silo goes into exactly one of the two totals, so terzi plus proprio equals the
            ' sum of all group subtotals.
            If rs.Fields("contoterzi").Value Then terzi += giacenza Else proprio += giacenza
            rs.MoveNext()
        Loop
        rs.Close()
        ' With no silos, the grid keeps only its headers and gets no totals.
        If tipoprec Is Nothing Then Exit Sub
        ' The loop closes a group only when the type changes, so the last group is closed here.
        griglia.Rows.Add(Nothing, Nothing, Nothing, "Totale " & tipoprec, Nothing, subtotale)
        griglia.Rows.Add()
        griglia.Rows.Add(Nothing, Nothing, Nothing, "Conto terzi", Nothing, terzi)
        griglia.Rows.Add(Nothing, Nothing, Nothing, "Conto proprio", Nothing, proprio)
        griglia.Rows.Add(Nothing, Nothing, Nothing, "Giacenza totale", Nothing, terzi + proprio)
    End Sub

    Private Sub btn_stampa_Click(sender As Object, e As EventArgs) Handles btn_stampa.Click
        Dim el As New FrmElenco
        el.Text = Me.Text
        ' The print window gets a copy of the columns, styles and values rather than this grid
        ' itself.
        DuplicaGriglia(griglia, el.griglia)
        el.ShowDialog()
        el.Dispose()
    End Sub

    Private Sub btn_chiudi_Click(sender As Object, e As EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub

    Private Sub frmregistroolioTotali_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
