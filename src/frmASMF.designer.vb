Partial Class frmASMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cboSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.lblSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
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
        Me.TeltanorLabel41 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAbbr = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtName = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtCode = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.cboCopyFrom = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboRollCode = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblRollCode = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboLeaveGroup20 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel17 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup19 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel18 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup18 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel19 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup17 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel20 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup16 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel21 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup15 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel22 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup14 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel23 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup13 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel24 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup12 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel25 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup11 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel26 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup10 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel15 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup9 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel16 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup8 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel13 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup7 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel14 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel12 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboLeaveGroup1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchk1 = New System.Windows.Forms.CheckBox()
        Me.qchk2 = New System.Windows.Forms.CheckBox()
        Me.qchk4 = New System.Windows.Forms.CheckBox()
        Me.qchk3 = New System.Windows.Forms.CheckBox()
        Me.qchk8 = New System.Windows.Forms.CheckBox()
        Me.qchk7 = New System.Windows.Forms.CheckBox()
        Me.qchk6 = New System.Windows.Forms.CheckBox()
        Me.qchk5 = New System.Windows.Forms.CheckBox()
        Me.qchk12 = New System.Windows.Forms.CheckBox()
        Me.qchk11 = New System.Windows.Forms.CheckBox()
        Me.qchk10 = New System.Windows.Forms.CheckBox()
        Me.qchk9 = New System.Windows.Forms.CheckBox()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboSiblings
        '
        Me.cboSiblings.AssociateLabel = Nothing
        Me.cboSiblings.AssociateLabelAutoSize = False
        Me.cboSiblings.AssociateLabelHighlightOnFocus = False
        Me.cboSiblings.AssociateLabelPadding = 0
        Me.cboSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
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
        Me.cboSiblings.Location = New System.Drawing.Point(215, 111)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(271, 21)
        Me.cboSiblings.TabIndex = 259
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(36, 114)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(173, 13)
        Me.lblSiblings.TabIndex = 260
        Me.lblSiblings.Text = "Available Accrual Schedule Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(860, 24)
        Me.MenuStrip1.TabIndex = 261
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
        Me.tsInfo.Size = New System.Drawing.Size(860, 25)
        Me.tsInfo.TabIndex = 262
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
        Me.ssStatus.Size = New System.Drawing.Size(860, 22)
        Me.ssStatus.TabIndex = 263
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(782, 17)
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
        'TeltanorLabel41
        '
        Me.TeltanorLabel41.AutoSize = True
        Me.TeltanorLabel41.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel41.BorderWidth = 1.3!
        Me.TeltanorLabel41.Location = New System.Drawing.Point(455, 167)
        Me.TeltanorLabel41.Name = "TeltanorLabel41"
        Me.TeltanorLabel41.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel41.TabIndex = 269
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
        Me.qtxtAbbr.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.qtxtAbbr.AssociateLabelText = Nothing
        Me.qtxtAbbr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAbbr.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAbbr.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAbbr.ChangeBackColorOnFocus = True
        Me.qtxtAbbr.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtxtAbbr.Editable = True
        Me.qtxtAbbr.EnforceLowerCase = False
        Me.qtxtAbbr.EnforceNormalCase = False
        Me.qtxtAbbr.EnforceUpperCase = False
        Me.qtxtAbbr.HasAssociateLabel = False
        Me.qtxtAbbr.Location = New System.Drawing.Point(493, 164)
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
        Me.TeltanorLabel3.Location = New System.Drawing.Point(171, 167)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel3.TabIndex = 268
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
        Me.txtName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.txtName.AssociateLabelText = Nothing
        Me.txtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtName.ChangeBackColorOnFocus = True
        Me.txtName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.txtName.Editable = True
        Me.txtName.EnforceLowerCase = False
        Me.txtName.EnforceNormalCase = False
        Me.txtName.EnforceUpperCase = False
        Me.txtName.HasAssociateLabel = False
        Me.txtName.Location = New System.Drawing.Point(215, 164)
        Me.txtName.MaxLength = 30
        Me.txtName.MoneyPrecision = 2
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(225, 20)
        Me.txtName.StripTabsAndNewlinesFromClipboardText = False
        Me.txtName.StripTabsFromClipboardText = True
        Me.txtName.TabIndex = 1
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(126, 141)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(83, 13)
        Me.TeltanorLabel1.TabIndex = 267
        Me.TeltanorLabel1.Text = "Schedule Code:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'txtCode
        '
        Me.txtCode.AllowNegativeNumbers = False
        Me.txtCode.AssociateLabel = Nothing
        Me.txtCode.AssociateLabelAutoSize = False
        Me.txtCode.AssociateLabelHighlightOnFocus = False
        Me.txtCode.AssociateLabelPadding = 0
        Me.txtCode.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.txtCode.AssociateLabelText = Nothing
        Me.txtCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCode.ChangeBackColorOnFocus = True
        Me.txtCode.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.txtCode.Editable = True
        Me.txtCode.EnforceLowerCase = False
        Me.txtCode.EnforceNormalCase = False
        Me.txtCode.EnforceUpperCase = False
        Me.txtCode.HasAssociateLabel = False
        Me.txtCode.Location = New System.Drawing.Point(215, 138)
        Me.txtCode.MaxLength = 2
        Me.txtCode.MoneyPrecision = 2
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(44, 20)
        Me.txtCode.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCode.StripTabsFromClipboardText = True
        Me.txtCode.TabIndex = 0
        '
        'cboCopyFrom
        '
        Me.cboCopyFrom.AssociateLabel = Nothing
        Me.cboCopyFrom.AssociateLabelAutoSize = False
        Me.cboCopyFrom.AssociateLabelHighlightOnFocus = False
        Me.cboCopyFrom.AssociateLabelPadding = 0
        Me.cboCopyFrom.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboCopyFrom.AssociateLabelText = Nothing
        Me.cboCopyFrom.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboCopyFrom.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCopyFrom.BackColor = System.Drawing.Color.White
        Me.cboCopyFrom.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboCopyFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCopyFrom.Editable = True
        Me.cboCopyFrom.FormattingEnabled = True
        Me.cboCopyFrom.GrowOnGotFocus = False
        Me.cboCopyFrom.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboCopyFrom.HasAssociateLabel = False
        Me.cboCopyFrom.IsMasterFile = False
        Me.cboCopyFrom.Location = New System.Drawing.Point(339, 137)
        Me.cboCopyFrom.Name = "cboCopyFrom"
        Me.cboCopyFrom.Size = New System.Drawing.Size(271, 21)
        Me.cboCopyFrom.TabIndex = 278
        Me.cboCopyFrom.TabStop = False
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(276, 140)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(57, 13)
        Me.TeltanorLabel4.TabIndex = 279
        Me.TeltanorLabel4.Text = "Copy from:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'cboRollCode
        '
        Me.cboRollCode.AssociateLabel = Nothing
        Me.cboRollCode.AssociateLabelAutoSize = False
        Me.cboRollCode.AssociateLabelHighlightOnFocus = False
        Me.cboRollCode.AssociateLabelPadding = 0
        Me.cboRollCode.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboRollCode.AssociateLabelText = Nothing
        Me.cboRollCode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboRollCode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboRollCode.BackColor = System.Drawing.Color.White
        Me.cboRollCode.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboRollCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRollCode.Editable = True
        Me.cboRollCode.FormattingEnabled = True
        Me.cboRollCode.GrowOnGotFocus = False
        Me.cboRollCode.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboRollCode.HasAssociateLabel = False
        Me.cboRollCode.IsMasterFile = False
        Me.cboRollCode.Location = New System.Drawing.Point(215, 190)
        Me.cboRollCode.Name = "cboRollCode"
        Me.cboRollCode.Size = New System.Drawing.Size(271, 21)
        Me.cboRollCode.TabIndex = 3
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(152, 193)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(56, 13)
        Me.TeltanorLabel2.TabIndex = 281
        Me.TeltanorLabel2.Text = "Roll Code:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'lblRollCode
        '
        Me.lblRollCode.AutoSize = True
        Me.lblRollCode.BorderColor = System.Drawing.Color.Blue
        Me.lblRollCode.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblRollCode.BorderWidth = 1.3!
        Me.lblRollCode.Location = New System.Drawing.Point(505, 193)
        Me.lblRollCode.Name = "lblRollCode"
        Me.lblRollCode.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblRollCode.Size = New System.Drawing.Size(90, 13)
        Me.lblRollCode.TabIndex = 282
        Me.lblRollCode.Text = "Accrues per year:"
        Me.lblRollCode.WillDrawBorder = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup20)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel17)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup19)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel18)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup18)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel19)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup17)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel20)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup16)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel21)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup15)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel22)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup14)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel23)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup13)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel24)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup12)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel25)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup11)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel26)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup10)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel15)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup9)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel16)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup8)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel13)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup7)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel14)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup6)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel11)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup5)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel12)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup4)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel9)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup3)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel10)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup2)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel8)
        Me.GroupBox1.Controls.Add(Me.cboLeaveGroup1)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel7)
        Me.GroupBox1.Location = New System.Drawing.Point(48, 231)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(664, 306)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Leave Groups"
        '
        'cboLeaveGroup20
        '
        Me.cboLeaveGroup20.AssociateLabel = Nothing
        Me.cboLeaveGroup20.AssociateLabelAutoSize = False
        Me.cboLeaveGroup20.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup20.AssociateLabelPadding = 0
        Me.cboLeaveGroup20.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup20.AssociateLabelText = Nothing
        Me.cboLeaveGroup20.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup20.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup20.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup20.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup20.Editable = True
        Me.cboLeaveGroup20.FormattingEnabled = True
        Me.cboLeaveGroup20.GrowOnGotFocus = False
        Me.cboLeaveGroup20.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup20.HasAssociateLabel = False
        Me.cboLeaveGroup20.IsMasterFile = False
        Me.cboLeaveGroup20.Location = New System.Drawing.Point(362, 265)
        Me.cboLeaveGroup20.Name = "cboLeaveGroup20"
        Me.cboLeaveGroup20.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup20.TabIndex = 19
        '
        'TeltanorLabel17
        '
        Me.TeltanorLabel17.AutoSize = True
        Me.TeltanorLabel17.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel17.BorderWidth = 1.3!
        Me.TeltanorLabel17.Location = New System.Drawing.Point(332, 268)
        Me.TeltanorLabel17.Name = "TeltanorLabel17"
        Me.TeltanorLabel17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel17.TabIndex = 312
        Me.TeltanorLabel17.Text = "20:"
        Me.TeltanorLabel17.WillDrawBorder = True
        '
        'cboLeaveGroup19
        '
        Me.cboLeaveGroup19.AssociateLabel = Nothing
        Me.cboLeaveGroup19.AssociateLabelAutoSize = False
        Me.cboLeaveGroup19.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup19.AssociateLabelPadding = 0
        Me.cboLeaveGroup19.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup19.AssociateLabelText = Nothing
        Me.cboLeaveGroup19.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup19.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup19.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup19.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup19.Editable = True
        Me.cboLeaveGroup19.FormattingEnabled = True
        Me.cboLeaveGroup19.GrowOnGotFocus = False
        Me.cboLeaveGroup19.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup19.HasAssociateLabel = False
        Me.cboLeaveGroup19.IsMasterFile = False
        Me.cboLeaveGroup19.Location = New System.Drawing.Point(52, 262)
        Me.cboLeaveGroup19.Name = "cboLeaveGroup19"
        Me.cboLeaveGroup19.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup19.TabIndex = 18
        '
        'TeltanorLabel18
        '
        Me.TeltanorLabel18.AutoSize = True
        Me.TeltanorLabel18.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel18.BorderWidth = 1.3!
        Me.TeltanorLabel18.Location = New System.Drawing.Point(22, 265)
        Me.TeltanorLabel18.Name = "TeltanorLabel18"
        Me.TeltanorLabel18.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel18.TabIndex = 310
        Me.TeltanorLabel18.Text = "19:"
        Me.TeltanorLabel18.WillDrawBorder = True
        '
        'cboLeaveGroup18
        '
        Me.cboLeaveGroup18.AssociateLabel = Nothing
        Me.cboLeaveGroup18.AssociateLabelAutoSize = False
        Me.cboLeaveGroup18.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup18.AssociateLabelPadding = 0
        Me.cboLeaveGroup18.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup18.AssociateLabelText = Nothing
        Me.cboLeaveGroup18.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup18.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup18.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup18.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup18.Editable = True
        Me.cboLeaveGroup18.FormattingEnabled = True
        Me.cboLeaveGroup18.GrowOnGotFocus = False
        Me.cboLeaveGroup18.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup18.HasAssociateLabel = False
        Me.cboLeaveGroup18.IsMasterFile = False
        Me.cboLeaveGroup18.Location = New System.Drawing.Point(360, 238)
        Me.cboLeaveGroup18.Name = "cboLeaveGroup18"
        Me.cboLeaveGroup18.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup18.TabIndex = 17
        '
        'TeltanorLabel19
        '
        Me.TeltanorLabel19.AutoSize = True
        Me.TeltanorLabel19.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel19.BorderWidth = 1.3!
        Me.TeltanorLabel19.Location = New System.Drawing.Point(330, 241)
        Me.TeltanorLabel19.Name = "TeltanorLabel19"
        Me.TeltanorLabel19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel19.TabIndex = 308
        Me.TeltanorLabel19.Text = "18:"
        Me.TeltanorLabel19.WillDrawBorder = True
        '
        'cboLeaveGroup17
        '
        Me.cboLeaveGroup17.AssociateLabel = Nothing
        Me.cboLeaveGroup17.AssociateLabelAutoSize = False
        Me.cboLeaveGroup17.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup17.AssociateLabelPadding = 0
        Me.cboLeaveGroup17.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup17.AssociateLabelText = Nothing
        Me.cboLeaveGroup17.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup17.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup17.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup17.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup17.Editable = True
        Me.cboLeaveGroup17.FormattingEnabled = True
        Me.cboLeaveGroup17.GrowOnGotFocus = False
        Me.cboLeaveGroup17.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup17.HasAssociateLabel = False
        Me.cboLeaveGroup17.IsMasterFile = False
        Me.cboLeaveGroup17.Location = New System.Drawing.Point(50, 235)
        Me.cboLeaveGroup17.Name = "cboLeaveGroup17"
        Me.cboLeaveGroup17.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup17.TabIndex = 16
        '
        'TeltanorLabel20
        '
        Me.TeltanorLabel20.AutoSize = True
        Me.TeltanorLabel20.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel20.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel20.BorderWidth = 1.3!
        Me.TeltanorLabel20.Location = New System.Drawing.Point(22, 238)
        Me.TeltanorLabel20.Name = "TeltanorLabel20"
        Me.TeltanorLabel20.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel20.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel20.TabIndex = 306
        Me.TeltanorLabel20.Text = "17:"
        Me.TeltanorLabel20.WillDrawBorder = True
        '
        'cboLeaveGroup16
        '
        Me.cboLeaveGroup16.AssociateLabel = Nothing
        Me.cboLeaveGroup16.AssociateLabelAutoSize = False
        Me.cboLeaveGroup16.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup16.AssociateLabelPadding = 0
        Me.cboLeaveGroup16.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup16.AssociateLabelText = Nothing
        Me.cboLeaveGroup16.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup16.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup16.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup16.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup16.Editable = True
        Me.cboLeaveGroup16.FormattingEnabled = True
        Me.cboLeaveGroup16.GrowOnGotFocus = False
        Me.cboLeaveGroup16.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup16.HasAssociateLabel = False
        Me.cboLeaveGroup16.IsMasterFile = False
        Me.cboLeaveGroup16.Location = New System.Drawing.Point(360, 211)
        Me.cboLeaveGroup16.Name = "cboLeaveGroup16"
        Me.cboLeaveGroup16.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup16.TabIndex = 15
        '
        'TeltanorLabel21
        '
        Me.TeltanorLabel21.AutoSize = True
        Me.TeltanorLabel21.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel21.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel21.BorderWidth = 1.3!
        Me.TeltanorLabel21.Location = New System.Drawing.Point(330, 214)
        Me.TeltanorLabel21.Name = "TeltanorLabel21"
        Me.TeltanorLabel21.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel21.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel21.TabIndex = 304
        Me.TeltanorLabel21.Text = "16:"
        Me.TeltanorLabel21.WillDrawBorder = True
        '
        'cboLeaveGroup15
        '
        Me.cboLeaveGroup15.AssociateLabel = Nothing
        Me.cboLeaveGroup15.AssociateLabelAutoSize = False
        Me.cboLeaveGroup15.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup15.AssociateLabelPadding = 0
        Me.cboLeaveGroup15.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup15.AssociateLabelText = Nothing
        Me.cboLeaveGroup15.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup15.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup15.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup15.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup15.Editable = True
        Me.cboLeaveGroup15.FormattingEnabled = True
        Me.cboLeaveGroup15.GrowOnGotFocus = False
        Me.cboLeaveGroup15.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup15.HasAssociateLabel = False
        Me.cboLeaveGroup15.IsMasterFile = False
        Me.cboLeaveGroup15.Location = New System.Drawing.Point(50, 208)
        Me.cboLeaveGroup15.Name = "cboLeaveGroup15"
        Me.cboLeaveGroup15.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup15.TabIndex = 14
        '
        'TeltanorLabel22
        '
        Me.TeltanorLabel22.AutoSize = True
        Me.TeltanorLabel22.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel22.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel22.BorderWidth = 1.3!
        Me.TeltanorLabel22.Location = New System.Drawing.Point(22, 211)
        Me.TeltanorLabel22.Name = "TeltanorLabel22"
        Me.TeltanorLabel22.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel22.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel22.TabIndex = 302
        Me.TeltanorLabel22.Text = "15:"
        Me.TeltanorLabel22.WillDrawBorder = True
        '
        'cboLeaveGroup14
        '
        Me.cboLeaveGroup14.AssociateLabel = Nothing
        Me.cboLeaveGroup14.AssociateLabelAutoSize = False
        Me.cboLeaveGroup14.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup14.AssociateLabelPadding = 0
        Me.cboLeaveGroup14.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup14.AssociateLabelText = Nothing
        Me.cboLeaveGroup14.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup14.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup14.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup14.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup14.Editable = True
        Me.cboLeaveGroup14.FormattingEnabled = True
        Me.cboLeaveGroup14.GrowOnGotFocus = False
        Me.cboLeaveGroup14.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup14.HasAssociateLabel = False
        Me.cboLeaveGroup14.IsMasterFile = False
        Me.cboLeaveGroup14.Location = New System.Drawing.Point(360, 184)
        Me.cboLeaveGroup14.Name = "cboLeaveGroup14"
        Me.cboLeaveGroup14.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup14.TabIndex = 13
        '
        'TeltanorLabel23
        '
        Me.TeltanorLabel23.AutoSize = True
        Me.TeltanorLabel23.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel23.BorderWidth = 1.3!
        Me.TeltanorLabel23.Location = New System.Drawing.Point(330, 187)
        Me.TeltanorLabel23.Name = "TeltanorLabel23"
        Me.TeltanorLabel23.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel23.TabIndex = 300
        Me.TeltanorLabel23.Text = "14:"
        Me.TeltanorLabel23.WillDrawBorder = True
        '
        'cboLeaveGroup13
        '
        Me.cboLeaveGroup13.AssociateLabel = Nothing
        Me.cboLeaveGroup13.AssociateLabelAutoSize = False
        Me.cboLeaveGroup13.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup13.AssociateLabelPadding = 0
        Me.cboLeaveGroup13.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup13.AssociateLabelText = Nothing
        Me.cboLeaveGroup13.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup13.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup13.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup13.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup13.Editable = True
        Me.cboLeaveGroup13.FormattingEnabled = True
        Me.cboLeaveGroup13.GrowOnGotFocus = False
        Me.cboLeaveGroup13.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup13.HasAssociateLabel = False
        Me.cboLeaveGroup13.IsMasterFile = False
        Me.cboLeaveGroup13.Location = New System.Drawing.Point(50, 181)
        Me.cboLeaveGroup13.Name = "cboLeaveGroup13"
        Me.cboLeaveGroup13.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup13.TabIndex = 12
        '
        'TeltanorLabel24
        '
        Me.TeltanorLabel24.AutoSize = True
        Me.TeltanorLabel24.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel24.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel24.BorderWidth = 1.3!
        Me.TeltanorLabel24.Location = New System.Drawing.Point(22, 184)
        Me.TeltanorLabel24.Name = "TeltanorLabel24"
        Me.TeltanorLabel24.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel24.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel24.TabIndex = 298
        Me.TeltanorLabel24.Text = "13:"
        Me.TeltanorLabel24.WillDrawBorder = True
        '
        'cboLeaveGroup12
        '
        Me.cboLeaveGroup12.AssociateLabel = Nothing
        Me.cboLeaveGroup12.AssociateLabelAutoSize = False
        Me.cboLeaveGroup12.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup12.AssociateLabelPadding = 0
        Me.cboLeaveGroup12.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup12.AssociateLabelText = Nothing
        Me.cboLeaveGroup12.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup12.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup12.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup12.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup12.Editable = True
        Me.cboLeaveGroup12.FormattingEnabled = True
        Me.cboLeaveGroup12.GrowOnGotFocus = False
        Me.cboLeaveGroup12.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup12.HasAssociateLabel = False
        Me.cboLeaveGroup12.IsMasterFile = False
        Me.cboLeaveGroup12.Location = New System.Drawing.Point(360, 157)
        Me.cboLeaveGroup12.Name = "cboLeaveGroup12"
        Me.cboLeaveGroup12.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup12.TabIndex = 11
        '
        'TeltanorLabel25
        '
        Me.TeltanorLabel25.AutoSize = True
        Me.TeltanorLabel25.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel25.BorderWidth = 1.3!
        Me.TeltanorLabel25.Location = New System.Drawing.Point(330, 160)
        Me.TeltanorLabel25.Name = "TeltanorLabel25"
        Me.TeltanorLabel25.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel25.TabIndex = 296
        Me.TeltanorLabel25.Text = "12:"
        Me.TeltanorLabel25.WillDrawBorder = True
        '
        'cboLeaveGroup11
        '
        Me.cboLeaveGroup11.AssociateLabel = Nothing
        Me.cboLeaveGroup11.AssociateLabelAutoSize = False
        Me.cboLeaveGroup11.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup11.AssociateLabelPadding = 0
        Me.cboLeaveGroup11.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup11.AssociateLabelText = Nothing
        Me.cboLeaveGroup11.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup11.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup11.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup11.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup11.Editable = True
        Me.cboLeaveGroup11.FormattingEnabled = True
        Me.cboLeaveGroup11.GrowOnGotFocus = False
        Me.cboLeaveGroup11.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup11.HasAssociateLabel = False
        Me.cboLeaveGroup11.IsMasterFile = False
        Me.cboLeaveGroup11.Location = New System.Drawing.Point(50, 154)
        Me.cboLeaveGroup11.Name = "cboLeaveGroup11"
        Me.cboLeaveGroup11.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup11.TabIndex = 10
        '
        'TeltanorLabel26
        '
        Me.TeltanorLabel26.AutoSize = True
        Me.TeltanorLabel26.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel26.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel26.BorderWidth = 1.3!
        Me.TeltanorLabel26.Location = New System.Drawing.Point(22, 157)
        Me.TeltanorLabel26.Name = "TeltanorLabel26"
        Me.TeltanorLabel26.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel26.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel26.TabIndex = 294
        Me.TeltanorLabel26.Text = "11:"
        Me.TeltanorLabel26.WillDrawBorder = True
        '
        'cboLeaveGroup10
        '
        Me.cboLeaveGroup10.AssociateLabel = Nothing
        Me.cboLeaveGroup10.AssociateLabelAutoSize = False
        Me.cboLeaveGroup10.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup10.AssociateLabelPadding = 0
        Me.cboLeaveGroup10.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup10.AssociateLabelText = Nothing
        Me.cboLeaveGroup10.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup10.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup10.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup10.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup10.Editable = True
        Me.cboLeaveGroup10.FormattingEnabled = True
        Me.cboLeaveGroup10.GrowOnGotFocus = False
        Me.cboLeaveGroup10.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup10.HasAssociateLabel = False
        Me.cboLeaveGroup10.IsMasterFile = False
        Me.cboLeaveGroup10.Location = New System.Drawing.Point(362, 130)
        Me.cboLeaveGroup10.Name = "cboLeaveGroup10"
        Me.cboLeaveGroup10.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup10.TabIndex = 9
        '
        'TeltanorLabel15
        '
        Me.TeltanorLabel15.AutoSize = True
        Me.TeltanorLabel15.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel15.BorderWidth = 1.3!
        Me.TeltanorLabel15.Location = New System.Drawing.Point(332, 133)
        Me.TeltanorLabel15.Name = "TeltanorLabel15"
        Me.TeltanorLabel15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel15.TabIndex = 292
        Me.TeltanorLabel15.Text = "10:"
        Me.TeltanorLabel15.WillDrawBorder = True
        '
        'cboLeaveGroup9
        '
        Me.cboLeaveGroup9.AssociateLabel = Nothing
        Me.cboLeaveGroup9.AssociateLabelAutoSize = False
        Me.cboLeaveGroup9.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup9.AssociateLabelPadding = 0
        Me.cboLeaveGroup9.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup9.AssociateLabelText = Nothing
        Me.cboLeaveGroup9.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup9.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup9.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup9.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup9.Editable = True
        Me.cboLeaveGroup9.FormattingEnabled = True
        Me.cboLeaveGroup9.GrowOnGotFocus = False
        Me.cboLeaveGroup9.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup9.HasAssociateLabel = False
        Me.cboLeaveGroup9.IsMasterFile = False
        Me.cboLeaveGroup9.Location = New System.Drawing.Point(52, 127)
        Me.cboLeaveGroup9.Name = "cboLeaveGroup9"
        Me.cboLeaveGroup9.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup9.TabIndex = 8
        '
        'TeltanorLabel16
        '
        Me.TeltanorLabel16.AutoSize = True
        Me.TeltanorLabel16.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel16.BorderWidth = 1.3!
        Me.TeltanorLabel16.Location = New System.Drawing.Point(28, 130)
        Me.TeltanorLabel16.Name = "TeltanorLabel16"
        Me.TeltanorLabel16.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel16.TabIndex = 290
        Me.TeltanorLabel16.Text = "9:"
        Me.TeltanorLabel16.WillDrawBorder = True
        '
        'cboLeaveGroup8
        '
        Me.cboLeaveGroup8.AssociateLabel = Nothing
        Me.cboLeaveGroup8.AssociateLabelAutoSize = False
        Me.cboLeaveGroup8.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup8.AssociateLabelPadding = 0
        Me.cboLeaveGroup8.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup8.AssociateLabelText = Nothing
        Me.cboLeaveGroup8.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup8.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup8.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup8.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup8.Editable = True
        Me.cboLeaveGroup8.FormattingEnabled = True
        Me.cboLeaveGroup8.GrowOnGotFocus = False
        Me.cboLeaveGroup8.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup8.HasAssociateLabel = False
        Me.cboLeaveGroup8.IsMasterFile = False
        Me.cboLeaveGroup8.Location = New System.Drawing.Point(360, 103)
        Me.cboLeaveGroup8.Name = "cboLeaveGroup8"
        Me.cboLeaveGroup8.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup8.TabIndex = 7
        '
        'TeltanorLabel13
        '
        Me.TeltanorLabel13.AutoSize = True
        Me.TeltanorLabel13.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel13.BorderWidth = 1.3!
        Me.TeltanorLabel13.Location = New System.Drawing.Point(338, 106)
        Me.TeltanorLabel13.Name = "TeltanorLabel13"
        Me.TeltanorLabel13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel13.TabIndex = 288
        Me.TeltanorLabel13.Text = "8:"
        Me.TeltanorLabel13.WillDrawBorder = True
        '
        'cboLeaveGroup7
        '
        Me.cboLeaveGroup7.AssociateLabel = Nothing
        Me.cboLeaveGroup7.AssociateLabelAutoSize = False
        Me.cboLeaveGroup7.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup7.AssociateLabelPadding = 0
        Me.cboLeaveGroup7.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup7.AssociateLabelText = Nothing
        Me.cboLeaveGroup7.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup7.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup7.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup7.Editable = True
        Me.cboLeaveGroup7.FormattingEnabled = True
        Me.cboLeaveGroup7.GrowOnGotFocus = False
        Me.cboLeaveGroup7.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup7.HasAssociateLabel = False
        Me.cboLeaveGroup7.IsMasterFile = False
        Me.cboLeaveGroup7.Location = New System.Drawing.Point(50, 100)
        Me.cboLeaveGroup7.Name = "cboLeaveGroup7"
        Me.cboLeaveGroup7.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup7.TabIndex = 6
        '
        'TeltanorLabel14
        '
        Me.TeltanorLabel14.AutoSize = True
        Me.TeltanorLabel14.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel14.BorderWidth = 1.3!
        Me.TeltanorLabel14.Location = New System.Drawing.Point(28, 103)
        Me.TeltanorLabel14.Name = "TeltanorLabel14"
        Me.TeltanorLabel14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel14.TabIndex = 286
        Me.TeltanorLabel14.Text = "7:"
        Me.TeltanorLabel14.WillDrawBorder = True
        '
        'cboLeaveGroup6
        '
        Me.cboLeaveGroup6.AssociateLabel = Nothing
        Me.cboLeaveGroup6.AssociateLabelAutoSize = False
        Me.cboLeaveGroup6.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup6.AssociateLabelPadding = 0
        Me.cboLeaveGroup6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup6.AssociateLabelText = Nothing
        Me.cboLeaveGroup6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup6.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup6.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup6.Editable = True
        Me.cboLeaveGroup6.FormattingEnabled = True
        Me.cboLeaveGroup6.GrowOnGotFocus = False
        Me.cboLeaveGroup6.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup6.HasAssociateLabel = False
        Me.cboLeaveGroup6.IsMasterFile = False
        Me.cboLeaveGroup6.Location = New System.Drawing.Point(360, 76)
        Me.cboLeaveGroup6.Name = "cboLeaveGroup6"
        Me.cboLeaveGroup6.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup6.TabIndex = 5
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.AutoSize = True
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(338, 79)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel11.TabIndex = 284
        Me.TeltanorLabel11.Text = "6:"
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'cboLeaveGroup5
        '
        Me.cboLeaveGroup5.AssociateLabel = Nothing
        Me.cboLeaveGroup5.AssociateLabelAutoSize = False
        Me.cboLeaveGroup5.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup5.AssociateLabelPadding = 0
        Me.cboLeaveGroup5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup5.AssociateLabelText = Nothing
        Me.cboLeaveGroup5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup5.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup5.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup5.Editable = True
        Me.cboLeaveGroup5.FormattingEnabled = True
        Me.cboLeaveGroup5.GrowOnGotFocus = False
        Me.cboLeaveGroup5.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup5.HasAssociateLabel = False
        Me.cboLeaveGroup5.IsMasterFile = False
        Me.cboLeaveGroup5.Location = New System.Drawing.Point(50, 73)
        Me.cboLeaveGroup5.Name = "cboLeaveGroup5"
        Me.cboLeaveGroup5.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup5.TabIndex = 4
        '
        'TeltanorLabel12
        '
        Me.TeltanorLabel12.AutoSize = True
        Me.TeltanorLabel12.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel12.BorderWidth = 1.3!
        Me.TeltanorLabel12.Location = New System.Drawing.Point(28, 76)
        Me.TeltanorLabel12.Name = "TeltanorLabel12"
        Me.TeltanorLabel12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel12.TabIndex = 282
        Me.TeltanorLabel12.Text = "5:"
        Me.TeltanorLabel12.WillDrawBorder = True
        '
        'cboLeaveGroup4
        '
        Me.cboLeaveGroup4.AssociateLabel = Nothing
        Me.cboLeaveGroup4.AssociateLabelAutoSize = False
        Me.cboLeaveGroup4.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup4.AssociateLabelPadding = 0
        Me.cboLeaveGroup4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup4.AssociateLabelText = Nothing
        Me.cboLeaveGroup4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup4.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup4.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup4.Editable = True
        Me.cboLeaveGroup4.FormattingEnabled = True
        Me.cboLeaveGroup4.GrowOnGotFocus = False
        Me.cboLeaveGroup4.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup4.HasAssociateLabel = False
        Me.cboLeaveGroup4.IsMasterFile = False
        Me.cboLeaveGroup4.Location = New System.Drawing.Point(360, 49)
        Me.cboLeaveGroup4.Name = "cboLeaveGroup4"
        Me.cboLeaveGroup4.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup4.TabIndex = 3
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(338, 52)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel9.TabIndex = 280
        Me.TeltanorLabel9.Text = "4:"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'cboLeaveGroup3
        '
        Me.cboLeaveGroup3.AssociateLabel = Nothing
        Me.cboLeaveGroup3.AssociateLabelAutoSize = False
        Me.cboLeaveGroup3.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup3.AssociateLabelPadding = 0
        Me.cboLeaveGroup3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup3.AssociateLabelText = Nothing
        Me.cboLeaveGroup3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup3.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup3.Editable = True
        Me.cboLeaveGroup3.FormattingEnabled = True
        Me.cboLeaveGroup3.GrowOnGotFocus = False
        Me.cboLeaveGroup3.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup3.HasAssociateLabel = False
        Me.cboLeaveGroup3.IsMasterFile = False
        Me.cboLeaveGroup3.Location = New System.Drawing.Point(50, 46)
        Me.cboLeaveGroup3.Name = "cboLeaveGroup3"
        Me.cboLeaveGroup3.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup3.TabIndex = 2
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(28, 49)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel10.TabIndex = 278
        Me.TeltanorLabel10.Text = "3:"
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'cboLeaveGroup2
        '
        Me.cboLeaveGroup2.AssociateLabel = Nothing
        Me.cboLeaveGroup2.AssociateLabelAutoSize = False
        Me.cboLeaveGroup2.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup2.AssociateLabelPadding = 0
        Me.cboLeaveGroup2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup2.AssociateLabelText = Nothing
        Me.cboLeaveGroup2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup2.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup2.Editable = True
        Me.cboLeaveGroup2.FormattingEnabled = True
        Me.cboLeaveGroup2.GrowOnGotFocus = False
        Me.cboLeaveGroup2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup2.HasAssociateLabel = False
        Me.cboLeaveGroup2.IsMasterFile = False
        Me.cboLeaveGroup2.Location = New System.Drawing.Point(360, 22)
        Me.cboLeaveGroup2.Name = "cboLeaveGroup2"
        Me.cboLeaveGroup2.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup2.TabIndex = 1
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(338, 25)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel8.TabIndex = 276
        Me.TeltanorLabel8.Text = "2:"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'cboLeaveGroup1
        '
        Me.cboLeaveGroup1.AssociateLabel = Nothing
        Me.cboLeaveGroup1.AssociateLabelAutoSize = False
        Me.cboLeaveGroup1.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroup1.AssociateLabelPadding = 0
        Me.cboLeaveGroup1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.cboLeaveGroup1.AssociateLabelText = Nothing
        Me.cboLeaveGroup1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroup1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroup1.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroup1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroup1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroup1.Editable = True
        Me.cboLeaveGroup1.FormattingEnabled = True
        Me.cboLeaveGroup1.GrowOnGotFocus = False
        Me.cboLeaveGroup1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboLeaveGroup1.HasAssociateLabel = False
        Me.cboLeaveGroup1.IsMasterFile = False
        Me.cboLeaveGroup1.Location = New System.Drawing.Point(50, 19)
        Me.cboLeaveGroup1.Name = "cboLeaveGroup1"
        Me.cboLeaveGroup1.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroup1.TabIndex = 0
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(28, 22)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel7.TabIndex = 274
        Me.TeltanorLabel7.Text = "1:"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'qchk1
        '
        Me.qchk1.AutoSize = True
        Me.qchk1.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.qchk1.Location = New System.Drawing.Point(279, 552)
        Me.qchk1.Name = "qchk1"
        Me.qchk1.Size = New System.Drawing.Size(16, 31)
        Me.qchk1.TabIndex = 5
        Me.qchk1.Text = "J"
        Me.qchk1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.qchk1.UseVisualStyleBackColor = True
        '
        'qchk2
        '
        Me.qchk2.AutoSize = True
        Me.qchk2.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.qchk2.Location = New System.Drawing.Point(301, 552)
        Me.qchk2.Name = "qchk2"
        Me.qchk2.Size = New System.Drawing.Size(18, 31)
        Me.qchk2.TabIndex = 6
        Me.qchk2.Text = "A"
        Me.qchk2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.qchk2.UseVisualStyleBackColor = True
        '
        'qchk4
        '
        Me.qchk4.AutoSize = True
        Me.qchk4.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.qchk4.Location = New System.Drawing.Point(345, 552)
        Me.qchk4.Name = "qchk4"
        Me.qchk4.Size = New System.Drawing.Size(19, 31)
        Me.qchk4.TabIndex = 8
        Me.qchk4.Text = "O"
        Me.qchk4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.qchk4.UseVisualStyleBackColor = True
        '
        'qchk3
        '
        Me.qchk3.AutoSize = True
        Me.qchk3.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.qchk3.Location = New System.Drawing.Point(323, 552)
        Me.qchk3.Name = "qchk3"
        Me.qchk3.Size = New System.Drawing.Size(18, 31)
        Me.qchk3.TabIndex = 7
        Me.qchk3.Text = "S"
        Me.qchk3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.qchk3.UseVisualStyleBackColor = True
        '
        'qchk8
        '
        Me.qchk8.AutoSize = True
        Me.qchk8.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.qchk8.Location = New System.Drawing.Point(433, 552)
        Me.qchk8.Name = "qchk8"
        Me.qchk8.Size = New System.Drawing.Size(17, 31)
        Me.qchk8.TabIndex = 12
        Me.qchk8.Text = "F"
        Me.qchk8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.qchk8.UseVisualStyleBackColor = True
        '
        'qchk7
        '
        Me.qchk7.AutoSize = True
        Me.qchk7.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.qchk7.Location = New System.Drawing.Point(411, 552)
        Me.qchk7.Name = "qchk7"
        Me.qchk7.Size = New System.Drawing.Size(16, 31)
        Me.qchk7.TabIndex = 11
        Me.qchk7.Text = "J"
        Me.qchk7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.qchk7.UseVisualStyleBackColor = True
        '
        'qchk6
        '
        Me.qchk6.AutoSize = True
        Me.qchk6.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.qchk6.Location = New System.Drawing.Point(389, 552)
        Me.qchk6.Name = "qchk6"
        Me.qchk6.Size = New System.Drawing.Size(19, 31)
        Me.qchk6.TabIndex = 10
        Me.qchk6.Text = "D"
        Me.qchk6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.qchk6.UseVisualStyleBackColor = True
        '
        'qchk5
        '
        Me.qchk5.AutoSize = True
        Me.qchk5.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.qchk5.Location = New System.Drawing.Point(367, 552)
        Me.qchk5.Name = "qchk5"
        Me.qchk5.Size = New System.Drawing.Size(19, 31)
        Me.qchk5.TabIndex = 9
        Me.qchk5.Text = "N"
        Me.qchk5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.qchk5.UseVisualStyleBackColor = True
        '
        'qchk12
        '
        Me.qchk12.AutoSize = True
        Me.qchk12.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.qchk12.Location = New System.Drawing.Point(521, 552)
        Me.qchk12.Name = "qchk12"
        Me.qchk12.Size = New System.Drawing.Size(16, 31)
        Me.qchk12.TabIndex = 16
        Me.qchk12.Text = "J"
        Me.qchk12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.qchk12.UseVisualStyleBackColor = True
        '
        'qchk11
        '
        Me.qchk11.AutoSize = True
        Me.qchk11.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.qchk11.Location = New System.Drawing.Point(499, 552)
        Me.qchk11.Name = "qchk11"
        Me.qchk11.Size = New System.Drawing.Size(20, 31)
        Me.qchk11.TabIndex = 15
        Me.qchk11.Text = "M"
        Me.qchk11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.qchk11.UseVisualStyleBackColor = True
        '
        'qchk10
        '
        Me.qchk10.AutoSize = True
        Me.qchk10.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.qchk10.Location = New System.Drawing.Point(477, 552)
        Me.qchk10.Name = "qchk10"
        Me.qchk10.Size = New System.Drawing.Size(18, 31)
        Me.qchk10.TabIndex = 14
        Me.qchk10.Text = "A"
        Me.qchk10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.qchk10.UseVisualStyleBackColor = True
        '
        'qchk9
        '
        Me.qchk9.AutoSize = True
        Me.qchk9.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.qchk9.Location = New System.Drawing.Point(455, 552)
        Me.qchk9.Name = "qchk9"
        Me.qchk9.Size = New System.Drawing.Size(20, 31)
        Me.qchk9.TabIndex = 13
        Me.qchk9.Text = "M"
        Me.qchk9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.qchk9.UseVisualStyleBackColor = True
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(214, 570)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(59, 13)
        Me.TeltanorLabel6.TabIndex = 296
        Me.TeltanorLabel6.Text = "Accrue for:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'frmASMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 626)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.qchk12)
        Me.Controls.Add(Me.qchk11)
        Me.Controls.Add(Me.qchk10)
        Me.Controls.Add(Me.qchk9)
        Me.Controls.Add(Me.qchk8)
        Me.Controls.Add(Me.qchk7)
        Me.Controls.Add(Me.qchk6)
        Me.Controls.Add(Me.qchk5)
        Me.Controls.Add(Me.qchk4)
        Me.Controls.Add(Me.qchk3)
        Me.Controls.Add(Me.qchk2)
        Me.Controls.Add(Me.qchk1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblRollCode)
        Me.Controls.Add(Me.cboRollCode)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.cboCopyFrom)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.TeltanorLabel41)
        Me.Controls.Add(Me.qtxtAbbr)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Name = "frmASMF"
        Me.Text = "frmASMF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
