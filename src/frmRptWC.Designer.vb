<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRptWC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRptWC))
        Me.cboYear = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsSendReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptionsCancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me.tsbProcess = New System.Windows.Forms.ToolStripButton()
        Me.tsbCancel = New System.Windows.Forms.ToolStripButton()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.imgMain = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtReportTitle = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtWorkCal1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtWorkCal2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtWorkCal3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtWorkCal4 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtWorkCal5 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtWorkCal6 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtWorkCal7 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtWorkCal8 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtWorkCal9 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtWorkCal10 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.Toolbar1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboYear
        '
        Me.cboYear.AssociateLabel = Nothing
        Me.cboYear.AssociateLabelAutoSize = False
        Me.cboYear.AssociateLabelHighlightOnFocus = False
        Me.cboYear.AssociateLabelPadding = 0
        Me.cboYear.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.VAlignMiddleLeft
        Me.cboYear.AssociateLabelText = Nothing
        Me.cboYear.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboYear.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboYear.BackColor = System.Drawing.Color.White
        Me.cboYear.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYear.Editable = True
        Me.cboYear.FormattingEnabled = True
        Me.cboYear.GrowOnGotFocus = False
        Me.cboYear.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboYear.HasAssociateLabel = False
        Me.cboYear.IsMasterFile = False
        Me.cboYear.Location = New System.Drawing.Point(198, 132)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(40, 21)
        Me.cboYear.TabIndex = 80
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
        'Toolbar1
        '
        Me.Toolbar1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbProcess, Me.tsbCancel})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 24)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(561, 31)
        Me.Toolbar1.TabIndex = 74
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
        Me.MainMenu1.Size = New System.Drawing.Size(561, 24)
        Me.MainMenu1.TabIndex = 73
        '
        'imgMain
        '
        Me.imgMain.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgMain.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgMain.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'txtReportTitle
        '
        Me.txtReportTitle.AllowNegativeNumbers = False
        Me.txtReportTitle.AssociateLabel = Nothing
        Me.txtReportTitle.AssociateLabelAutoSize = False
        Me.txtReportTitle.AssociateLabelHighlightOnFocus = False
        Me.txtReportTitle.AssociateLabelPadding = 0
        Me.txtReportTitle.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.VAlignMiddleLeft
        Me.txtReportTitle.AssociateLabelText = Nothing
        Me.txtReportTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtReportTitle.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtReportTitle.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtReportTitle.ChangeBackColorOnFocus = True
        Me.txtReportTitle.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.txtReportTitle.Editable = True
        Me.txtReportTitle.EnforceLowerCase = False
        Me.txtReportTitle.EnforceNormalCase = False
        Me.txtReportTitle.EnforceUpperCase = False
        Me.txtReportTitle.HasAssociateLabel = False
        Me.txtReportTitle.Location = New System.Drawing.Point(198, 106)
        Me.txtReportTitle.MaxLength = 30
        Me.txtReportTitle.MoneyPrecision = 2
        Me.txtReportTitle.Name = "txtReportTitle"
        Me.txtReportTitle.Size = New System.Drawing.Size(264, 20)
        Me.txtReportTitle.StripTabsAndNewlinesFromClipboardText = False
        Me.txtReportTitle.StripTabsFromClipboardText = True
        Me.txtReportTitle.TabIndex = 82
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(127, 109)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(65, 13)
        Me.TeltanorLabel1.TabIndex = 84
        Me.TeltanorLabel1.Text = "Report Title:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(142, 135)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(50, 13)
        Me.TeltanorLabel2.TabIndex = 85
        Me.TeltanorLabel2.Text = "For Year:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(78, 162)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(114, 13)
        Me.TeltanorLabel3.TabIndex = 87
        Me.TeltanorLabel3.Text = "Select Work Calendar:"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'txtWorkCal1
        '
        Me.txtWorkCal1.AllowNegativeNumbers = False
        Me.txtWorkCal1.AssociateLabel = Nothing
        Me.txtWorkCal1.AssociateLabelAutoSize = False
        Me.txtWorkCal1.AssociateLabelHighlightOnFocus = False
        Me.txtWorkCal1.AssociateLabelPadding = 0
        Me.txtWorkCal1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.VAlignMiddleLeft
        Me.txtWorkCal1.AssociateLabelText = Nothing
        Me.txtWorkCal1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtWorkCal1.ChangeBackColorOnFocus = True
        Me.txtWorkCal1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtWorkCal1.Editable = True
        Me.txtWorkCal1.EnforceLowerCase = False
        Me.txtWorkCal1.EnforceNormalCase = False
        Me.txtWorkCal1.EnforceUpperCase = False
        Me.txtWorkCal1.HasAssociateLabel = False
        Me.txtWorkCal1.Location = New System.Drawing.Point(198, 159)
        Me.txtWorkCal1.MaxLength = 4
        Me.txtWorkCal1.MoneyPrecision = 2
        Me.txtWorkCal1.Name = "txtWorkCal1"
        Me.txtWorkCal1.Size = New System.Drawing.Size(52, 20)
        Me.txtWorkCal1.StripTabsAndNewlinesFromClipboardText = False
        Me.txtWorkCal1.StripTabsFromClipboardText = True
        Me.txtWorkCal1.TabIndex = 88
        '
        'txtWorkCal2
        '
        Me.txtWorkCal2.AcceptsReturn = True
        Me.txtWorkCal2.AllowNegativeNumbers = False
        Me.txtWorkCal2.AssociateLabel = Nothing
        Me.txtWorkCal2.AssociateLabelAutoSize = False
        Me.txtWorkCal2.AssociateLabelHighlightOnFocus = False
        Me.txtWorkCal2.AssociateLabelPadding = 0
        Me.txtWorkCal2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.VAlignMiddleLeft
        Me.txtWorkCal2.AssociateLabelText = Nothing
        Me.txtWorkCal2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtWorkCal2.ChangeBackColorOnFocus = True
        Me.txtWorkCal2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtWorkCal2.Editable = True
        Me.txtWorkCal2.EnforceLowerCase = False
        Me.txtWorkCal2.EnforceNormalCase = False
        Me.txtWorkCal2.EnforceUpperCase = False
        Me.txtWorkCal2.HasAssociateLabel = False
        Me.txtWorkCal2.Location = New System.Drawing.Point(256, 159)
        Me.txtWorkCal2.MaxLength = 4
        Me.txtWorkCal2.MoneyPrecision = 2
        Me.txtWorkCal2.Name = "txtWorkCal2"
        Me.txtWorkCal2.Size = New System.Drawing.Size(52, 20)
        Me.txtWorkCal2.StripTabsAndNewlinesFromClipboardText = False
        Me.txtWorkCal2.StripTabsFromClipboardText = True
        Me.txtWorkCal2.TabIndex = 89
        '
        'txtWorkCal3
        '
        Me.txtWorkCal3.AllowNegativeNumbers = False
        Me.txtWorkCal3.AssociateLabel = Nothing
        Me.txtWorkCal3.AssociateLabelAutoSize = False
        Me.txtWorkCal3.AssociateLabelHighlightOnFocus = False
        Me.txtWorkCal3.AssociateLabelPadding = 0
        Me.txtWorkCal3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.VAlignMiddleLeft
        Me.txtWorkCal3.AssociateLabelText = Nothing
        Me.txtWorkCal3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtWorkCal3.ChangeBackColorOnFocus = True
        Me.txtWorkCal3.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtWorkCal3.Editable = True
        Me.txtWorkCal3.EnforceLowerCase = False
        Me.txtWorkCal3.EnforceNormalCase = False
        Me.txtWorkCal3.EnforceUpperCase = False
        Me.txtWorkCal3.HasAssociateLabel = False
        Me.txtWorkCal3.Location = New System.Drawing.Point(314, 159)
        Me.txtWorkCal3.MaxLength = 4
        Me.txtWorkCal3.MoneyPrecision = 2
        Me.txtWorkCal3.Name = "txtWorkCal3"
        Me.txtWorkCal3.Size = New System.Drawing.Size(52, 20)
        Me.txtWorkCal3.StripTabsAndNewlinesFromClipboardText = False
        Me.txtWorkCal3.StripTabsFromClipboardText = True
        Me.txtWorkCal3.TabIndex = 90
        '
        'txtWorkCal4
        '
        Me.txtWorkCal4.AllowNegativeNumbers = False
        Me.txtWorkCal4.AssociateLabel = Nothing
        Me.txtWorkCal4.AssociateLabelAutoSize = False
        Me.txtWorkCal4.AssociateLabelHighlightOnFocus = False
        Me.txtWorkCal4.AssociateLabelPadding = 0
        Me.txtWorkCal4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.VAlignMiddleLeft
        Me.txtWorkCal4.AssociateLabelText = Nothing
        Me.txtWorkCal4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtWorkCal4.ChangeBackColorOnFocus = True
        Me.txtWorkCal4.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtWorkCal4.Editable = True
        Me.txtWorkCal4.EnforceLowerCase = False
        Me.txtWorkCal4.EnforceNormalCase = False
        Me.txtWorkCal4.EnforceUpperCase = False
        Me.txtWorkCal4.HasAssociateLabel = False
        Me.txtWorkCal4.Location = New System.Drawing.Point(372, 159)
        Me.txtWorkCal4.MaxLength = 4
        Me.txtWorkCal4.MoneyPrecision = 2
        Me.txtWorkCal4.Name = "txtWorkCal4"
        Me.txtWorkCal4.Size = New System.Drawing.Size(52, 20)
        Me.txtWorkCal4.StripTabsAndNewlinesFromClipboardText = False
        Me.txtWorkCal4.StripTabsFromClipboardText = True
        Me.txtWorkCal4.TabIndex = 91
        '
        'txtWorkCal5
        '
        Me.txtWorkCal5.AllowNegativeNumbers = False
        Me.txtWorkCal5.AssociateLabel = Nothing
        Me.txtWorkCal5.AssociateLabelAutoSize = False
        Me.txtWorkCal5.AssociateLabelHighlightOnFocus = False
        Me.txtWorkCal5.AssociateLabelPadding = 0
        Me.txtWorkCal5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.VAlignMiddleLeft
        Me.txtWorkCal5.AssociateLabelText = Nothing
        Me.txtWorkCal5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtWorkCal5.ChangeBackColorOnFocus = True
        Me.txtWorkCal5.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtWorkCal5.Editable = True
        Me.txtWorkCal5.EnforceLowerCase = False
        Me.txtWorkCal5.EnforceNormalCase = False
        Me.txtWorkCal5.EnforceUpperCase = False
        Me.txtWorkCal5.HasAssociateLabel = False
        Me.txtWorkCal5.Location = New System.Drawing.Point(430, 159)
        Me.txtWorkCal5.MaxLength = 4
        Me.txtWorkCal5.MoneyPrecision = 2
        Me.txtWorkCal5.Name = "txtWorkCal5"
        Me.txtWorkCal5.Size = New System.Drawing.Size(52, 20)
        Me.txtWorkCal5.StripTabsAndNewlinesFromClipboardText = False
        Me.txtWorkCal5.StripTabsFromClipboardText = True
        Me.txtWorkCal5.TabIndex = 92
        '
        'txtWorkCal6
        '
        Me.txtWorkCal6.AllowNegativeNumbers = False
        Me.txtWorkCal6.AssociateLabel = Nothing
        Me.txtWorkCal6.AssociateLabelAutoSize = False
        Me.txtWorkCal6.AssociateLabelHighlightOnFocus = False
        Me.txtWorkCal6.AssociateLabelPadding = 0
        Me.txtWorkCal6.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.VAlignMiddleLeft
        Me.txtWorkCal6.AssociateLabelText = Nothing
        Me.txtWorkCal6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtWorkCal6.ChangeBackColorOnFocus = True
        Me.txtWorkCal6.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtWorkCal6.Editable = True
        Me.txtWorkCal6.EnforceLowerCase = False
        Me.txtWorkCal6.EnforceNormalCase = False
        Me.txtWorkCal6.EnforceUpperCase = False
        Me.txtWorkCal6.HasAssociateLabel = False
        Me.txtWorkCal6.Location = New System.Drawing.Point(198, 185)
        Me.txtWorkCal6.MaxLength = 4
        Me.txtWorkCal6.MoneyPrecision = 2
        Me.txtWorkCal6.Name = "txtWorkCal6"
        Me.txtWorkCal6.Size = New System.Drawing.Size(52, 20)
        Me.txtWorkCal6.StripTabsAndNewlinesFromClipboardText = False
        Me.txtWorkCal6.StripTabsFromClipboardText = True
        Me.txtWorkCal6.TabIndex = 93
        '
        'txtWorkCal7
        '
        Me.txtWorkCal7.AllowNegativeNumbers = False
        Me.txtWorkCal7.AssociateLabel = Nothing
        Me.txtWorkCal7.AssociateLabelAutoSize = False
        Me.txtWorkCal7.AssociateLabelHighlightOnFocus = False
        Me.txtWorkCal7.AssociateLabelPadding = 0
        Me.txtWorkCal7.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.VAlignMiddleLeft
        Me.txtWorkCal7.AssociateLabelText = Nothing
        Me.txtWorkCal7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal7.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal7.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtWorkCal7.ChangeBackColorOnFocus = True
        Me.txtWorkCal7.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtWorkCal7.Editable = True
        Me.txtWorkCal7.EnforceLowerCase = False
        Me.txtWorkCal7.EnforceNormalCase = False
        Me.txtWorkCal7.EnforceUpperCase = False
        Me.txtWorkCal7.HasAssociateLabel = False
        Me.txtWorkCal7.Location = New System.Drawing.Point(256, 185)
        Me.txtWorkCal7.MaxLength = 4
        Me.txtWorkCal7.MoneyPrecision = 2
        Me.txtWorkCal7.Name = "txtWorkCal7"
        Me.txtWorkCal7.Size = New System.Drawing.Size(52, 20)
        Me.txtWorkCal7.StripTabsAndNewlinesFromClipboardText = False
        Me.txtWorkCal7.StripTabsFromClipboardText = True
        Me.txtWorkCal7.TabIndex = 94
        '
        'txtWorkCal8
        '
        Me.txtWorkCal8.AllowNegativeNumbers = False
        Me.txtWorkCal8.AssociateLabel = Nothing
        Me.txtWorkCal8.AssociateLabelAutoSize = False
        Me.txtWorkCal8.AssociateLabelHighlightOnFocus = False
        Me.txtWorkCal8.AssociateLabelPadding = 0
        Me.txtWorkCal8.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.VAlignMiddleLeft
        Me.txtWorkCal8.AssociateLabelText = Nothing
        Me.txtWorkCal8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal8.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal8.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtWorkCal8.ChangeBackColorOnFocus = True
        Me.txtWorkCal8.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtWorkCal8.Editable = True
        Me.txtWorkCal8.EnforceLowerCase = False
        Me.txtWorkCal8.EnforceNormalCase = False
        Me.txtWorkCal8.EnforceUpperCase = False
        Me.txtWorkCal8.HasAssociateLabel = False
        Me.txtWorkCal8.Location = New System.Drawing.Point(314, 185)
        Me.txtWorkCal8.MaxLength = 4
        Me.txtWorkCal8.MoneyPrecision = 2
        Me.txtWorkCal8.Name = "txtWorkCal8"
        Me.txtWorkCal8.Size = New System.Drawing.Size(52, 20)
        Me.txtWorkCal8.StripTabsAndNewlinesFromClipboardText = False
        Me.txtWorkCal8.StripTabsFromClipboardText = True
        Me.txtWorkCal8.TabIndex = 95
        '
        'txtWorkCal9
        '
        Me.txtWorkCal9.AllowNegativeNumbers = False
        Me.txtWorkCal9.AssociateLabel = Nothing
        Me.txtWorkCal9.AssociateLabelAutoSize = False
        Me.txtWorkCal9.AssociateLabelHighlightOnFocus = False
        Me.txtWorkCal9.AssociateLabelPadding = 0
        Me.txtWorkCal9.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.VAlignMiddleLeft
        Me.txtWorkCal9.AssociateLabelText = Nothing
        Me.txtWorkCal9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal9.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal9.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtWorkCal9.ChangeBackColorOnFocus = True
        Me.txtWorkCal9.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtWorkCal9.Editable = True
        Me.txtWorkCal9.EnforceLowerCase = False
        Me.txtWorkCal9.EnforceNormalCase = False
        Me.txtWorkCal9.EnforceUpperCase = False
        Me.txtWorkCal9.HasAssociateLabel = False
        Me.txtWorkCal9.Location = New System.Drawing.Point(372, 185)
        Me.txtWorkCal9.MaxLength = 4
        Me.txtWorkCal9.MoneyPrecision = 2
        Me.txtWorkCal9.Name = "txtWorkCal9"
        Me.txtWorkCal9.Size = New System.Drawing.Size(52, 20)
        Me.txtWorkCal9.StripTabsAndNewlinesFromClipboardText = False
        Me.txtWorkCal9.StripTabsFromClipboardText = True
        Me.txtWorkCal9.TabIndex = 96
        '
        'txtWorkCal10
        '
        Me.txtWorkCal10.AllowNegativeNumbers = False
        Me.txtWorkCal10.AssociateLabel = Nothing
        Me.txtWorkCal10.AssociateLabelAutoSize = False
        Me.txtWorkCal10.AssociateLabelHighlightOnFocus = False
        Me.txtWorkCal10.AssociateLabelPadding = 0
        Me.txtWorkCal10.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.VAlignMiddleLeft
        Me.txtWorkCal10.AssociateLabelText = Nothing
        Me.txtWorkCal10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal10.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkCal10.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtWorkCal10.ChangeBackColorOnFocus = True
        Me.txtWorkCal10.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtWorkCal10.Editable = True
        Me.txtWorkCal10.EnforceLowerCase = False
        Me.txtWorkCal10.EnforceNormalCase = False
        Me.txtWorkCal10.EnforceUpperCase = False
        Me.txtWorkCal10.HasAssociateLabel = False
        Me.txtWorkCal10.Location = New System.Drawing.Point(430, 185)
        Me.txtWorkCal10.MaxLength = 4
        Me.txtWorkCal10.MoneyPrecision = 2
        Me.txtWorkCal10.Name = "txtWorkCal10"
        Me.txtWorkCal10.Size = New System.Drawing.Size(52, 20)
        Me.txtWorkCal10.StripTabsAndNewlinesFromClipboardText = False
        Me.txtWorkCal10.StripTabsFromClipboardText = True
        Me.txtWorkCal10.TabIndex = 97
        '
        'frmRptWC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(561, 283)
        Me.Controls.Add(Me.txtWorkCal10)
        Me.Controls.Add(Me.txtWorkCal9)
        Me.Controls.Add(Me.txtWorkCal8)
        Me.Controls.Add(Me.txtWorkCal7)
        Me.Controls.Add(Me.txtWorkCal6)
        Me.Controls.Add(Me.txtWorkCal5)
        Me.Controls.Add(Me.txtWorkCal4)
        Me.Controls.Add(Me.txtWorkCal3)
        Me.Controls.Add(Me.txtWorkCal2)
        Me.Controls.Add(Me.txtWorkCal1)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.txtReportTitle)
        Me.Controls.Add(Me.cboYear)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Name = "frmRptWC"
        Me.Text = "Work Calendar Report"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboYear As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Public WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptionsSendReport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptionsCancel As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbProcess As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCancel As System.Windows.Forms.ToolStripButton
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents imgMain As System.Windows.Forms.ImageList
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtReportTitle As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtWorkCal1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtWorkCal2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtWorkCal3 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtWorkCal4 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtWorkCal5 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtWorkCal6 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtWorkCal7 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtWorkCal8 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtWorkCal9 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtWorkCal10 As TELTANORSystem.GUI.Controls.TELTANORTextBox
End Class
