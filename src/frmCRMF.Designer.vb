Partial Class frmCRMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCRMF))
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
        Me.cboSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.lblSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbCertType = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbCertLevel = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.qcmbSubject18 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel20 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject12 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel21 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel22 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject17 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel17 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject11 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel18 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel19 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject16 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel14 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject10 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel15 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel16 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject15 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject9 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel12 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel13 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject14 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject8 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject13 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject7 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbSubject1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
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
        Me.MenuStrip1.Size = New System.Drawing.Size(768, 24)
        Me.MenuStrip1.TabIndex = 85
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
        Me.tsInfo.Size = New System.Drawing.Size(768, 31)
        Me.tsInfo.TabIndex = 86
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
        Me.ssStatus.Size = New System.Drawing.Size(768, 22)
        Me.ssStatus.TabIndex = 87
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(674, 17)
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
        'TeltanorLabel41
        '
        Me.TeltanorLabel41.AutoSize = True
        Me.TeltanorLabel41.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel41.BorderWidth = 1.3!
        Me.TeltanorLabel41.Location = New System.Drawing.Point(274, 206)
        Me.TeltanorLabel41.Name = "TeltanorLabel41"
        Me.TeltanorLabel41.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel41.TabIndex = 219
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
        Me.qtxtAbbr.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qtxtAbbr.AssociateLabelText = Nothing
        Me.qtxtAbbr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAbbr.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAbbr.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAbbr.ChangeBackColorOnFocus = True
        Me.qtxtAbbr.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Everything
        Me.qtxtAbbr.Editable = True
        Me.qtxtAbbr.EnforceLowerCase = False
        Me.qtxtAbbr.EnforceNormalCase = False
        Me.qtxtAbbr.EnforceUpperCase = False
        Me.qtxtAbbr.HasAssociateLabel = False
        Me.qtxtAbbr.Location = New System.Drawing.Point(312, 201)
        Me.qtxtAbbr.MaxLength = 8
        Me.qtxtAbbr.MoneyPrecision = 2
        Me.qtxtAbbr.Name = "qtxtAbbr"
        Me.qtxtAbbr.Size = New System.Drawing.Size(68, 20)
        Me.qtxtAbbr.TabIndex = 2
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(271, 178)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel3.TabIndex = 218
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
        Me.txtName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.txtName.AssociateLabelText = Nothing
        Me.txtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtName.ChangeBackColorOnFocus = True
        Me.txtName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Everything
        Me.txtName.Editable = True
        Me.txtName.EnforceLowerCase = False
        Me.txtName.EnforceNormalCase = False
        Me.txtName.EnforceUpperCase = False
        Me.txtName.HasAssociateLabel = False
        Me.txtName.Location = New System.Drawing.Point(312, 175)
        Me.txtName.MaxLength = 30
        Me.txtName.MoneyPrecision = 2
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(225, 20)
        Me.txtName.TabIndex = 1
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(271, 152)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel1.TabIndex = 217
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
        Me.txtCode.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.txtCode.AssociateLabelText = Nothing
        Me.txtCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCode.ChangeBackColorOnFocus = True
        Me.txtCode.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Everything
        Me.txtCode.Editable = True
        Me.txtCode.EnforceLowerCase = False
        Me.txtCode.EnforceNormalCase = False
        Me.txtCode.EnforceUpperCase = False
        Me.txtCode.HasAssociateLabel = False
        Me.txtCode.Location = New System.Drawing.Point(312, 149)
        Me.txtCode.MaxLength = 8
        Me.txtCode.MoneyPrecision = 2
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(68, 20)
        Me.txtCode.TabIndex = 0
        '
        'cboSiblings
        '
        Me.cboSiblings.AssociateLabel = Nothing
        Me.cboSiblings.AssociateLabelAutoSize = False
        Me.cboSiblings.AssociateLabelHighlightOnFocus = False
        Me.cboSiblings.AssociateLabelPadding = 0
        Me.cboSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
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
        Me.cboSiblings.Location = New System.Drawing.Point(312, 109)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(318, 21)
        Me.cboSiblings.TabIndex = 215
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(221, 112)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(85, 13)
        Me.lblSiblings.TabIndex = 214
        Me.lblSiblings.Text = "Selected Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'qcmbCertType
        '
        Me.qcmbCertType.AssociateLabel = Nothing
        Me.qcmbCertType.AssociateLabelAutoSize = False
        Me.qcmbCertType.AssociateLabelHighlightOnFocus = False
        Me.qcmbCertType.AssociateLabelPadding = 0
        Me.qcmbCertType.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbCertType.AssociateLabelText = Nothing
        Me.qcmbCertType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCertType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCertType.BackColor = System.Drawing.Color.White
        Me.qcmbCertType.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCertType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCertType.Editable = True
        Me.qcmbCertType.FormattingEnabled = True
        Me.qcmbCertType.GrowOnGotFocus = False
        Me.qcmbCertType.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCertType.HasAssociateLabel = False
        Me.qcmbCertType.IsMasterFile = False
        Me.qcmbCertType.Location = New System.Drawing.Point(312, 227)
        Me.qcmbCertType.Name = "qcmbCertType"
        Me.qcmbCertType.Size = New System.Drawing.Size(318, 21)
        Me.qcmbCertType.TabIndex = 3
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(222, 230)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(84, 13)
        Me.TeltanorLabel2.TabIndex = 220
        Me.TeltanorLabel2.Text = "Certificate Type:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'qcmbCertLevel
        '
        Me.qcmbCertLevel.AssociateLabel = Nothing
        Me.qcmbCertLevel.AssociateLabelAutoSize = False
        Me.qcmbCertLevel.AssociateLabelHighlightOnFocus = False
        Me.qcmbCertLevel.AssociateLabelPadding = 0
        Me.qcmbCertLevel.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbCertLevel.AssociateLabelText = Nothing
        Me.qcmbCertLevel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCertLevel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCertLevel.BackColor = System.Drawing.Color.White
        Me.qcmbCertLevel.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCertLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCertLevel.Editable = True
        Me.qcmbCertLevel.FormattingEnabled = True
        Me.qcmbCertLevel.GrowOnGotFocus = False
        Me.qcmbCertLevel.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCertLevel.HasAssociateLabel = False
        Me.qcmbCertLevel.IsMasterFile = False
        Me.qcmbCertLevel.Location = New System.Drawing.Point(312, 254)
        Me.qcmbCertLevel.Name = "qcmbCertLevel"
        Me.qcmbCertLevel.Size = New System.Drawing.Size(318, 21)
        Me.qcmbCertLevel.TabIndex = 4
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(220, 257)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(86, 13)
        Me.TeltanorLabel4.TabIndex = 222
        Me.TeltanorLabel4.Text = "Certificate Level:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.qcmbSubject18)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel20)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject12)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel21)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject6)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel22)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject17)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel17)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject11)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel18)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject5)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel19)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject16)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel14)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject10)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel15)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject4)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel16)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject15)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel11)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject9)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel12)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject3)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel13)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject14)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel8)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject8)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel9)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject2)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel10)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject13)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel7)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject7)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel6)
        Me.GroupBox1.Controls.Add(Me.qcmbSubject1)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel5)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 281)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(742, 205)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Authorized Teaching Subjects"
        '
        'qcmbSubject18
        '
        Me.qcmbSubject18.AssociateLabel = Nothing
        Me.qcmbSubject18.AssociateLabelAutoSize = False
        Me.qcmbSubject18.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject18.AssociateLabelPadding = 0
        Me.qcmbSubject18.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject18.AssociateLabelText = Nothing
        Me.qcmbSubject18.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject18.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject18.BackColor = System.Drawing.Color.White
        Me.qcmbSubject18.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject18.Editable = True
        Me.qcmbSubject18.FormattingEnabled = True
        Me.qcmbSubject18.GrowOnGotFocus = False
        Me.qcmbSubject18.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject18.HasAssociateLabel = False
        Me.qcmbSubject18.IsMasterFile = False
        Me.qcmbSubject18.Location = New System.Drawing.Point(521, 163)
        Me.qcmbSubject18.Name = "qcmbSubject18"
        Me.qcmbSubject18.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject18.TabIndex = 17
        '
        'TeltanorLabel20
        '
        Me.TeltanorLabel20.AutoSize = True
        Me.TeltanorLabel20.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel20.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel20.BorderWidth = 1.3!
        Me.TeltanorLabel20.Location = New System.Drawing.Point(499, 166)
        Me.TeltanorLabel20.Name = "TeltanorLabel20"
        Me.TeltanorLabel20.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel20.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel20.TabIndex = 256
        Me.TeltanorLabel20.Text = "18."
        Me.TeltanorLabel20.WillDrawBorder = True
        '
        'qcmbSubject12
        '
        Me.qcmbSubject12.AssociateLabel = Nothing
        Me.qcmbSubject12.AssociateLabelAutoSize = False
        Me.qcmbSubject12.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject12.AssociateLabelPadding = 0
        Me.qcmbSubject12.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject12.AssociateLabelText = Nothing
        Me.qcmbSubject12.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject12.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject12.BackColor = System.Drawing.Color.White
        Me.qcmbSubject12.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject12.Editable = True
        Me.qcmbSubject12.FormattingEnabled = True
        Me.qcmbSubject12.GrowOnGotFocus = False
        Me.qcmbSubject12.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject12.HasAssociateLabel = False
        Me.qcmbSubject12.IsMasterFile = False
        Me.qcmbSubject12.Location = New System.Drawing.Point(281, 163)
        Me.qcmbSubject12.Name = "qcmbSubject12"
        Me.qcmbSubject12.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject12.TabIndex = 11
        '
        'TeltanorLabel21
        '
        Me.TeltanorLabel21.AutoSize = True
        Me.TeltanorLabel21.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel21.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel21.BorderWidth = 1.3!
        Me.TeltanorLabel21.Location = New System.Drawing.Point(253, 166)
        Me.TeltanorLabel21.Name = "TeltanorLabel21"
        Me.TeltanorLabel21.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel21.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel21.TabIndex = 254
        Me.TeltanorLabel21.Text = "12."
        Me.TeltanorLabel21.WillDrawBorder = True
        '
        'qcmbSubject6
        '
        Me.qcmbSubject6.AssociateLabel = Nothing
        Me.qcmbSubject6.AssociateLabelAutoSize = False
        Me.qcmbSubject6.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject6.AssociateLabelPadding = 0
        Me.qcmbSubject6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject6.AssociateLabelText = Nothing
        Me.qcmbSubject6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject6.BackColor = System.Drawing.Color.White
        Me.qcmbSubject6.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject6.Editable = True
        Me.qcmbSubject6.FormattingEnabled = True
        Me.qcmbSubject6.GrowOnGotFocus = False
        Me.qcmbSubject6.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject6.HasAssociateLabel = False
        Me.qcmbSubject6.IsMasterFile = False
        Me.qcmbSubject6.Location = New System.Drawing.Point(39, 163)
        Me.qcmbSubject6.Name = "qcmbSubject6"
        Me.qcmbSubject6.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject6.TabIndex = 5
        '
        'TeltanorLabel22
        '
        Me.TeltanorLabel22.AutoSize = True
        Me.TeltanorLabel22.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel22.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel22.BorderWidth = 1.3!
        Me.TeltanorLabel22.Location = New System.Drawing.Point(17, 166)
        Me.TeltanorLabel22.Name = "TeltanorLabel22"
        Me.TeltanorLabel22.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel22.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel22.TabIndex = 252
        Me.TeltanorLabel22.Text = "6."
        Me.TeltanorLabel22.WillDrawBorder = True
        '
        'qcmbSubject17
        '
        Me.qcmbSubject17.AssociateLabel = Nothing
        Me.qcmbSubject17.AssociateLabelAutoSize = False
        Me.qcmbSubject17.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject17.AssociateLabelPadding = 0
        Me.qcmbSubject17.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject17.AssociateLabelText = Nothing
        Me.qcmbSubject17.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject17.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject17.BackColor = System.Drawing.Color.White
        Me.qcmbSubject17.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject17.Editable = True
        Me.qcmbSubject17.FormattingEnabled = True
        Me.qcmbSubject17.GrowOnGotFocus = False
        Me.qcmbSubject17.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject17.HasAssociateLabel = False
        Me.qcmbSubject17.IsMasterFile = False
        Me.qcmbSubject17.Location = New System.Drawing.Point(521, 136)
        Me.qcmbSubject17.Name = "qcmbSubject17"
        Me.qcmbSubject17.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject17.TabIndex = 16
        '
        'TeltanorLabel17
        '
        Me.TeltanorLabel17.AutoSize = True
        Me.TeltanorLabel17.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel17.BorderWidth = 1.3!
        Me.TeltanorLabel17.Location = New System.Drawing.Point(499, 139)
        Me.TeltanorLabel17.Name = "TeltanorLabel17"
        Me.TeltanorLabel17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel17.TabIndex = 250
        Me.TeltanorLabel17.Text = "17."
        Me.TeltanorLabel17.WillDrawBorder = True
        '
        'qcmbSubject11
        '
        Me.qcmbSubject11.AssociateLabel = Nothing
        Me.qcmbSubject11.AssociateLabelAutoSize = False
        Me.qcmbSubject11.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject11.AssociateLabelPadding = 0
        Me.qcmbSubject11.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject11.AssociateLabelText = Nothing
        Me.qcmbSubject11.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject11.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject11.BackColor = System.Drawing.Color.White
        Me.qcmbSubject11.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject11.Editable = True
        Me.qcmbSubject11.FormattingEnabled = True
        Me.qcmbSubject11.GrowOnGotFocus = False
        Me.qcmbSubject11.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject11.HasAssociateLabel = False
        Me.qcmbSubject11.IsMasterFile = False
        Me.qcmbSubject11.Location = New System.Drawing.Point(281, 136)
        Me.qcmbSubject11.Name = "qcmbSubject11"
        Me.qcmbSubject11.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject11.TabIndex = 10
        '
        'TeltanorLabel18
        '
        Me.TeltanorLabel18.AutoSize = True
        Me.TeltanorLabel18.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel18.BorderWidth = 1.3!
        Me.TeltanorLabel18.Location = New System.Drawing.Point(253, 139)
        Me.TeltanorLabel18.Name = "TeltanorLabel18"
        Me.TeltanorLabel18.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel18.TabIndex = 248
        Me.TeltanorLabel18.Text = "11."
        Me.TeltanorLabel18.WillDrawBorder = True
        '
        'qcmbSubject5
        '
        Me.qcmbSubject5.AssociateLabel = Nothing
        Me.qcmbSubject5.AssociateLabelAutoSize = False
        Me.qcmbSubject5.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject5.AssociateLabelPadding = 0
        Me.qcmbSubject5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject5.AssociateLabelText = Nothing
        Me.qcmbSubject5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject5.BackColor = System.Drawing.Color.White
        Me.qcmbSubject5.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject5.Editable = True
        Me.qcmbSubject5.FormattingEnabled = True
        Me.qcmbSubject5.GrowOnGotFocus = False
        Me.qcmbSubject5.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject5.HasAssociateLabel = False
        Me.qcmbSubject5.IsMasterFile = False
        Me.qcmbSubject5.Location = New System.Drawing.Point(39, 136)
        Me.qcmbSubject5.Name = "qcmbSubject5"
        Me.qcmbSubject5.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject5.TabIndex = 4
        '
        'TeltanorLabel19
        '
        Me.TeltanorLabel19.AutoSize = True
        Me.TeltanorLabel19.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel19.BorderWidth = 1.3!
        Me.TeltanorLabel19.Location = New System.Drawing.Point(17, 139)
        Me.TeltanorLabel19.Name = "TeltanorLabel19"
        Me.TeltanorLabel19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel19.TabIndex = 246
        Me.TeltanorLabel19.Text = "5."
        Me.TeltanorLabel19.WillDrawBorder = True
        '
        'qcmbSubject16
        '
        Me.qcmbSubject16.AssociateLabel = Nothing
        Me.qcmbSubject16.AssociateLabelAutoSize = False
        Me.qcmbSubject16.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject16.AssociateLabelPadding = 0
        Me.qcmbSubject16.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject16.AssociateLabelText = Nothing
        Me.qcmbSubject16.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject16.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject16.BackColor = System.Drawing.Color.White
        Me.qcmbSubject16.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject16.Editable = True
        Me.qcmbSubject16.FormattingEnabled = True
        Me.qcmbSubject16.GrowOnGotFocus = False
        Me.qcmbSubject16.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject16.HasAssociateLabel = False
        Me.qcmbSubject16.IsMasterFile = False
        Me.qcmbSubject16.Location = New System.Drawing.Point(521, 109)
        Me.qcmbSubject16.Name = "qcmbSubject16"
        Me.qcmbSubject16.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject16.TabIndex = 15
        '
        'TeltanorLabel14
        '
        Me.TeltanorLabel14.AutoSize = True
        Me.TeltanorLabel14.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel14.BorderWidth = 1.3!
        Me.TeltanorLabel14.Location = New System.Drawing.Point(499, 112)
        Me.TeltanorLabel14.Name = "TeltanorLabel14"
        Me.TeltanorLabel14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel14.TabIndex = 244
        Me.TeltanorLabel14.Text = "16."
        Me.TeltanorLabel14.WillDrawBorder = True
        '
        'qcmbSubject10
        '
        Me.qcmbSubject10.AssociateLabel = Nothing
        Me.qcmbSubject10.AssociateLabelAutoSize = False
        Me.qcmbSubject10.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject10.AssociateLabelPadding = 0
        Me.qcmbSubject10.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject10.AssociateLabelText = Nothing
        Me.qcmbSubject10.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject10.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject10.BackColor = System.Drawing.Color.White
        Me.qcmbSubject10.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject10.Editable = True
        Me.qcmbSubject10.FormattingEnabled = True
        Me.qcmbSubject10.GrowOnGotFocus = False
        Me.qcmbSubject10.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject10.HasAssociateLabel = False
        Me.qcmbSubject10.IsMasterFile = False
        Me.qcmbSubject10.Location = New System.Drawing.Point(281, 109)
        Me.qcmbSubject10.Name = "qcmbSubject10"
        Me.qcmbSubject10.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject10.TabIndex = 9
        '
        'TeltanorLabel15
        '
        Me.TeltanorLabel15.AutoSize = True
        Me.TeltanorLabel15.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel15.BorderWidth = 1.3!
        Me.TeltanorLabel15.Location = New System.Drawing.Point(253, 112)
        Me.TeltanorLabel15.Name = "TeltanorLabel15"
        Me.TeltanorLabel15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel15.TabIndex = 242
        Me.TeltanorLabel15.Text = "10."
        Me.TeltanorLabel15.WillDrawBorder = True
        '
        'qcmbSubject4
        '
        Me.qcmbSubject4.AssociateLabel = Nothing
        Me.qcmbSubject4.AssociateLabelAutoSize = False
        Me.qcmbSubject4.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject4.AssociateLabelPadding = 0
        Me.qcmbSubject4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject4.AssociateLabelText = Nothing
        Me.qcmbSubject4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject4.BackColor = System.Drawing.Color.White
        Me.qcmbSubject4.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject4.Editable = True
        Me.qcmbSubject4.FormattingEnabled = True
        Me.qcmbSubject4.GrowOnGotFocus = False
        Me.qcmbSubject4.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject4.HasAssociateLabel = False
        Me.qcmbSubject4.IsMasterFile = False
        Me.qcmbSubject4.Location = New System.Drawing.Point(39, 109)
        Me.qcmbSubject4.Name = "qcmbSubject4"
        Me.qcmbSubject4.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject4.TabIndex = 3
        '
        'TeltanorLabel16
        '
        Me.TeltanorLabel16.AutoSize = True
        Me.TeltanorLabel16.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel16.BorderWidth = 1.3!
        Me.TeltanorLabel16.Location = New System.Drawing.Point(17, 112)
        Me.TeltanorLabel16.Name = "TeltanorLabel16"
        Me.TeltanorLabel16.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel16.TabIndex = 240
        Me.TeltanorLabel16.Text = "4."
        Me.TeltanorLabel16.WillDrawBorder = True
        '
        'qcmbSubject15
        '
        Me.qcmbSubject15.AssociateLabel = Nothing
        Me.qcmbSubject15.AssociateLabelAutoSize = False
        Me.qcmbSubject15.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject15.AssociateLabelPadding = 0
        Me.qcmbSubject15.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject15.AssociateLabelText = Nothing
        Me.qcmbSubject15.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject15.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject15.BackColor = System.Drawing.Color.White
        Me.qcmbSubject15.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject15.Editable = True
        Me.qcmbSubject15.FormattingEnabled = True
        Me.qcmbSubject15.GrowOnGotFocus = False
        Me.qcmbSubject15.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject15.HasAssociateLabel = False
        Me.qcmbSubject15.IsMasterFile = False
        Me.qcmbSubject15.Location = New System.Drawing.Point(521, 82)
        Me.qcmbSubject15.Name = "qcmbSubject15"
        Me.qcmbSubject15.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject15.TabIndex = 14
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.AutoSize = True
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(499, 85)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel11.TabIndex = 238
        Me.TeltanorLabel11.Text = "15."
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'qcmbSubject9
        '
        Me.qcmbSubject9.AssociateLabel = Nothing
        Me.qcmbSubject9.AssociateLabelAutoSize = False
        Me.qcmbSubject9.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject9.AssociateLabelPadding = 0
        Me.qcmbSubject9.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject9.AssociateLabelText = Nothing
        Me.qcmbSubject9.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject9.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject9.BackColor = System.Drawing.Color.White
        Me.qcmbSubject9.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject9.Editable = True
        Me.qcmbSubject9.FormattingEnabled = True
        Me.qcmbSubject9.GrowOnGotFocus = False
        Me.qcmbSubject9.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject9.HasAssociateLabel = False
        Me.qcmbSubject9.IsMasterFile = False
        Me.qcmbSubject9.Location = New System.Drawing.Point(281, 82)
        Me.qcmbSubject9.Name = "qcmbSubject9"
        Me.qcmbSubject9.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject9.TabIndex = 8
        '
        'TeltanorLabel12
        '
        Me.TeltanorLabel12.AutoSize = True
        Me.TeltanorLabel12.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel12.BorderWidth = 1.3!
        Me.TeltanorLabel12.Location = New System.Drawing.Point(259, 85)
        Me.TeltanorLabel12.Name = "TeltanorLabel12"
        Me.TeltanorLabel12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel12.TabIndex = 236
        Me.TeltanorLabel12.Text = "9."
        Me.TeltanorLabel12.WillDrawBorder = True
        '
        'qcmbSubject3
        '
        Me.qcmbSubject3.AssociateLabel = Nothing
        Me.qcmbSubject3.AssociateLabelAutoSize = False
        Me.qcmbSubject3.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject3.AssociateLabelPadding = 0
        Me.qcmbSubject3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject3.AssociateLabelText = Nothing
        Me.qcmbSubject3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject3.BackColor = System.Drawing.Color.White
        Me.qcmbSubject3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject3.Editable = True
        Me.qcmbSubject3.FormattingEnabled = True
        Me.qcmbSubject3.GrowOnGotFocus = False
        Me.qcmbSubject3.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject3.HasAssociateLabel = False
        Me.qcmbSubject3.IsMasterFile = False
        Me.qcmbSubject3.Location = New System.Drawing.Point(39, 82)
        Me.qcmbSubject3.Name = "qcmbSubject3"
        Me.qcmbSubject3.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject3.TabIndex = 2
        '
        'TeltanorLabel13
        '
        Me.TeltanorLabel13.AutoSize = True
        Me.TeltanorLabel13.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel13.BorderWidth = 1.3!
        Me.TeltanorLabel13.Location = New System.Drawing.Point(17, 85)
        Me.TeltanorLabel13.Name = "TeltanorLabel13"
        Me.TeltanorLabel13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel13.TabIndex = 234
        Me.TeltanorLabel13.Text = "3."
        Me.TeltanorLabel13.WillDrawBorder = True
        '
        'qcmbSubject14
        '
        Me.qcmbSubject14.AssociateLabel = Nothing
        Me.qcmbSubject14.AssociateLabelAutoSize = False
        Me.qcmbSubject14.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject14.AssociateLabelPadding = 0
        Me.qcmbSubject14.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject14.AssociateLabelText = Nothing
        Me.qcmbSubject14.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject14.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject14.BackColor = System.Drawing.Color.White
        Me.qcmbSubject14.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject14.Editable = True
        Me.qcmbSubject14.FormattingEnabled = True
        Me.qcmbSubject14.GrowOnGotFocus = False
        Me.qcmbSubject14.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject14.HasAssociateLabel = False
        Me.qcmbSubject14.IsMasterFile = False
        Me.qcmbSubject14.Location = New System.Drawing.Point(521, 55)
        Me.qcmbSubject14.Name = "qcmbSubject14"
        Me.qcmbSubject14.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject14.TabIndex = 13
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(499, 58)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel8.TabIndex = 232
        Me.TeltanorLabel8.Text = "14."
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'qcmbSubject8
        '
        Me.qcmbSubject8.AssociateLabel = Nothing
        Me.qcmbSubject8.AssociateLabelAutoSize = False
        Me.qcmbSubject8.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject8.AssociateLabelPadding = 0
        Me.qcmbSubject8.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject8.AssociateLabelText = Nothing
        Me.qcmbSubject8.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject8.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject8.BackColor = System.Drawing.Color.White
        Me.qcmbSubject8.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject8.Editable = True
        Me.qcmbSubject8.FormattingEnabled = True
        Me.qcmbSubject8.GrowOnGotFocus = False
        Me.qcmbSubject8.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject8.HasAssociateLabel = False
        Me.qcmbSubject8.IsMasterFile = False
        Me.qcmbSubject8.Location = New System.Drawing.Point(281, 55)
        Me.qcmbSubject8.Name = "qcmbSubject8"
        Me.qcmbSubject8.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject8.TabIndex = 7
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(259, 58)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel9.TabIndex = 230
        Me.TeltanorLabel9.Text = "8."
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'qcmbSubject2
        '
        Me.qcmbSubject2.AssociateLabel = Nothing
        Me.qcmbSubject2.AssociateLabelAutoSize = False
        Me.qcmbSubject2.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject2.AssociateLabelPadding = 0
        Me.qcmbSubject2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject2.AssociateLabelText = Nothing
        Me.qcmbSubject2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject2.BackColor = System.Drawing.Color.White
        Me.qcmbSubject2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject2.Editable = True
        Me.qcmbSubject2.FormattingEnabled = True
        Me.qcmbSubject2.GrowOnGotFocus = False
        Me.qcmbSubject2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject2.HasAssociateLabel = False
        Me.qcmbSubject2.IsMasterFile = False
        Me.qcmbSubject2.Location = New System.Drawing.Point(39, 55)
        Me.qcmbSubject2.Name = "qcmbSubject2"
        Me.qcmbSubject2.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject2.TabIndex = 1
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(17, 58)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel10.TabIndex = 228
        Me.TeltanorLabel10.Text = "2."
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'qcmbSubject13
        '
        Me.qcmbSubject13.AssociateLabel = Nothing
        Me.qcmbSubject13.AssociateLabelAutoSize = False
        Me.qcmbSubject13.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject13.AssociateLabelPadding = 0
        Me.qcmbSubject13.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject13.AssociateLabelText = Nothing
        Me.qcmbSubject13.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject13.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject13.BackColor = System.Drawing.Color.White
        Me.qcmbSubject13.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject13.Editable = True
        Me.qcmbSubject13.FormattingEnabled = True
        Me.qcmbSubject13.GrowOnGotFocus = False
        Me.qcmbSubject13.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject13.HasAssociateLabel = False
        Me.qcmbSubject13.IsMasterFile = False
        Me.qcmbSubject13.Location = New System.Drawing.Point(521, 28)
        Me.qcmbSubject13.Name = "qcmbSubject13"
        Me.qcmbSubject13.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject13.TabIndex = 12
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(499, 31)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel7.TabIndex = 226
        Me.TeltanorLabel7.Text = "13."
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'qcmbSubject7
        '
        Me.qcmbSubject7.AssociateLabel = Nothing
        Me.qcmbSubject7.AssociateLabelAutoSize = False
        Me.qcmbSubject7.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject7.AssociateLabelPadding = 0
        Me.qcmbSubject7.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject7.AssociateLabelText = Nothing
        Me.qcmbSubject7.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject7.BackColor = System.Drawing.Color.White
        Me.qcmbSubject7.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject7.Editable = True
        Me.qcmbSubject7.FormattingEnabled = True
        Me.qcmbSubject7.GrowOnGotFocus = False
        Me.qcmbSubject7.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject7.HasAssociateLabel = False
        Me.qcmbSubject7.IsMasterFile = False
        Me.qcmbSubject7.Location = New System.Drawing.Point(281, 28)
        Me.qcmbSubject7.Name = "qcmbSubject7"
        Me.qcmbSubject7.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject7.TabIndex = 6
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(259, 31)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel6.TabIndex = 224
        Me.TeltanorLabel6.Text = "7."
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'qcmbSubject1
        '
        Me.qcmbSubject1.AssociateLabel = Nothing
        Me.qcmbSubject1.AssociateLabelAutoSize = False
        Me.qcmbSubject1.AssociateLabelHighlightOnFocus = False
        Me.qcmbSubject1.AssociateLabelPadding = 0
        Me.qcmbSubject1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NoCaption
        Me.qcmbSubject1.AssociateLabelText = Nothing
        Me.qcmbSubject1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbSubject1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbSubject1.BackColor = System.Drawing.Color.White
        Me.qcmbSubject1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbSubject1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbSubject1.Editable = True
        Me.qcmbSubject1.FormattingEnabled = True
        Me.qcmbSubject1.GrowOnGotFocus = False
        Me.qcmbSubject1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbSubject1.HasAssociateLabel = False
        Me.qcmbSubject1.IsMasterFile = False
        Me.qcmbSubject1.Location = New System.Drawing.Point(39, 28)
        Me.qcmbSubject1.Name = "qcmbSubject1"
        Me.qcmbSubject1.Size = New System.Drawing.Size(198, 21)
        Me.qcmbSubject1.TabIndex = 0
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(17, 31)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel5.TabIndex = 222
        Me.TeltanorLabel5.Text = "1."
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'frmCRMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(768, 517)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.qcmbCertLevel)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.qcmbCertType)
        Me.Controls.Add(Me.TeltanorLabel2)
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
        Me.Name = "frmCRMF"
        Me.Text = "frmCRMF"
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
