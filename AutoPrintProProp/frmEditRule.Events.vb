' Handles the events of the rule editing form. Nearly every edit to a control calls SetDirty, and
' a few edits also steer related controls, such as checking a filter condition selecting the "only
' those" option. The two folder buttons run a folder picker over m_synchronizeFolderList and then
' rebuild lstFolderName row by row from it, in the same order the OK handler later reads back. The
' OK handler runs a chain of checks and confirmations, any of which can end it before anything is
' saved. It then copies every control into m_rule, raises AllDone with Ok and closes the form,
' while flags such as m_initializing, m_warningPromptWanted and m_justDisabledTheRule carry state
' between these handlers.
Imports System.IO
Imports C1.Win.C1Command
Imports C1.Win.C1Input
Imports C1.Win.C1List
Imports C1.Win.C1SuperTooltip
Imports Microsoft.Office.Interop
Imports ElnetoShared.CYSUtil
Imports AutoPrintPro
Imports AutoPrintPro.AutoPrintProShared


Partial Public Class frmEditRule
    Inherits System.Windows.Forms.Form

#Region "Ok button"
    ''' <summary>
    ''' Saves the form into m_rule in two phases: first a series of checks, each of which shows a
    ''' message and returns with m_rule untouched when it fails or the user declines, then an
    ''' unconditional copy of every control into m_rule. Any runtime error jumps to Failure; fields
    ''' already assigned to m_rule before the error keep their new values.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Row index into lstFolderName for the folder copy loop; it starts at 0, the Integer
        ' default, and advances once per folder.
        Dim i As Integer
        Dim wildcardPos As Integer

        On Error GoTo Failure

        ' Condition text checks apply only when "only those" filtering is selected; with all
        ' emails selected, a checked box with empty text passes. Trim makes text of only spaces
        ' count as empty, so "   " fails the check just like "".
        If optFilterOnlyThose.Checked Then
            If chkFilterSubject.Checked And Trim(txtSubject.Text) = "" Then
                MsgBox(
                    "A Subject condition was indicated but there is no Subject text.  Enter the Subject text " &
                    "or clear the 'If Subject Contains' checkbox.", , "Auto Print Pro")
                Exit Sub
            End If
            ' Same rule as the subject check: a checked condition needs non-blank text, and the
            ' handler returns on the first failure found, so only one message is shown per click.
            If chkFilterSender.Checked And Trim(txtSender.Text) = "" Then
                MsgBox(
                    "A From name condition was indicated but there are no From recipients or text.  Enter the From text " &
                    "or clear the 'If Sender Name Contains' checkbox.", , "Auto Print Pro")
                Exit Sub
            End If
            If chkFilterSenderAddress.Checked And Trim(txtFilterSenderAddress.Text) = "" Then
                MsgBox(
                    "A From Address condition was indicated but there are no From recipients or text.  Enter the From text " &
                    "or clear the 'If Sender Address Contains' checkbox.", , "Auto Print Pro")
                Exit Sub
            End If
            If chkFilterTo.Checked And Trim(txtFilterTo.Text) = "" Then
                MsgBox(
                    "A To Or CC condition was indicated but there are no To Or CC recipients or text.  Enter " &
                    "the To Or CC text or clear the 'If To Or CC Contains' checkbox.", , "Auto Print Pro")
                Exit Sub
            End If
        End If

        Dim response As MsgBoxResult

        ' The disabled-rule question is skipped when m_justDisabledTheRule is set, which
        ' chkEnabled_CheckedChanged does whenever the box is cleared, so the question appears only
        ' when the box is unchecked without having been cleared through that handler. Only Yes
        ' continues; No and Cancel both return.
        If Not chkEnabled.Checked And Not m_justDisabledTheRule Then
            response = MsgBox("You are saving a rule that is disabled.  Are you sure you want to do this?",
                                  MsgBoxStyle.YesNoCancel, "Auto Print Pro")

            If response <> MsgBoxResult.Yes Then
                Exit Sub
            End If
        End If

        ' Resets the answer so the later checks start from Yes regardless of what the
        ' disabled-rule question returned.
        response = MsgBoxResult.Yes

        ' Both What To Print boxes empty is a hard stop: the message has only an OK button and the
        ' handler returns whatever is clicked.
        If chkPrintEmailWanted.CheckState = CheckState.Unchecked And chkPrintAttachmentsWanted.CheckState = CheckState.Unchecked Then
            response = MsgBox("At least one checkbox in the 'What To Print' area must be selected.", , "Auto Print Pro")
            Exit Sub
        End If

        ' An empty attachment filter is replaced by "*.*" here, before the wildcard check below,
        ' so an empty filter never triggers the no-wildcard question.
        If chkPrintAttachmentsWanted.CheckState = CheckState.Checked Then
            If txtPrintAttachmentsFilter.Text = "" Then
                txtPrintAttachmentsFilter.Text = "*.*"
            End If
        End If

        ' Any state other than Unchecked, including Indeterminate, counts as a subject condition
        ' here, and the check runs even when all emails is selected. InStr is 1-based and returns
        ' 0 when "*" is absent, so "Invoice" gives 0 and asks the question while "Invoice*" gives
        ' 8 and does not.
        If chkFilterSubject.CheckState <> CheckState.Unchecked Then
            wildcardPos = InStr(1, txtSubject.Text, "*")
            If wildcardPos = 0 Then
                response = MsgBox(
                    "The keywords for the subject line do not contain a wildcard, and so an exact match of the " &
                    "subject must occur.  Is this what you intended?", MsgBoxStyle.YesNoCancel, "Auto Print Pro")
                If response = MsgBoxResult.No _
                Or response = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
            End If
        End If

        ' Quote cleanup and the wildcard question only run when attachments are to be printed;
        ' otherwise the filter text is saved as it stands.
        If chkPrintAttachmentsWanted.Checked Then
            '20200804 TFS395939:  Banner ad may create files in windows temp subfolders
            '               To prevent these from adding to the attachment pages Improvement was made in cPrintHTM
            'but the following also fixes the issue with those users who already have the ad rule configured
            Dim attachmentFilter As String = txtPrintAttachmentsFilter.Text
            ' A filter starting with a double quote has every double quote removed, not only the
            ' leading one, and the cleaned text is written back to the box and persisted with
            ' SaveSetting. The single-quote check below runs on the already cleaned value, so
            ' '*.pdf' wrapped in double quotes first becomes '*.pdf' and then *.pdf.
            If attachmentFilter.StartsWith(Chr(34)) Then
                attachmentFilter = attachmentFilter.Replace(Chr(34), "")
                txtPrintAttachmentsFilter.Text = attachmentFilter
                SaveSetting(YSUtil_GetAppTitle(), "AutoPrintPro", "FilterAttachmentsText", txtPrintAttachmentsFilter.Text)
            End If
            If attachmentFilter.StartsWith("'") Then
                attachmentFilter = attachmentFilter.Replace("'", "")
                txtPrintAttachmentsFilter.Text = attachmentFilter
                SaveSetting(YSUtil_GetAppTitle(), "AutoPrintPro", "FilterAttachmentsText", txtPrintAttachmentsFilter.Text)
            End If

            'check for asterisk wildcard
            wildcardPos = InStr(1, txtPrintAttachmentsFilter.Text, "*")
            ' Same wildcard rule as for the subject, tested on the text box, which by now holds
            ' the quote-stripped filter; "pdf" asks the question while "*.pdf" does not, and only
            ' Yes lets the save continue.
            If wildcardPos = 0 Then
                response = MsgBox(
                    "The file type extensions you specified do not contain a wildcard, and so an exact match of the " &
                    "filename extensions must occur.  Is this what you intended?", MsgBoxStyle.YesNoCancel,
                    "Auto Print Pro")
                If response = MsgBoxResult.No _
                Or response = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
            End If
        End If

        '20140326  TFS 100241
        'Outlook needs to be restarted in order for these folders to take effect for monitoring.
        If m_warningPromptWanted Or m_ruleIsNew Then
            ' This message is informational only, with no way to cancel, and the save goes on.
            ' m_warningPromptWanted is set by the folder buttons and by folder list text changes
            ' outside initialization, and m_ruleIsNew covers a new rule.
            MsgBox("Outlook must be restarted in order to monitor these folders.", , "Auto Print Pro")
        End If

        ' The wait cursor is set once the checks have passed, as each of them can end the handler.
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' From here on every control is copied into m_rule without further checks.
        m_rule.Enabled = chkEnabled.Checked
        m_rule.Tag = txtTag.Text
        ' DateCreated keeps the value shown on the form, while DateModified is stamped with the
        ' current time on every save.
        m_rule.DateCreated = txtDateCreated.Text
        m_rule.DateModified = Now()
        ' The old folder list is dropped and a new COutlookFolders is built from
        ' m_synchronizeFolderList on each save, so folders no longer in that list do not survive.
        m_rule.MonitoredFolderList = Nothing
        Dim monitoredFolderList As New COutlookFolders
        ' Each entry is a key/value pair whose Value supplies Name, StoreId and EntryId; a new
        ' COutlookFolder is created for every entry.
        For Each entry In m_synchronizeFolderList
            Dim folder As New COutlookFolder
            With folder
                .Name = entry.Value.Name
                .StoreId = entry.Value.StoreId
                .EntryId = entry.Value.EntryId
                ' The full path comes from row i of lstFolderName rather than from the entry; this
                ' relies on the rows being in the same order as m_synchronizeFolderList, which is
                ' how the two folder buttons fill the list.
                .FullPathName = lstFolderName.GetItemText(i, 0)
            End With
            monitoredFolderList.Add(folder)
            folder = Nothing
            i += 1
        Next
        m_rule.MonitoredFolderList = monitoredFolderList

        ' The all-emails flag and the individual condition flags are stored independently, so
        ' condition texts and check states are kept even when all emails is selected.
        m_rule.ConditionTypeAllWanted = optFilterAllEmails.Checked
        m_rule.ConditionTypeSenderNameWanted = chkFilterSender.Checked
        m_rule.ConditionSenderNameValue = txtSender.Text
        m_rule.ConditionTypeSenderAddressWanted = chkFilterSenderAddress.Checked
        m_rule.ConditionSenderAddressValue = txtFilterSenderAddress.Text
        m_rule.ConditionTypeSubjectWanted = chkFilterSubject.Checked
        m_rule.ConditionSubjectValue = txtSubject.Text
        m_rule.ConditionTypeToWanted = chkFilterTo.Checked
        m_rule.ConditionToValue = txtFilterTo.Text

        m_rule.WhatToPrintEmailWanted = chkPrintEmailWanted.Checked
        m_rule.WhatToPrintAttachmentsWanted = chkPrintAttachmentsWanted.Checked
        m_rule.WhatToPrintAttachmentsFilter = txtPrintAttachmentsFilter.Text

        m_rule.SettingsPrinterName = txtPrinterName.Text
        m_rule.OptionsPauseForNSeconds = txtPauseForSeconds.Text
        '20200706   TFS381790   If wanted then save the Category name upon successful printing
        If chkCategorySuccessfulWanted.Checked Then
            ' An unchecked category option is stored as an empty string rather than the combo
            ' text, so the combo's current selection is not saved.
            m_rule.SettingsSetCategoryWhenSuccessfullyPrinted = cboCategoriesSuccessful.Text
        Else
            m_rule.SettingsSetCategoryWhenSuccessfullyPrinted = ""
        End If
        '20200708   TFS381790   If wanted then save the Category name upon FAILURE to print
        If chkCategoryFailureWanted.Checked Then
            m_rule.SettingsSetCategoryWhenFailureToPrint = cboCategoryFailure.Text
        Else
            m_rule.SettingsSetCategoryWhenFailureToPrint = ""
        End If

        m_rule.OptionsMarkEmailAsReadWanted = chkMarkAsReadWanted.Checked
        '"Always use printer, don't ask" text property	0-No   1-Yes
        m_rule.OptionsAlwaysUseTheDefaultPrinterWanted =
            chkAlwaysUseTheDefaultPrinterWanted.Checked
        m_rule.OptionsMoveToFolderWanted = chkMoveToFolderWanted.Checked


        '############################################################################
        'Email Section Changes
        'NOTE:  cboEmailPageType is just the text of the possible pages to print.
        '       The actual page settings are: from page and to page.  Those are set in
        '       the edit boxes.  Based on textbox property 'options" of 3-Allow only
        '       numbers and white spaces, the user can only enter numbers to the edit 
        '       boxes.
        'Also cboEmailPageType has three selected options (user options)
        '"Print all Pages"       (comboPageType property value  0-Add_All)
        '"Print Page(s)"         (comboPageType property value  1-Add_Range)
        '"Print Page X to page Y"(comboPageType property value  2-Add_From_To)
        m_rule.OptionsEmailPageTypes = cboEmailPageType.SelectedIndex
        ' Page numbers are stored as the raw text of the boxes; the SelectedIndex above is -1 when
        ' nothing is selected in the combo.
        m_rule.OptionsEmailPageFrom = txtEmailFromPage.Text
        m_rule.OptionsEmailPageTo = txtEmailToPage.Text
        'END of changes
        '############################################################################

        m_rule.OptionsRemoveEmailHeaderWanted = chkRemoveEmailHeaderWanted.Checked

        m_rule.OptionsAddPageNumbersToEmailsWanted = chkPageNumbersWanted.Checked
        ' Position and alignment are saved as the combo Text, the caption shown, whereas the page
        ' type combos are saved by index.
        m_rule.OptionsAddPageNumbersLocationVertical = cboPageNumberPosition.Text
        m_rule.OptionsAddPageNumbersLocationHorizontal = cboPageNumbersAlignment.Text
        m_rule.OptionsMailboxOwnerNameWanted = chkIncludeAccountNameWanted.Checked
        ' 20101130  TFS 33372  Including Attachment Count on the email header after printing is a new option
        m_rule.OptionsIncludeHeaderWanted = chkIncludeHeaderWanted.Checked
        m_rule.OptionsHeaderStyle = cboHeaderStyle.Text


        '############################################################################
        'Word Section Changes
        'NOTE:  cboWordPageType is just the text of the possible pages to print.
        '       The actual page settings are: from page and to page.  Those are set in
        '       the edit boxes.  Based on textbox property 'options" of 3-Allow only
        '       numbers and white spaces, the user can only enter numbers to the edit 
        '       boxes.
        'Also cboWordPageType has three selected options (user options)
        '"Print all Pages"       (comboPageType property value  0-Add_All)
        '"Print Page(s)"         (comboPageType property value  1-Add_Range)
        '"Print Page X to page Y"(comboPageType property value  2-Add_From_To)
        m_rule.OptionsWordPageTypes = cboWordPageType.SelectedIndex
        ' Word, PDF and image page settings follow the same pattern as email: the combo index plus
        ' from and to page text.
        m_rule.OptionsWordPageFrom = txtWordFromPage.Text
        m_rule.OptionsWordPageTo = txtWordToPage.Text
        'END of changes
        '############################################################################
        ' 20080714  TFS 5999  Save Password for Word attachments

        m_rule.OptionsWordPassword = txtWordPassword.Text

        ' 20090902  TFS 11061  Save Password for Excel attachments

        m_rule.OptionsExcelPassword = txtExcelPassword.Text

        ' Combo indexes 0 and 1 are stored unchanged, while any index of 2 or more collapses to
        ' -1, so index 2 and index 3 are both saved as -1.
        If cboExcelWorksheetsToPrint.SelectedIndex >= 2 Then
            m_rule.OptionsExcelWorksheetsToPrint = -1
        Else
            m_rule.OptionsExcelWorksheetsToPrint = cboExcelWorksheetsToPrint.SelectedIndex
        End If

        ' 20141014 TFS 100702  User is able to specify what browser should be used for printing.
        m_rule.OptionsHTMLPrintMethod = cboHTMLPrintMethod.Text

        '############################################################################
        'PDF Section Changes
        'NOTE:  cboPDFPageType is just the text of the possible pages to print.
        '       The actual page settings are: from page and to page.  Those are set in
        '       the edit boxes.  Based on textbox property 'options" of 3-Allow only
        '       numbers and white spaces, the user can only enter numbers to the edit 
        '       boxes.
        'Also cboPDFPageType has three selected options (user options)
        '"Print all Pages"       (comboPageType property value  0-Add_All)
        '"Print Page(s)"         (comboPageType property value  1-Add_Range)
        '"Print Page X to page Y"(comboPageType property value  2-Add_From_To)
        m_rule.OptionsPDFPageTypes = cboPDFPageType.SelectedIndex
        m_rule.OptionsPDFPageFrom = txtPDFFromPage.Text
        m_rule.OptionsPDFPageTo = txtPDFToPage.Text
        'END of changes
        '############################################################################
        m_rule.OptionsPDFReversePageOrderWanted = chkPDFReversePageOrderWanted.Checked
        m_rule.OptionsPDFAutoCenterWanted = chkPDFAutoCenterWanted.Checked
        m_rule.OptionsPDFAutoRotateWanted = chkPDFAutoRotateWanted.Checked
        m_rule.OptionsPDFOffsetHardMarginsWanted = chkPDFOffsetHardMarginsWanted.Checked
        m_rule.OptionsPDFPassword = txtPDFPassword.Text

        ' The print style is stored as a string; anything other than optBasic checked, including
        ' neither option checked, saves "BuiltIn".
        If optBasic.Checked Then
            m_rule.OptionsPDFPrintStyle = "Basic"
        Else
            m_rule.OptionsPDFPrintStyle = "BuiltIn"
        End If

        ' PDF scaling code is 1 for reduce and 2 for scale; optResizeNone and no selection at all
        ' both fall through to 0.
        If optResizeReduce.Checked Then
            m_rule.OptionsPDFPageScaling = 1
        Else
            If optResizeScale.Checked Then
                m_rule.OptionsPDFPageScaling = 2
            Else
                m_rule.OptionsPDFPageScaling = 0
            End If
        End If

        ' Render options are packed as bit flags: annotations 1, form fields 2, images 4, text 8,
        ' shapes 16. For example, annotations, images and text checked give 1 Or 4 Or 8 = 13. The
        ' flags are saved even when the Basic style has disabled their group box.
        Dim renderOptions As Integer = 0
        If chkPDFRenderAnnotationsWanted.Checked Then renderOptions = renderOptions Or 1
        If chkPDFRenderFormFieldsWanted.Checked Then renderOptions = renderOptions Or 2
        If chkPDFRenderImagesWanted.Checked Then renderOptions = renderOptions Or 4
        If chkPDFRenderShapesWanted.Checked Then renderOptions = renderOptions Or 16
        If chkPDFRenderTextWanted.Checked Then renderOptions = renderOptions Or 8
        m_rule.OptionsPDFItemsToRender = renderOptions

        ' SelectedIndex is stored, which is -1 when no item is selected.
        m_rule.OptionsPDFImageColorMode = cboPDFImageColorMode.SelectedIndex


        '############################################################################
        'Images Section Changes
        'NOTE:  cboImagePageType is just the text of the possible pages to print.
        '       The actual page settings are: from page and to page.  Those are set in
        '       the edit boxes.  Based on textbox property 'options" of 3-Allow only
        '       numbers and white spaces, the user can only enter numbers to the edit 
        '       boxes.
        'Also cboImagePageType has three selected options (user options)
        '"Print all Pages"       (comboPageType property value  0-Add_All)
        '"Print Page(s)"         (comboPageType property value  1-Add_Range)
        '"Print Page X to page Y"(comboPageType property value  2-Add_From_To)
        m_rule.OptionsImagePageTypes = cboImagePageType.SelectedIndex
        m_rule.OptionsImagePageFrom = txtImageFromPage.Text
        m_rule.OptionsImagePageTo = txtImageToPage.Text
        'END of changes
        '############################################################################
        m_rule.OptionsImageAutoRotateWanted = chkImageAutoRotateWanted.Checked
        m_rule.OptionsImageOffsetHardMarginsWanted = chkImageOffsetHardMargins.Checked
        ' Image positions are saved as combo indexes, not as the caption text.
        m_rule.OptionsImagePagePositionHorizontal = cboImagePagePositionHorizontal.SelectedIndex
        m_rule.OptionsImagePagePositionVertical = cboImagePagePositionVertical.SelectedIndex

        ' Same 0/1/2 scaling code as for PDF, with no selection also saving 0.
        If optImageResizeReduce.Checked Then
            m_rule.OptionsImagePageScaling = 1
        Else
            If optImageResizeScale.Checked Then
                m_rule.OptionsImagePageScaling = 2
            Else
                m_rule.OptionsImagePageScaling = 0
            End If
        End If

        ' m_saving is True only while AllDone is raised and the form closes. Close is skipped when
        ' m_formClosing is True, so a save made while the form is already closing does not close
        ' it a second time.
        m_saving = True
        m_result = MsgBoxResult.Ok
        RaiseEvent AllDone(m_result)
        If Not m_formClosing Then Me.Close()
        m_saving = False

        ' Every early return happens before the wait cursor is set, so only this success path and
        ' the Failure path need to restore it.
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Exit Sub

Failure:
        ' The error path reports Err.Description and restores the cursor, but neither raises
        ' AllDone nor closes the form, so the user can correct the input and press OK again.
        YSUtil_MsgBox("Error occurred saving rule.  Reason: " & Err.Description, MsgBoxResult.Ok, "AutoPrintProProp.frmEditRule.Ok")
        Me.Cursor = System.Windows.Forms.Cursors.Arrow


    End Sub

#End Region
#Region "Checked changed events"
    ''' <summary>
    ''' Besides marking dirty, tracks whether the Enabled box was just cleared; the OK handler reads
    ''' this flag to skip its disabled-rule question for a rule switched off in this session.
    ''' </summary>
    Private Sub chkEnabled_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnabled.CheckedChanged
        SetDirty()
        If Not chkEnabled.Checked Then
            m_justDisabledTheRule = True
        Else
            m_justDisabledTheRule = False
        End If
    End Sub

    Private Sub txtTag_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTag.TextChanged
        SetDirty()
    End Sub
    ''' <summary>
    ''' Lets the user pick one folder to monitor and redraws lstFolderName from the result.
    ''' lineNumber records the last step reached (2, 4, 6, 8 or 10) so the Failure message can say
    ''' where an error happened.
    ''' </summary>
    Private Sub cmdChooseSingleFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdChooseSingleFolder.Click
        Dim lineNumber As Integer
        On Error GoTo Failure
        Dim folderName As String
        Dim entryId As String
        Dim storeId As String
        Dim ok As Boolean
        Dim prompt As String
        Dim exProp As ElnetoShared.CExtendedMAPIProperties


        'This function is only called when the user wants to choose a single 
        'folder to monitor.  We do not get this event when we are looping
        'through a previously selected list of folders that this rule monitors
        'due to Outlook shutting down and then starting up again.
        'To continue, the Array OutlookFolderToMonitorAfterUserSelection is 
        'built in the code and filled with either a new folder that the user
        'wants to monitor or an folder that the user previously selected 
        '(when the user chooses to cancel this dialog box)
        lineNumber = 2
        ' The picker object is created only for this call and released right after it.
        exProp = New ElnetoShared.CExtendedMAPIProperties

        prompt = "Select the folder to monitor:"
        ' False asks the picker for a single folder, while the multi-folder button passes True.
        ' m_synchronizeFolderList is passed in and read back below; when ok is False the list box
        ' and flags are left as they were.
        ok = exProp.PickOutlookFolders(m_olApp, False, m_synchronizeFolderList, prompt, "")
        exProp = Nothing
        If ok Then
            lineNumber = 4
            ' The list is cleared and refilled in the order of m_synchronizeFolderList, which
            ' cmdOk_Click relies on when it pairs row i with the i-th folder.
            lstFolderName.ClearItems()
            For Each CFolder In m_synchronizeFolderList
                lineNumber = 6
                folderName = CFolder.Value.Name
                entryId = CFolder.Value.EntryId
                storeId = CFolder.Value.StoreId
                lineNumber = 8
                Dim cfldFolder As New COutlookFolder
                cfldFolder.EntryId = entryId
                cfldFolder.StoreId = storeId
                ' The folder is resolved from its EntryId and StoreId; a Nothing result is only
                ' logged, and the row is still added below.
                Dim mapiFolder As Outlook.MAPIFolder = cfldFolder.FetchOutlookFolder(m_olApp)
                If mapiFolder Is Nothing Then
                    ' This should not happen.  Just putting in safety checks.
                    GlobalToProp.WriteToLog("cmdChooseSingleFolder", "Warning: Mapifolder is nothing")
                    GlobalToProp.WriteToLog("cmdChooseSingleFolder", "EntryId: " & entryId)
                End If
                lineNumber = 10
                ' The displayed text is the folder's FullPathName, replacing the Name read from
                ' the entry above.
                folderName = cfldFolder.FullPathName
                mapiFolder = Nothing
                cfldFolder = Nothing
                lstFolderName.AddItem(folderName)
            Next
            ' Records that folders changed so the OK handler shows the restart message.
            m_warningPromptWanted = True
            SetDirty()
        End If

        Exit Sub

