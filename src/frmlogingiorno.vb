''' <summary>
''' Same dialog as frmlogin1, except that the expected password is built from the current date, and
''' the outcome is again passed through loginresponse.
''' </summary>
Public Class frmlogingiorno

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' The expected text is the day number followed by the month number, both without leading
        ' zeros, and it is rebuilt from Today on each click, so it changes at midnight.
        If PasswordTextBox.Text <> CStr(Today.Day) & CStr(Today.Month) Then
            passwordresponse.Text = "Password errata"
        Else
            loginresponse = True
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub LoginForm1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loginresponse = False
    End Sub

    Private Sub PasswordLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasswordLabel.Click

    End Sub

    Private Sub PasswordLabel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasswordLabel.DoubleClick

    End Sub
End Class
