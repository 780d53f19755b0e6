' As the Servizio menu joins them: the archive sent to the FTP site and a library file
' fetched from it, the season change behind the day-and-month password, the advanced console.
Imports Oleificio

Public Class ServizioTests
    ' The code's FTP site served from this machine (shared/DESIGN.md): its name points here through
    ' /etc/hosts and pyftpdlib serves radice with the code's user and password.
    Private Shared Function ServerFtp(radice As String) As Process
        Const nome = "ftp.softwarehouse.example"
        If Not IO.File.ReadAllLines("/etc/hosts").Any(Function(r) r.Split({" "c, vbTab(0)}, StringSplitOptions.RemoveEmptyEntries).Skip(1).Contains(nome)) Then
            IO.File.AppendAllText("/etc/hosts", "127.0.0.21 " & nome & vbLf)
        End If
        Dim ip = Net.Dns.GetHostAddresses(nome)(0).ToString()
        Dim p = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i " & ip & " -p 21 -w -d """ & radice & """ -u FTP_USERNAME -P FTP_PASSWORD") With {.UseShellExecute = False, .RedirectStandardError = True})
        p.BeginErrorReadLine()
        For i = 1 To 100
            Try
                Using c As New Net.Sockets.TcpClient(ip, 21)
                    Exit For
                End Using
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Check.IsFalse(p.HasExited, "server FTP su " & ip)
        Return p
    End Function

    ' "Upload archivio su server ftp" sends a copy of the archive under a dated name with the VAT
    ' number; "Download library" > "Importoleificio" fetches the file into the program's folder.
    <Test>
    Public Sub FtpInvioEScarico()
        Dim dir = Archivio.Nuovo(), sito = dir & "/ftp/softwarehouse.example"
        IO.Directory.CreateDirectory(sito & "/3_uploadwelvovik")
        IO.Directory.CreateDirectory(sito & "/2306")
        IO.File.WriteAllText(sito & "/2306/importoleificio.mdb", "tabelle di riferimento")
        Dim server = ServerFtp(dir & "/ftp"), scaricato = My.Application.Info.DirectoryPath & "/importoleificio.mdb"
        Try
            Using d As New Dialoghi()
                Dim m As New frmmenu
                m.ToolStripMenuItem22.PerformClick()
                m.ImportoleificioToolStripMenuItem.PerformClick()
                Check.Equal("Confermi l'invio del file archivio su server in ftp?|Operazione completata|Operazione completata", String.Join("|", d.Messaggi))
            End Using
            Dim inviato = IO.Directory.GetFiles(sito & "/3_uploadwelvovik").Single()
            Check.IsTrue(inviato Like "*_##############_" & Module1.Parametri!partitaiva & ".mmd", inviato)
            Check.IsTrue(IO.File.ReadAllBytes(dir & "/oleifici.mmd").SequenceEqual(IO.File.ReadAllBytes(inviato)), "copia dell'archivio")
            Check.Equal("tabelle di riferimento", IO.File.ReadAllText(scaricato), "scaricato")
        Finally
            server.Kill()
            IO.File.Delete(scaricato)
        End Try
    End Sub

    ' "Automatico": a wrong day-and-month password keeps everything; the right one copies the archive
    ' into \copiaole, empties the campaign's tables and moves configuration and counters to this year.
    <Test>
    Public Sub CambioCampagna()
        Archivio.Nuovo()
        Dim tabelle = {"partite", "acqua", "sansa", "uscitaolio", "registroolio", "storico", "vendite"}
        For Each t In tabelle
            Module1.Conn.Execute("insert into " & t & " default values")
        Next
        Module1.Conn.Execute("update progressivi set campagna='" & Today.Year - 1 & "'")
        Dim righe = Function() tabelle.Sum(Function(t) CInt(Archivio.Valore("select count(*) from " & t)))
        Dim copie = Function() If(IO.Directory.Exists("/copiaole"), IO.Directory.GetFiles("/copiaole", "oleifici_*.mmd").OrderBy(Function(f) IO.File.GetLastWriteTime(f)).ToList(), New List(Of String))
        Dim prima = copie().Count, m As New frmmenu
        For Each pw In {"0000", Today.Day & "" & Today.Month}
            Using d As New Dialoghi(MsgBoxResult.Yes, MsgBoxResult.Yes, MsgBoxResult.No)
                d.Su("frmlogingiorno", Sub(f)
                                           Dim l = DirectCast(f, frmlogingiorno)
                                           l.PasswordTextBox.Text = pw
                                           l.OK.PerformClick()
                                           If Not l.IsDisposed AndAlso l.Visible Then l.Cancel.PerformClick()
                                       End Sub)
                m.AutomaticoToolStripMenuItem.PerformClick()
                If pw = "0000" Then
                    Check.Equal(0, d.Messaggi.Count, "nessuna domanda")
                    Check.Equal(7, righe(), "archivi intatti")
                    Check.Equal(prima, copie().Count, "nessuna copia")
                End If
            End Using
        Next
        Check.Equal(0, righe(), "archivi azzerati")
        Check.Equal(CStr(Today.Year), Archivio.Valore("select campagna from progressivi"), "progressivi")
        Check.Equal(prima + 1, copie().Count, "copia")
        Dim copia As New ADODB.Connection
        copia.Open("DRIVER={Microsoft Access Driver (*.mdb)};DBQ=" & copie().Last())
        Dim rs As New ADODB.Recordset
        rs.Open("select count(*) from partite", copia, 3, 3)
        Check.Equal(1, rs.Fields(0).Value, "partite nella copia")
        copia.Close()
    End Sub

    ' "Avanzate" behind the password "ole": the typed statement runs and is logged in comandisql,
    ' a failing one is logged and its error shown; the chosen table's rows in frmAvanzateGriglia;
    ' a table imported from an archive that lacks it stays as it was.
    <Test>
    Public Sub ConsoleAvanzata()
        Dim dir = Archivio.Nuovo()
        Module1.Conn.Execute("insert into produttori (idnum, cognome) values (7, 'Rossi')")
        IO.File.Copy(dir & "/oleifici.mmd", dir & "/altro.mmd")
        Process.Start(New ProcessStartInfo("sqlite3", """" & dir & "/altro.mmd"" ""drop table comandisql""") With {.UseShellExecute = False}).WaitForExit()
        Dim griglia As Object = Nothing
        Using d As New Dialoghi()
            d.Su("frmlogin1", Sub(f)
                                  DirectCast(f, frmlogin1).PasswordTextBox.Text = "ole"
                                  DirectCast(f, frmlogin1).OK.PerformClick()
                              End Sub)
            d.Su("frmAvanzateGriglia", Sub(f)
                                           griglia = DirectCast(f, frmAvanzateGriglia).Griglia.Rows(0).Cells("cognome").Value
                                           f.Close()
                                       End Sub)
            ' Its buttons open dialogs of their own: pressed from the form's loop, not from Dialoghi's.
            d.Su("FrmAvanzate", Sub(f) f.BeginInvoke(New Action(Sub()
                                                                    Dim a = DirectCast(f, FrmAvanzate)
                                                                    a.stringa.Text = "update produttori set cognome='D''Amico' where idnum=7"
                                                                    a.Button1.PerformClick()
                                                                    a.stringa.Text = "update produttori set cognome=1 where nessuna=2"
                                                                    a.Button1.PerformClick()
                                                                    a.ListBox2.SelectedItem = "produttori"
                                                                    a.Button2.PerformClick()
                                                                    a.OpenFileDialog1.InitialDirectory = dir
                                                                    d.Scegli(a.OpenFileDialog1, dir & "/altro.mmd")
                                                                    a.tabellaimport.Text = "comandisql"
                                                                    ' An error it lets through would stop here in Mono's exception dialog.
                                                                    Try
                                                                        a.Button4.PerformClick()
                                                                    Catch ex As Exception
                                                                        d.Messaggi.Add(ex.Message)
                                                                    End Try
                                                                    a.Close()
                                                                End Sub)))
            Call New frmmenu().ToolStripMenuItem3.PerformClick()
            Check.Equal("Fatto", d.Messaggi(0), "eseguita")
            Check.IsTrue(d.Messaggi(1).Contains("nessuna"), "errore: " & d.Messaggi(1))
            Check.IsTrue(d.Messaggi(2).Contains("comandisql"), "importazione: " & d.Messaggi(2))
        End Using
        Check.Equal("D'Amico", Archivio.Valore("select cognome from produttori where idnum=7"), "aggiornato")
        Check.Equal("D'Amico", griglia, "griglia")
        Check.Equal(2, Archivio.Valore("select count(*) from comandisql"), "registrate")
        Check.Equal("update produttori set cognome='D''Amico' where idnum=7", Archivio.Valore("select descrizione from comandisql where descrizione like '%Amico%'"), "registrata")
    End Sub
    ' "Copia di sicurezza interna" copies the archive into c:\copiaole each time it is chosen,
    ' also twice in one session.
    <Test>
    Public Sub CopiaDiSicurezzaDueVolte()
        Archivio.Nuovo()
        Dim prima = IO.Directory.GetFiles("c:/copiaole").Length
        Using d As New Dialoghi()
            Dim m As New frmmenu
            m.ToolStripMenuItem13.PerformClick()
            m.ToolStripMenuItem13.PerformClick()
            Check.Equal("Operazione completata|Operazione completata", String.Join("|", d.Messaggi))
        End Using
        Check.Equal(prima + 2, IO.Directory.GetFiles("c:/copiaole").Length, "due copie")
    End Sub
End Class
