<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBMCAMF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBMCAMF))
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
        Me.qtxtDistrict = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qcmbBU = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.lblBargUnit = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbLevel = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.lblLevel = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qdateStartDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qdateEndDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkProRate = New System.Windows.Forms.CheckBox()
        Me.qchkCashOut = New System.Windows.Forms.CheckBox()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtBasis = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtCapAmount = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.lblBenStatus = New TELTANORSystem.GUI.Controls.TELTANORLabel()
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
        Me.MenuStrip1.Size = New System.Drawing.Size(527, 24)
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
        Me.tsInfo.Size = New System.Drawing.Size(527, 31)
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
        Me.ssStatus.Size = New System.Drawing.Size(527, 22)
        Me.ssStatus.TabIndex = 229
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(433, 17)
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
        Me.cboSiblings.Location = New System.Drawing.Point(204, 131)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(147, 21)
        Me.cboSiblings.TabIndex = 230
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(158, 134)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(40, 13)
        Me.lblSiblings.TabIndex = 231
        Me.lblSiblings.Text = "Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(156, 178)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(42, 13)
        Me.TeltanorLabel1.TabIndex = 234
        Me.TeltanorLabel1.Text = "District:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'qtxtDistrict
        '
        Me.qtxtDistrict.AllowNegativeNumbers = False
        Me.qtxtDistrict.AssociateLabel = Nothing
        Me.qtxtDistrict.AssociateLabelAutoSize = False
        Me.qtxtDistrict.AssociateLabelHighlightOnFocus = False
        Me.qtxtDistrict.AssociateLabelPadding = 0
        Me.qtxtDistrict.AssociateLabelPosition = Nothing
        Me.qtxtDistrict.AssociateLabelText = Nothing
        Me.qtxtDistrict.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtDistrict.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtDistrict.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtDistrict.ChangeBackColorOnFocus = True
        Me.qtxtDistrict.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.EditType
        Me.qtxtDistrict.Editable = True
        Me.qtxtDistrict.EnforceLowerCase = False
        Me.qtxtDistrict.EnforceNormalCase = False
        Me.qtxtDistrict.EnforceUpperCase = False
        Me.qtxtDistrict.HasAssociateLabel = False
        Me.qtxtDistrict.Location = New System.Drawing.Point(204, 175)
        Me.qtxtDistrict.MaxLength = 2
        Me.qtxtDistrict.MoneyPrecision = 2
        Me.qtxtDistrict.Name = "qtxtDistrict"
        Me.qtxtDistrict.Size = New System.Drawing.Size(30, 20)
        Me.qtxtDistrict.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtDistrict.StripTabsFromClipboardText = True
        Me.qtxtDistrict.TabIndex = 0
        '
        'qcmbBU
        '
        Me.qcmbBU.AssociateLabel = Nothing
        Me.qcmbBU.AssociateLabelAutoSize = False
        Me.qcmbBU.AssociateLabelHighlightOnFocus = False
        Me.qcmbBU.AssociateLabelPadding = 0
        Me.qcmbBU.AssociateLabelPosition = Nothing
        Me.qcmbBU.AssociateLabelText = Nothing
        Me.qcmbBU.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbBU.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbBU.BackColor = System.Drawing.Color.White
        Me.qcmbBU.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbBU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbBU.Editable = True
        Me.qcmbBU.FormattingEnabled = True
        Me.qcmbBU.GrowOnGotFocus = False
        Me.qcmbBU.GrowToFit = Nothing
        Me.qcmbBU.HasAssociateLabel = False
        Me.qcmbBU.IsMasterFile = False
        Me.qcmbBU.Location = New System.Drawing.Point(204, 201)
        Me.qcmbBU.Name = "qcmbBU"
        Me.qcmbBU.Size = New System.Drawing.Size(224, 21)
        Me.qcmbBU.TabIndex = 1
        '
        'lblBargUnit
        '
        Me.lblBargUnit.AutoSize = True
        Me.lblBargUnit.BorderColor = System.Drawing.Color.Blue
        Me.lblBargUnit.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblBargUnit.BorderWidth = 1.3!
        Me.lblBargUnit.Location = New System.Drawing.Point(116, 204)
        Me.lblBargUnit.Name = "lblBargUnit"
        Me.lblBargUnit.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblBargUnit.Size = New System.Drawing.Size(82, 13)
        Me.lblBargUnit.TabIndex = 236
        Me.lblBargUnit.Text = "Bargaining Unit:"
        Me.lblBargUnit.WillDrawBorder = True
        '
        'qcmbLevel
        '
        Me.qcmbLevel.AssociateLabel = Nothing
        Me.qcmbLevel.AssociateLabelAutoSize = False
        Me.qcmbLevel.AssociateLabelHighlightOnFocus = False
        Me.qcmbLevel.AssociateLabelPadding = 0
        Me.qcmbLevel.AssociateLabelPosition = Nothing
        Me.qcmbLevel.AssociateLabelText = Nothing
        Me.qcmbLevel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbLevel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbLevel.BackColor = System.Drawing.Color.White
        Me.qcmbLevel.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbLevel.Editable = True
        Me.qcmbLevel.FormattingEnabled = True
        Me.qcmbLevel.GrowOnGotFocus = False
        Me.qcmbLevel.GrowToFit = Nothing
        Me.qcmbLevel.HasAssociateLabel = False
        Me.qcmbLevel.IsMasterFile = False
        Me.qcmbLevel.Location = New System.Drawing.Point(204, 228)
        Me.qcmbLevel.Name = "qcmbLevel"
        Me.qcmbLevel.Size = New System.Drawing.Size(224, 21)
        Me.qcmbLevel.TabIndex = 2
        '
        'lblLevel
        '
        Me.lblLevel.AutoSize = True
        Me.lblLevel.BorderColor = System.Drawing.Color.Blue
        Me.lblLevel.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblLevel.BorderWidth = 1.3!
        Me.lblLevel.Location = New System.Drawing.Point(162, 231)
        Me.lblLevel.Name = "lblLevel"
        Me.lblLevel.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblLevel.Size = New System.Drawing.Size(36, 13)
        Me.lblLevel.TabIndex = 238
        Me.lblLevel.Text = "Level:"
        Me.lblLevel.WillDrawBorder = True
        '
        'qdateStartDate
        '
        Me.qdateStartDate.AssociateLabel = Nothing
        Me.qdateStartDate.AssociateLabelAutoSize = False
        Me.qdateStartDate.AssociateLabelHighlightOnFocus = False
        Me.qdateStartDate.AssociateLabelPadding = 0
        Me.qdateStartDate.AssociateLabelPosition = Nothing
        Me.qdateStartDate.AssociateLabelText = Nothing
        Me.qdateStartDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdateStartDate.ChangeBackColorOnFocus = True
        Me.qdateStartDate.CustomFormat = "MM/dd/yyyy"
        Me.qdateStartDate.DateOnError = Nothing
        Me.qdateStartDate.DateOnScreen = New Date(2017, 2, 3, 0, 0, 0, 0)
        Me.qdateStartDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.DateOnly
        Me.qdateStartDate.Editable = True
        Me.qdateStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdateStartDate.HasAssociateLabel = False
        Me.qdateStartDate.Location = New System.Drawing.Point(204, 255)
        Me.qdateStartDate.Name = "qdateStartDate"
        Me.qdateStartDate.Size = New System.Drawing.Size(93, 20)
        Me.qdateStartDate.Style = Nothing
        Me.qdateStartDate.TabIndex = 3
        Me.qdateStartDate.TabStop = False
        Me.qdateStartDate.Value = New Date(2017, 2, 3, 0, 0, 0, 0)
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(140, 259)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(58, 13)
        Me.TeltanorLabel4.TabIndex = 240
        Me.TeltanorLabel4.Text = "Start Date:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(143, 285)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(55, 13)
        Me.TeltanorLabel5.TabIndex = 242
        Me.TeltanorLabel5.Text = "End Date:"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'qdateEndDate
        '
        Me.qdateEndDate.AssociateLabel = Nothing
        Me.qdateEndDate.AssociateLabelAutoSize = False
        Me.qdateEndDate.AssociateLabelHighlightOnFocus = False
        Me.qdateEndDate.AssociateLabelPadding = 0
        Me.qdateEndDate.AssociateLabelPosition = Nothing
        Me.qdateEndDate.AssociateLabelText = Nothing
        Me.qdateEndDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdateEndDate.ChangeBackColorOnFocus = True
        Me.qdateEndDate.CustomFormat = "MM/dd/yyyy"
        Me.qdateEndDate.DateOnError = Nothing
        Me.qdateEndDate.DateOnScreen = New Date(2017, 2, 3, 0, 0, 0, 0)
        Me.qdateEndDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.DateOnly
        Me.qdateEndDate.Editable = True
        Me.qdateEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdateEndDate.HasAssociateLabel = False
        Me.qdateEndDate.Location = New System.Drawing.Point(204, 281)
        Me.qdateEndDate.Name = "qdateEndDate"
        Me.qdateEndDate.Size = New System.Drawing.Size(93, 20)
        Me.qdateEndDate.Style = Nothing
        Me.qdateEndDate.TabIndex = 4
        Me.qdateEndDate.TabStop = False
        Me.qdateEndDate.Value = New Date(2017, 2, 3, 0, 0, 0, 0)
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(130, 310)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(68, 13)
        Me.TeltanorLabel6.TabIndex = 244
        Me.TeltanorLabel6.Text = "Cap Amount:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'qchkProRate
        '
        Me.qchkProRate.AutoSize = True
        Me.qchkProRate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkProRate.Location = New System.Drawing.Point(112, 333)
        Me.qchkProRate.Name = "qchkProRate"
        Me.qchkProRate.Size = New System.Drawing.Size(103, 17)
        Me.qchkProRate.TabIndex = 6
        Me.qchkProRate.Text = "Pro-rate by FTE:"
        Me.qchkProRate.UseVisualStyleBackColor = True
        '
        'qchkCashOut
        '
        Me.qchkCashOut.AutoSize = True
        Me.qchkCashOut.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkCashOut.Location = New System.Drawing.Point(145, 356)
        Me.qchkCashOut.Name = "qchkCashOut"
        Me.qchkCashOut.Size = New System.Drawing.Size(73, 17)
        Me.qchkCashOut.TabIndex = 7
        Me.qchkCashOut.Text = "Cash Out:"
        Me.qchkCashOut.UseVisualStyleBackColor = True
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(163, 382)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel7.TabIndex = 248
        Me.TeltanorLabel7.Text = "Basis:"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'qtxtBasis
        '
        Me.qtxtBasis.AllowNegativeNumbers = False
        Me.qtxtBasis.AssociateLabel = Nothing
        Me.qtxtBasis.AssociateLabelAutoSize = False
        Me.qtxtBasis.AssociateLabelHighlightOnFocus = False
        Me.qtxtBasis.AssociateLabelPadding = 0
        Me.qtxtBasis.AssociateLabelPosition = Nothing
        Me.qtxtBasis.AssociateLabelText = Nothing
        Me.qtxtBasis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBasis.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtBasis.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtBasis.ChangeBackColorOnFocus = True
        Me.qtxtBasis.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.EditType
        Me.qtxtBasis.Editable = True
        Me.qtxtBasis.EnforceLowerCase = False
        Me.qtxtBasis.EnforceNormalCase = False
        Me.qtxtBasis.EnforceUpperCase = False
        Me.qtxtBasis.HasAssociateLabel = False
        Me.qtxtBasis.Location = New System.Drawing.Point(204, 379)
        Me.qtxtBasis.MaxLength = 2
        Me.qtxtBasis.MoneyPrecision = 2
        Me.qtxtBasis.Name = "qtxtBasis"
        Me.qtxtBasis.Size = New System.Drawing.Size(30, 20)
        Me.qtxtBasis.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtBasis.StripTabsFromClipboardText = True
        Me.qtxtBasis.TabIndex = 8
        '
        'qtxtCapAmount
        '
        Me.qtxtCapAmount.AutoCompleteCustomSource = False
        Me.qtxtCapAmount.AutoCompleteMode = False
        Me.qtxtCapAmount.AutoCompleteSource = False
        Me.qtxtCapAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtCapAmount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtCapAmount.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtCapAmount.ChangeBackColorOnFocus = True
        Me.qtxtCapAmount.CharacterCasing = False
        Me.qtxtCapAmount.Editable = True
        Me.qtxtCapAmount.FormattedValue = ".00"
        Me.qtxtCapAmount.GridReturnUnformatted = False
        Me.qtxtCapAmount.HideSelection = False
        Me.qtxtCapAmount.Lines = False
        Me.qtxtCapAmount.Location = New System.Drawing.Point(204, 307)
        Me.qtxtCapAmount.MaxAmount = 99999.99R
        Me.qtxtCapAmount.MaxLength = 8
        Me.qtxtCapAmount.MinAmount = 0R
        Me.qtxtCapAmount.Name = "qtxtCapAmount"
        Me.qtxtCapAmount.ScrollBars = False
        Me.qtxtCapAmount.Size = New System.Drawing.Size(84, 20)
        Me.qtxtCapAmount.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtCapAmount.StripTabsFromClipboardText = True
        Me.qtxtCapAmount.TabIndex = 5
        Me.qtxtCapAmount.Text = ".00"
        Me.qtxtCapAmount.UnformattedValue = "0000000000"
        Me.qtxtCapAmount.WordWrap = False
        '
        'lblBenStatus
        '
        Me.lblBenStatus.AutoSize = True
        Me.lblBenStatus.BorderColor = System.Drawing.Color.Blue
        Me.lblBenStatus.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblBenStatus.BorderWidth = 1.3!
        Me.lblBenStatus.Location = New System.Drawing.Point(122, 204)
        Me.lblBenStatus.Name = "lblBenStatus"
        Me.lblBenStatus.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblBenStatus.Size = New System.Drawing.Size(76, 13)
        Me.lblBenStatus.TabIndex = 250
        Me.lblBenStatus.Text = "Benefit Status:"
        Me.lblBenStatus.WillDrawBorder = True
        '
        'frmBMCAMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(527, 483)
        Me.Controls.Add(Me.lblBenStatus)
        Me.Controls.Add(Me.qtxtCapAmount)
        Me.Controls.Add(Me.TeltanorLabel7)
        Me.Controls.Add(Me.qtxtBasis)
        Me.Controls.Add(Me.qchkCashOut)
        Me.Controls.Add(Me.qchkProRate)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.qdateEndDate)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.qdateStartDate)
        Me.Controls.Add(Me.qcmbLevel)
        Me.Controls.Add(Me.lblLevel)
        Me.Controls.Add(Me.qcmbBU)
        Me.Controls.Add(Me.lblBargUnit)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.qtxtDistrict)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmBMCAMF"
        Me.Text = "frmBMCAMF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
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
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtDistrict As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qcmbBU As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents lblBargUnit As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcmbLevel As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents lblLevel As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qdateStartDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qdateEndDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qchkProRate As System.Windows.Forms.CheckBox
    Friend WithEvents qchkCashOut As System.Windows.Forms.CheckBox
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtBasis As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qtxtCapAmount As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents lblBenStatus As TELTANORSystem.GUI.Controls.TELTANORLabel
End Class
