''' <summary>
''' PrintHelperEx run as CRule.Print runs it: the PDF's path on the command line, the options of
''' the AutoPrintPro section in the settings.
''' </summary>
Public Class PrintHelperTests
    Implements IDisposable

    ''' <summary>
    ''' Each test starts and ends with the AutoPrintPro options and the program-wide
    ''' PDFBuiltInMethod value removed, so one test's settings cannot leak into the next.
    ''' </summary>
    Public Sub New()
        ResetOptions()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ResetOptions()
    End Sub

    ''' <summary>
    ''' Runs PrintHelperEx on the quoted path and requires exit code 0 and exactly one new job. It
    ''' returns that job's sample page numbers, for example "2,4" when only pages 2 and 4 were
    ''' printed.
    ''' </summary>
    Private Function PrintPdf(ByVal fileName As String) As String
        Dim before = JobsNow()
        ' The quotes keep a temp path that contains spaces together as one argument.
        Assert.Equal(0, RunProgram("PrintHelperEx.exe", """" & fileName & """"))
        Dim jobs = NewJobs(before)
        Assert.Single(jobs)
        Return SamplePages(jobs(0))
    End Function

    <Fact>
    Public Sub PrintsEveryPageOfAPdfThroughMain()
        Assert.Equal("1,2,3,4,5", PrintPdf(MakePdf(5)))
    End Sub

    ''' <summary>
    ''' With 5 pages, type 1 expects 1,3,5, type 2 expects 2,4, the range 2 to 4 expects 2,3,4, and
    ''' reverse order expects 5,4,3,2,1.
    ''' </summary>
    <Fact>
    Public Sub BuiltInRouteHonoursPageTypesRangeAndReverseOrder()
        Dim pdf As String = MakePdf(5)
        SetOption("PDFPageTypes", 1)
        Assert.Equal("1,3,5", PrintPdf(pdf))
        SetOption("PDFPageTypes", 2)
        Assert.Equal("2,4", PrintPdf(pdf))
        ' Types go back to 0 before the range is set, so the range is tested alone. The five pages
        ' expected next show that From 0 no longer limits the range.
        SetOption("PDFPageTypes", 0)
        SetOption("PDFPageFrom", 2)
        SetOption("PDFPageTo", 4)
        Assert.Equal("2,3,4", PrintPdf(pdf))
        SetOption("PDFPageFrom", 0)
        SetOption("PDFReversePageOrderWanted", True)
        Assert.Equal("5,4,3,2,1", PrintPdf(pdf))
    End Sub

    ''' <summary>
    ''' The Basic style must keep the page types and the 2-to-4 range exactly as the first route
    ''' did. The last check expects all five pages in normal order even though reverse is set.
    ''' </summary>
    <Fact>
    Public Sub BasicStyleAndOtherBuiltInMethodPrintThroughAtalasoftRoute()
        Dim pdf As String = MakePdf(5)
        SetOption("PDFPrintStyle", "Basic")
        SetOption("PDFPageTypes", 1)
        Assert.Equal("1,3,5", PrintPdf(pdf))
        SetOption("PDFPageTypes", 2)
        Assert.Equal("2,4", PrintPdf(pdf))
        SetOption("PDFPageTypes", 0)
        SetOption("PDFPageFrom", 2)
        SetOption("PDFPageTo", 4)
        Assert.Equal("2,3,4", PrintPdf(pdf))
        ' The built-in style with a method other than Gnostice also takes the Atalasoft route,
        ' which knows no reverse order.
        SetOption("PDFPrintStyle", "BuiltIn")
        SetOption("PDFPageFrom", 0)
        SetOption("PDFReversePageOrderWanted", True)
        ' This value lives outside the AutoPrintPro section, which is why ResetOptions deletes it
        ' separately.
        SaveSetting("ElnetoSoftware", "ElnetoSoftware", "PDFBuiltInMethod", "Atalasoft")
        Assert.Equal("1,2,3,4,5", PrintPdf(pdf))
    End Sub

    <Fact>
    Public Sub EncryptedPdfOpensWithThePasswordStoredThroughCEncryption()
        Dim pdf As String = MakePdf(2)
        Dim encrypted As String = pdf.Replace(".pdf", "-locked.pdf")
        ' qpdf writes an AES 128-bit copy of the sample with "secret" as its user password, and
        ' the test waits for the tool to exit before printing the copy.
        Using qpdf As Process = Process.Start("qpdf", "--encrypt secret owner 128 --use-aes=y -- """ & pdf & """ """ & encrypted & """")
            qpdf.WaitForExit()
        End Using
        ' The password is stored in the form that CEncryption.Encrypt produces. Both styles must
        ' open the locked file with it and print both pages.
        SetOption("PDFPassword", New ElnetoRegistration.CEncryption().Encrypt("secret"))
        Assert.Equal("1,2", PrintPdf(encrypted))
        SetOption("PDFPrintStyle", "Basic")
        Assert.Equal("1,2", PrintPdf(encrypted))
    End Sub

    ''' <summary>
    ''' A page-settings file saved for the printer must be used. A US Letter page is 612 points
    ''' wide, so a width of 612 shows the saved paper replaced the A4 size of the sample.
    ''' </summary>
    <Fact>
    Public Sub HardMarginsPageSettingsOfThePrinterAreUsedWhenSaved()
        Dim pdf As String = MakePdf(1)
        SetOption("SettingsPrinterName", "PDF")
        ' The file is deleted in Finally so later tests never find it.
        Dim hardMargins As String = YSUtil_GetAppDataFolder(False) & "PageSettings - PDFPDF.xml"
        File.WriteAllText(hardMargins, "<PageSettings><PrinterName>PDF</PrinterName><PaperName>US Letter</PaperName><Landscape>false</Landscape>" &
                          "<MarginLeft>0</MarginLeft><MarginRight>0</MarginRight><MarginTop>0</MarginTop><MarginBottom>0</MarginBottom></PageSettings>")
        Try
            ' The Atalasoft route prints on the saved page settings (here US Letter paper).
            SetOption("PDFPrintStyle", "Basic")
            Dim before = JobsNow()
            Assert.Equal(0, RunProgram("PrintHelperEx.exe", """" & pdf & """"))
            ' NewJobs is called only to wait for the job. The new file is then picked out as the
            ' single PDF not in the earlier set.
            NewJobs(before)
            Dim printed As String = Directory.GetFiles(OutputFolder, "*.pdf").Where(Function(f) Not before.Contains(f)).Single()
            Using document = UglyToad.PdfPig.PdfDocument.Open(printed)
                Assert.Equal(612, CInt(document.GetPage(1).Width))
            End Using
        Finally
            File.Delete(hardMargins)
        End Try
    End Sub

End Class
