''' <summary>
''' Lets the user view and edit the rows of the table named in MyTabella through a grid and a set of
''' edit controls whose names match the table's column names. RiempiGriglia loads every row into
''' Griglia, ordered by tipo. Double-clicking a row copies its hidden id into Id, and Id_TextChanged
''' then reads that record into the same-named controls. btn_salva writes those controls back,
''' inserting a new row when the id matches nothing, and then clears the fields and reloads the
''' grid. frm_elimina deletes the grid's current row, and column widths are restored on load and
''' saved whenever one changes.
''' </summary>
Public Class Frmprogressivi
    ''' <summary>
    ''' Table name built into the load, save and delete queries. The customer lookup and the BUONI
    ''' routine use their own fixed tables and are not affected by it.
    ''' </summary>
    Dim MyTabella As String = "progressivi1"

    ''' <summary>
    ''' Escape closes the form straight away, without saving.
    ''' </summary>
    Private Sub FrmUtenti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' The grid is filled first, so the six columns RiempiGriglia creates exist before
    ''' LeggilarghezzaColonne is applied to them.
    ''' </summary>
    Private Sub FrmUtenti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        RiempiGriglia()
        LeggilarghezzaColonne(Griglia)
    End Sub

    ''' <summary>
    ''' Recursively blanks every TextBox or Oleificio.TestoG at any depth, while checkboxes and
    ''' other controls keep their values. Id is one of the cleared boxes, so calling this on Me
    ''' raises Id_TextChanged with empty text, which loads nothing and only moves focus to Lettera.
    ''' </summary>
    Public Sub puliscicampi(ByVal Container As Control)
        Dim ControlText As Control
        For Each Ctl As Control In Container.Controls
            If TypeOf Ctl Is TextBox Or TypeOf Ctl Is Oleificio.TestoG Then
                ControlText = Ctl
                ControlText.Text = ""
            End If
            ' Recursing into any control that has children reaches text boxes placed inside panels
            ' or group boxes.
            If Ctl.HasChildren Then
                puliscicampi(Ctl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch on each call, so it is safe to call after every save or
    ''' delete.
    ''' </summary>
    Public Sub RiempiGriglia()
        Dim rs As New ADODB.Recordset
        Dim Query As String
        Griglia.Rows.Clear()
        Griglia.RowCount = 0

        Griglia.ColumnCount = 6
        Griglia.Columns.Item(0).HeaderText = ""
        Griglia.Columns.Item(1).HeaderText = "Tipo"
        Griglia.Columns.Item(2).HeaderText = "Lettera"
        Griglia.Columns.Item(3).HeaderText = "Numero"
        Griglia.Columns.Item(4).HeaderText = "Prezzo U."
        Griglia.Columns.Item(5).HeaderText = "Aliquota"

        ' Column 0 holds the record id, which stays hidden but is read by the double-click and
        ' delete handlers.
        Griglia.Columns.Item(0).Visible = False
        Query = "select *  from " & MyTabella


        ' The constant condition keeps every row, so the grid always shows the whole table.
        Query &= " where true "

        Query &= " order by tipo"
        rs.Open(Query, Conn, 3, 3)
        Dim importo, imponibile As Decimal
        ' Riga starts at -1 and is raised before each Add, so it always equals the index of the
        ' row just added: the first record goes to row 0.
        Dim Riga As Integer = -1
        While rs.EOF = False
            Riga = Riga + 1
            Griglia.Rows.Add()
            Griglia.Item(0, Riga).Value = rs.Fields("id").Value
            Griglia.Item(1, Riga).Value = rs.Fields("tipo").Value
            Griglia.Item(2, Riga).Value = rs.Fields("lettera").Value
            Griglia.Item(3, Riga).Value = rs.Fields("numero").Value
            Griglia.Item(4, Riga).Value = rs.Fields("prezzo").Value
            Griglia.Item(5, Riga).Value = rs.Fields("aliquota").Value
            rs.MoveNext()
        End While
        rs.Close()
    End Sub

    ''' <summary>
    ''' Same field-by-name save as btn_salva, but without the tipo check, and afterwards focus goes
    ''' to Numero.
    ''' </summary>
    Private Sub SalvaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rs As New ADODB.Recordset
        Dim Query As String
        Query = "select * from " & MyTabella & " where id=" & CdblX(Id.Text)
        rs.Open(Query, Conn, 3, 3)
        ' An empty result means no row has this id, so AddNew turns the save into an insert.
        If rs.BOF Then
            rs.AddNew()
        End If
        For Each fld As ADODB.Field In rs.Fields
            Dim NomeCampoRecordset As String = UCase(fld.Name)
            Dim nomecontrollo As String
            Dim controllo As Control
            ' The ID field is never written from the form, so an existing key is kept and a new
            ' one is left to the database.
            If NomeCampoRecordset = "ID" Then
            Else
                ' Only direct children of the form are searched, so a control nested in a panel is
                ' not matched here, unlike in puliscicampi.
                For Each controllo In Me.Controls()
                    nomecontrollo = UCase(controllo.Name)
                    If NomeCampoRecordset = nomecontrollo Then
                        ' For date fields, text that IsDate rejects, including empty text, is
                        ' stored as DBNull.
                        If fld.Type = ADODB.DataTypeEnum.adDate Or fld.Type = ADODB.DataTypeEnum.adDBTimeStamp Then
                            If IsDate(controllo.Text) Then
                                fld.Value = controllo.Text
                            Else
                                fld.Value = DBNull.Value
                            End If
                        ElseIf fld.Type = ADODB.DataTypeEnum.adCurrency Or fld.Type = ADODB.DataTypeEnum.adDouble Or fld.Type = ADODB.DataTypeEnum.adSingle Or fld.Type = ADODB.DataTypeEnum.adInteger Or fld.Type = ADODB.DataTypeEnum.adSmallInt Then
                            fld.Value = CdblX(controllo.Text)
                        ElseIf fld.Type = ADODB.DataTypeEnum.adBoolean Then
                            Dim chk As CheckBox
                            chk = controllo
                            fld.Value = chk.Checked
                        Else
                            fld.Value = controllo.Text
                        End If
                        ' Stops at the first control whose upper-cased name equals the field name.
                        Exit For
                    End If
                Next
            End If
        Next
        rs.Update()
        rs = Nothing
        puliscicampi(Me)

        RiempiGriglia()
        Numero.Focus()
    End Sub

    ''' <summary>
    ''' Runs on every change to Id, including typing and clearing. A value whose Val is 0 skips the
    ''' query entirely.
    ''' </summary>
    Private Sub Id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Id.TextChanged
        Dim rs As New ADODB.Recordset
        Dim Query As String
        If Val(Id.Text) <> 0 Then
            Query = "select * from " & MyTabella & " where id=" & CdblX(Id.Text)
            rs.Open(Query, Conn, 3, 3)
            If Not rs.BOF Then
                For Each fld As ADODB.Field In rs.Fields
                    Dim NomeCampoRecordset As String = UCase(fld.Name)
                    Dim nomecontrollo As String
                    Dim controllo As Control
                    For Each controllo In Me.Controls()
                        nomecontrollo = UCase(controllo.Name)
                        ' Field and control names are compared upper-cased, so the matching is
                        ' case-insensitive; fields with no matching control are ignored.
                        If NomeCampoRecordset = nomecontrollo Then
                            Dim ctl As Control
                            ctl = controllo
                            ' Fields whose ADO Type is 1 are shown as 1 or 0, depending on the
                            ' NullotoVuoto result. All other fields are shown as text with
                            ' trailing spaces removed.
                            If fld.Type = 1 Then
                                ctl.Text = IIf(NullotoVuoto(fld.Value), 1, 0)
                            Else
                                ctl.Text = RTrim(NullotoVuoto(fld.Value))
                            End If
                            Exit For
                        End If
                    Next
                Next
            End If
            rs.Close()
        End If
        ' Focus moves to Lettera whether or not a record was found.
        Lettera.Focus()
    End Sub

    Private Sub StampaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Griglia_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellDoubleClick
        ' A double-click on the header row arrives with RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Setting Id raises Id_TextChanged, which performs the actual load of the record.
        Id.Text = Griglia.Item(0, e.RowIndex).Value
        Lettera.Focus()
    End Sub

    Private Sub Griglia_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellContentClick

    End Sub

    ''' <summary>
    ''' Each width change is written through ScriviLarghezzaColonne, so the layout persists across
    ''' openings of the form.
    ''' </summary>
    Private Sub Griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles Griglia.ColumnWidthChanged
        ScriviLarghezzaColonne(Griglia)
    End Sub


    Private Sub f_idcliente_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub f_idcliente_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    ''' <summary>
    ''' F2 in tipo or Lettera opens a customer list filtered by the typed prefix. Before the list
    ''' opens, the focused control is stored in ActControl.
    ''' </summary>
    Private Sub idcliente_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tipo.KeyDown, Lettera.KeyDown
        Dim rs As New ADODB.Recordset
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            ' Numeric text is cleared first, so the nominativo LIKE search runs with an empty
            ' prefix and lists all customers.
            If IsNumeric(sender.text) Then
                sender.text = ""

            End If
            Dim lFrmLista As New FrmListaGen
            lFrmLista.Text = "Elenco clienti"
            Dim dg As DataGridView = lFrmLista.Lista
            dg.Rows.Clear()
            dg.ColumnCount = 3
            dg.Columns.Item(1).HeaderText = "Nominativo"
            dg.Columns.Item(2).HeaderText = "Città"
            dg.Columns.Item(0).Visible = False
            dg.Columns(1).Width = 200
            dg.Columns(2).Width = 200
            Dim query As String = "select * from clienti where 1=1 "
            query &= " and nominativo like '" & Rp(sender.Text) & "%'"
            query &= " order by nominativo"
            rs.Open(query, Conn, 3, 3)
            Dim riga As Integer = -1
            While rs.EOF = False
                riga = riga + 1
                dg.Rows.Add()
                dg.Item(0, riga).Value = rs.Fields("id").Value
                dg.Item(1, riga).Value = NullotoVuoto(rs.Fields("nominativo").Value)
                dg.Item(2, riga).Value = rs.Fields("città").Value
                rs.MoveNext()
            End While
            rs.Close()
            ' When nothing matches, the list form is disposed without being shown.
            If riga = -1 Then
                lFrmLista.Dispose()
                Exit Sub
            End If
            lFrmLista.ShowDialog()
            lFrmLista.Dispose()
            dg = Nothing
        End If
    End Sub

    Private Sub btn_salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_salva.Click
        Dim rs As New ADODB.Recordset
        Dim Query As String
        ' tipo is the only required field; an empty value blocks the save and returns focus to it.
        If tipo.Text = "" Then
            MsgBox("Tipo non corretto", vbExclamation)
            tipo.Focus()
            Exit Sub
        End If
        ' With Id empty, the query finds no row, so the values are saved as a new record.
        Query = "select * from " & MyTabella & " where id=" & CdblX(Id.Text)
        rs.Open(Query, Conn, 3, 3)
        If rs.BOF Then
            rs.AddNew()
        End If
        For Each fld As ADODB.Field In rs.Fields
            Dim NomeCampoRecordset As String = UCase(fld.Name)
            Dim nomecontrollo As String
            Dim controllo As Control
            If NomeCampoRecordset = "ID" Then
            Else
                For Each controllo In Me.Controls()
                    nomecontrollo = UCase(controllo.Name)
                    If NomeCampoRecordset = nomecontrollo Then
                        If fld.Type = ADODB.DataTypeEnum.adDate Or fld.Type = ADODB.DataTypeEnum.adDBTimeStamp Then
                            If IsDate(controllo.Text) Then
                                fld.Value = controllo.Text
                            Else
                                fld.Value = DBNull.Value
                            End If
                        ElseIf fld.Type = ADODB.DataTypeEnum.adCurrency Or fld.Type = ADODB.DataTypeEnum.adDouble Or fld.Type = ADODB.DataTypeEnum.adSingle Or fld.Type = ADODB.DataTypeEnum.adInteger Or fld.Type = ADODB.DataTypeEnum.adSmallInt Then
                            fld.Value = CdblX(controllo.Text)
                        ElseIf fld.Type = ADODB.DataTypeEnum.adBoolean Then
                            Dim chk As CheckBox
                            chk = controllo
                            fld.Value = chk.Checked
                        Else
                            fld.Value = controllo.Text
                        End If
                        Exit For
                    End If
                Next
            End If
        Next
        rs.Update()
        rs.Close()
        ' Id is cleared before puliscicampi, so the next save is an insert unless another row is
        ' double-clicked. The resulting TextChanged loads nothing.
        Id.Text = ""
        puliscicampi(Me)

        RiempiGriglia()
        Lettera.Focus()
        rs = Nothing
    End Sub

    Private Sub frm_elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frm_elimina.Click
        If MsgBox("Attenzione, eliminare la riga corrente?", MsgBoxStyle.YesNo + vbQuestion) = MsgBoxResult.Yes Then
            ' The id is taken from the grid's current row, not from the Id box, so the highlighted
            ' row is deleted even if the fields show a different record.
            Dim Query As String = "delete * from " & MyTabella & " where id=" & CdblX(Griglia.CurrentRow.Cells(0).Value)
            Conn.Execute(Query)
            puliscicampi(Me)

            RiempiGriglia()
        End If
    End Sub

    Private Sub btn_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Builds tab-separated lines, each ending in CRLF, for grid rows whose Numero column is
    ''' non-zero. It puts that value both in the description text and in the last column, then
    ''' replaces the clipboard contents with the result.
    ''' </summary>
    Private Sub btn_copia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim testo As String = ""
        For i = 1 To (Griglia.RowCount - 1 - 3)
            If CdblX(Griglia.Item(3, i).Value) <> 0 Then
                testo &= "00007" & vbTab
                testo &= "Gasolio per autotr. S. 0.35% " & Griglia.Item(3, i).Value & vbTab
                testo &= "NR" & vbTab
                testo &= "1" & vbTab
                testo &= Griglia.Item(3, i).Value & vbTab

                testo &= vbCrLf
            End If
        Next
        Clipboard.Clear()
        Clipboard.SetText(testo)
    End Sub


    ''' <summary>
    ''' For each grid row with a non-zero id in column 0, reads the BUONI row with that id. If its
    ''' importo is positive, it adds a matching BUONI row with the amount negated (for example, 50
    ''' becomes -50), dated today, with the original date as dataemissione and idemissione set to
    ''' the original id, and then stamps dataincasso with today's date on the original row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If MsgBox("Sei sicuro di voler incassare le partite elencate?", vbQuestion + vbYesNo) = vbNo Then
        Else
            Dim rs As New ADODB.Recordset
            Dim rs1 As New ADODB.Recordset
            rs.Open("select * from BUONI", Conn, 3, 3)
            For i = 1 To (Griglia.RowCount - 1)
                If CdblX(Griglia.Item(0, i).Value) = 0 Then
                Else
                    rs1.Open("select * from BUONI where id=" & CdblX(Griglia.Item(0, i).Value), Conn, 3, 3)
                    ' Rows with zero or negative importo get no new row and no dataincasso.
                    If rs1.Fields("importo").Value > 0 Then
                        rs.AddNew()
                        rs.Fields("IdCliente").Value = rs1.Fields("IdCliente").Value
                        rs.Fields("Data").Value = Today
                        rs.Fields("dataemissione").Value = rs1.Fields("Data").Value
                        rs.Fields("importo").Value = rs1.Fields("importo").Value * -1
                        rs.Fields("idemissione").Value = rs1.Fields("Id").Value
                        rs.Update()
                        rs1.Fields("dataincasso").Value = Today
                        rs1.Update()
                    End If
                    rs1.Close()
                End If
            Next
            rs.Close()
            MsgBox("Operazione completata", vbInformation)
            RiempiGriglia()
        End If
    End Sub

    ''' <summary>
    ''' Copies the headers, cell styles, visibility and values into FrmElenco's grid, so the id
    ''' column stays hidden there too. That form is shown modally and disposed when it closes.
    ''' </summary>
    Private Sub btn_stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim f As New FrmElenco
        f.griglia.RowCount = Griglia.RowCount
        f.griglia.ColumnCount = Griglia.ColumnCount
        For i = 0 To Griglia.ColumnCount - 1
            f.griglia.Columns(i).HeaderText = Griglia.Columns(i).HeaderText
            f.griglia.Columns(i).DefaultCellStyle = Griglia.Columns(i).DefaultCellStyle
            f.griglia.Columns(i).Visible = Griglia.Columns(i).Visible
        Next
        For i = 0 To Griglia.RowCount - 1
            For j = 0 To Griglia.ColumnCount - 1
                f.griglia.Item(j, i).Value = Griglia.Item(j, i).Value
            Next


        Next

        f.ShowDialog()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' RiempiGriglia applies no filter, so the reload shows the whole table whatever text is typed.
    ''' </summary>
    Private Sub f_nominativo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RiempiGriglia()
    End Sub

End Class
