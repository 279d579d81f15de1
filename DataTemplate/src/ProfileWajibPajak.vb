''' <summary>
''' The tax payer's profile, one row of TbProfile. Email is kept in the column nomoridentitas.
''' </summary>
Public Class ProfileWajibPajak
    Public Property Npwp As String = ""
    Public Property Nama As String = ""
    Public Property Telp As String = ""
    Public Property Fax As String = ""
    Public Property Alamat As String = ""
    Public Property Kota As String = ""
    Public Property KodePos As String = ""
    Public Property NpwpSpt As String = ""
    Public Property NamaSpt As String = ""
    Public Property NpwpKuasa As String = ""
    Public Property NamaKuasa As String = ""
    Public Property NpwpBp As String = ""
    Public Property NamaBp As String = ""
    Public Property KodeId As String = ""
    Public Property Email As String = ""
    Public Property NamaKpp As String = ""
    Public Property JabatanBp As String = ""
End Class
