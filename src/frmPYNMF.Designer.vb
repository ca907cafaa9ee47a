Partial Class frmPYNMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFirst = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLast = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbExit = New System.Windows.Forms.ToolStripButton()
        Me.tsbClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFirst = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrevious = New System.Windows.Forms.ToolStripButton()
        Me.tsbNext = New System.Windows.Forms.ToolStripButton()
        Me.tsbLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.ssStatus = New System.Windows.Forms.StatusStrip()
        Me.tslStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslAudit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cboSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.lblSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtFY = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtPayrollName = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.grpBox1 = New System.Windows.Forms.GroupBox()
        Me.qcmbAPDClass = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtUserDefined = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qchkPrintLeave = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkIgnoreW4 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkDirectDeposit = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.tabctrlSchedules = New System.Windows.Forms.TabControl()
        Me.tabReportSelections = New System.Windows.Forms.TabPage()
        Me.qgrdPaySchedules = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.tabDeferredPaySchedule = New System.Windows.Forms.TabPage()
        Me.qgrdDeferredPaySchedule = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.qcmdRemoveLine = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.qcmdAddLine = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.grpBox1.SuspendLayout()
        Me.tabctrlSchedules.SuspendLayout()
        Me.tabReportSelections.SuspendLayout()
        CType(Me.qgrdPaySchedules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDeferredPaySchedule.SuspendLayout()
        CType(Me.qgrdDeferredPaySchedule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(841, 24)
        Me.MenuStrip1.TabIndex = 256
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuExit.Size = New System.Drawing.Size(169, 22)
        Me.mnuExit.Text = "Cancel/Close"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.ToolStripSeparator6, Me.mnuDelete, Me.ToolStripSeparator4, Me.mnuFirst, Me.mnuPrevious, Me.mnuNext, Me.mnuLast, Me.ToolStripSeparator5, Me.mnuClear, Me.ToolStripSeparator8, Me.mnuPrintScreen})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "Options"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuSave.Size = New System.Drawing.Size(193, 22)
        Me.mnuSave.Text = "Save"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(190, 6)
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuDelete.Size = New System.Drawing.Size(193, 22)
        Me.mnuDelete.Text = "Delete Record"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(190, 6)
        '
        'mnuFirst
        '
        Me.mnuFirst.Name = "mnuFirst"
        Me.mnuFirst.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuFirst.Size = New System.Drawing.Size(193, 22)
        Me.mnuFirst.Text = "First Code"
        '
        'mnuPrevious
        '
        Me.mnuPrevious.Name = "mnuPrevious"
        Me.mnuPrevious.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuPrevious.Size = New System.Drawing.Size(193, 22)
        Me.mnuPrevious.Text = "Previous Code"
        '
        'mnuNext
        '
        Me.mnuNext.Name = "mnuNext"
        Me.mnuNext.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuNext.Size = New System.Drawing.Size(193, 22)
        Me.mnuNext.Text = "Next Code"
        '
        'mnuLast
        '
        Me.mnuLast.Name = "mnuLast"
        Me.mnuLast.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuLast.Size = New System.Drawing.Size(193, 22)
        Me.mnuLast.Text = "Last Code"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(190, 6)
        '
        'mnuClear
        '
        Me.mnuClear.Name = "mnuClear"
        Me.mnuClear.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuClear.Size = New System.Drawing.Size(193, 22)
        Me.mnuClear.Text = "Clear Data"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(190, 6)
        '
        'mnuPrintScreen
        '
        Me.mnuPrintScreen.Name = "mnuPrintScreen"
        Me.mnuPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuPrintScreen.Size = New System.Drawing.Size(193, 22)
        Me.mnuPrintScreen.Text = "Print Screen"
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbExit, Me.tsbClear, Me.ToolStripSeparator3, Me.tsbDelete, Me.ToolStripSeparator1, Me.tsbFirst, Me.tsbPrevious, Me.tsbNext, Me.tsbLast, Me.ToolStripSeparator2, Me.tsbPrintScreen})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(841, 25)
        Me.tsInfo.TabIndex = 257
        Me.tsInfo.Text = "ToolStrip1"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(23, 22)
        Me.tsbSave.Text = "Delete"
        Me.tsbSave.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbExit
        '
        Me.tsbExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExit.Name = "tsbExit"
        Me.tsbExit.Size = New System.Drawing.Size(23, 22)
        Me.tsbExit.Text = "Delete"
        Me.tsbExit.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbClear
        '
        Me.tsbClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClear.Name = "tsbClear"
        Me.tsbClear.Size = New System.Drawing.Size(23, 22)
        Me.tsbClear.Text = "Delete"
        Me.tsbClear.ToolTipText = "Delete [Ctrl+F8]"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(23, 22)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbFirst
        '
        Me.tsbFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFirst.Name = "tsbFirst"
        Me.tsbFirst.Size = New System.Drawing.Size(23, 22)
        Me.tsbFirst.Text = "Delete"
        Me.tsbFirst.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbPrevious
        '
        Me.tsbPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrevious.Name = "tsbPrevious"
        Me.tsbPrevious.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrevious.Text = "Delete"
        Me.tsbPrevious.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbNext
        '
        Me.tsbNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNext.Name = "tsbNext"
        Me.tsbNext.Size = New System.Drawing.Size(23, 22)
        Me.tsbNext.Text = "Delete"
        Me.tsbNext.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbLast
        '
        Me.tsbLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLast.Name = "tsbLast"
        Me.tsbLast.Size = New System.Drawing.Size(23, 22)
        Me.tsbLast.Text = "Delete"
        Me.tsbLast.ToolTipText = "Delete [Ctrl+F8]"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPrintScreen
        '
        Me.tsbPrintScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintScreen.Name = "tsbPrintScreen"
        Me.tsbPrintScreen.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrintScreen.Text = "Delete"
        Me.tsbPrintScreen.ToolTipText = "Delete [Ctrl+F8]"
        '
        'ssStatus
        '
        Me.ssStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.ssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslStatus, Me.tslAudit})
        Me.ssStatus.Location = New System.Drawing.Point(0, 49)
        Me.ssStatus.Name = "ssStatus"
        Me.ssStatus.Size = New System.Drawing.Size(841, 22)
        Me.ssStatus.TabIndex = 258
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(763, 17)
        Me.tslStatus.Spring = True
        Me.tslStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tslAudit
        '
        Me.tslAudit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tslAudit.ForeColor = System.Drawing.Color.Blue
        Me.tslAudit.IsLink = True
        Me.tslAudit.Name = "tslAudit"
        Me.tslAudit.Size = New System.Drawing.Size(63, 17)
        Me.tslAudit.Text = "Audit Info"
        '
        'cboSiblings
        '
        Me.cboSiblings.AssociateLabel = Nothing
        Me.cboSiblings.AssociateLabelAutoSize = False
        Me.cboSiblings.AssociateLabelHighlightOnFocus = False
        Me.cboSiblings.AssociateLabelPadding = 0
        Me.cboSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboSiblings.AssociateLabelText = Nothing
        Me.cboSiblings.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboSiblings.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSiblings.BackColor = System.Drawing.Color.White
        Me.cboSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiblings.Editable = True
        Me.cboSiblings.FormattingEnabled = True
        Me.cboSiblings.GrowOnGotFocus = False
        Me.cboSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Off
        Me.cboSiblings.HasAssociateLabel = False
        Me.cboSiblings.IsMasterFile = False
        Me.cboSiblings.Location = New System.Drawing.Point(175, 116)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(279, 21)
        Me.cboSiblings.TabIndex = 263
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(64, 119)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(105, 13)
        Me.lblSiblings.TabIndex = 264
        Me.lblSiblings.Text = "Payroll Name Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(107, 159)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(62, 13)
        Me.TeltanorLabel2.TabIndex = 266
        Me.TeltanorLabel2.Text = "Fiscal Year:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'txtFY
        '
        Me.txtFY.AllowNegativeNumbers = False
        Me.txtFY.AssociateLabel = Nothing
        Me.txtFY.AssociateLabelAutoSize = False
        Me.txtFY.AssociateLabelHighlightOnFocus = False
        Me.txtFY.AssociateLabelPadding = 0
        Me.txtFY.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtFY.AssociateLabelText = Nothing
        Me.txtFY.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFY.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFY.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtFY.ChangeBackColorOnFocus = True
        Me.txtFY.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Number
        Me.txtFY.Editable = True
        Me.txtFY.Enabled = False
        Me.txtFY.EnforceLowerCase = False
        Me.txtFY.EnforceNormalCase = False
        Me.txtFY.EnforceUpperCase = False
        Me.txtFY.HasAssociateLabel = False
        Me.txtFY.Location = New System.Drawing.Point(175, 156)
        Me.txtFY.MaxLength = 2
        Me.txtFY.MoneyPrecision = 2
        Me.txtFY.Name = "txtFY"
        Me.txtFY.Size = New System.Drawing.Size(20, 20)
        Me.txtFY.StripTabsAndNewlinesFromClipboardText = True
        Me.txtFY.StripTabsFromClipboardText = True
        Me.txtFY.TabIndex = 0
        Me.txtFY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(97, 185)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(72, 13)
        Me.TeltanorLabel1.TabIndex = 268
        Me.TeltanorLabel1.Text = "Payroll Name:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'txtPayrollName
        '
        Me.txtPayrollName.AllowNegativeNumbers = False
        Me.txtPayrollName.AssociateLabel = Nothing
        Me.txtPayrollName.AssociateLabelAutoSize = False
        Me.txtPayrollName.AssociateLabelHighlightOnFocus = False
        Me.txtPayrollName.AssociateLabelPadding = 0
        Me.txtPayrollName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtPayrollName.AssociateLabelText = Nothing
        Me.txtPayrollName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPayrollName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPayrollName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtPayrollName.ChangeBackColorOnFocus = True
        Me.txtPayrollName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
        Me.txtPayrollName.Editable = True
        Me.txtPayrollName.EnforceLowerCase = False
        Me.txtPayrollName.EnforceNormalCase = False
        Me.txtPayrollName.EnforceUpperCase = False
        Me.txtPayrollName.HasAssociateLabel = False
        Me.txtPayrollName.Location = New System.Drawing.Point(175, 182)
        Me.txtPayrollName.MaxLength = 6
        Me.txtPayrollName.MoneyPrecision = 2
        Me.txtPayrollName.Name = "txtPayrollName"
        Me.txtPayrollName.Size = New System.Drawing.Size(59, 20)
        Me.txtPayrollName.StripTabsAndNewlinesFromClipboardText = False
        Me.txtPayrollName.StripTabsFromClipboardText = True
        Me.txtPayrollName.TabIndex = 1
        '
        'grpBox1
        '
        Me.grpBox1.Controls.Add(Me.qcmbAPDClass)
        Me.grpBox1.Controls.Add(Me.TeltanorLabel4)
        Me.grpBox1.Controls.Add(Me.TeltanorLabel3)
        Me.grpBox1.Controls.Add(Me.txtUserDefined)
        Me.grpBox1.Controls.Add(Me.qchkPrintLeave)
        Me.grpBox1.Controls.Add(Me.qchkIgnoreW4)
        Me.grpBox1.Controls.Add(Me.qchkDirectDeposit)
        Me.grpBox1.Location = New System.Drawing.Point(513, 116)
        Me.grpBox1.Name = "grpBox1"
        Me.grpBox1.Size = New System.Drawing.Size(298, 146)
        Me.grpBox1.TabIndex = 2
        Me.grpBox1.TabStop = False
        '
        'qcmbAPDClass
        '
        Me.qcmbAPDClass.AssociateLabel = Nothing
        Me.qcmbAPDClass.AssociateLabelAutoSize = False
        Me.qcmbAPDClass.AssociateLabelHighlightOnFocus = False
        Me.qcmbAPDClass.AssociateLabelPadding = 0
        Me.qcmbAPDClass.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbAPDClass.AssociateLabelText = Nothing
        Me.qcmbAPDClass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbAPDClass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbAPDClass.BackColor = System.Drawing.Color.White
        Me.qcmbAPDClass.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbAPDClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbAPDClass.Editable = True
        Me.qcmbAPDClass.FormattingEnabled = True
        Me.qcmbAPDClass.GrowOnGotFocus = False
        Me.qcmbAPDClass.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Off
        Me.qcmbAPDClass.HasAssociateLabel = False
        Me.qcmbAPDClass.IsMasterFile = False
        Me.qcmbAPDClass.Location = New System.Drawing.Point(175, 108)
        Me.qcmbAPDClass.Name = "qcmbAPDClass"
        Me.qcmbAPDClass.Size = New System.Drawing.Size(106, 21)
        Me.qcmbAPDClass.TabIndex = 4
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(101, 111)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(60, 13)
        Me.TeltanorLabel4.TabIndex = 270
        Me.TeltanorLabel4.Text = "APD Class:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(66, 59)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(95, 13)
        Me.TeltanorLabel3.TabIndex = 268
        Me.TeltanorLabel3.Text = "User-defined Field:"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'txtUserDefined
        '
        Me.txtUserDefined.AllowNegativeNumbers = False
        Me.txtUserDefined.AssociateLabel = Nothing
        Me.txtUserDefined.AssociateLabelAutoSize = False
        Me.txtUserDefined.AssociateLabelHighlightOnFocus = False
        Me.txtUserDefined.AssociateLabelPadding = 0
        Me.txtUserDefined.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtUserDefined.AssociateLabelText = Nothing
        Me.txtUserDefined.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtUserDefined.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtUserDefined.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtUserDefined.ChangeBackColorOnFocus = True
        Me.txtUserDefined.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
        Me.txtUserDefined.Editable = True
        Me.txtUserDefined.EnforceLowerCase = False
        Me.txtUserDefined.EnforceNormalCase = False
        Me.txtUserDefined.EnforceUpperCase = False
        Me.txtUserDefined.HasAssociateLabel = False
        Me.txtUserDefined.Location = New System.Drawing.Point(174, 59)
        Me.txtUserDefined.MaxLength = 1
        Me.txtUserDefined.MoneyPrecision = 2
        Me.txtUserDefined.Name = "txtUserDefined"
        Me.txtUserDefined.Size = New System.Drawing.Size(25, 20)
        Me.txtUserDefined.StripTabsAndNewlinesFromClipboardText = True
        Me.txtUserDefined.StripTabsFromClipboardText = True
        Me.txtUserDefined.TabIndex = 2
        '
        'qchkPrintLeave
        '
        Me.qchkPrintLeave.AutoSize = True
        Me.qchkPrintLeave.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPrintLeave.Editable = True
        Me.qchkPrintLeave.Location = New System.Drawing.Point(105, 85)
        Me.qchkPrintLeave.Name = "qchkPrintLeave"
        Me.qchkPrintLeave.Size = New System.Drawing.Size(82, 17)
        Me.qchkPrintLeave.TabIndex = 3
        Me.qchkPrintLeave.Text = "Print leave?"
        Me.qchkPrintLeave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPrintLeave.UseVisualStyleBackColor = True
        '
        'qchkIgnoreW4
        '
        Me.qchkIgnoreW4.AutoSize = True
        Me.qchkIgnoreW4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkIgnoreW4.Editable = True
        Me.qchkIgnoreW4.Location = New System.Drawing.Point(28, 39)
        Me.qchkIgnoreW4.Name = "qchkIgnoreW4"
        Me.qchkIgnoreW4.Size = New System.Drawing.Size(155, 17)
        Me.qchkIgnoreW4.TabIndex = 1
        Me.qchkIgnoreW4.Text = "Ignore W4 special tax rule?"
        Me.qchkIgnoreW4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkIgnoreW4.UseVisualStyleBackColor = True
        '
        'qchkDirectDeposit
        '
        Me.qchkDirectDeposit.AutoSize = True
        Me.qchkDirectDeposit.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkDirectDeposit.Editable = True
        Me.qchkDirectDeposit.Location = New System.Drawing.Point(19, 19)
        Me.qchkDirectDeposit.Name = "qchkDirectDeposit"
        Me.qchkDirectDeposit.Size = New System.Drawing.Size(162, 17)
        Me.qchkDirectDeposit.TabIndex = 0
        Me.qchkDirectDeposit.Text = "Cancel direct deposit (APD)?"
        Me.qchkDirectDeposit.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkDirectDeposit.UseVisualStyleBackColor = True
        '
        'tabctrlSchedules
        '
        Me.tabctrlSchedules.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabctrlSchedules.Controls.Add(Me.tabReportSelections)
        Me.tabctrlSchedules.Controls.Add(Me.tabDeferredPaySchedule)
        Me.tabctrlSchedules.Location = New System.Drawing.Point(37, 277)
        Me.tabctrlSchedules.Name = "tabctrlSchedules"
        Me.tabctrlSchedules.SelectedIndex = 0
        Me.tabctrlSchedules.Size = New System.Drawing.Size(781, 247)
        Me.tabctrlSchedules.TabIndex = 4
        '
        'tabReportSelections
        '
        Me.tabReportSelections.Controls.Add(Me.qgrdPaySchedules)
        Me.tabReportSelections.Location = New System.Drawing.Point(4, 22)
        Me.tabReportSelections.Name = "tabReportSelections"
        Me.tabReportSelections.Padding = New System.Windows.Forms.Padding(3)
        Me.tabReportSelections.Size = New System.Drawing.Size(773, 221)
        Me.tabReportSelections.TabIndex = 1
        Me.tabReportSelections.Text = "Pay Schedule"
        Me.tabReportSelections.UseVisualStyleBackColor = True
        '
        'qgrdPaySchedules
        '
        Me.qgrdPaySchedules.AllowAddNew = False
        Me.qgrdPaySchedules.AllowUserToAddRows = False
        Me.qgrdPaySchedules.AllowUserToDeleteRows = False
        Me.qgrdPaySchedules.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdPaySchedules.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.qgrdPaySchedules.AutoTabInReadOnlyCell = False
        Me.qgrdPaySchedules.ChangeCellOnRightClick = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdPaySchedules.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.qgrdPaySchedules.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdPaySchedules.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.Typical
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdPaySchedules.DefaultCellStyle = DataGridViewCellStyle3
        Me.qgrdPaySchedules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.qgrdPaySchedules.Editable = True
        Me.qgrdPaySchedules.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgrdPaySchedules.FileSaveLocation = Nothing
        Me.qgrdPaySchedules.GlobalGLDSYSDistrict = Nothing
        Me.qgrdPaySchedules.GridBold = False
        Me.qgrdPaySchedules.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdPaySchedules.GrowingCombo = False
        Me.qgrdPaySchedules.HeaderBold = False
        Me.qgrdPaySchedules.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdPaySchedules.ImportAllowFixedLengthFile = False
        Me.qgrdPaySchedules.ImportAppendData = True
        Me.qgrdPaySchedules.ImportBypassRowsWithDuplicateData = False
        Me.qgrdPaySchedules.ImportColumns = 0
        Me.qgrdPaySchedules.ImportFileLocation = Nothing
        Me.qgrdPaySchedules.ImportFixedLengthFileFilter = ""
        Me.qgrdPaySchedules.ImportFixedLengthFileFilterCol = -1
        Me.qgrdPaySchedules.ImportMaximumRows = 10000
        Me.qgrdPaySchedules.ImportProcessEveryAcctLine = False
        Me.qgrdPaySchedules.ImportRemoveHeader = True
        Me.qgrdPaySchedules.ImportReturnFixedLengthFileRow = False
        Me.qgrdPaySchedules.InterceptTabs = True
        Me.qgrdPaySchedules.JustCalculateNoOfPages = False
        Me.qgrdPaySchedules.Location = New System.Drawing.Point(3, 3)
        Me.qgrdPaySchedules.Name = "qgrdPaySchedules"
        Me.qgrdPaySchedules.Persistence = False
        Me.qgrdPaySchedules.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdPaySchedules.ProcessBackTabKeyPressed = False
        Me.qgrdPaySchedules.RowHeadersVisible = False
        Me.qgrdPaySchedules.RowHeight = 22
        Me.qgrdPaySchedules.Size = New System.Drawing.Size(767, 215)
        Me.qgrdPaySchedules.SmartCombo = False
        Me.qgrdPaySchedules.TabIndex = 0
        Me.qgrdPaySchedules.WordWrap = True
        '
        'tabDeferredPaySchedule
        '
        Me.tabDeferredPaySchedule.Controls.Add(Me.qgrdDeferredPaySchedule)
        Me.tabDeferredPaySchedule.Location = New System.Drawing.Point(4, 22)
        Me.tabDeferredPaySchedule.Name = "tabDeferredPaySchedule"
        Me.tabDeferredPaySchedule.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDeferredPaySchedule.Size = New System.Drawing.Size(773, 221)
        Me.tabDeferredPaySchedule.TabIndex = 3
        Me.tabDeferredPaySchedule.Text = "Deferred Pay Schedule"
        Me.tabDeferredPaySchedule.UseVisualStyleBackColor = True
        '
        'qgrdDeferredPaySchedule
        '
        Me.qgrdDeferredPaySchedule.AllowAddNew = False
        Me.qgrdDeferredPaySchedule.AllowUserToAddRows = False
        Me.qgrdDeferredPaySchedule.AllowUserToDeleteRows = False
        Me.qgrdDeferredPaySchedule.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdDeferredPaySchedule.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.qgrdDeferredPaySchedule.AutoTabInReadOnlyCell = False
        Me.qgrdDeferredPaySchedule.ChangeCellOnRightClick = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdDeferredPaySchedule.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.qgrdDeferredPaySchedule.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdDeferredPaySchedule.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.Typical
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdDeferredPaySchedule.DefaultCellStyle = DataGridViewCellStyle6
        Me.qgrdDeferredPaySchedule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.qgrdDeferredPaySchedule.Editable = True
        Me.qgrdDeferredPaySchedule.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgrdDeferredPaySchedule.FileSaveLocation = Nothing
        Me.qgrdDeferredPaySchedule.GlobalGLDSYSDistrict = Nothing
        Me.qgrdDeferredPaySchedule.GridBold = False
        Me.qgrdDeferredPaySchedule.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdDeferredPaySchedule.GrowingCombo = False
        Me.qgrdDeferredPaySchedule.HeaderBold = False
        Me.qgrdDeferredPaySchedule.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdDeferredPaySchedule.ImportAllowFixedLengthFile = False
        Me.qgrdDeferredPaySchedule.ImportAppendData = True
        Me.qgrdDeferredPaySchedule.ImportBypassRowsWithDuplicateData = False
        Me.qgrdDeferredPaySchedule.ImportColumns = 0
        Me.qgrdDeferredPaySchedule.ImportFileLocation = Nothing
        Me.qgrdDeferredPaySchedule.ImportFixedLengthFileFilter = ""
        Me.qgrdDeferredPaySchedule.ImportFixedLengthFileFilterCol = -1
        Me.qgrdDeferredPaySchedule.ImportMaximumRows = 10000
        Me.qgrdDeferredPaySchedule.ImportProcessEveryAcctLine = False
        Me.qgrdDeferredPaySchedule.ImportRemoveHeader = True
        Me.qgrdDeferredPaySchedule.ImportReturnFixedLengthFileRow = False
        Me.qgrdDeferredPaySchedule.InterceptTabs = True
        Me.qgrdDeferredPaySchedule.JustCalculateNoOfPages = False
        Me.qgrdDeferredPaySchedule.Location = New System.Drawing.Point(3, 3)
        Me.qgrdDeferredPaySchedule.Name = "qgrdDeferredPaySchedule"
        Me.qgrdDeferredPaySchedule.Persistence = False
        Me.qgrdDeferredPaySchedule.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdDeferredPaySchedule.ProcessBackTabKeyPressed = False
        Me.qgrdDeferredPaySchedule.RowHeadersVisible = False
        Me.qgrdDeferredPaySchedule.RowHeight = 22
        Me.qgrdDeferredPaySchedule.Size = New System.Drawing.Size(767, 215)
        Me.qgrdDeferredPaySchedule.SmartCombo = False
        Me.qgrdDeferredPaySchedule.TabIndex = _GRD_PAY_CODE10
        Me.qgrdDeferredPaySchedule.WordWrap = True
        '
        'qcmdRemoveLine
        '
        Me.qcmdRemoveLine.DisabledImage = Nothing
        Me.qcmdRemoveLine.DisabledImageFileName = Nothing
        Me.qcmdRemoveLine.EnabledImage = Nothing
        Me.qcmdRemoveLine.EnabledImageFileName = Nothing
        Me.qcmdRemoveLine.FlatAppearance.BorderSize = 0
        Me.qcmdRemoveLine.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.qcmdRemoveLine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.qcmdRemoveLine.HighlightColor = System.Drawing.Color.Blue
        Me.qcmdRemoveLine.HighlightOnMouseHover = False
        Me.qcmdRemoveLine.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.qcmdRemoveLine.HighlightRectOffset = 5
        Me.qcmdRemoveLine.HighlightWidth = 1.0!
        Me.qcmdRemoveLine.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.qcmdRemoveLine.Location = New System.Drawing.Point(145, 243)
        Me.qcmdRemoveLine.Name = "qcmdRemoveLine"
        Me.qcmdRemoveLine.Size = New System.Drawing.Size(105, 28)
        Me.qcmdRemoveLine.TabIndex = 290
        Me.qcmdRemoveLine.TabStop = False
        Me.qcmdRemoveLine.Text = "Remove Line"
        Me.qcmdRemoveLine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qcmdRemoveLine.UseVisualStyleBackColor = True
        '
        'qcmdAddLine
        '
        Me.qcmdAddLine.DisabledImage = Nothing
        Me.qcmdAddLine.DisabledImageFileName = Nothing
        Me.qcmdAddLine.EnabledImage = Nothing
        Me.qcmdAddLine.EnabledImageFileName = Nothing
        Me.qcmdAddLine.FlatAppearance.BorderSize = 0
        Me.qcmdAddLine.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.qcmdAddLine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.qcmdAddLine.HighlightColor = System.Drawing.Color.Blue
        Me.qcmdAddLine.HighlightOnMouseHover = False
        Me.qcmdAddLine.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.qcmdAddLine.HighlightRectOffset = 5
        Me.qcmdAddLine.HighlightWidth = 1.0!
        Me.qcmdAddLine.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.qcmdAddLine.Location = New System.Drawing.Point(37, 243)
        Me.qcmdAddLine.Name = "qcmdAddLine"
        Me.qcmdAddLine.Size = New System.Drawing.Size(82, 28)
        Me.qcmdAddLine.TabIndex = 289
        Me.qcmdAddLine.TabStop = False
        Me.qcmdAddLine.Text = "Add Line"
        Me.qcmdAddLine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qcmdAddLine.UseVisualStyleBackColor = True
        '
        'frmPYNMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(841, 556)
        Me.Controls.Add(Me.qcmdRemoveLine)
        Me.Controls.Add(Me.qcmdAddLine)
        Me.Controls.Add(Me.tabctrlSchedules)
        Me.Controls.Add(Me.grpBox1)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.txtPayrollName)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.txtFY)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmPYNMF"
        Me.Text = "frmPYNMF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.grpBox1.ResumeLayout(False)
        Me.grpBox1.PerformLayout()
        Me.tabctrlSchedules.ResumeLayout(False)
        Me.tabReportSelections.ResumeLayout(False)
        CType(Me.qgrdPaySchedules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDeferredPaySchedule.ResumeLayout(False)
        CType(Me.qgrdDeferredPaySchedule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
