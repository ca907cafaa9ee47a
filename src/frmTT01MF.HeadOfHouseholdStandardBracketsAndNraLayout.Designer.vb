Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart18()
        Me.qmb20WSOver28.HideSelection = False
        Me.qmb20WSOver28.Lines = False
        Me.qmb20WSOver28.Location = New System.Drawing.Point(12, 310)
        Me.qmb20WSOver28.MaxAmount = 999999.0R
        Me.qmb20WSOver28.MaxLength = 7
        Me.qmb20WSOver28.MinAmount = 0.0R
        Me.qmb20WSOver28.MoneyPrecision = 0
        Me.qmb20WSOver28.Name = "qmb20WSOver28"
        Me.qmb20WSOver28.ReadOnly = True
        Me.qmb20WSOver28.ScrollBars = False
        Me.qmb20WSOver28.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver28.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver28.StripTabsFromClipboardText = True
        Me.qmb20WSOver28.TabIndex = 28
        Me.qmb20WSOver28.TabStop = False
        Me.qmb20WSOver28.Text = "0"
        Me.qmb20WSOver28.UnformattedValue = "0000000000"
        Me.qmb20WSOver28.WordWrap = False
        '
        'qmb20WSTaxBase27
        '
        Me.qmb20WSTaxBase27.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase27.AutoCompleteMode = False
        Me.qmb20WSTaxBase27.AutoCompleteSource = False
        Me.qmb20WSTaxBase27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase27.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase27.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase27.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase27.CharacterCasing = False
        Me.qmb20WSTaxBase27.DisplayCommas = True
        Me.qmb20WSTaxBase27.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase27.Editable = True
        Me.qmb20WSTaxBase27.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase27.FormattedValue = "0.00"
        Me.qmb20WSTaxBase27.GridReturnUnformatted = False
        Me.qmb20WSTaxBase27.HideSelection = False
        Me.qmb20WSTaxBase27.Lines = False
        Me.qmb20WSTaxBase27.Location = New System.Drawing.Point(206, 284)
        Me.qmb20WSTaxBase27.MaxLength = 10
        Me.qmb20WSTaxBase27.MinAmount = 0.0R
        Me.qmb20WSTaxBase27.Name = "qmb20WSTaxBase27"
        Me.qmb20WSTaxBase27.ScrollBars = False
        Me.qmb20WSTaxBase27.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase27.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase27.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase27.TabIndex = 26
        Me.qmb20WSTaxBase27.Text = "0.00"
        Me.qmb20WSTaxBase27.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase27.WordWrap = False
        '
        'qmb20WSNotOver27
        '
        Me.qmb20WSNotOver27.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver27.AutoCompleteMode = False
        Me.qmb20WSNotOver27.AutoCompleteSource = False
        Me.qmb20WSNotOver27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver27.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver27.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver27.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver27.CharacterCasing = False
        Me.qmb20WSNotOver27.DisplayCommas = True
        Me.qmb20WSNotOver27.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver27.Editable = True
        Me.qmb20WSNotOver27.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver27.FormattedValue = "0"
        Me.qmb20WSNotOver27.GridReturnUnformatted = False
        Me.qmb20WSNotOver27.HideSelection = False
        Me.qmb20WSNotOver27.Lines = False
        Me.qmb20WSNotOver27.Location = New System.Drawing.Point(106, 284)
        Me.qmb20WSNotOver27.MaxAmount = 999999.0R
        Me.qmb20WSNotOver27.MaxLength = 7
        Me.qmb20WSNotOver27.MinAmount = 0.0R
        Me.qmb20WSNotOver27.MoneyPrecision = 0
        Me.qmb20WSNotOver27.Name = "qmb20WSNotOver27"
        Me.qmb20WSNotOver27.ScrollBars = False
        Me.qmb20WSNotOver27.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver27.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver27.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver27.TabIndex = 25
        Me.qmb20WSNotOver27.Text = "0"
        Me.qmb20WSNotOver27.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver27.WordWrap = False
        '
        'qmb20WSOver27
        '
        Me.qmb20WSOver27.AutoCompleteCustomSource = False
        Me.qmb20WSOver27.AutoCompleteMode = False
        Me.qmb20WSOver27.AutoCompleteSource = False
        Me.qmb20WSOver27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver27.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver27.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver27.ChangeBackColorOnFocus = True
        Me.qmb20WSOver27.CharacterCasing = False
        Me.qmb20WSOver27.DisplayCommas = True
        Me.qmb20WSOver27.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver27.Editable = False
        Me.qmb20WSOver27.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver27.FormattedValue = "0"
        Me.qmb20WSOver27.GridReturnUnformatted = False
        Me.qmb20WSOver27.HideSelection = False
        Me.qmb20WSOver27.Lines = False
        Me.qmb20WSOver27.Location = New System.Drawing.Point(12, 284)
        Me.qmb20WSOver27.MaxAmount = 999999.0R
        Me.qmb20WSOver27.MaxLength = 7
        Me.qmb20WSOver27.MinAmount = 0.0R
        Me.qmb20WSOver27.MoneyPrecision = 0
        Me.qmb20WSOver27.Name = "qmb20WSOver27"
        Me.qmb20WSOver27.ReadOnly = True
        Me.qmb20WSOver27.ScrollBars = False
        Me.qmb20WSOver27.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver27.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver27.StripTabsFromClipboardText = True
        Me.qmb20WSOver27.TabIndex = 24
        Me.qmb20WSOver27.TabStop = False
        Me.qmb20WSOver27.Text = "0"
        Me.qmb20WSOver27.UnformattedValue = "0000000000"
        Me.qmb20WSOver27.WordWrap = False
        '
        'qmb20WSTaxBase26
        '
        Me.qmb20WSTaxBase26.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase26.AutoCompleteMode = False
        Me.qmb20WSTaxBase26.AutoCompleteSource = False
        Me.qmb20WSTaxBase26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase26.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase26.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase26.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase26.CharacterCasing = False
        Me.qmb20WSTaxBase26.DisplayCommas = True
        Me.qmb20WSTaxBase26.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase26.Editable = True
        Me.qmb20WSTaxBase26.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase26.FormattedValue = "0.00"
        Me.qmb20WSTaxBase26.GridReturnUnformatted = False
        Me.qmb20WSTaxBase26.HideSelection = False
        Me.qmb20WSTaxBase26.Lines = False
        Me.qmb20WSTaxBase26.Location = New System.Drawing.Point(206, 258)
        Me.qmb20WSTaxBase26.MaxLength = 10
        Me.qmb20WSTaxBase26.MinAmount = 0.0R
        Me.qmb20WSTaxBase26.Name = "qmb20WSTaxBase26"
        Me.qmb20WSTaxBase26.ScrollBars = False
        Me.qmb20WSTaxBase26.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase26.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase26.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase26.TabIndex = 22
        Me.qmb20WSTaxBase26.Text = "0.00"
        Me.qmb20WSTaxBase26.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase26.WordWrap = False
        '
        'qmb20WSNotOver26
        '
        Me.qmb20WSNotOver26.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver26.AutoCompleteMode = False
        Me.qmb20WSNotOver26.AutoCompleteSource = False
        Me.qmb20WSNotOver26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver26.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver26.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver26.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver26.CharacterCasing = False
        Me.qmb20WSNotOver26.DisplayCommas = True
        Me.qmb20WSNotOver26.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver26.Editable = True
        Me.qmb20WSNotOver26.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver26.FormattedValue = "0"
        Me.qmb20WSNotOver26.GridReturnUnformatted = False
        Me.qmb20WSNotOver26.HideSelection = False
        Me.qmb20WSNotOver26.Lines = False
        Me.qmb20WSNotOver26.Location = New System.Drawing.Point(106, 258)
        Me.qmb20WSNotOver26.MaxAmount = 999999.0R
        Me.qmb20WSNotOver26.MaxLength = 7
        Me.qmb20WSNotOver26.MinAmount = 0.0R
        Me.qmb20WSNotOver26.MoneyPrecision = 0
        Me.qmb20WSNotOver26.Name = "qmb20WSNotOver26"
        Me.qmb20WSNotOver26.ScrollBars = False
        Me.qmb20WSNotOver26.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver26.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver26.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver26.TabIndex = 21
        Me.qmb20WSNotOver26.Text = "0"
        Me.qmb20WSNotOver26.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver26.WordWrap = False
        '
        'qmb20WSOver26
        '
        Me.qmb20WSOver26.AutoCompleteCustomSource = False
        Me.qmb20WSOver26.AutoCompleteMode = False
        Me.qmb20WSOver26.AutoCompleteSource = False
        Me.qmb20WSOver26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver26.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver26.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver26.ChangeBackColorOnFocus = True
        Me.qmb20WSOver26.CharacterCasing = False
        Me.qmb20WSOver26.DisplayCommas = True
        Me.qmb20WSOver26.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver26.Editable = False
        Me.qmb20WSOver26.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver26.FormattedValue = "0"
        Me.qmb20WSOver26.GridReturnUnformatted = False
        Me.qmb20WSOver26.HideSelection = False
        Me.qmb20WSOver26.Lines = False
        Me.qmb20WSOver26.Location = New System.Drawing.Point(12, 258)
        Me.qmb20WSOver26.MaxAmount = 999999.0R
        Me.qmb20WSOver26.MaxLength = 7
        Me.qmb20WSOver26.MinAmount = 0.0R
        Me.qmb20WSOver26.MoneyPrecision = 0
        Me.qmb20WSOver26.Name = "qmb20WSOver26"
        Me.qmb20WSOver26.ReadOnly = True
        Me.qmb20WSOver26.ScrollBars = False
        Me.qmb20WSOver26.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver26.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver26.StripTabsFromClipboardText = True
        Me.qmb20WSOver26.TabIndex = 20
        Me.qmb20WSOver26.TabStop = False
        Me.qmb20WSOver26.Text = "0"
        Me.qmb20WSOver26.UnformattedValue = "0000000000"
        Me.qmb20WSOver26.WordWrap = False
        '
        'qmb20WSTaxBase25
        '
        Me.qmb20WSTaxBase25.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase25.AutoCompleteMode = False
        Me.qmb20WSTaxBase25.AutoCompleteSource = False
        Me.qmb20WSTaxBase25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase25.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase25.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase25.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase25.CharacterCasing = False
        Me.qmb20WSTaxBase25.DisplayCommas = True
        Me.qmb20WSTaxBase25.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase25.Editable = True
        Me.qmb20WSTaxBase25.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase25.FormattedValue = "0.00"
        Me.qmb20WSTaxBase25.GridReturnUnformatted = False
        Me.qmb20WSTaxBase25.HideSelection = False
        Me.qmb20WSTaxBase25.Lines = False
        Me.qmb20WSTaxBase25.Location = New System.Drawing.Point(206, 232)
        Me.qmb20WSTaxBase25.MaxLength = 10
        Me.qmb20WSTaxBase25.MinAmount = 0.0R
        Me.qmb20WSTaxBase25.Name = "qmb20WSTaxBase25"
        Me.qmb20WSTaxBase25.ScrollBars = False
        Me.qmb20WSTaxBase25.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase25.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase25.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase25.TabIndex = 18
        Me.qmb20WSTaxBase25.Text = "0.00"
        Me.qmb20WSTaxBase25.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase25.WordWrap = False
        '
        'qmb20WSNotOver25
        '
        Me.qmb20WSNotOver25.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver25.AutoCompleteMode = False
        Me.qmb20WSNotOver25.AutoCompleteSource = False
        Me.qmb20WSNotOver25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver25.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver25.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver25.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver25.CharacterCasing = False
        Me.qmb20WSNotOver25.DisplayCommas = True
        Me.qmb20WSNotOver25.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver25.Editable = True
        Me.qmb20WSNotOver25.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver25.FormattedValue = "0"
        Me.qmb20WSNotOver25.GridReturnUnformatted = False
        Me.qmb20WSNotOver25.HideSelection = False
        Me.qmb20WSNotOver25.Lines = False
        Me.qmb20WSNotOver25.Location = New System.Drawing.Point(106, 232)
        Me.qmb20WSNotOver25.MaxAmount = 999999.0R
        Me.qmb20WSNotOver25.MaxLength = 7
        Me.qmb20WSNotOver25.MinAmount = 0.0R
        Me.qmb20WSNotOver25.MoneyPrecision = 0
        Me.qmb20WSNotOver25.Name = "qmb20WSNotOver25"
        Me.qmb20WSNotOver25.ScrollBars = False
        Me.qmb20WSNotOver25.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver25.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver25.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver25.TabIndex = 17
        Me.qmb20WSNotOver25.Text = "0"
        Me.qmb20WSNotOver25.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver25.WordWrap = False
        '
        'qmb20WSOver25
        '
        Me.qmb20WSOver25.AutoCompleteCustomSource = False
        Me.qmb20WSOver25.AutoCompleteMode = False
        Me.qmb20WSOver25.AutoCompleteSource = False
        Me.qmb20WSOver25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver25.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver25.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver25.ChangeBackColorOnFocus = True
        Me.qmb20WSOver25.CharacterCasing = False
        Me.qmb20WSOver25.DisplayCommas = True
        Me.qmb20WSOver25.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver25.Editable = False
        Me.qmb20WSOver25.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver25.FormattedValue = "0"
        Me.qmb20WSOver25.GridReturnUnformatted = False
        Me.qmb20WSOver25.HideSelection = False
        Me.qmb20WSOver25.Lines = False
        Me.qmb20WSOver25.Location = New System.Drawing.Point(12, 232)
        Me.qmb20WSOver25.MaxAmount = 999999.0R
        Me.qmb20WSOver25.MaxLength = 7
        Me.qmb20WSOver25.MinAmount = 0.0R
        Me.qmb20WSOver25.MoneyPrecision = 0
        Me.qmb20WSOver25.Name = "qmb20WSOver25"
        Me.qmb20WSOver25.ReadOnly = True
        Me.qmb20WSOver25.ScrollBars = False
        Me.qmb20WSOver25.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver25.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver25.StripTabsFromClipboardText = True
        Me.qmb20WSOver25.TabIndex = 16
        Me.qmb20WSOver25.TabStop = False
        Me.qmb20WSOver25.Text = "0"
        Me.qmb20WSOver25.UnformattedValue = "0000000000"
        Me.qmb20WSOver25.WordWrap = False
        '
        'qmb20WSTaxBase24
        '
        Me.qmb20WSTaxBase24.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase24.AutoCompleteMode = False
        Me.qmb20WSTaxBase24.AutoCompleteSource = False
        Me.qmb20WSTaxBase24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase24.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase24.CharacterCasing = False
        Me.qmb20WSTaxBase24.DisplayCommas = True
        Me.qmb20WSTaxBase24.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase24.Editable = True
        Me.qmb20WSTaxBase24.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase24.FormattedValue = "0.00"
        Me.qmb20WSTaxBase24.GridReturnUnformatted = False
        Me.qmb20WSTaxBase24.HideSelection = False
        Me.qmb20WSTaxBase24.Lines = False
        Me.qmb20WSTaxBase24.Location = New System.Drawing.Point(206, 206)
        Me.qmb20WSTaxBase24.MaxLength = 10
        Me.qmb20WSTaxBase24.MinAmount = 0.0R
        Me.qmb20WSTaxBase24.Name = "qmb20WSTaxBase24"
        Me.qmb20WSTaxBase24.ScrollBars = False
        Me.qmb20WSTaxBase24.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase24.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase24.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase24.TabIndex = 14
        Me.qmb20WSTaxBase24.Text = "0.00"
        Me.qmb20WSTaxBase24.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase24.WordWrap = False
        '
        'qmb20WSNotOver24
        '
        Me.qmb20WSNotOver24.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver24.AutoCompleteMode = False
        Me.qmb20WSNotOver24.AutoCompleteSource = False
        Me.qmb20WSNotOver24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver24.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver24.CharacterCasing = False
        Me.qmb20WSNotOver24.DisplayCommas = True
        Me.qmb20WSNotOver24.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver24.Editable = True
        Me.qmb20WSNotOver24.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver24.FormattedValue = "0"
        Me.qmb20WSNotOver24.GridReturnUnformatted = False
        Me.qmb20WSNotOver24.HideSelection = False
        Me.qmb20WSNotOver24.Lines = False
        Me.qmb20WSNotOver24.Location = New System.Drawing.Point(106, 206)
        Me.qmb20WSNotOver24.MaxAmount = 999999.0R
        Me.qmb20WSNotOver24.MaxLength = 7
        Me.qmb20WSNotOver24.MinAmount = 0.0R
        Me.qmb20WSNotOver24.MoneyPrecision = 0
        Me.qmb20WSNotOver24.Name = "qmb20WSNotOver24"
        Me.qmb20WSNotOver24.ScrollBars = False
        Me.qmb20WSNotOver24.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver24.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver24.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver24.TabIndex = 13
        Me.qmb20WSNotOver24.Text = "0"
        Me.qmb20WSNotOver24.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver24.WordWrap = False
        '
        'qmb20WSOver24
        '
        Me.qmb20WSOver24.AutoCompleteCustomSource = False
        Me.qmb20WSOver24.AutoCompleteMode = False
        Me.qmb20WSOver24.AutoCompleteSource = False
        Me.qmb20WSOver24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver24.ChangeBackColorOnFocus = True
        Me.qmb20WSOver24.CharacterCasing = False
        Me.qmb20WSOver24.DisplayCommas = True
        Me.qmb20WSOver24.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver24.Editable = False
        Me.qmb20WSOver24.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver24.FormattedValue = "0"
        Me.qmb20WSOver24.GridReturnUnformatted = False
        Me.qmb20WSOver24.HideSelection = False
        Me.qmb20WSOver24.Lines = False
        Me.qmb20WSOver24.Location = New System.Drawing.Point(12, 206)
        Me.qmb20WSOver24.MaxAmount = 999999.0R
        Me.qmb20WSOver24.MaxLength = 7
        Me.qmb20WSOver24.MinAmount = 0.0R
        Me.qmb20WSOver24.MoneyPrecision = 0
        Me.qmb20WSOver24.Name = "qmb20WSOver24"
        Me.qmb20WSOver24.ReadOnly = True
        Me.qmb20WSOver24.ScrollBars = False
        Me.qmb20WSOver24.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver24.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver24.StripTabsFromClipboardText = True
        Me.qmb20WSOver24.TabIndex = 12
        Me.qmb20WSOver24.TabStop = False
        Me.qmb20WSOver24.Text = "0"
        Me.qmb20WSOver24.UnformattedValue = "0000000000"
        Me.qmb20WSOver24.WordWrap = False
        '
        'qmb20WSTaxBase23
        '
        Me.qmb20WSTaxBase23.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase23.AutoCompleteMode = False
        Me.qmb20WSTaxBase23.AutoCompleteSource = False
        Me.qmb20WSTaxBase23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase23.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase23.CharacterCasing = False
        Me.qmb20WSTaxBase23.DisplayCommas = True
        Me.qmb20WSTaxBase23.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase23.Editable = True
        Me.qmb20WSTaxBase23.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase23.FormattedValue = "0.00"
        Me.qmb20WSTaxBase23.GridReturnUnformatted = False
        Me.qmb20WSTaxBase23.HideSelection = False
        Me.qmb20WSTaxBase23.Lines = False
        Me.qmb20WSTaxBase23.Location = New System.Drawing.Point(206, 180)
        Me.qmb20WSTaxBase23.MaxLength = 10
        Me.qmb20WSTaxBase23.MinAmount = 0.0R
        Me.qmb20WSTaxBase23.Name = "qmb20WSTaxBase23"
        Me.qmb20WSTaxBase23.ScrollBars = False
        Me.qmb20WSTaxBase23.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase23.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase23.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase23.TabIndex = 10
        Me.qmb20WSTaxBase23.Text = "0.00"
        Me.qmb20WSTaxBase23.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase23.WordWrap = False
        '
        'qmb20WSNotOver23
        '
        Me.qmb20WSNotOver23.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver23.AutoCompleteMode = False
        Me.qmb20WSNotOver23.AutoCompleteSource = False
        Me.qmb20WSNotOver23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver23.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver23.CharacterCasing = False
        Me.qmb20WSNotOver23.DisplayCommas = True
        Me.qmb20WSNotOver23.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver23.Editable = True
        Me.qmb20WSNotOver23.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver23.FormattedValue = "0"
        Me.qmb20WSNotOver23.GridReturnUnformatted = False
        Me.qmb20WSNotOver23.HideSelection = False
        Me.qmb20WSNotOver23.Lines = False
        Me.qmb20WSNotOver23.Location = New System.Drawing.Point(106, 180)
        Me.qmb20WSNotOver23.MaxAmount = 999999.0R
        Me.qmb20WSNotOver23.MaxLength = 7
        Me.qmb20WSNotOver23.MinAmount = 0.0R
        Me.qmb20WSNotOver23.MoneyPrecision = 0
        Me.qmb20WSNotOver23.Name = "qmb20WSNotOver23"
        Me.qmb20WSNotOver23.ScrollBars = False
        Me.qmb20WSNotOver23.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver23.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver23.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver23.TabIndex = 9
        Me.qmb20WSNotOver23.Text = "0"
        Me.qmb20WSNotOver23.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver23.WordWrap = False
        '
        'qmb20WSOver23
        '
        Me.qmb20WSOver23.AutoCompleteCustomSource = False
        Me.qmb20WSOver23.AutoCompleteMode = False
        Me.qmb20WSOver23.AutoCompleteSource = False
        Me.qmb20WSOver23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver23.ChangeBackColorOnFocus = True
        Me.qmb20WSOver23.CharacterCasing = False
        Me.qmb20WSOver23.DisplayCommas = True
        Me.qmb20WSOver23.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver23.Editable = False
        Me.qmb20WSOver23.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver23.FormattedValue = "0"
        Me.qmb20WSOver23.GridReturnUnformatted = False
        Me.qmb20WSOver23.HideSelection = False
        Me.qmb20WSOver23.Lines = False
        Me.qmb20WSOver23.Location = New System.Drawing.Point(12, 180)
        Me.qmb20WSOver23.MaxAmount = 999999.0R
        Me.qmb20WSOver23.MaxLength = 7
        Me.qmb20WSOver23.MinAmount = 0.0R
        Me.qmb20WSOver23.MoneyPrecision = 0
        Me.qmb20WSOver23.Name = "qmb20WSOver23"
        Me.qmb20WSOver23.ReadOnly = True
        Me.qmb20WSOver23.ScrollBars = False
        Me.qmb20WSOver23.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver23.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver23.StripTabsFromClipboardText = True
        Me.qmb20WSOver23.TabIndex = 8
        Me.qmb20WSOver23.TabStop = False
        Me.qmb20WSOver23.Text = "0"
        Me.qmb20WSOver23.UnformattedValue = "0000000000"
        Me.qmb20WSOver23.WordWrap = False
        '
        'qmb20WSTaxBase22
        '
        Me.qmb20WSTaxBase22.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase22.AutoCompleteMode = False
        Me.qmb20WSTaxBase22.AutoCompleteSource = False
        Me.qmb20WSTaxBase22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase22.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase22.CharacterCasing = False
        Me.qmb20WSTaxBase22.DisplayCommas = True
        Me.qmb20WSTaxBase22.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase22.Editable = True
        Me.qmb20WSTaxBase22.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase22.FormattedValue = "0.00"
        Me.qmb20WSTaxBase22.GridReturnUnformatted = False
        Me.qmb20WSTaxBase22.HideSelection = False
        Me.qmb20WSTaxBase22.Lines = False
        Me.qmb20WSTaxBase22.Location = New System.Drawing.Point(206, 154)
        Me.qmb20WSTaxBase22.MaxLength = 10
        Me.qmb20WSTaxBase22.MinAmount = 0.0R
        Me.qmb20WSTaxBase22.Name = "qmb20WSTaxBase22"
        Me.qmb20WSTaxBase22.ScrollBars = False
        Me.qmb20WSTaxBase22.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase22.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase22.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase22.TabIndex = 6
        Me.qmb20WSTaxBase22.Text = "0.00"
        Me.qmb20WSTaxBase22.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase22.WordWrap = False
        '
        'qmb20WSNotOver22
        '
        Me.qmb20WSNotOver22.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver22.AutoCompleteMode = False
        Me.qmb20WSNotOver22.AutoCompleteSource = False
        Me.qmb20WSNotOver22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver22.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver22.CharacterCasing = False
        Me.qmb20WSNotOver22.DisplayCommas = True
        Me.qmb20WSNotOver22.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver22.Editable = True
        Me.qmb20WSNotOver22.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver22.FormattedValue = "0"
        Me.qmb20WSNotOver22.GridReturnUnformatted = False
        Me.qmb20WSNotOver22.HideSelection = False
        Me.qmb20WSNotOver22.Lines = False
        Me.qmb20WSNotOver22.Location = New System.Drawing.Point(106, 154)
        Me.qmb20WSNotOver22.MaxAmount = 999999.0R
        Me.qmb20WSNotOver22.MaxLength = 7
        Me.qmb20WSNotOver22.MinAmount = 0.0R
        Me.qmb20WSNotOver22.MoneyPrecision = 0
        Me.qmb20WSNotOver22.Name = "qmb20WSNotOver22"
        Me.qmb20WSNotOver22.ScrollBars = False
        Me.qmb20WSNotOver22.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver22.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver22.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver22.TabIndex = 5
        Me.qmb20WSNotOver22.Text = "0"
        Me.qmb20WSNotOver22.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver22.WordWrap = False
        '
        'qmb20WSOver22
        '
        Me.qmb20WSOver22.AutoCompleteCustomSource = False
        Me.qmb20WSOver22.AutoCompleteMode = False
        Me.qmb20WSOver22.AutoCompleteSource = False
        Me.qmb20WSOver22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver22.ChangeBackColorOnFocus = True
        Me.qmb20WSOver22.CharacterCasing = False
        Me.qmb20WSOver22.DisplayCommas = True
        Me.qmb20WSOver22.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver22.Editable = False
        Me.qmb20WSOver22.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver22.FormattedValue = "0"
        Me.qmb20WSOver22.GridReturnUnformatted = False
        Me.qmb20WSOver22.HideSelection = False
        Me.qmb20WSOver22.Lines = False
        Me.qmb20WSOver22.Location = New System.Drawing.Point(12, 154)
        Me.qmb20WSOver22.MaxAmount = 999999.0R
        Me.qmb20WSOver22.MaxLength = 7
        Me.qmb20WSOver22.MinAmount = 0.0R
        Me.qmb20WSOver22.MoneyPrecision = 0
        Me.qmb20WSOver22.Name = "qmb20WSOver22"
        Me.qmb20WSOver22.ReadOnly = True
        Me.qmb20WSOver22.ScrollBars = False
        Me.qmb20WSOver22.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver22.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver22.StripTabsFromClipboardText = True
        Me.qmb20WSOver22.TabIndex = 4
        Me.qmb20WSOver22.TabStop = False
        Me.qmb20WSOver22.Text = "0"
        Me.qmb20WSOver22.UnformattedValue = "0000000000"
        Me.qmb20WSOver22.WordWrap = False
        '
        'qmb20WSNotOver21
        '
        Me.qmb20WSNotOver21.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver21.AutoCompleteMode = False
        Me.qmb20WSNotOver21.AutoCompleteSource = False
        Me.qmb20WSNotOver21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver21.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver21.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver21.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver21.CharacterCasing = False
        Me.qmb20WSNotOver21.DisplayCommas = True
        Me.qmb20WSNotOver21.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver21.Editable = True
        Me.qmb20WSNotOver21.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver21.FormattedValue = "0"
        Me.qmb20WSNotOver21.GridReturnUnformatted = False
        Me.qmb20WSNotOver21.HideSelection = False
        Me.qmb20WSNotOver21.Lines = False
        Me.qmb20WSNotOver21.Location = New System.Drawing.Point(106, 128)
        Me.qmb20WSNotOver21.MaxAmount = 999999.0R
        Me.qmb20WSNotOver21.MaxLength = 7
        Me.qmb20WSNotOver21.MinAmount = 0.0R
        Me.qmb20WSNotOver21.MoneyPrecision = 0
        Me.qmb20WSNotOver21.Name = "qmb20WSNotOver21"
        Me.qmb20WSNotOver21.ScrollBars = False
        Me.qmb20WSNotOver21.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver21.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver21.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver21.TabIndex = 2
        Me.qmb20WSNotOver21.Text = "0"
        Me.qmb20WSNotOver21.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver21.WordWrap = False
        '
        'qmb20WSOver21
        '
        Me.qmb20WSOver21.AutoCompleteCustomSource = False
        Me.qmb20WSOver21.AutoCompleteMode = False
        Me.qmb20WSOver21.AutoCompleteSource = False
        Me.qmb20WSOver21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver21.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver21.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver21.ChangeBackColorOnFocus = True
        Me.qmb20WSOver21.CharacterCasing = False
        Me.qmb20WSOver21.DisplayCommas = True
        Me.qmb20WSOver21.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver21.Editable = False
        Me.qmb20WSOver21.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver21.FormattedValue = "0"
        Me.qmb20WSOver21.GridReturnUnformatted = False
        Me.qmb20WSOver21.HideSelection = False
        Me.qmb20WSOver21.Lines = False
        Me.qmb20WSOver21.Location = New System.Drawing.Point(12, 128)
        Me.qmb20WSOver21.MaxAmount = 999999.0R
        Me.qmb20WSOver21.MaxLength = 7
        Me.qmb20WSOver21.MinAmount = 0.0R
        Me.qmb20WSOver21.MoneyPrecision = 0
        Me.qmb20WSOver21.Name = "qmb20WSOver21"
        Me.qmb20WSOver21.ReadOnly = True
        Me.qmb20WSOver21.ScrollBars = False
        Me.qmb20WSOver21.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver21.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver21.StripTabsFromClipboardText = True
        Me.qmb20WSOver21.TabIndex = 1
        Me.qmb20WSOver21.TabStop = False
        Me.qmb20WSOver21.Text = "0"
        Me.qmb20WSOver21.UnformattedValue = "0000000000"
        Me.qmb20WSOver21.WordWrap = False
        '
        'qmb20WSNotOver20
        '
        Me.qmb20WSNotOver20.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver20.AutoCompleteMode = False
        Me.qmb20WSNotOver20.AutoCompleteSource = False
        Me.qmb20WSNotOver20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver20.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver20.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver20.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver20.CharacterCasing = False
        Me.qmb20WSNotOver20.DisplayCommas = True
        Me.qmb20WSNotOver20.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver20.Editable = True
        Me.qmb20WSNotOver20.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver20.FormattedValue = "0"
        Me.qmb20WSNotOver20.GridReturnUnformatted = False
        Me.qmb20WSNotOver20.HideSelection = False
        Me.qmb20WSNotOver20.Lines = False
        Me.qmb20WSNotOver20.Location = New System.Drawing.Point(106, 78)
        Me.qmb20WSNotOver20.MaxAmount = 999999.0R
        Me.qmb20WSNotOver20.MaxLength = 7
        Me.qmb20WSNotOver20.MinAmount = 0.0R
        Me.qmb20WSNotOver20.MoneyPrecision = 0
        Me.qmb20WSNotOver20.Name = "qmb20WSNotOver20"
        Me.qmb20WSNotOver20.ScrollBars = False
        Me.qmb20WSNotOver20.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver20.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver20.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver20.TabIndex = 0
        Me.qmb20WSNotOver20.Text = "0"
        Me.qmb20WSNotOver20.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver20.WordWrap = False
        '
        'TeltanorLabel107
        '
        Me.TeltanorLabel107.AutoSize = True
        Me.TeltanorLabel107.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel107.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel107.BorderWidth = 1.3!
        Me.TeltanorLabel107.Location = New System.Drawing.Point(12, 55)
        Me.TeltanorLabel107.Name = "TeltanorLabel107"
        Me.TeltanorLabel107.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel107.Size = New System.Drawing.Size(41, 13)
        Me.TeltanorLabel107.TabIndex = 1
        Me.TeltanorLabel107.Text = "Wages"
        Me.TeltanorLabel107.WillDrawBorder = True
        '
        'TeltanorLabel108
        '
        Me.TeltanorLabel108.AutoSize = True
        Me.TeltanorLabel108.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel108.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel108.BorderWidth = 1.3!
        Me.TeltanorLabel108.Location = New System.Drawing.Point(12, 26)
        Me.TeltanorLabel108.Name = "TeltanorLabel108"
        Me.TeltanorLabel108.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel108.Size = New System.Drawing.Size(140, 13)
        Me.TeltanorLabel108.TabIndex = 0
        Me.TeltanorLabel108.Text = "(c) HEAD OF HOUSEHOLD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TeltanorLabel108.WillDrawBorder = True
        '
        'TabPageNRA
        '
        Me.TabPageNRA.Controls.Add(Me.GroupBox7)
        Me.TabPageNRA.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNRA.Name = "TabPageNRA"
        Me.TabPageNRA.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNRA.Size = New System.Drawing.Size(1061, 416)
        Me.TabPageNRA.TabIndex = 5
        Me.TabPageNRA.Text = "Non-Resident Alien"
        Me.TabPageNRA.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.TeltanorLabel130)
        Me.GroupBox7.Controls.Add(Me.qmbTxfit00NraWageAdj2020)
        Me.GroupBox7.Controls.Add(Me.TeltanorLabel58)
        Me.GroupBox7.Controls.Add(Me.qmbTxfit00NraWageAdj)
        Me.GroupBox7.Controls.Add(Me.TeltanorLabel164)
        Me.GroupBox7.Controls.Add(Me.TeltanorLabel162)
        Me.GroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox7.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(1055, 410)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Percentage Method of Withholding (Annual Payroll Period)"
        '
        'TeltanorLabel130
        '
        Me.TeltanorLabel130.AutoSize = True
        Me.TeltanorLabel130.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel130.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel130.BorderWidth = 1.3!
        Me.TeltanorLabel130.Location = New System.Drawing.Point(210, 60)
        Me.TeltanorLabel130.Name = "TeltanorLabel130"
        Me.TeltanorLabel130.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel130.Size = New System.Drawing.Size(57, 13)
        Me.TeltanorLabel130.TabIndex = 82
        Me.TeltanorLabel130.Text = "2020+ W4"
        Me.TeltanorLabel130.WillDrawBorder = True
        '
        'qmbTxfit00NraWageAdj2020
        '
        Me.qmbTxfit00NraWageAdj2020.AutoCompleteCustomSource = False
        Me.qmbTxfit00NraWageAdj2020.AutoCompleteMode = False
        Me.qmbTxfit00NraWageAdj2020.AutoCompleteSource = False
        Me.qmbTxfit00NraWageAdj2020.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NraWageAdj2020.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NraWageAdj2020.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NraWageAdj2020.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NraWageAdj2020.CharacterCasing = False
        Me.qmbTxfit00NraWageAdj2020.DisplayCommas = True
        Me.qmbTxfit00NraWageAdj2020.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NraWageAdj2020.Editable = True
        Me.qmbTxfit00NraWageAdj2020.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NraWageAdj2020.FormattedValue = "0"
        Me.qmbTxfit00NraWageAdj2020.GridReturnUnformatted = False
        Me.qmbTxfit00NraWageAdj2020.HideSelection = False
        Me.qmbTxfit00NraWageAdj2020.Lines = False
        Me.qmbTxfit00NraWageAdj2020.Location = New System.Drawing.Point(191, 78)
        Me.qmbTxfit00NraWageAdj2020.MaxAmount = 999999.0R
        Me.qmbTxfit00NraWageAdj2020.MaxLength = 7
        Me.qmbTxfit00NraWageAdj2020.MinAmount = 0.0R
        Me.qmbTxfit00NraWageAdj2020.MoneyPrecision = 0
        Me.qmbTxfit00NraWageAdj2020.Name = "qmbTxfit00NraWageAdj2020"
        Me.qmbTxfit00NraWageAdj2020.ScrollBars = False
        Me.qmbTxfit00NraWageAdj2020.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00NraWageAdj2020.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NraWageAdj2020.StripTabsFromClipboardText = True
        Me.qmbTxfit00NraWageAdj2020.TabIndex = 81
        Me.qmbTxfit00NraWageAdj2020.Text = "0"
        Me.qmbTxfit00NraWageAdj2020.UnformattedValue = "0000000000"
        Me.qmbTxfit00NraWageAdj2020.WordWrap = False
        '
        'TeltanorLabel58
        '
        Me.TeltanorLabel58.AutoSize = True
        Me.TeltanorLabel58.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel58.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel58.BorderWidth = 1.3!
        Me.TeltanorLabel58.Location = New System.Drawing.Point(110, 60)
        Me.TeltanorLabel58.Name = "TeltanorLabel58"
        Me.TeltanorLabel58.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel58.Size = New System.Drawing.Size(69, 13)
        Me.TeltanorLabel58.TabIndex = 80
        Me.TeltanorLabel58.Text = "pre 2020 W4"
        Me.TeltanorLabel58.WillDrawBorder = True
        '
        'qmbTxfit00NraWageAdj
        '
        Me.qmbTxfit00NraWageAdj.AutoCompleteCustomSource = False
        Me.qmbTxfit00NraWageAdj.AutoCompleteMode = False
        Me.qmbTxfit00NraWageAdj.AutoCompleteSource = False
        Me.qmbTxfit00NraWageAdj.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NraWageAdj.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NraWageAdj.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NraWageAdj.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NraWageAdj.CharacterCasing = False
        Me.qmbTxfit00NraWageAdj.DisplayCommas = True
        Me.qmbTxfit00NraWageAdj.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NraWageAdj.Editable = True
        Me.qmbTxfit00NraWageAdj.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NraWageAdj.FormattedValue = "0"
        Me.qmbTxfit00NraWageAdj.GridReturnUnformatted = False
        Me.qmbTxfit00NraWageAdj.HideSelection = False
        Me.qmbTxfit00NraWageAdj.Lines = False
        Me.qmbTxfit00NraWageAdj.Location = New System.Drawing.Point(100, 78)
        Me.qmbTxfit00NraWageAdj.MaxAmount = 999999.0R
        Me.qmbTxfit00NraWageAdj.MaxLength = 7
        Me.qmbTxfit00NraWageAdj.MinAmount = 0.0R
        Me.qmbTxfit00NraWageAdj.MoneyPrecision = 0
        Me.qmbTxfit00NraWageAdj.Name = "qmbTxfit00NraWageAdj"
        Me.qmbTxfit00NraWageAdj.ScrollBars = False
        Me.qmbTxfit00NraWageAdj.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00NraWageAdj.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NraWageAdj.StripTabsFromClipboardText = True
        Me.qmbTxfit00NraWageAdj.TabIndex = 5
        Me.qmbTxfit00NraWageAdj.Text = "0"
        Me.qmbTxfit00NraWageAdj.UnformattedValue = "0000000000"
        Me.qmbTxfit00NraWageAdj.WordWrap = False
        '
        'TeltanorLabel164
        '
        Me.TeltanorLabel164.AutoSize = True
        Me.TeltanorLabel164.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel164.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel164.BorderWidth = 1.3!
        Me.TeltanorLabel164.Location = New System.Drawing.Point(9, 44)
        Me.TeltanorLabel164.Name = "TeltanorLabel164"
        Me.TeltanorLabel164.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel164.Size = New System.Drawing.Size(103, 13)
        Me.TeltanorLabel164.TabIndex = 0
        Me.TeltanorLabel164.Text = "Non-Resident Aliens"
        Me.TeltanorLabel164.WillDrawBorder = True
        '
        'TeltanorLabel162
        '
        Me.TeltanorLabel162.AutoSize = True
        Me.TeltanorLabel162.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel162.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel162.BorderWidth = 1.3!
        Me.TeltanorLabel162.Location = New System.Drawing.Point(6, 81)
        Me.TeltanorLabel162.Name = "TeltanorLabel162"
        Me.TeltanorLabel162.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel162.Size = New System.Drawing.Size(91, 13)
        Me.TeltanorLabel162.TabIndex = 4
        Me.TeltanorLabel162.Text = "Wage Adjustment"
        Me.TeltanorLabel162.WillDrawBorder = True
        '
        'TabPageNewEIC
        '
        Me.TabPageNewEIC.Controls.Add(Me.GroupBox6)
        Me.TabPageNewEIC.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNewEIC.Name = "TabPageNewEIC"
        Me.TabPageNewEIC.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageNewEIC.Size = New System.Drawing.Size(1061, 416)
    End Sub

End Class
