-- The program's archive (oleifici.mmd) in SQLite: every table and column the code uses, and the
-- rows it needs to start. The build runs it through sqlite3 when the archive is absent.
-- Declared types, read as Access's through stubs/ADODB: INTEGER PRIMARY KEY (autonumber), INT (Long),
-- SINGLE, DOUBLE, CURRENCY, DATETIME (kept as 'yyyy-MM-dd HH:mm:ss'), BIT (yes/no, true = -1),
-- TEXT and LONGTEXT (memo). Text compares without case, as in Jet. Numbers and flags default
-- to 0 and texts to '', as "Elimina null" (frmmenu.VociMenu) leaves them.
CREATE TABLE configurazione (
  ragione TEXT COLLATE NOCASE DEFAULT '', indirizzo TEXT COLLATE NOCASE DEFAULT '', cap TEXT COLLATE NOCASE DEFAULT '',
  città TEXT COLLATE NOCASE DEFAULT '', provincia TEXT COLLATE NOCASE DEFAULT '',
  telefono TEXT COLLATE NOCASE DEFAULT '', cellulare TEXT COLLATE NOCASE DEFAULT '',
  partitaiva TEXT COLLATE NOCASE DEFAULT '', codicefiscale TEXT COLLATE NOCASE DEFAULT '',
  rigatestata1 TEXT COLLATE NOCASE DEFAULT '', rigatestata2 TEXT COLLATE NOCASE DEFAULT '',
  intestazione TEXT COLLATE NOCASE DEFAULT '', tipoattivita TEXT COLLATE NOCASE DEFAULT '',
  passwordentrata TEXT COLLATE NOCASE DEFAULT '', campagna TEXT COLLATE NOCASE DEFAULT '', keycodeb DOUBLE,
  ncopiedoc INT DEFAULT 0, sansaperc DOUBLE DEFAULT 0, sansaperc2fasi DOUBLE DEFAULT 0, acquaperc DOUBLE DEFAULT 0,
  consgas DOUBLE DEFAULT 0, produttività DOUBLE DEFAULT 0, capacitàdiimmagazzinaggio DOUBLE DEFAULT 0,
  codicefrantoio TEXT COLLATE NOCASE DEFAULT '', periododal DATETIME, periodoal DATETIME, iniziocopia2 DOUBLE DEFAULT 0,
  larghezzagrigliahome INT DEFAULT 0, daystoshow INT DEFAULT 0, fatturamodulomarginex SINGLE DEFAULT 0,
  fatturamodulomarginey SINGLE DEFAULT 0, fatturamoduloscalax SINGLE DEFAULT 0, fatturamoduloscalay SINGLE DEFAULT 0,
  idsansificio INT DEFAULT 0, idstabilimento INT DEFAULT 0, cuaa TEXT COLLATE NOCASE DEFAULT '',
  progressivoinvio INT DEFAULT 0, progressivoinvioclienti INT DEFAULT 0, progressivoinviosilos INT DEFAULT 0,
  nomeutentesian TEXT COLLATE NOCASE DEFAULT '', passwordsian TEXT COLLATE NOCASE DEFAULT '',
  archiviocollegato TEXT COLLATE NOCASE DEFAULT '', descrizioneautofatturacollegata TEXT COLLATE NOCASE DEFAULT '',
  annotazioneautofatturasansa TEXT COLLATE NOCASE DEFAULT '', descrizionedop TEXT COLLATE NOCASE DEFAULT '',
  descrizionefatt1 TEXT COLLATE NOCASE DEFAULT '', descrizionefatt TEXT COLLATE NOCASE DEFAULT '',
  descrizionerestituzioneolio TEXT COLLATE NOCASE DEFAULT '',
  descrizionerestituzioneoliobiologico TEXT COLLATE NOCASE DEFAULT '',
  descrizionerestituzioneolioestrattoafreddo TEXT COLLATE NOCASE DEFAULT '',
  descrizioneacquistoolivebiologiche TEXT COLLATE NOCASE DEFAULT '',
  descrizioneregistroolio TEXT COLLATE NOCASE DEFAULT '', testaolioclassificato TEXT COLLATE NOCASE DEFAULT '',
  dimcarregolio INT DEFAULT 0, dicituraacqua TEXT COLLATE NOCASE DEFAULT '',
  diciturasansa TEXT COLLATE NOCASE DEFAULT '', origineolivespecifica TEXT COLLATE NOCASE DEFAULT '',
  temperatura TEXT COLLATE NOCASE DEFAULT '', dichiarazionefascicoloaziendale LONGTEXT COLLATE NOCASE DEFAULT '',
  dichiarazionedelproduttore LONGTEXT COLLATE NOCASE DEFAULT '', larghezzacolonne LONGTEXT COLLATE NOCASE DEFAULT '',
  testatanumerazionefogli LONGTEXT COLLATE NOCASE DEFAULT '', versione TEXT COLLATE NOCASE DEFAULT '',
  checklic TEXT COLLATE NOCASE DEFAULT '', portaecr TEXT COLLATE NOCASE DEFAULT '',
  stringaecr TEXT COLLATE NOCASE DEFAULT '', stampaintestazione BIT DEFAULT 0, aggiornamentoistantaneo BIT DEFAULT 0,
  conteggiogiornaliero BIT DEFAULT 0, spargimentog9 BIT DEFAULT 0, estrattoafreddo BIT DEFAULT 0,
  nonselezionaretipoolioinpartita BIT DEFAULT 0, tuttiinregistroolio BIT DEFAULT 0, scaricoflash BIT DEFAULT 0,
  autofatturasansaautomatica BIT DEFAULT 0, autofatturaolioautomatica BIT DEFAULT 0, duefasi BIT DEFAULT 0,
  stampaautofatturasansa BIT DEFAULT 0, destinazioneolio BIT DEFAULT 0, autoaggiorna BIT DEFAULT 0,
  fatturaaccompagnatoria BIT DEFAULT 0, stampamodalitàpagamento BIT DEFAULT 0, fatturacumulativa BIT DEFAULT 0,
  stampadichiarazioneinfattura BIT DEFAULT 0);
