' Builds one semicolon-delimited export record from this oil-register form and handles the form's
' key shortcuts, lookups and saving. CreaRigaExportNuova reads the controls in a fixed column
' order: dates become day, month and year parts with no separator, quantities are multiplied by
' 1000 and truncated, and check boxes become "X" or a space. The constructor calls
' PrimoDisponibile, which reads the RegistroOlio table for the current Parametri!Campagna and
' proposes the next operation number. F2 and F8 handlers fill fields with today's date, lookups,
' the next document number or a ConvKgLt conversion. All queries go through the shared Conn
' connection.
Partial Public Class frmRegistroOlio
    Inherits System.Windows.Forms.Form

    Dim FlagChange As Boolean = False
    ''' <summary>
    ''' Table name that PrimoDisponibile puts into its query.
    ''' </summary>
    Dim MyTabella = "RegistroOlio"

    ''' <summary>
    ''' Column order and the ";" after every field, the last one included, are the record layout, so
    ''' adding or moving a field shifts every later column. OperazioneData must hold a parseable
    ''' date because CDate is applied without an IsDate check, unlike the two optional dates below.
    ''' </summary>
    Friend Function CreaRigaExportNuova() As String
        Dim ris As String
        ris = ""

        ris &= GiustSX(Parametri!CUAA, 16) & ";" 'CUAA
        ris &= giust(Parametri!Idstabilimento, "0", 10) & ";" 'Id stabilimento olivicolo
        ris &= giust(OperazioneNumero.Text, "0", 10) & ";" 'Numero operazione
        ' For 5 March 2024 the parts 5, 3 and 2024 go through giust with widths 2, 2 and 4 and are
        ' joined in day, month, year order.
        ris &= giust(CDate(OperazioneData.Text).Day, "0", 2) & giust(CDate(OperazioneData.Text).Month, "0", 2) & giust(CDate(OperazioneData.Text).Year, "0", 4) & ";" 'Data operazione
        ris &= GiustSX(GiustificativoNumero.Text, 10) & ";" 'Giustificativo numero
        If IsDate(Giustificativodata.Text) Then 'Giustificativo data
            ris &= giust(CDate(Giustificativodata.Text).Day, "0", 2) & giust(CDate(Giustificativodata.Text).Month, "0", 2) & giust(CDate(Giustificativodata.Text).Year, "0", 4) & ";" 'Giustificativo data
        Else
            ' Eight spaces keep this column as wide as a filled date.
            ris &= (Space(8)) & ";" 'Giustificativo data
        End If
        ris &= CodiceOperazione.Text.ToString.PadRight(10) & ";" 'Codice operazione
        ' Wrapping both sides in spaces matches only whole two-letter codes. A subject type
        ' starting with "CL" lands here, "CM" lands in the next column, and any other type leaves
        ' both blank, so at most one of the two columns holds the code.
        If InStr(" FO CL TE OL ", " " & Microsoft.VisualBasic.Left(tipologiasoggetto.Text, 2) & " ") > 0 Then
            ris &= giust(codicesoggettosian.Text, "0", 10) & ";" 'Codice soggetto sian	
        Else
            ris &= GiustSX("", 10) & ";" 'Codice soggetto sian	
        End If
        If InStr(" CM ", " " & Microsoft.VisualBasic.Left(tipologiasoggetto.Text, 2) & " ") > 0 Then
            ris &= giust(codicesoggettosian.Text, "0", 10) & ";" 'Codice soggetto commericalizzatore
        Else
            ris &= GiustSX("", 10) & ";" 'Codice soggetto commericalizzatore
        End If
        ' Int truncates after scaling: if CdblX returns 12.3456, the product 12345.6 becomes
        ' 12345.
        ris &= giust(Int(CdblX(Olivecarico.Text) * 1000), "0", 13) & ";" 'Olive da molire carico kg
        ris &= giust(Int(CdblX(Olivescarico.Text) * 1000), "0", 13) & ";" 'Olive da molire scarico
        ris &= GiustSX(RecipienteDiStoccaggio.Text, 10) & ";" 'Recipiente di stoccaggio partenza silos
        ris &= GiustSX(RecipienteDiStoccaggioDiDestinazione.Text, 10) & ";" 'Recipiente di stoccaggio destinazione silos
        ' Packaging code column is always exported empty.
        ris &= GiustSX("", 10) & ";" 'Codice confezione
        ris &= giust(Categoria.Text, "0", 2) & ";" 'Categoria
        Dim x As String = categoriadopo.Text
        ' The after-category is blanked when it repeats a non-empty before-category, unless the
        ' operation code is one of M1, T12, L, TL, TL1, TL2. With code "S1" and both categories
        ' "01" the column is blank; with "M1" it is "01". The code is matched whole, so extra
        ' spaces prevent a match.
        If InStr(" M1 T12 L TL TL1 TL2 ", " " & CodiceOperazione.Text & " ") = 0 Then
            If Categoria.Text <> "" And Categoria.Text = categoriadopo.Text Then
                x = ""
            End If
        End If
        ris &= giust(x, "0", 2) & ";" 'Categoria da molire immessa
        ris &= giust(Origineolive.Text, "0", 2) & ";" 'origine olive
        ris &= GiustSX(oliospecifico.Text, 80) & ";" 'origine olive specifica
        ris &= giust(origineolivedopo.Text, "0", 2) & ";" 'origine olive
        ris &= GiustSX(oliospecificodopo.Text, 80) & ";" 'origine olive specifica
        ris &= giust(Int(CdblX(Sansacarico.Text) * 1000), "0", 13) & ";" 'Sansa influenzata per acqua di soluzione kg
        ris &= giust(Int(CdblX(sansascarico.Text) * 1000), "0", 13) & ";" 'Sansa influenzata per acqua di soluzione kg
        ris &= giust(Int(CdblX(Oliocarico.Text) * 1000), "0", 13) & ";" 'olio carico kg
        ris &= giust(Int(CdblX(Olioscarico.Text) * 1000), "0", 13) & ";" 'olio scarico kg
        ris &= giust(Int(CdblX(Confezionatocarico.Text) * 1000), "0", 13) & ";" 'olio confezionato carico kg
        ris &= giust(Int(CdblX(confezionatoscarico.Text) * 1000), "0", 13) & ";" 'olio confezionato scarico kg
        ris &= giust(Int(CdblX(perdite.Text) * 1000), "0", 13) & ";" 'Perdita di olio kg
        ris &= GiustSX(lotto.Text, 20) & ";" 'lotto
        ' CR and LF become spaces so a multi-line note cannot split the record across lines.
        ris &= GiustSX(NoteRegistro.Text.Replace(vbCr, " ").Replace(vbLf, " "), 300) & ";" 'note 
        ris &= IIf(contoterzi.Checked, "X", " ") & ";" 'Olio conto terzi
        ris &= IIf(Spremituraafreddo.Checked, "X", " ") & ";" 'Spremitura a Freddo Prima
        ris &= IIf(Spremituraafreddodopo.Checked, "X", " ") & ";" 'Spremitura a Freddo Dopo
        ris &= IIf(estrattoafreddo.Checked, "X", " ") & ";" 'Estratto a Freddo Prima
        ris &= IIf(estrattoafreddodopo.Checked, "X", " ") & ";" 'Estratto a Freddo Dopo
        ris &= IIf(biologico.Checked, "X", " ") & ";" 'Omologazione Biologica Prima
        ris &= IIf(biologicodopo.Checked, "X", " ") & ";" 'Omologazione Biologica Dopo
        ris &= IIf(inconversione.Checked, "X", " ") & ";"
        ris &= IIf(inconversionedopo.Checked, "X", " ") & ";"
        ris &= IIf(etichetta.Checked, "X", " ") & ";"
        ris &= IIf(etichettadopo.Checked, "X", " ") & ";"
        ' Date-time text is exported as typed; its format is only warned about when the field is
        ' left.
        ris &= GiustSX(dataraccoltaolive.Text, 17) & ";"
        ris &= GiustSX(datamolituraolive.Text, 17) & ";"
        ris &= GiustSX(annata.Text, 4) & ";"
        ris &= GiustSX(seriecollarinidal.Text, 10) & ";"
        ris &= GiustSX(seriecollarinial.Text, 10) & ";"
        ris &= giust(Int(CdblX(capacitaconfezione.Text) * 1000), "0", 13) & ";"
        If IsDate(datacertificato.Text) Then
            ris &= giust(CDate(datacertificato.Text).Day, "0", 2) & giust(CDate(datacertificato.Text).Month, "0", 2) & giust(CDate(datacertificato.Text).Year, "0", 4) & ";" 'Data certificato
        Else
            ris &= (Space(8)) & ";" 'Data certificato
        End If
        ris &= GiustSX(numerocertificato.Text, 10) & ";"
        ' Record type is appended without a width; the constructor sets it to "I".
        ris &= tiporecord.Text
        ris &= ";"
        Return ris
    End Function
    ''' <summary>
    ''' F8 multiplies the focused box's value by ConvKgLt and rounds it with Arrot at 0.01. A zero
    ''' value is left alone, and pressing F8 again multiplies again.
    ''' </summary>
    Private Sub Oliocarico_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Oliocarico.KeyDown
        If e.KeyCode = Keys.F8 Then
            If CdblX(ActiveControl.Text) = 0 Then
            Else
                ActiveControl.Text = Arrot(CdblX(ActiveControl.Text) * ConvKgLt, 0.01, 0)
            End If
        End If
    End Sub
    Private Sub Oliocarico_TextChanged(sender As Object, e As System.EventArgs) Handles Oliocarico.TextChanged

    End Sub
    Private Sub Olioscarico_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Olioscarico.KeyDown
        If e.KeyCode = Keys.F8 Then
            If CdblX(ActiveControl.Text) = 0 Then
            Else
                ActiveControl.Text = Arrot(CdblX(ActiveControl.Text) * ConvKgLt, 0.01, 0)
            End If
        End If
    End Sub

    Private Sub Olioscarico_TextChanged(sender As Object, e As System.EventArgs) Handles Olioscarico.TextChanged

    End Sub
    Private Sub Operazionedata_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles OperazioneData.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' Today's date is converted to text in the current culture's format.
            ActiveControl.Text = Today
        End If
    End Sub
    Private Sub Operazionedata_TextChanged(sender As Object, e As System.EventArgs) Handles OperazioneData.TextChanged

    End Sub


    Private Sub Origineolive_TextChanged(sender As Object, e As System.EventArgs) Handles Origineolive.TextChanged
        ' The description label follows every edit, including the default set in the constructor.
        d_origineolive.Text = DescrizioneOrgineOlive(Origineolive.Text)
    End Sub
    Private Sub origineolivedopo_TextChanged(sender As Object, e As System.EventArgs) Handles origineolivedopo.TextChanged
        d_origineolivedopo.Text = DescrizioneOrgineOlive(origineolivedopo.Text)
    End Sub
    Private Sub perdita_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles perdite.KeyDown
        If e.KeyCode = Keys.F8 Then
            If CdblX(ActiveControl.Text) = 0 Then
            Else
                ActiveControl.Text = Arrot(CdblX(ActiveControl.Text) * ConvKgLt, 0.01, 0)
            End If
        End If
    End Sub
    Private Sub perdita_TextChanged(sender As Object, e As System.EventArgs) Handles perdite.TextChanged

    End Sub


    ''' <summary>
    ''' One handler serves both silos boxes; the sender tells tabellasilos which box to fill.
    ''' </summary>
    Private Sub RecipienteDiStoccaggio_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles RecipienteDiStoccaggioDiDestinazione.KeyDown, RecipienteDiStoccaggio.KeyDown
        If e.KeyCode = Keys.F2 Then
            tabellasilos(sender)
        End If
    End Sub
    Private Sub RecipienteDiStoccaggio_TextChanged(sender As Object, e As System.EventArgs) Handles RecipienteDiStoccaggio.TextChanged
        ' The source silos label uses mode "G"; the destination label in its own handler uses "R".
        Label20.Text = "Recipiente di stoccaggio Giac." & GiacenzaResiduoSilos("G", sender.text, 0)
    End Sub
    ''' <summary>
    ''' Sets OperazioneNumero.Text as its result and returns no value. With no rows for the campaign
    ''' the number is 1.
    ''' </summary>
    Function PrimoDisponibile() As Integer
        Dim ris As Integer
        Dim rs As New ADODB.Recordset
        Dim reccount As Long
        reccount = 0
        Dim strsql
        ' Single quotes in the campaign value are doubled so they stay inside the SQL literal.
        strsql = "select * from  " & MyTabella & " where campagna='" & CStr(Parametri!Campagna & "").Replace("'", "''") & "'"
        strsql += " order by operazionenumero desc"

        ' ADO cursor type 3 and lock type 3 are static and optimistic.
        rs.Open(strsql, Conn, 3, 3)
        ' The first row of the descending sort carries the highest number.
        If Not rs.BOF Then
            reccount = rs!OperazioneNumero
        End If
        rs.Close()
        OperazioneNumero.Text = reccount + 1
    End Function

    Private Sub ToolStripButton2_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Call TotaliGiacenzaOlioToolStripMenuItem_Click(sender, e)
    End Sub
    Private Sub RecipienteDiStoccaggioDiDestinazione_TextChanged(sender As Object, e As System.EventArgs) Handles RecipienteDiStoccaggioDiDestinazione.TextChanged
        Label19.Text = "Recipiente di stocc. di dest. Residuo " & GiacenzaResiduoSilos("R", sender.text, 0)
    End Sub
    Private Sub ToolStrip2_ItemClicked(sender As Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked
    End Sub
    Private Sub btn_chiudi_Click(sender As System.Object, e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' memorizza must succeed first. When the lot form is open the window closes after saving;
    ''' otherwise fields are cleared and defaults restored for the next entry.
    ''' </summary>
    Public Sub btn_salva_Click(sender As System.Object, e As System.EventArgs) Handles btn_salva.Click
        If memorizza() = False Then Exit Sub
        If Not f_frmpartita Is Nothing AndAlso f_frmpartita.Visible Then
            Me.Close()
            Exit Sub
        End If
        idpartita.Text = ""
        idproduttore.Text = ""
        Dim x As Integer = 0
        If Not f_frmpartita Is Nothing AndAlso f_frmpartita.Visible Then x = idpartita.Text

        ' After clearing, the campaign and today's date are restored and the window closes if id
        ' still has text or the packaging form exists.
        puliscicampi(Me)
        If Not f_frmpartita Is Nothing AndAlso f_frmpartita.Visible Then idpartita.Text = x
        Campagna.Text = Parametri!Campagna
        If id.Text <> "" Then
            Me.Close()
        End If
        OperazioneData.Text = Today.ToShortDateString
        CodiceOperazione.Focus()
        If Not (IsNothing(f_frmconfezionamento)) Then Me.Close()
    End Sub

    ''' <summary>
    ''' F2 proposes the next document number from the latest record whose code starts with S,
    ''' ordered by date year and numeric value. "41" becomes "42", and "41/A" becomes "42/A". Only
    ''' the text between the first and second "/" is kept as the suffix.
    ''' </summary>
    Private Sub GiustificativoNumero_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GiustificativoNumero.KeyDown
        If e.KeyCode = Keys.F2 Then
            Dim rs As New ADODB.Recordset
            rs.Open("select * from registroolio where codiceoperazione like 'S%' order by year(Giustificativodata) desc,val(GiustificativoNumero) desc", Conn, 3, 3)
            If Not rs.BOF Then
                Dim elencoparole() As String
                elencoparole = Split(rs!GiustificativoNumero, "/")
                If elencoparole.Length = 1 Then
                    GiustificativoNumero.Text = Val(elencoparole(0)) + 1
                End If
                If elencoparole.Length > 1 Then
                    GiustificativoNumero.Text = Val(elencoparole(0)) + 1 & "/" & elencoparole(1)
                End If
            End If
            rs.Close()
        End If
    End Sub
    Private Sub GiustificativoNumero_TextChanged(sender As Object, e As System.EventArgs) Handles GiustificativoNumero.TextChanged
    End Sub

    ''' <summary>
    ''' F2 lists foreign countries whose name starts with the typed text, in a two-column
    ''' FrmListaGen grid. The dialog opens only when at least one row was found.
    ''' </summary>
    Private Sub paeseestero_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles paeseestero.KeyDown
        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        If e.KeyCode = Keys.F2 Then
            ' The focused box is stored in ActControl before the list opens.
            ActControl = Me.ActiveControl
            Dim percampo As String = "codice"
            Dim pertabella As String = "statiesteri"
            rs.Open("select * from " & pertabella & " where paese like '" & Rp(CType(sender, TextBox).Text) & "%' order by " & percampo, Conn, 3, 3)
            Dim x As New FrmListaGen

            x.Text = percampo
            x.Lista.Rows.Clear()
            x.Lista.ColumnCount = 2
            x.Lista.Columns(0).HeaderText = "Codice"
            x.Lista.Columns(1).HeaderText = "Paese"
            Dim J As Single = 0
            Dim riga As Integer = -1
            While Not rs.EOF
                riga = riga + 1
                x.Lista.Rows.Add()
                x.Lista.Item(0, riga).Value = rs("codice").Value
                x.Lista.Item(1, riga).Value = rs("paese").Value
                rs.MoveNext()
            End While
            rs.Close()

            If riga > -1 Then
                x.ShowDialog()
                x.Dispose()
            End If

        End If
    End Sub

    Private Sub paeseestero_TextChanged(sender As Object, e As System.EventArgs) Handles paeseestero.TextChanged

    End Sub

    ''' <summary>
    ''' PrimoDisponibile runs here, so Conn and Parametri must be ready before the form is created.
    ''' Setting Origineolive fires its TextChanged handler and fills its description.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        OperazioneData.Text = Today
        PrimoDisponibile()
        Campagna.Text = Parametri!Campagna
        Origineolive.Text = 1
        tiporecord.Text = "I"
        okproduttore.Text = "KO"
    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Me.Controls holds only direct children, so controls inside containers keep their own
    ''' visibility.
    ''' </summary>
    Private Sub chk_tuttiicampivisibili_Click(sender As Object, e As EventArgs) Handles chk_tuttiicampivisibili.Click
        Dim controllo As Control
        For Each controllo In Me.Controls
            controllo.Visible = True
        Next
    End Sub


    Private Sub dataraccoltaolive_LostFocus(sender As Object, e As EventArgs) Handles dataraccoltaolive.Leave

        ' Accepts 17 characters with a space at position 8, e.g. "05032024 14:30:00"; "5/3/2024
        ' 14:30" fails. It only warns and does not stop focus from leaving.
        If dataraccoltaolive.Text.ToString.Length = 17 AndAlso dataraccoltaolive.Text.ToString.Substring(8, 1) = " " Then
        Else
            MsgBox("Attenzione, formato data e ora errato: GGMMAAAA HH:MM:SS", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub datamolituraolive_LostFocus(sender As Object, e As EventArgs) Handles datamolituraolive.Leave
        If datamolituraolive.Text.ToString.Length = 17 AndAlso datamolituraolive.Text.ToString.Substring(8, 1) = " " Then
        Else
            MsgBox("Attenzione, formato data e ora errato: GGMMAAAA HH:MM:SS", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub dataraccoltaolive_TextChanged(sender As Object, e As EventArgs) Handles dataraccoltaolive.TextChanged

    End Sub

    Private Sub ToolStripButton1_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        NascondiCampiTesto()
    End Sub

    ''' <summary>
    ''' Copies selected fields from the row with the highest id into the form; the date is shown in
    ''' short date format.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim rs As New ADODB.Recordset
        rs.Open("Select * from registroolio order by id desc", Conn, 3, 3)
        If Not rs.BOF Then
            Me.CodiceOperazione.Text = rs!codiceoperazione
            Me.idcodiceoperazione.Text = rs!idcodiceoperazione
            Me.idproduttore.Text = NullotoVuoto(rs!idproduttore)
            Me.Giustificativodata.Text = Format(rs!Giustificativodata, "d")
            Me.GiustificativoNumero.Text = rs!GiustificativoNumero
            Me.biologico.Checked = rs!biologico
            Me.estrattoafreddo.Checked = rs!estrattoafreddo
            Me.Categoria.Text = rs!Categoria
            Me.categoriadopo.Text = rs!categoriadopo
        End If
        rs.Close()
    End Sub
End Class
