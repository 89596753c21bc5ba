''' <summary>
''' The Print Now folders chosen on the page, and printing them.
''' </summary>
Public Class PrintNowTests

    ''' <summary>
    ''' Returns a dialog handler for the folder picker. For each slash-separated path, it walks node
    ''' by node from the first root, matching node text. It checks the last node when the tree shows
    ''' check boxes and selects it otherwise.
    ''' </summary>
    Private Shared Function Pick(ByVal ParamArray paths As String()) As Func(Of Form, Boolean)
        Return Handle(Of ElnetoShared.frmPickOutlookFolders)(
            Sub(picker)
                Dim store As TreeNode = picker.tvwFolders.Nodes(0)
                For Each folderPath In paths
                    Dim node As TreeNode = store
                    For Each name In folderPath.Split("/"c)
                        ' First throws when no child has that text, so a wrong path fails the test
                        ' at once.
                        node = node.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = name)
                    Next
                    If picker.tvwFolders.CheckBoxes Then node.Checked = True Else picker.tvwFolders.SelectedNode = node
                Next
            End Sub)
    End Function

    ''' <summary>
    ''' A single pick lists one folder and marks the page dirty. A multi pick of Inbox and Printed
    ''' gives Inbox, Projects, Printed, and reopening shows the same three.
    ''' </summary>
    <Fact>
    Public Sub ChosenFoldersAreListedSavedAndListedAgain()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    session.Open()
                    Dim folders = session.Find(Of C1.Win.C1List.C1List)("lstPrintNowFolderName")
                    Using dialogs As New Dialogs(Pick("Inbox/Projects"))
                        PageSession.Click(session.Find(Of Control)("cmdPrintNowChooseSingleFolder"))
                    End Using
                    Assert.Equal({"Projects"}, folders.Items.Cast(Of String)())
                    Assert.True(session.Host.Page.Dirty)
                    Using dialogs As New Dialogs(Pick("Inbox", "Printed"))
                        PageSession.Click(session.Find(Of Control)("cmdPrintNowChooseMultiFolder"))
                    End Using
                    ' The expected order keeps the single-picked Projects between the two folders
                    ' picked later.
                    Assert.Equal({"Inbox", "Projects", "Printed"}, folders.Items.Cast(Of String)())

                    ' No Apply is clicked before reopening, yet the list must come back unchanged.
                    session.Open()
                    folders = session.Find(Of C1.Win.C1List.C1List)("lstPrintNowFolderName")
                    Assert.Equal({"Inbox", "Projects", "Printed"}, folders.Items.Cast(Of String)())
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' With no folder chosen, Print Now shows only a message. After Inbox is chosen and the batch
    ''' rule is set to e-mails on "PDF", it prints four items oldest first. A cancelled run over two
    ''' folders stops early.
    ''' </summary>
    <Fact>
    Public Sub PrintNowPrintsEveryItemOfTheChosenFoldersOldestFirst()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    session.Open()
                    Dim printNow As Control = session.Find(Of Control)("cmdPrintNow")
                    Using dialogs As New Dialogs(Press("OK"))
                        PageSession.Click(printNow)
                        ' With no folders, the only dialog text is language string 185, yet the
                        ' engine still receives Busy then Ready.
                        Assert.Equal({Lang("185")}, dialogs.Said)
                    End Using
                    Assert.Equal({"EngineQueue: AutoPrintPro; Status:Busy", "EngineQueue: AutoPrintPro; Status:Ready"}, session.Host.Engine.Messages)

                    Using dialogs As New Dialogs(Pick("Inbox"), Press("OK"))
                        PageSession.Click(session.Find(Of Control)("cmdPrintNowChooseSingleFolder"))
                        PageSession.Click(printNow)
                        ' After Inbox is picked, the last dialog text must be string 174, and the
                        ' engine message count stays at 2.
                        Assert.Equal(Lang("174"), dialogs.Said.Last())
                    End Using
                    Assert.Equal(2, session.Host.Engine.Messages.Count)

                    ' The first run saved the batch rule; it prints e-mails only here.
                    Dim rules As CRules = session.Rules()
                    ' Turning attachments off makes each message give exactly one job, which keeps
                    ' the count at four.
                    With rules.FindByTag("Print Now (options button)")
                        .WhatToPrintAttachmentsWanted = False
                        .SettingsPrinterName = "PDF"
                    End With
                    rules.Save("")
                    PageSession.Click(session.Host.cmdApply)
                    ' A delivery report is printed as well.
                    File.WriteAllText(Path.Combine(session.Store, "Inbox", "report.eml"), "From: Mail Delivery <postmaster@example.com>" & vbCrLf & "Subject: Undeliverable: Invoice 1024" & vbCrLf &
                        "Date: Tue, 03 Mar 2026 10:00:00 +0000" & vbCrLf & "MIME-Version: 1.0" & vbCrLf & "Content-Type: multipart/report; report-type=delivery-status; boundary=""r""" & vbCrLf & vbCrLf &
                        "--r" & vbCrLf & "Content-Type: text/plain" & vbCrLf & vbCrLf & "Not delivered." & vbCrLf & "--r--" & vbCrLf)
                    ' The report written above is the fourth item, and the subjects must come out
                    ' in the listed order with the report last.
                    Dim before = JobsNow()
                    PageSession.Click(printNow)
                    Dim jobs = NewJobs(before, 4)
                    Assert.Equal({"Welcome", "Sales chart", "Invoice 1024", "Undeliverable: Invoice 1024"}, jobs.Select(Function(job) Text.RegularExpressions.Regex.Match(job(0), "Subject: (.*?) Date:").Groups(1).Value))
                    Assert.Equal("Folder 1 Of 1", session.Find(Of Control)("lblFolderProgress").Text)
                    ' The two spaces after "Total" are part of the expected label text.
                    Assert.Equal("Completed Total  = 4", session.Find(Of Control)("lblMailProgress").Text)
                    ' A run that prints adds two more engine messages, bringing the total to 4.
                    Assert.Equal(4, session.Host.Engine.Messages.Count)
                    ' The printing run must set the rule's DateLastUsed.
                    Assert.NotEqual(Date.MinValue, session.Rules().Item(0).DateLastUsed)

                    ' Cancel stops after the item being printed, and no later folder is opened.
                    Using dialogs As New Dialogs(Pick("Inbox", "Inbox/Projects"))
                        PageSession.Click(session.Find(Of Control)("cmdPrintNowChooseMultiFolder"))
                    End Using
                    ' Apply saves the two-folder choice before printing starts.
                    PageSession.Click(session.Host.cmdApply)
                    before = JobsNow()
                    PageSession.ClickThenCancel(printNow, session.Find(Of Control)("cmdCancel"))
                    ' One or two jobs may arrive, and the wait for a third is limited to 8
                    ' seconds.
                    jobs = NewJobs(before, 3, 8)
                    Dim printed As Integer = jobs.Count
                    Assert.InRange(printed, 1, 2)
                    ' The check runs across every job, so text from the later folder in any of
                    ' them fails the test.
                    Assert.DoesNotContain(jobs, Function(job) job(0).Contains("Project plan"))
                    ' The label carries the number actually printed, so it is built from the job
                    ' count.
                    Assert.Equal("Print Cancel Total = " & printed, session.Find(Of Control)("lblMailProgress").Text)
                End Using
            End Sub)
    End Sub

End Class
