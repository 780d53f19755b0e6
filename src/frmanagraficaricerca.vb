' Search form over the produttori table, using the shared ADO connection Conn. Every edit of
' nominativo rebuilds the grid and fills it from a fresh query. Double-click or Enter on a row
' opens a form chosen by the global DaDoveVieni: mode 1 opens FrmAnagrafica, while modes 2 and 3
' open Frmpartite after CheckProduttore passes. Column widths are loaded when the grid is rebuilt
' and saved whenever a width changes.
Imports System.Windows.Forms

Public Class frmanagraficaricerca


    Private Sub nominativo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nominativo.TextChanged

        Dim Mydb As New ADODB.Recordset, sqla As String, nriga As Integer

        ' Columns are rebuilt on every keystroke, and each column's Name must equal a field name
        ' in produttori, because the fill loop reads Mydb.Fields by that name.
        griglia.Rows.Clear()
        griglia.RowCount = 0
        griglia.ColumnCount = 0
        griglia.Columns.Clear()
        griglia.Columns.Add("idnum", "Cod.")
        griglia.Columns.Add("CODICESOGGETTOSIAN", "Cod. Sian")
        griglia.Columns.Add("Cognome", "Cognome")
        griglia.Columns.Add("Nome", "Nome")
        griglia.Columns.Add("Indirizzo", "Indirizzo")
        griglia.Columns.Add("Cap", "Cap")
        griglia.Columns.Add("Città", "Città")
        griglia.Columns.Add("provincia", "Prov.")
        griglia.Columns.Add("Codicefiscale", "Codice fiscale")
        LeggilarghezzaColonne(griglia)
        ' Blank or whitespace-only input leaves the grid with headers and no rows.
        If nominativo.Text.Trim = "" Then Exit Sub
        sqla = ""
        ' Numeric input matches either the internal code or the SIAN code, so "125" returns idnum
        ' 125 and any record with codicesoggettosian 125, with no row cap.
        If IsNumeric(nominativo.Text) Then
            sqla = "select * from produttori where idnum=" & Val(nominativo.Text) & " or codicesoggettosian=" & Val(nominativo.Text)
        Else
            ' Text input is a prefix match on the fields joined with spaces, beginning with
            ' cognome, so "ROSSI M" finds cognome ROSSI with nome MARIO. A city typed alone
            ' matches only if it also begins that joined string. At most 100 rows come back,
            ' sorted by surname and name.
            sqla = "select top 100 * from produttori where cognome & ' ' & nome  & ' ' & telefono  & ' ' & cellulare  & ' ' & indirizzo  & ' ' & Città   & ' ' & codicefiscale  & ' ' & partitaiva   like '" & Rp(nominativo.Text) & "%' ORDER BY COGNOME,NOME"
        End If

        ' ADO cursor type 3 is static and lock type 3 is optimistic.
        Mydb.Open(sqla, Conn, 3, 3)

        ' BOF straight after Open means the query returned no rows.
        If Mydb.BOF Then
            Mydb.Close()
            Exit Sub
        End If

        ' Starts at -1 so that after each increment nriga is the index of the row just added.
        nriga = -1

        Do While Not Mydb.EOF

            nriga = nriga + 1

            griglia.Rows.Add()
            Dim j As Integer
            For j = 0 To griglia.ColumnCount - 1

                griglia.Item(griglia.Columns(j).Name, nriga).Value = Mydb.Fields.Item(griglia.Columns(j).Name).Value

            Next

            Mydb.MoveNext()
        Loop
        Mydb.Close()
    End Sub

    Private Sub griglia_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellContentClick

    End Sub

    Private Sub griglia_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellDoubleClick
        ' Rows with no current selection or an idnum that reads as 0 are ignored.
        If griglia.CurrentRow Is Nothing Then Exit Sub
        If CdblX(griglia.CurrentRow.Cells.Item("idnum").Value) = 0 Then Exit Sub
        If DaDoveVieni = 1 Then
            Dim Nuovo As New FrmAnagrafica
            Nuovo.idnum.Text = CdblX(griglia.CurrentRow.Cells.Item("idnum").Value)
            Nuovo.ShowDialog()
            Nuovo.Dispose()

        End If


        If DaDoveVieni = 2 Then

            ' Frmpartite opens only for a producer that passes CheckProduttore.
            If Not CheckProduttore(CdblX((griglia.CurrentRow.Cells.Item("idnum").Value))) Then
                MsgBox("Anagrafica produttore incompleta", MsgBoxStyle.Critical)
                Exit Sub
            End If


            Dim Nuovo4 As New Frmpartite
            Nuovo4.Idproduttore.Text = CdblX((griglia.CurrentRow.Cells.Item("idnum").Value))
            Nuovo4.ShowDialog()
            Nuovo4.Dispose()
            ' Clearing the box fires TextChanged, which empties the grid ready for the next
            ' search.
            nominativo.Text = ""
            nominativo.Focus()
        End If

        ' Same as mode 2, but the search text and results are kept.
        If DaDoveVieni = 3 Then

            If Not CheckProduttore(CdblX(griglia.CurrentRow.Cells.Item("idnum").Value)) Then
                MsgBox("Anagrafica produttore incompleta", MsgBoxStyle.Critical)
                Exit Sub
            End If


            Dim Nuovo4 As New Frmpartite
            Nuovo4.Idproduttore.Text = CdblX(griglia.CurrentRow.Cells.Item("idnum").Value)
            Nuovo4.ShowDialog()
            Nuovo4.Dispose()
        End If

    End Sub

    Private Sub griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles griglia.ColumnWidthChanged
        ' Every width change is written out, so widths survive reopening the form.
        ScriviLarghezzaColonne(griglia)
    End Sub

    Private Sub griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles griglia.KeyDown
        If e.KeyCode = Keys.Enter Then
            If griglia.CurrentRow Is Nothing Then Exit Sub
            ' Enter reuses the double-click handler, which reads CurrentRow and never e, so
            ' passing Nothing is enough.
            If Not CdblX(griglia.CurrentRow.Cells.Item("idnum").Value) = 0 Then griglia_CellDoubleClick(sender, Nothing)
        End If
    End Sub

    Private Sub griglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles griglia.KeyPress


    End Sub

    Private Sub frmanagraficaricerca_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview lets the form see Escape even when a child control has focus.
        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub

    Private Sub frmanagraficaricerca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub BTN_SCHEDAANAGRAFICA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_SCHEDAANAGRAFICA.Click
        ' Opens the producer record whatever DaDoveVieni is, with the same guards as double-click.
        If griglia.CurrentRow Is Nothing Then Exit Sub
        If CdblX(griglia.CurrentRow.Cells.Item("idnum").Value) = 0 Then Exit Sub


        Dim Nuovo As New FrmAnagrafica
        Nuovo.idnum.Text = CdblX(griglia.CurrentRow.Cells.Item("idnum").Value)
        Nuovo.ShowDialog()
        Nuovo.Dispose()

    End Sub
End Class
