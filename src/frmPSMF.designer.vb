Partial Class frmPSMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAddLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdvanceDates = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.tsbImport = New System.Windows.Forms.ToolStripButton()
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
        Me.txtPaySchedule = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtFY = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtName = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.grpBox1 = New System.Windows.Forms.GroupBox()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.rbSupplemental = New System.Windows.Forms.RadioButton()
        Me.rbRegular = New System.Windows.Forms.RadioButton()
        Me.qcmbCycle = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkCycle = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbPayback = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbDefPay = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qgrdPayrolls = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.qcmdRemoveLine = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.qcmdAddLine = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.qcmdDown = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.qcmdUp = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.qcmbExpectedPayPeriod = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.grpBox1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.qgrdPayrolls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(891, 24)
        Me.MenuStrip1.TabIndex = 257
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
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.ToolStripSeparator6, Me.mnuDelete, Me.ToolStripSeparator7, Me.mnuAddLine, Me.mnuDeleteLine, Me.mnuImport, Me.mnuAdvanceDates, Me.ToolStripSeparator4, Me.mnuFirst, Me.mnuPrevious, Me.mnuNext, Me.mnuLast, Me.ToolStripSeparator5, Me.mnuClear, Me.ToolStripSeparator8, Me.mnuPrintScreen})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "Options"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuSave.Size = New System.Drawing.Size(210, 22)
        Me.mnuSave.Text = "Save"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(207, 6)
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuDelete.Size = New System.Drawing.Size(210, 22)
        Me.mnuDelete.Text = "Delete Record"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(207, 6)
        '
        'mnuAddLine
        '
        Me.mnuAddLine.Name = "mnuAddLine"
        Me.mnuAddLine.Size = New System.Drawing.Size(210, 22)
        Me.mnuAddLine.Text = "Add Line"
        '
        'mnuDeleteLine
        '
        Me.mnuDeleteLine.Name = "mnuDeleteLine"
        Me.mnuDeleteLine.Size = New System.Drawing.Size(210, 22)
        Me.mnuDeleteLine.Text = "Delete Line"
        '
        'mnuImport
        '
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Size = New System.Drawing.Size(210, 22)
        Me.mnuImport.Text = "Import Pay Schedule Data"
        '
        'mnuAdvanceDates
        '
        Me.mnuAdvanceDates.Name = "mnuAdvanceDates"
        Me.mnuAdvanceDates.Size = New System.Drawing.Size(210, 22)
        Me.mnuAdvanceDates.Text = "Advance Dates"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(207, 6)
        '
        'mnuFirst
        '
        Me.mnuFirst.Name = "mnuFirst"
        Me.mnuFirst.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuFirst.Size = New System.Drawing.Size(210, 22)
        Me.mnuFirst.Text = "First Code"
        '
        'mnuPrevious
        '
        Me.mnuPrevious.Name = "mnuPrevious"
        Me.mnuPrevious.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuPrevious.Size = New System.Drawing.Size(210, 22)
        Me.mnuPrevious.Text = "Previous Code"
        '
        'mnuNext
        '
        Me.mnuNext.Name = "mnuNext"
        Me.mnuNext.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuNext.Size = New System.Drawing.Size(210, 22)
        Me.mnuNext.Text = "Next Code"
        '
        'mnuLast
        '
        Me.mnuLast.Name = "mnuLast"
        Me.mnuLast.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuLast.Size = New System.Drawing.Size(210, 22)
        Me.mnuLast.Text = "Last Code"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(207, 6)
        '
        'mnuClear
        '
        Me.mnuClear.Name = "mnuClear"
        Me.mnuClear.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuClear.Size = New System.Drawing.Size(210, 22)
        Me.mnuClear.Text = "Clear Data"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(207, 6)
        '
        'mnuPrintScreen
        '
        Me.mnuPrintScreen.Name = "mnuPrintScreen"
        Me.mnuPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuPrintScreen.Size = New System.Drawing.Size(210, 22)
        Me.mnuPrintScreen.Text = "Print Screen"
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbExit, Me.tsbClear, Me.ToolStripSeparator3, Me.tsbDelete, Me.tsbImport, Me.ToolStripSeparator1, Me.tsbFirst, Me.tsbPrevious, Me.tsbNext, Me.tsbLast, Me.ToolStripSeparator2, Me.tsbPrintScreen})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(891, 25)
        Me.tsInfo.TabIndex = 258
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
        'tsbImport
        '
        Me.tsbImport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbImport.Name = "tsbImport"
        Me.tsbImport.Size = New System.Drawing.Size(23, 22)
        Me.tsbImport.Text = "Delete"
        Me.tsbImport.ToolTipText = "Delete [Ctrl+F8]"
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
        Me.ssStatus.Size = New System.Drawing.Size(891, 22)
        Me.ssStatus.TabIndex = 259
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(813, 17)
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
        Me.cboSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.North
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
        Me.cboSiblings.Location = New System.Drawing.Point(267, 110)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(279, 21)
        Me.cboSiblings.TabIndex = 265
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(147, 113)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(114, 13)
        Me.lblSiblings.TabIndex = 266
        Me.lblSiblings.Text = "Pay Schedules Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(89, 179)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(109, 13)
        Me.TeltanorLabel1.TabIndex = 272
        Me.TeltanorLabel1.Text = "Pay Schedules Code:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'txtPaySchedule
        '
        Me.txtPaySchedule.AllowNegativeNumbers = False
        Me.txtPaySchedule.AssociateLabel = Nothing
        Me.txtPaySchedule.AssociateLabelAutoSize = False
        Me.txtPaySchedule.AssociateLabelHighlightOnFocus = False
        Me.txtPaySchedule.AssociateLabelPadding = 0
        Me.txtPaySchedule.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.North
        Me.txtPaySchedule.AssociateLabelText = Nothing
        Me.txtPaySchedule.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPaySchedule.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPaySchedule.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtPaySchedule.ChangeBackColorOnFocus = True
        Me.txtPaySchedule.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.txtPaySchedule.Editable = True
        Me.txtPaySchedule.EnforceLowerCase = False
        Me.txtPaySchedule.EnforceNormalCase = False
        Me.txtPaySchedule.EnforceUpperCase = False
        Me.txtPaySchedule.HasAssociateLabel = False
        Me.txtPaySchedule.Location = New System.Drawing.Point(204, 176)
        Me.txtPaySchedule.MaxLength = 6
        Me.txtPaySchedule.MoneyPrecision = 2
        Me.txtPaySchedule.Name = "txtPaySchedule"
        Me.txtPaySchedule.Size = New System.Drawing.Size(59, 20)
        Me.txtPaySchedule.StripTabsAndNewlinesFromClipboardText = False
        Me.txtPaySchedule.StripTabsFromClipboardText = True
        Me.txtPaySchedule.TabIndex = 270
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(136, 153)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(62, 13)
        Me.TeltanorLabel2.TabIndex = 271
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
        Me.txtFY.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.North
        Me.txtFY.AssociateLabelText = Nothing
        Me.txtFY.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFY.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFY.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtFY.ChangeBackColorOnFocus = True
        Me.txtFY.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.txtFY.Editable = True
        Me.txtFY.Enabled = False
        Me.txtFY.EnforceLowerCase = False
        Me.txtFY.EnforceNormalCase = False
        Me.txtFY.EnforceUpperCase = False
        Me.txtFY.HasAssociateLabel = False
        Me.txtFY.Location = New System.Drawing.Point(204, 150)
        Me.txtFY.MaxLength = 2
        Me.txtFY.MoneyPrecision = 2
        Me.txtFY.Name = "txtFY"
        Me.txtFY.Size = New System.Drawing.Size(20, 20)
        Me.txtFY.StripTabsAndNewlinesFromClipboardText = True
        Me.txtFY.StripTabsFromClipboardText = True
        Me.txtFY.TabIndex = 269
        Me.txtFY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(86, 205)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(112, 13)
        Me.TeltanorLabel3.TabIndex = 274
        Me.TeltanorLabel3.Text = "Pay Schedules Name:"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'txtName
        '
        Me.txtName.AllowNegativeNumbers = False
        Me.txtName.AssociateLabel = Nothing
        Me.txtName.AssociateLabelAutoSize = False
        Me.txtName.AssociateLabelHighlightOnFocus = False
        Me.txtName.AssociateLabelPadding = 0
        Me.txtName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.North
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
        Me.txtName.Location = New System.Drawing.Point(204, 202)
        Me.txtName.MaxLength = 30
        Me.txtName.MoneyPrecision = 2
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(279, 20)
        Me.txtName.StripTabsAndNewlinesFromClipboardText = False
        Me.txtName.StripTabsFromClipboardText = True
        Me.txtName.TabIndex = 273
        '
        'grpBox1
        '
        Me.grpBox1.Controls.Add(Me.TeltanorLabel5)
        Me.grpBox1.Controls.Add(Me.rbSupplemental)
        Me.grpBox1.Controls.Add(Me.rbRegular)
        Me.grpBox1.Controls.Add(Me.qcmbCycle)
        Me.grpBox1.Controls.Add(Me.TeltanorLabel4)
        Me.grpBox1.Controls.Add(Me.qchkCycle)
        Me.grpBox1.Location = New System.Drawing.Point(563, 110)
        Me.grpBox1.Name = "grpBox1"
        Me.grpBox1.Size = New System.Drawing.Size(298, 112)
        Me.grpBox1.TabIndex = 275
        Me.grpBox1.TabStop = False
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(43, 73)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel5.TabIndex = 276
        Me.TeltanorLabel5.Text = "Class:"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'rbSupplemental
        '
        Me.rbSupplemental.AutoSize = True
        Me.rbSupplemental.Location = New System.Drawing.Point(168, 71)
        Me.rbSupplemental.Name = "rbSupplemental"
        Me.rbSupplemental.Size = New System.Drawing.Size(89, 17)
        Me.rbSupplemental.TabIndex = 275
        Me.rbSupplemental.TabStop = True
        Me.rbSupplemental.Text = "Supplemental"
        Me.rbSupplemental.UseVisualStyleBackColor = True
        '
        'rbRegular
        '
        Me.rbRegular.AutoSize = True
        Me.rbRegular.Location = New System.Drawing.Point(84, 71)
        Me.rbRegular.Name = "rbRegular"
        Me.rbRegular.Size = New System.Drawing.Size(62, 17)
        Me.rbRegular.TabIndex = 274
        Me.rbRegular.TabStop = True
        Me.rbRegular.Text = "Regular"
        Me.rbRegular.UseVisualStyleBackColor = True
        '
        'qcmbCycle
        '
        Me.qcmbCycle.AssociateLabel = Nothing
        Me.qcmbCycle.AssociateLabelAutoSize = False
        Me.qcmbCycle.AssociateLabelHighlightOnFocus = False
        Me.qcmbCycle.AssociateLabelPadding = 0
        Me.qcmbCycle.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.North
        Me.qcmbCycle.AssociateLabelText = Nothing
        Me.qcmbCycle.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCycle.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCycle.BackColor = System.Drawing.Color.White
        Me.qcmbCycle.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCycle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCycle.Editable = True
        Me.qcmbCycle.FormattingEnabled = True
        Me.qcmbCycle.GrowOnGotFocus = False
        Me.qcmbCycle.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCycle.HasAssociateLabel = False
        Me.qcmbCycle.IsMasterFile = False
        Me.qcmbCycle.Location = New System.Drawing.Point(81, 19)
        Me.qcmbCycle.Name = "qcmbCycle"
        Me.qcmbCycle.Size = New System.Drawing.Size(154, 21)
        Me.qcmbCycle.TabIndex = 4
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(43, 22)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(36, 13)
        Me.TeltanorLabel4.TabIndex = 270
        Me.TeltanorLabel4.Text = "Cycle:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'qchkCycle
        '
        Me.qchkCycle.AutoSize = True
        Me.qchkCycle.Editable = True
        Me.qchkCycle.Location = New System.Drawing.Point(93, 46)
        Me.qchkCycle.Name = "qchkCycle"
        Me.qchkCycle.Size = New System.Drawing.Size(110, 17)
        Me.qchkCycle.TabIndex = 3
        Me.qchkCycle.Text = "Use Cycle for Tax"
        Me.qchkCycle.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkCycle.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel8)
        Me.GroupBox1.Controls.Add(Me.qcmbPayback)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel6)
        Me.GroupBox1.Controls.Add(Me.qcmbDefPay)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel7)
        Me.GroupBox1.Location = New System.Drawing.Point(38, 246)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(823, 56)
        Me.GroupBox1.TabIndex = 276
        Me.GroupBox1.TabStop = False
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(122, 22)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(48, 13)
        Me.TeltanorLabel8.TabIndex = 273
        Me.TeltanorLabel8.Text = "Def Pay:"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'qcmbPayback
        '
        Me.qcmbPayback.AssociateLabel = Nothing
        Me.qcmbPayback.AssociateLabelAutoSize = False
        Me.qcmbPayback.AssociateLabelHighlightOnFocus = False
        Me.qcmbPayback.AssociateLabelPadding = 0
        Me.qcmbPayback.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.North
        Me.qcmbPayback.AssociateLabelText = Nothing
        Me.qcmbPayback.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbPayback.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbPayback.BackColor = System.Drawing.Color.White
        Me.qcmbPayback.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbPayback.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbPayback.Editable = True
        Me.qcmbPayback.FormattingEnabled = True
        Me.qcmbPayback.GrowOnGotFocus = False
        Me.qcmbPayback.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbPayback.HasAssociateLabel = False
        Me.qcmbPayback.IsMasterFile = False
        Me.qcmbPayback.Location = New System.Drawing.Point(511, 19)
        Me.qcmbPayback.Name = "qcmbPayback"
        Me.qcmbPayback.Size = New System.Drawing.Size(252, 21)
        Me.qcmbPayback.TabIndex = 271
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(453, 22)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(52, 13)
        Me.TeltanorLabel6.TabIndex = 272
        Me.TeltanorLabel6.Text = "Payback:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'qcmbDefPay
        '
        Me.qcmbDefPay.AssociateLabel = Nothing
        Me.qcmbDefPay.AssociateLabelAutoSize = False
        Me.qcmbDefPay.AssociateLabelHighlightOnFocus = False
        Me.qcmbDefPay.AssociateLabelPadding = 0
        Me.qcmbDefPay.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.North
        Me.qcmbDefPay.AssociateLabelText = Nothing
        Me.qcmbDefPay.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbDefPay.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbDefPay.BackColor = System.Drawing.Color.White
        Me.qcmbDefPay.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbDefPay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbDefPay.Editable = True
        Me.qcmbDefPay.FormattingEnabled = True
        Me.qcmbDefPay.GrowOnGotFocus = False
        Me.qcmbDefPay.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbDefPay.HasAssociateLabel = False
        Me.qcmbDefPay.IsMasterFile = False
        Me.qcmbDefPay.Location = New System.Drawing.Point(176, 19)
        Me.qcmbDefPay.Name = "qcmbDefPay"
        Me.qcmbDefPay.Size = New System.Drawing.Size(252, 21)
        Me.qcmbDefPay.TabIndex = 4
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(16, 22)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(46, 13)
        Me.TeltanorLabel7.TabIndex = 270
        Me.TeltanorLabel7.Text = "Payrolls:"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'qgrdPayrolls
        '
        Me.qgrdPayrolls.AllowAddNew = False
        Me.qgrdPayrolls.AllowUserToAddRows = False
        Me.qgrdPayrolls.AllowUserToDeleteRows = False
        Me.qgrdPayrolls.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdPayrolls.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.qgrdPayrolls.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qgrdPayrolls.AutoTabInReadOnlyCell = False
        Me.qgrdPayrolls.ChangeCellOnRightClick = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdPayrolls.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.qgrdPayrolls.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdPayrolls.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdPayrolls.DefaultCellStyle = DataGridViewCellStyle6
        Me.qgrdPayrolls.Editable = True
        Me.qgrdPayrolls.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgrdPayrolls.FileSaveLocation = Nothing
        Me.qgrdPayrolls.GlobalGLDSYSDistrict = Nothing
        Me.qgrdPayrolls.GridBold = False
        Me.qgrdPayrolls.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdPayrolls.GrowingCombo = False
        Me.qgrdPayrolls.HeaderBold = False
        Me.qgrdPayrolls.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdPayrolls.ImportAllowFixedLengthFile = False
        Me.qgrdPayrolls.ImportAppendData = True
        Me.qgrdPayrolls.ImportBypassRowsWithDuplicateData = False
        Me.qgrdPayrolls.ImportColumns = 0
        Me.qgrdPayrolls.ImportFileLocation = Nothing
        Me.qgrdPayrolls.ImportFixedLengthFileFilter = ""
        Me.qgrdPayrolls.ImportFixedLengthFileFilterCol = -1
        Me.qgrdPayrolls.ImportMaximumRows = 10000
        Me.qgrdPayrolls.ImportProcessEveryAcctLine = False
        Me.qgrdPayrolls.ImportRemoveHeader = True
        Me.qgrdPayrolls.ImportReturnFixedLengthFileRow = False
        Me.qgrdPayrolls.InterceptTabs = True
        Me.qgrdPayrolls.JustCalculateNoOfPages = False
        Me.qgrdPayrolls.Location = New System.Drawing.Point(38, 345)
        Me.qgrdPayrolls.Name = "qgrdPayrolls"
        Me.qgrdPayrolls.Persistence = False
        Me.qgrdPayrolls.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdPayrolls.ProcessBackTabKeyPressed = False
        Me.qgrdPayrolls.RowHeadersVisible = False
        Me.qgrdPayrolls.RowHeight = 22
        Me.qgrdPayrolls.Size = New System.Drawing.Size(823, 196)
        Me.qgrdPayrolls.SmartCombo = False
        Me.qgrdPayrolls.TabIndex = 277
        Me.qgrdPayrolls.WordWrap = True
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
        Me.qcmdRemoveLine.Location = New System.Drawing.Point(146, 308)
        Me.qcmdRemoveLine.Name = "qcmdRemoveLine"
        Me.qcmdRemoveLine.Size = New System.Drawing.Size(105, 28)
        Me.qcmdRemoveLine.TabIndex = 292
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
        Me.qcmdAddLine.Location = New System.Drawing.Point(38, 308)
        Me.qcmdAddLine.Name = "qcmdAddLine"
        Me.qcmdAddLine.Size = New System.Drawing.Size(82, 28)
        Me.qcmdAddLine.TabIndex = 291
        Me.qcmdAddLine.TabStop = False
        Me.qcmdAddLine.Text = "Add Line"
        Me.qcmdAddLine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qcmdAddLine.UseVisualStyleBackColor = True
        '
        'qcmdDown
        '
        Me.qcmdDown.DisabledImage = Nothing
        Me.qcmdDown.DisabledImageFileName = Nothing
        Me.qcmdDown.EnabledImage = Nothing
        Me.qcmdDown.EnabledImageFileName = Nothing
        Me.qcmdDown.FlatAppearance.BorderSize = 0
        Me.qcmdDown.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.qcmdDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.qcmdDown.HighlightColor = System.Drawing.Color.Blue
        Me.qcmdDown.HighlightOnMouseHover = False
        Me.qcmdDown.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.qcmdDown.HighlightRectOffset = 5
        Me.qcmdDown.HighlightWidth = 1.0!
        Me.qcmdDown.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.qcmdDown.Location = New System.Drawing.Point(390, 308)
        Me.qcmdDown.Name = "qcmdDown"
        Me.qcmdDown.Size = New System.Drawing.Size(124, 28)
        Me.qcmdDown.TabIndex = 294
        Me.qcmdDown.TabStop = False
        Me.qcmdDown.Text = "Move Line Down"
        Me.qcmdDown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qcmdDown.UseVisualStyleBackColor = True
        '
        'qcmdUp
        '
        Me.qcmdUp.DisabledImage = Nothing
        Me.qcmdUp.DisabledImageFileName = Nothing
        Me.qcmdUp.EnabledImage = Nothing
        Me.qcmdUp.EnabledImageFileName = Nothing
        Me.qcmdUp.FlatAppearance.BorderSize = 0
        Me.qcmdUp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.qcmdUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.qcmdUp.HighlightColor = System.Drawing.Color.Blue
        Me.qcmdUp.HighlightOnMouseHover = False
        Me.qcmdUp.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.qcmdUp.HighlightRectOffset = 5
        Me.qcmdUp.HighlightWidth = 1.0!
        Me.qcmdUp.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.qcmdUp.Location = New System.Drawing.Point(267, 308)
        Me.qcmdUp.Name = "qcmdUp"
        Me.qcmdUp.Size = New System.Drawing.Size(108, 28)
        Me.qcmdUp.TabIndex = 293
        Me.qcmdUp.TabStop = False
        Me.qcmdUp.Text = "Move Line Up"
        Me.qcmdUp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qcmdUp.UseVisualStyleBackColor = True
        '
        'qcmbExpectedPayPeriod
        '
        Me.qcmbExpectedPayPeriod.AssociateLabel = Nothing
        Me.qcmbExpectedPayPeriod.AssociateLabelAutoSize = False
        Me.qcmbExpectedPayPeriod.AssociateLabelHighlightOnFocus = False
        Me.qcmbExpectedPayPeriod.AssociateLabelPadding = 0
        Me.qcmbExpectedPayPeriod.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.North
        Me.qcmbExpectedPayPeriod.AssociateLabelText = Nothing
        Me.qcmbExpectedPayPeriod.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbExpectedPayPeriod.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbExpectedPayPeriod.BackColor = System.Drawing.Color.White
        Me.qcmbExpectedPayPeriod.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbExpectedPayPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbExpectedPayPeriod.Editable = True
        Me.qcmbExpectedPayPeriod.FormattingEnabled = True
        Me.qcmbExpectedPayPeriod.GrowOnGotFocus = False
        Me.qcmbExpectedPayPeriod.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbExpectedPayPeriod.HasAssociateLabel = False
        Me.qcmbExpectedPayPeriod.IsMasterFile = False
        Me.qcmbExpectedPayPeriod.Location = New System.Drawing.Point(204, 228)
        Me.qcmbExpectedPayPeriod.Name = "qcmbExpectedPayPeriod"
        Me.qcmbExpectedPayPeriod.Size = New System.Drawing.Size(279, 21)
        Me.qcmbExpectedPayPeriod.TabIndex = 274
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(89, 231)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(109, 13)
        Me.TeltanorLabel9.TabIndex = 296
        Me.TeltanorLabel9.Text = "Expected Pay Period:"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'frmPSMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(891, 578)
        Me.Controls.Add(Me.qcmbExpectedPayPeriod)
        Me.Controls.Add(Me.TeltanorLabel9)
        Me.Controls.Add(Me.qcmdDown)
        Me.Controls.Add(Me.qcmdUp)
        Me.Controls.Add(Me.qcmdRemoveLine)
        Me.Controls.Add(Me.qcmdAddLine)
        Me.Controls.Add(Me.qgrdPayrolls)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpBox1)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.txtPaySchedule)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.txtFY)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmPSMF"
        Me.Text = "frmPSMF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.grpBox1.ResumeLayout(False)
        Me.grpBox1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.qgrdPayrolls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
