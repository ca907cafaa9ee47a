Partial Class frmTT06MF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'qmbTxsit05TaxPct13
        '
        Me.qmbTxsit05TaxPct13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct13.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct13.CharacterCasing = False
        Me.qmbTxsit05TaxPct13.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct13.Editable = True
        Me.qmbTxsit05TaxPct13.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct13.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct13.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct13.HideSelection = False
        Me.qmbTxsit05TaxPct13.Lines = False
        Me.qmbTxsit05TaxPct13.Location = New System.Drawing.Point(200, 206)
        Me.qmbTxsit05TaxPct13.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct13.MaxLength = 5
        Me.qmbTxsit05TaxPct13.MinAmount = 0.0R
        Me.qmbTxsit05TaxPct13.Name = "qmbTxsit05TaxPct13"
        Me.qmbTxsit05TaxPct13.ScrollBars = False
        Me.qmbTxsit05TaxPct13.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct13.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct13.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct13.TabIndex = 30
        Me.qmbTxsit05TaxPct13.Text = ".00"
        Me.qmbTxsit05TaxPct13.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct13.WordWrap = False
        '
        'TeltanorLabel63
        '
        Me.TeltanorLabel63.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel63.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel63.BorderWidth = 1.3!
        Me.TeltanorLabel63.Location = New System.Drawing.Point(254, 287)
        Me.TeltanorLabel63.Name = "TeltanorLabel63"
        Me.TeltanorLabel63.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel63.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel63.TabIndex = 52
        Me.TeltanorLabel63.Text = "%"
        Me.TeltanorLabel63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel63.WillDrawBorder = True
        '
        'qmbTxsit05TaxPct12
        '
        Me.qmbTxsit05TaxPct12.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct12.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct12.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct12.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct12.CharacterCasing = False
        Me.qmbTxsit05TaxPct12.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct12.Editable = True
        Me.qmbTxsit05TaxPct12.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct12.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct12.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct12.HideSelection = False
        Me.qmbTxsit05TaxPct12.Lines = False
        Me.qmbTxsit05TaxPct12.Location = New System.Drawing.Point(200, 180)
        Me.qmbTxsit05TaxPct12.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct12.MaxLength = 5
        Me.qmbTxsit05TaxPct12.MinAmount = 0.0R
        Me.qmbTxsit05TaxPct12.Name = "qmbTxsit05TaxPct12"
        Me.qmbTxsit05TaxPct12.ScrollBars = False
        Me.qmbTxsit05TaxPct12.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct12.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct12.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct12.TabIndex = 23
        Me.qmbTxsit05TaxPct12.Text = ".00"
        Me.qmbTxsit05TaxPct12.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct12.WordWrap = False
        '
        'TeltanorLabel64
        '
        Me.TeltanorLabel64.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel64.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel64.BorderWidth = 1.3!
        Me.TeltanorLabel64.Location = New System.Drawing.Point(254, 261)
        Me.TeltanorLabel64.Name = "TeltanorLabel64"
        Me.TeltanorLabel64.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel64.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel64.TabIndex = 45
        Me.TeltanorLabel64.Text = "%"
        Me.TeltanorLabel64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel64.WillDrawBorder = True
        '
        'qmbTxsit05TaxPct10
        '
        Me.qmbTxsit05TaxPct10.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct10.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct10.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct10.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct10.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct10.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct10.CharacterCasing = False
        Me.qmbTxsit05TaxPct10.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct10.Editable = True
        Me.qmbTxsit05TaxPct10.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct10.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct10.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct10.HideSelection = False
        Me.qmbTxsit05TaxPct10.Lines = False
        Me.qmbTxsit05TaxPct10.Location = New System.Drawing.Point(200, 128)
        Me.qmbTxsit05TaxPct10.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct10.MaxLength = 5
        Me.qmbTxsit05TaxPct10.MinAmount = 0.0R
        Me.qmbTxsit05TaxPct10.Name = "qmbTxsit05TaxPct10"
        Me.qmbTxsit05TaxPct10.ScrollBars = False
        Me.qmbTxsit05TaxPct10.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct10.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct10.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct10.TabIndex = 9
        Me.qmbTxsit05TaxPct10.Text = ".00"
        Me.qmbTxsit05TaxPct10.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct10.WordWrap = False
        '
        'qmbTxsit05TaxPct11
        '
        Me.qmbTxsit05TaxPct11.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct11.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct11.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct11.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct11.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct11.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct11.CharacterCasing = False
        Me.qmbTxsit05TaxPct11.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct11.Editable = True
        Me.qmbTxsit05TaxPct11.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct11.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct11.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct11.HideSelection = False
        Me.qmbTxsit05TaxPct11.Lines = False
        Me.qmbTxsit05TaxPct11.Location = New System.Drawing.Point(200, 154)
        Me.qmbTxsit05TaxPct11.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct11.MaxLength = 5
        Me.qmbTxsit05TaxPct11.MinAmount = 0.0R
        Me.qmbTxsit05TaxPct11.Name = "qmbTxsit05TaxPct11"
        Me.qmbTxsit05TaxPct11.ScrollBars = False
        Me.qmbTxsit05TaxPct11.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct11.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct11.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct11.TabIndex = 16
        Me.qmbTxsit05TaxPct11.Text = ".00"
        Me.qmbTxsit05TaxPct11.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct11.WordWrap = False
        '
        'TeltanorLabel65
        '
        Me.TeltanorLabel65.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel65.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel65.BorderWidth = 1.3!
        Me.TeltanorLabel65.Location = New System.Drawing.Point(254, 235)
        Me.TeltanorLabel65.Name = "TeltanorLabel65"
        Me.TeltanorLabel65.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel65.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel65.TabIndex = 38
        Me.TeltanorLabel65.Text = "%"
        Me.TeltanorLabel65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel65.WillDrawBorder = True
        '
        'TeltanorLabel66
        '
        Me.TeltanorLabel66.AutoSize = True
        Me.TeltanorLabel66.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel66.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel66.BorderWidth = 1.3!
        Me.TeltanorLabel66.Location = New System.Drawing.Point(401, 111)
        Me.TeltanorLabel66.Name = "TeltanorLabel66"
        Me.TeltanorLabel66.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel66.Size = New System.Drawing.Size(27, 13)
        Me.TeltanorLabel66.TabIndex = 6
        Me.TeltanorLabel66.Text = "Plus"
        Me.TeltanorLabel66.WillDrawBorder = True
        '
        'TeltanorLabel67
        '
        Me.TeltanorLabel67.AutoSize = True
        Me.TeltanorLabel67.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel67.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel67.BorderWidth = 1.3!
        Me.TeltanorLabel67.Location = New System.Drawing.Point(200, 89)
        Me.TeltanorLabel67.Name = "TeltanorLabel67"
        Me.TeltanorLabel67.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel67.Size = New System.Drawing.Size(178, 13)
        Me.TeltanorLabel67.TabIndex = 2
        Me.TeltanorLabel67.Text = "- - - - - - - - - - - - - - - - - - - - - - - - - - - - -"
        Me.TeltanorLabel67.WillDrawBorder = True
        '
        'TeltanorLabel68
        '
        Me.TeltanorLabel68.AutoSize = True
        Me.TeltanorLabel68.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel68.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel68.BorderWidth = 1.3!
        Me.TeltanorLabel68.Location = New System.Drawing.Point(283, 111)
        Me.TeltanorLabel68.Name = "TeltanorLabel68"
        Me.TeltanorLabel68.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel68.Size = New System.Drawing.Size(86, 13)
        Me.TeltanorLabel68.TabIndex = 5
        Me.TeltanorLabel68.Text = "Of amount over.."
        Me.TeltanorLabel68.WillDrawBorder = True
        '
        'TeltanorLabel69
        '
        Me.TeltanorLabel69.AutoSize = True
        Me.TeltanorLabel69.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel69.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel69.BorderWidth = 1.3!
        Me.TeltanorLabel69.Location = New System.Drawing.Point(100, 111)
        Me.TeltanorLabel69.Name = "TeltanorLabel69"
        Me.TeltanorLabel69.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel69.Size = New System.Drawing.Size(65, 13)
        Me.TeltanorLabel69.TabIndex = 4
        Me.TeltanorLabel69.Text = "But not over"
        Me.TeltanorLabel69.WillDrawBorder = True
        '
        'TeltanorLabel70
        '
        Me.TeltanorLabel70.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel70.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel70.BorderWidth = 1.3!
        Me.TeltanorLabel70.Location = New System.Drawing.Point(255, 209)
        Me.TeltanorLabel70.Name = "TeltanorLabel70"
        Me.TeltanorLabel70.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel70.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel70.TabIndex = 31
        Me.TeltanorLabel70.Text = "%"
        Me.TeltanorLabel70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel70.WillDrawBorder = True
        '
        'TeltanorLabel71
        '
        Me.TeltanorLabel71.AutoSize = True
        Me.TeltanorLabel71.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel71.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel71.BorderWidth = 1.3!
        Me.TeltanorLabel71.Location = New System.Drawing.Point(12, 111)
        Me.TeltanorLabel71.Name = "TeltanorLabel71"
        Me.TeltanorLabel71.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel71.Size = New System.Drawing.Size(30, 13)
        Me.TeltanorLabel71.TabIndex = 3
        Me.TeltanorLabel71.Text = "Over"
        Me.TeltanorLabel71.WillDrawBorder = True
        '
        'TeltanorLabel72
        '
        Me.TeltanorLabel72.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel72.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel72.BorderWidth = 1.3!
        Me.TeltanorLabel72.Location = New System.Drawing.Point(254, 183)
        Me.TeltanorLabel72.Name = "TeltanorLabel72"
        Me.TeltanorLabel72.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel72.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel72.TabIndex = 24
        Me.TeltanorLabel72.Text = "%"
        Me.TeltanorLabel72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel72.WillDrawBorder = True
        '
        'TeltanorLabel73
        '
        Me.TeltanorLabel73.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel73.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel73.BorderWidth = 1.3!
        Me.TeltanorLabel73.Location = New System.Drawing.Point(255, 131)
        Me.TeltanorLabel73.Name = "TeltanorLabel73"
        Me.TeltanorLabel73.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel73.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel73.TabIndex = 10
        Me.TeltanorLabel73.Text = "%"
        Me.TeltanorLabel73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel73.WillDrawBorder = True
        '
        'TeltanorLabel140
        '
        Me.TeltanorLabel140.AutoSize = True
        Me.TeltanorLabel140.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel140.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel140.BorderWidth = 1.3!
        Me.TeltanorLabel140.Location = New System.Drawing.Point(373, 365)
        Me.TeltanorLabel140.Name = "TeltanorLabel140"
        Me.TeltanorLabel140.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel140.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel140.TabIndex = 75
        Me.TeltanorLabel140.Text = "+"
        Me.TeltanorLabel140.WillDrawBorder = True
        '
        'TeltanorLabel74
        '
        Me.TeltanorLabel74.AutoSize = True
        Me.TeltanorLabel74.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel74.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel74.BorderWidth = 1.3!
        Me.TeltanorLabel74.Location = New System.Drawing.Point(373, 339)
        Me.TeltanorLabel74.Name = "TeltanorLabel74"
        Me.TeltanorLabel74.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel74.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel74.TabIndex = 68
        Me.TeltanorLabel74.Text = "+"
        Me.TeltanorLabel74.WillDrawBorder = True
        '
        'TeltanorLabel75
        '
        Me.TeltanorLabel75.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel75.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel75.BorderWidth = 1.3!
        Me.TeltanorLabel75.Location = New System.Drawing.Point(254, 157)
        Me.TeltanorLabel75.Name = "TeltanorLabel75"
        Me.TeltanorLabel75.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel75.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel75.TabIndex = 17
        Me.TeltanorLabel75.Text = "%"
        Me.TeltanorLabel75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel75.WillDrawBorder = True
        '
        'TeltanorLabel76
        '
        Me.TeltanorLabel76.AutoSize = True
        Me.TeltanorLabel76.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel76.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel76.BorderWidth = 1.3!
        Me.TeltanorLabel76.Location = New System.Drawing.Point(373, 313)
        Me.TeltanorLabel76.Name = "TeltanorLabel76"
        Me.TeltanorLabel76.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel76.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel76.TabIndex = 61
        Me.TeltanorLabel76.Text = "+"
        Me.TeltanorLabel76.WillDrawBorder = True
        '
        'TeltanorLabel77
        '
        Me.TeltanorLabel77.AutoSize = True
        Me.TeltanorLabel77.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel77.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel77.BorderWidth = 1.3!
        Me.TeltanorLabel77.Location = New System.Drawing.Point(373, 287)
        Me.TeltanorLabel77.Name = "TeltanorLabel77"
        Me.TeltanorLabel77.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel77.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel77.TabIndex = 54
        Me.TeltanorLabel77.Text = "+"
        Me.TeltanorLabel77.WillDrawBorder = True
        '
        'TeltanorLabel78
        '
        Me.TeltanorLabel78.AutoSize = True
        Me.TeltanorLabel78.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel78.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel78.BorderWidth = 1.3!
        Me.TeltanorLabel78.Location = New System.Drawing.Point(373, 261)
        Me.TeltanorLabel78.Name = "TeltanorLabel78"
        Me.TeltanorLabel78.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel78.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel78.TabIndex = 47
        Me.TeltanorLabel78.Text = "+"
        Me.TeltanorLabel78.WillDrawBorder = True
        '
        'TeltanorLabel79
        '
        Me.TeltanorLabel79.AutoSize = True
        Me.TeltanorLabel79.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel79.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel79.BorderWidth = 1.3!
        Me.TeltanorLabel79.Location = New System.Drawing.Point(373, 235)
        Me.TeltanorLabel79.Name = "TeltanorLabel79"
        Me.TeltanorLabel79.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel79.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel79.TabIndex = 40
        Me.TeltanorLabel79.Text = "+"
        Me.TeltanorLabel79.WillDrawBorder = True
        '
        'TeltanorLabel80
        '
        Me.TeltanorLabel80.AutoSize = True
        Me.TeltanorLabel80.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel80.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel80.BorderWidth = 1.3!
        Me.TeltanorLabel80.Location = New System.Drawing.Point(373, 209)
        Me.TeltanorLabel80.Name = "TeltanorLabel80"
        Me.TeltanorLabel80.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel80.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel80.TabIndex = 33
        Me.TeltanorLabel80.Text = "+"
        Me.TeltanorLabel80.WillDrawBorder = True
        '
        'TeltanorLabel81
        '
        Me.TeltanorLabel81.AutoSize = True
        Me.TeltanorLabel81.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel81.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel81.BorderWidth = 1.3!
        Me.TeltanorLabel81.Location = New System.Drawing.Point(373, 183)
        Me.TeltanorLabel81.Name = "TeltanorLabel81"
        Me.TeltanorLabel81.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel81.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel81.TabIndex = 26
        Me.TeltanorLabel81.Text = "+"
        Me.TeltanorLabel81.WillDrawBorder = True
        '
        'TeltanorLabel82
        '
        Me.TeltanorLabel82.AutoSize = True
        Me.TeltanorLabel82.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel82.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel82.BorderWidth = 1.3!
        Me.TeltanorLabel82.Location = New System.Drawing.Point(373, 131)
        Me.TeltanorLabel82.Name = "TeltanorLabel82"
        Me.TeltanorLabel82.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel82.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel82.TabIndex = 12
        Me.TeltanorLabel82.Text = "+"
        Me.TeltanorLabel82.WillDrawBorder = True
        '
        'TeltanorLabel83
        '
        Me.TeltanorLabel83.AutoSize = True
        Me.TeltanorLabel83.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel83.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel83.BorderWidth = 1.3!
        Me.TeltanorLabel83.Location = New System.Drawing.Point(373, 157)
        Me.TeltanorLabel83.Name = "TeltanorLabel83"
        Me.TeltanorLabel83.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel83.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel83.TabIndex = 19
        Me.TeltanorLabel83.Text = "+"
        Me.TeltanorLabel83.WillDrawBorder = True
        '
        'qmbTxsit05TaxBase19
        '
        Me.qmbTxsit05TaxBase19.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase19.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase19.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase19.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase19.CharacterCasing = False
        Me.qmbTxsit05TaxBase19.DisplayCommas = True
        Me.qmbTxsit05TaxBase19.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase19.Editable = True
        Me.qmbTxsit05TaxBase19.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase19.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase19.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase19.HideSelection = False
        Me.qmbTxsit05TaxBase19.Lines = False
        Me.qmbTxsit05TaxBase19.Location = New System.Drawing.Point(401, 362)
        Me.qmbTxsit05TaxBase19.MaxLength = 10
        Me.qmbTxsit05TaxBase19.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase19.Name = "qmbTxsit05TaxBase19"
        Me.qmbTxsit05TaxBase19.ScrollBars = False
        Me.qmbTxsit05TaxBase19.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase19.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase19.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase19.TabIndex = 76
        Me.qmbTxsit05TaxBase19.Text = "0.00"
        Me.qmbTxsit05TaxBase19.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase19.WordWrap = False
        '
        'qmbTxsit05TaxBase18
        '
        Me.qmbTxsit05TaxBase18.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase18.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase18.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase18.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase18.CharacterCasing = False
        Me.qmbTxsit05TaxBase18.DisplayCommas = True
        Me.qmbTxsit05TaxBase18.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase18.Editable = True
        Me.qmbTxsit05TaxBase18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase18.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase18.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase18.HideSelection = False
        Me.qmbTxsit05TaxBase18.Lines = False
        Me.qmbTxsit05TaxBase18.Location = New System.Drawing.Point(401, 336)
        Me.qmbTxsit05TaxBase18.MaxLength = 10
        Me.qmbTxsit05TaxBase18.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase18.Name = "qmbTxsit05TaxBase18"
        Me.qmbTxsit05TaxBase18.ScrollBars = False
        Me.qmbTxsit05TaxBase18.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase18.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase18.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase18.TabIndex = 69
        Me.qmbTxsit05TaxBase18.Text = "0.00"
        Me.qmbTxsit05TaxBase18.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase18.WordWrap = False
        '
        'qmbTxsit05NotOver19
        '
        Me.qmbTxsit05NotOver19.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver19.AutoCompleteMode = False
        Me.qmbTxsit05NotOver19.AutoCompleteSource = False
        Me.qmbTxsit05NotOver19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver19.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver19.CharacterCasing = False
        Me.qmbTxsit05NotOver19.DisplayCommas = True
        Me.qmbTxsit05NotOver19.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver19.Editable = True
        Me.qmbTxsit05NotOver19.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver19.FormattedValue = "0"
        Me.qmbTxsit05NotOver19.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver19.HideSelection = False
        Me.qmbTxsit05NotOver19.Lines = False
        Me.qmbTxsit05NotOver19.Location = New System.Drawing.Point(100, 362)
        Me.qmbTxsit05NotOver19.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver19.MaxLength = 7
        Me.qmbTxsit05NotOver19.MinAmount = 0.0R
        Me.qmbTxsit05NotOver19.MoneyPrecision = 0
        Me.qmbTxsit05NotOver19.Name = "qmbTxsit05NotOver19"
        Me.qmbTxsit05NotOver19.ScrollBars = False
        Me.qmbTxsit05NotOver19.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver19.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver19.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver19.TabIndex = 71
        Me.qmbTxsit05NotOver19.Text = "0"
        Me.qmbTxsit05NotOver19.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver19.WordWrap = False
        '
        'qmbTxsit05NotOver18
        '
        Me.qmbTxsit05NotOver18.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver18.AutoCompleteMode = False
        Me.qmbTxsit05NotOver18.AutoCompleteSource = False
        Me.qmbTxsit05NotOver18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver18.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver18.CharacterCasing = False
        Me.qmbTxsit05NotOver18.DisplayCommas = True
        Me.qmbTxsit05NotOver18.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver18.Editable = True
        Me.qmbTxsit05NotOver18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver18.FormattedValue = "0"
        Me.qmbTxsit05NotOver18.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver18.HideSelection = False
        Me.qmbTxsit05NotOver18.Lines = False
        Me.qmbTxsit05NotOver18.Location = New System.Drawing.Point(100, 336)
        Me.qmbTxsit05NotOver18.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver18.MaxLength = 7
        Me.qmbTxsit05NotOver18.MinAmount = 0.0R
        Me.qmbTxsit05NotOver18.MoneyPrecision = 0
        Me.qmbTxsit05NotOver18.Name = "qmbTxsit05NotOver18"
        Me.qmbTxsit05NotOver18.ScrollBars = False
        Me.qmbTxsit05NotOver18.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver18.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver18.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver18.TabIndex = 64
        Me.qmbTxsit05NotOver18.Text = "0"
        Me.qmbTxsit05NotOver18.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver18.WordWrap = False
        '
        'qmbTxsit05Over19
        '
        Me.qmbTxsit05Over19.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over19.AutoCompleteMode = False
        Me.qmbTxsit05Over19.AutoCompleteSource = False
        Me.qmbTxsit05Over19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over19.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over19.CharacterCasing = False
        Me.qmbTxsit05Over19.DisplayCommas = True
        Me.qmbTxsit05Over19.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over19.Editable = False
        Me.qmbTxsit05Over19.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over19.FormattedValue = "0"
        Me.qmbTxsit05Over19.GridReturnUnformatted = False
        Me.qmbTxsit05Over19.HideSelection = False
        Me.qmbTxsit05Over19.Lines = False
        Me.qmbTxsit05Over19.Location = New System.Drawing.Point(12, 362)
        Me.qmbTxsit05Over19.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over19.MaxLength = 7
        Me.qmbTxsit05Over19.MinAmount = 0.0R
        Me.qmbTxsit05Over19.MoneyPrecision = 0
        Me.qmbTxsit05Over19.Name = "qmbTxsit05Over19"
        Me.qmbTxsit05Over19.ReadOnly = True
        Me.qmbTxsit05Over19.ScrollBars = False
        Me.qmbTxsit05Over19.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over19.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over19.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over19.TabIndex = 70
        Me.qmbTxsit05Over19.TabStop = False
        Me.qmbTxsit05Over19.Text = "0"
        Me.qmbTxsit05Over19.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over19.WordWrap = False
        '
        'qmbTxsit05Over18
        '
        Me.qmbTxsit05Over18.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over18.AutoCompleteMode = False
        Me.qmbTxsit05Over18.AutoCompleteSource = False
        Me.qmbTxsit05Over18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over18.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over18.CharacterCasing = False
        Me.qmbTxsit05Over18.DisplayCommas = True
        Me.qmbTxsit05Over18.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over18.Editable = False
        Me.qmbTxsit05Over18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over18.FormattedValue = "0"
        Me.qmbTxsit05Over18.GridReturnUnformatted = False
        Me.qmbTxsit05Over18.HideSelection = False
        Me.qmbTxsit05Over18.Lines = False
        Me.qmbTxsit05Over18.Location = New System.Drawing.Point(12, 336)
        Me.qmbTxsit05Over18.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over18.MaxLength = 7
        Me.qmbTxsit05Over18.MinAmount = 0.0R
        Me.qmbTxsit05Over18.MoneyPrecision = 0
        Me.qmbTxsit05Over18.Name = "qmbTxsit05Over18"
        Me.qmbTxsit05Over18.ReadOnly = True
        Me.qmbTxsit05Over18.ScrollBars = False
        Me.qmbTxsit05Over18.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over18.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over18.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over18.TabIndex = 63
        Me.qmbTxsit05Over18.TabStop = False
        Me.qmbTxsit05Over18.Text = "0"
        Me.qmbTxsit05Over18.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over18.WordWrap = False
        '
        'qmbTxsit05TaxBase17
        '
        Me.qmbTxsit05TaxBase17.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase17.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase17.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase17.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase17.CharacterCasing = False
        Me.qmbTxsit05TaxBase17.DisplayCommas = True
        Me.qmbTxsit05TaxBase17.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase17.Editable = True
        Me.qmbTxsit05TaxBase17.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase17.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase17.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase17.HideSelection = False
        Me.qmbTxsit05TaxBase17.Lines = False
        Me.qmbTxsit05TaxBase17.Location = New System.Drawing.Point(401, 310)
        Me.qmbTxsit05TaxBase17.MaxLength = 10
        Me.qmbTxsit05TaxBase17.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase17.Name = "qmbTxsit05TaxBase17"
        Me.qmbTxsit05TaxBase17.ScrollBars = False
        Me.qmbTxsit05TaxBase17.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase17.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase17.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase17.TabIndex = 62
        Me.qmbTxsit05TaxBase17.Text = "0.00"
        Me.qmbTxsit05TaxBase17.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase17.WordWrap = False
        '
        'qmbTxsit05NotOver17
        '
        Me.qmbTxsit05NotOver17.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver17.AutoCompleteMode = False
        Me.qmbTxsit05NotOver17.AutoCompleteSource = False
        Me.qmbTxsit05NotOver17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver17.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver17.CharacterCasing = False
        Me.qmbTxsit05NotOver17.DisplayCommas = True
        Me.qmbTxsit05NotOver17.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver17.Editable = True
        Me.qmbTxsit05NotOver17.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver17.FormattedValue = "0"
        Me.qmbTxsit05NotOver17.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver17.HideSelection = False
        Me.qmbTxsit05NotOver17.Lines = False
        Me.qmbTxsit05NotOver17.Location = New System.Drawing.Point(100, 310)
        Me.qmbTxsit05NotOver17.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver17.MaxLength = 7
        Me.qmbTxsit05NotOver17.MinAmount = 0.0R
        Me.qmbTxsit05NotOver17.MoneyPrecision = 0
        Me.qmbTxsit05NotOver17.Name = "qmbTxsit05NotOver17"
        Me.qmbTxsit05NotOver17.ScrollBars = False
        Me.qmbTxsit05NotOver17.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver17.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver17.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver17.TabIndex = 57
        Me.qmbTxsit05NotOver17.Text = "0"
        Me.qmbTxsit05NotOver17.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver17.WordWrap = False
        '
        'qmbTxsit05Over17
        '
        Me.qmbTxsit05Over17.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over17.AutoCompleteMode = False
        Me.qmbTxsit05Over17.AutoCompleteSource = False
        Me.qmbTxsit05Over17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over17.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over17.CharacterCasing = False
        Me.qmbTxsit05Over17.DisplayCommas = True
        Me.qmbTxsit05Over17.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over17.Editable = False
        Me.qmbTxsit05Over17.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over17.FormattedValue = "0"
        Me.qmbTxsit05Over17.GridReturnUnformatted = False
        Me.qmbTxsit05Over17.HideSelection = False
        Me.qmbTxsit05Over17.Lines = False
        Me.qmbTxsit05Over17.Location = New System.Drawing.Point(12, 310)
        Me.qmbTxsit05Over17.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over17.MaxLength = 7
        Me.qmbTxsit05Over17.MinAmount = 0.0R
        Me.qmbTxsit05Over17.MoneyPrecision = 0
        Me.qmbTxsit05Over17.Name = "qmbTxsit05Over17"
        Me.qmbTxsit05Over17.ReadOnly = True
        Me.qmbTxsit05Over17.ScrollBars = False
        Me.qmbTxsit05Over17.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over17.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over17.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over17.TabIndex = 56
        Me.qmbTxsit05Over17.TabStop = False
        Me.qmbTxsit05Over17.Text = "0"
        Me.qmbTxsit05Over17.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over17.WordWrap = False
        '
        'qmbTxsit05TaxBase16
        '
        Me.qmbTxsit05TaxBase16.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase16.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase16.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase16.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase16.CharacterCasing = False
        Me.qmbTxsit05TaxBase16.DisplayCommas = True
        Me.qmbTxsit05TaxBase16.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase16.Editable = True
        Me.qmbTxsit05TaxBase16.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase16.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase16.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase16.HideSelection = False
        Me.qmbTxsit05TaxBase16.Lines = False
        Me.qmbTxsit05TaxBase16.Location = New System.Drawing.Point(401, 284)
        Me.qmbTxsit05TaxBase16.MaxLength = 10
        Me.qmbTxsit05TaxBase16.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase16.Name = "qmbTxsit05TaxBase16"
        Me.qmbTxsit05TaxBase16.ScrollBars = False
        Me.qmbTxsit05TaxBase16.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase16.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase16.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase16.TabIndex = 55
        Me.qmbTxsit05TaxBase16.Text = "0.00"
        Me.qmbTxsit05TaxBase16.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase16.WordWrap = False
        '
        'qmbTxsit05NotOver16
        '
        Me.qmbTxsit05NotOver16.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver16.AutoCompleteMode = False
        Me.qmbTxsit05NotOver16.AutoCompleteSource = False
        Me.qmbTxsit05NotOver16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver16.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver16.CharacterCasing = False
        Me.qmbTxsit05NotOver16.DisplayCommas = True
        Me.qmbTxsit05NotOver16.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver16.Editable = True
        Me.qmbTxsit05NotOver16.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver16.FormattedValue = "0"
        Me.qmbTxsit05NotOver16.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver16.HideSelection = False
        Me.qmbTxsit05NotOver16.Lines = False
        Me.qmbTxsit05NotOver16.Location = New System.Drawing.Point(100, 284)
        Me.qmbTxsit05NotOver16.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver16.MaxLength = 7
        Me.qmbTxsit05NotOver16.MinAmount = 0.0R
        Me.qmbTxsit05NotOver16.MoneyPrecision = 0
        Me.qmbTxsit05NotOver16.Name = "qmbTxsit05NotOver16"
        Me.qmbTxsit05NotOver16.ScrollBars = False
        Me.qmbTxsit05NotOver16.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver16.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver16.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver16.TabIndex = 50
        Me.qmbTxsit05NotOver16.Text = "0"
        Me.qmbTxsit05NotOver16.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver16.WordWrap = False
        '
        'qmbTxsit05Over16
        '
        Me.qmbTxsit05Over16.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over16.AutoCompleteMode = False
        Me.qmbTxsit05Over16.AutoCompleteSource = False
        Me.qmbTxsit05Over16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over16.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over16.CharacterCasing = False
        Me.qmbTxsit05Over16.DisplayCommas = True
        Me.qmbTxsit05Over16.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over16.Editable = False
        Me.qmbTxsit05Over16.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over16.FormattedValue = "0"
        Me.qmbTxsit05Over16.GridReturnUnformatted = False
        Me.qmbTxsit05Over16.HideSelection = False
        Me.qmbTxsit05Over16.Lines = False
        Me.qmbTxsit05Over16.Location = New System.Drawing.Point(12, 284)
        Me.qmbTxsit05Over16.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over16.MaxLength = 7
        Me.qmbTxsit05Over16.MinAmount = 0.0R
        Me.qmbTxsit05Over16.MoneyPrecision = 0
        Me.qmbTxsit05Over16.Name = "qmbTxsit05Over16"
        Me.qmbTxsit05Over16.ReadOnly = True
        Me.qmbTxsit05Over16.ScrollBars = False
        Me.qmbTxsit05Over16.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over16.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over16.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over16.TabIndex = 49
        Me.qmbTxsit05Over16.TabStop = False
        Me.qmbTxsit05Over16.Text = "0"
        Me.qmbTxsit05Over16.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over16.WordWrap = False
        '
        'qmbTxsit05TaxBase15
        '
        Me.qmbTxsit05TaxBase15.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase15.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase15.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase15.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase15.CharacterCasing = False
        Me.qmbTxsit05TaxBase15.DisplayCommas = True
        Me.qmbTxsit05TaxBase15.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase15.Editable = True
        Me.qmbTxsit05TaxBase15.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase15.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase15.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase15.HideSelection = False
        Me.qmbTxsit05TaxBase15.Lines = False
        Me.qmbTxsit05TaxBase15.Location = New System.Drawing.Point(401, 258)
        Me.qmbTxsit05TaxBase15.MaxLength = 10
        Me.qmbTxsit05TaxBase15.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase15.Name = "qmbTxsit05TaxBase15"
        Me.qmbTxsit05TaxBase15.ScrollBars = False
        Me.qmbTxsit05TaxBase15.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase15.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase15.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase15.TabIndex = 48
        Me.qmbTxsit05TaxBase15.Text = "0.00"
        Me.qmbTxsit05TaxBase15.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase15.WordWrap = False
        '
        'qmbTxsit05NotOver15
        '
        Me.qmbTxsit05NotOver15.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver15.AutoCompleteMode = False
        Me.qmbTxsit05NotOver15.AutoCompleteSource = False
        Me.qmbTxsit05NotOver15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver15.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver15.CharacterCasing = False
        Me.qmbTxsit05NotOver15.DisplayCommas = True
        Me.qmbTxsit05NotOver15.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver15.Editable = True
        Me.qmbTxsit05NotOver15.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver15.FormattedValue = "0"
        Me.qmbTxsit05NotOver15.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver15.HideSelection = False
        Me.qmbTxsit05NotOver15.Lines = False
        Me.qmbTxsit05NotOver15.Location = New System.Drawing.Point(100, 258)
        Me.qmbTxsit05NotOver15.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver15.MaxLength = 7
        Me.qmbTxsit05NotOver15.MinAmount = 0.0R
        Me.qmbTxsit05NotOver15.MoneyPrecision = 0
        Me.qmbTxsit05NotOver15.Name = "qmbTxsit05NotOver15"
        Me.qmbTxsit05NotOver15.ScrollBars = False
        Me.qmbTxsit05NotOver15.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver15.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver15.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver15.TabIndex = 43
        Me.qmbTxsit05NotOver15.Text = "0"
        Me.qmbTxsit05NotOver15.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver15.WordWrap = False
        '
        'qmbTxsit05Over15
        '
        Me.qmbTxsit05Over15.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over15.AutoCompleteMode = False
        Me.qmbTxsit05Over15.AutoCompleteSource = False
        Me.qmbTxsit05Over15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over15.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over15.CharacterCasing = False
        Me.qmbTxsit05Over15.DisplayCommas = True
    End Sub

End Class
