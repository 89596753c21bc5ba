' Lists the print rules in a read-only grid and lets the user add, copy, edit, delete and move
' rules to another printer. The rules file is written after every completed change. Opening the
' form copies the current rules file to a dated backup in the app data folder, so OK simply closes
' while Cancel copies that backup back over the file. Each change follows the same path: work on
' the loaded rules collection, save it, then rebuild the grid from the file with InitializeGrid
' followed by FillGrid. Adding and editing go through a modeless rule editor whose AllDone event
' finishes the work, so the buttons stay disabled from opening it until that event arrives.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports Microsoft.Office.Interop
Imports ElnetoShared

Public Class frmGridRules

#Region "Constants"

    ''' <summary>
    ''' Column positions in the grid. InitializeGrid creates exactly nine columns, matching indexes
    ''' 0 through 8, and every cell read or write in the form goes through these.
    ''' </summary>
    Const m_colRuleId As Integer = 0
    Const m_colEnabled As Integer = 1
    Const m_colTag As Integer = 2
    Const m_colDateCreated As Integer = 3
    Const m_colDateLastUsed As Integer = 4
    Const m_colFolderName As Integer = 5
    Const m_colConditions As Integer = 6
    Const m_colPrinterName As Integer = 7
    Const m_colActions As Integer = 8

    ''' <summary>
    ''' The first column is the cell that ShowCell targets when a row is scrolled into view.
    ''' </summary>
    Const m_colFirst As Integer = m_colRuleId
    Const m_colLast As Integer = m_colActions

#End Region
#Region "Attributes"

    ''' <summary>
    ''' Declared WithEvents so that AllDone from the editor reaches m_frmEditRule_AllDone. It is set
    ''' to Nothing there, so the next Add or Edit builds a fresh editor.
    ''' </summary>
    WithEvents m_frmEditRule As frmEditRule

    Dim m_olApp As Outlook.Application
    ''' <summary>
    ''' Holds the rules collection. Every FillGrid call reloads it from the file, so any change not
    ''' saved first is lost at the next refresh.
    ''' </summary>
    Dim m_rules As AutoPrintPro.AutoPrintProShared.CRules
    ''' <summary>
    ''' The rule currently open in the editor. AllDone appends it to m_rules when m_addingNewRule is
    ''' set, then clears it.
    ''' </summary>
    Dim m_rule As AutoPrintPro.AutoPrintProShared.CRule
    ''' <summary>
    ''' Template for the next Add. When it is set, cmdAdd_Click copies it into the new rule instead
    ''' of applying defaults, then clears it so that a later plain Add is unaffected.
    ''' </summary>
    Dim m_copyAddRule As AutoPrintPro.AutoPrintProShared.CRule
    ''' <summary>
    ''' Grid row remembered before the editor opens. ScrollEditedRowIntoView adds 2 to it once the
    ''' grid has been rebuilt.
    ''' </summary>
    Dim m_scrollToRow As Integer
    ''' <summary>
    ''' Tells AllDone whether the rule in the editor must be appended to the collection before
    ''' saving.
    ''' </summary>
    Dim m_addingNewRule As Boolean

#End Region
#Region "Properties"

    ''' <summary>
    ''' Passed to every rule editor and used to look up the Inbox folder of a new default rule.
    ''' </summary>
    Public Property OutlookApplication() As Outlook.Application
        Get
            Return m_olApp
        End Get
        Set(ByVal Value As Outlook.Application)
            m_olApp = Value
        End Set
    End Property

