''' <summary>
''' Appuntamento del planning (chiamatehome), aperto dal doppio clic su DayView1: frmmenu scrive
''' data e orari del punto cliccato, poi id (0 = nuovo, altrimenti l'appuntamento selezionato, che
''' si carica sopra). I campi hanno il nome delle colonne della tabella.
''' </summary>
Public Class frmchiamate2
    Dim MyTabella As String = "chiamatehome"

    Private Sub frmchiamate2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If colore.Text = "" Then colore.Text = Color.LightBlue.ToArgb
    End Sub

    Private Sub frmchiamate2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles id.TextChanged
        ' An id of zero means a new appointment, so nothing is loaded. Otherwise the row's columns
        ' overwrite the fields with the same names, and if no row matches, the fields keep their
        ' values.
        If Val(id.Text) = 0 Then Exit Sub
        Dim rs As New ADODB.Recordset
        rs.Open("select * from " & MyTabella & " where id=" & CdblX(id.Text), Conn, 3, 3)
        If Not rs.BOF Then LeggiCampiToForm(rs, Me)
        rs.Close()
    End Sub

    Private Sub idcliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles idcliente.KeyDown
        If e.KeyCode = Keys.F2 Then TabellaAnagrafica(idcliente)
    End Sub

    Private Sub idcliente_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idcliente.TextChanged
        Dim rs As New ADODB.Recordset
        rs.Open("select * from produttori where idnum=" & CdblX(idcliente.Text), Conn, 3, 3)
        ' Trim drops the joining space when cognome or nome is empty, and an unknown producer
        ' clears the description.
        cliente_d.Text = If(rs.BOF, "", Trim(rs.Fields("cognome").Value & " " & rs.Fields("nome").Value))
        rs.Close()
    End Sub

    Private Sub colore_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles colore.TextChanged
        ' Il campo mostra il colore (opaco: la TextBox non ne accetta di trasparenti), non il numero.
        colore.BackColor = Color.FromArgb(255, Color.FromArgb(CdblX(colore.Text)))
        colore.ForeColor = colore.BackColor
    End Sub

    Private Sub btn_colore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_colore.Click
        ColorDialog1.Color = colore.BackColor
        ' The colour is stored as its signed ARGB integer in the text, which colore_TextChanged
        ' turns back into the field's colour.
        If ColorDialog1.ShowDialog() = DialogResult.OK Then colore.Text = ColorDialog1.Color.ToArgb
    End Sub

    ''' <summary>
    ''' A dot is accepted as the time separator, so "9.30" becomes "9:30" and can be parsed by
    ''' IsDate and CDate.
    ''' </summary>
    Private Function Ora(ByVal testo As String) As String
        Return Trim(testo).Replace(".", ":")
    End Function

    Private Sub btn_salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_salva.Click
        If Not IsDate(pdata(dataappuntamento.Text)) Then
            MsgBox("Data non valida", vbExclamation)
            dataappuntamento.Focus()
            Exit Sub
        End If
        ' The end must come strictly after the start, and both are read as times of the same day.
        ' So 9:30 to 9:30 is rejected, and so is an appointment that crosses midnight.
        If Not IsDate(Ora(orainizio.Text)) OrElse Not IsDate(Ora(orafine.Text)) OrElse CDate(Ora(orafine.Text)) <= CDate(Ora(orainizio.Text)) Then
            MsgBox("Orari non validi: l'ora di fine deve seguire quella di inizio", vbExclamation)
            orainizio.Focus()
            Exit Sub
        End If
        ' Times are rewritten before the form is copied to the record, so "9.30" is saved as
        ' "09:30".
        orainizio.Text = Format(CDate(Ora(orainizio.Text)), "HH:mm")
        orafine.Text = Format(CDate(Ora(orafine.Text)), "HH:mm")
        Dim rs As New ADODB.Recordset
        rs.Open("select * from " & MyTabella & " where id=" & CdblX(id.Text), Conn, 3, 3)
        ' An id of zero or a missing row inserts a new record. The creation date and time are set
        ' only here, so editing keeps the originals.
        If rs.BOF Then
            rs.AddNew()
            rs.Fields("datachiamata").Value = Today
            rs.Fields("orachiamata").Value = Format(Now, "HH:mm")
        End If
        ScriviCampiDaForm(rs, Me, False)
        rs.Update()
        rs.Close()
        Me.Close()
    End Sub

    Private Sub btn_elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_elimina.Click
        If Val(id.Text) = 0 Then Exit Sub
        ' DefaultButton2 makes No the default, so pressing Enter keeps the appointment.
        If MsgBox("Eliminare l'appuntamento?", MsgBoxStyle.YesNo + vbQuestion + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            Conn.Execute("delete * from " & MyTabella & " where id=" & CdblX(id.Text))
            Me.Close()
        End If
    End Sub

    Private Sub btn_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub
End Class
