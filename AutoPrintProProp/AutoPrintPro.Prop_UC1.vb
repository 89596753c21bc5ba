' Provides the AutoPrintPro options page as a COM-creatable user control that a host drives
' through IModulePropAPI. SetHost supplies a late-bound host object, the Load handler fills the
' controls from per-user settings, and Apply writes them back. Every change handler goes through
' SetDirty, which notifies the host and makes both Print Now buttons refuse to run until Apply
' clears the flag. The rule buttons load the shared rule set, find or create a rule by its tag,
' edit it in frmEditRule and save it. Print Now walks the chosen Outlook folders, and a second
' path prints .msg and .eml files from a disk folder; both use a stored rule and a shared
' m_keepGoing flag that the cancel buttons clear.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports Microsoft.Win32.Registry
Imports AutoPrintPro.AutoPrintProShared
Imports Redemption
Imports ElnetoInterfaceEngine
Imports ElnetoShared.CYSUtil


''' <summary>
''' ProgId registers the control for COM creation under UC1_NET.UC1; the host reaches it through the
''' IModulePropAPI members and through SendPropMessage.
''' </summary>
<ProgId("UC1_NET.UC1")> Public Class UC1
    Implements ElnetoInterfaceEngine.IModulePropAPI

    Const HKEY_CURRENT_USER = &H80000001
    ''' <summary>
    ''' Late-bound host set by SetHost; the code calls OutlookApplication, OnStatusChange and
    ''' SetHotHelp on it, so a host must expose those members. Several click handlers read
    ''' m_host.OutlookApplication without a Nothing check, so SetHost has to run before the user can
    ''' click them.
    ''' </summary>
    Private m_host As Object
    ''' <summary>
    ''' Set by SetDirty and cleared by Apply and at the end of the Load handler; while True both
    ''' Print Now buttons only show a message instead of printing.
    ''' </summary>
    Private m_isDirty As Boolean
    ''' <summary>
    ''' True only during the Load handler, so change events raised while LoadValues fills the
    ''' controls do not mark the page dirty.
    ''' </summary>
    Private m_initializing As Boolean
    ''' <summary>
    ''' Name of the control whose help was last sent to the host; HandleMouseMove compares against
    ''' it so a stream of MouseMove events over one control sends its help once.
    ''' </summary>
    Private m_lastHotHelp As String
    ''' <summary>
    ''' Passed to the host with every help update; RefreshErrorState resets it, and nothing in this
    ''' class assigns any other value.
    ''' </summary>
    Private m_errorState As String
    ''' <summary>
    ''' Maps control names to help text; built by LoadHelpText and read by HandleMouseMove.
    ''' </summary>
    Private m_helpTexts As Dictionary(Of String, String)
    ''' <summary>
    ''' Language table keyed by numeric string ids, filled at load and read for captions, help texts
    ''' and message boxes.
    ''' </summary>
    Private m_langStrings As Dictionary(Of String, String)
    ''' <summary>
    ''' Folders chosen for Print Now, keyed by entry ID and store ID joined with a colon; created in
    ''' the Load handler, filled from the registry, rewritten by the folder pickers and walked by
    ''' PrintNow.
    ''' </summary>
    Private m_synchronizeFolderList As Dictionary(Of String, ElnetoShared.CFolder)
    ''' <summary>
    ''' Outlook application object created on first use by PrintNow or PrintMSGNow and kept for
    ''' later runs.
    ''' </summary>
    Private m_olApp As Microsoft.Office.Interop.Outlook.Application
    Private m_rdoSession As Redemption.RDOSession
    ''' <summary>
    ''' Disk folder last chosen in the MSG directory dialog.
    ''' </summary>
    Private m_MsgSourceFolder As String
    ''' <summary>
    ''' Cooperative cancel flag: each print loop sets it True when it starts and the cancel buttons
    ''' set it False. Because the loops call DoEvents, cancel clicks are processed between items and
    ''' the loops stop at their next check.
    ''' </summary>
    Private m_keepGoing As Boolean

    Private Declare Function GetForegroundWindow Lib "user32" () As Integer
    Private Declare Function GetLongPathName Lib "kernel32" Alias "GetLongPathNameA" (ByVal lpszShortPath As String, ByVal lpszLongPath As String, ByVal cchBuffer As Integer) As Integer


    ''' <summary>
    ''' Marks the page changed and notifies the host, but not while initializing, when the flag is
    ''' left untouched. The help and error refresh at the end runs in both cases.
    ''' </summary>
    Private Sub SetDirty()
        If Not m_initializing Then
            m_isDirty = True
            If Not m_host Is Nothing Then
                m_host.OnStatusChange()
            End If
        End If
        RefreshErrorState()
    End Sub

    Private Sub chkPromptBeforePrinting_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPromptBeforePrinting.CheckedChanged
        SetDirty()
    End Sub

    Private Sub chkPrintEmailOnlyOnce_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPrintEmailOnlyOnce.CheckedChanged
        SetDirty()
    End Sub

    Private Sub txtTimerGranularity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetDirty()
    End Sub

    Private Sub txtExceptionsList_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExceptionsList.TextChanged
        SetDirty()
    End Sub

    Private Sub chkPrintEmailOptions_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPrintWithOutlook.CheckedChanged
        SetDirty()
    End Sub

    ''' <summary>
    ''' Opens the rules grid modelessly with the host's Outlook application; clearing the local
    ''' reference does not close the form, which stays open after the handler returns.
    ''' </summary>
    Private Sub cmdShowRules_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShowRules.Click
        Dim vsRulesList As New frmGridRules
        Dim myOutlookApp As Microsoft.Office.Interop.Outlook.Application

        myOutlookApp = m_host.OutlookApplication
        vsRulesList.OutlookApplication = myOutlookApp
        vsRulesList.Show()
        vsRulesList = Nothing
    End Sub

    ''' <summary>
    ''' Edits the rule tagged for the Print Unread Items toolbar button, creating it with defaults
    ''' when the loaded set has none. The tag string is the lookup key, so it must match exactly
    ''' what any code searching by tag uses. Nothing is shown or saved when the rule set fails to
    ''' load.
    ''' </summary>
    Private Sub cmdEditToolbarButtonPrintUnreadItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEditToolbarButtonPrintUnreadItems.Click
        On Error GoTo ErrorHandler

        Me.Cursor = Cursors.WaitCursor

        Dim MyRules As New AutoPrintPro.AutoPrintProShared.CRules
        Dim rule As CRule
        Dim newRuleFlag As Boolean
        Dim editForm As frmEditRule
        Dim myResponse As System.Windows.Forms.DialogResult

        'load all the rules
        If MyRules.Load("") Then

            ' Reset before the dialog opens so that only a save request made during this dialog
            ' counts in the check after it.
            GlobalToProp.m_YesSaveWanted = False

            newRuleFlag = False

            'find specified rule
            rule = MyRules.FindByTag("Print Unread Items (toolbar button)")

            If rule Is Nothing Then
                rule = New CRule
                rule.Tag = "Print Unread Items (toolbar button)"
                ' New ids follow the current count; for example, a set holding 4 rules gives the
                ' new rule id 5.
                rule.RuleId = MyRules.Count + 1
                rule.Enabled = True
                rule.SettingsPrinterName = GlobalToProp.DefaultPrinterName()
                rule.WhatToPrintEmailWanted = True
                rule.WhatToPrintAttachmentsWanted = True
                rule.ConditionTypeAllWanted = True
                rule.WhatToPrintAttachmentsFilter = "*.*"
                newRuleFlag = True
            End If

            editForm = New frmEditRule
            editForm.Rule = rule
            editForm.RuleIsNew = newRuleFlag
            editForm.OutlookApplication = m_host.OutlookApplication

            ' The rule is saved when the dialog returns OK or when the shared flag was set while
            ' it was open, so a save requested through that flag counts even if the dialog closed
            ' another way.
            myResponse = editForm.ShowDialog
            If myResponse = Windows.Forms.DialogResult.OK Or GlobalToProp.m_YesSaveWanted Then
                ' Tag is written again so the saved rule keeps its lookup key whatever the form
                ' did to the property.
                rule.Tag = "Print Unread Items (toolbar button)"
                ' Only a new rule is added, which keeps a second copy of an existing tag out of
                ' the set.
                If newRuleFlag Then MyRules.Add(rule)
                MyRules.Save("")
            End If
            rule = Nothing
        End If
        MyRules = Nothing

        Me.Cursor = Cursors.Arrow
        Exit Sub
ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, vbOKOnly, "AutoPrintPro.cmdEditToolbarButtonPrintUnreadItems.Click")
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same flow as the Print Unread Items handler, but a new rule gets only a tag, an id and the
    ''' Enabled flag. Printer, what-to-print and condition settings are left at the CRule defaults
    ''' for the user to fill in on the form.
    ''' </summary>
    Private Sub cmdEditToolbarButtonRetryPrinting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditToolbarButtonRetryPrinting.Click
        On Error GoTo ErrorHandler

        Me.Cursor = Cursors.WaitCursor

        Dim MyRules As New AutoPrintPro.AutoPrintProShared.CRules
        Dim rule As CRule
        Dim newRuleFlag As Boolean
        Dim editForm As frmEditRule
        Dim myResponse As System.Windows.Forms.DialogResult

        'load all the rules
        If MyRules.Load("") Then

            newRuleFlag = False

            GlobalToProp.m_YesSaveWanted = False

            'find specified rule
            rule = MyRules.FindByTag("Retry Printing (toolbar button)")

            If rule Is Nothing Then
                rule = New CRule
                rule.Tag = "Retry Printing (toolbar button)"
                rule.RuleId = MyRules.Count + 1
                rule.Enabled = True
                newRuleFlag = True
            End If

            editForm = New frmEditRule
            editForm.Rule = rule
            editForm.RuleIsNew = newRuleFlag
            editForm.OutlookApplication = m_host.OutlookApplication

            myResponse = editForm.ShowDialog
            If myResponse = Windows.Forms.DialogResult.OK Or GlobalToProp.m_YesSaveWanted Then
                rule.Tag = "Retry Printing (toolbar button)"
                If newRuleFlag Then MyRules.Add(rule)
                MyRules.Save("")
            End If
            rule = Nothing
        End If
        MyRules = Nothing

        Me.Cursor = Cursors.Arrow
        Exit Sub
ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, vbOKOnly, "AutoPrintPro.cmdEditToolbarButtonRetryPrinting.Click")
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Same flow for the Print Emails toolbar button; a new rule prints the email body only, with
    ''' attachment printing off.
    ''' </summary>
    Private Sub CmdEditToolbarButtonEmailPrinting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditToolbarButtonEmailPrinting.Click
        On Error GoTo ErrorHandler

        Me.Cursor = Cursors.WaitCursor

        Dim MyRules As New AutoPrintPro.AutoPrintProShared.CRules
        Dim rule As CRule
        Dim newRuleFlag As Boolean
        Dim editForm As frmEditRule
        Dim myResponse As System.Windows.Forms.DialogResult

        'load all the rules
        If MyRules.Load("") Then

            GlobalToProp.m_YesSaveWanted = False

            newRuleFlag = False

            'find specified rule
            rule = MyRules.FindByTag("Print Emails (toolbar button)")

            If rule Is Nothing Then
                rule = New CRule
                rule.Tag = "Print Emails (toolbar button)"
                rule.RuleId = MyRules.Count + 1
                rule.Enabled = True
                rule.SettingsPrinterName = GlobalToProp.DefaultPrinterName()
                rule.WhatToPrintEmailWanted = True
                rule.WhatToPrintAttachmentsWanted = False
                rule.ConditionTypeAllWanted = True
                rule.WhatToPrintAttachmentsFilter = "*.*"
                newRuleFlag = True
            End If

            editForm = New frmEditRule
            editForm.Rule = rule
            editForm.RuleIsNew = newRuleFlag
            editForm.OutlookApplication = m_host.OutlookApplication

            myResponse = editForm.ShowDialog
            If myResponse = Windows.Forms.DialogResult.OK Or GlobalToProp.m_YesSaveWanted Then
                rule.Tag = "Print Emails (toolbar button)"
                If newRuleFlag Then MyRules.Add(rule)
                MyRules.Save("")
            End If
            rule = Nothing
        End If
        MyRules = Nothing

        Me.Cursor = Cursors.Arrow
        Exit Sub
ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, vbOKOnly, "AutoPrintPro.cmdEditToolbarButtonPrintUnreadItems.Click")
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same flow for the Print Both toolbar button; a new rule prints the email and every
    ''' attachment matching *.*, the same defaults the Print Unread Items button uses.
    ''' </summary>
    Private Sub CmdEditToolbarButtonBothPrinting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditToolbarButtonBothPrinting.Click
        On Error GoTo ErrorHandler

        Me.Cursor = Cursors.WaitCursor

        Dim MyRules As New AutoPrintPro.AutoPrintProShared.CRules
        Dim rule As CRule
        Dim newRuleFlag As Boolean
        Dim editForm As frmEditRule
        Dim myResponse As System.Windows.Forms.DialogResult

        'load all the rules
        If MyRules.Load("") Then

            GlobalToProp.m_YesSaveWanted = False

            newRuleFlag = False

            'find specified rule
            rule = MyRules.FindByTag("Print Both (toolbar button)")

            If rule Is Nothing Then
                rule = New CRule
                rule.Tag = "Print Both (toolbar button)"
                rule.RuleId = MyRules.Count + 1
                rule.Enabled = True
                rule.SettingsPrinterName = GlobalToProp.DefaultPrinterName()
                rule.WhatToPrintEmailWanted = True
                rule.WhatToPrintAttachmentsWanted = True
                rule.ConditionTypeAllWanted = True
                rule.WhatToPrintAttachmentsFilter = "*.*"
                newRuleFlag = True
            End If

            editForm = New frmEditRule
            editForm.Rule = rule
            editForm.RuleIsNew = newRuleFlag
            editForm.OutlookApplication = m_host.OutlookApplication

            myResponse = editForm.ShowDialog
            If myResponse = Windows.Forms.DialogResult.OK Or GlobalToProp.m_YesSaveWanted Then
                rule.Tag = "Print Both (toolbar button)"
                If newRuleFlag Then MyRules.Add(rule)
                MyRules.Save("")
            End If
            rule = Nothing
        End If
        MyRules = Nothing

        Me.Cursor = Cursors.Arrow
        Exit Sub
ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, vbOKOnly, "AutoPrintPro.cmdEditToolbarButtonPrintUnreadItems.Click")
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same flow for the Print Attachments toolbar button; a new rule turns email printing off and
    ''' prints every attachment.
    ''' </summary>
    Private Sub CmdEditToolbarButtonAttachmentsPrinting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditToolbarButtonAttachmentsPrinting.Click
        On Error GoTo ErrorHandler

        Me.Cursor = Cursors.WaitCursor

        Dim MyRules As New AutoPrintPro.AutoPrintProShared.CRules
        Dim rule As CRule
        Dim newRuleFlag As Boolean
        Dim editForm As frmEditRule
        Dim myResponse As System.Windows.Forms.DialogResult

        'load all the rules
        If MyRules.Load("") Then

            GlobalToProp.m_YesSaveWanted = False

            newRuleFlag = False

            'find specified rule
            rule = MyRules.FindByTag("Print Attachments (toolbar button)")

            If rule Is Nothing Then
                rule = New CRule
                rule.Tag = "Print Attachments (toolbar button)"
                rule.RuleId = MyRules.Count + 1
                rule.Enabled = True
                rule.SettingsPrinterName = GlobalToProp.DefaultPrinterName()
                rule.WhatToPrintEmailWanted = False
                rule.WhatToPrintAttachmentsWanted = True
                rule.ConditionTypeAllWanted = True
                rule.WhatToPrintAttachmentsFilter = "*.*"
                newRuleFlag = True
            End If

            editForm = New frmEditRule
            editForm.Rule = rule
            editForm.RuleIsNew = newRuleFlag
            editForm.OutlookApplication = m_host.OutlookApplication

            myResponse = editForm.ShowDialog
            If myResponse = Windows.Forms.DialogResult.OK Or GlobalToProp.m_YesSaveWanted Then
                rule.Tag = "Print Attachments (toolbar button)"
                If newRuleFlag Then MyRules.Add(rule)
                MyRules.Save("")
            End If
            rule = Nothing
        End If
        MyRules = Nothing

        Me.Cursor = Cursors.Arrow
        Exit Sub
ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, vbOKOnly, "AutoPrintPro.cmdEditToolbarButtonPrintUnreadItems.Click")
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs when the control loads. m_initializing stays True across the whole sequence so events
    ''' raised while values are filled do not set the dirty flag. The language table must be loaded
    ''' first because both the captions and the help dictionary are read from it.
    ''' </summary>
    Private Sub UserControl_Show() Handles MyBase.Load
        m_initializing = True
        YSUtil_SetTheme(Me)
        YSUtil_LoadLanguageStrings(m_langStrings, "AutoPrintPro")
        SetControlsWithLocalStrings()
        LoadHelpText()
        LoadValues()

        ' At this point the host may not be set yet, in which case HandleMouseMove skips the host
        ' call.
        RefreshErrorState()
        'simulate a click so we can get help information
        vsIndexTab1.SelectedIndex = 0
        vsIndexTab1.ScrollToSelectedTab()

        lstPrintNowFolderName.ClearItems()
        ' The dictionary must exist before LoadPrintNowFolders fills it and before
        ' ShowPrintNowFolders lists it.
        m_synchronizeFolderList = New Dictionary(Of String, ElnetoShared.CFolder)

        LoadPrintNowFolders()

        ShowPrintNowFolders()

        ' Cleared after everything is loaded so the page opens unchanged; m_initializing is
        ' dropped only afterwards, so later user edits mark the page dirty again.
        m_isDirty = False
        m_initializing = False
    End Sub

    Private Sub UserControl_Terminate()
        m_host = Nothing
    End Sub
    ''' <summary>
    ''' Reads the saved folder slots into m_synchronizeFolderList: a count, then Name, EntryId and
    ''' StoreId for each index from 0. With no saved count, the default "0" gives an empty loop. The
    ''' dictionary must already exist, which the Load handler ensures. The three progress labels are
    ''' also blanked here.
    ''' </summary>
    Private Sub LoadPrintNowFolders()
        Dim folderCount As Integer
        Dim myFolder As ElnetoShared.CFolder

        Dim i As Integer
        ' GetSetting returns a string that VB converts to Integer here, so a saved count of "3"
        ' reads slots 0, 1 and 2.
        folderCount = GetSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintNowFolderCount", "0")
        For i = 0 To folderCount - 1
            myFolder = New ElnetoShared.CFolder
            myFolder.Name = GetSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintNowFolderName" & i, "")
            myFolder.EntryId = GetSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintNowFolderEntryId" & i, "")
            myFolder.StoreId = GetSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintNowFolderStoreId" & i, "")
            ' The key joins the entry ID and the store ID. Dictionary.Add throws when a key is
            ' already present, so two saved slots holding the same pair stop this loop, and the
            ' exception leaves LoadPrintNowFolders.
            m_synchronizeFolderList.Add(myFolder.EntryId & ":" & myFolder.StoreId, myFolder)
            myFolder = Nothing
        Next

        lblFolderProgress.Text = ""
        lblMailProgress.Text = ""
        lblMsgProgress.Text = ""
    End Sub

    ''' <summary>
    ''' Rebuilds the list box with one row per folder name, in the dictionary's enumeration order,
    ''' which is also the order the pickers use when they number the slots.
    ''' </summary>
    Private Sub ShowPrintNowFolders()
        'load the list of chosen folders
        lstPrintNowFolderName.ColumnHeaders = False
        lstPrintNowFolderName.ExtendRightColumn = True
        lstPrintNowFolderName.ClearItems()
        For Each entry As KeyValuePair(Of String, ElnetoShared.CFolder) In m_synchronizeFolderList
            lstPrintNowFolderName.AddItem(entry.Value.Name)
        Next
    End Sub

    ''' <summary>
    ''' Backs up the rules. A dated file name in the app data folder is proposed, the user confirms
    ''' or changes it in the save dialog, then the rule set is loaded and saved to the chosen path.
    ''' A cancelled dialog returns an empty string and nothing else happens. Only a successful save
    ''' is logged, with the rule count.
    ''' </summary>
    Private Sub cmdBackup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBackup.Click
        On Error GoTo ErrorHandler

        Dim fName As String
        Dim response As String

        Dim myRules As CRules
        Dim bSucceeded As Boolean
        Dim myCommand As String
        Dim folderPath As String
        Dim myMessage As String

        folderPath = YSUtil_GetAppDataFolder(False)

        ' The proposed name is "AutoPrintPro - Backup - " followed by today's date in yyyy-MM-dd
        ' form and ".xml", appended directly to the folder path.
        fName = folderPath & "AutoPrintPro" & " - Backup - " & DateTime.Today.ToString("yyyy-MM-dd") & ".xml"

        ' The proposed path only seeds the dialog; the returned path is the one the user picked.
        response = SaveAsXML(fName)

        If response <> "" Then
            myRules = New CRules
            bSucceeded = myRules.Load("")
            If Not bSucceeded Then
                MsgBox("Could not load the rules.", , "Auto Print Pro")
            Else
                bSucceeded = myRules.Save(response)
                If Not bSucceeded Then
                    MsgBox("Warning: Could not backup the rules. Please try with a different folder or file name.", , "Auto Print Pro")
                Else
                    myCommand = "cmdBackup.Click"
                    myMessage = "Successfully backed up " & myRules.Count() & " Auto Print Pro rules"
                    WriteToLog(myCommand, myMessage)
                End If
            End If
        End If
        Exit Sub
