Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart19()
        Me.TabPageNewEIC.TabIndex = 4
        Me.TabPageNewEIC.Text = "New EIC"
        Me.TabPageNewEIC.UseVisualStyleBackColor = True
        Me.GroupBox6.Controls.Add(Me.qckTxfit00NeicFlag)
        Me.GroupBox6.Controls.Add(Me.btnLine5a)
        Me.GroupBox6.Controls.Add(Me.btnLine5b)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicCMinPct)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicAMinPct)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicBMinPct)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel50)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicCMaxPct)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicAMaxPct)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicBMaxPct)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicCMin_Over)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel132)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel51)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel52)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel131)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel53)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicCMin)
        Me.GroupBox6.Controls.Add(Me.qlTxfit00NeicAMax_Over)
        Me.GroupBox6.Controls.Add(Me.qlTxfit00NeicBMax_Over)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel55)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel129)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel56)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicCMax)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel128)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel57)
        Me.GroupBox6.Controls.Add(Me.qlTxfit00NeicCMax_Over)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel127)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel109)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicCMaxAmt)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel126)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel110)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel111)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel125)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel112)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicCMaxAmt_Also)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel124)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel113)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel114)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel123)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel115)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicCMax_Over)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel122)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel116)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicAMax_Over)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel117)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicBMax_Over)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicAMaxAmt_Also)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel118)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicBMaxAmt_Also)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicAMaxAmt)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel119)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicBMaxAmt)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicAMax)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel120)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicBMax)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicAMin)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel121)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicAMin_Over)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicBMin)
        Me.GroupBox6.Controls.Add(Me.qmbTxfit00NeicBMin_Over)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(1055, 410)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Percentage Method of Advance EIC Payments (Annual Payroll Period)"
        '
        'qckTxfit00NeicFlag
        '
        Me.qckTxfit00NeicFlag.AutoSize = True
        Me.qckTxfit00NeicFlag.Editable = True
        Me.qckTxfit00NeicFlag.Location = New System.Drawing.Point(266, 26)
        Me.qckTxfit00NeicFlag.Name = "qckTxfit00NeicFlag"
        Me.qckTxfit00NeicFlag.Size = New System.Drawing.Size(125, 17)
        Me.qckTxfit00NeicFlag.TabIndex = 1
        Me.qckTxfit00NeicFlag.Text = "Use New EIC Tables"
        Me.qckTxfit00NeicFlag.UseVisualStyleBackColor = True
        '
        'btnLine5a
        '
        Me.btnLine5a.Enabled = False
        Me.btnLine5a.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLine5a.Location = New System.Drawing.Point(0, 143)
        Me.btnLine5a.Name = "btnLine5a"
        Me.btnLine5a.Size = New System.Drawing.Size(1052, 2)
        Me.btnLine5a.TabIndex = 20
        Me.btnLine5a.TabStop = False
        Me.btnLine5a.UseVisualStyleBackColor = True
        '
        'btnLine5b
        '
        Me.btnLine5b.Enabled = False
        Me.btnLine5b.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLine5b.Location = New System.Drawing.Point(0, 276)
        Me.btnLine5b.Name = "btnLine5b"
        Me.btnLine5b.Size = New System.Drawing.Size(1052, 2)
        Me.btnLine5b.TabIndex = 40
        Me.btnLine5b.TabStop = False
        Me.btnLine5b.UseVisualStyleBackColor = True
        '
        'qmbTxfit00NeicCMinPct
        '
        Me.qmbTxfit00NeicCMinPct.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicCMinPct.AutoCompleteMode = False
        Me.qmbTxfit00NeicCMinPct.AutoCompleteSource = False
        Me.qmbTxfit00NeicCMinPct.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicCMinPct.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicCMinPct.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicCMinPct.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicCMinPct.CharacterCasing = False
        Me.qmbTxfit00NeicCMinPct.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicCMinPct.Editable = True
        Me.qmbTxfit00NeicCMinPct.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00NeicCMinPct.FormattedValue = "4567890000000000000000000000000000000000.0000"
        Me.qmbTxfit00NeicCMinPct.GridReturnUnformatted = False
        Me.qmbTxfit00NeicCMinPct.HideSelection = False
        Me.qmbTxfit00NeicCMinPct.Lines = False
        Me.qmbTxfit00NeicCMinPct.Location = New System.Drawing.Point(170, 327)
        Me.qmbTxfit00NeicCMinPct.MaxAmount = 99.9999R
        Me.qmbTxfit00NeicCMinPct.MaxLength = 7
        Me.qmbTxfit00NeicCMinPct.MinAmount = 0.0R
        Me.qmbTxfit00NeicCMinPct.MoneyPrecision = 4
        Me.qmbTxfit00NeicCMinPct.Name = "qmbTxfit00NeicCMinPct"
        Me.qmbTxfit00NeicCMinPct.ScrollBars = False
        Me.qmbTxfit00NeicCMinPct.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicCMinPct.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicCMinPct.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicCMinPct.TabIndex = 46
        Me.qmbTxfit00NeicCMinPct.Text = "4567890000000000000000000000000000000000.0000"
        Me.qmbTxfit00NeicCMinPct.UnformattedValue = "45678900000000000000000000000000000000000000"
        Me.qmbTxfit00NeicCMinPct.WordWrap = False
        '
        'qmbTxfit00NeicAMinPct
        '
        Me.qmbTxfit00NeicAMinPct.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicAMinPct.AutoCompleteMode = False
        Me.qmbTxfit00NeicAMinPct.AutoCompleteSource = False
        Me.qmbTxfit00NeicAMinPct.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicAMinPct.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicAMinPct.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicAMinPct.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicAMinPct.CharacterCasing = False
        Me.qmbTxfit00NeicAMinPct.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicAMinPct.Editable = True
        Me.qmbTxfit00NeicAMinPct.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00NeicAMinPct.FormattedValue = "4567890000000000000000000000000000000000.0000"
        Me.qmbTxfit00NeicAMinPct.GridReturnUnformatted = False
        Me.qmbTxfit00NeicAMinPct.HideSelection = False
        Me.qmbTxfit00NeicAMinPct.Lines = False
        Me.qmbTxfit00NeicAMinPct.Location = New System.Drawing.Point(170, 62)
        Me.qmbTxfit00NeicAMinPct.MaxAmount = 99.9999R
        Me.qmbTxfit00NeicAMinPct.MaxLength = 7
        Me.qmbTxfit00NeicAMinPct.MinAmount = 0.0R
        Me.qmbTxfit00NeicAMinPct.MoneyPrecision = 4
        Me.qmbTxfit00NeicAMinPct.Name = "qmbTxfit00NeicAMinPct"
        Me.qmbTxfit00NeicAMinPct.ScrollBars = False
        Me.qmbTxfit00NeicAMinPct.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicAMinPct.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicAMinPct.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicAMinPct.TabIndex = 6
        Me.qmbTxfit00NeicAMinPct.Text = "4567890000000000000000000000000000000000.0000"
        Me.qmbTxfit00NeicAMinPct.UnformattedValue = "45678900000000000000000000000000000000000000"
        Me.qmbTxfit00NeicAMinPct.WordWrap = False
        '
        'qmbTxfit00NeicBMinPct
        '
        Me.qmbTxfit00NeicBMinPct.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicBMinPct.AutoCompleteMode = False
        Me.qmbTxfit00NeicBMinPct.AutoCompleteSource = False
        Me.qmbTxfit00NeicBMinPct.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicBMinPct.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicBMinPct.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicBMinPct.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicBMinPct.CharacterCasing = False
        Me.qmbTxfit00NeicBMinPct.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicBMinPct.Editable = True
        Me.qmbTxfit00NeicBMinPct.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00NeicBMinPct.FormattedValue = "4567890000000000000000000000000000000000.0000"
        Me.qmbTxfit00NeicBMinPct.GridReturnUnformatted = False
        Me.qmbTxfit00NeicBMinPct.HideSelection = False
        Me.qmbTxfit00NeicBMinPct.Lines = False
        Me.qmbTxfit00NeicBMinPct.Location = New System.Drawing.Point(170, 195)
        Me.qmbTxfit00NeicBMinPct.MaxAmount = 99.9999R
        Me.qmbTxfit00NeicBMinPct.MaxLength = 7
        Me.qmbTxfit00NeicBMinPct.MinAmount = 0.0R
        Me.qmbTxfit00NeicBMinPct.MoneyPrecision = 4
        Me.qmbTxfit00NeicBMinPct.Name = "qmbTxfit00NeicBMinPct"
        Me.qmbTxfit00NeicBMinPct.ScrollBars = False
        Me.qmbTxfit00NeicBMinPct.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicBMinPct.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicBMinPct.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicBMinPct.TabIndex = 26
        Me.qmbTxfit00NeicBMinPct.Text = "4567890000000000000000000000000000000000.0000"
        Me.qmbTxfit00NeicBMinPct.UnformattedValue = "45678900000000000000000000000000000000000000"
        Me.qmbTxfit00NeicBMinPct.WordWrap = False
        '
        'TeltanorLabel50
        '
        Me.TeltanorLabel50.AutoSize = True
        Me.TeltanorLabel50.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel50.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel50.BorderWidth = 1.3!
        Me.TeltanorLabel50.Location = New System.Drawing.Point(9, 290)
        Me.TeltanorLabel50.Name = "TeltanorLabel50"
        Me.TeltanorLabel50.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel50.Size = New System.Drawing.Size(243, 13)
        Me.TeltanorLabel50.TabIndex = 41
        Me.TeltanorLabel50.Text = "(c) MARRIED With Both Spouses Filing Certificate"
        Me.TeltanorLabel50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel50.WillDrawBorder = True
        '
        'qmbTxfit00NeicCMaxPct
        '
        Me.qmbTxfit00NeicCMaxPct.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicCMaxPct.AutoCompleteMode = False
        Me.qmbTxfit00NeicCMaxPct.AutoCompleteSource = False
        Me.qmbTxfit00NeicCMaxPct.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicCMaxPct.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicCMaxPct.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicCMaxPct.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicCMaxPct.CharacterCasing = False
        Me.qmbTxfit00NeicCMaxPct.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicCMaxPct.Editable = True
        Me.qmbTxfit00NeicCMaxPct.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00NeicCMaxPct.FormattedValue = "4567890000000000000000000000000000000000.0000"
        Me.qmbTxfit00NeicCMaxPct.GridReturnUnformatted = False
        Me.qmbTxfit00NeicCMaxPct.HideSelection = False
        Me.qmbTxfit00NeicCMaxPct.Lines = False
        Me.qmbTxfit00NeicCMaxPct.Location = New System.Drawing.Point(303, 377)
        Me.qmbTxfit00NeicCMaxPct.MaxAmount = 99.9999R
        Me.qmbTxfit00NeicCMaxPct.MaxLength = 7
        Me.qmbTxfit00NeicCMaxPct.MinAmount = 0.0R
        Me.qmbTxfit00NeicCMaxPct.MoneyPrecision = 4
        Me.qmbTxfit00NeicCMaxPct.Name = "qmbTxfit00NeicCMaxPct"
        Me.qmbTxfit00NeicCMaxPct.ScrollBars = False
        Me.qmbTxfit00NeicCMaxPct.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00NeicCMaxPct.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicCMaxPct.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicCMaxPct.TabIndex = 56
        Me.qmbTxfit00NeicCMaxPct.Text = "4567890000000000000000000000000000000000.0000"
        Me.qmbTxfit00NeicCMaxPct.UnformattedValue = "45678900000000000000000000000000000000000000"
        Me.qmbTxfit00NeicCMaxPct.WordWrap = False
        '
        'qmbTxfit00NeicAMaxPct
        '
        Me.qmbTxfit00NeicAMaxPct.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicAMaxPct.AutoCompleteMode = False
        Me.qmbTxfit00NeicAMaxPct.AutoCompleteSource = False
        Me.qmbTxfit00NeicAMaxPct.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicAMaxPct.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicAMaxPct.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicAMaxPct.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicAMaxPct.CharacterCasing = False
        Me.qmbTxfit00NeicAMaxPct.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicAMaxPct.Editable = True
        Me.qmbTxfit00NeicAMaxPct.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00NeicAMaxPct.FormattedValue = "4567890000000000000000000000000000000000.0000"
        Me.qmbTxfit00NeicAMaxPct.GridReturnUnformatted = False
        Me.qmbTxfit00NeicAMaxPct.HideSelection = False
        Me.qmbTxfit00NeicAMaxPct.Lines = False
        Me.qmbTxfit00NeicAMaxPct.Location = New System.Drawing.Point(303, 112)
        Me.qmbTxfit00NeicAMaxPct.MaxAmount = 99.9999R
        Me.qmbTxfit00NeicAMaxPct.MaxLength = 7
        Me.qmbTxfit00NeicAMaxPct.MinAmount = 0.0R
        Me.qmbTxfit00NeicAMaxPct.MoneyPrecision = 4
        Me.qmbTxfit00NeicAMaxPct.Name = "qmbTxfit00NeicAMaxPct"
        Me.qmbTxfit00NeicAMaxPct.ScrollBars = False
        Me.qmbTxfit00NeicAMaxPct.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00NeicAMaxPct.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicAMaxPct.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicAMaxPct.TabIndex = 16
        Me.qmbTxfit00NeicAMaxPct.Text = "4567890000000000000000000000000000000000.0000"
        Me.qmbTxfit00NeicAMaxPct.UnformattedValue = "45678900000000000000000000000000000000000000"
        Me.qmbTxfit00NeicAMaxPct.WordWrap = False
        '
        'qmbTxfit00NeicBMaxPct
        '
        Me.qmbTxfit00NeicBMaxPct.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicBMaxPct.AutoCompleteMode = False
        Me.qmbTxfit00NeicBMaxPct.AutoCompleteSource = False
        Me.qmbTxfit00NeicBMaxPct.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicBMaxPct.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicBMaxPct.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicBMaxPct.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicBMaxPct.CharacterCasing = False
        Me.qmbTxfit00NeicBMaxPct.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicBMaxPct.Editable = True
        Me.qmbTxfit00NeicBMaxPct.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00NeicBMaxPct.FormattedValue = "4567890000000000000000000000000000000000.0000"
        Me.qmbTxfit00NeicBMaxPct.GridReturnUnformatted = False
        Me.qmbTxfit00NeicBMaxPct.HideSelection = False
        Me.qmbTxfit00NeicBMaxPct.Lines = False
        Me.qmbTxfit00NeicBMaxPct.Location = New System.Drawing.Point(303, 245)
        Me.qmbTxfit00NeicBMaxPct.MaxAmount = 99.9999R
        Me.qmbTxfit00NeicBMaxPct.MaxLength = 7
        Me.qmbTxfit00NeicBMaxPct.MinAmount = 0.0R
        Me.qmbTxfit00NeicBMaxPct.MoneyPrecision = 4
        Me.qmbTxfit00NeicBMaxPct.Name = "qmbTxfit00NeicBMaxPct"
        Me.qmbTxfit00NeicBMaxPct.ScrollBars = False
        Me.qmbTxfit00NeicBMaxPct.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00NeicBMaxPct.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicBMaxPct.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicBMaxPct.TabIndex = 36
        Me.qmbTxfit00NeicBMaxPct.Text = "4567890000000000000000000000000000000000.0000"
        Me.qmbTxfit00NeicBMaxPct.UnformattedValue = "45678900000000000000000000000000000000000000"
        Me.qmbTxfit00NeicBMaxPct.WordWrap = False
        '
        'qmbTxfit00NeicCMin_Over
        '
        Me.qmbTxfit00NeicCMin_Over.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicCMin_Over.AutoCompleteMode = False
        Me.qmbTxfit00NeicCMin_Over.AutoCompleteSource = False
        Me.qmbTxfit00NeicCMin_Over.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicCMin_Over.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicCMin_Over.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicCMin_Over.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicCMin_Over.CharacterCasing = False
        Me.qmbTxfit00NeicCMin_Over.DisplayCommas = True
        Me.qmbTxfit00NeicCMin_Over.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicCMin_Over.Editable = False
        Me.qmbTxfit00NeicCMin_Over.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicCMin_Over.FormattedValue = "0"
        Me.qmbTxfit00NeicCMin_Over.GridReturnUnformatted = False
        Me.qmbTxfit00NeicCMin_Over.HideSelection = False
        Me.qmbTxfit00NeicCMin_Over.Lines = False
        Me.qmbTxfit00NeicCMin_Over.Location = New System.Drawing.Point(12, 351)
        Me.qmbTxfit00NeicCMin_Over.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicCMin_Over.MaxLength = 7
        Me.qmbTxfit00NeicCMin_Over.MinAmount = 0.0R
        Me.qmbTxfit00NeicCMin_Over.MoneyPrecision = 0
        Me.qmbTxfit00NeicCMin_Over.Name = "qmbTxfit00NeicCMin_Over"
        Me.qmbTxfit00NeicCMin_Over.ReadOnly = True
        Me.qmbTxfit00NeicCMin_Over.ScrollBars = False
        Me.qmbTxfit00NeicCMin_Over.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicCMin_Over.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicCMin_Over.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicCMin_Over.TabIndex = 49
        Me.qmbTxfit00NeicCMin_Over.TabStop = False
        Me.qmbTxfit00NeicCMin_Over.Text = "0"
        Me.qmbTxfit00NeicCMin_Over.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicCMin_Over.WordWrap = False
        '
        'TeltanorLabel132
        '
        Me.TeltanorLabel132.AutoSize = True
        Me.TeltanorLabel132.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel132.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel132.BorderWidth = 1.3!
        Me.TeltanorLabel132.Location = New System.Drawing.Point(277, 113)
        Me.TeltanorLabel132.Name = "TeltanorLabel132"
        Me.TeltanorLabel132.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel132.Size = New System.Drawing.Size(25, 13)
        Me.TeltanorLabel132.TabIndex = 15
        Me.TeltanorLabel132.Text = "less"
        Me.TeltanorLabel132.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel132.WillDrawBorder = True
        '
        'TeltanorLabel51
        '
        Me.TeltanorLabel51.AutoSize = True
        Me.TeltanorLabel51.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel51.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel51.BorderWidth = 1.3!
        Me.TeltanorLabel51.Location = New System.Drawing.Point(277, 246)
        Me.TeltanorLabel51.Name = "TeltanorLabel51"
        Me.TeltanorLabel51.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel51.Size = New System.Drawing.Size(25, 13)
        Me.TeltanorLabel51.TabIndex = 35
        Me.TeltanorLabel51.Text = "less"
        Me.TeltanorLabel51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel51.WillDrawBorder = True
        '
        'TeltanorLabel52
        '
        Me.TeltanorLabel52.AutoSize = True
        Me.TeltanorLabel52.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel52.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel52.BorderWidth = 1.3!
        Me.TeltanorLabel52.Location = New System.Drawing.Point(277, 378)
        Me.TeltanorLabel52.Name = "TeltanorLabel52"
        Me.TeltanorLabel52.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel52.Size = New System.Drawing.Size(25, 13)
        Me.TeltanorLabel52.TabIndex = 55
        Me.TeltanorLabel52.Text = "less"
        Me.TeltanorLabel52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel52.WillDrawBorder = True
        '
        'TeltanorLabel131
        '
        Me.TeltanorLabel131.AutoSize = True
        Me.TeltanorLabel131.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel131.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel131.BorderWidth = 1.3!
        Me.TeltanorLabel131.Location = New System.Drawing.Point(374, 113)
        Me.TeltanorLabel131.Name = "TeltanorLabel131"
        Me.TeltanorLabel131.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel131.Size = New System.Drawing.Size(109, 13)
        Me.TeltanorLabel131.TabIndex = 18
        Me.TeltanorLabel131.Text = "of wages in excess of"
        Me.TeltanorLabel131.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel131.WillDrawBorder = True
        '
        'TeltanorLabel53
        '
        Me.TeltanorLabel53.AutoSize = True
        Me.TeltanorLabel53.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel53.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel53.BorderWidth = 1.3!
        Me.TeltanorLabel53.Location = New System.Drawing.Point(374, 246)
        Me.TeltanorLabel53.Name = "TeltanorLabel53"
        Me.TeltanorLabel53.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel53.Size = New System.Drawing.Size(109, 13)
        Me.TeltanorLabel53.TabIndex = 38
        Me.TeltanorLabel53.Text = "of wages in excess of"
        Me.TeltanorLabel53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel53.WillDrawBorder = True
        '
        'qmbTxfit00NeicCMin
        '
        Me.qmbTxfit00NeicCMin.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicCMin.AutoCompleteMode = False
        Me.qmbTxfit00NeicCMin.AutoCompleteSource = False
        Me.qmbTxfit00NeicCMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicCMin.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicCMin.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicCMin.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicCMin.CharacterCasing = False
        Me.qmbTxfit00NeicCMin.DisplayCommas = True
        Me.qmbTxfit00NeicCMin.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicCMin.Editable = True
        Me.qmbTxfit00NeicCMin.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicCMin.FormattedValue = "0"
        Me.qmbTxfit00NeicCMin.GridReturnUnformatted = False
        Me.qmbTxfit00NeicCMin.HideSelection = False
        Me.qmbTxfit00NeicCMin.Lines = False
        Me.qmbTxfit00NeicCMin.Location = New System.Drawing.Point(87, 327)
        Me.qmbTxfit00NeicCMin.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicCMin.MaxLength = 7
        Me.qmbTxfit00NeicCMin.MinAmount = 0.0R
        Me.qmbTxfit00NeicCMin.MoneyPrecision = 0
        Me.qmbTxfit00NeicCMin.Name = "qmbTxfit00NeicCMin"
        Me.qmbTxfit00NeicCMin.ScrollBars = False
        Me.qmbTxfit00NeicCMin.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicCMin.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicCMin.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicCMin.TabIndex = 45
        Me.qmbTxfit00NeicCMin.Text = "0"
        Me.qmbTxfit00NeicCMin.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicCMin.WordWrap = False
        '
        'qlTxfit00NeicAMax_Over
        '
        Me.qlTxfit00NeicAMax_Over.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00NeicAMax_Over.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00NeicAMax_Over.BorderWidth = 1.3!
        Me.qlTxfit00NeicAMax_Over.Location = New System.Drawing.Point(494, 115)
        Me.qlTxfit00NeicAMax_Over.Name = "qlTxfit00NeicAMax_Over"
        Me.qlTxfit00NeicAMax_Over.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00NeicAMax_Over.Size = New System.Drawing.Size(60, 13)
        Me.qlTxfit00NeicAMax_Over.TabIndex = 19
        Me.qlTxfit00NeicAMax_Over.Text = "0"
        Me.qlTxfit00NeicAMax_Over.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00NeicAMax_Over.WillDrawBorder = True
        '
        'qlTxfit00NeicBMax_Over
        '
        Me.qlTxfit00NeicBMax_Over.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00NeicBMax_Over.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00NeicBMax_Over.BorderWidth = 1.3!
        Me.qlTxfit00NeicBMax_Over.Location = New System.Drawing.Point(494, 248)
        Me.qlTxfit00NeicBMax_Over.Name = "qlTxfit00NeicBMax_Over"
        Me.qlTxfit00NeicBMax_Over.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00NeicBMax_Over.Size = New System.Drawing.Size(60, 13)
        Me.qlTxfit00NeicBMax_Over.TabIndex = 39
        Me.qlTxfit00NeicBMax_Over.Text = "0"
        Me.qlTxfit00NeicBMax_Over.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00NeicBMax_Over.WillDrawBorder = True
        '
        'TeltanorLabel55
        '
        Me.TeltanorLabel55.AutoSize = True
        Me.TeltanorLabel55.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel55.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel55.BorderWidth = 1.3!
        Me.TeltanorLabel55.Location = New System.Drawing.Point(374, 378)
        Me.TeltanorLabel55.Name = "TeltanorLabel55"
        Me.TeltanorLabel55.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel55.Size = New System.Drawing.Size(109, 13)
        Me.TeltanorLabel55.TabIndex = 58
        Me.TeltanorLabel55.Text = "of wages in excess of"
        Me.TeltanorLabel55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel55.WillDrawBorder = True
        '
        'TeltanorLabel129
        '
        Me.TeltanorLabel129.AutoSize = True
        Me.TeltanorLabel129.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel129.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel129.BorderWidth = 1.3!
        Me.TeltanorLabel129.Location = New System.Drawing.Point(257, 63)
        Me.TeltanorLabel129.Name = "TeltanorLabel129"
        Me.TeltanorLabel129.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel129.Size = New System.Drawing.Size(50, 13)
        Me.TeltanorLabel129.TabIndex = 8
        Me.TeltanorLabel129.Text = "of wages"
        Me.TeltanorLabel129.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel129.WillDrawBorder = True
        '
        'TeltanorLabel56
        '
        Me.TeltanorLabel56.AutoSize = True
        Me.TeltanorLabel56.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel56.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel56.BorderWidth = 1.3!
        Me.TeltanorLabel56.Location = New System.Drawing.Point(257, 196)
        Me.TeltanorLabel56.Name = "TeltanorLabel56"
        Me.TeltanorLabel56.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel56.Size = New System.Drawing.Size(50, 13)
        Me.TeltanorLabel56.TabIndex = 28
        Me.TeltanorLabel56.Text = "of wages"
        Me.TeltanorLabel56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel56.WillDrawBorder = True
        '
        'qmbTxfit00NeicCMax
        '
        Me.qmbTxfit00NeicCMax.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicCMax.AutoCompleteMode = False
        Me.qmbTxfit00NeicCMax.AutoCompleteSource = False
        Me.qmbTxfit00NeicCMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicCMax.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicCMax.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicCMax.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicCMax.CharacterCasing = False
        Me.qmbTxfit00NeicCMax.DisplayCommas = True
        Me.qmbTxfit00NeicCMax.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicCMax.Editable = True
        Me.qmbTxfit00NeicCMax.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicCMax.FormattedValue = "0"
        Me.qmbTxfit00NeicCMax.GridReturnUnformatted = False
        Me.qmbTxfit00NeicCMax.HideSelection = False
        Me.qmbTxfit00NeicCMax.Lines = False
        Me.qmbTxfit00NeicCMax.Location = New System.Drawing.Point(87, 351)
        Me.qmbTxfit00NeicCMax.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicCMax.MaxLength = 7
        Me.qmbTxfit00NeicCMax.MinAmount = 0.0R
        Me.qmbTxfit00NeicCMax.MoneyPrecision = 0
        Me.qmbTxfit00NeicCMax.Name = "qmbTxfit00NeicCMax"
        Me.qmbTxfit00NeicCMax.ScrollBars = False
        Me.qmbTxfit00NeicCMax.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicCMax.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicCMax.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicCMax.TabIndex = 50
        Me.qmbTxfit00NeicCMax.Text = "0"
        Me.qmbTxfit00NeicCMax.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicCMax.WordWrap = False
        '
        'TeltanorLabel128
        '
        Me.TeltanorLabel128.AutoSize = True
        Me.TeltanorLabel128.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel128.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel128.BorderWidth = 1.3!
        Me.TeltanorLabel128.Location = New System.Drawing.Point(84, 45)
        Me.TeltanorLabel128.Name = "TeltanorLabel128"
        Me.TeltanorLabel128.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel128.Size = New System.Drawing.Size(68, 13)
        Me.TeltanorLabel128.TabIndex = 3
        Me.TeltanorLabel128.Text = "But not over-"
        Me.TeltanorLabel128.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel128.WillDrawBorder = True
        '
        'TeltanorLabel57
        '
        Me.TeltanorLabel57.AutoSize = True
        Me.TeltanorLabel57.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel57.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel57.BorderWidth = 1.3!
        Me.TeltanorLabel57.Location = New System.Drawing.Point(87, 178)
        Me.TeltanorLabel57.Name = "TeltanorLabel57"
        Me.TeltanorLabel57.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel57.Size = New System.Drawing.Size(68, 13)
        Me.TeltanorLabel57.TabIndex = 23
        Me.TeltanorLabel57.Text = "But not over-"
        Me.TeltanorLabel57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel57.WillDrawBorder = True
        '
        'qlTxfit00NeicCMax_Over
        '
        Me.qlTxfit00NeicCMax_Over.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00NeicCMax_Over.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00NeicCMax_Over.BorderWidth = 1.3!
        Me.qlTxfit00NeicCMax_Over.Location = New System.Drawing.Point(494, 380)
        Me.qlTxfit00NeicCMax_Over.Name = "qlTxfit00NeicCMax_Over"
        Me.qlTxfit00NeicCMax_Over.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00NeicCMax_Over.Size = New System.Drawing.Size(60, 13)
        Me.qlTxfit00NeicCMax_Over.TabIndex = 59
        Me.qlTxfit00NeicCMax_Over.Text = "0"
        Me.qlTxfit00NeicCMax_Over.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00NeicCMax_Over.WillDrawBorder = True
        '
        'TeltanorLabel127
        '
        Me.TeltanorLabel127.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel127.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel127.BorderWidth = 1.3!
        Me.TeltanorLabel127.Location = New System.Drawing.Point(241, 65)
        Me.TeltanorLabel127.Name = "TeltanorLabel127"
        Me.TeltanorLabel127.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel127.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel127.TabIndex = 7
        Me.TeltanorLabel127.Text = "%"
        Me.TeltanorLabel127.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel127.WillDrawBorder = True
        '
        'TeltanorLabel109
        '
        Me.TeltanorLabel109.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel109.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel109.BorderWidth = 1.3!
        Me.TeltanorLabel109.Location = New System.Drawing.Point(241, 198)
        Me.TeltanorLabel109.Name = "TeltanorLabel109"
        Me.TeltanorLabel109.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel109.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel109.TabIndex = 27
        Me.TeltanorLabel109.Text = "%"
        Me.TeltanorLabel109.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel109.WillDrawBorder = True
        '
        'qmbTxfit00NeicCMaxAmt
        '
        Me.qmbTxfit00NeicCMaxAmt.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicCMaxAmt.AutoCompleteMode = False
        Me.qmbTxfit00NeicCMaxAmt.AutoCompleteSource = False
        Me.qmbTxfit00NeicCMaxAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicCMaxAmt.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicCMaxAmt.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicCMaxAmt.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicCMaxAmt.CharacterCasing = False
        Me.qmbTxfit00NeicCMaxAmt.DisplayCommas = True
        Me.qmbTxfit00NeicCMaxAmt.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicCMaxAmt.Editable = True
        Me.qmbTxfit00NeicCMaxAmt.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicCMaxAmt.FormattedValue = "0"
        Me.qmbTxfit00NeicCMaxAmt.GridReturnUnformatted = False
        Me.qmbTxfit00NeicCMaxAmt.HideSelection = False
        Me.qmbTxfit00NeicCMaxAmt.Lines = False
        Me.qmbTxfit00NeicCMaxAmt.Location = New System.Drawing.Point(170, 351)
        Me.qmbTxfit00NeicCMaxAmt.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicCMaxAmt.MaxLength = 7
        Me.qmbTxfit00NeicCMaxAmt.MinAmount = 0.0R
        Me.qmbTxfit00NeicCMaxAmt.MoneyPrecision = 0
        Me.qmbTxfit00NeicCMaxAmt.Name = "qmbTxfit00NeicCMaxAmt"
        Me.qmbTxfit00NeicCMaxAmt.ScrollBars = False
        Me.qmbTxfit00NeicCMaxAmt.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicCMaxAmt.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicCMaxAmt.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicCMaxAmt.TabIndex = 51
        Me.qmbTxfit00NeicCMaxAmt.Text = "0"
        Me.qmbTxfit00NeicCMaxAmt.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicCMaxAmt.WordWrap = False
        '
        'TeltanorLabel126
        '
        Me.TeltanorLabel126.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel126.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel126.BorderWidth = 1.3!
        Me.TeltanorLabel126.Location = New System.Drawing.Point(358, 115)
        Me.TeltanorLabel126.Name = "TeltanorLabel126"
        Me.TeltanorLabel126.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel126.Size = New System.Drawing.Size(14, 13)
        Me.TeltanorLabel126.TabIndex = 17
        Me.TeltanorLabel126.Text = "%"
        Me.TeltanorLabel126.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel126.WillDrawBorder = True
        '
        'TeltanorLabel110
        '
        Me.TeltanorLabel110.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel110.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel110.BorderWidth = 1.3!
        Me.TeltanorLabel110.Location = New System.Drawing.Point(358, 248)
        Me.TeltanorLabel110.Name = "TeltanorLabel110"
        Me.TeltanorLabel110.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel110.Size = New System.Drawing.Size(14, 13)
        Me.TeltanorLabel110.TabIndex = 37
        Me.TeltanorLabel110.Text = "%"
        Me.TeltanorLabel110.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel110.WillDrawBorder = True
        '
        'TeltanorLabel111
        '
        Me.TeltanorLabel111.AutoSize = True
        Me.TeltanorLabel111.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel111.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel111.BorderWidth = 1.3!
        Me.TeltanorLabel111.Location = New System.Drawing.Point(257, 328)
        Me.TeltanorLabel111.Name = "TeltanorLabel111"
        Me.TeltanorLabel111.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel111.Size = New System.Drawing.Size(50, 13)
        Me.TeltanorLabel111.TabIndex = 48
        Me.TeltanorLabel111.Text = "of wages"
        Me.TeltanorLabel111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel111.WillDrawBorder = True
        '
        'TeltanorLabel125
        '
        Me.TeltanorLabel125.AutoSize = True
        Me.TeltanorLabel125.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel125.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel125.BorderWidth = 1.3!
        Me.TeltanorLabel125.Location = New System.Drawing.Point(92, 111)
        Me.TeltanorLabel125.Name = "TeltanorLabel125"
        Me.TeltanorLabel125.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel125.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel125.TabIndex = 13
        Me.TeltanorLabel125.Text = "..."
        Me.TeltanorLabel125.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel125.WillDrawBorder = True
        '
        'TeltanorLabel112
        '
        Me.TeltanorLabel112.AutoSize = True
        Me.TeltanorLabel112.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel112.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel112.BorderWidth = 1.3!
        Me.TeltanorLabel112.Location = New System.Drawing.Point(92, 244)
        Me.TeltanorLabel112.Name = "TeltanorLabel112"
        Me.TeltanorLabel112.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel112.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel112.TabIndex = 33
        Me.TeltanorLabel112.Text = "..."
        Me.TeltanorLabel112.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel112.WillDrawBorder = True
        '
        'qmbTxfit00NeicCMaxAmt_Also
        '
        Me.qmbTxfit00NeicCMaxAmt_Also.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicCMaxAmt_Also.AutoCompleteMode = False
        Me.qmbTxfit00NeicCMaxAmt_Also.AutoCompleteSource = False
        Me.qmbTxfit00NeicCMaxAmt_Also.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicCMaxAmt_Also.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicCMaxAmt_Also.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicCMaxAmt_Also.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicCMaxAmt_Also.CharacterCasing = False
        Me.qmbTxfit00NeicCMaxAmt_Also.DisplayCommas = True
        Me.qmbTxfit00NeicCMaxAmt_Also.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicCMaxAmt_Also.Editable = False
        Me.qmbTxfit00NeicCMaxAmt_Also.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicCMaxAmt_Also.FormattedValue = "0"
        Me.qmbTxfit00NeicCMaxAmt_Also.GridReturnUnformatted = False
        Me.qmbTxfit00NeicCMaxAmt_Also.HideSelection = False
        Me.qmbTxfit00NeicCMaxAmt_Also.Lines = False
        Me.qmbTxfit00NeicCMaxAmt_Also.Location = New System.Drawing.Point(170, 375)
        Me.qmbTxfit00NeicCMaxAmt_Also.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicCMaxAmt_Also.MaxLength = 7
        Me.qmbTxfit00NeicCMaxAmt_Also.MinAmount = 0.0R
        Me.qmbTxfit00NeicCMaxAmt_Also.MoneyPrecision = 0
        Me.qmbTxfit00NeicCMaxAmt_Also.Name = "qmbTxfit00NeicCMaxAmt_Also"
        Me.qmbTxfit00NeicCMaxAmt_Also.ReadOnly = True
        Me.qmbTxfit00NeicCMaxAmt_Also.ScrollBars = False
        Me.qmbTxfit00NeicCMaxAmt_Also.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicCMaxAmt_Also.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicCMaxAmt_Also.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicCMaxAmt_Also.TabIndex = 54
        Me.qmbTxfit00NeicCMaxAmt_Also.TabStop = False
        Me.qmbTxfit00NeicCMaxAmt_Also.Text = "0"
        Me.qmbTxfit00NeicCMaxAmt_Also.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicCMaxAmt_Also.WordWrap = False
        '
        'TeltanorLabel124
        '
        Me.TeltanorLabel124.AutoSize = True
        Me.TeltanorLabel124.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel124.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel124.BorderWidth = 1.3!
        Me.TeltanorLabel124.Location = New System.Drawing.Point(62, 65)
        Me.TeltanorLabel124.Name = "TeltanorLabel124"
        Me.TeltanorLabel124.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel124.Size = New System.Drawing.Size(19, 13)
        Me.TeltanorLabel124.TabIndex = 4
        Me.TeltanorLabel124.Text = "$0"
        Me.TeltanorLabel124.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel124.WillDrawBorder = True
        '
        'TeltanorLabel113
        '
        Me.TeltanorLabel113.AutoSize = True
        Me.TeltanorLabel113.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel113.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel113.BorderWidth = 1.3!
        Me.TeltanorLabel113.Location = New System.Drawing.Point(62, 198)
        Me.TeltanorLabel113.Name = "TeltanorLabel113"
        Me.TeltanorLabel113.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel113.Size = New System.Drawing.Size(19, 13)
        Me.TeltanorLabel113.TabIndex = 24
        Me.TeltanorLabel113.Text = "$0"
        Me.TeltanorLabel113.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel113.WillDrawBorder = True
        '
        'TeltanorLabel114
        '
        Me.TeltanorLabel114.AutoSize = True
        Me.TeltanorLabel114.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel114.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel114.BorderWidth = 1.3!
        Me.TeltanorLabel114.Location = New System.Drawing.Point(87, 310)
        Me.TeltanorLabel114.Name = "TeltanorLabel114"
        Me.TeltanorLabel114.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel114.Size = New System.Drawing.Size(68, 13)
        Me.TeltanorLabel114.TabIndex = 43
        Me.TeltanorLabel114.Text = "But not over-"
        Me.TeltanorLabel114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel114.WillDrawBorder = True
        '
        'TeltanorLabel123
        '
        Me.TeltanorLabel123.AutoSize = True
        Me.TeltanorLabel123.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel123.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel123.BorderWidth = 1.3!
        Me.TeltanorLabel123.Location = New System.Drawing.Point(35, 45)
        Me.TeltanorLabel123.Name = "TeltanorLabel123"
        Me.TeltanorLabel123.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel123.Size = New System.Drawing.Size(33, 13)
        Me.TeltanorLabel123.TabIndex = 2
        Me.TeltanorLabel123.Text = "Over-"
        Me.TeltanorLabel123.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel123.WillDrawBorder = True
        '
        'TeltanorLabel115
        '
        Me.TeltanorLabel115.AutoSize = True
        Me.TeltanorLabel115.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel115.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel115.BorderWidth = 1.3!
        Me.TeltanorLabel115.Location = New System.Drawing.Point(12, 178)
        Me.TeltanorLabel115.Name = "TeltanorLabel115"
        Me.TeltanorLabel115.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel115.Size = New System.Drawing.Size(33, 13)
        Me.TeltanorLabel115.TabIndex = 22
        Me.TeltanorLabel115.Text = "Over-"
        Me.TeltanorLabel115.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel115.WillDrawBorder = True
        '
        'qmbTxfit00NeicCMax_Over
        '
        Me.qmbTxfit00NeicCMax_Over.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicCMax_Over.AutoCompleteMode = False
        Me.qmbTxfit00NeicCMax_Over.AutoCompleteSource = False
        Me.qmbTxfit00NeicCMax_Over.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicCMax_Over.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NeicCMax_Over.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NeicCMax_Over.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicCMax_Over.CharacterCasing = False
        Me.qmbTxfit00NeicCMax_Over.DisplayCommas = True
        Me.qmbTxfit00NeicCMax_Over.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicCMax_Over.Editable = False
    End Sub

End Class
