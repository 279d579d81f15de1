''' <summary>
''' Holds a number, two Double amounts and a TglAwal to TglAkhir date range as public fields.
''' </summary>
Class Ptkp
    Public No As Integer
    Public d As Double
    Public PtkpTambahan As Double
    Public TglAwal As Date
    Public TglAkhir As Date
End Class