CREATE TABLE progressivi (
  partita INT DEFAULT 0, ricevuta INT DEFAULT 0, fattura INT DEFAULT 0, autofattura INT DEFAULT 0,
  numautofattolio INT DEFAULT 0, ddtnumolio INT DEFAULT 0, bollettacarico INT DEFAULT 0, bollettaolio INT DEFAULT 0,
  bollaacqua INT DEFAULT 0, bollasansa INT DEFAULT 0, autofatturanumolive INT DEFAULT 0, numfatturasansa INT DEFAULT 0,
  giacenzaconfezionato INT DEFAULT 0, giacenzasansa SINGLE DEFAULT 0, campagna TEXT COLLATE NOCASE DEFAULT '',
  carnumfattura TEXT COLLATE NOCASE DEFAULT '', carnumautofattolio TEXT COLLATE NOCASE DEFAULT '',
  carnumautofattsansa TEXT COLLATE NOCASE DEFAULT '', carnumbollacqua TEXT COLLATE NOCASE DEFAULT '',
  carnumbollsansa TEXT COLLATE NOCASE DEFAULT '', carnumbollolio TEXT COLLATE NOCASE DEFAULT '',
  carddtnumolio TEXT COLLATE NOCASE DEFAULT '', carautofatturanumolive TEXT COLLATE NOCASE DEFAULT '',
  letterafatturasansa TEXT COLLATE NOCASE DEFAULT '', prezzomolitura CURRENCY DEFAULT 0,
  prezzomolitura2 CURRENCY DEFAULT 0, prezzosansa CURRENCY DEFAULT 0, prezzoolio CURRENCY DEFAULT 0,
  prezzoolive CURRENCY DEFAULT 0, prezzofatturasansa CURRENCY DEFAULT 0, prezzofatturaolio CURRENCY DEFAULT 0,
  prezzooliobiologico CURRENCY DEFAULT 0, aliquotaivaolio DOUBLE DEFAULT 0, aliquotaivasansa DOUBLE DEFAULT 0,
  aliquotaivamolitura DOUBLE DEFAULT 0, aliquotaivaolive DOUBLE DEFAULT 0, aliquotafatturasansa DOUBLE DEFAULT 0,
  aliquotafatturaolio DOUBLE DEFAULT 0);
CREATE TABLE progressivi1 (
  id INTEGER PRIMARY KEY AUTOINCREMENT, tipo TEXT COLLATE NOCASE DEFAULT '', lettera TEXT COLLATE NOCASE DEFAULT '',
  numero INT DEFAULT 0, prezzo CURRENCY DEFAULT 0, aliquota DOUBLE DEFAULT 0);
CREATE TABLE produttori (
  idnum INTEGER PRIMARY KEY, cognome TEXT COLLATE NOCASE DEFAULT '', nome TEXT COLLATE NOCASE DEFAULT '',
  indirizzo TEXT COLLATE NOCASE DEFAULT '', cap TEXT COLLATE NOCASE DEFAULT '', città TEXT COLLATE NOCASE DEFAULT '',
  provincia TEXT COLLATE NOCASE DEFAULT '', telefono TEXT COLLATE NOCASE DEFAULT '',
  cellulare TEXT COLLATE NOCASE DEFAULT '', email TEXT COLLATE NOCASE DEFAULT '',
  codicefiscale TEXT COLLATE NOCASE DEFAULT '', partitaiva TEXT COLLATE NOCASE DEFAULT '',
  contrada TEXT COLLATE NOCASE DEFAULT '', note LONGTEXT COLLATE NOCASE DEFAULT '',
  memo LONGTEXT COLLATE NOCASE DEFAULT '', noteinfattura TEXT COLLATE NOCASE DEFAULT '', socio INT DEFAULT 0,
  tipologiasoggetto TEXT COLLATE NOCASE DEFAULT '', statoditta TEXT COLLATE NOCASE DEFAULT 'IT-Nazionale',
  codicenazione TEXT COLLATE NOCASE DEFAULT '', luogonascita TEXT COLLATE NOCASE DEFAULT '', datanascita DATETIME,
  luogodestinazione TEXT COLLATE NOCASE DEFAULT '', codicesoggettosian INT DEFAULT 0,
  nrsilosassegnato TEXT COLLATE NOCASE DEFAULT '', origineolive INT DEFAULT 0, emissionefattura BIT DEFAULT 0,
  emissioneautofattura BIT DEFAULT 0, inviata BIT DEFAULT 0, forzainviosian BIT DEFAULT 0, prezzomolitura2 BIT DEFAULT 0,
  flagconvenzionale BIT DEFAULT 0, flagbiologico BIT DEFAULT 0, flaginconversione BIT DEFAULT 0,
  flagdopconvenzionale BIT DEFAULT 0, flagdopbiologico BIT DEFAULT 0);
