' Provides the event side of a form that edits settings for a collection of rules against a
' running Outlook instance. The caller assigns OutlookApplication and Rules before the form loads,
' because Load and the folder handlers read the stored Outlook application. Load fills the option
' combo boxes while the initializing flag is set, so change events raised by that filling do not
' count as edits. After loading, every control handler funnels into SetDirty, which enables OK,
' and OK sets the result to Ok before closing. The move-to-folder picker writes the chosen folder
' straight into every rule in the collection.
Imports ElnetoShared
Imports AutoPrintPro.AutoPrintProShared

Partial Public Class frmMultiRuleEdit
    Inherits System.Windows.Forms.Form

#Region " Friend Events "

#End Region

#Region " Private Variables "

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Outlook application used for the MAPI namespace, category lists and folder pickers; it must
    ''' be assigned before the form is shown, since Load reads it to fill the category lists.
    ''' </summary>
    Public Property OutlookApplication() As Microsoft.Office.Interop.Outlook.Application
        Get
            Return m_olApp
        End Get
        Set(value As Microsoft.Office.Interop.Outlook.Application)
            m_olApp = value
        End Set
    End Property

    ''' <summary>
    ''' Rule collection edited by this form; cmdMoveToFolder_Click writes the picked folder into
    ''' each rule it holds, so the caller sees those changes through the same object.
    ''' </summary>
    Public Property Rules() As CRules
        Get
            Return m_rules
        End Get
        Set(value As CRules)
            m_rules = value
        End Set
    End Property

#End Region

#Region " Private Methods "
    ''' <summary>
    ''' Marks the form as changed by enabling OK, but only once Load has cleared the initializing
    ''' flag. It never disables OK, so reverting an edit by hand still leaves OK enabled.
    ''' </summary>
    Private Sub SetDirty()

        If Not m_initializing Then
            cmdOk.Enabled = True
        End If

    End Sub

#End Region

#Region " Event Wiring "

    ''' <summary>
    ''' Closes without setting a result, so m_result keeps the Cancel value Load gave it. A modal
    ''' dialog closed this way also reports DialogResult.Cancel to its caller.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()

        Exit Sub
    End Sub

    ''' <summary>
    ''' Prepares the form: fills every combo box, selects the first tab and sets OK's initial state.
    ''' lErrline records progress and is shown in the error message, so a failure reports the last
    ''' marker passed (2, 4, 6, 30 or 32).
    ''' </summary>
    Private Sub frmMultiRuleEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        On Error GoTo ErrHandler

        Dim lErrline As Integer
        YSUtil_SetTheme(Me)


        ' Any runtime error from here on jumps to ErrHandler, which only shows a message. If that
        ' happens before the flag is cleared below, m_initializing stays True and SetDirty keeps
        ' ignoring later edits.
        lErrline = 2

        '------------------------------------------------------------------------
        ' Set up the screen to add a new rule or edit an existing rule.
        '------------------------------------------------------------------------

        m_initializing = True
        ' Default result until OK is pressed, so closing by any other route reads as a cancel.
        m_result = MsgBoxResult.Cancel

        lErrline = 4

        ' Load up the categories combo box
        LoadCategoriesSuccessful()
        ' Each category loader has its own error handler, so an Outlook failure there shows its
        ' own message and Load carries on with the remaining lists.
        LoadCategoriesFailure()

        ' Load up the page number postitions combo box(es)
        LoadPageNumberPosition()

        ' Load up the page number alignments combo box(es)
        LoadPageNumbersAlignment()

        ' Load up the Excel worksheets to print combo box(es)
        LoadExcelWorksheetsToPrint()

        ' Load up the HTML print methods combo box(es)
        LoadHTMLPrintMethod()

        ' Load up the PDF page print subrange combo box(es)
        LoadPDFPageSubRange()

        ' Load up the PDF image color mode combo box(es)
        LoadPDFImageColorMode()

        ' Load up the image page positon horizontal combo box(es)
        LoadImagePagePositionHorizontal()

        ' Load up the image page positon vertical combo box(es)
        LoadImagePagePositionVertical()


        ' These markers are set back to back with no work between them, so an error reported at 6
        ' actually comes from a later step.
        lErrline = 6

        lErrline = 30

        ' Always opens on the first tab, whatever tab was active when the form was designed.
        vsIndexTab1.SelectedIndex = 0
        ' A new rule can be accepted at once without edits; an existing rule needs a change,
        ' through SetDirty, before OK becomes available.
        cmdOk.Enabled = m_ruleIsNew

        ' Reset after the controls are filled, so the flag reflects only user clicks on chkEnabled
        ' made after loading.
        m_justDisabledTheRule = False

        ' From here on, change events count as edits and enable OK.
        m_initializing = False

        lErrline = 32

        ' Brings the form to the front and repaints it so it is visible and focused over the
        ' Outlook window.
        Me.TopLevel = True
        Me.Refresh()
        Me.Activate()

        Exit Sub