#End Region
#Region "Event Handlers"

    ''' <summary>
    ''' Stores the widths of the eight data columns with VB's SaveSetting, using the same names
    ''' InitializeGrid reads back with GetSetting, so the layout carries over between sessions. Rule
    ''' Id is left out. This runs on every close, whether by OK or Cancel.
    ''' </summary>
    Private Sub frmGridRules_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveSetting(CYSUtil.YSUtil_GetAppTitle, "AutoPrintPro", m_prefWidthGridRulesEnabled, CStr(Me.grdRules.Cols(m_colEnabled).Width))
        SaveSetting(CYSUtil.YSUtil_GetAppTitle, "AutoPrintPro", m_prefWidthGridRulesTag, CStr(Me.grdRules.Cols(m_colTag).Width))
        SaveSetting(CYSUtil.YSUtil_GetAppTitle, "AutoPrintPro", m_prefWidthGridRulesDateCreated, CStr(Me.grdRules.Cols(m_colDateCreated).Width))
        SaveSetting(CYSUtil.YSUtil_GetAppTitle, "AutoPrintPro", m_prefWidthGridRulesDateLastUsed, CStr(Me.grdRules.Cols(m_colDateLastUsed).Width))
        SaveSetting(CYSUtil.YSUtil_GetAppTitle, "AutoPrintPro", m_prefWidthGridRulesFolderName, CStr(Me.grdRules.Cols(m_colFolderName).Width))
        SaveSetting(CYSUtil.YSUtil_GetAppTitle, "AutoPrintPro", m_prefWidthGridRulesConditions, CStr(Me.grdRules.Cols(m_colConditions).Width))
        SaveSetting(CYSUtil.YSUtil_GetAppTitle, "AutoPrintPro", m_prefWidthGridRulesPrinterName, CStr(Me.grdRules.Cols(m_colPrinterName).Width))
        SaveSetting(CYSUtil.YSUtil_GetAppTitle, "AutoPrintPro", m_prefWidthGridRulesActions, CStr(Me.grdRules.Cols(m_colActions).Width))
    End Sub

    ''' <summary>
    ''' Closing is all OK needs to do, because every completed change has already been written to
    ''' the rules file.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The step number in the error message is the last checkpoint reached, not a source line. The
    ''' same pattern is used throughout the form.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Dim iStepNum As Integer = 2
        On Error GoTo ErrorHandler
        '
        ' if cmdOK is still enabled, the user has cancelled out
        ' and the rules file should be restored from the backup file
        '
        If cmdOk.Enabled Then
            iStepNum = 4
            ' The backup name is rebuilt from today's date in the same way Load builds it, so it
            ' matches a copy that Load made on the same day.
            Dim sOrigFilename As String = AutoPrintPro.AutoPrintProShared.CRules.FetchRulesLocation()
            Dim sFilename As String = "Auto Print Pro Rules Backup - " + Date.Today.ToString("yyyy-MM-dd") + ".xml"
            sFilename = CYSUtil.YSUtil_GetAppDataFolder(False) + sFilename
            iStepNum = 6
            ' Load only makes a backup when a rules file exists. So when no backup is found, the
            ' current rules file is deleted rather than restored.
            If System.IO.File.Exists(sFilename) Then
                iStepNum = 8
                System.IO.File.Copy(sFilename, sOrigFilename, True)
            Else
                iStepNum = 10
                System.IO.File.Delete(sOrigFilename)
            End If
        End If
        Me.Close()
        Exit Sub

ErrorHandler:

        CYSUtil.YSUtil_MsgBox("Error occurred at line " & iStepNum & ".  Reason: " & Err.Description, MsgBoxResult.Ok, _
            "AutoPrintPro.frmGridRules.Load")

    End Sub

    ''' <summary>
    ''' The order matters here: the grid is filled from the rules file first, then the backup is
    ''' taken. Both happen before the form can be used.
    ''' </summary>
    Private Sub frmGridRules_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                     Handles MyBase.Load
        Dim iStepNum As Integer = 2
        On Error GoTo ErrorHandler
        '
        CYSUtil.YSUtil_SetTheme(Me)
        '
        InitializeGrid()
        FillGrid()
        '
        ' try to make a backup of the current rules file
        '
        iStepNum = 4
        Dim sOrigFilename As String = AutoPrintPro.AutoPrintProShared.CRules.FetchRulesLocation()
        If System.IO.File.Exists(sOrigFilename) Then
            iStepNum = 6
            ' The yyyy-MM-dd date gives one backup name per day. Opening the form again on the
            ' same day overwrites that day's backup, because Copy is called with overwrite True.
            Dim sFilename As String = "Auto Print Pro Rules Backup - " + Date.Today.ToString("yyyy-MM-dd") + ".xml"
            sFilename = CYSUtil.YSUtil_GetAppDataFolder(False) + sFilename
            iStepNum = 8
            System.IO.File.Copy(sOrigFilename, sFilename, True)
        End If
        Exit Sub

ErrorHandler:

        CYSUtil.YSUtil_MsgBox("Error occurred at line " & iStepNum & ".  Reason: " & Err.Description, MsgBoxResult.Ok, _
            "AutoPrintPro.frmGridRules.Load")

    End Sub

#End Region
#Region "Functions"

    ''' <summary>
    ''' Rebuilds the grid layout from scratch: it clears user data, keeps only the header row and
    ''' sets up all nine columns as read-only. FillGrid must run after it before any rule is shown.
    ''' Widths come from saved settings, with the defaults given here used on first run, for example
    ''' 250 for Conditions.
    ''' </summary>
    Private Sub InitializeGrid()
        On Error GoTo ErrorHandler
        '
        grdRules.Clear(ClearFlags.UserData)
        grdRules.Cols.Count = 9
        grdRules.Rows.Count = 1
        ' One fixed row holds the captions, so the rule at zero-based index n sits on grid row n +
        ' 1.
        grdRules.Rows.Fixed = 1
        '
        ' Add the column headings
        '
        grdRules.Cols.Item(m_colRuleId).Caption = "Rule Id"
        grdRules.Cols.Item(m_colRuleId).Name = "RuleId"
        grdRules.Cols.Item(m_colRuleId).Visible = True
        grdRules.Cols.Item(m_colRuleId).DataType = GetType(Int32)
        ' Rule Id always gets this fixed width because its width is never saved, unlike the other
        ' columns.
        grdRules.Cols.Item(m_colRuleId).Width = 30
        grdRules.Cols.Item(m_colRuleId).AllowEditing = False
        '
        grdRules.Cols.Item(m_colEnabled).Caption = "Enabled"
        grdRules.Cols.Item(m_colEnabled).Name = "Enabled"
        grdRules.Cols.Item(m_colEnabled).Visible = True
        ' C1FlexGrid shows a Boolean column as a check box. With editing turned off, the user
        ' cannot toggle it in the grid.
        grdRules.Cols.Item(m_colEnabled).DataType = GetType(System.Boolean)
        grdRules.Cols.Item(m_colEnabled).Width = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
                                                                 "AutoPrintPro", _
                                                                 m_prefWidthGridRulesEnabled, 50))
        grdRules.Cols.Item(m_colEnabled).AllowEditing = False
        '
        grdRules.Cols.Item(m_colTag).Caption = "Name/Description"
        grdRules.Cols.Item(m_colTag).Name = "Tag"
        grdRules.Cols.Item(m_colTag).Visible = True
        grdRules.Cols.Item(m_colTag).DataType = GetType(String)
        grdRules.Cols.Item(m_colTag).Width = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
                                                             "AutoPrintPro", _
                                                             m_prefWidthGridRulesTag, 100))
        grdRules.Cols.Item(m_colTag).AllowEditing = False
        '
        grdRules.Cols.Item(m_colDateCreated).Caption = "Date Created"
        grdRules.Cols.Item(m_colDateCreated).Name = "DateCreated"
        grdRules.Cols.Item(m_colDateCreated).Visible = True
        grdRules.Cols.Item(m_colDateCreated).DataType = GetType(String)
        grdRules.Cols.Item(m_colDateCreated).Width = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
                                                                     "AutoPrintPro", _
                                                                     m_prefWidthGridRulesDateCreated, 100))
        grdRules.Cols.Item(m_colDateCreated).AllowEditing = False
        '
        grdRules.Cols.Item(m_colDateLastUsed).Caption = "Date Last Used"
        grdRules.Cols.Item(m_colDateLastUsed).Name = "DateLastUsed"
        grdRules.Cols.Item(m_colDateLastUsed).Visible = True
        grdRules.Cols.Item(m_colDateLastUsed).DataType = GetType(String)
        grdRules.Cols.Item(m_colDateLastUsed).Width = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
                                                                      "AutoPrintPro", _
                                                                      m_prefWidthGridRulesDateLastUsed, 100))
        grdRules.Cols.Item(m_colDateLastUsed).AllowEditing = False
        '
        grdRules.Cols.Item(m_colFolderName).Caption = "Folder(s)"
        grdRules.Cols.Item(m_colFolderName).Name = "Folder"
        grdRules.Cols.Item(m_colFolderName).Visible = True
        grdRules.Cols.Item(m_colFolderName).DataType = GetType(String)
        grdRules.Cols.Item(m_colFolderName).Width = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
                                                                    "AutoPrintPro", _
                                                                    m_prefWidthGridRulesFolderName, 150))
        grdRules.Cols.Item(m_colFolderName).AllowEditing = False
        '
        grdRules.Cols.Item(m_colConditions).Caption = "Conditions"
        grdRules.Cols.Item(m_colConditions).Name = "Conditions"
        grdRules.Cols.Item(m_colConditions).Visible = True
        grdRules.Cols.Item(m_colConditions).DataType = GetType(String)
        grdRules.Cols.Item(m_colConditions).Width = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
                                                                    "AutoPrintPro", _
                                                                    m_prefWidthGridRulesConditions, 250))
        grdRules.Cols.Item(m_colConditions).AllowEditing = False
        '
        grdRules.Cols.Item(m_colPrinterName).Caption = "Printer"
        grdRules.Cols.Item(m_colPrinterName).Name = "PrinterName"
        grdRules.Cols.Item(m_colPrinterName).Visible = True
        grdRules.Cols.Item(m_colPrinterName).DataType = GetType(String)
        grdRules.Cols.Item(m_colPrinterName).Width = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
                                                                     "AutoPrintPro", _
                                                                     m_prefWidthGridRulesPrinterName, 150))
        grdRules.Cols.Item(m_colPrinterName).AllowEditing = False
        '
        grdRules.Cols.Item(m_colActions).Caption = "Actions"
        grdRules.Cols.Item(m_colActions).Name = "Actions"
        grdRules.Cols.Item(m_colActions).Visible = True
        grdRules.Cols.Item(m_colActions).DataType = GetType(String)
        grdRules.Cols.Item(m_colActions).Width = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
                                                                 "AutoPrintPro", _
                                                                 m_prefWidthGridRulesActions, 250))
        grdRules.Cols.Item(m_colActions).AllowEditing = False
        '
        grdRules.Rows.DefaultSize = CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle, _
                                                    "AutoPrintPro", _
                                                    "GridRowHeight", _
                                                    SystemInformation.MenuHeight - 3))
        ' Stretches the last column, Actions, over any width left in the grid.
        grdRules.ExtendLastCol = True
        '
        Exit Sub

ErrorHandler:

        ' An error here shows a message and leaves the columns partly set up. Every caller still
        ' runs FillGrid afterwards.
        CYSUtil.YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxResult.Ok, "AutoPrintProfrmGridRules.InitializeGrid")

    End Sub

    ''' <summary>
    ''' Discards the current collection, loads a fresh one from the rules file and writes one grid
    ''' row per rule. It then enables Edit, Delete, Copy and Multi-rule edit only when at least one
    ''' rule row exists, and always re-enables Add. It returns True on reaching the end; on an error
    ''' it shows a message and returns the default False without touching the buttons.
    ''' </summary>
    Private Function FillGrid() As Boolean
        Dim rule As AutoPrintPro.AutoPrintProShared.CRule
        Dim iGridRuleCount As Integer
        Dim iTmpRuleCount As Integer
        On Error GoTo ErrorHandler
        '
        If m_rules IsNot Nothing Then
            m_rules = Nothing
        End If
        '
        ' load the print rules
        '
        m_rules = New AutoPrintPro.AutoPrintProShared.CRules
        ' If loading fails, a message is shown and the grid keeps the rows it had. The button
        ' states below are still set from that row count.
        If Not m_rules.Load("") Then
            MsgBox("Could not load the rules.", MsgBoxStyle.OkOnly, "Auto Print Pro")
        Else
            ' One extra row is needed for the fixed header row.
            grdRules.Rows.Count = m_rules.Count + 1
            '
            ' process all the rules
            '
            For iTmpRuleCount = 0 To (m_rules.Count - 1)
                '
                ' get the rule
                '
                rule = m_rules.Item(iTmpRuleCount)
                '
                ' add the rule to the grid
                '
                iGridRuleCount = iTmpRuleCount + 1
                '
                lblStatus.Text = "Rule Count: " & iTmpRuleCount
                ' The status label shows the zero-based index of the rule being written. The
                ' refresh makes it visible during the loop, and it is reset to Ready at the end.
                lblStatus.Refresh()
                '
                grdRules(iGridRuleCount, m_colRuleId) = rule.RuleId + 1
                grdRules(iGridRuleCount, m_colEnabled) = rule.Enabled
                grdRules(iGridRuleCount, m_colTag) = rule.Tag
                grdRules(iGridRuleCount, m_colDateCreated) = rule.DateCreated
                ' A last-used value whose text equals that of an unset Date in this exact format
                ' is shown as Never. Any other text, including the same date written in another
                ' format, is shown as it is.
                If (rule.DateLastUsed = "1/1/0001 12:00:00 AM") Then
                    grdRules(iGridRuleCount, m_colDateLastUsed) = "Never"
                Else
                    grdRules(iGridRuleCount, m_colDateLastUsed) = rule.DateLastUsed
                End If
                ' The folder, condition and action columns show each rule's own text summaries, so
                ' the grid does not interpret the rule's parts itself.
                grdRules(iGridRuleCount, m_colFolderName) = rule.MonitoredFolderListAsText
                grdRules(iGridRuleCount, m_colConditions) = rule.ConditionsAsText
                grdRules(iGridRuleCount, m_colPrinterName) = rule.SettingsPrinterName
                grdRules(iGridRuleCount, m_colActions) = rule.ActionsAsText
                '
                rule = Nothing
                '
            Next
        End If
        '
        ' autosize and refresh rows
        '
        grdRules.AutoSizeRows()
        grdRules.Refresh()
        '
        ' now enable/disable Edit and Delete buttons if necessary
        '
        cmdAdd.Enabled = True
        ' A row count above 1 means at least one rule row sits below the header.
        If grdRules.Rows.Count > 1 Then
            cmdEdit.Enabled = True
            cmdDelete.Enabled = True
            cmdCopyAdd.Enabled = True
            cmdMultiRuleEdit.Enabled = True
        Else
            ' disable Edit and Delete buttons because there are no rules
            cmdEdit.Enabled = False
            cmdDelete.Enabled = False
            cmdCopyAdd.Enabled = False
            cmdMultiRuleEdit.Enabled = False
        End If
        lblStatus.Text = "Status: Ready"
        Return True

ErrorHandler:

        CYSUtil.YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxResult.Ok, "AutoPrintProfrmGridRules.FillGrid")

    End Function

    ''' <summary>
    ''' Creates a new rule, either with defaults or as a copy of m_copyAddRule, and opens it in the
    ''' modeless editor. Nothing is added to m_rules or saved here; that happens in AllDone when the
    ''' editor returns OK. All buttons are disabled first, and DoEvents lets them repaint before the
    ''' work below.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim fldr As AutoPrintPro.AutoPrintProShared.COutlookFolder
        Dim iStepNum As Integer = 2
        On Error GoTo ErrorHandler
        '
        cmdAdd.Enabled = False
        cmdEdit.Enabled = False
        cmdDelete.Enabled = False
        cmdCopyAdd.Enabled = False
        cmdMultiRuleEdit.Enabled = False
        '
        Windows.Forms.Application.DoEvents()
        '
        iStepNum = 4
        '
        ' create a new rule if necessary
        '
        m_rule = New AutoPrintPro.AutoPrintProShared.CRule
        ' The ID is taken from the count before the new rule is added. For example, with 3 rules
        ' loaded the new rule gets 4.
        m_rule.RuleId = m_rules.Count + 1
        '
        If m_copyAddRule Is Nothing Then

            '
            m_rule.Tag = "Rule " & m_rule.RuleId
            '
            ' set the enabled state to true
            '
            m_rule.Enabled = True
            '
            ' set current date and time for the creation date
            '
            m_rule.DateCreated = Now
            m_rule.DateModified = Now
            '
            ' default the condition
            '
            m_rule.ConditionTypeAllWanted = True
            '
            ' default the what to print
            '
            m_rule.WhatToPrintAttachmentsWanted = True
            m_rule.WhatToPrintAttachmentsFilter = "*.*"
            '
            ' default the printer name
            '
            m_rule.SettingsPrinterName = DefaultPrinterName()
            '
            ' create a monitored folder object and add
            ' the Inbox folder to the list of folders to monitor
            '
            fldr = New AutoPrintPro.AutoPrintProShared.COutlookFolder()
            fldr.Name = "Inbox"
            fldr.FetchOutlookFolder(m_olApp)
            m_rule.MonitoredFolderList.Add(fldr)
            '
            ' default the category to update if the print fails to Red
            '
            m_rule.SettingsSetCategoryWhenFailureToPrint = "Red Category"
        Else
            ' The template is cleared right after copying, so only this one Add uses it.
            m_copyAddRule.CopyRuleTo(m_rule)
            m_copyAddRule = Nothing
        End If
        '
        ' save the index of the rule which will appear at the end of the
        ' grdRules list below
        '
        m_scrollToRow = grdRules.Rows.Count - 2
        '
        iStepNum = 5
        '
        ' create the new rule dialog
        '
        m_addingNewRule = True
        ' An editor left over from an earlier Add or Edit is reused. AllDone normally clears it,
        ' so a fresh editor is built.
        If m_frmEditRule Is Nothing Then
            iStepNum = 51
            m_frmEditRule = New frmEditRule
        End If
        iStepNum = 52
        GlobalToProp.WriteToLog("cmdAdd", "Typename(m_frmEditRule): " & _
                                TypeName(m_frmEditRule))
        '
        iStepNum = 53
        m_frmEditRule.OutlookApplication = m_olApp
        '
        iStepNum = 7
        m_frmEditRule.Rule = m_rule
        m_frmEditRule.RuleIsNew = True
        '
        iStepNum = 8
        ' Show is modeless, so this method returns at once. The rest of the add happens in
        ' m_frmEditRule_AllDone.
        m_frmEditRule.Show()
        '
        Exit Sub

