' Tests of the archive's schema and seed (src/oleifici.sql) through the ADODB stand-in: the start's
' reads, the columns the code names, and frmmenu.5's "Adegua tabelle" on a fresh archive.
Imports System.Text.RegularExpressions
Imports Oleificio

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

    Private Shared Function Apri(conn As ADODB.Connection, sql As String) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        rs.Open(sql, conn, 3, 3)
        Return rs
    End Function

    ' Each named column exists, and every column has a type the forms' field loops handle.
    Private Shared Sub ColonneUsate(conn As ADODB.Connection)
        For Each riga In Usate
            Dim nomi = riga.Split(" "c), rs = Apri(conn, "select * from [" & nomi(0) & "]")
            Dim campi = rs.Fields.ToDictionary(Function(f) f.Name, Function(f) f.Type, StringComparer.OrdinalIgnoreCase)
            For Each n In nomi.Skip(1)
                Check.IsTrue(campi.ContainsKey(n), nomi(0) & "." & n)
            Next
            For Each c In campi
                Check.IsTrue({3, 4, 5, 6, 11, 135, 202, 203}.Contains(c.Value), nomi(0) & "." & c.Key & " type " & c.Value)
            Next
            rs.Close()
        Next
    End Sub

    ' Module1.Main, frmlogin and frmmenu's Load on the seed; the SIAN codes the code asks for.
    <Test>
    Public Sub AvvioSuArchivioNuovo()
        Archivio.Nuovo()
        Dim Conn = Module1.Conn, Parametri = Module1.Parametri, progressiv = Module1.progressiv
        ColonneUsate(Conn)
        Check.Equal(CStr(Today.Year), Parametri.Fields("campagna").Value, "campagna")
        Check.Equal("", Parametri.Fields("passwordentrata").Value, "empty password")
        Check.IsTrue(IsDBNull(Parametri.Fields("Keycodeb").Value), "no key")
        Check.IsTrue(Parametri!Ragione <> "" AndAlso Parametri!PartitaIva <> "" AndAlso Parametri!NCopieDoc = 1, "company")
        Check.IsFalse(Parametri!aggiornamentoistantaneo, "yes/no read bare")
        Check.IsFalse(progressiv.BOF, "campaign counters")
        For i = 0 To 5
            Check.Equal(3, progressiv.Fields(i).Type, "progressivi field " & i)
        Next
        Check.Equal("C0", Apri(Conn, "select * from registroolicodici where id=17").Fields("codice").Value, "id 17")
        Dim kg = Apri(Conn, "select * from RegistroOliCodici where codice='S1' and campiobbligatori like '%13%'").Fields("id").Value
        Check.IsFalse(kg = Apri(Conn, "select * from RegistroOliCodici where codice='S1' and campiobbligatori like '%25%'").Fields("id").Value, "two S1")
        Dim rsx = Apri(Conn, "select * from registroolio where id=0"), campi = Apri(Conn, "select * from registroolicampi")
        While Not campi.EOF
            Check.IsTrue(rsx.Fields.Any(Function(f) String.Equals(f.Name, campi!nomecampo, StringComparison.OrdinalIgnoreCase)), "nomecampo " & campi!nomecampo)
            campi.MoveNext()
        End While
        For Each t In {"IMMEDIATA", "DIFFERITA", "DDT", "FATTURASANSA"}
            Check.IsFalse(Apri(Conn, "select * from progressivi1 where tipo='" & t & "'").BOF, t)
        Next
    End Sub

    ' frmmenu.5's statements run on a fresh archive: only "already there" errors, data and columns kept.
    <Test>
    Public Sub AdeguaTabelleSuArchivioNuovo()
        Dim dir = New IO.DirectoryInfo(AppContext.BaseDirectory)
        While Not IO.File.Exists(IO.Path.Combine(dir.FullName, "src", "frmmenu.5.vb"))
            dir = dir.Parent
        End While
        Archivio.Nuovo()
        Dim Conn = Module1.Conn
        For Each m As Match In Regex.Matches(IO.File.ReadAllText(IO.Path.Combine(dir.FullName, "src", "frmmenu.5.vb")), "^\s*Conn\.Execute\(""((?:[^""]|"""")*)""\)", RegexOptions.Multiline)
            Try
                Conn.Execute(m.Groups(1).Value.Replace("""""", """"))
            Catch ex As Exception
                Check.IsTrue(Regex.IsMatch(ex.Message, "duplicate column|already exists|more than one primary key|no such constraint"), m.Groups(1).Value & ": " & ex.Message)
            End Try
        Next
        ColonneUsate(Conn)
        Dim Parametri = Apri(Conn, "select * from configurazione")
        Check.Equal(CStr(Today.Year), Parametri.Fields("campagna").Value, "campagna kept")
        Check.Equal(6, Parametri.Fields("DimCarRegOlio").Value, "DimCarRegOlio")
    End Sub
End Class
