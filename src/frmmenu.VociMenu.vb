' Menu and toolbar handlers for the main form, plus the weekly olive-intake chart and the two
' grids. Most handlers create a dialog, show it modally and dispose it. Some first set shared
' flags (DaNuovaPartita, DaDoveVieni) or a field on the dialog, so the dialog knows which context
' opened it. Administrative items first show a login form and read the shared loginresponse, then
' ask for confirmation before running SQL on the shared Conn. CreaGrafico reads partite through
' Conn and is rerun after the new-partita flow so the chart stays current.
Imports ADODB
Imports System.IO
Imports System.Drawing.Text
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class frmmenu
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Fills Chart1 with one column per ISO-style week (Monday start) holding the campaign's total
    ''' olive weight in thousands of kg, for the last 20 weeks that have data, oldest on the left.
    ''' </summary>
    Private Sub CreaGrafico()
        Dim primadata As Date
        Dim DataCiclo As Date
        Dim NumeroGiorno As Integer
        Dim rec As New Recordset
        ' Fallback year used when the campaign has no partite with tipopartita=0.
        Dim AnnoCorrente As Integer = Today.Year
        ' Rows are ordered by year ascending, so the first row gives the earliest delivery year of
        ' the current campaign; only that first row is read.
        rec.Open("select year(databoll) as y from partite where campagna='" & Rp(Parametri!campagna) & "' and tipopartita=0 order by year(databoll)", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If Not rec.BOF Then
            AnnoCorrente = rec!y
        End If
        rec.Close()

        ' One of any seven consecutive days is a Monday, so the loop always exits with DataCiclo
        ' on the first Monday of AnnoCorrente.
        For NumeroGiorno = 0 To 6
            ' Day and month are both 01, so the string means 1 January whatever the regional date
            ' order.
            DataCiclo = DateAdd(DateInterval.Day, NumeroGiorno, DateValue("01/01/" & AnnoCorrente))
            If Weekday(DataCiclo, FirstDayOfWeek.Monday) = 1 Then Exit For
        Next

        ' Base date for week labels. For example, if 1 January is a Sunday, day 0 gives weekday 7,
        ' day 1 gives weekday 1, and primadata is 2 January.
        primadata = DataCiclo
        With Me.Chart1

            ' Points are cleared first because CreaGrafico is called again after other dialogs
            ' close, and old bars would otherwise stay.
            .Series(0).Points.Clear()
            ' Weeks are numbered with Monday as first day (datepart's third argument 2) and sorted
            ' newest first, so TOP 20 keeps the most recent weeks; t is the summed olivekg per
            ' week.
            rec.Open("select top 20 datepart('ww', databoll,2) as d,year(databoll) as y,sum(olivekg) as t from partite where campagna='" & Rp(Parametri!campagna) & "' and tipopartita=0   group by year(databoll),datepart('ww',databoll,2) order by year(databoll) desc,datepart('ww',databoll,2) desc", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' Only move when rows exist; on an empty result BOF is already true and the loop below
            ' is skipped.
            If Not rec.BOF Then
                rec.MoveLast()
            End If
            ' Walking backwards from the last row of a newest-first list adds points in
            ' chronological order.
            While Not rec.BOF
                ' Label is primadata shifted by week number minus 2, shown as dd/MM. If primadata
                ' is 2 January, week 5 becomes 2 January plus 3 weeks, giving "23/01". The value
                ' 12,345 kg becomes Int(12.345) = 12.
                .Series(0).Points.AddXY(Format(DateAdd(DateInterval.WeekOfYear, rec!d - 2, primadata), "dd/MM"), Int(rec!t / 1000))
                rec.MovePrevious()
            End While
            rec.Close()
            ' The second assignment wins, so the legend ends up hidden.
            .Legends(0).Enabled = True
            .Legends(0).Enabled = False
            .Palette = ChartColorPalette.Excel
            .Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Column
            .Series(0).XValueType = DataVisualization.Charting.ChartValueType.Int32

            ' Indexed X values place bars at equal spacing in insertion order, so the string
            ' labels are shown as categories rather than parsed as numbers.
            .Series(0).IsXValueIndexed = True
            .Series(0).YAxisType = DataVisualization.Charting.AxisType.Primary
            .Series(0).YValueType = DataVisualization.Charting.ChartValueType.Double


            .Series(0).BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
            .Series(0).BackSecondaryColor = Color.Aquamarine
            .Text = "chart1"
            .ChartAreas(0).CursorX.IsUserEnabled = False
            .ChartAreas(0).CursorX.IsUserSelectionEnabled = False
            .ChartAreas(0).CursorY.IsUserEnabled = False
            .ChartAreas(0).CursorY.IsUserSelectionEnabled = False
            ' An interval of 1 labels every bar; the -45 degree angle and 6pt font keep up to 20
            ' date labels readable.
            .ChartAreas(0).AxisX.LabelStyle.Interval = 1

            .ChartAreas(0).AxisX.LabelStyle.Angle = -45
            .ChartAreas(0).AxisX.LabelStyle.Font = New Font("Arial", 6)

        End With
        Return
    End Sub


    Private Sub griglia2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia2.CellContentClick

    End Sub


    ''' <summary>
    ''' Both grids share ScriviLarghezzaColonne, so the grid itself is passed as sender to tell them
    ''' apart.
    ''' </summary>
    Private Sub griglia2_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles griglia2.ColumnWidthChanged
        ScriviLarghezzaColonne(sender)

    End Sub

    Private Sub griglia_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellContentClick

    End Sub

    ''' <summary>
    ''' Opens the partita of the double-clicked row in Frmpartite as an existing record.
    ''' </summary>
    Private Sub griglia_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellDoubleClick
        Dim frm As Frmpartite
        ' RowIndex is -1 for the header row, so header double-clicks are ignored.
        If e.RowIndex >= 0 Then
            ' Rows whose id converts to 0 (for example an empty or total row) do not open the
            ' form.
            If CdblX(DirectCast(sender, DataGridView)("id", e.RowIndex).Value) <> 0 Then
                ' Shared flag read outside this class; it is False here because an existing
                ' partita is opened, and ToolStripButton15 sets it True.
                DaNuovaPartita = False
                frm = New Frmpartite
                ' The id is written into the dialog's idnum box before ShowDialog, so the form has
                ' it when it loads.
                frm.idnum.Text = CdblX(DirectCast(sender, DataGridView)("id", e.RowIndex).Value)
                frm.ShowDialog()
                frm.Dispose()
            End If
        End If
    End Sub

    Private Sub griglia_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellEndEdit
        ' Whatever column was edited, only the NOTE cell of the current row is written back,
        ' matching PARTITE.IDNUM to the row's ID cell; the ID value is put into the SQL as it is,
        ' without Rp.
        Conn.Execute("UPDATE PARTITE SET [NOTE]='" & Rp(griglia.CurrentRow.Cells("NOTE").Value) & "' WHERE IDNUM=" & griglia.CurrentRow.Cells("ID").Value)
    End Sub

    Private Sub griglia_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles griglia.ColumnWidthChanged
        ScriviLarghezzaColonne(sender)
    End Sub

    ''' <summary>
    ''' New partita flow: marks the context as new, opens the producer search with DaDoveVieni 2,
    ''' then redraws the chart because intake totals may have changed.
    ''' </summary>
    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        Dim f As frmanagraficaricerca

        DaNuovaPartita = True
        f = New frmanagraficaricerca
        DaDoveVieni = 2
        f.ShowDialog()
        f.Dispose()
        CreaGrafico()
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        Dim w As FrmAnagrafica

        w = New FrmAnagrafica
        w.ShowDialog()
        w.Dispose()

    End Sub

    ''' <summary>
    ''' Same search dialog and DaDoveVieni value as ToolStripButton15, but DaNuovaPartita is left as
    ''' it is and the chart is not redrawn.
    ''' </summary>
    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
        Dim f As frmanagraficaricerca
        f = New frmanagraficaricerca
        DaDoveVieni = 2
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub CodiciOperazioneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiciOperazioneToolStripMenuItem.Click
        Dim Fn As New FrmRegistroolioCodici
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub

    Private Sub AnagraficaSiloToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnagraficaSiloToolStripMenuItem.Click
        Dim Fn As New FrmRegistroolioSilos
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub

    Private Sub CreaFileExportSIANToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreaFileExportSIANToolStripMenuItem.Click
        Dim Fn As New frmRegistroOlioExport
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub

    Private Sub GestioneRegistro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GestioneRegistroToolStripMenuItem.Click
        Dim Fn As New frmRegistroOlioelenco
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub

    Private Sub TotaliSilosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotaliSilosToolStripMenuItem.Click
        Dim Fn As New frmregistroolioTotali
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the form's default instance instead of a new one, with DaDoveVieni 3; it is not
    ''' disposed here.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        DaDoveVieni = 3
        frmanagraficaricerca.ShowDialog()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        Dim f As New frmPartiteElenco
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub ParametriSIANToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametriSIANToolStripMenuItem.Click
        Dim Fn As New Frmregistrooliopar
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub

    Private Sub ContabilitàToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContabilitàToolStripMenuItem.Click
        Dim frm = New frmcontabilitaRic
        frm.ShowDialog()
        frm.Dispose()
    End Sub


    ''' <summary>
    ''' Walks every user table of the archive and replaces nulls with 0 or an empty string,
    ''' depending on column type.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Dim db As dao.Database
        Dim tab As dao.TableDef
        Dim dbENG As New dao.DBEngineClass
        Dim s As dao.QueryDef
        Dim fld As ADODB.Field
        Dim rec As New Recordset
        Dim campo As String
        Dim testo As String
        ' DAO is used only to list table names; all reading and updating goes through the ADO
        ' connection Conn.
        db = dbENG.OpenDatabase(PercorsoArchivio & "\oleifici.mmd", False, False, ";pwd=<password>")
        Me.Cursor = Cursors.WaitCursor

        ' Table names starting with "MS" are skipped, which excludes the Access system tables.
        For Each tab In db.TableDefs
            If Strings.Left(tab.Name, 2) <> "MS" Then
                ' The recordset is opened only to read its Fields collection; no rows are used.
                rec.Open("select * from [" & tab.Name & "]", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                For Each fld In rec.Fields
                    ' Fields with attribute value 16 are left untouched.
                    If (fld.Attributes <> 16) Then

                        ' Type codes up to 7 get 0 for nulls; other types except adBSTR and
                        ' adDBTimeStamp get an empty string; those two keep their nulls.
                        If fld.Type <= 7 Then
                            Try
                                ' Each update has its own empty Catch, so a column that rejects
                                ' the value does not stop the remaining columns and tables.
                                Conn.Execute("update [" & tab.Name & "] set [" & fld.Name & "] = 0 where [" & fld.Name & "] is null")
                            Catch ex As Exception
                            End Try
                        ElseIf Not (fld.Type = ADODB.DataTypeEnum.adBSTR Or fld.Type = ADODB.DataTypeEnum.adDBTimeStamp) Then
                            Try
                                Conn.Execute("update [" & tab.Name & "] set [" & fld.Name & "] ='' where [" & fld.Name & "] is null")
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                Next
                rec.Close()

            End If
        Next

        Me.Cursor = Cursors.Default
        MsgBox("Oprazione completata")
    End Sub

    Private Sub StampaRegistroFattureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaRegistroFattureToolStripMenuItem.Click
        Dim frm As New FrmFattureElenco
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    ''' <summary>Fattura immediata: lo scarico con il tipo documento già scelto; da lì il documento.</summary>
    Private Sub EmissioneFatturaDirettaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmissioneFatturaDirettaToolStripMenuItem.Click
        Dim Fn As New frmMagazzinoScarico
        Fn.tipodocumento.Text = "IMMEDIATA"
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub

    Private Sub TotaliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotaliToolStripMenuItem.Click
        Dim frm As New frmtotali
        frm.ShowDialog()
        frm.Dispose()
    End Sub


    ''' <summary>
    ''' The toolbar button reuses the menu handler, so both open the same totals form.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        TotaliToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub NuovoMovimentoAcquaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoMovimentoAcquaToolStripMenuItem.Click
        Dim Fn As New Frmacqua
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub

    Private Sub NuovoMovimentoSansaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoMovimentoSansaToolStripMenuItem.Click
        Dim Fn As New Frmsansa
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub

    Private Sub RicercaModificaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RicercaModificaToolStripMenuItem.Click
        Dim f As frmanagraficaricerca
        f = New frmanagraficaricerca
        DaDoveVieni = 1
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub DestinazioneSansaEAcquaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DestinazioneSansaEAcquaToolStripMenuItem.Click
        Dim Fn As New Frmdestinazioni
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub

    Private Sub AnagraficaArticoliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnagraficaArticoliToolStripMenuItem.Click
        Dim Fn As New frmMagazzinoAnagrafica
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub

    ''' <summary>
    ''' Clears the partite, acqua, sansa and Uscitaolio tables after a day login, a confirmation and
    ''' a file backup.
    ''' </summary>
    Private Sub ArchivioPartiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivioPartiteToolStripMenuItem.Click
        Dim f As frmlogingiorno
        f = New frmlogingiorno
        f.ShowDialog()
        f.Dispose()
        ' loginresponse is a shared flag set by the login dialog; anything but True cancels.
        If Not loginresponse = True Then
            Exit Sub
        End If

        ' DefaultButton2 makes No the default, so pressing Enter does not confirm the wipe.
        If MsgBox("Sei sicuro di voler azzerare l'archivio PARTITE?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            ' The path has no drive letter, so the backup folder is created at the root of the
            ' current drive.
            If Not Directory.Exists("\copiaole") Then
                Directory.CreateDirectory("\copiaole")
            End If
            ' The backup name is Now() as text with dots, slashes, commas and colons turned into
            ' underscores. File.Copy does not overwrite, so a second copy in the same second
            ' throws, and the deletes below are then not reached.
            File.Copy(PercorsoArchivio & "\" & NomeFileArchivio, "\copiaole\oleifici_" & Now().ToString.Replace(".", "_").Replace("/", "_").Replace(",", "_").Replace(":", "_") & ".mmd")
            ' The four deletes are separate statements with no transaction, so a failure partway
            ' leaves the earlier tables already empty.
            Conn.Execute("DELETE * FROM partite")

            Conn.Execute("DELETE * FROM acqua")

            Conn.Execute("DELETE * FROM sansa")

            Conn.Execute("DELETE * FROM Uscitaolio")
        End If
    End Sub
    ''' <summary>
    ''' Same login, backup and confirm pattern as ArchivioPartite, but only registroolio is emptied.
    ''' </summary>
    Private Sub ArchivioRegistroOlioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArchivioRegistroOlioToolStripMenuItem.Click
        Dim f As frmlogingiorno
        f = New frmlogingiorno
        f.ShowDialog()
        f.Dispose()
        If Not loginresponse = True Then
            Exit Sub
        End If
        If MsgBox("Sei sicuro di voler azzerare l'archivio REGISTRO OLIO? Le giacenze nei silos verranno azzerate. Leggere le attuali giacenze finali ed inserirle come giacenza iniziale nelle anagrafiche dei silos.", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            If Not Directory.Exists("\copiaole") Then
                Directory.CreateDirectory("\copiaole")
            End If
            ' The backup is taken before the delete, so the copy holds the register as it was.
            File.Copy(PercorsoArchivio & "\" & NomeFileArchivio, "\copiaole\oleifici_" & Now().ToString.Replace(".", "_").Replace("/", "_").Replace(",", "_").Replace(":", "_") & ".mmd")
            Conn.Execute("DELETE * FROM registroolio")
        End If
    End Sub

    Private Sub StampaElencoAnagraficaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaElencoAnagraficaToolStripMenuItem.Click
        Dim Fn As New frmAnagraficaElenco
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub

    Private Sub AdeguaSIANToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdeguaSIANToolStripMenuItem.Click
    End Sub


    ''' <summary>
    ''' Uses frmlogin1 rather than the day login; the dialog is not disposed here.
    ''' </summary>
    Private Sub OperazioniDiRegistroOlioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OperazioniDiRegistroOlioToolStripMenuItem.Click
        Dim frm As New frmlogin1
        frm.ShowDialog()
        If Not loginresponse Then Exit Sub
        If MsgBox("Sei sicuro di rendere le operazioni registro olio non 'INVIATE'. Al prossimo invio al SIAN verranno rinviate tutte?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            ' Clears the inviata flag on every register row, so later SIAN exports treat every row
            ' as not yet sent.
            Conn.Execute("update registroolio set inviata=false")
            MsgBox("Operazione completata", vbInformation)
        End If


    End Sub

    Private Sub AnagraficaProduttoriToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnagraficaProduttoriToolStripMenuItem.Click
        Dim frm As New frmlogin1
        frm.ShowDialog()
        If Not loginresponse Then Exit Sub
        If MsgBox("Sei sicuro di rendere le anagrafiche produttori non 'INVIATE'. Al prossimo invio al SIAN verranno rinviate tutte?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            ' Same as the register reset, applied to every row of produttori.
            Conn.Execute("update produttori set inviata=false")
            MsgBox("Operazione completata", vbInformation)
        End If
    End Sub

    Private Sub StampaElencoPartiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaElencoPartiteToolStripMenuItem.Click
        Dim Fn As New frmPartiteElenco
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub


    ''' <summary>
    ''' Updates the tcomuni town table from two optional Access files in PercorsoArchivio; each part
    ''' runs only if its file exists.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        Dim db As New ADODB.Connection
        Dim rec1, rec2 As New Recordset
        Me.Cursor = Cursors.WaitCursor
        If File.Exists(PercorsoArchivio & "\oleifici.xxx") Then
            Connessionestringa = "DRIVER={Microsoft Access Driver (*.mdb)};PWD=<password>;DBQ=" & PercorsoArchivio & "\oleifici.xxx"
            db.Open(Connessionestringa)
            ' Each town in the external comuni table is matched by exact name; on a match its Cap
            ' and Codice go into tcomuni's Cap and cfcomune.
            rec1.Open("select * from comuni", db, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Do Until rec1.EOF
                rec2.Open("select * from tcomuni where denominazione='" & Rp(rec1!Descrizione) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                ' Only the first matching tcomuni row is updated; names with no match are skipped,
                ' and no rows are added in this part.
                If Not rec2.BOF Then
                    rec2!Cap = rec1!Cap
                    rec2!cfcomune = rec1!Codice
                    rec2.Update()
                End If
                rec2.Close()
                rec1.MoveNext()
            Loop
            rec1.Close()
            db.Close()

        End If
        ' Second source: only rows with prov 'EE' are read and added to tcomuni when no town with
        ' that trimmed name exists.
        If File.Exists(PercorsoArchivio & "\codice.mdd") Then
            Connessionestringa = "DRIVER={Microsoft Access Driver (*.mdb)};PWD=<password>;DBQ=" & PercorsoArchivio & "\codice.mdd"
            db.Open(Connessionestringa)
            rec1.Open("select * from codice where prov='EE'", db, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            Do Until rec1.EOF
                ' The name is trimmed both here and when inserted below, so a later run finds the
                ' row it added and does not add it twice.
                rec2.Open("select * from tcomuni where denominazione='" & Trim(Rp(rec1!Citta)) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If rec2.BOF Then
                    rec2.AddNew()
                    rec2!Denominazione = Trim(rec1!Citta)
                    rec2!siglaProvincia = rec1!Prov
                    rec2!cfcomune = rec1!codice
                    ' The same codice fills both cfcomune and istatcomune.
                    rec2!istatcomune = rec1!codice

                    ' From here on, errors in this procedure are ignored, so a failed Update skips
                    ' that town and the loop goes on.
                    On Error Resume Next
                    rec2.Update()

                End If
                rec2.Close()


                rec1.MoveNext()
            Loop
            rec1.Close()

        End If
        Me.Cursor = Cursors.Default
        MsgBox("Operazione completata", vbInformation)
    End Sub

    ''' <summary>
    ''' Parametri, Progressivi and Comuni all use the same frmlogin1 gate, disposing the login form
    ''' before checking loginresponse.
    ''' </summary>
    Private Sub ParametriToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametriToolStripMenuItem1.Click
        Dim f As New frmlogin1
        f.ShowDialog()
        f.Dispose()
        If Not loginresponse = True Then
            Exit Sub
        End If
        Dim frm As New FrmParametri
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub ProgressiviToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressiviToolStripMenuItem.Click
        Dim f As New frmlogin1
        f.ShowDialog()
        f.Dispose()
        If Not loginresponse = True Then
            Exit Sub
        End If
        Dim frm As New frmprogressivi1
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub ComuniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComuniToolStripMenuItem.Click
        Dim f As New frmlogin1
        f.ShowDialog()
        f.Dispose()
        If Not loginresponse = True Then
            Exit Sub
        End If
        Dim frm As New frmcomuni
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub ScaricoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScaricoToolStripMenuItem.Click
        Dim Fn As New frmMagazzinoScarico
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub


    Private Sub CausaliMovimentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CausaliMovimentoToolStripMenuItem.Click
        Dim Fn As New frmcausalimovimento
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub


    Private Sub StoricoMovimentiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoricoMovimentiToolStripMenuItem.Click
        Dim Fn As New frmMagazzinoStorico
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub

    Private Sub ModalitàPagamentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModalitàPagamentoToolStripMenuItem.Click
        Dim Fn As New frmpagamento
        Fn.ShowDialog()
        Fn.Dispose()
    End Sub

    ''' <summary>
    ''' Opens Frmprogressivi without any login, unlike ProgressiviToolStripMenuItem, which requires
    ''' the login and opens frmprogressivi1.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click

        Dim REsult As New Frmprogressivi
        REsult.ShowDialog()

        REsult.Dispose()
    End Sub

End Class
