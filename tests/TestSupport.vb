' Test support: a fresh archive laid down from src/oleifici.sql and opened the way Module1.Main
' opens it; answers to the program's message boxes and modal forms while a test runs.
Imports System.Reflection
Imports Oleificio

Public Module Archivio
    Private modello As String

    ''' <summary>A new archive in a folder of its own, opened into Conn, Parametri, progressiv.</summary>
    Public Function Nuovo() As String
        Dim exe = My.Application.Info.DirectoryPath
        If modello Is Nothing Then
            modello = IO.Path.Combine(IO.Path.GetTempPath(), "oleificio_modello_" & Process.GetCurrentProcess().Id & ".mmd")
            If IO.File.Exists(modello) Then IO.File.Delete(modello)
            Dim p = Process.Start(New ProcessStartInfo("sqlite3", """" & modello & """ "".read '" & exe & "/oleifici.sql'""") With {.UseShellExecute = False})
            p.WaitForExit()
        End If
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "oleificio_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        IO.File.Copy(modello, dir & "/oleifici.mmd")
        If Module1.Conn IsNot Nothing AndAlso Module1.Conn.State <> 0 Then Module1.Conn.Close()
        Module1.PercorsoArchivio = dir
        Module1.NomeFileArchivio = "oleifici.mmd"
        Module1.Connessionestringa = "DRIVER={Microsoft Access Driver (*.mdb)};PWD=123;DBQ=" & dir & "\oleifici.mmd"
        Module1.Conn = New ADODB.Connection
        Module1.Conn.Open(Module1.Connessionestringa)
        Module1.Parametri = New ADODB.Recordset
        Module1.Parametri.Open("select * from configurazione", Module1.Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Module1.progressiv = New ADODB.Recordset
        Module1.progressiv.Open("select * from progressivi where campagna='" & Module1.Parametri.Fields("Campagna").Value & "'", Module1.Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Return dir
    End Function

    Public Const Contatore As String = "c:/windows/83432121.dll"

    ''' <summary>The trial counter at n starts; the literal name File.Exists looks for is linked as env.sh does from the second start on.</summary>
    Public Sub ScriviContatore(n As Integer)
        IO.File.WriteAllText(Contatore, Chr(31 + n) & vbCrLf)
        If Not IO.File.Exists("c:\windows\83432121.dll") Then Process.Start("ln", "-s " & Contatore & " 'c:\windows\83432121.dll'").WaitForExit()
    End Sub

    ''' <summary>The menu as Main shows it after the login (trial counter at 4 starts), frmProtez closed as a demo user does.</summary>
    Public Function ApriMenu(d As Dialoghi) As frmmenu
        ScriviContatore(4)
        d.Su("frmProtez", Sub(f) f.Close())
        Dim m As New frmmenu
        m.Show()
        Return m
    End Function

    ''' <summary>The first column of the first row of a query on the open archive, or Nothing.</summary>
    Public Function Valore(sql As String) As Object
        Dim rs As New ADODB.Recordset
        rs.Open(sql, Module1.Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.EOF Then Return Nothing
        Return rs.Fields(0).Value
    End Function
End Module

''' <summary>A cell typed as a user does: edit begun, text typed, edit ended.</summary>
Public Module Griglie
    Public Sub Digita(g As DataGridView, colonna As String, riga As Integer, testo As String)
        g.CurrentCell = g(colonna, riga)
        g.BeginEdit(True)
        g.EditingControl.Text = testo
        g.EndEdit()
    End Sub
End Module

''' <summary>The pages of the printer "PDF" (cups-pdf writes each job into ~/PDF).</summary>
Public Module Stampe
    Public ReadOnly CartellaPdf As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    ''' <summary>The text of a PDF file.</summary>
    Public Function TestoPdf(pdf As String) As String
        Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout -enc UTF-8 """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .StandardOutputEncoding = Text.Encoding.UTF8})
        Dim t = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return t
    End Function

    ''' <summary>The text of the first page file written from inizio on with cerca in it ("" after 30 s).</summary>
    Public Function PdfStampato(inizio As Date, cerca As String) As String
        IO.Directory.CreateDirectory(CartellaPdf)
        For i = 1 To 60
            For Each f In New IO.DirectoryInfo(CartellaPdf).GetFiles("*.pdf").Where(Function(x) x.LastWriteTime >= inizio.AddSeconds(-1))
                Dim testo = TestoPdf(f.FullName)
                If testo.Contains(cerca) Then Return testo
            Next
            Threading.Thread.Sleep(500)
        Next
        Return ""
    End Function
End Module

''' <summary>
''' While alive, answers the message boxes the program shows (in order from Risposte, else Yes/OK)
''' and records their texts; runs the actions given with Su on modal forms when they open.
''' </summary>
Public Class Dialoghi
    Implements IDisposable
    Public ReadOnly Messaggi As New List(Of String)
    Public ReadOnly Risposte As New Queue(Of MsgBoxResult)
    Private ReadOnly azioni As New List(Of KeyValuePair(Of String, Action(Of Form)))
    Private ReadOnly visti As New HashSet(Of Form)
    Private ReadOnly attese As New Dictionary(Of Form, Integer)
    Private WithEvents orologio As New Timer With {.Interval = 50}
    Private Shared ReadOnly tipoMsg As Type = GetType(Form).Assembly.GetTypes().First(Function(t) t.Name = "MessageBoxForm")
    Private Shared ReadOnly attivo As FieldInfo = GetType(Form).GetField("is_active", BindingFlags.NonPublic Or BindingFlags.Instance)

    Public Sub New(ParamArray risposte() As MsgBoxResult)
        For Each r In risposte
            Me.Risposte.Enqueue(r)
        Next
        orologio.Start()
    End Sub

    ''' <summary>Runs a (posted, so that it may itself open dialogs) on each form named nomeTipo that opens.</summary>
    Public Sub Su(nomeTipo As String, a As Action(Of Form))
        azioni.Add(New KeyValuePair(Of String, Action(Of Form))(nomeTipo, a))
    End Sub

    ''' <summary>Answers the file dialog that dialogo opens (Mono's DialogForm) with file.</summary>
    Public Sub Scegli(dialogo As FileDialog, file As String)
        Su("DialogForm", Sub(x)
                             Dim campo = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialogo)
                             CType(campo("fileNameComboBox"), ComboBox).Text = file
                             CType(campo("openSaveButton"), Button).PerformClick()
                         End Sub)
    End Sub

    Private Sub orologio_Tick(sender As Object, e As EventArgs) Handles orologio.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If visti.Contains(f) OrElse Not f.Visible Then Continue For
            If f.GetType() Is tipoMsg Then
                visti.Add(f)
                Messaggi.Add(CStr(tipoMsg.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                Dim bottoni = CType(tipoMsg.GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), MessageBoxButtons)
                Dim r As MsgBoxResult
                If Risposte.Count > 0 Then
                    r = Risposte.Dequeue()
                ElseIf bottoni = MessageBoxButtons.YesNo OrElse bottoni = MessageBoxButtons.YesNoCancel Then
                    r = MsgBoxResult.Yes
                Else
                    r = MsgBoxResult.Ok
                End If
                f.DialogResult = CType(r, DialogResult)
            Else
                ' Mono ignores Close on a form while another modal form is the active one, as it is
                ' until the window manager activates the dialog just shown: wait for that. The form's
                ' own Activated handler, which may load it, is awaited too (Mono sets is_active just
                ' before it runs; ActiveForm comes from X earlier), for at most two seconds where the
                ' window manager activates no window.
                Dim attiva = Form.ActiveForm
                If attiva IsNot Nothing AndAlso attiva IsNot f AndAlso attiva.Modal Then Continue For
                If Not CBool(attivo.GetValue(f)) Then
                    attese(f) = If(attese.ContainsKey(f), attese(f), 0) + 1
                    If attese(f) < 40 Then Continue For
                End If
                For Each a In azioni.Where(Function(x) f.GetType().Name = x.Key).ToList()
                    visti.Add(f)
                    f.BeginInvoke(a.Value, f)
                Next
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        orologio.Stop()
        orologio.Dispose()
    End Sub
End Class