ErrorHandler:

        CYSUtil.YSUtil_MsgBox("Error occurred at line number " & iStepNum & ".  Reason: " & Err.Description, MsgBoxResult.Ok, _
            "AutoPrintProProp.frmGridRules.cmdAdd")
        ' Rebuilding the grid after an error re-enables the buttons that were disabled at the
        ' start, so the form is not left locked.
        FillGrid()
        '
    End Sub

    ''' <summary>
    ''' Copies only one rule. The loop starts at the last selected row and exits after it, handing
    ''' that rule to cmdAdd_Click as the template.
    ''' </summary>
    Private Sub cmdCopyAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyAdd.Click
        Dim rlst As RowCollection
        Dim row As Row
        Dim iRow As Integer
        Dim iRuleId As Integer
        On Error GoTo ErrorHandler
        '
        rlst = grdRules.Rows.Selected
        If (rlst.Count > 0) Then
            For iRow = (rlst.Count - 1) To 0 Step -1
                row = rlst(iRow)
                iRuleId = CInt(row(m_colRuleId))
                ' Displayed IDs are one higher than stored ones, hence the minus one.
                m_copyAddRule = m_rules.Find(iRuleId - 1)
                cmdAdd_Click(sender, e)
                row = Nothing
                Exit For
            Next
        Else
            MsgBox("One rule must be selected to be copied before continuing.", _
                   MsgBoxStyle.OkOnly, "Auto Print Pro")
        End If
        rlst = Nothing
        Exit Sub

