''' <summary>
''' A rule prints a message of the store, as Print Now hands it on.
''' </summary>
Public Class RulePrintTests
    Implements IDisposable

    Private ReadOnly m_session As New PageSession
    Private ReadOnly m_olApp As New Microsoft.Office.Interop.Outlook.Application
    Private ReadOnly m_rdo As New Redemption.RDOSession

    Public Sub New()
        ' The RDO session is attached to the MAPI session the Outlook application is logged on to
        ' by handing over the namespace's MAPIOBJECT. Both objects are passed to each CRule.Print
        ' call in these tests.
        m_rdo.MAPIOBJECT = m_olApp.GetNamespace("MAPI").MAPIOBJECT
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit builds a new instance for each test and disposes it afterwards, so the session is
        ' released and ResetOptions runs after every test, including one that failed partway.
        m_session.Dispose()
        ResetOptions()
    End Sub

    Private Function PrintRule() As CRule
        ' Baseline for the printing tests: the rule is enabled, matches any message through the
        ' all-condition, prints to the printer named PDF and prints both the mail and every
        ' attachment (filter *.*). Tests then switch single options off or narrow them.
        Return New CRule With {.Enabled = True, .ConditionTypeAllWanted = True, .SettingsPrinterName = "PDF", .WhatToPrintEmailWanted = True, .WhatToPrintAttachmentsWanted = True, .WhatToPrintAttachmentsFilter = "*.*"}
    End Function

    Private Function Store(ByVal name As String, ByVal body As String, ByVal ParamArray attachments As Tuple(Of String, Byte())()) As String
        ' The .eml goes straight into the Inbox folder of the session's store, with the subject
        ' "Report " plus the file name. The returned "Inbox/name" string is the id StoreMessage
        ' opens, so Store("both.eml", ...) gives subject "Report both.eml" and id
        ' "Inbox/both.eml".
        MakeEml(Path.Combine(m_session.Store, "Inbox", name), "Report " & name, body, attachments)
        Return "Inbox/" & name
    End Function

    <Fact>
    Public Sub PrintsTheEmailWithHeaderAndBodyThenThePdfAndTheImageAttachment()
        Dim entryId As String = Store("both.eml", "The quarterly report is attached.", Tuple.Create("report.pdf", File.ReadAllBytes(MakePdf(2))), Tuple.Create("chart.png", PngBytes()))
        Dim rule As CRule = PrintRule()
        ' This header style puts display names together with addresses into the From and CC lines
        ' that the assertions below look for.
        rule.OptionsHeaderStyle = "recipient names with email addresses"
        ' JobsNow snapshots the print jobs already present, so NewJobs returns only the jobs this
        ' Print call added. Each job is a sequence of page texts.
        Dim before = JobsNow()
        Assert.True(rule.Print(m_rdo, m_olApp, Nothing, StoreMessage(entryId)))
        Dim jobs = NewJobs(before, 3)
        Assert.Equal(3, jobs.Count)
        ' Jobs come back in print order: the mail first, then the attachments in the order they
        ' were attached. The mail's pages are joined so that one Contains check covers header and
        ' body together.
        Dim email As String = String.Join(" ", jobs(0))
        Assert.Contains("From: Alice Baker <alice@example.com>", email)
        Assert.Contains("CC: Carl Dent <carl@example.com>", email)
        Assert.Contains("Subject: Report both.eml", email)
        Assert.Contains("The quarterly report is attached.", email)
        ' MakePdf(2) built a two-page PDF, so printing both pages reads "1,2". The PNG chart then
        ' prints as a single page.
        Assert.Equal("1,2", SamplePages(jobs(1)))
        Assert.Single(jobs(2))

        ' With the page's PrintWithOutlook option the mail client prints a store message itself.
        SetOption("PrintWithOutlook", "1")
        ' With attachments off, only the mail printed by the mail client is left, so exactly one
        ' job is expected and it must carry a "Sent:" header line.
        rule.WhatToPrintAttachmentsWanted = False
        before = JobsNow()
        Assert.True(rule.Print(m_rdo, m_olApp, Nothing, StoreMessage(entryId)))
        Assert.Contains("Sent:", String.Join(" ", NewJobs(before).Single()))
    End Sub

    <Fact>
    Public Sub ConditionsDecideWhetherAMessagePrints()
        ' invoice.eml is a message already in the session's store. Its sender, recipients and
        ' subject are what the conditions below are tested against.
        Dim mail = StoreMessage("Inbox/invoice.eml")
        ' An enabled rule with no condition switched on still prints the message.
        Dim rule As New CRule With {.Enabled = True}
        Assert.True(rule.Print(m_rdo, m_olApp, Nothing, mail))
        rule.ConditionTypeSenderNameWanted = True
        ' A condition value holds alternatives separated by semicolons, compared without regard to
        ' case: "alice" lets the sender through although "Dora" does not, and "Dora" on its own
        ' fails.
        rule.ConditionSenderNameValue = "Dora; alice"
        Assert.True(rule.Print(m_rdo, m_olApp, Nothing, mail))
        rule.ConditionSenderNameValue = "Dora"
        Assert.False(rule.Print(m_rdo, m_olApp, Nothing, mail))
        rule.ConditionSenderNameValue = "Baker"
        ' When several conditions are wanted, all of them must hold. Sender name, sender address
        ' and To pass together here, and changing only the To value to "nobody" makes the whole
        ' rule fail.
        rule.ConditionTypeSenderAddressWanted = True
        rule.ConditionSenderAddressValue = "@example.com"
        rule.ConditionTypeToWanted = True
        rule.ConditionToValue = "carl@"
        Assert.True(rule.Print(m_rdo, m_olApp, Nothing, mail))
        rule.ConditionToValue = "nobody"
        Assert.False(rule.Print(m_rdo, m_olApp, Nothing, mail))
        rule.ConditionToValue = "Print Room"
        ' The subject is compared as a pattern: plain "Invoice" is refused, while "invoice*" with
        ' a wildcard is accepted.
        rule.ConditionTypeSubjectWanted = True
        rule.ConditionSubjectValue = "Invoice"
        Assert.False(rule.Print(m_rdo, m_olApp, Nothing, mail))
        rule.ConditionSubjectValue = "invoice*"
        Assert.True(rule.Print(m_rdo, m_olApp, Nothing, mail))
        ' With the all-condition on, the other conditions no longer decide, so a subject value
        ' that matches nothing still prints. Only Enabled = False stops the print.
        rule.ConditionTypeAllWanted = True
        rule.ConditionSubjectValue = "nothing alike"
        Assert.True(rule.Print(m_rdo, m_olApp, Nothing, mail))
        rule.Enabled = False
        Assert.False(rule.Print(m_rdo, m_olApp, Nothing, mail))
    End Sub

    <Fact>
    Public Sub AttachmentFilterAndExceptionsListChooseTheAttachments()
        ' Three attachments are stored. The *.pdf filter drops logo.png and the "invoice*"
        ' exceptions entry drops invoice.pdf. That leaves notes.pdf, whose three pages give
        ' "1,2,3" in a single job.
        Dim entryId As String = Store("three.eml", "Three files.", Tuple.Create("invoice.pdf", File.ReadAllBytes(MakePdf(1))), Tuple.Create("logo.png", PngBytes()), Tuple.Create("notes.pdf", File.ReadAllBytes(MakePdf(3))))
        Dim rule As CRule = PrintRule()
        rule.WhatToPrintEmailWanted = False
        rule.WhatToPrintAttachmentsFilter = "*.pdf"
        SetOption("ExceptionsList", "invoice*")
        Dim before = JobsNow()
        Assert.True(rule.Print(m_rdo, m_olApp, Nothing, StoreMessage(entryId)))
        Dim jobs = NewJobs(before, 2, 10)
        Assert.Equal("1,2,3", SamplePages(jobs.Single()))
    End Sub

    <Fact>
    Public Sub EmailPagesAreChosenByTypeAndRangeAndNumbered()
        ' A 150-line body, so the mail spans several printed pages.
        Dim body As String = String.Join(vbCrLf, Enumerable.Range(1, 150).Select(Function(n) "Line " & n & " of the long message."))
        Dim entryId As String = Store("long.eml", body)
        Dim rule As CRule = PrintRule()
        rule.OptionsAddPageNumbersToEmailsWanted = True
        ' Page type 2 keeps even pages only. The page at position i (from 0) must show the number
        ' 2*i+2, so the pages read Page 2, Page 4 and so on. The numbers are there because page
        ' numbering is switched on.
        rule.OptionsEmailPageTypes = 2
        Dim before = JobsNow()
        Assert.True(rule.Print(m_rdo, m_olApp, Nothing, StoreMessage(entryId)))
        Dim evenPages = NewJobs(before).Single()
        Assert.True(evenPages.Count >= 1)
        Assert.All(evenPages.Select(Function(p, i) Tuple.Create(p, i)), Sub(page) Assert.Contains("Page " & (2 * page.Item2 + 2), page.Item1))

        ' Type 0 with From 2 and To 3 prints exactly pages 2 and 3. The body's first line, which
        ' is on page 1, must not appear on the first printed page.
        rule.OptionsEmailPageTypes = 0
        rule.OptionsEmailPageFrom = 2
        rule.OptionsEmailPageTo = 3
        before = JobsNow()
        Assert.True(rule.Print(m_rdo, m_olApp, Nothing, StoreMessage(entryId)))
        Dim range = NewJobs(before).Single()
        Assert.Equal(2, range.Count)
        Assert.Contains("Page 2", range(0))
        Assert.Contains("Page 3", range(1))
        Assert.DoesNotContain("Line 1 of", range(0))
    End Sub

    ''' <summary>
    ''' The SpreadsheetML namespace is shared by the workbook, shared-strings and worksheet parts
    ''' built below.
    ''' </summary>
    Private Const SpreadsheetMain As String = "xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"""

    ''' <summary>
    ''' A .docx whose pages read "Word page 1" to "Word page 3", an .xlsx with the worksheets North
    ''' and South (a shared-string label and a number each), and an HTML page.
    ''' </summary>
    Private Shared Function OfficeFiles() As Tuple(Of String, Byte())()
        ' Every paragraph after the first opens with a page break, so the three paragraphs give
        ' three pages, "Word page 1" to "Word page 3".
        Dim paragraphs = Enumerable.Range(1, 3).Select(Function(n) "<w:p><w:r>" & If(n > 1, "<w:br w:type=""page""/>", "") & "<w:t>Word page " & n & "</w:t></w:r></w:p>")
        Dim docx As Byte() = ZipPackage(Tuple.Create("word/document.xml", "<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body>" & String.Concat(paragraphs) & "</w:body></w:document>"))
        ' In sheet n, A1 is a shared-string cell holding index n-1 into sharedStrings.xml and B1
        ' holds n*100. Sheet 1 therefore reads "North total 100" and sheet 2 reads "South total
        ' 200".
        Dim sheet = Function(n As Integer) Tuple.Create("xl/worksheets/sheet" & n & ".xml", "<worksheet " & SpreadsheetMain & "><sheetData><row r=""1""><c r=""A1"" t=""s""><v>" & (n - 1) & "</v></c><c r=""B1""><v>" & (n * 100) & "</v></c></row></sheetData></worksheet>")
        ' The worksheets are reached through the workbook relationships: rId1 and rId2 point at
        ' sheet1.xml and sheet2.xml, which are named North and South.
        Dim xlsx As Byte() = ZipPackage(
            Tuple.Create("xl/workbook.xml", "<workbook " & SpreadsheetMain & " xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""North"" sheetId=""1"" r:id=""rId1""/><sheet name=""South"" sheetId=""2"" r:id=""rId2""/></sheets></workbook>"),
            Tuple.Create("xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Target=""worksheets/sheet1.xml""/><Relationship Id=""rId2"" Target=""worksheets/sheet2.xml""/></Relationships>"),
            Tuple.Create("xl/sharedStrings.xml", "<sst " & SpreadsheetMain & "><si><t>North total</t></si><si><t>South total</t></si></sst>"),
            sheet(1), sheet(2))
        ' The title sits in head, and only the body paragraph appears in the asserted output. The
        ' &amp; entity prints as "&".
        Dim html As Byte() = Text.Encoding.UTF8.GetBytes("<html><head><title>Hidden title</title></head><body><p>Opening &amp; hours</p></body></html>")
        Return {Tuple.Create("letter.docx", docx), Tuple.Create("totals.xlsx", xlsx), Tuple.Create("hours.html", html)}
    End Function

    <Fact>
    Public Sub WordExcelAndHtmlAttachmentsPrintWithTheRulesOptions()
        Dim entryId As String = Store("office.eml", "Three documents.", OfficeFiles())
        Dim rule As CRule = PrintRule()
        rule.WhatToPrintEmailWanted = False
        ' Page numbering is on, yet only the HTML job ends with "Page 1". The Word and Excel jobs
        ' carry no number.
        rule.OptionsAddPageNumbersToEmailsWanted = True
        ' A page range of 2 to 3 leaves out the first of the three Word pages.
        rule.OptionsWordPageFrom = 2
        rule.OptionsWordPageTo = 3
        Dim before = JobsNow()
        Assert.True(rule.Print(m_rdo, m_olApp, Nothing, StoreMessage(entryId)))
        Dim jobs = NewJobs(before, 3)
        Assert.Equal({"Word page 2", "Word page 3"}, jobs(0))
        Assert.Equal({"North total 100", "South total 200"}, jobs(1))
        Assert.Equal("Opening & hours Page 1", jobs(2).Single())

        ' From and To set to 0 lift the range. Page type 2 then keeps the even pages, which here
        ' is only Word page 2, and worksheets value 1 keeps only the first sheet, North.
        rule.OptionsWordPageFrom = 0
        rule.OptionsWordPageTo = 0
        rule.OptionsWordPageTypes = 2
        rule.OptionsExcelWorksheetsToPrint = 1
        rule.WhatToPrintAttachmentsFilter = "*.docx;*.xlsx"
        before = JobsNow()
        Assert.True(rule.Print(m_rdo, m_olApp, Nothing, StoreMessage(entryId)))
        jobs = NewJobs(before, 2)
        Assert.Equal({"Word page 2"}, jobs(0))
        Assert.Equal({"North total 100"}, jobs(1))

        ' The last worksheet, and the HTML page through Word (no page number).
        rule.OptionsWordPageTypes = 0
        ' The value -1 selects the last worksheet, South. HTML printed through Word loses the
        ' "Page 1" that the default method added.
        rule.OptionsExcelWorksheetsToPrint = -1
        rule.OptionsHTMLPrintMethod = "Word"
        rule.WhatToPrintAttachmentsFilter = "*.xlsx;*.html"
        before = JobsNow()
        Assert.True(rule.Print(m_rdo, m_olApp, Nothing, StoreMessage(entryId)))
        jobs = NewJobs(before, 2)
        Assert.Equal({"South total 200"}, jobs(0))
        Assert.Equal("Opening & hours", jobs(1).Single())
    End Sub

    <Fact>
    Public Sub ActionsFollowTheResult()
        ' On success the message is moved to the folder given by entry id "Printed" in store
        ' "Mailbox", is marked read and gets the success category. On failure it gets "Red
        ' Category".
        Dim rule As New CRule With {.Enabled = True, .ConditionTypeAllWanted = True, .SettingsSetCategoryWhenSuccessfullyPrinted = "Printed",
                                    .SettingsSetCategoryWhenFailureToPrint = "Red Category", .OptionsMarkEmailAsReadWanted = True, .OptionsMoveToFolderWanted = True,
                                    .OptionsMoveToFolderEntryId = "Printed", .OptionsMoveToFolderStoreId = "Mailbox", .OptionsMoveToFolderPath = "\\Mailbox\Printed"}
        Assert.True(rule.Print(m_rdo, m_olApp, Nothing, StoreMessage("Inbox/welcome.eml")))
        ' After the move, the file is gone from Inbox and reopens under "Printed/welcome.eml" with
        ' the success category and marked read.
        Assert.False(File.Exists(Path.Combine(m_session.Store, "Inbox", "welcome.eml")))
        Dim moved = StoreMessage("Printed/welcome.eml")
        Assert.Equal("Printed", moved.Categories)
        Assert.False(moved.UnRead)

        ' A failed print: an attachment that Word can't open.
        Dim entryId As String = Store("letter.eml", "A letter.", Tuple.Create("letter.docx", New Byte() {1, 2, 3}))
        ' The three bytes are not a Word document, so printing the attachment fails. Print returns
        ' False, and the message keeps its id, so it was not moved, gets the failure category and
        ' stays unread.
        rule.WhatToPrintAttachmentsWanted = True
        rule.WhatToPrintAttachmentsFilter = "*.*"
        Assert.False(rule.Print(m_rdo, m_olApp, Nothing, StoreMessage(entryId)))
        Dim failed = StoreMessage(entryId)
        Assert.Equal("Red Category", failed.Categories)
        Assert.True(failed.UnRead)
    End Sub

End Class
