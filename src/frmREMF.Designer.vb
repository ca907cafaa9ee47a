<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmREMF
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
        Me.qcmbRS = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtAC = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtPC = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtCC = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.qcmbStatDed4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbStatDed1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbStatDed5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbStatDed2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbStatDed7 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbStatDed3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbStatDed6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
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
        Me.MenuStrip1.Size = New System.Drawing.Size(856, 24)
        Me.MenuStrip1.TabIndex = 256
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
        Me.tsInfo.Size = New System.Drawing.Size(856, 25)
        Me.tsInfo.TabIndex = 257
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
        Me.ssStatus.Size = New System.Drawing.Size(856, 22)
        Me.ssStatus.TabIndex = 258
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(778, 17)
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
        Me.cboSiblings.AssociateLabelPosition = Nothing
        Me.cboSiblings.AssociateLabelText = Nothing
        Me.cboSiblings.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboSiblings.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSiblings.BackColor = System.Drawing.Color.White
        Me.cboSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiblings.Editable = True
        Me.cboSiblings.FormattingEnabled = True
        Me.cboSiblings.GrowOnGotFocus = False
        Me.cboSiblings.GrowToFit = Nothing
        Me.cboSiblings.HasAssociateLabel = False
        Me.cboSiblings.IsMasterFile = False
        Me.cboSiblings.Location = New System.Drawing.Point(131, 112)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(279, 21)
        Me.cboSiblings.TabIndex = 263
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = New Decimal(New Integer() {13, 0, 0, 65536})
        Me.lblSiblings.Location = New System.Drawing.Point(48, 115)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(77, 13)
        Me.lblSiblings.TabIndex = 264
        Me.lblSiblings.Text = "Selected Field:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'qcmbRS
        '
        Me.qcmbRS.AssociateLabel = Nothing
        Me.qcmbRS.AssociateLabelAutoSize = False
        Me.qcmbRS.AssociateLabelHighlightOnFocus = False
        Me.qcmbRS.AssociateLabelPadding = 0
        Me.qcmbRS.AssociateLabelPosition = Nothing
        Me.qcmbRS.AssociateLabelText = Nothing
        Me.qcmbRS.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbRS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbRS.BackColor = System.Drawing.Color.White
        Me.qcmbRS.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbRS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbRS.Editable = True
        Me.qcmbRS.FormattingEnabled = True
        Me.qcmbRS.GrowOnGotFocus = False
        Me.qcmbRS.GrowToFit = Nothing
        Me.qcmbRS.HasAssociateLabel = False
        Me.qcmbRS.IsMasterFile = False
        Me.qcmbRS.Location = New System.Drawing.Point(131, 150)
        Me.qcmbRS.Name = "qcmbRS"
        Me.qcmbRS.Size = New System.Drawing.Size(279, 21)
        Me.qcmbRS.TabIndex = 0
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = New Decimal(New Integer() {13, 0, 0, 65536})
        Me.TeltanorLabel1.Location = New System.Drawing.Point(100, 153)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(25, 13)
        Me.TeltanorLabel1.TabIndex = 266
        Me.TeltanorLabel1.Text = "RS:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = New Decimal(New Integer() {13, 0, 0, 65536})
        Me.TeltanorLabel2.Location = New System.Drawing.Point(427, 153)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(23, 13)
        Me.TeltanorLabel2.TabIndex = 273
        Me.TeltanorLabel2.Text = "Ac:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'txtAC
        '
        Me.txtAC.AllowNegativeNumbers = False
        Me.txtAC.AssociateLabel = Nothing
        Me.txtAC.AssociateLabelAutoSize = False
        Me.txtAC.AssociateLabelHighlightOnFocus = False
        Me.txtAC.AssociateLabelPadding = 0
        Me.txtAC.AssociateLabelPosition = Nothing
        Me.txtAC.AssociateLabelText = Nothing
        Me.txtAC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAC.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAC.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtAC.ChangeBackColorOnFocus = True
        Me.txtAC.ContentSpec = 1
        Me.txtAC.Editable = True
        Me.txtAC.Enabled = False
        Me.txtAC.EnforceLowerCase = False
        Me.txtAC.EnforceNormalCase = False
        Me.txtAC.EnforceUpperCase = False
        Me.txtAC.HasAssociateLabel = False
        Me.txtAC.Location = New System.Drawing.Point(457, 150)
        Me.txtAC.MaxLength = 2
        Me.txtAC.MoneyPrecision = 2
        Me.txtAC.Name = "txtAC"
        Me.txtAC.Size = New System.Drawing.Size(20, 20)
        Me.txtAC.StripTabsAndNewlinesFromClipboardText = True
        Me.txtAC.StripTabsFromClipboardText = True
        Me.txtAC.TabIndex = 1
        Me.txtAC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = New Decimal(New Integer() {13, 0, 0, 65536})
        Me.TeltanorLabel3.Location = New System.Drawing.Point(492, 153)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(23, 13)
        Me.TeltanorLabel3.TabIndex = 275
        Me.TeltanorLabel3.Text = "Pc:"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'txtPC
        '
        Me.txtPC.AllowNegativeNumbers = False
        Me.txtPC.AssociateLabel = Nothing
        Me.txtPC.AssociateLabelAutoSize = False
        Me.txtPC.AssociateLabelHighlightOnFocus = False
        Me.txtPC.AssociateLabelPadding = 0
        Me.txtPC.AssociateLabelPosition = Nothing
        Me.txtPC.AssociateLabelText = Nothing
        Me.txtPC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPC.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPC.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtPC.ChangeBackColorOnFocus = True
        Me.txtPC.ContentSpec = 1
        Me.txtPC.Editable = True
        Me.txtPC.Enabled = False
        Me.txtPC.EnforceLowerCase = False
        Me.txtPC.EnforceNormalCase = False
        Me.txtPC.EnforceUpperCase = False
        Me.txtPC.HasAssociateLabel = False
        Me.txtPC.Location = New System.Drawing.Point(522, 150)
        Me.txtPC.MaxLength = 2
        Me.txtPC.MoneyPrecision = 2
        Me.txtPC.Name = "txtPC"
        Me.txtPC.Size = New System.Drawing.Size(20, 20)
        Me.txtPC.StripTabsAndNewlinesFromClipboardText = True
        Me.txtPC.StripTabsFromClipboardText = True
        Me.txtPC.TabIndex = 2
        Me.txtPC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = New Decimal(New Integer() {13, 0, 0, 65536})
        Me.TeltanorLabel4.Location = New System.Drawing.Point(560, 153)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(23, 13)
        Me.TeltanorLabel4.TabIndex = 277
        Me.TeltanorLabel4.Text = "Cc:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'txtCC
        '
        Me.txtCC.AllowNegativeNumbers = False
        Me.txtCC.AssociateLabel = Nothing
        Me.txtCC.AssociateLabelAutoSize = False
        Me.txtCC.AssociateLabelHighlightOnFocus = False
        Me.txtCC.AssociateLabelPadding = 0
        Me.txtCC.AssociateLabelPosition = Nothing
        Me.txtCC.AssociateLabelText = Nothing
        Me.txtCC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCC.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCC.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCC.ChangeBackColorOnFocus = True
        Me.txtCC.ContentSpec = 1
        Me.txtCC.Editable = True
        Me.txtCC.Enabled = False
        Me.txtCC.EnforceLowerCase = False
        Me.txtCC.EnforceNormalCase = False
        Me.txtCC.EnforceUpperCase = False
        Me.txtCC.HasAssociateLabel = False
        Me.txtCC.Location = New System.Drawing.Point(589, 150)
        Me.txtCC.MaxLength = 2
        Me.txtCC.MoneyPrecision = 2
        Me.txtCC.Name = "txtCC"
        Me.txtCC.Size = New System.Drawing.Size(21, 20)
        Me.txtCC.StripTabsAndNewlinesFromClipboardText = True
        Me.txtCC.StripTabsFromClipboardText = True
        Me.txtCC.TabIndex = 3
        Me.txtCC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.qcmbStatDed4)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel11)
        Me.GroupBox1.Controls.Add(Me.qcmbStatDed1)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel10)
        Me.GroupBox1.Controls.Add(Me.qcmbStatDed5)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel9)
        Me.GroupBox1.Controls.Add(Me.qcmbStatDed2)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel8)
        Me.GroupBox1.Controls.Add(Me.qcmbStatDed7)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel7)
        Me.GroupBox1.Controls.Add(Me.qcmbStatDed3)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel6)
        Me.GroupBox1.Controls.Add(Me.qcmbStatDed6)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel5)
        Me.GroupBox1.Location = New System.Drawing.Point(68, 215)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(716, 142)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Statutory Deduction Codes"
        '
        'qcmbStatDed4
        '
        Me.qcmbStatDed4.AssociateLabel = Nothing
        Me.qcmbStatDed4.AssociateLabelAutoSize = False
        Me.qcmbStatDed4.AssociateLabelHighlightOnFocus = False
        Me.qcmbStatDed4.AssociateLabelPadding = 0
        Me.qcmbStatDed4.AssociateLabelPosition = Nothing
        Me.qcmbStatDed4.AssociateLabelText = Nothing
        Me.qcmbStatDed4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbStatDed4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbStatDed4.BackColor = System.Drawing.Color.White
        Me.qcmbStatDed4.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbStatDed4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbStatDed4.Editable = True
        Me.qcmbStatDed4.FormattingEnabled = True
        Me.qcmbStatDed4.GrowOnGotFocus = False
        Me.qcmbStatDed4.GrowToFit = Nothing
        Me.qcmbStatDed4.HasAssociateLabel = False
        Me.qcmbStatDed4.IsMasterFile = False
        Me.qcmbStatDed4.Location = New System.Drawing.Point(52, 101)
        Me.qcmbStatDed4.Name = "qcmbStatDed4"
        Me.qcmbStatDed4.Size = New System.Drawing.Size(279, 21)
        Me.qcmbStatDed4.TabIndex = 3
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.AutoSize = True
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = New Decimal(New Integer() {13, 0, 0, 65536})
        Me.TeltanorLabel11.Location = New System.Drawing.Point(30, 104)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel11.TabIndex = 280
        Me.TeltanorLabel11.Text = "4:"
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'qcmbStatDed1
        '
        Me.qcmbStatDed1.AssociateLabel = Nothing
        Me.qcmbStatDed1.AssociateLabelAutoSize = False
        Me.qcmbStatDed1.AssociateLabelHighlightOnFocus = False
        Me.qcmbStatDed1.AssociateLabelPadding = 0
        Me.qcmbStatDed1.AssociateLabelPosition = Nothing
        Me.qcmbStatDed1.AssociateLabelText = Nothing
        Me.qcmbStatDed1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbStatDed1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbStatDed1.BackColor = System.Drawing.Color.White
        Me.qcmbStatDed1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbStatDed1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbStatDed1.Editable = True
        Me.qcmbStatDed1.FormattingEnabled = True
        Me.qcmbStatDed1.GrowOnGotFocus = False
        Me.qcmbStatDed1.GrowToFit = Nothing
        Me.qcmbStatDed1.HasAssociateLabel = False
        Me.qcmbStatDed1.IsMasterFile = False
        Me.qcmbStatDed1.Location = New System.Drawing.Point(52, 19)
        Me.qcmbStatDed1.Name = "qcmbStatDed1"
        Me.qcmbStatDed1.Size = New System.Drawing.Size(279, 21)
        Me.qcmbStatDed1.TabIndex = 0
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = New Decimal(New Integer() {13, 0, 0, 65536})
        Me.TeltanorLabel10.Location = New System.Drawing.Point(30, 22)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel10.TabIndex = 278
        Me.TeltanorLabel10.Text = "1:"
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'qcmbStatDed5
        '
        Me.qcmbStatDed5.AssociateLabel = Nothing
        Me.qcmbStatDed5.AssociateLabelAutoSize = False
        Me.qcmbStatDed5.AssociateLabelHighlightOnFocus = False
        Me.qcmbStatDed5.AssociateLabelPadding = 0
        Me.qcmbStatDed5.AssociateLabelPosition = Nothing
        Me.qcmbStatDed5.AssociateLabelText = Nothing
        Me.qcmbStatDed5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbStatDed5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbStatDed5.BackColor = System.Drawing.Color.White
        Me.qcmbStatDed5.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbStatDed5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbStatDed5.Editable = True
        Me.qcmbStatDed5.FormattingEnabled = True
        Me.qcmbStatDed5.GrowOnGotFocus = False
        Me.qcmbStatDed5.GrowToFit = Nothing
        Me.qcmbStatDed5.HasAssociateLabel = False
        Me.qcmbStatDed5.IsMasterFile = False
        Me.qcmbStatDed5.Location = New System.Drawing.Point(405, 19)
        Me.qcmbStatDed5.Name = "qcmbStatDed5"
        Me.qcmbStatDed5.Size = New System.Drawing.Size(279, 21)
        Me.qcmbStatDed5.TabIndex = 4
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = New Decimal(New Integer() {13, 0, 0, 65536})
        Me.TeltanorLabel9.Location = New System.Drawing.Point(383, 22)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel9.TabIndex = 276
        Me.TeltanorLabel9.Text = "5:"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'qcmbStatDed2
        '
        Me.qcmbStatDed2.AssociateLabel = Nothing
        Me.qcmbStatDed2.AssociateLabelAutoSize = False
        Me.qcmbStatDed2.AssociateLabelHighlightOnFocus = False
        Me.qcmbStatDed2.AssociateLabelPadding = 0
        Me.qcmbStatDed2.AssociateLabelPosition = Nothing
        Me.qcmbStatDed2.AssociateLabelText = Nothing
        Me.qcmbStatDed2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbStatDed2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbStatDed2.BackColor = System.Drawing.Color.White
        Me.qcmbStatDed2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbStatDed2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbStatDed2.Editable = True
        Me.qcmbStatDed2.FormattingEnabled = True
        Me.qcmbStatDed2.GrowOnGotFocus = False
        Me.qcmbStatDed2.GrowToFit = Nothing
        Me.qcmbStatDed2.HasAssociateLabel = False
        Me.qcmbStatDed2.IsMasterFile = False
        Me.qcmbStatDed2.Location = New System.Drawing.Point(52, 47)
        Me.qcmbStatDed2.Name = "qcmbStatDed2"
        Me.qcmbStatDed2.Size = New System.Drawing.Size(279, 21)
        Me.qcmbStatDed2.TabIndex = 1
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = New Decimal(New Integer() {13, 0, 0, 65536})
        Me.TeltanorLabel8.Location = New System.Drawing.Point(30, 50)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel8.TabIndex = 274
        Me.TeltanorLabel8.Text = "2:"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'qcmbStatDed7
        '
        Me.qcmbStatDed7.AssociateLabel = Nothing
        Me.qcmbStatDed7.AssociateLabelAutoSize = False
        Me.qcmbStatDed7.AssociateLabelHighlightOnFocus = False
        Me.qcmbStatDed7.AssociateLabelPadding = 0
        Me.qcmbStatDed7.AssociateLabelPosition = Nothing
        Me.qcmbStatDed7.AssociateLabelText = Nothing
        Me.qcmbStatDed7.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbStatDed7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbStatDed7.BackColor = System.Drawing.Color.White
        Me.qcmbStatDed7.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbStatDed7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbStatDed7.Editable = True
        Me.qcmbStatDed7.FormattingEnabled = True
        Me.qcmbStatDed7.GrowOnGotFocus = False
        Me.qcmbStatDed7.GrowToFit = Nothing
        Me.qcmbStatDed7.HasAssociateLabel = False
        Me.qcmbStatDed7.IsMasterFile = False
        Me.qcmbStatDed7.Location = New System.Drawing.Point(405, 74)
        Me.qcmbStatDed7.Name = "qcmbStatDed7"
        Me.qcmbStatDed7.Size = New System.Drawing.Size(279, 21)
        Me.qcmbStatDed7.TabIndex = 6
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = New Decimal(New Integer() {13, 0, 0, 65536})
        Me.TeltanorLabel7.Location = New System.Drawing.Point(383, 77)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel7.TabIndex = 272
        Me.TeltanorLabel7.Text = "7:"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'qcmbStatDed3
        '
        Me.qcmbStatDed3.AssociateLabel = Nothing
        Me.qcmbStatDed3.AssociateLabelAutoSize = False
        Me.qcmbStatDed3.AssociateLabelHighlightOnFocus = False
        Me.qcmbStatDed3.AssociateLabelPadding = 0
        Me.qcmbStatDed3.AssociateLabelPosition = Nothing
        Me.qcmbStatDed3.AssociateLabelText = Nothing
        Me.qcmbStatDed3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbStatDed3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbStatDed3.BackColor = System.Drawing.Color.White
        Me.qcmbStatDed3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbStatDed3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbStatDed3.Editable = True
        Me.qcmbStatDed3.FormattingEnabled = True
        Me.qcmbStatDed3.GrowOnGotFocus = False
        Me.qcmbStatDed3.GrowToFit = Nothing
        Me.qcmbStatDed3.HasAssociateLabel = False
        Me.qcmbStatDed3.IsMasterFile = False
        Me.qcmbStatDed3.Location = New System.Drawing.Point(52, 74)
        Me.qcmbStatDed3.Name = "qcmbStatDed3"
        Me.qcmbStatDed3.Size = New System.Drawing.Size(279, 21)
        Me.qcmbStatDed3.TabIndex = 2
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = New Decimal(New Integer() {13, 0, 0, 65536})
        Me.TeltanorLabel6.Location = New System.Drawing.Point(30, 77)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel6.TabIndex = 270
        Me.TeltanorLabel6.Text = "3:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'qcmbStatDed6
        '
        Me.qcmbStatDed6.AssociateLabel = Nothing
        Me.qcmbStatDed6.AssociateLabelAutoSize = False
        Me.qcmbStatDed6.AssociateLabelHighlightOnFocus = False
        Me.qcmbStatDed6.AssociateLabelPadding = 0
        Me.qcmbStatDed6.AssociateLabelPosition = Nothing
        Me.qcmbStatDed6.AssociateLabelText = Nothing
        Me.qcmbStatDed6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbStatDed6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbStatDed6.BackColor = System.Drawing.Color.White
        Me.qcmbStatDed6.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbStatDed6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbStatDed6.Editable = True
        Me.qcmbStatDed6.FormattingEnabled = True
        Me.qcmbStatDed6.GrowOnGotFocus = False
        Me.qcmbStatDed6.GrowToFit = Nothing
        Me.qcmbStatDed6.HasAssociateLabel = False
        Me.qcmbStatDed6.IsMasterFile = False
        Me.qcmbStatDed6.Location = New System.Drawing.Point(405, 47)
        Me.qcmbStatDed6.Name = "qcmbStatDed6"
        Me.qcmbStatDed6.Size = New System.Drawing.Size(279, 21)
        Me.qcmbStatDed6.TabIndex = 5
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = New Decimal(New Integer() {13, 0, 0, 65536})
        Me.TeltanorLabel5.Location = New System.Drawing.Point(383, 50)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel5.TabIndex = 268
        Me.TeltanorLabel5.Text = "6:"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'frmREMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(856, 393)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.txtCC)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.txtPC)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.txtAC)
        Me.Controls.Add(Me.qcmbRS)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmREMF"
        Me.Text = "frmREMF"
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
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFirst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLast As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrintScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrintScreen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tslStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslAudit As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cboSiblings As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents lblSiblings As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbRS As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtAC As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtPC As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtCC As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents qcmbStatDed1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel10 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbStatDed5 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbStatDed2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbStatDed7 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbStatDed3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbStatDed6 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbStatDed4 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel11 As TELTANORSystem.GUI.Controls.TELTANORLabel
End Class
