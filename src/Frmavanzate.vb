''' <summary>
''' Maintenance tools for the archive database: the form lists its tables, shows a table's fields,
''' runs SQL typed by the user, empties a table, opens a grid on it and imports a table from another
''' archive file. Picking a table in ListBox2 fills txtTabella, which drives the field list, the
''' grid and the emptying. All commands go through the shared Conn connection, and running free SQL
''' closes and then reopens the shared Parametri recordset.
''' </summary>
Public Class FrmAvanzate
    Private Sub FrmAvanzate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        Dim prov As New TestoG

        Riempitabelle()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An empty command box does nothing, so Parametri stays open.
        If Me.stringa.Text = "" Then Exit Sub
        ' Parametri is reopened on configurazione at the end even when the command fails, since
        ' the Catch does not exit.
        Parametri.Close()
        Try
            ' Creating the log table fails once it exists; ignoring that error lets every run
            ' reach the insert.
            Conn.Execute("create table comandisql (descrizione text(255) null)")
        Catch ex As Exception
        End Try

        Try
            ' The command is logged before it runs, so it stays recorded even when it fails.
            Conn.Execute("insert into comandisql (descrizione) values ('" & mylibreria.Rp(Me.stringa.Text) & "')")
            Conn.Execute(Me.stringa.Text)
            MsgBox("Fatto", vbInformation)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
        End Try
        Parametri.Open("Select * from configurazione", Conn, 3, 3)
    End Sub


    Private Sub txtTabella_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTabella.TextChanged
        Dim rs As New ADODB.Recordset
        Dim myfield As ADODB.Field
        If Me.txtTabella.Text = "" Then Exit Sub
        Try
            ' Errors, such as a half-typed table name, are swallowed and leave the previous field
            ' list shown; each entry pairs a field name with its ADO type code.
            rs.Open("select * from " & Me.txtTabella.Text, Conn, 3, 3)
            Me.ListBox1.Items.Clear()
            For Each myfield In rs.Fields
                Me.ListBox1.Items.Add(myfield.Name & " - " & myfield.Type)
            Next
            rs.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Riempitabelle()
        'Riempe lista tabelle
        Dim appdao As New dao.DBEngine
        ' DAO opens the archive file itself, shared and not read-only, apart from Conn.
        Dim db As dao.Database = appdao.OpenDatabase(PercorsoArchivio & "\" & NomeFileArchivio, False, False, ";pwd=" & "DB_PASSWORD")
        Dim td As dao.TableDef
        Dim DF As dao.QueryDef
        ListBox2.Items.Clear()
        For Each td In db.TableDefs
            ' Skips names starting with "MS", such as the Access MSys system tables, and any user
            ' table named that way.
            If Strings.Left(td.Name, 2) <> "MS" Then
                ListBox2.Items.Add(td.Name)
            End If
        Next
        db.Close()
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        ' Setting the text fires txtTabella_TextChanged, which lists the table's fields.
        txtTabella.Text = ListBox2.Text
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If txtTabella.Text <> "" Then
            Dim ffrm As New frmAvanzateGriglia
            ffrm.mytabella = txtTabella.Text
            ffrm.ShowDialog()
            ffrm.Dispose()
        End If
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If txtTabella.Text <> "" Then
            If MsgBox("Azzerare la tabella corrente?", vbQuestion + vbYesNo) = vbYes Then
                ' Only the rows are deleted; the table stays. The list is refilled even when the
                ' user answers No.
                Conn.Execute("delete from [" & txtTabella.Text & "]")
                MsgBox("Fatto", vbInformation)
            End If
            Riempitabelle()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'Importa una tabella da altro archivio
        Dim archivio As String

        If tabellaimport.Text = "" Then Exit Sub
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        archivio = OpenFileDialog1.FileName
        If archivio = "" Then Exit Sub

        Try
            ' The source is read first, so a missing table or a different password leaves the local table in place.
            Conn.Execute("select top 1 * from [;database=" & archivio & ";pwd=DB_PASSWORD]." & tabellaimport.Text & "")
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
            Exit Sub
        End Try
        Try
            ' The drop error is ignored so a table missing here can still be imported. If the copy
            ' below fails for another reason, the table stays dropped.
            Conn.Execute("drop table " & tabellaimport.Text)
        Catch ex As Exception

        End Try
        Try
            ' SELECT INTO recreates the table from the source's columns and rows.
            Conn.Execute("select * into " & tabellaimport.Text & " from [;database=" & archivio & ";pwd=DB_PASSWORD]." & tabellaimport.Text & "")
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical)
            Exit Sub
        End Try

        MsgBox("Fatto", vbInformation)

    End Sub
End Class
