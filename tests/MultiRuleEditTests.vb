Imports AutoPrintProProp

''' <summary>
''' The multi-rule edit dialog, opened by a caller with rules and the mail client.
''' </summary>
Public Class MultiRuleEditTests

    ''' <summary>
    ''' The dialog is first shown modeless, so its fields can be read between clicks and the answers
    ''' can work through its sub-dialogs. It is then opened modally three times to check the
    ''' DialogResult for OK, for Enter, and for Cancel.
    ''' </summary>
    <Fact>
    Public Sub ListsPickersMoveToFolderSetupsAndTheResultForTheCaller()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    Dim rules As New CRules
                    rules.Add(New CRule With {.RuleId = 1, .Tag = "Rule A"})
                    rules.Add(New CRule With {.RuleId = 2, .Tag = "Rule B"})
                    Dim olApp As New Microsoft.Office.Interop.Outlook.Application
                    Dim dialog As New frmMultiRuleEdit With {.OutlookApplication = olApp, .Rules = rules}
                    dialog.Show()
                    ' Show returns before the form is on screen, so the message loop is pumped
                    ' until the form is visible.
                    Assert.True(PumpUntil(Function() dialog.Visible))
                    Dim field = Function(name As String) CType(PageSession.Member(dialog, name), Control)
                    Assert.Equal({"(none)", "Red Category", "Printed", "Blue Category"}, CType(field("cboCategoriesSuccessful"), ComboBox).Items.Cast(Of String)())
                    Assert.Equal({"All", "Odd Pages", "Even Pages"}, CType(field("cboPDFPageSubRange"), ComboBox).Items.Cast(Of String)())
                    ' OK starts disabled. The test finds it enabled only after the folder, move-to
                    ' folder and printer steps below.
                    Assert.False(field("cmdOk").Enabled)

                    ' The four answers match the four clicks in order. The folder picker selects
                    ' the first grandchild node, the move-to picker selects Printed, OK answers
                    ' the printer dialog, and the page setup form gets landscape. Handle(Of Form)
                    ' matches any modal form, so it works only because it is last in the queue.
                    Using dialogs As New Dialogs(Handle(Of ElnetoShared.frmPickOutlookFolders)(Sub(picker) picker.tvwFolders.SelectedNode = picker.tvwFolders.Nodes(0).Nodes(0).Nodes(0)),
                                                 Handle(Of Microsoft.Office.Interop.Outlook.PickFolderDialog)(Sub(picker) picker.lstFolders.SelectedItem = "\\Mailbox\Printed"),
                                                 Press("OK"),
                                                 Handle(Of Form)(Sub(setup) AllControls(setup).OfType(Of RadioButton)().First(Function(r) r.Name = "radio_landscape").Checked = True))
                        PageSession.Click(field("cmdChooseSingleFolder"))
                        PageSession.Click(field("cmdMoveToFolder"))
                        PageSession.Click(field("cmdPrinterSetup"))
                        PageSession.Click(field("cmdPageSetup"))
                    End Using
                    ' The selected grandchild node comes back as its full path under the mailbox.
                    Assert.Equal({"\\Mailbox\Inbox\Projects"}, CType(field("lstFolderName"), ListBox).Items.Cast(Of String)())
                    Assert.Equal("\\Mailbox\Printed", field("txtMoveToFolder").Text)
                    ' The move-to choice is written into both rules at once. Each rule stores the
                    ' EntryID "Printed", while the text box shows the full folder path.
                    Assert.All({rules.Item(0), rules.Item(1)}, Sub(rule) Assert.Equal("Printed", rule.OptionsMoveToFolderEntryId))
                    Assert.Equal("PDF", field("txtPrinterName").Text)
                    ' The landscape choice from the page setup form is saved in the settings file
                    ' for the printer named "PDF".
                    Assert.True(CPrinterSettings.ReadPageSettings(CPrinterSettings.SettingsFileName("PDF")).Landscape)
                    Assert.True(field("cmdOk").Enabled)
                    ' The modeless dialog is closed before the modal runs, so Dialogs answers only
                    ' the new instance.
                    dialog.Close()

                    ' After a filter is typed, Handle presses OK, so ShowDialog must return OK.
                    Using dialogs As New Dialogs(Handle(Of frmMultiRuleEdit)(Sub(shown) CType(PageSession.Member(shown, "txtPrintAttachmentsFilter"), Control).Text = "*.pdf"))
                        Assert.Equal(DialogResult.OK, New frmMultiRuleEdit With {.OutlookApplication = olApp, .Rules = rules}.ShowDialog())
                    End Using
                    ' Enter confirms the dialog.
                    Using dialogs As New Dialogs(Handle(Of frmMultiRuleEdit)(
                        Sub(shown)
                            Dim filter As Control = CType(PageSession.Member(shown, "txtPrintAttachmentsFilter"), Control)
                            filter.Text = "*.doc"
                            ' ProcessDialogKey is protected, so it is called through reflection.
                            ' The empty button text means Handle presses no button, so the OK
                            ' result can come only from the Enter key.
                            GetType(Control).GetMethod("ProcessDialogKey", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(filter, {Keys.Enter})
                        End Sub, ""))
                        Assert.Equal(DialogResult.OK, New frmMultiRuleEdit With {.OutlookApplication = olApp, .Rules = rules}.ShowDialog())
                    End Using
                    ' Pressing Cancel with no edits must return Cancel.
                    Using dialogs As New Dialogs(Press("Cancel"))
                        Assert.Equal(DialogResult.Cancel, New frmMultiRuleEdit With {.OutlookApplication = olApp, .Rules = rules}.ShowDialog())
                    End Using
                End Using
            End Sub)
    End Sub

End Class
