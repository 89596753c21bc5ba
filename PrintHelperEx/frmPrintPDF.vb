' Hidden form that prints a PDF file through one of two rendering libraries, Gnostice PDFOne or
' Atalasoft, chosen from the print style and a stored PDFBuiltInMethod setting. Callers go through
' InitializePrintingPDFs, then StartPrintingPDFs, then FinishPrintingPDFs. The method read during
' initialization is kept in a field, so the later two calls dispatch to the same library. The
' Atalasoft paths and the AutoPrintPro Gnostice path print entirely inside the initialize call,
' while the other Gnostice path only loads the document there and prints in StartPrintingPDFs.
' Page orientation is decided per page in print events from the page's width and height, and the
' form closes itself after the last Gnostice page or in FinishPrintingPDFs. A shell-based route
' opens the file's associated viewer with the print verb and later closes or terminates that
' viewer.
Option Strict Off
Option Explicit On
Imports System.IO
Friend Class frmPrintPDF
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Engine name read in InitializePrintingPDFs and branched on by StartPrintingPDFs and
	''' FinishPrintingPDFs, so initialization must run first; left empty, the later calls take their
	''' non-Gnostice branch.
	''' </summary>
	Dim m_PDFBuiltInMethod As String
	''' <summary>
	''' Declared WithEvents so the BeforePrintPage and AfterPrintPage handlers fire for whatever
	''' document is loaded; each Gnostice initialize call replaces it with a new printer.
	''' </summary>
	Private WithEvents m_pdfPrinter As Gnostice.PDFOne.PDFPrinter.PDFPrinter
	
	' Atalasoft PDF printing components
	Dim m_workspaceViewer As Atalasoft.Imaging.WinControls.WorkspaceViewer
	''' <summary>
	''' Print document for the Atalasoft path; WithEvents wires QueryPageSettings, which sets
	''' per-page orientation, and EndPrint, which disposes both this document and the workspace
	''' viewer.
	''' </summary>
	Private WithEvents m_imagePrintDocument As Atalasoft.Imaging.WinControls.ImagePrintDocument
	
	''' <summary>
	''' Zero-based index into the viewer's images that QueryPageSettings advances once per printed
	''' page; it is reset to 0 right before each Print call so page 1 maps to image 0.
	''' </summary>
	Dim m_currentPage As Integer
	
	'Initialized Adobe needed objects
	' File association information
	Dim m_acroPath As String
	''' <summary>
	''' Switches stored at shell-route initialization and placed before the quoted printer name in
	''' the command that AdobeStartPrintingPDFs logs.
	''' </summary>
	Dim m_printOptions As String
	''' <summary>
	''' Set on successful shell-route initialization; AdobeFinishPrintingPDFs only tries to close or
	''' terminate the viewer when it is True.
	''' </summary>
	Dim m_closeAcrobat As Boolean
	''' <summary>
	''' Window message sent to the viewer's top-level window to ask it to close.
	''' </summary>
	Private Const WM_CLOSE As Integer = &H10
	Private Const SE_ERR_FNF As Short = 2 'File not found
	Private Const SE_ERR_PNF As Short = 3 'Path not found
	Private Const SE_ERR_ACCESSDENIED As Short = 5 'Access denied
	Private Const SE_ERR_OOM As Short = 8 'Out of memory
	''' <summary>
	''' Shell error code for a missing DLL, turned into text by GetFileError.
	''' </summary>
	Private Const SE_ERR_DLLNOTFOUND As Short = 32
	Private Const SE_ERR_SHARE As Short = 26 'Cannot share an open file
	Private Const SE_ERR_ASSOCINCOMPLETE As Short = 27 'File association information not complete
	Private Const SE_ERR_DDETIMEOUT As Short = 28 'DDE operation timed out
	Private Const SE_ERR_DDEFAIL As Short = 29 'DDE operation failed
	Private Const SE_ERR_DDEBUSY As Short = 30 'DDE operation is busy
	Private Const SE_ERR_NOASSOC As Short = 31 'File association not available
	Private Const ERROR_BAD_FORMAT As Short = 11 'Bad image (like a Win16 image)
	
	''' <summary>
	''' Blocking wait used by PauseFor between passes of the message pump.
	''' </summary>
	Private Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
	
    ''' <summary>
    ''' Looks up the executable registered to open a file; a result above 32 means success, and
    ''' smaller values are error codes.
    ''' </summary>
    Private Declare Function FindExecutable Lib "shell32.dll" Alias "FindExecutableA" (ByVal lpFile As String, ByVal lpDirectory As String, ByVal lpResult As String) As Integer
	
    ''' <summary>
    ''' Runs a verb on a file through its association; as with FindExecutable, a return of 32 or
    ''' less is an error code, which GetFileError turns into text.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
    ''' <summary>
    ''' Finds a top-level window by exact title when the class argument is null, and returns 0 when
    ''' no window matches.
    ''' </summary>
    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
	
	''' <summary>
	''' With the BuiltIn style, the stored method picks Gnostice or Atalasoft; any other style
	''' always uses Atalasoft. AutoPrintPro sections take the variants that read per-printer
	''' settings files and print at once.
	''' </summary>
	Public Function InitializePrintingPDFs(ByRef pdfPathName As String) As Boolean
		
		On Error GoTo InitializePrintingPDFs_Error
		If (m_printStyle = "BuiltIn") Then
			' Defaults to Gnostice when nothing is stored; any stored value other than the exact
			' string Gnostice selects Atalasoft.
			m_PDFBuiltInMethod = GetSetting("ElnetoSoftware", "ElnetoSoftware", "PDFBuiltInMethod", "Gnostice")
			
			If (m_PDFBuiltInMethod = "Gnostice") Then
				If (m_section = "AutoPrintPro") Then
					InitializePrintingPDFs = GnosticeAutoPrintProPrintingPDFs(pdfPathName)
				Else
					InitializePrintingPDFs = GnosticeInitializePrintingPDFs(pdfPathName)
				End If
			Else 'Atalasoft
				If (m_section = "AutoPrintPro") Then
					InitializePrintingPDFs = AtalasoftProPrintPDF(pdfPathName)
				Else
					InitializePrintingPDFs = AtalasoftPrintPDF(pdfPathName)
				End If
			End If
			
		Else
			If (m_section = "AutoPrintPro") Then
				InitializePrintingPDFs = AtalasoftProPrintPDF(pdfPathName)
			Else
				InitializePrintingPDFs = AtalasoftPrintPDF(pdfPathName)
			End If
		End If
		Exit Function
		
' Reached only through On Error; after the message, the function returns its current value, which
' stays False unless a branch had already assigned it.
InitializePrintingPDFs_Error: 
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxStyle.OkOnly, m_section & ".InitializePrintingPDFs")
		Exit Function
		
	End Function
	
	''' <summary>
	''' Only the BuiltIn Gnostice route does work here, printing what GnosticeInitializePrintingPDFs
	''' loaded. The built-in Atalasoft route already printed during initialization and reports True,
	''' and any other print style returns the default False.
	''' </summary>
	Public Function StartPrintingPDFs() As Boolean
		
		On Error GoTo StartPrintingPDFs_Error
		
		If (m_printStyle = "BuiltIn") Then
			
			If m_PDFBuiltInMethod = "Gnostice" Then
				StartPrintingPDFs = GnosticeStartPrintingPDFs()
			Else 'Atalasoft
				StartPrintingPDFs = True 'Nothing necessary to do
			End If
		Else
			' Do nothing at this time
		End If
		
		Exit Function
		
