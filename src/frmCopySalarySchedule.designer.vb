Partial Class frmCopySalarySchedule
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCopySalarySchedule))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.qtbDi = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qlSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qddSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.grpIncrease = New System.Windows.Forms.GroupBox()
        Me.qmbIncrease = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.optIncreasePercent = New System.Windows.Forms.RadioButton()
        Me.optIncreaseDollar = New System.Windows.Forms.RadioButton()
        Me.qddFromYear = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qddToYear = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qlDi = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlFromYear = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlToYear = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlFY = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbFY = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.grpYears = New System.Windows.Forms.GroupBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsbSaveandReturn = New System.Windows.Forms.ToolStripButton()
        Me.tsbSaveandStay = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClearForm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.tsbGridOutput = New System.Windows.Forms.ToolStripButton()
        Me.tsbInstaprint = New System.Windows.Forms.ToolStripButton()
        Me.tsSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbVerify = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_OverridePW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_SaveAndReturn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_SaveAndStay = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions_ClearForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions_PrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_GridOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Instaprint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions_Verify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.qddBargUnit = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.qgSelect = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.colS_FromYear = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colS_FromSched = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colS_FromModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colS_ToYear = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colS_ToSchedule = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colS_ToModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colS_Projection = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colS_ProjectionType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.grpCopyRule = New System.Windows.Forms.GroupBox()
        Me.optCopySchedules = New System.Windows.Forms.RadioButton()
        Me.optCopyBargUnits = New System.Windows.Forms.RadioButton()
        Me.optCopyAll = New System.Windows.Forms.RadioButton()
        Me.pnlCopyRuleA = New System.Windows.Forms.Panel()
        Me.qgCopyBU = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.colFromYear = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFromBU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colToYear = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colToBU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProjection = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colProjectionType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qddSSYear = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.inpMain = New TELTANORSystem.TELTANORInstaPrint()
        Me.grpIncrease.SuspendLayout()
        Me.grpYears.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.qgSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCopyRule.SuspendLayout()
        Me.pnlCopyRuleA.SuspendLayout()
        CType(Me.qgCopyBU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'qtbDi
        '
        Me.qtbDi.AllowNegativeNumbers = False
        Me.qtbDi.AssociateLabel = Nothing
        Me.qtbDi.AssociateLabelAutoSize = False
        Me.qtbDi.AssociateLabelHighlightOnFocus = False
        Me.qtbDi.AssociateLabelPadding = 0
        Me.qtbDi.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtbDi.AssociateLabelText = Nothing
        Me.qtbDi.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbDi.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbDi.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbDi.ChangeBackColorOnFocus = True
        Me.qtbDi.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
        Me.qtbDi.Editable = False
        Me.qtbDi.Enabled = False
        Me.qtbDi.EnforceLowerCase = False
        Me.qtbDi.EnforceNormalCase = False
        Me.qtbDi.EnforceUpperCase = False
        Me.qtbDi.HasAssociateLabel = False
        Me.qtbDi.Location = New System.Drawing.Point(22, 104)
        Me.qtbDi.MaxLength = 2
        Me.qtbDi.MoneyPrecision = 2
        Me.qtbDi.Name = "qtbDi"
        Me.qtbDi.ReadOnly = True
        Me.qtbDi.Size = New System.Drawing.Size(20, 20)
        Me.qtbDi.TabIndex = 1
        '
        'qlSiblings
        '
        Me.qlSiblings.AutoSize = True
        Me.qlSiblings.BorderColor = System.Drawing.Color.Blue
        Me.qlSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlSiblings.BorderWidth = CType(1.3!, Single)
        Me.qlSiblings.Location = New System.Drawing.Point(579, 119)
        Me.qlSiblings.Name = "qlSiblings"
        Me.qlSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlSiblings.Size = New System.Drawing.Size(57, 13)
        Me.qlSiblings.TabIndex = 7
        Me.qlSiblings.Text = "Schedules"
        Me.qlSiblings.WillDrawBorder = True
        '
        'qddSiblings
        '
        Me.qddSiblings.AssociateLabel = Nothing
        Me.qddSiblings.AssociateLabelAutoSize = False
        Me.qddSiblings.AssociateLabelHighlightOnFocus = False
        Me.qddSiblings.AssociateLabelPadding = 0
        Me.qddSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qddSiblings.AssociateLabelText = Nothing
        Me.qddSiblings.BackColor = System.Drawing.Color.White
        Me.qddSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddSiblings.Editable = True
        Me.qddSiblings.FormattingEnabled = True
        Me.qddSiblings.GrowOnGotFocus = False
        Me.qddSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qddSiblings.HasAssociateLabel = False
        Me.qddSiblings.IsMasterFile = False
        Me.qddSiblings.Location = New System.Drawing.Point(500, 136)
        Me.qddSiblings.MaxLength = 60
        Me.qddSiblings.Name = "qddSiblings"
        Me.qddSiblings.Size = New System.Drawing.Size(253, 21)
        Me.qddSiblings.Sorted = True
        Me.qddSiblings.TabIndex = 8
        '
        'grpIncrease
        '
        Me.grpIncrease.Controls.Add(Me.qmbIncrease)
        Me.grpIncrease.Controls.Add(Me.optIncreasePercent)
        Me.grpIncrease.Controls.Add(Me.optIncreaseDollar)
        Me.grpIncrease.Location = New System.Drawing.Point(4, 3)
        Me.grpIncrease.Name = "grpIncrease"
        Me.grpIncrease.Size = New System.Drawing.Size(159, 59)
        Me.grpIncrease.TabIndex = 0
        Me.grpIncrease.TabStop = False
        Me.grpIncrease.Text = "Increase (only when copy All)"
        '
        'qmbIncrease
        '
        Me.qmbIncrease.AutoCompleteCustomSource = False
        Me.qmbIncrease.AutoCompleteMode = False
        Me.qmbIncrease.AutoCompleteSource = False
        Me.qmbIncrease.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbIncrease.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbIncrease.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbIncrease.ChangeBackColorOnFocus = True
        Me.qmbIncrease.CharacterCasing = False
        Me.qmbIncrease.DisplayCommas = True
        Me.qmbIncrease.DisplayDollarSign = True
        Me.qmbIncrease.DisplayZeroWhenEmpty = True
        Me.qmbIncrease.Editable = True
        Me.qmbIncrease.FormattedValue = "$0.00"
        Me.qmbIncrease.GridReturnUnformatted = False
        Me.qmbIncrease.HideSelection = False
        Me.qmbIncrease.Lines = False
        Me.qmbIncrease.Location = New System.Drawing.Point(53, 22)
        Me.qmbIncrease.MaxAmount = 9999.99R
        Me.qmbIncrease.MaxLength = 8
        Me.qmbIncrease.MinAmount = 0R
        Me.qmbIncrease.Name = "qmbIncrease"
        Me.qmbIncrease.ScrollBars = False
        Me.qmbIncrease.Size = New System.Drawing.Size(96, 20)
        Me.qmbIncrease.TabIndex = 2
        Me.qmbIncrease.Text = "$0.00"
        Me.qmbIncrease.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbIncrease.UnformattedValue = "0000000000"
        Me.qmbIncrease.WordWrap = False
        '
        'optIncreasePercent
        '
        Me.optIncreasePercent.AutoSize = True
        Me.optIncreasePercent.Location = New System.Drawing.Point(10, 34)
        Me.optIncreasePercent.Name = "optIncreasePercent"
        Me.optIncreasePercent.Size = New System.Drawing.Size(33, 17)
        Me.optIncreasePercent.TabIndex = 1
        Me.optIncreasePercent.Text = "%"
        Me.optIncreasePercent.UseVisualStyleBackColor = True
        '
        'optIncreaseDollar
        '
        Me.optIncreaseDollar.AutoSize = True
        Me.optIncreaseDollar.Checked = True
        Me.optIncreaseDollar.Location = New System.Drawing.Point(10, 14)
        Me.optIncreaseDollar.Name = "optIncreaseDollar"
        Me.optIncreaseDollar.Size = New System.Drawing.Size(31, 17)
        Me.optIncreaseDollar.TabIndex = 0
        Me.optIncreaseDollar.TabStop = True
        Me.optIncreaseDollar.Text = "$"
        Me.optIncreaseDollar.UseVisualStyleBackColor = True
        '
        'qddFromYear
        '
        Me.qddFromYear.AssociateLabel = Nothing
        Me.qddFromYear.AssociateLabelAutoSize = False
        Me.qddFromYear.AssociateLabelHighlightOnFocus = False
        Me.qddFromYear.AssociateLabelPadding = 0
        Me.qddFromYear.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qddFromYear.AssociateLabelText = Nothing
        Me.qddFromYear.BackColor = System.Drawing.Color.White
        Me.qddFromYear.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddFromYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddFromYear.Editable = True
        Me.qddFromYear.FormattingEnabled = True
        Me.qddFromYear.GrowOnGotFocus = False
        Me.qddFromYear.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qddFromYear.HasAssociateLabel = False
        Me.qddFromYear.IsMasterFile = False
        Me.qddFromYear.Location = New System.Drawing.Point(15, 31)
        Me.qddFromYear.Name = "qddFromYear"
        Me.qddFromYear.Size = New System.Drawing.Size(55, 21)
        Me.qddFromYear.TabIndex = 1
        '
        'qddToYear
        '
        Me.qddToYear.AssociateLabel = Nothing
        Me.qddToYear.AssociateLabelAutoSize = False
        Me.qddToYear.AssociateLabelHighlightOnFocus = False
        Me.qddToYear.AssociateLabelPadding = 0
        Me.qddToYear.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qddToYear.AssociateLabelText = Nothing
        Me.qddToYear.BackColor = System.Drawing.Color.White
        Me.qddToYear.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddToYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddToYear.Editable = True
        Me.qddToYear.FormattingEnabled = True
        Me.qddToYear.GrowOnGotFocus = False
        Me.qddToYear.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qddToYear.HasAssociateLabel = False
        Me.qddToYear.IsMasterFile = False
        Me.qddToYear.Location = New System.Drawing.Point(92, 31)
        Me.qddToYear.Name = "qddToYear"
        Me.qddToYear.Size = New System.Drawing.Size(55, 21)
        Me.qddToYear.TabIndex = 4
        '
        'qlDi
        '
        Me.qlDi.AutoSize = True
        Me.qlDi.BorderColor = System.Drawing.Color.Blue
        Me.qlDi.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlDi.BorderWidth = CType(1.3!, Single)
        Me.qlDi.Location = New System.Drawing.Point(22, 87)
        Me.qlDi.Name = "qlDi"
        Me.qlDi.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlDi.Size = New System.Drawing.Size(17, 13)
        Me.qlDi.TabIndex = 0
        Me.qlDi.Text = "Di"
        Me.qlDi.WillDrawBorder = True
        '
        'qlFromYear
        '
        Me.qlFromYear.AutoSize = True
        Me.qlFromYear.BorderColor = System.Drawing.Color.Blue
        Me.qlFromYear.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlFromYear.BorderWidth = CType(1.3!, Single)
        Me.qlFromYear.Location = New System.Drawing.Point(15, 15)
        Me.qlFromYear.Name = "qlFromYear"
        Me.qlFromYear.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlFromYear.Size = New System.Drawing.Size(55, 13)
        Me.qlFromYear.TabIndex = 0
        Me.qlFromYear.Text = "From Year"
        Me.qlFromYear.WillDrawBorder = True
        '
        'qlToYear
        '
        Me.qlToYear.AutoSize = True
        Me.qlToYear.BorderColor = System.Drawing.Color.Blue
        Me.qlToYear.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlToYear.BorderWidth = CType(1.3!, Single)
        Me.qlToYear.Location = New System.Drawing.Point(92, 15)
        Me.qlToYear.Name = "qlToYear"
        Me.qlToYear.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlToYear.Size = New System.Drawing.Size(45, 13)
        Me.qlToYear.TabIndex = 3
        Me.qlToYear.Text = "To Year"
        Me.qlToYear.WillDrawBorder = True
        '
        'qlFY
        '
        Me.qlFY.AutoSize = True
        Me.qlFY.BorderColor = System.Drawing.Color.Blue
        Me.qlFY.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlFY.BorderWidth = CType(1.3!, Single)
        Me.qlFY.Location = New System.Drawing.Point(52, 87)
        Me.qlFY.Name = "qlFY"
        Me.qlFY.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlFY.Size = New System.Drawing.Size(20, 13)
        Me.qlFY.TabIndex = 2
        Me.qlFY.Text = "FY"
        Me.qlFY.WillDrawBorder = True
        '
        'qtbFY
        '
        Me.qtbFY.AllowNegativeNumbers = False
        Me.qtbFY.AssociateLabel = Nothing
        Me.qtbFY.AssociateLabelAutoSize = False
        Me.qtbFY.AssociateLabelHighlightOnFocus = False
        Me.qtbFY.AssociateLabelPadding = 0
        Me.qtbFY.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtbFY.AssociateLabelText = Nothing
        Me.qtbFY.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbFY.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbFY.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbFY.ChangeBackColorOnFocus = True
        Me.qtbFY.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
        Me.qtbFY.Editable = False
        Me.qtbFY.Enabled = False
        Me.qtbFY.EnforceLowerCase = False
        Me.qtbFY.EnforceNormalCase = False
        Me.qtbFY.EnforceUpperCase = False
        Me.qtbFY.HasAssociateLabel = False
        Me.qtbFY.Location = New System.Drawing.Point(52, 104)
        Me.qtbFY.MaxLength = 2
        Me.qtbFY.MoneyPrecision = 2
        Me.qtbFY.Name = "qtbFY"
        Me.qtbFY.ReadOnly = True
        Me.qtbFY.Size = New System.Drawing.Size(20, 20)
        Me.qtbFY.TabIndex = 3
        '
        'grpYears
        '
        Me.grpYears.Controls.Add(Me.qddToYear)
        Me.grpYears.Controls.Add(Me.qddFromYear)
        Me.grpYears.Controls.Add(Me.qlToYear)
        Me.grpYears.Controls.Add(Me.TeltanorLabel1)
        Me.grpYears.Controls.Add(Me.qlFromYear)
        Me.grpYears.Location = New System.Drawing.Point(181, 3)
        Me.grpYears.Name = "grpYears"
        Me.grpYears.Size = New System.Drawing.Size(156, 59)
        Me.grpYears.TabIndex = 1
        Me.grpYears.TabStop = False
        Me.grpYears.Text = "Years"
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel1.Location = New System.Drawing.Point(76, 34)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(10, 13)
        Me.TeltanorLabel1.TabIndex = 2
        Me.TeltanorLabel1.Text = "-"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandReturn, Me.tsbSaveandStay, Me.ToolStripSeparator5, Me.tsbClearForm, Me.ToolStripSeparator3, Me.tsbPrintScreen, Me.tsbGridOutput, Me.tsbInstaprint, Me.tsSeparator1, Me.tsbVerify})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(854, 31)
        Me.tsInfo.TabIndex = 26
        Me.tsInfo.Text = "ToolStrip1"
        '
        'tsbSaveandReturn
        '
        Me.tsbSaveandReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveandReturn.Image = CType(resources.GetObject("tsbSaveandReturn.Image"), System.Drawing.Image)
        Me.tsbSaveandReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveandReturn.Name = "tsbSaveandReturn"
        Me.tsbSaveandReturn.Size = New System.Drawing.Size(28, 28)
        Me.tsbSaveandReturn.Text = "Save and Return"
        Me.tsbSaveandReturn.ToolTipText = "Save and Return"
        '
        'tsbSaveandStay
        '
        Me.tsbSaveandStay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveandStay.Image = CType(resources.GetObject("tsbSaveandStay.Image"), System.Drawing.Image)
        Me.tsbSaveandStay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveandStay.Name = "tsbSaveandStay"
        Me.tsbSaveandStay.Size = New System.Drawing.Size(28, 28)
        Me.tsbSaveandStay.Text = "Save and Stay"
        Me.tsbSaveandStay.ToolTipText = "Save and Stay"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 31)
        '
        'tsbClearForm
        '
        Me.tsbClearForm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClearForm.Image = CType(resources.GetObject("tsbClearForm.Image"), System.Drawing.Image)
        Me.tsbClearForm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearForm.Name = "tsbClearForm"
        Me.tsbClearForm.Size = New System.Drawing.Size(28, 28)
        Me.tsbClearForm.Text = "ToolStripButton1"
        Me.tsbClearForm.ToolTipText = "Clear Form"
        Me.tsbClearForm.Visible = False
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
        Me.tsbPrintScreen.Text = "Printscreen"
        Me.tsbPrintScreen.ToolTipText = "Print screen"
        '
        'tsbGridOutput
        '
        Me.tsbGridOutput.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbGridOutput.Image = CType(resources.GetObject("tsbGridOutput.Image"), System.Drawing.Image)
        Me.tsbGridOutput.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGridOutput.Name = "tsbGridOutput"
        Me.tsbGridOutput.Size = New System.Drawing.Size(28, 28)
        Me.tsbGridOutput.Text = "GridOutput"
        '
        'tsbInstaprint
        '
        Me.tsbInstaprint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInstaprint.Image = CType(resources.GetObject("tsbInstaprint.Image"), System.Drawing.Image)
        Me.tsbInstaprint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInstaprint.Name = "tsbInstaprint"
        Me.tsbInstaprint.Size = New System.Drawing.Size(28, 28)
        Me.tsbInstaprint.Text = "Instaprint"
        '
        'tsSeparator1
        '
        Me.tsSeparator1.Name = "tsSeparator1"
        Me.tsSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tsbVerify
        '
        Me.tsbVerify.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbVerify.Image = CType(resources.GetObject("tsbVerify.Image"), System.Drawing.Image)
        Me.tsbVerify.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbVerify.Name = "tsbVerify"
        Me.tsbVerify.Size = New System.Drawing.Size(28, 28)
        Me.tsbVerify.Text = "ToolStripButton1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(854, 24)
        Me.MenuStrip1.TabIndex = 25
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_OverridePW, Me.mnuFile_Exit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFile_OverridePW
        '
        Me.mnuFile_OverridePW.Enabled = False
        Me.mnuFile_OverridePW.Name = "mnuFile_OverridePW"
        Me.mnuFile_OverridePW.Size = New System.Drawing.Size(200, 22)
        Me.mnuFile_OverridePW.Text = "Set Override Password..."
        Me.mnuFile_OverridePW.Visible = False
        '
        'mnuFile_Exit
        '
        Me.mnuFile_Exit.Name = "mnuFile_Exit"
        Me.mnuFile_Exit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuFile_Exit.Size = New System.Drawing.Size(200, 22)
        Me.mnuFile_Exit.Text = "Exit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_SaveAndReturn, Me.mnuOptions_SaveAndStay, Me.ToolStripSeparator6, Me.mnuOptions_ClearForm, Me.ToolStripSeparator1, Me.mnuOptions_PrintScreen, Me.mnuOptions_GridOutput, Me.mnuOptions_Instaprint, Me.ToolStripSeparator2, Me.mnuOptions_Verify})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuOptions_SaveAndReturn
        '
        Me.mnuOptions_SaveAndReturn.Name = "mnuOptions_SaveAndReturn"
        Me.mnuOptions_SaveAndReturn.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuOptions_SaveAndReturn.Size = New System.Drawing.Size(261, 22)
        Me.mnuOptions_SaveAndReturn.Text = "Save and Return"
        Me.mnuOptions_SaveAndReturn.Visible = False
        '
        'mnuOptions_SaveAndStay
        '
        Me.mnuOptions_SaveAndStay.Name = "mnuOptions_SaveAndStay"
        Me.mnuOptions_SaveAndStay.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuOptions_SaveAndStay.Size = New System.Drawing.Size(261, 22)
        Me.mnuOptions_SaveAndStay.Text = "Save and Stay"
        Me.mnuOptions_SaveAndStay.Visible = False
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(258, 6)
        '
        'mnuOptions_ClearForm
        '
        Me.mnuOptions_ClearForm.Name = "mnuOptions_ClearForm"
        Me.mnuOptions_ClearForm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuOptions_ClearForm.Size = New System.Drawing.Size(261, 22)
        Me.mnuOptions_ClearForm.Text = "Clear Form"
        Me.mnuOptions_ClearForm.ToolTipText = "Clear Form"
        Me.mnuOptions_ClearForm.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(258, 6)
        '
        'mnuOptions_PrintScreen
        '
        Me.mnuOptions_PrintScreen.Name = "mnuOptions_PrintScreen"
        Me.mnuOptions_PrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuOptions_PrintScreen.Size = New System.Drawing.Size(261, 22)
        Me.mnuOptions_PrintScreen.Text = "Print Screen"
        '
        'mnuOptions_GridOutput
        '
        Me.mnuOptions_GridOutput.Name = "mnuOptions_GridOutput"
        Me.mnuOptions_GridOutput.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuOptions_GridOutput.Size = New System.Drawing.Size(261, 22)
        Me.mnuOptions_GridOutput.Text = "Grid Output"
        '
        'mnuOptions_Instaprint
        '
        Me.mnuOptions_Instaprint.Name = "mnuOptions_Instaprint"
        Me.mnuOptions_Instaprint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuOptions_Instaprint.Size = New System.Drawing.Size(261, 22)
        Me.mnuOptions_Instaprint.Text = "Instaprint"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(258, 6)
        '
        'mnuOptions_Verify
        '
        Me.mnuOptions_Verify.Name = "mnuOptions_Verify"
        Me.mnuOptions_Verify.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.mnuOptions_Verify.Size = New System.Drawing.Size(261, 22)
        Me.mnuOptions_Verify.Text = "Verify Schedule and Model Data"
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        Me.mnuHelp.Visible = False
        '
        'qddBargUnit
        '
        Me.qddBargUnit.AssociateLabel = Nothing
        Me.qddBargUnit.AssociateLabelAutoSize = False
        Me.qddBargUnit.AssociateLabelHighlightOnFocus = False
        Me.qddBargUnit.AssociateLabelPadding = 0
        Me.qddBargUnit.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qddBargUnit.AssociateLabelText = Nothing
        Me.qddBargUnit.BackColor = System.Drawing.Color.White
        Me.qddBargUnit.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddBargUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddBargUnit.Editable = True
        Me.qddBargUnit.FormattingEnabled = True
        Me.qddBargUnit.GrowOnGotFocus = False
        Me.qddBargUnit.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qddBargUnit.HasAssociateLabel = False
        Me.qddBargUnit.IsMasterFile = False
        Me.qddBargUnit.Items.AddRange(New Object() {" "})
        Me.qddBargUnit.Location = New System.Drawing.Point(500, 200)
        Me.qddBargUnit.Name = "qddBargUnit"
        Me.qddBargUnit.Size = New System.Drawing.Size(253, 21)
        Me.qddBargUnit.Sorted = True
        Me.qddBargUnit.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(500, 183)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Bargaining Units"
        '
        'qgSelect
        '
        Me.qgSelect.AllowAddNew = False
        Me.qgSelect.AllowUserToAddRows = False
        Me.qgSelect.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgSelect.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.qgSelect.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qgSelect.AutoTabInReadOnlyCell = False
        Me.qgSelect.ChangeCellOnRightClick = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgSelect.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.qgSelect.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgSelect.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colS_FromYear, Me.colS_FromSched, Me.colS_FromModel, Me.colS_ToYear, Me.colS_ToSchedule, Me.colS_ToModel, Me.colS_Projection, Me.colS_ProjectionType})
        Me.qgSelect.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgSelect.DefaultCellStyle = DataGridViewCellStyle3
        Me.qgSelect.Editable = True
        Me.qgSelect.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgSelect.FileSaveLocation = Nothing
        Me.qgSelect.GlobalGLDSYSDistrict = Nothing
        Me.qgSelect.GridBold = False
        Me.qgSelect.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgSelect.GrowingCombo = False
        Me.qgSelect.HeaderBold = False
        Me.qgSelect.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgSelect.ImportBypassRowsWithDuplicateData = False
        Me.qgSelect.ImportColumns = CType(0, Long)
        Me.qgSelect.ImportMaximumRows = 10000
        Me.qgSelect.InterceptTabs = True
        Me.qgSelect.JustCalculateNoOfPages = False
        Me.qgSelect.Location = New System.Drawing.Point(25, 267)
        Me.qgSelect.Name = "qgSelect"
        Me.qgSelect.Persistence = False
        Me.qgSelect.PresetNewAccountClassColumnWithWildCards = False
        Me.qgSelect.ProcessBackTabKeyPressed = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgSelect.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.qgSelect.RowHeadersWidth = 50
        Me.qgSelect.RowHeight = 22
        Me.qgSelect.Size = New System.Drawing.Size(805, 226)
        Me.qgSelect.SmartCombo = False
        Me.qgSelect.TabIndex = 11
        Me.qgSelect.WordWrap = True
        '
        'colS_FromYear
        '
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colS_FromYear.DefaultCellStyle = DataGridViewCellStyle5
        Me.colS_FromYear.HeaderText = "From Year"
        Me.colS_FromYear.MaxInputLength = 2
        Me.colS_FromYear.Name = "colS_FromYear"
        Me.colS_FromYear.Width = 40
        '
        'colS_FromSched
        '
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colS_FromSched.DefaultCellStyle = DataGridViewCellStyle6
        Me.colS_FromSched.HeaderText = "From Schedule"
        Me.colS_FromSched.MaxInputLength = 2
        Me.colS_FromSched.Name = "colS_FromSched"
        Me.colS_FromSched.Width = 55
        '
        'colS_FromModel
        '
        DataGridViewCellStyle7.Format = "N0"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.colS_FromModel.DefaultCellStyle = DataGridViewCellStyle7
        Me.colS_FromModel.HeaderText = "From Model"
        Me.colS_FromModel.MaxInputLength = 2
        Me.colS_FromModel.Name = "colS_FromModel"
        Me.colS_FromModel.Width = 40
        '
        'colS_ToYear
        '
        DataGridViewCellStyle8.Format = "N0"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.colS_ToYear.DefaultCellStyle = DataGridViewCellStyle8
        Me.colS_ToYear.HeaderText = "To Year"
        Me.colS_ToYear.MaxInputLength = 2
        Me.colS_ToYear.Name = "colS_ToYear"
        Me.colS_ToYear.Width = 40
        '
        'colS_ToSchedule
        '
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.colS_ToSchedule.DefaultCellStyle = DataGridViewCellStyle9
        Me.colS_ToSchedule.HeaderText = "To Schedule"
        Me.colS_ToSchedule.MaxInputLength = 2
        Me.colS_ToSchedule.Name = "colS_ToSchedule"
        Me.colS_ToSchedule.Width = 55
        '
        'colS_ToModel
        '
        DataGridViewCellStyle10.Format = "N0"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.colS_ToModel.DefaultCellStyle = DataGridViewCellStyle10
        Me.colS_ToModel.HeaderText = "To Model"
        Me.colS_ToModel.Name = "colS_ToModel"
        Me.colS_ToModel.Width = 40
        '
        'colS_Projection
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colS_Projection.DefaultCellStyle = DataGridViewCellStyle11
        Me.colS_Projection.HeaderText = "Projection"
        Me.colS_Projection.MaxInputLength = 10
        Me.colS_Projection.Name = "colS_Projection"
        '
        'colS_ProjectionType
        '
        Me.colS_ProjectionType.HeaderText = "By Dollar or Percentage"
        Me.colS_ProjectionType.Items.AddRange(New Object() {"D", "P"})
        Me.colS_ProjectionType.Name = "colS_ProjectionType"
        Me.colS_ProjectionType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colS_ProjectionType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colS_ProjectionType.Width = 70
        '
        'grpCopyRule
        '
        Me.grpCopyRule.Controls.Add(Me.optCopySchedules)
        Me.grpCopyRule.Controls.Add(Me.optCopyBargUnits)
        Me.grpCopyRule.Controls.Add(Me.optCopyAll)
        Me.grpCopyRule.Location = New System.Drawing.Point(145, 87)
        Me.grpCopyRule.Name = "grpCopyRule"
        Me.grpCopyRule.Size = New System.Drawing.Size(333, 78)
        Me.grpCopyRule.TabIndex = 4
        Me.grpCopyRule.TabStop = False
        Me.grpCopyRule.Text = "Copy Rule"
        '
        'optCopySchedules
        '
        Me.optCopySchedules.AutoSize = True
        Me.optCopySchedules.Location = New System.Drawing.Point(10, 54)
        Me.optCopySchedules.Name = "optCopySchedules"
        Me.optCopySchedules.Size = New System.Drawing.Size(191, 17)
        Me.optCopySchedules.TabIndex = 2
        Me.optCopySchedules.Text = "&S - Copy specified salary schedules"
        Me.optCopySchedules.UseVisualStyleBackColor = True
        '
        'optCopyBargUnits
        '
        Me.optCopyBargUnits.AutoSize = True
        Me.optCopyBargUnits.Location = New System.Drawing.Point(10, 34)
        Me.optCopyBargUnits.Name = "optCopyBargUnits"
        Me.optCopyBargUnits.Size = New System.Drawing.Size(288, 17)
        Me.optCopyBargUnits.TabIndex = 1
        Me.optCopyBargUnits.Text = "&B - Copy salary schedules for requested bargaining units"
        Me.optCopyBargUnits.UseVisualStyleBackColor = True
        '
        'optCopyAll
        '
        Me.optCopyAll.AutoSize = True
        Me.optCopyAll.Checked = True
        Me.optCopyAll.Location = New System.Drawing.Point(10, 14)
        Me.optCopyAll.Name = "optCopyAll"
        Me.optCopyAll.Size = New System.Drawing.Size(288, 17)
        Me.optCopyAll.TabIndex = 0
        Me.optCopyAll.TabStop = True
        Me.optCopyAll.Text = "&A - Copy all salary schedules in the requested fiscal year"
        Me.optCopyAll.UseVisualStyleBackColor = True
        '
        'pnlCopyRuleA
        '
        Me.pnlCopyRuleA.Controls.Add(Me.grpYears)
        Me.pnlCopyRuleA.Controls.Add(Me.grpIncrease)
        Me.pnlCopyRuleA.Location = New System.Drawing.Point(141, 182)
        Me.pnlCopyRuleA.Name = "pnlCopyRuleA"
        Me.pnlCopyRuleA.Size = New System.Drawing.Size(342, 69)
        Me.pnlCopyRuleA.TabIndex = 5
        '
        'qgCopyBU
        '
        Me.qgCopyBU.AllowAddNew = False
        Me.qgCopyBU.AllowUserToAddRows = False
        Me.qgCopyBU.AllowUserToDeleteRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgCopyBU.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.qgCopyBU.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qgCopyBU.AutoTabInReadOnlyCell = False
        Me.qgCopyBU.ChangeCellOnRightClick = False
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgCopyBU.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.qgCopyBU.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgCopyBU.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFromYear, Me.colFromBU, Me.colToYear, Me.colToBU, Me.colProjection, Me.colProjectionType})
        Me.qgCopyBU.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgCopyBU.DefaultCellStyle = DataGridViewCellStyle14
        Me.qgCopyBU.Editable = True
        Me.qgCopyBU.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgCopyBU.FileSaveLocation = Nothing
        Me.qgCopyBU.GlobalGLDSYSDistrict = Nothing
        Me.qgCopyBU.GridBold = False
        Me.qgCopyBU.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgCopyBU.GrowingCombo = False
        Me.qgCopyBU.HeaderBold = False
        Me.qgCopyBU.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgCopyBU.ImportBypassRowsWithDuplicateData = False
        Me.qgCopyBU.ImportColumns = CType(0, Long)
        Me.qgCopyBU.ImportMaximumRows = 10000
        Me.qgCopyBU.InterceptTabs = True
        Me.qgCopyBU.JustCalculateNoOfPages = False
        Me.qgCopyBU.Location = New System.Drawing.Point(78, 267)
        Me.qgCopyBU.Name = "qgCopyBU"
        Me.qgCopyBU.Persistence = False
        Me.qgCopyBU.PresetNewAccountClassColumnWithWildCards = False
        Me.qgCopyBU.ProcessBackTabKeyPressed = False
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgCopyBU.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.qgCopyBU.RowHeadersWidth = 50
        Me.qgCopyBU.RowHeight = 22
        Me.qgCopyBU.Size = New System.Drawing.Size(391, 226)
        Me.qgCopyBU.SmartCombo = False
        Me.qgCopyBU.TabIndex = 12
        Me.qgCopyBU.WordWrap = True
        '
        'colFromYear
        '
        DataGridViewCellStyle16.Format = "N0"
        Me.colFromYear.DefaultCellStyle = DataGridViewCellStyle16
        Me.colFromYear.HeaderText = "From Year"
        Me.colFromYear.MaxInputLength = 2
        Me.colFromYear.Name = "colFromYear"
        Me.colFromYear.Width = 40
        '
        'colFromBU
        '
        DataGridViewCellStyle17.Format = "N0"
        Me.colFromBU.DefaultCellStyle = DataGridViewCellStyle17
        Me.colFromBU.HeaderText = "From Barg Unit"
        Me.colFromBU.MaxInputLength = 2
        Me.colFromBU.Name = "colFromBU"
        Me.colFromBU.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colFromBU.Width = 40
        '
        'colToYear
        '
        DataGridViewCellStyle18.Format = "N0"
        Me.colToYear.DefaultCellStyle = DataGridViewCellStyle18
        Me.colToYear.HeaderText = "To Year"
        Me.colToYear.MaxInputLength = 2
        Me.colToYear.Name = "colToYear"
        Me.colToYear.Width = 40
        '
        'colToBU
        '
        DataGridViewCellStyle19.Format = "N0"
        Me.colToBU.DefaultCellStyle = DataGridViewCellStyle19
        Me.colToBU.HeaderText = "To Barg Unit"
        Me.colToBU.MaxInputLength = 2
        Me.colToBU.Name = "colToBU"
        Me.colToBU.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colToBU.Width = 40
        '
        'colProjection
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.NullValue = Nothing
        Me.colProjection.DefaultCellStyle = DataGridViewCellStyle20
        Me.colProjection.HeaderText = "Projection"
        Me.colProjection.MaxInputLength = 10
        Me.colProjection.Name = "colProjection"
        '
        'colProjectionType
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colProjectionType.DefaultCellStyle = DataGridViewCellStyle21
        Me.colProjectionType.HeaderText = "By Dollar or Percentage"
        Me.colProjectionType.Items.AddRange(New Object() {"D", "P"})
        Me.colProjectionType.Name = "colProjectionType"
        Me.colProjectionType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colProjectionType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colProjectionType.Width = 70
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel4.Location = New System.Drawing.Point(500, 98)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(159, 13)
        Me.TeltanorLabel4.TabIndex = 5
        Me.TeltanorLabel4.Text = "List Salary Schedules From Year"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'qddSSYear
        '
        Me.qddSSYear.AssociateLabel = Nothing
        Me.qddSSYear.AssociateLabelAutoSize = False
        Me.qddSSYear.AssociateLabelHighlightOnFocus = False
        Me.qddSSYear.AssociateLabelPadding = 0
        Me.qddSSYear.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qddSSYear.AssociateLabelText = Nothing
        Me.qddSSYear.BackColor = System.Drawing.Color.White
        Me.qddSSYear.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddSSYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddSSYear.Editable = True
        Me.qddSSYear.FormattingEnabled = True
        Me.qddSSYear.GrowOnGotFocus = False
        Me.qddSSYear.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qddSSYear.HasAssociateLabel = False
        Me.qddSSYear.IsMasterFile = False
        Me.qddSSYear.Location = New System.Drawing.Point(500, 114)
        Me.qddSSYear.Name = "qddSSYear"
        Me.qddSSYear.Size = New System.Drawing.Size(55, 21)
        Me.qddSSYear.TabIndex = 6
        '
        'inpMain
        '
        Me.inpMain.Caption = ""
        Me.inpMain.FileSaveLocation = Nothing
        Me.inpMain.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inpMain.FormHeight = 0
        Me.inpMain.FormLeft = 0
        Me.inpMain.FormTop = 0
        Me.inpMain.FormWidth = 0
        Me.inpMain.Location = New System.Drawing.Point(773, 98)
        Me.inpMain.Name = "inpMain"
        Me.inpMain.Size = New System.Drawing.Size(10, 10)
        Me.inpMain.TabIndex = 27
        Me.inpMain.Visible = False
        '
        'frmCopySalarySchedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(854, 524)
        Me.Controls.Add(Me.inpMain)
        Me.Controls.Add(Me.qddSSYear)
        Me.Controls.Add(Me.pnlCopyRuleA)
        Me.Controls.Add(Me.qddBargUnit)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.qtbFY)
        Me.Controls.Add(Me.qtbDi)
        Me.Controls.Add(Me.qlFY)
        Me.Controls.Add(Me.qlDi)
        Me.Controls.Add(Me.qlSiblings)
        Me.Controls.Add(Me.qddSiblings)
        Me.Controls.Add(Me.grpCopyRule)
        Me.Controls.Add(Me.qgCopyBU)
        Me.Controls.Add(Me.qgSelect)
        Me.Name = "frmCopySalarySchedule"
        Me.Text = "Copy Salary Schedules"
        Me.grpIncrease.ResumeLayout(False)
        Me.grpIncrease.PerformLayout()
        Me.grpYears.ResumeLayout(False)
        Me.grpYears.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.qgSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCopyRule.ResumeLayout(False)
        Me.grpCopyRule.PerformLayout()
        Me.pnlCopyRuleA.ResumeLayout(False)
        CType(Me.qgCopyBU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
