''' <summary>
''' The start of the PDF print helper: the settings that frmPrintPDF reads, the page settings
''' files, and Main, which prints the PDF named on the command line.
''' </summary>
Module PrintHelperStart

    Public m_appTitle As String
    Public m_printStyle As String
    Public m_password As String
    Public m_PDF_DPI As String
    Public m_fileName As String

    ''' <summary>
    ''' Prints the PDF given as the first argument with the settings of m_section; the exit code is
    ''' 0 when it printed, 1 when it did not, 2 without a file.
    ''' </summary>
    Public Function Main() As Integer
        Dim args As String() = Environment.GetCommandLineArgs()
        If args.Length < 2 OrElse Not IO.File.Exists(args(1)) Then
            WriteToLog("Main", "No PDF file to print was given")
            Return 2
        End If
        m_appTitle = YSUtil_GetAppTitle()
        m_printStyle = GetSetting(m_appTitle, m_section, "PDFPrintStyle", "BuiltIn")
        m_password = GetSetting(m_appTitle, m_section, "PDFPassword", "")
        m_PDF_DPI = GetSetting("ElnetoSoftware", "ElnetoSoftware", "PDFDPI", "300")
        m_fileName = args(1)
        WriteToLog("Main", "Printing " & m_fileName & " (" & m_printStyle & ")")

        Dim printForm As New frmPrintPDF
        Dim printed As Boolean = printForm.InitializePrintingPDFs(m_fileName)
        printForm.FinishPrintingPDFs()
        Return If(printed, 0, 1)
    End Function

    ''' <summary>
    ''' The page settings saved in the app data folder under this name; the named printer's
    ''' defaults when the file is absent.
    ''' </summary>
    Public Function FetchPageSettings(ByVal fileName As String) As Printing.PageSettings
        Dim settingsFile As XElement = ReadSettingsFile(fileName)
        Dim pageSettings As New Printing.PageSettings(FetchPrinterSettings(fileName))
        If settingsFile Is Nothing Then Return pageSettings
        For Each size As Printing.PaperSize In pageSettings.PrinterSettings.PaperSizes
            If size.PaperName = settingsFile.Element("PaperName").Value Then pageSettings.PaperSize = size
        Next
        pageSettings.Landscape = CBool(settingsFile.Element("Landscape").Value)
        pageSettings.Margins = New Printing.Margins(CInt(settingsFile.Element("MarginLeft").Value), CInt(settingsFile.Element("MarginRight").Value),
                                                    CInt(settingsFile.Element("MarginTop").Value), CInt(settingsFile.Element("MarginBottom").Value))
        Return pageSettings
    End Function

    ''' <summary>
    ''' The printer named in the page settings file, else the one its name carries
    ''' ("PageSettings - name.xml"), else the default printer.
    ''' </summary>
    Public Function FetchPrinterSettings(ByVal fileName As String) As Printing.PrinterSettings
        Dim settingsFile As XElement = ReadSettingsFile(fileName)
        Dim printerSettings As New Printing.PrinterSettings
        Dim printerName As String = ""
        If settingsFile IsNot Nothing Then
            printerName = settingsFile.Element("PrinterName").Value
        ElseIf fileName.StartsWith("PageSettings - ") Then
            printerName = IO.Path.GetFileNameWithoutExtension(fileName).Substring("PageSettings - ".Length)
        End If
        For Each installed As String In Printing.PrinterSettings.InstalledPrinters
            If installed = printerName OrElse YSUtil_MakeValidFileName(installed) = printerName Then printerSettings.PrinterName = installed
        Next
        Return printerSettings
    End Function

    Private Function ReadSettingsFile(ByVal fileName As String) As XElement
        Dim fullName As String = YSUtil_GetAppDataFolder(False) & fileName
        If Not IO.File.Exists(fullName) Then Return Nothing
        Return XElement.Load(fullName)
    End Function

End Module
