''' <summary>
''' Print MSG/EML: a directory's .msg and .eml files listed and printed.
''' </summary>
Public Class PrintFilesTests

    ''' <summary>
    ''' Three message files are copied into a fresh directory. They must be listed with the .msg
    ''' first and the .eml files after it, then printed as three jobs, and a second run is cancelled
    ''' part-way.
    ''' </summary>
    <Fact>
    Public Sub ListsMsgThenEmlFilesAndPrintsEachUntilCancelled()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    ' The GUID in the name keeps each run's directory separate, so files from
                    ' earlier runs cannot be listed.
                    Dim folder As String = Path.Combine(Path.GetTempPath(), "files" & Guid.NewGuid().ToString("N"))
                    Directory.CreateDirectory(folder)
                    File.Copy(Path.Combine(session.Store, "Inbox", "chart.eml"), Path.Combine(folder, "a.eml"))
                    File.Copy(Path.Combine(session.Store, "Inbox", "welcome.eml"), Path.Combine(folder, "b.eml"))
                    File.Copy(Path.Combine(ProgramFolder, "..", "tests", "data", "memo.msg"), Path.Combine(folder, "memo.msg"))
                    Dim rules As New CRules
                    ' A rule with this tag is saved before the page opens. It prints the e-mail
                    ' itself to the printer named "PDF", whose jobs the checks below read from the
                    ' output folder.
                    rules.Add(New CRule With {.RuleId = 1, .Tag = "Print Now MSG And EML(options button)", .Enabled = True, .ConditionTypeAllWanted = True, .WhatToPrintEmailWanted = True, .SettingsPrinterName = "PDF"})
                    rules.Save("")
                    session.Open()

                    ' The folder dialog is reached through its member and given the path in
                    ' advance, so pressing OK returns this directory.
                    CType(PageSession.Member(session.Page, "FolderBrowserDialog1"), FolderBrowserDialog).SelectedPath = folder
                    Using dialogs As New Dialogs(Press("OK"))
                        PageSession.Click(session.Find(Of Control)("cmdPrintNowMSGdirectory"))
                    End Using
                    Dim files As List(Of String) = session.Find(Of C1.Win.C1List.C1List)("lstPrintNowFileList").Items.Cast(Of String)().Select(Function(f) Path.GetFileName(f)).ToList()
                    Assert.Equal("memo.msg", files(0))
                    ' Only the .msg position is fixed. The .eml names are sorted here because
                    ' their listed order is not asserted.
                    Assert.Equal({"a.eml", "b.eml"}, files.Skip(1).OrderBy(Function(f) f))
                    Assert.Equal("Total Email Files = 3", session.Find(Of Control)("lblMsgProgress").Text)

                    Dim before = JobsNow()
                    PageSession.Click(session.Find(Of Control)("cmdPrintMSGNow"))
                    ' Each job's first-page text is searched for what lies between "Subject: " and
                    ' " Date:", giving one subject per job in job order.
                    Dim subjects = NewJobs(before, 3).Select(Function(job) Text.RegularExpressions.Regex.Match(job(0), "Subject: (.*?) Date:").Groups(1).Value).ToList()
                    Assert.Equal("Memo for the print room", subjects(0))
                    Assert.Equal({"Sales chart", "Welcome"}, subjects.Skip(1).OrderBy(Function(s) s))
                    Assert.Equal("Completed total emails = 3", session.Find(Of Control)("lblMsgProgress").Text)
                    ' The engine must have been told Busy and then Ready, exactly once each.
                    Assert.Equal({"EngineQueue: AutoPrintPro; Status:Busy", "EngineQueue: AutoPrintPro; Status:Ready"}, session.Host.Engine.Messages)
                    ' No temporary AutoPrintPro*.msg copies may be left in the temp folder after
                    ' printing.
                    Assert.Empty(Directory.GetFiles(YSUtil_GetTempFolderPath(), "AutoPrintPro*.msg"))

                    before = JobsNow()
                    ' The second run is cancelled after it starts, so only one or two of the three
                    ' jobs may appear. The 8-second limit keeps NewJobs from waiting 30 seconds
                    ' for a third job that never comes.
                    PageSession.ClickThenCancel(session.Find(Of Control)("cmdPrintMSGNow"), session.Find(Of Control)("cmdMSGCancel"))
                    Assert.InRange(NewJobs(before, 3, 8).Count, 1, 2)
                    Assert.Equal("Print Cancel", session.Find(Of Control)("lblMsgProgress").Text)
                End Using
            End Sub)
    End Sub

End Class