CREATE TABLE partite (
  idnum INTEGER PRIMARY KEY, progressivo INT DEFAULT 0, campagna TEXT COLLATE NOCASE DEFAULT '',
  idproduttore INT DEFAULT 0, tipopartita INT DEFAULT 0, numbolle TEXT COLLATE NOCASE DEFAULT '', databoll DATETIME,
  tipoentrataolive TEXT COLLATE NOCASE DEFAULT '', olivekg DOUBLE DEFAULT 0, oliokg DOUBLE DEFAULT 0,
  olioriti DOUBLE DEFAULT 0, datalavo DATETIME, datariti DATETIME, datafatt DATETIME, numfattu INT DEFAULT 0,
  autofattura INT DEFAULT 0, numautofattolio INT DEFAULT 0, numfattolio TEXT COLLATE NOCASE DEFAULT '',
  ddtnumolio INT DEFAULT 0, fatturanumolive TEXT COLLATE NOCASE DEFAULT '', fatturadataolive DATETIME,
  autofatturanumolive TEXT COLLATE NOCASE DEFAULT '', numfatturasansa TEXT COLLATE NOCASE DEFAULT '',
  numdocbollaproduttore TEXT COLLATE NOCASE DEFAULT '', numeroentrataolive TEXT COLLATE NOCASE DEFAULT '',
  acquaprodotta DOUBLE DEFAULT 0, sansaprodotta SINGLE DEFAULT 0, tiporitirosansa TEXT COLLATE NOCASE DEFAULT '',
  causale TEXT COLLATE NOCASE DEFAULT '', causale1 TEXT COLLATE NOCASE DEFAULT '', prezzomolitura CURRENCY DEFAULT 0,
  sconto DOUBLE DEFAULT 0, aliquota DOUBLE DEFAULT 0, imponibile CURRENCY DEFAULT 0, iva CURRENCY DEFAULT 0,
  importo CURRENCY DEFAULT 0, prezzoolio CURRENCY DEFAULT 0, prezzoolive CURRENCY DEFAULT 0,
  prezzooliomolenda CURRENCY DEFAULT 0, totaleimportoolio CURRENCY DEFAULT 0, totalesansamolenda CURRENCY DEFAULT 0,
  totaleacquistoolive CURRENCY DEFAULT 0, tot_ac_olio_sa_mol CURRENCY DEFAULT 0, importopagamentoolio CURRENCY DEFAULT 0,
  datapagamentoolio DATETIME, notepagamentoolio TEXT COLLATE NOCASE DEFAULT '', oliodepositato SINGLE DEFAULT 0,
  oliodepositato1 SINGLE DEFAULT 0, oliodepositatomolenda SINGLE DEFAULT 0,
  olioacquistatoctrasferimento SINGLE DEFAULT 0, contenitore TEXT COLLATE NOCASE DEFAULT '',
  contenitore1 TEXT COLLATE NOCASE DEFAULT '', contenitoremolenda TEXT COLLATE NOCASE DEFAULT '',
  contenitoremolitura TEXT COLLATE NOCASE DEFAULT '', percoliocmolenda INT DEFAULT 0, categoriaolio INT DEFAULT 0,
  origineolive INT DEFAULT 0, flagconvenzionale BIT DEFAULT 0, flagbiologico BIT DEFAULT 0,
  flaginconversione BIT DEFAULT 0, biologico BIT DEFAULT 0, estrattoafreddo BIT DEFAULT 0, duefasi BIT DEFAULT 0,
  flagdopconvenzionale BIT DEFAULT 0, flagdopbiologico BIT DEFAULT 0, nonemetterefattura BIT DEFAULT 0,
  chk_variazionenoteintestata BIT DEFAULT 0, note TEXT COLLATE NOCASE DEFAULT '',
  noteintestata LONGTEXT COLLATE NOCASE DEFAULT '', descrizioneaggiuntivafattura TEXT COLLATE NOCASE DEFAULT '',
  descrizione2riga TEXT COLLATE NOCASE DEFAULT '', descrizionerestituzioneolio TEXT COLLATE NOCASE DEFAULT '',
  descrizioneacquistoolivebiologiche TEXT COLLATE NOCASE DEFAULT '', contrada TEXT COLLATE NOCASE DEFAULT '',
  temperatura TEXT COLLATE NOCASE DEFAULT '', idproduttorecollegata INT DEFAULT 0,
  numfattoliocollegata TEXT COLLATE NOCASE DEFAULT '', numautofattoliocollegata INT DEFAULT 0);
CREATE TABLE registroolio (
  id INTEGER PRIMARY KEY AUTOINCREMENT, idpartita INT DEFAULT 0, operazionenumero INT DEFAULT 0, operazionedata DATETIME,
  giustificativonumero TEXT COLLATE NOCASE DEFAULT '', giustificativodata DATETIME,
  codiceoperazione TEXT COLLATE NOCASE DEFAULT '', idcodiceoperazione INT DEFAULT 0, idproduttore INT DEFAULT 0,
  fornitoredestinatario TEXT COLLATE NOCASE DEFAULT '', codicefiscale TEXT COLLATE NOCASE DEFAULT '',
  tipologiasoggetto TEXT COLLATE NOCASE DEFAULT '', codicesoggettosian INT DEFAULT 0,
  paeseestero TEXT COLLATE NOCASE DEFAULT '', olivecarico INT DEFAULT 0, olivescarico INT DEFAULT 0,
  oliocarico CURRENCY DEFAULT 0, olioscarico CURRENCY DEFAULT 0, sfusocarico CURRENCY DEFAULT 0,
  sfusoscarico CURRENCY DEFAULT 0, confezionatocarico CURRENCY DEFAULT 0, confezionatoscarico CURRENCY DEFAULT 0,
  perdite CURRENCY DEFAULT 0, sansacarico SINGLE DEFAULT 0, sansascarico SINGLE DEFAULT 0,
  capacitaconfezione SINGLE DEFAULT 0, recipientedistoccaggio TEXT COLLATE NOCASE DEFAULT '',
  recipientedistoccaggiodidestinazione TEXT COLLATE NOCASE DEFAULT '', lotto TEXT COLLATE NOCASE DEFAULT '',
  noteregistro TEXT COLLATE NOCASE DEFAULT '', categoria INT DEFAULT 0, categoriadopo INT DEFAULT 0,
  origineolive INT DEFAULT 0, origineolivedopo INT DEFAULT 0, oliospecifico TEXT COLLATE NOCASE DEFAULT '',
  oliospecificodopo TEXT COLLATE NOCASE DEFAULT '', biologico BIT DEFAULT 0, biologicodopo BIT DEFAULT 0,
  estrattoafreddo BIT DEFAULT 0, estrattoafreddodopo BIT DEFAULT 0, inconversione BIT DEFAULT 0,
  inconversionedopo BIT DEFAULT 0, etichetta BIT DEFAULT 0, etichettadopo BIT DEFAULT 0, contoterzi BIT DEFAULT 0,
  spremituraafreddo BIT DEFAULT 0, spremituraafreddodopo BIT DEFAULT 0, definitivo BIT DEFAULT 0, inviata BIT DEFAULT 0,
  dataraccoltaolive TEXT COLLATE NOCASE DEFAULT '', datamolituraolive TEXT COLLATE NOCASE DEFAULT '',
  annata TEXT COLLATE NOCASE DEFAULT '', seriecollarinidal TEXT COLLATE NOCASE DEFAULT '',
  seriecollarinial TEXT COLLATE NOCASE DEFAULT '', datacertificato DATETIME,
  numerocertificato TEXT COLLATE NOCASE DEFAULT '', campagna TEXT COLLATE NOCASE,
  tiporecord TEXT COLLATE NOCASE DEFAULT '', numerorecord INT DEFAULT 0, nomefile TEXT COLLATE NOCASE DEFAULT '',
  iddocumento INT DEFAULT 0, idstabilimentoprovenienza TEXT COLLATE NOCASE DEFAULT '',
  rigaexport1 TEXT COLLATE NOCASE DEFAULT '', rigaexport2 TEXT COLLATE NOCASE DEFAULT '',
  rigaexport3 TEXT COLLATE NOCASE DEFAULT '', rigaexport4 TEXT COLLATE NOCASE DEFAULT '');
