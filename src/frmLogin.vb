Imports Oleificio.Utilities.FTP
Public Class frmlogin

    Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK.Click
        If PasswordTextBox.Text <> Parametri.Fields("passwordentrata").Value Then
            passwordresponse.Text = "Password errata"
            Exit Sub
        End If

        loginresponse = True

        Me.Close()

    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        If Not HaveInternetConnection() Then Exit Sub

        Dim contents As String
        Dim fileftp As String = Parametri.Fields("partitaiva").Value & ".txt"
        Dim folderftp As String = "/2avvioprog"

        contents = ""
        contents = contents & Now & vbNewLine
        contents = contents & Reflection.Assembly.GetEntryAssembly.GetName().Name & vbNewLine
        contents = contents & Parametri.Fields("ragione").Value & vbNewLine
        contents = contents & Parametri.Fields("città").Value & vbNewLine
        contents = contents & Parametri.Fields("partitaiva").Value & vbNewLine
        IO.File.WriteAllText(My.Application.Info.DirectoryPath & "\" & fileftp, contents)

        Dim objFTPclient As New FTPclient
        objFTPclient.Username = NomeUtenteftp
        objFTPclient.Hostname = IndirizzoFTp
        objFTPclient.Password = PasswordFTP
        objFTPclient.Upload(My.Application.Info.DirectoryPath & "\" & fileftp, folderftp & "/" & fileftp, Nothing)

        If objFTPclient.FtpFileExists(folderftp & "/_" & fileftp) Then
            End
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub
    Private Sub LoginForm1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        BackgroundWorker1.RunWorkerAsync()
        If NullotoVuoto(Parametri.Fields("PasswordEntrata").Value) = "" Then Me.Hide()
    End Sub

    Private Sub PasswordLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasswordLabel.Click

    End Sub

    Private Sub PasswordLabel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasswordLabel.DoubleClick
        'Chiude il FORMLOGIN solo con password corretta
        If PasswordTextBox.Text <> Parametri.Fields("passwordentrata").Value Then
            passwordresponse.Text = "Password errata"
            Exit Sub
        End If
        loginresponse = True
        Me.Close()
    End Sub

End Class