StartPrintingPDFs_Error: 
        YSUtil_MsgBox("Error " & Err.Number & " occurred.  Reason: " & Err.Description, MsgBoxStyle.OkOnly, m_section & ".StartPrintingPDFs")
		Exit Function
	End Function
	
	''' <summary>
	''' The form is closed whatever the route. Only the BuiltIn Gnostice route assigns a result
	''' (True); the other routes return the default False.
	''' </summary>
	Public Function FinishPrintingPDFs() As Boolean
		If (m_printStyle = "BuiltIn") Then
			If m_PDFBuiltInMethod = "Gnostice" Then
				FinishPrintingPDFs = GnosticeFinishPrintingPDFs()
			Else 'Atalasoft
			End If
		Else
		End If
		Me.Close()
		
	End Function
	Private Sub Form_Initialize_Renamed()
		Me.Visible = False
	End Sub
	
	''' <summary>
	''' Hiding is repeated on each activation, since activating a form can make it visible again.
	''' </summary>
	Private Sub frmPrintPDF_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Me.ShowInTaskbar = False
        Me.Visible = False
	End Sub
    Private Sub frmPrintPDF_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' The form only hosts printing objects and their events, so it hides itself and stays out of
    ''' the taskbar from the moment it loads.
    ''' </summary>
    Private Sub frmPrintPDF_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.ShowInTaskbar = False
        Me.Visible = False
    End Sub
	
    ''' <summary>
    ''' Prints the whole PDF with Atalasoft using PageSettings.xml, at 200 DPI when m_PDF_DPI is
    ''' "200" and 300 DPI otherwise, with zero margins and centered pages. Returns once the job is
    ''' submitted; orientation and cleanup happen in the QueryPageSettings and EndPrint handlers.
    ''' </summary>
    Public Function AtalasoftPrintPDF(ByVal strPath As String) As Boolean

        On Error GoTo AtalasoftPrintPDF_Error

        Dim pdf_dec As Atalasoft.Imaging.Codec.Pdf.PdfDecoder
        Dim pageSettings As System.Drawing.Printing.PageSettings
        Dim printSettings As System.Drawing.Printing.PrinterSettings
        ' Progress marker reported by the error handler to show how far the method got before
        ' failing.
        Dim lineNumber As Integer = 2
        Const PDF_DPI As Integer = 300
        AtalasoftPrintPDF = False
        lineNumber = 3
        pageSettings = FetchPageSettings("PageSettings.xml")
        printSettings = FetchPrinterSettings("PageSettings.xml")

        lineNumber = 4
        pdf_dec = New Atalasoft.Imaging.Codec.Pdf.PdfDecoder()
        WriteToLog("AtalasoftPrintPDF", "Default resolution: " & pdf_dec.Resolution.ToString)
        If m_PDF_DPI = "200" Then
            pdf_dec.Resolution = 200
        Else
            pdf_dec.Resolution = PDF_DPI
        End If
        WriteToLog("AtalasoftPrintPDF", "New Default resolution: " & pdf_dec.Resolution.ToString)
        ' The configured decoder is registered before Open so the viewer can rasterize PDF pages
        ' at this resolution.
        Atalasoft.Imaging.Codec.RegisteredDecoders.Decoders.Add(pdf_dec)

        m_workspaceViewer = New Atalasoft.Imaging.WinControls.WorkspaceViewer
        m_workspaceViewer.Open(strPath)
        lineNumber = 6
        m_imagePrintDocument = New Atalasoft.Imaging.WinControls.ImagePrintDocument(m_workspaceViewer.Images)
        
        ' StandardPrintController prints without the usual page-progress window.
        m_imagePrintDocument.PrintController = New System.Drawing.Printing.StandardPrintController()
        m_imagePrintDocument.Center = True
        m_imagePrintDocument.DocumentName = m_section & ": " & Path.GetFileName(strPath)
        ' With OriginAtMargins False, drawing coordinates start at the page edge instead of the
        ' margin, matching the zero margins set below.
        m_imagePrintDocument.OriginAtMargins = False
        m_imagePrintDocument.ScaleMode = FetchAtalasoftPageScaleType()
        ' Margins are zeroed on the loaded page settings before those become the document
        ' defaults, so the whole page area is available.
        pageSettings.Margins.Top = 0
        pageSettings.Margins.Right = 0
        pageSettings.Margins.Left = 0
        pageSettings.Margins.Bottom = 0
        m_imagePrintDocument.DefaultPageSettings = pageSettings
        m_imagePrintDocument.PrinterSettings = printSettings

        lineNumber = 7
        m_imagePrintDocument.SetImagesFromImageCollection(m_workspaceViewer.Images)
        lineNumber = 8
        ' QueryPageSettings indexes the viewer's images with this counter once per page during
        ' Print, so it must start at 0 here.
        m_currentPage = 0
        m_imagePrintDocument.Print()


        WriteToLog("AtalasoftPrintPDF", "Successfully completed submission of PDF print job")

        Return True

