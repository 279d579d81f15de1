' Exports withholding slips for the listed rows to semicolon-separated files and prints them one
' slip per page. GenerateCsvEkspor loads each slip through BuktiPotong, using GetBpB for form 9
' and GetBpA for the other forms, and routes it by form to its own file. It reports progress only
' through the shared fields StatusThread and CurrPbValue, which each Timer1 tick pushes to the
' label and progress bar via OnUpdateStatus. Completion or failure raises OnProcessDone or
' OnProcessError, and their handlers use Invoke to reach the UI thread before touching controls.
' Button5 builds a PrintDocument whose PrintPage handler draws the selected grid rows in turn,
' keeping its page position in intPagePrinted.
Imports DataTemplate.PPh42
Imports DataAccess.PPh42
Imports System.Text

Imports System.IO

Namespace PPh42
Partial Public Class FormulirI2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Status text written by GenerateCsvEkspor and read by doUpdateStatus on each timer tick; it
    ''' is the only way step text reaches the label.
    ''' </summary>
    Private StatusThread As String
    ''' <summary>
    ''' Exception caught by GenerateCsvEkspor, stored before OnProcessError is raised so that
    ''' doProcessError can pass it to ShowError on the UI thread.
    ''' </summary>
    Private ExThread As Exception

    'thread create file
    Private Sub GenerateCsvEkspor(ByVal Param As ObjParam)
        ' Prefix for every output file: the suffix is appended with no separator, so a
        ' CsvFolderPath of D:\x gives D:\x\DaftarBupotExporF113309.csv.
        Dim CsvFilePath As String = Param.CsvFolderPath & "\DaftarBupotExpor"
        ' Opened just before the row loop and closed and disposed in the Finally block, so the
        ' connection is released on success and on failure.
        Dim dbBp As New BuktiPotong(ACCESS_FILE_PATH)

        ' Each row loads only the slip type its form needs; the other variable keeps whatever an
        ' earlier row put there and is not read for this row.
        Dim BpA As BuktiPotongA
        Dim BpB As BuktiPotongB
        Dim csvCov As StreamWriter

        ' Rebuilt for every slip: the first field is assigned with = and all later fields are
        ' appended with &=, each followed by a semicolon.
        Dim csvValue1 As String
        Dim csv113309 As StreamWriter
        Dim csv113310 As StreamWriter
        Dim csv113311 As StreamWriter
        Dim csv113312 As StreamWriter
        Dim csv113316 As StreamWriter
        Dim csv113317 As StreamWriter
        Dim csv113319 As StreamWriter
        Dim csv113321 As StreamWriter
        Dim csvPP23 As StreamWriter

        ' Column groups for forms with several income types; they are reset to empty fields for
        ' every slip, so a type that is absent still keeps its place in the row.
        Dim d1, d2, d3, d4, d5, d6, d7, d8 As String

        Dim dr As DataRow

        ' Declared here so that the bare Catch e below reuses this local instead of declaring a
        ' new one.
        Dim e As Exception

        Dim IsNotObligasi As Boolean
        Dim FormulirNumber As String

        ' Data lines written per file, header excluded; after the loop a file whose count is still
        ' zero is deleted.
        Dim _113309lines As Integer
        Dim _113310lines As Integer
        Dim _113311lines As Integer
        Dim _113312lines As Integer
        Dim _113316lines As Integer
        Dim _113317lines As Integer
        Dim _113319lines As Integer
        Dim _113321lines As Integer
        Dim _PP23lines As Integer

        Dim _COVID19lines As Integer

        Try
            StatusThread = "Menyiapkan temporary file"

            ' Every header ends with a semicolon, and each data line below must produce the same
            ' fields in the same order, also ending with a semicolon.
            Dim csvHeaderBp113309 = "NPWP WP Dipotong;Nama WP Dipotong;Alamat WP Dipotong" _
                & ";Nomor Bukti Potong;Tanggal Bukti Potong" _
                & ";Uraian Penghasilan;Bruto;PPh;Npwp Pemotong;Nama Pemotong;"

            ' Column groups follow income types 2 to 9 in order; they match d1 to d8 below, and
            ' SBI and Jasa Giro have no DN/LN column.
            Dim csvHeaderBp113310 = "NPWP WP Dipotong;Nama WP Dipotong;Alamat WP Dipotong" _
                & ";Nomor Bukti Potong;Tanggal Bukti Potong" _
                & ";Deposito Rp Bruto;PPh;DN/LN" _
                & ";Deposito Valas Premi Forward Bruto;PPh;DN/LN" _
                & ";Deposito Valas Tanpa Premi Forward Bruto;PPh;DN/LN" _
                & ";Sertifikat Deposito Bruto;PPh;DN/LN" _
                & ";Tabungan Bruto;PPh;DN/LN;SBI Bruto;PPh;Jasa Giro Bruto;PPh" _
                & ";Uraian Lainnya;Penghasilan Lainnya Bruto;PPh" _
                & ";Npwp Pemotong;Nama Pemotong;"

            Dim csvHeaderBp113311 = "NPWP WP Dipotong;Nama WP Dipotong;Alamat WP Dipotong" _
                & ";Nomor Bukti Potong;Tanggal Bukti Potong" _
                & ";Saham Pendiri Bruto;PPh;Bukan Saham Pendiri Bruto;PPh" _
                & ";Npwp Pemotong;Nama Pemotong;"

            Dim csvHeaderBp113312 = "NPWP WP Dipotong;Nama WP Dipotong;Alamat WP Dipotong" _
                & ";NOP;Lokasi;Nomor Bukti Potong;Tanggal Bukti Potong;Bruto;PPh" _
                & ";Npwp Pemotong;Nama Pemotong;"

            Dim csvHeaderBp113316 = "NPWP WP Dipotong;Nama WP Dipotong;Alamat WP Dipotong" _
                & ";Nomor Bukti Potong;Tanggal Bukti Potong" _
                & ";Pelaksana Jaskon Kecil Bruto;PPh;Pelaksana Jaskon Non Kualifikasi Bruto;PPh" _
                & ";Pelaksana Jaskon Lainnya Bruto;PPh;Perencana/Pengawas Jaskon Bruto;PPh;Perencanaan/Pengawasan;" _
                & "Perencana/Pengawas Jaskon Non Kualifikasi Bruto;PPh;Perencanaan/Pengawasan" _
                & ";Npwp Pemotong;Nama Pemotong;"

            Dim csvHeaderBp113317 = "NPWP WP Dipotong;Nama WP Dipotong;Alamat WP Dipotong" _
                & ";Nomor Bukti Potong;Tanggal Bukti Potong;Nama Obligasi;Jumlah Nominal" _
                & ";Nomor Seri;Tingkat Bunga;Tanggal Jatuh Tempo;Tanggal Perolehan" _
                & ";Tanggal Penjualan;Harga Perolehan Bersih;Harga Jual Bersih;Diskonto;Bunga;Bruto" _
                & ";PPh;Npwp Pemotong;Nama Pemotong;"

            Dim csvHeaderBp113319 = "NPWP WP Dipotong;Nama WP Dipotong;Alamat WP Dipotong" _
                & ";Nomor Bukti Potong;Tanggal Bukti Potong;Bruto;PPh" _
                & ";Npwp Pemotong;Nama Pemotong;"

            Dim csvHeaderBp113321 = "NPWP WP Dipotong;Nama WP Dipotong;Alamat WP Dipotong" _
                & ";Nomor Bukti Potong;Tanggal Bukti Potong;Bruto;PPh" _
                & ";Npwp Pemotong;Nama Pemotong;"

            Dim csvHeaderBpPP23 = "NPWP WP Dipotong;Nama WP Dipotong;Alamat WP Dipotong" _
                & ";NTPN;Tanggal NTPN;Bruto;PPh" _
                & ";Npwp Pemotong;Nama Pemotong;"

            ' Same columns as the 113319 and 113321 headers; the three are written by identical
            ' branches that differ only in the target file.
            Dim csvHeaderBpCOVID19 = "NPWP WP Dipotong;Nama WP Dipotong;Alamat WP Dipotong" _
                & ";Nomor Bukti Potong;Tanggal Bukti Potong;Bruto;PPh" _
                & ";Npwp Pemotong;Nama Pemotong;"


            ' Append is False, so an existing file of the same name is overwritten. Encoding.UTF8
            ' writes a byte order mark first, and the header is written even if no slip of this
            ' form follows.
            csv113309 = New StreamWriter(CsvFilePath & "F113309.csv", False, Encoding.UTF8)
            csv113309.WriteLine(csvHeaderBp113309)

            csv113310 = New StreamWriter(CsvFilePath & "F113310.csv", False, Encoding.UTF8)
            csv113310.WriteLine(csvHeaderBp113310)

            csv113311 = New StreamWriter(CsvFilePath & "F113311.csv", False, Encoding.UTF8)
            csv113311.WriteLine(csvHeaderBp113311)

            csv113312 = New StreamWriter(CsvFilePath & "F113312.csv", False, Encoding.UTF8)
            csv113312.WriteLine(csvHeaderBp113312)

            csv113316 = New StreamWriter(CsvFilePath & "F113316.csv", False, Encoding.UTF8)
            csv113316.WriteLine(csvHeaderBp113316)

            csv113317 = New StreamWriter(CsvFilePath & "F113317.csv", False, Encoding.UTF8)
            csv113317.WriteLine(csvHeaderBp113317)

            csv113319 = New StreamWriter(CsvFilePath & "F113319.csv", False, Encoding.UTF8)
            csv113319.WriteLine(csvHeaderBp113319)

            csv113321 = New StreamWriter(CsvFilePath & "F113321.csv", False, Encoding.UTF8)
            csv113321.WriteLine(csvHeaderBp113321)

            csvPP23 = New StreamWriter(CsvFilePath & "PP23.csv", False, Encoding.UTF8)
            csvPP23.WriteLine(csvHeaderBpPP23)

            csvCov = New StreamWriter(CsvFilePath & "COVID19.csv", False, Encoding.UTF8)
            csvCov.WriteLine(csvHeaderBpCOVID19)


            ' The database must be open before the loop calls GetBpA or GetBpB.
            dbBp.Open()
            ' Counts processed rows and is read by doUpdateStatus for the progress bar; it is
            ' reset so a second export starts from zero.
            CurrPbValue = 0

            _113309lines = 0
            _113310lines = 0
            _113311lines = 0
            _113312lines = 0
            _113316lines = 0
            _113317lines = 0
            _113319lines = 0
            _113321lines = 0
            _PP23lines = 0

            _COVID19lines = 0

            ' Every row of the view is processed, whatever its form, and the lookup uses the row's
            ' IdFormulir and IdBp.
            For Each dr In Param.DtView.Rows

                ' Zero-based: while the first row is handled the label reads "Menyimpan Bukti
                ' Potong ke-0".
                StatusThread = "Menyimpan Bukti Potong ke-" & CurrPbValue

                ' Reset for each row so one form-9 row cannot send the next row to the obligation
                ' branch.
                IsNotObligasi = True
                ' Form 9 slips live in TbPPh42BuktiPotongB, whose IdBp values overlap those of
                ' TbPPh42BuktiPotongA, so the row's form picks the table. A slip that cannot be
                ' loaded throws to the outer handler and the whole export stops.
                If CInt(dr("IdFormulir")) = 9 Then
                    'bukti potong terjadi pada formulir obligasi
                    IsNotObligasi = False
                    ' GetBpB and GetBpA receive IdBp as a string, converted with CStr from the row
                    ' value.
                    BpB = dbBp.GetBpB(CStr(dr("IdBp")))
                Else
                    BpA = dbBp.GetBpA(CStr(dr("IdBp")))
                End If

                ' Every type-A branch starts with the withheld taxpayer's NPWP, name and address,
                ' matching the first three header columns of every file.
                If IsNotObligasi Then
                    csvValue1 = BpA.Npwp & ";"
                    csvValue1 &= BpA.Nama & ";"
                    csvValue1 &= BpA.Alamat & ";"
                    ' Routing uses the IdFormulir of the loaded slip, compared as text. A form
                    ' number with no branch below (for example "12") writes nothing and changes no
                    ' counter, but the row still advances CurrPbValue.
                    FormulirNumber = BpA.IdFormulir

                    ' _113309
                    If FormulirNumber = "4" Then
                        csvValue1 &= BpA.Nomor & ";"
                        csvValue1 &= BpA.Tanggal & ";"

                        ' With several details the literal header text "Uraian Penghasilan" stands
                        ' in for one description; with exactly one, that detail's Uraian is used.
                        If (BpA.DetilBp.Count > 1) Then
                            csvValue1 &= "Uraian Penghasilan" & ";"
                        Else
                            csvValue1 &= BpA.DetilBp(0).Uraian & ";"
                        End If

                        ' Totals of the slip rather than per-detail amounts, so a multi-detail
                        ' form-4 slip becomes one line.
                        csvValue1 &= BpA.JumlahBruto & ";"
                        csvValue1 &= BpA.JumlahPPh & ";"

                        csvValue1 &= BpA.NpwpPemotong & ";"
                        csvValue1 &= BpA.NamaPemotong & ";"

                        csv113309.WriteLine(csvValue1)
                        _113309lines += 1

                        ' _113310
                    ElseIf FormulirNumber = "5" Then
                        csvValue1 &= BpA.Nomor & ";"
                        csvValue1 &= BpA.Tanggal & ";"

                        ' Defaults are empty fields: three for groups with Bruto, PPh and DN/LN,
                        ' two for SBI and Jasa Giro, three for the other-income group of Uraian,
                        ' Bruto and PPh. For example, a slip whose only detail is type 6 with
                        ' Bruto 1000, PPh 200 and Opsi DN yields twelve semicolons, then
                        ' "1000;200;DN;", then seven more semicolons.
                        d1 = ";;;"
                        d2 = ";;;"
                        d3 = ";;;"
                        d4 = ";;;"
                        d5 = ";;;"
                        d6 = ";;"
                        d7 = ";;"
                        d8 = ";;;"

                        For Each DetilBp As DetilBuktiPotongA In BpA.DetilBp
                            ' A type outside 2 to 9 is ignored, and if two details share a type
                            ' the later one replaces the earlier in its group.
                            Select Case DetilBp.IdJenisPenghasilan
                                Case 2
                                    d1 = CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";" & DetilBp.Opsi & ";"
                                Case 3
                                    d2 = CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";" & DetilBp.Opsi & ";"
                                Case 4
                                    d3 = CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";" & DetilBp.Opsi & ";"
                                Case 5
                                    d4 = CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";" & DetilBp.Opsi & ";"
                                Case 6
                                    d5 = CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";" & DetilBp.Opsi & ";"
                                Case 7
                                    d6 = CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";"
                                Case 8
                                    d7 = CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";"
                                Case 9
                                    d8 = DetilBp.Uraian & ";" & CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";"
                            End Select
                        Next

                        ' The groups are joined in the header's order. Reordering d1 to d8 would
                        ' move the values under the wrong headings.
                        csvValue1 = csvValue1 & d1 & d2 & d3 & d4 & d5 & d6 & d7 & d8
                        csvValue1 &= BpA.NpwpPemotong & ";"
                        csvValue1 &= BpA.NamaPemotong & ";"

                        csv113310.WriteLine(csvValue1)
                        _113310lines += 1

                        ' _113311
                    ElseIf FormulirNumber = "6" Then
                        csvValue1 &= BpA.Nomor & ";"
                        csvValue1 &= BpA.Tanggal & ";"

                        ' Income type 10 fills the founder-share pair and type 11 the non-founder
                        ' pair.
                        d1 = ";;"
                        ' The founder group d1 is joined before d2, matching the header's order.
                        d2 = ";;"

                        For Each DetilBp As DetilBuktiPotongA In BpA.DetilBp

                            Select Case DetilBp.IdJenisPenghasilan
                                Case 10
                                    d1 = CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";"
                                Case 11
                                    d2 = CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";"
                            End Select
                        Next
                        csvValue1 = csvValue1 & d1 & d2

                        csvValue1 &= BpA.NpwpPemotong & ";"
                        csvValue1 &= BpA.NamaPemotong & ";"

                        csv113311.WriteLine(csvValue1)
                        _113311lines += 1

                        ' _113312
                    ElseIf FormulirNumber = "7" Then
                        ' Form 7 places NOP and Lokasi before Nomor and Tanggal, as its header
                        ' does, unlike every other form.
                        csvValue1 &= BpA.Nop & ";"
                        csvValue1 &= BpA.Lokasi & ";"
                        csvValue1 &= BpA.Nomor & ";"
                        csvValue1 &= BpA.Tanggal & ";"

                        csvValue1 &= BpA.JumlahBruto & ";"
                        csvValue1 &= BpA.JumlahPPh & ";"

                        csvValue1 &= BpA.NpwpPemotong & ";"
                        csvValue1 &= BpA.NamaPemotong & ";"

                        csv113312.WriteLine(csvValue1)
                        _113312lines += 1

                        ' _113316
                    ElseIf FormulirNumber = "8" Then
                        csvValue1 &= BpA.Nomor & ";"
                        csvValue1 &= BpA.Tanggal & ";"

                        ' Types 13 to 15 fill a Bruto and PPh pair. Types 16 and 17 also add Opsi
                        ' under the Perencanaan/Pengawasan column, so their defaults have three
                        ' fields.
                        d1 = ";;"
                        d2 = ";;"
                        d3 = ";;"
                        d4 = ";;;"
                        d5 = ";;;"

                        For Each DetilBp As DetilBuktiPotongA In BpA.DetilBp

                            Select Case DetilBp.IdJenisPenghasilan
                                Case 13
                                    d1 = CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";"
                                Case 14
                                    d2 = CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";"
                                Case 15
                                    d3 = CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";"
                                Case 16
                                    d4 = CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";" & DetilBp.Opsi & ";"
                                Case 17
                                    d5 = CStr(DetilBp.Bruto) & ";" & CStr(DetilBp.PPh) & ";" & DetilBp.Opsi & ";"
                            End Select
                        Next

                        csvValue1 = csvValue1 & d1 & d2 & d3 & d4 & d5
                        csvValue1 &= BpA.NpwpPemotong & ";"
                        csvValue1 &= BpA.NamaPemotong & ";"

                        csv113316.WriteLine(csvValue1)
                        _113316lines += 1

                        ' _113319
                    ElseIf FormulirNumber = "10" Then
                        ' Forms 10, 11, 16 and 19 write the same six fields after the address and
                        ' differ only in the target file and counter.
                        csvValue1 &= BpA.Nomor & ";"
                        csvValue1 &= BpA.Tanggal & ";"
                        csvValue1 &= BpA.JumlahBruto & ";"
                        csvValue1 &= BpA.JumlahPPh & ";"
                        csvValue1 &= BpA.NpwpPemotong & ";"
                        csvValue1 &= BpA.NamaPemotong & ";"

                        csv113319.WriteLine(csvValue1)
                        _113319lines += 1

                        ' _113321
                    ElseIf FormulirNumber = "11" Then
                        csvValue1 &= BpA.Nomor & ";"
                        csvValue1 &= BpA.Tanggal & ";"
                        csvValue1 &= BpA.JumlahBruto & ";"
                        csvValue1 &= BpA.JumlahPPh & ";"
                        csvValue1 &= BpA.NpwpPemotong & ";"
                        csvValue1 &= BpA.NamaPemotong & ";"

                        csv113321.WriteLine(csvValue1)
                        _113321lines += 1

                        'PP23
                    ElseIf FormulirNumber = "16" Then
                        ' In the PP23 file the NTPN and Tanggal NTPN columns receive this slip's
                        ' Nomor and Tanggal.
                        csvValue1 &= BpA.Nomor & ";"
                        csvValue1 &= BpA.Tanggal & ";"
                        csvValue1 &= BpA.JumlahBruto & ";"
                        csvValue1 &= BpA.JumlahPPh & ";"
                        csvValue1 &= BpA.NpwpPemotong & ";"
                        csvValue1 &= BpA.NamaPemotong & ";"

                        csvPP23.WriteLine(csvValue1)
                        _PP23lines += 1

                        'COVID19
                    ElseIf FormulirNumber = "19" Then
                        csvValue1 &= BpA.Nomor & ";"
                        csvValue1 &= BpA.Tanggal & ";"
                        csvValue1 &= BpA.JumlahBruto & ";"
                        csvValue1 &= BpA.JumlahPPh & ";"
                        csvValue1 &= BpA.NpwpPemotong & ";"
                        csvValue1 &= BpA.NamaPemotong & ";"

                        csvCov.WriteLine(csvValue1)
                        _COVID19lines += 1
                    End If
                Else
                    ' Form 9 slips all go to F113317; the twenty fields match csvHeaderBp113317
                    ' one to one, from NPWP through Nama Pemotong.
                    csvValue1 = BpB.Npwp & ";"
                    csvValue1 &= BpB.Nama & ";"
                    csvValue1 &= BpB.Alamat & ";"
                    csvValue1 &= BpB.Nomor & ";"
                    csvValue1 &= BpB.Tanggal & ";"
                    csvValue1 &= BpB.NamaObligasi & ";"
                    csvValue1 &= BpB.JumlahNilai & ";"
                    csvValue1 &= BpB.NomorSeri & ";"
                    csvValue1 &= BpB.TingkatBunga & ";"
                    csvValue1 &= BpB.TanggalJatuhTempo & ";"
                    csvValue1 &= BpB.TanggalPerolehan & ";"
                    csvValue1 &= BpB.TanggalPenjualan & ";"
                    csvValue1 &= BpB.JumlahHargaPerolehan & ";"
                    csvValue1 &= BpB.JumlahHargaJual & ";"
                    csvValue1 &= BpB.Diskonto & ";"
                    csvValue1 &= BpB.Bunga & ";"
                    csvValue1 &= BpB.JumlahBruto & ";"
                    csvValue1 &= BpB.JumlahPPh & ";"
                    csvValue1 &= BpB.NpwpPemotong & ";"
                    csvValue1 &= BpB.NamaPemotong & ";"

                    csv113317.WriteLine(csvValue1)
                    _113317lines += 1
                End If

                ' Incremented for every row, including rows whose form wrote no line, so the
                ' progress bar tracks rows processed.
                CurrPbValue += 1
            Next

            ' Closing flushes buffered lines to disk and releases each file, which must happen
            ' before File.Delete below.
            csv113309.Close()
            csv113310.Close()
            csv113311.Close()
            csv113312.Close()
            csv113316.Close()
            csv113317.Close()
            csv113319.Close()
            csv113321.Close()
            csvPP23.Close()
            csvCov.Close()

            ' Files holding only a header are removed, so an export of form-4 rows alone leaves
            ' just DaftarBupotExporF113309.csv in the folder.
            If _113309lines = 0 Then File.Delete(CsvFilePath & "F113309.csv")
            If _113310lines = 0 Then File.Delete(CsvFilePath & "F113310.csv")
            If _113311lines = 0 Then File.Delete(CsvFilePath & "F113311.csv")
            If _113312lines = 0 Then File.Delete(CsvFilePath & "F113312.csv")
            If _113316lines = 0 Then File.Delete(CsvFilePath & "F113316.csv")
            If _113317lines = 0 Then File.Delete(CsvFilePath & "F113317.csv")
            If _113319lines = 0 Then File.Delete(CsvFilePath & "F113319.csv")
            If _113321lines = 0 Then File.Delete(CsvFilePath & "F113321.csv")
            If _PP23lines = 0 Then File.Delete(CsvFilePath & "PP23.csv")
            If _COVID19lines = 0 Then File.Delete(CsvFilePath & "COVID19.csv")

            ' Raised only after every file is closed and the empty ones are deleted, so the
            ' success message reflects the final folder contents.
            RaiseEvent OnProcessDone(Me, New EventArgs())

        Catch e
            ' Stored before the event is raised, because doProcessError reads ExThread rather than
            ' receiving the exception.
            ExThread = e
            RaiseEvent OnProcessError(Me, New EventArgs())
        Finally
            ' Runs after both the success path and the Catch, so a slip that fails to load still
            ' closes the database.
            dbBp.Close()
            dbBp.Dispose()
        End Try
    End Sub

    'khusus status
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Progress is polled: each tick raises OnUpdateStatus, and its handler reads StatusThread
        ' and CurrPbValue as they stand at that moment.
        RaiseEvent OnUpdateStatus(Me, New EventArgs())
    End Sub
    ''' <summary>
    ''' These events are raised inside this class, and each is handled by its own method just below
    ''' through Handles Me.
    ''' </summary>
    Public Event OnUpdateStatus As EventHandler
    Public Event OnProcessDone As EventHandler
    Public Event OnProcessError As EventHandler
    Private Sub UpdateStatus(ByVal sender As Object, ByVal e As EventArgs) Handles Me.OnUpdateStatus
        doUpdateStatus()
    End Sub
    Private Sub ProcessDone(ByVal sender As Object, ByVal e As EventArgs) Handles Me.OnProcessDone
        doProcessDone()
    End Sub
    Private Sub ProcessError(ByVal sender As Object, ByVal e As EventArgs) Handles Me.OnProcessError
        doProcessError()
    End Sub

    Private Sub doUpdateStatus()
        ' If called from a thread other than the one that owns the form, the method re-enters
        ' itself through Invoke on the owning thread and waits for it to finish. The Else branch
        ' then runs there.
        If Me.InvokeRequired Then
            Dim d As New MyDelegate(AddressOf doUpdateStatus)
            Me.Invoke(d)
        Else
            LblStatus.Text = StatusThread

            ' Setting Value above Maximum would throw ArgumentOutOfRangeException, so the value is
            ' capped: with Maximum 100 and CurrPbValue 105 the bar shows 100.
            If CurrPbValue > ProgressBar1.Maximum Then
                ProgressBar1.Value = ProgressBar1.Maximum
            Else
                ProgressBar1.Value = CurrPbValue
            End If
        End If
    End Sub
    Private Sub doProcessDone()
        If Me.InvokeRequired Then
            Dim d As New MyDelegate(AddressOf doProcessDone)
            Me.Invoke(d)
        Else
            ' The timer is stopped so that no later tick overwrites the finished state, then the
            ' status controls are hidden before the message box.
            LblStatus.Text = "SELESAI"
            ProgressBar1.Value = ProgressBar1.Maximum
            Timer1.Enabled = False
            LblStatus.Visible = False
            ProgressBar1.Visible = False

            Button6.Enabled = True

            ShowInfo("File berhasil dibuat.")
        End If
    End Sub
    Private Sub doProcessError()
        If Me.InvokeRequired Then
            Dim d As New MyDelegate(AddressOf doProcessError)
            Me.Invoke(d)
        Else
            ' Appends to the last step text, so a failure on the fourth row leaves "Menyimpan
            ' Bukti Potong ke-3 ERROR" before the label is hidden.
            LblStatus.Text &= " ERROR"
            ProgressBar1.Value = ProgressBar1.Maximum
            Timer1.Enabled = False
            LblStatus.Visible = False
            ProgressBar1.Visible = False
            Button6.Enabled = True
            ShowError(ExThread)
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim pd As Printing.PrintDocument
        Dim ppd As MyPrintPreviewDialog

        Try
            ' With no selected rows nothing is built or shown.
            If DataGridView1.SelectedRows.Count > 0 Then

                ' PrepareBpPrintAll resets the page counters, so it must run before the preview
                ' requests its first page.
                pd = PrepareBpPrintAll()

                ppd = New MyPrintPreviewDialog
                ppd.ClientSize = New System.Drawing.Size(640, 480)
                ppd.UseAntiAlias = True
                ppd.Document = pd
                ' Shown without blocking as a child window of Main, so Button5_Click returns while
                ' the preview is still open.
                ppd.MdiParent = Main
                ppd.Show()
            End If

        Catch ex As Exception
            ShowError(ex)
        End Try

    End Sub
    Private Function PrepareBpPrintAll() As Printing.PrintDocument
        ' One page per selected row, since each PrintPage call draws exactly one slip.
        intPageToPrint = DataGridView1.SelectedRows.Count
        intPagePrinted = 0

        Dim pd As New Printing.PrintDocument
        AddHandler pd.PrintPage, AddressOf KertasBpToPrint
        pd.DefaultPageSettings.Color = False

        ' PaperSize and Margins use hundredths of an inch: the page is 8.5 by 13 inches and the
        ' margins are 1.00, 1.05, 0.47 and 1.50 inches. KertasBpToPrint draws at fixed coordinates
        ' regardless of these margins.
        pd.DefaultPageSettings.PaperSize = New Printing.PaperSize("F4", 850, 1300)
        pd.DefaultPageSettings.Margins = New Printing.Margins(100, 105, 47, 150)

        Return pd
    End Function

    ''' <summary>
    ''' Shared across PrintPage calls: intPagePrinted picks the row for the next page and returns to
    ''' 0 after the last, so a second print pass starts again from the first selected row.
    ''' </summary>
    Private intPageToPrint As Integer
    Private intPagePrinted As Integer

    ''' <summary>
    ''' Each call draws the slip of one selected row: page intPagePrinted shows
    ''' SelectedRows(intPagePrinted), read with GetBpB for form 9 and GetBpA for the others.
    ''' </summary>
    Private Sub KertasBpToPrint(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
        ' A connection is opened for each page and closed and disposed in the Finally block, even
        ' if drawing throws.
        Dim dao As New BuktiPotong(ACCESS_FILE_PATH)
        Try
            ' Page n draws the nth item of SelectedRows, so the pages follow that collection's
            ' order.
            Dim Row As DataGridViewRow = DataGridView1.SelectedRows(intPagePrinted)
            Dim IdBp As String = CStr(Row.Cells("IdBp").Value)
            Dim NamaFormulir As String = CStr(Row.Cells("NamaFormulir").Value)

            ' Image.FromFile keeps the file locked until the image is disposed, so it is released
            ' as soon as the logo is drawn inside the left header cell.
            Dim logo As Image = Image.FromFile("path1.jpg")
            e.Graphics.DrawImage(logo, New Point(37, 52))
            logo.Dispose()

            dao.Open()

            Dim pgFont3a As New Font("Arial", 7, FontStyle.Bold)
            Dim pgFont3b As New Font("Arial", 8, FontStyle.Bold)
            Dim nrmFont3a As New Font("Arial", 7)
            Dim p2 As New System.Drawing.Pen(Brushes.Black, 2)
            Dim p1 As New System.Drawing.Pen(Brushes.Black, 1)
            Dim sf As New StringFormat
            sf.LineAlignment = StringAlignment.Center
            Dim sfr As New StringFormat
            sfr.Alignment = StringAlignment.Far
            sfr.LineAlignment = StringAlignment.Center
            sfr.FormatFlags = StringFormatFlags.NoClip
            Dim sfc As New StringFormat
            sfc.Alignment = StringAlignment.Center
            sfc.LineAlignment = StringAlignment.Center
            e.PageSettings.PaperSize = New Printing.PaperSize("F4", 850, 1300)
            e.PageSettings.Margins = New Printing.Margins(0, 0, 0, 0)

            ' Corner marks and the header box (y 35..120) as on the slip list of ListCetak.
            For Each x As Integer In {20, 817 - 29}
                ' Solid 20 by 6 marks near the top (y 21) and bottom (y 1282) of the page, at both
                ' side edges.
                e.Graphics.FillRectangle(Brushes.Black, New Rectangle(x, 21, 20, 6))
                e.Graphics.FillRectangle(Brushes.Black, New Rectangle(x, 1282, 20, 6))
            Next
            ' The box spans x 20 to 808, and the lines at 115, 216 and 620 divide it into logo,
            ' agency name, title and tax period cells.
            e.Graphics.DrawRectangle(p2, New Rectangle(20, 35, 788, 85))
            e.Graphics.DrawLine(p1, 115, 35, 115, 120)
            e.Graphics.DrawLine(p1, 216, 35, 216, 120)
            e.Graphics.DrawLine(p1, 620, 35, 620, 120)
            e.Graphics.DrawString("KEMENTERIAN", pgFont3a, Brushes.Black, New PointF(129, 47))
            e.Graphics.DrawString("KEUANGAN R.I.", pgFont3a, Brushes.Black, New PointF(128, 65))
            e.Graphics.DrawString("DIREKTORAT", pgFont3a, Brushes.Black, New PointF(132, 85))
            e.Graphics.DrawString("JENDERAL PAJAK", pgFont3a, Brushes.Black, New PointF(120, 100))
            e.Graphics.DrawString("BUKTI PEMOTONGAN/PEMUNGUTAN" & vbCrLf & "PPh FINAL PASAL 4 AYAT (2)", pgFont3b, Brushes.Black, New Rectangle(216, 40, 404, 36), sfc)
            e.Graphics.DrawString(NamaFormulir, nrmFont3a, Brushes.Black, New Rectangle(222, 76, 392, 40), sfc)
            e.Graphics.DrawString("Masa Pajak", pgFont3a, Brushes.Black, New PointF(630, 50))
            ' The month is left-padded to two digits, so month 3 prints as "03" followed by a
            ' slash and the year.
            e.Graphics.DrawString(SESSION_SPT.MasaPjk.ToString.PadLeft(2, "0"c) & "/" & SESSION_SPT.ThnPjk, nrmFont3a, Brushes.Black, New PointF(720, 50))

            ' One label and value a line, 22 px apart, from y; amounts are right-aligned in the
            ' value column when kanan is True.
            Dim y As Integer = 140
            ' The lambda shares the variable y, so each call moves the cursor for all later
            ' drawing. With kanan True the value box narrows to 200 px (x 355 to 555) and its text
            ' is right-aligned.
            Dim Baris = Sub(label As String, nilai As String, kanan As Boolean)
                            e.Graphics.DrawString(label, nrmFont3a, Brushes.Black, New Rectangle(40, y, 300, 22), sf)
                            e.Graphics.DrawString(":", nrmFont3a, Brushes.Black, New Rectangle(340, y, 10, 22), sf)
                            e.Graphics.DrawString(nilai, nrmFont3a, Brushes.Black, New Rectangle(355, y, If(kanan, 200, 430), 22), If(kanan, sfr, sf))
                            y += 22
                        End Sub
            ' Starting from y 140, the first call moves to 150, draws the title, underlines it at
            ' 172 and leaves y at 176; three Baris rows then end at 242.
            Dim Judul = Sub(teks As String)
                            y += 10
                            e.Graphics.DrawString(teks, pgFont3a, Brushes.Black, New Rectangle(25, y, 783, 22), sf)
                            e.Graphics.DrawLine(p1, 20, y + 22, 808, y + 22)
                            y += 26
                        End Sub

            ' Filled by whichever slip type is loaded, so section C below is drawn the same way
            ' for both.
            Dim Nomor, Tanggal, NpwpPemotong, NamaPemotong As String
            Judul("A. IDENTITAS WAJIB PAJAK YANG DIPOTONG/DIPUNGUT")
            ' The form is read from the grid cell, not from the loaded slip, to choose between
            ' GetBpB and GetBpA.
            If CInt(Row.Cells("IdFormulir").Value) = 9 Then
                Dim BpB As BuktiPotongB = dao.GetBpB(IdBp)
                Nomor = BpB.Nomor : Tanggal = BpB.Tanggal : NpwpPemotong = BpB.NpwpPemotong : NamaPemotong = BpB.NamaPemotong
                Baris("NPWP", FormatNpwp(BpB.Npwp), False)
                Baris("Nama", BpB.Nama, False)
                Baris("Alamat", BpB.Alamat, False)
                Judul("B. OBLIGASI / SURAT BERHARGA NEGARA")
                Baris("Nama Obligasi", BpB.NamaObligasi, False)
                Baris("Nomor Seri", BpB.NomorSeri, False)
                Baris("Jumlah Nilai Nominal (Rp)", FormatRupiah(BpB.JumlahNilai, False), True)
                Baris("Tingkat Bunga (% per tahun)", FormatRupiah(BpB.TingkatBunga, True), True)
                Baris("Tanggal Jatuh Tempo", BpB.TanggalJatuhTempo, False)
                Baris("Tanggal Perolehan", BpB.TanggalPerolehan, False)
                Baris("Tanggal Penjualan", BpB.TanggalPenjualan, False)
                Baris("Harga Perolehan Bersih (Rp)", FormatRupiah(BpB.JumlahHargaPerolehan, False), True)
                Baris("Harga Jual Bersih (Rp)", FormatRupiah(BpB.JumlahHargaJual, False), True)
                Baris("Diskonto (Rp)", FormatRupiah(BpB.Diskonto, False), True)
                Baris("Bunga (Rp)", FormatRupiah(BpB.Bunga, False), True)
                Baris("Jumlah Penghasilan Bruto (Rp)", FormatRupiah(BpB.JumlahBruto, False), True)
                Baris("Tarif (%)", FormatRupiah(BpB.Tarif, True), True)
                Baris("PPh yang Dipotong/Dipungut (Rp)", FormatRupiah(BpB.JumlahPPh, False), True)
            Else
                Dim BpA As BuktiPotongA = dao.GetBpA(IdBp)
                Nomor = BpA.Nomor : Tanggal = BpA.Tanggal : NpwpPemotong = BpA.NpwpPemotong : NamaPemotong = BpA.NamaPemotong
                Baris("NPWP", FormatNpwp(BpA.Npwp), False)
                Baris("Nama", BpA.Nama, False)
                Baris("Alamat", BpA.Alamat, False)
                ' NOP and Lokasi rows appear only when filled, so section B starts lower for slips
                ' that have them.
                If BpA.Nop <> "" Then Baris("NOP", BpA.Nop, False)
                If BpA.Lokasi <> "" Then Baris("Lokasi Tanah dan/atau Bangunan", BpA.Lokasi, False)
                Judul("B. PENGHASILAN")
                ' Columns: uraian 20..430, bruto 430..580, tarif 580..660, PPh 660..808.
                e.Graphics.DrawString("Uraian", pgFont3a, Brushes.Black, New Rectangle(20, y, 410, 22), sfc)
                e.Graphics.DrawString("Jumlah Bruto (Rp)", pgFont3a, Brushes.Black, New Rectangle(430, y, 150, 22), sfc)
                e.Graphics.DrawString("Tarif (%)", pgFont3a, Brushes.Black, New Rectangle(580, y, 80, 22), sfc)
                e.Graphics.DrawString("PPh (Rp)", pgFont3a, Brushes.Black, New Rectangle(660, y, 148, 22), sfc)
                ' The table box starts 4 px above the column headings and is drawn only after the
                ' loop, once the final y is known.
                Dim yAwal As Integer = y - 4
                y += 22
                For Each Dtl As DetilBuktiPotongA In BpA.DetilBp
                    e.Graphics.DrawLine(p1, 20, y, 808, y)
                    ' An empty Uraian falls back to the form name from the grid, so the
                    ' description cell never stays blank.
                    e.Graphics.DrawString(If(Dtl.Uraian <> "", Dtl.Uraian, NamaFormulir), nrmFont3a, Brushes.Black, New Rectangle(25, y, 400, 22), sf)
                    e.Graphics.DrawString(FormatRupiah(Dtl.Bruto, False), nrmFont3a, Brushes.Black, New Rectangle(430, y, 145, 22), sfr)
                    e.Graphics.DrawString(FormatRupiah(Dtl.Tarif, True), nrmFont3a, Brushes.Black, New Rectangle(580, y, 80, 22), sfc)
                    e.Graphics.DrawString(FormatRupiah(Dtl.PPh, False), nrmFont3a, Brushes.Black, New Rectangle(660, y, 143, 22), sfr)
                    y += 22
                Next
                ' The total row leaves the Tarif column empty and sums nothing itself; it prints
                ' the slip's stored JumlahBruto and JumlahPPh.
                e.Graphics.DrawLine(p1, 20, y, 808, y)
                e.Graphics.DrawString("JUMLAH", pgFont3a, Brushes.Black, New Rectangle(25, y, 400, 22), sf)
                e.Graphics.DrawString(FormatRupiah(BpA.JumlahBruto, False), pgFont3a, Brushes.Black, New Rectangle(430, y, 145, 22), sfr)
                e.Graphics.DrawString(FormatRupiah(BpA.JumlahPPh, False), pgFont3a, Brushes.Black, New Rectangle(660, y, 143, 22), sfr)
                y += 22
                ' Height covers headings, details and total: with two details y grows by 22 + 44 +
                ' 22 from the headings line, so the box is 92 px tall.
                e.Graphics.DrawRectangle(p1, New Rectangle(20, yAwal, 788, y - yAwal))
                ' Column dividers are drawn once over the full table height instead of per row.
                For Each x As Integer In {430, 580, 660}
                    e.Graphics.DrawLine(p1, x, yAwal, x, y)
                Next
            End If

            Judul("C. IDENTITAS PEMOTONG/PEMUNGUT")
            Baris("Nomor Bukti Pemotongan/Pemungutan", Nomor, False)
            Baris("Tanggal", Tanggal, False)
            Baris("NPWP", FormatNpwp(NpwpPemotong), False)
            Baris("Nama", NamaPemotong, False)
            e.Graphics.DrawString("Tanda Tangan & Cap", nrmFont3a, Brushes.Black, New PointF(580, y + 10))
            ' The outer frame runs from y 130 to 90 px below the last section, leaving room for
            ' the signature label placed at y + 10.
            e.Graphics.DrawRectangle(p2, New Rectangle(20, 130, 788, y + 90 - 130))

            ' Pages are counted across PrintPage calls, as in ListCetak.
            intPagePrinted += 1
            ' HasMorePages makes the print system call this handler again for the next selected
            ' row; after the last page the counter is reset instead.
            If intPagePrinted < intPageToPrint Then
                e.HasMorePages = True
            Else
                intPagePrinted = 0
            End If
            ' Each page creates its own fonts, pens and string formats and disposes them after
            ' drawing.
            pgFont3a.Dispose() : pgFont3b.Dispose() : nrmFont3a.Dispose() : p2.Dispose() : p1.Dispose() : sf.Dispose() : sfr.Dispose() : sfc.Dispose()
        Finally
            ' Runs on every page, including one where a lookup or drawing call throws.
            dao.Close()
            dao.Dispose()
        End Try
    End Sub

End Class
End Namespace
