<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAIMF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAIMF))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboDockRate = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.lblDocking = New QSSSystem.GUI.Controls.QSSLabel()
        Me.QssLabel5 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.cboSequenceRule = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel4 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qgrdLeaveBuckets = New QSSSystem.GUI.Controls.QSSGridNET()
        Me.cboSiblings = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.lblSiblings = New QSSSystem.GUI.Controls.QSSLabel()
        Me.cboLeaveGroups = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel1 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.cboAbsenceReasons = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel2 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.cboCopyFrom = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel3 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.qgrdLeaveBuckets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1059, 24)
        Me.MenuStrip1.TabIndex = 250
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
        Me.tsInfo.Size = New System.Drawing.Size(1059, 31)
        Me.tsInfo.TabIndex = 251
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
        Me.ssStatus.Size = New System.Drawing.Size(1059, 22)
        Me.ssStatus.TabIndex = 252
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(965, 17)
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboDockRate)
        Me.GroupBox1.Controls.Add(Me.lblDocking)
        Me.GroupBox1.Controls.Add(Me.QssLabel5)
        Me.GroupBox1.Controls.Add(Me.cboSequenceRule)
        Me.GroupBox1.Controls.Add(Me.QssLabel4)
        Me.GroupBox1.Controls.Add(Me.qgrdLeaveBuckets)
        Me.GroupBox1.Location = New System.Drawing.Point(39, 223)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(979, 346)
        Me.GroupBox1.TabIndex = 253
        Me.GroupBox1.TabStop = False
        '
        'cboDockRate
        '
        Me.cboDockRate.AssociateLabel = Nothing
        Me.cboDockRate.AssociateLabelAutoSize = False
        Me.cboDockRate.AssociateLabelHighlightOnFocus = False
        Me.cboDockRate.AssociateLabelPadding = 0
        Me.cboDockRate.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QssCaptionlabelPosition_Left
        Me.cboDockRate.AssociateLabelText = Nothing
        Me.cboDockRate.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboDockRate.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboDockRate.BackColor = System.Drawing.Color.White
        Me.cboDockRate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboDockRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDockRate.Editable = True
        Me.cboDockRate.FormattingEnabled = True
        Me.cboDockRate.GrowOnGotFocus = False
        Me.cboDockRate.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.QssControlGrowToFitSpecs_None
        Me.cboDockRate.HasAssociateLabel = False
        Me.cboDockRate.IsMasterFile = False
        Me.cboDockRate.Location = New System.Drawing.Point(629, 32)
        Me.cboDockRate.Name = "cboDockRate"
        Me.cboDockRate.Size = New System.Drawing.Size(115, 21)
        Me.cboDockRate.TabIndex = 272
        '
        'lblDocking
        '
        Me.lblDocking.AutoSize = True
        Me.lblDocking.BorderColor = System.Drawing.Color.Blue
        Me.lblDocking.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblDocking.BorderWidth = 1.3!
        Me.lblDocking.Location = New System.Drawing.Point(561, 35)
        Me.lblDocking.Name = "lblDocking"
        Me.lblDocking.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblDocking.Size = New System.Drawing.Size(62, 13)
        Me.lblDocking.TabIndex = 273
        Me.lblDocking.Text = "Dock Rate:"
        Me.lblDocking.WillDrawBorder = True
        '
        'QssLabel5
        '
        Me.QssLabel5.AutoSize = True
        Me.QssLabel5.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel5.BorderWidth = 1.3!
        Me.QssLabel5.Location = New System.Drawing.Point(270, 16)
        Me.QssLabel5.Name = "QssLabel5"
        Me.QssLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel5.Size = New System.Drawing.Size(69, 13)
        Me.QssLabel5.TabIndex = 271
        Me.QssLabel5.Text = "Borrow From:"
        Me.QssLabel5.WillDrawBorder = True
        '
        'cboSequenceRule
        '
        Me.cboSequenceRule.AssociateLabel = Nothing
        Me.cboSequenceRule.AssociateLabelAutoSize = False
        Me.cboSequenceRule.AssociateLabelHighlightOnFocus = False
        Me.cboSequenceRule.AssociateLabelPadding = 0
        Me.cboSequenceRule.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QssCaptionlabelPosition_Left
        Me.cboSequenceRule.AssociateLabelText = Nothing
        Me.cboSequenceRule.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboSequenceRule.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSequenceRule.BackColor = System.Drawing.Color.White
        Me.cboSequenceRule.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSequenceRule.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSequenceRule.Editable = True
        Me.cboSequenceRule.FormattingEnabled = True
        Me.cboSequenceRule.GrowOnGotFocus = False
        Me.cboSequenceRule.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.QssControlGrowToFitSpecs_None
        Me.cboSequenceRule.HasAssociateLabel = False
        Me.cboSequenceRule.IsMasterFile = False
        Me.cboSequenceRule.Location = New System.Drawing.Point(373, 32)
        Me.cboSequenceRule.Name = "cboSequenceRule"
        Me.cboSequenceRule.Size = New System.Drawing.Size(115, 21)
        Me.cboSequenceRule.TabIndex = 269
        '
        'QssLabel4
        '
        Me.QssLabel4.AutoSize = True
        Me.QssLabel4.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel4.BorderWidth = 1.3!
        Me.QssLabel4.Location = New System.Drawing.Point(270, 35)
        Me.QssLabel4.Name = "QssLabel4"
        Me.QssLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel4.Size = New System.Drawing.Size(84, 13)
        Me.QssLabel4.TabIndex = 270
        Me.QssLabel4.Text = "Sequence Rule:"
        Me.QssLabel4.WillDrawBorder = True
        '
        'qgrdLeaveBuckets
        '
        Me.qgrdLeaveBuckets.AllowAddNew = False
        Me.qgrdLeaveBuckets.AllowUserToAddRows = False
        Me.qgrdLeaveBuckets.AllowUserToDeleteRows = False
        Me.qgrdLeaveBuckets.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdLeaveBuckets.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.qgrdLeaveBuckets.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qgrdLeaveBuckets.AutoTabInReadOnlyCell = False
        Me.qgrdLeaveBuckets.BackgroundColor = System.Drawing.SystemColors.Control
        Me.qgrdLeaveBuckets.ChangeCellOnRightClick = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdLeaveBuckets.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.qgrdLeaveBuckets.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdLeaveBuckets.ColumnType = QSSSystem.GUI.Controls.QSSGridNET.GridColumnType.COMBOBOX
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdLeaveBuckets.DefaultCellStyle = DataGridViewCellStyle9
        Me.qgrdLeaveBuckets.Editable = True
        Me.qgrdLeaveBuckets.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgrdLeaveBuckets.FileSaveLocation = ""
        Me.qgrdLeaveBuckets.GlobalGLDSYSDistrict = Nothing
        Me.qgrdLeaveBuckets.GridBold = False
        Me.qgrdLeaveBuckets.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.qgrdLeaveBuckets.GrowingCombo = False
        Me.qgrdLeaveBuckets.HeaderBold = False
        Me.qgrdLeaveBuckets.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdLeaveBuckets.ImportAllowFixedLengthFile = False
        Me.qgrdLeaveBuckets.ImportAppendData = True
        Me.qgrdLeaveBuckets.ImportBypassRowsWithDuplicateData = False
        Me.qgrdLeaveBuckets.ImportColumns = 0
        Me.qgrdLeaveBuckets.ImportFileLocation = Nothing
        Me.qgrdLeaveBuckets.ImportFixedLengthFileFilter = ""
        Me.qgrdLeaveBuckets.ImportFixedLengthFileFilterCol = -1
        Me.qgrdLeaveBuckets.ImportMaximumRows = 10000
        Me.qgrdLeaveBuckets.ImportProcessEveryAcctLine = False
        Me.qgrdLeaveBuckets.ImportRemoveHeader = True
        Me.qgrdLeaveBuckets.ImportReturnFixedLengthFileRow = False
        Me.qgrdLeaveBuckets.InterceptTabs = True
        Me.qgrdLeaveBuckets.JustCalculateNoOfPages = False
        Me.qgrdLeaveBuckets.Location = New System.Drawing.Point(6, 59)
        Me.qgrdLeaveBuckets.Name = "qgrdLeaveBuckets"
        Me.qgrdLeaveBuckets.Persistence = False
        Me.qgrdLeaveBuckets.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdLeaveBuckets.ProcessBackTabKeyPressed = False
        Me.qgrdLeaveBuckets.RowHeadersVisible = False
        Me.qgrdLeaveBuckets.RowHeadersWidth = 30
        Me.qgrdLeaveBuckets.RowHeight = 22
        Me.qgrdLeaveBuckets.Size = New System.Drawing.Size(967, 281)
        Me.qgrdLeaveBuckets.SmartCombo = False
        Me.qgrdLeaveBuckets.TabIndex = 0
        Me.qgrdLeaveBuckets.WordWrap = True
        '
        'cboSiblings
        '
        Me.cboSiblings.AssociateLabel = Nothing
        Me.cboSiblings.AssociateLabelAutoSize = False
        Me.cboSiblings.AssociateLabelHighlightOnFocus = False
        Me.cboSiblings.AssociateLabelPadding = 0
        Me.cboSiblings.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QssCaptionlabelPosition_Left
        Me.cboSiblings.AssociateLabelText = Nothing
        Me.cboSiblings.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboSiblings.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSiblings.BackColor = System.Drawing.Color.White
        Me.cboSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiblings.Editable = True
        Me.cboSiblings.FormattingEnabled = True
        Me.cboSiblings.GrowOnGotFocus = False
        Me.cboSiblings.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.QssControlGrowToFitSpecs_None
        Me.cboSiblings.HasAssociateLabel = False
        Me.cboSiblings.IsMasterFile = False
        Me.cboSiblings.Location = New System.Drawing.Point(248, 117)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(271, 21)
        Me.cboSiblings.TabIndex = 0
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(153, 120)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(89, 13)
        Me.lblSiblings.TabIndex = 264
        Me.lblSiblings.Text = "Absence Indices:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'cboLeaveGroups
        '
        Me.cboLeaveGroups.AssociateLabel = Nothing
        Me.cboLeaveGroups.AssociateLabelAutoSize = False
        Me.cboLeaveGroups.AssociateLabelHighlightOnFocus = False
        Me.cboLeaveGroups.AssociateLabelPadding = 0
        Me.cboLeaveGroups.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QssCaptionlabelPosition_Left
        Me.cboLeaveGroups.AssociateLabelText = Nothing
        Me.cboLeaveGroups.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboLeaveGroups.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLeaveGroups.BackColor = System.Drawing.Color.White
        Me.cboLeaveGroups.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboLeaveGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLeaveGroups.Editable = True
        Me.cboLeaveGroups.FormattingEnabled = True
        Me.cboLeaveGroups.GrowOnGotFocus = False
        Me.cboLeaveGroups.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.QssControlGrowToFitSpecs_None
        Me.cboLeaveGroups.HasAssociateLabel = False
        Me.cboLeaveGroups.IsMasterFile = False
        Me.cboLeaveGroups.Location = New System.Drawing.Point(248, 144)
        Me.cboLeaveGroups.Name = "cboLeaveGroups"
        Me.cboLeaveGroups.Size = New System.Drawing.Size(271, 21)
        Me.cboLeaveGroups.TabIndex = 1
        '
        'QssLabel1
        '
        Me.QssLabel1.AutoSize = True
        Me.QssLabel1.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel1.BorderWidth = 1.3!
        Me.QssLabel1.Location = New System.Drawing.Point(165, 147)
        Me.QssLabel1.Name = "QssLabel1"
        Me.QssLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel1.Size = New System.Drawing.Size(77, 13)
        Me.QssLabel1.TabIndex = 266
        Me.QssLabel1.Text = "Leave Groups:"
        Me.QssLabel1.WillDrawBorder = True
        '
        'cboAbsenceReasons
        '
        Me.cboAbsenceReasons.AssociateLabel = Nothing
        Me.cboAbsenceReasons.AssociateLabelAutoSize = False
        Me.cboAbsenceReasons.AssociateLabelHighlightOnFocus = False
        Me.cboAbsenceReasons.AssociateLabelPadding = 0
        Me.cboAbsenceReasons.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QssCaptionlabelPosition_Left
        Me.cboAbsenceReasons.AssociateLabelText = Nothing
        Me.cboAbsenceReasons.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboAbsenceReasons.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboAbsenceReasons.BackColor = System.Drawing.Color.White
        Me.cboAbsenceReasons.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboAbsenceReasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAbsenceReasons.Editable = True
        Me.cboAbsenceReasons.FormattingEnabled = True
        Me.cboAbsenceReasons.GrowOnGotFocus = False
        Me.cboAbsenceReasons.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.QssControlGrowToFitSpecs_None
        Me.cboAbsenceReasons.HasAssociateLabel = False
        Me.cboAbsenceReasons.IsMasterFile = False
        Me.cboAbsenceReasons.Location = New System.Drawing.Point(248, 171)
        Me.cboAbsenceReasons.Name = "cboAbsenceReasons"
        Me.cboAbsenceReasons.Size = New System.Drawing.Size(271, 21)
        Me.cboAbsenceReasons.TabIndex = 2
        '
        'QssLabel2
        '
        Me.QssLabel2.AutoSize = True
        Me.QssLabel2.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel2.BorderWidth = 1.3!
        Me.QssLabel2.Location = New System.Drawing.Point(145, 174)
        Me.QssLabel2.Name = "QssLabel2"
        Me.QssLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel2.Size = New System.Drawing.Size(97, 13)
        Me.QssLabel2.TabIndex = 268
        Me.QssLabel2.Text = "Absence Reasons:"
        Me.QssLabel2.WillDrawBorder = True
        '
        'cboCopyFrom
        '
        Me.cboCopyFrom.AssociateLabel = Nothing
        Me.cboCopyFrom.AssociateLabelAutoSize = False
        Me.cboCopyFrom.AssociateLabelHighlightOnFocus = False
        Me.cboCopyFrom.AssociateLabelPadding = 0
        Me.cboCopyFrom.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QssCaptionlabelPosition_Left
        Me.cboCopyFrom.AssociateLabelText = Nothing
        Me.cboCopyFrom.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboCopyFrom.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCopyFrom.BackColor = System.Drawing.Color.White
        Me.cboCopyFrom.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboCopyFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCopyFrom.Editable = True
        Me.cboCopyFrom.FormattingEnabled = True
        Me.cboCopyFrom.GrowOnGotFocus = False
        Me.cboCopyFrom.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.QssControlGrowToFitSpecs_None
        Me.cboCopyFrom.HasAssociateLabel = False
        Me.cboCopyFrom.IsMasterFile = False
        Me.cboCopyFrom.Location = New System.Drawing.Point(699, 171)
        Me.cboCopyFrom.Name = "cboCopyFrom"
        Me.cboCopyFrom.Size = New System.Drawing.Size(271, 21)
        Me.cboCopyFrom.TabIndex = 3
        '
        'QssLabel3
        '
        Me.QssLabel3.AutoSize = True
        Me.QssLabel3.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel3.BorderWidth = 1.3!
        Me.QssLabel3.Location = New System.Drawing.Point(633, 174)
        Me.QssLabel3.Name = "QssLabel3"
        Me.QssLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel3.Size = New System.Drawing.Size(60, 13)
        Me.QssLabel3.TabIndex = 270
        Me.QssLabel3.Text = "Copy From:"
        Me.QssLabel3.WillDrawBorder = True
        '
        'frmAIMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1059, 606)
        Me.Controls.Add(Me.cboCopyFrom)
        Me.Controls.Add(Me.QssLabel3)
        Me.Controls.Add(Me.cboAbsenceReasons)
        Me.Controls.Add(Me.QssLabel2)
        Me.Controls.Add(Me.cboLeaveGroups)
        Me.Controls.Add(Me.QssLabel1)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.Name = "frmAIMF"
        Me.Text = "frmAIMF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.qgrdLeaveBuckets, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents qgrdLeaveBuckets As QSSSystem.GUI.Controls.QSSGridNET
    Friend WithEvents cboSiblings As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents lblSiblings As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents cboLeaveGroups As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel1 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents cboAbsenceReasons As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel2 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents cboCopyFrom As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel3 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents cboDockRate As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents lblDocking As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel5 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents cboSequenceRule As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel4 As QSSSystem.GUI.Controls.QSSLabel
End Class
