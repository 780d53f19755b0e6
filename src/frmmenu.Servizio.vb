Imports System.Net
Imports System.IO
Imports Microsoft.Win32
Imports System.Globalization
Imports Calendar
Imports ADODB

Partial Public Class frmmenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Menu and toolbar handlers of the main form: most open a dialog modally and dispose it when
    ''' it closes, while others run bulk deletes or updates on the shared connection Conn after a
    ''' Yes/No confirmation. The self-update path starts an asynchronous download on myWebClient,
    ''' whose progress and completion events drive ProgressBar1 and then hand over to a batch script
    ''' before the process ends. The calendar part keeps the in-memory list m_Appointments:
    ''' RiempiDayView loads it from chiamatehome, ResolveAppointments filters it for the view, and
    ''' the selection and move handlers keep idchiamata current and write changed times back. The
    ''' reprint handlers collect distinct batch ids from the selected cells of griglia and print
    ''' each one through a new Frmpartite.
    ''' </summary>
    Private Sub AechivioDocumentiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AechivioDocumentiToolStripMenuItem.Click
        Dim ris As New frmRichiamaRistampa
        ris.ShowDialog()
        ris.Dispose()
    End Sub

    Private Sub CodiciIvaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiciIvaToolStripMenuItem.Click
        Dim ris As New frmCodiceIva
        ris.ShowDialog()
        ris.Dispose()
    End Sub

    Private Sub ModelloFatturaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelloFatturaToolStripMenuItem.Click
        Dim ris As New frmparametriModuli()
        ris.ShowDialog()
        ris.Dispose()
    End Sub

    Private Sub NuovaSchedaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovaSchedaToolStripMenuItem.Click
        Dim ris As New FrmAnagrafica
        ris.ShowDialog()
        ris.Dispose()
    End Sub

    Private Sub ListaVenditeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListaVenditeToolStripMenuItem.Click
        ' DefaultButton2 makes No the default answer, so pressing Enter does not empty vendite;
        ' the delete removes every row, whatever the season.
        If MsgBox("Sei sicuro di voler azzerare la lista vendite?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            Conn.Execute("DELETE * FROM vendite")
        End If
    End Sub

    Private Sub StampaFatturaSansaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaFatturaSansaToolStripMenuItem.Click
        Dim ris As New Frmsansafattura
        ris.ShowDialog()
        ris.Dispose()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        ' Opens the same dialog the startup code shows when the last backup is two or more days
        ' old, but here it runs on demand; the message appears only after the dialog closes.
        frmAttendere.ShowDialog()
        MsgBox("Operazione completata", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        ' Compatta l'archivio con il mezzo del suo motore (VACUUM: riscrive il file senza lo spazio libero).
        Me.Cursor = Cursors.WaitCursor
        Conn.Execute("VACUUM")
        Me.Cursor = Cursors.Default
        MsgBox("Operazione completata", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        ' The wait cursor is set before the question; on No it is reset here, and on Yes it stays
        ' until the completion handler resets it.
        Cursor = Cursors.WaitCursor

        ' A maximum of 100 matches ProgressPercentage, which runs from 0 to 100.
        ProgressBar1.Maximum = 100

        If MsgBox("Confermi l'aggiornamento del software?. E' necessaria una connessione ad internet. Continuare?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
            Cursor = Cursors.Default
            Exit Sub
        End If
        Dim urlroot As String = "http://www.aggiornamenti.example/2306/"
        ' The file name is the entry assembly's name plus ".exe"; for "prog.exe", dropping the
        ' last character and adding "_" gives the download target "prog.ex_" beside the running
        ' program.
        Dim nome As String = Reflection.Assembly.GetEntryAssembly.GetName.Name & ".exe"
        ' DownloadFileAsync returns at once, so this handler ends here; progress and completion
        ' arrive through the two myWebClient handlers below.
        myWebClient.DownloadFileAsync(New System.Uri(urlroot & nome), Application.StartupPath + "\" & nome.Substring(0, nome.Length - 1) & "_")

    End Sub
    Private Sub WC_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles myWebClient.DownloadProgressChanged
        ProgressBar1.Value = e.ProgressPercentage

    End Sub
    Private Sub WC_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles myWebClient.DownloadFileCompleted
        ' Only a download that finished without error and was not cancelled goes on to the swap;
        ' any other outcome resets the cursor and shows the failure message.
        If e.Error Is Nothing AndAlso Not e.Cancelled Then
            Cursor = Cursors.Default
            Dim nome As String = Reflection.Assembly.GetEntryAssembly.GetName.Name & ".exe"
            'Spostamento file da aratmp a programma
            Dim tmp As String = ""
            ' The first pause waits for a key press, giving this process time to end before xcopy
            ' overwrites its executable.
            tmp &= "pause" & vbCrLf

            ' xcopy copies the "_" file over the program's executable, and /y overwrites without
            ' asking; the second pause keeps the window open so its output can be read.
            tmp &= "xcopy """ & Application.StartupPath & "\" & nome.Substring(0, nome.Length - 1) & "_""" & " """ & Application.StartupPath & "\" & nome & """ /y" & vbCrLf

            tmp &= "pause" & vbCrLf


            IO.File.WriteAllText(My.Application.Info.DirectoryPath & "\aggiorna.cmd", tmp)

            ' After the script starts, End stops the application at once, so no further form
            ' events or cleanup run.
            Process.Start(My.Application.Info.DirectoryPath & "\aggiorna.cmd", tmp)
            End

        Else
            Cursor = Cursors.Default
            MsgBox("Download dell'aggiornamento non riuscito", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click

        Dim ris As New frmlogingiorno
        ris.ShowDialog()
        ris.Dispose()
        ' The wipe goes ahead only when loginresponse is True after the login dialog closes.
        If loginresponse = False Then Exit Sub

        If MsgBox("Sei sicuro di voler azzerare l'archivio fatture?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

            If Not System.IO.Directory.Exists("\copiaole") Then System.IO.Directory.CreateDirectory("\copiaole")
            ' The archive is copied before anything is deleted; Now's '.', '/', ',' and ':' become
            ' '_' (a time such as 10:15:30 becomes 10_15_30). If the copy throws, the DELETE below
            ' never runs.
            System.IO.File.Copy(PercorsoArchivio & "\" & NomeFileArchivio, "\copiaole\oleifici_" & Now.ToString.Replace(".", "_").Replace("/", "_").Replace(",", "_").Replace(":", "_") & ".mmd")

            ' Removes every invoice row, in all seasons.
            Conn.Execute("DELETE * FROM fatture")

        End If

    End Sub

    Private Sub ToolStripButton3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Apre la cartella col programma del desktop (xdg-open: Process.Start di una cartella non la
        ' apre sotto Mono).
        If IO.Directory.Exists(PercorsoArchivio & "\export") Then Process.Start("xdg-open", """" & PercorsoArchivio & "/export""")
    End Sub

    Private Sub CalcoloCodiceFiscaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalcoloCodiceFiscaleToolStripMenuItem.Click
        Dim ris As New FormCF_genera()
        ris.ShowDialog()
        ris.Dispose()
    End Sub
    Private Sub StampaFatturaAcquaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Rebuilds the grids and then the chart, like the Activated handler but whether or not
        ' instant updating is on.
        Riempigriglia()
        CreaGrafico()
    End Sub



    Private Sub FiltroProduttore_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroProduttore.TextChanged
        ' Each keystroke requeries, since Riempigriglia rebuilds the grids with the name prefix
        ' filter.
        Riempigriglia()
    End Sub


    Private Sub EstrattoContoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TestoG1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AutomaticoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutomaticoToolStripMenuItem.Click
        Dim ris As New frmlogingiorno
        ris.ShowDialog()
        ris.Dispose()

        If loginresponse = False Then Exit Sub

        If MsgBox("Sei sicuro di voler azzerare gli archivi correnti?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

            If Not System.IO.Directory.Exists("\copiaole") Then System.IO.Directory.CreateDirectory("\copiaole")
            ' Same copy-before-delete step as the invoice reset, with the same naming of the copy.
            System.IO.File.Copy(PercorsoArchivio & "\" & NomeFileArchivio, "\copiaole\oleifici_" & Now.ToString.Replace(".", "_").Replace("/", "_").Replace(",", "_").Replace(":", "_") & ".mmd")

            ' Seven tables are cleared in all seasons; produttori, anagraficasilos and progressivi
            ' are not touched here.
            Conn.Execute("DELETE * FROM partite")
            Conn.Execute("DELETE * FROM acqua")
            Conn.Execute("DELETE * FROM sansa")
            Conn.Execute("DELETE * FROM Uscitaolio")
            Conn.Execute("DELETE * FROM registroolio")
            Conn.Execute("DELETE * FROM storico")
            Conn.Execute("DELETE * FROM vendite")

        End If

        ' This question is asked even when the wipe above was declined, so the season can be
        ' changed without deleting data.
        If MsgBox("Cambiare la campagna corrente in " & Today.Year & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

            Parametri("campagna").Value = Today.Year
            Parametri.Update()

            Dim rsi As New Recordset
            ' Counter rows of the year before Today.Year are moved to the new season by rewriting
            ' campagna, so numbering carries on unless the next step resets it.
            rsi.Open("select * from progressivi where campagna='" & Today.Year - 1 & "'", Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            While Not rsi.EOF

                rsi("campagna").Value = Today.Year
                rsi.Update()
                rsi.MoveNext()

            End While
            rsi.Close()

        End If


        ' Resetting is left to frmprogressivi1, which is opened only on Yes.
        If MsgBox("Azzerare i progressivi?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

            Dim frm As New frmprogressivi1()
            frm.ShowDialog()
            frm.Dispose()

        End If

        MsgBox("Fatto", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)

    End Sub

    Private Sub RitampaFattureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RitampaFattureToolStripMenuItem.Click


        Dim ultimafattura As Integer
        ' The array holds indices 0 to 10000; ultimafattura is the last filled index, so -1 means
        ' empty.
        Dim fattrec(10000) As Long
        ultimafattura = -1
        ' Cells(0) is the hidden id column, so several selected cells in one row yield one id.
        ' Example: three cells in the row with id 7 and one in the row with id 9 leave two entries
        ' and ultimafattura = 1.
        For ru As Integer = griglia.SelectedCells.Count - 1 To 0 Step -1
            Dim trovato As Boolean = False

            ' A linear search over the ids found so far; with ultimafattura at -1 the loop body
            ' does not run.
            For rii As Integer = 0 To ultimafattura
                If griglia.Rows(griglia.SelectedCells(ru).RowIndex).Cells(0).Value = fattrec(rii) Then
                    trovato = True
                    Exit For
                End If
            Next
            If trovato = False Then
                ultimafattura += 1
                fattrec(ultimafattura) = griglia.Rows(griglia.SelectedCells(ru).RowIndex).Cells(0).Value
            End If
        Next

        ' ultimafattura + 1 is the number of distinct batches; with nothing selected it is 0, and
        ' Yes prints nothing before the completion message.
        If MsgBox("Attenzione, n. " & ultimafattura + 1 & " documenti verranno stampati. Continuare?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            For ru As Integer = 0 To ultimafattura
                ' Each id gets its own Frmpartite, which is never shown: idnum is set and the
                ' print handler is called directly, then the form is disposed.
                Dim ris As New Frmpartite
                ris.idnum.Text = fattrec(ru)
                ris.btn_stampa_fattura_Click(sender, e)
                ris.Dispose()
            Next
            MsgBox("Operazione completata", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        End If

    End Sub

    Private Sub RistampaDDTOlioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RistampaDDTOlioToolStripMenuItem.Click


        Dim ultimafattura As Integer
        Dim fattrec(10000) As Long
        ultimafattura = -1
        ' Same distinct-id collection as the invoice reprint; only the print call below differs.
        For ru As Integer = griglia.SelectedCells.Count - 1 To 0 Step -1
            Dim trovato As Boolean = False

            For rii As Integer = 0 To ultimafattura
                If griglia.Rows(griglia.SelectedCells(ru).RowIndex).Cells(0).Value = fattrec(rii) Then
                    trovato = True
                    Exit For
                End If
            Next
            If trovato = False Then
                ultimafattura += 1
                fattrec(ultimafattura) = griglia.Rows(griglia.SelectedCells(ru).RowIndex).Cells(0).Value
            End If
        Next

        If MsgBox("Attenzione, n. " & ultimafattura + 1 & " documenti verranno stampati. Continuare?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            For ru As Integer = 0 To ultimafattura
                Dim ris As New Frmpartite
                ris.idnum.Text = fattrec(ru)
                ' Calls the oil DDT print handler instead of the invoice one.
                ris.btn_stampaddtolio_click(sender, e)
                ris.Dispose()
            Next
            MsgBox("Operazione completata", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        End If

    End Sub

    Private Sub ServizioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServizioToolStripMenuItem.Click
    End Sub

    Private Sub TuttiIProduttoInConvenzionaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TuttiIProduttoInConvenzionaleToolStripMenuItem.Click
        If MsgBox("Assegnare a tutti i clienti la spunta 'Convenzionale'?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' Applies to every producer row, with no filter.
            Conn.Execute("update produttori set flagconvenzionale=true")
            MsgBox("Fatto", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        Dim ris As New FrmConfezionamento()
        ris.ShowDialog()
        ris.Dispose()
    End Sub

    Private Sub TuttiIProduttoriAOrigineOlive1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TuttiIProduttoriAOrigineOlive1ToolStripMenuItem.Click
        If MsgBox("Assegnare a tutti i clienti OrigineOlive=1?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' Three separate updates on every producer row; each sets one field to a fixed value.
            Conn.Execute("update produttori set origineolive=1")
            Conn.Execute("update produttori set statoditta='IT-Nazionale'")
            Conn.Execute("update produttori set tipologiasoggetto='OL-Olivicultore'")

            MsgBox("Fatto", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub TutteLePartiteAOrigineOlive1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TutteLePartiteAOrigineOlive1ToolStripMenuItem.Click
        If MsgBox("Assegnare a tutte le partite OrigineOlive=1?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Conn.Execute("update partite set origineolive=1")
            ' Order matters: every batch is first set to 1, then DOP batches are raised to 12;
            ' swapping the two lines would leave every batch at 1.
            Conn.Execute("update partite set origineolive=12 where flagdopconvenzionale or flagdopbiologico")
            ' Batches flagged as organic DOP also get the general organic flag.
            Conn.Execute("update partite set flagbiologico=true  where flagdopbiologico")

            MsgBox("Fatto", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub TuttiISilosAOrigineOlive1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TuttiISilosAOrigineOlive1ToolStripMenuItem.Click
        If MsgBox("Assegnare a tutti i silos OrigineOlive=1?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            Conn.Execute("update anagraficasilos set origineolive=1")
            Conn.Execute("update anagraficasilos set flagconvenzionale=true")
            ' As for batches, every silo is set to 1 and convenzionale first, then DOP silos are
            ' overridden to 12.
            Conn.Execute("update anagraficasilos set origineolive=12 where flagdopconvenzionale or flagdopbiologico")
            Conn.Execute("update anagraficasilos set flagbiologico=true  where flagdopbiologico")

            MsgBox("Fatto", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub DayView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DayView1.DoubleClick

    End Sub

    Private Sub DayView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DayView1.MouseDoubleClick
        Dim gg As New frmchiamate2
        ' GetTimeAt gives the time slot under the pointer; its date and start time fill the
        ' dialog, and the end is 30 minutes later, e.g. a 09:00 slot gives 09:30.
        gg.dataappuntamento.Text = CDate(DayView1.GetTimeAt(e.X, e.Y).ToString).ToShortDateString
        gg.orainizio.Text = CDate(DayView1.GetTimeAt(e.X, e.Y).ToString).ToShortTimeString
        gg.orafine.Text = DateAdd(DateInterval.Minute, 30, CDate(DayView1.GetTimeAt(e.X, e.Y).ToString)).ToShortTimeString
        ' idchiamata holds the id set by SelectionChanged, which is 0 when no appointment is
        ' selected.
        gg.id.Text = idchiamata
        gg.ShowDialog()
        gg.Dispose()
        ' Reloads from the database so changes made in the dialog appear in the view.
        RiempiDayView()
    End Sub

    Private Sub RiempiDayView()
        Dim rsagenda As New Recordset
        Dim db1 As String
        Dim appo As Appointment
        ' The list is cleared first, so each call rebuilds it entirely from chiamatehome.
        m_Appointments.Clear()
        db1 = ""
        ' The left join keeps appointments without a matching producer, and isdate drops rows with
        ' no usable date.
        db1 = "select *,chiamatehome.id as chiamate_id  from chiamatehome left join produttori on produttori.idnum=chiamatehome.idcliente where isdate(dataappuntamento)"
        db1 &= " and dataappuntamento>=datevalue('" & DayView1.StartDate & "')"
        ' Both bounds are inclusive, so the window covers StartDate and the seven following days,
        ' eight days in all.
        db1 &= " and dataappuntamento<=datevalue('" & DateAdd(DateInterval.Day, 7, DayView1.StartDate) & "')"
        db1 &= " order by dataappuntamento"
        rsagenda.Open(db1, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        Dim colore As System.Drawing.Color

        While Not rsagenda.EOF
            appo = New Appointment

            ' Times may be stored with '.' as separator; replacing it makes "9.30" parse as
            ' "9:30".
            appo.StartDate = CDate(rsagenda("dataappuntamento").Value & " " & rsagenda("orainizio").Value.ToString.Replace(".", ":"))
            appo.EndDate = CDate(rsagenda("dataappuntamento").Value & " " & rsagenda("orafine").Value.ToString.Replace(".", ":"))
            appo.Title = rsagenda("cognome").Value & " " & rsagenda("nome").Value & " " & rsagenda("MOTIVO").Value
            appo.Id = rsagenda("chiamate_id").Value
            ' colore is read as a single ARGB integer.
            appo.Color = Color.FromArgb(rsagenda("colore").Value)
            m_Appointments.Add(appo)
            rsagenda.MoveNext()
        End While
        rsagenda.Close()

        DayView1.Refresh()
    End Sub

    Private Sub DayView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DayView1.MouseMove

    End Sub

    ''' <summary>
    ''' Nothing here writes the new appointment to chiamatehome, so the next RiempiDayView, which
    ''' clears the list, removes it.
    ''' </summary>
    Private Sub DayView1_NewAppointment(ByVal sender As Object, ByVal args As Calendar.NewAppointmentEventArgs) Handles DayView1.NewAppointment
        Dim appo As New Appointment
        appo.StartDate = args.StartDate
        appo.EndDate = args.EndDate
        appo.Title = args.Title
        m_Appointments.Add(appo)
    End Sub

    Private Sub DayView1_AppoinmentMove(ByVal sender As Object, ByVal e As Calendar.AppointmentEventArgs) Handles DayView1.AppoinmentMove
        Dim rs As New Recordset
        ' When nothing is selected, idchiamata keeps its previous value and the updates target
        ' that id.
        If Not IsNothing(DayView1.SelectedAppointment) Then idchiamata = DayView1.SelectedAppointment.Id
        ' Three separate updates: start time and end time as "hour:minute" strings from
        ' FormatoOra, then the date taken from the new start.
        Conn.Execute("update chiamatehome set orainizio='" & FormatoOra(e.Appointment.StartDate) & "' where id=" & mylibreria.CdblX(idchiamata))
        Conn.Execute("update chiamatehome set orafine='" & FormatoOra(e.Appointment.EndDate) & "' where id=" & mylibreria.CdblX(idchiamata))
        Conn.Execute("update chiamatehome set dataappuntamento=datevalue('" & e.Appointment.StartDate.ToShortDateString & "')  where id=" & mylibreria.CdblX(idchiamata))

    End Sub

    Private Sub DayView1_ResolveAppointments(ByVal sender As Object, ByVal args As Calendar.ResolveAppointmentsEventArgs) Handles DayView1.ResolveAppointments
        Dim appointments As New List(Of Appointment)()

        For Each appo As Appointment In m_Appointments
            ' Only the start is tested, inclusive at both ends, so an appointment that starts
            ' before args.StartDate is left out even if it ends inside the range.
            If DateTime.Compare(appo.StartDate, args.StartDate) >= 0 And DateTime.Compare(appo.StartDate, args.EndDate) <= 0 Then
                appointments.Add(appo)
            End If
        Next

        args.Appointments = appointments
    End Sub

    Private Sub DayView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DayView1.SelectionChanged
        ' Reset to 0 first so that clearing the selection leaves no stale id for the move and
        ' double-click handlers.
        idchiamata = 0
        If Not IsNothing(DayView1.SelectedAppointment) Then idchiamata = DayView1.SelectedAppointment.Id

    End Sub

    ''' <summary>
    ''' Joins the hour and the minute, each passed through giust with "0" and 2, with ':' between
    ''' them.
    ''' </summary>
    Private Function FormatoOra(ByVal data As Date) As String
        If IsDate(data) Then Return giust(data.Hour, "0", 2) & ":" & giust(data.Minute, "0", 2)
    End Function

    Private Sub DayView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DayView1.Click

    End Sub


    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        Dim xx As New FrmElenco()
        ' The main grid is passed with the new form's grid to DuplicaGriglia before the dialog
        ' opens.
        DuplicaGriglia(griglia, xx.griglia)

        xx.ShowDialog()
        xx.Dispose()
    End Sub
End Class