Failure:
        YSUtil_MsgBox("Error occurred at line " & lineNumber & ".  Reason: " & Err.Description, , _
                      "AutoPrintPro.ChooseSingleFolderClick")
    End Sub


    ''' <summary>
    ''' Same flow as the single-folder button, except that the picker may return several folders, a
    ''' Nothing folder is not logged, and the error message carries no step number.
    ''' </summary>
    Private Sub cmdChooseMultiFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdChooseMultiFolder.Click
        On Error GoTo Failure
        Dim folderName As String
        Dim entryId As String
        Dim storeId As String
        Dim ok As Boolean
        Dim prompt As String
        Dim exProp As New ElnetoShared.CExtendedMAPIProperties

        prompt = "Select the folders to monitor:"
        ok = exProp.PickOutlookFolders(m_olApp, True, m_synchronizeFolderList, prompt, "")
        exProp = Nothing
        If ok Then
            lstFolderName.ClearItems()
            ' 6/20/2011 TFS 47581 - Close the Outlook folder that stores a reference to an Explorer.  Release folders immediately
            For Each CFolder In m_synchronizeFolderList
                folderName = CFolder.Value.Name
                entryId = CFolder.Value.EntryId
                storeId = CFolder.Value.StoreId
                Dim cfldFolder As New COutlookFolder
                cfldFolder.EntryId = entryId
                cfldFolder.StoreId = storeId
                Dim mapiFolder As Outlook.MAPIFolder = cfldFolder.FetchOutlookFolder(m_olApp)
                folderName = cfldFolder.FullPathName
                mapiFolder = Nothing
                cfldFolder = Nothing
                lstFolderName.AddItem(folderName)
            Next
            m_warningPromptWanted = True
            SetDirty()
        End If

        Exit Sub

