Partial Class frmTT06MF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        '
        'qmbTxsit05Over15
        '
        Me.qmbTxsit05Over15.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over15.Editable = False
        Me.qmbTxsit05Over15.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over15.FormattedValue = "0"
        Me.qmbTxsit05Over15.GridReturnUnformatted = False
        Me.qmbTxsit05Over15.HideSelection = False
        Me.qmbTxsit05Over15.Lines = False
        Me.qmbTxsit05Over15.Location = New System.Drawing.Point(12, 258)
        Me.qmbTxsit05Over15.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over15.MaxLength = 7
        Me.qmbTxsit05Over15.MinAmount = 0R
        Me.qmbTxsit05Over15.MoneyPrecision = 0
        Me.qmbTxsit05Over15.Name = "qmbTxsit05Over15"
        Me.qmbTxsit05Over15.ReadOnly = True
        Me.qmbTxsit05Over15.ScrollBars = False
        Me.qmbTxsit05Over15.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over15.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over15.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over15.TabIndex = 42
        Me.qmbTxsit05Over15.TabStop = False
        Me.qmbTxsit05Over15.Text = "0"
        Me.qmbTxsit05Over15.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over15.WordWrap = False
        '
        'qmbTxsit05TaxBase14
        '
        Me.qmbTxsit05TaxBase14.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase14.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase14.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase14.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase14.CharacterCasing = False
        Me.qmbTxsit05TaxBase14.DisplayCommas = True
        Me.qmbTxsit05TaxBase14.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase14.Editable = True
        Me.qmbTxsit05TaxBase14.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase14.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase14.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase14.HideSelection = False
        Me.qmbTxsit05TaxBase14.Lines = False
        Me.qmbTxsit05TaxBase14.Location = New System.Drawing.Point(401, 232)
        Me.qmbTxsit05TaxBase14.MaxLength = 10
        Me.qmbTxsit05TaxBase14.MinAmount = 0R
        Me.qmbTxsit05TaxBase14.Name = "qmbTxsit05TaxBase14"
        Me.qmbTxsit05TaxBase14.ScrollBars = False
        Me.qmbTxsit05TaxBase14.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase14.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase14.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase14.TabIndex = 41
        Me.qmbTxsit05TaxBase14.Text = "0.00"
        Me.qmbTxsit05TaxBase14.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase14.WordWrap = False
        '
        'qmbTxsit05NotOver14
        '
        Me.qmbTxsit05NotOver14.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver14.AutoCompleteMode = False
        Me.qmbTxsit05NotOver14.AutoCompleteSource = False
        Me.qmbTxsit05NotOver14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver14.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver14.CharacterCasing = False
        Me.qmbTxsit05NotOver14.DisplayCommas = True
        Me.qmbTxsit05NotOver14.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver14.Editable = True
        Me.qmbTxsit05NotOver14.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver14.FormattedValue = "0"
        Me.qmbTxsit05NotOver14.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver14.HideSelection = False
        Me.qmbTxsit05NotOver14.Lines = False
        Me.qmbTxsit05NotOver14.Location = New System.Drawing.Point(100, 232)
        Me.qmbTxsit05NotOver14.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver14.MaxLength = 7
        Me.qmbTxsit05NotOver14.MinAmount = 0R
        Me.qmbTxsit05NotOver14.MoneyPrecision = 0
        Me.qmbTxsit05NotOver14.Name = "qmbTxsit05NotOver14"
        Me.qmbTxsit05NotOver14.ScrollBars = False
        Me.qmbTxsit05NotOver14.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver14.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver14.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver14.TabIndex = 36
        Me.qmbTxsit05NotOver14.Text = "0"
        Me.qmbTxsit05NotOver14.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver14.WordWrap = False
        '
        'qmbTxsit05Over14
        '
        Me.qmbTxsit05Over14.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over14.AutoCompleteMode = False
        Me.qmbTxsit05Over14.AutoCompleteSource = False
        Me.qmbTxsit05Over14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over14.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over14.CharacterCasing = False
        Me.qmbTxsit05Over14.DisplayCommas = True
        Me.qmbTxsit05Over14.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over14.Editable = False
        Me.qmbTxsit05Over14.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over14.FormattedValue = "0"
        Me.qmbTxsit05Over14.GridReturnUnformatted = False
        Me.qmbTxsit05Over14.HideSelection = False
        Me.qmbTxsit05Over14.Lines = False
        Me.qmbTxsit05Over14.Location = New System.Drawing.Point(12, 232)
        Me.qmbTxsit05Over14.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over14.MaxLength = 7
        Me.qmbTxsit05Over14.MinAmount = 0R
        Me.qmbTxsit05Over14.MoneyPrecision = 0
        Me.qmbTxsit05Over14.Name = "qmbTxsit05Over14"
        Me.qmbTxsit05Over14.ReadOnly = True
        Me.qmbTxsit05Over14.ScrollBars = False
        Me.qmbTxsit05Over14.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over14.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over14.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over14.TabIndex = 35
        Me.qmbTxsit05Over14.TabStop = False
        Me.qmbTxsit05Over14.Text = "0"
        Me.qmbTxsit05Over14.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over14.WordWrap = False
        '
        'qmbTxsit05TaxBase13
        '
        Me.qmbTxsit05TaxBase13.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase13.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase13.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase13.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase13.CharacterCasing = False
        Me.qmbTxsit05TaxBase13.DisplayCommas = True
        Me.qmbTxsit05TaxBase13.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase13.Editable = True
        Me.qmbTxsit05TaxBase13.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase13.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase13.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase13.HideSelection = False
        Me.qmbTxsit05TaxBase13.Lines = False
        Me.qmbTxsit05TaxBase13.Location = New System.Drawing.Point(401, 206)
        Me.qmbTxsit05TaxBase13.MaxLength = 10
        Me.qmbTxsit05TaxBase13.MinAmount = 0R
        Me.qmbTxsit05TaxBase13.Name = "qmbTxsit05TaxBase13"
        Me.qmbTxsit05TaxBase13.ScrollBars = False
        Me.qmbTxsit05TaxBase13.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase13.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase13.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase13.TabIndex = 34
        Me.qmbTxsit05TaxBase13.Text = "0.00"
        Me.qmbTxsit05TaxBase13.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase13.WordWrap = False
        '
        'qmbTxsit05NotOver13
        '
        Me.qmbTxsit05NotOver13.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver13.AutoCompleteMode = False
        Me.qmbTxsit05NotOver13.AutoCompleteSource = False
        Me.qmbTxsit05NotOver13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver13.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver13.CharacterCasing = False
        Me.qmbTxsit05NotOver13.DisplayCommas = True
        Me.qmbTxsit05NotOver13.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver13.Editable = True
        Me.qmbTxsit05NotOver13.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver13.FormattedValue = "0"
        Me.qmbTxsit05NotOver13.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver13.HideSelection = False
        Me.qmbTxsit05NotOver13.Lines = False
        Me.qmbTxsit05NotOver13.Location = New System.Drawing.Point(100, 206)
        Me.qmbTxsit05NotOver13.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver13.MaxLength = 7
        Me.qmbTxsit05NotOver13.MinAmount = 0R
        Me.qmbTxsit05NotOver13.MoneyPrecision = 0
        Me.qmbTxsit05NotOver13.Name = "qmbTxsit05NotOver13"
        Me.qmbTxsit05NotOver13.ScrollBars = False
        Me.qmbTxsit05NotOver13.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver13.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver13.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver13.TabIndex = 29
        Me.qmbTxsit05NotOver13.Text = "0"
        Me.qmbTxsit05NotOver13.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver13.WordWrap = False
        '
        'qmbTxsit05Over13
        '
        Me.qmbTxsit05Over13.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over13.AutoCompleteMode = False
        Me.qmbTxsit05Over13.AutoCompleteSource = False
        Me.qmbTxsit05Over13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over13.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over13.CharacterCasing = False
        Me.qmbTxsit05Over13.DisplayCommas = True
        Me.qmbTxsit05Over13.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over13.Editable = False
        Me.qmbTxsit05Over13.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over13.FormattedValue = "0"
        Me.qmbTxsit05Over13.GridReturnUnformatted = False
        Me.qmbTxsit05Over13.HideSelection = False
        Me.qmbTxsit05Over13.Lines = False
        Me.qmbTxsit05Over13.Location = New System.Drawing.Point(12, 206)
        Me.qmbTxsit05Over13.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over13.MaxLength = 7
        Me.qmbTxsit05Over13.MinAmount = 0R
        Me.qmbTxsit05Over13.MoneyPrecision = 0
        Me.qmbTxsit05Over13.Name = "qmbTxsit05Over13"
        Me.qmbTxsit05Over13.ReadOnly = True
        Me.qmbTxsit05Over13.ScrollBars = False
        Me.qmbTxsit05Over13.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over13.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over13.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over13.TabIndex = 28
        Me.qmbTxsit05Over13.TabStop = False
        Me.qmbTxsit05Over13.Text = "0"
        Me.qmbTxsit05Over13.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over13.WordWrap = False
        '
        'qmbTxsit05TaxBase12
        '
        Me.qmbTxsit05TaxBase12.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase12.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase12.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase12.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase12.CharacterCasing = False
        Me.qmbTxsit05TaxBase12.DisplayCommas = True
        Me.qmbTxsit05TaxBase12.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase12.Editable = True
        Me.qmbTxsit05TaxBase12.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase12.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase12.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase12.HideSelection = False
        Me.qmbTxsit05TaxBase12.Lines = False
        Me.qmbTxsit05TaxBase12.Location = New System.Drawing.Point(401, 180)
        Me.qmbTxsit05TaxBase12.MaxLength = 10
        Me.qmbTxsit05TaxBase12.MinAmount = 0R
        Me.qmbTxsit05TaxBase12.Name = "qmbTxsit05TaxBase12"
        Me.qmbTxsit05TaxBase12.ScrollBars = False
        Me.qmbTxsit05TaxBase12.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase12.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase12.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase12.TabIndex = 27
        Me.qmbTxsit05TaxBase12.Text = "0.00"
        Me.qmbTxsit05TaxBase12.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase12.WordWrap = False
        '
        'qmbTxsit05NotOver12
        '
        Me.qmbTxsit05NotOver12.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver12.AutoCompleteMode = False
        Me.qmbTxsit05NotOver12.AutoCompleteSource = False
        Me.qmbTxsit05NotOver12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver12.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver12.CharacterCasing = False
        Me.qmbTxsit05NotOver12.DisplayCommas = True
        Me.qmbTxsit05NotOver12.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver12.Editable = True
        Me.qmbTxsit05NotOver12.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver12.FormattedValue = "0"
        Me.qmbTxsit05NotOver12.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver12.HideSelection = False
        Me.qmbTxsit05NotOver12.Lines = False
        Me.qmbTxsit05NotOver12.Location = New System.Drawing.Point(100, 180)
        Me.qmbTxsit05NotOver12.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver12.MaxLength = 7
        Me.qmbTxsit05NotOver12.MinAmount = 0R
        Me.qmbTxsit05NotOver12.MoneyPrecision = 0
        Me.qmbTxsit05NotOver12.Name = "qmbTxsit05NotOver12"
        Me.qmbTxsit05NotOver12.ScrollBars = False
        Me.qmbTxsit05NotOver12.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver12.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver12.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver12.TabIndex = 22
        Me.qmbTxsit05NotOver12.Text = "0"
        Me.qmbTxsit05NotOver12.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver12.WordWrap = False
        '
        'qmbTxsit05Over12
        '
        Me.qmbTxsit05Over12.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over12.AutoCompleteMode = False
        Me.qmbTxsit05Over12.AutoCompleteSource = False
        Me.qmbTxsit05Over12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over12.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over12.CharacterCasing = False
        Me.qmbTxsit05Over12.DisplayCommas = True
        Me.qmbTxsit05Over12.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over12.Editable = False
        Me.qmbTxsit05Over12.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over12.FormattedValue = "0"
        Me.qmbTxsit05Over12.GridReturnUnformatted = False
        Me.qmbTxsit05Over12.HideSelection = False
        Me.qmbTxsit05Over12.Lines = False
        Me.qmbTxsit05Over12.Location = New System.Drawing.Point(12, 180)
        Me.qmbTxsit05Over12.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over12.MaxLength = 7
        Me.qmbTxsit05Over12.MinAmount = 0R
        Me.qmbTxsit05Over12.MoneyPrecision = 0
        Me.qmbTxsit05Over12.Name = "qmbTxsit05Over12"
        Me.qmbTxsit05Over12.ReadOnly = True
        Me.qmbTxsit05Over12.ScrollBars = False
        Me.qmbTxsit05Over12.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over12.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over12.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over12.TabIndex = 21
        Me.qmbTxsit05Over12.TabStop = False
        Me.qmbTxsit05Over12.Text = "0"
        Me.qmbTxsit05Over12.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over12.WordWrap = False
        '
        'qmbTxsit05TaxBase10
        '
        Me.qmbTxsit05TaxBase10.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase10.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase10.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase10.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase10.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase10.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase10.CharacterCasing = False
        Me.qmbTxsit05TaxBase10.DisplayCommas = True
        Me.qmbTxsit05TaxBase10.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase10.Editable = True
        Me.qmbTxsit05TaxBase10.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase10.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase10.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase10.HideSelection = False
        Me.qmbTxsit05TaxBase10.Lines = False
        Me.qmbTxsit05TaxBase10.Location = New System.Drawing.Point(401, 128)
        Me.qmbTxsit05TaxBase10.MaxLength = 10
        Me.qmbTxsit05TaxBase10.MinAmount = 0R
        Me.qmbTxsit05TaxBase10.Name = "qmbTxsit05TaxBase10"
        Me.qmbTxsit05TaxBase10.ScrollBars = False
        Me.qmbTxsit05TaxBase10.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase10.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase10.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase10.TabIndex = 13
        Me.qmbTxsit05TaxBase10.Text = "0.00"
        Me.qmbTxsit05TaxBase10.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase10.WordWrap = False
        '
        'qmbTxsit05TaxBase11
        '
        Me.qmbTxsit05TaxBase11.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase11.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase11.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase11.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase11.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase11.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase11.CharacterCasing = False
        Me.qmbTxsit05TaxBase11.DisplayCommas = True
        Me.qmbTxsit05TaxBase11.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase11.Editable = True
        Me.qmbTxsit05TaxBase11.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase11.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase11.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase11.HideSelection = False
        Me.qmbTxsit05TaxBase11.Lines = False
        Me.qmbTxsit05TaxBase11.Location = New System.Drawing.Point(401, 154)
        Me.qmbTxsit05TaxBase11.MaxLength = 10
        Me.qmbTxsit05TaxBase11.MinAmount = 0R
        Me.qmbTxsit05TaxBase11.Name = "qmbTxsit05TaxBase11"
        Me.qmbTxsit05TaxBase11.ScrollBars = False
        Me.qmbTxsit05TaxBase11.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase11.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase11.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase11.TabIndex = 20
        Me.qmbTxsit05TaxBase11.Text = "0.00"
        Me.qmbTxsit05TaxBase11.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase11.WordWrap = False
        '
        'qmbTxsit05NotOver11
        '
        Me.qmbTxsit05NotOver11.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver11.AutoCompleteMode = False
        Me.qmbTxsit05NotOver11.AutoCompleteSource = False
        Me.qmbTxsit05NotOver11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver11.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver11.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver11.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver11.CharacterCasing = False
        Me.qmbTxsit05NotOver11.DisplayCommas = True
        Me.qmbTxsit05NotOver11.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver11.Editable = True
        Me.qmbTxsit05NotOver11.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver11.FormattedValue = "0"
        Me.qmbTxsit05NotOver11.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver11.HideSelection = False
        Me.qmbTxsit05NotOver11.Lines = False
        Me.qmbTxsit05NotOver11.Location = New System.Drawing.Point(100, 154)
        Me.qmbTxsit05NotOver11.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver11.MaxLength = 7
        Me.qmbTxsit05NotOver11.MinAmount = 0R
        Me.qmbTxsit05NotOver11.MoneyPrecision = 0
        Me.qmbTxsit05NotOver11.Name = "qmbTxsit05NotOver11"
        Me.qmbTxsit05NotOver11.ScrollBars = False
        Me.qmbTxsit05NotOver11.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver11.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver11.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver11.TabIndex = 15
        Me.qmbTxsit05NotOver11.Text = "0"
        Me.qmbTxsit05NotOver11.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver11.WordWrap = False
        '
        'qmbTxsit05Over11
        '
        Me.qmbTxsit05Over11.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over11.AutoCompleteMode = False
        Me.qmbTxsit05Over11.AutoCompleteSource = False
        Me.qmbTxsit05Over11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over11.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over11.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over11.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over11.CharacterCasing = False
        Me.qmbTxsit05Over11.DisplayCommas = True
        Me.qmbTxsit05Over11.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over11.Editable = False
        Me.qmbTxsit05Over11.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over11.FormattedValue = "0"
        Me.qmbTxsit05Over11.GridReturnUnformatted = False
        Me.qmbTxsit05Over11.HideSelection = False
        Me.qmbTxsit05Over11.Lines = False
        Me.qmbTxsit05Over11.Location = New System.Drawing.Point(12, 154)
        Me.qmbTxsit05Over11.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over11.MaxLength = 7
        Me.qmbTxsit05Over11.MinAmount = 0R
        Me.qmbTxsit05Over11.MoneyPrecision = 0
        Me.qmbTxsit05Over11.Name = "qmbTxsit05Over11"
        Me.qmbTxsit05Over11.ReadOnly = True
        Me.qmbTxsit05Over11.ScrollBars = False
        Me.qmbTxsit05Over11.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over11.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over11.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over11.TabIndex = 14
        Me.qmbTxsit05Over11.TabStop = False
        Me.qmbTxsit05Over11.Text = "0"
        Me.qmbTxsit05Over11.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over11.WordWrap = False
        '
        'qmbTxsit05NotOver10
        '
        Me.qmbTxsit05NotOver10.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver10.AutoCompleteMode = False
        Me.qmbTxsit05NotOver10.AutoCompleteSource = False
        Me.qmbTxsit05NotOver10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver10.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver10.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver10.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver10.CharacterCasing = False
        Me.qmbTxsit05NotOver10.DisplayCommas = True
        Me.qmbTxsit05NotOver10.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver10.Editable = True
        Me.qmbTxsit05NotOver10.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver10.FormattedValue = "0"
        Me.qmbTxsit05NotOver10.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver10.HideSelection = False
        Me.qmbTxsit05NotOver10.Lines = False
        Me.qmbTxsit05NotOver10.Location = New System.Drawing.Point(100, 128)
        Me.qmbTxsit05NotOver10.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver10.MaxLength = 7
        Me.qmbTxsit05NotOver10.MinAmount = 0R
        Me.qmbTxsit05NotOver10.MoneyPrecision = 0
        Me.qmbTxsit05NotOver10.Name = "qmbTxsit05NotOver10"
        Me.qmbTxsit05NotOver10.ScrollBars = False
        Me.qmbTxsit05NotOver10.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver10.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver10.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver10.TabIndex = 8
        Me.qmbTxsit05NotOver10.Text = "0"
        Me.qmbTxsit05NotOver10.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver10.WordWrap = False
        '
        'qmbTxsit05Over10
        '
        Me.qmbTxsit05Over10.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over10.AutoCompleteMode = False
        Me.qmbTxsit05Over10.AutoCompleteSource = False
        Me.qmbTxsit05Over10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over10.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over10.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over10.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over10.CharacterCasing = False
        Me.qmbTxsit05Over10.DisplayCommas = True
        Me.qmbTxsit05Over10.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over10.Editable = False
        Me.qmbTxsit05Over10.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over10.FormattedValue = "0"
        Me.qmbTxsit05Over10.GridReturnUnformatted = False
        Me.qmbTxsit05Over10.HideSelection = False
        Me.qmbTxsit05Over10.Lines = False
        Me.qmbTxsit05Over10.Location = New System.Drawing.Point(12, 128)
        Me.qmbTxsit05Over10.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over10.MaxLength = 7
        Me.qmbTxsit05Over10.MinAmount = 0R
        Me.qmbTxsit05Over10.MoneyPrecision = 0
        Me.qmbTxsit05Over10.Name = "qmbTxsit05Over10"
        Me.qmbTxsit05Over10.ReadOnly = True
        Me.qmbTxsit05Over10.ScrollBars = False
        Me.qmbTxsit05Over10.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over10.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over10.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over10.TabIndex = 7
        Me.qmbTxsit05Over10.TabStop = False
        Me.qmbTxsit05Over10.Text = "0"
        Me.qmbTxsit05Over10.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over10.WordWrap = False
        '
        'TeltanorLabel130
        '
        Me.TeltanorLabel130.AutoSize = True
        Me.TeltanorLabel130.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel130.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel130.BorderWidth = 1.3!
        Me.TeltanorLabel130.Location = New System.Drawing.Point(12, 76)
        Me.TeltanorLabel130.Name = "TeltanorLabel130"
        Me.TeltanorLabel130.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel130.Size = New System.Drawing.Size(60, 26)
        Me.TeltanorLabel130.TabIndex = 0
        Me.TeltanorLabel130.Text = "If taxable" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "income is..."
        Me.TeltanorLabel130.WillDrawBorder = True
        '
        'TeltanorLabel84
        '
        Me.TeltanorLabel84.AutoSize = True
        Me.TeltanorLabel84.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel84.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel84.BorderWidth = 1.3!
        Me.TeltanorLabel84.Location = New System.Drawing.Point(12, 26)
        Me.TeltanorLabel84.Name = "TeltanorLabel84"
        Me.TeltanorLabel84.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel84.Size = New System.Drawing.Size(97, 13)
        Me.TeltanorLabel84.TabIndex = 77
        Me.TeltanorLabel84.Text = "MARRIED persons"
        Me.TeltanorLabel84.WillDrawBorder = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(570, 406)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Method B Head of Household"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05Over20)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05Over21)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05Over22)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05Over23)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05Over24)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05Over25)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05Over26)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05Over27)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05Over28)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05Over29)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05NotOver20)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05NotOver21)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05NotOver22)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05NotOver23)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05NotOver24)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05NotOver25)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05NotOver26)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05NotOver27)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05NotOver28)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05NotOver29)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxPct20)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxPct21)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxPct22)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxPct23)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxPct24)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxPct25)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxPct26)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxPct27)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxPct28)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxPct29)
        Me.GroupBox5.Controls.Add(Me.qlTxsit05Over20)
        Me.GroupBox5.Controls.Add(Me.qlTxsit05Over21)
        Me.GroupBox5.Controls.Add(Me.qlTxsit05Over22)
        Me.GroupBox5.Controls.Add(Me.qlTxsit05Over23)
        Me.GroupBox5.Controls.Add(Me.qlTxsit05Over24)
        Me.GroupBox5.Controls.Add(Me.qlTxsit05Over25)
        Me.GroupBox5.Controls.Add(Me.qlTxsit05Over26)
        Me.GroupBox5.Controls.Add(Me.qlTxsit05Over27)
        Me.GroupBox5.Controls.Add(Me.qlTxsit05Over28)
        Me.GroupBox5.Controls.Add(Me.qlTxsit05Over29)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxBase20)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxBase21)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxBase22)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxBase23)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxBase24)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxBase25)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxBase26)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxBase27)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxBase28)
        Me.GroupBox5.Controls.Add(Me.qmbTxsit05TaxBase29)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel111)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel112)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel113)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel114)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel115)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel116)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel117)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel118)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel119)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel120)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel121)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel122)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel123)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel23)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel124)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel125)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel126)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel127)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel128)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel129)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel131)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel132)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel133)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel22)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel134)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel135)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel136)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel137)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(564, 400)
        Me.GroupBox5.TabIndex = 49
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Method B---Exact Calculation Method (Annual Payroll Period)"
        '
        'qmbTxsit05Over20
        '
        Me.qmbTxsit05Over20.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over20.AutoCompleteMode = False
        Me.qmbTxsit05Over20.AutoCompleteSource = False
        Me.qmbTxsit05Over20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over20.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over20.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over20.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over20.CharacterCasing = False
        Me.qmbTxsit05Over20.DisplayCommas = True
        Me.qmbTxsit05Over20.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over20.Editable = False
        Me.qmbTxsit05Over20.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over20.FormattedValue = "0"
        Me.qmbTxsit05Over20.GridReturnUnformatted = False
        Me.qmbTxsit05Over20.HideSelection = False
        Me.qmbTxsit05Over20.Lines = False
        Me.qmbTxsit05Over20.Location = New System.Drawing.Point(12, 128)
        Me.qmbTxsit05Over20.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over20.MaxLength = 7
        Me.qmbTxsit05Over20.MinAmount = 0R
        Me.qmbTxsit05Over20.MoneyPrecision = 0
        Me.qmbTxsit05Over20.Name = "qmbTxsit05Over20"
        Me.qmbTxsit05Over20.ReadOnly = True
        Me.qmbTxsit05Over20.ScrollBars = False
        Me.qmbTxsit05Over20.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over20.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over20.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over20.TabIndex = 7
        Me.qmbTxsit05Over20.TabStop = False
        Me.qmbTxsit05Over20.Text = "0"
        Me.qmbTxsit05Over20.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over20.WordWrap = False
        '
        'qmbTxsit05Over21
        '
        Me.qmbTxsit05Over21.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over21.AutoCompleteMode = False
        Me.qmbTxsit05Over21.AutoCompleteSource = False
        Me.qmbTxsit05Over21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over21.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over21.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over21.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over21.CharacterCasing = False
        Me.qmbTxsit05Over21.DisplayCommas = True
        Me.qmbTxsit05Over21.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over21.Editable = False
        Me.qmbTxsit05Over21.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over21.FormattedValue = "0"
        Me.qmbTxsit05Over21.GridReturnUnformatted = False
        Me.qmbTxsit05Over21.HideSelection = False
        Me.qmbTxsit05Over21.Lines = False
        Me.qmbTxsit05Over21.Location = New System.Drawing.Point(12, 154)
        Me.qmbTxsit05Over21.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over21.MaxLength = 7
        Me.qmbTxsit05Over21.MinAmount = 0R
        Me.qmbTxsit05Over21.MoneyPrecision = 0
        Me.qmbTxsit05Over21.Name = "qmbTxsit05Over21"
        Me.qmbTxsit05Over21.ReadOnly = True
        Me.qmbTxsit05Over21.ScrollBars = False
        Me.qmbTxsit05Over21.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over21.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over21.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over21.TabIndex = 14
        Me.qmbTxsit05Over21.TabStop = False
        Me.qmbTxsit05Over21.Text = "0"
        Me.qmbTxsit05Over21.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over21.WordWrap = False
        '
        'qmbTxsit05Over22
        '
        Me.qmbTxsit05Over22.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over22.AutoCompleteMode = False
        Me.qmbTxsit05Over22.AutoCompleteSource = False
        Me.qmbTxsit05Over22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over22.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over22.CharacterCasing = False
        Me.qmbTxsit05Over22.DisplayCommas = True
        Me.qmbTxsit05Over22.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over22.Editable = False
        Me.qmbTxsit05Over22.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over22.FormattedValue = "0"
        Me.qmbTxsit05Over22.GridReturnUnformatted = False
        Me.qmbTxsit05Over22.HideSelection = False
        Me.qmbTxsit05Over22.Lines = False
        Me.qmbTxsit05Over22.Location = New System.Drawing.Point(12, 180)
        Me.qmbTxsit05Over22.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over22.MaxLength = 7
        Me.qmbTxsit05Over22.MinAmount = 0R
        Me.qmbTxsit05Over22.MoneyPrecision = 0
        Me.qmbTxsit05Over22.Name = "qmbTxsit05Over22"
        Me.qmbTxsit05Over22.ReadOnly = True
        Me.qmbTxsit05Over22.ScrollBars = False
        Me.qmbTxsit05Over22.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over22.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over22.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over22.TabIndex = 21
        Me.qmbTxsit05Over22.TabStop = False
        Me.qmbTxsit05Over22.Text = "0"
        Me.qmbTxsit05Over22.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over22.WordWrap = False
        '
        'qmbTxsit05Over23
        '
        Me.qmbTxsit05Over23.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over23.AutoCompleteMode = False
        Me.qmbTxsit05Over23.AutoCompleteSource = False
        Me.qmbTxsit05Over23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over23.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over23.CharacterCasing = False
        Me.qmbTxsit05Over23.DisplayCommas = True
        Me.qmbTxsit05Over23.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over23.Editable = False
        Me.qmbTxsit05Over23.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over23.FormattedValue = "0"
        Me.qmbTxsit05Over23.GridReturnUnformatted = False
        Me.qmbTxsit05Over23.HideSelection = False
        Me.qmbTxsit05Over23.Lines = False
        Me.qmbTxsit05Over23.Location = New System.Drawing.Point(12, 206)
        Me.qmbTxsit05Over23.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over23.MaxLength = 7
        Me.qmbTxsit05Over23.MinAmount = 0R
        Me.qmbTxsit05Over23.MoneyPrecision = 0
        Me.qmbTxsit05Over23.Name = "qmbTxsit05Over23"
        Me.qmbTxsit05Over23.ReadOnly = True
        Me.qmbTxsit05Over23.ScrollBars = False
        Me.qmbTxsit05Over23.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over23.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over23.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over23.TabIndex = 28
        Me.qmbTxsit05Over23.TabStop = False
        Me.qmbTxsit05Over23.Text = "0"
        Me.qmbTxsit05Over23.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over23.WordWrap = False
        '
        'qmbTxsit05Over24
        '
        Me.qmbTxsit05Over24.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over24.AutoCompleteMode = False
        Me.qmbTxsit05Over24.AutoCompleteSource = False
        Me.qmbTxsit05Over24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over24.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over24.CharacterCasing = False
        Me.qmbTxsit05Over24.DisplayCommas = True
        Me.qmbTxsit05Over24.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over24.Editable = False
        Me.qmbTxsit05Over24.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over24.FormattedValue = "0"
        Me.qmbTxsit05Over24.GridReturnUnformatted = False
        Me.qmbTxsit05Over24.HideSelection = False
        Me.qmbTxsit05Over24.Lines = False
        Me.qmbTxsit05Over24.Location = New System.Drawing.Point(12, 232)
        Me.qmbTxsit05Over24.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over24.MaxLength = 7
        Me.qmbTxsit05Over24.MinAmount = 0R
        Me.qmbTxsit05Over24.MoneyPrecision = 0
        Me.qmbTxsit05Over24.Name = "qmbTxsit05Over24"
        Me.qmbTxsit05Over24.ReadOnly = True
        Me.qmbTxsit05Over24.ScrollBars = False
        Me.qmbTxsit05Over24.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over24.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over24.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over24.TabIndex = 35
        Me.qmbTxsit05Over24.TabStop = False
        Me.qmbTxsit05Over24.Text = "0"
        Me.qmbTxsit05Over24.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over24.WordWrap = False
        '
        'qmbTxsit05Over25
        '
        Me.qmbTxsit05Over25.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over25.AutoCompleteMode = False
        Me.qmbTxsit05Over25.AutoCompleteSource = False
        Me.qmbTxsit05Over25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over25.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over25.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over25.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over25.CharacterCasing = False
        Me.qmbTxsit05Over25.DisplayCommas = True
        Me.qmbTxsit05Over25.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over25.Editable = False
        Me.qmbTxsit05Over25.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over25.FormattedValue = "0"
        Me.qmbTxsit05Over25.GridReturnUnformatted = False
        Me.qmbTxsit05Over25.HideSelection = False
        Me.qmbTxsit05Over25.Lines = False
        Me.qmbTxsit05Over25.Location = New System.Drawing.Point(12, 258)
        Me.qmbTxsit05Over25.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over25.MaxLength = 7
        Me.qmbTxsit05Over25.MinAmount = 0R
        Me.qmbTxsit05Over25.MoneyPrecision = 0
    End Sub
End Class
