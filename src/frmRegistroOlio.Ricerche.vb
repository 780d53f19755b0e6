' Handles lookups and checks on the oil register form. F2 keys fill a FrmListaGen picker from a
' query on registroolio or registroolicodici, and ActControl is set to the focused control before
' each picker built here opens. Typing a producer id or an operation id re-reads that row and
' fills the dependent fields. The okproduttore text is set to KO or OK by these checks. Changing
' id either loads a record from MyTabella into controls whose names match its columns, or clears
' the form, or keeps the fields for a duplicate when NonPulire is set.
Partial Public Class frmRegistroOlio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On F2 this lists every distinct lotto in registroolio, sorted, one value per row of a single
    ''' column headed "Descrizione".
    ''' </summary>
    Private Sub filtroolio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim rs As New ADODB.Recordset
        Dim valore As String
        Dim f As FrmListaGen
        Dim I As Integer

        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            valore = "lotto"
            Dim Tabella As String = "registroolio"
            ' The query text is built only from the two fixed names above. The numbers 3, 3 are
            ' the ADO static cursor and optimistic lock, so EOF can be walked forward with
            ' MoveNext.
            rs.Open("select distinct " & valore & " from " & Tabella & " order by " & valore, Conn, 3, 3)
            f = New FrmListaGen
            f.Text = valore
            f.Lista.Rows.Clear()
            f.Lista.ColumnCount = 1
            f.Lista.Columns(0).HeaderText = "Descrizione"
            I = -1
            Do Until rs.EOF


                I = I + 1
                f.Lista.Rows.Add()
                f.Lista.Item(0, I).Value = NullotoVuoto(rs.Fields(valore).Value)
                rs.MoveNext()
            Loop
            If I > -1 Then
                f.ShowDialog()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same picker as the lotto filter, but it lists the distinct codiceoperazione values of
    ''' registroolio.
    ''' </summary>
    Private Sub filtrocausale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim rs As New ADODB.Recordset
        Dim valore As String
        Dim f As FrmListaGen
        Dim I As Integer
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            f = New FrmListaGen
            valore = "codiceoperazione"
            Dim Tabella As String = "registroolio"
            rs.Open("select distinct " & valore & " from " & Tabella & " order by " & valore, Conn, 3, 3)
            f.Text = valore
            f.Lista.Rows.Clear()
            f.Lista.ColumnCount = 1
            f.Lista.Columns(0).HeaderText = "Descrizione"
            I = -1
            Do Until rs.EOF


                I = I + 1
                f.Lista.Rows.Add()
                f.Lista.Item(0, I).Value = NullotoVuoto(rs.Fields(valore))
                rs.MoveNext()
            Loop
            If I > -1 Then
                ' The form is disposed here only after it has been shown.
                f.ShowDialog()
                f.Dispose()
            End If

        End If
    End Sub

    ''' <summary>
    ''' F2 hands the producer field to TabellaAnagrafica with an empty second argument.
    ''' </summary>
    Private Sub idproduttore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles idproduttore.KeyDown
        If e.KeyCode = Keys.F2 Then
            TabellaAnagrafica(sender, "")
        End If
    End Sub

    ''' <summary>
    ''' Runs after TextChanged has filled codicesoggettosian. If the producer row exists but that
    ''' code is empty, it sets KO and puts focus back on idproduttore, so the user stays on the
    ''' field. A missing row changes nothing here, because TextChanged has already left KO.
    ''' </summary>
    Private Sub idproduttore_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles idproduttore.LostFocus
        Dim rs As New ADODB.Recordset

        If CdblX(idproduttore.Text) <> 0 Then
            rs.Open("Select * from produttori where idnum=" & CdblX(idproduttore.Text), Conn, 3, 3)

            If Not rs.BOF Then
                If codicesoggettosian.Text = "" Then
                    MsgBox("Codice soggetto SIAN assente", MsgBoxStyle.Critical)
                    okproduttore.Text = "KO"
                    idproduttore.Focus()
                    Exit Sub
                End If
            End If

            rs.Close()
        End If

    End Sub
    ''' <summary>
    ''' Every change starts from KO with the four dependent fields blanked. OK is set only at the
    ''' end, after each check has passed.
    ''' </summary>
    Private Sub idproduttore_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idproduttore.TextChanged
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        okproduttore.Text = "KO"
        codicefiscale.Text = ""
        tipologiasoggetto.Text = ""
        codicesoggettosian.Text = ""
        fornitoredestinatario.Text = ""
        ' An id that CdblX turns into 0 skips the lookup, so the fields stay blank and the state
        ' stays KO. For example, "12" queries idnum=12.
        If (CdblX(idproduttore.Text)) <> 0 Then
            rs.Open("Select * from produttori where idnum=" & CdblX(idproduttore.Text), Conn, 3, 3)

            If Not rs.BOF Then
                ' The display name is Cognome, a space, then Nome.
                fornitoredestinatario.Text = rs.Fields("Cognome").Value & " " & rs.Fields("Nome").Value
                tipologiasoggetto.Text = rs.Fields("tipologiasoggetto").Value
                codicesoggettosian.Text = rs.Fields("codicesoggettosian").Value.ToString
                ' The codicefiscale column is used when it is non-empty and passes CON_CF_PI.
                ' Otherwise partitaiva goes into the same box.
                If CON_CF_PI(NullotoVuoto(rs.Fields("codicefiscale").Value)) And NullotoVuoto(rs.Fields("codicefiscale").Value) <> "" Then
                    codicefiscale.Text = NullotoVuoto(rs.Fields("codicefiscale").Value)
                Else
                    codicefiscale.Text = NullotoVuoto(rs.Fields("partitaiva").Value)
                End If

                ' Only values of Statoditta starting with "IT" get the town and tax-code checks.
                If Microsoft.VisualBasic.Left(rs.Fields("Statoditta").Value.ToString, 2) = "IT" Then
                    ' The town must match a denominazione in tcomuni exactly. Its text goes
                    ' through Rp before it is put inside the quotes.
                    rs1.Open("select * from tcomuni where denominazione='" & Rp(rs.Fields("città").Value) & "'", Conn, 3, 3)

                    ' A missing town, or a wrong tax code, returns early with okproduttore at KO.
                    If rs1.BOF Then
                        MsgBox("Città inesistente in tabella Istat. Obbligatorio per registro olio", MsgBoxStyle.Critical)
                        fornitoredestinatario.Focus()
                        okproduttore.Text = "KO"
                        fornitoredestinatario.Focus()
                        Exit Sub
                    Else
                        If codicefiscale.Text = "" Or CON_CF_PI(codicefiscale.Text) = False Then
                            MsgBox("Codice fiscale errato", MsgBoxStyle.Critical)
                            okproduttore.Text = "KO"
                            idproduttore.Focus()
                            Exit Sub
                        End If
                    End If
                End If
                ' Reached when the row exists and either Statoditta does not start with "IT" or
                ' both the town and the code checks passed.
                okproduttore.Text = "OK"
            Else

                ' No producer has this id, so the state and fields are set back to the same values
                ' given at the top.
                okproduttore.Text = "KO"
                fornitoredestinatario.Text = ""
                codicefiscale.Text = ""
                tipologiasoggetto.Text = ""
                codicesoggettosian.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' F2 copies OperazioneData into the control that has focus, which is Giustificativodata while
    ''' this handler runs.
    ''' </summary>
    Private Sub Giustificativodata_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Giustificativodata.KeyDown
        If e.KeyCode = Keys.F2 Then
            ActiveControl.Text = OperazioneData.Text
        End If
    End Sub

    Private Sub Giustificativodata_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Giustificativodata.TextChanged

    End Sub

    Private Sub griglia_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub


    Private Sub id_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles id.Click
    End Sub

    ''' <summary>
    ''' Loads the record with this id from MyTabella into controls. Each column goes to a control
    ''' with the same name, compared in upper case, so a column "Lotto" fills a control named
    ''' "lotto".
    ''' </summary>
    Private Sub id_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles id.TextChanged
        Dim rs As New ADODB.Recordset
        Dim Fld As ADODB.Field
        Dim CT As Control
        Dim ctrl As Control
        Dim ctrlname, Campo As String
        Dim Istruzione As String
        ' Val of zero or of non-numeric text leads to the NonPulire or clearing branches below.
        If Val(id.Text) <> 0 Then
            Istruzione = "select * from " & MyTabella & " where id=" & CdblX(id.Text)
            rs.Open(Istruzione, Conn, 3, 3)
            If Not rs.BOF Then
                For Each Fld In rs.Fields
                    ctrlname = UCase(Fld.Name)
                    ' Only top-level controls and their direct children are searched. Controls
                    ' nested deeper are never filled.
                    For Each ctrl In Me.Controls
                        Campo = UCase(ctrl.Name)
                        If ctrlname = Campo Then
                            CT = ctrl
                            ' A column whose ADO type equals the DAO boolean code gets the text 1
                            ' or 0.
                            If Fld.Type = CInt(DAO.DataTypeEnum.dbBoolean) Then
                                CT.Text = IIf(NullotoVuoto(Fld.Value), 1, 0)
                            Else
                                ' An ADO boolean column sets Checked. At the top level it can be a
                                ' RadioButton or a CheckBox, but the nested branch at 207 casts
                                ' only to CheckBox.
                                If Fld.Type = ADODB.DataTypeEnum.adBoolean Then
                                    If TypeOf CT Is RadioButton Then
                                        DirectCast(CT, RadioButton).Checked = Fld.Value
                                    Else
                                        DirectCast(CT, CheckBox).Checked = Fld.Value
                                    End If
                                Else
                                    CT.Text = RTrim(NullotoVuoto(Fld.Value))
                                End If
                            End If
                            ' After the first top-level match, the scan of controls for this
                            ' column stops.
                            Exit For
                        Else
                            If ctrl.HasChildren Then
                                For Each c As Control In ctrl.Controls
                                    Campo = UCase(c.Name)
                                    If ctrlname = Campo Then
                                        CT = c
                                        If Fld.Type = CInt(DAO.DataTypeEnum.dbBoolean) Then
                                            CT.Text = IIf(NullotoVuoto(Fld.Value), 1, 0)
                                        Else
                                            If Fld.Type = ADODB.DataTypeEnum.adBoolean Then
                                                DirectCast(CT, CheckBox).Checked = Fld.Value

                                            Else
                                                CT.Text = RTrim(NullotoVuoto(Fld.Value))
                                            End If
                                        End If
                                        ' This leaves only the inner loop over children. The outer
                                        ' loop goes on, so a later control or container can still
                                        ' match the same column.
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                    Next
                Next
            End If
        ElseIf NonPulire Then
            ' Duplicata come nuova: i campi restano, con un nuovo numero e non inviata.
            NonPulire = False
            Inviata.Checked = False
            PrimoDisponibile()
        Else
            ' An id of zero without the duplicate flag clears every field through puliscicampi.
            puliscicampi(Me)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the operation the same way as idcodiceoperazione_TextChanged and then sets which
    ''' TestoG boxes are shown. All of them are shown first, so if the id is not found every box
    ''' stays visible.
    ''' </summary>
    Private Sub Idcodiceoperazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tabella As String
        Dim rs As New ADODB.Recordset
        Dim rscampi As New ADODB.Recordset
        tabella = "codice"
        Dim TabellaCampi As String = "registroolicodici"
        rs.Open("select *  from " & TabellaCampi & " where id=" & CdblX(idcodiceoperazione.Text), Conn, 3, 3)
        If Not rs.BOF Then
            CodiceOperazione.Text = rs.Fields("codice").Value
            d_codiceoperazione.Text = rs.Fields("Descrizione").Value
            Categoria.Text = rs.Fields("categoriaolio").Value
        Else
            CodiceOperazione.Text = ""
            d_codiceoperazione.Text = ""
            Categoria.Text = ""
        End If
        rs.Close()
        For Each c In Controls
            If TypeOf (c) Is TestoG Then
                c.Visible = True
            End If

        Next
        ' When the code exists, each TestoG box is hidden except the header, description, note and
        ' origin boxes named below. Then only the boxes listed as required for this code are shown
        ' again.
        rs.Open("select * from registroolicodici where id=" & CdblX(idcodiceoperazione.Text), Conn, 3, 3)
        If Not rs.BOF Then

            For Each c In Controls
                If TypeOf (c) Is TestoG Then

                    Dim ctr = c.Name

                    If ctr = "OperazioneData" OrElse ctr = "OperazioneNumero" OrElse ctr = "CodiceOperazione" OrElse ctr = "idcodiceoperazione" Then
                        'NON FACCIO NULLA

                    Else
                        If ctr = "tiporecord" OrElse ctr = "d_codiceoperazione" OrElse ctr = "NoteRegistro" OrElse ctr = "categoriadescrizione" OrElse ctr = "categoriadescrizionedopo" Then
                            'Non faccio nulla


                        Else
                            If ctr = "D_origineolive" OrElse ctr = "D_origineoliveDopo" Then


                            Else
                                c.Visible = False
                            End If


                        End If
                    End If

                End If

            Next
            ' campiobbligatori holds codes separated by ";", so "A;B" gives two lookups in
            ' registroolicampi.
            Dim vct() As String = Split(NullotoVuoto(rs.Fields("campiobbligatori").Value), ";")
            For Each ct In vct
                Dim nomec As String = ""
                Dim idc As String = ""
                rscampi.Open("select * from registroolicampi where codice='" & Rp(ct) & "'", Conn, 3, 3)
                If Not rscampi.BOF Then


                    ' The nomecampo of each code is the control's key. ContainsKey looks only at
                    ' top-level controls, so a name that is not found is skipped quietly.
                    If Controls.ContainsKey(rscampi.Fields("nomecampo").Value) Then
                        Controls.Item(rscampi.Fields("nomecampo").Value).Visible = True
                    End If

                End If
                ' The recordset is closed inside the loop so it can be opened again for the next
                ' code.
                rscampi.Close()

            Next

        End If

    End Sub


    ''' <summary>
    ''' On F2 this shows every operation code, sorted by codice, with its id, description and
    ''' required-field list in four columns.
    ''' </summary>
    Private Sub idcodiceoperazione_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles idcodiceoperazione.KeyDown
        Dim rs As New ADODB.Recordset
        Dim campo As String
        Dim f As FrmListaGen
        Dim I As Integer

        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            campo = "codice"
            Dim tabella As String = "registroolicodici"
            rs.Open("select *  from " & tabella & " order by " & campo, Conn, 3, 3)
            f = New FrmListaGen
            f.Text = "Codice operazione"
            f.Lista.Rows.Clear()
            f.Lista.ColumnCount = 4
            f.Lista.Columns(0).HeaderText = "Id"
            f.Lista.Columns(1).HeaderText = "Codice"

            f.Lista.Columns(2).HeaderText = "Descrizione"
            f.Lista.Columns(3).HeaderText = "Campi"

            I = -1
            Do Until rs.EOF


                I = I + 1
                f.Lista.Rows.Add()
                f.Lista.Item(0, I).Value = NullotoVuoto(rs.Fields("id").Value)
                f.Lista.Item(1, I).Value = NullotoVuoto(rs.Fields("codice").Value)
                f.Lista.Item(2, I).Value = NullotoVuoto(rs.Fields("descrizione").Value)
                f.Lista.Item(3, I).Value = NullotoVuoto(rs.Fields("campiobbligatori").Value)

                rs.MoveNext()
            Loop
            ' The recordset is closed and the form is disposed whether or not any row was read.
            rs.Close()
            If I > -1 Then
                f.ShowDialog()
            End If
            f.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Fills the code, description and category from the registroolicodici row with this id, or
    ''' blanks all three when there is none. NascondiCampiTesto is then called after those fields
    ''' are set.
    ''' </summary>
    Private Sub idcodiceoperazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idcodiceoperazione.TextChanged
        Dim tabella As String
        Dim rs As New ADODB.Recordset
        Dim rscampi As New ADODB.Recordset
        tabella = "codice"
        Dim TabellaCampi As String = "registroolicodici"
        ' The id is turned into a number by CdblX before it goes into the query, so only a numeric
        ' value is placed there.
        rs.Open("select *  from " & TabellaCampi & " where id=" & CdblX(idcodiceoperazione.Text), Conn, 3, 3)
        If Not rs.BOF Then
            CodiceOperazione.Text = rs.Fields("codice").Value
            d_codiceoperazione.Text = rs.Fields("Descrizione").Value
            Categoria.Text = rs.Fields("categoriaolio").Value
        Else
            CodiceOperazione.Text = ""
            d_codiceoperazione.Text = ""
            Categoria.Text = ""
        End If
        rs.Close()


        NascondiCampiTesto()


    End Sub



End Class