Failure:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, , _
                      "AutoPrintPro.ChooseMultiFolderClick")

    End Sub

    ''' <summary>
    ''' Text changes during initialization only mark the form dirty; afterwards they also request
    ''' the restart message on OK.
    ''' </summary>
    Private Sub lstFolderName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        lstFolderName.TextChanged
        SetDirty()

        If Not m_initializing Then
            m_warningPromptWanted = True
        End If
    End Sub

    Private Sub optFilterAllEmails_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        optFilterAllEmails.CheckedChanged
        SetDirty()
    End Sub

    Private Sub optFilterOnlyThose_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        optFilterOnlyThose.CheckedChanged
        SetDirty()
    End Sub

    ''' <summary>
    ''' Checking this box outside initialization selects "only those" filtering and moves focus to
    ''' the subject text so the condition takes effect; unchecking leaves the option as it is. The
    ''' sender, sender address and To handlers below follow the same pattern.
    ''' </summary>
    Private Sub chkFilterSubject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkFilterSubject.CheckedChanged
        If Not m_initializing And chkFilterSubject.CheckState = CheckState.Checked Then
            optFilterOnlyThose.Checked = True
            txtSubject.Focus()
        End If
        SetDirty()
    End Sub

    Private Sub txtSubject_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtSubject.TextChanged
        SetDirty()
    End Sub

    Private Sub chkFilterSender_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkFilterSender.CheckedChanged
        If Not m_initializing And chkFilterSender.CheckState = CheckState.Checked Then
            optFilterOnlyThose.Checked = True
            txtSender.Focus()
        End If
        SetDirty()
    End Sub

    Private Sub txtSender_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtSender.TextChanged
        SetDirty()
    End Sub
    ' 20130511  TFS 80135  Be able to filter by the sender's email address
    Private Sub chkFilterSenderAddress_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkFilterSenderAddress.CheckedChanged
        If Not m_initializing And chkFilterSenderAddress.CheckState = CheckState.Checked Then
            optFilterOnlyThose.Checked = True
            txtFilterSenderAddress.Focus()
        End If
        SetDirty()
    End Sub

    Private Sub txtFilterSenderAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles txtFilterSenderAddress.TextChanged
        SetDirty()
    End Sub
    Private Sub chkFilterTo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkFilterTo.CheckedChanged
        If Not m_initializing And chkFilterTo.CheckState = CheckState.Checked Then
            optFilterOnlyThose.Checked = True
            txtFilterTo.Focus()
        End If
        SetDirty()
    End Sub

    Private Sub txtFilterTo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtFilterTo.TextChanged
        SetDirty()
    End Sub

    Private Sub chkPrintEmailWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkPrintEmailWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub chkPrintAttachmentsWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkPrintAttachmentsWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub txtPrintAttachmentsFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        txtPrintAttachmentsFilter.TextChanged
        SetDirty()
    End Sub

    ''' <summary>
    ''' PrinterSetup receives the current printer name and returns the chosen one. The text box is
    ''' written only when the name differs, which avoids a redundant TextChanged. SetDirty runs
    ''' either way, even when the same printer comes back.
    ''' </summary>
    Private Sub cmdPrinterSetup_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrinterSetup.Click
        Dim printerName As String
        On Error GoTo Failure
        Dim oPrinterSettings As New CPrinterSettings
        printerName = oPrinterSettings.PrinterSetup(txtPrinterName.Text)
        If printerName <> txtPrinterName.Text Then
            txtPrinterName.Text = printerName
        End If
        oPrinterSettings = Nothing
        SetDirty()
        Exit Sub