ErrorHandler:
        myMessage = "Error occurred.  Reason: " & Err.Description
        YSUtil_MsgBox(myMessage, vbOK, "AutoPrintProProp.cmdBackup")
    End Sub

    ''' <summary>
    ''' Shows the save dialog and returns the chosen full path, or an empty string on cancel or
    ''' error. A remembered folder in SaveAsMRUPath takes precedence over the suggested path's
    ''' folder as the starting directory, and a successful choice updates it. LoadFromXML uses the
    ''' same setting, so backup and restore both open where either one was last used.
    ''' </summary>
    Public Function SaveAsXML(ByRef savePath As String) As String
        On Error GoTo ErrorHandler

        Dim filePath As String
        Dim folderPath As String
        Dim fileName As String
        Dim userSelectedFolder As String
        Dim response As System.Windows.Forms.DialogResult

        SaveAsXML = ""

        userSelectedFolder = GetSetting(YSUtil_GetAppTitle, "AutoPrintPro", "SaveAsMRUPath", "")

        folderPath = System.IO.Path.GetDirectoryName(savePath)
        fileName = System.IO.Path.GetFileName(savePath)

        ' With AddExtension and DefaultExt xml, a name typed without an extension gets one; for
        ' example, rules becomes rules.xml.
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.AutoUpgradeEnabled = True
        SaveFileDialog1.CheckPathExists = True
        SaveFileDialog1.DefaultExt = "xml"
        SaveFileDialog1.FileName = fileName
        SaveFileDialog1.Filter = "All Files (*.xml)|*.xml"
        SaveFileDialog1.Title = "Choose where to save the backup file"
        If userSelectedFolder <> "" Then
            SaveFileDialog1.InitialDirectory = userSelectedFolder
        Else
            SaveFileDialog1.InitialDirectory = folderPath
        End If

        response = SaveFileDialog1.ShowDialog()
        If response = System.Windows.Forms.DialogResult.OK Then
            SaveAsXML = SaveFileDialog1.FileName
            userSelectedFolder = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
            SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "SaveAsMRUPath", userSelectedFolder)
        End If

        Exit Function
