' Prints one page of a sales document whose layout depends on FlagProvenienza ("DDT", "IMMEDIATA",
' "DIFFERITA"), each time PrintDocument1 raises PrintPage. Each call redraws the preprinted form
' from the template file TipoMod in two passes, then the issuer and customer header, then the
' Vendite rows starting after the last row already printed. Static locals carry that row id and
' the page number from one call to the next. When the rows pass the limit at code 158, the call
' sets HasMorePages and returns early. The call that prints the final row also prints totals, the
' VAT summary and due dates, then resets the statics for the next print job.
Imports ADODB
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts

Partial Public Class frmfattura
    Inherits System.Windows.Forms.Form
#Region "documenmto"

#Region "Stampa"
    ''' <summary>
    ''' Template and Dammi positions are millimetres, shifted by DammiX/DammiY and multiplied by s
    ''' to become points.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Id of the last Vendite row drawn; the next call selects id > Ndoc, so a continuation
        ' page resumes right after it.
        Static Ndoc As Long = 0
        Static Nriga As Long = 0
        ' Incremented once per call and printed at code 124, so page 2 prints 2; reset to 0 after
        ' the last page.
        Static numpag As Integer = 0

        Dim rs As Recordset
        Dim RSA As Recordset
        Dim RsB As Recordset
        Dim RS1 As Recordset
        Dim f As Single
        Dim x As String
        Dim y As String

        Dim a As Object
        Dim k As Integer
        Dim sf As StringFormat
        Dim wf As Font
        Dim MyFile As Integer
        Dim SommaQtaX As Integer
        Dim prc As Double
        Dim z As Object
        Dim s As Single
        Dim icona As Image
        Dim QT As String
        Dim Posizione As PointF
        Dim prezzo As Decimal
        Dim voce8 As String()
        Dim PennaInizioCella As Pen
        Dim PennaFineCella As Pen
        Dim lu As Integer
        Dim qtaprist As String
        Dim temporaneo As Single
        Dim tpaginaX As Integer
        Dim aliquotariga As Single
        Dim StampaGrafica As Boolean
        Dim imp1 As Single
        Dim sz As SizeF

        ' The query below orders by id, which the resume rule on Ndoc depends on; RS1 must find
        ' the customer, because its fields are read without a check.
        rs = New Recordset
        RS1 = New Recordset
        RsB = New Recordset
        RSA = New Recordset
        sf = New StringFormat
        temporaneo = 0
        prezzo = 0

        '''IMPOSTO LA QUERY SUI DOCUMENTI DA STAPMARE
        rs.Open("select * from Vendite  where id>" & Ndoc & " and tipo=1 and cassan=" & cassan & " and sottocassan=10 order by id", Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic) ' stabilisce la connessione e apre la tabella in lettura e scrittura 
        '''IMPOSTO LA QUERY SUL PRODUTTORE CHE INTESTO A FATTURA
        RS1.Open("select * from produttori where idnum=" & Val(idcliente.Text), Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If opt_vettore.Checked = True Then
            z = 1
        Else
            z = 0
        End If
        SommaQtaX = 0
        tpaginaX = 0
        ' The millimetre unit is replaced by Point before anything is drawn, so every coordinate
        ' below is in points.
        e.Graphics.PageUnit = GraphicsUnit.Millimeter ' setta la stampante a millimetri
        StampaGrafica = False
        numpag = numpag + 1

        Const gg = 10
        wf = New Font("Arial", gg, FontStyle.Regular)

        e.Graphics.PageUnit = GraphicsUnit.Point

        ''LEGGO I COMANDI PER LO STAPMA DEL MODELLO PRESTAMPATO

        MyFile = FreeFile()
        FileOpen(MyFile, TipoMod, OpenMode.Input, OpenAccess.Read)
        ' Points per millimetre (72 / 25.4); for example 10 mm becomes about 28.35 pt.
        s = 2.8346457
        ' First pass draws only lines and boxes, so the text and images of the second pass land on
        ' top of the light gray fills.
        Do Until EOF(MyFile) ' Loop until end of file.
            a = LineInput(MyFile) ' legge una riga
            ' Blank lines are skipped here; in the second pass a blank line splits into one empty
            ' field, whose Val is 0 and matches no code.
            If Trim(a) <> "" Then
                voce8 = Split(a, ";")

                ' 990: black line, pen width in field 3, placed from field 2 and running to 205
                ' mm.
                If Val(voce8(0)) = 990 Then
                    PennaInizioCella = New Pen(Color.Black, voce8(3))
                    e.Graphics.DrawLine(PennaInizioCella, (CSng(voce8(2)) + DammiX) * s, (CSng(voce8(2)) + DammiY) * s, (205) * s, (CSng(voce8(2)) + DammiY) * s)

                End If

                ' 991: gray line from (field 1, field 2) to (field 4, field 5), pen width in field
                ' 3.
                If Val(voce8(0)) = 991 Then
                    PennaFineCella = New Pen(Color.Gray, voce8(3))
                    e.Graphics.DrawLine(PennaFineCella, (CSng(voce8(1)) + DammiX) * s, (CSng(voce8(2)) + DammiY) * s, (CSng(voce8(4)) + DammiX) * s, (CSng(voce8(5)) + DammiY) * s)

                End If

                ' 992: box from corner (1,2) to corner (4,5); field 6 = 1 fills it light gray,
                ' otherwise only the outline is drawn with pen width field 3.
                If Val(voce8(0)) = 992 Then
                    If voce8.Length > 6 AndAlso Val(voce8(6)) = 1 Then
                        ' Rectangle takes Integer arguments, so the point values are rounded to
                        ' whole points.
                        e.Graphics.FillRectangle(Brushes.LightGray, New Rectangle((CSng(voce8(1)) + DammiX) * s, (CSng(voce8(2)) + DammiY) * s, (CSng(voce8(4)) - CSng(voce8(1))) * s, (CSng(voce8(5)) - CSng(voce8(2))) * s))
                    Else
                        e.Graphics.DrawRectangle(New Pen(Brushes.Black, voce8(3)), New Rectangle((CSng(voce8(1)) + DammiX) * s, (CSng(voce8(2)) + DammiY) * s, (CSng(voce8(4)) - CSng(voce8(1))) * s, (CSng(voce8(5)) - CSng(voce8(2))) * s))
                    End If
                End If
            End If

        Loop
        FileClose(MyFile)


        ' The file is reopened so the second pass reads it again from the first line.
        MyFile = FreeFile()
        FileOpen(MyFile, TipoMod, OpenMode.Input, OpenAccess.Read)
        Do Until EOF(MyFile) ' Loop until end of file.
            a = LineInput(MyFile) ' legge una riga
            voce8 = Split(a, ";")

            ' 999: fixed text in field 4 at (1,2), font size in field 3.
            If Val(voce8(0)) = 999 Then
                y = (voce8(4))
                Posizione = New PointF((Val(voce8(1)) + DammiX) * s, (Val(voce8(2)) + DammiY) * s)

                sf.Alignment = StringAlignment.Near ' allinea alla cella
                wf = New Font("Curier New", CSng(voce8(3)), FontStyle.Regular)
                e.Graphics.DrawString(y, wf, Brushes.Black, Posizione, sf)

            End If

            ' 970: image file named in field 1, read from PercorsoArchivio, drawn at (2,3) only if
            ' the file exists.
            If Val(voce8(0)) = 970 Then
                If System.IO.File.Exists((PercorsoArchivio & "\" & Trim(voce8(1)))) = True Then
                    icona = Image.FromFile(PercorsoArchivio & "\" & Trim(voce8(1)))
                    e.Graphics.DrawImage(icona, (CSng(voce8(2)) + DammiX) * s, (CSng(voce8(3)) + DammiY) * s)
                End If

            End If

            ' 996 entries print only for DDT documents.
            If FlagProvenienza = "DDT" Then
                If Val(voce8(0)) = 996 Then
                    Posizione = New PointF((Val(voce8(1)) + DammiX) * s, (Val(voce8(2)) + DammiY) * s)

                    sf.Alignment = StringAlignment.Near ' allinea alla cella
                    wf = New Font("Curier New", CSng(voce8(3)), FontStyle.Regular)
                    e.Graphics.DrawString(voce8(4), wf, Brushes.Black, Posizione, sf)

                End If
            End If

            ' 997 entries print for DDT and IMMEDIATA documents.
            If FlagProvenienza = "DDT" Or FlagProvenienza = "IMMEDIATA" Then
                If Val(voce8(0)) = 997 Then
                    Posizione = New PointF((Val(voce8(1)) + DammiX) * s, (Val(voce8(2)) + DammiY) * s)

                    sf.Alignment = StringAlignment.Near ' allinea alla cella
                    wf = New Font("Curier New", CSng(voce8(3)), FontStyle.Regular)
                    e.Graphics.DrawString(voce8(4), wf, Brushes.Black, Posizione, sf)

                End If
            End If


            ' 998: text in field 7 inside the box (1,2)-(4,5); field 6 chooses near/center/far
            ' alignment. Any other value keeps the alignment left in sf by the previous entry.
            If Val(voce8(0)) = 998 Then
                Posizione = New PointF((Val(voce8(1)) + DammiX) * s, (Val(voce8(2)) + DammiY) * s)

                Select Case CSng(voce8(6))
                    Case 0
                        sf.Alignment = StringAlignment.Near ' allinea alla cella
                    Case 1
                        sf.Alignment = StringAlignment.Center ' allinea alla cella
                    Case 2
                        sf.Alignment = StringAlignment.Far ' allinea alla cella
                End Select

                wf = New Font("Curier New", CSng(voce8(3)), FontStyle.Regular)
                ' The rectangle both wraps and clips the text to the box.
                e.Graphics.DrawString(voce8(7), wf, Brushes.Black, New RectangleF((Val(voce8(1)) + DammiX) * s, (Val(voce8(2)) + DammiY) * s, (CSng(voce8(4)) - CSng(voce8(1))) * s, (CSng(voce8(5)) - CSng(voce8(2))) * s), sf)

            End If

        Loop
        FileClose(MyFile)

        ' Header values go to StampaPrn with a numeric layout code; they are redrawn on every page
        ' because each call starts from a blank page.
        StampaPrn(e, Trim(Parametri.Fields("Ragione").Value), 100)
        StampaPrn(e, Trim(NullotoVuoto(Parametri.Fields("tipoAttivita").Value)), 101)
        StampaPrn(e, Trim(Parametri.Fields("indirizzo").Value), 102)
        StampaPrn(e, Parametri.Fields("Cap").Value + " " + Trim(Parametri.Fields("città").Value) + " " + Parametri.Fields("provincia").Value, 103)
        StampaPrn(e, "P.I. " + Parametri.Fields("PartitaIva").Value, 104)
        StampaPrn(e, Parametri.Fields("rigatestata1").Value, 105)
        StampaPrn(e, Parametri.Fields("rigatestata2").Value, 106)
        StampaPrn(e, "Spett.le", 110)
        StampaPrn(e, Trim(RS1.Fields("cognome").Value), 111)
        StampaPrn(e, RS1.Fields("nome").Value, 112)
        StampaPrn(e, Trim(RS1.Fields("indirizzo").Value), 113)
        StampaPrn(e, RS1.Fields("Cap").Value & " " & Trim(RS1.Fields("Città").Value) & " " & RS1.Fields("provincia").Value, 114)
        StampaPrn(e, RS1.Fields("telefono").Value, 118)
        StampaPrn(e, luogodestinazione.Text, 115)
        StampaPrn(e, dizione.Text, 121)
        StampaPrn(e, datafattura.Text, 122)
        ' A one-character number gets a leading zero and the letter is appended after "/", e.g.
        ' "7" with letter "A" prints "07/A".
        StampaPrn(e, IIf(Len(Trim(Nfattura.Text)) = 1, "0", "") & Trim(Nfattura.Text) & IIf(LETTERA.Text <> "", "/" & LETTERA.Text, ""), 123)
        StampaPrn(e, numpag, 124)
        ' Payment terms and bank are left off DDT documents.
        If FlagProvenienza <> "DDT" Then
            StampaPrn(e, modpag.Text, 130)
            StampaPrn(e, bancaappoggio.Text, 131)
        End If

        StampaPrn(e, idagente.Text, 140)
        StampaPrn(e, idcliente.Text, 141)

        StampaPrn(e, NullotoVuoto(RS1.Fields("PartitaIva").Value) + " " + NullotoVuoto(RS1.Fields("codicefiscale").Value), 142)
        StampaPrn(e, causale_d.Text, 144)
        StampaPrn(e, nordine.Text, 145)
        StampaPrn(e, dataordine.Text, 146)
        StampaPrn(e, nconferma.Text, 147)
        StampaPrn(e, agente_d.Text, 148)

        ' k sets the decimal part of the price pattern built inside the row loop.
        k = 4
        ' f is the running vertical position in points, starting at the y of code 150.
        f = Dammi(150).y * s
        Do While rs.EOF = False

            ' Saved before any drawing of the row, so an early exit below still resumes after this
            ' id.
            Ndoc = rs.Fields("id").Value

            ' 22 is used whenever the codiceiva lookup returns no row.
            aliquotariga = 22

            RSA.Open("select * from codiceiva where codice=" & Nulloto0(rs.Fields("codiceiva").Value), Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If Not RSA.BOF Then aliquotariga = RSA.Fields("aliquota").Value
            RSA.Close()


            RsB.Open("select * from magazzinoanagrafica where id=" & Nulloto0(rs.Fields("idarticolo").Value), Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            ' Running total of row quantities; it is static and so keeps counting across pages.
            Nriga = Nriga + rs.Fields("Quantita").Value

            wf = New Font("arial", Dammi(150).car, FontStyle.Regular)
            sz = e.Graphics.MeasureString("A", wf)

            ' The code column is one "A" high, so a long code is clipped to a single line.
            imp1 = sz.Height 'setta l'altezza del font da stampare
            y = NullotoVuoto(rs.Fields("codice").Value)
            e.Graphics.DrawString(y, wf, Brushes.Black, New RectangleF(Dammi(150).x * s, f, ((CSng(Dammi(151).x) - CSng(Dammi(150).x) - 3) * s), imp1))
            ' Description width: columns 151 to 152 less 4 mm, in points.
            Dim dl As Single = (Dammi(152).x - Dammi(151).x - 4) * s ''setta la posizione

            wf = New Font("Arial", Dammi(151).car, FontStyle.Regular)  ''DESCRIZIONE
            y = IIf(rs.Fields("descrizione").Value <> "", rs.Fields("descrizione").Value, " ")

            ' Measuring with a width lets the description wrap; imp is the wrapped height, and it
            ' becomes the height of the whole row.
            sz = e.Graphics.MeasureString(y, wf, dl)
            Dim imp As Single
            imp = sz.Height 'setta l'altezza del font da stampare

            e.Graphics.DrawString(y, wf, Brushes.Black, New RectangleF((Dammi(151).x) * s, f, dl, imp))


            temporaneo = rs.Fields("Quantita").Value

            ''''TOTALE QTA(x*y)
            SommaQtaX = SommaQtaX + temporaneo

            Dim Timponibile As Decimal
            Dim Timporto As Decimal

            ' The stored price includes VAT; for example 12.20 at 22% gives 12.20 / 1.22 = 10.00,
            ' and a quantity of 3 gives Timporto 30.00.
            Timponibile = rs.Fields("prezzo").Value / (1 + aliquotariga / 100)

            Timporto = temporaneo * Timponibile ''unitario
            y = rs.Fields("UM").Value
            e.Graphics.DrawString(y, New Font("Arial", Dammi(152).car, FontStyle.Regular), Brushes.Black, Dammi(152).x * s, f)

            ''''STAMPA QUANTITA
            If temporaneo <> 0 Then
                ' Str gives " .5" for 0.5, so the trim and the check below turn it into "0.5"; a
                ' zero quantity prints nothing.
                QT = Trim(Str(temporaneo))
                If Strings.Left(QT, 1) = "." Then
                    QT = "0" & QT
                End If
                Giustprn(e, QT, New Drawing.Font("arial", Dammi(153).car, FontStyle.Regular), Brushes.Black, Dammi(153).x * s, f)
            End If

            ''PREZZO
            If FlagProvenienza = "DDT" And Prezziinbolla.Checked = False Or Timponibile = 0 Then
            Else
                ' With k = 4 the pattern is "#,##0.###0".
                SFormatoP = "#,##0." + StrDup(k - 1, "#") + "0"
                ' With VAT-included prices the gross unit price and quantity × gross are printed
                ' (36.60 in the example above) instead of the net values.
                If Prezziivainclusa.Checked = True Then
                    Giustprn(e, Format(rs.Fields("prezzo").Value, SFormatoP), New Drawing.Font("arial", Dammi(154).car, FontStyle.Regular), Brushes.Black, Dammi(154).x * s, f)
                    Giustprn(e, Format(temporaneo * rs.Fields("prezzo").Value, SFormatoP), New Drawing.Font("arial", Dammi(156).car, FontStyle.Regular), Brushes.Black, Dammi(156).x * s, f)
                Else
                    Giustprn(e, Format(Timponibile, SFormatoP), New Drawing.Font("arial", Dammi(154).car, FontStyle.Regular), Brushes.Black, Dammi(154).x * s, f)
                    Giustprn(e, Format(Timporto, SFormatoP), New Drawing.Font("arial", Dammi(156).car, FontStyle.Regular), Brushes.Black, Dammi(156).x * s, f)

                End If

                ' The VAT code column is printed only when prices are printed; And binds tighter
                ' than Or, so prices are skipped for a DDT without prices, or whenever the net
                ' price is 0.
                AllineaPrn(e, NullotoVuoto(rs.Fields("CodiceIva").Value), New Drawing.Font("arial", Dammi(157).car, FontStyle.Regular), Brushes.Black, Dammi(157).x * s, f)

            End If
            ' The row advances by its wrapped description height.
            f = f + imp
            ''LOTTO E SCADENZA
            If NullotoVuoto(rs.Fields("lotto").Value) <> "" Or IsDate(rs.Fields("SCADENZA").Value) Then
                ' Lot and expiry share one extra line, and either may be missing, e.g. "Lotto: A12
                ' " alone when there is no valid date.
                y = IIf(rs.Fields("lotto").Value <> "", "Lotto: " & rs.Fields("LOTTO").Value & " ", "") & IIf(IsDate(rs.Fields("Scadenza").Value), "Scadenza: " & rs.Fields("Scadenza").Value & " ", "")

                e.Graphics.DrawString(y, New Font("Arial", Dammi(151).car, FontStyle.Regular), Brushes.Black, New RectangleF(Dammi(151).x * s, f, dl, imp1))
                f = f + imp1
            End If
            lu = 0

            RsB.Close()


            ''CAMBIO VOCE
            rs.MoveNext()
            ' The limit is checked only after a whole row is drawn, so the last row on a page may
            ' end below code 158; no break is made when no rows remain.
            If f > Dammi(158).y * s And rs.EOF = False Then
                StampaPrnG(e, "SEGUE >>-->", 203)

                ' The engine calls this handler again, and the statics make it continue from Ndoc
                ' with the next page number.
                e.HasMorePages = True

                Exit Sub
            End If
        Loop

        x = annotazioni.Text
        StampaPrn(e, x, 310)


        ' Goods total and discount are hidden exactly when a DDT is printed without prices.
        If Not (FlagProvenienza = "DDT" And Prezziinbolla.Checked = False) Then
            StampaPrnG(e, totalemerce.Text, 160)
            StampaPrn(e, Sconto.Text, 161)
            StampaPrnG(e, totalesconto.Text, 162) 'totale scontato
        End If
        StampaPrnG(e, Format(CdblX(spese.Text), SFormato), 165) ' spese incasso
        If FlagProvenienza <> "DDT" Then
            StampaPrnG(e, trasporto.Text, 163)
            StampaPrnG(e, imballo.Text, 164)
            f = Dammi(170).y * s

            ' The last grid row is left out here; it is read below as the totals row.
            For i = 0 To grigliaiva.RowCount() - 1 - 1
                AllineaPrn(e, grigliaiva.Item("codiceiva", i).Value, New Drawing.Font("arial", Dammi(170).car, FontStyle.Regular), Brushes.Black, Dammi(170).x * s, f)
                Giustprn(e, Format(CdblX(grigliaiva.Item("imponibile", i).Value), SFormato), New Drawing.Font("arial", Dammi(171).car, FontStyle.Regular), Brushes.Black, Dammi(171).x * s, f)
                ' A row with a description prints that text in place of rate, tax and gross.
                If grigliaiva.Item("descrizione", i).Value <> "" Then
                    AllineaPrn(e, grigliaiva.Item("descrizione", i).Value, New Drawing.Font("arial", Dammi(172).car, FontStyle.Regular), Brushes.Black, Dammi(172).x * s, f)
                Else
                    AllineaPrn(e, grigliaiva.Item("aliquota", i).Value, New Drawing.Font("arial", Dammi(172).car, FontStyle.Regular), Brushes.Black, Dammi(172).x * s, f)
                    ''COLONNA DELL'IMPOSTA
                    Giustprn(e, Format(CdblX(grigliaiva.Item("imposta", i).Value), SFormato), New Drawing.Font("arial", Dammi(173).car, FontStyle.Regular), Brushes.Black, Dammi(173).x * s, f)
                    ''COLONNA DELL'IMPONIBILE + IMPOSTA
                    prc = CdblX(Replace(grigliaiva.Item("imponibile", i).Value, ".", "")) + CdblX(Replace(grigliaiva.Item("imposta", i).Value, ".", ""))
                    ' Thousand dots are removed before conversion, e.g. "1.234,50" becomes
                    ' "1234,50"; a zero sum is not printed.
                    If prc <> 0 Then
                        Giustprn(e, Format(prc, SFormato), New Drawing.Font("arial", Dammi(174).car, FontStyle.Regular), Brushes.Black, Dammi(174).x * s, f)
                    End If
                End If

                ' Each VAT row is one line high, measured on "100"; imp1 keeps this value for the
                ' due-date block.
                sz = e.Graphics.MeasureString("100", New Font("arial", Dammi(171).car, FontStyle.Regular))

                imp1 = sz.Height 'setta l'altezza del font da stampare

                f = f + imp1
            Next i

            ' The last grid row supplies taxable, tax and their sum at codes 180-182.
            StampaPrnG(e, Format(CdblX(grigliaiva.Item("imponibile", grigliaiva.RowCount() - 1).Value), SFormato), 180)
            StampaPrnG(e, Format(CdblX(grigliaiva.Item("imposta", grigliaiva.RowCount() - 1).Value), SFormato), 181)
            StampaPrnG(e, Format(CdblX(grigliaiva.Item("imponibile", grigliaiva.RowCount() - 1).Value) + CdblX(grigliaiva.Item("imposta", grigliaiva.RowCount() - 1).Value), SFormato), 182)
            StampaPrnG(e, Format(CdblX(totalefattura.Text), SFormato), 200)


            ' Inside this non-DDT branch only IMMEDIATA reaches this test; a DDT prints the
            ' destination in the Else branch.
            If FlagProvenienza = "DDT" Or FlagProvenienza = "IMMEDIATA" Then
                StampaPrn(e, Trim(luogodestinazione.Text), 190)
            End If

            StampaPrnG(e, Arrotondamento.Text, 202)

        Else
            StampaPrn(e, Trim(luogodestinazione.Text), 190)

        End If

        ' A DIFFERITA document prints the net amount and due dates but no transport section.
        If FlagProvenienza = "DIFFERITA" Then
            StampaPrnG(e, "€. " & Format(CdblX(nettodapagare.Text), SFormato), 203)
            ' Due dates are printed only when the grid has more than one row.
            If grigliascadenze.RowCount > 1 Then


                f = Dammi(230).y * s
                AllineaPrn(e, "Scadenze: ", New Drawing.Font("arial", Dammi(230).car, FontStyle.Regular), Brushes.Black, Dammi(230).x * s, f)

                ''''SQADENZE
                For i As Integer = 0 To grigliascadenze.RowCount - 1
                    If IsDate(grigliascadenze.Item("scadenza", i).Value) Then
                        ' Each due date takes a 20 mm step, e.g. index 2 lands at code 230's x +
                        ' 60 mm.
                        AllineaPrn(e, grigliascadenze.Item("scadenza", i).Value, New Drawing.Font("arial", Dammi(230).car, FontStyle.Regular), Brushes.Black, (20 + Dammi(230).x + i * 20) * s, f)
                    End If
                Next i
                ''''IMPORTO
                f = Dammi(230).y * s + imp1
                ' Amounts go one line (imp1) below the dates, in the same 20 mm columns; zero
                ' amounts are skipped.
                For i As Integer = 0 To grigliascadenze.RowCount - 1
                    If CdblX(grigliascadenze.Item("importo", i).Value) <> 0 Then
                        AllineaPrn(e, grigliascadenze.Item("importo", i).Value, New Drawing.Font("arial", Dammi(230).car, FontStyle.Regular), Brushes.Black, (20 + Dammi(230).x + i * 20) * s, f)
                    End If
                Next i
            End If
        Else
            ' Each checked option prints the fixed text stored for its code (210-212).
            If opt_mittente.Checked = True Then
                StampaPrn(e, Dammi(210).testo, 210)
            End If
            If opt_destinatario.Checked = True Then
                StampaPrn(e, Dammi(211).testo, 211)
            End If
            If opt_vettore.Checked = True Then
                StampaPrn(e, Dammi(212).testo, 212)
            End If
            StampaPrn(e, aspettoesteriore.Text, 213)
            StampaPrn(e, Ncolli.Text, 214)
            StampaPrn(e, peso.Text, 215)

            If FlagProvenienza = "IMMEDIATA" Then
                StampaPrnG(e, "€. " & Format(CdblX(nettodapagare.Text), SFormato), 203) ' "TOTALE NETTO VOCE 
            Else
                ' For a deferred-invoice DDT, code 203 shows "Segue fattura" and/or the net
                ' amount, depending on the two checkboxes.
                StampaPrnG(e, IIf(seguefattura.Checked = True, "Segue fattura ", "") & "  " & IIf(Prezziinbolla.Checked = True, "€. " & Format(CdblX(nettodapagare.Text), SFormato), ""), 203)
            End If

            ''''VETTORE
            StampaPrn(e, vettore.Text, 220)
            ' Pickup date and time follow the carrier.
            StampaPrn(e, dataritiro.Text, 223)
            StampaPrn(e, oraritiro.Text, 224)

            ' Here due dates print with no row-count check; amounts go one imp1 below the dates,
            ' using the height measured last.
            If FlagProvenienza <> "DDT" Then

                f = Dammi(230).y * s
                AllineaPrn(e, "Scadenze: ", New Drawing.Font("arial", Dammi(230).car, FontStyle.Regular), Brushes.Black, Dammi(230).x * s, f)
                ''''SQADENZE

                For i As Integer = 0 To grigliascadenze.RowCount - 1

                    If IsDate(grigliascadenze.Item("scadenza", i).Value) Then
                        AllineaPrn(e, grigliascadenze.Item("scadenza", i).Value, New Drawing.Font("arial", Dammi(230).car, FontStyle.Regular), Brushes.Black, (20 + Dammi(230).x + i * 20) * s, f)
                    End If

                Next i
                ''''IMPORTO
                f = f + imp1
                For i As Integer = 0 To grigliascadenze.RowCount - 1
                    If CdblX(grigliascadenze.Item("importo", i).Value) <> 0 Then
                        AllineaPrn(e, grigliascadenze.Item("importo", i).Value, New Drawing.Font("arial", Dammi(230).car, FontStyle.Regular), Brushes.Black, (20 + Dammi(230).x + i * 20) * s, f)
                    End If

                Next i
            End If
        End If
        ' Reached only on the page that prints the last row: the statics are reset (Nothing is 0
        ' for Long), so the next print job starts from the first row and page 1.
        e.HasMorePages = False
        Ndoc = Nothing
        Nriga = Nothing
        numpag = 0
    End Sub


#End Region

#End Region

End Class
