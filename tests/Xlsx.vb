''' <summary>
''' Workbooks for the import tests, written as the MsExcel reader expects them.
''' </summary>
Public Module Xlsx
    ''' <summary>
    ''' A minimal .xlsx: inline strings, and style 1 a date format for date cells.
    ''' </summary>
    Public Sub WriteWorkbook(ByVal file As String, ByVal names As String(), ByVal rows As String())
        ' Create mode writes a new archive, and the GUID-based file name keeps each workbook path
        ' unique.
        Using zip = IO.Compression.ZipFile.Open(file, IO.Compression.ZipArchiveMode.Create)
            ' Each part is written through its own StreamWriter, and disposing that writer closes
            ' the entry; this must happen before the next CreateEntry, since an archive in Create
            ' mode allows only one open entry at a time.
            Dim put = Sub(name As String, xml As String)
                          Using w As New IO.StreamWriter(zip.CreateEntry(name).Open())
                              w.Write("<?xml version=""1.0"" encoding=""UTF-8""?>" & xml)
                          End Using
                      End Sub
            Dim main = "http://schemas.openxmlformats.org/spreadsheetml/2006/main"
            Dim rel = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
            ' Default types cover every .rels and .xml part, while the workbook, the styles and
            ' each worksheet get explicit overrides, which are appended in the loop.
            Dim types = "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/styles.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.styles+xml""/>"
            Dim sheets = "", links = ""
            ' Sheet i becomes sheet(i+1).xml with sheetId and relationship id rId(i+1), so rows(i)
            ' must hold the rows for names(i).
            For i = 0 To names.Length - 1
                types &= "<Override PartName=""/xl/worksheets/sheet" & (i + 1) & ".xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/>"
                sheets &= "<sheet name=""" & names(i) & """ sheetId=""" & (i + 1) & """ r:id=""rId" & (i + 1) & """/>"
                links &= "<Relationship Id=""rId" & (i + 1) & """ Type=""" & rel & "/worksheet"" Target=""worksheets/sheet" & (i + 1) & ".xml""/>"
                put("xl/worksheets/sheet" & (i + 1) & ".xml", "<worksheet xmlns=""" & main & """><sheetData>" & rows(i) & "</sheetData></worksheet>")
            Next
            ' The styles relationship uses the id rIdS, so it cannot clash with the numbered sheet
            ' ids.
            links &= "<Relationship Id=""rIdS"" Type=""" & rel & "/styles"" Target=""styles.xml""/>"
            put("[Content_Types].xml", types & "</Types>")
            put("_rels/.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""" & rel & "/officeDocument"" Target=""xl/workbook.xml""/></Relationships>")
            put("xl/workbook.xml", "<workbook xmlns=""" & main & """ xmlns:r=""" & rel & """><sheets>" & sheets & "</sheets></workbook>")
            put("xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships"">" & links & "</Relationships>")
            ' Cell format 0 is General, and format 1 uses built-in number format 14, a short date;
            ' no sharedStrings part is written because every string cell is inline.
            put("xl/styles.xml", "<styleSheet xmlns=""" & main & """><cellXfs count=""2""><xf numFmtId=""0""/><xf numFmtId=""14"" applyNumberFormat=""1""/></cellXfs></styleSheet>")
        End Using
    End Sub
End Module
