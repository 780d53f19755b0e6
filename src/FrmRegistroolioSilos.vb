' Maintains the silos table: a grid lists its rows, double-clicking one loads its fields into the
' form controls, and the save and delete buttons write back to the same table before the grid is
' rebuilt. Data moves between recordset fields and form controls by matching each field name,
' case-insensitively, with the name of a control placed directly on the form. The Id control links
' the parts: setting its text loads a row, and its value picks which row a save updates, with a
' save whose id matches no row adding a new one. Printing walks the table page by page, and the
' Id_stampa field remembers the last id drawn.
Imports ADODB
Public Class FrmRegistroolioSilos

    ' Impostazioni della tabella
    Dim MyTabella As String = "anagraficasilos"

    ' Fine impostazioni 


    ' id stampa, se cliccato sull'id indica l''der della riga da visualizzare 
    Dim Id_stampa As Long = 0

    ''' <summary>
    ''' Escape closes the form from the keyboard; other keys are ignored here.
    ''' </summary>
    Private Sub FrmUtenti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The grid is filled before the saved column widths are restored, because RiempiGriglia is
    ''' what creates the six columns those widths apply to.
    ''' </summary>
    Private Sub FrmUtenti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RiempiGriglia()

        mylibreria.LeggilarghezzaColonne(Griglia)


    End Sub

    ''' <summary>
    ''' Recursively empties every TextBox and TestoG and unchecks every CheckBox in the container
    ''' and in all nested containers; other controls, RadioButtons included, keep their state.
    ''' </summary>
    Sub puliscicampi(ByVal Container As Control)
        Dim ctrl As Control
        For Each ctrl In Container.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is TestoG Then
                Dim txt As Control
                txt = ctrl
                txt.Text = ""
            ElseIf TypeOf ctrl Is CheckBox Then
                Dim chkBox As CheckBox
                chkBox = ctrl
                chkBox.Checked = False
            End If

            ' Recursion reaches controls inside panels and group boxes, which the field mapping in
            ' the save methods does not search.
            If ctrl.HasChildren Then
                puliscicampi(ctrl)
            End If
        Next ctrl
    End Sub


    ''' <summary>
    ''' Rebuilds the grid from scratch on every call: rows are cleared, the six columns are
    ''' re-titled, and one row is added per table record in codice order.
    ''' </summary>
    Sub RiempiGriglia()
        Dim Rec As New Recordset
        Dim srec As String
        Griglia.Rows.Clear()
        Griglia.RowCount = 0

        Griglia.ColumnCount = 6
        Griglia.Columns(0).HeaderText = ""

        Griglia.Columns(1).HeaderText = "Codice"
        Griglia.Columns(2).HeaderText = "Capacità"
        Griglia.Columns(3).HeaderText = "Giacenza iniziale"
        Griglia.Columns(4).HeaderText = "Tipo"
        Griglia.Columns(5).HeaderText = "Indirizzo"

        ' Column 0 holds the record id; it stays hidden but is what the double-click and other
        ' handlers read to identify a row.
        Griglia.Columns(0).Visible = False

        ' The constant "where true" lets the optional filter be appended with a plain " and ...".
        ' The filter matches codice exactly, so typing S1 shows only a silos whose code is exactly
        ' S1, not S10.
        srec = "select * from " & MyTabella & " where true"
        If Filtro.Text <> "" Then
            srec = srec & " and codice='" & mylibreria.Rp(Filtro.Text) & "'"
        End If
        srec = srec & " order by codice"

        ' In ADODB the arguments 3, 3 open a static cursor with optimistic locking.
        Rec.Open(srec, Conn, 3, 3)

        Dim totale_ingresso, totale_uscita As Decimal
        totale_ingresso = 0
        totale_uscita = 0
        ' Starts at -1 so that the first record, after the increment, lands in grid row 0.
        Dim nrar As Integer = -1

        Do While Not Rec.EOF
            nrar = nrar + 1
            Griglia.Rows.Add()
            Griglia.Item(0, nrar).Value = Rec("id").Value
            Griglia.Item(1, nrar).Value = Rec("codice").Value
            Griglia.Item(2, nrar).Value = Rec("capacità").Value
            Griglia.Item(3, nrar).Value = Rec("giacenzainiziale").Value
            ' The Tipo column is a description built by DescrizionetipoOlio from five flag and
            ' origin fields, not a single stored value.
            Griglia.Item(4, nrar).Value = DescrizionetipoOlio(Rec("flagconvenzionale").Value, Rec("Flagbiologico").Value, Rec("flagestrattoafreddo").Value, Rec("origineolive").Value, Rec("contoterzi").Value)
            Griglia.Item(5, nrar).Value = Rec("indirizzo").Value

            Rec.MoveNext()
        Loop
        Rec.Close()


    End Sub

    ''' <summary>
    ''' Copies the form controls into the record whose id is in Id, adding a new record when none
    ''' matches; btn_salva_Click does the same but also validates and handles radio buttons.
    ''' </summary>
    Private Sub SalvaToolStripButton_Click(sender As Object, e As EventArgs)
        Dim rec As New Recordset
        Dim f, c, s As String

        s = "select * from " & MyTabella & " where id=" & mylibreria.CdblX(Id.Text)
        rec.Open(s, Conn, 3, 3)
        ' BOF on a freshly opened recordset means the query returned no row, so the save becomes
        ' an insert.
        If rec.BOF Then rec.AddNew()


        With rec
            For Each Campo As Field In .Fields
                c = UCase(Campo.Name)
                ' The id field is never copied from the form.
                If c = "ID" Then Continue For
                ' Only controls placed directly on the form are searched, so a control inside a
                ' panel is never saved even if its name matches a field.
                For Each ControllodelForm As Control In Me.Controls
                    f = UCase(ControllodelForm.Name)
                    If c = f Then
                        ' A date field gets DBNull when the text is not a valid date, so an empty
                        ' box stores null.
                        If Campo.Type = DataTypeEnum.adDate _
                            Or Campo.Type = DataTypeEnum.adDBTimeStamp Then
                            If IsDate(ControllodelForm.Text) Then
                                Campo.Value = ControllodelForm.Text
                            Else
                                Campo.Value = DBNull.Value
                            End If

                        ElseIf Campo.Type = DataTypeEnum.adCurrency _
                            Or Campo.Type = DataTypeEnum.adDouble _
                            Or Campo.Type = DataTypeEnum.adSingle _
                            Or Campo.Type = DataTypeEnum.adInteger _
                            Or Campo.Type = DataTypeEnum.adSmallInt Then
                            Campo.Value = mylibreria.CdblX(ControllodelForm.Text)
                        Else
                            If Campo.Type = DataTypeEnum.adBoolean Then
                                Dim Chk As CheckBox
                                ' This assignment requires the matching control to be a CheckBox.
                                Chk = ControllodelForm
                                Campo.Value = Chk.Checked
                            Else
                                Campo.Value = ControllodelForm.Text
                            End If
                        End If
                        ' Stops at the first control whose name matches, so each field is filled
                        ' from at most one control.
                        Exit For
                    End If

                Next
            Next
        End With

        With rec
            .Update()
        End With
        rec = Nothing
        ' After saving, the form is cleared and the grid rebuilt so the new or changed row
        ' appears.
        puliscicampi(Me)
        RiempiGriglia()

        Indirizzo.Focus()

    End Sub

    ''' <summary>
    ''' Loads the record whose id is typed or set into Id and copies each field into the same-named
    ''' control on the form; an empty or zero id loads nothing.
    ''' </summary>
    Private Sub Id_TextChanged(sender As Object, e As EventArgs) Handles Id.TextChanged
        Dim rec As New Recordset
        Dim s, c, f As String

        If Val(Id.Text) <> 0 Then
            s = "select * from " & MyTabella & " where id=" & mylibreria.CdblX(Id.Text)
            rec.Open(s, Conn, 3, 3)
            ' When the id matches no row the controls keep their current content.
            If Not rec.BOF Then
                With rec
                    For Each Campo As Field In .Fields
                        c = UCase(Campo.Name)
                        For Each ControllodelForm As Control In Me.Controls
                            f = UCase(ControllodelForm.Name)
                            If c = f Then
                                Dim Control As Control = ControllodelForm

                                ' Boolean fields drive CheckBox or RadioButton controls; any other
                                ' matching control type is left untouched.
                                If Campo.Type = DataTypeEnum.adBoolean Then
                                    If TypeOf Control Is CheckBox Then
                                        Dim Chk As New CheckBox()
                                        Chk = CType(Control, CheckBox)
                                        Chk.Checked = IIf(mylibreria.NullotoVuoto(Campo.Value), True, False)
                                    End If
                                    If TypeOf Control Is RadioButton Then
                                        Dim Chk As New RadioButton()
                                        Chk = CType(Control, RadioButton)
                                        Chk.Checked = IIf(mylibreria.NullotoVuoto(Campo.Value), True, False)
                                    End If

                                Else
                                    ' Every non-boolean field is written into its control as a
                                    ' TextBox, with trailing spaces removed.
                                    Dim Text As New TextBox()
                                    Text = CType(Control, TextBox)
                                    Text.Text = RTrim(mylibreria.NullotoVuoto(Campo.Value))
                                End If
                                Exit For
                            End If
                        Next
                    Next

                End With
            End If
            rec.Close()
        End If


        ' Focus moves to Capacità even when no record was loaded, for example when btn_salva_Click
        ' clears Id.
        Capacità.Focus()
    End Sub

    ''' <summary>
    ''' Header double-clicks give RowIndex -1 and are ignored. Putting the hidden id into Id fires
    ''' Id_TextChanged, which loads the record; double-clicking the row already loaded changes no
    ''' text and so reloads nothing.
    ''' </summary>
    Private Sub Griglia_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Id.Text = Griglia(0, e.RowIndex).Value

        Capacità.Focus()
    End Sub



    Private Sub StampaToolStripButton_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub Griglia_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia.CellContentClick

    End Sub


    ''' <summary>
    ''' Every column resize is stored at once through mylibreria, and Load reads the widths back.
    ''' </summary>
    Private Sub Griglia_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles Griglia.ColumnWidthChanged
        mylibreria.ScriviLarghezzaColonne(Griglia)
    End Sub

    Private Sub f_idcliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)


    End Sub

    Private Sub f_idcliente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub

    ''' <summary>
    ''' F2 in the Capacità box opens a pick list of clients whose nominativo starts with the typed
    ''' text.
    ''' </summary>
    Private Sub idcliente_KeyDown(sender As Object, e As KeyEventArgs) Handles Capacità.KeyDown
        Dim rec As New Recordset
        If e.KeyCode = System.Windows.Forms.Keys.F2 Then

            ' The control that had focus is kept in ActControl before the list dialog opens.
            ActControl = Me.ActiveControl
            ' A numeric entry is not used as a name prefix: the box is cleared, so the list shows
            ' all clients.
            If IsNumeric(sender.text) Then

                sender.text = ""
            End If

            Dim Listagenerica As New FrmListaGen()
            Listagenerica.Text = "Elenco clienti"
            With Listagenerica.Lista
                .Rows.Clear()
                .ColumnCount = 3
                .Columns(1).HeaderText = "Nominativo"
                .Columns(2).HeaderText = "Città"
                ' Column 0 carries the hidden client id, as in the main grid.
                .Columns(0).Visible = False
                .Columns(1).Width = 200
                .Columns(2).Width = 200

                Dim srec As String = "select * from clienti " & _
                                    "where 1=1 "

                srec = srec & " and nominativo like '" & mylibreria.Rp(sender.Text) & "%'"

                srec = srec & " order by nominativo"

                rec.Open(srec, Conn, 3, 3)

                Dim y As Integer = -1

                Do While Not rec.EOF
                    y = y + 1
                    .Rows.Add()
                    .Item(0, y).Value = rec("id").Value
                    .Item(1, y).Value = mylibreria.NullotoVuoto(rec("nominativo").Value)
                    .Item(2, y).Value = rec("città").Value
                    rec.MoveNext()
                Loop

                rec.Close()
                ' y is still -1 when no client matched, and then the dialog is discarded without
                ' being shown.
                If y = -1 Then
                    Listagenerica.Dispose()
                    Exit Sub
                End If
            End With

            Listagenerica.ShowDialog()
            Listagenerica.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Checks the two required fields, then writes the form controls into the row whose id is in
    ''' Id, adding a row when none matches.
    ''' </summary>
    Private Sub btn_salva_Click(sender As Object, e As EventArgs) Handles btn_salva.Click
        Dim rec As New Recordset
        Dim s, c, f As String

        If Codice.Text = "" Then
            MsgBox("Codice non corretto", MsgBoxStyle.Exclamation)
            Codice.Focus()
            Exit Sub

        End If

        ' origineolive must give a nonzero value through mylibreria.CdblX, so an origin it reads
        ' as 0 blocks the save.
        If mylibreria.CdblX(origineolive.Text) = 0 Then
            MsgBox("Origine olive non corretto", MsgBoxStyle.Exclamation)
            origineolive.Focus()
            Exit Sub
        End If

        s = "select * from " & MyTabella & " where id=" & mylibreria.CdblX(Id.Text)
        rec.Open(s, Conn, 3, 3)
        If rec.BOF Then rec.AddNew()


        With rec
            For Each Campo As Field In .Fields
                c = UCase(Campo.Name)
                If c = "ID" Then Continue For

                For Each ControllodelForm As Control In Me.Controls
                    f = UCase(ControllodelForm.Name)
                    If c = f Then
                        If Campo.Type = DataTypeEnum.adDate _
                            Or Campo.Type = DataTypeEnum.adDBTimeStamp Then
                            If IsDate(ControllodelForm.Text) Then
                                Campo.Value = ControllodelForm.Text
                            Else
                                Campo.Value = DBNull.Value
                            End If

                        ElseIf Campo.Type = DataTypeEnum.adCurrency _
                            Or Campo.Type = DataTypeEnum.adDouble _
                            Or Campo.Type = DataTypeEnum.adSingle _
                            Or Campo.Type = DataTypeEnum.adInteger _
                            Or Campo.Type = DataTypeEnum.adSmallInt Then
                            Campo.Value = mylibreria.CdblX(ControllodelForm.Text)
                        Else
                            ' Boolean fields accept either a CheckBox or a RadioButton here; any
                            ' other control type leaves the field unchanged.
                            If Campo.Type = DataTypeEnum.adBoolean Then
                                If TypeOf ControllodelForm Is CheckBox Then
                                    Dim Chk As CheckBox
                                    Chk = ControllodelForm
                                    Campo.Value = Chk.Checked
                                End If
                                If TypeOf ControllodelForm Is RadioButton Then
                                    Dim Rad As RadioButton
                                    Rad = ControllodelForm
                                    Campo.Value = Rad.Checked
                                End If
                            Else
                                Campo.Value = ControllodelForm.Text
                            End If

                        End If
                        Exit For
                    End If

                Next
            Next
        End With

        With rec
            .Update()
            .Close()
        End With

        ' Clearing Id fires Id_TextChanged, which finds nothing to load but moves focus to
        ' Capacità; the Codice.Focus below runs afterwards and wins.
        Id.Text = ""
        puliscicampi(Me)

        RiempiGriglia()
        Codice.Focus()
        rec = Nothing

    End Sub

    ''' <summary>
    ''' The delete runs only after two consecutive Yes answers, and removes the row whose id is in
    ''' Id.
    ''' </summary>
    Private Sub frm_elimina_Click(sender As Object, e As EventArgs) Handles frm_elimina.Click

        If MsgBox("Attenzione, eliminare la riga corrente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If MsgBox("Attenzione, eliminare la riga corrente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Conn.Execute("delete * from " & MyTabella & " where id=" & mylibreria.CdblX(Id.Text))
                puliscicampi(Me)
                RiempiGriglia()
            End If
        End If

    End Sub

    Private Sub btn_chiudi_Click(sender As Object, e As EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds tab-separated text, one line per grid row with a nonzero Giacenza iniziale value, and
    ''' puts it on the clipboard.
    ''' </summary>
    Private Sub btn_copia_Click(sender As Object, e As EventArgs)
        Dim testo As String
        testo = ""


        ' The loop skips grid row 0 and the last three rows: with 10 rows it reads rows 1 to 6.
        For y As Integer = 1 To Griglia.RowCount - 1 - 3

            If mylibreria.CdblX(Griglia.Item(3, y).Value) = 0 Then Continue For

            ' Each line holds five tab-separated columns: a fixed code, a description followed by
            ' the quantity, the unit NR, a count of 1 and the quantity again.
            testo = testo & "00007" & vbTab
            testo = testo & "Gasolio per autotr. S. 0.35% " & Griglia.Item(3, y).Value & Chr(9)
            testo = testo & "NR" & vbTab
            testo = testo & "1" & vbTab  ' nr.
            testo = testo & Griglia.Item(3, y).Value & Chr(9)
            testo = testo & vbNewLine


        Next

        Clipboard.Clear()
        Clipboard.SetText(testo)

        ' incolla in excel per controllare

    End Sub

    ''' <summary>
    ''' After confirmation, for each grid row from row 1 onward, reads the BUONI record with the id
    ''' in column 0 and, if its importo is positive, records an offsetting entry and stamps the
    ''' original as collected today.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)

        If MsgBox("Sei sicuro di voler incassare le partite elencate?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim rec, rec1 As Recordset
        rec = New Recordset
        rec1 = New Recordset
        rec.Open("select * from BUONI", Conn, 3, 3)
        ' elenca le partite e determina quella con codice Partita... 
        For y As Integer = 1 To Griglia.RowCount - 1
            ' Rows whose hidden id reads as 0 are skipped.
            If mylibreria.CdblX(Griglia.Item(0, y).Value) = 0 Then Continue For


            ' rec1 is reopened for each row and closed at the end of the iteration, so it holds
            ' one record at a time while rec stays open for the inserts.
            rec1.Open("select * from BUONI where id=" & mylibreria.CdblX(Griglia.Item(0, y).Value), Conn, 3, 3)
            If rec1.Fields("importo").Value > 0 Then
                rec.AddNew()
                rec.Fields("IdCliente").Value = rec1.Fields("IdCliente").Value
                rec.Fields("Data").Value = Today
                rec.Fields("dataemissione").Value = rec1.Fields("Data").Value
                ' The new entry mirrors the original with the opposite sign: an importo of 50
                ' produces a row of -50 dated today, keeping the original date in dataemissione
                ' and its id in idemissione.
                rec.Fields("importo").Value = rec1.Fields("importo").Value * (-1)
                rec.Fields("idemissione").Value = rec1.Fields("Id").Value


                rec.Update()

                ' The original row is marked as collected only after the offsetting row has been
                ' written.
                rec1.Fields("dataincasso").Value = Today
                rec1.Update()

            End If


            rec1.Close()
        Next

        rec.Close()
        MsgBox("Operazione completata", MsgBoxStyle.Information)
        RiempiGriglia()


    End Sub

    ''' <summary>
    ''' Copies the grid's headers, column styles, visibility and every cell value into a FrmElenco
    ''' grid and shows it modally.
    ''' </summary>
    Private Sub btn_stampa_Click(sender As Object, e As EventArgs)
        ' Non più utilizzato
        Dim nf As New FrmElenco
        Dim y, x As Integer
        nf.griglia.RowCount = Griglia.RowCount
        nf.griglia.ColumnCount = Griglia.ColumnCount
        For x = 0 To Griglia.ColumnCount - 1
            nf.griglia.Columns(x).HeaderText = Griglia.Columns(x).HeaderText
            nf.griglia.Columns(x).DefaultCellStyle = Griglia.Columns(x).DefaultCellStyle
            nf.griglia.Columns(x).Visible = Griglia.Columns(x).Visible
        Next

        For y = 0 To Griglia.RowCount - 1
            For x = 0 To Griglia.ColumnCount - 1
                nf.griglia.Item(x, y).Value = Griglia.Item(x, y).Value
            Next
        Next
        nf.ShowDialog()
        nf.Dispose()
    End Sub

    ''' <summary>
    ''' The grid is requeried on every change of Filtro, one database query per keystroke.
    ''' </summary>
    Private Sub f_nominativo_TextChanged(sender As Object, e As EventArgs) Handles Filtro.TextChanged
        RiempiGriglia()
    End Sub

    ''' <summary>
    ''' Shows the preview of PrintDocument1; its BeginPrint handler resets Id_stampa for each run.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
    End Sub

    Private Sub PrintPreviewDialog1_Load(sender As Object, e As EventArgs) Handles PrintPreviewDialog1.Load

    End Sub

    Private Sub PrintDocument1_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Ogni stampa, dell'anteprima e poi della stampante, riparte dal primo silos.
        Id_stampa = 0
    End Sub

    ''' <summary>
    ''' Prints one six-line label per silos record, continuing after the last id printed and asking
    ''' for more pages while records remain.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        PaginaInPunti(sender, e)
        '  http://www.myvbcode.com/vb-code/Printing/Setting-Up-Fonts-For-Printing.aspx

        Dim rec As Recordset
        rec = New Recordset
        ' Only records with id greater than Id_stampa are read, so each page resumes after the
        ' last label drawn on the previous one; the first page reads ids above 0.
        rec.Open("select * from " & MyTabella & " where id>" & Id_stampa, Conn, 3, 3)

        Dim fnt As New Font("Arial", 26)
        Dim stringa_da_stampare As String = ""
        Dim Larghezza As Integer = 100

        Dim Y As Long = 100
        Do While Not rec.EOF
            ' A label is drawn only when all six of its lines fit on this page. Otherwise its id
            ' is not yet stored in Id_stampa, so the next page starts with that same label.
            If Y + 6 * e.Graphics.MeasureString(" ", fnt).Height > e.PageBounds.Height Then
                ' Example: if a line measures 40 and the page is 1100 high, labels start at Y =
                ' 100, 340, 580 and 820; the next would start at 1060, and 1060 + 240 exceeds
                ' 1100, so it moves to the next page.
                e.HasMorePages = True
                rec.Close()
                fnt.Dispose()
                Exit Sub
            End If


            stringa_da_stampare = "Codice silos: " & rec.Fields("codice").Value
            e.Graphics.DrawString(stringa_da_stampare, fnt, Brushes.Black, Larghezza, Y)
            Y = Y + e.Graphics.MeasureString(stringa_da_stampare, fnt).Height
            stringa_da_stampare = "Capacità silos: " & rec.Fields("capacità").Value
            e.Graphics.DrawString(stringa_da_stampare, fnt, Brushes.Black, Larghezza, Y)
            Y = Y + e.Graphics.MeasureString(stringa_da_stampare, fnt).Height

            stringa_da_stampare = "Categoria: " & rec.Fields("codicecategoriaolio").Value
            e.Graphics.DrawString(stringa_da_stampare, fnt, Brushes.Black, Larghezza, Y)
            Y = Y + e.Graphics.MeasureString(stringa_da_stampare, fnt).Height

            stringa_da_stampare = "Tipo olio: " & DescrizionetipoOlio(rec.Fields("flagconvenzionale").Value, rec.Fields("Flagbiologico").Value, rec.Fields("flagestrattoafreddo").Value, rec.Fields("origineolive").Value, rec.Fields("contoterzi").Value)
            e.Graphics.DrawString(stringa_da_stampare, fnt, Brushes.Black, Larghezza, Y)
            Y = Y + e.Graphics.MeasureString(stringa_da_stampare, fnt).Height


            ' Two blank lines end each label, making six lines in all, which is the 6 in the fit
            ' test above.
            stringa_da_stampare = " "
            e.Graphics.DrawString(stringa_da_stampare, fnt, Brushes.Black, Larghezza, Y)
            Y = Y + e.Graphics.MeasureString(stringa_da_stampare, fnt).Height

            stringa_da_stampare = " "
            e.Graphics.DrawString(stringa_da_stampare, fnt, Brushes.Black, Larghezza, Y)
            Y = Y + e.Graphics.MeasureString(stringa_da_stampare, fnt).Height


            ' Id_stampa advances only after the whole label is drawn, so a label is never split
            ' across pages.
            Id_stampa = rec.Fields("id").Value

            rec.MoveNext()
        Loop
        rec.Close()
        fnt.Dispose()
        ' Reached when the records run out, which ends the print job.
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' The description label d_origineolive follows every change of the origin code.
    ''' </summary>
    Private Sub origineolive_TextChanged(sender As Object, e As EventArgs) Handles origineolive.TextChanged
        d_origineolive.Text = DescrizioneOrgineOlive(sender.TEXT)
    End Sub
End Class
