Imports ADODB

''' <summary>
''' Modalità di pagamento (pagamento): le rate che CalcoloScadenze calcola sui documenti. Il codice
''' è la chiave: scritto un codice esistente se ne caricano i campi, uno nuovo li svuota e Salva
''' lo aggiunge.
''' </summary>
Public Class frmpagamento
    Dim MyTabella As String = "pagamento"

    Private Sub frmpagamento_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmpagamento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RiempiGriglia()
        LeggilarghezzaColonne(Griglia)
    End Sub

    Sub RiempiGriglia()
        Dim rs As New Recordset, cmd As New Command
        Dim t() As String = {"Codice", "Descrizione", "Rate", "Giorni 1a rata", "Giorni 2a rata", "Frequenza", "Fine mese", "Contanti"}
        Griglia.Rows.Clear()
        Griglia.ColumnCount = t.Length
        For i As Integer = 0 To t.Length - 1
            Griglia.Columns(i).HeaderText = t(i)
        Next
        ' Il filtro cerca le descrizioni che iniziano col testo scritto.
        cmd.ActiveConnection = Conn
        cmd.CommandText = "select * from " & MyTabella & " where descrizione like ? order by codice"
        cmd.Parameters.Append(cmd.CreateParameter("testo", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Filtro.Text & "%"))
        rs.Open(cmd, , 3, 3)
        Do While Not rs.EOF
            Griglia.Rows.Add(rs.Fields("codice").Value, rs.Fields("descrizione").Value, rs.Fields("nrate").Value, rs.Fields("scadenzagg").Value, rs.Fields("decorrenza").Value, rs.Fields("frequenzagg").Value, rs.Fields("tiposcadenza1").Value, IIf(CdblX(rs.Fields("contanti").Value) <> 0, "SI", ""))
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    Private Sub Codice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Codice.TextChanged
        Dim rs As New Recordset
        rs.Open("select * from " & MyTabella & " where codice=" & CdblX(Codice.Text), Conn, 3, 3)
        If rs.BOF Then
            Descrizione.Text = "" : Nrate.Text = "" : Scadenzagg.Text = "" : Decorrenza.Text = ""
            Frequenzagg.Text = "" : Tiposcadenza1.Text = "" : Contanti.Checked = False
        Else
            LeggiCampiToForm(rs, Me)
        End If
        rs.Close()
    End Sub

    Private Sub btn_salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_salva.Click
        Dim rs As New Recordset
        If CdblX(Codice.Text) = 0 Then
            MsgBox("Codice non corretto", MsgBoxStyle.Exclamation)
            Codice.Focus()
            Exit Sub
        End If
        ' Un pagamento senza rate non farebbe emettere il documento (frmfattura).
        If CdblX(Nrate.Text) < 1 Then
            MsgBox("Numero rate previste inferiore a 1", MsgBoxStyle.Exclamation)
            Nrate.Focus()
            Exit Sub
        End If
        rs.Open("select * from " & MyTabella & " where codice=" & CdblX(Codice.Text), Conn, 3, 3)
        If rs.BOF Then rs.AddNew()
        ScriviCampiDaForm(rs, Me, True)
        rs.Update()
        rs.Close()
        ' Svuotare il codice svuota anche gli altri campi (Codice_TextChanged).
        Codice.Text = ""
        RiempiGriglia()
        Codice.Focus()
    End Sub

    Private Sub frm_elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frm_elimina.Click
        If Griglia.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Attenzione, eliminare la riga corrente?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Conn.Execute("delete * from " & MyTabella & " where codice=" & CdblX(Griglia.CurrentRow.Cells(0).Value))
        Codice.Text = ""
        RiempiGriglia()
    End Sub

    Private Sub Griglia_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Codice.Text = Griglia(0, e.RowIndex).Value
        Descrizione.Focus()
    End Sub

    Private Sub Griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles Griglia.ColumnWidthChanged
        ScriviLarghezzaColonne(Griglia)
    End Sub

    Private Sub Filtro_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Filtro.TextChanged
        RiempiGriglia()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim v As New FrmElenco
        DuplicaGriglia(Griglia, v.griglia)
        v.ShowDialog()
        v.Dispose()
    End Sub

    Private Sub btn_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub
End Class
