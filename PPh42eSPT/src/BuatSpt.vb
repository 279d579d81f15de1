''' <summary>
''' Creates a new SPT for the chosen year, month and revision number, and closes the dialog with OK
''' once its data exists. Button1_Click calls CreateNewSPT, which checks the request against stored
''' headers and writes the new header. Revision 0 is then filled at once with an induk record and
''' three lampiran records. A higher revision starts ThreadCreateNewSpt to copy the previous
''' revision's data instead. The thread reports back through OnProcessDone or OnProcessError, whose
''' handlers move onto the UI thread before touching controls, and ExCreateCsv carries the thread's
''' exception to the error handler.
''' </summary>
Public Class BuatSpt

    ''' <summary>
    ''' Holds the target header and the earlier revision's header together, because Thread.Start
    ''' passes ThreadCreateNewSpt a single argument.
    ''' </summary>
    Private Class ObjParam
        Public hdrTujuan As DataTemplate.HeaderSpt
        Public hdrAwal As DataTemplate.HeaderSpt
    End Class

    Public Delegate Sub MyDelegate()

    Private ThreadNewSpt As Threading.Thread
    Private FgDoneCreateNewSpt As Boolean
    Private FgResultCreateNewSpt As Boolean
    Private ExCreateCsv As Exception
    Private ListMasa As DataTable

    ''' <summary>
    ''' Item i-1 is month i, so index and month differ by one; CreateNewSPT adds the one back. In
    ''' March, Today.Month is 3, index 2 is selected, and that item reads "3 - " followed by the
    ''' month name.
    ''' </summary>
    Private Sub LoadListMasa()
        ComboBox1.Items.Clear()
        For i As Integer = 1 To 12
            ComboBox1.Items.Add(CStr(i) & " - " & GetBulan(i))
        Next
        ComboBox1.SelectedIndex = Today.Month - 1
    End Sub

    ''' <summary>
    ''' Defaults to the current year and month with revision 0, so the plain case needs no typing.
    ''' </summary>
    Private Sub BuatSpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = CStr(Today.Year)
        LoadListMasa()
        TextBox3.Text = "0"
        Label4.Text = ""
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Main shows the one default instance each time, so a copy thread of an earlier
            ' opening must not keep a later revision 0 from closing the dialog.
            ThreadNewSpt = Nothing
            ' A True result with ThreadNewSpt still Nothing means revision 0 was finished
            ' synchronously. With a thread running, the dialog stays open and doProcessDone closes
            ' it later.
            If CreateNewSPT() Then
                If ThreadNewSpt Is Nothing Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            ShowError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False after a warning when the request is refused. Conversion errors from the text
    ''' boxes propagate to Button1_Click, e.g. an empty year makes CInt throw and the error is
    ''' shown.
    ''' </summary>
    Private Function CreateNewSPT() As Boolean

        Dim da As New DataAccess.HeaderSpt(ACCESS_FILE_PATH)
        Dim hdrAwal As DataTemplate.HeaderSpt
        Try
            da.Open()

            Dim hdrTujuan As New DataTemplate.HeaderSpt
            hdrTujuan.ThnPjk = CInt(TextBox1.Text)
            hdrTujuan.MasaPjk = ComboBox1.SelectedIndex + 1
            hdrTujuan.RevNo = CInt(TextBox3.Text)
            hdrTujuan.JnsSpt = DataTemplate.HeaderSpt.UnifiedJnsSpt.Normal

            ' The exact year, month and revision must not exist yet, so each revision is created
            ' only once.
            If da.IsSptExists(hdrTujuan.JnsSpt, hdrTujuan.ThnPjk, hdrTujuan.MasaPjk, hdrTujuan.RevNo) Then
                ShowWarning("SPT untuk masa pajak tersebut sudah pernah dibuat !")
                Return False
            End If

            ' Revisions must be created in order: revision 2 is refused unless revision 1 exists,
            ' and that earlier header becomes hdrAwal, the copy source.
            If hdrTujuan.RevNo > 0 Then
                If Not da.IsSptExists(hdrTujuan.JnsSpt, hdrTujuan.ThnPjk, hdrTujuan.MasaPjk, hdrTujuan.RevNo - 1) Then
                    ShowWarning("SPT pembetulan ke-" & CStr(hdrTujuan.RevNo - 1) & " belum pernah dibuat !")
                    Return False
                End If
                hdrAwal = da.GetHeaderSpt(hdrTujuan.JnsSpt, hdrTujuan.ThnPjk, hdrTujuan.MasaPjk, hdrTujuan.RevNo - 1)
                If hdrAwal.JnsSpt <> hdrTujuan.JnsSpt Then
                    ShowWarning("Jenis SPT pada SPT Masa Pajak " & hdrTujuan.MasaPjk & "-" & hdrTujuan.ThnPjk & " pembetulan ke-" & (hdrTujuan.RevNo - 1) & " berbeda dengan pembetulan saat ini !")
                    Return False
                End If
            End If

            da.CreateSpt(hdrTujuan)
            ' Read back after CreateSpt so hdrTujuan carries the stored Id, which the lampiran
            ' records and the copy thread use.
            hdrTujuan = da.GetHeaderSpt(hdrTujuan.JnsSpt, hdrTujuan.ThnPjk, hdrTujuan.MasaPjk, hdrTujuan.RevNo)

            ' The copy runs on its own thread with the button disabled, so it cannot be started
            ' twice. The thread opens its own data access objects, because da is closed in the
            ' Finally below while the thread is still running.
            If hdrTujuan.RevNo > 0 Then
                Label4.Text = "Membuat data SPT..."
                Button1.Enabled = False
                FgDoneCreateNewSpt = False
                Dim param = New ObjParam
                param.hdrTujuan = hdrTujuan
                param.hdrAwal = hdrAwal
                ThreadNewSpt = New System.Threading.Thread(AddressOf ThreadCreateNewSpt)
                ThreadNewSpt.Name = "CreateNewSpt"
                ThreadNewSpt.Start(param)

            Else

                Select Case hdrTujuan.JnsSpt

                    Case DataTemplate.HeaderSpt.UnifiedJnsSpt.Normal
                        Dim daInduk As New DataAccess.PPh42.IndukSpt(ACCESS_FILE_PATH)
                        Dim daLampiran As New DataAccess.PPh42.LampiranSpt(ACCESS_FILE_PATH)
                        Dim dtpl As New DataTemplate.PPh42.IndukSpt

                        Try

                            ' The induk record is linked to the new header through its Id. Tariff
                            ' fields are taken from TARIF42, and the taxpayer fields from
                            ' PROFILE_WP.
                            dtpl.IdSpt = CInt(hdrTujuan.Id)

                            dtpl.Npwp = PROFILE_WP.Npwp
                            dtpl.Nama = PROFILE_WP.Nama
                            dtpl.Alamat = PROFILE_WP.Alamat & " " & PROFILE_WP.Kota & " " & PROFILE_WP.KodePos

                            dtpl.A2 = CDbl(TARIF42.BungaDeposito)
                            dtpl.A5 = CDbl(TARIF42.BungaDeposito)
                            dtpl.A8 = CDbl(TARIF42.BungaDeposito)
                            dtpl.A11 = CDbl(TARIF42.BungaDeposito)
                            dtpl.A14 = CDbl(TARIF42.SahamPendiri)
                            dtpl.A17 = CDbl(TARIF42.SahamBukanPendiri)
                            dtpl.A20 = CDbl(TARIF42.BungaDiskonto)
                            dtpl.A23 = CDbl(TARIF42.Undian)
                            dtpl.A26 = CDbl(TARIF42.SewaTanah)
                            dtpl.A29 = CDbl(TARIF42.SewaTanah)
                            dtpl.A53 = CDbl(TARIF42.Koperasi)
                            dtpl.A56 = CDbl(TARIF42.Deviden)
                            dtpl.A87 = 1
                            dtpl.A89 = PROFILE_WP.NamaSpt
                            dtpl.A90 = PROFILE_WP.NpwpSpt

                            daInduk.Open()
                            daInduk.SimpanInduk(dtpl)

                            Dim tmpLmp As DataTemplate.PPh42.LampiranSpt

                            'lampiran II aktif
                            tmpLmp = New DataTemplate.PPh42.LampiranSpt
                            daLampiran.Open()
                            tmpLmp.IdFormulir = CStr(2)
                            daLampiran.CreateLampiranSpt(tmpLmp, hdrTujuan.Id)
                            'lampiran II inaktif
                            tmpLmp = New DataTemplate.PPh42.LampiranSpt
                            tmpLmp.IdFormulir = CStr(13)
                            daLampiran.CreateLampiranSpt(tmpLmp, hdrTujuan.Id)
                            'lampiran III aktif
                            tmpLmp = New DataTemplate.PPh42.LampiranSpt
                            tmpLmp.IdFormulir = CStr(18)
                            ' The third lampiran starts with four zeroed detail rows, one for each
                            ' IdJenisPenghasilan from 29 to 32.
                            tmpLmp.DtlDeposito = New List(Of DataTemplate.PPh42.LampiranSptDepositoDtl)
                            For i As Integer = 29 To 32
                                Dim tmpDtl = New DataTemplate.PPh42.LampiranSptDepositoDtl
                                tmpDtl.IdJenisPenghasilan = CStr(i)
                                tmpDtl.JumlahNasabah = 0
                                tmpDtl.NilaiObjekPajak = 0
                                tmpDtl.Pph = 0
                                tmpLmp.DtlDeposito.Add(tmpDtl)
                            Next
                            daLampiran.CreateLampiranSpt(tmpLmp, hdrTujuan.Id)

                        Finally
                            daLampiran.Close()
                            daLampiran.Dispose()
                            daInduk.Close()
                            daInduk.Dispose()
                        End Try

                End Select

                ShowInfo("SPT berhasil dibuat !")
            End If

            ' For revision 0 this happens after the data is complete; for a higher revision it
            ' happens while the copy thread is still running.
            SESSION_SPT = New DataTemplate.HeaderSpt
            SESSION_SPT = hdrTujuan
            Return True
        Finally
            da.Close()
            da.Dispose()
        End Try

    End Function

