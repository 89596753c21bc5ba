''' <summary>
''' A rule's print of one message: the conditions, the e-mail, the attachments, then the actions.
''' </summary>
Partial Public Class CRule

    ''' <summary>
    ''' Print routes are picked by comparing a lower-cased extension, dot included, against these
    ''' lists.
    ''' </summary>
    Private Shared ReadOnly m_imageTypes As String() = {".bmp", ".jpg", ".jpeg", ".png", ".gif", ".tif", ".tiff", ".wmf", ".emf"}
    Private Shared ReadOnly m_wordTypes As String() = {".doc", ".docx", ".rtf", ".txt"}
    Private Shared ReadOnly m_excelTypes As String() = {".xls", ".xlsx", ".csv"}

    ''' <summary>
    ''' Prints the message as the rule says and then takes the rule's actions. True when all that
    ''' the rule asks printed; False for a disabled rule, a message that does not meet the
    ''' conditions, or a failed print.
    ''' </summary>
    Public Function Print(ByVal session As Redemption.RDOSession, ByVal olApp As Microsoft.Office.Interop.Outlook.Application, ByVal langStrings As Dictionary(Of String, String), ByVal mail As Redemption.RDOMail) As Boolean
        ' Returning here skips TakeActions, so a disabled rule or an unmatched message gets no
        ' failure category.
        If Not Enabled Then
            Log("Rule " & Tag & " is disabled; nothing printed for " & mail.Subject)
            Return False
        End If
        If Not ConditionsHold(mail) Then
            Log("Rule " & Tag & ": the conditions do not hold for " & mail.Subject)
            Return False
        End If

        Dim printerName As String = SettingsPrinterName
        ' A new PrinterSettings names the system's default printer.
        If OptionsAlwaysUseTheDefaultPrinterWanted OrElse printerName = "" Then printerName = New PrinterSettings().PrinterName
        ' Starts as True and each failed part sets it False, so a rule that prints nothing, or
        ' finds no wanted attachment, still counts as printed and takes the success actions.
        Dim printed As Boolean = True

        If WhatToPrintEmailWanted Then
            If Not PrintEmail(session, olApp, mail, printerName) Then printed = False
        End If
        If WhatToPrintAttachmentsWanted Then
            ' The registry exceptions list holds ';'-separated Like patterns; an attachment
            ' matching it is skipped even when the rule's filter wants it, and a skipped
            ' attachment leaves printed unchanged.
            Dim exceptions As String = GetSetting(YSUtil_GetAppTitle(), "AutoPrintPro", "ExceptionsList", "")
            For Each attachment As Redemption.RDOAttachment In mail.Attachments
                If Not MatchesAny(attachment.FileName, WhatToPrintAttachmentsFilter) OrElse MatchesAny(attachment.FileName, exceptions) Then
                    Log("Attachment " & attachment.FileName & " is not wanted by the filter or is an exception")
                    Continue For
                End If
                ' Every wanted attachment is tried, even after one has failed.
                If Not PrintAttachment(attachment, printerName) Then printed = False
            Next
        End If

        ' The actions run whether or not the print worked; printed picks the success or the
        ' failure branch.
        TakeActions(session, mail, printed)
        Return printed
    End Function

    ''' <summary>
    ''' With ConditionTypeAllWanted off, every checked condition must hold: sender name, sender
    ''' address and To/CC contain one of the ';'-separated texts, the subject is Like the text.
    ''' </summary>
    Private Function ConditionsHold(ByVal mail As Redemption.RDOMail) As Boolean
        If ConditionTypeAllWanted Then Return True
        ' The checks stop at the first one that fails; all checked ones must hold.
        If ConditionTypeSenderNameWanted AndAlso Not ContainsAny(mail.SenderName, ConditionSenderNameValue) Then Return False
        If ConditionTypeSenderAddressWanted AndAlso Not ContainsAny(mail.SenderEmailAddress, ConditionSenderAddressValue) Then Return False
        ' Passes when any recipient's name or address, of any recipient type, contains one of the
        ' texts.
        If ConditionTypeToWanted AndAlso Not mail.Recipients.Any(Function(r) ContainsAny(r.Name, ConditionToValue) OrElse ContainsAny(r.Address, ConditionToValue)) Then Return False
        ' Lower-casing both sides makes Like ignore case: "*invoice*" matches "Your Invoice 12".
        If ConditionTypeSubjectWanted AndAlso Not (LCase(mail.Subject) Like LCase(ConditionSubjectValue)) Then Return False
        Return True
    End Function

    Private Shared Function ContainsAny(ByVal text As String, ByVal alternatives As String) As Boolean
        ' Parts are trimmed and empty ones dropped, so "alice; bob" matches "Bob Smith", while ""
        ' or ";" matches nothing; a Nothing text counts as "".
        Return alternatives.Split(";"c).Select(Function(a) a.Trim()).Any(Function(a) a <> "" AndAlso If(text, "").IndexOf(a, StringComparison.OrdinalIgnoreCase) >= 0)
    End Function

    Private Shared Function MatchesAny(ByVal fileName As String, ByVal patterns As String) As Boolean
        ' "*.pdf; *.docx" matches "Report.PDF" because both sides are lower-cased before Like.
        Return patterns.Split(";"c).Select(Function(p) p.Trim()).Any(Function(p) p <> "" AndAlso LCase(fileName) Like LCase(p))
    End Function

