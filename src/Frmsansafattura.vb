''' <summary>
''' Prints a sansa invoice for one producer and records it in the Fatture table. On load the form
''' fills the date range with the current month and reads the price and VAT rate from the
''' Progressivi1 row whose TIPO is FATTURASANSA. Typing a producer code builds the recipient block,
''' and typing a destination code shows its address and narrows the query. The print button assigns
''' the next invoice number when none is set, then prints the copies. Each page lists the sansa rows
''' in the range, totals kilos, amount and tax, and replaces the matching Fatture row. The VAT rate
''' read on load is held in Aliquotaiva and used at print time, so Load must run before printing.
''' </summary>
Public Class Frmsansafattura
    Private Sub Frmsansafattura_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim recordset As ADODB.Recordset
        ' Today is turned into a string and its last seven characters are kept. With a dd/MM/yyyy
        ' format this gives MM/yyyy, so the start date becomes 01/MM/yyyy, the first of the
        ' current month.
        Dalladata.Text = "01/" & Microsoft.VisualBasic.Right(Today, 7)
        Alladata.Text = FineMese(Dalladata.Text)
        datafattura.Text = Today.ToShortDateString
        recordset = New ADODB.Recordset
        recordset.Open("select * from Progressivi1 WHERE TIPO='FATTURASANSA'", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If recordset.BOF = False Then
            Dim riferimento = recordset.Fields("LETTERA").Value
            prezzosansa.Text = recordset.Fields("PREZZO").Value
            ' Load is the only place that sets Aliquotaiva, so the tax printed and stored later
            ' uses the rate read here.
            Aliquotaiva = recordset.Fields("aliquota").Value
        Else
            ' With no FATTURASANSA row the number falls back to 1, and the price and rate keep
            ' their current values.
            nfattura.Text = 1
        End If
        recordset.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Riga starts at 0 and is passed to every print helper as the vertical position of the
        ' page.
        Dim Riga As Integer = 0
        Dim rssansa As ADODB.Recordset
        Dim QQ As String
        Dim Imponibile As Decimal
        Dim Fontstampa As Font
        Dim totkgsansa As Decimal
        Dim Imposta As Decimal
        Dim marginesx As Integer = 10
        totkgsansa = 0
        ' Setting the unit to points means every x offset below, such as marginesx + 300, is
        ' measured in points.
        e.Graphics.PageUnit = GraphicsUnit.Point
        '**************'********************************************************************************
        '   INTESTAZIONE DITTA  										 *
        '********************************************************************************************
        If Parametri.Fields("StampaIntestazione").Value Then
            With Parametri
                Fontstampa = New Font("Times new roman", 20, FontStyle.Bold)
                AllineaPrnCR(e, .Fields("Ragione").Value, Fontstampa, Brushes.Black, marginesx, Riga)
                Fontstampa = New Font("Times new roman", 14, FontStyle.Regular)
                AllineaPrnCR(e, .Fields("indirizzo").Value, Fontstampa, Brushes.Black, marginesx, Riga)
                AllineaPrn(e, .Fields("Cap").Value & " " & .Fields("città").Value & " (" & .Fields("Provincia").Value & ")", Fontstampa, Brushes.Black, marginesx, Riga)
                AllineaPrnCR(e, "Fattura n. " & nfattura.Text, Fontstampa, Brushes.Black, marginesx + 300, Riga)
                AllineaPrn(e, "P.I. " & .Fields("PartitaIva").Value, Fontstampa, Brushes.Black, marginesx, Riga)
                AllineaPrnCR(e, RTrim(Parametri.Fields("città").Value) & " li " & datafattura.Text, Fontstampa, Brushes.Black, marginesx + 300, Riga)
            End With
        Else
            Fontstampa = New Font("Times new roman", 14, FontStyle.Regular)
            AllineaPrnCR(e, " ", Fontstampa, Brushes.Black, marginesx + 300, Riga)
            AllineaPrnCR(e, " ", Fontstampa, Brushes.Black, marginesx + 300, Riga)
            AllineaPrnCR(e, "Fattura n. " & nfattura.Text, Fontstampa, Brushes.Black, marginesx + 300, Riga)
            AllineaPrnCR(e, RTrim(Parametri.Fields("città").Value) & " li " & datafattura.Text, Fontstampa, Brushes.Black, marginesx + 300, Riga)
        End If

        Fontstampa = New Font("Times new roman", 14, FontStyle.Regular)
        AllineaPrnCR(e, " ", Fontstampa, Brushes.Black, 0, Riga)
        AllineaPrnCR(e, "Spett.le", Fontstampa, Brushes.Black, marginesx + 300, Riga)
        AllineaPrnCR(e, dest.Text, Fontstampa, Brushes.Black, marginesx + 300, Riga)
        AllineaPrnCR(e, " ", Fontstampa, Brushes.Black, marginesx, Riga)


        rssansa = New ADODB.Recordset
        Dim mioarry(4) As String
        ' The query is built in pieces and each date has its single quotes doubled, so a quote
        ' typed in a date box cannot end the SQL literal.
        mioarry(0) = "Select * from sansa  where data>=datevalue('"
        mioarry(1) = Replace(Dalladata.Text, "'", "''")
        mioarry(2) = "') and data<=datevalue('"
        mioarry(3) = Replace(Alladata.Text, "'", "''")
        mioarry(4) = "')"
        QQ = String.Concat(mioarry)
        ' The destination filter is added only for a code above zero. Otherwise sansa rows for
        ' every destination in the range are included.
        If CdblX(de.Text) > 0 Then
            QQ = QQ & " and destinazione=" & CdblX(de.Text)
        End If
        ' Rows are sorted by date so the references print in date order.
        QQ = QQ & " order by data"

        rssansa.Open(QQ, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        Dim Appoggio As String = "Rif. bolle sansa:" & vbNewLine
        While Not rssansa.EOF
            ' Each reference is the delivery note number followed by the suffix stored in
            ' progressiv, then its date and kilos. The comma is added only after checking that
            ' another row follows, so there is no trailing separator. If no rows are found, only
            ' the heading prints and the total stays 0.
            Appoggio += "N. " & rssansa.Fields("numbolletta").Value & progressiv.Fields("carnumbollsansa").Value & " del " & rssansa.Fields("Data").Value & " Kg. " & rssansa.Fields("Quantità").Value
            totkgsansa = totkgsansa + rssansa.Fields("Quantità").Value
            rssansa.MoveNext()
            If Not rssansa.EOF Then Appoggio = Appoggio & ", "
        End While
        rssansa.Close()

        Fontstampa = New Font("Times new roman", 12, FontStyle.Regular)
        ' The references go through the paragraph helper with a right limit of marginesx + 500, so
        ' a long list can wrap over several lines.
        AllineaPrnPar(e, Appoggio, Fontstampa, Brushes.Black, marginesx, Riga, marginesx + 500, 0)
        AllineaPrnCR(e, " ", Fontstampa, Brushes.Black, 0, Riga)


        Fontstampa = New Font("Times new roman", 14, FontStyle.Regular)

        Giustprn(e, "Totale sansa Kg. " & totkgsansa & " a €. " & Format(CdblX(prezzosansa.Text), "#,##0.###0") & "  €. ", Fontstampa, Brushes.Black, marginesx + 400, Riga)
        ' The taxable amount is total kilos times the price. For example, 1250 kg at 0.08 gives
        ' 100.00.
        Imponibile = Convert.ToDouble(totkgsansa) * (CdblX(prezzosansa.Text))
        Giustprn(e, Format(Imponibile, SFormato), Fontstampa, Brushes.Black, marginesx + 500, Riga)
        AllineaPrnCR(e, " ", Fontstampa, Brushes.Black, 0, Riga)
        AllineaPrnCR(e, " ", Fontstampa, Brushes.Black, 0, Riga)
        ' The tax is amount × the printed rate / 100, passed through Arrot with a 0.01 step, e.g.
        ' 100.00 × 22 / 100 = 22.00.
        Imposta = Arrot(((Imponibile * Aliquotaiva) / 100), 0.01D, 0)
        ' The amount labels are placed at marginesx + 400 and the figures at marginesx + 500 by
        ' Giustprn, so each label sits beside its value.
        Giustprn(e, "Imponibile €. ", Fontstampa, Brushes.Black, marginesx + 400, Riga)
        Giustprn(e, Format(Imponibile, SFormato), Fontstampa, Brushes.Black, marginesx + 500, Riga)
        AllineaPrnCR(e, " ", Fontstampa, Brushes.Black, 0, Riga)
        Giustprn(e, "Iva al " & Aliquotaiva & "%  €. ", Fontstampa, Brushes.Black, marginesx + 400, Riga)
        Giustprn(e, Format(Imposta, SFormato), Fontstampa, Brushes.Black, marginesx + 500, Riga)
        AllineaPrnCR(e, " ", Fontstampa, Brushes.Black, 0, Riga)
        Giustprn(e, "---------------------", Fontstampa, Brushes.Black, marginesx + 500, Riga)
        AllineaPrnCR(e, " ", Fontstampa, Brushes.Black, 0, Riga)
        Giustprn(e, "Totale €. ", Fontstampa, Brushes.Black, marginesx + 400, Riga)
        Giustprn(e, Format((Imponibile + Imposta), SFormato), Fontstampa, Brushes.Black, marginesx + 500, Riga)
        AllineaPrnCR(e, " ", Fontstampa, Brushes.Black, 0, Riga)
        Giustprn(e, "---------------------", Fontstampa, Brushes.Black, marginesx + 500, Riga)
        AllineaPrnCR(e, " ", Fontstampa, Brushes.Black, 0, Riga)
        ' Any type 4 invoice with the same number in the same year is deleted before the new row
        ' is added. This makes a reprint replace the record instead of duplicating it. PrintPage
        ' runs once per copy, so every copy repeats the delete and insert, and one row remains.
        Conn.Execute("DELETE * FROM FATTURE WHERE YEAR(DATA)=" & Year(CDate(datafattura.Text)) & " AND NUMERO='" & Replace(nfattura.Text, "'", "''") & "' and tipo=4")
        Dim Records = New ADODB.Recordset
        Records.Open("Select * from Fatture", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        Records.AddNew()
        Records.Fields("Data").Value = datafattura.Text
        Records.Fields("Numero").Value = nfattura.Text
        ' The customer stored is the producer code, not the destination code used to filter the
        ' rows.
        Records.Fields("IDcliente").Value = Val(TXTdestinazione.Text)
        Records.Fields("Tipo").Value = 4
        Records.Fields("Quantità").Value = totkgsansa
        Records.Fields("Imponibile").Value = Imponibile
        Records.Fields("Imposta").Value = Imposta
        Records.Fields("Aliquota").Value = Aliquotaiva

        Records.Update()
        Records.Close()
        ' The invoice always fits one page, so printing stops here.
        e.HasMorePages = False
    End Sub
    ''' <summary>
    ''' The VAT rate is read on load, then used in PrintPage for the tax, the printed percentage and
    ''' the saved Aliquota field.
    ''' </summary>
    Dim Aliquotaiva As Single
    

    Private Sub TXTdestinazione_KeyDown(ByVal Sender As Object, ByVal E As System.Windows.Forms.KeyEventArgs) Handles TXTdestinazione.KeyDown
        If E.KeyCode = Keys.F2 Then
            ' F2 hands this textbox to TabellaAnagrafica for a lookup.
            TabellaAnagrafica(Sender, "")
        End If
    End Sub


    ''' <summary>
    ''' Each change rebuilds the recipient block that prints under Spett.le. A zero or non-numeric
    ''' code, or a code not found in produttori, leaves it empty.
    ''' </summary>
    Private Sub destinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTdestinazione.TextChanged
        Dim recordset As ADODB.Recordset
        If CdblX(TXTdestinazione.Text) > 0 Then
            recordset = New ADODB.Recordset
            recordset.Open("select * from produttori where idnum=" & Val(TXTdestinazione.Text), Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If recordset.BOF = False Then
                dest.Text = recordset.Fields("Cognome").Value & " " & recordset.Fields("Nome").Value & vbNewLine
                dest.Text = dest.Text + recordset.Fields("indirizzo").Value & vbNewLine
                dest.Text = dest.Text + recordset.Fields("Cap").Value & " " & recordset.Fields("città").Value & " (" & recordset.Fields("Provincia").Value & ")" & vbNewLine
                ' Only the tax code goes through NullotoVuoto. The other fields are joined
                ' directly.
                dest.Text = dest.Text & "P.I. " & NullotoVuoto(recordset.Fields("codicefiscale").Value) & vbNewLine
                recordset.Close()
            Else
                recordset.Close()
                dest.Text = ""
            End If
        Else
            dest.Text = ""
        End If
    End Sub


    Private Sub BtnStampaScheda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStampaScheda.Click
        Dim recordset As ADODB.Recordset
        Dim Contatore As Double
        Dim Tnumero As ADODB.Field
        ' Nothing happens unless a producer code is entered.
        If Val(TXTdestinazione.Text) = 0 Then
        Else
            ' A number is allocated only when the box is empty or zero. A number typed by hand is
            ' kept and the counter is left alone.
            If Val(nfattura.Text) = 0 Then
                recordset = New ADODB.Recordset
                recordset.Open("select * from Progressivi1 WHERE TIPO='FATTURASANSA'", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                If recordset.BOF = False Then
                    ' The new number is the stored counter plus one, with /LETTERA added when the
                    ' letter is not empty. For example, numero 41 and LETTERA A give 42/A, and an
                    ' empty letter gives 42.
                    nfattura.Text = Nulloto0(recordset.Fields("numero").Value) + 1 & IIf(recordset.Fields("LETTERA").Value <> "", "/" & recordset.Fields("LETTERA").Value, "")
                    Tnumero = recordset.Fields("numero")
                    Tnumero.Value = Tnumero.Value + 1
                    ' The counter is saved before printing, so the number is used up even if
                    ' printing then fails.
                    recordset.Update()
                    recordset.Close()
                Else
                    nfattura.Text = 1
                End If
            End If
            ' Each Print call raises PrintPage once. A copy count of 0 prints nothing, but the
            ' completion message still appears.
            For Contatore = 1 To CdblX(ncopie.Text)
                Me.PrintDocument1.Print()
            Next
            MsgBox("Stampa completata", MsgBoxStyle.Information)
        End If

    End Sub


    Private Sub BtnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChiudi.Click, ToolStripButton1.Click
        Me.Close()
    End Sub

    Public Sub New()
        Me.InitializeComponent()
        ' Parametri must already be open when the form is built, because the default copy count
        ' comes from it.
        Me.ncopie.Text = Parametri.Fields("NCopieDoc").Value
    End Sub


    ''' <summary>
    ''' The destination code both fills Label5 with the four destinatario lines and filters the rows
    ''' that PrintPage queries. Label5 itself is only shown on the form.
    ''' </summary>
    Private Sub de_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles de.TextChanged
        Dim recordset As New ADODB.Recordset
        If CdblX(de.Text) > 0 Then
            recordset.Open("select * from destinazione where codice=" & CdblX(de.Text), Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If recordset.BOF = False Then
                Label5.Text = "Destinatario:" & vbNewLine
                Label5.Text = Label5.Text + recordset.Fields("Destinatario1").Value & vbNewLine
                Label5.Text = Label5.Text + recordset.Fields("Destinatario2").Value & vbNewLine
                Label5.Text = Label5.Text + recordset.Fields("Destinatario3").Value & vbNewLine
                Label5.Text = Label5.Text + recordset.Fields("Destinatario4").Value & vbNewLine
                recordset.Close()
            Else
                recordset.Close()
                Label5.Text = ""
            End If
        Else
            Label5.Text = ""
        End If
    End Sub

End Class
