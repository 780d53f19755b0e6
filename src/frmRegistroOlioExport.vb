''' <summary>
''' Il file da caricare sul SIAN: una riga per ogni registrazione non ancora inviata, la riga
''' export che CreaRigaExportNuova ha scritto in rigaexport1-4 al salvataggio. Il nome viene da
''' CUAA, id stabilimento e progressivo invio della configurazione; il file va nella cartella
''' export dell'archivio e ogni registrazione prende nome file, numero record e inviata.
''' </summary>
Public Class frmRegistroOlioExport
    Const DaInviare As String = "select * from registroolio where not inviata order by operazionedata,operazionenumero,id"

    Private Sub frmRegistroOlioExport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RiempiGriglia()
    End Sub

    Sub RiempiGriglia()
        Dim rs As New ADODB.Recordset
        griglia.Rows.Clear()
        griglia.Columns.Clear()
        For Each c In {"N. operazione", "Data", "Codice", "Fornitore/Destinatario", "Carico olio", "Scarico olio"}
            griglia.Columns.Add(c, c)
        Next
        rs.Open(DaInviare, Conn, 3, 3)
        Do Until rs.EOF
            griglia.Rows.Add(rs.Fields("operazionenumero").Value, Format(rs.Fields("operazionedata").Value, "d"), rs.Fields("codiceoperazione").Value, rs.Fields("fornitoredestinatario").Value, rs.Fields("oliocarico").Value, rs.Fields("olioscarico").Value)
            rs.MoveNext()
        Loop
        rs.Close()
        lbl_info.Text = "Registrazioni da inviare: " & griglia.RowCount & vbCrLf & "Cartella: " & PercorsoArchivio & "\export"
    End Sub

    ''' <summary>Scrive il file e segna le righe inviate; restituisce il percorso, "" se non scrive nulla.</summary>
    Public Function CreaFile() As String
        Dim cfg As New ADODB.Recordset, rs As New ADODB.Recordset
        cfg.Open("select * from configurazione", Conn, 3, 3)
        If NullotoVuoto(cfg.Fields("cuaa").Value) = "" Or CdblX(cfg.Fields("idstabilimento").Value) = 0 Then
            MsgBox("Parametri SIAN mancanti: CUAA e id stabilimento", MsgBoxStyle.Critical)
            Return ""
        End If
        rs.Open(DaInviare, Conn, 3, 3)
        If rs.EOF Then
            MsgBox("Nessuna registrazione da inviare", MsgBoxStyle.Information)
            Return ""
        End If
        Dim progressivo As Integer = CdblX(cfg.Fields("progressivoinvio").Value) + 1
        Dim nome As String = Trim(cfg.Fields("cuaa").Value) & "_" & cfg.Fields("idstabilimento").Value & "_" & Format(Today, "yyyyMMdd") & "_" & giust(progressivo, "0", 5) & "_OPERREGI.txt"
        Dim cartella As String = PercorsoArchivio & "\export"
        Dim righe As New List(Of String)
        Do Until rs.EOF
            righe.Add(NullotoVuoto(rs.Fields("rigaexport1").Value) & NullotoVuoto(rs.Fields("rigaexport2").Value) & NullotoVuoto(rs.Fields("rigaexport3").Value) & NullotoVuoto(rs.Fields("rigaexport4").Value))
            rs.MoveNext()
        Loop
        If Not IO.Directory.Exists(cartella) Then IO.Directory.CreateDirectory(cartella)
        IO.File.WriteAllText(cartella & "\" & nome, String.Join(vbCrLf, righe) & vbCrLf, System.Text.Encoding.GetEncoding(1252))
        ' Solo a file scritto le righe diventano inviate, con il loro numero di record nel file.
        rs.MoveFirst()
        For n = 1 To righe.Count
            rs.Fields("nomefile").Value = nome
            rs.Fields("numerorecord").Value = n
            rs.Fields("inviata").Value = True
            rs.Update()
            rs.MoveNext()
        Next
        rs.Close()
        cfg.Fields("progressivoinvio").Value = progressivo
        cfg.Update()
        cfg.Close()
        Return cartella & "\" & nome
    End Function

    Private Sub btn_crea_Click(sender As Object, e As EventArgs) Handles btn_crea.Click
        Dim percorso As String = CreaFile()
        If percorso = "" Then Exit Sub
        RiempiGriglia()
        MsgBox("File creato: " & percorso, MsgBoxStyle.Information)
    End Sub

    Private Sub btn_chiudi_Click(sender As Object, e As EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub

    Private Sub frmRegistroOlioExport_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
