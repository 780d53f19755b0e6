' Edits rows of the contabilità table through ADODB. The form shows the twenty newest rows in a
' grid, loads a row into its controls when that row's id lands in the Id box, and writes the
' controls back on save. Both loading and saving pair recordset fields with form controls by
' matching names case-insensitively, so a field reaches the screen only if a top-level control has
' its name. MyFlagCambiato tracks unsaved typing and drives the save prompt on close. F2 in the
' conto or clifor box lists matching distinct values from the same table, and a PrintPage handler
' draws the grid page by page.
Imports ADODB
Public Class FrmContabilita
    ''' <summary>
    ''' Table name used by the load, save, delete and F2 searches. The autocomplete and grid queries
    ''' write the same name out literally, so renaming the table means changing both.
    ''' </summary>
    Dim MyTabella As String = "contabilità"
    ''' <summary>
    ''' Set to True once a key is typed on the form. It is cleared on load, after a save and when
    ''' the fields are cleared, and it is checked on closing to decide whether to offer a save.
    ''' </summary>
    Dim MyFlagCambiato As Boolean


    ''' <summary>
    ''' Column widths are written before the save prompt, so they are kept even when the user
    ''' declines to save.
    ''' </summary>
    Private Sub FrmContabilita_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ScriviLarghezzaColonne(griglia)
        If MyFlagCambiato Then
            If MsgBox("Salvare le modifiche?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Runs the same handler as the toolbar button, including its date check and its
                ' refresh of the grid and suggestions.
                Call Me.SalvaToolStripButton_Click(Me.SalvaToolStripButton, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub FrmUtenti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim keycode As Int16 = e.KeyCode
        Dim shift As Int16 = (e.KeyData \ &H10000)
        Select Case keycode
            Case Is = 120   ' F9  = salva
                Call Me.SalvaToolStripButton_Click(Me.SalvaToolStripButton, New System.EventArgs())
            Case Is = 27    ' Esc chiude finestra
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Any key that reaches the form's KeyPress marks the record as changed, whether or not it
    ''' alters a field.
    ''' </summary>
    Private Sub FrmContabilita_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        MyFlagCambiato = True
    End Sub

    Private Sub FrmUtenti_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyFlagCambiato = False
        RiempiAutoComplete()
        If Not IsDate(Me.data.Text) Then
            ' Keeps the first six and the last two characters of today's date text. When Today
            ' renders as dd/MM/yyyy this yields dd/MM/yy, the short form the save handler's picker
            ' accepts.
            Me.data.Text = Microsoft.VisualBasic.Left(Today(), 6) & Microsoft.VisualBasic.Right(Today(), 2)
        End If
        RiempiGriglia()
        ' Read after RiempiGriglia, because RiempiGriglia creates the nine columns the stored
        ' widths apply to.
        Call LeggilarghezzaColonne(griglia)
    End Sub

    ''' <summary>
    ''' Fills the suggestion lists of conto and clifor with distinct values already in the table.
    ''' Conto suggestions are limited to rows whose clifor equals the current clifor text, so they
    ''' must be rebuilt when clifor changes, as its LostFocus handler does.
    ''' </summary>
    Private Sub RiempiAutoComplete()

        Dim rs As Recordset = New Recordset()
        Dim MyCampo As String
        Dim MyCollection As AutoCompleteStringCollection
        Dim MyCollection2 As AutoCompleteStringCollection
        'popola conto
        MyCampo = "Conto"
        MyCollection = New AutoCompleteStringCollection()
        rs.Open("select distinct " & MyCampo & " from contabilità where clifor='" & Rp(clifor.Text) & "' order  by " & MyCampo, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        MyCollection.Clear()
        While Not rs.EOF
            MyCollection.Add(NullotoVuoto(rs.Fields(MyCampo).Value))
            rs.MoveNext()
        End While
        rs.Close()
        conto.AutoCompleteCustomSource = MyCollection

        'popola clifor
        MyCampo = "clifor"
        MyCollection2 = New AutoCompleteStringCollection()
        ' The same Recordset object, closed above, is reopened here with only the SQL text.
        rs.Open("select distinct " & MyCampo & " from contabilità order  by " & MyCampo)
        MyCollection2.Clear()
        While Not rs.EOF
            MyCollection2.Add(NullotoVuoto(rs.Fields(MyCampo).Value))
            rs.MoveNext()
        End While
        rs.Close()
        clifor.AutoCompleteCustomSource = MyCollection2

    End Sub

    ''' <summary>
    ''' Blanks every TextBox and TestoG at any depth by recursing into controls that have children,
    ''' then restores the default date and clears the changed flag. The date reset and flag clear
    ''' repeat on each recursive call, with the same result.
    ''' </summary>
    Sub puliscicampi(ByVal Container As Control)
        For Each a As Control In Container.Controls
            If TypeOf a Is TextBox Or TypeOf a Is TestoG Then
                Dim zz As Control = a
                ' If the Id box is one of these controls, blanking it fires Id_TextChanged, which
                ' returns at once because Val of empty text is 0.
                zz.Text = ""
            End If
            If a.HasChildren Then
                puliscicampi(a)
            End If
        Next
        Me.data.Text = Microsoft.VisualBasic.Left(Today(), 6) & Microsoft.VisualBasic.Right(Today(), 2)
        MyFlagCambiato = False
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the twenty highest ids, newest first, in nine columns. The hidden
    ''' column 0 keeps each row's id for the double-click loader, and the Entrata FC. and Uscita FC.
    ''' columns are never filled here.
    ''' </summary>
    Sub RiempiGriglia()
        Dim MyRigaAttuale As Integer
        Dim sql As String
        Dim rs As Recordset = New Recordset()

        ' Hidden while filling so the grid does not redraw after every cell.
        griglia.Visible = False
        griglia.Rows.Clear()
        ' Rows are preallocated so Item(col, row) can be written by index below; the count is
        ' trimmed after the loop.
        griglia.RowCount = 10000
        griglia.ColumnCount = 9

        griglia.Columns(0).HeaderText = ""
        griglia.Columns(1).HeaderText = "Data"
        griglia.Columns(2).HeaderText = "Conto"
        griglia.Columns(3).HeaderText = "Sottoconto"
        griglia.Columns(4).HeaderText = "Entrata"
        griglia.Columns(5).HeaderText = "Uscita"
        griglia.Columns(6).HeaderText = "Entrata FC."
        griglia.Columns(7).HeaderText = "Uscita FC."
        griglia.Columns(8).HeaderText = "Note"

        griglia.Columns(0).Visible = False
        griglia.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        griglia.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        griglia.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        griglia.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        griglia.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        griglia.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        griglia.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        griglia.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        sql = "select top 20 * from contabilità order by id desc"

        rs.Open(sql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        MyRigaAttuale = -1
        While Not rs.EOF
            MyRigaAttuale += 1
            griglia.Item(0, MyRigaAttuale).Value = rs.Fields("id").Value
            griglia.Item(1, MyRigaAttuale).Value = Format(rs.Fields("data").Value, "d")
            griglia.Item(2, MyRigaAttuale).Value = rs.Fields("conto").Value
            ' The Sottoconto column shows the clifor field.
            griglia.Item(3, MyRigaAttuale).Value = rs.Fields("clifor").Value
            ' Zero or null amounts leave the cell blank instead of showing a formatted zero.
            If Nulloto0(rs.Fields("entrata").Value) <> 0 Then
                griglia.Item(4, MyRigaAttuale).Value = Format(rs.Fields("entrata").Value, SFormato)
            End If
            If Nulloto0(rs.Fields("uscita").Value) <> 0 Then
                griglia.Item(5, MyRigaAttuale).Value = Format(rs.Fields("uscita").Value, SFormato)
            End If
            griglia.Item(8, MyRigaAttuale).Value = rs.Fields("note1").Value
            rs.MoveNext()
        End While
        ' Trims the grid to the rows actually read. With 20 rows MyRigaAttuale ends at 19, giving
        ' 20 rows; with none it stays -1, giving 0.
        griglia.RowCount = MyRigaAttuale + 1
        griglia.Visible = True
    End Sub

    ''' <summary>
    ''' Writes the form back to the row whose id is in the Id box, or to a new row when none
    ''' matches, then resets the form for the next entry.
    ''' </summary>
    Private Sub SalvaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaToolStripButton.Click
        Dim rs As Recordset = New Recordset()
        Dim MySql As String

        'Controlli dei campi obbligatori su pagina
        ' Per Value: il DateTimePicker di Mono accetta come Text solo il suo formato dd/MM/yy.
        Me.data.Value = CDate(pdata(Me.data.Text))
        If Not IsDate(Me.data.Text) Then
            MsgBox("Scheda incompleta", MsgBoxStyle.Critical)
            Me.data.Focus()
            Exit Sub
        End If

        ' Reading the target row first lets one path serve both update and insert.
        MySql = "select * from " & MyTabella & " where id=" & CdblX(Me.Id.Text)
        rs.Open(MySql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        ' An empty result leaves BOF true and starts a new record. ID is skipped below, so this
        ' code never sets it.
        If rs.BOF Then rs.AddNew()

        ' Each field is paired with the first top-level control whose name matches
        ' case-insensitively. Fields with no matching control keep their current value, and
        ' controls inside containers are not searched.
        For Each a As Field In rs.Fields
            Dim t1 As String = UCase(a.Name)
            If t1 = "ID" Then
                Continue For
            End If
            For Each b As Control In Me.Controls
                Dim t6 As String = UCase(b.Name)
                If t1 = t6 Then
                    ' Type 135 fields are handled as dates. Text that pdata turns into a valid
                    ' date is stored; anything else stores DBNull, so an empty date box clears the
                    ' field.
                    If a.Type = 135 Then
                        If IsDate(pdata(b.Text)) Then
                            a.Value = pdata(b.Text)
                        Else
                            a.Value = DBNull.Value
                        End If
                    ElseIf a.Type = 6 Or a.Type = 5 Or a.Type = 4 Or a.Type = 3 Or a.Type = 2 Then
                        a.Value = CdblX(b.Text)
                    ElseIf a.Type = 11 Then
                        Dim zz As CheckBox = b
                        a.Value = zz.Checked
                    Else
                        a.Value = b.Text
                    End If
                    Exit For
                End If
            Next
        Next

        rs.Update()
        rs = Nothing
        MyFlagCambiato = False
        ' When DaMenu holds SI the form closes after saving, and the clearing and refresh below
        ' still run afterwards.
        If DaMenu.Text = "SI" Then
            Me.Close()
        End If
        ' Clearing before the refresh returns the form to new-entry state. The saved row appears
        ' at the top of the grid if it has the highest id.
        Call puliscicampi(Me)
        RiempiGriglia()
        RiempiAutoComplete()
        Me.data.Focus()
    End Sub

    ''' <summary>
    ''' Loads the row whose id is typed or set into the Id box, copying each field into the
    ''' top-level control of the same name, case-insensitively. Zero, empty or non-numeric Id text
    ''' makes Val return 0, so no query runs.
    ''' </summary>
    Private Sub Id_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Id.TextChanged
        Dim rs As Recordset = New Recordset()

        Dim Mysql As String, t As String
        If Val(Me.Id.Text) = 0 Then
            Exit Sub
        End If

        Mysql = "select * from " & MyTabella & " where id=" & CdblX(Me.Id.Text)
        rs.Open(Mysql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

        If Not rs.BOF Then
            For Each a As Field In rs.Fields
                t = UCase(a.Name)
                For Each b As Control In Me.Controls
                    Dim t1 As String = UCase(b.Name)
                    If t = t1 Then
                        Dim zz As Control = b
                        If a.Type = 1 Then
                            zz.Text = IIf(NullotoVuoto(a.Value), 1, 0)
                        ElseIf a.Type = 11 Then
                            Dim zz11 As CheckBox = b
                            zz11.Checked = a.Value
                        ElseIf a.Type = 135 And Not IsDBNull(a.Value) Then
                            zz.Text = Microsoft.VisualBasic.Left(a.Value, 6) & Microsoft.VisualBasic.Right(a.Value, 2)
                        Else
                            ' Values are passed through NullotoVuoto and right-trimmed; a
                            ' NumericUpDown also gets the raw value assigned to Value.
                            zz.Text = RTrim(NullotoVuoto(a.Value))
                            If TypeOf zz Is NumericUpDown Then
                                Dim zz1 As NumericUpDown = zz
                                zz1.Value = a.Value
                            End If
                        End If
                        ' Stops at the first matching control, the same rule the save loop
                        ' follows.
                        Exit For
                    End If
                Next
            Next
        End If
    End Sub

    Private Sub Griglia_CellDoubleClick(ByVal sender As Object, _
                                        ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Setting the Id box triggers Id_TextChanged, which loads the clicked row into the fields.
        Me.Id.Text = griglia(0, e.RowIndex).Value
        Me.data.Focus()
    End Sub

    ''' <summary>
    ''' Printing raises PrintPage once per page; an exception while printing is reported in a
    ''' message box instead of propagating.
    ''' </summary>
    Private Sub StampaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            PrintDocument1.Print()
        Catch ex As System.Exception
            MsgBox("Impossibile stamparerred while trying to load the  ", MsgBoxStyle.Critical)

        End Try
    End Sub

    ''' <summary>
    ''' Draws a header of column titles and then the grid rows as boxed cells. x advances by each
    ''' column's width plus 10 and y by the line height, and another page is requested once y passes
    ''' 100 units above the page bottom.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Static, so the position carries over between PrintPage calls and each new page continues
        ' from the last row printed. It starts at -1 because the loop increments before reading.
        Static intRowIndex As Short = -1
        Static intColIndex As Short

        ' Left and top margins of the printed table.
        Dim MyU As Integer = 10
        Dim MyV As Integer = 10
        Dim sf As New StringFormat(StringFormatFlags.LineLimit)
        Dim f As Font = New Font(Me.Font.FontFamily, 12, FontStyle.Regular)
        ' Row pitch is the font height plus 3, so a font 19 units high gives rows 22 apart.
        Dim intLineHeight As Short = f.Height + 3
        Dim intCurYPos As Short = 0
        Dim intCurXPos As Short


        intCurYPos = MyV
        Dim MyImm As Image = Image.FromFile("logo.png")
        Dim MyP As New Point(0, 0)

        intCurXPos = MyU

        ' The header is drawn on every page, and every column is drawn, including the hidden id
        ' column, since visibility is not checked.
        For intColIndex = 0 To griglia.ColumnCount - 1
            Dim rect As New RectangleF(intCurXPos, intCurYPos, griglia.Columns(intColIndex).Width, intLineHeight)
            ' The border box is 10 wider than the text box, matching the 10 added to x after each
            ' column.
            Dim rect1 As New Rectangle(intCurXPos, intCurYPos, griglia.Columns(intColIndex).Width + 10, intLineHeight)
            sf.Alignment = StringAlignment.Near
            If griglia.Columns(intColIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                sf.Alignment = StringAlignment.Center
            End If
            If griglia.Columns(intColIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                sf.Alignment = StringAlignment.Far
            End If
            e.Graphics.DrawRectangle(Pens.Black, rect1)
            e.Graphics.DrawString(griglia.Columns(intColIndex).HeaderText, f, Brushes.Black, rect, sf)
            intCurXPos = intCurXPos + griglia.Columns(intColIndex).Width + 10
        Next intColIndex
        intCurYPos = intCurYPos + intLineHeight
        sf.Alignment = StringAlignment.Near
        While (1)
            intRowIndex = intRowIndex + 1
            ' An empty grid, or a page that ended on the last row, has no row left to print.
            If intRowIndex >= griglia.RowCount Then
                intRowIndex = -1
                Exit Sub
            End If
            intCurXPos = MyU
            For intColIndex = 0 To griglia.ColumnCount - 1
                Dim rect As New RectangleF(intCurXPos, intCurYPos, griglia.Columns(intColIndex).Width, intLineHeight)
                Dim rect1 As New Rectangle(intCurXPos, intCurYPos, griglia.Columns(intColIndex).Width + 10, intLineHeight)

                sf.Alignment = StringAlignment.Near
                If griglia.Columns(intColIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                    sf.Alignment = StringAlignment.Center
                End If
                If griglia.Columns(intColIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                    sf.Alignment = StringAlignment.Far
                End If
                e.Graphics.DrawRectangle(Pens.Black, rect1)
                e.Graphics.DrawString(griglia.Item(intColIndex, intRowIndex).Value(), f, Brushes.Black, rect, sf)
                intCurXPos = intCurXPos + griglia.Columns(intColIndex).Width + 10
            Next intColIndex
            intCurYPos = intCurYPos + intLineHeight
            ' On a page 1100 high, rows stop once y exceeds 1000. The static row index holds the
            ' last printed row, so the next call continues from the row after it.
            If intCurYPos > e.PageBounds.Height - 100 Then
                e.HasMorePages = True
                Exit Sub
            Else
                ' Resetting to -1 after the last row lets a later print start again from the first
                ' row.
                If intRowIndex = griglia.RowCount - 1 Then
                    e.HasMorePages = False
                    intRowIndex = -1
                    Exit Sub
                End If
            End If
        End While
    End Sub

    Private Sub griglia_CellDoubleClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellDoubleClick
        ' Double clicks on the header give RowIndex -1 and are ignored. Any other row puts its
        ' hidden id in the Id box, and Id_TextChanged then loads that row.
        If e.RowIndex < 0 Then Exit Sub
        Me.Id.Text = griglia(0, e.RowIndex).Value
        Me.data.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the loaded row after confirmation and refreshes the grid. The form closes afterwards
    ''' whether or not a row was deleted.
    ''' </summary>
    Private Sub TagliaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagliaToolStripButton.Click
        If CdblX(Me.Id.Text) > 0 Then
            If MsgBox("Eliminare la riga corrente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Conn.Execute("delete * from " & MyTabella & " where id=" & CdblX(Me.Id.Text))
                Call puliscicampi(Me)
                RiempiGriglia()
            End If
        End If
        Me.Close()
    End Sub

    Private Sub griglia_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellContentClick

    End Sub

    ''' <summary>
    ''' F2 lists the distinct conto values that start with the typed text, narrowed to the current
    ''' clifor when clifor is not blank, in the shared FrmListaGen instance. The active control is
    ''' stored in ActControl, which is shared outside this form.
    ''' </summary>
    Private Sub conto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles conto.KeyDown
        Dim SqlSel As String = ""
        Dim i As Short
        'Ricerca conto 
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl 'tipo di controllo su quale ho premuto f2
            Dim rs As New ADODB.Recordset
            Dim t, t1 As String
            t = "conto"
            t1 = MyTabella
            ' Starting with where true lets each filter be appended with a leading and.
            SqlSel = "select distinct " & t & " from " & t1 & " where true "
            SqlSel = SqlSel & "and " & t & " like '" & Rp(ActControl.Text) & "%' "

            If Trim(clifor.Text) <> "" Then ' se sottoconto è pieno, aggiungo alla query
                SqlSel = SqlSel & " and clifor='" & Rp(clifor.Text) & "'"
            End If

            SqlSel = SqlSel & "order by " & t
            rs.Open(SqlSel, Conn, CursorTypeEnum.adOpenStatic, _
                                                LockTypeEnum.adLockOptimistic)

            FrmListaGen.Text = "Elenco voci"
            FrmListaGen.Lista.ColumnCount = 1
            ' Rows are preallocated for indexed writes and then trimmed to the count read. The
            ' list is shown non-modally only if at least one value matched.
            FrmListaGen.Lista.RowCount = 10000
            FrmListaGen.Lista.Columns(0).HeaderText = "Condomino/Spesa"
            FrmListaGen.Lista.Columns(0).Width = FrmListaGen.Lista.Width
            FrmListaGen.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            i = -1
            While Not rs.EOF
                i = i + 1
                FrmListaGen.Lista.Item(0, i).Value = rs.Fields(t).Value
                rs.MoveNext()
            End While
            If i > -1 Then
                FrmListaGen.Lista.RowCount = i + 1
                FrmListaGen.Show()
            End If

        End If

    End Sub

    Private Sub conto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles conto.TextChanged

    End Sub

    ''' <summary>
    ''' F2 on clifor lists the distinct clifor values starting with the typed text in a new
    ''' FrmListaGen, shown modally and disposed after it closes. Here rows are added one by one
    ''' instead of preallocated.
    ''' </summary>
    Private Sub sottoconto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles clifor.KeyDown
        Dim SqlSel As String
        Dim ff As FrmListaGen
        'Ricerca sottoconto 
        Dim i As Short
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl 'tipo di controllo su quale ho premuto f2
            Dim rs As New ADODB.Recordset
            Dim t, t1 As String
            t = "clifor"
            t1 = MyTabella
            rs.Open("select distinct " & t & " from " & t1 & " where " & t & " like '" & Rp(ActControl.Text) & "%' order by " & t, Conn, CursorTypeEnum.adOpenStatic, _
                                                LockTypeEnum.adLockOptimistic)

            ff = New FrmListaGen
            ff.Text = "Elenco voci"
            ff.Lista.ColumnCount = 1
            ff.Lista.Columns(0).HeaderText = "Sottoconto"
            ' The width is read from the default FrmListaGen instance, not from ff.
            ff.Lista.Columns(0).Width = FrmListaGen.Lista.Width

            ff.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            i = -1
            While Not rs.EOF
                i = i + 1
                ff.Lista.Rows.Add()
                ff.Lista.Item(0, i).Value = rs.Fields(t).Value
                rs.MoveNext()
            End While
            If i > -1 Then
                ff.ShowDialog()
                ff.Dispose()
            End If

        End If
    End Sub

    Private Sub sottoconto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles clifor.LostFocus
        ' Rebuilds the suggestions because the conto list depends on the clifor text.
        RiempiAutoComplete()
    End Sub

    Private Sub sottoconto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles clifor.TextChanged

    End Sub

    Private Sub NuovoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoToolStripButton.Click
        Call puliscicampi(Me)
        ' puliscicampi already resets the date, so this sets it to the same value again.
        Me.data.Text = Microsoft.VisualBasic.Left(Today(), 6) & Microsoft.VisualBasic.Right(Today(), 2)
    End Sub


    Private Sub Id_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Closing goes through FormClosing, so unsaved changes still trigger the save prompt.
        Me.Close()
    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs)

    End Sub

    ''' <summary>
    ''' Same F2 search as conto_KeyDown, applied to the categoria field and without the clifor
    ''' filter.
    ''' </summary>
    Private Sub vategoria_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim SqlSel As String
        'Ricerca categoria 
        Dim i As Short
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl 'tipo di controllo su quale ho premuto f2
            Dim rs As New ADODB.Recordset
            Dim t, t1 As String
            t = "categoria"
            t1 = MyTabella
            rs.Open("select distinct " & t & " from " & t1 & " where " & t & " like '" & Rp(ActControl.Text) & "%' order by " & t, Conn, CursorTypeEnum.adOpenStatic, _
                                                LockTypeEnum.adLockOptimistic)

            FrmListaGen.Text = "Elenco voci"
            FrmListaGen.Lista.ColumnCount = 1
            FrmListaGen.Lista.RowCount = 10000
            FrmListaGen.Lista.Columns(0).HeaderText = "Categoria"
            FrmListaGen.Lista.Columns(0).Width = FrmListaGen.Lista.Width

            FrmListaGen.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            i = -1
            While Not rs.EOF
                i = i + 1
                FrmListaGen.Lista.Item(0, i).Value = rs.Fields(t).Value
                rs.MoveNext()
            End While
            If i > -1 Then
                FrmListaGen.Lista.RowCount = i + 1
                FrmListaGen.Show()
            End If

        End If
    End Sub

    Private Sub vategoria_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub griglia_ContextMenuChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles griglia.ContextMenuChanged
        ' Column widths are saved whenever the grid's context menu changes, as well as on closing.
        ScriviLarghezzaColonne(griglia)
    End Sub
End Class