ErrorHandler:

        CYSUtil.YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxResult.Ok, _
            "AutoPrintProProp.cmdCopyAdd.Click")
        Exit Sub

    End Sub

    ''' <summary>
    ''' A double-click on the grid behaves exactly like the Edit button, and does nothing while
    ''' that button is disabled.
    ''' </summary>
    Private Sub grdRules_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRules.DoubleClick
        If cmdEdit.Enabled Then cmdEdit_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the rule on the grid's current selection row in the modeless editor and remembers that
    ''' row for scrolling. As with Add, the buttons stay disabled until AllDone arrives.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        Dim iRuleId As Integer
        Dim iStepNum As Integer
        On Error GoTo ErrorHandler
        '
        ' get the rule id
        '
        iRuleId = CInt(grdRules(grdRules.RowSel, m_colRuleId))
        m_scrollToRow = grdRules.RowSel
        m_rule = m_rules.Find(iRuleId - 1)
        '
        ' disable some buttons so the user can't
        ' change anything in this app while the
        ' rule edit dialog is up
        '
        cmdAdd.Enabled = False
        cmdEdit.Enabled = False
        cmdDelete.Enabled = False
        cmdCopyAdd.Enabled = False
        cmdMultiRuleEdit.Enabled = False
        '
        m_addingNewRule = False
        If m_frmEditRule Is Nothing Then
            m_frmEditRule = New frmEditRule
        End If
        '
        m_frmEditRule.OutlookApplication = m_olApp

        m_frmEditRule.Rule = m_rule
        m_frmEditRule.RuleIsNew = False
        ' Show returns at once. Saving and the grid refresh happen in m_frmEditRule_AllDone.
        m_frmEditRule.Show()
        '
        Exit Sub
        '
ErrorHandler:

        CYSUtil.YSUtil_MsgBox("Error occurred at line number " & iStepNum & ".  Reason: " & Err.Description, MsgBoxResult.Ok, _
            "AutoPrintProProp.frmGridRules.cmdAdd")
        '
    End Sub

    ''' <summary>
    ''' Finishes an Add or Edit started above. The buttons come back whatever the result. Only an OK
    ''' result appends a new rule, saves the whole collection and rebuilds the grid. Afterwards the
    ''' editor and the current rule are released, so the next Add or Edit starts clean.
    ''' </summary>
    Private Sub m_frmEditRule_AllDone(ByVal results As Microsoft.VisualBasic.MsgBoxResult) Handles m_frmEditRule.AllDone
        On Error GoTo ErrorHandler
        '
        ' if there are more than 1 rows in the grid,
        ' then enable the edit and delete buttons
        '
        cmdAdd.Enabled = True
        If grdRules.Rows.Count > 1 Then
            cmdEdit.Enabled = True
            cmdDelete.Enabled = True
            cmdCopyAdd.Enabled = True
            cmdMultiRuleEdit.Enabled = True
        End If
        '
        If results = MsgBoxResult.Ok Then
            '
            ' if a new rule has been added, add it to the list
            '
            If m_addingNewRule Then
                ' An edited rule came from m_rules.Find, so only new rules are appended here.
                m_rules.Add(m_rule)
            End If
            '
            ' resave all rules
            '
            m_rules.Save("")
            '
            ' reload the grid
            '
            InitializeGrid()
            FillGrid()
            ' Scrolling must come after FillGrid, because InitializeGrid and FillGrid rebuild the
            ' rows it targets.
            ScrollEditedRowIntoView()
            '
        End If
        '
        m_frmEditRule = Nothing
        m_rule = Nothing
        '
        Exit Sub
        '
