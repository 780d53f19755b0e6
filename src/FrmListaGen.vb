''' <summary>
''' The F2 pick list. The caller fills Lista and sets Module1.ActControl; the chosen row's first
''' column goes back into ActControl.
''' </summary>
Public Class FrmListaGen

    Private Sub Scegli()
        If Lista.CurrentRow IsNot Nothing AndAlso ActControl IsNot Nothing Then
            ActControl.Text = NullotoVuoto(Lista.Item(0, Lista.CurrentRow.Index).Value).ToString
        End If
        Me.Close()
    End Sub

    Private Sub Lista_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Lista.CellDoubleClick
        If e.RowIndex >= 0 Then Scegli()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            Scegli()
            Return True
        ElseIf keyData = Keys.Escape Then
            Me.Close()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
End Class
