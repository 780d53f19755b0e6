' Prepares and reloads a sales invoice or transport document. The constructor fills defaults:
' today's date and time, the next number from Progressivi1 for the current FlagProvenienza,
' causale and payment code 1, and the printer list. Load then either reads back a saved header
' from fatture1 by idfattura or takes the customer from myform, and runs calcoliiniziali and
' calcoli. The Pronto flag keeps the payment and schedule handler idle until Load has finished. F2
' on some fields opens a pick list of values already used, and saving without printing goes
' through the print click handler.
Imports ADODB
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp
Imports PdfSharp.Fonts
Imports System
Partial Public Class frmfattura
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only while btn_salvanonstampa_Click calls btn_stampa_Click, then reset to False.
    ''' </summary>
    Dim SalvaNonStampa As Boolean = False
    ''' <summary>
    ''' Declared with upper bound 10, so each array has eleven slots, indices 0 to 10.
    ''' </summary>
    Dim ImpIva(10) As Decimal
    Dim IvaIva(10) As Integer

    Private Sub PrintPreviewDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Sub New()

        ' Chiamata richiesta da Progettazione
        Me.InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        datafattura.Text = Today.ToShortDateString
        dataritiro.Text = Today.ToShortDateString
        ' Keeps at most the first five characters of the short time string, e.g. "14:05".
        oraritiro.Text = Microsoft.VisualBasic.Left(Now.ToShortTimeString, 5)

        Dim rs As ADODB.Recordset
        rs = New ADODB.Recordset
        ' Single quotes in FlagProvenienza are doubled so the SQL string literal stays intact.
        rs.Open("select * from Progressivi1 WHERE TIPO='" & Replace(FlagProvenienza, "'", "''") & "'", Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If Not rs.BOF Then

            ' LETTERA is filled before Nfattura because setting Nfattura fires
            ' Nfattura_TextChanged, which reads LETTERA to build the full number.
            LETTERA.Text = rs("LETTERA").Value
            ' The next number is the stored counter plus one, e.g. 41 gives 42. When no row exists
            ' for this type, numbering starts at 1.
            Nfattura.Text = Nulloto0(rs("numero").Value) + 1


        Else
            Nfattura.Text = 1
        End If
        rs.Close()

        idcausale.Text = 1
        idpagamento.Text = 1
        'combobox

        ' Create a new document to inspect for its default printer.
        Dim pd As New PrintDocument()
        Dim names As String
        Dim p_defaultPrinter As String = pd.PrinterSettings.PrinterName
        ' Every installed printer is listed. Only the one whose name equals the default printer
        ' becomes selected, so with no match nothing is selected.
        For Each names In PrinterSettings.InstalledPrinters
            cmbstampanti.Items.Add("" & names)
            If names = p_defaultPrinter Then
                cmbstampanti.SelectedIndex = cmbstampanti.Items.IndexOf(names)
            End If
        Next

    End Sub


    Private Sub Nfattura_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nfattura.TextChanged
        ' Number 42 with letter A gives "42/A". An empty letter gives just "42".
        nfattura_completo.Text = Nfattura.Text & IIf(LETTERA.Text <> "", "/" & LETTERA.Text, "")
    End Sub
    Private Sub aspettoesteriore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles aspettoesteriore.KeyDown
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl

            Dim nome_campo As String
            Dim nome_tabella As String
            nome_campo = "aspettoesteriore"
            nome_tabella = "fatture1"
            Dim rstemp As Recordset
            rstemp = New Recordset
            ' Lists the distinct earlier values that begin with the text already typed, with
            ' quotes doubled.
            rstemp.Open("select distinct " & nome_campo & " from " & nome_tabella & " where " & nome_campo & " like '" & Replace(ActControl.Text, "'", "''") & "%' order by " & nome_campo, Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            FrmListaGen.Text = "Elenco voci"
            FrmListaGen.Lista.ColumnCount = 1
            ' Rows are pre-allocated so that Item(0, index) can be written directly in the loop.
            ' The count is trimmed afterwards to the rows actually read.
            FrmListaGen.Lista.RowCount = 10000
            FrmListaGen.Lista.Columns(0).HeaderText = "Aspetto esteriore"
            FrmListaGen.Lista.Columns(0).Width = FrmListaGen.Lista.Width
            FrmListaGen.Lista.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' Starts at -1 so that after the loop it holds the last filled index. If it is still
            ' -1, nothing matched and the list is not shown.
            Dim indicelista As Int16 = -1
            While Not rstemp.EOF
                indicelista = indicelista + 1
                FrmListaGen.Lista.Item(0, indicelista).Value() = rstemp.Fields(nome_campo).Value
                rstemp.MoveNext()
            End While
            rstemp.Close()
            If indicelista > -1 Then
                FrmListaGen.Lista.RowCount = indicelista + 1
                FrmListaGen.Show()
            End If

        End If
    End Sub
    Private Sub aspettoesteriore_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aspettoesteriore.TextChanged

    End Sub
    Private Sub bancaappoggio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles bancaappoggio.KeyDown
        If e.KeyCode = Keys.F2 Then
            TabellaDistinct(sender, "fatture1", "", True, "")
        End If
    End Sub
    Private Sub bancaappoggio_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub dativettore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles vettore.KeyDown
        If e.KeyCode = Keys.F2 Then
            TabellaDistinct(sender, "fatture1", "", True, "")
        End If
    End Sub
    Private Sub dativettore_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub LETTERA_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LETTERA.DoubleClick
        ' Double-click toggles ReadOnly through late binding on sender, so the letter can be
        ' edited only on demand.
        sender.readonly = Not sender.readonly
    End Sub

    Private Sub LETTERA_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LETTERA.SizeChanged

    End Sub
    Private Sub LETTERA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LETTERA.TextChanged

    End Sub

    Dim Pronto As Boolean = False

    ''' <summary>
    ''' Un documento salvato (idfattura dato da frmRichiamaRistampa) rilegge la sua testata, così la
    ''' ristampa tiene tipo, numero, lettera e data; uno nuovo prende il cliente dallo scarico. Poi
    ''' i totali delle righe in vendite e le scadenze.
    ''' </summary>
    Private Sub frmfattura_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rs As New Recordset
        ' Mono trova le colonne per nome solo con le stesse maiuscole: i nomi della griglia iva
        ' passano in minuscolo, come li leggono i calcoli, il salvataggio e la stampa.
        For Each c As DataGridViewColumn In grigliaiva.Columns : c.Name = LCase(c.Name) : Next
        ' When no saved row matches idfattura, the ElseIf branch takes the customer from myform,
        ' if that form exists.
        rs.Open("select * from fatture1 where id=" & CdblX(idfattura.Text), Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If Not rs.BOF Then
            ' The saved document's type replaces FlagProvenienza, which later decides the title in
            ' dizione.
            FlagProvenienza = rs.Fields("tipodocumento").Value
            LeggiCampiToForm(rs, Me)
            idcliente.Text = rs.Fields("idanagrafica").Value
            ' Replaces the number proposed by the constructor with the stored one, so a reprint
            ' keeps its original number.
            Nfattura.Text = rs.Fields("numdoc").Value
            datafattura.Text = Format(rs.Fields("datadoc").Value, "dd/MM/yyyy")
            idagente.Text = zerotoVuoto(rs.Fields("codagente").Value)
            idcausale.Text = rs.Fields("idcausaletrasporto").Value
            If IsDate(rs.Fields("datapartenza").Value) Then dataritiro.Text = Format(rs.Fields("datapartenza").Value, "dd/MM/yyyy")
            oraritiro.Text = rs.Fields("orapartenza").Value
            memorizza.Checked = rs.Fields("memorizzainpartitario").Value
            stampacodice.Checked = rs.Fields("stampacodiciarticolo").Value
            ' trasportoacura values 1, 2 and 3 check mittente, destinatario and vettore. Any other
            ' value leaves all three unchecked.
            opt_mittente.Checked = rs.Fields("trasportoacura").Value = 1
            opt_destinatario.Checked = rs.Fields("trasportoacura").Value = 2
            opt_vettore.Checked = rs.Fields("trasportoacura").Value = 3
        ElseIf myform IsNot Nothing Then
            idcliente.Text = myform.idanagrafica.Text
        End If
        rs.Close()
        ' An empty title becomes the transport-document wording when the type is "DDT", and the
        ' invoice wording for any other type.
        If dizione.Text = "" Then dizione.Text = IIf(FlagProvenienza = "DDT", "DOCUMENTO DI TRASPORTO", "FATTURA")
        ' When the copy count is zero, the default comes from Parametri.
        If CdblX(Ncopie.Text) = 0 Then Ncopie.Text = Nulloto0(Parametri.Fields("ncopiedoc").Value)
        calcoliiniziali()
        calcoli()
        ' Pronto turns on only after loading and the calculations. Date and net changes during
        ' load therefore skip the schedule, which is then built once by the explicit call that
        ' follows.
        Pronto = True
        idpagamento_TextChanged(idpagamento, e)
    End Sub

    ''' <summary>
    ''' Descrizione del pagamento e rate (CalcoloScadenze) sul netto da pagare, a ogni cambio di
    ''' pagamento, netto o data.
    ''' </summary>
    Private Sub idpagamento_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idpagamento.TextChanged, nettodapagare.TextChanged, datafattura.TextChanged
        ' Returns early while the form is still loading; see Pronto in frmfattura_Load.
        If Not Pronto Then Exit Sub
        Dim rs As New Recordset
        rs.Open("select * from pagamento where codice=" & CdblX(idpagamento.Text), Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        modpag.Text = If(rs.BOF, "", NullotoVuoto(rs.Fields("descrizione").Value))
        rs.Close()
        ' The second net field mirrors the net amount, formatted with SFormato.
        nettodapagare1.Text = Format(CdblX(nettodapagare.Text), SFormato)
        CalcoloScadenze(datafattura.Text, CdblX(nettodapagare.Text), CdblX(idpagamento.Text), grigliascadenze)
    End Sub

    Private Sub idcliente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles idcliente.KeyDown
        If e.KeyCode = Keys.F2 Then TabellaAnagrafica(idcliente)
    End Sub

    Private Sub idcliente_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idcliente.TextChanged
        Dim rs As New Recordset
        ' Val returns 0 for non-numeric text. When no producer row is found, the description is
        ' cleared.
        rs.Open("select * from produttori where idnum=" & Val(idcliente.Text), Conn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs.BOF Then
            cliente_d.Text = ""
        Else
            ' Builds three lines: name, address, and postcode with city and province. Trim removes
            ' the stray space when either name part is empty.
            cliente_d.Text = Trim(rs.Fields("cognome").Value & " " & rs.Fields("nome").Value) & vbCrLf & rs.Fields("indirizzo").Value & vbCrLf & rs.Fields("cap").Value & " " & rs.Fields("città").Value & " " & rs.Fields("provincia").Value
        End If
        rs.Close()
    End Sub

    ''' <summary>La causale di trasporto 1, 2 o 3 è una delle voci di TipoDasVettore.</summary>
    Private Sub idcausale_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idcausale.TextChanged
        ' Code 2 shows TipoDasVettore(1). Codes outside 1 to 3 give an empty description.
        causale_d.Text = If(Val(idcausale.Text) >= 1 And Val(idcausale.Text) <= 3, TipoDasVettore(Val(idcausale.Text) - 1), "")
    End Sub

    Private Sub btn_salvanonstampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_salvanonstampa.Click
        SalvaNonStampa = True
        ' The print handler runs with SalvaNonStampa set, and the flag is cleared once it returns.
        btn_stampa_Click(sender, e)
        SalvaNonStampa = False
    End Sub

    Private Sub btn_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim f As New FrmAnagrafica
        f.idnum.Text = idcliente.Text
        f.ShowDialog()
        f.Dispose()
        ' Re-reads the customer after the registry dialog closes, so any edits show in the
        ' description.
        idcliente_TextChanged(idcliente, e)
    End Sub
End Class
