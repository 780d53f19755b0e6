''' <summary>
''' Calcolo del codice fiscale da cognome, nome, data e comune di nascita (codice catastale di
''' tcomuni.cfcomune) e sesso. Il codice va negli appunti: la scheda lo incolla col tasto "<".
''' </summary>
Public Class FormCF_genera

    Private Sub btnCalcola_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCalcola.Click
        txtCodiceFiscale.Text = ""
        txtDataNascita.Text = pdata(txtDataNascita.Text)
        If Trim(txtCognome.Text) = "" Or Trim(txtNome.Text) = "" Or Not IsDate(txtDataNascita.Text) Then
            MsgBox("Inserire cognome, nome e data di nascita", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim rs As New ADODB.Recordset
        rs.Open(Comando("select cfcomune from tcomuni where denominazione=?", Trim(comune.Text)), , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.BOF Then
            MsgBox("Comune di nascita inesistente in tabella Istat", MsgBoxStyle.Critical)
            comune.Focus()
            Exit Sub
        End If
        Dim nascita As Date = CDate(txtDataNascita.Text)
        Dim cf As String = Lettere(txtCognome.Text, False) & Lettere(txtNome.Text, True) & Format(nascita, "yy") & "ABCDEHLMPRST".Chars(nascita.Month - 1) & Format(nascita.Day + IIf(rbFemmina.Checked, 40, 0), "00") & UCase(Trim(rs.Fields("cfcomune").Value))
        rs.Close()
        txtCodiceFiscale.Text = cf & CodiceContr(cf)
        Clipboard.SetText(txtCodiceFiscale.Text)
    End Sub

    ''' <summary>Tre lettere: consonanti poi vocali poi X; per il nome con più di tre consonanti la 1a, 3a e 4a.</summary>
    Private Function Lettere(ByVal testo As String, ByVal nome As Boolean) As String
        Dim s As String = New String(UCase(testo).Normalize(System.Text.NormalizationForm.FormD).Where(Function(c) c >= "A"c And c <= "Z"c).ToArray())
        Dim cons As String = New String(s.Where(Function(c) Not "AEIOU".Contains(c)).ToArray())
        If nome And cons.Length > 3 Then Return cons(0) & cons(2) & cons(3)
        Return Strings.Left(cons & New String(s.Where(Function(c) "AEIOU".Contains(c)).ToArray()) & "XXX", 3)
    End Function

    Private Sub FormCF_genera_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
