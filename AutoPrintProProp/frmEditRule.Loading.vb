' Fills the rule-editing form from a CRule and manages closing it. Load first populates every
' choice list, either with fixed entries or with the Outlook categories, and then copies each rule
' field into its control while m_initializing is set. cmdOk.Enabled doubles as the unsaved-changes
' flag: SetDirty turns it on only after loading ends, and FormClosing reads it to decide whether
' to prompt. OutlookApplication and Rule must be assigned before the form loads, because the
' category loaders and the field copying read them.
Imports C1.Win.C1Input
Imports AutoPrintPro
Imports AutoPrintPro.AutoPrintProShared
Imports Microsoft.Office.Interop
Imports ElnetoShared

Partial Public Class frmEditRule
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read by both category loaders through GetNamespace, so it must be set before the form loads;
    ''' if it is Nothing, those loaders fall into their error handlers.
    ''' </summary>
    Public Property OutlookApplication() As Outlook.Application
        Get
            Return m_olApp
        End Get
        Set(ByVal Value As Outlook.Application)
            m_olApp = Value
        End Set
    End Property

    ''' <summary>
    ''' The rule whose values Load copies into the controls; if it is Nothing at load time, a
    ''' message is shown and every rule field is skipped.
    ''' </summary>
    Public Property Rule() As CRule
        Get
            Return m_rule
        End Get
        Set(ByVal Value As CRule)
            m_rule = Value
        End Set
    End Property

    ''' <summary>
    ''' Load enables OK from this flag, so a new rule can be saved even if the user changes nothing.
    ''' </summary>
    Public Property RuleIsNew() As Boolean
        Get
            Return m_ruleIsNew
        End Get
        Set(ByVal Value As Boolean)
            m_ruleIsNew = Value
        End Set
    End Property

    ''' <summary>
    ''' Ignoring changes during initialization stops the control events fired by Load from making a
    ''' freshly opened rule look modified.
    ''' </summary>
    Private Sub SetDirty()
        If Not m_initializing Then
            cmdOk.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The whole check is skipped while m_saving is set. With OK enabled, No raises AllDone with
    ''' Cancel and clears m_YesSaveWanted, Yes runs the OK handler and sets m_YesSaveWanted, and
    ''' Cancel keeps the form open through e.Cancel. With OK disabled there is nothing to save, so
    ''' AllDone is raised with Cancel.
    ''' </summary>
    Private Sub frmEditRule_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error GoTo ErrorHandler

        If Not m_saving Then
            If cmdOk.Enabled Then
                Dim result As MsgBoxResult = MsgBox("Save changes?", MsgBoxStyle.YesNoCancel, "Auto Print Pro")
                If result = MsgBoxResult.No Then
                    m_result = MsgBoxResult.Cancel
                    GlobalToProp.m_YesSaveWanted = False
                    RaiseEvent AllDone(m_result)
                Else
                    If result = MsgBoxResult.Yes Then
                        ' Set before the OK handler is invoked directly, so the flag is already
                        ' True for the whole of that call.
                        m_formClosing = True
                        cmdOk_Click(Me, New EventArgs())
                        GlobalToProp.m_YesSaveWanted = True
                    Else
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            Else
                m_result = MsgBoxResult.Cancel
                RaiseEvent AllDone(m_result)
            End If
        End If

ExitHandler:
        Exit Sub

' Only a message is shown here; e.Cancel is left as it was, so the close normally goes ahead.
ErrorHandler:
        CYSUtil.YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, , "AutoPrintPro.frmEditRule.FormClosing")
    End Sub

    ''' <summary>
    ''' Closing through Close sends Cancel through the same FormClosing prompt as the window's close
    ''' box.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub frmEditRule_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error GoTo ErrorHandler

        Dim nLine As Integer = 2
        m_initializing = True

        CYSUtil.YSUtil_SetTheme(Me)

        ' The result stays Cancel unless a save changes it later.
        m_result = MsgBoxResult.Cancel
        m_saving = False
        m_formClosing = False
        m_warningPromptWanted = False

        nLine = 4
        LoadCategoriesSuccessful()
        LoadCategoriesFailure()
        LoadPageNumberPosition()
        LoadPageNumbersAlignment()
        LoadHeaderStyles()
        LoadExcelWorksheetsToPrint()
        LoadHTMLPrintMethod()
        LoadPageTypes(cboEmailPageType)
        LoadPageTypes(cboWordPageType)
        LoadPageTypes(cboPDFPageType)
        LoadPageTypes(cboImagePageType)
        LoadPDFImageColorMode()
        LoadImagePagePositionHorizontal()
        LoadImagePagePositionVertical()

        ' Without a rule, execution jumps to ContinueLoad, which still resets the tab, sets the OK
        ' state and clears m_initializing.
        If m_rule Is Nothing Then
            MsgBox("No rule selected for editing.", MsgBoxStyle.OkOnly, "Auto Print Pro")
            GoTo ContinueLoad
        End If

        nLine = 6
        chkEnabled.Checked = m_rule.Enabled
        txtTag.Text = m_rule.Tag
        txtDateCreated.Text = m_rule.DateCreated
        txtDateLastModified.Text = m_rule.DateModified

        ' The comparison is made as text, so only a value that renders exactly as this
        ' minimum-date string is shown as Never.
        If m_rule.DateLastUsed = "1/1/0001 12:00:00 AM" Then
            txtDateLastUsed.Text = "Never"
        Else
            txtDateLastUsed.Text = m_rule.DateLastUsed
        End If

        nLine = 8
        lstFolderName.ColumnHeaders = False
        lstFolderName.ExtendRightColumn = True
        lstFolderName.ClearItems()
        Dim mon_folders As COutlookFolders
        mon_folders = m_rule.MonitoredFolderList
        Dim cnt As Integer
        cnt = mon_folders.Count

        'this is a copy of the folder list to be used for synchronization on exit
        m_synchronizeFolderList = New Dictionary(Of String, CFolder)

        Dim idx As Integer
        For idx = 0 To cnt - 1
            Dim mon_folder As COutlookFolder
            mon_folder = mon_folders(idx)
            If mon_folder.FullPathName = "" Then
                lstFolderName.AddItem(mon_folder.Name)
            Else
                lstFolderName.AddItem(mon_folder.FullPathName)
            End If
            Dim SyncFolder As New CFolder

            SyncFolder.Name = mon_folder.Name
            SyncFolder.StoreId = mon_folder.StoreId
            SyncFolder.EntryId = mon_folder.EntryId
            m_synchronizeFolderList.Add(SyncFolder.EntryId & ":" & SyncFolder.StoreId, SyncFolder)
            SyncFolder = Nothing
            mon_folder = Nothing
        Next

        nLine = 10
        ' When all emails are wanted, the individual filter boxes are not loaded and keep whatever
        ' state the designer gave them.
        If m_rule.ConditionTypeAllWanted Then
            optFilterAllEmails.Checked = True
        Else
            optFilterOnlyThose.Checked = True

            chkFilterSender.Checked = m_rule.ConditionTypeSenderNameWanted
            txtSender.Text = m_rule.ConditionSenderNameValue

            chkFilterSenderAddress.Checked = m_rule.ConditionTypeSenderAddressWanted
            txtFilterSenderAddress.Text = m_rule.ConditionSenderAddressValue

            chkFilterSubject.Checked = m_rule.ConditionTypeSubjectWanted
            txtSubject.Text = m_rule.ConditionSubjectValue

            chkFilterTo.Checked = m_rule.ConditionTypeToWanted
            txtFilterTo.Text = m_rule.ConditionToValue

        End If

        ' Two built-in toolbar rules relabel the "all" option. For example, the retry rule with
        ' the failure category "Failed" shows "Items with Category Failed".
        If m_rule.Tag = "Print Unread Items (toolbar button)" Then
            optFilterAllEmails.Text = "Unread Items"
        ElseIf m_rule.Tag = "Retry Printing (toolbar button)" Then
            optFilterAllEmails.Text = "Items with Category " & m_rule.SettingsSetCategoryWhenFailureToPrint
        End If

        nLine = 12
        chkPrintEmailWanted.Checked = m_rule.WhatToPrintEmailWanted
        chkPrintAttachmentsWanted.Checked = m_rule.WhatToPrintAttachmentsWanted
        txtPrintAttachmentsFilter.Text = m_rule.WhatToPrintAttachmentsFilter

        nLine = 14
        txtPrinterName.Text = m_rule.SettingsPrinterName
        txtPauseForSeconds.Text = m_rule.OptionsPauseForNSeconds
        nLine = 16
        ' An empty category leaves the checkbox unchecked and the combo on "(none)", as selected
        ' by the loader.
        If m_rule.SettingsSetCategoryWhenSuccessfullyPrinted <> "" Then
            chkCategorySuccessfulWanted.Checked = True
            cboCategoriesSuccessful.Text = m_rule.SettingsSetCategoryWhenSuccessfullyPrinted
        End If

        If m_rule.SettingsSetCategoryWhenFailureToPrint <> "" Then
            chkCategoryFailureWanted.Checked = True
            cboCategoryFailure.Text = m_rule.SettingsSetCategoryWhenFailureToPrint
        End If

        chkAlwaysUseTheDefaultPrinterWanted.Checked = m_rule.OptionsAlwaysUseTheDefaultPrinterWanted
        chkMarkAsReadWanted.Checked = m_rule.OptionsMarkEmailAsReadWanted

        chkMoveToFolderWanted.Checked = m_rule.OptionsMoveToFolderWanted
        If m_rule.OptionsMoveToFolderWanted Then
            txtMoveToFolder.Text = m_rule.OptionsMoveToFolderPath
        End If

        nLine = 18

        ' The stored page type is used directly as an index into LoadPageTypes' order: 0 All, 1
        ' Odd Pages, 2 Even Pages.
        cboEmailPageType.SelectedIndex = m_rule.OptionsEmailPageTypes
        txtEmailFromPage.Text = m_rule.OptionsEmailPageFrom
        txtEmailToPage.Text = m_rule.OptionsEmailPageTo

        GlobalToProp.WriteToLog("frmEditRule.Load", "m_rule.OptionsEmailPageTo: " & m_rule.OptionsEmailPageTo)
        chkRemoveEmailHeaderWanted.Checked = m_rule.OptionsRemoveEmailHeaderWanted

        chkPageNumbersWanted.Checked = m_rule.OptionsAddPageNumbersToEmailsWanted

        ' Top maps to 0 and Center to 1, and any other text, including empty, selects Bottom (2).
        ' The horizontal mapping below instead falls back to Center (1) for anything other than
        ' Left or Right.
        If m_rule.OptionsAddPageNumbersLocationVertical = "Top" Then
            cboPageNumberPosition.SelectedIndex = 0
        ElseIf m_rule.OptionsAddPageNumbersLocationVertical = "Center" Then
            cboPageNumberPosition.SelectedIndex = 1
        Else
            cboPageNumberPosition.SelectedIndex = 2
        End If

        If m_rule.OptionsAddPageNumbersLocationHorizontal = "Left" Then
            cboPageNumbersAlignment.SelectedIndex = 0
        ElseIf m_rule.OptionsAddPageNumbersLocationHorizontal = "Right" Then
            cboPageNumbersAlignment.SelectedIndex = 2
        Else
            cboPageNumbersAlignment.SelectedIndex = 1
        End If

        chkIncludeAccountNameWanted.Checked = m_rule.OptionsMailboxOwnerNameWanted
        chkIncludeHeaderWanted.Checked = m_rule.OptionsIncludeHeaderWanted
        ' The header style is always reset to the first entry, whatever the rule holds.
        cboHeaderStyle.Text = "recipient names only (Outlook default)"

        nLine = 20
        cboWordPageType.SelectedIndex = m_rule.OptionsWordPageTypes
        txtWordFromPage.Text = m_rule.OptionsWordPageFrom
        txtWordToPage.Text = m_rule.OptionsWordPageTo
        txtWordPassword.Text = m_rule.OptionsWordPassword

        nLine = 22
        txtExcelPassword.Text = m_rule.OptionsExcelPassword
        ' -1 selects index 2, "Just the last"; any other value is used directly as the index,
        ' where 0 is All and 1 is Just the first.
        If m_rule.OptionsExcelWorksheetsToPrint = -1 Then
            cboExcelWorksheetsToPrint.SelectedIndex = 2
        Else
            cboExcelWorksheetsToPrint.SelectedIndex = m_rule.OptionsExcelWorksheetsToPrint
        End If

        nLine = 24
        ' Selected by text, so the stored value must match "Default" or "Word".
        cboHTMLPrintMethod.Text = m_rule.OptionsHTMLPrintMethod

        nLine = 26
        cboPDFPageType.SelectedIndex = m_rule.OptionsPDFPageTypes
        txtPDFFromPage.Text = m_rule.OptionsPDFPageFrom
        txtPDFToPage.Text = m_rule.OptionsPDFPageTo
        chkPDFReversePageOrderWanted.Checked = m_rule.OptionsPDFReversePageOrderWanted
        chkPDFAutoCenterWanted.Checked = m_rule.OptionsPDFAutoCenterWanted
        chkPDFAutoRotateWanted.Checked = m_rule.OptionsPDFAutoRotateWanted
        chkPDFOffsetHardMarginsWanted.Checked = m_rule.OptionsPDFOffsetHardMarginsWanted

        ' Any print style other than exactly "Basic" selects the built-in option.
        If m_rule.OptionsPDFPrintStyle = "Basic" Then
            optBasic.Checked = True
        Else
            optBuiltIn.Checked = True
        End If

        txtPDFPassword.Text = m_rule.OptionsPDFPassword
        ' 1 means reduce and 2 means scale; any other value selects no resizing.
        If m_rule.OptionsPDFPageScaling = 1 Then
            optResizeReduce.Checked = True
        ElseIf m_rule.OptionsPDFPageScaling = 2 Then
            optResizeScale.Checked = True
        Else
            optResizeNone.Checked = True
        End If
        ' The value is a set of bit flags: 1 is annotations, 2 is form fields, 4 is images, 8 is
        ' text and 16 is shapes. For example, 12 (8+4) checks text and images. Boxes are only ever
        ' checked here, never cleared, so an unset bit leaves the designer state.
        If m_rule.OptionsPDFItemsToRender And 8 Then
            chkPDFRenderTextWanted.Checked = True
        End If
        If m_rule.OptionsPDFItemsToRender And 16 Then
            chkPDFRenderShapesWanted.Checked = True
        End If
        If m_rule.OptionsPDFItemsToRender And 4 Then
            chkPDFRenderImagesWanted.Checked = True
        End If
        If m_rule.OptionsPDFItemsToRender And 2 Then
            chkPDFRenderFormFieldsWanted.Checked = True
        End If
        If m_rule.OptionsPDFItemsToRender And 1 Then
            chkPDFRenderAnnotationsWanted.Checked = True
        End If
        cboPDFImageColorMode.SelectedIndex = m_rule.OptionsPDFImageColorMode

        nLine = 28
        cboImagePageType.SelectedIndex = m_rule.OptionsImagePageTypes
        txtImageFromPage.Text = m_rule.OptionsImagePageFrom
        txtImageToPage.Text = m_rule.OptionsImagePageTo
        chkImageAutoRotateWanted.Checked = m_rule.OptionsImageAutoRotateWanted
        chkImageOffsetHardMargins.Checked = m_rule.OptionsImageOffsetHardMarginsWanted

        ' These indexes follow the loaders' order: Left/Center/Right and Top/Center/Bottom.
        cboImagePagePositionHorizontal.SelectedIndex = m_rule.OptionsImagePagePositionHorizontal
        cboImagePagePositionVertical.SelectedIndex = m_rule.OptionsImagePagePositionVertical
        If m_rule.OptionsImagePageScaling = 1 Then
            optImageResizeReduce.Checked = True
        ElseIf m_rule.OptionsImagePageScaling = 2 Then
            optImageResizeScale.Checked = True
        Else
            optImageResizeNone.Checked = True
        End If

