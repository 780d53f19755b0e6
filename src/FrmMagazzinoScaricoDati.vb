''' <summary>
''' Posts the rows held in vendite for the current cassan and SottoCassaN to the storico table and,
''' separately, can send those rows to a serial cash-register device. The form takes its document
''' fields and totals from the owning frmMagazzinoScarico in myform, which must be assigned before
''' the form loads. btn_scarico_Click, also reached with F9 or F12, checks the movement code and
''' date, adjusts MAGAZZINOANAGRAFICA quantities, copies every tipo=1 row into storico under one new
''' progvendita, then deletes those rows. StampaScontrino reads the same rows and sends each command
''' through Invia100, which waits for the device's reply before the next command is sent.
''' </summary>
Public Class FrmMagazzinoScaricoDati
    Public NoScontrino As Boolean
    ''' <summary>
    ''' Owning form. StampaScontrino reads its Totaleeuro, ScontoL and Contanti boxes, and Load
    ''' copies its document fields, so it must be set before either runs.
    ''' </summary>
    Public myform As frmMagazzinoScarico
    Public Sub StampaScontrino()
        Dim Recordset2 As New ADODB.Recordset
        Dim Fiscale As String
        Dim CodiceAliquota As String
        Dim MyCom As String, OpRepart As String, Repart As String
        Dim Prezzo As Decimal
        Dim DescBuono As String
        Dim Sconto As String
        Dim ImportoPagato As String

        Me.Cursor = Cursors.WaitCursor
        ' A total of zero or less prints nothing and never touches the serial port.
        If CdblX(Me.myform.Totaleeuro.Text) <= 0 Then Me.Cursor = Cursors.Default : Exit Sub
        Fiscale = "KX"
        Dim MyCom1 As Object, MyPar As Object
        MyCom1 = Parametri.Fields("PortaEcr").Value
        MyPar = Parametri.Fields("StringaECR").Value
        ' A PortaEcr of 0 falls back to COM1 at 9600,N,8,1, replacing whatever StringaECR holds.
        If MyCom1 = 0 Then
            MyCom1 = 1
            MyPar = "9600,N,8,1"
        End If
        Dim primo As Boolean
        primo = False
        ' The sort on sgn(quantity*price) descending sends positive lines first, then zero-value
        ' lines, then negative ones, so returns come after the sales they offset.
        Recordset2.Open("select *, vendite.id as idpos,articoli.*,vendite.prezzo as prezzoU from Vendite inner join articoli on articoli.id=vendite.idarticolo where cassan=" & cassan & " and sottocassan=" & SottoCassaN & " order by sgn(quantità*vendite.prezzo) desc, vendite.id", Conn, 3, 3)
        Do While Not Recordset2.EOF
            ' Zero-quantity rows are skipped entirely, and if every row is zero the port is never
            ' opened and the method returns at the primo check.
            If Recordset2.Fields("Quantità").Value = 0 Then GoTo avanti

            ' The port is configured and opened lazily on the first printable row, and the opening
            ' CL command is sent only once per receipt.
            If primo = False Then
                SerialPort1.PortName = "COM" & MyCom1
                Dim parms() As String
                Dim baud As String, parity As String, dbits As String, sbits As String

                ' MyPar is split as baud,parity,databits,fourth value; fewer than four
                ' comma-separated parts makes the indexing below throw.
                parms = Split(MyPar, ",")
                SerialPort1.BaudRate = parms(0)
                parity = parms(1)
                ' Only N and E are mapped; any other parity letter leaves the port's existing
                ' Parity setting unchanged.
                If parity = "N" Then
                    SerialPort1.Parity = IO.Ports.Parity.None
                ElseIf parity = "E" Then
                    SerialPort1.Parity = IO.Ports.Parity.Even
                End If
                SerialPort1.DataBits = parms(2)
                SerialPort1.ReceivedBytesThreshold = parms(3)
                Try
                    If SerialPort1.IsOpen Then SerialPort1.Close()
                    SerialPort1.Open()
                Catch ex As Exception
                    MsgBox("Errore nell'apertura della porta COM. " & ex.Message, MsgBoxStyle.Critical)
                    Recordset2.Close()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End Try
                SerialPort1.DiscardOutBuffer()

                MyCom = Fiscale & "CL"
                Invia100(MyCom)
            End If
            primo = True
            OpRepart = "R1"

            Dim MyArt As Object, MyQta As Object, Qta As String
            MyArt = Recordset2.Fields("Descrizione").Value

            ' A negative quantity is announced with a separate "- " command before the item line.
            If Recordset2.Fields("Quantità").Value < 0 Then
                MyCom = Fiscale & "- "
                Invia100(MyCom)
            End If
            ' The absolute quantity is sent with "* " before the price only when it exceeds one,
            ' e.g. -3 sends "KX3* ".
            If Math.Abs(Recordset2.Fields("Quantità").Value) > 1 Then
                Invia100((Fiscale) & Math.Abs(Recordset2.Fields("Quantità").Value) & "* ")
            End If
            ' Negative rows print the actual sold unit price prezzoU, while positive rows print
            ' the full Prezzointero and express any reduction afterwards as a separate discount
            ' command.
            If Recordset2.Fields("Quantità").Value < 0 Then
                Prezzo = Recordset2.Fields("Prezzou").Value
            Else
                Prezzo = Recordset2.Fields("Prezzointero").Value
            End If

            ' Separators are stripped so the device gets an integer string, e.g. a formatted
            ' "12,50" becomes "1250".
            Qta = Replace(Replace(Format(Prezzo, SFormato), ",", ""), ".", "")
            ' The description is cut to its first 16 characters after the price and the fixed R1
            ' operator code.
            MyCom = Fiscale & Qta & OpRepart & Microsoft.VisualBasic.Left(MyArt, 16)
            Invia100(MyCom)

            ' A row discount percentage takes priority: when scontoriga is above zero only the
            ' percentage command is sent and the price difference below is not checked.
            If Recordset2.Fields("Quantità").Value > 0 And Recordset2.Fields("scontoriga").Value > 0 Then
                MyCom = Fiscale & "- "
                Invia100(MyCom)
                MyCom = Fiscale & Recordset2.Fields("scontoriga").Value & "%"
                Invia100(MyCom)
            End If
            If Recordset2.Fields("Quantità").Value > 0 And Recordset2.Fields("scontoriga").Value = 0 Then
                Dim MyS As Object
                ' Without a row percentage, any gap between full and sold price is sent as an
                ' amount, e.g. Prezzointero 10 and Prezzou 8 give 2, formatted "2,00" and sent as
                ' "KX200GE".
                MyS = Recordset2.Fields("Prezzointero").Value - Recordset2.Fields("Prezzou").Value
                If MyS > 0 Then
                    MyCom = (Fiscale) & "- "
                    Invia100(MyCom)
                    MyS = Recordset2.Fields("Prezzointero").Value - Recordset2.Fields("Prezzou").Value
                    MyCom = Fiscale & Replace(Replace(Format(MyS, SFormato), ",", ""), ".", "") & "GE"
                    Invia100(MyCom)
                End If
            End If
avanti:
            Recordset2.MoveNext()
        Loop
        Recordset2.Close()
        If primo = False Then Me.Cursor = Cursors.Default : Exit Sub
        ' After all item lines, ST is sent, then an optional overall discount from ScontoL, then
        ' the closing T1 command.
        MyCom = Fiscale & "ST"
        Invia100(MyCom)
        If CdblX(myform.ScontoL.Text) > 0 Then
            MyCom = Fiscale & "- "
            Invia100(MyCom)
            MyCom = Fiscale & Replace(Replace(Format(Math.Abs(CdblX(myform.ScontoL.Text)), SFormato), ",", ""), ".", "") & "GE"
            Invia100(MyCom)
        End If
        Dim Contanti As String
        ' When Contanti is zero or negative, no amount is placed before T1.
        If CdblX(Me.myform.Contanti.Text) > 0 Then
            Contanti = Replace(Replace(Format(CdblX(Me.myform.Contanti.Text), SFormato), ",", ""), ".", "")
        Else
            Contanti = ""
        End If
        MyCom = (Fiscale) & Contanti & "T1"
        Invia100(MyCom)
        'FINE STAMPA SCONTRINO
        SerialPort1.Close()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sends one command terminated by a carriage return, then keeps reading single characters and
    ''' discards them until a character with code 4 arrives. Each call therefore blocks until the
    ''' device answers or the port's read timeout raises an exception.
    ''' </summary>
    Public Sub Invia100(ByVal MyCom As String)
        Dim MyRis As Object
        SerialPort1.DiscardOutBuffer()
        SerialPort1.Write(MyCom & Chr(13))

        Do
            MyRis = SerialPort1.ReadChar
        Loop While MyRis <> 4


    End Sub

    Private Sub FrmArticoloScaricoDati_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F9 and F12 both run the same path as clicking btn_scarico.
        If e.KeyCode = Keys.F9 Or e.KeyCode = Keys.F12 Then btn_scarico_Click(btn_scarico, e)

    End Sub

    Private Sub FrmArticoloScaricoDati_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        codmovimento.Text = "1"
        ' The time box keeps only the first five characters of the time of day, e.g. 09:41:27.5
        ' becomes 09:41.
        data.Text = Today
        ora.Text = Microsoft.VisualBasic.Left(Now.TimeOfDay.ToString, 5)
        datadoc.Text = myform.datadoc.Text
        numerodoc.Text = myform.numerodoc.Text
        tipodocumento.Text = myform.tipodocumento.Text
        idanagrafica.Text = myform.idanagrafica.Text
    End Sub

    Private Sub btn_schedaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_schedaCliente.Click
        Dim Recordset1 As New ADODB.Recordset
        ' When the client id exists, FrmAnagrafica is opened with that id; otherwise it opens
        ' empty.
        Recordset1.Open("select * from clienti where id=" & CdblX(idanagrafica.Text), Conn, 3, 3)
        If Recordset1.BOF = False Then
            Dim Mioform As New FrmAnagrafica
            Mioform.idnum.Text = idanagrafica.Text
            Mioform.ShowDialog()
            Mioform.Dispose()
        Else
            Dim Mioform As New FrmAnagrafica
            Mioform.ShowDialog()
            Mioform.Dispose()
        End If

    End Sub

    Private Sub btn_annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_annulla.Click
        Me.Close()
    End Sub

    Private Sub codcliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles idanagrafica.KeyDown
        ' F2 opens a picker listing produttori whose cognome starts with the typed text, and the
        ' sender is stored in ActControl before the picker is shown.
        If e.KeyCode = Keys.F2 Then
            Dim myform As New FrmListaGen
            ActControl = sender
            myform.Lista.Rows.Clear()
            myform.Lista.ColumnCount = 4
            myform.Lista.Columns(0).HeaderText = "Cod."
            myform.Lista.Columns(1).HeaderText = "Ragione sociale"
            myform.Lista.Columns(2).HeaderText = "Indirizzo"
            myform.Lista.Columns(3).HeaderText = "Città"
            Dim Recordset2 As New ADODB.Recordset
            Recordset2.Open("select * from produttori where cognome like '" & Rp(idanagrafica.Text) & "%' order by cognome ", Conn, 3, 3)
            If Recordset2.BOF = False Then
                Dim I As Integer
                I = -1
                Do While Not Recordset2.EOF
                    I = I + 1
                    myform.Lista.Rows.Add()
                    myform.Lista.Item(0, I).Value = Recordset2.Fields("idnum").Value
                    ' NullotoVuoto is applied to nome so a missing first name does not break the
                    ' concatenation.
                    myform.Lista.Item(1, I).Value = Trim(Recordset2.Fields("cognome").Value) & " " & Trim(NullotoVuoto(Recordset2.Fields("nome").Value))
                    myform.Lista.Item(2, I).Value = Recordset2.Fields("indirizzo").Value
                    myform.Lista.Item(3, I).Value = Recordset2.Fields("Città").Value
                    Recordset2.MoveNext()
                Loop
            End If
            myform.ShowDialog()
            myform.Dispose()

        End If
    End Sub

    Private Sub codcliente_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idanagrafica.TextChanged
        If idanagrafica.Text = "" Then
            ragioneCli.Text = ""
        Else
            Dim Recordset1 As New ADODB.Recordset
            ' Val turns non-numeric text into 0, so an unknown or partial code simply clears the
            ' name label.
            Recordset1.Open("select * from produttori where idnum=" & Val(idanagrafica.Text), Conn, 3, 3)
            If Recordset1.BOF = False Then
                ragioneCli.Text = Recordset1.Fields("cognome").Value & " " & Recordset1.Fields("nome").Value
            Else
                ragioneCli.Text = ""
            End If
            Recordset1.Close()
        End If
    End Sub

    Private Sub codmovimento_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles codmovimento.KeyDown
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            Dim Tabella As String = "causalimovimento", Filtro As String = ""
            Dim RsL As New ADODB.Recordset
            Dim Indi As Integer
            ' Filtro is empty here, so every causalimovimento row is listed in id order.
            RsL.Open("select * from " & Tabella & Filtro & " order by id", Conn, 3, 3)
            Dim myform As New FrmListaGen
            myform.Text = "Elenco codici movimento"
            myform.Lista.Rows.Clear()
            myform.Lista.ColumnCount = 3
            myform.Lista.Columns(0).HeaderText = "Codice"
            myform.Lista.Columns(1).HeaderText = "Descrizione"
            Indi = -1
            Do While Not RsL.EOF
                Indi = Indi + 1
                myform.Lista.Rows.Add()
                myform.Lista.Item(0, Indi).Value = RsL.Fields("id").Value
                myform.Lista.Item(1, Indi).Value = RsL.Fields("Descrizione").Value
                RsL.MoveNext()
            Loop
            RsL.Close()
            ' The picker is shown only when at least one movement code was loaded.
            If Indi > -1 Then
                myform.ShowDialog()
                myform.Dispose()
            End If
        End If
    End Sub

    Private Sub codmovimento_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles codmovimento.TextChanged
        Dim Recordset2 As New ADODB.Recordset
        Recordset2.Open("select * from cAUSALImovimento where id=" & CdblX(codmovimento.Text), Conn, 3, 3)
        If Recordset2.BOF = False Then
            DescrizioneMovimento.Text = Recordset2.Fields("Descrizione").Value
        Else
            DescrizioneMovimento.Text = ""
        End If
    End Sub

    Private Sub btn_scarico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_scarico.Click
        Dim Recordset5 As New ADODB.Recordset
        Dim Recordset2 As New ADODB.Recordset
        Dim Recordset7 As New ADODB.Recordset
        Dim Recordset6 As New ADODB.Recordset
        Dim TotScar As Decimal = 0
        Dim Tipo As String = "S"
        Dim Segno As Integer = 0

        ' The movement code must exist in cAUSALImovimento; its segno decides whether stock is
        ' added to or taken from.
        Recordset2.Open("select * from cAUSALImovimento where ID=" & CdblX(codmovimento.Text), Conn, 3, 3)
        If Recordset2.BOF = True Then
            MsgBox("Operazione non ammessa", MsgBoxStyle.Information)
            Exit Sub
        End If
        Tipo = Recordset2.Fields("Tipo").Value
        Segno = Recordset2.Fields("segno").Value
        Recordset2.Close()
        If IsDate(mylibreria.pdata(data.Text)) = False Then
            MsgBox("Data obbligatoria", MsgBoxStyle.Critical)
            data.Focus()
            Exit Sub
        End If
        Dim prog As Integer = 0
        Recordset7.Open("select * from storico order by progvendita desc", Conn, 3, 3)
        ' The new progvendita is the highest stored value plus one, or 1 on an empty table, e.g.
        ' 41 becomes 42; all rows posted by this click share it.
        If Recordset7.BOF = True Then prog = 1 Else prog = Nulloto0(Recordset7.Fields("progvendita").Value) + 1
        Recordset7.Close()
        Dim Quanti As Decimal = 0
        Dim uQuanti As Decimal = 0
        Dim Costo As Decimal = 0
        Dim Cate As String = ""
        ' Only tipo=1 rows of the current register and sub-register are posted, and the delete at
        ' the end uses the same filter.
        Recordset5.Open("select * from vendite where tipo=1 and cassan=" & cassan & " and sottocassan=" & SottoCassaN, Conn, 3, 3)
        Do While Not Recordset5.EOF
            Cate = ""
            Costo = 0
            Recordset2.Open("select * from MAGAZZINOANAGRAFICA where id=" & CdblX(Recordset5.Fields("idarticolo").Value), Conn, 3, 3)
            If Recordset2.BOF = False Then
                Cate = Recordset2.Fields("categoria").Value
                Costo = Recordset2.Fields("Costo").Value
                ' Stock changes by quantity times segno, e.g. stock 10, quantity 3 and segno -1
                ' leave 7; rows with no matching article still reach storico.
                Recordset2.Fields("Quantità").Value = Recordset2.Fields("Quantità").Value + (Recordset5.Fields("Quantita").Value * Segno)
                Recordset2.Update()
            End If
            Recordset6.Open("select * from storico", Conn, 3, 3)
            With Recordset6
                .AddNew()
                .Fields("idarticolo").Value = Recordset5.Fields("idarticolo").Value
                .Fields("Descrizione").Value = Recordset5.Fields("Descrizione").Value
                .Fields("codiceiva").Value = Recordset5.Fields("CodiceIva").Value
                .Fields("UM").Value = Recordset5.Fields("UM").Value
                ' An invalid date falls back to today, and invalid document date or time leave
                ' those fields unset.
                If IsDate(data.Text) Then .Fields("Data").Value = data.Text Else .Fields("Data").Value = Today
                If IsDate(datadoc.Text) Then .Fields("DataDoc").Value = datadoc.Text
                If IsDate(ora.Text) Then .Fields("Ora").Value = ora.Text
                .Fields("Quantita").Value = Recordset5.Fields("Quantita").Value
                .Fields("prezzo").Value = Recordset5.Fields("prezzo").Value
                .Fields("Costo").Value = Recordset5.Fields("costo").Value
                .Fields("idMovimento").Value = CdblX(codmovimento.Text)
                .Fields("Note").Value = Note.Text
                .Fields("idCliente").Value = Val(idanagrafica.Text)
                .Fields("progvendita").Value = prog
                If IsDate(datadoc.Text) Then .Fields("Datadoc").Value = datadoc.Text
                .Fields("Numerodoc").Value = numerodoc.Text
                .Fields("tipodocumento").Value = tipodocumento.Text
                .Fields("lotto").Value = Recordset5.Fields("lotto").Value
                .Fields("scadenza").Value = Recordset5.Fields("scadenza").Value
                .Update()
            End With
            Recordset6.Close()
            Recordset2.Close()
            Recordset5.MoveNext()
        Loop
        Recordset5.Close()
        ' The rows are deleted only after the whole loop finishes, so an exception mid-loop leaves
        ' them in vendite while earlier rows are already posted.
        Conn.Execute("delete * from vendite where tipo=1 and cassan=" & cassan & " and  sottocassan=" & SottoCassaN)
        Me.Close()
    End Sub
End Class
