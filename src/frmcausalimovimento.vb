Imports ADODB

''' <summary>
''' Causali dei movimenti di magazzino (causalimovimento): il segno dice se la causale carica o
''' scarica. Il codice (id) è la chiave: scritto un codice esistente se ne caricano i campi, uno
''' nuovo li svuota e Salva lo aggiunge.
''' </summary>
Public Class frmcausalimovimento
    Dim MyTabella As String = "causalimovimento"

    Private Sub frmcausalimovimento_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmcausalimovimento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RiempiGriglia()
        LeggilarghezzaColonne(Griglia)
    End Sub

    Sub RiempiGriglia()
        Dim rs As New Recordset, cmd As New Command
        Griglia.Rows.Clear()
        Griglia.ColumnCount = 4
        Griglia.Columns(0).HeaderText = "Codice"
        Griglia.Columns(1).HeaderText = "Descrizione"
        Griglia.Columns(2).HeaderText = "Tipo"
        Griglia.Columns(3).HeaderText = "Segno"
        ' Il filtro cerca le descrizioni che iniziano col testo scritto.
        cmd.ActiveConnection = Conn
        cmd.CommandText = "select * from " & MyTabella & " where descrizione like ? order by id"
        cmd.Parameters.Append(cmd.CreateParameter("testo", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Filtro.Text & "%"))
        rs.Open(cmd, , 3, 3)
        Do While Not rs.EOF
            Griglia.Rows.Add(rs.Fields("id").Value, rs.Fields("descrizione").Value, rs.Fields("tipo").Value, rs.Fields("segno").Value)
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    Private Sub Id_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Id.TextChanged
        Dim rs As New Recordset
        rs.Open("select * from " & MyTabella & " where id=" & CdblX(Id.Text), Conn, 3, 3)
        If rs.BOF Then
            Descrizione.Text = "" : Tipo.Text = "" : Segno.Text = ""
        Else
            LeggiCampiToForm(rs, Me)
        End If
        rs.Close()
    End Sub

    Private Sub btn_salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_salva.Click
        Dim rs As New Recordset
        If CdblX(Id.Text) = 0 Then
            MsgBox("Codice non corretto", MsgBoxStyle.Exclamation)
            Id.Focus()
            Exit Sub
        End If
        rs.Open("select * from " & MyTabella & " where id=" & CdblX(Id.Text), Conn, 3, 3)
        If rs.BOF Then rs.AddNew()
        ScriviCampiDaForm(rs, Me, True)
        rs.Update()
        rs.Close()
        ' Svuotare il codice svuota anche gli altri campi (Id_TextChanged).
        Id.Text = ""
        RiempiGriglia()
        Id.Focus()
    End Sub

    Private Sub frm_elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frm_elimina.Click
        If Griglia.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Attenzione, eliminare la riga corrente?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        Conn.Execute("delete * from " & MyTabella & " where id=" & CdblX(Griglia.CurrentRow.Cells(0).Value))
        Id.Text = ""
        RiempiGriglia()
    End Sub

    Private Sub Griglia_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Id.Text = Griglia(0, e.RowIndex).Value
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
