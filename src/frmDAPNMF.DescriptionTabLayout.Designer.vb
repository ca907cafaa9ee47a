Partial Class frmDAPNMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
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
        Me.txtComment.TabIndex = 1
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(31, 23)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(54, 13)
        Me.TeltanorLabel8.TabIndex = 0
        Me.TeltanorLabel8.Text = "Comment:"
        Me.TeltanorLabel8.WillDrawBorder = True
        Me.dtpAppClose.AssociateLabel = Nothing
        Me.dtpAppClose.AssociateLabelAutoSize = False
        Me.dtpAppClose.AssociateLabelHighlightOnFocus = False
        Me.dtpAppClose.AssociateLabelPadding = 0
        Me.dtpAppClose.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.dtpAppClose.AssociateLabelText = Nothing
        Me.dtpAppClose.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpAppClose.ChangeBackColorOnFocus = True
        Me.dtpAppClose.CustomFormat = "MM/dd/yyyy"
        Me.dtpAppClose.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.Today
        Me.dtpAppClose.DateOnScreen = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.dtpAppClose.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.USUniversal
        Me.dtpAppClose.Editable = True
        Me.dtpAppClose.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAppClose.HasAssociateLabel = False
        Me.dtpAppClose.Location = New System.Drawing.Point(622, 44)
        Me.dtpAppClose.Name = "dtpAppClose"
        Me.dtpAppClose.Size = New System.Drawing.Size(84, 20)
        Me.dtpAppClose.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.DateControl
        Me.dtpAppClose.TabIndex = 11
        Me.dtpAppClose.TabStop = False
        Me.dtpAppClose.Value = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.TeltanorLabel13.AutoSize = True
        Me.TeltanorLabel13.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel13.BorderWidth = 1.3!
        Me.TeltanorLabel13.Location = New System.Drawing.Point(580, 48)
        Me.TeltanorLabel13.Name = "TeltanorLabel13"
        Me.TeltanorLabel13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.Size = New System.Drawing.Size(36, 13)
        Me.TeltanorLabel13.TabIndex = 10
        Me.TeltanorLabel13.Text = "Close:"
        Me.TeltanorLabel13.WillDrawBorder = True
        Me.dtpPosEnd.AssociateLabel = Nothing
        Me.dtpPosEnd.AssociateLabelAutoSize = False
        Me.dtpPosEnd.AssociateLabelHighlightOnFocus = False
        Me.dtpPosEnd.AssociateLabelPadding = 0
        Me.dtpPosEnd.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.dtpPosEnd.AssociateLabelText = Nothing
        Me.dtpPosEnd.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpPosEnd.ChangeBackColorOnFocus = True
        Me.dtpPosEnd.CustomFormat = "MM/dd/yyyy"
        Me.dtpPosEnd.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.Today
        Me.dtpPosEnd.DateOnScreen = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.dtpPosEnd.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.USUniversal
        Me.dtpPosEnd.Editable = True
        Me.dtpPosEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpPosEnd.HasAssociateLabel = False
        Me.dtpPosEnd.Location = New System.Drawing.Point(244, 45)
        Me.dtpPosEnd.Name = "dtpPosEnd"
        Me.dtpPosEnd.Size = New System.Drawing.Size(84, 20)
        Me.dtpPosEnd.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.DateControl
        Me.dtpPosEnd.TabIndex = 7
        Me.dtpPosEnd.TabStop = False
        Me.dtpPosEnd.Value = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.dtpBoardApprDate.AssociateLabel = Nothing
        Me.dtpBoardApprDate.AssociateLabelAutoSize = False
        Me.dtpBoardApprDate.AssociateLabelHighlightOnFocus = False
        Me.dtpBoardApprDate.AssociateLabelPadding = 0
        Me.dtpBoardApprDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.dtpBoardApprDate.AssociateLabelText = Nothing
        Me.dtpBoardApprDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpBoardApprDate.ChangeBackColorOnFocus = True
        Me.dtpBoardApprDate.CustomFormat = "MM/dd/yyyy"
        Me.dtpBoardApprDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.Today
        Me.dtpBoardApprDate.DateOnScreen = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.dtpBoardApprDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.USUniversal
        Me.dtpBoardApprDate.Editable = True
        Me.dtpBoardApprDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBoardApprDate.HasAssociateLabel = False
        Me.dtpBoardApprDate.Location = New System.Drawing.Point(622, 18)
        Me.dtpBoardApprDate.Name = "dtpBoardApprDate"
        Me.dtpBoardApprDate.RightToLeftLayout = True
        Me.dtpBoardApprDate.Size = New System.Drawing.Size(84, 20)
        Me.dtpBoardApprDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.DateControl
        Me.dtpBoardApprDate.TabIndex = 3
        Me.dtpBoardApprDate.TabStop = False
        Me.dtpBoardApprDate.Value = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.dtpAppOpen.AssociateLabel = Nothing
        Me.dtpAppOpen.AssociateLabelAutoSize = False
        Me.dtpAppOpen.AssociateLabelHighlightOnFocus = False
        Me.dtpAppOpen.AssociateLabelPadding = 0
        Me.dtpAppOpen.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.dtpAppOpen.AssociateLabelText = Nothing
        Me.dtpAppOpen.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpAppOpen.ChangeBackColorOnFocus = True
        Me.dtpAppOpen.CustomFormat = "MM/dd/yyyy"
        Me.dtpAppOpen.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.Today
        Me.dtpAppOpen.DateOnScreen = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.dtpAppOpen.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.USUniversal
        Me.dtpAppOpen.Editable = True
        Me.dtpAppOpen.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAppOpen.HasAssociateLabel = False
        Me.dtpAppOpen.Location = New System.Drawing.Point(457, 45)
        Me.dtpAppOpen.Name = "dtpAppOpen"
        Me.dtpAppOpen.Size = New System.Drawing.Size(84, 20)
        Me.dtpAppOpen.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.DateControl
        Me.dtpAppOpen.TabIndex = 9
        Me.dtpAppOpen.TabStop = False
        Me.dtpAppOpen.Value = New Date(2008, 3, 14, 0, 0, 0, 0)
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(584, 21)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel9.TabIndex = 2
        Me.TeltanorLabel9.Text = "Appr:"
        Me.TeltanorLabel9.WillDrawBorder = True
        Me.TeltanorLabel12.AutoSize = True
        Me.TeltanorLabel12.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel12.BorderWidth = 1.3!
        Me.TeltanorLabel12.Location = New System.Drawing.Point(360, 48)
        Me.TeltanorLabel12.Name = "TeltanorLabel12"
        Me.TeltanorLabel12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.Size = New System.Drawing.Size(91, 13)
        Me.TeltanorLabel12.TabIndex = 8
        Me.TeltanorLabel12.Text = "Application Open:"
        Me.TeltanorLabel12.WillDrawBorder = True
        Me.TeltanorLabel11.AutoSize = True
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(209, 49)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(29, 13)
        Me.TeltanorLabel11.TabIndex = 6
        Me.TeltanorLabel11.Text = "End:"
        Me.TeltanorLabel11.WillDrawBorder = True
        Me.TabAddresses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabAddresses.Controls.Add(Me.tabDesc)
        Me.TabAddresses.Controls.Add(Me.tabReq1)
        Me.TabAddresses.Controls.Add(Me.tabReq2)
        Me.TabAddresses.Controls.Add(Me.tabAccounts)
        Me.TabAddresses.Controls.Add(Me.tabBenefits)
        Me.TabAddresses.Controls.Add(Me.tabApproval)
        Me.TabAddresses.Controls.Add(Me.tabList)
        Me.TabAddresses.Controls.Add(Me.tabFunctions)
        Me.TabAddresses.ImageList = Me.ImageList1
        Me.TabAddresses.Location = New System.Drawing.Point(12, 229)
        Me.TabAddresses.Name = "TabAddresses"
        Me.TabAddresses.SelectedIndex = 0
        Me.TabAddresses.Size = New System.Drawing.Size(915, 427)
        Me.TabAddresses.TabIndex = 14
        Me.tabDesc.Controls.Add(Me.GroupBox3)
        Me.tabDesc.Controls.Add(Me.GroupBox2)
        Me.tabDesc.Controls.Add(Me.GroupBox1)
        Me.tabDesc.Location = New System.Drawing.Point(4, 22)
        Me.tabDesc.Name = "tabDesc"
        Me.tabDesc.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDesc.Size = New System.Drawing.Size(907, 401)
        Me.tabDesc.TabIndex = 0
        Me.tabDesc.Text = "Description"
        Me.tabDesc.UseVisualStyleBackColor = True
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel38)
        Me.GroupBox3.Controls.Add(Me.cboBonus5)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel36)
        Me.GroupBox3.Controls.Add(Me.cboBonus4)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel37)
        Me.GroupBox3.Controls.Add(Me.cboBonus3)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel35)
        Me.GroupBox3.Controls.Add(Me.cboBonus2)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel34)
        Me.GroupBox3.Controls.Add(Me.cboBonus1)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 293)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(779, 96)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.TeltanorLabel38.AutoSize = True
        Me.TeltanorLabel38.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel38.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel38.BorderWidth = 1.3!
        Me.TeltanorLabel38.Location = New System.Drawing.Point(16, 71)
        Me.TeltanorLabel38.Name = "TeltanorLabel38"
        Me.TeltanorLabel38.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel38.Size = New System.Drawing.Size(49, 13)
        Me.TeltanorLabel38.TabIndex = 8
        Me.TeltanorLabel38.Text = "Bonus 5:"
        Me.TeltanorLabel38.WillDrawBorder = True
        Me.cboBonus5.AssociateLabel = Nothing
        Me.cboBonus5.AssociateLabelAutoSize = False
        Me.cboBonus5.AssociateLabelHighlightOnFocus = False
        Me.cboBonus5.AssociateLabelPadding = 0
        Me.cboBonus5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboBonus5.AssociateLabelText = Nothing
        Me.cboBonus5.BackColor = System.Drawing.Color.White
        Me.cboBonus5.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboBonus5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBonus5.Editable = True
        Me.cboBonus5.FormattingEnabled = True
        Me.cboBonus5.GrowOnGotFocus = False
        Me.cboBonus5.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboBonus5.HasAssociateLabel = False
        Me.cboBonus5.IsMasterFile = False
        Me.cboBonus5.Location = New System.Drawing.Point(70, 68)
        Me.cboBonus5.Name = "cboBonus5"
        Me.cboBonus5.Size = New System.Drawing.Size(301, 21)
        Me.cboBonus5.TabIndex = 9
        Me.TeltanorLabel36.AutoSize = True
        Me.TeltanorLabel36.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel36.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel36.BorderWidth = 1.3!
        Me.TeltanorLabel36.Location = New System.Drawing.Point(421, 44)
        Me.TeltanorLabel36.Name = "TeltanorLabel36"
        Me.TeltanorLabel36.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel36.Size = New System.Drawing.Size(49, 13)
        Me.TeltanorLabel36.TabIndex = 6
        Me.TeltanorLabel36.Text = "Bonus 4:"
        Me.TeltanorLabel36.WillDrawBorder = True
        Me.cboBonus4.AssociateLabel = Nothing
        Me.cboBonus4.AssociateLabelAutoSize = False
        Me.cboBonus4.AssociateLabelHighlightOnFocus = False
        Me.cboBonus4.AssociateLabelPadding = 0
        Me.cboBonus4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboBonus4.AssociateLabelText = Nothing
        Me.cboBonus4.BackColor = System.Drawing.Color.White
        Me.cboBonus4.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboBonus4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBonus4.Editable = True
        Me.cboBonus4.FormattingEnabled = True
        Me.cboBonus4.GrowOnGotFocus = False
        Me.cboBonus4.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboBonus4.HasAssociateLabel = False
        Me.cboBonus4.IsMasterFile = False
        Me.cboBonus4.Location = New System.Drawing.Point(475, 41)
        Me.cboBonus4.Name = "cboBonus4"
        Me.cboBonus4.Size = New System.Drawing.Size(301, 21)
        Me.cboBonus4.TabIndex = 7
        Me.TeltanorLabel37.AutoSize = True
        Me.TeltanorLabel37.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel37.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel37.BorderWidth = 1.3!
        Me.TeltanorLabel37.Location = New System.Drawing.Point(16, 44)
        Me.TeltanorLabel37.Name = "TeltanorLabel37"
        Me.TeltanorLabel37.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel37.Size = New System.Drawing.Size(49, 13)
        Me.TeltanorLabel37.TabIndex = 4
        Me.TeltanorLabel37.Text = "Bonus 3:"
        Me.TeltanorLabel37.WillDrawBorder = True
        Me.cboBonus3.AssociateLabel = Nothing
        Me.cboBonus3.AssociateLabelAutoSize = False
        Me.cboBonus3.AssociateLabelHighlightOnFocus = False
        Me.cboBonus3.AssociateLabelPadding = 0
        Me.cboBonus3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboBonus3.AssociateLabelText = Nothing
        Me.cboBonus3.BackColor = System.Drawing.Color.White
        Me.cboBonus3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboBonus3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBonus3.Editable = True
        Me.cboBonus3.FormattingEnabled = True
        Me.cboBonus3.GrowOnGotFocus = False
        Me.cboBonus3.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboBonus3.HasAssociateLabel = False
        Me.cboBonus3.IsMasterFile = False
        Me.cboBonus3.Location = New System.Drawing.Point(70, 41)
        Me.cboBonus3.Name = "cboBonus3"
        Me.cboBonus3.Size = New System.Drawing.Size(301, 21)
        Me.cboBonus3.TabIndex = 5
        Me.TeltanorLabel35.AutoSize = True
        Me.TeltanorLabel35.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel35.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel35.BorderWidth = 1.3!
        Me.TeltanorLabel35.Location = New System.Drawing.Point(420, 20)
        Me.TeltanorLabel35.Name = "TeltanorLabel35"
        Me.TeltanorLabel35.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel35.Size = New System.Drawing.Size(49, 13)
        Me.TeltanorLabel35.TabIndex = 2
        Me.TeltanorLabel35.Text = "Bonus 2:"
        Me.TeltanorLabel35.WillDrawBorder = True
        Me.cboBonus2.AssociateLabel = Nothing
        Me.cboBonus2.AssociateLabelAutoSize = False
        Me.cboBonus2.AssociateLabelHighlightOnFocus = False
        Me.cboBonus2.AssociateLabelPadding = 0
        Me.cboBonus2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboBonus2.AssociateLabelText = Nothing
        Me.cboBonus2.BackColor = System.Drawing.Color.White
        Me.cboBonus2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboBonus2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBonus2.Editable = True
        Me.cboBonus2.FormattingEnabled = True
        Me.cboBonus2.GrowOnGotFocus = False
        Me.cboBonus2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboBonus2.HasAssociateLabel = False
        Me.cboBonus2.IsMasterFile = False
        Me.cboBonus2.Location = New System.Drawing.Point(475, 14)
        Me.cboBonus2.Name = "cboBonus2"
        Me.cboBonus2.Size = New System.Drawing.Size(301, 21)
        Me.cboBonus2.TabIndex = 3
        Me.TeltanorLabel34.AutoSize = True
        Me.TeltanorLabel34.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel34.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel34.BorderWidth = 1.3!
        Me.TeltanorLabel34.Location = New System.Drawing.Point(16, 17)
        Me.TeltanorLabel34.Name = "TeltanorLabel34"
        Me.TeltanorLabel34.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel34.Size = New System.Drawing.Size(49, 13)
        Me.TeltanorLabel34.TabIndex = 0
        Me.TeltanorLabel34.Text = "Bonus 1:"
        Me.TeltanorLabel34.WillDrawBorder = True
        Me.cboBonus1.AssociateLabel = Nothing
        Me.cboBonus1.AssociateLabelAutoSize = False
        Me.cboBonus1.AssociateLabelHighlightOnFocus = False
        Me.cboBonus1.AssociateLabelPadding = 0
        Me.cboBonus1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboBonus1.AssociateLabelText = Nothing
        Me.cboBonus1.BackColor = System.Drawing.Color.White
        Me.cboBonus1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboBonus1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBonus1.Editable = True
        Me.cboBonus1.FormattingEnabled = True
        Me.cboBonus1.GrowOnGotFocus = False
        Me.cboBonus1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboBonus1.HasAssociateLabel = False
        Me.cboBonus1.IsMasterFile = False
        Me.cboBonus1.Location = New System.Drawing.Point(70, 14)
        Me.cboBonus1.Name = "cboBonus1"
        Me.cboBonus1.Size = New System.Drawing.Size(301, 21)
        Me.cboBonus1.TabIndex = 1
        Me.GroupBox2.Controls.Add(Me.txtMPayRate)
        Me.GroupBox2.Controls.Add(Me.chkFTEF)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel59)
        Me.GroupBox2.Controls.Add(Me.cmbMPayType)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel60)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel61)
        Me.GroupBox2.Controls.Add(Me.txtMaxOverlap)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel25)
        Me.GroupBox2.Controls.Add(Me.chkMultiplierEnabled)
        Me.GroupBox2.Controls.Add(Me.Placement1)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel54)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel7)
        Me.GroupBox2.Controls.Add(Me.txtFTEMultiplier)
        Me.GroupBox2.Controls.Add(Me.txtOrgLevel)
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
        Me.GroupBox2.Location = New System.Drawing.Point(6, 86)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(779, 200)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.txtMPayRate.AutoCompleteCustomSource = False
        Me.txtMPayRate.AutoCompleteMode = False
        Me.txtMPayRate.AutoCompleteSource = False
        Me.txtMPayRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMPayRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMPayRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtMPayRate.ChangeBackColorOnFocus = True
        Me.txtMPayRate.CharacterCasing = False
        Me.txtMPayRate.Editable = True
        Me.txtMPayRate.FormattedValue = ".00"
        Me.txtMPayRate.GridReturnUnformatted = False
        Me.txtMPayRate.HideSelection = False
        Me.txtMPayRate.Lines = False
        Me.txtMPayRate.Location = New System.Drawing.Point(55, 111)
        Me.txtMPayRate.MaxAmount = 12.0R
        Me.txtMPayRate.MinAmount = 0R
        Me.txtMPayRate.Name = "txtMPayRate"
        Me.txtMPayRate.ScrollBars = False
        Me.txtMPayRate.Size = New System.Drawing.Size(70, 20)
        Me.txtMPayRate.StripTabsAndNewlinesFromClipboardText = False
        Me.txtMPayRate.StripTabsFromClipboardText = True
        Me.txtMPayRate.TabIndex = 259
        Me.txtMPayRate.Text = ".00"
        Me.txtMPayRate.UnformattedLength = 4
        Me.txtMPayRate.UnformattedValue = "0000"
        Me.txtMPayRate.WordWrap = False
        Me.chkFTEF.AutoSize = True
        Me.chkFTEF.Editable = True
        Me.chkFTEF.Location = New System.Drawing.Point(213, 114)
        Me.chkFTEF.Name = "chkFTEF"
        Me.chkFTEF.Size = New System.Drawing.Size(15, 14)
        Me.chkFTEF.TabIndex = 263
        Me.chkFTEF.UseVisualStyleBackColor = True
        Me.TeltanorLabel59.AutoSize = True
        Me.TeltanorLabel59.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel59.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel59.BorderWidth = 1.3!
        Me.TeltanorLabel59.Location = New System.Drawing.Point(208, 94)
        Me.TeltanorLabel59.Name = "TeltanorLabel59"
        Me.TeltanorLabel59.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel59.Size = New System.Drawing.Size(33, 13)
        Me.TeltanorLabel59.TabIndex = 264
        Me.TeltanorLabel59.Text = "FTEF"
        Me.TeltanorLabel59.WillDrawBorder = True
        Me.cmbMPayType.AssociateLabel = Nothing
        Me.cmbMPayType.AssociateLabelAutoSize = False
        Me.cmbMPayType.AssociateLabelHighlightOnFocus = False
        Me.cmbMPayType.AssociateLabelPadding = 0
        Me.cmbMPayType.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbMPayType.AssociateLabelText = Nothing
        Me.cmbMPayType.BackColor = System.Drawing.Color.White
        Me.cmbMPayType.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbMPayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMPayType.DropDownWidth = 70
        Me.cmbMPayType.Editable = True
        Me.cmbMPayType.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMPayType.FormattingEnabled = True
        Me.cmbMPayType.GrowOnGotFocus = False
        Me.cmbMPayType.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbMPayType.HasAssociateLabel = False
        Me.cmbMPayType.IsMasterFile = False
        Me.cmbMPayType.Location = New System.Drawing.Point(131, 111)
        Me.cmbMPayType.Name = "cmbMPayType"
        Me.cmbMPayType.Size = New System.Drawing.Size(74, 23)
        Me.cmbMPayType.TabIndex = 261
        Me.cmbMPayType.Tag = ""
        Me.TeltanorLabel60.AutoSize = True
        Me.TeltanorLabel60.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel60.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel60.BorderWidth = 1.3!
        Me.TeltanorLabel60.Location = New System.Drawing.Point(130, 94)
        Me.TeltanorLabel60.Name = "TeltanorLabel60"
        Me.TeltanorLabel60.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel60.Size = New System.Drawing.Size(64, 13)
        Me.TeltanorLabel60.TabIndex = 262
        Me.TeltanorLabel60.Text = "M Pay Type"
        Me.TeltanorLabel60.WillDrawBorder = True
        Me.TeltanorLabel61.AutoSize = True
        Me.TeltanorLabel61.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel61.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel61.BorderWidth = 1.3!
        Me.TeltanorLabel61.Location = New System.Drawing.Point(56, 94)
        Me.TeltanorLabel61.Name = "TeltanorLabel61"
        Me.TeltanorLabel61.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel61.Size = New System.Drawing.Size(63, 13)
        Me.TeltanorLabel61.TabIndex = 260
        Me.TeltanorLabel61.Text = "M Pay Rate"
        Me.TeltanorLabel61.WillDrawBorder = True
        Me.txtMaxOverlap.AllowNegativeNumbers = False
        Me.txtMaxOverlap.AssociateLabel = Nothing
        Me.txtMaxOverlap.AssociateLabelAutoSize = False
        Me.txtMaxOverlap.AssociateLabelHighlightOnFocus = False
        Me.txtMaxOverlap.AssociateLabelPadding = 0
        Me.txtMaxOverlap.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtMaxOverlap.AssociateLabelText = Nothing
        Me.txtMaxOverlap.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaxOverlap.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMaxOverlap.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtMaxOverlap.ChangeBackColorOnFocus = True
        Me.txtMaxOverlap.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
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
        Me.TeltanorLabel25.AutoSize = True
        Me.TeltanorLabel25.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel25.BorderWidth = 1.3!
        Me.TeltanorLabel25.Location = New System.Drawing.Point(654, 71)
        Me.TeltanorLabel25.Name = "TeltanorLabel25"
        Me.TeltanorLabel25.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.Size = New System.Drawing.Size(94, 13)
        Me.TeltanorLabel25.TabIndex = 19
        Me.TeltanorLabel25.Text = "Maximum Overlap:"
        Me.TeltanorLabel25.WillDrawBorder = True
        Me.chkMultiplierEnabled.AutoSize = True
        Me.chkMultiplierEnabled.Editable = True
        Me.chkMultiplierEnabled.Location = New System.Drawing.Point(758, 177)
        Me.chkMultiplierEnabled.Name = "chkMultiplierEnabled"
        Me.chkMultiplierEnabled.Size = New System.Drawing.Size(15, 14)
        Me.chkMultiplierEnabled.TabIndex = 22
        Me.chkMultiplierEnabled.UseVisualStyleBackColor = True
        Me.Placement1.BackColor = System.Drawing.Color.Silver
        Me.Placement1.CellAmount = ""
        Me.Placement1.District = Nothing
        Me.Placement1.FiscalYear = Nothing
        Me.Placement1.Location = New System.Drawing.Point(90, 93)
        Me.Placement1.MaximumSize = New System.Drawing.Size(149, 53)
        Me.Placement1.MinimumSize = New System.Drawing.Size(149, 43)
        Me.Placement1.Name = "Placement1"
        Me.Placement1.Range = ""
        Me.Placement1.SalarySchedule = "00"
        Me.Placement1.Size = New System.Drawing.Size(149, 48)
        Me.Placement1.Step = "00"
        Me.Placement1.TabIndex = 12
        Me.Placement1.Title = "Placement"
        Me.TeltanorLabel54.AutoSize = True
        Me.TeltanorLabel54.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel54.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel54.BorderWidth = 1.3!
        Me.TeltanorLabel54.Location = New System.Drawing.Point(636, 177)
        Me.TeltanorLabel54.Name = "TeltanorLabel54"
        Me.TeltanorLabel54.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel54.Size = New System.Drawing.Size(116, 13)
        Me.TeltanorLabel54.TabIndex = 44
        Me.TeltanorLabel54.Text = "FTE Multiplier Enabled:"
        Me.TeltanorLabel54.WillDrawBorder = True
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(441, 177)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(74, 13)
        Me.TeltanorLabel7.TabIndex = 42
        Me.TeltanorLabel7.Text = "FTE Multiplier:"
        Me.TeltanorLabel7.WillDrawBorder = True
        Me.txtFTEMultiplier.AutoCompleteCustomSource = False
        Me.txtFTEMultiplier.AutoCompleteMode = False
        Me.txtFTEMultiplier.AutoCompleteSource = False
        Me.txtFTEMultiplier.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFTEMultiplier.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFTEMultiplier.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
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
        Me.txtFTEMultiplier.StripTabsAndNewlinesFromClipboardText = False
        Me.txtFTEMultiplier.StripTabsFromClipboardText = True
        Me.txtFTEMultiplier.TabIndex = 21
        Me.txtFTEMultiplier.Text = ".0000"
        Me.txtFTEMultiplier.UnformattedLength = 7
        Me.txtFTEMultiplier.UnformattedValue = "0000000"
        Me.txtFTEMultiplier.WordWrap = False
        Me.txtOrgLevel.AllowNegativeNumbers = False
        Me.txtOrgLevel.AssociateLabel = Nothing
        Me.txtOrgLevel.AssociateLabelAutoSize = False
        Me.txtOrgLevel.AssociateLabelHighlightOnFocus = False
        Me.txtOrgLevel.AssociateLabelPadding = 0
        Me.txtOrgLevel.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtOrgLevel.AssociateLabelText = Nothing
        Me.txtOrgLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtOrgLevel.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrgLevel.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtOrgLevel.ChangeBackColorOnFocus = True
        Me.txtOrgLevel.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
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
        Me.TeltanorLabel33.AutoSize = True
        Me.TeltanorLabel33.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel33.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel33.BorderWidth = 1.3!
        Me.TeltanorLabel33.Location = New System.Drawing.Point(7, 177)
        Me.TeltanorLabel33.Name = "TeltanorLabel33"
        Me.TeltanorLabel33.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel33.Size = New System.Drawing.Size(78, 13)
        Me.TeltanorLabel33.TabIndex = 40
        Me.TeltanorLabel33.Text = "Seniority Class:"
        Me.TeltanorLabel33.WillDrawBorder = True
        Me.cboSeniority.AssociateLabel = Nothing
        Me.cboSeniority.AssociateLabelAutoSize = False
        Me.cboSeniority.AssociateLabelHighlightOnFocus = False
        Me.cboSeniority.AssociateLabelPadding = 0
        Me.cboSeniority.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboSeniority.AssociateLabelText = Nothing
        Me.cboSeniority.BackColor = System.Drawing.Color.White
        Me.cboSeniority.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSeniority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeniority.Editable = True
        Me.cboSeniority.FormattingEnabled = True
        Me.cboSeniority.GrowOnGotFocus = False
        Me.cboSeniority.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboSeniority.HasAssociateLabel = False
        Me.cboSeniority.IsMasterFile = False
        Me.cboSeniority.Location = New System.Drawing.Point(91, 174)
        Me.cboSeniority.Name = "cboSeniority"
        Me.cboSeniority.Size = New System.Drawing.Size(252, 21)
        Me.cboSeniority.TabIndex = 20
        Me.TeltanorLabel32.AutoSize = True
        Me.TeltanorLabel32.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel32.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel32.BorderWidth = 1.3!
        Me.TeltanorLabel32.Location = New System.Drawing.Point(425, 150)
        Me.TeltanorLabel32.Name = "TeltanorLabel32"
        Me.TeltanorLabel32.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel32.Size = New System.Drawing.Size(90, 13)
        Me.TeltanorLabel32.TabIndex = 38
        Me.TeltanorLabel32.Text = "Experience Type:"
        Me.TeltanorLabel32.WillDrawBorder = True
        Me.cboExperience.AssociateLabel = Nothing
        Me.cboExperience.AssociateLabelAutoSize = False
        Me.cboExperience.AssociateLabelHighlightOnFocus = False
        Me.cboExperience.AssociateLabelPadding = 0
        Me.cboExperience.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboExperience.AssociateLabelText = Nothing
        Me.cboExperience.BackColor = System.Drawing.Color.White
        Me.cboExperience.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboExperience.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExperience.Editable = True
        Me.cboExperience.FormattingEnabled = True
        Me.cboExperience.GrowOnGotFocus = False
        Me.cboExperience.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboExperience.HasAssociateLabel = False
        Me.cboExperience.IsMasterFile = False
        Me.cboExperience.Location = New System.Drawing.Point(521, 147)
        Me.cboExperience.Name = "cboExperience"
        Me.cboExperience.Size = New System.Drawing.Size(252, 21)
        Me.cboExperience.TabIndex = 19
        Me.TeltanorLabel31.AutoSize = True
        Me.TeltanorLabel31.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel31.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel31.BorderWidth = 1.3!
        Me.TeltanorLabel31.Location = New System.Drawing.Point(8, 150)
        Me.TeltanorLabel31.Name = "TeltanorLabel31"
        Me.TeltanorLabel31.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel31.Size = New System.Drawing.Size(77, 13)
        Me.TeltanorLabel31.TabIndex = 36
        Me.TeltanorLabel31.Text = "Contract Type:"
        Me.TeltanorLabel31.WillDrawBorder = True
        Me.cboContractType.AssociateLabel = Nothing
        Me.cboContractType.AssociateLabelAutoSize = False
        Me.cboContractType.AssociateLabelHighlightOnFocus = False
        Me.cboContractType.AssociateLabelPadding = 0
        Me.cboContractType.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboContractType.AssociateLabelText = Nothing
        Me.cboContractType.BackColor = System.Drawing.Color.White
        Me.cboContractType.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboContractType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboContractType.Editable = True
        Me.cboContractType.FormattingEnabled = True
        Me.cboContractType.GrowOnGotFocus = False
        Me.cboContractType.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboContractType.HasAssociateLabel = False
        Me.cboContractType.IsMasterFile = False
        Me.cboContractType.Location = New System.Drawing.Point(91, 147)
        Me.cboContractType.Name = "cboContractType"
        Me.cboContractType.Size = New System.Drawing.Size(252, 21)
        Me.cboContractType.TabIndex = 18
        Me.TeltanorLabel30.AutoSize = True
        Me.TeltanorLabel30.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel30.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel30.BorderWidth = 1.3!
        Me.TeltanorLabel30.Location = New System.Drawing.Point(643, 124)
        Me.TeltanorLabel30.Name = "TeltanorLabel30"
        Me.TeltanorLabel30.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel30.Size = New System.Drawing.Size(66, 13)
        Me.TeltanorLabel30.TabIndex = 34
        Me.TeltanorLabel30.Text = "Job Sharing:"
        Me.TeltanorLabel30.WillDrawBorder = True
        Me.cboJobSharing.AssociateLabel = Nothing
        Me.cboJobSharing.AssociateLabelAutoSize = False
        Me.cboJobSharing.AssociateLabelHighlightOnFocus = False
        Me.cboJobSharing.AssociateLabelPadding = 0
        Me.cboJobSharing.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboJobSharing.AssociateLabelText = Nothing
        Me.cboJobSharing.BackColor = System.Drawing.Color.White
        Me.cboJobSharing.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboJobSharing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJobSharing.Editable = True
        Me.cboJobSharing.FormattingEnabled = True
        Me.cboJobSharing.GrowOnGotFocus = False
        Me.cboJobSharing.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboJobSharing.HasAssociateLabel = False
        Me.cboJobSharing.IsMasterFile = False
        Me.cboJobSharing.Location = New System.Drawing.Point(715, 120)
        Me.cboJobSharing.Name = "cboJobSharing"
        Me.cboJobSharing.Size = New System.Drawing.Size(58, 21)
        Me.cboJobSharing.TabIndex = 17
        Me.TeltanorLabel29.AutoSize = True
        Me.TeltanorLabel29.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel29.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel29.BorderWidth = 1.3!
        Me.TeltanorLabel29.Location = New System.Drawing.Point(443, 122)
        Me.TeltanorLabel29.Name = "TeltanorLabel29"
        Me.TeltanorLabel29.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel29.Size = New System.Drawing.Size(72, 13)
        Me.TeltanorLabel29.TabIndex = 32
        Me.TeltanorLabel29.Text = "Project Open:"
        Me.TeltanorLabel29.WillDrawBorder = True
        Me.cboProjOpen.AssociateLabel = Nothing
        Me.cboProjOpen.AssociateLabelAutoSize = False
        Me.cboProjOpen.AssociateLabelHighlightOnFocus = False
        Me.cboProjOpen.AssociateLabelPadding = 0
        Me.cboProjOpen.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboProjOpen.AssociateLabelText = Nothing
        Me.cboProjOpen.BackColor = System.Drawing.Color.White
        Me.cboProjOpen.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboProjOpen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProjOpen.Editable = True
        Me.cboProjOpen.FormattingEnabled = True
        Me.cboProjOpen.GrowOnGotFocus = False
        Me.cboProjOpen.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboProjOpen.HasAssociateLabel = False
        Me.cboProjOpen.IsMasterFile = False
        Me.cboProjOpen.Location = New System.Drawing.Point(521, 120)
        Me.cboProjOpen.Name = "cboProjOpen"
        Me.cboProjOpen.Size = New System.Drawing.Size(58, 21)
        Me.cboProjOpen.TabIndex = 16
        Me.TeltanorLabel28.AutoSize = True
        Me.TeltanorLabel28.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel28.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel28.BorderWidth = 1.3!
        Me.TeltanorLabel28.Location = New System.Drawing.Point(621, 97)
        Me.TeltanorLabel28.Name = "TeltanorLabel28"
        Me.TeltanorLabel28.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel28.Size = New System.Drawing.Size(88, 13)
        Me.TeltanorLabel28.TabIndex = 30
        Me.TeltanorLabel28.Text = "Position Benefits:"
        Me.TeltanorLabel28.WillDrawBorder = True
        Me.cboPosBenefits.AssociateLabel = Nothing
        Me.cboPosBenefits.AssociateLabelAutoSize = False
        Me.cboPosBenefits.AssociateLabelHighlightOnFocus = False
        Me.cboPosBenefits.AssociateLabelPadding = 0
        Me.cboPosBenefits.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cboPosBenefits.AssociateLabelText = Nothing
        Me.cboPosBenefits.BackColor = System.Drawing.Color.White
        Me.cboPosBenefits.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboPosBenefits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPosBenefits.Editable = True
        Me.cboPosBenefits.FormattingEnabled = True
        Me.cboPosBenefits.GrowOnGotFocus = False
        Me.cboPosBenefits.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboPosBenefits.HasAssociateLabel = False
        Me.cboPosBenefits.IsMasterFile = False
        Me.cboPosBenefits.Location = New System.Drawing.Point(715, 93)
        Me.cboPosBenefits.Name = "cboPosBenefits"
        Me.cboPosBenefits.Size = New System.Drawing.Size(58, 21)
        Me.cboPosBenefits.TabIndex = 15
        Me.TeltanorLabel27.AutoSize = True
        Me.TeltanorLabel27.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel27.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel27.BorderWidth = 1.3!
        Me.TeltanorLabel27.Location = New System.Drawing.Point(437, 96)
        Me.TeltanorLabel27.Name = "TeltanorLabel27"
        Me.TeltanorLabel27.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel27.Size = New System.Drawing.Size(78, 13)
        Me.TeltanorLabel27.TabIndex = 28
    End Sub

End Class
