Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        '
        'qmbTxfit00TaxPct11
        '
        qmbTxfit00TaxPct11.MaxLength = 5
        qmbTxfit00TaxPct11.MinAmount = 0.0R
        qmbTxfit00TaxPct11.Name = "qmbTxfit00TaxPct11"
        qmbTxfit00TaxPct11.ScrollBars = False
        qmbTxfit00TaxPct11.Size = New System.Drawing.Size(56, 20)
        qmbTxfit00TaxPct11.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00TaxPct11.StripTabsFromClipboardText = True
        qmbTxfit00TaxPct11.TabIndex = 11
        qmbTxfit00TaxPct11.Text = "56.78"
        qmbTxfit00TaxPct11.UnformattedValue = "0000005678"
        qmbTxfit00TaxPct11.WordWrap = False
        '
        'qmbTxfit00TaxPct12
        '
        qmbTxfit00TaxPct12.AutoCompleteCustomSource = False
        qmbTxfit00TaxPct12.AutoCompleteMode = False
        qmbTxfit00TaxPct12.AutoCompleteSource = False
        qmbTxfit00TaxPct12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxPct12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxPct12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00TaxPct12.ChangeBackColorOnFocus = True
        qmbTxfit00TaxPct12.CharacterCasing = False
        qmbTxfit00TaxPct12.DisplayZeroWhenEmpty = True
        qmbTxfit00TaxPct12.Editable = True
        qmbTxfit00TaxPct12.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmbTxfit00TaxPct12.FormattedValue = "56.78"
        qmbTxfit00TaxPct12.GridReturnUnformatted = False
        qmbTxfit00TaxPct12.HideSelection = False
        qmbTxfit00TaxPct12.Lines = False
        qmbTxfit00TaxPct12.Location = New System.Drawing.Point(330, 154)
        qmbTxfit00TaxPct12.MaxAmount = 99.99R
        qmbTxfit00TaxPct12.MaxLength = 5
        qmbTxfit00TaxPct12.MinAmount = 0.0R
        qmbTxfit00TaxPct12.Name = "qmbTxfit00TaxPct12"
        qmbTxfit00TaxPct12.ScrollBars = False
        qmbTxfit00TaxPct12.Size = New System.Drawing.Size(56, 20)
        qmbTxfit00TaxPct12.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00TaxPct12.StripTabsFromClipboardText = True
        qmbTxfit00TaxPct12.TabIndex = 18
        qmbTxfit00TaxPct12.Text = "56.78"
        qmbTxfit00TaxPct12.UnformattedValue = "0000005678"
        qmbTxfit00TaxPct12.WordWrap = False
        '
        'TeltanorLabel66
        '
        TeltanorLabel66.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel66.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel66.BorderWidth = 1.3!
        TeltanorLabel66.Location = New System.Drawing.Point(385, 235)
        TeltanorLabel66.Name = "TeltanorLabel66"
        TeltanorLabel66.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel66.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel66.TabIndex = 40
        TeltanorLabel66.Text = "%"
        TeltanorLabel66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel66.WillDrawBorder = True
        '
        'TeltanorLabel67
        '
        TeltanorLabel67.AutoSize = True
        TeltanorLabel67.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel67.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel67.BorderWidth = 1.3!
        TeltanorLabel67.Location = New System.Drawing.Point(406, 111)
        TeltanorLabel67.Name = "TeltanorLabel67"
        TeltanorLabel67.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel67.Size = New System.Drawing.Size(79, 13)
        TeltanorLabel67.TabIndex = 8
        TeltanorLabel67.Text = "of excess over-"
        TeltanorLabel67.WillDrawBorder = True
        '
        'TeltanorLabel68
        '
        TeltanorLabel68.AutoSize = True
        TeltanorLabel68.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel68.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel68.BorderWidth = 1.3!
        TeltanorLabel68.Location = New System.Drawing.Point(106, 111)
        TeltanorLabel68.Name = "TeltanorLabel68"
        TeltanorLabel68.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel68.Size = New System.Drawing.Size(68, 13)
        TeltanorLabel68.TabIndex = 7
        TeltanorLabel68.Text = "But not over-"
        TeltanorLabel68.WillDrawBorder = True
        '
        'TeltanorLabel69
        '
        TeltanorLabel69.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel69.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel69.BorderWidth = 1.3!
        TeltanorLabel69.Location = New System.Drawing.Point(385, 209)
        TeltanorLabel69.Name = "TeltanorLabel69"
        TeltanorLabel69.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel69.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel69.TabIndex = 33
        TeltanorLabel69.Text = "%"
        TeltanorLabel69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel69.WillDrawBorder = True
        '
        'TeltanorLabel70
        '
        TeltanorLabel70.AutoSize = True
        TeltanorLabel70.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel70.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel70.BorderWidth = 1.3!
        TeltanorLabel70.Location = New System.Drawing.Point(12, 111)
        TeltanorLabel70.Name = "TeltanorLabel70"
        TeltanorLabel70.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel70.Size = New System.Drawing.Size(33, 13)
        TeltanorLabel70.TabIndex = 6
        TeltanorLabel70.Text = "Over-"
        TeltanorLabel70.WillDrawBorder = True
        '
        'TeltanorLabel71
        '
        TeltanorLabel71.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel71.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel71.BorderWidth = 1.3!
        TeltanorLabel71.Location = New System.Drawing.Point(385, 183)
        TeltanorLabel71.Name = "TeltanorLabel71"
        TeltanorLabel71.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel71.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel71.TabIndex = 26
        TeltanorLabel71.Text = "%"
        TeltanorLabel71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel71.WillDrawBorder = True
        '
        'TeltanorLabel72
        '
        TeltanorLabel72.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel72.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel72.BorderWidth = 1.3!
        TeltanorLabel72.Location = New System.Drawing.Point(385, 131)
        TeltanorLabel72.Name = "TeltanorLabel72"
        TeltanorLabel72.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel72.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel72.TabIndex = 12
        TeltanorLabel72.Text = "%"
        TeltanorLabel72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel72.WillDrawBorder = True
        '
        'TeltanorLabel73
        '
        TeltanorLabel73.AutoSize = True
        TeltanorLabel73.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel73.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel73.BorderWidth = 1.3!
        TeltanorLabel73.Location = New System.Drawing.Point(299, 339)
        TeltanorLabel73.Name = "TeltanorLabel73"
        TeltanorLabel73.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel73.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel73.TabIndex = 66
        TeltanorLabel73.Text = "plus"
        TeltanorLabel73.WillDrawBorder = True
        '
        'TeltanorLabel74
        '
        TeltanorLabel74.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel74.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel74.BorderWidth = 1.3!
        TeltanorLabel74.Location = New System.Drawing.Point(385, 157)
        TeltanorLabel74.Name = "TeltanorLabel74"
        TeltanorLabel74.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel74.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel74.TabIndex = 19
        TeltanorLabel74.Text = "%"
        TeltanorLabel74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel74.WillDrawBorder = True
        '
        'TeltanorLabel75
        '
        TeltanorLabel75.AutoSize = True
        TeltanorLabel75.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel75.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel75.BorderWidth = 1.3!
        TeltanorLabel75.Location = New System.Drawing.Point(299, 313)
        TeltanorLabel75.Name = "TeltanorLabel75"
        TeltanorLabel75.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel75.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel75.TabIndex = 59
        TeltanorLabel75.Text = "plus"
        TeltanorLabel75.WillDrawBorder = True
        '
        'TeltanorLabel76
        '
        TeltanorLabel76.AutoSize = True
        TeltanorLabel76.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel76.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel76.BorderWidth = 1.3!
        TeltanorLabel76.Location = New System.Drawing.Point(299, 287)
        TeltanorLabel76.Name = "TeltanorLabel76"
        TeltanorLabel76.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel76.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel76.TabIndex = 52
        TeltanorLabel76.Text = "plus"
        TeltanorLabel76.WillDrawBorder = True
        '
        'TeltanorLabel77
        '
        TeltanorLabel77.AutoSize = True
        TeltanorLabel77.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel77.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel77.BorderWidth = 1.3!
        TeltanorLabel77.Location = New System.Drawing.Point(299, 261)
        TeltanorLabel77.Name = "TeltanorLabel77"
        TeltanorLabel77.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel77.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel77.TabIndex = 45
        TeltanorLabel77.Text = "plus"
        TeltanorLabel77.WillDrawBorder = True
        '
        'TeltanorLabel78
        '
        TeltanorLabel78.AutoSize = True
        TeltanorLabel78.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel78.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel78.BorderWidth = 1.3!
        TeltanorLabel78.Location = New System.Drawing.Point(299, 235)
        TeltanorLabel78.Name = "TeltanorLabel78"
        TeltanorLabel78.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel78.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel78.TabIndex = 38
        TeltanorLabel78.Text = "plus"
        TeltanorLabel78.WillDrawBorder = True
        '
        'TeltanorLabel79
        '
        TeltanorLabel79.AutoSize = True
        TeltanorLabel79.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel79.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel79.BorderWidth = 1.3!
        TeltanorLabel79.Location = New System.Drawing.Point(299, 209)
        TeltanorLabel79.Name = "TeltanorLabel79"
        TeltanorLabel79.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel79.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel79.TabIndex = 31
        TeltanorLabel79.Text = "plus"
        TeltanorLabel79.WillDrawBorder = True
        '
        'TeltanorLabel80
        '
        TeltanorLabel80.AutoSize = True
        TeltanorLabel80.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel80.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel80.BorderWidth = 1.3!
        TeltanorLabel80.Location = New System.Drawing.Point(299, 183)
        TeltanorLabel80.Name = "TeltanorLabel80"
        TeltanorLabel80.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel80.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel80.TabIndex = 24
        TeltanorLabel80.Text = "plus"
        TeltanorLabel80.WillDrawBorder = True
        '
        'TeltanorLabel81
        '
        TeltanorLabel81.AutoSize = True
        TeltanorLabel81.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel81.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel81.BorderWidth = 1.3!
        TeltanorLabel81.Location = New System.Drawing.Point(299, 157)
        TeltanorLabel81.Name = "TeltanorLabel81"
        TeltanorLabel81.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel81.Size = New System.Drawing.Size(26, 13)
        TeltanorLabel81.TabIndex = 17
        TeltanorLabel81.Text = "plus"
        TeltanorLabel81.WillDrawBorder = True
        '
        'TeltanorLabel82
        '
        TeltanorLabel82.AutoSize = True
        TeltanorLabel82.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel82.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel82.BorderWidth = 1.3!
        TeltanorLabel82.Location = New System.Drawing.Point(12, 81)
        TeltanorLabel82.Name = "TeltanorLabel82"
        TeltanorLabel82.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel82.Size = New System.Drawing.Size(48, 13)
        TeltanorLabel82.TabIndex = 3
        TeltanorLabel82.Text = "Not over"
        TeltanorLabel82.WillDrawBorder = True
        '
        'qmbTxfit00TaxBase19
        '
        qmbTxfit00TaxBase19.AutoCompleteCustomSource = False
        qmbTxfit00TaxBase19.AutoCompleteMode = False
        qmbTxfit00TaxBase19.AutoCompleteSource = False
        qmbTxfit00TaxBase19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxBase19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxBase19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00TaxBase19.ChangeBackColorOnFocus = True
        qmbTxfit00TaxBase19.CharacterCasing = False
        qmbTxfit00TaxBase19.DisplayCommas = True
        qmbTxfit00TaxBase19.DisplayZeroWhenEmpty = True
        qmbTxfit00TaxBase19.Editable = True
        qmbTxfit00TaxBase19.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00TaxBase19.FormattedValue = "0.00"
        qmbTxfit00TaxBase19.GridReturnUnformatted = False
        qmbTxfit00TaxBase19.HideSelection = False
        qmbTxfit00TaxBase19.Lines = False
        qmbTxfit00TaxBase19.Location = New System.Drawing.Point(206, 336)
        qmbTxfit00TaxBase19.MaxLength = 10
        qmbTxfit00TaxBase19.MinAmount = 0.0R
        qmbTxfit00TaxBase19.Name = "qmbTxfit00TaxBase19"
        qmbTxfit00TaxBase19.ScrollBars = False
        qmbTxfit00TaxBase19.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00TaxBase19.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00TaxBase19.StripTabsFromClipboardText = True
        qmbTxfit00TaxBase19.TabIndex = 65
        qmbTxfit00TaxBase19.Text = "0.00"
        qmbTxfit00TaxBase19.UnformattedValue = "0000000000"
        qmbTxfit00TaxBase19.WordWrap = False
        '
        'qmbTxfit00NotOver19
        '
        qmbTxfit00NotOver19.AutoCompleteCustomSource = False
        qmbTxfit00NotOver19.AutoCompleteMode = False
        qmbTxfit00NotOver19.AutoCompleteSource = False
        qmbTxfit00NotOver19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00NotOver19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00NotOver19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00NotOver19.ChangeBackColorOnFocus = True
        qmbTxfit00NotOver19.CharacterCasing = False
        qmbTxfit00NotOver19.DisplayCommas = True
        qmbTxfit00NotOver19.DisplayZeroWhenEmpty = True
        qmbTxfit00NotOver19.Editable = True
        qmbTxfit00NotOver19.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00NotOver19.FormattedValue = "0"
        qmbTxfit00NotOver19.GridReturnUnformatted = False
        qmbTxfit00NotOver19.HideSelection = False
        qmbTxfit00NotOver19.Lines = False
        qmbTxfit00NotOver19.Location = New System.Drawing.Point(106, 336)
        qmbTxfit00NotOver19.MaxAmount = 999999.0R
        qmbTxfit00NotOver19.MaxLength = 7
        qmbTxfit00NotOver19.MinAmount = 0.0R
        qmbTxfit00NotOver19.MoneyPrecision = 0
        qmbTxfit00NotOver19.Name = "qmbTxfit00NotOver19"
        qmbTxfit00NotOver19.ScrollBars = False
        qmbTxfit00NotOver19.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00NotOver19.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00NotOver19.StripTabsFromClipboardText = True
        qmbTxfit00NotOver19.TabIndex = 64
        qmbTxfit00NotOver19.Text = "0"
        qmbTxfit00NotOver19.UnformattedValue = "0000000000"
        qmbTxfit00NotOver19.WordWrap = False
        '
        'qmbTxfit00Over19
        '
        qmbTxfit00Over19.AutoCompleteCustomSource = False
        qmbTxfit00Over19.AutoCompleteMode = False
        qmbTxfit00Over19.AutoCompleteSource = False
        qmbTxfit00Over19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00Over19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00Over19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00Over19.ChangeBackColorOnFocus = True
        qmbTxfit00Over19.CharacterCasing = False
        qmbTxfit00Over19.DisplayCommas = True
        qmbTxfit00Over19.DisplayZeroWhenEmpty = True
        qmbTxfit00Over19.Editable = False
        qmbTxfit00Over19.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00Over19.FormattedValue = "0"
        qmbTxfit00Over19.GridReturnUnformatted = False
        qmbTxfit00Over19.HideSelection = False
        qmbTxfit00Over19.Lines = False
        qmbTxfit00Over19.Location = New System.Drawing.Point(12, 336)
        qmbTxfit00Over19.MaxAmount = 999999.0R
        qmbTxfit00Over19.MaxLength = 7
        qmbTxfit00Over19.MinAmount = 0.0R
        qmbTxfit00Over19.MoneyPrecision = 0
        qmbTxfit00Over19.Name = "qmbTxfit00Over19"
        qmbTxfit00Over19.ReadOnly = True
        qmbTxfit00Over19.ScrollBars = False
        qmbTxfit00Over19.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00Over19.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00Over19.StripTabsFromClipboardText = True
        qmbTxfit00Over19.TabIndex = 63
        qmbTxfit00Over19.TabStop = False
        qmbTxfit00Over19.Text = "0"
        qmbTxfit00Over19.UnformattedValue = "0000000000"
        qmbTxfit00Over19.WordWrap = False
        '
        'qmbTxfit00TaxBase18
        '
        qmbTxfit00TaxBase18.AutoCompleteCustomSource = False
        qmbTxfit00TaxBase18.AutoCompleteMode = False
        qmbTxfit00TaxBase18.AutoCompleteSource = False
        qmbTxfit00TaxBase18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxBase18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxBase18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00TaxBase18.ChangeBackColorOnFocus = True
        qmbTxfit00TaxBase18.CharacterCasing = False
        qmbTxfit00TaxBase18.DisplayCommas = True
        qmbTxfit00TaxBase18.DisplayZeroWhenEmpty = True
        qmbTxfit00TaxBase18.Editable = True
        qmbTxfit00TaxBase18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00TaxBase18.FormattedValue = "0.00"
        qmbTxfit00TaxBase18.GridReturnUnformatted = False
        qmbTxfit00TaxBase18.HideSelection = False
        qmbTxfit00TaxBase18.Lines = False
        qmbTxfit00TaxBase18.Location = New System.Drawing.Point(206, 310)
        qmbTxfit00TaxBase18.MaxLength = 10
        qmbTxfit00TaxBase18.MinAmount = 0.0R
        qmbTxfit00TaxBase18.Name = "qmbTxfit00TaxBase18"
        qmbTxfit00TaxBase18.ScrollBars = False
        qmbTxfit00TaxBase18.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00TaxBase18.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00TaxBase18.StripTabsFromClipboardText = True
        qmbTxfit00TaxBase18.TabIndex = 58
        qmbTxfit00TaxBase18.Text = "0.00"
        qmbTxfit00TaxBase18.UnformattedValue = "0000000000"
        qmbTxfit00TaxBase18.WordWrap = False
        '
        'qmbTxfit00NotOver18
        '
        qmbTxfit00NotOver18.AutoCompleteCustomSource = False
        qmbTxfit00NotOver18.AutoCompleteMode = False
        qmbTxfit00NotOver18.AutoCompleteSource = False
        qmbTxfit00NotOver18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00NotOver18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00NotOver18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00NotOver18.ChangeBackColorOnFocus = True
        qmbTxfit00NotOver18.CharacterCasing = False
        qmbTxfit00NotOver18.DisplayCommas = True
        qmbTxfit00NotOver18.DisplayZeroWhenEmpty = True
        qmbTxfit00NotOver18.Editable = True
        qmbTxfit00NotOver18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00NotOver18.FormattedValue = "0"
        qmbTxfit00NotOver18.GridReturnUnformatted = False
        qmbTxfit00NotOver18.HideSelection = False
        qmbTxfit00NotOver18.Lines = False
        qmbTxfit00NotOver18.Location = New System.Drawing.Point(106, 310)
        qmbTxfit00NotOver18.MaxAmount = 999999.0R
        qmbTxfit00NotOver18.MaxLength = 7
        qmbTxfit00NotOver18.MinAmount = 0.0R
        qmbTxfit00NotOver18.MoneyPrecision = 0
        qmbTxfit00NotOver18.Name = "qmbTxfit00NotOver18"
        qmbTxfit00NotOver18.ScrollBars = False
        qmbTxfit00NotOver18.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00NotOver18.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00NotOver18.StripTabsFromClipboardText = True
        qmbTxfit00NotOver18.TabIndex = 57
        qmbTxfit00NotOver18.Text = "0"
        qmbTxfit00NotOver18.UnformattedValue = "0000000000"
        qmbTxfit00NotOver18.WordWrap = False
        '
        'qmbTxfit00Over18
        '
        qmbTxfit00Over18.AutoCompleteCustomSource = False
        qmbTxfit00Over18.AutoCompleteMode = False
        qmbTxfit00Over18.AutoCompleteSource = False
        qmbTxfit00Over18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00Over18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00Over18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00Over18.ChangeBackColorOnFocus = True
        qmbTxfit00Over18.CharacterCasing = False
        qmbTxfit00Over18.DisplayCommas = True
        qmbTxfit00Over18.DisplayZeroWhenEmpty = True
        qmbTxfit00Over18.Editable = False
        qmbTxfit00Over18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00Over18.FormattedValue = "0"
        qmbTxfit00Over18.GridReturnUnformatted = False
        qmbTxfit00Over18.HideSelection = False
        qmbTxfit00Over18.Lines = False
        qmbTxfit00Over18.Location = New System.Drawing.Point(12, 310)
        qmbTxfit00Over18.MaxAmount = 999999.0R
        qmbTxfit00Over18.MaxLength = 7
        qmbTxfit00Over18.MinAmount = 0.0R
        qmbTxfit00Over18.MoneyPrecision = 0
        qmbTxfit00Over18.Name = "qmbTxfit00Over18"
        qmbTxfit00Over18.ReadOnly = True
        qmbTxfit00Over18.ScrollBars = False
        qmbTxfit00Over18.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00Over18.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00Over18.StripTabsFromClipboardText = True
        qmbTxfit00Over18.TabIndex = 56
        qmbTxfit00Over18.TabStop = False
        qmbTxfit00Over18.Text = "0"
        qmbTxfit00Over18.UnformattedValue = "0000000000"
        qmbTxfit00Over18.WordWrap = False
        '
        'qmbTxfit00TaxBase17
        '
        qmbTxfit00TaxBase17.AutoCompleteCustomSource = False
        qmbTxfit00TaxBase17.AutoCompleteMode = False
        qmbTxfit00TaxBase17.AutoCompleteSource = False
        qmbTxfit00TaxBase17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxBase17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxBase17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00TaxBase17.ChangeBackColorOnFocus = True
        qmbTxfit00TaxBase17.CharacterCasing = False
        qmbTxfit00TaxBase17.DisplayCommas = True
        qmbTxfit00TaxBase17.DisplayZeroWhenEmpty = True
        qmbTxfit00TaxBase17.Editable = True
        qmbTxfit00TaxBase17.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00TaxBase17.FormattedValue = "0.00"
        qmbTxfit00TaxBase17.GridReturnUnformatted = False
        qmbTxfit00TaxBase17.HideSelection = False
        qmbTxfit00TaxBase17.Lines = False
        qmbTxfit00TaxBase17.Location = New System.Drawing.Point(206, 284)
        qmbTxfit00TaxBase17.MaxLength = 10
        qmbTxfit00TaxBase17.MinAmount = 0.0R
        qmbTxfit00TaxBase17.Name = "qmbTxfit00TaxBase17"
        qmbTxfit00TaxBase17.ScrollBars = False
        qmbTxfit00TaxBase17.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00TaxBase17.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00TaxBase17.StripTabsFromClipboardText = True
        qmbTxfit00TaxBase17.TabIndex = 51
        qmbTxfit00TaxBase17.Text = "0.00"
        qmbTxfit00TaxBase17.UnformattedValue = "0000000000"
        qmbTxfit00TaxBase17.WordWrap = False
        '
        'qmbTxfit00NotOver17
        '
        qmbTxfit00NotOver17.AutoCompleteCustomSource = False
        qmbTxfit00NotOver17.AutoCompleteMode = False
        qmbTxfit00NotOver17.AutoCompleteSource = False
        qmbTxfit00NotOver17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00NotOver17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00NotOver17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00NotOver17.ChangeBackColorOnFocus = True
        qmbTxfit00NotOver17.CharacterCasing = False
        qmbTxfit00NotOver17.DisplayCommas = True
        qmbTxfit00NotOver17.DisplayZeroWhenEmpty = True
        qmbTxfit00NotOver17.Editable = True
        qmbTxfit00NotOver17.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00NotOver17.FormattedValue = "0"
        qmbTxfit00NotOver17.GridReturnUnformatted = False
        qmbTxfit00NotOver17.HideSelection = False
        qmbTxfit00NotOver17.Lines = False
        qmbTxfit00NotOver17.Location = New System.Drawing.Point(106, 284)
        qmbTxfit00NotOver17.MaxAmount = 999999.0R
        qmbTxfit00NotOver17.MaxLength = 7
        qmbTxfit00NotOver17.MinAmount = 0.0R
        qmbTxfit00NotOver17.MoneyPrecision = 0
        qmbTxfit00NotOver17.Name = "qmbTxfit00NotOver17"
        qmbTxfit00NotOver17.ScrollBars = False
        qmbTxfit00NotOver17.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00NotOver17.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00NotOver17.StripTabsFromClipboardText = True
        qmbTxfit00NotOver17.TabIndex = 50
        qmbTxfit00NotOver17.Text = "0"
        qmbTxfit00NotOver17.UnformattedValue = "0000000000"
        qmbTxfit00NotOver17.WordWrap = False
        '
        'qmbTxfit00Over17
        '
        qmbTxfit00Over17.AutoCompleteCustomSource = False
        qmbTxfit00Over17.AutoCompleteMode = False
        qmbTxfit00Over17.AutoCompleteSource = False
        qmbTxfit00Over17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00Over17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00Over17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00Over17.ChangeBackColorOnFocus = True
        qmbTxfit00Over17.CharacterCasing = False
        qmbTxfit00Over17.DisplayCommas = True
        qmbTxfit00Over17.DisplayZeroWhenEmpty = True
        qmbTxfit00Over17.Editable = False
        qmbTxfit00Over17.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00Over17.FormattedValue = "0"
        qmbTxfit00Over17.GridReturnUnformatted = False
        qmbTxfit00Over17.HideSelection = False
        qmbTxfit00Over17.Lines = False
        qmbTxfit00Over17.Location = New System.Drawing.Point(12, 284)
        qmbTxfit00Over17.MaxAmount = 999999.0R
        qmbTxfit00Over17.MaxLength = 7
        qmbTxfit00Over17.MinAmount = 0.0R
        qmbTxfit00Over17.MoneyPrecision = 0
        qmbTxfit00Over17.Name = "qmbTxfit00Over17"
        qmbTxfit00Over17.ReadOnly = True
        qmbTxfit00Over17.ScrollBars = False
        qmbTxfit00Over17.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00Over17.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00Over17.StripTabsFromClipboardText = True
        qmbTxfit00Over17.TabIndex = 49
        qmbTxfit00Over17.TabStop = False
        qmbTxfit00Over17.Text = "0"
        qmbTxfit00Over17.UnformattedValue = "0000000000"
        qmbTxfit00Over17.WordWrap = False
        '
        'qmbTxfit00TaxBase16
        '
        qmbTxfit00TaxBase16.AutoCompleteCustomSource = False
        qmbTxfit00TaxBase16.AutoCompleteMode = False
        qmbTxfit00TaxBase16.AutoCompleteSource = False
        qmbTxfit00TaxBase16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxBase16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxBase16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00TaxBase16.ChangeBackColorOnFocus = True
        qmbTxfit00TaxBase16.CharacterCasing = False
        qmbTxfit00TaxBase16.DisplayCommas = True
        qmbTxfit00TaxBase16.DisplayZeroWhenEmpty = True
        qmbTxfit00TaxBase16.Editable = True
        qmbTxfit00TaxBase16.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00TaxBase16.FormattedValue = "0.00"
        qmbTxfit00TaxBase16.GridReturnUnformatted = False
        qmbTxfit00TaxBase16.HideSelection = False
        qmbTxfit00TaxBase16.Lines = False
        qmbTxfit00TaxBase16.Location = New System.Drawing.Point(206, 258)
        qmbTxfit00TaxBase16.MaxLength = 10
        qmbTxfit00TaxBase16.MinAmount = 0.0R
        qmbTxfit00TaxBase16.Name = "qmbTxfit00TaxBase16"
        qmbTxfit00TaxBase16.ScrollBars = False
        qmbTxfit00TaxBase16.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00TaxBase16.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00TaxBase16.StripTabsFromClipboardText = True
        qmbTxfit00TaxBase16.TabIndex = 44
        qmbTxfit00TaxBase16.Text = "0.00"
        qmbTxfit00TaxBase16.UnformattedValue = "0000000000"
        qmbTxfit00TaxBase16.WordWrap = False
        '
        'qmbTxfit00NotOver16
        '
        qmbTxfit00NotOver16.AutoCompleteCustomSource = False
        qmbTxfit00NotOver16.AutoCompleteMode = False
        qmbTxfit00NotOver16.AutoCompleteSource = False
        qmbTxfit00NotOver16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00NotOver16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00NotOver16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00NotOver16.ChangeBackColorOnFocus = True
        qmbTxfit00NotOver16.CharacterCasing = False
        qmbTxfit00NotOver16.DisplayCommas = True
        qmbTxfit00NotOver16.DisplayZeroWhenEmpty = True
        qmbTxfit00NotOver16.Editable = True
        qmbTxfit00NotOver16.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00NotOver16.FormattedValue = "0"
        qmbTxfit00NotOver16.GridReturnUnformatted = False
        qmbTxfit00NotOver16.HideSelection = False
        qmbTxfit00NotOver16.Lines = False
        qmbTxfit00NotOver16.Location = New System.Drawing.Point(106, 258)
        qmbTxfit00NotOver16.MaxAmount = 999999.0R
        qmbTxfit00NotOver16.MaxLength = 7
        qmbTxfit00NotOver16.MinAmount = 0.0R
        qmbTxfit00NotOver16.MoneyPrecision = 0
        qmbTxfit00NotOver16.Name = "qmbTxfit00NotOver16"
        qmbTxfit00NotOver16.ScrollBars = False
        qmbTxfit00NotOver16.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00NotOver16.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00NotOver16.StripTabsFromClipboardText = True
        qmbTxfit00NotOver16.TabIndex = 43
        qmbTxfit00NotOver16.Text = "0"
        qmbTxfit00NotOver16.UnformattedValue = "0000000000"
        qmbTxfit00NotOver16.WordWrap = False
        '
        'qmbTxfit00Over16
        '
        qmbTxfit00Over16.AutoCompleteCustomSource = False
        qmbTxfit00Over16.AutoCompleteMode = False
        qmbTxfit00Over16.AutoCompleteSource = False
        qmbTxfit00Over16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00Over16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00Over16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00Over16.ChangeBackColorOnFocus = True
        qmbTxfit00Over16.CharacterCasing = False
        qmbTxfit00Over16.DisplayCommas = True
        qmbTxfit00Over16.DisplayZeroWhenEmpty = True
        qmbTxfit00Over16.Editable = False
        qmbTxfit00Over16.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00Over16.FormattedValue = "0"
        qmbTxfit00Over16.GridReturnUnformatted = False
        qmbTxfit00Over16.HideSelection = False
        qmbTxfit00Over16.Lines = False
        qmbTxfit00Over16.Location = New System.Drawing.Point(12, 258)
        qmbTxfit00Over16.MaxAmount = 999999.0R
        qmbTxfit00Over16.MaxLength = 7
        qmbTxfit00Over16.MinAmount = 0.0R
        qmbTxfit00Over16.MoneyPrecision = 0
        qmbTxfit00Over16.Name = "qmbTxfit00Over16"
        qmbTxfit00Over16.ReadOnly = True
        qmbTxfit00Over16.ScrollBars = False
        qmbTxfit00Over16.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00Over16.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00Over16.StripTabsFromClipboardText = True
        qmbTxfit00Over16.TabIndex = 42
        qmbTxfit00Over16.TabStop = False
        qmbTxfit00Over16.Text = "0"
        qmbTxfit00Over16.UnformattedValue = "0000000000"
        qmbTxfit00Over16.WordWrap = False
        '
        'qmbTxfit00TaxBase15
        '
        qmbTxfit00TaxBase15.AutoCompleteCustomSource = False
        qmbTxfit00TaxBase15.AutoCompleteMode = False
        qmbTxfit00TaxBase15.AutoCompleteSource = False
        qmbTxfit00TaxBase15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxBase15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxBase15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00TaxBase15.ChangeBackColorOnFocus = True
        qmbTxfit00TaxBase15.CharacterCasing = False
        qmbTxfit00TaxBase15.DisplayCommas = True
        qmbTxfit00TaxBase15.DisplayZeroWhenEmpty = True
        qmbTxfit00TaxBase15.Editable = True
        qmbTxfit00TaxBase15.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00TaxBase15.FormattedValue = "0.00"
        qmbTxfit00TaxBase15.GridReturnUnformatted = False
        qmbTxfit00TaxBase15.HideSelection = False
        qmbTxfit00TaxBase15.Lines = False
        qmbTxfit00TaxBase15.Location = New System.Drawing.Point(206, 232)
        qmbTxfit00TaxBase15.MaxLength = 10
        qmbTxfit00TaxBase15.MinAmount = 0.0R
        qmbTxfit00TaxBase15.Name = "qmbTxfit00TaxBase15"
        qmbTxfit00TaxBase15.ScrollBars = False
        qmbTxfit00TaxBase15.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00TaxBase15.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00TaxBase15.StripTabsFromClipboardText = True
        qmbTxfit00TaxBase15.TabIndex = 37
        qmbTxfit00TaxBase15.Text = "0.00"
        qmbTxfit00TaxBase15.UnformattedValue = "0000000000"
        qmbTxfit00TaxBase15.WordWrap = False
        '
        'qmbTxfit00NotOver15
        '
        qmbTxfit00NotOver15.AutoCompleteCustomSource = False
        qmbTxfit00NotOver15.AutoCompleteMode = False
        qmbTxfit00NotOver15.AutoCompleteSource = False
        qmbTxfit00NotOver15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00NotOver15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00NotOver15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00NotOver15.ChangeBackColorOnFocus = True
        qmbTxfit00NotOver15.CharacterCasing = False
        qmbTxfit00NotOver15.DisplayCommas = True
        qmbTxfit00NotOver15.DisplayZeroWhenEmpty = True
        qmbTxfit00NotOver15.Editable = True
        qmbTxfit00NotOver15.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00NotOver15.FormattedValue = "0"
        qmbTxfit00NotOver15.GridReturnUnformatted = False
        qmbTxfit00NotOver15.HideSelection = False
        qmbTxfit00NotOver15.Lines = False
        qmbTxfit00NotOver15.Location = New System.Drawing.Point(106, 232)
        qmbTxfit00NotOver15.MaxAmount = 999999.0R
        qmbTxfit00NotOver15.MaxLength = 7
        qmbTxfit00NotOver15.MinAmount = 0.0R
        qmbTxfit00NotOver15.MoneyPrecision = 0
        qmbTxfit00NotOver15.Name = "qmbTxfit00NotOver15"
        qmbTxfit00NotOver15.ScrollBars = False
        qmbTxfit00NotOver15.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00NotOver15.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00NotOver15.StripTabsFromClipboardText = True
        qmbTxfit00NotOver15.TabIndex = 36
        qmbTxfit00NotOver15.Text = "0"
        qmbTxfit00NotOver15.UnformattedValue = "0000000000"
        qmbTxfit00NotOver15.WordWrap = False
        '
        'qmbTxfit00Over15
        '
        qmbTxfit00Over15.AutoCompleteCustomSource = False
        qmbTxfit00Over15.AutoCompleteMode = False
        qmbTxfit00Over15.AutoCompleteSource = False
        qmbTxfit00Over15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00Over15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00Over15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00Over15.ChangeBackColorOnFocus = True
        qmbTxfit00Over15.CharacterCasing = False
        qmbTxfit00Over15.DisplayCommas = True
        qmbTxfit00Over15.DisplayZeroWhenEmpty = True
        qmbTxfit00Over15.Editable = False
        qmbTxfit00Over15.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00Over15.FormattedValue = "0"
        qmbTxfit00Over15.GridReturnUnformatted = False
        qmbTxfit00Over15.HideSelection = False
        qmbTxfit00Over15.Lines = False
        qmbTxfit00Over15.Location = New System.Drawing.Point(12, 232)
        qmbTxfit00Over15.MaxAmount = 999999.0R
        qmbTxfit00Over15.MaxLength = 7
        qmbTxfit00Over15.MinAmount = 0.0R
        qmbTxfit00Over15.MoneyPrecision = 0
        qmbTxfit00Over15.Name = "qmbTxfit00Over15"
        qmbTxfit00Over15.ReadOnly = True
        qmbTxfit00Over15.ScrollBars = False
        qmbTxfit00Over15.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00Over15.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00Over15.StripTabsFromClipboardText = True
        qmbTxfit00Over15.TabIndex = 35
        qmbTxfit00Over15.TabStop = False
        qmbTxfit00Over15.Text = "0"
        qmbTxfit00Over15.UnformattedValue = "0000000000"
        qmbTxfit00Over15.WordWrap = False
        '
        'qmbTxfit00TaxBase14
        '
        qmbTxfit00TaxBase14.AutoCompleteCustomSource = False
        qmbTxfit00TaxBase14.AutoCompleteMode = False
        qmbTxfit00TaxBase14.AutoCompleteSource = False
        qmbTxfit00TaxBase14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxBase14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxBase14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00TaxBase14.ChangeBackColorOnFocus = True
        qmbTxfit00TaxBase14.CharacterCasing = False
        qmbTxfit00TaxBase14.DisplayCommas = True
        qmbTxfit00TaxBase14.DisplayZeroWhenEmpty = True
        qmbTxfit00TaxBase14.Editable = True
        qmbTxfit00TaxBase14.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00TaxBase14.FormattedValue = "0.00"
        qmbTxfit00TaxBase14.GridReturnUnformatted = False
        qmbTxfit00TaxBase14.HideSelection = False
        qmbTxfit00TaxBase14.Lines = False
        qmbTxfit00TaxBase14.Location = New System.Drawing.Point(206, 206)
        qmbTxfit00TaxBase14.MaxLength = 10
        qmbTxfit00TaxBase14.MinAmount = 0.0R
        qmbTxfit00TaxBase14.Name = "qmbTxfit00TaxBase14"
        qmbTxfit00TaxBase14.ScrollBars = False
        qmbTxfit00TaxBase14.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00TaxBase14.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00TaxBase14.StripTabsFromClipboardText = True
        qmbTxfit00TaxBase14.TabIndex = 30
        qmbTxfit00TaxBase14.Text = "0.00"
        qmbTxfit00TaxBase14.UnformattedValue = "0000000000"
        qmbTxfit00TaxBase14.WordWrap = False
        '
        'qmbTxfit00NotOver14
        '
        qmbTxfit00NotOver14.AutoCompleteCustomSource = False
        qmbTxfit00NotOver14.AutoCompleteMode = False
        qmbTxfit00NotOver14.AutoCompleteSource = False
        qmbTxfit00NotOver14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00NotOver14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00NotOver14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00NotOver14.ChangeBackColorOnFocus = True
        qmbTxfit00NotOver14.CharacterCasing = False
        qmbTxfit00NotOver14.DisplayCommas = True
        qmbTxfit00NotOver14.DisplayZeroWhenEmpty = True
        qmbTxfit00NotOver14.Editable = True
        qmbTxfit00NotOver14.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00NotOver14.FormattedValue = "0"
        qmbTxfit00NotOver14.GridReturnUnformatted = False
        qmbTxfit00NotOver14.HideSelection = False
        qmbTxfit00NotOver14.Lines = False
        qmbTxfit00NotOver14.Location = New System.Drawing.Point(106, 206)
        qmbTxfit00NotOver14.MaxAmount = 999999.0R
        qmbTxfit00NotOver14.MaxLength = 7
        qmbTxfit00NotOver14.MinAmount = 0.0R
        qmbTxfit00NotOver14.MoneyPrecision = 0
        qmbTxfit00NotOver14.Name = "qmbTxfit00NotOver14"
        qmbTxfit00NotOver14.ScrollBars = False
        qmbTxfit00NotOver14.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00NotOver14.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00NotOver14.StripTabsFromClipboardText = True
        qmbTxfit00NotOver14.TabIndex = 29
        qmbTxfit00NotOver14.Text = "0"
        qmbTxfit00NotOver14.UnformattedValue = "0000000000"
        qmbTxfit00NotOver14.WordWrap = False
        '
        'qmbTxfit00Over14
        '
        qmbTxfit00Over14.AutoCompleteCustomSource = False
        qmbTxfit00Over14.AutoCompleteMode = False
        qmbTxfit00Over14.AutoCompleteSource = False
        qmbTxfit00Over14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00Over14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00Over14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00Over14.ChangeBackColorOnFocus = True
        qmbTxfit00Over14.CharacterCasing = False
        qmbTxfit00Over14.DisplayCommas = True
        qmbTxfit00Over14.DisplayZeroWhenEmpty = True
        qmbTxfit00Over14.Editable = False
        qmbTxfit00Over14.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxfit00Over14.FormattedValue = "0"
        qmbTxfit00Over14.GridReturnUnformatted = False
        qmbTxfit00Over14.HideSelection = False
        qmbTxfit00Over14.Lines = False
        qmbTxfit00Over14.Location = New System.Drawing.Point(12, 206)
        qmbTxfit00Over14.MaxAmount = 999999.0R
        qmbTxfit00Over14.MaxLength = 7
        qmbTxfit00Over14.MinAmount = 0.0R
        qmbTxfit00Over14.MoneyPrecision = 0
        qmbTxfit00Over14.Name = "qmbTxfit00Over14"
        qmbTxfit00Over14.ReadOnly = True
        qmbTxfit00Over14.ScrollBars = False
        qmbTxfit00Over14.Size = New System.Drawing.Size(85, 20)
        qmbTxfit00Over14.StripTabsAndNewlinesFromClipboardText = False
        qmbTxfit00Over14.StripTabsFromClipboardText = True
        qmbTxfit00Over14.TabIndex = 28
        qmbTxfit00Over14.TabStop = False
        qmbTxfit00Over14.Text = "0"
        qmbTxfit00Over14.UnformattedValue = "0000000000"
        qmbTxfit00Over14.WordWrap = False
        '
        'qmbTxfit00TaxBase13
        '
        qmbTxfit00TaxBase13.AutoCompleteCustomSource = False
        qmbTxfit00TaxBase13.AutoCompleteMode = False
        qmbTxfit00TaxBase13.AutoCompleteSource = False
        qmbTxfit00TaxBase13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxBase13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxfit00TaxBase13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxfit00TaxBase13.ChangeBackColorOnFocus = True
        qmbTxfit00TaxBase13.CharacterCasing = False
        qmbTxfit00TaxBase13.DisplayCommas = True
        qmbTxfit00TaxBase13.DisplayZeroWhenEmpty = True
        qmbTxfit00TaxBase13.Editable = True
    End Sub

End Class
