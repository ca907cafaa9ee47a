Partial Class frmDAPMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'dtpPosStart
        '
        Me.dtpPosStart.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.dtpPosStart.AssociateLabelText = Nothing
        Me.dtpPosStart.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpPosStart.ChangeBackColorOnFocus = True
        Me.dtpPosStart.CustomFormat = "MM/dd/yyyy"
        Me.dtpPosStart.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.NoAction
        Me.dtpPosStart.DateOnScreen = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.dtpPosStart.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMddyyyy
        Me.dtpPosStart.Editable = True
        Me.dtpPosStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPosStart.HasAssociateLabel = False
        Me.dtpPosStart.Location = New System.Drawing.Point(91, 45)
        Me.dtpPosStart.Name = "dtpPosStart"
        Me.dtpPosStart.Size = New System.Drawing.Size(84, 20)
        Me.dtpPosStart.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.DefaultCalendar
        Me.dtpPosStart.TabIndex = 2
        Me.dtpPosStart.TabStop = False
        Me.dtpPosStart.Tag = "R"
        Me.dtpPosStart.Value = New Date(2008, 3, 14, 0, 0, 0, 0)
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(13, 49)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(72, 13)
        Me.TeltanorLabel10.TabIndex = 35
        Me.TeltanorLabel10.Text = "Position Start:"
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'txtComment
        '
        Me.txtComment.AllowNegativeNumbers = False
        Me.txtComment.AssociateLabel = Nothing
        Me.txtComment.AssociateLabelAutoSize = False
        Me.txtComment.AssociateLabelHighlightOnFocus = False
        Me.txtComment.AssociateLabelPadding = 0
        Me.txtComment.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.txtComment.AssociateLabelText = Nothing
        Me.txtComment.BackColor = System.Drawing.Color.White
        Me.txtComment.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtComment.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtComment.ChangeBackColorOnFocus = True
        Me.txtComment.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
        Me.txtComment.Editable = True
        Me.txtComment.EnforceLowerCase = False
        Me.txtComment.EnforceNormalCase = False
        Me.txtComment.EnforceUpperCase = False
        Me.txtComment.HasAssociateLabel = False
        Me.txtComment.Location = New System.Drawing.Point(91, 19)
        Me.txtComment.MaxLength = 50
        Me.txtComment.MoneyPrecision = 2
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(450, 20)
        Me.txtComment.StripTabsAndNewlinesFromClipboardText = False
        Me.txtComment.StripTabsFromClipboardText = True
        Me.txtComment.TabIndex = 0
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(31, 23)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(54, 13)
        Me.TeltanorLabel8.TabIndex = 31
        Me.TeltanorLabel8.Text = "Comment:"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'dtpAppClose
        '
        Me.dtpAppClose.AssociateLabel = Nothing
        Me.dtpAppClose.AssociateLabelAutoSize = False
        Me.dtpAppClose.AssociateLabelHighlightOnFocus = False
        Me.dtpAppClose.AssociateLabelPadding = 0
        Me.dtpAppClose.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.dtpAppClose.AssociateLabelText = Nothing
        Me.dtpAppClose.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpAppClose.ChangeBackColorOnFocus = True
        Me.dtpAppClose.CustomFormat = "MM/dd/yyyy"
        Me.dtpAppClose.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.NoAction
        Me.dtpAppClose.DateOnScreen = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.dtpAppClose.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMddyyyy
        Me.dtpAppClose.Editable = True
        Me.dtpAppClose.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAppClose.HasAssociateLabel = False
        Me.dtpAppClose.Location = New System.Drawing.Point(622, 44)
        Me.dtpAppClose.Name = "dtpAppClose"
        Me.dtpAppClose.Size = New System.Drawing.Size(84, 20)
        Me.dtpAppClose.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.DefaultCalendar
        Me.dtpAppClose.TabIndex = 5
        Me.dtpAppClose.TabStop = False
        Me.dtpAppClose.Value = New Date(2008, 3, 14, 0, 0, 0, 0)
        '
        'TeltanorLabel13
        '
        Me.TeltanorLabel13.AutoSize = True
        Me.TeltanorLabel13.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel13.BorderWidth = 1.3!
        Me.TeltanorLabel13.Location = New System.Drawing.Point(580, 48)
        Me.TeltanorLabel13.Name = "TeltanorLabel13"
        Me.TeltanorLabel13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.Size = New System.Drawing.Size(36, 13)
        Me.TeltanorLabel13.TabIndex = 41
        Me.TeltanorLabel13.Text = "Close:"
        Me.TeltanorLabel13.WillDrawBorder = True
        '
        'dtpPosEnd
        '
        Me.dtpPosEnd.AssociateLabel = Nothing
        Me.dtpPosEnd.AssociateLabelAutoSize = False
        Me.dtpPosEnd.AssociateLabelHighlightOnFocus = False
        Me.dtpPosEnd.AssociateLabelPadding = 0
        Me.dtpPosEnd.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.dtpPosEnd.AssociateLabelText = Nothing
        Me.dtpPosEnd.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpPosEnd.ChangeBackColorOnFocus = True
        Me.dtpPosEnd.CustomFormat = "MM/dd/yyyy"
        Me.dtpPosEnd.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.NoAction
        Me.dtpPosEnd.DateOnScreen = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.dtpPosEnd.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMddyyyy
        Me.dtpPosEnd.Editable = True
        Me.dtpPosEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPosEnd.HasAssociateLabel = False
        Me.dtpPosEnd.Location = New System.Drawing.Point(244, 45)
        Me.dtpPosEnd.Name = "dtpPosEnd"
        Me.dtpPosEnd.Size = New System.Drawing.Size(84, 20)
        Me.dtpPosEnd.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.DefaultCalendar
        Me.dtpPosEnd.TabIndex = 3
        Me.dtpPosEnd.TabStop = False
        Me.dtpPosEnd.Value = New Date(2008, 3, 14, 0, 0, 0, 0)
        '
        'dtpBoardApprDate
        '
        Me.dtpBoardApprDate.AssociateLabel = Nothing
        Me.dtpBoardApprDate.AssociateLabelAutoSize = False
        Me.dtpBoardApprDate.AssociateLabelHighlightOnFocus = False
        Me.dtpBoardApprDate.AssociateLabelPadding = 0
        Me.dtpBoardApprDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.dtpBoardApprDate.AssociateLabelText = Nothing
        Me.dtpBoardApprDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpBoardApprDate.ChangeBackColorOnFocus = True
        Me.dtpBoardApprDate.CustomFormat = "MM/dd/yyyy"
        Me.dtpBoardApprDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.NoAction
        Me.dtpBoardApprDate.DateOnScreen = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.dtpBoardApprDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMddyyyy
        Me.dtpBoardApprDate.Editable = True
        Me.dtpBoardApprDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBoardApprDate.HasAssociateLabel = False
        Me.dtpBoardApprDate.Location = New System.Drawing.Point(622, 18)
        Me.dtpBoardApprDate.Name = "dtpBoardApprDate"
        Me.dtpBoardApprDate.RightToLeftLayout = True
        Me.dtpBoardApprDate.Size = New System.Drawing.Size(84, 20)
        Me.dtpBoardApprDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.DefaultCalendar
        Me.dtpBoardApprDate.TabIndex = 1
        Me.dtpBoardApprDate.TabStop = False
        Me.dtpBoardApprDate.Value = New Date(2008, 3, 14, 0, 0, 0, 0)
        '
        'dtpAppOpen
        '
        Me.dtpAppOpen.AssociateLabel = Nothing
        Me.dtpAppOpen.AssociateLabelAutoSize = False
        Me.dtpAppOpen.AssociateLabelHighlightOnFocus = False
        Me.dtpAppOpen.AssociateLabelPadding = 0
        Me.dtpAppOpen.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.dtpAppOpen.AssociateLabelText = Nothing
        Me.dtpAppOpen.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpAppOpen.ChangeBackColorOnFocus = True
        Me.dtpAppOpen.CustomFormat = "MM/dd/yyyy"
        Me.dtpAppOpen.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.NoAction
        Me.dtpAppOpen.DateOnScreen = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.dtpAppOpen.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMddyyyy
        Me.dtpAppOpen.Editable = True
        Me.dtpAppOpen.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAppOpen.HasAssociateLabel = False
        Me.dtpAppOpen.Location = New System.Drawing.Point(457, 45)
        Me.dtpAppOpen.Name = "dtpAppOpen"
        Me.dtpAppOpen.Size = New System.Drawing.Size(84, 20)
        Me.dtpAppOpen.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.DefaultCalendar
        Me.dtpAppOpen.TabIndex = 4
        Me.dtpAppOpen.TabStop = False
        Me.dtpAppOpen.Value = New Date(2008, 3, 14, 0, 0, 0, 0)
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(584, 21)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel9.TabIndex = 33
        Me.TeltanorLabel9.Text = "Appr:"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'TeltanorLabel12
        '
        Me.TeltanorLabel12.AutoSize = True
        Me.TeltanorLabel12.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel12.BorderWidth = 1.3!
        Me.TeltanorLabel12.Location = New System.Drawing.Point(360, 48)
        Me.TeltanorLabel12.Name = "TeltanorLabel12"
        Me.TeltanorLabel12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.Size = New System.Drawing.Size(91, 13)
        Me.TeltanorLabel12.TabIndex = 39
        Me.TeltanorLabel12.Text = "Application Open:"
        Me.TeltanorLabel12.WillDrawBorder = True
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.AutoSize = True
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(209, 49)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(29, 13)
        Me.TeltanorLabel11.TabIndex = 37
        Me.TeltanorLabel11.Text = "End:"
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'TabAddresses
        '
        Me.TabAddresses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabAddresses.CausesValidation = False
        Me.TabAddresses.Controls.Add(Me.tabDesc)
        Me.TabAddresses.Controls.Add(Me.tabReq1)
        Me.TabAddresses.Controls.Add(Me.tabReq2)
        Me.TabAddresses.Controls.Add(Me.tabAccounts)
        Me.TabAddresses.Controls.Add(Me.tabApproval)
        Me.TabAddresses.Controls.Add(Me.tabList)
        Me.TabAddresses.Location = New System.Drawing.Point(13, 229)
        Me.TabAddresses.Name = "TabAddresses"
        Me.TabAddresses.SelectedIndex = 0
        Me.TabAddresses.Size = New System.Drawing.Size(799, 437)
        Me.TabAddresses.TabIndex = 14
        '
        'tabDesc
        '
        Me.tabDesc.Controls.Add(Me.grpBonusCodes)
        Me.tabDesc.Controls.Add(Me.GroupBox2)
        Me.tabDesc.Controls.Add(Me.GroupBox1)
        Me.tabDesc.Location = New System.Drawing.Point(4, 22)
        Me.tabDesc.Name = "tabDesc"
        Me.tabDesc.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDesc.Size = New System.Drawing.Size(791, 411)
        Me.tabDesc.TabIndex = 0
        Me.tabDesc.Text = "Description"
        Me.tabDesc.UseVisualStyleBackColor = True
        '
        'grpBonusCodes
        '
        Me.grpBonusCodes.BackColor = System.Drawing.Color.DimGray
        Me.grpBonusCodes.Controls.Add(Me.TeltanorLabel36)
        Me.grpBonusCodes.Controls.Add(Me.TeltanorLabel38)
        Me.grpBonusCodes.Controls.Add(Me.cboBonus5)
        Me.grpBonusCodes.Controls.Add(Me.cboBonus4)
        Me.grpBonusCodes.Controls.Add(Me.TeltanorLabel37)
        Me.grpBonusCodes.Controls.Add(Me.cboBonus3)
        Me.grpBonusCodes.Controls.Add(Me.TeltanorLabel35)
        Me.grpBonusCodes.Controls.Add(Me.cboBonus2)
        Me.grpBonusCodes.Controls.Add(Me.TeltanorLabel34)
        Me.grpBonusCodes.Controls.Add(Me.cboBonus1)
        Me.grpBonusCodes.Location = New System.Drawing.Point(3, 314)
        Me.grpBonusCodes.Name = "grpBonusCodes"
        Me.grpBonusCodes.Size = New System.Drawing.Size(782, 94)
        Me.grpBonusCodes.TabIndex = 41
        Me.grpBonusCodes.TabStop = False
        Me.grpBonusCodes.Visible = False
        '
        'TeltanorLabel36
        '
        Me.TeltanorLabel36.AutoSize = True
        Me.TeltanorLabel36.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel36.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel36.BorderWidth = 1.3!
        Me.TeltanorLabel36.Location = New System.Drawing.Point(421, 44)
        Me.TeltanorLabel36.Name = "TeltanorLabel36"
        Me.TeltanorLabel36.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel36.Size = New System.Drawing.Size(49, 13)
        Me.TeltanorLabel36.TabIndex = 85
        Me.TeltanorLabel36.Text = "Bonus 4:"
        Me.TeltanorLabel36.WillDrawBorder = True
        '
        'TeltanorLabel38
        '
        Me.TeltanorLabel38.AutoSize = True
        Me.TeltanorLabel38.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel38.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel38.BorderWidth = 1.3!
        Me.TeltanorLabel38.Location = New System.Drawing.Point(16, 71)
        Me.TeltanorLabel38.Name = "TeltanorLabel38"
        Me.TeltanorLabel38.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel38.Size = New System.Drawing.Size(49, 13)
        Me.TeltanorLabel38.TabIndex = 87
        Me.TeltanorLabel38.Text = "Bonus 5:"
        Me.TeltanorLabel38.WillDrawBorder = True
        '
        'cboBonus5
        '
        Me.cboBonus5.AssociateLabel = Nothing
        Me.cboBonus5.AssociateLabelAutoSize = False
        Me.cboBonus5.AssociateLabelHighlightOnFocus = False
        Me.cboBonus5.AssociateLabelPadding = 0
        Me.cboBonus5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.cboBonus5.AssociateLabelText = Nothing
        Me.cboBonus5.BackColor = System.Drawing.Color.White
        Me.cboBonus5.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboBonus5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBonus5.Editable = True
        Me.cboBonus5.FormattingEnabled = True
        Me.cboBonus5.GrowOnGotFocus = False
        Me.cboBonus5.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.AllAvailableSpace
        Me.cboBonus5.HasAssociateLabel = False
        Me.cboBonus5.IsMasterFile = False
        Me.cboBonus5.Location = New System.Drawing.Point(70, 68)
        Me.cboBonus5.Name = "cboBonus5"
        Me.cboBonus5.Size = New System.Drawing.Size(301, 21)
        Me.cboBonus5.TabIndex = 4
        '
        'cboBonus4
        '
        Me.cboBonus4.AssociateLabel = Nothing
        Me.cboBonus4.AssociateLabelAutoSize = False
        Me.cboBonus4.AssociateLabelHighlightOnFocus = False
        Me.cboBonus4.AssociateLabelPadding = 0
        Me.cboBonus4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.cboBonus4.AssociateLabelText = Nothing
        Me.cboBonus4.BackColor = System.Drawing.Color.White
        Me.cboBonus4.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboBonus4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBonus4.Editable = True
        Me.cboBonus4.FormattingEnabled = True
        Me.cboBonus4.GrowOnGotFocus = False
        Me.cboBonus4.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.AllAvailableSpace
        Me.cboBonus4.HasAssociateLabel = False
        Me.cboBonus4.IsMasterFile = False
        Me.cboBonus4.Location = New System.Drawing.Point(475, 41)
        Me.cboBonus4.Name = "cboBonus4"
        Me.cboBonus4.Size = New System.Drawing.Size(301, 21)
        Me.cboBonus4.TabIndex = 3
        '
        'TeltanorLabel37
        '
        Me.TeltanorLabel37.AutoSize = True
        Me.TeltanorLabel37.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel37.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel37.BorderWidth = 1.3!
        Me.TeltanorLabel37.Location = New System.Drawing.Point(16, 44)
        Me.TeltanorLabel37.Name = "TeltanorLabel37"
        Me.TeltanorLabel37.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel37.Size = New System.Drawing.Size(49, 13)
        Me.TeltanorLabel37.TabIndex = 83
        Me.TeltanorLabel37.Text = "Bonus 3:"
        Me.TeltanorLabel37.WillDrawBorder = True
        '
        'cboBonus3
        '
        Me.cboBonus3.AssociateLabel = Nothing
        Me.cboBonus3.AssociateLabelAutoSize = False
        Me.cboBonus3.AssociateLabelHighlightOnFocus = False
        Me.cboBonus3.AssociateLabelPadding = 0
        Me.cboBonus3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.cboBonus3.AssociateLabelText = Nothing
        Me.cboBonus3.BackColor = System.Drawing.Color.White
        Me.cboBonus3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboBonus3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBonus3.Editable = True
        Me.cboBonus3.FormattingEnabled = True
        Me.cboBonus3.GrowOnGotFocus = False
        Me.cboBonus3.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.AllAvailableSpace
        Me.cboBonus3.HasAssociateLabel = False
        Me.cboBonus3.IsMasterFile = False
        Me.cboBonus3.Location = New System.Drawing.Point(70, 41)
        Me.cboBonus3.Name = "cboBonus3"
        Me.cboBonus3.Size = New System.Drawing.Size(301, 21)
        Me.cboBonus3.TabIndex = 2
        '
        'TeltanorLabel35
        '
        Me.TeltanorLabel35.AutoSize = True
        Me.TeltanorLabel35.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel35.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel35.BorderWidth = 1.3!
        Me.TeltanorLabel35.Location = New System.Drawing.Point(420, 20)
        Me.TeltanorLabel35.Name = "TeltanorLabel35"
        Me.TeltanorLabel35.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel35.Size = New System.Drawing.Size(49, 13)
        Me.TeltanorLabel35.TabIndex = 81
        Me.TeltanorLabel35.Text = "Bonus 2:"
        Me.TeltanorLabel35.WillDrawBorder = True
        '
        'cboBonus2
        '
        Me.cboBonus2.AssociateLabel = Nothing
        Me.cboBonus2.AssociateLabelAutoSize = False
        Me.cboBonus2.AssociateLabelHighlightOnFocus = False
        Me.cboBonus2.AssociateLabelPadding = 0
        Me.cboBonus2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.cboBonus2.AssociateLabelText = Nothing
        Me.cboBonus2.BackColor = System.Drawing.Color.White
        Me.cboBonus2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboBonus2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBonus2.Editable = True
        Me.cboBonus2.FormattingEnabled = True
        Me.cboBonus2.GrowOnGotFocus = False
        Me.cboBonus2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.AllAvailableSpace
        Me.cboBonus2.HasAssociateLabel = False
        Me.cboBonus2.IsMasterFile = False
        Me.cboBonus2.Location = New System.Drawing.Point(475, 14)
        Me.cboBonus2.Name = "cboBonus2"
        Me.cboBonus2.Size = New System.Drawing.Size(301, 21)
        Me.cboBonus2.TabIndex = 1
        '
        'TeltanorLabel34
        '
        Me.TeltanorLabel34.AutoSize = True
        Me.TeltanorLabel34.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel34.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel34.BorderWidth = 1.3!
        Me.TeltanorLabel34.Location = New System.Drawing.Point(16, 17)
        Me.TeltanorLabel34.Name = "TeltanorLabel34"
        Me.TeltanorLabel34.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel34.Size = New System.Drawing.Size(49, 13)
        Me.TeltanorLabel34.TabIndex = 79
        Me.TeltanorLabel34.Text = "Bonus 1:"
        Me.TeltanorLabel34.WillDrawBorder = True
        '
        'cboBonus1
        '
        Me.cboBonus1.AssociateLabel = Nothing
        Me.cboBonus1.AssociateLabelAutoSize = False
        Me.cboBonus1.AssociateLabelHighlightOnFocus = False
        Me.cboBonus1.AssociateLabelPadding = 0
        Me.cboBonus1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.cboBonus1.AssociateLabelText = Nothing
        Me.cboBonus1.BackColor = System.Drawing.Color.White
        Me.cboBonus1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboBonus1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBonus1.Editable = True
        Me.cboBonus1.FormattingEnabled = True
        Me.cboBonus1.GrowOnGotFocus = False
        Me.cboBonus1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.AllAvailableSpace
        Me.cboBonus1.HasAssociateLabel = False
        Me.cboBonus1.IsMasterFile = False
        Me.cboBonus1.Location = New System.Drawing.Point(70, 14)
        Me.cboBonus1.Name = "cboBonus1"
        Me.cboBonus1.Size = New System.Drawing.Size(301, 21)
        Me.cboBonus1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel57)
        Me.GroupBox2.Controls.Add(Me.cboAbsenceLoc)
        Me.GroupBox2.Controls.Add(Me.txtMaxOverlap)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel24)
        Me.GroupBox2.Controls.Add(Me.Placement1)
        Me.GroupBox2.Controls.Add(Me.txtOrgLevel)
        Me.GroupBox2.Controls.Add(Me.qlSeniorityNotOnFile)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel33)
        Me.GroupBox2.Controls.Add(Me.cboSeniority)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel32)
        Me.GroupBox2.Controls.Add(Me.cboExperience)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel31)
        Me.GroupBox2.Controls.Add(Me.cboContractType)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel30)
        Me.GroupBox2.Controls.Add(Me.cboJobSharing)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel29)
        Me.GroupBox2.Controls.Add(Me.cboProjOpen)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel28)
        Me.GroupBox2.Controls.Add(Me.cboPosBenefits)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel27)
        Me.GroupBox2.Controls.Add(Me.txtProjectionAmt)
        Me.GroupBox2.Controls.Add(Me.cboCalculateFlag)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel23)
        Me.GroupBox2.Controls.Add(Me.txtFTE)
        Me.GroupBox2.Controls.Add(Me.txtWorkShift)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel22)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel21)
        Me.GroupBox2.Controls.Add(Me.txtDaysWeek)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel20)
        Me.GroupBox2.Controls.Add(Me.txtHoursDay)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel19)
        Me.GroupBox2.Controls.Add(Me.txtDaysYear)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel18)
        Me.GroupBox2.Controls.Add(Me.txtMonthYear)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel17)
        Me.GroupBox2.Controls.Add(Me.cboWorkCalendar)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel16)
        Me.GroupBox2.Controls.Add(Me.cboLocation)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel15)
        Me.GroupBox2.Controls.Add(Me.cboRollover)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel14)
        Me.GroupBox2.Controls.Add(Me.cboStatus)
        Me.GroupBox2.Controls.Add(Me.chkMultiplierEnabled)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel54)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel7)
        Me.GroupBox2.Controls.Add(Me.txtFTEMultiplier)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 86)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(782, 232)
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.TabStop = False
        '
        'TeltanorLabel57
        '
        Me.TeltanorLabel57.AutoSize = True
        Me.TeltanorLabel57.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel57.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel57.BorderWidth = 1.3!
        Me.TeltanorLabel57.Location = New System.Drawing.Point(12, 204)
        Me.TeltanorLabel57.Name = "TeltanorLabel57"
        Me.TeltanorLabel57.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel57.Size = New System.Drawing.Size(73, 13)
        Me.TeltanorLabel57.TabIndex = 85
        Me.TeltanorLabel57.Text = "Absence Loc:"
        Me.TeltanorLabel57.WillDrawBorder = True
        '
        'cboAbsenceLoc
        '
        Me.cboAbsenceLoc.AssociateLabel = Nothing
        Me.cboAbsenceLoc.AssociateLabelAutoSize = False
        Me.cboAbsenceLoc.AssociateLabelHighlightOnFocus = False
        Me.cboAbsenceLoc.AssociateLabelPadding = 0
        Me.cboAbsenceLoc.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.cboAbsenceLoc.AssociateLabelText = Nothing
        Me.cboAbsenceLoc.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboAbsenceLoc.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboAbsenceLoc.BackColor = System.Drawing.Color.White
        Me.cboAbsenceLoc.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboAbsenceLoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAbsenceLoc.Editable = True
        Me.cboAbsenceLoc.FormattingEnabled = True
        Me.cboAbsenceLoc.GrowOnGotFocus = False
        Me.cboAbsenceLoc.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.AllAvailableSpace
        Me.cboAbsenceLoc.HasAssociateLabel = False
        Me.cboAbsenceLoc.IsMasterFile = False
        Me.cboAbsenceLoc.Location = New System.Drawing.Point(91, 201)
        Me.cboAbsenceLoc.Name = "cboAbsenceLoc"
        Me.cboAbsenceLoc.Size = New System.Drawing.Size(252, 21)
        Me.cboAbsenceLoc.TabIndex = 84
        Me.cboAbsenceLoc.Tag = "R"
        '
        'txtMaxOverlap
        '
        Me.txtMaxOverlap.AllowNegativeNumbers = False
        Me.txtMaxOverlap.AssociateLabel = Nothing
        Me.txtMaxOverlap.AssociateLabelAutoSize = False
        Me.txtMaxOverlap.AssociateLabelHighlightOnFocus = False
        Me.txtMaxOverlap.AssociateLabelPadding = 0
        Me.txtMaxOverlap.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.txtMaxOverlap.AssociateLabelText = Nothing
        Me.txtMaxOverlap.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaxOverlap.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaxOverlap.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtMaxOverlap.ChangeBackColorOnFocus = True
        Me.txtMaxOverlap.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.DigitsOnly
        Me.txtMaxOverlap.Editable = True
        Me.txtMaxOverlap.EnforceLowerCase = False
        Me.txtMaxOverlap.EnforceNormalCase = False
        Me.txtMaxOverlap.EnforceUpperCase = False
        Me.txtMaxOverlap.HasAssociateLabel = False
        Me.txtMaxOverlap.Location = New System.Drawing.Point(754, 68)
        Me.txtMaxOverlap.MaxLength = 2
        Me.txtMaxOverlap.MoneyPrecision = 0
        Me.txtMaxOverlap.Name = "txtMaxOverlap"
        Me.txtMaxOverlap.Size = New System.Drawing.Size(19, 20)
        Me.txtMaxOverlap.StripTabsAndNewlinesFromClipboardText = False
        Me.txtMaxOverlap.StripTabsFromClipboardText = True
        Me.txtMaxOverlap.TabIndex = 11
        '
        'TeltanorLabel24
        '
        Me.TeltanorLabel24.AutoSize = True
        Me.TeltanorLabel24.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel24.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel24.BorderWidth = 1.3!
        Me.TeltanorLabel24.Location = New System.Drawing.Point(654, 71)
        Me.TeltanorLabel24.Name = "TeltanorLabel24"
        Me.TeltanorLabel24.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel24.Size = New System.Drawing.Size(94, 13)
        Me.TeltanorLabel24.TabIndex = 83
        Me.TeltanorLabel24.Text = "Maximum Overlap:"
        Me.TeltanorLabel24.WillDrawBorder = True
        '
        'txtOrgLevel
        '
        Me.txtOrgLevel.AllowNegativeNumbers = False
        Me.txtOrgLevel.AssociateLabel = Nothing
        Me.txtOrgLevel.AssociateLabelAutoSize = False
        Me.txtOrgLevel.AssociateLabelHighlightOnFocus = False
        Me.txtOrgLevel.AssociateLabelPadding = 0
        Me.txtOrgLevel.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.txtOrgLevel.AssociateLabelText = Nothing
        Me.txtOrgLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtOrgLevel.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrgLevel.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtOrgLevel.ChangeBackColorOnFocus = True
        Me.txtOrgLevel.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.DigitsOnly
        Me.txtOrgLevel.Editable = False
        Me.txtOrgLevel.EnforceLowerCase = False
        Me.txtOrgLevel.EnforceNormalCase = False
        Me.txtOrgLevel.EnforceUpperCase = False
        Me.txtOrgLevel.HasAssociateLabel = False
        Me.txtOrgLevel.Location = New System.Drawing.Point(587, 15)
        Me.txtOrgLevel.MaxLength = 4
        Me.txtOrgLevel.MoneyPrecision = 2
        Me.txtOrgLevel.Name = "txtOrgLevel"
        Me.txtOrgLevel.ReadOnly = True
        Me.txtOrgLevel.Size = New System.Drawing.Size(186, 20)
        Me.txtOrgLevel.StripTabsAndNewlinesFromClipboardText = False
        Me.txtOrgLevel.StripTabsFromClipboardText = True
        Me.txtOrgLevel.TabIndex = 2
        Me.txtOrgLevel.TabStop = False
        '
        'qlSeniorityNotOnFile
        '
        Me.qlSeniorityNotOnFile.AutoSize = True
        Me.qlSeniorityNotOnFile.BorderColor = System.Drawing.Color.Blue
        Me.qlSeniorityNotOnFile.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlSeniorityNotOnFile.BorderWidth = 1.3!
        Me.qlSeniorityNotOnFile.Location = New System.Drawing.Point(349, 177)
        Me.qlSeniorityNotOnFile.Name = "qlSeniorityNotOnFile"
        Me.qlSeniorityNotOnFile.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlSeniorityNotOnFile.Size = New System.Drawing.Size(80, 13)
        Me.qlSeniorityNotOnFile.TabIndex = 77
        Me.qlSeniorityNotOnFile.Text = "** Not on File **"
        Me.qlSeniorityNotOnFile.Visible = False
        Me.qlSeniorityNotOnFile.WillDrawBorder = True
        '
        'TeltanorLabel33
        '
        Me.TeltanorLabel33.AutoSize = True
        Me.TeltanorLabel33.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel33.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel33.BorderWidth = 1.3!
        Me.TeltanorLabel33.Location = New System.Drawing.Point(7, 177)
        Me.TeltanorLabel33.Name = "TeltanorLabel33"
        Me.TeltanorLabel33.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel33.Size = New System.Drawing.Size(78, 13)
        Me.TeltanorLabel33.TabIndex = 77
        Me.TeltanorLabel33.Text = "Seniority Class:"
        Me.TeltanorLabel33.WillDrawBorder = True
        '
        'cboSeniority
        '
        Me.cboSeniority.AssociateLabel = Nothing
        Me.cboSeniority.AssociateLabelAutoSize = False
        Me.cboSeniority.AssociateLabelHighlightOnFocus = False
        Me.cboSeniority.AssociateLabelPadding = 0
        Me.cboSeniority.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.cboSeniority.AssociateLabelText = Nothing
        Me.cboSeniority.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboSeniority.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSeniority.BackColor = System.Drawing.Color.White
        Me.cboSeniority.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSeniority.Editable = True
        Me.cboSeniority.FormattingEnabled = True
        Me.cboSeniority.GrowOnGotFocus = False
        Me.cboSeniority.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.AllAvailableSpace
        Me.cboSeniority.HasAssociateLabel = False
        Me.cboSeniority.IsMasterFile = False
        Me.cboSeniority.Location = New System.Drawing.Point(91, 174)
        Me.cboSeniority.Name = "cboSeniority"
        Me.cboSeniority.Size = New System.Drawing.Size(252, 21)
        Me.cboSeniority.TabIndex = 20
        '
        'TeltanorLabel32
        '
        Me.TeltanorLabel32.AutoSize = True
        Me.TeltanorLabel32.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel32.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel32.BorderWidth = 1.3!
        Me.TeltanorLabel32.Location = New System.Drawing.Point(425, 150)
        Me.TeltanorLabel32.Name = "TeltanorLabel32"
        Me.TeltanorLabel32.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel32.Size = New System.Drawing.Size(90, 13)
        Me.TeltanorLabel32.TabIndex = 75
        Me.TeltanorLabel32.Text = "Experience Type:"
        Me.TeltanorLabel32.WillDrawBorder = True
        '
        'cboExperience
        '
        Me.cboExperience.AssociateLabel = Nothing
        Me.cboExperience.AssociateLabelAutoSize = False
        Me.cboExperience.AssociateLabelHighlightOnFocus = False
        Me.cboExperience.AssociateLabelPadding = 0
        Me.cboExperience.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.cboExperience.AssociateLabelText = Nothing
        Me.cboExperience.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboExperience.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboExperience.BackColor = System.Drawing.Color.White
        Me.cboExperience.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboExperience.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExperience.Editable = True
        Me.cboExperience.FormattingEnabled = True
        Me.cboExperience.GrowOnGotFocus = False
        Me.cboExperience.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.AllAvailableSpace
        Me.cboExperience.HasAssociateLabel = False
        Me.cboExperience.IsMasterFile = False
        Me.cboExperience.Location = New System.Drawing.Point(521, 147)
        Me.cboExperience.Name = "cboExperience"
        Me.cboExperience.Size = New System.Drawing.Size(252, 21)
        Me.cboExperience.TabIndex = 19
        '
        'TeltanorLabel31
        '
        Me.TeltanorLabel31.AutoSize = True
        Me.TeltanorLabel31.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel31.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel31.BorderWidth = 1.3!
        Me.TeltanorLabel31.Location = New System.Drawing.Point(8, 150)
        Me.TeltanorLabel31.Name = "TeltanorLabel31"
        Me.TeltanorLabel31.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel31.Size = New System.Drawing.Size(77, 13)
        Me.TeltanorLabel31.TabIndex = 73
        Me.TeltanorLabel31.Text = "Contract Type:"
        Me.TeltanorLabel31.WillDrawBorder = True
        '
        'cboContractType
        '
        Me.cboContractType.AssociateLabel = Nothing
        Me.cboContractType.AssociateLabelAutoSize = False
        Me.cboContractType.AssociateLabelHighlightOnFocus = False
        Me.cboContractType.AssociateLabelPadding = 0
        Me.cboContractType.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.cboContractType.AssociateLabelText = Nothing
        Me.cboContractType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboContractType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboContractType.BackColor = System.Drawing.Color.White
        Me.cboContractType.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboContractType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboContractType.Editable = True
        Me.cboContractType.FormattingEnabled = True
        Me.cboContractType.GrowOnGotFocus = False
        Me.cboContractType.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.AllAvailableSpace
        Me.cboContractType.HasAssociateLabel = False
        Me.cboContractType.IsMasterFile = False
        Me.cboContractType.Location = New System.Drawing.Point(91, 147)
        Me.cboContractType.Name = "cboContractType"
        Me.cboContractType.Size = New System.Drawing.Size(252, 21)
        Me.cboContractType.TabIndex = 18
        '
        'TeltanorLabel30
        '
        Me.TeltanorLabel30.AutoSize = True
        Me.TeltanorLabel30.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel30.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel30.BorderWidth = 1.3!
        Me.TeltanorLabel30.Location = New System.Drawing.Point(601, 123)
        Me.TeltanorLabel30.Name = "TeltanorLabel30"
        Me.TeltanorLabel30.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel30.Size = New System.Drawing.Size(108, 13)
        Me.TeltanorLabel30.TabIndex = 71
        Me.TeltanorLabel30.Text = "Disallow Job Sharing:"
        Me.TeltanorLabel30.WillDrawBorder = True
        '
        'cboJobSharing
        '
        Me.cboJobSharing.AssociateLabel = Nothing
        Me.cboJobSharing.AssociateLabelAutoSize = False
        Me.cboJobSharing.AssociateLabelHighlightOnFocus = False
        Me.cboJobSharing.AssociateLabelPadding = 0
        Me.cboJobSharing.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.cboJobSharing.AssociateLabelText = Nothing
        Me.cboJobSharing.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboJobSharing.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboJobSharing.BackColor = System.Drawing.Color.White
        Me.cboJobSharing.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboJobSharing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJobSharing.Editable = True
        Me.cboJobSharing.FormattingEnabled = True
        Me.cboJobSharing.GrowOnGotFocus = False
        Me.cboJobSharing.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.AllAvailableSpace
        Me.cboJobSharing.HasAssociateLabel = False
        Me.cboJobSharing.IsMasterFile = False
        Me.cboJobSharing.Location = New System.Drawing.Point(715, 120)
        Me.cboJobSharing.Name = "cboJobSharing"
        Me.cboJobSharing.Size = New System.Drawing.Size(58, 21)
        Me.cboJobSharing.TabIndex = 17
        '
        'TeltanorLabel29
        '
        Me.TeltanorLabel29.AutoSize = True
        Me.TeltanorLabel29.BackColor = System.Drawing.Color.Transparent
        Me.TeltanorLabel29.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel29.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel29.BorderWidth = 1.3!
        Me.TeltanorLabel29.Location = New System.Drawing.Point(443, 123)
        Me.TeltanorLabel29.Name = "TeltanorLabel29"
        Me.TeltanorLabel29.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel29.Size = New System.Drawing.Size(72, 13)
        Me.TeltanorLabel29.TabIndex = 69
        Me.TeltanorLabel29.Text = "Project Open:"
        Me.TeltanorLabel29.WillDrawBorder = True
        '
        'cboProjOpen
        '
        Me.cboProjOpen.AssociateLabel = Nothing
        Me.cboProjOpen.AssociateLabelAutoSize = False
        Me.cboProjOpen.AssociateLabelHighlightOnFocus = False
        Me.cboProjOpen.AssociateLabelPadding = 0
        Me.cboProjOpen.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.cboProjOpen.AssociateLabelText = Nothing
        Me.cboProjOpen.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboProjOpen.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboProjOpen.BackColor = System.Drawing.Color.White
        Me.cboProjOpen.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboProjOpen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProjOpen.Editable = True
        Me.cboProjOpen.FormattingEnabled = True
        Me.cboProjOpen.GrowOnGotFocus = False
        Me.cboProjOpen.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.AllAvailableSpace
        Me.cboProjOpen.HasAssociateLabel = False
        Me.cboProjOpen.IsMasterFile = False
        Me.cboProjOpen.Location = New System.Drawing.Point(521, 120)
        Me.cboProjOpen.Name = "cboProjOpen"
        Me.cboProjOpen.Size = New System.Drawing.Size(58, 21)
        Me.cboProjOpen.TabIndex = 16
        '
        'TeltanorLabel28
        '
        Me.TeltanorLabel28.AutoSize = True
        Me.TeltanorLabel28.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel28.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel28.BorderWidth = 1.3!
        Me.TeltanorLabel28.Location = New System.Drawing.Point(621, 97)
        Me.TeltanorLabel28.Name = "TeltanorLabel28"
        Me.TeltanorLabel28.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel28.Size = New System.Drawing.Size(88, 13)
        Me.TeltanorLabel28.TabIndex = 67
        Me.TeltanorLabel28.Text = "Position Benefits:"
        Me.TeltanorLabel28.WillDrawBorder = True
        '
        'cboPosBenefits
        '
        Me.cboPosBenefits.AssociateLabel = Nothing
        Me.cboPosBenefits.AssociateLabelAutoSize = False
        Me.cboPosBenefits.AssociateLabelHighlightOnFocus = False
        Me.cboPosBenefits.AssociateLabelPadding = 0
        Me.cboPosBenefits.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.cboPosBenefits.AssociateLabelText = Nothing
        Me.cboPosBenefits.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboPosBenefits.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPosBenefits.BackColor = System.Drawing.Color.White
        Me.cboPosBenefits.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboPosBenefits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPosBenefits.Editable = True
        Me.cboPosBenefits.FormattingEnabled = True
        Me.cboPosBenefits.GrowOnGotFocus = False
        Me.cboPosBenefits.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.AllAvailableSpace
        Me.cboPosBenefits.HasAssociateLabel = False
        Me.cboPosBenefits.IsMasterFile = False
        Me.cboPosBenefits.Location = New System.Drawing.Point(715, 94)
        Me.cboPosBenefits.Name = "cboPosBenefits"
        Me.cboPosBenefits.Size = New System.Drawing.Size(58, 21)
        Me.cboPosBenefits.TabIndex = 15
        '
        'TeltanorLabel27
        '
        Me.TeltanorLabel27.AutoSize = True
        Me.TeltanorLabel27.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel27.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel27.BorderWidth = 1.3!
        Me.TeltanorLabel27.Location = New System.Drawing.Point(437, 97)
        Me.TeltanorLabel27.Name = "TeltanorLabel27"
        Me.TeltanorLabel27.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel27.Size = New System.Drawing.Size(78, 13)
        Me.TeltanorLabel27.TabIndex = 65
        Me.TeltanorLabel27.Text = "Projection Amt:"
        Me.TeltanorLabel27.WillDrawBorder = True
        '
        'txtProjectionAmt
        '
        Me.txtProjectionAmt.AllowNegativeNumbers = True
        Me.txtProjectionAmt.AutoCompleteCustomSource = False
        Me.txtProjectionAmt.AutoCompleteMode = False
        Me.txtProjectionAmt.AutoCompleteSource = False
        Me.txtProjectionAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtProjectionAmt.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtProjectionAmt.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtProjectionAmt.ChangeBackColorOnFocus = True
        Me.txtProjectionAmt.CharacterCasing = False
        Me.txtProjectionAmt.DisplayCommas = True
        Me.txtProjectionAmt.Editable = True
        Me.txtProjectionAmt.FormattedValue = "0.00"
        Me.txtProjectionAmt.GridReturnUnformatted = False
        Me.txtProjectionAmt.HideSelection = False
        Me.txtProjectionAmt.Lines = False
        Me.txtProjectionAmt.Location = New System.Drawing.Point(521, 94)
        Me.txtProjectionAmt.Name = "txtProjectionAmt"
        Me.txtProjectionAmt.ScrollBars = False
        Me.txtProjectionAmt.Size = New System.Drawing.Size(75, 20)
        Me.txtProjectionAmt.TabIndex = 14
        Me.txtProjectionAmt.Text = "0.00"
        Me.txtProjectionAmt.UnformattedLength = 8
        Me.txtProjectionAmt.UnformattedValue = "00000000"
        Me.txtProjectionAmt.WordWrap = False
        '
        'cboCalculateFlag
        '
        Me.cboCalculateFlag.AssociateLabel = Nothing
        Me.cboCalculateFlag.AssociateLabelAutoSize = False
        Me.cboCalculateFlag.AssociateLabelHighlightOnFocus = False
        Me.cboCalculateFlag.AssociateLabelPadding = 0
        Me.cboCalculateFlag.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.cboCalculateFlag.AssociateLabelText = Nothing
        Me.cboCalculateFlag.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboCalculateFlag.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCalculateFlag.BackColor = System.Drawing.Color.White
        Me.cboCalculateFlag.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
    End Sub 'InitializeComponentPart2

End Class
