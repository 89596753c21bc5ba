Imports AutoPrintProProp

''' <summary>
''' The rule editor, opened from the rules list.
''' </summary>
Public Class RuleEditorTests

    ''' <summary>
    ''' A rule that sets every field of every tab to a value of its own.
    ''' </summary>
    Private Shared Function FullRule() As CRule
        ' Each tab's fields get non-default values, so a round trip through the editor that drops
        ' or alters any field shows up in the AsXML comparison. A fresh rule is built on every
        ' call, so each test can change its own copy.
        Dim rule As New CRule With {
            .RuleId = 1, .Enabled = True, .Tag = "Full rule", .DateCreated = New Date(2026, 1, 2, 3, 4, 5),
            .ConditionTypeAllWanted = False, .ConditionTypeSenderNameWanted = True, .ConditionSenderNameValue = "alice",
            .ConditionTypeSenderAddressWanted = True, .ConditionSenderAddressValue = "@example.com",
            .ConditionTypeSubjectWanted = True, .ConditionSubjectValue = "Invoice*", .ConditionTypeToWanted = True, .ConditionToValue = "print",
            .WhatToPrintEmailWanted = True, .WhatToPrintAttachmentsWanted = True, .WhatToPrintAttachmentsFilter = "*.pdf;*.png",
            .SettingsPrinterName = "PDF", .OptionsPauseForNSeconds = 2, .SettingsSetCategoryWhenSuccessfullyPrinted = "Printed",
            .SettingsSetCategoryWhenFailureToPrint = "Red Category", .OptionsAlwaysUseTheDefaultPrinterWanted = True, .OptionsMarkEmailAsReadWanted = True,
            .OptionsMoveToFolderWanted = True, .OptionsMoveToFolderPath = "\\Mailbox\Printed", .OptionsMoveToFolderEntryId = "Printed", .OptionsMoveToFolderStoreId = "Mailbox",
            .OptionsEmailPageTypes = 1, .OptionsEmailPageFrom = 2, .OptionsEmailPageTo = 5, .OptionsRemoveEmailHeaderWanted = True,
            .OptionsAddPageNumbersToEmailsWanted = True, .OptionsAddPageNumbersLocationVertical = "Top", .OptionsAddPageNumbersLocationHorizontal = "Right",
            .OptionsMailboxOwnerNameWanted = True, .OptionsIncludeHeaderWanted = False,
            .OptionsWordPageTypes = 2, .OptionsWordPageFrom = 1, .OptionsWordPageTo = 3, .OptionsWordPassword = "w", .OptionsExcelPassword = "x",
            .OptionsExcelWorksheetsToPrint = -1, .OptionsHTMLPrintMethod = "Word",
            .OptionsPDFPageTypes = 2, .OptionsPDFPageFrom = 1, .OptionsPDFPageTo = 4, .OptionsPDFReversePageOrderWanted = True, .OptionsPDFAutoCenterWanted = True,
            .OptionsPDFAutoRotateWanted = True, .OptionsPDFOffsetHardMarginsWanted = True, .OptionsPDFPassword = "p", .OptionsPDFPrintStyle = "Basic",
            .OptionsPDFPageScaling = 2, .OptionsPDFItemsToRender = 12, .OptionsPDFImageColorMode = 1,
            .OptionsImagePageTypes = 1, .OptionsImagePageFrom = 1, .OptionsImagePageTo = 2, .OptionsImageAutoRotateWanted = True,
            .OptionsImageOffsetHardMarginsWanted = True, .OptionsImagePagePositionHorizontal = 2, .OptionsImagePagePositionVertical = 0, .OptionsImagePageScaling = 0}
        ' The rule monitors this one folder, which the folder-picker test later replaces with
        ' three.
        rule.MonitoredFolderList.Add(New COutlookFolder With {.Name = "Inbox", .EntryId = "Inbox", .StoreId = "Mailbox", .FullPathName = "\\Mailbox\Inbox"})
        Return rule
    End Function

    ''' <summary>
    ''' Saves the rule as the only one and opens it in the editor from the rules list.
    ''' </summary>
    Private Shared Function OpenEditor(ByVal session As PageSession, ByVal rule As CRule) As frmEditRule
        Dim rules As New CRules
        rules.Add(rule)
        ' Save returns a Boolean, and it must be True before the page opens the rules list.
        Assert.True(rules.Save(""))
        session.Open()
        ' The page's show-rules button opens the rules list, which is fetched from the session and
        ' pumped until visible.
        PageSession.Click(session.Find(Of Control)("cmdShowRules"))
        Dim list As frmGridRules = session.OpenForm(Of frmGridRules)()
        PumpUntil(Function() list.Visible)
        Dim grid As DataGridView = CType(PageSession.Member(list, "grdRules"), DataGridView)
        ' Making row 0 the current cell selects the only rule for the Edit button.
        grid.CurrentCell = grid.Rows(0).Cells(0)
        PageSession.Click(CType(PageSession.Member(list, "cmdEdit"), Control))
        Dim editor As frmEditRule = session.OpenForm(Of frmEditRule)()
        ' Unlike the list wait, this wait is asserted, so an editor that never shows fails here.
        Assert.True(PumpUntil(Function() editor.Visible))
        Return editor
    End Function

    ''' <summary>
    ''' Reads an editor control by member name through PageSession.Member and casts it to T. A
    ''' control of another type throws InvalidCastException.
    ''' </summary>
    Private Shared Function Field(Of T As Control)(ByVal editor As frmEditRule, ByVal name As String) As T
        Return CType(PageSession.Member(editor, name), T)
    End Function

    ''' <summary>
    ''' Loading the full rule fills every tab, and OK stays disabled until something changes. After
    ''' only the tag is edited and OK is clicked, the saved rule's XML must match the original apart
    ''' from that tag.
    ''' </summary>
    <Fact>
    Public Sub EveryTabLoadsFromTheRuleAndSavesBackToIt()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    Dim editor As frmEditRule = OpenEditor(session, FullRule())
                    Assert.False(Field(Of Control)(editor, "cmdOk").Enabled)
                    Assert.Equal("Invoice*", Field(Of Control)(editor, "txtSubject").Text)
                    ' The test pins these mappings: email page type 1 shows "Odd Pages",
                    ' worksheets value -1 shows "Just the last", and print style "Basic" checks
                    ' optBasic.
                    Assert.Equal("Odd Pages", Field(Of Control)(editor, "cboEmailPageType").Text)
                    Assert.Equal("Top", Field(Of Control)(editor, "cboPageNumberPosition").Text)
                    Assert.Equal("Just the last", Field(Of Control)(editor, "cboExcelWorksheetsToPrint").Text)
                    Assert.True(Field(Of RadioButton)(editor, "optBasic").Checked)
                    ' The items-to-render value of 12 must leave text rendering checked and shapes
                    ' unchecked.
                    Assert.True(Field(Of CheckBox)(editor, "chkPDFRenderTextWanted").Checked)
                    Assert.False(Field(Of CheckBox)(editor, "chkPDFRenderShapesWanted").Checked)
                    Assert.Equal("\\Mailbox\Printed", Field(Of Control)(editor, "txtMoveToFolder").Text)
                    Assert.Equal("Printed", Field(Of Control)(editor, "cboCategoriesSuccessful").Text)

                    Field(Of Control)(editor, "txtTag").Text = "Full rule edited"
                    Assert.True(Field(Of Control)(editor, "cmdOk").Enabled)
                    PageSession.Click(Field(Of Control)(editor, "cmdOk"))

                    Dim saved As CRule = session.Rules().Item(0)
                    Dim expected As CRule = FullRule()
                    expected.Tag = "Full rule edited"
                    ' DateModified is taken from the saved rule, so only the other fields decide
                    ' the comparison.
                    expected.DateModified = saved.DateModified
                    ' Comparing AsXML covers every field in one assertion, including the monitored
                    ' folder.
                    Assert.Equal(expected.AsXML(), saved.AsXML())
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' Clicks OK with the dialogs answered, and gives what they said.
    ''' </summary>
    Private Shared Function PressOk(ByVal editor As frmEditRule, ByVal ParamArray answers As Func(Of Form, Boolean)()) As List(Of String)
        ' Pending must reach 0 before Said is read, so every queued answer has been used. The wait
        ' is limited by the value 3 passed to PumpUntil.
        Using dialogs As New Dialogs(answers)
            PageSession.Click(Field(Of Control)(editor, "cmdOk"))
            PumpUntil(Function() dialogs.Pending = 0, 3)
            Return dialogs.Said
        End Using
    End Function

    ''' <summary>
    ''' OK validates before saving. A blank subject is refused, a disabled rule needs confirmation,
    ''' and an empty What To Print area is refused. A subject without a wildcard asks first: No
    ''' keeps the editor open and the stored rule unchanged, while Yes saves.
    ''' </summary>
    <Fact>
    Public Sub OkChecksTheRuleAndAsksItsQuestionsBeforeSaving()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    Dim rule As CRule = FullRule()
                    rule.Enabled = False
                    Dim editor As frmEditRule = OpenEditor(session, rule)
                    ' A single space counts as no subject, so the subject warning is the only
                    ' dialog.
                    Field(Of Control)(editor, "txtSubject").Text = " "
                    Assert.StartsWith("A Subject condition was indicated", PressOk(editor, Press("OK")).Single())
                    Field(Of Control)(editor, "txtSubject").Text = "Invoice 1024"
                    Field(Of CheckBox)(editor, "chkPrintEmailWanted").Checked = False
                    Field(Of CheckBox)(editor, "chkPrintAttachmentsWanted").Checked = False
                    ' The disabled-rule question comes before the What To Print check, so both
                    ' texts appear in that order.
                    Assert.Equal({"You are saving a rule that is disabled.  Are you sure you want to do this?", "At least one checkbox in the 'What To Print' area must be selected."}, PressOk(editor, Press("Yes"), Press("OK")))
                    Field(Of CheckBox)(editor, "chkPrintAttachmentsWanted").Checked = True
                    ' The filter is typed with quotes, and both saved forms below must be "*.pdf"
                    ' without them.
                    Field(Of Control)(editor, "txtPrintAttachmentsFilter").Text = """*.pdf"""
                    ' Answering No to the wildcard question leaves the stored subject at
                    ' "Invoice*" and the editor still visible.
                    Assert.StartsWith("The keywords for the subject line do not contain a wildcard", PressOk(editor, Press("Yes"), Press("No")).Last())
                    Assert.Equal("Invoice*", session.Rules().Item(0).ConditionSubjectValue)
                    Assert.True(editor.Visible)

                    PressOk(editor, Press("Yes"), Press("Yes"))
                    ' The filter is also written to the AutoPrintPro settings as
                    ' FilterAttachmentsText.
                    Assert.Equal("*.pdf", GetSetting(YSUtil_GetAppTitle(), "AutoPrintPro", "FilterAttachmentsText", ""))
                    Dim saved As CRule = session.Rules().Item(0)
                    Assert.Equal("Invoice 1024", saved.ConditionSubjectValue)
                    Assert.Equal("*.pdf", saved.WhatToPrintAttachmentsFilter)
                    ' The rule stays disabled because saving it disabled was confirmed with Yes.
                    Assert.False(saved.Enabled)
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' Cancel after a change asks "Save changes?". No keeps the stored tag, and Yes saves the new
    ''' one.
    ''' </summary>
    <Fact>
    Public Sub ClosingAChangedRuleAsksToSaveIt()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    Dim editor As frmEditRule = OpenEditor(session, FullRule())
                    Field(Of Control)(editor, "txtTag").Text = "Not kept"
                    Using dialogs As New Dialogs(Press("No"))
                        PageSession.Click(Field(Of Control)(editor, "cmdCancel"))
                        Assert.Equal({"Save changes?"}, dialogs.Said)
                    End Using
                    Assert.Equal("Full rule", session.Rules().Item(0).Tag)

                    ' OpenEditor saves a fresh FullRule again, so the second half starts from
                    ' "Full rule" whatever the first half did.
                    editor = OpenEditor(session, FullRule())
                    Field(Of Control)(editor, "txtTag").Text = "Kept"
                    Using dialogs As New Dialogs(Press("Yes"))
                        PageSession.Click(Field(Of Control)(editor, "cmdCancel"))
                        Assert.Equal({"Save changes?"}, dialogs.Said)
                    End Using
                    Assert.Equal("Kept", session.Rules().Item(0).Tag)
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' The folder pickers fill the list with full paths, and the move-to picker fills its text box.
    ''' Printer setup sets "PDF", and both page setups save landscape. OK then saves everything
    ''' after a restart notice.
    ''' </summary>
    <Fact>
    Public Sub FolderPickersMoveToFolderAndPrinterAndPageSetups()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    Dim rule As CRule = FullRule()
                    rule.SettingsPrinterName = "Old Printer"
                    Dim editor As frmEditRule = OpenEditor(session, rule)
                    Dim folders = Field(Of C1.Win.C1List.C1List)(editor, "lstFolderName")
                    ' Root, then its first child, then that node's first child is selected, which
                    ' the assert shows is the Projects folder under Inbox.
                    Using dialogs As New Dialogs(Handle(Of ElnetoShared.frmPickOutlookFolders)(Sub(picker) picker.tvwFolders.SelectedNode = picker.tvwFolders.Nodes(0).Nodes(0).Nodes(0)))
                        PageSession.Click(Field(Of Control)(editor, "cmdChooseSingleFolder"))
                    End Using
                    Assert.Equal({"\\Mailbox\Inbox\Projects"}, folders.Items.Cast(Of String)())
                    Using dialogs As New Dialogs(Handle(Of ElnetoShared.frmPickOutlookFolders)(
                        Sub(picker)
                            ' Checking two nodes in the multi picker keeps Projects from the
                            ' single pick, giving three folders in that order.
                            picker.tvwFolders.Nodes(0).Nodes(0).Checked = True
                            picker.tvwFolders.Nodes(0).Nodes(1).Checked = True
                        End Sub))
                        PageSession.Click(Field(Of Control)(editor, "cmdChooseMultiFolder"))
                    End Using
                    Assert.Equal({"\\Mailbox\Inbox", "\\Mailbox\Inbox\Projects", "\\Mailbox\Printed"}, folders.Items.Cast(Of String)())

                    ' The move-to picker is a list here, and the text of its selected item becomes
                    ' the text box value.
                    Using dialogs As New Dialogs(Handle(Of Microsoft.Office.Interop.Outlook.PickFolderDialog)(Sub(picker) picker.lstFolders.SelectedItem = "\\Mailbox\Inbox\Projects"))
                        PageSession.Click(Field(Of Control)(editor, "cmdMoveToFolder"))
                    End Using
                    Assert.Equal("\\Mailbox\Inbox\Projects", Field(Of Control)(editor, "txtMoveToFolder").Text)

                    ' The printer dialog is accepted with OK, and the printer box must then read
                    ' "PDF".
                    Using dialogs As New Dialogs(Press("OK"))
                        PageSession.Click(Field(Of Control)(editor, "cmdPrinterSetup"))
                    End Using
                    Assert.Equal("PDF", Field(Of Control)(editor, "txtPrinterName").Text)

                    ' The same handler is queued twice, once for each page-setup dialog, and it
                    ' ticks the radio button named radio_landscape in each.
                    Dim landscape As Func(Of Form, Boolean) = Handle(Of Form)(Sub(dialog) AllControls(dialog).OfType(Of RadioButton)().First(Function(r) r.Name = "radio_landscape").Checked = True)
                    Using dialogs As New Dialogs(landscape, landscape)
                        PageSession.Click(Field(Of Control)(editor, "cmdPageSetup"))
                        PageSession.Click(Field(Of Control)(editor, "cmdHardMarginsPageSetup"))
                    End Using
                    ' Each setup writes a settings file under its own printer name. Both files
                    ' must be landscape and both must name the PDF printer.
                    For Each printerName In {"PDF", "PDFPDF"}
                        Dim pageSettings = CPrinterSettings.ReadPageSettings(CPrinterSettings.SettingsFileName(printerName))
                        Assert.True(pageSettings.Landscape)
                        Assert.Equal("PDF", pageSettings.PrinterSettings.PrinterName)
                    Next

                    ' Changing the monitored folders makes OK show a single restart notice.
                    Assert.Equal({"Outlook must be restarted in order to monitor these folders."}, PressOk(editor, Press("OK")))
                    Dim saved As CRule = session.Rules().Item(0)
                    ' The folders are saved with their entry ids in list order, and the second one
                    ' keeps its full path.
                    Assert.Equal({"Inbox", "Inbox/Projects", "Printed"}, saved.MonitoredFolderList.Select(Function(f) f.EntryId))
                    Assert.Equal("\\Mailbox\Inbox\Projects", saved.MonitoredFolderList.Item(1).FullPathName)
                    ' The move-to folder's entry id is saved along with its path.
                    Assert.Equal("Inbox/Projects", saved.OptionsMoveToFolderEntryId)
                    ' The "Old Printer" name the test started with must be replaced by the choice
                    ' made in printer setup.
                    Assert.Equal("PDF", saved.SettingsPrinterName)
                End Using
            End Sub)
    End Sub

End Class