ErrorHandler:
        SaveAsXML = ""
        MsgBox("Error occurred.  Reason: " & Err.Description, , "AutoPrintProProp.SaveAsXML")
    End Function

    ''' <summary>
    ''' Restores rules from a user-chosen XML file. The file is loaded into a fresh CRules and saved
    ''' with the same Save("") call the edit handlers use. The request is logged before loading, and
    ''' if the load fails nothing is saved. The outcome is reported in a message box, not in the
    ''' log.
    ''' </summary>
    Private Sub cmdRestore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRestore.Click
        On Error GoTo ErrorHandler

        Dim fName As String
        Dim response As Boolean

        Dim myRules As CRules
        Dim folderPath As String
        Dim myCommand As String
        Dim myMessage As String

        folderPath = YSUtil_GetAppDataFolder(False)

        ' The suggested name only seeds the open dialog; AutoPrintProRules.xml is preselected, and
        ' the app data folder is the starting directory unless a remembered folder overrides it.
        fName = LoadFromXML(folderPath & "AutoPrintProRules.xml")
        If fName <> "" Then
            myCommand = "RibbonButtonRestore"
            myMessage = "Restore requested of " & fName
            WriteToLog(myCommand, myMessage)
            myRules = New CRules
            response = myRules.Load(fName)
            If response Then
                response = myRules.Save("")
                If Not response Then
                    MsgBox("Could not save the rules.", , "Auto Print Pro")
                Else
                    MsgBox("Successfully restored " & myRules.Count() & " rules.", , "Auto Print Pro")
                End If
            Else
                MsgBox("Warning: Could not restore the rules. Please try with a different file.", , "Auto Print Pro")
            End If
        End If

        Exit Sub
