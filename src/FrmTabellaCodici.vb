Imports ADODB

''' <summary>
''' Una tabella di codici (codiceiva, causalimovimento, pagamento): elenco filtrato sull'inizio della
''' descrizione; il codice scritto ne carica i campi (uno nuovo li svuota) e Salva lo aggiunge o lo
''' cambia; elimina, stampa (FrmElenco), Esc e Chiudi. Ogni form chiama Imposta nel suo Load con la
''' tabella e i suoi campi, il primo la chiave; i controlli hanno i nomi dei campi e Griglia, Filtro,
''' btn_salva, frm_elimina, Button1 (stampa), btn_chiudi.
''' </summary>
Public Class FrmTabellaCodici
    Inherits Form
    Private Tabella As String
    Private Campi(), Titoli() As String
    Private WithEvents Codice, Filtro As Control
    Private WithEvents Elenco As DataGridView
    Private WithEvents Salva, Elimina, Stampa, Chiudi As Button

    Private Function Campo(ByVal nome As String) As Control
        Return Controls.Find(nome, True)(0)
    End Function

    Protected Sub Imposta(ByVal tabella As String, ByVal campi() As String, ByVal titoli() As String)
        Me.Tabella = tabella : Me.Campi = campi : Me.Titoli = titoli
        Codice = Campo(campi(0)) : Filtro = Campo("Filtro") : Elenco = CType(Campo("Griglia"), DataGridView)
        Salva = Campo("btn_salva") : Elimina = Campo("frm_elimina") : Stampa = Campo("Button1") : Chiudi = Campo("btn_chiudi")
        RiempiGriglia()
        LeggilarghezzaColonne(Elenco)
    End Sub

    ''' <summary>Un form aggiunge qui i suoi controlli prima del salvataggio.</summary>
    Protected Overridable Function Valida() As Boolean
        Return True
    End Function

    Private Sub FrmTabellaCodici_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Sub RiempiGriglia()
        Dim rs As New Recordset
        Elenco.Rows.Clear()
        Elenco.ColumnCount = Titoli.Length
        For i As Integer = 0 To Titoli.Length - 1
            Elenco.Columns(i).HeaderText = Titoli(i)
        Next
        ' Il filtro cerca le descrizioni che iniziano col testo scritto; un sì/no si legge "SI" o niente.
        rs.Open(Comando("select * from " & Tabella & " where descrizione like ? order by " & Campi(0), Filtro.Text & "%"), , 3, 3)
        Do While Not rs.EOF
            Elenco.Rows.Add(Campi.Select(Function(n) rs.Fields(n).Value).Select(Function(v) If(TypeOf v Is Boolean, IIf(v, "SI", ""), v)).ToArray())
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    Private Sub Codice_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Codice.TextChanged
        Dim rs As New Recordset
        rs.Open("select * from " & Tabella & " where " & Campi(0) & "=" & CdblX(Codice.Text), Conn, 3, 3)
        If rs.BOF Then
            For Each c In Campi.Skip(1).Select(Function(n) Campo(n))
                If TypeOf c Is CheckBox Then CType(c, CheckBox).Checked = False Else c.Text = ""
            Next
        Else
            LeggiCampiToForm(rs, Me)
        End If
        rs.Close()
    End Sub

    Private Sub Salva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Salva.Click
        Dim rs As New Recordset
        If CdblX(Codice.Text) = 0 Then
            MsgBox("Codice non corretto", MsgBoxStyle.Exclamation)
            Codice.Focus()
            Exit Sub
        End If
        If Not Valida() Then Exit Sub
        rs.Open("select * from " & Tabella & " where " & Campi(0) & "=" & CdblX(Codice.Text), Conn, 3, 3)
        If rs.BOF Then rs.AddNew()
        ScriviCampiDaForm(rs, Me, True)
        rs.Update()
        rs.Close()
        ' Svuotare il codice svuota anche gli altri campi (Codice_TextChanged).
        Codice.Text = ""
        RiempiGriglia()
        Codice.Focus()
    End Sub

    Private Sub Elimina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Elimina.Click
        If Elenco.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Attenzione, eliminare la riga corrente?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Conn.Execute("delete * from " & Tabella & " where " & Campi(0) & "=" & CdblX(Elenco.CurrentRow.Cells(0).Value))
        Codice.Text = ""
        RiempiGriglia()
    End Sub

    Private Sub Elenco_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Elenco.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Codice.Text = Elenco(0, e.RowIndex).Value
        Campo("Descrizione").Focus()
    End Sub

    Private Sub Elenco_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs) Handles Elenco.ColumnWidthChanged
        ScriviLarghezzaColonne(Elenco)
    End Sub

    Private Sub Filtro_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Filtro.TextChanged
        RiempiGriglia()
    End Sub

    Private Sub Stampa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Stampa.Click
        Dim v As New FrmElenco
        DuplicaGriglia(Elenco, v.griglia)
        v.ShowDialog()
        v.Dispose()
    End Sub

    Private Sub Chiudi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub
End Class