CREATE TABLE registroolicodici (
  id INTEGER PRIMARY KEY AUTOINCREMENT, codice TEXT COLLATE NOCASE DEFAULT '',
  descrizione TEXT COLLATE NOCASE DEFAULT '', campiobbligatori TEXT COLLATE NOCASE DEFAULT '',
  categoriaolio INT DEFAULT 0);
CREATE TABLE registroolicampi (
  id INTEGER PRIMARY KEY AUTOINCREMENT, codice TEXT COLLATE NOCASE DEFAULT '',
  descrizione TEXT COLLATE NOCASE DEFAULT '', nomecampo TEXT COLLATE NOCASE DEFAULT '');
CREATE TABLE anagraficasilos (
  id INTEGER PRIMARY KEY AUTOINCREMENT, codice TEXT COLLATE NOCASE DEFAULT '', capacità DOUBLE DEFAULT 0,
  giacenzainiziale SINGLE DEFAULT 0, datagiacenzainiziale DATETIME, codicecategoriaolio INT DEFAULT 0,
  origineolive INT DEFAULT 0, flagconvenzionale BIT DEFAULT 0, flagbiologico BIT DEFAULT 0,
  flaginconversione BIT DEFAULT 0, flagestrattoafreddo BIT DEFAULT 0, flagprimaspremituraafreddo BIT DEFAULT 0,
  contoterzi BIT DEFAULT 0, flagaffitto BIT DEFAULT 0, flagdopconvenzionale BIT DEFAULT 0,
  flagdopbiologico BIT DEFAULT 0, indirizzo TEXT COLLATE NOCASE DEFAULT '', città TEXT COLLATE NOCASE DEFAULT '',
  provincia TEXT COLLATE NOCASE DEFAULT '', codicefiscalelocatore TEXT COLLATE NOCASE DEFAULT '',
  datafinecontratto DATETIME);
CREATE TABLE acqua (
  idnum INTEGER PRIMARY KEY AUTOINCREMENT, data DATETIME, numbolletta INT DEFAULT 0, quantità DOUBLE DEFAULT 0,
  destinazione INT DEFAULT 0, vettore INT DEFAULT 0, campagna TEXT COLLATE NOCASE DEFAULT '',
  causaletrasporto TEXT COLLATE NOCASE DEFAULT '', causaletrasporto1 TEXT COLLATE NOCASE DEFAULT '',
  conto TEXT COLLATE NOCASE DEFAULT '', sottoconto TEXT COLLATE NOCASE DEFAULT '');
CREATE TABLE sansa (
  idnum INTEGER PRIMARY KEY AUTOINCREMENT, data DATETIME, numbolletta INT DEFAULT 0, quantità DOUBLE DEFAULT 0,
  destinazione INT DEFAULT 0, vettore INT DEFAULT 0, campagna TEXT COLLATE NOCASE DEFAULT '',
  causaletrasporto TEXT COLLATE NOCASE DEFAULT '', causaletrasporto1 TEXT COLLATE NOCASE DEFAULT '',
  dicitura TEXT COLLATE NOCASE DEFAULT '', chkdicitura BIT DEFAULT 0, conto TEXT COLLATE NOCASE DEFAULT '',
  sottoconto TEXT COLLATE NOCASE DEFAULT '');
CREATE TABLE destinazione (
  codice INTEGER PRIMARY KEY, destinatario1 TEXT COLLATE NOCASE DEFAULT '', destinatario2 TEXT COLLATE NOCASE DEFAULT '',
  destinatario3 TEXT COLLATE NOCASE DEFAULT '', destinatario4 TEXT COLLATE NOCASE DEFAULT '',
  luogo1 TEXT COLLATE NOCASE DEFAULT '', luogo2 TEXT COLLATE NOCASE DEFAULT '', luogo3 TEXT COLLATE NOCASE DEFAULT '',
  causaletrasporto TEXT COLLATE NOCASE DEFAULT '', causaletrasporto1 TEXT COLLATE NOCASE DEFAULT '');
