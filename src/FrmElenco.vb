' Shows rows in the grid griglia and reacts to them according to Flag: a double-click opens a
' detail form or deletes an invoice, and with Flag 520 each finished cell edit, Insert or Delete
' is written straight to fatturedett through the shared ADODB connection Conn. Cell saving needs
' two events in order: CellValidating stores the typed value in ValoreDigitato, then CellEndEdit
' writes it. Printing and preview both drive PrintDocument1, whose PrintPage handler draws the
' visible columns as a bordered table, page after page. Static variables in that handler carry the
' row cursor and page number from one page to the next. Column widths go through
' LeggilarghezzaColonne at load and ScriviLarghezzaColonne on every width change.
Imports ADODB
Public Class FrmElenco
    ''' <summary>
    ''' Selects the grid behaviour. 20 and 21 open Frmpartite or frmRegistroOlio on double-click, 10
    ''' deletes from fatture on double-click, and 520 turns on per-cell saving and the Insert and
    ''' Delete keys.
    ''' </summary>
    Public Flag As Integer
    ''' <summary>
    ''' Written into idfattura of every detail record saved here, and used to keep the Insert shift
    ''' within this invoice's lines.
    ''' </summary>
    Public IdFattura As Long = 0
    ' The value typed into the cell being edited (griglia_CellValidating).
    Dim ValoreDigitato As Object

    Private Sub Frmelenco_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then Me.Close()
    End Sub
    ''' <summary>
    ''' Called once per page until HasMorePages is False. R and NPag are Static, so they survive
    ''' between pages and between print jobs; both are reset to -1 and 0 whenever a job ends, either
    ''' on an empty grid or after the last row.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        PaginaInPunti(sender, e)
        Static NPag As Int16 = 0
        Static R As Int16 = -1
        Dim Y As Int16
        Dim XColonna, YRiga As Integer
        Dim Carattere As Font
        Dim i As Int16
        XColonna = 10
        YRiga = 10
        Carattere = griglia.DefaultCellStyle.Font
        ' Title and header rows use the font height plus 3, while data rows use each grid row's
        ' own height.
        Dim Altezza As Int16 = Carattere.Height + 3
        Y = 0
        Y = YRiga
        Dim pRiga As System.Drawing.Point
        pRiga = New System.Drawing.Point(0, 0)
        Dim DaStampare As String = ""
        Dim MiaColonna As Int16 = XColonna
        Dim Rect As New RectangleF
        Dim RWdt As New Rectangle
        Dim fmtColonna As StringFormat
        fmtColonna = New StringFormat(StringFormatFlags.LineLimit)

        Y = 20
        NPag = NPag + 1
        DaStampare = Me.Text & " - pag. " & NPag
        Carattere = New Font("Verdana", 10, FontStyle.Regular)
        Dim Larghezza As System.Drawing.SizeF
        Larghezza = e.Graphics.MeasureString(DaStampare, Carattere)
        ' The title box starts at x=10 and spans the margin width plus 150, with the text centred
        ' as "form title - pag. N".
        Rect = New RectangleF(XColonna, Y, e.MarginBounds.Width + 150, Larghezza.Height)
        RWdt = New Rectangle(Rect.X, Rect.Y, Rect.Width, Rect.Height)
        fmtColonna.Alignment = StringAlignment.Center
        e.Graphics.DrawRectangle(Pens.Black, RWdt)
        e.Graphics.DrawString(DaStampare, Carattere, Brushes.Black, Rect, fmtColonna)

        Y = Y + Altezza
        Y = Y + Altezza
        'intestazione colonne --------------------------------------------------------------------
        Carattere = New Font("Verdana", 10, FontStyle.Regular)
        Carattere = griglia.DefaultCellStyle.Font
        MiaColonna = XColonna
        For i = 0 To griglia.ColumnCount - 1
            If griglia.Columns(i).Visible = True Then
                ' Each visible column is drawn at its grid width plus 10, and x advances by the
                ' same amount so cells touch. For example, widths 100 and 60 give cells at x=10
                ' (110 wide) and x=120 (70 wide).
                Rect = New RectangleF(MiaColonna, Y, griglia.Columns(i).Width + 10, Altezza)
                RWdt = New Rectangle(MiaColonna, Y, griglia.Columns(i).Width + 10, Altezza)
                fmtColonna.Alignment = StringAlignment.Near
                ' Only MiddleCenter and MiddleRight are mapped; any other column alignment prints
                ' left-aligned.
                If griglia.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then fmtColonna.Alignment = StringAlignment.Center
                If griglia.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then fmtColonna.Alignment = StringAlignment.Far
                e.Graphics.FillRectangle(Brushes.LightGray, RWdt)
                e.Graphics.DrawRectangle(Pens.Black, RWdt)
                e.Graphics.DrawString(griglia.Columns(i).HeaderText, Carattere, Brushes.Black, Rect, fmtColonna)
                MiaColonna = MiaColonna + griglia.Columns(i).Width + 10
            End If
        Next
        Y = Y + Altezza

        ' An empty grid still prints the title and column headers on a single page, then resets
        ' the counters for the next job.
        If griglia.RowCount = 0 Then
            e.HasMorePages = False
            R = -1
            NPag = 0
            Exit Sub
        End If

        'Dati -----------------------------------------------------------------------------------
        fmtColonna.Alignment = StringAlignment.Near
        While True
            ' R is advanced before use, so a job starts at row 0, and a continuation page resumes
            ' at the row after the last one drawn.
            R = R + 1
            MiaColonna = XColonna
            For i = 0 To griglia.ColumnCount - 1
                If griglia.Columns(i).Visible = True Then
                    Rect = New RectangleF(MiaColonna, Y, griglia.Columns(i).Width + 10, griglia.Rows(R).Height)
                    RWdt = New Rectangle(MiaColonna, Y, griglia.Columns(i).Width + 10, griglia.Rows(R).Height)
                    fmtColonna.Alignment = StringAlignment.Near
                    If griglia.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter Then fmtColonna.Alignment = StringAlignment.Center
                    If griglia.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then fmtColonna.Alignment = StringAlignment.Far
                    e.Graphics.DrawRectangle(Pens.Black, RWdt)
                    e.Graphics.DrawString(NullotoVuoto(griglia.Item(i, R).Value), Carattere, Brushes.Black, Rect, fmtColonna)
                    MiaColonna = MiaColonna + griglia.Columns(i).Width + 10
                End If
            Next
            Y = Y + griglia.Rows(R).Height
            ' The last-row test comes first, so the final row always ends the job. Otherwise, once
            ' Y passes the page height minus 100, the page is closed and another one requested.
            ' The row that crossed the limit stays on this page: with a page height of 1169 the
            ' cut is at 1069, so a row ending at 1080 is printed here.
            If R = griglia.RowCount - 1 Then
                e.HasMorePages = False
                R = -1
                NPag = 0
                Exit Sub
            ElseIf (Y > e.PageBounds.Height - 100) Then
                e.HasMorePages = True
                Exit Sub
            End If
        End While
    End Sub
    Private Sub StampaToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StampaToolStripButton.Click
        ' A new PrinterSettings, pointed at the printer CMBSTAMPANTI shows, in the orientation
        ' chosen, as the preview does.
        Dim Ncopie As New Printing.PrinterSettings
        Ncopie.PrinterName = CMBSTAMPANTI.Text
        PrintDocument1.PrinterSettings = Ncopie
        PrintDocument1.DefaultPageSettings.Landscape = UCase(Orientamento.Text) <> "VERTICALE"
        PrintDocument1.Print()
    End Sub

    ''' <summary>
    ''' Fills CMBSTAMPANTI with the installed printers and selects the one a fresh PrintDocument
    ''' defaults to; if no name matches, nothing is selected. Orientation starts as "Verticale",
    ''' which both print paths treat as portrait.
    ''' </summary>
    Private Sub Frmelenco_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim xPrintDoc As New Printing.PrintDocument
        Dim strPName As String = xPrintDoc.PrinterSettings.PrinterName
        For Each prn As String In Printing.PrinterSettings.InstalledPrinters
            CMBSTAMPANTI.Items.Add(prn)
            If prn = strPName Then
                CMBSTAMPANTI.SelectedIndex = CMBSTAMPANTI.Items.IndexOf(prn)
            End If
        Next
        Orientamento.Text = "Verticale"
        LeggilarghezzaColonne(griglia)
    End Sub

    Private Sub Griglia_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellContentClick

    End Sub


    ''' <summary>
    ''' Works on CurrentRow and the first cell converted by CdblX; rows where that gives 0 are
    ''' ignored in every case. The detail forms receive the id in a text box, are shown modally and
    ''' are disposed when closed.
    ''' </summary>
    Private Sub Griglia_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellDoubleClick
        If Flag = 20 Then
            If CdblX(griglia.CurrentRow.Cells(0).Value) <> 0 Then
                Dim frmFatture As New Frmpartite
                frmFatture.idnum.Text = CdblX(griglia.CurrentRow.Cells(0).Value)
                frmFatture.ShowDialog()
                frmFatture.Dispose()
            End If
        End If
        If Flag = 21 Then
            If CdblX(griglia.CurrentRow.Cells(0).Value) <> 0 Then
                Dim frmRegistro As New frmRegistroOlio
                frmRegistro.id.Text = CdblX(griglia.CurrentRow.Cells(0).Value)
                frmRegistro.ShowDialog()
                frmRegistro.Dispose()
            End If
        End If
        If Flag = 10 Then
            If CdblX(griglia.CurrentRow.Cells(0).Value) <> 0 Then
                If MsgBox("Sicuro di voler eliminare il documento corrente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
                    ' The grid row is removed only after the delete statement returns, so if
                    ' Execute throws, the row stays visible.
                    Conn.Execute("delete from fatture where id=" & CdblX(griglia.CurrentRow.Cells(0).Value))
                    griglia.Rows.Remove(griglia.CurrentRow)
                End If
            End If

        End If
    End Sub


    Private Sub TagliaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub

    ''' <summary>
    ''' With Flag 520, each finished cell is saved at once. The record is found by the row's id, and
    ''' the grid column's Name must equal a field name of fatturedett. The value is written as text
    ''' with "." turned into ",", so a typed 12.5 is stored as "12,5". An empty value is written as
    ''' "".
    ''' </summary>
    Private Sub griglia_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles griglia.CellEndEdit
        If Flag = 520 Then
            Dim R As New Recordset
            Dim VaInserito As Boolean = False
            R.Open("select * from fatturedett where id=" & CdblX(griglia.CurrentRow.Cells("id").Value), Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            ' BOF on the opened recordset means no record has this id, which is the case for a
            ' line not yet saved, whose id converts to 0. A new record then gets empty or zero
            ' defaults before the edited field is set.
            If R.BOF Then
                VaInserito = True
                R.AddNew()
                R.Fields("codice").Value = ""
                R.Fields("descrizione").Value = ""
                R.Fields("quantita").Value = 0
                R.Fields("um").Value = ""
                R.Fields("prezzo").Value = 0
                R.Fields("sconto1").Value = 0
                R.Fields("sconto2").Value = 0
            End If
            R.Fields("idfattura").Value = IdFattura
            If Not IsNothing(ValoreDigitato) Then
                R.Fields(griglia.Columns(e.ColumnIndex).Name).Value = ValoreDigitato.ToString.Replace(".", ",")
            Else
                R.Fields(griglia.Columns(e.ColumnIndex).Name).Value = ""
            End If

            R.Update()
            R.Close()
            ' A line just inserted takes the id of the newest record, so its next cells update it.
            If VaInserito Then
                R.Open("select * from fatturedett order by id desc ", Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                griglia.CurrentRow.Cells("id").Value = R.Fields("id").Value
                R.Close()
            End If
        End If
    End Sub

    ' Mono raises CellEndEdit while the row being added is still the grid's new row, whose cells
    ' read back Nothing: the typed value is taken here, where it is validated before the commit.
    Private Sub griglia_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles griglia.CellValidating
        ValoreDigitato = e.FormattedValue
    End Sub

    Private Sub griglia_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles griglia.ColumnWidthChanged
        ' The sender is the grid itself, whose current widths are passed on.
        ScriviLarghezzaColonne(sender)
    End Sub

    Private Sub griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles griglia.KeyDown
        If e.KeyCode = Keys.Insert Then
            If Flag = 520 Then
                ' As with Delete, rows with id 0 have no record to move.
                If Not IsNothing(griglia.CurrentRow) AndAlso CdblX(griglia.CurrentRow.Cells("id").Value) <> 0 Then
                    Dim voce As String
                    voce = "fatturedett"
                    Dim Id As Long = 0
                    Dim oROW As ADODB.Recordset
                    Dim oROWNEW As ADODB.Recordset
                    Dim Contatore As Integer
                    oROW = New Recordset
                    oROWNEW = New Recordset
                    oROW.Open("select * from " & voce & " where id>=" & griglia.CurrentRow.Cells("id").Value & " and IdFattura=" & IdFattura & " order by id desc", Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                    Contatore = 0
                    While (Not oROW.EOF)
                        If Contatore = 0 Then
                            oROWNEW.Open("select * from " & voce, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                            oROWNEW.AddNew()
                            CopiaRecord(oROW, oROWNEW)
                            oROWNEW.Update()
                            oROWNEW.Close()
                            oROWNEW.Open("select * from " & voce & " order by id desc", Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                            Id = oROWNEW.Fields("id").Value
                            oROWNEW.Close()
                        Else
                            ' On later passes, the first record with a higher id is the slot just
                            ' vacated by the previous copy, so the data moves up one record at a
                            ' time.
                            oROWNEW.Open("select * from " & voce & " where idfattura=" & IdFattura & " and id>" & oROW.Fields("id").Value & " order by id", Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
                            CopiaRecord(oROW, oROWNEW)
                            oROWNEW.Update()
                            oROWNEW.Close()
                        End If
                        Contatore = Contatore + 1
                        ' The current record is emptied only after its data has been copied upward
                        ' in the branch above.
                        If oROW.Fields("id").Value = griglia.CurrentRow.Cells("id").Value Then
                            Dim Fa As Long
                            Fa = oROW.Fields("idfattura").Value
                            SvuotaRecord(oROW)
                            oROW.Fields("IdFattura").Value = Fa
                            oROW.Update()
                        End If
                        oROW.MoveNext()
                    End While
                    oROW.Close()
                    ' A blank grid row is inserted at the current position. Then each row from the
                    ' current one on passes its id to the row above, and the last row receives Id,
                    ' which lines the grid up with the shifted records.
                    griglia.Rows.Insert(griglia.CurrentRow.Index)
                    For i% = griglia.CurrentRow.Index To griglia.RowCount - 1
                        griglia.Rows(i% - 1).Cells("id").Value = griglia.Rows(i%).Cells("id").Value
                    Next
                    griglia.Rows(griglia.RowCount - 1).Cells("id").Value = Id
                End If
            End If
        End If
        If e.KeyCode = Keys.Delete Then
            If Flag = 520 Then
                If Not IsNothing(griglia.CurrentRow) Then
                    ' Rows with id 0 have no saved record, so Delete leaves them in the grid as
                    ' well as in the database.
                    If CdblX(griglia.CurrentRow.Cells("id").Value) <> 0 Then
                        If MsgBox("Confermi l'eliminazione della riga corrente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
                            Conn.Execute("delete from fatturedett where id=" & CdblX(griglia.CurrentRow.Cells("id").Value))
                            griglia.Rows.Remove(griglia.CurrentRow)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub griglia_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles griglia.KeyPress
        If (e.KeyChar = Chr(13)) Then
            e.Handled = True
        End If

    End Sub

    Private Sub NuovoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub
    Private Sub SalvaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PrintDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' The preview uses the same orientation rule as printing and opens maximized and modally. It
    ''' renders its pages through PrintPage, and any exception raised here ends in a critical
    ''' message box.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            If UCase(Orientamento.Text) = "VERTICALE" Then
                PrintDocument1.DefaultPageSettings.Landscape = False
            Else
                PrintDocument1.DefaultPageSettings.Landscape = True
            End If
            ' Here the printer name is set on the existing page settings, whereas printing assigns
            ' a new PrinterSettings object.
            PrintDocument1.DefaultPageSettings.PrinterSettings.PrinterName = CMBSTAMPANTI.Text
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MsgBox("Impossibile stamparerred while trying to load the  ", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub ToolStripComboBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Orientamento.Click

    End Sub

    Private Sub griglia_UserDeletedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles griglia.UserDeletedRow

    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        ' MultiSelect is switched on only for SelectAll, so every cell goes to the clipboard.
        ' Passing True to SetDataObject keeps the data after the program exits. MultiSelect is
        ' then set back to False, whatever it was before.
        Me.griglia.MultiSelect = True
        Me.griglia.SelectAll()
        Dim dataObj As DataObject = Me.griglia.GetClipboardContent()
        Clipboard.SetDataObject(dataObj, True)
        Me.griglia.MultiSelect = False
        MsgBox("Copia completata", MsgBoxStyle.Information)
    End Sub
End Class
