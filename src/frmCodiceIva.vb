Imports ADODB

''' <summary>
''' Codici iva (codiceiva) letti dai documenti: elenco, nuovo, modifica ed eliminazione. Il codice
''' è la chiave: scritto un codice esistente se ne caricano i campi, uno nuovo li svuota e Salva
''' lo aggiunge.
''' </summary>
Public Class frmCodiceIva
    Dim MyTabella As String = "codiceiva"

    Private Sub frmCodiceIva_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmCodiceIva_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RiempiGriglia()
        LeggilarghezzaColonne(Griglia)
    End Sub

    Sub RiempiGriglia()
        Dim rs As New Recordset, cmd As New Command
        Griglia.Rows.Clear()
        Griglia.ColumnCount = 4
        Griglia.Columns(0).HeaderText = "Codice"
        Griglia.Columns(1).HeaderText = "Aliquota"
        Griglia.Columns(2).HeaderText = "Descrizione"
        Griglia.Columns(3).HeaderText = "Tipo"
        ' Il filtro cerca le descrizioni che iniziano col testo scritto.
        cmd.ActiveConnection = Conn
        cmd.CommandText = "select * from " & MyTabella & " where descrizione like ? order by codice"
        cmd.Parameters.Append(cmd.CreateParameter("testo", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Filtro.Text & "%"))
        rs.Open(cmd, , 3, 3)
        Do While Not rs.EOF
            Griglia.Rows.Add(rs.Fields("codice").Value, rs.Fields("aliquota").Value, rs.Fields("descrizione").Value, rs.Fields("tipo").Value)
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    Private Sub Codice_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Codice.TextChanged
        Dim rs As New Recordset
        rs.Open("select * from " & MyTabella & " where codice=" & CdblX(Codice.Text), Conn, 3, 3)
        If rs.BOF Then
            Aliquota.Text = "" : Descrizione.Text = "" : Tipo.Text = ""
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
