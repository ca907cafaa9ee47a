Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart15()
        TeltanorLabel226.Text = "(b) MARRIED person"
        TeltanorLabel226.WillDrawBorder = True
        TabPage4.Controls.Add(WitholdHOHNew)
        TabPage4.Controls.Add(WitholdHOHOld)
        TabPage4.Location = New System.Drawing.Point(4, 22)
        TabPage4.Name = "TabPage4"
        TabPage4.Padding = New System.Windows.Forms.Padding(3)
        TabPage4.Size = New System.Drawing.Size(1061, 416)
        TabPage4.TabIndex = 3
        TabPage4.Text = "Withholding HEAD OF HOUSEHOLD"
        TabPage4.UseVisualStyleBackColor = True
        WitholdHOHNew.Controls.Add(ql20WCOver29)
        WitholdHOHNew.Controls.Add(ql20WCOver28)
        WitholdHOHNew.Controls.Add(ql20WCOver27)
        WitholdHOHNew.Controls.Add(ql20WCOver26)
        WitholdHOHNew.Controls.Add(ql20WCOver25)
        WitholdHOHNew.Controls.Add(ql20WCOver24)
        WitholdHOHNew.Controls.Add(ql20WCOver23)
        WitholdHOHNew.Controls.Add(ql20WCOver21)
        WitholdHOHNew.Controls.Add(ql20WCOver22)
        WitholdHOHNew.Controls.Add(TeltanorLabel236)
        WitholdHOHNew.Controls.Add(TeltanorLabel237)
        WitholdHOHNew.Controls.Add(qmb20WCTaxPct29)
        WitholdHOHNew.Controls.Add(qmb20WCTaxPct28)
        WitholdHOHNew.Controls.Add(qmb20WCTaxPct27)
        WitholdHOHNew.Controls.Add(qmb20WCTaxPct26)
        WitholdHOHNew.Controls.Add(TeltanorLabel238)
        WitholdHOHNew.Controls.Add(qmb20WCTaxPct25)
        WitholdHOHNew.Controls.Add(TeltanorLabel239)
        WitholdHOHNew.Controls.Add(qmb20WCTaxPct24)
        WitholdHOHNew.Controls.Add(TeltanorLabel240)
        WitholdHOHNew.Controls.Add(qmb20WCTaxPct23)
        WitholdHOHNew.Controls.Add(TeltanorLabel241)
        WitholdHOHNew.Controls.Add(qmb20WCTaxPct21)
        WitholdHOHNew.Controls.Add(qmb20WCTaxPct22)
        WitholdHOHNew.Controls.Add(TeltanorLabel242)
        WitholdHOHNew.Controls.Add(TeltanorLabel243)
        WitholdHOHNew.Controls.Add(TeltanorLabel244)
        WitholdHOHNew.Controls.Add(TeltanorLabel245)
        WitholdHOHNew.Controls.Add(TeltanorLabel246)
        WitholdHOHNew.Controls.Add(TeltanorLabel247)
        WitholdHOHNew.Controls.Add(TeltanorLabel248)
        WitholdHOHNew.Controls.Add(TeltanorLabel249)
        WitholdHOHNew.Controls.Add(TeltanorLabel250)
        WitholdHOHNew.Controls.Add(TeltanorLabel251)
        WitholdHOHNew.Controls.Add(TeltanorLabel252)
        WitholdHOHNew.Controls.Add(TeltanorLabel253)
        WitholdHOHNew.Controls.Add(TeltanorLabel254)
        WitholdHOHNew.Controls.Add(TeltanorLabel255)
        WitholdHOHNew.Controls.Add(TeltanorLabel256)
        WitholdHOHNew.Controls.Add(TeltanorLabel257)
        WitholdHOHNew.Controls.Add(TeltanorLabel258)
        WitholdHOHNew.Controls.Add(qmb20WCTaxBase29)
        WitholdHOHNew.Controls.Add(qmb20WCNotOver29)
        WitholdHOHNew.Controls.Add(qmb20WCOver29)
        WitholdHOHNew.Controls.Add(qmb20WCTaxBase28)
        WitholdHOHNew.Controls.Add(qmb20WCNotOver28)
        WitholdHOHNew.Controls.Add(qmb20WCOver28)
        WitholdHOHNew.Controls.Add(qmb20WCTaxBase27)
        WitholdHOHNew.Controls.Add(qmb20WCNotOver27)
        WitholdHOHNew.Controls.Add(qmb20WCOver27)
        WitholdHOHNew.Controls.Add(qmb20WCTaxBase26)
        WitholdHOHNew.Controls.Add(qmb20WCNotOver26)
        WitholdHOHNew.Controls.Add(qmb20WCOver26)
        WitholdHOHNew.Controls.Add(qmb20WCTaxBase25)
        WitholdHOHNew.Controls.Add(qmb20WCNotOver25)
        WitholdHOHNew.Controls.Add(qmb20WCOver25)
        WitholdHOHNew.Controls.Add(qmb20WCTaxBase24)
        WitholdHOHNew.Controls.Add(qmb20WCNotOver24)
        WitholdHOHNew.Controls.Add(qmb20WCOver24)
        WitholdHOHNew.Controls.Add(qmb20WCTaxBase23)
        WitholdHOHNew.Controls.Add(qmb20WCNotOver23)
        WitholdHOHNew.Controls.Add(qmb20WCOver23)
        WitholdHOHNew.Controls.Add(qmb20WCTaxBase22)
        WitholdHOHNew.Controls.Add(qmb20WCNotOver22)
        WitholdHOHNew.Controls.Add(qmb20WCOver22)
        WitholdHOHNew.Controls.Add(qmb20WCNotOver21)
        WitholdHOHNew.Controls.Add(qmb20WCOver21)
        WitholdHOHNew.Controls.Add(qmb20WCNotOver20)
        WitholdHOHNew.Controls.Add(TeltanorLabel259)
        WitholdHOHNew.Controls.Add(TeltanorLabel260)
        WitholdHOHNew.Dock = System.Windows.Forms.DockStyle.Right
        WitholdHOHNew.Location = New System.Drawing.Point(538, 3)
        WitholdHOHNew.Name = "WitholdHOHNew"
        WitholdHOHNew.Size = New System.Drawing.Size(520, 410)
        WitholdHOHNew.TabIndex = 50
        WitholdHOHNew.TabStop = False
        WitholdHOHNew.Text = "Form W-4, Step 2, Checkbox, Withholding Rate Schedules"
        ql20WCOver29.BorderColor = System.Drawing.Color.Blue
        ql20WCOver29.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        ql20WCOver29.BorderWidth = 1.3!
        ql20WCOver29.Location = New System.Drawing.Point(421, 339)
        ql20WCOver29.Name = "ql20WCOver29"
        ql20WCOver29.OnFocusForeColor = System.Drawing.Color.Blue
        ql20WCOver29.Size = New System.Drawing.Size(75, 13)
        ql20WCOver29.TabIndex = 139
        ql20WCOver29.Text = "0"
        ql20WCOver29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ql20WCOver29.WillDrawBorder = True
        ql20WCOver28.BorderColor = System.Drawing.Color.Blue
        ql20WCOver28.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        ql20WCOver28.BorderWidth = 1.3!
        ql20WCOver28.Location = New System.Drawing.Point(421, 313)
        ql20WCOver28.Name = "ql20WCOver28"
        ql20WCOver28.OnFocusForeColor = System.Drawing.Color.Blue
        ql20WCOver28.Size = New System.Drawing.Size(75, 13)
        ql20WCOver28.TabIndex = 132
        ql20WCOver28.Text = "0"
        ql20WCOver28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ql20WCOver28.WillDrawBorder = True
        ql20WCOver27.BorderColor = System.Drawing.Color.Blue
        ql20WCOver27.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        ql20WCOver27.BorderWidth = 1.3!
        ql20WCOver27.Location = New System.Drawing.Point(421, 287)
        ql20WCOver27.Name = "ql20WCOver27"
        ql20WCOver27.OnFocusForeColor = System.Drawing.Color.Blue
        ql20WCOver27.Size = New System.Drawing.Size(75, 13)
        ql20WCOver27.TabIndex = 125
        ql20WCOver27.Text = "0"
        ql20WCOver27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ql20WCOver27.WillDrawBorder = True
        ql20WCOver26.BorderColor = System.Drawing.Color.Blue
        ql20WCOver26.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        ql20WCOver26.BorderWidth = 1.3!
        ql20WCOver26.Location = New System.Drawing.Point(421, 261)
        ql20WCOver26.Name = "ql20WCOver26"
        ql20WCOver26.OnFocusForeColor = System.Drawing.Color.Blue
        ql20WCOver26.Size = New System.Drawing.Size(75, 13)
        ql20WCOver26.TabIndex = 118
        ql20WCOver26.Text = "0"
        ql20WCOver26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ql20WCOver26.WillDrawBorder = True
        ql20WCOver25.BorderColor = System.Drawing.Color.Blue
        ql20WCOver25.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        ql20WCOver25.BorderWidth = 1.3!
        ql20WCOver25.Location = New System.Drawing.Point(421, 235)
        ql20WCOver25.Name = "ql20WCOver25"
        ql20WCOver25.OnFocusForeColor = System.Drawing.Color.Blue
        ql20WCOver25.Size = New System.Drawing.Size(75, 13)
        ql20WCOver25.TabIndex = 111
        ql20WCOver25.Text = "0"
        ql20WCOver25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ql20WCOver25.WillDrawBorder = True
        ql20WCOver24.BorderColor = System.Drawing.Color.Blue
        ql20WCOver24.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        ql20WCOver24.BorderWidth = 1.3!
        ql20WCOver24.Location = New System.Drawing.Point(421, 209)
        ql20WCOver24.Name = "ql20WCOver24"
        ql20WCOver24.OnFocusForeColor = System.Drawing.Color.Blue
        ql20WCOver24.Size = New System.Drawing.Size(75, 13)
        ql20WCOver24.TabIndex = 104
        ql20WCOver24.Text = "0"
        ql20WCOver24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ql20WCOver24.WillDrawBorder = True
        ql20WCOver23.BorderColor = System.Drawing.Color.Blue
        ql20WCOver23.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        ql20WCOver23.BorderWidth = 1.3!
        ql20WCOver23.Location = New System.Drawing.Point(421, 183)
        ql20WCOver23.Name = "ql20WCOver23"
        ql20WCOver23.OnFocusForeColor = System.Drawing.Color.Blue
        ql20WCOver23.Size = New System.Drawing.Size(75, 13)
        ql20WCOver23.TabIndex = 97
        ql20WCOver23.Text = "0"
        ql20WCOver23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ql20WCOver23.WillDrawBorder = True
        ql20WCOver21.BorderColor = System.Drawing.Color.Blue
        ql20WCOver21.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        ql20WCOver21.BorderWidth = 1.3!
        ql20WCOver21.Location = New System.Drawing.Point(421, 131)
        ql20WCOver21.Name = "ql20WCOver21"
        ql20WCOver21.OnFocusForeColor = System.Drawing.Color.Blue
        ql20WCOver21.Size = New System.Drawing.Size(75, 13)
        ql20WCOver21.TabIndex = 83
        ql20WCOver21.Text = "0"
        ql20WCOver21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ql20WCOver21.WillDrawBorder = True
        ql20WCOver22.BorderColor = System.Drawing.Color.Blue
        ql20WCOver22.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        ql20WCOver22.BorderWidth = 1.3!
        ql20WCOver22.Location = New System.Drawing.Point(421, 157)
        ql20WCOver22.Name = "ql20WCOver22"
        ql20WCOver22.OnFocusForeColor = System.Drawing.Color.Blue
        ql20WCOver22.Size = New System.Drawing.Size(75, 13)
        ql20WCOver22.TabIndex = 90
        ql20WCOver22.Text = "0"
        ql20WCOver22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        ql20WCOver22.WillDrawBorder = True
        TeltanorLabel236.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel236.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel236.BorderWidth = 1.3!
        TeltanorLabel236.Location = New System.Drawing.Point(227, 81)
        TeltanorLabel236.Name = "TeltanorLabel236"
        TeltanorLabel236.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel236.Size = New System.Drawing.Size(75, 13)
        TeltanorLabel236.TabIndex = 75
        TeltanorLabel236.Text = "$0"
        TeltanorLabel236.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TeltanorLabel236.WillDrawBorder = True
        TeltanorLabel237.AutoSize = True
        TeltanorLabel237.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel237.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel237.BorderWidth = 1.3!
        TeltanorLabel237.Location = New System.Drawing.Point(217, 55)
        TeltanorLabel237.Name = "TeltanorLabel237"
        TeltanorLabel237.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel237.Size = New System.Drawing.Size(197, 13)
        TeltanorLabel237.TabIndex = 72
        TeltanorLabel237.Text = "The amount of income tax to withhold is:"
        TeltanorLabel237.WillDrawBorder = True
        qmb20WCTaxPct29.AutoCompleteCustomSource = False
        qmb20WCTaxPct29.AutoCompleteMode = False
        qmb20WCTaxPct29.AutoCompleteSource = False
        qmb20WCTaxPct29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct29.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct29.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmb20WCTaxPct29.ChangeBackColorOnFocus = True
        qmb20WCTaxPct29.CharacterCasing = False
        qmb20WCTaxPct29.DisplayZeroWhenEmpty = True
        qmb20WCTaxPct29.Editable = True
        qmb20WCTaxPct29.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmb20WCTaxPct29.FormattedValue = "56.78"
        qmb20WCTaxPct29.GridReturnUnformatted = False
        qmb20WCTaxPct29.HideSelection = False
        qmb20WCTaxPct29.Lines = False
        qmb20WCTaxPct29.Location = New System.Drawing.Point(341, 336)
        qmb20WCTaxPct29.MaxAmount = 99.99R
        qmb20WCTaxPct29.MaxLength = 5
        qmb20WCTaxPct29.MinAmount = 0R
        qmb20WCTaxPct29.Name = "qmb20WCTaxPct29"
        qmb20WCTaxPct29.ScrollBars = False
        qmb20WCTaxPct29.Size = New System.Drawing.Size(56, 20)
        qmb20WCTaxPct29.StripTabsAndNewlinesFromClipboardText = False
        qmb20WCTaxPct29.StripTabsFromClipboardText = True
        qmb20WCTaxPct29.TabIndex = 35
        qmb20WCTaxPct29.Text = "56.78"
        qmb20WCTaxPct29.UnformattedValue = "0000005678"
        qmb20WCTaxPct29.WordWrap = False
        qmb20WCTaxPct28.AutoCompleteCustomSource = False
        qmb20WCTaxPct28.AutoCompleteMode = False
        qmb20WCTaxPct28.AutoCompleteSource = False
        qmb20WCTaxPct28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct28.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct28.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmb20WCTaxPct28.ChangeBackColorOnFocus = True
        qmb20WCTaxPct28.CharacterCasing = False
        qmb20WCTaxPct28.DisplayZeroWhenEmpty = True
        qmb20WCTaxPct28.Editable = True
        qmb20WCTaxPct28.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmb20WCTaxPct28.FormattedValue = "56.78"
        qmb20WCTaxPct28.GridReturnUnformatted = False
        qmb20WCTaxPct28.HideSelection = False
        qmb20WCTaxPct28.Lines = False
        qmb20WCTaxPct28.Location = New System.Drawing.Point(341, 310)
        qmb20WCTaxPct28.MaxAmount = 99.99R
        qmb20WCTaxPct28.MaxLength = 5
        qmb20WCTaxPct28.MinAmount = 0R
        qmb20WCTaxPct28.Name = "qmb20WCTaxPct28"
        qmb20WCTaxPct28.ScrollBars = False
        qmb20WCTaxPct28.Size = New System.Drawing.Size(56, 20)
        qmb20WCTaxPct28.StripTabsAndNewlinesFromClipboardText = False
        qmb20WCTaxPct28.StripTabsFromClipboardText = True
        qmb20WCTaxPct28.TabIndex = 31
        qmb20WCTaxPct28.Text = "56.78"
        qmb20WCTaxPct28.UnformattedValue = "0000005678"
        qmb20WCTaxPct28.WordWrap = False
        qmb20WCTaxPct27.AutoCompleteCustomSource = False
        qmb20WCTaxPct27.AutoCompleteMode = False
        qmb20WCTaxPct27.AutoCompleteSource = False
        qmb20WCTaxPct27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct27.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct27.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmb20WCTaxPct27.ChangeBackColorOnFocus = True
        qmb20WCTaxPct27.CharacterCasing = False
        qmb20WCTaxPct27.DisplayZeroWhenEmpty = True
        qmb20WCTaxPct27.Editable = True
        qmb20WCTaxPct27.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmb20WCTaxPct27.FormattedValue = "56.78"
        qmb20WCTaxPct27.GridReturnUnformatted = False
        qmb20WCTaxPct27.HideSelection = False
        qmb20WCTaxPct27.Lines = False
        qmb20WCTaxPct27.Location = New System.Drawing.Point(341, 284)
        qmb20WCTaxPct27.MaxAmount = 99.99R
        qmb20WCTaxPct27.MaxLength = 5
        qmb20WCTaxPct27.MinAmount = 0R
        qmb20WCTaxPct27.Name = "qmb20WCTaxPct27"
        qmb20WCTaxPct27.ScrollBars = False
        qmb20WCTaxPct27.Size = New System.Drawing.Size(56, 20)
        qmb20WCTaxPct27.StripTabsAndNewlinesFromClipboardText = False
        qmb20WCTaxPct27.StripTabsFromClipboardText = True
        qmb20WCTaxPct27.TabIndex = 27
        qmb20WCTaxPct27.Text = "56.78"
        qmb20WCTaxPct27.UnformattedValue = "0000005678"
        qmb20WCTaxPct27.WordWrap = False
        qmb20WCTaxPct26.AutoCompleteCustomSource = False
        qmb20WCTaxPct26.AutoCompleteMode = False
        qmb20WCTaxPct26.AutoCompleteSource = False
        qmb20WCTaxPct26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct26.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct26.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmb20WCTaxPct26.ChangeBackColorOnFocus = True
        qmb20WCTaxPct26.CharacterCasing = False
        qmb20WCTaxPct26.DisplayZeroWhenEmpty = True
        qmb20WCTaxPct26.Editable = True
        qmb20WCTaxPct26.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmb20WCTaxPct26.FormattedValue = "56.78"
        qmb20WCTaxPct26.GridReturnUnformatted = False
        qmb20WCTaxPct26.HideSelection = False
        qmb20WCTaxPct26.Lines = False
        qmb20WCTaxPct26.Location = New System.Drawing.Point(341, 258)
        qmb20WCTaxPct26.MaxAmount = 99.99R
        qmb20WCTaxPct26.MaxLength = 5
        qmb20WCTaxPct26.MinAmount = 0R
        qmb20WCTaxPct26.Name = "qmb20WCTaxPct26"
        qmb20WCTaxPct26.ScrollBars = False
        qmb20WCTaxPct26.Size = New System.Drawing.Size(56, 20)
        qmb20WCTaxPct26.StripTabsAndNewlinesFromClipboardText = False
        qmb20WCTaxPct26.StripTabsFromClipboardText = True
        qmb20WCTaxPct26.TabIndex = 23
        qmb20WCTaxPct26.Text = "56.78"
        qmb20WCTaxPct26.UnformattedValue = "0000005678"
        qmb20WCTaxPct26.WordWrap = False
        TeltanorLabel238.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel238.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel238.BorderWidth = 1.3!
        TeltanorLabel238.Location = New System.Drawing.Point(396, 339)
        TeltanorLabel238.Name = "TeltanorLabel238"
        TeltanorLabel238.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel238.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel238.TabIndex = 138
        TeltanorLabel238.Text = "%"
        TeltanorLabel238.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel238.WillDrawBorder = True
        qmb20WCTaxPct25.AutoCompleteCustomSource = False
        qmb20WCTaxPct25.AutoCompleteMode = False
        qmb20WCTaxPct25.AutoCompleteSource = False
        qmb20WCTaxPct25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct25.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct25.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmb20WCTaxPct25.ChangeBackColorOnFocus = True
        qmb20WCTaxPct25.CharacterCasing = False
        qmb20WCTaxPct25.DisplayZeroWhenEmpty = True
        qmb20WCTaxPct25.Editable = True
        qmb20WCTaxPct25.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmb20WCTaxPct25.FormattedValue = "56.78"
        qmb20WCTaxPct25.GridReturnUnformatted = False
        qmb20WCTaxPct25.HideSelection = False
        qmb20WCTaxPct25.Lines = False
        qmb20WCTaxPct25.Location = New System.Drawing.Point(341, 232)
        qmb20WCTaxPct25.MaxAmount = 99.99R
        qmb20WCTaxPct25.MaxLength = 5
        qmb20WCTaxPct25.MinAmount = 0R
        qmb20WCTaxPct25.Name = "qmb20WCTaxPct25"
        qmb20WCTaxPct25.ScrollBars = False
        qmb20WCTaxPct25.Size = New System.Drawing.Size(56, 20)
        qmb20WCTaxPct25.StripTabsAndNewlinesFromClipboardText = False
        qmb20WCTaxPct25.StripTabsFromClipboardText = True
        qmb20WCTaxPct25.TabIndex = 19
        qmb20WCTaxPct25.Text = "56.78"
        qmb20WCTaxPct25.UnformattedValue = "0000005678"
        qmb20WCTaxPct25.WordWrap = False
        TeltanorLabel239.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel239.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel239.BorderWidth = 1.3!
        TeltanorLabel239.Location = New System.Drawing.Point(396, 313)
        TeltanorLabel239.Name = "TeltanorLabel239"
        TeltanorLabel239.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel239.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel239.TabIndex = 131
        TeltanorLabel239.Text = "%"
        TeltanorLabel239.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel239.WillDrawBorder = True
        qmb20WCTaxPct24.AutoCompleteCustomSource = False
        qmb20WCTaxPct24.AutoCompleteMode = False
        qmb20WCTaxPct24.AutoCompleteSource = False
        qmb20WCTaxPct24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmb20WCTaxPct24.ChangeBackColorOnFocus = True
        qmb20WCTaxPct24.CharacterCasing = False
        qmb20WCTaxPct24.DisplayZeroWhenEmpty = True
        qmb20WCTaxPct24.Editable = True
        qmb20WCTaxPct24.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmb20WCTaxPct24.FormattedValue = "56.78"
        qmb20WCTaxPct24.GridReturnUnformatted = False
        qmb20WCTaxPct24.HideSelection = False
        qmb20WCTaxPct24.Lines = False
        qmb20WCTaxPct24.Location = New System.Drawing.Point(341, 206)
        qmb20WCTaxPct24.MaxAmount = 99.99R
        qmb20WCTaxPct24.MaxLength = 5
        qmb20WCTaxPct24.MinAmount = 0R
        qmb20WCTaxPct24.Name = "qmb20WCTaxPct24"
        qmb20WCTaxPct24.ScrollBars = False
        qmb20WCTaxPct24.Size = New System.Drawing.Size(56, 20)
        qmb20WCTaxPct24.StripTabsAndNewlinesFromClipboardText = False
        qmb20WCTaxPct24.StripTabsFromClipboardText = True
        qmb20WCTaxPct24.TabIndex = 15
        qmb20WCTaxPct24.Text = "56.78"
        qmb20WCTaxPct24.UnformattedValue = "0000005678"
        qmb20WCTaxPct24.WordWrap = False
        TeltanorLabel240.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel240.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel240.BorderWidth = 1.3!
        TeltanorLabel240.Location = New System.Drawing.Point(396, 287)
        TeltanorLabel240.Name = "TeltanorLabel240"
        TeltanorLabel240.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel240.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel240.TabIndex = 124
        TeltanorLabel240.Text = "%"
        TeltanorLabel240.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel240.WillDrawBorder = True
        qmb20WCTaxPct23.AutoCompleteCustomSource = False
        qmb20WCTaxPct23.AutoCompleteMode = False
        qmb20WCTaxPct23.AutoCompleteSource = False
        qmb20WCTaxPct23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmb20WCTaxPct23.ChangeBackColorOnFocus = True
        qmb20WCTaxPct23.CharacterCasing = False
        qmb20WCTaxPct23.DisplayZeroWhenEmpty = True
        qmb20WCTaxPct23.Editable = True
        qmb20WCTaxPct23.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmb20WCTaxPct23.FormattedValue = "56.78"
        qmb20WCTaxPct23.GridReturnUnformatted = False
        qmb20WCTaxPct23.HideSelection = False
        qmb20WCTaxPct23.Lines = False
        qmb20WCTaxPct23.Location = New System.Drawing.Point(341, 180)
        qmb20WCTaxPct23.MaxAmount = 99.99R
        qmb20WCTaxPct23.MaxLength = 5
        qmb20WCTaxPct23.MinAmount = 0R
        qmb20WCTaxPct23.Name = "qmb20WCTaxPct23"
        qmb20WCTaxPct23.ScrollBars = False
        qmb20WCTaxPct23.Size = New System.Drawing.Size(56, 20)
        qmb20WCTaxPct23.StripTabsAndNewlinesFromClipboardText = False
        qmb20WCTaxPct23.StripTabsFromClipboardText = True
        qmb20WCTaxPct23.TabIndex = 11
        qmb20WCTaxPct23.Text = "56.78"
        qmb20WCTaxPct23.UnformattedValue = "0000005678"
        qmb20WCTaxPct23.WordWrap = False
        TeltanorLabel241.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel241.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel241.BorderWidth = 1.3!
        TeltanorLabel241.Location = New System.Drawing.Point(396, 261)
        TeltanorLabel241.Name = "TeltanorLabel241"
        TeltanorLabel241.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel241.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel241.TabIndex = 117
        TeltanorLabel241.Text = "%"
        TeltanorLabel241.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel241.WillDrawBorder = True
        qmb20WCTaxPct21.AutoCompleteCustomSource = False
        qmb20WCTaxPct21.AutoCompleteMode = False
        qmb20WCTaxPct21.AutoCompleteSource = False
        qmb20WCTaxPct21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct21.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct21.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmb20WCTaxPct21.ChangeBackColorOnFocus = True
        qmb20WCTaxPct21.CharacterCasing = False
        qmb20WCTaxPct21.DisplayZeroWhenEmpty = True
        qmb20WCTaxPct21.Editable = True
        qmb20WCTaxPct21.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmb20WCTaxPct21.FormattedValue = "56.78"
        qmb20WCTaxPct21.GridReturnUnformatted = False
        qmb20WCTaxPct21.HideSelection = False
        qmb20WCTaxPct21.Lines = False
        qmb20WCTaxPct21.Location = New System.Drawing.Point(341, 128)
        qmb20WCTaxPct21.MaxAmount = 99.99R
        qmb20WCTaxPct21.MaxLength = 5
        qmb20WCTaxPct21.MinAmount = 0R
        qmb20WCTaxPct21.Name = "qmb20WCTaxPct21"
        qmb20WCTaxPct21.ScrollBars = False
        qmb20WCTaxPct21.Size = New System.Drawing.Size(56, 20)
        qmb20WCTaxPct21.StripTabsAndNewlinesFromClipboardText = False
        qmb20WCTaxPct21.StripTabsFromClipboardText = True
        qmb20WCTaxPct21.TabIndex = 3
        qmb20WCTaxPct21.Text = "56.78"
        qmb20WCTaxPct21.UnformattedValue = "0000005678"
        qmb20WCTaxPct21.WordWrap = False
        qmb20WCTaxPct22.AutoCompleteCustomSource = False
        qmb20WCTaxPct22.AutoCompleteMode = False
        qmb20WCTaxPct22.AutoCompleteSource = False
        qmb20WCTaxPct22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxPct22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmb20WCTaxPct22.ChangeBackColorOnFocus = True
        qmb20WCTaxPct22.CharacterCasing = False
        qmb20WCTaxPct22.DisplayZeroWhenEmpty = True
        qmb20WCTaxPct22.Editable = True
        qmb20WCTaxPct22.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmb20WCTaxPct22.FormattedValue = "56.78"
        qmb20WCTaxPct22.GridReturnUnformatted = False
        qmb20WCTaxPct22.HideSelection = False
        qmb20WCTaxPct22.Lines = False
        qmb20WCTaxPct22.Location = New System.Drawing.Point(341, 154)
        qmb20WCTaxPct22.MaxAmount = 99.99R
        qmb20WCTaxPct22.MaxLength = 5
        qmb20WCTaxPct22.MinAmount = 0R
        qmb20WCTaxPct22.Name = "qmb20WCTaxPct22"
        qmb20WCTaxPct22.ScrollBars = False
        qmb20WCTaxPct22.Size = New System.Drawing.Size(56, 20)
        qmb20WCTaxPct22.StripTabsAndNewlinesFromClipboardText = False
        qmb20WCTaxPct22.StripTabsFromClipboardText = True
        qmb20WCTaxPct22.TabIndex = 7
        qmb20WCTaxPct22.Text = "56.78"
        qmb20WCTaxPct22.UnformattedValue = "0000005678"
        qmb20WCTaxPct22.WordWrap = False
        TeltanorLabel242.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel242.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel242.BorderWidth = 1.3!
        TeltanorLabel242.Location = New System.Drawing.Point(396, 235)
        TeltanorLabel242.Name = "TeltanorLabel242"
        TeltanorLabel242.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel242.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel242.TabIndex = 110
        TeltanorLabel242.Text = "%"
        TeltanorLabel242.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel242.WillDrawBorder = True
        TeltanorLabel243.AutoSize = True
        TeltanorLabel243.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel243.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel243.BorderWidth = 1.3!
        TeltanorLabel243.Location = New System.Drawing.Point(417, 111)
        TeltanorLabel243.Name = "TeltanorLabel243"
        TeltanorLabel243.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel243.Size = New System.Drawing.Size(79, 13)
        TeltanorLabel243.TabIndex = 78
        TeltanorLabel243.Text = "of excess over-"
        TeltanorLabel243.WillDrawBorder = True
        TeltanorLabel244.AutoSize = True
        TeltanorLabel244.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel244.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel244.BorderWidth = 1.3!
        TeltanorLabel244.Location = New System.Drawing.Point(117, 111)
        TeltanorLabel244.Name = "TeltanorLabel244"
        TeltanorLabel244.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel244.Size = New System.Drawing.Size(68, 13)
        TeltanorLabel244.TabIndex = 77
        TeltanorLabel244.Text = "But not over-"
        TeltanorLabel244.WillDrawBorder = True
        TeltanorLabel245.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel245.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel245.BorderWidth = 1.3!
        TeltanorLabel245.Location = New System.Drawing.Point(396, 209)
        TeltanorLabel245.Name = "TeltanorLabel245"
        TeltanorLabel245.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel245.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel245.TabIndex = 103
        TeltanorLabel245.Text = "%"
        TeltanorLabel245.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel245.WillDrawBorder = True
        TeltanorLabel246.AutoSize = True
        TeltanorLabel246.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel246.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel246.BorderWidth = 1.3!
        TeltanorLabel246.Location = New System.Drawing.Point(23, 111)
        TeltanorLabel246.Name = "TeltanorLabel246"
        TeltanorLabel246.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel246.Size = New System.Drawing.Size(33, 13)
        TeltanorLabel246.TabIndex = 76
        TeltanorLabel246.Text = "Over-"
        TeltanorLabel246.WillDrawBorder = True
        TeltanorLabel247.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel247.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel247.BorderWidth = 1.3!
        TeltanorLabel247.Location = New System.Drawing.Point(396, 183)
        TeltanorLabel247.Name = "TeltanorLabel247"
        TeltanorLabel247.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel247.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel247.TabIndex = 96
        TeltanorLabel247.Text = "%"
        TeltanorLabel247.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel247.WillDrawBorder = True
        TeltanorLabel248.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel248.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel248.BorderWidth = 1.3!
        TeltanorLabel248.Location = New System.Drawing.Point(396, 131)
        TeltanorLabel248.Name = "TeltanorLabel248"
        TeltanorLabel248.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel248.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel248.TabIndex = 82
        TeltanorLabel248.Text = "%"
        TeltanorLabel248.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel248.WillDrawBorder = True
        TeltanorLabel249.AutoSize = True
        TeltanorLabel249.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel249.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel249.BorderWidth = 1.3!
        TeltanorLabel249.Location = New System.Drawing.Point(310, 339)
        TeltanorLabel249.Name = "TeltanorLabel249"
        TeltanorLabel249.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel249.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel249.TabIndex = 136
        TeltanorLabel249.Text = "plus"
        TeltanorLabel249.WillDrawBorder = True
        TeltanorLabel250.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel250.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel250.BorderWidth = 1.3!
        TeltanorLabel250.Location = New System.Drawing.Point(396, 157)
        TeltanorLabel250.Name = "TeltanorLabel250"
        TeltanorLabel250.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel250.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel250.TabIndex = 89
        TeltanorLabel250.Text = "%"
        TeltanorLabel250.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel250.WillDrawBorder = True
        TeltanorLabel251.AutoSize = True
        TeltanorLabel251.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel251.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel251.BorderWidth = 1.3!
        TeltanorLabel251.Location = New System.Drawing.Point(310, 313)
        TeltanorLabel251.Name = "TeltanorLabel251"
        TeltanorLabel251.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel251.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel251.TabIndex = 129
        TeltanorLabel251.Text = "plus"
        TeltanorLabel251.WillDrawBorder = True
        TeltanorLabel252.AutoSize = True
        TeltanorLabel252.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel252.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel252.BorderWidth = 1.3!
        TeltanorLabel252.Location = New System.Drawing.Point(310, 287)
        TeltanorLabel252.Name = "TeltanorLabel252"
        TeltanorLabel252.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel252.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel252.TabIndex = 122
        TeltanorLabel252.Text = "plus"
        TeltanorLabel252.WillDrawBorder = True
        TeltanorLabel253.AutoSize = True
        TeltanorLabel253.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel253.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel253.BorderWidth = 1.3!
        TeltanorLabel253.Location = New System.Drawing.Point(310, 261)
        TeltanorLabel253.Name = "TeltanorLabel253"
        TeltanorLabel253.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel253.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel253.TabIndex = 115
        TeltanorLabel253.Text = "plus"
        TeltanorLabel253.WillDrawBorder = True
        TeltanorLabel254.AutoSize = True
        TeltanorLabel254.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel254.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel254.BorderWidth = 1.3!
        TeltanorLabel254.Location = New System.Drawing.Point(310, 235)
        TeltanorLabel254.Name = "TeltanorLabel254"
        TeltanorLabel254.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel254.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel254.TabIndex = 108
        TeltanorLabel254.Text = "plus"
        TeltanorLabel254.WillDrawBorder = True
        TeltanorLabel255.AutoSize = True
        TeltanorLabel255.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel255.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel255.BorderWidth = 1.3!
        TeltanorLabel255.Location = New System.Drawing.Point(310, 209)
        TeltanorLabel255.Name = "TeltanorLabel255"
        TeltanorLabel255.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel255.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel255.TabIndex = 101
        TeltanorLabel255.Text = "plus"
        TeltanorLabel255.WillDrawBorder = True
        TeltanorLabel256.AutoSize = True
        TeltanorLabel256.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel256.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel256.BorderWidth = 1.3!
        TeltanorLabel256.Location = New System.Drawing.Point(310, 183)
        TeltanorLabel256.Name = "TeltanorLabel256"
        TeltanorLabel256.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel256.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel256.TabIndex = 94
        TeltanorLabel256.Text = "plus"
        TeltanorLabel256.WillDrawBorder = True
        TeltanorLabel257.AutoSize = True
        TeltanorLabel257.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel257.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel257.BorderWidth = 1.3!
        TeltanorLabel257.Location = New System.Drawing.Point(310, 157)
        TeltanorLabel257.Name = "TeltanorLabel257"
        TeltanorLabel257.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel257.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel257.TabIndex = 87
        TeltanorLabel257.Text = "plus"
        TeltanorLabel257.WillDrawBorder = True
        TeltanorLabel258.AutoSize = True
        TeltanorLabel258.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel258.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel258.BorderWidth = 1.3!
        TeltanorLabel258.Location = New System.Drawing.Point(23, 81)
        TeltanorLabel258.Name = "TeltanorLabel258"
        TeltanorLabel258.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel258.Size = New System.Drawing.Size(48, 13)
        TeltanorLabel258.TabIndex = 73
        TeltanorLabel258.Text = "Not over"
        TeltanorLabel258.WillDrawBorder = True
        qmb20WCTaxBase29.AutoCompleteCustomSource = False
        qmb20WCTaxBase29.AutoCompleteMode = False
        qmb20WCTaxBase29.AutoCompleteSource = False
        qmb20WCTaxBase29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxBase29.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCTaxBase29.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmb20WCTaxBase29.ChangeBackColorOnFocus = True
        qmb20WCTaxBase29.CharacterCasing = False
        qmb20WCTaxBase29.DisplayCommas = True
        qmb20WCTaxBase29.DisplayZeroWhenEmpty = True
        qmb20WCTaxBase29.Editable = True
        qmb20WCTaxBase29.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmb20WCTaxBase29.FormattedValue = "0.00"
        qmb20WCTaxBase29.GridReturnUnformatted = False
        qmb20WCTaxBase29.HideSelection = False
        qmb20WCTaxBase29.Lines = False
        qmb20WCTaxBase29.Location = New System.Drawing.Point(217, 336)
        qmb20WCTaxBase29.MaxLength = 10
        qmb20WCTaxBase29.MinAmount = 0R
        qmb20WCTaxBase29.Name = "qmb20WCTaxBase29"
        qmb20WCTaxBase29.ScrollBars = False
        qmb20WCTaxBase29.Size = New System.Drawing.Size(85, 20)
        qmb20WCTaxBase29.StripTabsAndNewlinesFromClipboardText = False
        qmb20WCTaxBase29.StripTabsFromClipboardText = True
        qmb20WCTaxBase29.TabIndex = 34
        qmb20WCTaxBase29.Text = "0.00"
        qmb20WCTaxBase29.UnformattedValue = "0000000000"
        qmb20WCTaxBase29.WordWrap = False
        qmb20WCNotOver29.AutoCompleteCustomSource = False
        qmb20WCNotOver29.AutoCompleteMode = False
        qmb20WCNotOver29.AutoCompleteSource = False
        qmb20WCNotOver29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCNotOver29.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCNotOver29.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmb20WCNotOver29.ChangeBackColorOnFocus = True
        qmb20WCNotOver29.CharacterCasing = False
        qmb20WCNotOver29.DisplayCommas = True
        qmb20WCNotOver29.DisplayZeroWhenEmpty = True
        qmb20WCNotOver29.Editable = True
        qmb20WCNotOver29.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmb20WCNotOver29.FormattedValue = "0"
        qmb20WCNotOver29.GridReturnUnformatted = False
        qmb20WCNotOver29.HideSelection = False
        qmb20WCNotOver29.Lines = False
        qmb20WCNotOver29.Location = New System.Drawing.Point(117, 336)
        qmb20WCNotOver29.MaxAmount = 999999.0R
        qmb20WCNotOver29.MaxLength = 7
        qmb20WCNotOver29.MinAmount = 0R
        qmb20WCNotOver29.MoneyPrecision = 0
        qmb20WCNotOver29.Name = "qmb20WCNotOver29"
        qmb20WCNotOver29.ScrollBars = False
        qmb20WCNotOver29.Size = New System.Drawing.Size(85, 20)
        qmb20WCNotOver29.StripTabsAndNewlinesFromClipboardText = False
        qmb20WCNotOver29.StripTabsFromClipboardText = True
        qmb20WCNotOver29.TabIndex = 33
        qmb20WCNotOver29.Text = "0"
        qmb20WCNotOver29.UnformattedValue = "0000000000"
        qmb20WCNotOver29.WordWrap = False
        qmb20WCOver29.AutoCompleteCustomSource = False
        qmb20WCOver29.AutoCompleteMode = False
        qmb20WCOver29.AutoCompleteSource = False
        qmb20WCOver29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmb20WCOver29.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmb20WCOver29.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmb20WCOver29.ChangeBackColorOnFocus = True
        qmb20WCOver29.CharacterCasing = False
        qmb20WCOver29.DisplayCommas = True
        qmb20WCOver29.DisplayZeroWhenEmpty = True
        qmb20WCOver29.Editable = False
        qmb20WCOver29.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmb20WCOver29.FormattedValue = "0"
        qmb20WCOver29.GridReturnUnformatted = False
        qmb20WCOver29.HideSelection = False
        qmb20WCOver29.Lines = False
        qmb20WCOver29.Location = New System.Drawing.Point(23, 336)
        qmb20WCOver29.MaxAmount = 999999.0R
        qmb20WCOver29.MaxLength = 7
        qmb20WCOver29.MinAmount = 0R
        qmb20WCOver29.MoneyPrecision = 0
        qmb20WCOver29.Name = "qmb20WCOver29"
        qmb20WCOver29.ReadOnly = True
        qmb20WCOver29.ScrollBars = False
        qmb20WCOver29.Size = New System.Drawing.Size(85, 20)
        qmb20WCOver29.StripTabsAndNewlinesFromClipboardText = False
        qmb20WCOver29.StripTabsFromClipboardText = True
        qmb20WCOver29.TabIndex = 32
        qmb20WCOver29.TabStop = False
        qmb20WCOver29.Text = "0"
    End Sub


End Class
