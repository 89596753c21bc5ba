''' <summary>
''' The rules backed up to a chosen file and restored from one.
''' </summary>
Public Class BackupRestoreTests

    ''' <summary>
    ''' One test walks backup and restore in order. It saves two rules as the active set and backs
    ''' them up through the page. It then replaces the active set with one other rule and restores
    ''' from the backup. Last, it tries a file that holds no rules and checks that the active set is
    ''' left at two rules.
    ''' </summary>
    <Fact>
    Public Sub BackupWritesTheRulesAndRestoreMakesAFileTheActiveRuleSet()
        UiThread.Run(
            Sub()
                Using session As New PageSession
                    Dim rules As New CRules
                    rules.Add(New CRule With {.RuleId = 1, .Tag = "Kept rule"})
                    rules.Add(New CRule With {.RuleId = 2, .Tag = "Second rule"})
                    ' Save("") writes the active rule set, which session.Rules() reads back with
                    ' Load(""). It runs before session.Open, so the page starts with these two
                    ' rules.
                    Assert.True(rules.Save(""))
                    session.Open()

                    ' A new Guid in the name gives each run its own backup file in the temp
                    ' folder.
                    Dim backup As String = Path.Combine(Path.GetTempPath(), "backup" & Guid.NewGuid().ToString("N") & ".xml")
                    ' The file dialog that cmdBackup opens gets the path typed in, and then Save
                    ' is pressed.
                    Using dialogs As New Dialogs(ChooseFile(backup, "Save"))
                        PageSession.Click(session.Find(Of Control)("cmdBackup"))
                    End Using
                    Dim saved As New CRules
                    Assert.True(saved.Load(backup))
                    Assert.Equal(2, saved.Count)
                    Assert.Contains("Successfully backed up 2 Auto Print Pro rules", File.ReadAllText(CLog.LogFileName))

                    ' The active set now holds one rule tagged "Other rule". After the restore, a
                    ' first tag of "Kept rule" and a count of 2 show that the backup replaced this
                    ' set.
                    rules = New CRules
                    rules.Add(New CRule With {.RuleId = 1, .Tag = "Other rule"})
                    Assert.True(rules.Save(""))
                    ' The two answers are used in order: first the Open file dialog, then OK on
                    ' the message box that the restore shows. Said.Last() is that box's text.
                    Using dialogs As New Dialogs(ChooseFile(backup, "Open"), Press("OK"))
                        PageSession.Click(session.Find(Of Control)("cmdRestore"))
                        Assert.Equal("Successfully restored 2 rules.", dialogs.Said.Last())
                    End Using
                    Assert.Equal("Kept rule", session.Rules().Item(0).Tag)
                    Assert.Equal(2, session.Rules().Count)

                    ' This well-formed XML holds no rules. Restoring it must show the warning and
                    ' leave the active set at the two restored rules.
                    Dim notRules As String = Path.Combine(Path.GetTempPath(), "notes" & Guid.NewGuid().ToString("N") & ".xml")
                    File.WriteAllText(notRules, "<notes />")
                    Using dialogs As New Dialogs(ChooseFile(notRules, "Open"), Press("OK"))
                        PageSession.Click(session.Find(Of Control)("cmdRestore"))
                        Assert.Equal("Warning: Could not restore the rules. Please try with a different file.", dialogs.Said.Last())
                    End Using
                    Assert.Equal(2, session.Rules().Count)
                End Using
            End Sub)
    End Sub

End Class
