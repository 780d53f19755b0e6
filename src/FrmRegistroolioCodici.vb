' Maintains the RegistroOliCodici table: a grid lists its codes, and a set of edit controls shows
' and saves one record at a time. Double-clicking a grid row puts that row's id into Id.Text, and
' Id_TextChanged then copies each field into the top-level control with the same name, ignoring
' case. Saving walks the same name mapping in reverse, updating the row whose id is in Id.Text or
' adding a new one when none matches. Id.Text is the shared key between these steps, and each save
' or delete ends by clearing the controls and reloading the grid so the list stays current.
Imports ADODB

Public Class FrmRegistroolioCodici
    Dim MyTabella As String = "RegistroOliCodici"

    Private Sub FrmUtenti_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' The grid is filled before the saved widths are applied, because RiempiGriglia sets
    ''' ColumnCount and the columns must exist before widths can be set on them.
    ''' </summary>
    Private Sub FrmUtenti_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        RiempiGriglia()
        LeggilarghezzaColonne(Griglia)
    End Sub
    ''' <summary>
    ''' Walks the control tree recursively, so TextBox and TestoG controls inside panels or group
    ''' boxes are cleared too. Only their Text is reset, which leaves check boxes and other control
    ''' types unchanged.
    ''' </summary>
    Public Sub puliscicampi(ByVal Container As Control)
        Dim ctrl As Control
        For Each ctrl In Container.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is TestoG Then
                Dim campo As Control
                campo = ctrl
                campo.Text = ""
            End If
            If ctrl.HasChildren Then
                puliscicampi(ctrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch on every call. Column 0 holds the hidden record id, which the
    ''' double-click and delete handlers read back by index, so the column order here must stay in
    ''' step with them.
    ''' </summary>
    Sub RiempiGriglia()
        Dim LocalRs As New ADODB.Recordset
        Dim sqls As String
        Dim mt, MyTot As Decimal, Riga As Integer
        Griglia.Rows.Clear()
        Griglia.RowCount = 0
        Griglia.ColumnCount = 5

        Griglia.Columns(0).HeaderText = "" 'id
        Griglia.Columns(1).HeaderText = "Codice"
        Griglia.Columns(2).HeaderText = "Descrizione"
        Griglia.Columns(3).HeaderText = "Campi"
        Griglia.Columns(4).HeaderText = "Categoria"

        Griglia.Columns(0).Visible = False

        ' The constant "where true" lets the optional filter always be appended with " and ".
        sqls = "select * from " & MyTabella & " where true"
        ' Exact match on codice, not a prefix search. An empty filter lists every code.
        If Filtro.Text <> "" Then sqls = sqls & " and codice='" & mylibreria.Rp(Filtro.Text) & "'"
        sqls = sqls & " order by codice"
        LocalRs.Open(sqls, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        mt = 0
        MyTot = 0
        ' Riga starts at -1 and is raised before each Rows.Add, so it always equals the index of
        ' the row just added; with three records it takes the values 0, 1 and 2.
        Riga = -1
        Do While Not LocalRs.EOF
            Riga = Riga + 1
            Griglia.Rows.Add()
            Griglia(0, Riga).Value = LocalRs.Fields("id").Value
            Griglia(1, Riga).Value = LocalRs.Fields("codice").Value
            Griglia(2, Riga).Value = LocalRs.Fields("descrizione").Value
            Griglia(3, Riga).Value = LocalRs.Fields("campiobbligatori").Value
            Griglia(4, Riga).Value = LocalRs.Fields("categoriaolio").Value
            LocalRs.MoveNext()
        Loop
        LocalRs.Close()
    End Sub

    Private Sub SalvaToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim LocalRs As New ADODB.Recordset
        Dim testo As String, Nome As String, Nome2 As String

        testo = "select * from " & MyTabella & " where id=" & CdblX(Id.Text)
        LocalRs.Open(testo, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If LocalRs.BOF Then LocalRs.AddNew()
        For Each ifield As Field In LocalRs.Fields
            Nome = UCase(ifield.Name)
            If Nome = "ID" Then Continue For
            For Each ctrl As Control In Me.Controls
                Nome2 = UCase(ctrl.Name)
                If Nome = Nome2 Then
                    If ifield.Type = ADODB.DataTypeEnum.adDate Or ifield.Type = ADODB.DataTypeEnum.adDBTimeStamp Then
                        If IsDate(ctrl.Text) Then
                            ifield.Value = ctrl.Text
                        Else
                            ifield.Value = DBNull.Value
                        End If
                    ElseIf ifield.Type = ADODB.DataTypeEnum.adCurrency Or ifield.Type = ADODB.DataTypeEnum.adDouble Or ifield.Type = ADODB.DataTypeEnum.adSingle Or ifield.Type = ADODB.DataTypeEnum.adInteger Or ifield.Type = ADODB.DataTypeEnum.adSmallInt Then
                        ifield.Value = CdblX(ctrl.Text)
                    ElseIf ifield.Type = ADODB.DataTypeEnum.adBoolean Then
                        Dim ck As CheckBox
                        ck = ctrl
                        ifield.Value = ck.Checked
                    Else
                        ifield.Value = ctrl.Text
                    End If
                    Exit For
                End If
            Next
        Next

        LocalRs.Update()
        LocalRs = Nothing

        puliscicampi(Me)

        RiempiGriglia()

        Campiobbligatori.Focus()
    End Sub

    ''' <summary>
    ''' Any text that Val reads as 0, such as an empty box or letters, loads nothing but still moves
    ''' focus to descrizione. Only Me.Controls is searched, so a field whose control sits inside a
    ''' container is not filled, unlike the recursive clearing in puliscicampi.
    ''' </summary>
    Private Sub Id_TextChanged(sender As System.Object, e As System.EventArgs) Handles Id.TextChanged
        Dim LocalRs As New ADODB.Recordset, Nome As String, sqls As String
        If Val(Id.Text) <> 0 Then
            sqls = "select * from " & MyTabella & " where id=" & CdblX(Id.Text)
            LocalRs.Open(sqls, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If Not LocalRs.BOF Then
                For Each campo As Field In LocalRs.Fields
                    Nome = UCase(campo.Name)
                    For Each ctrl As Control In Me.Controls
                        If Nome = UCase(ctrl.Name) Then
                            Dim caz As Control
                            caz = ctrl
                            ' A boolean field must map to a CheckBox, because the assignment to ck
                            ' fails at run time for any other control type.
                            If campo.Type = ADODB.DataTypeEnum.adBoolean Then
                                Dim ck As New CheckBox
                                ck = caz
                                ck.Checked = IIf(NullotoVuoto(campo.Value), True, False)
                            Else
                                caz.Text = RTrim(NullotoVuoto(campo.Value))
                            End If
                            Exit For
                        End If
                    Next
                Next
            End If
            LocalRs.Close()
        End If
        descrizione.Focus()
    End Sub

    ''' <summary>
    ''' Row index -1 is the header row, so double-clicks there are ignored. Setting Id.Text raises
    ''' Id_TextChanged, which does the actual loading; if the same id is already shown, the text
    ''' does not change and the record is not reloaded.
    ''' </summary>
    Private Sub Griglia_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Id.Text = Griglia(0, e.RowIndex).Value
        descrizione.Focus()
    End Sub

    Private Sub StampaToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Griglia_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellContentClick

    End Sub

    ''' <summary>
    ''' Widths are written out on every single change, so dragging a column saves them repeatedly.
    ''' </summary>
    Private Sub Griglia_ColumnWidthChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles Griglia.ColumnWidthChanged
        ScriviLarghezzaColonne(Griglia)
    End Sub

    Private Sub f_idcliente_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub f_idcliente_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    ''' <summary>
    ''' Pressing F2 in descrizione opens a client picker filtered by name prefix. Numeric text is
    ''' cleared first, and an empty prefix gives the pattern '%', which matches every non-null name.
    ''' When no client matches, the method returns before the list is shown.
    ''' </summary>
    Private Sub idcliente_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles descrizione.KeyDown
        Dim LocalRs As New ADODB.Recordset
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            If IsNumeric(sender.text) Then sender.text = ""
            Dim addListe As New FrmListaGen
            addListe.Text = "Elenco clienti"
            With addListe.Lista
                .Rows.Clear()
                .ColumnCount = 3
                .Columns(1).HeaderText = "Nominativo"
                .Columns(2).HeaderText = "Città"
                .Columns(0).Visible = False


                .Columns(1).Width = 200
                .Columns(2).Width = 200


                Dim sqls As String = "select * from clienti where 1=1 "
                sqls = sqls & " and nominativo like '" & Rp(sender.Text) & "%'"
                sqls = sqls & " order by nominativo"
                LocalRs.Open(sqls, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                Dim Riga As Integer = -1
                Do While Not LocalRs.EOF
                    Riga = Riga + 1
                    .Rows.Add()
                    .Item(0, Riga).Value = LocalRs.Fields("id").Value
                    .Item(1, Riga).Value = NullotoVuoto(LocalRs.Fields("nominativo").Value)
                    ' Column 0 receives the client id and stays hidden; only the name and city are
                    ' visible in the picker.
                    .Item(2, Riga).Value = LocalRs.Fields("città").Value

                    LocalRs.MoveNext()
                Loop
                LocalRs.Close()
                If Riga = -1 Then Exit Sub
                addListe.ShowDialog()
                addListe.Dispose()
            End With
        End If

    End Sub

    ''' <summary>
    ''' A code is required before anything is written. The record is found by the id in Id.Text;
    ''' when the query returns no row, BOF is true and AddNew starts an insert instead of an update.
    ''' </summary>
    Private Sub btn_salva_Click(sender As System.Object, e As System.EventArgs) Handles btn_salva.Click
        Dim LocalRs As New ADODB.Recordset
        Dim testo As String, Nome As String, Nome2 As String

        If Codice.Text = "" Then
            MsgBox("Codice non corretto", MsgBoxStyle.Exclamation)
            Codice.Focus()
            Exit Sub
        End If

        testo = "select * from " & MyTabella & " where id=" & CdblX(Id.Text)
        LocalRs.Open(testo, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If LocalRs.BOF Then LocalRs.AddNew()
        ' Each field except ID takes its value from the first top-level control with the same
        ' name, compared case-insensitively. Fields with no matching control keep their current
        ' value on update, or the database default on insert.
        For Each ifield As Field In LocalRs.Fields
            Nome = UCase(ifield.Name)
            If Nome = "ID" Then Continue For
            For Each ctrl As Control In Me.Controls
                Nome2 = UCase(ctrl.Name)
                If Nome = Nome2 Then
                    ' Date text that IsDate rejects is stored as a null, not as an error; for
                    ' example "31/02" saves an empty date.
                    If ifield.Type = ADODB.DataTypeEnum.adDate Or ifield.Type = ADODB.DataTypeEnum.adDBTimeStamp Then
                        If IsDate(ctrl.Text) Then
                            ifield.Value = ctrl.Text
                        Else
                            ifield.Value = DBNull.Value
                        End If
                    ElseIf ifield.Type = ADODB.DataTypeEnum.adCurrency Or ifield.Type = ADODB.DataTypeEnum.adDouble Or ifield.Type = ADODB.DataTypeEnum.adSingle Or ifield.Type = ADODB.DataTypeEnum.adInteger Or ifield.Type = ADODB.DataTypeEnum.adSmallInt Then
                        ifield.Value = CdblX(ctrl.Text)
                    ElseIf ifield.Type = ADODB.DataTypeEnum.adBoolean Then
                        Dim ck As CheckBox
                        ck = ctrl
                        ifield.Value = ck.Checked
                    Else
                        ifield.Value = ctrl.Text
                    End If
                    Exit For
                End If
            Next
        Next

        LocalRs.Update()
        LocalRs.Close()
        ' Id is cleared before the other fields so that the next save inserts a new record instead
        ' of overwriting the one just saved.
        Id.Text = ""
        puliscicampi(Me)

        RiempiGriglia()

        Codice.Focus()

        LocalRs = Nothing
    End Sub

    ''' <summary>
    ''' The user confirms before the current row is checked, so with no row selected the question is
    ''' still asked but nothing is deleted. The id comes from hidden column 0 of the selected grid
    ''' row, not from Id.Text.
    ''' </summary>
    Private Sub frm_elimina_Click(sender As System.Object, e As System.EventArgs) Handles frm_elimina.Click
        If MsgBox("Attenzione, eliminare la riga corrente?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        If Griglia.CurrentRow Is Nothing Then Exit Sub
        Conn.Execute("delete * from " & MyTabella & " where id=" & CdblX(Griglia.CurrentRow.Cells(0).Value))
        puliscicampi(Me)
        RiempiGriglia()

    End Sub

    Private Sub btn_chiudi_Click(sender As System.Object, e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub
    Private Sub btn_copia_Click(sender As System.Object, e As System.EventArgs)
        Dim s As String = ""
        For i As Integer = 1 To Griglia.RowCount - 1 - 3
            If CdblX(Griglia(3, i).Value) <> 0 Then
                s = s & "00007" & vbTab
                s = s & "Gasolio per autotr. S. 0.35% " & Griglia(3, i).Value & vbTab
                s = s & "NR" & vbTab
                s = s & 1 & vbTab
                s = s & Griglia(3, i).Value & vbTab
                s = s & vbCrLf
            End If
        Next
        Clipboard.Clear()
        Clipboard.SetText(s)

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        If MsgBox("Sei sicuro di voler incassare le partite elencate?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Dim LRs As New ADODB.Recordset
        Dim lrsEmissione As New ADODB.Recordset
        LRs.Open("select * from BUONI", Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        For i As Integer = 1 To Griglia.RowCount - 1
            If Not CdblX(Griglia(0, i).Value) = 0 Then
                lrsEmissione.Open("select * from BUONI where id=" & CdblX(Griglia(0, i).Value), Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If lrsEmissione.Fields("importo").Value > 0 Then
                    LRs.AddNew()
                    LRs.Fields("IdCliente").Value = lrsEmissione.Fields("IdCliente").Value
                    LRs.Fields("Data").Value = Today
                    LRs.Fields("dataemissione").Value = lrsEmissione.Fields("Data").Value
                    LRs.Fields("importo").Value = lrsEmissione.Fields("importo").Value * -1
                    LRs.Fields("idemissione").Value = lrsEmissione.Fields("Id").Value
                    LRs.Update()
                    lrsEmissione.Fields("dataincasso").Value = Today
                    lrsEmissione.Update()
                End If
                lrsEmissione.Close()
            End If
        Next
        LRs.Close()
        MsgBox("Operazione completata", MsgBoxStyle.Information)
        RiempiGriglia()
    End Sub

    Private Sub btn_stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim v As New FrmElenco
        v.griglia.RowCount = Griglia.RowCount
        v.griglia.ColumnCount = Griglia.ColumnCount
        For i As Integer = 0 To Griglia.ColumnCount - 1
            v.griglia.Columns(i).HeaderText = Griglia.Columns(i).HeaderText
            v.griglia.Columns(i).DefaultCellStyle = Griglia.Columns(i).DefaultCellStyle
            v.griglia.Columns(i).Visible = Griglia.Columns(i).Visible
        Next
        For i As Integer = 0 To Griglia.RowCount - 1
            For j As Integer = 0 To Griglia.ColumnCount - 1
                v.griglia(j, i).Value = Griglia(j, i).Value
            Next
        Next

        v.ShowDialog()
        v.Dispose()
    End Sub

    ''' <summary>
    ''' The grid is queried again on every keystroke. Because the filter is an exact match on
    ''' codice, the list stays empty until a complete code has been typed, and it lists every code
    ''' again once the box is emptied.
    ''' </summary>
    Private Sub f_nominativo_TextChanged(sender As System.Object, e As System.EventArgs) Handles Filtro.TextChanged
        RiempiGriglia()
    End Sub

    ''' <summary>
    ''' Copies the current grid contents, including any filter in effect, into a FrmElenco window
    ''' shown modally, and disposes that window once it closes.
    ''' </summary>
    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim v As New FrmElenco
        DuplicaGriglia(Griglia, v.griglia)
        v.ShowDialog()
        v.Dispose()
    End Sub

    ''' <summary>
    ''' Only the key is cleared; the edit fields keep their text, so the next save no longer looks
    ''' up the previously loaded id, and Id_TextChanged does not reload anything because the new
    ''' value reads as 0.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Id.Text = ""
    End Sub
End Class
