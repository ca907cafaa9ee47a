Partial Class frmPBMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPBMF))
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
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ssStatus = New System.Windows.Forms.StatusStrip()
        Me.tslStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtName = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtCode = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtFY = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qcmbType = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbDP = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbRule = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbBonusClass = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkProrate = New System.Windows.Forms.CheckBox()
        Me.qchkUseFTE = New System.Windows.Forms.CheckBox()
        Me.qchkAddBase = New System.Windows.Forms.CheckBox()
        Me.qchkAddBaseInclude = New System.Windows.Forms.CheckBox()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtInclHist = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtRFU1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtRFU2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qcmbPayrollLoad = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbPayType = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel12 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel13 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorTextBox4 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.lblLevel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblAmount1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel16 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtLevel1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtAmount1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtAmount2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel17 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblAmount2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblLevel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel20 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel21 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel22 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel23 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAmount4 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel4 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtAmount3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel24 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel25 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAmount6 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel6 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtAmount5 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel5 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel26 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel27 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAmount8 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel8 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtAmount7 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel7 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel28 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel29 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAmount10 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel10 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtAmount9 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel9 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel30 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel31 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAmount20 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel20 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtAmount19 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel19 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel32 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel33 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAmount18 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel18 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtAmount17 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel17 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel34 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel35 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAmount16 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel16 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtAmount15 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel15 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel36 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel37 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAmount14 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel14 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtAmount13 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel13 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel38 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel39 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAmount12 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel12 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtAmount11 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtLevel11 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtAbbr = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel40 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorTextBox6 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel41 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbBC1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC7 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC9 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC19 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC17 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC15 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC13 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC11 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC20 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC18 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC16 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC14 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC12 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC10 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC8 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbBC2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qcmbDefaultBonus = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.tslAudit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbExit = New System.Windows.Forms.ToolStripButton()
        Me.tsbClear = New System.Windows.Forms.ToolStripButton()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tsbFirst = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrevious = New System.Windows.Forms.ToolStripButton()
        Me.tsbNext = New System.Windows.Forms.ToolStripButton()
        Me.tsbLast = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.SuspendLayout()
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
        Me.cboSiblings.Location = New System.Drawing.Point(307, 113)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(79, 21)
        Me.cboSiblings.TabIndex = 83
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(216, 116)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(85, 13)
        Me.lblSiblings.TabIndex = 82
        Me.lblSiblings.Text = "Selected Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(790, 24)
        Me.MenuStrip1.TabIndex = 84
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
        Me.tsInfo.Size = New System.Drawing.Size(790, 31)
        Me.tsInfo.TabIndex = 85
        Me.tsInfo.Text = "ToolStrip1"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'ssStatus
        '
        Me.ssStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.ssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslStatus, Me.tslAudit})
        Me.ssStatus.Location = New System.Drawing.Point(0, 55)
        Me.ssStatus.Name = "ssStatus"
        Me.ssStatus.Size = New System.Drawing.Size(790, 22)
        Me.ssStatus.TabIndex = 86
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(696, 17)
        Me.tslStatus.Spring = True
        Me.tslStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(317, 144)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel3.TabIndex = 93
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
        Me.txtName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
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
        Me.txtName.Location = New System.Drawing.Point(358, 141)
        Me.txtName.MaxLength = 30
        Me.txtName.MoneyPrecision = 2
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(225, 20)
        Me.txtName.StripTabsAndNewlinesFromClipboardText = False
        Me.txtName.StripTabsFromClipboardText = True
        Me.txtName.TabIndex = 2
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(155, 144)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel1.TabIndex = 91
        Me.TeltanorLabel1.Text = "Code:"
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
        Me.txtCode.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.txtCode.Editable = True
        Me.txtCode.EnforceLowerCase = False
        Me.txtCode.EnforceNormalCase = False
        Me.txtCode.EnforceUpperCase = False
        Me.txtCode.HasAssociateLabel = False
        Me.txtCode.Location = New System.Drawing.Point(196, 141)
        Me.txtCode.MaxLength = 6
        Me.txtCode.MoneyPrecision = 2
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(47, 20)
        Me.txtCode.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCode.StripTabsFromClipboardText = True
        Me.txtCode.TabIndex = 1
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(16, 144)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(62, 13)
        Me.TeltanorLabel2.TabIndex = 89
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
        Me.txtFY.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.txtFY.Editable = True
        Me.txtFY.EnforceLowerCase = False
        Me.txtFY.EnforceNormalCase = False
        Me.txtFY.EnforceUpperCase = False
        Me.txtFY.HasAssociateLabel = False
        Me.txtFY.Location = New System.Drawing.Point(84, 141)
        Me.txtFY.MaxLength = 2
        Me.txtFY.MoneyPrecision = 2
        Me.txtFY.Name = "txtFY"
        Me.txtFY.Size = New System.Drawing.Size(34, 20)
        Me.txtFY.StripTabsAndNewlinesFromClipboardText = False
        Me.txtFY.StripTabsFromClipboardText = True
        Me.txtFY.TabIndex = 0
        Me.txtFY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qcmbType
        '
        Me.qcmbType.AssociateLabel = Nothing
        Me.qcmbType.AssociateLabelAutoSize = False
        Me.qcmbType.AssociateLabelHighlightOnFocus = False
        Me.qcmbType.AssociateLabelPadding = 0
        Me.qcmbType.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbType.AssociateLabelText = Nothing
        Me.qcmbType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbType.BackColor = System.Drawing.Color.White
        Me.qcmbType.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbType.Editable = True
        Me.qcmbType.FormattingEnabled = True
        Me.qcmbType.GrowOnGotFocus = False
        Me.qcmbType.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbType.HasAssociateLabel = False
        Me.qcmbType.IsMasterFile = False
        Me.qcmbType.Location = New System.Drawing.Point(84, 167)
        Me.qcmbType.Name = "qcmbType"
        Me.qcmbType.Size = New System.Drawing.Size(204, 21)
        Me.qcmbType.TabIndex = 4
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(44, 170)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(34, 13)
        Me.TeltanorLabel4.TabIndex = 94
        Me.TeltanorLabel4.Text = "Type:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'qcmbDP
        '
        Me.qcmbDP.AssociateLabel = Nothing
        Me.qcmbDP.AssociateLabelAutoSize = False
        Me.qcmbDP.AssociateLabelHighlightOnFocus = False
        Me.qcmbDP.AssociateLabelPadding = 0
        Me.qcmbDP.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbDP.AssociateLabelText = Nothing
        Me.qcmbDP.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbDP.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbDP.BackColor = System.Drawing.Color.White
        Me.qcmbDP.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbDP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbDP.Editable = True
        Me.qcmbDP.FormattingEnabled = True
        Me.qcmbDP.GrowOnGotFocus = False
        Me.qcmbDP.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbDP.HasAssociateLabel = False
        Me.qcmbDP.IsMasterFile = False
        Me.qcmbDP.Location = New System.Drawing.Point(358, 167)
        Me.qcmbDP.Name = "qcmbDP"
        Me.qcmbDP.Size = New System.Drawing.Size(65, 21)
        Me.qcmbDP.TabIndex = 5
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(299, 173)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(51, 13)
        Me.TeltanorLabel5.TabIndex = 96
        Me.TeltanorLabel5.Text = "D-P Flag:"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'qcmbRule
        '
        Me.qcmbRule.AssociateLabel = Nothing
        Me.qcmbRule.AssociateLabelAutoSize = False
        Me.qcmbRule.AssociateLabelHighlightOnFocus = False
        Me.qcmbRule.AssociateLabelPadding = 0
        Me.qcmbRule.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbRule.AssociateLabelText = Nothing
        Me.qcmbRule.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbRule.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbRule.BackColor = System.Drawing.Color.White
        Me.qcmbRule.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbRule.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbRule.Editable = True
        Me.qcmbRule.FormattingEnabled = True
        Me.qcmbRule.GrowOnGotFocus = False
        Me.qcmbRule.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbRule.HasAssociateLabel = False
        Me.qcmbRule.IsMasterFile = False
        Me.qcmbRule.Location = New System.Drawing.Point(482, 167)
        Me.qcmbRule.Name = "qcmbRule"
        Me.qcmbRule.Size = New System.Drawing.Size(103, 21)
        Me.qcmbRule.TabIndex = 6
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(444, 170)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel6.TabIndex = 98
        Me.TeltanorLabel6.Text = "Rule:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'qcmbBonusClass
        '
        Me.qcmbBonusClass.AssociateLabel = Nothing
        Me.qcmbBonusClass.AssociateLabelAutoSize = False
        Me.qcmbBonusClass.AssociateLabelHighlightOnFocus = False
        Me.qcmbBonusClass.AssociateLabelPadding = 0
        Me.qcmbBonusClass.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBonusClass.AssociateLabelText = Nothing
        Me.qcmbBonusClass.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbBonusClass.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBonusClass.BackColor = System.Drawing.Color.White
        Me.qcmbBonusClass.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBonusClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBonusClass.Editable = True
        Me.qcmbBonusClass.FormattingEnabled = True
        Me.qcmbBonusClass.GrowOnGotFocus = False
        Me.qcmbBonusClass.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbBonusClass.HasAssociateLabel = False
        Me.qcmbBonusClass.IsMasterFile = False
        Me.qcmbBonusClass.Location = New System.Drawing.Point(674, 165)
        Me.qcmbBonusClass.Name = "qcmbBonusClass"
        Me.qcmbBonusClass.Size = New System.Drawing.Size(79, 21)
        Me.qcmbBonusClass.TabIndex = 7
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(600, 170)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(68, 13)
        Me.TeltanorLabel7.TabIndex = 100
        Me.TeltanorLabel7.Text = "Bonus Class:"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'qchkProrate
        '
        Me.qchkProrate.AutoSize = True
        Me.qchkProrate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkProrate.Location = New System.Drawing.Point(36, 197)
        Me.qchkProrate.Name = "qchkProrate"
        Me.qchkProrate.Size = New System.Drawing.Size(63, 17)
        Me.qchkProrate.TabIndex = 8
        Me.qchkProrate.Text = "Prorate:"
        Me.qchkProrate.UseVisualStyleBackColor = True
        '
        'qchkUseFTE
        '
        Me.qchkUseFTE.AutoSize = True
        Me.qchkUseFTE.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkUseFTE.Location = New System.Drawing.Point(150, 198)
        Me.qchkUseFTE.Name = "qchkUseFTE"
        Me.qchkUseFTE.Size = New System.Drawing.Size(71, 17)
        Me.qchkUseFTE.TabIndex = 9
        Me.qchkUseFTE.Text = "Use FTE:"
        Me.qchkUseFTE.UseVisualStyleBackColor = True
        '
        'qchkAddBase
        '
        Me.qchkAddBase.AutoSize = True
        Me.qchkAddBase.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkAddBase.Location = New System.Drawing.Point(409, 198)
        Me.qchkAddBase.Name = "qchkAddBase"
        Me.qchkAddBase.Size = New System.Drawing.Size(87, 17)
        Me.qchkAddBase.TabIndex = 11
        Me.qchkAddBase.Text = "Add to Base:"
        Me.qchkAddBase.UseVisualStyleBackColor = True
        '
        'qchkAddBaseInclude
        '
        Me.qchkAddBaseInclude.AutoSize = True
        Me.qchkAddBaseInclude.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkAddBaseInclude.Location = New System.Drawing.Point(17, 223)
        Me.qchkAddBaseInclude.Name = "qchkAddBaseInclude"
        Me.qchkAddBaseInclude.Size = New System.Drawing.Size(197, 17)
        Me.qchkAddBaseInclude.TabIndex = 12
        Me.qchkAddBaseInclude.Text = "Include 'Add to Base' Bonus Values:"
        Me.qchkAddBaseInclude.UseVisualStyleBackColor = True
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(230, 201)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(122, 13)
        Me.TeltanorLabel8.TabIndex = 10
        Me.TeltanorLabel8.Text = "Use in PPHIST/Hr Calc:"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'qtxtInclHist
        '
        Me.qtxtInclHist.AllowNegativeNumbers = False
        Me.qtxtInclHist.AssociateLabel = Nothing
        Me.qtxtInclHist.AssociateLabelAutoSize = False
        Me.qtxtInclHist.AssociateLabelHighlightOnFocus = False
        Me.qtxtInclHist.AssociateLabelPadding = 0
        Me.qtxtInclHist.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtInclHist.AssociateLabelText = Nothing
        Me.qtxtInclHist.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtInclHist.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtInclHist.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtInclHist.ChangeBackColorOnFocus = True
        Me.qtxtInclHist.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtxtInclHist.Editable = True
        Me.qtxtInclHist.EnforceLowerCase = False
        Me.qtxtInclHist.EnforceNormalCase = False
        Me.qtxtInclHist.EnforceUpperCase = False
        Me.qtxtInclHist.HasAssociateLabel = False
        Me.qtxtInclHist.Location = New System.Drawing.Point(358, 198)
        Me.qtxtInclHist.MaxLength = 1
        Me.qtxtInclHist.MoneyPrecision = 2
        Me.qtxtInclHist.Name = "qtxtInclHist"
        Me.qtxtInclHist.Size = New System.Drawing.Size(28, 20)
        Me.qtxtInclHist.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtInclHist.StripTabsFromClipboardText = True
        Me.qtxtInclHist.TabIndex = 9
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(314, 230)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel9.TabIndex = 111
        Me.TeltanorLabel9.Text = "RFU1:"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'qtxtRFU1
        '
        Me.qtxtRFU1.AllowNegativeNumbers = False
        Me.qtxtRFU1.AssociateLabel = Nothing
        Me.qtxtRFU1.AssociateLabelAutoSize = False
        Me.qtxtRFU1.AssociateLabelHighlightOnFocus = False
        Me.qtxtRFU1.AssociateLabelPadding = 0
        Me.qtxtRFU1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtRFU1.AssociateLabelText = Nothing
        Me.qtxtRFU1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtRFU1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtRFU1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtRFU1.ChangeBackColorOnFocus = True
        Me.qtxtRFU1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtxtRFU1.Editable = True
        Me.qtxtRFU1.EnforceLowerCase = False
        Me.qtxtRFU1.EnforceNormalCase = False
        Me.qtxtRFU1.EnforceUpperCase = False
        Me.qtxtRFU1.HasAssociateLabel = False
        Me.qtxtRFU1.Location = New System.Drawing.Point(358, 224)
        Me.qtxtRFU1.MaxLength = 1
        Me.qtxtRFU1.MoneyPrecision = 2
        Me.qtxtRFU1.Name = "qtxtRFU1"
        Me.qtxtRFU1.Size = New System.Drawing.Size(28, 20)
        Me.qtxtRFU1.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtRFU1.StripTabsFromClipboardText = True
        Me.qtxtRFU1.TabIndex = 13
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(438, 227)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel10.TabIndex = 113
        Me.TeltanorLabel10.Text = "RFU2:"
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'qtxtRFU2
        '
        Me.qtxtRFU2.AllowNegativeNumbers = False
        Me.qtxtRFU2.AssociateLabel = Nothing
        Me.qtxtRFU2.AssociateLabelAutoSize = False
        Me.qtxtRFU2.AssociateLabelHighlightOnFocus = False
        Me.qtxtRFU2.AssociateLabelPadding = 0
        Me.qtxtRFU2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtRFU2.AssociateLabelText = Nothing
        Me.qtxtRFU2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtRFU2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtRFU2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtRFU2.ChangeBackColorOnFocus = True
        Me.qtxtRFU2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtxtRFU2.Editable = True
        Me.qtxtRFU2.EnforceLowerCase = False
        Me.qtxtRFU2.EnforceNormalCase = False
        Me.qtxtRFU2.EnforceUpperCase = False
        Me.qtxtRFU2.HasAssociateLabel = False
        Me.qtxtRFU2.Location = New System.Drawing.Point(482, 224)
        Me.qtxtRFU2.MaxLength = 1
        Me.qtxtRFU2.MoneyPrecision = 2
        Me.qtxtRFU2.Name = "qtxtRFU2"
        Me.qtxtRFU2.Size = New System.Drawing.Size(28, 20)
        Me.qtxtRFU2.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtRFU2.StripTabsFromClipboardText = True
        Me.qtxtRFU2.TabIndex = 14
        '
        'qcmbPayrollLoad
        '
        Me.qcmbPayrollLoad.AssociateLabel = Nothing
        Me.qcmbPayrollLoad.AssociateLabelAutoSize = False
        Me.qcmbPayrollLoad.AssociateLabelHighlightOnFocus = False
        Me.qcmbPayrollLoad.AssociateLabelPadding = 0
        Me.qcmbPayrollLoad.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbPayrollLoad.AssociateLabelText = Nothing
        Me.qcmbPayrollLoad.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbPayrollLoad.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbPayrollLoad.BackColor = System.Drawing.Color.White
        Me.qcmbPayrollLoad.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbPayrollLoad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbPayrollLoad.Editable = True
        Me.qcmbPayrollLoad.FormattingEnabled = True
        Me.qcmbPayrollLoad.GrowOnGotFocus = False
        Me.qcmbPayrollLoad.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbPayrollLoad.HasAssociateLabel = False
        Me.qcmbPayrollLoad.IsMasterFile = False
        Me.qcmbPayrollLoad.Location = New System.Drawing.Point(84, 256)
        Me.qcmbPayrollLoad.Name = "qcmbPayrollLoad"
        Me.qcmbPayrollLoad.Size = New System.Drawing.Size(201, 21)
        Me.qcmbPayrollLoad.TabIndex = 15
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.AutoSize = True
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(10, 259)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(68, 13)
        Me.TeltanorLabel11.TabIndex = 114
        Me.TeltanorLabel11.Text = "Payroll Load:"
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'qcmbPayType
        '
        Me.qcmbPayType.AssociateLabel = Nothing
        Me.qcmbPayType.AssociateLabelAutoSize = False
        Me.qcmbPayType.AssociateLabelHighlightOnFocus = False
        Me.qcmbPayType.AssociateLabelPadding = 0
        Me.qcmbPayType.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbPayType.AssociateLabelText = Nothing
        Me.qcmbPayType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbPayType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbPayType.BackColor = System.Drawing.Color.White
        Me.qcmbPayType.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbPayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbPayType.Editable = True
        Me.qcmbPayType.FormattingEnabled = True
        Me.qcmbPayType.GrowOnGotFocus = False
        Me.qcmbPayType.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbPayType.HasAssociateLabel = False
        Me.qcmbPayType.IsMasterFile = False
        Me.qcmbPayType.Location = New System.Drawing.Point(405, 259)
        Me.qcmbPayType.Name = "qcmbPayType"
        Me.qcmbPayType.Size = New System.Drawing.Size(247, 21)
        Me.qcmbPayType.TabIndex = 16
        '
        'TeltanorLabel12
        '
        Me.TeltanorLabel12.AutoSize = True
        Me.TeltanorLabel12.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel12.BorderWidth = 1.3!
        Me.TeltanorLabel12.Location = New System.Drawing.Point(321, 262)
        Me.TeltanorLabel12.Name = "TeltanorLabel12"
        Me.TeltanorLabel12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.Size = New System.Drawing.Size(82, 13)
        Me.TeltanorLabel12.TabIndex = 116
        Me.TeltanorLabel12.Text = "Load Pay Type:"
        Me.TeltanorLabel12.WillDrawBorder = True
        '
        'TeltanorLabel13
        '
        Me.TeltanorLabel13.AutoSize = True
        Me.TeltanorLabel13.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel13.BorderWidth = 1.3!
        Me.TeltanorLabel13.Location = New System.Drawing.Point(81, 292)
        Me.TeltanorLabel13.Name = "TeltanorLabel13"
        Me.TeltanorLabel13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.Size = New System.Drawing.Size(139, 13)
        Me.TeltanorLabel13.TabIndex = 119
        Me.TeltanorLabel13.Text = "Default Payroll Bonus Code:"
        Me.TeltanorLabel13.WillDrawBorder = True
        '
        'TeltanorTextBox4
        '
        Me.TeltanorTextBox4.AllowNegativeNumbers = False
        Me.TeltanorTextBox4.AssociateLabel = Nothing
        Me.TeltanorTextBox4.AssociateLabelAutoSize = False
        Me.TeltanorTextBox4.AssociateLabelHighlightOnFocus = False
        Me.TeltanorTextBox4.AssociateLabelPadding = 0
        Me.TeltanorTextBox4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.TeltanorTextBox4.AssociateLabelText = Nothing
        Me.TeltanorTextBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TeltanorTextBox4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TeltanorTextBox4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.TeltanorTextBox4.ChangeBackColorOnFocus = True
        Me.TeltanorTextBox4.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.TeltanorTextBox4.Editable = True
        Me.TeltanorTextBox4.EnforceLowerCase = False
        Me.TeltanorTextBox4.EnforceNormalCase = False
        Me.TeltanorTextBox4.EnforceUpperCase = False
        Me.TeltanorTextBox4.HasAssociateLabel = False
        Me.TeltanorTextBox4.Location = New System.Drawing.Point(303, 290)
        Me.TeltanorTextBox4.MaxLength = 4
        Me.TeltanorTextBox4.MoneyPrecision = 2
        Me.TeltanorTextBox4.Name = "TeltanorTextBox4"
        Me.TeltanorTextBox4.Size = New System.Drawing.Size(79, 20)
        Me.TeltanorTextBox4.StripTabsAndNewlinesFromClipboardText = False
        Me.TeltanorTextBox4.StripTabsFromClipboardText = True
        Me.TeltanorTextBox4.TabIndex = 16
        Me.TeltanorTextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TeltanorTextBox4.Visible = False
        '
        'lblLevel1
        '
        Me.lblLevel1.AutoSize = True
        Me.lblLevel1.BorderColor = System.Drawing.Color.Blue
        Me.lblLevel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblLevel1.BorderWidth = 1.3!
        Me.lblLevel1.Location = New System.Drawing.Point(96, 321)
        Me.lblLevel1.Name = "lblLevel1"
        Me.lblLevel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblLevel1.Size = New System.Drawing.Size(33, 13)
        Me.lblLevel1.TabIndex = 120
        Me.lblLevel1.Text = "Level"
        Me.lblLevel1.WillDrawBorder = True
        '
        'lblAmount1
        '
        Me.lblAmount1.AutoSize = True
        Me.lblAmount1.BorderColor = System.Drawing.Color.Blue
        Me.lblAmount1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblAmount1.BorderWidth = 1.3!
        Me.lblAmount1.Location = New System.Drawing.Point(158, 321)
        Me.lblAmount1.Name = "lblAmount1"
        Me.lblAmount1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblAmount1.Size = New System.Drawing.Size(43, 13)
        Me.lblAmount1.TabIndex = 121
        Me.lblAmount1.Text = "Amount"
        Me.lblAmount1.WillDrawBorder = True
        '
        'TeltanorLabel16
        '
        Me.TeltanorLabel16.AutoSize = True
        Me.TeltanorLabel16.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel16.BorderWidth = 1.3!
        Me.TeltanorLabel16.Location = New System.Drawing.Point(226, 321)
        Me.TeltanorLabel16.Name = "TeltanorLabel16"
        Me.TeltanorLabel16.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.Size = New System.Drawing.Size(65, 13)
        Me.TeltanorLabel16.TabIndex = 122
        Me.TeltanorLabel16.Text = "Bonus Code"
        Me.TeltanorLabel16.WillDrawBorder = True
        '
        'qtxtLevel1
        '
        Me.qtxtLevel1.AllowNegativeNumbers = False
        Me.qtxtLevel1.AssociateLabel = Nothing
        Me.qtxtLevel1.AssociateLabelAutoSize = False
        Me.qtxtLevel1.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel1.AssociateLabelPadding = 0
        Me.qtxtLevel1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel1.AssociateLabelText = Nothing
        Me.qtxtLevel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel1.ChangeBackColorOnFocus = True
        Me.qtxtLevel1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel1.Editable = True
        Me.qtxtLevel1.EnforceLowerCase = False
        Me.qtxtLevel1.EnforceNormalCase = False
        Me.qtxtLevel1.EnforceUpperCase = False
        Me.qtxtLevel1.HasAssociateLabel = False
        Me.qtxtLevel1.Location = New System.Drawing.Point(84, 337)
        Me.qtxtLevel1.MaxLength = 4
        Me.qtxtLevel1.MoneyPrecision = 2
        Me.qtxtLevel1.Name = "qtxtLevel1"
        Me.qtxtLevel1.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel1.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel1.StripTabsFromClipboardText = True
        Me.qtxtLevel1.TabIndex = 18
        '
        'qtxtAmount1
        '
        Me.qtxtAmount1.AllowNegativeNumbers = False
        Me.qtxtAmount1.AssociateLabel = Nothing
        Me.qtxtAmount1.AssociateLabelAutoSize = False
        Me.qtxtAmount1.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount1.AssociateLabelPadding = 0
        Me.qtxtAmount1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount1.AssociateLabelText = Nothing
        Me.qtxtAmount1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount1.ChangeBackColorOnFocus = True
        Me.qtxtAmount1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount1.Editable = True
        Me.qtxtAmount1.EnforceLowerCase = False
        Me.qtxtAmount1.EnforceNormalCase = False
        Me.qtxtAmount1.EnforceUpperCase = False
        Me.qtxtAmount1.HasAssociateLabel = False
        Me.qtxtAmount1.Location = New System.Drawing.Point(137, 337)
        Me.qtxtAmount1.MaxLength = 10
        Me.qtxtAmount1.MoneyPrecision = 2
        Me.qtxtAmount1.Name = "qtxtAmount1"
        Me.qtxtAmount1.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount1.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount1.StripTabsFromClipboardText = True
        Me.qtxtAmount1.TabIndex = 19
        Me.qtxtAmount1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtAmount2
        '
        Me.qtxtAmount2.AllowNegativeNumbers = False
        Me.qtxtAmount2.AssociateLabel = Nothing
        Me.qtxtAmount2.AssociateLabelAutoSize = False
        Me.qtxtAmount2.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount2.AssociateLabelPadding = 0
        Me.qtxtAmount2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount2.AssociateLabelText = Nothing
        Me.qtxtAmount2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount2.ChangeBackColorOnFocus = True
        Me.qtxtAmount2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount2.Editable = True
        Me.qtxtAmount2.EnforceLowerCase = False
        Me.qtxtAmount2.EnforceNormalCase = False
        Me.qtxtAmount2.EnforceUpperCase = False
        Me.qtxtAmount2.HasAssociateLabel = False
        Me.qtxtAmount2.Location = New System.Drawing.Point(405, 337)
        Me.qtxtAmount2.MaxLength = 10
        Me.qtxtAmount2.MoneyPrecision = 2
        Me.qtxtAmount2.Name = "qtxtAmount2"
        Me.qtxtAmount2.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount2.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount2.StripTabsFromClipboardText = True
        Me.qtxtAmount2.TabIndex = 22
        Me.qtxtAmount2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel2
        '
        Me.qtxtLevel2.AllowNegativeNumbers = False
        Me.qtxtLevel2.AssociateLabel = Nothing
        Me.qtxtLevel2.AssociateLabelAutoSize = False
        Me.qtxtLevel2.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel2.AssociateLabelPadding = 0
        Me.qtxtLevel2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel2.AssociateLabelText = Nothing
        Me.qtxtLevel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel2.ChangeBackColorOnFocus = True
        Me.qtxtLevel2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel2.Editable = True
        Me.qtxtLevel2.EnforceLowerCase = False
        Me.qtxtLevel2.EnforceNormalCase = False
        Me.qtxtLevel2.EnforceUpperCase = False
        Me.qtxtLevel2.HasAssociateLabel = False
        Me.qtxtLevel2.Location = New System.Drawing.Point(352, 337)
        Me.qtxtLevel2.MaxLength = 4
        Me.qtxtLevel2.MoneyPrecision = 2
        Me.qtxtLevel2.Name = "qtxtLevel2"
        Me.qtxtLevel2.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel2.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel2.StripTabsFromClipboardText = True
        Me.qtxtLevel2.TabIndex = 21
        '
        'TeltanorLabel17
        '
        Me.TeltanorLabel17.AutoSize = True
        Me.TeltanorLabel17.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel17.BorderWidth = 1.3!
        Me.TeltanorLabel17.Location = New System.Drawing.Point(494, 321)
        Me.TeltanorLabel17.Name = "TeltanorLabel17"
        Me.TeltanorLabel17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.Size = New System.Drawing.Size(65, 13)
        Me.TeltanorLabel17.TabIndex = 128
        Me.TeltanorLabel17.Text = "Bonus Code"
        Me.TeltanorLabel17.WillDrawBorder = True
        '
        'lblAmount2
        '
        Me.lblAmount2.AutoSize = True
        Me.lblAmount2.BorderColor = System.Drawing.Color.Blue
        Me.lblAmount2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblAmount2.BorderWidth = 1.3!
        Me.lblAmount2.Location = New System.Drawing.Point(426, 321)
        Me.lblAmount2.Name = "lblAmount2"
        Me.lblAmount2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblAmount2.Size = New System.Drawing.Size(43, 13)
        Me.lblAmount2.TabIndex = 127
        Me.lblAmount2.Text = "Amount"
        Me.lblAmount2.WillDrawBorder = True
        '
        'lblLevel2
        '
        Me.lblLevel2.AutoSize = True
        Me.lblLevel2.BorderColor = System.Drawing.Color.Blue
        Me.lblLevel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblLevel2.BorderWidth = 1.3!
        Me.lblLevel2.Location = New System.Drawing.Point(364, 321)
        Me.lblLevel2.Name = "lblLevel2"
        Me.lblLevel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblLevel2.Size = New System.Drawing.Size(33, 13)
        Me.lblLevel2.TabIndex = 126
        Me.lblLevel2.Text = "Level"
        Me.lblLevel2.WillDrawBorder = True
        '
        'TeltanorLabel20
        '
        Me.TeltanorLabel20.AutoSize = True
        Me.TeltanorLabel20.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel20.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel20.BorderWidth = 1.3!
        Me.TeltanorLabel20.Location = New System.Drawing.Point(62, 340)
        Me.TeltanorLabel20.Name = "TeltanorLabel20"
        Me.TeltanorLabel20.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel20.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel20.TabIndex = 132
        Me.TeltanorLabel20.Text = "1."
        Me.TeltanorLabel20.WillDrawBorder = True
        '
        'TeltanorLabel21
        '
        Me.TeltanorLabel21.AutoSize = True
        Me.TeltanorLabel21.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel21.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel21.BorderWidth = 1.3!
        Me.TeltanorLabel21.Location = New System.Drawing.Point(329, 340)
        Me.TeltanorLabel21.Name = "TeltanorLabel21"
        Me.TeltanorLabel21.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel21.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel21.TabIndex = 133
        Me.TeltanorLabel21.Text = "2."
        Me.TeltanorLabel21.WillDrawBorder = True
        '
        'TeltanorLabel22
        '
        Me.TeltanorLabel22.AutoSize = True
        Me.TeltanorLabel22.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel22.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel22.BorderWidth = 1.3!
        Me.TeltanorLabel22.Location = New System.Drawing.Point(329, 366)
        Me.TeltanorLabel22.Name = "TeltanorLabel22"
        Me.TeltanorLabel22.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel22.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel22.TabIndex = 141
        Me.TeltanorLabel22.Text = "4."
        Me.TeltanorLabel22.WillDrawBorder = True
        '
        'TeltanorLabel23
        '
        Me.TeltanorLabel23.AutoSize = True
        Me.TeltanorLabel23.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel23.BorderWidth = 1.3!
        Me.TeltanorLabel23.Location = New System.Drawing.Point(62, 366)
        Me.TeltanorLabel23.Name = "TeltanorLabel23"
        Me.TeltanorLabel23.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel23.TabIndex = 140
        Me.TeltanorLabel23.Text = "3."
        Me.TeltanorLabel23.WillDrawBorder = True
        '
        'qtxtAmount4
        '
        Me.qtxtAmount4.AllowNegativeNumbers = False
        Me.qtxtAmount4.AssociateLabel = Nothing
        Me.qtxtAmount4.AssociateLabelAutoSize = False
        Me.qtxtAmount4.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount4.AssociateLabelPadding = 0
        Me.qtxtAmount4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount4.AssociateLabelText = Nothing
        Me.qtxtAmount4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount4.ChangeBackColorOnFocus = True
        Me.qtxtAmount4.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount4.Editable = True
        Me.qtxtAmount4.EnforceLowerCase = False
        Me.qtxtAmount4.EnforceNormalCase = False
        Me.qtxtAmount4.EnforceUpperCase = False
        Me.qtxtAmount4.HasAssociateLabel = False
        Me.qtxtAmount4.Location = New System.Drawing.Point(405, 363)
        Me.qtxtAmount4.MaxLength = 10
        Me.qtxtAmount4.MoneyPrecision = 2
        Me.qtxtAmount4.Name = "qtxtAmount4"
        Me.qtxtAmount4.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount4.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount4.StripTabsFromClipboardText = True
        Me.qtxtAmount4.TabIndex = 28
        Me.qtxtAmount4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel4
        '
        Me.qtxtLevel4.AllowNegativeNumbers = False
        Me.qtxtLevel4.AssociateLabel = Nothing
        Me.qtxtLevel4.AssociateLabelAutoSize = False
        Me.qtxtLevel4.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel4.AssociateLabelPadding = 0
        Me.qtxtLevel4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel4.AssociateLabelText = Nothing
        Me.qtxtLevel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel4.ChangeBackColorOnFocus = True
        Me.qtxtLevel4.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel4.Editable = True
        Me.qtxtLevel4.EnforceLowerCase = False
        Me.qtxtLevel4.EnforceNormalCase = False
        Me.qtxtLevel4.EnforceUpperCase = False
        Me.qtxtLevel4.HasAssociateLabel = False
        Me.qtxtLevel4.Location = New System.Drawing.Point(352, 363)
        Me.qtxtLevel4.MaxLength = 4
        Me.qtxtLevel4.MoneyPrecision = 2
        Me.qtxtLevel4.Name = "qtxtLevel4"
        Me.qtxtLevel4.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel4.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel4.StripTabsFromClipboardText = True
        Me.qtxtLevel4.TabIndex = 27
        '
        'qtxtAmount3
        '
        Me.qtxtAmount3.AllowNegativeNumbers = False
        Me.qtxtAmount3.AssociateLabel = Nothing
        Me.qtxtAmount3.AssociateLabelAutoSize = False
        Me.qtxtAmount3.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount3.AssociateLabelPadding = 0
        Me.qtxtAmount3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount3.AssociateLabelText = Nothing
        Me.qtxtAmount3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount3.ChangeBackColorOnFocus = True
        Me.qtxtAmount3.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount3.Editable = True
        Me.qtxtAmount3.EnforceLowerCase = False
        Me.qtxtAmount3.EnforceNormalCase = False
        Me.qtxtAmount3.EnforceUpperCase = False
        Me.qtxtAmount3.HasAssociateLabel = False
        Me.qtxtAmount3.Location = New System.Drawing.Point(137, 363)
        Me.qtxtAmount3.MaxLength = 10
        Me.qtxtAmount3.MoneyPrecision = 2
        Me.qtxtAmount3.Name = "qtxtAmount3"
        Me.qtxtAmount3.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount3.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount3.StripTabsFromClipboardText = True
        Me.qtxtAmount3.TabIndex = 25
        Me.qtxtAmount3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel3
        '
        Me.qtxtLevel3.AllowNegativeNumbers = False
        Me.qtxtLevel3.AssociateLabel = Nothing
        Me.qtxtLevel3.AssociateLabelAutoSize = False
        Me.qtxtLevel3.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel3.AssociateLabelPadding = 0
        Me.qtxtLevel3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel3.AssociateLabelText = Nothing
        Me.qtxtLevel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel3.ChangeBackColorOnFocus = True
        Me.qtxtLevel3.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel3.Editable = True
        Me.qtxtLevel3.EnforceLowerCase = False
        Me.qtxtLevel3.EnforceNormalCase = False
        Me.qtxtLevel3.EnforceUpperCase = False
        Me.qtxtLevel3.HasAssociateLabel = False
        Me.qtxtLevel3.Location = New System.Drawing.Point(84, 363)
        Me.qtxtLevel3.MaxLength = 4
        Me.qtxtLevel3.MoneyPrecision = 2
        Me.qtxtLevel3.Name = "qtxtLevel3"
        Me.qtxtLevel3.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel3.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel3.StripTabsFromClipboardText = True
        Me.qtxtLevel3.TabIndex = 24
        '
        'TeltanorLabel24
        '
        Me.TeltanorLabel24.AutoSize = True
        Me.TeltanorLabel24.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel24.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel24.BorderWidth = 1.3!
        Me.TeltanorLabel24.Location = New System.Drawing.Point(329, 392)
        Me.TeltanorLabel24.Name = "TeltanorLabel24"
        Me.TeltanorLabel24.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel24.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel24.TabIndex = 149
        Me.TeltanorLabel24.Text = "6."
        Me.TeltanorLabel24.WillDrawBorder = True
        '
        'TeltanorLabel25
        '
        Me.TeltanorLabel25.AutoSize = True
        Me.TeltanorLabel25.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel25.BorderWidth = 1.3!
        Me.TeltanorLabel25.Location = New System.Drawing.Point(62, 392)
        Me.TeltanorLabel25.Name = "TeltanorLabel25"
        Me.TeltanorLabel25.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel25.TabIndex = 148
        Me.TeltanorLabel25.Text = "5."
        Me.TeltanorLabel25.WillDrawBorder = True
        '
        'qtxtAmount6
        '
        Me.qtxtAmount6.AllowNegativeNumbers = False
        Me.qtxtAmount6.AssociateLabel = Nothing
        Me.qtxtAmount6.AssociateLabelAutoSize = False
        Me.qtxtAmount6.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount6.AssociateLabelPadding = 0
        Me.qtxtAmount6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount6.AssociateLabelText = Nothing
        Me.qtxtAmount6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount6.ChangeBackColorOnFocus = True
        Me.qtxtAmount6.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount6.Editable = True
        Me.qtxtAmount6.EnforceLowerCase = False
        Me.qtxtAmount6.EnforceNormalCase = False
        Me.qtxtAmount6.EnforceUpperCase = False
        Me.qtxtAmount6.HasAssociateLabel = False
        Me.qtxtAmount6.Location = New System.Drawing.Point(405, 389)
        Me.qtxtAmount6.MaxLength = 10
        Me.qtxtAmount6.MoneyPrecision = 2
        Me.qtxtAmount6.Name = "qtxtAmount6"
        Me.qtxtAmount6.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount6.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount6.StripTabsFromClipboardText = True
        Me.qtxtAmount6.TabIndex = 34
        Me.qtxtAmount6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel6
        '
        Me.qtxtLevel6.AllowNegativeNumbers = False
        Me.qtxtLevel6.AssociateLabel = Nothing
        Me.qtxtLevel6.AssociateLabelAutoSize = False
        Me.qtxtLevel6.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel6.AssociateLabelPadding = 0
        Me.qtxtLevel6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel6.AssociateLabelText = Nothing
        Me.qtxtLevel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel6.ChangeBackColorOnFocus = True
        Me.qtxtLevel6.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel6.Editable = True
        Me.qtxtLevel6.EnforceLowerCase = False
        Me.qtxtLevel6.EnforceNormalCase = False
        Me.qtxtLevel6.EnforceUpperCase = False
        Me.qtxtLevel6.HasAssociateLabel = False
        Me.qtxtLevel6.Location = New System.Drawing.Point(352, 389)
        Me.qtxtLevel6.MaxLength = 4
        Me.qtxtLevel6.MoneyPrecision = 2
        Me.qtxtLevel6.Name = "qtxtLevel6"
        Me.qtxtLevel6.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel6.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel6.StripTabsFromClipboardText = True
        Me.qtxtLevel6.TabIndex = 33
        '
        'qtxtAmount5
        '
        Me.qtxtAmount5.AllowNegativeNumbers = False
        Me.qtxtAmount5.AssociateLabel = Nothing
        Me.qtxtAmount5.AssociateLabelAutoSize = False
        Me.qtxtAmount5.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount5.AssociateLabelPadding = 0
        Me.qtxtAmount5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount5.AssociateLabelText = Nothing
        Me.qtxtAmount5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount5.ChangeBackColorOnFocus = True
        Me.qtxtAmount5.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount5.Editable = True
        Me.qtxtAmount5.EnforceLowerCase = False
        Me.qtxtAmount5.EnforceNormalCase = False
        Me.qtxtAmount5.EnforceUpperCase = False
        Me.qtxtAmount5.HasAssociateLabel = False
        Me.qtxtAmount5.Location = New System.Drawing.Point(137, 389)
        Me.qtxtAmount5.MaxLength = 10
        Me.qtxtAmount5.MoneyPrecision = 2
        Me.qtxtAmount5.Name = "qtxtAmount5"
        Me.qtxtAmount5.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount5.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount5.StripTabsFromClipboardText = True
        Me.qtxtAmount5.TabIndex = 31
        Me.qtxtAmount5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel5
        '
        Me.qtxtLevel5.AllowNegativeNumbers = False
        Me.qtxtLevel5.AssociateLabel = Nothing
        Me.qtxtLevel5.AssociateLabelAutoSize = False
        Me.qtxtLevel5.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel5.AssociateLabelPadding = 0
        Me.qtxtLevel5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel5.AssociateLabelText = Nothing
        Me.qtxtLevel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel5.ChangeBackColorOnFocus = True
        Me.qtxtLevel5.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel5.Editable = True
        Me.qtxtLevel5.EnforceLowerCase = False
        Me.qtxtLevel5.EnforceNormalCase = False
        Me.qtxtLevel5.EnforceUpperCase = False
        Me.qtxtLevel5.HasAssociateLabel = False
        Me.qtxtLevel5.Location = New System.Drawing.Point(84, 389)
        Me.qtxtLevel5.MaxLength = 4
        Me.qtxtLevel5.MoneyPrecision = 2
        Me.qtxtLevel5.Name = "qtxtLevel5"
        Me.qtxtLevel5.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel5.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel5.StripTabsFromClipboardText = True
        Me.qtxtLevel5.TabIndex = 30
        '
        'TeltanorLabel26
        '
        Me.TeltanorLabel26.AutoSize = True
        Me.TeltanorLabel26.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel26.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel26.BorderWidth = 1.3!
        Me.TeltanorLabel26.Location = New System.Drawing.Point(329, 418)
        Me.TeltanorLabel26.Name = "TeltanorLabel26"
        Me.TeltanorLabel26.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel26.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel26.TabIndex = 157
        Me.TeltanorLabel26.Text = "8."
        Me.TeltanorLabel26.WillDrawBorder = True
        '
        'TeltanorLabel27
        '
        Me.TeltanorLabel27.AutoSize = True
        Me.TeltanorLabel27.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel27.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel27.BorderWidth = 1.3!
        Me.TeltanorLabel27.Location = New System.Drawing.Point(62, 418)
        Me.TeltanorLabel27.Name = "TeltanorLabel27"
        Me.TeltanorLabel27.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel27.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel27.TabIndex = 156
        Me.TeltanorLabel27.Text = "7."
        Me.TeltanorLabel27.WillDrawBorder = True
        '
        'qtxtAmount8
        '
        Me.qtxtAmount8.AllowNegativeNumbers = False
        Me.qtxtAmount8.AssociateLabel = Nothing
        Me.qtxtAmount8.AssociateLabelAutoSize = False
        Me.qtxtAmount8.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount8.AssociateLabelPadding = 0
        Me.qtxtAmount8.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount8.AssociateLabelText = Nothing
        Me.qtxtAmount8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount8.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount8.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount8.ChangeBackColorOnFocus = True
        Me.qtxtAmount8.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount8.Editable = True
        Me.qtxtAmount8.EnforceLowerCase = False
        Me.qtxtAmount8.EnforceNormalCase = False
        Me.qtxtAmount8.EnforceUpperCase = False
        Me.qtxtAmount8.HasAssociateLabel = False
        Me.qtxtAmount8.Location = New System.Drawing.Point(405, 415)
        Me.qtxtAmount8.MaxLength = 10
        Me.qtxtAmount8.MoneyPrecision = 2
        Me.qtxtAmount8.Name = "qtxtAmount8"
        Me.qtxtAmount8.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount8.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount8.StripTabsFromClipboardText = True
        Me.qtxtAmount8.TabIndex = 40
        Me.qtxtAmount8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel8
        '
        Me.qtxtLevel8.AllowNegativeNumbers = False
        Me.qtxtLevel8.AssociateLabel = Nothing
        Me.qtxtLevel8.AssociateLabelAutoSize = False
        Me.qtxtLevel8.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel8.AssociateLabelPadding = 0
        Me.qtxtLevel8.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel8.AssociateLabelText = Nothing
        Me.qtxtLevel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel8.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel8.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel8.ChangeBackColorOnFocus = True
        Me.qtxtLevel8.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel8.Editable = True
        Me.qtxtLevel8.EnforceLowerCase = False
        Me.qtxtLevel8.EnforceNormalCase = False
        Me.qtxtLevel8.EnforceUpperCase = False
        Me.qtxtLevel8.HasAssociateLabel = False
        Me.qtxtLevel8.Location = New System.Drawing.Point(352, 415)
        Me.qtxtLevel8.MaxLength = 4
        Me.qtxtLevel8.MoneyPrecision = 2
        Me.qtxtLevel8.Name = "qtxtLevel8"
        Me.qtxtLevel8.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel8.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel8.StripTabsFromClipboardText = True
        Me.qtxtLevel8.TabIndex = 39
        '
        'qtxtAmount7
        '
        Me.qtxtAmount7.AllowNegativeNumbers = False
        Me.qtxtAmount7.AssociateLabel = Nothing
        Me.qtxtAmount7.AssociateLabelAutoSize = False
        Me.qtxtAmount7.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount7.AssociateLabelPadding = 0
        Me.qtxtAmount7.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount7.AssociateLabelText = Nothing
        Me.qtxtAmount7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount7.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount7.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount7.ChangeBackColorOnFocus = True
        Me.qtxtAmount7.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount7.Editable = True
        Me.qtxtAmount7.EnforceLowerCase = False
        Me.qtxtAmount7.EnforceNormalCase = False
        Me.qtxtAmount7.EnforceUpperCase = False
        Me.qtxtAmount7.HasAssociateLabel = False
        Me.qtxtAmount7.Location = New System.Drawing.Point(137, 415)
        Me.qtxtAmount7.MaxLength = 10
        Me.qtxtAmount7.MoneyPrecision = 2
        Me.qtxtAmount7.Name = "qtxtAmount7"
        Me.qtxtAmount7.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount7.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount7.StripTabsFromClipboardText = True
        Me.qtxtAmount7.TabIndex = 37
        Me.qtxtAmount7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel7
        '
        Me.qtxtLevel7.AllowNegativeNumbers = False
        Me.qtxtLevel7.AssociateLabel = Nothing
        Me.qtxtLevel7.AssociateLabelAutoSize = False
        Me.qtxtLevel7.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel7.AssociateLabelPadding = 0
        Me.qtxtLevel7.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel7.AssociateLabelText = Nothing
        Me.qtxtLevel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel7.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel7.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel7.ChangeBackColorOnFocus = True
        Me.qtxtLevel7.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel7.Editable = True
        Me.qtxtLevel7.EnforceLowerCase = False
        Me.qtxtLevel7.EnforceNormalCase = False
        Me.qtxtLevel7.EnforceUpperCase = False
        Me.qtxtLevel7.HasAssociateLabel = False
        Me.qtxtLevel7.Location = New System.Drawing.Point(84, 415)
        Me.qtxtLevel7.MaxLength = 4
        Me.qtxtLevel7.MoneyPrecision = 2
        Me.qtxtLevel7.Name = "qtxtLevel7"
        Me.qtxtLevel7.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel7.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel7.StripTabsFromClipboardText = True
        Me.qtxtLevel7.TabIndex = 36
        '
        'TeltanorLabel28
        '
        Me.TeltanorLabel28.AutoSize = True
        Me.TeltanorLabel28.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel28.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel28.BorderWidth = 1.3!
        Me.TeltanorLabel28.Location = New System.Drawing.Point(329, 444)
        Me.TeltanorLabel28.Name = "TeltanorLabel28"
        Me.TeltanorLabel28.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel28.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel28.TabIndex = 165
        Me.TeltanorLabel28.Text = "10."
        Me.TeltanorLabel28.WillDrawBorder = True
        '
        'TeltanorLabel29
        '
        Me.TeltanorLabel29.AutoSize = True
        Me.TeltanorLabel29.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel29.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel29.BorderWidth = 1.3!
        Me.TeltanorLabel29.Location = New System.Drawing.Point(62, 444)
        Me.TeltanorLabel29.Name = "TeltanorLabel29"
        Me.TeltanorLabel29.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel29.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel29.TabIndex = 164
        Me.TeltanorLabel29.Text = "9."
        Me.TeltanorLabel29.WillDrawBorder = True
        '
        'qtxtAmount10
        '
        Me.qtxtAmount10.AllowNegativeNumbers = False
        Me.qtxtAmount10.AssociateLabel = Nothing
        Me.qtxtAmount10.AssociateLabelAutoSize = False
        Me.qtxtAmount10.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount10.AssociateLabelPadding = 0
        Me.qtxtAmount10.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount10.AssociateLabelText = Nothing
        Me.qtxtAmount10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount10.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount10.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount10.ChangeBackColorOnFocus = True
        Me.qtxtAmount10.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount10.Editable = True
        Me.qtxtAmount10.EnforceLowerCase = False
        Me.qtxtAmount10.EnforceNormalCase = False
        Me.qtxtAmount10.EnforceUpperCase = False
        Me.qtxtAmount10.HasAssociateLabel = False
        Me.qtxtAmount10.Location = New System.Drawing.Point(405, 441)
        Me.qtxtAmount10.MaxLength = 10
        Me.qtxtAmount10.MoneyPrecision = 2
        Me.qtxtAmount10.Name = "qtxtAmount10"
        Me.qtxtAmount10.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount10.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount10.StripTabsFromClipboardText = True
        Me.qtxtAmount10.TabIndex = 46
        Me.qtxtAmount10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel10
        '
        Me.qtxtLevel10.AllowNegativeNumbers = False
        Me.qtxtLevel10.AssociateLabel = Nothing
        Me.qtxtLevel10.AssociateLabelAutoSize = False
        Me.qtxtLevel10.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel10.AssociateLabelPadding = 0
        Me.qtxtLevel10.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel10.AssociateLabelText = Nothing
        Me.qtxtLevel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel10.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel10.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel10.ChangeBackColorOnFocus = True
        Me.qtxtLevel10.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel10.Editable = True
        Me.qtxtLevel10.EnforceLowerCase = False
        Me.qtxtLevel10.EnforceNormalCase = False
        Me.qtxtLevel10.EnforceUpperCase = False
        Me.qtxtLevel10.HasAssociateLabel = False
        Me.qtxtLevel10.Location = New System.Drawing.Point(352, 441)
        Me.qtxtLevel10.MaxLength = 4
        Me.qtxtLevel10.MoneyPrecision = 2
        Me.qtxtLevel10.Name = "qtxtLevel10"
        Me.qtxtLevel10.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel10.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel10.StripTabsFromClipboardText = True
        Me.qtxtLevel10.TabIndex = 45
        '
        'qtxtAmount9
        '
        Me.qtxtAmount9.AllowNegativeNumbers = False
        Me.qtxtAmount9.AssociateLabel = Nothing
        Me.qtxtAmount9.AssociateLabelAutoSize = False
        Me.qtxtAmount9.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount9.AssociateLabelPadding = 0
        Me.qtxtAmount9.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount9.AssociateLabelText = Nothing
        Me.qtxtAmount9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount9.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount9.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount9.ChangeBackColorOnFocus = True
        Me.qtxtAmount9.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount9.Editable = True
        Me.qtxtAmount9.EnforceLowerCase = False
        Me.qtxtAmount9.EnforceNormalCase = False
        Me.qtxtAmount9.EnforceUpperCase = False
        Me.qtxtAmount9.HasAssociateLabel = False
        Me.qtxtAmount9.Location = New System.Drawing.Point(137, 441)
        Me.qtxtAmount9.MaxLength = 10
        Me.qtxtAmount9.MoneyPrecision = 2
        Me.qtxtAmount9.Name = "qtxtAmount9"
        Me.qtxtAmount9.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount9.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount9.StripTabsFromClipboardText = True
        Me.qtxtAmount9.TabIndex = 43
        Me.qtxtAmount9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel9
        '
        Me.qtxtLevel9.AllowNegativeNumbers = False
        Me.qtxtLevel9.AssociateLabel = Nothing
        Me.qtxtLevel9.AssociateLabelAutoSize = False
        Me.qtxtLevel9.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel9.AssociateLabelPadding = 0
        Me.qtxtLevel9.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel9.AssociateLabelText = Nothing
        Me.qtxtLevel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel9.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel9.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel9.ChangeBackColorOnFocus = True
        Me.qtxtLevel9.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel9.Editable = True
        Me.qtxtLevel9.EnforceLowerCase = False
        Me.qtxtLevel9.EnforceNormalCase = False
        Me.qtxtLevel9.EnforceUpperCase = False
        Me.qtxtLevel9.HasAssociateLabel = False
        Me.qtxtLevel9.Location = New System.Drawing.Point(84, 441)
        Me.qtxtLevel9.MaxLength = 4
        Me.qtxtLevel9.MoneyPrecision = 2
        Me.qtxtLevel9.Name = "qtxtLevel9"
        Me.qtxtLevel9.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel9.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel9.StripTabsFromClipboardText = True
        Me.qtxtLevel9.TabIndex = 42
        '
        'TeltanorLabel30
        '
        Me.TeltanorLabel30.AutoSize = True
        Me.TeltanorLabel30.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel30.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel30.BorderWidth = 1.3!
        Me.TeltanorLabel30.Location = New System.Drawing.Point(329, 574)
        Me.TeltanorLabel30.Name = "TeltanorLabel30"
        Me.TeltanorLabel30.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel30.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel30.TabIndex = 205
        Me.TeltanorLabel30.Text = "20."
        Me.TeltanorLabel30.WillDrawBorder = True
        '
        'TeltanorLabel31
        '
        Me.TeltanorLabel31.AutoSize = True
        Me.TeltanorLabel31.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel31.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel31.BorderWidth = 1.3!
        Me.TeltanorLabel31.Location = New System.Drawing.Point(62, 574)
        Me.TeltanorLabel31.Name = "TeltanorLabel31"
        Me.TeltanorLabel31.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel31.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel31.TabIndex = 204
        Me.TeltanorLabel31.Text = "19."
        Me.TeltanorLabel31.WillDrawBorder = True
        '
        'qtxtAmount20
        '
        Me.qtxtAmount20.AllowNegativeNumbers = False
        Me.qtxtAmount20.AssociateLabel = Nothing
        Me.qtxtAmount20.AssociateLabelAutoSize = False
        Me.qtxtAmount20.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount20.AssociateLabelPadding = 0
        Me.qtxtAmount20.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount20.AssociateLabelText = Nothing
        Me.qtxtAmount20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount20.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount20.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount20.ChangeBackColorOnFocus = True
        Me.qtxtAmount20.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount20.Editable = True
        Me.qtxtAmount20.EnforceLowerCase = False
        Me.qtxtAmount20.EnforceNormalCase = False
        Me.qtxtAmount20.EnforceUpperCase = False
        Me.qtxtAmount20.HasAssociateLabel = False
        Me.qtxtAmount20.Location = New System.Drawing.Point(405, 571)
        Me.qtxtAmount20.MaxLength = 10
        Me.qtxtAmount20.MoneyPrecision = 2
        Me.qtxtAmount20.Name = "qtxtAmount20"
        Me.qtxtAmount20.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount20.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount20.StripTabsFromClipboardText = True
        Me.qtxtAmount20.TabIndex = 76
        Me.qtxtAmount20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel20
        '
        Me.qtxtLevel20.AllowNegativeNumbers = False
        Me.qtxtLevel20.AssociateLabel = Nothing
        Me.qtxtLevel20.AssociateLabelAutoSize = False
        Me.qtxtLevel20.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel20.AssociateLabelPadding = 0
        Me.qtxtLevel20.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel20.AssociateLabelText = Nothing
        Me.qtxtLevel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel20.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel20.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel20.ChangeBackColorOnFocus = True
        Me.qtxtLevel20.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel20.Editable = True
        Me.qtxtLevel20.EnforceLowerCase = False
        Me.qtxtLevel20.EnforceNormalCase = False
        Me.qtxtLevel20.EnforceUpperCase = False
        Me.qtxtLevel20.HasAssociateLabel = False
        Me.qtxtLevel20.Location = New System.Drawing.Point(352, 571)
        Me.qtxtLevel20.MaxLength = 4
        Me.qtxtLevel20.MoneyPrecision = 2
        Me.qtxtLevel20.Name = "qtxtLevel20"
        Me.qtxtLevel20.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel20.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel20.StripTabsFromClipboardText = True
        Me.qtxtLevel20.TabIndex = 75
        '
        'qtxtAmount19
        '
        Me.qtxtAmount19.AllowNegativeNumbers = False
        Me.qtxtAmount19.AssociateLabel = Nothing
        Me.qtxtAmount19.AssociateLabelAutoSize = False
        Me.qtxtAmount19.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount19.AssociateLabelPadding = 0
        Me.qtxtAmount19.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount19.AssociateLabelText = Nothing
        Me.qtxtAmount19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount19.ChangeBackColorOnFocus = True
        Me.qtxtAmount19.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount19.Editable = True
        Me.qtxtAmount19.EnforceLowerCase = False
        Me.qtxtAmount19.EnforceNormalCase = False
        Me.qtxtAmount19.EnforceUpperCase = False
        Me.qtxtAmount19.HasAssociateLabel = False
        Me.qtxtAmount19.Location = New System.Drawing.Point(137, 571)
        Me.qtxtAmount19.MaxLength = 10
        Me.qtxtAmount19.MoneyPrecision = 2
        Me.qtxtAmount19.Name = "qtxtAmount19"
        Me.qtxtAmount19.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount19.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount19.StripTabsFromClipboardText = True
        Me.qtxtAmount19.TabIndex = 73
        Me.qtxtAmount19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel19
        '
        Me.qtxtLevel19.AllowNegativeNumbers = False
        Me.qtxtLevel19.AssociateLabel = Nothing
        Me.qtxtLevel19.AssociateLabelAutoSize = False
        Me.qtxtLevel19.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel19.AssociateLabelPadding = 0
        Me.qtxtLevel19.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel19.AssociateLabelText = Nothing
        Me.qtxtLevel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel19.ChangeBackColorOnFocus = True
        Me.qtxtLevel19.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel19.Editable = True
        Me.qtxtLevel19.EnforceLowerCase = False
        Me.qtxtLevel19.EnforceNormalCase = False
        Me.qtxtLevel19.EnforceUpperCase = False
        Me.qtxtLevel19.HasAssociateLabel = False
        Me.qtxtLevel19.Location = New System.Drawing.Point(84, 571)
        Me.qtxtLevel19.MaxLength = 4
        Me.qtxtLevel19.MoneyPrecision = 2
        Me.qtxtLevel19.Name = "qtxtLevel19"
        Me.qtxtLevel19.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel19.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel19.StripTabsFromClipboardText = True
        Me.qtxtLevel19.TabIndex = 72
        '
        'TeltanorLabel32
        '
        Me.TeltanorLabel32.AutoSize = True
        Me.TeltanorLabel32.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel32.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel32.BorderWidth = 1.3!
        Me.TeltanorLabel32.Location = New System.Drawing.Point(329, 548)
        Me.TeltanorLabel32.Name = "TeltanorLabel32"
        Me.TeltanorLabel32.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel32.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel32.TabIndex = 197
        Me.TeltanorLabel32.Text = "18."
        Me.TeltanorLabel32.WillDrawBorder = True
        '
        'TeltanorLabel33
        '
        Me.TeltanorLabel33.AutoSize = True
        Me.TeltanorLabel33.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel33.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel33.BorderWidth = 1.3!
        Me.TeltanorLabel33.Location = New System.Drawing.Point(62, 548)
        Me.TeltanorLabel33.Name = "TeltanorLabel33"
        Me.TeltanorLabel33.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel33.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel33.TabIndex = 196
        Me.TeltanorLabel33.Text = "17."
        Me.TeltanorLabel33.WillDrawBorder = True
        '
        'qtxtAmount18
        '
        Me.qtxtAmount18.AllowNegativeNumbers = False
        Me.qtxtAmount18.AssociateLabel = Nothing
        Me.qtxtAmount18.AssociateLabelAutoSize = False
        Me.qtxtAmount18.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount18.AssociateLabelPadding = 0
        Me.qtxtAmount18.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount18.AssociateLabelText = Nothing
        Me.qtxtAmount18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount18.ChangeBackColorOnFocus = True
        Me.qtxtAmount18.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount18.Editable = True
        Me.qtxtAmount18.EnforceLowerCase = False
        Me.qtxtAmount18.EnforceNormalCase = False
        Me.qtxtAmount18.EnforceUpperCase = False
        Me.qtxtAmount18.HasAssociateLabel = False
        Me.qtxtAmount18.Location = New System.Drawing.Point(405, 545)
        Me.qtxtAmount18.MaxLength = 10
        Me.qtxtAmount18.MoneyPrecision = 2
        Me.qtxtAmount18.Name = "qtxtAmount18"
        Me.qtxtAmount18.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount18.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount18.StripTabsFromClipboardText = True
        Me.qtxtAmount18.TabIndex = 70
        Me.qtxtAmount18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel18
        '
        Me.qtxtLevel18.AllowNegativeNumbers = False
        Me.qtxtLevel18.AssociateLabel = Nothing
        Me.qtxtLevel18.AssociateLabelAutoSize = False
        Me.qtxtLevel18.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel18.AssociateLabelPadding = 0
        Me.qtxtLevel18.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel18.AssociateLabelText = Nothing
        Me.qtxtLevel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel18.ChangeBackColorOnFocus = True
        Me.qtxtLevel18.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel18.Editable = True
        Me.qtxtLevel18.EnforceLowerCase = False
        Me.qtxtLevel18.EnforceNormalCase = False
        Me.qtxtLevel18.EnforceUpperCase = False
        Me.qtxtLevel18.HasAssociateLabel = False
        Me.qtxtLevel18.Location = New System.Drawing.Point(352, 545)
        Me.qtxtLevel18.MaxLength = 4
        Me.qtxtLevel18.MoneyPrecision = 2
        Me.qtxtLevel18.Name = "qtxtLevel18"
        Me.qtxtLevel18.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel18.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel18.StripTabsFromClipboardText = True
        Me.qtxtLevel18.TabIndex = 69
        '
        'qtxtAmount17
        '
        Me.qtxtAmount17.AllowNegativeNumbers = False
        Me.qtxtAmount17.AssociateLabel = Nothing
        Me.qtxtAmount17.AssociateLabelAutoSize = False
        Me.qtxtAmount17.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount17.AssociateLabelPadding = 0
        Me.qtxtAmount17.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount17.AssociateLabelText = Nothing
        Me.qtxtAmount17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount17.ChangeBackColorOnFocus = True
        Me.qtxtAmount17.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount17.Editable = True
        Me.qtxtAmount17.EnforceLowerCase = False
        Me.qtxtAmount17.EnforceNormalCase = False
        Me.qtxtAmount17.EnforceUpperCase = False
        Me.qtxtAmount17.HasAssociateLabel = False
        Me.qtxtAmount17.Location = New System.Drawing.Point(137, 545)
        Me.qtxtAmount17.MaxLength = 10
        Me.qtxtAmount17.MoneyPrecision = 2
        Me.qtxtAmount17.Name = "qtxtAmount17"
        Me.qtxtAmount17.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount17.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount17.StripTabsFromClipboardText = True
        Me.qtxtAmount17.TabIndex = 67
        Me.qtxtAmount17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel17
        '
        Me.qtxtLevel17.AllowNegativeNumbers = False
        Me.qtxtLevel17.AssociateLabel = Nothing
        Me.qtxtLevel17.AssociateLabelAutoSize = False
        Me.qtxtLevel17.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel17.AssociateLabelPadding = 0
        Me.qtxtLevel17.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel17.AssociateLabelText = Nothing
        Me.qtxtLevel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel17.ChangeBackColorOnFocus = True
        Me.qtxtLevel17.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel17.Editable = True
        Me.qtxtLevel17.EnforceLowerCase = False
        Me.qtxtLevel17.EnforceNormalCase = False
        Me.qtxtLevel17.EnforceUpperCase = False
        Me.qtxtLevel17.HasAssociateLabel = False
        Me.qtxtLevel17.Location = New System.Drawing.Point(84, 545)
        Me.qtxtLevel17.MaxLength = 4
        Me.qtxtLevel17.MoneyPrecision = 2
        Me.qtxtLevel17.Name = "qtxtLevel17"
        Me.qtxtLevel17.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel17.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel17.StripTabsFromClipboardText = True
        Me.qtxtLevel17.TabIndex = 66
        '
        'TeltanorLabel34
        '
        Me.TeltanorLabel34.AutoSize = True
        Me.TeltanorLabel34.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel34.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel34.BorderWidth = 1.3!
        Me.TeltanorLabel34.Location = New System.Drawing.Point(329, 522)
        Me.TeltanorLabel34.Name = "TeltanorLabel34"
        Me.TeltanorLabel34.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel34.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel34.TabIndex = 189
        Me.TeltanorLabel34.Text = "16."
        Me.TeltanorLabel34.WillDrawBorder = True
        '
        'TeltanorLabel35
        '
        Me.TeltanorLabel35.AutoSize = True
        Me.TeltanorLabel35.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel35.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel35.BorderWidth = 1.3!
        Me.TeltanorLabel35.Location = New System.Drawing.Point(62, 522)
        Me.TeltanorLabel35.Name = "TeltanorLabel35"
        Me.TeltanorLabel35.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel35.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel35.TabIndex = 188
        Me.TeltanorLabel35.Text = "15."
        Me.TeltanorLabel35.WillDrawBorder = True
        '
        'qtxtAmount16
        '
        Me.qtxtAmount16.AllowNegativeNumbers = False
        Me.qtxtAmount16.AssociateLabel = Nothing
        Me.qtxtAmount16.AssociateLabelAutoSize = False
        Me.qtxtAmount16.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount16.AssociateLabelPadding = 0
        Me.qtxtAmount16.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount16.AssociateLabelText = Nothing
        Me.qtxtAmount16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount16.ChangeBackColorOnFocus = True
        Me.qtxtAmount16.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount16.Editable = True
        Me.qtxtAmount16.EnforceLowerCase = False
        Me.qtxtAmount16.EnforceNormalCase = False
        Me.qtxtAmount16.EnforceUpperCase = False
        Me.qtxtAmount16.HasAssociateLabel = False
        Me.qtxtAmount16.Location = New System.Drawing.Point(405, 519)
        Me.qtxtAmount16.MaxLength = 10
        Me.qtxtAmount16.MoneyPrecision = 2
        Me.qtxtAmount16.Name = "qtxtAmount16"
        Me.qtxtAmount16.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount16.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount16.StripTabsFromClipboardText = True
        Me.qtxtAmount16.TabIndex = 64
        Me.qtxtAmount16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel16
        '
        Me.qtxtLevel16.AllowNegativeNumbers = False
        Me.qtxtLevel16.AssociateLabel = Nothing
        Me.qtxtLevel16.AssociateLabelAutoSize = False
        Me.qtxtLevel16.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel16.AssociateLabelPadding = 0
        Me.qtxtLevel16.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel16.AssociateLabelText = Nothing
        Me.qtxtLevel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel16.ChangeBackColorOnFocus = True
        Me.qtxtLevel16.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel16.Editable = True
        Me.qtxtLevel16.EnforceLowerCase = False
        Me.qtxtLevel16.EnforceNormalCase = False
        Me.qtxtLevel16.EnforceUpperCase = False
        Me.qtxtLevel16.HasAssociateLabel = False
        Me.qtxtLevel16.Location = New System.Drawing.Point(352, 519)
        Me.qtxtLevel16.MaxLength = 4
        Me.qtxtLevel16.MoneyPrecision = 2
        Me.qtxtLevel16.Name = "qtxtLevel16"
        Me.qtxtLevel16.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel16.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel16.StripTabsFromClipboardText = True
        Me.qtxtLevel16.TabIndex = 63
        '
        'qtxtAmount15
        '
        Me.qtxtAmount15.AllowNegativeNumbers = False
        Me.qtxtAmount15.AssociateLabel = Nothing
        Me.qtxtAmount15.AssociateLabelAutoSize = False
        Me.qtxtAmount15.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount15.AssociateLabelPadding = 0
        Me.qtxtAmount15.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount15.AssociateLabelText = Nothing
        Me.qtxtAmount15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount15.ChangeBackColorOnFocus = True
        Me.qtxtAmount15.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount15.Editable = True
        Me.qtxtAmount15.EnforceLowerCase = False
        Me.qtxtAmount15.EnforceNormalCase = False
        Me.qtxtAmount15.EnforceUpperCase = False
        Me.qtxtAmount15.HasAssociateLabel = False
        Me.qtxtAmount15.Location = New System.Drawing.Point(137, 519)
        Me.qtxtAmount15.MaxLength = 10
        Me.qtxtAmount15.MoneyPrecision = 2
        Me.qtxtAmount15.Name = "qtxtAmount15"
        Me.qtxtAmount15.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount15.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount15.StripTabsFromClipboardText = True
        Me.qtxtAmount15.TabIndex = 61
        Me.qtxtAmount15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel15
        '
        Me.qtxtLevel15.AllowNegativeNumbers = False
        Me.qtxtLevel15.AssociateLabel = Nothing
        Me.qtxtLevel15.AssociateLabelAutoSize = False
        Me.qtxtLevel15.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel15.AssociateLabelPadding = 0
        Me.qtxtLevel15.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel15.AssociateLabelText = Nothing
        Me.qtxtLevel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel15.ChangeBackColorOnFocus = True
        Me.qtxtLevel15.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel15.Editable = True
        Me.qtxtLevel15.EnforceLowerCase = False
        Me.qtxtLevel15.EnforceNormalCase = False
        Me.qtxtLevel15.EnforceUpperCase = False
        Me.qtxtLevel15.HasAssociateLabel = False
        Me.qtxtLevel15.Location = New System.Drawing.Point(84, 519)
        Me.qtxtLevel15.MaxLength = 4
        Me.qtxtLevel15.MoneyPrecision = 2
        Me.qtxtLevel15.Name = "qtxtLevel15"
        Me.qtxtLevel15.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel15.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel15.StripTabsFromClipboardText = True
        Me.qtxtLevel15.TabIndex = 60
        '
        'TeltanorLabel36
        '
        Me.TeltanorLabel36.AutoSize = True
        Me.TeltanorLabel36.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel36.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel36.BorderWidth = 1.3!
        Me.TeltanorLabel36.Location = New System.Drawing.Point(329, 496)
        Me.TeltanorLabel36.Name = "TeltanorLabel36"
        Me.TeltanorLabel36.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel36.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel36.TabIndex = 181
        Me.TeltanorLabel36.Text = "14."
        Me.TeltanorLabel36.WillDrawBorder = True
        '
        'TeltanorLabel37
        '
        Me.TeltanorLabel37.AutoSize = True
        Me.TeltanorLabel37.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel37.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel37.BorderWidth = 1.3!
        Me.TeltanorLabel37.Location = New System.Drawing.Point(62, 496)
        Me.TeltanorLabel37.Name = "TeltanorLabel37"
        Me.TeltanorLabel37.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel37.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel37.TabIndex = 180
        Me.TeltanorLabel37.Text = "13."
        Me.TeltanorLabel37.WillDrawBorder = True
        '
        'qtxtAmount14
        '
        Me.qtxtAmount14.AllowNegativeNumbers = False
        Me.qtxtAmount14.AssociateLabel = Nothing
        Me.qtxtAmount14.AssociateLabelAutoSize = False
        Me.qtxtAmount14.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount14.AssociateLabelPadding = 0
        Me.qtxtAmount14.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount14.AssociateLabelText = Nothing
        Me.qtxtAmount14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount14.ChangeBackColorOnFocus = True
        Me.qtxtAmount14.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount14.Editable = True
        Me.qtxtAmount14.EnforceLowerCase = False
        Me.qtxtAmount14.EnforceNormalCase = False
        Me.qtxtAmount14.EnforceUpperCase = False
        Me.qtxtAmount14.HasAssociateLabel = False
        Me.qtxtAmount14.Location = New System.Drawing.Point(405, 493)
        Me.qtxtAmount14.MaxLength = 10
        Me.qtxtAmount14.MoneyPrecision = 2
        Me.qtxtAmount14.Name = "qtxtAmount14"
        Me.qtxtAmount14.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount14.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount14.StripTabsFromClipboardText = True
        Me.qtxtAmount14.TabIndex = 58
        Me.qtxtAmount14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel14
        '
        Me.qtxtLevel14.AllowNegativeNumbers = False
        Me.qtxtLevel14.AssociateLabel = Nothing
        Me.qtxtLevel14.AssociateLabelAutoSize = False
        Me.qtxtLevel14.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel14.AssociateLabelPadding = 0
        Me.qtxtLevel14.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel14.AssociateLabelText = Nothing
        Me.qtxtLevel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel14.ChangeBackColorOnFocus = True
        Me.qtxtLevel14.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel14.Editable = True
        Me.qtxtLevel14.EnforceLowerCase = False
        Me.qtxtLevel14.EnforceNormalCase = False
        Me.qtxtLevel14.EnforceUpperCase = False
        Me.qtxtLevel14.HasAssociateLabel = False
        Me.qtxtLevel14.Location = New System.Drawing.Point(352, 493)
        Me.qtxtLevel14.MaxLength = 4
        Me.qtxtLevel14.MoneyPrecision = 2
        Me.qtxtLevel14.Name = "qtxtLevel14"
        Me.qtxtLevel14.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel14.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel14.StripTabsFromClipboardText = True
        Me.qtxtLevel14.TabIndex = 57
        '
        'qtxtAmount13
        '
        Me.qtxtAmount13.AllowNegativeNumbers = False
        Me.qtxtAmount13.AssociateLabel = Nothing
        Me.qtxtAmount13.AssociateLabelAutoSize = False
        Me.qtxtAmount13.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount13.AssociateLabelPadding = 0
        Me.qtxtAmount13.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount13.AssociateLabelText = Nothing
        Me.qtxtAmount13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount13.ChangeBackColorOnFocus = True
        Me.qtxtAmount13.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount13.Editable = True
        Me.qtxtAmount13.EnforceLowerCase = False
        Me.qtxtAmount13.EnforceNormalCase = False
        Me.qtxtAmount13.EnforceUpperCase = False
        Me.qtxtAmount13.HasAssociateLabel = False
        Me.qtxtAmount13.Location = New System.Drawing.Point(137, 493)
        Me.qtxtAmount13.MaxLength = 10
        Me.qtxtAmount13.MoneyPrecision = 2
        Me.qtxtAmount13.Name = "qtxtAmount13"
        Me.qtxtAmount13.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount13.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount13.StripTabsFromClipboardText = True
        Me.qtxtAmount13.TabIndex = 55
        Me.qtxtAmount13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel13
        '
        Me.qtxtLevel13.AllowNegativeNumbers = False
        Me.qtxtLevel13.AssociateLabel = Nothing
        Me.qtxtLevel13.AssociateLabelAutoSize = False
        Me.qtxtLevel13.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel13.AssociateLabelPadding = 0
        Me.qtxtLevel13.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel13.AssociateLabelText = Nothing
        Me.qtxtLevel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel13.ChangeBackColorOnFocus = True
        Me.qtxtLevel13.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel13.Editable = True
        Me.qtxtLevel13.EnforceLowerCase = False
        Me.qtxtLevel13.EnforceNormalCase = False
        Me.qtxtLevel13.EnforceUpperCase = False
        Me.qtxtLevel13.HasAssociateLabel = False
        Me.qtxtLevel13.Location = New System.Drawing.Point(84, 493)
        Me.qtxtLevel13.MaxLength = 4
        Me.qtxtLevel13.MoneyPrecision = 2
        Me.qtxtLevel13.Name = "qtxtLevel13"
        Me.qtxtLevel13.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel13.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel13.StripTabsFromClipboardText = True
        Me.qtxtLevel13.TabIndex = 54
        '
        'TeltanorLabel38
        '
        Me.TeltanorLabel38.AutoSize = True
        Me.TeltanorLabel38.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel38.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel38.BorderWidth = 1.3!
        Me.TeltanorLabel38.Location = New System.Drawing.Point(329, 470)
        Me.TeltanorLabel38.Name = "TeltanorLabel38"
        Me.TeltanorLabel38.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel38.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel38.TabIndex = 173
        Me.TeltanorLabel38.Text = "12."
        Me.TeltanorLabel38.WillDrawBorder = True
        '
        'TeltanorLabel39
        '
        Me.TeltanorLabel39.AutoSize = True
        Me.TeltanorLabel39.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel39.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel39.BorderWidth = 1.3!
        Me.TeltanorLabel39.Location = New System.Drawing.Point(62, 470)
        Me.TeltanorLabel39.Name = "TeltanorLabel39"
        Me.TeltanorLabel39.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel39.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel39.TabIndex = 172
        Me.TeltanorLabel39.Text = "11."
        Me.TeltanorLabel39.WillDrawBorder = True
        '
        'qtxtAmount12
        '
        Me.qtxtAmount12.AllowNegativeNumbers = False
        Me.qtxtAmount12.AssociateLabel = Nothing
        Me.qtxtAmount12.AssociateLabelAutoSize = False
        Me.qtxtAmount12.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount12.AssociateLabelPadding = 0
        Me.qtxtAmount12.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount12.AssociateLabelText = Nothing
        Me.qtxtAmount12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount12.ChangeBackColorOnFocus = True
        Me.qtxtAmount12.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount12.Editable = True
        Me.qtxtAmount12.EnforceLowerCase = False
        Me.qtxtAmount12.EnforceNormalCase = False
        Me.qtxtAmount12.EnforceUpperCase = False
        Me.qtxtAmount12.HasAssociateLabel = False
        Me.qtxtAmount12.Location = New System.Drawing.Point(405, 467)
        Me.qtxtAmount12.MaxLength = 10
        Me.qtxtAmount12.MoneyPrecision = 2
        Me.qtxtAmount12.Name = "qtxtAmount12"
        Me.qtxtAmount12.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount12.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount12.StripTabsFromClipboardText = True
        Me.qtxtAmount12.TabIndex = 52
        Me.qtxtAmount12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel12
        '
        Me.qtxtLevel12.AllowNegativeNumbers = False
        Me.qtxtLevel12.AssociateLabel = Nothing
        Me.qtxtLevel12.AssociateLabelAutoSize = False
        Me.qtxtLevel12.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel12.AssociateLabelPadding = 0
        Me.qtxtLevel12.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel12.AssociateLabelText = Nothing
        Me.qtxtLevel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel12.ChangeBackColorOnFocus = True
        Me.qtxtLevel12.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel12.Editable = True
        Me.qtxtLevel12.EnforceLowerCase = False
        Me.qtxtLevel12.EnforceNormalCase = False
        Me.qtxtLevel12.EnforceUpperCase = False
        Me.qtxtLevel12.HasAssociateLabel = False
        Me.qtxtLevel12.Location = New System.Drawing.Point(352, 467)
        Me.qtxtLevel12.MaxLength = 4
        Me.qtxtLevel12.MoneyPrecision = 2
        Me.qtxtLevel12.Name = "qtxtLevel12"
        Me.qtxtLevel12.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel12.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel12.StripTabsFromClipboardText = True
        Me.qtxtLevel12.TabIndex = 51
        '
        'qtxtAmount11
        '
        Me.qtxtAmount11.AllowNegativeNumbers = False
        Me.qtxtAmount11.AssociateLabel = Nothing
        Me.qtxtAmount11.AssociateLabelAutoSize = False
        Me.qtxtAmount11.AssociateLabelHighlightOnFocus = False
        Me.qtxtAmount11.AssociateLabelPadding = 0
        Me.qtxtAmount11.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAmount11.AssociateLabelText = Nothing
        Me.qtxtAmount11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount11.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAmount11.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAmount11.ChangeBackColorOnFocus = True
        Me.qtxtAmount11.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Money
        Me.qtxtAmount11.Editable = True
        Me.qtxtAmount11.EnforceLowerCase = False
        Me.qtxtAmount11.EnforceNormalCase = False
        Me.qtxtAmount11.EnforceUpperCase = False
        Me.qtxtAmount11.HasAssociateLabel = False
        Me.qtxtAmount11.Location = New System.Drawing.Point(137, 467)
        Me.qtxtAmount11.MaxLength = 10
        Me.qtxtAmount11.MoneyPrecision = 2
        Me.qtxtAmount11.Name = "qtxtAmount11"
        Me.qtxtAmount11.Size = New System.Drawing.Size(80, 20)
        Me.qtxtAmount11.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAmount11.StripTabsFromClipboardText = True
        Me.qtxtAmount11.TabIndex = 49
        Me.qtxtAmount11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtLevel11
        '
        Me.qtxtLevel11.AllowNegativeNumbers = False
        Me.qtxtLevel11.AssociateLabel = Nothing
        Me.qtxtLevel11.AssociateLabelAutoSize = False
        Me.qtxtLevel11.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel11.AssociateLabelPadding = 0
        Me.qtxtLevel11.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtLevel11.AssociateLabelText = Nothing
        Me.qtxtLevel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel11.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel11.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel11.ChangeBackColorOnFocus = True
        Me.qtxtLevel11.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.qtxtLevel11.Editable = True
        Me.qtxtLevel11.EnforceLowerCase = False
        Me.qtxtLevel11.EnforceNormalCase = False
        Me.qtxtLevel11.EnforceUpperCase = False
        Me.qtxtLevel11.HasAssociateLabel = False
        Me.qtxtLevel11.Location = New System.Drawing.Point(84, 467)
        Me.qtxtLevel11.MaxLength = 4
        Me.qtxtLevel11.MoneyPrecision = 2
        Me.qtxtLevel11.Name = "qtxtLevel11"
        Me.qtxtLevel11.Size = New System.Drawing.Size(47, 20)
        Me.qtxtLevel11.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel11.StripTabsFromClipboardText = True
        Me.qtxtLevel11.TabIndex = 48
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
        Me.qtxtAbbr.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtxtAbbr.Editable = True
        Me.qtxtAbbr.EnforceLowerCase = False
        Me.qtxtAbbr.EnforceNormalCase = False
        Me.qtxtAbbr.EnforceUpperCase = False
        Me.qtxtAbbr.HasAssociateLabel = False
        Me.qtxtAbbr.Location = New System.Drawing.Point(674, 139)
        Me.qtxtAbbr.MaxLength = 8
        Me.qtxtAbbr.MoneyPrecision = 2
        Me.qtxtAbbr.Name = "qtxtAbbr"
        Me.qtxtAbbr.Size = New System.Drawing.Size(68, 20)
        Me.qtxtAbbr.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAbbr.StripTabsFromClipboardText = True
        Me.qtxtAbbr.TabIndex = 3
        '
        'TeltanorLabel40
        '
        Me.TeltanorLabel40.AutoSize = True
        Me.TeltanorLabel40.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel40.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel40.BorderWidth = 1.3!
        Me.TeltanorLabel40.Location = New System.Drawing.Point(606, -54)
        Me.TeltanorLabel40.Name = "TeltanorLabel40"
        Me.TeltanorLabel40.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel40.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel40.TabIndex = 208
        Me.TeltanorLabel40.Text = "Code:"
        Me.TeltanorLabel40.WillDrawBorder = True
        '
        'TeltanorTextBox6
        '
        Me.TeltanorTextBox6.AllowNegativeNumbers = False
        Me.TeltanorTextBox6.AssociateLabel = Nothing
        Me.TeltanorTextBox6.AssociateLabelAutoSize = False
        Me.TeltanorTextBox6.AssociateLabelHighlightOnFocus = False
        Me.TeltanorTextBox6.AssociateLabelPadding = 0
        Me.TeltanorTextBox6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.TeltanorTextBox6.AssociateLabelText = Nothing
        Me.TeltanorTextBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TeltanorTextBox6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TeltanorTextBox6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.TeltanorTextBox6.ChangeBackColorOnFocus = True
        Me.TeltanorTextBox6.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numbers
        Me.TeltanorTextBox6.Editable = True
        Me.TeltanorTextBox6.EnforceLowerCase = False
        Me.TeltanorTextBox6.EnforceNormalCase = False
        Me.TeltanorTextBox6.EnforceUpperCase = False
        Me.TeltanorTextBox6.HasAssociateLabel = False
        Me.TeltanorTextBox6.Location = New System.Drawing.Point(647, -57)
        Me.TeltanorTextBox6.MaxLength = 4
        Me.TeltanorTextBox6.MoneyPrecision = 2
        Me.TeltanorTextBox6.Name = "TeltanorTextBox6"
        Me.TeltanorTextBox6.Size = New System.Drawing.Size(47, 20)
        Me.TeltanorTextBox6.StripTabsAndNewlinesFromClipboardText = False
        Me.TeltanorTextBox6.StripTabsFromClipboardText = True
        Me.TeltanorTextBox6.TabIndex = 206
        Me.TeltanorTextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TeltanorLabel41
        '
        Me.TeltanorLabel41.AutoSize = True
        Me.TeltanorLabel41.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel41.BorderWidth = 1.3!
        Me.TeltanorLabel41.Location = New System.Drawing.Point(636, 144)
        Me.TeltanorLabel41.Name = "TeltanorLabel41"
        Me.TeltanorLabel41.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel41.TabIndex = 209
        Me.TeltanorLabel41.Text = "Abbr:"
        Me.TeltanorLabel41.WillDrawBorder = True
        '
        'qcmbBC1
        '
        Me.qcmbBC1.AssociateLabel = Nothing
        Me.qcmbBC1.AssociateLabelAutoSize = False
        Me.qcmbBC1.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC1.AssociateLabelPadding = 0
        Me.qcmbBC1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC1.AssociateLabelText = Nothing
        Me.qcmbBC1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC1.BackColor = System.Drawing.Color.White
        Me.qcmbBC1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC1.Editable = True
        Me.qcmbBC1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC1.FormattingEnabled = True
        Me.qcmbBC1.GrowOnGotFocus = True
        Me.qcmbBC1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC1.HasAssociateLabel = False
        Me.qcmbBC1.IsMasterFile = False
        Me.qcmbBC1.Location = New System.Drawing.Point(223, 336)
        Me.qcmbBC1.Name = "qcmbBC1"
        Me.qcmbBC1.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC1.TabIndex = 20
        '
        'qcmbBC3
        '
        Me.qcmbBC3.AssociateLabel = Nothing
        Me.qcmbBC3.AssociateLabelAutoSize = False
        Me.qcmbBC3.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC3.AssociateLabelPadding = 0
        Me.qcmbBC3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC3.AssociateLabelText = Nothing
        Me.qcmbBC3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC3.BackColor = System.Drawing.Color.White
        Me.qcmbBC3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC3.Editable = True
        Me.qcmbBC3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC3.FormattingEnabled = True
        Me.qcmbBC3.GrowOnGotFocus = True
        Me.qcmbBC3.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC3.HasAssociateLabel = False
        Me.qcmbBC3.IsMasterFile = False
        Me.qcmbBC3.Location = New System.Drawing.Point(223, 361)
        Me.qcmbBC3.Name = "qcmbBC3"
        Me.qcmbBC3.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC3.TabIndex = 26
        '
        'qcmbBC7
        '
        Me.qcmbBC7.AssociateLabel = Nothing
        Me.qcmbBC7.AssociateLabelAutoSize = False
        Me.qcmbBC7.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC7.AssociateLabelPadding = 0
        Me.qcmbBC7.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC7.AssociateLabelText = Nothing
        Me.qcmbBC7.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC7.BackColor = System.Drawing.Color.White
        Me.qcmbBC7.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC7.Editable = True
        Me.qcmbBC7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC7.FormattingEnabled = True
        Me.qcmbBC7.GrowOnGotFocus = True
        Me.qcmbBC7.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC7.HasAssociateLabel = False
        Me.qcmbBC7.IsMasterFile = False
        Me.qcmbBC7.Location = New System.Drawing.Point(223, 413)
        Me.qcmbBC7.Name = "qcmbBC7"
        Me.qcmbBC7.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC7.TabIndex = 38
        '
        'qcmbBC5
        '
        Me.qcmbBC5.AssociateLabel = Nothing
        Me.qcmbBC5.AssociateLabelAutoSize = False
        Me.qcmbBC5.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC5.AssociateLabelPadding = 0
        Me.qcmbBC5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC5.AssociateLabelText = Nothing
        Me.qcmbBC5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC5.BackColor = System.Drawing.Color.White
        Me.qcmbBC5.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC5.Editable = True
        Me.qcmbBC5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC5.FormattingEnabled = True
        Me.qcmbBC5.GrowOnGotFocus = True
        Me.qcmbBC5.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC5.HasAssociateLabel = False
        Me.qcmbBC5.IsMasterFile = False
        Me.qcmbBC5.Location = New System.Drawing.Point(223, 388)
        Me.qcmbBC5.Name = "qcmbBC5"
        Me.qcmbBC5.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC5.TabIndex = 32
        '
        'qcmbBC9
        '
        Me.qcmbBC9.AssociateLabel = Nothing
        Me.qcmbBC9.AssociateLabelAutoSize = False
        Me.qcmbBC9.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC9.AssociateLabelPadding = 0
        Me.qcmbBC9.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC9.AssociateLabelText = Nothing
        Me.qcmbBC9.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC9.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC9.BackColor = System.Drawing.Color.White
        Me.qcmbBC9.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC9.Editable = True
        Me.qcmbBC9.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC9.FormattingEnabled = True
        Me.qcmbBC9.GrowOnGotFocus = True
        Me.qcmbBC9.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC9.HasAssociateLabel = False
        Me.qcmbBC9.IsMasterFile = False
        Me.qcmbBC9.Location = New System.Drawing.Point(223, 440)
        Me.qcmbBC9.Name = "qcmbBC9"
        Me.qcmbBC9.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC9.TabIndex = 44
        '
        'qcmbBC19
        '
        Me.qcmbBC19.AssociateLabel = Nothing
        Me.qcmbBC19.AssociateLabelAutoSize = False
        Me.qcmbBC19.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC19.AssociateLabelPadding = 0
        Me.qcmbBC19.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC19.AssociateLabelText = Nothing
        Me.qcmbBC19.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC19.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC19.BackColor = System.Drawing.Color.White
        Me.qcmbBC19.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC19.Editable = True
        Me.qcmbBC19.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC19.FormattingEnabled = True
        Me.qcmbBC19.GrowOnGotFocus = True
        Me.qcmbBC19.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC19.HasAssociateLabel = False
        Me.qcmbBC19.IsMasterFile = False
        Me.qcmbBC19.Location = New System.Drawing.Point(223, 570)
        Me.qcmbBC19.Name = "qcmbBC19"
        Me.qcmbBC19.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC19.TabIndex = 74
        '
        'qcmbBC17
        '
        Me.qcmbBC17.AssociateLabel = Nothing
        Me.qcmbBC17.AssociateLabelAutoSize = False
        Me.qcmbBC17.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC17.AssociateLabelPadding = 0
        Me.qcmbBC17.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC17.AssociateLabelText = Nothing
        Me.qcmbBC17.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC17.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC17.BackColor = System.Drawing.Color.White
        Me.qcmbBC17.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC17.Editable = True
        Me.qcmbBC17.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC17.FormattingEnabled = True
        Me.qcmbBC17.GrowOnGotFocus = True
        Me.qcmbBC17.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC17.HasAssociateLabel = False
        Me.qcmbBC17.IsMasterFile = False
        Me.qcmbBC17.Location = New System.Drawing.Point(223, 544)
        Me.qcmbBC17.Name = "qcmbBC17"
        Me.qcmbBC17.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC17.TabIndex = 68
        '
        'qcmbBC15
        '
        Me.qcmbBC15.AssociateLabel = Nothing
        Me.qcmbBC15.AssociateLabelAutoSize = False
        Me.qcmbBC15.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC15.AssociateLabelPadding = 0
        Me.qcmbBC15.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC15.AssociateLabelText = Nothing
        Me.qcmbBC15.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC15.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC15.BackColor = System.Drawing.Color.White
        Me.qcmbBC15.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC15.Editable = True
        Me.qcmbBC15.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC15.FormattingEnabled = True
        Me.qcmbBC15.GrowOnGotFocus = True
        Me.qcmbBC15.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC15.HasAssociateLabel = False
        Me.qcmbBC15.IsMasterFile = False
        Me.qcmbBC15.Location = New System.Drawing.Point(223, 518)
        Me.qcmbBC15.Name = "qcmbBC15"
        Me.qcmbBC15.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC15.TabIndex = 62
        '
        'qcmbBC13
        '
        Me.qcmbBC13.AssociateLabel = Nothing
        Me.qcmbBC13.AssociateLabelAutoSize = False
        Me.qcmbBC13.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC13.AssociateLabelPadding = 0
        Me.qcmbBC13.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC13.AssociateLabelText = Nothing
        Me.qcmbBC13.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC13.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC13.BackColor = System.Drawing.Color.White
        Me.qcmbBC13.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC13.Editable = True
        Me.qcmbBC13.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC13.FormattingEnabled = True
        Me.qcmbBC13.GrowOnGotFocus = True
        Me.qcmbBC13.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC13.HasAssociateLabel = False
        Me.qcmbBC13.IsMasterFile = False
        Me.qcmbBC13.Location = New System.Drawing.Point(223, 492)
        Me.qcmbBC13.Name = "qcmbBC13"
        Me.qcmbBC13.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC13.TabIndex = 56
        '
        'qcmbBC11
        '
        Me.qcmbBC11.AssociateLabel = Nothing
        Me.qcmbBC11.AssociateLabelAutoSize = False
        Me.qcmbBC11.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC11.AssociateLabelPadding = 0
        Me.qcmbBC11.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC11.AssociateLabelText = Nothing
        Me.qcmbBC11.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC11.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC11.BackColor = System.Drawing.Color.White
        Me.qcmbBC11.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC11.Editable = True
        Me.qcmbBC11.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC11.FormattingEnabled = True
        Me.qcmbBC11.GrowOnGotFocus = True
        Me.qcmbBC11.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC11.HasAssociateLabel = False
        Me.qcmbBC11.IsMasterFile = False
        Me.qcmbBC11.Location = New System.Drawing.Point(223, 466)
        Me.qcmbBC11.Name = "qcmbBC11"
        Me.qcmbBC11.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC11.TabIndex = 50
        '
        'qcmbBC20
        '
        Me.qcmbBC20.AssociateLabel = Nothing
        Me.qcmbBC20.AssociateLabelAutoSize = False
        Me.qcmbBC20.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC20.AssociateLabelPadding = 0
        Me.qcmbBC20.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC20.AssociateLabelText = Nothing
        Me.qcmbBC20.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC20.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC20.BackColor = System.Drawing.Color.White
        Me.qcmbBC20.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC20.Editable = True
        Me.qcmbBC20.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC20.FormattingEnabled = True
        Me.qcmbBC20.GrowOnGotFocus = True
        Me.qcmbBC20.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC20.HasAssociateLabel = False
        Me.qcmbBC20.IsMasterFile = False
        Me.qcmbBC20.Location = New System.Drawing.Point(491, 570)
        Me.qcmbBC20.Name = "qcmbBC20"
        Me.qcmbBC20.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC20.TabIndex = 77
        '
        'qcmbBC18
        '
        Me.qcmbBC18.AssociateLabel = Nothing
        Me.qcmbBC18.AssociateLabelAutoSize = False
        Me.qcmbBC18.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC18.AssociateLabelPadding = 0
        Me.qcmbBC18.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC18.AssociateLabelText = Nothing
        Me.qcmbBC18.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC18.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC18.BackColor = System.Drawing.Color.White
        Me.qcmbBC18.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC18.Editable = True
        Me.qcmbBC18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC18.FormattingEnabled = True
        Me.qcmbBC18.GrowOnGotFocus = True
        Me.qcmbBC18.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC18.HasAssociateLabel = False
        Me.qcmbBC18.IsMasterFile = False
        Me.qcmbBC18.Location = New System.Drawing.Point(491, 544)
        Me.qcmbBC18.Name = "qcmbBC18"
        Me.qcmbBC18.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC18.TabIndex = 71
        '
        'qcmbBC16
        '
        Me.qcmbBC16.AssociateLabel = Nothing
        Me.qcmbBC16.AssociateLabelAutoSize = False
        Me.qcmbBC16.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC16.AssociateLabelPadding = 0
        Me.qcmbBC16.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC16.AssociateLabelText = Nothing
        Me.qcmbBC16.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC16.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC16.BackColor = System.Drawing.Color.White
        Me.qcmbBC16.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC16.Editable = True
        Me.qcmbBC16.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC16.FormattingEnabled = True
        Me.qcmbBC16.GrowOnGotFocus = True
        Me.qcmbBC16.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC16.HasAssociateLabel = False
        Me.qcmbBC16.IsMasterFile = False
        Me.qcmbBC16.Location = New System.Drawing.Point(491, 518)
        Me.qcmbBC16.Name = "qcmbBC16"
        Me.qcmbBC16.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC16.TabIndex = 65
        '
        'qcmbBC14
        '
        Me.qcmbBC14.AssociateLabel = Nothing
        Me.qcmbBC14.AssociateLabelAutoSize = False
        Me.qcmbBC14.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC14.AssociateLabelPadding = 0
        Me.qcmbBC14.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC14.AssociateLabelText = Nothing
        Me.qcmbBC14.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC14.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC14.BackColor = System.Drawing.Color.White
        Me.qcmbBC14.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC14.Editable = True
        Me.qcmbBC14.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC14.FormattingEnabled = True
        Me.qcmbBC14.GrowOnGotFocus = True
        Me.qcmbBC14.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC14.HasAssociateLabel = False
        Me.qcmbBC14.IsMasterFile = False
        Me.qcmbBC14.Location = New System.Drawing.Point(491, 492)
        Me.qcmbBC14.Name = "qcmbBC14"
        Me.qcmbBC14.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC14.TabIndex = 59
        '
        'qcmbBC12
        '
        Me.qcmbBC12.AssociateLabel = Nothing
        Me.qcmbBC12.AssociateLabelAutoSize = False
        Me.qcmbBC12.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC12.AssociateLabelPadding = 0
        Me.qcmbBC12.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC12.AssociateLabelText = Nothing
        Me.qcmbBC12.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC12.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC12.BackColor = System.Drawing.Color.White
        Me.qcmbBC12.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC12.Editable = True
        Me.qcmbBC12.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC12.FormattingEnabled = True
        Me.qcmbBC12.GrowOnGotFocus = True
        Me.qcmbBC12.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC12.HasAssociateLabel = False
        Me.qcmbBC12.IsMasterFile = False
        Me.qcmbBC12.Location = New System.Drawing.Point(491, 466)
        Me.qcmbBC12.Name = "qcmbBC12"
        Me.qcmbBC12.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC12.TabIndex = 53
        '
        'qcmbBC10
        '
        Me.qcmbBC10.AssociateLabel = Nothing
        Me.qcmbBC10.AssociateLabelAutoSize = False
        Me.qcmbBC10.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC10.AssociateLabelPadding = 0
        Me.qcmbBC10.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC10.AssociateLabelText = Nothing
        Me.qcmbBC10.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC10.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC10.BackColor = System.Drawing.Color.White
        Me.qcmbBC10.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC10.Editable = True
        Me.qcmbBC10.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC10.FormattingEnabled = True
        Me.qcmbBC10.GrowOnGotFocus = True
        Me.qcmbBC10.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC10.HasAssociateLabel = False
        Me.qcmbBC10.IsMasterFile = False
        Me.qcmbBC10.Location = New System.Drawing.Point(491, 440)
        Me.qcmbBC10.Name = "qcmbBC10"
        Me.qcmbBC10.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC10.TabIndex = 47
        '
        'qcmbBC8
        '
        Me.qcmbBC8.AssociateLabel = Nothing
        Me.qcmbBC8.AssociateLabelAutoSize = False
        Me.qcmbBC8.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC8.AssociateLabelPadding = 0
        Me.qcmbBC8.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC8.AssociateLabelText = Nothing
        Me.qcmbBC8.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC8.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC8.BackColor = System.Drawing.Color.White
        Me.qcmbBC8.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC8.Editable = True
        Me.qcmbBC8.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC8.FormattingEnabled = True
        Me.qcmbBC8.GrowOnGotFocus = True
        Me.qcmbBC8.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC8.HasAssociateLabel = False
        Me.qcmbBC8.IsMasterFile = False
        Me.qcmbBC8.Location = New System.Drawing.Point(491, 413)
        Me.qcmbBC8.Name = "qcmbBC8"
        Me.qcmbBC8.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC8.TabIndex = 41
        '
        'qcmbBC6
        '
        Me.qcmbBC6.AssociateLabel = Nothing
        Me.qcmbBC6.AssociateLabelAutoSize = False
        Me.qcmbBC6.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC6.AssociateLabelPadding = 0
        Me.qcmbBC6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC6.AssociateLabelText = Nothing
        Me.qcmbBC6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC6.BackColor = System.Drawing.Color.White
        Me.qcmbBC6.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC6.Editable = True
        Me.qcmbBC6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC6.FormattingEnabled = True
        Me.qcmbBC6.GrowOnGotFocus = True
        Me.qcmbBC6.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC6.HasAssociateLabel = False
        Me.qcmbBC6.IsMasterFile = False
        Me.qcmbBC6.Location = New System.Drawing.Point(491, 388)
        Me.qcmbBC6.Name = "qcmbBC6"
        Me.qcmbBC6.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC6.TabIndex = 35
        '
        'qcmbBC4
        '
        Me.qcmbBC4.AssociateLabel = Nothing
        Me.qcmbBC4.AssociateLabelAutoSize = False
        Me.qcmbBC4.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC4.AssociateLabelPadding = 0
        Me.qcmbBC4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC4.AssociateLabelText = Nothing
        Me.qcmbBC4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC4.BackColor = System.Drawing.Color.White
        Me.qcmbBC4.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC4.Editable = True
        Me.qcmbBC4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC4.FormattingEnabled = True
        Me.qcmbBC4.GrowOnGotFocus = True
        Me.qcmbBC4.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC4.HasAssociateLabel = False
        Me.qcmbBC4.IsMasterFile = False
        Me.qcmbBC4.Location = New System.Drawing.Point(491, 361)
        Me.qcmbBC4.Name = "qcmbBC4"
        Me.qcmbBC4.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC4.TabIndex = 29
        '
        'qcmbBC2
        '
        Me.qcmbBC2.AssociateLabel = Nothing
        Me.qcmbBC2.AssociateLabelAutoSize = False
        Me.qcmbBC2.AssociateLabelHighlightOnFocus = False
        Me.qcmbBC2.AssociateLabelPadding = 0
        Me.qcmbBC2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbBC2.AssociateLabelText = Nothing
        Me.qcmbBC2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbBC2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBC2.BackColor = System.Drawing.Color.White
        Me.qcmbBC2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBC2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBC2.Editable = True
        Me.qcmbBC2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qcmbBC2.FormattingEnabled = True
        Me.qcmbBC2.GrowOnGotFocus = True
        Me.qcmbBC2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Both
        Me.qcmbBC2.HasAssociateLabel = False
        Me.qcmbBC2.IsMasterFile = False
        Me.qcmbBC2.Location = New System.Drawing.Point(491, 336)
        Me.qcmbBC2.Name = "qcmbBC2"
        Me.qcmbBC2.Size = New System.Drawing.Size(71, 22)
        Me.qcmbBC2.TabIndex = 23
        '
        'qcmbDefaultBonus
        '
        Me.qcmbDefaultBonus.AssociateLabel = Nothing
        Me.qcmbDefaultBonus.AssociateLabelAutoSize = False
        Me.qcmbDefaultBonus.AssociateLabelHighlightOnFocus = False
        Me.qcmbDefaultBonus.AssociateLabelPadding = 0
        Me.qcmbDefaultBonus.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbDefaultBonus.AssociateLabelText = Nothing
        Me.qcmbDefaultBonus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.qcmbDefaultBonus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbDefaultBonus.BackColor = System.Drawing.Color.White
        Me.qcmbDefaultBonus.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbDefaultBonus.Editable = True
        Me.qcmbDefaultBonus.FormattingEnabled = True
        Me.qcmbDefaultBonus.GrowOnGotFocus = False
        Me.qcmbDefaultBonus.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbDefaultBonus.HasAssociateLabel = False
        Me.qcmbDefaultBonus.IsMasterFile = False
        Me.qcmbDefaultBonus.Location = New System.Drawing.Point(229, 289)
        Me.qcmbDefaultBonus.Name = "qcmbDefaultBonus"
        Me.qcmbDefaultBonus.Size = New System.Drawing.Size(279, 21)
        Me.qcmbDefaultBonus.TabIndex = 17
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
        'frmPBMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 616)
        Me.Controls.Add(Me.qcmbDefaultBonus)
        Me.Controls.Add(Me.qcmbBC20)
        Me.Controls.Add(Me.qcmbBC18)
        Me.Controls.Add(Me.qcmbBC16)
        Me.Controls.Add(Me.qcmbBC14)
        Me.Controls.Add(Me.qcmbBC12)
        Me.Controls.Add(Me.qcmbBC10)
        Me.Controls.Add(Me.qcmbBC8)
        Me.Controls.Add(Me.qcmbBC6)
        Me.Controls.Add(Me.qcmbBC4)
        Me.Controls.Add(Me.qcmbBC2)
        Me.Controls.Add(Me.qcmbBC19)
        Me.Controls.Add(Me.qcmbBC17)
        Me.Controls.Add(Me.qcmbBC15)
        Me.Controls.Add(Me.qcmbBC13)
        Me.Controls.Add(Me.qcmbBC11)
        Me.Controls.Add(Me.qcmbBC9)
        Me.Controls.Add(Me.qcmbBC7)
        Me.Controls.Add(Me.qcmbBC5)
        Me.Controls.Add(Me.qcmbBC3)
        Me.Controls.Add(Me.qcmbBC1)
        Me.Controls.Add(Me.TeltanorLabel41)
        Me.Controls.Add(Me.qtxtAbbr)
        Me.Controls.Add(Me.TeltanorLabel40)
        Me.Controls.Add(Me.TeltanorTextBox6)
        Me.Controls.Add(Me.TeltanorLabel30)
        Me.Controls.Add(Me.TeltanorLabel31)
        Me.Controls.Add(Me.qtxtAmount20)
        Me.Controls.Add(Me.qtxtLevel20)
        Me.Controls.Add(Me.qtxtAmount19)
        Me.Controls.Add(Me.qtxtLevel19)
        Me.Controls.Add(Me.TeltanorLabel32)
        Me.Controls.Add(Me.TeltanorLabel33)
        Me.Controls.Add(Me.qtxtAmount18)
        Me.Controls.Add(Me.qtxtLevel18)
        Me.Controls.Add(Me.qtxtAmount17)
        Me.Controls.Add(Me.qtxtLevel17)
        Me.Controls.Add(Me.TeltanorLabel34)
        Me.Controls.Add(Me.TeltanorLabel35)
        Me.Controls.Add(Me.qtxtAmount16)
        Me.Controls.Add(Me.qtxtLevel16)
        Me.Controls.Add(Me.qtxtAmount15)
        Me.Controls.Add(Me.qtxtLevel15)
        Me.Controls.Add(Me.TeltanorLabel36)
        Me.Controls.Add(Me.TeltanorLabel37)
        Me.Controls.Add(Me.qtxtAmount14)
        Me.Controls.Add(Me.qtxtLevel14)
        Me.Controls.Add(Me.qtxtAmount13)
        Me.Controls.Add(Me.qtxtLevel13)
        Me.Controls.Add(Me.TeltanorLabel38)
        Me.Controls.Add(Me.TeltanorLabel39)
        Me.Controls.Add(Me.qtxtAmount12)
        Me.Controls.Add(Me.qtxtLevel12)
        Me.Controls.Add(Me.qtxtAmount11)
        Me.Controls.Add(Me.qtxtLevel11)
        Me.Controls.Add(Me.TeltanorLabel28)
        Me.Controls.Add(Me.TeltanorLabel29)
        Me.Controls.Add(Me.qtxtAmount10)
        Me.Controls.Add(Me.qtxtLevel10)
        Me.Controls.Add(Me.qtxtAmount9)
        Me.Controls.Add(Me.qtxtLevel9)
        Me.Controls.Add(Me.TeltanorLabel26)
        Me.Controls.Add(Me.TeltanorLabel27)
        Me.Controls.Add(Me.qtxtAmount8)
        Me.Controls.Add(Me.qtxtLevel8)
        Me.Controls.Add(Me.qtxtAmount7)
        Me.Controls.Add(Me.qtxtLevel7)
        Me.Controls.Add(Me.TeltanorLabel24)
        Me.Controls.Add(Me.TeltanorLabel25)
        Me.Controls.Add(Me.qtxtAmount6)
        Me.Controls.Add(Me.qtxtLevel6)
        Me.Controls.Add(Me.qtxtAmount5)
        Me.Controls.Add(Me.qtxtLevel5)
        Me.Controls.Add(Me.TeltanorLabel22)
        Me.Controls.Add(Me.TeltanorLabel23)
        Me.Controls.Add(Me.qtxtAmount4)
        Me.Controls.Add(Me.qtxtLevel4)
        Me.Controls.Add(Me.qtxtAmount3)
        Me.Controls.Add(Me.qtxtLevel3)
        Me.Controls.Add(Me.TeltanorLabel21)
        Me.Controls.Add(Me.TeltanorLabel20)
        Me.Controls.Add(Me.qtxtAmount2)
        Me.Controls.Add(Me.qtxtLevel2)
        Me.Controls.Add(Me.TeltanorLabel17)
        Me.Controls.Add(Me.lblAmount2)
        Me.Controls.Add(Me.lblLevel2)
        Me.Controls.Add(Me.qtxtAmount1)
        Me.Controls.Add(Me.qtxtLevel1)
        Me.Controls.Add(Me.TeltanorLabel16)
        Me.Controls.Add(Me.lblAmount1)
        Me.Controls.Add(Me.lblLevel1)
        Me.Controls.Add(Me.TeltanorLabel13)
        Me.Controls.Add(Me.TeltanorTextBox4)
        Me.Controls.Add(Me.qcmbPayType)
        Me.Controls.Add(Me.TeltanorLabel12)
        Me.Controls.Add(Me.qcmbPayrollLoad)
        Me.Controls.Add(Me.TeltanorLabel11)
        Me.Controls.Add(Me.TeltanorLabel10)
        Me.Controls.Add(Me.qtxtRFU2)
        Me.Controls.Add(Me.TeltanorLabel9)
        Me.Controls.Add(Me.qtxtRFU1)
        Me.Controls.Add(Me.TeltanorLabel8)
        Me.Controls.Add(Me.qtxtInclHist)
        Me.Controls.Add(Me.qchkAddBaseInclude)
        Me.Controls.Add(Me.qchkAddBase)
        Me.Controls.Add(Me.qchkUseFTE)
        Me.Controls.Add(Me.qchkProrate)
        Me.Controls.Add(Me.qcmbBonusClass)
        Me.Controls.Add(Me.TeltanorLabel7)
        Me.Controls.Add(Me.qcmbRule)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.qcmbDP)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.qcmbType)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.txtFY)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Name = "frmPBMF"
        Me.Text = "frmPosCtlBonusCode"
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
