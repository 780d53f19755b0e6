' Menu handlers of the main form that maintain the producer archive and the oil register through
' the shared ADODB connection Conn, import SIAN subject codes from an Excel workbook, upload the
' archive file to an FTP server or download template files from it, and show appointment lists in
' FrmElenco grids. The two Excel imports read the workbook's active sheet from row 30 down,
' matching the code in column 3 against codicefiscale or partitaiva and writing column 1 into
' codicesoggettosian. AdeguaTabellaASIAN is meant to run first, since it blanks null codes and
' strips spaces so those exact-match lookups can succeed. Long operations switch to the wait
' cursor and set it back before their final message.
Imports Oleificio.Utilities
Imports System.Globalization
Imports Microsoft.Office.Interop


Partial Public Class frmmenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Schema and data alignment for SIAN, run only after confirmation; the application terminates
    ''' at the end, so it is meant to be run once and then restarted.
    ''' </summary>
    Private Sub AdeguaTabellaASIANToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdeguaTabellaASIANToolStripMenuItem.Click
        Dim rec As ADODB.Recordset

        If MsgBox("Sei veramente sicuro di voler adeguare gli archivi al SIAN?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Cursor = Windows.Forms.Cursors.WaitCursor
            ' Closes and reopens Conn with Connessionestringa so the ALTER TABLE statements run on
            ' a freshly opened connection.
            Conn.Close()
            Conn.Open(Connessionestringa)
            ' Widens the four text columns to 255 characters and makes them nullable.
            Conn.Execute("alter table produttori alter column indirizzo text(255) null")
            Conn.Execute("alter table produttori alter column città text(255) null")
            Conn.Execute("alter table produttori alter column cognome text(255) null")
            Conn.Execute("alter table produttori alter column nome text(255) null")
            ' Turns null tax codes into empty strings, so the later string comparisons and the
            ' space-stripping loop below never see a null.
            Conn.Execute("update produttori set partitaiva='' where partitaiva is null")
            Conn.Execute("update produttori set codicefiscale='' where codicefiscale is null")
            ' The first statement renames accented "Cefalù" rows to the unaccented form; the
            ' second then sets the postal code on every row that now starts with "Cefalu",
            ' including rows that had no accent to begin with.
            Conn.Execute("update tcomuni set denominazione='Cefalu',cap='90015' where denominazione like 'Cefalù%'")
            Conn.Execute("update tcomuni set cap='90015' where denominazione like 'Cefalu%'")
            rec = New ADODB.Recordset
            ' Walks every producer and rewrites codicefiscale without spaces, so a code stored as
            ' "AB 12" becomes "AB12" and matches the trimmed codes used by the imports.
            rec.Open("SELECT * FROM PRODUTTORI", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            While Not rec.EOF
                rec.Fields("codicefiscale").Value = Replace(rec.Fields("codicefiscale").Value, " ", "")
                rec.Update()
                rec.MoveNext()
            End While
            rec.Close()
            Cursor = Windows.Forms.Cursors.Default
            ' After this message, End stops the whole application, not just this form.
            MsgBox("Adeguamento completato", MsgBoxStyle.Information)
            End
        End If
    End Sub
    ''' <summary>
    ''' Same import as AnagraficaAConvenzionale, but it neither touches the inviata flag nor runs
    ''' the final idnum update; it has no Handles clause in this file.
    ''' </summary>
    Private Sub importcodicisoggettoold(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim nomefile As String
        Dim percorsofile As String
        Dim rec As ADODB.Recordset
        Dim oExcel As Excel.Application
        Dim obook As Excel.Workbook
        Dim osheet As Excel.Worksheet
        Dim contatore As Integer
        Dim i As Integer
        Dim codicesian As String

        rec = New ADODB.Recordset
        ' If the dialog is cancelled or the chosen path does not exist, the method returns before
        ' Excel is started.
        OpenFileDialog1.ShowDialog()
        percorsofile = OpenFileDialog1.FileName
        nomefile = OpenFileDialog1.SafeFileName
        If Not IO.File.Exists(percorsofile) Then
            Exit Sub
        End If
        Cursor = Windows.Forms.Cursors.WaitCursor
        oExcel = CreateObject("excel.application")
        obook = oExcel.Workbooks.Open(percorsofile)
        oExcel.Visible = False
        obook.Activate()
        osheet = obook.Worksheets(1)
        ' Overwrites the sheet taken from Worksheets(1), so the data is read from whichever sheet
        ' is active after the workbook opens.
        osheet = oExcel.ActiveSheet
        codicesian = ""
        contatore = 0
        i = 0
        While Not IsNothing(codicesian)
            contatore = contatore + 1
            ' contatore starts at 1, so the first row read is 30, then 31, 32 and so on.
            If IsNothing(osheet.Cells(29 + contatore, 3).value) Then
                Exit While
            End If
            ' Drops the first character and trims; for example a cell value " 01234567890" becomes
            ' "01234567890", and a row that reduces to "" is skipped.
            codicesian = osheet.Cells(29 + contatore, 3).value.ToString.Substring(1).Trim
            If codicesian <> "" Then
                rec.Open("select * from produttori where codicefiscale='" + rp(codicesian) + "' or partitaiva='" + rp(codicesian) + "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' Not BOF means at least one producer matched; only the first matched record is
                ' updated and counted in i.
                If Not rec.BOF Then
                    i = i + 1
                    codicesian = osheet.Cells(29 + contatore, 1).value
                    rec.Fields("codicesoggettosian").Value = codicesian
                    rec.Update()
                End If
                rec.Close()
            End If
        End While
        obook.Close()
        oExcel.Quit()
        Cursor = Windows.Forms.Cursors.Default
        MsgBox(i & " codici soggetti aggiornati", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Sets every producer to self-invoicing and clears the invoicing flag; the final message
    ''' appears whether or not the user confirmed.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        If MsgBox("Sei veramente sicuro di voler assegnare alla scheda anagrafica produttori il tipo EMISSIONE AUTOFATTURA?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Conn.Execute("update produttori set emissioneautofattura=true,emissionefattura=false")
        End If
        MsgBox("Operazione completata", MsgBoxStyle.Information)
    End Sub

    Private Sub LeggiGuidaUploadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeggiGuidaUploadToolStripMenuItem.Click
        ' Apre l'indirizzo col programma del desktop (xdg-open: Process.Start di un indirizzo non lo apre
        ' sotto Mono).
        System.Diagnostics.Process.Start("xdg-open", """http://www.softwarehouse.example/download/Guida_upload_registro_olio v2.5.pdf""")
    End Sub

    ''' <summary>
    ''' Imports SIAN subject codes from the chosen workbook and marks each matched producer as sent
    ''' to SIAN.
    ''' </summary>
    Private Sub AnagraficaAConvenzionaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnagraficaAConvenzionaleToolStripMenuItem.Click
        Dim nomefile As String
        Dim percorsofile As String
        Dim rec As ADODB.Recordset
        Dim oExcel As Excel.Application
        Dim obook As Excel.Workbook
        Dim osheet As Excel.Worksheet
        Dim contatore As Integer
        Dim i As Integer
        Dim codicesian As String

        rec = New ADODB.Recordset
        OpenFileDialog1.ShowDialog()
        percorsofile = OpenFileDialog1.FileName
        nomefile = OpenFileDialog1.SafeFileName
        If Not IO.File.Exists(percorsofile) Then
            Exit Sub
        End If
        Cursor = Windows.Forms.Cursors.WaitCursor
        oExcel = CreateObject("excel.application")
        obook = oExcel.Workbooks.Open(percorsofile)
        ' The optional reset runs before the import loop, so after confirming only producers found
        ' in the file end up with inviata set to True.
        If MsgBox("Imposta tutti i clienti in flag 'Anagrafica non inviata a Sian'?", vbQuestion + vbYesNo) = vbYes Then
            Conn.Execute("update produttori set inviata=false")
        End If
        oExcel.Visible = False
        obook.Activate()
        osheet = obook.Worksheets(1)
        osheet = oExcel.ActiveSheet
        codicesian = ""
        contatore = 0
        i = 0
        ' Same row scan as importcodicisoggettoold: rows from 30 down until column 3 is empty,
        ' code in column 3 minus its first character, subject code taken from column 1.
        While Not IsNothing(codicesian)
            contatore = contatore + 1
            If IsNothing(osheet.Cells(29 + contatore, 3).value) Then
                Exit While
            End If
            codicesian = osheet.Cells(29 + contatore, 3).value.ToString.Substring(1).Trim
            If codicesian <> "" Then
                rec.Open("select * from produttori where codicefiscale='" + rp(codicesian) + "' or partitaiva='" + rp(codicesian) + "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If Not rec.BOF Then
                    i = i + 1
                    codicesian = osheet.Cells(29 + contatore, 1).value
                    rec.Fields("codicesoggettosian").Value = codicesian
                    ' Only the first producer returned for each code gets the subject code and the
                    ' sent flag.
                    rec.Fields("inviata").Value = True
                    rec.Update()
                End If
                rec.Close()
            End If
        End While
        obook.Close()
        oExcel.Quit()
        ' After Excel has quit, the producer whose idnum is 0 gets codicesoggettosian set to that
        ' idnum.
        Conn.Execute("update produttori set codicesoggettosian=idnum where idnum=0")
        Cursor = Windows.Forms.Cursors.Default
        MsgBox(i & " codici soggetti aggiornati", MsgBoxStyle.Information)
    End Sub

    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click
        ' The about box is shown modally and disposed once it closes.
        Dim aboutFRM As New frmAboutBox
        aboutFRM.ShowDialog()
        aboutFRM.Dispose()
    End Sub

    ''' <summary>
    ''' Uploads a copy of the archive file to the FTP server under a name built from the product
    ''' name, the value of adessorovescio() and the partitaiva field of Parametri.
    ''' </summary>
    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        Dim database As String = ""
        Dim nomefile As String = ""
        Dim percorso As String = ""
        Dim backupultimo As String = ""

        ' Answering No returns at once, before the wait cursor is set.
        If MsgBox("Confermi l'invio del file archivio su server in ftp?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then Exit Sub
        Cursor = Cursors.WaitCursor
        Try
            Dim percorsofile, share, nomecartella, directorydb, myftppath As String
            Dim ftpObj As FTP.FTPclient
            Dim path_sorgente As String

            percorsofile = ""
            share = ""

            ftpObj = New FTP.FTPclient()
            Dim url, userftp, pasftp As String
            url = "ftp://ftp.softwarehouse.example/softwarehouse.example"
            userftp = "FTP_USERNAME"
            pasftp = "FTP_PASSWORD"
            ftpObj.Username = userftp
            ftpObj.Hostname = url
            ftpObj.Password = pasftp
            myftppath = "/3_uploadwelvovik"
            directorydb = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            nomecartella = directorydb.Substring(0, 2)
            nomecartella = nomecartella + "\copiameg"
            If Not IO.Directory.Exists(nomecartella) Then
                IO.Directory.CreateDirectory(nomecartella)
            End If
            Cursor = Cursors.WaitCursor

            path_sorgente = PercorsoArchivio
            ' Copies the archive from PercorsoArchivio into that folder, overwriting any earlier
            ' copy, and the upload then sends the copy instead of the file at its original
            ' location.
            System.IO.File.Copy(path_sorgente + "\" + NomeFileArchivio, nomecartella + "\" + Application.ProductName + "_ftp.mmd", True)
            share = myftppath + "/" + Application.ProductName + "_" + adessorovescio() + "_" & Parametri.Fields("partitaiva").Value & ".mmd"
            ' ProgressBar1 is handed to the upload; any exception in this block is shown as a
            ' message, and the completion message still follows.
            ftpObj.Upload(nomecartella + "\" + Application.ProductName + "_ftp.mmd", share, ProgressBar1)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation)
        End Try
        Cursor = Cursors.Default
        MsgBox("Operazione completata", vbInformation)
    End Sub

    ''' <summary>
    ''' Shows every row of registroolicampi in a FrmElenco grid, creating one grid column per
    ''' recordset field.
    ''' </summary>
    Private Sub ToolStripMenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem23.Click
        Dim rec As ADODB.Recordset
        Dim fld As ADODB.Field
        Dim fldname As String
        Dim contatore As Integer
        Dim elenco As New FrmElenco

        rec = New ADODB.Recordset

        elenco.griglia.Rows.Clear()
        elenco.griglia.RowCount = 0
        fldname = "select * from registroolicampi "
        rec.Open(fldname, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        For Each fld In rec.Fields
            elenco.griglia.Columns.Add(fld.Name, fld.Name)
        Next
        ' Hides the first field's column; the grid columns follow the field order of the table.
        elenco.griglia.Columns(0).Visible = False
        ' Starts at -1 so the row index is 0 after the first Rows.Add and matches the row that was
        ' just added.
        contatore = -1
        While Not rec.EOF
            contatore = contatore + 1
            elenco.griglia.Rows.Add()
            For Each fld In rec.Fields
                elenco.griglia.Item(fld.Name, contatore).Value = rec.Fields(fld.Name).Value
            Next
            rec.MoveNext()
        End While


        rec.Close()
        elenco.ShowDialog()
        elenco.Dispose()
    End Sub

    ''' <summary>
    ''' Builds the day's work plan for the date shown in DayView1 and opens it in a FrmElenco grid.
    ''' </summary>
    Private Sub ToolStripMenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem24.Click
        Dim rec As ADODB.Recordset
        Dim fldname As String
        Dim contatore As Integer
        Dim elenco As New FrmElenco
        rec = New ADODB.Recordset

        With elenco.griglia

            elenco.Text = "Piano di lavoro: " + DayView1.StartDate.ToShortDateString
            ' Rows size to all their cells and text wraps, so the multi-line descriptions are
            ' shown in full.
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            .RowTemplate.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            ' Removes any existing columns so the grid has only Orario and Descrizione;
            ' LeggilarghezzaColonne is called after both columns exist.
            .ColumnCount = 0

            .Columns.Add("Orario", "Orario")
            .Columns.Add("Descrizione", "Descrizione")
            LeggilarghezzaColonne(elenco.griglia)
            fldname = ""
            ' The left join keeps appointments that have no matching producer, and isdate excludes
            ' rows whose appointment date is not a valid date before the comparison with the
            ' DayView date.
            fldname = "select *,chiamatehome.id as chiamate_id  from chiamatehome left join produttori on produttori.idnum=chiamatehome.idcliente where isdate(dataappuntamento)"
            fldname = fldname & " and dataappuntamento=datevalue('" & DayView1.StartDate & "')"
            fldname = fldname & " order by dataappuntamento,orainizio"

            rec.Open(fldname, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            contatore = -1
            While Not rec.EOF


                contatore = contatore + 1
                .Rows.Add()

                .Item("Orario", contatore).Value = rec.Fields("orainizio").Value & " - " & rec.Fields("orafine").Value
                ' The description joins surname and name, then a line break, then the appointment
                ' reason from MOTIVO.
                .Item("Descrizione", contatore).Value = rec.Fields("cognome").Value & " " & rec.Fields("nome").Value & IIf(rec.Fields("cognome").Value & " " & rec.Fields("nome").Value <> "", vbCrLf & "", "") & rec.Fields("MOTIVO").Value

                rec.MoveNext()
            End While


            rec.Close()
            ' Mono non riadatta l'altezza delle righe quando cambia il valore: la descrizione va a capo.
            .AutoResizeRows()
        End With
        elenco.ShowDialog()
        elenco.Dispose()
    End Sub

    ''' <summary>
    ''' Downloads the molitura invoice report definition into the application folder and the Excel
    ''' invoice model into its filecampione subfolder from the /2306 folder on the FTP server.
    ''' </summary>
    Private Sub ReportFatturaMolituraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFatturaMolituraToolStripMenuItem.Click
        Dim myftppath As String
        Dim percorso As String

        myftppath = "/2306"


        percorso = ""
        Cursor = Cursors.WaitCursor
        Try
            Dim ftpObj As FTP.FTPclient
            ftpObj = New FTP.FTPclient

            ftpObj.Username = "FTP_USERNAME"
            ftpObj.Hostname = "ftp://ftp.softwarehouse.example/softwarehouse.example"
            ftpObj.Password = "FTP_PASSWORD"
            ' The filecampione subfolder is created first so the second download has a target
            ' folder.
            If Not IO.Directory.Exists(My.Application.Info.DirectoryPath & "\filecampione") Then
                IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\filecampione")
            End If
            percorso = "reportfatturamolitura.rdlc"
            ftpObj.Download(myftppath & "/" & percorso, My.Application.Info.DirectoryPath & "\" & percorso, 1)
            percorso = "modellofattura.xlsx"
            ftpObj.Download(myftppath & "/" & percorso, My.Application.Info.DirectoryPath & "\filecampione\" & percorso, 1)
        Catch ex As Exception
            ' On an error the cursor is reset and the method returns without showing the
            ' completion message.
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        Cursor = Cursors.Default
        MsgBox("Operazione completata", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Deletes the appointments up to a chosen date, but only after the login dialog has set
    ''' loginresponse to True.
    ''' </summary>
    Private Sub TuttiGliAppuntamentiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TuttiGliAppuntamentiToolStripMenuItem.Click
        Dim frmlogin1 As New frmlogin1
        Dim datariferimento As String
        frmlogin1.ShowDialog()
        frmlogin1.Dispose()
        If Not loginresponse Then
            Exit Sub
        End If
        datariferimento = InputBox("Inserire la data di riferimento. Elimina gli appuntamenti sino a", vbQuestion)
        ' An entry that pdata does not turn into a valid date makes the method do nothing and show
        ' no message.
        If Not IsDate(pdata(datariferimento)) Then
        Else
            ' Today's date also counts as not in the past, so entering today's date brings up the
            ' future-date warning as well.
            If Not CDate(pdata(datariferimento)) < Today.ToShortDateString Then
                If MsgBox("Data specificata da attenzionare. Si riferisce ad una data futura. Continuare?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbNo Then
                    Exit Sub
                End If
            End If

            If MsgBox("Eliminare gli appuntamenti sino a " & pdata(datariferimento), MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
                ' The deletion includes the chosen date itself, because it uses <=.
                Conn.Execute("delete from chiamatehome where dataappuntamento<=datevalue('" & pdata(datariferimento) & "')")
                MsgBox("Fatto", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles DayView1 between an enlarged layout and the position and height kept in my_top_after
    ''' and my_top_Height; a top of 25 marks the enlarged state.
    ''' </summary>
    Private Sub ToolStripMenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem26.Click
        If DayView1.Top = 25 Then


            DayView1.Top = my_top_after
            DayView1.Height = my_top_Height
        Else


            DayView1.Top = 25
            ' In the enlarged layout the view fills the form height minus 100, so a form 800
            ' pixels tall gives a view 700 pixels tall.
            DayView1.Height = Height - 100


        End If

    End Sub

    ''' <summary>
    ''' After confirmation, marks every oil register entry as not sent.
    ''' </summary>
    Private Sub TutteLeRegistrazioniOlioANonInviateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TutteLeRegistrazioniOlioANonInviateToolStripMenuItem.Click
        If MsgBox("Assegnare a tutti le registrazioni olio 'Non inviate'?", vbQuestion + vbYesNo) = vbYes Then
            Conn.Execute("update registroolio set inviata=false")
            MsgBox("Fatto", MsgBoxStyle.Information)
        End If




    End Sub

    Private Sub t_partite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_partite.Click

    End Sub

    ''' <summary>
    ''' Downloads importoleificio.mdb from the /2306 FTP folder into the application folder; on an
    ''' error the cursor is reset and the method returns without the completion message.
    ''' </summary>
    Private Sub ImportoleificioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportoleificioToolStripMenuItem.Click
        Dim myftppath As String
        Dim percorso As String

        myftppath = "/2306"


        percorso = "importoleificio.mdb"
        Cursor = Cursors.WaitCursor
        Try
            Dim ftpObj As FTP.FTPclient
            ftpObj = New FTP.FTPclient

            ftpObj.Username = "FTP_USERNAME"
            ftpObj.Hostname = "ftp://ftp.softwarehouse.example/softwarehouse.example"
            ftpObj.Password = "FTP_PASSWORD"

            ftpObj.Download(myftppath & "/" & percorso, My.Application.Info.DirectoryPath & "\" & percorso, 1)

        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        Cursor = Cursors.Default
        MsgBox("Operazione completata", MsgBoxStyle.Information)
    End Sub
End Class
