Imports ADODB

''' <summary>
''' Ricerca nel libro cassa (contabilità) per periodo, conto e sottoconto, con i totali di entrate
''' e uscite. Il doppio clic apre il movimento in FrmContabilita, Nuovo movimento ne apre uno vuoto;
''' alla chiusura l'elenco si rilegge.
''' </summary>
Public Class frmcontabilitaRic

    Private Sub frmcontabilitaRic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmcontabilitaRic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RiempiGriglia()
        LeggilarghezzaColonne(Griglia)
    End Sub

    Sub RiempiGriglia()
        Dim rs As New Recordset, cmd As Command = Comando("select * from contabilità where true")
        Dim entrate, uscite As Decimal
        Dim t() As String = {"", "Data", "Conto", "Sottoconto", "Entrata", "Uscita", "Entrata FC.", "Uscita FC.", "Note"}
        Griglia.Rows.Clear()
        Griglia.ColumnCount = t.Length
        For i As Integer = 0 To t.Length - 1
            Griglia.Columns(i).HeaderText = t(i)
            If i >= 4 And i <= 7 Then Griglia.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        ' La colonna 0 tiene l'id del movimento da aprire col doppio clic.
        Griglia.Columns(0).Visible = False
        ' Ogni filtro scritto aggiunge la sua condizione; conto e sottoconto valgono per iniziali.
        If IsDate(pdata(Dal.Text)) Then Filtra(cmd, " and data>=?", CDate(pdata(Dal.Text)))
        If IsDate(pdata(Al.Text)) Then Filtra(cmd, " and data<=?", CDate(pdata(Al.Text)))
        If Conto.Text <> "" Then Filtra(cmd, " and conto like ?", Conto.Text & "%")
        If Clifor.Text <> "" Then Filtra(cmd, " and clifor like ?", Clifor.Text & "%")
        cmd.CommandText &= " order by data, id"
        rs.Open(cmd, , 3, 3)
        Do While Not rs.EOF
            Griglia.Rows.Add(rs.Fields("id").Value, Format(rs.Fields("data").Value, "d"), rs.Fields("conto").Value, rs.Fields("clifor").Value, _
                Importo(rs.Fields("entrata").Value), Importo(rs.Fields("uscita").Value), Importo(rs.Fields("entrataf").Value), Importo(rs.Fields("uscitaf").Value), rs.Fields("note1").Value)
            entrate += CdblX(rs.Fields("entrata").Value)
            uscite += CdblX(rs.Fields("uscita").Value)
            rs.MoveNext()
        Loop
        rs.Close()
        TotaleEntrate.Text = Format(entrate, SFormato)
        TotaleUscite.Text = Format(uscite, SFormato)
        Saldo.Text = Format(entrate - uscite, SFormato)
    End Sub

    ' Come FrmContabilita: gli importi a zero restano vuoti.
    Private Function Importo(ByVal v As Object) As String
        Return If(CdblX(v) <> 0, Format(CdblX(v), SFormato), "")
    End Function

    Private Sub Filtri_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dal.TextChanged, Al.TextChanged, Conto.TextChanged, Clifor.TextChanged
        RiempiGriglia()
    End Sub

    Private Sub Griglia_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim f As New FrmContabilita
        ' Con DaMenu "SI" FrmContabilita si chiude dopo il salvataggio e si torna qui.
        f.DaMenu.Text = "SI"
        f.Id.Text = Griglia(0, e.RowIndex).Value
        f.ShowDialog()
        f.Dispose()
        RiempiGriglia()
    End Sub

    Private Sub btn_nuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_nuovo.Click
        Dim f As New FrmContabilita
        f.ShowDialog()
        f.Dispose()
        RiempiGriglia()
    End Sub

    Private Sub Griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles Griglia.ColumnWidthChanged
        ScriviLarghezzaColonne(Griglia)
    End Sub

    ''' <summary>Stampa l'elenco con in fondo la riga dei totali.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim v As New FrmElenco
        DuplicaGriglia(Griglia, v.griglia)
        v.griglia.Rows.Add(Nothing, "Totali", "", "Saldo " & Saldo.Text, TotaleEntrate.Text, TotaleUscite.Text)
        v.ShowDialog()
        v.Dispose()
    End Sub

    Private Sub btn_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub
End Class