CREATE TABLE tcomuni (
  idcomune INTEGER PRIMARY KEY AUTOINCREMENT, denominazione TEXT COLLATE NOCASE DEFAULT '',
  siglaprovincia TEXT COLLATE NOCASE DEFAULT '', cap TEXT COLLATE NOCASE DEFAULT '',
  cfcomune TEXT COLLATE NOCASE DEFAULT '', istatcomune TEXT COLLATE NOCASE DEFAULT '');
CREATE TABLE statiesteri (
  codice TEXT COLLATE NOCASE DEFAULT '', paese TEXT COLLATE NOCASE DEFAULT '');
CREATE TABLE statiesterialfa (
  codice TEXT COLLATE NOCASE DEFAULT '', paese TEXT COLLATE NOCASE DEFAULT '');
CREATE TABLE fatture (
  id INTEGER PRIMARY KEY AUTOINCREMENT, data DATETIME, numero TEXT COLLATE NOCASE DEFAULT '', idcliente INT DEFAULT 0,
  tipo INT DEFAULT 0, quantità DOUBLE DEFAULT 0, imponibile CURRENCY DEFAULT 0, imposta CURRENCY DEFAULT 0,
  aliquota DOUBLE DEFAULT 0, idpartita INT DEFAULT 0);
CREATE TABLE fatture1 (
  id INTEGER PRIMARY KEY AUTOINCREMENT, tipodocumento TEXT COLLATE NOCASE DEFAULT '',
  dizione TEXT COLLATE NOCASE DEFAULT '', numdoc INT DEFAULT 0, lettera TEXT COLLATE NOCASE DEFAULT '', datadoc DATETIME,
  idanagrafica INT DEFAULT 0, codagente INT DEFAULT 0, nordine TEXT COLLATE NOCASE DEFAULT '', dataordine DATETIME,
  nconferma TEXT COLLATE NOCASE DEFAULT '', idcausaletrasporto INT DEFAULT 0, idpagamento INT DEFAULT 0,
  bancaappoggio TEXT COLLATE NOCASE DEFAULT '', sconto DOUBLE DEFAULT 0, trasporto CURRENCY DEFAULT 0,
  imballo CURRENCY DEFAULT 0, spese CURRENCY DEFAULT 0, arrotondamento CURRENCY DEFAULT 0,
  nettodapagare CURRENCY DEFAULT 0, annotazioni LONGTEXT COLLATE NOCASE DEFAULT '',
  ncolli TEXT COLLATE NOCASE DEFAULT '', aspettoesteriore TEXT COLLATE NOCASE DEFAULT '', datapartenza DATETIME,
  orapartenza TEXT COLLATE NOCASE DEFAULT '', peso TEXT COLLATE NOCASE DEFAULT '', trasportoacura INT DEFAULT 0,
  vettore TEXT COLLATE NOCASE DEFAULT '', luogodestinazione TEXT COLLATE NOCASE DEFAULT '', aliquota1 DOUBLE DEFAULT 0,
  aliquota2 DOUBLE DEFAULT 0, aliquota3 DOUBLE DEFAULT 0, aliquota4 DOUBLE DEFAULT 0, imponibile1 CURRENCY DEFAULT 0,
  imponibile2 CURRENCY DEFAULT 0, imponibile3 CURRENCY DEFAULT 0, imponibile4 CURRENCY DEFAULT 0,
  iva1 CURRENCY DEFAULT 0, iva2 CURRENCY DEFAULT 0, iva3 CURRENCY DEFAULT 0, iva4 CURRENCY DEFAULT 0,
  seguefattura BIT DEFAULT 0, memorizzainpartitario BIT DEFAULT 0, stampacodiciarticolo BIT DEFAULT 0,
  prezziinbolla BIT DEFAULT 0, prezziivainclusa BIT DEFAULT 0);
CREATE TABLE fatturedett (
  id INTEGER PRIMARY KEY AUTOINCREMENT, idfattura INT DEFAULT 0, codice TEXT COLLATE NOCASE DEFAULT '',
  descrizione LONGTEXT COLLATE NOCASE DEFAULT '', um TEXT COLLATE NOCASE DEFAULT '', quantita DOUBLE DEFAULT 0,
  prezzo CURRENCY DEFAULT 0, sconto1 SINGLE DEFAULT 0, sconto2 SINGLE DEFAULT 0, codiceiva INT DEFAULT 0,
  lotto TEXT COLLATE NOCASE DEFAULT '', scadenza DATETIME);
CREATE TABLE vendite (
  id INTEGER PRIMARY KEY AUTOINCREMENT, tipo INT DEFAULT 0, idarticolo INT DEFAULT 0,
  codice TEXT COLLATE NOCASE DEFAULT '', descrizione LONGTEXT COLLATE NOCASE DEFAULT '', quantita SINGLE DEFAULT 0,
  um TEXT COLLATE NOCASE DEFAULT '', prezzo CURRENCY DEFAULT 0, costo CURRENCY DEFAULT 0, codiceiva INT DEFAULT 0,
  sconto1 SINGLE DEFAULT 0, sconto2 SINGLE DEFAULT 0, prezzointero CURRENCY DEFAULT 0, cassan INT DEFAULT 0,
  sottocassan INT DEFAULT 0, lotto TEXT COLLATE NOCASE DEFAULT '', scadenza DATETIME);
CREATE TABLE magazzinoanagrafica (
  id INTEGER PRIMARY KEY AUTOINCREMENT, codice TEXT COLLATE NOCASE DEFAULT '',
  descrizione TEXT COLLATE NOCASE DEFAULT '', costo CURRENCY DEFAULT 0, prezzo CURRENCY DEFAULT 0,
  quantità SINGLE DEFAULT 0, categoria TEXT COLLATE NOCASE DEFAULT '', codiceiva INT DEFAULT 0,
  um TEXT COLLATE NOCASE DEFAULT '', um_r_o TEXT COLLATE NOCASE DEFAULT '', quantitaequivalente SINGLE DEFAULT 0);