' Reached only through On Error; both Atalasoft fields are cleared and the method returns False,
' the value set at its start.
AtalasoftPrintPDF_Error:
        YSUtil_MsgBox("Error occurred at line " & CStr(lineNumber) & ". Reason: " & Err.Description, MsgBoxStyle.OkCancel, m_section & ".AtalasoftPrintPDF")
        m_imagePrintDocument = Nothing
        m_workspaceViewer = Nothing
        Return AtalasoftPrintPDF
    End Function

    ''' <summary>
    ''' AutoPrintPro variant. Reads the printer name stored for this section and picks a per-printer
    ''' settings file. Applies the optional password, margins, centering and page selection from
    ''' stored settings, then prints at a fixed 300 DPI.
    ''' </summary>
    Public Function AtalasoftProPrintPDF(ByVal strPath As String) As Boolean

        On Error GoTo AtalasoftPrintPDF_Error

        Dim pdf_dec As Atalasoft.Imaging.Codec.Pdf.PdfDecoder
        Dim pageSettings As System.Drawing.Printing.PageSettings
        Dim printSettings As System.Drawing.Printing.PrinterSettings
        Dim lineNumber As Integer = 2
        Dim printPageType As Integer
        Dim printPageFrom As Integer
        Dim printPageTo As Integer
        AtalasoftProPrintPDF = False
        'Need a printer name

        Dim printerName As String = GetSetting(m_appTitle, m_section, "SettingsPrinterName", "")
        ' For a printer name the helper leaves unchanged, such as LaserA, the app data file
        ' "PageSettings - LaserAPDF.xml" is used if it exists, otherwise "PageSettings -
        ' LaserA.xml".
        lineNumber = 3
        'If the printer name setup file PageSettings - hp1200PDF.xml exists use it, otherwise use the default PageSettings.xml
        If System.IO.File.Exists(ElnetoShared.CYSUtil.YSUtil_GetAppDataFolder(False) & "PageSettings - " & ElnetoShared.CYSUtil.YSUtil_MakeValidFileName(printerName) & "PDF.xml") Then
            pageSettings = FetchPageSettings("PageSettings - " & ElnetoShared.CYSUtil.YSUtil_MakeValidFileName(printerName) & "PDF.xml")
            printSettings = FetchPrinterSettings("PageSettings - " & ElnetoShared.CYSUtil.YSUtil_MakeValidFileName(printerName) & "PDF.xml")

        Else
            pageSettings = FetchPageSettings("PageSettings - " & ElnetoShared.CYSUtil.YSUtil_MakeValidFileName(printerName) & ".xml")
            printSettings = FetchPrinterSettings("PageSettings - " & ElnetoShared.CYSUtil.YSUtil_MakeValidFileName(printerName) & ".xml")

        End If
        lineNumber = 4
        pdf_dec = New Atalasoft.Imaging.Codec.Pdf.PdfDecoder()
        WriteToLog("AtalasoftProPrintPDF", "Default resolution: " & pdf_dec.Resolution.ToString)
        ' Unlike the non-Pro path, m_PDF_DPI is not consulted here; pages are always rasterized at
        ' 300 DPI.
        pdf_dec.Resolution = 300
        WriteToLog("AtalasoftProPrintPDF", "New Default resolution: " & pdf_dec.Resolution.ToString)
        Atalasoft.Imaging.Codec.RegisteredDecoders.Decoders.Add(pdf_dec)
        m_workspaceViewer = New Atalasoft.Imaging.WinControls.WorkspaceViewer
        ' The stored password is decrypted and set on the decoder before Open, because the decoder
        ' needs it when the viewer reads an encrypted file.
        If m_password <> "" Then
            Dim myEncryption As New ElnetoRegistration.CEncryption()
            Dim pdfPassword As String = myEncryption.Decrypt(m_password)
            pdf_dec.Password = pdfPassword
            myEncryption = Nothing
        End If
        m_workspaceViewer.Open(strPath)
        ' Unless PDFOffsetHardMarginsWanted is stored as true, margins are zeroed. When it is
        ' true, the settings file's margins are kept, and with OriginAtMargins True below, drawing
        ' is offset by them.
        If CBool(GetSetting(m_appTitle, m_section, "PDFOffsetHardMarginsWanted", False)) <> True Then
            pageSettings.Margins.Left = 0
            pageSettings.Margins.Right = 0
            pageSettings.Margins.Top = 0
            pageSettings.Margins.Bottom = 0
        End If

        lineNumber = 6
        m_imagePrintDocument = New Atalasoft.Imaging.WinControls.ImagePrintDocument(m_workspaceViewer.Images)

        m_imagePrintDocument.PrintController = New System.Drawing.Printing.StandardPrintController()
        ' Centering comes from a stored setting here, whereas the non-Pro path always centers.
        m_imagePrintDocument.Center = CType(GetSetting(m_appTitle, m_section, "PDFAutoCenterWanted", False), Boolean)
        m_imagePrintDocument.DocumentName = m_section & ": " & Path.GetFileName(strPath)
        m_imagePrintDocument.OriginAtMargins = True


        m_imagePrintDocument.ScaleMode = FetchAtalasoftPageScaleType()

        m_imagePrintDocument.DefaultPageSettings = pageSettings
        m_imagePrintDocument.PrinterSettings = printSettings

        ' PDFPageTypes means 0 all pages, 1 odd only, 2 even only. A From/To range applies only
        ' with type 0 and only when both values are non-zero; for example, From 2 and To 0 prints
        ' all pages.
        printPageType = CType(GetSetting(m_appTitle, m_section, "PDFPageTypes", 0), Integer)

        printPageFrom = CType(GetSetting(m_appTitle, m_section, "PDFPageFrom", 0), Integer)
        printPageTo = CType(GetSetting(m_appTitle, m_section, "PDFPageTo", 0), Integer)
        If printPageType = 0 Then '0 = AllPages

            If (printPageFrom <> 0) And (printPageTo <> 0) Then
                m_imagePrintDocument.PrinterSettings.PrintRange = Printing.PrintRange.SomePages
                m_imagePrintDocument.PrinterSettings.FromPage = printPageFrom
                m_imagePrintDocument.PrinterSettings.ToPage = printPageTo
                WriteToLog("AtalasoftProPrintPDF", "Limiting page range to " & printPageFrom.ToString & " - " & CStr(printPageTo))
            Else
                m_imagePrintDocument.PrinterSettings.PrintRange = Printing.PrintRange.AllPages
            End If
        Else
            '1 = OddOnly 2=EvenOnly
            m_imagePrintDocument.PrinterSettings.PrintRange = Printing.PrintRange.AllPages
        End If
        ' Odd pages are kept by removing images before printing. The index moves up while the last
        ' index moves down, because each removal shifts later images one place lower. For five
        ' pages it removes index 1 (page 2), then index 2 (page 4), leaving pages 1, 3 and 5.
        If printPageType = 1 Then 'Remove even pages since we want Odd

            Dim PDFPageNumber As Integer = 1
            Dim lastPageIndex As Integer = m_workspaceViewer.Images.Count - 1
            Do Until PDFPageNumber > lastPageIndex
                m_workspaceViewer.Images.RemoveAt(PDFPageNumber)
                WriteToLog("AtalasoftProPrintPDF", "RemoveAt Image: " & PDFPageNumber.ToString)
                lastPageIndex = lastPageIndex - 1
                PDFPageNumber = PDFPageNumber + 1
            Loop
        End If
        ' Same shifting scheme starting at index 0. Five pages lose index 0 (page 1), index 1
        ' (page 3) and index 2 (page 5), leaving pages 2 and 4; a one-page document is left with
        ' no images.
        If printPageType = 2 Then 'Remove odd pages since we want Even

            Dim PDFPageNumber As Integer = 0
            Dim lastPageIndex As Integer = m_workspaceViewer.Images.Count - 1
            Do Until PDFPageNumber > lastPageIndex
                m_workspaceViewer.Images.RemoveAt(PDFPageNumber)
                WriteToLog("AtalasoftProPrintPDF", "RemoveAt Image: " & PDFPageNumber.ToString)
                lastPageIndex = lastPageIndex - 1
                PDFPageNumber = PDFPageNumber + 1
            Loop
        End If
        ' The print document is refreshed from the trimmed collection, and QueryPageSettings reads
        ' the same collection, so its indexes follow the remaining pages.
        m_imagePrintDocument.SetImagesFromImageCollection(m_workspaceViewer.Images)

        lineNumber = 8
        m_currentPage = 0

        m_imagePrintDocument.Print()
        
        WriteToLog("AtalasoftProPrintPDF", "Successfully completed submission of PDF print job")

        Return True

' Reached only through On Error; both Atalasoft fields are cleared and the method returns False,
' the value set at its start.
AtalasoftPrintPDF_Error:
        YSUtil_MsgBox("Error occurred at line " & CStr(lineNumber) & ". Reason: " & Err.Description, MsgBoxStyle.OkCancel, m_section & ".AtalasoftProPrintPDF")
        m_imagePrintDocument = Nothing
        m_workspaceViewer = Nothing

        Return AtalasoftProPrintPDF

    End Function
    ''' <summary>
    ''' Maps the stored ReduceToFit setting, read under the current profile's name, to an Atalasoft
    ''' scale mode: 0 none, 1 reduce to fit, 2 best fit. Any other value, such as 3, keeps the
    ''' ReduceToFit default.
    ''' </summary>
    Private Function FetchAtalasoftPageScaleType() As Atalasoft.Imaging.WinControls.PrintScaleMode
        
        On Error GoTo FetchAtalasoftPageScaleType_Error
        Dim pageScaleType As Atalasoft.Imaging.WinControls.PrintScaleMode
        Dim pageScaleTypeSetting As Integer
        Dim currentProfile As String
        
        'Default page scale type is reduce to fit
        pageScaleType = Atalasoft.Imaging.WinControls.PrintScaleMode.ReduceToFit
        ' The active profile name serves as the application name for the next lookup, so each
        ' profile keeps its own scale choice per section.
        currentProfile = GetSetting("ElnetoSoftware", "ElnetoSoftware", "CurrentProfile", "ElnetoSoftware - Outlook")
        pageScaleTypeSetting = CType(GetSetting(currentProfile, m_section, "ReduceToFit", 1), Integer)


        'Enlarge is not available in Atalasoft
        If pageScaleTypeSetting = 0 Then 'No Scaling
            pageScaleType = Atalasoft.Imaging.WinControls.PrintScaleMode.None
        ElseIf pageScaleTypeSetting = 1 Then 'Reduce to Fit
            pageScaleType = Atalasoft.Imaging.WinControls.PrintScaleMode.ReduceToFit
        ElseIf pageScaleTypeSetting = 2 Then 'Best fit
            pageScaleType = Atalasoft.Imaging.WinControls.PrintScaleMode.BestFit
        End If
        ' The logged value comes from the Gnostice mapping FetchPageScaleType, which reads the
        ' same stored setting.
        WriteToLog("FetchAtalasoftPageScaleType", "Page scale type: " & FetchPageScaleType().ToString)
        Return pageScaleType

