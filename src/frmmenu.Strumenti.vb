' Main menu form with maintenance tools and navigation. One tool recalculates every customer's
' price per litre from the list price of article 1 less the customer's discount. Another creates a
' missing table, and another rewrites the GPL and BTG kilogram columns on delivery, load and
' expiring-load detail rows. Others open dialogs and refresh the day view when the calendar date
' changes. All database work goes through the shared ADO connection Conn, and the schema tool
' closes and reopens the shared Parametri recordset.
Imports System
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Collections.Generic
Imports System.Net
Imports System.Linq


Partial Public Class frmmenu
    Inherits System.Windows.Forms.Form

    Dim scAutoComplete As New AutoCompleteStringCollection
    Private m_Appointments As New List(Of Calendar.Appointment)
    Private my_top_after As Single = 0
    Private my_top_Height As Single = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs)
        Dim mydatetest As DateTime

        mydatetest = CDate("15/02/2011")

        ' Takes the first day of the following month and steps back one day, built as
        ' day/month/year text: 15/02/2011 gives 01/3/2011, minus one day, so 28/02/2011.
        Dim lastday As DateTime = DateAdd("d", -1, DateValue("01/" & Month(DateAdd("m", 1, mydatetest)) & "/" & Year(DateAdd("m", 1, mydatetest))))

        Debug.Print(lastday)
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As System.Object, e As System.EventArgs)


    End Sub

    Private Sub AggiornaPrezziGPLDaListinoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Dim mylistino As Decimal
        Dim rs As ADODB.Recordset
        Dim rs2 As ADODB.Recordset
        Dim mysql As String
        Dim trovato As Boolean

        ' trovato briefly holds "user answered No" so that a refusal leaves before any recordset
        ' is opened.
        trovato = MsgBox("Attenzione, sto calcolando i prezzi da applicare dal listino meso sconto, e li sto memorizzando nelle schede dei clienti. Continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No
        If trovato Then Exit Sub

        rs2 = New ADODB.Recordset
        rs2.Open("select * from articoli where id=1", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        ' If article id 1 is missing, the update stops and no customer price is changed.
        trovato = Not rs2.BOF
        If trovato Then mylistino = rs2.Fields("Prezzo1").Value
        rs2.Close()
        If Not trovato Then Exit Sub

        mysql = "select * from clienti where true "
        rs = New ADODB.Recordset
        rs.Open(mysql, Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        While Not rs.EOF
            ' Net price is the list price less the Sconto1 percentage: list 1.000 and Sconto1 10
            ' give 1.000 × 0.9 = 0.900, which is then passed to mylibreria.Arrot with 0.001 before
            ' being stored in prezzolitro.
            rs.Fields("prezzolitro").Value = mylibreria.Arrot(mylistino * (1 - (rs.Fields("Sconto1").Value / 100)), 0.001D, 0)
            rs.Update()
            rs.MoveNext()
        End While
        rs.Close()
        MsgBox("Operazione completata", MsgBoxStyle.Information)
    End Sub

    Private Sub AdeguaTabelleDatabaseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Cursor = Cursors.WaitCursor
        ' Parametri is closed before the table change and reopened afterwards with the same
        ' static, optimistic options, so the shared recordset is open again when the handler ends.
        Parametri.Close()

        'larghezzacolonne
        On Error Resume Next
        ' With On Error Resume Next, a failure here, such as the table already existing, is
        ' ignored and execution goes on to reopen Parametri.
        Conn.Execute("create table larghezzacolonne (Id autoincrement CONSTRAINT id PRIMARY KEY,codice long,descrizione text (255) null)")
        Parametri.Open("select * from parametri", Conn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)

        Cursor = Cursors.Default
        MsgBox("Operazione completata", MsgBoxStyle.Information)
    End Sub


    Private Sub ToolStripButton18_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton18.Click, EsciToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub AdeguaKgInBolleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Dim rs As ADODB.Recordset

        rs = New ADODB.Recordset
        ' 3, 3 are adOpenStatic and adLockOptimistic, so field assignments are written back when
        ' the cursor moves to the next row.
        rs.Open("select bolledett.*,articoli.descrizione,articoli.densità as articoli_densita,bolle.densità as bolle_densità from (bolledett inner join bolle on bolle.id=bolledett.idbolla) inner join articoli on articoli.id=bolledett.idarticolo", Conn, 3, 3)

        While Not rs.EOF
            ' Both kilogram columns are cleared first, so a row whose article description starts
            ' with neither GPL nor BTG ends with zero in both.
            rs.Fields("quantitakgGPL").Value = 0
            rs.Fields("quantitakgBtG").Value = 0
            If rs.Fields("descrizione").Value Like "GPL*" Then
                ' Litres times the delivery note's density, cut to three decimals: 12.3456 kg ×
                ' 1000 = 12345.6, plus 0.05 is 12345.65, Int gives 12345, and dividing by 1000
                ' gives 12.345.
                rs.Fields("quantitakgGPL").Value = Int((rs.Fields("quantità").Value * rs.Fields("bolle_densità").Value) * 1000 + 0.05) / 1000
            Else
                If rs.Fields("descrizione").Value Like "BTG*" Then
                    ' BTG uses the article's own density, not the note's, and is stored without
                    ' truncation.
                    rs.Fields("quantitakgBtG").Value = rs.Fields("quantità").Value * rs.Fields("articoli_densita").Value
                End If
            End If
            rs.MoveNext()
        End While
        rs.Close()

        'carichi
        rs.Open("select carichidett.*,articoli.descrizione,articoli.densità as articoli_densita from (carichidett inner join carichi on carichi.id=carichidett.idbolla) inner join articoli on articoli.id=carichidett.idarticolo", Conn, 3, 3)
        While Not rs.EOF
            rs.Fields("quantitakgGPL").Value = 0
            rs.Fields("quantitakgBtG").Value = 0
            If rs.Fields("descrizione").Value Like "GPL*" Then
                rs.Fields("quantitakgGPL").Value = rs.Fields("quantità").Value
            Else
                If rs.Fields("descrizione").Value Like "BTG*" Then
                    rs.Fields("quantitakgBTG").Value = rs.Fields("quantità").Value * rs.Fields("articoli_densita").Value
                End If
            End If
            rs.MoveNext()
        End While
        rs.Close()

        'carichi in scadenza
        rs.Open("select xebolledett.*,articoli.descrizione,articoli.densità as articoli_densita,xebolle.densità as bolle_densità from (xebolledett inner join xebolle on xebolle.id=xebolledett.idbolla) inner join articoli on articoli.id=xebolledett.idarticolo", Conn, 3, 3)
        While Not rs.EOF
            rs.Fields("quantitakgGPL").Value = 0
            rs.Fields("quantitakgBtG").Value = 0
            If rs.Fields("descrizione").Value Like "GPL*" Then
                rs.Fields("quantitakgGPL").Value = rs.Fields("quantità").Value
            Else
                If rs.Fields("descrizione").Value Like "BTG*" Then
                    rs.Fields("quantitakgBTG").Value = rs.Fields("quantità").Value * rs.Fields("articoli_densita").Value
                End If
            End If
            rs.MoveNext()
        End While
        rs.Close()

        MsgBox("Fatto")
    End Sub


    Private WithEvents myWebClient As New WebClient
    Private DaNuovaPartita As Boolean = True
    Private idchiamata As Long = 0

    Private Sub MonthCalendar1_DateChanged(sender As System.Object, e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        ' Keeps the selected date as a short date string in data_calendario, then moves the day
        ' view to the selection and has RiempiDayView refill it.
        data_calendario = e.Start.ToShortDateString

        DayView1.StartDate = MonthCalendar1.SelectionStart
        RiempiDayView()
    End Sub

    Private Sub ToolStripButton13_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton13.Click
        ' Passes the menu item rather than the button as sender, so the register handler sees the
        ' same sender as a menu click.
        GestioneRegistro_Click(GestioneRegistroToolStripMenuItem, e)
    End Sub

    Private Sub ToolStripButton16_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton16.Click
        ReportisticaGiacenzeToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim myFrmLoginAvanzate As frmlogin1
        myFrmLoginAvanzate = New frmlogin1
        myFrmLoginAvanzate.ShowDialog()
        myFrmLoginAvanzate.Dispose()
        ' loginresponse is read after the login dialog closes, and the advanced form opens only
        ' when it is True.
        If Not loginresponse Then Exit Sub

        Dim myFrmAvanzate As FrmAvanzate
        myFrmAvanzate = New FrmAvanzate
        myFrmAvanzate.ShowDialog()
        myFrmAvanzate.Dispose()
    End Sub

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Dim myFrmContabilità As frmcontabilitaRic
        myFrmContabilità = New frmcontabilitaRic
        myFrmContabilità.ShowDialog()
        myFrmContabilità.Dispose()
    End Sub
End Class