CREATE TABLE storico (
  id INTEGER PRIMARY KEY AUTOINCREMENT, idarticolo INT DEFAULT 0, descrizione TEXT COLLATE NOCASE DEFAULT '',
  idmovimento INT DEFAULT 0, data DATETIME, ora TEXT COLLATE NOCASE DEFAULT '', datadoc DATETIME,
  numerodoc TEXT COLLATE NOCASE DEFAULT '', um TEXT COLLATE NOCASE DEFAULT '', quantita SINGLE DEFAULT 0,
  costo CURRENCY DEFAULT 0, prezzo CURRENCY DEFAULT 0, progvendita INT DEFAULT 0, codiceiva INT DEFAULT 0,
  note TEXT COLLATE NOCASE DEFAULT '', idcliente INT DEFAULT 0, tipodocumento TEXT COLLATE NOCASE DEFAULT '',
  lotto TEXT COLLATE NOCASE DEFAULT '', scadenza DATETIME);
CREATE TABLE causalimovimento (
  id INTEGER PRIMARY KEY, descrizione TEXT COLLATE NOCASE DEFAULT '', tipo INT DEFAULT 0, segno INT DEFAULT 0);
CREATE TABLE partitario (
  id INTEGER PRIMARY KEY AUTOINCREMENT, iddocumento INT DEFAULT 0, idanagrafica INT DEFAULT 0,
  tipo TEXT COLLATE NOCASE DEFAULT '', data DATETIME, numdoc TEXT COLLATE NOCASE DEFAULT '',
  orario TEXT COLLATE NOCASE DEFAULT '', tipodocumento TEXT COLLATE NOCASE DEFAULT '', totaledoc CURRENCY DEFAULT 0,
  nrata INT DEFAULT 0, scadenza DATETIME, totale CURRENCY DEFAULT 0, note TEXT COLLATE NOCASE DEFAULT '');
CREATE TABLE partitariopagam (
  id INTEGER PRIMARY KEY AUTOINCREMENT, idpartita INT DEFAULT 0, data DATETIME, importo CURRENCY DEFAULT 0);
CREATE TABLE pagamento (
  codice INTEGER PRIMARY KEY, descrizione TEXT COLLATE NOCASE DEFAULT '', nrate INT DEFAULT 0,
  tiposcadenza1 INT DEFAULT 0, scadenzagg INT DEFAULT 0, decorrenza INT DEFAULT 0, frequenzagg INT DEFAULT 0,
  contanti BIT DEFAULT 0);
CREATE TABLE codiceiva (
  codice INTEGER PRIMARY KEY, aliquota DOUBLE DEFAULT 0, descrizione TEXT COLLATE NOCASE DEFAULT '', tipo INT DEFAULT 0);
CREATE TABLE contabilità (
  id INTEGER PRIMARY KEY AUTOINCREMENT, data DATETIME, conto TEXT COLLATE NOCASE DEFAULT '',
  clifor TEXT COLLATE NOCASE DEFAULT '', sottoconto TEXT COLLATE NOCASE DEFAULT '', entrata CURRENCY DEFAULT 0,
  uscita CURRENCY DEFAULT 0, entrataf CURRENCY DEFAULT 0, uscitaf CURRENCY DEFAULT 0,
  note1 TEXT COLLATE NOCASE DEFAULT '', numdoc TEXT COLLATE NOCASE DEFAULT '', datadoc DATETIME);
CREATE TABLE chiamatehome (
  id INTEGER PRIMARY KEY AUTOINCREMENT, identificativopc INT DEFAULT 0, datachiamata DATETIME,
  orachiamata TEXT COLLATE NOCASE DEFAULT '', statochiamata INT DEFAULT 0, estena BIT DEFAULT 0,
  inlaboratorio BIT DEFAULT 0, preventivo BIT DEFAULT 0, urgente BIT DEFAULT 0, manutenzioneordinaria BIT DEFAULT 0,
  chiusa BIT DEFAULT 0, idtipointervento INT DEFAULT 0, idcliente INT DEFAULT 0, motivo TEXT COLLATE NOCASE DEFAULT '',
  idtecnico INT DEFAULT 0, dataappuntamento DATETIME, orainizio TEXT COLLATE NOCASE DEFAULT '',
  orafine TEXT COLLATE NOCASE DEFAULT '', colore INT DEFAULT 0, noteaggiuntive TEXT COLLATE NOCASE DEFAULT '');
CREATE TABLE larghezzacolonne (
  id INTEGER PRIMARY KEY AUTOINCREMENT, codice INT DEFAULT 0, descrizione TEXT COLLATE NOCASE DEFAULT '');
CREATE TABLE comandisql (
  descrizione TEXT COLLATE NOCASE DEFAULT '');
CREATE TABLE uscitaolio (
  id INTEGER PRIMARY KEY AUTOINCREMENT);
CREATE TABLE clienti (
  id INTEGER PRIMARY KEY, nominativo TEXT COLLATE NOCASE DEFAULT '', città TEXT COLLATE NOCASE DEFAULT '',
  contrada TEXT COLLATE NOCASE DEFAULT '');
CREATE INDEX indice1 ON fatture (idpartita);
-- The relation partitafattura (partite.idnum -> fatture.idpartita, cascade delete).
CREATE TRIGGER partitafattura AFTER DELETE ON partite BEGIN DELETE FROM fatture WHERE idpartita = old.idnum; END;