ErrorHandler:
        myMessage = "Error occurred.  Reason: " & Err.Description
        YSUtil_MsgBox(myMessage, vbOK, "TEO.RibbonButtonRestore")
    End Sub

    ''' <summary>
    ''' Open-dialog counterpart of SaveAsXML: it returns the chosen file path, or an empty string on
    ''' cancel or error, and records the chosen file's folder as SaveAsMRUPath.
    ''' </summary>
    Public Function LoadFromXML(ByVal suggestedPath As String) As String
        On Error GoTo ErrorHandler

        Dim fileName As String
        Dim folderPath As String
        Dim userSelectedFolder As String
        Dim response As System.Windows.Forms.DialogResult

        LoadFromXML = ""

        userSelectedFolder = GetSetting(YSUtil_GetAppTitle, "AutoPrintPro", "SaveAsMRUPath", "")

        folderPath = System.IO.Path.GetDirectoryName(suggestedPath)
        fileName = System.IO.Path.GetFileName(suggestedPath)

        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.AutoUpgradeEnabled = True
        OpenFileDialog1.CheckPathExists = True
        OpenFileDialog1.DefaultExt = "xml"
        OpenFileDialog1.FileName = fileName
        OpenFileDialog1.Filter = "All Files (*.xml)|*.xml"
        OpenFileDialog1.Title = "Choose the backup rules file to restore"
        If userSelectedFolder <> "" Then
            OpenFileDialog1.InitialDirectory = userSelectedFolder
        Else
            OpenFileDialog1.InitialDirectory = folderPath
        End If

        response = OpenFileDialog1.ShowDialog()
        If response = System.Windows.Forms.DialogResult.OK Then
            LoadFromXML = OpenFileDialog1.FileName
            userSelectedFolder = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "SaveAsMRUPath", userSelectedFolder)
        End If

        Exit Function
ErrorHandler:
        LoadFromXML = ""
        MsgBox("Error occurred.  Reason: " & Err.Description, , "TEO.LoadFromXML")
    End Function

#Region "IModulePropAPI implementations"

    ''' <summary>
    ''' Stores the host; until this runs, the host calls in SetDirty and HandleMouseMove are skipped
    ''' because both test for Nothing.
    ''' </summary>
    Public Sub SetHost(ByRef theHost As Object) Implements IModulePropAPI.SetHost
        m_host = theHost
    End Sub

    ''' <summary>
    ''' Read by the host; True from the first user change after loading until Apply runs.
    ''' </summary>
    Public ReadOnly Property Dirty() As Boolean Implements IModulePropAPI.Dirty
        Get
            Return m_isDirty
        End Get
    End Property

    ''' <summary>
    ''' Sets Enabled through late binding on each control in the top-level Controls collection;
    ''' controls nested inside group boxes or tab pages follow their container's state instead of
    ''' being set one by one.
    ''' </summary>
    Public WriteOnly Property Enabled() As Boolean Implements IModulePropAPI.Enabled
        Set(ByVal Value As Boolean)
            ' enable/disable all controls
            Dim aControl As Object

            For Each aControl In Me.Controls
                aControl.Enabled = Value
            Next

            If Value = True Then
            Else
            End If
        End Set
    End Property

    ''' <summary>
    ''' Writes the option controls to the per-user settings and clears the dirty flag, which lets
    ''' both Print Now buttons run again. The folder list is not written here, because the folder
    ''' pickers save it as soon as a choice is made. Check boxes are stored as "True"/"False" text,
    ''' and the Outlook check box as its CheckState number, for example "1" for Checked.
    ''' </summary>
    Public Sub Apply() Implements IModulePropAPI.Apply
        SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PromptBeforeFolderPrintingWanted", chkPromptBeforePrinting.Checked.ToString)
        SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintEachEmailOnlyOnceWanted", chkPrintEmailOnlyOnce.Checked.ToString)
        SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "ExceptionsList", txtExceptionsList.Text)
        SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintWithOutlook", chkPrintWithOutlook.CheckState)

        Dim tempPath As String
        ' TempPath is recomputed and saved on every Apply, replacing any value LoadValues stored
        ' earlier.
        tempPath = YSUtil_GetTempFolderPath()
        SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "TempPath", tempPath)

        m_isDirty = False
    End Sub

    ''' <summary>
    ''' Fills the controls from the saved settings, with defaults for values never saved: prompt
    ''' before printing on, print once off, empty exceptions, Outlook printing unchecked. Strings
    ''' are converted implicitly, so "True" checks a box and "1" sets CheckState to Checked; a value
    ''' that cannot convert raises an error that goes to the handler below.
    ''' </summary>
    Public Sub LoadValues() Implements IModulePropAPI.LoadValues
        On Error GoTo LoadValues_Error


        chkPromptBeforePrinting.Checked = GetSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PromptBeforeFolderPrintingWanted", "True")
        chkPrintEmailOnlyOnce.Checked = GetSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintEachEmailOnlyOnceWanted", "False")
        txtExceptionsList.Text = GetSetting(YSUtil_GetAppTitle, "AutoPrintPro", "ExceptionsList", "")
        chkPrintWithOutlook.CheckState = GetSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintWithOutlook", 0)

        vsIndexTab1.SelectedIndex = 0

        Dim tempPath As String
        ' "Not Found" acts as a sentinel default; when it comes back, the temp folder path is
        ' computed and saved so later reads find it.
        tempPath = GetSetting(YSUtil_GetAppTitle, "AutoPrintPro", "TempPath", "Not Found")
        If tempPath = "Not Found" Then
50:         tempPath = YSUtil_GetTempFolderPath()
            SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "TempPath", tempPath)
        End If

52:     Exit Sub
LoadValues_Error:
        ' Erl reports the most recent numbered label passed before the error, or 0 if none had
        ' been reached yet.
        YSUtil_MsgBox("Error occurred at line " & Erl() & ".  Reason: " & Err.Description, vbOKOnly, "AutoPrintPro.LoadValues")
    End Sub

#End Region

    ''' <summary>
    ''' ResetHelpText is the only message acted on here: it forgets the last hot-help control so the
    ''' next mouse move sends its help again. Every message, known or not, returns "ok".
    ''' </summary>
    Public Function SendPropMessage(ByRef theMessage As String, ByRef theData As String) As String
        If theMessage = "ResetHelpText" Then m_lastHotHelp = ""
        Return "ok"
    End Function