#Region "The e-mail"

    ''' <summary>
    ''' Prints the e-mail: through the mail client when the page's PrintWithOutlook option is set
    ''' and the message is a mail-store item, else as text with the rule's e-mail options.
    ''' </summary>
    Private Function PrintEmail(ByVal session As Redemption.RDOSession, ByVal olApp As Microsoft.Office.Interop.Outlook.Application, ByVal mail As Redemption.RDOMail, ByVal printerName As String) As Boolean
        Try
            ' A registry value that is not a number makes CInt throw, which the outer Catch turns
            ' into False.
            If CInt(GetSetting(YSUtil_GetAppTitle(), "AutoPrintPro", "PrintWithOutlook", "0")) = 1 Then
                Dim storeItem As Object = Nothing
                Try
                    ' When the item cannot be found, the message is printed as text below instead.
                    storeItem = olApp.GetNamespace("MAPI").GetItemFromID(mail.EntryID)
                Catch ex As Exception
                    storeItem = Nothing
                End Try
                If storeItem IsNot Nothing Then
                    ' On this path the client prints with its own layout, so printerName and the
                    ' rule's e-mail options are not used.
                    storeItem.PrintOut()
                    Log("Printed " & mail.Subject & " through the mail client")
                    Pause()
                    Return True
                End If
            End If

            Dim text As New System.Text.StringBuilder
            If OptionsMailboxOwnerNameWanted Then text.AppendLine(session.CurrentUser.Name).AppendLine()
            If OptionsIncludeHeaderWanted Then
                Dim withAddresses As Boolean = OptionsHeaderStyle = "recipient names with email addresses"
                text.AppendLine("From: " & Person(mail.SenderName, mail.SenderEmailAddress, withAddresses))
                ' Recipient type 1 is To and 2 is CC; the CC line appears only when there is a CC
                ' recipient.
                text.AppendLine("To: " & String.Join("; ", mail.Recipients.Where(Function(r) r.Type = 1).Select(Function(r) Person(r.Name, r.Address, withAddresses))))
                If mail.Recipients.Any(Function(r) r.Type = 2) Then text.AppendLine("CC: " & String.Join("; ", mail.Recipients.Where(Function(r) r.Type = 2).Select(Function(r) Person(r.Name, r.Address, withAddresses))))
                text.AppendLine("Subject: " & mail.Subject)
                ' The "f" format writes the long date and short time in the current culture.
                text.AppendLine("Date: " & mail.SentOn.ToString("f"))
                text.AppendLine()
            End If
            text.Append(mail.Body)
            PrintText(text.ToString(), mail.Subject, printerName)
            Log("Printed the e-mail " & mail.Subject & " to " & printerName)
            Pause()
            Return True
        Catch ex As Exception
            Log("Could not print the e-mail " & mail.Subject & ": " & ex.Message, True)
            Return False
        End Try
    End Function

    Private Shared Function Person(ByVal name As String, ByVal address As String, ByVal withAddress As Boolean) As String
        If withAddress AndAlso address <> "" Then Return name & " <" & address & ">"
        Return name
    End Function

    ''' <summary>
    ''' The pages wanted of pageCount: all, odd or even (0, 1, 2) within From-To when both are set.
    ''' </summary>
    Private Shared Function ChosenPages(ByVal pageCount As Integer, ByVal pageTypes As Integer, ByVal pageFrom As Integer, ByVal pageTo As Integer) As List(Of Integer)
        Dim first As Integer = If(pageFrom > 0 AndAlso pageTo > 0, pageFrom, 1)
        Dim last As Integer = If(pageFrom > 0 AndAlso pageTo > 0, Math.Min(pageTo, pageCount), pageCount)
        ' With 5 pages, types 1, From 2 and To 10, first is 2 and last is min(10, 5) = 5, so pages
        ' 3 and 5 remain. From alone, with To 0, keeps the whole range, and a From past the page
        ' count leaves the list empty.
        Return Enumerable.Range(1, pageCount).Where(Function(n) n >= first AndAlso n <= last AndAlso (pageTypes = 0 OrElse (pageTypes = 1 AndAlso n Mod 2 = 1) OrElse (pageTypes = 2 AndAlso n Mod 2 = 0))).ToList()
    End Function

    ''' <summary>
    ''' Lays the text out in pages of the printer's page settings and prints the chosen ones, with
    ''' page numbers where the rule wants them.
    ''' </summary>
    Private Sub PrintText(ByVal text As String, ByVal documentName As String, ByVal printerName As String)
        Dim pageSettings As PageSettings = CPrinterSettings.ReadPageSettings(CPrinterSettings.SettingsFileName(printerName))
        Dim bounds As Rectangle = pageSettings.Bounds
        ' Page settings are in hundredths of an inch and the drawing is in points, hence ×0.72: a
        ' width of 850 with margins of 100 each gives (850 − 200) × 0.72 = 468 points.
        Dim area As New RectangleF((bounds.Left + pageSettings.Margins.Left) * 0.72F, (bounds.Top + pageSettings.Margins.Top) * 0.72F,
                                   (bounds.Width - pageSettings.Margins.Left - pageSettings.Margins.Right) * 0.72F,
                                   (bounds.Height - pageSettings.Margins.Top - pageSettings.Margins.Bottom) * 0.72F)
        Using font As New Font(FontFamily.GenericSansSerif, 10, FontStyle.Regular, GraphicsUnit.Point)
            Dim lineHeight As Single = font.Size * 1.4F
            ' Two lines are kept free for the page number. A 648-point area with 14-point lines
            ' gives floor(46.3) − 2 = 44 lines; the minimum is 1.
            Dim linesPerPage As Integer = Math.Max(1, CInt(Math.Floor(area.Height / lineHeight)) - If(OptionsAddPageNumbersToEmailsWanted, 2, 0))
            Dim lines As List(Of String) = WrapLines(text, font, area.Width)
            ' Always at least one page, so an empty text still lays out one page.
            Dim pageCount As Integer = Math.Max(1, CInt(Math.Ceiling(lines.Count / linesPerPage)))
            Dim pages As List(Of Integer) = ChosenPages(pageCount, OptionsEmailPageTypes, OptionsEmailPageFrom, OptionsEmailPageTo)
            ' No job is sent when nothing is chosen, and the caller still reports success.
            If pages.Count = 0 Then Return
            ' Counts the pages printed so far; the PrintPage handler reads and advances it.
            Dim index As Integer = 0
            Using document As PrintDocument = NewDocument(documentName, pageSettings)
                AddHandler document.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        e.Graphics.PageUnit = GraphicsUnit.Point
                        Dim pageNumber As Integer = pages(index)
                        ' The graphics origin sits at the printer's hard margin, so the hard
                        ' margins (hundredths) are converted to points and subtracted to put the
                        ' text at the set margins.
                        Dim y As Single = area.Top - e.PageSettings.HardMarginY * 0.72F
                        Dim x As Single = area.Left - e.PageSettings.HardMarginX * 0.72F
                        For Each line In lines.Skip((pageNumber - 1) * linesPerPage).Take(linesPerPage)
                            e.Graphics.DrawString(line, font, Brushes.Black, x, y)
                            y += lineHeight
                        Next
                        If OptionsAddPageNumbersToEmailsWanted Then DrawPageNumber(e.Graphics, font, "Page " & pageNumber, New RectangleF(x, area.Top - e.PageSettings.HardMarginY * 0.72F, area.Width, area.Height))
                        index += 1
                        ' The job ends after the last chosen page.
                        e.HasMorePages = index < pages.Count
                    End Sub
                document.Print()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' A print job on the page settings' printer, with no status window.
    ''' </summary>
    Private Shared Function NewDocument(ByVal documentName As String, ByVal pageSettings As PageSettings) As PrintDocument
        ' StandardPrintController prints without the progress window shown by default.
        Return New PrintDocument With {.DocumentName = documentName, .PrinterSettings = pageSettings.PrinterSettings,
                                       .DefaultPageSettings = pageSettings, .PrintController = New StandardPrintController}
    End Function

    Private Sub DrawPageNumber(ByVal g As Graphics, ByVal font As Font, ByVal text As String, ByVal area As RectangleF)
        Dim size As SizeF = g.MeasureString(text, font)
        Dim x As Single = area.Left
        ' Any value other than "Center" or "Right" keeps the number at the left edge.
        If OptionsAddPageNumbersLocationHorizontal = "Center" Then x = area.Left + (area.Width - size.Width) / 2
        If OptionsAddPageNumbersLocationHorizontal = "Right" Then x = area.Right - size.Width
        ' Bottom by default, which puts the number in the last text line space; "Top" puts it just
        ' above the area, in the top margin.
        Dim y As Single = area.Bottom - size.Height
        If OptionsAddPageNumbersLocationVertical = "Top" Then y = area.Top - size.Height
        If OptionsAddPageNumbersLocationVertical = "Center" Then y = area.Top + (area.Height - size.Height) / 2
        g.DrawString(text, font, Brushes.Black, x, y)
    End Sub

    ''' <summary>
    ''' The text's lines, each paragraph wrapped at word ends to the width (points).
    ''' </summary>
    Private Shared Function WrapLines(ByVal text As String, ByVal font As Font, ByVal width As Single) As List(Of String)
        Dim lines As New List(Of String)
        ' The 1×1 bitmap serves only to measure text in points, the same unit PrintText draws in.
        Using bitmap As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bitmap)
            g.PageUnit = GraphicsUnit.Point
            ' CRLF is changed to LF first so either line ending starts a new paragraph; an empty
            ' paragraph adds an empty line, keeping blank lines.
            For Each paragraph As String In text.Replace(vbCrLf, vbLf).Split(ChrW(10))
                Dim line As String = ""
                For Each word As String In paragraph.Split(" "c)
                    Dim candidate As String = If(line = "", word, line & " " & word)
                    ' A word is kept on the current line while the line still fits; a word wider
                    ' than the whole width gets a line to itself and is not broken.
                    If line <> "" AndAlso g.MeasureString(candidate, font).Width > width Then
                        lines.Add(line)
                        line = word
                    Else
                        line = candidate
                    End If
                Next
                lines.Add(line)
            Next
        End Using
        Return lines
    End Function

#End Region

#Region "The attachments"

    ''' <summary>
    ''' Saves the attachment into the temp folder and prints it by its route. Other types have no
    ''' print route here.
    ''' </summary>
    Private Function PrintAttachment(ByVal attachment As Redemption.RDOAttachment, ByVal printerName As String) As Boolean
        ' No route makes the whole rule count as not printed.
        Dim route As Func(Of String, String, Boolean) = AttachmentRoute(LCase(Path.GetExtension(attachment.FileName)))
        If route Is Nothing Then
            Log("Attachment " & attachment.FileName & " has no print route here", True)
            Return False
        End If
        ' The attachment's own file name is made valid and placed in the temp folder.
        Dim fileName As String = YSUtil_GetTempFolderPath() & YSUtil_MakeValidFileName(attachment.FileName)
        Try
            attachment.SaveAsFile(fileName)
            ' Exceptions from the route, such as a missing helper or a file Office cannot open,
            ' end up in the Catch below.
            Dim printed As Boolean = route(fileName, printerName)
            Log(If(printed, "Printed", "Could not print") & " the attachment " & attachment.FileName, Not printed)
            If printed Then Pause()
            Return printed
        Catch ex As Exception
            Log("Could not print the attachment " & attachment.FileName & ": " & ex.Message, True)
            Return False
        Finally
            ' The temp file is deleted even when the save or the print failed.
            MyDeleteFile(fileName)
        End Try
    End Function

    ''' <summary>
    ''' A PDF through PrintHelperEx, an image with the rule's image options, Word and Excel files
    ''' through Word and Excel, an HTML page by the rule's HTML print method; else Nothing.
    ''' </summary>
    Private Function AttachmentRoute(ByVal extension As String) As Func(Of String, String, Boolean)
        Dim isHtml As Boolean = extension = ".htm" OrElse extension = ".html"
        ' Checked in this order, so an HTML file goes to Word when OptionsHTMLPrintMethod is
        ' "Word" and to PrintHtml otherwise.
        If extension = ".pdf" Then Return AddressOf PrintPdf
        If m_imageTypes.Contains(extension) Then Return AddressOf PrintImage
        If m_wordTypes.Contains(extension) OrElse (isHtml AndAlso OptionsHTMLPrintMethod = "Word") Then Return AddressOf PrintWithWord
        If m_excelTypes.Contains(extension) Then Return AddressOf PrintWithExcel
        If isHtml Then Return AddressOf PrintHtml
        Return Nothing
    End Function

    ''' <summary>
    ''' Word opens the file read-only with the rule's Word password and prints the rule's pages
    ''' (all, odd or even; From-To when both are set) to the printer.
    ''' </summary>
    Private Function PrintWithWord(ByVal fileName As String, ByVal printerName As String) As Boolean
        ' Created before the Try, so a failure here never reaches Quit; after this point Quit runs
        ' even when opening or printing throws.
        Dim word As Object = CreateObject("Word.Application")
        Try
            Dim document As Object = word.Documents.Open(FileName:=fileName, [ReadOnly]:=True, PasswordDocument:=OptionsWordPassword)
            word.ActivePrinter = printerName
            If OptionsWordPageFrom > 0 AndAlso OptionsWordPageTo > 0 Then
                ' Range 3 with From and To prints that page range; PageType takes the rule's 0, 1
                ' or 2.
                document.PrintOut(Background:=False, Range:=3, From:=CStr(OptionsWordPageFrom), [To]:=CStr(OptionsWordPageTo), PageType:=OptionsWordPageTypes)
            Else
                ' Background False makes PrintOut return only after spooling, so Close and Quit do
                ' not cut the job off.
                document.PrintOut(Background:=False, PageType:=OptionsWordPageTypes)
            End If
            ' 0 closes without saving.
            document.Close(SaveChanges:=0)
            Return True
        Finally
            word.Quit()
        End Try
    End Function

    ''' <summary>
    ''' Excel opens the file read-only with the rule's Excel password and prints the whole workbook
    ''' (0), its first (1) or its last worksheet (-1) to the printer.
    ''' </summary>
    Private Function PrintWithExcel(ByVal fileName As String, ByVal printerName As String) As Boolean
        Dim excel As Object = CreateObject("Excel.Application")
        Try
            Dim workbook As Object = excel.Workbooks.Open(Filename:=fileName, [ReadOnly]:=True, Password:=OptionsExcelPassword)
            Select Case OptionsExcelWorksheetsToPrint
                Case 1 : workbook.Worksheets.Item(1).PrintOut(ActivePrinter:=printerName)
                ' The last sheet is found by the sheet count because Excel numbers worksheets from
                ' 1.
                Case -1 : workbook.Worksheets.Item(workbook.Worksheets.Count).PrintOut(ActivePrinter:=printerName)
                Case Else : workbook.PrintOut(ActivePrinter:=printerName)
            End Select
            workbook.Close(SaveChanges:=False)
            Return True
        Finally
            excel.Quit()
        End Try
    End Function

    ''' <summary>
    ''' The page's text, tags removed, printed as the e-mail body is.
    ''' </summary>
    Private Function PrintHtml(ByVal fileName As String, ByVal printerName As String) As Boolean
        ' Head, script and style blocks are removed with their contents; \1 makes the closing tag
        ' match the opening one.
        Dim text As String = Regex.Replace(File.ReadAllText(fileName), "<(head|script|style)\b.*?</\1>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
        ' Line breaks and the ends of paragraphs, divs, rows, list items and headings become LF so
        ' WrapLines starts a new line there.
        text = Regex.Replace(text, "<(br|/p|/div|/tr|/li|/h\d)\b[^>]*>", vbLf, RegexOptions.IgnoreCase)
        ' After the remaining tags are removed and entities decoded, the text is printed with the
        ' rule's e-mail page and page-number options.
        PrintText(Net.WebUtility.HtmlDecode(Regex.Replace(text, "<[^>]*>", "")), Path.GetFileName(fileName), printerName)
        Return True
    End Function

    ''' <summary>
    ''' Writes the rule's PDF options where frmPrintPDF reads them and runs PrintHelperEx on the
    ''' file; its exit code 0 means printed.
    ''' </summary>
    Private Function PrintPdf(ByVal fileName As String, ByVal printerName As String) As Boolean
        Dim appTitle As String = YSUtil_GetAppTitle()
        ' The helper reads these values from the registry, so each PDF print writes the current
        ' rule's options first; the last rule to print a PDF leaves its values behind.
        SaveSetting(appTitle, "AutoPrintPro", "SettingsPrinterName", printerName)
        SaveSetting(appTitle, "AutoPrintPro", "PDFAutoCenterWanted", OptionsPDFAutoCenterWanted.ToString())
        SaveSetting(appTitle, "AutoPrintPro", "PDFAutoRotateWanted", OptionsPDFAutoRotateWanted.ToString())
        SaveSetting(appTitle, "AutoPrintPro", "PDFItemsToRender", OptionsPDFItemsToRender.ToString())
        SaveSetting(appTitle, "AutoPrintPro", "PDFImageColorMode", OptionsPDFImageColorMode.ToString())
        SaveSetting(appTitle, "AutoPrintPro", "PDFReversePageOrderWanted", OptionsPDFReversePageOrderWanted.ToString())
        SaveSetting(appTitle, "AutoPrintPro", "PDFPageTypes", OptionsPDFPageTypes.ToString())
        SaveSetting(appTitle, "AutoPrintPro", "PDFPageFrom", OptionsPDFPageFrom.ToString())
        SaveSetting(appTitle, "AutoPrintPro", "PDFPageTo", OptionsPDFPageTo.ToString())
        SaveSetting(appTitle, "AutoPrintPro", "PDFOffsetHardMarginsWanted", OptionsPDFOffsetHardMarginsWanted.ToString())
        ' Page scaling is stored under the name "ReduceToFit".
        SaveSetting(appTitle, "AutoPrintPro", "ReduceToFit", OptionsPDFPageScaling.ToString())
        ' Any value other than "Basic" is written as "BuiltIn".
        SaveSetting(appTitle, "AutoPrintPro", "PDFPrintStyle", If(OptionsPDFPrintStyle = "Basic", "Basic", "BuiltIn"))
        ' Written through CEncryption.Encrypt; an empty password stays empty.
        SaveSetting(appTitle, "AutoPrintPro", "PDFPassword", If(OptionsPDFPassword = "", "", New ElnetoRegistration.CEncryption().Encrypt(OptionsPDFPassword)))

        ' The helper is expected in this assembly's folder; if it is missing, Process.Start throws
        ' and PrintAttachment reports failure.
        Dim helper As String = Path.Combine(Path.GetDirectoryName(GetType(CRule).Assembly.Location), "PrintHelperEx.exe")
        ' The path is quoted so spaces in it do not split the argument.
        Dim info As New ProcessStartInfo(helper, """" & fileName & """") With {.UseShellExecute = False}
        Using started As Process = Process.Start(info)
            ' Blocks until the helper ends, so the temp file is not deleted while it is still
            ' being printed.
            started.WaitForExit()
            Return started.ExitCode = 0
        End Using
    End Function

    ''' <summary>
    ''' Prints the image's chosen frames, one a page, placed and scaled as the rule's image options
    ''' say, each turned to landscape when it is wider than tall and auto-rotate is on.
    ''' </summary>
    Private Function PrintImage(ByVal fileName As String, ByVal printerName As String) As Boolean
        Dim pageSettings As PageSettings = CPrinterSettings.ReadPageSettings(CPrinterSettings.SettingsFileName(printerName))
        Using image As Image = Image.FromFile(fileName)
            ' Multi-page images such as TIFFs print their frames; any other image counts as one
            ' page.
            Dim frameCount As Integer = If(image.FrameDimensionsList.Contains(Imaging.FrameDimension.Page.Guid), image.GetFrameCount(Imaging.FrameDimension.Page), 1)
            Dim frames As List(Of Integer) = ChosenPages(frameCount, OptionsImagePageTypes, OptionsImagePageFrom, OptionsImagePageTo)
            ' Nothing to print counts as success and no job is sent.
            If frames.Count = 0 Then Return True
            Dim index As Integer = 0
            Using document As PrintDocument = NewDocument(Path.GetFileName(fileName), pageSettings)
                AddHandler document.QueryPageSettings,
                    Sub(sender As Object, e As QueryPageSettingsEventArgs)
                        ' Runs before each page, so orientation follows the image's width and
                        ' height when auto-rotate is on.
                        If OptionsImageAutoRotateWanted Then e.PageSettings.Landscape = image.Width > image.Height
                    End Sub
                AddHandler document.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        ' Frames are numbered from 0, pages from 1.
                        If frameCount > 1 Then image.SelectActiveFrame(Imaging.FrameDimension.Page, frames(index) - 1)
                        Dim area As RectangleF = e.MarginBounds
                        ' MarginBounds is measured from the paper edge while drawing starts at the
                        ' hard margin; the offset moves the area back unless the rule wants the
                        ' hard margins added.
                        If Not OptionsImageOffsetHardMarginsWanted Then area.Offset(-e.PageSettings.HardMarginX, -e.PageSettings.HardMarginY)
                        ' Pixels over DPI, times 100, give the size in hundredths of an inch: 1200
                        ' px at 300 DPI is 400.
                        Dim width As Single = image.Width / image.HorizontalResolution * 100
                        Dim height As Single = image.Height / image.VerticalResolution * 100
                        Dim fit As Single = Math.Min(area.Width / width, area.Height / height)
                        ' A 200×200 image with a fit of 3.25 stays at 1 under mode 1 (reduce
                        ' only), grows to 3.25 under mode 2, and keeps 1 under mode 0, even when
                        ' it overflows the area.
                        Dim scale As Single = If(OptionsImagePageScaling = 2, fit, If(OptionsImagePageScaling = 1, Math.Min(1, fit), 1))
                        width *= scale
                        height *= scale
                        ' Positions 0, 1 and 2 give none, half or all of the free space: 250 free
                        ' points at 1 puts the image 125 in.
                        Dim x As Single = area.Left + (area.Width - width) * OptionsImagePagePositionHorizontal / 2
                        Dim y As Single = area.Top + (area.Height - height) * OptionsImagePagePositionVertical / 2
                        e.Graphics.DrawImage(image, x, y, width, height)
                        index += 1
                        e.HasMorePages = index < frames.Count
                    End Sub
                document.Print()
            End Using
        End Using
        Return True
    End Function

#End Region

    ''' <summary>
    ''' When all printed: the success category, read, moved, each when the rule asks; else the
    ''' failure category. The message is saved before it moves.
    ''' </summary>
    Private Sub TakeActions(ByVal session As Redemption.RDOSession, ByVal mail As Redemption.RDOMail, ByVal printed As Boolean)
        ' A failure here is logged but does not change what Print returns.
        Try
            If printed Then
                If SettingsSetCategoryWhenSuccessfullyPrinted <> "" Then AddCategory(mail, SettingsSetCategoryWhenSuccessfullyPrinted)
                If OptionsMarkEmailAsReadWanted Then
                    mail.UnRead = False
                    Log("Marked " & mail.Subject & " as read")
                End If
            ElseIf SettingsSetCategoryWhenFailureToPrint <> "" Then
                AddCategory(mail, SettingsSetCategoryWhenFailureToPrint)
            End If
            ' Saved before the move so the new category and read state go with the message.
            mail.Save()
            If printed AndAlso OptionsMoveToFolderWanted AndAlso OptionsMoveToFolderEntryId <> "" Then
                ' The target is found again from its saved ids each time.
                mail.Move(session.GetFolderFromID(OptionsMoveToFolderEntryId, OptionsMoveToFolderStoreId))
                Log("Moved " & mail.Subject & " to " & OptionsMoveToFolderPath)
            End If
        Catch ex As Exception
            Log("Could not complete the actions for " & mail.Subject & ": " & ex.Message, True)
        End Try
    End Sub

    Private Sub AddCategory(ByVal mail As Redemption.RDOMail, ByVal category As String)
        ' Comma-separated, trimmed and without empty entries: "Red, Blue" plus "Printed" becomes
        ' "Red, Blue, Printed", and a category already present is not added again.
        Dim categories As List(Of String) = mail.Categories.Split(","c).Select(Function(c) c.Trim()).Where(Function(c) c <> "").ToList()
        If Not categories.Contains(category) Then categories.Add(category)
        mail.Categories = String.Join(", ", categories)
        Log("Category " & category & " set on " & mail.Subject)
    End Sub

    Private Sub Pause()
        ' Seconds are turned into milliseconds for Sleep; this blocks the calling thread.
        If OptionsPauseForNSeconds > 0 Then Threading.Thread.Sleep(OptionsPauseForNSeconds * 1000)
    End Sub

    Private Sub Log(ByVal msg As String, Optional ByVal isError As Boolean = False)
        Dim log As New CLog
        ' Each message is written under the source "CRule.Print", whichever method logged it.
        log.SaveMessage("AutoPrintPro", "CRule.Print", msg, isError)
    End Sub

End Class
