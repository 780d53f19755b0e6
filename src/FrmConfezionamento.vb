''' <summary>
''' Collects the data for an olive-oil register entry (producer, origin, category, lot, storage
''' container, quantities and flags) and checks it against the database through ADODB recordsets
''' opened on the shared connection Conn. F2 on the producer or lot field fills a FrmListaGen grid
''' from the produttori or registroolio table. Changing a field's text refreshes dependent labels
''' and fields. Button1 or Button4 then opens up to three frmRegistroOlio dialogs in a fixed order,
''' each prefilled from this form and given a reference back to it. Button2 prints a report built
''' entirely from parameters, and Button3 opens frmMagazzinoScarico modally.
''' </summary>
Public Class FrmConfezionamento
    Dim codicefiscale
    Private Sub FrmConfezionamento_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        OperazioneData.Text = Today.ToShortDateString
        Origineolive.Text = "1"
        Categoria.Text = "2"
        mylibreria.RiempiStampanti(cmbstampanti)
    End Sub
    Private Sub idproduttore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles idproduttore.KeyDown
        ' F2 lookup. Recordsets here and below use cursor type 3 and lock type 3, which ADO
        ' defines as a static cursor with optimistic locking.
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            Dim rs As New ADODB.Recordset
            Dim campo As String = "Nominativo"
            Dim tabella As String = "produttori"
            ' The typed text is a prefix of "cognome nome" because the pattern ends in %. For
            ' example, "Ros" matches both "Rossi Mario" and "Rosa Anna".
            rs.Open("select * from produttori where cognome & ' ' & nome like '" & Rp(ActControl.Text) & "%' order by cognome,nome", Conn, 3, 3)
            Dim f As New FrmListaGen()
            f.Text = "Elenco produttori"
            f.Lista.Rows.Clear()
            f.Lista.ColumnCount = 6
            f.Lista.Columns(1).HeaderText = "Cognome"
            f.Lista.Columns(2).HeaderText = "Nome"
            f.Lista.Columns(3).HeaderText = "Codice fiscale"
            f.Lista.Columns(4).HeaderText = "Indirizzo"
            f.Lista.Columns(5).HeaderText = "Città"
            ' Column 0 holds idnum for each row but is hidden, so the grid shows only the readable
            ' producer columns.
            f.Lista.Columns(0).Visible = False
            Dim i As Integer = -1
            While Not rs.EOF
                i += 1
                f.Lista.Rows.Add()
                f.Lista.Item(0, i).Value = rs.Fields("idnum").Value
                f.Lista.Item(1, i).Value = rs.Fields("Cognome").Value
                f.Lista.Item(2, i).Value = rs.Fields("Nome").Value
                f.Lista.Item(3, i).Value = NullotoVuoto(rs.Fields("codicefiscale").Value)
                f.Lista.Item(4, i).Value = rs.Fields("Indirizzo").Value
                f.Lista.Item(5, i).Value = rs.Fields("città").Value
                rs.MoveNext()
            End While
            rs.Close()
            ' i is still -1 when nothing matched, so the picker opens only if there is at least
            ' one row.
            If i > -1 Then
                f.ShowDialog()
                f.Dispose()
                ' After the picker closes, a nonzero number in the field's text is treated as a
                ' producer id. It is checked against produttori before being written to
                ' idproduttore, which also runs idproduttore_TextChanged.
                If Not CdblX(ActControl.Text) = 0 Then
                    rs.Open("Select * from produttori where idnum=" & CdblX(ActControl.Text), Conn, 3, 3)
                    If Not rs.BOF Then
                        Me.idproduttore.Text = rs.Fields("idnum").Value
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub idproduttore_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idproduttore.TextChanged
        Dim rs As New ADODB.Recordset
        Dim rs2 As New ADODB.Recordset

        ' The name is cleared first, so an id of zero or a blank id leaves the label empty.
        fornitoredestinatario.Text = ""
        If Not CdblX(idproduttore.Text) = 0 Then
            rs.Open("Select * from produttori where idnum=" & CdblX(idproduttore.Text), Conn, 3, 3)
            If Not rs.BOF Then
                fornitoredestinatario.Text = rs.Fields("Cognome").Value & " " & rs.Fields("Nome").Value
                ' Only producers whose Statoditta starts with "IT" need their city to exist in
                ' tcomuni.
                If rs.Fields("Statoditta").Value.ToString.StartsWith("IT", StringComparison.Ordinal) Then
                    rs2.Open("select * from tcomuni where denominazione='" & Rp(rs.Fields("città").Value) & "'", Conn, 3, 3)
                    If rs2.BOF Then
                        ' On a missing city the handler stops here. The producer's name stays
                        ' visible, but Origineolive and biologico are not copied from the
                        ' producer.
                        MsgBox("Città inesistente in tabella Istat. Obbligatorio per registro olio", MsgBoxStyle.Critical)
                        fornitoredestinatario.Focus()
                        fornitoredestinatario.Focus()
                        rs2.Close()
                        rs.Close()
                        Exit Sub
                    End If
                    rs2.Close()
                End If
                ' Copying the origin code runs Origineolive_TextChanged, which updates
                ' d_origineolive.
                Origineolive.Text = rs.Fields("Origineolive").Value
                biologico.Checked = rs.Fields("flagbiologico").Value
            Else
                fornitoredestinatario.Text = ""
            End If
            rs.Close()
        End If
    End Sub
    Private Sub RecipienteDiStoccaggio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RecipienteDiStoccaggio.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' The field that received F2 is passed to tabellasilos.
            Call tabellasilos(CType(sender, Control))
        End If
    End Sub

    Private Sub RecipienteDiStoccaggio_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RecipienteDiStoccaggio.TextChanged

    End Sub
    ''' <summary>
    ''' The same handler serves Button1 and Button4. The sender's Tag supplies the operation code
    ''' for the middle dialog. The dialogs open one after another and are modal, so each one must
    ''' close before the next opens. Their results are not checked.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, Button4.Click
        Dim f As New frmRegistroOlio
        ' Optional first step with code T5. It takes its document date and number from
        ' giustificativodata1 and giustificativonumero1, and loads the Olioscarico quantity into
        ' the dialog's Oliocarico.
        If Me.chk_t5.Checked Then
            f.f_frmconfezionamento = Me
            f.CodiceOperazione.Text = "T5"
            f.OperazioneData.Text = OperazioneData.Text
            f.Giustificativodata.Text = giustificativodata1.Text
            f.GiustificativoNumero.Text = giustificativonumero1.Text
            f.idproduttore.Text = idproduttore.Text
            f.Origineolive.Text = Origineolive.Text
            f.Categoria.Text = Categoria.Text
            f.RecipienteDiStoccaggio.Text = RecipienteDiStoccaggio.Text
            f.Oliocarico.Text = Olioscarico.Text
            f.biologico.Checked = biologico.Checked
            f.estrattoafreddo.Checked = estrattoafreddo.Checked
            f.contoterzi.Checked = True
            f.ShowDialog()
            f.Dispose()
        End If

        f = New frmRegistroOlio
        f.f_frmconfezionamento = Me
        f.CodiceOperazione.Text = sender.tag
        f.OperazioneData.Text = OperazioneData.Text
        f.idproduttore.Text = idproduttore.Text
        f.Origineolive.Text = Origineolive.Text
        f.origineolivedopo.Text = Origineolive.Text
        f.origineolivedopo.Text = Origineolive.Text
        ' Origin code 12 is the one shown as "olio DOP". For it, both specific-oil fields are
        ' preset to 1.
        If CdblX(Origineolive.Text) = 12 Then
            f.oliospecifico.Text = 1
            f.oliospecificodopo.Text = 1
        End If
        f.Categoria.Text = Categoria.Text
        f.categoriadopo.Text = Categoria.Text
        f.lotto.Text = lotto.Text
        f.RecipienteDiStoccaggio.Text = RecipienteDiStoccaggio.Text
        f.Olioscarico.Text = Olioscarico.Text
        f.biologico.Checked = biologico.Checked
        f.Confezionatocarico.Text = Confezionatocarico.Text
        f.biologico.Checked = biologico.Checked
        f.estrattoafreddo.Checked = estrattoafreddo.Checked
        f.contoterzi.Checked = True
        f.ShowDialog()
        f.Dispose()

        ' The last step uses code T9. Here the packaged quantity becomes the dialog's
        ' confezionatoscarico, and the document fields come from Giustificativodata and
        ' GiustificativoNumero rather than the "1" variants used for T5.
        f = New frmRegistroOlio
        f.f_frmconfezionamento = Me
        f.CodiceOperazione.Text = "T9"
        f.OperazioneData.Text = OperazioneData.Text
        f.Giustificativodata.Text = Giustificativodata.Text
        f.GiustificativoNumero.Text = GiustificativoNumero.Text
        f.idproduttore.Text = idproduttore.Text
        f.Origineolive.Text = Origineolive.Text
        f.Categoria.Text = Categoria.Text
        f.confezionatoscarico.Text = Confezionatocarico.Text
        f.lotto.Text = lotto.Text
        f.biologico.Checked = biologico.Checked
        f.estrattoafreddo.Checked = estrattoafreddo.Checked
        f.contoterzi.Checked = True
        f.ShowDialog()
        f.Dispose()
        ' This message appears once all the dialogs have closed, whatever happened inside them.
        MsgBox("Operazione completata", MsgBoxStyle.Information)
    End Sub

    Private Sub Origineolive_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Origineolive.TextChanged
        ' A code outside the listed cases leaves the previous description in place. For example,
        ' after "1" and then "7", the label still reads "Italia".
        Select Case CdblX(Origineolive.Text)
            Case 1
                d_origineolive.Text = "Italia"
            Case 2
                d_origineolive.Text = "Paese comunitario"
            Case 3
                d_origineolive.Text = "Comunitario"
            Case 4
                d_origineolive.Text = "Paese extracomunitario"
            Case 5
                d_origineolive.Text = "Miscela di oli di oliva comunitari"
            Case 12
                d_origineolive.Text = "olio DOP"
        End Select
    End Sub
    Private Sub Categoria_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Categoria.TextChanged
        ' As with origin, an unlisted category code keeps the previous text in d_categoria.
        Select Case CdblX(Categoria.Text)
            Case 1
                d_categoria.Text = "Olio di oliva vergine"
            Case 2
                d_categoria.Text = "Olio extra vergine di oliva"
            Case 3
                d_categoria.Text = "Olio in attesa di classificazione"
            Case 4
                d_categoria.Text = "Olio lampante"
        End Select
    End Sub


    Private Sub btn_chiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub

    Private Sub Confezionatocarico_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Confezionatocarico.KeyDown
        ' F8 divides the current nonzero value by ConvKgLt and passes the result to Arrot with
        ' 0.01 and 0. A zero or non-numeric value is left alone.
        If e.KeyCode = Keys.F8 Then
            If Not CdblX(Me.ActiveControl.Text) = 0 Then
                Me.ActiveControl.Text = Arrot(CdblX(Me.ActiveControl.Text) / ConvKgLt, New Decimal(0.01), 0)
            End If
        End If
    End Sub

    Private Sub Confezionatocarico_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Confezionatocarico.LostFocus
        ' Olioscarico is filled only while it is still zero, so a value the user typed there is
        ' never overwritten.
        If CdblX(Olioscarico.Text) = 0 Then
            If Not CdblX(Confezionatocarico.Text) = 0 Then
                ' Multiplying by 1000, applying Int and dividing by 1000 truncates to three
                ' decimals. For example, a product of 12.34567 becomes 12.345 with no rounding up.
                Olioscarico.Text = Int(CdblX(Confezionatocarico.Text) * ConvKgLt * 1000) / 1000
            End If
        End If
    End Sub

    Private Sub Confezionatocarico_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Confezionatocarico.TextChanged

    End Sub

    Private Sub lotto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lotto.KeyDown
        Dim rs As New ADODB.Recordset
        If e.KeyCode = Keys.F2 Then
            ActControl = Me.ActiveControl
            Dim campo As String = "lotto"
            Dim tabella As String = "registroolio"
            ' Stock per lot is the sum of packaged loads minus unloads. Because the grouping also
            ' uses the three flags, a lot whose entries differ in those flags appears on more than
            ' one row.
            rs.Open("select lotto, sum(Confezionatocarico - confezionatoscarico) as t,spremituraafreddo,estrattoafreddo,biologico from " & tabella & " group by lotto,spremituraafreddo,estrattoafreddo,biologico order by lotto", Conn, 3, 3)
            Dim f As New FrmListaGen()
            f.Text = campo
            f.Lista.Rows.Clear()
            ' Setting the column count to zero removes any existing columns, so the named columns
            ' added next are the only ones.
            f.Lista.ColumnCount = 0
            f.Lista.Columns.Add("Descrizione", "descrizione")
            f.Lista.Columns.Add("Giacenza", "Giacenza")
            f.Lista.Columns.Add("Spremituraafreddo", "Spremitura a freddo")
            f.Lista.Columns.Add("Estrattoafreddo", "Estratto a freddo")
            f.Lista.Columns.Add("biologico", "Biologico")
            Dim i As Integer = -1
            While Not rs.EOF
                i += 1
                f.Lista.Rows.Add()
                f.Lista.Item("Descrizione", i).Value = rs.Fields("lotto").Value.ToString
                ' A zero balance leaves the Giacenza cell blank, and each true flag shows as "SI".
                If Not Nulloto0(rs.Fields("t").Value) = 0 Then f.Lista.Item("Giacenza", i).Value = rs.Fields("t").Value.ToString
                If rs.Fields("Spremituraafreddo").Value Then f.Lista.Item("Spremituraafreddo", i).Value = "SI"
                If rs.Fields("Estrattoafreddo").Value Then f.Lista.Item("Estrattoafreddo", i).Value = "SI"
                If rs.Fields("biologico").Value Then f.Lista.Item("biologico", i).Value = "SI"
                rs.MoveNext()
            End While
            rs.Close()
            ' The grid opens only when the query returned rows, but it is disposed either way.
            If i > -1 Then
                f.ShowDialog()
            End If
            f.Dispose()
        End If
    End Sub

    Private Sub lotto_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lotto.TextChanged
        ' The label is reset on every change, so a blank lot shows only "Lotto". Otherwise the
        ' lot's current balance is appended on a second line.
        lbl_q_lotto.Text = "Lotto"
        If lotto.Text <> "" Then
            Dim rs As New ADODB.Recordset
            rs.Open("select sum(confezionatocarico-confezionatoscarico) as t from registroolio where lotto='" & Rp(lotto.Text) & "'", Conn, 3, 3)
            lbl_q_lotto.Text &= vbCrLf & rs.Fields("t").Value.ToString
            rs.Close()
        End If

    End Sub


    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim f As New Frmreport
        Dim rs As New ADODB.Recordset
        Dim arr As New ArrayList

        ' The ReportViewer form is never shown. It only hosts the LocalReport, which is exported
        ' and printed further down.
        f.ReportViewer1.LocalReport.EnableExternalImages = True
        f.ReportViewer1.LocalReport.ReportPath = My.Application.Info.DirectoryPath & "\reportbollaproduttore.rdlc"
        Dim ps As New Drawing.Printing.PrinterSettings()
        ps.PrinterName = cmbstampanti.Text

        Dim pss As New System.Drawing.Printing.PageSettings(ps)

        pss.Margins.Top = 0
        pss.Margins.Bottom = 0
        pss.Margins.Left = 0
        pss.Margins.Right = 0
        f.ReportViewer1.SetPageSettings(pss)
        pss.Margins = New Drawing.Printing.Margins(0, 0, 0, 0)
        ' PaperSize takes hundredths of an inch, so 827 by 1169 gives the 8.27 by 11.69 inch A4
        ' sheet.
        pss.PaperSize = New System.Drawing.Printing.PaperSize("A4", 827, 1169)
        f.ReportViewer1.SetPageSettings(pss)
        f.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        ' The empty DataTable only satisfies the DataSet1 source. All the printed content arrives
        ' through the parameters below.
        f.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("DataSet1", New DataTable))
        Dim p As String
        p = ""
        ' The "cliente" block is built from this company's own data in Parametri.
        p &= Trim(Parametri.Fields("Ragione").Value) & vbCrLf
        p &= Trim(Parametri.Fields("indirizzo").Value) & vbCrLf
        p &= Parametri.Fields("Cap").Value + " " + Trim(Parametri.Fields("città").Value) + " " + Parametri.Fields("provincia").Value & vbCrLf
        p &= "P.I./C.F. " + Parametri.Fields("PartitaIva").Value & vbCrLf

        f.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("cliente", p))
        rs.Open("Select * from produttori where idnum=" & CdblX(Me.idproduttore.Text), Conn, 3, 3)
        ' When no producer matches the id, p still holds the company block, and that block is
        ' passed as "intestazione" as well.
        If Not rs.BOF Then
            p = ""
            p &= Trim(rs.Fields("COGNOME").Value) & " " & Trim(rs.Fields("NOME").Value) & vbCrLf
            p &= Trim(rs.Fields("indirizzo").Value) & vbCrLf
            p &= rs.Fields("Cap").Value + " " + Trim(rs.Fields("città").Value) + " " + rs.Fields("provincia").Value & vbCrLf
            p &= "P.I./C.F. " + rs.Fields("PartitaIva").Value & " " & rs.Fields("CODICEFISCALE").Value & vbCrLf
        End If
        f.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("intestazione", p))

        f.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("data", giustificativodata1.Text))
        f.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("numero", giustificativonumero1.Text))

        ' The product description is the category label, with " biologico" appended when the
        ' organic box is checked.
        f.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("descrizioneprodotto", d_categoria.Text & IIf(biologico.Checked, " biologico", "").ToString))
        f.ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("quantita", Olioscarico.Text))

        f.ReportViewer1.RefreshReport()
        ' The report is exported and then printed on the printer chosen in cmbstampanti, which
        ' RiempiStampanti filled in the constructor.
        Using ss As New StampaReportdemo()
            ss.Export(f.ReportViewer1.LocalReport)
            ss.Print(cmbstampanti.Text)
            ss.Dispose()
        End Using
        f.Dispose()

    End Sub
    
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim p As New frmMagazzinoScarico
        p.ShowDialog()
        p.Dispose()
    End Sub
End Class
