' The program's text box: a TextBox with the Tipo the designers give each field.
Public Class TestoG
    Inherits TextBox

    Public Enum TipoControllo
        testo
        data
    End Enum
    Public Enum TipiVarV
        Intero
        [Double]
        Data
    End Enum
    Public Enum TipoDato
        alfanumerico
    End Enum
    Public Enum TipoCampo
        SoloTesto
        Numerico
        Data
        Text
        Textbox
    End Enum
    Public Enum TipoValore
        Intero
        Data
    End Enum
    Public Enum tipodati
        Testo
        Data
    End Enum

    ''' <summary>
    ''' Tipo is a plain Integer: any enum below fits only as its number, and nothing limits which
    ''' number is stored.
    ''' </summary>
    Public Property Tipo As Integer
End Class

''' <summary>
''' Within TestoG the name TipoCampo resolves to the nested enum; this top-level one is a separate
''' type.
''' </summary>
Public Enum TipoCampo
    Intero
    Data
End Enum
Public Enum TipoCasella
    Importo_2_Decimali
End Enum
Public Enum TipoTesto
    Maiuscolo
    DataON
End Enum
Public Enum TIPO_CAMPO
    tint
    tdate
End Enum
