' Computes the oil balance of a batch from the typed kilograms and shows it as load and unload
' rows in an editable grid, saves and closes the form, and fills in producer details when the
' producer id changes. CalcoloOlioDepositato reads the form's text boxes, writes the derived
' quantities back into them, then rebuilds the grid from those boxes. Every calculation parses
' text through CdblX, and all queries go through the shared connection Conn. The grid is cleared
' and rebuilt on each call, so its rows always reflect the current box values.
Option Explicit On

Imports System.Math
Imports SpazioPersonaleLibreria
Imports System.Drawing.Printing

Partial Public Class Frmpartite
    Inherits System.Windows.Forms.Form

    Private Sub Btn_Salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Salva.Click

        Dim RS As New ADODB.Recordset

        ' The form closes only if memorizza reports success and databoll holds a valid date;
        ' otherwise it stays open.
        If memorizza() = False Then Exit Sub
        'quei due testi box sono controlli eterni al frame e hanno le propieta simili al testo g ma sfrutto la funzione isdate
        If IsDate(databoll.Text) = False Then Exit Sub

        Me.Close()

    End Sub


    ''' <summary>
    ''' Passing True keeps a typed value in olioriti instead of recalculating it.
    ''' </summary>
    Public Sub CalcoloOlioDepositato(Optional ByVal RitiroDigitato As Boolean = False)

        Dim Riga As Integer

        'questi controlli nptrebbero essere eterni cioè nn connessi ad un datasource
        If RitiroDigitato Then
            ' The oil given back was typed (olioriti_TextChanged): it stays as it is.
        ElseIf TipoEntrataOlive.SelectedIndex <> 0 Then

            olioriti.Text = 0 'olio ritirato da prossimi
        Else
            ' For entry type 0, everything not deposited for milling goes back to the producer.
            ' For example, Oliokg 100 and oliodepositatomolenda 10 give olioriti 90.
            olioriti.Text = CdblX(Oliokg.Text) - CdblX(oliodepositatomolenda.Text) 'se si tratta di prima molitura olio dell'azienda
        End If
        If TipoEntrataOlive.SelectedIndex = 0 Then datafatt.Text = databoll.Text
        Olioprodotto.Text = Oliokg.Text
        ' Worked example for a non-zero entry type: Oliokg 100, olioriti 0, molenda 10 and
        ' oliodepositato1 5 give oliodepositato 85 and a total of 90.
        oliodepositato.Text = CdblX(Oliokg.Text) - CdblX(olioriti.Text) - CdblX(oliodepositatomolenda.Text) - CdblX(oliodepositato1.Text)
        Oliodepositatototale.Text = CdblX(oliodepositato.Text) + CdblX(oliodepositato1.Text)


        Dim comboBoxColumnII As New DataGridViewComboBoxColumn
        Dim comboBoxColumn As New DataGridViewComboBoxColumn

        Dim rssilos As New ADODB.Recordset
        'Imposta le colonne della datagrid e scarica gli oli dai prossimi
        comboBoxColumnII.Name = "codice"
        comboBoxColumnII.HeaderText = "Codice"
        comboBoxColumnII.MaxDropDownItems = 4
        comboBoxColumnII.Items.Clear()

        ' The empty first item lets a row be left without a code.
        comboBoxColumnII.Items.Add("")
        comboBoxColumnII.Items.Add("T3")
        comboBoxColumnII.Items.Add("T4")
        comboBoxColumnII.Items.Add("C0")
        comboBoxColumnII.Items.Add("C4")

        comboBoxColumn.Name = "Contenitore"
        comboBoxColumn.HeaderText = "Contenitore"
        comboBoxColumn.Items.Clear()
        'Popola la casella combinata della seconda colonna.
        rssilos.Open("Select * from anagraficasilos order by codice", Conn, 3, 3)
        While rssilos.EOF = False
            comboBoxColumn.Items.Add(rssilos.Fields("codice").Value)
            rssilos.MoveNext()
        End While
        rssilos.Close()

        grigliabilancioolio.ReadOnly = False
        ' Setting the row and column counts to zero wipes any previous layout, so repeated calls
        ' do not pile up columns.
        grigliabilancioolio.RowCount = 0
        grigliabilancioolio.ColumnCount = 0
        'Aggiunge una colonna alla casella combinata.
        grigliabilancioolio.Columns.Add("id", "id")
        grigliabilancioolio.Columns.Add(comboBoxColumnII)
        grigliabilancioolio.Columns.Add("Descrizione", "Descrizione")
        grigliabilancioolio.Columns.Add("carico", "Carico")
        grigliabilancioolio.Columns.Add("scarico", "Scarico")
        grigliabilancioolio.Columns.Add(comboBoxColumn)
        grigliabilancioolio.Columns.Add("Tipo contenitore", "Tipo contenitore")
        grigliabilancioolio.Columns("codice").ReadOnly = False

        ' This is called only after every column exists, so all of them can be sized.
        LeggilarghezzaColonne(grigliabilancioolio)

        ' Riga holds the index of the last row added. It starts at -1, so the first Rows.Add lands
        ' at 0 and each Item call addresses the row just added.
        Riga = -1
        With grigliabilancioolio


            ' Each movement gets its own row, and quantities equal to zero add no row. The inflow
            ' goes under carico; the outflows olioriti and molenda go under scarico.
            If CdblX(Oliokg.Text) <> 0 Then
                Riga = Riga + 1
                .Rows.Add()
                .Item("codice", Riga).Value = "T3"
                .Item("carico", Riga).Value = Oliokg.Text
            End If
            If CdblX(olioriti.Text) <> 0 Then
                Riga = Riga + 1
                .Rows.Add()
                .Item("codice", Riga).Value = "T3"
                .Item("scarico", Riga).Value = olioriti.Text
            End If
            If CdblX(oliodepositatomolenda.Text) <> 0 Then
                Riga = Riga + 1
                .Rows.Add()
                .Item("codice", Riga).Value = "C4"
                .Item("scarico", Riga).Value = oliodepositatomolenda.Text
            End If

            ' The deposited total is unloaded under code T4 into container "1".
            If CdblX(Oliodepositatototale.Text) <> 0 Then
                ' SE   # PARTITE INTESTATE AL PRODUTTORE
                Riga = Riga + 1
                .Rows.Add()
                .Item("codice", Riga).Value = "T4"
                .Item("scarico", Riga).Value = Oliodepositatototale.Text
                .Item("Contenitore", Riga).Value = "1"
            End If

        End With
    End Sub


    Private Function DescrizioneCodiceOperazione(ByVal Codice As String) As String
        Dim RS As New ADODB.Recordset
        ' This returns the descrizione of the first matching code, or an empty string when
        ' RegistroOliCodici has no such code.
        RS.Open("select * from RegistroOliCodici where codice='" & Rp(Codice) & "'", Conn, 3, 3)
        If RS.BOF = False Then
            DescrizioneCodiceOperazione = RS.Fields("descrizione").Value


        Else
            RS.Close()
            DescrizioneCodiceOperazione = ""
            Exit Function
        End If

    End Function

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        Registroolio()

    End Sub

    Private Sub Idproduttore_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Idproduttore.DoubleClick
        ' Double-clicking is the only shown way to make the producer id editable.
        DirectCast(sender, TextBox).ReadOnly = False


    End Sub


    Private Sub Idproduttore_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Idproduttore.TextChanged
        Dim RS As New ADODB.Recordset
        Dim RS_PRODUTTORI As New ADODB.Recordset

        ' This runs on every keystroke. A non-numeric id goes through CdblX before it reaches the
        ' query.
        RS.Open("select * from produttori where idnum=" & CdblX(Idproduttore.Text), Conn, 3, 3)

        ' Only the name is cleared first. When no producer matches, the name stays blank while the
        ' other fields keep their previous values.
        Nominativo.Text = ""

        If RS.BOF = False Then

            Nominativo.Text = RS.Fields("cognome").Value & " " & RS.Fields("nome").Value
            Contrada.Text = RS.Fields("contrada").Value
            Descrizioneaggiuntivafattura.Text = RS.Fields("noteinfattura").Value
            Origineolive.Text = RS.Fields("origineolive").Value
            FlagConvenzionale.Checked = RS.Fields("FlagConvenzionale").Value
            flagbiologico.Checked = RS.Fields("flagbiologico").Value
            flaginconversione.Checked = RS.Fields("flaginconversione").Value
            contenitore.Text = RS.Fields("nrsilosassegnato").Value
            'se il produttore ha un prezzo di molitura particolare (prezzomolitura2<>prezzomolitura)
            'il programma assume quello indicato nell'anagrafica del produttore
            If RS.Fields("prezzomolitura2").Value Then
                ' The producer's prezzomolitura2 is read as a flag. When it is set, a non-zero
                ' prezzomolitura2 from progressiv overrides the milling price.
                If progressiv.Fields("prezzomolitura2").Value <> 0 Then prezzomolitura.Text = progressiv.Fields("prezzomolitura2").Value
            End If
        End If


        RS.Close()
        'okkio unita di misura Kg il kg è mnatenuto inmemoria non consiglio di uasrlo per i calcoli
        RS.Open("Select sum(olivekg) as oliveentr,sum(OlioKg) as olioprod from partite where idproduttore=" & CdblX(Idproduttore.Text) & " and campagna='" & Replace(Parametri.Fields("Campagna").Value & "", "'", "''") & "' AND tipopartita<>1", Conn, 3, 3)

        ' The query totals this producer's batches for the campaign in Parametri, excluding
        ' tipopartita 1, with quotes in the campaign doubled. With no matching batches the sum is
        ' null, and Nulloto0 turns it into 0.
        olioprodottocomplessivo.Text = Nulloto0(RS.Fields("olioprod").Value)
        RS.Close()

    End Sub

End Class
