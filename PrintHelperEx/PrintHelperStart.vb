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
        Return AutoPrintPro.AutoPrintProShared.CPrinterSettings.ReadPageSettings(fileName)
    End Function

    Public Function FetchPrinterSettings(ByVal fileName As String) As Printing.PrinterSettings
        Return FetchPageSettings(fileName).PrinterSettings
    End Function

End Module
