' Edits one row of the produttori table: it loads the row when idnum changes, clears the fields
' for a new entry, checks and saves them, deletes the row, prints a card and lists oil-register
' movements. Form and database swap values by name. id_TextChanged1 fills the controls through
' LeggiCampiToForm, and Salvabutt_Click_1 walks the recordset fields and copies from the control
' whose name matches, case-insensitively, down to four container levels. The F2 handlers fill
' FrmListaGen pick lists after storing the focused control in ActControl. Every query runs on Conn
' through ADODB recordsets built from concatenated SQL text.
Imports System.Drawing.Printing

Public Class FrmAnagrafica
    ''' <summary>
    ''' Set to True in città_TextChanged; this class reads it nowhere else.
    ''' </summary>
    Dim FlagChange As Boolean             'per evitare eventi update e change
    Dim Giavenuto As Boolean = False
    ''' <summary>
    ''' Spliced into the load, save, autocomplete and duplicate-warning queries, but several queries
    ''' name produttori directly, so changing this value alone does not move them all.
    ''' </summary>
    Dim MyTabella As String = "produttori"

    Public Sub New()
        InitializeComponent()
        ' Setting this after InitializeComponent raises Origineolive_TextChanged, so
        ' d_origineolive already holds the description of origin "1" when the form opens.
        Origineolive.Text = "1"
    End Sub

    ''' <summary>
    ''' Blanks every TextBox and TestoG under Container, recursing through nested containers, then
    ''' proposes the next idnum. If idnum is one of the cleared boxes, clearing it raises
    ''' id_TextChanged1, which sees 0 and calls puliscicampi(Me) again before this pass finishes.
    ''' </summary>
    Sub puliscicampi(ByVal Container As Control)
        For Each c As Control In Container.Controls
            If TypeOf c Is TextBox Or TypeOf c Is TestoG Then
                Dim d As Control
                d = c
                d.Text = ""
            End If
            ' Recurses into tab pages, panels and group boxes. The idnum lookup below sits after
            ' the loop, so it runs again on every nested call, each time writing the same next
            ' number.
            If c.HasChildren Then
                puliscicampi(c)
            End If
        Next

        Dim rs As New ADODB.Recordset
        rs.Open("select * from produttori order by idnum desc", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' With highest idnum 57 this shows 58, and an empty table gives 1. Writing the number
        ' raises id_TextChanged1, which normally finds no row 58 and leaves the blank fields
        ' alone.
        If rs.BOF = False Then
            idnum.Text = rs.Fields("idnum").Value + 1
        Else
            idnum.Text = 1
        End If
        rs.Close()
    End Sub
    ''' <summary>
    ''' Builds the autocomplete list each time città gains focus, so newly saved towns appear on the
    ''' next visit without reopening the form.
    ''' </summary>
    Private Sub Citta_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles città.GotFocus
        Dim rs As New ADODB.Recordset
        Dim t As New TextBox
        Dim campo As String
        ' The focused control's name is used as the column name, so the control must be named
        ' exactly like a column of MyTabella, e.g. città gives "select distinct città from
        ' produttori order by città".
        campo = Me.ActiveControl.Name
        t = Me.ActiveControl

        rs.Open("select distinct " & campo & "  from " & MyTabella & " order  by " & campo, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        Dim listcity As New AutoCompleteStringCollection()
        listcity.Clear()
        Do Until rs.EOF
            ' Each value passes through NullotoVuoto before being added, and the list is rebuilt
            ' from scratch on every focus.
            listcity.Add(NullotoVuoto(rs.Fields(campo).Value))
            rs.MoveNext()
        Loop
        rs.Close()
        t.AutoCompleteCustomSource = listcity

    End Sub
    ''' <summary>
    ''' F2 opens a modal list of tcomuni rows whose denominazione starts with the typed text, e.g.
    ''' "Ro" lists every town beginning with Ro.
    ''' </summary>
    Private Sub citta_KeyDown1(ByVal sender As Object, ByVal e As KeyEventArgs) Handles città.KeyDown
        If e.KeyCode = Keys.F2 Then
            Dim ff As New FrmListaGen
            ' Stored before the list opens so FrmListaGen knows which field the chosen value
            ' belongs to.
            ActControl = Me.ActiveControl
            Dim rs As New ADODB.Recordset
            Dim campo As String = "denominazione"
            Dim tab As String = "tcomuni"
            rs.Open("select * from tcomuni where denominazione like '" & Rp(città.Text) & "%' order by " & campo, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ff.Text = "Elenco voci"

            ff.Lista.ColumnCount = 1
            ' The rows are preallocated and then trimmed to the real count below; more than 10000
            ' matches would not fit, and iii is a Short.
            ff.Lista.RowCount = 10000
            ff.Lista.Columns(0).HeaderText = campo
            ' The width comes from the default FrmListaGen instance, not from ff, the instance
            ' being shown.
            ff.Lista.Columns(0).Width = FrmListaGen.Width
            ff.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            Dim iii As Short = -1
            Do Until rs.EOF
                iii = iii + 1
                ff.Lista(0, iii).Value = rs.Fields(campo).Value
                rs.MoveNext()
            Loop
            ' With no matches the dialog is not shown. With 3 matches the grid shrinks to 3 rows.
            If iii > -1 Then
                ff.Lista.RowCount = iii + 1
                ff.ShowDialog()
                ff.Dispose()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached from elsewhere. It reads the highest
    ''' nfascicolo in clienti, shows one more in Nome and writes that number to the clienti row
    ''' whose id equals idnum.
    ''' </summary>
    Private Sub BtnPrimo_Click(sender As Object, e As EventArgs)
        Dim rs As New ADODB.Recordset
        Dim sql As String
        Dim nfas As Integer
        nfas = 0

        sql = "select * from clienti  order by nfascicolo desc"
        rs.Open(sql, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.BOF = False Then
            ' Highest 12 gives 13, and an empty clienti table gives 1.
            Me.Nome.Text = rs.Fields("nfascicolo").Value + 1
        Else
            Me.Nome.Text = 1
        End If
        rs.Close()
        Conn.Execute("update clienti set nfascicolo=" & CdblX(Me.Nome.Text) & " where id=" & CdblX(idnum.Text))
    End Sub
    ''' <summary>
    ''' Checks run in a fixed order, and the first one that fails shows a message, focuses the field
    ''' and stops without saving. When all pass, the row is written and the form closes.
    ''' </summary>
    Private Sub Salvabutt_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles Salvabutt.Click

        Dim rs As New ADODB.Recordset
        Dim Field As ADODB.Field
        Dim ctl As Control
        Dim str As String = ""

        ' RTrim reduces an all-space surname to "", so blanks count as missing.
        If RTrim(cognome.Text) = "" Then
            MsgBox("Scheda incompleta", MsgBoxStyle.Critical)
            cognome.Focus()
            Exit Sub
        End If
        If RTrim(Indirizzo.Text) = "" Then
            MsgBox("Scheda incompleta", MsgBoxStyle.Critical)
            Indirizzo.Focus()
            Exit Sub
        End If
        If Trim(Tipologiasoggetto.Text) = "" Then
            MsgBox("Tipologia soggetto obbligatorio", MsgBoxStyle.Critical)
            Tipologiasoggetto.Focus()
            Exit Sub
        End If
        ' controlla codice fiscale duplicato
        If Trim(codicefiscale.Text) <> "" Then
            ' Any other row with the same codice fiscale and the same tipologiasoggetto blocks the
            ' save, so the same code under another tipologia is accepted. idnum.Text goes into the
            ' SQL as is, so it must hold a number.
            rs.Open("select * from produttori where idnum<>" & idnum.Text & " and codicefiscale='" & Rp(codicefiscale.Text) & "' and tipologiasoggetto='" & Rp(Me.Tipologiasoggetto.Text) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.BOF = False Then
                MsgBox("Codice fiscale già memorizzato in: " & Trim(rs.Fields("Cognome").Value) & " " & Trim(rs.Fields("Nome").Value), MsgBoxStyle.Critical)
                rs.Close()
                codicefiscale.Focus()
                Exit Sub
            End If
            rs.Close()
        End If

        ' controlla partita iva duplicata
        If Trim(partitaiva.Text) <> "" Then
            rs.Open("select * from produttori where idnum<>" & idnum.Text & " and partitaiva='" & Rp(partitaiva.Text) & "' and tipologiasoggetto='" & Rp(Me.Tipologiasoggetto.Text) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.BOF = False Then
                MsgBox("Partita iva già memorizzata in: " & Trim(rs.Fields("Cognome").Value) & " " & Trim(rs.Fields("Nome").Value), MsgBoxStyle.Critical)
                rs.Close()
                partitaiva.Focus()
                Exit Sub
            End If
            rs.Close()
        End If

        ' This test is not trimmed, so a code made only of spaces is still looked up in
        ' anagraficasilos and rejected if absent.
        If (nrsilosassegnato.Text <> "") Then
            rs.Open("select * from anagraficasilos where codice='" & Rp(nrsilosassegnato.Text) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If (rs.BOF = True) Then
                MsgBox("Codice silos inesistente", MsgBoxStyle.Exclamation)
                rs.Close()
                nrsilosassegnato.Focus()
                Exit Sub
            End If
            rs.Close()
        End If

        ' controlla codicesoggettosian duplicato
        If Trim(codicesoggettosian.Text) <> "" Then
            ' The "codicesoggettosian<>0" condition lets any number of rows share 0, which the
            ' step after the save later replaces.
            rs.Open("select * from produttori where idnum<>" & idnum.Text & " and codicesoggettosian=" & CdblX(codicesoggettosian.Text) & "  and codicesoggettosian<>0", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.BOF = False Then
                MsgBox("codice soggetto sian già memorizzata in: " & Trim(rs.Fields("Cognome").Value) & " " & Trim(rs.Fields("Nome").Value), MsgBoxStyle.Critical)
                rs.Close()
                codicesoggettosian.Focus()
                Exit Sub
            End If
            rs.Close()
        End If


        ' controllo se e' soggetto sian
        If (Not (Strings.Left(Statoditta.Text, 2) = "IT")) Then
            If (Len(codicenazione.Text) <> 2) Then
                MsgBox("Codice nazione obbligatorio", MsgBoxStyle.Critical)
                codicenazione.Focus()
                Exit Sub
            End If
        End If


        ' soggetto sian
        If (Strings.Left(Statoditta.Text, 2) = "IT") Then

            ' Town and province must match one tcomuni row as a pair; città_TextChanged fills
            ' Provincia from the town, which usually satisfies this.
            rs.Open("select * from tcomuni where  denominazione='" & Rp(città.Text) & "' and siglaprovincia='" & Rp(Provincia.Text) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If (rs.BOF = True) Then
                MsgBox("Città inesistente o provincia errata in tabella Istat. Obbligatorio per registro olio", MsgBoxStyle.Critical)
                rs.Close()
                città.Focus()
                Exit Sub
            End If

            ' For Italian records CON_CF_PI must return True for the codice fiscale text, or the
            ' save stops here.
            If (Not (CON_CF_PI(codicefiscale.Text))) Then
                MsgBox("Codice fiscale o partita iva errata", MsgBoxStyle.Critical)
                rs.Close()
                codicefiscale.Focus()
                Exit Sub
            End If

            rs.Close()
        End If

        ' At least one of the two invoicing options must be ticked; both may be.
        If ((Emissioneautofattura.Checked = False) And (Emissionefattura.Checked = False)) Then
            MsgBox("Selezionare il tipo di fatturazione olio e sansa", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' A row with this idnum means an update. No row, e.g. the proposed 58 or 0, means AddNew
        ' and a new record.
        Dim StrSQL As String = "select * from " & MyTabella & " where idnum=" & CdblX(idnum.Text)
        rs.Open(StrSQL, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        Dim Nuovorec As Boolean = False
        If rs.BOF Then
            Nuovorec = True
            rs.AddNew()
        End If
        ' Each field is filled from the first control with the same upper-cased name, searched at
        ' the form's top level and then 1, 2 and 3 containers deep. A field with no matching
        ' control keeps its stored value, or its default on a new row.
        For Each Field In rs.Fields
            Dim sa As String = UCase(Field.Name)
            ' salta campo idnum che e' autoincrement
            If Nuovorec OrElse sa <> "IDNUM" Then


                For Each ctl In Me.Controls
                    Dim sb As String = UCase(ctl.Name)
                    If sa = sb Then

                        ' Date fields take the text only if IsDate accepts it; empty or invalid
                        ' text stores Null instead of failing.
                        If Field.Type = ADODB.DataTypeEnum.adDate Or Field.Type = ADODB.DataTypeEnum.adDBTimeStamp Then
                            If IsDate(ctl.Text) Then
                                Field.Value = ctl.Text
                            Else
                                Field.Value = System.DBNull.Value
                            End If
                        Else
                            ' Numeric types go through CdblX. At these first two levels adSmallInt
                            ' is not in the list, so a smallint field matched here falls through
                            ' to the plain Text branch.
                            If Field.Type = ADODB.DataTypeEnum.adCurrency Or Field.Type = ADODB.DataTypeEnum.adDouble Or Field.Type = ADODB.DataTypeEnum.adSingle Or Field.Type = ADODB.DataTypeEnum.adInteger Then
                                Field.Value = CdblX(ctl.Text)
                            Else
                                ' A boolean field must match a RadioButton or CheckBox. Any other
                                ' control type with that name fails the CheckBox cast.
                                If Field.Type = ADODB.DataTypeEnum.adBoolean Then
                                    If TypeOf ctl Is RadioButton Then
                                        Dim r As RadioButton = CType(ctl, RadioButton)
                                        Field.Value = r.Checked
                                    Else
                                        Dim r As CheckBox = CType(ctl, CheckBox)
                                        Field.Value = r.Checked

                                    End If
                                Else
                                    Field.Value = ctl.Text
                                End If
                            End If
                        End If
                        ' Stops searching only when the match is a top-level control.
                        Exit For
                    Else
                        ' Not a top-level match, so look one level down inside this container.
                        If ctl.HasChildren Then
                            For Each c1 As Control In ctl.Controls
                                sb = UCase(c1.Name)
                                If sa = sb Then
                                    If Field.Type = ADODB.DataTypeEnum.adDate Or Field.Type = ADODB.DataTypeEnum.adDBTimeStamp Then
                                        If IsDate(c1.Text) Then
                                            Field.Value = c1.Text
                                        Else
                                            Field.Value = System.DBNull.Value
                                        End If
                                    Else
                                        If Field.Type = ADODB.DataTypeEnum.adCurrency Or Field.Type = ADODB.DataTypeEnum.adDouble Or Field.Type = ADODB.DataTypeEnum.adSingle Or Field.Type = ADODB.DataTypeEnum.adInteger Then
                                            Field.Value = CdblX(c1.Text)
                                        Else
                                            If Field.Type = ADODB.DataTypeEnum.adBoolean Then
                                                If TypeOf c1 Is RadioButton Then
                                                    Dim r As RadioButton = CType(c1, RadioButton)
                                                    Field.Value = r.Checked
                                                Else
                                                    Dim r As CheckBox = CType(c1, CheckBox)
                                                    Field.Value = r.Checked
                                                End If
                                            Else
                                                Field.Value = c1.Text
                                            End If
                                        End If
                                    End If
                                    ' Leaves only the inner loop, so the scan of the remaining
                                    ' top-level controls goes on; with unique control names
                                    ' nothing further matches.
                                    Exit For
                                Else
                                    If c1.HasChildren Then
                                        For Each c2 In c1.Controls
                                            sb = UCase(c2.Name)
                                            If sa = sb Then
                                                If Field.Type = ADODB.DataTypeEnum.adDate Or Field.Type = ADODB.DataTypeEnum.adDBTimeStamp Then
                                                    If IsDate(c2.text) Then
                                                        Field.Value = c2.Text
                                                    Else
                                                        Field.Value = System.DBNull.Value
                                                    End If
                                                Else
                                                    ' From this depth adSmallInt is also treated as
                                                    ' numeric.
                                                    If Field.Type = ADODB.DataTypeEnum.adCurrency Or Field.Type = ADODB.DataTypeEnum.adDouble Or Field.Type = ADODB.DataTypeEnum.adSingle Or Field.Type = ADODB.DataTypeEnum.adInteger Or Field.Type = ADODB.DataTypeEnum.adSmallInt Then
                                                        Field.Value = CdblX(c2.Text)
                                                    Else
                                                        If Field.Type = ADODB.DataTypeEnum.adBoolean Then
                                                            If TypeOf c2 Is RadioButton Then
                                                                Dim r As RadioButton = CType(c2, RadioButton)
                                                                Field.Value = r.Checked
                                                            Else
                                                                Dim r As CheckBox = CType(c2, CheckBox)
                                                                Field.Value = r.Checked
                                                            End If
                                                        Else
                                                            Field.Value = c2.Text
                                                        End If
                                                    End If
                                                End If
                                                Exit For
                                            Else
                                                If c2.HasChildren Then
                                                    ' The fourth and deepest level searched; a control
                                                    ' nested any deeper is never saved.
                                                    For Each c3 In c2.Controls
                                                        sb = UCase(c3.Name)
                                                        If sa = sb Then
                                                            If Field.Type = ADODB.DataTypeEnum.adDate Or Field.Type = ADODB.DataTypeEnum.adDBTimeStamp Then
                                                                If IsDate(c3.text) Then
                                                                    Field.Value = c3.Text
                                                                Else
                                                                    Field.Value = System.DBNull.Value
                                                                End If
                                                            Else
                                                                If Field.Type = ADODB.DataTypeEnum.adCurrency Or Field.Type = ADODB.DataTypeEnum.adDouble Or Field.Type = ADODB.DataTypeEnum.adSingle Or Field.Type = ADODB.DataTypeEnum.adInteger Or Field.Type = ADODB.DataTypeEnum.adSmallInt Then
                                                                    Field.Value = CdblX(c3.Text)
                                                                Else
                                                                    If Field.Type = ADODB.DataTypeEnum.adBoolean Then
                                                                        If TypeOf c3 Is RadioButton Then
                                                                            Dim r As RadioButton = CType(c3, RadioButton)
                                                                            Field.Value = r.Checked
                                                                        Else
                                                                            Dim r As CheckBox = CType(c3, CheckBox)
                                                                            Field.Value = r.Checked
                                                                        End If
                                                                    Else
                                                                        Field.Value = c3.Text
                                                                    End If
                                                                End If
                                                            End If
                                                            Exit For
                                                        End If
                                                    Next
                                                End If
                                            End If
                                        Next
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next
                ' Runs after every field, not only the socio field, and overrides whatever the
                ' name match wrote there. It stores 1 or 0, which id_TextChanged1 reads back as
                ' checked only for 1.
                rs.Fields("socio").Value = IIf(socio.Checked = True, 1, 0)
            End If
        Next
        ' Runs after the field loop, so these override the plain text copy: the code is stored
        ' upper-cased, and an empty box stores Null rather than "".
        If Not codicefiscale.Text = "" Then
            rs.Fields("CodiceFiscale").Value = UCase(codicefiscale.Text)
        Else
            rs.Fields("CodiceFiscale").Value = System.DBNull.Value
        End If

        If Not partitaiva.Text = "" Then
            rs.Fields("PartitaIva").Value = UCase(partitaiva.Text)
        Else
            rs.Fields("PartitaIva").Value = System.DBNull.Value
        End If

        ' Nothing is written to the database until this Update; every early Exit Sub above leaves
        ' the row untouched.
        rs.Update()
        rs.Close()

        ' se nuovo record e corrisponde senza codice soggetto sian lo forza
        Dim numero As Integer = CInt(CdblX(idnum.Text))
        ' An idnum of 0, e.g. an empty box, gives no key to go back to, so the newest row, the one
        ' with the highest idnum, is taken as the one just saved.
        If numero = 0 Then
            rs.Open("select * from produttori order by idnum desc", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            numero = rs.Fields("idnum").Value
            rs.Close()
        End If
        ' A row saved with codicesoggettosian 0 receives its own idnum, e.g. 58 becomes 58. A
        ' non-zero code is left alone.
        Conn.Execute("update produttori set codicesoggettosian=idnum where idnum=" & numero & " and codicesoggettosian=0")

        rs = Nothing
        Me.Close()
    End Sub
    ''' <summary>
    ''' Typing or setting idnum reloads the form. A non-zero number loads that row, and 0, empty or
    ''' non-numeric text (Val gives 0) clears the form through puliscicampi.
    ''' </summary>
    Private Sub id_TextChanged1(ByVal sender As Object, ByVal e As EventArgs) Handles idnum.TextChanged
        Dim Sql As String
        Dim rs As New ADODB.Recordset
        Dim ctl As Control
        Dim c As Control
        Dim campo As Control
        Dim campodup As String
        Dim str As String

        If Val(idnum.Text) <> 0 Then
            Sql = "select * from " & MyTabella & " where idnum=" & CdblX(idnum.Text)
            rs.Open(Sql, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' If no row has this number, the fields keep whatever they showed before.
            If rs.BOF = False Then
                LeggiCampiToForm(rs, Me)
                ' Set after LeggiCampiToForm so it wins over whatever that wrote; only a stored 1
                ' checks the box.
                socio.Checked = IIf(rs.Fields("socio").Value = 1, True, False)
                socio.Text = "Socio"
            End If
            rs.Close()
        Else
            puliscicampi(Me)
        End If

    End Sub

    Private Sub Contrada_KeyDown(sender As Object, e As KeyEventArgs) Handles contrada.KeyDown
        Dim Campo As String, tabella As String
        Dim rs As ADODB.Recordset


        ' F2 lists the distinct contrade from clienti, not from MyTabella, in the default
        ' FrmListaGen instance.
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            rs = New ADODB.Recordset
            Campo = "contrada"
            tabella = "clienti"

            rs.Open("select distinct(" & Campo & ") from " & tabella & " order by " & Campo, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            FrmListaGen.Text = "Elenco voci"

            FrmListaGen.Lista.ColumnCount = 1
            ' Room for 1000 values, trimmed below to the real count, with a Short index.
            FrmListaGen.Lista.RowCount = 1000
            FrmListaGen.Lista.Columns(0).HeaderText = Campo
            FrmListaGen.Lista.Columns(0).Width = FrmListaGen.Width
            FrmListaGen.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            Dim iii As Short = -1
            Do Until rs.EOF
                iii = iii + 1
                FrmListaGen.Lista(0, iii).Value = rs.Fields(Campo).Value
                rs.MoveNext()
            Loop
            If iii > -1 Then
                FrmListaGen.Lista.RowCount = iii + 1
                ' Show is modeless, so the form stays usable while the list is open, and a later
                ' F2 refills the same default instance.
                FrmListaGen.Show()
            End If
        End If

        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            rs = New ADODB.Recordset
            Campo = "contrada"
            tabella = "clienti"

            rs.Open("select distinct(" & Campo & ") from " & tabella & " order by " & Campo, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            FrmListaGen.Text = "Elenco voci"

            FrmListaGen.Lista.ColumnCount = 1
            FrmListaGen.Lista.RowCount = 1000
            FrmListaGen.Lista.Columns(0).HeaderText = Campo
            FrmListaGen.Lista.Columns(0).Width = FrmListaGen.Width
            FrmListaGen.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            Dim iii As Short = -1
            Do Until rs.EOF
                iii = iii + 1
                FrmListaGen.Lista(0, iii).Value = rs.Fields(Campo).Value
                rs.MoveNext()
            Loop
            If iii > -1 Then
                FrmListaGen.Lista.RowCount = iii + 1
                FrmListaGen.Show()
            End If
        End If

    End Sub
    Private Sub btnEliminaCliente_Click(sender As Object, e As EventArgs) Handles btnEliminaCliente.Click
        ' Any runtime error from here on jumps to L0 and shows a generic message.
        On Error GoTo L0
        Dim rs As New ADODB.Recordset
        ' A producer referenced by any partite row cannot be deleted.
        rs.Open("select * from partite where idproduttore=" & CdblX(idnum.Text), Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.BOF = False Then
            MsgBox("Questo produttore non può essere eliminato perchè incluso in partite", MsgBoxStyle.Critical)
            rs.Close()
            Exit Sub
        End If
        ' The default button is No, so pressing Enter cancels.
        If MsgBox("Sei sicuro di voler eliminare questo produttore e tutte le sue partite?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Attenzione") = MsgBoxResult.Yes Then
            Conn.Execute("delete * from produttori where idnum=" & CdblX(idnum.Text))
            Conn.Execute("delete * from partite where idproduttore=" & CdblX(idnum.Text))
        End If
        ' The form closes whether the user answered Yes or No.
        Me.Close()
        Exit Sub
L0:
        MsgBox("Impossibile eliminare la scheda.", MsgBoxStyle.Critical)
        Exit Sub
    End Sub
    Private Sub BtnChiudi_Click(sender As Object, e As EventArgs) Handles BtnChiudi.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Activated fires on every activation, including the return from a modal list or dialog, so
    ''' focus goes back to cognome each time.
    ''' </summary>
    Private Sub FrmAnagrafica_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' inserisco il focus sulla prima casella subito dopo l'attivazione del form. Problemi con lo stato vista
        cognome.Focus()
    End Sub

    Private Sub FrmAnagrafica_CausesValidationChanged(sender As Object, e As EventArgs) Handles MyBase.CausesValidationChanged

    End Sub

    Private Sub FrmClienti_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
    End Sub

    Private Sub FrmClienti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An empty Statoditta at load means no row was loaded, so the form is set up as new:
        ' fields cleared, next idnum proposed and defaults for state, tipologia and olive origin
        ' filled in.
        If Me.Statoditta.Text = "" Then
            puliscicampi(Me)
            Statoditta.Text = "IT-Nazionale"
            Tipologiasoggetto.Text = "OL-Olivicultore"
            Origineolive.Text = "1"
        End If

    End Sub

    ''' <summary>
    ''' Always prints a single page: a company header box, a centred title box and every label and
    ''' text box placed directly on TabPage1, copied at 1.5 times its screen position and size.
    ''' </summary>
    Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Static currentPage As Short = 0
        Static pagine As Short = -1

        Dim fnt As Font
        Dim Intlineheight As Int16
        Dim lineleft As Integer = 10
        Dim linetop As Integer = 10
        ' Called before anything is drawn, with the same sender and event arguments.
        PaginaInPunti(sender, e)

        fnt = New Font(Me.Font.FontFamily, 12, FontStyle.Regular)
        Intlineheight = fnt.Height + 3
        Dim totlineheight As Int16 = 0
        ' Calcola la linea successiva
        totlineheight = linetop

        Dim intPosition As New Point(0, 0)
        Dim skip As Int16
        Dim strappo As String = ""
        skip = lineleft

        Dim headerBox As New RectangleF()
        Dim headerPosition As New Rectangle()
        Dim drawFormat As New StringFormat(StringFormatFlags.LineLimit)
        ' Stampa testata 
        strappo = ""
        ' Company name, address and CAP/town/province come from the current row of Parametri.
        strappo = strappo & Parametri.Fields("ragione").Value
        strappo = strappo & vbCrLf
        strappo = strappo & Parametri.Fields("indirizzo").Value
        strappo = strappo & vbCrLf
        strappo = strappo & Parametri.Fields("cap").Value & " " & Parametri.Fields("Città").Value & " " & Parametri.Fields("provincia").Value

        fnt = New Font("Verdana", 14, FontStyle.Regular)
        Dim mySize As SizeF = e.Graphics.MeasureString(strappo, fnt)
        ' Create the rectangle. 
        headerBox = New RectangleF(lineleft, linetop, mySize.Width, mySize.Height)
        headerPosition = New Rectangle(CInt(headerBox.X), CInt(headerBox.Y), CInt(headerBox.Width), CInt(headerBox.Height))

        drawFormat.Alignment = StringAlignment.Near
        ' Draw the bounding rectangle.
        e.Graphics.DrawRectangle(Pens.Black, headerPosition)
        ' Draw the text within the bounding rectangle. 
        e.Graphics.DrawString(strappo, fnt, Brushes.Black, headerBox, drawFormat)

        ' Box prima intestazione fissa
        totlineheight = 200
        ' Stampa linea intestazione . Questo è il font più grande che rimane per tutte
        strappo = "Scheda cliente"

        ' The title is measured with the regular font still set from the header, then drawn in
        ' bold below.
        mySize = e.Graphics.MeasureString(strappo, fnt)
        ' Create the rectangle. 
        headerBox = New RectangleF(lineleft, totlineheight, e.MarginBounds.Width + 150, mySize.Height)
        headerPosition = New Rectangle(CInt(headerBox.X), CInt(headerBox.Y), CInt(headerBox.Width), CInt(headerBox.Height))

        drawFormat.Alignment = StringAlignment.Center
        fnt = New Font("Verdana", 14, FontStyle.Bold)

        ' Draw the bounding rectangle.
        e.Graphics.DrawRectangle(Pens.Black, headerPosition)
        ' Draw the text within the bounding rectangle. 
        e.Graphics.DrawString(strappo, fnt, Brushes.Black, headerBox, drawFormat)

        totlineheight = CInt(totlineheight) + Intlineheight
        totlineheight = CInt(totlineheight) + Intlineheight
        Dim x1 As Integer
        Dim y1 As Integer
        Dim sc As Double
        x1 = lineleft
        y1 = 230
        ' Screen coordinates are scaled by sc and offset to (10,230). A TextBox at (100,40) sized
        ' 120x20 prints at (160,290) sized 180x30.
        sc = 1.5

        ' Only direct children of TabPage1 are printed; controls inside nested containers or on
        ' other tabs are not.
        For Each c As Control In TabPage1.Controls
            If TypeOf c Is Label Or TypeOf c Is TextBox Or TypeOf c Is TestoG Then
                strappo = c.Text
                fnt = New Font("Verdana", 12, FontStyle.Regular)
                headerBox = New RectangleF(x1 + (c.Location.X * sc), y1 + (c.Location.Y * sc), c.Size.Width * sc, c.Size.Height * sc)
                headerPosition = New Rectangle(CInt(headerBox.X), CInt(headerBox.Y), CInt(headerBox.Width), CInt(headerBox.Height))
                drawFormat.Alignment = StringAlignment.Near
                If TypeOf c Is Label Then
                End If
                e.Graphics.DrawRectangle(Pens.Black, headerPosition)
                e.Graphics.DrawString(strappo, fnt, Brushes.Black, headerBox, drawFormat)
                fnt.Dispose()
            End If
            ' Date pickers print their displayed text in the control's own font.
            If TypeOf c Is DateTimePicker Then
                Dim dtp As DateTimePicker = c
                strappo = c.Text
                fnt = c.Font
                headerBox = New RectangleF(x1 + (c.Location.X * sc), y1 + (c.Location.Y * sc), c.Size.Width * sc, c.Size.Height * sc)
                headerPosition = New Rectangle(CInt(headerBox.X), CInt(headerBox.Y), CInt(headerBox.Width), CInt(headerBox.Height))
                drawFormat.Alignment = StringAlignment.Near
                drawFormat.LineAlignment = StringAlignment.Near
                e.Graphics.DrawRectangle(Pens.Black, headerPosition)
                e.Graphics.DrawRectangle(Pens.Black, headerPosition)
                Dim b As New SolidBrush(dtp.BackColor)
                e.Graphics.DrawString(strappo, fnt, Brushes.Black, headerBox, drawFormat)
                b.Dispose()
            End If
        Next
        ' A single page; nothing ever asks for a second one.
        e.HasMorePages = False
        pagine = -1

    End Sub

    Private Sub BtnStampaScheda_Click(sender As Object, e As EventArgs) Handles BtnStampaScheda.Click

        Try
            ' Print sends the document straight to the default printer in landscape without a
            ' print dialog; any printing error is shown as a message box.
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintDocument1.Print()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' The three tool-strip handlers have no Handles clause and reuse the button handlers: save,
    ''' print, and clear for a new entry.
    ''' </summary>
    Private Sub SalvaToolStripButton_Click(sender As Object, e As EventArgs)
        Salvabutt_Click_1(Salvabutt, e)
    End Sub

    Private Sub StampaToolStripButton_Click(sender As Object, e As EventArgs)
        BtnStampaScheda_Click(BtnStampaScheda, e)
    End Sub

    Private Sub NuovoToolStripButton_Click(sender As Object, e As EventArgs)
        puliscicampi(Me)
    End Sub



    Private Sub telefono_LostFocus(sender As Object, e As EventArgs) Handles telefono.LostFocus
        Dim rs As New ADODB.Recordset
        Dim Sql As String = ""
        ' Leaving telefono warns about a partita IVA already used by another row in the whole
        ' table, with no tipologia filter. It only warns; the blocking check runs at save.
        If Not partitaiva.Text = "" Then
            Sql = "select * from " & MyTabella & " where idnum<>" & CdblX(idnum.Text) & " and partitaiva='" & Rp(partitaiva.Text) & "'"
            rs.Open(Sql, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.BOF = False Then
                MsgBox("Partita iva già utilizzata nel cliente: " & rs.Fields("cognome").Value & " " & rs.Fields("nome").Value, MsgBoxStyle.Exclamation)
            Else
                rs.Close()
            End If
        End If
    End Sub
    Private Sub telefono_TextChanged(sender As Object, e As EventArgs) Handles telefono.TextChanged

    End Sub

    Private Sub codicefiscale_LostFocus(sender As Object, e As EventArgs) Handles codicefiscale.LostFocus
        Dim rs As New ADODB.Recordset
        Dim Sql As String = ""
        ' Leaving the codice fiscale box warns about another row using the same code across all
        ' tipologie; it does not block.
        If Not codicefiscale.Text = "" Then
            Sql = "select * from " & MyTabella & " where idnum<>" & CdblX(idnum.Text) & " and codicefiscale='" & Rp(codicefiscale.Text) & "'"
            rs.Open(Sql, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.BOF = False Then
                MsgBox("Codice fiscale già utilizzata nel cliente: " & rs.Fields("cognome").Value & " " & rs.Fields("nome").Value, MsgBoxStyle.Exclamation)
            Else
                rs.Close()
            End If
        End If
    End Sub
    Private Sub codicefiscale_TextChanged(sender As Object, e As EventArgs) Handles codicefiscale.TextChanged
        If Not codicefiscale.Text = "" Then
            ' Recomputed on every keystroke from the first 15 characters through CodiceContr, with
            ' the result shown in contr; an emptied box leaves the last value in contr.
            contr.Text = CodiceContr(Strings.Left(codicefiscale.Text, 15))
        End If
    End Sub
    ''' <summary>
    ''' Prefills FormCF_genera with surname, name, birth date and birthplace and opens it modally.
    ''' This method copies nothing back afterwards.
    ''' </summary>
    Private Sub CalcoloCF_Click(sender As Object, e As EventArgs) Handles CalcoloCF.Click
        Dim cf As New FormCF_genera
        cf.txtCognome.Text = cognome.Text
        cf.txtNome.Text = Nome.Text
        cf.txtDataNascita.Text = datanascita.Text
        cf.comune.Text = Luogonascita.Text
        cf.ShowDialog()
        cf.Dispose()
    End Sub
    Private Sub città_TextChanged(sender As Object, e As EventArgs) Handles città.TextChanged
        FlagChange = True
        Dim rs As New ADODB.Recordset
        If Not città.Text = "" Then
            ' Exact town match. When it is found, province and CAP are overwritten from the first
            ' row returned; with no match both are left as typed.
            rs.Open("select * from tcomuni where denominazione='" & Rp(città.Text) & "'", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.BOF = False Then
                Provincia.Text = rs.Fields("siglaProvincia").Value
                cap.Text = rs.Fields("cap").Value
            End If
            rs.Close()
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Pasting raises codicefiscale_TextChanged, so contr is recomputed at once.
        codicefiscale.Text = Clipboard.GetText
    End Sub

    Private Sub idnum_Click(sender As Object, e As EventArgs) Handles idnum.Click

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' F2 lists foreign states from statiesterialfa whose paese starts with the typed text, showing
    ''' code and country in a modal list.
    ''' </summary>
    Private Sub codicenazione_KeyDown(sender As Object, e As KeyEventArgs) Handles codicenazione.KeyDown
        Dim rs As New ADODB.Recordset, grid As FrmListaGen, i As Integer, c As Single
        Dim strsql As String, rs2 As New ADODB.Recordset
        Dim campo As String

        Dim tabella As String
        Dim stmLabel As String
        Dim condizione As String
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl


            campo = "codice"
            tabella = "statiesterialfa"
            ' The sender is cast to TextBox, so this handler must stay attached only to text
            ' boxes.
            rs.Open("select * from " & tabella & " where  paese  like '" & Rp(CType(sender, TextBox).Text) & "%' order by paese", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            grid = New FrmListaGen
            grid.Text = campo

            grid.Lista.Rows.Clear()
            grid.Lista.ColumnCount = 2
            grid.Lista.Columns(0).HeaderText = "Codice"
            grid.Lista.Columns(1).HeaderText = "Paese"

            c = 0
            i = -1
            Do Until rs.EOF
                i = i + 1
                ' Rows are added one at a time, so there is no fixed limit unlike the other pick
                ' lists.
                grid.Lista.Rows.Add()
                grid.Lista(0, i).Value = rs.Fields("codice").Value
                grid.Lista(1, i).Value = rs.Fields("paese").Value
                rs.MoveNext()
            Loop
            If i > -1 Then
                grid.ShowDialog()
                grid.Dispose()
            End If
        End If

    End Sub

    Private Sub codicenazione_TextChanged(sender As Object, e As EventArgs) Handles codicenazione.TextChanged

    End Sub

    Private Sub cap_TextChanged(sender As Object, e As EventArgs) Handles cap.TextChanged

    End Sub

    Private Sub forzainviosian_CheckedChanged(sender As Object, e As EventArgs) Handles forzainviosian.CheckedChanged
        ' CheckedChanged fires on any change, including ones made from code, so the warning
        ' appears whenever the box becomes checked.
        If forzainviosian.Checked = True Then
            MsgBox("Attenzione, questa anagrafica verrà inviata al SIAN anche senza operazioni collegate.", MsgBoxStyle.Exclamation)
        End If
    End Sub
    Private Sub Origineolive_TextChanged(sender As Object, e As EventArgs) Handles Origineolive.TextChanged

        ' The description is refreshed on every change, including the "1" set in the constructor
        ' and in Load.
        d_origineolive.Text = DescrizioneOrgineOlive(sender.text)

    End Sub

    Private Sub codicesoggettosian_DoubleClick(sender As Object, e As EventArgs) Handles codicesoggettosian.DoubleClick
        ' Double-clicking unlocks the SIAN code through a late-bound ReadOnly; it stays editable
        ' until the form closes.
        sender.readonly = False
    End Sub

    Private Sub codicesoggettosian_TextChanged(sender As Object, e As EventArgs) Handles codicesoggettosian.TextChanged

    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub

    ''' <summary>
    ''' Lists this producer's oil-register rows that have a storage container and an operation code
    ''' starting with T, then appends a blank row, a totals row and a stock row.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Dim rs As New ADODB.Recordset
        Dim grid As New FrmElenco
        Dim Sql As String
        Dim i As Integer

        With grid.griglia
            .RowCount = 0
            .ColumnCount = 0

            .Columns.Add("soggetto", "Soggetto")
            .Columns.Add("codice", "Codice operazione")
            .Columns.Add("data", "Data")
            .Columns.Add("Silos", "Silos")
            .Columns.Add("carico", "Carico")
            .Columns.Add("scarico", "Scarico")
            .Columns("carico").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("scarico").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Call LeggilarghezzaColonne(grid.griglia)
            Sql = "Select registroolio.codiceoperazione,recipientedistoccaggio,cognome,nome,oliocarico,olioscarico,operazionedata from (registroolio "
            Sql = Sql & " left JOIN RegistroOliCodici on registroolio.idcodiceoperazione=RegistroOliCodici.id)"
            Sql = Sql & " left JOIN produttori on registroolio.idproduttore=produttori.idnum"
            ' "where true" lets every following condition begin with "and".
            Sql = Sql & " where true"
            Sql = Sql & " and recipientedistoccaggio<>''"
            Sql = Sql & " and codiceoperazione like 'T%'"
            Sql = Sql & " and produttori.idnum=" & CdblX(idnum.Text)
            Sql = Sql & " ORDER BY cognome,nome,operazionedata,registroolio.id"

            rs.Open(Sql, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Dim carico As Single = 0.0
            Dim scarico As Single = 0.0
            i = -1
            Do Until rs.EOF
                i = i + 1
                .Rows.Add()
                .Item("soggetto", i).Value = rs.Fields("cognome").Value & " " & rs.Fields("nome").Value
                .Item("data", i).Value = Format(rs.Fields("operazionedata").Value, "d")
                .Item("codice", i).Value = rs.Fields("codiceoperazione").Value
                .Item("Silos", i).Value = rs.Fields("recipientedistoccaggio").Value
                ' Each value is cast to Single for display, while the running totals add the raw
                ' field values.
                .Item("carico", i).Value = CType(rs.Fields("oliocarico").Value, Single)
                .Item("scarico", i).Value = CType(rs.Fields("olioscarico").Value, Single)
                carico = carico + rs.Fields("oliocarico").Value
                scarico = scarico + rs.Fields("olioscarico").Value
                rs.MoveNext()
            Loop
            rs.Close()
            ' After the loop i is the last data row. One blank row follows, then the totals row,
            ' then "Giacenza" = carico − scarico. Loads 100 and 20 with unload 30 give totals
            ' 120/30 and Giacenza 90, and with no rows all three show 0.
            i = i + 1
            .Rows.Add()
            i = i + 1
            .Rows.Add()

            .Item("carico", i).Value = carico
            .Item("scarico", i).Value = scarico

            i = i + 1
            .Rows.Add()
            .Item("soggetto", i).Value = "Giacenza"
            .Item("carico", i).Value = carico - scarico

            grid.ShowDialog()
            grid.Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Lists every oil-register row of this producer with olive and oil quantities, then a blank
    ''' row and a totals row; it has no stock row and no container or code filter.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim rs As New ADODB.Recordset
        Dim grid As New FrmElenco
        Dim Sql As String
        Dim i As Integer

        With grid.griglia
            .RowCount = 0
            .ColumnCount = 0

            .Columns.Add("soggetto", "Soggetto")
            .Columns.Add("codice", "Codice operazione")
            .Columns.Add("data", "Data")
            .Columns.Add("olivecarico", "Olive carico")
            .Columns.Add("olivescarico", "Olive scarico")
            .Columns.Add("Silos", "Silos")
            .Columns.Add("carico", "Olio Carico")
            .Columns.Add("scarico", "Olio Scarico")
            .Columns("olivecarico").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("olivescarico").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("carico").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("scarico").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            Call LeggilarghezzaColonne(grid.griglia)
            Sql = "Select registroolio.codiceoperazione,recipientedistoccaggio,cognome,nome,olivecarico,olivescarico,oliocarico,olioscarico,operazionedata from (registroolio "
            Sql = Sql & " left JOIN RegistroOliCodici on registroolio.idcodiceoperazione=RegistroOliCodici.id)"
            Sql = Sql & " left JOIN produttori on registroolio.idproduttore=produttori.idnum"
            Sql = Sql & " where true"
            Sql = Sql & " and produttori.idnum=" & CdblX(idnum.Text)
            Sql = Sql & " ORDER BY cognome,nome,operazionedata,registroolio.id"

            rs.Open(Sql, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Totals are Single, so large sums carry Single rounding.
            Dim oliocarico As Single = 0.0
            Dim olioscarico As Single = 0.0
            Dim olivecarico As Single = 0.0
            Dim olivescarico As Single = 0.0

            i = -1
            Do Until rs.EOF
                i = i + 1
                .Rows.Add()
                .Item("soggetto", i).Value = rs.Fields("cognome").Value & " " & rs.Fields("nome").Value
                .Item("data", i).Value = Format(rs.Fields("operazionedata").Value, "d")
                .Item("codice", i).Value = rs.Fields("codiceoperazione").Value
                .Item("olivecarico", i).Value = CType(rs.Fields("olivecarico").Value, Single)
                .Item("olivescarico", i).Value = CType(rs.Fields("olivescarico").Value, Single)
                .Item("Silos", i).Value = rs.Fields("recipientedistoccaggio").Value
                .Item("carico", i).Value = CType(rs.Fields("oliocarico").Value, Single)
                .Item("scarico", i).Value = CType(rs.Fields("olioscarico").Value, Single)
                oliocarico = oliocarico + rs.Fields("oliocarico").Value
                olioscarico = olioscarico + rs.Fields("olioscarico").Value
                olivecarico = olivecarico + rs.Fields("olivecarico").Value
                olivescarico = olivescarico + rs.Fields("olivescarico").Value
                rs.MoveNext()
            Loop
            rs.Close()
            ' Same layout as the movements list: with the last data row at index 5, row 6 stays
            ' blank and row 7 holds the four totals.
            i = i + 1
            .Rows.Add()
            i = i + 1
            .Rows.Add()

            .Item("carico", i).Value = oliocarico
            .Item("scarico", i).Value = olioscarico
            .Item("olivecarico", i).Value = olivecarico
            .Item("olivescarico", i).Value = olivescarico

            grid.ShowDialog()
            grid.Dispose()
        End With
    End Sub

End Class
