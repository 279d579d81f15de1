' Holds plain data records for two kinds of slip and for the detail rows of the first kind, with
' no calculation or checking of amounts. BuktiPotongA owns a list of DetilBuktiPotongA rows and
' finds one by its income-type id, while BuktiPotongB keeps all its amounts as flat properties.
' Every id property starts at -1 and text properties start empty, except SheetName, RowNo and
' MsgImporInvalid, which start as Nothing.
Namespace PPh42
    Public Class BuktiPotongA
        ''' <summary>
        ''' Sets the auto-property backing fields directly. The three Id properties already hold
        ''' "-1" because their initializers run before this body. Creating DetilBp here means
        ''' GetDetilData loops over an empty list rather than Nothing.
        ''' </summary>
        Public Sub New()
            _Npwp = ""
            _KodeId = ""
            _NomorIdentitas = ""
            _Nama = ""
            _Alamat = ""
            _Nop = ""
            _Lokasi = ""
            _JumlahBruto = 0
            _JumlahPPh = 0
            _Tanggal = ""
            _Nomor = ""
            _NpwpPemotong = ""
            _NamaPemotong = ""
            _FasilitasCovid = 0
            _DetilBp = New List(Of DetilBuktiPotongA)
        End Sub
        ''' <summary>
        ''' Scans DetilBp in order and returns the first row whose IdJenisPenghasilan matches, so a
        ''' later duplicate is never reached. It returns Nothing when nothing matches, for example
        ''' an empty list, or id 7 when the rows hold 1 and 2. DetilBp must not be Nothing, or the
        ''' For Each throws.
        ''' </summary>
        Public Function GetDetilData(ByVal IdJenisPenghasilan As Integer) As DetilBuktiPotongA
            For Each d In DetilBp
                If d.IdJenisPenghasilan = IdJenisPenghasilan Then
                    Return d
                End If
            Next
            Return Nothing
        End Function
        Public Property Id As String = "-1"
        Public Property IdLampiran As String = "-1"
        Public Property IdFormulir As String = "-1"
        Public Property Npwp As String
        Public Property KodeId As String
        Public Property NomorIdentitas As String
        Public Property Nama As String
        Public Property Alamat As String
        Public Property Nop As String
        Public Property Lokasi As String
        Public Property JumlahBruto As Double
        Public Property JumlahPPh As Double
        Public Property Nomor As String
        Public Property Tanggal As String
        Public Property NpwpPemotong As String
        Public Property NamaPemotong As String
        Public Property FasilitasCovid As Byte
        Public Property DetilBp As List(Of DetilBuktiPotongA)

        Public Property SheetName As String
        Public Property RowNo As String
        Public Property MsgImporInvalid As String
    End Class
    Public Class BuktiPotongB

        ''' <summary>
        ''' The Integer literal -1 is converted implicitly to the String "-1", which matches the
        ''' default in BuktiPotongA.
        ''' </summary>
        Public Property Id As String = -1
        Public Property IdLampiran As String = -1
        Public Property IdFormulir As String = -1
        Public Property Npwp As String = ""
        Public Property KodeId As String = ""
        Public Property NomorIdentitas As String = ""
        Public Property Nama As String = ""
        Public Property Alamat As String = ""
        Public Property NamaObligasi As String = ""
        Public Property JumlahNilai As Double = 0
        Public Property NomorSeri As String = ""
        Public Property TingkatBunga As Single = 0
        Public Property TanggalJatuhTempo As String = ""
        Public Property TanggalPerolehan As String = ""
        Public Property TanggalPenjualan As String = ""
        Public Property JumlahHargaPerolehan As Double = 0
        Public Property JumlahHargaJual As Double = 0
        Public Property Diskonto As Double = 0
        Public Property Bunga As Double = 0
        Public Property JumlahBruto As Double = 0
        Public Property Tarif As Single = 0
        Public Property JumlahPPh As Double = 0
        Public Property Tanggal As String = ""
        Public Property Nomor As String = ""
        Public Property NpwpPemotong As String = ""
        Public Property NamaPemotong As String = ""

        Public Property SheetName As String
        Public Property RowNo As String
        Public Property MsgImporInvalid As String

    End Class
    Public Class DetilBuktiPotongA

        ''' <summary>
        ''' The ids default to -1 as in the slip classes but are Integers here, so GetDetilData
        ''' compares them numerically.
        ''' </summary>
        Public Property IdDetilBp As Integer = -1
        Public Property IdBp As Integer = -1
        Public Property IdJenisPenghasilan As Integer = -1
        Public Property Uraian As String = ""
        Public Property Bruto As Double = 0
        Public Property Tarif As Double = 0
        Public Property PPh As Double = 0

        Public Property Opsi As String = ""
    End Class

End Namespace
