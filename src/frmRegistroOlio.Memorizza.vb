' Validates an olive-oil register entry typed into the form and, if every check passes, writes it
' to the table named by MyTabella through the shared ADODB connection Conn. It first refuses rows
' that the database already marks as sent, then clears hidden inputs. It then enforces the
' mandatory fields configured for the operation code and checks the source and destination
' containers against anagraficasilos. After further business rules, it copies control values into
' the row's fields by matching names. It finally stores a generated export line split across four
' columns and calls Update.
Imports ADODB
Imports ADODB.DataTypeEnum

Partial Public Class frmRegistroOlio
    Inherits Form

#Region "funzione membro"


    ''' <summary>
    ''' Returns Ricorda, which stays False on every rejected check and becomes True only after
    ''' RsWork.Update succeeds; the caller should treat False as "nothing saved".
    ''' </summary>
    Private Function memorizza() As Boolean
        Dim X As ADODB.Field
        Dim ctr, ctr2 As Control
        Dim Ricorda As Boolean
        Dim RsWork As New ADODB.Recordset
        Dim RsAnag As New ADODB.Recordset
        Dim RsSil As New ADODB.Recordset
        Dim RSx As New ADODB.Recordset
        Dim s As String
        Dim NomeX As String
        Dim NomeY As String
        s = ""
        Ricorda = False
        ' The lock is decided by the stored row's inviata flag, not by the checkbox; the checkbox
        ' only triggers the lookup, so a saved row with inviata false can still be edited. Open
        ' arguments 3, 3 are ADO's static cursor and optimistic locking, used throughout.
        If CdblX(id.Text) <> 0 And Inviata.Checked = True Then
            RsWork.Open("select * from " & MyTabella & "  where inviata and id=" & CdblX(id.Text), Conn, 3, 3)
            If Not RsWork.BOF Then
                MsgBox("Registrazione non modificabile perchè già inviata a SIAN", vbCritical)
                RsWork.Close()
                Return Ricorda
            End If
            RsWork.Close()

        End If
        ' Hidden TestoG boxes and checkboxes placed directly on the form are blanked or unchecked
        ' so that stale values in invisible inputs are not copied into the record by the
        ' name-matching loop further down.
        If IsNothing(f_frmpartita) Then
            For Each oCtr As Object In Me.Controls
                If TypeOf (oCtr) Is TestoG Then
                    If Not oCtr.visible Then oCtr.text = ""
                End If
                If TypeOf (oCtr) Is CheckBox Then
                    If Not oCtr.visible Then oCtr.checked = False
                End If
            Next
        End If

        RsSil.Open("progressivi", Conn, 3, 3)
        RsSil.Close()


        If CodiceOperazione.Text = "" Then
            MsgBox("Codice operazione obbligatorio", vbCritical)
            On Error Resume Next
            CodiceOperazione.Focus()
            Return Ricorda
        End If
        ' A valid voucher date must lie within 90 days of today in either direction because of
        ' Math.Abs; for example, 91 days ago gives 91 > 90 and is rejected. Empty or unparsable
        ' text skips this check.
        If IsDate(Giustificativodata.Text) Then
            If Math.Abs(DateDiff(DateInterval.Day, CDate(Giustificativodata.Text), Today)) > 90 Then
                MsgBox("Data giustificativo fuori periodo", vbInformation)
                Return Ricorda
            End If
        End If
        ' RSx is opened only so that RSx(NomeY).Type can supply each column's data type; for a new
        ' entry with id 0 the query returns no rows, but the Fields collection still carries the
        ' types.
        s = "select * from " & MyTabella & " where id=" & CdblX(id.Text)
        RSx.Open(s, Conn, 3, 3)
        ' campiobbligatori holds semicolon-separated field codes for the chosen operation; each
        ' code is resolved in registroolicampi to a description for the message and a column name
        ' that must also be a control name.
        RsWork.Open("select * from registroolicodici where id=" & CdblX(idcodiceoperazione.Text), Conn, 3, 3)
        If Not RsWork.BOF Then
            For Each NomeX In Split(NullotoVuoto(RsWork!campiobbligatori), ";")
                s = ""
                NomeY = ""
                NomeX = NomeX.Trim
                ' Codes 19 and 20 are enforced only when the matching origin field (before or
                ' after) is 12 or 13; otherwise they are skipped.
                If NomeX = "19" And Origineolive.Text <> "12" And Origineolive.Text <> "13" Then
                    Continue For
                End If
                If NomeX = "20" And origineolivedopo.Text <> "12" And origineolivedopo.Text <> "13" Then
                    Continue For
                End If
                RsAnag.Open("select * from registroolicampi where codice='" & Rp(NomeX) & "'", Conn, 3, 3)
                If Not RsAnag.BOF Then
                    s = RsAnag!Descrizione
                    NomeY = RsAnag!nomecampo
                End If
                If NomeY <> "" Then
                    ' The column's type selects the emptiness test: dates must parse, numbers must
                    ' be non-zero (so 0 counts as missing), booleans are never enforced, and
                    ' anything else must be non-empty text.
                    Select Case RSx(NomeY).Type
                        Case adDate, adDBTimeStamp
                            If Not IsDate(Me.Controls.Item(NomeY).Text) Then
                                MsgBox("Campo '" & s & "' obbligatorio", vbCritical)
                                Me.Controls.Item(NomeY).Focus()
                                RsAnag.Close() : RsWork.Close() : RSx.Close()
                                Return Ricorda
                            End If
                        Case adCurrency, adDouble, adSingle, adInteger
                            If CdblX(Me.Controls.Item(NomeY).Text) = 0 Then

                                MsgBox("Campo '" & s & "' obbligatorio", vbCritical)
                                Me.Controls.Item(NomeY).Focus()
                                RsAnag.Close() : RsWork.Close() : RSx.Close()
                                Return Ricorda
                            End If
                        Case adBoolean
                            Exit Select
                        Case Else
                            ' OLIOSPECIFICO is required only when ORIGINEOLIVE is 12 or 13; with
                            ' any other origin it passes even when empty.
                            If NomeY.ToUpper = "OLIOSPECIFICO" Then
                                If (Me.Controls.Item("ORIGINEOLIVE").Text = "12" Or Me.Controls.Item("ORIGINEOLIVE").Text = "13") And Me.Controls.Item("OLIOSPECIFICO").Text = "" Then
                                    MsgBox("Campo '" & s & "' obbligatorio", vbCritical)
                                    Me.Controls.Item(NomeY).Focus()
                                    RsAnag.Close() : RsWork.Close() : RSx.Close()
                                    Return Ricorda
                                End If
                                Exit Select
                            End If

                            ' The ContainsKey guard skips text columns that have no control of
                            ' that name directly on the form, so such codes are never enforced
                            ' here.
                            If Me.Controls.ContainsKey(NomeY) AndAlso Me.Controls.Item(NomeY).Text = "" Then
                                MsgBox("Campo '" & s & "' obbligatorio", vbCritical)
                                Me.Controls.Item(NomeY).Focus()
                                RsAnag.Close() : RsWork.Close() : RSx.Close()
                                Return Ricorda
                            End If
                    End Select
                End If
                RsAnag.Close()
            Next
        End If
        RsWork.Close()
        RSx.Close()
        ' Both dates are rewritten through pdata before the later checks and the copy loop, so the
        ' stored value is pdata's result, not the raw text.
        OperazioneData.Text = pdata(OperazioneData.Text)
        Giustificativodata.Text = pdata(Giustificativodata.Text)

        ' The source container must exist, and its category must equal either the before or after
        ' category. Organic and in-conversion flags must agree in both directions when those
        ' checkboxes are visible, origin must match exactly, and the cold-extraction and
        ' first-cold-pressing flags must equal their visible checkboxes.
        If RecipienteDiStoccaggio.Text <> "" Then
            RsAnag.Open("select * from anagraficasilos where codice='" & Rp(RecipienteDiStoccaggio.Text) & "'", Conn, 3, 3)
            If RsAnag.BOF Then
                MsgBox("Silos non codificato", vbCritical)
                RecipienteDiStoccaggio.Focus()
                RsAnag.Close()
                Return Ricorda
            Else
                ' Either category may match: a silo of category 3 passes with Categoria 3 and
                ' categoriadopo 5, but fails with 4 and 5.
                If RsAnag!codicecategoriaolio <> CdblX(Categoria.Text) And RsAnag!codicecategoriaolio <> CdblX(categoriadopo.Text) Then
                    MsgBox("Tipo olio contenuto nel recipiente non coerente con l'impostazione della registrazione (categoria olio)", vbExclamation)
                    RsAnag.Close()
                    Return Ricorda
                End If
                If biologico.Visible And biologico.Checked = True And Not RsAnag.Fields("FLAGBIolOGICO").Value Then
                    MsgBox("Tipo olio contenuto nel recipiente non coerente con l'impostazione della registrazione (biologico)", vbExclamation)
                    RsAnag.Close()
                    Return Ricorda
                End If
                If inconversione.Visible And inconversione.Checked = True And Not RsAnag.Fields("FLAGinconversione").Value Then
                    MsgBox("Tipo olio contenuto nel recipiente non coerente con l'impostazione della registrazione (in conversione)", vbExclamation)
                    RsAnag.Close()
                    Return Ricorda
                End If
                If Origineolive.Text <> RsAnag!origineolive Then
                    MsgBox("Tipo olio contenuto nel recipiente non coerente con l'impostazione della registrazione (origine olive)", vbExclamation)
                    RsAnag.Close()
                    Return Ricorda
                End If
                If biologico.Visible And biologico.Checked = False And RsAnag.Fields("FLAGBIolOGICO").Value Then
                    MsgBox("Tipo olio contenuto nel recipiente non coerente con l'impostazione della registrazione (biologico)", vbExclamation)
                    RsAnag.Close()
                    Return Ricorda
                End If
                If inconversione.Visible And inconversione.Checked = False And RsAnag.Fields("FLAGinconversione").Value Then
                    MsgBox("Tipo olio contenuto nel recipiente non coerente con l'impostazione della registrazione (in conversione)", vbExclamation)
                    RsAnag.Close()
                    Return Ricorda
                End If
                If estrattoafreddo.Visible And RsAnag.Fields("FLAgestrattoafreddo").Value <> estrattoafreddo.Checked Then
                    MsgBox("Tipo olio contenuto nel recipiente non coerente con l'impostazione della registrazione (estratto a freddo)", vbExclamation)
                    RsAnag.Close()
                    Return Ricorda
                End If

                If Spremituraafreddo.Visible And RsAnag.Fields("FLAGprimaSpremituraafreddo").Value <> Spremituraafreddo.Checked Then
                    MsgBox("Tipo olio contenuto nel recipiente non coerente con l'impostazione della registrazione (spremitura a freddo)", vbExclamation)
                    RsAnag.Close()
                    Return Ricorda
                End If

            End If
            RsAnag.Close()
        End If

        ' Any entry tied to a producer needs the producer's subject code filled in.
        If CdblX(idproduttore.Text) <> 0 And codicesoggettosian.Text = "" Then
            MsgBox("Anagrafica senza 'Codice soggetto SIAN' specificato", vbCritical)
            Return Ricorda
        End If

        ' The destination container is checked more strictly than the source: its category must
        ' equal Categoria alone, and the three oil flags are compared whatever the checkboxes'
        ' visibility.
        If RecipienteDiStoccaggioDiDestinazione.Text <> "" Then
            RsAnag.Open("select * from anagraficasilos where codice='" & Rp(RecipienteDiStoccaggioDiDestinazione.Text) & "'", Conn, 3, 3)
            If RsAnag.BOF Then
                MsgBox("Silos non codificato", vbCritical)
                RecipienteDiStoccaggioDiDestinazione.Focus()
                RsAnag.Close()
                Return Ricorda
            Else
                If RsAnag!codicecategoriaolio <> CdblX(Categoria.Text) Then
                    MsgBox("Categoria olio non allineata con il recipiente di stoccaggio", vbCritical)
                    RsAnag.Close()
                    Return Ricorda
                End If
                If RsAnag.Fields("flagprimaSpremituraafreddo").Value <> Spremituraafreddo.Checked Or RsAnag.Fields("flagbiologico").Value <> biologico.Checked Or RsAnag.Fields("flagestrattoafreddo").Value <> estrattoafreddo.Checked Then
                    MsgBox("Il recipiente di stoccaggio non contiene l'olio specificato", vbCritical)
                    RsAnag.Close()
                    Return Ricorda
                End If

            End If
            RsAnag.Close()
        End If
        ' When a lot and a packaged unload quantity are both given, a missing lot in REGISTROOLIO
        ' is only a warning; answering Yes continues the save.
        If lotto.Text <> "" And CdblX(confezionatoscarico.Text) <> 0 Then
            RsAnag.Open("select * from REGISTROOLIO where lotto='" & Rp(lotto.Text) & "'", Conn, 3, 3)
            If RsAnag.BOF Then
                If MsgBox("Lotto non confezionato. Continuare?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                    Return Ricorda
                End If
            End If
            RsAnag.Close()
        End If
        ' The explicit empty test is needed because InStr("IC", "") returns 1 and would otherwise
        ' accept a blank record type.
        If tiporecord.Text = "" Or InStr("IC", tiporecord.Text) = 0 Then
            MsgBox("Tipo record obbligatoria", vbCritical)
            tiporecord.Focus()
            Return Ricorda
        End If

        If Not IsDate(pdata(OperazioneData.Text)) Then
            MsgBox("Data operazione obbligatoria", vbCritical)
            OperazioneData.Focus()
            Return Ricorda
        End If
        ' Padding both sides with spaces makes InStr an exact code match against the
        ' space-separated list, so only the code T1 itself requires a loaded olive quantity.
        If InStr(" T1 ", " " & CodiceOperazione.Text & " ") > 0 And CdblX(Olivecarico.Text) = 0 Then
            MsgBox("Quantità olive carico obbligatorio", vbCritical)
            Olivecarico.Focus()
            Return Ricorda
        End If
        If InStr(" T2 ", " " & CodiceOperazione.Text & " ") > 0 And CdblX(Olivescarico.Text) = 0 Then
            MsgBox("Quantità olive scarico obbligatorio", vbCritical)
            Olivescarico.Focus()
            Return Ricorda
        End If
        ' For S1, bulk unloading (source container or Olioscarico) and packaged unloading
        ' (confezionatoscarico or lot) are mutually exclusive; filling one field from each group
        ' rejects the entry.
        If CodiceOperazione.Text = "S1" Then
            If RecipienteDiStoccaggio.Text <> "" Or CdblX(Olioscarico.Text) <> 0 Then
                If CdblX(confezionatoscarico.Text) <> 0 Or lotto.Text <> "" Then
                    MsgBox("Attenzione, campi esclusivi, scarico sfuso e silos, oppure scarico confezionato e lotto", vbCritical)
                    RecipienteDiStoccaggio.Focus()
                    Return Ricorda
                End If

            End If
        End If

        ' The tax-code test result is advisory only; the user may confirm and save anyway.
        If Not CON_CF_PI(codicefiscale.Text) Then
            If MsgBox("Il codice fiscale non ha superato il test. Continuare?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                idproduttore.Focus()
                Return Ricorda
            End If
        End If
        If CdblX(idproduttore.Text) <> 0 Then
            If tipologiasoggetto.Text = "" Then
                MsgBox("Tipologia soggetto obbligatorio", vbCritical)
                Return Ricorda
            End If
        End If
        ' Only existing rows are checked: an id of 0 means a new entry that cannot yet be printed
        ' on the register.
        If Val(id.Text) > 0 Then

            RsWork.Open("select * from " & MyTabella & "  where definitivo and id=" & CdblX(id.Text), Conn, 3, 3)
            If Not RsWork.BOF Then
                MsgBox("Registrazione non modificabile perchè già stampata su registro", vbCritical)
                RsWork.Close()
                Return Ricorda
            End If
            RsWork.Close()
        End If
        ' Except for the listed codes, a non-zero category before must differ from the category
        ' after; for example, 2 and 2 is rejected for S1 but allowed for T12.
        If InStr(" M1 T12 L TL TL1 TL2 ", " " & CodiceOperazione.Text & " ") = 0 Then
            If CdblX(Categoria.Text) <> 0 And CdblX(Categoria.Text) = CdblX(categoriadopo.Text) Then
                MsgBox("Codice categoria olio deve essere esclusivo", vbCritical)
                Categoria.Focus()
                Return Ricorda
            End If
        End If
        ' The row is reopened for writing; when it does not exist (new entry), AddNew creates it,
        ' and since ID is skipped in the copy, its value is left to the database.
        s = "select * from " & MyTabella & " where id=" & CdblX(id.Text)
        RsWork.Open(s, Conn, 3, 3)
        If RsWork.BOF Then
            RsWork.AddNew()
        End If
        ' Each field is matched case-insensitively to a control of the same name, first among
        ' top-level controls and then one level inside each container. Invalid dates become NULL
        ' and numeric types go through CdblX. Booleans read Checked only for top-level RadioButton
        ' or CheckBox controls, while nested matches fall back to Text. Fields with no matching
        ' control keep their current or default value.
        For Each X In RsWork.Fields
            NomeX = UCase(X.Name)
            If NomeX = "ID" Then Continue For
            For Each ctr In Me.Controls
                NomeY = UCase(ctr.Name)
                If NomeX = NomeY Then
                    If X.Type = adDate Or X.Type = adDBTimeStamp Then
                        If IsDate(ctr.Text) Then
                            X.Value = ctr.Text
                        Else
                            X.Value = DBNull.Value
                        End If
                    ElseIf X.Type = adCurrency Or X.Type = adDouble Or X.Type = adSingle Or X.Type = adInteger Then
                        X.Value = CdblX(ctr.Text)
                    Else
                        If X.Type = adBoolean Then
                            If TypeOf ctr Is RadioButton Then
                                Dim rr As RadioButton = ctr
                                X.Value = rr.Checked
                            Else
                                Dim rr As CheckBox = ctr
                                X.Value = rr.Checked
                            End If
                        Else
                            X.Value = ctr.Text
                        End If
                    End If
                    Exit For
                End If
                If ctr.HasChildren Then
                    For Each ctr2 In ctr.Controls
                        NomeY = UCase(ctr2.Name)
                        If NomeX = NomeY Then
                            If X.Type = adDate Or X.Type = adDBTimeStamp Then
                                If IsDate(ctr2.Text) Then
                                    X.Value = ctr2.Text
                                Else
                                    X.Value = DBNull.Value
                                End If
                            ElseIf X.Type = adCurrency Or X.Type = adDouble Or X.Type = adSingle Or X.Type = adInteger Then
                                X.Value = CdblX(ctr2.Text)
                            Else
                                X.Value = ctr2.Text
                            End If
                            Exit For
                        End If
                    Next
                End If
            Next

        Next
        ' A zero producer is stored as NULL rather than the 0 that the copy loop wrote.
        If CdblX(idproduttore.Text) = 0 Then RsWork!idproduttore.Value = DBNull.Value
        Dim m As String
        ' The export line is spread over four columns: three 250-character slices, then everything
        ' from character 751 onward (Mid is 1-based, so it starts right after Substring(500, 250)
        ' ends). Substring throws if the line is shorter than 750 characters.
        m = CreaRigaExportNuova()
        RsWork!rigaexport1.Value = m.Substring(0, 250)
        RsWork!rigaexport2.Value = m.Substring(250, 250)
        RsWork!rigaexport3.Value = m.Substring(500, 250)
        RsWork!rigaexport4.Value = Mid(m, 751)

        RsWork.Update()


        Dim IdReg As Integer
        IdReg = CdblX(Me.id.Text)
        RsWork.Close()
        ' The change flag is cleared only after a successful Update, marking the form as matching
        ' the stored row.
        FlagChange = False
        Ricorda = True
        Return Ricorda
    End Function

#End Region

End Class
