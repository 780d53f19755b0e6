' Starts the olive-oil application and holds the shared state and database helpers that its forms
' use. Main opens the Access archive into the shared Conn and loads the configuration row into
' Parametri and the counters for the current campaign into progressiv. It then derives a machine
' number from the network adapter's MAC address and runs either the single web-page form, or the
' login followed by the main menu. Every query helper in the module reads through Conn, and the
' two silo routines also read Campagna from Parametri, so Main must have opened both before they
' run. tabellasilos and GiacenzaResiduoSilos compute silo stock in the same way from the
' registroolio movements of the campaign; the other helpers build payment schedules, validate
' producers and turn oil codes into descriptions.
Imports ADODB
Imports System.Net.Mail


Module Module1
    Public FlagProvenienza As String
    Private mail As MailMessage
    ''' <summary>
    ''' Control that opened the latest lookup list; tabellasilos and TabellaAnagrafica set it before
    ''' showing FrmListaGen.
    ''' </summary>
    Public ActControl As Control
    Public Connessionestringa As String
    ''' <summary>
    ''' Sum of the MAC address bytes, computed in Main; cassan is set to the same value.
    ''' </summary>
    Public IdentificativoPc As Integer
    Public ActTabella As String
    Public LoginSucceeded As Boolean
    Public Const ConvKgLt As Double = 0.916

    Public indirizzoftp As String = "ftp://ftp.oilmill-site.example/oilmill-site.example"
    Public nomeutenteftp As String = "ftpuser@aruba.it"
    Public passwordftp As String = "<ftp-password>"
    Public MyFileArchivio As String


    Public NomeSchemaMySql As String = ""
    Public MySqlTop1 As String = "top 1"
    Public MySqlLimit1 As String = ""
    Public loginresponse As Boolean = False
    Public FlagDemo As Boolean = True
    Public DaDoveVieni As Long = 0

    ''' <summary>
    ''' Single shared connection, opened in Main and closed only when Main ends; every query in this
    ''' module goes through it.
    ''' </summary>
    Public Conn As New ADODB.Connection
    ''' <summary>
    ''' Rows of configurazione, opened in Main. The Campagna field of its current row selects the
    ''' campaign in progressivi and in the silo stock queries.
    ''' </summary>
    Public Parametri As New ADODB.Recordset
    Public progressiv As New ADODB.Recordset
    Public TipoDasVettore() As String = {"Merci c/Vendita", "Merci c/lavorazione", "Rientro"}
    ''' <summary>
    ''' Number format for the instalment amounts that CalcoloScadenze writes.
    ''' </summary>
    Public SFormato As String = "#,##0.00"
    Public Sdec As Object = "."
    Public SFormatoC As Object = "#,##0.####0"
    Public SFormatoP As Object = "#,##0.###0"
    ''' <summary>
    ''' Declared with upper bound 16, so it holds 17 elements, indexes 0 to 16.
    ''' </summary>
    Public idart(16) As Long
    Public NomeUtente As String = ""
    Public SFormatoL As String = "#,##0.###0"
    Public MyAnnoContabile As String = "2010"
    Public NDec As Decimal = 0.01
    Public NDecL As Decimal = 0.0001
    Public PercorsoArchivio As String = ""
    Public NomeFileArchivio As String = ""
    Public Colore As Object = "A"
    Public cassan As Integer
    Public SottoCassaN As Integer = 1

    Sub Main()

        Dim spazio As Integer
        Dim MyNet As System.Management.ManagementClass
        Dim MyAdapter As System.Management.ManagementObject
        Dim MyAdapters As System.Management.ManagementObjectCollection
        Dim MyData As String

        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)


        ' The archive is always looked for in the executable's folder, under the fixed name
        ' oleifici.mmd.
        PercorsoArchivio = My.Application.Info.DirectoryPath
        NomeFileArchivio = "oleifici.mmd"
        If Not IO.File.Exists(PercorsoArchivio & "\" & NomeFileArchivio) Then
            PercorsoArchivio = My.Application.Info.DirectoryPath
        End If
        ' The archive is opened through the ODBC Access driver. Without the file a message is
        ' shown and End stops the process before any form opens.
        If IO.File.Exists(PercorsoArchivio & "\" & NomeFileArchivio) Then
            Connessionestringa = "DRIVER={Microsoft Access Driver (*.mdb)};PWD=123;DBQ=" & PercorsoArchivio & "\" & NomeFileArchivio
            Conn.Open(Connessionestringa)
        Else
            MsgBox("Impossibile aprire l'arcivio")
            End
        End If
        ' The pdf and docum folders are created beside the executable when they are missing.
        If Not IO.Directory.Exists(My.Application.Info.DirectoryPath & "\pdf") Then
            IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\pdf")
        End If
        If Not IO.Directory.Exists(My.Application.Info.DirectoryPath & "\docum") Then
            IO.Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\docum")
        End If
        Try
            ' Errors here are discarded. If configurazione cannot be read, Parametri and
            ' progressiv stay closed, and later code that reads Parametri.Fields raises an error.
            Parametri.Open("select * from configurazione", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            ' Only the counters of the campaign named in the current configuration row are loaded.
            progressiv.Open("select * from progressivi where campagna='" & Rp(Parametri.Fields("Campagna").Value) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Catch

        End Try
        Dim r As Exception
        Try
            ' The table is created on every start. Once it exists, the attempt raises an error
            ' that the empty Catch discards, so the step can repeat.
            Conn.Execute("create table larghezzacolonne (Id autoincrement CONSTRAINT id PRIMARY KEY,codice long,descrizione text (255) null)")
        Catch r

        End Try



        MyData = ""
        ' WMI query. The first adapter with IP enabled supplies the MAC address as a
        ' colon-separated string.
        MyNet = New System.Management.ManagementClass("Win32_NetworkAdapterConfiguration")
        MyAdapters = MyNet.GetInstances()
        For Each MyAdapter In MyAdapters
            If MyAdapter("IPEnabled") = True Then
                MyData = MyAdapter("MacAddress").ToString
                Exit For
            End If
        Next

        spazio = 0


        ' Positions 1, 4, 7, 10, 13 and 16 are where the six hex pairs start, and their values are
        ' summed: 00:1A:2B:3C:4D:5E gives 0+26+43+60+77+94 = 300. With no IP-enabled adapter
        ' MyData stays empty, every pair reads as 0, and the identifier is 0.
        For i = 1 To 16 Step 3
            spazio = spazio + Val("&H" & Mid(MyData, i, 2))
        Next
        IdentificativoPc = spazio
        cassan = IdentificativoPc
        ' With exactly one command-line argument, only frmsianweb is shown, on that page, and the
        ' program then ends without login or menu.
        If My.Application.CommandLineArgs.Count = 1 Then

            Dim v4 As New frmsianweb
            v4.mypagina = My.Application.CommandLineArgs(0)
            v4.ShowDialog()
            v4.Dispose()
            End
        End If

        Dim v1 As New frmlogin

        v1.ShowDialog()
        v1.Dispose()

        ' loginresponse starts False, so the program ends unless it is True once the login dialog
        ' closes.
        If loginresponse = False Then
            End
        End If

        ' The menu opens only when there are no arguments. With two or more, the program passes
        ' login and then closes.
        If My.Application.CommandLineArgs.Count = 0 Then
            Dim V3 As New frmmenu
            V3.ShowDialog()
            V3.Dispose()
            V3 = Nothing

        End If

        Conn.Close()
        Conn = Nothing
        End
    End Sub
    ''' <summary>
    ''' Returns False as soon as the producer row breaks a data rule and True otherwise. This
    ''' includes the case where no row has the id; Val turns a non-numeric id into 0.
    ''' </summary>
    Function CheckProduttore(ByVal idproduttore As String) As Boolean
        Dim rs As New Recordset
        Dim rs1 As New Recordset
        rs.Open("Select * from produttori where idnum=" & Val(idproduttore), Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs.BOF = False Then
            ' At least one of PartitaIva and codicefiscale must be filled in.
            If NullotoVuoto(rs.Fields("PartitaIva").Value) = "" And NullotoVuoto(rs.Fields("codicefiscale").Value) = "" Then
                rs.Close()
                Return False
            End If
            ' The tax-code checks and the town lookup apply only to producers with a blank
            ' codicenazione.
            If rs.Fields("codicenazione").Value.ToString.Trim = "" Then
                ' A non-empty PartitaIva must pass CON_CF_PI; an empty one is accepted here.
                If CON_CF_PI(NullotoVuoto(rs.Fields("PartitaIva").Value)) = False And NullotoVuoto(rs.Fields("PartitaIva").Value) <> "" Then
                    rs.Close()
                    Return False
                End If
                ' City and province must together match a row of tcomuni exactly, or the producer
                ' is rejected.
                rs1.Open("select * from tcomuni where  denominazione='" & Rp(rs.Fields("città").Value) & "' and siglaprovincia='" & Rp(rs.Fields("Provincia").Value) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                If rs1.BOF = True Then
                    rs1.Close()
                    rs.Close()
                    Return False
                End If
                rs1.Close()
                If NullotoVuoto(rs.Fields("codicefiscale").Value) <> "" And CON_CF_PI(NullotoVuoto(rs.Fields("codicefiscale").Value)) = False Then
                    rs.Close()
                    Return False
                End If
            End If
            ' Every existing producer, whatever its codicenazione, also needs a non-blank surname
            ' and address.
            If Trim(rs.Fields("Cognome").Value) = "" Or Trim(rs.Fields("indirizzo").Value) = "" Then
                rs.Close()
                Return False
            End If
        End If
        rs.Close()
        Return True

    End Function




    ''' <summary>
    ''' Fills griglia with one row per instalment: number, due date and amount. The instalments come
    ''' from the Pagamento row for codpag, starting from Data.
    ''' </summary>
    Sub CalcoloScadenze(ByVal Data As String, ByVal importo As Decimal, ByVal codpag As Integer, ByRef griglia As DataGridView)
        Dim i As Object
        Dim y As Date
        Dim xconta As Integer
        Dim ScadenzaEffettiva As Date
        Dim DataScadenza As Date
        Dim rsPag As New Recordset
        ' Columns are rebuilt and rows cleared before the lookup, so an unknown payment code
        ' leaves an empty grid with headers.
        griglia.Columns.Clear()
        griglia.Columns.Add("nrata", "N. rata")
        griglia.Columns.Add("scadenza", "Scadenza")
        griglia.Columns.Add("importo", "Importo")

        rsPag.Open("select * from Pagamento  where codice=" & codpag, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        griglia.Rows.Clear()
        If rsPag.BOF = True Then
            rsPag.Close()
            Exit Sub
        End If

        ' A Data that is not a date is replaced with today.
        If IsDate(Data) = False Then
            Data = Today.ToShortDateString
        End If
        ' With TipoScadenza1 = 1 the start date is rebuilt from its year, month and day, which
        ' drops any time part.
        If rsPag.Fields("TipoScadenza1").Value = 1 Then
            y = DateSerial(CDate(Data).Year, CDate(Data).Month, CDate(Data).Day)
        Else
            y = CDate(Data)
        End If
        ' One row per instalment; an Nrate of 0 adds none.
        For i = 1 To rsPag.Fields("Nrate").Value
            Dim ImportoAttuale As Decimal = importo
            griglia.Rows.Add()
            If i < rsPag.Fields("Nrate").Value Then
                griglia.Item("importo", i - 1).Value = Format(Arrot(ImportoAttuale / rsPag.Fields("Nrate").Value, 0.01), SFormato)
            Else
                ' The last instalment takes the remainder, so the rows add up to importo. For
                ' example, 100 over 3 with a share of 33.33 gives a last instalment of 100 - 66.66
                ' = 33.34.
                griglia.Item("importo", i - 1).Value = Format(ImportoAttuale - (Arrot(ImportoAttuale / rsPag.Fields("Nrate").Value, 0.01) * (rsPag.Fields("Nrate").Value - 1)), SFormato)
            End If
            If i = 1 Then
                ' The first instalment falls Scadenzagg days after y.
                ScadenzaEffettiva = DateAdd(DateInterval.Day, rsPag.Fields("Scadenzagg").Value, y)
                ' When the day count is a multiple of 30, the date is moved by -8 to +8 days to
                ' land on the same day of the month as y. The dates are compared by the first two
                ' characters of their string forms, which is the day under a day-first short date
                ' format. From 15/01 plus 30 days (14/02), the loop stops at offset +1, on 15/02.
                If rsPag.Fields("Scadenzagg").Value Mod 30 = 0 Then
                    xconta = -8
                    Do While Left(y, 2) <> Left(ScadenzaEffettiva, 2)
                        ScadenzaEffettiva = DateAdd(DateInterval.Day, rsPag.Fields("Scadenzagg").Value + xconta, y)
                        If xconta = 8 Then
                            Exit Do
                        Else
                            xconta += 1
                            ' If the day wraps into the next month, the date steps back one day
                            ' and stops there. From 31/01 plus 30 days in a non-leap year, offset
                            ' -1 gives 01/03, and the step back gives 28/02.
                            If ScadenzaEffettiva.Day < y.Day - 10 Then
                                ScadenzaEffettiva = DateAdd(DateInterval.Day, -1, ScadenzaEffettiva)
                                Exit Do
                            End If
                        End If
                    Loop
                    If xconta > 20 Then
                        ScadenzaEffettiva = DateAdd(DateInterval.Day, rsPag.Fields("Scadenzagg").Value, y)
                    End If
                End If
                DataScadenza = ScadenzaEffettiva

                ' Moves to the last day of that date's month: add a month, go to its first day,
                ' subtract one day. For example, 15/02 becomes 15/03, then 01/03, then 28/02 or
                ' 29/02.
                If rsPag.Fields("TipoScadenza1").Value = 1 Then
                    DataScadenza = DateAdd(DateInterval.Month, 1, DataScadenza)
                    DataScadenza = DateSerial(DataScadenza.Year, DataScadenza.Month, 1)
                    DataScadenza = DateAdd(DateInterval.Day, -1, DataScadenza)

                End If
            Else
                ' Later instalments are counted from y as Decorrenza plus Frequenzagg for each
                ' step after the second. With Decorrenza 60 and Frequenzagg 30, instalment 2 falls
                ' at 60 days and instalment 3 at 90.
                ScadenzaEffettiva = DateAdd(DateInterval.Day, rsPag.Fields("Decorrenza").Value + ((rsPag.Fields("Frequenzagg").Value) * (i - 2)), y)
                ' The same same-day-of-month adjustment as for the first instalment, applied when
                ' Decorrenza is a multiple of 30.
                If rsPag.Fields("Decorrenza").Value Mod 30 = 0 Then
                    xconta = -8
                    Do While Left(y, 2) <> Left(ScadenzaEffettiva, 2)
                        ScadenzaEffettiva = DateAdd(DateInterval.Day, rsPag.Fields("Decorrenza").Value + ((rsPag.Fields("Frequenzagg").Value) * (i - 2)) + xconta, y)
                        If xconta = 8 Then
                            Exit Do
                        Else
                            xconta += 1
                            If ScadenzaEffettiva.Day < y.Day - 10 Then
                                ScadenzaEffettiva = DateAdd(DateInterval.Day, -1, ScadenzaEffettiva)
                                Exit Do
                            End If
                        End If
                    Loop
                    If xconta > 20 Then
                        ScadenzaEffettiva = y + rsPag.Fields("Decorrenza").Value + (rsPag.Fields("Frequenzagg").Value * (i - 2))
                    End If
                End If

                DataScadenza = ScadenzaEffettiva

                If rsPag.Fields("TipoScadenza1").Value = 1 Then
                    DataScadenza = DateAdd(DateInterval.Month, 1, DataScadenza)
                    DataScadenza = DateSerial(DataScadenza.Year, DataScadenza.Month, 1)
                    DataScadenza = DateAdd(DateInterval.Day, -1, DataScadenza)

                End If
            End If
            griglia.Item("nrata", i - 1).Value = i
            ' The "d" format writes the short date of the current culture.
            griglia.Item("scadenza", i - 1).Value = Format(DataScadenza, ("d"))
        Next
        rsPag.Close()

    End Sub
    ''' <summary>
    ''' Returns the Aliquota of the codiceiva row, or 0 when the code is not found. There is no
    ''' declared type, so the result is an Object.
    ''' </summary>
    Function CercaCodiceIva(ByVal Codice As Integer)
        Dim rs As New Recordset
        rs.Open("select * from codiceiva where codice=" & Codice, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs.BOF = True Then
            CercaCodiceIva = 0
        Else
            CercaCodiceIva = rs.Fields("Aliquota").Value
        End If
        rs.Close()
    End Function

    ''' <summary>
    ''' Only origins 1 and 12 have descriptions. Any other origin reaches the end without a Return,
    ''' so the result is Nothing, not an empty string.
    ''' </summary>
    Function DescrizioneCategoriaOlio(ByVal categoriaOlio As Integer, Optional OrigineOlive As Integer = 1) As String
        If OrigineOlive = 1 Then
            Select Case categoriaOlio
                Case 1
                    Return "Olio di oliva vergine"
                Case 2
                    Return "Olio extra vergine di oliva"
                Case 3
                    Return "Olio in attesa di classificazione"
                Case 4
                    Return "Olio lampante"
                Case Else
                    Return ""
            End Select
        End If
        If OrigineOlive = 12 Then
            Select Case categoriaOlio
                Case 2
                    Return "Olio extravergine di oliva DOP"
                Case 3
                    Return "Olio extravergine di oliva atto a divenire olio a DOP"
                Case Else
                    Return ""
            End Select
        End If
    End Function

    ''' <summary>
    ''' The string argument is compared numerically with the Case values, so "12" matches Case 12.
    ''' </summary>
    Function DescrizioneOrgineOlive(ByVal OrigineOlive As String) As String
        Select Case OrigineOlive
            Case 1
                Return "Italia"
            Case 2
                Return "Paese comunitario"
            Case 3
                Return "Comunitario"
            Case 4
                Return "Paese extracomunitario"
            Case 5
                Return "Miscela di oli di oliva comunitari"

            Case 12
                Return "olio DOP"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Builds a composite label by appending parts in a fixed order. Origin 12 with biologico,
    ''' cold-extracted and third-party set gives "Dop/Biologico-Est.Fr.-Conto terzi". Convenzionale
    ''' and Biologico both set give "ConvenzionaleBiologico". tabellasilos uses the label as its
    ''' grouping key.
    ''' </summary>
    Function DescrizionetipoOlio(ByVal FlagConvenzionale As Boolean, ByVal Flagbiologico As Boolean, ByVal flagestrattoafreddo As Boolean, Optional ByVal Origineolive As String = "1", Optional ByVal flagContoTerzi As Boolean = False) As String
        DescrizionetipoOlio = ""
        If CdblX(Origineolive) = 12 Then
            DescrizionetipoOlio = DescrizionetipoOlio & "Dop/"
        End If
        If FlagConvenzionale = True Then
            DescrizionetipoOlio = DescrizionetipoOlio & "Convenzionale"
        End If
        If Flagbiologico = True Then
            DescrizionetipoOlio = DescrizionetipoOlio & "Biologico"
        End If
        If flagestrattoafreddo = True Then
            DescrizionetipoOlio = DescrizionetipoOlio & "-Est.Fr."
        End If
        If flagContoTerzi = True Then
            DescrizionetipoOlio = DescrizionetipoOlio & "-Conto terzi"
        End If
    End Function


    ''' <summary>
    ''' Lists every silo with its stock, spare capacity and type in FrmListaGen. A subtotal row is
    ''' added after each group of silos with the same type label, and closing rows give third-party,
    ''' own-account and overall totals.
    ''' </summary>
    Sub tabellasilos(ByVal sender As Control)
        Dim rs1 As New Recordset
        Dim rs2 As New Recordset
        Dim ActCampo As String
        Dim aa1 As Integer
        Dim ActTabella As String
        Dim mform As FrmListaGen
        Dim totgiacenza As Decimal
        Dim totoliotipo As String
        Dim totoliodopconto As Decimal
        Dim totoliodoppropri As Decimal

        ' The caller's control is stored in the shared ActControl before the list opens.
        ActControl = sender
        ActCampo = "codice"
        ActTabella = "anagraficasilos"
        ' The sort puts silos with the same flags next to each other, so a label change marks the
        ' end of a group.
        rs1.Open("select * from " & ActTabella & " order by flagconvenzionale,flagbiologico,flagestrattoafreddo,origineolive,contoterzi,codice", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        mform = New FrmListaGen
        mform.Text = ActCampo
        mform.Lista.Rows.Clear()
        mform.Lista.ColumnCount = 2
        mform.Lista.Columns.Clear()
        mform.Lista.Columns.Add("codice", "Codice")
        mform.Lista.Columns.Add("giacenza", "Giacenza")
        mform.Lista.Columns.Add("residuo", "Residuo")
        mform.Lista.Columns.Add("capacità", "Capacità")
        mform.Lista.Columns.Add("tipo", "tipo")
        aa1 = -1
        Dim giacenza As Single = 0
        Dim TotInizialeGenerale As Decimal = 0
        totgiacenza = 0
        totoliotipo = ""
        totoliodopconto = 0
        totoliodoppropri = 0
        ' The first silo's label starts the first group.
        If rs1.BOF = False Then
            totoliotipo = DescrizionetipoOlio(rs1.Fields("flagconvenzionale").Value, rs1.Fields("Flagbiologico").Value, rs1.Fields("flagestrattoafreddo").Value, rs1.Fields("origineolive").Value, rs1.Fields("contoterzi").Value)
        End If
        While rs1.EOF = False
            aa1 += 1
            mform.Lista.Rows.Add()
            mform.Lista.Item("codice", aa1).Value = NullotoVuoto(rs1.Fields("codice").Value)
            mform.Lista.Item("capacità", aa1).Value = NullotoVuoto(rs1.Fields("capacità").Value)
            giacenza = Nulloto0(rs1.Fields("giacenzainiziale").Value)

            ' Plain movements: register rows of the campaign that name this silo where exactly one
            ' of source and destination is filled (xor). Loads are added and unloads subtracted.
            Dim comando2 As String = "select "
            comando2 = comando2 & "sum(oliocarico) as S_oliocarico, "
            comando2 = comando2 & "sum(olioscarico) as S_olioscarico "
            comando2 = comando2 & " from  registroolio where true "
            comando2 = comando2 & " and campagna='" & Rp(NullotoVuoto(Parametri.Fields("Campagna").Value)) & "'"


            comando2 = comando2 & " and ("
            comando2 = comando2 & " recipientedistoccaggio ='" & Rp(NullotoVuoto(rs1.Fields("codice").Value)) & "'"
            comando2 = comando2 & " or RecipienteDiStoccaggioDiDestinazione ='" & Rp(NullotoVuoto(rs1.Fields("codice").Value)) & "'"
            comando2 = comando2 & ")"
            comando2 = comando2 & " and ("
            comando2 = comando2 & " recipientedistoccaggio <>''"
            comando2 = comando2 & " xor RecipienteDiStoccaggioDiDestinazione <>''"
            comando2 = comando2 & ")"
            rs2.Open(comando2, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            giacenza += Nulloto0(rs2.Fields("s_OlioCarico").Value) - Nulloto0(rs2.Fields("s_OliosCarico").Value)
            rs2.Close()

            ' Transfers out: rows with this silo as source and a destination set, whose unloaded
            ' quantity is subtracted.
            comando2 = "select "
            comando2 = comando2 & "sum(oliocarico) as S_oliocarico, "
            comando2 = comando2 & "sum(olioscarico) as S_olioscarico "
            comando2 = comando2 & " from  registroolio where true "
            comando2 = comando2 & " and campagna='" & Rp(NullotoVuoto(Parametri.Fields("Campagna").Value)) & "'"

            comando2 = comando2 & " and recipientedistoccaggio ='" & Rp(NullotoVuoto(rs1.Fields("codice").Value)) & "'"
            comando2 = comando2 & " and RecipienteDiStoccaggioDiDestinazione <>''"


            rs2.Open(comando2, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            giacenza -= Nulloto0(rs2.Fields("s_OliosCarico").Value)
            rs2.Close()

            ' Transfers in: rows with this silo as destination and a source set, whose loaded
            ' quantity is added. For example, an initial 1000, plain loads 500, plain unloads 200,
            ' transfers out 100 and transfers in 50 give 1250.
            comando2 = "select "
            comando2 = comando2 & "sum(oliocarico) as S_oliocarico, "
            comando2 = comando2 & "sum(olioscarico) as S_olioscarico "
            comando2 = comando2 & " from  registroolio where true "
            comando2 = comando2 & " and campagna='" & Rp(NullotoVuoto(Parametri.Fields("Campagna").Value)) & "'"

            comando2 = comando2 & " and RecipienteDiStoccaggioDiDestinazione ='" & Rp(NullotoVuoto(rs1.Fields("codice").Value)) & "'"
            comando2 = comando2 & " and RecipienteDiStoccaggio <>''"
            rs2.Open(comando2, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            giacenza += Nulloto0(rs2.Fields("s_OlioCarico").Value)
            rs2.Close()

            mform.Lista.Item("giacenza", aa1).Value = giacenza
            ' Residuo is capacity minus stock and goes negative when stock exceeds capacity.
            mform.Lista.Item("residuo", aa1).Value = Nulloto0(rs1.Fields("capacità").Value) - giacenza
            mform.Lista.Item("tipo", aa1).Value = DescrizionetipoOlio(rs1.Fields("flagconvenzionale").Value, rs1.Fields("Flagbiologico").Value, rs1.Fields("flagestrattoafreddo").Value, rs1.Fields("origineolive").Value, rs1.Fields("contoterzi").Value)
            totgiacenza += giacenza
            TotInizialeGenerale += giacenza
            ' A true contoterzi adds the stock to the third-party total; otherwise it goes to the
            ' own-account total.
            If rs1.Fields("contoterzi").Value Then totoliodopconto += giacenza Else totoliodoppropri += giacenza

            rs1.MoveNext()
            ' Checked after MoveNext. When the next silo's label differs, a subtotal row and a
            ' blank separator row are added, and the running group total restarts from 0.
            If rs1.EOF = False AndAlso totoliotipo <> DescrizionetipoOlio(rs1.Fields("flagconvenzionale").Value, rs1.Fields("Flagbiologico").Value, rs1.Fields("flagestrattoafreddo").Value, rs1.Fields("origineolive").Value, rs1.Fields("contoterzi").Value) Then
                aa1 += 1
                mform.Lista.Rows.Add()
                mform.Lista.Item("giacenza", aa1).Value = totgiacenza
                totoliotipo = DescrizionetipoOlio(rs1.Fields("flagconvenzionale").Value, rs1.Fields("Flagbiologico").Value, rs1.Fields("flagestrattoafreddo").Value, rs1.Fields("origineolive").Value, rs1.Fields("contoterzi").Value)
                aa1 += 1
                mform.Lista.Rows.Add()

                totgiacenza = 0
            End If
            ' After the last silo come the final group subtotal, a blank row, and then the
            ' third-party, own-account and overall totals.
            If rs1.EOF = True Then
                aa1 += 1
                mform.Lista.Rows.Add()
                mform.Lista.Item("giacenza", aa1).Value = totgiacenza
                aa1 += 1
                mform.Lista.Rows.Add()
                aa1 += 1
                mform.Lista.Rows.Add()
                mform.Lista.Item("tipo", aa1).Value = "Conto terzi"
                mform.Lista.Item("giacenza", aa1).Value = totoliodopconto
                aa1 += 1
                mform.Lista.Rows.Add()
                mform.Lista.Item("tipo", aa1).Value = "Conto proprio"
                mform.Lista.Item("giacenza", aa1).Value = totoliodoppropri
                aa1 += 1
                mform.Lista.Rows.Add()
                mform.Lista.Item("tipo", aa1).Value = "Giacenza totale"
                mform.Lista.Item("giacenza", aa1).Value = TotInizialeGenerale


            End If
        End While
        rs1.Close()
        ' The list is shown only if at least one silo produced a row.
        If aa1 > -1 Then

            mform.ShowDialog()
            mform.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Computes one silo's stock by the same three queries as tabellasilos. TipoGR "G" returns the
    ''' stock; any other value returns capacity minus stock. An unknown silo returns 0 in both
    ''' cases.
    ''' </summary>
    Function GiacenzaResiduoSilos(ByVal TipoGR As String, ByVal CodiceSilos As String, Optional ByVal idDaEscludere As Long = 0) As Single
        Dim rs1 As New Recordset
        Dim rs2 As New Recordset
        Dim ActCampo As String
        Dim Actquery As String

        Dim giacenza As Single
        Dim TotInizialeGenerale As Single

        ActCampo = "codice"
        Actquery = "anagraficasilos"

        rs1.Open("select * from " & Actquery & " where codice='" & Rp(CodiceSilos) & "'", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        If rs1.BOF = True Then
            rs1.Close()
            Return 0
        End If

        TotInizialeGenerale = 0
        TotInizialeGenerale = Nulloto0(rs1.Fields("capacità").Value)
        giacenza = Nulloto0(rs1.Fields("giacenzainiziale").Value)

        Dim comando2 As String = "select "
        comando2 = comando2 & "sum(oliocarico) as S_oliocarico, "
        comando2 = comando2 & "sum(olioscarico) as S_olioscarico "
        comando2 = comando2 & " from  registroolio where true "
        ' A non-zero idDaEscludere leaves that idpartita's register rows out of all three sums.
        If idDaEscludere <> 0 Then comando2 = comando2 & " and idpartita<>" & idDaEscludere
        comando2 = comando2 & " and campagna='" & Rp(NullotoVuoto(Parametri.Fields("Campagna").Value)) & "'"


        comando2 = comando2 & " and ("
        comando2 = comando2 & " recipientedistoccaggio ='" & Rp(NullotoVuoto(rs1.Fields("codice").Value)) & "'"
        comando2 = comando2 & " or RecipienteDiStoccaggioDiDestinazione ='" & Rp(NullotoVuoto(rs1.Fields("codice").Value)) & "'"
        comando2 = comando2 & ")"
        comando2 = comando2 & " and ("
        comando2 = comando2 & " recipientedistoccaggio <>''"
        comando2 = comando2 & " xor RecipienteDiStoccaggioDiDestinazione <>''"
        comando2 = comando2 & ")"
        rs2.Open(comando2, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        giacenza += Nulloto0(rs2.Fields("s_OlioCarico").Value) - Nulloto0(rs2.Fields("s_OliosCarico").Value)
        rs2.Close()

        comando2 = "select "
        comando2 = comando2 & "sum(oliocarico) as S_oliocarico, "
        comando2 = comando2 & "sum(olioscarico) as S_olioscarico "
        comando2 = comando2 & " from  registroolio where true "
        If idDaEscludere <> 0 Then comando2 = comando2 & " and idpartita<>" & idDaEscludere
        comando2 = comando2 & " and campagna='" & Rp(NullotoVuoto(Parametri.Fields("Campagna").Value)) & "'"

        comando2 = comando2 & " and recipientedistoccaggio ='" & Rp(NullotoVuoto(rs1.Fields("codice").Value)) & "'"
        comando2 = comando2 & " and RecipienteDiStoccaggioDiDestinazione <>''"


        rs2.Open(comando2, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        giacenza -= Nulloto0(rs2.Fields("s_OliosCarico").Value)
        rs2.Close()

        comando2 = "select "
        comando2 = comando2 & "sum(oliocarico) as S_oliocarico, "
        comando2 = comando2 & "sum(olioscarico) as S_olioscarico "
        comando2 = comando2 & " from  registroolio where true "
        If idDaEscludere <> 0 Then comando2 = comando2 & " and idpartita<>" & idDaEscludere
        comando2 = comando2 & " and campagna='" & Rp(NullotoVuoto(Parametri.Fields("Campagna").Value)) & "'"


        comando2 = comando2 & " and RecipienteDiStoccaggioDiDestinazione ='" & Rp(NullotoVuoto(rs1.Fields("codice").Value)) & "'"
        comando2 = comando2 & " and RecipienteDiStoccaggio <>''"
        rs2.Open(comando2, Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        giacenza += Nulloto0(rs2.Fields("s_OlioCarico").Value)
        rs2.Close()
        rs1.Close()
        ' Capacity 2000 with stock 1250 gives 1250 for "G" and 750 otherwise.
        If TipoGR = "G" Then
            Return giacenza
        Else
            Return TotInizialeGenerale - giacenza
        End If


    End Function

    ''' <summary>
    ''' Shows the producers whose "cognome nome" starts with the text typed in controllo, sorted by
    ''' surname and name. Tipo is not read here.
    ''' </summary>
    Sub TabellaAnagrafica(ByVal controllo As Control, Optional ByVal Tipo As String = "")
        ' controllo must be a TextBox; CType raises an error for any other control.
        Dim Filtro As String = CType(controllo, TextBox).Text
        Dim mform As New FrmListaGen()

        ActControl = controllo
        mform.Lista.ColumnCount = 5
        mform.Lista.Rows.Clear()
        mform.Lista.Columns(0).HeaderText = "Cod."
        mform.Lista.Columns(1).HeaderText = "Cod. soggetto Sian"
        mform.Lista.Columns(2).HeaderText = "Ragione sociale"
        mform.Lista.Columns(3).HeaderText = "Indirizzo"
        mform.Lista.Columns(4).HeaderText = "Città"
        Dim rs As New Recordset
        ' The filter is a prefix match, so an empty box lists every producer.
        rs.Open("select * from produttori where cognome & ' ' & nome like '" & Rp(Filtro) & "%' order by cognome,nome ", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Dim aa As Integer
        If rs.BOF = False Then
            aa = -1
            While rs.EOF = False
                aa += 1
                mform.Lista.Rows.Add()
                mform.Lista.Item(0, aa).Value = rs.Fields("idnum").Value
                mform.Lista.Item(1, aa).Value = rs.Fields("codicesoggettosian").Value
                mform.Lista.Item(2, aa).Value = Trim(rs.Fields("cognome").Value) & " " & Trim(rs.Fields("nome").Value)
                mform.Lista.Item(3, aa).Value = rs.Fields("indirizzo").Value
                mform.Lista.Item(4, aa).Value = rs.Fields("Città").Value
                rs.MoveNext()
            End While
        End If
        rs.Close()
        ' The form opens even when no producer matches.
        mform.ShowDialog()
        mform.Dispose()


    End Sub


End Module