#Region " Behaviour "

    ''' <summary>
    ''' Runs off the UI thread. The induk and lampiran records are copied first, because the bukti
    ''' potong copy looks up each target lampiran by IdFormulir under the new SPT Id.
    ''' </summary>
    Private Sub ThreadCreateNewSpt(ByVal Param As ObjParam)
        Try
            Select Case Param.hdrTujuan.JnsSpt

                Case DataTemplate.HeaderSpt.UnifiedJnsSpt.Normal

                    Dim daInduk As New DataAccess.PPh42.IndukSpt(ACCESS_FILE_PATH)
                    Dim daLampiran As New DataAccess.PPh42.LampiranSpt(ACCESS_FILE_PATH)
                    Dim daBuktiPotong As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)

                    Try
                        daInduk.Open()
                        daInduk.CopyDataInduk(Param.hdrTujuan.Id, Param.hdrAwal.Id)

                        daLampiran.Open()
                        daLampiran.CopyDataLampiran(Param.hdrTujuan.Id, Param.hdrAwal.Id)

                        daBuktiPotong.Open()

                        ' Walks the earlier revision's lampiran list. For each one, it finds the
                        ' newly copied lampiran with the same IdFormulir and copies its B and A
                        ' slips from the old IdLampiran to the new Id.
                        Dim dtLmp As DataTable = daLampiran.GetListOfLampiranSpt(Param.hdrAwal.Id)
                        For Each dr As DataRow In dtLmp.Rows
                            Dim lmp As DataTemplate.PPh42.LampiranSpt = daLampiran.GetLampiranSpt(Param.hdrTujuan.Id, CStr(dr("IdFormulir")))
                            daBuktiPotong.CopyDataBuktiPotongB(lmp.Id, CStr(dr("IdLampiran")))
                            daBuktiPotong.CopyDataBuktiPotongA(lmp.Id, CStr(dr("IdLampiran")))

                            If dr("IdFormulir") = "2" Or dr("IdFormulir") = "13" Then 'Lampiran Deviden / Lampiran Deposito
                                'Detil
                                Dim dtDetail As DataTable = daBuktiPotong.GetListOfBpA(CStr(dr("IdLampiran")))
                                Dim dtDetailTujuan As DataTable = daBuktiPotong.GetListOfBpA(lmp.Id)
                                ' Detail rows are paired by position: source row i goes to target
                                ' row i. This needs both lists to come back in the same order, and
                                ' the target needs at least as many rows as the source.
                                For i As Integer = 0 To dtDetail.Rows.Count - 1
                                    daBuktiPotong.CopyDataDetilBuktiPotongA(CStr(dtDetailTujuan.Rows(i)("IdBp")), CStr(dtDetail.Rows(i)("IdBp")))
                                Next
                            End If

                        Next

                        ' The earlier revision's slips are made inactive only after every copy
                        ' succeeds; the Catch below makes them active again if anything fails.
                        daBuktiPotong.UpdateAllBpAInactive(Param.hdrAwal.Id)
                        daBuktiPotong.UpdateAllBpBInactive(Param.hdrAwal.Id)

                    Finally
                        daInduk.Close()
                        daInduk.Dispose()
                        daLampiran.Close()
                        daLampiran.Dispose()
                        daBuktiPotong.Close()
                        daBuktiPotong.Dispose()
                    End Try

                Case Else
                    Throw New Exception("Jenis SPT Tidak Dikenali !")
            End Select

            ' Raised on the worker thread; the handler moves to the UI thread itself.
            RaiseEvent OnProcessDone(Me, New System.EventArgs())

        Catch ex As Exception
            ExCreateCsv = ex
            ' The unfinished revision is deleted as Hapus SPT deletes one, and the earlier
            ' revision's slips are active again, so the same revision can be created once more.
            Dim daHeader As New DataAccess.HeaderSpt(ACCESS_FILE_PATH)
            Dim daBp As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
            Try
                daBp.Open()
                daBp.HapusAllBp(Param.hdrTujuan.Id)
                daBp.UpdateAllBpAActive(Param.hdrAwal.Id)
                daBp.UpdateAllBpBActive(Param.hdrAwal.Id)
                daHeader.Open()
                daHeader.HapusHeader(Param.hdrTujuan.Id)
            Catch exHapus As Exception
                ' The first error is the one shown.
            Finally
                daBp.Close()
                daBp.Dispose()
                daHeader.Close()
                daHeader.Dispose()
            End Try
            ' Raised only after the cleanup attempt, so the dialog reopens for input after the
            ' rollback has been tried.
            RaiseEvent OnProcessError(Me, New System.EventArgs())
        End Try
    End Sub

    Public Event OnProcessDone As System.EventHandler
    Private Sub ProcessDone(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.OnProcessDone
        doProcessDone()
    End Sub
    ''' <summary>
    ''' When called from the worker thread, the method re-invokes itself on the UI thread through
    ''' MyDelegate and waits there. The second pass takes the Else branch, which is where the
    ''' controls are changed.
    ''' </summary>
    Private Sub doProcessDone()
        If Me.InvokeRequired Then
            Dim d As New MyDelegate(AddressOf doProcessDone)
            Me.Invoke(d)
        Else
            FgResultCreateNewSpt = True
            FgDoneCreateNewSpt = True
            Button1.Enabled = True
            Label4.Text = ""
            ShowInfo("SPT berhasil dibuat !")
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Public Event OnProcessError As System.EventHandler
    Private Sub ProcessError(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.OnProcessError
        doProcessError()
    End Sub
    ''' <summary>
    ''' Uses the same marshalling as doProcessDone, but keeps the dialog open with the button
    ''' enabled, so the same request can be tried again after the shown error.
    ''' </summary>
    Private Sub doProcessError()
        If Me.InvokeRequired Then
            Dim d As New MyDelegate(AddressOf doProcessError)
            Me.Invoke(d)
        Else
            FgResultCreateNewSpt = False
            FgDoneCreateNewSpt = True
            Button1.Enabled = True
            Label4.Text = ""
            ShowError(ExCreateCsv)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' NumberOnly filters the typed key. Enter is turned into a Tab so focus moves to the next
    ''' field, and marking it handled stops the Enter from going further.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Only digits reach TextBox3, but an empty box still makes the CInt in CreateNewSPT throw.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        NumberOnly(e, False, False)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
            e.Handled = True
        End If
    End Sub

End Class
