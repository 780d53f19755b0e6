' Upgrades the schema of the Access archive found at PercorsoArchivio and NomeFileArchivio, and
' then ends the application. The click handler closes Conn and reopens it on that file. If
' importoleificio.mdb sits in the same folder, it copies a set of invoice and lookup tables from
' it. It then sends a long fixed sequence of CREATE TABLE, ALTER TABLE, UPDATE and DELETE
' statements through Conn. On Error Resume Next is set before the import, so any statement that
' fails (for example because the table, column, index or constraint already exists) is skipped and
' the next one runs, which lets the routine be run again on archives at any stage. The one
' relation, partite to fatture, is built through a separate DAO connection to the same file, after
' Conn has added the key, column and index it needs.
Partial Public Class frmmenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Menu handler that does the whole upgrade in one pass. Statement order matters: a table must
    ''' exist before its ALTERs succeed, and partite must have unique idnum values before its
    ''' primary key and relation can be added. Nothing is read back, so the only feedback is the
    ''' closing message.
    ''' </summary>
    Private Sub AdeguaTabelleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdeguaTabelleToolStripMenuItem.Click


        ' The wait cursor stays on for every statement below and is restored only just before the
        ' completion message.
        Me.Cursor = Cursors.WaitCursor

        ' Conn is reopened on the archive file so that every later Execute targets it. These steps
        ' come before On Error Resume Next, so an error from Close or Open is raised rather than
        ' skipped.
        Conn.Close()

        ' The file path is the folder and file name joined with a backslash, e.g. folder C:\dati
        ' and name arch.mdb give DBQ=C:\dati\arch.mdb. The PWD part supplies the archive password
        ' to the ODBC driver.
        Connessionestringa = "DRIVER={Microsoft Access Driver (*.mdb)};" &
                                                            "PWD=123;" &
                                                            "DBQ=" & PercorsoArchivio & "\" & NomeFileArchivio


        Conn.Open(Connessionestringa)

        ' From here on every runtime error is ignored and execution continues with the next
        ' statement. This is what makes re-adding an existing column or re-creating an existing
        ' table harmless. It also means a misspelled statement fails silently.
        On Error Resume Next

        ' The import source must be in the same folder as the archive; if it is absent the whole
        ' copy block is skipped.
        Dim pathimport As String = PercorsoArchivio & "\importoleificio.mdb"

        If IO.File.Exists(pathimport) Then

            ' The bracketed prefix makes Jet read the table from the external file, using the same
            ' password. SELECT INTO creates a new local table from its rows, so when a table with
            ' that name already exists in the archive the statement errors and is skipped, leaving
            ' the local data untouched.
            Conn.Execute("select * into fatture1 from [;database=" & pathimport & ";pwd=123].fatture1")
            Conn.Execute("select * into fatturedett from [;database=" & pathimport & ";pwd=123].fatturedett")
            Conn.Execute("select * into causalimovimento from [;database=" & pathimport & ";pwd=123].causalimovimento")
            Conn.Execute("select * into codiceiva from [;database=" & pathimport & ";pwd=123].codiceiva")
            Conn.Execute("select * into pagamento from [;database=" & pathimport & ";pwd=123].pagamento")
            Conn.Execute("select * into progressivi1 from [;database=" & pathimport & ";pwd=123].progressivi1")


            ' These three lookup tables come from the same source. tcomuni is cleaned further down
            ' after all imports and column changes.
            Conn.Execute("select * into tcomuni from [;database=" & pathimport & ";pwd=123].tcomuni")
            Conn.Execute("select * into statiesteri from [;database=" & pathimport & ";pwd=123].statiesteri")
            Conn.Execute("select * into statiesterialfa from [;database=" & pathimport & ";pwd=123].statiesterialfa")


        End If

        ' From here on columns are added one by one. Each ADD COLUMN either creates the column or
        ' fails harmlessly because it already exists, so an existing column keeps its current type
        ' unless a later ALTER COLUMN changes it.
        Conn.Execute("alter table partite add column [numeroentrataolive] text(255)")
        Conn.Execute("alter table partite add column [Origineolive] text(255)")

        Conn.Execute("alter table partite add column [Descrizionerestituzioneolio] text(255)")

        Conn.Execute("alter table configurazione add column [Descrizionerestituzioneolioestrattoafreddo] text(255)")

        Conn.Execute("alter table configurazione add column [descrizioneacquistoolivebiologiche] text(255)")
        Conn.Execute("alter table partite add column [descrizioneacquistoolivebiologiche] text(255)")


        Conn.Execute("alter table partite add column [totaleimportoolio] currency")
        Conn.Execute("alter table partite add column [totalesansamolenda] currency")


        Conn.Execute("alter table partite add column [numdocbollaproduttore] text(50)")
        Conn.Execute("alter table partite add column [contrada] text(255)")
        Conn.Execute("alter table partite add column [CONTENITORE] text(50)")
        Conn.Execute("alter table partite add column [CONTENITORE1] text(50)")
        Conn.Execute("alter table partite add column [CONTENITOREmolenda] text(50)")
        ' single columns hold floating-point quantities, while the money-like columns above use
        ' currency.
        Conn.Execute("alter table partite add column [oliodepositato] single")
        Conn.Execute("alter table partite add column [oliodepositato1] single")
        Conn.Execute("alter table partite add column [oliodepositatomolenda] single")

        Conn.Execute("alter table partite add column [causale] text(50)")
        Conn.Execute("alter table partite add column [causale1] text(50)")
        Conn.Execute("alter table partite add column datapagamentoolio datetime")
        Conn.Execute("alter table partite add column notepagamentoolio text(255)")
        Conn.Execute("alter table partite add column importopagamentoolio currency")
        Conn.Execute("alter table progressivi add column prezzomolitura2 currency")
        Conn.Execute("alter table produttori add column prezzomolitura2 bit")
        Conn.Execute("alter table configurazione add column [conteggiogiornaliero] bit")
        Conn.Execute("alter table progressivi add column [prezzooliobiologico] currency")

        Conn.Execute("alter table produttori add column [email] text(50) null")
        Conn.Execute("alter table produttori add column [codicesoggettosian] integer")
        Conn.Execute("alter table produttori add column [NrSilosAssegnato] text(50) null")
        ' Created before the first ALTER on registroolio so that those ALTERs have a target; Jet
        ' table names are not case-sensitive. In an archive that already has the table, this
        ' create fails and the later ALTERs extend the existing table. The quantity columns start
        ' as integer and are changed to currency further down.
        Conn.Execute("create table RegistroOlio ( id autoincrement CONSTRAINT id PRIMARY KEY, idpartita long, operazioneNumero integer, OperazioneData datetime, GiustificativoNumero text(50) null, GiustificativoData datetime, CodiceOperazione text(50) null, IdProduttore long, FornitoreDestinatario text(200) null, CodiceFiscale text(50) null, OliveCarico integer, OliveScarico integer, RecipienteDiStoccaggio text(50) null, RecipienteDiStoccaggioDiDestinazione text(50) null, oliocarico integer, olioscarico integer, lotto text(50) null, SfusoCarico integer, SfusoScarico integer, ConfezionatoCarico integer, ConfezionatoScarico integer, Perdite integer, Noteregistro text(255) null)")
        Conn.Execute("alter table registroolio add column [oliospecifico] text(50)")

        ' An ALTER COLUMN after the ADD forces the type on archives where the column existed
        ' before with another type; on a fresh column it only restates the same type. The same
        ' add-then-alter pattern recurs below, e.g. for origineolive and dataraccoltaolive.
        Conn.Execute("alter table produttori alter column [codicesoggettosian] integer")

        Conn.Execute("alter table fatturedett alter column [descrizione] memo")
        ' vendite is created only further down, so in an archive without it this change fails here
        ' and the table is created with text(255). The memo type then applies when the handler
        ' runs again.
        Conn.Execute("alter table vendite alter column [descrizione] memo")
        Conn.Execute("alter table fatturedett add column [codice] text(255)")
        Conn.Execute("alter table fatturedett alter column [um] text(40)")

        Conn.Execute("alter table partite alter column [note] text(255)")
        Conn.Execute("alter table partite alter column [Descrizioneaggiuntivafattura] text(255)")
        Conn.Execute("alter table partite alter column [descrizione2riga] text(255)")

        Conn.Execute("alter table partite add column idproduttorecollegata long")
        Conn.Execute("alter table partite add column NumFattOliocollegata text(50) null")
        Conn.Execute("alter table partite add column NumAutofattOliocollegata integer")

        Conn.Execute("alter table partite add column Olioacquistatoctrasferimento single")
        Conn.Execute("alter table partite add column prezzooliomolenda currency")
        Conn.Execute("alter table partite add column prezzoolio currency")
        Conn.Execute("alter table partite add column prezzoolive currency")
        Conn.Execute("alter table partite add column totaleacquistoolive currency")
        Conn.Execute("alter table partite add column temperatura text(50)")

        Conn.Execute("alter table configurazione add column temperatura text(50)")
        Conn.Execute("alter table configurazione add column spargimentog9 bit")

        Conn.Execute("alter table configurazione add column Origineolivespecifica text(50)")

        Conn.Execute("alter table configurazione add column nomeutentesian text(50)")
        Conn.Execute("alter table configurazione add column passwordsian text(50)")

        Conn.Execute("alter table registroolio add column rigaexport1 text(255)")
        Conn.Execute("alter table registroolio add column rigaexport2 text(255)")
        Conn.Execute("alter table registroolio add column rigaexport3 text(255)")
        Conn.Execute("alter table registroolio add column rigaexport4 text(255)")
        Conn.Execute("alter table registroolio add column oliospecificodopo text(255)")
        Conn.Execute("alter table registroolio add column sansacarico single")
        Conn.Execute("alter table registroolio add column sansascarico single")
        Conn.Execute("alter table registroolio add column idstabilimentoprovenienza text(50)")

        Conn.Execute("alter table registroolio add column codicesoggettosian integer")

        ' Changes an existing partite column in place; Jet converts the stored values to single.
        Conn.Execute("alter table partite alter column sansaprodotta single")

        Conn.Execute("alter table registroolio add column biologico bit")
        Conn.Execute("alter table registroolio add column biologicodopo bit")
        Conn.Execute("alter table registroolio add column estrattoafreddo bit")
        Conn.Execute("alter table registroolio add column estrattoafreddodopo bit")
        Conn.Execute("alter table registroolio add column inconversione bit")
        Conn.Execute("alter table registroolio add column inconversionedopo bit")
        Conn.Execute("alter table registroolio add column etichetta bit")
        Conn.Execute("alter table registroolio add column etichettadopo bit")
        Conn.Execute("alter table RegistroOlio add column contoterzi bit")
        Conn.Execute("alter table RegistroOlio add column spremituraafreddo bit")
        Conn.Execute("alter table RegistroOlio add column spremituraafreddodopo bit")
        Conn.Execute("alter table RegistroOlio add column dataraccoltaolive text(50)")
        Conn.Execute("alter table RegistroOlio add column datamolituraolive text(50)")
        Conn.Execute("alter table RegistroOlio add column annata text(4)")
        Conn.Execute("alter table RegistroOlio add column Capacitaconfezione single")
        Conn.Execute("alter table RegistroOlio add column Seriecollarinidal text(50)")
        Conn.Execute("alter table RegistroOlio add column Seriecollarinial text(50)")
        Conn.Execute("alter table RegistroOlio add column datacertificato datetime")
        Conn.Execute("alter table RegistroOlio add column numerocertificato text(50)")
        ' These restate the types just given by the ADDs above, so tables that already had these
        ' columns end up with the same types.
        Conn.Execute("alter table RegistroOlio alter column dataraccoltaolive text(50)")
        Conn.Execute("alter table RegistroOlio alter column datamolituraolive text(50)")
        Conn.Execute("alter table RegistroOlio alter column annata text(4)")
        Conn.Execute("alter table produttori alter column provincia text(50)")
        Conn.Execute("alter table produttori alter column cap text(50)")
        Conn.Execute("alter table configurazione add column estrattoafreddo bit")
        ' Names differing only in case refer to the same column in Jet, so repeats such as
        ' CONTENITOREMOLENDA and estrattoafreddo in partite fail on the later attempt. The ALTER
        ' that follows still sets the type.
        Conn.Execute("alter table partite add column estrattoafreddo bit")
        Conn.Execute("alter table partite add column CONTENITOREMOLENDA text(50)")
        Conn.Execute("alter table partite alter column CONTENITOREMOLENDA text(50)")
        Conn.Execute("alter table configurazione add column Descrizioneautofatturacollegata text(255) null")
        Conn.Execute("alter table configurazione add column larghezzagrigliahome integer")
        Conn.Execute("alter table configurazione add column archiviocollegato text(255) null")
        Conn.Execute("alter table configurazione add column Fatturamodulomarginex single")
        Conn.Execute("alter table configurazione add column Fatturamodulomarginey single")
        Conn.Execute("alter table configurazione add column Fatturamoduloscalax single")
        Conn.Execute("alter table configurazione add column Fatturamoduloscalay single")
        Conn.Execute("alter table configurazione add column daystoshow integer")
        Conn.Execute("alter table configurazione add column annotazioneautofatturasansa text(255) null")
        Conn.Execute("alter table produttori add column cellulare text(255) null")
        Conn.Execute("alter table produttori add column origineolive integer")

        Conn.Execute("alter table partite add column origineolive integer")
        Conn.Execute("alter table anagraficasilos add column origineolive integer")
        Conn.Execute("alter table anagraficasilos add column flaginconversione bit")

        Conn.Execute("alter table produttori alter column origineolive integer")

        Conn.Execute("alter table partite alter column origineolive integer")
        Conn.Execute("alter table anagraficasilos alter column origineolive integer")
        Conn.Execute("alter table anagraficasilos add column contoterzi bit")
        Conn.Execute("alter table anagraficasilos add column flagconvenzionale bit")

        Conn.Execute("alter table partite add column flagbiologico bit")
        Conn.Execute("alter table partite add column flagconvenzionale bit")
        Conn.Execute("alter table partite add column flaginconversione bit")

        Conn.Execute("alter table produttori add column flagbiologico bit")
        Conn.Execute("alter table produttori add column flaginconversione bit")
        Conn.Execute("alter table produttori add column flagconvenzionale bit")
        Conn.Execute("alter table produttori add column flagdopbiologico bit")
        Conn.Execute("alter table produttori add column flagdopconvenzionale bit")
        Conn.Execute("alter table configurazione add column idsansificio long")
        Conn.Execute("alter table configurazione add column Nonselezionaretipoolioinpartita bit")
        Conn.Execute("alter table configurazione add column tuttiinregistroolio bit")
        Conn.Execute("alter table configurazione add column Aggiornamentoistantaneo bit")
        Conn.Execute("alter table configurazione add column Descrizionerestituzioneoliobiologico text(100) null")
        ' The column is first added as text(100) and then widened, so both new and older archives
        ' end with text(255).
        Conn.Execute("alter table configurazione alter column Descrizionerestituzioneoliobiologico text(255) null")
        Conn.Execute("alter table partite alter column Descrizione2riga text(255) null")
        Conn.Execute("alter table partite add column biologico bit")
        Conn.Execute("alter table partite add column estrattoafreddo bit")

        Conn.Execute("alter table partite add column categoriaolio integer")
        ' oliodepositato was already added to partite earlier in this run, so this repeat is
        ' skipped.
        Conn.Execute("alter table partite add column oliodepositato single")


        Conn.Execute("alter table produttori add column forzainviosian bit")
        Conn.Execute("alter table produttori add column luogodestinazione text(255) null")
        Conn.Execute("alter table progressivi add column giacenzasansa single")
        ' Gives contabilità an autoincrement primary key; an archive that already has an Id column
        ' in it skips this.
        Conn.Execute("alter table contabilità add column Id autoincrement CONSTRAINT id PRIMARY KEY")


        Conn.Execute("alter table registroolio add column iddocumento long")
        ' partitario holds document lines with an instalment number and due date, and
        ' partitariopagam holds dated payment amounts keyed by idpartita. No constraint links the
        ' two tables here.
        Conn.Execute("create table partitario (Id autoincrement CONSTRAINT id PRIMARY KEY,iddocumento long,idanagrafica long,tipo text(50) null,data datetime,numdoc text(50) null,orario text(50) null,tipodocumento text(50) null,totaledoc currency,nrata integer,scadenza datetime,totale currency,[note] text(255) null)")
        Conn.Execute("create table partitariopagam (Id autoincrement CONSTRAINT id PRIMARY KEY,idpartita long,data datetime,importo currency)")

        Conn.Execute("create table storico (Id autoincrement CONSTRAINT id PRIMARY KEY,idarticolo long,descrizione text(255) null,idmovimento long,data datetime,ora text(20) null,datadoc datetime,numerodoc text(50) null,um text(10) null,quantita single,costo currency,prezzo currency,PROGVENDITA LONG,codiceiva integer,[note] text(255) null,idcliente long)")

        Conn.Execute("alter table storico add column tipodocumento text(255) null")


        ' When vendite already exists this create fails, and only the separate ADD and ALTER
        ' statements shape it.
        Conn.Execute("create table vendite (Id autoincrement CONSTRAINT id PRIMARY KEY,tipo integer,idarticolo long,descrizione text(255) null,quantita single,um text(10) null,prezzo currency,costo currency,codiceiva integer, sconto1 single,sconto2 single,prezzointero currency,cassan integer,sottocassan integer)")

        ' The same definition is issued again further down; after the first success every repeat
        ' errors and is skipped.
        Conn.Execute("create table larghezzacolonne (Id autoincrement CONSTRAINT id PRIMARY KEY,codice long,descrizione text (255) null)")


        ' Created with um text(20); the later ADD of um is skipped for tables made here. It takes
        ' effect only where an older magazzinoanagrafica lacked the column.
        Conn.Execute("create table magazzinoanagrafica (Id autoincrement CONSTRAINT id PRIMARY KEY,codice  text(50) null,descrizione text (255) null,costo currency,prezzo currency,quantità single,categoria text(255) null,codiceiva integer,um text(20) null)")

        Conn.Execute("alter table magazzinoanagrafica add column um_r_o text(50) null")
        Conn.Execute("alter table magazzinoanagrafica add column quantitaequivalente single")


        Conn.Execute("alter table magazzinoanagrafica alter column codice text(50) null")

        Conn.Execute("alter table vendite add column codice text(50) null")

        Conn.Execute("alter table fatture1 add column luogodestinazione text(255) null")

        ' The same lotto and scadenza columns, with the same types, are added to fatturedett,
        ' vendite and storico.
        Conn.Execute("alter table fatturedett add column lotto text(100) null")
        Conn.Execute("alter table fatturedett add column scadenza datetime")

        Conn.Execute("alter table vendite add column lotto text(100) null")
        Conn.Execute("alter table vendite add column scadenza datetime")

        Conn.Execute("alter table storico add column lotto text(100) null")
        Conn.Execute("alter table storico add column scadenza datetime")

        ' totalesansamolenda was already added above, so only the other columns in this group can
        ' be new at this point.
        Conn.Execute("alter table partite add column totalesansamolenda currency")
        Conn.Execute("alter table partite add column Tot_ac_olio_sa_mol currency")
        Conn.Execute("alter table partite add column chk_Variazionenoteintestata bit")
        Conn.Execute("alter table partite add column noteintestata memo")
        Conn.Execute("alter table partite add column contenitoremolitura text(50)")
        Conn.Execute("alter table anagraficasilos alter column giacenzainiziale single")
        Conn.Execute("alter table configurazione add column descrizionedop text(255)")
        Conn.Execute("alter table magazzinoanagrafica add column um text(50) null")
        Conn.Execute("create table larghezzacolonne (Id autoincrement CONSTRAINT id PRIMARY KEY,codice long,descrizione text (255) null)")
        Conn.Execute("alter table contabilità add column entrataf currency ")
        Conn.Execute("alter table contabilità add column uscitaf currency ")
        Conn.Execute("alter table contabilità alter  column note1 text(255) null ")
        Conn.Execute("alter table configurazione add column versione text(100) null")

        Conn.Execute("alter table configurazione add column scaricoflash bit")
        Conn.Execute("alter table configurazione add column tipoattivita text(255) null")

        Conn.Execute("alter table configurazione add column dichiarazionefascicoloaziendale memo")
        Conn.Execute("alter table configurazione alter column dichiarazionefascicoloaziendale memo")

        ' Trimming runs before the prefix match on the next line, so leading blanks in imported
        ' names do not stop that row from matching.
        Conn.Execute("update tcomuni set denominazione= trim(denominazione)")
        Conn.Execute("update tcomuni set cap='90015' where denominazione like 'Cefalù%'")

        Conn.Execute("create table chiamatehome (Id autoincrement CONSTRAINT id PRIMARY KEY, identificativopc long, datachiamata datetime, orachiamata text(255), statochiamata long, estena bit, inlaboratorio bit, preventivo bit, urgente bit, manutenzioneordinaria bit, chiusa bit, [idtipointervento] long, [idcliente] long, [motivo] text(255), idtecnico long, dataappuntamento datetime, orainizio text(255), orafine text(255), colore long, noteaggiuntive text(255) )")

        Conn.Execute("alter table produttori add column contrada text(255) null")

        Conn.Execute("alter table configurazione add column autofatturasansaautomatica bit")

        ' myr is only used inside the block that builds the relation, where it is replaced by the
        ' object CreateRelation returns.
        Dim myr As New DAO.Relation

        ' fatture.idpartita must exist before the index and the relation below are created,
        ' because both refer to it.
        Conn.Execute("alter table fatture add column idpartita long")

        ' Removes every row whose idnum appears more than once, not just the extra copies. For
        ' example, two rows with idnum 7 are both deleted, while a single row with idnum 8 stays.
        ' This is needed because Jet refuses a primary key on a column with duplicate values.
        Conn.Execute("delete * from partite where idnum in (select  partite.[idnum] FROM partite GROUP BY partite.[idnum] HAVING (((Count(partite.[idnum]))>1)))")
        ' Indexes the foreign-key side of the relation created below; once the index exists, a
        ' repeat fails and is skipped.
        Conn.Execute("CREATE INDEX indice1 ON fatture (idpartita)")
        ' Makes idnum the primary key of partite, which is required before partite can be the
        ' primary side of a relation.
        Conn.Execute("alter table partite add Constraint prim PRIMARY KEY (idnum)")

        ' Relations are built through the DAO object model, so a second connection is opened
        ' directly on the same archive file, non-exclusive and read-write, with the password in
        ' the connect string.
        Dim dbr As DAO.Database = New DAO.DBEngine().OpenDatabase(PercorsoArchivio & "\" & NomeFileArchivio, False, False, ";pwd=123")
        ' The relation is built only when the EsisteMembro call returns False for the
        ' partitafattura name. This keeps repeated runs from appending it twice.
        If Not EsisteMembro(dbr.Relations, "partitafattura") Then

            ' partite is the primary table and fatture the foreign one; the attribute value is
            ' passed through to DAO unchanged.
            myr = dbr.CreateRelation("partitafattura", "partite", "fatture", 4096)
            myr.Fields.Append(myr.CreateField("idnum"))
            ' Pairs partite.idnum with fatture.idpartita. Appending the relation fails if any
            ' fatture row points to an idnum missing from partite, and that error is skipped as
            ' well.
            myr.Fields("idnum").ForeignName = "idpartita"
            dbr.Relations.Append(myr)

        End If


        Conn.Execute("alter table partite add column numfatturasansa text(50) null")
        Conn.Execute("alter table partite add column fatturanumolive text(50) null")
        Conn.Execute("alter table partite add column fatturadataolive datetime")
        Conn.Execute("alter table partite add column Descrizioneaggiuntivafattura text(255) null")
        Conn.Execute("alter table partite add column descrizione2riga text(255) null")
        Conn.Execute("alter table partite add column nonemetterefattura bit")
        Conn.Execute("alter table partite add column Percoliocmolenda INTEGER")
        Conn.Execute("alter table configurazione add column autofatturaolioautomatica bit")
        Conn.Execute("alter table configurazione add column rigatestata1 text(255) null")
        Conn.Execute("alter table configurazione add column rigatestata2 text(255) null")
        Conn.Execute("alter table configurazione add column duefasi bit")
        Conn.Execute("alter table configurazione add column cuaa text(50) null")
        Conn.Execute("alter table configurazione add column progressivoinvio integer")
        Conn.Execute("alter table configurazione add column idstabilimento integer")


        Conn.Execute("alter table configurazione add column Progressivoinvioclienti integer")
        Conn.Execute("alter table configurazione add column Progressivoinviosilos integer")
        Conn.Execute("alter table configurazione add column dichiarazionedelproduttore memo")
        Conn.Execute("alter table produttori add column datanascita datetime")
        Conn.Execute("alter table produttori add column luogonascita text(100) null")
        Conn.Execute("alter table produttori add column statoditta text(100) null")
        Conn.Execute("alter table produttori add column codicenazione text(100) null")
        Conn.Execute("alter table produttori add column tipologiasoggetto text(50) null ")
        Conn.Execute("alter table produttori add column emissionefattura bit ")
        Conn.Execute("alter table produttori add column emissioneautofattura bit")
        Conn.Execute("alter table produttori add column inviata bit")
        Conn.Execute("alter table RegistroOlio add column idcodiceoperazione long ")
        Conn.Execute("alter table RegistroOlio add column paeseestero text(50) null ")
        Conn.Execute("alter table RegistroOlio add column tipologiasoggetto text(50) null ")
        Conn.Execute("alter table RegistroOlio add column inviata bit ")
        Conn.Execute("alter table RegistroOlio add column numerorecord integer")
        Conn.Execute("alter table RegistroOlio add column nomefile text(100) null ")
        Conn.Execute("create table RegistroOliCodici ( id autoincrement CONSTRAINT id PRIMARY KEY, codice text(40) null, descrizione text(255) null)")
        Conn.Execute("alter table RegistroOliCodici add column campiobbligatori text(255) null ")
        Conn.Execute("alter table RegistroOliCodici add column categoriaolio integer ")
        Conn.Execute("alter table RegistroOlio add column idproduttore long")

        Conn.Execute("alter table RegistroOlio add column categoria integer")
        Conn.Execute("alter table RegistroOlio add column categoriadopo integer")
        Conn.Execute("alter table RegistroOlio add column OrigineOliveDopo integer")
        ' These RegistroOlio columns were already added earlier in this run, so these lines only
        ' act on an archive where the earlier attempts failed.
        Conn.Execute("alter table RegistroOlio add column contoterzi bit")
        Conn.Execute("alter table RegistroOlio add column spremituraafreddo bit")
        Conn.Execute("alter table RegistroOlio add column estrattoafreddo bit")
        Conn.Execute("alter table RegistroOlio add column biologico bit")

        Conn.Execute("alter table configurazione add column stampaautofatturasansa bit ")
        Conn.Execute("alter table configurazione add column campagna text(50) null")
        Conn.Execute("alter table progressivi add column campagna text(50) null")

        Conn.Execute("alter table progressivi add column giacenzaconfezionato integer")
        Conn.Execute("alter table configurazione add column Destinazioneolio bit")

        Conn.Execute("alter table partite add column Autofatturanumolive text(50) null")
        Conn.Execute("alter table partite alter column Autofatturanumolive text(50) null")
        Conn.Execute("alter table configurazione alter column ragione text(100) null")
        Conn.Execute("alter table configurazione add column descrizioneregistroolio text(255) null")

        Conn.Execute("alter table configurazione add column DimCarRegOlio integer")
        ' The UPDATE after the ADD gives existing rows a starting value without touching rows
        ' already set. A null DimCarRegOlio becomes 6, while a row holding 8 keeps 8; the same
        ' pattern follows for testaOlioClassificato and descrizionerestituzioneolio.
        Conn.Execute("update configurazione set DimCarRegOlio=6 where DimCarRegOlio is null")
        Conn.Execute("alter table configurazione add column testaOlioClassificato text(255) null")
        Conn.Execute("update configurazione set testaOlioClassificato='Olio non class.' where testaOlioClassificato is null")
        Conn.Execute("alter table configurazione add column descrizionerestituzioneolio text(255) null")
        Conn.Execute("update configurazione set descrizionerestituzioneolio='Olio di oliva italiana non classificato restituito al produttore' where descrizionerestituzioneolio is null")
        Conn.Execute("alter table configurazione add column autoaggiorna bit")

        Conn.Execute("alter table configurazione add column larghezzacolonne memo")
        Conn.Execute("alter table configurazione add column testataNumerazionefogli memo")
        Conn.Execute("alter table configurazione add column codicefiscale  text(255)")
        Conn.Execute("alter table configurazione add column descrizionefatt1  text(255)")

        Conn.Execute("alter table configurazione add column dicituraacqua text(255)")
        Conn.Execute("alter table configurazione add column diciturasansa text(255)")
        Conn.Execute("alter table configurazione alter column partitaiva text(100)")

        Conn.Execute("alter table configurazione add column fatturaaccompagnatoria bit")
        ' Removes the named constraint from partite if it is present; when it is absent the error
        ' is skipped.
        Conn.Execute("alter table partite drop CONSTRAINT progressivo1")
        Conn.Execute("alter table partite add column contrada text(255)")
        Conn.Execute("alter table configurazione  add column StampaModalitàPagamento bit")
        Conn.Execute("alter table produttori  add column partitaiva text(50) null")
        Conn.Execute("alter table produttori  add column noteinfattura text(255)")

        ' RegistroOlio is already created before its first ALTER TABLE above, so this statement
        ' fails and is skipped.
        Conn.Execute("create table RegistroOlio ( id autoincrement CONSTRAINT id PRIMARY KEY, idpartita long, operazioneNumero integer, OperazioneData datetime, GiustificativoNumero text(50) null, GiustificativoData datetime, CodiceOperazione text(50) null, IdProduttore long, FornitoreDestinatario text(200) null, CodiceFiscale text(50) null, OliveCarico integer, OliveScarico integer, RecipienteDiStoccaggio text(50) null, RecipienteDiStoccaggioDiDestinazione text(50) null, oliocarico integer, olioscarico integer, lotto text(50) null, SfusoCarico integer, SfusoScarico integer, ConfezionatoCarico integer, ConfezionatoScarico integer, Perdite integer, Noteregistro text(255) null)")

        Conn.Execute("ALTER TABLE RegistroOlio add COLUMN definitivo bit ")
        Conn.Execute("ALTER TABLE RegistroOlio add COLUMN campagna text(50) null ")

        ' Changing these integer columns to currency keeps their stored whole numbers, e.g. 150
        ' stays 150, but from now on they can also hold fractional quantities such as 150.5.
        Conn.Execute("ALTER TABLE RegistroOlio alter COLUMN oliocarico currency ")
        Conn.Execute("ALTER TABLE RegistroOlio alter COLUMN olioscarico currency ")
        Conn.Execute("ALTER TABLE RegistroOlio alter COLUMN sfusocarico currency ")
        Conn.Execute("ALTER TABLE RegistroOlio alter COLUMN sfusoscarico currency ")
        Conn.Execute("ALTER TABLE RegistroOlio alter COLUMN ConfezionatoCarico currency ")
        Conn.Execute("ALTER TABLE RegistroOlio alter COLUMN ConfezionatoScarico currency ")
        Conn.Execute("ALTER TABLE RegistroOlio ADD COLUMN tiporecord text(10) null ")
        Conn.Execute("ALTER TABLE RegistroOlio ADD COLUMN origineolive integer ")

        Conn.Execute("ALTER TABLE RegistroOlio alter COLUMN perdite currency ")
        Conn.Execute("alter table partite alter column contenitore text(50) null")

        ' Fills a missing subject code with the row's own idnum, e.g. idnum 42 with code 0 becomes
        ' 42. Rows where the code is null do not match = 0 and are left as they are.
        Conn.Execute("update produttori set codicesoggettosian=idnum where codicesoggettosian=0")


        ' Removes only rows whose descrizione is exactly this text; registroolicampi is not
        ' created here, so if it is missing the statement is skipped.
        Conn.Execute("delete from registroolicampi where descrizione='Tipo record inviato'")

        ' RegistroOliCodici is already created before its columns are added above, so this
        ' statement fails and is skipped.
        Conn.Execute("create table RegistroOliCodici ( id autoincrement CONSTRAINT id PRIMARY KEY, codice text(40) null, descrizione text(255) null)")


        ' parametri is opened on the reopened Conn with a static cursor and optimistic locking. If
        ' it is already open, the error is skipped.
        parametri.Open("select * from parametri", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)


        Me.Cursor = Cursors.Default
        ' The message is modal, so the application stops only after the user closes it. The End
        ' statement that follows then ends the whole program at once.
        MsgBox("Operazione completata", MsgBoxStyle.Information)
        End

    End Sub

End Class
