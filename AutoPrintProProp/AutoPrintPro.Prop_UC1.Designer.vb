<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC1
    Inherits System.Windows.Forms.UserControl

#Region "Component Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Control Designer
    'It can be modified using the Control Designer.  Do not modify it
    'using the code editor.

    Friend WithEvents vsIndexTab1 As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabPage5 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents GroupExceptions As System.Windows.Forms.GroupBox
    Friend WithEvents txtExceptionsList As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblExceptionsList As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents lblExceptionInstructions As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents grpPrintEmailOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkPrintWithOutlook As System.Windows.Forms.CheckBox
    Friend WithEvents lblPrintEmailOptions As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdShowRules As C1.Win.C1Input.C1Button
    Friend WithEvents C1SuperLabel1 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkPrintEmailOnlyOnce As System.Windows.Forms.CheckBox
    Friend WithEvents grpBackupRestore As System.Windows.Forms.GroupBox
    Friend WithEvents cmdRestore As C1.Win.C1Input.C1Button
    Friend WithEvents cmdBackup As C1.Win.C1Input.C1Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents C1DockingTabPage2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents C1SuperLabel7 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents cmdEditToolbarButtonPrintUnreadItems As C1.Win.C1Input.C1Button
    Friend WithEvents grpGeneralToolbarButtonOptions As System.Windows.Forms.GroupBox
    Friend WithEvents chkPromptBeforePrinting As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents C1DockingTabPage3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents PrintNowTab As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabPage4 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents framePrintNow As System.Windows.Forms.GroupBox
    Friend WithEvents cmdEditRule As C1.Win.C1Input.C1Button
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As C1.Win.C1Input.C1Button
    Friend WithEvents lblMailProgress As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents lblFolderProgress As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents cmdPrintNow As C1.Win.C1Input.C1Button
    Friend WithEvents cmdPrintNowChooseMultiFolder As C1.Win.C1Input.C1Button
    Friend WithEvents cmdPrintNowChooseSingleFolder As C1.Win.C1Input.C1Button
    Friend WithEvents lstPrintNowFolderName As C1.Win.C1List.C1List
    Friend WithEvents cmdPrintNowMSG_Directory As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdMSGCancel As C1.Win.C1Input.C1Button
    Friend WithEvents lblMsgProgress As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents cmdPrintMSGNow As C1.Win.C1Input.C1Button
    Friend WithEvents lstPrintNowFileList As C1.Win.C1List.C1List
    Friend WithEvents cmdPrintNowMSGdirectory As C1.Win.C1Input.C1Button
    Friend WithEvents cmdEditMSGRule As C1.Win.C1Input.C1Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmdEditToolbarButtonAttachmentsPrinting As C1.Win.C1Input.C1Button
    Friend WithEvents C1SuperLabel4 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents cmdEditToolbarButtonBothPrinting As C1.Win.C1Input.C1Button
    Friend WithEvents C1SuperLabel3 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents cmdEditToolbarButtonEmailPrinting As C1.Win.C1Input.C1Button
    Friend WithEvents C1SuperLabel2 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents C1SuperLabel8 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents cmdEditToolbarButtonRetryPrinting As C1.Win.C1Input.C1Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UC1))
        Me.vsIndexTab1 = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.grpBackupRestore = New System.Windows.Forms.GroupBox()
        Me.cmdRestore = New C1.Win.C1Input.C1Button()
        Me.cmdBackup = New C1.Win.C1Input.C1Button()
        Me.grpOptions = New System.Windows.Forms.GroupBox()
        Me.chkPrintEmailOnlyOnce = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdShowRules = New C1.Win.C1Input.C1Button()
        Me.C1SuperLabel1 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.C1DockingTabPage2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdEditToolbarButtonAttachmentsPrinting = New C1.Win.C1Input.C1Button()
        Me.C1SuperLabel4 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cmdEditToolbarButtonBothPrinting = New C1.Win.C1Input.C1Button()
        Me.C1SuperLabel3 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cmdEditToolbarButtonEmailPrinting = New C1.Win.C1Input.C1Button()
        Me.C1SuperLabel2 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.C1SuperLabel8 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cmdEditToolbarButtonRetryPrinting = New C1.Win.C1Input.C1Button()
        Me.C1SuperLabel7 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cmdEditToolbarButtonPrintUnreadItems = New C1.Win.C1Input.C1Button()
        Me.grpGeneralToolbarButtonOptions = New System.Windows.Forms.GroupBox()
        Me.chkPromptBeforePrinting = New System.Windows.Forms.CheckBox()
        Me.C1DockingTabPage3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.PrintNowTab = New C1.Win.C1Command.C1DockingTab()
        Me.C1DockingTabPage4 = New C1.Win.C1Command.C1DockingTabPage()
        Me.framePrintNow = New System.Windows.Forms.GroupBox()
        Me.cmdEditRule = New C1.Win.C1Input.C1Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdCancel = New C1.Win.C1Input.C1Button()
        Me.lblMailProgress = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.lblFolderProgress = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cmdPrintNow = New C1.Win.C1Input.C1Button()
        Me.cmdPrintNowChooseMultiFolder = New C1.Win.C1Input.C1Button()
        Me.cmdPrintNowChooseSingleFolder = New C1.Win.C1Input.C1Button()
        Me.lstPrintNowFolderName = New C1.Win.C1List.C1List()
        Me.cmdPrintNowMSG_Directory = New C1.Win.C1Command.C1DockingTabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdMSGCancel = New C1.Win.C1Input.C1Button()
        Me.lblMsgProgress = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cmdPrintMSGNow = New C1.Win.C1Input.C1Button()
        Me.lstPrintNowFileList = New C1.Win.C1List.C1List()
        Me.cmdPrintNowMSGdirectory = New C1.Win.C1Input.C1Button()
        Me.cmdEditMSGRule = New C1.Win.C1Input.C1Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1DockingTabPage5 = New C1.Win.C1Command.C1DockingTabPage()
        Me.grpPrintEmailOptions = New System.Windows.Forms.GroupBox()
        Me.lblPrintEmailOptions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.chkPrintWithOutlook = New System.Windows.Forms.CheckBox()
        Me.GroupExceptions = New System.Windows.Forms.GroupBox()
        Me.lblExceptionInstructions = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.txtExceptionsList = New C1.Win.C1Input.C1TextBox()
        Me.lblExceptionsList = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.vsIndexTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.vsIndexTab1.SuspendLayout()
        Me.C1DockingTabPage1.SuspendLayout()
        Me.grpBackupRestore.SuspendLayout()
        CType(Me.cmdRestore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdBackup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOptions.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.cmdShowRules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.cmdEditToolbarButtonAttachmentsPrinting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdEditToolbarButtonBothPrinting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdEditToolbarButtonEmailPrinting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdEditToolbarButtonRetryPrinting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdEditToolbarButtonPrintUnreadItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGeneralToolbarButtonOptions.SuspendLayout()
        Me.C1DockingTabPage3.SuspendLayout()
        CType(Me.PrintNowTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PrintNowTab.SuspendLayout()
        Me.C1DockingTabPage4.SuspendLayout()
        Me.framePrintNow.SuspendLayout()
        CType(Me.cmdEditRule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPrintNow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPrintNowChooseMultiFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPrintNowChooseSingleFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstPrintNowFolderName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmdPrintNowMSG_Directory.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.cmdMSGCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPrintMSGNow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstPrintNowFileList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPrintNowMSGdirectory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdEditMSGRule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1DockingTabPage5.SuspendLayout()
        Me.grpPrintEmailOptions.SuspendLayout()
        Me.GroupExceptions.SuspendLayout()
        CType(Me.txtExceptionsList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'vsIndexTab1
        '
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage1)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage2)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage3)
        Me.vsIndexTab1.Controls.Add(Me.C1DockingTabPage5)
        Me.vsIndexTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vsIndexTab1.Location = New System.Drawing.Point(0, 0)
        Me.vsIndexTab1.Name = "vsIndexTab1"
        Me.vsIndexTab1.SelectedIndex = 2
        Me.vsIndexTab1.Size = New System.Drawing.Size(505, 404)
        Me.vsIndexTab1.TabIndex = 0
        Me.vsIndexTab1.TabsSpacing = 5
        Me.vsIndexTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007
        Me.vsIndexTab1.TabTextAlignment = System.Drawing.StringAlignment.Near
        Me.vsIndexTab1.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.vsIndexTab1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Blue
        '
        'C1DockingTabPage1
        '
        Me.C1DockingTabPage1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C1DockingTabPage1.Controls.Add(Me.grpBackupRestore)
        Me.C1DockingTabPage1.Controls.Add(Me.grpOptions)
        Me.C1DockingTabPage1.Controls.Add(Me.GroupBox1)
        Me.C1DockingTabPage1.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage1.Name = "C1DockingTabPage1"
        Me.C1DockingTabPage1.Size = New System.Drawing.Size(503, 379)
        Me.C1DockingTabPage1.TabIndex = 0
        Me.C1DockingTabPage1.Text = "&Auto Print Pro Settings"
        '
        'grpBackupRestore
        '
        Me.grpBackupRestore.Controls.Add(Me.cmdRestore)
        Me.grpBackupRestore.Controls.Add(Me.cmdBackup)
        Me.grpBackupRestore.Location = New System.Drawing.Point(12, 199)
        Me.grpBackupRestore.Name = "grpBackupRestore"
        Me.grpBackupRestore.Size = New System.Drawing.Size(452, 80)
        Me.grpBackupRestore.TabIndex = 6
        Me.grpBackupRestore.TabStop = False
        Me.grpBackupRestore.Text = "Backup/Restore"
        '
        'cmdRestore
        '
        Me.cmdRestore.Location = New System.Drawing.Point(195, 31)
        Me.cmdRestore.Name = "cmdRestore"
        Me.cmdRestore.Size = New System.Drawing.Size(121, 26)
        Me.cmdRestore.TabIndex = 9
        Me.cmdRestore.Text = "&Restore..."
        Me.ToolTip1.SetToolTip(Me.cmdRestore, "Use this to Restore users rule sets.")
        Me.cmdRestore.UseVisualStyleBackColor = True
        Me.cmdRestore.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'cmdBackup
        '
        Me.cmdBackup.Location = New System.Drawing.Point(48, 31)
        Me.cmdBackup.Name = "cmdBackup"
        Me.cmdBackup.Size = New System.Drawing.Size(121, 26)
        Me.cmdBackup.TabIndex = 8
        Me.cmdBackup.Text = "&Backup..."
        Me.ToolTip1.SetToolTip(Me.cmdBackup, "Use this to Backup users rule sets.")
        Me.cmdBackup.UseVisualStyleBackColor = True
        Me.cmdBackup.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.chkPrintEmailOnlyOnce)
        Me.grpOptions.Location = New System.Drawing.Point(12, 94)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(452, 57)
        Me.grpOptions.TabIndex = 5
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Options"
        '
        'chkPrintEmailOnlyOnce
        '
        Me.chkPrintEmailOnlyOnce.Location = New System.Drawing.Point(14, 26)
        Me.chkPrintEmailOnlyOnce.Name = "chkPrintEmailOnlyOnce"
        Me.chkPrintEmailOnlyOnce.Size = New System.Drawing.Size(406, 19)
        Me.chkPrintEmailOnlyOnce.TabIndex = 5
        Me.chkPrintEmailOnlyOnce.Text = "Even if multiple rules apply, only print each email once"
        Me.chkPrintEmailOnlyOnce.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdShowRules)
        Me.GroupBox1.Controls.Add(Me.C1SuperLabel1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(452, 64)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Rules"
        '
        'cmdShowRules
        '
        Me.cmdShowRules.Location = New System.Drawing.Point(262, 21)
        Me.cmdShowRules.Name = "cmdShowRules"
        Me.cmdShowRules.Size = New System.Drawing.Size(173, 26)
        Me.cmdShowRules.TabIndex = 8
        Me.cmdShowRules.Text = "Show &Rules..."
        Me.ToolTip1.SetToolTip(Me.cmdShowRules, "Display rules management dialog.")
        Me.cmdShowRules.UseVisualStyleBackColor = True
        Me.cmdShowRules.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1SuperLabel1
        '
        Me.C1SuperLabel1.Location = New System.Drawing.Point(13, 23)
        Me.C1SuperLabel1.Name = "C1SuperLabel1"
        Me.C1SuperLabel1.Size = New System.Drawing.Size(241, 35)
        Me.C1SuperLabel1.TabIndex = 0
        Me.C1SuperLabel1.Text = "Create, edit, and delete your Auto Print Pro rules:"
        Me.C1SuperLabel1.UseMnemonic = True
        '
        'C1DockingTabPage2
        '
        Me.C1DockingTabPage2.Controls.Add(Me.GroupBox3)
        Me.C1DockingTabPage2.Controls.Add(Me.grpGeneralToolbarButtonOptions)
        Me.C1DockingTabPage2.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage2.Name = "C1DockingTabPage2"
        Me.C1DockingTabPage2.Size = New System.Drawing.Size(503, 379)
        Me.C1DockingTabPage2.TabIndex = 5
        Me.C1DockingTabPage2.Text = "&Toolbar Button Options"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdEditToolbarButtonAttachmentsPrinting)
        Me.GroupBox3.Controls.Add(Me.C1SuperLabel4)
        Me.GroupBox3.Controls.Add(Me.cmdEditToolbarButtonBothPrinting)
        Me.GroupBox3.Controls.Add(Me.C1SuperLabel3)
        Me.GroupBox3.Controls.Add(Me.cmdEditToolbarButtonEmailPrinting)
        Me.GroupBox3.Controls.Add(Me.C1SuperLabel2)
        Me.GroupBox3.Controls.Add(Me.C1SuperLabel8)
        Me.GroupBox3.Controls.Add(Me.cmdEditToolbarButtonRetryPrinting)
        Me.GroupBox3.Controls.Add(Me.C1SuperLabel7)
        Me.GroupBox3.Controls.Add(Me.cmdEditToolbarButtonPrintUnreadItems)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 78)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(451, 233)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Toolbar Button Options"
        '
        'cmdEditToolbarButtonAttachmentsPrinting
        '
        Me.cmdEditToolbarButtonAttachmentsPrinting.Location = New System.Drawing.Point(287, 185)
        Me.cmdEditToolbarButtonAttachmentsPrinting.Name = "cmdEditToolbarButtonAttachmentsPrinting"
        Me.cmdEditToolbarButtonAttachmentsPrinting.Size = New System.Drawing.Size(121, 26)
        Me.cmdEditToolbarButtonAttachmentsPrinting.TabIndex = 18
        Me.cmdEditToolbarButtonAttachmentsPrinting.Text = "&Edit..."
        Me.ToolTip1.SetToolTip(Me.cmdEditToolbarButtonAttachmentsPrinting, "Edit the rule for Print Attachments Items toolbar button.")
        Me.cmdEditToolbarButtonAttachmentsPrinting.UseVisualStyleBackColor = True
        Me.cmdEditToolbarButtonAttachmentsPrinting.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1SuperLabel4
        '
        Me.C1SuperLabel4.Location = New System.Drawing.Point(15, 185)
        Me.C1SuperLabel4.Name = "C1SuperLabel4"
        Me.C1SuperLabel4.Size = New System.Drawing.Size(247, 34)
        Me.C1SuperLabel4.TabIndex = 17
        Me.C1SuperLabel4.Text = "Edit the rule associated with the Attachments Only Printing toolbar button:"
        Me.C1SuperLabel4.UseMnemonic = True
        '
        'cmdEditToolbarButtonBothPrinting
        '
        Me.cmdEditToolbarButtonBothPrinting.Location = New System.Drawing.Point(287, 145)
        Me.cmdEditToolbarButtonBothPrinting.Name = "cmdEditToolbarButtonBothPrinting"
        Me.cmdEditToolbarButtonBothPrinting.Size = New System.Drawing.Size(121, 26)
        Me.cmdEditToolbarButtonBothPrinting.TabIndex = 16
        Me.cmdEditToolbarButtonBothPrinting.Text = "&Edit..."
        Me.ToolTip1.SetToolTip(Me.cmdEditToolbarButtonBothPrinting, "Edit the rule for Print Emails and attachments Items toolbar button.")
        Me.cmdEditToolbarButtonBothPrinting.UseVisualStyleBackColor = True
        Me.cmdEditToolbarButtonBothPrinting.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1SuperLabel3
        '
        Me.C1SuperLabel3.Location = New System.Drawing.Point(15, 145)
        Me.C1SuperLabel3.Name = "C1SuperLabel3"
        Me.C1SuperLabel3.Size = New System.Drawing.Size(247, 34)
        Me.C1SuperLabel3.TabIndex = 15
        Me.C1SuperLabel3.Text = "Edit the rule associated with the Email and Attachments Printing toolbar button:"
        Me.C1SuperLabel3.UseMnemonic = True
        '
        'cmdEditToolbarButtonEmailPrinting
        '
        Me.cmdEditToolbarButtonEmailPrinting.Location = New System.Drawing.Point(287, 105)
        Me.cmdEditToolbarButtonEmailPrinting.Name = "cmdEditToolbarButtonEmailPrinting"
        Me.cmdEditToolbarButtonEmailPrinting.Size = New System.Drawing.Size(121, 26)
        Me.cmdEditToolbarButtonEmailPrinting.TabIndex = 14
        Me.cmdEditToolbarButtonEmailPrinting.Text = "&Edit..."
        Me.ToolTip1.SetToolTip(Me.cmdEditToolbarButtonEmailPrinting, "Edit the rule for Print Email Items toolbar button.")
        Me.cmdEditToolbarButtonEmailPrinting.UseVisualStyleBackColor = True
        Me.cmdEditToolbarButtonEmailPrinting.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1SuperLabel2
        '
        Me.C1SuperLabel2.Location = New System.Drawing.Point(15, 105)
        Me.C1SuperLabel2.Name = "C1SuperLabel2"
        Me.C1SuperLabel2.Size = New System.Drawing.Size(247, 34)
        Me.C1SuperLabel2.TabIndex = 13
        Me.C1SuperLabel2.Text = "Edit the rule associated with the Email Only Printing toolbar button:"
        Me.C1SuperLabel2.UseMnemonic = True
        '
        'C1SuperLabel8
        '
        Me.C1SuperLabel8.Location = New System.Drawing.Point(15, 65)
        Me.C1SuperLabel8.Name = "C1SuperLabel8"
        Me.C1SuperLabel8.Size = New System.Drawing.Size(247, 34)
        Me.C1SuperLabel8.TabIndex = 12
        Me.C1SuperLabel8.Text = "Edit the rule associated with the Retry Printing toolbar button:"
        Me.C1SuperLabel8.UseMnemonic = True
        '
        'cmdEditToolbarButtonRetryPrinting
        '
        Me.cmdEditToolbarButtonRetryPrinting.Location = New System.Drawing.Point(287, 65)
        Me.cmdEditToolbarButtonRetryPrinting.Name = "cmdEditToolbarButtonRetryPrinting"
        Me.cmdEditToolbarButtonRetryPrinting.Size = New System.Drawing.Size(121, 26)
        Me.cmdEditToolbarButtonRetryPrinting.TabIndex = 11
        Me.cmdEditToolbarButtonRetryPrinting.Text = "&Edit..."
        Me.ToolTip1.SetToolTip(Me.cmdEditToolbarButtonRetryPrinting, "Edit the rule for Retry Printing toolbar button.")
        Me.cmdEditToolbarButtonRetryPrinting.UseVisualStyleBackColor = True
        Me.cmdEditToolbarButtonRetryPrinting.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1SuperLabel7
        '
        Me.C1SuperLabel7.Location = New System.Drawing.Point(15, 24)
        Me.C1SuperLabel7.Name = "C1SuperLabel7"
        Me.C1SuperLabel7.Size = New System.Drawing.Size(262, 35)
        Me.C1SuperLabel7.TabIndex = 10
        Me.C1SuperLabel7.Text = "Edit the rule associated with the Print Unread Items toolbar button:"
        Me.C1SuperLabel7.UseMnemonic = True
        '
        'cmdEditToolbarButtonPrintUnreadItems
        '
        Me.cmdEditToolbarButtonPrintUnreadItems.Location = New System.Drawing.Point(287, 24)
        Me.cmdEditToolbarButtonPrintUnreadItems.Name = "cmdEditToolbarButtonPrintUnreadItems"
        Me.cmdEditToolbarButtonPrintUnreadItems.Size = New System.Drawing.Size(121, 26)
        Me.cmdEditToolbarButtonPrintUnreadItems.TabIndex = 9
        Me.cmdEditToolbarButtonPrintUnreadItems.Text = "&Edit..."
        Me.ToolTip1.SetToolTip(Me.cmdEditToolbarButtonPrintUnreadItems, "Edit the rule for Print Unread Items toolbar button.")
        Me.cmdEditToolbarButtonPrintUnreadItems.UseVisualStyleBackColor = True
        Me.cmdEditToolbarButtonPrintUnreadItems.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'grpGeneralToolbarButtonOptions
        '
        Me.grpGeneralToolbarButtonOptions.Controls.Add(Me.chkPromptBeforePrinting)
        Me.grpGeneralToolbarButtonOptions.Location = New System.Drawing.Point(12, 21)
        Me.grpGeneralToolbarButtonOptions.Name = "grpGeneralToolbarButtonOptions"
        Me.grpGeneralToolbarButtonOptions.Size = New System.Drawing.Size(451, 51)
        Me.grpGeneralToolbarButtonOptions.TabIndex = 0
        Me.grpGeneralToolbarButtonOptions.TabStop = False
        Me.grpGeneralToolbarButtonOptions.Text = "General Toolbar Button Options"
        '
        'chkPromptBeforePrinting
        '
        Me.chkPromptBeforePrinting.Location = New System.Drawing.Point(19, 19)
        Me.chkPromptBeforePrinting.Name = "chkPromptBeforePrinting"
        Me.chkPromptBeforePrinting.Size = New System.Drawing.Size(406, 19)
        Me.chkPromptBeforePrinting.TabIndex = 5
        Me.chkPromptBeforePrinting.Text = "Prompt before printing (applies to all toolbar buttons)"
        Me.chkPromptBeforePrinting.UseVisualStyleBackColor = True
        '
        'C1DockingTabPage3
        '
        Me.C1DockingTabPage3.Controls.Add(Me.PrintNowTab)
        Me.C1DockingTabPage3.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage3.Name = "C1DockingTabPage3"
        Me.C1DockingTabPage3.Size = New System.Drawing.Size(503, 379)
        Me.C1DockingTabPage3.TabIndex = 6
        Me.C1DockingTabPage3.Text = "Print Now"
        '
        'PrintNowTab
        '
        Me.PrintNowTab.Controls.Add(Me.C1DockingTabPage4)
        Me.PrintNowTab.Controls.Add(Me.cmdPrintNowMSG_Directory)
        Me.PrintNowTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrintNowTab.Location = New System.Drawing.Point(0, 0)
        Me.PrintNowTab.Name = "PrintNowTab"
        Me.PrintNowTab.Size = New System.Drawing.Size(503, 379)
        Me.PrintNowTab.TabIndex = 0
        Me.PrintNowTab.TabsSpacing = 5
        Me.PrintNowTab.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007
        Me.PrintNowTab.TabTextAlignment = System.Drawing.StringAlignment.Near
        Me.PrintNowTab.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.PrintNowTab.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Silver
        '
        'C1DockingTabPage4
        '
        Me.C1DockingTabPage4.Controls.Add(Me.framePrintNow)
        Me.C1DockingTabPage4.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage4.Name = "C1DockingTabPage4"
        Me.C1DockingTabPage4.Size = New System.Drawing.Size(501, 354)
        Me.C1DockingTabPage4.TabIndex = 0
        Me.C1DockingTabPage4.Text = "Print Outlook Folders"
        '
        'framePrintNow
        '
        Me.framePrintNow.Controls.Add(Me.cmdEditRule)
        Me.framePrintNow.Controls.Add(Me.Label2)
        Me.framePrintNow.Controls.Add(Me.cmdCancel)
        Me.framePrintNow.Controls.Add(Me.lblMailProgress)
        Me.framePrintNow.Controls.Add(Me.lblFolderProgress)
        Me.framePrintNow.Controls.Add(Me.cmdPrintNow)
        Me.framePrintNow.Controls.Add(Me.cmdPrintNowChooseMultiFolder)
        Me.framePrintNow.Controls.Add(Me.cmdPrintNowChooseSingleFolder)
        Me.framePrintNow.Controls.Add(Me.lstPrintNowFolderName)
        Me.framePrintNow.Location = New System.Drawing.Point(13, 1)
        Me.framePrintNow.Name = "framePrintNow"
        Me.framePrintNow.Size = New System.Drawing.Size(450, 333)
        Me.framePrintNow.TabIndex = 1
        Me.framePrintNow.TabStop = False
        Me.framePrintNow.Text = "Print Entire Folders "
        '
        'cmdEditRule
        '
        Me.cmdEditRule.Location = New System.Drawing.Point(20, 44)
        Me.cmdEditRule.Name = "cmdEditRule"
        Me.cmdEditRule.Size = New System.Drawing.Size(129, 22)
        Me.cmdEditRule.TabIndex = 21
        Me.cmdEditRule.Text = "Edit Batch Rule..."
        Me.cmdEditRule.UseVisualStyleBackColor = True
        Me.cmdEditRule.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(234, 241, 250)
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(17, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(137, 16)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Edit the rule for this batch:"
        '
        'cmdCancel
        '
        Me.cmdCancel.Enabled = False
        Me.cmdCancel.Location = New System.Drawing.Point(302, 255)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(118, 26)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'lblMailProgress
        '
        Me.lblMailProgress.Location = New System.Drawing.Point(300, 185)
        Me.lblMailProgress.Name = "lblMailProgress"
        Me.lblMailProgress.Size = New System.Drawing.Size(132, 22)
        Me.lblMailProgress.TabIndex = 12
        Me.lblMailProgress.Text = "Printing email 1 of 1"
        Me.lblMailProgress.UseMnemonic = True
        '
        'lblFolderProgress
        '
        Me.lblFolderProgress.Location = New System.Drawing.Point(300, 161)
        Me.lblFolderProgress.Name = "lblFolderProgress"
        Me.lblFolderProgress.Size = New System.Drawing.Size(132, 22)
        Me.lblFolderProgress.TabIndex = 11
        Me.lblFolderProgress.Text = "Folder 1 of 1"
        Me.lblFolderProgress.UseMnemonic = True
        '
        'cmdPrintNow
        '
        Me.cmdPrintNow.Location = New System.Drawing.Point(302, 223)
        Me.cmdPrintNow.Name = "cmdPrintNow"
        Me.cmdPrintNow.Size = New System.Drawing.Size(118, 26)
        Me.cmdPrintNow.TabIndex = 10
        Me.cmdPrintNow.Text = "Print Now"
        Me.cmdPrintNow.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdPrintNow.UseVisualStyleBackColor = True
        Me.cmdPrintNow.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'cmdPrintNowChooseMultiFolder
        '
        Me.cmdPrintNowChooseMultiFolder.Location = New System.Drawing.Point(296, 113)
        Me.cmdPrintNowChooseMultiFolder.Name = "cmdPrintNowChooseMultiFolder"
        Me.cmdPrintNowChooseMultiFolder.Size = New System.Drawing.Size(129, 26)
        Me.cmdPrintNowChooseMultiFolder.TabIndex = 9
        Me.cmdPrintNowChooseMultiFolder.Text = "Choose Multi Folder..."
        Me.cmdPrintNowChooseMultiFolder.UseVisualStyleBackColor = True
        Me.cmdPrintNowChooseMultiFolder.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'cmdPrintNowChooseSingleFolder
        '
        Me.cmdPrintNowChooseSingleFolder.Location = New System.Drawing.Point(296, 82)
        Me.cmdPrintNowChooseSingleFolder.Name = "cmdPrintNowChooseSingleFolder"
        Me.cmdPrintNowChooseSingleFolder.Size = New System.Drawing.Size(129, 26)
        Me.cmdPrintNowChooseSingleFolder.TabIndex = 8
        Me.cmdPrintNowChooseSingleFolder.Text = "Choose Folder..."
        Me.cmdPrintNowChooseSingleFolder.UseVisualStyleBackColor = True
        Me.cmdPrintNowChooseSingleFolder.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'lstPrintNowFolderName
        '
        Me.lstPrintNowFolderName.Caption = "Folders To Print"
        Me.lstPrintNowFolderName.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstPrintNowFolderName.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstPrintNowFolderName.Images.Add(CType(resources.GetObject("lstPrintNowFolderName.Images"), System.Drawing.Image))
        Me.lstPrintNowFolderName.Location = New System.Drawing.Point(6, 81)
        Me.lstPrintNowFolderName.MatchEntryTimeout = CType(2000, Long)
        Me.lstPrintNowFolderName.Name = "lstPrintNowFolderName"
        Me.lstPrintNowFolderName.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstPrintNowFolderName.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstPrintNowFolderName.PreviewInfo.ZoomFactor = 75.0R
        Me.lstPrintNowFolderName.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstPrintNowFolderName.Size = New System.Drawing.Size(280, 214)
        Me.lstPrintNowFolderName.TabIndex = 2
        Me.lstPrintNowFolderName.Text = "C1List2"
        Me.lstPrintNowFolderName.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.lstPrintNowFolderName.PropBag = resources.GetString("lstPrintNowFolderName.PropBag")
        '
        'cmdPrintNowMSG_Directory
        '
        Me.cmdPrintNowMSG_Directory.Controls.Add(Me.GroupBox2)
        Me.cmdPrintNowMSG_Directory.Location = New System.Drawing.Point(1, 24)
        Me.cmdPrintNowMSG_Directory.Name = "cmdPrintNowMSG_Directory"
        Me.cmdPrintNowMSG_Directory.Size = New System.Drawing.Size(501, 354)
        Me.cmdPrintNowMSG_Directory.TabIndex = 1
        Me.cmdPrintNowMSG_Directory.Text = "Print MSG And EML Files"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdMSGCancel)
        Me.GroupBox2.Controls.Add(Me.lblMsgProgress)
        Me.GroupBox2.Controls.Add(Me.cmdPrintMSGNow)
        Me.GroupBox2.Controls.Add(Me.lstPrintNowFileList)
        Me.GroupBox2.Controls.Add(Me.cmdPrintNowMSGdirectory)
        Me.GroupBox2.Controls.Add(Me.cmdEditMSGRule)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(452, 350)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Print Email Files"
        '
        'cmdMSGCancel
        '
        Me.cmdMSGCancel.Enabled = False
        Me.cmdMSGCancel.Location = New System.Drawing.Point(296, 202)
        Me.cmdMSGCancel.Name = "cmdMSGCancel"
        Me.cmdMSGCancel.Size = New System.Drawing.Size(118, 26)
        Me.cmdMSGCancel.TabIndex = 32
        Me.cmdMSGCancel.Text = "&Cancel"
        Me.cmdMSGCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdMSGCancel.UseVisualStyleBackColor = True
        Me.cmdMSGCancel.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'lblMsgProgress
        '
        Me.lblMsgProgress.Location = New System.Drawing.Point(296, 131)
        Me.lblMsgProgress.Name = "lblMsgProgress"
        Me.lblMsgProgress.Size = New System.Drawing.Size(156, 22)
        Me.lblMsgProgress.TabIndex = 31
        Me.lblMsgProgress.Text = "Printing email 1 of 1"
        Me.lblMsgProgress.UseMnemonic = True
        '
        'cmdPrintMSGNow
        '
        Me.cmdPrintMSGNow.Location = New System.Drawing.Point(296, 170)
        Me.cmdPrintMSGNow.Name = "cmdPrintMSGNow"
        Me.cmdPrintMSGNow.Size = New System.Drawing.Size(118, 26)
        Me.cmdPrintMSGNow.TabIndex = 30
        Me.cmdPrintMSGNow.Text = "Print Now"
        Me.cmdPrintMSGNow.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdPrintMSGNow.UseVisualStyleBackColor = True
        Me.cmdPrintMSGNow.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'lstPrintNowFileList
        '
        Me.lstPrintNowFileList.Caption = "Emails To Print"
        Me.lstPrintNowFileList.DataMode = C1.Win.C1List.DataModeEnum.AddItem
        Me.lstPrintNowFileList.DeadAreaBackColor = System.Drawing.SystemColors.ControlDark
        Me.lstPrintNowFileList.Images.Add(CType(resources.GetObject("lstPrintNowFileList.Images"), System.Drawing.Image))
        Me.lstPrintNowFileList.Location = New System.Drawing.Point(6, 81)
        Me.lstPrintNowFileList.MatchEntryTimeout = CType(2000, Long)
        Me.lstPrintNowFileList.Name = "lstPrintNowFileList"
        Me.lstPrintNowFileList.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.lstPrintNowFileList.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.lstPrintNowFileList.PreviewInfo.ZoomFactor = 75.0R
        Me.lstPrintNowFileList.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.lstPrintNowFileList.Size = New System.Drawing.Size(280, 214)
        Me.lstPrintNowFileList.TabIndex = 29
        Me.lstPrintNowFileList.Text = "C1List2"
        Me.lstPrintNowFileList.VisualStyle = C1.Win.C1List.VisualStyle.Office2007Blue
        Me.lstPrintNowFileList.PropBag = resources.GetString("lstPrintNowFileList.PropBag")
        '
        'cmdPrintNowMSGdirectory
        '
        Me.cmdPrintNowMSGdirectory.Location = New System.Drawing.Point(296, 82)
        Me.cmdPrintNowMSGdirectory.Name = "cmdPrintNowMSGdirectory"
        Me.cmdPrintNowMSGdirectory.Size = New System.Drawing.Size(129, 26)
        Me.cmdPrintNowMSGdirectory.TabIndex = 28
        Me.cmdPrintNowMSGdirectory.Text = "Choose Directory..."
        Me.cmdPrintNowMSGdirectory.UseVisualStyleBackColor = True
        Me.cmdPrintNowMSGdirectory.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'cmdEditMSGRule
        '
        Me.cmdEditMSGRule.Location = New System.Drawing.Point(20, 44)
        Me.cmdEditMSGRule.Name = "cmdEditMSGRule"
        Me.cmdEditMSGRule.Size = New System.Drawing.Size(129, 22)
        Me.cmdEditMSGRule.TabIndex = 27
        Me.cmdEditMSGRule.Text = "Edit Batch Rule..."
        Me.cmdEditMSGRule.UseVisualStyleBackColor = True
        Me.cmdEditMSGRule.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(234, 241, 250)
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(17, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(137, 16)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Edit the rule for this batch:"
        '
        'C1DockingTabPage5
        '
        Me.C1DockingTabPage5.Controls.Add(Me.grpPrintEmailOptions)
        Me.C1DockingTabPage5.Controls.Add(Me.GroupExceptions)
        Me.C1DockingTabPage5.Location = New System.Drawing.Point(1, 24)
        Me.C1DockingTabPage5.Name = "C1DockingTabPage5"
        Me.C1DockingTabPage5.Size = New System.Drawing.Size(503, 379)
        Me.C1DockingTabPage5.TabIndex = 4
        Me.C1DockingTabPage5.Text = "&Exceptions"
        '
        'grpPrintEmailOptions
        '
        Me.grpPrintEmailOptions.Controls.Add(Me.lblPrintEmailOptions)
        Me.grpPrintEmailOptions.Controls.Add(Me.chkPrintWithOutlook)
        Me.grpPrintEmailOptions.Location = New System.Drawing.Point(7, 153)
        Me.grpPrintEmailOptions.Name = "grpPrintEmailOptions"
        Me.grpPrintEmailOptions.Size = New System.Drawing.Size(452, 101)
        Me.grpPrintEmailOptions.TabIndex = 1
        Me.grpPrintEmailOptions.TabStop = False
        Me.grpPrintEmailOptions.Text = "Print Email Options"
        '
        'lblPrintEmailOptions
        '
        Me.lblPrintEmailOptions.Location = New System.Drawing.Point(11, 14)
        Me.lblPrintEmailOptions.Name = "lblPrintEmailOptions"
        Me.lblPrintEmailOptions.Size = New System.Drawing.Size(435, 62)
        Me.lblPrintEmailOptions.TabIndex = 4
        Me.lblPrintEmailOptions.Text = resources.GetString("lblPrintEmailOptions.Text")
        Me.lblPrintEmailOptions.UseMnemonic = True
        '
        'chkPrintWithOutlook
        '
        Me.chkPrintWithOutlook.Location = New System.Drawing.Point(12, 78)
        Me.chkPrintWithOutlook.Name = "chkPrintWithOutlook"
        Me.chkPrintWithOutlook.Size = New System.Drawing.Size(406, 19)
        Me.chkPrintWithOutlook.TabIndex = 3
        Me.chkPrintWithOutlook.Text = "Use Outlook when printing email items instead of the built in routines"
        Me.chkPrintWithOutlook.UseVisualStyleBackColor = True
        '
        'GroupExceptions
        '
        Me.GroupExceptions.Controls.Add(Me.lblExceptionInstructions)
        Me.GroupExceptions.Controls.Add(Me.txtExceptionsList)
        Me.GroupExceptions.Controls.Add(Me.lblExceptionsList)
        Me.GroupExceptions.Location = New System.Drawing.Point(7, 4)
        Me.GroupExceptions.Name = "GroupExceptions"
        Me.GroupExceptions.Size = New System.Drawing.Size(452, 147)
        Me.GroupExceptions.TabIndex = 0
        Me.GroupExceptions.TabStop = False
        Me.GroupExceptions.Text = "Printing Exceptions"
        '
        'lblExceptionInstructions
        '
        Me.lblExceptionInstructions.ForeColor = System.Drawing.Color.Black
        Me.lblExceptionInstructions.Location = New System.Drawing.Point(11, 16)
        Me.lblExceptionInstructions.Name = "lblExceptionInstructions"
        Me.lblExceptionInstructions.Size = New System.Drawing.Size(434, 78)
        Me.lblExceptionInstructions.TabIndex = 13
        Me.lblExceptionInstructions.Text = resources.GetString("lblExceptionInstructions.Text")
        Me.lblExceptionInstructions.UseMnemonic = True
        '
        'txtExceptionsList
        '
        Me.txtExceptionsList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtExceptionsList.Location = New System.Drawing.Point(15, 121)
        Me.txtExceptionsList.Name = "txtExceptionsList"
        Me.txtExceptionsList.Size = New System.Drawing.Size(414, 18)
        Me.txtExceptionsList.TabIndex = 11
        Me.txtExceptionsList.Tag = Nothing
        Me.txtExceptionsList.TextDetached = True
        '
        'lblExceptionsList
        '
        Me.lblExceptionsList.ForeColor = System.Drawing.Color.Black
        Me.lblExceptionsList.Location = New System.Drawing.Point(14, 98)
        Me.lblExceptionsList.Name = "lblExceptionsList"
        Me.lblExceptionsList.Size = New System.Drawing.Size(150, 20)
        Me.lblExceptionsList.TabIndex = 10
        Me.lblExceptionsList.Text = "Files or file types to exclude:"
        Me.lblExceptionsList.UseMnemonic = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'UC1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(234, 241, 250)
        Me.Controls.Add(Me.vsIndexTab1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "UC1"
        Me.Size = New System.Drawing.Size(505, 404)
        CType(Me.vsIndexTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.vsIndexTab1.ResumeLayout(False)
        Me.C1DockingTabPage1.ResumeLayout(False)
        Me.grpBackupRestore.ResumeLayout(False)
        CType(Me.cmdRestore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdBackup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOptions.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.cmdShowRules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.cmdEditToolbarButtonAttachmentsPrinting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdEditToolbarButtonBothPrinting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdEditToolbarButtonEmailPrinting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdEditToolbarButtonRetryPrinting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdEditToolbarButtonPrintUnreadItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGeneralToolbarButtonOptions.ResumeLayout(False)
        Me.C1DockingTabPage3.ResumeLayout(False)
        CType(Me.PrintNowTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PrintNowTab.ResumeLayout(False)
        Me.C1DockingTabPage4.ResumeLayout(False)
        Me.framePrintNow.ResumeLayout(False)
        CType(Me.cmdEditRule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPrintNow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPrintNowChooseMultiFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPrintNowChooseSingleFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstPrintNowFolderName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmdPrintNowMSG_Directory.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.cmdMSGCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPrintMSGNow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstPrintNowFileList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPrintNowMSGdirectory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdEditMSGRule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1DockingTabPage5.ResumeLayout(False)
        Me.grpPrintEmailOptions.ResumeLayout(False)
        Me.GroupExceptions.ResumeLayout(False)
        CType(Me.txtExceptionsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
