' On load, the form sets buffered painting, creates a sample folder, and compares a stored key
' with one computed from the app title, company name and VAT number, running a file-based trial
' check when they differ. It then sizes and fills the grid, chart and day view, shows the heading
' and match count, warns about old unsent register rows, and opens a wait dialog when the
' last-backup date is two or more days old. Activated refreshes the grid and chart each time the
' form regains focus, keeping the scroll row unless DaNuovaPartita is set.
Imports System.IO

Partial Public Class frmmenu
    Inherits System.Windows.Forms.Form

    Private Sub ConvalidaEventiEsterniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub frmmenu_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Try
            ' The refresh happens here only when instant updating is off. The first visible row is
            ' read before Riempigriglia refills the grid so the view can be scrolled back
            ' afterwards.
            If Not Parametri!aggiornamentoistantaneo Then
                Dim riga_corrente As Long = griglia.FirstDisplayedScrollingRowIndex
                Riempigriglia()
                ' FirstDisplayedScrollingRowIndex is -1 when no row is shown, so only a real row
                ' is restored. DaNuovaPartita is cleared below, so it skips the restore for one
                ' activation only.
                If Not DaNuovaPartita AndAlso riga_corrente >= 0 Then
                    griglia.FirstDisplayedScrollingRowIndex = riga_corrente
                End If
                DaNuovaPartita = False
                CreaGrafico()
            End If


        Catch ex As Exception

        End Try
        ' This call sits outside the Try, so the day view is refilled on every activation,
        ' whatever the setting and whether or not the refresh failed.
        RiempiDayView()
    End Sub

    Private Sub frmmenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or ControlStyles.DoubleBuffer, True)
        If Not Directory.Exists(My.Application.Info.DirectoryPath & "\filecampione") Then
            Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\filecampione")
        End If

        Dim rs As New ADODB.Recordset

        ' This is the only place that sets FlagDemo to False. On a mismatch the protection dialog
        ' is shown and FlagDemo keeps whatever value it already had.
        If nulloto0(Parametri!Keycodeb) <> keycode(UCase(My.Application.Info.Title & "A" & Replace(Parametri!Ragione & Parametri!PartitaIva, " ", ""))) Then
            frmProtez.ShowDialog()

        Else
            FlagDemo = False
        End If
        Dim ck As String = " "
        Dim handle As Integer = FreeFile()
        If FlagDemo Then

            Dim nomefile As String = "c:\windows\83432121.dll"
            ' On first use, the counter file is created holding Chr(31).
            If Not File.Exists(nomefile) Then

                FileOpen(handle, nomefile, OpenMode.Output, OpenAccess.Write, OpenShare.Shared, -1)

                WriteLine(handle, Chr(31))
                FileClose(handle)

            End If

            handle = FreeFile()
            FileOpen(handle, nomefile, OpenMode.Input, OpenAccess.Read, OpenShare.Shared, -1)
            ck = LineInput(handle)
            FileClose(handle)
            ' The code subtracts 31 from the first character code of the stored line. When the
            ' result exceeds 50, it shows the message and dialog, then End stops the application.
            If Asc(ck) - 31 > 50 Then
                MsgBox("Il periodo di prova è terminato. Contattare il fornitore", vbCritical)
                frmProtez.ShowDialog()
                End
            End If

            handle = FreeFile()
            FileOpen(handle, nomefile, OpenMode.Output, OpenAccess.Write, OpenShare.Shared, -1)
            ' The stored character is rewritten one code higher on each passing start.
            WriteLine(handle, Chr(Asc(ck) + 1))
            FileClose(handle)
        End If

        Try
            If nulloto0(Parametri!larghezzagrigliahome) <> 0 Then
                griglia.Width = Parametri!larghezzagrigliahome
                griglia.Left = Me.Size.Width - griglia.Size.Width

            End If
        Catch ex As Exception

        End Try
        my_top_after = DayView1.Top
        my_top_Height = DayView1.Height

        data_calendario = Today.ToShortDateString

        CreaGrafico()
        Riempigriglia()

        DayView1.StartDate = MonthCalendar1.SelectionStart
        RiempiDayView()
        ' A null or zero setting falls back to five days.
        DayView1.DaysToShow = IIf(nulloto0(Parametri!daystoshow) > 0, Parametri!daystoshow, 5)

        Dim ragione As String

        If FlagDemo Then
            ' Each & is doubled so it shows as a literal character instead of a mnemonic marker in
            ' the control text.
            ragione = Replace("Demo - (" & Asc(ck) - 31 & ") " & Parametri!Ragione, "&", "&&")

        Else
            ragione = Replace(Parametri!Ragione, "&", "&&")

        End If


        ' An empty recordset reports BOF, so one all-zero row is added first. This lets
        ' progressiv!Partita be read below.
        If progressiv.BOF Then
            progressiv.AddNew()
            progressiv.Fields(0).Value = 0
            progressiv.Fields(1).Value = 0
            progressiv.Fields(2).Value = 0
            progressiv.Fields(3).Value = 0
            progressiv.Fields(4).Value = 0
            progressiv.Fields(5).Value = 0
            progressiv.Update()
        End If
        progressiv.MoveFirst()

        t_intestazione.Text = ragione
        t_partite.Text = "Partite: " & progressiv!Partita
        ' Rows with no campaign are back-filled with the current campaign parameter.
        Conn.Execute("update RegistroOlio set campagna='" & rp(Parametri!Campagna) & "' where campagna is null")


        ' The query counts unsent rows dated more than five days before today. first() supplies
        ' one of their dates for the message.
        rs.Open("select count(*) as t,first(operazionedata) as d from registroolio where not inviata and operazionedata<date()-5", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If nulloto0(rs!t) <> 0 Then
            MsgBox("N. " & rs!T & " operazioni di registro da inviare perchè vecchie di 5 giorni (" & rs!d & ")", vbExclamation)
        End If
        rs.Close()

        leggilarghezzaColonne(griglia2)
        Dim risultato As Integer
        If Not Directory.Exists("\copiaole") Then
            Directory.CreateDirectory("\copiaole")
        End If
        ' Starting at 1000 forces the backup dialog when the file is missing or empty.
        risultato = 1000
        Dim ultima_copia As String
        If File.Exists("\copiaole\ultima.txt") Then

            handle = FreeFile()
            FileOpen(handle, "\copiaole\ultima.txt", OpenMode.Input, OpenAccess.Read, OpenShare.Shared, -1)
            If Not EOF(handle) Then
                ultima_copia = LineInput(handle)
            End If
            FileClose(handle)
            If Not String.IsNullOrEmpty(ultima_copia) Then
                risultato = DateDiff(DateInterval.Day, CDate(ultima_copia), Today)
            End If
        End If

        If risultato >= 2 Then
            frmAttendere.ShowDialog()

            ' Today's date is written only when a backup ran.
            handle = FreeFile()
            FileOpen(handle, "\copiaole\ultima.txt", OpenMode.Output, OpenAccess.Write, OpenShare.Shared, -1)
            WriteLine(handle, Today())
            FileClose(handle)
        End If

    End Sub

End Class
