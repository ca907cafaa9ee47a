Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart14()
        '
        'qmb20WSTaxBase19
        '
        Me.qmb20WSTaxBase19.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase19.TabIndex = 34
        Me.qmb20WSTaxBase19.Text = "0.00"
        Me.qmb20WSTaxBase19.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase19.WordWrap = False
        '
        'qmb20WSNotOver19
        '
        Me.qmb20WSNotOver19.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver19.AutoCompleteMode = False
        Me.qmb20WSNotOver19.AutoCompleteSource = False
        Me.qmb20WSNotOver19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver19.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver19.CharacterCasing = False
        Me.qmb20WSNotOver19.DisplayCommas = True
        Me.qmb20WSNotOver19.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver19.Editable = True
        Me.qmb20WSNotOver19.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver19.FormattedValue = "0"
        Me.qmb20WSNotOver19.GridReturnUnformatted = False
        Me.qmb20WSNotOver19.HideSelection = False
        Me.qmb20WSNotOver19.Lines = False
        Me.qmb20WSNotOver19.Location = New System.Drawing.Point(106, 336)
        Me.qmb20WSNotOver19.MaxAmount = 999999.0R
        Me.qmb20WSNotOver19.MaxLength = 7
        Me.qmb20WSNotOver19.MinAmount = 0.0R
        Me.qmb20WSNotOver19.MoneyPrecision = 0
        Me.qmb20WSNotOver19.Name = "qmb20WSNotOver19"
        Me.qmb20WSNotOver19.ScrollBars = False
        Me.qmb20WSNotOver19.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver19.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver19.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver19.TabIndex = 33
        Me.qmb20WSNotOver19.Text = "0"
        Me.qmb20WSNotOver19.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver19.WordWrap = False
        '
        'qmb20WSOver19
        '
        Me.qmb20WSOver19.AutoCompleteCustomSource = False
        Me.qmb20WSOver19.AutoCompleteMode = False
        Me.qmb20WSOver19.AutoCompleteSource = False
        Me.qmb20WSOver19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver19.ChangeBackColorOnFocus = True
        Me.qmb20WSOver19.CharacterCasing = False
        Me.qmb20WSOver19.DisplayCommas = True
        Me.qmb20WSOver19.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver19.Editable = False
        Me.qmb20WSOver19.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver19.FormattedValue = "0"
        Me.qmb20WSOver19.GridReturnUnformatted = False
        Me.qmb20WSOver19.HideSelection = False
        Me.qmb20WSOver19.Lines = False
        Me.qmb20WSOver19.Location = New System.Drawing.Point(12, 336)
        Me.qmb20WSOver19.MaxAmount = 999999.0R
        Me.qmb20WSOver19.MaxLength = 7
        Me.qmb20WSOver19.MinAmount = 0.0R
        Me.qmb20WSOver19.MoneyPrecision = 0
        Me.qmb20WSOver19.Name = "qmb20WSOver19"
        Me.qmb20WSOver19.ReadOnly = True
        Me.qmb20WSOver19.ScrollBars = False
        Me.qmb20WSOver19.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver19.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver19.StripTabsFromClipboardText = True
        Me.qmb20WSOver19.TabIndex = 32
        Me.qmb20WSOver19.TabStop = False
        Me.qmb20WSOver19.Text = "0"
        Me.qmb20WSOver19.UnformattedValue = "0000000000"
        Me.qmb20WSOver19.WordWrap = False
        '
        'qmb20WSTaxBase18
        '
        Me.qmb20WSTaxBase18.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase18.AutoCompleteMode = False
        Me.qmb20WSTaxBase18.AutoCompleteSource = False
        Me.qmb20WSTaxBase18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase18.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase18.CharacterCasing = False
        Me.qmb20WSTaxBase18.DisplayCommas = True
        Me.qmb20WSTaxBase18.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase18.Editable = True
        Me.qmb20WSTaxBase18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase18.FormattedValue = "0.00"
        Me.qmb20WSTaxBase18.GridReturnUnformatted = False
        Me.qmb20WSTaxBase18.HideSelection = False
        Me.qmb20WSTaxBase18.Lines = False
        Me.qmb20WSTaxBase18.Location = New System.Drawing.Point(206, 310)
        Me.qmb20WSTaxBase18.MaxLength = 10
        Me.qmb20WSTaxBase18.MinAmount = 0.0R
        Me.qmb20WSTaxBase18.Name = "qmb20WSTaxBase18"
        Me.qmb20WSTaxBase18.ScrollBars = False
        Me.qmb20WSTaxBase18.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase18.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase18.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase18.TabIndex = 30
        Me.qmb20WSTaxBase18.Text = "0.00"
        Me.qmb20WSTaxBase18.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase18.WordWrap = False
        '
        'qmb20WSNotOver18
        '
        Me.qmb20WSNotOver18.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver18.AutoCompleteMode = False
        Me.qmb20WSNotOver18.AutoCompleteSource = False
        Me.qmb20WSNotOver18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver18.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver18.CharacterCasing = False
        Me.qmb20WSNotOver18.DisplayCommas = True
        Me.qmb20WSNotOver18.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver18.Editable = True
        Me.qmb20WSNotOver18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver18.FormattedValue = "0"
        Me.qmb20WSNotOver18.GridReturnUnformatted = False
        Me.qmb20WSNotOver18.HideSelection = False
        Me.qmb20WSNotOver18.Lines = False
        Me.qmb20WSNotOver18.Location = New System.Drawing.Point(106, 310)
        Me.qmb20WSNotOver18.MaxAmount = 999999.0R
        Me.qmb20WSNotOver18.MaxLength = 7
        Me.qmb20WSNotOver18.MinAmount = 0.0R
        Me.qmb20WSNotOver18.MoneyPrecision = 0
        Me.qmb20WSNotOver18.Name = "qmb20WSNotOver18"
        Me.qmb20WSNotOver18.ScrollBars = False
        Me.qmb20WSNotOver18.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver18.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver18.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver18.TabIndex = 29
        Me.qmb20WSNotOver18.Text = "0"
        Me.qmb20WSNotOver18.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver18.WordWrap = False
        '
        'qmb20WSOver18
        '
        Me.qmb20WSOver18.AutoCompleteCustomSource = False
        Me.qmb20WSOver18.AutoCompleteMode = False
        Me.qmb20WSOver18.AutoCompleteSource = False
        Me.qmb20WSOver18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver18.ChangeBackColorOnFocus = True
        Me.qmb20WSOver18.CharacterCasing = False
        Me.qmb20WSOver18.DisplayCommas = True
        Me.qmb20WSOver18.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver18.Editable = False
        Me.qmb20WSOver18.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver18.FormattedValue = "0"
        Me.qmb20WSOver18.GridReturnUnformatted = False
        Me.qmb20WSOver18.HideSelection = False
        Me.qmb20WSOver18.Lines = False
        Me.qmb20WSOver18.Location = New System.Drawing.Point(12, 310)
        Me.qmb20WSOver18.MaxAmount = 999999.0R
        Me.qmb20WSOver18.MaxLength = 7
        Me.qmb20WSOver18.MinAmount = 0.0R
        Me.qmb20WSOver18.MoneyPrecision = 0
        Me.qmb20WSOver18.Name = "qmb20WSOver18"
        Me.qmb20WSOver18.ReadOnly = True
        Me.qmb20WSOver18.ScrollBars = False
        Me.qmb20WSOver18.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver18.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver18.StripTabsFromClipboardText = True
        Me.qmb20WSOver18.TabIndex = 28
        Me.qmb20WSOver18.TabStop = False
        Me.qmb20WSOver18.Text = "0"
        Me.qmb20WSOver18.UnformattedValue = "0000000000"
        Me.qmb20WSOver18.WordWrap = False
        '
        'qmb20WSTaxBase17
        '
        Me.qmb20WSTaxBase17.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase17.AutoCompleteMode = False
        Me.qmb20WSTaxBase17.AutoCompleteSource = False
        Me.qmb20WSTaxBase17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase17.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase17.CharacterCasing = False
        Me.qmb20WSTaxBase17.DisplayCommas = True
        Me.qmb20WSTaxBase17.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase17.Editable = True
        Me.qmb20WSTaxBase17.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase17.FormattedValue = "0.00"
        Me.qmb20WSTaxBase17.GridReturnUnformatted = False
        Me.qmb20WSTaxBase17.HideSelection = False
        Me.qmb20WSTaxBase17.Lines = False
        Me.qmb20WSTaxBase17.Location = New System.Drawing.Point(206, 284)
        Me.qmb20WSTaxBase17.MaxLength = 10
        Me.qmb20WSTaxBase17.MinAmount = 0.0R
        Me.qmb20WSTaxBase17.Name = "qmb20WSTaxBase17"
        Me.qmb20WSTaxBase17.ScrollBars = False
        Me.qmb20WSTaxBase17.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase17.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase17.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase17.TabIndex = 26
        Me.qmb20WSTaxBase17.Text = "0.00"
        Me.qmb20WSTaxBase17.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase17.WordWrap = False
        '
        'qmb20WSNotOver17
        '
        Me.qmb20WSNotOver17.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver17.AutoCompleteMode = False
        Me.qmb20WSNotOver17.AutoCompleteSource = False
        Me.qmb20WSNotOver17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver17.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver17.CharacterCasing = False
        Me.qmb20WSNotOver17.DisplayCommas = True
        Me.qmb20WSNotOver17.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver17.Editable = True
        Me.qmb20WSNotOver17.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver17.FormattedValue = "0"
        Me.qmb20WSNotOver17.GridReturnUnformatted = False
        Me.qmb20WSNotOver17.HideSelection = False
        Me.qmb20WSNotOver17.Lines = False
        Me.qmb20WSNotOver17.Location = New System.Drawing.Point(106, 284)
        Me.qmb20WSNotOver17.MaxAmount = 999999.0R
        Me.qmb20WSNotOver17.MaxLength = 7
        Me.qmb20WSNotOver17.MinAmount = 0.0R
        Me.qmb20WSNotOver17.MoneyPrecision = 0
        Me.qmb20WSNotOver17.Name = "qmb20WSNotOver17"
        Me.qmb20WSNotOver17.ScrollBars = False
        Me.qmb20WSNotOver17.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver17.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver17.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver17.TabIndex = 25
        Me.qmb20WSNotOver17.Text = "0"
        Me.qmb20WSNotOver17.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver17.WordWrap = False
        '
        'qmb20WSOver17
        '
        Me.qmb20WSOver17.AutoCompleteCustomSource = False
        Me.qmb20WSOver17.AutoCompleteMode = False
        Me.qmb20WSOver17.AutoCompleteSource = False
        Me.qmb20WSOver17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver17.ChangeBackColorOnFocus = True
        Me.qmb20WSOver17.CharacterCasing = False
        Me.qmb20WSOver17.DisplayCommas = True
        Me.qmb20WSOver17.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver17.Editable = False
        Me.qmb20WSOver17.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver17.FormattedValue = "0"
        Me.qmb20WSOver17.GridReturnUnformatted = False
        Me.qmb20WSOver17.HideSelection = False
        Me.qmb20WSOver17.Lines = False
        Me.qmb20WSOver17.Location = New System.Drawing.Point(12, 284)
        Me.qmb20WSOver17.MaxAmount = 999999.0R
        Me.qmb20WSOver17.MaxLength = 7
        Me.qmb20WSOver17.MinAmount = 0.0R
        Me.qmb20WSOver17.MoneyPrecision = 0
        Me.qmb20WSOver17.Name = "qmb20WSOver17"
        Me.qmb20WSOver17.ReadOnly = True
        Me.qmb20WSOver17.ScrollBars = False
        Me.qmb20WSOver17.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver17.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver17.StripTabsFromClipboardText = True
        Me.qmb20WSOver17.TabIndex = 24
        Me.qmb20WSOver17.TabStop = False
        Me.qmb20WSOver17.Text = "0"
        Me.qmb20WSOver17.UnformattedValue = "0000000000"
        Me.qmb20WSOver17.WordWrap = False
        '
        'qmb20WSTaxBase16
        '
        Me.qmb20WSTaxBase16.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase16.AutoCompleteMode = False
        Me.qmb20WSTaxBase16.AutoCompleteSource = False
        Me.qmb20WSTaxBase16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase16.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase16.CharacterCasing = False
        Me.qmb20WSTaxBase16.DisplayCommas = True
        Me.qmb20WSTaxBase16.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase16.Editable = True
        Me.qmb20WSTaxBase16.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase16.FormattedValue = "0.00"
        Me.qmb20WSTaxBase16.GridReturnUnformatted = False
        Me.qmb20WSTaxBase16.HideSelection = False
        Me.qmb20WSTaxBase16.Lines = False
        Me.qmb20WSTaxBase16.Location = New System.Drawing.Point(206, 258)
        Me.qmb20WSTaxBase16.MaxLength = 10
        Me.qmb20WSTaxBase16.MinAmount = 0.0R
        Me.qmb20WSTaxBase16.Name = "qmb20WSTaxBase16"
        Me.qmb20WSTaxBase16.ScrollBars = False
        Me.qmb20WSTaxBase16.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase16.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase16.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase16.TabIndex = 22
        Me.qmb20WSTaxBase16.Text = "0.00"
        Me.qmb20WSTaxBase16.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase16.WordWrap = False
        '
        'qmb20WSNotOver16
        '
        Me.qmb20WSNotOver16.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver16.AutoCompleteMode = False
        Me.qmb20WSNotOver16.AutoCompleteSource = False
        Me.qmb20WSNotOver16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver16.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver16.CharacterCasing = False
        Me.qmb20WSNotOver16.DisplayCommas = True
        Me.qmb20WSNotOver16.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver16.Editable = True
        Me.qmb20WSNotOver16.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver16.FormattedValue = "0"
        Me.qmb20WSNotOver16.GridReturnUnformatted = False
        Me.qmb20WSNotOver16.HideSelection = False
        Me.qmb20WSNotOver16.Lines = False
        Me.qmb20WSNotOver16.Location = New System.Drawing.Point(106, 258)
        Me.qmb20WSNotOver16.MaxAmount = 999999.0R
        Me.qmb20WSNotOver16.MaxLength = 7
        Me.qmb20WSNotOver16.MinAmount = 0.0R
        Me.qmb20WSNotOver16.MoneyPrecision = 0
        Me.qmb20WSNotOver16.Name = "qmb20WSNotOver16"
        Me.qmb20WSNotOver16.ScrollBars = False
        Me.qmb20WSNotOver16.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver16.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver16.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver16.TabIndex = 21
        Me.qmb20WSNotOver16.Text = "0"
        Me.qmb20WSNotOver16.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver16.WordWrap = False
        '
        'qmb20WSOver16
        '
        Me.qmb20WSOver16.AutoCompleteCustomSource = False
        Me.qmb20WSOver16.AutoCompleteMode = False
        Me.qmb20WSOver16.AutoCompleteSource = False
        Me.qmb20WSOver16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver16.ChangeBackColorOnFocus = True
        Me.qmb20WSOver16.CharacterCasing = False
        Me.qmb20WSOver16.DisplayCommas = True
        Me.qmb20WSOver16.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver16.Editable = False
        Me.qmb20WSOver16.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver16.FormattedValue = "0"
        Me.qmb20WSOver16.GridReturnUnformatted = False
        Me.qmb20WSOver16.HideSelection = False
        Me.qmb20WSOver16.Lines = False
        Me.qmb20WSOver16.Location = New System.Drawing.Point(12, 258)
        Me.qmb20WSOver16.MaxAmount = 999999.0R
        Me.qmb20WSOver16.MaxLength = 7
        Me.qmb20WSOver16.MinAmount = 0.0R
        Me.qmb20WSOver16.MoneyPrecision = 0
        Me.qmb20WSOver16.Name = "qmb20WSOver16"
        Me.qmb20WSOver16.ReadOnly = True
        Me.qmb20WSOver16.ScrollBars = False
        Me.qmb20WSOver16.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver16.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver16.StripTabsFromClipboardText = True
        Me.qmb20WSOver16.TabIndex = 20
        Me.qmb20WSOver16.TabStop = False
        Me.qmb20WSOver16.Text = "0"
        Me.qmb20WSOver16.UnformattedValue = "0000000000"
        Me.qmb20WSOver16.WordWrap = False
        '
        'qmb20WSTaxBase15
        '
        Me.qmb20WSTaxBase15.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase15.AutoCompleteMode = False
        Me.qmb20WSTaxBase15.AutoCompleteSource = False
        Me.qmb20WSTaxBase15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase15.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase15.CharacterCasing = False
        Me.qmb20WSTaxBase15.DisplayCommas = True
        Me.qmb20WSTaxBase15.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase15.Editable = True
        Me.qmb20WSTaxBase15.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase15.FormattedValue = "0.00"
        Me.qmb20WSTaxBase15.GridReturnUnformatted = False
        Me.qmb20WSTaxBase15.HideSelection = False
        Me.qmb20WSTaxBase15.Lines = False
        Me.qmb20WSTaxBase15.Location = New System.Drawing.Point(206, 232)
        Me.qmb20WSTaxBase15.MaxLength = 10
        Me.qmb20WSTaxBase15.MinAmount = 0.0R
        Me.qmb20WSTaxBase15.Name = "qmb20WSTaxBase15"
        Me.qmb20WSTaxBase15.ScrollBars = False
        Me.qmb20WSTaxBase15.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase15.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase15.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase15.TabIndex = 18
        Me.qmb20WSTaxBase15.Text = "0.00"
        Me.qmb20WSTaxBase15.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase15.WordWrap = False
        '
        'qmb20WSNotOver15
        '
        Me.qmb20WSNotOver15.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver15.AutoCompleteMode = False
        Me.qmb20WSNotOver15.AutoCompleteSource = False
        Me.qmb20WSNotOver15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver15.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver15.CharacterCasing = False
        Me.qmb20WSNotOver15.DisplayCommas = True
        Me.qmb20WSNotOver15.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver15.Editable = True
        Me.qmb20WSNotOver15.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver15.FormattedValue = "0"
        Me.qmb20WSNotOver15.GridReturnUnformatted = False
        Me.qmb20WSNotOver15.HideSelection = False
        Me.qmb20WSNotOver15.Lines = False
        Me.qmb20WSNotOver15.Location = New System.Drawing.Point(106, 232)
        Me.qmb20WSNotOver15.MaxAmount = 999999.0R
        Me.qmb20WSNotOver15.MaxLength = 7
        Me.qmb20WSNotOver15.MinAmount = 0.0R
        Me.qmb20WSNotOver15.MoneyPrecision = 0
        Me.qmb20WSNotOver15.Name = "qmb20WSNotOver15"
        Me.qmb20WSNotOver15.ScrollBars = False
        Me.qmb20WSNotOver15.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver15.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver15.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver15.TabIndex = 17
        Me.qmb20WSNotOver15.Text = "0"
        Me.qmb20WSNotOver15.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver15.WordWrap = False
        '
        'qmb20WSOver15
        '
        Me.qmb20WSOver15.AutoCompleteCustomSource = False
        Me.qmb20WSOver15.AutoCompleteMode = False
        Me.qmb20WSOver15.AutoCompleteSource = False
        Me.qmb20WSOver15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver15.ChangeBackColorOnFocus = True
        Me.qmb20WSOver15.CharacterCasing = False
        Me.qmb20WSOver15.DisplayCommas = True
        Me.qmb20WSOver15.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver15.Editable = False
        Me.qmb20WSOver15.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver15.FormattedValue = "0"
        Me.qmb20WSOver15.GridReturnUnformatted = False
        Me.qmb20WSOver15.HideSelection = False
        Me.qmb20WSOver15.Lines = False
        Me.qmb20WSOver15.Location = New System.Drawing.Point(12, 232)
        Me.qmb20WSOver15.MaxAmount = 999999.0R
        Me.qmb20WSOver15.MaxLength = 7
        Me.qmb20WSOver15.MinAmount = 0.0R
        Me.qmb20WSOver15.MoneyPrecision = 0
        Me.qmb20WSOver15.Name = "qmb20WSOver15"
        Me.qmb20WSOver15.ReadOnly = True
        Me.qmb20WSOver15.ScrollBars = False
        Me.qmb20WSOver15.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver15.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver15.StripTabsFromClipboardText = True
        Me.qmb20WSOver15.TabIndex = 16
        Me.qmb20WSOver15.TabStop = False
        Me.qmb20WSOver15.Text = "0"
        Me.qmb20WSOver15.UnformattedValue = "0000000000"
        Me.qmb20WSOver15.WordWrap = False
        '
        'qmb20WSTaxBase14
        '
        Me.qmb20WSTaxBase14.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase14.AutoCompleteMode = False
        Me.qmb20WSTaxBase14.AutoCompleteSource = False
        Me.qmb20WSTaxBase14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase14.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase14.CharacterCasing = False
        Me.qmb20WSTaxBase14.DisplayCommas = True
        Me.qmb20WSTaxBase14.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase14.Editable = True
        Me.qmb20WSTaxBase14.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase14.FormattedValue = "0.00"
        Me.qmb20WSTaxBase14.GridReturnUnformatted = False
        Me.qmb20WSTaxBase14.HideSelection = False
        Me.qmb20WSTaxBase14.Lines = False
        Me.qmb20WSTaxBase14.Location = New System.Drawing.Point(206, 206)
        Me.qmb20WSTaxBase14.MaxLength = 10
        Me.qmb20WSTaxBase14.MinAmount = 0.0R
        Me.qmb20WSTaxBase14.Name = "qmb20WSTaxBase14"
        Me.qmb20WSTaxBase14.ScrollBars = False
        Me.qmb20WSTaxBase14.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase14.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase14.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase14.TabIndex = 14
        Me.qmb20WSTaxBase14.Text = "0.00"
        Me.qmb20WSTaxBase14.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase14.WordWrap = False
        '
        'qmb20WSNotOver14
        '
        Me.qmb20WSNotOver14.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver14.AutoCompleteMode = False
        Me.qmb20WSNotOver14.AutoCompleteSource = False
        Me.qmb20WSNotOver14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver14.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver14.CharacterCasing = False
        Me.qmb20WSNotOver14.DisplayCommas = True
        Me.qmb20WSNotOver14.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver14.Editable = True
        Me.qmb20WSNotOver14.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver14.FormattedValue = "0"
        Me.qmb20WSNotOver14.GridReturnUnformatted = False
        Me.qmb20WSNotOver14.HideSelection = False
        Me.qmb20WSNotOver14.Lines = False
        Me.qmb20WSNotOver14.Location = New System.Drawing.Point(106, 206)
        Me.qmb20WSNotOver14.MaxAmount = 999999.0R
        Me.qmb20WSNotOver14.MaxLength = 7
        Me.qmb20WSNotOver14.MinAmount = 0.0R
        Me.qmb20WSNotOver14.MoneyPrecision = 0
        Me.qmb20WSNotOver14.Name = "qmb20WSNotOver14"
        Me.qmb20WSNotOver14.ScrollBars = False
        Me.qmb20WSNotOver14.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver14.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver14.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver14.TabIndex = 13
        Me.qmb20WSNotOver14.Text = "0"
        Me.qmb20WSNotOver14.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver14.WordWrap = False
        '
        'qmb20WSOver14
        '
        Me.qmb20WSOver14.AutoCompleteCustomSource = False
        Me.qmb20WSOver14.AutoCompleteMode = False
        Me.qmb20WSOver14.AutoCompleteSource = False
        Me.qmb20WSOver14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver14.ChangeBackColorOnFocus = True
        Me.qmb20WSOver14.CharacterCasing = False
        Me.qmb20WSOver14.DisplayCommas = True
        Me.qmb20WSOver14.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver14.Editable = False
        Me.qmb20WSOver14.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver14.FormattedValue = "0"
        Me.qmb20WSOver14.GridReturnUnformatted = False
        Me.qmb20WSOver14.HideSelection = False
        Me.qmb20WSOver14.Lines = False
        Me.qmb20WSOver14.Location = New System.Drawing.Point(12, 206)
        Me.qmb20WSOver14.MaxAmount = 999999.0R
        Me.qmb20WSOver14.MaxLength = 7
        Me.qmb20WSOver14.MinAmount = 0.0R
        Me.qmb20WSOver14.MoneyPrecision = 0
        Me.qmb20WSOver14.Name = "qmb20WSOver14"
        Me.qmb20WSOver14.ReadOnly = True
        Me.qmb20WSOver14.ScrollBars = False
        Me.qmb20WSOver14.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver14.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver14.StripTabsFromClipboardText = True
        Me.qmb20WSOver14.TabIndex = 12
        Me.qmb20WSOver14.TabStop = False
        Me.qmb20WSOver14.Text = "0"
        Me.qmb20WSOver14.UnformattedValue = "0000000000"
        Me.qmb20WSOver14.WordWrap = False
        '
        'qmb20WSTaxBase13
        '
        Me.qmb20WSTaxBase13.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase13.AutoCompleteMode = False
        Me.qmb20WSTaxBase13.AutoCompleteSource = False
        Me.qmb20WSTaxBase13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase13.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase13.CharacterCasing = False
        Me.qmb20WSTaxBase13.DisplayCommas = True
        Me.qmb20WSTaxBase13.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase13.Editable = True
        Me.qmb20WSTaxBase13.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase13.FormattedValue = "0.00"
        Me.qmb20WSTaxBase13.GridReturnUnformatted = False
        Me.qmb20WSTaxBase13.HideSelection = False
        Me.qmb20WSTaxBase13.Lines = False
        Me.qmb20WSTaxBase13.Location = New System.Drawing.Point(206, 180)
        Me.qmb20WSTaxBase13.MaxLength = 10
        Me.qmb20WSTaxBase13.MinAmount = 0.0R
        Me.qmb20WSTaxBase13.Name = "qmb20WSTaxBase13"
        Me.qmb20WSTaxBase13.ScrollBars = False
        Me.qmb20WSTaxBase13.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase13.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase13.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase13.TabIndex = 10
        Me.qmb20WSTaxBase13.Text = "0.00"
        Me.qmb20WSTaxBase13.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase13.WordWrap = False
        '
        'qmb20WSNotOver13
        '
        Me.qmb20WSNotOver13.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver13.AutoCompleteMode = False
        Me.qmb20WSNotOver13.AutoCompleteSource = False
        Me.qmb20WSNotOver13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver13.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver13.CharacterCasing = False
        Me.qmb20WSNotOver13.DisplayCommas = True
        Me.qmb20WSNotOver13.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver13.Editable = True
        Me.qmb20WSNotOver13.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver13.FormattedValue = "0"
        Me.qmb20WSNotOver13.GridReturnUnformatted = False
        Me.qmb20WSNotOver13.HideSelection = False
        Me.qmb20WSNotOver13.Lines = False
        Me.qmb20WSNotOver13.Location = New System.Drawing.Point(106, 180)
        Me.qmb20WSNotOver13.MaxAmount = 999999.0R
        Me.qmb20WSNotOver13.MaxLength = 7
        Me.qmb20WSNotOver13.MinAmount = 0.0R
        Me.qmb20WSNotOver13.MoneyPrecision = 0
        Me.qmb20WSNotOver13.Name = "qmb20WSNotOver13"
        Me.qmb20WSNotOver13.ScrollBars = False
        Me.qmb20WSNotOver13.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver13.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver13.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver13.TabIndex = 9
        Me.qmb20WSNotOver13.Text = "0"
        Me.qmb20WSNotOver13.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver13.WordWrap = False
        '
        'qmb20WSOver13
        '
        Me.qmb20WSOver13.AutoCompleteCustomSource = False
        Me.qmb20WSOver13.AutoCompleteMode = False
        Me.qmb20WSOver13.AutoCompleteSource = False
        Me.qmb20WSOver13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver13.ChangeBackColorOnFocus = True
        Me.qmb20WSOver13.CharacterCasing = False
        Me.qmb20WSOver13.DisplayCommas = True
        Me.qmb20WSOver13.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver13.Editable = False
        Me.qmb20WSOver13.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver13.FormattedValue = "0"
        Me.qmb20WSOver13.GridReturnUnformatted = False
        Me.qmb20WSOver13.HideSelection = False
        Me.qmb20WSOver13.Lines = False
        Me.qmb20WSOver13.Location = New System.Drawing.Point(12, 180)
        Me.qmb20WSOver13.MaxAmount = 999999.0R
        Me.qmb20WSOver13.MaxLength = 7
        Me.qmb20WSOver13.MinAmount = 0.0R
        Me.qmb20WSOver13.MoneyPrecision = 0
        Me.qmb20WSOver13.Name = "qmb20WSOver13"
        Me.qmb20WSOver13.ReadOnly = True
        Me.qmb20WSOver13.ScrollBars = False
        Me.qmb20WSOver13.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver13.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver13.StripTabsFromClipboardText = True
        Me.qmb20WSOver13.TabIndex = 8
        Me.qmb20WSOver13.TabStop = False
        Me.qmb20WSOver13.Text = "0"
        Me.qmb20WSOver13.UnformattedValue = "0000000000"
        Me.qmb20WSOver13.WordWrap = False
        '
        'qmb20WSTaxBase12
        '
        Me.qmb20WSTaxBase12.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase12.AutoCompleteMode = False
        Me.qmb20WSTaxBase12.AutoCompleteSource = False
        Me.qmb20WSTaxBase12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase12.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase12.CharacterCasing = False
        Me.qmb20WSTaxBase12.DisplayCommas = True
        Me.qmb20WSTaxBase12.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase12.Editable = True
        Me.qmb20WSTaxBase12.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase12.FormattedValue = "0.00"
        Me.qmb20WSTaxBase12.GridReturnUnformatted = False
        Me.qmb20WSTaxBase12.HideSelection = False
        Me.qmb20WSTaxBase12.Lines = False
        Me.qmb20WSTaxBase12.Location = New System.Drawing.Point(206, 154)
        Me.qmb20WSTaxBase12.MaxLength = 10
        Me.qmb20WSTaxBase12.MinAmount = 0.0R
        Me.qmb20WSTaxBase12.Name = "qmb20WSTaxBase12"
        Me.qmb20WSTaxBase12.ScrollBars = False
        Me.qmb20WSTaxBase12.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase12.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxBase12.StripTabsFromClipboardText = True
        Me.qmb20WSTaxBase12.TabIndex = 6
        Me.qmb20WSTaxBase12.Text = "0.00"
        Me.qmb20WSTaxBase12.UnformattedValue = "0000000000"
        Me.qmb20WSTaxBase12.WordWrap = False
        '
        'qmb20WSNotOver12
        '
        Me.qmb20WSNotOver12.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver12.AutoCompleteMode = False
        Me.qmb20WSNotOver12.AutoCompleteSource = False
        Me.qmb20WSNotOver12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver12.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver12.CharacterCasing = False
        Me.qmb20WSNotOver12.DisplayCommas = True
        Me.qmb20WSNotOver12.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver12.Editable = True
        Me.qmb20WSNotOver12.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver12.FormattedValue = "0"
        Me.qmb20WSNotOver12.GridReturnUnformatted = False
        Me.qmb20WSNotOver12.HideSelection = False
        Me.qmb20WSNotOver12.Lines = False
        Me.qmb20WSNotOver12.Location = New System.Drawing.Point(106, 154)
        Me.qmb20WSNotOver12.MaxAmount = 999999.0R
        Me.qmb20WSNotOver12.MaxLength = 7
        Me.qmb20WSNotOver12.MinAmount = 0.0R
        Me.qmb20WSNotOver12.MoneyPrecision = 0
        Me.qmb20WSNotOver12.Name = "qmb20WSNotOver12"
        Me.qmb20WSNotOver12.ScrollBars = False
        Me.qmb20WSNotOver12.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver12.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver12.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver12.TabIndex = 5
        Me.qmb20WSNotOver12.Text = "0"
        Me.qmb20WSNotOver12.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver12.WordWrap = False
        '
        'qmb20WSOver12
        '
        Me.qmb20WSOver12.AutoCompleteCustomSource = False
        Me.qmb20WSOver12.AutoCompleteMode = False
        Me.qmb20WSOver12.AutoCompleteSource = False
        Me.qmb20WSOver12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver12.ChangeBackColorOnFocus = True
        Me.qmb20WSOver12.CharacterCasing = False
        Me.qmb20WSOver12.DisplayCommas = True
        Me.qmb20WSOver12.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver12.Editable = False
        Me.qmb20WSOver12.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver12.FormattedValue = "0"
        Me.qmb20WSOver12.GridReturnUnformatted = False
        Me.qmb20WSOver12.HideSelection = False
        Me.qmb20WSOver12.Lines = False
        Me.qmb20WSOver12.Location = New System.Drawing.Point(12, 154)
        Me.qmb20WSOver12.MaxAmount = 999999.0R
        Me.qmb20WSOver12.MaxLength = 7
        Me.qmb20WSOver12.MinAmount = 0.0R
        Me.qmb20WSOver12.MoneyPrecision = 0
        Me.qmb20WSOver12.Name = "qmb20WSOver12"
        Me.qmb20WSOver12.ReadOnly = True
        Me.qmb20WSOver12.ScrollBars = False
        Me.qmb20WSOver12.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver12.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver12.StripTabsFromClipboardText = True
        Me.qmb20WSOver12.TabIndex = 4
        Me.qmb20WSOver12.TabStop = False
        Me.qmb20WSOver12.Text = "0"
        Me.qmb20WSOver12.UnformattedValue = "0000000000"
        Me.qmb20WSOver12.WordWrap = False
        '
        'qmb20WSNotOver11
        '
        Me.qmb20WSNotOver11.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver11.AutoCompleteMode = False
        Me.qmb20WSNotOver11.AutoCompleteSource = False
        Me.qmb20WSNotOver11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver11.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver11.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver11.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver11.CharacterCasing = False
        Me.qmb20WSNotOver11.DisplayCommas = True
        Me.qmb20WSNotOver11.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver11.Editable = True
        Me.qmb20WSNotOver11.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver11.FormattedValue = "0"
        Me.qmb20WSNotOver11.GridReturnUnformatted = False
        Me.qmb20WSNotOver11.HideSelection = False
        Me.qmb20WSNotOver11.Lines = False
        Me.qmb20WSNotOver11.Location = New System.Drawing.Point(106, 128)
        Me.qmb20WSNotOver11.MaxAmount = 999999.0R
        Me.qmb20WSNotOver11.MaxLength = 7
        Me.qmb20WSNotOver11.MinAmount = 0.0R
        Me.qmb20WSNotOver11.MoneyPrecision = 0
        Me.qmb20WSNotOver11.Name = "qmb20WSNotOver11"
        Me.qmb20WSNotOver11.ScrollBars = False
        Me.qmb20WSNotOver11.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver11.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver11.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver11.TabIndex = 2
        Me.qmb20WSNotOver11.Text = "0"
        Me.qmb20WSNotOver11.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver11.WordWrap = False
        '
        'qmb20WSOver11
        '
        Me.qmb20WSOver11.AutoCompleteCustomSource = False
        Me.qmb20WSOver11.AutoCompleteMode = False
        Me.qmb20WSOver11.AutoCompleteSource = False
        Me.qmb20WSOver11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver11.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver11.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver11.ChangeBackColorOnFocus = True
        Me.qmb20WSOver11.CharacterCasing = False
        Me.qmb20WSOver11.DisplayCommas = True
        Me.qmb20WSOver11.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver11.Editable = False
        Me.qmb20WSOver11.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver11.FormattedValue = "0"
        Me.qmb20WSOver11.GridReturnUnformatted = False
        Me.qmb20WSOver11.HideSelection = False
        Me.qmb20WSOver11.Lines = False
        Me.qmb20WSOver11.Location = New System.Drawing.Point(12, 128)
        Me.qmb20WSOver11.MaxAmount = 999999.0R
        Me.qmb20WSOver11.MaxLength = 7
        Me.qmb20WSOver11.MinAmount = 0.0R
        Me.qmb20WSOver11.MoneyPrecision = 0
        Me.qmb20WSOver11.Name = "qmb20WSOver11"
        Me.qmb20WSOver11.ReadOnly = True
        Me.qmb20WSOver11.ScrollBars = False
        Me.qmb20WSOver11.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver11.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver11.StripTabsFromClipboardText = True
        Me.qmb20WSOver11.TabIndex = 1
        Me.qmb20WSOver11.TabStop = False
        Me.qmb20WSOver11.Text = "0"
        Me.qmb20WSOver11.UnformattedValue = "0000000000"
        Me.qmb20WSOver11.WordWrap = False
        '
        'qmb20WSNotOver10
        '
        Me.qmb20WSNotOver10.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver10.AutoCompleteMode = False
        Me.qmb20WSNotOver10.AutoCompleteSource = False
        Me.qmb20WSNotOver10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver10.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver10.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver10.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver10.CharacterCasing = False
        Me.qmb20WSNotOver10.DisplayCommas = True
        Me.qmb20WSNotOver10.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver10.Editable = True
        Me.qmb20WSNotOver10.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver10.FormattedValue = "0"
        Me.qmb20WSNotOver10.GridReturnUnformatted = False
        Me.qmb20WSNotOver10.HideSelection = False
        Me.qmb20WSNotOver10.Lines = False
        Me.qmb20WSNotOver10.Location = New System.Drawing.Point(106, 78)
        Me.qmb20WSNotOver10.MaxAmount = 999999.0R
        Me.qmb20WSNotOver10.MaxLength = 7
        Me.qmb20WSNotOver10.MinAmount = 0.0R
        Me.qmb20WSNotOver10.MoneyPrecision = 0
        Me.qmb20WSNotOver10.Name = "qmb20WSNotOver10"
        Me.qmb20WSNotOver10.ScrollBars = False
        Me.qmb20WSNotOver10.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver10.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver10.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver10.TabIndex = 0
        Me.qmb20WSNotOver10.Text = "0"
        Me.qmb20WSNotOver10.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver10.WordWrap = False
        '
        'TeltanorLabel225
        '
        Me.TeltanorLabel225.AutoSize = True
        Me.TeltanorLabel225.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel225.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel225.BorderWidth = 1.3!
        Me.TeltanorLabel225.Location = New System.Drawing.Point(12, 55)
        Me.TeltanorLabel225.Name = "TeltanorLabel225"
        Me.TeltanorLabel225.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel225.Size = New System.Drawing.Size(41, 13)
        Me.TeltanorLabel225.TabIndex = 1
        Me.TeltanorLabel225.Text = "Wages"
        Me.TeltanorLabel225.WillDrawBorder = True
        '
        'TeltanorLabel226
        '
        Me.TeltanorLabel226.AutoSize = True
        Me.TeltanorLabel226.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel226.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel226.BorderWidth = 1.3!
        Me.TeltanorLabel226.Location = New System.Drawing.Point(12, 26)
        Me.TeltanorLabel226.Name = "TeltanorLabel226"
        Me.TeltanorLabel226.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel226.Size = New System.Drawing.Size(107, 13)
        Me.TeltanorLabel226.TabIndex = 0

    End Sub

End Class
