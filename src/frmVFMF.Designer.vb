Partial Class frmVFMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.qchkPayroll49 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll50 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll51 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll52 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll48 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll41 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll42 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll43 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll44 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll45 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll46 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll47 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll40 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll36 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll37 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll38 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll39 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll35 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll28 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll29 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll30 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll31 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll32 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll33 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll34 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll27 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll23 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll24 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll25 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll26 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll22 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll15 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll16 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll17 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll18 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll19 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll20 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll21 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll14 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll10 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll11 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll12 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll13 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll9 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll2 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll3 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll4 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll5 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll6 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll7 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll8 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkPayroll1 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(734, 24)
        Me.MenuStrip1.TabIndex = 259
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
        Me.tsInfo.Size = New System.Drawing.Size(734, 25)
        Me.tsInfo.TabIndex = 260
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
        Me.ssStatus.Size = New System.Drawing.Size(734, 22)
        Me.ssStatus.TabIndex = 261
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(656, 17)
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
        Me.cboSiblings.TabIndex = 267
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(115, 103)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(132, 13)
        Me.lblSiblings.TabIndex = 268
        Me.lblSiblings.Text = "Vol-ded Frequency Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(120, 130)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(127, 13)
        Me.TeltanorLabel1.TabIndex = 272
        Me.TeltanorLabel1.Text = "Vol-ded Frequency Code:"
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
        Me.txtCode.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.txtCode.Editable = True
        Me.txtCode.EnforceLowerCase = False
        Me.txtCode.EnforceNormalCase = False
        Me.txtCode.EnforceUpperCase = False
        Me.txtCode.HasAssociateLabel = False
        Me.txtCode.Location = New System.Drawing.Point(253, 127)
        Me.txtCode.MaxLength = 2
        Me.txtCode.MoneyPrecision = 2
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(27, 20)
        Me.txtCode.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCode.StripTabsFromClipboardText = True
        Me.txtCode.TabIndex = 0
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(117, 156)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(130, 13)
        Me.TeltanorLabel2.TabIndex = 274
        Me.TeltanorLabel2.Text = "Vol-ded Frequency Name:"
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
        Me.qtxtName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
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
        Me.qtxtName.TabIndex = 1
        '
        'TeltanorLabel41
        '
        Me.TeltanorLabel41.AutoSize = True
        Me.TeltanorLabel41.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel41.BorderWidth = 1.3!
        Me.TeltanorLabel41.Location = New System.Drawing.Point(86, 182)
        Me.TeltanorLabel41.Name = "TeltanorLabel41"
        Me.TeltanorLabel41.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.Size = New System.Drawing.Size(161, 13)
        Me.TeltanorLabel41.TabIndex = 276
        Me.TeltanorLabel41.Text = "Vol-ded Frequency Abbreviation:"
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
        Me.qtxtAbbr.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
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
        Me.qtxtAbbr.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.qchkPayroll49)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll50)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll51)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll52)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll48)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll41)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll42)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll43)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll44)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll45)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll46)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll47)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll40)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll36)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll37)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll38)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll39)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll35)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll28)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll29)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll30)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll31)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll32)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll33)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll34)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll27)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll23)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll24)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll25)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll26)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll22)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll15)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll16)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll17)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll18)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll19)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll20)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll21)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll14)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll10)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll11)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll12)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll13)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll9)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll2)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll3)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll4)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll5)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll6)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll7)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll8)
        Me.GroupBox1.Controls.Add(Me.qchkPayroll1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 219)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(708, 123)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Process Deduction on Checked Payrolls"
        '
        'qchkPayroll49
        '
        Me.qchkPayroll49.AutoSize = True
        Me.qchkPayroll49.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll49.Editable = True
        Me.qchkPayroll49.Location = New System.Drawing.Point(479, 88)
        Me.qchkPayroll49.Name = "qchkPayroll49"
        Me.qchkPayroll49.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll49.TabIndex = 48
        Me.qchkPayroll49.Text = "49:"
        Me.qchkPayroll49.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll49.UseVisualStyleBackColor = True
        '
        'qchkPayroll50
        '
        Me.qchkPayroll50.AutoSize = True
        Me.qchkPayroll50.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll50.Editable = True
        Me.qchkPayroll50.Location = New System.Drawing.Point(535, 88)
        Me.qchkPayroll50.Name = "qchkPayroll50"
        Me.qchkPayroll50.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll50.TabIndex = 49
        Me.qchkPayroll50.Text = "50:"
        Me.qchkPayroll50.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll50.UseVisualStyleBackColor = True
        '
        'qchkPayroll51
        '
        Me.qchkPayroll51.AutoSize = True
        Me.qchkPayroll51.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll51.Editable = True
        Me.qchkPayroll51.Location = New System.Drawing.Point(593, 88)
        Me.qchkPayroll51.Name = "qchkPayroll51"
        Me.qchkPayroll51.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll51.TabIndex = 50
        Me.qchkPayroll51.Text = "51:"
        Me.qchkPayroll51.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll51.UseVisualStyleBackColor = True
        '
        'qchkPayroll52
        '
        Me.qchkPayroll52.AutoSize = True
        Me.qchkPayroll52.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll52.Editable = True
        Me.qchkPayroll52.Location = New System.Drawing.Point(649, 88)
        Me.qchkPayroll52.Name = "qchkPayroll52"
        Me.qchkPayroll52.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll52.TabIndex = 51
        Me.qchkPayroll52.Text = "52:"
        Me.qchkPayroll52.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll52.UseVisualStyleBackColor = True
        '
        'qchkPayroll48
        '
        Me.qchkPayroll48.AutoSize = True
        Me.qchkPayroll48.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll48.Editable = True
        Me.qchkPayroll48.Location = New System.Drawing.Point(418, 88)
        Me.qchkPayroll48.Name = "qchkPayroll48"
        Me.qchkPayroll48.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll48.TabIndex = 47
        Me.qchkPayroll48.Text = "48:"
        Me.qchkPayroll48.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll48.UseVisualStyleBackColor = True
        '
        'qchkPayroll41
        '
        Me.qchkPayroll41.AutoSize = True
        Me.qchkPayroll41.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll41.Editable = True
        Me.qchkPayroll41.Location = New System.Drawing.Point(60, 88)
        Me.qchkPayroll41.Name = "qchkPayroll41"
        Me.qchkPayroll41.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll41.TabIndex = 40
        Me.qchkPayroll41.Text = "41:"
        Me.qchkPayroll41.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll41.UseVisualStyleBackColor = True
        '
        'qchkPayroll42
        '
        Me.qchkPayroll42.AutoSize = True
        Me.qchkPayroll42.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll42.Editable = True
        Me.qchkPayroll42.Location = New System.Drawing.Point(114, 88)
        Me.qchkPayroll42.Name = "qchkPayroll42"
        Me.qchkPayroll42.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll42.TabIndex = 41
        Me.qchkPayroll42.Text = "42:"
        Me.qchkPayroll42.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll42.UseVisualStyleBackColor = True
        '
        'qchkPayroll43
        '
        Me.qchkPayroll43.AutoSize = True
        Me.qchkPayroll43.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll43.Editable = True
        Me.qchkPayroll43.Location = New System.Drawing.Point(164, 88)
        Me.qchkPayroll43.Name = "qchkPayroll43"
        Me.qchkPayroll43.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll43.TabIndex = 42
        Me.qchkPayroll43.Text = "43:"
        Me.qchkPayroll43.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll43.UseVisualStyleBackColor = True
        '
        'qchkPayroll44
        '
        Me.qchkPayroll44.AutoSize = True
        Me.qchkPayroll44.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll44.Editable = True
        Me.qchkPayroll44.Location = New System.Drawing.Point(215, 88)
        Me.qchkPayroll44.Name = "qchkPayroll44"
        Me.qchkPayroll44.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll44.TabIndex = 43
        Me.qchkPayroll44.Text = "44:"
        Me.qchkPayroll44.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll44.UseVisualStyleBackColor = True
        '
        'qchkPayroll45
        '
        Me.qchkPayroll45.AutoSize = True
        Me.qchkPayroll45.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll45.Editable = True
        Me.qchkPayroll45.Location = New System.Drawing.Point(268, 88)
        Me.qchkPayroll45.Name = "qchkPayroll45"
        Me.qchkPayroll45.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll45.TabIndex = 44
        Me.qchkPayroll45.Text = "45:"
        Me.qchkPayroll45.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll45.UseVisualStyleBackColor = True
        '
        'qchkPayroll46
        '
        Me.qchkPayroll46.AutoSize = True
        Me.qchkPayroll46.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll46.Editable = True
        Me.qchkPayroll46.Location = New System.Drawing.Point(318, 88)
        Me.qchkPayroll46.Name = "qchkPayroll46"
        Me.qchkPayroll46.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll46.TabIndex = 45
        Me.qchkPayroll46.Text = "46:"
        Me.qchkPayroll46.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll46.UseVisualStyleBackColor = True
        '
        'qchkPayroll47
        '
        Me.qchkPayroll47.AutoSize = True
        Me.qchkPayroll47.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll47.Editable = True
        Me.qchkPayroll47.Location = New System.Drawing.Point(368, 88)
        Me.qchkPayroll47.Name = "qchkPayroll47"
        Me.qchkPayroll47.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll47.TabIndex = 46
        Me.qchkPayroll47.Text = "47:"
        Me.qchkPayroll47.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll47.UseVisualStyleBackColor = True
        '
        'qchkPayroll40
        '
        Me.qchkPayroll40.AutoSize = True
        Me.qchkPayroll40.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll40.Editable = True
        Me.qchkPayroll40.Location = New System.Drawing.Point(10, 88)
        Me.qchkPayroll40.Name = "qchkPayroll40"
        Me.qchkPayroll40.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll40.TabIndex = 39
        Me.qchkPayroll40.Text = "40:"
        Me.qchkPayroll40.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll40.UseVisualStyleBackColor = True
        '
        'qchkPayroll36
        '
        Me.qchkPayroll36.AutoSize = True
        Me.qchkPayroll36.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll36.Editable = True
        Me.qchkPayroll36.Location = New System.Drawing.Point(479, 65)
        Me.qchkPayroll36.Name = "qchkPayroll36"
        Me.qchkPayroll36.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll36.TabIndex = 35
        Me.qchkPayroll36.Text = "36:"
        Me.qchkPayroll36.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll36.UseVisualStyleBackColor = True
        '
        'qchkPayroll37
        '
        Me.qchkPayroll37.AutoSize = True
        Me.qchkPayroll37.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll37.Editable = True
        Me.qchkPayroll37.Location = New System.Drawing.Point(535, 65)
        Me.qchkPayroll37.Name = "qchkPayroll37"
        Me.qchkPayroll37.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll37.TabIndex = 36
        Me.qchkPayroll37.Text = "37:"
        Me.qchkPayroll37.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll37.UseVisualStyleBackColor = True
        '
        'qchkPayroll38
        '
        Me.qchkPayroll38.AutoSize = True
        Me.qchkPayroll38.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll38.Editable = True
        Me.qchkPayroll38.Location = New System.Drawing.Point(593, 65)
        Me.qchkPayroll38.Name = "qchkPayroll38"
        Me.qchkPayroll38.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll38.TabIndex = 37
        Me.qchkPayroll38.Text = "38:"
        Me.qchkPayroll38.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll38.UseVisualStyleBackColor = True
        '
        'qchkPayroll39
        '
        Me.qchkPayroll39.AutoSize = True
        Me.qchkPayroll39.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll39.Editable = True
        Me.qchkPayroll39.Location = New System.Drawing.Point(649, 65)
        Me.qchkPayroll39.Name = "qchkPayroll39"
        Me.qchkPayroll39.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll39.TabIndex = 38
        Me.qchkPayroll39.Text = "39:"
        Me.qchkPayroll39.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll39.UseVisualStyleBackColor = True
        '
        'qchkPayroll35
        '
        Me.qchkPayroll35.AutoSize = True
        Me.qchkPayroll35.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll35.Editable = True
        Me.qchkPayroll35.Location = New System.Drawing.Point(418, 65)
        Me.qchkPayroll35.Name = "qchkPayroll35"
        Me.qchkPayroll35.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll35.TabIndex = 34
        Me.qchkPayroll35.Text = "35:"
        Me.qchkPayroll35.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll35.UseVisualStyleBackColor = True
        '
        'qchkPayroll28
        '
        Me.qchkPayroll28.AutoSize = True
        Me.qchkPayroll28.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll28.Editable = True
        Me.qchkPayroll28.Location = New System.Drawing.Point(60, 65)
        Me.qchkPayroll28.Name = "qchkPayroll28"
        Me.qchkPayroll28.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll28.TabIndex = 27
        Me.qchkPayroll28.Text = "28:"
        Me.qchkPayroll28.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll28.UseVisualStyleBackColor = True
        '
        'qchkPayroll29
        '
        Me.qchkPayroll29.AutoSize = True
        Me.qchkPayroll29.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll29.Editable = True
        Me.qchkPayroll29.Location = New System.Drawing.Point(114, 65)
        Me.qchkPayroll29.Name = "qchkPayroll29"
        Me.qchkPayroll29.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll29.TabIndex = 28
        Me.qchkPayroll29.Text = "29:"
        Me.qchkPayroll29.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll29.UseVisualStyleBackColor = True
        '
        'qchkPayroll30
        '
        Me.qchkPayroll30.AutoSize = True
        Me.qchkPayroll30.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll30.Editable = True
        Me.qchkPayroll30.Location = New System.Drawing.Point(164, 65)
        Me.qchkPayroll30.Name = "qchkPayroll30"
        Me.qchkPayroll30.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll30.TabIndex = 29
        Me.qchkPayroll30.Text = "30:"
        Me.qchkPayroll30.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll30.UseVisualStyleBackColor = True
        '
        'qchkPayroll31
        '
        Me.qchkPayroll31.AutoSize = True
        Me.qchkPayroll31.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll31.Editable = True
        Me.qchkPayroll31.Location = New System.Drawing.Point(215, 65)
        Me.qchkPayroll31.Name = "qchkPayroll31"
        Me.qchkPayroll31.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll31.TabIndex = 30
        Me.qchkPayroll31.Text = "31:"
        Me.qchkPayroll31.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll31.UseVisualStyleBackColor = True
        '
        'qchkPayroll32
        '
        Me.qchkPayroll32.AutoSize = True
        Me.qchkPayroll32.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll32.Editable = True
        Me.qchkPayroll32.Location = New System.Drawing.Point(268, 65)
        Me.qchkPayroll32.Name = "qchkPayroll32"
        Me.qchkPayroll32.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll32.TabIndex = 31
        Me.qchkPayroll32.Text = "32:"
        Me.qchkPayroll32.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll32.UseVisualStyleBackColor = True
        '
        'qchkPayroll33
        '
        Me.qchkPayroll33.AutoSize = True
        Me.qchkPayroll33.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll33.Editable = True
        Me.qchkPayroll33.Location = New System.Drawing.Point(318, 65)
        Me.qchkPayroll33.Name = "qchkPayroll33"
        Me.qchkPayroll33.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll33.TabIndex = 32
        Me.qchkPayroll33.Text = "33:"
        Me.qchkPayroll33.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll33.UseVisualStyleBackColor = True
        '
        'qchkPayroll34
        '
        Me.qchkPayroll34.AutoSize = True
        Me.qchkPayroll34.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll34.Editable = True
        Me.qchkPayroll34.Location = New System.Drawing.Point(368, 65)
        Me.qchkPayroll34.Name = "qchkPayroll34"
        Me.qchkPayroll34.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll34.TabIndex = 33
        Me.qchkPayroll34.Text = "34:"
        Me.qchkPayroll34.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll34.UseVisualStyleBackColor = True
        '
        'qchkPayroll27
        '
        Me.qchkPayroll27.AutoSize = True
        Me.qchkPayroll27.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll27.Editable = True
        Me.qchkPayroll27.Location = New System.Drawing.Point(10, 65)
        Me.qchkPayroll27.Name = "qchkPayroll27"
        Me.qchkPayroll27.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll27.TabIndex = 26
        Me.qchkPayroll27.Text = "27:"
        Me.qchkPayroll27.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll27.UseVisualStyleBackColor = True
        '
        'qchkPayroll23
        '
        Me.qchkPayroll23.AutoSize = True
        Me.qchkPayroll23.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll23.Editable = True
        Me.qchkPayroll23.Location = New System.Drawing.Point(479, 42)
        Me.qchkPayroll23.Name = "qchkPayroll23"
        Me.qchkPayroll23.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll23.TabIndex = 22
        Me.qchkPayroll23.Text = "23:"
        Me.qchkPayroll23.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll23.UseVisualStyleBackColor = True
        '
        'qchkPayroll24
        '
        Me.qchkPayroll24.AutoSize = True
        Me.qchkPayroll24.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll24.Editable = True
        Me.qchkPayroll24.Location = New System.Drawing.Point(535, 42)
        Me.qchkPayroll24.Name = "qchkPayroll24"
        Me.qchkPayroll24.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll24.TabIndex = 23
        Me.qchkPayroll24.Text = "24:"
        Me.qchkPayroll24.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll24.UseVisualStyleBackColor = True
        '
        'qchkPayroll25
        '
        Me.qchkPayroll25.AutoSize = True
        Me.qchkPayroll25.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll25.Editable = True
        Me.qchkPayroll25.Location = New System.Drawing.Point(593, 42)
        Me.qchkPayroll25.Name = "qchkPayroll25"
        Me.qchkPayroll25.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll25.TabIndex = 24
        Me.qchkPayroll25.Text = "25:"
        Me.qchkPayroll25.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll25.UseVisualStyleBackColor = True
        '
        'qchkPayroll26
        '
        Me.qchkPayroll26.AutoSize = True
        Me.qchkPayroll26.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll26.Editable = True
        Me.qchkPayroll26.Location = New System.Drawing.Point(649, 42)
        Me.qchkPayroll26.Name = "qchkPayroll26"
        Me.qchkPayroll26.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll26.TabIndex = 25
        Me.qchkPayroll26.Text = "26:"
        Me.qchkPayroll26.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll26.UseVisualStyleBackColor = True
        '
        'qchkPayroll22
        '
        Me.qchkPayroll22.AutoSize = True
        Me.qchkPayroll22.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll22.Editable = True
        Me.qchkPayroll22.Location = New System.Drawing.Point(418, 42)
        Me.qchkPayroll22.Name = "qchkPayroll22"
        Me.qchkPayroll22.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll22.TabIndex = 21
        Me.qchkPayroll22.Text = "22:"
        Me.qchkPayroll22.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll22.UseVisualStyleBackColor = True
        '
        'qchkPayroll15
        '
        Me.qchkPayroll15.AutoSize = True
        Me.qchkPayroll15.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll15.Editable = True
        Me.qchkPayroll15.Location = New System.Drawing.Point(60, 42)
        Me.qchkPayroll15.Name = "qchkPayroll15"
        Me.qchkPayroll15.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll15.TabIndex = 14
        Me.qchkPayroll15.Text = "15:"
        Me.qchkPayroll15.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll15.UseVisualStyleBackColor = True
        '
        'qchkPayroll16
        '
        Me.qchkPayroll16.AutoSize = True
        Me.qchkPayroll16.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll16.Editable = True
        Me.qchkPayroll16.Location = New System.Drawing.Point(114, 42)
        Me.qchkPayroll16.Name = "qchkPayroll16"
        Me.qchkPayroll16.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll16.TabIndex = 15
        Me.qchkPayroll16.Text = "16:"
        Me.qchkPayroll16.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll16.UseVisualStyleBackColor = True
        '
        'qchkPayroll17
        '
        Me.qchkPayroll17.AutoSize = True
        Me.qchkPayroll17.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll17.Editable = True
        Me.qchkPayroll17.Location = New System.Drawing.Point(164, 42)
        Me.qchkPayroll17.Name = "qchkPayroll17"
        Me.qchkPayroll17.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll17.TabIndex = 16
        Me.qchkPayroll17.Text = "17:"
        Me.qchkPayroll17.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll17.UseVisualStyleBackColor = True
        '
        'qchkPayroll18
        '
        Me.qchkPayroll18.AutoSize = True
        Me.qchkPayroll18.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll18.Editable = True
        Me.qchkPayroll18.Location = New System.Drawing.Point(215, 42)
        Me.qchkPayroll18.Name = "qchkPayroll18"
        Me.qchkPayroll18.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll18.TabIndex = 17
        Me.qchkPayroll18.Text = "18:"
        Me.qchkPayroll18.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll18.UseVisualStyleBackColor = True
        '
        'qchkPayroll19
        '
        Me.qchkPayroll19.AutoSize = True
        Me.qchkPayroll19.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll19.Editable = True
        Me.qchkPayroll19.Location = New System.Drawing.Point(268, 42)
        Me.qchkPayroll19.Name = "qchkPayroll19"
        Me.qchkPayroll19.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll19.TabIndex = 18
        Me.qchkPayroll19.Text = "19:"
        Me.qchkPayroll19.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll19.UseVisualStyleBackColor = True
        '
        'qchkPayroll20
        '
        Me.qchkPayroll20.AutoSize = True
        Me.qchkPayroll20.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll20.Editable = True
        Me.qchkPayroll20.Location = New System.Drawing.Point(318, 42)
        Me.qchkPayroll20.Name = "qchkPayroll20"
        Me.qchkPayroll20.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll20.TabIndex = 19
        Me.qchkPayroll20.Text = "20:"
        Me.qchkPayroll20.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll20.UseVisualStyleBackColor = True
        '
        'qchkPayroll21
        '
        Me.qchkPayroll21.AutoSize = True
        Me.qchkPayroll21.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll21.Editable = True
        Me.qchkPayroll21.Location = New System.Drawing.Point(368, 42)
        Me.qchkPayroll21.Name = "qchkPayroll21"
        Me.qchkPayroll21.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll21.TabIndex = 20
        Me.qchkPayroll21.Text = "21:"
        Me.qchkPayroll21.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll21.UseVisualStyleBackColor = True
        '
        'qchkPayroll14
        '
        Me.qchkPayroll14.AutoSize = True
        Me.qchkPayroll14.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll14.Editable = True
        Me.qchkPayroll14.Location = New System.Drawing.Point(10, 42)
        Me.qchkPayroll14.Name = "qchkPayroll14"
        Me.qchkPayroll14.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll14.TabIndex = 13
        Me.qchkPayroll14.Text = "14:"
        Me.qchkPayroll14.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll14.UseVisualStyleBackColor = True
        '
        'qchkPayroll10
        '
        Me.qchkPayroll10.AutoSize = True
        Me.qchkPayroll10.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll10.Editable = True
        Me.qchkPayroll10.Location = New System.Drawing.Point(479, 19)
        Me.qchkPayroll10.Name = "qchkPayroll10"
        Me.qchkPayroll10.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll10.TabIndex = 9
        Me.qchkPayroll10.Text = "10:"
        Me.qchkPayroll10.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll10.UseVisualStyleBackColor = True
        '
        'qchkPayroll11
        '
        Me.qchkPayroll11.AutoSize = True
        Me.qchkPayroll11.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll11.Editable = True
        Me.qchkPayroll11.Location = New System.Drawing.Point(535, 19)
        Me.qchkPayroll11.Name = "qchkPayroll11"
        Me.qchkPayroll11.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll11.TabIndex = 10
        Me.qchkPayroll11.Text = "11:"
        Me.qchkPayroll11.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll11.UseVisualStyleBackColor = True
        '
        'qchkPayroll12
        '
        Me.qchkPayroll12.AutoSize = True
        Me.qchkPayroll12.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll12.Editable = True
        Me.qchkPayroll12.Location = New System.Drawing.Point(593, 19)
        Me.qchkPayroll12.Name = "qchkPayroll12"
        Me.qchkPayroll12.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll12.TabIndex = 11
        Me.qchkPayroll12.Text = "12:"
        Me.qchkPayroll12.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll12.UseVisualStyleBackColor = True
        '
        'qchkPayroll13
        '
        Me.qchkPayroll13.AutoSize = True
        Me.qchkPayroll13.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll13.Editable = True
        Me.qchkPayroll13.Location = New System.Drawing.Point(649, 19)
        Me.qchkPayroll13.Name = "qchkPayroll13"
        Me.qchkPayroll13.Size = New System.Drawing.Size(41, 17)
        Me.qchkPayroll13.TabIndex = 12
        Me.qchkPayroll13.Text = "13:"
        Me.qchkPayroll13.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll13.UseVisualStyleBackColor = True
        '
        'qchkPayroll9
        '
        Me.qchkPayroll9.AutoSize = True
        Me.qchkPayroll9.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll9.Editable = True
        Me.qchkPayroll9.Location = New System.Drawing.Point(424, 19)
        Me.qchkPayroll9.Name = "qchkPayroll9"
        Me.qchkPayroll9.Size = New System.Drawing.Size(35, 17)
        Me.qchkPayroll9.TabIndex = 8
        Me.qchkPayroll9.Text = "9:"
        Me.qchkPayroll9.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll9.UseVisualStyleBackColor = True
        '
        'qchkPayroll2
        '
        Me.qchkPayroll2.AutoSize = True
        Me.qchkPayroll2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll2.Editable = True
        Me.qchkPayroll2.Location = New System.Drawing.Point(66, 19)
        Me.qchkPayroll2.Name = "qchkPayroll2"
        Me.qchkPayroll2.Size = New System.Drawing.Size(35, 17)
        Me.qchkPayroll2.TabIndex = 1
        Me.qchkPayroll2.Text = "2:"
        Me.qchkPayroll2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll2.UseVisualStyleBackColor = True
        '
        'qchkPayroll3
        '
        Me.qchkPayroll3.AutoSize = True
        Me.qchkPayroll3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll3.Editable = True
        Me.qchkPayroll3.Location = New System.Drawing.Point(120, 19)
        Me.qchkPayroll3.Name = "qchkPayroll3"
        Me.qchkPayroll3.Size = New System.Drawing.Size(35, 17)
        Me.qchkPayroll3.TabIndex = 2
        Me.qchkPayroll3.Text = "3:"
        Me.qchkPayroll3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll3.UseVisualStyleBackColor = True
        '
        'qchkPayroll4
        '
        Me.qchkPayroll4.AutoSize = True
        Me.qchkPayroll4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll4.Editable = True
        Me.qchkPayroll4.Location = New System.Drawing.Point(170, 19)
        Me.qchkPayroll4.Name = "qchkPayroll4"
        Me.qchkPayroll4.Size = New System.Drawing.Size(35, 17)
        Me.qchkPayroll4.TabIndex = 3
        Me.qchkPayroll4.Text = "4:"
        Me.qchkPayroll4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll4.UseVisualStyleBackColor = True
        '
        'qchkPayroll5
        '
        Me.qchkPayroll5.AutoSize = True
        Me.qchkPayroll5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll5.Editable = True
        Me.qchkPayroll5.Location = New System.Drawing.Point(221, 19)
        Me.qchkPayroll5.Name = "qchkPayroll5"
        Me.qchkPayroll5.Size = New System.Drawing.Size(35, 17)
        Me.qchkPayroll5.TabIndex = 4
        Me.qchkPayroll5.Text = "5:"
        Me.qchkPayroll5.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll5.UseVisualStyleBackColor = True
        '
        'qchkPayroll6
        '
        Me.qchkPayroll6.AutoSize = True
        Me.qchkPayroll6.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll6.Editable = True
        Me.qchkPayroll6.Location = New System.Drawing.Point(274, 19)
        Me.qchkPayroll6.Name = "qchkPayroll6"
        Me.qchkPayroll6.Size = New System.Drawing.Size(35, 17)
        Me.qchkPayroll6.TabIndex = 5
        Me.qchkPayroll6.Text = "6:"
        Me.qchkPayroll6.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll6.UseVisualStyleBackColor = True
        '
        'qchkPayroll7
        '
        Me.qchkPayroll7.AutoSize = True
        Me.qchkPayroll7.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll7.Editable = True
        Me.qchkPayroll7.Location = New System.Drawing.Point(324, 19)
        Me.qchkPayroll7.Name = "qchkPayroll7"
        Me.qchkPayroll7.Size = New System.Drawing.Size(35, 17)
        Me.qchkPayroll7.TabIndex = 6
        Me.qchkPayroll7.Text = "7:"
        Me.qchkPayroll7.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll7.UseVisualStyleBackColor = True
        '
        'qchkPayroll8
        '
        Me.qchkPayroll8.AutoSize = True
        Me.qchkPayroll8.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll8.Editable = True
        Me.qchkPayroll8.Location = New System.Drawing.Point(374, 19)
        Me.qchkPayroll8.Name = "qchkPayroll8"
        Me.qchkPayroll8.Size = New System.Drawing.Size(35, 17)
        Me.qchkPayroll8.TabIndex = 7
        Me.qchkPayroll8.Text = "8:"
        Me.qchkPayroll8.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll8.UseVisualStyleBackColor = True
        '
        'qchkPayroll1
        '
        Me.qchkPayroll1.AutoSize = True
        Me.qchkPayroll1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPayroll1.Editable = True
        Me.qchkPayroll1.Location = New System.Drawing.Point(16, 19)
        Me.qchkPayroll1.Name = "qchkPayroll1"
        Me.qchkPayroll1.Size = New System.Drawing.Size(35, 17)
        Me.qchkPayroll1.TabIndex = 0
        Me.qchkPayroll1.Text = "1:"
        Me.qchkPayroll1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkPayroll1.UseVisualStyleBackColor = True
        '
        'frmVFMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 382)
        Me.Controls.Add(Me.GroupBox1)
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
        Me.Name = "frmVFMF"
        Me.Text = "frmVFMF"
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
