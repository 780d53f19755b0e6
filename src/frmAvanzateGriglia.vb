''' <summary>
''' Lists every row of the table whose name the caller puts in mytabella before the form loads.
''' Columns follow the recordset's fields in order, each row's values go in the same order, and an
''' open failure shows the message and leaves the grid empty.
''' </summary>
Public Class frmAvanzateGriglia
    Public mytabella As String

    ''' <summary>Mostra nella griglia tutte le righe della tabella mytabella, una colonna per campo.</summary>
    Private Sub frmAvanzateGriglia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        Dim fld As ADODB.Field
        Me.Text = mytabella
        Try
            rs.Open("select * from [" & mytabella & "]", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
            Exit Sub
        End Try
        For Each fld In rs.Fields
            Griglia.Columns.Add(fld.Name, fld.Name)
        Next
        While Not rs.EOF
            Griglia.Rows.Add(rs.Fields.Cast(Of ADODB.Field).Select(Function(f) f.Value).ToArray())
            rs.MoveNext()
        End While
        rs.Close()
    End Sub
End Class