INSERT INTO configurazione (campagna, passwordentrata, ragione, indirizzo, cap, città, provincia, telefono, partitaiva,
  codicefiscale, cuaa, idstabilimento, tipoattivita, rigatestata1, rigatestata2, intestazione, ncopiedoc, sansaperc,
  sansaperc2fasi, acquaperc, iniziocopia2, daystoshow, dimcarregolio, stampaintestazione, testaolioclassificato,
  descrizionefatt, descrizionefatt1, descrizionerestituzioneolio, descrizionerestituzioneoliobiologico,
  descrizionerestituzioneolioestrattoafreddo, descrizioneacquistoolivebiologiche, descrizioneregistroolio, descrizionedop,
  descrizioneautofatturacollegata, annotazioneautofatturasansa, dicituraacqua, diciturasansa, origineolivespecifica,
  temperatura, dichiarazionefascicoloaziendale, dichiarazionedelproduttore)
VALUES (strftime('%Y', 'now'), '', 'Oleificio Demo', 'Via Roma 1', '90015', 'Cefalù', 'PA', '0921 000000', '01234567897',
  '01234567897', '01234567897', 1, 'Frantoio oleario', 'Molitura olive conto terzi', 'Tel. 0921 000000',
  'Oleificio Demo - Via Roma 1 - 90015 Cefalù (PA)', 1, 50, 70, 40, 14, 5, 6, -1, 'Olio non class.',
  'Molitura olive', 'Servizio di molitura olive conto terzi',
  'Olio di oliva italiana non classificato restituito al produttore',
  'Olio extravergine di oliva biologico restituito al produttore',
  'Olio extravergine di oliva estratto a freddo restituito al produttore', 'Acquisto olive da agricoltura biologica',
  'Registro di carico e scarico degli oli', 'Olio extravergine di oliva DOP', 'Acquisto olio', 'Sansa ceduta al frantoio',
  'Acque di vegetazione', 'Sansa vergine di oliva', 'Italia', '27',
  'Il produttore dichiara che le olive provengono dai terreni del proprio fascicolo aziendale.',
  'Il produttore dichiara di aver ritirato l''olio ottenuto dalla molitura delle proprie olive.');

INSERT INTO progressivi (campagna, prezzomolitura, prezzomolitura2, prezzosansa, prezzoolio, prezzoolive, prezzofatturasansa,
  prezzofatturaolio, prezzooliobiologico, aliquotaivaolio, aliquotaivasansa, aliquotaivamolitura, aliquotaivaolive,
  aliquotafatturasansa, aliquotafatturaolio)
VALUES (strftime('%Y', 'now'), 0.12, 0.15, 0.02, 6, 0.8, 0.03, 7, 9, 4, 22, 22, 4, 22, 4);

INSERT INTO progressivi1 (tipo, prezzo, aliquota) VALUES ('IMMEDIATA', 0, 22), ('DIFFERITA', 0, 22), ('DDT', 0, 22),
  ('FATTURASANSA', 0.03, 22);

-- Field codes of registroolicodici.campiobbligatori; nomecampo is a registroolio column and a control of frmRegistroOlio.
-- 13 and 25 tell the two S1 codes apart (frmfattura.Memorizza); 19 and 20 count only for origin 12 or 13 (frmRegistroOlio.Memorizza).
INSERT INTO registroolicampi (codice, descrizione, nomecampo) VALUES ('1', 'Numero documento', 'GiustificativoNumero'),
  ('2', 'Data documento', 'Giustificativodata'), ('3', 'Fornitore / destinatario', 'idproduttore'),
  ('4', 'Paese estero', 'paeseestero'), ('5', 'Olive carico kg', 'Olivecarico'), ('6', 'Olive scarico kg', 'Olivescarico'),
  ('7', 'Recipiente di stoccaggio', 'RecipienteDiStoccaggio'),
  ('8', 'Recipiente di destinazione', 'RecipienteDiStoccaggioDiDestinazione'), ('9', 'Categoria olio', 'Categoria'),
  ('10', 'Categoria olio dopo', 'categoriadopo'), ('11', 'Origine olive', 'Origineolive'),
  ('12', 'Olio sfuso carico kg', 'Oliocarico'), ('13', 'Olio sfuso scarico kg', 'Olioscarico'),
  ('14', 'Origine olive dopo', 'origineolivedopo'), ('15', 'Sansa carico kg', 'Sansacarico'),
  ('16', 'Sansa scarico kg', 'sansascarico'), ('17', 'Perdite kg', 'perdite'), ('18', 'Lotto', 'lotto'),
  ('19', 'Origine specifica olive', 'oliospecifico'), ('20', 'Origine specifica olive dopo', 'oliospecificodopo'),
  ('21', 'Biologico', 'biologico'), ('22', 'Estratto a freddo', 'estrattoafreddo'),
  ('23', 'Prima spremitura a freddo', 'Spremituraafreddo'), ('24', 'Olio confezionato carico', 'Confezionatocarico'),
  ('25', 'Olio confezionato scarico', 'confezionatoscarico'), ('26', 'Capacità confezione', 'capacitaconfezione'),
  ('27', 'Etichettato', 'etichetta'), ('28', 'Data raccolta olive', 'dataraccoltaolive'),
  ('29', 'Data molitura olive', 'datamolituraolive'), ('30', 'Annata', 'annata'),
  ('31', 'Serie collarini dal', 'seriecollarinidal'), ('32', 'Serie collarini al', 'seriecollarinial'),
  ('33', 'Data certificato', 'datacertificato'), ('34', 'Numero certificato', 'numerocertificato'),
  ('35', 'Olio conto terzi', 'contoterzi'), ('36', 'In conversione', 'inconversione');

