<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPSImport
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
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGridOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsbList = New System.Windows.Forms.ToolStripButton()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClearGrid = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGridOutput = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.QssLabel2 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.txtFY = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.qcmbPaySchedules = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.lblSiblings = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qcmdLoad = New System.Windows.Forms.Button()
        Me.qcmbInsertLocation = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel1 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnUnselectAll = New System.Windows.Forms.Button()
        Me.qgrdPayrolls = New QSSSystem.GUI.Controls.QSSGridNET()
        Me.ssStatus = New System.Windows.Forms.StatusStrip()
        Me.tslStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        CType(Me.qgrdPayrolls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(886, 24)
        Me.MenuStrip1.TabIndex = 258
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
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuList, Me.mnuSave, Me.ToolStripSeparator4, Me.mnuClear, Me.ToolStripSeparator8, Me.mnuGridOutput, Me.mnuPrintScreen})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "Options"
        '
        'mnuList
        '
        Me.mnuList.Name = "mnuList"
        Me.mnuList.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuList.Size = New System.Drawing.Size(194, 22)
        Me.mnuList.Text = "List Pay Schedules"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuSave.Size = New System.Drawing.Size(194, 22)
        Me.mnuSave.Text = "Return Data"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(191, 6)
        '
        'mnuClear
        '
        Me.mnuClear.Name = "mnuClear"
        Me.mnuClear.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuClear.Size = New System.Drawing.Size(194, 22)
        Me.mnuClear.Text = "Clear Grid"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(191, 6)
        '
        'mnuGridOutput
        '
        Me.mnuGridOutput.Name = "mnuGridOutput"
        Me.mnuGridOutput.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuGridOutput.Size = New System.Drawing.Size(194, 22)
        Me.mnuGridOutput.Text = "Print Screen"
        '
        'mnuPrintScreen
        '
        Me.mnuPrintScreen.Name = "mnuPrintScreen"
        Me.mnuPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuPrintScreen.Size = New System.Drawing.Size(194, 22)
        Me.mnuPrintScreen.Text = "Print Screen"
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbList, Me.tsbSave, Me.tsbExit, Me.ToolStripSeparator3, Me.tsbClearGrid, Me.ToolStripSeparator2, Me.tsbGridOutput, Me.tsbPrintScreen})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(886, 25)
        Me.tsInfo.TabIndex = 259
        Me.tsInfo.Text = "ToolStrip1"
        '
        'tsbList
        '
        Me.tsbList.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbList.Name = "tsbList"
        Me.tsbList.Size = New System.Drawing.Size(23, 22)
        Me.tsbList.Text = "Delete"
        Me.tsbList.ToolTipText = "Delete [Ctrl+F8]"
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
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbClearGrid
        '
        Me.tsbClearGrid.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClearGrid.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearGrid.Name = "tsbClearGrid"
        Me.tsbClearGrid.Size = New System.Drawing.Size(23, 22)
        Me.tsbClearGrid.Text = "Delete"
        Me.tsbClearGrid.ToolTipText = "Delete [Ctrl+F8]"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbGridOutput
        '
        Me.tsbGridOutput.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbGridOutput.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGridOutput.Name = "tsbGridOutput"
        Me.tsbGridOutput.Size = New System.Drawing.Size(23, 22)
        Me.tsbGridOutput.Text = "Delete"
        Me.tsbGridOutput.ToolTipText = "Delete [Ctrl+F8]"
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
        'QssLabel2
        '
        Me.QssLabel2.AutoSize = True
        Me.QssLabel2.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel2.BorderWidth = 1.3!
        Me.QssLabel2.Location = New System.Drawing.Point(64, 115)
        Me.QssLabel2.Name = "QssLabel2"
        Me.QssLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel2.Size = New System.Drawing.Size(62, 13)
        Me.QssLabel2.TabIndex = 275
        Me.QssLabel2.Text = "Fiscal Year:"
        Me.QssLabel2.WillDrawBorder = True
        '
        'txtFY
        '
        Me.txtFY.AllowNegativeNumbers = False
        Me.txtFY.AssociateLabel = Nothing
        Me.txtFY.AssociateLabelAutoSize = False
        Me.txtFY.AssociateLabelHighlightOnFocus = False
        Me.txtFY.AssociateLabelPadding = 0
        Me.txtFY.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LeftOfControl
        Me.txtFY.AssociateLabelText = Nothing
        Me.txtFY.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFY.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFY.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtFY.ChangeBackColorOnFocus = True
        Me.txtFY.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.NumericOnly
        Me.txtFY.Editable = True
        Me.txtFY.EnforceLowerCase = False
        Me.txtFY.EnforceNormalCase = False
        Me.txtFY.EnforceUpperCase = False
        Me.txtFY.HasAssociateLabel = False
        Me.txtFY.Location = New System.Drawing.Point(132, 112)
        Me.txtFY.MaxLength = 2
        Me.txtFY.MoneyPrecision = CType(2, Short)
        Me.txtFY.Name = "txtFY"
        Me.txtFY.Size = New System.Drawing.Size(24, 20)
        Me.txtFY.StripTabsAndNewlinesFromClipboardText = True
        Me.txtFY.StripTabsFromClipboardText = True
        Me.txtFY.TabIndex = 274
        Me.txtFY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qcmbPaySchedules
        '
        Me.qcmbPaySchedules.AssociateLabel = Nothing
        Me.qcmbPaySchedules.AssociateLabelAutoSize = False
        Me.qcmbPaySchedules.AssociateLabelHighlightOnFocus = False
        Me.qcmbPaySchedules.AssociateLabelPadding = 0
        Me.qcmbPaySchedules.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LeftOfControl
        Me.qcmbPaySchedules.AssociateLabelText = Nothing
        Me.qcmbPaySchedules.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbPaySchedules.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbPaySchedules.BackColor = System.Drawing.Color.White
        Me.qcmbPaySchedules.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbPaySchedules.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbPaySchedules.Editable = True
        Me.qcmbPaySchedules.FormattingEnabled = True
        Me.qcmbPaySchedules.GrowOnGotFocus = False
        Me.qcmbPaySchedules.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.qcmbPaySchedules.HasAssociateLabel = False
        Me.qcmbPaySchedules.IsMasterFile = False
        Me.qcmbPaySchedules.Location = New System.Drawing.Point(261, 112)
        Me.qcmbPaySchedules.Name = "qcmbPaySchedules"
        Me.qcmbPaySchedules.Size = New System.Drawing.Size(279, 21)
        Me.qcmbPaySchedules.TabIndex = 272
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(174, 116)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(81, 13)
        Me.lblSiblings.TabIndex = 273
        Me.lblSiblings.Text = "Pay Schedules:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'qcmdLoad
        '
        Me.qcmdLoad.Location = New System.Drawing.Point(558, 112)
        Me.qcmdLoad.Name = "qcmdLoad"
        Me.qcmdLoad.Size = New System.Drawing.Size(75, 23)
        Me.qcmdLoad.TabIndex = 276
        Me.qcmdLoad.Text = "Load"
        Me.qcmdLoad.UseVisualStyleBackColor = True
        '
        'qcmbInsertLocation
        '
        Me.qcmbInsertLocation.AssociateLabel = Nothing
        Me.qcmbInsertLocation.AssociateLabelAutoSize = False
        Me.qcmbInsertLocation.AssociateLabelHighlightOnFocus = False
        Me.qcmbInsertLocation.AssociateLabelPadding = 0
        Me.qcmbInsertLocation.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LeftOfControl
        Me.qcmbInsertLocation.AssociateLabelText = Nothing
        Me.qcmbInsertLocation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbInsertLocation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbInsertLocation.BackColor = System.Drawing.Color.White
        Me.qcmbInsertLocation.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbInsertLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbInsertLocation.Editable = True
        Me.qcmbInsertLocation.FormattingEnabled = True
        Me.qcmbInsertLocation.GrowOnGotFocus = False
        Me.qcmbInsertLocation.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.qcmbInsertLocation.HasAssociateLabel = False
        Me.qcmbInsertLocation.IsMasterFile = False
        Me.qcmbInsertLocation.Location = New System.Drawing.Point(132, 163)
        Me.qcmbInsertLocation.Name = "qcmbInsertLocation"
        Me.qcmbInsertLocation.Size = New System.Drawing.Size(279, 21)
        Me.qcmbInsertLocation.TabIndex = 277
        '
        'QssLabel1
        '
        Me.QssLabel1.AutoSize = True
        Me.QssLabel1.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel1.BorderWidth = 1.3!
        Me.QssLabel1.Location = New System.Drawing.Point(46, 166)
        Me.QssLabel1.Name = "QssLabel1"
        Me.QssLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel1.Size = New System.Drawing.Size(80, 13)
        Me.QssLabel1.TabIndex = 278
        Me.QssLabel1.Text = "Insert Location:"
        Me.QssLabel1.WillDrawBorder = True
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Location = New System.Drawing.Point(51, 204)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectAll.TabIndex = 279
        Me.btnSelectAll.Text = "Select All"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnUnselectAll
        '
        Me.btnUnselectAll.Location = New System.Drawing.Point(132, 204)
        Me.btnUnselectAll.Name = "btnUnselectAll"
        Me.btnUnselectAll.Size = New System.Drawing.Size(75, 23)
        Me.btnUnselectAll.TabIndex = 280
        Me.btnUnselectAll.Text = "Unselect All"
        Me.btnUnselectAll.UseVisualStyleBackColor = True
        '
        'qgrdPayrolls
        '
        Me.qgrdPayrolls.AllowAddNew = False
        Me.qgrdPayrolls.AllowUserToAddRows = False
        Me.qgrdPayrolls.AllowUserToDeleteRows = False
        Me.qgrdPayrolls.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdPayrolls.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.qgrdPayrolls.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qgrdPayrolls.AutoTabInReadOnlyCell = False
        Me.qgrdPayrolls.ChangeCellOnRightClick = False
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdPayrolls.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.qgrdPayrolls.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdPayrolls.ColumnType = QSSSystem.GUI.Controls.QSSGridNET.GridColumnType.HomeBound
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdPayrolls.DefaultCellStyle = DataGridViewCellStyle15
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
        Me.qgrdPayrolls.ImportColumns = Nothing
        Me.qgrdPayrolls.ImportFileLocation = Nothing
        Me.qgrdPayrolls.ImportFixedLengthFileFilter = ""
        Me.qgrdPayrolls.ImportFixedLengthFileFilterCol = -1
        Me.qgrdPayrolls.ImportMaximumRows = 10000
        Me.qgrdPayrolls.ImportProcessEveryAcctLine = False
        Me.qgrdPayrolls.ImportRemoveHeader = True
        Me.qgrdPayrolls.ImportReturnFixedLengthFileRow = False
        Me.qgrdPayrolls.InterceptTabs = True
        Me.qgrdPayrolls.JustCalculateNoOfPages = False
        Me.qgrdPayrolls.Location = New System.Drawing.Point(51, 233)
        Me.qgrdPayrolls.Name = "qgrdPayrolls"
        Me.qgrdPayrolls.Persistence = False
        Me.qgrdPayrolls.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdPayrolls.ProcessBackTabKeyPressed = False
        Me.qgrdPayrolls.RowHeadersVisible = False
        Me.qgrdPayrolls.RowHeight = 22
        Me.qgrdPayrolls.Size = New System.Drawing.Size(786, 284)
        Me.qgrdPayrolls.SmartCombo = False
        Me.qgrdPayrolls.TabIndex = 281
        Me.qgrdPayrolls.WordWrap = True
        '
        'ssStatus
        '
        Me.ssStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.ssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslStatus})
        Me.ssStatus.Location = New System.Drawing.Point(0, 49)
        Me.ssStatus.Name = "ssStatus"
        Me.ssStatus.Size = New System.Drawing.Size(886, 22)
        Me.ssStatus.TabIndex = 282
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(871, 17)
        Me.tslStatus.Spring = True
        Me.tslStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmPSImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(886, 542)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.qgrdPayrolls)
        Me.Controls.Add(Me.btnUnselectAll)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.qcmbInsertLocation)
        Me.Controls.Add(Me.QssLabel1)
        Me.Controls.Add(Me.qcmdLoad)
        Me.Controls.Add(Me.QssLabel2)
        Me.Controls.Add(Me.txtFY)
        Me.Controls.Add(Me.qcmbPaySchedules)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmPSImport"
        Me.Text = "frmPSImport"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        CType(Me.qgrdPayrolls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGridOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbList As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClearGrid As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbGridOutput As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrintScreen As System.Windows.Forms.ToolStripButton
    Friend WithEvents QssLabel2 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents txtFY As QSSSystem.GUI.Controls.QSSTextBox
    Friend WithEvents qcmbPaySchedules As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents lblSiblings As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qcmdLoad As System.Windows.Forms.Button
    Friend WithEvents qcmbInsertLocation As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel1 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnUnselectAll As System.Windows.Forms.Button
    Friend WithEvents qgrdPayrolls As QSSSystem.GUI.Controls.QSSGridNET
    Friend WithEvents ssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tslStatus As System.Windows.Forms.ToolStripStatusLabel

End Class
