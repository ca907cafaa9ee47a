<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPositionReport1
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
	'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents cboType As TELTANORSystem.GUI.Controls.TELTANORComboBox
	Friend WithEvents txtReportTitle As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptionsSendReport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptionsCancel As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents imgMain As System.Windows.Forms.ImageList
    Friend WithEvents tsbProcess As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cboFormat As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboSort As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboYear As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtOrg1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtOrg2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtOrg3 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents dtpAccountDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorLabel13 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents dtpPositionDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboSSN As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qchkCreateCSV As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPositionReport1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboType = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.txtReportTitle = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me.tsbProcess = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancel = New System.Windows.Forms.ToolStripButton()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsSendReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.imgMain = New System.Windows.Forms.ImageList(Me.components)
        Me.cboFormat = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboSort = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboYear = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtOrg1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtOrg2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtOrg3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.dtpAccountDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.TeltanorLabel13 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.dtpPositionDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboSSN = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qchkCreateCSV = New System.Windows.Forms.CheckBox()
        Me.Toolbar1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboType
        '
        Me.cboType.AssociateLabel = Nothing
        Me.cboType.AssociateLabelAutoSize = False
        Me.cboType.AssociateLabelHighlightOnFocus = False
        Me.cboType.AssociateLabelPadding = 0
        Me.cboType.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QSSCAPTIONLABEL_POS_LEFT
        Me.cboType.AssociateLabelText = Nothing
        Me.cboType.BackColor = System.Drawing.Color.White
        Me.cboType.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Editable = True
        Me.cboType.FormattingEnabled = True
        Me.cboType.GrowOnGotFocus = False
        Me.cboType.GrowToFit = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs)
        Me.cboType.HasAssociateLabel = False
        Me.cboType.IsMasterFile = False
        Me.cboType.Location = New System.Drawing.Point(231, 133)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(96, 21)
        Me.cboType.TabIndex = 1
        '
        'txtReportTitle
        '
        Me.txtReportTitle.AllowNegativeNumbers = False
        Me.txtReportTitle.AssociateLabel = Nothing
        Me.txtReportTitle.AssociateLabelAutoSize = False
        Me.txtReportTitle.AssociateLabelHighlightOnFocus = False
        Me.txtReportTitle.AssociateLabelPadding = 0
        Me.txtReportTitle.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QSSCAPTIONLABEL_POS_LEFT
        Me.txtReportTitle.AssociateLabelText = Nothing
        Me.txtReportTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtReportTitle.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtReportTitle.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtReportTitle.ChangeBackColorOnFocus = True
        Me.txtReportTitle.ContentSpec = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec)
        Me.txtReportTitle.Editable = True
        Me.txtReportTitle.EnforceLowerCase = False
        Me.txtReportTitle.EnforceNormalCase = False
        Me.txtReportTitle.EnforceUpperCase = False
        Me.txtReportTitle.HasAssociateLabel = False
        Me.txtReportTitle.Location = New System.Drawing.Point(231, 107)
        Me.txtReportTitle.MaxLength = 30
        Me.txtReportTitle.MoneyPrecision = 2
        Me.txtReportTitle.Name = "txtReportTitle"
        Me.txtReportTitle.Size = New System.Drawing.Size(264, 20)
        Me.txtReportTitle.StripTabsAndNewlinesFromClipboardText = False
        Me.txtReportTitle.StripTabsFromClipboardText = True
        Me.txtReportTitle.TabIndex = 0
        '
        'Toolbar1
        '
        Me.Toolbar1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbProcess, Me.tsbCancel})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 24)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(624, 31)
        Me.Toolbar1.TabIndex = 11
        '
        'tsbProcess
        '
        Me.tsbProcess.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbProcess.Image = CType(resources.GetObject("tsbProcess.Image"), System.Drawing.Image)
        Me.tsbProcess.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbProcess.Name = "tsbProcess"
        Me.tsbProcess.Size = New System.Drawing.Size(28, 28)
        Me.tsbProcess.Text = "SaveandReturn"
        Me.tsbProcess.ToolTipText = "Save and Return"
        '
        'tsbCancel
        '
        Me.tsbCancel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCancel.Image = CType(resources.GetObject("tsbCancel.Image"), System.Drawing.Image)
        Me.tsbCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCancel.Name = "tsbCancel"
        Me.tsbCancel.Size = New System.Drawing.Size(28, 28)
        Me.tsbCancel.Text = "SaveandReturn"
        Me.tsbCancel.ToolTipText = "Save and Return"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(624, 24)
        Me.MainMenu1.TabIndex = 10
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptionsSendReport, Me.mnuOptionsCancel})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuOptionsSendReport
        '
        Me.mnuOptionsSendReport.Name = "mnuOptionsSendReport"
        Me.mnuOptionsSendReport.ShortcutKeyDisplayString = "Ctrl+S"
        Me.mnuOptionsSendReport.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuOptionsSendReport.Size = New System.Drawing.Size(169, 22)
        Me.mnuOptionsSendReport.Text = "&Submit"
        '
        'mnuOptionsCancel
        '
        Me.mnuOptionsCancel.Name = "mnuOptionsCancel"
        Me.mnuOptionsCancel.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuOptionsCancel.Size = New System.Drawing.Size(169, 22)
        Me.mnuOptionsCancel.Text = "&Cancel/Close"
        '
        'imgMain
        '
        Me.imgMain.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgMain.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgMain.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'cboFormat
        '
        Me.cboFormat.AssociateLabel = Nothing
        Me.cboFormat.AssociateLabelAutoSize = False
        Me.cboFormat.AssociateLabelHighlightOnFocus = False
        Me.cboFormat.AssociateLabelPadding = 0
        Me.cboFormat.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QSSCAPTIONLABEL_POS_LEFT
        Me.cboFormat.AssociateLabelText = Nothing
        Me.cboFormat.BackColor = System.Drawing.Color.White
        Me.cboFormat.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormat.Editable = True
        Me.cboFormat.FormattingEnabled = True
        Me.cboFormat.GrowOnGotFocus = False
        Me.cboFormat.GrowToFit = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs)
        Me.cboFormat.HasAssociateLabel = False
        Me.cboFormat.IsMasterFile = False
        Me.cboFormat.Location = New System.Drawing.Point(231, 160)
        Me.cboFormat.Name = "cboFormat"
        Me.cboFormat.Size = New System.Drawing.Size(251, 21)
        Me.cboFormat.TabIndex = 2
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(160, 110)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(65, 13)
        Me.TeltanorLabel3.TabIndex = 29
        Me.TeltanorLabel3.Text = "Report Title:"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(103, 136)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(122, 13)
        Me.TeltanorLabel1.TabIndex = 30
        Me.TeltanorLabel1.Text = "Select posititons of type:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(151, 163)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(74, 13)
        Me.TeltanorLabel2.TabIndex = 31
        Me.TeltanorLabel2.Text = "Report format:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(163, 190)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(62, 13)
        Me.TeltanorLabel4.TabIndex = 33
        Me.TeltanorLabel4.Text = "Report sort:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'cboSort
        '
        Me.cboSort.AssociateLabel = Nothing
        Me.cboSort.AssociateLabelAutoSize = False
        Me.cboSort.AssociateLabelHighlightOnFocus = False
        Me.cboSort.AssociateLabelPadding = 0
        Me.cboSort.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QSSCAPTIONLABEL_POS_LEFT
        Me.cboSort.AssociateLabelText = Nothing
        Me.cboSort.BackColor = System.Drawing.Color.White
        Me.cboSort.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSort.Editable = True
        Me.cboSort.FormattingEnabled = True
        Me.cboSort.GrowOnGotFocus = False
        Me.cboSort.GrowToFit = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs)
        Me.cboSort.HasAssociateLabel = False
        Me.cboSort.IsMasterFile = False
        Me.cboSort.Location = New System.Drawing.Point(231, 187)
        Me.cboSort.Name = "cboSort"
        Me.cboSort.Size = New System.Drawing.Size(154, 21)
        Me.cboSort.TabIndex = 3
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(193, 82)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel5.TabIndex = 35
        Me.TeltanorLabel5.Text = "Year:"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'cboYear
        '
        Me.cboYear.AssociateLabel = Nothing
        Me.cboYear.AssociateLabelAutoSize = False
        Me.cboYear.AssociateLabelHighlightOnFocus = False
        Me.cboYear.AssociateLabelPadding = 0
        Me.cboYear.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QSSCAPTIONLABEL_POS_LEFT
        Me.cboYear.AssociateLabelText = Nothing
        Me.cboYear.BackColor = System.Drawing.Color.White
        Me.cboYear.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYear.Editable = True
        Me.cboYear.FormattingEnabled = True
        Me.cboYear.GrowOnGotFocus = False
        Me.cboYear.GrowToFit = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs)
        Me.cboYear.HasAssociateLabel = False
        Me.cboYear.IsMasterFile = False
        Me.cboYear.Location = New System.Drawing.Point(231, 79)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(40, 21)
        Me.cboYear.TabIndex = 9
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(15, 217)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(103, 13)
        Me.TeltanorLabel6.TabIndex = 37
        Me.TeltanorLabel6.Text = "Organization Levels:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'txtOrg1
        '
        Me.txtOrg1.AllowNegativeNumbers = False
        Me.txtOrg1.AssociateLabel = Nothing
        Me.txtOrg1.AssociateLabelAutoSize = False
        Me.txtOrg1.AssociateLabelHighlightOnFocus = False
        Me.txtOrg1.AssociateLabelPadding = 0
        Me.txtOrg1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QSSCAPTIONLABEL_POS_LEFT
        Me.txtOrg1.AssociateLabelText = Nothing
        Me.txtOrg1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrg1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrg1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtOrg1.ChangeBackColorOnFocus = True
        Me.txtOrg1.ContentSpec = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec)
        Me.txtOrg1.Editable = True
        Me.txtOrg1.EnforceLowerCase = False
        Me.txtOrg1.EnforceNormalCase = False
        Me.txtOrg1.EnforceUpperCase = False
        Me.txtOrg1.HasAssociateLabel = False
        Me.txtOrg1.Location = New System.Drawing.Point(124, 214)
        Me.txtOrg1.MaxLength = 20
        Me.txtOrg1.MoneyPrecision = 2
        Me.txtOrg1.Name = "txtOrg1"
        Me.txtOrg1.Size = New System.Drawing.Size(148, 20)
        Me.txtOrg1.StripTabsAndNewlinesFromClipboardText = False
        Me.txtOrg1.StripTabsFromClipboardText = True
        Me.txtOrg1.TabIndex = 4
        '
        'txtOrg2
        '
        Me.txtOrg2.AllowNegativeNumbers = False
        Me.txtOrg2.AssociateLabel = Nothing
        Me.txtOrg2.AssociateLabelAutoSize = False
        Me.txtOrg2.AssociateLabelHighlightOnFocus = False
        Me.txtOrg2.AssociateLabelPadding = 0
        Me.txtOrg2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QSSCAPTIONLABEL_POS_LEFT
        Me.txtOrg2.AssociateLabelText = Nothing
        Me.txtOrg2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrg2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrg2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtOrg2.ChangeBackColorOnFocus = True
        Me.txtOrg2.ContentSpec = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec)
        Me.txtOrg2.Editable = True
        Me.txtOrg2.EnforceLowerCase = False
        Me.txtOrg2.EnforceNormalCase = False
        Me.txtOrg2.EnforceUpperCase = False
        Me.txtOrg2.HasAssociateLabel = False
        Me.txtOrg2.Location = New System.Drawing.Point(278, 214)
        Me.txtOrg2.MaxLength = 20
        Me.txtOrg2.MoneyPrecision = 2
        Me.txtOrg2.Name = "txtOrg2"
        Me.txtOrg2.Size = New System.Drawing.Size(148, 20)
        Me.txtOrg2.StripTabsAndNewlinesFromClipboardText = False
        Me.txtOrg2.StripTabsFromClipboardText = True
        Me.txtOrg2.TabIndex = 5
        '
        'txtOrg3
        '
        Me.txtOrg3.AllowNegativeNumbers = False
        Me.txtOrg3.AssociateLabel = Nothing
        Me.txtOrg3.AssociateLabelAutoSize = False
        Me.txtOrg3.AssociateLabelHighlightOnFocus = False
        Me.txtOrg3.AssociateLabelPadding = 0
        Me.txtOrg3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QSSCAPTIONLABEL_POS_LEFT
        Me.txtOrg3.AssociateLabelText = Nothing
        Me.txtOrg3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrg3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrg3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtOrg3.ChangeBackColorOnFocus = True
        Me.txtOrg3.ContentSpec = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec)
        Me.txtOrg3.Editable = True
        Me.txtOrg3.EnforceLowerCase = False
        Me.txtOrg3.EnforceNormalCase = False
        Me.txtOrg3.EnforceUpperCase = False
        Me.txtOrg3.HasAssociateLabel = False
        Me.txtOrg3.Location = New System.Drawing.Point(432, 214)
        Me.txtOrg3.MaxLength = 20
        Me.txtOrg3.MoneyPrecision = 2
        Me.txtOrg3.Name = "txtOrg3"
        Me.txtOrg3.Size = New System.Drawing.Size(148, 20)
        Me.txtOrg3.StripTabsAndNewlinesFromClipboardText = False
        Me.txtOrg3.StripTabsFromClipboardText = True
        Me.txtOrg3.TabIndex = 6
        '
        'dtpAccountDate
        '
        Me.dtpAccountDate.AssociateLabel = Nothing
        Me.dtpAccountDate.AssociateLabelAutoSize = False
        Me.dtpAccountDate.AssociateLabelHighlightOnFocus = False
        Me.dtpAccountDate.AssociateLabelPadding = 0
        Me.dtpAccountDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QSSCAPTIONLABEL_POS_LEFT
        Me.dtpAccountDate.AssociateLabelText = Nothing
        Me.dtpAccountDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpAccountDate.ChangeBackColorOnFocus = True
        Me.dtpAccountDate.CustomFormat = "MM/dd/yyyy"
        Me.dtpAccountDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.QSSON_ERROR_ISBLANK
        Me.dtpAccountDate.DateOnScreen = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.dtpAccountDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.QSSDATETIME_DATEONLY
        Me.dtpAccountDate.Editable = True
        Me.dtpAccountDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAccountDate.HasAssociateLabel = False
        Me.dtpAccountDate.Location = New System.Drawing.Point(231, 266)
        Me.dtpAccountDate.Name = "dtpAccountDate"
        Me.dtpAccountDate.Size = New System.Drawing.Size(84, 20)
        Me.dtpAccountDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.QSSDATEPICKER_EDITABLE
        Me.dtpAccountDate.TabIndex = 8
        Me.dtpAccountDate.TabStop = False
        Me.dtpAccountDate.Value = New Date(2008, 3, 14, 0, 0, 0, 0)
        '
        'TeltanorLabel13
        '
        Me.TeltanorLabel13.AutoSize = True
        Me.TeltanorLabel13.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel13.BorderWidth = 1.3!
        Me.TeltanorLabel13.Location = New System.Drawing.Point(106, 270)
        Me.TeltanorLabel13.Name = "TeltanorLabel13"
        Me.TeltanorLabel13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.Size = New System.Drawing.Size(119, 13)
        Me.TeltanorLabel13.TabIndex = 45
        Me.TeltanorLabel13.Text = "Account selection date:"
        Me.TeltanorLabel13.WillDrawBorder = True
        '
        'dtpPositionDate
        '
        Me.dtpPositionDate.AssociateLabel = Nothing
        Me.dtpPositionDate.AssociateLabelAutoSize = False
        Me.dtpPositionDate.AssociateLabelHighlightOnFocus = False
        Me.dtpPositionDate.AssociateLabelPadding = 0
        Me.dtpPositionDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QSSCAPTIONLABEL_POS_LEFT
        Me.dtpPositionDate.AssociateLabelText = Nothing
        Me.dtpPositionDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpPositionDate.ChangeBackColorOnFocus = True
        Me.dtpPositionDate.CustomFormat = "MM/dd/yyyy"
        Me.dtpPositionDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.QSSON_ERROR_ISBLANK
        Me.dtpPositionDate.DateOnScreen = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.dtpPositionDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.QSSDATETIME_DATEONLY
        Me.dtpPositionDate.Editable = True
        Me.dtpPositionDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPositionDate.HasAssociateLabel = False
        Me.dtpPositionDate.Location = New System.Drawing.Point(231, 240)
        Me.dtpPositionDate.Name = "dtpPositionDate"
        Me.dtpPositionDate.Size = New System.Drawing.Size(84, 20)
        Me.dtpPositionDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.QSSDATEPICKER_EDITABLE
        Me.dtpPositionDate.TabIndex = 7
        Me.dtpPositionDate.TabStop = False
        Me.dtpPositionDate.Value = New Date(2008, 3, 14, 0, 0, 0, 0)
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(109, 244)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(116, 13)
        Me.TeltanorLabel9.TabIndex = 44
        Me.TeltanorLabel9.Text = "Position selection date:"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(277, 295)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(179, 13)
        Me.TeltanorLabel7.TabIndex = 71
        Me.TeltanorLabel7.Text = "0 = None, 1-9 = Mask, L/R = ExtRef"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(150, 295)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(75, 13)
        Me.TeltanorLabel8.TabIndex = 70
        Me.TeltanorLabel8.Text = "SSN Masking:"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'cboSSN
        '
        Me.cboSSN.AssociateLabel = Nothing
        Me.cboSSN.AssociateLabelAutoSize = False
        Me.cboSSN.AssociateLabelHighlightOnFocus = False
        Me.cboSSN.AssociateLabelPadding = 0
        Me.cboSSN.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.QSSCAPTIONLABEL_POS_LEFT
        Me.cboSSN.AssociateLabelText = Nothing
        Me.cboSSN.BackColor = System.Drawing.Color.White
        Me.cboSSN.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSSN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSSN.Editable = True
        Me.cboSSN.FormattingEnabled = True
        Me.cboSSN.GrowOnGotFocus = False
        Me.cboSSN.GrowToFit = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs)
        Me.cboSSN.HasAssociateLabel = False
        Me.cboSSN.IsMasterFile = False
        Me.cboSSN.Location = New System.Drawing.Point(231, 292)
        Me.cboSSN.Name = "cboSSN"
        Me.cboSSN.Size = New System.Drawing.Size(40, 21)
        Me.cboSSN.TabIndex = 69
        '
        'qchkCreateCSV
        '
        Me.qchkCreateCSV.AutoSize = True
        Me.qchkCreateCSV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkCreateCSV.Location = New System.Drawing.Point(142, 319)
        Me.qchkCreateCSV.Name = "qchkCreateCSV"
        Me.qchkCreateCSV.Size = New System.Drawing.Size(103, 17)
        Me.qchkCreateCSV.TabIndex = 72
        Me.qchkCreateCSV.Text = "Create CSV File:"
        Me.qchkCreateCSV.UseVisualStyleBackColor = True
        '
        'frmPositionReport1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 362)
        Me.Controls.Add(Me.qchkCreateCSV)
        Me.Controls.Add(Me.TeltanorLabel7)
        Me.Controls.Add(Me.TeltanorLabel8)
        Me.Controls.Add(Me.cboSSN)
        Me.Controls.Add(Me.dtpAccountDate)
        Me.Controls.Add(Me.TeltanorLabel13)
        Me.Controls.Add(Me.dtpPositionDate)
        Me.Controls.Add(Me.TeltanorLabel9)
        Me.Controls.Add(Me.txtOrg3)
        Me.Controls.Add(Me.txtOrg2)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.txtOrg1)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.cboYear)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.cboSort)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.cboFormat)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.txtReportTitle)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Name = "frmPositionReport1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmPositionReport1"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
