' Shared helpers for the forms: module-level properties hold session state such as a file path,
' the user name, a ProfileWajibPajak, the current HeaderSpt, a debug flag and a Tarif set, and the
' functions validate dates, show dialogs, log errors, format and check NPWP numbers, format
' amounts and spell amounts in Indonesian words. The date checks take a string array in day,
' month, year order, and ValidasiTanggal can screen the parts before ValidasiTanggalBp or
' ValidasiTanggalSpt build a Date from them. IsNPWPValid, FormatRupiah and FormatPlainNumber route
' their exceptions to ShowError, which shows a dialog and appends to the same daily log that
' WriteError writes. TERBILANG splits an amount into three-digit groups and hands each one to
' ratusan.
Imports DataTemplate
Imports System.Text

Module Utility
    ''' <summary>
    ''' Members carry explicit values 0 to 3, so their integer form stays fixed if the members are
    ''' reordered.
    ''' </summary>
    Enum JenisSPT
        PPh42 = 0
        PPh15 = 1
        PPh22 = 2
        PPh23 = 3
    End Enum
    Friend Property RILIS_DATE = "14102021"
    ''' <summary>
    ''' Friend properties on a Module are reachable from anywhere in the assembly without
    ''' qualification, so every form reads and writes one shared copy of this session state.
    ''' </summary>
    Friend Property ACCESS_FILE_PATH As String
    Friend Property NAMA_PENGGUNA As String
    Friend Property PROFILE_WP As ProfileWajibPajak
    Friend Property SESSION_SPT As HeaderSpt
    ''' <summary>
    ''' When True, ShowError adds the stack trace to the dialog text; the log file gets the stack
    ''' trace either way.
    ''' </summary>
    Friend Property DEBUG_MODE As Boolean
    Friend Property TARIF42 As Tarif


    ''' <summary>
    ''' Builds one column per public property of the first item's runtime type, typed as that
    ''' property, then one row per item with values read by property name. An empty list makes First
    ''' throw InvalidOperationException, so callers need at least one element.
    ''' </summary>
    Public Function Convert(list As System.Collections.Generic.List(Of DataTemplate.PPh42.DetilBuktiPotongA)) As DataTable
        Dim dt As New DataTable()
        Dim props As System.Reflection.PropertyInfo() = list.First().[GetType]().GetProperties()

        For Each prop As System.Reflection.PropertyInfo In props
            dt.Columns.Add(prop.Name, prop.PropertyType)
        Next prop

        For Each item As DataTemplate.PPh42.DetilBuktiPotongA In list
            Dim row As DataRow = dt.NewRow()
            For Each prop As System.Reflection.PropertyInfo In props
                ' The property is looked up again on each item's own type, so every item must
                ' expose a property with each column's name; otherwise pi is Nothing and GetValue
                ' fails.
                Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(prop.Name)
                row(prop.Name) = pi.GetValue(item, Nothing)
            Next prop
            dt.Rows.Add(row)
        Next item
        Return dt
    End Function

    ''' <summary>
    ''' Maps 1 to 12 to Indonesian month names; any other value, including 0 or a negative, gives an
    ''' empty string rather than an error.
    ''' </summary>
    Public Function GetBulan(bulan As Integer) As String
        Select Case bulan
            Case 1
                Return "Januari"
            Case 2
                Return "Februari"
            Case 3
                Return "Maret"
            Case 4
                Return "April"
            Case 5
                Return "Mei"
            Case 6
                Return "Juni"
            Case 7
                Return "Juli"
            Case 8
                Return "Agustus"
            Case 9
                Return "September"
            Case 10
                Return "Oktober"
            Case 11
                Return "November"
            Case 12
                Return "Desember"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Checks that the day, month and year strings at indexes 0, 1 and 2 form a possible calendar
    ''' date. Each part goes through CInt, so a non-numeric part throws InvalidCastException to the
    ''' caller instead of returning False.
    ''' </summary>
    Public Function ValidasiTanggal(tanggal As String()) As Boolean
        If CInt(tanggal(0)) <= 0 Then
            Return False
        End If

        If CInt(tanggal(1)) <= 0 Then
            Return False
        End If
        If CInt(tanggal(1)) > 12 Then
            Return False
        End If
        If CInt(tanggal(2)) <= 0 Then
            Return False
        End If

        ' Any year divisible by 4 allows 29 days in month 2 and every other year allows 28, so
        ' year 2024 gives 29 and year 2023 gives 28.
        Dim jumlahHariMax As Integer = 28
        If CInt(tanggal(2)) Mod 4 = 0 Then
            jumlahHariMax = 29
        End If

        ' Months outside 1 to 12 were rejected above, so each reachable month has a case and the
        ' final True means the day fits that month's length.
        Select Case CInt(tanggal(1))
            Case 1
                If CInt(tanggal(0)) > 31 Then
                    Return False
                End If
            Case 2
                If CInt(tanggal(0)) > jumlahHariMax Then
                    Return False
                End If
            Case 3
                If CInt(tanggal(0)) > 31 Then
                    Return False
                End If
            Case 4
                If CInt(tanggal(0)) > 30 Then
                    Return False
                End If
            Case 5
                If CInt(tanggal(0)) > 31 Then
                    Return False
                End If
            Case 6
                If CInt(tanggal(0)) > 30 Then
                    Return False
                End If
            Case 7
                If CInt(tanggal(0)) > 31 Then
                    Return False
                End If
            Case 8
                If CInt(tanggal(0)) > 31 Then
                    Return False
                End If
            Case 9
                If CInt(tanggal(0)) > 30 Then
                    Return False
                End If
            Case 10
                If CInt(tanggal(0)) > 31 Then
                    Return False
                End If
            Case 11
                If CInt(tanggal(0)) > 30 Then
                    Return False
                End If
            Case 12
                If CInt(tanggal(0)) > 31 Then
                    Return False
                End If
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Accepts the date only if it falls on or after day 1 of month masa in year tahun; with masa 3
    ''' and tahun 2021, any day in month 2 of 2021 is rejected. The Date constructor throws on an
    ''' impossible day or month, so the parts should pass ValidasiTanggal first.
    ''' </summary>
    Public Function ValidasiTanggalBp(tanggal As String(), masa As Integer, tahun As Integer) As Boolean
        Dim tglInput As New Date(tanggal(2), tanggal(1), tanggal(0))
        Dim periodeRevisi As New Date(tahun, masa, 1)

        If tglInput < periodeRevisi Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Requires the date to fall on or after day 1 of the month after masa, so a date inside month
    ''' masa itself fails; masa 12 with tahun 2021 moves the boundary to month 1 of 2022.
    ''' </summary>
    Public Function ValidasiTanggalSpt(tanggal As String(), masa As Integer, tahun As Integer) As Boolean
        Dim tglInput As New Date(tanggal(2), tanggal(1), tanggal(0))
        Dim periodeRevisi As New Date(tahun, masa, 1)

        ' December rolls into January of the next year because New Date with month 13 would throw.
        If masa = 12 Then
            tahun += 1
            masa = 1
        Else
            masa += 1
        End If

        periodeRevisi = New Date(tahun, masa, 1)

        If tglInput < periodeRevisi Then
            Return False
        End If
        Return True
    End Function


    ''' <summary>
    ''' Gives True only for masa 3 through 11 in tahun 2020; every other combination returns False.
    ''' </summary>
    Public Function ValidasiTanggalCov(tanggal As String(), masa As Integer, tahun As Integer) As Boolean
        If masa >= 3 And masa < 12 And tahun = 2020 Then
            Return True
        ElseIf tahun > 21 Then
            Return False
        End If
        Return False
    End Function


    ''' <summary>
    ''' Button2 is the default, so pressing Enter answers No.
    ''' </summary>
    Friend Function ShowConfirmYesNo(msg As String) As DialogResult
        Return MessageBox.Show(msg, "Konfirmasi", MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question,
                               MessageBoxDefaultButton.Button2)
    End Function

    ''' <summary>
    ''' Appends a timestamped message line and the stack trace to a Logs folder under the
    ''' application directory, in a file named E_ plus a four-digit year, two-digit month and
    ''' two-digit day with extension .log, so one file per day collects every entry. The folder is
    ''' created on first use, and any failure while logging is swallowed so the caller never sees a
    ''' second exception.
    ''' </summary>
    Friend Sub WriteError(ex As Exception)
        Try
            Dim path As String = My.Application.Info.DirectoryPath & "\Logs"
            If Not IO.Directory.Exists(path) Then
                IO.Directory.CreateDirectory(path)
            End If
            Dim logFileName As String = "E_" & Today.Year.ToString().PadLeft(4, "0"c) & Today.Month.ToString().PadLeft(2, "0"c) & Today.Day.ToString().PadLeft(2, "0"c) & ".log"
            ' The True argument appends, so entries written earlier the same day are kept.
            Dim w As New IO.StreamWriter(path & "\" & logFileName, True, System.Text.Encoding.UTF8)
            w.WriteLine(DateTime.Now.ToString & " : " & ex.Message)
            w.WriteLine(ex.StackTrace)
            w.Close()
        Catch ex2 As Exception
            '-- maklum dah error di dalam catch, langsung gak jalanin fungsi ShowError 
        End Try
    End Sub

    ''' <summary>
    ''' The dialog comes before the logging inside the same Try, so if showing it throws, the log
    ''' entry is skipped; otherwise it writes the same entry WriteError would.
    ''' </summary>
    Friend Sub ShowError(ex As Exception)
        Try
            If DEBUG_MODE Then
                MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            Dim path As String = My.Application.Info.DirectoryPath & "\Logs"
            If Not IO.Directory.Exists(path) Then
                IO.Directory.CreateDirectory(path)
            End If
            Dim logFileName As String = "E_" & Today.Year.ToString().PadLeft(4, "0"c) & Today.Month.ToString().PadLeft(2, "0"c) & Today.Day.ToString().PadLeft(2, "0"c) & ".log"
            Dim w As New IO.StreamWriter(path & "\" & logFileName, True, System.Text.Encoding.UTF8)
            w.WriteLine(DateTime.Now.ToString & " : " & ex.Message)
            w.WriteLine(ex.StackTrace)
            w.Close()
        Catch ex2 As Exception
            '-- maklum dah error di dalam catch, langsung gak jalanin fungsi ShowError 
        End Try
    End Sub

    Friend Sub ShowInfo(msg As String)
        MessageBox.Show(msg, "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Friend Sub ShowWarning(msg As String)
        MessageBox.Show(msg, "Perhatian", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    Friend Function FormatNpwp(npwp As String) As String
        Return Strings.Left(npwp, 2) & "." & Mid(npwp, 3, 3) & "." & Mid(npwp, 6, 3) & "." &
                                     Strings.Mid(npwp, 9, 1) & "-" & Strings.Mid(npwp, 10, 3) & "." & Strings.Mid(npwp, 13, 3)
    End Function

    Friend Function RemoveFormatNpwp(npwp As String) As String
        Return Replace(Replace(Replace(npwp, ".", ""), ",", ""), "-", "")
    End Function

    ''' <summary>
    ''' Strips the separators first, then keeps at most 15 characters.
    ''' </summary>
    Friend Function Npwp9(npwp As String) As String
        Return Left(RemoveFormatNpwp(npwp), 15)
    End Function

    ''' <summary>
    ''' Validates with a weighted check digit: digits 1, 3, 5 and 7 count as they are, digits 2, 4,
    ''' 6 and 8 are doubled, and the sum is reduced and compared against digit 9.
    ''' </summary>
    Public Function IsNPWPValid(_npwp9 As String, Optional nama_form As String = "", Optional nama_event As String = "") As Boolean
        Try
            _npwp9 = RemoveFormatNpwp(_npwp9).Trim()

            ' Or evaluates both sides; a length under 9 or a non-numeric string after the
            ' separators are stripped rejects the input.
            If _npwp9.Length < 9 Or Not IsNumeric(_npwp9) Then
                Return False
            End If

            ' Numbers starting with 240 pass without the checksum.
            If Left(_npwp9, 3) = "240" Then
                Return True
            End If

            If Left(_npwp9, 15) = "000000000000000" Then
                Return True
            End If

            Dim digit1 As Integer = CInt(_npwp9.Substring(0, 1))
            Dim digit2 As Integer = CInt(_npwp9.Substring(1, 1)) * 2
            System.Console.WriteLine(digit2)
            Dim digit3 As Integer = CInt(_npwp9.Substring(2, 1))
            Dim digit4 As Integer = CInt(_npwp9.Substring(3, 1)) * 2
            Dim digit5 As Integer = CInt(_npwp9.Substring(4, 1))
            Dim digit6 As Integer = CInt(_npwp9.Substring(5, 1)) * 2
            Dim digit7 As Integer = CInt(_npwp9.Substring(6, 1))
            Dim digit8 As Integer = CInt(_npwp9.Substring(7, 1)) * 2

            ' Doubling gives 0 to 18, and subtracting 9 folds values above 9 into one digit, so 7
            ' doubled is 14 and becomes 5.
            If digit2 > 9 Then
                digit2 = digit2 - 9
            End If

            If digit4 > 9 Then
                digit4 = digit4 - 9
            End If

            If digit6 > 9 Then
                digit6 = digit6 - 9
            End If

            If digit8 > 9 Then
                digit8 = digit8 - 9
            End If

            Dim jumlah As Integer = digit1 + digit2 + digit3 + digit4 + digit5 + digit6 + digit7 + digit8
            ' Reduces the sum to 1 to 10 rather than 0 to 9, so a multiple of 10 yields check
            ' digit 0: a sum of 20 stops at 10, and 10 minus 10 is 0. For 012345678 the weighted
            ' digits 0, 2, 2, 6, 4, 1, 6, 5 sum to 26, which reduces to 6 and expects 4, so the
            ' trailing 8 fails.
            Do While jumlah > 10
                jumlah -= 10
            Loop
            jumlah = 10 - jumlah

            ' The Integer is compared with a one-character String through implicit conversion.
            If jumlah <> _npwp9.Substring(8, 1) Then
                Return False
            End If

            Return True
        Catch ex As Exception
            ' Any exception is shown and logged through ShowError, and the number is reported as
            ' invalid.
            ShowError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Replaces each apostrophe with a space; input that is blank after trimming returns an empty
    ''' string.
    ''' </summary>
    Public Function AddQuoteOnSql(str As String) As String
        If str.Trim = "" Then
            Return ""
        Else
            Return Replace(str, "'", " ")
        End If
    End Function

    ''' <summary>
    ''' Formats an amount string with digit grouping and shows negatives in parentheses, so -1234567
    ''' and (1234567) both become (1,234,567) in a culture that groups with commas; canComma keeps
    ''' two decimals instead of none.
    ''' </summary>
    Public Function FormatRupiah(str As String, Optional canComma As Boolean = False) As String
        Dim StartSymbol As String = ""
        Dim EndSymbol As String = ""

        Try
            If str = "" Then
                ' Returning 0 from a String function converts it to "0".
                Return 0
            End If

            If (Mid(str, 1, 1) = "(") Then
                str = Mid(str, 2, str.Length - 2)
                StartSymbol = "("
                EndSymbol = ")"
            ElseIf (Mid(str, 1, 1) = "-") Then
                ' Removes every minus sign, then Mid from position 2 drops the one put back at the
                ' front, leaving bare digits for the parentheses to wrap.
                str = "-" & Replace(str, "-", "")
                str = Mid(str, 2, str.Length)
                StartSymbol = "("
                EndSymbol = ")"
            End If
            ' Zero returns before wrapping, so (0) and -0 both give 0 without parentheses.
            If str = "0" Then
                Return "0"
            End If

            If canComma Then
                str = FormatNumber(str, 2, TriState.UseDefault, TriState.UseDefault, TriState.True)
            Else
                str = FormatNumber(str, 0, TriState.UseDefault, TriState.UseDefault, TriState.True)
            End If

            Return StartSymbol & str & EndSymbol

        Catch ex As Exception
            ' Text that FormatNumber cannot parse shows and logs the error, and the result is "0".
            ShowError(ex)
            Return "0"
        End Try
    End Function

    ''' <summary>
    ''' Turns a displayed amount back into a plain number string: parentheses become a leading minus
    ''' before FormatNumber runs without grouping, so 1,234 gives 1234 in a comma-grouping culture,
    ''' and canComma rounds to two decimals.
    ''' </summary>
    Public Function FormatPlainNumber(str As String, Optional canComma As Boolean = False) As String
        Try
            If str.Trim = "" Then
                Return "0"
            End If
            If (Mid(str, 1, 1) = "(") Then
                str = "-" & Mid(str, 2, str.Length - 2)
            End If
            If canComma Then
                str = FormatNumber(str, 2, TriState.UseDefault, TriState.UseDefault, TriState.False)
            Else
                str = FormatNumber(str, 0, TriState.UseDefault, TriState.UseDefault, TriState.False)
            End If

            Return str
        Catch ex As Exception
            ShowError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Used from KeyPress handlers: setting Handled drops any key other than a digit or Backspace,
    ''' with '-' also let through when canMin is set and ',' when canComma is set.
    ''' </summary>
    Public Sub NumberOnly(e As System.Windows.Forms.KeyPressEventArgs, Optional canMin As Boolean = False, Optional canComma As Boolean = False)
        If canMin Then
            If canComma Then
                If (Not Char.IsDigit(e.KeyChar) And e.KeyChar <> ControlChars.Back) And e.KeyChar <> "-"c And e.KeyChar <> ","c Then
                    e.Handled = True
                End If
            Else
                If (Not Char.IsDigit(e.KeyChar) And e.KeyChar <> ControlChars.Back) And e.KeyChar <> "-"c Then
                    e.Handled = True
                End If
            End If
        Else
            If canComma Then
                If (Not Char.IsDigit(e.KeyChar) And e.KeyChar <> ControlChars.Back) And e.KeyChar <> ","c Then
                    e.Handled = True
                End If
            Else
                If (Not Char.IsDigit(e.KeyChar) And e.KeyChar <> ControlChars.Back) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Truncates to whole thousands through the string form of the whole part. For example,
    ''' 1234567.5 gives 1234000; three characters or fewer give 0.
    ''' </summary>
    Public Function RibuanPenuh(rp As Double) As Double
        ' Fix truncates toward zero before the string is cut, so -1234.9 becomes -1234 and then
        ' -1000.
        Dim str As String = CStr(Fix(rp))
        If str.Length > 3 Then
            str = Mid(str, 1, str.Length - 3) + "000"
        Else
            str = "0"
        End If
        Return CDbl(str)
    End Function

    ''' <summary>
    ''' Builds an 8-character code by drawing positions from the letters-and-digits string, with a
    ''' new Random for each call.
    ''' </summary>
    Public Function GenerateRandomString() As String
        Dim rstring As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
        Dim rnd As New Random
        Dim Sb As New Text.StringBuilder

        For i As Integer = 1 To 8
            Dim startpos As Integer = rnd.Next(0, 35)
            Sb.Append(rstring.Substring(startpos, 1))
        Next
        Return Sb.ToString
    End Function

    ''' <summary>
    ''' Spells a non-negative amount in uppercase Indonesian ending with RUPIAH: a negative gives an
    ''' empty string, 0 gives NOL, and 10^15 or more gives NILAI TERLALU BESAR. Three-digit groups
    ''' are taken from trillions down to thousands, each spelled by ratusan and followed by its
    ''' scale word, and the remainder below 1000 goes last.
    ''' </summary>
    Public Function TERBILANG(x As Double) As String
        Dim Nomor(5)
        Dim t As String
        Dim b As Integer
        Dim y As Double
        Nomor(1) = "RIBU "
        Nomor(2) = "JUTA "
        Nomor(3) = "MILYAR "
        Nomor(4) = "TRILYUN "
        ' True only when x is below 2000, which lets a thousands group of 1 keep SE, so the result
        ' starts SERIBU instead of SATU RIBU.
        Dim flagTagihan1 As Boolean
        If x < 0 Then
            Return ""
        ElseIf x = 0 Then
            Return "NOL"
        ElseIf x < 2000 Then
            flagTagihan1 = True
        End If
        TERBILANG = ""
        If x >= 1000000000000000 Then
            Return "NILAI TERLALU BESAR"
        Else
            b = 4
            ' For 2500, b = 1 gives y = 2 and adds DUA RIBU, x drops to 500, ratusan turns that
            ' into LIMA RATUS, and the result is DUA RIBU LIMA RATUS RUPIAH.
            Do While (b >= 1)
                y = Int(x / (10 ^ (3 * b)))
                If y > 0 Then
                    t = ratusan(y, flagTagihan1)
                    TERBILANG = TERBILANG & t & Nomor(b)
                End If
                ' Removing the group just spelled leaves only the lower digits for the next,
                ' smaller scale.
                x = x - y * (10 ^ (3 * b))
                b = b - 1
            Loop
            TERBILANG = TERBILANG + ratusan(x, False)
            TERBILANG = TERBILANG + "RUPIAH"
        End If
    End Function

    ''' <summary>
    ''' Spells 0 to 999 with SE for a leading one, so 100 gives SERATUS and 10 gives SEPULUH;
    ''' hundreds are handled before tens.
    ''' </summary>
    Public Function ratusan(y As Double, flag As Boolean) As String
        Dim Nomor(9)
        Nomor(1) = "SE"
        Nomor(2) = "DUA "
        Nomor(3) = "TIGA "
        Nomor(4) = "EMPAT "
        Nomor(5) = "LIMA "
        Nomor(6) = "ENAM "
        Nomor(7) = "TUJUH "
        Nomor(8) = "DELAPAN "
        Nomor(9) = "SEMBILAN "
        Dim t As String
        Dim u As Integer
        Dim Base(2)
        Base(1) = "PULUH "
        Base(2) = "RATUS "
        ratusan = ""
        Dim v As Double
        For u = 2 To 1 Step -1
            v = Int(y / (10 ^ u))
            If v > 0 Then
                t = Nomor(v)
                ' A tens digit of 1 ends the group here: a units digit from 1 to 9 switches the
                ' suffix to BELAS, so 15 gives LIMA BELAS, 11 gives SEBELAS and 115 gives SERATUS
                ' LIMA BELAS, while a units digit of 0 maps Nomor(0) to SE for SEPULUH. Returning
                ' early skips the units step below.
                If (u = 1 And v = 1) Then
                    y = y - v * (10 ^ u)
                    If y >= 1 Then
                        Base(u) = "BELAS "
                    Else : Nomor(y) = "SE"
                    End If
                    ratusan = ratusan & Nomor(y) & Base(u)
                    Return ratusan
                End If
                ratusan = ratusan & t & Base(u)
            End If
            y = y - v * (10 ^ u)
        Next
        ' Unless the flag is set, a lone unit of 1 reads SATU, so 101 gives SERATUS SATU; a units
        ' digit of 0 hits the unset Nomor(0) and adds nothing.
        If flag = False Then
            Nomor(1) = "SATU "
        End If
        ratusan = ratusan & Nomor(y)
    End Function

End Module
