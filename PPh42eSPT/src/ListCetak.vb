' Shows every return header from the database as three printable rows in a grid and, on
' Button1_Click, renders the chosen form into a print preview. The click stores the header in
' tplHdr and picks one of three Prepare functions by the row's form id. Each Prepare function
' builds an F4 PrintDocument whose PrintPage handler draws the whole form with GDI+ at fixed
' coordinates. The handlers read tplHdr only when they draw and open their own data access objects
' to fetch the return's figures, so tplHdr must be set before a document renders. Only the slip
' list spans pages: its Prepare function copies the slips into dtCetak and counts pages, and its
' handler walks them with intPagePrinted while sumBruto and sumPPh accumulate the totals printed
' on its last page.
Imports System.Drawing.Printing

Public Class ListCetak

    ''' <summary>
    ''' Holds the document most recently built by Button1_Click and handed to the preview. Each
    ''' click replaces it, and the previous document stays with whichever preview window already
    ''' shows it.
    ''' </summary>
    Dim DocToPrint As PrintDocument
    ''' <summary>
    ''' Header of the return chosen in the grid. Every page handler reads tplHdr.Id, MasaPjk, ThnPjk
    ''' and RevNo when the page is drawn, not when the document is built. Whatever this field holds
    ''' at draw time is what appears on the page.
    ''' </summary>
    Dim tplHdr As DataTemplate.HeaderSpt
    Dim tplPrf As DataTemplate.ProfileWajibPajak

    ''' <summary>
    ''' Slip rows per page of the list. With rows 20 units high starting at y 187, 45 rows end at y
    ''' 1087, just above the signer box that starts at y 1111. Raising this number pushes rows into
    ''' that box. It also sets the page count in PrepareDaftarBupotPPh42.
    ''' </summary>
    Dim rowPerPage As Integer = 45
    ''' <summary>
    ''' Page count of the slip list, computed once when that document is built. For example, 100
    ''' rows at 45 per page give Ceiling(100 / 45) = 3.
    ''' </summary>
    Dim intPageToPrint As Integer
    ''' <summary>
    ''' Zero-based index of the next list page to draw. KertasDaftarDocToPrint advances it after
    ''' each page and sets it back to 0 after the last page. That reset lets the same document be
    ''' rendered again from its first row, for example when printing from a preview that has already
    ''' drawn it.
    ''' </summary>
    Dim intPagePrinted As Integer
    ''' <summary>
    ''' The slip list's sums run over every page drawn so far, so the JUMLAH row on the last page
    ''' totals the whole list.
    ''' </summary>
    Dim sumBruto As Double
    Dim sumPPh As Double
    ''' <summary>
    ''' Slip rows for the list, filled once by PrepareDaftarBupotPPh42. KertasDaftarDocToPrint then
    ''' only reads it, one slice per page chosen by intPagePrinted.
    ''' </summary>
    Dim dtCetak As DataTable

    ''' <summary>
    ''' Fills the grid shown on the form. Each header row from GetListOfHeaderSpt becomes three grid
    ''' rows, one per printable form. Each row carries the header's id, year, period, revision, type
    ''' and CSV flag, so Button1_Click can recover them from whichever row is selected. A failure at
    ''' any step goes to ShowError, and the connection is still closed and disposed in Finally.
    ''' </summary>
    Private Sub ListCetak_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dao As New DataAccess.HeaderSpt(ACCESS_FILE_PATH)
        Try
            dao.Open()

            Dim DtSpt = dao.GetListOfHeaderSpt
            ' The extra column lets the loop write a display name into each fetched row before
            ' copying the row into the grid table.
            DtSpt.Columns.Add("NamaFormulir")

            ' These columns are created by name only, so they hold strings. Button1_Click
            ' therefore gets idSpt, jnsSpt and idFormulir back from the grid as strings and relies
            ' on implicit conversion when it compares them with numbers.
            Dim dt As New DataTable
            dt.Columns.Add("idSpt")
            dt.Columns.Add("ThnPjk")
            dt.Columns.Add("MasaPjk")
            dt.Columns.Add("RevNo")
            dt.Columns.Add("JnsSpt")
            dt.Columns.Add("FgCsv")
            dt.Columns.Add("IdFormulir")
            dt.Columns.Add("NamaFormulir")

            ' One eight-slot buffer is reused for every grid row. DataRowCollection.Add copies the
            ' values into a new row, so overwriting the buffer afterwards leaves rows already
            ' added unchanged.
            Dim table1 As String() = New String(7) {}

            For Each dtr As DataRow In DtSpt.Rows
                ' JnsSpt is compared with Utility.JenisSPT.PPh42. Only matching headers get a name
                ' on their first row. Headers of other types still produce three rows, and
                ' Button1_Click rejects them when one is chosen.
                Dim Jns = dtr("JnsSpt")

                If Jns = Utility.JenisSPT.PPh42 Then
                    dtr("NamaFormulir") = "Induk PPh Pasal 4 Ayat (2)"
                Else
                    dtr("NamaFormulir") = ""
                End If

                ' The first row keeps the IdFormulir stored with the header, so the printout it
                ' leads to depends on that stored value. Button1_Click prints the main form only
                ' when the value is 1, and any other value outside 2 and 18 ends in the UNDER
                ' CONSTRUCTION exception.
                table1(0) = dtr("idSpt")
                table1(1) = dtr("ThnPjk")
                table1(2) = dtr("MasaPjk")
                table1(3) = dtr("RevNo")
                table1(4) = dtr("JnsSpt")
                table1(5) = dtr("FgCsv")
                table1(6) = dtr("IdFormulir")
                table1(7) = dtr("NamaFormulir")
                dt.Rows.Add(table1)
                table1(0) = dtr("idSpt")
                table1(1) = dtr("ThnPjk")
                table1(2) = dtr("MasaPjk")
                table1(3) = dtr("RevNo")
                table1(4) = dtr("JnsSpt")
                table1(5) = dtr("FgCsv")
                ' The second row gets the fixed form id "2", which Button1_Click's Case 2 sends to
                ' the slip list. Changing this number requires the same change in that Select
                ' Case. Example: a header table with 4 rows yields 12 grid rows, grouped three by
                ' three in header order.
                table1(6) = "2"
                table1(7) = "Daftar Bukti Pemotongan/Pemungutan"
                dt.Rows.Add(table1)


                table1(0) = dtr("idSpt")
                table1(1) = dtr("ThnPjk")
                table1(2) = dtr("MasaPjk")
                table1(3) = dtr("RevNo")
                table1(4) = dtr("JnsSpt")
                table1(5) = dtr("FgCsv")
                ' The third row gets the fixed form id "18". Button1_Click's Case 18 uses this id,
                ' and KertasDaftar2DocToPrint fetches the attachment by the same number 18.
                table1(6) = "18"
                table1(7) = "Daftar Bukti Pemotongan Deposito Tabungan"
                dt.Rows.Add(table1)

            Next

            DataGridView1.DataSource = dt
            DataGridView1.Refresh()

        Catch ex As Exception
            ShowError(ex)
        Finally
            dao.Close()
            dao.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Selecting the whole row here keeps SelectedRows non-empty for Button1_Click.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        sender.Rows(e.RowIndex).Selected = True
    End Sub

    ''' <summary>
    ''' Acts only when a row is selected. It loads the chosen header into tplHdr, requires the row's
    ''' type to be PPh42, builds a document from the row's form id and opens it in a non-modal
    ''' preview inside Main. An unknown form id or type throws, the exception goes to ShowError, and
    ''' no preview opens. Both connections are closed and disposed in Finally either way.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Dim dao As New DataAccess.HeaderSpt(ACCESS_FILE_PATH)
        Dim dao_prf As New DataAccess.ProfileWajibPajak(ACCESS_FILE_PATH)

        Try
            dao.Open()
            dao_prf.Open()

            Dim kodeJenisSpt As Integer

            If DataGridView1.SelectedRows.Count > 0 Then
                ' The row is reached through the index of the first entry in SelectedRows. Because
                ' CellEnter selects whole rows, this is normally the row of the last entered cell.
                ' The id read from it is passed to GetHeaderSpt as it comes from the grid.
                tplHdr = dao.GetHeaderSpt(Me.DataGridView1.Rows(Me.DataGridView1.SelectedRows(0).Index).Cells("idspt").Value)
                tplPrf = dao_prf.GetProfile

                ' The grid value is a string and converts implicitly on assignment to an Integer.
                ' A value that cannot convert throws here and ends in ShowError before any
                ' document is built.
                kodeJenisSpt = DataGridView1.Rows(DataGridView1.SelectedRows(0).Index).Cells("jnsSpt").Value
                If kodeJenisSpt = Utility.JenisSPT.PPh42 Then
                    Dim jnsLamp As Object = Me.DataGridView1.Rows(Me.DataGridView1.SelectedRows(0).Index).Cells("idFormulir").Value

                    ' jnsLamp stays an Object. Select Case compares it with 1, 2 and 18 after
                    ' conversion, so the string "18" from the grid reaches the Case 18 branch.
                    Select Case jnsLamp
                        Case 1
                            ' No Prepare function draws anything yet; drawing happens when the
                            ' preview asks for pages. PrepareDaftarBupotPPh42 is the only one that
                            ' reads the database at this point, to fill dtCetak and the page
                            ' count.
                            DocToPrint = PrepareIndukPPh42()
                        Case 2
                            DocToPrint = PrepareDaftarBupotPPh42()
                        Case 18
                            DocToPrint = PrepareRekapDepositoPPh42()
                        Case Else
                            Throw New Exception("UNDER CONSTRUCTION !")
                    End Select
                Else
                    Throw New Exception("Jenis SPT Tidak Dikenali !")
                End If


                ' The preview opens at a 640 by 480 client area with anti-aliasing, as an MDI
                ' child of Main. Show returns at once, so this form stays usable while the preview
                ' is open. A later click can change tplHdr while an earlier preview still refers
                ' to its own document.
                Dim myPPView = New MyPrintPreviewDialog

                myPPView.ClientSize = New System.Drawing.Size(640, 480)
                myPPView.UseAntiAlias = True
                myPPView.Document = DocToPrint
                myPPView.MdiParent = Main
                myPPView.Show()
            End If

        Catch ex As Exception
            ShowError(ex)
        Finally
            dao.Close()
            dao.Dispose()

            dao_prf.Close()
            dao_prf.Dispose()
        End Try

    End Sub

