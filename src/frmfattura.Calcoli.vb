' Handles the invoice form's printing and totals. Printing checks the producer record, the
' progressive number and duplicate documents, loads print coordinates into Dammi, then calls
' FatturaUnificata1. calcoliiniziali reads the Vendite rows for cassan and SottoCassaN. It groups
' them into the shared arrays ImpIva and IvaIva, with NIva groups, fills grigliaiva, and sets
' Totale and totalens. calcoli runs on every Sconto change and reads that shared state. It applies
' the discount, spreads the extra costs over the VAT groups, and writes taxable amounts, tax,
' totals, rounding and net to pay, so calcoliiniziali must run first.
Partial Public Class frmfattura
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Printing goes ahead only when a producer with IDnum equal to idcliente exists. Answering No
    ''' to either prompt exits before anything is printed.
    ''' </summary>
    Private Sub btn_stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_stampa.Click
        Dim rs, rs1, daticliente As New ADODB.Recordset
        Dim str1 As String
        Dim nf As Object
        ' Val turns non-numeric text into 0, so the query stays numeric.
        str1 = "select * from produttori where IDnum=" & Val(idcliente.Text)
        daticliente.Open(str1, Conn, 3, 3)

        If daticliente.BOF = False Then
            daticliente.Close()

            FlagProgr = False
            ' Quotes in LETTERA are doubled so the SQL literal stays intact. Open with 3, 3 means
            ' a static cursor with optimistic locking.
            rs1.Open("select * from Progressivi1 where tipo='" & FlagProvenienza & "' and lettera='" & Replace(LETTERA.Text, "'", "''") & "'", Conn, 3, 3)
            If rs1.BOF = False Then
                ' The expected next number is the stored one plus one, so a stored 41 gives 42.
                nf = rs1.Fields("numero").Value + 1
                Select Case FlagProvenienza
                    Case "IMMEDIATA"
                        If Nfattura.Text <> nf Then
                            ' 4+16+256 shows Yes/No buttons with the critical icon and No as the
                            ' default, so Enter cancels. Yes continues with FlagProgr set to True.
                            ' Only the IMMEDIATA type is checked.
                            If MsgBox("Numero documento non consecutivo al progressivo, " _
                            & Chr(13) & Chr(10) & "continuare? (" & Str(nf) & ")", 4 + 16 + 256) = vbNo Then
                                rs1.Close()
                                Exit Sub
                            Else
                                FlagProgr = True
                            End If
                        End If
                    Case Else

                End Select
            End If
            rs1.Close()
            ' The duplicate check runs only while idfattura is zero. It matches type, number,
            ' letter and the year of datafattura, and CType throws if datafattura is not a date.
            If CdblX(idfattura.Text) = 0 Then
                rs.Open("select * from Fatture1 where tipodocumento='" _
                & FlagProvenienza & "' and  numdoc=" & CdblX(Nfattura.Text) _
                    & " and year(datadoc)=" & Year(CType(datafattura.Text, Date)) & " and lettera ='" & Replace(LETTERA.Text, "'", "''") & "'", Conn, 3, 3)
                If Not rs.BOF Then
                    If MsgBox("Attenzione, documento esistente nei documenti emessi. Continuare?", 4 + 32) = vbNo Then
                        rs.Close()
                        Exit Sub
                    End If
                End If
                rs.Close()
            End If

            TipoMod = PercorsoArchivio & "\Parammod.bia"
            Dim filen As Integer
            filen = FreeFile()
            FileOpen(filen, TipoMod, OpenMode.Input, OpenAccess.Read)

            ' Lines that are blank or have fewer than four semicolon fields are skipped.
            While Not EOF(filen)
                Dim wstr, s() As String
                wstr = LineInput(filen)
                If Trim(wstr) <> "" Then
                    s = Split(wstr, ";")
                    If s.Length > 3 Then
                        ' Code 5 sets the origin: X comes from this line and Y from the second
                        ' field of the following line. That following line is then tested against
                        ' the 100 to 899 range like any other.
                        If Val(s(0)) = 5 Then
                            DammiX = Val(s(1))
                            wstr = LineInput(filen)
                            s = Split(wstr, ";")
                            DammiY = Val(s(1))
                        End If
                        ' Codes 100 to 899 index Dammi directly, offset by the origin. With DammiX
                        ' 500, the line "120;1000;2000;10" gives entry 120 an x of 1500 and a y of
                        ' 2000 plus DammiY. The fifth field is optional.
                        If (Val(s(0))) >= 100 And (Val(s(0))) < 900 Then
                            Dammi(((Val(s(0))))).x = Val(s(1)) + DammiX
                            Dammi(((Val(s(0))))).y = Val(s(2)) + DammiY
                            Dammi((Val(s(0))) + 0).car = Val(s(3))
                            If s.Length > 4 Then Dammi((Val(s(0))) + 0).testo = s(4)
                        End If
                    End If
                End If
            End While
            FileClose(filen)
            'PRINTDOCUMENT
            'INPUT
            '12;11000;17300;75;1
            PrintDocument1.DefaultPageSettings.PrinterSettings.PrinterName = cmbstampanti.Text
            FatturaUnificata1()
            '        Parametro per stampa Fatture
            'Codice Riferimento;ColoneX;RigheY;Carattere Stampante;SiNo da Stampare

        Else
            daticliente.Close()
        End If
    End Sub

    Private Sub Sconto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sconto.TextChanged
        calcoli()
    End Sub
    Private Sub calcoli()
        Dim indicemax As Integer
        Dim imponibili(10) As Decimal, imposta(10) As Decimal
        Dim impscontato As Decimal
        Dim sommaimponibile, sommaimposta As Decimal
        Dim percsconto As Double
        Dim raff As Decimal
        Dim scontoMerce As Decimal
        Dim x As Integer
        ' Sconto ending in % is taken as a percentage of Totale, and otherwise as an amount. In
        ' both cases totalens minus Totale is added to the displayed discount.
        If Strings.Right(Sconto.Text, 1) = "%" Then
            totalesconto.Text = Format(Arrot(CDbl(Totale) * CdblX(Replace(Sconto.Text, "%", "")) / 100, NDec, -1) + CDbl(totalens - Totale), SFormato)
        Else
            totalesconto.Text = Format(CdblX(Sconto.Text) + CDbl(totalens - Totale), SFormato)
        End If

        Dim valorespese As Decimal
        valorespese = CdblX(trasporto.Text) + CdblX(imballo.Text) + CdblX(spese.Text)
        sommaimponibile = 0
        sommaimposta = 0
        indicemax = 0
        ' For each group, ImpIva is reduced by Sconto used as a percentage. x ends on the group
        ' whose aliquota in grigliaiva (row i-1 for group i) is highest.
        For i = 1 To NIva
            If Strings.Right(Sconto.Text, 1) = "%" Then
                scontoMerce = (Arrot(ImpIva(i) * (1 - CdblX(Replace(Sconto.Text, "%", "")) / 100), NDec))
            Else
                scontoMerce = (Arrot(ImpIva(i) * (1 - CdblX(Sconto.Text) / 100), NDec))
            End If
            If grigliaiva.Item("aliquota", i - 1).Value > indicemax Then indicemax = grigliaiva.Item("aliquota", i - 1).Value : x = i
            imponibili(i) = scontoMerce
            sommaimponibile = sommaimponibile + imponibili(i)
        Next
        imponibili(x) = imponibili(x) + impscontato
        sommaimponibile = sommaimponibile + impscontato
        ' Extra costs are spread in proportion to each group. Groups of 600 and 400 with costs of
        ' 50 give percsconto 0.05, so the groups become 630 and 420. If the sum is zero,
        ' percsconto stays 0 and no costs are added.
        If sommaimponibile <> 0 Then
            'Percentuale
            percsconto = (valorespese) / sommaimponibile
        End If

        sommaimponibile = 0
        For i = 1 To NIva
            imponibili(i) = Arrot(imponibili(i) * (1 + percsconto), NDec)
            sommaimponibile = sommaimponibile + imponibili(i)
            ' Tax per group is the increased amount times its aliquota over 100, passed through
            ' Arrot with NDec. For example, 630 at 22 gives 138.60.
            imposta(i) = Arrot(imponibili(i) * grigliaiva.Item("aliquota", i - 1).Value / 100, NDec)
            sommaimposta = sommaimposta + imposta(i)
        Next
        totalefattura.Text = Format(sommaimponibile + sommaimposta, SFormato)
        Dim parA As Single
        ' An empty Arrotlire sets parA to 0.01, but the Arrot step below runs only when Arrotlire
        ' holds a positive value. Empty or zero leaves the total as computed.
        If Arrotlire.Text = "" Then
            parA = 0.01
        Else
            parA = CdblX(Arrotlire.Text)
        End If
        If CdblX(Arrotlire.Text) > 0 Then
            raff = Arrot(CDbl(sommaimponibile + sommaimposta), CDec(CdblX(parA)), -1)
        Else
            raff = sommaimponibile + sommaimposta
        End If
        nettodapagare.Text = raff
        ' Arrotondamento shows net to pay minus the exact total.
        Arrotondamento.Text = Format(raff - (sommaimponibile + sommaimposta), SFormato)
        For i = 1 To NIva
            grigliaiva.Item("imponibile", i - 1).Value = Format(imponibili(i), SFormato)
            grigliaiva.Item("imposta", i - 1).Value = Format(imposta(i), SFormato)
        Next
        ' Row NIva is the totals row added by calcoliiniziali. If that row is missing, the Try
        ' swallows the error.
        Try
            grigliaiva.Item("imponibile", NIva).Value = Format(sommaimponibile, SFormato)
            grigliaiva.Item("imposta", NIva).Value = Format(sommaimposta, SFormato)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds ImpIva, IvaIva, NIva, Totale, totalens and the grigliaiva rows that calcoli depends
    ''' on.
    ''' </summary>
    Private Sub calcoliiniziali()
        Dim salvaaliquota As Single
        Dim netta, impivariga, impivanotas As Decimal
        Dim Tot As Decimal


        Dim rsvendite, rs1, rs2 As New ADODB.Recordset
        Dim indicemax As Integer
        Dim salvacodiceIva As Integer
        Dim _prezzo As Decimal
        Dim rigsc As Double
        Dim riga As Decimal


        rsvendite.Open("select * from Vendite where tipo=1 and cassan=" & cassan & " and sottocassan=" & SottoCassaN & " order by id", Conn, 3, 3)

        indicemax = 0
        ' Indices 1 to 10 of ImpIva and IvaIva are reset before regrouping.
        Totale = 0 : totalens = 0 : i = 1
        Do
            ImpIva(i) = 0
            IvaIva(i) = 0
            i = i + 1
        Loop Until i > 10
        NIva = 0
        With rsvendite
            ' With no sales rows it exits early, leaving NIva at 0 and the grid and labels
            ' untouched.
            If .BOF Then
                .Close()
                Exit Sub
            End If
            While Not rsvendite.EOF
                rs1.Open("select * from magazzinoanagrafica where id=" & Nulloto0(rsvendite.Fields("idarticolo").Value), Conn, 3, 3)

                salvacodiceIva = Nulloto0(rsvendite.Fields("CodiceIva").Value)

                _prezzo = rsvendite.Fields("prezzo").Value
                If _prezzo <> 0 Then
                    ' A zero price skips the VAT lookup and uses aliquota 0.
                    salvaaliquota = CercaCodiceIva(salvacodiceIva)
                Else
                    salvaaliquota = 0
                End If
                ' Prices include VAT, so dividing by one plus the rate gives the net; 122 at 22%
                ' gives 100. A zero quantity counts the row as one unit.
                netta = _prezzo / (1 + salvaaliquota / 100)
                If rsvendite.Fields("Quantita").Value <> 0 Then
                    impivariga = rsvendite.Fields("Quantita").Value * _prezzo / (1 + salvaaliquota / 100)
                    impivanotas = rsvendite.Fields("Quantita").Value * _prezzo / (1 + salvaaliquota / 100)

                Else
                    impivariga = _prezzo / (1 + salvaaliquota / 100)
                    impivanotas = _prezzo / (1 + salvaaliquota / 100)
                End If
                Totale = Totale + impivariga
                totalens = totalens + impivanotas
                ' A row is added to the group whose code matches. A new code opens a group: the
                ' For loop leaves i at NIva+1 before NIva is incremented, so ImpIva(i) writes into
                ' the new group.
                If impivariga <> 0 Then
                    For i = 1 To NIva
                        If rsvendite.Fields("CodiceIva").Value = IvaIva(i) Then
                            ImpIva(i) = ImpIva(i) + impivariga
                            GoTo primavolta
                        End If
                    Next i
                    NIva = NIva + 1
                    IvaIva(NIva) = salvacodiceIva
                    ImpIva(i) = impivariga
