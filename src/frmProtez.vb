Imports System.IO
''' <summary>
''' Activation form for a first install. On load it fills the company-name and VAT fields from
''' Parametri. On OK it validates both fields and derives the expected key by passing the
''' application title, "A", and the name plus VAT (spaces removed, uppercased) to Keycode. A match
''' saves the data to Parametri and clears FlagDemo. A separate branch instead needs a fixed text
''' plus today's day number, entered after Label1 was double-clicked.
''' </summary>
Public Class frmProtez
    Private Sub frmProtez_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Avvert.Text = "Questa è una prima installazione. Tale software può essere installato soltanto su una postazione. Per attivare questa procedura inserire i dati fiscali sotto richiesti ed il key-code fornito dal fornitore"
        ragionesociale.Text = CStr(Parametri.Fields("Ragione").Value)
        Partitaiva.Text = CStr(Parametri.Fields("PartitaIva").Value)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.DoubleClick
        ' The masked state set here is the second condition of the fixed-text branch in
        ' btn_ok_Click.
        Keycodeb.PasswordChar = "*"c
        Keycodeb.Focus()
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        ' Fewer than 5 characters after trimming just returns focus, with no message.
        If Len(Trim(ragionesociale.Text)) < 5 Then
            ragionesociale.Focus()
            Exit Sub
        End If
        If Partitaiva.Text = "" Then
            Partitaiva.Focus()
            Exit Sub

        End If
        If CON_CF_PI(Partitaiva.Text) = False Then
            Partitaiva.Focus()
            Exit Sub
        End If
        Dim codice As Long
        ' Example: title "App", name "Ab Cd", VAT "123" gives "APPAABCD123".
        codice = Keycode(UCase(My.Application.Info.Title + "A" + Replace(ragionesociale.Text + Partitaiva.Text, " ", "")))
        ' Today.Day has no padding, so the accepted text changes daily; this branch stores the
        ' computed code, not the typed text.
        If Keycodeb.Text = "MASTER_KEY_PLACEHOLDER" & Today.Day And CStr(Keycodeb.PasswordChar) = "*" Then
            Parametri.Fields("Ragione").Value = ragionesociale.Text
            Parametri.Fields("PartitaIva").Value = Partitaiva.Text
            Parametri.Fields("Keycodeb").Value = codice
            Parametri.Update()
            FlagDemo = False
            Dim File83432121 = "c:\windows\83432121.dll"

            If System.IO.File.Exists(File83432121) = True Then System.IO.File.Delete(File83432121)
            Me.Close()
            Exit Sub
        End If
        ' The comparison is on text, so the same number typed with leading zeros or spaces fails
        ' and sets demo mode.
        If Keycodeb.Text <> codice.ToString Then
            MsgBox("Key-code non corretto", MsgBoxStyle.Critical)
            FlagDemo = True
            Exit Sub
        End If
        Parametri.Fields("Ragione").Value = ragionesociale.Text
        Parametri.Fields("PartitaIva").Value = Partitaiva.Text
        Parametri.Fields("Keycodeb").Value = CdblX(Keycodeb.Text)
        Parametri.Update()
        MsgBox("L'attivazione è avvenuta con successo.", MsgBoxStyle.Information)
        FlagDemo = False
    End Sub
End Class
