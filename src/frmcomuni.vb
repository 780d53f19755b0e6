Imports ADODB
Public Class frmcomuni

    Dim mytabella As String = "tcomuni"
    ' The value typed into the cell being edited (griglia_CellValidating).
    Dim ValoreDigitato As Object

    Private Sub btn_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub

    Private Sub frmtaglie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call RiempiGriglia()
    End Sub

    Public Sub RiempiGriglia()
        Dim Rs As ADODB.Recordset = New Recordset
        Dim Fld As ADODB.Field

        ' With a blank filter no query runs and the grid keeps what it last showed.
        If filtro.Text.Trim = "" Then Exit Sub

        ' The filter is a prefix match: typing ROM matches every name starting with ROM, sorted by
        ' name.
        Rs.Open("select * from tcomuni where denominazione like '" & Rp(filtro.Text) & "%' order by denominazione", Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        griglia.Visible = False
        griglia.Rows.Clear()
        ' Columns are rebuilt from the fields on every search, so each header text equals its
        ' field name, which the save on cell edit relies on.
        griglia.ColumnCount = 0
        For Each Fld In Rs.Fields
            griglia.Columns.Add(Fld.Name, Fld.Name)
        Next
        ' The table must have an idcomune field; rows are saved by it but it is never shown.
        griglia.Columns("idcomune").Visible = False
        LeggilarghezzaColonne(griglia)
        Dim indicerecord As Integer = -1
        While Not Rs.EOF
            indicerecord = indicerecord + 1
            griglia.Rows.Add()
            For Each Fld In Rs.Fields
                griglia.Item(Fld.Name, indicerecord).Value = Fld.Value
            Next
            Rs.MoveNext()
        End While
        Rs.Close()
        griglia.Visible = True
    End Sub

    Private Sub griglia_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellEndEdit
        Dim Rs As Recordset = New Recordset

        Rs.Open("select * from " & mytabella & " where idcomune=" & CdblX(griglia.CurrentRow.Cells("idcomune").Value), Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' No record with this id means the edit inserts a new record instead of updating.
        If Rs.BOF Then
            Rs.AddNew()
        End If
        Rs.Fields(griglia.Columns(e.ColumnIndex).HeaderText).Value = ValoreDigitato
        Rs.Update()
        ' The new town's id goes back into the row, so its next cells update the same town.
        griglia.CurrentRow.Cells("idcomune").Value = Rs.Fields("idcomune").Value
        Rs.Close()
    End Sub

    ' Mono raises CellEndEdit while the row being added is still the grid's new row, whose cells
    ' read back Nothing: the typed value is taken here, where it is validated before the commit.
    Private Sub griglia_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles griglia.CellValidating
        ValoreDigitato = e.FormattedValue
    End Sub

    Private Sub griglia_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellLeave
    End Sub

    Private Sub griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles griglia.ColumnWidthChanged
        ScriviLarghezzaColonne(griglia)
    End Sub

    Private Sub griglia_UserDeletingRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles griglia.UserDeletingRow
        If MsgBox("Sei sicuro di eliminare la riga selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Conn.Execute("delete from " & mytabella & " where idcomune=" & CdblX(griglia.Rows(e.Row.Index).Cells("idcomune").Value))
        Else
            ' Answering No keeps the row in the grid and in the database.
            e.Cancel = True
        End If
    End Sub

    ' Mono non alza UserDeletingRow col tasto Canc (toglie solo la riga dalla griglia): conferma ed
    ' eliminazione passano di qui; la selezione vuota ferma la sua rimozione, Handled quella di .NET.
    Private Sub griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles griglia.KeyDown
        If e.KeyCode <> Keys.Delete OrElse griglia.CurrentRow Is Nothing OrElse griglia.CurrentRow.IsNewRow Then Exit Sub
        Dim r As New DataGridViewRowCancelEventArgs(griglia.CurrentRow)
        griglia_UserDeletingRow(griglia, r)
        If Not r.Cancel Then griglia.Rows.Remove(r.Row)
        griglia.ClearSelection()
        e.Handled = True
    End Sub

    Private Sub griglia_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellContentClick

    End Sub
    Private Sub filtro_TextChanged(sender As Object, e As EventArgs) Handles filtro.TextChanged
        Me.RiempiGriglia()
    End Sub
End Class
