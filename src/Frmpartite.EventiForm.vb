' Event handlers for the Frmpartite form. They clear text fields, fill autocomplete and F2 pick
' lists from distinct column values read through ADODB recordsets on the shared Conn, delete a
' record by id, ask to save on close, and print a one-page sheet that copies TabPage1's layout.
' FlagChange is the shared dirty flag: any key press sets it, and FormClosing reads it to decide
' whether to prompt and call memorizza. Load fills data through RiempiFile1 and riempisilos before
' maximizing the window.
Imports System.Drawing.Printing
Imports ADODB


Partial Public Class Frmpartite
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the control tree depth first, blanking every TextBox and TestoG it finds. Because it
    ''' recurses into any control with children, fields inside panels, group boxes and tab pages are
    ''' cleared too.
    ''' </summary>
    Public Sub puliscicampi(ByVal Container As Control)
        Dim c As Control
        For Each c In Container.Controls
            If TypeOf c Is TextBox Or TypeOf c Is TestoG Then
                Dim x As Control
                x = c
                x.Text = ""
            End If
            If c.HasChildren Then
                puliscicampi(c)
            End If
        Next
    End Sub

    Private Sub Citta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rs As New Recordset
        Dim col As New TextBox
        Dim nomecampo As String
        ' The focused control's Name is used as the column name in MyTabella, so this only works
        ' for a TextBox whose name matches a column.
        nomecampo = Me.ActiveControl.Name
        col = Me.ActiveControl
        ' DISTINCT plus ORDER BY gives each value once, in alphabetical order, as the autocomplete
        ' source.
        rs.Open("select distinct " & nomecampo & "  from " & MyTabella & " order  by " & nomecampo, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        Dim mylista As New AutoCompleteStringCollection()
        mylista.Clear()
        Do While Not rs.EOF
            mylista.Add(NullotoVuoto(rs.Fields(nomecampo).Value))
            rs.MoveNext()
        Loop
        rs.Close()
        col.AutoCompleteCustomSource = mylista

    End Sub

    Private Sub citta_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            ' Records which control had focus in ActControl before the list form opens.
            ActControl = Me.ActiveControl
            Dim rs As New Recordset
            Dim campobase As String = "citta"
            Dim tabella As String = "clienti"
            rs.Open("select distinct(" & campobase & ") from " & tabella & " order by " & campobase, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            Dim frmx As New Oleificio.FrmListaGen
            frmx.Text = "Elenco voci"
            frmx.Lista.ColumnCount = 1
            ' The grid is sized up front, grown as needed while written by row index, then
            ' trimmed to the rows actually read.
            frmx.Lista.RowCount = 1000
            frmx.Lista.Columns(0).HeaderText = campobase
            frmx.Lista.Columns(0).Width = frmx.Width
            frmx.Lista.Columns(0).DefaultCellStyle().Alignment = DataGridViewContentAlignment.MiddleLeft
            ' Conta starts at -1, so the first row read goes to index 0 and Conta ends as the last
            ' used index. For example, with 1500 values, Conta reaching 1000 grows RowCount to
            ' 2000, and the grid is then trimmed to 1500. Being a Short, Conta caps the rows at
            ' 32767.
            Dim Conta As Short = -1
            Do While Not rs.EOF
                Conta = Conta + 1
                If Conta >= frmx.Lista.RowCount Then frmx.Lista.RowCount = frmx.Lista.RowCount + 1000
                frmx.Lista.Item(0, Conta).Value = rs.Fields(campobase).Value
                rs.MoveNext()
            Loop
            rs.Close()
            ' With no values the list form is never shown.
            If Conta > -1 Then
                frmx.Lista.RowCount = Conta + 1
                frmx.Show()
            End If
        End If
    End Sub

    Private Sub btnEliminaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' An id that converts to zero means no saved record, so nothing is deleted.
        If Not CdblX(idnum.Text) = 0 Then
            If MsgBox("Confermi l'eliminazione del cliente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
            Conn.Execute("delete * from clienti where id=" & CdblX(idnum.Text))
            idnum.Text = ""
            Me.Close()
        End If
    End Sub

    Private Sub Frmpartite_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Every activation, including returning from another window, moves focus to olivekg.
        olivekg.Focus()

    End Sub

    Private Sub Frmpartite_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Frmpartite_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim risposta As MsgBoxResult
        ' The prompt appears only when FlagChange is set; otherwise the form closes silently. Yes
        ' saves through memorizza and keeps the form open if that returns False. No closes without
        ' saving. Cancel keeps the form open.
        If FlagChange = True Then
            risposta = MsgBox("Salvare le modifiche?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel)
            If risposta = MsgBoxResult.Yes Then
                e.Cancel = False
                If memorizza() = False Then
                    e.Cancel = True
                    Exit Sub
                End If
                e.Cancel = False
            End If
            If risposta = MsgBoxResult.No Then
                e.Cancel = False
                Exit Sub
            End If
            If risposta = MsgBoxResult.Cancel Then
                e.Cancel = True
            Else
            End If
        Else
        End If
    End Sub

    Private Sub FrmClienti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape goes through Close, so the save prompt in FormClosing still applies. F9 reuses
        ' the save button handler, passing the key event arguments.
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F9 Then Btn_Salva_Click(sender, e)

    End Sub

    Private Sub Frmpartite_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Form-level KeyPress fires only for character keys, and for keys typed in child controls
        ' only when KeyPreview is on.
        FlagChange = True
    End Sub

    Private Sub FrmClienti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rs As New Recordset
        RiempiFile1()
        riempisilos()
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        PaginaInPunti(sender, e)
        ' Static locals keep their values across PrintPage calls; riga is reset to -1 at the end
        ' of every page.
        Static NumeroRec As Integer = 0
        Static riga As Integer = -1
        Dim LocaFont As Font
        Dim bottom As Short
        Dim scalfactor As Double
        Dim drawformat As StringFormat
        Dim XPos As Integer = 10
        Dim YPos As Integer = 10

        LocaFont = New Font(Me.Font.FontFamily, 12, FontStyle.Regular)
        Dim Altbase As Short
        Altbase = LocaFont.Height + 3
        bottom = 0
        bottom = YPos
        Dim text As String
        text = ""
        Dim LMargine As Short = XPos
        Dim area As New RectangleF()
        Dim RR As New Rectangle()
        drawformat = New StringFormat(StringFormatFlags.LineLimit)
        text = ""
        ' Header text comes from the current row of the Parametri recordset: name, address, then
        ' postcode, city and province, each on its own line.
        text = text & Parametri.Fields("intestazione").Value
        text = text & vbCrLf
        text = text & Parametri.Fields("indirizzo").Value
        text = text & vbCrLf
        text = text & Parametri.Fields("cap").Value & " " & Parametri.Fields("Città").Value & " " & Parametri.Fields("provincia").Value
        LocaFont.Dispose()
        LocaFont = New Font("Verdana", 14, FontStyle.Regular)
        Dim size As SizeF
        size = e.Graphics.MeasureString(text, LocaFont)
        area = New RectangleF(XPos, YPos, size.Width, size.Height)
        RR = New Rectangle(CInt(area.X), CInt(area.Y), CInt(area.Width), CInt(area.Height))
        drawformat.Alignment = StringAlignment.Near
        e.Graphics.DrawRectangle(Pens.Black, RR)
        e.Graphics.DrawString(text, LocaFont, Brushes.Black, area, drawformat)
        bottom = 100
        text = "Scheda cliente"
        size = e.Graphics.MeasureString(text, LocaFont)

        ' The title box is fixed at y=100 and spans the margin width plus 150 points, with the
        ' text centred.
        area = New RectangleF(XPos, bottom, e.MarginBounds.Width + 150, size.Height)
        RR = New Rectangle(CInt(area.X), CInt(area.Y), CInt(area.Width), CInt(area.Height))
        drawformat.Alignment = StringAlignment.Center
        LocaFont.Dispose()
        LocaFont = New Font("Verdana", 14, FontStyle.Bold)
        e.Graphics.DrawRectangle(Pens.Black, RR)
        e.Graphics.DrawString(text, LocaFont, Brushes.Black, area, drawformat)
        bottom = bottom + Altbase
        bottom = bottom + Altbase
        Dim LMargineX As Integer
        Dim TopY As Integer
        LMargineX = XPos
        TopY = 180
        ' Each control is drawn at its on-screen position scaled by 1.5, offset by 10 horizontally
        ' and 180 vertically. For example, a control at (20,40) sized 100x20 prints as a 150x30
        ' box at (40,240).
        scalfactor = 1.5


        ' Only direct children of TabPage1 are printed; controls inside nested containers are not
        ' reached.
        For Each Contr As Control In TabPage1.Controls
            If TypeOf Contr Is Label Or TypeOf Contr Is TextBox Or TypeOf Contr Is TestoG Or TypeOf Contr Is DateTimePicker Then
                text = Contr.Text
                LocaFont.Dispose()
                LocaFont = New Font("Verdana", 12, FontStyle.Regular)
                area = New RectangleF(LMargineX + Contr.Location.X * scalfactor, TopY + Contr.Location.Y * scalfactor, Contr.Size.Width * scalfactor, Contr.Size.Height * scalfactor)
                RR = New Rectangle(CInt(area.X), CInt(area.Y), CInt(area.Width), CInt(area.Height))
                drawformat.Alignment = StringAlignment.Near
                If TypeOf Contr Is Label Then
                End If

                e.Graphics.DrawRectangle(Pens.Black, RR)
                e.Graphics.DrawString(text, LocaFont, Brushes.Black, area, drawformat)
            End If

        Next
        LocaFont.Dispose()
        ' Always a single page; anything laid out past the page edge is cut off.
        e.HasMorePages = False
        riga = -1
    End Sub

    Private Sub BtnStampaScheda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub NuovoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clears every text field on the whole form through the recursive walk.
        puliscicampi(Me)
    End Sub

    Private Sub telefono_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
