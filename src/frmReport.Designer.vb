<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReport
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(Disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReport))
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
        Me.qlCustomList1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qddCustomList1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qlCustomList2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qddCustomList2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbFY = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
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
        Me.Toolbar1.TabIndex = 1
        '
        'tsbDummy
        '
        Me.tsbDummy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDummy.Image = CType(resources.GetObject("tsbDummy.Image"), System.Drawing.Image)
        Me.tsbDummy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDummy.Name = "tsbDummy"
        Me.tsbDummy.Size = New System.Drawing.Size(28, 28)
        Me.tsbDummy.ToolTipText = " "
        Me.tsbDummy.Visible = False
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(500, 24)
        Me.MainMenu1.TabIndex = 0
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
        Me.mnuOptionsSendReport.Size = New System.Drawing.Size(178, 22)
        Me.mnuOptionsSendReport.Text = "&Submit"
        '
        'mnuOptionsCancel
        '
        Me.mnuOptionsCancel.Name = "mnuOptionsCancel"
        Me.mnuOptionsCancel.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuOptionsCancel.Size = New System.Drawing.Size(178, 22)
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
        Me.TeltanorLabel1.Size = New System.Drawing.Size(76, 13)
        Me.TeltanorLabel1.TabIndex = 2
        Me.TeltanorLabel1.Text = "Report Title :"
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
        Me.qtbReportTitle.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LabelBefore
        Me.qtbReportTitle.AssociateLabelText = Nothing
        Me.qtbReportTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbReportTitle.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbReportTitle.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbReportTitle.ChangeBackColorOnFocus = True
        Me.qtbReportTitle.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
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
        Me.qtbReportTitle.TabIndex = 3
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
        Me.qlSortOption.Size = New System.Drawing.Size(78, 16)
        Me.qlSortOption.TabIndex = 4
        Me.qlSortOption.Text = "Sort Option :"
        Me.qlSortOption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlSortOption.WillDrawBorder = True
        '
        'qddSortOption
        '
        Me.qddSortOption.AssociateLabel = Nothing
        Me.qddSortOption.AssociateLabelAutoSize = False
        Me.qddSortOption.AssociateLabelHighlightOnFocus = False
        Me.qddSortOption.AssociateLabelPadding = 0
        Me.qddSortOption.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LabelBefore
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
        'qlCustomList1
        '
        Me.qlCustomList1.BorderColor = System.Drawing.Color.Blue
        Me.qlCustomList1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlCustomList1.BorderWidth = 1.3!
        Me.qlCustomList1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.qlCustomList1.Location = New System.Drawing.Point(1, 198)
        Me.qlCustomList1.Name = "qlCustomList1"
        Me.qlCustomList1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlCustomList1.Size = New System.Drawing.Size(116, 16)
        Me.qlCustomList1.TabIndex = 6
        Me.qlCustomList1.Text = "Custom List 1:"
        Me.qlCustomList1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlCustomList1.Visible = False
        Me.qlCustomList1.WillDrawBorder = True
        '
        'qddCustomList1
        '
        Me.qddCustomList1.AssociateLabel = Nothing
        Me.qddCustomList1.AssociateLabelAutoSize = False
        Me.qddCustomList1.AssociateLabelHighlightOnFocus = False
        Me.qddCustomList1.AssociateLabelPadding = 0
        Me.qddCustomList1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LabelBefore
        Me.qddCustomList1.AssociateLabelText = Nothing
        Me.qddCustomList1.BackColor = System.Drawing.Color.White
        Me.qddCustomList1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddCustomList1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddCustomList1.Editable = True
        Me.qddCustomList1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.qddCustomList1.FormattingEnabled = True
        Me.qddCustomList1.GrowOnGotFocus = False
        Me.qddCustomList1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qddCustomList1.HasAssociateLabel = False
        Me.qddCustomList1.IsMasterFile = False
        Me.qddCustomList1.Location = New System.Drawing.Point(119, 195)
        Me.qddCustomList1.Name = "qddCustomList1"
        Me.qddCustomList1.Size = New System.Drawing.Size(342, 21)
        Me.qddCustomList1.TabIndex = 7
        Me.qddCustomList1.Visible = False
        '
        'qlCustomList2
        '
        Me.qlCustomList2.BorderColor = System.Drawing.Color.Blue
        Me.qlCustomList2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlCustomList2.BorderWidth = 1.3!
        Me.qlCustomList2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.qlCustomList2.Location = New System.Drawing.Point(1, 233)
        Me.qlCustomList2.Name = "qlCustomList2"
        Me.qlCustomList2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlCustomList2.Size = New System.Drawing.Size(116, 16)
        Me.qlCustomList2.TabIndex = 8
        Me.qlCustomList2.Text = "Custom List 2:"
        Me.qlCustomList2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlCustomList2.Visible = False
        Me.qlCustomList2.WillDrawBorder = True
        '
        'qddCustomList2
        '
        Me.qddCustomList2.AssociateLabel = Nothing
        Me.qddCustomList2.AssociateLabelAutoSize = False
        Me.qddCustomList2.AssociateLabelHighlightOnFocus = False
        Me.qddCustomList2.AssociateLabelPadding = 0
        Me.qddCustomList2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LabelBefore
        Me.qddCustomList2.AssociateLabelText = Nothing
        Me.qddCustomList2.BackColor = System.Drawing.Color.White
        Me.qddCustomList2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddCustomList2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddCustomList2.Editable = True
        Me.qddCustomList2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.qddCustomList2.FormattingEnabled = True
        Me.qddCustomList2.GrowOnGotFocus = False
        Me.qddCustomList2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qddCustomList2.HasAssociateLabel = False
        Me.qddCustomList2.IsMasterFile = False
        Me.qddCustomList2.Location = New System.Drawing.Point(119, 230)
        Me.qddCustomList2.Name = "qddCustomList2"
        Me.qddCustomList2.Size = New System.Drawing.Size(342, 21)
        Me.qddCustomList2.TabIndex = 9
        Me.qddCustomList2.Visible = False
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
        Me.TeltanorLabel2.TabIndex = 10
        Me.TeltanorLabel2.Text = "Fiscal Year"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'qtbFY
        '
        Me.qtbFY.AllowNegativeNumbers = False
        Me.qtbFY.AssociateLabel = Nothing
        Me.qtbFY.AssociateLabelAutoSize = False
        Me.qtbFY.AssociateLabelHighlightOnFocus = False
        Me.qtbFY.AssociateLabelPadding = 0
        Me.qtbFY.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LabelBefore
        Me.qtbFY.AssociateLabelText = Nothing
        Me.qtbFY.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbFY.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbFY.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbFY.ChangeBackColorOnFocus = True
        Me.qtbFY.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Any
        Me.qtbFY.Editable = True
        Me.qtbFY.EnforceLowerCase = False
        Me.qtbFY.EnforceNormalCase = False
        Me.qtbFY.EnforceUpperCase = False
        Me.qtbFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.qtbFY.HasAssociateLabel = False
        Me.qtbFY.Location = New System.Drawing.Point(119, 125)
        Me.qtbFY.MaxLength = 2
        Me.qtbFY.MoneyPrecision = 2
        Me.qtbFY.Name = "qtbFY"
        Me.qtbFY.Size = New System.Drawing.Size(31, 20)
        Me.qtbFY.TabIndex = 11
        '
        'frmReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(500, 292)
        Me.Controls.Add(Me.qtbFY)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.qddCustomList2)
        Me.Controls.Add(Me.qlCustomList2)
        Me.Controls.Add(Me.qddCustomList1)
        Me.Controls.Add(Me.qlCustomList1)
        Me.Controls.Add(Me.qddSortOption)
        Me.Controls.Add(Me.qlSortOption)
        Me.Controls.Add(Me.qtbReportTitle)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReport"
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
    Friend WithEvents qlCustomList1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qddCustomList1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qlCustomList2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qddCustomList2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtbFY As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents tsbDummy As System.Windows.Forms.ToolStripButton
#End Region
End Class