' Reached both after a normal load and when no rule was given.
ContinueLoad:
        nLine = 30
        vsIndexTab1.SelectedIndex = 0
        ' OK starts enabled only for a new rule. From here on, SetDirty enables it on the first
        ' edit, because m_initializing is cleared just below.
        cmdOk.Enabled = m_ruleIsNew

        m_justDisabledTheRule = False
        m_initializing = False

        nLine = 32
        ' Brings the form to the front after loading.
        Me.TopLevel = True
        Me.Refresh()
        Me.Activate()

ExitHandler:
        Exit Sub

' Reports the last progress marker. m_initializing is cleared so later edits still mark the form
' dirty, but the tab selection and OK state from ContinueLoad are not applied.
ErrorHandler:
        CYSUtil.YSUtil_MsgBox("Error occurred at line " & nLine & ". Reason: " & Err.Description, MsgBoxStyle.OkOnly, "AutoPrintProProp.frmEditRule.Load")
        m_initializing = False
    End Sub

    ''' <summary>
    ''' Index 0 is "(none)", followed by each Outlook category in collection order; the loop starts
    ''' at 1 because the Outlook collection is indexed from 1. References are set to Nothing after
    ''' use to release them.
    ''' </summary>
    Private Sub LoadCategoriesSuccessful()
        On Error GoTo ErrorHandler

        cboCategoriesSuccessful.ClearItems()
        cboCategoriesSuccessful.AddItem("(none)")

        Dim nSpace As Outlook.NameSpace
        nSpace = m_olApp.GetNamespace("MAPI")
        Dim cats As Outlook.Categories
        cats = nSpace.Categories
        Dim category As Outlook.Category
        Dim n As Integer

        For n = 1 To cats.Count
            category = cats(n)
            cboCategoriesSuccessful.AddItem(category.Name)
            category = Nothing
        Next

        cboCategoriesSuccessful.SelectedIndex = 0

        cats = Nothing

        nSpace = Nothing

ExitHandler:
        Exit Sub

ErrorHandler:
        CYSUtil.YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, , "AutoPrintPro.LoadCategoriesSuccessful")
    End Sub

    ''' <summary>
    ''' Builds the same list as LoadCategoriesSuccessful for the failure combo, so both offer
    ''' identical choices.
    ''' </summary>
    Private Sub LoadCategoriesFailure()
        On Error GoTo ErrorHandler

        cboCategoryFailure.ClearItems()
        cboCategoryFailure.AddItem("(none)")

        Dim nSpace As Outlook.NameSpace
        nSpace = m_olApp.GetNamespace("MAPI")
        Dim cats As Outlook.Categories
        cats = nSpace.Categories
        Dim category As Outlook.Category
        Dim n As Integer

        For n = 1 To cats.Count
            category = cats(n)
            cboCategoryFailure.AddItem(category.Name)
            category = Nothing
        Next

        cboCategoryFailure.SelectedIndex = 0

        cats = Nothing

        nSpace = Nothing

ExitHandler:
        Exit Sub

ErrorHandler:
        CYSUtil.YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, , "AutoPrintPro.LoadCategoriesFailure")
    End Sub

    ''' <summary>
    ''' The order matters: Load maps a stored -1 to index 2, "Just the last".
    ''' </summary>
    Private Sub LoadExcelWorksheetsToPrint()
        cboExcelWorksheetsToPrint.ClearItems()
        cboExcelWorksheetsToPrint.AddItem("All")
        cboExcelWorksheetsToPrint.AddItem("Just the first")
        cboExcelWorksheetsToPrint.AddItem("Just the last")
        cboExcelWorksheetsToPrint.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Load selects the HTML method by its text, so these strings must match the values stored in
    ''' rules.
    ''' </summary>
    Private Sub LoadHTMLPrintMethod()
        cboHTMLPrintMethod.ClearItems()
        cboHTMLPrintMethod.AddItem("Default")
        cboHTMLPrintMethod.AddItem("Word")
        cboHTMLPrintMethod.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Center (index 1) is the default until Load applies the rule's index.
    ''' </summary>
    Private Sub LoadImagePagePositionHorizontal()
        cboImagePagePositionHorizontal.ClearItems()
        cboImagePagePositionHorizontal.AddItem("Left")
        cboImagePagePositionHorizontal.AddItem("Center")
        cboImagePagePositionHorizontal.AddItem("Right")
        cboImagePagePositionHorizontal.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Center (index 1) is the default; Load uses the rule's value directly as an index into this
    ''' order.
    ''' </summary>
    Private Sub LoadImagePagePositionVertical()
        cboImagePagePositionVertical.ClearItems()
        cboImagePagePositionVertical.AddItem("Top")
        cboImagePagePositionVertical.AddItem("Center")
        cboImagePagePositionVertical.AddItem("Bottom")
        cboImagePagePositionVertical.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Load selects Left (0), Right (2) or otherwise Center (1) from the rule's text.
    ''' </summary>
    Private Sub LoadPageNumbersAlignment()
        cboPageNumbersAlignment.ClearItems()
        cboPageNumbersAlignment.AddItem("Left")
        cboPageNumbersAlignment.AddItem("Center")
        cboPageNumbersAlignment.AddItem("Right")
        cboPageNumbersAlignment.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Load always reselects the first entry after filling this list.
    ''' </summary>
    Private Sub LoadHeaderStyles()
        cboHeaderStyle.ClearItems()
        cboHeaderStyle.AddItem("recipient names only (Outlook default)")
        cboHeaderStyle.AddItem("recipient names with email addresses")
        cboHeaderStyle.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Load selects Top (0), Center (1) or otherwise Bottom (2) from the rule's text.
    ''' </summary>
    Private Sub LoadPageNumberPosition()
        cboPageNumberPosition.ClearItems()
        cboPageNumberPosition.AddItem("Top")
        cboPageNumberPosition.AddItem("Center")
        cboPageNumberPosition.AddItem("Bottom")
        cboPageNumberPosition.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Index 0 is Color and 1 is Monochrome; Load uses the rule's color mode value directly as this
    ''' index.
    ''' </summary>
    Private Sub LoadPDFImageColorMode()
        cboPDFImageColorMode.ClearItems()
        cboPDFImageColorMode.AddItem("Color")
        cboPDFImageColorMode.AddItem("Monochrome")
        cboPDFImageColorMode.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Shared by the email, Word, PDF and image combos, so all four use the same indexes: 0 All, 1
    ''' Odd Pages, 2 Even Pages.
    ''' </summary>
    Private Sub LoadPageTypes(ByVal cbo As C1.Win.C1List.C1Combo)
        cbo.ClearItems()
        cbo.AddItem("All")
        cbo.AddItem("Odd Pages")
        cbo.AddItem("Even Pages")
        cbo.SelectedIndex = 0
    End Sub

End Class
