' Tests of the ADODB/DAO stand-in (stubs/ADODB) on a temporary SQLite archive, with the SQL the
' program sends.
Imports Mono.Data.Sqlite

Public Class AdodbTests
    Private Const Schema As String = "
create table configurazione (id INTEGER PRIMARY KEY AUTOINCREMENT, campagna TEXT(20) COLLATE NOCASE, conteggiogiornaliero BOOLEAN);
insert into configurazione (campagna, conteggiogiornaliero) values ('2010', -1);
create table progressivi (id INTEGER PRIMARY KEY AUTOINCREMENT, campagna TEXT(20) COLLATE NOCASE, partita INTEGER, bollasansa INTEGER);
insert into progressivi (campagna, partita, bollasansa) values ('2010', 7, 41);
create table produttori (idnum INTEGER PRIMARY KEY AUTOINCREMENT, cognome TEXT(255) COLLATE NOCASE, nome TEXT(255) COLLATE NOCASE, città TEXT(255) COLLATE NOCASE,
  socio BIT, flagconvenzionale BIT, datanascita DATETIME, fido CURRENCY, codicesoggettosian SMALLINT, note LONGTEXT COLLATE NOCASE DEFAULT '');
insert into produttori (cognome, nome, città, socio) values ('Rossi', 'Mario', 'Cefalù', -1), ('Bianchi', null, 'Palermo', 0);
create table partite (idnum INTEGER PRIMARY KEY AUTOINCREMENT, idproduttore INTEGER, campagna TEXT(20) COLLATE NOCASE, databoll DATETIME, olivekg DOUBLE,
  importo CURRENCY, note TEXT(255) COLLATE NOCASE, tipopartita SMALLINT, progressivo INTEGER);
insert into partite (idproduttore, campagna, databoll, olivekg, importo, tipopartita, progressivo) values
  (1, '2010', '2010-11-02 00:00:00', 1000, 1, 0, 1), (1, '2010', '2010-11-03 00:00:00', 500, -5, 0, 2), (2, '2010', '2010-11-10 00:00:00', 300, 1, 0, 3);
create table registroolio (id INTEGER PRIMARY KEY AUTOINCREMENT, codiceoperazione TEXT(10) COLLATE NOCASE, operazionedata DATETIME, inviata BIT,
  giustificativonumero TEXT(50) COLLATE NOCASE, giustificativodata DATETIME, recipientedistoccaggio TEXT(50) COLLATE NOCASE,
  RecipienteDiStoccaggioDiDestinazione TEXT(50) COLLATE NOCASE);
