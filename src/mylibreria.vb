' The program's helper library: conversions, checks, record and grid helpers, print helpers.
Imports System.Drawing.Printing
Imports System.Globalization
Imports System.Text.RegularExpressions

Public Module mylibreria

#Region "Conversioni"
    ''' <summary>Reads "1.234,56", "1234.56", a number or Null; empty or unreadable text gives 0.</summary>
    Public Function CdblX(ByVal v As Object) As Double
        If TypeOf v Is ADODB.Field Then v = DirectCast(v, ADODB.Field).Value
        If v Is Nothing OrElse IsDBNull(v) Then Return 0
        ' A Single goes through Decimal so 0.05F stays 0.05, not 0.0500000007.
        If TypeOf v Is Single Then Return CDbl(CDec(v))
        If Not TypeOf v Is String Then Return If(IsNumeric(v), CDbl(v), 0)
        Dim s As String = CStr(v).Replace("€", "").Replace(" ", "")
        ' With a comma the dots group thousands; without one, a single dot is the decimal point.
        If s.Contains(",") OrElse s.Split("."c).Length > 2 Then s = s.Replace(".", "").Replace(",", ".")
        ' As Val, the leading number counts and what follows it ("1/", "10%") is left out.
        Dim m = Text.RegularExpressions.Regex.Match(s, "^[-+]?(\d+\.?\d*|\.\d+)([eE][-+]?\d+)?")
        Return If(m.Success, Double.Parse(m.Value, NumberStyles.Float, CultureInfo.InvariantCulture), 0)
    End Function

    ''' <summary>"" for Null; rs!x (a Field) counts as its value, here and in CdblX.</summary>
    Public Function NullotoVuoto(ByVal v As Object) As String
        If TypeOf v Is ADODB.Field Then v = DirectCast(v, ADODB.Field).Value
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        Return If(TypeOf v Is IConvertible, CStr(v), v.ToString())
    End Function

    Public Function Nulloto0(ByVal v As Object) As Double
        Return CdblX(v)
    End Function

    ''' <summary>"" for Null or 0, otherwise the value as text.</summary>
    Public Function zerotoVuoto(ByVal v As Object) As String
        Return If(CdblX(v) = 0, "", NullotoVuoto(v))
    End Function

    ''' <summary>Doubles single quotes for a SQL literal.</summary>
    Public Function Rp(ByVal v As Object) As String
        Return NullotoVuoto(v).Replace("'", "''")
    End Function

    ''' <summary>Drops the euro sign and blanks from an amount.</summary>
    Public Function RpE(ByVal v As Object) As String
        Return NullotoVuoto(v).Replace("€", "").Trim()
    End Function

    ''' <summary>Rounds to a multiple of passo: to the nearest (halves away from zero), or down when modo is negative.</summary>
    Public Function Arrot(ByVal valore As Decimal, ByVal passo As Decimal, Optional ByVal modo As Integer = 0) As Decimal
        If passo = 0 Then Return valore
        Dim q As Decimal = valore / passo
        q = If(modo < 0, Decimal.Truncate(q), Math.Round(q, MidpointRounding.AwayFromZero))
        Return q * passo
    End Function

    ''' <summary>Normalises a typed date ("1/2/10", "1-2", "010210", "01022010") to dd/MM/yyyy; other text comes back as typed.</summary>
    Public Function pdata(ByVal testo As Object) As String
        Dim s As String = NullotoVuoto(testo).Trim()
        Dim m As Match = Regex.Match(s, "^(\d{1,2})[/.-](\d{1,2})(?:[/.-](\d{2}|\d{4}))?$")
        If Not m.Success Then m = Regex.Match(s, "^(\d{2})(\d{2})(\d{2}|\d{4})$")
        If Not m.Success Then Return s
        ' No year means this year; two digits go through the culture's century window (10 -> 2010).
        Dim a As Integer = If(m.Groups(3).Success, CInt(m.Groups(3).Value), Today.Year)
        If m.Groups(3).Value.Length = 2 Then a = CultureInfo.CurrentCulture.Calendar.ToFourDigitYear(a)
        Try
            Return New Date(a, CInt(m.Groups(2).Value), CInt(m.Groups(1).Value)).ToString("dd\/MM\/yyyy")
        Catch ex As ArgumentOutOfRangeException
            Return s
        End Try
    End Function

    ''' <summary>The last day of the month of a date text, as dd/MM/yyyy; "" when the text is no date.</summary>
    Public Function FineMese(ByVal data As String) As String
        If Not IsDate(data) Then Return ""
        Dim d As Date = CDate(data)
        Return New Date(d.Year, d.Month, Date.DaysInMonth(d.Year, d.Month)).ToString("dd\/MM\/yyyy")
    End Function

    ''' <summary>MM/dd/yyyy, the text that goes between # # in Jet SQL.</summary>
    Public Function DataItToUs(ByVal d As Date) As String
        Return d.ToString("MM\/dd\/yyyy", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Now as yyyyMMddHHmmss: sorts by time and fits a file name.</summary>
    Public Function adessorovescio() As String
        Return Now.ToString("yyyyMMddHHmmss")
    End Function

    ''' <summary>Right-justifies the value, padding on the left with pad up to lunghezza.</summary>
    Public Function giust(ByVal valore As Object, ByVal pad As String, ByVal lunghezza As Integer) As String
        Return NullotoVuoto(valore).PadLeft(lunghezza, CChar(pad))
    End Function

    ''' <summary>Left-justifies the text in a field of exactly lunghezza characters.</summary>
    Public Function GiustSX(ByVal valore As Object, ByVal lunghezza As Integer) As String
        Return Left(NullotoVuoto(valore).PadRight(lunghezza), lunghezza)
    End Function
#End Region

#Region "Controlli"
    ''' <summary>True for a valid Italian VAT number or 11-digit tax code, or a valid 16-character tax code.</summary>
    Public Function CON_CF_PI(ByVal codice As String) As Boolean
        Dim s As String = UCase(Trim(codice))
        If s Like "###########" Then
            If s = "00000000000" Then Return False
            Dim somma As Integer = 0
            For i = 0 To 9
                Dim d As Integer = AscW(s(i)) - 48
                somma += If(i Mod 2 = 0, d, If(d * 2 > 9, d * 2 - 9, d * 2))
            Next
            Return (10 - somma Mod 10) Mod 10 = AscW(s(10)) - 48
        End If
        Const omocodici = "[0-9LMNPQRSTUV]"
        Return Regex.IsMatch(s, "^[A-Z]{6}" & omocodici & "{2}[A-Z]" & omocodici & "{2}[A-Z]" & omocodici & "{3}[A-Z]$") AndAlso CodiceContr(s.Substring(0, 15)) = s.Substring(15)
    End Function

    ''' <summary>The check character of the first 15 characters of a tax code; "" for a shorter text.</summary>
    Public Function CodiceContr(ByVal codice As String) As String
        Dim s As String = UCase(codice)
        If s.Length <> 15 Then Return ""
        Dim dispari() As Integer = {1, 0, 5, 7, 9, 13, 15, 17, 19, 21, 2, 4, 18, 20, 11, 3, 6, 8, 12, 14, 16, 10, 22, 25, 24, 23}
        Dim somma As Integer = 0
        For i = 0 To 14
            Dim c As Char = s(i)
            Dim n As Integer = If(Char.IsDigit(c), AscW(c) - 48, AscW(c) - 65)
            If n < 0 OrElse n > 25 Then Return ""
            somma += If(i Mod 2 = 0, dispari(n), n)
        Next
        Return ChrW(65 + somma Mod 26)
    End Function

    ''' <summary>A 12-digit number from the SHA-256 of the text: the same text always gives the same number, and it is never 0.</summary>
    Public Function Keycode(ByVal testo As String) As Long
        Return CLng(BitConverter.ToUInt64(Impronta(testo), 0) Mod 900000000000UL + 100000000000UL)
    End Function

    Private Function Impronta(ByVal testo As String) As Byte()
        Using h = Security.Cryptography.SHA256.Create()
            Return h.ComputeHash(Text.Encoding.UTF8.GetBytes(If(testo, "")))
        End Using
    End Function

    ''' <summary>True when the FTP host the program calls answers on port 21 within two seconds.</summary>
    Public Function HaveInternetConnection() As Boolean
        Try
            Dim ip = Net.Dns.GetHostAddressesAsync(New Uri(indirizzoftp).Host)
            If Not ip.Wait(2000) OrElse ip.Result.Length = 0 Then Return False
            Using c As New Net.Sockets.TcpClient(ip.Result(0).AddressFamily)
                Return c.ConnectAsync(ip.Result(0), 21).Wait(2000) AndAlso c.Connected
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>True when the collection has a member of that name.</summary>
    Public Function EsisteMembro(ByVal collezione As Object, ByVal nome As String) As Boolean
        Try
            Return collezione(nome) IsNot Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

#Region "Record e griglie"
    Private Function IsNumerico(ByVal tipo As Integer) As Boolean
        Return {2, 3, 4, 5, 6, 14, 16, 17, 20, 131}.Contains(tipo)
    End Function

    Private Function IsData(ByVal tipo As Integer) As Boolean
        Return tipo = 7 OrElse tipo = 133 OrElse tipo = 135
    End Function

    Private Function IsChiave(ByVal nome As String) As Boolean
        Return String.Equals(nome, "id", StringComparison.OrdinalIgnoreCase) OrElse String.Equals(nome, "idnum", StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>The control of that name (without regard to case) at any depth inside contenitore.</summary>
    Private Function Trova(ByVal contenitore As Control, ByVal nome As String) As Control
        For Each c As Control In contenitore.Controls
            If String.Equals(c.Name, nome, StringComparison.OrdinalIgnoreCase) Then Return c
            Dim f As Control = Trova(c, nome)
            If f IsNot Nothing Then Return f
        Next
        Return Nothing
    End Function

    ''' <summary>Copies every field that both records have, except the keys id and idnum; of two same-named fields (a join) the first.</summary>
    Public Sub CopiaRecord(ByVal origine As ADODB.Recordset, ByVal destinazione As ADODB.Recordset)
        Dim nomi As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each f As ADODB.Field In destinazione.Fields
            nomi.Add(f.Name)
        Next
        For Each f As ADODB.Field In origine.Fields
            If nomi.Remove(f.Name) AndAlso Not IsChiave(f.Name) Then destinazione.Fields(f.Name).Value = f.Value
        Next
    End Sub

    ''' <summary>Empties every field but the keys: "" for text, 0 for numbers, False for yes/no, Null for dates.</summary>
    Public Sub SvuotaRecord(ByVal rs As ADODB.Recordset)
        For Each f As ADODB.Field In rs.Fields
            If IsChiave(f.Name) Then Continue For
            f.Value = If(IsNumerico(f.Type), 0, If(f.Type = 11, CObj(False), If(IsData(f.Type), DBNull.Value, CObj(""))))
        Next
    End Sub

    ''' <summary>Puts each field of the current row into the control of the same name, searched in every container.</summary>
    Public Sub LeggiCampiToForm(ByVal rs As ADODB.Recordset, ByVal form As Control)
        For Each f As ADODB.Field In rs.Fields
            Dim c As Control = Trova(form, f.Name)
            If c Is Nothing Then Continue For
            Dim v As Object = f.Value
            If TypeOf c Is CheckBox Then
                DirectCast(c, CheckBox).Checked = CdblX(v) <> 0
            ElseIf TypeOf c Is RadioButton Then
                DirectCast(c, RadioButton).Checked = CdblX(v) <> 0
            ElseIf TypeOf c Is NumericUpDown Then
                DirectCast(c, NumericUpDown).Value = CDec(CdblX(v))
            ElseIf TypeOf v Is Date Then
                c.Text = CDate(v).ToString("dd\/MM\/yyyy")
            Else
                c.Text = RTrim(NullotoVuoto(v))
            End If
        Next
    End Sub

    ''' <summary>Writes each field from the control of the same name. The keys id and idnum are written only when conChiave is True.</summary>
    Public Sub ScriviCampiDaForm(ByVal rs As ADODB.Recordset, ByVal form As Control, ByVal conChiave As Boolean)
        For Each f As ADODB.Field In rs.Fields
            If IsChiave(f.Name) AndAlso Not conChiave Then Continue For
            Dim c As Control = Trova(form, f.Name)
            If c Is Nothing Then Continue For
            If TypeOf c Is CheckBox Then
                f.Value = DirectCast(c, CheckBox).Checked
            ElseIf TypeOf c Is RadioButton Then
                f.Value = DirectCast(c, RadioButton).Checked
            ElseIf IsData(f.Type) Then
                f.Value = If(IsDate(pdata(c.Text)), CObj(CDate(pdata(c.Text))), DBNull.Value)
            ElseIf IsNumerico(f.Type) Then
                f.Value = CdblX(c.Text)
            Else
                f.Value = c.Text
            End If
        Next
    End Sub

    ''' <summary>Copies columns (name, header, width, style) and rows of one grid into another.</summary>
    Public Sub DuplicaGriglia(ByVal da As DataGridView, ByVal a As DataGridView)
        a.Rows.Clear()
        a.Columns.Clear()
        For Each c As DataGridViewColumn In da.Columns
            Dim n As Integer = a.Columns.Add(c.Name, c.HeaderText)
            a.Columns(n).Width = c.Width
            a.Columns(n).Visible = c.Visible
            a.Columns(n).DefaultCellStyle = c.DefaultCellStyle.Clone()
        Next
        For Each r As DataGridViewRow In da.Rows
            If Not r.IsNewRow Then a.Rows.Add(r.Cells.Cast(Of DataGridViewCell).Select(Function(x) x.Value).ToArray())
        Next
    End Sub

    ''' <summary>A command on Conn with one ? parameter for each value.</summary>
    Public Function Comando(ByVal sql As String, ByVal ParamArray valori() As Object) As ADODB.Command
        Dim c As New ADODB.Command
        c.ActiveConnection = Conn
        c.CommandText = sql
        For Each v In valori
            Filtra(c, "", v)
        Next
        Return c
    End Function

    ''' <summary>Appends condizione to the command's SQL and its value as the next ? parameter.</summary>
    Public Sub Filtra(ByVal c As ADODB.Command, ByVal condizione As String, ByVal valore As Object)
        c.CommandText &= condizione
        c.Parameters.Append(c.CreateParameter("p", If(TypeOf valore Is String, ADODB.DataTypeEnum.adVarWChar, If(TypeOf valore Is Date, ADODB.DataTypeEnum.adDate, ADODB.DataTypeEnum.adInteger)), ADODB.ParameterDirectionEnum.adParamInput, 255, valore))
    End Sub

    ''' <summary>The larghezzacolonne code of a grid: a hash of its form, its name and its column names.</summary>
    Private Function ChiaveGriglia(ByVal g As DataGridView) As Integer
        Dim f As Form = g.FindForm()
        Dim s As String = If(f Is Nothing, "", f.Name) & "." & g.Name
        For Each c As DataGridViewColumn In g.Columns
            s &= "." & c.Name
        Next
        Return BitConverter.ToInt32(Impronta(UCase(s)), 0)
    End Function

    Private LetturaLarghezze As Boolean

    Public Sub LeggilarghezzaColonne(ByVal g As DataGridView)
        If g.ColumnCount = 0 Then Exit Sub
        Dim rs As New ADODB.Recordset
        rs.Open(Comando("select descrizione from larghezzacolonne where codice=?", ChiaveGriglia(g)), , 3, 3)
        If Not rs.EOF Then
            Dim w() As String = NullotoVuoto(rs.Fields("descrizione").Value).Split(";"c)
            LetturaLarghezze = True
            Try
                For i = 0 To Math.Min(w.Length, g.ColumnCount) - 1
                    If Val(w(i)) > 0 Then g.Columns(i).Width = Val(w(i))
                Next
            Finally
                LetturaLarghezze = False
            End Try
        End If
        rs.Close()
    End Sub

    Public Sub ScriviLarghezzaColonne(ByVal g As DataGridView)
        If LetturaLarghezze OrElse g.ColumnCount = 0 Then Exit Sub
        Dim k As Integer = ChiaveGriglia(g)
        Dim w As String = String.Join(";", g.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Width))
        Comando("delete from larghezzacolonne where codice=?", k).Execute()
        Comando("insert into larghezzacolonne (codice, descrizione) values (?, ?)", k, Left(w, 255)).Execute()
    End Sub

    ''' <summary>F2 list of the distinct values of campo (the sender's name when empty) in tabella, starting with the typed text when filtra is True.</summary>
    Public Sub TabellaDistinct(ByVal sender As Control, ByVal tabella As String, ByVal campo As String, ByVal filtra As Boolean, ByVal titolo As String)
        If campo = "" Then campo = sender.Name
        ActControl = sender
        Dim rs As New ADODB.Recordset
        rs.Open(Comando("select distinct " & campo & " from " & tabella & " where " & campo & " like ? order by " & campo, If(filtra, sender.Text, "") & "%"), , 3, 3)
        Dim f As New FrmListaGen
        f.Lista.Rows.Clear()
        f.Lista.ColumnCount = 1
        f.Lista.Columns(0).HeaderText = If(titolo = "", campo, titolo)
        f.Lista.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Do Until rs.EOF
            f.Lista.Rows.Add(rs.Fields(0).Value)
            rs.MoveNext()
        Loop
        rs.Close()
        f.ShowDialog()
        f.Dispose()
    End Sub

    Public Sub RiempiStampanti(ByVal lista As ComboBox)
        Dim predefinita As String = New PrintDocument().PrinterSettings.PrinterName
        lista.Items.Clear()
        For Each p As String In PrinterSettings.InstalledPrinters
            lista.Items.Add(p)
            If p = predefinita Then lista.SelectedIndex = lista.Items.Count - 1
        Next
    End Sub
#End Region

#Region "Stampa"
    ''' <summary>One record of the layout file Parammod.bia: position in millimetres, font size, text.</summary>
    Public Structure RecordModulo
        Public x As Single
        Public y As Single
        Public car As Single
        Public testo As String
    End Structure

    ''' <summary>Layout records 100-899 and the X/Y offsets, filled by frmfattura from Parammod.bia.</summary>
    Public Dammi(899) As RecordModulo
    Public DammiX As Single
    Public DammiY As Single

    ''' <summary>
    ''' Da chiamare in testa a una pagina disegnata in centesimi di pollice: sulla stampante (non in
    ''' anteprima) libgdiplus pone il testo alle coordinate come fossero punti, le linee in centesimi;
    ''' la pagina passa in punti con scala 0,72, così testo e linee coincidono (il testo esce al 72%).
    ''' </summary>
    Public Sub PaginaInPunti(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        If CType(sender, PrintDocument).PrintController.IsPreview Then Exit Sub
        e.Graphics.PageUnit = GraphicsUnit.Point
        e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
    End Sub

    ''' <summary>Page units per millimetre for the graphics' current page unit and scale.</summary>
    Private Function UnitaPerMm(ByVal g As Graphics) As Single
        Dim u As Single
        Select Case g.PageUnit
            Case GraphicsUnit.Millimeter : u = 1
            Case GraphicsUnit.Point : u = 72 / 25.4F
            Case GraphicsUnit.Inch : u = 1 / 25.4F
            Case GraphicsUnit.Document : u = 300 / 25.4F
            Case GraphicsUnit.Pixel : u = g.DpiX / 25.4F
            Case Else : u = 100 / 25.4F
        End Select
        Return u / g.PageScale
    End Function

    ' Text from x (Near) or up to x (Far), drawn in a rectangle: Mono places text drawn at a point in
    ' pixels whatever the page unit.
    Private Sub Scrivi(ByVal e As PrintPageEventArgs, ByVal testo As Object, ByVal font As Font, ByVal pennello As Brush, ByVal x As Single, ByVal y As Single, ByVal allinea As StringAlignment)
        Const W As Single = 10000
        Using sf As New StringFormat(StringFormatFlags.NoWrap) With {.Alignment = allinea}
            e.Graphics.DrawString(NullotoVuoto(testo), font, pennello, New RectangleF(If(allinea = StringAlignment.Far, x - W, x), y, W, W), sf)
        End Using
    End Sub

    ''' <summary>Text starting at x, y (page units).</summary>
    Public Sub AllineaPrn(ByVal e As PrintPageEventArgs, ByVal testo As Object, ByVal font As Font, ByVal pennello As Brush, ByVal x As Single, ByVal y As Single)
        Scrivi(e, testo, font, pennello, x, y, StringAlignment.Near)
    End Sub

    ''' <summary>Text starting at x, y; then y moves below all its lines.</summary>
    Public Sub AllineaPrnCR(ByVal e As PrintPageEventArgs, ByVal testo As Object, ByVal font As Font, ByVal pennello As Brush, ByVal x As Single, ByRef y As Single)
        Scrivi(e, testo, font, pennello, x, y, StringAlignment.Near)
        y += font.GetHeight(e.Graphics) * NullotoVuoto(testo).Split(CChar(vbLf)).Length
    End Sub

    ''' <summary>Text ending at x (right-aligned), at y.</summary>
    Public Sub Giustprn(ByVal e As PrintPageEventArgs, ByVal testo As Object, ByVal font As Font, ByVal pennello As Brush, ByVal x As Single, ByVal y As Single)
        Scrivi(e, testo, font, pennello, x, y, StringAlignment.Far)
    End Sub

    ''' <summary>A paragraph wrapped in larghezza from x, aligned 0 left, 1 centre, 2 right; then y moves below it.</summary>
    Public Sub AllineaPrnPar(ByVal e As PrintPageEventArgs, ByVal testo As Object, ByVal font As Font, ByVal pennello As Brush, ByVal x As Single, ByRef y As Single, ByVal larghezza As Single, Optional ByVal allineamento As Integer = 0)
        Dim t As String = NullotoVuoto(testo)
        Using sf As New StringFormat With {.Alignment = CType(allineamento, StringAlignment)}
            Dim h As Single = e.Graphics.MeasureString(t, font, CInt(larghezza), sf).Height
            e.Graphics.DrawString(t, font, pennello, New RectangleF(x, y, larghezza, h), sf)
            y += h
        End Using
    End Sub

    ''' <summary>Text at the place and size of layout record codice; nothing when the layout has no such record.</summary>
    Public Sub StampaPrn(ByVal e As PrintPageEventArgs, ByVal testo As Object, ByVal codice As Integer)
        StampaModulo(e, testo, codice, StringAlignment.Near)
    End Sub

    ''' <summary>As StampaPrn, right-aligned on the record's x (amounts).</summary>
    Public Sub StampaPrnG(ByVal e As PrintPageEventArgs, ByVal testo As Object, ByVal codice As Integer)
        StampaModulo(e, testo, codice, StringAlignment.Far)
    End Sub

    Private Sub StampaModulo(ByVal e As PrintPageEventArgs, ByVal testo As Object, ByVal codice As Integer, ByVal allinea As StringAlignment)
        Dim r As RecordModulo = Dammi(codice)
        If r.car <= 0 Then Exit Sub
        Dim u As Single = UnitaPerMm(e.Graphics)
        Using f As New Font("Arial", r.car, FontStyle.Regular)
            Scrivi(e, testo, f, Brushes.Black, r.x * u, r.y * u, allinea)
        End Using
    End Sub

    ''' <summary>
    ''' Fills the Excel template through Excel: in the first sheet each [name] becomes the text of
    ''' that control of modulo, and [grid.column.row] a grid cell (row from 1). Then the workbook is
    ''' exported as PDF to filepdf, or printed copie times on stampante. No template, no print.
    ''' </summary>
    Public Sub Stampaxlsx(ByVal modello As String, ByVal modulo As Form, ByVal altro As Object, ByVal stampante As String, ByVal pdf As Boolean, ByVal filepdf As String, ByVal anteprima As Boolean, ByVal copie As Integer, ByVal visibile As Boolean)
        If Not IO.File.Exists(modello) Then Exit Sub
        Dim xl As Object = CreateObject("Excel.Application")
        xl.Visible = visibile
        Dim wb As Object = xl.Workbooks.Open(modello)
        Dim ws As Object = wb.Worksheets(1)
        For r = 1 To 100
            For c = 1 To 26
                Dim v As String = NullotoVuoto(ws.Cells(r, c).Value)
                If v.Contains("[") Then ws.Cells(r, c).Value = Regex.Replace(v, "\[(\w+)(?:\.(\w+)\.(\d+))?\]", Function(m) ValoreSegnaposto(modulo, m))
            Next
        Next
        If pdf Then
            wb.ExportAsFixedFormat(0, filepdf)
        Else
            wb.PrintOut(Copies:=copie, Preview:=anteprima, ActivePrinter:=stampante)
        End If
        wb.Close(False)
        xl.Quit()
    End Sub

    Private Function ValoreSegnaposto(ByVal modulo As Form, ByVal m As Match) As String
        Dim c As Control = Trova(modulo, m.Groups(1).Value)
        If c Is Nothing Then Return ""
        If Not m.Groups(2).Success Then Return c.Text
        Dim g As DataGridView = TryCast(c, DataGridView)
        Dim riga As Integer = CInt(m.Groups(3).Value) - 1
        If g Is Nothing OrElse Not g.Columns.Contains(m.Groups(2).Value) OrElse riga < 0 OrElse riga >= g.RowCount Then Return ""
        Return NullotoVuoto(g.Item(m.Groups(2).Value, riga).Value)
    End Function
#End Region

End Module
