''' <summary>
''' A transfer of an overpayment (pemindahbukuan), in the shape of SSP.
''' </summary>
Public Class Pbk
    Public Id As String
    Public IdSpt As String
    Public TanggalPbk As String
    Public NomorPbk As String
    Public JumlahPbk As Double
    Public Property SheetName As String
    Public Property RowNo As String
    Public Property MsgImporInvalid As String
End Class