ErrorHandler:

        CYSUtil.YSUtil_MsgBox("Error occurred. Reason: " & Err.Description, _
                      MsgBoxResult.Ok, "TEO.frmGridRules.Done")
    End Sub

    ''' <summary>
    ''' Brings into view the row two below the remembered one, clamped to the last grid row. A
    ''' target of 2 or less causes no scrolling. Example: a remembered row 5 in a 6-row grid becomes
    ''' 7, is clamped to 5, and ShowCell brings row 5 into view.
    ''' </summary>
    Private Sub ScrollEditedRowIntoView()
        Dim iStepNum As Integer
        On Error GoTo ErrorHandler
        '
        m_scrollToRow += 2
        iStepNum = 0
        If m_scrollToRow >= grdRules.Rows.Count Then
            ' The step values add up, so the error message shows which branches ran: 10 means the
            ' target was clamped and 2 means the scroll was attempted.
            iStepNum += 10
            m_scrollToRow = grdRules.Rows.Count - 1
        End If
        '
        If m_scrollToRow > 2 Then
            iStepNum += 2
            grdRules.ShowCell(m_scrollToRow, m_colFirst)
        End If
        '
        Exit Sub
        '
ErrorHandler:

        CYSUtil.YSUtil_MsgBox("Error occurred at line " & iStepNum & ".  Reason: " & Err.Description, MsgBoxStyle.OkOnly, _
                "TEO.frmGrdRules.ScrollEditedRowIntoView")
        ' A second message gives the grid's row count and the target row, for diagnosis.
        CYSUtil.YSUtil_MsgBox("More information: Grid Rows=>" & grdRules.Rows.Count _
                                 & "; row to scroll to: " & m_scrollToRow _
                                 , MsgBoxStyle.OkOnly, "TEO.frmGrdRules.ScrollEditedRowIntoView")
    End Sub

    ''' <summary>
    ''' Deletes every selected rule after a Yes answer; No and Cancel both do nothing. Rules whose
    ''' name contains "(toolbar button)" are skipped, with a message for each. It then saves once
    ''' and rebuilds the grid. Nothing happens when no row is selected.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim rlst As RowCollection
        Dim row As Row
        Dim i As Integer
        Dim iRuleId As Integer
        Dim iRet As MsgBoxResult
        Dim iStepNum As Integer = 2
        On Error GoTo ErrorHandler
        '
        ' get the selected rows
        '
        rlst = grdRules.Rows.Selected
        If (rlst.Count > 0) Then
            '
            ' ask if the user is sure
            '
            iRet = MsgBox("Are you sure you want to delete the selected rules?", _
                          MsgBoxStyle.YesNoCancel, _
                          "Confirm Delete")
            If (iRet = MsgBoxResult.Yes) Then
                ' Walks the selection from last to first and removes each rule by its stored ID.
                ' The grid rows themselves are not changed until the rebuild below.
                For i = (rlst.Count - 1) To 0 Step -1
                    row = rlst(i)
                    iRuleId = CInt(row(m_colRuleId))
                    m_rule = m_rules.Find(iRuleId - 1)
                    iStepNum = 16
                    ' Toolbar-button rules are kept; the other selected rules are still removed.
                    If m_rule.Tag.Contains("(toolbar button)") Then
                        MsgBox("This rule is for a toolbar button.  Please choose another rule.", _
                               MsgBoxStyle.OkOnly, _
                               "Toolbar Rule")
                    Else
                        iStepNum = 20
                        m_rules.RemoveByRuleId(iRuleId - 1)
                    End If
                    '
                    row = Nothing
                Next
                '
                iStepNum = 6
                '
                m_rules.Save("")
                InitializeGrid()
                FillGrid()
                '
                ' if this was the last rule deleted, disable the 
                ' Edit and Delete buttons
                '
                iStepNum = 8
                ' With only the header row left, the four buttons end up disabled, the same state
                ' FillGrid sets from the row count.
                If grdRules.Rows.Count = 1 Then
                    cmdEdit.Enabled = False
                    cmdDelete.Enabled = False
                    cmdCopyAdd.Enabled = False
                    cmdMultiRuleEdit.Enabled = False
                End If
            End If
        End If
        '
        Exit Sub

ErrorHandler:

        CYSUtil.YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxResult.Ok, _
            "AutoPrintProProp.frmGridRules.cmdDelete")
        '
    End Sub

    ''' <summary>
    ''' Sets the printer of every selected rule to the name chosen in the modal dialog and runs the
    ''' printer setup check for that name once per rule. It then saves once and rebuilds the grid.
    ''' Cancelling the dialog or leaving the name empty changes nothing.
    ''' </summary>
    Private Sub cmdChangePrinters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChangePrinters.Click
        Dim rlst As RowCollection
        Dim row As Row
        Dim i As Integer
        Dim iRuleId As Integer
        Dim newPrinterName As String
        Dim rule As AutoPrintPro.AutoPrintProShared.CRule
        Dim settings As AutoPrintPro.AutoPrintProShared.CPrinterSettings
        On Error GoTo ErrorHandler
        '
        rlst = grdRules.Rows.Selected
        If (rlst.Count > 0) Then
            Dim dlg As New frmChangePrinters
            Dim results As MsgBoxResult
            ' ShowDialog returns a DialogResult. DialogResult.OK and MsgBoxResult.Ok share the
            ' value 1, so the comparison below detects the OK button.
            results = dlg.ShowDialog()
            If (results = MsgBoxResult.Ok) Then
                newPrinterName = dlg.NewPrinterName
                If newPrinterName <> "" Then
                    For i = (rlst.Count - 1) To 0 Step -1
                        row = rlst(i)
                        iRuleId = CInt(row(m_colRuleId))
                        rule = m_rules.Find(iRuleId - 1)
                        rule.SettingsPrinterName = newPrinterName
                        '
                        ' make sure all the advanced printer settings are properly set
                        '
                        settings = New AutoPrintPro.AutoPrintProShared.CPrinterSettings
                        ' A fresh settings object runs the check for each rule in turn, even when
                        ' the printer name is the same for all of them.
                        settings.CheckPrinterSetup(newPrinterName)
                        settings = Nothing
                        rule = Nothing
                        row = Nothing
                    Next
                    m_rules.Save("")
                    InitializeGrid()
                    FillGrid()
                End If
            End If
        Else
            MsgBox("At least one rule must be selected before continuing.", _
                   MsgBoxStyle.OkOnly, "Auto Print Pro")
        End If
        rlst = Nothing

        Exit Sub

