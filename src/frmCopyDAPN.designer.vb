<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCopyDAPN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCopyDAPN))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.qtbDi = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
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
        Me.tsbCopyAll = New System.Windows.Forms.ToolStripButton()
        Me.tsbCopySinglePosition = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbExit = New System.Windows.Forms.ToolStripButton()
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
        Me.tsmOverridePW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCopyAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCopySinglePosition = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmClearForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmPrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmGridOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmInstaprint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmVerify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.inpMain = New TELTANORSystem.TELTANORInstaPrint()
        Me.grpSelections = New System.Windows.Forms.GroupBox()
        Me.qckAccounts = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qckRequirements = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qckDescription = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbFromPositionNo = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbCopyCount = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qbtnGetPosition = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.qckOverrideOdometer = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qgResults = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.colFromPosition = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFromYear = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNewYear = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNewPosition = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbToPositionNo = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpOdometer = New System.Windows.Forms.GroupBox()
        Me.ccInstaPrintLines = New TELTANORSystem.GUI.Controls.TELTANORControlContainer()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qckPreservePositionNumber = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grpYears.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.grpSelections.SuspendLayout()
        CType(Me.qgResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.grpOdometer.SuspendLayout()
        Me.SuspendLayout()
        '
        'qtbDi
        '
        Me.qtbDi.AllowNegativeNumbers = False
        Me.qtbDi.AssociateLabel = Nothing
        Me.qtbDi.AssociateLabelAutoSize = False
        Me.qtbDi.AssociateLabelHighlightOnFocus = False
        Me.qtbDi.AssociateLabelPadding = 0
        Me.qtbDi.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Above
        Me.qtbDi.AssociateLabelText = Nothing
        Me.qtbDi.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbDi.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbDi.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbDi.ChangeBackColorOnFocus = True
        Me.qtbDi.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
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
        Me.qtbDi.TabStop = False
        '
        'qddFromYear
        '
        Me.qddFromYear.AssociateLabel = Nothing
        Me.qddFromYear.AssociateLabelAutoSize = False
        Me.qddFromYear.AssociateLabelHighlightOnFocus = False
        Me.qddFromYear.AssociateLabelPadding = 0
        Me.qddFromYear.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Above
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
        Me.qddFromYear.Location = New System.Drawing.Point(15, 33)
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
        Me.qddToYear.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Above
        Me.qddToYear.AssociateLabelText = Nothing
        Me.qddToYear.BackColor = System.Drawing.Color.LemonChiffon
        Me.qddToYear.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddToYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddToYear.Editable = False
        Me.qddToYear.FormattingEnabled = True
        Me.qddToYear.GrowOnGotFocus = False
        Me.qddToYear.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qddToYear.HasAssociateLabel = False
        Me.qddToYear.IsMasterFile = False
        Me.qddToYear.Location = New System.Drawing.Point(92, 33)
        Me.qddToYear.Name = "qddToYear"
        Me.qddToYear.Size = New System.Drawing.Size(55, 21)
        Me.qddToYear.TabIndex = 4
        Me.qddToYear.TabStop = False
        '
        'qlDi
        '
        Me.qlDi.AutoSize = True
        Me.qlDi.BorderColor = System.Drawing.Color.Blue
        Me.qlDi.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlDi.BorderWidth = 1.3!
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
        Me.qlFromYear.BorderWidth = 1.3!
        Me.qlFromYear.Location = New System.Drawing.Point(15, 16)
        Me.qlFromYear.Name = "qlFromYear"
        Me.qlFromYear.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlFromYear.Size = New System.Drawing.Size(30, 13)
        Me.qlFromYear.TabIndex = 0
        Me.qlFromYear.Text = "From"
        Me.qlFromYear.WillDrawBorder = True
        '
        'qlToYear
        '
        Me.qlToYear.AutoSize = True
        Me.qlToYear.BorderColor = System.Drawing.Color.Blue
        Me.qlToYear.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlToYear.BorderWidth = 1.3!
        Me.qlToYear.Location = New System.Drawing.Point(92, 16)
        Me.qlToYear.Name = "qlToYear"
        Me.qlToYear.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlToYear.Size = New System.Drawing.Size(20, 13)
        Me.qlToYear.TabIndex = 3
        Me.qlToYear.Text = "To"
        Me.qlToYear.WillDrawBorder = True
        '
        'qlFY
        '
        Me.qlFY.AutoSize = True
        Me.qlFY.BorderColor = System.Drawing.Color.Blue
        Me.qlFY.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlFY.BorderWidth = 1.3!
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
        Me.qtbFY.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Above
        Me.qtbFY.AssociateLabelText = Nothing
        Me.qtbFY.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbFY.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbFY.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbFY.ChangeBackColorOnFocus = True
        Me.qtbFY.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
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
        Me.qtbFY.TabStop = False
        '
        'grpYears
        '
        Me.grpYears.Controls.Add(Me.qddToYear)
        Me.grpYears.Controls.Add(Me.qddFromYear)
        Me.grpYears.Controls.Add(Me.qlToYear)
        Me.grpYears.Controls.Add(Me.TeltanorLabel1)
        Me.grpYears.Controls.Add(Me.qlFromYear)
        Me.grpYears.Location = New System.Drawing.Point(123, 83)
        Me.grpYears.Name = "grpYears"
        Me.grpYears.Size = New System.Drawing.Size(156, 62)
        Me.grpYears.TabIndex = 4
        Me.grpYears.TabStop = False
        Me.grpYears.Text = "&Year"
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(76, 36)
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
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbCopyAll, Me.tsbCopySinglePosition, Me.ToolStripSeparator8, Me.tsbExit, Me.ToolStripSeparator5, Me.tsbClearForm, Me.ToolStripSeparator3, Me.tsbPrintScreen, Me.tsbGridOutput, Me.tsbInstaprint, Me.tsSeparator1, Me.tsbVerify})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(724, 31)
        Me.tsInfo.TabIndex = 14
        Me.tsInfo.Text = "ToolStrip1"
        '
        'tsbCopyAll
        '
        Me.tsbCopyAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCopyAll.Image = CType(resources.GetObject("tsbCopyAll.Image"), System.Drawing.Image)
        Me.tsbCopyAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopyAll.Name = "tsbCopyAll"
        Me.tsbCopyAll.Size = New System.Drawing.Size(28, 28)
        Me.tsbCopyAll.Text = "Save and Stay"
        Me.tsbCopyAll.ToolTipText = "Save and Stay"
        '
        'tsbCopySinglePosition
        '
        Me.tsbCopySinglePosition.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCopySinglePosition.Image = CType(resources.GetObject("tsbCopySinglePosition.Image"), System.Drawing.Image)
        Me.tsbCopySinglePosition.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopySinglePosition.Name = "tsbCopySinglePosition"
        Me.tsbCopySinglePosition.Size = New System.Drawing.Size(28, 28)
        Me.tsbCopySinglePosition.Text = "ToolStripButton1"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 31)
        '
        'tsbExit
        '
        Me.tsbExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbExit.Image = CType(resources.GetObject("tsbExit.Image"), System.Drawing.Image)
        Me.tsbExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExit.Name = "tsbExit"
        Me.tsbExit.Size = New System.Drawing.Size(28, 28)
        Me.tsbExit.Text = "ToolStripButton1"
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
        Me.MenuStrip1.Size = New System.Drawing.Size(724, 24)
        Me.MenuStrip1.TabIndex = 13
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOverridePW, Me.tsmExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'tsmOverridePW
        '
        Me.tsmOverridePW.Enabled = False
        Me.tsmOverridePW.Name = "tsmOverridePW"
        Me.tsmOverridePW.Size = New System.Drawing.Size(200, 22)
        Me.tsmOverridePW.Text = "Set Override Password..."
        Me.tsmOverridePW.Visible = False
        '
        'tsmExit
        '
        Me.tsmExit.Name = "tsmExit"
        Me.tsmExit.ShortcutKeyDisplayString = "F12"
        Me.tsmExit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.tsmExit.Size = New System.Drawing.Size(200, 22)
        Me.tsmExit.Text = "Exit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmCopyAll, Me.tsmCopySinglePosition, Me.ToolStripSeparator6, Me.tsmClearForm, Me.ToolStripSeparator1, Me.tsmPrintScreen, Me.tsmGridOutput, Me.tsmInstaprint, Me.ToolStripSeparator2, Me.tsmVerify})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'tsmCopyAll
        '
        Me.tsmCopyAll.Name = "tsmCopyAll"
        Me.tsmCopyAll.ShortcutKeyDisplayString = "Shift+F9"
        Me.tsmCopyAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.tsmCopyAll.Size = New System.Drawing.Size(316, 22)
        Me.tsmCopyAll.Text = "Copy from Grid using the Odometer"
        '
        'tsmCopySinglePosition
        '
        Me.tsmCopySinglePosition.Name = "tsmCopySinglePosition"
        Me.tsmCopySinglePosition.ShortcutKeyDisplayString = "F9"
        Me.tsmCopySinglePosition.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.tsmCopySinglePosition.Size = New System.Drawing.Size(316, 22)
        Me.tsmCopySinglePosition.Text = "Copy Single Position"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(313, 6)
        '
        'tsmClearForm
        '
        Me.tsmClearForm.Name = "tsmClearForm"
        Me.tsmClearForm.ShortcutKeyDisplayString = "Ctrl+F1"
        Me.tsmClearForm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.tsmClearForm.Size = New System.Drawing.Size(316, 22)
        Me.tsmClearForm.Text = "Clear Form"
        Me.tsmClearForm.ToolTipText = "Clear Form"
        Me.tsmClearForm.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(313, 6)
        '
        'tsmPrintScreen
        '
        Me.tsmPrintScreen.Name = "tsmPrintScreen"
        Me.tsmPrintScreen.ShortcutKeyDisplayString = "F11"
        Me.tsmPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.tsmPrintScreen.Size = New System.Drawing.Size(316, 22)
        Me.tsmPrintScreen.Text = "Print Screen"
        '
        'tsmGridOutput
        '
        Me.tsmGridOutput.Name = "tsmGridOutput"
        Me.tsmGridOutput.ShortcutKeyDisplayString = "Shift+F11"
        Me.tsmGridOutput.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.tsmGridOutput.Size = New System.Drawing.Size(316, 22)
        Me.tsmGridOutput.Text = "Grid Output"
        '
        'tsmInstaprint
        '
        Me.tsmInstaprint.Name = "tsmInstaprint"
        Me.tsmInstaprint.ShortcutKeyDisplayString = "Ctrl+F11"
        Me.tsmInstaprint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.tsmInstaprint.Size = New System.Drawing.Size(316, 22)
        Me.tsmInstaprint.Text = "Instaprint"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(313, 6)
        '
        'tsmVerify
        '
        Me.tsmVerify.Name = "tsmVerify"
        Me.tsmVerify.ShortcutKeyDisplayString = "F7"
        Me.tsmVerify.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.tsmVerify.Size = New System.Drawing.Size(316, 22)
        Me.tsmVerify.Text = "Verify From and New Position"
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        Me.mnuHelp.Visible = False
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
        Me.inpMain.Location = New System.Drawing.Point(358, 94)
        Me.inpMain.Name = "inpMain"
        Me.inpMain.Size = New System.Drawing.Size(10, 10)
        Me.inpMain.TabIndex = 11
        Me.inpMain.TabStop = False
        Me.inpMain.Visible = False
        '
        'grpSelections
        '
        Me.grpSelections.Controls.Add(Me.qckAccounts)
        Me.grpSelections.Controls.Add(Me.qckRequirements)
        Me.grpSelections.Controls.Add(Me.qckDescription)
        Me.grpSelections.Location = New System.Drawing.Point(123, 228)
        Me.grpSelections.Name = "grpSelections"
        Me.grpSelections.Size = New System.Drawing.Size(117, 100)
        Me.grpSelections.TabIndex = 8
        Me.grpSelections.TabStop = False
        Me.grpSelections.Text = "Copy"
        '
        'qckAccounts
        '
        Me.qckAccounts.AutoSize = True
        Me.qckAccounts.Editable = True
        Me.qckAccounts.Location = New System.Drawing.Point(12, 69)
        Me.qckAccounts.Name = "qckAccounts"
        Me.qckAccounts.Size = New System.Drawing.Size(71, 17)
        Me.qckAccounts.TabIndex = 2
        Me.qckAccounts.Text = "&Accounts"
        Me.qckAccounts.UseVisualStyleBackColor = True
        '
        'qckRequirements
        '
        Me.qckRequirements.AutoSize = True
        Me.qckRequirements.Editable = True
        Me.qckRequirements.Location = New System.Drawing.Point(12, 45)
        Me.qckRequirements.Name = "qckRequirements"
        Me.qckRequirements.Size = New System.Drawing.Size(91, 17)
        Me.qckRequirements.TabIndex = 1
        Me.qckRequirements.Text = "&Requirements"
        Me.qckRequirements.UseVisualStyleBackColor = True
        '
        'qckDescription
        '
        Me.qckDescription.AutoSize = True
        Me.qckDescription.Editable = True
        Me.qckDescription.Location = New System.Drawing.Point(12, 22)
        Me.qckDescription.Name = "qckDescription"
        Me.qckDescription.Size = New System.Drawing.Size(79, 17)
        Me.qckDescription.TabIndex = 0
        Me.qckDescription.Text = "&Description"
        Me.qckDescription.UseVisualStyleBackColor = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(15, 18)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(30, 13)
        Me.TeltanorLabel2.TabIndex = 0
        Me.TeltanorLabel2.Text = "&From"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'qtbFromPositionNo
        '
        Me.qtbFromPositionNo.AllowNegativeNumbers = False
        Me.qtbFromPositionNo.AssociateLabel = Nothing
        Me.qtbFromPositionNo.AssociateLabelAutoSize = False
        Me.qtbFromPositionNo.AssociateLabelHighlightOnFocus = False
        Me.qtbFromPositionNo.AssociateLabelPadding = 0
        Me.qtbFromPositionNo.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Above
        Me.qtbFromPositionNo.AssociateLabelText = Nothing
        Me.qtbFromPositionNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbFromPositionNo.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbFromPositionNo.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbFromPositionNo.ChangeBackColorOnFocus = True
        Me.qtbFromPositionNo.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtbFromPositionNo.Editable = True
        Me.qtbFromPositionNo.EnforceLowerCase = False
        Me.qtbFromPositionNo.EnforceNormalCase = False
        Me.qtbFromPositionNo.EnforceUpperCase = False
        Me.qtbFromPositionNo.HasAssociateLabel = False
        Me.qtbFromPositionNo.Location = New System.Drawing.Point(15, 35)
        Me.qtbFromPositionNo.MaxLength = 6
        Me.qtbFromPositionNo.MoneyPrecision = 2
        Me.qtbFromPositionNo.Name = "qtbFromPositionNo"
        Me.qtbFromPositionNo.Size = New System.Drawing.Size(55, 20)
        Me.qtbFromPositionNo.TabIndex = 1
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(19, 18)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(39, 13)
        Me.TeltanorLabel3.TabIndex = 0
        Me.TeltanorLabel3.Text = "Copies"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'qtbCopyCount
        '
        Me.qtbCopyCount.AllowNegativeNumbers = False
        Me.qtbCopyCount.AssociateLabel = Nothing
        Me.qtbCopyCount.AssociateLabelAutoSize = False
        Me.qtbCopyCount.AssociateLabelHighlightOnFocus = False
        Me.qtbCopyCount.AssociateLabelPadding = 0
        Me.qtbCopyCount.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Above
        Me.qtbCopyCount.AssociateLabelText = Nothing
        Me.qtbCopyCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbCopyCount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbCopyCount.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbCopyCount.ChangeBackColorOnFocus = True
        Me.qtbCopyCount.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtbCopyCount.Editable = True
        Me.qtbCopyCount.EnforceLowerCase = False
        Me.qtbCopyCount.EnforceNormalCase = False
        Me.qtbCopyCount.EnforceUpperCase = False
        Me.qtbCopyCount.HasAssociateLabel = False
        Me.qtbCopyCount.Location = New System.Drawing.Point(19, 35)
        Me.qtbCopyCount.MaxLength = 3
        Me.qtbCopyCount.MoneyPrecision = 2
        Me.qtbCopyCount.Name = "qtbCopyCount"
        Me.qtbCopyCount.Size = New System.Drawing.Size(46, 20)
        Me.qtbCopyCount.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.qtbCopyCount, "If using the Odometer, you can choose how many copies to make of one Position.")
        '
        'qbtnGetPosition
        '
        Me.qbtnGetPosition.DisabledImage = Nothing
        Me.qbtnGetPosition.DisabledImageFileName = Nothing
        Me.qbtnGetPosition.EnabledImage = Nothing
        Me.qbtnGetPosition.EnabledImageFileName = Nothing
        Me.qbtnGetPosition.HighlightColor = System.Drawing.Color.Blue
        Me.qbtnGetPosition.HighlightOnMouseHover = True
        Me.qbtnGetPosition.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.qbtnGetPosition.HighlightRectOffset = 5
        Me.qbtnGetPosition.HighlightWidth = 1.0!
        Me.qbtnGetPosition.Location = New System.Drawing.Point(75, 181)
        Me.qbtnGetPosition.Name = "qbtnGetPosition"
        Me.qbtnGetPosition.Size = New System.Drawing.Size(31, 31)
        Me.qbtnGetPosition.TabIndex = 5
        Me.qbtnGetPosition.UseVisualStyleBackColor = True
        '
        'qckOverrideOdometer
        '
        Me.qckOverrideOdometer.AutoSize = True
        Me.qckOverrideOdometer.Editable = True
        Me.qckOverrideOdometer.Location = New System.Drawing.Point(74, 37)
        Me.qckOverrideOdometer.Name = "qckOverrideOdometer"
        Me.qckOverrideOdometer.Size = New System.Drawing.Size(115, 17)
        Me.qckOverrideOdometer.TabIndex = 2
        Me.qckOverrideOdometer.Text = "Override Odometer"
        Me.ToolTip1.SetToolTip(Me.qckOverrideOdometer, "If the Odometer is in use, you can override it and set the new Position Number")
        Me.qckOverrideOdometer.UseVisualStyleBackColor = True
        '
        'qgResults
        '
        Me.qgResults.AllowAddNew = False
        Me.qgResults.AllowUserToAddRows = False
        Me.qgResults.AllowUserToDeleteRows = False
        Me.qgResults.AllowUserToOrderColumns = True
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgResults.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.qgResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qgResults.AutoTabInReadOnlyCell = False
        Me.qgResults.BackgroundColor = System.Drawing.SystemColors.Control
        Me.qgResults.ChangeCellOnRightClick = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgResults.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.qgResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgResults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFromPosition, Me.colDesc, Me.colFromYear, Me.colNewYear, Me.colNewPosition})
        Me.qgResults.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.NoRestrictions
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgResults.DefaultCellStyle = DataGridViewCellStyle6
        Me.qgResults.Editable = False
        Me.qgResults.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.qgResults.FileSaveLocation = ""
        Me.qgResults.GlobalGLDSYSDistrict = Nothing
        Me.qgResults.GridBold = False
        Me.qgResults.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgResults.GrowingCombo = False
        Me.qgResults.HeaderBold = False
        Me.qgResults.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgResults.ImportBypassRowsWithDuplicateData = False
        Me.qgResults.ImportColumns = 0
        Me.qgResults.ImportMaximumRows = 10000
        Me.qgResults.InterceptTabs = True
        Me.qgResults.JustCalculateNoOfPages = False
        Me.qgResults.Location = New System.Drawing.Point(52, 371)
        Me.qgResults.Name = "qgResults"
        Me.qgResults.Persistence = False
        Me.qgResults.PresetNewAccountClassColumnWithWildCards = False
        Me.qgResults.ProcessBackTabKeyPressed = False
        Me.qgResults.ReadOnly = True
        Me.qgResults.RowHeight = 22
        Me.qgResults.Size = New System.Drawing.Size(620, 174)
        Me.qgResults.SmartCombo = False
        Me.qgResults.TabIndex = 10
        Me.qgResults.WordWrap = True
        '
        'colFromPosition
        '
        Me.colFromPosition.HeaderText = "From Position"
        Me.colFromPosition.MaxInputLength = 6
        Me.colFromPosition.Name = "colFromPosition"
        Me.colFromPosition.ReadOnly = True
        Me.colFromPosition.Width = 75
        '
        'colDesc
        '
        Me.colDesc.HeaderText = "Description"
        Me.colDesc.MaxInputLength = 30
        Me.colDesc.Name = "colDesc"
        Me.colDesc.ReadOnly = True
        Me.colDesc.Width = 200
        '
        'colFromYear
        '
        Me.colFromYear.HeaderText = "From Year"
        Me.colFromYear.MaxInputLength = 4
        Me.colFromYear.Name = "colFromYear"
        Me.colFromYear.ReadOnly = True
        Me.colFromYear.Width = 60
        '
        'colNewYear
        '
        Me.colNewYear.HeaderText = "New Year"
        Me.colNewYear.Name = "colNewYear"
        Me.colNewYear.ReadOnly = True
        Me.colNewYear.Width = 60
        '
        'colNewPosition
        '
        Me.colNewPosition.HeaderText = "New Position"
        Me.colNewPosition.MaxInputLength = 6
        Me.colNewPosition.Name = "colNewPosition"
        Me.colNewPosition.ReadOnly = True
        Me.colNewPosition.Width = 75
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(92, 18)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(20, 13)
        Me.TeltanorLabel4.TabIndex = 3
        Me.TeltanorLabel4.Text = "&To"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'qtbToPositionNo
        '
        Me.qtbToPositionNo.AllowNegativeNumbers = False
        Me.qtbToPositionNo.AssociateLabel = Nothing
        Me.qtbToPositionNo.AssociateLabelAutoSize = False
        Me.qtbToPositionNo.AssociateLabelHighlightOnFocus = False
        Me.qtbToPositionNo.AssociateLabelPadding = 0
        Me.qtbToPositionNo.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Above
        Me.qtbToPositionNo.AssociateLabelText = Nothing
        Me.qtbToPositionNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbToPositionNo.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbToPositionNo.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbToPositionNo.ChangeBackColorOnFocus = True
        Me.qtbToPositionNo.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtbToPositionNo.Editable = True
        Me.qtbToPositionNo.EnforceLowerCase = False
        Me.qtbToPositionNo.EnforceNormalCase = False
        Me.qtbToPositionNo.EnforceUpperCase = False
        Me.qtbToPositionNo.HasAssociateLabel = False
        Me.qtbToPositionNo.Location = New System.Drawing.Point(92, 35)
        Me.qtbToPositionNo.MaxLength = 6
        Me.qtbToPositionNo.MoneyPrecision = 2
        Me.qtbToPositionNo.Name = "qtbToPositionNo"
        Me.qtbToPositionNo.Size = New System.Drawing.Size(55, 20)
        Me.qtbToPositionNo.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel5)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel2)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel4)
        Me.GroupBox1.Controls.Add(Me.qtbFromPositionNo)
        Me.GroupBox1.Controls.Add(Me.qtbToPositionNo)
        Me.GroupBox1.Location = New System.Drawing.Point(123, 155)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(156, 63)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "&Position Number"
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(76, 38)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(10, 13)
        Me.TeltanorLabel5.TabIndex = 2
        Me.TeltanorLabel5.Text = "-"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'grpOdometer
        '
        Me.grpOdometer.Controls.Add(Me.TeltanorLabel3)
        Me.grpOdometer.Controls.Add(Me.qtbCopyCount)
        Me.grpOdometer.Controls.Add(Me.qckOverrideOdometer)
        Me.grpOdometer.Location = New System.Drawing.Point(285, 155)
        Me.grpOdometer.Name = "grpOdometer"
        Me.grpOdometer.Size = New System.Drawing.Size(209, 63)
        Me.grpOdometer.TabIndex = 7
        Me.grpOdometer.TabStop = False
        Me.grpOdometer.Text = "&Odometer is ON"
        '
        'ccInstaPrintLines
        '
        Me.ccInstaPrintLines.Location = New System.Drawing.Point(374, 87)
        Me.ccInstaPrintLines.Name = "ccInstaPrintLines"
        Me.ccInstaPrintLines.RowCount = 0
        Me.ccInstaPrintLines.Size = New System.Drawing.Size(70, 32)
        Me.ccInstaPrintLines.TabIndex = 12
        Me.ccInstaPrintLines.Visible = False
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(52, 354)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(373, 13)
        Me.TeltanorLabel6.TabIndex = 9
        Me.TeltanorLabel6.Text = "Ctrl+Enter or Double-Click an item in the &grid to fill in the From Position Numb" & _
            "er"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'qckPreservePositionNumber
        '
        Me.qckPreservePositionNumber.AutoSize = True
        Me.qckPreservePositionNumber.Editable = True
        Me.qckPreservePositionNumber.Location = New System.Drawing.Point(285, 250)
        Me.qckPreservePositionNumber.Name = "qckPreservePositionNumber"
        Me.qckPreservePositionNumber.Size = New System.Drawing.Size(148, 17)
        Me.qckPreservePositionNumber.TabIndex = 0
        Me.qckPreservePositionNumber.Text = "Preserve Position Number"
        Me.qckPreservePositionNumber.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Position No"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 75
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 30
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "From Year"
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 4
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "New Position No"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 75
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "New Position"
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 75
        '
        'frmCopyDAPN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(724, 569)
        Me.Controls.Add(Me.ccInstaPrintLines)
        Me.Controls.Add(Me.grpOdometer)
        Me.Controls.Add(Me.qckPreservePositionNumber)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.qgResults)
        Me.Controls.Add(Me.qbtnGetPosition)
        Me.Controls.Add(Me.grpYears)
        Me.Controls.Add(Me.grpSelections)
        Me.Controls.Add(Me.inpMain)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.qtbFY)
        Me.Controls.Add(Me.qtbDi)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.qlFY)
        Me.Controls.Add(Me.qlDi)
        Me.Name = "frmCopyDAPN"
        Me.Text = "Copy New District Authorized Positions"
        Me.grpYears.ResumeLayout(False)
        Me.grpYears.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.grpSelections.ResumeLayout(False)
        Me.grpSelections.PerformLayout()
        CType(Me.qgResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpOdometer.ResumeLayout(False)
        Me.grpOdometer.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents qtbDi As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qddFromYear As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qddToYear As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qlDi As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlFromYear As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlToYear As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlFY As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtbFY As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents grpYears As System.Windows.Forms.GroupBox
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbCopyAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClearForm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrintScreen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbGridOutput As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbInstaprint As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbVerify As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmOverridePW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCopyAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmClearForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmPrintScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmGridOutput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmInstaprint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmVerify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents inpMain As TELTANORSystem.TELTANORInstaPrint
    Friend WithEvents grpSelections As System.Windows.Forms.GroupBox
    Friend WithEvents qckAccounts As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qckRequirements As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qckDescription As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtbFromPositionNo As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtbCopyCount As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qbtnGetPosition As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents qckOverrideOdometer As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qgResults As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtbToPositionNo As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents grpOdometer As System.Windows.Forms.GroupBox
    Friend WithEvents tsbCopySinglePosition As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmCopySinglePosition As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ccInstaPrintLines As TELTANORSystem.GUI.Controls.TELTANORControlContainer
    Friend WithEvents tsbExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents colFromPosition As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFromYear As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNewYear As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNewPosition As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents qckPreservePositionNumber As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
