''' <summary>
''' Drives an embedded browser through a web portal's login and menu pages, reacting each time a
''' page finishes loading. On load it opens the login address. After each load, DocumentCompleted
''' compares the current address with known pages. On the login page it fills the login inputs from
''' Parametri fields and submits. On four menu pages it moves the idStabilimento list down one entry
''' and then submits. When mypagina is non-empty, any address containing the identification path
''' sends the browser there. Toolbar buttons go back, go forward, print, and open the typed address.
''' </summary>
Public Class frmsianweb

    ''' <summary>
    ''' The login fill below runs only when AbsoluteUri equals this text exactly, so any difference
    ''' in how the browser reports the address skips it.
    ''' </summary>
    Dim myurl As String = "https://www.sian.it/SSLicqrfportaleolio/start.do?op=0&referer=http%253A%252F%252Fwww.sian.it%252Fportale-sian%252Fsottosezione.jsp%253Fpid%253D5"

    Public mypagina As String = ""


    Private Sub frmwebsian_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        WebBrowser1.Navigate(myurl)

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

        ' Later checks read this textbox rather than the Url property, and ToolStripButton4
        ' navigates to whatever text it then holds.
        url.Text = WebBrowser1.Url.AbsoluteUri

        If url.Text = myurl Then
            Dim myele As HtmlElement
            For Each myele In WebBrowser1.Document.GetElementsByTagName("input")
                Select Case myele.Name
                    Case "idFiscale"
                        myele.InnerText = Parametri.Fields("nomeutentesian").Value
                    Case "pin"
                        myele.InnerText = Parametri.Fields("passwordsian").Value
                    Case "desiredTarget"
                        myele.Focus()
                        ' SendKeys sends Enter to whichever control has focus, so it acts on the
                        ' desiredTarget input focused just above.
                        System.Windows.Forms.SendKeys.Send(vbCr)
                End Select

            Next

        End If

        If url.Text = "https://www.sian.it/SSLicqrfportaleolio/menu/switch.do?codiItem=REGI_REPO_GIAC" _
            Or url.Text = "https://www.sian.it/SSLicqrfportaleolio/menu/switch.do?codiItem=REGI_INSE" _
            Or url.Text = "https://www.sian.it/SSLicqrfportaleolio/menu/switch.do?codiItem=REGI_REPO_MOVI" _
            Or url.Text = "https://www.sian.it/SSLicqrfportaleolio/menu/switch.do?codiItem=REGI_NEW" Then
            For Each myele As HtmlElement In WebBrowser1.Document.GetElementsByTagName("select")
                Select Case myele.Name
                    Case "idStabilimento"
                        myele.Focus()
                        ' One Down press moves the selection one entry further, so a list showing
                        ' its first entry ends on the second.
                        System.Windows.Forms.SendKeys.Send("{down}")
                End Select
            Next
            ' Processing pending messages first lets the queued keystroke reach the page before
            ' the pause and the submit below.
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(1000)
            For Each myele As HtmlElement In WebBrowser1.Document.GetElementsByTagName("input")
                Select Case myele.Name

                    Case "desiredTarget"
                        myele.Focus()
                        System.Windows.Forms.SendKeys.Send(vbCr)
                End Select
            Next
        End If


        If mypagina <> "" Then
            ' InStr returns a 1-based position, so any value above zero means the path occurs
            ' somewhere in the address.
            If InStr(url.Text, "https://www.sian.it/SSLicqrfportaleolio/identificazione") > 0 Then
                WebBrowser1.Navigate(mypagina)
            End If


        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        WebBrowser1.GoBack()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        WebBrowser1.GoForward()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        WebBrowser1.Print()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The string overload lets the browser interpret addresses without a scheme.
        WebBrowser1.Navigate(url.Text)

    End Sub
End Class