ErrorHandler:

        CYSUtil.YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxResult.Ok, _
            "AutoPrintProProp.cmdMultiRuleEdit.Click")
        Exit Sub

    End Sub

    ''' <summary>
    ''' Works like Copy: the last selected rule becomes the template for cmdAdd_Click, so a single
    ''' new rule opens in the editor and the other selected rules are ignored.
    ''' </summary>
    Private Sub cmdMultiRuleEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMultiRuleEdit.Click
        Dim rlst As RowCollection
        Dim row As Row
        Dim i As Integer
        Dim iRuleId As Integer
        '
        On Error GoTo ErrorHandler
        '
        rlst = grdRules.Rows.Selected
        If (rlst.Count > 0) Then
            For i = (rlst.Count - 1) To 0 Step -1
                row = rlst(i)
                iRuleId = CInt(row(m_colRuleId))
                m_copyAddRule = m_rules.Find(iRuleId - 1)
                cmdAdd_Click(sender, e)
                row = Nothing
                Exit For
            Next
        Else
            MsgBox("One rule must be selected to be copied before continuing.", _
                   MsgBoxStyle.OkOnly, "Auto Print Pro")
        End If
        rlst = Nothing

        Exit Sub

ErrorHandler:

        CYSUtil.YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxResult.Ok, _
            "AutoPrintProProp.cmdMultiRuleEdit.Click")
        Exit Sub

    End Sub


