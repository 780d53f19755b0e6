''' <summary>
''' Modello fattura: le righe del file Parammod.bia con cui frmfattura stampa i documenti, una riga
''' della griglia per riga del file (codice;x;y;carattere;testo e gli eventuali campi oltre, come
''' per i riquadri 992). La prima riga del file, che ne descrive il formato, resta com'è.
''' </summary>
Public Class frmparametriModuli
    Dim NomeFile As String

    Private Sub frmparametriModuli_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub frmparametriModuli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lo stesso file che legge frmfattura.
        NomeFile = PercorsoArchivio & "\Parammod.bia"
        Griglia.Rows.Clear()
        If Not IO.File.Exists(NomeFile) Then Exit Sub
        Dim righe() As String = IO.File.ReadAllLines(NomeFile)
        For i As Integer = 0 To righe.Length - 1
            If Trim(righe(i)) = "" Then Continue For
            If i = 0 AndAlso Not IsNumeric(Split(righe(i), ";")(0)) Then
                Intestazione.Text = righe(i)
                Continue For
            End If
            ' Oltre il testo, i campi restanti (riquadri, immagini) vanno insieme in "Altri campi".
            Dim s() As String = Split(righe(i), ";", 6)
            ReDim Preserve s(5)
            Griglia.Rows.Add(s)
        Next
    End Sub

    Private Sub btn_salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_salva.Click
        Dim righe As New List(Of String)
        If Intestazione.Text <> "" Then righe.Add(Intestazione.Text)
        For Each r As DataGridViewRow In Griglia.Rows
            If r.IsNewRow OrElse Trim(NullotoVuoto(r.Cells("codice").Value)) = "" Then Continue For
            ' frmfattura legge posizioni e caratteri con Val: la virgola decimale diventa punto.
            Dim riga As String = Trim(r.Cells("codice").Value)
            For Each c As String In {"x", "y", "carattere"}
                riga &= ";" & Replace(Trim(NullotoVuoto(r.Cells(c).Value)), ",", ".")
            Next
            riga &= ";" & NullotoVuoto(r.Cells("testo").Value)
            If NullotoVuoto(r.Cells("altro").Value) <> "" Then riga &= ";" & r.Cells("altro").Value
            righe.Add(riga)
        Next
        IO.File.WriteAllLines(NomeFile, righe)
        MsgBox("Modello salvato", MsgBoxStyle.Information)
    End Sub

    Private Sub btn_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_chiudi.Click
        Me.Close()
    End Sub
End Class