#Region "set help text"

    ''' <summary>
    ''' Clears the error state and pushes it, with an empty help text, to the host through
    ''' HandleMouseMove's empty-name branch.
    ''' </summary>
    Private Sub RefreshErrorState()
        m_errorState = ""
        HandleMouseMove("")
    End Sub

    ''' <summary>
    ''' An empty name always sends empty help and forgets the last control. A non-empty name sends
    ''' help only when it differs from the last one; for example, three moves over txtExceptionsList
    ''' send one update, and a move to cmdBackup then sends another. Nothing is sent while no host
    ''' is set.
    ''' </summary>
    Private Sub HandleMouseMove(ByRef theControlName As String)
        Dim helpString As String

        helpString = ""

        If m_host Is Nothing = False Then
            If theControlName = "" Then
                m_lastHotHelp = ""
                m_host.SetHotHelp(helpString, m_errorState)
            Else
                If m_lastHotHelp <> theControlName Then
                    m_lastHotHelp = theControlName
                    helpString = ElnetoShared.CYSUtil.YSUtil_GetHelpForControl(m_helpTexts, theControlName)
                    m_host.SetHotHelp(helpString, m_errorState)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets the tab and group captions from the language table; it expects at least three tab
    ''' pages, because page index 2 is read.
    ''' </summary>
    Private Sub SetControlsWithLocalStrings()
        vsIndexTab1.TabPages.Item(0).Text = YSUtil_GetHelpForControl(m_langStrings, "102")
        vsIndexTab1.TabPages.Item(1).Text = YSUtil_GetHelpForControl(m_langStrings, "104")
        vsIndexTab1.TabPages.Item(2).Text = YSUtil_GetHelpForControl(m_langStrings, "106")

        GroupExceptions.Text = YSUtil_GetHelpForControl(m_langStrings, "130")
        lblExceptionInstructions.Text = YSUtil_GetHelpForControl(m_langStrings, "132")
        lblExceptionsList.Text = YSUtil_GetHelpForControl(m_langStrings, "134")

        grpPrintEmailOptions.Text = YSUtil_GetHelpForControl(m_langStrings, "136")
        lblPrintEmailOptions.Text = YSUtil_GetHelpForControl(m_langStrings, "138")
        chkPrintWithOutlook.Text = YSUtil_GetHelpForControl(m_langStrings, "140")

    End Sub

    ''' <summary>
    ''' Builds the help dictionary from control names. Dictionary.Add throws on a repeated key, so
    ''' each control can appear only once. It reads m_langStrings, so it must run after the language
    ''' strings are loaded.
    ''' </summary>
    Private Sub LoadHelpText()
        m_helpTexts = New Dictionary(Of String, String)
        m_helpTexts.Add(GroupExceptions.Name, YSUtil_GetHelpForControl(m_langStrings, "200"))
        m_helpTexts.Add(grpPrintEmailOptions.Name, YSUtil_GetHelpForControl(m_langStrings, "200"))
        m_helpTexts.Add(chkPrintEmailOnlyOnce.Name, YSUtil_GetHelpForControl(m_langStrings, "200"))
        m_helpTexts.Add(cmdShowRules.Name, YSUtil_GetHelpForControl(m_langStrings, "228"))

        m_helpTexts.Add(cmdBackup.Name, YSUtil_GetHelpForControl(m_langStrings, "200"))
        m_helpTexts.Add(cmdRestore.Name, YSUtil_GetHelpForControl(m_langStrings, "200"))

        m_helpTexts.Add(chkPromptBeforePrinting.Name, YSUtil_GetHelpForControl(m_langStrings, "230"))
        m_helpTexts.Add(cmdEditToolbarButtonPrintUnreadItems.Name, YSUtil_GetHelpForControl(m_langStrings, "200"))
        m_helpTexts.Add(cmdEditToolbarButtonRetryPrinting.Name, YSUtil_GetHelpForControl(m_langStrings, "200"))

        m_helpTexts.Add(txtExceptionsList.Name, YSUtil_GetHelpForControl(m_langStrings, "200"))
        m_helpTexts.Add(chkPrintWithOutlook.Name, YSUtil_GetHelpForControl(m_langStrings, "200"))
    End Sub

    ''' <summary>
    ''' Writes one log line under the source name AutoPrintPro.Prop, with the caller's label and
    ''' text.
    ''' </summary>
    Private Sub WriteToLog(ByRef functionName As String, ByRef msg As String)
        Dim LogApi As New ElnetoShared.CLog
        LogApi.SaveMessage("AutoPrintPro.Prop", functionName, msg, False)
        LogApi = Nothing
    End Sub

    ''' <summary>
    ''' The MouseMove handlers below each pass their own control's Name, which matches the keys
    ''' LoadHelpText used, so help lookup depends on the designer names staying the same in both
    ''' places.
    ''' </summary>
    Private Sub GroupExceptions_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupExceptions.MouseMove
        HandleMouseMove(GroupExceptions.Name)
    End Sub

    Private Sub grpPrintEmailOptions_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grpPrintEmailOptions.MouseMove
        HandleMouseMove(grpPrintEmailOptions.Name)
    End Sub


    Private Sub chkPrintEmailOnlyOnce_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkPrintEmailOnlyOnce.MouseMove
        HandleMouseMove(chkPrintEmailOnlyOnce.Name)
    End Sub

    Private Sub cmdShowRules_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdShowRules.MouseMove
        HandleMouseMove(cmdShowRules.Name)
    End Sub

    Private Sub cmdBackup_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdBackup.MouseMove
        HandleMouseMove(cmdBackup.Name)
    End Sub

    Private Sub cmdRestore_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdRestore.MouseMove
        HandleMouseMove(cmdRestore.Name)
    End Sub

    Private Sub chkPromptBeforePrinting_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkPromptBeforePrinting.MouseMove
        HandleMouseMove(chkPromptBeforePrinting.Name)
    End Sub

    Private Sub cmdEditToolbarButtonPrintUnreadItems_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdEditToolbarButtonPrintUnreadItems.MouseMove
        HandleMouseMove(cmdEditToolbarButtonPrintUnreadItems.Name)
    End Sub
    Private Sub cmdEditToolbarButtonRetryPrinting_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdEditToolbarButtonRetryPrinting.MouseMove
        HandleMouseMove(cmdEditToolbarButtonRetryPrinting.Name)
    End Sub

    Private Sub txtExceptionsList_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtExceptionsList.MouseMove
        HandleMouseMove(txtExceptionsList.Name)
    End Sub

    Private Sub chkPrintWithOutlook_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkPrintWithOutlook.MouseMove
        HandleMouseMove(chkPrintWithOutlook.Name)
    End Sub

#End Region

