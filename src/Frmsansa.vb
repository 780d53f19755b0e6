' Lets the user enter, list, print and delete olive pomace delivery notes stored in the table
' named by MyTabella, with a grid of past notes showing each note's remaining stock. Saving goes
' through Salvabutt_Click, which F9, the toolbar save button, the close prompt and the print
' button all reach. Saving takes a new note number from the shared progressiv counter and can open
' frmRegistroOlio for a register entry. Filling a text box whose name matches a field (Idnum,
' destinazione, Vettore, Data) fires its TextChanged handler, which loads related data. So loading
' a record also fills the destination labels, carrier labels and stock figure. Column widths are
' saved through ScriviLarghezzaColonne and restored through LeggilarghezzaColonne.
Imports ADODB
Imports System.Drawing.Printing
Public Class Frmsansa
    ''' <summary>
    ''' Table name used by the record, list and delete queries. Data_TextChanged and the ts subquery
    ''' in RiempiGriglia write the same name "sansa" directly, so changing this value alone would
    ''' split them.
    ''' </summary>
    Dim MyTabella As String = "sansa"
    ''' <summary>
    ''' Dirty flag: a key press on the form sets it, and a save or a field clear resets it.
    ''' FormClosing checks it before offering to save.
    ''' </summary>
    Dim MyFlagCambiato As Boolean

    Private Sub FrmContabilita_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Widths are stored before the save prompt, so they are kept even if the user declines to
        ' save.
        ScriviLarghezzaColonne(griglia)
        If MyFlagCambiato Then
            If MsgBox("Salvare le modifiche?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Saving here runs the full Salvabutt_Click path, including date validation and
                ' the register prompts, before the form finishes closing.
                SalvaToolStripButton_Click(SalvaToolStripButton, New EventArgs)
            End If
        End If
    End Sub



    Private Sub FrmUtenti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyAscii As Short = CShort(e.KeyCode)
        Dim KeyShift As Short = CShort(e.KeyData \ &H10000)

        ' F9 works as a save shortcut and Escape closes the form, which still runs the FormClosing
        ' save prompt.
        If KeyAscii = Keys.F9 Then
            SalvaToolStripButton_Click(SalvaToolStripButton, New EventArgs())
        End If
        If KeyAscii = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmContabilita_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Any key press that reaches the form's KeyPress handler marks the record as changed, even
        ' if the key does not alter a value.
        MyFlagCambiato = True
    End Sub

    Private Sub FrmUtenti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyFlagCambiato = False

        ' A carrier code greater than zero adds one copy to the configured count, so NCopieDoc 2
        ' with a carrier gives 3 copies. The same rule is repeated in Vettore_TextChanged,
        ' NuovoToolStripButton_Click and Salvabutt_Click.
        If CdblX(Vettore.Text) > 0 Then
            ncopie.Text = Parametri!NCopieDoc.Value + 1
        Else
            ncopie.Text = (Parametri!NCopieDoc.Value)
        End If
        ' The grid is built before the widths are read, because LeggilarghezzaColonne needs the
        ' seven columns that RiempiGriglia creates.
        RiempiGriglia()
        LeggilarghezzaColonne(griglia)
    End Sub

    ''' <summary>
    ''' Walks the control tree recursively and empties every TextBox and TestoG, including Idnum. An
    ''' empty Idnum is what makes the next save insert a new row. Check boxes, labels and
    ''' NumericUpDown controls are not touched.
    ''' </summary>
    Public Sub puliscicampi(ByVal Container As Control)
        Dim c As Control
        Dim ctl As Control
        Dim numero As Decimal = 1

        For Each ctl In Container.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is TestoG Then
                c = ctl
                c.Text = ""
            End If
            If ctl.HasChildren Then
                puliscicampi(ctl)
            End If
        Next

        ' Clearing counts as a clean state, so the close prompt does not fire for a form that was
        ' just reset.
        MyFlagCambiato = False

    End Sub

    Sub RiempiGriglia()
        Dim Rs As New ADODB.Recordset 'recordset per lettura
        Dim sSql As String 'stringa SQL per le query
        Dim riga As Integer
        Dim MyDestinazione As String

        ' The grid is hidden while it is rebuilt and shown again only after the last row is added.
        griglia.Visible = False
        With griglia
            .RowCount = 0
            .ColumnCount = 7
            griglia.Columns(0).HeaderText = ""
            griglia.Columns(1).HeaderText = "Data"
            griglia.Columns(2).HeaderText = "N. bolletta"
            griglia.Columns(3).HeaderText = "Quantità"
            griglia.Columns(4).HeaderText = "Produzione"
            griglia.Columns(5).HeaderText = "Giacenza"
            griglia.Columns(6).HeaderText = "Destinazione"
            ' Column 0 holds the hidden record id that the double-click handler reads. Production,
            ' stock and destination are computed but hidden, though the PrintPage routine still
            ' prints them.
            .Columns(0).Visible = False
            .Columns(4).Visible = False
            .Columns(5).Visible = False
            .Columns(6).Visible = False
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With

        ' Reads every note, newest first, with ties broken by idNUM. Two scalar subqueries give
        ' tc, the pomace produced in the current campaign up to the note's date, and ts, the
        ' quantity delivered up to that date. The left join keeps notes that have no matching
        ' destination code.
        sSql = "select  s1.*,destinazione.destinatario1,(select sum(sansaprodotta) as t from partite where campagna='" & Parametri!campagna.Value & "' and datalavo<=data) as tc,(select sum(quantità) as t from sansa where campagna='" & Parametri!campagna.Value & "' and data<=s1.data) as ts from " & MyTabella & " as s1 left join destinazione on destinazione.codice=s1.destinazione order by data desc,idNUM desc"
        With Rs
            .Open(sSql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            riga = -1
            Do While Not .EOF
                riga = riga + 1
                griglia.Rows.Add()
                griglia(0, riga).Value = .Fields("idNUM").Value
                griglia(1, riga).Value = Format((.Fields("data").Value), "d")
                griglia(2, riga).Value = .Fields("nUMbolletta").Value
                griglia(3, riga).Value = .Fields("quantità").Value
                griglia(4, riga).Value = Nulloto0(.Fields("tc").Value)
                ' Stock after this note is tc minus ts, with nulls turned into 0 through Nulloto0.
                ' For example, tc 1200 and ts 800 give 400.
                griglia(5, riga).Value = Nulloto0(.Fields("tc").Value) - Nulloto0(.Fields("ts").Value)
                griglia(6, riga).Value = .Fields("destinatario1").Value
                .MoveNext()
            Loop
            .Close()
        End With
        griglia.Visible = True
    End Sub

    Private Sub SalvaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaToolStripButton.Click
        ' F9 e la domanda alla chiusura salvano da qui.
        Salvabutt_Click(sender, e)
    End Sub


    Private Sub Id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Idnum.TextChanged
        'ricerca un contatto in base al Id digitato, se trovato lo visualizza
        Dim Rs As New ADODB.Recordset 'recordset per lettura
        Dim sSql As String 'stringa SQL per le query
        Dim FieldSource As Field
        Dim nome As String
        Dim ctl As Control
        Dim a As Control
        ' A blank or non-numeric id skips the lookup entirely, so clearing Idnum leaves the other
        ' fields as they are.
        If Val(Idnum.Text) <> 0 Then
            sSql = "select * from " & MyTabella & " where idnum=" & CdblX(Idnum.Text)
            With Rs
                .Open(sSql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                If Not .BOF Then  'se il record è stato trovato... 'BOF=Inizio file
                    ' Each field is copied into the form's direct child control whose name matches
                    ' the field name, ignoring case. Fields without a matching control are
                    ' skipped, and controls inside containers are not searched by this loop.
                    For Each FieldSource In .Fields
                        nome = UCase(FieldSource.Name) 'Preleva nome del campo determinato dal ciclo

                        For Each ctl In Controls
                            Dim NomeCampo As String = UCase(ctl.Name)
                            If nome = NomeCampo Then 'se i nomi sono uguali inserisci il valore letto
                                a = ctl
                                ' The ADO field type code picks how the value is written. Type 11
                                ' goes to a CheckBox's Checked property. Type 135 takes the first
                                ' six and last two characters of the value's text, which turns
                                ' dd/MM/yyyy text into dd/MM/yy. Anything else is written as
                                ' right-trimmed text.
                                If FieldSource.Type = 1 Then
                                    a.Text = IIf(NullotoVuoto(FieldSource.Value), 1, 0)
                                ElseIf FieldSource.Type = 11 Then
                                    Dim c As CheckBox = ctl
                                    c.Checked = (FieldSource.Value)
                                ElseIf FieldSource.Type = 135 And Not IsDBNull(FieldSource.Value) Then
                                    a.Text = Microsoft.VisualBasic.Left(FieldSource.Value, 6) & Microsoft.VisualBasic.Right(FieldSource.Value, 2)
                                Else
                                    a.Text = RTrim(NullotoVuoto(FieldSource.Value))
                                    If TypeOf a Is NumericUpDown Then
                                        Dim Nsupdown As NumericUpDown = a
                                        ' NumericUpDown controls also get their numeric Value,
                                        ' because setting only Text does not update the number the
                                        ' control holds.
                                        Nsupdown.Value = (FieldSource.Value)
                                    End If
                                End If
                                Exit For
                            End If
                        Next
                    Next
                End If
                .Close()
            End With
        End If
    End Sub
    Private Sub Griglia_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        ' Putting the id into Idnum fires Id_TextChanged, which loads the record into the form.
        Idnum.Text = griglia.Item(0, e.RowIndex).Value
        Data.Focus()
    End Sub

    Private Sub StampaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            PrintDocument1.Print()

        Catch ex As Exception

            MsgBox("Impossibile stampare" _
            & "rred while trying to load the  " _
            , MsgBoxStyle.Critical)

        End Try
    End Sub

    ''' <summary>
    ''' Prints the grid as a table, one call per page. The Static row counter carries the position
    ''' over to the next page and goes back to -1 only after the last row, so the next print job
    ''' starts from the top.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        PaginaInPunti(sender, e)
        Static row As Int16 = -1
        Static col As Int16 = 0

        Dim i As Int16
        Dim X1 As Integer = 10 'Left margin
        Dim Y2 As Integer = 10
        Dim fh1 As New StringFormat(StringFormatFlags.LineLimit)  'Intestazioni delle colonne
        Dim f1 As New Font(Font.FontFamily, 12, FontStyle.Regular) 'Carattere per intestazione
        Dim h1 As Int16
        h1 = f1.Height + 3
        Dim TEXTorientation As Int16 = 0
        TEXTorientation = Y2
        Dim x As Int16
        Dim immagine As Image
        immagine = Image.FromFile("logo.png")
        Dim centro As New Point(0, 0)

        x = X1
        For i = 0 To griglia.ColumnCount - 1
            ' Each cell is drawn as a box 10 units wider than its column, with text in a rectangle
            ' of the column's own width. The x position then moves by width plus 10, so boxes sit
            ' side by side.
            Dim RectnagleF3 As New RectangleF(x, TEXTorientation, griglia.Columns(i).Width, h1)
            Dim RectnagleF1 As New Rectangle(x, TEXTorientation, griglia.Columns(i).Width + 10, h1)
            fh1.Alignment = StringAlignment.Near
            ' Grid alignment is mapped to text alignment: centered and right-aligned columns are
            ' printed the same way, and all others are printed left-aligned.
            If griglia.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                fh1.Alignment = StringAlignment.Center
            End If
            If griglia.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                fh1.Alignment = StringAlignment.Far
            End If
            e.Graphics.DrawRectangle(Pens.Black, RectnagleF1)
            e.Graphics.DrawString(griglia.Columns(i).HeaderText, f1, Brushes.Black, RectnagleF3, fh1)
            x = x + griglia.Columns(i).Width + 10
        Next
        TEXTorientation = TEXTorientation + h1
        fh1.Alignment = StringAlignment.Near

        While 1 = 1
            ' An empty grid prints only the header row.
            If griglia.RowCount = 0 Then Exit While
            row += 1
            x = X1



            For i = 0 To griglia.ColumnCount - 1
                Dim RectnagleF4 As New RectangleF(x, TEXTorientation, griglia.Columns(i).Width, h1)
                Dim RectnagleF2 As New Rectangle(x, TEXTorientation, griglia.Columns(i).Width + 10, h1)
                fh1.Alignment = StringAlignment.Near
                If griglia.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then
                    fh1.Alignment = StringAlignment.Center
                End If
                If griglia.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                    fh1.Alignment = StringAlignment.Far
                End If
                e.Graphics.DrawRectangle(Pens.Black, RectnagleF2)
                e.Graphics.DrawString(CStr(griglia.Item(i, row).Value), f1, Brushes.Black, RectnagleF4, fh1)
                x = x + griglia.Columns(i).Width + 10
            Next

            TEXTorientation = TEXTorientation + h1

            ' The last row ends the job and resets the counter. Otherwise a new page is requested
            ' once y passes the page height minus 100.
            If row = griglia.RowCount - 1 Then
                e.HasMorePages = False
                row = -1
                Exit While
            End If
            If TEXTorientation > e.PageBounds.Height - 100 Then
                e.HasMorePages = True
                Exit While

            End If
        End While
        immagine.Dispose()
    End Sub

    Private Sub griglia_CellDoubleClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellDoubleClick
        ' A RowIndex of -1 means the header row was double-clicked, so there is no record id to
        ' load.
        If e.RowIndex < 0 Then Exit Sub
        Idnum.Text = griglia.Item(0, e.RowIndex).Value
        Data.Focus()
    End Sub

    Private Sub TagliaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagliaToolStripButton.Click
        Dim Sql As String
        If CdblX(Idnum.Text) > 0 Then
            If MsgBox("Eliminare la riga corrente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Deletes the note whose id is shown, then clears the fields and reloads the grid.
                ' The form closes whether or not the user confirmed.
                Sql = "delete * from " & MyTabella & " where idnum=" & CdblX(Idnum.Text)
                Conn.Execute(Sql)
                puliscicampi(Me)
                RiempiGriglia()
            End If
        End If
        Me.Close()

    End Sub

    Private Sub griglia_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellContentClick

    End Sub

    Private Sub conto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles quantità.KeyDown
        Dim Sql As String = ""
        ' F2 in the quantity box lists the distinct values of the "conto" column that start with
        ' the focused control's text. When a destinazione code is entered, the list is also
        ' filtered by sottoconto.
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            Dim Rs As New ADODB.Recordset 'recordset per lettura
            Dim Cmd As New ADODB.Command
            Dim Campo As String = "conto"
            Dim DbTable As String = MyTabella
            Sql = "select distinct " & Campo & " from " & DbTable & " where true "
            Sql = Sql & "and " & Campo & " like ? "
            If Trim(destinazione.Text) <> "" Then
                Sql = Sql & " and sottoconto='" & Rp(destinazione.Text) & "'"
            End If
            Sql = Sql & "order by " & Campo
            Cmd.ActiveConnection = Conn
            Cmd.CommandText = Sql
            ' The prefix is bound through the ? placeholder, and the trailing % makes LIKE match
            ' values that start with the typed text.
            Cmd.Parameters.Append(Cmd.CreateParameter("testo", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, ActControl.Text & "%"))
            Rs.Open(Cmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            FrmListaGen.Text = "Elenco voci"

            FrmListaGen.Lista.ColumnCount = 1
            ' The list's default FrmListaGen instance is pre-sized to 10000 rows, then cut down to
            ' the number of rows read. It is shown without blocking, and only if at least one
            ' value was found.
            FrmListaGen.Lista.RowCount = 10000
            FrmListaGen.Lista.Columns(0).HeaderText = "Condomino/Spesa"
            FrmListaGen.Lista.Columns(0).Width = FrmListaGen.Lista.Width
            FrmListaGen.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Dim riga As Short
            riga = -1
            Do Until Rs.EOF
                riga = riga + 1
                FrmListaGen.Lista.Item(0, riga).Value = Rs.Fields(Campo).Value
                Rs.MoveNext()
            Loop
            If riga > -1 Then
                FrmListaGen.Lista.RowCount = riga + 1
                FrmListaGen.Show()
            End If
        End If
    End Sub

    Private Sub conto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles quantità.TextChanged
    End Sub

    Private Sub Vettore_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles Vettore.Invalidated

    End Sub

    ''' <summary>
    ''' F2 in the destination or carrier box lists destinations whose DESTINATARIO1 starts with the
    ''' typed text, showing code and name. A new list form is opened modally and disposed
    ''' afterwards. ActControl tells the list form which box started the search.
    ''' </summary>
    Private Sub sottoconto_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles destinazione.KeyDown, Vettore.KeyDown
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            Dim Rs As New ADODB.Recordset
            Dim Cmd As New ADODB.Command
            Dim Campo As String = "DESTINATARIO1"
            Dim DbTable As String = "DESTINAZIONE"
            Cmd.ActiveConnection = Conn
            Cmd.CommandText = "select * from " & DbTable & " where " & Campo & " like ? order by " & Campo
            Cmd.Parameters.Append(Cmd.CreateParameter("testo", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, ActControl.Text & "%"))
            Rs.Open(Cmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            Dim Vlist As New FrmListaGen
            Dim riga As Short

            Vlist.Text = "Elenco voci"
            Vlist.Lista.ColumnCount = 2
            Vlist.Lista.Columns(0).HeaderText = "Voce"
            Vlist.Lista.Columns(0).Width = 100
            Vlist.Lista.Columns(1).Width = Me.Width - 100
            riga = -1
            Do Until Rs.EOF
                riga = riga + 1
                Vlist.Lista.Rows.Add()
                Vlist.Lista.Item(0, riga).Value = Rs("CODICE").Value
                Vlist.Lista.Item(1, riga).Value = Rs(Campo).Value
                Rs.MoveNext()
            Loop
            Rs.Close()

            If riga > -1 Then
                Vlist.ShowDialog()
            End If
            Vlist.Dispose()
        End If
    End Sub

    Private Sub sottoconto_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles destinazione.TextChanged
        Dim rs As New ADODB.Recordset
        ' A code greater than zero that exists in destinazione fills the recipient and place
        ' labels and the two transport-reason boxes that the transport document prints. Any other
        ' code clears only the two labels.
        If CdblX(destinazione.Text) > 0 Then

            rs.Open("select * from destinazione where codice=" & CdblX(destinazione.Text), Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            If Not rs.BOF Then
                dest.Text = "Destinatario:" & vbCrLf
                dest.Text = dest.Text + rs.Fields("Destinatario1").Value & vbCrLf
                dest.Text = dest.Text + rs.Fields("Destinatario2").Value & vbCrLf
                dest.Text = dest.Text + rs.Fields("Destinatario3").Value & vbCrLf
                dest.Text = dest.Text + "P.I. " & rs.Fields("Destinatario4").Value & vbCrLf
                dest1.Text = "Luogo di destinazione:" + vbCrLf
                dest1.Text = dest1.Text + rs.Fields("Luogo1").Value & vbCrLf
                dest1.Text = dest1.Text + rs.Fields("Luogo2").Value & vbCrLf
                dest1.Text = dest1.Text + rs.Fields("Luogo3").Value & vbCrLf
                causaletrasporto.Text = rs.Fields("causaletrasporto").Value
                causaletrasporto1.Text = rs.Fields("causaletrasporto1").Value
                rs.Close()
                Return
            Else
                rs.Close()

            End If
        End If
        ' Senza destinazione si svuotano le etichette stampate sul documento, come in Frmacqua.
        dest.Text = ""
        dest1.Text = ""
    End Sub

    ''' <summary>
    ''' Resets the form for a new note. The shown number is the counter plus one, as a preview only:
    ''' the counter itself is raised when the note is saved.
    ''' </summary>
    Private Sub NuovoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoToolStripButton.Click
        puliscicampi(Me)
        ' The date is today's text, keeping its first six and last two characters, which turns
        ' dd/MM/yyyy into dd/MM/yy. Setting it fires Data_TextChanged, which shows the stock
        ' figure.
        Data.Text = Microsoft.VisualBasic.Left(Today(), 6) & Microsoft.VisualBasic.Right(Today(), 2)
        campagna.Text = Parametri!campagna.Value
        If CdblX(Vettore.Text) > 0 Then
            ncopie.Text = Parametri!NCopieDoc.Value + 1
        Else
            ncopie.Text = (Parametri!NCopieDoc.Value)
        End If
        numbolletta.Text = progressiv!bollasansa.Value + 1
        dicitura.Text = Parametri!Diciturasansa.Value
    End Sub

    Private Sub Id_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs)

    End Sub

    ''' <summary>
    ''' Same F2 prefix lookup as the quantity box, run on the "categoria" column of MyTabella.
    ''' </summary>
    Private Sub vategoria_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            Dim Rs As New ADODB.Recordset 'recordset per lettura
            Dim Cmd As New ADODB.Command
            Dim Campo As String = "categoria"
            Dim DbTable As String = MyTabella
            Cmd.ActiveConnection = Conn
            Cmd.CommandText = "select distinct " & Campo & " from " & DbTable & " where " & Campo & " like ? order by " & Campo
            Cmd.Parameters.Append(Cmd.CreateParameter("testo", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, ActControl.Text & "%"))
            Rs.Open(Cmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)

            FrmListaGen.Text = "Elenco voci"

            FrmListaGen.Lista.ColumnCount = 1
            FrmListaGen.Lista.RowCount = 10000
            FrmListaGen.Lista.Columns(0).HeaderText = "Categoria"
            FrmListaGen.Lista.Columns(0).Width = FrmListaGen.Lista.Width
            FrmListaGen.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            Dim riga As Short
            riga = -1
            Do Until Rs.EOF
                riga = riga + 1
                FrmListaGen.Lista.Item(0, riga).Value = Rs.Fields(Campo).Value
                Rs.MoveNext()
            Loop
            If riga > -1 Then
                FrmListaGen.Lista.RowCount = riga + 1
                FrmListaGen.Show()
            End If
        End If
    End Sub

    Private Sub vategoria_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub griglia_ContextMenuChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles griglia.ContextMenuChanged

    End Sub

    Private Sub Vettore_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vettore.TextChanged
        Dim rs As New ADODB.Recordset
        ' A known carrier code fills the carrier label printed on the document and sets the copy
        ' count to NCopieDoc plus one. An unknown or empty code clears the label and goes back to
        ' the base count.
        If CdblX(Vettore.Text) > 0 Then
            rs.Open("select * from destinazione where codice=" & CdblX(Vettore.Text), Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            If Not rs.BOF Then
                vett.Text = rs.Fields("Destinatario1").Value & vbCrLf
                vett.Text = vett.Text + rs.Fields("Destinatario2").Value & vbCrLf
                vett.Text = vett.Text + rs.Fields("Destinatario3").Value & vbCrLf
                vett.Text = vett.Text + "P.I. " & rs.Fields("Destinatario4").Value & vbCrLf
                rs.Close()
                ncopie.Text = Parametri!NCopieDoc.Value + 1
                Exit Sub
            End If
            rs.Close()
        End If
        vett.Text = ""
        ncopie.Text = (Parametri!NCopieDoc.Value)
    End Sub

    Private Sub griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles griglia.ColumnWidthChanged
        ' Widths are saved on every column resize as well as on close.
        ScriviLarghezzaColonne(griglia)
    End Sub

    Private Sub Salvabutt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Salvabutt.Click

        'salva dati su tabella, si può usare la procedura condivisa sopra, o se richiedentesi procedura ad-hoc
        'cerca il record da modificare, altrimenti aggiungi
        'è consigliabile un aggiornamento della griglia dopo le modifiche
        Dim rsCliente As New ADODB.Recordset 'recordset per lettura
        Dim sSql As String 'stringa SQL per le query
        ' The date is passed through pdata before the IsDate check, and an invalid date stops the
        ' save with the focus returned to the date box.
        Data.Text = pdata(Data.Text)
        If Not IsDate(Data.Text) Then
            MsgBox("Scheda incompleta", MsgBoxStyle.Critical)
            Data.Focus()
        Else
            ' A new note, one with no id, raises the shared counter and saves it before the record
            ' is written, so the stored number and the counter agree. An existing note keeps the
            ' number already shown.
            If Idnum.Text = "" Then
                With progressiv!bollasansa
                    .Value = .Value + 1
                End With
                progressiv.Update()
                numbolletta.Text = progressiv!bollasansa.Value
            End If
            sSql = "select * from " & MyTabella & " where idnum=" & CdblX(Idnum.Text) 'legge record corrispondente, per Id
            With rsCliente
                .Open(sSql, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                ' BOF right after opening means no row has that id, so a new row is appended.
                ' Otherwise the row that was found is overwritten with the form values.
                If .BOF Then .AddNew()
                ScriviCampiDaForm(rsCliente, Me, False)
                .Update()
            End With
            MyFlagCambiato = False
            ' The Parametri flag chooses the register operation offered after saving. G9 passes
            ' the quantity with a fixed note. G3 passes the date, the note number, the quantity
            ' and the configured producer id.
            If Parametri!spargimentog9.Value Then

                If MsgBox("Effettuare un'operazione G9 su Registro olio?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim Reg As frmRegistroOlio

                    Reg = New frmRegistroOlio
                    Reg.CodiceOperazione.Text = "G9"
                    Reg.sansascarico.Text = quantità.Text
                    Reg.NoteRegistro.Text = "Stoccaggio per spandimento agronomico"
                    Reg.ShowDialog()
                    Reg.Dispose()

                End If
            Else
                If MsgBox("Effettuare un'operazione G3 su Registro olio?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim Reg As frmRegistroOlio
                    Reg = New frmRegistroOlio
                    Reg.CodiceOperazione.Text = "G3"
                    Reg.Giustificativodata.Text = Data.Text
                    Reg.GiustificativoNumero.Text = numbolletta.Text
                    Reg.sansascarico.Text = quantità.Text
                    Reg.idproduttore.Text = Parametri!idsansificio.Value
                    Reg.ShowDialog()
                    Reg.Dispose()
                End If
            End If
            ' After saving, the form is cleared and the defaults are restored: next number as the
            ' counter plus one, campaign, today's date, copy count and wording. The grid is
            ' reloaded so the new note and its stock appear.
            puliscicampi(Me)
            numbolletta.Text = progressiv!bollasansa.Value + 1
            RiempiGriglia()
            campagna.Text = Parametri!campagna.Value
            Data.Text = Microsoft.VisualBasic.Left(Today(), 6) & Microsoft.VisualBasic.Right(Today(), 2)
            If CdblX(Vettore.Text) > 0 Then
                ncopie.Text = Parametri!NCopieDoc.Value + 1
            Else
                ncopie.Text = (Parametri!NCopieDoc.Value)
            End If
            numbolletta.Text = progressiv!bollasansa.Value + 1
            dicitura.Text = Parametri!Diciturasansa.Value
            Data.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The defaults are set after InitializeComponent, because the controls do not exist before it
    ''' runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        campagna.Text = Parametri!campagna.Value
        Data.Text = Microsoft.VisualBasic.Left(Today(), 6) & Microsoft.VisualBasic.Right(Today(), 2)
        numbolletta.Text = progressiv!bollasansa.Value + 1
        dicitura.Text = Parametri!Diciturasansa.Value
    End Sub

    Private Sub btnEliminaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminaCliente.Click
        Dim sqlelim As String
        'procedura di eliminazione 
        If CdblX(Idnum.Text) > 0 Then
            If MsgBox("Eliminare la riga corrente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                sqlelim = "delete * from " & MyTabella & " where idnum=" & CdblX(Idnum.Text)
                Conn.Execute(sqlelim)
                puliscicampi(Me)
                RiempiGriglia()
            End If
        End If
        ' Idnum is emptied even when the delete is declined, so the next save creates a new note.
        Idnum.Text = ""
    End Sub

    Private Sub BtnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnChiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Draws the single-page transport document from the current form values. Text is placed in a
    ''' left column at x 50 and a right column 400 units further right, and y grows by each block's
    ''' measured height. The height of one 12-point line, held in linea, is used as the blank gap
    ''' between blocks.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        PaginaInPunti(sender, e)
        Dim testo As String = ""
        Dim xx As Integer = 50
        Dim yy1 As Integer = 20
        Dim sep As Integer = 400
        Dim linea As Single
        Dim Intestazione As ADODB.Recordset
        Dim F8 As New Font("Times new roman", 8)
        Dim F10 As New Font("Times new roman", 10)
        Dim F12 As New Font("Times new roman", 12)
        Dim F14 As New Font("Times new roman", 14)
        Dim F20 As New Font("Times new roman", 20, FontStyle.Bold)
        linea = e.Graphics.MeasureString("A", F12, 1000).Height
        ' The company heading from Parametri is printed only when StampaIntestazione is set.
        ' Otherwise a fixed 100-unit gap keeps the rest of the layout further down the page.
        If Parametri!StampaIntestazione.Value Then

            Intestazione = Parametri

            testo = Intestazione!RAGIONE.Value
            e.Graphics.DrawString(testo, F20, Brushes.Black, New PointF(xx, yy1))
            yy1 = yy1 + e.Graphics.MeasureString(testo, F20, 1000).Height
            testo = Intestazione!Indirizzo.Value & vbCrLf
            testo = testo + (Intestazione!Cap.Value & " " & Intestazione!Città.Value & " (" & Intestazione!Provincia.Value & ")" & vbCrLf)
            testo = testo + ("P.I. " & Intestazione!PartitaIva.Value & IIf(Intestazione!Codicefiscale.Value <> "", " - C.F. " & Intestazione!Codicefiscale.Value, "") & vbCrLf)
            testo = testo + Intestazione!Telefono.Value
            e.Graphics.DrawString(testo, F10, Brushes.Black, New PointF(xx, yy1))
            yy1 = yy1 + e.Graphics.MeasureString(testo, F10, 1000).Height

            Intestazione = Nothing

        Else
            yy1 = yy1 + 100
        End If
        testo = "Documento di trasporto"
        e.Graphics.DrawString(testo, F14, Brushes.Black, New PointF(xx + sep, yy1))
        yy1 = yy1 + e.Graphics.MeasureString(testo, F14, 1000).Height

        testo = "DPR n. 472 del 14/08/96"
        e.Graphics.DrawString(testo, F10, Brushes.Black, New PointF(xx + sep, yy1))
        yy1 = yy1 + e.Graphics.MeasureString(testo, F10, 1000).Height + linea
        ' The printed number is the note number followed by the carnumbollsansa text from the
        ' counter record.
        testo = "N. " & numbolletta.Text & progressiv!carnumbollsansa.Value & " del " & Data.Text & vbCrLf
        e.Graphics.DrawString(testo, F14, Brushes.Black, New PointF(xx + sep, yy1))
        yy1 = yy1 + e.Graphics.MeasureString(testo, F14, 1000).Height + linea

        testo = dest.Text
        e.Graphics.DrawString(testo, F12, Brushes.Black, New PointF(xx, yy1))
        testo = dest1.Text
        e.Graphics.DrawString(testo, F12, Brushes.Black, New PointF(xx + sep, yy1))
        ' Recipient and place are printed side by side, and the next y is measured on the place
        ' text only.
        yy1 = yy1 + e.Graphics.MeasureString(testo, F12, 1000).Height + linea + linea

        testo = "Descrizione dei beni: Sansa vergine d'oliva"
        e.Graphics.DrawString(testo, F12, Brushes.Black, New PointF(xx, yy1))
        yy1 = yy1 + e.Graphics.MeasureString(testo, F12, 1000).Height + linea

        ' With chkdicitura unchecked, a blank weight line is printed for filling in at delivery.
        ' With it checked, the quantity typed in the form is printed.
        If Not chkdicitura.Checked Then
            testo = "Peso stabilito alla consegna Kg. ______________" & vbCrLf & dicitura.Text
        Else
            testo = "Peso Kg. " & quantità.Text & vbCrLf & dicitura.Text
        End If

        e.Graphics.DrawString(testo, F12, Brushes.Black, New PointF(xx, yy1))
        yy1 = yy1 + e.Graphics.MeasureString(testo, F12, 1000).Height + linea
        testo = "Causale di trasporto: " & vbCrLf & causaletrasporto.Text & vbCrLf & causaletrasporto1.Text
        e.Graphics.DrawString(testo, F12, Brushes.Black, New PointF(xx, yy1))
        yy1 = yy1 + e.Graphics.MeasureString(testo, F12, 1000).Height + linea
        testo = "Aspetto esteriore dei beni: RINFUSA"
        e.Graphics.DrawString(testo, F12, Brushes.Black, New PointF(xx, yy1))
        yy1 = yy1 + e.Graphics.MeasureString(testo, F12, 1000).Height + linea
        ' The carrier block is printed only when a carrier code greater than zero is entered.
        If CdblX(Vettore.Text) > 0 Then
            testo = "Vettore" & vbCrLf
            testo = testo + vett.Text
            e.Graphics.DrawString(testo, F12, Brushes.Black, New PointF(xx, yy1))
            yy1 = yy1 + e.Graphics.MeasureString(testo, F12, 1000).Height + linea
        End If
        testo = "Data e ora di partenza: ______________________________"
        e.Graphics.DrawString(testo, F12, Brushes.Black, New PointF(xx, yy1))
        yy1 = yy1 + e.Graphics.MeasureString(testo, F12, 1000).Height + linea

        testo = "Firma del conducente"
        e.Graphics.DrawString(testo, F12, Brushes.Black, New PointF(xx, yy1))
        testo = "Firma del destinatario"
        e.Graphics.DrawString(testo, F12, Brushes.Black, New PointF(xx + sep, yy1))
        yy1 = yy1 + e.Graphics.MeasureString(testo, F12, 1000).Height + linea

        testo = "_______________________________"
        e.Graphics.DrawString(testo, F12, Brushes.Black, New PointF(xx, yy1))
        testo = "_______________________________"
        e.Graphics.DrawString(testo, F12, Brushes.Black, New PointF(xx + sep, yy1))


        yy1 = yy1 + e.Graphics.MeasureString(testo, F12, 1000).Height + linea
        yy1 = yy1 + e.Graphics.MeasureString(testo, F12, 1000).Height + linea
        testo = "Assolve gli obblighi di cui l'art. 62, comma 1, del Decreto Legge 24/01/2012, N. 1, convertito con modificazioni dalla Legge 24/03/2012, n. 27"
        e.Graphics.DrawString(testo, F8, Brushes.Black, New PointF(xx, yy1))

        F8.Dispose() : F10.Dispose() : F12.Dispose() : F14.Dispose() : F20.Dispose()
        e.HasMorePages = False
    End Sub

    Private Sub BtnStampaScheda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStampaScheda.Click
        Dim Copia As Double

        If Not IsDate(Data.Text) Then

            MsgBox("Scheda incompleta", MsgBoxStyle.Critical)

        Else

            ' Prints as many copies as ncopie holds, so 3 gives three Print calls and 0 or a blank
            ' value prints nothing. The note is saved after printing, because saving clears the
            ' fields that the document reads.
            For Copia = 1 To CdblX(ncopie.Text)
                PrintDocument2.Print()
            Next

            Salvabutt_Click(sender, e)
            MsgBox("STAMPA COMPLETATA", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub campagna_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles campagna.DoubleClick
        campagna.Text = Parametri!campagna.Value
    End Sub

    Private Sub Data_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Data.TextChanged
        Dim rs As New ADODB.Recordset
        Dim lq As Long = 0
        If IsDate(Data.Text) Then
            ' Current stock on the entered date is the campaign's pomace produced up to that date
            ' minus the pomace delivered up to it, with null sums counted as 0. For example, 1500
            ' produced and 900 delivered shows 600.
            rs.Open("select sum(sansaprodotta) as t from partite where campagna='" & Parametri!campagna.Value & "' and datalavo<=datevalue('" & Rp(Data.Text) & "')", Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            lq = lq + Nulloto0(rs.Fields("t").Value)
            rs.Close()
            rs.Open("select sum(quantità) as t from sansa where campagna='" & Parametri!campagna.Value & "' and data<=datevalue('" & Rp(Data.Text) & "')", Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            lq = lq - Nulloto0(rs.Fields("t").Value)
            rs.Close()
            Sansaprodotta.Text = lq
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmRegistroOlioelenco.Riepologoascalare_Click(sender, e)
    End Sub
End Class
