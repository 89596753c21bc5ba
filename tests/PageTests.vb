''' <summary>
''' The page opens with its saved options, changes reach the host and Apply saves
''' them, hot help reaches the host.
''' </summary>
Public Class PageTests

    ''' <summary>
    ''' Options saved before the page opens must show on its check-boxes, text box, folder list and
    ''' language labels. Loading them must leave the page clean, with Dirty false and the host's
    ''' Apply button disabled.
    ''' </summary>
    <Fact>
    Public Sub OpensWithSavedOptionsChosenFoldersAndLabels()
        UiThread.Run(
            Sub()
                ' The Using block disposes the session even when an assertion fails, so nothing it
                ' set up outlives the test.
                Using session As New PageSession
                    ' SetOption writes through SaveSetting into the AutoPrintPro section under the
                    ' app title, so every value has to be stored before Open reads it.
                    SetOption("PromptBeforeFolderPrintingWanted", "False")
                    SetOption("ExceptionsList", "*.p7s")
                    SetOption("PrintWithOutlook", "1")
                    ' The folder list is stored as a count plus name, entry id and store id keys
                    ' suffixed from 0. A count of 1 pairs with the keys suffixed 0.
                    SetOption("PrintNowFolderCount", "1")
                    SetOption("PrintNowFolderName0", "Projects")
                    SetOption("PrintNowFolderEntryId0", "Inbox/Projects")
                    SetOption("PrintNowFolderStoreId0", "Mailbox")
                    session.Open()
                    Assert.False(session.Find(Of CheckBox)("chkPromptBeforePrinting").Checked)
                    Assert.Equal("*.p7s", session.Find(Of Control)("txtExceptionsList").Text)
                    Assert.True(session.Find(Of CheckBox)("chkPrintWithOutlook").Checked)
                    ' GetItemText(0, 0) reads row 0, column 0 of the C1List, where the saved
                    ' folder name is expected.
                    Dim folders = session.Find(Of C1.Win.C1List.C1List)("lstPrintNowFolderName")
                    Assert.Equal(1, folders.ListCount)
                    Assert.Equal("Projects", folders.GetItemText(0, 0))
                    ' The labels come from language strings, so the expected text is looked up
                    ' through Lang with the same id rather than written out.
                    Assert.Equal(Lang("102"), session.Find(Of TabControl)("vsIndexTab1").TabPages(0).Text)
                    Assert.Equal(Lang("132"), session.Find(Of Control)("lblExceptionInstructions").Text)
                    Assert.Equal(Lang("140"), session.Find(Of Control)("chkPrintWithOutlook").Text)
                    Assert.False(session.Host.Page.Dirty)
                    Assert.False(session.Host.cmdApply.Enabled)
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' Changing two controls must mark the page dirty and enable Apply. Apply must clear Dirty and
    ''' write the settings, and a second Open must show the saved values.
    ''' </summary>
    <Fact>
    Public Sub ChangesReachTheHostAndApplySavesThemForTheNextOpening()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    session.Open()
                    session.Find(Of CheckBox)("chkPrintEmailOnlyOnce").Checked = True
                    session.Find(Of Control)("txtExceptionsList").Text = "*.vcf; *.ics"
                    Assert.True(session.Host.Page.Dirty)
                    Assert.True(session.Host.cmdApply.Enabled)
                    PageSession.Click(session.Host.cmdApply)
                    Assert.False(session.Host.Page.Dirty)
                    ' The check-box is read back from the settings store as the string "True". The
                    ' empty default makes a missing key fail the assert.
                    Assert.Equal("True", GetSetting(YSUtil_GetAppTitle(), "AutoPrintPro", "PrintEachEmailOnlyOnceWanted", ""))

                    ' The second Open reads the values back from settings, and the reload must not
                    ' mark the page dirty again.
                    session.Open()
                    Assert.True(session.Find(Of CheckBox)("chkPrintEmailOnlyOnce").Checked)
                    Assert.Equal("*.vcf; *.ics", session.Find(Of Control)("txtExceptionsList").Text)
                    Assert.False(session.Host.Page.Dirty)
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' Hovering a control puts its help text on the host's lblHelp once. Hovering the same control
    ''' again changes nothing until the ResetHelpText message is sent. Disabling the page must
    ''' disable its tab control.
    ''' </summary>
    <Fact>
    Public Sub HotHelpReachesTheHostOnceAControlUntilResetAndEnabledSwitchesThePage()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    session.Open()
                    PageSession.Hover(session.Find(Of Control)("cmdShowRules"))
                    Assert.Equal(Lang("228"), session.Host.lblHelp.Text)
                    ' The label is overwritten by hand so the test can see that a second hover
                    ' over the same control leaves it alone.
                    session.Host.lblHelp.Text = "shown"
                    PageSession.Hover(session.Find(Of Control)("cmdShowRules"))
                    Assert.Equal("shown", session.Host.lblHelp.Text)
                    ' SendPropMessage is called late-bound through CallByName with the message
                    ' name and an empty argument, and it must answer "ok".
                    Assert.Equal("ok", CallByName(session.Page, "SendPropMessage", CallType.Method, "ResetHelpText", ""))
                    PageSession.Hover(session.Find(Of Control)("cmdShowRules"))
                    Assert.Equal(Lang("228"), session.Host.lblHelp.Text)
                    ' A different control shows its own text straight away, with no reset needed.
                    PageSession.Hover(session.Find(Of Control)("chkPromptBeforePrinting"))
                    Assert.Equal(Lang("230"), session.Host.lblHelp.Text)

                    ' The tab control must follow the host page's Enabled property in both
                    ' directions.
                    session.Host.Page.Enabled = False
                    Assert.False(session.Find(Of Control)("vsIndexTab1").Enabled)
                    session.Host.Page.Enabled = True
                    Assert.True(session.Find(Of Control)("vsIndexTab1").Enabled)
                End Using
            End Sub)
    End Sub

End Class
