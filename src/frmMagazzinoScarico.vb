''' <summary>
''' Scarico di magazzino: le righe di vendita (vendite, tipo 1) della cassa e sottocassa correnti,
''' con i totali. Le righe si aggiungono con FrmMagazzinoDatiScarico; il documento si emette con
''' frmfattura, che riporta qui numero, data, cliente e tipo; lo scarico nello storico lo fa
''' FrmMagazzinoScaricoDati, che legge quei campi.
''' </summary>
Public Class frmMagazzinoScarico
    Dim TotaleRighe As Decimal

    Private Sub frmMagazzinoScarico_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F9 Then btn_scarico_Click(btn_scarico, e)
    End Sub

    Private Sub frmMagazzinoScarico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim t() As String = {"", "Codice", "Descrizione", "UM", "Quantità", "Prezzo", "Importo", "Iva"}
        tipodocumento.Items.AddRange(New Object() {"IMMEDIATA", "DIFFERITA", "DDT"})
        griglia.ColumnCount = t.Length
        For i As Integer = 0 To t.Length - 1
            griglia.Columns(i).HeaderText = t(i)
        Next
        griglia.Columns(0).Visible = False
        griglia.Columns(2).Width = 250
        RiempiGriglia()
        LeggilarghezzaColonne(griglia)
    End Sub

    ''' <summary>
    ''' Rilegge le righe e i totali. L'importo di riga è quantità × prezzo (iva inclusa), come nel
    ''' documento. I kg e i litri per il registro olio vengono dagli articoli con UM registro olio
    ''' KG o LT: quantità × quantità equivalente (0 vale 1).
    ''' </summary>
    Public Sub RiempiGriglia()
        Dim rs As New ADODB.Recordset
        Dim Importo, Q, Kg, Lt As Decimal
        TotaleRighe = 0
        griglia.Rows.Clear()
        rs.Open("select vendite.*, magazzinoanagrafica.um_r_o, magazzinoanagrafica.quantitaequivalente from vendite left join magazzinoanagrafica on magazzinoanagrafica.id=vendite.idarticolo where tipo=1 and cassan=" & cassan & " and sottocassan=" & SottoCassaN & " order by vendite.id", Conn, 3, 3)
        Do While Not rs.EOF
            Importo = Arrot(CDec(rs.Fields("quantita").Value) * CDec(rs.Fields("prezzo").Value), NDec)
            TotaleRighe = TotaleRighe + Importo
            griglia.Rows.Add(rs.Fields("id").Value, rs.Fields("codice").Value, rs.Fields("descrizione").Value, rs.Fields("um").Value, rs.Fields("quantita").Value, Format(rs.Fields("prezzo").Value, SFormato), Format(Importo, SFormato), rs.Fields("codiceiva").Value)
            Q = CDec(rs.Fields("quantita").Value) * IIf(Nulloto0(rs.Fields("quantitaequivalente").Value) = 0, 1, Nulloto0(rs.Fields("quantitaequivalente").Value))
            Select Case UCase(NullotoVuoto(rs.Fields("um_r_o").Value))
                Case "KG" : Kg = Kg + Q
                Case "LT" : Lt = Lt + Q
            End Select
            rs.MoveNext()
        Loop
        rs.Close()
        tot_kg.Text = Kg
        tot_lt.Text = Lt
        ScontoL_TextChanged(ScontoL, EventArgs.Empty)
    End Sub

    Private Sub ScontoL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScontoL.TextChanged
        Totaleeuro.Text = Format(TotaleRighe - CdblX(ScontoL.Text), SFormato)
    End Sub

    Private Sub codicearticolo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codicearticolo.KeyDown
        If e.KeyCode = Keys.F2 Then frmMagazzinoAnagrafica.ElencoArticoli(codicearticolo)
        If e.KeyCode = Keys.Enter Then btn_aggiungi_Click(btn_aggiungi, e)
    End Sub

    ''' <summary>
    ''' L'articolo del codice scritto va nella riga di FrmMagazzinoDatiScarico (quantità 1, il
    ''' prezzo dell'articolo), che la scrive in vendite.
    ''' </summary>
    Private Sub btn_aggiungi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_aggiungi.Click
        Dim rs As New ADODB.Recordset
        rs.Open(Comando("select * from magazzinoanagrafica where codice=?", codicearticolo.Text), , 3, 3)
        If rs.BOF Then
            rs.Close()
            MsgBox("Articolo inesistente (F2 per l'elenco)", MsgBoxStyle.Exclamation)
            codicearticolo.Focus()
            Exit Sub
        End If
        Dim f As New FrmMagazzinoDatiScarico
        f.idarticolo.Text = rs.Fields("id").Value
        rs.Close()
        f.quantità.Text = "1"
        f.ShowDialog()
        f.Dispose()
        codicearticolo.Text = ""
        RiempiGriglia()
        codicearticolo.Focus()
    End Sub

    Private Sub btn_elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_elimina.Click
        If griglia.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Eliminare la riga " & griglia.CurrentRow.Cells(2).Value & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Conn.Execute("delete * from vendite where id=" & CdblX(griglia.CurrentRow.Cells(0).Value))
            RiempiGriglia()
        End If
    End Sub

    Private Sub idanagrafica_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles idanagrafica.KeyDown
        If e.KeyCode = Keys.F2 Then TabellaAnagrafica(idanagrafica)
    End Sub

    Private Sub idanagrafica_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idanagrafica.TextChanged
        Dim rs As New ADODB.Recordset
        rs.Open("select * from produttori where idnum=" & Val(idanagrafica.Text), Conn, 3, 3)
        ragioneCli.Text = If(rs.BOF, "", rs.Fields("cognome").Value & " " & rs.Fields("nome").Value)
        rs.Close()
    End Sub

    ''' <summary>
    ''' Il documento del tipo scelto (fattura immediata se vuoto) sulle righe in elenco. Salvato un
    ''' documento nuovo, MemFattura ne riporta il numero qui e segue lo scarico.
    ''' </summary>
    Private Sub btn_documento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_documento.Click
        If griglia.RowCount = 0 Then
            MsgBox("Nessun articolo in elenco", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        FlagProvenienza = IIf(tipodocumento.Text = "", "IMMEDIATA", UCase(tipodocumento.Text))
        numerodoc.Text = ""
        Dim f As New frmfattura
        f.myform = Me
        f.ShowDialog()
        f.Dispose()
        If numerodoc.Text <> "" Then btn_scarico_Click(btn_scarico, e)
    End Sub

    Private Sub btn_scarico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_scarico.Click
        If griglia.RowCount = 0 Then
            MsgBox("Nessun articolo da scaricare", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim f As New FrmMagazzinoScaricoDati
        f.myform = Me
        f.ShowDialog()
        f.Dispose()
        RiempiGriglia()
        ' Scaricate le righe, documento e cliente non valgono per la vendita seguente.
        If griglia.RowCount = 0 Then
            idanagrafica.Text = ""
            tipodocumento.Text = ""
            numerodoc.Text = ""
            datadoc.Text = ""
            ScontoL.Text = ""
            Contanti.Text = ""
        End If
    End Sub

    Private Sub btn_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub

    Private Sub griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles griglia.ColumnWidthChanged
        ScriviLarghezzaColonne(griglia)
    End Sub
End Class
