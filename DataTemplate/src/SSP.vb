''' <summary>
''' Holds one record (date, Kap, Kjs, amount, Ntpn) with its source sheet name, row number and
''' import-error message.
''' </summary>
Public Class SSP
    Public Id As String
    Public TglSsp As String
    Public Kap As String
    Public Kjs As String
    Public Jumlah As Double
    Public Ntpn As String
    Public Property SheetName As String
    Public Property RowNo As String
    Public Property MsgImporInvalid As String
End Class
