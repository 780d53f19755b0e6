''' <summary>
''' Each time the form is activated, it creates c:\copiaole if missing and copies the archive file
''' (PercorsoArchivio &amp; "\" &amp; NomeFileArchivio) there. The copy is named after the current
''' time with '.', '/', ',' and ':' turned into underscores and given an .mmd extension. It then
''' busy-waits about two seconds and closes itself.
''' </summary>
Public Class frmAttendere

    Private Sub frmAttendere_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        If Not System.IO.Directory.Exists("c:\copiaole") Then IO.Directory.CreateDirectory("c:\copiaole")
        Application.DoEvents()
        System.IO.File.Copy(PercorsoArchivio & "\" & NomeFileArchivio, "c:\copiaole\oleifici_" & Now.ToString.Replace(".", "_").Replace("/", "_").Replace(",", "_").Replace(":", "_") & ".mmd")

        Dim d1 As Date = Now
        Do While DateDiff(DateInterval.Second, d1, Now) < 2
        Loop

        Me.Close()
    End Sub

    Private Sub frmAttendere_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmAttendere_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub
End Class
