' Designer-marked partial Windows Form that declares event-bound controls for resize choices,
' image page position, hard-margin offset and auto-rotation, plus private fields holding an
' Outlook application, a rule collection, folders keyed by string, status flags and a message box
' result.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMultiRuleEdit
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets handlers in other parts of this partial class attach to these
    ''' controls with Handles clauses.
    ''' </summary>
    Friend WithEvents optResizeNone As System.Windows.Forms.RadioButton
    Friend WithEvents optResizeScale As System.Windows.Forms.RadioButton
    Friend WithEvents optResizeReduce As System.Windows.Forms.RadioButton
    Friend WithEvents grpImagePositionOptions As System.Windows.Forms.GroupBox
    Friend WithEvents lblImagePagePositionVertical As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents cboImagePagePositionVertical As C1.Win.C1List.C1Combo
    Friend WithEvents lblImagePagePositionHorizontal As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents cboImagePagePositionHorizontal As C1.Win.C1List.C1Combo
    Friend WithEvents grpImagePageScalingOptions As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A second set of three resize options, separate from the optResize buttons, sitting beside
    ''' the image position controls.
    ''' </summary>
    Friend WithEvents optImageResizeNone As System.Windows.Forms.RadioButton
    Friend WithEvents optImageResizeScale As System.Windows.Forms.RadioButton
    Friend WithEvents optImageResizeReduce As System.Windows.Forms.RadioButton
    Friend WithEvents chkImageOffsetHardMargins As System.Windows.Forms.CheckBox
    Friend WithEvents chkImageAutoRotateWanted As System.Windows.Forms.CheckBox
    Friend WithEvents lblImageFileTypesSupported As C1.Win.C1SuperTooltip.C1SuperLabel

    Private m_olApp As Microsoft.Office.Interop.Outlook.Application
    Private m_rules As AutoPrintPro.AutoPrintProShared.CRules
    Private m_ruleIsNew As Boolean
    ''' <summary>
    ''' Dictionary rejects a duplicate key on Add, so each string key maps to one folder.
    ''' </summary>
    Private m_synchronizeFolderList As Dictionary(Of String, ElnetoShared.CFolder)
    ''' <summary>
    ''' Boolean fields start as False until code sets them.
    ''' </summary>
    Private m_justDisabledTheRule As Boolean
    Private m_initializing As Boolean
    Private m_result As MsgBoxResult

End Class
