' Shows a modal grid listing each oil-register row that matches the producer, operation code,
' voucher date and voucher number, only when the voucher date text is a valid date. Each row shows
' its silo, its unloaded quantity and an oil-type description, and a last row holds the sum of the
' quantities.
Partial Public Class frmRegistroOlio
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If IsDate(Giustificativodata.Text) Then
            Dim frmlista As New FrmListaGen
            frmlista.Lista.Rows.Clear()

            frmlista.Lista.ColumnCount = 2
            frmlista.Lista.Columns.Clear()

            frmlista.Lista.Columns.Add("Silos", "Silos")
            frmlista.Lista.Columns.Add("Quantità", "Quantità")
            frmlista.Lista.Columns.Add("tipo", "tipo")
            Dim rsManut As New ADODB.Recordset
            ' Single quotes are doubled so each text value stays inside its SQL string literal,
            ' and the date text is turned into a date by datevalue inside the query.
            rsManut.Open("Select * from registroolio where idproduttore=" & CdblX(idproduttore.Text) & " and  codiceoperazione='" & Replace(CodiceOperazione.Text, "'", "''") & "' and giustificativodata=datevalue('" & Replace(Giustificativodata.Text, "'", "''") & "') and giustificativonumero='" & Replace(GiustificativoNumero.Text, "'", "''") & "'", Conn, 3, 3)
            ' Starting at -1 makes the first added row index 0.
            Dim i As Integer = -1
            Dim Tot As Decimal
            Do Until rsManut.EOF
                i += 1
                frmlista.Lista.Rows.Add()
                frmlista.Lista("Silos", i).Value = NullotoVuoto(rsManut("RecipienteDiStoccaggio").Value)
                frmlista.Lista("Quantità", i).Value = NullotoVuoto(rsManut("Olioscarico").Value)
                ' A null quantity shows as blank and is left out of the total.
                If Not IsDBNull(rsManut("Olioscarico").Value) Then Tot += rsManut("Olioscarico").Value
                frmlista.Lista("tipo", i).Value = DescrizionetipoOlio(Not (rsManut("biologico").Value), rsManut("biologico").Value, rsManut("estrattoafreddo").Value, rsManut("origineolive").Value, rsManut("contoterzi").Value)
                rsManut.MoveNext()
            Loop
            rsManut.Close()

            ' The extra row holds only the total: quantities 10 and 5 give 15.
            i += 1
            frmlista.Lista.Rows.Add()
            frmlista.Lista("Quantità", i).Value = Tot
            frmlista.ShowDialog()
            frmlista.Dispose()
        End If
    End Sub
End Class
