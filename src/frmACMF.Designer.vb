Partial Class frmACMF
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
        Me.cboLeaveGroups = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboServiceYears = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboServiceYearsCopy = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblHoursDay = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblAcrual = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qgrdACBuckets = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.qgrdGlobalSite = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.lblServiceYearDesc = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        CType(Me.qgrdACBuckets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.qgrdGlobalSite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1161, 24)
        Me.MenuStrip1.TabIndex = 253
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
        Me.tsInfo.Size = New System.Drawing.Size(1161, 25)
        Me.tsInfo.TabIndex = 254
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
        Me.ssStatus.Size = New System.Drawing.Size(1161, 22)
        Me.ssStatus.TabIndex = 255
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(1083, 17)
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
        Me.cboSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboSiblings.HasAssociateLabel = False
        Me.cboSiblings.IsMasterFile = False
        Me.cboSiblings.Location = New System.Drawing.Point(238, 114)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(271, 21)
        Me.cboSiblings.TabIndex = 257
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(123, 117)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(109, 13)
        Me.lblSiblings.TabIndex = 258
        Me.lblSiblings.Text = "Accrual Rules Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'cboLeaveGroups
        '
        Me.cboLeaveGroups.AssociateLabel = Nothing
        Me.cboLeaveGroups.AssociateLabelAutoSize = False
        Me.cboLeaveGroups.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroups.AssociateLabelPadding = 0
        Me.cboLeaveGroups.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboLeaveGroups.AssociateLabelText = Nothing
        Me.cboLeaveGroups.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroups.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroups.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroups.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroups.Editable = True
        Me.cboLeaveGroups.FormattingEnabled = True
        Me.cboLeaveGroups.GrowOnGotFocus = False
        Me.cboLeaveGroups.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroups.HasAssociateLabel = False
        Me.cboLeaveGroups.IsMasterFile = False
        Me.cboLeaveGroups.Location = New System.Drawing.Point(238, 141)
        Me.cboLeaveGroups.Name = "cboLeaveGroups"
        Me.cboLeaveGroups.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroups.TabIndex = 271
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(127, 144)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(105, 13)
        Me.TeltanorLabel1.TabIndex = 272
        Me.TeltanorLabel1.Text = "Leave Group Codes:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'cboServiceYears
        '
        Me.cboServiceYears.AssociateLabel = Nothing
        Me.cboServiceYears.AssociateLabelAutoSize = False
        Me.cboServiceYears.AssociateLabelHighlightOnFocus = False
        Me.cboServiceYears.AssociateLabelPadding = 0
        Me.cboServiceYears.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboServiceYears.AssociateLabelText = Nothing
        Me.cboServiceYears.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboServiceYears.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboServiceYears.BackColor = System.Drawing.Color.White
        Me.cboServiceYears.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboServiceYears.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboServiceYears.Editable = True
        Me.cboServiceYears.FormattingEnabled = True
        Me.cboServiceYears.GrowOnGotFocus = False
        Me.cboServiceYears.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboServiceYears.HasAssociateLabel = False
        Me.cboServiceYears.IsMasterFile = False
        Me.cboServiceYears.Location = New System.Drawing.Point(238, 168)
        Me.cboServiceYears.Name = "cboServiceYears"
        Me.cboServiceYears.Size = New System.Drawing.Size(59, 21)
        Me.cboServiceYears.TabIndex = 273
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(123, 171)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(109, 13)
        Me.TeltanorLabel2.TabIndex = 274
        Me.TeltanorLabel2.Text = "Service Years Codes:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(303, 171)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(76, 13)
        Me.TeltanorLabel3.TabIndex = 275
        Me.TeltanorLabel3.Text = "Service Years:"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'cboServiceYearsCopy
        '
        Me.cboServiceYearsCopy.AssociateLabel = Nothing
        Me.cboServiceYearsCopy.AssociateLabelAutoSize = False
        Me.cboServiceYearsCopy.AssociateLabelHighlightOnFocus = False
        Me.cboServiceYearsCopy.AssociateLabelPadding = 0
        Me.cboServiceYearsCopy.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboServiceYearsCopy.AssociateLabelText = Nothing
        Me.cboServiceYearsCopy.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboServiceYearsCopy.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboServiceYearsCopy.BackColor = System.Drawing.Color.White
        Me.cboServiceYearsCopy.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboServiceYearsCopy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboServiceYearsCopy.Editable = True
        Me.cboServiceYearsCopy.FormattingEnabled = True
        Me.cboServiceYearsCopy.GrowOnGotFocus = False
        Me.cboServiceYearsCopy.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboServiceYearsCopy.HasAssociateLabel = False
        Me.cboServiceYearsCopy.IsMasterFile = False
        Me.cboServiceYearsCopy.Location = New System.Drawing.Point(238, 195)
        Me.cboServiceYearsCopy.Name = "cboServiceYearsCopy"
        Me.cboServiceYearsCopy.Size = New System.Drawing.Size(271, 21)
        Me.cboServiceYearsCopy.TabIndex = 276
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(106, 198)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(126, 13)
        Me.TeltanorLabel4.TabIndex = 277
        Me.TeltanorLabel4.Text = "Copy from Service Years:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'lblHoursDay
        '
        Me.lblHoursDay.AutoSize = True
        Me.lblHoursDay.BorderColor = System.Drawing.Color.Blue
        Me.lblHoursDay.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblHoursDay.BorderWidth = 1.3!
        Me.lblHoursDay.Location = New System.Drawing.Point(526, 144)
        Me.lblHoursDay.Name = "lblHoursDay"
        Me.lblHoursDay.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblHoursDay.Size = New System.Drawing.Size(62, 13)
        Me.lblHoursDay.TabIndex = 278
        Me.lblHoursDay.Text = "Hours/Day:"
        Me.lblHoursDay.WillDrawBorder = True
        '
        'lblAcrual
        '
        Me.lblAcrual.AutoSize = True
        Me.lblAcrual.BorderColor = System.Drawing.Color.Blue
        Me.lblAcrual.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblAcrual.BorderWidth = 1.3!
        Me.lblAcrual.Location = New System.Drawing.Point(629, 144)
        Me.lblAcrual.Name = "lblAcrual"
        Me.lblAcrual.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblAcrual.Size = New System.Drawing.Size(64, 13)
        Me.lblAcrual.TabIndex = 279
        Me.lblAcrual.Text = "Accrual is in"
        Me.lblAcrual.WillDrawBorder = True
        '
        'qgrdACBuckets
        '
        Me.qgrdACBuckets.AllowAddNew = False
        Me.qgrdACBuckets.AllowUserToAddRows = False
        Me.qgrdACBuckets.AllowUserToDeleteRows = False
        Me.qgrdACBuckets.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdACBuckets.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.qgrdACBuckets.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qgrdACBuckets.AutoTabInReadOnlyCell = False
        Me.qgrdACBuckets.ChangeCellOnRightClick = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdACBuckets.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.qgrdACBuckets.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdACBuckets.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdACBuckets.DefaultCellStyle = DataGridViewCellStyle3
        Me.qgrdACBuckets.Editable = True
        Me.qgrdACBuckets.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgrdACBuckets.FileSaveLocation = Nothing
        Me.qgrdACBuckets.GlobalGLDSYSDistrict = Nothing
        Me.qgrdACBuckets.GridBold = False
        Me.qgrdACBuckets.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdACBuckets.GrowingCombo = False
        Me.qgrdACBuckets.HeaderBold = False
        Me.qgrdACBuckets.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdACBuckets.ImportAllowFixedLengthFile = False
        Me.qgrdACBuckets.ImportAppendData = True
        Me.qgrdACBuckets.ImportBypassRowsWithDuplicateData = False
        Me.qgrdACBuckets.ImportColumns = 0
        Me.qgrdACBuckets.ImportFileLocation = Nothing
        Me.qgrdACBuckets.ImportFixedLengthFileFilter = ""
        Me.qgrdACBuckets.ImportFixedLengthFileFilterCol = -1
        Me.qgrdACBuckets.ImportMaximumRows = 10000
        Me.qgrdACBuckets.ImportProcessEveryAcctLine = False
        Me.qgrdACBuckets.ImportRemoveHeader = True
        Me.qgrdACBuckets.ImportReturnFixedLengthFileRow = False
        Me.qgrdACBuckets.InterceptTabs = True
        Me.qgrdACBuckets.JustCalculateNoOfPages = False
        Me.qgrdACBuckets.Location = New System.Drawing.Point(12, 243)
        Me.qgrdACBuckets.Name = "qgrdACBuckets"
        Me.qgrdACBuckets.Persistence = False
        Me.qgrdACBuckets.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdACBuckets.ProcessBackTabKeyPressed = False
        Me.qgrdACBuckets.RowHeadersVisible = False
        Me.qgrdACBuckets.RowHeight = 22
        Me.qgrdACBuckets.Size = New System.Drawing.Size(1137, 230)
        Me.qgrdACBuckets.SmartCombo = False
        Me.qgrdACBuckets.TabIndex = 282
        Me.qgrdACBuckets.WordWrap = True
        '
        'qgrdGlobalSite
        '
        Me.qgrdGlobalSite.AllowAddNew = False
        Me.qgrdGlobalSite.AllowUserToAddRows = False
        Me.qgrdGlobalSite.AllowUserToDeleteRows = False
        Me.qgrdGlobalSite.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdGlobalSite.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.qgrdGlobalSite.AutoTabInReadOnlyCell = False
        Me.qgrdGlobalSite.ChangeCellOnRightClick = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdGlobalSite.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.qgrdGlobalSite.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdGlobalSite.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdGlobalSite.DefaultCellStyle = DataGridViewCellStyle6
        Me.qgrdGlobalSite.Editable = True
        Me.qgrdGlobalSite.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgrdGlobalSite.FileSaveLocation = Nothing
        Me.qgrdGlobalSite.GlobalGLDSYSDistrict = Nothing
        Me.qgrdGlobalSite.GridBold = False
        Me.qgrdGlobalSite.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdGlobalSite.GrowingCombo = False
        Me.qgrdGlobalSite.HeaderBold = False
        Me.qgrdGlobalSite.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdGlobalSite.ImportAllowFixedLengthFile = False
        Me.qgrdGlobalSite.ImportAppendData = True
        Me.qgrdGlobalSite.ImportBypassRowsWithDuplicateData = False
        Me.qgrdGlobalSite.ImportColumns = 0
        Me.qgrdGlobalSite.ImportFileLocation = Nothing
        Me.qgrdGlobalSite.ImportFixedLengthFileFilter = ""
        Me.qgrdGlobalSite.ImportFixedLengthFileFilterCol = -1
        Me.qgrdGlobalSite.ImportMaximumRows = 10000
        Me.qgrdGlobalSite.ImportProcessEveryAcctLine = False
        Me.qgrdGlobalSite.ImportRemoveHeader = True
        Me.qgrdGlobalSite.ImportReturnFixedLengthFileRow = False
        Me.qgrdGlobalSite.InterceptTabs = True
        Me.qgrdGlobalSite.JustCalculateNoOfPages = False
        Me.qgrdGlobalSite.Location = New System.Drawing.Point(12, 243)
        Me.qgrdGlobalSite.Name = "qgrdGlobalSite"
        Me.qgrdGlobalSite.Persistence = False
        Me.qgrdGlobalSite.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdGlobalSite.ProcessBackTabKeyPressed = False
        Me.qgrdGlobalSite.RowHeadersVisible = False
        Me.qgrdGlobalSite.RowHeight = 22
        Me.qgrdGlobalSite.Size = New System.Drawing.Size(778, 230)
        Me.qgrdGlobalSite.SmartCombo = False
        Me.qgrdGlobalSite.TabIndex = 282
        Me.qgrdGlobalSite.WordWrap = True
        '
        'lblServiceYearDesc
        '
        Me.lblServiceYearDesc.AutoSize = True
        Me.lblServiceYearDesc.BorderColor = System.Drawing.Color.Blue
        Me.lblServiceYearDesc.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblServiceYearDesc.BorderWidth = 1.3!
        Me.lblServiceYearDesc.Location = New System.Drawing.Point(385, 171)
        Me.lblServiceYearDesc.Name = "lblServiceYearDesc"
        Me.lblServiceYearDesc.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblServiceYearDesc.Size = New System.Drawing.Size(0, 13)
        Me.lblServiceYearDesc.TabIndex = 283
        Me.lblServiceYearDesc.WillDrawBorder = True
        '
        'frmACMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1161, 518)
        Me.Controls.Add(Me.lblServiceYearDesc)
        Me.Controls.Add(Me.qgrdACBuckets)
        Me.Controls.Add(Me.lblAcrual)
        Me.Controls.Add(Me.lblHoursDay)
        Me.Controls.Add(Me.cboServiceYearsCopy)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.cboServiceYears)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.cboLeaveGroups)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmACMF"
        Me.Text = "Accrual Rules"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        CType(Me.qgrdACBuckets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.qgrdGlobalSite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
