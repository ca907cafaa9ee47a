Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tvMasterfiles = New System.Windows.Forms.TreeView()
        Me.cmdHidden0 = New System.Windows.Forms.Button()
        Me.cmdHidden1 = New System.Windows.Forms.Button()
        Me.cmdHidden2 = New System.Windows.Forms.Button()
        Me.cmdHidden3 = New System.Windows.Forms.Button()
        Me.fraMain = New System.Windows.Forms.Panel()
        Me.qlMasterFileInfo = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qgrdMasterFileData = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.Frame1 = New System.Windows.Forms.Panel()
        Me.qchkHideInactive = New System.Windows.Forms.CheckBox()
        Me.qcboFilter = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbCodeTo = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbCodeFrom = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbCode = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbName = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbDiNo = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbProcess = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbExpandAllBranches = New System.Windows.Forms.ToolStripButton()
        Me.tsbCollapseAllBranches = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbInspect = New System.Windows.Forms.ToolStripButton()
        Me.tsbChange = New System.Windows.Forms.ToolStripButton()
        Me.tsbAddNew = New System.Windows.Forms.ToolStripButton()
        Me.tsbAddNewNoPreload = New System.Windows.Forms.ToolStripButton()
        Me.tsbCopySalarySchedules = New System.Windows.Forms.ToolStripButton()
        Me.tsbCopyDAPN = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbAutoSelect = New System.Windows.Forms.ToolStripButton()
        Me.tsbCreateReport = New System.Windows.Forms.ToolStripButton()
        Me.tsbClearFilter = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbGridOutput = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmShowStatus = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMainTreeColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmClearSettingsOnExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmExpandTreeOnStartup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPreserveExpandedBranches = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmExpandAllBranches = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCollapseAllBranches = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProcess = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmInspect = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmChange = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAddNewDownloadDefinition = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAddNewDownloadDefinitionNoPreload = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmAutoSelect = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCreateReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmClearFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFocusResultsGrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmPrintGrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCopyDAPN = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCopySalarySchedules = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlHidden = New System.Windows.Forms.Panel()
        Me.cmdHidden4 = New System.Windows.Forms.Button()
        Me.imgEnabled = New System.Windows.Forms.ImageList(Me.components)
        Me.imgDisabled = New System.Windows.Forms.ImageList(Me.components)
        Me.imgTree = New System.Windows.Forms.ImageList(Me.components)
        Me.imgOther = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TeltanorSearchBoxWF1 = New QSSSystem.QSSSearchBoxWF()
        Me.fraMain.SuspendLayout()
        CType(Me.qgrdMasterFileData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.Toolbar1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlHidden.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvMasterfiles
        '
        Me.tvMasterfiles.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tvMasterfiles.Location = New System.Drawing.Point(0, 32)
        Me.tvMasterfiles.Name = "tvMasterfiles"
        Me.tvMasterfiles.Size = New System.Drawing.Size(270, 457)
        Me.tvMasterfiles.TabIndex = 0
        '
        'cmdHidden0
        '
        Me.cmdHidden0.Location = New System.Drawing.Point(5, 2)
        Me.cmdHidden0.Name = "cmdHidden0"
        Me.cmdHidden0.Size = New System.Drawing.Size(53, 20)
        Me.cmdHidden0.TabIndex = 0
        Me.cmdHidden0.Text = "View"
        Me.cmdHidden0.UseVisualStyleBackColor = True
        '
        'cmdHidden1
        '
        Me.cmdHidden1.Location = New System.Drawing.Point(64, 2)
        Me.cmdHidden1.Name = "cmdHidden1"
        Me.cmdHidden1.Size = New System.Drawing.Size(53, 20)
        Me.cmdHidden1.TabIndex = 1
        Me.cmdHidden1.Text = "Change"
        Me.cmdHidden1.UseVisualStyleBackColor = True
        '
        'cmdHidden2
        '
        Me.cmdHidden2.Location = New System.Drawing.Point(123, 2)
        Me.cmdHidden2.Name = "cmdHidden2"
        Me.cmdHidden2.Size = New System.Drawing.Size(53, 20)
        Me.cmdHidden2.TabIndex = 2
        Me.cmdHidden2.Text = "Add"
        Me.cmdHidden2.UseVisualStyleBackColor = True
        '
        'cmdHidden3
        '
        Me.cmdHidden3.Location = New System.Drawing.Point(257, 2)
        Me.cmdHidden3.Name = "cmdHidden3"
        Me.cmdHidden3.Size = New System.Drawing.Size(115, 20)
        Me.cmdHidden3.TabIndex = 4
        Me.cmdHidden3.Text = "Add No Preload"
        Me.cmdHidden3.UseVisualStyleBackColor = True
        '
        'fraMain
        '
        Me.fraMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.fraMain.Controls.Add(Me.qlMasterFileInfo)
        Me.fraMain.Controls.Add(Me.qgrdMasterFileData)
        Me.fraMain.Controls.Add(Me.Frame1)
        Me.fraMain.Location = New System.Drawing.Point(3, 3)
        Me.fraMain.Name = "fraMain"
        Me.fraMain.Size = New System.Drawing.Size(613, 485)
        Me.fraMain.TabIndex = 0
        '
        'qlMasterFileInfo
        '
        Me.qlMasterFileInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlMasterFileInfo.BorderColor = System.Drawing.Color.Blue
        Me.qlMasterFileInfo.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlMasterFileInfo.BorderWidth = 1.3!
        Me.qlMasterFileInfo.Location = New System.Drawing.Point(8, 132)
        Me.qlMasterFileInfo.Name = "qlMasterFileInfo"
        Me.qlMasterFileInfo.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlMasterFileInfo.Size = New System.Drawing.Size(596, 24)
        Me.qlMasterFileInfo.TabIndex = 1
        Me.qlMasterFileInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.qlMasterFileInfo.WillDrawBorder = True
        '
        'qgrdMasterFileData
        '
        Me.qgrdMasterFileData.AllowAddNew = False
        Me.qgrdMasterFileData.AllowUserToAddRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdMasterFileData.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.qgrdMasterFileData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.qgrdMasterFileData.AutoTabInReadOnlyCell = False
        Me.qgrdMasterFileData.ChangeCellOnRightClick = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdMasterFileData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.qgrdMasterFileData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdMasterFileData.ColumnType = QSSSystem.GUI.Controls.QSSGridNET.GridColumnType.Standard
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdMasterFileData.DefaultCellStyle = DataGridViewCellStyle3
        Me.qgrdMasterFileData.Editable = False
        Me.qgrdMasterFileData.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.qgrdMasterFileData.FileSaveLocation = ""
        Me.qgrdMasterFileData.GlobalGLDSYSDistrict = Nothing
        Me.qgrdMasterFileData.GridBold = False
        Me.qgrdMasterFileData.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdMasterFileData.GrowingCombo = False
        Me.qgrdMasterFileData.HeaderBold = False
        Me.qgrdMasterFileData.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdMasterFileData.ImportAllowFixedLengthFile = False
        Me.qgrdMasterFileData.ImportAppendData = True
        Me.qgrdMasterFileData.ImportBypassRowsWithDuplicateData = False
        Me.qgrdMasterFileData.ImportColumns = 0
        Me.qgrdMasterFileData.ImportFileLocation = Nothing
        Me.qgrdMasterFileData.ImportFixedLengthFileFilter = ""
        Me.qgrdMasterFileData.ImportFixedLengthFileFilterCol = -1
        Me.qgrdMasterFileData.ImportMaximumRows = 10000
        Me.qgrdMasterFileData.ImportProcessEveryAcctLine = False
        Me.qgrdMasterFileData.ImportRemoveHeader = True
        Me.qgrdMasterFileData.ImportReturnFixedLengthFileRow = False
        Me.qgrdMasterFileData.InterceptTabs = True
        Me.qgrdMasterFileData.JustCalculateNoOfPages = False
        Me.qgrdMasterFileData.Location = New System.Drawing.Point(8, 164)
        Me.qgrdMasterFileData.MultiSelect = False
        Me.qgrdMasterFileData.Name = "qgrdMasterFileData"
        Me.qgrdMasterFileData.Persistence = False
        Me.qgrdMasterFileData.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdMasterFileData.ProcessBackTabKeyPressed = False
        Me.qgrdMasterFileData.RowHeight = 22
        Me.qgrdMasterFileData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.qgrdMasterFileData.Size = New System.Drawing.Size(596, 321)
        Me.qgrdMasterFileData.SmartCombo = False
        Me.qgrdMasterFileData.TabIndex = 2
        Me.qgrdMasterFileData.WordWrap = True
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Frame1.Controls.Add(Me.qchkHideInactive)
        Me.Frame1.Controls.Add(Me.qcboFilter)
        Me.Frame1.Controls.Add(Me.TeltanorLabel2)
        Me.Frame1.Controls.Add(Me.qtbCodeTo)
        Me.Frame1.Controls.Add(Me.TeltanorLabel6)
        Me.Frame1.Controls.Add(Me.qtbCodeFrom)
        Me.Frame1.Controls.Add(Me.TeltanorLabel7)
        Me.Frame1.Controls.Add(Me.TeltanorLabel5)
        Me.Frame1.Controls.Add(Me.qtbCode)
        Me.Frame1.Controls.Add(Me.TeltanorLabel4)
        Me.Frame1.Controls.Add(Me.qtbName)
        Me.Frame1.Controls.Add(Me.TeltanorLabel3)
        Me.Frame1.Controls.Add(Me.qtbDiNo)
        Me.Frame1.Controls.Add(Me.TeltanorLabel1)
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(596, 116)
        Me.Frame1.TabIndex = 0
        '
        'qchkHideInactive
        '
        Me.qchkHideInactive.AutoSize = True
        Me.qchkHideInactive.Location = New System.Drawing.Point(477, 32)
        Me.qchkHideInactive.Name = "qchkHideInactive"
        Me.qchkHideInactive.Size = New System.Drawing.Size(89, 17)
        Me.qchkHideInactive.TabIndex = 13
        Me.qchkHideInactive.Text = "Hide Inactive"
        Me.qchkHideInactive.UseVisualStyleBackColor = True
        Me.qchkHideInactive.Visible = False
        '
        'qcboFilter
        '
        Me.qcboFilter.AssociateLabel = Nothing
        Me.qcboFilter.AssociateLabelAutoSize = False
        Me.qcboFilter.AssociateLabelHighlightOnFocus = False
        Me.qcboFilter.AssociateLabelPadding = 0
        Me.qcboFilter.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.ucsTopLeft
        Me.qcboFilter.AssociateLabelText = Nothing
        Me.qcboFilter.BackColor = System.Drawing.Color.White
        Me.qcboFilter.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcboFilter.Editable = True
        Me.qcboFilter.FormattingEnabled = True
        Me.qcboFilter.GrowOnGotFocus = False
        Me.qcboFilter.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.ucsNoGrow
        Me.qcboFilter.HasAssociateLabel = False
        Me.qcboFilter.IsMasterFile = False
        Me.qcboFilter.Location = New System.Drawing.Point(47, 32)
        Me.qcboFilter.Name = "qcboFilter"
        Me.qcboFilter.Size = New System.Drawing.Size(55, 21)
        Me.qcboFilter.TabIndex = 3
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(47, 13)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(20, 13)
        Me.TeltanorLabel2.TabIndex = 2
        Me.TeltanorLabel2.Text = "FY"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'qtbCodeTo
        '
        Me.qtbCodeTo.AllowNegativeNumbers = False
        Me.qtbCodeTo.AssociateLabel = Nothing
        Me.qtbCodeTo.AssociateLabelAutoSize = False
        Me.qtbCodeTo.AssociateLabelHighlightOnFocus = False
        Me.qtbCodeTo.AssociateLabelPadding = 0
        Me.qtbCodeTo.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.ucsTopLeft
        Me.qtbCodeTo.AssociateLabelText = Nothing
        Me.qtbCodeTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbCodeTo.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbCodeTo.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbCodeTo.ChangeBackColorOnFocus = True
        Me.qtbCodeTo.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.AlphaNumeric
        Me.qtbCodeTo.Editable = True
        Me.qtbCodeTo.EnforceLowerCase = False
        Me.qtbCodeTo.EnforceNormalCase = False
        Me.qtbCodeTo.EnforceUpperCase = False
        Me.qtbCodeTo.HasAssociateLabel = False
        Me.qtbCodeTo.Location = New System.Drawing.Point(314, 83)
        Me.qtbCodeTo.MoneyPrecision = 2
        Me.qtbCodeTo.Name = "qtbCodeTo"
        Me.qtbCodeTo.Size = New System.Drawing.Size(141, 20)
        Me.qtbCodeTo.StripTabsAndNewlinesFromClipboardText = False
        Me.qtbCodeTo.StripTabsFromClipboardText = True
        Me.qtbCodeTo.TabIndex = 12
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(314, 63)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(20, 13)
        Me.TeltanorLabel6.TabIndex = 11
        Me.TeltanorLabel6.Text = "To"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'qtbCodeFrom
        '
        Me.qtbCodeFrom.AllowNegativeNumbers = False
        Me.qtbCodeFrom.AssociateLabel = Nothing
        Me.qtbCodeFrom.AssociateLabelAutoSize = False
        Me.qtbCodeFrom.AssociateLabelHighlightOnFocus = False
        Me.qtbCodeFrom.AssociateLabelPadding = 0
        Me.qtbCodeFrom.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.ucsTopLeft
        Me.qtbCodeFrom.AssociateLabelText = Nothing
        Me.qtbCodeFrom.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbCodeFrom.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbCodeFrom.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbCodeFrom.ChangeBackColorOnFocus = True
        Me.qtbCodeFrom.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.AlphaNumeric
        Me.qtbCodeFrom.Editable = True
        Me.qtbCodeFrom.EnforceLowerCase = False
        Me.qtbCodeFrom.EnforceNormalCase = False
        Me.qtbCodeFrom.EnforceUpperCase = False
        Me.qtbCodeFrom.HasAssociateLabel = False
        Me.qtbCodeFrom.Location = New System.Drawing.Point(167, 83)
        Me.qtbCodeFrom.MoneyPrecision = 2
        Me.qtbCodeFrom.Name = "qtbCodeFrom"
        Me.qtbCodeFrom.Size = New System.Drawing.Size(141, 20)
        Me.qtbCodeFrom.StripTabsAndNewlinesFromClipboardText = False
        Me.qtbCodeFrom.StripTabsFromClipboardText = True
        Me.qtbCodeFrom.TabIndex = 10
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(94, 86)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(67, 13)
        Me.TeltanorLabel7.TabIndex = 8
        Me.TeltanorLabel7.Text = "Code Range"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(167, 63)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(30, 13)
        Me.TeltanorLabel5.TabIndex = 9
        Me.TeltanorLabel5.Text = "From"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'qtbCode
        '
        Me.qtbCode.AllowNegativeNumbers = False
        Me.qtbCode.AssociateLabel = Nothing
        Me.qtbCode.AssociateLabelAutoSize = False
        Me.qtbCode.AssociateLabelHighlightOnFocus = False
        Me.qtbCode.AssociateLabelPadding = 0
        Me.qtbCode.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.ucsTopLeft
        Me.qtbCode.AssociateLabelText = Nothing
        Me.qtbCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbCode.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbCode.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbCode.ChangeBackColorOnFocus = True
        Me.qtbCode.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.AlphaNumeric
        Me.qtbCode.Editable = True
        Me.qtbCode.EnforceLowerCase = False
        Me.qtbCode.EnforceNormalCase = False
        Me.qtbCode.EnforceUpperCase = False
        Me.qtbCode.HasAssociateLabel = False
        Me.qtbCode.Location = New System.Drawing.Point(314, 30)
        Me.qtbCode.MoneyPrecision = 2
        Me.qtbCode.Name = "qtbCode"
        Me.qtbCode.Size = New System.Drawing.Size(141, 20)
        Me.qtbCode.StripTabsAndNewlinesFromClipboardText = False
        Me.qtbCode.StripTabsFromClipboardText = True
        Me.qtbCode.TabIndex = 7
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(314, 10)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel4.TabIndex = 6
        Me.TeltanorLabel4.Text = "Code"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'qtbName
        '
        Me.qtbName.AllowNegativeNumbers = False
        Me.qtbName.AssociateLabel = Nothing
        Me.qtbName.AssociateLabelAutoSize = False
        Me.qtbName.AssociateLabelHighlightOnFocus = False
        Me.qtbName.AssociateLabelPadding = 0
        Me.qtbName.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.ucsTopLeft
        Me.qtbName.AssociateLabelText = Nothing
        Me.qtbName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbName.ChangeBackColorOnFocus = True
        Me.qtbName.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.AlphaNumeric
        Me.qtbName.Editable = True
        Me.qtbName.EnforceLowerCase = False
        Me.qtbName.EnforceNormalCase = False
        Me.qtbName.EnforceUpperCase = False
        Me.qtbName.HasAssociateLabel = False
        Me.qtbName.Location = New System.Drawing.Point(108, 31)
        Me.qtbName.MoneyPrecision = 2
        Me.qtbName.Name = "qtbName"
        Me.qtbName.Size = New System.Drawing.Size(200, 20)
        Me.qtbName.StripTabsAndNewlinesFromClipboardText = False
        Me.qtbName.StripTabsFromClipboardText = True
        Me.qtbName.TabIndex = 5
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(108, 11)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel3.TabIndex = 4
        Me.TeltanorLabel3.Text = "Name"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'qtbDiNo
        '
        Me.qtbDiNo.AllowNegativeNumbers = False
        Me.qtbDiNo.AssociateLabel = Nothing
        Me.qtbDiNo.AssociateLabelAutoSize = False
        Me.qtbDiNo.AssociateLabelHighlightOnFocus = False
        Me.qtbDiNo.AssociateLabelPadding = 0
        Me.qtbDiNo.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.ucsTopLeft
        Me.qtbDiNo.AssociateLabelText = Nothing
        Me.qtbDiNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbDiNo.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbDiNo.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbDiNo.ChangeBackColorOnFocus = True
        Me.qtbDiNo.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.AlphaNumeric
        Me.qtbDiNo.Editable = True
        Me.qtbDiNo.EnforceLowerCase = False
        Me.qtbDiNo.EnforceNormalCase = False
        Me.qtbDiNo.EnforceUpperCase = False
        Me.qtbDiNo.HasAssociateLabel = False
        Me.qtbDiNo.Location = New System.Drawing.Point(14, 32)
        Me.qtbDiNo.MoneyPrecision = 2
        Me.qtbDiNo.Name = "qtbDiNo"
        Me.qtbDiNo.Size = New System.Drawing.Size(26, 20)
        Me.qtbDiNo.StripTabsAndNewlinesFromClipboardText = False
        Me.qtbDiNo.StripTabsFromClipboardText = True
        Me.qtbDiNo.TabIndex = 1
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(14, 12)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(18, 13)
        Me.TeltanorLabel1.TabIndex = 0
        Me.TeltanorLabel1.Text = "DI"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'Toolbar1
        '
        Me.Toolbar1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbProcess, Me.ToolStripSeparator1, Me.tsbExpandAllBranches, Me.tsbCollapseAllBranches, Me.ToolStripSeparator8, Me.tsbInspect, Me.tsbChange, Me.tsbAddNew, Me.tsbAddNewNoPreload, Me.tsbCopySalarySchedules, Me.tsbCopyDAPN, Me.ToolStripSeparator9, Me.tsbAutoSelect, Me.tsbCreateReport, Me.tsbClearFilter, Me.ToolStripSeparator10, Me.tsbGridOutput, Me.ToolStripSeparator3, Me.tsbPrintScreen, Me.tsbDelete})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 24)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(912, 31)
        Me.Toolbar1.TabIndex = 1
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(28, 28)
        Me.tsbSave.Text = "Save"
        Me.tsbSave.ToolTipText = "Save [F9]"
        '
        'tsbProcess
        '
        Me.tsbProcess.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbProcess.Image = CType(resources.GetObject("tsbProcess.Image"), System.Drawing.Image)
        Me.tsbProcess.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbProcess.Name = "tsbProcess"
        Me.tsbProcess.Size = New System.Drawing.Size(28, 28)
        Me.tsbProcess.Text = "ToolStripButton1"
        Me.tsbProcess.ToolTipText = "Retrieve Data [F2]"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tsbExpandAllBranches
        '
        Me.tsbExpandAllBranches.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbExpandAllBranches.Image = CType(resources.GetObject("tsbExpandAllBranches.Image"), System.Drawing.Image)
        Me.tsbExpandAllBranches.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExpandAllBranches.Name = "tsbExpandAllBranches"
        Me.tsbExpandAllBranches.Size = New System.Drawing.Size(28, 28)
        Me.tsbExpandAllBranches.Text = "ToolStripButton1"
        Me.tsbExpandAllBranches.ToolTipText = "Expand All Branches [Ctrl+E]"
        '
        'tsbCollapseAllBranches
        '
        Me.tsbCollapseAllBranches.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCollapseAllBranches.Image = CType(resources.GetObject("tsbCollapseAllBranches.Image"), System.Drawing.Image)
        Me.tsbCollapseAllBranches.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCollapseAllBranches.Name = "tsbCollapseAllBranches"
        Me.tsbCollapseAllBranches.Size = New System.Drawing.Size(28, 28)
        Me.tsbCollapseAllBranches.Text = "ToolStripButton1"
        Me.tsbCollapseAllBranches.ToolTipText = "Collapse All Branches [Ctrl+O]"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 31)
        '
        'tsbInspect
        '
        Me.tsbInspect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInspect.Image = CType(resources.GetObject("tsbInspect.Image"), System.Drawing.Image)
        Me.tsbInspect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInspect.Name = "tsbInspect"
        Me.tsbInspect.Size = New System.Drawing.Size(28, 28)
        Me.tsbInspect.Text = "ToolStripButton1"
        Me.tsbInspect.ToolTipText = "Inspect [Ctrl+F5]"
        '
        'tsbChange
        '
        Me.tsbChange.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbChange.Image = CType(resources.GetObject("tsbChange.Image"), System.Drawing.Image)
        Me.tsbChange.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbChange.Name = "tsbChange"
        Me.tsbChange.Size = New System.Drawing.Size(28, 28)
        Me.tsbChange.Text = "ToolStripButton1"
        Me.tsbChange.ToolTipText = "Change [Ctrl+F9]"
        '
        'tsbAddNew
        '
        Me.tsbAddNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddNew.Image = CType(resources.GetObject("tsbAddNew.Image"), System.Drawing.Image)
        Me.tsbAddNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddNew.Name = "tsbAddNew"
        Me.tsbAddNew.Size = New System.Drawing.Size(28, 28)
        Me.tsbAddNew.Text = "ToolStripButton1"
        Me.tsbAddNew.ToolTipText = "Add New [Ctrl+F6]"
        '
        'tsbAddNewNoPreload
        '
        Me.tsbAddNewNoPreload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddNewNoPreload.Image = CType(resources.GetObject("tsbAddNewNoPreload.Image"), System.Drawing.Image)
        Me.tsbAddNewNoPreload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAddNewNoPreload.Name = "tsbAddNewNoPreload"
        Me.tsbAddNewNoPreload.Size = New System.Drawing.Size(28, 28)
        Me.tsbAddNewNoPreload.Text = "ToolStripButton1"
        Me.tsbAddNewNoPreload.ToolTipText = "Add New (No Preload) [Shift+F6]"
        '
        'tsbCopySalarySchedules
        '
        Me.tsbCopySalarySchedules.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCopySalarySchedules.Image = CType(resources.GetObject("tsbCopySalarySchedules.Image"), System.Drawing.Image)
        Me.tsbCopySalarySchedules.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopySalarySchedules.Name = "tsbCopySalarySchedules"
        Me.tsbCopySalarySchedules.Size = New System.Drawing.Size(28, 28)
        Me.tsbCopySalarySchedules.Text = "Copy Salary Schedules"
        Me.tsbCopySalarySchedules.Visible = False
        '
        'tsbCopyDAPN
        '
        Me.tsbCopyDAPN.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCopyDAPN.Image = CType(resources.GetObject("tsbCopyDAPN.Image"), System.Drawing.Image)
        Me.tsbCopyDAPN.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopyDAPN.Name = "tsbCopyDAPN"
        Me.tsbCopyDAPN.Size = New System.Drawing.Size(28, 28)
        Me.tsbCopyDAPN.Text = "Copy Salary Schedules"
        Me.tsbCopyDAPN.Visible = False
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 31)
        '
        'tsbAutoSelect
        '
        Me.tsbAutoSelect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAutoSelect.Image = CType(resources.GetObject("tsbAutoSelect.Image"), System.Drawing.Image)
        Me.tsbAutoSelect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAutoSelect.Name = "tsbAutoSelect"
        Me.tsbAutoSelect.Size = New System.Drawing.Size(28, 28)
        Me.tsbAutoSelect.Text = "ToolStripButton1"
        Me.tsbAutoSelect.ToolTipText = "Auto Select [Ctrl+A]"
        '
        'tsbCreateReport
        '
        Me.tsbCreateReport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCreateReport.Image = CType(resources.GetObject("tsbCreateReport.Image"), System.Drawing.Image)
        Me.tsbCreateReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCreateReport.Name = "tsbCreateReport"
        Me.tsbCreateReport.Size = New System.Drawing.Size(28, 28)
        Me.tsbCreateReport.Text = "ToolStripButton1"
        Me.tsbCreateReport.ToolTipText = "Create Report [Ctrl+R]"
        '
        'tsbClearFilter
        '
        Me.tsbClearFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClearFilter.Image = CType(resources.GetObject("tsbClearFilter.Image"), System.Drawing.Image)
        Me.tsbClearFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearFilter.Name = "tsbClearFilter"
        Me.tsbClearFilter.Size = New System.Drawing.Size(28, 28)
        Me.tsbClearFilter.Text = "ToolStripButton1"
        Me.tsbClearFilter.ToolTipText = "Clear Filter [F4]"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 31)
        '
        'tsbGridOutput
        '
        Me.tsbGridOutput.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbGridOutput.Image = CType(resources.GetObject("tsbGridOutput.Image"), System.Drawing.Image)
        Me.tsbGridOutput.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGridOutput.Name = "tsbGridOutput"
        Me.tsbGridOutput.Size = New System.Drawing.Size(28, 28)
        Me.tsbGridOutput.Text = "ToolStripButton1"
        Me.tsbGridOutput.ToolTipText = "Grid Output [Shift+F11]"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'tsbPrintScreen
        '
        Me.tsbPrintScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintScreen.Image = CType(resources.GetObject("tsbPrintScreen.Image"), System.Drawing.Image)
        Me.tsbPrintScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintScreen.Name = "tsbPrintScreen"
        Me.tsbPrintScreen.Size = New System.Drawing.Size(28, 28)
        Me.tsbPrintScreen.Text = "PrintScreen"
        Me.tsbPrintScreen.ToolTipText = "Print Screen [F11]"
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDelete.Image = CType(resources.GetObject("tsbDelete.Image"), System.Drawing.Image)
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(28, 28)
        Me.tsbDelete.Text = "ToolStripButton1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuView, Me.mnuOptions, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(912, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmShowStatus, Me.ToolStripMenuItem1, Me.tsmClearSettingsOnExit, Me.tsmExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        '
        'tsmShowStatus
        '
        Me.tsmShowStatus.Name = "tsmShowStatus"
        Me.tsmShowStatus.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.tsmShowStatus.Size = New System.Drawing.Size(190, 22)
        Me.tsmShowStatus.Text = "Show Status"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmMainTreeColor})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(190, 22)
        Me.ToolStripMenuItem1.Text = "Preferences"
        '
        'tsmMainTreeColor
        '
        Me.tsmMainTreeColor.Name = "tsmMainTreeColor"
        Me.tsmMainTreeColor.Size = New System.Drawing.Size(158, 22)
        Me.tsmMainTreeColor.Text = "Main Tree Color"
        '
        'tsmClearSettingsOnExit
        '
        Me.tsmClearSettingsOnExit.CheckOnClick = True
        Me.tsmClearSettingsOnExit.Name = "tsmClearSettingsOnExit"
        Me.tsmClearSettingsOnExit.Size = New System.Drawing.Size(190, 22)
        Me.tsmClearSettingsOnExit.Text = "Clear Settings on Exit"
        '
        'tsmExit
        '
        Me.tsmExit.Name = "tsmExit"
        Me.tsmExit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.tsmExit.Size = New System.Drawing.Size(190, 22)
        Me.tsmExit.Text = "Exit"
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmExpandTreeOnStartup, Me.tsmPreserveExpandedBranches, Me.ToolStripSeparator4, Me.tsmExpandAllBranches, Me.tsmCollapseAllBranches})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "View"
        '
        'tsmExpandTreeOnStartup
        '
        Me.tsmExpandTreeOnStartup.Checked = True
        Me.tsmExpandTreeOnStartup.CheckOnClick = True
        Me.tsmExpandTreeOnStartup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmExpandTreeOnStartup.Name = "tsmExpandTreeOnStartup"
        Me.tsmExpandTreeOnStartup.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.tsmExpandTreeOnStartup.Size = New System.Drawing.Size(264, 22)
        Me.tsmExpandTreeOnStartup.Text = "Expand Tree on Startup"
        '
        'tsmPreserveExpandedBranches
        '
        Me.tsmPreserveExpandedBranches.CheckOnClick = True
        Me.tsmPreserveExpandedBranches.Name = "tsmPreserveExpandedBranches"
        Me.tsmPreserveExpandedBranches.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.tsmPreserveExpandedBranches.Size = New System.Drawing.Size(264, 22)
        Me.tsmPreserveExpandedBranches.Text = "Preserve Expanded Branches"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(261, 6)
        '
        'tsmExpandAllBranches
        '
        Me.tsmExpandAllBranches.Name = "tsmExpandAllBranches"
        Me.tsmExpandAllBranches.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.tsmExpandAllBranches.Size = New System.Drawing.Size(264, 22)
        Me.tsmExpandAllBranches.Text = "Expand All Branches"
        '
        'tsmCollapseAllBranches
        '
        Me.tsmCollapseAllBranches.Name = "tsmCollapseAllBranches"
        Me.tsmCollapseAllBranches.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.tsmCollapseAllBranches.Size = New System.Drawing.Size(264, 22)
        Me.tsmCollapseAllBranches.Text = "Collapse All Branches"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSave, Me.tsmProcess, Me.ToolStripSeparator5, Me.tsmInspect, Me.tsmChange, Me.tsmAddNewDownloadDefinition, Me.tsmAddNewDownloadDefinitionNoPreload, Me.tsmDelete, Me.ToolStripSeparator6, Me.tsmAutoSelect, Me.tsmCreateReport, Me.tsmClearFilter, Me.ToolStripSeparator7, Me.mnuFocusResultsGrid, Me.ToolStripSeparator2, Me.tsmPrintGrid, Me.tsmPrintScreen, Me.tsmCopyDAPN, Me.tsmCopySalarySchedules})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "Options"
        '
        'tsmSave
        '
        Me.tsmSave.Name = "tsmSave"
        Me.tsmSave.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.tsmSave.Size = New System.Drawing.Size(354, 22)
        Me.tsmSave.Text = "Save"
        '
        'tsmProcess
        '
        Me.tsmProcess.Name = "tsmProcess"
        Me.tsmProcess.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.tsmProcess.Size = New System.Drawing.Size(354, 22)
        Me.tsmProcess.Text = "Retrieve Data"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(351, 6)
        '
        'tsmInspect
        '
        Me.tsmInspect.Name = "tsmInspect"
        Me.tsmInspect.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.tsmInspect.Size = New System.Drawing.Size(354, 22)
        Me.tsmInspect.Text = "Inspect"
        '
        'tsmChange
        '
        Me.tsmChange.Name = "tsmChange"
        Me.tsmChange.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.tsmChange.Size = New System.Drawing.Size(354, 22)
        Me.tsmChange.Text = "Change"
        '
        'tsmAddNewDownloadDefinition
        '
        Me.tsmAddNewDownloadDefinition.Name = "tsmAddNewDownloadDefinition"
        Me.tsmAddNewDownloadDefinition.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.tsmAddNewDownloadDefinition.Size = New System.Drawing.Size(354, 22)
        Me.tsmAddNewDownloadDefinition.Text = "Add New"
        '
        'tsmAddNewDownloadDefinitionNoPreload
        '
        Me.tsmAddNewDownloadDefinitionNoPreload.Name = "tsmAddNewDownloadDefinitionNoPreload"
        Me.tsmAddNewDownloadDefinitionNoPreload.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.tsmAddNewDownloadDefinitionNoPreload.Size = New System.Drawing.Size(354, 22)
        Me.tsmAddNewDownloadDefinitionNoPreload.Text = "Add New No Preload"
        '
        'tsmDelete
        '
        Me.tsmDelete.Name = "tsmDelete"
        Me.tsmDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.tsmDelete.Size = New System.Drawing.Size(354, 22)
        Me.tsmDelete.Text = "Delete"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(351, 6)
        '
        'tsmAutoSelect
        '
        Me.tsmAutoSelect.CheckOnClick = True
        Me.tsmAutoSelect.Name = "tsmAutoSelect"
        Me.tsmAutoSelect.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmAutoSelect.Size = New System.Drawing.Size(354, 22)
        Me.tsmAutoSelect.Text = "Auto Select"
        '
        'tsmCreateReport
        '
        Me.tsmCreateReport.Name = "tsmCreateReport"
        Me.tsmCreateReport.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.tsmCreateReport.Size = New System.Drawing.Size(354, 22)
        Me.tsmCreateReport.Text = "Create Report"
        '
        'tsmClearFilter
        '
        Me.tsmClearFilter.Name = "tsmClearFilter"
        Me.tsmClearFilter.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.tsmClearFilter.Size = New System.Drawing.Size(354, 22)
        Me.tsmClearFilter.Text = "Clear Filter"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(351, 6)
        '
        'mnuFocusResultsGrid
        '
        Me.mnuFocusResultsGrid.Name = "mnuFocusResultsGrid"
        Me.mnuFocusResultsGrid.ShortcutKeyDisplayString = "Alt+R"
        Me.mnuFocusResultsGrid.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuFocusResultsGrid.Size = New System.Drawing.Size(354, 22)
        Me.mnuFocusResultsGrid.Text = "Focus Results Grid"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(351, 6)
        '
        'tsmPrintGrid
        '
        Me.tsmPrintGrid.Name = "tsmPrintGrid"
        Me.tsmPrintGrid.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.tsmPrintGrid.Size = New System.Drawing.Size(354, 22)
        Me.tsmPrintGrid.Text = "Grid Output"
        '
        'tsmPrintScreen
        '
        Me.tsmPrintScreen.Name = "tsmPrintScreen"
        Me.tsmPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.tsmPrintScreen.Size = New System.Drawing.Size(354, 22)
        Me.tsmPrintScreen.Text = "Print Screen"
        '
        'tsmCopyDAPN
        '
        Me.tsmCopyDAPN.Name = "tsmCopyDAPN"
        Me.tsmCopyDAPN.ShortcutKeyDisplayString = "Ctrl+Shift+Y"
        Me.tsmCopyDAPN.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.tsmCopyDAPN.Size = New System.Drawing.Size(354, 22)
        Me.tsmCopyDAPN.Text = "Copy New District Authorized Positions"
        Me.tsmCopyDAPN.Visible = False
        '
        'tsmCopySalarySchedules
        '
        Me.tsmCopySalarySchedules.Name = "tsmCopySalarySchedules"
        Me.tsmCopySalarySchedules.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.tsmCopySalarySchedules.Size = New System.Drawing.Size(354, 22)
        Me.tsmCopySalarySchedules.Text = "Copy Salary Schedules"
        Me.tsmCopySalarySchedules.Visible = False
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "Help"
        '
        'tsmAbout
        '
        Me.tsmAbout.Name = "tsmAbout"
        Me.tsmAbout.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.tsmAbout.Size = New System.Drawing.Size(164, 22)
        Me.tsmAbout.Text = "About"
        '
        'pnlHidden
        '
        Me.pnlHidden.BackColor = System.Drawing.Color.Coral
        Me.pnlHidden.Controls.Add(Me.cmdHidden4)
        Me.pnlHidden.Controls.Add(Me.cmdHidden0)
        Me.pnlHidden.Controls.Add(Me.cmdHidden1)
        Me.pnlHidden.Controls.Add(Me.cmdHidden2)
        Me.pnlHidden.Controls.Add(Me.cmdHidden3)
        Me.pnlHidden.Location = New System.Drawing.Point(456, 0)
        Me.pnlHidden.Name = "pnlHidden"
        Me.pnlHidden.Size = New System.Drawing.Size(375, 24)
        Me.pnlHidden.TabIndex = 2
        Me.pnlHidden.Visible = False
        '
        'cmdHidden4
        '
        Me.cmdHidden4.Location = New System.Drawing.Point(182, 2)
        Me.cmdHidden4.Name = "cmdHidden4"
        Me.cmdHidden4.Size = New System.Drawing.Size(69, 20)
        Me.cmdHidden4.TabIndex = 3
        Me.cmdHidden4.Text = "Delete"
        Me.cmdHidden4.UseVisualStyleBackColor = True
        '
        'imgEnabled
        '
        Me.imgEnabled.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.imgEnabled.ImageSize = New System.Drawing.Size(24, 24)
        Me.imgEnabled.TransparentColor = System.Drawing.Color.Transparent
        '
        'imgDisabled
        '
        Me.imgDisabled.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.imgDisabled.ImageSize = New System.Drawing.Size(24, 24)
        Me.imgDisabled.TransparentColor = System.Drawing.Color.Transparent
        '
        'imgTree
        '
        Me.imgTree.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.imgTree.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgTree.TransparentColor = System.Drawing.Color.Transparent
        '
        'imgOther
        '
        Me.imgOther.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.imgOther.ImageSize = New System.Drawing.Size(24, 24)
        Me.imgOther.TransparentColor = System.Drawing.Color.Transparent
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Location = New System.Drawing.Point(10, 79)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TeltanorSearchBoxWF1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.tvMasterfiles)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.fraMain)
        Me.SplitContainer1.Size = New System.Drawing.Size(898, 492)
        Me.SplitContainer1.SplitterDistance = 272
        Me.SplitContainer1.TabIndex = 3
        '
        'TeltanorSearchBoxWF1
        '
        Me.TeltanorSearchBoxWF1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TeltanorSearchBoxWF1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TeltanorSearchBoxWF1.Location = New System.Drawing.Point(0, 0)
        Me.TeltanorSearchBoxWF1.Margin = New System.Windows.Forms.Padding(4)
        Me.TeltanorSearchBoxWF1.Name = "TeltanorSearchBoxWF1"
        Me.TeltanorSearchBoxWF1.PanelColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TeltanorSearchBoxWF1.Size = New System.Drawing.Size(270, 32)
        Me.TeltanorSearchBoxWF1.TabIndex = 1
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(912, 601)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pnlHidden)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.Text = "frmMain"
        Me.fraMain.ResumeLayout(False)
        CType(Me.qgrdMasterFileData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlHidden.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
