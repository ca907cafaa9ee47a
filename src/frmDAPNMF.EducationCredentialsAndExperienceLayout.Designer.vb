Partial Class frmDAPNMF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.cboEdRequired3.AssociateLabelPadding = 0
        Me.cboEdRequired3.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboEdRequired3.AssociateLabelText = Nothing
        Me.cboEdRequired3.BackColor = System.Drawing.Color.White
        Me.cboEdRequired3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboEdRequired3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEdRequired3.Editable = True
        Me.cboEdRequired3.FormattingEnabled = True
        Me.cboEdRequired3.GrowOnGotFocus = False
        Me.cboEdRequired3.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboEdRequired3.HasAssociateLabel = False
        Me.cboEdRequired3.IsMasterFile = False
        Me.cboEdRequired3.Location = New System.Drawing.Point(15, 79)
        Me.cboEdRequired3.Name = "cboEdRequired3"
        Me.cboEdRequired3.Size = New System.Drawing.Size(88, 21)
        Me.cboEdRequired3.TabIndex = 8
        '
        'cboEdRequired2
        '
        Me.cboEdRequired2.AssociateLabel = Nothing
        Me.cboEdRequired2.AssociateLabelAutoSize = False
        Me.cboEdRequired2.AssociateLabelHighlightOnFocus = False
        Me.cboEdRequired2.AssociateLabelPadding = 0
        Me.cboEdRequired2.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboEdRequired2.AssociateLabelText = Nothing
        Me.cboEdRequired2.BackColor = System.Drawing.Color.White
        Me.cboEdRequired2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboEdRequired2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEdRequired2.Editable = True
        Me.cboEdRequired2.FormattingEnabled = True
        Me.cboEdRequired2.GrowOnGotFocus = False
        Me.cboEdRequired2.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboEdRequired2.HasAssociateLabel = False
        Me.cboEdRequired2.IsMasterFile = False
        Me.cboEdRequired2.Location = New System.Drawing.Point(15, 52)
        Me.cboEdRequired2.Name = "cboEdRequired2"
        Me.cboEdRequired2.Size = New System.Drawing.Size(88, 21)
        Me.cboEdRequired2.TabIndex = 4
        '
        'cboEdRequired1
        '
        Me.cboEdRequired1.AssociateLabel = Nothing
        Me.cboEdRequired1.AssociateLabelAutoSize = False
        Me.cboEdRequired1.AssociateLabelHighlightOnFocus = False
        Me.cboEdRequired1.AssociateLabelPadding = 0
        Me.cboEdRequired1.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboEdRequired1.AssociateLabelText = Nothing
        Me.cboEdRequired1.BackColor = System.Drawing.Color.White
        Me.cboEdRequired1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboEdRequired1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEdRequired1.Editable = True
        Me.cboEdRequired1.FormattingEnabled = True
        Me.cboEdRequired1.GrowOnGotFocus = False
        Me.cboEdRequired1.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboEdRequired1.HasAssociateLabel = False
        Me.cboEdRequired1.IsMasterFile = False
        Me.cboEdRequired1.Location = New System.Drawing.Point(15, 25)
        Me.cboEdRequired1.Name = "cboEdRequired1"
        Me.cboEdRequired1.Size = New System.Drawing.Size(88, 21)
        Me.cboEdRequired1.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtCredLevel3)
        Me.GroupBox4.Controls.Add(Me.txtCredLevel2)
        Me.GroupBox4.Controls.Add(Me.txtCredLevel1)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel42)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel43)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel44)
        Me.GroupBox4.Controls.Add(Me.txtCredType3)
        Me.GroupBox4.Controls.Add(Me.txtCredType2)
        Me.GroupBox4.Controls.Add(Me.txtCredType1)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel41)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel40)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel39)
        Me.GroupBox4.Controls.Add(Me.cboCredentials3)
        Me.GroupBox4.Controls.Add(Me.cboCredentials2)
        Me.GroupBox4.Controls.Add(Me.cboCredentials1)
        Me.GroupBox4.Controls.Add(Me.cboCredReq3)
        Me.GroupBox4.Controls.Add(Me.cboCredReq2)
        Me.GroupBox4.Controls.Add(Me.cboCredReq1)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(779, 125)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Credentials"
        '
        'txtCredLevel3
        '
        Me.txtCredLevel3.AcceptsReturn = True
        Me.txtCredLevel3.AllowNegativeNumbers = False
        Me.txtCredLevel3.AssociateLabel = Nothing
        Me.txtCredLevel3.AssociateLabelAutoSize = False
        Me.txtCredLevel3.AssociateLabelHighlightOnFocus = False
        Me.txtCredLevel3.AssociateLabelPadding = 0
        Me.txtCredLevel3.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.txtCredLevel3.AssociateLabelText = Nothing
        Me.txtCredLevel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCredLevel3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCredLevel3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCredLevel3.ChangeBackColorOnFocus = True
        Me.txtCredLevel3.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.txtCredLevel3.Editable = False
        Me.txtCredLevel3.EnforceLowerCase = False
        Me.txtCredLevel3.EnforceNormalCase = False
        Me.txtCredLevel3.EnforceUpperCase = False
        Me.txtCredLevel3.HasAssociateLabel = False
        Me.txtCredLevel3.Location = New System.Drawing.Point(579, 77)
        Me.txtCredLevel3.MaxLength = 8
        Me.txtCredLevel3.MoneyPrecision = 2
        Me.txtCredLevel3.Name = "txtCredLevel3"
        Me.txtCredLevel3.ReadOnly = True
        Me.txtCredLevel3.Size = New System.Drawing.Size(34, 20)
        Me.txtCredLevel3.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCredLevel3.StripTabsFromClipboardText = True
        Me.txtCredLevel3.TabIndex = 17
        '
        'txtCredLevel2
        '
        Me.txtCredLevel2.AcceptsReturn = True
        Me.txtCredLevel2.AllowNegativeNumbers = False
        Me.txtCredLevel2.AssociateLabel = Nothing
        Me.txtCredLevel2.AssociateLabelAutoSize = False
        Me.txtCredLevel2.AssociateLabelHighlightOnFocus = False
        Me.txtCredLevel2.AssociateLabelPadding = 0
        Me.txtCredLevel2.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.txtCredLevel2.AssociateLabelText = Nothing
        Me.txtCredLevel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCredLevel2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCredLevel2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCredLevel2.ChangeBackColorOnFocus = True
        Me.txtCredLevel2.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.txtCredLevel2.Editable = False
        Me.txtCredLevel2.EnforceLowerCase = False
        Me.txtCredLevel2.EnforceNormalCase = False
        Me.txtCredLevel2.EnforceUpperCase = False
        Me.txtCredLevel2.HasAssociateLabel = False
        Me.txtCredLevel2.Location = New System.Drawing.Point(579, 51)
        Me.txtCredLevel2.MaxLength = 8
        Me.txtCredLevel2.MoneyPrecision = 2
        Me.txtCredLevel2.Name = "txtCredLevel2"
        Me.txtCredLevel2.ReadOnly = True
        Me.txtCredLevel2.Size = New System.Drawing.Size(34, 20)
        Me.txtCredLevel2.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCredLevel2.StripTabsFromClipboardText = True
        Me.txtCredLevel2.TabIndex = 11
        '
        'txtCredLevel1
        '
        Me.txtCredLevel1.AcceptsReturn = True
        Me.txtCredLevel1.AllowNegativeNumbers = False
        Me.txtCredLevel1.AssociateLabel = Nothing
        Me.txtCredLevel1.AssociateLabelAutoSize = False
        Me.txtCredLevel1.AssociateLabelHighlightOnFocus = False
        Me.txtCredLevel1.AssociateLabelPadding = 0
        Me.txtCredLevel1.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.txtCredLevel1.AssociateLabelText = Nothing
        Me.txtCredLevel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCredLevel1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCredLevel1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCredLevel1.ChangeBackColorOnFocus = True
        Me.txtCredLevel1.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.txtCredLevel1.Editable = False
        Me.txtCredLevel1.EnforceLowerCase = False
        Me.txtCredLevel1.EnforceNormalCase = False
        Me.txtCredLevel1.EnforceUpperCase = False
        Me.txtCredLevel1.HasAssociateLabel = False
        Me.txtCredLevel1.Location = New System.Drawing.Point(579, 25)
        Me.txtCredLevel1.MaxLength = 8
        Me.txtCredLevel1.MoneyPrecision = 2
        Me.txtCredLevel1.Name = "txtCredLevel1"
        Me.txtCredLevel1.ReadOnly = True
        Me.txtCredLevel1.Size = New System.Drawing.Size(34, 20)
        Me.txtCredLevel1.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCredLevel1.StripTabsFromClipboardText = True
        Me.txtCredLevel1.TabIndex = 5
        '
        'TeltanorLabel42
        '
        Me.TeltanorLabel42.AutoSize = True
        Me.TeltanorLabel42.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel42.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel42.BorderWidth = 1.3!
        Me.TeltanorLabel42.Location = New System.Drawing.Point(537, 83)
        Me.TeltanorLabel42.Name = "TeltanorLabel42"
        Me.TeltanorLabel42.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel42.Size = New System.Drawing.Size(36, 13)
        Me.TeltanorLabel42.TabIndex = 16
        Me.TeltanorLabel42.Text = "Level:"
        Me.TeltanorLabel42.WillDrawBorder = True
        '
        'TeltanorLabel43
        '
        Me.TeltanorLabel43.AutoSize = True
        Me.TeltanorLabel43.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel43.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel43.BorderWidth = 1.3!
        Me.TeltanorLabel43.Location = New System.Drawing.Point(537, 56)
        Me.TeltanorLabel43.Name = "TeltanorLabel43"
        Me.TeltanorLabel43.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel43.Size = New System.Drawing.Size(36, 13)
        Me.TeltanorLabel43.TabIndex = 10
        Me.TeltanorLabel43.Text = "Level:"
        Me.TeltanorLabel43.WillDrawBorder = True
        '
        'TeltanorLabel44
        '
        Me.TeltanorLabel44.AutoSize = True
        Me.TeltanorLabel44.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel44.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel44.BorderWidth = 1.3!
        Me.TeltanorLabel44.Location = New System.Drawing.Point(537, 28)
        Me.TeltanorLabel44.Name = "TeltanorLabel44"
        Me.TeltanorLabel44.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel44.Size = New System.Drawing.Size(36, 13)
        Me.TeltanorLabel44.TabIndex = 4
        Me.TeltanorLabel44.Text = "Level:"
        Me.TeltanorLabel44.WillDrawBorder = True
        '
        'txtCredType3
        '
        Me.txtCredType3.AcceptsReturn = True
        Me.txtCredType3.AllowNegativeNumbers = False
        Me.txtCredType3.AssociateLabel = Nothing
        Me.txtCredType3.AssociateLabelAutoSize = False
        Me.txtCredType3.AssociateLabelHighlightOnFocus = False
        Me.txtCredType3.AssociateLabelPadding = 0
        Me.txtCredType3.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.txtCredType3.AssociateLabelText = Nothing
        Me.txtCredType3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCredType3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCredType3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCredType3.ChangeBackColorOnFocus = True
        Me.txtCredType3.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.txtCredType3.Editable = False
        Me.txtCredType3.EnforceLowerCase = False
        Me.txtCredType3.EnforceNormalCase = False
        Me.txtCredType3.EnforceUpperCase = False
        Me.txtCredType3.HasAssociateLabel = False
        Me.txtCredType3.Location = New System.Drawing.Point(497, 78)
        Me.txtCredType3.MaxLength = 8
        Me.txtCredType3.MoneyPrecision = 2
        Me.txtCredType3.Name = "txtCredType3"
        Me.txtCredType3.ReadOnly = True
        Me.txtCredType3.Size = New System.Drawing.Size(34, 20)
        Me.txtCredType3.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCredType3.StripTabsFromClipboardText = True
        Me.txtCredType3.TabIndex = 15
        '
        'txtCredType2
        '
        Me.txtCredType2.AcceptsReturn = True
        Me.txtCredType2.AllowNegativeNumbers = False
        Me.txtCredType2.AssociateLabel = Nothing
        Me.txtCredType2.AssociateLabelAutoSize = False
        Me.txtCredType2.AssociateLabelHighlightOnFocus = False
        Me.txtCredType2.AssociateLabelPadding = 0
        Me.txtCredType2.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.txtCredType2.AssociateLabelText = Nothing
        Me.txtCredType2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCredType2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCredType2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCredType2.ChangeBackColorOnFocus = True
        Me.txtCredType2.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.txtCredType2.Editable = False
        Me.txtCredType2.EnforceLowerCase = False
        Me.txtCredType2.EnforceNormalCase = False
        Me.txtCredType2.EnforceUpperCase = False
        Me.txtCredType2.HasAssociateLabel = False
        Me.txtCredType2.Location = New System.Drawing.Point(497, 52)
        Me.txtCredType2.MaxLength = 8
        Me.txtCredType2.MoneyPrecision = 2
        Me.txtCredType2.Name = "txtCredType2"
        Me.txtCredType2.ReadOnly = True
        Me.txtCredType2.Size = New System.Drawing.Size(34, 20)
        Me.txtCredType2.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCredType2.StripTabsFromClipboardText = True
        Me.txtCredType2.TabIndex = 9
        '
        'txtCredType1
        '
        Me.txtCredType1.AcceptsReturn = True
        Me.txtCredType1.AllowNegativeNumbers = False
        Me.txtCredType1.AssociateLabel = Nothing
        Me.txtCredType1.AssociateLabelAutoSize = False
        Me.txtCredType1.AssociateLabelHighlightOnFocus = False
        Me.txtCredType1.AssociateLabelPadding = 0
        Me.txtCredType1.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.txtCredType1.AssociateLabelText = Nothing
        Me.txtCredType1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCredType1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCredType1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCredType1.ChangeBackColorOnFocus = True
        Me.txtCredType1.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.txtCredType1.Editable = False
        Me.txtCredType1.EnforceLowerCase = False
        Me.txtCredType1.EnforceNormalCase = False
        Me.txtCredType1.EnforceUpperCase = False
        Me.txtCredType1.HasAssociateLabel = False
        Me.txtCredType1.Location = New System.Drawing.Point(497, 26)
        Me.txtCredType1.MaxLength = 8
        Me.txtCredType1.MoneyPrecision = 2
        Me.txtCredType1.Name = "txtCredType1"
        Me.txtCredType1.ReadOnly = True
        Me.txtCredType1.Size = New System.Drawing.Size(34, 20)
        Me.txtCredType1.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCredType1.StripTabsFromClipboardText = True
        Me.txtCredType1.TabIndex = 3
        '
        'TeltanorLabel41
        '
        Me.TeltanorLabel41.AutoSize = True
        Me.TeltanorLabel41.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel41.BorderWidth = 1.3!
        Me.TeltanorLabel41.Location = New System.Drawing.Point(457, 81)
        Me.TeltanorLabel41.Name = "TeltanorLabel41"
        Me.TeltanorLabel41.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.Size = New System.Drawing.Size(34, 13)
        Me.TeltanorLabel41.TabIndex = 14
        Me.TeltanorLabel41.Text = "Type:"
        Me.TeltanorLabel41.WillDrawBorder = True
        '
        'TeltanorLabel40
        '
        Me.TeltanorLabel40.AutoSize = True
        Me.TeltanorLabel40.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel40.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel40.BorderWidth = 1.3!
        Me.TeltanorLabel40.Location = New System.Drawing.Point(457, 54)
        Me.TeltanorLabel40.Name = "TeltanorLabel40"
        Me.TeltanorLabel40.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel40.Size = New System.Drawing.Size(34, 13)
        Me.TeltanorLabel40.TabIndex = 8
        Me.TeltanorLabel40.Text = "Type:"
        Me.TeltanorLabel40.WillDrawBorder = True
        '
        'TeltanorLabel39
        '
        Me.TeltanorLabel39.AutoSize = True
        Me.TeltanorLabel39.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel39.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel39.BorderWidth = 1.3!
        Me.TeltanorLabel39.Location = New System.Drawing.Point(457, 27)
        Me.TeltanorLabel39.Name = "TeltanorLabel39"
        Me.TeltanorLabel39.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel39.Size = New System.Drawing.Size(34, 13)
        Me.TeltanorLabel39.TabIndex = 2
        Me.TeltanorLabel39.Text = "Type:"
        Me.TeltanorLabel39.WillDrawBorder = True
        '
        'cboCredentials3
        '
        Me.cboCredentials3.AssociateLabel = Nothing
        Me.cboCredentials3.AssociateLabelAutoSize = False
        Me.cboCredentials3.AssociateLabelHighlightOnFocus = False
        Me.cboCredentials3.AssociateLabelPadding = 0
        Me.cboCredentials3.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboCredentials3.AssociateLabelText = Nothing
        Me.cboCredentials3.BackColor = System.Drawing.Color.White
        Me.cboCredentials3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboCredentials3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCredentials3.Editable = True
        Me.cboCredentials3.FormattingEnabled = True
        Me.cboCredentials3.GrowOnGotFocus = False
        Me.cboCredentials3.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboCredentials3.HasAssociateLabel = False
        Me.cboCredentials3.IsMasterFile = False
        Me.cboCredentials3.Location = New System.Drawing.Point(109, 79)
        Me.cboCredentials3.Name = "cboCredentials3"
        Me.cboCredentials3.Size = New System.Drawing.Size(274, 21)
        Me.cboCredentials3.TabIndex = 13
        '
        'cboCredentials2
        '
        Me.cboCredentials2.AssociateLabel = Nothing
        Me.cboCredentials2.AssociateLabelAutoSize = False
        Me.cboCredentials2.AssociateLabelHighlightOnFocus = False
        Me.cboCredentials2.AssociateLabelPadding = 0
        Me.cboCredentials2.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboCredentials2.AssociateLabelText = Nothing
        Me.cboCredentials2.BackColor = System.Drawing.Color.White
        Me.cboCredentials2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboCredentials2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCredentials2.Editable = True
        Me.cboCredentials2.FormattingEnabled = True
        Me.cboCredentials2.GrowOnGotFocus = False
        Me.cboCredentials2.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboCredentials2.HasAssociateLabel = False
        Me.cboCredentials2.IsMasterFile = False
        Me.cboCredentials2.Location = New System.Drawing.Point(109, 52)
        Me.cboCredentials2.Name = "cboCredentials2"
        Me.cboCredentials2.Size = New System.Drawing.Size(274, 21)
        Me.cboCredentials2.TabIndex = 7
        '
        'cboCredentials1
        '
        Me.cboCredentials1.AssociateLabel = Nothing
        Me.cboCredentials1.AssociateLabelAutoSize = False
        Me.cboCredentials1.AssociateLabelHighlightOnFocus = False
        Me.cboCredentials1.AssociateLabelPadding = 0
        Me.cboCredentials1.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboCredentials1.AssociateLabelText = Nothing
        Me.cboCredentials1.BackColor = System.Drawing.Color.White
        Me.cboCredentials1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboCredentials1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCredentials1.Editable = True
        Me.cboCredentials1.FormattingEnabled = True
        Me.cboCredentials1.GrowOnGotFocus = False
        Me.cboCredentials1.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboCredentials1.HasAssociateLabel = False
        Me.cboCredentials1.IsMasterFile = False
        Me.cboCredentials1.Location = New System.Drawing.Point(109, 25)
        Me.cboCredentials1.Name = "cboCredentials1"
        Me.cboCredentials1.Size = New System.Drawing.Size(274, 21)
        Me.cboCredentials1.TabIndex = 1
        '
        'cboCredReq3
        '
        Me.cboCredReq3.AssociateLabel = Nothing
        Me.cboCredReq3.AssociateLabelAutoSize = False
        Me.cboCredReq3.AssociateLabelHighlightOnFocus = False
        Me.cboCredReq3.AssociateLabelPadding = 0
        Me.cboCredReq3.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboCredReq3.AssociateLabelText = Nothing
        Me.cboCredReq3.BackColor = System.Drawing.Color.White
        Me.cboCredReq3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboCredReq3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCredReq3.Editable = True
        Me.cboCredReq3.FormattingEnabled = True
        Me.cboCredReq3.GrowOnGotFocus = False
        Me.cboCredReq3.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboCredReq3.HasAssociateLabel = False
        Me.cboCredReq3.IsMasterFile = False
        Me.cboCredReq3.Location = New System.Drawing.Point(15, 79)
        Me.cboCredReq3.Name = "cboCredReq3"
        Me.cboCredReq3.Size = New System.Drawing.Size(88, 21)
        Me.cboCredReq3.TabIndex = 12
        '
        'cboCredReq2
        '
        Me.cboCredReq2.AssociateLabel = Nothing
        Me.cboCredReq2.AssociateLabelAutoSize = False
        Me.cboCredReq2.AssociateLabelHighlightOnFocus = False
        Me.cboCredReq2.AssociateLabelPadding = 0
        Me.cboCredReq2.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboCredReq2.AssociateLabelText = Nothing
        Me.cboCredReq2.BackColor = System.Drawing.Color.White
        Me.cboCredReq2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboCredReq2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCredReq2.Editable = True
        Me.cboCredReq2.FormattingEnabled = True
        Me.cboCredReq2.GrowOnGotFocus = False
        Me.cboCredReq2.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboCredReq2.HasAssociateLabel = False
        Me.cboCredReq2.IsMasterFile = False
        Me.cboCredReq2.Location = New System.Drawing.Point(15, 52)
        Me.cboCredReq2.Name = "cboCredReq2"
        Me.cboCredReq2.Size = New System.Drawing.Size(88, 21)
        Me.cboCredReq2.TabIndex = 6
        '
        'cboCredReq1
        '
        Me.cboCredReq1.AssociateLabel = Nothing
        Me.cboCredReq1.AssociateLabelAutoSize = False
        Me.cboCredReq1.AssociateLabelHighlightOnFocus = False
        Me.cboCredReq1.AssociateLabelPadding = 0
        Me.cboCredReq1.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboCredReq1.AssociateLabelText = Nothing
        Me.cboCredReq1.BackColor = System.Drawing.Color.White
        Me.cboCredReq1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboCredReq1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCredReq1.Editable = True
        Me.cboCredReq1.FormattingEnabled = True
        Me.cboCredReq1.GrowOnGotFocus = False
        Me.cboCredReq1.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboCredReq1.HasAssociateLabel = False
        Me.cboCredReq1.IsMasterFile = False
        Me.cboCredReq1.Location = New System.Drawing.Point(15, 25)
        Me.cboCredReq1.Name = "cboCredReq1"
        Me.cboCredReq1.Size = New System.Drawing.Size(88, 21)
        Me.cboCredReq1.TabIndex = 0
        '
        'tabReq2
        '
        Me.tabReq2.Controls.Add(Me.GroupBox9)
        Me.tabReq2.Controls.Add(Me.GroupBox8)
        Me.tabReq2.Controls.Add(Me.GroupBox7)
        Me.tabReq2.Location = New System.Drawing.Point(4, 22)
        Me.tabReq2.Name = "tabReq2"
        Me.tabReq2.Size = New System.Drawing.Size(907, 401)
        Me.tabReq2.TabIndex = 2
        Me.tabReq2.Text = "Requirements 2"
        Me.tabReq2.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TeltanorLabel47)
        Me.GroupBox9.Controls.Add(Me.TeltanorLabel46)
        Me.GroupBox9.Controls.Add(Me.TeltanorLabel45)
        Me.GroupBox9.Controls.Add(Me.txtYears3)
        Me.GroupBox9.Controls.Add(Me.txtYears2)
        Me.GroupBox9.Controls.Add(Me.txtYears1)
        Me.GroupBox9.Controls.Add(Me.cboExperience3)
        Me.GroupBox9.Controls.Add(Me.cboExperience2)
        Me.GroupBox9.Controls.Add(Me.cboExperience1)
        Me.GroupBox9.Controls.Add(Me.cboExpRequired3)
        Me.GroupBox9.Controls.Add(Me.cboExpRequired2)
        Me.GroupBox9.Controls.Add(Me.cboExpRequired1)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 265)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(779, 125)
        Me.GroupBox9.TabIndex = 2
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Experience"
        '
        'TeltanorLabel47
        '
        Me.TeltanorLabel47.AutoSize = True
        Me.TeltanorLabel47.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel47.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel47.BorderWidth = 1.3!
        Me.TeltanorLabel47.Location = New System.Drawing.Point(417, 82)
        Me.TeltanorLabel47.Name = "TeltanorLabel47"
        Me.TeltanorLabel47.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel47.Size = New System.Drawing.Size(34, 13)
        Me.TeltanorLabel47.TabIndex = 11
        Me.TeltanorLabel47.Text = "Years"
        Me.TeltanorLabel47.WillDrawBorder = True
        '
        'TeltanorLabel46
        '
        Me.TeltanorLabel46.AutoSize = True
        Me.TeltanorLabel46.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel46.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel46.BorderWidth = 1.3!
        Me.TeltanorLabel46.Location = New System.Drawing.Point(417, 55)
        Me.TeltanorLabel46.Name = "TeltanorLabel46"
        Me.TeltanorLabel46.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel46.Size = New System.Drawing.Size(34, 13)
        Me.TeltanorLabel46.TabIndex = 7
        Me.TeltanorLabel46.Text = "Years"
        Me.TeltanorLabel46.WillDrawBorder = True
        '
        'TeltanorLabel45
        '
        Me.TeltanorLabel45.AutoSize = True
        Me.TeltanorLabel45.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel45.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel45.BorderWidth = 1.3!
        Me.TeltanorLabel45.Location = New System.Drawing.Point(417, 29)
        Me.TeltanorLabel45.Name = "TeltanorLabel45"
        Me.TeltanorLabel45.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel45.Size = New System.Drawing.Size(34, 13)
        Me.TeltanorLabel45.TabIndex = 3
        Me.TeltanorLabel45.Text = "Years"
        Me.TeltanorLabel45.WillDrawBorder = True
        '
        'txtYears3
        '
        Me.txtYears3.AllowNegativeNumbers = False
        Me.txtYears3.AssociateLabel = Nothing
        Me.txtYears3.AssociateLabelAutoSize = False
        Me.txtYears3.AssociateLabelHighlightOnFocus = False
        Me.txtYears3.AssociateLabelPadding = 0
        Me.txtYears3.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.txtYears3.AssociateLabelText = Nothing
        Me.txtYears3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtYears3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtYears3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtYears3.ChangeBackColorOnFocus = True
        Me.txtYears3.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Numeric
        Me.txtYears3.Editable = True
        Me.txtYears3.EnforceLowerCase = False
        Me.txtYears3.EnforceNormalCase = False
        Me.txtYears3.EnforceUpperCase = False
        Me.txtYears3.HasAssociateLabel = False
        Me.txtYears3.Location = New System.Drawing.Point(389, 78)
        Me.txtYears3.MaxLength = 2
        Me.txtYears3.MoneyPrecision = 2
        Me.txtYears3.Name = "txtYears3"
        Me.txtYears3.Size = New System.Drawing.Size(22, 20)
        Me.txtYears3.StripTabsAndNewlinesFromClipboardText = False
        Me.txtYears3.StripTabsFromClipboardText = True
        Me.txtYears3.TabIndex = 10
        '
        'txtYears2
        '
        Me.txtYears2.AllowNegativeNumbers = False
        Me.txtYears2.AssociateLabel = Nothing
        Me.txtYears2.AssociateLabelAutoSize = False
        Me.txtYears2.AssociateLabelHighlightOnFocus = False
        Me.txtYears2.AssociateLabelPadding = 0
        Me.txtYears2.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.txtYears2.AssociateLabelText = Nothing
        Me.txtYears2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtYears2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtYears2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtYears2.ChangeBackColorOnFocus = True
        Me.txtYears2.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Numeric
        Me.txtYears2.Editable = True
        Me.txtYears2.EnforceLowerCase = False
        Me.txtYears2.EnforceNormalCase = False
        Me.txtYears2.EnforceUpperCase = False
        Me.txtYears2.HasAssociateLabel = False
        Me.txtYears2.Location = New System.Drawing.Point(389, 52)
        Me.txtYears2.MaxLength = 2
        Me.txtYears2.MoneyPrecision = 2
        Me.txtYears2.Name = "txtYears2"
        Me.txtYears2.Size = New System.Drawing.Size(22, 20)
        Me.txtYears2.StripTabsAndNewlinesFromClipboardText = False
        Me.txtYears2.StripTabsFromClipboardText = True
        Me.txtYears2.TabIndex = 6
        '
        'txtYears1
        '
        Me.txtYears1.AcceptsReturn = True
        Me.txtYears1.AllowNegativeNumbers = False
        Me.txtYears1.AssociateLabel = Nothing
        Me.txtYears1.AssociateLabelAutoSize = False
        Me.txtYears1.AssociateLabelHighlightOnFocus = False
        Me.txtYears1.AssociateLabelPadding = 0
        Me.txtYears1.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.txtYears1.AssociateLabelText = Nothing
        Me.txtYears1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtYears1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtYears1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtYears1.ChangeBackColorOnFocus = True
        Me.txtYears1.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Numeric
        Me.txtYears1.Editable = True
        Me.txtYears1.EnforceLowerCase = False
        Me.txtYears1.EnforceNormalCase = False
        Me.txtYears1.EnforceUpperCase = False
        Me.txtYears1.HasAssociateLabel = False
        Me.txtYears1.Location = New System.Drawing.Point(389, 26)
        Me.txtYears1.MaxLength = 2
        Me.txtYears1.MoneyPrecision = 2
        Me.txtYears1.Name = "txtYears1"
        Me.txtYears1.Size = New System.Drawing.Size(22, 20)
        Me.txtYears1.StripTabsAndNewlinesFromClipboardText = False
        Me.txtYears1.StripTabsFromClipboardText = True
        Me.txtYears1.TabIndex = 2
        '
        'cboExperience3
        '
        Me.cboExperience3.AssociateLabel = Nothing
        Me.cboExperience3.AssociateLabelAutoSize = False
        Me.cboExperience3.AssociateLabelHighlightOnFocus = False
        Me.cboExperience3.AssociateLabelPadding = 0
        Me.cboExperience3.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboExperience3.AssociateLabelText = Nothing
        Me.cboExperience3.BackColor = System.Drawing.Color.White
        Me.cboExperience3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboExperience3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExperience3.Editable = True
        Me.cboExperience3.FormattingEnabled = True
        Me.cboExperience3.GrowOnGotFocus = False
        Me.cboExperience3.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboExperience3.HasAssociateLabel = False
        Me.cboExperience3.IsMasterFile = False
        Me.cboExperience3.Location = New System.Drawing.Point(109, 79)
        Me.cboExperience3.Name = "cboExperience3"
        Me.cboExperience3.Size = New System.Drawing.Size(274, 21)
        Me.cboExperience3.TabIndex = 9
        '
        'cboExperience2
        '
        Me.cboExperience2.AssociateLabel = Nothing
        Me.cboExperience2.AssociateLabelAutoSize = False
        Me.cboExperience2.AssociateLabelHighlightOnFocus = False
        Me.cboExperience2.AssociateLabelPadding = 0
        Me.cboExperience2.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboExperience2.AssociateLabelText = Nothing
        Me.cboExperience2.BackColor = System.Drawing.Color.White
        Me.cboExperience2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboExperience2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExperience2.Editable = True
        Me.cboExperience2.FormattingEnabled = True
        Me.cboExperience2.GrowOnGotFocus = False
        Me.cboExperience2.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboExperience2.HasAssociateLabel = False
        Me.cboExperience2.IsMasterFile = False
        Me.cboExperience2.Location = New System.Drawing.Point(109, 52)
        Me.cboExperience2.Name = "cboExperience2"
        Me.cboExperience2.Size = New System.Drawing.Size(274, 21)
        Me.cboExperience2.TabIndex = 5
        '
        'cboExperience1
        '
        Me.cboExperience1.AssociateLabel = Nothing
        Me.cboExperience1.AssociateLabelAutoSize = False
        Me.cboExperience1.AssociateLabelHighlightOnFocus = False
        Me.cboExperience1.AssociateLabelPadding = 0
        Me.cboExperience1.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboExperience1.AssociateLabelText = Nothing
        Me.cboExperience1.BackColor = System.Drawing.Color.White
        Me.cboExperience1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboExperience1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExperience1.Editable = True
        Me.cboExperience1.FormattingEnabled = True
        Me.cboExperience1.GrowOnGotFocus = False
        Me.cboExperience1.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboExperience1.HasAssociateLabel = False
        Me.cboExperience1.IsMasterFile = False
        Me.cboExperience1.Location = New System.Drawing.Point(109, 25)
        Me.cboExperience1.Name = "cboExperience1"
        Me.cboExperience1.Size = New System.Drawing.Size(274, 21)
        Me.cboExperience1.TabIndex = 1
        '
        'cboExpRequired3
        '
        Me.cboExpRequired3.AssociateLabel = Nothing
        Me.cboExpRequired3.AssociateLabelAutoSize = False
        Me.cboExpRequired3.AssociateLabelHighlightOnFocus = False
        Me.cboExpRequired3.AssociateLabelPadding = 0
        Me.cboExpRequired3.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboExpRequired3.AssociateLabelText = Nothing
        Me.cboExpRequired3.BackColor = System.Drawing.Color.White
        Me.cboExpRequired3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboExpRequired3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExpRequired3.Editable = True
        Me.cboExpRequired3.FormattingEnabled = True
        Me.cboExpRequired3.GrowOnGotFocus = False
        Me.cboExpRequired3.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboExpRequired3.HasAssociateLabel = False
        Me.cboExpRequired3.IsMasterFile = False
        Me.cboExpRequired3.Location = New System.Drawing.Point(15, 79)
        Me.cboExpRequired3.Name = "cboExpRequired3"
        Me.cboExpRequired3.Size = New System.Drawing.Size(88, 21)
        Me.cboExpRequired3.TabIndex = 8
        '
        'cboExpRequired2
        '
        Me.cboExpRequired2.AssociateLabel = Nothing
        Me.cboExpRequired2.AssociateLabelAutoSize = False
        Me.cboExpRequired2.AssociateLabelHighlightOnFocus = False
        Me.cboExpRequired2.AssociateLabelPadding = 0
        Me.cboExpRequired2.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboExpRequired2.AssociateLabelText = Nothing
        Me.cboExpRequired2.BackColor = System.Drawing.Color.White
        Me.cboExpRequired2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboExpRequired2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExpRequired2.Editable = True
        Me.cboExpRequired2.FormattingEnabled = True
        Me.cboExpRequired2.GrowOnGotFocus = False
        Me.cboExpRequired2.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboExpRequired2.HasAssociateLabel = False
        Me.cboExpRequired2.IsMasterFile = False
        Me.cboExpRequired2.Location = New System.Drawing.Point(15, 52)
        Me.cboExpRequired2.Name = "cboExpRequired2"
        Me.cboExpRequired2.Size = New System.Drawing.Size(88, 21)
        Me.cboExpRequired2.TabIndex = 4
        '
        'cboExpRequired1
        '
        Me.cboExpRequired1.AssociateLabel = Nothing
        Me.cboExpRequired1.AssociateLabelAutoSize = False
        Me.cboExpRequired1.AssociateLabelHighlightOnFocus = False
        Me.cboExpRequired1.AssociateLabelPadding = 0
        Me.cboExpRequired1.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.cboExpRequired1.AssociateLabelText = Nothing
        Me.cboExpRequired1.BackColor = System.Drawing.Color.White
        Me.cboExpRequired1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboExpRequired1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExpRequired1.Editable = True
        Me.cboExpRequired1.FormattingEnabled = True
        Me.cboExpRequired1.GrowOnGotFocus = False
        Me.cboExpRequired1.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboExpRequired1.HasAssociateLabel = False
        Me.cboExpRequired1.IsMasterFile = False
        Me.cboExpRequired1.Location = New System.Drawing.Point(15, 25)
        Me.cboExpRequired1.Name = "cboExpRequired1"
        Me.cboExpRequired1.Size = New System.Drawing.Size(88, 21)
        Me.cboExpRequired1.TabIndex = 0
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtTest6)
        Me.GroupBox8.Controls.Add(Me.txtTest4)
        Me.GroupBox8.Controls.Add(Me.txtTest2)
        Me.GroupBox8.Controls.Add(Me.txtTest5)
        Me.GroupBox8.Controls.Add(Me.txtTest3)
        Me.GroupBox8.Controls.Add(Me.txtTest1)
        Me.GroupBox8.Controls.Add(Me.cboTest6)
        Me.GroupBox8.Controls.Add(Me.cboTest5)
        Me.GroupBox8.Controls.Add(Me.cboTest4)
        Me.GroupBox8.Controls.Add(Me.cboTestRequired6)
        Me.GroupBox8.Controls.Add(Me.cboTestRequired5)
        Me.GroupBox8.Controls.Add(Me.cboTestRequired4)
        Me.GroupBox8.Controls.Add(Me.cboTest3)
        Me.GroupBox8.Controls.Add(Me.cboTest2)
        Me.GroupBox8.Controls.Add(Me.cboTest1)
        Me.GroupBox8.Controls.Add(Me.cboTestRequired3)
        Me.GroupBox8.Controls.Add(Me.cboTestRequired2)
        Me.GroupBox8.Controls.Add(Me.cboTestRequired1)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 134)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(779, 125)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Test Info"
        '
        'txtTest6
        '
        Me.txtTest6.AllowNegativeNumbers = False
        Me.txtTest6.AssociateLabel = Nothing
        Me.txtTest6.AssociateLabelAutoSize = False
        Me.txtTest6.AssociateLabelHighlightOnFocus = False
        Me.txtTest6.AssociateLabelPadding = 0
        Me.txtTest6.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.txtTest6.AssociateLabelText = Nothing
        Me.txtTest6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTest6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTest6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtTest6.ChangeBackColorOnFocus = True
        Me.txtTest6.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Numeric
        Me.txtTest6.Editable = True
        Me.txtTest6.EnforceLowerCase = False
        Me.txtTest6.EnforceNormalCase = False
        Me.txtTest6.EnforceUpperCase = False
        Me.txtTest6.HasAssociateLabel = False
        Me.txtTest6.Location = New System.Drawing.Point(739, 80)
        Me.txtTest6.MaxLength = 4
        Me.txtTest6.MoneyPrecision = 2
        Me.txtTest6.Name = "txtTest6"
        Me.txtTest6.Size = New System.Drawing.Size(32, 20)
        Me.txtTest6.StripTabsAndNewlinesFromClipboardText = False
        Me.txtTest6.StripTabsFromClipboardText = True
        Me.txtTest6.TabIndex = 17
        '
        'txtTest4
        '
        Me.txtTest4.AllowNegativeNumbers = False
        Me.txtTest4.AssociateLabel = Nothing
        Me.txtTest4.AssociateLabelAutoSize = False
        Me.txtTest4.AssociateLabelHighlightOnFocus = False
        Me.txtTest4.AssociateLabelPadding = 0
        Me.txtTest4.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.txtTest4.AssociateLabelText = Nothing
        Me.txtTest4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTest4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTest4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtTest4.ChangeBackColorOnFocus = True
        Me.txtTest4.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Numeric
        Me.txtTest4.Editable = True
        Me.txtTest4.EnforceLowerCase = False
        Me.txtTest4.EnforceNormalCase = False
        Me.txtTest4.EnforceUpperCase = False
        Me.txtTest4.HasAssociateLabel = False
        Me.txtTest4.Location = New System.Drawing.Point(739, 53)
        Me.txtTest4.MaxLength = 4
        Me.txtTest4.MoneyPrecision = 2
        Me.txtTest4.Name = "txtTest4"
        Me.txtTest4.Size = New System.Drawing.Size(32, 20)
        Me.txtTest4.StripTabsAndNewlinesFromClipboardText = False
        Me.txtTest4.StripTabsFromClipboardText = True
        Me.txtTest4.TabIndex = 11
        '
        'txtTest2
        '
        Me.txtTest2.AllowNegativeNumbers = False
        Me.txtTest2.AssociateLabel = Nothing
        Me.txtTest2.AssociateLabelAutoSize = False
        Me.txtTest2.AssociateLabelHighlightOnFocus = False
        Me.txtTest2.AssociateLabelPadding = 0
        Me.txtTest2.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.txtTest2.AssociateLabelText = Nothing
        Me.txtTest2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTest2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTest2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtTest2.ChangeBackColorOnFocus = True
        Me.txtTest2.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Numeric
        Me.txtTest2.Editable = True
        Me.txtTest2.EnforceLowerCase = False
        Me.txtTest2.EnforceNormalCase = False
        Me.txtTest2.EnforceUpperCase = False
        Me.txtTest2.HasAssociateLabel = False
        Me.txtTest2.Location = New System.Drawing.Point(739, 26)
        Me.txtTest2.MaxLength = 4
        Me.txtTest2.MoneyPrecision = 2
        Me.txtTest2.Name = "txtTest2"
        Me.txtTest2.Size = New System.Drawing.Size(32, 20)
        Me.txtTest2.StripTabsAndNewlinesFromClipboardText = False
        Me.txtTest2.StripTabsFromClipboardText = True
        Me.txtTest2.TabIndex = 5
        '
        'txtTest5
        '
        Me.txtTest5.AllowNegativeNumbers = False
        Me.txtTest5.AssociateLabel = Nothing
        Me.txtTest5.AssociateLabelAutoSize = False
        Me.txtTest5.AssociateLabelHighlightOnFocus = False
        Me.txtTest5.AssociateLabelPadding = 0
        Me.txtTest5.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.txtTest5.AssociateLabelText = Nothing
        Me.txtTest5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTest5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTest5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtTest5.ChangeBackColorOnFocus = True
        Me.txtTest5.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Numeric
        Me.txtTest5.Editable = True
        Me.txtTest5.EnforceLowerCase = False
        Me.txtTest5.EnforceNormalCase = False
        Me.txtTest5.EnforceUpperCase = False
        Me.txtTest5.HasAssociateLabel = False
        Me.txtTest5.Location = New System.Drawing.Point(351, 78)
        Me.txtTest5.MaxLength = 4
        Me.txtTest5.MoneyPrecision = 2
        Me.txtTest5.Name = "txtTest5"
        Me.txtTest5.Size = New System.Drawing.Size(32, 20)
        Me.txtTest5.StripTabsAndNewlinesFromClipboardText = False
        Me.txtTest5.StripTabsFromClipboardText = True
        Me.txtTest5.TabIndex = 14
        '
        'txtTest3
        '
        Me.txtTest3.AllowNegativeNumbers = False
        Me.txtTest3.AssociateLabel = Nothing
        Me.txtTest3.AssociateLabelAutoSize = False
        Me.txtTest3.AssociateLabelHighlightOnFocus = False
        Me.txtTest3.AssociateLabelPadding = 0
        Me.txtTest3.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.LabelOnLeft
        Me.txtTest3.AssociateLabelText = Nothing
        Me.txtTest3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTest3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTest3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtTest3.ChangeBackColorOnFocus = True
        Me.txtTest3.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Numeric
        Me.txtTest3.Editable = True
        Me.txtTest3.EnforceLowerCase = False
        Me.txtTest3.EnforceNormalCase = False
        Me.txtTest3.EnforceUpperCase = False
        Me.txtTest3.HasAssociateLabel = False
        Me.txtTest3.Location = New System.Drawing.Point(351, 52)
    End Sub

End Class
