Partial Class frmPFMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPFMF))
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
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtCode = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel41 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAbbr = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtName = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qgrpBoxOption = New System.Windows.Forms.GroupBox()
        Me.txtAddtDesc = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbPAFCategory = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbBoardAgenda = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.qtxtFieldDesc2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtFieldDesc6 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtFieldDesc5 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtFieldDesc4 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtFieldDesc3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtFieldDesc1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtPAFTitle2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtPAFTitle6 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtPAFTitle5 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtPAFTitle4 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtPAFTitle3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtPAFTitle1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbField2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbField3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbField4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbField5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbField6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbField1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.qgrpBoxOption.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(801, 24)
        Me.MenuStrip1.TabIndex = 227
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
        Me.tsInfo.Size = New System.Drawing.Size(801, 31)
        Me.tsInfo.TabIndex = 228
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
        Me.ssStatus.Size = New System.Drawing.Size(801, 22)
        Me.ssStatus.TabIndex = 229
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(707, 17)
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
        'cboSiblings
        '
        Me.cboSiblings.AssociateLabel = Nothing
        Me.cboSiblings.AssociateLabelAutoSize = False
        Me.cboSiblings.AssociateLabelHighlightOnFocus = False
        Me.cboSiblings.AssociateLabelPadding = 0
        Me.cboSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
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
        Me.cboSiblings.Location = New System.Drawing.Point(195, 113)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(339, 21)
        Me.cboSiblings.TabIndex = 232
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(93, 116)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(96, 13)
        Me.lblSiblings.TabIndex = 231
        Me.lblSiblings.Text = "PAF Action Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(67, 152)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(63, 13)
        Me.TeltanorLabel1.TabIndex = 234
        Me.TeltanorLabel1.Text = "PAF Action:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'txtCode
        '
        Me.txtCode.AllowNegativeNumbers = False
        Me.txtCode.AssociateLabel = Nothing
        Me.txtCode.AssociateLabelAutoSize = False
        Me.txtCode.AssociateLabelHighlightOnFocus = False
        Me.txtCode.AssociateLabelPadding = 0
        Me.txtCode.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.txtCode.AssociateLabelText = Nothing
        Me.txtCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCode.ChangeBackColorOnFocus = True
        Me.txtCode.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.txtCode.Editable = True
        Me.txtCode.EnforceLowerCase = False
        Me.txtCode.EnforceNormalCase = False
        Me.txtCode.EnforceUpperCase = False
        Me.txtCode.HasAssociateLabel = False
        Me.txtCode.Location = New System.Drawing.Point(136, 149)
        Me.txtCode.MaxLength = 4
        Me.txtCode.MoneyPrecision = 2
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(64, 20)
        Me.txtCode.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCode.StripTabsFromClipboardText = True
        Me.txtCode.TabIndex = 0
        '
        'TeltanorLabel41
        '
        Me.TeltanorLabel41.AutoSize = True
        Me.TeltanorLabel41.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel41.BorderWidth = 1.3!
        Me.TeltanorLabel41.Location = New System.Drawing.Point(516, 152)
        Me.TeltanorLabel41.Name = "TeltanorLabel41"
        Me.TeltanorLabel41.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel41.TabIndex = 238
        Me.TeltanorLabel41.Text = "Abbr:"
        Me.TeltanorLabel41.WillDrawBorder = True
        '
        'qtxtAbbr
        '
        Me.qtxtAbbr.AllowNegativeNumbers = False
        Me.qtxtAbbr.AssociateLabel = Nothing
        Me.qtxtAbbr.AssociateLabelAutoSize = False
        Me.qtxtAbbr.AssociateLabelHighlightOnFocus = False
        Me.qtxtAbbr.AssociateLabelPadding = 0
        Me.qtxtAbbr.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtxtAbbr.AssociateLabelText = Nothing
        Me.qtxtAbbr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAbbr.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAbbr.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAbbr.ChangeBackColorOnFocus = True
        Me.qtxtAbbr.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtxtAbbr.Editable = True
        Me.qtxtAbbr.EnforceLowerCase = False
        Me.qtxtAbbr.EnforceNormalCase = False
        Me.qtxtAbbr.EnforceUpperCase = False
        Me.qtxtAbbr.HasAssociateLabel = False
        Me.qtxtAbbr.Location = New System.Drawing.Point(554, 149)
        Me.qtxtAbbr.MaxLength = 8
        Me.qtxtAbbr.MoneyPrecision = 2
        Me.qtxtAbbr.Name = "qtxtAbbr"
        Me.qtxtAbbr.Size = New System.Drawing.Size(68, 20)
        Me.qtxtAbbr.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAbbr.StripTabsFromClipboardText = True
        Me.qtxtAbbr.TabIndex = 2
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(225, 152)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel3.TabIndex = 237
        Me.TeltanorLabel3.Text = "Name:"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'txtName
        '
        Me.txtName.AllowNegativeNumbers = False
        Me.txtName.AssociateLabel = Nothing
        Me.txtName.AssociateLabelAutoSize = False
        Me.txtName.AssociateLabelHighlightOnFocus = False
        Me.txtName.AssociateLabelPadding = 0
        Me.txtName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.txtName.AssociateLabelText = Nothing
        Me.txtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtName.ChangeBackColorOnFocus = True
        Me.txtName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.txtName.Editable = True
        Me.txtName.EnforceLowerCase = False
        Me.txtName.EnforceNormalCase = False
        Me.txtName.EnforceUpperCase = False
        Me.txtName.HasAssociateLabel = False
        Me.txtName.Location = New System.Drawing.Point(269, 149)
        Me.txtName.MaxLength = 30
        Me.txtName.MoneyPrecision = 2
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(225, 20)
        Me.txtName.StripTabsAndNewlinesFromClipboardText = False
        Me.txtName.StripTabsFromClipboardText = True
        Me.txtName.TabIndex = 1
        '
        'qgrpBoxOption
        '
        Me.qgrpBoxOption.Controls.Add(Me.txtAddtDesc)
        Me.qgrpBoxOption.Controls.Add(Me.TeltanorLabel2)
        Me.qgrpBoxOption.Controls.Add(Me.qcmbPAFCategory)
        Me.qgrpBoxOption.Controls.Add(Me.TeltanorLabel8)
        Me.qgrpBoxOption.Controls.Add(Me.qcmbBoardAgenda)
        Me.qgrpBoxOption.Controls.Add(Me.TeltanorLabel6)
        Me.qgrpBoxOption.Location = New System.Drawing.Point(12, 175)
        Me.qgrpBoxOption.Name = "qgrpBoxOption"
        Me.qgrpBoxOption.Size = New System.Drawing.Size(777, 96)
        Me.qgrpBoxOption.TabIndex = 239
        Me.qgrpBoxOption.TabStop = False
        '
        'txtAddtDesc
        '
        Me.txtAddtDesc.AllowNegativeNumbers = False
        Me.txtAddtDesc.AssociateLabel = Nothing
        Me.txtAddtDesc.AssociateLabelAutoSize = False
        Me.txtAddtDesc.AssociateLabelHighlightOnFocus = False
        Me.txtAddtDesc.AssociateLabelPadding = 0
        Me.txtAddtDesc.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.txtAddtDesc.AssociateLabelText = Nothing
        Me.txtAddtDesc.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAddtDesc.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAddtDesc.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtAddtDesc.ChangeBackColorOnFocus = True
        Me.txtAddtDesc.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.txtAddtDesc.Editable = True
        Me.txtAddtDesc.EnforceLowerCase = False
        Me.txtAddtDesc.EnforceNormalCase = False
        Me.txtAddtDesc.EnforceUpperCase = False
        Me.txtAddtDesc.HasAssociateLabel = False
        Me.txtAddtDesc.Location = New System.Drawing.Point(84, 38)
        Me.txtAddtDesc.MaxLength = 150
        Me.txtAddtDesc.MoneyPrecision = 2
        Me.txtAddtDesc.Multiline = True
        Me.txtAddtDesc.Name = "txtAddtDesc"
        Me.txtAddtDesc.Size = New System.Drawing.Size(377, 46)
        Me.txtAddtDesc.StripTabsAndNewlinesFromClipboardText = False
        Me.txtAddtDesc.StripTabsFromClipboardText = True
        Me.txtAddtDesc.TabIndex = 0
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(81, 22)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(112, 13)
        Me.TeltanorLabel2.TabIndex = 229
        Me.TeltanorLabel2.Text = "Additional Description:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'qcmbPAFCategory
        '
        Me.qcmbPAFCategory.AssociateLabel = Nothing
        Me.qcmbPAFCategory.AssociateLabelAutoSize = False
        Me.qcmbPAFCategory.AssociateLabelHighlightOnFocus = False
        Me.qcmbPAFCategory.AssociateLabelPadding = 0
        Me.qcmbPAFCategory.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qcmbPAFCategory.AssociateLabelText = Nothing
        Me.qcmbPAFCategory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbPAFCategory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbPAFCategory.BackColor = System.Drawing.Color.White
        Me.qcmbPAFCategory.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbPAFCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbPAFCategory.Editable = True
        Me.qcmbPAFCategory.FormattingEnabled = True
        Me.qcmbPAFCategory.GrowOnGotFocus = False
        Me.qcmbPAFCategory.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbPAFCategory.HasAssociateLabel = False
        Me.qcmbPAFCategory.IsMasterFile = False
        Me.qcmbPAFCategory.Location = New System.Drawing.Point(626, 63)
        Me.qcmbPAFCategory.Name = "qcmbPAFCategory"
        Me.qcmbPAFCategory.Size = New System.Drawing.Size(132, 21)
        Me.qcmbPAFCategory.TabIndex = 2
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(545, 66)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(75, 13)
        Me.TeltanorLabel8.TabIndex = 228
        Me.TeltanorLabel8.Text = "PAF Category:"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'qcmbBoardAgenda
        '
        Me.qcmbBoardAgenda.AssociateLabel = Nothing
        Me.qcmbBoardAgenda.AssociateLabelAutoSize = False
        Me.qcmbBoardAgenda.AssociateLabelHighlightOnFocus = False
        Me.qcmbBoardAgenda.AssociateLabelPadding = 0
        Me.qcmbBoardAgenda.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qcmbBoardAgenda.AssociateLabelText = Nothing
        Me.qcmbBoardAgenda.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbBoardAgenda.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBoardAgenda.BackColor = System.Drawing.Color.White
        Me.qcmbBoardAgenda.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBoardAgenda.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBoardAgenda.Editable = True
        Me.qcmbBoardAgenda.FormattingEnabled = True
        Me.qcmbBoardAgenda.GrowOnGotFocus = False
        Me.qcmbBoardAgenda.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbBoardAgenda.HasAssociateLabel = False
        Me.qcmbBoardAgenda.IsMasterFile = False
        Me.qcmbBoardAgenda.Location = New System.Drawing.Point(626, 19)
        Me.qcmbBoardAgenda.Name = "qcmbBoardAgenda"
        Me.qcmbBoardAgenda.Size = New System.Drawing.Size(132, 21)
        Me.qcmbBoardAgenda.TabIndex = 1
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(503, 22)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(117, 13)
        Me.TeltanorLabel6.TabIndex = 224
        Me.TeltanorLabel6.Text = "Board Agenda Locator:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.qtxtFieldDesc2)
        Me.GroupBox1.Controls.Add(Me.qtxtFieldDesc6)
        Me.GroupBox1.Controls.Add(Me.qtxtFieldDesc5)
        Me.GroupBox1.Controls.Add(Me.qtxtFieldDesc4)
        Me.GroupBox1.Controls.Add(Me.qtxtFieldDesc3)
        Me.GroupBox1.Controls.Add(Me.qtxtFieldDesc1)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel5)
        Me.GroupBox1.Controls.Add(Me.qtxtPAFTitle2)
        Me.GroupBox1.Controls.Add(Me.qtxtPAFTitle6)
        Me.GroupBox1.Controls.Add(Me.qtxtPAFTitle5)
        Me.GroupBox1.Controls.Add(Me.qtxtPAFTitle4)
        Me.GroupBox1.Controls.Add(Me.qtxtPAFTitle3)
        Me.GroupBox1.Controls.Add(Me.qtxtPAFTitle1)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel4)
        Me.GroupBox1.Controls.Add(Me.qcmbField2)
        Me.GroupBox1.Controls.Add(Me.qcmbField3)
        Me.GroupBox1.Controls.Add(Me.qcmbField4)
        Me.GroupBox1.Controls.Add(Me.qcmbField5)
        Me.GroupBox1.Controls.Add(Me.qcmbField6)
        Me.GroupBox1.Controls.Add(Me.qcmbField1)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel7)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 277)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(777, 226)
        Me.GroupBox1.TabIndex = 240
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Additional Data to Report"
        '
        'qtxtFieldDesc2
        '
        Me.qtxtFieldDesc2.AllowNegativeNumbers = False
        Me.qtxtFieldDesc2.AssociateLabel = Nothing
        Me.qtxtFieldDesc2.AssociateLabelAutoSize = False
        Me.qtxtFieldDesc2.AssociateLabelHighlightOnFocus = False
        Me.qtxtFieldDesc2.AssociateLabelPadding = 0
        Me.qtxtFieldDesc2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtxtFieldDesc2.AssociateLabelText = Nothing
        Me.qtxtFieldDesc2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtFieldDesc2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtFieldDesc2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtFieldDesc2.ChangeBackColorOnFocus = True
        Me.qtxtFieldDesc2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtxtFieldDesc2.Editable = True
        Me.qtxtFieldDesc2.Enabled = False
        Me.qtxtFieldDesc2.EnforceLowerCase = False
        Me.qtxtFieldDesc2.EnforceNormalCase = False
        Me.qtxtFieldDesc2.EnforceUpperCase = False
        Me.qtxtFieldDesc2.HasAssociateLabel = False
        Me.qtxtFieldDesc2.Location = New System.Drawing.Point(565, 69)
        Me.qtxtFieldDesc2.MaxLength = 50
        Me.qtxtFieldDesc2.MoneyPrecision = 2
        Me.qtxtFieldDesc2.Name = "qtxtFieldDesc2"
        Me.qtxtFieldDesc2.Size = New System.Drawing.Size(193, 20)
        Me.qtxtFieldDesc2.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtFieldDesc2.StripTabsFromClipboardText = True
        Me.qtxtFieldDesc2.TabIndex = 5
        '
        'qtxtFieldDesc6
        '
        Me.qtxtFieldDesc6.AllowNegativeNumbers = False
        Me.qtxtFieldDesc6.AssociateLabel = Nothing
        Me.qtxtFieldDesc6.AssociateLabelAutoSize = False
        Me.qtxtFieldDesc6.AssociateLabelHighlightOnFocus = False
        Me.qtxtFieldDesc6.AssociateLabelPadding = 0
        Me.qtxtFieldDesc6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtxtFieldDesc6.AssociateLabelText = Nothing
        Me.qtxtFieldDesc6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtFieldDesc6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtFieldDesc6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtFieldDesc6.ChangeBackColorOnFocus = True
        Me.qtxtFieldDesc6.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtxtFieldDesc6.Editable = True
        Me.qtxtFieldDesc6.Enabled = False
        Me.qtxtFieldDesc6.EnforceLowerCase = False
        Me.qtxtFieldDesc6.EnforceNormalCase = False
        Me.qtxtFieldDesc6.EnforceUpperCase = False
        Me.qtxtFieldDesc6.HasAssociateLabel = False
        Me.qtxtFieldDesc6.Location = New System.Drawing.Point(565, 176)
        Me.qtxtFieldDesc6.MaxLength = 50
        Me.qtxtFieldDesc6.MoneyPrecision = 2
        Me.qtxtFieldDesc6.Name = "qtxtFieldDesc6"
        Me.qtxtFieldDesc6.Size = New System.Drawing.Size(193, 20)
        Me.qtxtFieldDesc6.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtFieldDesc6.StripTabsFromClipboardText = True
        Me.qtxtFieldDesc6.TabIndex = 17
        '
        'qtxtFieldDesc5
        '
        Me.qtxtFieldDesc5.AllowNegativeNumbers = False
        Me.qtxtFieldDesc5.AssociateLabel = Nothing
        Me.qtxtFieldDesc5.AssociateLabelAutoSize = False
        Me.qtxtFieldDesc5.AssociateLabelHighlightOnFocus = False
        Me.qtxtFieldDesc5.AssociateLabelPadding = 0
        Me.qtxtFieldDesc5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtxtFieldDesc5.AssociateLabelText = Nothing
        Me.qtxtFieldDesc5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtFieldDesc5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtFieldDesc5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtFieldDesc5.ChangeBackColorOnFocus = True
        Me.qtxtFieldDesc5.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtxtFieldDesc5.Editable = True
        Me.qtxtFieldDesc5.Enabled = False
        Me.qtxtFieldDesc5.EnforceLowerCase = False
        Me.qtxtFieldDesc5.EnforceNormalCase = False
        Me.qtxtFieldDesc5.EnforceUpperCase = False
        Me.qtxtFieldDesc5.HasAssociateLabel = False
        Me.qtxtFieldDesc5.Location = New System.Drawing.Point(565, 150)
        Me.qtxtFieldDesc5.MaxLength = 50
        Me.qtxtFieldDesc5.MoneyPrecision = 2
        Me.qtxtFieldDesc5.Name = "qtxtFieldDesc5"
        Me.qtxtFieldDesc5.Size = New System.Drawing.Size(193, 20)
        Me.qtxtFieldDesc5.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtFieldDesc5.StripTabsFromClipboardText = True
        Me.qtxtFieldDesc5.TabIndex = 14
        '
        'qtxtFieldDesc4
        '
        Me.qtxtFieldDesc4.AllowNegativeNumbers = False
        Me.qtxtFieldDesc4.AssociateLabel = Nothing
        Me.qtxtFieldDesc4.AssociateLabelAutoSize = False
        Me.qtxtFieldDesc4.AssociateLabelHighlightOnFocus = False
        Me.qtxtFieldDesc4.AssociateLabelPadding = 0
        Me.qtxtFieldDesc4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtxtFieldDesc4.AssociateLabelText = Nothing
        Me.qtxtFieldDesc4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtFieldDesc4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtFieldDesc4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtFieldDesc4.ChangeBackColorOnFocus = True
        Me.qtxtFieldDesc4.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtxtFieldDesc4.Editable = True
        Me.qtxtFieldDesc4.Enabled = False
        Me.qtxtFieldDesc4.EnforceLowerCase = False
        Me.qtxtFieldDesc4.EnforceNormalCase = False
        Me.qtxtFieldDesc4.EnforceUpperCase = False
        Me.qtxtFieldDesc4.HasAssociateLabel = False
        Me.qtxtFieldDesc4.Location = New System.Drawing.Point(565, 122)
        Me.qtxtFieldDesc4.MaxLength = 50
        Me.qtxtFieldDesc4.MoneyPrecision = 2
        Me.qtxtFieldDesc4.Name = "qtxtFieldDesc4"
        Me.qtxtFieldDesc4.Size = New System.Drawing.Size(193, 20)
        Me.qtxtFieldDesc4.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtFieldDesc4.StripTabsFromClipboardText = True
        Me.qtxtFieldDesc4.TabIndex = 11
        '
        'qtxtFieldDesc3
        '
        Me.qtxtFieldDesc3.AllowNegativeNumbers = False
        Me.qtxtFieldDesc3.AssociateLabel = Nothing
        Me.qtxtFieldDesc3.AssociateLabelAutoSize = False
        Me.qtxtFieldDesc3.AssociateLabelHighlightOnFocus = False
        Me.qtxtFieldDesc3.AssociateLabelPadding = 0
        Me.qtxtFieldDesc3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtxtFieldDesc3.AssociateLabelText = Nothing
        Me.qtxtFieldDesc3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtFieldDesc3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtFieldDesc3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtFieldDesc3.ChangeBackColorOnFocus = True
        Me.qtxtFieldDesc3.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtxtFieldDesc3.Editable = True
        Me.qtxtFieldDesc3.Enabled = False
        Me.qtxtFieldDesc3.EnforceLowerCase = False
        Me.qtxtFieldDesc3.EnforceNormalCase = False
        Me.qtxtFieldDesc3.EnforceUpperCase = False
        Me.qtxtFieldDesc3.HasAssociateLabel = False
        Me.qtxtFieldDesc3.Location = New System.Drawing.Point(565, 96)
        Me.qtxtFieldDesc3.MaxLength = 50
        Me.qtxtFieldDesc3.MoneyPrecision = 2
        Me.qtxtFieldDesc3.Name = "qtxtFieldDesc3"
        Me.qtxtFieldDesc3.Size = New System.Drawing.Size(193, 20)
        Me.qtxtFieldDesc3.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtFieldDesc3.StripTabsFromClipboardText = True
        Me.qtxtFieldDesc3.TabIndex = 8
        '
        'qtxtFieldDesc1
        '
        Me.qtxtFieldDesc1.AllowNegativeNumbers = False
        Me.qtxtFieldDesc1.AssociateLabel = Nothing
        Me.qtxtFieldDesc1.AssociateLabelAutoSize = False
        Me.qtxtFieldDesc1.AssociateLabelHighlightOnFocus = False
        Me.qtxtFieldDesc1.AssociateLabelPadding = 0
        Me.qtxtFieldDesc1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtxtFieldDesc1.AssociateLabelText = Nothing
        Me.qtxtFieldDesc1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtFieldDesc1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtFieldDesc1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtFieldDesc1.ChangeBackColorOnFocus = True
        Me.qtxtFieldDesc1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtxtFieldDesc1.Editable = True
        Me.qtxtFieldDesc1.Enabled = False
        Me.qtxtFieldDesc1.EnforceLowerCase = False
        Me.qtxtFieldDesc1.EnforceNormalCase = False
        Me.qtxtFieldDesc1.EnforceUpperCase = False
        Me.qtxtFieldDesc1.HasAssociateLabel = False
        Me.qtxtFieldDesc1.Location = New System.Drawing.Point(565, 42)
        Me.qtxtFieldDesc1.MaxLength = 50
        Me.qtxtFieldDesc1.MoneyPrecision = 2
        Me.qtxtFieldDesc1.Name = "qtxtFieldDesc1"
        Me.qtxtFieldDesc1.Size = New System.Drawing.Size(193, 20)
        Me.qtxtFieldDesc1.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtFieldDesc1.StripTabsFromClipboardText = True
        Me.qtxtFieldDesc1.TabIndex = 2
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(623, 26)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(85, 13)
        Me.TeltanorLabel5.TabIndex = 243
        Me.TeltanorLabel5.Text = "Field Description"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'qtxtPAFTitle2
        '
        Me.qtxtPAFTitle2.AllowNegativeNumbers = False
        Me.qtxtPAFTitle2.AssociateLabel = Nothing
        Me.qtxtPAFTitle2.AssociateLabelAutoSize = False
        Me.qtxtPAFTitle2.AssociateLabelHighlightOnFocus = False
        Me.qtxtPAFTitle2.AssociateLabelPadding = 0
        Me.qtxtPAFTitle2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtxtPAFTitle2.AssociateLabelText = Nothing
        Me.qtxtPAFTitle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPAFTitle2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPAFTitle2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPAFTitle2.ChangeBackColorOnFocus = True
        Me.qtxtPAFTitle2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtxtPAFTitle2.Editable = True
        Me.qtxtPAFTitle2.EnforceLowerCase = False
        Me.qtxtPAFTitle2.EnforceNormalCase = False
        Me.qtxtPAFTitle2.EnforceUpperCase = False
        Me.qtxtPAFTitle2.HasAssociateLabel = False
        Me.qtxtPAFTitle2.Location = New System.Drawing.Point(195, 70)
        Me.qtxtPAFTitle2.MaxLength = 24
        Me.qtxtPAFTitle2.MoneyPrecision = 2
        Me.qtxtPAFTitle2.Name = "qtxtPAFTitle2"
        Me.qtxtPAFTitle2.Size = New System.Drawing.Size(193, 20)
        Me.qtxtPAFTitle2.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPAFTitle2.StripTabsFromClipboardText = True
        Me.qtxtPAFTitle2.TabIndex = 4
        '
        'qtxtPAFTitle6
        '
        Me.qtxtPAFTitle6.AllowNegativeNumbers = False
        Me.qtxtPAFTitle6.AssociateLabel = Nothing
        Me.qtxtPAFTitle6.AssociateLabelAutoSize = False
        Me.qtxtPAFTitle6.AssociateLabelHighlightOnFocus = False
        Me.qtxtPAFTitle6.AssociateLabelPadding = 0
        Me.qtxtPAFTitle6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtxtPAFTitle6.AssociateLabelText = Nothing
        Me.qtxtPAFTitle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPAFTitle6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPAFTitle6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPAFTitle6.ChangeBackColorOnFocus = True
        Me.qtxtPAFTitle6.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtxtPAFTitle6.Editable = True
        Me.qtxtPAFTitle6.EnforceLowerCase = False
        Me.qtxtPAFTitle6.EnforceNormalCase = False
        Me.qtxtPAFTitle6.EnforceUpperCase = False
        Me.qtxtPAFTitle6.HasAssociateLabel = False
        Me.qtxtPAFTitle6.Location = New System.Drawing.Point(195, 177)
        Me.qtxtPAFTitle6.MaxLength = 24
        Me.qtxtPAFTitle6.MoneyPrecision = 2
        Me.qtxtPAFTitle6.Name = "qtxtPAFTitle6"
        Me.qtxtPAFTitle6.Size = New System.Drawing.Size(193, 20)
        Me.qtxtPAFTitle6.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPAFTitle6.StripTabsFromClipboardText = True
        Me.qtxtPAFTitle6.TabIndex = 16
        '
        'qtxtPAFTitle5
        '
        Me.qtxtPAFTitle5.AllowNegativeNumbers = False
        Me.qtxtPAFTitle5.AssociateLabel = Nothing
        Me.qtxtPAFTitle5.AssociateLabelAutoSize = False
        Me.qtxtPAFTitle5.AssociateLabelHighlightOnFocus = False
        Me.qtxtPAFTitle5.AssociateLabelPadding = 0
        Me.qtxtPAFTitle5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtxtPAFTitle5.AssociateLabelText = Nothing
        Me.qtxtPAFTitle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPAFTitle5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPAFTitle5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPAFTitle5.ChangeBackColorOnFocus = True
        Me.qtxtPAFTitle5.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtxtPAFTitle5.Editable = True
        Me.qtxtPAFTitle5.EnforceLowerCase = False
        Me.qtxtPAFTitle5.EnforceNormalCase = False
        Me.qtxtPAFTitle5.EnforceUpperCase = False
        Me.qtxtPAFTitle5.HasAssociateLabel = False
        Me.qtxtPAFTitle5.Location = New System.Drawing.Point(195, 151)
        Me.qtxtPAFTitle5.MaxLength = 24
        Me.qtxtPAFTitle5.MoneyPrecision = 2
        Me.qtxtPAFTitle5.Name = "qtxtPAFTitle5"
        Me.qtxtPAFTitle5.Size = New System.Drawing.Size(193, 20)
        Me.qtxtPAFTitle5.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPAFTitle5.StripTabsFromClipboardText = True
        Me.qtxtPAFTitle5.TabIndex = 13
        '
        'qtxtPAFTitle4
        '
        Me.qtxtPAFTitle4.AllowNegativeNumbers = False
        Me.qtxtPAFTitle4.AssociateLabel = Nothing
        Me.qtxtPAFTitle4.AssociateLabelAutoSize = False
        Me.qtxtPAFTitle4.AssociateLabelHighlightOnFocus = False
        Me.qtxtPAFTitle4.AssociateLabelPadding = 0
        Me.qtxtPAFTitle4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtxtPAFTitle4.AssociateLabelText = Nothing
        Me.qtxtPAFTitle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPAFTitle4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPAFTitle4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPAFTitle4.ChangeBackColorOnFocus = True
        Me.qtxtPAFTitle4.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtxtPAFTitle4.Editable = True
        Me.qtxtPAFTitle4.EnforceLowerCase = False
        Me.qtxtPAFTitle4.EnforceNormalCase = False
        Me.qtxtPAFTitle4.EnforceUpperCase = False
        Me.qtxtPAFTitle4.HasAssociateLabel = False
        Me.qtxtPAFTitle4.Location = New System.Drawing.Point(195, 123)
        Me.qtxtPAFTitle4.MaxLength = 24
        Me.qtxtPAFTitle4.MoneyPrecision = 2
        Me.qtxtPAFTitle4.Name = "qtxtPAFTitle4"
        Me.qtxtPAFTitle4.Size = New System.Drawing.Size(193, 20)
        Me.qtxtPAFTitle4.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPAFTitle4.StripTabsFromClipboardText = True
        Me.qtxtPAFTitle4.TabIndex = 10
        '
        'qtxtPAFTitle3
        '
        Me.qtxtPAFTitle3.AllowNegativeNumbers = False
        Me.qtxtPAFTitle3.AssociateLabel = Nothing
        Me.qtxtPAFTitle3.AssociateLabelAutoSize = False
        Me.qtxtPAFTitle3.AssociateLabelHighlightOnFocus = False
        Me.qtxtPAFTitle3.AssociateLabelPadding = 0
        Me.qtxtPAFTitle3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtxtPAFTitle3.AssociateLabelText = Nothing
        Me.qtxtPAFTitle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPAFTitle3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPAFTitle3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPAFTitle3.ChangeBackColorOnFocus = True
        Me.qtxtPAFTitle3.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtxtPAFTitle3.Editable = True
        Me.qtxtPAFTitle3.EnforceLowerCase = False
        Me.qtxtPAFTitle3.EnforceNormalCase = False
        Me.qtxtPAFTitle3.EnforceUpperCase = False
        Me.qtxtPAFTitle3.HasAssociateLabel = False
        Me.qtxtPAFTitle3.Location = New System.Drawing.Point(195, 97)
        Me.qtxtPAFTitle3.MaxLength = 24
        Me.qtxtPAFTitle3.MoneyPrecision = 2
        Me.qtxtPAFTitle3.Name = "qtxtPAFTitle3"
        Me.qtxtPAFTitle3.Size = New System.Drawing.Size(193, 20)
        Me.qtxtPAFTitle3.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPAFTitle3.StripTabsFromClipboardText = True
        Me.qtxtPAFTitle3.TabIndex = 7
        '
        'qtxtPAFTitle1
        '
        Me.qtxtPAFTitle1.AllowNegativeNumbers = False
        Me.qtxtPAFTitle1.AssociateLabel = Nothing
        Me.qtxtPAFTitle1.AssociateLabelAutoSize = False
        Me.qtxtPAFTitle1.AssociateLabelHighlightOnFocus = False
        Me.qtxtPAFTitle1.AssociateLabelPadding = 0
        Me.qtxtPAFTitle1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtxtPAFTitle1.AssociateLabelText = Nothing
        Me.qtxtPAFTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPAFTitle1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPAFTitle1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPAFTitle1.ChangeBackColorOnFocus = True
        Me.qtxtPAFTitle1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtxtPAFTitle1.Editable = True
        Me.qtxtPAFTitle1.EnforceLowerCase = False
        Me.qtxtPAFTitle1.EnforceNormalCase = False
        Me.qtxtPAFTitle1.EnforceUpperCase = False
        Me.qtxtPAFTitle1.HasAssociateLabel = False
        Me.qtxtPAFTitle1.Location = New System.Drawing.Point(195, 43)
        Me.qtxtPAFTitle1.MaxLength = 24
        Me.qtxtPAFTitle1.MoneyPrecision = 2
        Me.qtxtPAFTitle1.Name = "qtxtPAFTitle1"
        Me.qtxtPAFTitle1.Size = New System.Drawing.Size(193, 20)
        Me.qtxtPAFTitle1.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPAFTitle1.StripTabsFromClipboardText = True
        Me.qtxtPAFTitle1.TabIndex = 1
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(265, 26)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(50, 13)
        Me.TeltanorLabel4.TabIndex = 234
        Me.TeltanorLabel4.Text = "PAF Title"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'qcmbField2
        '
        Me.qcmbField2.AssociateLabel = Nothing
        Me.qcmbField2.AssociateLabelAutoSize = False
        Me.qcmbField2.AssociateLabelHighlightOnFocus = False
        Me.qcmbField2.AssociateLabelPadding = 0
        Me.qcmbField2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qcmbField2.AssociateLabelText = Nothing
        Me.qcmbField2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbField2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbField2.BackColor = System.Drawing.Color.White
        Me.qcmbField2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbField2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbField2.Editable = True
        Me.qcmbField2.FormattingEnabled = True
        Me.qcmbField2.GrowOnGotFocus = False
        Me.qcmbField2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbField2.HasAssociateLabel = False
        Me.qcmbField2.IsMasterFile = False
        Me.qcmbField2.Location = New System.Drawing.Point(6, 69)
        Me.qcmbField2.Name = "qcmbField2"
        Me.qcmbField2.Size = New System.Drawing.Size(132, 21)
        Me.qcmbField2.TabIndex = 3
        '
        'qcmbField3
        '
        Me.qcmbField3.AssociateLabel = Nothing
        Me.qcmbField3.AssociateLabelAutoSize = False
        Me.qcmbField3.AssociateLabelHighlightOnFocus = False
        Me.qcmbField3.AssociateLabelPadding = 0
        Me.qcmbField3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qcmbField3.AssociateLabelText = Nothing
        Me.qcmbField3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbField3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbField3.BackColor = System.Drawing.Color.White
        Me.qcmbField3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbField3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbField3.Editable = True
        Me.qcmbField3.FormattingEnabled = True
        Me.qcmbField3.GrowOnGotFocus = False
        Me.qcmbField3.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbField3.HasAssociateLabel = False
        Me.qcmbField3.IsMasterFile = False
        Me.qcmbField3.Location = New System.Drawing.Point(6, 96)
        Me.qcmbField3.Name = "qcmbField3"
        Me.qcmbField3.Size = New System.Drawing.Size(132, 21)
        Me.qcmbField3.TabIndex = 6
        '
        'qcmbField4
        '
        Me.qcmbField4.AssociateLabel = Nothing
        Me.qcmbField4.AssociateLabelAutoSize = False
        Me.qcmbField4.AssociateLabelHighlightOnFocus = False
        Me.qcmbField4.AssociateLabelPadding = 0
        Me.qcmbField4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qcmbField4.AssociateLabelText = Nothing
        Me.qcmbField4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbField4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbField4.BackColor = System.Drawing.Color.White
        Me.qcmbField4.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbField4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbField4.Editable = True
        Me.qcmbField4.FormattingEnabled = True
        Me.qcmbField4.GrowOnGotFocus = False
        Me.qcmbField4.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbField4.HasAssociateLabel = False
        Me.qcmbField4.IsMasterFile = False
        Me.qcmbField4.Location = New System.Drawing.Point(6, 123)
        Me.qcmbField4.Name = "qcmbField4"
        Me.qcmbField4.Size = New System.Drawing.Size(132, 21)
        Me.qcmbField4.TabIndex = 9
        '
        'qcmbField5
        '
        Me.qcmbField5.AssociateLabel = Nothing
        Me.qcmbField5.AssociateLabelAutoSize = False
        Me.qcmbField5.AssociateLabelHighlightOnFocus = False
        Me.qcmbField5.AssociateLabelPadding = 0
        Me.qcmbField5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qcmbField5.AssociateLabelText = Nothing
        Me.qcmbField5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbField5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbField5.BackColor = System.Drawing.Color.White
        Me.qcmbField5.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbField5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbField5.Editable = True
        Me.qcmbField5.FormattingEnabled = True
        Me.qcmbField5.GrowOnGotFocus = False
        Me.qcmbField5.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbField5.HasAssociateLabel = False
        Me.qcmbField5.IsMasterFile = False
        Me.qcmbField5.Location = New System.Drawing.Point(6, 150)
        Me.qcmbField5.Name = "qcmbField5"
        Me.qcmbField5.Size = New System.Drawing.Size(132, 21)
        Me.qcmbField5.TabIndex = 12
        '
        'qcmbField6
        '
        Me.qcmbField6.AssociateLabel = Nothing
        Me.qcmbField6.AssociateLabelAutoSize = False
        Me.qcmbField6.AssociateLabelHighlightOnFocus = False
        Me.qcmbField6.AssociateLabelPadding = 0
        Me.qcmbField6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qcmbField6.AssociateLabelText = Nothing
        Me.qcmbField6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbField6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbField6.BackColor = System.Drawing.Color.White
        Me.qcmbField6.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbField6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbField6.Editable = True
        Me.qcmbField6.FormattingEnabled = True
        Me.qcmbField6.GrowOnGotFocus = False
        Me.qcmbField6.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbField6.HasAssociateLabel = False
        Me.qcmbField6.IsMasterFile = False
        Me.qcmbField6.Location = New System.Drawing.Point(6, 177)
        Me.qcmbField6.Name = "qcmbField6"
        Me.qcmbField6.Size = New System.Drawing.Size(132, 21)
        Me.qcmbField6.TabIndex = 15
        '
        'qcmbField1
        '
        Me.qcmbField1.AssociateLabel = Nothing
        Me.qcmbField1.AssociateLabelAutoSize = False
        Me.qcmbField1.AssociateLabelHighlightOnFocus = False
        Me.qcmbField1.AssociateLabelPadding = 0
        Me.qcmbField1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qcmbField1.AssociateLabelText = Nothing
        Me.qcmbField1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbField1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbField1.BackColor = System.Drawing.Color.White
        Me.qcmbField1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbField1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbField1.Editable = True
        Me.qcmbField1.FormattingEnabled = True
        Me.qcmbField1.GrowOnGotFocus = False
        Me.qcmbField1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbField1.HasAssociateLabel = False
        Me.qcmbField1.IsMasterFile = False
        Me.qcmbField1.Location = New System.Drawing.Point(6, 42)
        Me.qcmbField1.Name = "qcmbField1"
        Me.qcmbField1.Size = New System.Drawing.Size(132, 21)
        Me.qcmbField1.TabIndex = 0
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(42, 26)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(60, 13)
        Me.TeltanorLabel7.TabIndex = 224
        Me.TeltanorLabel7.Text = "Field Name"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'frmPFMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(801, 515)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.qgrpBoxOption)
        Me.Controls.Add(Me.TeltanorLabel41)
        Me.Controls.Add(Me.qtxtAbbr)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmPFMF"
        Me.Text = "frmPFMF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.qgrpBoxOption.ResumeLayout(False)
        Me.qgrpBoxOption.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