#Region "Print Now Code"
    ''' <summary>
    ''' Refuses to print while the page has unapplied changes, including a fresh folder choice,
    ''' because the pickers call SetDirty. Otherwise it tells the engine queue the module is busy,
    ''' runs PrintNow and reports ready. PrintNow traps its own errors, so the Ready message is sent
    ''' after a failed run as well.
    ''' </summary>
    Private Sub cmdPrintNow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintNow.Click
        Dim msgText As String
        Dim errString As String

        If m_isDirty Then
            msgText = YSUtil_GetHelpForControl(m_langStrings, "174")
            MsgBox(msgText, , "Auto Print Pro")
        Else
            GlobalShared.m_engine.YSSendMessageToModule("EngineQueue", "AutoPrintPro; Status:Busy")
            PrintNow()
            GlobalShared.m_engine.YSSendMessageToModule("EngineQueue", "AutoPrintPro; Status:Ready")
        End If

    End Sub

    ''' <summary>
    ''' Opens the folder picker in single-select mode with the current list. After a True result,
    ''' whatever m_synchronizeFolderList then holds is written to the registry slots and listed, and
    ''' the page is marked dirty, which blocks Print Now until Apply. On a False result nothing is
    ''' saved or redrawn.
    ''' </summary>
    Private Sub cmdPrintNowChooseSingleFolder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintNowChooseSingleFolder.Click
        On Error GoTo ErrorHandler

        Dim myOutlookApp As Microsoft.Office.Interop.Outlook.Application
        Dim folderName As String
        Dim entryId As String
        Dim storeId As String

        Dim myFolder As ElnetoShared.CFolder
        Dim response As Boolean

        myOutlookApp = m_host.OutlookApplication

        Dim helpText As String
        Dim folderAPI As New ElnetoShared.CExtendedMAPIProperties

        helpText = YSUtil_GetHelpForControl(m_langStrings, "72")
        response = folderAPI.PickOutlookFolders(myOutlookApp, False, m_synchronizeFolderList, helpText, "")
        folderAPI = Nothing

        Dim i As Integer

        If response Then
            lstPrintNowFolderName.ClearItems()
            ' The count is written before the slots. Slots past the new count are left in the
            ' registry but never read back, because LoadPrintNowFolders stops at the count. For
            ' example, going from 5 folders to 3 leaves slots 3 and 4 behind.
            SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintNowFolderCount", m_synchronizeFolderList.Count.ToString)

            i = 0
            ' Slots are numbered by enumeration order, so slot 0 is the first folder the
            ' dictionary yields.
            For Each entry As KeyValuePair(Of String, ElnetoShared.CFolder) In m_synchronizeFolderList
                folderName = entry.Value.Name
                SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintNowFolderName" & i, folderName)
                entryId = entry.Value.EntryId
                SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintNowFolderEntryId" & i, entryId)
                storeId = entry.Value.StoreId
                SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintNowFolderStoreId" & i, storeId)
                lstPrintNowFolderName.AddItem(folderName)
                i = i + 1
            Next

            SetDirty()
        End If

        myOutlookApp = Nothing
        Exit Sub
ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, vbOKOnly, "AutoPrintPro.PrintNowChooseSingleFolderClick")
    End Sub

    ''' <summary>
    ''' Multi-select version of the folder picker, writing the same registry layout. The folder
    ''' count is logged before and after the picker runs. There is no error handler here, so an
    ''' exception propagates out of the event handler.
    ''' </summary>
    Private Sub cmdPrintNowChooseMultiFolder_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrintNowChooseMultiFolder.Click
        Dim myOutlookApp As Microsoft.Office.Interop.Outlook.Application
        Dim folderName As String
        Dim entryId As String
        Dim storeId As String

        Dim i As Integer
        Dim response As Boolean
        Dim helpText As String
        Dim folderAPI As ElnetoShared.CExtendedMAPIProperties

        WriteToLog("cmdPrintNowChooseMultiFolder.Click", "Picking folders with " & m_synchronizeFolderList.Count & " folders already chosen")

        myOutlookApp = m_host.OutlookApplication

        folderAPI = New ElnetoShared.CExtendedMAPIProperties
        helpText = YSUtil_GetHelpForControl(m_langStrings, "72")
        response = folderAPI.PickOutlookFolders(myOutlookApp, True, m_synchronizeFolderList, helpText, "")
        folderAPI = Nothing

        WriteToLog("cmdPrintNowChooseMultiFolder.Click", "Picking folders with " & m_synchronizeFolderList.Count & " folders already chosen")


        If response Then
            lstPrintNowFolderName.ClearItems()
            ' This uses the same slot layout as the single-folder handler: a count, then Name,
            ' EntryId and StoreId per index from 0. LoadPrintNowFolders reads it back in the same
            ' form.
            SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintNowFolderCount", m_synchronizeFolderList.Count.ToString)
            i = 0
            For Each entry As KeyValuePair(Of String, ElnetoShared.CFolder) In m_synchronizeFolderList
                folderName = entry.Value.Name
                SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintNowFolderName" & i, folderName)
                entryId = entry.Value.EntryId
                SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintNowFolderEntryId" & i, entryId)
                storeId = entry.Value.StoreId
                SaveSetting(YSUtil_GetAppTitle, "AutoPrintPro", "PrintNowFolderStoreId" & i, storeId)
                lstPrintNowFolderName.AddItem(folderName)
                i = i + 1
            Next
            SetDirty()
        End If

        myOutlookApp = Nothing
    End Sub

    ''' <summary>
    ''' Only sets the flag; PrintNow sees it at its next check after DoEvents lets this click run.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        m_keepGoing = False
    End Sub

    ''' <summary>
    ''' Prints every item of each chosen Outlook folder through the rule tagged "Print Now (options
    ''' button)", creating that rule with print-everything defaults on first use. It attaches a
    ''' Redemption session to Outlook's MAPI session, sorts each folder by ReceivedTime, and hands
    ''' each item that is not a StorageItem to CRule.Print, saving the rule set after each one.
    ''' Folders that cannot be opened are logged and skipped. The function returns True when the
    ''' loop ends or is cancelled, and False when no folders are chosen or an error reaches the
    ''' handler.
    ''' </summary>
    Private Function PrintNow() As Boolean
        Dim oNSpace As Microsoft.Office.Interop.Outlook.NameSpace
        Dim olFolder As Microsoft.Office.Interop.Outlook.MAPIFolder
        Dim olFolderItems As Microsoft.Office.Interop.Outlook.Items
        Dim nItems As Integer
        Dim olEntry As Object
        Dim aMailItem As Object
        Dim aRDOSession As RDOSession
        Dim aRDOMail As Redemption.RDOMail
        Dim printStatus As Boolean
        Dim lineNumber As Integer

        Dim j As Integer = 0
        Dim counter As Integer = 0
        Dim total As Integer = 0
        Dim folder As String
        Dim entryId As String
        Dim storeId As String

        Dim errString As String = String.Empty

        On Error GoTo ErrorHandler
        errString = ""
        ' lineNumber is a progress marker reported as LastLineNumber in the error message. It is
        ' also reset to 0 along the way, so it only shows roughly where a failure happened.
        lineNumber = 2
        ' Outlook is started or attached only once; later runs reuse m_olApp.
        If m_olApp Is Nothing Then
            lineNumber = 3
            m_olApp = New Microsoft.Office.Interop.Outlook.Application
        End If

        oNSpace = m_olApp.GetNamespace("MAPI")
        aRDOSession = CreateObject("SSOutlook.SSRDOSession")
        ' Handing the namespace's MAPIOBJECT to the Redemption session makes it share Outlook's
        ' MAPI logon instead of opening its own.
        aRDOSession.MAPIOBJECT = oNSpace.MAPIOBJECT

        Dim rules As CRules
        Dim rule As CRule
        rules = New CRules
        rules.Load("")

        rule = rules.FindByTag("Print Now (options button)")


        If rule Is Nothing Then
            rule = New CRule
            rule.RuleId = rules.Count() + 1
            rule.Tag = "Print Now (options button)"
            rule.Enabled = True
            rule.SettingsPrinterName = GlobalToProp.DefaultPrinterName()
            rule.WhatToPrintEmailWanted = True
            rule.WhatToPrintAttachmentsWanted = True
            rule.WhatToPrintAttachmentsFilter = "*.*"
            rules.Add(rule)
        End If
        ' The last-used time is saved before the folder count is checked, so it is updated even
        ' when the run stops because the folder list is empty.
        rule.DateLastUsed = Now
        rules.Save("")
        WriteToLog("ProcessNow", "Batch Rule: " & rule.AsXML)

        lineNumber = 0
        j = 0

        ' Reset to True at the start so that a cancel from an earlier run does not stop this one.
        m_keepGoing = True
        ' Print Now is disabled for the whole run so DoEvents cannot start a second run inside
        ' this one; the same lines in ErrorHandler restore the buttons on failure.
        cmdPrintNow.Enabled = False
        cmdCancel.Enabled = True

        Dim totalFolders As Integer

        totalFolders = m_synchronizeFolderList.Count
        lineNumber = 24
        ' With no folders, the buttons are restored and the function returns False without
        ' touching any Outlook items.
        If totalFolders = 0 Then
            MsgBox(YSUtil_GetHelpForControl(m_langStrings, "185"), , "Auto Print Pro")
            WriteToLog("ProcessNow", "No Outlook folders chosen")
            cmdPrintNow.Enabled = True
            cmdCancel.Enabled = False
            Return False
        End If

        lineNumber = 26
        oNSpace = m_olApp.GetNamespace("MAPI")

        For Each entry As KeyValuePair(Of String, ElnetoShared.CFolder) In m_synchronizeFolderList
            counter = counter + 1
            folder = entry.Value.Name
            entryId = entry.Value.EntryId
            storeId = entry.Value.StoreId

            lineNumber = 28
            ' olFolder is cleared before the lookup so a folder from the previous pass cannot
            ' survive a failed lookup under Resume Next.
            olFolder = Nothing
            On Error Resume Next
            ' The first lookup uses the entry ID alone; the store ID is tried only when that fails
            ' and a store ID was saved.
            olFolder = oNSpace.GetFolderFromID(entryId)

            If olFolder Is Nothing = True Then
                If storeId <> "" Then
                    olFolder = oNSpace.GetFolderFromID(entryId, storeId)
                End If
                If olFolder Is Nothing = True Then
                    WriteToLog("ProcessNow", "Could not find folder " & folder & ".  Skipping it...")
                End If
            End If

            'if error occurred looking for this folder go onto the next folder
            Err.Clear()
            ' Restores the main handler so that failures while printing go to ErrorHandler instead
            ' of being skipped.
            On Error GoTo ErrorHandler

            lineNumber = 30
            If olFolder Is Nothing = False Then
                'set sort order to receivedtime for all olFolderItems
                lineNumber = 34
                olFolderItems = olFolder.Items
                ' Sorting on ReceivedTime with False for descending makes items print oldest
                ' first; the sort applies to this Items collection, which the loop below indexes.
                olFolderItems.Sort("[ReceivedTime]", False)

                lineNumber = 35
                System.Windows.Forms.Application.DoEvents()

                WriteToLog("PrintNow", "Folder " & counter & " of " & totalFolders & ": " & olFolder.Name)
                lblFolderProgress.Text = "Folder " & counter & " Of " & totalFolders

                'roll through all messages in this folder
                lineNumber = 38
                ' nItems is read once. The loop starts at 1 because Outlook collections are
                ' 1-based; for example, a folder of 12 items is read as items 1 to 12.
                nItems = olFolderItems.Count
                WriteToLog("PrintNow", "Preparing to roll through " & nItems & " items")
                For j = 1 To nItems
                    'grab a reference to the outlook item
                    olEntry = olFolderItems.Item(j)

                    lineNumber = 39
                    lblMailProgress.Text = "Printing item " & j & " of " & olFolderItems.Count
                    lblMailProgress.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    lineNumber = 40
                    WriteToLog("ProcessNow", "Item " & j & " of " & nItems & ": " & olEntry.Subject)

                    'try to print it
                    If OutlookTypeName(olEntry) <> "StorageItem" Then
                        ' Any item whose type name is not StorageItem (a mail item, a meeting
                        ' request, a report) is handed to Redemption as it is.
                        aMailItem = olEntry
                        aRDOMail = aRDOSession.GetRDOObjectFromOutlookObject(aMailItem)
                        printStatus = rule.Print(aRDOSession, GlobalShared.m_engine.olApp, m_langStrings, aRDOMail)

                        ' The rule is stamped and the whole set saved after every printed item, so
                        ' an interrupted run still records its last use.
                        rule.DateModified = Now
                        rule.DateLastUsed = Now
                        rules.Save("")
                        ' total counts items handed to Print; for example, a folder of 10 items
                        ' that includes 2 storage items adds 8.
                        total += 1
                    End If

                    ' Cancel is checked after each item, so the item being printed when Cancel was
                    ' clicked still completes.
                    If Not m_keepGoing Then
                        WriteToLog("PrintNow", "KeepGoing: " & m_keepGoing)
                        Exit For
                    End If

                Next
                WriteToLog("PrintNow", "Completed rolling through " & olFolderItems.Count & " items")
                lineNumber = 62
            End If
            ' This second check stops the outer folder loop after the inner loop exited on cancel.
            If Not m_keepGoing Then Exit For
        Next

        olFolderItems = Nothing
        If m_keepGoing = False Then
            lblMailProgress.Text = "Print Cancel Total = " & total.ToString()
        Else
            lblMailProgress.Text = "Completed Total  = " & total.ToString()
        End If
        olFolder = Nothing
        cmdPrintNow.Enabled = True
        cmdCancel.Enabled = False
        oNSpace = Nothing
        olEntry = Nothing
        olFolderItems = Nothing
        Return True