primavolta:
                End If
                rigsc = Arrot(rsvendite.Fields("prezzo").Value, NDec, 0)
                riga = Arrot(rsvendite.Fields("Quantita").Value * rigsc, NDec, 0)

                Tot = Tot + riga
                rs1.Close()
                rsvendite.MoveNext()
            End While

            'calcolo imposta e imponibile per aliquota a portare a tot.Fattura
        End With
        rsvendite.Close()

        ' The grid gets one row per group, with its aliquota from codiceiva and a description only
        ' for TIPO 2. A cyan row is then appended for the totals written by calcoli.
        grigliaiva.Rows.Clear()
        For i = 1 To NIva
            grigliaiva.Rows.Add()
            grigliaiva.Item("codiceiva", i - 1).Value = IvaIva(i)
            rs2.Open("select * from codiceiva where codice=" & IvaIva(i), Conn, 3, 3)
            If Not rs2.BOF Then
                grigliaiva.Item("aliquota", i - 1).Value = rs2.Fields("Aliquota").Value
                If rs2.Fields("TIPO").Value = 2 Then
                    grigliaiva.Item("descrizione", i - 1).Value = rs2.Fields("Descrizione").Value
                End If
            End If
            rs2.Close()
        Next
        grigliaiva.Rows.Add()
        grigliaiva.Rows(grigliaiva.RowCount - 1).DefaultCellStyle.BackColor = Color.Cyan

        Dim diffe As Decimal
        ' The gap between totalens and Totale is kept while totalens is recomputed from the group
        ' sums. Totale is reset to keep that gap, and totalemerce shows the group sum plus the
        ' gap.
        diffe = totalens - Totale
        totalens = 0
        For i = 1 To NIva
            totalens = totalens + ImpIva(i)
        Next
        Totale = totalens - diffe
        totalemerce.Text = Format(totalens + diffe, SFormato)
        ' Shows the discount the same way as calcoli, using the rebuilt Totale and totalens.
        If Strings.Right(Sconto.Text, 1) = "%" Then
            totalesconto.Text = Format(Arrot(CDbl(Totale) * CdblX(Sconto.Text) / 100, NDec, -1) + CDbl(totalens - Totale), SFormato)
        Else
            totalesconto.Text = Format(CdblX(Sconto.Text) + CDbl(totalens - Totale), SFormato)
        End If
    End Sub

End Class