' On error, the mode chosen so far is returned, which is ReduceToFit if the failure came before
' the mapping.
FetchAtalasoftPageScaleType_Error:
        YSUtil_MsgBox("Error " & CStr(Err.Number) & " occurred.  Reason: " & Err.Description, MsgBoxStyle.OkOnly, m_section & ".FetchAtalasoftPageScaleType")
        Return pageScaleType
        

    End Function

    ''' <summary>
    ''' Loads the file, decrypting the stored password if there is one. Applies stored rendering,
    ''' rotation, centering, order and page options plus a per-printer settings file, prints, and
    ''' disposes the printer, all in one call. Returns True only when the document loaded and Print
    ''' returned.
    ''' </summary>
    Public Function GnosticeAutoPrintProPrintingPDFs(ByRef pdfPathName As String) As Boolean


        
        On Error GoTo GnosticeAutoPrintProPrintingPDFs_Error
        Dim pageSettings As System.Drawing.Printing.PageSettings
        Dim printerName As String = GetSetting(m_appTitle, m_section, "SettingsPrinterName", "")
        GnosticeAutoPrintProPrintingPDFs = False
        m_pdfPrinter = New Gnostice.PDFOne.PDFPrinter.PDFPrinter("YOUR-GNOSTICE-LICENSE-KEY")

        If (m_password <> "") Then

            Dim myEncryption As New ElnetoRegistration.CEncryption()
            Dim pdfPassword As String = myEncryption.Decrypt(m_password)
            m_pdfPrinter.LoadDocument(pdfPathName, pdfPassword) ' We need to decrypt the password here
            myEncryption = Nothing
        Else
            m_pdfPrinter.LoadDocument(pdfPathName)
        End If
        ' If the load did not succeed, nothing is printed; the printer is still disposed and False
        ' is returned.
        If m_pdfPrinter.PDFLoaded Then
            WriteToLog("ProPrintPDF", "Successfully loaded " & pdfPathName)


            '*****************************************************************************
            '* Gnostice commands we should change here
            '* We will use us their commands to start printing PDFs
            '******************************************************************************

            m_pdfPrinter.AutoCenter = CType(GetSetting(m_appTitle, m_section, "PDFAutoCenterWanted", False), Boolean)
            m_pdfPrinter.AutoRotate = CType(GetSetting(m_appTitle, m_section, "PDFAutoRotateWanted", False), Boolean)
            m_pdfPrinter.OffsetHardMargins = False
            m_pdfPrinter.PageScaleType = FetchPageScaleType()
            ' Stored integers are cast straight to the library enums, so the stored numbers must
            ' match the enum values.
            m_pdfPrinter.Preferences.RenderingSettings.ItemsToRender = CType(GetSetting(m_appTitle, m_section, "PDFItemsToRender", 0), Gnostice.PDFOne.ItemsToRender)
            m_pdfPrinter.Preferences.RenderingSettings.Image.ColorMode = CType(GetSetting(m_appTitle, m_section, "PDFImageColorMode", 0), Gnostice.PDFOne.ColorMode)
            m_pdfPrinter.ReversePageOrder = CType(GetSetting(m_appTitle, m_section, "PDFReversePageOrderWanted", False), Boolean)
            ' PDFPageTypes is used directly as the sub-range, so odd/even selection is left to the
            ' library instead of removing pages as the Atalasoft path does.
            m_pdfPrinter.PageSubRange = CType(GetSetting(m_appTitle, m_section, "PDFPageTypes", 0), Gnostice.PDFOne.PDFPrinter.PrintSubRange)
            m_pdfPrinter.ShowPrintStatus = False
            WriteToLog("ProPrintPDF", "Using print settings to print file to printer " & printerName)

            'Printer settings bring printer and orientation information from PDF
            'so if printer or orientation is passed it is ignored
            If System.IO.File.Exists(ElnetoShared.CYSUtil.YSUtil_GetAppDataFolder(False) & "PageSettings - " & ElnetoShared.CYSUtil.YSUtil_MakeValidFileName(printerName) & "PDF.xml") Then
                pageSettings = FetchPageSettings("PageSettings - " & ElnetoShared.CYSUtil.YSUtil_MakeValidFileName(printerName) & "PDF.xml")
            Else
                pageSettings = FetchPageSettings("PageSettings - " & ElnetoShared.CYSUtil.YSUtil_MakeValidFileName(printerName) & ".xml")
            End If
            ' The XML's printer settings replace the printer's options only when the file yielded
            ' both page and printer settings; otherwise the printer's own options stay.
            If pageSettings IsNot Nothing Then
                If pageSettings.PrinterSettings IsNot Nothing Then
                    m_pdfPrinter.PrintOptions = pageSettings.PrinterSettings

                End If
            End If
            Dim PDFPrinterSettings As System.Drawing.Printing.PrinterSettings = m_pdfPrinter.PrintOptions
            Dim PDFPrinterPageSettings As System.Drawing.Printing.PageSettings = PDFPrinterSettings.DefaultPageSettings
            Dim PDFPrinterMargins As System.Drawing.Printing.Margins = PDFPrinterPageSettings.Margins
            ' With the offset setting on, margins are copied from the XML page settings, which
            ' therefore must have loaded or the error handler runs; with it off, all four are
            ' written as zero.
            If CBool(GetSetting(m_appTitle, m_section, "PDFOffsetHardMarginsWanted", False)) = True Then
                With PDFPrinterMargins
                    .Left = pageSettings.Margins.Left
                    .Right = pageSettings.Margins.Right
                    .Top = pageSettings.Margins.Top
                    .Bottom = pageSettings.Margins.Bottom
                End With
            Else
                With PDFPrinterMargins
                    .Left = 0
                    .Right = 0
                    .Top = 0
                    .Bottom = 0
                End With
            End If

            WriteToLog("ProPrintPDF", "Margins (L,R,T,B): " & PDFPrinterMargins.Left & ", " & PDFPrinterMargins.Right & ", " & PDFPrinterMargins.Top & ", " & PDFPrinterMargins.Bottom)
            PDFPrinterMargins = Nothing
            PDFPrinterPageSettings = Nothing
            PDFPrinterSettings = Nothing

            Dim PDFPageTypes As Integer
            PDFPageTypes = CType(GetSetting(m_appTitle, m_section, "PDFPageTypes", 0), Integer)
            Dim printPageFrom As Integer
            Dim printPageTo As Integer
            printPageFrom = CType(GetSetting(m_appTitle, m_section, "PDFPageFrom", 0), Integer)
            printPageTo = CType(GetSetting(m_appTitle, m_section, "PDFPageTo", 0), Integer)

            ' A range is set only when both From and To are non-zero; From 3 and To 7 becomes the
            ' string "3-7".
            If (printPageFrom <> 0) And (printPageTo <> 0) Then
                m_pdfPrinter.SelectedPages = CStr(printPageFrom) & "-" & CStr(printPageTo)
                WriteToLog("ProPrintPDF", "Limiting page range to " & m_pdfPrinter.SelectedPages)

            End If
            WriteToLog("ProPrintPDF", "Copies: " & CStr(m_pdfPrinter.PrintOptions.Copies))

            WriteToLog("ProPrintPDF", "Submitted print job")
            ' The job is named from the section and the input file name, so it can be told apart
            ' in the print queue.
            m_pdfPrinter.Print(m_section & ": " & m_pdfPrinter.InputFileName)
            m_pdfPrinter.CloseDocument(True) 'Close the PDF file and also printing
            WriteToLog("ProPrintPDF", "Completed print job")
            GnosticeAutoPrintProPrintingPDFs = True

        End If ' pdfLoaded = True

        '******************************************************************************
        'Gnostice commands we should change end here
        'Gnostice m_pdfPrinter events will handle page rotation
        '******************************************************************************

        m_pdfPrinter.Dispose()
        ' Clearing the field means the next Gnostice call always starts with a new printer.
        m_pdfPrinter = Nothing
        Return GnosticeAutoPrintProPrintingPDFs

