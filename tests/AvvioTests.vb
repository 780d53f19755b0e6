' Come li unisce Module1.Main: login, controllo della chiave, load del menu (contatore di
' prova, griglia, grafico, calendario, copia di avvio), griglia home, uscita, pagina SIAN da argomento.
Imports Oleificio

Public Class AvvioTests
    <Test>
    Public Sub MenuSuArchivioNuovo()
        ' Each test starts from a new archive, so the counts and totals checked below come only
        ' from the rows this test inserts.
        Archivio.Nuovo()
        Module1.Conn.Execute("insert into produttori (idnum, cognome, nome) values (7, 'Rossi', 'Mario')")
        Module1.Conn.Execute("insert into partite (idnum, progressivo, campagna, idproduttore, databoll, olivekg, oliokg) values (3, 1, '" & Today.Year & "', 7, date(), 12750, 1800)")
        Module1.Conn.Execute("insert into chiamatehome (idcliente, motivo, dataappuntamento, orainizio, orafine) values (7, 'consegna olive', date(), '09:00', '10:00')")
        IO.Directory.CreateDirectory("/copiaole")
        ' The last copy is dated well in the past, so loading the menu must make a startup copy
        ' and rewrite this file with today's date.
        IO.File.WriteAllText("/copiaole/ultima.txt", "#2020-01-01#" & vbCrLf)
        Dim copie = IO.Directory.GetFiles("c:/copiaole").Length
        Using d As New Dialoghi()
            Dim m = ApriMenu(d)
            Check.Equal("Demo - (4) " & Module1.Parametri!Ragione, m.t_intestazione.Text, "stato")
            ' The counter keeps its value in its first character as Chr(31 + n), so after this
            ' load it must read n = 5.
            Check.Equal(Chr(31 + 5), IO.File.ReadAllText(Contatore)(0), "contatore +1")
            Check.Equal(1, m.griglia.RowCount, "righe")
            Check.Equal("Rossi Mario", m.griglia("cognomenome", 0).Value, "produttore")
            Check.Equal(12750.0, m.griglia("olivekg", 0).Value, "kg olive")
            ' The partita of 12750 kg appears in the chart as a single point of 12, so the
            ' fraction of a tonne is left out.
            Check.Equal(12, m.Chart1.Series(0).Points.Single().Y, "grafico in tonnellate")
            Dim appuntamenti As List(Of Calendar.Appointment) = Nothing
            ' The handler keeps the list that the view asks for when it redraws, so the Refresh
            ' below fills appuntamenti.
            AddHandler m.DayView1.ResolveAppointments, Sub(s, a) appuntamenti = a.Appointments
            m.DayView1.Refresh()
            Check.Equal("Rossi Mario consegna olive", appuntamenti.Single().Title, "calendario")
            Check.Equal(copie + 1, IO.Directory.GetFiles("c:/copiaole").Length, "copia di avvio")
            Check.Equal(Today, CDate(IO.File.ReadAllText("/copiaole/ultima.txt").Trim.Trim("#"c)), "ultima copia")
            m.EsciToolStripMenuItem.PerformClick()
            ' Esci must dispose of the menu as well as hide it.
            Check.IsTrue(m.IsDisposed, "Esci chiude")
        End Using
        ' Started again a day after the last copy, the menu makes none and keeps that copy's date.
        IO.File.WriteAllText("/copiaole/ultima.txt", "#" & Format(Today.AddDays(-1), "yyyy-MM-dd") & "#" & vbCrLf)
        copie = IO.Directory.GetFiles("c:/copiaole").Length
        Using d As New Dialoghi()
            ApriMenu(d).EsciToolStripMenuItem.PerformClick()
        End Using
        Check.Equal(copie, IO.Directory.GetFiles("c:/copiaole").Length, "nessuna copia")
        Check.Equal(Today.AddDays(-1), CDate(IO.File.ReadAllText("/copiaole/ultima.txt").Trim.Trim("#"c)), "ultima copia il giorno prima")
    End Sub

    ' Oltre il limite di prova il load avvisa, mostra frmProtez e chiude il programma (End): in un
    ' processo figlio, che rilancia questo test.
    <Test>
    Public Sub ProvaOltreIlLimite()
        ' This branch runs only in the child process started below, where the load is expected to
        ' end the whole process.
        If Environment.GetEnvironmentVariable("OLEIFICIO_FIGLIO") = "1" Then
            Archivio.Nuovo()
            ' Every 100 ms the timer looks for a visible frmProtez, writes the captured messages
            ' to standard output for the parent to read, and then closes it.
            Using d As New Dialoghi(), t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       For Each f In Application.OpenForms.OfType(Of frmProtez).Where(Function(x) x.Visible).ToList()
                                           Console.WriteLine("MSG " & String.Join("|", d.Messaggi))
                                           f.Close()
                                       Next
                                   End Sub
                t.Start()
                Call New frmmenu().Show()
            End Using
            ' Reaching this line means the load did not end the process, and the runner then
            ' reports the test as passed, which the parent checks against.
            Return
        End If
        ' The counter is set above the trial limit before the same test is started again in the
        ' child.
        ScriviContatore(51)
        Dim psi As New ProcessStartInfo(Process.GetCurrentProcess().MainModule.FileName, """" & GetType(AvvioTests).Assembly.Location & """ AvvioTests.ProvaOltreIlLimite") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        psi.EnvironmentVariables("OLEIFICIO_FIGLIO") = "1"
        ' Both streams are read asynchronously, so a full output buffer cannot block the child
        ' before it exits.
        Dim p = Process.Start(psi), uscita = p.StandardOutput.ReadToEndAsync(), errori = p.StandardError.ReadToEndAsync()
        If Not p.WaitForExit(60000) Then p.Kill()
        ' The counter is read before it is reset to 0, so later tests do not start past the limit.
        Dim letto = IO.File.ReadAllText(Contatore)(0)
        ScriviContatore(0)
        Check.IsTrue(uscita.Result.Contains("MSG Il periodo di prova"), "avviso: " & uscita.Result)
        Check.IsFalse(uscita.Result.Contains(" passed"), "il programma finisce nel load")
        ' Past the limit the load does not increase the counter, so it still reads 51.
        Check.Equal(Chr(31 + 51), letto, "contatore fermo")
    End Sub

    ' La griglia home: filtro produttore con riga dei totali, "A" ricarica, nota scritta in partite,
    ' larghezze delle colonne tenute.
    <Test>
    Public Sub GrigliaHome()
        Archivio.Nuovo()
        Module1.Conn.Execute("insert into produttori (idnum, cognome, nome) values (7, 'Rossi', 'Mario')")
        Module1.Conn.Execute("insert into partite (idnum, progressivo, campagna, idproduttore, databoll, olivekg) values (3, 1, '" & Today.Year & "', 7, date(), 500)")
        Using d As New Dialoghi()
            Dim m = ApriMenu(d)
            ' No producer matches, so the only row left is the totals row.
            m.FiltroProduttore.Text = "Bianchi"
            Check.Equal(1, m.griglia.RowCount, "solo totali")
            ' The lower-case filter still matches Rossi, so the match ignores case.
            m.FiltroProduttore.Text = "ross"
            Module1.Conn.Execute("insert into partite (idnum, progressivo, campagna, idproduttore, databoll, olivekg) values (4, 2, '" & Today.Year & "', 7, date(), 250)")
            m.Button1.PerformClick()
            ' The partite 3 and 4 fill rows 0 and 1, and row 2 is their total, 500 + 250 = 750.
            Check.Equal(750.0, m.griglia("olivekg", 2).Value, "totale del produttore")
            ' Row 1 is the partita with idnum 3, as the query below shows.
            Digita(m.griglia, "note", 1, "ritira sabato")
            Check.Equal("ritira sabato", Archivio.Valore("select note from partite where idnum=3"), "nota")
            m.griglia.Columns("cognomenome").Width = 234
            m.Button1.PerformClick()
            Check.Equal(234, m.griglia.Columns("cognomenome").Width, "larghezza")
            m.Close()
        End Using
    End Sub

    ' Login (frmlogin) e attivazione (frmProtez) rifiutano password e key-code errati.
    <Test>
    Public Sub PasswordEKeyCodeErrati()
        Archivio.Nuovo()
        Module1.Parametri!passwordentrata = "segreta"
        Module1.Parametri.Update()
        ' The flag is cleared first, so only the OK with the right password below can set it.
        Module1.loginresponse = False
        Dim l As New frmlogin
        l.Show()
        l.PasswordTextBox.Text = "sbagliata"
        l.OK.PerformClick()
        Check.Equal("Password errata", l.passwordresponse.Text, "password errata")
        Check.IsFalse(Module1.loginresponse, "non entra")
        l.PasswordTextBox.Text = "segreta"
        l.OK.PerformClick()
        Check.IsTrue(Module1.loginresponse AndAlso l.IsDisposed, "entra")
        Dim k As New frmProtez
        k.Show()
        k.Keycodeb.Text = "123456789012"
        Using d As New Dialoghi()
            ' The click runs inside Dialoghi, which captures the message box instead of waiting
            ' for a user.
            k.btn_ok.PerformClick()
            Check.Equal("Key-code non corretto", d.Messaggi.Single(), "key errata")
        End Using
        ' A rejected key-code writes nothing to keycodeb and the program stays in demo mode.
        Check.IsTrue(IsDBNull(Archivio.Valore("select keycodeb from configurazione")) AndAlso Module1.FlagDemo, "resta in demo")
        k.Close()
    End Sub

    ' Con un argomento Main apre frmsianweb su quella pagina (WebBrowser qui non mostra nulla).
    <Test>
    Public Sub SianWebSuUnaPagina()
        Archivio.Nuovo()
        Using d As New Dialoghi()
            ' The handler is registered before ShowDialog, so the modal form is closed and the
            ' call returns.
            d.Su("frmsianweb", Sub(f) f.Close())
            Dim v4 As New frmsianweb
            v4.mypagina = "https://www.sian.it/SSLicqrfportaleolio/menu/switch.do?codiItem=REGI_INSE"
            v4.ShowDialog()
            v4.Dispose()
        End Using
    End Sub
End Class
