' Recomputes the totals of a tax return from its withholding slips and writes them back to the
' attachment rows and the main form record, and lets a button reload the form. ResyncIndukLampiran
' opens four data-access objects on the file at ACCESS_FILE_PATH. It reads sums and counts for
' SESSION_SPT.Id from the slip table, updates two attachment summaries and the deposit attachment,
' then fills the numbered fields of the main record and saves it. The deposit step runs after the
' main record is loaded because it writes into both objects. All four objects are closed and
' disposed in a Finally block whatever happens.
Imports DataTemplate.PPh42
Imports DataAccess.PPh42
Imports DataExcel

Namespace PPh42
Partial Public Class FormulirI1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is returned: results are saved through EditLampiranSpt and EditInduk, and a failed
    ''' main-record update reaches the caller as an exception.
    ''' </summary>
    Public Sub ResyncIndukLampiran()
        Dim drInduk As New DataAccess.PPh42.IndukSpt(ACCESS_FILE_PATH)
        Dim dr As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        Dim drLamp As New DataAccess.PPh42.LampiranSpt(ACCESS_FILE_PATH)
        Dim Da As New DataAccess.SuratSetoranPajak(ACCESS_FILE_PATH)
        Dim Induk As New DataTemplate.PPh42.IndukSpt

        Try
            dr.Open()
            ' Codes passed to GetSumBpA for attachment "2". The array is reused below, and each
            ' ReDim without Preserve discards the old entries before new ones are set.
            Dim Cnters(0 To 8) As String
            Cnters(0) = "4"
            Cnters(1) = "6"
            Cnters(2) = "7"
            Cnters(3) = "8"
            Cnters(4) = "10"
            Cnters(5) = "11"
            Cnters(6) = "16"
            Cnters(7) = "5"
            Cnters(8) = "19"

            Dim BrutoA, PphA As Double
            dr.GetSumBpA(BrutoA, PphA, SESSION_SPT.Id, "2", Cnters)
            Dim BrutoB, PphB As Double
            dr.GetSumBpB(BrutoB, PphB, SESSION_SPT.Id)

            ' The B-slip totals are folded into the attachment "2" sums here. BrutoB and PphB
            ' themselves stay unchanged so they can feed fields A19 to A21 later.
            BrutoA += BrutoB
            PphA += PphB

            'lamp 1
            drLamp.Open()
            drLamp.EditLampiranSpt(BrutoA, PphA, SESSION_SPT.Id, "2")

            'lamp 2
            ReDim Cnters(2)
            Cnters(0) = "12"
            Cnters(1) = "14"
            Cnters(2) = "15"
            ' BrutoA and PphA are reused as output arguments for attachment "13". The figures for
            ' "2" were already saved above.
            dr.GetSumBpA(BrutoA, PphA, SESSION_SPT.Id, "13", Cnters)

            drLamp.Open()
            drLamp.EditLampiranSpt(BrutoA, PphA, SESSION_SPT.Id, "13")

            'Induk
            drInduk.Open()
            ' Loading the main record replaces the empty instance created at the top. Any field
            ' not assigned later in this method keeps its stored value.
            Induk = drInduk.GetInduk(SESSION_SPT.Id)

            'LAMPIRAN 3, deposito
            Dim DtlDeposito As New DataTemplate.PPh42.LampiranSpt

            ' The deposit attachment "18" is loaded with its detail rows. Category "4" gets sums
            ' but no count, because it has no detail row and only feeds A63 to A65.
            DtlDeposito = drLamp.GetLampiranSpt(SESSION_SPT.Id, "18")

            Dim jmlNas1a As Integer = dr.GetCountBpBungaDepositoSbiJasaGiro(SESSION_SPT.Id, "1a")
            Dim jmlNas1b As Integer = dr.GetCountBpBungaDepositoSbiJasaGiro(SESSION_SPT.Id, "1b")
            Dim jmlNas2 As Integer = dr.GetCountBpBungaDepositoSbiJasaGiro(SESSION_SPT.Id, "2")
            Dim jmlNas3 As Integer = dr.GetCountBpBungaDepositoSbiJasaGiro(SESSION_SPT.Id, "3")

            Dim bruto1a, bruto1b, bruto2, bruto3, bruto4, pph1a, pph1b, pph2, pph3, pph4 As Double
            dr.GetSumBrutoPPhBpBungaDepositoSbiJasaGiro(bruto1a, pph1a, SESSION_SPT.Id, "1a")
            dr.GetSumBrutoPPhBpBungaDepositoSbiJasaGiro(bruto1b, pph1b, SESSION_SPT.Id, "1b")
            dr.GetSumBrutoPPhBpBungaDepositoSbiJasaGiro(bruto2, pph2, SESSION_SPT.Id, "2")
            dr.GetSumBrutoPPhBpBungaDepositoSbiJasaGiro(bruto3, pph3, SESSION_SPT.Id, "3")
            dr.GetSumBrutoPPhBpBungaDepositoSbiJasaGiro(bruto4, pph4, SESSION_SPT.Id, "4")

            ' The attachment totals A1 and A2 start from 0 and every detail line is added to them,
            ' including lines whose type is not 29 to 32. Those other lines keep their stored values.
            DtlDeposito.A1 = 0
            DtlDeposito.A2 = 0
            For idx As Integer = 0 To DtlDeposito.DtlDeposito.Count - 1

                ' Ids 29 to 32 map to categories 1a, 1b, 2 and 3 and to the main-record triplets
                ' A1-A3, A4-A6, A7-A9 and A10-A12. If no row has one of these ids, its triplet
                ' keeps the value loaded from the main record.
                Select Case DtlDeposito.DtlDeposito(idx).IdJenisPenghasilan

                    Case 29
                        DtlDeposito.DtlDeposito(idx).JumlahNasabah = jmlNas1a
                        DtlDeposito.DtlDeposito(idx).NilaiObjekPajak = bruto1a
                        DtlDeposito.DtlDeposito(idx).Pph = pph1a
                        Induk.A1 = DtlDeposito.DtlDeposito(idx).NilaiObjekPajak
                        ' The rate is tax divided by gross times 100, so 150 on 1000 gives 15. A
                        ' zero gross yields 0 instead of the NaN or Infinity that Double division
                        ' by zero would produce.
                        Induk.A2 = If(DtlDeposito.DtlDeposito(idx).NilaiObjekPajak = 0, 0, DtlDeposito.DtlDeposito(idx).Pph / DtlDeposito.DtlDeposito(idx).NilaiObjekPajak * 100)
                        Induk.A3 = DtlDeposito.DtlDeposito(idx).Pph

                    Case 30
                        DtlDeposito.DtlDeposito(idx).JumlahNasabah = jmlNas1b
                        DtlDeposito.DtlDeposito(idx).NilaiObjekPajak = bruto1b
                        DtlDeposito.DtlDeposito(idx).Pph = pph1b
                        Induk.A4 = DtlDeposito.DtlDeposito(idx).NilaiObjekPajak
                        Induk.A5 = If(DtlDeposito.DtlDeposito(idx).NilaiObjekPajak = 0, 0, DtlDeposito.DtlDeposito(idx).Pph / DtlDeposito.DtlDeposito(idx).NilaiObjekPajak * 100)
                        Induk.A6 = DtlDeposito.DtlDeposito(idx).Pph

                    Case 31
                        DtlDeposito.DtlDeposito(idx).JumlahNasabah = jmlNas2
                        DtlDeposito.DtlDeposito(idx).NilaiObjekPajak = bruto2
                        DtlDeposito.DtlDeposito(idx).Pph = pph2
                        Induk.A7 = DtlDeposito.DtlDeposito(idx).NilaiObjekPajak
                        Induk.A8 = If(DtlDeposito.DtlDeposito(idx).NilaiObjekPajak = 0, 0, DtlDeposito.DtlDeposito(idx).Pph / DtlDeposito.DtlDeposito(idx).NilaiObjekPajak * 100)
                        Induk.A9 = DtlDeposito.DtlDeposito(idx).Pph

                    Case 32
                        DtlDeposito.DtlDeposito(idx).JumlahNasabah = jmlNas3
                        DtlDeposito.DtlDeposito(idx).NilaiObjekPajak = bruto3
                        DtlDeposito.DtlDeposito(idx).Pph = pph3
                        Induk.A10 = DtlDeposito.DtlDeposito(idx).NilaiObjekPajak
                        Induk.A11 = If(DtlDeposito.DtlDeposito(idx).NilaiObjekPajak = 0, 0, DtlDeposito.DtlDeposito(idx).Pph / DtlDeposito.DtlDeposito(idx).NilaiObjekPajak * 100)
                        Induk.A12 = DtlDeposito.DtlDeposito(idx).Pph

                End Select

                DtlDeposito.A1 += DtlDeposito.DtlDeposito(idx).NilaiObjekPajak
                DtlDeposito.A2 += DtlDeposito.DtlDeposito(idx).Pph

            Next

            ' Saves the updated detail rows together with the A1 and A2 totals, before the main
            ' record is built.
            drLamp.EditLampiranSpt(DtlDeposito)

            Dim BrutoA13, PphA13 As Double
            Dim BrutoA16, PphA16 As Double

            ' A13 and A16 come from detail sums under attachment "2" and group "6", split by the
            ' codes "10" and "11".
            dr.GetSumDetilBpA(BrutoA13, PphA13, SESSION_SPT.Id, "2", "6", "10", "")
            dr.GetSumDetilBpA(BrutoA16, PphA16, SESSION_SPT.Id, "2", "6", "11", "")

            ' Reuses the B-slip totals gathered at the start, which were not changed when they
            ' were added into BrutoA.
            Dim BrutoA19 As Double = BrutoB
            Dim PphA19 As Double = PphB

            Dim BrutoA22, PphA22 As Double
            ReDim Cnters(0 To 1)
            ' Each single-code group below passes the same code in both entries of a two-element
            ' array.
            Cnters(0) = "4"
            Cnters(1) = "4"
            dr.GetSumBpA(BrutoA22, PphA22, SESSION_SPT.Id, "2", Cnters)

            Dim BrutoA25, PphA25 As Double
            ReDim Cnters(0 To 1)
            Cnters(0) = "7"
            Cnters(1) = "7"
            dr.GetSumBpA(BrutoA25, PphA25, SESSION_SPT.Id, "2", Cnters)

            Dim BrutoA31, PphA31, BrutoA43, PphA43 As Double
            ReDim Cnters(0 To 1)
            Cnters(0) = "16"
            Cnters(1) = "17"
            Dim dtDetil As DataTable = dr.GetListOfDetilBpA(SESSION_SPT.Id, "2", "8", Cnters, "")
            For Each rw As DataRow In dtDetil.Rows
                ' Rows whose Opsi equals "Perencanaan" go to A31-A33. Every other row under these
                ' codes, whatever its Opsi, goes to A43-A45.
                If rw("Opsi") = "Perencanaan" Then
                    BrutoA31 += rw("Bruto")
                    PphA31 += rw("PPh")
                Else
                    BrutoA43 += rw("Bruto")
                    PphA43 += rw("PPh")
                End If
            Next

            Dim BrutoA37, PphA37 As Double
            ReDim Cnters(0 To 2)
            Cnters(0) = "13"
            Cnters(1) = "14"
            Cnters(2) = "15"
            ' All rows for codes 13 to 15 under group "8" are summed into one bucket for A37-A39.
            dtDetil = dr.GetListOfDetilBpA(SESSION_SPT.Id, "2", "8", Cnters, "")
            For Each rw As DataRow In dtDetil.Rows
                BrutoA37 += rw("Bruto")
                PphA37 += rw("PPh")
            Next

            Dim BrutoA52, PphA52 As Double
            ReDim Cnters(0 To 1)
            Cnters(0) = "10"
            Cnters(1) = "10"
            dr.GetSumBpA(BrutoA52, PphA52, SESSION_SPT.Id, "2", Cnters)

            Dim BrutoA55, PphA55 As Double
            ReDim Cnters(0 To 1)
            Cnters(0) = "11"
            Cnters(1) = "11"
            dr.GetSumBpA(BrutoA55, PphA55, SESSION_SPT.Id, "2", Cnters)

            Dim BrutoA59, PphA59 As Double
            ReDim Cnters(0 To 1)
            Cnters(0) = "16"
            Cnters(1) = "16"
            dr.GetSumBpA(BrutoA59, PphA59, SESSION_SPT.Id, "2", Cnters)

            Dim BrutoA67, PphA67 As Double
            ReDim Cnters(0 To 1)
            Cnters(0) = "19"
            Cnters(1) = "19"
            dr.GetSumBpA(BrutoA67, PphA67, SESSION_SPT.Id, "2", Cnters)

            Dim BrutoA28, PphA28 As Double
            ReDim Cnters(0 To 1)
            Cnters(0) = "14"
            Cnters(1) = "14"
            dr.GetSumBpA(BrutoA28, PphA28, SESSION_SPT.Id, "13", Cnters)

            Dim BrutoA34, PphA34, BrutoA40, PphA40, BrutoA46, PphA46 As Double
            ReDim Cnters(0 To 2)
            Cnters(0) = "21"
            Cnters(1) = "22"
            Cnters(2) = "23"
            dtDetil = dr.GetListOfDetilBpA(SESSION_SPT.Id, "13", "15", Cnters, "")
            For Each rw As DataRow In dtDetil.Rows
                ' The mapping is not in id order: 21 feeds A40, 22 feeds A34 and 23 feeds A46.
                ' Rows with any other id are ignored.
                Select Case rw("IdJenisPenghasilan")
                    Case 21
                        BrutoA40 += rw("Bruto")
                        PphA40 += rw("PPh")
                    Case 22
                        BrutoA34 += rw("Bruto")
                        PphA34 += rw("PPh")
                    Case 23
                        BrutoA46 += rw("Bruto")
                        PphA46 += rw("PPh")
                End Select
            Next

            Dim BrutoA49, PphA49 As Double
            ReDim Cnters(0 To 1)
            Cnters(0) = "12"
            Cnters(1) = "12"
            dr.GetSumBpA(BrutoA49, PphA49, SESSION_SPT.Id, "13", Cnters)

            ' Each group fills a triplet of gross, rate in percent and tax, using the same
            ' zero-gross guard as the deposit rows.
            Induk.A13 = BrutoA13
            Induk.A14 = If(BrutoA13 = 0, 0, PphA13 / BrutoA13 * 100)
            Induk.A15 = PphA13

            Induk.A16 = BrutoA16
            Induk.A17 = If(BrutoA16 = 0, 0, PphA16 / BrutoA16 * 100)
            Induk.A18 = PphA16

            Induk.A19 = BrutoA19
            Induk.A20 = If(BrutoA19 = 0, 0, PphA19 / BrutoA19 * 100)
            Induk.A21 = PphA19

            Induk.A22 = BrutoA22
            Induk.A23 = If(BrutoA22 = 0, 0, PphA22 / BrutoA22 * 100)
            Induk.A24 = PphA22

            Induk.A25 = BrutoA25
            Induk.A26 = If(BrutoA25 = 0, 0, PphA25 / BrutoA25 * 100)
            Induk.A27 = PphA25

            Induk.A28 = BrutoA28
            Induk.A29 = If(BrutoA28 = 0, 0, PphA28 / BrutoA28 * 100)
            Induk.A30 = PphA28

            Induk.A31 = BrutoA31
            Induk.A32 = If(BrutoA31 = 0, 0, PphA31 / BrutoA31 * 100)
            Induk.A33 = PphA31

            Induk.A34 = BrutoA34
            Induk.A35 = If(BrutoA34 = 0, 0, PphA34 / BrutoA34 * 100)
            Induk.A36 = PphA34

            Induk.A37 = BrutoA37
            Induk.A38 = If(BrutoA37 = 0, 0, PphA37 / BrutoA37 * 100)
            Induk.A39 = PphA37

            Induk.A40 = BrutoA40
            Induk.A41 = If(BrutoA40 = 0, 0, PphA40 / BrutoA40 * 100)
            Induk.A42 = PphA40

            Induk.A43 = BrutoA43
            Induk.A44 = If(BrutoA43 = 0, 0, PphA43 / BrutoA43 * 100)
            Induk.A45 = PphA43

            Induk.A46 = BrutoA46
            Induk.A47 = If(BrutoA46 = 0, 0, PphA46 / BrutoA46 * 100)
            Induk.A48 = PphA46

            Induk.A49 = BrutoA49
            Induk.A50 = If(BrutoA49 = 0, 0, PphA49 / BrutoA49 * 100)
            Induk.A51 = PphA49

            Induk.A52 = BrutoA52
            Induk.A53 = If(BrutoA52 = 0, 0, PphA52 / BrutoA52 * 100)
            Induk.A54 = PphA52

            Induk.A55 = BrutoA55
            Induk.A56 = If(BrutoA55 = 0, 0, PphA55 / BrutoA55 * 100)
            Induk.A57 = PphA55

            ' The description for A59 is blanked only when both gross and tax are zero. A group
            ' with tax but zero gross still gets the text.
            If BrutoA59 = 0 And PphA59 = 0 Then
                Induk.A58 = ""
            Else
                Induk.A58 = "Penghasilan Dari Usaha yang Diterima atau Diperoleh Wajib Pajak yang Memiliki Peredaran Bruto Tertentu"
            End If

            Induk.A59 = BrutoA59
            Induk.A60 = If(BrutoA59 = 0, 0, PphA59 / BrutoA59 * 100)
            Induk.A61 = PphA59

            ' The labels in A62 and A66 are set on every run, even when their amounts are zero.
            Induk.A62 = "Penghasilan Lain-nya"
            Induk.A63 = bruto4
            Induk.A64 = If(bruto4 = 0, 0, pph4 / bruto4 * 100)
            Induk.A65 = pph4

            Induk.A66 = "Sewa Sehubungan dengan Penggunaan Harta selain Sewa Tanah dan/atau Bangunan (COVID19)"
            Induk.A67 = BrutoA67
            Induk.A68 = If(BrutoA67 = 0, 0, PphA67 / BrutoA67 * 100)
            Induk.A69 = PphA67

            ' Grand gross total over the first member of all 22 triplets. The text fields A58, A62
            ' and A66 and the rate fields are left out, which is why the stride of three breaks
            ' after A55.
            Induk.A70 = Induk.A1 + Induk.A4 + Induk.A7 + Induk.A10 + Induk.A13 + Induk.A16 + Induk.A19 + Induk.A22 + Induk.A25 _
            + Induk.A28 + Induk.A31 + Induk.A34 + Induk.A37 + Induk.A40 + Induk.A43 + Induk.A46 + Induk.A49 + Induk.A52 + Induk.A55 _
            + Induk.A59 + Induk.A63 + Induk.A67

            ' Grand tax total over the third member of the same 22 triplets. The rates are never
            ' summed.
            Induk.A71 = Induk.A3 + Induk.A6 + Induk.A9 + Induk.A12 + Induk.A15 + Induk.A18 + Induk.A21 + Induk.A24 + Induk.A27 + Induk.A30 _
            + Induk.A33 + Induk.A36 + Induk.A39 + Induk.A42 + Induk.A45 + Induk.A48 + Induk.A51 + Induk.A54 + Induk.A57 + Induk.A61 _
            + Induk.A65 + Induk.A69

            ' A74 and A75 are flags set to 1 when GetCountBp with False counts at least one slip,
            ' and A76 holds that count. Otherwise all three become 0.
            Dim jmlBP As Integer = dr.GetCountBp(SESSION_SPT.Id, False)
            If jmlBP > 0 Then
                Induk.A74 = 1
                Induk.A75 = 1
                Induk.A76 = jmlBP
            Else
                Induk.A74 = 0
                Induk.A75 = 0
                Induk.A76 = 0
            End If

            Da.Open()
            Dim jmlBPOP_18 As Integer = dr.GetCountBp(SESSION_SPT.Id, True)
            Dim jmlSSP As Integer = Da.GetCountSsp(SESSION_SPT.Id)
            ' A72 flags any SSP or any slip counted with True, and A73 adds both counts. For
            ' example, 2 SSP and 1 slip give A72 = 1 and A73 = 3.
            If jmlSSP > 0 Or jmlBPOP_18 > 0 Then
                Induk.A72 = 1
                Induk.A73 = jmlSSP + jmlBPOP_18
            Else
                Induk.A72 = 0
                Induk.A73 = 0
            End If

            ' A zero result from EditInduk is treated as failure. The exception still runs the
            ' Finally block before it reaches the caller.
            If drInduk.EditInduk(Induk) = 0 Then Throw New Exception("Gagal Update Induk !")
        Finally
            ' All four objects are closed and disposed even when an earlier step threw, in the
            ' order Da, dr, drLamp, drInduk.
            Da.Close()
            Da.Dispose()

            dr.Close()
            dr.Dispose()

            drLamp.Close()
            drLamp.Dispose()

            drInduk.Close()
            drInduk.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces _TplIdk with a fresh instance, then runs LoadRefIdentitas, LoadDataInduk and
    ''' CekReadOnly in that order. Any exception from them is shown through Utility.ShowError rather
    ''' than leaving the handler.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            _TplIdk = New DataTemplate.PPh42.IndukSpt
            LoadRefIdentitas()
            LoadDataInduk()
            CekReadOnly()
        Catch ex As Exception
            Utility.ShowError(ex)
        End Try
    End Sub

End Class
End Namespace