' On error a message is shown and False is returned.
GnosticeAutoPrintProPrintingPDFs_Error:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxStyle.OkOnly, m_section & ".ProPrintPDF")
        GnosticeAutoPrintProPrintingPDFs = False
        Exit Function


    End Function

    ''' <summary>
    ''' Non-Pro Gnostice load step. The file is first opened as a document so its form fields can be
    ''' flattened; when it has any, the flattened copy is saved to memory and the printer loads that
    ''' copy instead of the file. Printing happens later, in GnosticeStartPrintingPDFs.
    ''' </summary>
    Private Function GnosticeInitializePrintingPDFs(ByRef pdfPathName As String) As Boolean

        
        On Error GoTo GnosticeInitializePrintingPDFs_Error
        Dim ret As Boolean
        Dim pdfStream As System.IO.MemoryStream = Nothing
        Dim myPDFDocument As Gnostice.PDFOne.PDFDocument
        Dim PDFFormfieldsCount As Integer
        ' Progress marker shown by the error handler; its values are labels, not a sequence.
        Dim iLineNumber As Integer = 4  ' Keep track of lines for debugging

        myPDFDocument = New Gnostice.PDFOne.PDFDocument("YOUR-GNOSTICE-LICENSE-KEY")
        iLineNumber = 18
        m_pdfPrinter = New Gnostice.PDFOne.PDFPrinter.PDFPrinter("YOUR-GNOSTICE-LICENSE-KEY")
        iLineNumber = 6
        
        myPDFDocument.Load(pdfPathName)
        WriteToLog("GnosticeInitializePrintingPDFs", "PDF Load: " & pdfPathName)
        iLineNumber = 8

        PDFFormfieldsCount = FetchFormFieldsCount(myPDFDocument)
        If PDFFormfieldsCount > 0 Then
            iLineNumber = 10
            'Flatten the form fields
            myPDFDocument.FlattenFormFields("-")
            pdfStream = New System.IO.MemoryStream()
            iLineNumber = 12
            'Store the PDF in the memory stream
            myPDFDocument.Save(pdfStream)
            ' Save leaves the position at the end of the stream, so it is rewound for LoadDocument
            ' to read the saved bytes from the start.
            pdfStream.Position = 0
            iLineNumber = 20
            'Load the new PDF image from the stream
            m_pdfPrinter.LoadDocument(pdfStream)
        Else
            iLineNumber = 22
            m_pdfPrinter.LoadDocument(pdfPathName) ' Just load PDF when no formfields present
        End If

        WriteToLog("GnosticeInitializePrintingPDFs", "PDF name: " & m_pdfPrinter.InputFileName)
        ' ret stays False unless the printer reports the document as loaded.
        If m_pdfPrinter.PDFLoaded Then
            ret = True
            WriteToLog("GnosticeInitializePrintingPDFs", "PDF PDFLoaded: ")
        End If

        iLineNumber = 24
        ' The memory copy and the source document are released after the printer's load call has
        ' returned.
        If Not pdfStream Is Nothing Then
            pdfStream.Close()
            pdfStream.Dispose()
            pdfStream = Nothing
        End If
        myPDFDocument.Close()
        myPDFDocument.Dispose()
        myPDFDocument = Nothing
        Return ret


' After the message, ret is returned, which is False unless the load had already been confirmed.
GnosticeInitializePrintingPDFs_Error:
        YSUtil_MsgBox("Error occurred at line " & CStr(iLineNumber) & ".  Reason: " & Err.Description, MsgBoxStyle.OkOnly, m_section & ".GnosticeInitializePrintingPDFs")
        Return ret

    End Function
    ''' <summary>
    ''' Returns the number of form fields, or 0 when GetAllFormFields gives no list or a call fails.
    ''' On Error Resume Next lets execution go on past any failing statement, including the log line
    ''' when the list is Nothing.
    ''' </summary>
    Private Function FetchFormFieldsCount(ByVal myPDFDocument As Gnostice.PDFOne.PDFDocument) As Integer
        On Error Resume Next
        Dim myFormFields As System.Collections.ArrayList
        myFormFields = myPDFDocument.GetAllFormFields("-")
        If Not (myFormFields Is Nothing) Then
            FetchFormFieldsCount = myFormFields.Count
        End If
        WriteToLog("GnosticeInitializePrintingPDFs", "myFormFields.Count: " & CStr(myFormFields.Count))
        Err.Clear()
        Exit Function

    End Function

    ''' <summary>
    ''' Prints the document left loaded by GnosticeInitializePrintingPDFs, using PageSettings.xml,
    ''' all pages in normal order, auto-rotation on, zero margins and 200 or 300 DPI from m_PDF_DPI.
    ''' Returns False without printing when nothing is loaded.
    ''' </summary>
    Private Function GnosticeStartPrintingPDFs() As Boolean

        
        On Error GoTo GnosticeStartPrintingPDFs_Error
        Dim pageSettings As System.Drawing.Printing.PageSettings
        Dim pageScaleType As Gnostice.PDFOne.PDFPrinter.PrintScaleType
        Dim lineNumber As Integer = 2

        GnosticeStartPrintingPDFs = False
        If m_pdfPrinter.PDFLoaded Then
            lineNumber = 4
            pageSettings = FetchPageSettings("PageSettings.xml")
            lineNumber = 6

            m_pdfPrinter.OffsetHardMargins = True  'Ignore hard margins the same as AdobeOnly
            lineNumber = 8
            pageScaleType = FetchPageScaleType()
            m_pdfPrinter.PageScaleType = pageScaleType
            m_pdfPrinter.PageSubRange = Gnostice.PDFOne.PDFPrinter.PrintSubRange.AllPages
            m_pdfPrinter.ReversePageOrder = False
            m_pdfPrinter.ShowPrintStatus = False
            'Check the PDF internal orientation, if portrait, ignore printer setup orientation and vice versa
            'Bug 001368
            m_pdfPrinter.AutoRotate = True 'Gnostic default anyhow 4-28-04
            WriteToLog("GnosticeStartPrintingPDFs", "AutoRotate: " & m_pdfPrinter.AutoRotate.ToString)
            'End Bug 001368

            lineNumber = 10
            If Not pageSettings Is Nothing Then 'Could have a OutLookMessage without attachments
                If Not pageSettings.PrinterSettings Is Nothing Then
                    WriteToLog("GnosticeStartPrintingPDFs", "Using print settings to print to " & pageSettings.PrinterSettings.PrinterName)
                    m_pdfPrinter.PrintOptions = pageSettings.PrinterSettings
                End If
            End If

            lineNumber = 12
            ' These locals point at the printer's option objects; the margin writes below go
            ' through them, regardless of what the XML held.
            Dim PDFPrinterSettings As System.Drawing.Printing.PrinterSettings = m_pdfPrinter.PrintOptions
            Dim PDFPrinterPageSettings As System.Drawing.Printing.PageSettings = PDFPrinterSettings.DefaultPageSettings
            Dim PDFPrinterMargins As System.Drawing.Printing.Margins = PDFPrinterPageSettings.Margins

            With PDFPrinterMargins
                .Left = 0
                .Right = 0
                .Top = 0
                .Bottom = 0
            End With
            WriteToLog("GnosticeStartPrintingPDFs", "Margins (L,R,T,B): " & PDFPrinterMargins.Left & ", " & PDFPrinterMargins.Right & ", " & PDFPrinterMargins.Top & ", " & PDFPrinterMargins.Bottom)
            PDFPrinterMargins = Nothing
            PDFPrinterPageSettings = Nothing
            PDFPrinterSettings = Nothing

            'Page Resolution
            If m_PDF_DPI = "200" Then
                ' Only the exact string "200" selects 200 DPI; any other value uses 300.
                WriteToLog("GnosticeStartPrintingPDFs", "Printer Resolution 200 DPI ")
                m_pdfPrinter.PrintOptions.DefaultPageSettings.PrinterResolution.X = 200
                m_pdfPrinter.PrintOptions.DefaultPageSettings.PrinterResolution.Y = 200

            Else
                WriteToLog("GnosticeStartPrintingPDFs", "Printer Resolution 300 DPI ")
                m_pdfPrinter.PrintOptions.DefaultPageSettings.PrinterResolution.X = 300
                m_pdfPrinter.PrintOptions.DefaultPageSettings.PrinterResolution.Y = 300
            End If

            lineNumber = 20
            WriteToLog("GnosticeStartPrintingPDFs", "PDF loaded: " & m_pdfPrinter.PDFLoaded)

            WriteToLog("GnosticeStartPrintingPDFs", "PDF name: " & m_pdfPrinter.InputFileName)

            lineNumber = 22
            ' During Print, BeforePrintPage and AfterPrintPage fire for each page; those handlers
            ' set orientation and close the form after the last page.
            m_pdfPrinter.Print(m_section & ": " & m_pdfPrinter.InputFileName)
            WriteToLog("GnosticeStartPrintingPDFs", "Submitting print job")
            Return True

        End If ' pdfLoaded = True
        Exit Function

GnosticeStartPrintingPDFs_Error:
        YSUtil_MsgBox("Error occurred at line " & CStr(lineNumber) & ".  Reason: " & Err.Description, MsgBoxStyle.OkOnly, m_section & ".GnosticeStartPrintingPDFs")
        GnosticeStartPrintingPDFs = False
        Exit Function
    End Function

    Private Function GnosticeFinishPrintingPDFs() As Boolean

        'This is no longer needed
        'Handled by m_pdfPrinter_AfterPrintPage event
        Return True
    End Function

    ''' <summary>
    ''' Same 0/1/2 mapping as FetchAtalasoftPageScaleType, but to Gnostice types, where 0 means
    ''' ActualSize; any other value keeps ReduceToFit.
    ''' </summary>
    Private Function FetchPageScaleType() As Gnostice.PDFOne.PDFPrinter.PrintScaleType
        
        On Error GoTo FetchPageScaleType_Error
        Dim pageScaleType As Gnostice.PDFOne.PDFPrinter.PrintScaleType
        Dim pageScaleTypeSetting As Integer
        Dim currentProfile As String
        'Default page scale type is reduce to fit
        pageScaleType = Gnostice.PDFOne.PDFPrinter.PrintScaleType.ReduceToFit
        currentProfile = GetSetting("ElnetoSoftware", "ElnetoSoftware", "CurrentProfile", "ElnetoSoftware - Outlook")
        pageScaleTypeSetting = CType(GetSetting(currentProfile, m_section, "ReduceToFit", 1), Integer)


        'Enlarge is not available at this time
        If pageScaleTypeSetting = 0 Then 'No Scaling
            pageScaleType = Gnostice.PDFOne.PDFPrinter.PrintScaleType.ActualSize
        ElseIf pageScaleTypeSetting = 1 Then 'Reduce to Fit
            pageScaleType = Gnostice.PDFOne.PDFPrinter.PrintScaleType.ReduceToFit
        ElseIf pageScaleTypeSetting = 2 Then 'Best fit
            pageScaleType = Gnostice.PDFOne.PDFPrinter.PrintScaleType.BestFit
        End If
        WriteToLog("FetchPageScaleType", "Page scale type: " & pageScaleType.ToString)
        Return pageScaleType

FetchPageScaleType_Error:
        YSUtil_MsgBox("Error " & CStr(Err.Number) & " occurred.  Reason: " & Err.Description, MsgBoxStyle.OkOnly, m_section & ".FetchPageScaleType")
        Return pageScaleType
        
    End Function
    ''' <summary>
    ''' Sets landscape when the page bounds are wider than tall and portrait otherwise, square pages
    ''' included; for example, bounds of 1100 by 850 give landscape.
    ''' </summary>
    Private Sub m_pdfPrinter_BeforePrintPage(ByVal sender As Object, ByVal pageNumber As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_pdfPrinter.BeforePrintPage

        
        With e.PageBounds
            If .Width > .Height Then
                e.PageSettings.Landscape = True
                WriteToLog("GnosticePrintPDF", "Printing page " & pageNumber & " in Landscape mode")

            Else
                e.PageSettings.Landscape = False
                WriteToLog("GnosticePrintPDF", "Printing page " & pageNumber & " in Portrait mode")

            End If
        End With
    End Sub

    ''' <summary>
    ''' Closes the form when the page just printed is numbered the same as the total page count, for
    ''' example page 12 of 12.
    ''' </summary>
    Private Sub m_pdfPrinter_AfterPrintPage(ByVal sender As Object, ByVal pageNumber As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles m_pdfPrinter.AfterPrintPage
        If (pageNumber = m_pdfPrinter.TotalPageCount) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Shell-route setup: remembers the file and confirms through FindExecutable that an executable
    ''' is associated with it. Stores the print switches and sets the close flag. When no
    ''' association is found, it shows a message and returns False.
    ''' </summary>
    Private Function AdobeInitializePrintingPDFs(ByRef pdfPathName As String) As Boolean

        
        On Error GoTo AdobeInitializePrintingPDFs_Error
        Dim pageSettings As System.Drawing.Printing.PageSettings
        Dim lineNumber As Integer
        Dim ret As Integer
        Dim printerName As String = GetSetting(m_appTitle, m_section, "SettingsPrinterName", "")
        AdobeInitializePrintingPDFs = False
        lineNumber = 2

        m_fileName = pdfPathName
        lineNumber = 6
        m_acroPath = New String(" "c, 128)

        'Find the exe for Adobe, the Viewer, not the printer which exist with other names
        ret = FindExecutable(pdfPathName, Nothing, m_acroPath)
        ' FindExecutable results of 32 or less are errors, so only larger values go on to the
        ' setup below.
        If ret > 32 Then
        Else
            YSUtil_MsgBox("Error occurred: Acrobat could not be found on this computer.  Printing with the default mechanism", MsgBoxStyle.OkOnly, m_section & ".AdobeStartPrintingPDFs")
            Exit Function
        End If

        pageSettings = FetchPageSettings("PageSettings.xml")
        printerName = pageSettings.PrinterSettings.PrinterName

        m_printOptions = " /s /h /o /t "

        m_closeAcrobat = True
        Return True

