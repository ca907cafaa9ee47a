<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPositionReport3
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPositionReport3))
        Me.dtpPositionDateEnd = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.TeltanorLabel13 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.dtpPositionDateStart = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboYear = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.cboSort = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtReportTitle = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.tsbCancel = New System.Windows.Forms.ToolStripButton
        Me.tsbProcess = New System.Windows.Forms.ToolStripButton
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptionsSendReport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptionsCancel = New System.Windows.Forms.ToolStripMenuItem
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cboFormat = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.imgMain = New System.Windows.Forms.ImageList(Me.components)
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.Toolbar1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtpPositionDateEnd
        '
        Me.dtpPositionDateEnd.AssociateLabel = Nothing
        Me.dtpPositionDateEnd.AssociateLabelAutoSize = False
        Me.dtpPositionDateEnd.AssociateLabelHighlightOnFocus = False
        Me.dtpPositionDateEnd.AssociateLabelPadding = 0
        Me.dtpPositionDateEnd.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NORTH
        Me.dtpPositionDateEnd.AssociateLabelText = Nothing
        Me.dtpPositionDateEnd.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpPositionDateEnd.CustomFormat = "MM/dd/yyyy"
        Me.dtpPositionDateEnd.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.ERR_EMPTYWITHCLOSEST
        Me.dtpPositionDateEnd.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMDDYYYY
        Me.dtpPositionDateEnd.Editable = True
        Me.dtpPositionDateEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPositionDateEnd.HasAssociateLabel = False
        Me.dtpPositionDateEnd.Location = New System.Drawing.Point(386, 194)
        Me.dtpPositionDateEnd.Name = "dtpPositionDateEnd"
        Me.dtpPositionDateEnd.Size = New System.Drawing.Size(84, 20)
        Me.dtpPositionDateEnd.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.DEFAULTSTYLE
        Me.dtpPositionDateEnd.TabIndex = 4
        Me.dtpPositionDateEnd.TabStop = False
        Me.dtpPositionDateEnd.Value = New Date(2008, 3, 14, 0, 0, 0, 0)
        '
        'TeltanorLabel13
        '
        Me.TeltanorLabel13.AutoSize = True
        Me.TeltanorLabel13.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel13.BorderWidth = 1.3!
        Me.TeltanorLabel13.Location = New System.Drawing.Point(337, 197)
        Me.TeltanorLabel13.Name = "TeltanorLabel13"
        Me.TeltanorLabel13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.Size = New System.Drawing.Size(43, 13)
        Me.TeltanorLabel13.TabIndex = 65
        Me.TeltanorLabel13.Text = "through"
        Me.TeltanorLabel13.WillDrawBorder = True
        '
        'dtpPositionDateStart
        '
        Me.dtpPositionDateStart.AssociateLabel = Nothing
        Me.dtpPositionDateStart.AssociateLabelAutoSize = False
        Me.dtpPositionDateStart.AssociateLabelHighlightOnFocus = False
        Me.dtpPositionDateStart.AssociateLabelPadding = 0
        Me.dtpPositionDateStart.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NORTH
        Me.dtpPositionDateStart.AssociateLabelText = Nothing
        Me.dtpPositionDateStart.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpPositionDateStart.CustomFormat = "MM/dd/yyyy"
        Me.dtpPositionDateStart.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.ERR_EMPTYWITHCLOSEST
        Me.dtpPositionDateStart.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMDDYYYY
        Me.dtpPositionDateStart.Editable = True
        Me.dtpPositionDateStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPositionDateStart.HasAssociateLabel = False
        Me.dtpPositionDateStart.Location = New System.Drawing.Point(247, 194)
        Me.dtpPositionDateStart.Name = "dtpPositionDateStart"
        Me.dtpPositionDateStart.Size = New System.Drawing.Size(84, 20)
        Me.dtpPositionDateStart.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.DEFAULTSTYLE
        Me.dtpPositionDateStart.TabIndex = 3
        Me.dtpPositionDateStart.TabStop = False
        Me.dtpPositionDateStart.Value = New Date(2008, 3, 14, 0, 0, 0, 0)
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(95, 197)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(146, 13)
        Me.TeltanorLabel9.TabIndex = 64
        Me.TeltanorLabel9.Text = "Position selection date range:"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(209, 89)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel5.TabIndex = 62
        Me.TeltanorLabel5.Text = "Year:"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'cboYear
        '
        Me.cboYear.AssociateLabel = Nothing
        Me.cboYear.AssociateLabelAutoSize = False
        Me.cboYear.AssociateLabelHighlightOnFocus = False
        Me.cboYear.AssociateLabelPadding = 0
        Me.cboYear.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NORTH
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
        Me.cboYear.Location = New System.Drawing.Point(247, 86)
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
        Me.cboSort.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NORTH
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
        Me.cboSort.Location = New System.Drawing.Point(247, 140)
        Me.cboSort.Name = "cboSort"
        Me.cboSort.Size = New System.Drawing.Size(154, 21)
        Me.cboSort.TabIndex = 1
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(179, 143)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(63, 13)
        Me.TeltanorLabel4.TabIndex = 61
        Me.TeltanorLabel4.Text = "Sort Option:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(111, 170)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(130, 13)
        Me.TeltanorLabel2.TabIndex = 60
        Me.TeltanorLabel2.Text = "Employee name selection:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'txtReportTitle
        '
        Me.txtReportTitle.AllowNegativeNumbers = False
        Me.txtReportTitle.AssociateLabel = Nothing
        Me.txtReportTitle.AssociateLabelAutoSize = False
        Me.txtReportTitle.AssociateLabelHighlightOnFocus = False
        Me.txtReportTitle.AssociateLabelPadding = 0
        Me.txtReportTitle.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NORTH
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
        Me.txtReportTitle.Location = New System.Drawing.Point(247, 114)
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
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(176, 117)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(65, 13)
        Me.TeltanorLabel3.TabIndex = 58
        Me.TeltanorLabel3.Text = "Report Title:"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'cboFormat
        '
        Me.cboFormat.AssociateLabel = Nothing
        Me.cboFormat.AssociateLabelAutoSize = False
        Me.cboFormat.AssociateLabelHighlightOnFocus = False
        Me.cboFormat.AssociateLabelPadding = 0
        Me.cboFormat.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.NORTH
        Me.cboFormat.AssociateLabelText = Nothing
        Me.cboFormat.BackColor = System.Drawing.Color.White
        Me.cboFormat.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFormat.Editable = True
        Me.cboFormat.FormattingEnabled = True
        Me.cboFormat.GrowOnGotFocus = False
        Me.cboFormat.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboFormat.HasAssociateLabel = False
        Me.cboFormat.IsMasterFile = False
        Me.cboFormat.Location = New System.Drawing.Point(247, 167)
        Me.cboFormat.Name = "cboFormat"
        Me.cboFormat.Size = New System.Drawing.Size(251, 21)
        Me.cboFormat.TabIndex = 2
        '
        'imgMain
        '
        Me.imgMain.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imgMain.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgMain.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(86, 226)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(434, 13)
        Me.TeltanorLabel1.TabIndex = 66
        Me.TeltanorLabel1.Text = "(Report will only include positions that have a position start date within the spec" & _
            "ified range.)"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'frmPositionReport3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 285)
        Me.Controls.Add(Me.cboFormat)
        Me.Controls.Add(Me.dtpPositionDateStart)
        Me.Controls.Add(Me.cboYear)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.dtpPositionDateEnd)
        Me.Controls.Add(Me.TeltanorLabel13)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.cboSort)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.txtReportTitle)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.TeltanorLabel9)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Name = "frmPositionReport3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmPositionReport3"
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpPositionDateEnd As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorLabel13 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents dtpPositionDateStart As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboYear As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cboSort As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtReportTitle As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents tsbCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbProcess As System.Windows.Forms.ToolStripButton
    Public WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptionsSendReport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptionsCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cboFormat As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Public WithEvents imgMain As System.Windows.Forms.ImageList
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
End Class
