' Tests of the archive's schema and seed (src/oleifici.sql) through the ADODB stand-in: the start's
' reads, the columns the code names, and frmmenu.AdeguaTabelle's "Adegua tabelle" on a fresh archive.
Imports Oleificio

''' <summary>
''' Every test here runs on a freshly built archive. One of them also reruns itself in a child
''' process.
''' </summary>
Public Class SchemaTests
    ' Columns the code's SQL and field names use, a few for each table.
    Private Shared ReadOnly Usate As String() = {
        "configurazione ragione partitaiva keycodeb campagna passwordentrata ncopiedoc città telefono cuaa idstabilimento daystoshow larghezzagrigliahome aggiornamentoistantaneo spargimentog9 idsansificio stampaintestazione dimcarregolio sansaperc iniziocopia2",
        "progressivi partita ricevuta bollaacqua bollasansa numautofattolio carnumautofattolio carnumbollacqua giacenzasansa prezzomolitura aliquotaivaolio campagna",
        "progressivi1 id tipo lettera numero prezzo aliquota",
        "produttori idnum cognome nome indirizzo città provincia codicefiscale partitaiva codicenazione statoditta tipologiasoggetto codicesoggettosian socio emissionefattura",
        "partite idnum progressivo campagna idproduttore tipopartita numbolle databoll olivekg oliokg datalavo numfattu numautofattolio contenitore oliodepositato note duefasi",
        "registroolio id idpartita operazionenumero operazionedata giustificativonumero codiceoperazione idcodiceoperazione oliocarico olioscarico confezionatoscarico lotto inviata definitivo campagna rigaexport4",
        "registroolicodici id codice descrizione campiobbligatori categoriaolio", "registroolicampi codice descrizione nomecampo",
        "anagraficasilos id codice capacità giacenzainiziale codicecategoriaolio origineolive flagbiologico flagprimaspremituraafreddo contoterzi",
        "acqua idnum data numbolletta quantità destinazione campagna", "sansa idnum data numbolletta quantità destinazione campagna",
        "destinazione codice destinatario1 destinatario4 luogo1 causaletrasporto", "tcomuni idcomune denominazione siglaprovincia cap cfcomune",
        "statiesteri codice paese", "statiesterialfa codice paese", "fatture id data numero tipo imponibile imposta idpartita",
        "fatture1 id tipodocumento numdoc lettera datadoc idanagrafica idpagamento aliquota4 iva4 prezziivainclusa luogodestinazione",
        "fatturedett id idfattura descrizione quantita prezzo codiceiva", "vendite id idarticolo quantita prezzo cassan sottocassan",
        "magazzinoanagrafica id codice quantità codiceiva", "storico idarticolo progvendita tipodocumento", "causalimovimento id descrizione segno",
        "partitario id iddocumento idanagrafica numdoc tipodocumento nrata", "partitariopagam idpartita importo",
        "pagamento codice nrate tiposcadenza1 scadenzagg decorrenza frequenzagg contanti", "codiceiva codice aliquota descrizione tipo",
        "contabilità id data conto clifor entrata uscita", "chiamatehome id identificativopc dataappuntamento orainizio colore idcliente",
        "larghezzacolonne codice descrizione", "comandisql descrizione", "clienti id nominativo città contrada"}

    ''' <summary>
    ''' Cursor type 3 and lock type 3 are adOpenStatic and adLockOptimistic, which give an updatable
    ''' recordset that reports BOF/EOF. The caller closes it.
    ''' </summary>
    Private Shared Function Apri(conn As ADODB.Connection, sql As String) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        rs.Open(sql, conn, 3, 3)
        Return rs
    End Function

    ' Each named column exists, and every column has a type the forms' field loops handle.
    Private Shared Sub ColonneUsate(conn As ADODB.Connection)
        For Each riga In Usate
            ' The first word of each Usate entry is the table name, and the rest are its columns.
            ' The brackets let table names be used as they stand.
            Dim nomi = riga.Split(" "c), rs = Apri(conn, "select * from [" & nomi(0) & "]")
            ' The case-insensitive comparer lets the mixed-case names used in code, such as
            ' DimCarRegOlio, match the stored columns.
            Dim campi = rs.Fields.ToDictionary(Function(f) f.Name, Function(f) f.Type, StringComparer.OrdinalIgnoreCase)
            For Each n In nomi.Skip(1)
                Check.IsTrue(campi.ContainsKey(n), nomi(0) & "." & n)
            Next
            For Each c In campi
                ' These are ADO type codes: 3 integer, 4 single, 5 double, 6 currency, 11 boolean,
                ' 135 timestamp, 202 and 203 text and memo. A column of any other type fails with
                ' its table, name and code.
                Check.IsTrue({3, 4, 5, 6, 11, 135, 202, 203}.Contains(c.Value), nomi(0) & "." & c.Key & " type " & c.Value)
            Next
            rs.Close()
        Next
    End Sub

    ' Module1.Main, frmlogin and frmmenu's Load on the seed; the SIAN codes the code asks for.
    <Test>
    Public Sub AvvioSuArchivioNuovo()
        Archivio.Nuovo()
        ' These are the globals Archivio.Nuovo leaves open, read as the program's start reads
        ' them.
        Dim Conn = Module1.Conn, Parametri = Module1.Parametri, progressiv = Module1.progressiv
        ColonneUsate(Conn)
        Check.Equal(CStr(Today.Year), Parametri.Fields("campagna").Value, "campagna")
        Check.Equal("", Parametri.Fields("passwordentrata").Value, "empty password")
        Check.IsTrue(IsDBNull(Parametri.Fields("Keycodeb").Value), "no key")
        Check.IsTrue(Parametri!Ragione <> "" AndAlso Parametri!PartitaIva <> "" AndAlso Parametri!NCopieDoc = 1, "company")
        ' A yes/no column read directly must convert to False.
        Check.IsFalse(Parametri!aggiornamentoistantaneo, "yes/no read bare")
        Check.IsFalse(progressiv.BOF, "campaign counters")
        ' The first six progressivi fields must be type 3 (adInteger).
        For i = 0 To 5
            Check.Equal(3, progressiv.Fields(i).Type, "progressivi field " & i)
        Next
        Check.Equal("C0", Apri(Conn, "select * from registroolicodici where id=17").Fields("codice").Value, "id 17")
        ' The seed holds two S1 codes, told apart by 13 or 25 in campiobbligatori, and they must
        ' have different ids.
        Dim kg = Apri(Conn, "select * from RegistroOliCodici where codice='S1' and campiobbligatori like '%13%'").Fields("id").Value
        Check.IsFalse(kg = Apri(Conn, "select * from RegistroOliCodici where codice='S1' and campiobbligatori like '%25%'").Fields("id").Value, "two S1")
        ' Selecting id=0 returns no rows but still lists the fields. Every nomecampo in
        ' registroolicampi must name one of them, ignoring case.
        Dim rsx = Apri(Conn, "select * from registroolio where id=0"), campi = Apri(Conn, "select * from registroolicampi")
        While Not campi.EOF
            Check.IsTrue(rsx.Fields.Any(Function(f) String.Equals(f.Name, campi!nomecampo, StringComparison.OrdinalIgnoreCase)), "nomecampo " & campi!nomecampo)
            campi.MoveNext()
        End While
        ' One progressivi1 counter row must exist for each document type.
        For Each t In {"IMMEDIATA", "DIFFERITA", "DDT", "FATTURASANSA"}
            Check.IsFalse(Apri(Conn, "select * from progressivi1 where tipo='" & t & "'").BOF, t)
        Next
    End Sub

    ' frmmenu.AdeguaTabelle's "Adegua tabelle" on a fresh archive with importoleificio beside it, in a child process
    ' (it ends with End): the missing reference table is copied in, data, columns and relation kept;
    ' then "Compatta database".
    <Test>
    Public Sub AdeguaTabelleSuArchivioNuovo()
        ' When OLEIFICIO_ADEGUA is set, this is the child run. The menu item ends with End, which
        ' would stop the test runner, so only the child presses it and then returns.
        Dim figlio = Environment.GetEnvironmentVariable("OLEIFICIO_ADEGUA")
        If figlio IsNot Nothing Then
            Archivio.Nuovo()
            Module1.PercorsoArchivio = figlio
            Using d As New Dialoghi()
                Call New frmmenu().AdeguaTabelleToolStripMenuItem.PerformClick()
            End Using
            Return
        End If
        Dim dir = Archivio.Nuovo()
        ' The copy still holds statiesterialfa, which is then dropped from the main archive, so
        ' the adjustment has a missing table to fetch from importoleificio.mdb.
        IO.File.Copy(dir & "/oleifici.mmd", dir & "/importoleificio.mdb")
        Module1.Conn.Execute("drop table statiesterialfa")
        ' Partita 3 and an invoice pointing at it later show whether the partite–fatture relation
        ' survives the rebuild.
        Module1.Conn.Execute("insert into partite (idnum, progressivo, campagna) values (3, 1, '" & Today.Year & "')")
        Module1.Conn.Execute("insert into fatture (idpartita) values (3)")
        ' The connection is closed so the child process can open and rewrite the archive file.
        Module1.Conn.Close()
        ' The current executable is started again with this test assembly and the name of this one
        ' test, and its standard output is captured.
        Dim psi As New ProcessStartInfo(Process.GetCurrentProcess().MainModule.FileName, """" & GetType(SchemaTests).Assembly.Location & """ SchemaTests.AdeguaTabelleSuArchivioNuovo") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("OLEIFICIO_ADEGUA") = dir
        Dim p = Process.Start(psi), uscita = p.StandardOutput.ReadToEndAsync()
        If Not p.WaitForExit(120000) Then p.Kill()
        ' If the child printed " passed", the test returned normally, meaning the End after the
        ' message was never reached.
        Check.IsFalse(uscita.Result.Contains(" passed"), "End dopo il messaggio: " & uscita.Result)
        ' The archive is reopened to inspect what the child left.
        Module1.Conn.Open(Module1.Connessionestringa)
        Dim Conn = Module1.Conn
        ColonneUsate(Conn)
        Dim Parametri = Apri(Conn, "select * from configurazione")
        Check.Equal(CStr(Today.Year), Parametri.Fields("campagna").Value, "campagna kept")
        Check.Equal(6, Parametri.Fields("DimCarRegOlio").Value, "DimCarRegOlio")
        ' All three countries must come from the copied statiesterialfa.
        Check.Equal(3, Archivio.Valore("select count(*) from statiesterialfa where paese in ('Francia', 'Germania', 'Grecia')"), "importoleificio")
        Conn.Execute("delete * from partite where idnum=3")
        ' Deleting partita 3 must also remove its invoice through the kept relation, leaving no
        ' rows in fatture.
        Check.Equal(0, Archivio.Valore("select count(*) from fatture"), "relazione partitafattura")
        ' "Compatta database" gives back the space the rebuilt tables left.
        Dim prima = New IO.FileInfo(dir & "/oleifici.mmd").Length
        Using d As New Dialoghi()
            Call New frmmenu().ToolStripMenuItem14.PerformClick()
            Check.Equal("Operazione completata", d.Messaggi.Single(), "compatta")
        End Using
        Check.IsTrue(New IO.FileInfo(dir & "/oleifici.mmd").Length < prima, "compattato")
    End Sub
End Class
