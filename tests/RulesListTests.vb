Imports AutoPrintProProp

''' <summary>
''' The rules list opened from the page.
''' </summary>
Public Class RulesListTests

    ''' <summary>
    ''' Opens the page, clicks its Show Rules button and waits until the rules form is visible. The
    ''' form is returned for the caller to drive.
    ''' </summary>
    Private Shared Function ShowRules(ByVal session As PageSession) As frmGridRules
        session.Open()
        PageSession.Click(session.Find(Of Control)("cmdShowRules"))
        Dim grid As frmGridRules = session.OpenForm(Of frmGridRules)()
        ' PumpUntil keeps the message loop running while it waits, so a form that never shows
        ' fails the test here instead of hanging.
        Assert.True(PumpUntil(Function() grid.Visible))
        Return grid
    End Function

    Private Shared Function Grid(ByVal form As frmGridRules) As C1.Win.C1FlexGrid.C1FlexGrid
        ' The grid is a private member of the form, reached by its name through
        ' PageSession.Member.
        Return CType(PageSession.Member(form, "grdRules"), C1.Win.C1FlexGrid.C1FlexGrid)
    End Function

    ''' <summary>
    ''' Selects the grid rows (from 1, below the header row).
    ''' </summary>
    Private Shared Sub SelectRows(ByVal form As frmGridRules, ByVal ParamArray rows As Integer())
        ' Grid row r is view row r-1, because the caller counts from the first row under the
        ' header.
        Dim view As DataGridView = Grid(form)
        ' Clearing first ensures only the requested rows end up selected. The current cell is
        ' moved onto the last requested row before the rows are marked.
        view.ClearSelection()
        view.CurrentCell = view.Rows(rows.Last() - 1).Cells(0)
        For Each row In rows
            view.Rows(row - 1).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Clicks a button of the grid that opens the rule editor, changes it and presses its OK.
    ''' </summary>
    Private Shared Function EditThrough(ByVal form As frmGridRules, ByVal buttonName As String, ByVal change As Action(Of frmEditRule)) As List(Of String)
        ' Message boxes raised inside this block are answered with OK, and their texts are
        ' collected in Said, which is returned to the caller.
        Using answers As New Dialogs(Press("OK"))
            PageSession.Click(CType(PageSession.Member(form, buttonName), Control))
            ' The newest frmEditRule is taken, since the button just clicked opened it.
            Dim editor As frmEditRule = Application.OpenForms.OfType(Of frmEditRule)().Last()
            Assert.True(PumpUntil(Function() editor.Visible))
            change(editor)
            PageSession.Click(CType(PageSession.Member(editor, "cmdOk"), Control))
            ' The editor closing is waited for but not asserted.
            PumpUntil(Function() Not editor.Visible, 5)
            Return answers.Said
        End Using
    End Function

    <Fact>
    Public Sub AddEditAndCopyAddSaveTheRules()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    Dim form As frmGridRules = ShowRules(session)
                    ' With no rules, the grid holds only its header row.
                    Assert.Equal(1, Grid(form).Rows.Count)

                    ' The new rule's editor lists \\Mailbox\Inbox as its first monitored folder.
                    ' Saving it raises the restart notice. The rule is stored with tag "Rule 1",
                    ' the Inbox folder and the failure category "Red Category", and grid column 2
                    ' shows the tag.
                    Dim said = EditThrough(form, "cmdAdd", Sub(editor) Assert.Equal("\\Mailbox\Inbox", CType(PageSession.Member(editor, "lstFolderName"), C1.Win.C1List.C1List).GetItemText(0, 0)))
                    Assert.Equal({"Outlook must be restarted in order to monitor these folders."}, said)
                    Assert.Equal(2, Grid(form).Rows.Count)
                    Dim added As CRule = session.Rules().Item(0)
                    Assert.Equal("Rule 1", added.Tag)
                    Assert.Equal("Inbox", added.MonitoredFolderList.Item(0).EntryId)
                    Assert.Equal("Red Category", added.SettingsSetCategoryWhenFailureToPrint)
                    Assert.Equal("Rule 1", Grid(form)(1, 2))

                    SelectRows(form, 1)
                    EditThrough(form, "cmdEdit", Sub(editor) CType(PageSession.Member(editor, "txtTag"), Control).Text = "Invoices")
                    Assert.Equal("Invoices", session.Rules().Item(0).Tag)

                    ' A double-click on the grid while a new rule's editor is open leaves the new
                    ' rule in the editor.
                    EditThrough(form, "cmdAdd",
                                Sub(editor)
                                    ' OnDoubleClick is protected, so reflection invokes it on the
                                    ' grid to simulate a double-click while the new rule's editor
                                    ' is still open.
                                    GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Grid(form), {EventArgs.Empty})
                                    CType(PageSession.Member(editor, "txtTag"), Control).Text = "Receipts"
                                End Sub)
                    ' The double-click did not replace the rule being added: the list holds
                    ' Invoices and then Receipts.
                    Assert.Equal({"Invoices", "Receipts"}, Enumerable.Range(0, 2).Select(Function(i) session.Rules().Item(i).Tag))

                    SelectRows(form, 1)
                    ' Copy Add opens the editor on the selected rule's settings. The copy is
                    ' appended at position 2 with a RuleId of its own, and the grid grows to four
                    ' rows.
                    EditThrough(form, "cmdCopyAdd", Sub(editor) Assert.Equal("Invoices", CType(PageSession.Member(editor, "txtTag"), Control).Text))
                    Dim rules As CRules = session.Rules()
                    Assert.Equal(3, rules.Count)
                    Assert.Equal("Invoices", rules.Item(2).Tag)
                    Assert.NotEqual(rules.Item(0).RuleId, rules.Item(2).RuleId)
                    Assert.Equal(4, Grid(form).Rows.Count)
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' Writes the rules before the form is shown: ids 1 to n in tag order, each enabled and
    ''' printing the mail to "Old Printer". Save must succeed.
    ''' </summary>
    Private Shared Sub SaveRules(ByVal ParamArray tags As String())
        Dim rules As New CRules
        For i As Integer = 0 To tags.Length - 1
            rules.Add(New CRule With {.RuleId = i + 1, .Tag = tags(i), .Enabled = True, .WhatToPrintEmailWanted = True, .SettingsPrinterName = "Old Printer"})
        Next
        Assert.True(rules.Save(""))
    End Sub

    <Fact>
    Public Sub DeleteRefusesToolbarRulesAndCancelRestoresTodaysBackup()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    ' The second tag marks a toolbar button rule, which Delete refuses.
                    SaveRules("Rule A", "Print Emails (toolbar button)", "Rule C")
                    Dim form As frmGridRules = ShowRules(session)
                    Assert.Equal(4, Grid(form).Rows.Count)
                    ' Rows 1 and 2 are selected. After the confirmation, Rule A is deleted and the
                    ' toolbar rule stays with a notice, leaving two rules and three grid rows.
                    SelectRows(form, 1, 2)
                    Using answers As New Dialogs(Press("Yes"), Press("OK"))
                        PageSession.Click(CType(PageSession.Member(form, "cmdDelete"), Control))
                        Assert.Equal({"Are you sure you want to delete the selected rules?", "This rule is for a toolbar button.  Please choose another rule."}, answers.Said)
                    End Using
                    Assert.Equal({"Print Emails (toolbar button)", "Rule C"}, Enumerable.Range(0, 2).Select(Function(i) session.Rules().Item(i).Tag))
                    Assert.Equal(3, Grid(form).Rows.Count)

                    ' A rule added after the delete gets a free id; Edit and Delete reach it.
                    EditThrough(form, "cmdAdd", Sub(editor) CType(PageSession.Member(editor, "txtTag"), Control).Text = "Rule New")
                    ' After the add, the rules read in position order carry ids 1, 2 and 3, and
                    ' the new rule sits at grid row 3, where Edit and Delete are then pointed.
                    Assert.Equal({1, 2, 3}, Enumerable.Range(0, 3).Select(Function(i) session.Rules().Item(i).RuleId))
                    SelectRows(form, 3)
                    EditThrough(form, "cmdEdit", Sub(editor) Assert.Equal("Rule New", CType(PageSession.Member(editor, "txtTag"), Control).Text))
                    SelectRows(form, 3)
                    Using answers As New Dialogs(Press("Yes"))
                        PageSession.Click(CType(PageSession.Member(form, "cmdDelete"), Control))
                        Assert.Equal({"Are you sure you want to delete the selected rules?"}, answers.Said)
                    End Using
                    Assert.Equal({"Print Emails (toolbar button)", "Rule C"}, Enumerable.Range(0, 2).Select(Function(i) session.Rules().Item(i).Tag))

                    ' Cancel discards this form's changes: the rules read back as the three saved
                    ' before the form opened, with Rule A first again.
                    PageSession.Click(CType(PageSession.Member(form, "cmdCancel"), Control))
                    Assert.Equal(3, session.Rules().Count)
                    Assert.Equal("Rule A", session.Rules().Item(0).Tag)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangePrintersMultiRuleEditAndColumnWidthsKept()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    SaveRules("Rule A", "Rule B", "Rule C")
                    ' The PDF page settings file is removed first, so finding it afterwards shows
                    ' that Change Printers wrote it.
                    GlobalShared.MyDeleteFile(YSUtil_GetAppDataFolder(False) & CPrinterSettings.SettingsFileName("PDF"))
                    Dim form As frmGridRules = ShowRules(session)
                    SelectRows(form, 1, 3)
                    ' The Change Printers dialog is handled by choosing PDF in its list. Only the
                    ' selected rules 1 and 3 change, and rule 2 keeps Old Printer.
                    Using answers As New Dialogs(Handle(Of frmChangePrinters)(Sub(dialog) CType(PageSession.Member(dialog, "lstPrinters"), ListBox).SelectedItem = "PDF"))
                        PageSession.Click(CType(PageSession.Member(form, "cmdChangePrinters"), Control))
                    End Using
                    Dim rules As CRules = session.Rules()
                    Assert.Equal({"PDF", "Old Printer", "PDF"}, Enumerable.Range(0, 3).Select(Function(i) rules.Item(i).SettingsPrinterName))
                    Assert.True(File.Exists(YSUtil_GetAppDataFolder(False) & CPrinterSettings.SettingsFileName("PDF")))

                    ' Multi Rule Edit works as Copy Add.
                    SelectRows(form, 2)
                    ' With only row 2 selected, Multi Rule Edit opens the editor on Rule B and
                    ' adds the result as a fourth rule.
                    EditThrough(form, "cmdMultiRuleEdit", Sub(editor) Assert.Equal("Rule B", CType(PageSession.Member(editor, "txtTag"), Control).Text))
                    Assert.Equal(4, session.Rules().Count)
                    Assert.Equal("Rule B", session.Rules().Item(3).Tag)

                    ' A column width set here must survive OK and a fresh opening of the list.
                    Grid(form).Cols(2).Width = 222
                    PageSession.Click(CType(PageSession.Member(form, "cmdOk"), Control))
                    form = ShowRules(session)
                    Assert.Equal(222, Grid(form).Cols(2).Width)
                End Using
            End Sub)
    End Sub

End Class