#Region "#### Cetak Induk PPh4 ayat 2"
    ''' <summary>
    ''' Returns a one-page document for the main return form. Assigning to the function name sets
    ''' the return value, so the handler and page settings below apply to the object that is
    ''' returned. Paper sizes are in hundredths of an inch, so 850 by 1300 is an 8.5 by 13 inch
    ''' sheet.
    ''' </summary>
    Private Function PrepareIndukPPh42() As PrintDocument
        PrepareIndukPPh42 = New PrintDocument()
        AddHandler PrepareIndukPPh42.PrintPage, AddressOf KertasIndukDocToPrint
        PrepareIndukPPh42.DefaultPageSettings.Color = False
        PrepareIndukPPh42.DefaultPageSettings.PaperSize = New Printing.PaperSize("F4", 850, 1300)
        PrepareIndukPPh42.DefaultPageSettings.Margins = New Printing.Margins(100, 105, 47, 150)
    End Function

    ''' <summary>
    ''' Draws the whole main form on one page. It never sets HasMorePages, so the document has one
    ''' page. Its figures come from GetInduk(tplHdr.Id): the Data array feeds part B and part C by
    ''' fixed index, A70 and A71 feed the totals row, and A87 to A91 feed the signer block.
    ''' Coordinates are absolute on the page in hundredths of an inch, the default unit of a
    ''' printing Graphics, with x to the right and y downward.
    ''' </summary>
    Private Sub KertasIndukDocToPrint(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        Dim pph42Induk As DataTemplate.PPh42.IndukSpt

        Dim dao As New DataAccess.PPh42.IndukSpt(ACCESS_FILE_PATH)

        Try
            ' The logo is read from path1.jpg, relative to the process's current directory, each
            ' time the page is drawn. If the file is missing, FromFile throws and the exception
            ' leaves the handler before anything else is drawn, with the Finally block still
            ' running.
            Dim logo As Image = Image.FromFile("path1.jpg")
            e.Graphics.DrawImage(logo, New Point(40, 45))
            logo.Dispose()

            dao.Open()
            pph42Induk = dao.GetInduk(tplHdr.Id)

            ' Fonts are in points, and the pens and StringFormats are created afresh for each
            ' page. sf centres text vertically and keeps it on the left. sfc centres text both
            ' ways and is used for the single characters in boxes.
            Dim pgFont1 As New Font("Arial", 4, FontStyle.Bold)
            Dim pgFont2 As New Font("Arial", 5, FontStyle.Bold)
            Dim pgFont3 As New Font("Arial", 6, FontStyle.Bold)
            Dim pgFont3a As New Font("Arial", 7, FontStyle.Bold)
            Dim pgFont3b As New Font("Arial", 8, FontStyle.Bold)
            Dim pgFont3c As New Font("Arial", 9, FontStyle.Bold)
            Dim pgFont4 As New Font("Arial", 10, FontStyle.Bold)
            Dim pgFont5 As New Font("Arial", 14, FontStyle.Bold)
            Dim pgFont6 As New Font("Arial", 28, FontStyle.Bold)
            Dim nrmFont1 As New Font("Arial", 4)
            Dim nrmFont2 As New Font("Arial", 5)
            Dim nrmFont3 As New Font("Arial", 6)
            Dim nrmFont3a As New Font("Arial", 7)
            Dim nrmFont3b As New Font("Arial", 8)
            Dim nrmFont4 As New Font("Arial", 10)
            Dim p2 As New System.Drawing.Pen(Brushes.Black, 2)
            Dim p1 As New System.Drawing.Pen(Brushes.Black, 1)
            Dim p1l As New System.Drawing.Pen(Brushes.LightGray, 1)
            Dim p0 As New System.Drawing.Pen(Brushes.Black, 0)
            Dim sf As New StringFormat
            sf.LineAlignment = StringAlignment.Center
            ' With right-to-left direction and the default near alignment, text sits against the
            ' right edge of its rectangle. All amounts use this format so their digits line up on
            ' the right of the column.
            Dim sfr As New StringFormat
            sfr.FormatFlags = StringFormatFlags.DirectionRightToLeft
            sfr.LineAlignment = StringAlignment.Center
            Dim sfc As New StringFormat
            sfc.Alignment = StringAlignment.Center
            sfc.LineAlignment = StringAlignment.Center
            e.PageSettings.PaperSize = New Printing.PaperSize("F4", 850, 1300)
            e.PageSettings.Margins = New Printing.Margins(0, 0, 0, 0)


            '--- top left
            Dim rect As New Rectangle(22, 10, 28, 10)
            ' Four filled bars near the page corners, at x 22 and 772 and y 10 and 1250, mark the
            ' printed area.
            e.Graphics.FillRectangle(Brushes.Black, rect)

            '--- top right
            rect = New Rectangle(817 - 45, 10, 28, 10)
            e.Graphics.FillRectangle(Brushes.Black, rect)

            '--- bottom left
            rect = New Rectangle(22, 1250, 28, 10)
            e.Graphics.FillRectangle(Brushes.Black, rect)

            '--- bottom right
            rect = New Rectangle(817 - 45, 1250, 28, 10)
            e.Graphics.FillRectangle(Brushes.Black, rect)

            '----------- New flaming line
            e.Graphics.DrawLine(p2, 23, 25, 800, 25)
            ' Together with the thick rule at y 25 just above, these lines frame the header from y
            ' 25 to 114. Verticals at x 120, 221 and 610 split it into the logo, the ministry
            ' name, the title and the return-type cells. The light grey line at y 69 crosses only
            ' the title and type cells.
            e.Graphics.DrawLine(p1l, 221, 69, 800, 69)
            e.Graphics.DrawLine(p2, 23, 114, 800, 114)
            e.Graphics.DrawLine(p2, 23, 25, 23, 115)
            e.Graphics.DrawLine(p1, 120, 25, 120, 115)
            e.Graphics.DrawLine(p1, 221, 25, 221, 115)
            e.Graphics.DrawLine(p1, 610, 25, 610, 115)
            e.Graphics.DrawLine(p2, 800, 25, 800, 115)

            Dim sizeLogo As Single = 100
            Dim leftPos As Single = 80 / 2.54 * 100       ' left position

            e.Graphics.DrawString("KEMENTERIAN", pgFont3a, Brushes.Black, New PointF(133, 37))
            e.Graphics.DrawString("KEUANGAN R.I.", pgFont3a, Brushes.Black, New PointF(133, 55))
            e.Graphics.DrawString("DIREKTORAT", pgFont3a, Brushes.Black, New PointF(137, 75))
            e.Graphics.DrawString("JENDERAL PAJAK", pgFont3a, Brushes.Black, New PointF(125, 90))

            e.Graphics.DrawString("SURAT PEMBERITAHUAN (SPT) MASA", pgFont3b, Brushes.Black, New PointF(312, 37))
            e.Graphics.DrawString("PAJAK PENGHASILAN FINAL PASAL 4 AYAT (2)", pgFont3b, Brushes.Black, New PointF(285, 52))
            e.Graphics.DrawString("Formulir ini digunakan untuk melaporkan Pemotongan/Pemungutan", nrmFont3b, Brushes.Black, New PointF(242, 77))
            e.Graphics.DrawString("Pajak Penghasilan Final Pasal 4 Ayat (2)", nrmFont3b, Brushes.Black, New PointF(310, 95))

            rect = New Rectangle(632, 30, 19, 17)
            e.Graphics.DrawRectangle(p1, rect)
            e.Graphics.DrawString("SPT Normal", pgFont3a, Brushes.Black, New PointF(660, 35))
            ' A RevNo of 0 ticks the first box. A positive RevNo ticks the second box and prints
            ' the number beside it at x 760. A negative RevNo ticks neither box.
            If tplHdr.RevNo = 0 Then
                e.Graphics.DrawString("x", pgFont3a, Brushes.Black, rect, sfc)
            End If
            rect = New Rectangle(632, 49, 19, 17)
            e.Graphics.DrawRectangle(p1, rect)
            e.Graphics.DrawString("SPT Pembetulan Ke-", pgFont3a, Brushes.Black, New PointF(660, 53))

            If tplHdr.RevNo > 0 Then
                e.Graphics.DrawString("x", pgFont3a, Brushes.Black, rect, sfc)
                e.Graphics.DrawString(tplHdr.RevNo, pgFont3a, Brushes.Black, New PointF(760, 53))
            End If

            e.Graphics.DrawString("Masa Pajak", pgFont3b, Brushes.Black, New PointF(660, 75))

            ' Example: MasaPjk 3 gives "03", then "/", then ThnPjk padded to four digits. The
            ' result is seven characters whenever the year has at most four digits, matching the
            ' seven boxes below.
            Dim str As String = tplHdr.MasaPjk.ToString.PadLeft(2, "0"c) + "/" + tplHdr.ThnPjk.ToString.PadLeft(4, "0"c)

            Dim charHeight As Integer = 19
            Dim lp = 0
            ' The seven cells are 19 units wide from x 632. Index 2 holds the slash and gets no
            ' border, so the period reads as two boxed digits, a bare slash and four boxed digits.
            ' A longer string is cut at seven characters by Mid.
            While (lp < 7)
                rect = New Rectangle(632 + lp * charHeight, 90, charHeight, 19)

                If lp <> 2 Then
                    e.Graphics.DrawRectangle(p1, rect)
                End If

                e.Graphics.DrawString(Mid(str, lp + 1, 1), pgFont3a, Brushes.Black, rect, sfc)
                lp += 1
            End While

            '--- BAGIAN A
            e.Graphics.DrawString("BAGIAN A. IDENTITAS PEMOTONG PAJAK/WAJIB PAJAK", pgFont3a, Brushes.Black, New PointF(22, 124))
            rect = New Rectangle(22, 141, 779, 72)
            e.Graphics.DrawRectangle(p2, rect)
            e.Graphics.DrawString("1.  NPWP", pgFont3b, Brushes.Black, New PointF(32, 148))

            ' lp counts box positions and lp2 counts characters. When lp is 1, 5, 9, 11 or 15 it
            ' is bumped once more and Next adds one, so positions 2, 6, 10, 12 and 16 are skipped
            ' and stay as gaps. The 15 positions visited (0–1, 3–5, 7–9, 11, 13–15, 17–19) take
            ' characters 1 to 15 of the NPWP. Padding to 15 leaves blank boxes for a shorter
            ' value.
            Dim lp2 As Integer = 0
            For lp = 0 To 19
                str = " - "
                rect = New Rectangle(140 + lp * charHeight, 145, charHeight, 19)
                If lp <> 12 Then
                    e.Graphics.DrawRectangle(p1, rect)
                End If

                e.Graphics.DrawString(Mid(pph42Induk.Npwp.PadRight(15, " "c), lp2 + 1, 1), nrmFont3b, Brushes.Black, rect, sfc)

                If lp = 1 Or lp = 5 Or lp = 9 Or lp = 11 Or lp = 15 Then
                    lp += 1
                End If
                lp2 += 1
            Next

            e.Graphics.DrawString("2.  Nama", pgFont3b, Brushes.Black, New PointF(32, 168))
            ' Name and address each get 32 boxes but are padded to 31 characters. Mid past the end
            ' returns an empty string, so the 32nd box shows text only for values longer than 31
            ' characters, and anything beyond the 32nd character is not printed.
            For lp = 0 To 31
                rect = New Rectangle(140 + lp * charHeight, 167, charHeight, 19)
                e.Graphics.DrawRectangle(p1, rect)
                e.Graphics.DrawString(Mid(pph42Induk.Nama.PadRight(31, " "c), lp + 1, 1), nrmFont3b, Brushes.Black, rect, sfc)
            Next

            e.Graphics.DrawString("3.  Alamat", pgFont3b, Brushes.Black, New PointF(32, 188))
            For lp = 0 To 31
                rect = New Rectangle(140 + lp * charHeight, 190, charHeight, 19)
                e.Graphics.DrawRectangle(p1, rect)
                e.Graphics.DrawString(Mid(pph42Induk.Alamat.PadRight(31, " "c), lp + 1, 1), nrmFont3b, Brushes.Black, rect, sfc)
            Next

            '---- BAGIAN B
            e.Graphics.DrawString("BAGIAN B. OBJEK PAJAK", pgFont3a, Brushes.Black, New PointF(22, 223))
            ' The grey header band of part B runs from y 236 to 281 and holds the column captions
            ' and numbers. The table's column lines are drawn later at x 365, 448, 600 and 645,
            ' separating description, KAP/KJS, object value, rate and tax.
            rect = New Rectangle(23, 236, 779, 45)
            e.Graphics.FillRectangle(Brushes.DarkGray, rect)

            e.Graphics.DrawString("Uraian", pgFont3a, Brushes.Black, New PointF(178, 248))
            e.Graphics.DrawString("KAP/KJS", pgFont3a, Brushes.Black, New PointF(383, 248))
            e.Graphics.DrawString("Nilai Objek Pajak", pgFont3a, Brushes.Black, New PointF(481, 243))
            e.Graphics.DrawString("(Rp)", pgFont3a, Brushes.Black, New PointF(512, 255))
            e.Graphics.DrawString("Tarif", pgFont3a, Brushes.Black, New PointF(610, 243))
            e.Graphics.DrawString("(%)", pgFont3a, Brushes.Black, New PointF(614, 255))
            e.Graphics.DrawString("PPh yang Dipotong/", pgFont3a, Brushes.Black, New PointF(675, 243))
            e.Graphics.DrawString("Dipunggut/Disetor Sendiri (Rp)", pgFont3a, Brushes.Black, New PointF(650, 255))
            e.Graphics.DrawString("(1)", pgFont3a, Brushes.Black, New PointF(187, 268))
            e.Graphics.DrawString("(2)", pgFont3a, Brushes.Black, New PointF(398, 268))
            e.Graphics.DrawString("(3)", pgFont3a, Brushes.Black, New PointF(517, 268))
            e.Graphics.DrawString("(4)", pgFont3a, Brushes.Black, New PointF(616, 268))
            e.Graphics.DrawString("(5)", pgFont3a, Brushes.Black, New PointF(710, 268))


            ' This grey block covers the value columns beside the item 1 and 1.a headings, from y
            ' 281 to 311, where no figures are printed.
            rect = New Rectangle(23 + 425, 281, 355, 30)
            e.Graphics.FillRectangle(Brushes.DarkGray, rect)
            ' Labels are placed every 15 units from y 285. The figure loops below put each row 4
            ' units above its label; for example, the label at 315 pairs with the row at 311.
            ' Moving a label here therefore needs the matching row offset moved in its loop.
            e.Graphics.DrawString("1.   Bunga Deposite/Tabungan, Diskonto SBI dan Jasa Giro", nrmFont2, Brushes.Black, New PointF(35, 285))
            e.Graphics.DrawString("a.   Bunga Deposite/Tabungan", nrmFont2, Brushes.Black, New PointF(52, 300))
            e.Graphics.DrawString("1)   Yang ditempatkan di Dalam Negeri", nrmFont2, Brushes.Black, New PointF(69, 315))
            e.Graphics.DrawString("411128/404", nrmFont2, Brushes.Black, New PointF(379, 315))
            e.Graphics.DrawString("2)   Yang ditempatkan di Luar Negeri", nrmFont2, Brushes.Black, New PointF(69, 330))
            e.Graphics.DrawString("411128/404", nrmFont2, Brushes.Black, New PointF(379, 330))
            e.Graphics.DrawString("b.   Diskonto Sertifikat Bank Indonesia", nrmFont2, Brushes.Black, New PointF(52, 345))
            e.Graphics.DrawString("411128/404", nrmFont2, Brushes.Black, New PointF(379, 345))
            e.Graphics.DrawString("c.   Jasa Giro", nrmFont2, Brushes.Black, New PointF(52, 360))
            e.Graphics.DrawString("411128/404", nrmFont2, Brushes.Black, New PointF(379, 360))

            e.Graphics.DrawString("2.   Transaksi Penjualan Saham", nrmFont2, Brushes.Black, New PointF(35, 375))
            e.Graphics.DrawString("a.   Saham Pendiri", nrmFont2, Brushes.Black, New PointF(52, 390))
            e.Graphics.DrawString("411128/407", nrmFont2, Brushes.Black, New PointF(379, 390))
            e.Graphics.DrawString("b.   Bukan Saham Pendiri", nrmFont2, Brushes.Black, New PointF(52, 405))
            e.Graphics.DrawString("411128/406", nrmFont2, Brushes.Black, New PointF(379, 405))

            e.Graphics.DrawString("3.   Bunga/Diskonto Obligasi dan Surat Berharga Negara", nrmFont2, Brushes.Black, New PointF(35, 420))
            e.Graphics.DrawString("411128/401", nrmFont2, Brushes.Black, New PointF(379, 420))
            e.Graphics.DrawString("4.   Hadiah Undian", nrmFont2, Brushes.Black, New PointF(35, 435))
            e.Graphics.DrawString("411128/405", nrmFont2, Brushes.Black, New PointF(379, 435))

            e.Graphics.DrawString("5.   Persewaan Tanah dan/atau Bangunan", nrmFont2, Brushes.Black, New PointF(35, 450))
            e.Graphics.DrawString("a.   Penyewa sebagai Pemotong PPh", nrmFont2, Brushes.Black, New PointF(52, 465))
            e.Graphics.DrawString("411128/403", nrmFont2, Brushes.Black, New PointF(379, 465))
            e.Graphics.DrawString("b.   Orang Pribadi/Badan yang Menyetor Sendiri PPh", nrmFont2, Brushes.Black, New PointF(52, 480))
            e.Graphics.DrawString("411128/403", nrmFont2, Brushes.Black, New PointF(379, 480))

            e.Graphics.DrawString("6.   Jasa Konstruksi", nrmFont2, Brushes.Black, New PointF(35, 495))
            e.Graphics.DrawString("a.   Perencana Konstruksi", nrmFont2, Brushes.Black, New PointF(52, 510))
            e.Graphics.DrawString("1)   Pengguna Jasa sebagai Pemotong PPh", nrmFont2, Brushes.Black, New PointF(69, 525))
            e.Graphics.DrawString("411128/409", nrmFont2, Brushes.Black, New PointF(379, 525))
            e.Graphics.DrawString("2)   Penyedia Jasa yang Menyetor Sendiri PPh", nrmFont2, Brushes.Black, New PointF(69, 540))
            e.Graphics.DrawString("411128/409", nrmFont2, Brushes.Black, New PointF(379, 540))
            e.Graphics.DrawString("b.   Pelaksana Konstruksi", nrmFont2, Brushes.Black, New PointF(52, 555))
            e.Graphics.DrawString("1)   Pengguna Jasa sebagai Pemotong PPh", nrmFont2, Brushes.Black, New PointF(69, 570))
            e.Graphics.DrawString("411128/409", nrmFont2, Brushes.Black, New PointF(379, 570))
            e.Graphics.DrawString("2)   Penyedia Jasa yang Menyetor Sendiri PPh", nrmFont2, Brushes.Black, New PointF(69, 585))
            e.Graphics.DrawString("411128/409", nrmFont2, Brushes.Black, New PointF(379, 585))
            e.Graphics.DrawString("c.   Pengawas Konstruksi", nrmFont2, Brushes.Black, New PointF(52, 600))
            e.Graphics.DrawString("1)   Pengguna Jasa sebagai Pemotong PPh", nrmFont2, Brushes.Black, New PointF(69, 615))
            e.Graphics.DrawString("411128/409", nrmFont2, Brushes.Black, New PointF(379, 615))
            e.Graphics.DrawString("2)   Penyedia Jasa yang Menyetor Sendiri PPh", nrmFont2, Brushes.Black, New PointF(69, 630))
            e.Graphics.DrawString("411128/409", nrmFont2, Brushes.Black, New PointF(379, 630))

            e.Graphics.DrawString("7.   Wajib Pajak yang Melakukan Pengalihan Hak atas  ", nrmFont2, Brushes.Black, New PointF(35, 645))
            e.Graphics.DrawString("Tanah/Bangunan", nrmFont2, Brushes.Black, New PointF(52, 660))
            e.Graphics.DrawString("411128/402", nrmFont2, Brushes.Black, New PointF(379, 660))

            e.Graphics.DrawString("8.   Bunga Simpanan yang Dibayarkan oleh Koperasi kepada  ", nrmFont2, Brushes.Black, New PointF(35, 675))
            e.Graphics.DrawString("Anggota Wajib Pajak Orang Pribadi", nrmFont2, Brushes.Black, New PointF(52, 690))
            e.Graphics.DrawString("411128/417", nrmFont2, Brushes.Black, New PointF(379, 690))

            e.Graphics.DrawString("9.   Transaksi Derivatif Berupa Kontrak Berjangka yang   ", nrmFont2, Brushes.Black, New PointF(35, 705))
            e.Graphics.DrawString("Diperdagangkan di Bursa", nrmFont2, Brushes.Black, New PointF(52, 720))


            e.Graphics.DrawString("10.  Dividen yang Diterima/Diperoleh Wajib Pajak Orang Pribadi    ", nrmFont2, Brushes.Black, New PointF(33, 735))
            e.Graphics.DrawString("Dalam Negeri", nrmFont2, Brushes.Black, New PointF(52, 750))
            e.Graphics.DrawString("411128/419", nrmFont2, Brushes.Black, New PointF(379, 750))

            e.Graphics.DrawString("11.  Penghasilan Tertentu Lainnya", nrmFont2, Brushes.Black, New PointF(33, 765))
            e.Graphics.DrawString("JUMLAH", nrmFont3a, Brushes.Black, New PointF(168, 823))

            ' This loop runs once and draws the totals row at y 820: A70 under object value and
            ' A71 under tax.
            Dim charHeight2 As Integer = 15
            Dim h2 = 0
            While (h2 < 1)
                rect = New Rectangle(23 + 425, 820 + h2 * charHeight2, 152, charHeight2)
                e.Graphics.DrawString(FormatRupiah(pph42Induk.A70, False), nrmFont2, Brushes.Black, rect, sfr)
                Dim rect4 As New Rectangle(23 + 425 + 160 + 37, 820 + h2 * charHeight2, 158, charHeight2)
                e.Graphics.DrawString(FormatRupiah(pph42Induk.A71, False), nrmFont2, Brushes.Black, rect4, sfr)
                h2 += 1
            End While

            ' The two grey patches on the totals row at y 820 cover x 388 to 471 and the whole
            ' rate column from 600 to 645, the cells that carry no total.
            rect = New Rectangle(23 + 425 - 60, 820, 83, 15)
            e.Graphics.FillRectangle(Brushes.DarkGray, rect)

            rect = New Rectangle(600, 820, 45, 15)
            e.Graphics.FillRectangle(Brushes.DarkGray, rect)
            ' TERBILANG builds the amount in words from the tax total A71, and the text is printed
            ' under the table at y 837.
            e.Graphics.DrawString("Terbilang  " + TERBILANG(pph42Induk.A71), nrmFont3a, Brushes.Black, New PointF(35, 837))

            '---- B.1

            charHeight2 = 15
            ' Item 1 uses four rows from y 311 that take Data(1) to Data(12), three values per
            ' row. Data(3·h2+1) is the object value, +2 the rate and +3 the tax. For example, row
            ' h2 = 2 (label at 345) reads Data(7), Data(8) and Data(9). h2 stops at 3, so every
            ' row of this block gets figures. The rate goes through FormatRupiah with True and the
            ' amounts with False.
            Dim lp3 As Integer = 0
            h2 = 0
            While (h2 < 4)
                rect = New Rectangle(23 + 425, 311 + h2 * charHeight2, 152, charHeight2)
                Dim rect2 As New Rectangle(23 + 425 + 152, 311 + h2 * charHeight2, 45, charHeight2)
                Dim rect3 As New Rectangle(600 + 45, 311 + h2 * charHeight2, 158, charHeight2)

                If h2 <> 4 Then
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 1), False), nrmFont2, Brushes.Black, rect, sfr)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 2), True), nrmFont2, Brushes.Black, rect2, sfc)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 3), False), nrmFont2, Brushes.Black, rect3, sfr)

                    lp3 += 3
                Else
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect2)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect3)
                End If
                ' The rule sits at the top of each row and spans the value, rate and tax columns
                ' from x 448 to 803.
                e.Graphics.DrawLine(p1, 23 + 425, 311 + h2 * charHeight2, 23 + 780, 311 + h2 * charHeight2)
                h2 += 1
            End While

            charHeight2 = 15
            lp3 = 0
            h2 = 0
            ' Item 2 and items 3 and 4 use rows at y 386, 401, 416 and 431, which take Data(13) to
            ' Data(24) with the same three-per-row layout. They line up with the labels at 390,
            ' 405, 420 and 435.
            While (h2 < 4)
                rect = New Rectangle(23 + 425, 386 + h2 * charHeight2, 152, charHeight2)
                Dim rect2 As New Rectangle(23 + 425 + 152, 386 + h2 * charHeight2, 45, charHeight2)
                Dim rect3 As New Rectangle(600 + 45, 386 + h2 * charHeight2, 158, charHeight2)

                If h2 <> 4 Then
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 13), False), nrmFont2, Brushes.Black, rect, sfr)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 14), True), nrmFont2, Brushes.Black, rect2, sfc)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 15), False), nrmFont2, Brushes.Black, rect3, sfr)
                    lp3 += 3
                Else
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect2)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect3)
                End If
                e.Graphics.DrawLine(p1, 23 + 425, 386 + h2 * charHeight2, 23 + 780, 386 + h2 * charHeight2)
                h2 += 1
            End While

            e.Graphics.DrawLine(p1, 23 + 425, 446, 23 + 780, 446)

            charHeight2 = 15
            lp3 = 0
            h2 = 0
            ' Item 5 uses three rows from y 446. Row 0 faces the item 5 heading and is greyed.
            ' Rows 1 and 2, at y 461 and 476, take Data(25) to Data(30): row 1 reads Data(25..27)
            ' and row 2 reads Data(28..30). Here each rule is drawn at the bottom of its row, 15
            ' below its top.
            While (h2 < 3)
                rect = New Rectangle(23 + 425, 446 + h2 * charHeight2, 152, charHeight2)
                Dim rect2 As New Rectangle(23 + 425 + 152, 446 + h2 * charHeight2, 45, charHeight2)
                Dim rect3 As New Rectangle(600 + 45, 446 + h2 * charHeight2, 158, charHeight2)

                If h2 <> 0 Then
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 22), False), nrmFont2, Brushes.Black, rect, sfr)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 23), True), nrmFont2, Brushes.Black, rect2, sfc)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 24), False), nrmFont2, Brushes.Black, rect3, sfr)
                    lp3 += 3
                Else
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect2)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect3)
                End If
                e.Graphics.DrawLine(p1, 23 + 425, 446 + h2 * charHeight2 + 15, 23 + 780, 446 + h2 * charHeight2 + 15)
                h2 += 1
            End While

            ' This grey block from y 491 to 521 covers the item 6 and 6.a headings, which have no
            ' figures.
            rect = New Rectangle(23 + 425, 446 + 45, 355, 30)
            e.Graphics.FillRectangle(Brushes.DarkGray, rect)
            e.Graphics.DrawLine(p1, 23 + 425, 476 + 45, 23 + 780, 476 + 45)


            charHeight2 = 15
            lp3 = 0
            h2 = 0
            ' Item 6.a uses a block starting at y 521. Its first two rows take Data(31) to
            ' Data(36), for the payer and provider lines. The third row, at 551, is greyed because
            ' it faces the 6.b heading.
            While (h2 < 3)
                rect = New Rectangle(23 + 425, 476 + 45 + h2 * charHeight2, 152, charHeight2)
                Dim rect2 As New Rectangle(23 + 425 + 152, 476 + 45 + h2 * charHeight2, 45, charHeight2)
                Dim rect3 As New Rectangle(600 + 45, 476 + 45 + h2 * charHeight2, 158, charHeight2)

                If h2 <> 2 Then
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 31), False), nrmFont2, Brushes.Black, rect, sfr)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 32), True), nrmFont2, Brushes.Black, rect2, sfc)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 33), False), nrmFont2, Brushes.Black, rect3, sfr)
                    lp3 += 3
                Else
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect2)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect3)
                End If
                e.Graphics.DrawLine(p1, 23 + 425, 476 + 60 + h2 * charHeight2, 23 + 780, 476 + 60 + h2 * charHeight2)
                h2 += 1
            End While

            charHeight2 = 15
            lp3 = 0
            h2 = 0
            ' Item 6.b uses the same pattern from y 566. Data(37) to Data(42) fill the two rows at
            ' 566 and 581, and the row at 596 is greyed under the 6.c heading.
            While (h2 < 3)
                rect = New Rectangle(23 + 425, 476 + 90 + h2 * charHeight2, 152, charHeight2)
                Dim rect2 As New Rectangle(23 + 425 + 152, 476 + 90 + h2 * charHeight2, 45, charHeight2)
                Dim rect3 As New Rectangle(600 + 45, 476 + 90 + h2 * charHeight2, 158, charHeight2)

                If h2 <> 2 Then
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 37), False), nrmFont2, Brushes.Black, rect, sfr)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 38), True), nrmFont2, Brushes.Black, rect2, sfc)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 39), False), nrmFont2, Brushes.Black, rect3, sfr)
                    lp3 += 3
                Else
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect2)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect3)
                End If
                e.Graphics.DrawLine(p1, 23 + 425, 476 + 105 + h2 * charHeight2, 23 + 780, 476 + 105 + h2 * charHeight2)
                h2 += 1
            End While


            charHeight2 = 15
            lp3 = 0
            h2 = 0
            ' Item 6.c follows from y 611. Data(43) to Data(48) fill rows 611 and 626, and the
            ' grey row at 641 covers the first line of item 7.
            While (h2 < 3)
                rect = New Rectangle(23 + 425, 476 + 135 + h2 * charHeight2, 152, charHeight2)
                Dim rect2 As New Rectangle(23 + 425 + 152, 476 + 135 + h2 * charHeight2, 45, charHeight2)
                Dim rect3 As New Rectangle(600 + 45, 476 + 135 + h2 * charHeight2, 158, charHeight2)

                If h2 <> 2 Then
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 43), False), nrmFont2, Brushes.Black, rect, sfr)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 44), True), nrmFont2, Brushes.Black, rect2, sfc)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 45), False), nrmFont2, Brushes.Black, rect3, sfr)
                    lp3 += 3
                Else
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect2)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect3)
                End If
                e.Graphics.DrawLine(p1, 23 + 425, 476 + 150 + h2 * charHeight2, 23 + 780, 476 + 150 + h2 * charHeight2)
                h2 += 1
            End While

            charHeight2 = 15
            lp3 = 0
            h2 = 0
            ' Item 7 gets one figure row at y 656, on its second label line, reading Data(49) to
            ' Data(51). The grey row at 671 covers the first line of item 8.
            While (h2 < 2)
                rect = New Rectangle(23 + 425, 476 + 180 + h2 * charHeight2, 152, charHeight2)
                Dim rect2 As New Rectangle(23 + 425 + 152, 476 + 180 + h2 * charHeight2, 45, charHeight2)
                Dim rect3 As New Rectangle(600 + 45, 476 + 180 + h2 * charHeight2, 158, charHeight2)

                If h2 <> 1 Then
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 49), False), nrmFont2, Brushes.Black, rect, sfr)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 50), True), nrmFont2, Brushes.Black, rect2, sfc)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 51), False), nrmFont2, Brushes.Black, rect3, sfr)
                    lp3 += 3
                Else
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect2)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect3)
                End If
                e.Graphics.DrawLine(p1, 23 + 425, 476 + 210 + h2 * charHeight2, 23 + 780, 476 + 210 + h2 * charHeight2)
                h2 += 1
            End While

            charHeight2 = 15
            lp3 = 0
            h2 = 0
            ' Item 8 gets its figure row at y 686, reading Data(52) to Data(54). The grey row at
            ' 701 covers the first line of item 9.
            While (h2 < 2)
                rect = New Rectangle(23 + 425, 476 + 210 + h2 * charHeight2, 152, charHeight2)
                Dim rect2 As New Rectangle(23 + 425 + 152, 476 + 210 + h2 * charHeight2, 45, charHeight2)
                Dim rect3 As New Rectangle(600 + 45, 476 + 210 + h2 * charHeight2, 158, charHeight2)

                If h2 <> 1 Then
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 52), False), nrmFont2, Brushes.Black, rect, sfr)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 53), True), nrmFont2, Brushes.Black, rect2, sfc)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 54), False), nrmFont2, Brushes.Black, rect3, sfr)
                    lp3 += 3
                Else
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect2)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect3)
                End If
                e.Graphics.DrawLine(p1, 23 + 425, 476 + 240 + h2 * charHeight2, 23 + 780, 476 + 240 + h2 * charHeight2)
                h2 += 1
            End While

            charHeight2 = 15
            lp3 = 0
            h2 = 0
            ' Item 10 gets its figure row at y 746, on its second label line, reading Data(55) to
            ' Data(57). The grey row at 761 covers the item 11 heading.
            While (h2 < 2)
                rect = New Rectangle(23 + 425, 476 + 270 + h2 * charHeight2, 152, charHeight2)
                Dim rect2 As New Rectangle(23 + 425 + 152, 476 + 270 + h2 * charHeight2, 45, charHeight2)
                Dim rect3 As New Rectangle(600 + 45, 476 + 270 + h2 * charHeight2, 158, charHeight2)

                If h2 <> 1 Then
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 55), False), nrmFont2, Brushes.Black, rect, sfr)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 56), True), nrmFont2, Brushes.Black, rect2, sfc)
                    e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(h2 * 3 + 57), False), nrmFont2, Brushes.Black, rect3, sfr)
                    lp3 += 3
                Else
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect2)
                    e.Graphics.FillRectangle(Brushes.DarkGray, rect3)
                End If
                e.Graphics.DrawLine(p1, 23 + 425, 476 + 270 + h2 * charHeight2, 23 + 780, 476 + 270 + h2 * charHeight2)
                h2 += 1
            End While


            ' Item 11 has three free-text lines, a, b and c. Each case prints a description from
            ' Data(58), Data(62) or Data(66) in rect5, at y 773, 788 or 803, cut by Mid to 105, 42
            ' and 100 characters. It then prints three figures from the next three Data slots, so
            ' the three lines use Data(58) to Data(69) in order.
            Dim h3 As Single = 0
            For h3 = 0 To 2
                Dim rect2 As Rectangle
                Dim rect3 As Rectangle
                Dim rect5 As Rectangle = New Rectangle(23 + 37, 773 + h3 * charHeight2, 413, charHeight2)
                Select Case h3
                    Case 0
                        e.Graphics.DrawString("a.", nrmFont1, Brushes.Black, New PointF(52, 776))
                        e.Graphics.DrawString(Mid(pph42Induk.Data(58), 1, 105), nrmFont1, Brushes.Black, rect5, sf)

                        rect = New Rectangle(23 + 425, 776, 152, charHeight2)
                        rect2 = New Rectangle(23 + 425 + 152, 776, 45, charHeight2)
                        rect3 = New Rectangle(600 + 45, 776, 158, charHeight2)
                        charHeight2 = 15
                        lp3 = 0
                        e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(59), False), nrmFont2, Brushes.Black, rect, sfr)
                        e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(60), True), nrmFont2, Brushes.Black, rect2, sfc)
                        e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(61), False), nrmFont2, Brushes.Black, rect3, sfr)

                        lp3 += 4
                        ' h2 is still 2 from the last While, so this rule lands at 476 + 270 + 30
                        ' = 776, the top of line a.
                        e.Graphics.DrawLine(p1, 23 + 425, 476 + 270 + h2 * charHeight2, 23 + 780, 476 + 270 + h2 * charHeight2)

                    Case 1
                        e.Graphics.DrawString("b.", nrmFont1, Brushes.Black, New PointF(52, 791))
                        e.Graphics.DrawString(Mid(pph42Induk.Data(62), 1, 42), nrmFont1, Brushes.Black, rect5, sf)

                        ' h2 is still 2 here, so this row lands at y 476 + 285 + 30 = 791 and case
                        ' 2 lands at 476 + 300 + 30 = 806. Both depend on the count of the While
                        ' loop above.
                        rect = New Rectangle(23 + 425, 476 + 285 + h2 * charHeight2, 152, charHeight2)
                        rect2 = New Rectangle(23 + 425 + 152, 476 + 285 + h2 * charHeight2, 45, charHeight2)
                        rect3 = New Rectangle(600 + 45, 476 + 285 + h2 * charHeight2, 158, charHeight2)
                        charHeight2 = 15
                        lp3 = 0
                        e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(63), False), nrmFont2, Brushes.Black, rect, sfr)
                        e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(64), True), nrmFont2, Brushes.Black, rect2, sfc)
                        e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(65), False), nrmFont2, Brushes.Black, rect3, sfr)

                        lp3 += 4
                        e.Graphics.DrawLine(p1, 23 + 425, 476 + 285 + h2 * charHeight2, 23 + 780, 476 + 285 + h2 * charHeight2)

                    Case 2
                        e.Graphics.DrawString("c.", nrmFont1, Brushes.Black, New PointF(52, 806))
                        e.Graphics.DrawString(Mid(pph42Induk.Data(66), 1, 100), nrmFont1, Brushes.Black, rect5, sf)

                        rect = New Rectangle(23 + 425, 476 + 300 + h2 * charHeight2, 152, charHeight2)
                        rect2 = New Rectangle(23 + 425 + 152, 476 + 300 + h2 * charHeight2, 45, charHeight2)
                        rect3 = New Rectangle(600 + 45, 476 + 300 + h2 * charHeight2, 158, charHeight2)
                        charHeight2 = 15
                        lp3 = 0
                        e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(67), False), nrmFont2, Brushes.Black, rect, sfr)
                        e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(68), True), nrmFont2, Brushes.Black, rect2, sfc)
                        e.Graphics.DrawString(FormatRupiah(pph42Induk.Data(69), False), nrmFont2, Brushes.Black, rect3, sfr)

                        lp3 += 4
                        e.Graphics.DrawLine(p1, 23 + 425, 476 + 300 + h2 * charHeight2, 23 + 780, 476 + 300 + h2 * charHeight2)
                End Select
            Next

            ' The outer frame of part B runs from y 236 to 851, and the verticals from 236 to 835
            ' split the five columns. The horizontals at 268 and 281 close the header band, and
            ' those at 820 and 835 bound the totals row.
            rect = New Rectangle(23, 236, 779, 615)
            e.Graphics.DrawRectangle(p2, rect)
            e.Graphics.DrawLine(p1, 23 + 342, 236, 23 + 342, 835)
            e.Graphics.DrawLine(p1, 23 + 425, 236, 23 + 425, 835)
            e.Graphics.DrawLine(p1, 23 + 425 + 152, 236, 23 + 425 + 152, 835)
            e.Graphics.DrawLine(p1, 23 + 425 + 152 + 45, 236, 23 + 425 + 152 + 45, 835)

            e.Graphics.DrawLine(p1, 23, 268, 23 + 780, 268)
            e.Graphics.DrawLine(p1, 23, 281, 23 + 780, 281)

            e.Graphics.DrawLine(p1, 23, 820, 23 + 780, 820)
            e.Graphics.DrawLine(p1, 23, 835, 23 + 780, 835)

            '-----
            e.Graphics.DrawString("BAGIAN C. LAMPIRAN", pgFont3a, Brushes.Black, New PointF(22, 860))
            rect = New Rectangle(23, 875, 779, 95)
            e.Graphics.DrawRectangle(p2, rect)

            ' Part C has four checkbox rows at y 879 + 17·h2 + 4·(h2 + 1), that is 883, 904, 925
            ' and 946. A box is ticked when its Data slot (72, 74, 75 or 77) is positive. Rows 1
            ' and 3 also show a sheet count from Data(73) and Data(76).
            charHeight2 = 17
            h2 = 0
            While (h2 < 4)
                rect = New Rectangle(52, 879 + h2 * charHeight2 + (h2 + 1) * 4, 19, charHeight2)
                e.Graphics.DrawRectangle(p1, rect)
                Select Case h2
                    Case 0
                        ' The tick is drawn before rect is reassigned to the count box in cases 0
                        ' and 2. Swapping those steps would put the x into the count box instead
                        ' of the checkbox.
                        If pph42Induk.Data(72) > 0 Then e.Graphics.DrawString("x", nrmFont2, Brushes.Black, rect, sfc)
                        e.Graphics.DrawString("1.   ", nrmFont2, Brushes.Black, New Point(35, 885 + h2 * charHeight2 + (h2 + 1) * 4))
                        e.Graphics.DrawString("Surat Setoran Pajak :    ", nrmFont2, Brushes.Black, New Point(80, 885 + h2 * charHeight2 + (h2 + 1) * 4))

                        rect = New Rectangle(180, 883, 50, 17)
                        e.Graphics.DrawRectangle(p1, rect)
                        e.Graphics.DrawString(pph42Induk.Data(73), nrmFont2, Brushes.Black, rect, sfc)
                        e.Graphics.DrawString("lembar.", nrmFont2, Brushes.Black, New Point(235, 885 + h2 * charHeight2 + (h2 + 1) * 4))
                    Case 1
                        If pph42Induk.Data(74) > 0 Then e.Graphics.DrawString("x", nrmFont2, Brushes.Black, rect, sfc)
                        e.Graphics.DrawString("2.   ", nrmFont2, Brushes.Black, New Point(35, 885 + h2 * charHeight2 + (h2 + 1) * 4))
                        e.Graphics.DrawString("Daftar Bukti Pemotongan/Pemungutan PPh Final Pasal 4 Ayat (2).", nrmFont2, Brushes.Black, New Point(80, 885 + h2 * charHeight2 + (h2 + 1) * 4))
                    Case 2
                        If pph42Induk.Data(75) > 0 Then e.Graphics.DrawString("x", nrmFont2, Brushes.Black, rect, sfc)
                        e.Graphics.DrawString("3.   ", nrmFont2, Brushes.Black, New Point(35, 885 + h2 * charHeight2 + (h2 + 1) * 4))
                        e.Graphics.DrawString("Bukti Pemotongan/Pemungutan PPh Final Pasal 4 Ayat (2):", nrmFont2, Brushes.Black, New Point(80, 885 + h2 * charHeight2 + (h2 + 1) * 4))

                        ' 883 + 42 = 925 puts this count box on the same line as row 2's checkbox.
                        rect = New Rectangle(350, 883 + 42, 50, 17)
                        e.Graphics.DrawRectangle(p1, rect)
                        e.Graphics.DrawString(pph42Induk.Data(76), nrmFont2, Brushes.Black, rect, sfc)
                        e.Graphics.DrawString("lembar.", nrmFont2, Brushes.Black, New Point(405, 885 + h2 * charHeight2 + (h2 + 1) * 4))
                    Case Else
                        If pph42Induk.Data(77) > 0 Then e.Graphics.DrawString("x", nrmFont2, Brushes.Black, rect, sfc)
                        e.Graphics.DrawString("4.   ", nrmFont2, Brushes.Black, New Point(35, 885 + h2 * charHeight2 + (h2 + 1) * 4))
                        e.Graphics.DrawString("Surat Kuasa Khusus.", nrmFont2, Brushes.Black, New Point(80, 885 + h2 * charHeight2 + (h2 + 1) * 4))
                End Select
                h2 += 1
            End While

            e.Graphics.DrawString("BAGIAN D. PERNYATAAN DAN TANDA TANGAN", pgFont3a, Brushes.Black, New PointF(22, 980))

            ' The officer section on the right, from x 600 to 803, holds the "SPT Masa Diterima"
            ' checkboxes at y 1030 and 1050 (from 1025 + 15·h2 + 5·(h2 + 1)) and eight date boxes
            ' at y 1090 from x 628. All of these stay empty for the officer to fill in.
            rect = New Rectangle(600, 995, 203, 15)
            e.Graphics.FillRectangle(Brushes.DarkGray, rect)
            e.Graphics.DrawString("Diisi Oleh Petugas", pgFont3a, Brushes.Black, New PointF(660, 999))

            e.Graphics.DrawString("SPT Masa Diterima: ", nrmFont2, Brushes.Black, New PointF(605, 1015))
            charHeight2 = 15
            h2 = 0
            While (h2 < 2)
                rect = New Rectangle(623 + 4, 1025 + h2 * charHeight2 + (h2 + 1) * 5, 20, charHeight2)
                e.Graphics.DrawRectangle(p1, rect)
                Select Case h2
                    Case 0
                        e.Graphics.DrawString("Langsung dari WP", nrmFont2, Brushes.Black, New Point(660, 1030 + h2 * charHeight2 + (h2 + 1) * 4))
                    Case 1
                        e.Graphics.DrawString("Melalui Pos", nrmFont2, Brushes.Black, New Point(660, 1030 + h2 * charHeight2 + (h2 + 1) * 4))
                End Select
                h2 += 1
            End While

            charHeight2 = 19
            h2 = 0
            While (h2 < 8)
                rect = New Rectangle(623 + 5 + h2 * charHeight2, 1090, charHeight2, 17)
                e.Graphics.DrawRectangle(p1, rect)
                h2 += 1
            End While
            e.Graphics.DrawString("tanggal    bulan          tahun  ", nrmFont2, Brushes.Black, New PointF(623 + 5, 1113 + 2))
            e.Graphics.DrawString("Tanda Tangan", nrmFont2, Brushes.Black, New PointF(600 + 5, 1140))

            e.Graphics.DrawString("Dengan menyadari sepenuhnya akan segala akibatnya termasuk sanksi-sanksi sesuai dengan ketentuan", nrmFont2, Brushes.Black, New PointF(35, 1005))
            e.Graphics.DrawString("perundang-undangan yang berlaku, saya menyatakan bahwa apa yang telah saya beritahukan diatasa beserta ", nrmFont2, Brushes.Black, New PointF(35, 1020))
            e.Graphics.DrawString("lampiran-lampirannya adalah benar, lengkap dan jelas.", nrmFont2, Brushes.Black, New PointF(35, 1035))

            ' The signer role box is ticked when A87 is positive for the first option or A88 is
            ' positive for the second. The two tests are independent, so both boxes or neither can
            ' be ticked.
            rect = New Rectangle(33, 1060, 20, 15)
            e.Graphics.DrawRectangle(p1, rect)
            e.Graphics.DrawString("PEMOTONG PAJAK/PIMPINAN", nrmFont2, Brushes.Black, New PointF(33 + 26.5, 1060 + 4))
            If pph42Induk.A87 > 0 Then e.Graphics.DrawString("x", nrmFont2, Brushes.Black, rect, sfc)

            rect = New Rectangle(312, 1060, 20, 15)
            e.Graphics.DrawRectangle(p1, rect)
            e.Graphics.DrawString("KUASA WAJIB PAJAK", nrmFont2, Brushes.Black, New PointF(312 + 25, 1060 + 4))
            If pph42Induk.A88 > 0 Then e.Graphics.DrawString("x", nrmFont2, Brushes.Black, rect, sfc)

            e.Graphics.DrawString("Nama", nrmFont2, Brushes.Black, New PointF(23 + 10, 1064 + 25))
            ' Twenty-four name boxes of 19 units start at x 80 and hold characters 1 to 24 of A89.
            ' The padding to 31 only makes sure short names leave blank boxes.
            For lp = 0 To 23
                rect = New Rectangle(100 - 20 + lp * charHeight, 1083, charHeight, 19)
                e.Graphics.DrawRectangle(p1, rect)
                e.Graphics.DrawString(Mid(pph42Induk.A89.PadRight(31, " "c), lp + 1, 1), nrmFont2, Brushes.Black, rect, sfc)
            Next

            e.Graphics.DrawString("NPWP", nrmFont2, Brushes.Black, New PointF(23 + 10, 1114 + 20))
            ' The signer's NPWP uses the same box-skipping scheme as part A. The 15 characters of
            ' A90 go over positions 0 to 19, with gaps at 2, 6, 10, 12 and 16, and every visited
            ' position is boxed.
            lp2 = 0
            For lp = 0 To 19
                rect = New Rectangle(100 - 20 + lp * charHeight, 1110, charHeight, 19)
                e.Graphics.DrawRectangle(p1, rect)
                e.Graphics.DrawString(Mid(pph42Induk.A90.PadRight(15, " "c), lp2 + 1, 1), nrmFont2, Brushes.Black, rect, sfc)

                If lp = 1 Or lp = 5 Or lp = 9 Or lp = 11 Or lp = 15 Then
                    lp += 1
                End If
                lp2 += 1
            Next

            e.Graphics.DrawString("Tanda Tangan & Cap", nrmFont2, Brushes.Black, New PointF(23 + 10, 1114 + 23 + 2))

            e.Graphics.DrawString("Tanggal", nrmFont2, Brushes.Black, New PointF(312 + 23 + 10 + 8, 1140 - 1 + 5))
            ' Only the first 8 characters, after removing any "/", reach the boxes: ddMMyyyy.
            Dim str4 As String = pph42Induk.A91
            charHeight2 = 19
            h2 = 0
            While (h2 < 8)
                rect = New Rectangle(362 + h2 * charHeight2, 1140, charHeight2, 17)
                e.Graphics.DrawRectangle(p1, rect)
                e.Graphics.DrawString(Mid(str4.Replace("/", ""), h2 + 1, 1), nrmFont2, Brushes.Black, rect, sfc)
                h2 += 1
            End While

            e.Graphics.DrawString("tanggal   bulan            tahun  ", nrmFont2, Brushes.Black, New PointF(362 + 2, 1157 + 8))

            ' The frame of part D runs from y 995 to 1195. The thick vertical at x 623 separates
            ' the officer column. Rules at 1055 (left side only), 1135 (full width), 1010 and 1075
            ' (right side) divide the bands, and a short vertical at x 510 splits the bottom band.
            rect = New Rectangle(23, 995, 779, 200)
            e.Graphics.DrawRectangle(p2, rect)
            e.Graphics.DrawLine(p2, 23 + 425 + 175, 1010 - 15, 23 + 425 + 175, 1010 + 185)
            e.Graphics.DrawLine(p1, 23 + 425 + 175 - 113, 1010 + 125, 23 + 425 + 175 - 113, 1010 + 185)
            e.Graphics.DrawLine(p1, 23, 1010 + 45, 23 + 780 - 177, 1010 + 45)
            e.Graphics.DrawLine(p1, 23, 1010 + 125, 23 + 780, 1010 + 125)
            e.Graphics.DrawLine(p1, 23 + 425 + 175, 1010 + 65, 23 + 780, 1010 + 65)
            e.Graphics.DrawLine(p1, 23 + 425 + 175, 1010, 23 + 780, 1010)

            e.Graphics.DrawString("F.1.1.32.04", pgFont3a, Brushes.Black, New PointF(30, 1230))
            e.Graphics.DrawString("Lampiran I.1 Peraturan Direktur Jenderal Pajak Nomor PER-53/PJ/2009", pgFont3a, Brushes.Black, New PointF(465, 1230))

            ' Both transforms are prepended, so the rotation applies first. A point (x, y) given
            ' below lands on the page at (y, 1300 − x): text runs upward along the page, with x
            ' measured up from the bottom edge. For example, "Tanggal" at (217, 15) appears at
            ' page x 15, y 1083.
            With e.Graphics
                .TranslateTransform(0, 1300)
                .RotateTransform(270)

                e.Graphics.DrawString("Tanggal", nrmFont2, Brushes.Black, New PointF(812 - 605 + 10, 15))
                e.Graphics.DrawString("........", nrmFont2, Brushes.Black, New PointF(812 - 620 + 18 / 2, 15))
                e.Graphics.DrawString("........", nrmFont2, Brushes.Black, New PointF(812 - 645 - 18 / 2, 15))
                e.Graphics.DrawString("........", nrmFont2, Brushes.Black, New PointF(812 - 670 + 18 / 2, 15))

                ' These dotted marks use large y values, so they land further right. For example,
                ' (116, 682) appears at page x 682, y 1184.
                e.Graphics.DrawString("........", nrmFont2, Brushes.Black, New PointF(812 - 696, 1300 - 620 + 2))
                e.Graphics.DrawString("........", nrmFont2, Brushes.Black, New PointF(812 - 696, 1300 - 658 + 2))
                e.Graphics.DrawString("........", nrmFont2, Brushes.Black, New PointF(812 - 696, 1300 - 697 + 2))

                e.Graphics.DrawString("........", nrmFont2, Brushes.Black, New PointF(812 - 772, 1300 - 771 + 2))
            End With
            ' This restores the identity transform, so anything drawn after this point on the page
            ' uses plain page coordinates again.
            e.Graphics.ResetTransform()

            ' Fonts, pens and StringFormats are released here, inside the Try, after the last draw
            ' call of the page.
            pgFont1.Dispose() : pgFont2.Dispose() : pgFont3.Dispose() : pgFont3a.Dispose() : pgFont3b.Dispose() : pgFont3c.Dispose() : pgFont4.Dispose() : pgFont5.Dispose() : pgFont6.Dispose()
            nrmFont1.Dispose() : nrmFont2.Dispose() : nrmFont3.Dispose() : nrmFont3a.Dispose() : nrmFont3b.Dispose() : nrmFont4.Dispose()
            p2.Dispose() : p1.Dispose() : p1l.Dispose() : p0.Dispose() : sf.Dispose() : sfr.Dispose() : sfc.Dispose()
        Finally
            ' The IndukSpt data access object is closed and disposed on every exit, including when
            ' FromFile or GetInduk throws.
            dao.Close()
            dao.Dispose()
        End Try

    End Sub
#End Region

#Region "#### Cetak Daftar Bupot PPh4 ayat 2"

    ''' <summary>
    ''' Unlike the other two Prepare functions, this one reads the data now. It copies the slip rows
    ''' into dtCetak with a running number, sets the page count and resets intPagePrinted. It then
    ''' returns a document whose handler pages through dtCetak. Calling it again rebuilds dtCetak
    ''' and restarts paging for the new document.
    ''' </summary>
    Private Function PrepareDaftarBupotPPh42() As PrintDocument

        Dim dao As New DataAccess.PPh42.BuktiPotong(ACCESS_FILE_PATH)
        dao.Open()

        ' The slip rows for the chosen return come from GetListOfBpLamp2, called with tplHdr.Id
        ' and two empty strings.
        Dim dtSource1 = dao.GetListOfBpLamp2(tplHdr.Id, "", "")
        Dim dtSource2 = dao.GetListOfBpLampSS(tplHdr.Id, "", "")

        dtCetak = New DataTable
        ' The columns are typed, and bruto and pph are Double so the page handler can add them
        ' into sumBruto and sumPPh. The string buffer values are converted by the table on Add. A
        ' value that cannot be converted throws out of this function and ends in Button1_Click's
        ' ShowError.
        dtCetak.Columns.Add(New DataColumn("no", System.Type.GetType("System.Int32")))
        dtCetak.Columns.Add(New DataColumn("npwp", System.Type.GetType("System.String")))
        dtCetak.Columns.Add(New DataColumn("nama", System.Type.GetType("System.String")))
        dtCetak.Columns.Add(New DataColumn("nomor", System.Type.GetType("System.String")))
        dtCetak.Columns.Add(New DataColumn("tanggal", System.Type.GetType("System.String")))
        dtCetak.Columns.Add(New DataColumn("bruto", System.Type.GetType("System.Double")))
        dtCetak.Columns.Add(New DataColumn("pph", System.Type.GetType("System.Double")))

        Dim lp As Integer = 0
        Dim table1 = New String(6) {}
        For Each dtr As DataRow In dtSource1.Rows
            lp += 1

            table1 = New String(6) {}
            ' The running number starts at 1 and follows the order in which GetListOfBpLamp2
            ' returns the rows. It is not reset per page, so with 45 rows per page, page 2 starts
            ' at 46.
            table1(0) = lp
            table1(1) = dtr("Npwp")
            table1(2) = dtr("Nama")
            table1(3) = dtr("Nomor")
            table1(4) = dtr("Tanggal")
            table1(5) = dtr("JumlahBruto")
            table1(6) = dtr("JumlahPPh")

            dtCetak.Rows.Add(table1)
        Next

        dao.Close()
        dao.Dispose()

        ' Count / rowPerPage is floating-point division, so Ceiling rounds any partial page up: 45
        ' rows give 1 page and 46 give 2. With no rows the count is 0, yet the first PrintPage
        ' call still draws an empty table. That page gets no JUMLAH row, because intPagePrinted +
        ' 1 is 1, not 0.
        intPageToPrint = Math.Ceiling(dtCetak.Rows.Count / rowPerPage)

        ' Starting from 0 here means a freshly built document begins at its first row even if an
        ' earlier one stopped part way.
        intPagePrinted = 0

        PrepareDaftarBupotPPh42 = New PrintDocument()
        AddHandler PrepareDaftarBupotPPh42.PrintPage, AddressOf KertasDaftarDocToPrint
        PrepareDaftarBupotPPh42.DefaultPageSettings.Color = False
        PrepareDaftarBupotPPh42.DefaultPageSettings.PaperSize = New Printing.PaperSize("F4", 850, 1300)
        PrepareDaftarBupotPPh42.DefaultPageSettings.Margins = New Printing.Margins(100, 105, 47, 150)

    End Function

    ''' <summary>
    ''' Draws one page of the slip list per call. Each page gets the fixed header and period boxes,
    ''' up to rowPerPage rows of dtCetak starting at intPagePrinted · rowPerPage, the totals row
    ''' (last page only) and the signer block. The signer block comes from GetInduk(tplHdr.Id),
    ''' which is fetched again for every page. The handler then advances intPagePrinted and asks for
    ''' another page while pages remain.
    ''' </summary>
    Private Sub KertasDaftarDocToPrint(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        Dim pph42Induk As New DataTemplate.PPh42.IndukSpt

        Dim dao As New DataAccess.PPh42.IndukSpt(ACCESS_FILE_PATH)

        Try
            Dim logo As Image = Image.FromFile("path1.jpg")
            e.Graphics.DrawImage(logo, New Point(37, 52))
            logo.Dispose()

            dao.Open()
            pph42Induk = dao.GetInduk(tplHdr.Id)

            Dim pgFont1 As New Font("Arial", 4, FontStyle.Bold)
            Dim pgFont2 As New Font("Arial", 5, FontStyle.Bold)
            Dim pgFont3 As New Font("Arial", 6, FontStyle.Bold)
            Dim pgFont3a As New Font("Arial", 7, FontStyle.Bold)
            Dim pgFont3b As New Font("Arial", 8, FontStyle.Bold)
            Dim pgFont3c As New Font("Arial", 9, FontStyle.Bold)
            Dim pgFont4 As New Font("Arial", 10, FontStyle.Bold)
            Dim pgFont5 As New Font("Arial", 14, FontStyle.Bold)
            Dim pgFont6 As New Font("Arial", 28, FontStyle.Bold)
            Dim nrmFont1 As New Font("Arial", 4)
            Dim nrmFont2 As New Font("Arial", 5)
            Dim nrmFont3 As New Font("Arial", 6)
            Dim nrmFont3a As New Font("Arial", 7)
            Dim nrmFont3b As New Font("Arial", 8)
            Dim nrmFont4 As New Font("Arial", 10)
            Dim p2 As New System.Drawing.Pen(Brushes.Black, 2)
            Dim p1 As New System.Drawing.Pen(Brushes.Black, 1)
            Dim p1l As New System.Drawing.Pen(Brushes.LightGray, 1)
            Dim p0 As New System.Drawing.Pen(Brushes.Black, 0)
            Dim sf As New StringFormat
            sf.LineAlignment = StringAlignment.Center
            Dim sfr As New StringFormat
            sfr.FormatFlags = StringFormatFlags.DirectionRightToLeft
            sfr.LineAlignment = StringAlignment.Center
            Dim sfc As New StringFormat
            sfc.Alignment = StringAlignment.Center
            sfc.LineAlignment = StringAlignment.Center
            e.PageSettings.PaperSize = New Printing.PaperSize("F4", 850, 1300)
            e.PageSettings.Margins = New Printing.Margins(0, 0, 0, 0)


            '--- top left
            Dim rect As New Rectangle(20, 21, 20, 6)
            ' The corner marks of this form are smaller than on the main form and sit at x 20 and
            ' 788 and at y 21 and 1282.
            e.Graphics.FillRectangle(Brushes.Black, rect)

            '--- top right
            rect = New Rectangle(817 - 29, 21, 20, 6)
            e.Graphics.FillRectangle(Brushes.Black, rect)

            '--- bottom left
            rect = New Rectangle(20, 1282, 20, 6)
            e.Graphics.FillRectangle(Brushes.Black, rect)

            '--- bottom right
            rect = New Rectangle(817 - 29, 1282, 20, 6)
            e.Graphics.FillRectangle(Brushes.Black, rect)

            ' The header frame runs from y 35 to 120 (1300 − 1265 and 1300 − 1180). It is split at
            ' x 115, 216 and 620 into the logo, the ministry name, the title and the period cells.
            e.Graphics.DrawLine(p2, 20, 1300 - 1265, 817 - 9, 1300 - 1265)
            e.Graphics.DrawLine(p2, 20, 1300 - 1180, 817 - 9, 1300 - 1180)
            e.Graphics.DrawLine(p2, 20, 1300 - 1265, 20, 1300 - 1180)
            e.Graphics.DrawLine(p1, 115, 1300 - 1265, 115, 1300 - 1180)
            e.Graphics.DrawLine(p1, 216, 1300 - 1265, 216, 1300 - 1180)
            e.Graphics.DrawLine(p1, 620, 1300 - 1265, 620, 1300 - 1180)
            e.Graphics.DrawLine(p2, 817 - 9, 1300 - 1265, 817 - 9, 1300 - 1180)

            e.Graphics.DrawString("KEMENTERIAN", pgFont3a, Brushes.Black, New PointF(136 - 7, 47))
            e.Graphics.DrawString("KEUANGAN R.I.", pgFont3a, Brushes.Black, New PointF(136 - 8, 65))
            e.Graphics.DrawString("DIREKTORAT", pgFont3a, Brushes.Black, New PointF(136 - 4, 85))
            e.Graphics.DrawString("JENDERAL PAJAK", pgFont3a, Brushes.Black, New PointF(136 - 16, 100))

            e.Graphics.DrawString("DAFTAR BUKTI PEMOTONGAN/PEMUNGUTAN ", pgFont3b, Brushes.Black, New PointF(301 - 15, 65))
            e.Graphics.DrawString("PPh FINAL PASAL 4 AYAT (2)", pgFont3b, Brushes.Black, New PointF(353 - 15, 80))
            e.Graphics.DrawString("Masa Pajak", pgFont3b, Brushes.Black, New PointF(685, 65))

            Dim str As String = tplHdr.MasaPjk.ToString.PadLeft(2, "0"c) + "/" + tplHdr.ThnPjk.ToString.PadLeft(4, "0"c)

            Dim charHeight As Integer = 19
            Dim lp = 0
            ' The period boxes use the same seven-cell scheme as the main form, moved to x 648 and
            ' y 80, with the slash cell left unboxed.
            While (lp < 7)
                rect = New Rectangle(648 + lp * charHeight, 80, charHeight, 19)

                If lp <> 2 Then
                    e.Graphics.DrawRectangle(p1, rect)
                End If

                e.Graphics.DrawString(Mid(str, lp + 1, 1), pgFont3a, Brushes.Black, rect, sfc)
                lp += 1
            End While


            ' The column captions sit between y 135 and 160. The grey band from 170 to 185 carries
            ' the column numbers (1) to (7).
            rect = New Rectangle(20, 170, 788, 15)
            e.Graphics.FillRectangle(Brushes.DarkGray, rect)
            e.Graphics.DrawString("No.", pgFont3a, Brushes.Black, New PointF(20, 148))
            e.Graphics.DrawString("NPWP", pgFont3a, Brushes.Black, New PointF(110, 148))
            e.Graphics.DrawString("Nama", pgFont3a, Brushes.Black, New PointF(295 + 1, 148))

            e.Graphics.DrawString("Bukti Pemotongan/Pemungutan", pgFont3a, Brushes.Black, New PointF(410 + 5, 140))
            e.Graphics.DrawString("Nomor", pgFont3a, Brushes.Black, New PointF(425 + 4, 155 + 2))

            e.Graphics.DrawString("Tanggal", pgFont3a, Brushes.Black, New PointF(512 + 5, 155 + 2))
            e.Graphics.DrawString("Nilai Objek", pgFont3a, Brushes.Black, New PointF(612 + 5, 140 + 3))
            e.Graphics.DrawString("Pajak (Rp)", pgFont3a, Brushes.Black, New PointF(612 + 5 + 1, 152 + 3))
            e.Graphics.DrawString("PPh yang", pgFont3a, Brushes.Black, New PointF(730 + 3, 135 + 3))
            e.Graphics.DrawString("Dipotong/", pgFont3a, Brushes.Black, New PointF(729 + 3, 145 + 3))
            e.Graphics.DrawString("Dipungut (Rp)", pgFont3a, Brushes.Black, New PointF(719 + 3, 156 + 3))

            e.Graphics.DrawString("(1)", pgFont3a, Brushes.Black, New PointF(20 + 1, 168 + 4))
            e.Graphics.DrawString("(2)", pgFont3a, Brushes.Black, New PointF(117 + 3, 168 + 4))

            e.Graphics.DrawString("(3)", pgFont3a, Brushes.Black, New PointF(302 + 4, 168 + 4))
            e.Graphics.DrawString("(4)", pgFont3a, Brushes.Black, New PointF(437 + 4, 168 + 4))
            e.Graphics.DrawString("(5)", pgFont3a, Brushes.Black, New PointF(527 + 5, 168 + 4))
            e.Graphics.DrawString("(6)", pgFont3a, Brushes.Black, New PointF(633 + 3, 168 + 4))
            e.Graphics.DrawString("(7)", pgFont3a, Brushes.Black, New PointF(742 + 3, 168 + 4))


            ' Each row is 20 units high and starts at y 187 + 20·lp3, where lp3 is the row's
            ' position on this page. The columns are No 20–40, NPWP 40–216, Nama 216–400, Nomor
            ' 400–492, Tanggal 492–585, object value 585–701 and tax 701–808.
            Dim charHeight2 As Integer = 20
            Dim lp3 As Integer = 0
            Dim h2 As Integer = 0

            ' Example with 100 rows: page index 2 has maxRow = 100 − 90 = 10, below 45, so lastRow
            ' = 90 + 10 = 100 and rows 90 to 99 are drawn. Page index 0 has maxRow = 100, so
            ' lastRow = 45 and rows 0 to 44 are drawn.
            Dim maxRow As Integer = dtCetak.Rows.Count - intPagePrinted * rowPerPage

            Dim lastRow As Integer
            If maxRow >= rowPerPage Then
                lastRow = rowPerPage * (intPagePrinted + 1)
            Else
                lastRow = intPagePrinted * rowPerPage + maxRow
            End If

            'Akumulasi Data Terakhir (Dihitung dari akhir Page)
            If intPagePrinted = 0 Then
                ' Page 0 is always the first page drawn in a pass, because intPagePrinted returns
                ' to 0 after the last page. Tying the reset to it makes each rendering of the
                ' document total from zero.
                sumBruto = 0
                sumPPh = 0
            End If

            ' The loop variable h2 is the absolute index in dtCetak, while lp3 counts rows on this
            ' page and sets their y.
            For h2 = intPagePrinted * rowPerPage To lastRow - 1

                Dim rect1 As New Rectangle(20, 183 + 4 + lp3 * charHeight2, 20, charHeight2)
                Dim rect2 As New Rectangle(20 + 20, 183 + 4 + lp3 * charHeight2, 92 + 87, charHeight2)
                Dim rect3 As New Rectangle(216, 183 + 4 + lp3 * charHeight2, 184, charHeight2)
                Dim rect4 As New Rectangle(400, 183 + 4 + lp3 * charHeight2, 92, charHeight2)
                Dim rect5 As New Rectangle(492, 183 + 4 + lp3 * charHeight2, 93, charHeight2)
                Dim rect6 As New Rectangle(585, 183 + 4 + lp3 * charHeight2, 116, charHeight2)
                Dim rect7 As New Rectangle(701, 183 + 4 + lp3 * charHeight2, 107, charHeight2)

                e.Graphics.DrawString((dtCetak.Rows(h2).Item("no")), nrmFont3, Brushes.Black, rect1, sfc)
                ' The NPWP goes through FormatNpwp. Number, name, slip number and date are drawn
                ' as stored, and amounts are right-aligned with sfr in nrmFont3a.
                e.Graphics.DrawString(FormatNpwp(dtCetak.Rows(h2).Item("npwp")), nrmFont3, Brushes.Black, rect2, sf)
                e.Graphics.DrawString((dtCetak.Rows(h2).Item("nama")), nrmFont3, Brushes.Black, rect3, sf)
                e.Graphics.DrawString((dtCetak.Rows(h2).Item("nomor")), nrmFont3, Brushes.Black, rect4, sf)
                e.Graphics.DrawString((dtCetak.Rows(h2).Item("tanggal")), nrmFont3, Brushes.Black, rect5, sfc)
                e.Graphics.DrawString(FormatRupiah(dtCetak.Rows(h2).Item("bruto"), False), nrmFont3a, Brushes.Black, rect6, sfr)
                e.Graphics.DrawString(FormatRupiah(dtCetak.Rows(h2).Item("pph"), False), nrmFont3a, Brushes.Black, rect7, sfr)

                lp3 += 1
                ' The rule under each row is drawn at 185 + 20·lp3, 2 units above the top of the
                ' next row.
                e.Graphics.DrawLine(p1, 20, 183 + 2 + lp3 * charHeight2, 20 + 788, 183 + 2 + lp3 * charHeight2)

                sumBruto = sumBruto + dtCetak.Rows(h2).Item("bruto")
                sumPPh = sumPPh + dtCetak.Rows(h2).Item("pph")
            Next


            ' Only the final page gets the totals. JUMLAH and the two sums go in the row just
            ' below the last drawn row. The value and tax column lines are extended down to 202 +
            ' 20·lp3 to pass through that row. The sums include every row drawn since page 0.
            If intPagePrinted + 1 = intPageToPrint Then

                e.Graphics.DrawString("JUMLAH", nrmFont3a, Brushes.Black, New PointF(280, lp3 * charHeight2 + 183 + 5))

                If intPagePrinted + 1 = intPageToPrint Then
                    e.Graphics.DrawString(FormatRupiah(sumBruto, False), nrmFont3a, Brushes.Black, New Rectangle(585, 183 + 4 + lp3 * charHeight2, 116, charHeight2), sfr)
                    e.Graphics.DrawString(FormatRupiah(sumPPh, False), nrmFont3a, Brushes.Black, New Rectangle(701, 183 + 4 + lp3 * charHeight2, 107, charHeight2), sfr)
                End If


                e.Graphics.DrawLine(p1, 585, 10 + 125, 585, lp3 * charHeight2 + 183 + 19)
                e.Graphics.DrawLine(p1, 701, 10 + 125, 701, lp3 * charHeight2 + 183 + 19)
            End If

            ' The frame height is 20·lp3 + 67, so from y 135 it ends at 202 + 20·lp3, leaving room
            ' for the totals row. On a full page (lp3 = 45) it ends at 1102, just above the signer
            ' box at 1111. The other column lines stop at 185 + 20·lp3.
            rect = New Rectangle(20, 135, 788, lp3 * charHeight2 + 67)
            e.Graphics.DrawRectangle(p2, rect)
            e.Graphics.DrawLine(p1, 20 + 20, 135, 20 + 20, lp3 * charHeight2 + 183 + 2)
            e.Graphics.DrawLine(p1, 216, 10 + 125, 216, lp3 * charHeight2 + 183 + 2)
            e.Graphics.DrawLine(p1, 400, 10 + 125, 400, lp3 * charHeight2 + 183 + 2)
            e.Graphics.DrawLine(p1, 585, 10 + 125, 585, lp3 * charHeight2 + 183 + 2)
            e.Graphics.DrawLine(p1, 701, 10 + 125, 701, lp3 * charHeight2 + 183 + 2)

            ' The Nomor/Tanggal divider starts at y 152, below the shared "Bukti
            ' Pemotongan/Pemungutan" caption, so that caption spans both columns.
            e.Graphics.DrawLine(p1, 492, 10 + 17 + 125, 492, lp3 * charHeight2 + 183 + 2)


            e.Graphics.DrawLine(p1, 20, lp3 * charHeight2 + 183 + 2, 20 + 788, lp3 * charHeight2 + 183 + 2)

            ' The signer block runs from y 1111 to 1251 and repeats on every page. Its role boxes
            ' are ticked by A87 and A88. It has 23 name boxes from x 94 for A89, NPWP boxes for
            ' A90 and eight date boxes from x 628 for A91 with slashes removed.
            rect = New Rectangle(20 + 17, 1111 + 10, 19, 19)
            e.Graphics.DrawRectangle(p1, rect)
            e.Graphics.DrawString("PEMOTONG PAJAK/PIMPINAN", nrmFont3a, Brushes.Black, New PointF(20 + 45, 1127))
            If pph42Induk.A87 > 0 Then e.Graphics.DrawString("x", nrmFont3a, Brushes.Black, rect, sfc)

            rect = New Rectangle(316, 1111 + 10, 19, 19)
            e.Graphics.DrawRectangle(p1, rect)
            e.Graphics.DrawString("KUASA WAJIB PAJAK", nrmFont3a, Brushes.Black, New PointF(316 + 26, 1127))
            If pph42Induk.A88 > 0 Then e.Graphics.DrawString("x", nrmFont3a, Brushes.Black, rect, sfc)

            charHeight2 = 19
            h2 = 0
            e.Graphics.DrawString("Nama", nrmFont3a, Brushes.Black, New PointF(37, 1136 + 20))

            lp3 = 0
            h2 = 0
            ' h2 and lp3 advance together here: h2 picks characters 1 to 23 of A89, and lp3 sets
            ' the box x.
            While (h2 < 23)
                rect = New Rectangle(20 + 74 + lp3 * charHeight2, 1150, charHeight2, charHeight2)
                e.Graphics.DrawRectangle(p1, rect)

                e.Graphics.DrawString(Mid(pph42Induk.A89.PadRight(31, " "c), h2 + 1, 1), nrmFont3a, Brushes.Black, rect, sfc)
                lp3 += 1
                h2 += 1
            End While

            e.Graphics.DrawString("NPWP", nrmFont3a, Brushes.Black, New PointF(37, 1183))
            charHeight2 = 19
            h2 = 0
            lp3 = 0
            ' Here lp3 is the character index and lp the box position. Positions 2, 6, 10, 12 and
            ' 16 are skipped as on the main form, so 15 boxes take 15 characters. Unlike the main
            ' form, the x step uses charHeight2, which is 19 here, the same width.
            For lp = 0 To 19
                rect = New Rectangle(20 + 74 + lp * charHeight2, 1179, charHeight2, charHeight2)
                e.Graphics.DrawRectangle(p1, rect)
                e.Graphics.DrawString(Mid(pph42Induk.A90.PadRight(15, " "c), lp3 + 1, 1), nrmFont3a, Brushes.Black, rect, sfc)
                If lp = 1 Or lp = 5 Or lp = 9 Or lp = 11 Or lp = 15 Then
                    lp += 1
                End If
                lp3 += 1
            Next

            e.Graphics.DrawString("Tanggal", nrmFont3a, Brushes.Black, New PointF(580, 1127))
            Dim str4 As String = pph42Induk.A91
            charHeight2 = 19
            h2 = 0
            While (h2 < 8)
                rect = New Rectangle(580 + 26 + 22 + h2 * charHeight2, 1111 + 10, charHeight2, 19)
                e.Graphics.DrawRectangle(p1, rect)
                e.Graphics.DrawString(Mid(str4.Replace("/", ""), h2 + 1, 1), nrmFont3a, Brushes.Black, rect, sfc)
                h2 += 1
            End While
            e.Graphics.DrawString("tanggal     bulan            tahun  ", nrmFont3a, Brushes.Black, New PointF(628, 1162 - 11))
            e.Graphics.DrawString("Tanda Tangan & Cap", nrmFont3a, Brushes.Black, New PointF(580, 1186))
            rect = New Rectangle(20, 1111, 788, 140)
            e.Graphics.DrawRectangle(p2, rect)

            e.Graphics.DrawLine(p1, 20 + 555, 1111, 20 + 555, 1251)
            e.Graphics.DrawLine(p1, 20 + 555, 1176, 800 + 8, 1176)

            e.Graphics.DrawString("D.1.1.32.06", pgFont3a, Brushes.Black, New PointF(20, 1271))
            e.Graphics.DrawString("Lampiran I.2 Peraturan Direktur Jenderal Pajak Nomor PER-53/PJ/2009", pgFont3, Brushes.Black, New PointF(515, 1271))

            ' This uses the same rotation as the main form: (x, y) lands at page (y, 1300 − x).
            ' For example, (132, 620) appears at page x 620, y 1168, to the right of the signature
            ' area.
            With e.Graphics
                .TranslateTransform(0, 1300)
                .RotateTransform(270)

                e.Graphics.DrawString("........", nrmFont3a, Brushes.Black, New PointF(132, 620))
                e.Graphics.DrawString("........", nrmFont3a, Brushes.Black, New PointF(132, 658))
                e.Graphics.DrawString("........", nrmFont3a, Brushes.Black, New PointF(132, 696))
                e.Graphics.DrawString("........", nrmFont3a, Brushes.Black, New PointF(132, 772))
            End With

            ' Page bookkeeping with 3 pages: calls 1 and 2 set HasMorePages and leave
            ' intPagePrinted at 1 and 2. Call 3 reaches 3, leaves HasMorePages false and resets
            ' intPagePrinted to 0. A second rendering therefore starts again from row 0, with sums
            ' restarted by the page-0 reset.
            intPagePrinted += 1

            If intPagePrinted < intPageToPrint Then
                e.HasMorePages = True
            Else
                intPagePrinted = 0
            End If

            ' Drawing resources are released after the bookkeeping, still inside the Try.
            pgFont1.Dispose() : pgFont2.Dispose() : pgFont3.Dispose() : pgFont3a.Dispose() : pgFont3b.Dispose() : pgFont3c.Dispose() : pgFont4.Dispose() : pgFont5.Dispose() : pgFont6.Dispose()
            nrmFont1.Dispose() : nrmFont2.Dispose() : nrmFont3.Dispose() : nrmFont3a.Dispose() : nrmFont3b.Dispose() : nrmFont4.Dispose()
            p2.Dispose() : p1.Dispose() : p1l.Dispose() : p0.Dispose() : sf.Dispose() : sfr.Dispose() : sfc.Dispose()
        Finally
            ' The IndukSpt data access object opened for this page is closed and disposed on every
            ' exit.
            dao.Close()
            dao.Dispose()
        End Try

    End Sub
#End Region


#Region "#### Cetak Lampiran Rekap Deposito PPh4 ayat 2"

    ''' <summary>
    ''' Builds a one-page document for the deposit recap. It reads nothing now;
    ''' KertasDaftar2DocToPrint loads all of the data when it draws.
    ''' </summary>
    Private Function PrepareRekapDepositoPPh42() As PrintDocument
        PrepareRekapDepositoPPh42 = New PrintDocument()
        AddHandler PrepareRekapDepositoPPh42.PrintPage, AddressOf KertasDaftar2DocToPrint
        PrepareRekapDepositoPPh42.DefaultPageSettings.Color = False
        PrepareRekapDepositoPPh42.DefaultPageSettings.PaperSize = New Printing.PaperSize("F4", 850, 1300)
        PrepareRekapDepositoPPh42.DefaultPageSettings.Margins = New Printing.Margins(100, 105, 47, 150)
    End Function


    ''' <summary>
    ''' Draws the recap on a single page: the header and period boxes, then a nine-row table whose
    ''' figure rows come from tplLamp.DtlDeposito. After that come the totals A1 and A2 and the
    ''' signer block from the main form's record. The handler opens both data access objects itself
    ''' and never sets HasMorePages.
    ''' </summary>
    Private Sub KertasDaftar2DocToPrint(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        Dim dao As New DataAccess.PPh42.LampiranSpt(ACCESS_FILE_PATH)
        Dim dao2 As New DataAccess.PPh42.IndukSpt(ACCESS_FILE_PATH)
        Dim tplLamp As DataTemplate.PPh42.LampiranSpt
        Dim pph42Induk As New DataTemplate.PPh42.IndukSpt

        Try
            Dim logo As Image = Image.FromFile("path1.jpg")
            e.Graphics.DrawImage(logo, New Point(37, 52))
            logo.Dispose()

            dao.Open()
            ' The attachment is fetched with form id 18, the same id the third grid row carries
            ' from ListCetak_Load.
            tplLamp = dao.GetLampiranSpt(tplHdr.Id, 18)
            dao2.Open()
            pph42Induk = dao2.GetInduk(tplHdr.Id)

            Dim pgFont1 As New Font("Arial", 4, FontStyle.Bold)
            Dim pgFont2 As New Font("Arial", 5, FontStyle.Bold)
            Dim pgFont3 As New Font("Arial", 6, FontStyle.Bold)
            Dim pgFont3a As New Font("Arial", 7, FontStyle.Bold)
            Dim pgFont3b As New Font("Arial", 8, FontStyle.Bold)
            Dim pgFont3c As New Font("Arial", 9, FontStyle.Bold)
            Dim pgFont4 As New Font("Arial", 10, FontStyle.Bold)
            Dim pgFont5 As New Font("Arial", 14, FontStyle.Bold)
            Dim pgFont6 As New Font("Arial", 28, FontStyle.Bold)
            Dim nrmFont1 As New Font("Arial", 4)
            Dim nrmFont2 As New Font("Arial", 5)
            Dim nrmFont3 As New Font("Arial", 6)
            Dim nrmFont3a As New Font("Arial", 7)
            Dim nrmFont3b As New Font("Arial", 8)
            Dim nrmFont4 As New Font("Arial", 10)
            Dim p2 As New System.Drawing.Pen(Brushes.Black, 2)
            Dim p1 As New System.Drawing.Pen(Brushes.Black, 1)
            Dim p1l As New System.Drawing.Pen(Brushes.LightGray, 1)
            Dim p0 As New System.Drawing.Pen(Brushes.Black, 0)
            Dim sf As New StringFormat
            sf.LineAlignment = StringAlignment.Center
            Dim sfr As New StringFormat
            sfr.FormatFlags = StringFormatFlags.DirectionRightToLeft
            sfr.LineAlignment = StringAlignment.Center
            Dim sfc As New StringFormat
            sfc.Alignment = StringAlignment.Center
            sfc.LineAlignment = StringAlignment.Center
            e.PageSettings.PaperSize = New Printing.PaperSize("F4", 850, 1300)
            e.PageSettings.Margins = New Printing.Margins(0, 0, 0, 0)


            '--- top left
            Dim rect As New Rectangle(20, 21, 20, 6)
            e.Graphics.FillRectangle(Brushes.Black, rect)

            '--- top right
            rect = New Rectangle(817 - 29, 21, 20, 6)
            e.Graphics.FillRectangle(Brushes.Black, rect)

            '--- bottom left
            rect = New Rectangle(20, 1265, 20, 6)
            e.Graphics.FillRectangle(Brushes.Black, rect)

            '--- bottom right
            rect = New Rectangle(817 - 29, 1265, 20, 6)
            e.Graphics.FillRectangle(Brushes.Black, rect)

            e.Graphics.DrawLine(p2, 20, 1300 - 1265, 817 - 9, 1300 - 1265)
            e.Graphics.DrawLine(p2, 20, 1300 - 1180, 817 - 9, 1300 - 1180)
            e.Graphics.DrawLine(p2, 20, 1300 - 1265, 20, 1300 - 1180)
            e.Graphics.DrawLine(p1, 115, 1300 - 1265, 115, 1300 - 1180)
            e.Graphics.DrawLine(p1, 216, 1300 - 1265, 216, 1300 - 1180)
            e.Graphics.DrawLine(p1, 620, 1300 - 1265, 620, 1300 - 1180)
            e.Graphics.DrawLine(p2, 817 - 9, 1300 - 1265, 817 - 9, 1300 - 1180)

            e.Graphics.DrawString("KEMENTERIAN", pgFont3a, Brushes.Black, New PointF(136 - 7, 47))
            e.Graphics.DrawString("KEUANGAN R.I.", pgFont3a, Brushes.Black, New PointF(136 - 8, 65))
            e.Graphics.DrawString("DIREKTORAT", pgFont3a, Brushes.Black, New PointF(136 - 4, 85))
            e.Graphics.DrawString("JENDERAL PAJAK", pgFont3a, Brushes.Black, New PointF(136 - 16, 100))

            e.Graphics.DrawString("DAFTAR BUKTI PEMOTONGAN PPh FINAL PASAL 4 AYAT (2)", pgFont3b, Brushes.Black, New PointF(250, 65))
            e.Graphics.DrawString("ATAS BUNGA DEPOSITO/TABUNGAN, DISKONTRO SBI, JASA GIRO", pgFont3b, Brushes.Black, New PointF(232, 80))
            e.Graphics.DrawString("Masa Pajak", pgFont3b, Brushes.Black, New PointF(685, 65))

            Dim str As String = tplHdr.MasaPjk.ToString.PadLeft(2, "0"c) + "/" + tplHdr.ThnPjk.ToString.PadLeft(4, "0"c)

            Dim charHeight As Integer = 19
            Dim lp = 0
            While (lp < 7)
                rect = New Rectangle(648 + lp * charHeight, 80, charHeight, 19)

                If lp <> 2 Then
                    e.Graphics.DrawRectangle(p1, rect)
                End If

                e.Graphics.DrawString(Mid(str, lp + 1, 1), pgFont3a, Brushes.Black, rect, sfc)
                lp += 1
            End While


            ' The header band holds captions from y 156 to 175 and a grey band from 185 to 200
            ' with the column numbers. Labels follow for items 1, 1.a, 1.b, 2 and 3 at y 217, 232,
            ' 247, 277 and 307, and JUMLAH at 337.
            rect = New Rectangle(20, 185, 815 - 27, 15)
            e.Graphics.FillRectangle(Brushes.DarkGray, rect)
            e.Graphics.DrawString("No.", pgFont3a, Brushes.Black, New PointF(20, 148 + 15))
            e.Graphics.DrawString("Jenis Penghasilan", pgFont3a, Brushes.Black, New PointF(175, 148 + 15))

            e.Graphics.DrawString("Jumlah", pgFont3a, Brushes.Black, New PointF(425, 148 + 8))

            e.Graphics.DrawString("Nasabah", pgFont3a, Brushes.Black, New PointF(425 - 2, 148 + 8 + 13))
            e.Graphics.DrawString("Nilai Objek Pajak (Rp)", pgFont3a, Brushes.Black, New PointF(425 + 69 + 23, 148 + 15))
            e.Graphics.DrawString("PPh yang Dipotong (Rp)", pgFont3a, Brushes.Black, New PointF(670, 148 + 15))
            e.Graphics.DrawString("(1)", pgFont3a, Brushes.Black, New PointF(20 + 1, 168 + 19))

            e.Graphics.DrawString("(2)", pgFont3a, Brushes.Black, New PointF(210, 168 + 19))
            e.Graphics.DrawString("(3)", pgFont3a, Brushes.Black, New PointF(585 - 148, 168 + 19))
            e.Graphics.DrawString("(4)", pgFont3a, Brushes.Black, New PointF(565, 168 + 19))
            e.Graphics.DrawString("(5)", pgFont3a, Brushes.Black, New PointF(720 + 0, 168 + 19))

            e.Graphics.DrawString("1.", nrmFont3a, Brushes.Black, New PointF(20 + 3, 200 + 17))
            e.Graphics.DrawString("Bunga Deposite/Tabungan", nrmFont3a, Brushes.Black, New PointF(20 + 20, 200 + 17))
            e.Graphics.DrawString("a.   Yang ditempatkan di Dalam Negeri", nrmFont3a, Brushes.Black, New PointF(20 + 20, 215 + 17))
            e.Graphics.DrawString("b.   Yang ditempatkan di Luar Negeri", nrmFont3a, Brushes.Black, New PointF(20 + 20, 230 + 17))

            e.Graphics.DrawString("2.", nrmFont3a, Brushes.Black, New PointF(20 + 3, 200 + 17 + 60))
            e.Graphics.DrawString("Diskonto Sertifikat Bank Indonesia", nrmFont3a, Brushes.Black, New PointF(20 + 20, 200 + 17 + 60))

            e.Graphics.DrawString("3.", nrmFont3a, Brushes.Black, New PointF(20 + 3, 200 + 17 + 60 + 30))
            e.Graphics.DrawString("Jasa Giro", nrmFont3a, Brushes.Black, New PointF(20 + 20, 200 + 17 + 60 + 30))

            e.Graphics.DrawString("JUMLAH", nrmFont3a, Brushes.Black, New PointF(220 - 25, 200 + 17 + 60 + 30 + 30))

            Dim charHeight2 As Integer
            Dim rect2, rect3, rect4 As Rectangle

            ' charHeight2 has not been assigned at this point, so it is 0. The totals rectangles
            ' therefore sit at y 342 with zero height, whatever lp holds (lp is 7 after the period
            ' loop).
            rect3 = New Rectangle(425 + 67, 342 + lp * charHeight2, 158, charHeight2)
            ' A1 goes in the object-value column, from x 492 to 650, and A2 in the tax column,
            ' from 650 to 808.
            e.Graphics.DrawString(FormatRupiah(tplLamp.A1, False), nrmFont3a, Brushes.Black, rect3, sfr)
            rect4 = New Rectangle(425 + 67 + 158, 342 + lp * charHeight2, 158, charHeight2)
            e.Graphics.DrawString(FormatRupiah(tplLamp.A2, False), nrmFont3a, Brushes.Black, rect4, sfr)

            charHeight2 = 15
            Dim lp3 As Integer = 0
            Dim h2 As Integer = 0
            ' Nine rows of 15 units start at y 200, and only rows 2, 3, 5 and 7 take figures. The
            ' others are heading or spacer rows and are painted white. The figure rows sit at y
            ' 230, 245, 275 and 305, each just above its label at 232, 247, 277 and 307.
            While (h2 < 9)
                rect2 = New Rectangle(425 - 25, 200 + h2 * charHeight2, 92, charHeight2)
                rect3 = New Rectangle(425 + 67, 200 + h2 * charHeight2, 158, charHeight2)
                rect4 = New Rectangle(425 + 67 + 158, 200 + h2 * charHeight2, 158, charHeight2)
                If h2 <> 0 And h2 <> 1 And h2 <> 4 And h2 <> 6 And h2 <> 8 Then

                    ' String locals set from 0 hold "0", so a row with no matching detail is drawn
                    ' from that text.
                    Dim n As String = 0
                    Dim y As String = 0
                    Dim t As String = 0

                    For Each xr As DataTemplate.PPh42.LampiranSptDepositoDtl In tplLamp.DtlDeposito

                        ' IdJenisPenghasilan 29, 30, 31 and 32 feed rows 2, 3, 5 and 7. The loop
                        ' does not stop at a match, so if two details share an id, the last one in
                        ' DtlDeposito wins.
                        If (xr.IdJenisPenghasilan = 29 And h2 = 2) Or (xr.IdJenisPenghasilan = 30 And h2 = 3) Or (xr.IdJenisPenghasilan = 31 And h2 = 5) Or (xr.IdJenisPenghasilan = 32 And h2 = 7) Then
                            n = FormatRupiah(xr.JumlahNasabah, False)
                            y = FormatRupiah(xr.NilaiObjekPajak, False)
                            t = FormatRupiah(xr.Pph, False)
                        End If

                    Next

                    ' The three values go into the customer-count column (x 400–492), the
                    ' object-value column (492–650) and the tax column (650–808), all
                    ' right-aligned.
                    e.Graphics.DrawString(FormatRupiah(n, False), nrmFont3a, Brushes.Black, rect2, sfr)
                    e.Graphics.DrawString(FormatRupiah(y, False), nrmFont3a, Brushes.Black, rect3, sfr)
                    e.Graphics.DrawString(FormatRupiah(t, False), nrmFont3a, Brushes.Black, rect4, sfr)
                    lp3 += 3
                Else
                    ' The white fills come before this row's rule, so the line drawn next stays
                    ' visible on spacer rows.
                    e.Graphics.FillRectangle(Brushes.White, rect2)
                    e.Graphics.FillRectangle(Brushes.White, rect3)
                    e.Graphics.FillRectangle(Brushes.White, rect4)
                End If
                e.Graphics.DrawLine(p1, 20, 200 + h2 * charHeight2, 20 + 788, 200 + h2 * charHeight2)
                h2 += 1
            End While

            ' The table frame runs from y 150 to 350. The No column line stops at 335 so the
            ' totals row spans it. Horizontals at 185, 200 and 335 join the loop's rules at 200 to
            ' 320.
            rect = New Rectangle(20, 150, 788, 200)
            e.Graphics.DrawRectangle(p2, rect)

            e.Graphics.DrawLine(p1, 20 + 17, 150, 20 + 17, 150 + 185)
            e.Graphics.DrawLine(p1, 425 - 25, 150, 425 - 25, 150 + 200)
            e.Graphics.DrawLine(p1, 425 + 67, 150, 425 + 67, 150 + 200)
            e.Graphics.DrawLine(p1, 425 + 160 + 65, 150, 425 + 160 + 65, 150 + 200)

            e.Graphics.DrawLine(p1, 20, 150 + 35, 20 + 788, 150 + 35)
            e.Graphics.DrawLine(p1, 20, 150 + 50, 20 + 788, 150 + 50)
            e.Graphics.DrawLine(p1, 20, 150 + 185, 20 + 788, 150 + 185)

            ' The signer block sits right under the table, from y 380 to 520, with the same fields
            ' as on the slip list. Its role ticks come from A87 and A88, and it has 23 name boxes
            ' of A89, NPWP boxes of A90 and eight date boxes of A91.
            rect = New Rectangle(20 + 17, 395, 19, 19)
            e.Graphics.DrawRectangle(p1, rect)
            e.Graphics.DrawString("PEMOTONG PAJAK/PIMPINAN", nrmFont3a, Brushes.Black, New PointF(20 + 45, 401))
            If pph42Induk.A87 > 0 Then e.Graphics.DrawString("x", nrmFont3a, Brushes.Black, rect, sfc)

            rect = New Rectangle(316, 395, 19, 19)
            e.Graphics.DrawRectangle(p1, rect)
            e.Graphics.DrawString("KUASA WAJIB PAJAK", nrmFont3a, Brushes.Black, New PointF(342, 395 + 6))
            If pph42Induk.A88 > 0 Then e.Graphics.DrawString("x", nrmFont3a, Brushes.Black, rect, sfc)

            charHeight2 = 19
            h2 = 0
            e.Graphics.DrawString("Nama", nrmFont3a, Brushes.Black, New PointF(37, 431 + 6))

            lp3 = 0
            h2 = 0
            While (h2 < 23)
                rect = New Rectangle(20 + 17 + 48 + lp3 * charHeight2, 431, charHeight2, charHeight2)
                e.Graphics.DrawRectangle(p1, rect)
                e.Graphics.DrawString(Mid(pph42Induk.A89.PadRight(31, " "c), h2 + 1, 1), nrmFont3a, Brushes.Black, rect, sfc)
                lp3 += 1
                h2 += 1
            End While

            e.Graphics.DrawString("NPWP", nrmFont3a, Brushes.Black, New PointF(37, 461 + 6))
            charHeight2 = 19
            h2 = 0
            lp3 = 0
            ' The NPWP uses the same scheme as the other forms: lp moves over box positions with
            ' gaps at 2, 6, 10, 12 and 16, and lp3 counts the 15 characters.
            For lp = 0 To 19
                rect = New Rectangle(20 + 17 + 48 + lp * charHeight2, 461, charHeight2, charHeight2)
                e.Graphics.DrawRectangle(p1, rect)
                e.Graphics.DrawString(Mid(pph42Induk.A90.PadRight(15, " "c), lp3 + 1, 1), nrmFont3a, Brushes.Black, rect, sfc)

                If lp = 1 Or lp = 5 Or lp = 9 Or lp = 11 Or lp = 15 Then
                    lp += 1
                End If
                lp3 += 1
            Next


            e.Graphics.DrawString("Tanggal", nrmFont3a, Brushes.Black, New PointF(555, 395))
            Dim str4 As String = pph42Induk.A91
            charHeight2 = 19
            h2 = 0
            While (h2 < 8)
                rect = New Rectangle(605 + h2 * charHeight2, 128 + 264, charHeight2, charHeight2)
                e.Graphics.DrawRectangle(p1, rect)
                e.Graphics.DrawString(Mid(str4.Replace("/", ""), h2 + 1, 1), nrmFont3a, Brushes.Black, rect, sfc)
                h2 += 1
            End While
            e.Graphics.DrawString("tanggal     bulan            tahun  ", nrmFont3a, Brushes.Black, New PointF(605, 417))
            e.Graphics.DrawString("Tanda Tangan & Cap", nrmFont3a, Brushes.Black, New PointF(555, 455))
            rect = New Rectangle(20, 380, 788, 140)
            e.Graphics.DrawRectangle(p2, rect)

            e.Graphics.DrawLine(p1, 20 + 525, 380, 20 + 525, 380 + 140)

            e.Graphics.DrawLine(p1, 20 + 525, 380 + 65, 20 + 788, 380 + 65)

            ' The form code and legal footer are placed near the page bottom at y 1230 and 1233.
            e.Graphics.DrawString("D.1.1.32.10", pgFont3a, Brushes.Black, New PointF(20, 1300 - 70))
            e.Graphics.DrawString("Lampiran I.3 Peraturan Direktur Jenderal Pajak Nomor PER-53/PJ/2009", pgFont3, Brushes.Black, New PointF(515, 1300 - 67))

            ' The rotation maps (x, y) to page (y, 1300 − x). For example, (863, 597) appears at
            ' page x 597, y 437, beside the signer block.
            With e.Graphics
                .TranslateTransform(0, 1300)
                .RotateTransform(270)

                e.Graphics.DrawString("........", nrmFont3a, Brushes.Black, New PointF(863, 597))
                e.Graphics.DrawString("........", nrmFont3a, Brushes.Black, New PointF(863, 635))
                e.Graphics.DrawString("........", nrmFont3a, Brushes.Black, New PointF(863, 673))
                e.Graphics.DrawString("........", nrmFont3a, Brushes.Black, New PointF(863, 750))
            End With

            pgFont1.Dispose() : pgFont2.Dispose() : pgFont3.Dispose() : pgFont3a.Dispose() : pgFont3b.Dispose() : pgFont3c.Dispose() : pgFont4.Dispose() : pgFont5.Dispose() : pgFont6.Dispose()
            nrmFont1.Dispose() : nrmFont2.Dispose() : nrmFont3.Dispose() : nrmFont3a.Dispose() : nrmFont3b.Dispose() : nrmFont4.Dispose()
            p2.Dispose() : p1.Dispose() : p1l.Dispose() : p0.Dispose() : sf.Dispose() : sfr.Dispose() : sfc.Dispose()
        Finally
            ' Close and Dispose run on both data access objects on every exit from the Try.
            dao.Close()
            dao.Dispose()

            dao2.Close()
            dao2.Dispose()
        End Try

    End Sub
#End Region

End Class
