Partial Class frmEditRule
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditRule))
        Me.vsIndexTab1 = New C1.Win.C1Command.C1DockingTab
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage
        Me.cmdCancel = New C1.Win.C1Input.C1Button
        Me.cmdOk = New C1.Win.C1Input.C1Button
        Me.grpDates = New System.Windows.Forms.GroupBox
        Me.txtDateLastUsed = New C1.Win.C1Input.C1TextBox
        Me.txtDateLastModified = New C1.Win.C1Input.C1TextBox
        Me.txtDateCreated = New C1.Win.C1Input.C1TextBox
        Me.lblLastUsed = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.lblLastModified = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.lblDateCreated = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.lblRuleNameDescription = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.txtTag = New C1.Win.C1Input.C1TextBox
        Me.chkEnabled = New System.Windows.Forms.CheckBox
        Me.grpWhatToPrint = New System.Windows.Forms.GroupBox
        Me.lblWhatToPrintInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.txtPrintAttachmentsFilter = New C1.Win.C1Input.C1TextBox
        Me.chkPrintAttachmentsWanted = New System.Windows.Forms.CheckBox
        Me.chkPrintEmailWanted = New System.Windows.Forms.CheckBox
        Me.grpFilterRules = New System.Windows.Forms.GroupBox
        Me.txtFilterTo = New C1.Win.C1Input.C1TextBox
        Me.txtFilterSenderAddress = New C1.Win.C1Input.C1TextBox
        Me.txtSender = New C1.Win.C1Input.C1TextBox
        Me.txtSubject = New C1.Win.C1Input.C1TextBox
        Me.chkFilterTo = New System.Windows.Forms.CheckBox
        Me.chkFilterSenderAddress = New System.Windows.Forms.CheckBox
        Me.chkFilterSender = New System.Windows.Forms.CheckBox
        Me.chkFilterSubject = New System.Windows.Forms.CheckBox
        Me.optFilterOnlyThose = New System.Windows.Forms.RadioButton
        Me.optFilterAllEmails = New System.Windows.Forms.RadioButton
        Me.grpFoldersToMonitor = New System.Windows.Forms.GroupBox
        Me.lstFolderName = New C1.Win.C1List.C1List
        Me.cmdChooseMultiFolder = New C1.Win.C1Input.C1Button
        Me.cmdChooseSingleFolder = New C1.Win.C1Input.C1Button
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage
        Me.lblOverallOptionsInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.grpActions = New System.Windows.Forms.GroupBox
        Me.cboCategoryFailure = New C1.Win.C1List.C1Combo
        Me.cmdMoveToFolder = New C1.Win.C1Input.C1Button
        Me.txtMoveToFolder = New C1.Win.C1Input.C1TextBox
        Me.chkCategoryFailureWanted = New System.Windows.Forms.CheckBox
        Me.chkCategorySuccessfulWanted = New System.Windows.Forms.CheckBox
        Me.lblCategoryFailureInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.chkMoveToFolderWanted = New System.Windows.Forms.CheckBox
        Me.chkMarkAsReadWanted = New System.Windows.Forms.CheckBox
        Me.lblCategoriesSuccessfulInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.cboCategoriesSuccessful = New C1.Win.C1List.C1Combo
        Me.lblActionsInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.grpPrinter = New System.Windows.Forms.GroupBox
        Me.chkAlwaysUseTheDefaultPrinterWanted = New System.Windows.Forms.CheckBox
        Me.lbl2PauseforSeconds = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.txtPauseForSeconds = New C1.Win.C1Input.C1TextBox
        Me.lbl1PauseForSeconds = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.cmdPageSetup = New C1.Win.C1Input.C1Button
        Me.lblPageSetupInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.txtPrinterName = New C1.Win.C1Input.C1TextBox
        Me.lblPrinterSettingsInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.cmdPrinterSetup = New C1.Win.C1Input.C1Button
        Me.lblPrinterName = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.C1DockingTabPage3 = New C1.Win.C1Command.C1DockingTabPage
        Me.grpHTMLOptions = New System.Windows.Forms.GroupBox
        Me.lblHTMLOptionsInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.cboHTMLPrintMethod = New C1.Win.C1List.C1Combo
        Me.lblHTMLPrintMethod = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.grpExcelOptions = New System.Windows.Forms.GroupBox
        Me.lblExcelWorksheetsToPrint = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.cboExcelWorksheetsToPrint = New C1.Win.C1List.C1Combo
        Me.txtExcelPassword = New C1.Win.C1Input.C1TextBox
        Me.lblExcelPassword = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.lblExcelOptionsInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.grpWordOptions = New System.Windows.Forms.GroupBox
        Me.lblWordLeaveBlankInstructions = New System.Windows.Forms.Label
        Me.lblWordFromPage = New System.Windows.Forms.Label
        Me.txtWordToPage = New C1.Win.C1Input.C1TextBox
        Me.lblWordToPage = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.txtWordFromPage = New C1.Win.C1Input.C1TextBox
        Me.lblWordPagesToPrint = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.cboWordPageType = New C1.Win.C1List.C1Combo
        Me.txtWordPassword = New C1.Win.C1Input.C1TextBox
        Me.lblWordPassword = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.lblWordOptionInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.grpEmailOptions = New System.Windows.Forms.GroupBox
        Me.lblEmailLeaveBlankInstructions = New System.Windows.Forms.Label
        Me.chkIncludeHeaderWanted = New System.Windows.Forms.CheckBox
        Me.cboHeaderStyle = New C1.Win.C1List.C1Combo
        Me.lblEmailFromPage = New System.Windows.Forms.Label
        Me.txtEmailToPage = New C1.Win.C1Input.C1TextBox
        Me.lblEmailToPage = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.txtEmailFromPage = New C1.Win.C1Input.C1TextBox
        Me.lblEmailPagesToPrint = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.cboEmailPageType = New C1.Win.C1List.C1Combo
        Me.lblEmailOptionsInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.cboPageNumbersAlignment = New C1.Win.C1List.C1Combo
        Me.lblPageNumbersInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.cboPageNumberPosition = New C1.Win.C1List.C1Combo
        Me.chkRemoveEmailHeaderWanted = New System.Windows.Forms.CheckBox
        Me.chkPageNumbersWanted = New System.Windows.Forms.CheckBox
        Me.chkIncludeAccountNameWanted = New System.Windows.Forms.CheckBox
        Me.C1DockingTabPage4 = New C1.Win.C1Command.C1DockingTabPage
        Me.grpPDFOptions = New System.Windows.Forms.GroupBox
        Me.cmdHardMarginsPageSetup = New C1.Win.C1Input.C1Button
        Me.FramePrintMethods = New System.Windows.Forms.GroupBox
        Me.optBasic = New System.Windows.Forms.RadioButton
        Me.optBuiltIn = New System.Windows.Forms.RadioButton
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.lblPDFLeaveBlankInstructions = New System.Windows.Forms.Label
        Me.lblPDFFromPage = New System.Windows.Forms.Label
        Me.txtPDFToPage = New C1.Win.C1Input.C1TextBox
        Me.lblPDFToPage = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.txtPDFFromPage = New C1.Win.C1Input.C1TextBox
        Me.lblPDFPagesToPrint = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.cboPDFPageType = New C1.Win.C1List.C1Combo
        Me.chkPDFReversePageOrderWanted = New System.Windows.Forms.CheckBox
        Me.txtPDFPassword = New C1.Win.C1Input.C1TextBox
        Me.lblPDFPassword = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.grpPDFItemsToRender = New System.Windows.Forms.GroupBox
        Me.lblPDFImageColorMode = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.cboPDFImageColorMode = New C1.Win.C1List.C1Combo
        Me.chkPDFRenderTextWanted = New System.Windows.Forms.CheckBox
        Me.chkPDFRenderShapesWanted = New System.Windows.Forms.CheckBox
        Me.chkPDFRenderImagesWanted = New System.Windows.Forms.CheckBox
        Me.chkPDFRenderFormFieldsWanted = New System.Windows.Forms.CheckBox
        Me.chkPDFRenderAnnotationsWanted = New System.Windows.Forms.CheckBox
        Me.grpPageScalingOptions = New System.Windows.Forms.GroupBox
        Me.optResizeNone = New System.Windows.Forms.RadioButton
        Me.optResizeScale = New System.Windows.Forms.RadioButton
        Me.optResizeReduce = New System.Windows.Forms.RadioButton
        Me.lblPDFOptionsInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.chkPDFAutoCenterWanted = New System.Windows.Forms.CheckBox
        Me.chkPDFAutoRotateWanted = New System.Windows.Forms.CheckBox
        Me.chkPDFOffsetHardMarginsWanted = New System.Windows.Forms.CheckBox
        Me.C1DockingTabPage5 = New C1.Win.C1Command.C1DockingTabPage
        Me.grpImageOptions = New System.Windows.Forms.GroupBox
        Me.lblImageLeaveBlankInstructions = New System.Windows.Forms.Label
        Me.lblImageFromPage = New System.Windows.Forms.Label
        Me.txtImageToPage = New C1.Win.C1Input.C1TextBox
        Me.lblImageToPage = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.txtImageFromPage = New C1.Win.C1Input.C1TextBox
        Me.lblImagePagesToPrint = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.cboImagePageType = New C1.Win.C1List.C1Combo
        Me.grpImagePositionOptions = New System.Windows.Forms.GroupBox
        Me.lblImagePagePositionVertical = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.cboImagePagePositionVertical = New C1.Win.C1List.C1Combo
        Me.lblImagePagePositionHorizontal = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.cboImagePagePositionHorizontal = New C1.Win.C1List.C1Combo
        Me.grpImagePageScalingOptions = New System.Windows.Forms.GroupBox
        Me.optImageResizeNone = New System.Windows.Forms.RadioButton
        Me.optImageResizeScale = New System.Windows.Forms.RadioButton
        Me.optImageResizeReduce = New System.Windows.Forms.RadioButton
        Me.chkImageOffsetHardMargins = New System.Windows.Forms.CheckBox
        Me.chkImageAutoRotateWanted = New System.Windows.Forms.CheckBox
        Me.lblImageFileTypesSupported = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.lblImageInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.vsIndexTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.vsIndexTab1.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDates.SuspendLayout()
        CType(Me.txtDateLastUsed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateLastModified, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateCreated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWhatToPrint.SuspendLayout()
        CType(Me.txtPrintAttachmentsFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFilterRules.SuspendLayout()
        CType(Me.txtFilterTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilterSenderAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFoldersToMonitor.SuspendLayout()
        CType(Me.lstFolderName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdChooseMultiFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdChooseSingleFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.grpActions.SuspendLayout()
        CType(Me.cboCategoryFailure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdMoveToFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMoveToFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCategoriesSuccessful, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPrinter.SuspendLayout()
        CType(Me.txtPauseForSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPageSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrinterName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPrinterSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage3.SuspendLayout()
        Me.grpHTMLOptions.SuspendLayout()
        CType(Me.cboHTMLPrintMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpExcelOptions.SuspendLayout()
        CType(Me.cboExcelWorksheetsToPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExcelPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWordOptions.SuspendLayout()
        CType(Me.txtWordToPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWordFromPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboWordPageType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWordPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEmailOptions.SuspendLayout()
        CType(Me.cboHeaderStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailToPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailFromPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEmailPageType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPageNumbersAlignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPageNumberPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage4.SuspendLayout()
        Me.grpPDFOptions.SuspendLayout()
        CType(Me.cmdHardMarginsPageSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FramePrintMethods.SuspendLayout()
        CType(Me.txtPDFToPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPDFFromPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPDFPageType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPDFPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPDFItemsToRender.SuspendLayout()
        CType(Me.cboPDFImageColorMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPageScalingOptions.SuspendLayout()
        Me.C1DockingTabPage5.SuspendLayout()
        Me.grpImageOptions.SuspendLayout()
        CType(Me.txtImageToPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImageFromPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboImagePageType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpImagePositionOptions.SuspendLayout()
        CType(Me.cboImagePagePositionVertical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboImagePagePositionHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpImagePageScalingOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'vsIndexTab1
        '
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage1)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage2)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage3)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage4)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage5)
        Me.vsIndexTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vsIndexTab1.Location = New System.Drawing.Point(0, 0)
        Me.vsIndexTab1.Name = "vsIndexTab1"
        Me.vsIndexTab1.SelectedIndex = 2
        Me.vsIndexTab1.Size = New System.Drawing.Size(599, 579)
        Me.vsIndexTab1.TabIndex = 1
        Me.vsIndexTab1.TabsSpacing = 5
        Me.vsIndexTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007
        Me.vsIndexTab1.TabTextAlignment = System.Drawing.StringAlignment.Near
        Me.vsIndexTab1.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.vsIndexTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTabPage1.Controls.Add(Me.cmdCancel)
        Me.C1DockingTabPage1.Controls.Add(Me.cmdOk)
        Me.C1DockingTabPage1.Controls.Add(Me.grpDates)
        Me.C1DockingTabPage1.Controls.Add(Me.lblRuleNameDescription)
        Me.C1DockingTabPage1.Controls.Add(Me.txtTag)
        Me.C1DockingTabPage1.Controls.Add(Me.chkEnabled)
        Me.C1DockingTabPage1.Controls.Add(Me.grpWhatToPrint)
        Me.C1DockingTabPage1.Controls.Add(Me.grpFilterRules)
        Me.C1DockingTabPage1.Controls.Add(Me.grpFoldersToMonitor)
        Me.C1DockingTabPage1.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage1.Name = "C1DockingTabPage1"
        Me.C1DockingTabPage1.Size = New System.Drawing.Size(597, 554)
        Me.C1DockingTabPage1.TabIndex = 0
        Me.C1DockingTabPage1.Text = "&General"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(458, 518)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(129, 26)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'cmdOk
        '
        Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOk.Location = New System.Drawing.Point(317, 518)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(129, 26)
        Me.cmdOk.TabIndex = 11
        Me.cmdOk.Text = "&OK"
        Me.ToolTip1.SetToolTip(Me.cmdOk, "Save rule")
        Me.cmdOk.UseVisualStyleBackColor = True
        Me.cmdOk.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'grpDates
        '
        Me.grpDates.Controls.Add(Me.txtDateLastUsed)
        Me.grpDates.Controls.Add(Me.txtDateLastModified)
        Me.grpDates.Controls.Add(Me.txtDateCreated)
        Me.grpDates.Controls.Add(Me.lblLastUsed)
        Me.grpDates.Controls.Add(Me.lblLastModified)
        Me.grpDates.Controls.Add(Me.lblDateCreated)
        Me.grpDates.Location = New System.Drawing.Point(343, 11)
        Me.grpDates.Name = "grpDates"
        Me.grpDates.Size = New System.Drawing.Size(248, 100)
        Me.grpDates.TabIndex = 10
        Me.grpDates.TabStop = False
        Me.grpDates.Text = "Dates"
        Me.ToolTip1.SetToolTip(Me.grpDates, "Rule Date Infomation")
        '
        'txtDateLastUsed
        '
        Me.txtDateLastUsed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateLastUsed.Location = New System.Drawing.Point(83, 68)
        Me.txtDateLastUsed.Name = "txtDateLastUsed"
        Me.txtDateLastUsed.ReadOnly = True
        Me.txtDateLastUsed.Size = New System.Drawing.Size(152, 18)
        Me.txtDateLastUsed.TabIndex = 15
        Me.txtDateLastUsed.TabStop = False
        Me.txtDateLastUsed.Tag = Nothing
        Me.txtDateLastUsed.TextDetached = True
        '
        'txtDateLastModified
        '
        Me.txtDateLastModified.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateLastModified.Location = New System.Drawing.Point(83, 46)
        Me.txtDateLastModified.Name = "txtDateLastModified"
        Me.txtDateLastModified.ReadOnly = True
        Me.txtDateLastModified.Size = New System.Drawing.Size(152, 18)
        Me.txtDateLastModified.TabIndex = 14
        Me.txtDateLastModified.TabStop = False
        Me.txtDateLastModified.Tag = Nothing
        Me.txtDateLastModified.TextDetached = True
        '
        'txtDateCreated
        '
        Me.txtDateCreated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateCreated.Location = New System.Drawing.Point(83, 24)
        Me.txtDateCreated.Name = "txtDateCreated"
        Me.txtDateCreated.ReadOnly = True
        Me.txtDateCreated.Size = New System.Drawing.Size(152, 18)
        Me.txtDateCreated.TabIndex = 13
        Me.txtDateCreated.TabStop = False
        Me.txtDateCreated.Tag = Nothing
        Me.txtDateCreated.TextDetached = True
        '
        'lblLastUsed
        '
        Me.lblLastUsed.AutoSize = True
        Me.lblLastUsed.Location = New System.Drawing.Point(12, 68)
        Me.lblLastUsed.Name = "lblLastUsed"
        Me.lblLastUsed.Size = New System.Drawing.Size(57, 19)
        Me.lblLastUsed.TabIndex = 12
        Me.lblLastUsed.TabStop = False
        Me.lblLastUsed.Text = "Last Used:"
        Me.lblLastUsed.UseMnemonic = True
        '
        'lblLastModified
        '
        Me.lblLastModified.AutoSize = True
        Me.lblLastModified.Location = New System.Drawing.Point(11, 46)
        Me.lblLastModified.Name = "lblLastModified"
        Me.lblLastModified.Size = New System.Drawing.Size(72, 19)
        Me.lblLastModified.TabIndex = 11
        Me.lblLastModified.TabStop = False
        Me.lblLastModified.Text = "Last Modified:"
        Me.lblLastModified.UseMnemonic = True
        '
        'lblDateCreated
        '
        Me.lblDateCreated.AutoSize = True
        Me.lblDateCreated.Location = New System.Drawing.Point(11, 23)
        Me.lblDateCreated.Name = "lblDateCreated"
        Me.lblDateCreated.Size = New System.Drawing.Size(72, 19)
        Me.lblDateCreated.TabIndex = 10
        Me.lblDateCreated.TabStop = False
        Me.lblDateCreated.Text = "Date Created:"
        Me.lblDateCreated.UseMnemonic = True
        '
        'lblRuleNameDescription
        '
        Me.lblRuleNameDescription.AutoSize = True
        Me.lblRuleNameDescription.Location = New System.Drawing.Point(14, 31)
        Me.lblRuleNameDescription.Name = "lblRuleNameDescription"
        Me.lblRuleNameDescription.Size = New System.Drawing.Size(120, 19)
        Me.lblRuleNameDescription.TabIndex = 3
        Me.lblRuleNameDescription.TabStop = False
        Me.lblRuleNameDescription.Text = "Rule Name/Description:"
        Me.lblRuleNameDescription.UseMnemonic = True
        '
        'txtTag
        '
        Me.txtTag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTag.Location = New System.Drawing.Point(15, 51)
        Me.txtTag.Name = "txtTag"
        Me.txtTag.Size = New System.Drawing.Size(292, 18)
        Me.txtTag.TabIndex = 1
        Me.txtTag.Tag = Nothing
        Me.txtTag.TextDetached = True
        Me.ToolTip1.SetToolTip(Me.txtTag, "Rule name")
        '
        'chkEnabled
        '
        Me.chkEnabled.AutoSize = True
        Me.chkEnabled.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnabled.Location = New System.Drawing.Point(17, 15)
        Me.chkEnabled.Name = "chkEnabled"
        Me.chkEnabled.Size = New System.Drawing.Size(65, 17)
        Me.chkEnabled.TabIndex = 0
        Me.chkEnabled.Text = "Enabled"
        Me.ToolTip1.SetToolTip(Me.chkEnabled, "Enable Rule")
        Me.chkEnabled.UseVisualStyleBackColor = True
        '
        'grpWhatToPrint
        '
        Me.grpWhatToPrint.AutoSize = True
        Me.grpWhatToPrint.Controls.Add(Me.lblWhatToPrintInstructions)
        Me.grpWhatToPrint.Controls.Add(Me.txtPrintAttachmentsFilter)
        Me.grpWhatToPrint.Controls.Add(Me.chkPrintAttachmentsWanted)
        Me.grpWhatToPrint.Controls.Add(Me.chkPrintEmailWanted)
        Me.grpWhatToPrint.Location = New System.Drawing.Point(10, 407)
        Me.grpWhatToPrint.Name = "grpWhatToPrint"
        Me.grpWhatToPrint.Size = New System.Drawing.Size(581, 78)
        Me.grpWhatToPrint.TabIndex = 6
        Me.grpWhatToPrint.TabStop = False
        Me.grpWhatToPrint.Text = "What To Print"
        '
        'lblWhatToPrintInstructions
        '
        Me.lblWhatToPrintInstructions.AutoSize = True
        Me.lblWhatToPrintInstructions.Location = New System.Drawing.Point(236, 20)
        Me.lblWhatToPrintInstructions.Name = "lblWhatToPrintInstructions"
        Me.lblWhatToPrintInstructions.Size = New System.Drawing.Size(156, 19)
        Me.lblWhatToPrintInstructions.TabIndex = 3
        Me.lblWhatToPrintInstructions.TabStop = False
        Me.lblWhatToPrintInstructions.Text = "Use a "";"" to separate your items"
        Me.lblWhatToPrintInstructions.UseMnemonic = True
        '
        'txtPrintAttachmentsFilter
        '
        Me.txtPrintAttachmentsFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrintAttachmentsFilter.Location = New System.Drawing.Point(230, 39)
        Me.txtPrintAttachmentsFilter.Name = "txtPrintAttachmentsFilter"
        Me.txtPrintAttachmentsFilter.Size = New System.Drawing.Size(307, 18)
        Me.txtPrintAttachmentsFilter.TabIndex = 2
        Me.txtPrintAttachmentsFilter.Tag = Nothing
        Me.txtPrintAttachmentsFilter.TextDetached = True
        '
        'chkPrintAttachmentsWanted
        '
        Me.chkPrintAttachmentsWanted.AutoSize = True
        Me.chkPrintAttachmentsWanted.Location = New System.Drawing.Point(13, 40)
        Me.chkPrintAttachmentsWanted.Name = "chkPrintAttachmentsWanted"
        Me.chkPrintAttachmentsWanted.Size = New System.Drawing.Size(206, 17)
        Me.chkPrintAttachmentsWanted.TabIndex = 1
        Me.chkPrintAttachmentsWanted.Text = "Print Attachments With This File Type:"
        Me.ToolTip1.SetToolTip(Me.chkPrintAttachmentsWanted, "Print all attachment or filter by file extension which accept wildcard characters")
        Me.chkPrintAttachmentsWanted.UseVisualStyleBackColor = True
        '
        'chkPrintEmailWanted
        '
        Me.chkPrintEmailWanted.AutoSize = True
        Me.chkPrintEmailWanted.Location = New System.Drawing.Point(13, 21)
        Me.chkPrintEmailWanted.Name = "chkPrintEmailWanted"
        Me.chkPrintEmailWanted.Size = New System.Drawing.Size(97, 17)
        Me.chkPrintEmailWanted.TabIndex = 0
        Me.chkPrintEmailWanted.Text = "Print The Email"
        Me.ToolTip1.SetToolTip(Me.chkPrintEmailWanted, "Print the email only")
        Me.chkPrintEmailWanted.UseVisualStyleBackColor = True
        '
        'grpFilterRules
        '
        Me.grpFilterRules.AutoSize = True
        Me.grpFilterRules.Controls.Add(Me.txtFilterTo)
        Me.grpFilterRules.Controls.Add(Me.txtFilterSenderAddress)
        Me.grpFilterRules.Controls.Add(Me.txtSender)
        Me.grpFilterRules.Controls.Add(Me.txtSubject)
        Me.grpFilterRules.Controls.Add(Me.chkFilterTo)
        Me.grpFilterRules.Controls.Add(Me.chkFilterSenderAddress)
        Me.grpFilterRules.Controls.Add(Me.chkFilterSender)
        Me.grpFilterRules.Controls.Add(Me.chkFilterSubject)
        Me.grpFilterRules.Controls.Add(Me.optFilterOnlyThose)
        Me.grpFilterRules.Controls.Add(Me.optFilterAllEmails)
        Me.grpFilterRules.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFilterRules.Location = New System.Drawing.Point(10, 246)
        Me.grpFilterRules.Name = "grpFilterRules"
        Me.grpFilterRules.Size = New System.Drawing.Size(581, 160)
        Me.grpFilterRules.TabIndex = 5
        Me.grpFilterRules.TabStop = False
        Me.grpFilterRules.Text = "Filter Rules"
        Me.ToolTip1.SetToolTip(Me.grpFilterRules, "The ""Filtering Rules"" frame allows you to choose to Save All Emails," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or save o" & _
                "nly those that match the criteria you specify." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtFilterTo
        '
        Me.txtFilterTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFilterTo.Location = New System.Drawing.Point(146, 121)
        Me.txtFilterTo.Name = "txtFilterTo"
        Me.txtFilterTo.Size = New System.Drawing.Size(393, 18)
        Me.txtFilterTo.TabIndex = 9
        Me.txtFilterTo.Tag = Nothing
        Me.txtFilterTo.TextDetached = True
        '
        'txtFilterSenderAddress
        '
        Me.txtFilterSenderAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFilterSenderAddress.Location = New System.Drawing.Point(146, 99)
        Me.txtFilterSenderAddress.Name = "txtFilterSenderAddress"
        Me.txtFilterSenderAddress.Size = New System.Drawing.Size(393, 18)
        Me.txtFilterSenderAddress.TabIndex = 7
        Me.txtFilterSenderAddress.Tag = Nothing
        Me.txtFilterSenderAddress.TextDetached = True
        '
        'txtSender
        '
        Me.txtSender.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSender.Location = New System.Drawing.Point(146, 77)
        Me.txtSender.Name = "txtSender"
        Me.txtSender.Size = New System.Drawing.Size(393, 18)
        Me.txtSender.TabIndex = 5
        Me.txtSender.Tag = Nothing
        Me.txtSender.TextDetached = True
        '
        'txtSubject
        '
        Me.txtSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubject.Location = New System.Drawing.Point(146, 55)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(393, 18)
        Me.txtSubject.TabIndex = 3
        Me.txtSubject.Tag = Nothing
        Me.txtSubject.TextDetached = True
        '
        'chkFilterTo
        '
        Me.chkFilterTo.AutoSize = True
        Me.chkFilterTo.Location = New System.Drawing.Point(22, 120)
        Me.chkFilterTo.Name = "chkFilterTo"
        Me.chkFilterTo.Size = New System.Drawing.Size(83, 17)
        Me.chkFilterTo.TabIndex = 8
        Me.chkFilterTo.Text = "To: Address"
        Me.ToolTip1.SetToolTip(Me.chkFilterTo, "Use To Address Filter which accept wildcard characters")
        Me.chkFilterTo.UseVisualStyleBackColor = True
        '
        'chkFilterSenderAddress
        '
        Me.chkFilterSenderAddress.AutoSize = True
        Me.chkFilterSenderAddress.Location = New System.Drawing.Point(22, 98)
        Me.chkFilterSenderAddress.Name = "chkFilterSenderAddress"
        Me.chkFilterSenderAddress.Size = New System.Drawing.Size(101, 17)
        Me.chkFilterSenderAddress.TabIndex = 6
        Me.chkFilterSenderAddress.Text = "Sender Address"
        Me.ToolTip1.SetToolTip(Me.chkFilterSenderAddress, "Use Sender Address Filter which accept wildcard characters")
        Me.chkFilterSenderAddress.UseVisualStyleBackColor = True
        '
        'chkFilterSender
        '
        Me.chkFilterSender.AutoSize = True
        Me.chkFilterSender.Location = New System.Drawing.Point(22, 76)
        Me.chkFilterSender.Name = "chkFilterSender"
        Me.chkFilterSender.Size = New System.Drawing.Size(91, 17)
        Me.chkFilterSender.TabIndex = 4
        Me.chkFilterSender.Text = "Sender Name"
        Me.ToolTip1.SetToolTip(Me.chkFilterSender, "Use Sender Filter which accept wildcard characters")
        Me.chkFilterSender.UseVisualStyleBackColor = True
        '
        'chkFilterSubject
        '
        Me.chkFilterSubject.AutoSize = True
        Me.chkFilterSubject.Location = New System.Drawing.Point(22, 54)
        Me.chkFilterSubject.Name = "chkFilterSubject"
        Me.chkFilterSubject.Size = New System.Drawing.Size(85, 17)
        Me.chkFilterSubject.TabIndex = 2
        Me.chkFilterSubject.Text = "Subject Line"
        Me.ToolTip1.SetToolTip(Me.chkFilterSubject, "Use Subject Filter which accept wildcard characters")
        Me.chkFilterSubject.UseVisualStyleBackColor = True
        '
        'optFilterOnlyThose
        '
        Me.optFilterOnlyThose.AutoSize = True
        Me.optFilterOnlyThose.Location = New System.Drawing.Point(16, 34)
        Me.optFilterOnlyThose.Name = "optFilterOnlyThose"
        Me.optFilterOnlyThose.Size = New System.Drawing.Size(141, 17)
        Me.optFilterOnlyThose.TabIndex = 1
        Me.optFilterOnlyThose.TabStop = True
        Me.optFilterOnlyThose.Text = "Only those which match:"
        Me.ToolTip1.SetToolTip(Me.optFilterOnlyThose, "Print filter emails")
        Me.optFilterOnlyThose.UseVisualStyleBackColor = True
        '
        'optFilterAllEmails
        '
        Me.optFilterAllEmails.AutoSize = True
        Me.optFilterAllEmails.Location = New System.Drawing.Point(16, 16)
        Me.optFilterAllEmails.Name = "optFilterAllEmails"
        Me.optFilterAllEmails.Size = New System.Drawing.Size(115, 17)
        Me.optFilterAllEmails.TabIndex = 0
        Me.optFilterAllEmails.TabStop = True
        Me.optFilterAllEmails.Text = "All Incoming Emails"
        Me.ToolTip1.SetToolTip(Me.optFilterAllEmails, "Print all incoming emails")
        Me.optFilterAllEmails.UseVisualStyleBackColor = True
        '
        'grpFoldersToMonitor
        '
        Me.grpFoldersToMonitor.AutoSize = True
        Me.grpFoldersToMonitor.Controls.Add(Me.lstFolderName)
        Me.grpFoldersToMonitor.Controls.Add(Me.cmdChooseMultiFolder)
        Me.grpFoldersToMonitor.Controls.Add(Me.cmdChooseSingleFolder)
        Me.grpFoldersToMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFoldersToMonitor.Location = New System.Drawing.Point(11, 113)
        Me.grpFoldersToMonitor.Name = "grpFoldersToMonitor"
        Me.grpFoldersToMonitor.Size = New System.Drawing.Size(580, 131)
        Me.grpFoldersToMonitor.TabIndex = 4
        Me.grpFoldersToMonitor.TabStop = False
        Me.grpFoldersToMonitor.Text = "Incoming Email Folders To Watch"
        Me.ToolTip1.SetToolTip(Me.grpFoldersToMonitor, "The Outlook folders that will be monitored for incoming emails" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " that will be printed automati" & _
                "cally.")
        '
        'lstFolderName
        '
        Me.lstFolderName.Caption = "Outlook Folders"
        Me.lstFolderName.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstFolderName.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstFolderName.Images.Add(CType(resources.GetObject("lstFolderName.Images"), System.Drawing.Image))
        Me.lstFolderName.Location = New System.Drawing.Point(12, 16)
        Me.lstFolderName.MatchEntryTimeout = CType(2000, Long)
        Me.lstFolderName.Name = "lstFolderName"
        Me.lstFolderName.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstFolderName.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstFolderName.PreviewInfo.ZoomFactor = 75
        Me.lstFolderName.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstFolderName.Size = New System.Drawing.Size(402, 93)
        Me.lstFolderName.TabIndex = 2
        Me.lstFolderName.TabStop = False
        Me.lstFolderName.Text = "C1List1"
        Me.lstFolderName.PropBag = resources.GetString("lstFolderName.PropBag")
        '
        'cmdChooseMultiFolder
        '
        Me.cmdChooseMultiFolder.Location = New System.Drawing.Point(424, 51)
        Me.cmdChooseMultiFolder.Name = "cmdChooseMultiFolder"
        Me.cmdChooseMultiFolder.Size = New System.Drawing.Size(129, 26)
        Me.cmdChooseMultiFolder.TabIndex = 1
        Me.cmdChooseMultiFolder.Text = "Choose Multi Folder..."
        Me.ToolTip1.SetToolTip(Me.cmdChooseMultiFolder, "Allows you to choose multiple outlook folders." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.cmdChooseMultiFolder.UseVisualStyleBackColor = True
        Me.cmdChooseMultiFolder.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'cmdChooseSingleFolder
        '
        Me.cmdChooseSingleFolder.Location = New System.Drawing.Point(424, 21)
        Me.cmdChooseSingleFolder.Name = "cmdChooseSingleFolder"
        Me.cmdChooseSingleFolder.Size = New System.Drawing.Size(129, 26)
        Me.cmdChooseSingleFolder.TabIndex = 0
        Me.cmdChooseSingleFolder.Text = "Choose Folder..."
        Me.ToolTip1.SetToolTip(Me.cmdChooseSingleFolder, "Allows you to choose one outlook folder.")
        Me.cmdChooseSingleFolder.UseVisualStyleBackColor = True
        Me.cmdChooseSingleFolder.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1DockingTabPage2
        '
        Me.C1DockingTabPage2.Controls.Add(Me.lblOverallOptionsInstructions)
        Me.C1DockingTabPage2.Controls.Add(Me.grpActions)
        Me.C1DockingTabPage2.Controls.Add(Me.grpPrinter)
        Me.C1DockingTabPage2.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage2.Name = "C1DockingTabPage2"
        Me.C1DockingTabPage2.Size = New System.Drawing.Size(597, 554)
        Me.C1DockingTabPage2.TabIndex = 1
        Me.C1DockingTabPage2.Text = "&Overall Options"
        '
        'lblOverallOptionsInstructions
        '
        Me.lblOverallOptionsInstructions.AutoSize = True
        Me.lblOverallOptionsInstructions.Location = New System.Drawing.Point(13, 524)
        Me.lblOverallOptionsInstructions.Name = "lblOverallOptionsInstructions"
        Me.lblOverallOptionsInstructions.Size = New System.Drawing.Size(352, 19)
        Me.lblOverallOptionsInstructions.TabIndex = 9
        Me.lblOverallOptionsInstructions.TabStop = False
        Me.lblOverallOptionsInstructions.Text = "Note: The options on this tab apply to all emails and atttachment file types"
        Me.lblOverallOptionsInstructions.UseMnemonic = True
        '
        'grpActions
        '
        Me.grpActions.Controls.Add(Me.cboCategoryFailure)
        Me.grpActions.Controls.Add(Me.cmdMoveToFolder)
        Me.grpActions.Controls.Add(Me.txtMoveToFolder)
        Me.grpActions.Controls.Add(Me.chkCategoryFailureWanted)
        Me.grpActions.Controls.Add(Me.chkCategorySuccessfulWanted)
        Me.grpActions.Controls.Add(Me.lblCategoryFailureInstructions)
        Me.grpActions.Controls.Add(Me.chkMoveToFolderWanted)
        Me.grpActions.Controls.Add(Me.chkMarkAsReadWanted)
        Me.grpActions.Controls.Add(Me.lblCategoriesSuccessfulInstructions)
        Me.grpActions.Controls.Add(Me.cboCategoriesSuccessful)
        Me.grpActions.Controls.Add(Me.lblActionsInstructions)
        Me.grpActions.Location = New System.Drawing.Point(13, 234)
        Me.grpActions.Name = "grpActions"
        Me.grpActions.Size = New System.Drawing.Size(563, 247)
        Me.grpActions.TabIndex = 1
        Me.grpActions.TabStop = False
        Me.grpActions.Text = "Actions"
        '
        'cboCategoryFailure
        '
        Me.cboCategoryFailure.AutoSelect = True
        Me.cboCategoryFailure.Caption = ""
        Me.cboCategoryFailure.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboCategoryFailure.ColumnHeaders = False
        Me.cboCategoryFailure.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboCategoryFailure.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboCategoryFailure.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboCategoryFailure.ExtendRightColumn = True
        Me.cboCategoryFailure.Images.Add(CType(resources.GetObject("cboCategoryFailure.Images"), System.Drawing.Image))
        Me.cboCategoryFailure.LimitToList = True
        Me.cboCategoryFailure.Location = New System.Drawing.Point(180, 98)
        Me.cboCategoryFailure.MatchEntryTimeout = CType(2000, Long)
        Me.cboCategoryFailure.MaxDropDownItems = CType(5, Short)
        Me.cboCategoryFailure.MaxLength = 32767
        Me.cboCategoryFailure.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboCategoryFailure.Name = "cboCategoryFailure"
        Me.cboCategoryFailure.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboCategoryFailure.Size = New System.Drawing.Size(145, 21)
        Me.cboCategoryFailure.TabIndex = 18
        Me.cboCategoryFailure.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboCategoryFailure.PropBag = resources.GetString("cboCategoryFailure.PropBag")
        '
        'cmdMoveToFolder
        '
        Me.cmdMoveToFolder.Location = New System.Drawing.Point(35, 201)
        Me.cmdMoveToFolder.Name = "cmdMoveToFolder"
        Me.cmdMoveToFolder.Size = New System.Drawing.Size(115, 26)
        Me.cmdMoveToFolder.TabIndex = 8
        Me.cmdMoveToFolder.Text = "Choose Folder..."
        Me.ToolTip1.SetToolTip(Me.cmdMoveToFolder, "Allows you to choose one outlook folder.")
        Me.cmdMoveToFolder.UseVisualStyleBackColor = True
        Me.cmdMoveToFolder.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'txtMoveToFolder
        '
        Me.txtMoveToFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMoveToFolder.Location = New System.Drawing.Point(34, 173)
        Me.txtMoveToFolder.Name = "txtMoveToFolder"
        Me.txtMoveToFolder.ReadOnly = True
        Me.txtMoveToFolder.Size = New System.Drawing.Size(499, 18)
        Me.txtMoveToFolder.TabIndex = 7
        Me.txtMoveToFolder.Tag = Nothing
        Me.txtMoveToFolder.TextDetached = True
        Me.ToolTip1.SetToolTip(Me.txtMoveToFolder, "Contans the outlook target folder for move after succesfully printing.")
        Me.txtMoveToFolder.Value = ""
        '
        'chkCategoryFailureWanted
        '
        Me.chkCategoryFailureWanted.AutoSize = True
        Me.chkCategoryFailureWanted.Location = New System.Drawing.Point(14, 98)
        Me.chkCategoryFailureWanted.Name = "chkCategoryFailureWanted"
        Me.chkCategoryFailureWanted.Size = New System.Drawing.Size(156, 17)
        Me.chkCategoryFailureWanted.TabIndex = 3
        Me.chkCategoryFailureWanted.Text = "Give the email this category"
        Me.ToolTip1.SetToolTip(Me.chkCategoryFailureWanted, "Select this to apply category to emails that fail to print" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ".")
        Me.chkCategoryFailureWanted.UseVisualStyleBackColor = True
        '
        'chkCategorySuccessfulWanted
        '
        Me.chkCategorySuccessfulWanted.AutoSize = True
        Me.chkCategorySuccessfulWanted.Location = New System.Drawing.Point(14, 75)
        Me.chkCategorySuccessfulWanted.Name = "chkCategorySuccessfulWanted"
        Me.chkCategorySuccessfulWanted.Size = New System.Drawing.Size(156, 17)
        Me.chkCategorySuccessfulWanted.TabIndex = 1
        Me.chkCategorySuccessfulWanted.Text = "Give the email this category"
        Me.ToolTip1.SetToolTip(Me.chkCategorySuccessfulWanted, "Select this to apply category to emails that successfully print")
        Me.chkCategorySuccessfulWanted.UseVisualStyleBackColor = True
        '
        'lblCategoryFailureInstructions
        '
        Me.lblCategoryFailureInstructions.AutoSize = True
        Me.lblCategoryFailureInstructions.Location = New System.Drawing.Point(327, 97)
        Me.lblCategoryFailureInstructions.Name = "lblCategoryFailureInstructions"
        Me.lblCategoryFailureInstructions.Size = New System.Drawing.Size(96, 19)
        Me.lblCategoryFailureInstructions.TabIndex = 17
        Me.lblCategoryFailureInstructions.TabStop = False
        Me.lblCategoryFailureInstructions.Text = "when it fails to print"
        Me.lblCategoryFailureInstructions.UseMnemonic = True
        '
        'chkMoveToFolderWanted
        '
        Me.chkMoveToFolderWanted.AutoSize = True
        Me.chkMoveToFolderWanted.Location = New System.Drawing.Point(14, 148)
        Me.chkMoveToFolderWanted.Name = "chkMoveToFolderWanted"
        Me.chkMoveToFolderWanted.Size = New System.Drawing.Size(285, 17)
        Me.chkMoveToFolderWanted.TabIndex = 6
        Me.chkMoveToFolderWanted.Text = "After successfully printing, move the email to this folder:"
        Me.chkMoveToFolderWanted.UseVisualStyleBackColor = True
        '
        'chkMarkAsReadWanted
        '
        Me.chkMarkAsReadWanted.AutoSize = True
        Me.chkMarkAsReadWanted.Location = New System.Drawing.Point(14, 123)
        Me.chkMarkAsReadWanted.Name = "chkMarkAsReadWanted"
        Me.chkMarkAsReadWanted.Size = New System.Drawing.Size(257, 17)
        Me.chkMarkAsReadWanted.TabIndex = 5
        Me.chkMarkAsReadWanted.Text = "After successfully printing, mark the email as read"
        Me.ToolTip1.SetToolTip(Me.chkMarkAsReadWanted, "Mark email read except when requested read receipt")
        Me.chkMarkAsReadWanted.UseVisualStyleBackColor = True
        '
        'lblCategoriesSuccessfulInstructions
        '
        Me.lblCategoriesSuccessfulInstructions.AutoSize = True
        Me.lblCategoriesSuccessfulInstructions.Location = New System.Drawing.Point(327, 73)
        Me.lblCategoriesSuccessfulInstructions.Name = "lblCategoriesSuccessfulInstructions"
        Me.lblCategoriesSuccessfulInstructions.Size = New System.Drawing.Size(127, 19)
        Me.lblCategoriesSuccessfulInstructions.TabIndex = 12
        Me.lblCategoriesSuccessfulInstructions.TabStop = False
        Me.lblCategoriesSuccessfulInstructions.Text = "when successfully printed"
        Me.lblCategoriesSuccessfulInstructions.UseMnemonic = True
        '
        'cboCategoriesSuccessful
        '
        Me.cboCategoriesSuccessful.AutoSelect = True
        Me.cboCategoriesSuccessful.Caption = ""
        Me.cboCategoriesSuccessful.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboCategoriesSuccessful.ColumnHeaders = False
        Me.cboCategoriesSuccessful.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboCategoriesSuccessful.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboCategoriesSuccessful.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboCategoriesSuccessful.ExtendRightColumn = True
        Me.cboCategoriesSuccessful.Images.Add(CType(resources.GetObject("cboCategoriesSuccessful.Images"), System.Drawing.Image))
        Me.cboCategoriesSuccessful.LimitToList = True
        Me.cboCategoriesSuccessful.Location = New System.Drawing.Point(180, 73)
        Me.cboCategoriesSuccessful.MatchEntryTimeout = CType(2000, Long)
        Me.cboCategoriesSuccessful.MaxDropDownItems = CType(5, Short)
        Me.cboCategoriesSuccessful.MaxLength = 32767
        Me.cboCategoriesSuccessful.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboCategoriesSuccessful.Name = "cboCategoriesSuccessful"
        Me.cboCategoriesSuccessful.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboCategoriesSuccessful.Size = New System.Drawing.Size(145, 21)
        Me.cboCategoriesSuccessful.TabIndex = 2
        Me.cboCategoriesSuccessful.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboCategoriesSuccessful.PropBag = resources.GetString("cboCategoriesSuccessful.PropBag")
        '
        'lblActionsInstructions
        '
        Me.lblActionsInstructions.Location = New System.Drawing.Point(14, 24)
        Me.lblActionsInstructions.Name = "lblActionsInstructions"
        Me.lblActionsInstructions.Size = New System.Drawing.Size(539, 20)
        Me.lblActionsInstructions.TabIndex = 0
        Me.lblActionsInstructions.TabStop = False
        Me.lblActionsInstructions.Text = "Besides printing, choose any other actions that the rule should execute:"
        Me.lblActionsInstructions.UseMnemonic = True
        '
        'grpPrinter
        '
        Me.grpPrinter.Controls.Add(Me.chkAlwaysUseTheDefaultPrinterWanted)
        Me.grpPrinter.Controls.Add(Me.lbl2PauseforSeconds)
        Me.grpPrinter.Controls.Add(Me.txtPauseForSeconds)
        Me.grpPrinter.Controls.Add(Me.lbl1PauseForSeconds)
        Me.grpPrinter.Controls.Add(Me.cmdPageSetup)
        Me.grpPrinter.Controls.Add(Me.lblPageSetupInstructions)
        Me.grpPrinter.Controls.Add(Me.txtPrinterName)
        Me.grpPrinter.Controls.Add(Me.lblPrinterSettingsInstructions)
        Me.grpPrinter.Controls.Add(Me.cmdPrinterSetup)
        Me.grpPrinter.Controls.Add(Me.lblPrinterName)
        Me.grpPrinter.Location = New System.Drawing.Point(11, 12)
        Me.grpPrinter.Name = "grpPrinter"
        Me.grpPrinter.Size = New System.Drawing.Size(563, 204)
        Me.grpPrinter.TabIndex = 0
        Me.grpPrinter.TabStop = False
        Me.grpPrinter.Text = "Printer"
        '
        'chkAlwaysUseTheDefaultPrinterWanted
        '
        Me.chkAlwaysUseTheDefaultPrinterWanted.AutoSize = True
        Me.chkAlwaysUseTheDefaultPrinterWanted.Location = New System.Drawing.Point(16, 181)
        Me.chkAlwaysUseTheDefaultPrinterWanted.Name = "chkAlwaysUseTheDefaultPrinterWanted"
        Me.chkAlwaysUseTheDefaultPrinterWanted.Size = New System.Drawing.Size(218, 17)
        Me.chkAlwaysUseTheDefaultPrinterWanted.TabIndex = 11
        Me.chkAlwaysUseTheDefaultPrinterWanted.Text = "Always use the default printer for this rule"
        Me.ToolTip1.SetToolTip(Me.chkAlwaysUseTheDefaultPrinterWanted, "Will  print to the current default printer.")
        Me.chkAlwaysUseTheDefaultPrinterWanted.UseVisualStyleBackColor = True
        '
        'lbl2PauseforSeconds
        '
        Me.lbl2PauseforSeconds.Location = New System.Drawing.Point(105, 144)
        Me.lbl2PauseforSeconds.Name = "lbl2PauseforSeconds"
        Me.lbl2PauseforSeconds.Size = New System.Drawing.Size(329, 21)
        Me.lbl2PauseforSeconds.TabIndex = 10
        Me.lbl2PauseforSeconds.Text = "seconds after each print job is submitted"
        Me.lbl2PauseforSeconds.UseMnemonic = True
        '
        'txtPauseForSeconds
        '
        Me.txtPauseForSeconds.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPauseForSeconds.Location = New System.Drawing.Point(72, 146)
        Me.txtPauseForSeconds.Name = "txtPauseForSeconds"
        Me.txtPauseForSeconds.Size = New System.Drawing.Size(28, 18)
        Me.txtPauseForSeconds.TabIndex = 9
        Me.txtPauseForSeconds.Tag = Nothing
        Me.txtPauseForSeconds.TextDetached = True
        Me.txtPauseForSeconds.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.txtPauseForSeconds.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'lbl1PauseForSeconds
        '
        Me.lbl1PauseForSeconds.Location = New System.Drawing.Point(15, 144)
        Me.lbl1PauseForSeconds.Name = "lbl1PauseForSeconds"
        Me.lbl1PauseForSeconds.Size = New System.Drawing.Size(60, 17)
        Me.lbl1PauseForSeconds.TabIndex = 8
        Me.lbl1PauseForSeconds.Text = "Pause for"
        Me.lbl1PauseForSeconds.UseMnemonic = True
        '
        'cmdPageSetup
        '
        Me.cmdPageSetup.Location = New System.Drawing.Point(431, 102)
        Me.cmdPageSetup.Name = "cmdPageSetup"
        Me.cmdPageSetup.Size = New System.Drawing.Size(115, 26)
        Me.cmdPageSetup.TabIndex = 5
        Me.cmdPageSetup.Text = "Page Setup..."
        Me.ToolTip1.SetToolTip(Me.cmdPageSetup, "Set the default margins for printing email.")
        Me.cmdPageSetup.UseVisualStyleBackColor = True
        Me.cmdPageSetup.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'lblPageSetupInstructions
        '
        Me.lblPageSetupInstructions.Location = New System.Drawing.Point(15, 104)
        Me.lblPageSetupInstructions.Name = "lblPageSetupInstructions"
        Me.lblPageSetupInstructions.Size = New System.Drawing.Size(405, 40)
        Me.lblPageSetupInstructions.TabIndex = 4
        Me.lblPageSetupInstructions.TabStop = False
        Me.lblPageSetupInstructions.Text = "Change the margins, page orientation, the paper size (and other page options):"
        Me.lblPageSetupInstructions.UseMnemonic = True
        '
        'txtPrinterName
        '
        Me.txtPrinterName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrinterName.Location = New System.Drawing.Point(88, 23)
        Me.txtPrinterName.Name = "txtPrinterName"
        Me.txtPrinterName.ReadOnly = True
        Me.txtPrinterName.Size = New System.Drawing.Size(458, 18)
        Me.txtPrinterName.TabIndex = 1
        Me.txtPrinterName.Tag = Nothing
        Me.txtPrinterName.TextDetached = True
        Me.ToolTip1.SetToolTip(Me.txtPrinterName, "Contans the printer name that you will print to.")
        '
        'lblPrinterSettingsInstructions
        '
        Me.lblPrinterSettingsInstructions.Location = New System.Drawing.Point(15, 58)
        Me.lblPrinterSettingsInstructions.Name = "lblPrinterSettingsInstructions"
        Me.lblPrinterSettingsInstructions.Size = New System.Drawing.Size(405, 40)
        Me.lblPrinterSettingsInstructions.TabIndex = 2
        Me.lblPrinterSettingsInstructions.TabStop = False
        Me.lblPrinterSettingsInstructions.Text = "Change the printer, print range, copies (and other printer specific options):"
        Me.lblPrinterSettingsInstructions.UseMnemonic = True
        '
        'cmdPrinterSetup
        '
        Me.cmdPrinterSetup.Location = New System.Drawing.Point(431, 57)
        Me.cmdPrinterSetup.Name = "cmdPrinterSetup"
        Me.cmdPrinterSetup.Size = New System.Drawing.Size(115, 26)
        Me.cmdPrinterSetup.TabIndex = 3
        Me.cmdPrinterSetup.Text = "Printer Setup..."
        Me.ToolTip1.SetToolTip(Me.cmdPrinterSetup, "Display the Printer Setup dialog")
        Me.cmdPrinterSetup.UseVisualStyleBackColor = True
        Me.cmdPrinterSetup.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'lblPrinterName
        '
        Me.lblPrinterName.Location = New System.Drawing.Point(15, 22)
        Me.lblPrinterName.Name = "lblPrinterName"
        Me.lblPrinterName.Size = New System.Drawing.Size(74, 20)
        Me.lblPrinterName.TabIndex = 0
        Me.lblPrinterName.TabStop = False
        Me.lblPrinterName.Text = "Printer Name:"
        Me.lblPrinterName.UseMnemonic = True
        '
        'C1DockingTabPage3
        '
        Me.C1DockingTabPage3.Controls.Add(Me.grpHTMLOptions)
        Me.C1DockingTabPage3.Controls.Add(Me.grpExcelOptions)
        Me.C1DockingTabPage3.Controls.Add(Me.grpWordOptions)
        Me.C1DockingTabPage3.Controls.Add(Me.grpEmailOptions)
        Me.C1DockingTabPage3.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage3.Name = "C1DockingTabPage3"
        Me.C1DockingTabPage3.Size = New System.Drawing.Size(597, 554)
        Me.C1DockingTabPage3.TabIndex = 0
        Me.C1DockingTabPage3.Text = "&Email/Office Settings"
        '
        'grpHTMLOptions
        '
        Me.grpHTMLOptions.Controls.Add(Me.lblHTMLOptionsInstructions)
        Me.grpHTMLOptions.Controls.Add(Me.cboHTMLPrintMethod)
        Me.grpHTMLOptions.Controls.Add(Me.lblHTMLPrintMethod)
        Me.grpHTMLOptions.Location = New System.Drawing.Point(11, 471)
        Me.grpHTMLOptions.Name = "grpHTMLOptions"
        Me.grpHTMLOptions.Size = New System.Drawing.Size(565, 58)
        Me.grpHTMLOptions.TabIndex = 4
        Me.grpHTMLOptions.TabStop = False
        Me.grpHTMLOptions.Text = "HTML Options"
        '
        'lblHTMLOptionsInstructions
        '
        Me.lblHTMLOptionsInstructions.Location = New System.Drawing.Point(235, 16)
        Me.lblHTMLOptionsInstructions.Name = "lblHTMLOptionsInstructions"
        Me.lblHTMLOptionsInstructions.Size = New System.Drawing.Size(326, 34)
        Me.lblHTMLOptionsInstructions.TabIndex = 26
        Me.lblHTMLOptionsInstructions.TabStop = False
        Me.lblHTMLOptionsInstructions.Text = "Only change this if you are having trouble printing HTML attachments properly"
        Me.lblHTMLOptionsInstructions.UseMnemonic = True
        '
        'cboHTMLPrintMethod
        '
        Me.cboHTMLPrintMethod.AutoSelect = True
        Me.cboHTMLPrintMethod.Caption = ""
        Me.cboHTMLPrintMethod.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboHTMLPrintMethod.ColumnHeaders = False
        Me.cboHTMLPrintMethod.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboHTMLPrintMethod.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboHTMLPrintMethod.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboHTMLPrintMethod.ExtendRightColumn = True
        Me.cboHTMLPrintMethod.Images.Add(CType(resources.GetObject("cboHTMLPrintMethod.Images"), System.Drawing.Image))
        Me.cboHTMLPrintMethod.LimitToList = True
        Me.cboHTMLPrintMethod.Location = New System.Drawing.Point(94, 23)
        Me.cboHTMLPrintMethod.MatchEntryTimeout = CType(2000, Long)
        Me.cboHTMLPrintMethod.MaxDropDownItems = CType(5, Short)
        Me.cboHTMLPrintMethod.MaxLength = 32767
        Me.cboHTMLPrintMethod.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboHTMLPrintMethod.Name = "cboHTMLPrintMethod"
        Me.cboHTMLPrintMethod.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboHTMLPrintMethod.Size = New System.Drawing.Size(94, 21)
        Me.cboHTMLPrintMethod.TabIndex = 0
        Me.cboHTMLPrintMethod.Text = "Default (IE)"
        Me.cboHTMLPrintMethod.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboHTMLPrintMethod.PropBag = resources.GetString("cboHTMLPrintMethod.PropBag")
        '
        'lblHTMLPrintMethod
        '
        Me.lblHTMLPrintMethod.Location = New System.Drawing.Point(22, 23)
        Me.lblHTMLPrintMethod.Name = "lblHTMLPrintMethod"
        Me.lblHTMLPrintMethod.Size = New System.Drawing.Size(75, 21)
        Me.lblHTMLPrintMethod.TabIndex = 0
        Me.lblHTMLPrintMethod.TabStop = False
        Me.lblHTMLPrintMethod.Text = "Print method:"
        Me.lblHTMLPrintMethod.UseMnemonic = True
        '
        'grpExcelOptions
        '
        Me.grpExcelOptions.Controls.Add(Me.lblExcelWorksheetsToPrint)
        Me.grpExcelOptions.Controls.Add(Me.cboExcelWorksheetsToPrint)
        Me.grpExcelOptions.Controls.Add(Me.txtExcelPassword)
        Me.grpExcelOptions.Controls.Add(Me.lblExcelPassword)
        Me.grpExcelOptions.Controls.Add(Me.lblExcelOptionsInstructions)
        Me.grpExcelOptions.Location = New System.Drawing.Point(11, 352)
        Me.grpExcelOptions.Name = "grpExcelOptions"
        Me.grpExcelOptions.Size = New System.Drawing.Size(563, 111)
        Me.grpExcelOptions.TabIndex = 3
        Me.grpExcelOptions.TabStop = False
        Me.grpExcelOptions.Text = "Excel Options"
        '
        'lblExcelWorksheetsToPrint
        '
        Me.lblExcelWorksheetsToPrint.AutoSize = True
        Me.lblExcelWorksheetsToPrint.Location = New System.Drawing.Point(18, 80)
        Me.lblExcelWorksheetsToPrint.Name = "lblExcelWorksheetsToPrint"
        Me.lblExcelWorksheetsToPrint.Size = New System.Drawing.Size(101, 19)
        Me.lblExcelWorksheetsToPrint.TabIndex = 4
        Me.lblExcelWorksheetsToPrint.TabStop = False
        Me.lblExcelWorksheetsToPrint.Text = "Worksheets to print:"
        Me.lblExcelWorksheetsToPrint.UseMnemonic = True
        '
        'cboExcelWorksheetsToPrint
        '
        Me.cboExcelWorksheetsToPrint.AutoSelect = True
        Me.cboExcelWorksheetsToPrint.Caption = ""
        Me.cboExcelWorksheetsToPrint.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboExcelWorksheetsToPrint.ColumnHeaders = False
        Me.cboExcelWorksheetsToPrint.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboExcelWorksheetsToPrint.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboExcelWorksheetsToPrint.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboExcelWorksheetsToPrint.ExtendRightColumn = True
        Me.cboExcelWorksheetsToPrint.Images.Add(CType(resources.GetObject("cboExcelWorksheetsToPrint.Images"), System.Drawing.Image))
        Me.cboExcelWorksheetsToPrint.LimitToList = True
        Me.cboExcelWorksheetsToPrint.Location = New System.Drawing.Point(122, 80)
        Me.cboExcelWorksheetsToPrint.MatchEntryTimeout = CType(2000, Long)
        Me.cboExcelWorksheetsToPrint.MaxDropDownItems = CType(5, Short)
        Me.cboExcelWorksheetsToPrint.MaxLength = 32767
        Me.cboExcelWorksheetsToPrint.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboExcelWorksheetsToPrint.Name = "cboExcelWorksheetsToPrint"
        Me.cboExcelWorksheetsToPrint.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboExcelWorksheetsToPrint.Size = New System.Drawing.Size(65, 21)
        Me.cboExcelWorksheetsToPrint.TabIndex = 0
        Me.cboExcelWorksheetsToPrint.Text = "All"
        Me.ToolTip1.SetToolTip(Me.cboExcelWorksheetsToPrint, "Select what pages to print.")
        Me.cboExcelWorksheetsToPrint.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboExcelWorksheetsToPrint.PropBag = resources.GetString("cboExcelWorksheetsToPrint.PropBag")
        '
        'txtExcelPassword
        '
        Me.txtExcelPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExcelPassword.Location = New System.Drawing.Point(315, 56)
        Me.txtExcelPassword.Name = "txtExcelPassword"
        Me.txtExcelPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtExcelPassword.Size = New System.Drawing.Size(226, 18)
        Me.txtExcelPassword.TabIndex = 3
        Me.txtExcelPassword.Tag = Nothing
        Me.txtExcelPassword.TextDetached = True
        Me.ToolTip1.SetToolTip(Me.txtExcelPassword, "Contans the password to use for Excel documents.")
        Me.txtExcelPassword.UseSystemPasswordChar = True
        '
        'lblExcelPassword
        '
        Me.lblExcelPassword.Location = New System.Drawing.Point(17, 55)
        Me.lblExcelPassword.Name = "lblExcelPassword"
        Me.lblExcelPassword.Size = New System.Drawing.Size(293, 21)
        Me.lblExcelPassword.TabIndex = 1
        Me.lblExcelPassword.TabStop = False
        Me.lblExcelPassword.Text = "If your Excel spreadsheets contain a password, enter it here:"
        Me.lblExcelPassword.UseMnemonic = True
        '
        'lblExcelOptionsInstructions
        '
        Me.lblExcelOptionsInstructions.Location = New System.Drawing.Point(14, 14)
        Me.lblExcelOptionsInstructions.Name = "lblExcelOptionsInstructions"
        Me.lblExcelOptionsInstructions.Size = New System.Drawing.Size(412, 21)
        Me.lblExcelOptionsInstructions.TabIndex = 0
        Me.lblExcelOptionsInstructions.TabStop = False
        Me.lblExcelOptionsInstructions.Text = "The options in this section apply only to Microsoft Excel documents:"
        Me.lblExcelOptionsInstructions.UseMnemonic = True
        '
        'grpWordOptions
        '
        Me.grpWordOptions.Controls.Add(Me.lblWordLeaveBlankInstructions)
        Me.grpWordOptions.Controls.Add(Me.lblWordFromPage)
        Me.grpWordOptions.Controls.Add(Me.txtWordToPage)
        Me.grpWordOptions.Controls.Add(Me.lblWordToPage)
        Me.grpWordOptions.Controls.Add(Me.txtWordFromPage)
        Me.grpWordOptions.Controls.Add(Me.lblWordPagesToPrint)
        Me.grpWordOptions.Controls.Add(Me.cboWordPageType)
        Me.grpWordOptions.Controls.Add(Me.txtWordPassword)
        Me.grpWordOptions.Controls.Add(Me.lblWordPassword)
        Me.grpWordOptions.Controls.Add(Me.lblWordOptionInstructions)
        Me.grpWordOptions.Location = New System.Drawing.Point(11, 220)
        Me.grpWordOptions.Name = "grpWordOptions"
        Me.grpWordOptions.Size = New System.Drawing.Size(563, 126)
        Me.grpWordOptions.TabIndex = 2
        Me.grpWordOptions.TabStop = False
        Me.grpWordOptions.Text = "Word Options"
        '
        'lblWordLeaveBlankInstructions
        '
        Me.lblWordLeaveBlankInstructions.Location = New System.Drawing.Point(374, 53)
        Me.lblWordLeaveBlankInstructions.Name = "lblWordLeaveBlankInstructions"
        Me.lblWordLeaveBlankInstructions.Size = New System.Drawing.Size(178, 18)
        Me.lblWordLeaveBlankInstructions.TabIndex = 50
        Me.lblWordLeaveBlankInstructions.Text = "(Leave zeroes to print all pages)"
        Me.lblWordLeaveBlankInstructions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWordFromPage
        '
        Me.lblWordFromPage.Location = New System.Drawing.Point(191, 55)
        Me.lblWordFromPage.Name = "lblWordFromPage"
        Me.lblWordFromPage.Size = New System.Drawing.Size(83, 16)
        Me.lblWordFromPage.TabIndex = 45
        Me.lblWordFromPage.Text = "From Page:"
        Me.lblWordFromPage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWordToPage
        '
        Me.txtWordToPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWordToPage.Location = New System.Drawing.Point(339, 54)
        Me.txtWordToPage.Name = "txtWordToPage"
        Me.txtWordToPage.Size = New System.Drawing.Size(30, 18)
        Me.txtWordToPage.TabIndex = 44
        Me.txtWordToPage.Tag = Nothing
        Me.txtWordToPage.TextDetached = True
        Me.ToolTip1.SetToolTip(Me.txtWordToPage, "To page range")
        '
        'lblWordToPage
        '
        Me.lblWordToPage.Location = New System.Drawing.Point(315, 53)
        Me.lblWordToPage.Name = "lblWordToPage"
        Me.lblWordToPage.Size = New System.Drawing.Size(23, 21)
        Me.lblWordToPage.TabIndex = 43
        Me.lblWordToPage.TabStop = False
        Me.lblWordToPage.Text = "To:"
        Me.lblWordToPage.UseMnemonic = True
        '
        'txtWordFromPage
        '
        Me.txtWordFromPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWordFromPage.Location = New System.Drawing.Point(276, 54)
        Me.txtWordFromPage.Name = "txtWordFromPage"
        Me.txtWordFromPage.Size = New System.Drawing.Size(30, 18)
        Me.txtWordFromPage.TabIndex = 41
        Me.txtWordFromPage.Tag = Nothing
        Me.txtWordFromPage.TextDetached = True
        Me.ToolTip1.SetToolTip(Me.txtWordFromPage, "From page range")
        '
        'lblWordPagesToPrint
        '
        Me.lblWordPagesToPrint.Location = New System.Drawing.Point(17, 53)
        Me.lblWordPagesToPrint.Name = "lblWordPagesToPrint"
        Me.lblWordPagesToPrint.Size = New System.Drawing.Size(82, 21)
        Me.lblWordPagesToPrint.TabIndex = 40
        Me.lblWordPagesToPrint.TabStop = False
        Me.lblWordPagesToPrint.Text = "Pages To Print:"
        Me.lblWordPagesToPrint.UseMnemonic = True
        '
        'cboWordPageType
        '
        Me.cboWordPageType.AutoSelect = True
        Me.cboWordPageType.Caption = ""
        Me.cboWordPageType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboWordPageType.ColumnHeaders = False
        Me.cboWordPageType.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboWordPageType.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboWordPageType.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboWordPageType.ExtendRightColumn = True
        Me.cboWordPageType.Images.Add(CType(resources.GetObject("cboWordPageType.Images"), System.Drawing.Image))
        Me.cboWordPageType.LimitToList = True
        Me.cboWordPageType.Location = New System.Drawing.Point(106, 53)
        Me.cboWordPageType.MatchEntryTimeout = CType(2000, Long)
        Me.cboWordPageType.MaxDropDownItems = CType(5, Short)
        Me.cboWordPageType.MaxLength = 32767
        Me.cboWordPageType.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboWordPageType.Name = "cboWordPageType"
        Me.cboWordPageType.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboWordPageType.Size = New System.Drawing.Size(79, 21)
        Me.cboWordPageType.TabIndex = 39
        Me.cboWordPageType.Text = "All"
        Me.ToolTip1.SetToolTip(Me.cboWordPageType, "Select what pages to print.")
        Me.cboWordPageType.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboWordPageType.PropBag = resources.GetString("cboWordPageType.PropBag")
        '
        'txtWordPassword
        '
        Me.txtWordPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWordPassword.Location = New System.Drawing.Point(315, 84)
        Me.txtWordPassword.Name = "txtWordPassword"
        Me.txtWordPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtWordPassword.Size = New System.Drawing.Size(226, 18)
        Me.txtWordPassword.TabIndex = 2
        Me.txtWordPassword.Tag = Nothing
        Me.txtWordPassword.TextDetached = True
        Me.ToolTip1.SetToolTip(Me.txtWordPassword, "Contans the password to use for Word documents.")
        Me.txtWordPassword.UseSystemPasswordChar = True
        '
        'lblWordPassword
        '
        Me.lblWordPassword.Location = New System.Drawing.Point(17, 83)
        Me.lblWordPassword.Name = "lblWordPassword"
        Me.lblWordPassword.Size = New System.Drawing.Size(284, 21)
        Me.lblWordPassword.TabIndex = 1
        Me.lblWordPassword.TabStop = False
        Me.lblWordPassword.Text = "If your Word documents contain a password, enter it here:"
        Me.lblWordPassword.UseMnemonic = True
        '
        'lblWordOptionInstructions
        '
        Me.lblWordOptionInstructions.Location = New System.Drawing.Point(14, 14)
        Me.lblWordOptionInstructions.Name = "lblWordOptionInstructions"
        Me.lblWordOptionInstructions.Size = New System.Drawing.Size(412, 21)
        Me.lblWordOptionInstructions.TabIndex = 0
        Me.lblWordOptionInstructions.TabStop = False
        Me.lblWordOptionInstructions.Text = "The options in this section apply only to Microsoft Word documents:"
        Me.lblWordOptionInstructions.UseMnemonic = True
        '
        'grpEmailOptions
        '
        Me.grpEmailOptions.Controls.Add(Me.lblEmailLeaveBlankInstructions)
        Me.grpEmailOptions.Controls.Add(Me.chkIncludeHeaderWanted)
        Me.grpEmailOptions.Controls.Add(Me.cboHeaderStyle)
        Me.grpEmailOptions.Controls.Add(Me.lblEmailFromPage)
        Me.grpEmailOptions.Controls.Add(Me.txtEmailToPage)
        Me.grpEmailOptions.Controls.Add(Me.lblEmailToPage)
        Me.grpEmailOptions.Controls.Add(Me.txtEmailFromPage)
        Me.grpEmailOptions.Controls.Add(Me.lblEmailPagesToPrint)
        Me.grpEmailOptions.Controls.Add(Me.cboEmailPageType)
        Me.grpEmailOptions.Controls.Add(Me.lblEmailOptionsInstructions)
        Me.grpEmailOptions.Controls.Add(Me.cboPageNumbersAlignment)
        Me.grpEmailOptions.Controls.Add(Me.lblPageNumbersInstructions)
        Me.grpEmailOptions.Controls.Add(Me.cboPageNumberPosition)
        Me.grpEmailOptions.Controls.Add(Me.chkRemoveEmailHeaderWanted)
        Me.grpEmailOptions.Controls.Add(Me.chkPageNumbersWanted)
        Me.grpEmailOptions.Controls.Add(Me.chkIncludeAccountNameWanted)
        Me.grpEmailOptions.Location = New System.Drawing.Point(11, 12)
        Me.grpEmailOptions.Name = "grpEmailOptions"
        Me.grpEmailOptions.Size = New System.Drawing.Size(564, 202)
        Me.grpEmailOptions.TabIndex = 1
        Me.grpEmailOptions.TabStop = False
        Me.grpEmailOptions.Text = "Email Options"
        '
        'lblEmailLeaveBlankInstructions
        '
        Me.lblEmailLeaveBlankInstructions.Location = New System.Drawing.Point(374, 50)
        Me.lblEmailLeaveBlankInstructions.Name = "lblEmailLeaveBlankInstructions"
        Me.lblEmailLeaveBlankInstructions.Size = New System.Drawing.Size(178, 18)
        Me.lblEmailLeaveBlankInstructions.TabIndex = 49
        Me.lblEmailLeaveBlankInstructions.Text = "(Leave zeroes to print all pages)"
        Me.lblEmailLeaveBlankInstructions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkIncludeHeaderWanted
        '
        Me.chkIncludeHeaderWanted.Location = New System.Drawing.Point(16, 157)
        Me.chkIncludeHeaderWanted.Name = "chkIncludeHeaderWanted"
        Me.chkIncludeHeaderWanted.Size = New System.Drawing.Size(309, 20)
        Me.chkIncludeHeaderWanted.TabIndex = 48
        Me.chkIncludeHeaderWanted.Text = "Include the header (From, To, Subject, Date) and print:"
        Me.chkIncludeHeaderWanted.UseVisualStyleBackColor = True
        '
        'cboHeaderStyle
        '
        Me.cboHeaderStyle.AutoSelect = True
        Me.cboHeaderStyle.Caption = ""
        Me.cboHeaderStyle.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboHeaderStyle.ColumnHeaders = False
        Me.cboHeaderStyle.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboHeaderStyle.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboHeaderStyle.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboHeaderStyle.ExtendRightColumn = True
        Me.cboHeaderStyle.Images.Add(CType(resources.GetObject("cboHeaderStyle.Images"), System.Drawing.Image))
        Me.cboHeaderStyle.LimitToList = True
        Me.cboHeaderStyle.Location = New System.Drawing.Point(335, 156)
        Me.cboHeaderStyle.MatchEntryTimeout = CType(2000, Long)
        Me.cboHeaderStyle.MaxDropDownItems = CType(5, Short)
        Me.cboHeaderStyle.MaxLength = 32767
        Me.cboHeaderStyle.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboHeaderStyle.Name = "cboHeaderStyle"
        Me.cboHeaderStyle.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboHeaderStyle.Size = New System.Drawing.Size(216, 21)
        Me.cboHeaderStyle.TabIndex = 47
        Me.cboHeaderStyle.Text = "recipient names only (Outlook default)"
        Me.cboHeaderStyle.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboHeaderStyle.PropBag = resources.GetString("cboHeaderStyle.PropBag")
        '
        'lblEmailFromPage
        '
        Me.lblEmailFromPage.Location = New System.Drawing.Point(190, 52)
        Me.lblEmailFromPage.Name = "lblEmailFromPage"
        Me.lblEmailFromPage.Size = New System.Drawing.Size(83, 16)
        Me.lblEmailFromPage.TabIndex = 45
        Me.lblEmailFromPage.Text = "From Page:"
        Me.lblEmailFromPage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEmailToPage
        '
        Me.txtEmailToPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmailToPage.Location = New System.Drawing.Point(338, 51)
        Me.txtEmailToPage.Name = "txtEmailToPage"
        Me.txtEmailToPage.Size = New System.Drawing.Size(30, 18)
        Me.txtEmailToPage.TabIndex = 44
        Me.txtEmailToPage.Tag = Nothing
        Me.txtEmailToPage.TextDetached = True
        Me.ToolTip1.SetToolTip(Me.txtEmailToPage, "To page range")
        '
        'lblEmailToPage
        '
        Me.lblEmailToPage.Location = New System.Drawing.Point(314, 50)
        Me.lblEmailToPage.Name = "lblEmailToPage"
        Me.lblEmailToPage.Size = New System.Drawing.Size(23, 21)
        Me.lblEmailToPage.TabIndex = 43
        Me.lblEmailToPage.TabStop = False
        Me.lblEmailToPage.Text = "To:"
        Me.lblEmailToPage.UseMnemonic = True
        '
        'txtEmailFromPage
        '
        Me.txtEmailFromPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmailFromPage.Location = New System.Drawing.Point(275, 51)
        Me.txtEmailFromPage.Name = "txtEmailFromPage"
        Me.txtEmailFromPage.Size = New System.Drawing.Size(30, 18)
        Me.txtEmailFromPage.TabIndex = 41
        Me.txtEmailFromPage.Tag = Nothing
        Me.txtEmailFromPage.TextDetached = True
        Me.ToolTip1.SetToolTip(Me.txtEmailFromPage, "From page range")
        '
        'lblEmailPagesToPrint
        '
        Me.lblEmailPagesToPrint.Location = New System.Drawing.Point(16, 50)
        Me.lblEmailPagesToPrint.Name = "lblEmailPagesToPrint"
        Me.lblEmailPagesToPrint.Size = New System.Drawing.Size(82, 21)
        Me.lblEmailPagesToPrint.TabIndex = 40
        Me.lblEmailPagesToPrint.TabStop = False
        Me.lblEmailPagesToPrint.Text = "Pages To Print:"
        Me.lblEmailPagesToPrint.UseMnemonic = True
        '
        'cboEmailPageType
        '
        Me.cboEmailPageType.AutoSelect = True
        Me.cboEmailPageType.Caption = ""
        Me.cboEmailPageType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboEmailPageType.ColumnHeaders = False
        Me.cboEmailPageType.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboEmailPageType.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboEmailPageType.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboEmailPageType.ExtendRightColumn = True
        Me.cboEmailPageType.Images.Add(CType(resources.GetObject("cboEmailPageType.Images"), System.Drawing.Image))
        Me.cboEmailPageType.LimitToList = True
        Me.cboEmailPageType.Location = New System.Drawing.Point(105, 50)
        Me.cboEmailPageType.MatchEntryTimeout = CType(2000, Long)
        Me.cboEmailPageType.MaxDropDownItems = CType(5, Short)
        Me.cboEmailPageType.MaxLength = 32767
        Me.cboEmailPageType.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboEmailPageType.Name = "cboEmailPageType"
        Me.cboEmailPageType.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboEmailPageType.Size = New System.Drawing.Size(79, 21)
        Me.cboEmailPageType.TabIndex = 39
        Me.cboEmailPageType.Text = "All"
        Me.ToolTip1.SetToolTip(Me.cboEmailPageType, "Select what pages to print.")
        Me.cboEmailPageType.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboEmailPageType.PropBag = resources.GetString("cboEmailPageType.PropBag")
        '
        'lblEmailOptionsInstructions
        '
        Me.lblEmailOptionsInstructions.Location = New System.Drawing.Point(12, 18)
        Me.lblEmailOptionsInstructions.Name = "lblEmailOptionsInstructions"
        Me.lblEmailOptionsInstructions.Size = New System.Drawing.Size(329, 21)
        Me.lblEmailOptionsInstructions.TabIndex = 0
        Me.lblEmailOptionsInstructions.TabStop = False
        Me.lblEmailOptionsInstructions.Text = "These options are applied only when printing an email:"
        Me.lblEmailOptionsInstructions.UseMnemonic = True
        '
        'cboPageNumbersAlignment
        '
        Me.cboPageNumbersAlignment.AutoSelect = True
        Me.cboPageNumbersAlignment.Caption = ""
        Me.cboPageNumbersAlignment.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboPageNumbersAlignment.ColumnHeaders = False
        Me.cboPageNumbersAlignment.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboPageNumbersAlignment.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboPageNumbersAlignment.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboPageNumbersAlignment.ExtendRightColumn = True
        Me.cboPageNumbersAlignment.Images.Add(CType(resources.GetObject("cboPageNumbersAlignment.Images"), System.Drawing.Image))
        Me.cboPageNumbersAlignment.LimitToList = True
        Me.cboPageNumbersAlignment.Location = New System.Drawing.Point(269, 112)
        Me.cboPageNumbersAlignment.MatchEntryTimeout = CType(2000, Long)
        Me.cboPageNumbersAlignment.MaxDropDownItems = CType(5, Short)
        Me.cboPageNumbersAlignment.MaxLength = 32767
        Me.cboPageNumbersAlignment.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboPageNumbersAlignment.Name = "cboPageNumbersAlignment"
        Me.cboPageNumbersAlignment.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboPageNumbersAlignment.Size = New System.Drawing.Size(65, 21)
        Me.cboPageNumbersAlignment.TabIndex = 24
        Me.cboPageNumbersAlignment.Text = "Left"
        Me.cboPageNumbersAlignment.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboPageNumbersAlignment.PropBag = resources.GetString("cboPageNumbersAlignment.PropBag")
        '
        'lblPageNumbersInstructions
        '
        Me.lblPageNumbersInstructions.AutoSize = True
        Me.lblPageNumbersInstructions.Location = New System.Drawing.Point(47, 112)
        Me.lblPageNumbersInstructions.Name = "lblPageNumbersInstructions"
        Me.lblPageNumbersInstructions.Size = New System.Drawing.Size(143, 19)
        Me.lblPageNumbersInstructions.TabIndex = 3
        Me.lblPageNumbersInstructions.TabStop = False
        Me.lblPageNumbersInstructions.Text = "Add the page numbers to the"
        Me.lblPageNumbersInstructions.UseMnemonic = True
        '
        'cboPageNumberPosition
        '
        Me.cboPageNumberPosition.AutoSelect = True
        Me.cboPageNumberPosition.Caption = ""
        Me.cboPageNumberPosition.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboPageNumberPosition.ColumnHeaders = False
        Me.cboPageNumberPosition.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboPageNumberPosition.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboPageNumberPosition.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboPageNumberPosition.ExtendRightColumn = True
        Me.cboPageNumberPosition.Images.Add(CType(resources.GetObject("cboPageNumberPosition.Images"), System.Drawing.Image))
        Me.cboPageNumberPosition.LimitToList = True
        Me.cboPageNumberPosition.Location = New System.Drawing.Point(192, 112)
        Me.cboPageNumberPosition.MatchEntryTimeout = CType(2000, Long)
        Me.cboPageNumberPosition.MaxDropDownItems = CType(5, Short)
        Me.cboPageNumberPosition.MaxLength = 32767
        Me.cboPageNumberPosition.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboPageNumberPosition.Name = "cboPageNumberPosition"
        Me.cboPageNumberPosition.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboPageNumberPosition.Size = New System.Drawing.Size(65, 21)
        Me.cboPageNumberPosition.TabIndex = 4
        Me.cboPageNumberPosition.Text = "Bottom"
        Me.cboPageNumberPosition.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboPageNumberPosition.PropBag = resources.GetString("cboPageNumberPosition.PropBag")
        '
        'chkRemoveEmailHeaderWanted
        '
        Me.chkRemoveEmailHeaderWanted.AutoSize = True
        Me.chkRemoveEmailHeaderWanted.Location = New System.Drawing.Point(326, 73)
        Me.chkRemoveEmailHeaderWanted.Name = "chkRemoveEmailHeaderWanted"
        Me.chkRemoveEmailHeaderWanted.Size = New System.Drawing.Size(208, 17)
        Me.chkRemoveEmailHeaderWanted.TabIndex = 1
        Me.chkRemoveEmailHeaderWanted.Text = "Remove email header (no longer used)"
        Me.chkRemoveEmailHeaderWanted.UseVisualStyleBackColor = True
        Me.chkRemoveEmailHeaderWanted.Visible = False
        '
        'chkPageNumbersWanted
        '
        Me.chkPageNumbersWanted.AutoSize = True
        Me.chkPageNumbersWanted.Location = New System.Drawing.Point(17, 94)
        Me.chkPageNumbersWanted.Name = "chkPageNumbersWanted"
        Me.chkPageNumbersWanted.Size = New System.Drawing.Size(194, 17)
        Me.chkPageNumbersWanted.TabIndex = 2
        Me.chkPageNumbersWanted.Text = "Add page numbers to printed emails"
        Me.ToolTip1.SetToolTip(Me.chkPageNumbersWanted, "When checked will add page numbers to email. ")
        Me.chkPageNumbersWanted.UseVisualStyleBackColor = True
        '
        'chkIncludeAccountNameWanted
        '
        Me.chkIncludeAccountNameWanted.AutoSize = True
        Me.chkIncludeAccountNameWanted.Location = New System.Drawing.Point(17, 134)
        Me.chkIncludeAccountNameWanted.Name = "chkIncludeAccountNameWanted"
        Me.chkIncludeAccountNameWanted.Size = New System.Drawing.Size(283, 17)
        Me.chkIncludeAccountNameWanted.TabIndex = 6
        Me.chkIncludeAccountNameWanted.Text = "Include the mailbox owner name at the top of the email"
        Me.ToolTip1.SetToolTip(Me.chkIncludeAccountNameWanted, "When checked will add mailbox owner name at the top of the email.")
        Me.chkIncludeAccountNameWanted.UseVisualStyleBackColor = True
        '
        'C1DockingTabPage4
        '
        Me.C1DockingTabPage4.Controls.Add(Me.grpPDFOptions)
        Me.C1DockingTabPage4.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage4.Name = "C1DockingTabPage4"
        Me.C1DockingTabPage4.Size = New System.Drawing.Size(597, 554)
        Me.C1DockingTabPage4.TabIndex = 0
        Me.C1DockingTabPage4.Text = "&PDF Settings"
        '
        'grpPDFOptions
        '
        Me.grpPDFOptions.Controls.Add(Me.cmdHardMarginsPageSetup)
        Me.grpPDFOptions.Controls.Add(Me.FramePrintMethods)
        Me.grpPDFOptions.Controls.Add(Me.lblPDFLeaveBlankInstructions)
        Me.grpPDFOptions.Controls.Add(Me.lblPDFFromPage)
        Me.grpPDFOptions.Controls.Add(Me.txtPDFToPage)
        Me.grpPDFOptions.Controls.Add(Me.lblPDFToPage)
        Me.grpPDFOptions.Controls.Add(Me.txtPDFFromPage)
        Me.grpPDFOptions.Controls.Add(Me.lblPDFPagesToPrint)
        Me.grpPDFOptions.Controls.Add(Me.cboPDFPageType)
        Me.grpPDFOptions.Controls.Add(Me.chkPDFReversePageOrderWanted)
        Me.grpPDFOptions.Controls.Add(Me.txtPDFPassword)
        Me.grpPDFOptions.Controls.Add(Me.lblPDFPassword)
        Me.grpPDFOptions.Controls.Add(Me.grpPDFItemsToRender)
        Me.grpPDFOptions.Controls.Add(Me.grpPageScalingOptions)
        Me.grpPDFOptions.Controls.Add(Me.lblPDFOptionsInstructions)
        Me.grpPDFOptions.Controls.Add(Me.chkPDFAutoCenterWanted)
        Me.grpPDFOptions.Controls.Add(Me.chkPDFAutoRotateWanted)
        Me.grpPDFOptions.Controls.Add(Me.chkPDFOffsetHardMarginsWanted)
        Me.grpPDFOptions.Location = New System.Drawing.Point(11, 13)
        Me.grpPDFOptions.Name = "grpPDFOptions"
        Me.grpPDFOptions.Size = New System.Drawing.Size(564, 530)
        Me.grpPDFOptions.TabIndex = 2
        Me.grpPDFOptions.TabStop = False
        Me.grpPDFOptions.Text = "PDF Options"
        '
        'cmdHardMarginsPageSetup
        '
        Me.cmdHardMarginsPageSetup.Location = New System.Drawing.Point(375, 175)
        Me.cmdHardMarginsPageSetup.Name = "cmdHardMarginsPageSetup"
        Me.cmdHardMarginsPageSetup.Size = New System.Drawing.Size(165, 26)
        Me.cmdHardMarginsPageSetup.TabIndex = 41
        Me.cmdHardMarginsPageSetup.Text = "Hard Margins Page Setup..."
        Me.ToolTip1.SetToolTip(Me.cmdHardMarginsPageSetup, "Set the hard margins for printing PDF's.")
        Me.cmdHardMarginsPageSetup.UseVisualStyleBackColor = True
        Me.cmdHardMarginsPageSetup.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'FramePrintMethods
        '
        Me.FramePrintMethods.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.FramePrintMethods.Controls.Add(Me.optBasic)
        Me.FramePrintMethods.Controls.Add(Me.optBuiltIn)
        Me.FramePrintMethods.Controls.Add(Me.lblInstructions)
        Me.FramePrintMethods.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FramePrintMethods.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FramePrintMethods.Location = New System.Drawing.Point(17, 164)
        Me.FramePrintMethods.Name = "FramePrintMethods"
        Me.FramePrintMethods.Padding = New System.Windows.Forms.Padding(0)
        Me.FramePrintMethods.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FramePrintMethods.Size = New System.Drawing.Size(324, 119)
        Me.FramePrintMethods.TabIndex = 40
        Me.FramePrintMethods.TabStop = False
        Me.FramePrintMethods.Text = "Print Method"
        '
        'optBasic
        '
        Me.optBasic.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.optBasic.Cursor = System.Windows.Forms.Cursors.Default
        Me.optBasic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBasic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBasic.Location = New System.Drawing.Point(34, 76)
        Me.optBasic.Name = "optBasic"
        Me.optBasic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optBasic.Size = New System.Drawing.Size(241, 16)
        Me.optBasic.TabIndex = 9
        Me.optBasic.TabStop = True
        Me.optBasic.Text = "Use Basic Method"
        Me.ToolTip1.SetToolTip(Me.optBasic, "Select this to use the Basic PDF engine")
        Me.optBasic.UseVisualStyleBackColor = False
        '
        'optBuiltIn
        '
        Me.optBuiltIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.optBuiltIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.optBuiltIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBuiltIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBuiltIn.Location = New System.Drawing.Point(34, 96)
        Me.optBuiltIn.Name = "optBuiltIn"
        Me.optBuiltIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optBuiltIn.Size = New System.Drawing.Size(161, 15)
        Me.optBuiltIn.TabIndex = 8
        Me.optBuiltIn.TabStop = True
        Me.optBuiltIn.Text = "Use Built In Routines"
        Me.ToolTip1.SetToolTip(Me.optBuiltIn, "Select this to use the Built In PDF engine")
        Me.optBuiltIn.UseVisualStyleBackColor = False
        '
        'lblInstructions
        '
        Me.lblInstructions.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lblInstructions.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInstructions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstructions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstructions.Location = New System.Drawing.Point(15, 18)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInstructions.Size = New System.Drawing.Size(294, 58)
        Me.lblInstructions.TabIndex = 7
        Me.lblInstructions.Text = "Here you can change how the add-in selects the method of printing PDF attachments" & _
            ".  This does not normally need to be changed, but is here in case you experience" & _
            " problems with PDF attachments."
        '
        'lblPDFLeaveBlankInstructions
        '
        Me.lblPDFLeaveBlankInstructions.Location = New System.Drawing.Point(380, 38)
        Me.lblPDFLeaveBlankInstructions.Name = "lblPDFLeaveBlankInstructions"
        Me.lblPDFLeaveBlankInstructions.Size = New System.Drawing.Size(178, 18)
        Me.lblPDFLeaveBlankInstructions.TabIndex = 39
        Me.lblPDFLeaveBlankInstructions.Text = "(Leave zeroes to print all pages)"
        Me.lblPDFLeaveBlankInstructions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPDFFromPage
        '
        Me.lblPDFFromPage.Location = New System.Drawing.Point(190, 39)
        Me.lblPDFFromPage.Name = "lblPDFFromPage"
        Me.lblPDFFromPage.Size = New System.Drawing.Size(83, 16)
        Me.lblPDFFromPage.TabIndex = 38
        Me.lblPDFFromPage.Text = "From Page:"
        Me.lblPDFFromPage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPDFToPage
        '
        Me.txtPDFToPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPDFToPage.Location = New System.Drawing.Point(338, 38)
        Me.txtPDFToPage.Name = "txtPDFToPage"
        Me.txtPDFToPage.Size = New System.Drawing.Size(30, 18)
        Me.txtPDFToPage.TabIndex = 37
        Me.txtPDFToPage.Tag = Nothing
        Me.txtPDFToPage.TextDetached = True
        Me.ToolTip1.SetToolTip(Me.txtPDFToPage, "To page range")
        '
        'lblPDFToPage
        '
        Me.lblPDFToPage.Location = New System.Drawing.Point(314, 37)
        Me.lblPDFToPage.Name = "lblPDFToPage"
        Me.lblPDFToPage.Size = New System.Drawing.Size(23, 21)
        Me.lblPDFToPage.TabIndex = 36
        Me.lblPDFToPage.TabStop = False
        Me.lblPDFToPage.Text = "To:"
        Me.lblPDFToPage.UseMnemonic = True
        '
        'txtPDFFromPage
        '
        Me.txtPDFFromPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPDFFromPage.Location = New System.Drawing.Point(275, 38)
        Me.txtPDFFromPage.Name = "txtPDFFromPage"
        Me.txtPDFFromPage.Size = New System.Drawing.Size(30, 18)
        Me.txtPDFFromPage.TabIndex = 34
        Me.txtPDFFromPage.Tag = Nothing
        Me.txtPDFFromPage.TextDetached = True
        Me.ToolTip1.SetToolTip(Me.txtPDFFromPage, "From page range")
        '
        'lblPDFPagesToPrint
        '
        Me.lblPDFPagesToPrint.Location = New System.Drawing.Point(16, 37)
        Me.lblPDFPagesToPrint.Name = "lblPDFPagesToPrint"
        Me.lblPDFPagesToPrint.Size = New System.Drawing.Size(82, 21)
        Me.lblPDFPagesToPrint.TabIndex = 32
        Me.lblPDFPagesToPrint.TabStop = False
        Me.lblPDFPagesToPrint.Text = "Pages To Print:"
        Me.lblPDFPagesToPrint.UseMnemonic = True
        '
        'cboPDFPageType
        '
        Me.cboPDFPageType.AutoSelect = True
        Me.cboPDFPageType.Caption = ""
        Me.cboPDFPageType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboPDFPageType.ColumnHeaders = False
        Me.cboPDFPageType.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboPDFPageType.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboPDFPageType.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboPDFPageType.ExtendRightColumn = True
        Me.cboPDFPageType.Images.Add(CType(resources.GetObject("cboPDFPageType.Images"), System.Drawing.Image))
        Me.cboPDFPageType.LimitToList = True
        Me.cboPDFPageType.Location = New System.Drawing.Point(105, 37)
        Me.cboPDFPageType.MatchEntryTimeout = CType(2000, Long)
        Me.cboPDFPageType.MaxDropDownItems = CType(5, Short)
        Me.cboPDFPageType.MaxLength = 32767
        Me.cboPDFPageType.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboPDFPageType.Name = "cboPDFPageType"
        Me.cboPDFPageType.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboPDFPageType.Size = New System.Drawing.Size(79, 21)
        Me.cboPDFPageType.TabIndex = 31
        Me.cboPDFPageType.Text = "All"
        Me.ToolTip1.SetToolTip(Me.cboPDFPageType, "Select what pages to print.")
        Me.cboPDFPageType.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboPDFPageType.PropBag = resources.GetString("cboPDFPageType.PropBag")
        '
        'chkPDFReversePageOrderWanted
        '
        Me.chkPDFReversePageOrderWanted.AutoSize = True
        Me.chkPDFReversePageOrderWanted.Location = New System.Drawing.Point(17, 62)
        Me.chkPDFReversePageOrderWanted.Name = "chkPDFReversePageOrderWanted"
        Me.chkPDFReversePageOrderWanted.Size = New System.Drawing.Size(150, 17)
        Me.chkPDFReversePageOrderWanted.TabIndex = 1
        Me.chkPDFReversePageOrderWanted.Text = "Print in reverse page order"
        Me.ToolTip1.SetToolTip(Me.chkPDFReversePageOrderWanted, "Select this to print PDF in reverse order")
        Me.chkPDFReversePageOrderWanted.UseVisualStyleBackColor = True
        '
        'txtPDFPassword
        '
        Me.txtPDFPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPDFPassword.Location = New System.Drawing.Point(314, 140)
        Me.txtPDFPassword.Name = "txtPDFPassword"
        Me.txtPDFPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPDFPassword.Size = New System.Drawing.Size(226, 18)
        Me.txtPDFPassword.TabIndex = 8
        Me.txtPDFPassword.Tag = Nothing
        Me.txtPDFPassword.TextDetached = True
        Me.txtPDFPassword.UseSystemPasswordChar = True
        '
        'lblPDFPassword
        '
        Me.lblPDFPassword.Location = New System.Drawing.Point(16, 139)
        Me.lblPDFPassword.Name = "lblPDFPassword"
        Me.lblPDFPassword.Size = New System.Drawing.Size(284, 21)
        Me.lblPDFPassword.TabIndex = 7
        Me.lblPDFPassword.TabStop = False
        Me.lblPDFPassword.Text = "If your PDF documents contain a password, enter it here:"
        Me.lblPDFPassword.UseMnemonic = True
        '
        'grpPDFItemsToRender
        '
        Me.grpPDFItemsToRender.Controls.Add(Me.lblPDFImageColorMode)
        Me.grpPDFItemsToRender.Controls.Add(Me.cboPDFImageColorMode)
        Me.grpPDFItemsToRender.Controls.Add(Me.chkPDFRenderTextWanted)
        Me.grpPDFItemsToRender.Controls.Add(Me.chkPDFRenderShapesWanted)
        Me.grpPDFItemsToRender.Controls.Add(Me.chkPDFRenderImagesWanted)
        Me.grpPDFItemsToRender.Controls.Add(Me.chkPDFRenderFormFieldsWanted)
        Me.grpPDFItemsToRender.Controls.Add(Me.chkPDFRenderAnnotationsWanted)
        Me.grpPDFItemsToRender.Location = New System.Drawing.Point(17, 374)
        Me.grpPDFItemsToRender.Name = "grpPDFItemsToRender"
        Me.grpPDFItemsToRender.Size = New System.Drawing.Size(389, 136)
        Me.grpPDFItemsToRender.TabIndex = 10
        Me.grpPDFItemsToRender.TabStop = False
        Me.grpPDFItemsToRender.Text = "Page Elements To Print"
        Me.ToolTip1.SetToolTip(Me.grpPDFItemsToRender, "Select what page element to print with the Built In engine.")
        '
        'lblPDFImageColorMode
        '
        Me.lblPDFImageColorMode.AutoSize = True
        Me.lblPDFImageColorMode.Location = New System.Drawing.Point(41, 78)
        Me.lblPDFImageColorMode.Name = "lblPDFImageColorMode"
        Me.lblPDFImageColorMode.Size = New System.Drawing.Size(92, 19)
        Me.lblPDFImageColorMode.TabIndex = 3
        Me.lblPDFImageColorMode.TabStop = False
        Me.lblPDFImageColorMode.Text = "Print the images in"
        Me.lblPDFImageColorMode.UseMnemonic = True
        '
        'cboPDFImageColorMode
        '
        Me.cboPDFImageColorMode.AutoSelect = True
        Me.cboPDFImageColorMode.Caption = ""
        Me.cboPDFImageColorMode.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboPDFImageColorMode.ColumnHeaders = False
        Me.cboPDFImageColorMode.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboPDFImageColorMode.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboPDFImageColorMode.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboPDFImageColorMode.ExtendRightColumn = True
        Me.cboPDFImageColorMode.Images.Add(CType(resources.GetObject("cboPDFImageColorMode.Images"), System.Drawing.Image))
        Me.cboPDFImageColorMode.LimitToList = True
        Me.cboPDFImageColorMode.Location = New System.Drawing.Point(135, 78)
        Me.cboPDFImageColorMode.MatchEntryTimeout = CType(2000, Long)
        Me.cboPDFImageColorMode.MaxDropDownItems = CType(5, Short)
        Me.cboPDFImageColorMode.MaxLength = 32767
        Me.cboPDFImageColorMode.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboPDFImageColorMode.Name = "cboPDFImageColorMode"
        Me.cboPDFImageColorMode.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboPDFImageColorMode.Size = New System.Drawing.Size(134, 21)
        Me.cboPDFImageColorMode.TabIndex = 4
        Me.cboPDFImageColorMode.Text = "Black and white"
        Me.cboPDFImageColorMode.ToolTip = "Select image color."
        Me.cboPDFImageColorMode.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboPDFImageColorMode.PropBag = resources.GetString("cboPDFImageColorMode.PropBag")
        '
        'chkPDFRenderTextWanted
        '
        Me.chkPDFRenderTextWanted.Location = New System.Drawing.Point(11, 112)
        Me.chkPDFRenderTextWanted.Name = "chkPDFRenderTextWanted"
        Me.chkPDFRenderTextWanted.Size = New System.Drawing.Size(320, 21)
        Me.chkPDFRenderTextWanted.TabIndex = 6
        Me.chkPDFRenderTextWanted.Text = "Text"
        Me.ToolTip1.SetToolTip(Me.chkPDFRenderTextWanted, "Print text with the Built In engine.")
        Me.chkPDFRenderTextWanted.UseVisualStyleBackColor = True
        '
        'chkPDFRenderShapesWanted
        '
        Me.chkPDFRenderShapesWanted.Location = New System.Drawing.Point(11, 94)
        Me.chkPDFRenderShapesWanted.Name = "chkPDFRenderShapesWanted"
        Me.chkPDFRenderShapesWanted.Size = New System.Drawing.Size(320, 21)
        Me.chkPDFRenderShapesWanted.TabIndex = 5
        Me.chkPDFRenderShapesWanted.Text = "Shapes"
        Me.ToolTip1.SetToolTip(Me.chkPDFRenderShapesWanted, "Print shapes with the Built In engine.")
        Me.chkPDFRenderShapesWanted.UseVisualStyleBackColor = True
        '
        'chkPDFRenderImagesWanted
        '
        Me.chkPDFRenderImagesWanted.Location = New System.Drawing.Point(11, 58)
        Me.chkPDFRenderImagesWanted.Name = "chkPDFRenderImagesWanted"
        Me.chkPDFRenderImagesWanted.Size = New System.Drawing.Size(320, 21)
        Me.chkPDFRenderImagesWanted.TabIndex = 2
        Me.chkPDFRenderImagesWanted.Text = "Images"
        Me.ToolTip1.SetToolTip(Me.chkPDFRenderImagesWanted, "Print images with the Built In engine.")
        Me.chkPDFRenderImagesWanted.UseVisualStyleBackColor = True
        '
        'chkPDFRenderFormFieldsWanted
        '
        Me.chkPDFRenderFormFieldsWanted.Location = New System.Drawing.Point(11, 40)
        Me.chkPDFRenderFormFieldsWanted.Name = "chkPDFRenderFormFieldsWanted"
        Me.chkPDFRenderFormFieldsWanted.Size = New System.Drawing.Size(320, 21)
        Me.chkPDFRenderFormFieldsWanted.TabIndex = 1
        Me.chkPDFRenderFormFieldsWanted.Text = "Form Fields"
        Me.ToolTip1.SetToolTip(Me.chkPDFRenderFormFieldsWanted, "Print form fields with the Built In engine.")
        Me.chkPDFRenderFormFieldsWanted.UseVisualStyleBackColor = True
        '
        'chkPDFRenderAnnotationsWanted
        '
        Me.chkPDFRenderAnnotationsWanted.Location = New System.Drawing.Point(11, 24)
        Me.chkPDFRenderAnnotationsWanted.Name = "chkPDFRenderAnnotationsWanted"
        Me.chkPDFRenderAnnotationsWanted.Size = New System.Drawing.Size(320, 21)
        Me.chkPDFRenderAnnotationsWanted.TabIndex = 0
        Me.chkPDFRenderAnnotationsWanted.Text = "Annotations"
        Me.ToolTip1.SetToolTip(Me.chkPDFRenderAnnotationsWanted, "Print annotations with the Built In engine.")
        Me.chkPDFRenderAnnotationsWanted.UseVisualStyleBackColor = True
        '
        'grpPageScalingOptions
        '
        Me.grpPageScalingOptions.Controls.Add(Me.optResizeNone)
        Me.grpPageScalingOptions.Controls.Add(Me.optResizeScale)
        Me.grpPageScalingOptions.Controls.Add(Me.optResizeReduce)
        Me.grpPageScalingOptions.Location = New System.Drawing.Point(17, 289)
        Me.grpPageScalingOptions.Name = "grpPageScalingOptions"
        Me.grpPageScalingOptions.Size = New System.Drawing.Size(389, 80)
        Me.grpPageScalingOptions.TabIndex = 9
        Me.grpPageScalingOptions.TabStop = False
        Me.grpPageScalingOptions.Text = "Page Scaling Options"
        Me.ToolTip1.SetToolTip(Me.grpPageScalingOptions, "Select page scaling type")
        '
        'optResizeNone
        '
        Me.optResizeNone.AutoSize = True
        Me.optResizeNone.Location = New System.Drawing.Point(13, 21)
        Me.optResizeNone.Name = "optResizeNone"
        Me.optResizeNone.Size = New System.Drawing.Size(129, 17)
        Me.optResizeNone.TabIndex = 0
        Me.optResizeNone.TabStop = True
        Me.optResizeNone.Text = "Do not resize the PDF"
        Me.optResizeNone.UseVisualStyleBackColor = True
        '
        'optResizeScale
        '
        Me.optResizeScale.AutoSize = True
        Me.optResizeScale.Location = New System.Drawing.Point(13, 56)
        Me.optResizeScale.Name = "optResizeScale"
        Me.optResizeScale.Size = New System.Drawing.Size(218, 17)
        Me.optResizeScale.TabIndex = 2
        Me.optResizeScale.TabStop = True
        Me.optResizeScale.Text = "Scale the PDF up or down to fit the page"
        Me.optResizeScale.UseVisualStyleBackColor = True
        '
        'optResizeReduce
        '
        Me.optResizeReduce.AutoSize = True
        Me.optResizeReduce.Location = New System.Drawing.Point(13, 38)
        Me.optResizeReduce.Name = "optResizeReduce"
        Me.optResizeReduce.Size = New System.Drawing.Size(173, 17)
        Me.optResizeReduce.TabIndex = 1
        Me.optResizeReduce.TabStop = True
        Me.optResizeReduce.Text = "Reduce the PDF to fit the page"
        Me.optResizeReduce.UseVisualStyleBackColor = True
        '
        'lblPDFOptionsInstructions
        '
        Me.lblPDFOptionsInstructions.Location = New System.Drawing.Point(12, 16)
        Me.lblPDFOptionsInstructions.Name = "lblPDFOptionsInstructions"
        Me.lblPDFOptionsInstructions.Size = New System.Drawing.Size(329, 21)
        Me.lblPDFOptionsInstructions.TabIndex = 0
        Me.lblPDFOptionsInstructions.TabStop = False
        Me.lblPDFOptionsInstructions.Text = "These options are applied only when printing PDFs:"
        Me.lblPDFOptionsInstructions.UseMnemonic = True
        '
        'chkPDFAutoCenterWanted
        '
        Me.chkPDFAutoCenterWanted.AutoSize = True
        Me.chkPDFAutoCenterWanted.Location = New System.Drawing.Point(17, 80)
        Me.chkPDFAutoCenterWanted.Name = "chkPDFAutoCenterWanted"
        Me.chkPDFAutoCenterWanted.Size = New System.Drawing.Size(190, 17)
        Me.chkPDFAutoCenterWanted.TabIndex = 2
        Me.chkPDFAutoCenterWanted.Text = "Automatically center the PDF page"
        Me.ToolTip1.SetToolTip(Me.chkPDFAutoCenterWanted, "Auto center PDF page")
        Me.chkPDFAutoCenterWanted.UseVisualStyleBackColor = True
        '
        'chkPDFAutoRotateWanted
        '
        Me.chkPDFAutoRotateWanted.AutoSize = True
        Me.chkPDFAutoRotateWanted.Location = New System.Drawing.Point(17, 98)
        Me.chkPDFAutoRotateWanted.Name = "chkPDFAutoRotateWanted"
        Me.chkPDFAutoRotateWanted.Size = New System.Drawing.Size(418, 17)
        Me.chkPDFAutoRotateWanted.TabIndex = 3
        Me.chkPDFAutoRotateWanted.Text = "Automatically rotate pages to suit the orientation of the printer (landscape or p" & _
            "ortrait)"
        Me.ToolTip1.SetToolTip(Me.chkPDFAutoRotateWanted, "Auto detect page orientation")
        Me.chkPDFAutoRotateWanted.UseVisualStyleBackColor = True
        '
        'chkPDFOffsetHardMarginsWanted
        '
        Me.chkPDFOffsetHardMarginsWanted.AutoSize = True
        Me.chkPDFOffsetHardMarginsWanted.Location = New System.Drawing.Point(17, 116)
        Me.chkPDFOffsetHardMarginsWanted.Name = "chkPDFOffsetHardMarginsWanted"
        Me.chkPDFOffsetHardMarginsWanted.Size = New System.Drawing.Size(117, 17)
        Me.chkPDFOffsetHardMarginsWanted.TabIndex = 4
        Me.chkPDFOffsetHardMarginsWanted.Text = "Offset hard margins"
        Me.ToolTip1.SetToolTip(Me.chkPDFOffsetHardMarginsWanted, "Select this to use Email margins on PDF")
        Me.chkPDFOffsetHardMarginsWanted.UseVisualStyleBackColor = True
        '
        'C1DockingTabPage5
        '
        Me.C1DockingTabPage5.Controls.Add(Me.grpImageOptions)
        Me.C1DockingTabPage5.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage5.Name = "C1DockingTabPage5"
        Me.C1DockingTabPage5.Size = New System.Drawing.Size(597, 554)
        Me.C1DockingTabPage5.TabIndex = 4
        Me.C1DockingTabPage5.Text = "&Image Settings"
        '
        'grpImageOptions
        '
        Me.grpImageOptions.Controls.Add(Me.lblImageLeaveBlankInstructions)
        Me.grpImageOptions.Controls.Add(Me.lblImageFromPage)
        Me.grpImageOptions.Controls.Add(Me.txtImageToPage)
        Me.grpImageOptions.Controls.Add(Me.lblImageToPage)
        Me.grpImageOptions.Controls.Add(Me.txtImageFromPage)
        Me.grpImageOptions.Controls.Add(Me.lblImagePagesToPrint)
        Me.grpImageOptions.Controls.Add(Me.cboImagePageType)
        Me.grpImageOptions.Controls.Add(Me.grpImagePositionOptions)
        Me.grpImageOptions.Controls.Add(Me.grpImagePageScalingOptions)
        Me.grpImageOptions.Controls.Add(Me.chkImageOffsetHardMargins)
        Me.grpImageOptions.Controls.Add(Me.chkImageAutoRotateWanted)
        Me.grpImageOptions.Controls.Add(Me.lblImageFileTypesSupported)
        Me.grpImageOptions.Controls.Add(Me.lblImageInstructions)
        Me.grpImageOptions.Location = New System.Drawing.Point(11, 13)
        Me.grpImageOptions.Name = "grpImageOptions"
        Me.grpImageOptions.Size = New System.Drawing.Size(563, 353)
        Me.grpImageOptions.TabIndex = 0
        Me.grpImageOptions.TabStop = False
        Me.grpImageOptions.Text = "Image Options"
        '
        'lblImageLeaveBlankInstructions
        '
        Me.lblImageLeaveBlankInstructions.Location = New System.Drawing.Point(379, 80)
        Me.lblImageLeaveBlankInstructions.Name = "lblImageLeaveBlankInstructions"
        Me.lblImageLeaveBlankInstructions.Size = New System.Drawing.Size(178, 18)
        Me.lblImageLeaveBlankInstructions.TabIndex = 51
        Me.lblImageLeaveBlankInstructions.Text = "(Leave zeroes to print all pages)"
        Me.lblImageLeaveBlankInstructions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblImageFromPage
        '
        Me.lblImageFromPage.Location = New System.Drawing.Point(186, 81)
        Me.lblImageFromPage.Name = "lblImageFromPage"
        Me.lblImageFromPage.Size = New System.Drawing.Size(83, 16)
        Me.lblImageFromPage.TabIndex = 45
        Me.lblImageFromPage.Text = "From Page:"
        Me.lblImageFromPage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtImageToPage
        '
        Me.txtImageToPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImageToPage.Location = New System.Drawing.Point(334, 80)
        Me.txtImageToPage.Name = "txtImageToPage"
        Me.txtImageToPage.Size = New System.Drawing.Size(30, 18)
        Me.txtImageToPage.TabIndex = 44
        Me.txtImageToPage.Tag = Nothing
        Me.txtImageToPage.TextDetached = True
        Me.ToolTip1.SetToolTip(Me.txtImageToPage, "To page range")
        '
        'lblImageToPage
        '
        Me.lblImageToPage.Location = New System.Drawing.Point(310, 79)
        Me.lblImageToPage.Name = "lblImageToPage"
        Me.lblImageToPage.Size = New System.Drawing.Size(23, 21)
        Me.lblImageToPage.TabIndex = 43
        Me.lblImageToPage.TabStop = False
        Me.lblImageToPage.Text = "To:"
        Me.lblImageToPage.UseMnemonic = True
        '
        'txtImageFromPage
        '
        Me.txtImageFromPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtImageFromPage.Location = New System.Drawing.Point(271, 80)
        Me.txtImageFromPage.Name = "txtImageFromPage"
        Me.txtImageFromPage.Size = New System.Drawing.Size(30, 18)
        Me.txtImageFromPage.TabIndex = 41
        Me.txtImageFromPage.Tag = Nothing
        Me.txtImageFromPage.TextDetached = True
        Me.ToolTip1.SetToolTip(Me.txtImageFromPage, "From page range")
        '
        'lblImagePagesToPrint
        '
        Me.lblImagePagesToPrint.Location = New System.Drawing.Point(12, 79)
        Me.lblImagePagesToPrint.Name = "lblImagePagesToPrint"
        Me.lblImagePagesToPrint.Size = New System.Drawing.Size(82, 21)
        Me.lblImagePagesToPrint.TabIndex = 40
        Me.lblImagePagesToPrint.TabStop = False
        Me.lblImagePagesToPrint.Text = "Pages To Print:"
        Me.lblImagePagesToPrint.UseMnemonic = True
        '
        'cboImagePageType
        '
        Me.cboImagePageType.AutoSelect = True
        Me.cboImagePageType.Caption = ""
        Me.cboImagePageType.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboImagePageType.ColumnHeaders = False
        Me.cboImagePageType.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboImagePageType.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboImagePageType.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboImagePageType.ExtendRightColumn = True
        Me.cboImagePageType.Images.Add(CType(resources.GetObject("cboImagePageType.Images"), System.Drawing.Image))
        Me.cboImagePageType.LimitToList = True
        Me.cboImagePageType.Location = New System.Drawing.Point(101, 79)
        Me.cboImagePageType.MatchEntryTimeout = CType(2000, Long)
        Me.cboImagePageType.MaxDropDownItems = CType(5, Short)
        Me.cboImagePageType.MaxLength = 32767
        Me.cboImagePageType.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboImagePageType.Name = "cboImagePageType"
        Me.cboImagePageType.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboImagePageType.Size = New System.Drawing.Size(79, 21)
        Me.cboImagePageType.TabIndex = 39
        Me.cboImagePageType.Text = "All"
        Me.ToolTip1.SetToolTip(Me.cboImagePageType, "Select what pages to print.")
        Me.cboImagePageType.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboImagePageType.PropBag = resources.GetString("cboImagePageType.PropBag")
        '
        'grpImagePositionOptions
        '
        Me.grpImagePositionOptions.Controls.Add(Me.lblImagePagePositionVertical)
        Me.grpImagePositionOptions.Controls.Add(Me.cboImagePagePositionVertical)
        Me.grpImagePositionOptions.Controls.Add(Me.lblImagePagePositionHorizontal)
        Me.grpImagePositionOptions.Controls.Add(Me.cboImagePagePositionHorizontal)
        Me.grpImagePositionOptions.Location = New System.Drawing.Point(14, 146)
        Me.grpImagePositionOptions.Name = "grpImagePositionOptions"
        Me.grpImagePositionOptions.Size = New System.Drawing.Size(389, 91)
        Me.grpImagePositionOptions.TabIndex = 4
        Me.grpImagePositionOptions.TabStop = False
        Me.grpImagePositionOptions.Text = "Image Position Options"
        Me.ToolTip1.SetToolTip(Me.grpImagePositionOptions, "Use this to select image positions")
        '
        'lblImagePagePositionVertical
        '
        Me.lblImagePagePositionVertical.AutoSize = True
        Me.lblImagePagePositionVertical.Location = New System.Drawing.Point(16, 56)
        Me.lblImagePagePositionVertical.Name = "lblImagePagePositionVertical"
        Me.lblImagePagePositionVertical.Size = New System.Drawing.Size(84, 19)
        Me.lblImagePagePositionVertical.TabIndex = 2
        Me.lblImagePagePositionVertical.TabStop = False
        Me.lblImagePagePositionVertical.Text = "Vertical location:"
        Me.lblImagePagePositionVertical.UseMnemonic = True
        '
        'cboImagePagePositionVertical
        '
        Me.cboImagePagePositionVertical.AutoSelect = True
        Me.cboImagePagePositionVertical.Caption = ""
        Me.cboImagePagePositionVertical.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboImagePagePositionVertical.ColumnHeaders = False
        Me.cboImagePagePositionVertical.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboImagePagePositionVertical.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboImagePagePositionVertical.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboImagePagePositionVertical.ExtendRightColumn = True
        Me.cboImagePagePositionVertical.Images.Add(CType(resources.GetObject("cboImagePagePositionVertical.Images"), System.Drawing.Image))
        Me.cboImagePagePositionVertical.LimitToList = True
        Me.cboImagePagePositionVertical.Location = New System.Drawing.Point(124, 56)
        Me.cboImagePagePositionVertical.MatchEntryTimeout = CType(2000, Long)
        Me.cboImagePagePositionVertical.MaxDropDownItems = CType(5, Short)
        Me.cboImagePagePositionVertical.MaxLength = 32767
        Me.cboImagePagePositionVertical.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboImagePagePositionVertical.Name = "cboImagePagePositionVertical"
        Me.cboImagePagePositionVertical.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboImagePagePositionVertical.Size = New System.Drawing.Size(134, 21)
        Me.cboImagePagePositionVertical.TabIndex = 3
        Me.cboImagePagePositionVertical.Text = "Center"
        Me.ToolTip1.SetToolTip(Me.cboImagePagePositionVertical, "Vertical location selector")
        Me.cboImagePagePositionVertical.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboImagePagePositionVertical.PropBag = resources.GetString("cboImagePagePositionVertical.PropBag")
        '
        'lblImagePagePositionHorizontal
        '
        Me.lblImagePagePositionHorizontal.AutoSize = True
        Me.lblImagePagePositionHorizontal.Location = New System.Drawing.Point(17, 23)
        Me.lblImagePagePositionHorizontal.Name = "lblImagePagePositionHorizontal"
        Me.lblImagePagePositionHorizontal.Size = New System.Drawing.Size(96, 19)
        Me.lblImagePagePositionHorizontal.TabIndex = 0
        Me.lblImagePagePositionHorizontal.TabStop = False
        Me.lblImagePagePositionHorizontal.Text = "Horizontal location:"
        Me.lblImagePagePositionHorizontal.UseMnemonic = True
        '
        'cboImagePagePositionHorizontal
        '
        Me.cboImagePagePositionHorizontal.AutoSelect = True
        Me.cboImagePagePositionHorizontal.Caption = ""
        Me.cboImagePagePositionHorizontal.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboImagePagePositionHorizontal.ColumnHeaders = False
        Me.cboImagePagePositionHorizontal.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboImagePagePositionHorizontal.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboImagePagePositionHorizontal.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboImagePagePositionHorizontal.ExtendRightColumn = True
        Me.cboImagePagePositionHorizontal.Images.Add(CType(resources.GetObject("cboImagePagePositionHorizontal.Images"), System.Drawing.Image))
        Me.cboImagePagePositionHorizontal.LimitToList = True
        Me.cboImagePagePositionHorizontal.Location = New System.Drawing.Point(125, 23)
        Me.cboImagePagePositionHorizontal.MatchEntryTimeout = CType(2000, Long)
        Me.cboImagePagePositionHorizontal.MaxDropDownItems = CType(5, Short)
        Me.cboImagePagePositionHorizontal.MaxLength = 32767
        Me.cboImagePagePositionHorizontal.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboImagePagePositionHorizontal.Name = "cboImagePagePositionHorizontal"
        Me.cboImagePagePositionHorizontal.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboImagePagePositionHorizontal.Size = New System.Drawing.Size(134, 21)
        Me.cboImagePagePositionHorizontal.TabIndex = 1
        Me.cboImagePagePositionHorizontal.Text = "Center"
        Me.ToolTip1.SetToolTip(Me.cboImagePagePositionHorizontal, "Horizontal location selector")
        Me.cboImagePagePositionHorizontal.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboImagePagePositionHorizontal.PropBag = resources.GetString("cboImagePagePositionHorizontal.PropBag")
        '
        'grpImagePageScalingOptions
        '
        Me.grpImagePageScalingOptions.Controls.Add(Me.optImageResizeNone)
        Me.grpImagePageScalingOptions.Controls.Add(Me.optImageResizeScale)
        Me.grpImagePageScalingOptions.Controls.Add(Me.optImageResizeReduce)
        Me.grpImagePageScalingOptions.Location = New System.Drawing.Point(14, 247)
        Me.grpImagePageScalingOptions.Name = "grpImagePageScalingOptions"
        Me.grpImagePageScalingOptions.Size = New System.Drawing.Size(389, 91)
        Me.grpImagePageScalingOptions.TabIndex = 5
        Me.grpImagePageScalingOptions.TabStop = False
        Me.grpImagePageScalingOptions.Text = "Page Scaling Options"
        Me.ToolTip1.SetToolTip(Me.grpImagePageScalingOptions, "Page Scaling Options")
        '
        'optImageResizeNone
        '
        Me.optImageResizeNone.AutoSize = True
        Me.optImageResizeNone.Location = New System.Drawing.Point(13, 23)
        Me.optImageResizeNone.Name = "optImageResizeNone"
        Me.optImageResizeNone.Size = New System.Drawing.Size(136, 17)
        Me.optImageResizeNone.TabIndex = 0
        Me.optImageResizeNone.TabStop = True
        Me.optImageResizeNone.Text = "Do not resize the image"
        Me.optImageResizeNone.UseVisualStyleBackColor = True
        '
        'optImageResizeScale
        '
        Me.optImageResizeScale.AutoSize = True
        Me.optImageResizeScale.Location = New System.Drawing.Point(13, 61)
        Me.optImageResizeScale.Name = "optImageResizeScale"
        Me.optImageResizeScale.Size = New System.Drawing.Size(225, 17)
        Me.optImageResizeScale.TabIndex = 2
        Me.optImageResizeScale.TabStop = True
        Me.optImageResizeScale.Text = "Scale the image up or down to fit the page"
        Me.optImageResizeScale.UseVisualStyleBackColor = True
        '
        'optImageResizeReduce
        '
        Me.optImageResizeReduce.AutoSize = True
        Me.optImageResizeReduce.Location = New System.Drawing.Point(13, 42)
        Me.optImageResizeReduce.Name = "optImageResizeReduce"
        Me.optImageResizeReduce.Size = New System.Drawing.Size(180, 17)
        Me.optImageResizeReduce.TabIndex = 1
        Me.optImageResizeReduce.TabStop = True
        Me.optImageResizeReduce.Text = "Reduce the image to fit the page"
        Me.optImageResizeReduce.UseVisualStyleBackColor = True
        '
        'chkImageOffsetHardMargins
        '
        Me.chkImageOffsetHardMargins.AutoSize = True
        Me.chkImageOffsetHardMargins.Location = New System.Drawing.Point(14, 122)
        Me.chkImageOffsetHardMargins.Name = "chkImageOffsetHardMargins"
        Me.chkImageOffsetHardMargins.Size = New System.Drawing.Size(117, 17)
        Me.chkImageOffsetHardMargins.TabIndex = 3
        Me.chkImageOffsetHardMargins.Text = "Offset hard margins"
        Me.ToolTip1.SetToolTip(Me.chkImageOffsetHardMargins, "Select this to use Email margins on PDF")
        Me.chkImageOffsetHardMargins.UseVisualStyleBackColor = True
        '
        'chkImageAutoRotateWanted
        '
        Me.chkImageAutoRotateWanted.AutoSize = True
        Me.chkImageAutoRotateWanted.Location = New System.Drawing.Point(14, 103)
        Me.chkImageAutoRotateWanted.Name = "chkImageAutoRotateWanted"
        Me.chkImageAutoRotateWanted.Size = New System.Drawing.Size(418, 17)
        Me.chkImageAutoRotateWanted.TabIndex = 2
        Me.chkImageAutoRotateWanted.Text = "Automatically rotate pages to suit the orientation of the printer (landscape or p" & _
            "ortrait)"
        Me.ToolTip1.SetToolTip(Me.chkImageAutoRotateWanted, "Auto detect page orientation")
        Me.chkImageAutoRotateWanted.UseVisualStyleBackColor = True
        '
        'lblImageFileTypesSupported
        '
        Me.lblImageFileTypesSupported.ForeColor = System.Drawing.Color.Black
        Me.lblImageFileTypesSupported.Location = New System.Drawing.Point(9, 18)
        Me.lblImageFileTypesSupported.Name = "lblImageFileTypesSupported"
        Me.lblImageFileTypesSupported.Size = New System.Drawing.Size(434, 21)
        Me.lblImageFileTypesSupported.TabIndex = 0
        Me.lblImageFileTypesSupported.TabStop = False
        Me.lblImageFileTypesSupported.Text = "The image types are BMP, JPEG, PNG, WMF, EMF, and TIFF file types."
        Me.lblImageFileTypesSupported.UseMnemonic = True
        '
        'lblImageInstructions
        '
        Me.lblImageInstructions.ForeColor = System.Drawing.Color.Black
        Me.lblImageInstructions.Location = New System.Drawing.Point(9, 37)
        Me.lblImageInstructions.Name = "lblImageInstructions"
        Me.lblImageInstructions.Size = New System.Drawing.Size(434, 21)
        Me.lblImageInstructions.TabIndex = 1
        Me.lblImageInstructions.TabStop = False
        Me.lblImageInstructions.Text = "These options are applied only when printing images:"
        Me.lblImageInstructions.UseMnemonic = True
        '
        'frmEditRule
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(599, 579)
        Me.Controls.Add(Me.vsIndexTab1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmEditRule"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add/Edit Rule"
        CType(Me.vsIndexTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.vsIndexTab1.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.C1DockingTabPage1.PerformLayout()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDates.ResumeLayout(False)
        Me.grpDates.PerformLayout()
        CType(Me.txtDateLastUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateLastModified, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateCreated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWhatToPrint.ResumeLayout(False)
        Me.grpWhatToPrint.PerformLayout()
        CType(Me.txtPrintAttachmentsFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFilterRules.ResumeLayout(False)
        Me.grpFilterRules.PerformLayout()
        CType(Me.txtFilterTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilterSenderAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFoldersToMonitor.ResumeLayout(False)
        CType(Me.lstFolderName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdChooseMultiFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdChooseSingleFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.C1DockingTabPage2.PerformLayout()
        Me.grpActions.ResumeLayout(False)
        Me.grpActions.PerformLayout()
        CType(Me.cboCategoryFailure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdMoveToFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMoveToFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCategoriesSuccessful, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPrinter.ResumeLayout(False)
        Me.grpPrinter.PerformLayout()
        CType(Me.txtPauseForSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPageSetup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrinterName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPrinterSetup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage3.ResumeLayout(False)
        Me.grpHTMLOptions.ResumeLayout(False)
        Me.grpHTMLOptions.PerformLayout()
        CType(Me.cboHTMLPrintMethod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpExcelOptions.ResumeLayout(False)
        Me.grpExcelOptions.PerformLayout()
        CType(Me.cboExcelWorksheetsToPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExcelPassword, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWordOptions.ResumeLayout(False)
        Me.grpWordOptions.PerformLayout()
        CType(Me.txtWordToPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWordFromPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboWordPageType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWordPassword, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEmailOptions.ResumeLayout(False)
        Me.grpEmailOptions.PerformLayout()
        CType(Me.cboHeaderStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailToPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailFromPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEmailPageType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPageNumbersAlignment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPageNumberPosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage4.ResumeLayout(False)
        Me.grpPDFOptions.ResumeLayout(False)
        Me.grpPDFOptions.PerformLayout()
        CType(Me.cmdHardMarginsPageSetup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FramePrintMethods.ResumeLayout(False)
        CType(Me.txtPDFToPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPDFFromPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPDFPageType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPDFPassword, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPDFItemsToRender.ResumeLayout(False)
        Me.grpPDFItemsToRender.PerformLayout()
        CType(Me.cboPDFImageColorMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPageScalingOptions.ResumeLayout(False)
        Me.grpPageScalingOptions.PerformLayout()
        Me.C1DockingTabPage5.ResumeLayout(False)
        Me.grpImageOptions.ResumeLayout(False)
        Me.grpImageOptions.PerformLayout()
        CType(Me.txtImageToPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImageFromPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboImagePageType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpImagePositionOptions.ResumeLayout(False)
        Me.grpImagePositionOptions.PerformLayout()
        CType(Me.cboImagePagePositionVertical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboImagePagePositionHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpImagePageScalingOptions.ResumeLayout(False)
        Me.grpImagePageScalingOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
