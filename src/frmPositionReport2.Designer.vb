<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPositionReport2
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPositionReport2))
        Me.txtOrg3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtOrg2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboYear = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.cboSort = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtOrg1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtReportTitle = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.tsbCancel = New System.Windows.Forms.ToolStripButton()
        Me.tsbProcess = New System.Windows.Forms.ToolStripButton()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsSendReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.imgMain = New System.Windows.Forms.ImageList(Me.components)
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cboSSN = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.Toolbar1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtOrg3
        '
        Me.txtOrg3.AllowNegativeNumbers = False
        Me.txtOrg3.AssociateLabel = Nothing
        Me.txtOrg3.AssociateLabelAutoSize = False
        Me.txtOrg3.AssociateLabelHighlightOnFocus = False
        Me.txtOrg3.AssociateLabelPadding = 0
        Me.txtOrg3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtOrg3.AssociateLabelText = Nothing
        Me.txtOrg3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrg3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrg3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtOrg3.ChangeBackColorOnFocus = True
        Me.txtOrg3.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
        Me.txtOrg3.Editable = True
        Me.txtOrg3.EnforceLowerCase = False
        Me.txtOrg3.EnforceNormalCase = False
        Me.txtOrg3.EnforceUpperCase = False
        Me.txtOrg3.HasAssociateLabel = False
        Me.txtOrg3.Location = New System.Drawing.Point(440, 165)
        Me.txtOrg3.MaxLength = 20
        Me.txtOrg3.MoneyPrecision = 2
        Me.txtOrg3.Name = "txtOrg3"
        Me.txtOrg3.Size = New System.Drawing.Size(148, 20)
        Me.txtOrg3.TabIndex = 4
        '
        'txtOrg2
        '
        Me.txtOrg2.AllowNegativeNumbers = False
        Me.txtOrg2.AssociateLabel = Nothing
        Me.txtOrg2.AssociateLabelAutoSize = False
        Me.txtOrg2.AssociateLabelHighlightOnFocus = False
        Me.txtOrg2.AssociateLabelPadding = 0
        Me.txtOrg2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtOrg2.AssociateLabelText = Nothing
        Me.txtOrg2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrg2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrg2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtOrg2.ChangeBackColorOnFocus = True
        Me.txtOrg2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
        Me.txtOrg2.Editable = True
        Me.txtOrg2.EnforceLowerCase = False
        Me.txtOrg2.EnforceNormalCase = False
        Me.txtOrg2.EnforceUpperCase = False
        Me.txtOrg2.HasAssociateLabel = False
        Me.txtOrg2.Location = New System.Drawing.Point(286, 165)
        Me.txtOrg2.MaxLength = 20
        Me.txtOrg2.MoneyPrecision = 2
        Me.txtOrg2.Name = "txtOrg2"
        Me.txtOrg2.Size = New System.Drawing.Size(148, 20)
        Me.txtOrg2.TabIndex = 3
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(80, 87)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(154, 13)
        Me.TeltanorLabel5.TabIndex = 62
        Me.TeltanorLabel5.Text = "Year:"
        Me.TeltanorLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'cboYear
        '
        Me.cboYear.AssociateLabel = Nothing
        Me.cboYear.AssociateLabelAutoSize = False
        Me.cboYear.AssociateLabelHighlightOnFocus = False
        Me.cboYear.AssociateLabelPadding = 0
        Me.cboYear.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboYear.AssociateLabelText = Nothing
        Me.cboYear.BackColor = System.Drawing.Color.White
        Me.cboYear.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYear.Editable = True
        Me.cboYear.FormattingEnabled = True
        Me.cboYear.GrowOnGotFocus = False
        Me.cboYear.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboYear.HasAssociateLabel = False
        Me.cboYear.IsMasterFile = False
        Me.cboYear.Location = New System.Drawing.Point(239, 84)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(40, 21)
        Me.cboYear.TabIndex = 5
        '
        'cboSort
        '
        Me.cboSort.AssociateLabel = Nothing
        Me.cboSort.AssociateLabelAutoSize = False
        Me.cboSort.AssociateLabelHighlightOnFocus = False
        Me.cboSort.AssociateLabelPadding = 0
        Me.cboSort.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboSort.AssociateLabelText = Nothing
        Me.cboSort.BackColor = System.Drawing.Color.White
        Me.cboSort.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSort.Editable = True
        Me.cboSort.FormattingEnabled = True
        Me.cboSort.GrowOnGotFocus = False
        Me.cboSort.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboSort.HasAssociateLabel = False
        Me.cboSort.IsMasterFile = False
        Me.cboSort.Location = New System.Drawing.Point(239, 138)
        Me.cboSort.Name = "cboSort"
        Me.cboSort.Size = New System.Drawing.Size(154, 21)
        Me.cboSort.TabIndex = 1
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(23, 168)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(103, 13)
        Me.TeltanorLabel6.TabIndex = 63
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
        Me.txtOrg1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtOrg1.AssociateLabelText = Nothing
        Me.txtOrg1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrg1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrg1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtOrg1.ChangeBackColorOnFocus = True
        Me.txtOrg1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
        Me.txtOrg1.Editable = True
        Me.txtOrg1.EnforceLowerCase = False
        Me.txtOrg1.EnforceNormalCase = False
        Me.txtOrg1.EnforceUpperCase = False
        Me.txtOrg1.HasAssociateLabel = False
        Me.txtOrg1.Location = New System.Drawing.Point(132, 165)
        Me.txtOrg1.MaxLength = 20
        Me.txtOrg1.MoneyPrecision = 2
        Me.txtOrg1.Name = "txtOrg1"
        Me.txtOrg1.Size = New System.Drawing.Size(148, 20)
        Me.txtOrg1.TabIndex = 2
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(80, 141)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(154, 13)
        Me.TeltanorLabel4.TabIndex = 61
        Me.TeltanorLabel4.Text = "Sort Option:"
        Me.TeltanorLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'txtReportTitle
        '
        Me.txtReportTitle.AllowNegativeNumbers = False
        Me.txtReportTitle.AssociateLabel = Nothing
        Me.txtReportTitle.AssociateLabelAutoSize = False
        Me.txtReportTitle.AssociateLabelHighlightOnFocus = False
        Me.txtReportTitle.AssociateLabelPadding = 0
        Me.txtReportTitle.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtReportTitle.AssociateLabelText = Nothing
        Me.txtReportTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtReportTitle.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtReportTitle.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtReportTitle.ChangeBackColorOnFocus = True
        Me.txtReportTitle.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
        Me.txtReportTitle.Editable = True
        Me.txtReportTitle.EnforceLowerCase = False
        Me.txtReportTitle.EnforceNormalCase = False
        Me.txtReportTitle.EnforceUpperCase = False
        Me.txtReportTitle.HasAssociateLabel = False
        Me.txtReportTitle.Location = New System.Drawing.Point(239, 112)
        Me.txtReportTitle.MaxLength = 30
        Me.txtReportTitle.MoneyPrecision = 2
        Me.txtReportTitle.Name = "txtReportTitle"
        Me.txtReportTitle.Size = New System.Drawing.Size(264, 20)
        Me.txtReportTitle.TabIndex = 0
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
        'Toolbar1
        '
        Me.Toolbar1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbProcess, Me.tsbCancel})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 24)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(624, 31)
        Me.Toolbar1.TabIndex = 57
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(624, 24)
        Me.MainMenu1.TabIndex = 56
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
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(80, 115)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(154, 13)
        Me.TeltanorLabel3.TabIndex = 58
        Me.TeltanorLabel3.Text = "Report Title:"
        Me.TeltanorLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'imgMain
        '
        Me.imgMain.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgMain.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgMain.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(285, 194)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(179, 13)
        Me.TeltanorLabel7.TabIndex = 71
        Me.TeltanorLabel7.Text = "0 = None, 1-9 = Mask, L/R = ExtRef"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(158, 194)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(75, 13)
        Me.TeltanorLabel1.TabIndex = 70
        Me.TeltanorLabel1.Text = "SSN Masking:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'cboSSN
        '
        Me.cboSSN.AssociateLabel = Nothing
        Me.cboSSN.AssociateLabelAutoSize = False
        Me.cboSSN.AssociateLabelHighlightOnFocus = False
        Me.cboSSN.AssociateLabelPadding = 0
        Me.cboSSN.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboSSN.AssociateLabelText = Nothing
        Me.cboSSN.BackColor = System.Drawing.Color.White
        Me.cboSSN.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSSN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSSN.Editable = True
        Me.cboSSN.FormattingEnabled = True
        Me.cboSSN.GrowOnGotFocus = False
        Me.cboSSN.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboSSN.HasAssociateLabel = False
        Me.cboSSN.IsMasterFile = False
        Me.cboSSN.Location = New System.Drawing.Point(239, 191)
        Me.cboSSN.Name = "cboSSN"
        Me.cboSSN.Size = New System.Drawing.Size(40, 21)
        Me.cboSSN.TabIndex = 69
        '
        'frmPositionReport2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 251)
        Me.Controls.Add(Me.TeltanorLabel7)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.cboSSN)
        Me.Controls.Add(Me.txtOrg3)
        Me.Controls.Add(Me.txtOrg2)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.cboYear)
        Me.Controls.Add(Me.cboSort)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.txtOrg1)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.txtReportTitle)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Name = "frmPositionReport2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmPositionReport2"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtOrg3 As TELTANORSystem.GUI.Controls.TELTANORTextBox
	Friend WithEvents txtOrg2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
	Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
	Friend WithEvents cboYear As TELTANORSystem.GUI.Controls.TELTANORComboBox
	Friend WithEvents cboSort As TELTANORSystem.GUI.Controls.TELTANORComboBox
	Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
	Friend WithEvents txtOrg1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
	Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
	Friend WithEvents txtReportTitle As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents tsbCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbProcess As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar1 As ToolStrip
    Public WithEvents MainMenu1 As MenuStrip
    Public WithEvents mnuOptions As ToolStripMenuItem
    Public WithEvents mnuOptionsSendReport As ToolStripMenuItem
    Public WithEvents mnuOptionsCancel As ToolStripMenuItem
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
	Public WithEvents imgMain As ImageList
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboSSN As TELTANORSystem.GUI.Controls.TELTANORComboBox
#End Region
End Class