-- SIAN operation codes the code names; id 17 is C0 (Frmpartite.EstrattoConto).
INSERT INTO registroolicodici (id, codice, descrizione, categoriaolio, campiobbligatori) VALUES
  (1, 'A1', 'Acquisto olio sfuso', 2, '1;2;3;7;9;11;12;19;21;22;23'),
  (2, 'C4', 'Carico olio sfuso da molitura olive proprie', 3, '1;2;7;9;11;12;19;21;22;23'),
  (3, 'G3', 'Cessione sansa a sansificio', 0, '1;2;3;16'),
  (4, 'G9', 'Sansa destinata allo spandimento agronomico', 0, '16'),
  (5, 'L', 'Classificazione olio (cambio di categoria)', 3, '7;9;10;11;12;13;19;20'),
  (6, 'M1', 'Miscelazione oli', 2, '7;8;9;10;11;12;13;14;19;20'),
  (7, 'S0', 'Vendita olio sfuso al consumatore finale', 2, '1;2;7;9;11;13;19;21;22;23'),
  (8, 'S1', 'Vendita olio sfuso', 2, '1;2;3;7;9;11;13;19;21;22;23'),
  (9, 'S1', 'Vendita olio confezionato', 2, '1;2;3;9;11;18;19;21;22;23;25'),
  (10, 'S2', 'Cessione olio sfuso ad altro stabilimento', 2, '1;2;3;7;9;11;13;19;21;22;23'),
  (11, 'T1', 'Carico olive conto terzi', 0, '1;2;3;5'),
  (12, 'T2', 'Scarico olive conto terzi molite', 0, '3;6'),
  (13, 'T3', 'Carico olio ottenuto conto terzi', 3, '1;2;3;7;9;11;12;19;35'),
  (14, 'T4', 'Restituzione olio sfuso conto terzi', 3, '1;2;3;7;9;11;13;19;35'),
  (15, 'T5', 'Carico olio di terzi per il confezionamento', 2, '1;2;3;7;9;11;12;19;21;22;35'),
  (16, 'T9', 'Restituzione olio confezionato conto terzi', 2, '1;2;3;9;11;18;19;21;22;25;35'),
  (17, 'C0', 'Carico olio acquistato dal produttore conto terzi', 2, '1;2;3;7;9;11;12;19'),
  (18, 'T12', 'Classificazione olio conto terzi', 3, '7;9;10;11;12;13;35'),
  (19, 'TL', 'Confezionamento olio conto terzi con etichetta', 2, '3;7;9;10;11;13;14;18;19;20;21;22;24;27;35'),
  (20, 'TL1', 'Confezionamento olio conto terzi senza etichetta', 2, '3;7;9;10;11;13;14;18;19;20;21;22;24;35'),
  (21, 'TL2', 'Confezionamento olio conto terzi in altro stabilimento', 2, '3;7;9;10;11;13;14;18;19;20;24;35');

INSERT INTO codiceiva (codice, aliquota, descrizione, tipo) VALUES (1, 22, 'IVA 22%', 1), (2, 10, 'IVA 10%', 1),
  (3, 4, 'IVA 4%', 1), (4, 0, 'Esente art. 10 DPR 633/72', 2);
INSERT INTO pagamento (codice, descrizione, nrate, tiposcadenza1, scadenzagg, decorrenza, frequenzagg, contanti) VALUES
  (1, 'Rimessa diretta', 1, 0, 0, 0, 0, -1), (2, 'Bonifico 30 gg data fattura', 1, 0, 30, 0, 0, 0),
  (3, 'Bonifico 30 gg fine mese', 1, 1, 30, 0, 0, 0), (4, 'Bonifico 30/60 gg', 2, 0, 30, 60, 30, 0);
INSERT INTO causalimovimento (id, descrizione, tipo, segno) VALUES (1, 'Vendita', 1, -1), (2, 'Carico da fornitore', 2, 1),
  (3, 'Reso da cliente', 1, 1), (4, 'Scarico per uso interno', 2, -1);
INSERT INTO destinazione (codice, destinatario1, destinatario2, destinatario3, destinatario4, luogo1, luogo2,
  causaletrasporto, causaletrasporto1) VALUES
  (1, 'Sansificio Esempio srl', 'Zona industriale', '90015 Cefalù (PA)', '12345678903', 'Zona industriale',
   '90015 Cefalù (PA)', 'Cessione', 'Sansa vergine di oliva'),
  (2, 'Azienda agricola Rossi', 'Contrada Olivo', '90015 Cefalù (PA)', '', 'Contrada Olivo', '90015 Cefalù (PA)',
   'Spandimento agronomico', 'Acque di vegetazione');
INSERT INTO tcomuni (denominazione, siglaprovincia, cap, cfcomune, istatcomune) VALUES
  ('Cefalù', 'PA', '90015', 'C421', '082027'), ('Palermo', 'PA', '90100', 'G273', '082053'),
  ('Bari', 'BA', '70121', 'A662', '072006'), ('Lecce', 'LE', '73100', 'E506', '075035'),
  ('Firenze', 'FI', '50121', 'D612', '048017'), ('Roma', 'RM', '00118', 'H501', '058091'),
  ('Milano', 'MI', '20121', 'F205', '015146'), ('Napoli', 'NA', '80121', 'F839', '063049');
INSERT INTO statiesteri (codice, paese) VALUES ('215', 'Francia'), ('216', 'Germania'), ('220', 'Grecia'),
  ('225', 'Portogallo'), ('239', 'Spagna'), ('241', 'Svizzera'), ('460', 'Tunisia'), ('536', 'Stati Uniti d''America');
INSERT INTO statiesterialfa (codice, paese) VALUES ('FR', 'Francia'), ('DE', 'Germania'), ('GR', 'Grecia'),
  ('PT', 'Portogallo'), ('ES', 'Spagna'), ('CH', 'Svizzera'), ('TN', 'Tunisia'), ('US', 'Stati Uniti d''America');