AdobeInitializePrintingPDFs_Error:
        YSUtil_MsgBox("Error occurred at line " & CStr(lineNumber) & ".  Reason: " & Err.Description, MsgBoxStyle.OkOnly, m_section & ".AdobeInitializePrintingPDFs")
        AdobeInitializePrintingPDFs = False
        Exit Function

    End Function
    ''' <summary>
    ''' Sends the print verb for the remembered file through the shell with show command 0. The
    ''' built command with switches and the quoted printer name is only written to the log, not
    ''' passed. A shell error shows a message, yet the method still returns True.
    ''' </summary>
    Private Function AdobeStartPrintingPDFs() As Boolean

        
        On Error GoTo AdobeStartPrintingPDFs_Error

        Dim ret As Integer
        Dim cmd As String
        Dim lineNumber As Integer
        Dim printerName As String = GetSetting(m_appTitle, m_section, "SettingsPrinterName", "")
        AdobeStartPrintingPDFs = False
        lineNumber = 2

        ' For printer LaserA and the stored switches, this yields ` /s /h /o /t "LaserA"`.
        cmd = m_printOptions & """" & printerName & """"


        WriteToLog("AdobeStartPrintingPDFs", "Cmd: " & cmd)

        ' We will always print in background now
        ret = ShellExecute(0, "print", m_fileName, "", "", 0)

        If ret <= 32 Then 'Error
            YSUtil_MsgBox("Error occurred.  Reason: " & GetFileError(ret) & vbCrLf & "Operating on file: " & m_fileName, MsgBoxStyle.OkOnly, m_section & ".PrintAttachments")
        Else
        End If

        Return True
AdobeStartPrintingPDFs_Error:
        YSUtil_MsgBox("Error " & Err.Number & " occurred at line " & CStr(lineNumber) & ".  Reason: " & Err.Description, MsgBoxStyle.OkOnly, m_section & ".AdobeStartPrintingPDFs")
        AdobeStartPrintingPDFs = False
        Exit Function
    End Function
    ''' <summary>
    ''' First looks for a window titled exactly Adobe Reader, then one titled Adobe Acrobat
    ''' Professional. If neither exists, it waits about a second and kills every AcroRd32 process.
    ''' On Error Resume Next keeps a failure in any step from stopping the form from closing.
    ''' </summary>
    Private Function AdobeFinishPrintingPDFs() As Boolean

        On Error Resume Next
        Dim iResult As Integer
        Dim lineNumber As Integer
        lineNumber = 2
        AdobeFinishPrintingPDFs = False
        If m_closeAcrobat Then 'Need to shut down Acrobat manually since it does not close when printing in the background
            Dim myWnd As Integer
            Dim myWndClass As String
            Dim myWndTitle As String
            myWndClass = vbNullString
            myWndTitle = "Adobe Reader" 'This string needs to match the window text name at the moment we are attempting to close
            myWnd = FindWindow(myWndClass, myWndTitle)
            ' FindWindow returns 0 when no window has that title, which this If treats as False.
            If myWnd Then
                iResult = SendMessage(myWnd, WM_CLOSE, 0, 0)
                WriteToLog("AdobeFinishPrintPDFs", "Closing Adobe Reader")
            Else
                myWndClass = vbNullString
                myWndTitle = "Adobe Acrobat Professional" 'This string needs to match the window text name at the moment we are attempting to close
                myWnd = FindWindow(myWndClass, myWndTitle)
                If myWnd Then
                    iResult = SendMessage(myWnd, WM_CLOSE, 0, 0)
                Else
                    WriteToLog("AdobeFinishPrintPDFs", "Closing Adobe process")
                    PauseFor(1) ' Pause 1 second while pumping the message loop
                    ForceProcessTermination("AcroRd32")
                End If
            End If
        End If

        AdobeFinishPrintingPDFs = True
        Me.Close()
        Exit Function

    End Function

    ''' <summary>
    ''' Waits while pumping messages so the form keeps handling events. Timer counts seconds since
    ''' midnight, so with iSeconds 1 the loop sleeps about twice for 500 ms.
    ''' </summary>
    Private Sub PauseFor(ByRef iSeconds As Short)

        Dim StartTime As Single

        StartTime = Timer 'initialize Starttime
        Do While Timer - StartTime < iSeconds
            Sleep(500) '.5 second
            System.Windows.Forms.Application.DoEvents() ' Continue processing messages
        Loop

    End Sub
    ''' <summary>
    ''' Turns a shell error code into readable text; a code without a constant, such as 1, gives
    ''' "Unknown error".
    ''' </summary>
    Private Function GetFileError(ByRef intResult As Short) As String

        Select Case intResult
            Case SE_ERR_FNF
                GetFileError = "File not found"
            Case SE_ERR_PNF
                GetFileError = "Path not found"
            Case SE_ERR_ACCESSDENIED
                GetFileError = "Access Denied"
            Case SE_ERR_OOM
                GetFileError = "Out of memory"
            Case SE_ERR_DLLNOTFOUND
                GetFileError = "DLL not found"
            Case SE_ERR_SHARE
                GetFileError = "A sharing violation occurred"
            Case SE_ERR_ASSOCINCOMPLETE
                GetFileError = "Incomplete or invalid file association"
            Case SE_ERR_DDETIMEOUT
                GetFileError = "DDE Time out"
            Case SE_ERR_DDEFAIL
                GetFileError = "DDE transaction failed"
            Case SE_ERR_DDEBUSY
                GetFileError = "DDE busy"
            Case SE_ERR_NOASSOC
                GetFileError = "No association for file extension"
            Case ERROR_BAD_FORMAT
                GetFileError = "Invalid EXE file or error in EXE image"
            Case Else
                GetFileError = "Unknown error"
        End Select

    End Function

    ''' <summary>
    ''' Kills every running process whose name matches without extension, such as AcroRd32, and
    ''' returns True once the loop ends, even when no process matched.
    ''' </summary>
    Public Function ForceProcessTermination(ByRef processExeName As String) As Boolean

        Dim processes() As System.Diagnostics.Process
        Dim runningProcess As System.Diagnostics.Process
        Dim i, iMin, iMax As Integer

        processes = System.Diagnostics.Process.GetProcessesByName(processExeName)
        If processes.GetLength(0) > 0 Then
            iMin = processes.GetLowerBound(0)
            iMax = processes.GetUpperBound(0)
            For i = iMin To iMax
                runningProcess = processes(i)
                runningProcess.Kill()
                runningProcess = Nothing
            Next
        End If
        Return True

    End Function
    ''' <summary>
    ''' Raised after the Atalasoft job finishes; disposes the print document and the viewer and
    ''' clears both fields, so the next Atalasoft call builds new ones.
    ''' </summary>
    Private Sub m_imagePrintDocument_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles m_imagePrintDocument.EndPrint
        On Error GoTo m_imagePrintDocument_EndPrint_Error
        WriteToLog("AtalasoftPrintPDF", "Successfully printed PDF print job")
        m_imagePrintDocument.Dispose()
        m_imagePrintDocument = Nothing
        m_workspaceViewer.Dispose()
        m_workspaceViewer = Nothing
        Exit Sub

