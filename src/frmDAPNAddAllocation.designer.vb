<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDAPNAddAllocation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDAPNAddAllocation))
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qdpStartDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.qdpEndDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qck1 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qck2 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qck3 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qck4 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qck5 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qck6 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qck7 = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.dtpStart1 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart2 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart3 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart4 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart5 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart6 = New System.Windows.Forms.DateTimePicker()
        Me.dtpStart7 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd1 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd2 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd3 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd4 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd5 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd6 = New System.Windows.Forms.DateTimePicker()
        Me.dtpEnd7 = New System.Windows.Forms.DateTimePicker()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsbSaveandReturn = New System.Windows.Forms.ToolStripButton()
        Me.tsbSaveandStay = New System.Windows.Forms.ToolStripButton()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClearForm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSaveAndReturn = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSaveAndStay = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmClearForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmPrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.qtbLocation = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbFundingClass = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbComment = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qcbFunctions = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbPercentage = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(111, 237)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(55, 13)
        Me.TeltanorLabel1.TabIndex = 11
        Me.TeltanorLabel1.Text = "Start Date"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'qdpStartDate
        '
        Me.qdpStartDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.qdpStartDate.AssociateLabel = Nothing
        Me.qdpStartDate.AssociateLabelAutoSize = False
        Me.qdpStartDate.AssociateLabelHighlightOnFocus = False
        Me.qdpStartDate.AssociateLabelPadding = 0
        Me.qdpStartDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.qdpStartDate.AssociateLabelText = Nothing
        Me.qdpStartDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpStartDate.CustomFormat = "MM/dd/yyyy"
        Me.qdpStartDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.PreserveError
        Me.qdpStartDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.YYYY_MM_DD_DASH
        Me.qdpStartDate.Editable = True
        Me.qdpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpStartDate.HasAssociateLabel = False
        Me.qdpStartDate.Location = New System.Drawing.Point(114, 253)
        Me.qdpStartDate.Name = "qdpStartDate"
        Me.qdpStartDate.Size = New System.Drawing.Size(90, 20)
        Me.qdpStartDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.Picker
        Me.qdpStartDate.TabIndex = 12
        Me.qdpStartDate.TabStop = False
        Me.qdpStartDate.Value = New Date(2010, 1, 25, 0, 0, 0, 0)
        '
        'qdpEndDate
        '
        Me.qdpEndDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.qdpEndDate.AssociateLabel = Nothing
        Me.qdpEndDate.AssociateLabelAutoSize = False
        Me.qdpEndDate.AssociateLabelHighlightOnFocus = False
        Me.qdpEndDate.AssociateLabelPadding = 0
        Me.qdpEndDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.qdpEndDate.AssociateLabelText = Nothing
        Me.qdpEndDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpEndDate.CustomFormat = "MM/dd/yyyy"
        Me.qdpEndDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.PreserveError
        Me.qdpEndDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.YYYY_MM_DD_DASH
        Me.qdpEndDate.Editable = True
        Me.qdpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpEndDate.HasAssociateLabel = False
        Me.qdpEndDate.Location = New System.Drawing.Point(233, 253)
        Me.qdpEndDate.Name = "qdpEndDate"
        Me.qdpEndDate.Size = New System.Drawing.Size(90, 20)
        Me.qdpEndDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.Picker
        Me.qdpEndDate.TabIndex = 14
        Me.qdpEndDate.TabStop = False
        Me.qdpEndDate.Value = New Date(2010, 1, 25, 0, 0, 0, 0)
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(230, 237)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(52, 13)
        Me.TeltanorLabel2.TabIndex = 13
        Me.TeltanorLabel2.Text = "End Date"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(12, 296)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(31, 13)
        Me.TeltanorLabel3.TabIndex = 15
        Me.TeltanorLabel3.Text = "Days"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'qck1
        '
        Me.qck1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.qck1.AutoSize = True
        Me.qck1.Editable = True
        Me.qck1.Location = New System.Drawing.Point(15, 322)
        Me.qck1.Name = "qck1"
        Me.qck1.Size = New System.Drawing.Size(64, 17)
        Me.qck1.TabIndex = 18
        Me.qck1.Text = "Monday"
        Me.qck1.UseVisualStyleBackColor = True
        '
        'qck2
        '
        Me.qck2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.qck2.AutoSize = True
        Me.qck2.Editable = True
        Me.qck2.Location = New System.Drawing.Point(15, 347)
        Me.qck2.Name = "qck2"
        Me.qck2.Size = New System.Drawing.Size(67, 17)
        Me.qck2.TabIndex = 21
        Me.qck2.Text = "Tuesday"
        Me.qck2.UseVisualStyleBackColor = True
        '
        'qck3
        '
        Me.qck3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.qck3.AutoSize = True
        Me.qck3.Editable = True
        Me.qck3.Location = New System.Drawing.Point(15, 372)
        Me.qck3.Name = "qck3"
        Me.qck3.Size = New System.Drawing.Size(83, 17)
        Me.qck3.TabIndex = 24
        Me.qck3.Text = "Wednesday"
        Me.qck3.UseVisualStyleBackColor = True
        '
        'qck4
        '
        Me.qck4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.qck4.AutoSize = True
        Me.qck4.Editable = True
        Me.qck4.Location = New System.Drawing.Point(15, 397)
        Me.qck4.Name = "qck4"
        Me.qck4.Size = New System.Drawing.Size(70, 17)
        Me.qck4.TabIndex = 27
        Me.qck4.Text = "Thursday"
        Me.qck4.UseVisualStyleBackColor = True
        '
        'qck5
        '
        Me.qck5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.qck5.AutoSize = True
        Me.qck5.Editable = True
        Me.qck5.Location = New System.Drawing.Point(15, 422)
        Me.qck5.Name = "qck5"
        Me.qck5.Size = New System.Drawing.Size(54, 17)
        Me.qck5.TabIndex = 30
        Me.qck5.Text = "Friday"
        Me.qck5.UseVisualStyleBackColor = True
        '
        'qck6
        '
        Me.qck6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.qck6.AutoSize = True
        Me.qck6.Editable = True
        Me.qck6.Location = New System.Drawing.Point(15, 447)
        Me.qck6.Name = "qck6"
        Me.qck6.Size = New System.Drawing.Size(68, 17)
        Me.qck6.TabIndex = 33
        Me.qck6.Text = "Saturday"
        Me.qck6.UseVisualStyleBackColor = True
        '
        'qck7
        '
        Me.qck7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.qck7.AutoSize = True
        Me.qck7.Editable = True
        Me.qck7.Location = New System.Drawing.Point(15, 472)
        Me.qck7.Name = "qck7"
        Me.qck7.Size = New System.Drawing.Size(62, 17)
        Me.qck7.TabIndex = 36
        Me.qck7.Text = "Sunday"
        Me.qck7.UseVisualStyleBackColor = True
        '
        'dtpStart1
        '
        Me.dtpStart1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpStart1.CustomFormat = "h:mm tt"
        Me.dtpStart1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart1.Location = New System.Drawing.Point(114, 319)
        Me.dtpStart1.Name = "dtpStart1"
        Me.dtpStart1.ShowUpDown = True
        Me.dtpStart1.Size = New System.Drawing.Size(90, 20)
        Me.dtpStart1.TabIndex = 19
        '
        'dtpStart2
        '
        Me.dtpStart2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpStart2.CustomFormat = "h:mm tt"
        Me.dtpStart2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart2.Location = New System.Drawing.Point(114, 344)
        Me.dtpStart2.Name = "dtpStart2"
        Me.dtpStart2.ShowUpDown = True
        Me.dtpStart2.Size = New System.Drawing.Size(90, 20)
        Me.dtpStart2.TabIndex = 22
        '
        'dtpStart3
        '
        Me.dtpStart3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpStart3.CustomFormat = "h:mm tt"
        Me.dtpStart3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart3.Location = New System.Drawing.Point(114, 369)
        Me.dtpStart3.Name = "dtpStart3"
        Me.dtpStart3.ShowUpDown = True
        Me.dtpStart3.Size = New System.Drawing.Size(90, 20)
        Me.dtpStart3.TabIndex = 25
        '
        'dtpStart4
        '
        Me.dtpStart4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpStart4.CustomFormat = "h:mm tt"
        Me.dtpStart4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart4.Location = New System.Drawing.Point(114, 394)
        Me.dtpStart4.Name = "dtpStart4"
        Me.dtpStart4.ShowUpDown = True
        Me.dtpStart4.Size = New System.Drawing.Size(90, 20)
        Me.dtpStart4.TabIndex = 28
        '
        'dtpStart5
        '
        Me.dtpStart5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpStart5.CustomFormat = "h:mm tt"
        Me.dtpStart5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart5.Location = New System.Drawing.Point(114, 419)
        Me.dtpStart5.Name = "dtpStart5"
        Me.dtpStart5.ShowUpDown = True
        Me.dtpStart5.Size = New System.Drawing.Size(90, 20)
        Me.dtpStart5.TabIndex = 31
        '
        'dtpStart6
        '
        Me.dtpStart6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpStart6.CustomFormat = "h:mm tt"
        Me.dtpStart6.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart6.Location = New System.Drawing.Point(114, 444)
        Me.dtpStart6.Name = "dtpStart6"
        Me.dtpStart6.ShowUpDown = True
        Me.dtpStart6.Size = New System.Drawing.Size(90, 20)
        Me.dtpStart6.TabIndex = 34
        '
        'dtpStart7
        '
        Me.dtpStart7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpStart7.CustomFormat = "h:mm tt"
        Me.dtpStart7.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpStart7.Location = New System.Drawing.Point(114, 469)
        Me.dtpStart7.Name = "dtpStart7"
        Me.dtpStart7.ShowUpDown = True
        Me.dtpStart7.Size = New System.Drawing.Size(90, 20)
        Me.dtpStart7.TabIndex = 37
        '
        'dtpEnd1
        '
        Me.dtpEnd1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpEnd1.CustomFormat = "h:mm tt"
        Me.dtpEnd1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd1.Location = New System.Drawing.Point(233, 319)
        Me.dtpEnd1.Name = "dtpEnd1"
        Me.dtpEnd1.ShowUpDown = True
        Me.dtpEnd1.Size = New System.Drawing.Size(90, 20)
        Me.dtpEnd1.TabIndex = 20
        '
        'dtpEnd2
        '
        Me.dtpEnd2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpEnd2.CustomFormat = "h:mm tt"
        Me.dtpEnd2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd2.Location = New System.Drawing.Point(233, 344)
        Me.dtpEnd2.Name = "dtpEnd2"
        Me.dtpEnd2.ShowUpDown = True
        Me.dtpEnd2.Size = New System.Drawing.Size(90, 20)
        Me.dtpEnd2.TabIndex = 23
        '
        'dtpEnd3
        '
        Me.dtpEnd3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpEnd3.CustomFormat = "h:mm tt"
        Me.dtpEnd3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd3.Location = New System.Drawing.Point(233, 369)
        Me.dtpEnd3.Name = "dtpEnd3"
        Me.dtpEnd3.ShowUpDown = True
        Me.dtpEnd3.Size = New System.Drawing.Size(90, 20)
        Me.dtpEnd3.TabIndex = 26
        '
        'dtpEnd4
        '
        Me.dtpEnd4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpEnd4.CustomFormat = "h:mm tt"
        Me.dtpEnd4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd4.Location = New System.Drawing.Point(233, 394)
        Me.dtpEnd4.Name = "dtpEnd4"
        Me.dtpEnd4.ShowUpDown = True
        Me.dtpEnd4.Size = New System.Drawing.Size(90, 20)
        Me.dtpEnd4.TabIndex = 29
        '
        'dtpEnd5
        '
        Me.dtpEnd5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpEnd5.CustomFormat = "h:mm tt"
        Me.dtpEnd5.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd5.Location = New System.Drawing.Point(233, 419)
        Me.dtpEnd5.Name = "dtpEnd5"
        Me.dtpEnd5.ShowUpDown = True
        Me.dtpEnd5.Size = New System.Drawing.Size(90, 20)
        Me.dtpEnd5.TabIndex = 32
        '
        'dtpEnd6
        '
        Me.dtpEnd6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpEnd6.CustomFormat = "h:mm tt"
        Me.dtpEnd6.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd6.Location = New System.Drawing.Point(233, 444)
        Me.dtpEnd6.Name = "dtpEnd6"
        Me.dtpEnd6.ShowUpDown = True
        Me.dtpEnd6.Size = New System.Drawing.Size(90, 20)
        Me.dtpEnd6.TabIndex = 35
        '
        'dtpEnd7
        '
        Me.dtpEnd7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpEnd7.CustomFormat = "h:mm tt"
        Me.dtpEnd7.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpEnd7.Location = New System.Drawing.Point(233, 469)
        Me.dtpEnd7.Name = "dtpEnd7"
        Me.dtpEnd7.ShowUpDown = True
        Me.dtpEnd7.Size = New System.Drawing.Size(90, 20)
        Me.dtpEnd7.TabIndex = 38
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(111, 296)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(31, 13)
        Me.TeltanorLabel4.TabIndex = 16
        Me.TeltanorLabel4.Text = "Days"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(230, 296)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(31, 13)
        Me.TeltanorLabel5.TabIndex = 17
        Me.TeltanorLabel5.Text = "Days"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuExit.Size = New System.Drawing.Size(128, 22)
        Me.mnuExit.Text = "Exit"
        '
        'tsInfo
        '
        Me.tsInfo.AutoSize = False
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandReturn, Me.tsbSaveandStay, Me.tsbClose, Me.ToolStripSeparator5, Me.tsbClearForm, Me.ToolStripSeparator3, Me.tsbPrintScreen})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(363, 31)
        Me.tsInfo.TabIndex = 40
        Me.tsInfo.Text = "ToolStrip1"
        '
        'tsbSaveandReturn
        '
        Me.tsbSaveandReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveandReturn.Image = CType(resources.GetObject("tsbSaveandReturn.Image"), System.Drawing.Image)
        Me.tsbSaveandReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveandReturn.Name = "tsbSaveandReturn"
        Me.tsbSaveandReturn.Size = New System.Drawing.Size(28, 28)
        Me.tsbSaveandReturn.Text = "SaveandReturn"
        Me.tsbSaveandReturn.ToolTipText = "Save and Return"
        '
        'tsbSaveandStay
        '
        Me.tsbSaveandStay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveandStay.Image = CType(resources.GetObject("tsbSaveandStay.Image"), System.Drawing.Image)
        Me.tsbSaveandStay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveandStay.Name = "tsbSaveandStay"
        Me.tsbSaveandStay.Size = New System.Drawing.Size(28, 28)
        Me.tsbSaveandStay.Text = "SaveandStay"
        Me.tsbSaveandStay.ToolTipText = "Save and Stay"
        '
        'tsbClose
        '
        Me.tsbClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClose.Image = CType(resources.GetObject("tsbClose.Image"), System.Drawing.Image)
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(28, 28)
        Me.tsbClose.Text = "ToolStripButton1"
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
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(363, 24)
        Me.MenuStrip1.TabIndex = 39
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmClose})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'tsmClose
        '
        Me.tsmClose.Name = "tsmClose"
        Me.tsmClose.ShortcutKeyDisplayString = "F12"
        Me.tsmClose.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.tsmClose.Size = New System.Drawing.Size(117, 22)
        Me.tsmClose.Text = "Exit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSaveAndReturn, Me.tsmSaveAndStay, Me.ToolStripSeparator1, Me.tsmClearForm, Me.ToolStripSeparator6, Me.tsmPrintScreen})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'tsmSaveAndReturn
        '
        Me.tsmSaveAndReturn.Name = "tsmSaveAndReturn"
        Me.tsmSaveAndReturn.ShortcutKeyDisplayString = "F2"
        Me.tsmSaveAndReturn.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.tsmSaveAndReturn.Size = New System.Drawing.Size(178, 22)
        Me.tsmSaveAndReturn.Text = "Save and Return"
        '
        'tsmSaveAndStay
        '
        Me.tsmSaveAndStay.Name = "tsmSaveAndStay"
        Me.tsmSaveAndStay.ShortcutKeyDisplayString = "F9"
        Me.tsmSaveAndStay.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.tsmSaveAndStay.Size = New System.Drawing.Size(178, 22)
        Me.tsmSaveAndStay.Text = "Save and Stay"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(175, 6)
        '
        'tsmClearForm
        '
        Me.tsmClearForm.Name = "tsmClearForm"
        Me.tsmClearForm.ShortcutKeyDisplayString = "Ctrl+F1"
        Me.tsmClearForm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.tsmClearForm.Size = New System.Drawing.Size(178, 22)
        Me.tsmClearForm.Text = "Clear Form"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(175, 6)
        '
        'tsmPrintScreen
        '
        Me.tsmPrintScreen.Name = "tsmPrintScreen"
        Me.tsmPrintScreen.ShortcutKeyDisplayString = "F11"
        Me.tsmPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.tsmPrintScreen.Size = New System.Drawing.Size(178, 22)
        Me.tsmPrintScreen.Text = "Print Screen"
        '
        'qtbLocation
        '
        Me.qtbLocation.AllowNegativeNumbers = False
        Me.qtbLocation.AssociateLabel = Nothing
        Me.qtbLocation.AssociateLabelAutoSize = False
        Me.qtbLocation.AssociateLabelHighlightOnFocus = False
        Me.qtbLocation.AssociateLabelPadding = 0
        Me.qtbLocation.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.qtbLocation.AssociateLabelText = Nothing
        Me.qtbLocation.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbLocation.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbLocation.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbLocation.ChangeBackColorOnFocus = True
        Me.qtbLocation.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Normal
        Me.qtbLocation.Editable = True
        Me.qtbLocation.EnforceLowerCase = False
        Me.qtbLocation.EnforceNormalCase = False
        Me.qtbLocation.EnforceUpperCase = False
        Me.qtbLocation.HasAssociateLabel = False
        Me.qtbLocation.Location = New System.Drawing.Point(114, 112)
        Me.qtbLocation.MaxLength = 4
        Me.qtbLocation.MoneyPrecision = 2
        Me.qtbLocation.Name = "qtbLocation"
        Me.qtbLocation.Size = New System.Drawing.Size(55, 20)
        Me.qtbLocation.TabIndex = 3
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(12, 115)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(48, 13)
        Me.TeltanorLabel6.TabIndex = 2
        Me.TeltanorLabel6.Text = "Location"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'qtbFundingClass
        '
        Me.qtbFundingClass.AllowNegativeNumbers = False
        Me.qtbFundingClass.AssociateLabel = Nothing
        Me.qtbFundingClass.AssociateLabelAutoSize = False
        Me.qtbFundingClass.AssociateLabelHighlightOnFocus = False
        Me.qtbFundingClass.AssociateLabelPadding = 0
        Me.qtbFundingClass.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.qtbFundingClass.AssociateLabelText = Nothing
        Me.qtbFundingClass.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbFundingClass.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbFundingClass.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbFundingClass.ChangeBackColorOnFocus = True
        Me.qtbFundingClass.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Normal
        Me.qtbFundingClass.Editable = True
        Me.qtbFundingClass.EnforceLowerCase = False
        Me.qtbFundingClass.EnforceNormalCase = False
        Me.qtbFundingClass.EnforceUpperCase = False
        Me.qtbFundingClass.HasAssociateLabel = False
        Me.qtbFundingClass.Location = New System.Drawing.Point(114, 142)
        Me.qtbFundingClass.MaxLength = 4
        Me.qtbFundingClass.MoneyPrecision = 2
        Me.qtbFundingClass.Name = "qtbFundingClass"
        Me.qtbFundingClass.Size = New System.Drawing.Size(55, 20)
        Me.qtbFundingClass.TabIndex = 5
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(12, 145)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(73, 13)
        Me.TeltanorLabel7.TabIndex = 4
        Me.TeltanorLabel7.Text = "Funding Class"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'qtbComment
        '
        Me.qtbComment.AllowNegativeNumbers = False
        Me.qtbComment.AssociateLabel = Nothing
        Me.qtbComment.AssociateLabelAutoSize = False
        Me.qtbComment.AssociateLabelHighlightOnFocus = False
        Me.qtbComment.AssociateLabelPadding = 0
        Me.qtbComment.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.qtbComment.AssociateLabelText = Nothing
        Me.qtbComment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbComment.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbComment.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbComment.ChangeBackColorOnFocus = True
        Me.qtbComment.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Normal
        Me.qtbComment.Editable = True
        Me.qtbComment.EnforceLowerCase = False
        Me.qtbComment.EnforceNormalCase = False
        Me.qtbComment.EnforceUpperCase = False
        Me.qtbComment.HasAssociateLabel = False
        Me.qtbComment.Location = New System.Drawing.Point(114, 172)
        Me.qtbComment.MaxLength = 30
        Me.qtbComment.MoneyPrecision = 2
        Me.qtbComment.Name = "qtbComment"
        Me.qtbComment.Size = New System.Drawing.Size(209, 20)
        Me.qtbComment.TabIndex = 7
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(12, 175)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(51, 13)
        Me.TeltanorLabel8.TabIndex = 6
        Me.TeltanorLabel8.Text = "Comment"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'qcbFunctions
        '
        Me.qcbFunctions.AssociateLabel = Nothing
        Me.qcbFunctions.AssociateLabelAutoSize = False
        Me.qcbFunctions.AssociateLabelHighlightOnFocus = False
        Me.qcbFunctions.AssociateLabelPadding = 0
        Me.qcbFunctions.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.qcbFunctions.AssociateLabelText = Nothing
        Me.qcbFunctions.BackColor = System.Drawing.Color.White
        Me.qcbFunctions.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcbFunctions.Editable = True
        Me.qcbFunctions.FormattingEnabled = True
        Me.qcbFunctions.GrowOnGotFocus = False
        Me.qcbFunctions.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.NotGrowing
        Me.qcbFunctions.HasAssociateLabel = False
        Me.qcbFunctions.IsMasterFile = False
        Me.qcbFunctions.Location = New System.Drawing.Point(114, 79)
        Me.qcbFunctions.Name = "qcbFunctions"
        Me.qcbFunctions.Size = New System.Drawing.Size(108, 21)
        Me.qcbFunctions.TabIndex = 1
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(12, 82)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(48, 13)
        Me.TeltanorLabel9.TabIndex = 0
        Me.TeltanorLabel9.Text = "Function"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(12, 205)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(62, 13)
        Me.TeltanorLabel10.TabIndex = 8
        Me.TeltanorLabel10.Text = "Percentage"
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.AutoSize = True
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(175, 205)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(15, 13)
        Me.TeltanorLabel11.TabIndex = 10
        Me.TeltanorLabel11.Text = "%"
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'qmbPercentage
        '
        Me.qmbPercentage.AutoCompleteCustomSource = False
        Me.qmbPercentage.AutoCompleteMode = False
        Me.qmbPercentage.AutoCompleteSource = False
        Me.qmbPercentage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbPercentage.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbPercentage.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbPercentage.ChangeBackColorOnFocus = True
        Me.qmbPercentage.CharacterCasing = False
        Me.qmbPercentage.DisplayZeroWhenEmpty = True
        Me.qmbPercentage.Editable = True
        Me.qmbPercentage.FormattedValue = ".0000"
        Me.qmbPercentage.GridReturnUnformatted = False
        Me.qmbPercentage.HideSelection = False
        Me.qmbPercentage.Lines = False
        Me.qmbPercentage.Location = New System.Drawing.Point(114, 202)
        Me.qmbPercentage.MaxAmount = 100.0R
        Me.qmbPercentage.MinAmount = 0.0R
        Me.qmbPercentage.MoneyPrecision = 4
        Me.qmbPercentage.Name = "qmbPercentage"
        Me.qmbPercentage.ScrollBars = False
        Me.qmbPercentage.Size = New System.Drawing.Size(55, 20)
        Me.qmbPercentage.TabIndex = 9
        Me.qmbPercentage.Text = ".0000"
        Me.qmbPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbPercentage.UnformattedValue = "0000000000"
        Me.qmbPercentage.WordWrap = False
        '
        'frmDAPNAddAllocation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(363, 531)
        Me.Controls.Add(Me.qmbPercentage)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.qcbFunctions)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.qtbLocation)
        Me.Controls.Add(Me.TeltanorLabel9)
        Me.Controls.Add(Me.TeltanorLabel7)
        Me.Controls.Add(Me.qtbFundingClass)
        Me.Controls.Add(Me.TeltanorLabel10)
        Me.Controls.Add(Me.TeltanorLabel8)
        Me.Controls.Add(Me.TeltanorLabel11)
        Me.Controls.Add(Me.qtbComment)
        Me.Controls.Add(Me.dtpEnd5)
        Me.Controls.Add(Me.dtpEnd7)
        Me.Controls.Add(Me.dtpEnd6)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.qck1)
        Me.Controls.Add(Me.dtpStart1)
        Me.Controls.Add(Me.dtpEnd4)
        Me.Controls.Add(Me.dtpStart2)
        Me.Controls.Add(Me.qdpEndDate)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.qck2)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.dtpStart3)
        Me.Controls.Add(Me.dtpStart4)
        Me.Controls.Add(Me.dtpStart5)
        Me.Controls.Add(Me.qck3)
        Me.Controls.Add(Me.qdpStartDate)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.dtpStart6)
        Me.Controls.Add(Me.qck7)
        Me.Controls.Add(Me.dtpStart7)
        Me.Controls.Add(Me.qck4)
        Me.Controls.Add(Me.dtpEnd1)
        Me.Controls.Add(Me.qck6)
        Me.Controls.Add(Me.dtpEnd2)
        Me.Controls.Add(Me.qck5)
        Me.Controls.Add(Me.dtpEnd3)
        Me.Name = "frmDAPNAddAllocation"
        Me.Text = "Add Function Allocation"
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qdpStartDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents qdpEndDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qck1 As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qck2 As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qck3 As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qck4 As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qck5 As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qck6 As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qck7 As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents dtpStart1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSaveandReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSaveandStay As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClearForm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrintScreen As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSaveAndReturn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSaveAndStay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmClearForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmPrintScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents qtbLocation As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtbFundingClass As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtbComment As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcbFunctions As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel10 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel11 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbPercentage As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl

End Class