ErrHandler:
        YSUtil_MsgBox("Error occurred at line " & lErrline & ". Reason: " & Err.Description, vbOKOnly, "AutoPrintProProp.frmEditRule.Load")

        Exit Sub
    End Sub

    ''' <summary>
    ''' Fills the success category combo with "(none)" followed by the Outlook category names, in
    ''' Outlook's order.
    ''' </summary>
    Private Sub LoadCategoriesSuccessful()

        On Error GoTo ErrHandler

        '------------------------------------------------------------------------
        ' This routine loads all the existing categories into the combo box.
        '------------------------------------------------------------------------

        Dim oNS As Microsoft.Office.Interop.Outlook.NameSpace
        Dim oCategories As Microsoft.Office.Interop.Outlook.Categories
        Dim oCategory As Microsoft.Office.Interop.Outlook.Category
        Dim lIndex As Integer

        ' Clearing first lets the method run again without duplicating entries.
        cboCategoriesSuccessful.ClearItems()

        ' Add "(none)" as the first item in the combo box
        cboCategoriesSuccessful.AddItem("(none)")

        ' Categories are read from the MAPI namespace of the application passed in through
        ' OutlookApplication.
        oNS = m_olApp.GetNamespace("MAPI")
        oCategories = oNS.Categories

        ' Outlook collections are one-based, so with "(none)" at combo index 0 each category lands
        ' at the same index it has in Outlook. With three categories the combo holds four entries,
        ' indexes 0 to 3.
        For lIndex = 1 To oCategories.Count
            oCategory = oCategories.Item(lIndex)

            cboCategoriesSuccessful.AddItem(oCategory.Name)

            ' Each COM reference is released as soon as its name is copied, rather than held for
            ' the whole loop.
            oCategory = Nothing
        Next

        ' Selects "(none)". Any change event this raises arrives while the initializing flag is
        ' set, so it does not enable OK.
        cboCategoriesSuccessful.SelectedIndex = 0

        oCategories = Nothing
        oNS = Nothing

        Exit Sub

ErrHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, , "AutoPrintPro.LoadCategoriesSuccessful")

        Exit Sub
    End Sub

    ''' <summary>
    ''' Same procedure as LoadCategoriesSuccessful, but it fills the failure category combo; the two
    ''' lists end up with identical entries.
    ''' </summary>
    Private Sub LoadCategoriesFailure()

        On Error GoTo ErrHandler

        '------------------------------------------------------------------------
        ' This routine loads all the existing categories into the combo box.
        '------------------------------------------------------------------------

        Dim oNS As Microsoft.Office.Interop.Outlook.NameSpace
        Dim oCategories As Microsoft.Office.Interop.Outlook.Categories
        Dim oCategory As Microsoft.Office.Interop.Outlook.Category
        Dim lIndex As Integer

        cboCategoryFailure.ClearItems()

        ' Add "(none)" as the first item in the combo box
        cboCategoryFailure.AddItem("(none)")

        oNS = m_olApp.GetNamespace("MAPI")
        oCategories = oNS.Categories

        ' One-based walk over Outlook's categories, as in the success list, so combo index n
        ' matches category n.
        For lIndex = 1 To oCategories.Count
            oCategory = oCategories.Item(lIndex)

            cboCategoryFailure.AddItem(oCategory.Name)

            oCategory = Nothing
        Next

        ' Starts on "(none)" so no failure category is chosen until the user picks one.
        cboCategoryFailure.SelectedIndex = 0

        oCategories = Nothing
        oNS = Nothing

        Exit Sub

ErrHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, , "AutoPrintPro.LoadCategoriesFailure")

        Exit Sub
    End Sub

    ''' <summary>
    ''' Fixed choice lists follow. Unlike the category combos, no item is selected after filling,
    ''' and the order of AddItem calls sets each choice's index.
    ''' </summary>
    Private Sub LoadExcelWorksheetsToPrint()
        cboExcelWorksheetsToPrint.ClearItems()

        cboExcelWorksheetsToPrint.AddItem("All")
        cboExcelWorksheetsToPrint.AddItem("Just the first")

    End Sub
    ''' <summary>
    ''' Two choices, "Default" at index 0 and "Word" at index 1.
    ''' </summary>
    Private Sub LoadHTMLPrintMethod()
        cboHTMLPrintMethod.ClearItems()

        cboHTMLPrintMethod.AddItem("Default")
        cboHTMLPrintMethod.AddItem("Word")

    End Sub
    ''' <summary>
    ''' Horizontal placement choices; the vertical list below uses the same three-slot layout with
    ''' Top, Center and Bottom.
    ''' </summary>
    Private Sub LoadImagePagePositionHorizontal()
        cboImagePagePositionHorizontal.ClearItems()

        cboImagePagePositionHorizontal.AddItem("Left")
        cboImagePagePositionHorizontal.AddItem("Center")
        cboImagePagePositionHorizontal.AddItem("Right")

    End Sub

    Private Sub LoadImagePagePositionVertical()
        cboImagePagePositionVertical.ClearItems()

        cboImagePagePositionVertical.AddItem("Top")
        cboImagePagePositionVertical.AddItem("Center")
        cboImagePagePositionVertical.AddItem("Bottom")

    End Sub

    ''' <summary>
    ''' Alignment uses the same Left, Center, Right order as the horizontal image position list.
    ''' </summary>
    Private Sub LoadPageNumbersAlignment()
        cboPageNumbersAlignment.ClearItems()

        cboPageNumbersAlignment.AddItem("Left")
        cboPageNumbersAlignment.AddItem("Center")
        cboPageNumbersAlignment.AddItem("Right")

    End Sub


    ''' <summary>
    ''' The position list offers Center as a middle choice between Top and Bottom.
    ''' </summary>
    Private Sub LoadPageNumberPosition()
        cboPageNumberPosition.ClearItems()

        cboPageNumberPosition.AddItem("Top")
        cboPageNumberPosition.AddItem("Center")
        cboPageNumberPosition.AddItem("Bottom")

    End Sub

    ''' <summary>
    ''' Two color modes, Color first.
    ''' </summary>
    Private Sub LoadPDFImageColorMode()
        cboPDFImageColorMode.ClearItems()

        cboPDFImageColorMode.AddItem("Color")
        cboPDFImageColorMode.AddItem("Monochrome")

    End Sub

    ''' <summary>
    ''' Three page subsets, with "All" at index 0.
    ''' </summary>
    Private Sub LoadPDFPageSubRange()
        cboPDFPageSubRange.ClearItems()

        cboPDFPageSubRange.AddItem("All")
        cboPDFPageSubRange.AddItem("Odd Pages")
        cboPDFPageSubRange.AddItem("Even Pages")

    End Sub

    ''' <summary>
    ''' Records acceptance and closes. Casting works because MsgBoxResult.Ok and DialogResult.OK
    ''' share the same numeric value, so the caller reading DialogResult sees OK.
    ''' </summary>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click

        On Error GoTo ErrHandler

        m_result = MsgBoxResult.Ok
        Me.DialogResult = CType(m_result, DialogResult)
        Me.Close()

        Exit Sub

ErrHandler:

        YSUtil_MsgBox("Error occurred saving rule.  Reason: " & Err.Description, , "AutoPrintProProp.frmEditRule.Ok")
        Exit Sub
    End Sub
    ''' <summary>
    ''' Counts as an edit and remembers whether this click left the rule disabled; the flag follows
    ''' the latest state of the check box rather than accumulating.
    ''' </summary>
    Private Sub chkEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabled.CheckedChanged

        SetDirty()

        If Not chkEnabled.Checked Then
            m_justDisabledTheRule = True
        Else
            m_justDisabledTheRule = False
        End If

        Exit Sub
    End Sub

    ''' <summary>
    ''' Like the other plain change handlers in this region, this only marks the form dirty; values
    ''' are not read or checked when they change.
    ''' </summary>
    Private Sub txtTag_TextChanged(sender As Object, e As EventArgs) Handles txtTag.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Lets the user pick one folder, then rebuilds the folder list box from the whole selection
    ''' list. The lErrline markers feed the error message.
    ''' </summary>
    Private Sub cmdChooseSingleFolder_Click(sender As Object, e As EventArgs) Handles cmdChooseSingleFolder.Click

        On Error GoTo ErrHandler

        '---------------------------------------------------------------------------
        ' This routine lets the user select the folder to synchronize.
        '---------------------------------------------------------------------------
        Dim sFolderName As String
        Dim sFolderEntryid As String
        Dim sFolderStoreId As String
        Dim bRetCode As Boolean
        Dim props As CExtendedMAPIProperties
        Dim oWrapper As COutlookFolder
        Dim oFolder As Microsoft.Office.Interop.Outlook.MAPIFolder
        Dim sMsg As String
        Dim lErrline As Integer

        lErrline = 2

        '-------------------------------------------------------------------
        ' let the user pick the folder(s) to synchronize
        '-------------------------------------------------------------------

        props = New CExtendedMAPIProperties
        sMsg = "Select the folder to monitor:"
        ' False here and True in the multi-folder handler is the only difference between the two
        ' calls. m_synchronizeFolderList is passed in and read back afterwards, so the list box
        ' shows whatever the picker leaves in that list.
        bRetCode = props.PickOutlookFolders(m_olApp, False, m_synchronizeFolderList, sMsg, "")
        props = Nothing

        ' When the picker returns False, the list box and OK state are left untouched.
        If bRetCode Then

            lErrline = 4

            ' The list box is cleared and refilled in full, so it mirrors the list rather than
            ' adding to it.
            lstFolderName.ClearItems()

            For Each oEnum As KeyValuePair(Of String, CFolder) In m_synchronizeFolderList
                lErrline = 6
                sFolderName = oEnum.Value.Name
                sFolderEntryid = oEnum.Value.EntryId
                sFolderStoreId = oEnum.Value.StoreId

                lErrline = 8
                oWrapper = New COutlookFolder
                oWrapper.EntryId = sFolderEntryid
                oWrapper.StoreId = sFolderStoreId

                ' Resolves each stored entry and store ID to a live Outlook folder through the
                ' wrapper.
                oFolder = oWrapper.FetchOutlookFolder(m_olApp)

                ' A folder that cannot be resolved is only logged; its entry is still added below
                ' using the wrapper's path name.
                If oFolder Is Nothing Then
                    Call WriteToLog("cmdChooseSingleFolder", "Warning: Mapifolder is nothing")
                    Call WriteToLog("cmdChooseSingleFolder", "EntryId: " & sFolderEntryid)
                End If


                lErrline = 10
                ' The displayed text is the wrapper's full path, which replaces the Name read from
                ' the list entry above.
                sFolderName = oWrapper.FullPathName

                oFolder = Nothing
                oWrapper = Nothing

                Call lstFolderName.AddItem(sFolderName)
            Next

            ' Only a confirmed selection counts as an edit.
            SetDirty()
        End If

        Exit Sub

ErrHandler:
        sMsg = "Error occurred at line " & lErrline & ".  Reason: " & Err.Description

        YSUtil_MsgBox(sMsg, vbOKOnly, "AutoPrintPro.ChooseSingleFolderClick")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Same flow as the single-folder handler, with multi-selection enabled, no logging for
    ''' unresolved folders and no line marker in the error message.
    ''' </summary>
    Private Sub cmdChooseMultiFolder_Click(sender As Object, e As EventArgs) Handles cmdChooseMultiFolder.Click

        On Error GoTo ErrHandler

        '---------------------------------------------------------------------------
        ' This routine lets the user select the folder(s) to synchronize.
        '---------------------------------------------------------------------------
        Dim sFolderName As String
        Dim sFolderEntryid As String
        Dim sFolderStoreId As String
        Dim bRetCode As Boolean
        Dim props As New CExtendedMAPIProperties
        Dim sMsg As String
        Dim oWrapper As COutlookFolder
        Dim oFolder As Microsoft.Office.Interop.Outlook.MAPIFolder

        '-------------------------------------------------------------------
        ' let the user pick the folder(s) to synchronize
        '-------------------------------------------------------------------

        sMsg = "Select the folders to monitor:"
        ' True allows several folders; the same shared list is read back afterwards.
        bRetCode = props.PickOutlookFolders(m_olApp, True, m_synchronizeFolderList, sMsg, "")
        props = Nothing

        If bRetCode Then

            lstFolderName.ClearItems()

            For Each oEnum As KeyValuePair(Of String, CFolder) In m_synchronizeFolderList
                sFolderName = oEnum.Value.Name
                sFolderEntryid = oEnum.Value.EntryId
                sFolderStoreId = oEnum.Value.StoreId

                oWrapper = New COutlookFolder
                oWrapper.EntryId = sFolderEntryid
                oWrapper.StoreId = sFolderStoreId

                ' The fetched folder is not used after this, but the fetch comes before
                ' FullPathName is read, as in the single-folder handler.
                oFolder = oWrapper.FetchOutlookFolder(m_olApp)
                sFolderName = oWrapper.FullPathName

                oFolder = Nothing
                oWrapper = Nothing

                Call lstFolderName.AddItem(sFolderName)
            Next

            SetDirty()
        End If

        Exit Sub

ErrHandler:
        sMsg = "Error occurred.  Reason: " & Err.Description

        YSUtil_MsgBox(sMsg, vbOKOnly, "AutoPrintPro.ChooseMultiFolderClick")
        Exit Sub
    End Sub

    ''' <summary>
    ''' The two filter options are radio buttons; switching between them raises CheckedChanged on
    ''' both, which simply calls SetDirty twice.
    ''' </summary>
    Private Sub optFilterAllEmails_CheckedChanged(sender As Object, e As EventArgs) Handles optFilterAllEmails.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub optFilterOnlyThose_CheckedChanged(sender As Object, e As EventArgs) Handles optFilterOnlyThose.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkFilterSubject_CheckedChanged(sender As Object, e As EventArgs) Handles chkFilterSubject.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub txtSubject_TextChanged(sender As Object, e As EventArgs) Handles txtSubject.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkFilterSender_CheckedChanged(sender As Object, e As EventArgs) Handles chkFilterSender.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub txtSender_TextChanged(sender As Object, e As EventArgs) Handles txtSender.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkFilterSenderAddress_CheckedChanged(sender As Object, e As EventArgs) Handles chkFilterSenderAddress.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub txtFilterSenderAddress_TextChanged(sender As Object, e As EventArgs) Handles txtFilterSenderAddress.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkFilterTo_CheckedChanged(sender As Object, e As EventArgs) Handles chkFilterTo.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub txtFilterTo_TextChanged(sender As Object, e As EventArgs) Handles txtFilterTo.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkPrintEmailWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrintEmailWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkPrintAttachmentsWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkPrintAttachmentsWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub txtPrintAttachmentsFilter_TextChanged(sender As Object, e As EventArgs) Handles txtPrintAttachmentsFilter.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Opens printer setup starting from the current printer name and shows the name it returns.
    ''' </summary>
    Private Sub cmdPrinterSetup_Click(sender As Object, e As EventArgs) Handles cmdPrinterSetup.Click

        On Error GoTo ErrHandler


        Dim sPrinterName As String
        Dim oClass As CPrinterSettings

        oClass = New CPrinterSettings
        sPrinterName = oClass.PrinterSetup(txtPrinterName.Text)

        ' The text box is rewritten only when the returned name differs from the current one.
        If sPrinterName <> txtPrinterName.Text Then
            txtPrinterName.Text = sPrinterName
        End If

        oClass = Nothing

        ' Marked dirty even when the same printer comes back, since other settings may have
        ' changed in the dialog.
        SetDirty()

        Exit Sub

ErrHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, , "AutoPrintProProp.frmEditRule.cmdPrinterSetup")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Page setup runs against the printer named in the text box; its return value is not used.
    ''' </summary>
    Private Sub cmdPageSetup_Click(sender As Object, e As EventArgs) Handles cmdPageSetup.Click

        On Error GoTo ErrHandler

        Dim oClass As CPrinterSettings
        Dim sPrinterName As String

        sPrinterName = txtPrinterName.Text
        oClass = New CPrinterSettings
        Call oClass.PageSetup(sPrinterName)
        oClass = Nothing

        ' Always treated as an edit once the dialog returns without an error.
        SetDirty()

        Exit Sub

ErrHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, , "AutoPrintProProp.frmEditRule.cmdPageSetup")
        Exit Sub
    End Sub

    Private Sub chkCategorySuccessfulWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkCategorySuccessfulWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub cboCategoriesSuccessful_TextChanged(sender As Object, e As EventArgs) Handles cboCategoriesSuccessful.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkCategoryFailureWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkCategoryFailureWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub cboCategoryFailure_TextChanged(sender As Object, e As EventArgs) Handles cboCategoryFailure.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkMarkAsReadWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkMarkAsReadWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkMoveToFolderWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkMoveToFolderWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub txtMoveToFolder_TextChanged(sender As Object, e As EventArgs) Handles txtMoveToFolder.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkRemoveEmailHeaderWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkRemoveEmailHeaderWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkPageNumbersWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkPageNumbersWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub cboPageNumberPosition_TextChanged(sender As Object, e As EventArgs) Handles cboPageNumberPosition.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub cboPageNumbersAlignment_TextChanged(sender As Object, e As EventArgs) Handles cboPageNumbersAlignment.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkIncludeAccountNameWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkIncludeAccountNameWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkIncludeAttachmentCount_CheckedChanged(sender As Object, e As EventArgs) Handles chkIncludeAttachmentCount.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Password fields mark the form dirty on every keystroke, like the other text boxes.
    ''' </summary>
    Private Sub txtWordPassword_TextChanged(sender As Object, e As EventArgs) Handles txtWordPassword.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub txtExcelPassword_TextChanged(sender As Object, e As EventArgs) Handles txtExcelPassword.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub cboExcelWorksheetsToPrint_TextChanged(sender As Object, e As EventArgs) Handles cboExcelWorksheetsToPrint.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub cboHTMLPrintMethod_TextChanged(sender As Object, e As EventArgs) Handles cboHTMLPrintMethod.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkPDFReversePageOrderWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDFReversePageOrderWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkPDFAutoCenterWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDFAutoCenterWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkPDFAutoRotateWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDFAutoRotateWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkPDFOffsetHardMarginsWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDFOffsetHardMarginsWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub cboPDFPageSubRange_TextChanged(sender As Object, e As EventArgs) Handles cboPDFPageSubRange.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub txtPDFPassword_TextChanged(sender As Object, e As EventArgs) Handles txtPDFPassword.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Each group of resize options is a set of radio buttons, so one user choice raises two change
    ''' events, one for the option turned off and one for the option turned on.
    ''' </summary>
    Private Sub optResizeNone_CheckedChanged(sender As Object, e As EventArgs) Handles optResizeNone.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub optResizeReduce_CheckedChanged(sender As Object, e As EventArgs) Handles optResizeReduce.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub optResizeScale_CheckedChanged(sender As Object, e As EventArgs) Handles optResizeScale.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkPDFRenderAnnotationsWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDFRenderAnnotationsWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkPDFRenderFormFieldsWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDFRenderFormFieldsWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkPDFRenderImagesWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDFRenderImagesWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub cboPDFImageColorMode_TextChanged(sender As Object, e As EventArgs) Handles cboPDFImageColorMode.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkPDFRenderShapesWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDFRenderShapesWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkPDFRenderTextWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDFRenderTextWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkImageAutoRotateWanted_CheckedChanged(sender As Object, e As EventArgs) Handles chkImageAutoRotateWanted.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub chkImageOffsetHardMargins_CheckedChanged(sender As Object, e As EventArgs) Handles chkImageOffsetHardMargins.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub cboImagePagePositionHorizontal_TextChanged(sender As Object, e As EventArgs) Handles cboImagePagePositionHorizontal.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub cboImagePagePositionVertical_TextChanged(sender As Object, e As EventArgs) Handles cboImagePagePositionVertical.TextChanged
        SetDirty()
        Exit Sub
    End Sub

    ''' <summary>
    ''' The image resize options behave like the PDF ones above and feed the same dirty flag.
    ''' </summary>
    Private Sub optImageResizeNone_CheckedChanged(sender As Object, e As EventArgs) Handles optImageResizeNone.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub optImageResizeReduce_CheckedChanged(sender As Object, e As EventArgs) Handles optImageResizeReduce.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    Private Sub optImageResizeScale_CheckedChanged(sender As Object, e As EventArgs) Handles optImageResizeScale.CheckedChanged
        SetDirty()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Lets the user pick a target folder and writes it into every rule in the collection at once,
    ''' then shows its path.
    ''' </summary>
    Private Sub cmdMoveToFolder_Click(sender As Object, e As EventArgs) Handles cmdMoveToFolder.Click

        On Error GoTo ErrHandler

        ' Despite their m_ prefix, these are locals that exist only for this call.
        Dim m_oNameSpace As Microsoft.Office.Interop.Outlook.NameSpace
        Dim m_oMAPIFolder As Microsoft.Office.Interop.Outlook.MAPIFolder
        Dim oRule As CRule
        Dim lIndex As Integer

        m_oNameSpace = m_olApp.GetNamespace("MAPI")
        ' PickFolder returns Nothing when the user cancels, and the If below then skips every
        ' change.
        m_oMAPIFolder = m_oNameSpace.PickFolder()

        If Not m_oMAPIFolder Is Nothing Then

            ' Rules are indexed from 0 to Count - 1. With no rules the loop does nothing, but the
            ' text box is still updated and OK enabled.
            For lIndex = 0 To m_rules.Count - 1
                oRule = m_rules.Item(lIndex)

                ' Name, path, entry ID and store ID are stored together so the folder can later be
                ' found again or shown by path.
                oRule.OptionsMoveToFolderName = m_oMAPIFolder.Name
                oRule.OptionsMoveToFolderPath = m_oMAPIFolder.FolderPath
                oRule.OptionsMoveToFolderEntryId = m_oMAPIFolder.EntryID
                oRule.OptionsMoveToFolderStoreId = m_oMAPIFolder.StoreID

                oRule = Nothing
            Next

            ' Setting the text raises txtMoveToFolder_TextChanged, which also marks the form
            ' dirty; the explicit call below does not depend on that.
            txtMoveToFolder.Text = m_oMAPIFolder.FolderPath

            SetDirty()
        End If


        ' The COM references are dropped after both the chosen and the cancelled path; an error
        ' jumps past this line to the handler instead.
        m_oMAPIFolder = Nothing
        m_oNameSpace = Nothing

        Exit Sub

ErrHandler:
        YSUtil_MsgBox("Error occurred.  Reason: " & Err.Description, , "AutoPrintProProp.frmEditRule.cmdMoveToFolder")

        Exit Sub
    End Sub

#End Region


End Class
