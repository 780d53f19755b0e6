' Records a stock unload for one article. Typing an article id or code looks the article up in
' magazzinoanagrafica and prefills its code, description and price. The OK button re-reads that
' article, appends a matching row of tipo 1 to vendite, then closes the form. Both handlers query
' by the id box only, so text typed into the code box is never used as the key.
Option Strict Off
Option Explicit On

Public Class FrmMagazzinoDatiScarico

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        Dim RSmag As ADODB.Recordset
        Dim rsvendite As ADODB.Recordset

        Dim Costo As Decimal
        Dim PrezzoVendita As Decimal
        Dim PrezzoIntero As Decimal

        RSmag = New ADODB.Recordset
        rsvendite = New ADODB.Recordset

        Try
        ' If no article has that id, the sub exits with nothing written; Finally closes RSmag and
        ' the form stays open.
        RSmag.Open("select * from magazzinoanagrafica where id=" & CdblX(Me.idarticolo.Text), Module1.Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If RSmag.EOF Then Exit Sub

        rsvendite.Open("vendite", Module1.Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' If an exception occurs after AddNew, Finally cancels the pending row so no partial
        ' record is saved.
        rsvendite.AddNew()

        rsvendite.Fields("tipo").Value = 1
        rsvendite.Fields("idarticolo").Value = RSmag.Fields("id").Value
        rsvendite.Fields("codice").Value = RSmag.Fields("codice").Value
        rsvendite.Fields("descrizione").Value = RSmag.Fields("descrizione").Value
        rsvendite.Fields("SottoCassaN").Value = Module1.SottoCassaN
        rsvendite.Fields("cassan").Value = Module1.cassan '14/2/2018
        rsvendite.Fields("Quantita").Value = CdblX(Me.quantità.Text)


        PrezzoVendita = CdblX(Me.prezzo.Text)
        ' The row's prezzo is the price typed in the form, while Prezzointero and costo are copied
        ' from the article record.
        PrezzoIntero = RSmag.Fields("prezzo").Value
        Costo = RSmag.Fields("costo").Value

        rsvendite.Fields("prezzo").Value = PrezzoVendita
        rsvendite.Fields("Prezzointero").Value = PrezzoIntero
        rsvendite.Fields("costo").Value = Costo

        rsvendite.Fields("sconto1").Value = CdblX(Me.sconto1.Text)
        rsvendite.Fields("sconto2").Value = CdblX(Me.sconto2.Text)

        rsvendite.Fields("UM").Value = RSmag.Fields("UM").Value

        rsvendite.Fields("CODICEIVA").Value = RSmag.Fields("codiceiva").Value
        rsvendite.Fields("lotto").Value = Me.lotto.Text
        ' A blank or unparsable expiry leaves scadenza unset rather than making the update fail.
        If IsDate(Me.Scadenza.Text) Then rsvendite.Fields("scadenza").Value = Me.Scadenza.Text

        rsvendite.Update()

        ' Setting both recordsets to Nothing on success makes the Finally block skip them.
        rsvendite.Close()
        rsvendite = Nothing
        RSmag.Close()
        RSmag = Nothing

        Me.Close()
        Finally
            If rsvendite IsNot Nothing AndAlso rsvendite.State = ADODB.ObjectStateEnum.adStateOpen Then
                If rsvendite.EditMode = ADODB.EditModeEnum.adEditAdd Then rsvendite.CancelUpdate()
                rsvendite.Close()
            End If
            If RSmag IsNot Nothing AndAlso RSmag.State = ADODB.ObjectStateEnum.adStateOpen Then RSmag.Close()
        End Try
    End Sub

    Private Sub idarticolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles idarticolo.Click, CODICE.Click

    End Sub

    Private Sub idarticolo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles idarticolo.TextChanged, CODICE.TextChanged
        Dim RSmag As ADODB.Recordset

        'VERIFICO SE ARTICOLO ESISTE

        RSmag = New ADODB.Recordset

        RSmag.Open("select * from magazzinoanagrafica where id=" & CdblX(Me.idarticolo.Text), Module1.Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' With no matching row BOF is true and the boxes keep their current text. Writing
        ' CODICE.Text raises this handler again, which repeats the same lookup by id.
        If Not (RSmag.BOF) Then
            Me.CODICE.Text = RSmag.Fields("CODICE").Value
            Me.descrizione.Text = RSmag.Fields("descrizione").Value
            Me.prezzo.Text = RSmag.Fields("prezzo").Value
        End If
        RSmag.Close()
        RSmag = Nothing
    End Sub

    Private Sub Bt_annulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_annulla.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Divides the entered quantity by ConvKgLt and passes the result to Arrot with 0.01 and 0
        ' before writing it back to the box.
        Me.quantità.Text = Arrot(CdblX(Me.quantità.Text) / ConvKgLt, 0.01D, 0)
    End Sub
End Class
