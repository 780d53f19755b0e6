''' <summary>
''' Anagrafica articoli (magazzinoanagrafica): elenco, nuovo, modifica ed eliminazione. I campi
''' hanno il nome delle colonne della tabella.
''' </summary>
Public Class frmMagazzinoAnagrafica
    ''' <summary>
    ''' Table name used by every query in this form except the F2 list, which names
    ''' magazzinoanagrafica directly; it is joined into the SQL unquoted.
    ''' </summary>
    Dim MyTabella As String = "magazzinoanagrafica"

    Private Sub frmMagazzinoAnagrafica_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmMagazzinoAnagrafica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RiempiGriglia()
        ' Runs after RiempiGriglia so the grid already has its seven columns when
        ' LeggilarghezzaColonne is called.
        LeggilarghezzaColonne(Griglia)
    End Sub

    Sub puliscicampi(ByVal Container As Control)
        ' Only direct children are visited, so text boxes inside a panel or group box keep their
        ' text.
        For Each Ctl As Control In Container.Controls
            If TypeOf Ctl Is TextBox Or TypeOf Ctl Is ComboBox Then Ctl.Text = ""
        Next
    End Sub

    Sub RiempiGriglia()
        Dim rs As New ADODB.Recordset
        Griglia.Rows.Clear()
        ' ColumnCount, the header array and the seven values in Rows.Add below must stay the same
        ' length and order.
        Griglia.ColumnCount = 7
        Dim t() As String = {"", "Codice", "Descrizione", "UM", "Prezzo", "Iva", "Giacenza"}
        For i As Integer = 0 To t.Length - 1
            Griglia.Columns(i).HeaderText = t(i)
        Next
        ' La colonna 0 tiene l'id per il doppio clic e l'eliminazione.
        Griglia.Columns(0).Visible = False
        rs.Open("select * from " & MyTabella & " order by codice", Conn, 3, 3)
        Do While Not rs.EOF
            Griglia.Rows.Add(rs.Fields("id").Value, rs.Fields("codice").Value, rs.Fields("descrizione").Value, rs.Fields("um").Value, Format(rs.Fields("prezzo").Value, SFormato), rs.Fields("codiceiva").Value, rs.Fields("quantità").Value)
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    Private Sub Id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Id.TextChanged
        ' Val gives 0 for empty or non-numeric text, so clearing Id skips the lookup and the
        ' fields keep their values.
        If Val(Id.Text) = 0 Then Exit Sub
        Dim rs As New ADODB.Recordset
        rs.Open("select * from " & MyTabella & " where id=" & CdblX(Id.Text), Conn, 3, 3)
        If Not rs.BOF Then LeggiCampiToForm(rs, Me)
        rs.Close()
        codice.Focus()
    End Sub

    Private Sub Griglia_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellDoubleClick
        ' Header double-clicks give RowIndex -1 and are ignored; setting Id.Text to the hidden
        ' column-0 id fires Id_TextChanged, which loads that row.
        If e.RowIndex >= 0 Then Id.Text = Griglia.Item(0, e.RowIndex).Value
    End Sub

    Private Sub Griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles Griglia.ColumnWidthChanged
        ScriviLarghezzaColonne(Griglia)
    End Sub

    Private Sub btn_nuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_nuovo.Click
        puliscicampi(Me)
        codice.Focus()
    End Sub

    ''' <summary>
    ''' Senza una riga con questo id (articolo nuovo, Id vuoto) la riga si aggiunge; altrimenti si
    ''' modifica quella caricata.
    ''' </summary>
    Private Sub btn_salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_salva.Click
        Dim rs As New ADODB.Recordset
        ' Only the description is required here before the write.
        If Trim(descrizione.Text) = "" Then
            MsgBox("Descrizione obbligatoria", vbExclamation)
            descrizione.Focus()
            Exit Sub
        End If
        rs.Open("select * from " & MyTabella & " where id=" & CdblX(Id.Text), Conn, 3, 3)
        If rs.BOF Then rs.AddNew()
        ScriviCampiDaForm(rs, Me, False)
        rs.Update()
        rs.Close()
        puliscicampi(Me)
        ' Refilling after Update puts a new or changed article in its place in codice order.
        RiempiGriglia()
        codice.Focus()
    End Sub

    Private Sub frm_elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frm_elimina.Click
        If Griglia.CurrentRow Is Nothing Then Exit Sub
        ' Cells(2) is the description; DefaultButton2 makes No the default, so pressing Enter does
        ' not delete.
        If MsgBox("Attenzione, eliminare l'articolo " & Griglia.CurrentRow.Cells(2).Value & "?", MsgBoxStyle.YesNo + vbQuestion + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            ' The id comes from hidden column 0 of the current grid row, not from the Id box, so
            ' the selection decides what is deleted.
            Conn.Execute("delete * from " & MyTabella & " where id=" & CdblX(Griglia.CurrentRow.Cells(0).Value))
            puliscicampi(Me)
            RiempiGriglia()
        End If
    End Sub

    Private Sub btn_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub

    Private Sub codiceiva_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles codiceiva.TextChanged
        Dim rs As New ADODB.Recordset
        rs.Open("select * from codiceiva where codice=" & CdblX(codiceiva.Text), Conn, 3, 3)
        ' An unknown code clears iva_d rather than leaving the previous description.
        iva_d.Text = If(rs.BOF, "", NullotoVuoto(rs.Fields("descrizione").Value))
        rs.Close()
    End Sub

    ''' <summary>
    ''' F2: elenco degli articoli il cui codice o descrizione inizia col testo del campo; il codice
    ''' scelto torna nel campo (lo usano lo scarico e lo storico movimenti).
    ''' </summary>
    Public Shared Sub ElencoArticoli(ByVal campo As Control)
        Dim rs As New ADODB.Recordset
        Dim f As New FrmListaGen
        ActControl = campo
        ' Both codice and descrizione are matched on the same prefix: typing OL lists articles
        ' whose code or description starts with OL, and an empty field gives the pattern % alone.
        rs.Open(Comando("select * from magazzinoanagrafica where codice like ? or descrizione like ? order by codice", campo.Text & "%", campo.Text & "%"), , 3, 3)
        f.Text = "Elenco articoli"
        f.Lista.Rows.Clear()
        f.Lista.ColumnCount = 4
        f.Lista.Columns(0).HeaderText = "Codice"
        f.Lista.Columns(1).HeaderText = "Descrizione"
        f.Lista.Columns(2).HeaderText = "Prezzo"
        f.Lista.Columns(3).HeaderText = "Giacenza"
        ' Only the description column gets a fixed width; the others keep the default.
        f.Lista.Columns(1).Width = 250
        Do While Not rs.EOF
            f.Lista.Rows.Add(rs.Fields("codice").Value, rs.Fields("descrizione").Value, Format(rs.Fields("prezzo").Value, SFormato), rs.Fields("quantità").Value)
            rs.MoveNext()
        Loop
        rs.Close()
        ' ShowDialog blocks until the list closes; only then is the form disposed and control
        ' returned to the caller's key handler.
        f.ShowDialog()
        f.Dispose()
    End Sub
End Class
