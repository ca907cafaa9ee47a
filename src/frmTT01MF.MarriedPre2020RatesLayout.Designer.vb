Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.qmbTxfit00Over4.Name = "qmbTxfit00Over4"
        Me.qmbTxfit00Over4.ReadOnly = True
        Me.qmbTxfit00Over4.ScrollBars = False
        Me.qmbTxfit00Over4.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00Over4.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00Over4.StripTabsFromClipboardText = True
        Me.qmbTxfit00Over4.TabIndex = 28
        Me.qmbTxfit00Over4.TabStop = False
        Me.qmbTxfit00Over4.Text = "0"
        Me.qmbTxfit00Over4.UnformattedValue = "0000000000"
        Me.qmbTxfit00Over4.WordWrap = False
        '
        'qmbTxfit00TaxBase3
        '
        Me.qmbTxfit00TaxBase3.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxBase3.AutoCompleteMode = False
        Me.qmbTxfit00TaxBase3.AutoCompleteSource = False
        Me.qmbTxfit00TaxBase3.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00TaxBase3.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00TaxBase3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00TaxBase3.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxBase3.CharacterCasing = False
        Me.qmbTxfit00TaxBase3.DisplayCommas = True
        Me.qmbTxfit00TaxBase3.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxBase3.Editable = True
        Me.qmbTxfit00TaxBase3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00TaxBase3.FormattedValue = "0.00"
        Me.qmbTxfit00TaxBase3.GridReturnUnformatted = False
        Me.qmbTxfit00TaxBase3.HideSelection = False
        Me.qmbTxfit00TaxBase3.Lines = False
        Me.qmbTxfit00TaxBase3.Location = New System.Drawing.Point(206, 180)
        Me.qmbTxfit00TaxBase3.MaxLength = 10
        Me.qmbTxfit00TaxBase3.MinAmount = 0R
        Me.qmbTxfit00TaxBase3.Name = "qmbTxfit00TaxBase3"
        Me.qmbTxfit00TaxBase3.ScrollBars = False
        Me.qmbTxfit00TaxBase3.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00TaxBase3.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxBase3.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxBase3.TabIndex = 23
        Me.qmbTxfit00TaxBase3.Text = "0.00"
        Me.qmbTxfit00TaxBase3.UnformattedValue = "0000000000"
        Me.qmbTxfit00TaxBase3.WordWrap = False
        '
        'qmbTxfit00NotOver3
        '
        Me.qmbTxfit00NotOver3.AutoCompleteCustomSource = False
        Me.qmbTxfit00NotOver3.AutoCompleteMode = False
        Me.qmbTxfit00NotOver3.AutoCompleteSource = False
        Me.qmbTxfit00NotOver3.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00NotOver3.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NotOver3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NotOver3.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NotOver3.CharacterCasing = False
        Me.qmbTxfit00NotOver3.DisplayCommas = True
        Me.qmbTxfit00NotOver3.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NotOver3.Editable = True
        Me.qmbTxfit00NotOver3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NotOver3.FormattedValue = "0"
        Me.qmbTxfit00NotOver3.GridReturnUnformatted = False
        Me.qmbTxfit00NotOver3.HideSelection = False
        Me.qmbTxfit00NotOver3.Lines = False
        Me.qmbTxfit00NotOver3.Location = New System.Drawing.Point(106, 180)
        Me.qmbTxfit00NotOver3.MaxAmount = 999999.0R
        Me.qmbTxfit00NotOver3.MaxLength = 7
        Me.qmbTxfit00NotOver3.MinAmount = 0R
        Me.qmbTxfit00NotOver3.MoneyPrecision = 0
        Me.qmbTxfit00NotOver3.Name = "qmbTxfit00NotOver3"
        Me.qmbTxfit00NotOver3.ScrollBars = False
        Me.qmbTxfit00NotOver3.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00NotOver3.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NotOver3.StripTabsFromClipboardText = True
        Me.qmbTxfit00NotOver3.TabIndex = 22
        Me.qmbTxfit00NotOver3.Text = "0"
        Me.qmbTxfit00NotOver3.UnformattedValue = "0000000000"
        Me.qmbTxfit00NotOver3.WordWrap = False
        '
        'qmbTxfit00Over3
        '
        Me.qmbTxfit00Over3.AutoCompleteCustomSource = False
        Me.qmbTxfit00Over3.AutoCompleteMode = False
        Me.qmbTxfit00Over3.AutoCompleteSource = False
        Me.qmbTxfit00Over3.BackColor = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00Over3.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00Over3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00Over3.ChangeBackColorOnFocus = True
        Me.qmbTxfit00Over3.CharacterCasing = False
        Me.qmbTxfit00Over3.DisplayCommas = True
        Me.qmbTxfit00Over3.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00Over3.Editable = False
        Me.qmbTxfit00Over3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00Over3.FormattedValue = "0"
        Me.qmbTxfit00Over3.GridReturnUnformatted = False
        Me.qmbTxfit00Over3.HideSelection = False
        Me.qmbTxfit00Over3.Lines = False
        Me.qmbTxfit00Over3.Location = New System.Drawing.Point(12, 180)
        Me.qmbTxfit00Over3.MaxAmount = 999999.0R
        Me.qmbTxfit00Over3.MaxLength = 7
        Me.qmbTxfit00Over3.MinAmount = 0R
        Me.qmbTxfit00Over3.MoneyPrecision = 0
        Me.qmbTxfit00Over3.Name = "qmbTxfit00Over3"
        Me.qmbTxfit00Over3.ReadOnly = True
        Me.qmbTxfit00Over3.ScrollBars = False
        Me.qmbTxfit00Over3.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00Over3.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00Over3.StripTabsFromClipboardText = True
        Me.qmbTxfit00Over3.TabIndex = 21
        Me.qmbTxfit00Over3.TabStop = False
        Me.qmbTxfit00Over3.Text = "0"
        Me.qmbTxfit00Over3.UnformattedValue = "0000000000"
        Me.qmbTxfit00Over3.WordWrap = False
        '
        'qmbTxfit00TaxBase2
        '
        Me.qmbTxfit00TaxBase2.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxBase2.AutoCompleteMode = False
        Me.qmbTxfit00TaxBase2.AutoCompleteSource = False
        Me.qmbTxfit00TaxBase2.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00TaxBase2.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00TaxBase2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00TaxBase2.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxBase2.CharacterCasing = False
        Me.qmbTxfit00TaxBase2.DisplayCommas = True
        Me.qmbTxfit00TaxBase2.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxBase2.Editable = True
        Me.qmbTxfit00TaxBase2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00TaxBase2.FormattedValue = "0.00"
        Me.qmbTxfit00TaxBase2.GridReturnUnformatted = False
        Me.qmbTxfit00TaxBase2.HideSelection = False
        Me.qmbTxfit00TaxBase2.Lines = False
        Me.qmbTxfit00TaxBase2.Location = New System.Drawing.Point(206, 154)
        Me.qmbTxfit00TaxBase2.MaxLength = 10
        Me.qmbTxfit00TaxBase2.MinAmount = 0R
        Me.qmbTxfit00TaxBase2.Name = "qmbTxfit00TaxBase2"
        Me.qmbTxfit00TaxBase2.ScrollBars = False
        Me.qmbTxfit00TaxBase2.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00TaxBase2.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxBase2.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxBase2.TabIndex = 16
        Me.qmbTxfit00TaxBase2.Text = "0.00"
        Me.qmbTxfit00TaxBase2.UnformattedValue = "0000000000"
        Me.qmbTxfit00TaxBase2.WordWrap = False
        '
        'qmbTxfit00NotOver2
        '
        Me.qmbTxfit00NotOver2.AutoCompleteCustomSource = False
        Me.qmbTxfit00NotOver2.AutoCompleteMode = False
        Me.qmbTxfit00NotOver2.AutoCompleteSource = False
        Me.qmbTxfit00NotOver2.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00NotOver2.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NotOver2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NotOver2.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NotOver2.CharacterCasing = False
        Me.qmbTxfit00NotOver2.DisplayCommas = True
        Me.qmbTxfit00NotOver2.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NotOver2.Editable = True
        Me.qmbTxfit00NotOver2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NotOver2.FormattedValue = "0"
        Me.qmbTxfit00NotOver2.GridReturnUnformatted = False
        Me.qmbTxfit00NotOver2.HideSelection = False
        Me.qmbTxfit00NotOver2.Lines = False
        Me.qmbTxfit00NotOver2.Location = New System.Drawing.Point(106, 154)
        Me.qmbTxfit00NotOver2.MaxAmount = 999999.0R
        Me.qmbTxfit00NotOver2.MaxLength = 7
        Me.qmbTxfit00NotOver2.MinAmount = 0R
        Me.qmbTxfit00NotOver2.MoneyPrecision = 0
        Me.qmbTxfit00NotOver2.Name = "qmbTxfit00NotOver2"
        Me.qmbTxfit00NotOver2.ScrollBars = False
        Me.qmbTxfit00NotOver2.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00NotOver2.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NotOver2.StripTabsFromClipboardText = True
        Me.qmbTxfit00NotOver2.TabIndex = 15
        Me.qmbTxfit00NotOver2.Text = "0"
        Me.qmbTxfit00NotOver2.UnformattedValue = "0000000000"
        Me.qmbTxfit00NotOver2.WordWrap = False
        '
        'qmbTxfit00Over2
        '
        Me.qmbTxfit00Over2.AutoCompleteCustomSource = False
        Me.qmbTxfit00Over2.AutoCompleteMode = False
        Me.qmbTxfit00Over2.AutoCompleteSource = False
        Me.qmbTxfit00Over2.BackColor = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00Over2.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00Over2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00Over2.ChangeBackColorOnFocus = True
        Me.qmbTxfit00Over2.CharacterCasing = False
        Me.qmbTxfit00Over2.DisplayCommas = True
        Me.qmbTxfit00Over2.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00Over2.Editable = False
        Me.qmbTxfit00Over2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00Over2.FormattedValue = "0"
        Me.qmbTxfit00Over2.GridReturnUnformatted = False
        Me.qmbTxfit00Over2.HideSelection = False
        Me.qmbTxfit00Over2.Lines = False
        Me.qmbTxfit00Over2.Location = New System.Drawing.Point(12, 154)
        Me.qmbTxfit00Over2.MaxAmount = 999999.0R
        Me.qmbTxfit00Over2.MaxLength = 7
        Me.qmbTxfit00Over2.MinAmount = 0R
        Me.qmbTxfit00Over2.MoneyPrecision = 0
        Me.qmbTxfit00Over2.Name = "qmbTxfit00Over2"
        Me.qmbTxfit00Over2.ReadOnly = True
        Me.qmbTxfit00Over2.ScrollBars = False
        Me.qmbTxfit00Over2.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00Over2.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00Over2.StripTabsFromClipboardText = True
        Me.qmbTxfit00Over2.TabIndex = 14
        Me.qmbTxfit00Over2.TabStop = False
        Me.qmbTxfit00Over2.Text = "0"
        Me.qmbTxfit00Over2.UnformattedValue = "0000000000"
        Me.qmbTxfit00Over2.WordWrap = False
        '
        'qmbTxfit00NotOver1
        '
        Me.qmbTxfit00NotOver1.AutoCompleteCustomSource = False
        Me.qmbTxfit00NotOver1.AutoCompleteMode = False
        Me.qmbTxfit00NotOver1.AutoCompleteSource = False
        Me.qmbTxfit00NotOver1.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00NotOver1.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NotOver1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NotOver1.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NotOver1.CharacterCasing = False
        Me.qmbTxfit00NotOver1.DisplayCommas = True
        Me.qmbTxfit00NotOver1.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NotOver1.Editable = True
        Me.qmbTxfit00NotOver1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NotOver1.FormattedValue = "0"
        Me.qmbTxfit00NotOver1.GridReturnUnformatted = False
        Me.qmbTxfit00NotOver1.HideSelection = False
        Me.qmbTxfit00NotOver1.Lines = False
        Me.qmbTxfit00NotOver1.Location = New System.Drawing.Point(106, 128)
        Me.qmbTxfit00NotOver1.MaxAmount = 999999.0R
        Me.qmbTxfit00NotOver1.MaxLength = 7
        Me.qmbTxfit00NotOver1.MinAmount = 0R
        Me.qmbTxfit00NotOver1.MoneyPrecision = 0
        Me.qmbTxfit00NotOver1.Name = "qmbTxfit00NotOver1"
        Me.qmbTxfit00NotOver1.ScrollBars = False
        Me.qmbTxfit00NotOver1.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00NotOver1.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NotOver1.StripTabsFromClipboardText = True
        Me.qmbTxfit00NotOver1.TabIndex = 10
        Me.qmbTxfit00NotOver1.Text = "0"
        Me.qmbTxfit00NotOver1.UnformattedValue = "0000000000"
        Me.qmbTxfit00NotOver1.WordWrap = False
        '
        'qmbTxfit00Over1
        '
        Me.qmbTxfit00Over1.AutoCompleteCustomSource = False
        Me.qmbTxfit00Over1.AutoCompleteMode = False
        Me.qmbTxfit00Over1.AutoCompleteSource = False
        Me.qmbTxfit00Over1.BackColor = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00Over1.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00Over1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00Over1.ChangeBackColorOnFocus = True
        Me.qmbTxfit00Over1.CharacterCasing = False
        Me.qmbTxfit00Over1.DisplayCommas = True
        Me.qmbTxfit00Over1.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00Over1.Editable = False
        Me.qmbTxfit00Over1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00Over1.FormattedValue = "0"
        Me.qmbTxfit00Over1.GridReturnUnformatted = False
        Me.qmbTxfit00Over1.HideSelection = False
        Me.qmbTxfit00Over1.Lines = False
        Me.qmbTxfit00Over1.Location = New System.Drawing.Point(12, 128)
        Me.qmbTxfit00Over1.MaxAmount = 999999.0R
        Me.qmbTxfit00Over1.MaxLength = 7
        Me.qmbTxfit00Over1.MinAmount = 0R
        Me.qmbTxfit00Over1.MoneyPrecision = 0
        Me.qmbTxfit00Over1.Name = "qmbTxfit00Over1"
        Me.qmbTxfit00Over1.ReadOnly = True
        Me.qmbTxfit00Over1.ScrollBars = False
        Me.qmbTxfit00Over1.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00Over1.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00Over1.StripTabsFromClipboardText = True
        Me.qmbTxfit00Over1.TabIndex = 9
        Me.qmbTxfit00Over1.TabStop = False
        Me.qmbTxfit00Over1.Text = "0"
        Me.qmbTxfit00Over1.UnformattedValue = "0000000000"
        Me.qmbTxfit00Over1.WordWrap = False
        '
        'qmbTxfit00NotOver0
        '
        Me.qmbTxfit00NotOver0.AutoCompleteCustomSource = False
        Me.qmbTxfit00NotOver0.AutoCompleteMode = False
        Me.qmbTxfit00NotOver0.AutoCompleteSource = False
        Me.qmbTxfit00NotOver0.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00NotOver0.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NotOver0.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NotOver0.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NotOver0.CharacterCasing = False
        Me.qmbTxfit00NotOver0.DisplayCommas = True
        Me.qmbTxfit00NotOver0.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NotOver0.Editable = True
        Me.qmbTxfit00NotOver0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NotOver0.FormattedValue = "0"
        Me.qmbTxfit00NotOver0.GridReturnUnformatted = False
        Me.qmbTxfit00NotOver0.HideSelection = False
        Me.qmbTxfit00NotOver0.Lines = False
        Me.qmbTxfit00NotOver0.Location = New System.Drawing.Point(106, 78)
        Me.qmbTxfit00NotOver0.MaxAmount = 999999.0R
        Me.qmbTxfit00NotOver0.MaxLength = 7
        Me.qmbTxfit00NotOver0.MinAmount = 0R
        Me.qmbTxfit00NotOver0.MoneyPrecision = 0
        Me.qmbTxfit00NotOver0.Name = "qmbTxfit00NotOver0"
        Me.qmbTxfit00NotOver0.ScrollBars = False
        Me.qmbTxfit00NotOver0.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00NotOver0.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NotOver0.StripTabsFromClipboardText = True
        Me.qmbTxfit00NotOver0.TabIndex = 4
        Me.qmbTxfit00NotOver0.Text = "0"
        Me.qmbTxfit00NotOver0.UnformattedValue = "0000000000"
        Me.qmbTxfit00NotOver0.WordWrap = False
        '
        'TeltanorLabel19
        '
        Me.TeltanorLabel19.AutoSize = True
        Me.TeltanorLabel19.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel19.BorderWidth = 1.3!
        Me.TeltanorLabel19.Location = New System.Drawing.Point(12, 55)
        Me.TeltanorLabel19.Name = "TeltanorLabel19"
        Me.TeltanorLabel19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.Size = New System.Drawing.Size(41, 13)
        Me.TeltanorLabel19.TabIndex = 1
        Me.TeltanorLabel19.Text = "Wages"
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
        Me.TeltanorLabel7.Size = New System.Drawing.Size(238, 13)
        Me.TeltanorLabel7.TabIndex = 0
        Me.TeltanorLabel7.Text = "(a) SINGLE person (including head of household)"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1061, 416)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Withholding MARRIED pre-2020 W4"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.qlTxfit00Over19)
        Me.GroupBox4.Controls.Add(Me.qlTxfit00Over18)
        Me.GroupBox4.Controls.Add(Me.qlTxfit00Over17)
        Me.GroupBox4.Controls.Add(Me.qlTxfit00Over16)
        Me.GroupBox4.Controls.Add(Me.qlTxfit00Over15)
        Me.GroupBox4.Controls.Add(Me.qlTxfit00Over14)
        Me.GroupBox4.Controls.Add(Me.qlTxfit00Over13)
        Me.GroupBox4.Controls.Add(Me.qlTxfit00Over11)
        Me.GroupBox4.Controls.Add(Me.qlTxfit00Over12)
        Me.GroupBox4.Controls.Add(Me.qlTxfit00TaxBase11)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel61)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxPct19)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxPct18)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxPct17)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxPct16)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel62)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxPct15)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel63)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxPct14)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel64)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxPct13)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel65)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxPct11)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxPct12)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel66)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel67)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel68)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel69)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel70)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel71)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel72)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel73)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel74)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel75)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel76)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel77)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel78)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel79)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel80)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel81)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel82)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxBase19)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00NotOver19)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00Over19)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxBase18)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00NotOver18)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00Over18)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxBase17)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00NotOver17)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00Over17)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxBase16)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00NotOver16)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00Over16)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxBase15)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00NotOver15)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00Over15)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxBase14)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00NotOver14)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00Over14)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxBase13)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00NotOver13)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00Over13)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00TaxBase12)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00NotOver12)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00Over12)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00NotOver11)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00Over11)
        Me.GroupBox4.Controls.Add(Me.qmbTxfit00NotOver10)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel83)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel84)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1055, 410)
        Me.GroupBox4.TabIndex = 48
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Percentage Method of Withholding (Annual Payroll Period)"
        '
        'qlTxfit00Over19
        '
        Me.qlTxfit00Over19.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over19.BorderWidth = 1.3!
        Me.qlTxfit00Over19.Location = New System.Drawing.Point(410, 339)
        Me.qlTxfit00Over19.Name = "qlTxfit00Over19"
        Me.qlTxfit00Over19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over19.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over19.TabIndex = 69
        Me.qlTxfit00Over19.Text = "0"
        Me.qlTxfit00Over19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over19.WillDrawBorder = True
        '
        'qlTxfit00Over18
        '
        Me.qlTxfit00Over18.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over18.BorderWidth = 1.3!
        Me.qlTxfit00Over18.Location = New System.Drawing.Point(410, 313)
        Me.qlTxfit00Over18.Name = "qlTxfit00Over18"
        Me.qlTxfit00Over18.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over18.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over18.TabIndex = 62
        Me.qlTxfit00Over18.Text = "0"
        Me.qlTxfit00Over18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over18.WillDrawBorder = True
        '
        'qlTxfit00Over17
        '
        Me.qlTxfit00Over17.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over17.BorderWidth = 1.3!
        Me.qlTxfit00Over17.Location = New System.Drawing.Point(410, 287)
        Me.qlTxfit00Over17.Name = "qlTxfit00Over17"
        Me.qlTxfit00Over17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over17.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over17.TabIndex = 55
        Me.qlTxfit00Over17.Text = "0"
        Me.qlTxfit00Over17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over17.WillDrawBorder = True
        '
        'qlTxfit00Over16
        '
        Me.qlTxfit00Over16.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over16.BorderWidth = 1.3!
        Me.qlTxfit00Over16.Location = New System.Drawing.Point(410, 261)
        Me.qlTxfit00Over16.Name = "qlTxfit00Over16"
        Me.qlTxfit00Over16.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over16.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over16.TabIndex = 48
        Me.qlTxfit00Over16.Text = "0"
        Me.qlTxfit00Over16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over16.WillDrawBorder = True
        '
        'qlTxfit00Over15
        '
        Me.qlTxfit00Over15.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over15.BorderWidth = 1.3!
        Me.qlTxfit00Over15.Location = New System.Drawing.Point(410, 235)
        Me.qlTxfit00Over15.Name = "qlTxfit00Over15"
        Me.qlTxfit00Over15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over15.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over15.TabIndex = 41
        Me.qlTxfit00Over15.Text = "0"
        Me.qlTxfit00Over15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over15.WillDrawBorder = True
        '
        'qlTxfit00Over14
        '
        Me.qlTxfit00Over14.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over14.BorderWidth = 1.3!
        Me.qlTxfit00Over14.Location = New System.Drawing.Point(410, 209)
        Me.qlTxfit00Over14.Name = "qlTxfit00Over14"
        Me.qlTxfit00Over14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over14.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over14.TabIndex = 34
        Me.qlTxfit00Over14.Text = "0"
        Me.qlTxfit00Over14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over14.WillDrawBorder = True
        '
        'qlTxfit00Over13
        '
        Me.qlTxfit00Over13.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over13.BorderWidth = 1.3!
        Me.qlTxfit00Over13.Location = New System.Drawing.Point(410, 183)
        Me.qlTxfit00Over13.Name = "qlTxfit00Over13"
        Me.qlTxfit00Over13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over13.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over13.TabIndex = 27
        Me.qlTxfit00Over13.Text = "0"
        Me.qlTxfit00Over13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over13.WillDrawBorder = True
        '
        'qlTxfit00Over11
        '
        Me.qlTxfit00Over11.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over11.BorderWidth = 1.3!
        Me.qlTxfit00Over11.Location = New System.Drawing.Point(410, 131)
        Me.qlTxfit00Over11.Name = "qlTxfit00Over11"
        Me.qlTxfit00Over11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over11.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over11.TabIndex = 13
        Me.qlTxfit00Over11.Text = "0"
        Me.qlTxfit00Over11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over11.WillDrawBorder = True
        '
        'qlTxfit00Over12
        '
        Me.qlTxfit00Over12.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over12.BorderWidth = 1.3!
        Me.qlTxfit00Over12.Location = New System.Drawing.Point(410, 157)
        Me.qlTxfit00Over12.Name = "qlTxfit00Over12"
        Me.qlTxfit00Over12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over12.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over12.TabIndex = 20
        Me.qlTxfit00Over12.Text = "0"
        Me.qlTxfit00Over12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over12.WillDrawBorder = True
        '
        'qlTxfit00TaxBase11
        '
        Me.qlTxfit00TaxBase11.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00TaxBase11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00TaxBase11.BorderWidth = 1.3!
        Me.qlTxfit00TaxBase11.Location = New System.Drawing.Point(216, 81)
        Me.qlTxfit00TaxBase11.Name = "qlTxfit00TaxBase11"
        Me.qlTxfit00TaxBase11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00TaxBase11.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00TaxBase11.TabIndex = 5
        Me.qlTxfit00TaxBase11.Text = "$0"
        Me.qlTxfit00TaxBase11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00TaxBase11.WillDrawBorder = True
        '
        'TeltanorLabel61
        '
        Me.TeltanorLabel61.AutoSize = True
        Me.TeltanorLabel61.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel61.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel61.BorderWidth = 1.3!
        Me.TeltanorLabel61.Location = New System.Drawing.Point(206, 55)
        Me.TeltanorLabel61.Name = "TeltanorLabel61"
        Me.TeltanorLabel61.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel61.Size = New System.Drawing.Size(197, 13)
        Me.TeltanorLabel61.TabIndex = 2
        Me.TeltanorLabel61.Text = "The amount of income tax to withhold is:"
        Me.TeltanorLabel61.WillDrawBorder = True
        '
        'qmbTxfit00TaxPct19
        '
        Me.qmbTxfit00TaxPct19.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct19.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct19.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct19.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00TaxPct19.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00TaxPct19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00TaxPct19.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct19.CharacterCasing = False
        Me.qmbTxfit00TaxPct19.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct19.Editable = True
        Me.qmbTxfit00TaxPct19.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct19.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct19.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct19.HideSelection = False
        Me.qmbTxfit00TaxPct19.Lines = False
        Me.qmbTxfit00TaxPct19.Location = New System.Drawing.Point(330, 336)
        Me.qmbTxfit00TaxPct19.MaxAmount = 99.99R
        Me.qmbTxfit00TaxPct19.MaxLength = 5
        Me.qmbTxfit00TaxPct19.MinAmount = 0R
        Me.qmbTxfit00TaxPct19.Name = "qmbTxfit00TaxPct19"
        Me.qmbTxfit00TaxPct19.ScrollBars = False
        Me.qmbTxfit00TaxPct19.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00TaxPct19.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxPct19.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxPct19.TabIndex = 67
        Me.qmbTxfit00TaxPct19.Text = "56.78"
        Me.qmbTxfit00TaxPct19.UnformattedValue = "0000005678"
        Me.qmbTxfit00TaxPct19.WordWrap = False
        '
        'qmbTxfit00TaxPct18
        '
        Me.qmbTxfit00TaxPct18.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct18.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct18.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct18.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00TaxPct18.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00TaxPct18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00TaxPct18.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct18.CharacterCasing = False
        Me.qmbTxfit00TaxPct18.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct18.Editable = True
        Me.qmbTxfit00TaxPct18.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct18.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct18.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct18.HideSelection = False
        Me.qmbTxfit00TaxPct18.Lines = False
        Me.qmbTxfit00TaxPct18.Location = New System.Drawing.Point(330, 310)
        Me.qmbTxfit00TaxPct18.MaxAmount = 99.99R
        Me.qmbTxfit00TaxPct18.MaxLength = 5
        Me.qmbTxfit00TaxPct18.MinAmount = 0R
        Me.qmbTxfit00TaxPct18.Name = "qmbTxfit00TaxPct18"
        Me.qmbTxfit00TaxPct18.ScrollBars = False
        Me.qmbTxfit00TaxPct18.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00TaxPct18.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxPct18.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxPct18.TabIndex = 60
        Me.qmbTxfit00TaxPct18.Text = "56.78"
        Me.qmbTxfit00TaxPct18.UnformattedValue = "0000005678"
        Me.qmbTxfit00TaxPct18.WordWrap = False
        '
        'qmbTxfit00TaxPct17
        '
        Me.qmbTxfit00TaxPct17.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct17.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct17.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct17.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00TaxPct17.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00TaxPct17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00TaxPct17.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct17.CharacterCasing = False
        Me.qmbTxfit00TaxPct17.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct17.Editable = True
        Me.qmbTxfit00TaxPct17.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct17.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct17.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct17.HideSelection = False
        Me.qmbTxfit00TaxPct17.Lines = False
        Me.qmbTxfit00TaxPct17.Location = New System.Drawing.Point(330, 284)
        Me.qmbTxfit00TaxPct17.MaxAmount = 99.99R
        Me.qmbTxfit00TaxPct17.MaxLength = 5
        Me.qmbTxfit00TaxPct17.MinAmount = 0R
        Me.qmbTxfit00TaxPct17.Name = "qmbTxfit00TaxPct17"
        Me.qmbTxfit00TaxPct17.ScrollBars = False
        Me.qmbTxfit00TaxPct17.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00TaxPct17.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxPct17.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxPct17.TabIndex = 53
        Me.qmbTxfit00TaxPct17.Text = "56.78"
        Me.qmbTxfit00TaxPct17.UnformattedValue = "0000005678"
        Me.qmbTxfit00TaxPct17.WordWrap = False
        '
        'qmbTxfit00TaxPct16
        '
        Me.qmbTxfit00TaxPct16.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct16.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct16.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct16.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00TaxPct16.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00TaxPct16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00TaxPct16.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct16.CharacterCasing = False
        Me.qmbTxfit00TaxPct16.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct16.Editable = True
        Me.qmbTxfit00TaxPct16.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct16.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct16.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct16.HideSelection = False
        Me.qmbTxfit00TaxPct16.Lines = False
        Me.qmbTxfit00TaxPct16.Location = New System.Drawing.Point(330, 258)
        Me.qmbTxfit00TaxPct16.MaxAmount = 99.99R
        Me.qmbTxfit00TaxPct16.MaxLength = 5
        Me.qmbTxfit00TaxPct16.MinAmount = 0R
        Me.qmbTxfit00TaxPct16.Name = "qmbTxfit00TaxPct16"
        Me.qmbTxfit00TaxPct16.ScrollBars = False
        Me.qmbTxfit00TaxPct16.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00TaxPct16.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxPct16.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxPct16.TabIndex = 46
        Me.qmbTxfit00TaxPct16.Text = "56.78"
        Me.qmbTxfit00TaxPct16.UnformattedValue = "0000005678"
        Me.qmbTxfit00TaxPct16.WordWrap = False
        '
        'TeltanorLabel62
        '
        Me.TeltanorLabel62.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel62.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel62.BorderWidth = 1.3!
        Me.TeltanorLabel62.Location = New System.Drawing.Point(385, 339)
        Me.TeltanorLabel62.Name = "TeltanorLabel62"
        Me.TeltanorLabel62.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel62.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel62.TabIndex = 68
        Me.TeltanorLabel62.Text = "%"
        Me.TeltanorLabel62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel62.WillDrawBorder = True
        '
        'qmbTxfit00TaxPct15
        '
        Me.qmbTxfit00TaxPct15.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct15.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct15.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct15.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00TaxPct15.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00TaxPct15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00TaxPct15.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct15.CharacterCasing = False
        Me.qmbTxfit00TaxPct15.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct15.Editable = True
        Me.qmbTxfit00TaxPct15.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct15.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct15.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct15.HideSelection = False
        Me.qmbTxfit00TaxPct15.Lines = False
        Me.qmbTxfit00TaxPct15.Location = New System.Drawing.Point(330, 232)
        Me.qmbTxfit00TaxPct15.MaxAmount = 99.99R
        Me.qmbTxfit00TaxPct15.MaxLength = 5
        Me.qmbTxfit00TaxPct15.MinAmount = 0R
        Me.qmbTxfit00TaxPct15.Name = "qmbTxfit00TaxPct15"
        Me.qmbTxfit00TaxPct15.ScrollBars = False
        Me.qmbTxfit00TaxPct15.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00TaxPct15.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxPct15.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxPct15.TabIndex = 39
        Me.qmbTxfit00TaxPct15.Text = "56.78"
        Me.qmbTxfit00TaxPct15.UnformattedValue = "0000005678"
        Me.qmbTxfit00TaxPct15.WordWrap = False
        '
        'TeltanorLabel63
        '
        Me.TeltanorLabel63.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel63.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel63.BorderWidth = 1.3!
        Me.TeltanorLabel63.Location = New System.Drawing.Point(385, 313)
        Me.TeltanorLabel63.Name = "TeltanorLabel63"
        Me.TeltanorLabel63.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel63.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel63.TabIndex = 61
        Me.TeltanorLabel63.Text = "%"
        Me.TeltanorLabel63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel63.WillDrawBorder = True
        '
        'qmbTxfit00TaxPct14
        '
        Me.qmbTxfit00TaxPct14.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct14.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct14.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct14.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00TaxPct14.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00TaxPct14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00TaxPct14.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct14.CharacterCasing = False
        Me.qmbTxfit00TaxPct14.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct14.Editable = True
        Me.qmbTxfit00TaxPct14.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct14.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct14.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct14.HideSelection = False
        Me.qmbTxfit00TaxPct14.Lines = False
        Me.qmbTxfit00TaxPct14.Location = New System.Drawing.Point(330, 206)
        Me.qmbTxfit00TaxPct14.MaxAmount = 99.99R
        Me.qmbTxfit00TaxPct14.MaxLength = 5
        Me.qmbTxfit00TaxPct14.MinAmount = 0R
        Me.qmbTxfit00TaxPct14.Name = "qmbTxfit00TaxPct14"
        Me.qmbTxfit00TaxPct14.ScrollBars = False
        Me.qmbTxfit00TaxPct14.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00TaxPct14.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxPct14.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxPct14.TabIndex = 32
        Me.qmbTxfit00TaxPct14.Text = "56.78"
        Me.qmbTxfit00TaxPct14.UnformattedValue = "0000005678"
        Me.qmbTxfit00TaxPct14.WordWrap = False
        '
        'TeltanorLabel64
        '
        Me.TeltanorLabel64.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel64.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel64.BorderWidth = 1.3!
        Me.TeltanorLabel64.Location = New System.Drawing.Point(385, 287)
        Me.TeltanorLabel64.Name = "TeltanorLabel64"
        Me.TeltanorLabel64.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel64.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel64.TabIndex = 54
        Me.TeltanorLabel64.Text = "%"
        Me.TeltanorLabel64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel64.WillDrawBorder = True
        '
        'qmbTxfit00TaxPct13
        '
        Me.qmbTxfit00TaxPct13.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct13.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct13.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct13.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00TaxPct13.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00TaxPct13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00TaxPct13.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct13.CharacterCasing = False
        Me.qmbTxfit00TaxPct13.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct13.Editable = True
        Me.qmbTxfit00TaxPct13.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct13.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct13.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct13.HideSelection = False
        Me.qmbTxfit00TaxPct13.Lines = False
        Me.qmbTxfit00TaxPct13.Location = New System.Drawing.Point(330, 180)
        Me.qmbTxfit00TaxPct13.MaxAmount = 99.99R
        Me.qmbTxfit00TaxPct13.MaxLength = 5
        Me.qmbTxfit00TaxPct13.MinAmount = 0R
        Me.qmbTxfit00TaxPct13.Name = "qmbTxfit00TaxPct13"
        Me.qmbTxfit00TaxPct13.ScrollBars = False
        Me.qmbTxfit00TaxPct13.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00TaxPct13.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxPct13.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxPct13.TabIndex = 25
        Me.qmbTxfit00TaxPct13.Text = "56.78"
        Me.qmbTxfit00TaxPct13.UnformattedValue = "0000005678"
        Me.qmbTxfit00TaxPct13.WordWrap = False
        '
        'TeltanorLabel65
        '
        Me.TeltanorLabel65.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel65.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel65.BorderWidth = 1.3!
        Me.TeltanorLabel65.Location = New System.Drawing.Point(385, 261)
        Me.TeltanorLabel65.Name = "TeltanorLabel65"
        Me.TeltanorLabel65.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel65.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel65.TabIndex = 47
        Me.TeltanorLabel65.Text = "%"
        Me.TeltanorLabel65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel65.WillDrawBorder = True
        '
        'qmbTxfit00TaxPct11
        '
        Me.qmbTxfit00TaxPct11.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct11.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct11.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct11.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00TaxPct11.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00TaxPct11.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00TaxPct11.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct11.CharacterCasing = False
        Me.qmbTxfit00TaxPct11.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct11.Editable = True
        Me.qmbTxfit00TaxPct11.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct11.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct11.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct11.HideSelection = False
        Me.qmbTxfit00TaxPct11.Lines = False
        Me.qmbTxfit00TaxPct11.Location = New System.Drawing.Point(330, 128)
        Me.qmbTxfit00TaxPct11.MaxAmount = 99.99R
    End Sub
End Class
