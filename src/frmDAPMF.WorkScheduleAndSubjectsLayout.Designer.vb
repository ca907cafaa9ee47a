Imports QSSNETBase.TELTANORTypes
Imports TELTANORSystem.CodeLookupDB.TELTANORTypes
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI.Interfaces
Imports VelriLia.TELTANORTypes

Partial Public Class frmDAPMF
	Inherits System.Windows.Forms.Form
	Implements _IComplicatedMasterFile

	''************************************************************************************************
	''
	'' Name: InitializeComponentPart3
	''
	'' Description: This procedure is required by the Visual Basic Designer to create this form.
	''           Do not modify the contents of this method with the code editor.
	''
	''************************************************************************************************ 
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
		Me.cboCalculateFlag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboCalculateFlag.Editable = True
		Me.cboCalculateFlag.FormattingEnabled = True
		Me.cboCalculateFlag.GrowOnGotFocus = False
		Me.cboCalculateFlag.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboCalculateFlag.HasAssociateLabel = False
		Me.cboCalculateFlag.IsMasterFile = False
		Me.cboCalculateFlag.Location = New System.Drawing.Point(245, 110)
		Me.cboCalculateFlag.Name = "cboCalculateFlag"
		Me.cboCalculateFlag.Size = New System.Drawing.Size(123, 21)
		Me.cboCalculateFlag.TabIndex = 13
		'
		'TeltanorLabel23
		'
		Me.TeltanorLabel23.AutoSize = True
		Me.TeltanorLabel23.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel23.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel23.BorderWidth = 1.3!
		Me.TeltanorLabel23.Location = New System.Drawing.Point(639, 44)
		Me.TeltanorLabel23.Name = "TeltanorLabel23"
		Me.TeltanorLabel23.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel23.Size = New System.Drawing.Size(30, 13)
		Me.TeltanorLabel23.TabIndex = 54
		Me.TeltanorLabel23.Text = "FTE:"
		Me.TeltanorLabel23.WillDrawBorder = True
		'
		'txtFTE
		'
		Me.txtFTE.AutoCompleteCustomSource = False
		Me.txtFTE.AutoCompleteMode = False
		Me.txtFTE.AutoCompleteSource = False
		Me.txtFTE.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
		Me.txtFTE.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
		Me.txtFTE.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
		Me.txtFTE.ChangeBackColorOnFocus = True
		Me.txtFTE.CharacterCasing = False
		Me.txtFTE.Editable = True
		Me.txtFTE.FormattedValue = ".0000"
		Me.txtFTE.GridReturnUnformatted = False
		Me.txtFTE.HideSelection = False
		Me.txtFTE.Lines = False
		Me.txtFTE.Location = New System.Drawing.Point(675, 41)
		Me.txtFTE.MaxAmount = 1.0R
		Me.txtFTE.MinAmount = 0R
		Me.txtFTE.MoneyPrecision = 4
		Me.txtFTE.Name = "txtFTE"
		Me.txtFTE.ScrollBars = False
		Me.txtFTE.Size = New System.Drawing.Size(42, 20)
		Me.txtFTE.TabIndex = 5
		Me.txtFTE.Text = ".0000"
		Me.txtFTE.UnformattedLength = 5
		Me.txtFTE.UnformattedValue = "00000"
		Me.txtFTE.WordWrap = False
		'
		'txtWorkShift
		'
		Me.txtWorkShift.AllowNegativeNumbers = False
		Me.txtWorkShift.AssociateLabel = Nothing
		Me.txtWorkShift.AssociateLabelAutoSize = False
		Me.txtWorkShift.AssociateLabelHighlightOnFocus = False
		Me.txtWorkShift.AssociateLabelPadding = 0
		Me.txtWorkShift.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.txtWorkShift.AssociateLabelText = Nothing
		Me.txtWorkShift.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
		Me.txtWorkShift.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
		Me.txtWorkShift.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
		Me.txtWorkShift.ChangeBackColorOnFocus = True
		Me.txtWorkShift.ContentSpec = TELTANORTextSpec.None
		Me.txtWorkShift.Editable = True
		Me.txtWorkShift.EnforceLowerCase = False
		Me.txtWorkShift.EnforceNormalCase = False
		Me.txtWorkShift.EnforceUpperCase = False
		Me.txtWorkShift.HasAssociateLabel = False
		Me.txtWorkShift.Location = New System.Drawing.Point(604, 68)
		Me.txtWorkShift.MaxLength = 1
		Me.txtWorkShift.MoneyPrecision = 2
		Me.txtWorkShift.Name = "txtWorkShift"
		Me.txtWorkShift.Size = New System.Drawing.Size(19, 20)
		Me.txtWorkShift.StripTabsAndNewlinesFromClipboardText = False
		Me.txtWorkShift.StripTabsFromClipboardText = True
		Me.txtWorkShift.TabIndex = 10
		'
		'TeltanorLabel22
		'
		Me.TeltanorLabel22.AutoSize = True
		Me.TeltanorLabel22.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel22.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel22.BorderWidth = 1.3!
		Me.TeltanorLabel22.Location = New System.Drawing.Point(538, 71)
		Me.TeltanorLabel22.Name = "TeltanorLabel22"
		Me.TeltanorLabel22.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel22.Size = New System.Drawing.Size(60, 13)
		Me.TeltanorLabel22.TabIndex = 51
		Me.TeltanorLabel22.Text = "Work Shift:"
		Me.TeltanorLabel22.WillDrawBorder = True
		'
		'TeltanorLabel21
		'
		Me.TeltanorLabel21.AutoSize = True
		Me.TeltanorLabel21.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel21.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel21.BorderWidth = 1.3!
		Me.TeltanorLabel21.Location = New System.Drawing.Point(407, 71)
		Me.TeltanorLabel21.Name = "TeltanorLabel21"
		Me.TeltanorLabel21.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel21.Size = New System.Drawing.Size(68, 13)
		Me.TeltanorLabel21.TabIndex = 50
		Me.TeltanorLabel21.Text = "Days/Week:"
		Me.TeltanorLabel21.WillDrawBorder = True
		'
		'txtDaysWeek
		'
		Me.txtDaysWeek.AutoCompleteCustomSource = False
		Me.txtDaysWeek.AutoCompleteMode = False
		Me.txtDaysWeek.AutoCompleteSource = False
		Me.txtDaysWeek.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
		Me.txtDaysWeek.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
		Me.txtDaysWeek.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
		Me.txtDaysWeek.ChangeBackColorOnFocus = True
		Me.txtDaysWeek.CharacterCasing = False
		Me.txtDaysWeek.Editable = True
		Me.txtDaysWeek.FormattedValue = "0"
		Me.txtDaysWeek.GridReturnUnformatted = False
		Me.txtDaysWeek.HideSelection = False
		Me.txtDaysWeek.Lines = False
		Me.txtDaysWeek.Location = New System.Drawing.Point(481, 68)
		Me.txtDaysWeek.MaxAmount = 7.0R
		Me.txtDaysWeek.MaxLength = 1
		Me.txtDaysWeek.MinAmount = 0R
		Me.txtDaysWeek.MoneyPrecision = 0
		Me.txtDaysWeek.Name = "txtDaysWeek"
		Me.txtDaysWeek.ScrollBars = False
		Me.txtDaysWeek.Size = New System.Drawing.Size(14, 20)
		Me.txtDaysWeek.TabIndex = 9
		Me.txtDaysWeek.Text = "0"
		Me.txtDaysWeek.UnformattedLength = 1
		Me.txtDaysWeek.UnformattedValue = "0"
		Me.txtDaysWeek.WordWrap = False
		'
		'TeltanorLabel20
		'
		Me.TeltanorLabel20.AutoSize = True
		Me.TeltanorLabel20.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel20.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel20.BorderWidth = 1.3!
		Me.TeltanorLabel20.Location = New System.Drawing.Point(275, 71)
		Me.TeltanorLabel20.Name = "TeltanorLabel20"
		Me.TeltanorLabel20.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel20.Size = New System.Drawing.Size(62, 13)
		Me.TeltanorLabel20.TabIndex = 48
		Me.TeltanorLabel20.Text = "Hours/Day:"
		Me.TeltanorLabel20.WillDrawBorder = True
		'
		'txtHoursDay
		'
		Me.txtHoursDay.AutoCompleteCustomSource = False
		Me.txtHoursDay.AutoCompleteMode = False
		Me.txtHoursDay.AutoCompleteSource = False
		Me.txtHoursDay.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
		Me.txtHoursDay.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
		Me.txtHoursDay.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
		Me.txtHoursDay.ChangeBackColorOnFocus = True
		Me.txtHoursDay.CharacterCasing = False
		Me.txtHoursDay.Editable = True
		Me.txtHoursDay.FormattedValue = ".00"
		Me.txtHoursDay.GridReturnUnformatted = False
		Me.txtHoursDay.HideSelection = False
		Me.txtHoursDay.Lines = False
		Me.txtHoursDay.Location = New System.Drawing.Point(343, 68)
		Me.txtHoursDay.MaxAmount = 12.0R
		Me.txtHoursDay.MinAmount = 0R
		Me.txtHoursDay.Name = "txtHoursDay"
		Me.txtHoursDay.ScrollBars = False
		Me.txtHoursDay.Size = New System.Drawing.Size(34, 20)
		Me.txtHoursDay.TabIndex = 8
		Me.txtHoursDay.Text = ".00"
		Me.txtHoursDay.UnformattedLength = 4
		Me.txtHoursDay.UnformattedValue = "0000"
		Me.txtHoursDay.WordWrap = False
		'
		'TeltanorLabel19
		'
		Me.TeltanorLabel19.AutoSize = True
		Me.TeltanorLabel19.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel19.BorderWidth = 1.3!
		Me.TeltanorLabel19.Location = New System.Drawing.Point(145, 71)
		Me.TeltanorLabel19.Name = "TeltanorLabel19"
		Me.TeltanorLabel19.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel19.Size = New System.Drawing.Size(61, 13)
		Me.TeltanorLabel19.TabIndex = 46
		Me.TeltanorLabel19.Text = "Days/Year:"
		Me.TeltanorLabel19.WillDrawBorder = True
		'
		'txtDaysYear
		'
		Me.txtDaysYear.AutoCompleteCustomSource = False
		Me.txtDaysYear.AutoCompleteMode = False
		Me.txtDaysYear.AutoCompleteSource = False
		Me.txtDaysYear.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
		Me.txtDaysYear.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
		Me.txtDaysYear.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
		Me.txtDaysYear.ChangeBackColorOnFocus = True
		Me.txtDaysYear.CharacterCasing = False
		Me.txtDaysYear.Editable = True
		Me.txtDaysYear.FormattedValue = ".00"
		Me.txtDaysYear.GridReturnUnformatted = False
		Me.txtDaysYear.HideSelection = False
		Me.txtDaysYear.Lines = False
		Me.txtDaysYear.Location = New System.Drawing.Point(212, 68)
		Me.txtDaysYear.MaxAmount = 366.0R
		Me.txtDaysYear.MinAmount = 0R
		Me.txtDaysYear.Name = "txtDaysYear"
		Me.txtDaysYear.ScrollBars = False
		Me.txtDaysYear.Size = New System.Drawing.Size(43, 20)
		Me.txtDaysYear.TabIndex = 7
		Me.txtDaysYear.Text = ".00"
		Me.txtDaysYear.UnformattedLength = 5
		Me.txtDaysYear.UnformattedValue = "00000"
		Me.txtDaysYear.WordWrap = False
		'
		'TeltanorLabel18
		'
		Me.TeltanorLabel18.AutoSize = True
		Me.TeltanorLabel18.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel18.BorderWidth = 1.3!
		Me.TeltanorLabel18.Location = New System.Drawing.Point(13, 71)
		Me.TeltanorLabel18.Name = "TeltanorLabel18"
		Me.TeltanorLabel18.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel18.Size = New System.Drawing.Size(72, 13)
		Me.TeltanorLabel18.TabIndex = 44
		Me.TeltanorLabel18.Text = "Months/Year:"
		Me.TeltanorLabel18.WillDrawBorder = True
		'
		'txtMonthYear
		'
		Me.txtMonthYear.AutoCompleteCustomSource = False
		Me.txtMonthYear.AutoCompleteMode = False
		Me.txtMonthYear.AutoCompleteSource = False
		Me.txtMonthYear.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
		Me.txtMonthYear.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
		Me.txtMonthYear.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
		Me.txtMonthYear.ChangeBackColorOnFocus = True
		Me.txtMonthYear.CharacterCasing = False
		Me.txtMonthYear.Editable = True
		Me.txtMonthYear.FormattedValue = ".00"
		Me.txtMonthYear.GridReturnUnformatted = False
		Me.txtMonthYear.HideSelection = False
		Me.txtMonthYear.Lines = False
		Me.txtMonthYear.Location = New System.Drawing.Point(91, 68)
		Me.txtMonthYear.MaxAmount = 12.0R
		Me.txtMonthYear.MinAmount = 0R
		Me.txtMonthYear.Name = "txtMonthYear"
		Me.txtMonthYear.ScrollBars = False
		Me.txtMonthYear.Size = New System.Drawing.Size(34, 20)
		Me.txtMonthYear.TabIndex = 6
		Me.txtMonthYear.Text = ".00"
		Me.txtMonthYear.UnformattedLength = 4
		Me.txtMonthYear.UnformattedValue = "0000"
		Me.txtMonthYear.WordWrap = False
		'
		'TeltanorLabel17
		'
		Me.TeltanorLabel17.AutoSize = True
		Me.TeltanorLabel17.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel17.BorderWidth = 1.3!
		Me.TeltanorLabel17.Location = New System.Drawing.Point(232, 44)
		Me.TeltanorLabel17.Name = "TeltanorLabel17"
		Me.TeltanorLabel17.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel17.Size = New System.Drawing.Size(81, 13)
		Me.TeltanorLabel17.TabIndex = 42
		Me.TeltanorLabel17.Text = "Work Calendar:"
		Me.TeltanorLabel17.WillDrawBorder = True
		'
		'cboWorkCalendar
		'
		Me.cboWorkCalendar.AssociateLabel = Nothing
		Me.cboWorkCalendar.AssociateLabelAutoSize = False
		Me.cboWorkCalendar.AssociateLabelHighlightOnFocus = False
		Me.cboWorkCalendar.AssociateLabelPadding = 0
		Me.cboWorkCalendar.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboWorkCalendar.AssociateLabelText = Nothing
		Me.cboWorkCalendar.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cboWorkCalendar.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboWorkCalendar.BackColor = System.Drawing.Color.White
		Me.cboWorkCalendar.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboWorkCalendar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboWorkCalendar.Editable = True
		Me.cboWorkCalendar.FormattingEnabled = True
		Me.cboWorkCalendar.GrowOnGotFocus = False
		Me.cboWorkCalendar.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboWorkCalendar.HasAssociateLabel = False
		Me.cboWorkCalendar.IsMasterFile = False
		Me.cboWorkCalendar.Location = New System.Drawing.Point(319, 41)
		Me.cboWorkCalendar.Name = "cboWorkCalendar"
		Me.cboWorkCalendar.Size = New System.Drawing.Size(260, 21)
		Me.cboWorkCalendar.TabIndex = 4
		Me.cboWorkCalendar.Tag = "R"
		'
		'TeltanorLabel16
		'
		Me.TeltanorLabel16.AutoSize = True
		Me.TeltanorLabel16.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel16.BorderWidth = 1.3!
		Me.TeltanorLabel16.Location = New System.Drawing.Point(233, 17)
		Me.TeltanorLabel16.Name = "TeltanorLabel16"
		Me.TeltanorLabel16.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel16.Size = New System.Drawing.Size(80, 13)
		Me.TeltanorLabel16.TabIndex = 40
		Me.TeltanorLabel16.Text = "Work Location:"
		Me.TeltanorLabel16.WillDrawBorder = True
		'
		'cboLocation
		'
		Me.cboLocation.AssociateLabel = Nothing
		Me.cboLocation.AssociateLabelAutoSize = False
		Me.cboLocation.AssociateLabelHighlightOnFocus = False
		Me.cboLocation.AssociateLabelPadding = 0
		Me.cboLocation.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboLocation.AssociateLabelText = Nothing
		Me.cboLocation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cboLocation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboLocation.BackColor = System.Drawing.Color.White
		Me.cboLocation.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboLocation.Editable = True
		Me.cboLocation.FormattingEnabled = True
		Me.cboLocation.GrowOnGotFocus = False
		Me.cboLocation.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboLocation.HasAssociateLabel = False
		Me.cboLocation.IsMasterFile = False
		Me.cboLocation.Location = New System.Drawing.Point(319, 14)
		Me.cboLocation.Name = "cboLocation"
		Me.cboLocation.Size = New System.Drawing.Size(260, 21)
		Me.cboLocation.TabIndex = 1
		Me.cboLocation.Tag = "R"
		'
		'TeltanorLabel15
		'
		Me.TeltanorLabel15.AutoSize = True
		Me.TeltanorLabel15.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel15.BorderWidth = 1.3!
		Me.TeltanorLabel15.Location = New System.Drawing.Point(36, 44)
		Me.TeltanorLabel15.Name = "TeltanorLabel15"
		Me.TeltanorLabel15.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel15.Size = New System.Drawing.Size(49, 13)
		Me.TeltanorLabel15.TabIndex = 38
		Me.TeltanorLabel15.Text = "Rollover:"
		Me.TeltanorLabel15.WillDrawBorder = True
		'
		'cboRollover
		'
		Me.cboRollover.AssociateLabel = Nothing
		Me.cboRollover.AssociateLabelAutoSize = False
		Me.cboRollover.AssociateLabelHighlightOnFocus = False
		Me.cboRollover.AssociateLabelPadding = 0
		Me.cboRollover.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboRollover.AssociateLabelText = Nothing
		Me.cboRollover.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cboRollover.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboRollover.BackColor = System.Drawing.Color.White
		Me.cboRollover.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboRollover.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboRollover.Editable = True
		Me.cboRollover.FormattingEnabled = True
		Me.cboRollover.GrowOnGotFocus = False
		Me.cboRollover.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboRollover.HasAssociateLabel = False
		Me.cboRollover.IsMasterFile = False
		Me.cboRollover.Location = New System.Drawing.Point(91, 41)
		Me.cboRollover.Name = "cboRollover"
		Me.cboRollover.Size = New System.Drawing.Size(58, 21)
		Me.cboRollover.TabIndex = 3
		'
		'TeltanorLabel14
		'
		Me.TeltanorLabel14.AutoSize = True
		Me.TeltanorLabel14.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel14.BorderWidth = 1.3!
		Me.TeltanorLabel14.Location = New System.Drawing.Point(45, 17)
		Me.TeltanorLabel14.Name = "TeltanorLabel14"
		Me.TeltanorLabel14.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel14.Size = New System.Drawing.Size(40, 13)
		Me.TeltanorLabel14.TabIndex = 36
		Me.TeltanorLabel14.Text = "Status:"
		Me.TeltanorLabel14.WillDrawBorder = True
		'
		'cboStatus
		'
		Me.cboStatus.AssociateLabel = Nothing
		Me.cboStatus.AssociateLabelAutoSize = False
		Me.cboStatus.AssociateLabelHighlightOnFocus = False
		Me.cboStatus.AssociateLabelPadding = 0
		Me.cboStatus.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboStatus.AssociateLabelText = Nothing
		Me.cboStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cboStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboStatus.BackColor = System.Drawing.Color.White
		Me.cboStatus.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboStatus.Editable = True
		Me.cboStatus.FormattingEnabled = True
		Me.cboStatus.GrowOnGotFocus = False
		Me.cboStatus.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboStatus.HasAssociateLabel = False
		Me.cboStatus.IsMasterFile = False
		Me.cboStatus.Location = New System.Drawing.Point(91, 14)
		Me.cboStatus.Name = "cboStatus"
		Me.cboStatus.Size = New System.Drawing.Size(130, 21)
		Me.cboStatus.TabIndex = 0
		'
		'chkMultiplierEnabled
		'
		Me.chkMultiplierEnabled.AutoSize = True
		Me.chkMultiplierEnabled.Editable = True
		Me.chkMultiplierEnabled.Location = New System.Drawing.Point(758, 177)
		Me.chkMultiplierEnabled.Name = "chkMultiplierEnabled"
		Me.chkMultiplierEnabled.Size = New System.Drawing.Size(15, 14)
		Me.chkMultiplierEnabled.TabIndex = 23
		Me.chkMultiplierEnabled.UseVisualStyleBackColor = True
		'
		'TeltanorLabel54
		'
		Me.TeltanorLabel54.AutoSize = True
		Me.TeltanorLabel54.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel54.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel54.BorderWidth = 1.3!
		Me.TeltanorLabel54.Location = New System.Drawing.Point(636, 177)
		Me.TeltanorLabel54.Name = "TeltanorLabel54"
		Me.TeltanorLabel54.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel54.Size = New System.Drawing.Size(116, 13)
		Me.TeltanorLabel54.TabIndex = 80
		Me.TeltanorLabel54.Text = "FTE Multiplier Enabled:"
		Me.TeltanorLabel54.WillDrawBorder = True
		'
		'TeltanorLabel7
		'
		Me.TeltanorLabel7.AutoSize = True
		Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel7.BorderWidth = 1.3!
		Me.TeltanorLabel7.Location = New System.Drawing.Point(441, 177)
		Me.TeltanorLabel7.Name = "TeltanorLabel7"
		Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel7.Size = New System.Drawing.Size(74, 13)
		Me.TeltanorLabel7.TabIndex = 21
		Me.TeltanorLabel7.Text = "FTE Multiplier:"
		Me.TeltanorLabel7.WillDrawBorder = True
		'
		'txtFTEMultiplier
		'
		Me.txtFTEMultiplier.AutoCompleteCustomSource = False
		Me.txtFTEMultiplier.AutoCompleteMode = False
		Me.txtFTEMultiplier.AutoCompleteSource = False
		Me.txtFTEMultiplier.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
		Me.txtFTEMultiplier.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
		Me.txtFTEMultiplier.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
		Me.txtFTEMultiplier.ChangeBackColorOnFocus = True
		Me.txtFTEMultiplier.CharacterCasing = False
		Me.txtFTEMultiplier.DisplayZeroWhenEmpty = True
		Me.txtFTEMultiplier.Editable = True
		Me.txtFTEMultiplier.FormattedValue = ".0000"
		Me.txtFTEMultiplier.GridReturnUnformatted = False
		Me.txtFTEMultiplier.HideSelection = False
		Me.txtFTEMultiplier.Lines = False
		Me.txtFTEMultiplier.Location = New System.Drawing.Point(521, 174)
		Me.txtFTEMultiplier.MaxAmount = 999.9999R
		Me.txtFTEMultiplier.MaxLength = 8
		Me.txtFTEMultiplier.MinAmount = 0R
		Me.txtFTEMultiplier.MoneyPrecision = 4
		Me.txtFTEMultiplier.Name = "txtFTEMultiplier"
		Me.txtFTEMultiplier.ScrollBars = False
		Me.txtFTEMultiplier.Size = New System.Drawing.Size(58, 20)
		Me.txtFTEMultiplier.TabIndex = 22
		Me.txtFTEMultiplier.Text = ".0000"
		Me.txtFTEMultiplier.UnformattedLength = 7
		Me.txtFTEMultiplier.UnformattedValue = "0000000"
		Me.txtFTEMultiplier.WordWrap = False
		'
		'tabReq1
		'
		Me.tabReq1.Controls.Add(Me.GroupBox6)
		Me.tabReq1.Controls.Add(Me.GroupBox5)
		Me.tabReq1.Controls.Add(Me.GroupBox4)
		Me.tabReq1.Location = New System.Drawing.Point(4, 22)
		Me.tabReq1.Name = "tabReq1"
		Me.tabReq1.Padding = New System.Windows.Forms.Padding(3)
		Me.tabReq1.Size = New System.Drawing.Size(791, 411)
		Me.tabReq1.TabIndex = 1
		Me.tabReq1.Text = "Requirements 1"
		Me.tabReq1.UseVisualStyleBackColor = True
		'
		'GroupBox6
		'
		Me.GroupBox6.Controls.Add(Me.cboSubject6)
		Me.GroupBox6.Controls.Add(Me.cboSubject5)
		Me.GroupBox6.Controls.Add(Me.cboSubject4)
		Me.GroupBox6.Controls.Add(Me.cboSubRequired6)
		Me.GroupBox6.Controls.Add(Me.cboSubRequired5)
		Me.GroupBox6.Controls.Add(Me.cboSubRequired4)
		Me.GroupBox6.Controls.Add(Me.cboSubject3)
		Me.GroupBox6.Controls.Add(Me.cboSubject2)
		Me.GroupBox6.Controls.Add(Me.cboSubject1)
		Me.GroupBox6.Controls.Add(Me.cboSubRequired3)
		Me.GroupBox6.Controls.Add(Me.cboSubRequired2)
		Me.GroupBox6.Controls.Add(Me.cboSubRequired1)
		Me.GroupBox6.Location = New System.Drawing.Point(6, 266)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.Size = New System.Drawing.Size(782, 125)
		Me.GroupBox6.TabIndex = 44
		Me.GroupBox6.TabStop = False
		Me.GroupBox6.Text = "Subjects"
		'
		'cboSubject6
		'
		Me.cboSubject6.AssociateLabel = Nothing
		Me.cboSubject6.AssociateLabelAutoSize = False
		Me.cboSubject6.AssociateLabelHighlightOnFocus = False
		Me.cboSubject6.AssociateLabelPadding = 0
		Me.cboSubject6.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboSubject6.AssociateLabelText = Nothing
		Me.cboSubject6.BackColor = System.Drawing.Color.White
		Me.cboSubject6.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboSubject6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSubject6.Editable = True
		Me.cboSubject6.FormattingEnabled = True
		Me.cboSubject6.GrowOnGotFocus = False
		Me.cboSubject6.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboSubject6.HasAssociateLabel = False
		Me.cboSubject6.IsMasterFile = False
		Me.cboSubject6.Location = New System.Drawing.Point(497, 79)
		Me.cboSubject6.Name = "cboSubject6"
		Me.cboSubject6.Size = New System.Drawing.Size(274, 21)
		Me.cboSubject6.TabIndex = 11
		'
		'cboSubject5
		'
		Me.cboSubject5.AssociateLabel = Nothing
		Me.cboSubject5.AssociateLabelAutoSize = False
		Me.cboSubject5.AssociateLabelHighlightOnFocus = False
		Me.cboSubject5.AssociateLabelPadding = 0
		Me.cboSubject5.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboSubject5.AssociateLabelText = Nothing
		Me.cboSubject5.BackColor = System.Drawing.Color.White
		Me.cboSubject5.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboSubject5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSubject5.Editable = True
		Me.cboSubject5.FormattingEnabled = True
		Me.cboSubject5.GrowOnGotFocus = False
		Me.cboSubject5.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboSubject5.HasAssociateLabel = False
		Me.cboSubject5.IsMasterFile = False
		Me.cboSubject5.Location = New System.Drawing.Point(109, 79)
		Me.cboSubject5.Name = "cboSubject5"
		Me.cboSubject5.Size = New System.Drawing.Size(274, 21)
		Me.cboSubject5.TabIndex = 9
		'
		'cboSubject4
		'
		Me.cboSubject4.AssociateLabel = Nothing
		Me.cboSubject4.AssociateLabelAutoSize = False
		Me.cboSubject4.AssociateLabelHighlightOnFocus = False
		Me.cboSubject4.AssociateLabelPadding = 0
		Me.cboSubject4.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboSubject4.AssociateLabelText = Nothing
		Me.cboSubject4.BackColor = System.Drawing.Color.White
		Me.cboSubject4.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboSubject4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSubject4.Editable = True
		Me.cboSubject4.FormattingEnabled = True
		Me.cboSubject4.GrowOnGotFocus = False
		Me.cboSubject4.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboSubject4.HasAssociateLabel = False
		Me.cboSubject4.IsMasterFile = False
		Me.cboSubject4.Location = New System.Drawing.Point(497, 52)
		Me.cboSubject4.Name = "cboSubject4"
		Me.cboSubject4.Size = New System.Drawing.Size(274, 21)
		Me.cboSubject4.TabIndex = 7
		'
		'cboSubRequired6
		'
		Me.cboSubRequired6.AssociateLabel = Nothing
		Me.cboSubRequired6.AssociateLabelAutoSize = False
		Me.cboSubRequired6.AssociateLabelHighlightOnFocus = False
		Me.cboSubRequired6.AssociateLabelPadding = 0
		Me.cboSubRequired6.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboSubRequired6.AssociateLabelText = Nothing
		Me.cboSubRequired6.BackColor = System.Drawing.Color.White
		Me.cboSubRequired6.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboSubRequired6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSubRequired6.Editable = True
		Me.cboSubRequired6.FormattingEnabled = True
		Me.cboSubRequired6.GrowOnGotFocus = False
		Me.cboSubRequired6.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboSubRequired6.HasAssociateLabel = False
		Me.cboSubRequired6.IsMasterFile = False
		Me.cboSubRequired6.Location = New System.Drawing.Point(403, 79)
		Me.cboSubRequired6.Name = "cboSubRequired6"
		Me.cboSubRequired6.Size = New System.Drawing.Size(88, 21)
		Me.cboSubRequired6.TabIndex = 10
		'
		'cboSubRequired5
		'
		Me.cboSubRequired5.AssociateLabel = Nothing
		Me.cboSubRequired5.AssociateLabelAutoSize = False
		Me.cboSubRequired5.AssociateLabelHighlightOnFocus = False
		Me.cboSubRequired5.AssociateLabelPadding = 0
		Me.cboSubRequired5.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboSubRequired5.AssociateLabelText = Nothing
		Me.cboSubRequired5.BackColor = System.Drawing.Color.White
		Me.cboSubRequired5.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboSubRequired5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSubRequired5.Editable = True
		Me.cboSubRequired5.FormattingEnabled = True
		Me.cboSubRequired5.GrowOnGotFocus = False
		Me.cboSubRequired5.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboSubRequired5.HasAssociateLabel = False
		Me.cboSubRequired5.IsMasterFile = False
		Me.cboSubRequired5.Location = New System.Drawing.Point(15, 79)
		Me.cboSubRequired5.Name = "cboSubRequired5"
		Me.cboSubRequired5.Size = New System.Drawing.Size(88, 21)
		Me.cboSubRequired5.TabIndex = 8
		'
		'cboSubRequired4
		'
		Me.cboSubRequired4.AssociateLabel = Nothing
		Me.cboSubRequired4.AssociateLabelAutoSize = False
		Me.cboSubRequired4.AssociateLabelHighlightOnFocus = False
		Me.cboSubRequired4.AssociateLabelPadding = 0
		Me.cboSubRequired4.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboSubRequired4.AssociateLabelText = Nothing
		Me.cboSubRequired4.BackColor = System.Drawing.Color.White
		Me.cboSubRequired4.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboSubRequired4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSubRequired4.Editable = True
		Me.cboSubRequired4.FormattingEnabled = True
		Me.cboSubRequired4.GrowOnGotFocus = False
		Me.cboSubRequired4.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboSubRequired4.HasAssociateLabel = False
		Me.cboSubRequired4.IsMasterFile = False
		Me.cboSubRequired4.Location = New System.Drawing.Point(403, 52)
		Me.cboSubRequired4.Name = "cboSubRequired4"
		Me.cboSubRequired4.Size = New System.Drawing.Size(88, 21)
		Me.cboSubRequired4.TabIndex = 6
		'
		'cboSubject3
		'
		Me.cboSubject3.AssociateLabel = Nothing
		Me.cboSubject3.AssociateLabelAutoSize = False
		Me.cboSubject3.AssociateLabelHighlightOnFocus = False
		Me.cboSubject3.AssociateLabelPadding = 0
		Me.cboSubject3.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboSubject3.AssociateLabelText = Nothing
		Me.cboSubject3.BackColor = System.Drawing.Color.White
		Me.cboSubject3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboSubject3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSubject3.Editable = True
		Me.cboSubject3.FormattingEnabled = True
		Me.cboSubject3.GrowOnGotFocus = False
		Me.cboSubject3.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboSubject3.HasAssociateLabel = False
		Me.cboSubject3.IsMasterFile = False
		Me.cboSubject3.Location = New System.Drawing.Point(109, 52)
		Me.cboSubject3.Name = "cboSubject3"
		Me.cboSubject3.Size = New System.Drawing.Size(274, 21)
		Me.cboSubject3.TabIndex = 5
		'
		'cboSubject2
		'
		Me.cboSubject2.AssociateLabel = Nothing
		Me.cboSubject2.AssociateLabelAutoSize = False
		Me.cboSubject2.AssociateLabelHighlightOnFocus = False
		Me.cboSubject2.AssociateLabelPadding = 0
		Me.cboSubject2.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboSubject2.AssociateLabelText = Nothing
		Me.cboSubject2.BackColor = System.Drawing.Color.White
		Me.cboSubject2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboSubject2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSubject2.Editable = True
		Me.cboSubject2.FormattingEnabled = True
		Me.cboSubject2.GrowOnGotFocus = False
		Me.cboSubject2.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboSubject2.HasAssociateLabel = False
		Me.cboSubject2.IsMasterFile = False
		Me.cboSubject2.Location = New System.Drawing.Point(497, 25)
		Me.cboSubject2.Name = "cboSubject2"
		Me.cboSubject2.Size = New System.Drawing.Size(274, 21)
		Me.cboSubject2.TabIndex = 3
		'
		'cboSubject1
		'
		Me.cboSubject1.AssociateLabel = Nothing
		Me.cboSubject1.AssociateLabelAutoSize = False
		Me.cboSubject1.AssociateLabelHighlightOnFocus = False
		Me.cboSubject1.AssociateLabelPadding = 0
		Me.cboSubject1.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboSubject1.AssociateLabelText = Nothing
		Me.cboSubject1.BackColor = System.Drawing.Color.White
		Me.cboSubject1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboSubject1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSubject1.Editable = True
		Me.cboSubject1.FormattingEnabled = True
		Me.cboSubject1.GrowOnGotFocus = False
		Me.cboSubject1.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboSubject1.HasAssociateLabel = False
		Me.cboSubject1.IsMasterFile = False
		Me.cboSubject1.Location = New System.Drawing.Point(109, 25)
		Me.cboSubject1.Name = "cboSubject1"
		Me.cboSubject1.Size = New System.Drawing.Size(274, 21)
		Me.cboSubject1.TabIndex = 1
		'
		'cboSubRequired3
		'
		Me.cboSubRequired3.AssociateLabel = Nothing
		Me.cboSubRequired3.AssociateLabelAutoSize = False
		Me.cboSubRequired3.AssociateLabelHighlightOnFocus = False
		Me.cboSubRequired3.AssociateLabelPadding = 0
		Me.cboSubRequired3.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboSubRequired3.AssociateLabelText = Nothing
		Me.cboSubRequired3.BackColor = System.Drawing.Color.White
		Me.cboSubRequired3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboSubRequired3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSubRequired3.Editable = True
		Me.cboSubRequired3.FormattingEnabled = True
		Me.cboSubRequired3.GrowOnGotFocus = False
		Me.cboSubRequired3.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboSubRequired3.HasAssociateLabel = False
		Me.cboSubRequired3.IsMasterFile = False
		Me.cboSubRequired3.Location = New System.Drawing.Point(15, 52)
		Me.cboSubRequired3.Name = "cboSubRequired3"
		Me.cboSubRequired3.Size = New System.Drawing.Size(88, 21)
		Me.cboSubRequired3.TabIndex = 4
		'
		'cboSubRequired2
		'
		Me.cboSubRequired2.AssociateLabel = Nothing
		Me.cboSubRequired2.AssociateLabelAutoSize = False
		Me.cboSubRequired2.AssociateLabelHighlightOnFocus = False
		Me.cboSubRequired2.AssociateLabelPadding = 0
		Me.cboSubRequired2.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboSubRequired2.AssociateLabelText = Nothing
		Me.cboSubRequired2.BackColor = System.Drawing.Color.White
		Me.cboSubRequired2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboSubRequired2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSubRequired2.Editable = True
		Me.cboSubRequired2.FormattingEnabled = True
		Me.cboSubRequired2.GrowOnGotFocus = False
		Me.cboSubRequired2.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboSubRequired2.HasAssociateLabel = False
		Me.cboSubRequired2.IsMasterFile = False
		Me.cboSubRequired2.Location = New System.Drawing.Point(403, 25)
		Me.cboSubRequired2.Name = "cboSubRequired2"
		Me.cboSubRequired2.Size = New System.Drawing.Size(88, 21)
		Me.cboSubRequired2.TabIndex = 2
		'
		'cboSubRequired1
		'
		Me.cboSubRequired1.AssociateLabel = Nothing
		Me.cboSubRequired1.AssociateLabelAutoSize = False
		Me.cboSubRequired1.AssociateLabelHighlightOnFocus = False
		Me.cboSubRequired1.AssociateLabelPadding = 0
		Me.cboSubRequired1.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboSubRequired1.AssociateLabelText = Nothing
		Me.cboSubRequired1.BackColor = System.Drawing.Color.White
		Me.cboSubRequired1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboSubRequired1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSubRequired1.Editable = True
		Me.cboSubRequired1.FormattingEnabled = True
		Me.cboSubRequired1.GrowOnGotFocus = False
		Me.cboSubRequired1.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboSubRequired1.HasAssociateLabel = False
		Me.cboSubRequired1.IsMasterFile = False
		Me.cboSubRequired1.Location = New System.Drawing.Point(15, 25)
		Me.cboSubRequired1.Name = "cboSubRequired1"
		Me.cboSubRequired1.Size = New System.Drawing.Size(88, 21)
		Me.cboSubRequired1.TabIndex = 0
		'
		'GroupBox5
		'
		Me.GroupBox5.Controls.Add(Me.cboEdProgram3)
		Me.GroupBox5.Controls.Add(Me.cboEdProgram2)
		Me.GroupBox5.Controls.Add(Me.cboEdProgram1)
		Me.GroupBox5.Controls.Add(Me.TeltanorLabel48)
		Me.GroupBox5.Controls.Add(Me.TeltanorLabel49)
		Me.GroupBox5.Controls.Add(Me.TeltanorLabel50)
		Me.GroupBox5.Controls.Add(Me.cboEdDegree3)
		Me.GroupBox5.Controls.Add(Me.cboEdDegree2)
		Me.GroupBox5.Controls.Add(Me.cboEdDegree1)
		Me.GroupBox5.Controls.Add(Me.cboEdRequired3)
		Me.GroupBox5.Controls.Add(Me.cboEdRequired2)
		Me.GroupBox5.Controls.Add(Me.cboEdRequired1)
		Me.GroupBox5.Location = New System.Drawing.Point(6, 136)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(782, 125)
		Me.GroupBox5.TabIndex = 43
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "Education"
		'
		'cboEdProgram3
		'
		Me.cboEdProgram3.AssociateLabel = Nothing
		Me.cboEdProgram3.AssociateLabelAutoSize = False
		Me.cboEdProgram3.AssociateLabelHighlightOnFocus = False
		Me.cboEdProgram3.AssociateLabelPadding = 0
		Me.cboEdProgram3.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboEdProgram3.AssociateLabelText = Nothing
		Me.cboEdProgram3.BackColor = System.Drawing.Color.White
		Me.cboEdProgram3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboEdProgram3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboEdProgram3.Editable = True
		Me.cboEdProgram3.FormattingEnabled = True
		Me.cboEdProgram3.GrowOnGotFocus = False
		Me.cboEdProgram3.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboEdProgram3.HasAssociateLabel = False
		Me.cboEdProgram3.IsMasterFile = False
		Me.cboEdProgram3.Location = New System.Drawing.Point(497, 79)
		Me.cboEdProgram3.Name = "cboEdProgram3"
		Me.cboEdProgram3.Size = New System.Drawing.Size(274, 21)
		Me.cboEdProgram3.TabIndex = 8
		'
		'cboEdProgram2
		'
		Me.cboEdProgram2.AssociateLabel = Nothing
		Me.cboEdProgram2.AssociateLabelAutoSize = False
		Me.cboEdProgram2.AssociateLabelHighlightOnFocus = False
		Me.cboEdProgram2.AssociateLabelPadding = 0
		Me.cboEdProgram2.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboEdProgram2.AssociateLabelText = Nothing
		Me.cboEdProgram2.BackColor = System.Drawing.Color.White
		Me.cboEdProgram2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboEdProgram2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboEdProgram2.Editable = True
		Me.cboEdProgram2.FormattingEnabled = True
		Me.cboEdProgram2.GrowOnGotFocus = False
		Me.cboEdProgram2.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboEdProgram2.HasAssociateLabel = False
		Me.cboEdProgram2.IsMasterFile = False
		Me.cboEdProgram2.Location = New System.Drawing.Point(497, 52)
		Me.cboEdProgram2.Name = "cboEdProgram2"
		Me.cboEdProgram2.Size = New System.Drawing.Size(274, 21)
		Me.cboEdProgram2.TabIndex = 5
		'
		'cboEdProgram1
		'
		Me.cboEdProgram1.AssociateLabel = Nothing
		Me.cboEdProgram1.AssociateLabelAutoSize = False
		Me.cboEdProgram1.AssociateLabelHighlightOnFocus = False
		Me.cboEdProgram1.AssociateLabelPadding = 0
		Me.cboEdProgram1.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboEdProgram1.AssociateLabelText = Nothing
		Me.cboEdProgram1.BackColor = System.Drawing.Color.White
		Me.cboEdProgram1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboEdProgram1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboEdProgram1.Editable = True
		Me.cboEdProgram1.FormattingEnabled = True
		Me.cboEdProgram1.GrowOnGotFocus = False
		Me.cboEdProgram1.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboEdProgram1.HasAssociateLabel = False
		Me.cboEdProgram1.IsMasterFile = False
		Me.cboEdProgram1.Location = New System.Drawing.Point(497, 25)
		Me.cboEdProgram1.Name = "cboEdProgram1"
		Me.cboEdProgram1.Size = New System.Drawing.Size(274, 21)
		Me.cboEdProgram1.TabIndex = 2
		'
		'TeltanorLabel48
		'
		Me.TeltanorLabel48.AutoSize = True
		Me.TeltanorLabel48.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel48.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel48.BorderWidth = 1.3!
		Me.TeltanorLabel48.Location = New System.Drawing.Point(442, 82)
		Me.TeltanorLabel48.Name = "TeltanorLabel48"
		Me.TeltanorLabel48.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel48.Size = New System.Drawing.Size(49, 13)
		Me.TeltanorLabel48.TabIndex = 11
		Me.TeltanorLabel48.Text = "Program:"
		Me.TeltanorLabel48.WillDrawBorder = True
		'
		'TeltanorLabel49
		'
		Me.TeltanorLabel49.AutoSize = True
		Me.TeltanorLabel49.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel49.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel49.BorderWidth = 1.3!
		Me.TeltanorLabel49.Location = New System.Drawing.Point(442, 55)
		Me.TeltanorLabel49.Name = "TeltanorLabel49"
		Me.TeltanorLabel49.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel49.Size = New System.Drawing.Size(49, 13)
		Me.TeltanorLabel49.TabIndex = 9
		Me.TeltanorLabel49.Text = "Program:"
		Me.TeltanorLabel49.WillDrawBorder = True
		'
		'TeltanorLabel50
		'
		Me.TeltanorLabel50.AutoSize = True
		Me.TeltanorLabel50.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel50.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel50.BorderWidth = 1.3!
		Me.TeltanorLabel50.Location = New System.Drawing.Point(442, 28)
		Me.TeltanorLabel50.Name = "TeltanorLabel50"
		Me.TeltanorLabel50.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel50.Size = New System.Drawing.Size(49, 13)
		Me.TeltanorLabel50.TabIndex = 7
		Me.TeltanorLabel50.Text = "Program:"
		Me.TeltanorLabel50.WillDrawBorder = True
		'
		'cboEdDegree3
		'
		Me.cboEdDegree3.AssociateLabel = Nothing
		Me.cboEdDegree3.AssociateLabelAutoSize = False
		Me.cboEdDegree3.AssociateLabelHighlightOnFocus = False
		Me.cboEdDegree3.AssociateLabelPadding = 0
		Me.cboEdDegree3.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboEdDegree3.AssociateLabelText = Nothing
		Me.cboEdDegree3.BackColor = System.Drawing.Color.White
		Me.cboEdDegree3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboEdDegree3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboEdDegree3.Editable = True
		Me.cboEdDegree3.FormattingEnabled = True
		Me.cboEdDegree3.GrowOnGotFocus = False
		Me.cboEdDegree3.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboEdDegree3.HasAssociateLabel = False
		Me.cboEdDegree3.IsMasterFile = False
		Me.cboEdDegree3.Location = New System.Drawing.Point(109, 79)
		Me.cboEdDegree3.Name = "cboEdDegree3"
		Me.cboEdDegree3.Size = New System.Drawing.Size(274, 21)
		Me.cboEdDegree3.TabIndex = 7
		'
		'cboEdDegree2
		'
		Me.cboEdDegree2.AssociateLabel = Nothing
		Me.cboEdDegree2.AssociateLabelAutoSize = False
		Me.cboEdDegree2.AssociateLabelHighlightOnFocus = False
		Me.cboEdDegree2.AssociateLabelPadding = 0
		Me.cboEdDegree2.AssociateLabelPosition = TELTANORCaptionlabelPosition.Left
		Me.cboEdDegree2.AssociateLabelText = Nothing
		Me.cboEdDegree2.BackColor = System.Drawing.Color.White
		Me.cboEdDegree2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
		Me.cboEdDegree2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboEdDegree2.Editable = True
		Me.cboEdDegree2.FormattingEnabled = True
		Me.cboEdDegree2.GrowOnGotFocus = False
		Me.cboEdDegree2.GrowToFit = TELTANORControlGrowToFitSpecs.None
		Me.cboEdDegree2.HasAssociateLabel = False
		Me.cboEdDegree2.IsMasterFile = False
		Me.cboEdDegree2.Location = New System.Drawing.Point(109, 52)
		Me.cboEdDegree2.Name = "cboEdDegree2"
	End Sub

End Class
