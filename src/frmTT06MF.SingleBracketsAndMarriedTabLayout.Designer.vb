Imports QSSNETShared.clsUtilities

Partial Class frmTT06MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.qmbTxsit05NotOver3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver3.FormattedValue = "0"
        Me.qmbTxsit05NotOver3.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver3.HideSelection = False
        Me.qmbTxsit05NotOver3.Lines = False
        Me.qmbTxsit05NotOver3.Location = New System.Drawing.Point(100, 206)
        Me.qmbTxsit05NotOver3.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver3.MaxLength = 7
        Me.qmbTxsit05NotOver3.MinAmount = 0.0R
        Me.qmbTxsit05NotOver3.MoneyPrecision = 0
        Me.qmbTxsit05NotOver3.Name = "qmbTxsit05NotOver3"
        Me.qmbTxsit05NotOver3.ScrollBars = False
        Me.qmbTxsit05NotOver3.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver3.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver3.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver3.TabIndex = 30
        Me.qmbTxsit05NotOver3.Text = "0"
        Me.qmbTxsit05NotOver3.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver3.WordWrap = False
        '
        'qmbTxsit05Over3
        '
        Me.qmbTxsit05Over3.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over3.AutoCompleteMode = False
        Me.qmbTxsit05Over3.AutoCompleteSource = False
        Me.qmbTxsit05Over3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over3.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over3.CharacterCasing = False
        Me.qmbTxsit05Over3.DisplayCommas = True
        Me.qmbTxsit05Over3.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over3.Editable = False
        Me.qmbTxsit05Over3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over3.FormattedValue = "0"
        Me.qmbTxsit05Over3.GridReturnUnformatted = False
        Me.qmbTxsit05Over3.HideSelection = False
        Me.qmbTxsit05Over3.Lines = False
        Me.qmbTxsit05Over3.Location = New System.Drawing.Point(12, 206)
        Me.qmbTxsit05Over3.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over3.MaxLength = 7
        Me.qmbTxsit05Over3.MinAmount = 0.0R
        Me.qmbTxsit05Over3.MoneyPrecision = 0
        Me.qmbTxsit05Over3.Name = "qmbTxsit05Over3"
        Me.qmbTxsit05Over3.ReadOnly = True
        Me.qmbTxsit05Over3.ScrollBars = False
        Me.qmbTxsit05Over3.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over3.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over3.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over3.TabIndex = 29
        Me.qmbTxsit05Over3.TabStop = False
        Me.qmbTxsit05Over3.Text = "0"
        Me.qmbTxsit05Over3.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over3.WordWrap = False
        '
        'qmbTxsit05TaxBase0
        '
        Me.qmbTxsit05TaxBase0.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase0.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase0.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase0.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase0.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase0.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase0.CharacterCasing = False
        Me.qmbTxsit05TaxBase0.DisplayCommas = True
        Me.qmbTxsit05TaxBase0.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase0.Editable = True
        Me.qmbTxsit05TaxBase0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase0.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase0.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase0.HideSelection = False
        Me.qmbTxsit05TaxBase0.Lines = False
        Me.qmbTxsit05TaxBase0.Location = New System.Drawing.Point(401, 128)
        Me.qmbTxsit05TaxBase0.MaxLength = 10
        Me.qmbTxsit05TaxBase0.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase0.Name = "qmbTxsit05TaxBase0"
        Me.qmbTxsit05TaxBase0.ScrollBars = False
        Me.qmbTxsit05TaxBase0.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase0.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase0.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase0.TabIndex = 14
        Me.qmbTxsit05TaxBase0.Text = "0.00"
        Me.qmbTxsit05TaxBase0.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase0.WordWrap = False
        '
        'qmbTxsit05TaxBase1
        '
        Me.qmbTxsit05TaxBase1.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase1.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase1.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase1.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase1.CharacterCasing = False
        Me.qmbTxsit05TaxBase1.DisplayCommas = True
        Me.qmbTxsit05TaxBase1.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase1.Editable = True
        Me.qmbTxsit05TaxBase1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase1.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase1.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase1.HideSelection = False
        Me.qmbTxsit05TaxBase1.Lines = False
        Me.qmbTxsit05TaxBase1.Location = New System.Drawing.Point(401, 154)
        Me.qmbTxsit05TaxBase1.MaxLength = 10
        Me.qmbTxsit05TaxBase1.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase1.Name = "qmbTxsit05TaxBase1"
        Me.qmbTxsit05TaxBase1.ScrollBars = False
        Me.qmbTxsit05TaxBase1.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase1.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase1.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase1.TabIndex = 21
        Me.qmbTxsit05TaxBase1.Text = "0.00"
        Me.qmbTxsit05TaxBase1.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase1.WordWrap = False
        '
        'qmbTxsit05TaxBase2
        '
        Me.qmbTxsit05TaxBase2.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase2.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase2.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase2.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase2.CharacterCasing = False
        Me.qmbTxsit05TaxBase2.DisplayCommas = True
        Me.qmbTxsit05TaxBase2.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase2.Editable = True
        Me.qmbTxsit05TaxBase2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase2.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase2.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase2.HideSelection = False
        Me.qmbTxsit05TaxBase2.Lines = False
        Me.qmbTxsit05TaxBase2.Location = New System.Drawing.Point(401, 180)
        Me.qmbTxsit05TaxBase2.MaxLength = 10
        Me.qmbTxsit05TaxBase2.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase2.Name = "qmbTxsit05TaxBase2"
        Me.qmbTxsit05TaxBase2.ScrollBars = False
        Me.qmbTxsit05TaxBase2.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase2.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase2.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase2.TabIndex = 28
        Me.qmbTxsit05TaxBase2.Text = "0.00"
        Me.qmbTxsit05TaxBase2.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase2.WordWrap = False
        '
        'qmbTxsit05NotOver2
        '
        Me.qmbTxsit05NotOver2.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver2.AutoCompleteMode = False
        Me.qmbTxsit05NotOver2.AutoCompleteSource = False
        Me.qmbTxsit05NotOver2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver2.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver2.CharacterCasing = False
        Me.qmbTxsit05NotOver2.DisplayCommas = True
        Me.qmbTxsit05NotOver2.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver2.Editable = True
        Me.qmbTxsit05NotOver2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver2.FormattedValue = "0"
        Me.qmbTxsit05NotOver2.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver2.HideSelection = False
        Me.qmbTxsit05NotOver2.Lines = False
        Me.qmbTxsit05NotOver2.Location = New System.Drawing.Point(100, 180)
        Me.qmbTxsit05NotOver2.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver2.MaxLength = 7
        Me.qmbTxsit05NotOver2.MinAmount = 0.0R
        Me.qmbTxsit05NotOver2.MoneyPrecision = 0
        Me.qmbTxsit05NotOver2.Name = "qmbTxsit05NotOver2"
        Me.qmbTxsit05NotOver2.ScrollBars = False
        Me.qmbTxsit05NotOver2.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver2.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver2.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver2.TabIndex = 23
        Me.qmbTxsit05NotOver2.Text = "0"
        Me.qmbTxsit05NotOver2.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver2.WordWrap = False
        '
        'qmbTxsit05Over2
        '
        Me.qmbTxsit05Over2.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over2.AutoCompleteMode = False
        Me.qmbTxsit05Over2.AutoCompleteSource = False
        Me.qmbTxsit05Over2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over2.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over2.CharacterCasing = False
        Me.qmbTxsit05Over2.DisplayCommas = True
        Me.qmbTxsit05Over2.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over2.Editable = False
        Me.qmbTxsit05Over2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over2.FormattedValue = "0"
        Me.qmbTxsit05Over2.GridReturnUnformatted = False
        Me.qmbTxsit05Over2.HideSelection = False
        Me.qmbTxsit05Over2.Lines = False
        Me.qmbTxsit05Over2.Location = New System.Drawing.Point(12, 180)
        Me.qmbTxsit05Over2.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over2.MaxLength = 7
        Me.qmbTxsit05Over2.MinAmount = 0.0R
        Me.qmbTxsit05Over2.MoneyPrecision = 0
        Me.qmbTxsit05Over2.Name = "qmbTxsit05Over2"
        Me.qmbTxsit05Over2.ReadOnly = True
        Me.qmbTxsit05Over2.ScrollBars = False
        Me.qmbTxsit05Over2.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over2.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over2.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over2.TabIndex = 22
        Me.qmbTxsit05Over2.TabStop = False
        Me.qmbTxsit05Over2.Text = "0"
        Me.qmbTxsit05Over2.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over2.WordWrap = False
        '
        'qmbTxsit05NotOver0
        '
        Me.qmbTxsit05NotOver0.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver0.AutoCompleteMode = False
        Me.qmbTxsit05NotOver0.AutoCompleteSource = False
        Me.qmbTxsit05NotOver0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver0.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver0.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver0.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver0.CharacterCasing = False
        Me.qmbTxsit05NotOver0.DisplayCommas = True
        Me.qmbTxsit05NotOver0.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver0.Editable = True
        Me.qmbTxsit05NotOver0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver0.FormattedValue = "0"
        Me.qmbTxsit05NotOver0.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver0.HideSelection = False
        Me.qmbTxsit05NotOver0.Lines = False
        Me.qmbTxsit05NotOver0.Location = New System.Drawing.Point(100, 128)
        Me.qmbTxsit05NotOver0.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver0.MaxLength = 7
        Me.qmbTxsit05NotOver0.MinAmount = 0.0R
        Me.qmbTxsit05NotOver0.MoneyPrecision = 0
        Me.qmbTxsit05NotOver0.Name = "qmbTxsit05NotOver0"
        Me.qmbTxsit05NotOver0.ScrollBars = False
        Me.qmbTxsit05NotOver0.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver0.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver0.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver0.TabIndex = 9
        Me.qmbTxsit05NotOver0.Text = "0"
        Me.qmbTxsit05NotOver0.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver0.WordWrap = False
        '
        'qmbTxsit05NotOver1
        '
        Me.qmbTxsit05NotOver1.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver1.AutoCompleteMode = False
        Me.qmbTxsit05NotOver1.AutoCompleteSource = False
        Me.qmbTxsit05NotOver1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver1.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver1.CharacterCasing = False
        Me.qmbTxsit05NotOver1.DisplayCommas = True
        Me.qmbTxsit05NotOver1.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver1.Editable = True
        Me.qmbTxsit05NotOver1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver1.FormattedValue = "0"
        Me.qmbTxsit05NotOver1.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver1.HideSelection = False
        Me.qmbTxsit05NotOver1.Lines = False
        Me.qmbTxsit05NotOver1.Location = New System.Drawing.Point(100, 154)
        Me.qmbTxsit05NotOver1.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver1.MaxLength = 7
        Me.qmbTxsit05NotOver1.MinAmount = 0.0R
        Me.qmbTxsit05NotOver1.MoneyPrecision = 0
        Me.qmbTxsit05NotOver1.Name = "qmbTxsit05NotOver1"
        Me.qmbTxsit05NotOver1.ScrollBars = False
        Me.qmbTxsit05NotOver1.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver1.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver1.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver1.TabIndex = 16
        Me.qmbTxsit05NotOver1.Text = "0"
        Me.qmbTxsit05NotOver1.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver1.WordWrap = False
        '
        'qmbTxsit05Over0
        '
        Me.qmbTxsit05Over0.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over0.AutoCompleteMode = False
        Me.qmbTxsit05Over0.AutoCompleteSource = False
        Me.qmbTxsit05Over0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over0.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over0.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over0.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over0.CharacterCasing = False
        Me.qmbTxsit05Over0.DisplayCommas = True
        Me.qmbTxsit05Over0.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over0.Editable = False
        Me.qmbTxsit05Over0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over0.FormattedValue = "0"
        Me.qmbTxsit05Over0.GridReturnUnformatted = False
        Me.qmbTxsit05Over0.HideSelection = False
        Me.qmbTxsit05Over0.Lines = False
        Me.qmbTxsit05Over0.Location = New System.Drawing.Point(12, 128)
        Me.qmbTxsit05Over0.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over0.MaxLength = 7
        Me.qmbTxsit05Over0.MinAmount = 0.0R
        Me.qmbTxsit05Over0.MoneyPrecision = 0
        Me.qmbTxsit05Over0.Name = "qmbTxsit05Over0"
        Me.qmbTxsit05Over0.ReadOnly = True
        Me.qmbTxsit05Over0.ScrollBars = False
        Me.qmbTxsit05Over0.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over0.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over0.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over0.TabIndex = 8
        Me.qmbTxsit05Over0.TabStop = False
        Me.qmbTxsit05Over0.Text = "0"
        Me.qmbTxsit05Over0.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over0.WordWrap = False
        '
        'qmbTxsit05Over1
        '
        Me.qmbTxsit05Over1.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over1.AutoCompleteMode = False
        Me.qmbTxsit05Over1.AutoCompleteSource = False
        Me.qmbTxsit05Over1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over1.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over1.CharacterCasing = False
        Me.qmbTxsit05Over1.DisplayCommas = True
        Me.qmbTxsit05Over1.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over1.Editable = False
        Me.qmbTxsit05Over1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over1.FormattedValue = "0"
        Me.qmbTxsit05Over1.GridReturnUnformatted = False
        Me.qmbTxsit05Over1.HideSelection = False
        Me.qmbTxsit05Over1.Lines = False
        Me.qmbTxsit05Over1.Location = New System.Drawing.Point(12, 154)
        Me.qmbTxsit05Over1.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over1.MaxLength = 7
        Me.qmbTxsit05Over1.MinAmount = 0.0R
        Me.qmbTxsit05Over1.MoneyPrecision = 0
        Me.qmbTxsit05Over1.Name = "qmbTxsit05Over1"
        Me.qmbTxsit05Over1.ReadOnly = True
        Me.qmbTxsit05Over1.ScrollBars = False
        Me.qmbTxsit05Over1.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over1.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over1.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over1.TabIndex = 15
        Me.qmbTxsit05Over1.TabStop = False
        Me.qmbTxsit05Over1.Text = "0"
        Me.qmbTxsit05Over1.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over1.WordWrap = False
        '
        'TeltanorLabel19
        '
        Me.TeltanorLabel19.AutoSize = True
        Me.TeltanorLabel19.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel19.BorderWidth = 1.3!
        Me.TeltanorLabel19.Location = New System.Drawing.Point(12, 76)
        Me.TeltanorLabel19.Name = "TeltanorLabel19"
        Me.TeltanorLabel19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.Size = New System.Drawing.Size(60, 26)
        Me.TeltanorLabel19.TabIndex = 1
        Me.TeltanorLabel19.Text = "If taxable" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "income is..."
        Me.TeltanorLabel19.WillDrawBorder = True
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(12, 26)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(348, 13)
        Me.TeltanorLabel7.TabIndex = 0
        Me.TeltanorLabel7.Text = "SINGLE persons, dual income married, or married with multiple employers"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(570, 406)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Method B MARRIED"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.qlTxsit05Over19)
        Me.GroupBox4.Controls.Add(Me.qlTxsit05Over18)
        Me.GroupBox4.Controls.Add(Me.qlTxsit05Over17)
        Me.GroupBox4.Controls.Add(Me.qlTxsit05Over16)
        Me.GroupBox4.Controls.Add(Me.qlTxsit05Over15)
        Me.GroupBox4.Controls.Add(Me.qlTxsit05Over14)
        Me.GroupBox4.Controls.Add(Me.qlTxsit05Over13)
        Me.GroupBox4.Controls.Add(Me.qlTxsit05Over12)
        Me.GroupBox4.Controls.Add(Me.qlTxsit05Over10)
        Me.GroupBox4.Controls.Add(Me.qlTxsit05Over11)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel58)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxPct19)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxPct18)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxPct17)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxPct16)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxPct15)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel141)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel61)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxPct14)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel62)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxPct13)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel63)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxPct12)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel64)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxPct10)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxPct11)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel65)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel66)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel67)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel68)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel69)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel70)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel71)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel72)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel73)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel140)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel74)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel75)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel76)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel77)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel78)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel79)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel80)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel81)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel82)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel83)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxBase19)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxBase18)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05NotOver19)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05NotOver18)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05Over19)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05Over18)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxBase17)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05NotOver17)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05Over17)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxBase16)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05NotOver16)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05Over16)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxBase15)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05NotOver15)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05Over15)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxBase14)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05NotOver14)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05Over14)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxBase13)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05NotOver13)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05Over13)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxBase12)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05NotOver12)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05Over12)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxBase10)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05TaxBase11)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05NotOver11)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05Over11)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05NotOver10)
        Me.GroupBox4.Controls.Add(Me.qmbTxsit05Over10)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel130)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel84)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(564, 400)
        Me.GroupBox4.TabIndex = 48
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Method B---Exact Calculation Method (Annual Payroll Period)"
        '
        'qlTxsit05Over19
        '
        Me.qlTxsit05Over19.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over19.BorderWidth = 1.3!
        Me.qlTxsit05Over19.Location = New System.Drawing.Point(283, 365)
        Me.qlTxsit05Over19.Name = "qlTxsit05Over19"
        Me.qlTxsit05Over19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over19.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over19.TabIndex = 74
        Me.qlTxsit05Over19.Text = "0"
        Me.qlTxsit05Over19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over19.WillDrawBorder = True
        '
        'qlTxsit05Over18
        '
        Me.qlTxsit05Over18.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over18.BorderWidth = 1.3!
        Me.qlTxsit05Over18.Location = New System.Drawing.Point(283, 339)
        Me.qlTxsit05Over18.Name = "qlTxsit05Over18"
        Me.qlTxsit05Over18.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over18.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over18.TabIndex = 67
        Me.qlTxsit05Over18.Text = "0"
        Me.qlTxsit05Over18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over18.WillDrawBorder = True
        '
        'qlTxsit05Over17
        '
        Me.qlTxsit05Over17.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over17.BorderWidth = 1.3!
        Me.qlTxsit05Over17.Location = New System.Drawing.Point(283, 313)
        Me.qlTxsit05Over17.Name = "qlTxsit05Over17"
        Me.qlTxsit05Over17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over17.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over17.TabIndex = 60
        Me.qlTxsit05Over17.Text = "0"
        Me.qlTxsit05Over17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over17.WillDrawBorder = True
        '
        'qlTxsit05Over16
        '
        Me.qlTxsit05Over16.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over16.BorderWidth = 1.3!
        Me.qlTxsit05Over16.Location = New System.Drawing.Point(283, 287)
        Me.qlTxsit05Over16.Name = "qlTxsit05Over16"
        Me.qlTxsit05Over16.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over16.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over16.TabIndex = 53
        Me.qlTxsit05Over16.Text = "0"
        Me.qlTxsit05Over16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over16.WillDrawBorder = True
        '
        'qlTxsit05Over15
        '
        Me.qlTxsit05Over15.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over15.BorderWidth = 1.3!
        Me.qlTxsit05Over15.Location = New System.Drawing.Point(283, 261)
        Me.qlTxsit05Over15.Name = "qlTxsit05Over15"
        Me.qlTxsit05Over15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over15.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over15.TabIndex = 46
        Me.qlTxsit05Over15.Text = "0"
        Me.qlTxsit05Over15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over15.WillDrawBorder = True
        '
        'qlTxsit05Over14
        '
        Me.qlTxsit05Over14.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over14.BorderWidth = 1.3!
        Me.qlTxsit05Over14.Location = New System.Drawing.Point(283, 235)
        Me.qlTxsit05Over14.Name = "qlTxsit05Over14"
        Me.qlTxsit05Over14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over14.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over14.TabIndex = 39
        Me.qlTxsit05Over14.Text = "0"
        Me.qlTxsit05Over14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over14.WillDrawBorder = True
        '
        'qlTxsit05Over13
        '
        Me.qlTxsit05Over13.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over13.BorderWidth = 1.3!
        Me.qlTxsit05Over13.Location = New System.Drawing.Point(283, 209)
        Me.qlTxsit05Over13.Name = "qlTxsit05Over13"
        Me.qlTxsit05Over13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over13.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over13.TabIndex = 32
        Me.qlTxsit05Over13.Text = "0"
        Me.qlTxsit05Over13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over13.WillDrawBorder = True
        '
        'qlTxsit05Over12
        '
        Me.qlTxsit05Over12.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over12.BorderWidth = 1.3!
        Me.qlTxsit05Over12.Location = New System.Drawing.Point(283, 183)
        Me.qlTxsit05Over12.Name = "qlTxsit05Over12"
        Me.qlTxsit05Over12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over12.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over12.TabIndex = 25
        Me.qlTxsit05Over12.Text = "0"
        Me.qlTxsit05Over12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over12.WillDrawBorder = True
        '
        'qlTxsit05Over10
        '
        Me.qlTxsit05Over10.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over10.BorderWidth = 1.3!
        Me.qlTxsit05Over10.Location = New System.Drawing.Point(283, 131)
        Me.qlTxsit05Over10.Name = "qlTxsit05Over10"
        Me.qlTxsit05Over10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over10.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over10.TabIndex = 11
        Me.qlTxsit05Over10.Text = "0"
        Me.qlTxsit05Over10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over10.WillDrawBorder = True
        '
        'qlTxsit05Over11
        '
        Me.qlTxsit05Over11.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over11.BorderWidth = 1.3!
        Me.qlTxsit05Over11.Location = New System.Drawing.Point(283, 157)
        Me.qlTxsit05Over11.Name = "qlTxsit05Over11"
        Me.qlTxsit05Over11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over11.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over11.TabIndex = 18
        Me.qlTxsit05Over11.Text = "0"
        Me.qlTxsit05Over11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over11.WillDrawBorder = True
        '
        'TeltanorLabel58
        '
        Me.TeltanorLabel58.AutoSize = True
        Me.TeltanorLabel58.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel58.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel58.BorderWidth = 1.3!
        Me.TeltanorLabel58.Location = New System.Drawing.Point(200, 76)
        Me.TeltanorLabel58.Name = "TeltanorLabel58"
        Me.TeltanorLabel58.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel58.Size = New System.Drawing.Size(112, 13)
        Me.TeltanorLabel58.TabIndex = 1
        Me.TeltanorLabel58.Text = "The computed tax is..."
        Me.TeltanorLabel58.WillDrawBorder = True
        '
        'qmbTxsit05TaxPct19
        '
        Me.qmbTxsit05TaxPct19.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct19.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct19.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct19.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct19.CharacterCasing = False
        Me.qmbTxsit05TaxPct19.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct19.Editable = True
        Me.qmbTxsit05TaxPct19.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct19.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct19.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct19.HideSelection = False
        Me.qmbTxsit05TaxPct19.Lines = False
        Me.qmbTxsit05TaxPct19.Location = New System.Drawing.Point(200, 362)
        Me.qmbTxsit05TaxPct19.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct19.MaxLength = 5
        Me.qmbTxsit05TaxPct19.MinAmount = 0.0R
        Me.qmbTxsit05TaxPct19.Name = "qmbTxsit05TaxPct19"
        Me.qmbTxsit05TaxPct19.ScrollBars = False
        Me.qmbTxsit05TaxPct19.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct19.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct19.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct19.TabIndex = 72
        Me.qmbTxsit05TaxPct19.Text = ".00"
        Me.qmbTxsit05TaxPct19.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct19.WordWrap = False
        '
        'qmbTxsit05TaxPct18
        '
        Me.qmbTxsit05TaxPct18.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct18.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct18.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct18.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct18.CharacterCasing = False
        Me.qmbTxsit05TaxPct18.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct18.Editable = True
        Me.qmbTxsit05TaxPct18.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct18.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct18.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct18.HideSelection = False
        Me.qmbTxsit05TaxPct18.Lines = False
        Me.qmbTxsit05TaxPct18.Location = New System.Drawing.Point(200, 336)
        Me.qmbTxsit05TaxPct18.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct18.MaxLength = 5
        Me.qmbTxsit05TaxPct18.MinAmount = 0.0R
        Me.qmbTxsit05TaxPct18.Name = "qmbTxsit05TaxPct18"
        Me.qmbTxsit05TaxPct18.ScrollBars = False
        Me.qmbTxsit05TaxPct18.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct18.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct18.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct18.TabIndex = 65
        Me.qmbTxsit05TaxPct18.Text = ".00"
        Me.qmbTxsit05TaxPct18.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct18.WordWrap = False
        '
        'qmbTxsit05TaxPct17
        '
        Me.qmbTxsit05TaxPct17.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct17.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct17.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct17.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct17.CharacterCasing = False
        Me.qmbTxsit05TaxPct17.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct17.Editable = True
        Me.qmbTxsit05TaxPct17.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct17.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct17.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct17.HideSelection = False
        Me.qmbTxsit05TaxPct17.Lines = False
        Me.qmbTxsit05TaxPct17.Location = New System.Drawing.Point(200, 310)
        Me.qmbTxsit05TaxPct17.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct17.MaxLength = 5
        Me.qmbTxsit05TaxPct17.MinAmount = 0.0R
        Me.qmbTxsit05TaxPct17.Name = "qmbTxsit05TaxPct17"
        Me.qmbTxsit05TaxPct17.ScrollBars = False
        Me.qmbTxsit05TaxPct17.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct17.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct17.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct17.TabIndex = 58
        Me.qmbTxsit05TaxPct17.Text = ".00"
        Me.qmbTxsit05TaxPct17.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct17.WordWrap = False
        '
        'qmbTxsit05TaxPct16
        '
        Me.qmbTxsit05TaxPct16.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct16.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct16.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct16.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct16.CharacterCasing = False
        Me.qmbTxsit05TaxPct16.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct16.Editable = True
        Me.qmbTxsit05TaxPct16.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct16.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct16.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct16.HideSelection = False
        Me.qmbTxsit05TaxPct16.Lines = False
        Me.qmbTxsit05TaxPct16.Location = New System.Drawing.Point(200, 284)
        Me.qmbTxsit05TaxPct16.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct16.MaxLength = 5
        Me.qmbTxsit05TaxPct16.MinAmount = 0.0R
        Me.qmbTxsit05TaxPct16.Name = "qmbTxsit05TaxPct16"
        Me.qmbTxsit05TaxPct16.ScrollBars = False
        Me.qmbTxsit05TaxPct16.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct16.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct16.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct16.TabIndex = 51
        Me.qmbTxsit05TaxPct16.Text = ".00"
        Me.qmbTxsit05TaxPct16.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct16.WordWrap = False
        '
        'qmbTxsit05TaxPct15
        '
        Me.qmbTxsit05TaxPct15.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct15.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct15.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct15.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct15.CharacterCasing = False
        Me.qmbTxsit05TaxPct15.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct15.Editable = True
        Me.qmbTxsit05TaxPct15.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct15.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct15.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct15.HideSelection = False
        Me.qmbTxsit05TaxPct15.Lines = False
        Me.qmbTxsit05TaxPct15.Location = New System.Drawing.Point(200, 258)
        Me.qmbTxsit05TaxPct15.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct15.MaxLength = 5
        Me.qmbTxsit05TaxPct15.MinAmount = 0.0R
        Me.qmbTxsit05TaxPct15.Name = "qmbTxsit05TaxPct15"
        Me.qmbTxsit05TaxPct15.ScrollBars = False
        Me.qmbTxsit05TaxPct15.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct15.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct15.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct15.TabIndex = 44
        Me.qmbTxsit05TaxPct15.Text = ".00"
        Me.qmbTxsit05TaxPct15.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct15.WordWrap = False
        '
        'TeltanorLabel141
        '
        Me.TeltanorLabel141.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel141.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel141.BorderWidth = 1.3!
        Me.TeltanorLabel141.Location = New System.Drawing.Point(254, 365)
        Me.TeltanorLabel141.Name = "TeltanorLabel141"
        Me.TeltanorLabel141.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel141.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel141.TabIndex = 73
        Me.TeltanorLabel141.Text = "%"
        Me.TeltanorLabel141.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel141.WillDrawBorder = True
        '
        'TeltanorLabel61
        '
        Me.TeltanorLabel61.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel61.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel61.BorderWidth = 1.3!
        Me.TeltanorLabel61.Location = New System.Drawing.Point(254, 339)
        Me.TeltanorLabel61.Name = "TeltanorLabel61"
        Me.TeltanorLabel61.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel61.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel61.TabIndex = 66
        Me.TeltanorLabel61.Text = "%"
        Me.TeltanorLabel61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel61.WillDrawBorder = True
        '
        'qmbTxsit05TaxPct14
        '
        Me.qmbTxsit05TaxPct14.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct14.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct14.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct14.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct14.CharacterCasing = False
        Me.qmbTxsit05TaxPct14.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct14.Editable = True
        Me.qmbTxsit05TaxPct14.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct14.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct14.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct14.HideSelection = False
        Me.qmbTxsit05TaxPct14.Lines = False
        Me.qmbTxsit05TaxPct14.Location = New System.Drawing.Point(200, 232)
        Me.qmbTxsit05TaxPct14.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct14.MaxLength = 5
        Me.qmbTxsit05TaxPct14.MinAmount = 0.0R
        Me.qmbTxsit05TaxPct14.Name = "qmbTxsit05TaxPct14"
        Me.qmbTxsit05TaxPct14.ScrollBars = False
        Me.qmbTxsit05TaxPct14.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct14.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct14.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct14.TabIndex = 37
        Me.qmbTxsit05TaxPct14.Text = ".00"
        Me.qmbTxsit05TaxPct14.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct14.WordWrap = False
        '
        'TeltanorLabel62
        '
        Me.TeltanorLabel62.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel62.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel62.BorderWidth = 1.3!
        Me.TeltanorLabel62.Location = New System.Drawing.Point(254, 313)
        Me.TeltanorLabel62.Name = "TeltanorLabel62"
        Me.TeltanorLabel62.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel62.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel62.TabIndex = 59
        Me.TeltanorLabel62.Text = "%"
        Me.TeltanorLabel62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel62.WillDrawBorder = True
        '
        'qmbTxsit05TaxPct13
        '
        Me.qmbTxsit05TaxPct13.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct13.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct13.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    End Sub

End Class
