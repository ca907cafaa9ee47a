<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSSNReport
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents imgMain As System.Windows.Forms.ImageList
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents mnuOptionsSendReport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptionsCancel As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSSNReport))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgMain = New System.Windows.Forms.ImageList(Me.components)
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me.tsbDummy = New System.Windows.Forms.ToolStripButton()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsSendReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbReportTitle = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qlSortOption = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qddSortOption = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qlModel = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qddSSYear = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qlSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qddSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qtbMODEL = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.Toolbar1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgMain
        '
        Me.imgMain.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgMain.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgMain.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Toolbar1
        '
        Me.Toolbar1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbDummy})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 24)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(500, 25)
        Me.Toolbar1.TabIndex = 12
        '
        'tsbDummy
        '
        Me.tsbDummy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDummy.Image = CType(resources.GetObject("tsbDummy.Image"), System.Drawing.Image)
        Me.tsbDummy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDummy.Name = "tsbDummy"
        Me.tsbDummy.Size = New System.Drawing.Size(28, 22)
        Me.tsbDummy.Visible = False
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(500, 24)
        Me.MainMenu1.TabIndex = 11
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
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TeltanorLabel1.Location = New System.Drawing.Point(41, 93)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(76, 12)
        Me.TeltanorLabel1.TabIndex = 0
        Me.TeltanorLabel1.Text = "Report Title"
        Me.TeltanorLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'qtbReportTitle
        '
        Me.qtbReportTitle.AllowNegativeNumbers = False
        Me.qtbReportTitle.AssociateLabel = Nothing
        Me.qtbReportTitle.AssociateLabelAutoSize = False
        Me.qtbReportTitle.AssociateLabelHighlightOnFocus = False
        Me.qtbReportTitle.AssociateLabelPadding = 0
        Me.qtbReportTitle.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtbReportTitle.AssociateLabelText = Nothing
        Me.qtbReportTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbReportTitle.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbReportTitle.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbReportTitle.ChangeBackColorOnFocus = True
        Me.qtbReportTitle.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AllowAll
        Me.qtbReportTitle.Editable = True
        Me.qtbReportTitle.EnforceLowerCase = False
        Me.qtbReportTitle.EnforceNormalCase = False
        Me.qtbReportTitle.EnforceUpperCase = False
        Me.qtbReportTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.qtbReportTitle.HasAssociateLabel = False
        Me.qtbReportTitle.Location = New System.Drawing.Point(119, 90)
        Me.qtbReportTitle.MaxLength = 30
        Me.qtbReportTitle.MoneyPrecision = 2
        Me.qtbReportTitle.Name = "qtbReportTitle"
        Me.qtbReportTitle.Size = New System.Drawing.Size(342, 20)
        Me.qtbReportTitle.TabIndex = 1
        '
        'qlSortOption
        '
        Me.qlSortOption.BorderColor = System.Drawing.Color.Blue
        Me.qlSortOption.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlSortOption.BorderWidth = 1.3!
        Me.qlSortOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.qlSortOption.Location = New System.Drawing.Point(39, 163)
        Me.qlSortOption.Name = "qlSortOption"
        Me.qlSortOption.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlSortOption.Size = New System.Drawing.Size(78, 15)
        Me.qlSortOption.TabIndex = 4
        Me.qlSortOption.Text = "Sort Option"
        Me.qlSortOption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlSortOption.WillDrawBorder = True
        '
        'qddSortOption
        '
        Me.qddSortOption.AssociateLabel = Nothing
        Me.qddSortOption.AssociateLabelAutoSize = False
        Me.qddSortOption.AssociateLabelHighlightOnFocus = False
        Me.qddSortOption.AssociateLabelPadding = 0
        Me.qddSortOption.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qddSortOption.AssociateLabelText = Nothing
        Me.qddSortOption.BackColor = System.Drawing.Color.White
        Me.qddSortOption.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddSortOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddSortOption.Editable = True
        Me.qddSortOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.qddSortOption.FormattingEnabled = True
        Me.qddSortOption.GrowOnGotFocus = False
        Me.qddSortOption.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qddSortOption.HasAssociateLabel = False
        Me.qddSortOption.IsMasterFile = False
        Me.qddSortOption.Location = New System.Drawing.Point(119, 160)
        Me.qddSortOption.Name = "qddSortOption"
        Me.qddSortOption.Size = New System.Drawing.Size(90, 21)
        Me.qddSortOption.TabIndex = 5
        '
        'qlModel
        '
        Me.qlModel.BorderColor = System.Drawing.Color.Blue
        Me.qlModel.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlModel.BorderWidth = 1.3!
        Me.qlModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.qlModel.Location = New System.Drawing.Point(1, 233)
        Me.qlModel.Name = "qlModel"
        Me.qlModel.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlModel.Size = New System.Drawing.Size(116, 15)
        Me.qlModel.TabIndex = 9
        Me.qlModel.Text = "Model"
        Me.qlModel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlModel.WillDrawBorder = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TeltanorLabel2.Location = New System.Drawing.Point(55, 128)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(59, 13)
        Me.TeltanorLabel2.TabIndex = 2
        Me.TeltanorLabel2.Text = "Fiscal Year"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'qddSSYear
        '
        Me.qddSSYear.AssociateLabel = Nothing
        Me.qddSSYear.AssociateLabelAutoSize = False
        Me.qddSSYear.AssociateLabelHighlightOnFocus = False
        Me.qddSSYear.AssociateLabelPadding = 0
        Me.qddSSYear.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qddSSYear.AssociateLabelText = Nothing
        Me.qddSSYear.BackColor = System.Drawing.Color.White
        Me.qddSSYear.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddSSYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddSSYear.Editable = True
        Me.qddSSYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.qddSSYear.FormattingEnabled = True
        Me.qddSSYear.GrowOnGotFocus = False
        Me.qddSSYear.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qddSSYear.HasAssociateLabel = False
        Me.qddSSYear.IsMasterFile = False
        Me.qddSSYear.Location = New System.Drawing.Point(120, 125)
        Me.qddSSYear.Name = "qddSSYear"
        Me.qddSSYear.Size = New System.Drawing.Size(55, 21)
        Me.qddSSYear.TabIndex = 3
        '
        'qlSiblings
        '
        Me.qlSiblings.BorderColor = System.Drawing.Color.Blue
        Me.qlSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlSiblings.BorderWidth = 1.3!
        Me.qlSiblings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.qlSiblings.Location = New System.Drawing.Point(4, 198)
        Me.qlSiblings.Name = "qlSiblings"
        Me.qlSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlSiblings.Size = New System.Drawing.Size(113, 15)
        Me.qlSiblings.TabIndex = 6
        Me.qlSiblings.Text = "Schedules"
        Me.qlSiblings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlSiblings.WillDrawBorder = True
        '
        'qddSiblings
        '
        Me.qddSiblings.AssociateLabel = Nothing
        Me.qddSiblings.AssociateLabelAutoSize = False
        Me.qddSiblings.AssociateLabelHighlightOnFocus = False
        Me.qddSiblings.AssociateLabelPadding = 0
        Me.qddSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qddSiblings.AssociateLabelText = Nothing
        Me.qddSiblings.BackColor = System.Drawing.Color.White
        Me.qddSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddSiblings.Editable = True
        Me.qddSiblings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.qddSiblings.FormattingEnabled = True
        Me.qddSiblings.GrowOnGotFocus = False
        Me.qddSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qddSiblings.HasAssociateLabel = False
        Me.qddSiblings.IsMasterFile = False
        Me.qddSiblings.Location = New System.Drawing.Point(120, 195)
        Me.qddSiblings.MaxLength = 60
        Me.qddSiblings.Name = "qddSiblings"
        Me.qddSiblings.Size = New System.Drawing.Size(341, 21)
        Me.qddSiblings.Sorted = True
        Me.qddSiblings.TabIndex = 7
        '
        'qtbMODEL
        '
        Me.qtbMODEL.AllowNegativeNumbers = False
        Me.qtbMODEL.AssociateLabel = Nothing
        Me.qtbMODEL.AssociateLabelAutoSize = False
        Me.qtbMODEL.AssociateLabelHighlightOnFocus = False
        Me.qtbMODEL.AssociateLabelPadding = 0
        Me.qtbMODEL.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtbMODEL.AssociateLabelText = Nothing
        Me.qtbMODEL.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbMODEL.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbMODEL.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbMODEL.ChangeBackColorOnFocus = True
        Me.qtbMODEL.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AllowAll
        Me.qtbMODEL.Editable = True
        Me.qtbMODEL.EnforceLowerCase = False
        Me.qtbMODEL.EnforceNormalCase = False
        Me.qtbMODEL.EnforceUpperCase = False
        Me.qtbMODEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.qtbMODEL.HasAssociateLabel = False
        Me.qtbMODEL.Location = New System.Drawing.Point(120, 230)
        Me.qtbMODEL.MaxLength = 2
        Me.qtbMODEL.MoneyPrecision = 2
        Me.qtbMODEL.Name = "qtbMODEL"
        Me.qtbMODEL.Size = New System.Drawing.Size(30, 20)
        Me.qtbMODEL.TabIndex = 10
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TeltanorLabel4.Location = New System.Drawing.Point(1, 213)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(116, 15)
        Me.TeltanorLabel4.TabIndex = 8
        Me.TeltanorLabel4.Text = "(Leave Blank for All)"
        Me.TeltanorLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TeltanorLabel3.Location = New System.Drawing.Point(1, 248)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(116, 15)
        Me.TeltanorLabel3.TabIndex = 11
        Me.TeltanorLabel3.Text = "(Leave Blank for All)"
        Me.TeltanorLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'frmSSNReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(500, 308)
        Me.Controls.Add(Me.qddSSYear)
        Me.Controls.Add(Me.qlSiblings)
        Me.Controls.Add(Me.qddSiblings)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.qlModel)
        Me.Controls.Add(Me.qddSortOption)
        Me.Controls.Add(Me.qlSortOption)
        Me.Controls.Add(Me.qtbMODEL)
        Me.Controls.Add(Me.qtbReportTitle)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(200, 200)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSSNReport"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtbReportTitle As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qlSortOption As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qddSortOption As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qlModel As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qddSSYear As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qlSiblings As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qddSiblings As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qtbMODEL As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents tsbDummy As ToolStripButton
#End Region
End Class