m_imagePrintDocument_EndPrint_Error:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxStyle.OkCancel, m_section & ".imagePrintDocument.EndPrint")
    End Sub
    ''' <summary>
    ''' Raised before each page: takes the image at m_currentPage, advances the counter, and sets
    ''' landscape when the image is wider than tall. An 11 by 8.5 inch page at 300 DPI, 3300 by 2550
    ''' pixels, prints in landscape. The logged page number is 1-based because it is written after
    ''' the increment.
    ''' </summary>
    Private Sub m_imagePrintDocument_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles m_imagePrintDocument.QueryPageSettings
        On Error GoTo m_imagePrintDocument_QueryPageSettings_Error
        Dim pageImage As Atalasoft.Imaging.AtalaImage = m_workspaceViewer.Images(m_currentPage)
        m_currentPage += 1
        With pageImage.Size
            If .Width > .Height Then
                e.PageSettings.Landscape = True
                WriteToLog("AtalasoftPrintPDF", "Printing page " & m_currentPage & " in Landscape mode")
            Else
                e.PageSettings.Landscape = False
                WriteToLog("AtalasoftPrintPDF", "Printing page " & m_currentPage & " in Portrait mode")
            End If
        End With
        Exit Sub

m_imagePrintDocument_QueryPageSettings_Error:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxStyle.OkCancel, m_section & ".imagePrintDocument.QueryPageSettings")
    End Sub
End Class
