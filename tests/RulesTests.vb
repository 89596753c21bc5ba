''' <summary>
''' The rules library: the rules file, the look-ups by id and tag, copies, the page settings file.
''' </summary>
Public Class RulesTests

    Public Sub New()
        ' xUnit builds a new instance for each test, so every test starts without a rules file.
        GlobalShared.MyDeleteFile(CRules.FetchRulesLocation())
    End Sub

    ''' <summary>
    ''' A rule with every setting given a value of its own, and two folders.
    ''' </summary>
    Private Shared Function FullRule(ByVal ruleId As Integer) As CRule
        ' Every writable property gets a value unlike its default. Strings get their own name plus
        ' " value", integers a counter that starts at 4 in property order, booleans the negation
        ' of the default, and dates a fixed time moved on by the counter days. Since the order is
        ' that of GetProperties, two calls build equal rules.
        Dim rule As New CRule
        Dim n As Integer = 3
        For Each setting In GetType(CRule).GetProperties().Where(Function(p) p.CanWrite)
            n += 1
            Select Case setting.PropertyType
                Case GetType(String) : setting.SetValue(rule, setting.Name & " value")
                Case GetType(Integer) : setting.SetValue(rule, n)
                Case GetType(Boolean) : setting.SetValue(rule, Not CBool(setting.GetValue(rule)))
                Case GetType(Date) : setting.SetValue(rule, New Date(2026, 1, 1, 10, 0, 0).AddDays(n))
            End Select
        Next
        ' RuleId is set after the loop, so the counter value the loop gave it is overwritten.
        rule.RuleId = ruleId
        rule.MonitoredFolderList.Add(New COutlookFolder With {.Name = "Inbox", .EntryId = "Inbox", .StoreId = "Mailbox", .FullPathName = "\\Mailbox\Inbox"})
        rule.MonitoredFolderList.Add(New COutlookFolder With {.Name = "Projects", .EntryId = "Inbox/Projects", .StoreId = "Mailbox", .FullPathName = "\\Mailbox\Inbox\Projects"})
        Return rule
    End Function

    <Fact>
    Public Sub EveryRuleSettingRoundTripsThroughTheRulesFileAndABackup()
        Dim rules As New CRules
        Assert.True(rules.Load(""))
        rules.Add(FullRule(7))
        Assert.True(rules.Save(""))
        ' A unique temporary name, so the backup never collides with another file.
        Dim backup As String = Path.Combine(Path.GetTempPath(), "backup" & Guid.NewGuid().ToString("N") & ".xml")
        Assert.True(rules.Save(backup))

        For Each fileName In {"", backup}
            Dim loaded As New CRules
            Assert.True(loaded.Load(fileName))
            Assert.Equal(1, loaded.Count)
            ' A fresh FullRule(7) is the expected value. Comparing AsXML covers every setting and
            ' both folders.
            Assert.Equal(FullRule(7).AsXML(), loaded.Item(0).AsXML())
        Next
    End Sub

    <Fact>
    Public Sub FirstRunLoadsAnEmptySetAndAMalformedFileIsRefused()
        Dim rules As New CRules
        ' Loading with no rules file succeeds and yields no rules. An unclosed document, a wrong
        ' root element and a missing file each make Load return False.
        Assert.True(rules.Load(""))
        Assert.Equal(0, rules.Count)

        Dim malformed As String = Path.GetTempFileName()
        File.WriteAllText(malformed, "<AutoPrintProRules><Rule>")
        Assert.False(rules.Load(malformed))
        File.WriteAllText(malformed, "<SomethingElse />")
        Assert.False(rules.Load(malformed))
        Assert.False(rules.Load(malformed & ".missing"))
    End Sub

    <Fact>
    Public Sub LookUpsUseRuleIdsNotPositions()
        Dim rules As New CRules
        ' The ids are added out of order, so Find and FindByTag succeed only by id or tag, never
        ' by position. Find(1) is Nothing even though three rules exist.
        For Each id In {5, 2, 9}
            rules.Add(New CRule With {.RuleId = id, .Tag = "Rule " & id})
        Next
        Assert.Equal("Rule 2", rules.Find(2).Tag)
        Assert.Null(rules.Find(1))
        Assert.Equal(9, rules.FindByTag("Rule 9").RuleId)
        ' Removing id 2 drops the middle rule, and the others keep their order.
        rules.RemoveByRuleId(2)
        Assert.Equal(2, rules.Count)
        Assert.Equal("Rule 5", rules.Item(0).Tag)
        Assert.Equal("Rule 9", rules.Item(1).Tag)
    End Sub

    <Fact>
    Public Sub CopyRuleToCopiesEverySettingButTheRuleId()
        Dim copy As New CRule With {.RuleId = 12}
        ' The target keeps its RuleId of 12, so after the copy it must match a full rule built
        ' with id 12 in every other setting.
        FullRule(3).CopyRuleTo(copy)
        Dim expected As CRule = FullRule(12)
        Assert.Equal(expected.AsXML(), copy.AsXML())
        copy.MonitoredFolderList.Item(0).Name = "Changed"
        Assert.Equal("Inbox", expected.MonitoredFolderList.Item(0).Name)
    End Sub

    <Fact>
    Public Sub CheckPrinterSetupWritesThePageSettingsFileThatThePrintsRead()
        Dim settings As New CPrinterSettings
        Dim fileName As String = CPrinterSettings.SettingsFileName("PDF")
        GlobalShared.MyDeleteFile(YSUtil_GetAppDataFolder(False) & fileName)
        ' CheckPrinterSetup creates the PDF page settings file. Editing it to landscape with a
        ' left margin of 40 then shows that ReadPageSettings takes its values from that file.
        settings.CheckPrinterSetup("PDF")
        Dim saved As String = YSUtil_GetAppDataFolder(False) & fileName
        Assert.True(File.Exists(saved))
        File.WriteAllText(saved, File.ReadAllText(saved).Replace("<Landscape>false</Landscape>", "<Landscape>true</Landscape>").Replace("<MarginLeft>100</MarginLeft>", "<MarginLeft>40</MarginLeft>"))
        Dim read = CPrinterSettings.ReadPageSettings("PageSettings - " & YSUtil_MakeValidFileName("PDF") & ".xml")
        Assert.Equal("PDF", read.PrinterSettings.PrinterName)
        Assert.True(read.Landscape)
        Assert.Equal(40, read.Margins.Left)
        ' A page settings file that is there already is left as it is.
        settings.CheckPrinterSetup("PDF")
        Assert.True(CPrinterSettings.ReadPageSettings("PageSettings - " & YSUtil_MakeValidFileName("PDF") & ".xml").Landscape)
    End Sub

End Class
