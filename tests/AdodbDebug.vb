Public Class AdodbDebug
    <Test>
    Public Sub Schema()
        IO.File.Copy("/tmp/h-adodb-notes/ole.mmd", "/tmp/h-adodb-notes/ole2.mmd", True)
        Dim Conn As New ADODB.Connection, Parametri As New ADODB.Recordset, progressiv As New ADODB.Recordset
        Dim PercorsoArchivio = "/tmp/h-adodb-notes", NomeFileArchivio = "ole2.mmd"
        Dim Connessionestringa = "DRIVER={Microsoft Access Driver (*.mdb)};PWD=123;DBQ=" & PercorsoArchivio & "\" & NomeFileArchivio
        Conn.Open(Connessionestringa)
        Parametri.Open("select * from configurazione", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        progressiv.Open("select * from progressivi where campagna='" & Parametri.Fields("Campagna").Value & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Console.WriteLine("campagna " & Parametri!Campagna & " progressiv rows " & progressiv.RecordCount & " partita=" & progressiv!Partita & " keycodeb=[" & Parametri!Keycodeb & "]")
        Try
            Conn.Execute("create table larghezzacolonne (Id autoincrement CONSTRAINT id PRIMARY KEY,codice long,descrizione text (255) null)")
            Console.WriteLine("larghezzacolonne created")
        Catch ex As Exception
            Console.WriteLine("larghezzacolonne: " & ex.Message.Replace(vbLf, " "))
        End Try
        Dim db = New DAO.DBEngine().OpenDatabase(PercorsoArchivio & "\" & NomeFileArchivio)
        For Each t In db.TableDefs
            Dim rs As New ADODB.Recordset
            rs.Open("select * from [" & t.Name & "]", Conn, 3, 3)
            Dim s = t.Name & "(" & rs.RecordCount & "): "
            For Each f As ADODB.Field In rs.Fields
                s &= f.Name & ":" & CInt(f.Type) & If(f.Attributes = 16, "*", "") & " "
            Next
            If Not rs.EOF Then
                For Each f As ADODB.Field In rs.Fields
                    Dim v = f.Value
                Next
            End If
            rs.Close()
            Console.WriteLine(s)
        Next
        With progressiv!bollasansa
            .Value = .Value + 1
        End With
        progressiv.Update()
        Parametri!ragione = "Nuova ragione"
        Parametri!periododal = "01/10/2026"
        Parametri.Update()
        Dim chk As New ADODB.Recordset
        chk.Open("select * from configurazione, progressivi", Conn, 3, 3)
        Console.WriteLine("after update: " & chk!ragione & " " & chk!periododal & " " & chk!bollasansa)
        chk.Close()
        For Each q In {"select count(*) as t,first(operazionedata) as d from registroolio where not inviata and operazionedata<date()-5",
                       "select year(databoll) as y from partite where campagna='" & Parametri!campagna & "' and tipopartita=0 order by year(databoll)",
                       "select top 20 datepart('ww', databoll,2) as d,year(databoll) as y,sum(olivekg) as t from partite where campagna='2010' and tipopartita=0   group by year(databoll),datepart('ww',databoll,2) order by year(databoll) desc,datepart('ww',databoll,2) desc",
                       "select *,chiamatehome.id as chiamate_id  from chiamatehome left join produttori on produttori.idnum=chiamatehome.idcliente where isdate(dataappuntamento)",
                       "select count(*) as t from registroolio where not inviata "}
            Dim rs As New ADODB.Recordset
            rs.Open(q, Conn, 3, 3)
            Console.WriteLine(rs.RecordCount & " <- " & q.Substring(0, 50))
            rs.Close()
        Next
    End Sub
End Class