ErrorHandler:
        cmdPrintNow.Enabled = True
        cmdCancel.Enabled = False
        ' lineNumber in the message shows the last marker reached; for example, 40 means the
        ' failure came while logging or printing an item.
        YSUtil_MsgBox("Error occurred.  LastLineNumber: " & lineNumber & ";  Reason: " & Err.Description, vbOKOnly, "ProcessNow")
    End Function

    ''' <summary>
    ''' Edits the rule PrintNow uses; the tag passed here must match the tag PrintNow looks up
    ''' exactly.
    ''' </summary>
    Private Sub CmdEditRule_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditRule.Click
        EditButtonRule("Print Now (options button)")
    End Sub

    ''' <summary>
    ''' Shared find-or-create-and-edit flow for the options buttons, taking the rule's tag as a
    ''' parameter. A new rule gets print-everything defaults and ConditionTypeAllWanted, and the
    ''' save conditions match the toolbar handlers.
    ''' </summary>
    Private Sub EditButtonRule(ByVal ruleName As String)
        On Error GoTo ErrorHandler
        Dim MyRules As AutoPrintPro.AutoPrintProShared.CRules
        Dim rule As AutoPrintPro.AutoPrintProShared.CRule
        Dim newRuleFlag As Boolean
        Dim editForm As frmEditRule
        Dim myResponse As System.Windows.Forms.DialogResult

        Me.Cursor = Cursors.WaitCursor

        MyRules = New AutoPrintPro.AutoPrintProShared.CRules

        'load all the rules
        If MyRules.Load("") Then
            GlobalToProp.m_YesSaveWanted = False

            newRuleFlag = False

            'find specified rule
            rule = MyRules.FindByTag(ruleName)


            If rule Is Nothing Then
                rule = New CRule
                rule.Tag = ruleName
                rule.RuleId = MyRules.Count + 1
                rule.Enabled = True
                rule.SettingsPrinterName = GlobalToProp.DefaultPrinterName()
                rule.WhatToPrintEmailWanted = True
                rule.WhatToPrintAttachmentsWanted = True
                rule.ConditionTypeAllWanted = True
                rule.WhatToPrintAttachmentsFilter = "*.*"
                newRuleFlag = True
            End If

            editForm = New frmEditRule
            editForm.Rule = rule
            editForm.RuleIsNew = newRuleFlag
            editForm.OutlookApplication = m_host.OutlookApplication

            myResponse = editForm.ShowDialog
            If myResponse = Windows.Forms.DialogResult.OK Or GlobalToProp.m_YesSaveWanted Then
                rule.Tag = ruleName
                If newRuleFlag Then MyRules.Add(rule)
                MyRules.Save("")
            End If
            rule = Nothing
        End If
        MyRules = Nothing

        Me.Cursor = Cursors.Arrow
        Exit Sub
ErrorHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, vbOKOnly, "AutoPrintProProp.EditButtonRule")
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The same requirement holds for the MSG and EML rule: this tag, with no space before the
    ''' parenthesis, is the one PrintMSGNow looks up.
    ''' </summary>
    Private Sub CmdEditMSGRule_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdEditMSGRule.Click
        EditButtonRule("Print Now MSG And EML(options button)")
    End Sub

    ''' <summary>
    ''' Lets the user pick a disk folder, lists its .msg and .eml files through DirectoryScan and
    ''' shows the count; a cancelled dialog leaves the earlier list in place.
    ''' </summary>
    Private Sub CmdPrintNowMSGdirectory_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrintNowMSGdirectory.Click
        'Here is where you will scan the directory for all of the MSG files.  Then you will print each one
        On Error GoTo ErrorHandler
        Dim QtyEmails As Integer
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            m_MsgSourceFolder = FolderBrowserDialog1.SelectedPath
            QtyEmails = DirectoryScan(m_MsgSourceFolder)
            lblMsgProgress.Text = "Total Email Files = " & QtyEmails.ToString()
        End If

        Exit Sub
ErrorHandler:
        YSUtil_MsgBox("Error occurred. Reason: " & Err.Description, vbOKOnly, "CmdPrintNowMSGdirectory_Click")

    End Sub

    ''' <summary>
    ''' Replaces the file list with the full paths of the folder's .msg files followed by its .eml
    ''' files, and returns how many rows the list then holds. Subfolders are not searched. A missing
    ''' folder leaves the list empty and returns 0, and an error returns 0 after a message.
    ''' </summary>
    Public Function DirectoryScan(ByVal FilePath As String) As Integer
        On Error GoTo ErrorHandler

        Dim files() As String
        Dim file As String

        ' Spaces around the path are trimmed before the existence check.
        FilePath = Trim(FilePath)

        'load the list of email files in the directory
        lstPrintNowFileList.ColumnHeaders = False
        lstPrintNowFileList.ExtendRightColumn = True
        lstPrintNowFileList.ClearItems()

        If System.IO.Directory.Exists(FilePath) Then
            files = System.IO.Directory.GetFiles(FilePath, "*.msg")
            For Each file In files
                lstPrintNowFileList.AddItem(file)
            Next

            files = System.IO.Directory.GetFiles(FilePath, "*.eml")
            For Each file In files
                lstPrintNowFileList.AddItem(file)
            Next
        End If

        ' Return exits before the handler label, so the handler runs only on an error.
        Return lstPrintNowFileList.ListCount
