Imports TELTANORSystem.GUI.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGMAPMF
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
    Me.qcmbDistrict = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
    Me.TeltanorLabel34 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
    Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
    Me.txtCode = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.qgrdGMAP = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
    Me.MenuStrip1.SuspendLayout()
    Me.tsInfo.SuspendLayout()
    Me.ssStatus.SuspendLayout()
    CType(Me.qgrdGMAP, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'MenuStrip1
    '
    Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
    Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
    Me.MenuStrip1.Name = "MenuStrip1"
    Me.MenuStrip1.Size = New System.Drawing.Size(695, 24)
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
    Me.tsInfo.Size = New System.Drawing.Size(695, 25)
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
    Me.ssStatus.Size = New System.Drawing.Size(695, 22)
    Me.ssStatus.TabIndex = 263
    Me.ssStatus.Text = "StatusStrip1"
    '
    'tslStatus
    '
    Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tslStatus.Name = "tslStatus"
    Me.tslStatus.Size = New System.Drawing.Size(617, 17)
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
    Me.cboSiblings.Location = New System.Drawing.Point(219, 109)
    Me.cboSiblings.Name = "cboSiblings"
    Me.cboSiblings.Size = New System.Drawing.Size(279, 21)
    Me.cboSiblings.TabIndex = 271
    '
    'lblSiblings
    '
    Me.lblSiblings.AutoSize = True
    Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
    Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
    Me.lblSiblings.BorderWidth = 1.3!
    Me.lblSiblings.Location = New System.Drawing.Point(173, 112)
    Me.lblSiblings.Name = "lblSiblings"
    Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
    Me.lblSiblings.Size = New System.Drawing.Size(40, 13)
    Me.lblSiblings.TabIndex = 272
    Me.lblSiblings.Text = "Codes:"
    Me.lblSiblings.WillDrawBorder = True
    '
    'qcmbDistrict
    '
    Me.qcmbDistrict.AssociateLabel = Nothing
    Me.qcmbDistrict.AssociateLabelAutoSize = False
    Me.qcmbDistrict.AssociateLabelHighlightOnFocus = False
    Me.qcmbDistrict.AssociateLabelPadding = 0
    Me.qcmbDistrict.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
    Me.qcmbDistrict.AssociateLabelText = Nothing
    Me.qcmbDistrict.BackColor = System.Drawing.Color.LemonChiffon
    Me.qcmbDistrict.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.qcmbDistrict.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.qcmbDistrict.Editable = False
    Me.qcmbDistrict.FormattingEnabled = True
    Me.qcmbDistrict.GrowOnGotFocus = False
    Me.qcmbDistrict.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.TELTANORNoGrow
    Me.qcmbDistrict.HasAssociateLabel = False
    Me.qcmbDistrict.IsMasterFile = False
    Me.qcmbDistrict.Location = New System.Drawing.Point(154, 136)
    Me.qcmbDistrict.Name = "qcmbDistrict"
    Me.qcmbDistrict.Size = New System.Drawing.Size(279, 21)
    Me.qcmbDistrict.Sorted = True
    Me.qcmbDistrict.TabIndex = 273
    '
    'TeltanorLabel34
    '
    Me.TeltanorLabel34.AutoSize = True
    Me.TeltanorLabel34.BorderColor = System.Drawing.Color.Blue
    Me.TeltanorLabel34.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
    Me.TeltanorLabel34.BorderWidth = 1.3!
    Me.TeltanorLabel34.Location = New System.Drawing.Point(106, 139)
    Me.TeltanorLabel34.Name = "TeltanorLabel34"
    Me.TeltanorLabel34.OnFocusForeColor = System.Drawing.Color.Blue
    Me.TeltanorLabel34.Size = New System.Drawing.Size(42, 13)
    Me.TeltanorLabel34.TabIndex = 274
    Me.TeltanorLabel34.Text = "District:"
    Me.TeltanorLabel34.WillDrawBorder = True
    '
    'TeltanorLabel1
    '
    Me.TeltanorLabel1.AutoSize = True
    Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
    Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
    Me.TeltanorLabel1.BorderWidth = 1.3!
    Me.TeltanorLabel1.Location = New System.Drawing.Point(457, 139)
    Me.TeltanorLabel1.Name = "TeltanorLabel1"
    Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
    Me.TeltanorLabel1.Size = New System.Drawing.Size(41, 13)
    Me.TeltanorLabel1.TabIndex = 276
    Me.TeltanorLabel1.Text = "Object:"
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
    Me.txtCode.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
    Me.txtCode.Editable = True
    Me.txtCode.EnforceLowerCase = False
    Me.txtCode.EnforceNormalCase = False
    Me.txtCode.EnforceUpperCase = False
    Me.txtCode.HasAssociateLabel = False
    Me.txtCode.Location = New System.Drawing.Point(504, 136)
    Me.txtCode.MaxLength = 8
    Me.txtCode.MoneyPrecision = 2
    Me.txtCode.Name = "txtCode"
    Me.txtCode.Size = New System.Drawing.Size(70, 20)
    Me.txtCode.StripTabsAndNewlinesFromClipboardText = False
    Me.txtCode.StripTabsFromClipboardText = True
    Me.txtCode.TabIndex = 275
    '
    'qgrdGMAP
    '
    Me.qgrdGMAP.AllowAddNew = False
    Me.qgrdGMAP.AllowUserToAddRows = False
    Me.qgrdGMAP.AllowUserToDeleteRows = False
    Me.qgrdGMAP.AllowUserToResizeRows = False
    DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.qgrdGMAP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
    Me.qgrdGMAP.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
    Me.qgrdGMAP.AutoTabInReadOnlyCell = False
    Me.qgrdGMAP.ChangeCellOnRightClick = False
    DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.qgrdGMAP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
    Me.qgrdGMAP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.qgrdGMAP.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.QSSGRIDTEXT
    DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.qgrdGMAP.DefaultCellStyle = DataGridViewCellStyle6
    Me.qgrdGMAP.Editable = True
    Me.qgrdGMAP.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    Me.qgrdGMAP.FileSaveLocation = Nothing
    Me.qgrdGMAP.GlobalGLDSYSDistrict = Nothing
    Me.qgrdGMAP.GridBold = False
    Me.qgrdGMAP.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.qgrdGMAP.GrowingCombo = False
    Me.qgrdGMAP.HeaderBold = False
    Me.qgrdGMAP.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.qgrdGMAP.ImportAllowFixedLengthFile = False
    Me.qgrdGMAP.ImportAppendData = True
    Me.qgrdGMAP.ImportBypassRowsWithDuplicateData = False
    Me.qgrdGMAP.ImportColumns = 0
    Me.qgrdGMAP.ImportFileLocation = Nothing
    Me.qgrdGMAP.ImportFixedLengthFileFilter = ""
    Me.qgrdGMAP.ImportFixedLengthFileFilterCol = -1
    Me.qgrdGMAP.ImportMaximumRows = 10000
    Me.qgrdGMAP.ImportProcessEveryAcctLine = False
    Me.qgrdGMAP.ImportRemoveHeader = True
    Me.qgrdGMAP.ImportReturnFixedLengthFileRow = False
    Me.qgrdGMAP.InterceptTabs = True
    Me.qgrdGMAP.JustCalculateNoOfPages = False
    Me.qgrdGMAP.Location = New System.Drawing.Point(66, 186)
    Me.qgrdGMAP.Name = "qgrdGMAP"
    Me.qgrdGMAP.Persistence = False
    Me.qgrdGMAP.PresetNewAccountClassColumnWithWildCards = False
    Me.qgrdGMAP.ProcessBackTabKeyPressed = False
    Me.qgrdGMAP.RowHeadersVisible = False
    Me.qgrdGMAP.RowHeight = 22
    Me.qgrdGMAP.Size = New System.Drawing.Size(546, 287)
    Me.qgrdGMAP.SmartCombo = False
    Me.qgrdGMAP.TabIndex = 281
    Me.qgrdGMAP.WordWrap = True
    '
    'frmGMAPMF
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(695, 494)
    Me.Controls.Add(Me.qgrdGMAP)
    Me.Controls.Add(Me.TeltanorLabel1)
    Me.Controls.Add(Me.txtCode)
    Me.Controls.Add(Me.qcmbDistrict)
    Me.Controls.Add(Me.TeltanorLabel34)
    Me.Controls.Add(Me.cboSiblings)
    Me.Controls.Add(Me.lblSiblings)
    Me.Controls.Add(Me.ssStatus)
    Me.Controls.Add(Me.tsInfo)
    Me.Controls.Add(Me.MenuStrip1)
    Me.Name = "frmGMAPMF"
    Me.Text = "frmGMAPMF"
    Me.MenuStrip1.ResumeLayout(False)
    Me.MenuStrip1.PerformLayout()
    Me.tsInfo.ResumeLayout(False)
    Me.tsInfo.PerformLayout()
    Me.ssStatus.ResumeLayout(False)
    Me.ssStatus.PerformLayout()
    CType(Me.qgrdGMAP, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents qcmbDistrict As TELTANORComboBox
    Friend WithEvents TeltanorLabel34 As TELTANORLabel
    Friend WithEvents TeltanorLabel1 As TELTANORLabel
    Friend WithEvents txtCode As TELTANORTextBox
    Friend WithEvents qgrdGMAP As TELTANORGridNET
End Class