Failure:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxResult.Ok, "AutoPrintProProp.frmEditRule.cmdPrinterSetup")
    End Sub

    ''' <summary>
    ''' Runs page setup for the printer named in the text box; nothing is read back, yet the form is
    ''' still marked dirty.
    ''' </summary>
    Private Sub cmdPageSetup_Click(sender As System.Object, e As System.EventArgs) Handles cmdPageSetup.Click
        Dim printerName As String
        On Error GoTo Failure
        Dim oPrinterSettings As New CPrinterSettings
        printerName = txtPrinterName.Text
        oPrinterSettings.PageSetup(printerName)
        oPrinterSettings = Nothing
        SetDirty()
        Exit Sub
Failure:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, MsgBoxResult.Ok, "AutoPrintProProp.frmEditRule.cmdPageSetup")
    End Sub

    Private Sub txtPauseForSeconds_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtPauseForSeconds.TextChanged
        SetDirty()
    End Sub

    Private Sub chkCategorySuccessfulWanted_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkCategorySuccessfulWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub cboCategoriesSuccessful_TextChanged(sender As System.Object, e As System.EventArgs) Handles cboCategoriesSuccessful.TextChanged
        SetDirty()

    End Sub

    Private Sub chkCategoryFailureWanted_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkCategoryFailureWanted.CheckedChanged
        SetDirty()
    End Sub

    ''' <summary>
    ''' For the rule tagged "Retry Printing (toolbar button)", the all-emails option caption follows
    ''' the failure category, so choosing "Failed" shows "Items with Category Failed".
    ''' </summary>
    Private Sub cboCategoryFailure_TextChanged(sender As Object, e As EventArgs) Handles cboCategoryFailure.TextChanged
        SetDirty()
        If m_rule.Tag = "Retry Printing (toolbar button)" Then
            ' 20171128  TFS 282541  Changed text for all options
            optFilterAllEmails.Text = "Items with Category " & cboCategoryFailure.Text
        End If
    End Sub

    Private Sub chkMarkAsReadWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkMarkAsReadWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub chkMoveToFolderWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkMoveToFolderWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub txtMoveToFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtMoveToFolder.TextChanged
        SetDirty()
    End Sub

    Private Sub chkRemoveEmailHeaderWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkRemoveEmailHeaderWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub chkPageNumbersWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkPageNumbersWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub cboPageNumberPosition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cboPageNumberPosition.TextChanged
        SetDirty()
    End Sub

    Private Sub cboPageNumbersAlignment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        cboPageNumbersAlignment.TextChanged
        SetDirty()
    End Sub

    Private Sub chkIncludeAccountNameWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkIncludeAccountNameWanted.CheckedChanged
        SetDirty()
    End Sub

    ' 20101130  TFS 33372  Including Attachment Count on the email header after printing is a new option
    Private Sub chkIncludeAttachmentCount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetDirty()
    End Sub

    '20200804 TFS342883 - IncludeHeaderWanted checkbox options for printing email headers
    Private Sub chkIncludeHeaderWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        chkIncludeHeaderWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub cboHeaderStyle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cboHeaderStyle.TextChanged
        SetDirty()
    End Sub

    Private Sub txtWordPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtWordPassword.TextChanged
        SetDirty()
    End Sub

    Private Sub txtExcelPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtExcelPassword.TextChanged
        SetDirty()
    End Sub

    Private Sub cboExcelWorksheetsToPrint_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        cboExcelWorksheetsToPrint.TextChanged
        SetDirty()
    End Sub

    ' 20141014 TFS 100702  User is able to specify what browser should be used for printing.
    Private Sub cboHTMLPrintMethod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cboHTMLPrintMethod.TextChanged
        SetDirty()
    End Sub

    Private Sub chkPDFReversePageOrderWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkPDFReversePageOrderWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub chkPDFAutoCenterWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkPDFAutoCenterWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub chkPDFAutoRotateWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkPDFAutoRotateWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub chkPDFOffsetHardMarginsWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs _
                                                           ) Handles chkPDFOffsetHardMarginsWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub cboPDFPageSubRange_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetDirty()
    End Sub

    Private Sub txtPDFPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtPDFPassword.TextChanged
        SetDirty()
    End Sub

    Private Sub optResizeNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        optResizeNone.CheckedChanged
        SetDirty()
    End Sub

    Private Sub optResizeReduce_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        optResizeReduce.CheckedChanged
        SetDirty()
    End Sub

    Private Sub optResizeScale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        optResizeScale.CheckedChanged
        SetDirty()
    End Sub

    ''' <summary>
    ''' optBuiltIn and optBasic both set grpPDFItemsToRender, so the group stays enabled only while
    ''' the built-in style is chosen, whichever of the two raises its event first.
    ''' </summary>
    Private Sub optBuiltIn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        optBuiltIn.CheckedChanged

        SetDirty()
        If optBuiltIn.Checked Then
            grpPDFItemsToRender.Enabled = True
        Else
            grpPDFItemsToRender.Enabled = False
        End If

    End Sub

    Private Sub optBasic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        optBasic.CheckedChanged
        SetDirty()
        If optBasic.Checked Then
            grpPDFItemsToRender.Enabled = False
        Else
            grpPDFItemsToRender.Enabled = True
        End If
    End Sub

    Private Sub chkPDFRenderAnnotationsWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs _
                                              ) Handles chkPDFRenderAnnotationsWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub chkPDFRenderFormFieldsWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs _
                                              ) Handles chkPDFRenderFormFieldsWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub chkPDFRenderImagesWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs _
                                              ) Handles chkPDFRenderImagesWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub cboPDFImageColorMode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cboPDFImageColorMode.TextChanged
        SetDirty()
    End Sub

    Private Sub chkPDFRenderShapesWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs _
                                              ) Handles chkPDFRenderShapesWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub chkPDFRenderTextWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkPDFRenderTextWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub chkImageAutoRotateWanted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _
        chkImageAutoRotateWanted.CheckedChanged
        SetDirty()
    End Sub

    Private Sub chkImageOffsetHardMargins_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs _
                                                        ) Handles chkImageOffsetHardMargins.CheckedChanged
        SetDirty()
    End Sub

    Private Sub cboImagePagePositionHorizontal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs _
                                                          ) Handles cboImagePagePositionHorizontal.TextChanged
        SetDirty()
    End Sub

    Private Sub cboImagePagePositionVertical_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs _
                                                        ) Handles cboImagePagePositionVertical.TextChanged
        SetDirty()
    End Sub

    Private Sub optImageResizeNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles optImageResizeNone.CheckedChanged
        SetDirty()
    End Sub

    Private Sub optImageResizeReduce_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles optImageResizeReduce.CheckedChanged
        SetDirty()
    End Sub

    Private Sub optImageResizeScale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles optImageResizeScale.CheckedChanged
        SetDirty()
    End Sub

    Private Sub cboEmailPageType_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cboEmailPageType.TextChanged
        SetDirty()
    End Sub

    ''' <summary>
    ''' Keeps the email page range ordered: when both boxes hold text and the from page exceeds the
    ''' to page, the to page is raised to match, so from 5 and to 3 make to 5. Text that CInt cannot
    ''' convert throws, and the empty Catch drops it, so the boxes stay as typed. Only a change to
    ''' the from page triggers this check.
    ''' </summary>
    Private Sub txtEmailFromPage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtEmailFromPage.TextChanged
        SetDirty()
        Try
            Dim txtFrom As String = txtEmailFromPage.Text
            Dim txtTo As String = txtEmailToPage.Text
            If txtFrom.Length > 0 And txtTo.Length > 0 Then
                If CInt(txtEmailFromPage.Text) > CInt(txtEmailToPage.Text) Then
                    txtEmailToPage.Text = txtEmailFromPage.Text
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region
End Class
