Partial Class frmVDMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtName = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel41 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAbbr = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtPayeeName = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qlblAddress = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAddress1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAddress2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAddress3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtZIPMail = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.lblZIPMail = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblStateMail = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cmbStateMail = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.lblCityMail = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtCityMail = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cmbClass = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cmbDefSubjectivity = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cmbOtherVolDed = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cmbBenefitMappyingGroup = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cmbPaymentCycle = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cmbVLDOverrideRule = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.lblSeparator = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel12 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblBottomText = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(732, 24)
        Me.MenuStrip1.TabIndex = 260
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
        Me.tsInfo.Size = New System.Drawing.Size(732, 25)
        Me.tsInfo.TabIndex = 261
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
        Me.ssStatus.Size = New System.Drawing.Size(732, 22)
        Me.ssStatus.TabIndex = 262
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(654, 17)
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
        Me.cboSiblings.Location = New System.Drawing.Point(253, 100)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(279, 21)
        Me.cboSiblings.TabIndex = 269
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(168, 103)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(79, 13)
        Me.lblSiblings.TabIndex = 270
        Me.lblSiblings.Text = "Vol-ded Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(173, 130)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(74, 13)
        Me.TeltanorLabel1.TabIndex = 274
        Me.TeltanorLabel1.Text = "Vol-ded Code:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'txtCode
        '
        Me.txtCode.AllowNegativeNumbers = False
        Me.txtCode.AssociateLabel = Nothing
        Me.txtCode.AssociateLabelAutoSize = False
        Me.txtCode.AssociateLabelHighlightOnFocus = False
        Me.txtCode.AssociateLabelPadding = 0
        Me.txtCode.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtCode.AssociateLabelText = Nothing
        Me.txtCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCode.ChangeBackColorOnFocus = True
        Me.txtCode.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AllowNumbers
        Me.txtCode.Editable = True
        Me.txtCode.EnforceLowerCase = False
        Me.txtCode.EnforceNormalCase = False
        Me.txtCode.EnforceUpperCase = False
        Me.txtCode.HasAssociateLabel = False
        Me.txtCode.Location = New System.Drawing.Point(253, 127)
        Me.txtCode.MaxLength = 4
        Me.txtCode.MoneyPrecision = 2
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(45, 20)
        Me.txtCode.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCode.StripTabsFromClipboardText = True
        Me.txtCode.TabIndex = 273
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(209, 156)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel2.TabIndex = 276
        Me.TeltanorLabel2.Text = "Name:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'qtxtName
        '
        Me.qtxtName.AllowNegativeNumbers = False
        Me.qtxtName.AssociateLabel = Nothing
        Me.qtxtName.AssociateLabelAutoSize = False
        Me.qtxtName.AssociateLabelHighlightOnFocus = False
        Me.qtxtName.AssociateLabelPadding = 0
        Me.qtxtName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtName.AssociateLabelText = Nothing
        Me.qtxtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtName.ChangeBackColorOnFocus = True
        Me.qtxtName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AllowAll
        Me.qtxtName.Editable = True
        Me.qtxtName.EnforceLowerCase = False
        Me.qtxtName.EnforceNormalCase = False
        Me.qtxtName.EnforceUpperCase = False
        Me.qtxtName.HasAssociateLabel = False
        Me.qtxtName.Location = New System.Drawing.Point(253, 153)
        Me.qtxtName.MaxLength = 30
        Me.qtxtName.MoneyPrecision = 2
        Me.qtxtName.Name = "qtxtName"
        Me.qtxtName.Size = New System.Drawing.Size(279, 20)
        Me.qtxtName.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtName.StripTabsFromClipboardText = True
        Me.qtxtName.TabIndex = 275
        '
        'TeltanorLabel41
        '
        Me.TeltanorLabel41.AutoSize = True
        Me.TeltanorLabel41.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel41.BorderWidth = 1.3!
        Me.TeltanorLabel41.Location = New System.Drawing.Point(215, 182)
        Me.TeltanorLabel41.Name = "TeltanorLabel41"
        Me.TeltanorLabel41.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel41.TabIndex = 278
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
        Me.qtxtAbbr.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAbbr.AssociateLabelText = Nothing
        Me.qtxtAbbr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAbbr.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAbbr.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAbbr.ChangeBackColorOnFocus = True
        Me.qtxtAbbr.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AllowAll
        Me.qtxtAbbr.Editable = True
        Me.qtxtAbbr.EnforceLowerCase = False
        Me.qtxtAbbr.EnforceNormalCase = False
        Me.qtxtAbbr.EnforceUpperCase = False
        Me.qtxtAbbr.HasAssociateLabel = False
        Me.qtxtAbbr.Location = New System.Drawing.Point(253, 179)
        Me.qtxtAbbr.MaxLength = 8
        Me.qtxtAbbr.MoneyPrecision = 2
        Me.qtxtAbbr.Name = "qtxtAbbr"
        Me.qtxtAbbr.Size = New System.Drawing.Size(68, 20)
        Me.qtxtAbbr.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAbbr.StripTabsFromClipboardText = True
        Me.qtxtAbbr.TabIndex = 277
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(176, 208)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(71, 13)
        Me.TeltanorLabel3.TabIndex = 280
        Me.TeltanorLabel3.Text = "Payee Name:"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'qtxtPayeeName
        '
        Me.qtxtPayeeName.AllowNegativeNumbers = False
        Me.qtxtPayeeName.AssociateLabel = Nothing
        Me.qtxtPayeeName.AssociateLabelAutoSize = False
        Me.qtxtPayeeName.AssociateLabelHighlightOnFocus = False
        Me.qtxtPayeeName.AssociateLabelPadding = 0
        Me.qtxtPayeeName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtPayeeName.AssociateLabelText = Nothing
        Me.qtxtPayeeName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPayeeName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPayeeName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPayeeName.ChangeBackColorOnFocus = True
        Me.qtxtPayeeName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AllowAll
        Me.qtxtPayeeName.Editable = True
        Me.qtxtPayeeName.EnforceLowerCase = False
        Me.qtxtPayeeName.EnforceNormalCase = False
        Me.qtxtPayeeName.EnforceUpperCase = False
        Me.qtxtPayeeName.HasAssociateLabel = False
        Me.qtxtPayeeName.Location = New System.Drawing.Point(253, 205)
        Me.qtxtPayeeName.MaxLength = 30
        Me.qtxtPayeeName.MoneyPrecision = 2
        Me.qtxtPayeeName.Name = "qtxtPayeeName"
        Me.qtxtPayeeName.Size = New System.Drawing.Size(279, 20)
        Me.qtxtPayeeName.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPayeeName.StripTabsFromClipboardText = True
        Me.qtxtPayeeName.TabIndex = 279
        '
        'qlblAddress
        '
        Me.qlblAddress.AutoSize = True
        Me.qlblAddress.BorderColor = System.Drawing.Color.Blue
        Me.qlblAddress.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblAddress.BorderWidth = 1.3!
        Me.qlblAddress.Location = New System.Drawing.Point(199, 234)
        Me.qlblAddress.Name = "qlblAddress"
        Me.qlblAddress.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblAddress.Size = New System.Drawing.Size(48, 13)
        Me.qlblAddress.TabIndex = 282
        Me.qlblAddress.Text = "Address:"
        Me.qlblAddress.WillDrawBorder = True
        '
        'qtxtAddress1
        '
        Me.qtxtAddress1.AllowNegativeNumbers = False
        Me.qtxtAddress1.AssociateLabel = Nothing
        Me.qtxtAddress1.AssociateLabelAutoSize = False
        Me.qtxtAddress1.AssociateLabelHighlightOnFocus = False
        Me.qtxtAddress1.AssociateLabelPadding = 0
        Me.qtxtAddress1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAddress1.AssociateLabelText = Nothing
        Me.qtxtAddress1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAddress1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAddress1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAddress1.ChangeBackColorOnFocus = True
        Me.qtxtAddress1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AllowAll
        Me.qtxtAddress1.Editable = True
        Me.qtxtAddress1.EnforceLowerCase = False
        Me.qtxtAddress1.EnforceNormalCase = False
        Me.qtxtAddress1.EnforceUpperCase = False
        Me.qtxtAddress1.HasAssociateLabel = False
        Me.qtxtAddress1.Location = New System.Drawing.Point(253, 231)
        Me.qtxtAddress1.MaxLength = 30
        Me.qtxtAddress1.MoneyPrecision = 2
        Me.qtxtAddress1.Name = "qtxtAddress1"
        Me.qtxtAddress1.Size = New System.Drawing.Size(279, 20)
        Me.qtxtAddress1.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAddress1.StripTabsFromClipboardText = True
        Me.qtxtAddress1.TabIndex = 281
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(208, 260)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(39, 13)
        Me.TeltanorLabel4.TabIndex = 284
        Me.TeltanorLabel4.Text = "Line 2:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'qtxtAddress2
        '
        Me.qtxtAddress2.AllowNegativeNumbers = False
        Me.qtxtAddress2.AssociateLabel = Nothing
        Me.qtxtAddress2.AssociateLabelAutoSize = False
        Me.qtxtAddress2.AssociateLabelHighlightOnFocus = False
        Me.qtxtAddress2.AssociateLabelPadding = 0
        Me.qtxtAddress2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAddress2.AssociateLabelText = Nothing
        Me.qtxtAddress2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAddress2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAddress2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAddress2.ChangeBackColorOnFocus = True
        Me.qtxtAddress2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AllowAll
        Me.qtxtAddress2.Editable = True
        Me.qtxtAddress2.EnforceLowerCase = False
        Me.qtxtAddress2.EnforceNormalCase = False
        Me.qtxtAddress2.EnforceUpperCase = False
        Me.qtxtAddress2.HasAssociateLabel = False
        Me.qtxtAddress2.Location = New System.Drawing.Point(253, 257)
        Me.qtxtAddress2.MaxLength = 30
        Me.qtxtAddress2.MoneyPrecision = 2
        Me.qtxtAddress2.Name = "qtxtAddress2"
        Me.qtxtAddress2.Size = New System.Drawing.Size(279, 20)
        Me.qtxtAddress2.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAddress2.StripTabsFromClipboardText = True
        Me.qtxtAddress2.TabIndex = 283
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(208, 286)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(39, 13)
        Me.TeltanorLabel5.TabIndex = 286
        Me.TeltanorLabel5.Text = "Line 3:"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'qtxtAddress3
        '
        Me.qtxtAddress3.AllowNegativeNumbers = False
        Me.qtxtAddress3.AssociateLabel = Nothing
        Me.qtxtAddress3.AssociateLabelAutoSize = False
        Me.qtxtAddress3.AssociateLabelHighlightOnFocus = False
        Me.qtxtAddress3.AssociateLabelPadding = 0
        Me.qtxtAddress3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAddress3.AssociateLabelText = Nothing
        Me.qtxtAddress3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAddress3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAddress3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAddress3.ChangeBackColorOnFocus = True
        Me.qtxtAddress3.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AllowAll
        Me.qtxtAddress3.Editable = True
        Me.qtxtAddress3.EnforceLowerCase = False
        Me.qtxtAddress3.EnforceNormalCase = False
        Me.qtxtAddress3.EnforceUpperCase = False
        Me.qtxtAddress3.HasAssociateLabel = False
        Me.qtxtAddress3.Location = New System.Drawing.Point(253, 283)
        Me.qtxtAddress3.MaxLength = 30
        Me.qtxtAddress3.MoneyPrecision = 2
        Me.qtxtAddress3.Name = "qtxtAddress3"
        Me.qtxtAddress3.Size = New System.Drawing.Size(279, 20)
        Me.qtxtAddress3.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAddress3.StripTabsFromClipboardText = True
        Me.qtxtAddress3.TabIndex = 285
        '
        'txtZIPMail
        '
        Me.txtZIPMail.AllowNegativeNumbers = False
        Me.txtZIPMail.AssociateLabel = Nothing
        Me.txtZIPMail.AssociateLabelAutoSize = False
        Me.txtZIPMail.AssociateLabelHighlightOnFocus = False
        Me.txtZIPMail.AssociateLabelPadding = 0
        Me.txtZIPMail.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtZIPMail.AssociateLabelText = Nothing
        Me.txtZIPMail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtZIPMail.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtZIPMail.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtZIPMail.ChangeBackColorOnFocus = True
        Me.txtZIPMail.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AllowAll
        Me.txtZIPMail.Editable = True
        Me.txtZIPMail.EnforceLowerCase = False
        Me.txtZIPMail.EnforceNormalCase = False
        Me.txtZIPMail.EnforceUpperCase = False
        Me.txtZIPMail.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZIPMail.HasAssociateLabel = False
        Me.txtZIPMail.Location = New System.Drawing.Point(576, 309)
        Me.txtZIPMail.MaxLength = 10
        Me.txtZIPMail.MoneyPrecision = 2
        Me.txtZIPMail.Name = "txtZIPMail"
        Me.txtZIPMail.Size = New System.Drawing.Size(77, 21)
        Me.txtZIPMail.StripTabsAndNewlinesFromClipboardText = True
        Me.txtZIPMail.StripTabsFromClipboardText = True
        Me.txtZIPMail.TabIndex = 289
        Me.txtZIPMail.Tag = "ZIP     "
        '
        'lblZIPMail
        '
        Me.lblZIPMail.AutoSize = True
        Me.lblZIPMail.BorderColor = System.Drawing.Color.Blue
        Me.lblZIPMail.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblZIPMail.BorderWidth = 1.3!
        Me.lblZIPMail.Location = New System.Drawing.Point(543, 313)
        Me.lblZIPMail.Name = "lblZIPMail"
        Me.lblZIPMail.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblZIPMail.Size = New System.Drawing.Size(27, 13)
        Me.lblZIPMail.TabIndex = 292
        Me.lblZIPMail.Tag = "ZIP     "
        Me.lblZIPMail.Text = "ZIP:"
        Me.lblZIPMail.WillDrawBorder = True
        '
        'lblStateMail
        '
        Me.lblStateMail.AutoSize = True
        Me.lblStateMail.BorderColor = System.Drawing.Color.Blue
        Me.lblStateMail.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblStateMail.BorderWidth = 1.3!
        Me.lblStateMail.Location = New System.Drawing.Point(445, 313)
        Me.lblStateMail.Name = "lblStateMail"
        Me.lblStateMail.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblStateMail.Size = New System.Drawing.Size(35, 13)
        Me.lblStateMail.TabIndex = 291
        Me.lblStateMail.Tag = "STATE   "
        Me.lblStateMail.Text = "State:"
        Me.lblStateMail.WillDrawBorder = True
        '
        'cmbStateMail
        '
        Me.cmbStateMail.AssociateLabel = Nothing
        Me.cmbStateMail.AssociateLabelAutoSize = False
        Me.cmbStateMail.AssociateLabelHighlightOnFocus = False
        Me.cmbStateMail.AssociateLabelPadding = 0
        Me.cmbStateMail.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbStateMail.AssociateLabelText = Nothing
        Me.cmbStateMail.BackColor = System.Drawing.Color.White
        Me.cmbStateMail.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbStateMail.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStateMail.Editable = True
        Me.cmbStateMail.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStateMail.FormattingEnabled = True
        Me.cmbStateMail.GrowOnGotFocus = False
        Me.cmbStateMail.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbStateMail.HasAssociateLabel = False
        Me.cmbStateMail.IsMasterFile = False
        Me.cmbStateMail.Location = New System.Drawing.Point(486, 309)
        Me.cmbStateMail.Name = "cmbStateMail"
        Me.cmbStateMail.Size = New System.Drawing.Size(46, 23)
        Me.cmbStateMail.TabIndex = 288
        Me.cmbStateMail.Tag = "STATE   "
        '
        'lblCityMail
        '
        Me.lblCityMail.AutoSize = True
        Me.lblCityMail.BorderColor = System.Drawing.Color.Blue
        Me.lblCityMail.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblCityMail.BorderWidth = 1.3!
        Me.lblCityMail.Location = New System.Drawing.Point(220, 313)
        Me.lblCityMail.Name = "lblCityMail"
        Me.lblCityMail.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblCityMail.Size = New System.Drawing.Size(27, 13)
        Me.lblCityMail.TabIndex = 290
        Me.lblCityMail.Tag = "CITY    "
        Me.lblCityMail.Text = "City:"
        Me.lblCityMail.WillDrawBorder = True
        '
        'txtCityMail
        '
        Me.txtCityMail.AllowNegativeNumbers = False
        Me.txtCityMail.AssociateLabel = Nothing
        Me.txtCityMail.AssociateLabelAutoSize = False
        Me.txtCityMail.AssociateLabelHighlightOnFocus = False
        Me.txtCityMail.AssociateLabelPadding = 0
        Me.txtCityMail.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtCityMail.AssociateLabelText = Nothing
        Me.txtCityMail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCityMail.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCityMail.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCityMail.ChangeBackColorOnFocus = True
        Me.txtCityMail.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AllowAll
        Me.txtCityMail.Editable = True
        Me.txtCityMail.EnforceLowerCase = False
        Me.txtCityMail.EnforceNormalCase = False
        Me.txtCityMail.EnforceUpperCase = False
        Me.txtCityMail.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCityMail.HasAssociateLabel = False
        Me.txtCityMail.Location = New System.Drawing.Point(253, 309)
        Me.txtCityMail.MaxLength = 18
        Me.txtCityMail.MoneyPrecision = 2
        Me.txtCityMail.Name = "txtCityMail"
        Me.txtCityMail.Size = New System.Drawing.Size(163, 21)
        Me.txtCityMail.StripTabsAndNewlinesFromClipboardText = True
        Me.txtCityMail.StripTabsFromClipboardText = True
        Me.txtCityMail.TabIndex = 287
        Me.txtCityMail.Tag = "CITY    "
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(212, 340)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel6.TabIndex = 294
        Me.TeltanorLabel6.Tag = "STATE   "
        Me.TeltanorLabel6.Text = "Class:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'cmbClass
        '
        Me.cmbClass.AssociateLabel = Nothing
        Me.cmbClass.AssociateLabelAutoSize = False
        Me.cmbClass.AssociateLabelHighlightOnFocus = False
        Me.cmbClass.AssociateLabelPadding = 0
        Me.cmbClass.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbClass.AssociateLabelText = Nothing
        Me.cmbClass.BackColor = System.Drawing.Color.White
        Me.cmbClass.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClass.Editable = True
        Me.cmbClass.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClass.FormattingEnabled = True
        Me.cmbClass.GrowOnGotFocus = False
        Me.cmbClass.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbClass.HasAssociateLabel = False
        Me.cmbClass.IsMasterFile = False
        Me.cmbClass.Location = New System.Drawing.Point(253, 336)
        Me.cmbClass.Name = "cmbClass"
        Me.cmbClass.Size = New System.Drawing.Size(68, 23)
        Me.cmbClass.TabIndex = 293
        Me.cmbClass.Tag = ""
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(436, 340)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(134, 13)
        Me.TeltanorLabel7.TabIndex = 296
        Me.TeltanorLabel7.Tag = "STATE   "
        Me.TeltanorLabel7.Text = "Global Default Subjectivity:"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'cmbDefSubjectivity
        '
        Me.cmbDefSubjectivity.AssociateLabel = Nothing
        Me.cmbDefSubjectivity.AssociateLabelAutoSize = False
        Me.cmbDefSubjectivity.AssociateLabelHighlightOnFocus = False
        Me.cmbDefSubjectivity.AssociateLabelPadding = 0
        Me.cmbDefSubjectivity.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbDefSubjectivity.AssociateLabelText = Nothing
        Me.cmbDefSubjectivity.BackColor = System.Drawing.Color.White
        Me.cmbDefSubjectivity.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbDefSubjectivity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDefSubjectivity.Editable = True
        Me.cmbDefSubjectivity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDefSubjectivity.FormattingEnabled = True
        Me.cmbDefSubjectivity.GrowOnGotFocus = False
        Me.cmbDefSubjectivity.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbDefSubjectivity.HasAssociateLabel = False
        Me.cmbDefSubjectivity.IsMasterFile = False
        Me.cmbDefSubjectivity.Location = New System.Drawing.Point(576, 336)
        Me.cmbDefSubjectivity.Name = "cmbDefSubjectivity"
        Me.cmbDefSubjectivity.Size = New System.Drawing.Size(64, 23)
        Me.cmbDefSubjectivity.TabIndex = 295
        Me.cmbDefSubjectivity.Tag = ""
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(72, 369)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(170, 13)
        Me.TeltanorLabel8.TabIndex = 298
        Me.TeltanorLabel8.Tag = "STATE   "
        Me.TeltanorLabel8.Text = "Other vol-ded number for payment:"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'cmbOtherVolDed
        '
        Me.cmbOtherVolDed.AssociateLabel = Nothing
        Me.cmbOtherVolDed.AssociateLabelAutoSize = False
        Me.cmbOtherVolDed.AssociateLabelHighlightOnFocus = False
        Me.cmbOtherVolDed.AssociateLabelPadding = 0
        Me.cmbOtherVolDed.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbOtherVolDed.AssociateLabelText = Nothing
        Me.cmbOtherVolDed.BackColor = System.Drawing.Color.White
        Me.cmbOtherVolDed.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbOtherVolDed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOtherVolDed.DropDownWidth = 300
        Me.cmbOtherVolDed.Editable = True
        Me.cmbOtherVolDed.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOtherVolDed.FormattingEnabled = True
        Me.cmbOtherVolDed.GrowOnGotFocus = False
        Me.cmbOtherVolDed.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbOtherVolDed.HasAssociateLabel = False
        Me.cmbOtherVolDed.IsMasterFile = False
        Me.cmbOtherVolDed.Location = New System.Drawing.Point(253, 365)
        Me.cmbOtherVolDed.Name = "cmbOtherVolDed"
        Me.cmbOtherVolDed.Size = New System.Drawing.Size(68, 23)
        Me.cmbOtherVolDed.TabIndex = 297
        Me.cmbOtherVolDed.Tag = ""
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(451, 369)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(119, 13)
        Me.TeltanorLabel9.TabIndex = 300
        Me.TeltanorLabel9.Tag = "STATE   "
        Me.TeltanorLabel9.Text = "Benefit Mapping Group:"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'cmbBenefitMappyingGroup
        '
        Me.cmbBenefitMappyingGroup.AssociateLabel = Nothing
        Me.cmbBenefitMappyingGroup.AssociateLabelAutoSize = False
        Me.cmbBenefitMappyingGroup.AssociateLabelHighlightOnFocus = False
        Me.cmbBenefitMappyingGroup.AssociateLabelPadding = 0
        Me.cmbBenefitMappyingGroup.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbBenefitMappyingGroup.AssociateLabelText = Nothing
        Me.cmbBenefitMappyingGroup.BackColor = System.Drawing.Color.White
        Me.cmbBenefitMappyingGroup.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbBenefitMappyingGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBenefitMappyingGroup.Editable = True
        Me.cmbBenefitMappyingGroup.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBenefitMappyingGroup.FormattingEnabled = True
        Me.cmbBenefitMappyingGroup.GrowOnGotFocus = False
        Me.cmbBenefitMappyingGroup.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbBenefitMappyingGroup.HasAssociateLabel = False
        Me.cmbBenefitMappyingGroup.IsMasterFile = False
        Me.cmbBenefitMappyingGroup.Location = New System.Drawing.Point(576, 365)
        Me.cmbBenefitMappyingGroup.Name = "cmbBenefitMappyingGroup"
        Me.cmbBenefitMappyingGroup.Size = New System.Drawing.Size(64, 23)
        Me.cmbBenefitMappyingGroup.TabIndex = 299
        Me.cmbBenefitMappyingGroup.Tag = ""
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(167, 398)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(80, 13)
        Me.TeltanorLabel10.TabIndex = 302
        Me.TeltanorLabel10.Tag = "STATE   "
        Me.TeltanorLabel10.Text = "Payment Cycle:"
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'cmbPaymentCycle
        '
        Me.cmbPaymentCycle.AssociateLabel = Nothing
        Me.cmbPaymentCycle.AssociateLabelAutoSize = False
        Me.cmbPaymentCycle.AssociateLabelHighlightOnFocus = False
        Me.cmbPaymentCycle.AssociateLabelPadding = 0
        Me.cmbPaymentCycle.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbPaymentCycle.AssociateLabelText = Nothing
        Me.cmbPaymentCycle.BackColor = System.Drawing.Color.White
        Me.cmbPaymentCycle.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbPaymentCycle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaymentCycle.Editable = True
        Me.cmbPaymentCycle.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPaymentCycle.FormattingEnabled = True
        Me.cmbPaymentCycle.GrowOnGotFocus = False
        Me.cmbPaymentCycle.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbPaymentCycle.HasAssociateLabel = False
        Me.cmbPaymentCycle.IsMasterFile = False
        Me.cmbPaymentCycle.Location = New System.Drawing.Point(253, 394)
        Me.cmbPaymentCycle.Name = "cmbPaymentCycle"
        Me.cmbPaymentCycle.Size = New System.Drawing.Size(68, 23)
        Me.cmbPaymentCycle.TabIndex = 301
        Me.cmbPaymentCycle.Tag = ""
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.AutoSize = True
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(407, 398)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(154, 13)
        Me.TeltanorLabel11.TabIndex = 304
        Me.TeltanorLabel11.Tag = "STATE   "
        Me.TeltanorLabel11.Text = "VLD Override Processing Rule:"
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'cmbVLDOverrideRule
        '
        Me.cmbVLDOverrideRule.AssociateLabel = Nothing
        Me.cmbVLDOverrideRule.AssociateLabelAutoSize = False
        Me.cmbVLDOverrideRule.AssociateLabelHighlightOnFocus = False
        Me.cmbVLDOverrideRule.AssociateLabelPadding = 0
        Me.cmbVLDOverrideRule.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbVLDOverrideRule.AssociateLabelText = Nothing
        Me.cmbVLDOverrideRule.BackColor = System.Drawing.Color.White
        Me.cmbVLDOverrideRule.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbVLDOverrideRule.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVLDOverrideRule.Editable = True
        Me.cmbVLDOverrideRule.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVLDOverrideRule.FormattingEnabled = True
        Me.cmbVLDOverrideRule.GrowOnGotFocus = False
        Me.cmbVLDOverrideRule.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbVLDOverrideRule.HasAssociateLabel = False
        Me.cmbVLDOverrideRule.IsMasterFile = False
        Me.cmbVLDOverrideRule.Location = New System.Drawing.Point(576, 394)
        Me.cmbVLDOverrideRule.Name = "cmbVLDOverrideRule"
        Me.cmbVLDOverrideRule.Size = New System.Drawing.Size(64, 23)
        Me.cmbVLDOverrideRule.TabIndex = 303
        Me.cmbVLDOverrideRule.Tag = ""
        '
        'lblSeparator
        '
        Me.lblSeparator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSeparator.BackColor = System.Drawing.Color.Black
        Me.lblSeparator.BorderColor = System.Drawing.Color.Blue
        Me.lblSeparator.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSeparator.BorderWidth = 1.3!
        Me.lblSeparator.Location = New System.Drawing.Point(27, 437)
        Me.lblSeparator.Name = "lblSeparator"
        Me.lblSeparator.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSeparator.Size = New System.Drawing.Size(666, 1)
        Me.lblSeparator.TabIndex = 305
        Me.lblSeparator.WillDrawBorder = True
        '
        'TeltanorLabel12
        '
        Me.TeltanorLabel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel12.BackColor = System.Drawing.Color.Black
        Me.TeltanorLabel12.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel12.BorderWidth = 1.3!
        Me.TeltanorLabel12.Location = New System.Drawing.Point(27, 474)
        Me.TeltanorLabel12.Name = "TeltanorLabel12"
        Me.TeltanorLabel12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.Size = New System.Drawing.Size(666, 1)
        Me.TeltanorLabel12.TabIndex = 306
        Me.TeltanorLabel12.WillDrawBorder = True
        '
        'lblBottomText
        '
        Me.lblBottomText.AutoSize = True
        Me.lblBottomText.BorderColor = System.Drawing.Color.Blue
        Me.lblBottomText.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblBottomText.BorderWidth = 1.3!
        Me.lblBottomText.Location = New System.Drawing.Point(250, 448)
        Me.lblBottomText.Name = "lblBottomText"
        Me.lblBottomText.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblBottomText.Size = New System.Drawing.Size(154, 13)
        Me.lblBottomText.TabIndex = 307
        Me.lblBottomText.Tag = "STATE   "
        Me.lblBottomText.Text = "VLD Override Processing Rule:"
        Me.lblBottomText.WillDrawBorder = True
        '
        'frmVDMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(732, 523)
        Me.Controls.Add(Me.lblBottomText)
        Me.Controls.Add(Me.TeltanorLabel12)
        Me.Controls.Add(Me.lblSeparator)
        Me.Controls.Add(Me.TeltanorLabel11)
        Me.Controls.Add(Me.cmbVLDOverrideRule)
        Me.Controls.Add(Me.TeltanorLabel10)
        Me.Controls.Add(Me.cmbPaymentCycle)
        Me.Controls.Add(Me.TeltanorLabel9)
        Me.Controls.Add(Me.cmbBenefitMappyingGroup)
        Me.Controls.Add(Me.TeltanorLabel8)
        Me.Controls.Add(Me.cmbOtherVolDed)
        Me.Controls.Add(Me.TeltanorLabel7)
        Me.Controls.Add(Me.cmbDefSubjectivity)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.cmbClass)
        Me.Controls.Add(Me.txtZIPMail)
        Me.Controls.Add(Me.lblZIPMail)
        Me.Controls.Add(Me.lblStateMail)
        Me.Controls.Add(Me.cmbStateMail)
        Me.Controls.Add(Me.lblCityMail)
        Me.Controls.Add(Me.txtCityMail)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.qtxtAddress3)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.qtxtAddress2)
        Me.Controls.Add(Me.qlblAddress)
        Me.Controls.Add(Me.qtxtAddress1)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.qtxtPayeeName)
        Me.Controls.Add(Me.TeltanorLabel41)
        Me.Controls.Add(Me.qtxtAbbr)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.qtxtName)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmVDMF"
        Me.Text = "frmVDMF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
