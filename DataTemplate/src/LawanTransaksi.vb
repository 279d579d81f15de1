''' <summary>
''' A counterparty. KodeId and NomorIdentitas start at 0 and "" because the slip forms never set
''' them, while the table needs a value.
''' </summary>
Public Class LawanTransaksi
    Public Property Npwp As String = ""
    Public Property Nama As String = ""
    Public Property Alamat As String = ""
    Public Property KodeId As Integer = 0
    Public Property NomorIdentitas As String = ""
End Class
