' Edits one entry of an oil register held in the table named by MyTabella, reading and writing
' through ADODB recordsets on the shared Conn connection. Key handlers give save, close,
' operation-code lookup and quantity conversion. Clearing the form resets fields to defaults and
' sets a category code, which triggers the handler that fills the category description. The
' operation-code box and the hidden idcodiceoperazione box are kept in step: typing a code
' resolves its id, and the F2 lookup list targets that id box through Module1.ActControl.
Imports ADODB
Partial Public Class frmRegistroOlio
    Inherits System.Windows.Forms.Form

    Private Sub frmRegistroOlio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F9 and F12 both save. Escape closes the form without saving.
        If e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F12 Then btn_salva_Click(btn_salva, e)
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub frmRegistroOlio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub


    ''' <summary>
    ''' Empties the form for a new entry; id is blanked explicitly after puliscicampi, so it ends up
    ''' empty whatever kind of control it is.
    ''' </summary>
    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        puliscicampi(Me)
        id.Text = ""
    End Sub


    Private Sub Categoria_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Categoria.TextChanged
        ' A non-numeric entry leaves the description unchanged, and so does a number with no
        ' matching case, such as "5".
        If Categoria.Text <> "" AndAlso Not IsNumeric(Categoria.Text) Then Exit Sub
        Select Case Categoria.Text
            Case "0", "" : d_categoria.Text = ""
            Case 1 : d_categoria.Text = "Olio di oliva vergine"
            Case 2 : d_categoria.Text = "Olio extra vergine di oliva"
            Case 3 : d_categoria.Text = "Olio in attesa di classificazione"
            Case 4 : d_categoria.Text = "Olio lampante"

        End Select
    End Sub

    ''' <summary>
    ''' Same code-to-description mapping as Categoria_TextChanged, applied to the category after the
    ''' operation; keep the two lists identical.
    ''' </summary>
    Private Sub categoriadopo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles categoriadopo.TextChanged
        If categoriadopo.Text <> "" AndAlso Not IsNumeric(categoriadopo.Text) Then Exit Sub
        Select Case categoriadopo.Text
            Case "0", "" : d_categoriadopo.Text = ""
            Case 1 : d_categoriadopo.Text = "Olio di oliva vergine"
            Case 2 : d_categoriadopo.Text = "Olio extra vergine di oliva"
            Case 3 : d_categoriadopo.Text = "Olio in attesa di classificazione"
            Case 4 : d_categoriadopo.Text = "Olio lampante"

        End Select
    End Sub

    ''' <summary>
    ''' Deletion is refused when a row with this id has the definitivo flag set, meaning it has
    ''' already been printed on the register.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        Dim rs As New Recordset
        rs.Open("select * from " & MyTabella & "  where definitivo and id=" & mylibreria.cdblX(id.Text), Conn, 3, 3)
        If Not rs.BOF Then
            rs.Close()
            MsgBox("Registrazione non eliminabile perchè già stampata su registro", MsgBoxStyle.Critical)
            Exit Sub
        End If
        rs.Close()
        ' Only after the user confirms is the row deleted and the form closed, so no stale record
        ' stays on screen.
        If MsgBox("Attenzione, eliminare la riga corrente?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Conn.Execute("delete * from  " & MyTabella & "  where id=" & mylibreria.cdblX(id.Text))
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Walks the control tree recursively, clearing every TextBox and TestoG, then resets the check
    ''' boxes and default values.
    ''' </summary>
    Sub puliscicampi(ByVal Container As System.Windows.Forms.Control)
        For Each ctrl As System.Windows.Forms.Control In Container.Controls
            If TypeOf ctrl Is System.Windows.Forms.TextBox Or TypeOf ctrl Is TestoG Then
                Dim ctl As Control = ctrl
                ctl.Text = ""
            End If
            If ctrl.HasChildren Then
                puliscicampi(ctrl)
            End If
        Next

        ' These resets follow the loop inside the recursive method, so they run again for each
        ' container visited, not just once.
        contoterzi.Checked = False

        Spremituraafreddo.Checked = False
        biologico.Checked = False
        estrattoafreddo.Checked = False
        Spremituraafreddodopo.Checked = False
        biologicodopo.Checked = False
        estrattoafreddodopo.Checked = False
        inconversione.Checked = False
        inconversionedopo.Checked = False
        Inviata.Checked = False


        idproduttore.Text = ""
        idpartita.Text = ""
        PrimoDisponibile()
        ' The campaign is copied from the Parametri record, so a new entry starts in the current
        ' campaign.
        Campagna.Text = Parametri.Fields("Campagna").Value
        ' Setting 3 fires Categoria_TextChanged, which shows "Olio in attesa di classificazione"
        ' in d_categoria.
        Categoria.Text = 3
        Origineolive.Text = 1
        tiporecord.Text = "I"

    End Sub

    Private Sub CodiceOperazione_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodiceOperazione.KeyDown

        ' Key code 113 is F2; any other key leaves the box to normal typing.
        If e.KeyCode <> 113 Then Exit Sub
            ' Marks the hidden id box as the active target before the list form opens.
            Module1.ActControl = idcodiceoperazione
            Dim rs As New Recordset
            Dim TL As String = "registroolicodici"
            Dim CMP As String = "codice"
        ' Matches rows whose description starts with the typed text or whose code equals it
        ' exactly, ordered by code; Rp is applied to the text before it is quoted.
        rs.Open("select *  from " & TL & " where descrizione like '" & mylibreria.Rp(CodiceOperazione.Text) & "%' or  codice = '" & mylibreria.Rp(CodiceOperazione.Text) & "' order by " & cmp, conn, 3, 3)
            Dim wrkfrmLista As New FrmListaGen

            wrkfrmLista.Text = "Codice operazione"
            wrkfrmLista.Lista.Rows.Clear()

            wrkfrmLista.Lista.ColumnCount = 4

            wrkfrmLista.Lista.Columns(0).HeaderText = "Id"
            wrkfrmLista.Lista.Columns(1).HeaderText = "Codice"
            wrkfrmLista.Lista.Columns(2).HeaderText = "Descrizione"
            wrkfrmLista.Lista.Columns(3).HeaderText = "Campi"
        ' Column 0 keeps the record id for the selection but is hidden from the user.
        wrkfrmLista.Lista.Columns(0).Visible = False
            ' r counts added rows from -1, so it stays -1 when nothing matched and the list is not
            ' shown.
            Dim r As Integer = -1
        While Not rs.EOF

            r = r + 1
            wrkfrmLista.Lista.Rows.Add()
            wrkfrmLista.Lista.Item(0, r).Value = NullotoVuoto(rs.Fields("id").Value)
            wrkfrmLista.Lista.Item(1, r).Value = NullotoVuoto(rs.Fields("codice").Value)
            wrkfrmLista.Lista.Item(2, r).Value = NullotoVuoto(rs.Fields("descrizione").Value)
            wrkfrmLista.Lista.Item(3, r).Value = NullotoVuoto(rs.Fields("campiobbligatori").Value)

            rs.MoveNext()
        End While
        rs.Close()
        If r > -1 Then
            wrkfrmLista.ShowDialog()
        End If
        wrkfrmLista.Dispose()
    End Sub


    Private Sub CodiceOperazione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceOperazione.TextChanged
        Dim rs As New Recordset
        Dim CMP As String = "codice"
        Dim TL As String = "registroolicodici"
        ' When an id is already set, both code and id must match, so a code shared by several rows
        ' keeps the one chosen from the list; otherwise the first row with that code is used.
        If Not mylibreria.CdblX(idcodiceoperazione.Text) = 0 Then
            rs.Open("select *  from " & TL & " where CODICE='" & mylibreria.Rp(CodiceOperazione.Text) & "' and id=" & mylibreria.CdblX(idcodiceoperazione.Text), conn, 3, 3)
        Else
            rs.Open("select *  from " & TL & " where CODICE='" & mylibreria.Rp(CodiceOperazione.Text) & "'", conn, 3, 3)
        End If
        If Not rs.BOF Then

            idcodiceoperazione.Text = rs.Fields("id").Value
        Else
            ' An unknown code clears the id, so the two boxes never point at different records.
            idcodiceoperazione.Text = ""


        End If
        rs.Close()
    End Sub


    Private Sub TotaliGiacenzaOlioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotaliGiacenzaOlioToolStripMenuItem.Click
        Dim frm As New Oleificio.frmregistroolioTotali
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        ' Does nothing when no producer is selected.
        If mylibreria.CdblX(idproduttore.Text) = 0 Then Exit Sub
        Dim frm As New FrmAnagrafica
        frm.idnum.Text = idproduttore.Text
        frm.ShowDialog()
        frm.Dispose()

        ' Blanking and restoring the text raises TextChanged on idproduttore twice, so any handler
        ' on it runs again with the same id after the record was edited.
        Dim xx As String = idproduttore.Text
        idproduttore.Text = ""
        idproduttore.Text = xx
    End Sub

    Private Sub Conferionatocarico_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Confezionatocarico.KeyDown
        ' F8 converts the quantity in place.
        If e.KeyCode = Keys.F8 Then
            ' Divides the focused quantity by ConvKgLt and rounds it with Arrot to steps of 0.01;
            ' empty, zero or non-numeric text is left alone.
            If mylibreria.cdblX(Me.ActiveControl.Text) <> 0 Then Me.ActiveControl.Text = mylibreria.Arrot(mylibreria.CdblX(Me.ActiveControl.Text) / ConvKgLt, 0.01D, 0)
        End If
    End Sub

    Private Sub Conferionatocarico_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Confezionatocarico.TextChanged

    End Sub

    Private Sub confezionatoscarico_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles confezionatoscarico.KeyDown
        ' Same F8 conversion as the load quantity, applied to the unload quantity.
        If e.KeyCode = Keys.F8 Then
            If mylibreria.cdblX(Me.ActiveControl.Text) <> 0 Then Me.ActiveControl.Text = mylibreria.Arrot(mylibreria.CdblX(Me.ActiveControl.Text) / ConvKgLt, 0.01D, 0)
        End If
    End Sub

    Private Sub confezionatoscarico_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles confezionatoscarico.TextChanged

    End Sub
End Class
