Partial Class frmIRMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIRMF))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.cboLeaveGroups = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.lblSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboSites = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.grpDefault = New System.Windows.Forms.GroupBox()
        Me.rbSiteLeaveGroup = New System.Windows.Forms.RadioButton()
        Me.rbGlobalLeaveGroup = New System.Windows.Forms.RadioButton()
        Me.rbGlobalSite = New System.Windows.Forms.RadioButton()
        Me.cboGSUseMappingRules = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboGSIgnoreEmpWorkDay = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboGSDownloadEmpDemoData = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qgrdGlobalSite = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.qchkSiteDemo = New System.Windows.Forms.CheckBox()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtExtSiteNum = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qchkUseMapping = New System.Windows.Forms.CheckBox()
        Me.qchkIgnoreEmp = New System.Windows.Forms.CheckBox()
        Me.qgrdDays = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.grpDefault.SuspendLayout()
        CType(Me.qgrdGlobalSite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.qgrdDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(714, 24)
        Me.MenuStrip1.TabIndex = 251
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
        Me.tsInfo.Size = New System.Drawing.Size(714, 31)
        Me.tsInfo.TabIndex = 252
        Me.tsInfo.Text = "ToolStrip1"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(28, 28)
        Me.tsbSave.Text = "Delete"
        Me.tsbSave.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbExit
        '
        Me.tsbExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbExit.Image = CType(resources.GetObject("tsbExit.Image"), System.Drawing.Image)
        Me.tsbExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExit.Name = "tsbExit"
        Me.tsbExit.Size = New System.Drawing.Size(28, 28)
        Me.tsbExit.Text = "Delete"
        Me.tsbExit.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbClear
        '
        Me.tsbClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClear.Image = CType(resources.GetObject("tsbClear.Image"), System.Drawing.Image)
        Me.tsbClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClear.Name = "tsbClear"
        Me.tsbClear.Size = New System.Drawing.Size(28, 28)
        Me.tsbClear.Text = "Delete"
        Me.tsbClear.ToolTipText = "Delete [Ctrl+F8]"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDelete.Image = CType(resources.GetObject("tsbDelete.Image"), System.Drawing.Image)
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(28, 28)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tsbFirst
        '
        Me.tsbFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFirst.Image = CType(resources.GetObject("tsbFirst.Image"), System.Drawing.Image)
        Me.tsbFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFirst.Name = "tsbFirst"
        Me.tsbFirst.Size = New System.Drawing.Size(28, 28)
        Me.tsbFirst.Text = "Delete"
        Me.tsbFirst.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbPrevious
        '
        Me.tsbPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrevious.Image = CType(resources.GetObject("tsbPrevious.Image"), System.Drawing.Image)
        Me.tsbPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrevious.Name = "tsbPrevious"
        Me.tsbPrevious.Size = New System.Drawing.Size(28, 28)
        Me.tsbPrevious.Text = "Delete"
        Me.tsbPrevious.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbNext
        '
        Me.tsbNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNext.Image = CType(resources.GetObject("tsbNext.Image"), System.Drawing.Image)
        Me.tsbNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNext.Name = "tsbNext"
        Me.tsbNext.Size = New System.Drawing.Size(28, 28)
        Me.tsbNext.Text = "Delete"
        Me.tsbNext.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbLast
        '
        Me.tsbLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLast.Image = CType(resources.GetObject("tsbLast.Image"), System.Drawing.Image)
        Me.tsbLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLast.Name = "tsbLast"
        Me.tsbLast.Size = New System.Drawing.Size(28, 28)
        Me.tsbLast.Text = "Delete"
        Me.tsbLast.ToolTipText = "Delete [Ctrl+F8]"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'tsbPrintScreen
        '
        Me.tsbPrintScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintScreen.Image = CType(resources.GetObject("tsbPrintScreen.Image"), System.Drawing.Image)
        Me.tsbPrintScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintScreen.Name = "tsbPrintScreen"
        Me.tsbPrintScreen.Size = New System.Drawing.Size(28, 28)
        Me.tsbPrintScreen.Text = "Delete"
        Me.tsbPrintScreen.ToolTipText = "Delete [Ctrl+F8]"
        '
        'ssStatus
        '
        Me.ssStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.ssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslStatus, Me.tslAudit})
        Me.ssStatus.Location = New System.Drawing.Point(0, 55)
        Me.ssStatus.Name = "ssStatus"
        Me.ssStatus.Size = New System.Drawing.Size(714, 22)
        Me.ssStatus.TabIndex = 253
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(620, 17)
        Me.tslStatus.Spring = True
        Me.tslStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tslAudit
        '
        Me.tslAudit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tslAudit.ForeColor = System.Drawing.Color.Blue
        Me.tslAudit.Image = CType(resources.GetObject("tslAudit.Image"), System.Drawing.Image)
        Me.tslAudit.IsLink = True
        Me.tslAudit.Name = "tslAudit"
        Me.tslAudit.Size = New System.Drawing.Size(79, 17)
        Me.tslAudit.Text = "Audit Info"
        '
        'cboLeaveGroups
        '
        Me.cboLeaveGroups.AssociateLabel = Nothing
        Me.cboLeaveGroups.AssociateLabelAutoSize = False
        Me.cboLeaveGroups.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroups.AssociateLabelPadding = 0
        Me.cboLeaveGroups.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.[Default]
        Me.cboLeaveGroups.AssociateLabelText = Nothing
        Me.cboLeaveGroups.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroups.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroups.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroups.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroups.Editable = True
        Me.cboLeaveGroups.FormattingEnabled = True
        Me.cboLeaveGroups.GrowOnGotFocus = False
        Me.cboLeaveGroups.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.YESGrowTowardsxx
        Me.cboLeaveGroups.HasAssociateLabel = False
        Me.cboLeaveGroups.IsMasterFile = False
        Me.cboLeaveGroups.Location = New System.Drawing.Point(380, 183)
        Me.cboLeaveGroups.Name = "cboLeaveGroups"
        Me.cboLeaveGroups.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroups.TabIndex = 268
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(297, 186)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(77, 13)
        Me.TeltanorLabel1.TabIndex = 270
        Me.TeltanorLabel1.Text = "Leave Groups:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'cboSiblings
        '
        Me.cboSiblings.AssociateLabel = Nothing
        Me.cboSiblings.AssociateLabelAutoSize = False
        Me.cboSiblings.AssociateLabelHighlightOnFocus = False
        Me.cboSiblings.AssociateLabelPadding = 0
        Me.cboSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.[Default]
        Me.cboSiblings.AssociateLabelText = Nothing
        Me.cboSiblings.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboSiblings.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSiblings.BackColor = System.Drawing.Color.White
        Me.cboSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiblings.Editable = True
        Me.cboSiblings.FormattingEnabled = True
        Me.cboSiblings.GrowOnGotFocus = False
        Me.cboSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.YESGrowTowardsxx
        Me.cboSiblings.HasAssociateLabel = False
        Me.cboSiblings.IsMasterFile = False
        Me.cboSiblings.Location = New System.Drawing.Point(380, 129)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(271, 21)
        Me.cboSiblings.TabIndex = 267
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(334, 132)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(40, 13)
        Me.lblSiblings.TabIndex = 269
        Me.lblSiblings.Text = "Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'cboSites
        '
        Me.cboSites.AssociateLabel = Nothing
        Me.cboSites.AssociateLabelAutoSize = False
        Me.cboSites.AssociateLabelHighlightOnFocus = False
        Me.cboSites.AssociateLabelPadding = 0
        Me.cboSites.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.[Default]
        Me.cboSites.AssociateLabelText = Nothing
        Me.cboSites.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboSites.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSites.BackColor = System.Drawing.Color.White
        Me.cboSites.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSites.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSites.Editable = True
        Me.cboSites.FormattingEnabled = True
        Me.cboSites.GrowOnGotFocus = False
        Me.cboSites.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.YESGrowTowardsxx
        Me.cboSites.HasAssociateLabel = False
        Me.cboSites.IsMasterFile = False
        Me.cboSites.Location = New System.Drawing.Point(380, 156)
        Me.cboSites.Name = "cboSites"
        Me.cboSites.Size = New System.Drawing.Size(271, 21)
        Me.cboSites.TabIndex = 271
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(341, 159)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(33, 13)
        Me.TeltanorLabel2.TabIndex = 272
        Me.TeltanorLabel2.Text = "Sites:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'grpDefault
        '
        Me.grpDefault.Controls.Add(Me.rbSiteLeaveGroup)
        Me.grpDefault.Controls.Add(Me.rbGlobalLeaveGroup)
        Me.grpDefault.Controls.Add(Me.rbGlobalSite)
        Me.grpDefault.Enabled = False
        Me.grpDefault.Location = New System.Drawing.Point(12, 114)
        Me.grpDefault.Name = "grpDefault"
        Me.grpDefault.Size = New System.Drawing.Size(272, 105)
        Me.grpDefault.TabIndex = 273
        Me.grpDefault.TabStop = False
        Me.grpDefault.Text = "Record Type"
        '
        'rbSiteLeaveGroup
        '
        Me.rbSiteLeaveGroup.AutoSize = True
        Me.rbSiteLeaveGroup.Location = New System.Drawing.Point(34, 75)
        Me.rbSiteLeaveGroup.Name = "rbSiteLeaveGroup"
        Me.rbSiteLeaveGroup.Size = New System.Drawing.Size(116, 17)
        Me.rbSiteLeaveGroup.TabIndex = 2
        Me.rbSiteLeaveGroup.TabStop = True
        Me.rbSiteLeaveGroup.Text = "Site / Leave Group"
        Me.rbSiteLeaveGroup.UseVisualStyleBackColor = True
        '
        'rbGlobalLeaveGroup
        '
        Me.rbGlobalLeaveGroup.AutoSize = True
        Me.rbGlobalLeaveGroup.Location = New System.Drawing.Point(34, 47)
        Me.rbGlobalLeaveGroup.Name = "rbGlobalLeaveGroup"
        Me.rbGlobalLeaveGroup.Size = New System.Drawing.Size(120, 17)
        Me.rbGlobalLeaveGroup.TabIndex = 1
        Me.rbGlobalLeaveGroup.TabStop = True
        Me.rbGlobalLeaveGroup.Text = "Global Leave Group"
        Me.rbGlobalLeaveGroup.UseVisualStyleBackColor = True
        '
        'rbGlobalSite
        '
        Me.rbGlobalSite.AutoSize = True
        Me.rbGlobalSite.Location = New System.Drawing.Point(34, 19)
        Me.rbGlobalSite.Name = "rbGlobalSite"
        Me.rbGlobalSite.Size = New System.Drawing.Size(76, 17)
        Me.rbGlobalSite.TabIndex = 0
        Me.rbGlobalSite.TabStop = True
        Me.rbGlobalSite.Text = "Global Site"
        Me.rbGlobalSite.UseVisualStyleBackColor = True
        '
        'cboGSUseMappingRules
        '
        Me.cboGSUseMappingRules.AssociateLabel = Nothing
        Me.cboGSUseMappingRules.AssociateLabelAutoSize = False
        Me.cboGSUseMappingRules.AssociateLabelHighlightOnFocus = False
        Me.cboGSUseMappingRules.AssociateLabelPadding = 0
        Me.cboGSUseMappingRules.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.[Default]
        Me.cboGSUseMappingRules.AssociateLabelText = Nothing
        Me.cboGSUseMappingRules.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboGSUseMappingRules.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboGSUseMappingRules.BackColor = System.Drawing.Color.White
        Me.cboGSUseMappingRules.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboGSUseMappingRules.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGSUseMappingRules.Editable = True
        Me.cboGSUseMappingRules.FormattingEnabled = True
        Me.cboGSUseMappingRules.GrowOnGotFocus = False
        Me.cboGSUseMappingRules.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.YESGrowTowardsxx
        Me.cboGSUseMappingRules.HasAssociateLabel = False
        Me.cboGSUseMappingRules.IsMasterFile = False
        Me.cboGSUseMappingRules.Location = New System.Drawing.Point(269, 322)
        Me.cboGSUseMappingRules.Name = "cboGSUseMappingRules"
        Me.cboGSUseMappingRules.Size = New System.Drawing.Size(177, 21)
        Me.cboGSUseMappingRules.TabIndex = 286
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(137, 325)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(126, 13)
        Me.TeltanorLabel6.TabIndex = 287
        Me.TeltanorLabel6.Text = "Use mapping rules table?"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'cboGSIgnoreEmpWorkDay
        '
        Me.cboGSIgnoreEmpWorkDay.AssociateLabel = Nothing
        Me.cboGSIgnoreEmpWorkDay.AssociateLabelAutoSize = False
        Me.cboGSIgnoreEmpWorkDay.AssociateLabelHighlightOnFocus = False
        Me.cboGSIgnoreEmpWorkDay.AssociateLabelPadding = 0
        Me.cboGSIgnoreEmpWorkDay.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.[Default]
        Me.cboGSIgnoreEmpWorkDay.AssociateLabelText = Nothing
        Me.cboGSIgnoreEmpWorkDay.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboGSIgnoreEmpWorkDay.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboGSIgnoreEmpWorkDay.BackColor = System.Drawing.Color.White
        Me.cboGSIgnoreEmpWorkDay.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboGSIgnoreEmpWorkDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGSIgnoreEmpWorkDay.Editable = True
        Me.cboGSIgnoreEmpWorkDay.FormattingEnabled = True
        Me.cboGSIgnoreEmpWorkDay.GrowOnGotFocus = False
        Me.cboGSIgnoreEmpWorkDay.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.YESGrowTowardsxx
        Me.cboGSIgnoreEmpWorkDay.HasAssociateLabel = False
        Me.cboGSIgnoreEmpWorkDay.IsMasterFile = False
        Me.cboGSIgnoreEmpWorkDay.Location = New System.Drawing.Point(269, 295)
        Me.cboGSIgnoreEmpWorkDay.Name = "cboGSIgnoreEmpWorkDay"
        Me.cboGSIgnoreEmpWorkDay.Size = New System.Drawing.Size(177, 21)
        Me.cboGSIgnoreEmpWorkDay.TabIndex = 284
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(126, 298)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(137, 13)
        Me.TeltanorLabel5.TabIndex = 285
        Me.TeltanorLabel5.Text = "Ignore employee work day?"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'cboGSDownloadEmpDemoData
        '
        Me.cboGSDownloadEmpDemoData.AssociateLabel = Nothing
        Me.cboGSDownloadEmpDemoData.AssociateLabelAutoSize = False
        Me.cboGSDownloadEmpDemoData.AssociateLabelHighlightOnFocus = False
        Me.cboGSDownloadEmpDemoData.AssociateLabelPadding = 0
        Me.cboGSDownloadEmpDemoData.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.[Default]
        Me.cboGSDownloadEmpDemoData.AssociateLabelText = Nothing
        Me.cboGSDownloadEmpDemoData.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboGSDownloadEmpDemoData.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboGSDownloadEmpDemoData.BackColor = System.Drawing.Color.White
        Me.cboGSDownloadEmpDemoData.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboGSDownloadEmpDemoData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGSDownloadEmpDemoData.Editable = True
        Me.cboGSDownloadEmpDemoData.FormattingEnabled = True
        Me.cboGSDownloadEmpDemoData.GrowOnGotFocus = False
        Me.cboGSDownloadEmpDemoData.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.YESGrowTowardsxx
        Me.cboGSDownloadEmpDemoData.HasAssociateLabel = False
        Me.cboGSDownloadEmpDemoData.IsMasterFile = False
        Me.cboGSDownloadEmpDemoData.Location = New System.Drawing.Point(269, 268)
        Me.cboGSDownloadEmpDemoData.Name = "cboGSDownloadEmpDemoData"
        Me.cboGSDownloadEmpDemoData.Size = New System.Drawing.Size(177, 21)
        Me.cboGSDownloadEmpDemoData.TabIndex = 282
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(66, 271)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(197, 13)
        Me.TeltanorLabel4.TabIndex = 283
        Me.TeltanorLabel4.Text = "Download employee demographic data?"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'qgrdGlobalSite
        '
        Me.qgrdGlobalSite.AllowAddNew = False
        Me.qgrdGlobalSite.AllowUserToAddRows = False
        Me.qgrdGlobalSite.AllowUserToDeleteRows = False
        Me.qgrdGlobalSite.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdGlobalSite.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.qgrdGlobalSite.AutoTabInReadOnlyCell = False
        Me.qgrdGlobalSite.ChangeCellOnRightClick = False
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdGlobalSite.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.qgrdGlobalSite.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdGlobalSite.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.Ordinary
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdGlobalSite.DefaultCellStyle = DataGridViewCellStyle15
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
        Me.qgrdGlobalSite.Location = New System.Drawing.Point(51, 355)
        Me.qgrdGlobalSite.Name = "qgrdGlobalSite"
        Me.qgrdGlobalSite.Persistence = False
        Me.qgrdGlobalSite.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdGlobalSite.ProcessBackTabKeyPressed = False
        Me.qgrdGlobalSite.RowHeadersVisible = False
        Me.qgrdGlobalSite.RowHeight = 22
        Me.qgrdGlobalSite.Size = New System.Drawing.Size(304, 112)
        Me.qgrdGlobalSite.SmartCombo = False
        Me.qgrdGlobalSite.TabIndex = 281
        Me.qgrdGlobalSite.WordWrap = True
        '
        'qchkSiteDemo
        '
        Me.qchkSiteDemo.AutoSize = True
        Me.qchkSiteDemo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkSiteDemo.Location = New System.Drawing.Point(83, 245)
        Me.qchkSiteDemo.Name = "qchkSiteDemo"
        Me.qchkSiteDemo.Size = New System.Drawing.Size(193, 17)
        Me.qchkSiteDemo.TabIndex = 280
        Me.qchkSiteDemo.Text = "Download Site Demographic Data?"
        Me.qchkSiteDemo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkSiteDemo.UseVisualStyleBackColor = True
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(157, 222)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(106, 13)
        Me.TeltanorLabel3.TabIndex = 279
        Me.TeltanorLabel3.Text = "External Site Number"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'qtxtExtSiteNum
        '
        Me.qtxtExtSiteNum.AllowNegativeNumbers = False
        Me.qtxtExtSiteNum.AssociateLabel = Nothing
        Me.qtxtExtSiteNum.AssociateLabelAutoSize = False
        Me.qtxtExtSiteNum.AssociateLabelHighlightOnFocus = False
        Me.qtxtExtSiteNum.AssociateLabelPadding = 0
        Me.qtxtExtSiteNum.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.[Default]
        Me.qtxtExtSiteNum.AssociateLabelText = Nothing
        Me.qtxtExtSiteNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtExtSiteNum.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtExtSiteNum.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtExtSiteNum.ChangeBackColorOnFocus = True
        Me.qtxtExtSiteNum.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Integer
        Me.qtxtExtSiteNum.Editable = True
        Me.qtxtExtSiteNum.EnforceLowerCase = False
        Me.qtxtExtSiteNum.EnforceNormalCase = False
        Me.qtxtExtSiteNum.EnforceUpperCase = False
        Me.qtxtExtSiteNum.HasAssociateLabel = False
        Me.qtxtExtSiteNum.Location = New System.Drawing.Point(269, 219)
        Me.qtxtExtSiteNum.MaxLength = 4
        Me.qtxtExtSiteNum.MoneyPrecision = 2
        Me.qtxtExtSiteNum.Name = "qtxtExtSiteNum"
        Me.qtxtExtSiteNum.Size = New System.Drawing.Size(64, 20)
        Me.qtxtExtSiteNum.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtExtSiteNum.StripTabsFromClipboardText = True
        Me.qtxtExtSiteNum.TabIndex = 278
        '
        'qchkUseMapping
        '
        Me.qchkUseMapping.AutoSize = True
        Me.qchkUseMapping.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkUseMapping.Location = New System.Drawing.Point(129, 291)
        Me.qchkUseMapping.Name = "qchkUseMapping"
        Me.qchkUseMapping.Size = New System.Drawing.Size(155, 17)
        Me.qchkUseMapping.TabIndex = 290
        Me.qchkUseMapping.Text = "Use Mapping Rules Table?"
        Me.qchkUseMapping.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkUseMapping.UseVisualStyleBackColor = True
        '
        'qchkIgnoreEmp
        '
        Me.qchkIgnoreEmp.AutoSize = True
        Me.qchkIgnoreEmp.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkIgnoreEmp.Location = New System.Drawing.Point(122, 268)
        Me.qchkIgnoreEmp.Name = "qchkIgnoreEmp"
        Me.qchkIgnoreEmp.Size = New System.Drawing.Size(162, 17)
        Me.qchkIgnoreEmp.TabIndex = 289
        Me.qchkIgnoreEmp.Text = "Ignore Employee Work Day?"
        Me.qchkIgnoreEmp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkIgnoreEmp.UseVisualStyleBackColor = True
        '
        'qgrdDays
        '
        Me.qgrdDays.AllowAddNew = False
        Me.qgrdDays.AllowUserToAddRows = False
        Me.qgrdDays.AllowUserToDeleteRows = False
        Me.qgrdDays.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdDays.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.qgrdDays.AutoTabInReadOnlyCell = False
        Me.qgrdDays.ChangeCellOnRightClick = False
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdDays.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.qgrdDays.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdDays.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.Ordinary
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdDays.DefaultCellStyle = DataGridViewCellStyle18
        Me.qgrdDays.Editable = True
        Me.qgrdDays.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgrdDays.FileSaveLocation = Nothing
        Me.qgrdDays.GlobalGLDSYSDistrict = Nothing
        Me.qgrdDays.GridBold = False
        Me.qgrdDays.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdDays.GrowingCombo = False
        Me.qgrdDays.HeaderBold = False
        Me.qgrdDays.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdDays.ImportAllowFixedLengthFile = False
        Me.qgrdDays.ImportAppendData = True
        Me.qgrdDays.ImportBypassRowsWithDuplicateData = False
        Me.qgrdDays.ImportColumns = 0
        Me.qgrdDays.ImportFileLocation = Nothing
        Me.qgrdDays.ImportFixedLengthFileFilter = ""
        Me.qgrdDays.ImportFixedLengthFileFilterCol = -1
        Me.qgrdDays.ImportMaximumRows = 10000
        Me.qgrdDays.ImportProcessEveryAcctLine = False
        Me.qgrdDays.ImportRemoveHeader = True
        Me.qgrdDays.ImportReturnFixedLengthFileRow = False
        Me.qgrdDays.InterceptTabs = True
        Me.qgrdDays.JustCalculateNoOfPages = False
        Me.qgrdDays.Location = New System.Drawing.Point(361, 355)
        Me.qgrdDays.Name = "qgrdDays"
        Me.qgrdDays.Persistence = False
        Me.qgrdDays.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdDays.ProcessBackTabKeyPressed = False
        Me.qgrdDays.RowHeadersVisible = False
        Me.qgrdDays.RowHeight = 22
        Me.qgrdDays.Size = New System.Drawing.Size(304, 112)
        Me.qgrdDays.SmartCombo = False
        Me.qgrdDays.TabIndex = 291
        Me.qgrdDays.WordWrap = True
        '
        'frmIRMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 585)
        Me.Controls.Add(Me.qgrdDays)
        Me.Controls.Add(Me.qchkUseMapping)
        Me.Controls.Add(Me.qchkIgnoreEmp)
        Me.Controls.Add(Me.cboGSUseMappingRules)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.cboGSIgnoreEmpWorkDay)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.cboGSDownloadEmpDemoData)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.qgrdGlobalSite)
        Me.Controls.Add(Me.qchkSiteDemo)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.qtxtExtSiteNum)
        Me.Controls.Add(Me.grpDefault)
        Me.Controls.Add(Me.cboSites)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.cboLeaveGroups)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmIRMF"
        Me.Text = "Absence Interface Rules"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.grpDefault.ResumeLayout(False)
        Me.grpDefault.PerformLayout()
        CType(Me.qgrdGlobalSite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.qgrdDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
