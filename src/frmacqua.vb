''' <summary>
''' Windows form for recording shipments of water in the ACQUA table and printing a transport
''' document for each one; a record holds a date, a bolletta number, a quantity, a destination and
''' an optional carrier. The grid lists every ACQUA row newest first, with running production and
''' stock figures. Double-clicking a row puts its idnum into Idnum, whose TextChanged handler copies
''' the record's fields into the controls that share their names. Saving maps the fields back the
''' same way, takes a new bolletta number from the shared progressiv counter for new rows, then
''' clears the form and refills the grid. Changing the destination, carrier or date text reloads
''' their address blocks and the available-water figure, and MyFlagCambiato tracks typed edits so
''' that closing can offer to save.
''' </summary>
Public Class Frmacqua

    ''' <summary>
    ''' Table used by the grid, load, save, delete and F2 list queries. The running-total subqueries
    ''' in RiempiGriglia and Data_TextChanged name the acqua table directly, so changing this value
    ''' alone leaves those totals on the old table.
    ''' </summary>
    Private MyTabella As String = "ACQUA"

    ''' <summary>
    ''' Set by any key press on the form and cleared on load, by puliscicampi and after a save;
    ''' FormClosing offers to save only while it is True.
    ''' </summary>
    Private MyFlagCambiato As Boolean

    Public Sub New()
        InitializeComponent()
        campagna.Text = Parametri!campagna.Value
        ' Here the full short date is shown, while puliscicampi and the New button write a form
        ' with a two-digit year.
        data.Text = Date.Today.toshortdatestring

        ' Shows the number the next new record will get: the stored counter plus one. The counter
        ' itself is advanced only in Salvabutt_Click, when a row with an empty Idnum is saved.
        numbolletta.Text = progressiv!bollaacqua.Value + 1

    End Sub

    ''' <summary>
    ''' Column widths are written first, before the save question, on every close.
    ''' </summary>
    Private Sub FrmContabilita_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' --------------------------
        ' Routine da richiamare in 
        ' ogni FORM di INPUT
        ' --------------------------

        ' chiede conferma in caso di tasto Escape
        ' allo scopo di evitare lo svuotamento inavvertito
        ' dei dati inseriti
        ScriviLarghezzaColonne(griglia)

        If MyFlagCambiato Then
            ' A Yes answer runs the same save path as F9 and the toolbar button. If the date is
            ' invalid, that save only shows its message, and the form still closes because
            ' e.Cancel is never set.
            If MsgBox("Salvare le modifiche?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                SalvaToolStripButton_Click(SalvaToolStripButton, New System.EventArgs())
            End If
        End If

    End Sub

    Private Sub FrmUtenti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim MyKey, MyShift As Short
        MyKey = e.KeyCode
        ' The modifier bits sit above the low 16 bits of KeyData, so dividing by &H10000 leaves 1
        ' for Shift, 2 for Ctrl and 4 for Alt; Ctrl+Shift gives 3.
        MyShift = e.KeyData \ &H10000

        If MyKey = Windows.Forms.Keys.F9 Then
            SalvaToolStripButton_Click(SalvaToolStripButton, New System.EventArgs())
        End If

        If MyKey = Windows.Forms.Keys.Escape Then
            ' Closing through Escape still goes through FormClosing, so unsaved typed changes
            ' bring up the save question.
            Me.Close()
        End If

    End Sub

    Private Sub FrmContabilita_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Any character the form receives marks the record as changed; edits made only with the
        ' mouse or by code do not set the flag.
        MyFlagCambiato = True
    End Sub

    Private Sub FrmUtenti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        MyFlagCambiato = False
        ' When a carrier code is present, one extra copy of the document is printed, e.g.
        ' NCopieDoc 2 gives 3; Vettore_TextChanged applies the same rule when the code changes.
        If CdblX(Vettore.Text) > 0 Then
            ncopie.Text = Parametri!NCopieDoc.Value + 1
        Else
            ncopie.Text = Parametri!NCopieDoc.Value
        End If
        RiempiGriglia()

        ' Widths can only be restored after RiempiGriglia has created the seven columns. Restoring
        ' them raises ColumnWidthChanged, which writes them back again.
        LeggilarghezzaColonne(griglia)

    End Sub

    ''' <summary>
    ''' Recursively empties every TextBox and TestoG inside Container, descending into any child
    ''' that has its own controls, and then resets the date, the copy count and the change flag.
    ''' </summary>
    Sub puliscicampi(ByVal Container As Control)
        Dim MyC As Control
        For Each MyC In Container.Controls
            ' Clearing text raises TextChanged on each control. Clearing destinazione empties dest
            ' and dest1, clearing a set Vettore resets ncopie, and clearing Idnum performs no query
            ' because its value is 0.
            If TypeOf MyC Is TextBox Or TypeOf MyC Is TestoG Then
                With MyC
                    .Text = ""
                End With
            End If
            If MyC.HasChildren = True Then puliscicampi(MyC)
        Next
        ' The date keeps its first six characters and its last two, so text of the dd/mm/yyyy
        ' shape becomes dd/mm/yy.
        Data.Text = Strings.Left(Today, 6) + Strings.Right(Today, 2)
        ' Vettore ora è vuoto: vale il numero di copie dei parametri.
        ncopie.Text = Parametri!NCopieDoc.Value

        MyFlagCambiato = False

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from scratch with one row per ACQUA record. Column 0 holds the hidden
    ''' idnum that a double-click uses to load the record.
    ''' </summary>
    Public Sub RiempiGriglia()
        Dim Rs As ADODB.Recordset
        Dim Sql As String
        Dim Riga As Integer

        Rs = New ADODB.Recordset
        griglia.Visible = False
        ' Setting RowCount to 0 drops the earlier rows, so a refill after a save or delete does
        ' not append to the old list.
        griglia.RowCount = 0
        griglia.ColumnCount = 7

        griglia.Columns(0).HeaderText = ""
        griglia.Columns(1).HeaderText = "Data"
        griglia.Columns(2).HeaderText = "N. bolletta"
        griglia.Columns(3).HeaderText = "Quantità"
        griglia.Columns(4).HeaderText = "Produzione"
        griglia.Columns(5).HeaderText = "Giacenza"
        griglia.Columns(6).HeaderText = "Destinazione"

        griglia.Columns(0).Visible = False

        griglia.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        griglia.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        griglia.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        griglia.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' tc sums acquaprodotta from partite for the current campagna where datalavo is not after
        ' data; ts sums quantità from acqua for the current campagna up to the row's date. Rows
        ' that share a date therefore get the same totals. The left join keeps records whose
        ' destination code has no match, with an empty destinatario1.
        sql = "select  a1.*,destinazione.destinatario1," & _
        "(select sum(acquaprodotta) as t from partite where campagna='" & Parametri!campagna.Value & "' and datalavo<=data) as tc," & _
        "(select sum(quantità) as t from acqua where campagna='" & Parametri!campagna.Value & "' and data<=a1.data) as ts from " & _
        MyTabella & " as a1 left join destinazione on " & _
        "destinazione.codice=a1.destinazione order by data desc,idNUM desc"
        Rs.Open(sql, Conn, 3, 3)


        Riga = -1
        Do Until Rs.EOF
            Riga = Riga + 1

            griglia.Rows.Add()
            griglia.Item(0, Riga).Value = Rs!idNUM.Value
            griglia.Item(1, Riga).Value = Format(Rs!data.Value, "d")
            griglia.Item(2, Riga).Value = Rs!nUMbolletta.Value
            griglia.Item(3, Riga).Value = Rs!quantità.Value
            griglia.Item(4, Riga).Value = Int(Nulloto0(Rs!tc.Value))
            ' Giacenza is production minus shipments to that date, truncated by Int: tc 12000 and
            ' ts 4999.5 give 7000, while a shortfall such as -2.5 gives -3 because Int rounds
            ' down.
            griglia.Item(5, Riga).Value = Int(Nulloto0(Rs!tc.Value) - Nulloto0(Rs!ts.Value))
            griglia.Item(6, Riga).Value = (Rs!destinatario1.Value)
            Rs.MoveNext()

        Loop


        Rs.Close()
        griglia.Visible = True

    End Sub

    Private Sub SalvaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaToolStripButton.Click
        ' F9 e la domanda alla chiusura salvano da qui.
        Salvabutt_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Loads the record with the typed or grid-supplied idnum into controls whose names match the
    ''' field names, compared in upper case. Only controls placed directly on the form are searched,
    ''' and the first match for each field wins. Zero or non-numeric text loads nothing and leaves
    ''' the controls as they are.
    ''' </summary>
    Private Sub Id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Idnum.TextChanged
        Dim Rs As New ADODB.Recordset
        Dim S As String
        Dim F As ADODB.Field
        Dim c As Control

        If Val(Idnum.Text) <> 0 Then

            S = "select * from " & MyTabella & " where idnum=" & CDblX(Idnum.Text)
            Rs.Open(S, Conn, 3, 3)

            ' BOF right after opening means no row matched; the controls then keep their current
            ' values.
            If Rs.BOF = False Then

                ' Filling destinazione, Vettore and Data here raises their TextChanged handlers,
                ' which rebuild the address blocks, the copy count and the available-water figure
                ' for the loaded record.
                For Each F In Rs.Fields
                    Dim NomeF As String = UCase(F.Name)
                    For Each c In Me.Controls
                        Dim NomeC As String = UCase(c.Name)
                        If NomeF = NomeC Then
                            With c
                                If F.Type = 1 Then
                                    .Text = IIf(NullotoVuoto(F.Value), 1, 0)
                                ElseIf F.Type = ADODB.DataTypeEnum.adBoolean Then
                                    ' A boolean field's matching control must be a CheckBox,
                                    ' because the direct cast throws for any other control.
                                    Dim ch As CheckBox = c
                                    ch.Checked = F.Value
                                ElseIf F.Type = 135 And Not IsDBNull(F.Value) Then
                                    ' Non-null type 135 values are shortened like the date box,
                                    ' keeping the first six and last two characters of the value's
                                    ' text.
                                    .Text = Strings.Left(F.Value, 6) + Strings.Right(F.Value, 2)
                                Else


                                    ' Every other control gets the right-trimmed text first; a
                                    ' NumericUpDown then also gets its Value from the field.
                                    .Text = RTrim(NullotoVuoto(F.Value))
                                    If TypeOf c Is NumericUpDown Then
                                        Dim uno As NumericUpDown = c
                                        uno.Value = F.Value
                                    End If
                                End If
                            End With
                            Exit For
                        End If
                    Next
                Next

            End If

        End If
    End Sub

    Private Sub Griglia_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

        Idnum.Text = griglia.Item(0, e.RowIndex).Value
        data.Focus()

    End Sub

    Private Sub StampaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            PrintDocument1.Print()
        Catch ex As Exception
            MsgBox("Impossibile stamparerred while trying to load the  ", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the grid as a table, with the header row repeated on every page. The static rows
    ''' counter keeps the last printed row index between PrintPage calls, so the next page carries
    ''' on where the last one stopped.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        PaginaInPunti(sender, e)

        Static rows As Short = -1
        Static currentCol As Short = 0
        ' Set the left margin and the top margin of the report.
        Dim leftMargin As Integer = 10
        Dim topMargin As Integer = 10

        Dim CellDimensions As System.Drawing.Rectangle

        Dim CHeader As System.Drawing.RectangleF

        ' Create a new instance of stringformat class
        Dim sf As New StringFormat(StringFormatFlags.LineLimit)
        Dim F As New System.Drawing.Font(Me.Font.FontFamily, 12, FontStyle.Regular)


        ' Each printed row is the font height plus 3 units tall.
        Dim longStringHeight As Short = F.Height + 3
        Dim CellLeft As Short
        Dim yPos As Short = 0
        ' Create a new instance of image 
        Dim img As Image

        Dim ImagePoint As Point

        yPos = topMargin

        ' Load the Image (Company Logo)
        img = Image.FromFile("logo.png")
        img.Dispose()

        ImagePoint = New Point(0, 0)

        CellLeft = leftMargin

        ' Put the column header of the GridView into seperate variable
        For colHeader As Short = 0 To griglia.ColumnCount - 1

            CHeader = New RectangleF(CellLeft, yPos, griglia.Columns(colHeader).Width, longStringHeight)

            CellDimensions = New Rectangle(CellLeft, yPos, griglia.Columns(colHeader).Width + 10, longStringHeight)
            sf.Alignment = StringAlignment.Near
            If griglia.Columns(colHeader).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                sf.Alignment = StringAlignment.Center
            End If
            If griglia.Columns(colHeader).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                sf.Alignment = StringAlignment.Far
            End If
            ' Draw a rectangle
            e.Graphics.DrawRectangle(Pens.Black, CellDimensions)
            ' Draw the HeaderText
            e.Graphics.DrawString(griglia.Columns(colHeader).HeaderText, F, Brushes.Black, CHeader, sf)
            ' Increment the left margin
            CellLeft += griglia.Columns(colHeader).Width + 10


        Next

        ' Add the LongString Height with the Topmargin so from there
        ' we can print the Rows
        yPos += longStringHeight

        sf.Alignment = StringAlignment.Near

        ' With an empty grid, only the header row is printed.
        If griglia.RowCount = 0 Then
            e.HasMorePages = False
            Return
        End If

        Do While True

            ' Increment the row
            rows += 1

            ' Set the Left margin
            CellLeft = leftMargin

            For Cols As Short = 0 To griglia.ColumnCount - 1

                ' Put all the Column Value in Rectangle for Printing
                Dim RCell As New RectangleF(CellLeft, yPos, griglia.Columns(Cols).Width, longStringHeight)

                ' Set each Cell Dimension (Length and Height)
                CellDimensions = New Rectangle(CellLeft, yPos, griglia.Columns(Cols).Width + 10, longStringHeight)
                sf.Alignment = StringAlignment.Near
                If griglia.Columns(Cols).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                    sf.Alignment = StringAlignment.Center
                End If
                If griglia.Columns(Cols).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                    sf.Alignment = StringAlignment.Far
                End If

                ' Draw the rectangle
                e.Graphics.DrawRectangle(Pens.Black, CellDimensions)

                ' Draw the Row Value
                e.Graphics.DrawString(CStr(griglia.Item(Cols, rows).Value), F, Brushes.Black, RCell, sf)

                ' Increment the Left margin
                CellLeft += griglia.Columns(Cols).Width + 10

            Next

            ' Set the Top eadge according to the Height of the longstring 
            ' Print Cell in New line
            yPos += longStringHeight

            ' After the final row, the job ends and rows goes back to -1, so the next print starts
            ' from the top.
            If rows = griglia.RowCount - 1 Then
                e.HasMorePages = False
                rows = -1
                Return
            End If
            ' Check whether next page is required or not
            If yPos > e.PageBounds.Height() - 100 Then
                e.HasMorePages = True
                Return
            End If

        Loop

    End Sub

    Private Sub griglia_CellDoubleClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellDoubleClick
        ' A double-click on the header reports RowIndex -1, which has no cell to read.
        If e.RowIndex < 0 Then Exit Sub
        ' Setting Idnum raises its TextChanged, which does the actual load; focus then moves to
        ' the date box.
        Idnum.Text = griglia.Item(0, e.RowIndex).Value
        data.Focus()

    End Sub

    ''' <summary>
    ''' Deletes the loaded record after confirmation, clears the form and refills the grid. The form
    ''' closes in every case, including when nothing was loaded or the answer was No.
    ''' </summary>
    Private Sub TagliaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagliaToolStripButton.Click
        If CdblX(Idnum.Text) > 0 Then
            If MsgBox("Eliminare la riga corrente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call Conn.Execute("delete * from " & MyTabella & " where idnum=" & CDblX(Idnum.Text))
                puliscicampi(Me)
                RiempiGriglia()
            End If
        End If
        Me.Close()

    End Sub

    Private Sub griglia_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellContentClick

    End Sub

    ''' <summary>
    ''' F2 in the quantity box lists the distinct conto values that start with the typed text, in
    ''' the shared FrmListaGen instance.
    ''' </summary>
    Private Sub conto_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles quantità.KeyDown
        Dim Condizione As String = ""
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            Dim Rs As New ADODB.Recordset
            Dim c As String
            Dim Tabella As String
            Dim riga As Short


            c = "conto"

            Tabella = MyTabella

            ' where true lets every further filter begin with and.
            Condizione = "select distinct " & c & " from " & Tabella & " where true "

            ' The active control's text is the LIKE prefix; single quotes are doubled so that they
            ' stay inside the literal.
            Condizione = Condizione & "and " & c & " like '" & Replace(ActControl.Text, "'", "''") & "%' "

            ' When a destination code is entered, only conto values recorded with that sottoconto
            ' are listed.
            If Trim(destinazione.Text) <> "" Then
                Condizione = Condizione & " and sottoconto='" & Rp(destinazione.Text) & "'"
            End If
            Condizione = Condizione & "order by " & c

            Rs.Open(Condizione, Conn, 3, 3)

            FrmListaGen.Text = "Elenco voci"
            FrmListaGen.Lista.ColumnCount = 1
            ' The shared list gets 10000 blank rows up front and is filled by index, so at most
            ' 10000 values fit; RowCount is then cut down to the number found.
            FrmListaGen.Lista.RowCount = 10000

            FrmListaGen.Lista.Columns(0).HeaderText = "Condomino/Spesa"
            FrmListaGen.Lista.Columns(0).Width = FrmListaGen.Lista.Width
            FrmListaGen.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            riga = -1
            Do Until Rs.EOF
                riga = riga + 1

                FrmListaGen.Lista.Item(0, riga).Value = Rs(c).Value
                Rs.MoveNext()


            Loop
            ' The list is shown, without blocking, only when at least one value came back.
            If riga > -1 Then
                FrmListaGen.Lista.RowCount = riga + 1
                FrmListaGen.Show()
            End If


        End If

    End Sub

    Private Sub conto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles quantità.TextChanged

    End Sub

    ''' <summary>
    ''' F2 in the destination or carrier box lists the DESTINAZIONE entries whose DESTINATARIO1
    ''' starts with the typed text, showing CODICE and name in a new list form.
    ''' </summary>
    Private Sub sottoconto_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles destinazione.KeyDown, Vettore.KeyDown

        Dim NomeC As String
        Dim lista As FrmListaGen
        Dim NomeT As String
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            Dim Rs As New ADODB.Recordset
            Dim riga As Short


            NomeC = "DESTINATARIO1"

            NomeT = "DESTINAZIONE"

            Rs.Open("select * from " & NomeT & " where " & NomeC & " like '" & Replace(ActControl.Text, "'", "''") & "%' order by " & NomeC, Conn, 3, 3)

            lista = New FrmListaGen()
            lista.Text = "Elenco voci"
            lista.Lista.ColumnCount = 2
            lista.Lista.Columns(0).HeaderText = "Voce"
            lista.Lista.Columns(0).Width = 100
            ' The second column's width comes from this form's Width less 100, not from the list's
            ' width.
            lista.Lista.Columns(1).Width = Width - 100
            riga = -1
            Do Until Rs.EOF
                riga = riga + 1
                lista.Lista.Rows.Add()
                lista.Lista.Item(0, riga).Value = Rs("CODICE").Value
                lista.Lista.Item(1, riga).Value = Rs(NomeC).Value
                Rs.MoveNext()


            Loop
            ' The list is shown modally only when something was found, and is always disposed.
            If riga > -1 Then
                lista.ShowDialog()
            End If
            lista.Dispose()


        End If
    End Sub

    Private Sub sottoconto_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles destinazione.LostFocus, Vettore.LostFocus

    End Sub

    ''' <summary>
    ''' Turns a destination code into the two address blocks printed on the transport document: dest
    ''' gets the four Destinatario lines under a heading and dest1 the three Luogo lines, and both
    ''' Causale fields are copied. A code of zero or below, or one with no row, empties dest and
    ''' dest1 but leaves the Causale boxes as they were.
    ''' </summary>
    Private Sub sottoconto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles destinazione.TextChanged
        Dim Rs As New ADODB.Recordset
        If CdblX(destinazione.Text) > 0 Then
            Rs.Open("select * from destinazione where codice=" & CDblX(destinazione.Text), Conn, 3, 3)
            If Rs.BOF = False Then

                dest.Text = "Destinatario:" & vbCrLf
                dest.Text = dest.Text + Rs!Destinatario1.Value & vbCrLf
                dest.Text = dest.Text + Rs!Destinatario2.Value & vbCrLf
                dest.Text = dest.Text + Rs!Destinatario3.Value & vbCrLf
                dest.Text = dest.Text + Rs!Destinatario4.Value & vbCrLf

                dest1.Text = "Luogo di destinazione:" & vbCrLf
                dest1.Text = dest1.Text + Rs!Luogo1.Value & vbCrLf
                dest1.Text = dest1.Text + Rs!Luogo2.Value & vbCrLf
                dest1.Text = dest1.Text + Rs!Luogo3.Value & vbCrLf

                Causaletrasporto.Text = Rs!CausaleTrasporto.Value
                causaletrasporto1.Text = Rs!CausaleTrasporto1.Value

                Rs.Close()
                Return
            Else
                Rs.Close()
            End If
        End If

        dest.Text = ""
        dest1.Text = ""


    End Sub
    ''' <summary>
    ''' Starts a blank record: after clearing, the date, the previewed bolletta number and the
    ''' campagna are filled in again.
    ''' </summary>
    Private Sub NuovoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoToolStripButton.Click
        puliscicampi(Me)
        Data.Text = Strings.Left(Today, 6) + Strings.Right(Today, 2)
        numbolletta.Text = progressiv!bollaacqua.Value + 1
        campagna.Text = Parametri!campagna.Value
    End Sub

    Private Sub Id_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()

    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs)

    End Sub
    ''' <summary>
    ''' Lists the distinct categoria values that start with the typed text in the shared list form,
    ''' with the same 10000-row limit as the conto list.
    ''' </summary>
    Private Sub vategoria_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Dim NomeT As String
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            Dim Rs As New ADODB.Recordset
            Dim NomeC As String
            Dim riga As Short


            NomeC = "categoria"

            NomeT = MyTabella

            Rs.Open("select distinct " & NomeC & " from " & NomeT & " where " & NomeC & " like '" & Replace(ActControl.Text, "'", "''") & "%' order by " & NomeC, Conn, 3, 3)

            FrmListaGen.Text = "Elenco voci"
            FrmListaGen.Lista.ColumnCount = 1
            FrmListaGen.Lista.RowCount = 10000
            FrmListaGen.Lista.Columns(0).HeaderText = "Categoria"
            FrmListaGen.Lista.Columns(0).Width = FrmListaGen.Lista.Width
            FrmListaGen.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            riga = -1
            Do Until Rs.EOF
                riga = riga + 1
                FrmListaGen.Lista.Item(0, riga).Value = Rs(NomeC).Value
                Rs.MoveNext()


            Loop


            If riga > -1 Then
                FrmListaGen.Lista.RowCount = riga + 1
                FrmListaGen.Show()
            End If


        End If
    End Sub
    Private Sub vategoria_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub griglia_ContextMenuChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles griglia.ContextMenuChanged

    End Sub

    ''' <summary>
    ''' Builds the carrier block from the DESTINAZIONE row with the entered code, prefixing its
    ''' fourth line with P.I., and raises the copy count by one, e.g. NCopieDoc 2 gives 3. No code,
    ''' or no matching row, clears the block and restores NCopieDoc.
    ''' </summary>
    Private Sub Vettore_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Vettore.TextChanged
        Dim Rs As New ADODB.Recordset
        If CdblX(vettore.Text) > 0 Then
            Rs.Open("select * from destinazione where codice=" & CDblX(Vettore.Text), Conn, 3, 3)
            If Rs.BOF = False Then
                Vett.Text = Rs!Destinatario1.Value & vbCrLf
                Vett.Text = Vett.Text + Rs!Destinatario2.Value & vbCrLf
                Vett.Text = Vett.Text + Rs!Destinatario3.Value & vbCrLf
                Vett.Text = Vett.Text + "P.I. " & Rs!Destinatario4.Value & vbCrLf

                Rs.Close()
                ncopie.Text = Parametri!NCopieDoc.Value + 1
                Return
            Else
                Rs.Close()
            End If
        End If

        Vett.Text = ""
        ncopie.Text = Parametri!NCopieDoc.Value

    End Sub

    Private Sub griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles griglia.ColumnWidthChanged
        ' Every width change is written straight away, including the changes made while widths are
        ' restored on load.
        ScriviLarghezzaColonne(griglia)
    End Sub

    Private Sub Salvabutt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Salvabutt.Click
        Dim F As ADODB.Field
        Dim c As Control
        Dim NomeF As String
        Dim NomeC As String
        Dim Rs As New ADODB.Recordset
        Dim S As String

        ' The date text is passed through pdata and written back before the IsDate check, so the
        ' check and the save both see the rewritten text.
        data.Text = pdata(data.Text)
        If IsDate(data.Text) = False Then
            MsgBox("Scheda incompleta", MsgBoxStyle.Critical)
            data.Focus()
        Else

            ' An empty Idnum means a new record: the shared counter is advanced and stored first,
            ' and numbolletta receives the new value so that the field copy below saves it. This
            ' matches the number previewed on screen only if the counter has not moved since it
            ' was shown.
            If Idnum.Text = "" Then
                progressiv!bollaacqua.Value = progressiv!bollaacqua.Value + 1
                progressiv.Update()
                numbolletta.Text = progressiv!bollaacqua.Value
            End If

            S = "select * from " & MyTabella & " where idnum=" & CDblX(Idnum.Text)
            Rs.Open(S, Conn, 3, 3)

            ' When the query returns no row, AddNew starts one; a loaded record is updated in
            ' place.
            If Rs.BOF Then
                Rs.AddNew()
            End If


            With Rs
                For Each F In Rs.Fields
                    NomeF = UCase(F.Name)
                    ' ID and IDNUM are never written from the form.
                    If NomeF = "ID" Or NomeF = "IDNUM" Then
                        'Non faccio nulla
                    Else

                        For Each c In Me.Controls
                            NomeC = UCase(c.Name)
                            If NomeF = NomeC Then
                                ' Type 135 fields get pdata's result only when it parses as a
                                ' date, otherwise null. Numeric types get CdblX of the text,
                                ' booleans take the CheckBox state, and anything else takes the
                                ' raw text. Fields with no control of the same name keep their
                                ' stored values.
                                If F.Type = 135 Then
                                    If IsDate(pdata(c.Text)) Then
                                        F.Value = pdata(c.Text)
                                    Else
                                        F.Value = DBNull.Value
                                    End If
                                ElseIf F.Type = ADODB.DataTypeEnum.adCurrency Or F.Type = ADODB.DataTypeEnum.adDouble Or F.Type = ADODB.DataTypeEnum.adSingle Or F.Type = ADODB.DataTypeEnum.adInteger Or F.Type = ADODB.DataTypeEnum.adSmallInt Then
                                    F.Value = CDblX(c.Text)
                                ElseIf F.Type = ADODB.DataTypeEnum.adBoolean Then
                                    Dim ch As CheckBox = c
                                    F.Value = ch.Checked
                                Else
                                    F.Value = c.Text
                                End If

                                Exit For
                            End If
                        Next
                    End If

                Next
                Rs.Update()
            End With


            MyFlagCambiato = False


            ' After the single Update, the form is cleared, the next number is previewed as
            ' counter plus one, the grid is reloaded and campagna is restored.
            puliscicampi(Me)
            numbolletta.Text = progressiv!bollaacqua.Value + 1
            RiempiGriglia()
            campagna.Text = Parametri!campagna.Value
            data.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Same delete as the Taglia button, but the form stays open and Idnum is emptied afterwards,
    ''' even when nothing was deleted.
    ''' </summary>
    Private Sub btnEliminaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminaCliente.Click
        If CdblX(Idnum.Text) > 0 Then
            If MsgBox("Eliminare la riga corrente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call Conn.Execute("delete * from " & MyTabella & " where idnum=" & CDblX(Idnum.Text))
                puliscicampi(Me)
                RiempiGriglia()
            End If
        End If
        Idnum.Text = ""
    End Sub


    Private Sub BtnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws a one-page transport document from the current form values: an optional company
    ''' heading from Parametri; the title, legal reference and number in a right-hand column;
    ''' destination and place side by side; the transport reason; the goods description; the
    ''' carrier; and signature lines. marginealto is the running vertical position, advanced after
    ''' each block by the measured text height.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        PaginaInPunti(sender, e)
        Dim testo As String
        Dim marginesx As Integer
        Dim marginealto As Integer
        Dim larghezza As Integer
        Dim oggetto As ADODB.Recordset

        testo = ""
        marginesx = 50
        marginealto = 20
        larghezza = 400

        Const nomedoc As String = "Documento di trasporto"


        Dim F10 As New System.Drawing.Font("Times new roman", 10)
        Dim F12 As New System.Drawing.Font("Times new roman", 12)
        Dim F14 As New System.Drawing.Font("Times new roman", 14)
        Dim F20 As New System.Drawing.Font("Times new roman", 20, FontStyle.Bold)

        ' Height is one F12 line, used as blank space between blocks.
        Dim Height As Single = e.Graphics.MeasureString("A", F12, 1000).Height

        ' Without the heading, 100 units of space are left in its place.
        If Parametri!StampaIntestazione.Value Then
            oggetto = Parametri

            testo = oggetto!RAGIONE.Value

            e.Graphics.DrawString(testo, F20, Brushes.Black, New System.Drawing.PointF(marginesx, marginealto))
            ' marginealto is an Integer, so each measured Single height is rounded as it is added,
            ' e.g. 20 plus 31.4 gives 51.
            marginealto = marginealto + e.Graphics.MeasureString(testo, F20, 1000).Height

            testo = oggetto!Indirizzo.Value & vbCrLf

            testo += oggetto!Cap.Value & " " & oggetto!Città.Value & " (" & oggetto!Provincia.Value & ")" & vbCrLf

            ' The C.F. part appears only when Codicefiscale is not empty.
            testo += "P.I. " & oggetto!PartitaIva.Value _
                    & IIf(oggetto!Codicefiscale.Value <> "", " - C.F. " & oggetto!Codicefiscale.Value, "") & vbCrLf
            testo += oggetto!Telefono.Value
            e.Graphics.DrawString(testo, F10, Brushes.Black, New System.Drawing.PointF(marginesx, marginealto))
            marginealto = marginealto + e.Graphics.MeasureString(testo, F10, 1000).Height

            oggetto = Nothing

        Else
            marginealto = marginealto + 100
        End If

        '*************************************************************
        ' N U M   C O N T R O L L O   E   D A T A 
        '*************************************************************
        testo = nomedoc
        ' The right-hand column starts at marginesx plus larghezza, 450 units from the left.
        e.Graphics.DrawString(testo, F14, Brushes.Black, New System.Drawing.PointF(marginesx + larghezza, marginealto))
        marginealto = marginealto + e.Graphics.MeasureString(testo, F14, 1000).Height


        testo = "DPR n. 472 del 14/08/96"
        e.Graphics.DrawString(testo, F10, Brushes.Black, New System.Drawing.PointF(marginesx + larghezza, marginealto))
        marginealto = marginealto + (Height + e.Graphics.MeasureString(testo, F10, 1000).Height)


        ' The number text is followed directly by progressiv!carnumbollacqua, with no separator,
        ' and then by the date as typed.
        testo = "N. " & numbolletta.Text & progressiv!carnumbollacqua.Value & " del " & data.Text & vbCrLf
        e.Graphics.DrawString(testo, F14, Brushes.Black, New System.Drawing.PointF(marginesx + larghezza, marginealto))
        marginealto = marginealto + (Height + e.Graphics.MeasureString(testo, F14, 1000).Height)

        testo = dest.Text
        e.Graphics.DrawString(testo, F12, Brushes.Black, New System.Drawing.PointF(marginesx, marginealto))
        testo = dest1.Text
        e.Graphics.DrawString(testo, F12, Brushes.Black, New System.Drawing.PointF(marginesx + larghezza, marginealto))

        ' dest and dest1 share one top edge. The advance uses only dest1's measured height, since
        ' testo holds dest1 at this point, plus two spacer lines.
        marginealto = marginealto + (Height + Height + e.Graphics.MeasureString(testo, F12, 1000).Height)
        testo = "Causale di trasporto: " & vbCrLf
        testo = testo & Causaletrasporto.Text & vbCrLf
        testo = testo & causaletrasporto1.Text

        e.Graphics.DrawString(testo, F12, Brushes.Black, New System.Drawing.PointF(marginesx, marginealto))
        marginealto = marginealto + (Height + e.Graphics.MeasureString(testo, F12, 1000).Height)

        ' The quantity appears in digits and in words through CifreLettere.CalcolaLettere. The
        ' wording line comes from Parametri!Dicituraacqua, with a fixed default when that is
        ' empty.
        testo = "Descrizione dei beni:" & vbCrLf & "LT. " & quantità.Text & " (Litri " & CifreLettere.CalcolaLettere(quantità.Text) & ")" & vbCrLf
        testo = testo + IIf(NullotoVuoto(Parametri!Dicituraacqua.Value) <> "", Parametri!Dicituraacqua.Value, "di acque di vegetazione")


        e.Graphics.DrawString(testo, F12, Brushes.Black, New System.Drawing.PointF(marginesx, marginealto))
        marginealto = marginealto + (Height + e.Graphics.MeasureString(testo, F12, 1000).Height)

        ' The weight in kg repeats the quantity in litres unchanged.
        testo = "N. colli: 1    Peso kg. " & quantità.Text
        e.Graphics.DrawString(testo, F12, Brushes.Black, New System.Drawing.PointF(marginesx, marginealto))
        marginealto = marginealto + (Height + e.Graphics.MeasureString(testo, F12, 1000).Height)
        ' The carrier block is printed only when a carrier code is entered, in line with the extra
        ' copy counted for it.
        If CdblX(Vettore.Text) > 0 Then
            testo = "Vettore" & vbCrLf
            testo = testo & vett.Text

            e.Graphics.DrawString(testo, F12, Brushes.Black, New System.Drawing.PointF(marginesx, marginealto))
            marginealto = marginealto + (Height + e.Graphics.MeasureString(testo, F12, 1000).Height)
        End If
        testo = "Cognome e nome del conducente: ___________________________  Firma: _________________________"

        e.Graphics.DrawString(testo, F12, Brushes.Black, New System.Drawing.PointF(marginesx, marginealto))
        marginealto = marginealto + (Height + e.Graphics.MeasureString(testo, F12, 1000).Height)

        testo = "Data e ora di partenza: _________________________"
        e.Graphics.DrawString(testo, F12, Brushes.Black, New System.Drawing.PointF(marginesx, marginealto))
        marginealto = marginealto + (Height + e.Graphics.MeasureString(testo, F12, 1000).Height)
        F10.Dispose()
        F12.Dispose()
        F14.Dispose()
        F20.Dispose()
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Prints ncopie copies of the transport document and then saves, so a new record is printed
    ''' with the previewed number before the counter is advanced. A copy count of zero or less
    ''' prints nothing but still saves.
    ''' </summary>
    Private Sub BtnStampaScheda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStampaScheda.Click
        If IsDate(data.Text) = False Then
            MsgBox("Scheda incompleta", MsgBoxStyle.Critical)
        Else
            For i As Double = 1 To CdblX(ncopie.Text)
                PrintDocument2.Print()
            Next

            Salvabutt_Click(sender, e)
            MsgBox("STAMPA COMPLETATA", MsgBoxStyle.Information)

        End If

    End Sub

    Private Sub dest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dest.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub campagna_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles campagna.DoubleClick
        ' A double-click restores the current campagna from Parametri.
        campagna.Text = Parametri!campagna.Value
    End Sub

    Private Sub campagna_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles campagna.TextChanged

    End Sub

    ''' <summary>
    ''' Shows the water available on the typed date: acquaprodotta summed from partite for the
    ''' current campagna up to that date, minus quantità summed from acqua up to the same date, e.g.
    ''' 12000 produced and 5000 shipped show 7000. Text that is not a date leaves the previous
    ''' figure in place.
    ''' </summary>
    Private Sub Data_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Data.TextChanged
        Dim Rs As New ADODB.Recordset
        Dim total As Long = 0

        If IsDate(data.Text) Then
            Rs.Open("select sum(acquaprodotta) as t from partite where campagna='" & Parametri!campagna.Value & "' and datalavo<=datevalue('" & _
            Rp(data.Text) & "')", Conn, 3, 3)

            total = total + Nulloto0(Rs!t.Value)
            Rs.Close()
            Rs.Open("select sum(quantità) as t from acqua where campagna='" & Parametri!campagna.Value & "' and data<=datevalue('" & _
            Rp(data.Text) & "')", Conn, 3, 3)

            total = total - Nulloto0(Rs!t.Value)
            Rs.Close()
            Acquaprodotta.Text = total

        End If


    End Sub

    End Class
