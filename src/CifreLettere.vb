' Amounts in Italian words, as written on documents: "milleduecentotrentaquattro/56".
Public Module CifreLettere

    Private ReadOnly Unita() As String = {"", "uno", "due", "tre", "quattro", "cinque", "sei", "sette", "otto", "nove", "dieci",
        "undici", "dodici", "tredici", "quattordici", "quindici", "sedici", "diciassette", "diciotto", "diciannove"}
    Private ReadOnly Decine() As String = {"", "", "venti", "trenta", "quaranta", "cinquanta", "sessanta", "settanta", "ottanta", "novanta"}

    ''' <summary>The whole part of the amount in words, then "/" and the two-digit cents.</summary>
    Public Function CalcolaLettere(ByVal importo As String) As String
        Dim v As Decimal = Math.Round(CDec(Math.Abs(CdblX(importo))), 2)
        Dim intero As Long = CLng(Decimal.Truncate(v))
        Return If(intero = 0, "zero", Lettere(intero)) & "/" & CInt((v - intero) * 100).ToString("00")
    End Function

    Private Function Lettere(ByVal n As Long) As String
        If n >= 1000000000 Then Return Gruppo(n \ 1000000000, "unmiliardo", "miliardi") & Lettere(n Mod 1000000000)
        If n >= 1000000 Then Return Gruppo(n \ 1000000, "unmilione", "milioni") & Lettere(n Mod 1000000)
        If n >= 1000 Then Return Gruppo(n \ 1000, "mille", "mila") & Lettere(n Mod 1000)
        If n >= 100 Then
            Dim resto As String = Lettere(n Mod 100)
            ' "cento" loses its o before otto/ottanta: centotto, centottanta.
            Dim cento As String = If(resto.StartsWith("ott"), "cent", "cento")
            Return If(n \ 100 = 1, "", Unita(CInt(n \ 100))) & cento & resto
        End If
        If n >= 20 Then
            Dim u As Integer = CInt(n Mod 10)
            Dim d As String = Decine(CInt(n \ 10))
            ' The tens lose their last vowel before uno and otto (ventuno, trentotto); tre takes the accent.
            If u = 1 OrElse u = 8 Then d = d.Substring(0, d.Length - 1)
            Return d & If(u = 3, "tré", Unita(u))
        End If
        Return Unita(CInt(n))
    End Function

    Private Function Gruppo(ByVal n As Long, ByVal uno As String, ByVal molti As String) As String
        Return If(n = 1, uno, Lettere(n) & molti)
    End Function
End Module