#Region "MouseMove Event Handlers"

    ''' <summary>
    ''' Each button puts a hint in the status label on mouse enter and restores "Status: Ready" on
    ''' leave.
    ''' </summary>
    Private Sub cmdAdd_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.MouseEnter
        lblStatus.Text = "Adds a new print rule"
    End Sub

    Private Sub cmdAdd_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.MouseLeave
        lblStatus.Text = "Status: Ready"
    End Sub

    Private Sub cmdEdit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEdit.MouseEnter
        lblStatus.Text = "Edit an existing rule"
    End Sub

    Private Sub cmdEdit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEdit.MouseLeave
        lblStatus.Text = "Status: Ready"
    End Sub

    Private Sub cmdDelete_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.MouseEnter
        lblStatus.Text = "Delete one or more rules - select multiple rules with Ctrl+Click"
    End Sub

    Private Sub cmdDelete_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.MouseLeave
        lblStatus.Text = "Status: Ready"
    End Sub

    Private Sub cmdCopyAdd_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCopyAdd.MouseEnter
        lblStatus.Text = "Creates a new rule based on the currently selected rule"
    End Sub

    Private Sub cmdCopyAdd_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCopyAdd.MouseLeave
        lblStatus.Text = "Status: Ready"
    End Sub

    Private Sub cmdChangePrinters_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdChangePrinters.MouseEnter
        lblStatus.Text = "Change the printer for one or more rules - select multiple rules with Ctrl+Click"
    End Sub

    Private Sub cmdChangePrinters_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdChangePrinters.MouseLeave
        lblStatus.Text = "Status: Ready"
    End Sub

    Private Sub cmdMultiRuleEdit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMultiRuleEdit.MouseEnter
        lblStatus.Text = "Change the printer for one or more rules - select multiple rules with Ctrl+Click"
    End Sub

    Private Sub cmdMultiRuleEdit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdMultiRuleEdit.MouseLeave
        lblStatus.Text = "Status: Ready"
    End Sub

#End Region

#End Region

End Class
