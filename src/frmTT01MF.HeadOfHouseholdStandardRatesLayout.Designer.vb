Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart17()
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSOver26)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxBase25)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSNotOver25)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSOver25)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxBase24)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSNotOver24)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSOver24)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxBase23)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSNotOver23)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSOver23)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxBase22)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSNotOver22)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSOver22)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSNotOver21)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSOver21)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSNotOver20)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel107)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel108)
        Me.WitholdHOHOld.Dock = System.Windows.Forms.DockStyle.Left
        Me.WitholdHOHOld.Location = New System.Drawing.Point(3, 3)
        Me.WitholdHOHOld.Name = "WitholdHOHOld"
        Me.WitholdHOHOld.Size = New System.Drawing.Size(520, 410)
        Me.WitholdHOHOld.TabIndex = 49
        Me.WitholdHOHOld.TabStop = False
        Me.WitholdHOHOld.Text = "Standard Withholding Rate Schedules"
        '
        'ql20WSOver29
        '
        Me.ql20WSOver29.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver29.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver29.BorderWidth = 1.3!
        Me.ql20WSOver29.Location = New System.Drawing.Point(410, 339)
        Me.ql20WSOver29.Name = "ql20WSOver29"
        Me.ql20WSOver29.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver29.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver29.TabIndex = 69
        Me.ql20WSOver29.Text = "0"
        Me.ql20WSOver29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver29.WillDrawBorder = True
        '
        'ql20WSOver28
        '
        Me.ql20WSOver28.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver28.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver28.BorderWidth = 1.3!
        Me.ql20WSOver28.Location = New System.Drawing.Point(410, 313)
        Me.ql20WSOver28.Name = "ql20WSOver28"
        Me.ql20WSOver28.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver28.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver28.TabIndex = 62
        Me.ql20WSOver28.Text = "0"
        Me.ql20WSOver28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver28.WillDrawBorder = True
        '
        'ql20WSOver27
        '
        Me.ql20WSOver27.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver27.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver27.BorderWidth = 1.3!
        Me.ql20WSOver27.Location = New System.Drawing.Point(410, 287)
        Me.ql20WSOver27.Name = "ql20WSOver27"
        Me.ql20WSOver27.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver27.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver27.TabIndex = 55
        Me.ql20WSOver27.Text = "0"
        Me.ql20WSOver27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver27.WillDrawBorder = True
        '
        'ql20WSOver26
        '
        Me.ql20WSOver26.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver26.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver26.BorderWidth = 1.3!
        Me.ql20WSOver26.Location = New System.Drawing.Point(410, 261)
        Me.ql20WSOver26.Name = "ql20WSOver26"
        Me.ql20WSOver26.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver26.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver26.TabIndex = 48
        Me.ql20WSOver26.Text = "0"
        Me.ql20WSOver26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver26.WillDrawBorder = True
        '
        'ql20WSOver25
        '
        Me.ql20WSOver25.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver25.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver25.BorderWidth = 1.3!
        Me.ql20WSOver25.Location = New System.Drawing.Point(410, 235)
        Me.ql20WSOver25.Name = "ql20WSOver25"
        Me.ql20WSOver25.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver25.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver25.TabIndex = 41
        Me.ql20WSOver25.Text = "0"
        Me.ql20WSOver25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver25.WillDrawBorder = True
        '
        'ql20WSOver24
        '
        Me.ql20WSOver24.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver24.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver24.BorderWidth = 1.3!
        Me.ql20WSOver24.Location = New System.Drawing.Point(410, 209)
        Me.ql20WSOver24.Name = "ql20WSOver24"
        Me.ql20WSOver24.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver24.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver24.TabIndex = 34
        Me.ql20WSOver24.Text = "0"
        Me.ql20WSOver24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver24.WillDrawBorder = True
        '
        'ql20WSOver23
        '
        Me.ql20WSOver23.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver23.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver23.BorderWidth = 1.3!
        Me.ql20WSOver23.Location = New System.Drawing.Point(410, 183)
        Me.ql20WSOver23.Name = "ql20WSOver23"
        Me.ql20WSOver23.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver23.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver23.TabIndex = 27
        Me.ql20WSOver23.Text = "0"
        Me.ql20WSOver23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver23.WillDrawBorder = True
        '
        'ql20WSOver21
        '
        Me.ql20WSOver21.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver21.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver21.BorderWidth = 1.3!
        Me.ql20WSOver21.Location = New System.Drawing.Point(410, 131)
        Me.ql20WSOver21.Name = "ql20WSOver21"
        Me.ql20WSOver21.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver21.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver21.TabIndex = 13
        Me.ql20WSOver21.Text = "0"
        Me.ql20WSOver21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver21.WillDrawBorder = True
        '
        'ql20WSOver22
        '
        Me.ql20WSOver22.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver22.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver22.BorderWidth = 1.3!
        Me.ql20WSOver22.Location = New System.Drawing.Point(410, 157)
        Me.ql20WSOver22.Name = "ql20WSOver22"
        Me.ql20WSOver22.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver22.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver22.TabIndex = 20
        Me.ql20WSOver22.Text = "0"
        Me.ql20WSOver22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver22.WillDrawBorder = True
        '
        'TeltanorLabel60
        '
        Me.TeltanorLabel60.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel60.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel60.BorderWidth = 1.3!
        Me.TeltanorLabel60.Location = New System.Drawing.Point(216, 81)
        Me.TeltanorLabel60.Name = "TeltanorLabel60"
        Me.TeltanorLabel60.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel60.Size = New System.Drawing.Size(75, 13)
        Me.TeltanorLabel60.TabIndex = 5
        Me.TeltanorLabel60.Text = "$0"
        Me.TeltanorLabel60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel60.WillDrawBorder = True
        '
        'TeltanorLabel85
        '
        Me.TeltanorLabel85.AutoSize = True
        Me.TeltanorLabel85.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel85.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel85.BorderWidth = 1.3!
        Me.TeltanorLabel85.Location = New System.Drawing.Point(206, 55)
        Me.TeltanorLabel85.Name = "TeltanorLabel85"
        Me.TeltanorLabel85.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel85.Size = New System.Drawing.Size(197, 13)
        Me.TeltanorLabel85.TabIndex = 2
        Me.TeltanorLabel85.Text = "The amount of income tax to withhold is:"
        Me.TeltanorLabel85.WillDrawBorder = True
        '
        'qmb20WSTaxPct29
        '
        Me.qmb20WSTaxPct29.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct29.AutoCompleteMode = False
        Me.qmb20WSTaxPct29.AutoCompleteSource = False
        Me.qmb20WSTaxPct29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct29.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct29.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct29.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct29.CharacterCasing = False
        Me.qmb20WSTaxPct29.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct29.Editable = True
        Me.qmb20WSTaxPct29.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct29.FormattedValue = "56.78"
        Me.qmb20WSTaxPct29.GridReturnUnformatted = False
        Me.qmb20WSTaxPct29.HideSelection = False
        Me.qmb20WSTaxPct29.Lines = False
        Me.qmb20WSTaxPct29.Location = New System.Drawing.Point(330, 336)
        Me.qmb20WSTaxPct29.MaxAmount = 99.99R
        Me.qmb20WSTaxPct29.MaxLength = 5
        Me.qmb20WSTaxPct29.MinAmount = 0R
        Me.qmb20WSTaxPct29.Name = "qmb20WSTaxPct29"
        Me.qmb20WSTaxPct29.ScrollBars = False
        Me.qmb20WSTaxPct29.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct29.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct29.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct29.TabIndex = 35
        Me.qmb20WSTaxPct29.Text = "56.78"
        Me.qmb20WSTaxPct29.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct29.WordWrap = False
        '
        'qmb20WSTaxPct28
        '
        Me.qmb20WSTaxPct28.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct28.AutoCompleteMode = False
        Me.qmb20WSTaxPct28.AutoCompleteSource = False
        Me.qmb20WSTaxPct28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct28.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct28.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct28.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct28.CharacterCasing = False
        Me.qmb20WSTaxPct28.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct28.Editable = True
        Me.qmb20WSTaxPct28.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct28.FormattedValue = "56.78"
        Me.qmb20WSTaxPct28.GridReturnUnformatted = False
        Me.qmb20WSTaxPct28.HideSelection = False
        Me.qmb20WSTaxPct28.Lines = False
        Me.qmb20WSTaxPct28.Location = New System.Drawing.Point(330, 310)
        Me.qmb20WSTaxPct28.MaxAmount = 99.99R
        Me.qmb20WSTaxPct28.MaxLength = 5
        Me.qmb20WSTaxPct28.MinAmount = 0R
        Me.qmb20WSTaxPct28.Name = "qmb20WSTaxPct28"
        Me.qmb20WSTaxPct28.ScrollBars = False
        Me.qmb20WSTaxPct28.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct28.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct28.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct28.TabIndex = 31
        Me.qmb20WSTaxPct28.Text = "56.78"
        Me.qmb20WSTaxPct28.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct28.WordWrap = False
        '
        'qmb20WSTaxPct27
        '
        Me.qmb20WSTaxPct27.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct27.AutoCompleteMode = False
        Me.qmb20WSTaxPct27.AutoCompleteSource = False
        Me.qmb20WSTaxPct27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct27.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct27.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct27.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct27.CharacterCasing = False
        Me.qmb20WSTaxPct27.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct27.Editable = True
        Me.qmb20WSTaxPct27.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct27.FormattedValue = "56.78"
        Me.qmb20WSTaxPct27.GridReturnUnformatted = False
        Me.qmb20WSTaxPct27.HideSelection = False
        Me.qmb20WSTaxPct27.Lines = False
        Me.qmb20WSTaxPct27.Location = New System.Drawing.Point(330, 284)
        Me.qmb20WSTaxPct27.MaxAmount = 99.99R
        Me.qmb20WSTaxPct27.MaxLength = 5
        Me.qmb20WSTaxPct27.MinAmount = 0R
        Me.qmb20WSTaxPct27.Name = "qmb20WSTaxPct27"
        Me.qmb20WSTaxPct27.ScrollBars = False
        Me.qmb20WSTaxPct27.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct27.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct27.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct27.TabIndex = 27
        Me.qmb20WSTaxPct27.Text = "56.78"
        Me.qmb20WSTaxPct27.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct27.WordWrap = False
        '
        'qmb20WSTaxPct26
        '
        Me.qmb20WSTaxPct26.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct26.AutoCompleteMode = False
        Me.qmb20WSTaxPct26.AutoCompleteSource = False
        Me.qmb20WSTaxPct26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct26.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct26.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct26.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct26.CharacterCasing = False
        Me.qmb20WSTaxPct26.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct26.Editable = True
        Me.qmb20WSTaxPct26.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct26.FormattedValue = "56.78"
        Me.qmb20WSTaxPct26.GridReturnUnformatted = False
        Me.qmb20WSTaxPct26.HideSelection = False
        Me.qmb20WSTaxPct26.Lines = False
        Me.qmb20WSTaxPct26.Location = New System.Drawing.Point(330, 258)
        Me.qmb20WSTaxPct26.MaxAmount = 99.99R
        Me.qmb20WSTaxPct26.MaxLength = 5
        Me.qmb20WSTaxPct26.MinAmount = 0R
        Me.qmb20WSTaxPct26.Name = "qmb20WSTaxPct26"
        Me.qmb20WSTaxPct26.ScrollBars = False
        Me.qmb20WSTaxPct26.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct26.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct26.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct26.TabIndex = 23
        Me.qmb20WSTaxPct26.Text = "56.78"
        Me.qmb20WSTaxPct26.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct26.WordWrap = False
        '
        'TeltanorLabel86
        '
        Me.TeltanorLabel86.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel86.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel86.BorderWidth = 1.3!
        Me.TeltanorLabel86.Location = New System.Drawing.Point(385, 339)
        Me.TeltanorLabel86.Name = "TeltanorLabel86"
        Me.TeltanorLabel86.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel86.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel86.TabIndex = 68
        Me.TeltanorLabel86.Text = "%"
        Me.TeltanorLabel86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel86.WillDrawBorder = True
        '
        'qmb20WSTaxPct25
        '
        Me.qmb20WSTaxPct25.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct25.AutoCompleteMode = False
        Me.qmb20WSTaxPct25.AutoCompleteSource = False
        Me.qmb20WSTaxPct25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct25.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct25.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct25.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct25.CharacterCasing = False
        Me.qmb20WSTaxPct25.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct25.Editable = True
        Me.qmb20WSTaxPct25.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct25.FormattedValue = "56.78"
        Me.qmb20WSTaxPct25.GridReturnUnformatted = False
        Me.qmb20WSTaxPct25.HideSelection = False
        Me.qmb20WSTaxPct25.Lines = False
        Me.qmb20WSTaxPct25.Location = New System.Drawing.Point(330, 232)
        Me.qmb20WSTaxPct25.MaxAmount = 99.99R
        Me.qmb20WSTaxPct25.MaxLength = 5
        Me.qmb20WSTaxPct25.MinAmount = 0R
        Me.qmb20WSTaxPct25.Name = "qmb20WSTaxPct25"
        Me.qmb20WSTaxPct25.ScrollBars = False
        Me.qmb20WSTaxPct25.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct25.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct25.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct25.TabIndex = 19
        Me.qmb20WSTaxPct25.Text = "56.78"
        Me.qmb20WSTaxPct25.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct25.WordWrap = False
        '
        'TeltanorLabel87
        '
        Me.TeltanorLabel87.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel87.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel87.BorderWidth = 1.3!
        Me.TeltanorLabel87.Location = New System.Drawing.Point(385, 313)
        Me.TeltanorLabel87.Name = "TeltanorLabel87"
        Me.TeltanorLabel87.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel87.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel87.TabIndex = 61
        Me.TeltanorLabel87.Text = "%"
        Me.TeltanorLabel87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel87.WillDrawBorder = True
        '
        'qmb20WSTaxPct24
        '
        Me.qmb20WSTaxPct24.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct24.AutoCompleteMode = False
        Me.qmb20WSTaxPct24.AutoCompleteSource = False
        Me.qmb20WSTaxPct24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct24.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct24.CharacterCasing = False
        Me.qmb20WSTaxPct24.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct24.Editable = True
        Me.qmb20WSTaxPct24.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct24.FormattedValue = "56.78"
        Me.qmb20WSTaxPct24.GridReturnUnformatted = False
        Me.qmb20WSTaxPct24.HideSelection = False
        Me.qmb20WSTaxPct24.Lines = False
        Me.qmb20WSTaxPct24.Location = New System.Drawing.Point(330, 206)
        Me.qmb20WSTaxPct24.MaxAmount = 99.99R
        Me.qmb20WSTaxPct24.MaxLength = 5
        Me.qmb20WSTaxPct24.MinAmount = 0R
        Me.qmb20WSTaxPct24.Name = "qmb20WSTaxPct24"
        Me.qmb20WSTaxPct24.ScrollBars = False
        Me.qmb20WSTaxPct24.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct24.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct24.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct24.TabIndex = 15
        Me.qmb20WSTaxPct24.Text = "56.78"
        Me.qmb20WSTaxPct24.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct24.WordWrap = False
        '
        'TeltanorLabel88
        '
        Me.TeltanorLabel88.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel88.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel88.BorderWidth = 1.3!
        Me.TeltanorLabel88.Location = New System.Drawing.Point(385, 287)
        Me.TeltanorLabel88.Name = "TeltanorLabel88"
        Me.TeltanorLabel88.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel88.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel88.TabIndex = 54
        Me.TeltanorLabel88.Text = "%"
        Me.TeltanorLabel88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel88.WillDrawBorder = True
        '
        'qmb20WSTaxPct23
        '
        Me.qmb20WSTaxPct23.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct23.AutoCompleteMode = False
        Me.qmb20WSTaxPct23.AutoCompleteSource = False
        Me.qmb20WSTaxPct23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct23.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct23.CharacterCasing = False
        Me.qmb20WSTaxPct23.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct23.Editable = True
        Me.qmb20WSTaxPct23.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct23.FormattedValue = "56.78"
        Me.qmb20WSTaxPct23.GridReturnUnformatted = False
        Me.qmb20WSTaxPct23.HideSelection = False
        Me.qmb20WSTaxPct23.Lines = False
        Me.qmb20WSTaxPct23.Location = New System.Drawing.Point(330, 180)
        Me.qmb20WSTaxPct23.MaxAmount = 99.99R
        Me.qmb20WSTaxPct23.MaxLength = 5
        Me.qmb20WSTaxPct23.MinAmount = 0R
        Me.qmb20WSTaxPct23.Name = "qmb20WSTaxPct23"
        Me.qmb20WSTaxPct23.ScrollBars = False
        Me.qmb20WSTaxPct23.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct23.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct23.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct23.TabIndex = 11
        Me.qmb20WSTaxPct23.Text = "56.78"
        Me.qmb20WSTaxPct23.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct23.WordWrap = False
        '
        'TeltanorLabel89
        '
        Me.TeltanorLabel89.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel89.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel89.BorderWidth = 1.3!
        Me.TeltanorLabel89.Location = New System.Drawing.Point(385, 261)
        Me.TeltanorLabel89.Name = "TeltanorLabel89"
        Me.TeltanorLabel89.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel89.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel89.TabIndex = 47
        Me.TeltanorLabel89.Text = "%"
        Me.TeltanorLabel89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel89.WillDrawBorder = True
        '
        'qmb20WSTaxPct21
        '
        Me.qmb20WSTaxPct21.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct21.AutoCompleteMode = False
        Me.qmb20WSTaxPct21.AutoCompleteSource = False
        Me.qmb20WSTaxPct21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct21.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct21.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct21.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct21.CharacterCasing = False
        Me.qmb20WSTaxPct21.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct21.Editable = True
        Me.qmb20WSTaxPct21.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct21.FormattedValue = "56.78"
        Me.qmb20WSTaxPct21.GridReturnUnformatted = False
        Me.qmb20WSTaxPct21.HideSelection = False
        Me.qmb20WSTaxPct21.Lines = False
        Me.qmb20WSTaxPct21.Location = New System.Drawing.Point(330, 128)
        Me.qmb20WSTaxPct21.MaxAmount = 99.99R
        Me.qmb20WSTaxPct21.MaxLength = 5
        Me.qmb20WSTaxPct21.MinAmount = 0R
        Me.qmb20WSTaxPct21.Name = "qmb20WSTaxPct21"
        Me.qmb20WSTaxPct21.ScrollBars = False
        Me.qmb20WSTaxPct21.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct21.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct21.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct21.TabIndex = 3
        Me.qmb20WSTaxPct21.Text = "56.78"
        Me.qmb20WSTaxPct21.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct21.WordWrap = False
        '
        'qmb20WSTaxPct22
        '
        Me.qmb20WSTaxPct22.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct22.AutoCompleteMode = False
        Me.qmb20WSTaxPct22.AutoCompleteSource = False
        Me.qmb20WSTaxPct22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct22.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct22.CharacterCasing = False
        Me.qmb20WSTaxPct22.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct22.Editable = True
        Me.qmb20WSTaxPct22.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct22.FormattedValue = "56.78"
        Me.qmb20WSTaxPct22.GridReturnUnformatted = False
        Me.qmb20WSTaxPct22.HideSelection = False
        Me.qmb20WSTaxPct22.Lines = False
        Me.qmb20WSTaxPct22.Location = New System.Drawing.Point(330, 154)
        Me.qmb20WSTaxPct22.MaxAmount = 99.99R
        Me.qmb20WSTaxPct22.MaxLength = 5
        Me.qmb20WSTaxPct22.MinAmount = 0R
        Me.qmb20WSTaxPct22.Name = "qmb20WSTaxPct22"
        Me.qmb20WSTaxPct22.ScrollBars = False
        Me.qmb20WSTaxPct22.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct22.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct22.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct22.TabIndex = 7
        Me.qmb20WSTaxPct22.Text = "56.78"
        Me.qmb20WSTaxPct22.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct22.WordWrap = False
        '
        'TeltanorLabel90
        '
        Me.TeltanorLabel90.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel90.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel90.BorderWidth = 1.3!
        Me.TeltanorLabel90.Location = New System.Drawing.Point(385, 235)
        Me.TeltanorLabel90.Name = "TeltanorLabel90"
        Me.TeltanorLabel90.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel90.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel90.TabIndex = 40
        Me.TeltanorLabel90.Text = "%"
        Me.TeltanorLabel90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel90.WillDrawBorder = True
        '
        'TeltanorLabel91
        '
        Me.TeltanorLabel91.AutoSize = True
        Me.TeltanorLabel91.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel91.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel91.BorderWidth = 1.3!
        Me.TeltanorLabel91.Location = New System.Drawing.Point(406, 111)
        Me.TeltanorLabel91.Name = "TeltanorLabel91"
        Me.TeltanorLabel91.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel91.Size = New System.Drawing.Size(79, 13)
        Me.TeltanorLabel91.TabIndex = 8
        Me.TeltanorLabel91.Text = "of excess over-"
        Me.TeltanorLabel91.WillDrawBorder = True
        '
        'TeltanorLabel92
        '
        Me.TeltanorLabel92.AutoSize = True
        Me.TeltanorLabel92.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel92.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel92.BorderWidth = 1.3!
        Me.TeltanorLabel92.Location = New System.Drawing.Point(106, 111)
        Me.TeltanorLabel92.Name = "TeltanorLabel92"
        Me.TeltanorLabel92.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel92.Size = New System.Drawing.Size(68, 13)
        Me.TeltanorLabel92.TabIndex = 7
        Me.TeltanorLabel92.Text = "But not over-"
        Me.TeltanorLabel92.WillDrawBorder = True
        '
        'TeltanorLabel93
        '
        Me.TeltanorLabel93.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel93.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel93.BorderWidth = 1.3!
        Me.TeltanorLabel93.Location = New System.Drawing.Point(385, 209)
        Me.TeltanorLabel93.Name = "TeltanorLabel93"
        Me.TeltanorLabel93.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel93.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel93.TabIndex = 33
        Me.TeltanorLabel93.Text = "%"
        Me.TeltanorLabel93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel93.WillDrawBorder = True
        '
        'TeltanorLabel94
        '
        Me.TeltanorLabel94.AutoSize = True
        Me.TeltanorLabel94.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel94.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel94.BorderWidth = 1.3!
        Me.TeltanorLabel94.Location = New System.Drawing.Point(12, 111)
        Me.TeltanorLabel94.Name = "TeltanorLabel94"
        Me.TeltanorLabel94.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel94.Size = New System.Drawing.Size(33, 13)
        Me.TeltanorLabel94.TabIndex = 6
        Me.TeltanorLabel94.Text = "Over-"
        Me.TeltanorLabel94.WillDrawBorder = True
        '
        'TeltanorLabel95
        '
        Me.TeltanorLabel95.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel95.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel95.BorderWidth = 1.3!
        Me.TeltanorLabel95.Location = New System.Drawing.Point(385, 183)
        Me.TeltanorLabel95.Name = "TeltanorLabel95"
        Me.TeltanorLabel95.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel95.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel95.TabIndex = 26
        Me.TeltanorLabel95.Text = "%"
        Me.TeltanorLabel95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel95.WillDrawBorder = True
        '
        'TeltanorLabel96
        '
        Me.TeltanorLabel96.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel96.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel96.BorderWidth = 1.3!
        Me.TeltanorLabel96.Location = New System.Drawing.Point(385, 131)
        Me.TeltanorLabel96.Name = "TeltanorLabel96"
        Me.TeltanorLabel96.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel96.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel96.TabIndex = 12
        Me.TeltanorLabel96.Text = "%"
        Me.TeltanorLabel96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel96.WillDrawBorder = True
        '
        'TeltanorLabel97
        '
        Me.TeltanorLabel97.AutoSize = True
        Me.TeltanorLabel97.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel97.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel97.BorderWidth = 1.3!
        Me.TeltanorLabel97.Location = New System.Drawing.Point(299, 339)
        Me.TeltanorLabel97.Name = "TeltanorLabel97"
        Me.TeltanorLabel97.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel97.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel97.TabIndex = 66
        Me.TeltanorLabel97.Text = "plus"
        Me.TeltanorLabel97.WillDrawBorder = True
        '
        'TeltanorLabel98
        '
        Me.TeltanorLabel98.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel98.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel98.BorderWidth = 1.3!
        Me.TeltanorLabel98.Location = New System.Drawing.Point(385, 157)
        Me.TeltanorLabel98.Name = "TeltanorLabel98"
        Me.TeltanorLabel98.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel98.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel98.TabIndex = 19
        Me.TeltanorLabel98.Text = "%"
        Me.TeltanorLabel98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel98.WillDrawBorder = True
        '
        'TeltanorLabel99
        '
        Me.TeltanorLabel99.AutoSize = True
        Me.TeltanorLabel99.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel99.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel99.BorderWidth = 1.3!
        Me.TeltanorLabel99.Location = New System.Drawing.Point(299, 313)
        Me.TeltanorLabel99.Name = "TeltanorLabel99"
        Me.TeltanorLabel99.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel99.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel99.TabIndex = 59
        Me.TeltanorLabel99.Text = "plus"
        Me.TeltanorLabel99.WillDrawBorder = True
        '
        'TeltanorLabel100
        '
        Me.TeltanorLabel100.AutoSize = True
        Me.TeltanorLabel100.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel100.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel100.BorderWidth = 1.3!
        Me.TeltanorLabel100.Location = New System.Drawing.Point(299, 287)
        Me.TeltanorLabel100.Name = "TeltanorLabel100"
        Me.TeltanorLabel100.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel100.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel100.TabIndex = 52
        Me.TeltanorLabel100.Text = "plus"
        Me.TeltanorLabel100.WillDrawBorder = True
        '
        'TeltanorLabel101
        '
        Me.TeltanorLabel101.AutoSize = True
        Me.TeltanorLabel101.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel101.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel101.BorderWidth = 1.3!
        Me.TeltanorLabel101.Location = New System.Drawing.Point(299, 261)
        Me.TeltanorLabel101.Name = "TeltanorLabel101"
        Me.TeltanorLabel101.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel101.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel101.TabIndex = 45
        Me.TeltanorLabel101.Text = "plus"
        Me.TeltanorLabel101.WillDrawBorder = True
        '
        'TeltanorLabel102
        '
        Me.TeltanorLabel102.AutoSize = True
        Me.TeltanorLabel102.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel102.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel102.BorderWidth = 1.3!
        Me.TeltanorLabel102.Location = New System.Drawing.Point(299, 235)
        Me.TeltanorLabel102.Name = "TeltanorLabel102"
        Me.TeltanorLabel102.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel102.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel102.TabIndex = 38
        Me.TeltanorLabel102.Text = "plus"
        Me.TeltanorLabel102.WillDrawBorder = True
        '
        'TeltanorLabel103
        '
        Me.TeltanorLabel103.AutoSize = True
        Me.TeltanorLabel103.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel103.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel103.BorderWidth = 1.3!
        Me.TeltanorLabel103.Location = New System.Drawing.Point(299, 209)
        Me.TeltanorLabel103.Name = "TeltanorLabel103"
        Me.TeltanorLabel103.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel103.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel103.TabIndex = 31
        Me.TeltanorLabel103.Text = "plus"
        Me.TeltanorLabel103.WillDrawBorder = True
        '
        'TeltanorLabel104
        '
        Me.TeltanorLabel104.AutoSize = True
        Me.TeltanorLabel104.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel104.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel104.BorderWidth = 1.3!
        Me.TeltanorLabel104.Location = New System.Drawing.Point(299, 183)
        Me.TeltanorLabel104.Name = "TeltanorLabel104"
        Me.TeltanorLabel104.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel104.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel104.TabIndex = 24
        Me.TeltanorLabel104.Text = "plus"
        Me.TeltanorLabel104.WillDrawBorder = True
        '
        'TeltanorLabel105
        '
        Me.TeltanorLabel105.AutoSize = True
        Me.TeltanorLabel105.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel105.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel105.BorderWidth = 1.3!
        Me.TeltanorLabel105.Location = New System.Drawing.Point(299, 157)
        Me.TeltanorLabel105.Name = "TeltanorLabel105"
        Me.TeltanorLabel105.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel105.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel105.TabIndex = 17
        Me.TeltanorLabel105.Text = "plus"
        Me.TeltanorLabel105.WillDrawBorder = True
        '
        'TeltanorLabel106
        '
        Me.TeltanorLabel106.AutoSize = True
        Me.TeltanorLabel106.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel106.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel106.BorderWidth = 1.3!
        Me.TeltanorLabel106.Location = New System.Drawing.Point(12, 81)
        Me.TeltanorLabel106.Name = "TeltanorLabel106"
        Me.TeltanorLabel106.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel106.Size = New System.Drawing.Size(48, 13)
        Me.TeltanorLabel106.TabIndex = 3
        Me.TeltanorLabel106.Text = "Not over"
        Me.TeltanorLabel106.WillDrawBorder = True
        '
        'qmb20WSTaxBase29
        '
        Me.qmb20WSTaxBase29.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase29.AutoCompleteMode = False
        Me.qmb20WSTaxBase29.AutoCompleteSource = False
        Me.qmb20WSTaxBase29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase29.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase29.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase29.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase29.CharacterCasing = False
        Me.qmb20WSTaxBase29.DisplayCommas = True
        Me.qmb20WSTaxBase29.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase29.Editable = True
        Me.qmb20WSTaxBase29.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase29.FormattedValue = "0.00"
        Me.qmb20WSTaxBase29.GridReturnUnformatted = False
        Me.qmb20WSTaxBase29.HideSelection = False
        Me.qmb20WSTaxBase29.Lines = False
        Me.qmb20WSTaxBase29.Location = New System.Drawing.Point(206, 336)
        Me.qmb20WSTaxBase29.MaxLength = 10
        Me.qmb20WSTaxBase29.MinAmount = 0R
        Me.qmb20WSTaxBase29.Name = "qmb20WSTaxBase29"
        Me.qmb20WSTaxBase29.ScrollBars = False
        Me.qmb20WSTaxBase29.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase29.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase29.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase29.TabIndex = 34
        Me.qmb20WSTaxBase29.Text = "0.00"
        Me.qmb20WSTaxBase29.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase29.WordWrap = False
        '
        'qmb20WSNotOver29
        '
        Me.qmb20WSNotOver29.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver29.AutoCompleteMode = False
        Me.qmb20WSNotOver29.AutoCompleteSource = False
        Me.qmb20WSNotOver29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver29.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver29.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver29.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver29.CharacterCasing = False
        Me.qmb20WSNotOver29.DisplayCommas = True
        Me.qmb20WSNotOver29.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver29.Editable = True
        Me.qmb20WSNotOver29.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver29.FormattedValue = "0"
        Me.qmb20WSNotOver29.GridReturnUnformatted = False
        Me.qmb20WSNotOver29.HideSelection = False
        Me.qmb20WSNotOver29.Lines = False
        Me.qmb20WSNotOver29.Location = New System.Drawing.Point(106, 336)
        Me.qmb20WSNotOver29.MaxAmount = 999999.0R
        Me.qmb20WSNotOver29.MaxLength = 7
        Me.qmb20WSNotOver29.MinAmount = 0R
        Me.qmb20WSNotOver29.MoneyPrecision = 0
        Me.qmb20WSNotOver29.Name = "qmb20WSNotOver29"
        Me.qmb20WSNotOver29.ScrollBars = False
        Me.qmb20WSNotOver29.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver29.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver29.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver29.TabIndex = 33
        Me.qmb20WSNotOver29.Text = "0"
        Me.qmb20WSNotOver29.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver29.WordWrap = False
        '
        'qmb20WSOver29
        '
        Me.qmb20WSOver29.AutoCompleteCustomSource = False
        Me.qmb20WSOver29.AutoCompleteMode = False
        Me.qmb20WSOver29.AutoCompleteSource = False
        Me.qmb20WSOver29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver29.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver29.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver29.ChangeBackColorOnFocus = True
        Me.qmb20WSOver29.CharacterCasing = False
        Me.qmb20WSOver29.DisplayCommas = True
        Me.qmb20WSOver29.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver29.Editable = False
        Me.qmb20WSOver29.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver29.FormattedValue = "0"
        Me.qmb20WSOver29.GridReturnUnformatted = False
        Me.qmb20WSOver29.HideSelection = False
        Me.qmb20WSOver29.Lines = False
        Me.qmb20WSOver29.Location = New System.Drawing.Point(12, 336)
        Me.qmb20WSOver29.MaxAmount = 999999.0R
        Me.qmb20WSOver29.MaxLength = 7
        Me.qmb20WSOver29.MinAmount = 0R
        Me.qmb20WSOver29.MoneyPrecision = 0
        Me.qmb20WSOver29.Name = "qmb20WSOver29"
        Me.qmb20WSOver29.ReadOnly = True
        Me.qmb20WSOver29.ScrollBars = False
        Me.qmb20WSOver29.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver29.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver29.StripTabsFromClipboardText = True
        Me.qmb20WSOver29.TabIndex = 32
        Me.qmb20WSOver29.TabStop = False
        Me.qmb20WSOver29.Text = "0"
        Me.qmb20WSOver29.UnformattedValue = "0000000000"
        Me.qmb20WSOver29.WordWrap = False
        '
        'qmb20WSTaxBase28
        '
        Me.qmb20WSTaxBase28.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase28.AutoCompleteMode = False
        Me.qmb20WSTaxBase28.AutoCompleteSource = False
        Me.qmb20WSTaxBase28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase28.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase28.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase28.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase28.CharacterCasing = False
        Me.qmb20WSTaxBase28.DisplayCommas = True
        Me.qmb20WSTaxBase28.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase28.Editable = True
        Me.qmb20WSTaxBase28.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase28.FormattedValue = "0.00"
        Me.qmb20WSTaxBase28.GridReturnUnformatted = False
        Me.qmb20WSTaxBase28.HideSelection = False
        Me.qmb20WSTaxBase28.Lines = False
        Me.qmb20WSTaxBase28.Location = New System.Drawing.Point(206, 310)
        Me.qmb20WSTaxBase28.MaxLength = 10
        Me.qmb20WSTaxBase28.MinAmount = 0R
        Me.qmb20WSTaxBase28.Name = "qmb20WSTaxBase28"
        Me.qmb20WSTaxBase28.ScrollBars = False
        Me.qmb20WSTaxBase28.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase28.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase28.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase28.TabIndex = 30
        Me.qmb20WSTaxBase28.Text = "0.00"
        Me.qmb20WSTaxBase28.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase28.WordWrap = False
        '
        'qmb20WSNotOver28
        '
        Me.qmb20WSNotOver28.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver28.AutoCompleteMode = False
        Me.qmb20WSNotOver28.AutoCompleteSource = False
        Me.qmb20WSNotOver28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver28.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver28.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver28.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver28.CharacterCasing = False
        Me.qmb20WSNotOver28.DisplayCommas = True
        Me.qmb20WSNotOver28.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver28.Editable = True
        Me.qmb20WSNotOver28.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver28.FormattedValue = "0"
        Me.qmb20WSNotOver28.GridReturnUnformatted = False
        Me.qmb20WSNotOver28.HideSelection = False
        Me.qmb20WSNotOver28.Lines = False
        Me.qmb20WSNotOver28.Location = New System.Drawing.Point(106, 310)
        Me.qmb20WSNotOver28.MaxAmount = 999999.0R
        Me.qmb20WSNotOver28.MaxLength = 7
        Me.qmb20WSNotOver28.MinAmount = 0R
        Me.qmb20WSNotOver28.MoneyPrecision = 0
        Me.qmb20WSNotOver28.Name = "qmb20WSNotOver28"
        Me.qmb20WSNotOver28.ScrollBars = False
        Me.qmb20WSNotOver28.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver28.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver28.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver28.TabIndex = 29
        Me.qmb20WSNotOver28.Text = "0"
        Me.qmb20WSNotOver28.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver28.WordWrap = False
        '
        'qmb20WSOver28
        '
        Me.qmb20WSOver28.AutoCompleteCustomSource = False
        Me.qmb20WSOver28.AutoCompleteMode = False
        Me.qmb20WSOver28.AutoCompleteSource = False
        Me.qmb20WSOver28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver28.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver28.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver28.ChangeBackColorOnFocus = True
        Me.qmb20WSOver28.CharacterCasing = False
        Me.qmb20WSOver28.DisplayCommas = True
        Me.qmb20WSOver28.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver28.Editable = False
        Me.qmb20WSOver28.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver28.FormattedValue = "0"
        Me.qmb20WSOver28.GridReturnUnformatted = False
    End Sub


End Class