ErrorHandler:
        cmdPrintMSGNow.Enabled = True
        cmdMSGCancel.Enabled = False
        YSUtil_MsgBox("Error occurred. Reason: " & Err.Description, vbOKOnly, "DirectoryScan")
        Return 0
    End Function

    ''' <summary>
    ''' Same dirty check and engine busy/ready messages as the Outlook Print Now button, wrapped
    ''' around PrintMSGNow.
    ''' </summary>
    Private Sub CmdPrintMSGNow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrintMSGNow.Click
        Dim msgText As String
        Dim errString As String

        If m_isDirty Then
            msgText = YSUtil_GetHelpForControl(m_langStrings, "174")
            MsgBox(msgText, , "Auto Print Pro")
        Else
            GlobalShared.m_engine.YSSendMessageToModule("EngineQueue", "AutoPrintPro; Status:Busy")
            PrintMSGNow()
            GlobalShared.m_engine.YSSendMessageToModule("EngineQueue", "AutoPrintPro; Status:Ready")
        End If
    End Sub

    ''' <summary>
    ''' Prints each file in the scanned list through the rule tagged "Print Now MSG And EML(options
    ''' button)", creating it on first use. A .msg file is opened directly by Redemption. Any other
    ''' file is treated as EML: it is imported into a temporary MSG copy of the EML.Msg template
    ''' from the application folder, printed, and the copy is deleted. The rule set is saved after
    ''' each file, and the MSG cancel button stops the loop between files.
    ''' </summary>
    Private Function PrintMSGNow() As Boolean
        ' False stays the result unless the loop completes or is cancelled.
        PrintMSGNow = False
        On Error GoTo ErrorHandler

        Dim oNSpace As Microsoft.Office.Interop.Outlook.NameSpace
        Dim olEntry As Object
        Dim aMailItem As Microsoft.Office.Interop.Outlook.MailItem
        Dim aRDOSession As RDOSession
        Dim aRDOMail As Redemption.RDOMail
        Dim printStatus As Boolean

        Dim lineNumber As Integer
        Dim j As Integer

        Dim counter As Integer = 0
        Dim errString As String = String.Empty
        Dim destinationFileName As String = ""

        lineNumber = 2
        If m_olApp Is Nothing Then
            lineNumber = 4
            m_olApp = New Microsoft.Office.Interop.Outlook.Application
        End If

        oNSpace = m_olApp.GetNamespace("MAPI")
        aRDOSession = CreateObject("SSOutlook.SSRDOSession")
        aRDOSession.MAPIOBJECT = oNSpace.MAPIOBJECT

        Dim rules As CRules
        Dim rule As CRule
        rules = New CRules
        rules.Load("")

        rule = rules.FindByTag("Print Now MSG And EML(options button)")

        If rule Is Nothing Then
            rule = New CRule
            rule.RuleId = rules.Count() + 1
            rule.Tag = "Print Now MSG And EML(options button)"
            rule.Enabled = True
            rule.SettingsPrinterName = GlobalToProp.DefaultPrinterName()
            rule.WhatToPrintEmailWanted = True
            rule.WhatToPrintAttachmentsWanted = True
            rule.WhatToPrintAttachmentsFilter = "*.*"
            rules.Add(rule)
        End If
        rule.DateLastUsed = Now
        rules.Save("")
        WriteToLog("ProcessNow", "Batch Rule: " & rule.AsXML)

        lineNumber = 0
        j = 0

        m_keepGoing = True
        ' The MSG print button is disabled for the run so DoEvents cannot start a second run; the
        ' error handler re-enables it.
        cmdPrintMSGNow.Enabled = False
        cmdMSGCancel.Enabled = True

        lineNumber = 6
        System.Windows.Forms.Application.DoEvents()

        lineNumber = 8
        ' The loop reads the list rows, so only the files listed by the last DirectoryScan are
        ' printed, in list order; with an empty list it does nothing and still reports completion.
        For j = 0 To lstPrintNowFileList.ListCount - 1
            WriteToLog("PrintMSGNow", "Preparing to roll through " & lstPrintNowFileList.ListCount & " items")

            lineNumber = 10
            lblMsgProgress.Text = "Printing item " & j + 1 & " of " & lstPrintNowFileList.ListCount.ToString()
            lblMsgProgress.Refresh()
            System.Windows.Forms.Application.DoEvents()
            lineNumber = 12
            ' Column 0 holds the full path that DirectoryScan added.
            Dim filename As String = lstPrintNowFileList.GetItemText(j, 0).ToString()
            Dim fileExtension As String
            fileExtension = System.IO.Path.GetExtension(filename)
            ' Lower-casing sends FILE.MSG down the .msg branch too.
            fileExtension = fileExtension.ToLower()
            Dim rdoMessage As Redemption.RDOMail
            ' Anything other than .msg takes the EML branch; DirectoryScan lists only .msg and
            ' .eml files.
            If fileExtension = ".msg" Then
                rdoMessage = aRDOSession.GetMessageFromMsgFile(lstPrintNowFileList.GetItemText(j, 0).ToString(), False)
                printStatus = rule.Print(aRDOSession, GlobalShared.m_engine.olApp, m_langStrings, rdoMessage)
            Else
                'The problem here is that many eml files don't print correctly or are not read by Redemption correctly. 
                'In order to get around that we are going to bring the file into Redemption with the GetMessageFromMsgFile function.
                'Then, the way Redemption calls functions on that file's tmp file, we can then overwrite the temp file in this
                ' routine with the IMPORT function of Redemption on the eml file.
                ' The temp name is turned into a .msg path so Redemption opens the copy as an MSG
                ' file.
                destinationFileName = YSUtil_GetTempFileName("AutoPrintPro")
                lineNumber = 14
                ' The name from YSUtil_GetTempFileName is deleted before it is reused with a .msg
                ' extension.
                GlobalShared.MyDeleteFile(destinationFileName)
                lineNumber = 16
                ' For example, a name ending in X.tmp becomes X.msg. The template is then copied
                ' to that path, and CopyFile without the overwrite argument throws if the target
                ' exists, which is why the copy is deleted after printing and again in the error
                ' handler.
                destinationFileName = destinationFileName.Replace(".tmp", ".msg")
                'The copy file is so we have an msg file to import the eml file into.
                My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\EML.Msg", destinationFileName)

                ' Opening the copy gives an RDOMail backed by a real MSG file; Import then fills
                ' it with the RFC 822 message parsed from the .eml file.
                rdoMessage = aRDOSession.GetMessageFromMsgFile(destinationFileName, False)
                rdoMessage.Import(filename, Redemption.RedemptionSaveAsType.olRFC822)
                ' The message class is set to IPM.Note so the item is handled as an ordinary mail
                ' message, and the result is saved to the copy before printing.
                rdoMessage.MessageClass = "IPM.Note"
                rdoMessage.Save()

                printStatus = rule.Print(aRDOSession, GlobalShared.m_engine.olApp, m_langStrings, rdoMessage)
                GlobalShared.MyDeleteFile(destinationFileName)
            End If

            ' Stamped and saved after every file, as in PrintNow.
            rule.DateModified = Now
            rule.DateLastUsed = Now
            rules.Save("")

            ' Checked after each file, so the file being printed when Cancel was clicked still
            ' completes.
            If Not m_keepGoing Then
                WriteToLog("PrintMSGNow", "KeepGoing: " & m_keepGoing)
                Exit For
            End If
            lineNumber = 18
        Next
        WriteToLog("PrintMSGNow", "Completed rolling through " & lstPrintNowFileList.ListCount.ToString() & " items")

        If m_keepGoing = False Then
            lblMsgProgress.Text = "Print Cancel"
        Else
            ' The completed count is the number of listed files, not the number Print reported as
            ' printed.
            lblMsgProgress.Text = "Completed total emails = " & lstPrintNowFileList.ListCount.ToString()
        End If
        lblMsgProgress.Refresh()


        cmdPrintMSGNow.Enabled = True
        cmdMSGCancel.Enabled = False

        oNSpace = Nothing
        olEntry = Nothing

        Return True
' On error the buttons are restored and the current temporary copy path is passed to MyDeleteFile
' before the message shows the last marker reached.
ErrorHandler:
        cmdPrintMSGNow.Enabled = True
        cmdMSGCancel.Enabled = False
        GlobalShared.MyDeleteFile(destinationFileName)
        YSUtil_MsgBox("Error occurred.  LastLineNumber: " & lineNumber & ";  Reason: " & Err.Description, vbOKOnly, "PrintMSGNow")
    End Function

    ''' <summary>
    ''' Only clears the flag; PrintMSGNow stops after the file it is printing.
    ''' </summary>
    Private Sub CmdMSGCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMSGCancel.Click
        m_keepGoing = False
    End Sub

#End Region

End Class
