Partial Class frmJCMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJCMF))
        Me.TeltanorLabel41 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAbbr = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtName = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtCode = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.cboSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.lblSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtEEO1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtEEO2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.cmbJobCat = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.qtxtYears3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtYears2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qtxtYears1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel33 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbCodeExp3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel30 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbCodeExp2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel31 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbCodeExp1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel32 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkExpRequired2 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkExpRequired3 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkExpRequired1 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.qcmbCodeTI6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel21 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkTIRequired6 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qcmbCodeTI5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel22 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkTIRequired5 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qcmbCodeTI4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel23 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkTIRequired4 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qcmbCodeTI3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel27 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbCodeTI2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel28 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbCodeTI1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel29 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkTIRequired2 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkTIRequired3 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkTIRequired1 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.qcmbCodeSkill3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel24 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbCodeSkill2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel25 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbCodeSkill1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel26 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkSKillRequired2 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkSKillRequired3 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkSKillRequired1 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.qcmbCodeSub6 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel19 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkSubRequired6 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qcmbCodeSub5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel20 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkSubRequired5 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qcmbCodeSub4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel18 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkSubRequired4 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qcmbCodeSub3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel15 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbCodeSub2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel16 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbCodeSub1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel17 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkSubRequired2 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkSubRequired3 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkSubRequired1 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.qcmbEduProgram3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel14 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbEduProgram2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel13 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbEduProgram1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel12 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbEduDegree3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbEduDegree2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbEduDegree1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkEduRequired2 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkEduRequired3 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkEduRequired1 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qgrpBoxOption = New System.Windows.Forms.GroupBox()
        Me.qcmbCodeCred3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbCodeCred2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcmbCodeCred1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qchkCredRequired2 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkCredRequired3 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qchkCredRequired1 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qtbCntrlPaySub1 = New System.Windows.Forms.TabControl()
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
        Me.TabPage3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.qgrpBoxOption.SuspendLayout()
        Me.qtbCntrlPaySub1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'TeltanorLabel41
        '
        Me.TeltanorLabel41.AutoSize = True
        Me.TeltanorLabel41.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel41.BorderWidth = 1.3!
        Me.TeltanorLabel41.Location = New System.Drawing.Point(114, 191)
        Me.TeltanorLabel41.Name = "TeltanorLabel41"
        Me.TeltanorLabel41.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel41.TabIndex = 217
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
        Me.qtxtAbbr.Location = New System.Drawing.Point(152, 188)
        Me.qtxtAbbr.MaxLength = 8
        Me.qtxtAbbr.MoneyPrecision = 2
        Me.qtxtAbbr.Name = "qtxtAbbr"
        Me.qtxtAbbr.Size = New System.Drawing.Size(68, 20)
        Me.qtxtAbbr.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAbbr.StripTabsFromClipboardText = True
        Me.qtxtAbbr.TabIndex = 2
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(108, 165)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel3.TabIndex = 216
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
        Me.txtName.Location = New System.Drawing.Point(152, 162)
        Me.txtName.MaxLength = 30
        Me.txtName.MoneyPrecision = 2
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(225, 20)
        Me.txtName.StripTabsAndNewlinesFromClipboardText = False
        Me.txtName.StripTabsFromClipboardText = True
        Me.txtName.TabIndex = 1
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(91, 139)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(55, 13)
        Me.TeltanorLabel1.TabIndex = 215
        Me.TeltanorLabel1.Text = "Job Code:"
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
        Me.txtCode.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
        Me.txtCode.Editable = True
        Me.txtCode.EnforceLowerCase = False
        Me.txtCode.EnforceNormalCase = False
        Me.txtCode.EnforceUpperCase = False
        Me.txtCode.HasAssociateLabel = False
        Me.txtCode.Location = New System.Drawing.Point(152, 136)
        Me.txtCode.MaxLength = 6
        Me.txtCode.MoneyPrecision = 2
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(64, 20)
        Me.txtCode.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCode.StripTabsFromClipboardText = True
        Me.txtCode.TabIndex = 0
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
        Me.cboSiblings.Location = New System.Drawing.Point(263, 108)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(339, 21)
        Me.cboSiblings.TabIndex = 214
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(197, 111)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(60, 13)
        Me.lblSiblings.TabIndex = 213
        Me.lblSiblings.Text = "Job Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(263, 191)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(44, 13)
        Me.TeltanorLabel2.TabIndex = 219
        Me.TeltanorLabel2.Text = "EEO(1):"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'qtxtEEO1
        '
        Me.qtxtEEO1.AllowNegativeNumbers = False
        Me.qtxtEEO1.AssociateLabel = Nothing
        Me.qtxtEEO1.AssociateLabelAutoSize = False
        Me.qtxtEEO1.AssociateLabelHighlightOnFocus = False
        Me.qtxtEEO1.AssociateLabelPadding = 0
        Me.qtxtEEO1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtEEO1.AssociateLabelText = Nothing
        Me.qtxtEEO1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtEEO1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtEEO1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtEEO1.ChangeBackColorOnFocus = True
        Me.qtxtEEO1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
        Me.qtxtEEO1.Editable = True
        Me.qtxtEEO1.EnforceLowerCase = False
        Me.qtxtEEO1.EnforceNormalCase = False
        Me.qtxtEEO1.EnforceUpperCase = False
        Me.qtxtEEO1.HasAssociateLabel = False
        Me.qtxtEEO1.Location = New System.Drawing.Point(313, 188)
        Me.qtxtEEO1.MaxLength = 6
        Me.qtxtEEO1.MoneyPrecision = 2
        Me.qtxtEEO1.Name = "qtxtEEO1"
        Me.qtxtEEO1.Size = New System.Drawing.Size(64, 20)
        Me.qtxtEEO1.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtEEO1.StripTabsFromClipboardText = True
        Me.qtxtEEO1.TabIndex = 3
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(419, 191)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(44, 13)
        Me.TeltanorLabel4.TabIndex = 221
        Me.TeltanorLabel4.Text = "EEO(2):"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'qtxtEEO2
        '
        Me.qtxtEEO2.AllowNegativeNumbers = False
        Me.qtxtEEO2.AssociateLabel = Nothing
        Me.qtxtEEO2.AssociateLabelAutoSize = False
        Me.qtxtEEO2.AssociateLabelHighlightOnFocus = False
        Me.qtxtEEO2.AssociateLabelPadding = 0
        Me.qtxtEEO2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtEEO2.AssociateLabelText = Nothing
        Me.qtxtEEO2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtEEO2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtEEO2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtEEO2.ChangeBackColorOnFocus = True
        Me.qtxtEEO2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
        Me.qtxtEEO2.Editable = True
        Me.qtxtEEO2.EnforceLowerCase = False
        Me.qtxtEEO2.EnforceNormalCase = False
        Me.qtxtEEO2.EnforceUpperCase = False
        Me.qtxtEEO2.HasAssociateLabel = False
        Me.qtxtEEO2.Location = New System.Drawing.Point(469, 188)
        Me.qtxtEEO2.MaxLength = 6
        Me.qtxtEEO2.MoneyPrecision = 2
        Me.qtxtEEO2.Name = "qtxtEEO2"
        Me.qtxtEEO2.Size = New System.Drawing.Size(64, 20)
        Me.qtxtEEO2.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtEEO2.StripTabsFromClipboardText = True
        Me.qtxtEEO2.TabIndex = 4
        '
        'cmbJobCat
        '
        Me.cmbJobCat.AssociateLabel = Nothing
        Me.cmbJobCat.AssociateLabelAutoSize = False
        Me.cmbJobCat.AssociateLabelHighlightOnFocus = False
        Me.cmbJobCat.AssociateLabelPadding = 0
        Me.cmbJobCat.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbJobCat.AssociateLabelText = Nothing
        Me.cmbJobCat.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbJobCat.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbJobCat.BackColor = System.Drawing.Color.White
        Me.cmbJobCat.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbJobCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJobCat.Editable = True
        Me.cmbJobCat.FormattingEnabled = True
        Me.cmbJobCat.GrowOnGotFocus = False
        Me.cmbJobCat.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbJobCat.HasAssociateLabel = False
        Me.cmbJobCat.IsMasterFile = False
        Me.cmbJobCat.Location = New System.Drawing.Point(152, 214)
        Me.cmbJobCat.Name = "cmbJobCat"
        Me.cmbJobCat.Size = New System.Drawing.Size(250, 21)
        Me.cmbJobCat.TabIndex = 5
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(74, 217)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(72, 13)
        Me.TeltanorLabel5.TabIndex = 222
        Me.TeltanorLabel5.Text = "Job Category:"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(773, 235)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Test Information/Experience"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.qtxtYears3)
        Me.GroupBox5.Controls.Add(Me.qtxtYears2)
        Me.GroupBox5.Controls.Add(Me.qtxtYears1)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel33)
        Me.GroupBox5.Controls.Add(Me.qcmbCodeExp3)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel30)
        Me.GroupBox5.Controls.Add(Me.qcmbCodeExp2)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel31)
        Me.GroupBox5.Controls.Add(Me.qcmbCodeExp1)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel32)
        Me.GroupBox5.Controls.Add(Me.qchkExpRequired2)
        Me.GroupBox5.Controls.Add(Me.qchkExpRequired3)
        Me.GroupBox5.Controls.Add(Me.qchkExpRequired1)
        Me.GroupBox5.Location = New System.Drawing.Point(389, 20)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(366, 199)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Experience"
        '
        'qtxtYears3
        '
        Me.qtxtYears3.AllowNegativeNumbers = False
        Me.qtxtYears3.AssociateLabel = Nothing
        Me.qtxtYears3.AssociateLabelAutoSize = False
        Me.qtxtYears3.AssociateLabelHighlightOnFocus = False
        Me.qtxtYears3.AssociateLabelPadding = 0
        Me.qtxtYears3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtYears3.AssociateLabelText = Nothing
        Me.qtxtYears3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtYears3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtYears3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtYears3.ChangeBackColorOnFocus = True
        Me.qtxtYears3.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
        Me.qtxtYears3.Editable = True
        Me.qtxtYears3.EnforceLowerCase = False
        Me.qtxtYears3.EnforceNormalCase = False
        Me.qtxtYears3.EnforceUpperCase = False
        Me.qtxtYears3.HasAssociateLabel = False
        Me.qtxtYears3.Location = New System.Drawing.Point(322, 86)
        Me.qtxtYears3.MaxLength = 2
        Me.qtxtYears3.MoneyPrecision = 2
        Me.qtxtYears3.Name = "qtxtYears3"
        Me.qtxtYears3.Size = New System.Drawing.Size(34, 20)
        Me.qtxtYears3.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtYears3.StripTabsFromClipboardText = True
        Me.qtxtYears3.TabIndex = 8
        Me.qtxtYears3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtYears2
        '
        Me.qtxtYears2.AllowNegativeNumbers = False
        Me.qtxtYears2.AssociateLabel = Nothing
        Me.qtxtYears2.AssociateLabelAutoSize = False
        Me.qtxtYears2.AssociateLabelHighlightOnFocus = False
        Me.qtxtYears2.AssociateLabelPadding = 0
        Me.qtxtYears2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtYears2.AssociateLabelText = Nothing
        Me.qtxtYears2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtYears2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtYears2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtYears2.ChangeBackColorOnFocus = True
        Me.qtxtYears2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
        Me.qtxtYears2.Editable = True
        Me.qtxtYears2.EnforceLowerCase = False
        Me.qtxtYears2.EnforceNormalCase = False
        Me.qtxtYears2.EnforceUpperCase = False
        Me.qtxtYears2.HasAssociateLabel = False
        Me.qtxtYears2.Location = New System.Drawing.Point(322, 60)
        Me.qtxtYears2.MaxLength = 2
        Me.qtxtYears2.MoneyPrecision = 2
        Me.qtxtYears2.Name = "qtxtYears2"
        Me.qtxtYears2.Size = New System.Drawing.Size(34, 20)
        Me.qtxtYears2.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtYears2.StripTabsFromClipboardText = True
        Me.qtxtYears2.TabIndex = 5
        Me.qtxtYears2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'qtxtYears1
        '
        Me.qtxtYears1.AllowNegativeNumbers = False
        Me.qtxtYears1.AssociateLabel = Nothing
        Me.qtxtYears1.AssociateLabelAutoSize = False
        Me.qtxtYears1.AssociateLabelHighlightOnFocus = False
        Me.qtxtYears1.AssociateLabelPadding = 0
        Me.qtxtYears1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtYears1.AssociateLabelText = Nothing
        Me.qtxtYears1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtYears1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtYears1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtYears1.ChangeBackColorOnFocus = True
        Me.qtxtYears1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
        Me.qtxtYears1.Editable = True
        Me.qtxtYears1.EnforceLowerCase = False
        Me.qtxtYears1.EnforceNormalCase = False
        Me.qtxtYears1.EnforceUpperCase = False
        Me.qtxtYears1.HasAssociateLabel = False
        Me.qtxtYears1.Location = New System.Drawing.Point(322, 34)
        Me.qtxtYears1.MaxLength = 2
        Me.qtxtYears1.MoneyPrecision = 2
        Me.qtxtYears1.Name = "qtxtYears1"
        Me.qtxtYears1.Size = New System.Drawing.Size(34, 20)
        Me.qtxtYears1.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtYears1.StripTabsFromClipboardText = True
        Me.qtxtYears1.TabIndex = 2
        Me.qtxtYears1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TeltanorLabel33
        '
        Me.TeltanorLabel33.AutoSize = True
        Me.TeltanorLabel33.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel33.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel33.BorderWidth = 1.3!
        Me.TeltanorLabel33.Location = New System.Drawing.Point(318, 16)
        Me.TeltanorLabel33.Name = "TeltanorLabel33"
        Me.TeltanorLabel33.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel33.Size = New System.Drawing.Size(34, 13)
        Me.TeltanorLabel33.TabIndex = 230
        Me.TeltanorLabel33.Text = "Years"
        Me.TeltanorLabel33.WillDrawBorder = True
        '
        'qcmbCodeExp3
        '
        Me.qcmbCodeExp3.AssociateLabel = Nothing
        Me.qcmbCodeExp3.AssociateLabelAutoSize = False
        Me.qcmbCodeExp3.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeExp3.AssociateLabelPadding = 0
        Me.qcmbCodeExp3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeExp3.AssociateLabelText = Nothing
        Me.qcmbCodeExp3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeExp3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeExp3.BackColor = System.Drawing.Color.White
        Me.qcmbCodeExp3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeExp3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeExp3.Editable = True
        Me.qcmbCodeExp3.FormattingEnabled = True
        Me.qcmbCodeExp3.GrowOnGotFocus = False
        Me.qcmbCodeExp3.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeExp3.HasAssociateLabel = False
        Me.qcmbCodeExp3.IsMasterFile = False
        Me.qcmbCodeExp3.Location = New System.Drawing.Point(143, 87)
        Me.qcmbCodeExp3.Name = "qcmbCodeExp3"
        Me.qcmbCodeExp3.Size = New System.Drawing.Size(173, 21)
        Me.qcmbCodeExp3.TabIndex = 7
        '
        'TeltanorLabel30
        '
        Me.TeltanorLabel30.AutoSize = True
        Me.TeltanorLabel30.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel30.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel30.BorderWidth = 1.3!
        Me.TeltanorLabel30.Location = New System.Drawing.Point(102, 90)
        Me.TeltanorLabel30.Name = "TeltanorLabel30"
        Me.TeltanorLabel30.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel30.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel30.TabIndex = 228
        Me.TeltanorLabel30.Text = "Code:"
        Me.TeltanorLabel30.WillDrawBorder = True
        '
        'qcmbCodeExp2
        '
        Me.qcmbCodeExp2.AssociateLabel = Nothing
        Me.qcmbCodeExp2.AssociateLabelAutoSize = False
        Me.qcmbCodeExp2.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeExp2.AssociateLabelPadding = 0
        Me.qcmbCodeExp2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeExp2.AssociateLabelText = Nothing
        Me.qcmbCodeExp2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeExp2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeExp2.BackColor = System.Drawing.Color.White
        Me.qcmbCodeExp2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeExp2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeExp2.Editable = True
        Me.qcmbCodeExp2.FormattingEnabled = True
        Me.qcmbCodeExp2.GrowOnGotFocus = False
        Me.qcmbCodeExp2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeExp2.HasAssociateLabel = False
        Me.qcmbCodeExp2.IsMasterFile = False
        Me.qcmbCodeExp2.Location = New System.Drawing.Point(143, 60)
        Me.qcmbCodeExp2.Name = "qcmbCodeExp2"
        Me.qcmbCodeExp2.Size = New System.Drawing.Size(173, 21)
        Me.qcmbCodeExp2.TabIndex = 4
        '
        'TeltanorLabel31
        '
        Me.TeltanorLabel31.AutoSize = True
        Me.TeltanorLabel31.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel31.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel31.BorderWidth = 1.3!
        Me.TeltanorLabel31.Location = New System.Drawing.Point(102, 63)
        Me.TeltanorLabel31.Name = "TeltanorLabel31"
        Me.TeltanorLabel31.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel31.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel31.TabIndex = 226
        Me.TeltanorLabel31.Text = "Code:"
        Me.TeltanorLabel31.WillDrawBorder = True
        '
        'qcmbCodeExp1
        '
        Me.qcmbCodeExp1.AssociateLabel = Nothing
        Me.qcmbCodeExp1.AssociateLabelAutoSize = False
        Me.qcmbCodeExp1.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeExp1.AssociateLabelPadding = 0
        Me.qcmbCodeExp1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeExp1.AssociateLabelText = Nothing
        Me.qcmbCodeExp1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeExp1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeExp1.BackColor = System.Drawing.Color.White
        Me.qcmbCodeExp1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeExp1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeExp1.Editable = True
        Me.qcmbCodeExp1.FormattingEnabled = True
        Me.qcmbCodeExp1.GrowOnGotFocus = False
        Me.qcmbCodeExp1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeExp1.HasAssociateLabel = False
        Me.qcmbCodeExp1.IsMasterFile = False
        Me.qcmbCodeExp1.Location = New System.Drawing.Point(143, 33)
        Me.qcmbCodeExp1.Name = "qcmbCodeExp1"
        Me.qcmbCodeExp1.Size = New System.Drawing.Size(173, 21)
        Me.qcmbCodeExp1.TabIndex = 1
        '
        'TeltanorLabel32
        '
        Me.TeltanorLabel32.AutoSize = True
        Me.TeltanorLabel32.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel32.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel32.BorderWidth = 1.3!
        Me.TeltanorLabel32.Location = New System.Drawing.Point(102, 36)
        Me.TeltanorLabel32.Name = "TeltanorLabel32"
        Me.TeltanorLabel32.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel32.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel32.TabIndex = 224
        Me.TeltanorLabel32.Text = "Code:"
        Me.TeltanorLabel32.WillDrawBorder = True
        '
        'qchkExpRequired2
        '
        Me.qchkExpRequired2.AutoSize = True
        Me.qchkExpRequired2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkExpRequired2.Editable = True
        Me.qchkExpRequired2.Location = New System.Drawing.Point(9, 59)
        Me.qchkExpRequired2.Name = "qchkExpRequired2"
        Me.qchkExpRequired2.Size = New System.Drawing.Size(72, 17)
        Me.qchkExpRequired2.TabIndex = 3
        Me.qchkExpRequired2.Text = "Required:"
        Me.qchkExpRequired2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkExpRequired2.UseVisualStyleBackColor = True
        '
        'qchkExpRequired3
        '
        Me.qchkExpRequired3.AutoSize = True
        Me.qchkExpRequired3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkExpRequired3.Editable = True
        Me.qchkExpRequired3.Location = New System.Drawing.Point(9, 89)
        Me.qchkExpRequired3.Name = "qchkExpRequired3"
        Me.qchkExpRequired3.Size = New System.Drawing.Size(72, 17)
        Me.qchkExpRequired3.TabIndex = 6
        Me.qchkExpRequired3.Text = "Required:"
        Me.qchkExpRequired3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkExpRequired3.UseVisualStyleBackColor = True
        '
        'qchkExpRequired1
        '
        Me.qchkExpRequired1.AutoSize = True
        Me.qchkExpRequired1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkExpRequired1.Editable = True
        Me.qchkExpRequired1.Location = New System.Drawing.Point(9, 35)
        Me.qchkExpRequired1.Name = "qchkExpRequired1"
        Me.qchkExpRequired1.Size = New System.Drawing.Size(72, 17)
        Me.qchkExpRequired1.TabIndex = 0
        Me.qchkExpRequired1.Text = "Required:"
        Me.qchkExpRequired1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkExpRequired1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.qcmbCodeTI6)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel21)
        Me.GroupBox4.Controls.Add(Me.qchkTIRequired6)
        Me.GroupBox4.Controls.Add(Me.qcmbCodeTI5)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel22)
        Me.GroupBox4.Controls.Add(Me.qchkTIRequired5)
        Me.GroupBox4.Controls.Add(Me.qcmbCodeTI4)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel23)
        Me.GroupBox4.Controls.Add(Me.qchkTIRequired4)
        Me.GroupBox4.Controls.Add(Me.qcmbCodeTI3)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel27)
        Me.GroupBox4.Controls.Add(Me.qcmbCodeTI2)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel28)
        Me.GroupBox4.Controls.Add(Me.qcmbCodeTI1)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel29)
        Me.GroupBox4.Controls.Add(Me.qchkTIRequired2)
        Me.GroupBox4.Controls.Add(Me.qchkTIRequired3)
        Me.GroupBox4.Controls.Add(Me.qchkTIRequired1)
        Me.GroupBox4.Location = New System.Drawing.Point(14, 20)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(359, 199)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Test Information"
        '
        'qcmbCodeTI6
        '
        Me.qcmbCodeTI6.AssociateLabel = Nothing
        Me.qcmbCodeTI6.AssociateLabelAutoSize = False
        Me.qcmbCodeTI6.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeTI6.AssociateLabelPadding = 0
        Me.qcmbCodeTI6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeTI6.AssociateLabelText = Nothing
        Me.qcmbCodeTI6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeTI6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeTI6.BackColor = System.Drawing.Color.White
        Me.qcmbCodeTI6.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeTI6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeTI6.Editable = True
        Me.qcmbCodeTI6.FormattingEnabled = True
        Me.qcmbCodeTI6.GrowOnGotFocus = False
        Me.qcmbCodeTI6.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeTI6.HasAssociateLabel = False
        Me.qcmbCodeTI6.IsMasterFile = False
        Me.qcmbCodeTI6.Location = New System.Drawing.Point(140, 156)
        Me.qcmbCodeTI6.Name = "qcmbCodeTI6"
        Me.qcmbCodeTI6.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeTI6.TabIndex = 11
        '
        'TeltanorLabel21
        '
        Me.TeltanorLabel21.AutoSize = True
        Me.TeltanorLabel21.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel21.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel21.BorderWidth = 1.3!
        Me.TeltanorLabel21.Location = New System.Drawing.Point(99, 159)
        Me.TeltanorLabel21.Name = "TeltanorLabel21"
        Me.TeltanorLabel21.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel21.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel21.TabIndex = 237
        Me.TeltanorLabel21.Text = "Code:"
        Me.TeltanorLabel21.WillDrawBorder = True
        '
        'qchkTIRequired6
        '
        Me.qchkTIRequired6.AutoSize = True
        Me.qchkTIRequired6.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkTIRequired6.Editable = True
        Me.qchkTIRequired6.Location = New System.Drawing.Point(6, 158)
        Me.qchkTIRequired6.Name = "qchkTIRequired6"
        Me.qchkTIRequired6.Size = New System.Drawing.Size(72, 17)
        Me.qchkTIRequired6.TabIndex = 10
        Me.qchkTIRequired6.Text = "Required:"
        Me.qchkTIRequired6.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkTIRequired6.UseVisualStyleBackColor = True
        '
        'qcmbCodeTI5
        '
        Me.qcmbCodeTI5.AssociateLabel = Nothing
        Me.qcmbCodeTI5.AssociateLabelAutoSize = False
        Me.qcmbCodeTI5.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeTI5.AssociateLabelPadding = 0
        Me.qcmbCodeTI5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeTI5.AssociateLabelText = Nothing
        Me.qcmbCodeTI5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeTI5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeTI5.BackColor = System.Drawing.Color.White
        Me.qcmbCodeTI5.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeTI5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeTI5.Editable = True
        Me.qcmbCodeTI5.FormattingEnabled = True
        Me.qcmbCodeTI5.GrowOnGotFocus = False
        Me.qcmbCodeTI5.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeTI5.HasAssociateLabel = False
        Me.qcmbCodeTI5.IsMasterFile = False
        Me.qcmbCodeTI5.Location = New System.Drawing.Point(140, 129)
        Me.qcmbCodeTI5.Name = "qcmbCodeTI5"
        Me.qcmbCodeTI5.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeTI5.TabIndex = 9
        '
        'TeltanorLabel22
        '
        Me.TeltanorLabel22.AutoSize = True
        Me.TeltanorLabel22.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel22.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel22.BorderWidth = 1.3!
        Me.TeltanorLabel22.Location = New System.Drawing.Point(99, 132)
        Me.TeltanorLabel22.Name = "TeltanorLabel22"
        Me.TeltanorLabel22.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel22.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel22.TabIndex = 234
        Me.TeltanorLabel22.Text = "Code:"
        Me.TeltanorLabel22.WillDrawBorder = True
        '
        'qchkTIRequired5
        '
        Me.qchkTIRequired5.AutoSize = True
        Me.qchkTIRequired5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkTIRequired5.Editable = True
        Me.qchkTIRequired5.Location = New System.Drawing.Point(6, 131)
        Me.qchkTIRequired5.Name = "qchkTIRequired5"
        Me.qchkTIRequired5.Size = New System.Drawing.Size(72, 17)
        Me.qchkTIRequired5.TabIndex = 8
        Me.qchkTIRequired5.Text = "Required:"
        Me.qchkTIRequired5.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkTIRequired5.UseVisualStyleBackColor = True
        '
        'qcmbCodeTI4
        '
        Me.qcmbCodeTI4.AssociateLabel = Nothing
        Me.qcmbCodeTI4.AssociateLabelAutoSize = False
        Me.qcmbCodeTI4.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeTI4.AssociateLabelPadding = 0
        Me.qcmbCodeTI4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeTI4.AssociateLabelText = Nothing
        Me.qcmbCodeTI4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeTI4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeTI4.BackColor = System.Drawing.Color.White
        Me.qcmbCodeTI4.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeTI4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeTI4.Editable = True
        Me.qcmbCodeTI4.FormattingEnabled = True
        Me.qcmbCodeTI4.GrowOnGotFocus = False
        Me.qcmbCodeTI4.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeTI4.HasAssociateLabel = False
        Me.qcmbCodeTI4.IsMasterFile = False
        Me.qcmbCodeTI4.Location = New System.Drawing.Point(140, 102)
        Me.qcmbCodeTI4.Name = "qcmbCodeTI4"
        Me.qcmbCodeTI4.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeTI4.TabIndex = 7
        '
        'TeltanorLabel23
        '
        Me.TeltanorLabel23.AutoSize = True
        Me.TeltanorLabel23.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel23.BorderWidth = 1.3!
        Me.TeltanorLabel23.Location = New System.Drawing.Point(99, 105)
        Me.TeltanorLabel23.Name = "TeltanorLabel23"
        Me.TeltanorLabel23.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel23.TabIndex = 231
        Me.TeltanorLabel23.Text = "Code:"
        Me.TeltanorLabel23.WillDrawBorder = True
        '
        'qchkTIRequired4
        '
        Me.qchkTIRequired4.AutoSize = True
        Me.qchkTIRequired4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkTIRequired4.Editable = True
        Me.qchkTIRequired4.Location = New System.Drawing.Point(6, 104)
        Me.qchkTIRequired4.Name = "qchkTIRequired4"
        Me.qchkTIRequired4.Size = New System.Drawing.Size(72, 17)
        Me.qchkTIRequired4.TabIndex = 6
        Me.qchkTIRequired4.Text = "Required:"
        Me.qchkTIRequired4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkTIRequired4.UseVisualStyleBackColor = True
        '
        'qcmbCodeTI3
        '
        Me.qcmbCodeTI3.AssociateLabel = Nothing
        Me.qcmbCodeTI3.AssociateLabelAutoSize = False
        Me.qcmbCodeTI3.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeTI3.AssociateLabelPadding = 0
        Me.qcmbCodeTI3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeTI3.AssociateLabelText = Nothing
        Me.qcmbCodeTI3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeTI3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeTI3.BackColor = System.Drawing.Color.White
        Me.qcmbCodeTI3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeTI3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeTI3.Editable = True
        Me.qcmbCodeTI3.FormattingEnabled = True
        Me.qcmbCodeTI3.GrowOnGotFocus = False
        Me.qcmbCodeTI3.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeTI3.HasAssociateLabel = False
        Me.qcmbCodeTI3.IsMasterFile = False
        Me.qcmbCodeTI3.Location = New System.Drawing.Point(140, 75)
        Me.qcmbCodeTI3.Name = "qcmbCodeTI3"
        Me.qcmbCodeTI3.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeTI3.TabIndex = 5
        '
        'TeltanorLabel27
        '
        Me.TeltanorLabel27.AutoSize = True
        Me.TeltanorLabel27.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel27.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel27.BorderWidth = 1.3!
        Me.TeltanorLabel27.Location = New System.Drawing.Point(99, 78)
        Me.TeltanorLabel27.Name = "TeltanorLabel27"
        Me.TeltanorLabel27.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel27.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel27.TabIndex = 228
        Me.TeltanorLabel27.Text = "Code:"
        Me.TeltanorLabel27.WillDrawBorder = True
        '
        'qcmbCodeTI2
        '
        Me.qcmbCodeTI2.AssociateLabel = Nothing
        Me.qcmbCodeTI2.AssociateLabelAutoSize = False
        Me.qcmbCodeTI2.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeTI2.AssociateLabelPadding = 0
        Me.qcmbCodeTI2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeTI2.AssociateLabelText = Nothing
        Me.qcmbCodeTI2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeTI2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeTI2.BackColor = System.Drawing.Color.White
        Me.qcmbCodeTI2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeTI2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeTI2.Editable = True
        Me.qcmbCodeTI2.FormattingEnabled = True
        Me.qcmbCodeTI2.GrowOnGotFocus = False
        Me.qcmbCodeTI2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeTI2.HasAssociateLabel = False
        Me.qcmbCodeTI2.IsMasterFile = False
        Me.qcmbCodeTI2.Location = New System.Drawing.Point(140, 48)
        Me.qcmbCodeTI2.Name = "qcmbCodeTI2"
        Me.qcmbCodeTI2.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeTI2.TabIndex = 3
        '
        'TeltanorLabel28
        '
        Me.TeltanorLabel28.AutoSize = True
        Me.TeltanorLabel28.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel28.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel28.BorderWidth = 1.3!
        Me.TeltanorLabel28.Location = New System.Drawing.Point(99, 51)
        Me.TeltanorLabel28.Name = "TeltanorLabel28"
        Me.TeltanorLabel28.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel28.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel28.TabIndex = 226
        Me.TeltanorLabel28.Text = "Code:"
        Me.TeltanorLabel28.WillDrawBorder = True
        '
        'qcmbCodeTI1
        '
        Me.qcmbCodeTI1.AssociateLabel = Nothing
        Me.qcmbCodeTI1.AssociateLabelAutoSize = False
        Me.qcmbCodeTI1.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeTI1.AssociateLabelPadding = 0
        Me.qcmbCodeTI1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeTI1.AssociateLabelText = Nothing
        Me.qcmbCodeTI1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeTI1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeTI1.BackColor = System.Drawing.Color.White
        Me.qcmbCodeTI1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeTI1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeTI1.Editable = True
        Me.qcmbCodeTI1.FormattingEnabled = True
        Me.qcmbCodeTI1.GrowOnGotFocus = False
        Me.qcmbCodeTI1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeTI1.HasAssociateLabel = False
        Me.qcmbCodeTI1.IsMasterFile = False
        Me.qcmbCodeTI1.Location = New System.Drawing.Point(140, 21)
        Me.qcmbCodeTI1.Name = "qcmbCodeTI1"
        Me.qcmbCodeTI1.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeTI1.TabIndex = 1
        '
        'TeltanorLabel29
        '
        Me.TeltanorLabel29.AutoSize = True
        Me.TeltanorLabel29.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel29.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel29.BorderWidth = 1.3!
        Me.TeltanorLabel29.Location = New System.Drawing.Point(99, 24)
        Me.TeltanorLabel29.Name = "TeltanorLabel29"
        Me.TeltanorLabel29.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel29.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel29.TabIndex = 224
        Me.TeltanorLabel29.Text = "Code:"
        Me.TeltanorLabel29.WillDrawBorder = True
        '
        'qchkTIRequired2
        '
        Me.qchkTIRequired2.AutoSize = True
        Me.qchkTIRequired2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkTIRequired2.Editable = True
        Me.qchkTIRequired2.Location = New System.Drawing.Point(6, 47)
        Me.qchkTIRequired2.Name = "qchkTIRequired2"
        Me.qchkTIRequired2.Size = New System.Drawing.Size(72, 17)
        Me.qchkTIRequired2.TabIndex = 2
        Me.qchkTIRequired2.Text = "Required:"
        Me.qchkTIRequired2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkTIRequired2.UseVisualStyleBackColor = True
        '
        'qchkTIRequired3
        '
        Me.qchkTIRequired3.AutoSize = True
        Me.qchkTIRequired3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkTIRequired3.Editable = True
        Me.qchkTIRequired3.Location = New System.Drawing.Point(6, 77)
        Me.qchkTIRequired3.Name = "qchkTIRequired3"
        Me.qchkTIRequired3.Size = New System.Drawing.Size(72, 17)
        Me.qchkTIRequired3.TabIndex = 4
        Me.qchkTIRequired3.Text = "Required:"
        Me.qchkTIRequired3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkTIRequired3.UseVisualStyleBackColor = True
        '
        'qchkTIRequired1
        '
        Me.qchkTIRequired1.AutoSize = True
        Me.qchkTIRequired1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkTIRequired1.Editable = True
        Me.qchkTIRequired1.Location = New System.Drawing.Point(6, 23)
        Me.qchkTIRequired1.Name = "qchkTIRequired1"
        Me.qchkTIRequired1.Size = New System.Drawing.Size(72, 17)
        Me.qchkTIRequired1.TabIndex = 0
        Me.qchkTIRequired1.Text = "Required:"
        Me.qchkTIRequired1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkTIRequired1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(773, 235)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Subjects/Skills"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.qcmbCodeSkill3)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel24)
        Me.GroupBox3.Controls.Add(Me.qcmbCodeSkill2)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel25)
        Me.GroupBox3.Controls.Add(Me.qcmbCodeSkill1)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel26)
        Me.GroupBox3.Controls.Add(Me.qchkSKillRequired2)
        Me.GroupBox3.Controls.Add(Me.qchkSKillRequired3)
        Me.GroupBox3.Controls.Add(Me.qchkSKillRequired1)
        Me.GroupBox3.Location = New System.Drawing.Point(389, 20)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(359, 189)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Skills"
        '
        'qcmbCodeSkill3
        '
        Me.qcmbCodeSkill3.AssociateLabel = Nothing
        Me.qcmbCodeSkill3.AssociateLabelAutoSize = False
        Me.qcmbCodeSkill3.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeSkill3.AssociateLabelPadding = 0
        Me.qcmbCodeSkill3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeSkill3.AssociateLabelText = Nothing
        Me.qcmbCodeSkill3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeSkill3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeSkill3.BackColor = System.Drawing.Color.White
        Me.qcmbCodeSkill3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeSkill3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeSkill3.Editable = True
        Me.qcmbCodeSkill3.FormattingEnabled = True
        Me.qcmbCodeSkill3.GrowOnGotFocus = False
        Me.qcmbCodeSkill3.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeSkill3.HasAssociateLabel = False
        Me.qcmbCodeSkill3.IsMasterFile = False
        Me.qcmbCodeSkill3.Location = New System.Drawing.Point(140, 75)
        Me.qcmbCodeSkill3.Name = "qcmbCodeSkill3"
        Me.qcmbCodeSkill3.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeSkill3.TabIndex = 5
        '
        'TeltanorLabel24
        '
        Me.TeltanorLabel24.AutoSize = True
        Me.TeltanorLabel24.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel24.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel24.BorderWidth = 1.3!
        Me.TeltanorLabel24.Location = New System.Drawing.Point(99, 78)
        Me.TeltanorLabel24.Name = "TeltanorLabel24"
        Me.TeltanorLabel24.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel24.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel24.TabIndex = 228
        Me.TeltanorLabel24.Text = "Code:"
        Me.TeltanorLabel24.WillDrawBorder = True
        '
        'qcmbCodeSkill2
        '
        Me.qcmbCodeSkill2.AssociateLabel = Nothing
        Me.qcmbCodeSkill2.AssociateLabelAutoSize = False
        Me.qcmbCodeSkill2.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeSkill2.AssociateLabelPadding = 0
        Me.qcmbCodeSkill2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeSkill2.AssociateLabelText = Nothing
        Me.qcmbCodeSkill2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeSkill2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeSkill2.BackColor = System.Drawing.Color.White
        Me.qcmbCodeSkill2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeSkill2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeSkill2.Editable = True
        Me.qcmbCodeSkill2.FormattingEnabled = True
        Me.qcmbCodeSkill2.GrowOnGotFocus = False
        Me.qcmbCodeSkill2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeSkill2.HasAssociateLabel = False
        Me.qcmbCodeSkill2.IsMasterFile = False
        Me.qcmbCodeSkill2.Location = New System.Drawing.Point(140, 48)
        Me.qcmbCodeSkill2.Name = "qcmbCodeSkill2"
        Me.qcmbCodeSkill2.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeSkill2.TabIndex = 3
        '
        'TeltanorLabel25
        '
        Me.TeltanorLabel25.AutoSize = True
        Me.TeltanorLabel25.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel25.BorderWidth = 1.3!
        Me.TeltanorLabel25.Location = New System.Drawing.Point(99, 51)
        Me.TeltanorLabel25.Name = "TeltanorLabel25"
        Me.TeltanorLabel25.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel25.TabIndex = 226
        Me.TeltanorLabel25.Text = "Code:"
        Me.TeltanorLabel25.WillDrawBorder = True
        '
        'qcmbCodeSkill1
        '
        Me.qcmbCodeSkill1.AssociateLabel = Nothing
        Me.qcmbCodeSkill1.AssociateLabelAutoSize = False
        Me.qcmbCodeSkill1.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeSkill1.AssociateLabelPadding = 0
        Me.qcmbCodeSkill1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeSkill1.AssociateLabelText = Nothing
        Me.qcmbCodeSkill1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeSkill1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeSkill1.BackColor = System.Drawing.Color.White
        Me.qcmbCodeSkill1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeSkill1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeSkill1.Editable = True
        Me.qcmbCodeSkill1.FormattingEnabled = True
        Me.qcmbCodeSkill1.GrowOnGotFocus = False
        Me.qcmbCodeSkill1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeSkill1.HasAssociateLabel = False
        Me.qcmbCodeSkill1.IsMasterFile = False
        Me.qcmbCodeSkill1.Location = New System.Drawing.Point(140, 21)
        Me.qcmbCodeSkill1.Name = "qcmbCodeSkill1"
        Me.qcmbCodeSkill1.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeSkill1.TabIndex = 1
        '
        'TeltanorLabel26
        '
        Me.TeltanorLabel26.AutoSize = True
        Me.TeltanorLabel26.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel26.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel26.BorderWidth = 1.3!
        Me.TeltanorLabel26.Location = New System.Drawing.Point(99, 24)
        Me.TeltanorLabel26.Name = "TeltanorLabel26"
        Me.TeltanorLabel26.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel26.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel26.TabIndex = 224
        Me.TeltanorLabel26.Text = "Code:"
        Me.TeltanorLabel26.WillDrawBorder = True
        '
        'qchkSKillRequired2
        '
        Me.qchkSKillRequired2.AutoSize = True
        Me.qchkSKillRequired2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkSKillRequired2.Editable = True
        Me.qchkSKillRequired2.Location = New System.Drawing.Point(6, 47)
        Me.qchkSKillRequired2.Name = "qchkSKillRequired2"
        Me.qchkSKillRequired2.Size = New System.Drawing.Size(72, 17)
        Me.qchkSKillRequired2.TabIndex = 2
        Me.qchkSKillRequired2.Text = "Required:"
        Me.qchkSKillRequired2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkSKillRequired2.UseVisualStyleBackColor = True
        '
        'qchkSKillRequired3
        '
        Me.qchkSKillRequired3.AutoSize = True
        Me.qchkSKillRequired3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkSKillRequired3.Editable = True
        Me.qchkSKillRequired3.Location = New System.Drawing.Point(6, 77)
        Me.qchkSKillRequired3.Name = "qchkSKillRequired3"
        Me.qchkSKillRequired3.Size = New System.Drawing.Size(72, 17)
        Me.qchkSKillRequired3.TabIndex = 4
        Me.qchkSKillRequired3.Text = "Required:"
        Me.qchkSKillRequired3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkSKillRequired3.UseVisualStyleBackColor = True
        '
        'qchkSKillRequired1
        '
        Me.qchkSKillRequired1.AutoSize = True
        Me.qchkSKillRequired1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkSKillRequired1.Editable = True
        Me.qchkSKillRequired1.Location = New System.Drawing.Point(6, 23)
        Me.qchkSKillRequired1.Name = "qchkSKillRequired1"
        Me.qchkSKillRequired1.Size = New System.Drawing.Size(72, 17)
        Me.qchkSKillRequired1.TabIndex = 0
        Me.qchkSKillRequired1.Text = "Required:"
        Me.qchkSKillRequired1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkSKillRequired1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.qcmbCodeSub6)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel19)
        Me.GroupBox2.Controls.Add(Me.qchkSubRequired6)
        Me.GroupBox2.Controls.Add(Me.qcmbCodeSub5)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel20)
        Me.GroupBox2.Controls.Add(Me.qchkSubRequired5)
        Me.GroupBox2.Controls.Add(Me.qcmbCodeSub4)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel18)
        Me.GroupBox2.Controls.Add(Me.qchkSubRequired4)
        Me.GroupBox2.Controls.Add(Me.qcmbCodeSub3)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel15)
        Me.GroupBox2.Controls.Add(Me.qcmbCodeSub2)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel16)
        Me.GroupBox2.Controls.Add(Me.qcmbCodeSub1)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel17)
        Me.GroupBox2.Controls.Add(Me.qchkSubRequired2)
        Me.GroupBox2.Controls.Add(Me.qchkSubRequired3)
        Me.GroupBox2.Controls.Add(Me.qchkSubRequired1)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 20)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(359, 189)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Subjects"
        '
        'qcmbCodeSub6
        '
        Me.qcmbCodeSub6.AssociateLabel = Nothing
        Me.qcmbCodeSub6.AssociateLabelAutoSize = False
        Me.qcmbCodeSub6.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeSub6.AssociateLabelPadding = 0
        Me.qcmbCodeSub6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeSub6.AssociateLabelText = Nothing
        Me.qcmbCodeSub6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeSub6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeSub6.BackColor = System.Drawing.Color.White
        Me.qcmbCodeSub6.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeSub6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeSub6.Editable = True
        Me.qcmbCodeSub6.FormattingEnabled = True
        Me.qcmbCodeSub6.GrowOnGotFocus = False
        Me.qcmbCodeSub6.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeSub6.HasAssociateLabel = False
        Me.qcmbCodeSub6.IsMasterFile = False
        Me.qcmbCodeSub6.Location = New System.Drawing.Point(140, 156)
        Me.qcmbCodeSub6.Name = "qcmbCodeSub6"
        Me.qcmbCodeSub6.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeSub6.TabIndex = 11
        '
        'TeltanorLabel19
        '
        Me.TeltanorLabel19.AutoSize = True
        Me.TeltanorLabel19.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel19.BorderWidth = 1.3!
        Me.TeltanorLabel19.Location = New System.Drawing.Point(99, 159)
        Me.TeltanorLabel19.Name = "TeltanorLabel19"
        Me.TeltanorLabel19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel19.TabIndex = 237
        Me.TeltanorLabel19.Text = "Code:"
        Me.TeltanorLabel19.WillDrawBorder = True
        '
        'qchkSubRequired6
        '
        Me.qchkSubRequired6.AutoSize = True
        Me.qchkSubRequired6.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkSubRequired6.Editable = True
        Me.qchkSubRequired6.Location = New System.Drawing.Point(6, 158)
        Me.qchkSubRequired6.Name = "qchkSubRequired6"
        Me.qchkSubRequired6.Size = New System.Drawing.Size(72, 17)
        Me.qchkSubRequired6.TabIndex = 10
        Me.qchkSubRequired6.Text = "Required:"
        Me.qchkSubRequired6.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkSubRequired6.UseVisualStyleBackColor = True
        '
        'qcmbCodeSub5
        '
        Me.qcmbCodeSub5.AssociateLabel = Nothing
        Me.qcmbCodeSub5.AssociateLabelAutoSize = False
        Me.qcmbCodeSub5.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeSub5.AssociateLabelPadding = 0
        Me.qcmbCodeSub5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeSub5.AssociateLabelText = Nothing
        Me.qcmbCodeSub5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeSub5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeSub5.BackColor = System.Drawing.Color.White
        Me.qcmbCodeSub5.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeSub5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeSub5.Editable = True
        Me.qcmbCodeSub5.FormattingEnabled = True
        Me.qcmbCodeSub5.GrowOnGotFocus = False
        Me.qcmbCodeSub5.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeSub5.HasAssociateLabel = False
        Me.qcmbCodeSub5.IsMasterFile = False
        Me.qcmbCodeSub5.Location = New System.Drawing.Point(140, 129)
        Me.qcmbCodeSub5.Name = "qcmbCodeSub5"
        Me.qcmbCodeSub5.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeSub5.TabIndex = 9
        '
        'TeltanorLabel20
        '
        Me.TeltanorLabel20.AutoSize = True
        Me.TeltanorLabel20.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel20.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel20.BorderWidth = 1.3!
        Me.TeltanorLabel20.Location = New System.Drawing.Point(99, 132)
        Me.TeltanorLabel20.Name = "TeltanorLabel20"
        Me.TeltanorLabel20.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel20.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel20.TabIndex = 234
        Me.TeltanorLabel20.Text = "Code:"
        Me.TeltanorLabel20.WillDrawBorder = True
        '
        'qchkSubRequired5
        '
        Me.qchkSubRequired5.AutoSize = True
        Me.qchkSubRequired5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkSubRequired5.Editable = True
        Me.qchkSubRequired5.Location = New System.Drawing.Point(6, 131)
        Me.qchkSubRequired5.Name = "qchkSubRequired5"
        Me.qchkSubRequired5.Size = New System.Drawing.Size(72, 17)
        Me.qchkSubRequired5.TabIndex = 8
        Me.qchkSubRequired5.Text = "Required:"
        Me.qchkSubRequired5.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkSubRequired5.UseVisualStyleBackColor = True
        '
        'qcmbCodeSub4
        '
        Me.qcmbCodeSub4.AssociateLabel = Nothing
        Me.qcmbCodeSub4.AssociateLabelAutoSize = False
        Me.qcmbCodeSub4.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeSub4.AssociateLabelPadding = 0
        Me.qcmbCodeSub4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeSub4.AssociateLabelText = Nothing
        Me.qcmbCodeSub4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeSub4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeSub4.BackColor = System.Drawing.Color.White
        Me.qcmbCodeSub4.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeSub4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeSub4.Editable = True
        Me.qcmbCodeSub4.FormattingEnabled = True
        Me.qcmbCodeSub4.GrowOnGotFocus = False
        Me.qcmbCodeSub4.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeSub4.HasAssociateLabel = False
        Me.qcmbCodeSub4.IsMasterFile = False
        Me.qcmbCodeSub4.Location = New System.Drawing.Point(140, 102)
        Me.qcmbCodeSub4.Name = "qcmbCodeSub4"
        Me.qcmbCodeSub4.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeSub4.TabIndex = 7
        '
        'TeltanorLabel18
        '
        Me.TeltanorLabel18.AutoSize = True
        Me.TeltanorLabel18.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel18.BorderWidth = 1.3!
        Me.TeltanorLabel18.Location = New System.Drawing.Point(99, 105)
        Me.TeltanorLabel18.Name = "TeltanorLabel18"
        Me.TeltanorLabel18.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel18.TabIndex = 231
        Me.TeltanorLabel18.Text = "Code:"
        Me.TeltanorLabel18.WillDrawBorder = True
        '
        'qchkSubRequired4
        '
        Me.qchkSubRequired4.AutoSize = True
        Me.qchkSubRequired4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkSubRequired4.Editable = True
        Me.qchkSubRequired4.Location = New System.Drawing.Point(6, 104)
        Me.qchkSubRequired4.Name = "qchkSubRequired4"
        Me.qchkSubRequired4.Size = New System.Drawing.Size(72, 17)
        Me.qchkSubRequired4.TabIndex = 6
        Me.qchkSubRequired4.Text = "Required:"
        Me.qchkSubRequired4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkSubRequired4.UseVisualStyleBackColor = True
        '
        'qcmbCodeSub3
        '
        Me.qcmbCodeSub3.AssociateLabel = Nothing
        Me.qcmbCodeSub3.AssociateLabelAutoSize = False
        Me.qcmbCodeSub3.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeSub3.AssociateLabelPadding = 0
        Me.qcmbCodeSub3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeSub3.AssociateLabelText = Nothing
        Me.qcmbCodeSub3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeSub3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeSub3.BackColor = System.Drawing.Color.White
        Me.qcmbCodeSub3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeSub3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeSub3.Editable = True
        Me.qcmbCodeSub3.FormattingEnabled = True
        Me.qcmbCodeSub3.GrowOnGotFocus = False
        Me.qcmbCodeSub3.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeSub3.HasAssociateLabel = False
        Me.qcmbCodeSub3.IsMasterFile = False
        Me.qcmbCodeSub3.Location = New System.Drawing.Point(140, 75)
        Me.qcmbCodeSub3.Name = "qcmbCodeSub3"
        Me.qcmbCodeSub3.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeSub3.TabIndex = 5
        '
        'TeltanorLabel15
        '
        Me.TeltanorLabel15.AutoSize = True
        Me.TeltanorLabel15.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel15.BorderWidth = 1.3!
        Me.TeltanorLabel15.Location = New System.Drawing.Point(99, 78)
        Me.TeltanorLabel15.Name = "TeltanorLabel15"
        Me.TeltanorLabel15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel15.TabIndex = 228
        Me.TeltanorLabel15.Text = "Code:"
        Me.TeltanorLabel15.WillDrawBorder = True
        '
        'qcmbCodeSub2
        '
        Me.qcmbCodeSub2.AssociateLabel = Nothing
        Me.qcmbCodeSub2.AssociateLabelAutoSize = False
        Me.qcmbCodeSub2.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeSub2.AssociateLabelPadding = 0
        Me.qcmbCodeSub2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeSub2.AssociateLabelText = Nothing
        Me.qcmbCodeSub2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeSub2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeSub2.BackColor = System.Drawing.Color.White
        Me.qcmbCodeSub2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeSub2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeSub2.Editable = True
        Me.qcmbCodeSub2.FormattingEnabled = True
        Me.qcmbCodeSub2.GrowOnGotFocus = False
        Me.qcmbCodeSub2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeSub2.HasAssociateLabel = False
        Me.qcmbCodeSub2.IsMasterFile = False
        Me.qcmbCodeSub2.Location = New System.Drawing.Point(140, 48)
        Me.qcmbCodeSub2.Name = "qcmbCodeSub2"
        Me.qcmbCodeSub2.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeSub2.TabIndex = 3
        '
        'TeltanorLabel16
        '
        Me.TeltanorLabel16.AutoSize = True
        Me.TeltanorLabel16.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel16.BorderWidth = 1.3!
        Me.TeltanorLabel16.Location = New System.Drawing.Point(99, 51)
        Me.TeltanorLabel16.Name = "TeltanorLabel16"
        Me.TeltanorLabel16.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel16.TabIndex = 226
        Me.TeltanorLabel16.Text = "Code:"
        Me.TeltanorLabel16.WillDrawBorder = True
        '
        'qcmbCodeSub1
        '
        Me.qcmbCodeSub1.AssociateLabel = Nothing
        Me.qcmbCodeSub1.AssociateLabelAutoSize = False
        Me.qcmbCodeSub1.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeSub1.AssociateLabelPadding = 0
        Me.qcmbCodeSub1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeSub1.AssociateLabelText = Nothing
        Me.qcmbCodeSub1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeSub1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeSub1.BackColor = System.Drawing.Color.White
        Me.qcmbCodeSub1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeSub1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeSub1.Editable = True
        Me.qcmbCodeSub1.FormattingEnabled = True
        Me.qcmbCodeSub1.GrowOnGotFocus = False
        Me.qcmbCodeSub1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeSub1.HasAssociateLabel = False
        Me.qcmbCodeSub1.IsMasterFile = False
        Me.qcmbCodeSub1.Location = New System.Drawing.Point(140, 21)
        Me.qcmbCodeSub1.Name = "qcmbCodeSub1"
        Me.qcmbCodeSub1.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeSub1.TabIndex = 1
        '
        'TeltanorLabel17
        '
        Me.TeltanorLabel17.AutoSize = True
        Me.TeltanorLabel17.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel17.BorderWidth = 1.3!
        Me.TeltanorLabel17.Location = New System.Drawing.Point(99, 24)
        Me.TeltanorLabel17.Name = "TeltanorLabel17"
        Me.TeltanorLabel17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel17.TabIndex = 224
        Me.TeltanorLabel17.Text = "Code:"
        Me.TeltanorLabel17.WillDrawBorder = True
        '
        'qchkSubRequired2
        '
        Me.qchkSubRequired2.AutoSize = True
        Me.qchkSubRequired2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkSubRequired2.Editable = True
        Me.qchkSubRequired2.Location = New System.Drawing.Point(6, 47)
        Me.qchkSubRequired2.Name = "qchkSubRequired2"
        Me.qchkSubRequired2.Size = New System.Drawing.Size(72, 17)
        Me.qchkSubRequired2.TabIndex = 2
        Me.qchkSubRequired2.Text = "Required:"
        Me.qchkSubRequired2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkSubRequired2.UseVisualStyleBackColor = True
        '
        'qchkSubRequired3
        '
        Me.qchkSubRequired3.AutoSize = True
        Me.qchkSubRequired3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkSubRequired3.Editable = True
        Me.qchkSubRequired3.Location = New System.Drawing.Point(6, 77)
        Me.qchkSubRequired3.Name = "qchkSubRequired3"
        Me.qchkSubRequired3.Size = New System.Drawing.Size(72, 17)
        Me.qchkSubRequired3.TabIndex = 4
        Me.qchkSubRequired3.Text = "Required:"
        Me.qchkSubRequired3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkSubRequired3.UseVisualStyleBackColor = True
        '
        'qchkSubRequired1
        '
        Me.qchkSubRequired1.AutoSize = True
        Me.qchkSubRequired1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkSubRequired1.Editable = True
        Me.qchkSubRequired1.Location = New System.Drawing.Point(6, 23)
        Me.qchkSubRequired1.Name = "qchkSubRequired1"
        Me.qchkSubRequired1.Size = New System.Drawing.Size(72, 17)
        Me.qchkSubRequired1.TabIndex = 0
        Me.qchkSubRequired1.Text = "Required:"
        Me.qchkSubRequired1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkSubRequired1.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.qgrpBoxOption)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(773, 235)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Credentials/Education"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.qcmbEduProgram3)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel14)
        Me.GroupBox1.Controls.Add(Me.qcmbEduProgram2)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel13)
        Me.GroupBox1.Controls.Add(Me.qcmbEduProgram1)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel12)
        Me.GroupBox1.Controls.Add(Me.qcmbEduDegree3)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel9)
        Me.GroupBox1.Controls.Add(Me.qcmbEduDegree2)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel10)
        Me.GroupBox1.Controls.Add(Me.qcmbEduDegree1)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel11)
        Me.GroupBox1.Controls.Add(Me.qchkEduRequired2)
        Me.GroupBox1.Controls.Add(Me.qchkEduRequired3)
        Me.GroupBox1.Controls.Add(Me.qchkEduRequired1)
        Me.GroupBox1.Location = New System.Drawing.Point(389, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(368, 189)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Education"
        '
        'qcmbEduProgram3
        '
        Me.qcmbEduProgram3.AssociateLabel = Nothing
        Me.qcmbEduProgram3.AssociateLabelAutoSize = False
        Me.qcmbEduProgram3.AssociateLabelHighlightOnFocus = False
        Me.qcmbEduProgram3.AssociateLabelPadding = 0
        Me.qcmbEduProgram3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbEduProgram3.AssociateLabelText = Nothing
        Me.qcmbEduProgram3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbEduProgram3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbEduProgram3.BackColor = System.Drawing.Color.White
        Me.qcmbEduProgram3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbEduProgram3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbEduProgram3.Editable = True
        Me.qcmbEduProgram3.FormattingEnabled = True
        Me.qcmbEduProgram3.GrowOnGotFocus = False
        Me.qcmbEduProgram3.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbEduProgram3.HasAssociateLabel = False
        Me.qcmbEduProgram3.IsMasterFile = False
        Me.qcmbEduProgram3.Location = New System.Drawing.Point(204, 155)
        Me.qcmbEduProgram3.Name = "qcmbEduProgram3"
        Me.qcmbEduProgram3.Size = New System.Drawing.Size(133, 21)
        Me.qcmbEduProgram3.TabIndex = 8
        '
        'TeltanorLabel14
        '
        Me.TeltanorLabel14.AutoSize = True
        Me.TeltanorLabel14.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel14.BorderWidth = 1.3!
        Me.TeltanorLabel14.Location = New System.Drawing.Point(149, 158)
        Me.TeltanorLabel14.Name = "TeltanorLabel14"
        Me.TeltanorLabel14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.Size = New System.Drawing.Size(49, 13)
        Me.TeltanorLabel14.TabIndex = 234
        Me.TeltanorLabel14.Text = "Program:"
        Me.TeltanorLabel14.WillDrawBorder = True
        '
        'qcmbEduProgram2
        '
        Me.qcmbEduProgram2.AssociateLabel = Nothing
        Me.qcmbEduProgram2.AssociateLabelAutoSize = False
        Me.qcmbEduProgram2.AssociateLabelHighlightOnFocus = False
        Me.qcmbEduProgram2.AssociateLabelPadding = 0
        Me.qcmbEduProgram2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbEduProgram2.AssociateLabelText = Nothing
        Me.qcmbEduProgram2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbEduProgram2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbEduProgram2.BackColor = System.Drawing.Color.White
        Me.qcmbEduProgram2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbEduProgram2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbEduProgram2.Editable = True
        Me.qcmbEduProgram2.FormattingEnabled = True
        Me.qcmbEduProgram2.GrowOnGotFocus = False
        Me.qcmbEduProgram2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbEduProgram2.HasAssociateLabel = False
        Me.qcmbEduProgram2.IsMasterFile = False
        Me.qcmbEduProgram2.Location = New System.Drawing.Point(204, 100)
        Me.qcmbEduProgram2.Name = "qcmbEduProgram2"
        Me.qcmbEduProgram2.Size = New System.Drawing.Size(133, 21)
        Me.qcmbEduProgram2.TabIndex = 5
        '
        'TeltanorLabel13
        '
        Me.TeltanorLabel13.AutoSize = True
        Me.TeltanorLabel13.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel13.BorderWidth = 1.3!
        Me.TeltanorLabel13.Location = New System.Drawing.Point(149, 103)
        Me.TeltanorLabel13.Name = "TeltanorLabel13"
        Me.TeltanorLabel13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.Size = New System.Drawing.Size(49, 13)
        Me.TeltanorLabel13.TabIndex = 232
        Me.TeltanorLabel13.Text = "Program:"
        Me.TeltanorLabel13.WillDrawBorder = True
        '
        'qcmbEduProgram1
        '
        Me.qcmbEduProgram1.AssociateLabel = Nothing
        Me.qcmbEduProgram1.AssociateLabelAutoSize = False
        Me.qcmbEduProgram1.AssociateLabelHighlightOnFocus = False
        Me.qcmbEduProgram1.AssociateLabelPadding = 0
        Me.qcmbEduProgram1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbEduProgram1.AssociateLabelText = Nothing
        Me.qcmbEduProgram1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbEduProgram1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbEduProgram1.BackColor = System.Drawing.Color.White
        Me.qcmbEduProgram1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbEduProgram1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbEduProgram1.Editable = True
        Me.qcmbEduProgram1.FormattingEnabled = True
        Me.qcmbEduProgram1.GrowOnGotFocus = False
        Me.qcmbEduProgram1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbEduProgram1.HasAssociateLabel = False
        Me.qcmbEduProgram1.IsMasterFile = False
        Me.qcmbEduProgram1.Location = New System.Drawing.Point(204, 46)
        Me.qcmbEduProgram1.Name = "qcmbEduProgram1"
        Me.qcmbEduProgram1.Size = New System.Drawing.Size(133, 21)
        Me.qcmbEduProgram1.TabIndex = 2
        '
        'TeltanorLabel12
        '
        Me.TeltanorLabel12.AutoSize = True
        Me.TeltanorLabel12.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel12.BorderWidth = 1.3!
        Me.TeltanorLabel12.Location = New System.Drawing.Point(149, 49)
        Me.TeltanorLabel12.Name = "TeltanorLabel12"
        Me.TeltanorLabel12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.Size = New System.Drawing.Size(49, 13)
        Me.TeltanorLabel12.TabIndex = 230
        Me.TeltanorLabel12.Text = "Program:"
        Me.TeltanorLabel12.WillDrawBorder = True
        '
        'qcmbEduDegree3
        '
        Me.qcmbEduDegree3.AssociateLabel = Nothing
        Me.qcmbEduDegree3.AssociateLabelAutoSize = False
        Me.qcmbEduDegree3.AssociateLabelHighlightOnFocus = False
        Me.qcmbEduDegree3.AssociateLabelPadding = 0
        Me.qcmbEduDegree3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbEduDegree3.AssociateLabelText = Nothing
        Me.qcmbEduDegree3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbEduDegree3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbEduDegree3.BackColor = System.Drawing.Color.White
        Me.qcmbEduDegree3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbEduDegree3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbEduDegree3.Editable = True
        Me.qcmbEduDegree3.FormattingEnabled = True
        Me.qcmbEduDegree3.GrowOnGotFocus = False
        Me.qcmbEduDegree3.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbEduDegree3.HasAssociateLabel = False
        Me.qcmbEduDegree3.IsMasterFile = False
        Me.qcmbEduDegree3.Location = New System.Drawing.Point(204, 128)
        Me.qcmbEduDegree3.Name = "qcmbEduDegree3"
        Me.qcmbEduDegree3.Size = New System.Drawing.Size(133, 21)
        Me.qcmbEduDegree3.TabIndex = 7
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(126, 131)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(72, 13)
        Me.TeltanorLabel9.TabIndex = 228
        Me.TeltanorLabel9.Text = "Degree Type:"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'qcmbEduDegree2
        '
        Me.qcmbEduDegree2.AssociateLabel = Nothing
        Me.qcmbEduDegree2.AssociateLabelAutoSize = False
        Me.qcmbEduDegree2.AssociateLabelHighlightOnFocus = False
        Me.qcmbEduDegree2.AssociateLabelPadding = 0
        Me.qcmbEduDegree2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbEduDegree2.AssociateLabelText = Nothing
        Me.qcmbEduDegree2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbEduDegree2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbEduDegree2.BackColor = System.Drawing.Color.White
        Me.qcmbEduDegree2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbEduDegree2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbEduDegree2.Editable = True
        Me.qcmbEduDegree2.FormattingEnabled = True
        Me.qcmbEduDegree2.GrowOnGotFocus = False
        Me.qcmbEduDegree2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbEduDegree2.HasAssociateLabel = False
        Me.qcmbEduDegree2.IsMasterFile = False
        Me.qcmbEduDegree2.Location = New System.Drawing.Point(204, 73)
        Me.qcmbEduDegree2.Name = "qcmbEduDegree2"
        Me.qcmbEduDegree2.Size = New System.Drawing.Size(133, 21)
        Me.qcmbEduDegree2.TabIndex = 4
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(126, 76)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(72, 13)
        Me.TeltanorLabel10.TabIndex = 226
        Me.TeltanorLabel10.Text = "Degree Type:"
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'qcmbEduDegree1
        '
        Me.qcmbEduDegree1.AssociateLabel = Nothing
        Me.qcmbEduDegree1.AssociateLabelAutoSize = False
        Me.qcmbEduDegree1.AssociateLabelHighlightOnFocus = False
        Me.qcmbEduDegree1.AssociateLabelPadding = 0
        Me.qcmbEduDegree1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbEduDegree1.AssociateLabelText = Nothing
        Me.qcmbEduDegree1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbEduDegree1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbEduDegree1.BackColor = System.Drawing.Color.White
        Me.qcmbEduDegree1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbEduDegree1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbEduDegree1.Editable = True
        Me.qcmbEduDegree1.FormattingEnabled = True
        Me.qcmbEduDegree1.GrowOnGotFocus = False
        Me.qcmbEduDegree1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbEduDegree1.HasAssociateLabel = False
        Me.qcmbEduDegree1.IsMasterFile = False
        Me.qcmbEduDegree1.Location = New System.Drawing.Point(204, 19)
        Me.qcmbEduDegree1.Name = "qcmbEduDegree1"
        Me.qcmbEduDegree1.Size = New System.Drawing.Size(133, 21)
        Me.qcmbEduDegree1.TabIndex = 1
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.AutoSize = True
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(126, 22)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(72, 13)
        Me.TeltanorLabel11.TabIndex = 224
        Me.TeltanorLabel11.Text = "Degree Type:"
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'qchkEduRequired2
        '
        Me.qchkEduRequired2.AutoSize = True
        Me.qchkEduRequired2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkEduRequired2.Editable = True
        Me.qchkEduRequired2.Location = New System.Drawing.Point(24, 74)
        Me.qchkEduRequired2.Name = "qchkEduRequired2"
        Me.qchkEduRequired2.Size = New System.Drawing.Size(72, 17)
        Me.qchkEduRequired2.TabIndex = 3
        Me.qchkEduRequired2.Text = "Required:"
        Me.qchkEduRequired2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkEduRequired2.UseVisualStyleBackColor = True
        '
        'qchkEduRequired3
        '
        Me.qchkEduRequired3.AutoSize = True
        Me.qchkEduRequired3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkEduRequired3.Editable = True
        Me.qchkEduRequired3.Location = New System.Drawing.Point(24, 130)
        Me.qchkEduRequired3.Name = "qchkEduRequired3"
        Me.qchkEduRequired3.Size = New System.Drawing.Size(72, 17)
        Me.qchkEduRequired3.TabIndex = 6
        Me.qchkEduRequired3.Text = "Required:"
        Me.qchkEduRequired3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkEduRequired3.UseVisualStyleBackColor = True
        '
        'qchkEduRequired1
        '
        Me.qchkEduRequired1.AutoSize = True
        Me.qchkEduRequired1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkEduRequired1.Editable = True
        Me.qchkEduRequired1.Location = New System.Drawing.Point(24, 21)
        Me.qchkEduRequired1.Name = "qchkEduRequired1"
        Me.qchkEduRequired1.Size = New System.Drawing.Size(72, 17)
        Me.qchkEduRequired1.TabIndex = 0
        Me.qchkEduRequired1.Text = "Required:"
        Me.qchkEduRequired1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkEduRequired1.UseVisualStyleBackColor = True
        '
        'qgrpBoxOption
        '
        Me.qgrpBoxOption.Controls.Add(Me.qcmbCodeCred3)
        Me.qgrpBoxOption.Controls.Add(Me.TeltanorLabel8)
        Me.qgrpBoxOption.Controls.Add(Me.qcmbCodeCred2)
        Me.qgrpBoxOption.Controls.Add(Me.TeltanorLabel7)
        Me.qgrpBoxOption.Controls.Add(Me.qcmbCodeCred1)
        Me.qgrpBoxOption.Controls.Add(Me.TeltanorLabel6)
        Me.qgrpBoxOption.Controls.Add(Me.qchkCredRequired2)
        Me.qgrpBoxOption.Controls.Add(Me.qchkCredRequired3)
        Me.qgrpBoxOption.Controls.Add(Me.qchkCredRequired1)
        Me.qgrpBoxOption.Location = New System.Drawing.Point(24, 22)
        Me.qgrpBoxOption.Name = "qgrpBoxOption"
        Me.qgrpBoxOption.Size = New System.Drawing.Size(359, 189)
        Me.qgrpBoxOption.TabIndex = 2
        Me.qgrpBoxOption.TabStop = False
        Me.qgrpBoxOption.Text = "Credentials"
        '
        'qcmbCodeCred3
        '
        Me.qcmbCodeCred3.AssociateLabel = Nothing
        Me.qcmbCodeCred3.AssociateLabelAutoSize = False
        Me.qcmbCodeCred3.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeCred3.AssociateLabelPadding = 0
        Me.qcmbCodeCred3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeCred3.AssociateLabelText = Nothing
        Me.qcmbCodeCred3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeCred3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeCred3.BackColor = System.Drawing.Color.White
        Me.qcmbCodeCred3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeCred3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeCred3.Editable = True
        Me.qcmbCodeCred3.FormattingEnabled = True
        Me.qcmbCodeCred3.GrowOnGotFocus = False
        Me.qcmbCodeCred3.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeCred3.HasAssociateLabel = False
        Me.qcmbCodeCred3.IsMasterFile = False
        Me.qcmbCodeCred3.Location = New System.Drawing.Point(157, 126)
        Me.qcmbCodeCred3.Name = "qcmbCodeCred3"
        Me.qcmbCodeCred3.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeCred3.TabIndex = 5
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(116, 129)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel8.TabIndex = 228
        Me.TeltanorLabel8.Text = "Code:"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'qcmbCodeCred2
        '
        Me.qcmbCodeCred2.AssociateLabel = Nothing
        Me.qcmbCodeCred2.AssociateLabelAutoSize = False
        Me.qcmbCodeCred2.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeCred2.AssociateLabelPadding = 0
        Me.qcmbCodeCred2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeCred2.AssociateLabelText = Nothing
        Me.qcmbCodeCred2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeCred2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeCred2.BackColor = System.Drawing.Color.White
        Me.qcmbCodeCred2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeCred2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeCred2.Editable = True
        Me.qcmbCodeCred2.FormattingEnabled = True
        Me.qcmbCodeCred2.GrowOnGotFocus = False
        Me.qcmbCodeCred2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeCred2.HasAssociateLabel = False
        Me.qcmbCodeCred2.IsMasterFile = False
        Me.qcmbCodeCred2.Location = New System.Drawing.Point(157, 73)
        Me.qcmbCodeCred2.Name = "qcmbCodeCred2"
        Me.qcmbCodeCred2.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeCred2.TabIndex = 3
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(116, 76)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel7.TabIndex = 226
        Me.TeltanorLabel7.Text = "Code:"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'qcmbCodeCred1
        '
        Me.qcmbCodeCred1.AssociateLabel = Nothing
        Me.qcmbCodeCred1.AssociateLabelAutoSize = False
        Me.qcmbCodeCred1.AssociateLabelHighlightOnFocus = False
        Me.qcmbCodeCred1.AssociateLabelPadding = 0
        Me.qcmbCodeCred1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbCodeCred1.AssociateLabelText = Nothing
        Me.qcmbCodeCred1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbCodeCred1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbCodeCred1.BackColor = System.Drawing.Color.White
        Me.qcmbCodeCred1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbCodeCred1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbCodeCred1.Editable = True
        Me.qcmbCodeCred1.FormattingEnabled = True
        Me.qcmbCodeCred1.GrowOnGotFocus = False
        Me.qcmbCodeCred1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbCodeCred1.HasAssociateLabel = False
        Me.qcmbCodeCred1.IsMasterFile = False
        Me.qcmbCodeCred1.Location = New System.Drawing.Point(157, 19)
        Me.qcmbCodeCred1.Name = "qcmbCodeCred1"
        Me.qcmbCodeCred1.Size = New System.Drawing.Size(196, 21)
        Me.qcmbCodeCred1.TabIndex = 1
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(116, 22)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel6.TabIndex = 224
        Me.TeltanorLabel6.Text = "Code:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'qchkCredRequired2
        '
        Me.qchkCredRequired2.AutoSize = True
        Me.qchkCredRequired2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkCredRequired2.Editable = True
        Me.qchkCredRequired2.Location = New System.Drawing.Point(24, 74)
        Me.qchkCredRequired2.Name = "qchkCredRequired2"
        Me.qchkCredRequired2.Size = New System.Drawing.Size(72, 17)
        Me.qchkCredRequired2.TabIndex = 2
        Me.qchkCredRequired2.Text = "Required:"
        Me.qchkCredRequired2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkCredRequired2.UseVisualStyleBackColor = True
        '
        'qchkCredRequired3
        '
        Me.qchkCredRequired3.AutoSize = True
        Me.qchkCredRequired3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkCredRequired3.Editable = True
        Me.qchkCredRequired3.Location = New System.Drawing.Point(24, 125)
        Me.qchkCredRequired3.Name = "qchkCredRequired3"
        Me.qchkCredRequired3.Size = New System.Drawing.Size(72, 17)
        Me.qchkCredRequired3.TabIndex = 4
        Me.qchkCredRequired3.Text = "Required:"
        Me.qchkCredRequired3.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkCredRequired3.UseVisualStyleBackColor = True
        '
        'qchkCredRequired1
        '
        Me.qchkCredRequired1.AutoSize = True
        Me.qchkCredRequired1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkCredRequired1.Editable = True
        Me.qchkCredRequired1.Location = New System.Drawing.Point(24, 21)
        Me.qchkCredRequired1.Name = "qchkCredRequired1"
        Me.qchkCredRequired1.Size = New System.Drawing.Size(72, 17)
        Me.qchkCredRequired1.TabIndex = 0
        Me.qchkCredRequired1.Text = "Required:"
        Me.qchkCredRequired1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.qchkCredRequired1.UseVisualStyleBackColor = True
        '
        'qtbCntrlPaySub1
        '
        Me.qtbCntrlPaySub1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qtbCntrlPaySub1.Controls.Add(Me.TabPage1)
        Me.qtbCntrlPaySub1.Controls.Add(Me.TabPage2)
        Me.qtbCntrlPaySub1.Controls.Add(Me.TabPage3)
        Me.qtbCntrlPaySub1.Location = New System.Drawing.Point(49, 258)
        Me.qtbCntrlPaySub1.Name = "qtbCntrlPaySub1"
        Me.qtbCntrlPaySub1.SelectedIndex = 0
        Me.qtbCntrlPaySub1.Size = New System.Drawing.Size(781, 261)
        Me.qtbCntrlPaySub1.TabIndex = 224
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(867, 24)
        Me.MenuStrip1.TabIndex = 225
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
        Me.tsInfo.Size = New System.Drawing.Size(867, 31)
        Me.tsInfo.TabIndex = 226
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
        Me.ssStatus.Size = New System.Drawing.Size(867, 22)
        Me.ssStatus.TabIndex = 227
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(773, 17)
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
        'frmJCMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(867, 531)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.qtbCntrlPaySub1)
        Me.Controls.Add(Me.cmbJobCat)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.qtxtEEO2)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.qtxtEEO1)
        Me.Controls.Add(Me.TeltanorLabel41)
        Me.Controls.Add(Me.qtxtAbbr)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Name = "frmJCMF"
        Me.Text = "frmJCMF"
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.qgrpBoxOption.ResumeLayout(False)
        Me.qgrpBoxOption.PerformLayout()
        Me.qtbCntrlPaySub1.ResumeLayout(False)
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
