Partial Public Class frmmenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Totals two amount columns of a chosen comma-separated file and shows load, unload and their
    ''' difference. The dialog result is not checked, so only File.Exists decides whether the file
    ''' is read.
    ''' </summary>
    Private Sub ToolStripMenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem27.Click
        OpenFileDialog1.ShowDialog()
        Dim nomefile As String = OpenFileDialog1.FileName
        Dim Filename As String = OpenFileDialog1.SafeFileName

        ' The handler leaves before the wait cursor is set, so a missing or cancelled file leaves
        ' the cursor unchanged.
        If Not IO.File.Exists(nomefile) Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Dim arr = IO.File.ReadAllLines(nomefile)
        Dim carico As Single = 0
        Dim scarico As Single = 0
        For Each item In arr
            ' Commas inside quotes belong to the amount ("1.250,5"); a line without columns 9 and 10 adds nothing.
            Dim lista() = System.Text.RegularExpressions.Regex.Split(item, ",(?=(?:[^""]*""[^""]*"")*[^""]*$)")
            If lista.Length < 10 Then Continue For
            ' The amount is in Italian format. Quotes are stripped, thousand dots dropped and the
            ' decimal comma turned into a point before CdblX, so "1.250,5" becomes 1250.5.
            carico = carico + CdblX(lista(8).Replace("""", "").Replace(".", "").Replace(",", "."))
            scarico = scarico + CdblX(lista(9).Replace("""", "").Replace(".", "").Replace(",", "."))
        Next
        Me.Cursor = Cursors.Default
        ' Giacenza is computed as carico minus scarico. For example, 1250.5 loaded and 300
        ' unloaded shows 950.5.
        MsgBox("Carico: " & carico & vbCrLf & "Scarico: " & scarico & vbCrLf & "-------------------" & vbCrLf & "Giacenza: " & carico - scarico, MsgBoxStyle.Information)
    End Sub

    Private Sub ReportisticaGiacenzeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportisticaGiacenzeToolStripMenuItem.Click
        Dim link = "https://www.sian.it/SSLicqrfportaleolio/menu/switch.do?codiItem=REGI_REPO_GIAC"
        ' Starts another copy of this program's own executable, passing the portal page address as
        ' its only command-line argument.
        Process.Start(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe", link)
    End Sub

    Private Sub ToolStripMenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem29.Click
        Dim link = "https://www.sian.it/SSLicqrfportaleolio/menu/switch.do?codiItem=REGI_UPLOAD"
        ' Same launch as the stock report, with the upload item of the portal.
        Process.Start(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe", link)
    End Sub

    Private Sub ToolStripMenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem30.Click
        Dim link = "https://www.sian.it/SSLicqrfportaleolio/menu/switch.do?codiItem=REGI_INSE"
        Process.Start(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe", link)
    End Sub

    Private Sub ToolStripMenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem31.Click
        Dim link = "https://www.sian.it/SSLicqrfportaleolio/menu/switch.do?codiItem=REGI_ANAG"
        Process.Start(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe", link)
    End Sub

    Private Sub ReportisticaMovimentazioneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportisticaMovimentazioneToolStripMenuItem.Click
        Dim link = "https://www.sian.it/SSLicqrfportaleolio/menu/switch.do?codiItem=REGI_REPO_MOVI"
        Process.Start(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe", link)
    End Sub

    ''' <summary>
    ''' Downloads two files by FTP into the application folder, one after the other, overwriting by
    ''' name. Each failure restores the cursor, shows the exception message and ends the handler.
    ''' </summary>
    Private Sub DoctorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoctorToolStripMenuItem.Click
        Dim cartella = "/2306"
        Dim nomefile = "doctor.exe"
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim clientFTP As New Oleificio.Utilities.FTP.FTPclient
            clientFTP.Username = "<FTP_USERNAME>"
            clientFTP.Hostname = "ftp://ftp.softwarehouse.example/softwarehouse.example"
            clientFTP.Password = "<FTP_PASSWORD>"
            clientFTP.Download(cartella & "/" & nomefile, My.Application.Info.DirectoryPath & "\" & nomefile, True)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try


        ' Reached only when the first download did not throw, so the second file is never fetched
        ' alone.
        cartella = "/download"
        nomefile = "mscomctl.ocx"
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim clientFTP As New Oleificio.Utilities.FTP.FTPclient
            clientFTP.Username = "<FTP_USERNAME>"
            clientFTP.Hostname = "ftp://ftp.softwarehouse.example/softwarehouse.example"
            clientFTP.Password = "<FTP_PASSWORD>"
            clientFTP.Download(cartella & "/" & nomefile, My.Application.Info.DirectoryPath & "\" & nomefile, True)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        MsgBox("Operazione completata", MsgBoxStyle.Information)

    End Sub

    Private Sub DoctorToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoctorToolStripMenuItem1.Click
        ' Runs the executable fetched by the download handler above. Process.Start throws if that
        ' file is not in the application folder.
        Process.Start(My.Application.Info.DirectoryPath & "\doctor.exe")
    End Sub

    Private Sub ToolStripMenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem32.Click
        Dim link = "https://www.sian.it/SSLicqrfportaleolio/menu/switch.do?codiItem=REGI_NEW"
        Process.Start(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe", link)
    End Sub

    Private Sub ToolStripMenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem33.Click

        ' Lists every appointment whose surname, name and reason, joined by spaces, contain the
        ' typed text, in a grid shown as a modal dialog.
        Dim rs As New ADODB.Recordset
        Dim frm As New FrmElenco
        Dim filtro As String = InputBox("Stringa filtro", 32)

        ' An empty answer, including a cancelled input box, ends the handler before the list form
        ' is shown.
        If filtro = "" Then Exit Sub

        With frm.griglia
            frm.Text = "Piano di lavoro: " & DayView1.StartDate.ToShortDateString
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            .RowTemplate.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            ' Setting ColumnCount to zero removes any existing columns before the three fixed ones
            ' are added.
            .ColumnCount = 0
            .Columns.Add("Data", "Data")
            .Columns.Add("Orario", "Orario")
            .Columns.Add("Descrizione", "Descrizione")
            LeggilarghezzaColonne(frm.griglia)
            Dim sql As String = ""

            ' The left join keeps calls with no matching producer, and isdate drops calls whose
            ' appointment field is not a valid date.
            sql = "select *,chiamatehome.id as chiamate_id  from chiamatehome left join produttori on produttori.idnum=chiamatehome.idcliente where isdate(dataappuntamento)"
            sql = sql & " and cognome & ' ' & nome & ' ' & motivo like '%' & ? & '%'"
            sql = sql & " order by dataappuntamento,orainizio"
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = Conn
            cmd.CommandText = sql
            ' The typed text goes in as a parameter of its own length, not spliced into the SQL,
            ' so quotes in it need no escaping.
            cmd.Parameters.Append(cmd.CreateParameter("filtro", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(filtro), filtro))
            rs.Open(cmd, , 3, 3)
            ' The counter starts at -1 so that, after the increment, it equals the index of the
            ' row just appended by Rows.Add.
            Dim i As Integer = -1
            Do While Not rs.EOF
                i = i + 1
                .Rows.Add()
                .Item("Data", i).Value = Format$(rs.Fields("dataappuntamento").Value, "d")
                .Item("Orario", i).Value = rs.Fields("orainizio").Value & " - " & rs.Fields("orafine").Value
                .Item("Descrizione", i).Value = rs.Fields("cognome").Value & " " & rs.Fields("nome").Value & IIf(rs.Fields("cognome").Value & " " & rs.Fields("nome").Value <> "", vbCrLf, "") & rs.Fields("MOTIVO").Value
                rs.MoveNext()
            Loop
            rs.Close()
            .AutoResizeRows()
        End With
        frm.ShowDialog()
        ' Forms shown with ShowDialog stay alive after closing, so the list form is disposed here.
        frm.Dispose()
    End Sub

    Private Sub chk_tutti_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_tutti.CheckedChanged
        Riempigriglia()

    End Sub

    Private Sub IpPubblicoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IpPubblicoToolStripMenuItem.Click

        ' Only when the connection is closed is it opened, and the licence-check column is then
        ' added and set.
        If Conn.State = 0 Then
            Conn.Open(Connessionestringa)
            Try
                ' ALTER fails when the column already exists, and that error is swallowed so the
                ' update below still runs.
                Conn.Execute("alter table configurazione add column checklic text(255)")
            Catch ex As Exception

            End Try
            ' checklic is stored as text in day/month/year form, with the current year plus one.
            Conn.Execute("update configurazione set checklic='25/02/" & Today.Year + 1 & "'")
        End If


        Dim url As String = "http://www.softwarehouse.example/ippubblico.aspx"
        Dim client As New Net.WebClient
        Dim str As String = ""
        Me.Cursor = Cursors.WaitCursor
        Try
            ' The page body is shown as returned. A network error resets the cursor and ends the
            ' handler with the message.
            str = client.DownloadString(url)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        MsgBox(str, MsgBoxStyle.Information)

    End Sub

End Class
