<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSimpleReport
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
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSimpleReport))
    Me.txtFY = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.lblFY = New TELTANORSystem.GUI.Controls.TELTANORLabel()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.txtReportTitle = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
    Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
    Me.tsbSubmit = New System.Windows.Forms.ToolStripButton()
    Me.tsbCancel = New System.Windows.Forms.ToolStripButton()
    Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
    Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuSubmit = New System.Windows.Forms.ToolStripMenuItem()
    Me.mnuCancel = New System.Windows.Forms.ToolStripMenuItem()
    Me.imgMain = New System.Windows.Forms.ImageList(Me.components)
    Me.dtpStartDateCutoff = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
    Me.lblStartDateCutoff = New TELTANORSystem.GUI.Controls.TELTANORLabel()
    Me.cboActiveRecords = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
    Me.lblActiveRecords = New TELTANORSystem.GUI.Controls.TELTANORLabel()
    Me.cboSortOption = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
    Me.lblSortOption = New TELTANORSystem.GUI.Controls.TELTANORLabel()
    Me.cboType = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
    Me.lblType = New TELTANORSystem.GUI.Controls.TELTANORLabel()
    Me.lblBlankforAll = New TELTANORSystem.GUI.Controls.TELTANORLabel()
    Me.txtClass1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.txtClass2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.txtClass3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.txtClass4 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.txtClass5 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.lblClass = New TELTANORSystem.GUI.Controls.TELTANORLabel()
    Me.txtLG1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.txtLG2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.txtLG3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.txtLG4 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.txtLG5 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.txtLG6 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.txtLG7 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.txtLG8 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.txtLG9 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.txtLG10 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
    Me.lblLG = New TELTANORSystem.GUI.Controls.TELTANORLabel()
    Me.Toolbar1.SuspendLayout()
    Me.MainMenu1.SuspendLayout()
    Me.SuspendLayout()
    '
    'txtFY
    '
    Me.txtFY.AllowNegativeNumbers = False
    Me.txtFY.AssociateLabel = Nothing
    Me.txtFY.AssociateLabelAutoSize = False
    Me.txtFY.AssociateLabelHighlightOnFocus = False
    Me.txtFY.AssociateLabelPadding = 0
    Me.txtFY.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtFY.AssociateLabelText = Nothing
    Me.txtFY.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtFY.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtFY.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtFY.ChangeBackColorOnFocus = True
    Me.txtFY.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NoPreference
    Me.txtFY.Editable = True
    Me.txtFY.EnforceLowerCase = False
    Me.txtFY.EnforceNormalCase = False
    Me.txtFY.EnforceUpperCase = False
    Me.txtFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtFY.HasAssociateLabel = False
    Me.txtFY.Location = New System.Drawing.Point(140, 115)
    Me.txtFY.MaxLength = 2
    Me.txtFY.MoneyPrecision = 2
    Me.txtFY.Name = "txtFY"
    Me.txtFY.Size = New System.Drawing.Size(31, 20)
    Me.txtFY.TabIndex = 23
    '
    'lblFY
    '
    Me.lblFY.AutoSize = True
    Me.lblFY.BorderColor = System.Drawing.Color.Blue
    Me.lblFY.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
    Me.lblFY.BorderWidth = 1.3!
    Me.lblFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.lblFY.Location = New System.Drawing.Point(72, 118)
    Me.lblFY.Name = "lblFY"
    Me.lblFY.OnFocusForeColor = System.Drawing.Color.Blue
    Me.lblFY.Size = New System.Drawing.Size(62, 13)
    Me.lblFY.TabIndex = 22
    Me.lblFY.Text = "Fiscal Year:"
    Me.lblFY.WillDrawBorder = True
    '
    'txtReportTitle
    '
    Me.txtReportTitle.AllowNegativeNumbers = False
    Me.txtReportTitle.AssociateLabel = Nothing
    Me.txtReportTitle.AssociateLabelAutoSize = False
    Me.txtReportTitle.AssociateLabelHighlightOnFocus = False
    Me.txtReportTitle.AssociateLabelPadding = 0
    Me.txtReportTitle.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtReportTitle.AssociateLabelText = Nothing
    Me.txtReportTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtReportTitle.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtReportTitle.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtReportTitle.ChangeBackColorOnFocus = True
    Me.txtReportTitle.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NoPreference
    Me.txtReportTitle.Editable = True
    Me.txtReportTitle.EnforceLowerCase = False
    Me.txtReportTitle.EnforceNormalCase = False
    Me.txtReportTitle.EnforceUpperCase = False
    Me.txtReportTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtReportTitle.HasAssociateLabel = False
    Me.txtReportTitle.Location = New System.Drawing.Point(140, 89)
    Me.txtReportTitle.MaxLength = 30
    Me.txtReportTitle.MoneyPrecision = 2
    Me.txtReportTitle.Name = "txtReportTitle"
    Me.txtReportTitle.Size = New System.Drawing.Size(342, 20)
    Me.txtReportTitle.TabIndex = 15
    '
    'TeltanorLabel1
    '
    Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
    Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
    Me.TeltanorLabel1.BorderWidth = 1.3!
    Me.TeltanorLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.TeltanorLabel1.Location = New System.Drawing.Point(58, 92)
    Me.TeltanorLabel1.Name = "TeltanorLabel1"
    Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
    Me.TeltanorLabel1.Size = New System.Drawing.Size(76, 13)
    Me.TeltanorLabel1.TabIndex = 14
    Me.TeltanorLabel1.Text = "Report Title:"
    Me.TeltanorLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.TeltanorLabel1.WillDrawBorder = True
    '
    'Toolbar1
    '
    Me.Toolbar1.ImageScalingSize = New System.Drawing.Size(24, 24)
    Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSubmit, Me.tsbCancel})
    Me.Toolbar1.Location = New System.Drawing.Point(0, 24)
    Me.Toolbar1.Name = "Toolbar1"
    Me.Toolbar1.Size = New System.Drawing.Size(552, 31)
    Me.Toolbar1.TabIndex = 13
    '
    'tsbSubmit
    '
    Me.tsbSubmit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tsbSubmit.Image = CType(resources.GetObject("tsbSubmit.Image"), System.Drawing.Image)
    Me.tsbSubmit.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tsbSubmit.Name = "tsbSubmit"
    Me.tsbSubmit.Size = New System.Drawing.Size(28, 28)
    Me.tsbSubmit.Text = "Delete"
    Me.tsbSubmit.ToolTipText = "Delete [Ctrl+F8]"
    '
    'tsbCancel
    '
    Me.tsbCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tsbCancel.Image = CType(resources.GetObject("tsbCancel.Image"), System.Drawing.Image)
    Me.tsbCancel.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tsbCancel.Name = "tsbCancel"
    Me.tsbCancel.Size = New System.Drawing.Size(28, 28)
    Me.tsbCancel.Text = "Delete"
    Me.tsbCancel.ToolTipText = "Delete [Ctrl+F8]"
    '
    'MainMenu1
    '
    Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions})
    Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
    Me.MainMenu1.Name = "MainMenu1"
    Me.MainMenu1.Size = New System.Drawing.Size(552, 24)
    Me.MainMenu1.TabIndex = 12
    '
    'mnuOptions
    '
    Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSubmit, Me.mnuCancel})
    Me.mnuOptions.Name = "mnuOptions"
    Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
    Me.mnuOptions.Text = "&Options"
    '
    'mnuSubmit
    '
    Me.mnuSubmit.Name = "mnuSubmit"
    Me.mnuSubmit.ShortcutKeyDisplayString = "Ctrl+S"
    Me.mnuSubmit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
    Me.mnuSubmit.Size = New System.Drawing.Size(169, 22)
    Me.mnuSubmit.Text = "&Submit"
    '
    'mnuCancel
    '
    Me.mnuCancel.Name = "mnuCancel"
    Me.mnuCancel.ShortcutKeys = System.Windows.Forms.Keys.F12
    Me.mnuCancel.Size = New System.Drawing.Size(169, 22)
    Me.mnuCancel.Text = "&Cancel/Close"
    '
    'imgMain
    '
    Me.imgMain.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
    Me.imgMain.ImageSize = New System.Drawing.Size(16, 16)
    Me.imgMain.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
    '
    'dtpStartDateCutoff
    '
    Me.dtpStartDateCutoff.AssociateLabel = Nothing
    Me.dtpStartDateCutoff.AssociateLabelAutoSize = False
    Me.dtpStartDateCutoff.AssociateLabelHighlightOnFocus = False
    Me.dtpStartDateCutoff.AssociateLabelPadding = 0
    Me.dtpStartDateCutoff.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.dtpStartDateCutoff.AssociateLabelText = Nothing
    Me.dtpStartDateCutoff.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.dtpStartDateCutoff.ChangeBackColorOnFocus = True
    Me.dtpStartDateCutoff.CustomFormat = "MM/dd/yyyy"
    Me.dtpStartDateCutoff.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.CurrentDate
    Me.dtpStartDateCutoff.DateOnScreen = New Date(2014, 9, 26, 0, 0, 0, 0)
    Me.dtpStartDateCutoff.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.UnSpecified
    Me.dtpStartDateCutoff.Editable = True
    Me.dtpStartDateCutoff.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtpStartDateCutoff.HasAssociateLabel = False
    Me.dtpStartDateCutoff.Location = New System.Drawing.Point(140, 169)
    Me.dtpStartDateCutoff.Name = "dtpStartDateCutoff"
    Me.dtpStartDateCutoff.Size = New System.Drawing.Size(107, 20)
    Me.dtpStartDateCutoff.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.Normal
    Me.dtpStartDateCutoff.TabIndex = 25
    Me.dtpStartDateCutoff.TabStop = False
    Me.dtpStartDateCutoff.Value = New Date(2014, 9, 26, 0, 0, 0, 0)
    '
    'lblStartDateCutoff
    '
    Me.lblStartDateCutoff.AutoSize = True
    Me.lblStartDateCutoff.BorderColor = System.Drawing.Color.Blue
    Me.lblStartDateCutoff.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
    Me.lblStartDateCutoff.BorderWidth = 1.3!
    Me.lblStartDateCutoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.lblStartDateCutoff.Location = New System.Drawing.Point(45, 173)
    Me.lblStartDateCutoff.Name = "lblStartDateCutoff"
    Me.lblStartDateCutoff.OnFocusForeColor = System.Drawing.Color.Blue
    Me.lblStartDateCutoff.Size = New System.Drawing.Size(89, 13)
    Me.lblStartDateCutoff.TabIndex = 27
    Me.lblStartDateCutoff.Text = "Start Date Cutoff:"
    Me.lblStartDateCutoff.WillDrawBorder = True
    '
    'cboActiveRecords
    '
    Me.cboActiveRecords.AssociateLabel = Nothing
    Me.cboActiveRecords.AssociateLabelAutoSize = False
    Me.cboActiveRecords.AssociateLabelHighlightOnFocus = False
    Me.cboActiveRecords.AssociateLabelPadding = 0
    Me.cboActiveRecords.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.cboActiveRecords.AssociateLabelText = Nothing
    Me.cboActiveRecords.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
    Me.cboActiveRecords.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.cboActiveRecords.BackColor = System.Drawing.Color.White
    Me.cboActiveRecords.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.cboActiveRecords.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboActiveRecords.Editable = True
    Me.cboActiveRecords.FormattingEnabled = True
    Me.cboActiveRecords.GrowOnGotFocus = False
    Me.cboActiveRecords.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
    Me.cboActiveRecords.HasAssociateLabel = False
    Me.cboActiveRecords.IsMasterFile = False
    Me.cboActiveRecords.Location = New System.Drawing.Point(140, 141)
    Me.cboActiveRecords.Name = "cboActiveRecords"
    Me.cboActiveRecords.Size = New System.Drawing.Size(74, 21)
    Me.cboActiveRecords.TabIndex = 39
    '
    'lblActiveRecords
    '
    Me.lblActiveRecords.AutoSize = True
    Me.lblActiveRecords.BorderColor = System.Drawing.Color.Blue
    Me.lblActiveRecords.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
    Me.lblActiveRecords.BorderWidth = 1.3!
    Me.lblActiveRecords.Location = New System.Drawing.Point(27, 144)
    Me.lblActiveRecords.Name = "lblActiveRecords"
    Me.lblActiveRecords.OnFocusForeColor = System.Drawing.Color.Blue
    Me.lblActiveRecords.Size = New System.Drawing.Size(107, 13)
    Me.lblActiveRecords.TabIndex = 38
    Me.lblActiveRecords.Text = "Active Records Only:"
    Me.lblActiveRecords.WillDrawBorder = True
    '
    'cboSortOption
    '
    Me.cboSortOption.AssociateLabel = Nothing
    Me.cboSortOption.AssociateLabelAutoSize = False
    Me.cboSortOption.AssociateLabelHighlightOnFocus = False
    Me.cboSortOption.AssociateLabelPadding = 0
    Me.cboSortOption.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.cboSortOption.AssociateLabelText = Nothing
    Me.cboSortOption.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
    Me.cboSortOption.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.cboSortOption.BackColor = System.Drawing.Color.White
    Me.cboSortOption.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.cboSortOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboSortOption.Editable = True
    Me.cboSortOption.FormattingEnabled = True
    Me.cboSortOption.GrowOnGotFocus = False
    Me.cboSortOption.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
    Me.cboSortOption.HasAssociateLabel = False
    Me.cboSortOption.IsMasterFile = False
    Me.cboSortOption.Location = New System.Drawing.Point(140, 115)
    Me.cboSortOption.Name = "cboSortOption"
    Me.cboSortOption.Size = New System.Drawing.Size(74, 21)
    Me.cboSortOption.TabIndex = 40
    '
    'lblSortOption
    '
    Me.lblSortOption.AutoSize = True
    Me.lblSortOption.BorderColor = System.Drawing.Color.Blue
    Me.lblSortOption.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
    Me.lblSortOption.BorderWidth = 1.3!
    Me.lblSortOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.lblSortOption.Location = New System.Drawing.Point(72, 118)
    Me.lblSortOption.Name = "lblSortOption"
    Me.lblSortOption.OnFocusForeColor = System.Drawing.Color.Blue
    Me.lblSortOption.Size = New System.Drawing.Size(63, 13)
    Me.lblSortOption.TabIndex = 41
    Me.lblSortOption.Text = "Sort Option:"
    Me.lblSortOption.WillDrawBorder = True
    '
    'cboType
    '
    Me.cboType.AssociateLabel = Nothing
    Me.cboType.AssociateLabelAutoSize = False
    Me.cboType.AssociateLabelHighlightOnFocus = False
    Me.cboType.AssociateLabelPadding = 0
    Me.cboType.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.cboType.AssociateLabelText = Nothing
    Me.cboType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
    Me.cboType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.cboType.BackColor = System.Drawing.Color.White
    Me.cboType.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboType.Editable = True
    Me.cboType.FormattingEnabled = True
    Me.cboType.GrowOnGotFocus = False
    Me.cboType.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
    Me.cboType.HasAssociateLabel = False
    Me.cboType.IsMasterFile = False
    Me.cboType.Location = New System.Drawing.Point(141, 142)
    Me.cboType.Name = "cboType"
    Me.cboType.Size = New System.Drawing.Size(106, 21)
    Me.cboType.TabIndex = 42
    '
    'lblType
    '
    Me.lblType.AutoSize = True
    Me.lblType.BorderColor = System.Drawing.Color.Blue
    Me.lblType.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
    Me.lblType.BorderWidth = 1.3!
    Me.lblType.Location = New System.Drawing.Point(100, 145)
    Me.lblType.Name = "lblType"
    Me.lblType.OnFocusForeColor = System.Drawing.Color.Blue
    Me.lblType.Size = New System.Drawing.Size(34, 13)
    Me.lblType.TabIndex = 43
    Me.lblType.Text = "Type:"
    Me.lblType.WillDrawBorder = True
    '
    'lblBlankforAll
    '
    Me.lblBlankforAll.AutoSize = True
    Me.lblBlankforAll.BorderColor = System.Drawing.Color.Blue
    Me.lblBlankforAll.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
    Me.lblBlankforAll.BorderWidth = 1.3!
    Me.lblBlankforAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.lblBlankforAll.Location = New System.Drawing.Point(220, 118)
    Me.lblBlankforAll.Name = "lblBlankforAll"
    Me.lblBlankforAll.OnFocusForeColor = System.Drawing.Color.Blue
    Me.lblBlankforAll.Size = New System.Drawing.Size(95, 13)
    Me.lblBlankforAll.TabIndex = 44
    Me.lblBlankforAll.Text = "Leave Blank for all"
    Me.lblBlankforAll.WillDrawBorder = True
    '
    'txtClass1
    '
    Me.txtClass1.AllowNegativeNumbers = False
    Me.txtClass1.AssociateLabel = Nothing
    Me.txtClass1.AssociateLabelAutoSize = False
    Me.txtClass1.AssociateLabelHighlightOnFocus = False
    Me.txtClass1.AssociateLabelPadding = 0
    Me.txtClass1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtClass1.AssociateLabelText = Nothing
    Me.txtClass1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtClass1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtClass1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtClass1.ChangeBackColorOnFocus = True
    Me.txtClass1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
    Me.txtClass1.Editable = True
    Me.txtClass1.EnforceLowerCase = False
    Me.txtClass1.EnforceNormalCase = False
    Me.txtClass1.EnforceUpperCase = False
    Me.txtClass1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtClass1.HasAssociateLabel = False
    Me.txtClass1.Location = New System.Drawing.Point(140, 115)
    Me.txtClass1.MaxLength = 2
    Me.txtClass1.MoneyPrecision = 2
    Me.txtClass1.Name = "txtClass1"
    Me.txtClass1.Size = New System.Drawing.Size(33, 20)
    Me.txtClass1.TabIndex = 45
    '
    'txtClass2
    '
    Me.txtClass2.AllowNegativeNumbers = False
    Me.txtClass2.AssociateLabel = Nothing
    Me.txtClass2.AssociateLabelAutoSize = False
    Me.txtClass2.AssociateLabelHighlightOnFocus = False
    Me.txtClass2.AssociateLabelPadding = 0
    Me.txtClass2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtClass2.AssociateLabelText = Nothing
    Me.txtClass2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtClass2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtClass2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtClass2.ChangeBackColorOnFocus = True
    Me.txtClass2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
    Me.txtClass2.Editable = True
    Me.txtClass2.EnforceLowerCase = False
    Me.txtClass2.EnforceNormalCase = False
    Me.txtClass2.EnforceUpperCase = False
    Me.txtClass2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtClass2.HasAssociateLabel = False
    Me.txtClass2.Location = New System.Drawing.Point(179, 115)
    Me.txtClass2.MaxLength = 2
    Me.txtClass2.MoneyPrecision = 2
    Me.txtClass2.Name = "txtClass2"
    Me.txtClass2.Size = New System.Drawing.Size(33, 20)
    Me.txtClass2.TabIndex = 46
    '
    'txtClass3
    '
    Me.txtClass3.AllowNegativeNumbers = False
    Me.txtClass3.AssociateLabel = Nothing
    Me.txtClass3.AssociateLabelAutoSize = False
    Me.txtClass3.AssociateLabelHighlightOnFocus = False
    Me.txtClass3.AssociateLabelPadding = 0
    Me.txtClass3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtClass3.AssociateLabelText = Nothing
    Me.txtClass3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtClass3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtClass3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtClass3.ChangeBackColorOnFocus = True
    Me.txtClass3.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
    Me.txtClass3.Editable = True
    Me.txtClass3.EnforceLowerCase = False
    Me.txtClass3.EnforceNormalCase = False
    Me.txtClass3.EnforceUpperCase = False
    Me.txtClass3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtClass3.HasAssociateLabel = False
    Me.txtClass3.Location = New System.Drawing.Point(218, 115)
    Me.txtClass3.MaxLength = 2
    Me.txtClass3.MoneyPrecision = 2
    Me.txtClass3.Name = "txtClass3"
    Me.txtClass3.Size = New System.Drawing.Size(33, 20)
    Me.txtClass3.TabIndex = 47
    '
    'txtClass4
    '
    Me.txtClass4.AllowNegativeNumbers = False
    Me.txtClass4.AssociateLabel = Nothing
    Me.txtClass4.AssociateLabelAutoSize = False
    Me.txtClass4.AssociateLabelHighlightOnFocus = False
    Me.txtClass4.AssociateLabelPadding = 0
    Me.txtClass4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtClass4.AssociateLabelText = Nothing
    Me.txtClass4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtClass4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtClass4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtClass4.ChangeBackColorOnFocus = True
    Me.txtClass4.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
    Me.txtClass4.Editable = True
    Me.txtClass4.EnforceLowerCase = False
    Me.txtClass4.EnforceNormalCase = False
    Me.txtClass4.EnforceUpperCase = False
    Me.txtClass4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtClass4.HasAssociateLabel = False
    Me.txtClass4.Location = New System.Drawing.Point(257, 115)
    Me.txtClass4.MaxLength = 2
    Me.txtClass4.MoneyPrecision = 2
    Me.txtClass4.Name = "txtClass4"
    Me.txtClass4.Size = New System.Drawing.Size(33, 20)
    Me.txtClass4.TabIndex = 48
    '
    'txtClass5
    '
    Me.txtClass5.AllowNegativeNumbers = False
    Me.txtClass5.AssociateLabel = Nothing
    Me.txtClass5.AssociateLabelAutoSize = False
    Me.txtClass5.AssociateLabelHighlightOnFocus = False
    Me.txtClass5.AssociateLabelPadding = 0
    Me.txtClass5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtClass5.AssociateLabelText = Nothing
    Me.txtClass5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtClass5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtClass5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtClass5.ChangeBackColorOnFocus = True
    Me.txtClass5.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
    Me.txtClass5.Editable = True
    Me.txtClass5.EnforceLowerCase = False
    Me.txtClass5.EnforceNormalCase = False
    Me.txtClass5.EnforceUpperCase = False
    Me.txtClass5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtClass5.HasAssociateLabel = False
    Me.txtClass5.Location = New System.Drawing.Point(296, 115)
    Me.txtClass5.MaxLength = 2
    Me.txtClass5.MoneyPrecision = 2
    Me.txtClass5.Name = "txtClass5"
    Me.txtClass5.Size = New System.Drawing.Size(33, 20)
    Me.txtClass5.TabIndex = 49
    '
    'lblClass
    '
    Me.lblClass.AutoSize = True
    Me.lblClass.BorderColor = System.Drawing.Color.Blue
    Me.lblClass.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
    Me.lblClass.BorderWidth = 1.3!
    Me.lblClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.lblClass.Location = New System.Drawing.Point(96, 118)
    Me.lblClass.Name = "lblClass"
    Me.lblClass.OnFocusForeColor = System.Drawing.Color.Blue
    Me.lblClass.Size = New System.Drawing.Size(38, 13)
    Me.lblClass.TabIndex = 50
    Me.lblClass.Text = "Class::"
    Me.lblClass.WillDrawBorder = True
    '
    'txtLG1
    '
    Me.txtLG1.AllowNegativeNumbers = False
    Me.txtLG1.AssociateLabel = Nothing
    Me.txtLG1.AssociateLabelAutoSize = False
    Me.txtLG1.AssociateLabelHighlightOnFocus = False
    Me.txtLG1.AssociateLabelPadding = 0
    Me.txtLG1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtLG1.AssociateLabelText = Nothing
    Me.txtLG1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtLG1.ChangeBackColorOnFocus = True
    Me.txtLG1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NoPreference
    Me.txtLG1.Editable = True
    Me.txtLG1.EnforceLowerCase = False
    Me.txtLG1.EnforceNormalCase = False
    Me.txtLG1.EnforceUpperCase = False
    Me.txtLG1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtLG1.HasAssociateLabel = False
    Me.txtLG1.Location = New System.Drawing.Point(140, 194)
    Me.txtLG1.MaxLength = 2
    Me.txtLG1.MoneyPrecision = 2
    Me.txtLG1.Name = "txtLG1"
    Me.txtLG1.Size = New System.Drawing.Size(33, 20)
    Me.txtLG1.TabIndex = 51
    '
    'txtLG2
    '
    Me.txtLG2.AllowNegativeNumbers = False
    Me.txtLG2.AssociateLabel = Nothing
    Me.txtLG2.AssociateLabelAutoSize = False
    Me.txtLG2.AssociateLabelHighlightOnFocus = False
    Me.txtLG2.AssociateLabelPadding = 0
    Me.txtLG2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtLG2.AssociateLabelText = Nothing
    Me.txtLG2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtLG2.ChangeBackColorOnFocus = True
    Me.txtLG2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NoPreference
    Me.txtLG2.Editable = True
    Me.txtLG2.EnforceLowerCase = False
    Me.txtLG2.EnforceNormalCase = False
    Me.txtLG2.EnforceUpperCase = False
    Me.txtLG2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtLG2.HasAssociateLabel = False
    Me.txtLG2.Location = New System.Drawing.Point(179, 194)
    Me.txtLG2.MaxLength = 2
    Me.txtLG2.MoneyPrecision = 2
    Me.txtLG2.Name = "txtLG2"
    Me.txtLG2.Size = New System.Drawing.Size(33, 20)
    Me.txtLG2.TabIndex = 52
    '
    'txtLG3
    '
    Me.txtLG3.AllowNegativeNumbers = False
    Me.txtLG3.AssociateLabel = Nothing
    Me.txtLG3.AssociateLabelAutoSize = False
    Me.txtLG3.AssociateLabelHighlightOnFocus = False
    Me.txtLG3.AssociateLabelPadding = 0
    Me.txtLG3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtLG3.AssociateLabelText = Nothing
    Me.txtLG3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtLG3.ChangeBackColorOnFocus = True
    Me.txtLG3.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NoPreference
    Me.txtLG3.Editable = True
    Me.txtLG3.EnforceLowerCase = False
    Me.txtLG3.EnforceNormalCase = False
    Me.txtLG3.EnforceUpperCase = False
    Me.txtLG3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtLG3.HasAssociateLabel = False
    Me.txtLG3.Location = New System.Drawing.Point(218, 194)
    Me.txtLG3.MaxLength = 2
    Me.txtLG3.MoneyPrecision = 2
    Me.txtLG3.Name = "txtLG3"
    Me.txtLG3.Size = New System.Drawing.Size(33, 20)
    Me.txtLG3.TabIndex = 53
    '
    'txtLG4
    '
    Me.txtLG4.AllowNegativeNumbers = False
    Me.txtLG4.AssociateLabel = Nothing
    Me.txtLG4.AssociateLabelAutoSize = False
    Me.txtLG4.AssociateLabelHighlightOnFocus = False
    Me.txtLG4.AssociateLabelPadding = 0
    Me.txtLG4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtLG4.AssociateLabelText = Nothing
    Me.txtLG4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtLG4.ChangeBackColorOnFocus = True
    Me.txtLG4.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NoPreference
    Me.txtLG4.Editable = True
    Me.txtLG4.EnforceLowerCase = False
    Me.txtLG4.EnforceNormalCase = False
    Me.txtLG4.EnforceUpperCase = False
    Me.txtLG4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtLG4.HasAssociateLabel = False
    Me.txtLG4.Location = New System.Drawing.Point(257, 194)
    Me.txtLG4.MaxLength = 2
    Me.txtLG4.MoneyPrecision = 2
    Me.txtLG4.Name = "txtLG4"
    Me.txtLG4.Size = New System.Drawing.Size(33, 20)
    Me.txtLG4.TabIndex = 54
    '
    'txtLG5
    '
    Me.txtLG5.AllowNegativeNumbers = False
    Me.txtLG5.AssociateLabel = Nothing
    Me.txtLG5.AssociateLabelAutoSize = False
    Me.txtLG5.AssociateLabelHighlightOnFocus = False
    Me.txtLG5.AssociateLabelPadding = 0
    Me.txtLG5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtLG5.AssociateLabelText = Nothing
    Me.txtLG5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtLG5.ChangeBackColorOnFocus = True
    Me.txtLG5.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NoPreference
    Me.txtLG5.Editable = True
    Me.txtLG5.EnforceLowerCase = False
    Me.txtLG5.EnforceNormalCase = False
    Me.txtLG5.EnforceUpperCase = False
    Me.txtLG5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtLG5.HasAssociateLabel = False
    Me.txtLG5.Location = New System.Drawing.Point(296, 194)
    Me.txtLG5.MaxLength = 2
    Me.txtLG5.MoneyPrecision = 2
    Me.txtLG5.Name = "txtLG5"
    Me.txtLG5.Size = New System.Drawing.Size(33, 20)
    Me.txtLG5.TabIndex = 55
    '
    'txtLG6
    '
    Me.txtLG6.AllowNegativeNumbers = False
    Me.txtLG6.AssociateLabel = Nothing
    Me.txtLG6.AssociateLabelAutoSize = False
    Me.txtLG6.AssociateLabelHighlightOnFocus = False
    Me.txtLG6.AssociateLabelPadding = 0
    Me.txtLG6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtLG6.AssociateLabelText = Nothing
    Me.txtLG6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtLG6.ChangeBackColorOnFocus = True
    Me.txtLG6.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NoPreference
    Me.txtLG6.Editable = True
    Me.txtLG6.EnforceLowerCase = False
    Me.txtLG6.EnforceNormalCase = False
    Me.txtLG6.EnforceUpperCase = False
    Me.txtLG6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtLG6.HasAssociateLabel = False
    Me.txtLG6.Location = New System.Drawing.Point(335, 194)
    Me.txtLG6.MaxLength = 2
    Me.txtLG6.MoneyPrecision = 2
    Me.txtLG6.Name = "txtLG6"
    Me.txtLG6.Size = New System.Drawing.Size(33, 20)
    Me.txtLG6.TabIndex = 56
    '
    'txtLG7
    '
    Me.txtLG7.AllowNegativeNumbers = False
    Me.txtLG7.AssociateLabel = Nothing
    Me.txtLG7.AssociateLabelAutoSize = False
    Me.txtLG7.AssociateLabelHighlightOnFocus = False
    Me.txtLG7.AssociateLabelPadding = 0
    Me.txtLG7.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtLG7.AssociateLabelText = Nothing
    Me.txtLG7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG7.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG7.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtLG7.ChangeBackColorOnFocus = True
    Me.txtLG7.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NoPreference
    Me.txtLG7.Editable = True
    Me.txtLG7.EnforceLowerCase = False
    Me.txtLG7.EnforceNormalCase = False
    Me.txtLG7.EnforceUpperCase = False
    Me.txtLG7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtLG7.HasAssociateLabel = False
    Me.txtLG7.Location = New System.Drawing.Point(374, 194)
    Me.txtLG7.MaxLength = 2
    Me.txtLG7.MoneyPrecision = 2
    Me.txtLG7.Name = "txtLG7"
    Me.txtLG7.Size = New System.Drawing.Size(33, 20)
    Me.txtLG7.TabIndex = 57
    '
    'txtLG8
    '
    Me.txtLG8.AllowNegativeNumbers = False
    Me.txtLG8.AssociateLabel = Nothing
    Me.txtLG8.AssociateLabelAutoSize = False
    Me.txtLG8.AssociateLabelHighlightOnFocus = False
    Me.txtLG8.AssociateLabelPadding = 0
    Me.txtLG8.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtLG8.AssociateLabelText = Nothing
    Me.txtLG8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG8.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG8.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtLG8.ChangeBackColorOnFocus = True
    Me.txtLG8.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NoPreference
    Me.txtLG8.Editable = True
    Me.txtLG8.EnforceLowerCase = False
    Me.txtLG8.EnforceNormalCase = False
    Me.txtLG8.EnforceUpperCase = False
    Me.txtLG8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtLG8.HasAssociateLabel = False
    Me.txtLG8.Location = New System.Drawing.Point(413, 194)
    Me.txtLG8.MaxLength = 2
    Me.txtLG8.MoneyPrecision = 2
    Me.txtLG8.Name = "txtLG8"
    Me.txtLG8.Size = New System.Drawing.Size(33, 20)
    Me.txtLG8.TabIndex = 58
    '
    'txtLG9
    '
    Me.txtLG9.AllowNegativeNumbers = False
    Me.txtLG9.AssociateLabel = Nothing
    Me.txtLG9.AssociateLabelAutoSize = False
    Me.txtLG9.AssociateLabelHighlightOnFocus = False
    Me.txtLG9.AssociateLabelPadding = 0
    Me.txtLG9.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtLG9.AssociateLabelText = Nothing
    Me.txtLG9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG9.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG9.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtLG9.ChangeBackColorOnFocus = True
    Me.txtLG9.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NoPreference
    Me.txtLG9.Editable = True
    Me.txtLG9.EnforceLowerCase = False
    Me.txtLG9.EnforceNormalCase = False
    Me.txtLG9.EnforceUpperCase = False
    Me.txtLG9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtLG9.HasAssociateLabel = False
    Me.txtLG9.Location = New System.Drawing.Point(452, 194)
    Me.txtLG9.MaxLength = 2
    Me.txtLG9.MoneyPrecision = 2
    Me.txtLG9.Name = "txtLG9"
    Me.txtLG9.Size = New System.Drawing.Size(33, 20)
    Me.txtLG9.TabIndex = 59
    '
    'txtLG10
    '
    Me.txtLG10.AllowNegativeNumbers = False
    Me.txtLG10.AssociateLabel = Nothing
    Me.txtLG10.AssociateLabelAutoSize = False
    Me.txtLG10.AssociateLabelHighlightOnFocus = False
    Me.txtLG10.AssociateLabelPadding = 0
    Me.txtLG10.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftCenter
    Me.txtLG10.AssociateLabelText = Nothing
    Me.txtLG10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG10.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Me.txtLG10.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
    Me.txtLG10.ChangeBackColorOnFocus = True
    Me.txtLG10.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NoPreference
    Me.txtLG10.Editable = True
    Me.txtLG10.EnforceLowerCase = False
    Me.txtLG10.EnforceNormalCase = False
    Me.txtLG10.EnforceUpperCase = False
    Me.txtLG10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.txtLG10.HasAssociateLabel = False
    Me.txtLG10.Location = New System.Drawing.Point(491, 194)
    Me.txtLG10.MaxLength = 2
    Me.txtLG10.MoneyPrecision = 2
    Me.txtLG10.Name = "txtLG10"
    Me.txtLG10.Size = New System.Drawing.Size(33, 20)
    Me.txtLG10.TabIndex = 60
    '
    'lblLG
    '
    Me.lblLG.AutoSize = True
    Me.lblLG.BorderColor = System.Drawing.Color.Blue
    Me.lblLG.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
    Me.lblLG.BorderWidth = 1.3!
    Me.lblLG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
    Me.lblLG.Location = New System.Drawing.Point(62, 197)
    Me.lblLG.Name = "lblLG"
    Me.lblLG.OnFocusForeColor = System.Drawing.Color.Blue
    Me.lblLG.Size = New System.Drawing.Size(72, 13)
    Me.lblLG.TabIndex = 61
    Me.lblLG.Text = "Leave Group:"
    Me.lblLG.WillDrawBorder = True
    '
    'frmSimpleReport
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(552, 291)
    Me.Controls.Add(Me.lblLG)
    Me.Controls.Add(Me.txtLG10)
    Me.Controls.Add(Me.txtLG9)
    Me.Controls.Add(Me.txtLG8)
    Me.Controls.Add(Me.txtLG7)
    Me.Controls.Add(Me.txtLG6)
    Me.Controls.Add(Me.txtLG5)
    Me.Controls.Add(Me.txtLG4)
    Me.Controls.Add(Me.txtLG3)
    Me.Controls.Add(Me.txtLG2)
    Me.Controls.Add(Me.txtLG1)
    Me.Controls.Add(Me.lblClass)
    Me.Controls.Add(Me.txtClass5)
    Me.Controls.Add(Me.txtClass4)
    Me.Controls.Add(Me.txtClass3)
    Me.Controls.Add(Me.txtClass2)
    Me.Controls.Add(Me.txtClass1)
    Me.Controls.Add(Me.lblBlankforAll)
    Me.Controls.Add(Me.lblType)
    Me.Controls.Add(Me.cboType)
    Me.Controls.Add(Me.lblSortOption)
    Me.Controls.Add(Me.cboSortOption)
    Me.Controls.Add(Me.cboActiveRecords)
    Me.Controls.Add(Me.lblActiveRecords)
    Me.Controls.Add(Me.lblStartDateCutoff)
    Me.Controls.Add(Me.dtpStartDateCutoff)
    Me.Controls.Add(Me.txtFY)
    Me.Controls.Add(Me.lblFY)
    Me.Controls.Add(Me.txtReportTitle)
    Me.Controls.Add(Me.TeltanorLabel1)
    Me.Controls.Add(Me.Toolbar1)
    Me.Controls.Add(Me.MainMenu1)
    Me.Name = "frmSimpleReport"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "frmSimpleReport"
    Me.Toolbar1.ResumeLayout(False)
    Me.Toolbar1.PerformLayout()
    Me.MainMenu1.ResumeLayout(False)
    Me.MainMenu1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents txtFY As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents lblFY As TELTANORSystem.GUI.Controls.TELTANORLabel
  Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents txtReportTitle As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
  Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
  Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
  Public WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
  Public WithEvents mnuSubmit As System.Windows.Forms.ToolStripMenuItem
  Public WithEvents mnuCancel As System.Windows.Forms.ToolStripMenuItem
  Public WithEvents imgMain As System.Windows.Forms.ImageList
  Friend WithEvents tsbSubmit As System.Windows.Forms.ToolStripButton
  Friend WithEvents tsbCancel As System.Windows.Forms.ToolStripButton
  Friend WithEvents dtpStartDateCutoff As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
  Friend WithEvents lblStartDateCutoff As TELTANORSystem.GUI.Controls.TELTANORLabel
  Friend WithEvents cboActiveRecords As TELTANORSystem.GUI.Controls.TELTANORComboBox
  Friend WithEvents lblActiveRecords As TELTANORSystem.GUI.Controls.TELTANORLabel
  Friend WithEvents cboSortOption As TELTANORSystem.GUI.Controls.TELTANORComboBox
  Friend WithEvents lblSortOption As TELTANORSystem.GUI.Controls.TELTANORLabel
  Friend WithEvents cboType As TELTANORSystem.GUI.Controls.TELTANORComboBox
  Friend WithEvents lblType As TELTANORSystem.GUI.Controls.TELTANORLabel
  Friend WithEvents lblBlankforAll As TELTANORSystem.GUI.Controls.TELTANORLabel
  Friend WithEvents txtClass1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents txtClass2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents txtClass3 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents txtClass4 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents txtClass5 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents lblClass As TELTANORSystem.GUI.Controls.TELTANORLabel
  Friend WithEvents txtLG1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents txtLG2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents txtLG3 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents txtLG4 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents txtLG5 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents txtLG6 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents txtLG7 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents txtLG8 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents txtLG9 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents txtLG10 As TELTANORSystem.GUI.Controls.TELTANORTextBox
  Friend WithEvents lblLG As TELTANORSystem.GUI.Controls.TELTANORLabel
End Class
