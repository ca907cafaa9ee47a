Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart16()
        '
        'qmb20WCOver29
        '
        Me.qmb20WCOver29.UnformattedValue = "0000000000"
        Me.qmb20WCOver29.WordWrap = False
        '
        'qmb20WCTaxBase28
        '
        Me.qmb20WCTaxBase28.AutoCompleteCustomSource = False
        Me.qmb20WCTaxBase28.AutoCompleteMode = False
        Me.qmb20WCTaxBase28.AutoCompleteSource = False
        Me.qmb20WCTaxBase28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase28.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase28.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxBase28.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxBase28.CharacterCasing = False
        Me.qmb20WCTaxBase28.DisplayCommas = True
        Me.qmb20WCTaxBase28.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxBase28.Editable = True
        Me.qmb20WCTaxBase28.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCTaxBase28.FormattedValue = "0.00"
        Me.qmb20WCTaxBase28.GridReturnUnformatted = False
        Me.qmb20WCTaxBase28.HideSelection = False
        Me.qmb20WCTaxBase28.Lines = False
        Me.qmb20WCTaxBase28.Location = New System.Drawing.Point(217, 310)
        Me.qmb20WCTaxBase28.MaxLength = 10
        Me.qmb20WCTaxBase28.MinAmount = 0.0R
        Me.qmb20WCTaxBase28.Name = "qmb20WCTaxBase28"
        Me.qmb20WCTaxBase28.ScrollBars = False
        Me.qmb20WCTaxBase28.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCTaxBase28.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxBase28.StripTabsFromClipboardText = True
        Me.qmb20WCTaxBase28.TabIndex = 30
        Me.qmb20WCTaxBase28.Text = "0.00"
        Me.qmb20WCTaxBase28.UnformattedValue = "0000000000"
        Me.qmb20WCTaxBase28.WordWrap = False
        '
        'qmb20WCNotOver28
        '
        Me.qmb20WCNotOver28.AutoCompleteCustomSource = False
        Me.qmb20WCNotOver28.AutoCompleteMode = False
        Me.qmb20WCNotOver28.AutoCompleteSource = False
        Me.qmb20WCNotOver28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver28.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver28.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCNotOver28.ChangeBackColorOnFocus = True
        Me.qmb20WCNotOver28.CharacterCasing = False
        Me.qmb20WCNotOver28.DisplayCommas = True
        Me.qmb20WCNotOver28.DisplayZeroWhenEmpty = True
        Me.qmb20WCNotOver28.Editable = True
        Me.qmb20WCNotOver28.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCNotOver28.FormattedValue = "0"
        Me.qmb20WCNotOver28.GridReturnUnformatted = False
        Me.qmb20WCNotOver28.HideSelection = False
        Me.qmb20WCNotOver28.Lines = False
        Me.qmb20WCNotOver28.Location = New System.Drawing.Point(117, 310)
        Me.qmb20WCNotOver28.MaxAmount = 999999.0R
        Me.qmb20WCNotOver28.MaxLength = 7
        Me.qmb20WCNotOver28.MinAmount = 0.0R
        Me.qmb20WCNotOver28.MoneyPrecision = 0
        Me.qmb20WCNotOver28.Name = "qmb20WCNotOver28"
        Me.qmb20WCNotOver28.ScrollBars = False
        Me.qmb20WCNotOver28.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCNotOver28.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCNotOver28.StripTabsFromClipboardText = True
        Me.qmb20WCNotOver28.TabIndex = 29
        Me.qmb20WCNotOver28.Text = "0"
        Me.qmb20WCNotOver28.UnformattedValue = "0000000000"
        Me.qmb20WCNotOver28.WordWrap = False
        '
        'qmb20WCOver28
        '
        Me.qmb20WCOver28.AutoCompleteCustomSource = False
        Me.qmb20WCOver28.AutoCompleteMode = False
        Me.qmb20WCOver28.AutoCompleteSource = False
        Me.qmb20WCOver28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver28.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCOver28.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver28.ChangeBackColorOnFocus = True
        Me.qmb20WCOver28.CharacterCasing = False
        Me.qmb20WCOver28.DisplayCommas = True
        Me.qmb20WCOver28.DisplayZeroWhenEmpty = True
        Me.qmb20WCOver28.Editable = False
        Me.qmb20WCOver28.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCOver28.FormattedValue = "0"
        Me.qmb20WCOver28.GridReturnUnformatted = False
        Me.qmb20WCOver28.HideSelection = False
        Me.qmb20WCOver28.Lines = False
        Me.qmb20WCOver28.Location = New System.Drawing.Point(23, 310)
        Me.qmb20WCOver28.MaxAmount = 999999.0R
        Me.qmb20WCOver28.MaxLength = 7
        Me.qmb20WCOver28.MinAmount = 0.0R
        Me.qmb20WCOver28.MoneyPrecision = 0
        Me.qmb20WCOver28.Name = "qmb20WCOver28"
        Me.qmb20WCOver28.ReadOnly = True
        Me.qmb20WCOver28.ScrollBars = False
        Me.qmb20WCOver28.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCOver28.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCOver28.StripTabsFromClipboardText = True
        Me.qmb20WCOver28.TabIndex = 28
        Me.qmb20WCOver28.TabStop = False
        Me.qmb20WCOver28.Text = "0"
        Me.qmb20WCOver28.UnformattedValue = "0000000000"
        Me.qmb20WCOver28.WordWrap = False
        '
        'qmb20WCTaxBase27
        '
        Me.qmb20WCTaxBase27.AutoCompleteCustomSource = False
        Me.qmb20WCTaxBase27.AutoCompleteMode = False
        Me.qmb20WCTaxBase27.AutoCompleteSource = False
        Me.qmb20WCTaxBase27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase27.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase27.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxBase27.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxBase27.CharacterCasing = False
        Me.qmb20WCTaxBase27.DisplayCommas = True
        Me.qmb20WCTaxBase27.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxBase27.Editable = True
        Me.qmb20WCTaxBase27.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCTaxBase27.FormattedValue = "0.00"
        Me.qmb20WCTaxBase27.GridReturnUnformatted = False
        Me.qmb20WCTaxBase27.HideSelection = False
        Me.qmb20WCTaxBase27.Lines = False
        Me.qmb20WCTaxBase27.Location = New System.Drawing.Point(217, 284)
        Me.qmb20WCTaxBase27.MaxLength = 10
        Me.qmb20WCTaxBase27.MinAmount = 0.0R
        Me.qmb20WCTaxBase27.Name = "qmb20WCTaxBase27"
        Me.qmb20WCTaxBase27.ScrollBars = False
        Me.qmb20WCTaxBase27.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCTaxBase27.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxBase27.StripTabsFromClipboardText = True
        Me.qmb20WCTaxBase27.TabIndex = 26
        Me.qmb20WCTaxBase27.Text = "0.00"
        Me.qmb20WCTaxBase27.UnformattedValue = "0000000000"
        Me.qmb20WCTaxBase27.WordWrap = False
        '
        'qmb20WCNotOver27
        '
        Me.qmb20WCNotOver27.AutoCompleteCustomSource = False
        Me.qmb20WCNotOver27.AutoCompleteMode = False
        Me.qmb20WCNotOver27.AutoCompleteSource = False
        Me.qmb20WCNotOver27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver27.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver27.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCNotOver27.ChangeBackColorOnFocus = True
        Me.qmb20WCNotOver27.CharacterCasing = False
        Me.qmb20WCNotOver27.DisplayCommas = True
        Me.qmb20WCNotOver27.DisplayZeroWhenEmpty = True
        Me.qmb20WCNotOver27.Editable = True
        Me.qmb20WCNotOver27.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCNotOver27.FormattedValue = "0"
        Me.qmb20WCNotOver27.GridReturnUnformatted = False
        Me.qmb20WCNotOver27.HideSelection = False
        Me.qmb20WCNotOver27.Lines = False
        Me.qmb20WCNotOver27.Location = New System.Drawing.Point(117, 284)
        Me.qmb20WCNotOver27.MaxAmount = 999999.0R
        Me.qmb20WCNotOver27.MaxLength = 7
        Me.qmb20WCNotOver27.MinAmount = 0.0R
        Me.qmb20WCNotOver27.MoneyPrecision = 0
        Me.qmb20WCNotOver27.Name = "qmb20WCNotOver27"
        Me.qmb20WCNotOver27.ScrollBars = False
        Me.qmb20WCNotOver27.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCNotOver27.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCNotOver27.StripTabsFromClipboardText = True
        Me.qmb20WCNotOver27.TabIndex = 25
        Me.qmb20WCNotOver27.Text = "0"
        Me.qmb20WCNotOver27.UnformattedValue = "0000000000"
        Me.qmb20WCNotOver27.WordWrap = False
        '
        'qmb20WCOver27
        '
        Me.qmb20WCOver27.AutoCompleteCustomSource = False
        Me.qmb20WCOver27.AutoCompleteMode = False
        Me.qmb20WCOver27.AutoCompleteSource = False
        Me.qmb20WCOver27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver27.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCOver27.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver27.ChangeBackColorOnFocus = True
        Me.qmb20WCOver27.CharacterCasing = False
        Me.qmb20WCOver27.DisplayCommas = True
        Me.qmb20WCOver27.DisplayZeroWhenEmpty = True
        Me.qmb20WCOver27.Editable = False
        Me.qmb20WCOver27.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCOver27.FormattedValue = "0"
        Me.qmb20WCOver27.GridReturnUnformatted = False
        Me.qmb20WCOver27.HideSelection = False
        Me.qmb20WCOver27.Lines = False
        Me.qmb20WCOver27.Location = New System.Drawing.Point(23, 284)
        Me.qmb20WCOver27.MaxAmount = 999999.0R
        Me.qmb20WCOver27.MaxLength = 7
        Me.qmb20WCOver27.MinAmount = 0.0R
        Me.qmb20WCOver27.MoneyPrecision = 0
        Me.qmb20WCOver27.Name = "qmb20WCOver27"
        Me.qmb20WCOver27.ReadOnly = True
        Me.qmb20WCOver27.ScrollBars = False
        Me.qmb20WCOver27.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCOver27.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCOver27.StripTabsFromClipboardText = True
        Me.qmb20WCOver27.TabIndex = 24
        Me.qmb20WCOver27.TabStop = False
        Me.qmb20WCOver27.Text = "0"
        Me.qmb20WCOver27.UnformattedValue = "0000000000"
        Me.qmb20WCOver27.WordWrap = False
        '
        'qmb20WCTaxBase26
        '
        Me.qmb20WCTaxBase26.AutoCompleteCustomSource = False
        Me.qmb20WCTaxBase26.AutoCompleteMode = False
        Me.qmb20WCTaxBase26.AutoCompleteSource = False
        Me.qmb20WCTaxBase26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase26.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase26.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxBase26.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxBase26.CharacterCasing = False
        Me.qmb20WCTaxBase26.DisplayCommas = True
        Me.qmb20WCTaxBase26.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxBase26.Editable = True
        Me.qmb20WCTaxBase26.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCTaxBase26.FormattedValue = "0.00"
        Me.qmb20WCTaxBase26.GridReturnUnformatted = False
        Me.qmb20WCTaxBase26.HideSelection = False
        Me.qmb20WCTaxBase26.Lines = False
        Me.qmb20WCTaxBase26.Location = New System.Drawing.Point(217, 258)
        Me.qmb20WCTaxBase26.MaxLength = 10
        Me.qmb20WCTaxBase26.MinAmount = 0.0R
        Me.qmb20WCTaxBase26.Name = "qmb20WCTaxBase26"
        Me.qmb20WCTaxBase26.ScrollBars = False
        Me.qmb20WCTaxBase26.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCTaxBase26.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxBase26.StripTabsFromClipboardText = True
        Me.qmb20WCTaxBase26.TabIndex = 22
        Me.qmb20WCTaxBase26.Text = "0.00"
        Me.qmb20WCTaxBase26.UnformattedValue = "0000000000"
        Me.qmb20WCTaxBase26.WordWrap = False
        '
        'qmb20WCNotOver26
        '
        Me.qmb20WCNotOver26.AutoCompleteCustomSource = False
        Me.qmb20WCNotOver26.AutoCompleteMode = False
        Me.qmb20WCNotOver26.AutoCompleteSource = False
        Me.qmb20WCNotOver26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver26.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver26.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCNotOver26.ChangeBackColorOnFocus = True
        Me.qmb20WCNotOver26.CharacterCasing = False
        Me.qmb20WCNotOver26.DisplayCommas = True
        Me.qmb20WCNotOver26.DisplayZeroWhenEmpty = True
        Me.qmb20WCNotOver26.Editable = True
        Me.qmb20WCNotOver26.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCNotOver26.FormattedValue = "0"
        Me.qmb20WCNotOver26.GridReturnUnformatted = False
        Me.qmb20WCNotOver26.HideSelection = False
        Me.qmb20WCNotOver26.Lines = False
        Me.qmb20WCNotOver26.Location = New System.Drawing.Point(117, 258)
        Me.qmb20WCNotOver26.MaxAmount = 999999.0R
        Me.qmb20WCNotOver26.MaxLength = 7
        Me.qmb20WCNotOver26.MinAmount = 0.0R
        Me.qmb20WCNotOver26.MoneyPrecision = 0
        Me.qmb20WCNotOver26.Name = "qmb20WCNotOver26"
        Me.qmb20WCNotOver26.ScrollBars = False
        Me.qmb20WCNotOver26.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCNotOver26.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCNotOver26.StripTabsFromClipboardText = True
        Me.qmb20WCNotOver26.TabIndex = 21
        Me.qmb20WCNotOver26.Text = "0"
        Me.qmb20WCNotOver26.UnformattedValue = "0000000000"
        Me.qmb20WCNotOver26.WordWrap = False
        '
        'qmb20WCOver26
        '
        Me.qmb20WCOver26.AutoCompleteCustomSource = False
        Me.qmb20WCOver26.AutoCompleteMode = False
        Me.qmb20WCOver26.AutoCompleteSource = False
        Me.qmb20WCOver26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver26.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCOver26.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver26.ChangeBackColorOnFocus = True
        Me.qmb20WCOver26.CharacterCasing = False
        Me.qmb20WCOver26.DisplayCommas = True
        Me.qmb20WCOver26.DisplayZeroWhenEmpty = True
        Me.qmb20WCOver26.Editable = False
        Me.qmb20WCOver26.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCOver26.FormattedValue = "0"
        Me.qmb20WCOver26.GridReturnUnformatted = False
        Me.qmb20WCOver26.HideSelection = False
        Me.qmb20WCOver26.Lines = False
        Me.qmb20WCOver26.Location = New System.Drawing.Point(23, 258)
        Me.qmb20WCOver26.MaxAmount = 999999.0R
        Me.qmb20WCOver26.MaxLength = 7
        Me.qmb20WCOver26.MinAmount = 0.0R
        Me.qmb20WCOver26.MoneyPrecision = 0
        Me.qmb20WCOver26.Name = "qmb20WCOver26"
        Me.qmb20WCOver26.ReadOnly = True
        Me.qmb20WCOver26.ScrollBars = False
        Me.qmb20WCOver26.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCOver26.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCOver26.StripTabsFromClipboardText = True
        Me.qmb20WCOver26.TabIndex = 20
        Me.qmb20WCOver26.TabStop = False
        Me.qmb20WCOver26.Text = "0"
        Me.qmb20WCOver26.UnformattedValue = "0000000000"
        Me.qmb20WCOver26.WordWrap = False
        '
        'qmb20WCTaxBase25
        '
        Me.qmb20WCTaxBase25.AutoCompleteCustomSource = False
        Me.qmb20WCTaxBase25.AutoCompleteMode = False
        Me.qmb20WCTaxBase25.AutoCompleteSource = False
        Me.qmb20WCTaxBase25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase25.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase25.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxBase25.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxBase25.CharacterCasing = False
        Me.qmb20WCTaxBase25.DisplayCommas = True
        Me.qmb20WCTaxBase25.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxBase25.Editable = True
        Me.qmb20WCTaxBase25.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCTaxBase25.FormattedValue = "0.00"
        Me.qmb20WCTaxBase25.GridReturnUnformatted = False
        Me.qmb20WCTaxBase25.HideSelection = False
        Me.qmb20WCTaxBase25.Lines = False
        Me.qmb20WCTaxBase25.Location = New System.Drawing.Point(217, 232)
        Me.qmb20WCTaxBase25.MaxLength = 10
        Me.qmb20WCTaxBase25.MinAmount = 0.0R
        Me.qmb20WCTaxBase25.Name = "qmb20WCTaxBase25"
        Me.qmb20WCTaxBase25.ScrollBars = False
        Me.qmb20WCTaxBase25.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCTaxBase25.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxBase25.StripTabsFromClipboardText = True
        Me.qmb20WCTaxBase25.TabIndex = 18
        Me.qmb20WCTaxBase25.Text = "0.00"
        Me.qmb20WCTaxBase25.UnformattedValue = "0000000000"
        Me.qmb20WCTaxBase25.WordWrap = False
        '
        'qmb20WCNotOver25
        '
        Me.qmb20WCNotOver25.AutoCompleteCustomSource = False
        Me.qmb20WCNotOver25.AutoCompleteMode = False
        Me.qmb20WCNotOver25.AutoCompleteSource = False
        Me.qmb20WCNotOver25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver25.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver25.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCNotOver25.ChangeBackColorOnFocus = True
        Me.qmb20WCNotOver25.CharacterCasing = False
        Me.qmb20WCNotOver25.DisplayCommas = True
        Me.qmb20WCNotOver25.DisplayZeroWhenEmpty = True
        Me.qmb20WCNotOver25.Editable = True
        Me.qmb20WCNotOver25.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCNotOver25.FormattedValue = "0"
        Me.qmb20WCNotOver25.GridReturnUnformatted = False
        Me.qmb20WCNotOver25.HideSelection = False
        Me.qmb20WCNotOver25.Lines = False
        Me.qmb20WCNotOver25.Location = New System.Drawing.Point(117, 232)
        Me.qmb20WCNotOver25.MaxAmount = 999999.0R
        Me.qmb20WCNotOver25.MaxLength = 7
        Me.qmb20WCNotOver25.MinAmount = 0.0R
        Me.qmb20WCNotOver25.MoneyPrecision = 0
        Me.qmb20WCNotOver25.Name = "qmb20WCNotOver25"
        Me.qmb20WCNotOver25.ScrollBars = False
        Me.qmb20WCNotOver25.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCNotOver25.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCNotOver25.StripTabsFromClipboardText = True
        Me.qmb20WCNotOver25.TabIndex = 17
        Me.qmb20WCNotOver25.Text = "0"
        Me.qmb20WCNotOver25.UnformattedValue = "0000000000"
        Me.qmb20WCNotOver25.WordWrap = False
        '
        'qmb20WCOver25
        '
        Me.qmb20WCOver25.AutoCompleteCustomSource = False
        Me.qmb20WCOver25.AutoCompleteMode = False
        Me.qmb20WCOver25.AutoCompleteSource = False
        Me.qmb20WCOver25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver25.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCOver25.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver25.ChangeBackColorOnFocus = True
        Me.qmb20WCOver25.CharacterCasing = False
        Me.qmb20WCOver25.DisplayCommas = True
        Me.qmb20WCOver25.DisplayZeroWhenEmpty = True
        Me.qmb20WCOver25.Editable = False
        Me.qmb20WCOver25.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCOver25.FormattedValue = "0"
        Me.qmb20WCOver25.GridReturnUnformatted = False
        Me.qmb20WCOver25.HideSelection = False
        Me.qmb20WCOver25.Lines = False
        Me.qmb20WCOver25.Location = New System.Drawing.Point(23, 232)
        Me.qmb20WCOver25.MaxAmount = 999999.0R
        Me.qmb20WCOver25.MaxLength = 7
        Me.qmb20WCOver25.MinAmount = 0.0R
        Me.qmb20WCOver25.MoneyPrecision = 0
        Me.qmb20WCOver25.Name = "qmb20WCOver25"
        Me.qmb20WCOver25.ReadOnly = True
        Me.qmb20WCOver25.ScrollBars = False
        Me.qmb20WCOver25.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCOver25.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCOver25.StripTabsFromClipboardText = True
        Me.qmb20WCOver25.TabIndex = 16
        Me.qmb20WCOver25.TabStop = False
        Me.qmb20WCOver25.Text = "0"
        Me.qmb20WCOver25.UnformattedValue = "0000000000"
        Me.qmb20WCOver25.WordWrap = False
        '
        'qmb20WCTaxBase24
        '
        Me.qmb20WCTaxBase24.AutoCompleteCustomSource = False
        Me.qmb20WCTaxBase24.AutoCompleteMode = False
        Me.qmb20WCTaxBase24.AutoCompleteSource = False
        Me.qmb20WCTaxBase24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxBase24.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxBase24.CharacterCasing = False
        Me.qmb20WCTaxBase24.DisplayCommas = True
        Me.qmb20WCTaxBase24.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxBase24.Editable = True
        Me.qmb20WCTaxBase24.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCTaxBase24.FormattedValue = "0.00"
        Me.qmb20WCTaxBase24.GridReturnUnformatted = False
        Me.qmb20WCTaxBase24.HideSelection = False
        Me.qmb20WCTaxBase24.Lines = False
        Me.qmb20WCTaxBase24.Location = New System.Drawing.Point(217, 206)
        Me.qmb20WCTaxBase24.MaxLength = 10
        Me.qmb20WCTaxBase24.MinAmount = 0.0R
        Me.qmb20WCTaxBase24.Name = "qmb20WCTaxBase24"
        Me.qmb20WCTaxBase24.ScrollBars = False
        Me.qmb20WCTaxBase24.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCTaxBase24.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxBase24.StripTabsFromClipboardText = True
        Me.qmb20WCTaxBase24.TabIndex = 14
        Me.qmb20WCTaxBase24.Text = "0.00"
        Me.qmb20WCTaxBase24.UnformattedValue = "0000000000"
        Me.qmb20WCTaxBase24.WordWrap = False
        '
        'qmb20WCNotOver24
        '
        Me.qmb20WCNotOver24.AutoCompleteCustomSource = False
        Me.qmb20WCNotOver24.AutoCompleteMode = False
        Me.qmb20WCNotOver24.AutoCompleteSource = False
        Me.qmb20WCNotOver24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCNotOver24.ChangeBackColorOnFocus = True
        Me.qmb20WCNotOver24.CharacterCasing = False
        Me.qmb20WCNotOver24.DisplayCommas = True
        Me.qmb20WCNotOver24.DisplayZeroWhenEmpty = True
        Me.qmb20WCNotOver24.Editable = True
        Me.qmb20WCNotOver24.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCNotOver24.FormattedValue = "0"
        Me.qmb20WCNotOver24.GridReturnUnformatted = False
        Me.qmb20WCNotOver24.HideSelection = False
        Me.qmb20WCNotOver24.Lines = False
        Me.qmb20WCNotOver24.Location = New System.Drawing.Point(117, 206)
        Me.qmb20WCNotOver24.MaxAmount = 999999.0R
        Me.qmb20WCNotOver24.MaxLength = 7
        Me.qmb20WCNotOver24.MinAmount = 0.0R
        Me.qmb20WCNotOver24.MoneyPrecision = 0
        Me.qmb20WCNotOver24.Name = "qmb20WCNotOver24"
        Me.qmb20WCNotOver24.ScrollBars = False
        Me.qmb20WCNotOver24.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCNotOver24.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCNotOver24.StripTabsFromClipboardText = True
        Me.qmb20WCNotOver24.TabIndex = 13
        Me.qmb20WCNotOver24.Text = "0"
        Me.qmb20WCNotOver24.UnformattedValue = "0000000000"
        Me.qmb20WCNotOver24.WordWrap = False
        '
        'qmb20WCOver24
        '
        Me.qmb20WCOver24.AutoCompleteCustomSource = False
        Me.qmb20WCOver24.AutoCompleteMode = False
        Me.qmb20WCOver24.AutoCompleteSource = False
        Me.qmb20WCOver24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCOver24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver24.ChangeBackColorOnFocus = True
        Me.qmb20WCOver24.CharacterCasing = False
        Me.qmb20WCOver24.DisplayCommas = True
        Me.qmb20WCOver24.DisplayZeroWhenEmpty = True
        Me.qmb20WCOver24.Editable = False
        Me.qmb20WCOver24.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCOver24.FormattedValue = "0"
        Me.qmb20WCOver24.GridReturnUnformatted = False
        Me.qmb20WCOver24.HideSelection = False
        Me.qmb20WCOver24.Lines = False
        Me.qmb20WCOver24.Location = New System.Drawing.Point(23, 206)
        Me.qmb20WCOver24.MaxAmount = 999999.0R
        Me.qmb20WCOver24.MaxLength = 7
        Me.qmb20WCOver24.MinAmount = 0.0R
        Me.qmb20WCOver24.MoneyPrecision = 0
        Me.qmb20WCOver24.Name = "qmb20WCOver24"
        Me.qmb20WCOver24.ReadOnly = True
        Me.qmb20WCOver24.ScrollBars = False
        Me.qmb20WCOver24.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCOver24.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCOver24.StripTabsFromClipboardText = True
        Me.qmb20WCOver24.TabIndex = 12
        Me.qmb20WCOver24.TabStop = False
        Me.qmb20WCOver24.Text = "0"
        Me.qmb20WCOver24.UnformattedValue = "0000000000"
        Me.qmb20WCOver24.WordWrap = False
        '
        'qmb20WCTaxBase23
        '
        Me.qmb20WCTaxBase23.AutoCompleteCustomSource = False
        Me.qmb20WCTaxBase23.AutoCompleteMode = False
        Me.qmb20WCTaxBase23.AutoCompleteSource = False
        Me.qmb20WCTaxBase23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxBase23.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxBase23.CharacterCasing = False
        Me.qmb20WCTaxBase23.DisplayCommas = True
        Me.qmb20WCTaxBase23.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxBase23.Editable = True
        Me.qmb20WCTaxBase23.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCTaxBase23.FormattedValue = "0.00"
        Me.qmb20WCTaxBase23.GridReturnUnformatted = False
        Me.qmb20WCTaxBase23.HideSelection = False
        Me.qmb20WCTaxBase23.Lines = False
        Me.qmb20WCTaxBase23.Location = New System.Drawing.Point(217, 180)
        Me.qmb20WCTaxBase23.MaxLength = 10
        Me.qmb20WCTaxBase23.MinAmount = 0.0R
        Me.qmb20WCTaxBase23.Name = "qmb20WCTaxBase23"
        Me.qmb20WCTaxBase23.ScrollBars = False
        Me.qmb20WCTaxBase23.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCTaxBase23.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxBase23.StripTabsFromClipboardText = True
        Me.qmb20WCTaxBase23.TabIndex = 10
        Me.qmb20WCTaxBase23.Text = "0.00"
        Me.qmb20WCTaxBase23.UnformattedValue = "0000000000"
        Me.qmb20WCTaxBase23.WordWrap = False
        '
        'qmb20WCNotOver23
        '
        Me.qmb20WCNotOver23.AutoCompleteCustomSource = False
        Me.qmb20WCNotOver23.AutoCompleteMode = False
        Me.qmb20WCNotOver23.AutoCompleteSource = False
        Me.qmb20WCNotOver23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCNotOver23.ChangeBackColorOnFocus = True
        Me.qmb20WCNotOver23.CharacterCasing = False
        Me.qmb20WCNotOver23.DisplayCommas = True
        Me.qmb20WCNotOver23.DisplayZeroWhenEmpty = True
        Me.qmb20WCNotOver23.Editable = True
        Me.qmb20WCNotOver23.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCNotOver23.FormattedValue = "0"
        Me.qmb20WCNotOver23.GridReturnUnformatted = False
        Me.qmb20WCNotOver23.HideSelection = False
        Me.qmb20WCNotOver23.Lines = False
        Me.qmb20WCNotOver23.Location = New System.Drawing.Point(117, 180)
        Me.qmb20WCNotOver23.MaxAmount = 999999.0R
        Me.qmb20WCNotOver23.MaxLength = 7
        Me.qmb20WCNotOver23.MinAmount = 0.0R
        Me.qmb20WCNotOver23.MoneyPrecision = 0
        Me.qmb20WCNotOver23.Name = "qmb20WCNotOver23"
        Me.qmb20WCNotOver23.ScrollBars = False
        Me.qmb20WCNotOver23.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCNotOver23.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCNotOver23.StripTabsFromClipboardText = True
        Me.qmb20WCNotOver23.TabIndex = 9
        Me.qmb20WCNotOver23.Text = "0"
        Me.qmb20WCNotOver23.UnformattedValue = "0000000000"
        Me.qmb20WCNotOver23.WordWrap = False
        '
        'qmb20WCOver23
        '
        Me.qmb20WCOver23.AutoCompleteCustomSource = False
        Me.qmb20WCOver23.AutoCompleteMode = False
        Me.qmb20WCOver23.AutoCompleteSource = False
        Me.qmb20WCOver23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCOver23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver23.ChangeBackColorOnFocus = True
        Me.qmb20WCOver23.CharacterCasing = False
        Me.qmb20WCOver23.DisplayCommas = True
        Me.qmb20WCOver23.DisplayZeroWhenEmpty = True
        Me.qmb20WCOver23.Editable = False
        Me.qmb20WCOver23.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCOver23.FormattedValue = "0"
        Me.qmb20WCOver23.GridReturnUnformatted = False
        Me.qmb20WCOver23.HideSelection = False
        Me.qmb20WCOver23.Lines = False
        Me.qmb20WCOver23.Location = New System.Drawing.Point(23, 180)
        Me.qmb20WCOver23.MaxAmount = 999999.0R
        Me.qmb20WCOver23.MaxLength = 7
        Me.qmb20WCOver23.MinAmount = 0.0R
        Me.qmb20WCOver23.MoneyPrecision = 0
        Me.qmb20WCOver23.Name = "qmb20WCOver23"
        Me.qmb20WCOver23.ReadOnly = True
        Me.qmb20WCOver23.ScrollBars = False
        Me.qmb20WCOver23.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCOver23.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCOver23.StripTabsFromClipboardText = True
        Me.qmb20WCOver23.TabIndex = 8
        Me.qmb20WCOver23.TabStop = False
        Me.qmb20WCOver23.Text = "0"
        Me.qmb20WCOver23.UnformattedValue = "0000000000"
        Me.qmb20WCOver23.WordWrap = False
        '
        'qmb20WCTaxBase22
        '
        Me.qmb20WCTaxBase22.AutoCompleteCustomSource = False
        Me.qmb20WCTaxBase22.AutoCompleteMode = False
        Me.qmb20WCTaxBase22.AutoCompleteSource = False
        Me.qmb20WCTaxBase22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxBase22.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxBase22.CharacterCasing = False
        Me.qmb20WCTaxBase22.DisplayCommas = True
        Me.qmb20WCTaxBase22.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxBase22.Editable = True
        Me.qmb20WCTaxBase22.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCTaxBase22.FormattedValue = "0.00"
        Me.qmb20WCTaxBase22.GridReturnUnformatted = False
        Me.qmb20WCTaxBase22.HideSelection = False
        Me.qmb20WCTaxBase22.Lines = False
        Me.qmb20WCTaxBase22.Location = New System.Drawing.Point(217, 154)
        Me.qmb20WCTaxBase22.MaxLength = 10
        Me.qmb20WCTaxBase22.MinAmount = 0.0R
        Me.qmb20WCTaxBase22.Name = "qmb20WCTaxBase22"
        Me.qmb20WCTaxBase22.ScrollBars = False
        Me.qmb20WCTaxBase22.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCTaxBase22.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxBase22.StripTabsFromClipboardText = True
        Me.qmb20WCTaxBase22.TabIndex = 6
        Me.qmb20WCTaxBase22.Text = "0.00"
        Me.qmb20WCTaxBase22.UnformattedValue = "0000000000"
        Me.qmb20WCTaxBase22.WordWrap = False
        '
        'qmb20WCNotOver22
        '
        Me.qmb20WCNotOver22.AutoCompleteCustomSource = False
        Me.qmb20WCNotOver22.AutoCompleteMode = False
        Me.qmb20WCNotOver22.AutoCompleteSource = False
        Me.qmb20WCNotOver22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCNotOver22.ChangeBackColorOnFocus = True
        Me.qmb20WCNotOver22.CharacterCasing = False
        Me.qmb20WCNotOver22.DisplayCommas = True
        Me.qmb20WCNotOver22.DisplayZeroWhenEmpty = True
        Me.qmb20WCNotOver22.Editable = True
        Me.qmb20WCNotOver22.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCNotOver22.FormattedValue = "0"
        Me.qmb20WCNotOver22.GridReturnUnformatted = False
        Me.qmb20WCNotOver22.HideSelection = False
        Me.qmb20WCNotOver22.Lines = False
        Me.qmb20WCNotOver22.Location = New System.Drawing.Point(117, 154)
        Me.qmb20WCNotOver22.MaxAmount = 999999.0R
        Me.qmb20WCNotOver22.MaxLength = 7
        Me.qmb20WCNotOver22.MinAmount = 0.0R
        Me.qmb20WCNotOver22.MoneyPrecision = 0
        Me.qmb20WCNotOver22.Name = "qmb20WCNotOver22"
        Me.qmb20WCNotOver22.ScrollBars = False
        Me.qmb20WCNotOver22.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCNotOver22.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCNotOver22.StripTabsFromClipboardText = True
        Me.qmb20WCNotOver22.TabIndex = 5
        Me.qmb20WCNotOver22.Text = "0"
        Me.qmb20WCNotOver22.UnformattedValue = "0000000000"
        Me.qmb20WCNotOver22.WordWrap = False
        '
        'qmb20WCOver22
        '
        Me.qmb20WCOver22.AutoCompleteCustomSource = False
        Me.qmb20WCOver22.AutoCompleteMode = False
        Me.qmb20WCOver22.AutoCompleteSource = False
        Me.qmb20WCOver22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCOver22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver22.ChangeBackColorOnFocus = True
        Me.qmb20WCOver22.CharacterCasing = False
        Me.qmb20WCOver22.DisplayCommas = True
        Me.qmb20WCOver22.DisplayZeroWhenEmpty = True
        Me.qmb20WCOver22.Editable = False
        Me.qmb20WCOver22.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCOver22.FormattedValue = "0"
        Me.qmb20WCOver22.GridReturnUnformatted = False
        Me.qmb20WCOver22.HideSelection = False
        Me.qmb20WCOver22.Lines = False
        Me.qmb20WCOver22.Location = New System.Drawing.Point(23, 154)
        Me.qmb20WCOver22.MaxAmount = 999999.0R
        Me.qmb20WCOver22.MaxLength = 7
        Me.qmb20WCOver22.MinAmount = 0.0R
        Me.qmb20WCOver22.MoneyPrecision = 0
        Me.qmb20WCOver22.Name = "qmb20WCOver22"
        Me.qmb20WCOver22.ReadOnly = True
        Me.qmb20WCOver22.ScrollBars = False
        Me.qmb20WCOver22.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCOver22.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCOver22.StripTabsFromClipboardText = True
        Me.qmb20WCOver22.TabIndex = 4
        Me.qmb20WCOver22.TabStop = False
        Me.qmb20WCOver22.Text = "0"
        Me.qmb20WCOver22.UnformattedValue = "0000000000"
        Me.qmb20WCOver22.WordWrap = False
        '
        'qmb20WCNotOver21
        '
        Me.qmb20WCNotOver21.AutoCompleteCustomSource = False
        Me.qmb20WCNotOver21.AutoCompleteMode = False
        Me.qmb20WCNotOver21.AutoCompleteSource = False
        Me.qmb20WCNotOver21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver21.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver21.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCNotOver21.ChangeBackColorOnFocus = True
        Me.qmb20WCNotOver21.CharacterCasing = False
        Me.qmb20WCNotOver21.DisplayCommas = True
        Me.qmb20WCNotOver21.DisplayZeroWhenEmpty = True
        Me.qmb20WCNotOver21.Editable = True
        Me.qmb20WCNotOver21.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCNotOver21.FormattedValue = "0"
        Me.qmb20WCNotOver21.GridReturnUnformatted = False
        Me.qmb20WCNotOver21.HideSelection = False
        Me.qmb20WCNotOver21.Lines = False
        Me.qmb20WCNotOver21.Location = New System.Drawing.Point(117, 128)
        Me.qmb20WCNotOver21.MaxAmount = 999999.0R
        Me.qmb20WCNotOver21.MaxLength = 7
        Me.qmb20WCNotOver21.MinAmount = 0.0R
        Me.qmb20WCNotOver21.MoneyPrecision = 0
        Me.qmb20WCNotOver21.Name = "qmb20WCNotOver21"
        Me.qmb20WCNotOver21.ScrollBars = False
        Me.qmb20WCNotOver21.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCNotOver21.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCNotOver21.StripTabsFromClipboardText = True
        Me.qmb20WCNotOver21.TabIndex = 2
        Me.qmb20WCNotOver21.Text = "0"
        Me.qmb20WCNotOver21.UnformattedValue = "0000000000"
        Me.qmb20WCNotOver21.WordWrap = False
        '
        'qmb20WCOver21
        '
        Me.qmb20WCOver21.AutoCompleteCustomSource = False
        Me.qmb20WCOver21.AutoCompleteMode = False
        Me.qmb20WCOver21.AutoCompleteSource = False
        Me.qmb20WCOver21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver21.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCOver21.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver21.ChangeBackColorOnFocus = True
        Me.qmb20WCOver21.CharacterCasing = False
        Me.qmb20WCOver21.DisplayCommas = True
        Me.qmb20WCOver21.DisplayZeroWhenEmpty = True
        Me.qmb20WCOver21.Editable = False
        Me.qmb20WCOver21.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCOver21.FormattedValue = "0"
        Me.qmb20WCOver21.GridReturnUnformatted = False
        Me.qmb20WCOver21.HideSelection = False
        Me.qmb20WCOver21.Lines = False
        Me.qmb20WCOver21.Location = New System.Drawing.Point(23, 128)
        Me.qmb20WCOver21.MaxAmount = 999999.0R
        Me.qmb20WCOver21.MaxLength = 7
        Me.qmb20WCOver21.MinAmount = 0.0R
        Me.qmb20WCOver21.MoneyPrecision = 0
        Me.qmb20WCOver21.Name = "qmb20WCOver21"
        Me.qmb20WCOver21.ReadOnly = True
        Me.qmb20WCOver21.ScrollBars = False
        Me.qmb20WCOver21.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCOver21.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCOver21.StripTabsFromClipboardText = True
        Me.qmb20WCOver21.TabIndex = 1
        Me.qmb20WCOver21.TabStop = False
        Me.qmb20WCOver21.Text = "0"
        Me.qmb20WCOver21.UnformattedValue = "0000000000"
        Me.qmb20WCOver21.WordWrap = False
        '
        'qmb20WCNotOver20
        '
        Me.qmb20WCNotOver20.AutoCompleteCustomSource = False
        Me.qmb20WCNotOver20.AutoCompleteMode = False
        Me.qmb20WCNotOver20.AutoCompleteSource = False
        Me.qmb20WCNotOver20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver20.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver20.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCNotOver20.ChangeBackColorOnFocus = True
        Me.qmb20WCNotOver20.CharacterCasing = False
        Me.qmb20WCNotOver20.DisplayCommas = True
        Me.qmb20WCNotOver20.DisplayZeroWhenEmpty = True
        Me.qmb20WCNotOver20.Editable = True
        Me.qmb20WCNotOver20.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCNotOver20.FormattedValue = "0"
        Me.qmb20WCNotOver20.GridReturnUnformatted = False
        Me.qmb20WCNotOver20.HideSelection = False
        Me.qmb20WCNotOver20.Lines = False
        Me.qmb20WCNotOver20.Location = New System.Drawing.Point(117, 78)
        Me.qmb20WCNotOver20.MaxAmount = 999999.0R
        Me.qmb20WCNotOver20.MaxLength = 7
        Me.qmb20WCNotOver20.MinAmount = 0.0R
        Me.qmb20WCNotOver20.MoneyPrecision = 0
        Me.qmb20WCNotOver20.Name = "qmb20WCNotOver20"
        Me.qmb20WCNotOver20.ScrollBars = False
        Me.qmb20WCNotOver20.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCNotOver20.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCNotOver20.StripTabsFromClipboardText = True
        Me.qmb20WCNotOver20.TabIndex = 0
        Me.qmb20WCNotOver20.Text = "0"
        Me.qmb20WCNotOver20.UnformattedValue = "0000000000"
        Me.qmb20WCNotOver20.WordWrap = False
        '
        'TeltanorLabel259
        '
        Me.TeltanorLabel259.AutoSize = True
        Me.TeltanorLabel259.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel259.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel259.BorderWidth = 1.3!
        Me.TeltanorLabel259.Location = New System.Drawing.Point(23, 55)
        Me.TeltanorLabel259.Name = "TeltanorLabel259"
        Me.TeltanorLabel259.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel259.Size = New System.Drawing.Size(41, 13)
        Me.TeltanorLabel259.TabIndex = 71
        Me.TeltanorLabel259.Text = "Wages"
        Me.TeltanorLabel259.WillDrawBorder = True
        '
        'TeltanorLabel260
        '
        Me.TeltanorLabel260.AutoSize = True
        Me.TeltanorLabel260.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel260.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel260.BorderWidth = 1.3!
        Me.TeltanorLabel260.Location = New System.Drawing.Point(23, 26)
        Me.TeltanorLabel260.Name = "TeltanorLabel260"
        Me.TeltanorLabel260.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel260.Size = New System.Drawing.Size(143, 13)
        Me.TeltanorLabel260.TabIndex = 70
        Me.TeltanorLabel260.Text = "(c) HEAD OF HOUSEHOLD "
        Me.TeltanorLabel260.WillDrawBorder = True
        '
        'WitholdHOHOld
        '
        Me.WitholdHOHOld.Controls.Add(Me.ql20WSOver29)
        Me.WitholdHOHOld.Controls.Add(Me.ql20WSOver28)
        Me.WitholdHOHOld.Controls.Add(Me.ql20WSOver27)
        Me.WitholdHOHOld.Controls.Add(Me.ql20WSOver26)
        Me.WitholdHOHOld.Controls.Add(Me.ql20WSOver25)
        Me.WitholdHOHOld.Controls.Add(Me.ql20WSOver24)
        Me.WitholdHOHOld.Controls.Add(Me.ql20WSOver23)
        Me.WitholdHOHOld.Controls.Add(Me.ql20WSOver21)
        Me.WitholdHOHOld.Controls.Add(Me.ql20WSOver22)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel60)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel85)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxPct29)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxPct28)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxPct27)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxPct26)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel86)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxPct25)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel87)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxPct24)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel88)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxPct23)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel89)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxPct21)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxPct22)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel90)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel91)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel92)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel93)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel94)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel95)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel96)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel97)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel98)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel99)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel100)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel101)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel102)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel103)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel104)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel105)
        Me.WitholdHOHOld.Controls.Add(Me.TeltanorLabel106)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxBase29)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSNotOver29)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSOver29)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxBase28)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSNotOver28)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSOver28)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxBase27)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSNotOver27)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSOver27)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSTaxBase26)
        Me.WitholdHOHOld.Controls.Add(Me.qmb20WSNotOver26)
    End Sub

End Class
