' Draws a one-page tax return form filled with fixed sample values and shows it in a print preview
' window. Each button handler calls a Prepare function. That function returns a PrintDocument
' whose PrintPage event is wired to one of the two drawing routines. The handler then opens a
' non-modal preview as an MDI child of Main, and the preview raises PrintPage so the routine can
' paint the page with GDI+ at fixed coordinates. Both Prepare functions set the same F4 paper and
' margins, and every hard-coded x and y is measured from the sheet's top-left corner, not from the
' margins. The second routine is a reduced variant that adds a logo and corner marks and repeats
' one block of the full form.
Imports System.IO
Imports System.Drawing.Printing

Public Class ContohPrint

#Region " Subs and Functions "

    ''' <summary>
    ''' Show returns at once, so PrintIndukPPh42 runs when the preview renders the page, not inside
    ''' this handler.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Doc As PrintDocument = PrepareIndukPPh42()

        Dim previewDlg As New MyPrintPreviewDialog
        ' This is the window size in pixels and has no effect on the printed layout.
        previewDlg.ClientSize = New System.Drawing.Size(640, 480)
        previewDlg.UseAntiAlias = True
        previewDlg.Document = Doc
        ' Main is the MDI container, so the preview opens as a child window inside it.
        previewDlg.MdiParent = Main
        previewDlg.Show()
    End Sub

    ''' <summary>
    ''' All values printed come from literals in PrintIndukPPh42, so the returned document carries
    ''' only its handler and page settings.
    ''' </summary>
    Private Function PrepareIndukPPh42() As PrintDocument
        Dim Doc As New PrintDocument
        ' The handler is the only code that draws on the page, so without it the document would
        ' print blank.
        AddHandler Doc.PrintPage, AddressOf PrintIndukPPh42
        Doc.DefaultPageSettings.Color = False

        ' PaperSize dimensions are in hundredths of an inch, so 850 x 1300 is an 8.5 x 13 inch
        ' sheet.
        Doc.DefaultPageSettings.PaperSize = New Drawing.Printing.PaperSize("F4", 850, 1300)
        ' These are left 100, right 105, top 47 and bottom 150. The frames below run from x = 100
        ' to x = 745, which is 850 − 100 − 105 = 645 units, so the form fills exactly the
        ' printable width.
        Doc.DefaultPageSettings.Margins = New Drawing.Printing.Margins(100, 105, 47, 150)
        PrepareIndukPPh42 = Doc
    End Function

    ''' <summary>
    ''' Paints the full form on a single page: the header, the part A identity boxes, the part B
    ''' table of amount rows, and empty frames for parts C and D. Coordinates are absolute, in the
    ''' printer Graphics' default unit of a hundredth of an inch. Moving any frame therefore means
    ''' shifting every string and box inside it by the same offset.
    ''' </summary>
    Private Sub PrintIndukPPh42(ByVal sender As Object, _
                    ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            Dim fntBrutto1 As New Font("Arial", 4, FontStyle.Bold)
            Dim fntBrutto2 As New Font("Arial", 5, FontStyle.Bold)
            Dim fntBrutto3 As New Font("Arial", 6, FontStyle.Bold)

            ' Of the bold fonts, fntBrutto11 (7 pt) is the one used for titles and section
            ' headings. The regular fntBrutto11_ (7 pt) is used for field labels and values.
            Dim fntBrutto11 As New Font("Arial", 7, FontStyle.Bold)
            Dim fntBrutto111 As New Font("Arial", 8, FontStyle.Bold)
            Dim fntBrutto1111 As New Font("Arial", 9, FontStyle.Bold)
            Dim fntBrutto11111 As New Font("Arial", 10, FontStyle.Bold)
            Dim fntBrutto111111 As New Font("Arial", 14, FontStyle.Bold)
            Dim fntBrutto111111f As New Font("Arial", 28, FontStyle.Bold)

            Dim fntBrutto1_ As New Font("Arial", 4)
            Dim fntBrutto2_ As New Font("Arial", 5)
            Dim fntBrutto3_ As New Font("Arial", 6)

            Dim fntBrutto11_ As New Font("Arial", 7)
            Dim fntBrutto111_ As New Font("Arial", 8)
            Dim fntBrutto11111_ As New Font("Arial", 10)

            ' pnGGtop draws the 2-unit outer frames and thick header lines. pnGG draws the 1-unit
            ' inner lines and the character boxes.
            Dim pnGGtop As New Pen(Brushes.Black, 2)
            Dim pnGG As New Pen(Brushes.Black, 1)
            Dim pnG As New Pen(Brushes.LightGray, 1)
            Dim pnE As New Pen(Brushes.Black, 0)

            ' This format centres text only vertically, so text stays at the left of its
            ' rectangle; it is used for the description text in part B.
            Dim strFormatK As New StringFormat
            strFormatK.LineAlignment = StringAlignment.Center
            ' With DirectionRightToLeft and the default Near alignment, text is pushed to the
            ' right edge of its rectangle, which right-aligns the money columns.
            Dim strFormatR As New StringFormat
            strFormatR.FormatFlags = StringFormatFlags.DirectionRightToLeft
            strFormatR.LineAlignment = StringAlignment.Center
            ' Centring both ways puts one character in the middle of each entry box.
            Dim strFormat As New StringFormat
            strFormat.Alignment = StringAlignment.Center
            strFormat.LineAlignment = StringAlignment.Center

            ' These repeat the paper and margin values set in PrepareIndukPPh42, so the page
            ' settings seen here match the layout constants below.
            e.PageSettings.PaperSize = New Drawing.Printing.PaperSize("F4", 850, 1300)
            e.PageSettings.Margins = New Drawing.Printing.Margins(100, 105, 47, 150)

            'Print Header.
            e.Graphics.DrawLine(pnGGtop, 100, 60, 100 + 645, 60)    'garis atas

            ' The thick lines at y = 60, 155 and 205 and the vertical dividers at x = 100, 280,
            ' 585 and 745 split the header into left, centre and right cells. The thin lines at y
            ' = 100 and y = 185 subdivide only the centre cell (x = 280 to 585).
            e.Graphics.DrawLine(pnGG, 100 + 180, 100, 100 + 485, 100)    'garis tengah tunggal

            e.Graphics.DrawLine(pnGGtop, 100, 60 + 95, 100 + 645, 60 + 95)          'garis bawah 1
            e.Graphics.DrawLine(pnGG, 100 + 180, 100 + 85, 100 + 485, 100 + 85)    'garis tengah kembaran

            e.Graphics.DrawLine(pnGGtop, 100, 60 + 145, 100 + 645, 60 + 145)          'garis bawah 2

            e.Graphics.DrawLine(pnGGtop, 100, 60, 100, 60 + 145)    'garis kiri
            e.Graphics.DrawLine(pnGGtop, 100 + 180, 60, 100 + 180, 60 + 145)    'garis 1
            e.Graphics.DrawLine(pnGGtop, 100 + 485, 60, 100 + 485, 60 + 145)    'garis 2
            e.Graphics.DrawLine(pnGGtop, 100 + 645, 60, 100 + 645, 60 + 145)    'garis kanan


            'Print Kiri Atas' 
            e.Graphics.DrawString("SURAT PEMBERITAHUAN (SPT) MASA", fntBrutto11, Brushes.Black, New PointF(100 + 230, 60 + 10))  'judul di barisan tengah
            ' Header text is placed at fixed offsets from the origin (100, 60) rather than
            ' measured from string widths, so changing a font size or wording needs the x offset
            ' adjusted by hand.
            e.Graphics.DrawString("PAJAK PENGHASILAN FINAL PASAL 4 AYAT (2)", fntBrutto11, Brushes.Black, New PointF(100 + 205, 60 + 25))  'judul di barisan tengah
            e.Graphics.DrawString("KEMENTERIAN KEUANGAN RI", fntBrutto11, Brushes.Black, New PointF(100 + 15, 60 + 70))  'utk Kemenkeu1 di barisan KIRI_garis PERTAMA
            e.Graphics.DrawString("DIREKTORAT JENDERAL PAJAK", fntBrutto11, Brushes.Black, New PointF(100 + 10, 60 + 80))  'utk Kemenkeu2 di barisan KIRI_garis PERTAMA
            e.Graphics.DrawString("Formulir ini digunakan untuk melaporkan", fntBrutto11, Brushes.Black, New PointF(100 + 230, 60 + 50))
            e.Graphics.DrawString("Pemotongan/Pemungutan", fntBrutto11, Brushes.Black, New PointF(100 + 270, 60 + 65))
            e.Graphics.DrawString("Pajak Penghasilan Final Pasal 4 Ayat (2)", fntBrutto11, Brushes.Black, New PointF(100 + 235, 60 + 80))

            e.Graphics.DrawString("Masa Pajak", fntBrutto11, Brushes.Black, New PointF(100 + 60, 60 + 100))    'Masa Pajak
            ' The string holds seven characters, one per box.
            Dim txtMasaPajak As String = "10/2018" 'dummy
            Dim wBiruk As Integer = 17
            Dim y As Integer
            ' Draws a 17 × 13 box for each character, starting at x = 125. At y = 2 the box is
            ' skipped, so the third character, the separator, is printed in open space between the
            ' two groups of boxes. For example, y = 3 gives a box at x = 125 + 3 × 17 = 176
            ' holding the fourth character.
            For y = 0 To 6
                Dim rcBiruk1 As New Rectangle(125 + y * wBiruk, 60 + 110, wBiruk, 13)
                If y <> 2 Then
                    e.Graphics.DrawRectangle(pnGG, rcBiruk1)
                End If
                e.Graphics.DrawString(Mid(txtMasaPajak, y + 1, 1), fntBrutto11, Brushes.Black, rcBiruk1, strFormat)
            Next

            e.Graphics.DrawString("Bacalah petunjuk pengisian sebelum mengisi formulir ini", fntBrutto11, Brushes.Black, New PointF(100 + 195, 60 + 108))  'Keterangan kanan
            ' This is the checkbox for the normal return, marked by drawing "x" centred inside it;
            ' the second box at x = 430 is left unmarked.
            Dim rcBixan As New Rectangle(100 + 195, 60 + 128, 18, 15)
            e.Graphics.DrawRectangle(pnGG, rcBixan)
            e.Graphics.DrawString("SPT Normal", fntBrutto11, Brushes.Black, New PointF(100 + 216, 60 + 130))  'Keterangan kanan
            'x
            e.Graphics.DrawString("x", fntBrutto11, Brushes.Black, rcBixan, strFormat)
            ' This box uses an absolute x of 430 (right edge 448), while its label starts at 100 +
            ' 355 = 455, leaving a 7-unit gap.
            Dim rcBixat As New Rectangle(430, 60 + 128, 18, 15)
            e.Graphics.DrawRectangle(pnGG, rcBixat)
            e.Graphics.DrawString("SPT Pembetulan Ke-", fntBrutto11, Brushes.Black, New PointF(100 + 355, 60 + 130))  'Keterangan kanan:Ke-

            e.Graphics.DrawString("BAGIAN A. IDENTITAS PEMOTONG PAJAK", fntBrutto11, Brushes.Black, New PointF(100 + 10, 60 + 155))  'bagian A


            ' The part A frame spans y = 230 to 300, and its field rows sit 15 units apart at y =
            ' 235, 250, 265 and 280.
            Dim rcRec11 As New Rectangle(100, 230, 645, 70)             '100+Revisi, Y entry
            e.Graphics.DrawRectangle(pnGGtop, rcRec11)      'luar
            e.Graphics.DrawString("1.  NPWP", fntBrutto11_, Brushes.Black, New PointF(100 + 15, 230 + 5))   'NPWP
            ' This is the width of every character box in part A.
            Dim wRec11KpKotak As Integer = 17
            Dim cx1 As Integer = 0
            ' Draws 15 boxes for a 15-character number across 20 slots, leaving slots 2, 6, 10, 12
            ' and 16 empty so the characters are grouped 2-3-3-1-3-3. cx1 counts only the boxes
            ' actually drawn, so it indexes the string independently of y. For example, at y = 3
            ' cx1 is 2 and the third character is printed.
            For y = 0 To 19
                ' The Double 192.7 + y × 17 is rounded to Integer for the Rectangle, so y = 0
                ' gives x = 193 and y = 1 gives x = 210.
                Dim rcRec11Kp As New Rectangle(192.7 + y * wRec11KpKotak, 230 + 5, wRec11KpKotak, 13)                'entry kotak NPWP
                e.Graphics.DrawRectangle(pnGG, rcRec11Kp)
                ' PadRight(15) keeps Mid in range for all 15 drawn boxes even if the value were
                ' shorter. Mid past the end returns an empty string, which leaves that box blank.
                e.Graphics.DrawString(Mid("010000008100000".PadRight(15, " "), cx1 + 1, 1), fntBrutto11_, Brushes.Black, rcRec11Kp, strFormat)   'print: "010.000.008.100.000" (id)

                ' Bumping y inside the For loop makes Next skip the following slot, which is what
                ' creates the gaps. Without this line the 15 characters would fill 15 contiguous
                ' boxes, followed by five empty ones.
                If y = 1 Or y = 5 Or y = 9 Or y = 11 Or y = 15 Then y = y + 1
                cx1 = cx1 + 1
            Next

            e.Graphics.DrawString("2.  Nomor ID", fntBrutto11_, Brushes.Black, New PointF(100 + 15, 230 + 20))    'no id
            ' There are 20 boxes but the text is padded only to 19, so the 20th box gets an empty
            ' string from Mid and stays blank.
            For y = 0 To 19
                Dim rcRec12 As New Rectangle(192.7 + y * wRec11KpKotak, 230 + 20, wRec11KpKotak, 13)
                e.Graphics.DrawRectangle(pnGG, rcRec12)
                e.Graphics.DrawString(Mid("Nomor KTP".PadRight(19, " "), y + 1, 1), fntBrutto11_, Brushes.Black, rcRec12, strFormat)   'print: nomor ktp
            Next

            e.Graphics.DrawString("3.  Kode Identitas", fntBrutto11_, Brushes.Black, New PointF(100 + 450, 230 + 20))    'kodeid
            ' This single box sits at slot 26: x = 192.7 + 26 × 17 = 634.7, rounded to 635. It
            ' shares the row of the ID boxes, which stop at slot 19, and lies to the right of the
            ' "3." label at x = 550.
            Dim rcRec13 As New Rectangle(192.7 + 26 * wRec11KpKotak, 230 + 20, wRec11KpKotak, 13)
            e.Graphics.DrawRectangle(pnGG, rcRec13)
            ' The two-character code is drawn centred in a box one character wide.
            e.Graphics.DrawString("01", fntBrutto11_, Brushes.Black, rcRec13, strFormat)   'print: kode identitas

            e.Graphics.DrawString("4.  Nama", fntBrutto11_, Brushes.Black, New PointF(100 + 15, 230 + 35))    'nama
            ' There are 32 boxes and the name is padded to 31, so the last box stays blank for
            ' short names. Characters past the 32nd are never drawn, because Mid reads only
            ' positions 1 to 32.
            For y = 0 To 31
                Dim rcRec14 As New Rectangle(192.7 + y * wRec11KpKotak, 230 + 35, wRec11KpKotak, 13)
                e.Graphics.DrawRectangle(pnGG, rcRec14)
                e.Graphics.DrawString(Mid("Nama Wajib Pajak".PadRight(31, " "), y + 1, 1), fntBrutto11_, Brushes.Black, rcRec14, strFormat)   'print: nama wajib pajak
            Next

            e.Graphics.DrawString("5.  Alamat", fntBrutto11_, Brushes.Black, New PointF(100 + 15, 230 + 50))    'alamat
            ' This uses the same 32-box layout one row lower, at y = 280.
            For y = 0 To 31
                Dim rcRec14 As New Rectangle(192.7 + y * wRec11KpKotak, 230 + 50, wRec11KpKotak, 13)
                e.Graphics.DrawRectangle(pnGG, rcRec14)
                e.Graphics.DrawString(Mid("Alamat Wajib Pajak".PadRight(31, " "), y + 1, 1), fntBrutto11_, Brushes.Black, rcRec14, strFormat)   'print: alamat wajib pajak
            Next

            'Bagian B
            e.Graphics.DrawString("BAGIAN B. OBJEK PAJAK", fntBrutto11, Brushes.Black, New PointF(100 + 10, 230 + 75))  'bagianB
            ' This grey band covers the part B column headings from y = 320 to 362. The lines
            ' drawn later at y = 350 and 362 split it into heading rows.
            Dim rcRec21 As New Rectangle(100, 320, 645, 42)             '100+Revisi, Y baris harga, tinggi
            e.Graphics.FillRectangle(Brushes.DarkGray, rcRec21)      'luar

            'Total Seluruhnya
            Dim rcRec22 As New Rectangle(450, 360, 295, 30)             '100+Revisi, Y baris harga
            ' This grey block spans y = 360 to 390 across the three amount columns (x = 450 to
            ' 745), above the first group of rows.
            e.Graphics.FillRectangle(Brushes.DarkGray, rcRec22)      'luar

            ' This row height is shared by every amount row in part B.
            Dim Hobjek As Integer = 14
            Dim Ws4K3K As Integer = 0
            ' The first group has 12 rows starting at y = 390. Each row is split into cells at
            ' 450–585, 585–620 and 620–745, matching the vertical lines drawn afterwards. Rows 4
            ' and 9 (y = 446 and 516) are filled grey instead of holding values.
            For y = 0 To 11
                Dim rcRec22u1 As New Rectangle(450, 390 + y * Hobjek, 135, Hobjek)
                Dim rcRec22u2 As New Rectangle(585, 390 + y * Hobjek, 35, Hobjek)
                Dim rcRec22u3 As New Rectangle(620, 390 + y * Hobjek, 125, Hobjek)

                If y <> 4 And y <> 9 Then
                    ' FormatRupiah is called with False for both money columns and with True only
                    ' for the middle rate column.
                    e.Graphics.DrawString(Utility.FormatRupiah("10000000", False), fntBrutto11_, Brushes.Black, rcRec22u1, strFormatR) 'total sblmnya rekap masing² K/3K/X (rp. kanan)
                    e.Graphics.DrawString(Utility.FormatRupiah("20", True), fntBrutto11_, Brushes.Black, rcRec22u2, strFormat) 'total=20 masing² % centre
                    e.Graphics.DrawString(Utility.FormatRupiah("300000", False), fntBrutto11_, Brushes.Black, rcRec22u3, strFormatR) 'total sblmnya rekap masing² PPh (rp. kanan)
                    Ws4K3K = Ws4K3K + 3
                Else
                    e.Graphics.FillRectangle(Brushes.DarkGray, rcRec22u1)      'luar
                    e.Graphics.FillRectangle(Brushes.DarkGray, rcRec22u2)      'luar
                    e.Graphics.FillRectangle(Brushes.DarkGray, rcRec22u3)      'luar
                End If
                ' This draws the top border of each row; the last row's bottom edge (558) falls
                ' under the grey block that starts at y = 557.
                e.Graphics.DrawLine(pnGG, 450 + 0, 390 + y * Hobjek + 0, 745 + 0, 390 + y * Hobjek + 0)    'garis per-3 uang
            Next

            ' This grey separator spans y = 557 to 581 between the two groups of rows, and the
            ' next group starts at 580.
            Dim rcRec222 As New Rectangle(450, 557, 295, 24)             '100+revisi, Y BARIS HARGA nominal
            e.Graphics.FillRectangle(Brushes.DarkGray, rcRec222)      'luar
            e.Graphics.DrawLine(pnGG, 450 + 0, 557 + 0, 745 + 0, 557 + 0)    'garis per-3 uang

            Ws4K3K = 0
            ' The second group has 14 rows from y = 580 to 776. Rows 2, 5, 8, 10 and 12 are
            ' greyed; for example, row 5 fills y = 650 to 664.
            For y = 0 To 13
                Dim rcRec22u1 As New Rectangle(450, 580 + y * Hobjek, 135, Hobjek)
                Dim rcRec22u2 As New Rectangle(585, 580 + y * Hobjek, 35, Hobjek)
                Dim rcRec22u3 As New Rectangle(620, 580 + y * Hobjek, 125, Hobjek)

                If y = 0 Or y = 1 Or y = 3 Or y = 4 Or y = 6 Or y = 7 Or y = 9 Or y = 11 Or y = 13 Then
                    e.Graphics.DrawString(Utility.FormatRupiah("10000000", False), fntBrutto11_, Brushes.Black, rcRec22u1, strFormatR) 'total sblmnya rekap masing² K/3K/X (rp. kanan)
                    e.Graphics.DrawString(Utility.FormatRupiah("20", True), fntBrutto11_, Brushes.Black, rcRec22u2, strFormat) 'total=20 masing² % centre
                    e.Graphics.DrawString(Utility.FormatRupiah("300000", False), fntBrutto11_, Brushes.Black, rcRec22u3, strFormatR) 'total sblmnya rekap masing² PPh (rp. kanan)
                    Ws4K3K = Ws4K3K + 3
                Else
                    e.Graphics.FillRectangle(Brushes.DarkGray, rcRec22u1)      'luar
                    e.Graphics.FillRectangle(Brushes.DarkGray, rcRec22u2)      'luar
                    e.Graphics.FillRectangle(Brushes.DarkGray, rcRec22u3)      'luar
                End If
                e.Graphics.DrawLine(pnGG, 450 + 0, 580 + y * Hobjek + 0, 745 + 0, 580 + y * Hobjek + 0)    'garis per-3 uang
            Next

            ' This grey separator spans y = 774 to 787, before the last three rows.
            Dim rcRec223 As New Rectangle(450, 774, 295, 13)             '100+revisi, Y BARIS HARGA nominal
            e.Graphics.FillRectangle(Brushes.DarkGray, rcRec223)      'luar
            e.Graphics.DrawLine(pnGG, 450 + 0, 774 + 0, 745, 774)    'garis per-3 uang
            Ws4K3K = 0
            ' The last group has three rows from y = 786. Each row also prints a description in
            ' the 6-point font, in a 240-wide area starting at x = 145.
            For y = 0 To 2
                Dim rcRec22u1 As New Rectangle(450, 786 + y * Hobjek, 135, Hobjek)
                Dim rcRec22u2 As New Rectangle(585, 786 + y * Hobjek, 35, Hobjek)
                Dim rcRec22u3 As New Rectangle(620, 786 + y * Hobjek, 125, Hobjek)
                Dim rcRec22u11 As New Rectangle(100 + 45, 786 + y * Hobjek, 240, Hobjek)
                ' Mid with a length of 42 limits the description to its first 42 characters;
                ' shorter text is printed whole.
                e.Graphics.DrawString(Mid("Uraian ", 1, 42), fntBrutto3_, Brushes.Black, rcRec22u11, strFormatK) 'uraian
                e.Graphics.DrawString(Utility.FormatRupiah("4000000000", False), fntBrutto11_, Brushes.Black, rcRec22u1, strFormatR) 'total sblmnya rekap masing² K/3K/X (rp. kanan)
                e.Graphics.DrawString(Utility.FormatRupiah("30", True), fntBrutto11_, Brushes.Black, rcRec22u2, strFormat) 'total=30 masing² % centre
                e.Graphics.DrawString(Utility.FormatRupiah("6000000", False), fntBrutto11_, Brushes.Black, rcRec22u3, strFormatR) 'total sblmnya rekap masing² PPh (rp. kanan)
                Ws4K3K = Ws4K3K + 4
                e.Graphics.DrawLine(pnGG, 450 + 0, 786 + y * Hobjek + 0, 745 + 0, 786 + y * Hobjek + 0)    'garis per-3 uang
            Next
   
            ' The outer part B frame is drawn after the grey fills so its 2-unit border stays on
            ' top of them. It spans y = 320 to 855.
            Dim rcRec2 As New Rectangle(100, 320, 645, 535)             '100+Revisi, Y
            e.Graphics.DrawRectangle(pnGGtop, rcRec2)      'luar

            ' These column dividers run the full height of part B; the lines at 450, 585 and 620
            ' are the cell borders used by the amount rows above.
            e.Graphics.DrawLine(pnGG, 380, 320, 380, 320 + 535)    'garis
            e.Graphics.DrawLine(pnGG, 450, 320, 450, 320 + 535)    'garis
            e.Graphics.DrawLine(pnGG, 585, 320, 585, 320 + 535)    'garis
            e.Graphics.DrawLine(pnGG, 620, 320, 620, 320 + 535)    'garis

            ' These heading lines fall at y = 350 and 362, written as offsets from 370 and 382.
            e.Graphics.DrawLine(pnGG, 000 + 100, 370 - 20, 845 - 100, 370 - 20)    'garis
            e.Graphics.DrawLine(pnGG, 000 + 100, 382 - 20, 845 - 100, 382 - 20)    'garis

            ' These lines at y = 825 and 840 sit below the last amount row, which ends at 828.
            e.Graphics.DrawLine(pnGG, 100, 825, 845 - 100, 825)    'garis
            e.Graphics.DrawLine(pnGG, 100, 840, 845 - 100, 840)    'garis

            'BAGIAN C. LAMPIRAN
            e.Graphics.DrawString("BAGIAN C. LAMPIRAN", fntBrutto11, Brushes.Black, New PointF(100 + 10, 320 + 540))  'bagian C
            ' The part C frame spans y = 880 to 950 and is left empty.
            Dim rcRec31 As New Rectangle(100, 320 + 560, 645, 70)             '100+Revisi, Y
            e.Graphics.DrawRectangle(pnGGtop, rcRec31)      'luar

            'BAGIAN D. PERNYATAAN DAN TANDA TANGAN
            e.Graphics.DrawString("BAGIAN D. PERNYATAAN DAN TANDA TANGAN", fntBrutto11, Brushes.Black, New PointF(100 + 10, 320 + 635))  'bagian D
            ' The part D frame spans y = 970 to 1110, ending above the bottom margin at 1300 − 150
            ' = 1150.
            Dim rcRec41 As New Rectangle(100, 320 + 650, 645, 140)             '100+Revisi, Y
            e.Graphics.DrawRectangle(pnGGtop, rcRec41)      'luar
            ' This makes the document a single page, for both preview and print.
            e.HasMorePages = False
            fntBrutto1.Dispose() : fntBrutto2.Dispose() : fntBrutto3.Dispose() : fntBrutto11.Dispose() : fntBrutto111.Dispose() : fntBrutto1111.Dispose()
            fntBrutto11111.Dispose() : fntBrutto111111.Dispose() : fntBrutto111111f.Dispose() : fntBrutto1_.Dispose() : fntBrutto2_.Dispose() : fntBrutto3_.Dispose()
            fntBrutto11_.Dispose() : fntBrutto111_.Dispose() : fntBrutto11111_.Dispose()
            pnGGtop.Dispose() : pnGG.Dispose() : pnG.Dispose() : pnE.Dispose()
            strFormatK.Dispose() : strFormatR.Dispose() : strFormat.Dispose()
        Catch ex As Exception
            ' Drawing errors are reported here instead of propagating into the preview, and the
            ' page keeps whatever was drawn before the error.
            Utility.ShowError(ex)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Opens the reduced sample layout drawn by ContohDocToPrint, with the same window setup as
    ''' Button1_Click.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Doc As PrintDocument = PrepareDocToPrint()

        Dim previewDlg As New MyPrintPreviewDialog
        previewDlg.ClientSize = New System.Drawing.Size(640, 480)
        previewDlg.UseAntiAlias = True
        previewDlg.Document = Doc
        previewDlg.MdiParent = Main
        previewDlg.Show()
    End Sub

    ''' <summary>
    ''' Uses the same paper and margin setup as PrepareIndukPPh42, but wires the document to the
    ''' reduced sample routine.
    ''' </summary>
    Private Function PrepareDocToPrint() As PrintDocument
        Dim Doc As New PrintDocument
        AddHandler Doc.PrintPage, AddressOf ContohDocToPrint
        Doc.DefaultPageSettings.Color = False

        Doc.DefaultPageSettings.PaperSize = New Drawing.Printing.PaperSize("F4", 850, 1300)
        Doc.DefaultPageSettings.Margins = New Drawing.Printing.Margins(100, 105, 47, 150)
        PrepareDocToPrint = Doc

    End Function

    ''' <summary>
    ''' Draws a logo, four corner marks, part of the header and the first group of part B amount
    ''' rows on one page. HasMorePages is never set, so its default of False ends the document after
    ''' this page.
    ''' </summary>
    Private Sub ContohDocToPrint(ByVal sender As Object, _
                    ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Try
            'Draw logo.
            Dim MyPoint As New Point(5, 5)
            ' The relative file path is resolved against the current directory. If the image
            ' cannot be loaded, FromFile throws and the Catch reports it before anything else is
            ' drawn.
            Dim MyImage As System.Drawing.Image = _
            System.Drawing.Image.FromFile("path.jpg") 'path You Image here.
            e.Graphics.DrawImage(MyImage, MyPoint)
            ' Image.FromFile keeps the file open until the image is disposed, so disposing right
            ' after drawing releases it.
            MyImage.Dispose()

            Dim fntBrutto1 As New Font("Arial", 4, FontStyle.Bold)
            Dim fntBrutto2 As New Font("Arial", 5, FontStyle.Bold)
            Dim fntBrutto3 As New Font("Arial", 6, FontStyle.Bold)

            Dim fntBrutto11 As New Font("Arial", 7, FontStyle.Bold)
            Dim fntBrutto111 As New Font("Arial", 8, FontStyle.Bold)
            Dim fntBrutto1111 As New Font("Arial", 9, FontStyle.Bold)
            Dim fntBrutto11111 As New Font("Arial", 10, FontStyle.Bold)
            Dim fntBrutto111111 As New Font("Arial", 14, FontStyle.Bold)
            Dim fntBrutto111111f As New Font("Arial", 28, FontStyle.Bold)

            Dim fntBrutto1_ As New Font("Arial", 4)
            Dim fntBrutto2_ As New Font("Arial", 5)
            Dim fntBrutto3_ As New Font("Arial", 6)

            Dim fntBrutto11_ As New Font("Arial", 7)
            Dim fntBrutto111_ As New Font("Arial", 8)
            Dim fntBrutto11111_ As New Font("Arial", 10)

            Dim pnGGtop As New Pen(Brushes.Black, 2)
            Dim pnGG As New Pen(Brushes.Black, 1)
            Dim pnG As New Pen(Brushes.LightGray, 1)
            Dim pnE As New Pen(Brushes.Black, 0)

            Dim strFormatK As New StringFormat
            strFormatK.LineAlignment = StringAlignment.Center
            Dim strFormatR As New StringFormat
            strFormatR.FormatFlags = StringFormatFlags.DirectionRightToLeft
            strFormatR.LineAlignment = StringAlignment.Center
            Dim strFormat As New StringFormat
            strFormat.Alignment = StringAlignment.Center
            strFormat.LineAlignment = StringAlignment.Center

            e.PageSettings.PaperSize = New Drawing.Printing.PaperSize("F4", 850, 1300)
            e.PageSettings.Margins = New Drawing.Printing.Margins(100, 105, 47, 150)

            'Draw Lancip pojokan
            Dim rcLancip1 As New Rectangle(40, 25, 20, 10)
            ' Draws four 20 × 10 black marks at (40, 25), (785, 25), (40, 1270) and (785, 1270),
            ' outside the margins near each corner of the 850 × 1300 sheet.
            e.Graphics.FillRectangle(Brushes.Black, rcLancip1)
            Dim rcLancip2 As New Rectangle(100 + 685, 20 + 5, 20, 10)
            e.Graphics.FillRectangle(Brushes.Black, rcLancip2)
            Dim rcLancip3 As New Rectangle(40, 1270, 20, 10)
            e.Graphics.FillRectangle(Brushes.Black, rcLancip3)
            Dim rcLancip4 As New Rectangle(100 + 685, 1250 + 20, 20, 10)
            e.Graphics.FillRectangle(Brushes.Black, rcLancip4)

            'Print Header.
            e.Graphics.DrawLine(pnGGtop, 100, 60, 100 + 645, 60)    'garis atas

            e.Graphics.DrawLine(pnGG, New PointF(100 + 180, 100), New PointF(100 + 485, 100))    'garis tengah tunggal

            e.Graphics.DrawString("SURAT PEMBERITAHUAN (SPT) MASA", fntBrutto11, Brushes.Black, New PointF(100 + 230, 60 + 10))  'judul di barisan tengah

            ' This is the same rectangle as the grey separator in the full form. Here text is
            ' drawn into it with default formatting, so it sits at the top-left of the rectangle.
            Dim Xwork As New Rectangle(450, 557, 295, 24)                   '100+Revisi, Y samping bawah paling bawah
            e.Graphics.DrawString("1231231", fntBrutto11_, Brushes.Black, Xwork)

            'Total Seluruhnya
            Dim Hobjek As Integer = 14
            Dim Ws4K3K As Integer = 0
            ' These rows match the first amount group of PrintIndukPPh42 at the same coordinates,
            ' but without the grey heading areas, outer frame or column lines around them.
            For y = 0 To 11
                Dim rcRec22u1 As New Rectangle(450, 390 + y * Hobjek, 135, Hobjek)
                Dim rcRec22u2 As New Rectangle(585, 390 + y * Hobjek, 35, Hobjek)
                Dim rcRec22u3 As New Rectangle(620, 390 + y * Hobjek, 125, Hobjek)

                If y <> 4 And y <> 9 Then
                    e.Graphics.DrawString(Utility.FormatRupiah("10000000", False), fntBrutto11_, Brushes.Black, rcRec22u1, strFormatR) 'total sblmnya rekap masing² K/3K/X (rp. kanan)
                    e.Graphics.DrawString(Utility.FormatRupiah("20", True), fntBrutto11_, Brushes.Black, rcRec22u2, strFormat) 'total=20 masing² % centre
                    e.Graphics.DrawString(Utility.FormatRupiah("300000", False), fntBrutto11_, Brushes.Black, rcRec22u3, strFormatR) 'total sblmnya rekap masing² PPh (rp. kanan)
                    Ws4K3K = Ws4K3K + 3
                Else
                    e.Graphics.FillRectangle(Brushes.DarkGray, rcRec22u1)      'luar
                    e.Graphics.FillRectangle(Brushes.DarkGray, rcRec22u2)      'luar
                    e.Graphics.FillRectangle(Brushes.DarkGray, rcRec22u3)      'luar
                End If
                e.Graphics.DrawLine(pnGG, 450 + 0, 390 + y * Hobjek + 0, 745 + 0, 390 + y * Hobjek + 0)    'garis per-3 uang
            Next
            fntBrutto1.Dispose() : fntBrutto2.Dispose() : fntBrutto3.Dispose() : fntBrutto11.Dispose() : fntBrutto111.Dispose() : fntBrutto1111.Dispose()
            fntBrutto11111.Dispose() : fntBrutto111111.Dispose() : fntBrutto111111f.Dispose() : fntBrutto1_.Dispose() : fntBrutto2_.Dispose() : fntBrutto3_.Dispose()
            fntBrutto11_.Dispose() : fntBrutto111_.Dispose() : fntBrutto11111_.Dispose()
            pnGGtop.Dispose() : pnGG.Dispose() : pnG.Dispose() : pnE.Dispose()
            strFormatK.Dispose() : strFormatR.Dispose() : strFormat.Dispose()

        Catch ex As Exception
            ' Errors, including a missing logo file, are shown to the user, and the page keeps
            ' only what was drawn before the failure.
            Utility.ShowError(ex)
        End Try
    End Sub

#End Region

End Class
