Imports AutoPrintProProp

''' <summary>
''' The rules of the five toolbar buttons and of the two batch prints, edited from
''' the page.
''' </summary>
Public Class ButtonRulesTests

    ''' <summary>
    ''' Each of the seven buttons is first clicked with no rule behind it, so it creates its rule.
    ''' The test reads the editor's two checkboxes as they are first shown, ticks the email box, and
    ''' presses OK. Each OK is followed by the restart message. A second pass clicks every button
    ''' again and checks that it opens the same rule and adds none.
    ''' </summary>
    <Fact>
    Public Sub ButtonRulesAreCreatedWithTheirDefaultsThenFound()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    session.Open()
                    ' Each tuple holds the button's control name, the tag of the rule it creates,
                    ' and the expected first state of the "email,attachments" checkboxes. For
                    ' example, "False,True" for the attachments button means email is unticked and
                    ' attachments ticked.
                    Dim buttons = {Tuple.Create("cmdEditToolbarButtonPrintUnreadItems", "Print Unread Items (toolbar button)", "True,True"),
                                   Tuple.Create("cmdEditToolbarButtonRetryPrinting", "Retry Printing (toolbar button)", "False,False"),
                                   Tuple.Create("cmdEditToolbarButtonEmailPrinting", "Print Emails (toolbar button)", "True,False"),
                                   Tuple.Create("cmdEditToolbarButtonBothPrinting", "Print Both (toolbar button)", "True,True"),
                                   Tuple.Create("cmdEditToolbarButtonAttachmentsPrinting", "Print Attachments (toolbar button)", "False,True"),
                                   Tuple.Create("cmdEditRule", "Print Now (options button)", "True,True"),
                                   Tuple.Create("cmdEditMSGRule", "Print Now MSG And EML(options button)", "True,True")}
                    For Each button In buttons
                        Dim shown As String = ""
                        Using dialogs As New Dialogs(Handle(Of frmEditRule)(
                            Sub(editor)
                                Dim email = CType(PageSession.Member(editor, "chkPrintEmailWanted"), CheckBox)
                                shown = email.Checked & "," & CType(PageSession.Member(editor, "chkPrintAttachmentsWanted"), CheckBox).Checked
                                ' The email box is ticked only after shown is read, so shown holds
                                ' the defaults and not this change.
                                email.Checked = True
                            End Sub), Press("OK"))
                            PageSession.Click(session.Find(Of Control)(button.Item1))
                            Assert.Equal("Outlook must be restarted in order to monitor these folders.", dialogs.Said.Last())
                        End Using
                        ' Checked values join as "True" or "False", so button.Item3 compares the
                        ' two states as text.
                        Assert.Equal(button.Item3, shown)
                        Dim saved As CRule = session.Rules().FindByTag(button.Item2)
                        Assert.True(saved IsNot Nothing, button.Item2)
                        Assert.True(saved.Enabled)
                    Next
                    ' A count of seven means each button created exactly one rule.
                    Assert.Equal(buttons.Length, session.Rules().Count)

                    For Each button In buttons
                        Dim tag As String = ""
                        ' Passing "Cancel" as the button text makes Handle press Cancel instead of
                        ' OK, so this pass only reads the tag that the editor shows.
                        Using dialogs As New Dialogs(Handle(Of frmEditRule)(Sub(editor) tag = CType(PageSession.Member(editor, "txtTag"), Control).Text, "Cancel"))
                            PageSession.Click(session.Find(Of Control)(button.Item1))
                        End Using
                        Assert.Equal(button.Item2, tag)
                    Next
                    ' The count is unchanged after the second pass, so reopening a button edits
                    ' its existing rule and adds no duplicate.
                    Assert.Equal(buttons.Length, session.Rules().Count)
                End Using
            End Sub)
    End Sub

End Class
