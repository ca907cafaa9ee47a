Partial Class frmBCTMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFirst = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrevious = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.qtxtBenName1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName4 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName8 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName7 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName6 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName5 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName12 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName11 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName10 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName9 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName24 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName23 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName22 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName21 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName20 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName19 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName18 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName17 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName16 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName15 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName14 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtBenName13 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel25 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel26 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel15 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel16 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel13 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel14 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel12 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel23 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel24 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel17 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel18 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel19 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel20 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qgrdDistricts = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.TeltanorLabel21 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboChangeAll = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.lblSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmdChangeAll = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.qcmdReset = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        CType(Me.qgrdDistricts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(739, 24)
        Me.MenuStrip1.TabIndex = 262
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
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.ToolStripSeparator6, Me.mnuDelete, Me.ToolStripSeparator4, Me.mnuFirst, Me.mnuNext, Me.mnuPrevious, Me.mnuLast, Me.ToolStripSeparator5, Me.mnuClear, Me.ToolStripSeparator8, Me.mnuPrintScreen})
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
        Me.mnuFirst.Enabled = False
        Me.mnuFirst.Name = "mnuFirst"
        Me.mnuFirst.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuFirst.Size = New System.Drawing.Size(193, 22)
        Me.mnuFirst.Text = "First Code"
        '
        'mnuNext
        '
        Me.mnuNext.Enabled = False
        Me.mnuNext.Name = "mnuNext"
        Me.mnuNext.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuNext.Size = New System.Drawing.Size(193, 22)
        Me.mnuNext.Text = "Next Code"
        '
        'mnuPrevious
        '
        Me.mnuPrevious.Enabled = False
        Me.mnuPrevious.Name = "mnuPrevious"
        Me.mnuPrevious.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuPrevious.Size = New System.Drawing.Size(193, 22)
        Me.mnuPrevious.Text = "Previous Code"
        '
        'mnuLast
        '
        Me.mnuLast.Enabled = False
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
        Me.tsInfo.Size = New System.Drawing.Size(739, 25)
        Me.tsInfo.TabIndex = 263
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
        Me.tsbFirst.Enabled = False
        Me.tsbFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFirst.Name = "tsbFirst"
        Me.tsbFirst.Size = New System.Drawing.Size(23, 22)
        Me.tsbFirst.Text = "Delete"
        Me.tsbFirst.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbPrevious
        '
        Me.tsbPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrevious.Enabled = False
        Me.tsbPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrevious.Name = "tsbPrevious"
        Me.tsbPrevious.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrevious.Text = "Delete"
        Me.tsbPrevious.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbNext
        '
        Me.tsbNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNext.Enabled = False
        Me.tsbNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNext.Name = "tsbNext"
        Me.tsbNext.Size = New System.Drawing.Size(23, 22)
        Me.tsbNext.Text = "Delete"
        Me.tsbNext.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbLast
        '
        Me.tsbLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLast.Enabled = False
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
        Me.ssStatus.Size = New System.Drawing.Size(739, 22)
        Me.ssStatus.TabIndex = 264
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(661, 17)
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
        Me.TeltanorLabel41.Location = New System.Drawing.Point(76, 112)
        Me.TeltanorLabel41.Name = "TeltanorLabel41"
        Me.TeltanorLabel41.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.Size = New System.Drawing.Size(76, 13)
        Me.TeltanorLabel41.TabIndex = 271
        Me.TeltanorLabel41.Text = "Benefit Names"
        Me.TeltanorLabel41.WillDrawBorder = True
        '
        'qtxtBenName1
        '
        Me.qtxtBenName1.AllowNegativeNumbers = False
        Me.qtxtBenName1.AssociateLabel = Nothing
        Me.qtxtBenName1.AssociateLabelAutoSize = False
        Me.qtxtBenName1.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName1.AssociateLabelPadding = 0
        Me.qtxtBenName1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName1.AssociateLabelText = Nothing
        Me.qtxtBenName1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName1.ChangeBackColorOnFocus = True
        Me.qtxtBenName1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName1.Editable = True
        Me.qtxtBenName1.EnforceLowerCase = False
        Me.qtxtBenName1.EnforceNormalCase = False
        Me.qtxtBenName1.EnforceUpperCase = False
        Me.qtxtBenName1.HasAssociateLabel = False
        Me.qtxtBenName1.Location = New System.Drawing.Point(34, 139)
        Me.qtxtBenName1.MaxLength = 8
        Me.qtxtBenName1.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName1.Name = "qtxtBenName1"
        Me.qtxtBenName1.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName1.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName1.StripTabsFromClipboardText = True
        Me.qtxtBenName1.TabIndex = 270
        '
        'qtxtBenName2
        '
        Me.qtxtBenName2.AllowNegativeNumbers = False
        Me.qtxtBenName2.AssociateLabel = Nothing
        Me.qtxtBenName2.AssociateLabelAutoSize = False
        Me.qtxtBenName2.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName2.AssociateLabelPadding = 0
        Me.qtxtBenName2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName2.AssociateLabelText = Nothing
        Me.qtxtBenName2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName2.ChangeBackColorOnFocus = True
        Me.qtxtBenName2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName2.Editable = True
        Me.qtxtBenName2.EnforceLowerCase = False
        Me.qtxtBenName2.EnforceNormalCase = False
        Me.qtxtBenName2.EnforceUpperCase = False
        Me.qtxtBenName2.HasAssociateLabel = False
        Me.qtxtBenName2.Location = New System.Drawing.Point(34, 165)
        Me.qtxtBenName2.MaxLength = 8
        Me.qtxtBenName2.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName2.Name = "qtxtBenName2"
        Me.qtxtBenName2.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName2.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName2.StripTabsFromClipboardText = True
        Me.qtxtBenName2.TabIndex = 272
        '
        'qtxtBenName4
        '
        Me.qtxtBenName4.AllowNegativeNumbers = False
        Me.qtxtBenName4.AssociateLabel = Nothing
        Me.qtxtBenName4.AssociateLabelAutoSize = False
        Me.qtxtBenName4.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName4.AssociateLabelPadding = 0
        Me.qtxtBenName4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName4.AssociateLabelText = Nothing
        Me.qtxtBenName4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName4.ChangeBackColorOnFocus = True
        Me.qtxtBenName4.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName4.Editable = True
        Me.qtxtBenName4.EnforceLowerCase = False
        Me.qtxtBenName4.EnforceNormalCase = False
        Me.qtxtBenName4.EnforceUpperCase = False
        Me.qtxtBenName4.HasAssociateLabel = False
        Me.qtxtBenName4.Location = New System.Drawing.Point(34, 217)
        Me.qtxtBenName4.MaxLength = 8
        Me.qtxtBenName4.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName4.Name = "qtxtBenName4"
        Me.qtxtBenName4.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName4.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName4.StripTabsFromClipboardText = True
        Me.qtxtBenName4.TabIndex = 274
        '
        'qtxtBenName3
        '
        Me.qtxtBenName3.AllowNegativeNumbers = False
        Me.qtxtBenName3.AssociateLabel = Nothing
        Me.qtxtBenName3.AssociateLabelAutoSize = False
        Me.qtxtBenName3.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName3.AssociateLabelPadding = 0
        Me.qtxtBenName3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName3.AssociateLabelText = Nothing
        Me.qtxtBenName3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName3.ChangeBackColorOnFocus = True
        Me.qtxtBenName3.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName3.Editable = True
        Me.qtxtBenName3.EnforceLowerCase = False
        Me.qtxtBenName3.EnforceNormalCase = False
        Me.qtxtBenName3.EnforceUpperCase = False
        Me.qtxtBenName3.HasAssociateLabel = False
        Me.qtxtBenName3.Location = New System.Drawing.Point(34, 191)
        Me.qtxtBenName3.MaxLength = 8
        Me.qtxtBenName3.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName3.Name = "qtxtBenName3"
        Me.qtxtBenName3.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName3.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName3.StripTabsFromClipboardText = True
        Me.qtxtBenName3.TabIndex = 273
        '
        'qtxtBenName8
        '
        Me.qtxtBenName8.AllowNegativeNumbers = False
        Me.qtxtBenName8.AssociateLabel = Nothing
        Me.qtxtBenName8.AssociateLabelAutoSize = False
        Me.qtxtBenName8.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName8.AssociateLabelPadding = 0
        Me.qtxtBenName8.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName8.AssociateLabelText = Nothing
        Me.qtxtBenName8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName8.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName8.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName8.ChangeBackColorOnFocus = True
        Me.qtxtBenName8.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName8.Editable = True
        Me.qtxtBenName8.EnforceLowerCase = False
        Me.qtxtBenName8.EnforceNormalCase = False
        Me.qtxtBenName8.EnforceUpperCase = False
        Me.qtxtBenName8.HasAssociateLabel = False
        Me.qtxtBenName8.Location = New System.Drawing.Point(34, 321)
        Me.qtxtBenName8.MaxLength = 8
        Me.qtxtBenName8.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName8.Name = "qtxtBenName8"
        Me.qtxtBenName8.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName8.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName8.StripTabsFromClipboardText = True
        Me.qtxtBenName8.TabIndex = 278
        '
        'qtxtBenName7
        '
        Me.qtxtBenName7.AllowNegativeNumbers = False
        Me.qtxtBenName7.AssociateLabel = Nothing
        Me.qtxtBenName7.AssociateLabelAutoSize = False
        Me.qtxtBenName7.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName7.AssociateLabelPadding = 0
        Me.qtxtBenName7.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName7.AssociateLabelText = Nothing
        Me.qtxtBenName7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName7.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName7.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName7.ChangeBackColorOnFocus = True
        Me.qtxtBenName7.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName7.Editable = True
        Me.qtxtBenName7.EnforceLowerCase = False
        Me.qtxtBenName7.EnforceNormalCase = False
        Me.qtxtBenName7.EnforceUpperCase = False
        Me.qtxtBenName7.HasAssociateLabel = False
        Me.qtxtBenName7.Location = New System.Drawing.Point(34, 295)
        Me.qtxtBenName7.MaxLength = 8
        Me.qtxtBenName7.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName7.Name = "qtxtBenName7"
        Me.qtxtBenName7.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName7.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName7.StripTabsFromClipboardText = True
        Me.qtxtBenName7.TabIndex = 277
        '
        'qtxtBenName6
        '
        Me.qtxtBenName6.AllowNegativeNumbers = False
        Me.qtxtBenName6.AssociateLabel = Nothing
        Me.qtxtBenName6.AssociateLabelAutoSize = False
        Me.qtxtBenName6.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName6.AssociateLabelPadding = 0
        Me.qtxtBenName6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName6.AssociateLabelText = Nothing
        Me.qtxtBenName6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName6.ChangeBackColorOnFocus = True
        Me.qtxtBenName6.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName6.Editable = True
        Me.qtxtBenName6.EnforceLowerCase = False
        Me.qtxtBenName6.EnforceNormalCase = False
        Me.qtxtBenName6.EnforceUpperCase = False
        Me.qtxtBenName6.HasAssociateLabel = False
        Me.qtxtBenName6.Location = New System.Drawing.Point(34, 269)
        Me.qtxtBenName6.MaxLength = 8
        Me.qtxtBenName6.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName6.Name = "qtxtBenName6"
        Me.qtxtBenName6.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName6.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName6.StripTabsFromClipboardText = True
        Me.qtxtBenName6.TabIndex = 276
        '
        'qtxtBenName5
        '
        Me.qtxtBenName5.AllowNegativeNumbers = False
        Me.qtxtBenName5.AssociateLabel = Nothing
        Me.qtxtBenName5.AssociateLabelAutoSize = False
        Me.qtxtBenName5.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName5.AssociateLabelPadding = 0
        Me.qtxtBenName5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName5.AssociateLabelText = Nothing
        Me.qtxtBenName5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName5.ChangeBackColorOnFocus = True
        Me.qtxtBenName5.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName5.Editable = True
        Me.qtxtBenName5.EnforceLowerCase = False
        Me.qtxtBenName5.EnforceNormalCase = False
        Me.qtxtBenName5.EnforceUpperCase = False
        Me.qtxtBenName5.HasAssociateLabel = False
        Me.qtxtBenName5.Location = New System.Drawing.Point(34, 243)
        Me.qtxtBenName5.MaxLength = 8
        Me.qtxtBenName5.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName5.Name = "qtxtBenName5"
        Me.qtxtBenName5.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName5.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName5.StripTabsFromClipboardText = True
        Me.qtxtBenName5.TabIndex = 275
        '
        'qtxtBenName12
        '
        Me.qtxtBenName12.AllowNegativeNumbers = False
        Me.qtxtBenName12.AssociateLabel = Nothing
        Me.qtxtBenName12.AssociateLabelAutoSize = False
        Me.qtxtBenName12.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName12.AssociateLabelPadding = 0
        Me.qtxtBenName12.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName12.AssociateLabelText = Nothing
        Me.qtxtBenName12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName12.ChangeBackColorOnFocus = True
        Me.qtxtBenName12.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName12.Editable = True
        Me.qtxtBenName12.EnforceLowerCase = False
        Me.qtxtBenName12.EnforceNormalCase = False
        Me.qtxtBenName12.EnforceUpperCase = False
        Me.qtxtBenName12.HasAssociateLabel = False
        Me.qtxtBenName12.Location = New System.Drawing.Point(34, 425)
        Me.qtxtBenName12.MaxLength = 8
        Me.qtxtBenName12.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName12.Name = "qtxtBenName12"
        Me.qtxtBenName12.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName12.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName12.StripTabsFromClipboardText = True
        Me.qtxtBenName12.TabIndex = 282
        '
        'qtxtBenName11
        '
        Me.qtxtBenName11.AllowNegativeNumbers = False
        Me.qtxtBenName11.AssociateLabel = Nothing
        Me.qtxtBenName11.AssociateLabelAutoSize = False
        Me.qtxtBenName11.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName11.AssociateLabelPadding = 0
        Me.qtxtBenName11.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName11.AssociateLabelText = Nothing
        Me.qtxtBenName11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName11.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName11.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName11.ChangeBackColorOnFocus = True
        Me.qtxtBenName11.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName11.Editable = True
        Me.qtxtBenName11.EnforceLowerCase = False
        Me.qtxtBenName11.EnforceNormalCase = False
        Me.qtxtBenName11.EnforceUpperCase = False
        Me.qtxtBenName11.HasAssociateLabel = False
        Me.qtxtBenName11.Location = New System.Drawing.Point(34, 399)
        Me.qtxtBenName11.MaxLength = 8
        Me.qtxtBenName11.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName11.Name = "qtxtBenName11"
        Me.qtxtBenName11.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName11.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName11.StripTabsFromClipboardText = True
        Me.qtxtBenName11.TabIndex = 281
        '
        'qtxtBenName10
        '
        Me.qtxtBenName10.AllowNegativeNumbers = False
        Me.qtxtBenName10.AssociateLabel = Nothing
        Me.qtxtBenName10.AssociateLabelAutoSize = False
        Me.qtxtBenName10.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName10.AssociateLabelPadding = 0
        Me.qtxtBenName10.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName10.AssociateLabelText = Nothing
        Me.qtxtBenName10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName10.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName10.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName10.ChangeBackColorOnFocus = True
        Me.qtxtBenName10.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName10.Editable = True
        Me.qtxtBenName10.EnforceLowerCase = False
        Me.qtxtBenName10.EnforceNormalCase = False
        Me.qtxtBenName10.EnforceUpperCase = False
        Me.qtxtBenName10.HasAssociateLabel = False
        Me.qtxtBenName10.Location = New System.Drawing.Point(34, 373)
        Me.qtxtBenName10.MaxLength = 8
        Me.qtxtBenName10.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName10.Name = "qtxtBenName10"
        Me.qtxtBenName10.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName10.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName10.StripTabsFromClipboardText = True
        Me.qtxtBenName10.TabIndex = 280
        '
        'qtxtBenName9
        '
        Me.qtxtBenName9.AllowNegativeNumbers = False
        Me.qtxtBenName9.AssociateLabel = Nothing
        Me.qtxtBenName9.AssociateLabelAutoSize = False
        Me.qtxtBenName9.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName9.AssociateLabelPadding = 0
        Me.qtxtBenName9.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName9.AssociateLabelText = Nothing
        Me.qtxtBenName9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName9.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName9.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName9.ChangeBackColorOnFocus = True
        Me.qtxtBenName9.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName9.Editable = True
        Me.qtxtBenName9.EnforceLowerCase = False
        Me.qtxtBenName9.EnforceNormalCase = False
        Me.qtxtBenName9.EnforceUpperCase = False
        Me.qtxtBenName9.HasAssociateLabel = False
        Me.qtxtBenName9.Location = New System.Drawing.Point(34, 347)
        Me.qtxtBenName9.MaxLength = 8
        Me.qtxtBenName9.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName9.Name = "qtxtBenName9"
        Me.qtxtBenName9.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName9.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName9.StripTabsFromClipboardText = True
        Me.qtxtBenName9.TabIndex = 279
        '
        'qtxtBenName24
        '
        Me.qtxtBenName24.AllowNegativeNumbers = False
        Me.qtxtBenName24.AssociateLabel = Nothing
        Me.qtxtBenName24.AssociateLabelAutoSize = False
        Me.qtxtBenName24.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName24.AssociateLabelPadding = 0
        Me.qtxtBenName24.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName24.AssociateLabelText = Nothing
        Me.qtxtBenName24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName24.ChangeBackColorOnFocus = True
        Me.qtxtBenName24.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName24.Editable = True
        Me.qtxtBenName24.EnforceLowerCase = False
        Me.qtxtBenName24.EnforceNormalCase = False
        Me.qtxtBenName24.EnforceUpperCase = False
        Me.qtxtBenName24.HasAssociateLabel = False
        Me.qtxtBenName24.Location = New System.Drawing.Point(149, 425)
        Me.qtxtBenName24.MaxLength = 8
        Me.qtxtBenName24.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName24.Name = "qtxtBenName24"
        Me.qtxtBenName24.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName24.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName24.StripTabsFromClipboardText = True
        Me.qtxtBenName24.TabIndex = 294
        '
        'qtxtBenName23
        '
        Me.qtxtBenName23.AllowNegativeNumbers = False
        Me.qtxtBenName23.AssociateLabel = Nothing
        Me.qtxtBenName23.AssociateLabelAutoSize = False
        Me.qtxtBenName23.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName23.AssociateLabelPadding = 0
        Me.qtxtBenName23.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName23.AssociateLabelText = Nothing
        Me.qtxtBenName23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName23.ChangeBackColorOnFocus = True
        Me.qtxtBenName23.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName23.Editable = True
        Me.qtxtBenName23.EnforceLowerCase = False
        Me.qtxtBenName23.EnforceNormalCase = False
        Me.qtxtBenName23.EnforceUpperCase = False
        Me.qtxtBenName23.HasAssociateLabel = False
        Me.qtxtBenName23.Location = New System.Drawing.Point(149, 399)
        Me.qtxtBenName23.MaxLength = 8
        Me.qtxtBenName23.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName23.Name = "qtxtBenName23"
        Me.qtxtBenName23.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName23.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName23.StripTabsFromClipboardText = True
        Me.qtxtBenName23.TabIndex = 293
        '
        'qtxtBenName22
        '
        Me.qtxtBenName22.AllowNegativeNumbers = False
        Me.qtxtBenName22.AssociateLabel = Nothing
        Me.qtxtBenName22.AssociateLabelAutoSize = False
        Me.qtxtBenName22.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName22.AssociateLabelPadding = 0
        Me.qtxtBenName22.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName22.AssociateLabelText = Nothing
        Me.qtxtBenName22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName22.ChangeBackColorOnFocus = True
        Me.qtxtBenName22.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName22.Editable = True
        Me.qtxtBenName22.EnforceLowerCase = False
        Me.qtxtBenName22.EnforceNormalCase = False
        Me.qtxtBenName22.EnforceUpperCase = False
        Me.qtxtBenName22.HasAssociateLabel = False
        Me.qtxtBenName22.Location = New System.Drawing.Point(149, 373)
        Me.qtxtBenName22.MaxLength = 8
        Me.qtxtBenName22.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName22.Name = "qtxtBenName22"
        Me.qtxtBenName22.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName22.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName22.StripTabsFromClipboardText = True
        Me.qtxtBenName22.TabIndex = 292
        '
        'qtxtBenName21
        '
        Me.qtxtBenName21.AllowNegativeNumbers = False
        Me.qtxtBenName21.AssociateLabel = Nothing
        Me.qtxtBenName21.AssociateLabelAutoSize = False
        Me.qtxtBenName21.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName21.AssociateLabelPadding = 0
        Me.qtxtBenName21.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName21.AssociateLabelText = Nothing
        Me.qtxtBenName21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName21.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName21.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName21.ChangeBackColorOnFocus = True
        Me.qtxtBenName21.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName21.Editable = True
        Me.qtxtBenName21.EnforceLowerCase = False
        Me.qtxtBenName21.EnforceNormalCase = False
        Me.qtxtBenName21.EnforceUpperCase = False
        Me.qtxtBenName21.HasAssociateLabel = False
        Me.qtxtBenName21.Location = New System.Drawing.Point(149, 347)
        Me.qtxtBenName21.MaxLength = 8
        Me.qtxtBenName21.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName21.Name = "qtxtBenName21"
        Me.qtxtBenName21.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName21.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName21.StripTabsFromClipboardText = True
        Me.qtxtBenName21.TabIndex = 291
        '
        'qtxtBenName20
        '
        Me.qtxtBenName20.AllowNegativeNumbers = False
        Me.qtxtBenName20.AssociateLabel = Nothing
        Me.qtxtBenName20.AssociateLabelAutoSize = False
        Me.qtxtBenName20.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName20.AssociateLabelPadding = 0
        Me.qtxtBenName20.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName20.AssociateLabelText = Nothing
        Me.qtxtBenName20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName20.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName20.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName20.ChangeBackColorOnFocus = True
        Me.qtxtBenName20.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName20.Editable = True
        Me.qtxtBenName20.EnforceLowerCase = False
        Me.qtxtBenName20.EnforceNormalCase = False
        Me.qtxtBenName20.EnforceUpperCase = False
        Me.qtxtBenName20.HasAssociateLabel = False
        Me.qtxtBenName20.Location = New System.Drawing.Point(149, 321)
        Me.qtxtBenName20.MaxLength = 8
        Me.qtxtBenName20.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName20.Name = "qtxtBenName20"
        Me.qtxtBenName20.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName20.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName20.StripTabsFromClipboardText = True
        Me.qtxtBenName20.TabIndex = 290
        '
        'qtxtBenName19
        '
        Me.qtxtBenName19.AllowNegativeNumbers = False
        Me.qtxtBenName19.AssociateLabel = Nothing
        Me.qtxtBenName19.AssociateLabelAutoSize = False
        Me.qtxtBenName19.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName19.AssociateLabelPadding = 0
        Me.qtxtBenName19.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName19.AssociateLabelText = Nothing
        Me.qtxtBenName19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName19.ChangeBackColorOnFocus = True
        Me.qtxtBenName19.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName19.Editable = True
        Me.qtxtBenName19.EnforceLowerCase = False
        Me.qtxtBenName19.EnforceNormalCase = False
        Me.qtxtBenName19.EnforceUpperCase = False
        Me.qtxtBenName19.HasAssociateLabel = False
        Me.qtxtBenName19.Location = New System.Drawing.Point(149, 295)
        Me.qtxtBenName19.MaxLength = 8
        Me.qtxtBenName19.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName19.Name = "qtxtBenName19"
        Me.qtxtBenName19.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName19.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName19.StripTabsFromClipboardText = True
        Me.qtxtBenName19.TabIndex = 289
        '
        'qtxtBenName18
        '
        Me.qtxtBenName18.AllowNegativeNumbers = False
        Me.qtxtBenName18.AssociateLabel = Nothing
        Me.qtxtBenName18.AssociateLabelAutoSize = False
        Me.qtxtBenName18.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName18.AssociateLabelPadding = 0
        Me.qtxtBenName18.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName18.AssociateLabelText = Nothing
        Me.qtxtBenName18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName18.ChangeBackColorOnFocus = True
        Me.qtxtBenName18.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName18.Editable = True
        Me.qtxtBenName18.EnforceLowerCase = False
        Me.qtxtBenName18.EnforceNormalCase = False
        Me.qtxtBenName18.EnforceUpperCase = False
        Me.qtxtBenName18.HasAssociateLabel = False
        Me.qtxtBenName18.Location = New System.Drawing.Point(149, 269)
        Me.qtxtBenName18.MaxLength = 8
        Me.qtxtBenName18.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName18.Name = "qtxtBenName18"
        Me.qtxtBenName18.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName18.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName18.StripTabsFromClipboardText = True
        Me.qtxtBenName18.TabIndex = 288
        '
        'qtxtBenName17
        '
        Me.qtxtBenName17.AllowNegativeNumbers = False
        Me.qtxtBenName17.AssociateLabel = Nothing
        Me.qtxtBenName17.AssociateLabelAutoSize = False
        Me.qtxtBenName17.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName17.AssociateLabelPadding = 0
        Me.qtxtBenName17.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName17.AssociateLabelText = Nothing
        Me.qtxtBenName17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName17.ChangeBackColorOnFocus = True
        Me.qtxtBenName17.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName17.Editable = True
        Me.qtxtBenName17.EnforceLowerCase = False
        Me.qtxtBenName17.EnforceNormalCase = False
        Me.qtxtBenName17.EnforceUpperCase = False
        Me.qtxtBenName17.HasAssociateLabel = False
        Me.qtxtBenName17.Location = New System.Drawing.Point(149, 243)
        Me.qtxtBenName17.MaxLength = 8
        Me.qtxtBenName17.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName17.Name = "qtxtBenName17"
        Me.qtxtBenName17.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName17.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName17.StripTabsFromClipboardText = True
        Me.qtxtBenName17.TabIndex = 287
        '
        'qtxtBenName16
        '
        Me.qtxtBenName16.AllowNegativeNumbers = False
        Me.qtxtBenName16.AssociateLabel = Nothing
        Me.qtxtBenName16.AssociateLabelAutoSize = False
        Me.qtxtBenName16.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName16.AssociateLabelPadding = 0
        Me.qtxtBenName16.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName16.AssociateLabelText = Nothing
        Me.qtxtBenName16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName16.ChangeBackColorOnFocus = True
        Me.qtxtBenName16.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName16.Editable = True
        Me.qtxtBenName16.EnforceLowerCase = False
        Me.qtxtBenName16.EnforceNormalCase = False
        Me.qtxtBenName16.EnforceUpperCase = False
        Me.qtxtBenName16.HasAssociateLabel = False
        Me.qtxtBenName16.Location = New System.Drawing.Point(149, 217)
        Me.qtxtBenName16.MaxLength = 8
        Me.qtxtBenName16.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName16.Name = "qtxtBenName16"
        Me.qtxtBenName16.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName16.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName16.StripTabsFromClipboardText = True
        Me.qtxtBenName16.TabIndex = 286
        '
        'qtxtBenName15
        '
        Me.qtxtBenName15.AllowNegativeNumbers = False
        Me.qtxtBenName15.AssociateLabel = Nothing
        Me.qtxtBenName15.AssociateLabelAutoSize = False
        Me.qtxtBenName15.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName15.AssociateLabelPadding = 0
        Me.qtxtBenName15.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName15.AssociateLabelText = Nothing
        Me.qtxtBenName15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName15.ChangeBackColorOnFocus = True
        Me.qtxtBenName15.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName15.Editable = True
        Me.qtxtBenName15.EnforceLowerCase = False
        Me.qtxtBenName15.EnforceNormalCase = False
        Me.qtxtBenName15.EnforceUpperCase = False
        Me.qtxtBenName15.HasAssociateLabel = False
        Me.qtxtBenName15.Location = New System.Drawing.Point(149, 191)
        Me.qtxtBenName15.MaxLength = 8
        Me.qtxtBenName15.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName15.Name = "qtxtBenName15"
        Me.qtxtBenName15.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName15.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName15.StripTabsFromClipboardText = True
        Me.qtxtBenName15.TabIndex = 285
        '
        'qtxtBenName14
        '
        Me.qtxtBenName14.AllowNegativeNumbers = False
        Me.qtxtBenName14.AssociateLabel = Nothing
        Me.qtxtBenName14.AssociateLabelAutoSize = False
        Me.qtxtBenName14.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName14.AssociateLabelPadding = 0
        Me.qtxtBenName14.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName14.AssociateLabelText = Nothing
        Me.qtxtBenName14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName14.ChangeBackColorOnFocus = True
        Me.qtxtBenName14.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName14.Editable = True
        Me.qtxtBenName14.EnforceLowerCase = False
        Me.qtxtBenName14.EnforceNormalCase = False
        Me.qtxtBenName14.EnforceUpperCase = False
        Me.qtxtBenName14.HasAssociateLabel = False
        Me.qtxtBenName14.Location = New System.Drawing.Point(149, 165)
        Me.qtxtBenName14.MaxLength = 8
        Me.qtxtBenName14.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName14.Name = "qtxtBenName14"
        Me.qtxtBenName14.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName14.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName14.StripTabsFromClipboardText = True
        Me.qtxtBenName14.TabIndex = 284
        '
        'qtxtBenName13
        '
        Me.qtxtBenName13.AllowNegativeNumbers = False
        Me.qtxtBenName13.AssociateLabel = Nothing
        Me.qtxtBenName13.AssociateLabelAutoSize = False
        Me.qtxtBenName13.AssociateLabelHighlightOnFocus = False
        Me.qtxtBenName13.AssociateLabelPadding = 0
        Me.qtxtBenName13.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtBenName13.AssociateLabelText = Nothing
        Me.qtxtBenName13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBenName13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBenName13.ChangeBackColorOnFocus = True
        Me.qtxtBenName13.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.qtxtBenName13.Editable = True
        Me.qtxtBenName13.EnforceLowerCase = False
        Me.qtxtBenName13.EnforceNormalCase = False
        Me.qtxtBenName13.EnforceUpperCase = False
        Me.qtxtBenName13.HasAssociateLabel = False
        Me.qtxtBenName13.Location = New System.Drawing.Point(149, 139)
        Me.qtxtBenName13.MaxLength = 8
        Me.qtxtBenName13.MoneyPrecision = CType(2, Byte)
        Me.qtxtBenName13.Name = "qtxtBenName13"
        Me.qtxtBenName13.Size = New System.Drawing.Size(68, 20)
        Me.qtxtBenName13.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBenName13.StripTabsFromClipboardText = True
        Me.qtxtBenName13.TabIndex = 283
        '
        'TeltanorLabel25
        '
        Me.TeltanorLabel25.AutoSize = True
        Me.TeltanorLabel25.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel25.BorderWidth = 1.3!
        Me.TeltanorLabel25.Location = New System.Drawing.Point(6, 428)
        Me.TeltanorLabel25.Name = "TeltanorLabel25"
        Me.TeltanorLabel25.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel25.TabIndex = 308
        Me.TeltanorLabel25.Text = "12:"
        Me.TeltanorLabel25.WillDrawBorder = True
        '
        'TeltanorLabel26
        '
        Me.TeltanorLabel26.AutoSize = True
        Me.TeltanorLabel26.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel26.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel26.BorderWidth = 1.3!
        Me.TeltanorLabel26.Location = New System.Drawing.Point(6, 402)
        Me.TeltanorLabel26.Name = "TeltanorLabel26"
        Me.TeltanorLabel26.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel26.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel26.TabIndex = 307
        Me.TeltanorLabel26.Text = "11:"
        Me.TeltanorLabel26.WillDrawBorder = True
        '
        'TeltanorLabel15
        '
        Me.TeltanorLabel15.AutoSize = True
        Me.TeltanorLabel15.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel15.BorderWidth = 1.3!
        Me.TeltanorLabel15.Location = New System.Drawing.Point(6, 376)
        Me.TeltanorLabel15.Name = "TeltanorLabel15"
        Me.TeltanorLabel15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel15.TabIndex = 306
        Me.TeltanorLabel15.Text = "10:"
        Me.TeltanorLabel15.WillDrawBorder = True
        '
        'TeltanorLabel16
        '
        Me.TeltanorLabel16.AutoSize = True
        Me.TeltanorLabel16.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel16.BorderWidth = 1.3!
        Me.TeltanorLabel16.Location = New System.Drawing.Point(12, 350)
        Me.TeltanorLabel16.Name = "TeltanorLabel16"
        Me.TeltanorLabel16.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel16.TabIndex = 305
        Me.TeltanorLabel16.Text = "9:"
        Me.TeltanorLabel16.WillDrawBorder = True
        '
        'TeltanorLabel13
        '
        Me.TeltanorLabel13.AutoSize = True
        Me.TeltanorLabel13.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel13.BorderWidth = 1.3!
        Me.TeltanorLabel13.Location = New System.Drawing.Point(12, 324)
        Me.TeltanorLabel13.Name = "TeltanorLabel13"
        Me.TeltanorLabel13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel13.TabIndex = 304
        Me.TeltanorLabel13.Text = "8:"
        Me.TeltanorLabel13.WillDrawBorder = True
        '
        'TeltanorLabel14
        '
        Me.TeltanorLabel14.AutoSize = True
        Me.TeltanorLabel14.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel14.BorderWidth = 1.3!
        Me.TeltanorLabel14.Location = New System.Drawing.Point(12, 298)
        Me.TeltanorLabel14.Name = "TeltanorLabel14"
        Me.TeltanorLabel14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel14.TabIndex = 303
        Me.TeltanorLabel14.Text = "7:"
        Me.TeltanorLabel14.WillDrawBorder = True
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.AutoSize = True
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(12, 272)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel11.TabIndex = 302
        Me.TeltanorLabel11.Text = "6:"
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'TeltanorLabel12
        '
        Me.TeltanorLabel12.AutoSize = True
        Me.TeltanorLabel12.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel12.BorderWidth = 1.3!
        Me.TeltanorLabel12.Location = New System.Drawing.Point(12, 246)
        Me.TeltanorLabel12.Name = "TeltanorLabel12"
        Me.TeltanorLabel12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel12.TabIndex = 301
        Me.TeltanorLabel12.Text = "5:"
        Me.TeltanorLabel12.WillDrawBorder = True
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(12, 220)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel9.TabIndex = 300
        Me.TeltanorLabel9.Text = "4:"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(12, 194)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel10.TabIndex = 299
        Me.TeltanorLabel10.Text = "3:"
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(12, 168)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel8.TabIndex = 298
        Me.TeltanorLabel8.Text = "2:"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(12, 142)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel7.TabIndex = 297
        Me.TeltanorLabel7.Text = "1:"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'TeltanorLabel23
        '
        Me.TeltanorLabel23.AutoSize = True
        Me.TeltanorLabel23.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel23.BorderWidth = 1.3!
        Me.TeltanorLabel23.Location = New System.Drawing.Point(121, 168)
        Me.TeltanorLabel23.Name = "TeltanorLabel23"
        Me.TeltanorLabel23.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel23.TabIndex = 310
        Me.TeltanorLabel23.Text = "14:"
        Me.TeltanorLabel23.WillDrawBorder = True
        '
        'TeltanorLabel24
        '
        Me.TeltanorLabel24.AutoSize = True
        Me.TeltanorLabel24.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel24.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel24.BorderWidth = 1.3!
        Me.TeltanorLabel24.Location = New System.Drawing.Point(121, 142)
        Me.TeltanorLabel24.Name = "TeltanorLabel24"
        Me.TeltanorLabel24.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel24.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel24.TabIndex = 309
        Me.TeltanorLabel24.Text = "13:"
        Me.TeltanorLabel24.WillDrawBorder = True
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(121, 220)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel1.TabIndex = 312
        Me.TeltanorLabel1.Text = "16:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(121, 194)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel2.TabIndex = 311
        Me.TeltanorLabel2.Text = "15:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(121, 272)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel3.TabIndex = 314
        Me.TeltanorLabel3.Text = "18:"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(121, 246)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel4.TabIndex = 313
        Me.TeltanorLabel4.Text = "17:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(121, 324)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel5.TabIndex = 316
        Me.TeltanorLabel5.Text = "20:"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(121, 298)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel6.TabIndex = 315
        Me.TeltanorLabel6.Text = "19:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'TeltanorLabel17
        '
        Me.TeltanorLabel17.AutoSize = True
        Me.TeltanorLabel17.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel17.BorderWidth = 1.3!
        Me.TeltanorLabel17.Location = New System.Drawing.Point(121, 376)
        Me.TeltanorLabel17.Name = "TeltanorLabel17"
        Me.TeltanorLabel17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel17.TabIndex = 318
        Me.TeltanorLabel17.Text = "22:"
        Me.TeltanorLabel17.WillDrawBorder = True
        '
        'TeltanorLabel18
        '
        Me.TeltanorLabel18.AutoSize = True
        Me.TeltanorLabel18.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel18.BorderWidth = 1.3!
        Me.TeltanorLabel18.Location = New System.Drawing.Point(121, 350)
        Me.TeltanorLabel18.Name = "TeltanorLabel18"
        Me.TeltanorLabel18.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel18.TabIndex = 317
        Me.TeltanorLabel18.Text = "21:"
        Me.TeltanorLabel18.WillDrawBorder = True
        '
        'TeltanorLabel19
        '
        Me.TeltanorLabel19.AutoSize = True
        Me.TeltanorLabel19.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel19.BorderWidth = 1.3!
        Me.TeltanorLabel19.Location = New System.Drawing.Point(121, 428)
        Me.TeltanorLabel19.Name = "TeltanorLabel19"
        Me.TeltanorLabel19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel19.TabIndex = 320
        Me.TeltanorLabel19.Text = "24:"
        Me.TeltanorLabel19.WillDrawBorder = True
        '
        'TeltanorLabel20
        '
        Me.TeltanorLabel20.AutoSize = True
        Me.TeltanorLabel20.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel20.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel20.BorderWidth = 1.3!
        Me.TeltanorLabel20.Location = New System.Drawing.Point(121, 402)
        Me.TeltanorLabel20.Name = "TeltanorLabel20"
        Me.TeltanorLabel20.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel20.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel20.TabIndex = 319
        Me.TeltanorLabel20.Text = "23:"
        Me.TeltanorLabel20.WillDrawBorder = True
        '
        'qgrdDistricts
        '
        Me.qgrdDistricts.AllowAddNew = False
        Me.qgrdDistricts.AllowUserToAddRows = False
        Me.qgrdDistricts.AllowUserToDeleteRows = False
        Me.qgrdDistricts.AllowUserToResizeRows = False
        dataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdDistricts.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
        Me.qgrdDistricts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.qgrdDistricts.AutoTabInReadOnlyCell = False
        Me.qgrdDistricts.ChangeCellOnRightClick = False
        dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdDistricts.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle2
        Me.qgrdDistricts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdDistricts.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.AllColumns
        dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdDistricts.DefaultCellStyle = dataGridViewCellStyle3
        Me.qgrdDistricts.Editable = True
        Me.qgrdDistricts.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgrdDistricts.FileSaveLocation = Nothing
        Me.qgrdDistricts.GlobalGLDSYSDistrict = Nothing
        Me.qgrdDistricts.GridBold = False
        Me.qgrdDistricts.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdDistricts.GrowingCombo = False
        Me.qgrdDistricts.HeaderBold = False
        Me.qgrdDistricts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdDistricts.ImportAllowFixedLengthFile = False
        Me.qgrdDistricts.ImportAppendData = True
        Me.qgrdDistricts.ImportBypassRowsWithDuplicateData = False
        Me.qgrdDistricts.ImportColumns = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.NoColumns
        Me.qgrdDistricts.ImportFileLocation = Nothing
        Me.qgrdDistricts.ImportFixedLengthFileFilter = ""
        Me.qgrdDistricts.ImportFixedLengthFileFilterCol = -1
        Me.qgrdDistricts.ImportMaximumRows = 10000
        Me.qgrdDistricts.ImportProcessEveryAcctLine = False
        Me.qgrdDistricts.ImportRemoveHeader = True
        Me.qgrdDistricts.ImportReturnFixedLengthFileRow = False
        Me.qgrdDistricts.InterceptTabs = True
        Me.qgrdDistricts.JustCalculateNoOfPages = False
        Me.qgrdDistricts.Location = New System.Drawing.Point(315, 139)
        Me.qgrdDistricts.Name = "qgrdDistricts"
        Me.qgrdDistricts.Persistence = False
        Me.qgrdDistricts.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdDistricts.ProcessBackTabKeyPressed = False
        Me.qgrdDistricts.RowHeadersVisible = False
        Me.qgrdDistricts.RowHeight = 22
        Me.qgrdDistricts.Size = New System.Drawing.Size(373, 302)
        Me.qgrdDistricts.SmartCombo = False
        Me.qgrdDistricts.TabIndex = 321
        Me.qgrdDistricts.WordWrap = True
        '
        'TeltanorLabel21
        '
        Me.TeltanorLabel21.AutoSize = True
        Me.TeltanorLabel21.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel21.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel21.BorderWidth = 1.3!
        Me.TeltanorLabel21.Location = New System.Drawing.Point(312, 112)
        Me.TeltanorLabel21.Name = "TeltanorLabel21"
        Me.TeltanorLabel21.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel21.Size = New System.Drawing.Size(44, 13)
        Me.TeltanorLabel21.TabIndex = 322
        Me.TeltanorLabel21.Text = "Districts"
        Me.TeltanorLabel21.WillDrawBorder = True
        '
        'cboChangeAll
        '
        Me.cboChangeAll.AssociateLabel = Nothing
        Me.cboChangeAll.AssociateLabelAutoSize = False
        Me.cboChangeAll.AssociateLabelHighlightOnFocus = False
        Me.cboChangeAll.AssociateLabelPadding = 0
        Me.cboChangeAll.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboChangeAll.AssociateLabelText = Nothing
        Me.cboChangeAll.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboChangeAll.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboChangeAll.BackColor = System.Drawing.Color.White
        Me.cboChangeAll.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboChangeAll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChangeAll.Editable = True
        Me.cboChangeAll.FormattingEnabled = True
        Me.cboChangeAll.GrowOnGotFocus = False
        Me.cboChangeAll.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Right
        Me.cboChangeAll.HasAssociateLabel = False
        Me.cboChangeAll.IsMasterFile = False
        Me.cboChangeAll.Location = New System.Drawing.Point(506, 109)
        Me.cboChangeAll.Name = "cboChangeAll"
        Me.cboChangeAll.Size = New System.Drawing.Size(45, 21)
        Me.cboChangeAll.TabIndex = 323
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(374, 112)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(126, 13)
        Me.lblSiblings.TabIndex = 324
        Me.lblSiblings.Text = "Change all district masks:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'qcmdChangeAll
        '
        Me.qcmdChangeAll.DisabledImage = Nothing
        Me.qcmdChangeAll.DisabledImageFileName = Nothing
        Me.qcmdChangeAll.EnabledImage = Nothing
        Me.qcmdChangeAll.EnabledImageFileName = Nothing
        Me.qcmdChangeAll.FlatAppearance.BorderSize = 0
        Me.qcmdChangeAll.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.qcmdChangeAll.HighlightColor = System.Drawing.Color.Blue
        Me.qcmdChangeAll.HighlightOnMouseHover = False
        Me.qcmdChangeAll.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.qcmdChangeAll.HighlightRectOffset = 5
        Me.qcmdChangeAll.HighlightWidth = 1.0!
        Me.qcmdChangeAll.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.qcmdChangeAll.Location = New System.Drawing.Point(568, 104)
        Me.qcmdChangeAll.Name = "qcmdChangeAll"
        Me.qcmdChangeAll.Size = New System.Drawing.Size(57, 28)
        Me.qcmdChangeAll.TabIndex = 325
        Me.qcmdChangeAll.Text = "Change"
        Me.qcmdChangeAll.UseVisualStyleBackColor = True
        '
        'qcmdReset
        '
        Me.qcmdReset.DisabledImage = Nothing
        Me.qcmdReset.DisabledImageFileName = Nothing
        Me.qcmdReset.EnabledImage = Nothing
        Me.qcmdReset.EnabledImageFileName = Nothing
        Me.qcmdReset.FlatAppearance.BorderSize = 0
        Me.qcmdReset.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.qcmdReset.HighlightColor = System.Drawing.Color.Blue
        Me.qcmdReset.HighlightOnMouseHover = False
        Me.qcmdReset.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.qcmdReset.HighlightRectOffset = 5
        Me.qcmdReset.HighlightWidth = 1.0!
        Me.qcmdReset.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.qcmdReset.Location = New System.Drawing.Point(631, 105)
        Me.qcmdReset.Name = "qcmdReset"
        Me.qcmdReset.Size = New System.Drawing.Size(57, 28)
        Me.qcmdReset.TabIndex = 326
        Me.qcmdReset.Text = "Reset"
        Me.qcmdReset.UseVisualStyleBackColor = True
        '
        'frmBCTMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(739, 506)
        Me.Controls.Add(Me.qcmdReset)
        Me.Controls.Add(Me.qcmdChangeAll)
        Me.Controls.Add(Me.cboChangeAll)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.TeltanorLabel21)
        Me.Controls.Add(Me.qgrdDistricts)
        Me.Controls.Add(Me.TeltanorLabel19)
        Me.Controls.Add(Me.TeltanorLabel20)
        Me.Controls.Add(Me.TeltanorLabel17)
        Me.Controls.Add(Me.TeltanorLabel18)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.TeltanorLabel23)
        Me.Controls.Add(Me.TeltanorLabel24)
        Me.Controls.Add(Me.TeltanorLabel25)
        Me.Controls.Add(Me.TeltanorLabel26)
        Me.Controls.Add(Me.TeltanorLabel15)
        Me.Controls.Add(Me.TeltanorLabel16)
        Me.Controls.Add(Me.TeltanorLabel13)
        Me.Controls.Add(Me.TeltanorLabel14)
        Me.Controls.Add(Me.TeltanorLabel11)
        Me.Controls.Add(Me.TeltanorLabel12)
        Me.Controls.Add(Me.TeltanorLabel9)
        Me.Controls.Add(Me.TeltanorLabel10)
        Me.Controls.Add(Me.TeltanorLabel8)
        Me.Controls.Add(Me.TeltanorLabel7)
        Me.Controls.Add(Me.qtxtBenName24)
        Me.Controls.Add(Me.qtxtBenName23)
        Me.Controls.Add(Me.qtxtBenName22)
        Me.Controls.Add(Me.qtxtBenName21)
        Me.Controls.Add(Me.qtxtBenName20)
        Me.Controls.Add(Me.qtxtBenName19)
        Me.Controls.Add(Me.qtxtBenName18)
        Me.Controls.Add(Me.qtxtBenName17)
        Me.Controls.Add(Me.qtxtBenName16)
        Me.Controls.Add(Me.qtxtBenName15)
        Me.Controls.Add(Me.qtxtBenName14)
        Me.Controls.Add(Me.qtxtBenName13)
        Me.Controls.Add(Me.qtxtBenName12)
        Me.Controls.Add(Me.qtxtBenName11)
        Me.Controls.Add(Me.qtxtBenName10)
        Me.Controls.Add(Me.qtxtBenName9)
        Me.Controls.Add(Me.qtxtBenName8)
        Me.Controls.Add(Me.qtxtBenName7)
        Me.Controls.Add(Me.qtxtBenName6)
        Me.Controls.Add(Me.qtxtBenName5)
        Me.Controls.Add(Me.qtxtBenName4)
        Me.Controls.Add(Me.qtxtBenName3)
        Me.Controls.Add(Me.qtxtBenName2)
        Me.Controls.Add(Me.TeltanorLabel41)
        Me.Controls.Add(Me.qtxtBenName1)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmBCTMF"
        Me.Text = "frmBCTMF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        CType(Me.qgrdDistricts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
