Partial Class frmMultiRuleEdit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMultiRuleEdit))
        Me.vsIndexTab1 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.cmdCancel = New C1.Win.C1Input.C1Button()
        Me.cmdOk = New C1.Win.C1Input.C1Button()
        Me.grpDates = New System.Windows.Forms.GroupBox()
        Me.txtDateLastUsed = New C1.Win.C1Input.C1TextBox()
        Me.txtDateLastModified = New C1.Win.C1Input.C1TextBox()
        Me.txtDateCreated = New C1.Win.C1Input.C1TextBox()
        Me.lblLastUsed = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.lblLastModified = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.lblDateCreated = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.lblRuleNameDescription = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.txtTag = New C1.Win.C1Input.C1TextBox()
        Me.chkEnabled = New System.Windows.Forms.CheckBox()
        Me.grpWhatToPrint = New System.Windows.Forms.GroupBox()
        Me.lblWhatToPrintInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.txtPrintAttachmentsFilter = New C1.Win.C1Input.C1TextBox()
        Me.chkPrintAttachmentsWanted = New System.Windows.Forms.CheckBox()
        Me.chkPrintEmailWanted = New System.Windows.Forms.CheckBox()
        Me.grpFilterRules = New System.Windows.Forms.GroupBox()
        Me.txtFilterTo = New C1.Win.C1Input.C1TextBox()
        Me.txtFilterSenderAddress = New C1.Win.C1Input.C1TextBox()
        Me.txtSender = New C1.Win.C1Input.C1TextBox()
        Me.txtSubject = New C1.Win.C1Input.C1TextBox()
        Me.chkFilterTo = New System.Windows.Forms.CheckBox()
        Me.chkFilterSenderAddress = New System.Windows.Forms.CheckBox()
        Me.chkFilterSender = New System.Windows.Forms.CheckBox()
        Me.chkFilterSubject = New System.Windows.Forms.CheckBox()
        Me.optFilterOnlyThose = New System.Windows.Forms.RadioButton()
        Me.optFilterAllEmails = New System.Windows.Forms.RadioButton()
        Me.grpFoldersToMonitor = New System.Windows.Forms.GroupBox()
        Me.lstFolderName = New C1.Win.C1List.C1List()
        Me.cmdChooseMultiFolder = New C1.Win.C1Input.C1Button()
        Me.cmdChooseSingleFolder = New C1.Win.C1Input.C1Button()
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblOverallOptionsInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.grpActions = New System.Windows.Forms.GroupBox()
        Me.cmdMoveToFolder = New C1.Win.C1Input.C1Button()
        Me.txtMoveToFolder = New C1.Win.C1Input.C1TextBox()
        Me.chkCategoryFailureWanted = New System.Windows.Forms.CheckBox()
        Me.chkCategorySuccessfulWanted = New System.Windows.Forms.CheckBox()
        Me.lblCategoryFailureInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cboCategoryFailure = New C1.Win.C1List.C1Combo()
        Me.chkMoveToFolderWanted = New System.Windows.Forms.CheckBox()
        Me.chkMarkAsReadWanted = New System.Windows.Forms.CheckBox()
        Me.lblCategoriesSuccessfulInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cboCategoriesSuccessful = New C1.Win.C1List.C1Combo()
        Me.lblActionsInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.grpPrinter = New System.Windows.Forms.GroupBox()
        Me.cmdPageSetup = New C1.Win.C1Input.C1Button()
        Me.lblPageSetupInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.txtPrinterName = New C1.Win.C1Input.C1TextBox()
        Me.lblPrinterSettingsInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cmdPrinterSetup = New C1.Win.C1Input.C1Button()
        Me.lblPrinterName = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.C1DockingTabPage3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.grpHTMLOptions = New System.Windows.Forms.GroupBox()
        Me.lblHTMLOptionsInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cboHTMLPrintMethod = New C1.Win.C1List.C1Combo()
        Me.lblHTMLPrintMethod = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.grpExcelOptions = New System.Windows.Forms.GroupBox()
        Me.lblExcelWorksheetsToPrint = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cboExcelWorksheetsToPrint = New C1.Win.C1List.C1Combo()
        Me.txtExcelPassword = New C1.Win.C1Input.C1TextBox()
        Me.lblExcelPassword = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.lblExcelOptionsInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.grpWordOptions = New System.Windows.Forms.GroupBox()
        Me.txtWordPassword = New C1.Win.C1Input.C1TextBox()
        Me.lblWordPassword = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.lblWordOptionInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.grpEmailOptions = New System.Windows.Forms.GroupBox()
        Me.lblEmailOptionsInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cboPageNumbersAlignment = New C1.Win.C1List.C1Combo()
        Me.lblComma = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.lblPageNumbersInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cboPageNumberPosition = New C1.Win.C1List.C1Combo()
        Me.chkRemoveEmailHeaderWanted = New System.Windows.Forms.CheckBox()
        Me.chkPageNumbersWanted = New System.Windows.Forms.CheckBox()
        Me.chkIncludeAccountNameWanted = New System.Windows.Forms.CheckBox()
        Me.chkIncludeAttachmentCount = New System.Windows.Forms.CheckBox()
        Me.C1DockingTabPage4 = New C1.Win.C1Command.C1DockingTabPage()
        Me.grpPDFOptions = New System.Windows.Forms.GroupBox()
        Me.chkPDFReversePageOrderWanted = New System.Windows.Forms.CheckBox()
        Me.txtPDFPassword = New C1.Win.C1Input.C1TextBox()
        Me.lblPDFPassword = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.grpPDFItemsToRender = New System.Windows.Forms.GroupBox()
        Me.lblPDFImageColorMode = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cboPDFImageColorMode = New C1.Win.C1List.C1Combo()
        Me.chkPDFRenderTextWanted = New System.Windows.Forms.CheckBox()
        Me.chkPDFRenderShapesWanted = New System.Windows.Forms.CheckBox()
        Me.chkPDFRenderImagesWanted = New System.Windows.Forms.CheckBox()
        Me.chkPDFRenderFormFieldsWanted = New System.Windows.Forms.CheckBox()
        Me.chkPDFRenderAnnotationsWanted = New System.Windows.Forms.CheckBox()
        Me.grpPageScalingOptions = New System.Windows.Forms.GroupBox()
        Me.optResizeNone = New System.Windows.Forms.RadioButton()
        Me.optResizeScale = New System.Windows.Forms.RadioButton()
        Me.optResizeReduce = New System.Windows.Forms.RadioButton()
        Me.lblPDFOptionsInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.lblPDFPageSubRange = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cboPDFPageSubRange = New C1.Win.C1List.C1Combo()
        Me.chkPDFAutoCenterWanted = New System.Windows.Forms.CheckBox()
        Me.chkPDFAutoRotateWanted = New System.Windows.Forms.CheckBox()
        Me.chkPDFOffsetHardMarginsWanted = New System.Windows.Forms.CheckBox()
        Me.C1DockingTabPage5 = New C1.Win.C1Command.C1DockingTabPage()
        Me.grpImageOptions = New System.Windows.Forms.GroupBox()
        Me.grpImagePositionOptions = New System.Windows.Forms.GroupBox()
        Me.lblImagePagePositionVertical = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cboImagePagePositionVertical = New C1.Win.C1List.C1Combo()
        Me.lblImagePagePositionHorizontal = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cboImagePagePositionHorizontal = New C1.Win.C1List.C1Combo()
        Me.grpImagePageScalingOptions = New System.Windows.Forms.GroupBox()
        Me.optImageResizeNone = New System.Windows.Forms.RadioButton()
        Me.optImageResizeScale = New System.Windows.Forms.RadioButton()
        Me.optImageResizeReduce = New System.Windows.Forms.RadioButton()
        Me.chkImageOffsetHardMargins = New System.Windows.Forms.CheckBox()
        Me.chkImageAutoRotateWanted = New System.Windows.Forms.CheckBox()
        Me.lblImageFileTypesSupported = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.lblImageInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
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
        CType(Me.cmdMoveToFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMoveToFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCategoryFailure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCategoriesSuccessful, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPrinter.SuspendLayout()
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
        CType(Me.txtWordPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEmailOptions.SuspendLayout()
        CType(Me.cboPageNumbersAlignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPageNumberPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage4.SuspendLayout()
        Me.grpPDFOptions.SuspendLayout()
        CType(Me.txtPDFPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPDFItemsToRender.SuspendLayout()
        CType(Me.cboPDFImageColorMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPageScalingOptions.SuspendLayout()
        CType(Me.cboPDFPageSubRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage5.SuspendLayout()
        Me.grpImageOptions.SuspendLayout()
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
        Me.vsIndexTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.WindowsXP
        Me.vsIndexTab1.TabTextAlignment = System.Drawing.StringAlignment.Near
        Me.vsIndexTab1.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.vsIndexTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.cmdCancel.Location = New System.Drawing.Point(458, 512)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(129, 26)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(317, 512)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(129, 26)
        Me.cmdOk.TabIndex = 11
        Me.cmdOk.Text = "&OK"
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
        Me.grpDates.Location = New System.Drawing.Point(341, 11)
        Me.grpDates.Name = "grpDates"
        Me.grpDates.Size = New System.Drawing.Size(248, 100)
        Me.grpDates.TabIndex = 10
        Me.grpDates.TabStop = False
        Me.grpDates.Text = "Dates"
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
        Me.chkEnabled.UseVisualStyleBackColor = True
        '
        'grpWhatToPrint
        '
        Me.grpWhatToPrint.AutoSize = True
        Me.grpWhatToPrint.Controls.Add(Me.lblWhatToPrintInstructions)
        Me.grpWhatToPrint.Controls.Add(Me.txtPrintAttachmentsFilter)
        Me.grpWhatToPrint.Controls.Add(Me.chkPrintAttachmentsWanted)
        Me.grpWhatToPrint.Controls.Add(Me.chkPrintEmailWanted)
        Me.grpWhatToPrint.Location = New System.Drawing.Point(10, 413)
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
        Me.grpFilterRules.Location = New System.Drawing.Point(9, 247)
        Me.grpFilterRules.Name = "grpFilterRules"
        Me.grpFilterRules.Size = New System.Drawing.Size(581, 164)
        Me.grpFilterRules.TabIndex = 5
        Me.grpFilterRules.TabStop = False
        Me.grpFilterRules.Text = "Filter Rules"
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
        Me.optFilterAllEmails.UseVisualStyleBackColor = True
        '
        'grpFoldersToMonitor
        '
        Me.grpFoldersToMonitor.AutoSize = True
        Me.grpFoldersToMonitor.Controls.Add(Me.lstFolderName)
        Me.grpFoldersToMonitor.Controls.Add(Me.cmdChooseMultiFolder)
        Me.grpFoldersToMonitor.Controls.Add(Me.cmdChooseSingleFolder)
        Me.grpFoldersToMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFoldersToMonitor.Location = New System.Drawing.Point(9, 116)
        Me.grpFoldersToMonitor.Name = "grpFoldersToMonitor"
        Me.grpFoldersToMonitor.Size = New System.Drawing.Size(580, 131)
        Me.grpFoldersToMonitor.TabIndex = 4
        Me.grpFoldersToMonitor.TabStop = False
        Me.grpFoldersToMonitor.Text = "Incoming Email Folders To Watch"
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
        Me.lstFolderName.PreviewInfo.ZoomFactor = 75.0R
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
        Me.grpActions.Controls.Add(Me.cmdMoveToFolder)
        Me.grpActions.Controls.Add(Me.txtMoveToFolder)
        Me.grpActions.Controls.Add(Me.chkCategoryFailureWanted)
        Me.grpActions.Controls.Add(Me.chkCategorySuccessfulWanted)
        Me.grpActions.Controls.Add(Me.lblCategoryFailureInstructions)
        Me.grpActions.Controls.Add(Me.cboCategoryFailure)
        Me.grpActions.Controls.Add(Me.chkMoveToFolderWanted)
        Me.grpActions.Controls.Add(Me.chkMarkAsReadWanted)
        Me.grpActions.Controls.Add(Me.lblCategoriesSuccessfulInstructions)
        Me.grpActions.Controls.Add(Me.cboCategoriesSuccessful)
        Me.grpActions.Controls.Add(Me.lblActionsInstructions)
        Me.grpActions.Location = New System.Drawing.Point(13, 173)
        Me.grpActions.Name = "grpActions"
        Me.grpActions.Size = New System.Drawing.Size(563, 247)
        Me.grpActions.TabIndex = 1
        Me.grpActions.TabStop = False
        Me.grpActions.Text = "Actions"
        '
        'cmdMoveToFolder
        '
        Me.cmdMoveToFolder.Location = New System.Drawing.Point(35, 201)
        Me.cmdMoveToFolder.Name = "cmdMoveToFolder"
        Me.cmdMoveToFolder.Size = New System.Drawing.Size(115, 26)
        Me.cmdMoveToFolder.TabIndex = 8
        Me.cmdMoveToFolder.Text = "Choose Folder..."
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
        '
        'chkCategoryFailureWanted
        '
        Me.chkCategoryFailureWanted.AutoSize = True
        Me.chkCategoryFailureWanted.Location = New System.Drawing.Point(14, 98)
        Me.chkCategoryFailureWanted.Name = "chkCategoryFailureWanted"
        Me.chkCategoryFailureWanted.Size = New System.Drawing.Size(156, 17)
        Me.chkCategoryFailureWanted.TabIndex = 3
        Me.chkCategoryFailureWanted.Text = "Give the email this category"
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
        Me.cboCategoryFailure.Location = New System.Drawing.Point(180, 97)
        Me.cboCategoryFailure.MatchEntryTimeout = CType(2000, Long)
        Me.cboCategoryFailure.MaxDropDownItems = CType(5, Short)
        Me.cboCategoryFailure.MaxLength = 32767
        Me.cboCategoryFailure.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboCategoryFailure.Name = "cboCategoryFailure"
        Me.cboCategoryFailure.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboCategoryFailure.Size = New System.Drawing.Size(145, 21)
        Me.cboCategoryFailure.TabIndex = 4
        Me.cboCategoryFailure.Text = "C1Combo2"
        Me.cboCategoryFailure.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboCategoryFailure.PropBag = resources.GetString("cboCategoryFailure.PropBag")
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
        Me.cboCategoriesSuccessful.Text = "C1Combo1"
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
        Me.grpPrinter.Controls.Add(Me.cmdPageSetup)
        Me.grpPrinter.Controls.Add(Me.lblPageSetupInstructions)
        Me.grpPrinter.Controls.Add(Me.txtPrinterName)
        Me.grpPrinter.Controls.Add(Me.lblPrinterSettingsInstructions)
        Me.grpPrinter.Controls.Add(Me.cmdPrinterSetup)
        Me.grpPrinter.Controls.Add(Me.lblPrinterName)
        Me.grpPrinter.Location = New System.Drawing.Point(11, 12)
        Me.grpPrinter.Name = "grpPrinter"
        Me.grpPrinter.Size = New System.Drawing.Size(563, 150)
        Me.grpPrinter.TabIndex = 0
        Me.grpPrinter.TabStop = False
        Me.grpPrinter.Text = "Printer"
        '
        'cmdPageSetup
        '
        Me.cmdPageSetup.Location = New System.Drawing.Point(431, 102)
        Me.cmdPageSetup.Name = "cmdPageSetup"
        Me.cmdPageSetup.Size = New System.Drawing.Size(115, 26)
        Me.cmdPageSetup.TabIndex = 5
        Me.cmdPageSetup.Text = "Page Setup..."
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
        Me.grpHTMLOptions.Location = New System.Drawing.Point(11, 403)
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
        Me.grpExcelOptions.Location = New System.Drawing.Point(11, 284)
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
        Me.grpWordOptions.Controls.Add(Me.txtWordPassword)
        Me.grpWordOptions.Controls.Add(Me.lblWordPassword)
        Me.grpWordOptions.Controls.Add(Me.lblWordOptionInstructions)
        Me.grpWordOptions.Location = New System.Drawing.Point(11, 188)
        Me.grpWordOptions.Name = "grpWordOptions"
        Me.grpWordOptions.Size = New System.Drawing.Size(563, 85)
        Me.grpWordOptions.TabIndex = 2
        Me.grpWordOptions.TabStop = False
        Me.grpWordOptions.Text = "Word Options"
        '
        'txtWordPassword
        '
        Me.txtWordPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWordPassword.Location = New System.Drawing.Point(315, 56)
        Me.txtWordPassword.Name = "txtWordPassword"
        Me.txtWordPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtWordPassword.Size = New System.Drawing.Size(226, 18)
        Me.txtWordPassword.TabIndex = 2
        Me.txtWordPassword.Tag = Nothing
        Me.txtWordPassword.TextDetached = True
        Me.txtWordPassword.UseSystemPasswordChar = True
        '
        'lblWordPassword
        '
        Me.lblWordPassword.Location = New System.Drawing.Point(17, 55)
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
        Me.grpEmailOptions.Controls.Add(Me.lblEmailOptionsInstructions)
        Me.grpEmailOptions.Controls.Add(Me.cboPageNumbersAlignment)
        Me.grpEmailOptions.Controls.Add(Me.lblComma)
        Me.grpEmailOptions.Controls.Add(Me.lblPageNumbersInstructions)
        Me.grpEmailOptions.Controls.Add(Me.cboPageNumberPosition)
        Me.grpEmailOptions.Controls.Add(Me.chkRemoveEmailHeaderWanted)
        Me.grpEmailOptions.Controls.Add(Me.chkPageNumbersWanted)
        Me.grpEmailOptions.Controls.Add(Me.chkIncludeAccountNameWanted)
        Me.grpEmailOptions.Controls.Add(Me.chkIncludeAttachmentCount)
        Me.grpEmailOptions.Location = New System.Drawing.Point(11, 12)
        Me.grpEmailOptions.Name = "grpEmailOptions"
        Me.grpEmailOptions.Size = New System.Drawing.Size(564, 165)
        Me.grpEmailOptions.TabIndex = 1
        Me.grpEmailOptions.TabStop = False
        Me.grpEmailOptions.Text = "Email Options"
        '
        'lblEmailOptionsInstructions
        '
        Me.lblEmailOptionsInstructions.Location = New System.Drawing.Point(12, 20)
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
        Me.cboPageNumbersAlignment.Location = New System.Drawing.Point(269, 91)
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
        'lblComma
        '
        Me.lblComma.AutoSize = True
        Me.lblComma.Location = New System.Drawing.Point(257, 93)
        Me.lblComma.Name = "lblComma"
        Me.lblComma.Size = New System.Drawing.Size(9, 19)
        Me.lblComma.TabIndex = 5
        Me.lblComma.Text = ","
        Me.lblComma.UseMnemonic = True
        '
        'lblPageNumbersInstructions
        '
        Me.lblPageNumbersInstructions.AutoSize = True
        Me.lblPageNumbersInstructions.Location = New System.Drawing.Point(47, 91)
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
        Me.cboPageNumberPosition.Location = New System.Drawing.Point(192, 91)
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
        Me.chkRemoveEmailHeaderWanted.Location = New System.Drawing.Point(17, 53)
        Me.chkRemoveEmailHeaderWanted.Name = "chkRemoveEmailHeaderWanted"
        Me.chkRemoveEmailHeaderWanted.Size = New System.Drawing.Size(129, 17)
        Me.chkRemoveEmailHeaderWanted.TabIndex = 1
        Me.chkRemoveEmailHeaderWanted.Text = "Remove email header"
        Me.chkRemoveEmailHeaderWanted.UseVisualStyleBackColor = True
        '
        'chkPageNumbersWanted
        '
        Me.chkPageNumbersWanted.AutoSize = True
        Me.chkPageNumbersWanted.Location = New System.Drawing.Point(17, 73)
        Me.chkPageNumbersWanted.Name = "chkPageNumbersWanted"
        Me.chkPageNumbersWanted.Size = New System.Drawing.Size(194, 17)
        Me.chkPageNumbersWanted.TabIndex = 2
        Me.chkPageNumbersWanted.Text = "Add page numbers to printed emails"
        Me.chkPageNumbersWanted.UseVisualStyleBackColor = True
        '
        'chkIncludeAccountNameWanted
        '
        Me.chkIncludeAccountNameWanted.AutoSize = True
        Me.chkIncludeAccountNameWanted.Location = New System.Drawing.Point(17, 113)
        Me.chkIncludeAccountNameWanted.Name = "chkIncludeAccountNameWanted"
        Me.chkIncludeAccountNameWanted.Size = New System.Drawing.Size(283, 17)
        Me.chkIncludeAccountNameWanted.TabIndex = 6
        Me.chkIncludeAccountNameWanted.Text = "Include the mailbox owner name at the top of the email"
        Me.chkIncludeAccountNameWanted.UseVisualStyleBackColor = True
        '
        'chkIncludeAttachmentCount
        '
        Me.chkIncludeAttachmentCount.Location = New System.Drawing.Point(17, 133)
        Me.chkIncludeAttachmentCount.Name = "chkIncludeAttachmentCount"
        Me.chkIncludeAttachmentCount.Size = New System.Drawing.Size(409, 21)
        Me.chkIncludeAttachmentCount.TabIndex = 7
        Me.chkIncludeAttachmentCount.Text = "Include attachment count in the body of the email"
        Me.chkIncludeAttachmentCount.UseVisualStyleBackColor = True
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
        Me.grpPDFOptions.Controls.Add(Me.chkPDFReversePageOrderWanted)
        Me.grpPDFOptions.Controls.Add(Me.txtPDFPassword)
        Me.grpPDFOptions.Controls.Add(Me.lblPDFPassword)
        Me.grpPDFOptions.Controls.Add(Me.grpPDFItemsToRender)
        Me.grpPDFOptions.Controls.Add(Me.grpPageScalingOptions)
        Me.grpPDFOptions.Controls.Add(Me.lblPDFOptionsInstructions)
        Me.grpPDFOptions.Controls.Add(Me.lblPDFPageSubRange)
        Me.grpPDFOptions.Controls.Add(Me.cboPDFPageSubRange)
        Me.grpPDFOptions.Controls.Add(Me.chkPDFAutoCenterWanted)
        Me.grpPDFOptions.Controls.Add(Me.chkPDFAutoRotateWanted)
        Me.grpPDFOptions.Controls.Add(Me.chkPDFOffsetHardMarginsWanted)
        Me.grpPDFOptions.Location = New System.Drawing.Point(11, 13)
        Me.grpPDFOptions.Name = "grpPDFOptions"
        Me.grpPDFOptions.Size = New System.Drawing.Size(564, 496)
        Me.grpPDFOptions.TabIndex = 2
        Me.grpPDFOptions.TabStop = False
        Me.grpPDFOptions.Text = "PDF Options"
        '
        'chkPDFReversePageOrderWanted
        '
        Me.chkPDFReversePageOrderWanted.AutoSize = True
        Me.chkPDFReversePageOrderWanted.Location = New System.Drawing.Point(17, 51)
        Me.chkPDFReversePageOrderWanted.Name = "chkPDFReversePageOrderWanted"
        Me.chkPDFReversePageOrderWanted.Size = New System.Drawing.Size(150, 17)
        Me.chkPDFReversePageOrderWanted.TabIndex = 1
        Me.chkPDFReversePageOrderWanted.Text = "Print in reverse page order"
        Me.chkPDFReversePageOrderWanted.UseVisualStyleBackColor = True
        '
        'txtPDFPassword
        '
        Me.txtPDFPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPDFPassword.Location = New System.Drawing.Point(314, 164)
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
        Me.lblPDFPassword.Location = New System.Drawing.Point(16, 163)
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
        Me.grpPDFItemsToRender.Location = New System.Drawing.Point(16, 294)
        Me.grpPDFItemsToRender.Name = "grpPDFItemsToRender"
        Me.grpPDFItemsToRender.Size = New System.Drawing.Size(389, 157)
        Me.grpPDFItemsToRender.TabIndex = 10
        Me.grpPDFItemsToRender.TabStop = False
        Me.grpPDFItemsToRender.Text = "Page Elements To Print"
        '
        'lblPDFImageColorMode
        '
        Me.lblPDFImageColorMode.AutoSize = True
        Me.lblPDFImageColorMode.Location = New System.Drawing.Point(41, 85)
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
        Me.cboPDFImageColorMode.Location = New System.Drawing.Point(135, 85)
        Me.cboPDFImageColorMode.MatchEntryTimeout = CType(2000, Long)
        Me.cboPDFImageColorMode.MaxDropDownItems = CType(5, Short)
        Me.cboPDFImageColorMode.MaxLength = 32767
        Me.cboPDFImageColorMode.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboPDFImageColorMode.Name = "cboPDFImageColorMode"
        Me.cboPDFImageColorMode.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboPDFImageColorMode.Size = New System.Drawing.Size(134, 21)
        Me.cboPDFImageColorMode.TabIndex = 4
        Me.cboPDFImageColorMode.Text = "Black and white"
        Me.cboPDFImageColorMode.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboPDFImageColorMode.PropBag = resources.GetString("cboPDFImageColorMode.PropBag")
        '
        'chkPDFRenderTextWanted
        '
        Me.chkPDFRenderTextWanted.Location = New System.Drawing.Point(11, 126)
        Me.chkPDFRenderTextWanted.Name = "chkPDFRenderTextWanted"
        Me.chkPDFRenderTextWanted.Size = New System.Drawing.Size(320, 21)
        Me.chkPDFRenderTextWanted.TabIndex = 6
        Me.chkPDFRenderTextWanted.Text = "Text"
        Me.chkPDFRenderTextWanted.UseVisualStyleBackColor = True
        '
        'chkPDFRenderShapesWanted
        '
        Me.chkPDFRenderShapesWanted.Location = New System.Drawing.Point(11, 104)
        Me.chkPDFRenderShapesWanted.Name = "chkPDFRenderShapesWanted"
        Me.chkPDFRenderShapesWanted.Size = New System.Drawing.Size(320, 21)
        Me.chkPDFRenderShapesWanted.TabIndex = 5
        Me.chkPDFRenderShapesWanted.Text = "Shapes"
        Me.chkPDFRenderShapesWanted.UseVisualStyleBackColor = True
        '
        'chkPDFRenderImagesWanted
        '
        Me.chkPDFRenderImagesWanted.Location = New System.Drawing.Point(11, 64)
        Me.chkPDFRenderImagesWanted.Name = "chkPDFRenderImagesWanted"
        Me.chkPDFRenderImagesWanted.Size = New System.Drawing.Size(320, 21)
        Me.chkPDFRenderImagesWanted.TabIndex = 2
        Me.chkPDFRenderImagesWanted.Text = "Images"
        Me.chkPDFRenderImagesWanted.UseVisualStyleBackColor = True
        '
        'chkPDFRenderFormFieldsWanted
        '
        Me.chkPDFRenderFormFieldsWanted.Location = New System.Drawing.Point(11, 44)
        Me.chkPDFRenderFormFieldsWanted.Name = "chkPDFRenderFormFieldsWanted"
        Me.chkPDFRenderFormFieldsWanted.Size = New System.Drawing.Size(320, 21)
        Me.chkPDFRenderFormFieldsWanted.TabIndex = 1
        Me.chkPDFRenderFormFieldsWanted.Text = "Form Fields"
        Me.chkPDFRenderFormFieldsWanted.UseVisualStyleBackColor = True
        '
        'chkPDFRenderAnnotationsWanted
        '
        Me.chkPDFRenderAnnotationsWanted.Location = New System.Drawing.Point(11, 24)
        Me.chkPDFRenderAnnotationsWanted.Name = "chkPDFRenderAnnotationsWanted"
        Me.chkPDFRenderAnnotationsWanted.Size = New System.Drawing.Size(320, 21)
        Me.chkPDFRenderAnnotationsWanted.TabIndex = 0
        Me.chkPDFRenderAnnotationsWanted.Text = "Annotations"
        Me.chkPDFRenderAnnotationsWanted.UseVisualStyleBackColor = True
        '
        'grpPageScalingOptions
        '
        Me.grpPageScalingOptions.Controls.Add(Me.optResizeNone)
        Me.grpPageScalingOptions.Controls.Add(Me.optResizeScale)
        Me.grpPageScalingOptions.Controls.Add(Me.optResizeReduce)
        Me.grpPageScalingOptions.Location = New System.Drawing.Point(16, 194)
        Me.grpPageScalingOptions.Name = "grpPageScalingOptions"
        Me.grpPageScalingOptions.Size = New System.Drawing.Size(389, 91)
        Me.grpPageScalingOptions.TabIndex = 9
        Me.grpPageScalingOptions.TabStop = False
        Me.grpPageScalingOptions.Text = "Page Scaling Options"
        '
        'optResizeNone
        '
        Me.optResizeNone.AutoSize = True
        Me.optResizeNone.Location = New System.Drawing.Point(13, 23)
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
        Me.optResizeScale.Location = New System.Drawing.Point(13, 61)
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
        Me.optResizeReduce.Location = New System.Drawing.Point(13, 42)
        Me.optResizeReduce.Name = "optResizeReduce"
        Me.optResizeReduce.Size = New System.Drawing.Size(173, 17)
        Me.optResizeReduce.TabIndex = 1
        Me.optResizeReduce.TabStop = True
        Me.optResizeReduce.Text = "Reduce the PDF to fit the page"
        Me.optResizeReduce.UseVisualStyleBackColor = True
        '
        'lblPDFOptionsInstructions
        '
        Me.lblPDFOptionsInstructions.Location = New System.Drawing.Point(12, 20)
        Me.lblPDFOptionsInstructions.Name = "lblPDFOptionsInstructions"
        Me.lblPDFOptionsInstructions.Size = New System.Drawing.Size(329, 21)
        Me.lblPDFOptionsInstructions.TabIndex = 0
        Me.lblPDFOptionsInstructions.TabStop = False
        Me.lblPDFOptionsInstructions.Text = "These options are applied only when printing PDFs:"
        Me.lblPDFOptionsInstructions.UseMnemonic = True
        '
        'lblPDFPageSubRange
        '
        Me.lblPDFPageSubRange.AutoSize = True
        Me.lblPDFPageSubRange.Location = New System.Drawing.Point(15, 138)
        Me.lblPDFPageSubRange.Name = "lblPDFPageSubRange"
        Me.lblPDFPageSubRange.Size = New System.Drawing.Size(84, 19)
        Me.lblPDFPageSubRange.TabIndex = 5
        Me.lblPDFPageSubRange.TabStop = False
        Me.lblPDFPageSubRange.Text = "Page sub range:"
        Me.lblPDFPageSubRange.UseMnemonic = True
        '
        'cboPDFPageSubRange
        '
        Me.cboPDFPageSubRange.AutoSelect = True
        Me.cboPDFPageSubRange.Caption = ""
        Me.cboPDFPageSubRange.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboPDFPageSubRange.ColumnHeaders = False
        Me.cboPDFPageSubRange.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.cboPDFPageSubRange.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cboPDFPageSubRange.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cboPDFPageSubRange.ExtendRightColumn = True
        Me.cboPDFPageSubRange.Images.Add(CType(resources.GetObject("cboPDFPageSubRange.Images"), System.Drawing.Image))
        Me.cboPDFPageSubRange.LimitToList = True
        Me.cboPDFPageSubRange.Location = New System.Drawing.Point(108, 138)
        Me.cboPDFPageSubRange.MatchEntryTimeout = CType(2000, Long)
        Me.cboPDFPageSubRange.MaxDropDownItems = CType(5, Short)
        Me.cboPDFPageSubRange.MaxLength = 32767
        Me.cboPDFPageSubRange.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cboPDFPageSubRange.Name = "cboPDFPageSubRange"
        Me.cboPDFPageSubRange.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cboPDFPageSubRange.Size = New System.Drawing.Size(77, 21)
        Me.cboPDFPageSubRange.TabIndex = 6
        Me.cboPDFPageSubRange.Text = "All"
        Me.cboPDFPageSubRange.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboPDFPageSubRange.PropBag = resources.GetString("cboPDFPageSubRange.PropBag")
        '
        'chkPDFAutoCenterWanted
        '
        Me.chkPDFAutoCenterWanted.AutoSize = True
        Me.chkPDFAutoCenterWanted.Location = New System.Drawing.Point(17, 73)
        Me.chkPDFAutoCenterWanted.Name = "chkPDFAutoCenterWanted"
        Me.chkPDFAutoCenterWanted.Size = New System.Drawing.Size(190, 17)
        Me.chkPDFAutoCenterWanted.TabIndex = 2
        Me.chkPDFAutoCenterWanted.Text = "Automatically center the PDF page"
        Me.chkPDFAutoCenterWanted.UseVisualStyleBackColor = True
        '
        'chkPDFAutoRotateWanted
        '
        Me.chkPDFAutoRotateWanted.AutoSize = True
        Me.chkPDFAutoRotateWanted.Location = New System.Drawing.Point(17, 93)
        Me.chkPDFAutoRotateWanted.Name = "chkPDFAutoRotateWanted"
        Me.chkPDFAutoRotateWanted.Size = New System.Drawing.Size(418, 17)
        Me.chkPDFAutoRotateWanted.TabIndex = 3
        Me.chkPDFAutoRotateWanted.Text = "Automatically rotate pages to suit the orientation of the printer (landscape or p" & _
    "ortrait)"
        Me.chkPDFAutoRotateWanted.UseVisualStyleBackColor = True
        '
        'chkPDFOffsetHardMarginsWanted
        '
        Me.chkPDFOffsetHardMarginsWanted.AutoSize = True
        Me.chkPDFOffsetHardMarginsWanted.Location = New System.Drawing.Point(17, 114)
        Me.chkPDFOffsetHardMarginsWanted.Name = "chkPDFOffsetHardMarginsWanted"
        Me.chkPDFOffsetHardMarginsWanted.Size = New System.Drawing.Size(117, 17)
        Me.chkPDFOffsetHardMarginsWanted.TabIndex = 4
        Me.chkPDFOffsetHardMarginsWanted.Text = "Offset hard margins"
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
        Me.grpImageOptions.Controls.Add(Me.grpImagePositionOptions)
        Me.grpImageOptions.Controls.Add(Me.grpImagePageScalingOptions)
        Me.grpImageOptions.Controls.Add(Me.chkImageOffsetHardMargins)
        Me.grpImageOptions.Controls.Add(Me.chkImageAutoRotateWanted)
        Me.grpImageOptions.Controls.Add(Me.lblImageFileTypesSupported)
        Me.grpImageOptions.Controls.Add(Me.lblImageInstructions)
        Me.grpImageOptions.Location = New System.Drawing.Point(11, 13)
        Me.grpImageOptions.Name = "grpImageOptions"
        Me.grpImageOptions.Size = New System.Drawing.Size(563, 331)
        Me.grpImageOptions.TabIndex = 0
        Me.grpImageOptions.TabStop = False
        Me.grpImageOptions.Text = "Image Options"
        '
        'grpImagePositionOptions
        '
        Me.grpImagePositionOptions.Controls.Add(Me.lblImagePagePositionVertical)
        Me.grpImagePositionOptions.Controls.Add(Me.cboImagePagePositionVertical)
        Me.grpImagePositionOptions.Controls.Add(Me.lblImagePagePositionHorizontal)
        Me.grpImagePositionOptions.Controls.Add(Me.cboImagePagePositionHorizontal)
        Me.grpImagePositionOptions.Location = New System.Drawing.Point(14, 111)
        Me.grpImagePositionOptions.Name = "grpImagePositionOptions"
        Me.grpImagePositionOptions.Size = New System.Drawing.Size(389, 91)
        Me.grpImagePositionOptions.TabIndex = 4
        Me.grpImagePositionOptions.TabStop = False
        Me.grpImagePositionOptions.Text = "Image Position Options"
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
        Me.cboImagePagePositionHorizontal.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.cboImagePagePositionHorizontal.PropBag = resources.GetString("cboImagePagePositionHorizontal.PropBag")
        '
        'grpImagePageScalingOptions
        '
        Me.grpImagePageScalingOptions.Controls.Add(Me.optImageResizeNone)
        Me.grpImagePageScalingOptions.Controls.Add(Me.optImageResizeScale)
        Me.grpImagePageScalingOptions.Controls.Add(Me.optImageResizeReduce)
        Me.grpImagePageScalingOptions.Location = New System.Drawing.Point(14, 212)
        Me.grpImagePageScalingOptions.Name = "grpImagePageScalingOptions"
        Me.grpImagePageScalingOptions.Size = New System.Drawing.Size(389, 91)
        Me.grpImagePageScalingOptions.TabIndex = 5
        Me.grpImagePageScalingOptions.TabStop = False
        Me.grpImagePageScalingOptions.Text = "Page Scaling Options"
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
        Me.chkImageOffsetHardMargins.Location = New System.Drawing.Point(14, 87)
        Me.chkImageOffsetHardMargins.Name = "chkImageOffsetHardMargins"
        Me.chkImageOffsetHardMargins.Size = New System.Drawing.Size(117, 17)
        Me.chkImageOffsetHardMargins.TabIndex = 3
        Me.chkImageOffsetHardMargins.Text = "Offset hard margins"
        Me.chkImageOffsetHardMargins.UseVisualStyleBackColor = True
        '
        'chkImageAutoRotateWanted
        '
        Me.chkImageAutoRotateWanted.AutoSize = True
        Me.chkImageAutoRotateWanted.Location = New System.Drawing.Point(14, 68)
        Me.chkImageAutoRotateWanted.Name = "chkImageAutoRotateWanted"
        Me.chkImageAutoRotateWanted.Size = New System.Drawing.Size(418, 17)
        Me.chkImageAutoRotateWanted.TabIndex = 2
        Me.chkImageAutoRotateWanted.Text = "Automatically rotate pages to suit the orientation of the printer (landscape or p" & _
    "ortrait)"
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
        'frmMultiRuleEdit
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(599, 579)
        Me.Controls.Add(Me.vsIndexTab1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMultiRuleEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Multi Rule Edit"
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
        CType(Me.cmdMoveToFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMoveToFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCategoryFailure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCategoriesSuccessful, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPrinter.ResumeLayout(False)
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
        CType(Me.txtWordPassword, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEmailOptions.ResumeLayout(False)
        Me.grpEmailOptions.PerformLayout()
        CType(Me.cboPageNumbersAlignment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPageNumberPosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage4.ResumeLayout(False)
        Me.grpPDFOptions.ResumeLayout(False)
        Me.grpPDFOptions.PerformLayout()
        CType(Me.txtPDFPassword, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPDFItemsToRender.ResumeLayout(False)
        Me.grpPDFItemsToRender.PerformLayout()
        CType(Me.cboPDFImageColorMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPageScalingOptions.ResumeLayout(False)
        Me.grpPageScalingOptions.PerformLayout()
        CType(Me.cboPDFPageSubRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage5.ResumeLayout(False)
        Me.grpImageOptions.ResumeLayout(False)
        Me.grpImageOptions.PerformLayout()
        Me.grpImagePositionOptions.ResumeLayout(False)
        Me.grpImagePositionOptions.PerformLayout()
        CType(Me.cboImagePagePositionVertical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboImagePagePositionHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpImagePageScalingOptions.ResumeLayout(False)
        Me.grpImagePageScalingOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
