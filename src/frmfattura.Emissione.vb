' Issues the current invoice by first duplicating this register's tipo 1 sales rows into
' sub-register 10, then validating the payment code and the invoice parameter file. Unless
' SalvaNonStampa is set, it prints the requested copies. When FlagProgr is false it writes the
' invoice number into Progressivi1, then calls MemFattura and closes the form. Recordsets opened
' inside the Try are closed in Finally, including on every early Exit Sub path.
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Partial Public Class frmfattura
    Inherits System.Windows.Forms.Form

 Public Sub FatturaUnificata1()
        Dim xx1, xx2, RiepilogoCassa As ADODB.Recordset
        Dim X As Object
        Dim Z As Short
        Dim RS, RS1 As ADODB.Recordset
        Dim RS2 As ADODB.Recordset
        Dim rsP As ADODB.Recordset
        Dim rst As ADODB.Recordset
        Dim rs3 As ADODB.Recordset
        Dim rs4 As ADODB.Recordset
        Dim EsisteDatiPdf As Boolean

        RS = New ADODB.Recordset
        RS1 = New ADODB.Recordset
        RS2 = New ADODB.Recordset

        rsP = New ADODB.Recordset
        rst = New ADODB.Recordset
        xx1 = New ADODB.Recordset
        xx2 = New ADODB.Recordset
        RiepilogoCassa = New ADODB.Recordset
        rs3 = New ADODB.Recordset
        rs4 = New ADODB.Recordset


        EsisteDatiPdf = False

        'QUI LA COPIA VENDITE TIPO=1
        ' cerco e butto via eventuale sottocassan 10
        RS.Open("select * from Vendite  where tipo=1 and cassan=" & cassan & " and " & " sottocassan=" & SottoCassaN & " order by id", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        ' Existing sub-register 10 rows for this register are deleted first, so repeated runs
        ' replace the copy instead of adding to it.
        Conn.Execute("delete * from vendite where tipo=1 and cassan=" & cassan & " and sottocassan=10")
        rs1.Open("select * from vendite", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        EsisteDatiPdf = False
        Dim flagmarcadaebo As Boolean = False
        Do While Not RS.EOF
            rs1.AddNew()
            For Each X In RS.Fields
                ' Fields whose Attributes value is exactly 16 are skipped. Every other field is
                ' copied by name, so the target table must have the same column names as the
                ' source.
                If Not X.Attributes = 16 Then
                    rs1.Fields(X.Name).Value = X.Value
                End If
            Next
            ' The copy differs from its source only in SottoCassaN, which tags it as sub-register
            ' 10.
            rs1.Fields("SottoCassaN").Value = 10

            rs1.Update()
            RS.MoveNext()
        Loop
        rs1.Close()
        RS.Close()

        'qui apro e chiudo strade
        Try
        ' The sub-register 10 copy has already been written before these checks run, so an early
        ' Exit Sub below leaves it in place.
        rs3.Open("select * from Partitario", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        RS1.Open("select * from  Fatture1", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        RS2.Open("select * from Fatturedett", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        rst.Open("select * from produttori where idnum=" & Val(Me.idcliente.Text), Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        rsP.Open("select * from Pagamento where codice=" & CdblX(idpagamento.Text), Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If rsP.EOF Then
            MsgBox("Codice pagamento inesistente")
            idpagamento.Focus()
            Exit Sub
        End If
        ' A payment with fewer than one instalment is rejected before anything is printed or
        ' saved.
        If rsP.Fields("Nrate").Value < 1 Then
            MsgBox("Numero rate previste inferiore a 1")
            idpagamento.Focus()
            Exit Sub
        End If

        If Not System.IO.File.Exists(TipoMod) Then
            MsgBox("Manca il file parametri fatture, impossibile continuare", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If SalvaNonStampa = False Then
            If MsgBox("Inviare il documento a " & cmbstampanti.Text & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        Cursor = Cursors.WaitCursor
        'Attivo l'evento Printpage. Stampo il documento

        If SalvaNonStampa = False Then
            ' Each Print call raises the PrintPage event that draws one copy of the document. A
            ' copy count of zero or less prints nothing.
            For Z = 1 To CdblX(Ncopie.Text)

                PrintDocument1.Print()

            Next
        End If

        Cursor = Cursors.Default

        If Not FlagProgr Then
            Dim rsnew3 As ADODB.Recordset
            rsnew3 = New ADODB.Recordset
            ' Single quotes are doubled so that the type and letter values stay inside the SQL
            ' string literals.
            rsnew3.Open("select * from Progressivi1 where tipo='" & Replace(FlagProvenienza, "'", "''") & "' and lettera='" & Replace(LETTERA.Text, "'", "''") & "'", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Only an existing counter row is updated; if no row matches the type and letter, no
            ' number is stored.
            If Not rsnew3.BOF Then
                rsnew3.Fields("numero").Value = Nfattura.Text
                rsnew3.Update()
            End If
            rsnew3.Close()
        End If

        ' Saving runs after printing and after the counter update, and the form closes only once
        ' MemFattura returns.
        MemFattura()

        Me.Close()
        Finally
            If rs3.State = ADODB.ObjectStateEnum.adStateOpen Then rs3.Close()
            If RS1.State = ADODB.ObjectStateEnum.adStateOpen Then RS1.Close()
            If RS2.State = ADODB.ObjectStateEnum.adStateOpen Then RS2.Close()
            If rst.State = ADODB.ObjectStateEnum.adStateOpen Then rst.Close()
            If rsP.State = ADODB.ObjectStateEnum.adStateOpen Then rsP.Close()
        End Try
    End Sub
End Class
