Partial Class frmEditRule
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblPageSetupInstructions As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents txtPrinterName As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblPrinterSettingsInstructions As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents cmdPrinterSetup As C1.Win.C1Input.C1Button
    Friend WithEvents lblCategoriesSuccessfulInstructions As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents cboCategoriesSuccessful As C1.Win.C1List.C1Combo
    Friend WithEvents cmdMoveToFolder As C1.Win.C1Input.C1Button
    Friend WithEvents txtMoveToFolder As C1.Win.C1Input.C1TextBox
    Friend WithEvents chkCategoryFailureWanted As System.Windows.Forms.CheckBox
    Friend WithEvents chkCategorySuccessfulWanted As System.Windows.Forms.CheckBox
    Friend WithEvents lblCategoryFailureInstructions As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents chkMoveToFolderWanted As System.Windows.Forms.CheckBox
    Friend WithEvents chkMarkAsReadWanted As System.Windows.Forms.CheckBox
    Friend WithEvents grpHTMLOptions As System.Windows.Forms.GroupBox
    Friend WithEvents lblHTMLOptionsInstructions As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents cboHTMLPrintMethod As C1.Win.C1List.C1Combo
    Friend WithEvents lblHTMLPrintMethod As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents grpExcelOptions As System.Windows.Forms.GroupBox
    Friend WithEvents lblExcelWorksheetsToPrint As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents cboExcelWorksheetsToPrint As C1.Win.C1List.C1Combo
    Friend WithEvents txtExcelPassword As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblExcelPassword As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents lblExcelOptionsInstructions As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents grpWordOptions As System.Windows.Forms.GroupBox
    Friend WithEvents txtWordPassword As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblWordPassword As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents lblWordOptionInstructions As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents lblEmailOptionsInstructions As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents grpPDFOptions As System.Windows.Forms.GroupBox
    Friend WithEvents lblPDFOptionsInstructions As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents chkPDFAutoCenterWanted As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDFAutoRotateWanted As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDFOffsetHardMarginsWanted As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDFReversePageOrderWanted As System.Windows.Forms.CheckBox
    Friend WithEvents txtPDFPassword As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblPDFPassword As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents grpPDFItemsToRender As System.Windows.Forms.GroupBox
    Friend WithEvents lblPDFImageColorMode As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents cboPDFImageColorMode As C1.Win.C1List.C1Combo
    Friend WithEvents chkPDFRenderTextWanted As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDFRenderShapesWanted As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDFRenderImagesWanted As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDFRenderFormFieldsWanted As System.Windows.Forms.CheckBox
    Friend WithEvents chkPDFRenderAnnotationsWanted As System.Windows.Forms.CheckBox
    Friend WithEvents grpPageScalingOptions As System.Windows.Forms.GroupBox
    Friend WithEvents optResizeNone As System.Windows.Forms.RadioButton
    Friend WithEvents optResizeScale As System.Windows.Forms.RadioButton
    Friend WithEvents optResizeReduce As System.Windows.Forms.RadioButton
    Friend WithEvents grpImagePositionOptions As System.Windows.Forms.GroupBox
    Friend WithEvents lblImagePagePositionVertical As C1.Win.C1SuperTooltip.C1SuperLabel

End Class
