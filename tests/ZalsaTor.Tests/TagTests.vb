Imports BitMiracle.LibTiff.Classic
Imports BradeRo.SupportObj.HeadInfo
Imports BradeRo.Tags

''' <summary>
''' The archive tags: a header as one tag text, the tags of TIFF, PDF and Office files as the tag
''' viewer (frmViewSummaryTag) reads and writes them, DLIS records, dates and the tagged LAS copy.
''' </summary>
Public Class TagTests

    ''' <summary>
    ''' A fresh header on each call, so a test that changes the one it holds can still compare
    ''' against the original values.
    ''' </summary>
    Private Function Header() As HeadInfo
        Dim h As HeadInfo = ResetHeadInfo1()
        h.w_uwi = "100/01-02-003-04W5/00"
        h.w_well_name = "Test Well 1"
        h.w_company_name = "Acme Oil"
        h.w_top_depth = 1234.5
        h.w_elev_ref = 0
        Return h
    End Function

    <Fact>
    Public Sub TagOfAHeaderIsReadBackFromItsTextAndFromAnOfficeDocument()
        Dim tag As String = BuildTag(Header())
        ' The tag is a run of "name value," pairs, each ended by a comma, starting with these
        ' identifiers in this order.
        Assert.StartsWith("w_uwi 100/01-02-003-04W5/00,w_company_name Acme Oil,w_well_name Test Well 1,", tag)
        ' Reading the tag back must give a header equal to a fresh Header(), so every field set
        ' there survives the text form.
        Assert.Equal(Header(), PopulateHeadInfoFromTag(tag))
        ' A field the tag lacks comes back as the -999.25 null, as w_bottom_depth shows.
        Assert.Equal(-999.25, PopulateHeadInfoFromTag("w_uwi X,").w_bottom_depth)

        App.Start()
        Dim docx As String = P("tagged.docx")
        Using zip As New Ionic.Zip.ZipFile
            ' The zip needs only docProps/custom.xml here: one custom property named w_wellbore
            ' whose text is the tag.
            zip.AddEntry("docProps/custom.xml", "<Properties xmlns='http://schemas.openxmlformats.org/officeDocument/2006/custom-properties' " &
                "xmlns:vt='http://schemas.openxmlformats.org/officeDocument/2006/docPropsVTypes'><property fmtid='{D5CDD505-2E9C-101B-9397-08002B2CF9AE}' " &
                "pid='2' name='w_wellbore'><vt:lpwstr>" & tag & "</vt:lpwstr></property></Properties>")
            zip.Save(docx)
        End Using
        Ui(Sub()
               Dim viewer As New ZalsaTor.frmViewSummaryTag
               viewer.ViewDocumentProperties(docx)
               Assert.Equal("Test Well 1", viewer.uxWell.Text)
               Assert.Equal("1234.5", viewer.uxTop.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub TifTagIsWrittenToACopyAndShownByTheViewer()
        App.Start()
        Dim tifFile As String = P("tagged.tif")
        ' A one-pixel 8-bit grayscale image with its single scanline is enough for a valid TIFF to
        ' tag.
        Using image As Tiff = Tiff.Open(tifFile, "w")
            image.SetField(TiffTag.IMAGEWIDTH, 1)
            image.SetField(TiffTag.IMAGELENGTH, 1)
            image.SetField(TiffTag.BITSPERSAMPLE, 8)
            image.SetField(TiffTag.PHOTOMETRIC, Photometric.MINISBLACK)
            image.WriteScanline(New Byte() {0}, 0)
        End Using
        Dim tag As String = "w_uwi 100/01-02-003-04W5/00,w_well_name Test Well 1,"
        ' SetTag270 writes the tag into TIFF tag 270 (ImageDescription) of a copy and returns the
        ' copy's path, also held in Tif.NewFile. The source keeps no tag, and a missing file gives
        ' a message containing skip.
        Assert.Equal(Tif.NewFile, Tif.SetTag270(tifFile, tag))
        Assert.Equal(tag, Tif.GetTag270(Tif.NewFile))
        Assert.Null(Tif.GetTag270(tifFile))
        Assert.Contains("skip", Tif.SetTag270(P("missing.tif"), tag))
        Ui(Sub()
               Dim viewer As New ZalsaTor.frmViewSummaryTag
               viewer.ViewTifTags(Tif.NewFile)
               Assert.Equal("Test Well 1", viewer.uxWell.Text)
           End Sub)
    End Sub

    <Fact>
    Public Sub PdfInfoEntriesAreSetAndItsWellboreTagIsShown()
        App.Start()
        Dim pdfFile As String = P("tagged.pdf")
        Using doc As New PdfSharp.Pdf.PdfDocument
            doc.AddPage()
            doc.Save(pdfFile)
        End Using
        ' SetTag writes into the PDF document information dictionary and returns True; a missing
        ' file returns False.
        Assert.True(Pdf.SetTag(pdfFile, "w_wellbore", BuildTag(Header())))
        Assert.True(Pdf.SetTag(pdfFile, "w_top_depth", 12.5))
        Assert.False(Pdf.SetTag(P("missing.pdf"), "w_uwi", "X"))
        Using doc As PdfSharp.Pdf.PdfDocument = PdfSharp.Pdf.IO.PdfReader.Open(pdfFile, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
            ' A number is stored as its text, so 12.5 reads back as "12.5" under /w_top_depth.
            Assert.Equal("12.5", doc.Info.Elements.GetString("/w_top_depth"))
        End Using
        Ui(Sub()
               Dim viewer As New ZalsaTor.frmViewSummaryTag
               viewer.View_PDF_metadata(pdfFile)
               ' The boxes come from the w_wellbore tag, not the separate w_top_depth entry: the
               ' viewer shows 1234.5, not 12.5.
               Assert.Equal("Acme Oil", viewer.uxComp.Text)
               Assert.Equal("1234.5", viewer.uxTop.Text)
           End Sub)
    End Sub

    ''' <summary>
    ''' A first number above 12 can only be a day, so day-month is taken; a second number above 12
    ''' means month-day. A two-digit year lands in the 1900s, stray ~ and dot are ignored, and a
    ''' month of 13 fails.
    ''' </summary>
    <Theory>
    <InlineData("12-Mar-2005", "2005-03-12")>
    <InlineData("2005/03/12", "2005-03-12")>
    <InlineData("25/12/1998", "1998-12-25")>
    <InlineData("12/25/1998", "1998-12-25")>
    <InlineData("~Dec 13, 86.", "1986-12-13")>
    <InlineData("N/A", Nothing)>
    <InlineData("2005/13/45", Nothing)>
    Public Sub DatesAreFoundAmongDirtAndWrittenYearFirst(ByVal text As String, ByVal expected As String)
        Assert.Equal(expected IsNot Nothing, BradeRo.TOCR.support.isValidDateWithDirt(text))
        ' Text that is not a date comes back unchanged from validateDate, which is what
        ' If(expected, text) expresses.
        Assert.Equal(If(expected, text), BradeRo.TOCR.support.validateDate(text))
    End Sub

    <Fact>
    Public Sub AddTagStructuredWritesTheTaggedCopyIntoTemp()
        App.Start()
        File.WriteAllLines(P("las1.las"), {"~Version", "VERS. 2.0 :", "~Well", "STRT.M 100 :", "~A", "100 1"})
        Dim h As HeadInfo = Header()
        ' The tagged copy goes to C:\BradeRo\Temp under the same file name, and h.w_tag is set to
        ' the tag built from h.
        Assert.Equal("C:\BradeRo\Temp\las1.las", BradeRo.SupportObj.SupportsUsSystemsApi.AddTagStructured(P("las1.las"), "xx", 0, h))
        Assert.Equal(BuildTag(Header()), h.w_tag)
        ' After skipping ~Version and VERS, the "#xx" line with the tag sits right after ~Well and
        ' before its first entry.
        Assert.Equal({"~Well", "#xx " & h.w_tag, "STRT.M 100 :"}, File.ReadAllLines("C:\BradeRo\Temp\las1.las").Skip(2).Take(3))
        Assert.Contains("Error", BradeRo.SupportObj.SupportsUsSystemsApi.AddTagStructured(P("missing.las"), "xx", 0, h))
    End Sub

    Private Function Ident(ByVal s As String) As Byte()
        ' A length byte followed by the ASCII text, so "ORIGIN" becomes 7 bytes; CByte throws for
        ' texts over 255 characters.
        Return New Byte() {CByte(s.Length)}.Concat(Text.Encoding.ASCII.GetBytes(s)).ToArray()
    End Function

    ''' <summary>A visible record header or a logical record segment header before the parts.</summary>
    Private Function Record(ByVal third As Byte, ByVal fourth As Byte, ByVal ParamArray parts As Byte()()) As Byte()
        Dim body As Byte() = parts.SelectMany(Function(x) x).ToArray()
        ' The first two bytes hold the length, including these 4 header bytes, high byte first.
        ' For example, a 300-byte body gives 304 = 1 * 256 + 48, so the bytes are 1 and 48.
        Return New Byte() {CByte((body.Length + 4) \ 256), CByte((body.Length + 4) Mod 256), third, fourth}.Concat(body).ToArray()
    End Function

    <Fact>
    Public Sub DlisLabelAndRecordsFillTheHeader()
        ' 20 characters plus a 60-character set name make the 80-byte label that the records
        ' follow.
        Dim label As Byte() = Text.Encoding.ASCII.GetBytes("   1V1.00RECORD 8192" & "Test set".PadRight(60))
        ' ORIGIN: template WELL-ID, WELL-NAME, CREATION-TIME; one object; the time as DTIME.
        Dim origin As Byte() = Record(&H80, 1, {&HF8}, Ident("ORIGIN"), Ident("1"), {&H30}, Ident("WELL-ID"), {&H30}, Ident("WELL-NAME"),
                                      {&H30}, Ident("CREATION-TIME"), {&H70, 1, 0}, Ident("O"), {&H21}, Ident("100010203004W500"),
                                      {&H21}, Ident("TEST WELL"), {&H25, 21, 105, 3, 12, 10, 0, 0, 0, 0})
        ' PARAMETER: template VALUES as FSINGL in m; TLI 1000.5, CN as IDENT; split in two segments,
        ' the first padded, the second in the next visible record.
        Dim first As Byte() = Record(&HA1, 3, {&HF0}, Ident("PARAMETER"), {&H36}, Ident("VALUES"), {2}, Ident("m"), {&H70, 1, 0}, Ident("TLI"), {0, 2})
        ' On a little-endian machine BitConverter gives the low byte first; Reverse puts the high
        ' byte first.
        Dim second As Byte() = Record(&HC0, 3, {&H21}, BitConverter.GetBytes(1000.5F).Reverse().ToArray(), {&H70, 1, 0}, Ident("CN"), {&H25, 19}, Ident("ACME"))
        Dim buf As Byte() = label.Concat(Record(&HFF, 1, origin, first)).Concat(Record(&HFF, 1, second)).ToArray()

        Assert.Equal("1 V1.00 RECORD 8192 Test set", DLIS.GetStorageUnitLabel(buf))
        Assert.Contains("ERROR", DLIS.GetStorageUnitLabel(New Byte(79) {}))
        ' Offset 84 is the 80-byte label plus the 4-byte visible record header, which is where
        ' ORIGIN begins.
        Assert.Equal(origin.Length, DLIS.GetEflrCount(buf, 84))
        ' This offset passes the second visible record header and lands on the second segment;
        ' read alone, it gives empty text.
        Assert.Equal("", DLIS.GetEflr(buf, 84 + origin.Length + first.Length + 4))
        Dim h As New HeadInfo
        ' Reading from the first segment must also take in the second one, since TLI 1000.5 and CN
        ' reach the header.
        Assert.Equal("ok", GetHeadInfoDlis(DLIS.GetEflr(buf, 84) & DLIS.GetEflr(buf, 84 + origin.Length) & vbCrLf & "~A", h))
        Assert.Equal({"100010203004W500", "TEST WELL", "2005-03-12 10:00:00", "m", "ACME"}, {h.w_uwi, h.w_well_name, h.w_date, h.w_depth_units, h.w_company_name})
        Assert.Equal(1000.5, h.w_top_depth)
    End Sub

End Class
