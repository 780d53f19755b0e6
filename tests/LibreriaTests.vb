' Rules of the helper module mylibreria and of CifreLettere.
Imports System.Drawing.Printing

Public Class LibreriaTests
    ''' <summary>
    ''' CdblX reads comma decimals with dot thousands and plain dot decimals alike; with more than
    ''' one dot, as in "1.234.567", every dot is a thousands mark. Empty text, DBNull and
    ''' non-numeric text all give 0.
    ''' </summary>
    <Test> Public Sub CdblXLeggeNumeriItalianiEPuntati()
        Check.Equal(1234.56, CdblX("1.234,56"), "italiano")
        Check.Equal(0.85, CdblX("0.85"), "punto decimale")
        Check.Equal(1234567.0, CdblX("1.234.567"), "solo migliaia")
        ' The Single 0.05F must come back as exactly 0.05, without the binary error a plain CDbl
        ' of a Single carries.
        Check.Equal(0.05, CdblX(0.05F), "Single")
        Check.Equal(0.0, CdblX(""), "vuoto")
        Check.Equal(0.0, CdblX(DBNull.Value), "Null")
        Check.Equal(0.0, CdblX("abc"), "testo")
    End Sub

    ''' <summary>
    ''' One function checks both the 11-digit VAT number and the 16-character codice fiscale, in
    ''' either case. A wrong check character, all zeros, a short code or an empty one is rejected.
    ''' </summary>
    <Test> Public Sub CON_CF_PIControllaPartitaIvaECodiceFiscale()
        Check.IsTrue(CON_CF_PI("12345678903"), "partita IVA")
        Check.IsFalse(CON_CF_PI("12345678904"), "cifra di controllo errata")
        Check.IsFalse(CON_CF_PI("00000000000"), "zeri")
        Check.IsTrue(CON_CF_PI("rssmra80a01h501u"), "codice fiscale")
        Check.IsFalse(CON_CF_PI("RSSMRA80A01H501X"), "carattere di controllo errato")
        Check.IsFalse(CON_CF_PI("RSSMRA80A01H501"), "corto")
        Check.IsFalse(CON_CF_PI(""), "vuoto")
        ' The check character for the first 15 characters must match the 16th of the code accepted
        ' above.
        Check.Equal("U", CodiceContr("RSSMRA80A01H501"), "CodiceContr")
    End Sub

    ''' <summary>
    ''' Day and month are padded, and "10" becomes 2010. A missing year takes the current one. The
    ''' calendar is not checked, so 31/02 passes.
    ''' </summary>
    <Test> Public Sub PdataNormalizzaLeDate()
        Check.Equal("01/02/2010", pdata("1/2/10"))
        Check.Equal("01/02/2010", pdata("010210"))
        Check.Equal("01/02/2010", pdata("01022010"))
        Check.Equal("01/02/2010", pdata("1-2-2010"))
        Check.Equal("01/02/" & Today.Year, pdata("1.2"))
        Check.Equal("31/02/2010", pdata("31/02/2010"), "data impossibile")
        Check.Equal("", pdata(""))
    End Sub

    ''' <summary>
    ''' Arrot rounds to a step: 8/1.04 = 7.6923 becomes 7.69, and 12.37 with step 0.05 becomes
    ''' 12.35. The third argument -1 rounds down, so 12.39 also gives 12.35.
    ''' </summary>
    <Test> Public Sub ArrotArrotondaAlPasso()
        Check.Equal(7.69D, Arrot(8 / 1.04, 0.01D, 0))
        Check.Equal(1.01D, Arrot(1.005, 0.01D), "metà per eccesso")
        Check.Equal(109.17D, Arrot(100 / 0.916, 0.01D, 0))
        Check.Equal(12.35D, Arrot(12.37, 0.05D), "passo 0,05")
        Check.Equal(12.35D, Arrot(12.39, 0.05D, -1), "per difetto")
    End Sub

    ''' <summary>
    ''' The result is the month's last day as dd/MM/yyyy, including 29 in a leap February;
    ''' unparseable input gives "".
    ''' </summary>
    <Test> Public Sub FineMeseDaIlUltimoGiorno()
        Check.Equal("29/02/2024", FineMese("15/02/2024"), "bisestile")
        Check.Equal("28/02/2023", FineMese("01/02/2023"))
        Check.Equal("31/12/2024", FineMese("01/12/2024"))
        Check.Equal("", FineMese("x"))
    End Sub

    <Test> Public Sub KeycodeDipendeDalTestoENonEMaiZero()
        Check.Equal(Keycode("OLEIFICIOAROSSI12345678903"), Keycode("OLEIFICIOAROSSI12345678903"))
        Check.IsFalse(Keycode("OLEIFICIOAROSSI12345678903") = Keycode("OLEIFICIOAROSSI12345678904"), "testi diversi")
        Check.IsFalse(Keycode("") = 0 OrElse Keycode("A") = 0, "zero")
    End Sub

    ''' <summary>
    ''' Only the whole part is written in words, and the cents always follow as two digits: "183,5"
    ''' gives /50, empty text gives zero/00.
    ''' </summary>
    <Test> Public Sub CalcolaLettereScriveLImporto()
        Check.Equal("milleduecentotrentaquattro/56", CifreLettere.CalcolaLettere("1.234,56"))
        Check.Equal("ventuno/00", CifreLettere.CalcolaLettere("21"))
        Check.Equal("centottantatré/50", CifreLettere.CalcolaLettere("183,5"))
        Check.Equal("duemilioniuno/00", CifreLettere.CalcolaLettere("2000001"))
        Check.Equal("zero/00", CifreLettere.CalcolaLettere(""))
    End Sub

    <Test> Public Sub StampaPrnPosizionaIlRecordInMillimetri()
        Using b As New Bitmap(400, 200), g As Graphics = Graphics.FromImage(b)
            g.Clear(Color.White)
            g.PageUnit = GraphicsUnit.Point
            Dim e As New PrintPageEventArgs(g, Rectangle.Empty, Rectangle.Empty, Nothing)
            ' x and y are millimetres. Record 301 has car 0, and the check below expects it to
            ' stay unprinted.
            Dammi(300) = New RecordModulo With {.x = 20, .y = 10, .car = 20}
            Dammi(301) = New RecordModulo With {.x = 20, .y = 30, .car = 0}
            StampaPrn(e, "MMM", 300)
            StampaPrnG(e, "MMM", 301)
            ' 20 mm at the bitmap's resolution; the first dark column is at the left edge of the text.
            Dim mm As Double = g.DpiX / 25.4
            Dim scure = From x In Enumerable.Range(0, 400) From y In Enumerable.Range(0, 200) Where b.GetPixel(x, y).R < 128 Select x, y
            Check.IsTrue(Math.Abs(scure.Min(Function(p) p.x) - 20 * mm) < 2 * mm, "x")
            ' Record 301 sits at y 30 mm, so no dark pixel below 25 mm means StampaPrnG drew
            ' nothing for it.
            Check.IsTrue(scure.Max(Function(p) p.y) < 25 * mm, "record senza carattere non stampato")
            ' AllineaPrnCR must move the row passed in past 20 after printing.
            Dim riga As Integer = 10
            AllineaPrnCR(e, "x", New Font("Arial", 10), Brushes.Black, 0, riga)
            Check.IsTrue(riga > 20, "AllineaPrnCR va a capo")
        End Using
    End Sub
End Class
