Imports TELTANORSystem.GUI.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPEMF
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.qcmbRuleType = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtRuleID = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qcmbDistrict = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel34 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtName = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.rbHard = New System.Windows.Forms.RadioButton()
        Me.rbSoft = New System.Windows.Forms.RadioButton()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtErrorClass = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qchkDisable = New System.Windows.Forms.CheckBox()
        Me.qcmdRemoveLine = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.qcmdAddLine = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.qgrdPayrollEditRules = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtErrorMessage = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        CType(Me.qgrdPayrollEditRules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(988, 24)
        Me.MenuStrip1.TabIndex = 255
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
        Me.tsInfo.Size = New System.Drawing.Size(988, 25)
        Me.tsInfo.TabIndex = 256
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
        Me.ssStatus.Size = New System.Drawing.Size(988, 22)
        Me.ssStatus.TabIndex = 257
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(910, 17)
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
        Me.cboSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QCP_Left
        Me.cboSiblings.AssociateLabelText = Nothing
        Me.cboSiblings.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboSiblings.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSiblings.BackColor = System.Drawing.Color.White
        Me.cboSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiblings.Editable = True
        Me.cboSiblings.FormattingEnabled = True
        Me.cboSiblings.GrowOnGotFocus = False
        Me.cboSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.QGS_None
        Me.cboSiblings.HasAssociateLabel = False
        Me.cboSiblings.IsMasterFile = False
        Me.cboSiblings.Location = New System.Drawing.Point(215, 115)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(279, 21)
        Me.cboSiblings.TabIndex = 261
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(86, 118)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(123, 13)
        Me.lblSiblings.TabIndex = 262
        Me.lblSiblings.Text = "PE Rule Type-ID Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'qcmbRuleType
        '
        Me.qcmbRuleType.AssociateLabel = Nothing
        Me.qcmbRuleType.AssociateLabelAutoSize = False
        Me.qcmbRuleType.AssociateLabelHighlightOnFocus = False
        Me.qcmbRuleType.AssociateLabelPadding = 0
        Me.qcmbRuleType.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QCP_Left
        Me.qcmbRuleType.AssociateLabelText = Nothing
        Me.qcmbRuleType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbRuleType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbRuleType.BackColor = System.Drawing.Color.White
        Me.qcmbRuleType.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbRuleType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbRuleType.Editable = True
        Me.qcmbRuleType.FormattingEnabled = True
        Me.qcmbRuleType.GrowOnGotFocus = False
        Me.qcmbRuleType.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.QGS_None
        Me.qcmbRuleType.HasAssociateLabel = False
        Me.qcmbRuleType.IsMasterFile = False
        Me.qcmbRuleType.Location = New System.Drawing.Point(215, 155)
        Me.qcmbRuleType.Name = "qcmbRuleType"
        Me.qcmbRuleType.Size = New System.Drawing.Size(62, 21)
        Me.qcmbRuleType.TabIndex = 0
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(150, 158)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(59, 13)
        Me.TeltanorLabel1.TabIndex = 264
        Me.TeltanorLabel1.Text = "Rule Type:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(383, 158)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(46, 13)
        Me.TeltanorLabel2.TabIndex = 266
        Me.TeltanorLabel2.Text = "Rule ID:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'txtRuleID
        '
        Me.txtRuleID.AllowNegativeNumbers = False
        Me.txtRuleID.AssociateLabel = Nothing
        Me.txtRuleID.AssociateLabelAutoSize = False
        Me.txtRuleID.AssociateLabelHighlightOnFocus = False
        Me.txtRuleID.AssociateLabelPadding = 0
        Me.txtRuleID.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QCP_Left
        Me.txtRuleID.AssociateLabelText = Nothing
        Me.txtRuleID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRuleID.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtRuleID.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtRuleID.ChangeBackColorOnFocus = True
        Me.txtRuleID.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.QTS_ALL
        Me.txtRuleID.Editable = True
        Me.txtRuleID.EnforceLowerCase = False
        Me.txtRuleID.EnforceNormalCase = False
        Me.txtRuleID.EnforceUpperCase = False
        Me.txtRuleID.HasAssociateLabel = False
        Me.txtRuleID.Location = New System.Drawing.Point(435, 155)
        Me.txtRuleID.MaxLength = 8
        Me.txtRuleID.MoneyPrecision = 2
        Me.txtRuleID.Name = "txtRuleID"
        Me.txtRuleID.Size = New System.Drawing.Size(59, 20)
        Me.txtRuleID.StripTabsAndNewlinesFromClipboardText = False
        Me.txtRuleID.StripTabsFromClipboardText = True
        Me.txtRuleID.TabIndex = 1
        '
        'qcmbDistrict
        '
        Me.qcmbDistrict.AssociateLabel = Nothing
        Me.qcmbDistrict.AssociateLabelAutoSize = False
        Me.qcmbDistrict.AssociateLabelHighlightOnFocus = False
        Me.qcmbDistrict.AssociateLabelPadding = 0
        Me.qcmbDistrict.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QCP_Left
        Me.qcmbDistrict.AssociateLabelText = Nothing
        Me.qcmbDistrict.BackColor = System.Drawing.Color.White
        Me.qcmbDistrict.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbDistrict.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbDistrict.Editable = True
        Me.qcmbDistrict.FormattingEnabled = True
        Me.qcmbDistrict.GrowOnGotFocus = False
        Me.qcmbDistrict.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.QGS_Width
        Me.qcmbDistrict.HasAssociateLabel = False
        Me.qcmbDistrict.IsMasterFile = False
        Me.qcmbDistrict.Location = New System.Drawing.Point(215, 182)
        Me.qcmbDistrict.Name = "qcmbDistrict"
        Me.qcmbDistrict.Size = New System.Drawing.Size(279, 21)
        Me.qcmbDistrict.Sorted = True
        Me.qcmbDistrict.TabIndex = 2
        '
        'TeltanorLabel34
        '
        Me.TeltanorLabel34.AutoSize = True
        Me.TeltanorLabel34.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel34.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel34.BorderWidth = 1.3!
        Me.TeltanorLabel34.Location = New System.Drawing.Point(167, 185)
        Me.TeltanorLabel34.Name = "TeltanorLabel34"
        Me.TeltanorLabel34.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel34.Size = New System.Drawing.Size(42, 13)
        Me.TeltanorLabel34.TabIndex = 268
        Me.TeltanorLabel34.Text = "District:"
        Me.TeltanorLabel34.WillDrawBorder = True
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(171, 212)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel3.TabIndex = 270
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
        Me.txtName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QCP_Left
        Me.txtName.AssociateLabelText = Nothing
        Me.txtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtName.ChangeBackColorOnFocus = True
        Me.txtName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.QTS_ALL
        Me.txtName.Editable = True
        Me.txtName.EnforceLowerCase = False
        Me.txtName.EnforceNormalCase = False
        Me.txtName.EnforceUpperCase = False
        Me.txtName.HasAssociateLabel = False
        Me.txtName.Location = New System.Drawing.Point(215, 209)
        Me.txtName.MaxLength = 30
        Me.txtName.MoneyPrecision = 2
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(279, 20)
        Me.txtName.StripTabsAndNewlinesFromClipboardText = False
        Me.txtName.StripTabsFromClipboardText = True
        Me.txtName.TabIndex = 3
        '
        'rbHard
        '
        Me.rbHard.AutoSize = True
        Me.rbHard.Location = New System.Drawing.Point(265, 235)
        Me.rbHard.Name = "rbHard"
        Me.rbHard.Size = New System.Drawing.Size(48, 17)
        Me.rbHard.TabIndex = 5
        Me.rbHard.TabStop = True
        Me.rbHard.Text = "Hard"
        Me.rbHard.UseVisualStyleBackColor = True
        '
        'rbSoft
        '
        Me.rbSoft.AutoSize = True
        Me.rbSoft.Location = New System.Drawing.Point(215, 235)
        Me.rbSoft.Name = "rbSoft"
        Me.rbSoft.Size = New System.Drawing.Size(44, 17)
        Me.rbSoft.TabIndex = 4
        Me.rbSoft.TabStop = True
        Me.rbSoft.Text = "Soft"
        Me.rbSoft.UseVisualStyleBackColor = True
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(150, 237)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(59, 13)
        Me.TeltanorLabel4.TabIndex = 273
        Me.TeltanorLabel4.Text = "Error Type:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(328, 237)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(60, 13)
        Me.TeltanorLabel5.TabIndex = 275
        Me.TeltanorLabel5.Text = "Error Class:"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'txtErrorClass
        '
        Me.txtErrorClass.AllowNegativeNumbers = False
        Me.txtErrorClass.AssociateLabel = Nothing
        Me.txtErrorClass.AssociateLabelAutoSize = False
        Me.txtErrorClass.AssociateLabelHighlightOnFocus = False
        Me.txtErrorClass.AssociateLabelPadding = 0
        Me.txtErrorClass.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QCP_Left
        Me.txtErrorClass.AssociateLabelText = Nothing
        Me.txtErrorClass.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtErrorClass.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtErrorClass.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtErrorClass.ChangeBackColorOnFocus = True
        Me.txtErrorClass.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.QTS_ALL
        Me.txtErrorClass.Editable = True
        Me.txtErrorClass.EnforceLowerCase = False
        Me.txtErrorClass.EnforceNormalCase = False
        Me.txtErrorClass.EnforceUpperCase = False
        Me.txtErrorClass.HasAssociateLabel = False
        Me.txtErrorClass.Location = New System.Drawing.Point(393, 234)
        Me.txtErrorClass.MaxLength = 2
        Me.txtErrorClass.MoneyPrecision = 2
        Me.txtErrorClass.Name = "txtErrorClass"
        Me.txtErrorClass.Size = New System.Drawing.Size(27, 20)
        Me.txtErrorClass.StripTabsAndNewlinesFromClipboardText = False
        Me.txtErrorClass.StripTabsFromClipboardText = True
        Me.txtErrorClass.TabIndex = 6
        '
        'qchkDisable
        '
        Me.qchkDisable.AutoSize = True
        Me.qchkDisable.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkDisable.Location = New System.Drawing.Point(427, 235)
        Me.qchkDisable.Name = "qchkDisable"
        Me.qchkDisable.Size = New System.Drawing.Size(67, 17)
        Me.qchkDisable.TabIndex = 7
        Me.qchkDisable.Text = "Disable?"
        Me.qchkDisable.UseVisualStyleBackColor = True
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
        Me.qcmdRemoveLine.Location = New System.Drawing.Point(118, 290)
        Me.qcmdRemoveLine.Name = "qcmdRemoveLine"
        Me.qcmdRemoveLine.Size = New System.Drawing.Size(105, 28)
        Me.qcmdRemoveLine.TabIndex = 288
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
        Me.qcmdAddLine.Location = New System.Drawing.Point(10, 290)
        Me.qcmdAddLine.Name = "qcmdAddLine"
        Me.qcmdAddLine.Size = New System.Drawing.Size(82, 28)
        Me.qcmdAddLine.TabIndex = 287
        Me.qcmdAddLine.TabStop = False
        Me.qcmdAddLine.Text = "Add Line"
        Me.qcmdAddLine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qcmdAddLine.UseVisualStyleBackColor = True
        '
        'qgrdPayrollEditRules
        '
        Me.qgrdPayrollEditRules.AllowAddNew = False
        Me.qgrdPayrollEditRules.AllowUserToAddRows = False
        Me.qgrdPayrollEditRules.AllowUserToDeleteRows = False
        Me.qgrdPayrollEditRules.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdPayrollEditRules.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.qgrdPayrollEditRules.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qgrdPayrollEditRules.AutoTabInReadOnlyCell = False
        Me.qgrdPayrollEditRules.ChangeCellOnRightClick = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdPayrollEditRules.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.qgrdPayrollEditRules.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdPayrollEditRules.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.TEXTBOX
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdPayrollEditRules.DefaultCellStyle = DataGridViewCellStyle3
        Me.qgrdPayrollEditRules.Editable = True
        Me.qgrdPayrollEditRules.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgrdPayrollEditRules.FileSaveLocation = Nothing
        Me.qgrdPayrollEditRules.GlobalGLDSYSDistrict = Nothing
        Me.qgrdPayrollEditRules.GridBold = False
        Me.qgrdPayrollEditRules.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdPayrollEditRules.GrowingCombo = False
        Me.qgrdPayrollEditRules.HeaderBold = False
        Me.qgrdPayrollEditRules.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdPayrollEditRules.ImportAllowFixedLengthFile = False
        Me.qgrdPayrollEditRules.ImportAppendData = True
        Me.qgrdPayrollEditRules.ImportBypassRowsWithDuplicateData = False
        Me.qgrdPayrollEditRules.ImportColumns = CType(0, Byte)
        Me.qgrdPayrollEditRules.ImportFileLocation = Nothing
        Me.qgrdPayrollEditRules.ImportFixedLengthFileFilter = ""
        Me.qgrdPayrollEditRules.ImportFixedLengthFileFilterCol = -1
        Me.qgrdPayrollEditRules.ImportMaximumRows = 10000
        Me.qgrdPayrollEditRules.ImportProcessEveryAcctLine = False
        Me.qgrdPayrollEditRules.ImportRemoveHeader = True
        Me.qgrdPayrollEditRules.ImportReturnFixedLengthFileRow = False
        Me.qgrdPayrollEditRules.InterceptTabs = True
        Me.qgrdPayrollEditRules.JustCalculateNoOfPages = False
        Me.qgrdPayrollEditRules.Location = New System.Drawing.Point(10, 324)
        Me.qgrdPayrollEditRules.Name = "qgrdPayrollEditRules"
        Me.qgrdPayrollEditRules.Persistence = False
        Me.qgrdPayrollEditRules.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdPayrollEditRules.ProcessBackTabKeyPressed = False
        Me.qgrdPayrollEditRules.RowHeadersVisible = False
        Me.qgrdPayrollEditRules.RowHeight = 22
        Me.qgrdPayrollEditRules.Size = New System.Drawing.Size(966, 192)
        Me.qgrdPayrollEditRules.SmartCombo = False
        Me.qgrdPayrollEditRules.TabIndex = 9
        Me.qgrdPayrollEditRules.WordWrap = True
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(94, 261)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(115, 13)
        Me.TeltanorLabel6.TabIndex = 290
        Me.TeltanorLabel6.Text = "Default Error Message:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'txtErrorMessage
        '
        Me.txtErrorMessage.AllowNegativeNumbers = False
        Me.txtErrorMessage.AssociateLabel = Nothing
        Me.txtErrorMessage.AssociateLabelAutoSize = False
        Me.txtErrorMessage.AssociateLabelHighlightOnFocus = False
        Me.txtErrorMessage.AssociateLabelPadding = 0
        Me.txtErrorMessage.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QCP_Left
        Me.txtErrorMessage.AssociateLabelText = Nothing
        Me.txtErrorMessage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtErrorMessage.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtErrorMessage.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtErrorMessage.ChangeBackColorOnFocus = True
        Me.txtErrorMessage.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.QTS_ALL
        Me.txtErrorMessage.Editable = True
        Me.txtErrorMessage.EnforceLowerCase = False
        Me.txtErrorMessage.EnforceNormalCase = False
        Me.txtErrorMessage.EnforceUpperCase = False
        Me.txtErrorMessage.HasAssociateLabel = False
        Me.txtErrorMessage.Location = New System.Drawing.Point(215, 258)
        Me.txtErrorMessage.MaxLength = 60
        Me.txtErrorMessage.MoneyPrecision = 2
        Me.txtErrorMessage.Name = "txtErrorMessage"
        Me.txtErrorMessage.Size = New System.Drawing.Size(604, 20)
        Me.txtErrorMessage.StripTabsAndNewlinesFromClipboardText = False
        Me.txtErrorMessage.StripTabsFromClipboardText = True
        Me.txtErrorMessage.TabIndex = 8
        '
        'frmPEMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(988, 543)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.txtErrorMessage)
        Me.Controls.Add(Me.qcmdRemoveLine)
        Me.Controls.Add(Me.qcmdAddLine)
        Me.Controls.Add(Me.qgrdPayrollEditRules)
        Me.Controls.Add(Me.qchkDisable)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.txtErrorClass)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.rbHard)
        Me.Controls.Add(Me.rbSoft)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.qcmbDistrict)
        Me.Controls.Add(Me.TeltanorLabel34)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.txtRuleID)
        Me.Controls.Add(Me.qcmbRuleType)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmPEMF"
        Me.Text = "frmPEMF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        CType(Me.qgrdPayrollEditRules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents mnuExit As ToolStripMenuItem
    Friend WithEvents mnuOptions As ToolStripMenuItem
    Friend WithEvents mnuSave As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents mnuDelete As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents mnuFirst As ToolStripMenuItem
    Friend WithEvents mnuPrevious As ToolStripMenuItem
    Friend WithEvents mnuNext As ToolStripMenuItem
    Friend WithEvents mnuLast As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents mnuClear As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents mnuPrintScreen As ToolStripMenuItem
    Friend WithEvents tsInfo As ToolStrip
    Friend WithEvents tsbSave As ToolStripButton
    Friend WithEvents tsbExit As ToolStripButton
    Friend WithEvents tsbClear As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbDelete As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbFirst As ToolStripButton
    Friend WithEvents tsbPrevious As ToolStripButton
    Friend WithEvents tsbNext As ToolStripButton
    Friend WithEvents tsbLast As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbPrintScreen As ToolStripButton
    Friend WithEvents ssStatus As StatusStrip
    Friend WithEvents tslStatus As ToolStripStatusLabel
    Friend WithEvents tslAudit As ToolStripStatusLabel
    Friend WithEvents cboSiblings As TELTANORComboBox
    Friend WithEvents lblSiblings As TELTANORLabel
    Friend WithEvents qcmbRuleType As TELTANORComboBox
    Friend WithEvents TeltanorLabel1 As TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORLabel
    Friend WithEvents txtRuleID As TELTANORTextBox
    Friend WithEvents qcmbDistrict As TELTANORComboBox
    Friend WithEvents TeltanorLabel34 As TELTANORLabel
    Friend WithEvents TeltanorLabel3 As TELTANORLabel
    Friend WithEvents txtName As TELTANORTextBox
    Friend WithEvents rbHard As RadioButton
    Friend WithEvents rbSoft As RadioButton
    Friend WithEvents TeltanorLabel4 As TELTANORLabel
    Friend WithEvents TeltanorLabel5 As TELTANORLabel
    Friend WithEvents txtErrorClass As TELTANORTextBox
    Friend WithEvents qchkDisable As CheckBox
    Friend WithEvents qcmdRemoveLine As TELTANORCommandButton
    Friend WithEvents qcmdAddLine As TELTANORCommandButton
    Friend WithEvents qgrdPayrollEditRules As TELTANORGridNET
    Friend WithEvents TeltanorLabel6 As TELTANORLabel
    Friend WithEvents txtErrorMessage As TELTANORTextBox
End Class