create table fatture (id INTEGER PRIMARY KEY AUTOINCREMENT, data DATETIME, numero TEXT(20) COLLATE NOCASE, tipo SMALLINT, idpartita INTEGER);
create table chiamatehome (id INTEGER PRIMARY KEY AUTOINCREMENT, idcliente INTEGER, dataappuntamento DATETIME, orainizio TEXT(255) COLLATE NOCASE, motivo TEXT(255) COLLATE NOCASE);"

    Private Shared Function NuovoArchivio(Optional sql As String = Schema) As String
        Dim f = IO.Path.Combine(IO.Path.GetTempPath(), "adodb" & Guid.NewGuid().ToString("N") & ".mmd")
        Using c As New SqliteConnection("Data Source=" & f)
            c.Open()
            Using cmd = c.CreateCommand()
                cmd.CommandText = sql
                cmd.ExecuteNonQuery()
            End Using
        End Using
        Return f
    End Function

    Private Shared Function Archivio(Optional sql As String = Schema) As ADODB.Connection
        Dim conn As New ADODB.Connection
        conn.Open("DRIVER={Microsoft Access Driver (*.mdb)};PWD=123;DBQ=" & NuovoArchivio(sql))
        Return conn
    End Function

    Private Shared Function Valori(conn As ADODB.Connection, sql As String) As String
        Dim rs As New ADODB.Recordset, l As New List(Of String)
        rs.Open(sql, conn, 3, 3)
        While Not rs.EOF
            l.Add(String.Join("|", rs.Fields.Select(Function(f) f.ToString())))
            rs.MoveNext()
        End While
        rs.Close()
        Return String.Join(";", l)
    End Function

    ' Module1.Main: Conn.Open, Parametri and progressiv, then larghezzacolonne created once.
    <Test>
    Public Sub AvvioModule1()
        Dim Conn As New ADODB.Connection, Parametri As New ADODB.Recordset, progressiv As New ADODB.Recordset
        Conn.Open("DRIVER={Microsoft Access Driver (*.mdb)};PWD=123;DBQ=" & NuovoArchivio().Replace("/", "\"))
        Check.Equal(1, Conn.State)
        Parametri.Open("select * from configurazione", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        progressiv.Open("select * from progressivi where campagna='" & Parametri.Fields("Campagna").Value & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Check.Equal("Partite: 7", "Partite: " & progressiv!Partita)
        Check.Equal(8, progressiv!partita + 1, "rs!x in arithmetic")
        Check.IsFalse(Not Parametri!conteggiogiornaliero, "Not rs!x")
        Check.IsTrue(Parametri!Campagna <> "", "rs!x <> text")
        Conn.Execute("create table larghezzacolonne (Id autoincrement CONSTRAINT id PRIMARY KEY,codice long,descrizione text (255) null)")
        Check.Throws(Sub() Conn.Execute("create table larghezzacolonne (Id autoincrement CONSTRAINT id PRIMARY KEY,codice long,descrizione text (255) null)"), "second create")
        Conn.Close()
        Check.Equal(0, Conn.State)
        Check.Throws(Sub() Conn.Open("DRIVER={Microsoft Access Driver (*.mdb)};PWD=123;DBQ=/tmp/nessuno.mmd"), "missing archive")
    End Sub

    ' & with Null as "", like, #date#, datevalue, date()-5 and first (Format of it), right of a date, isdate and ?.
    <Test>
    Public Sub SqlTestiEDate()
        Dim Conn = Archivio()
        Conn.Execute("insert into registroolio (operazionedata, inviata) values (#" & Today.AddDays(-10).ToString("MM\/dd\/yyyy") & "#, false)")
        Conn.Execute("insert into registroolio (operazionedata, inviata) values (datevalue('" & Today.AddDays(-1) & "'), false)")
        Conn.Execute("insert into registroolio (operazionedata, inviata) values (now(), true)")
        Conn.Execute("insert into fatture (data, numero, tipo) values (datevalue('31/12/2010'), '5/A', 2)")
        Conn.Execute("insert into chiamatehome (idcliente, dataappuntamento, orainizio, motivo) values (2, date(), '9.00', 'Pressa'), (1, null, '10.00', 'Pressa')")
        Check.Equal("Bianchi", Valori(Conn, "select cognome from produttori where cognome & ' ' & nome like '" & "bianchi " & "%' order by cognome,nome "), "& with Null")
        Check.Equal("1", Valori(Conn, "select count(*) from registroolio where true  and operazionedata<#" & Today.AddDays(-5).ToString("MM\/dd\/yyyy") & "#"), "#date#")
        Check.Equal("2", Valori(Conn, "select count(*) from registroolio where true  and operazionedata>=datevalue('" & Today.AddDays(-1) & "')"), "datevalue")
        Dim rs As New ADODB.Recordset
        rs.Open("select count(*) as t,first(operazionedata) as d from registroolio where not inviata and operazionedata<date()-5", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Check.Equal(1, rs!t.Value, "date()-5")
        Check.Equal(Today.AddDays(-10), rs!d.Value, "first() as Date")
        Check.Equal(Today.AddDays(-10).ToShortDateString, Format(rs!d, "d"), "Format of a Field")
        rs.Close()
        Check.Equal("5/A", Valori(Conn, "select numero from fatture where true and right(data,2)=right('31/12/2010',2)"), "right of a date")
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Conn
        cmd.CommandText = "select *,chiamatehome.id as chiamate_id  from chiamatehome left join produttori on produttori.idnum=chiamatehome.idcliente where isdate(dataappuntamento) and cognome & ' ' & nome & ' ' & motivo like '%' & ? & '%' order by dataappuntamento,orainizio"
        cmd.Parameters.Append(cmd.CreateParameter("filtro", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 5, "press"))
        rs.Open(cmd, , 3, 3)
        Check.Equal(1, rs.RecordCount, "isdate, & and ?")
        Check.Equal(1, rs!chiamate_id.Value)
    End Sub

    ' true/false, bare and Not'ed Yes/No columns, xor, top, year/datepart/sum, val, sgn, delete *.
    <Test>
    Public Sub SqlBooleaniENumeri()
        Dim Conn = Archivio()
        Conn.Execute("update produttori set flagconvenzionale=true")
        Conn.Execute("update produttori set socio=false where flagconvenzionale and città='CEFALÙ'")
        Check.Equal("Bianchi", Valori(Conn, "select cognome from produttori where true  and not socio"), "not col")
        Check.Equal("", Valori(Conn, "select cognome from produttori where true  and not flagconvenzionale"), "Not -1")
        Conn.Execute("insert into registroolio (recipientedistoccaggio, RecipienteDiStoccaggioDiDestinazione, giustificativonumero, giustificativodata, codiceoperazione) values ('S1', '', '9', '2010-01-01 00:00:00', 'S1'), ('S1', 'S2', '10/A', '2010-01-01 00:00:00', 'S2'), ('', 'S1', '2', '2009-01-01 00:00:00', 'C1')")
        Check.Equal("9;2", Valori(Conn, "select giustificativonumero from registroolio where true  and ( recipientedistoccaggio ='S1' or RecipienteDiStoccaggioDiDestinazione ='S1') and ( recipientedistoccaggio <>'' xor RecipienteDiStoccaggioDiDestinazione <>'')"), "xor")
        Check.Equal("10/A;9", Valori(Conn, "select giustificativonumero from registroolio where codiceoperazione like 'S%' order by year(Giustificativodata) desc,val(GiustificativoNumero) desc"), "val")
        Check.Equal("3", Valori(Conn, "Select top 1 idnum from partite order by  databoll desc "), "top")
        Check.Equal("46|2010|300;45|2010|1500", Valori(Conn, "select top 20 datepart('ww', databoll,2) as d,year(databoll) as y,sum(olivekg) as t from partite where campagna='2010' and tipopartita=0   group by year(databoll),datepart('ww',databoll,2) order by year(databoll) desc,datepart('ww',databoll,2) desc"), "datepart")
        Check.Equal("1;3;2", Valori(Conn, "select idnum from partite order by sgn(olivekg*importo) desc, idnum"), "sgn")
        Conn.Execute("delete * from partite where idproduttore=" & 1)
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Conn
        Conn.Execute("insert into fatture (data, numero, tipo) values ('2010-12-31 00:00:00', '5', 2), ('2009-12-31 00:00:00', '5', 2)")
        cmd.CommandText = "DELETE * FROM FATTURE WHERE YEAR(DATA)=" & 2010 & " AND NUMERO=? and tipo=2"
        cmd.Parameters.Append(cmd.CreateParameter("numero", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 1, "5"))
        cmd.Execute()
        Check.Equal("3", Valori(Conn, "select idnum from partite"), "delete *")
        Check.Equal("2009", Valori(Conn, "select year(data) from fatture"), "command delete")
    End Sub

    ' Access DDL from frmmenu.5; statements on what already exists fail, as the code relies on.
    <Test>
    Public Sub DdlAccess()
        Dim Conn = Archivio("create table partite (idnum INTEGER, progressivo INTEGER, note TEXT(255)); create unique index progressivo1 on partite (progressivo); insert into partite values (1, 1, 'a'), (2, 2, 'b');
create table fatturedett (id INTEGER PRIMARY KEY AUTOINCREMENT, descrizione TEXT(255)); insert into fatturedett (descrizione) values ('olio')")
        Conn.Execute("create table chiamatehome (Id autoincrement CONSTRAINT id PRIMARY KEY, identificativopc long, datachiamata datetime, orachiamata text(255), statochiamata long, estena bit, inlaboratorio bit, preventivo bit, urgente bit, manutenzioneordinaria bit, chiusa bit, [idtipointervento] long, [idcliente] long, [motivo] text(255), idtecnico long, dataappuntamento datetime, orainizio text(255), orafine text(255), colore long, noteaggiuntive text(255) )")
        Dim rs As New ADODB.Recordset
        rs.Open("chiamatehome", Conn, 3, 3)
        Check.Equal("16 3 135 202 11", String.Join(" ", rs.Fields("id").Attributes, CInt(rs.Fields("identificativopc").Type), CInt(rs!datachiamata.Type), CInt(rs!motivo.Type), CInt(rs!estena.Type)))
        rs.Close()
        Conn.Execute("alter table partite add column [oliodepositato] single")
        Conn.Execute("alter table partite add column origineolive integer")
        Conn.Execute("alter table partite add column flagbiologico bit")
        Check.Throws(Sub() Conn.Execute("alter table partite add column [oliodepositato] single"), "column exists")
        Conn.Execute("alter table fatturedett alter column [descrizione] memo")
        Conn.Execute("alter table partite drop CONSTRAINT progressivo1")
        Check.Throws(Sub() Conn.Execute("alter table partite drop CONSTRAINT progressivo1"), "no constraint")
        Conn.Execute("alter table partite add Constraint prim PRIMARY KEY (idnum)")
        Check.Throws(Sub() Conn.Execute("alter table partite add Constraint prim PRIMARY KEY (idnum)"), "second key")
        Conn.Execute("CREATE INDEX indice1 ON fatturedett (descrizione)")
        rs.Open("select * from fatturedett where descrizione='OLIO'", Conn, 3, 3)
        Check.Equal(203, CInt(rs!descrizione.Type), "memo")
        rs.Close()
        rs.Open("select * from partite", Conn, 3, 3)
        Check.IsTrue(rs!oliodepositato.Type = 4 AndAlso rs!origineolive.Type = 3 AndAlso rs.RecordCount = 2, "Jet's integer is a Long; rows kept")
        Check.Equal(False, rs!flagbiologico, "a new Yes/No is No")
        rs.Close()
        Dim altro = NuovoArchivio()
        Conn.Execute("select * into produttori from [;database=" & altro.Replace("/", "\") & ";pwd=123].produttori")
        Check.Throws(Sub() Conn.Execute("select * into produttori from [;database=" & altro & ";pwd=123].produttori"), "table exists")
        Check.Equal("Rossi", Valori(Conn, "select cognome from produttori where socio"), "select into")
        Conn.Execute("drop table produttori")
        Check.Throws(Sub() Conn.Execute("drop table produttori"))
    End Sub
    ' Moves, BOF/EOF, RecordCount and the ways the program reaches a field.
    <Test>
    Public Sub RecordsetCampi()
        Dim Conn = Archivio(), rs As New ADODB.Recordset
        rs.Open("select * from produttori where idnum=0", Conn, 3, 3)
        Check.IsTrue(rs.BOF AndAlso rs.EOF, "empty")
        Check.Throws(Sub()
                         Dim x = rs!cognome.Value
                     End Sub, "no current row")
        rs.Close()
        rs.Open("produttori", Conn, 3, 3)
        Check.Equal(2, rs.RecordCount)
        rs.MoveLast()
        Check.Equal("Bianchi", rs("cognome").Value)
        rs.MovePrevious()
        Check.IsFalse(rs.BOF)
        rs.MovePrevious()
        Check.IsTrue(rs.BOF AndAlso Not rs.EOF, "before the first")
        rs.MoveFirst()
        Check.Equal("Rossi Mario Cefalù", rs!cognome & " " & rs.Fields!nome.Value & " " & rs.Fields.Item("CITTÀ").Value, "by name without case")
        Check.Equal("Rossi", rs.Fields(1).Value, "by index")
        Check.Equal("idnum cognome nome città socio flagconvenzionale datanascita fido codicesoggettosian note", String.Join(" ", rs.Fields.Select(Function(f) f.Name)))
        Check.Equal("3 202 11 135 6 2 203 16", String.Join(" ", CInt(rs!idnum.Type), CInt(rs!cognome.Type), CInt(rs!socio.Type), CInt(rs!datanascita.Type), CInt(rs!fido.Type), CInt(rs!codicesoggettosian.Type), CInt(rs!note.Type), rs!idnum.Attributes))
        Check.IsTrue(TypeOf rs!socio.Value Is Boolean AndAlso TypeOf rs!idnum.Value Is Integer, "typed values")
        Check.Throws(Sub()
                         Dim x = rs!manca.Value
                     End Sub, "missing column")
        rs.MoveNext()
        rs.MoveNext()
        Check.IsTrue(rs.EOF AndAlso Not rs.BOF, "after the last")
        Check.Throws(Sub() rs.MoveNext(), "MoveNext at EOF")
        rs.Close()
        rs.Open("select distinct " & "città" & " from produttori order  by " & "città")
        Check.Equal("Cefalù", rs!città.Value, "the earlier connection")
    End Sub

    ' AddNew/Update and edits with Italian text values, read back typed; a Field kept in a
    ' variable, rs!x = and a move all write the row.
    <Test>
    Public Sub RecordsetScritturaItaliana()
        Dim Conn = Archivio(), rs As New ADODB.Recordset
        rs.Open("select * from produttori where cognome & ' ' & nome like '" & "Verdi" & "%' order by cognome,nome ", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        rs!cognome = "D'Amico"
        rs("nome") = "Nicolò"
        rs.Fields("datanascita").Value = "31/12/1960"
        rs.Fields("fido").Value = "1.234,56"
        rs.Fields("codicesoggettosian").Value = ""
        rs.Fields("socio").Value = True
        rs.Update()
        Check.IsTrue(rs!idnum.Value = 3 AndAlso rs!note.Value = "", "autonumber and default")
        rs.Close()
        rs.Open("select * from produttori where cognome='d''amico'", Conn, 3, 3)
        Check.Equal(#12/31/1960#, rs!datanascita.Value)
        Check.Equal(1234.56D, rs!fido.Value)
        Check.IsTrue(rs!socio.Value AndAlso IsDBNull(rs!codicesoggettosian.Value) AndAlso rs!nome.Value = "Nicolò", "typed")
        Dim f As ADODB.Field = rs.Fields("note")
        f.Value = "nota"
        rs!fido = rs!fido.Value + 1
        rs.Update()
        rs.MoveFirst()
        rs.Fields("città").Value = "Trapani"
        rs.MoveNext()
        rs.Close()
        Check.Equal("nota|1235,56|Trapani", Valori(Conn, "select note, fido, città from produttori where idnum=3"))
        Dim progressiv As New ADODB.Recordset
        progressiv.Open("select * from progressivi where campagna='2010'", Conn, 3, 3)
        With progressiv!bollasansa
            .Value = .Value + 1
        End With
        progressiv.Update()
        Check.Equal("42", Valori(Conn, "select bollasansa from progressivi"))
        Check.Throws(Sub() progressiv!bollasansa = "molti", "text into a number")
    End Sub

    ' frmPartiteElenco: the partite-produttori join writes its changes to partite by its key.
    <Test>
    Public Sub RecordsetJoin()
        Dim Conn = Archivio(), rs As New ADODB.Recordset
        rs.Open("select partite.idnum as idnumpartite,partite.*,produttori.* from partite inner join produttori on produttori.idnum=partite.idproduttore where true  and campagna='2010'  order by progressivo", Conn, 3, 3)
        rs.MoveNext()
        Check.Equal(2, rs.Fields("idnum").Value, "the first idnum")
        rs.Fields("importo").Value = 168.48
        rs.Fields("cognome").Value = "Rossini"
        rs.Update()
        rs.Close()
        Check.Equal("1;168,48;1", Valori(Conn, "select importo from partite order by idnum"))
        Check.Equal("Rossini;Bianchi", Valori(Conn, "select cognome from produttori order by idnum"))
    End Sub

    ' DAO: the table list of frmmenu.6 and the relation lookup of frmmenu.5.
    ' A table without a key (configurazione, progressivi) stays writable through an open
    ' recordset after another statement changed its row, as with Jet's bookmarks.
    <Test>
    Public Sub AggiornaTabellaSenzaChiave()
        Dim conn = Archivio("create table progressivi (campagna TEXT COLLATE NOCASE, partita INT); insert into progressivi values ('2010', 7);")
        Dim rs As New ADODB.Recordset
        rs.Open("select * from progressivi where campagna='2010'", conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        conn.Execute("update progressivi set partita=9")
        rs!partita.Value = rs!partita.Value + 1
        rs.Update()
        Dim rs2 As New ADODB.Recordset
        rs2.Open("select * from progressivi", conn)
        Check.Equal(8, CInt(rs2!partita.Value), "partita")
        Check.Equal(1, rs2.RecordCount, "righe")
    End Sub

    <Test>
    Public Sub DaoTabelle()
        Dim f = NuovoArchivio()
        Dim db As DAO.Database = New DAO.DBEngineClass().OpenDatabase(f.Replace("/", "\"), False, False, ";pwd=123")
        Check.Equal("chiamatehome configurazione fatture partite produttori progressivi registroolio", String.Join(" ", db.TableDefs.Select(Function(t) t.Name)))
        Check.Throws(Sub()
                         Dim r = db.Relations("partitafattura")
                     End Sub, "no relation")
        Dim myr As DAO.Relation = db.CreateRelation("partitafattura", "partite", "fatture", 4096)
        myr.Fields.Append(myr.CreateField("idnum"))
        Check.Throws(Sub() myr.Fields("idnum.ForeignName").Value = "idpartita", "frmmenu.5's field name")
        myr.Fields("idnum").ForeignName = "idpartita"
        db.Relations.Append(myr)
        Dim Conn = New ADODB.Connection
        Conn.Open("DRIVER={Microsoft Access Driver (*.mdb)};PWD=123;DBQ=" & f)
        Conn.Execute("insert into fatture (idpartita) values (1), (2)")
        Conn.Execute("delete * from partite where idnum=1")
        Check.Equal("2", Valori(Conn, "select idpartita from fatture"), "cascade")
    End Sub
End Class
