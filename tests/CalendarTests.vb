' As frmmenu joins it: the day planner DayView1, frmchiamate2 opened by its double-click, the
' move by drag written to chiamatehome, the daily and filtered work plans.
Imports System.Reflection
Imports Oleificio

Public Class CalendarTests
    Private Shared ReadOnly Giorno As New Date(2024, 11, 4)

    Private Shared Function MenuAlGiorno(d As Dialoghi) As frmmenu
        Archivio.Nuovo()
        Module1.Conn.Execute("insert into produttori (idnum, cognome, nome) values (7, 'Rossi', 'Mario')")
        Dim m = ApriMenu(d)
        m.MonthCalendar1.SetDate(Giorno)
        Return m
    End Function

    ' The mouse as the user moves it: button events at the point of time t in the planner.
    Private Shared Sub Mouse(v As Calendar.DayView, t As Date, ParamArray eventi() As String)
        Dim p = (From x In Enumerable.Range(0, v.Width) From y In Enumerable.Range(0, v.Height) Where v.GetTimeAt(x, y) = t Select New Point(x, y)).ToList()
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, CInt(p.Average(Function(q) q.X)), CInt(p.Average(Function(q) q.Y)), 0)
        For Each n In eventi
            GetType(Control).GetMethod("On" & n, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v, New Object() {e})
        Next
    End Sub

    Private Shared Function Appuntamenti(m As frmmenu) As List(Of Calendar.Appointment)
        Dim a As New Calendar.ResolveAppointmentsEventArgs(Giorno, Giorno.AddDays(5))
        GetType(frmmenu).GetMethod("DayView1_ResolveAppointments", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m, New Object() {m.DayView1, a})
        Return a.Appointments
    End Function

    ' Double-click on a free half hour: frmchiamate2 saves the appointment, the planner shows it on
    ' its day; dragging it to the next day at 11:30 writes the new date and times.
    <Test>
    Public Sub NuovoDaDoppioClicESpostato()
        Using d As New Dialoghi()
            Dim m = MenuAlGiorno(d)
            d.Su("frmchiamate2", Sub(f)
                                     Dim c = CType(f, frmchiamate2)
                                     c.idcliente.Text = "7" : c.motivo.Text = "potatura" : c.urgente.Checked = True
                                     c.btn_salva.PerformClick()
                                 End Sub)
            Mouse(m.DayView1, Giorno.AddHours(9), "MouseDown", "MouseUp", "MouseDoubleClick")
            Dim a = Appuntamenti(m).Single()
            Check.Equal("Rossi Mario potatura", a.Title, "titolo")
            Check.Equal(Giorno.AddHours(9.5), a.EndDate, "fine")
            Mouse(m.DayView1, Giorno.AddHours(9), "MouseDown")
            Mouse(m.DayView1, Giorno.AddDays(1).AddHours(11.5), "MouseMove", "MouseUp")
            Check.Equal(Giorno.AddDays(1), Archivio.Valore("select dataappuntamento from chiamatehome"), "giorno")
            Check.Equal("11:30 12:00", Archivio.Valore("select orainizio & ' ' & orafine from chiamatehome"), "orari")
            Check.IsTrue(CBool(Archivio.Valore("select urgente from chiamatehome")), "urgente")
            m.Close()
        End Using
    End Sub

    ' Double-click on an appointment opens it: times that end before they start are refused, the
    ' change updates the same row; Elimina removes it from the archive and the planner.
    <Test>
    Public Sub ModificaEdElimina()
        Using d As New Dialoghi()
            Dim m = MenuAlGiorno(d)
            Module1.Conn.Execute("insert into chiamatehome (idcliente, motivo, dataappuntamento, orainizio, orafine, colore) values (7, 'potatura', #11/04/2024#, '09:00', '10:00', -1)")
            m.MonthCalendar1.SetDate(Giorno.AddDays(1)) : m.MonthCalendar1.SetDate(Giorno)
            Dim letto = ""
            Dim azione As Action(Of frmchiamate2) = Sub(c)
                                                        letto = c.motivo.Text & " " & c.orainizio.Text & " " & c.cliente_d.Text
                                                        c.motivo.Text = "raccolta" : c.orafine.Text = "8.30"
                                                        c.btn_salva.PerformClick()
                                                        c.orafine.Text = "10.30"
                                                        c.btn_salva.PerformClick()
                                                    End Sub
            ' Run outside Dialoghi's timer, so that it can answer the message box.
            d.Su("frmchiamate2", Sub(f) f.BeginInvoke(Sub() azione(CType(f, frmchiamate2))))
            Mouse(m.DayView1, Giorno.AddHours(9.5), "MouseDown", "MouseUp", "MouseDoubleClick")
            Check.Equal("potatura 09:00 Rossi Mario", letto, "caricato")
            Check.IsTrue(d.Messaggi.Single().StartsWith("Orari non validi"), "orari")
            Check.Equal("1 raccolta 10:30", Archivio.Valore("select count(*) & ' ' & max(motivo) & ' ' & max(orafine) from chiamatehome"), "modificato")
            azione = Sub(c) c.btn_elimina.PerformClick()
            Mouse(m.DayView1, Giorno.AddHours(9.5), "MouseDown", "MouseUp", "MouseDoubleClick")
            Check.Equal(0, Archivio.Valore("select count(*) from chiamatehome"), "eliminato")
            Check.Equal(0, Appuntamenti(m).Count, "planning vuoto")
            m.Close()
        End Using
    End Sub

    ' The daily plan lists the day shown and prints it with the reason on its second line; the
    ' filtered plan (InputBox) finds it by producer name.
    <Test>
    Public Sub PianiDiLavoro()
        Using d As New Dialoghi()
            Dim m = MenuAlGiorno(d)
            Module1.Conn.Execute("insert into chiamatehome (idcliente, motivo, dataappuntamento, orainizio, orafine, colore) values (7, 'potatura', #11/04/2024#, '09:00', '10:00', -1)")
            Module1.Conn.Execute("insert into chiamatehome (idcliente, motivo, dataappuntamento, orainizio, orafine, colore) values (0, 'riunione', #11/05/2024#, '15:00', '16:00', -1)")
            Dim righe As New List(Of String), inizio = Now
            d.Su("FrmElenco", Sub(f)
                                  righe.Add(f.Text & "|" & String.Join("|", CType(f, FrmElenco).griglia.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)))))
                                  If righe.Count = 1 Then CType(f, FrmElenco).StampaToolStripButton.PerformClick()
                                  f.Close()
                              End Sub)
            d.Su("Form", Sub(f)
                             f.Controls.OfType(Of TextBox).Single().Text = "mario"
                             f.DialogResult = DialogResult.OK
                         End Sub)
            m.ToolStripMenuItem24.PerformClick()
            m.ToolStripMenuItem33.PerformClick()
            Check.Equal("Piano di lavoro: 04/11/2024|09:00 - 10:00 Rossi Mario" & vbCrLf & "potatura", righe(0), "giornaliero")
            Check.Equal("Piano di lavoro: 04/11/2024|04/11/2024 09:00 - 10:00 Rossi Mario" & vbCrLf & "potatura", righe(1), "con filtro")
            Dim pdf As String = Nothing
            For i = 1 To 60
                pdf = New IO.DirectoryInfo(CartellaPdf).GetFiles("*.pdf").Where(Function(x) x.LastWriteTime >= inizio.AddSeconds(-1)).Select(Function(x) TestoPdf(x.FullName)).FirstOrDefault(Function(t) t.Contains("Piano di lavoro: 04/11/2024"))
                If pdf IsNot Nothing Then Exit For
                Threading.Thread.Sleep(500)
            Next
            Check.IsTrue(pdf IsNot Nothing AndAlso pdf.Contains("Rossi Mario") AndAlso pdf.Contains("potatura"), "stampato: " & pdf)
            m.Close()
        End Using
    End Sub
End Class
