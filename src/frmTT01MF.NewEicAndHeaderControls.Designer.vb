Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    Friend WithEvents qmbTxfit00NeicCMax_Over As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents TeltanorLabel122 As TELTANORControls.TELTANORLabel
    Friend WithEvents TeltanorLabel116 As TELTANORControls.TELTANORLabel
    Friend WithEvents qmbTxfit00NeicAMax_Over As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents TeltanorLabel117 As TELTANORControls.TELTANORLabel
    Friend WithEvents qmbTxfit00NeicBMax_Over As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents qmbTxfit00NeicAMaxAmt_Also As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents TeltanorLabel118 As TELTANORControls.TELTANORLabel
    Friend WithEvents qmbTxfit00NeicBMaxAmt_Also As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents qmbTxfit00NeicAMaxAmt As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents TeltanorLabel119 As TELTANORControls.TELTANORLabel
    Friend WithEvents qmbTxfit00NeicBMaxAmt As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents qmbTxfit00NeicAMax As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents TeltanorLabel120 As TELTANORControls.TELTANORLabel
    Friend WithEvents qmbTxfit00NeicBMax As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents qmbTxfit00NeicAMin As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents TeltanorLabel121 As TELTANORControls.TELTANORLabel
    Friend WithEvents qmbTxfit00NeicAMin_Over As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents qmbTxfit00NeicBMin As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents qmbTxfit00NeicBMin_Over As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TeltanorLabel135 As TELTANORControls.TELTANORLabel
    Friend WithEvents qmbTxfit002020SAdjust As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents TeltanorLabel134 As TELTANORControls.TELTANORLabel
    Friend WithEvents qmbTxfit002020MAdjust As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents TeltanorLabel133 As TELTANORControls.TELTANORLabel
    Friend WithEvents qlTxfit00EffDate As TELTANORControls.TELTANORLabel
    Friend WithEvents qmbTxfit00SupRate As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents qtbTxfit00Comment As TELTANORControls.TELTANORTextBox
    Friend WithEvents TeltanorLabel4 As TELTANORControls.TELTANORLabel
    Friend WithEvents qmbTxfit00WhAllow As TELTANORControls.TELTANORMoneyTextBox
    Friend WithEvents TeltanorLabel1 As TELTANORControls.TELTANORLabel
    Friend WithEvents TeltanorLabel6 As TELTANORControls.TELTANORLabel
    Friend WithEvents TeltanorLabel3 As TELTANORControls.TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORControls.TELTANORLabel
    Friend WithEvents TeltanorLabel54 As TELTANORControls.TELTANORLabel

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart20()
        Me.qmbTxfit00NeicCMax_Over.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicCMax_Over.FormattedValue = "0"
        Me.qmbTxfit00NeicCMax_Over.GridReturnUnformatted = False
        Me.qmbTxfit00NeicCMax_Over.HideSelection = False
        Me.qmbTxfit00NeicCMax_Over.Lines = False
        Me.qmbTxfit00NeicCMax_Over.Location = New System.Drawing.Point(12, 375)
        Me.qmbTxfit00NeicCMax_Over.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicCMax_Over.MaxLength = 7
        Me.qmbTxfit00NeicCMax_Over.MinAmount = 0R
        Me.qmbTxfit00NeicCMax_Over.MoneyPrecision = 0
        Me.qmbTxfit00NeicCMax_Over.Name = "qmbTxfit00NeicCMax_Over"
        Me.qmbTxfit00NeicCMax_Over.ReadOnly = True
        Me.qmbTxfit00NeicCMax_Over.ScrollBars = False
        Me.qmbTxfit00NeicCMax_Over.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicCMax_Over.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicCMax_Over.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicCMax_Over.TabIndex = 52
        Me.qmbTxfit00NeicCMax_Over.TabStop = False
        Me.qmbTxfit00NeicCMax_Over.Text = "0"
        Me.qmbTxfit00NeicCMax_Over.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicCMax_Over.WordWrap = False
        '
        'TeltanorLabel122
        '
        Me.TeltanorLabel122.AutoSize = True
        Me.TeltanorLabel122.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel122.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel122.BorderWidth = 1.3!
        Me.TeltanorLabel122.Location = New System.Drawing.Point(9, 25)
        Me.TeltanorLabel122.Name = "TeltanorLabel122"
        Me.TeltanorLabel122.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel122.Size = New System.Drawing.Size(194, 13)
        Me.TeltanorLabel122.TabIndex = 0
        Me.TeltanorLabel122.Text = "(a) SINGLE or HEAD OF HOUSEHOLD"
        Me.TeltanorLabel122.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel122.WillDrawBorder = True
        '
        'TeltanorLabel116
        '
        Me.TeltanorLabel116.AutoSize = True
        Me.TeltanorLabel116.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel116.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel116.BorderWidth = 1.3!
        Me.TeltanorLabel116.Location = New System.Drawing.Point(9, 158)
        Me.TeltanorLabel116.Name = "TeltanorLabel116"
        Me.TeltanorLabel116.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel116.Size = New System.Drawing.Size(228, 13)
        Me.TeltanorLabel116.TabIndex = 21
        Me.TeltanorLabel116.Text = "(b) MARRIED Without Spouse Filing Certificate"
        Me.TeltanorLabel116.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel116.WillDrawBorder = True
        '
        'qmbTxfit00NeicAMax_Over
        '
        Me.qmbTxfit00NeicAMax_Over.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicAMax_Over.AutoCompleteMode = False
        Me.qmbTxfit00NeicAMax_Over.AutoCompleteSource = False
        Me.qmbTxfit00NeicAMax_Over.BackColor = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicAMax_Over.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NeicAMax_Over.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicAMax_Over.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicAMax_Over.CharacterCasing = False
        Me.qmbTxfit00NeicAMax_Over.DisplayCommas = True
        Me.qmbTxfit00NeicAMax_Over.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicAMax_Over.Editable = False
        Me.qmbTxfit00NeicAMax_Over.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicAMax_Over.FormattedValue = "0"
        Me.qmbTxfit00NeicAMax_Over.GridReturnUnformatted = False
        Me.qmbTxfit00NeicAMax_Over.HideSelection = False
        Me.qmbTxfit00NeicAMax_Over.Lines = False
        Me.qmbTxfit00NeicAMax_Over.Location = New System.Drawing.Point(12, 110)
        Me.qmbTxfit00NeicAMax_Over.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicAMax_Over.MaxLength = 7
        Me.qmbTxfit00NeicAMax_Over.MinAmount = 0R
        Me.qmbTxfit00NeicAMax_Over.MoneyPrecision = 0
        Me.qmbTxfit00NeicAMax_Over.Name = "qmbTxfit00NeicAMax_Over"
        Me.qmbTxfit00NeicAMax_Over.ReadOnly = True
        Me.qmbTxfit00NeicAMax_Over.ScrollBars = False
        Me.qmbTxfit00NeicAMax_Over.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicAMax_Over.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicAMax_Over.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicAMax_Over.TabIndex = 12
        Me.qmbTxfit00NeicAMax_Over.TabStop = False
        Me.qmbTxfit00NeicAMax_Over.Text = "0"
        Me.qmbTxfit00NeicAMax_Over.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicAMax_Over.WordWrap = False
        '
        'TeltanorLabel117
        '
        Me.TeltanorLabel117.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel117.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel117.BorderWidth = 1.3!
        Me.TeltanorLabel117.Location = New System.Drawing.Point(241, 330)
        Me.TeltanorLabel117.Name = "TeltanorLabel117"
        Me.TeltanorLabel117.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel117.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel117.TabIndex = 47
        Me.TeltanorLabel117.Text = "%"
        Me.TeltanorLabel117.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel117.WillDrawBorder = True
        '
        'qmbTxfit00NeicBMax_Over
        '
        Me.qmbTxfit00NeicBMax_Over.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicBMax_Over.AutoCompleteMode = False
        Me.qmbTxfit00NeicBMax_Over.AutoCompleteSource = False
        Me.qmbTxfit00NeicBMax_Over.BackColor = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicBMax_Over.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NeicBMax_Over.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicBMax_Over.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicBMax_Over.CharacterCasing = False
        Me.qmbTxfit00NeicBMax_Over.DisplayCommas = True
        Me.qmbTxfit00NeicBMax_Over.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicBMax_Over.Editable = False
        Me.qmbTxfit00NeicBMax_Over.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicBMax_Over.FormattedValue = "0"
        Me.qmbTxfit00NeicBMax_Over.GridReturnUnformatted = False
        Me.qmbTxfit00NeicBMax_Over.HideSelection = False
        Me.qmbTxfit00NeicBMax_Over.Lines = False
        Me.qmbTxfit00NeicBMax_Over.Location = New System.Drawing.Point(12, 243)
        Me.qmbTxfit00NeicBMax_Over.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicBMax_Over.MaxLength = 7
        Me.qmbTxfit00NeicBMax_Over.MinAmount = 0R
        Me.qmbTxfit00NeicBMax_Over.MoneyPrecision = 0
        Me.qmbTxfit00NeicBMax_Over.Name = "qmbTxfit00NeicBMax_Over"
        Me.qmbTxfit00NeicBMax_Over.ReadOnly = True
        Me.qmbTxfit00NeicBMax_Over.ScrollBars = False
        Me.qmbTxfit00NeicBMax_Over.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicBMax_Over.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicBMax_Over.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicBMax_Over.TabIndex = 32
        Me.qmbTxfit00NeicBMax_Over.TabStop = False
        Me.qmbTxfit00NeicBMax_Over.Text = "0"
        Me.qmbTxfit00NeicBMax_Over.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicBMax_Over.WordWrap = False
        '
        'qmbTxfit00NeicAMaxAmt_Also
        '
        Me.qmbTxfit00NeicAMaxAmt_Also.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicAMaxAmt_Also.AutoCompleteMode = False
        Me.qmbTxfit00NeicAMaxAmt_Also.AutoCompleteSource = False
        Me.qmbTxfit00NeicAMaxAmt_Also.BackColor = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicAMaxAmt_Also.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NeicAMaxAmt_Also.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicAMaxAmt_Also.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicAMaxAmt_Also.CharacterCasing = False
        Me.qmbTxfit00NeicAMaxAmt_Also.DisplayCommas = True
        Me.qmbTxfit00NeicAMaxAmt_Also.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicAMaxAmt_Also.Editable = False
        Me.qmbTxfit00NeicAMaxAmt_Also.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicAMaxAmt_Also.FormattedValue = "0"
        Me.qmbTxfit00NeicAMaxAmt_Also.GridReturnUnformatted = False
        Me.qmbTxfit00NeicAMaxAmt_Also.HideSelection = False
        Me.qmbTxfit00NeicAMaxAmt_Also.Lines = False
        Me.qmbTxfit00NeicAMaxAmt_Also.Location = New System.Drawing.Point(170, 110)
        Me.qmbTxfit00NeicAMaxAmt_Also.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicAMaxAmt_Also.MaxLength = 7
        Me.qmbTxfit00NeicAMaxAmt_Also.MinAmount = 0R
        Me.qmbTxfit00NeicAMaxAmt_Also.MoneyPrecision = 0
        Me.qmbTxfit00NeicAMaxAmt_Also.Name = "qmbTxfit00NeicAMaxAmt_Also"
        Me.qmbTxfit00NeicAMaxAmt_Also.ReadOnly = True
        Me.qmbTxfit00NeicAMaxAmt_Also.ScrollBars = False
        Me.qmbTxfit00NeicAMaxAmt_Also.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicAMaxAmt_Also.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicAMaxAmt_Also.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicAMaxAmt_Also.TabIndex = 14
        Me.qmbTxfit00NeicAMaxAmt_Also.TabStop = False
        Me.qmbTxfit00NeicAMaxAmt_Also.Text = "0"
        Me.qmbTxfit00NeicAMaxAmt_Also.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicAMaxAmt_Also.WordWrap = False
        '
        'TeltanorLabel118
        '
        Me.TeltanorLabel118.AutoSize = True
        Me.TeltanorLabel118.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel118.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel118.BorderWidth = 1.3!
        Me.TeltanorLabel118.Location = New System.Drawing.Point(12, 310)
        Me.TeltanorLabel118.Name = "TeltanorLabel118"
        Me.TeltanorLabel118.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel118.Size = New System.Drawing.Size(33, 13)
        Me.TeltanorLabel118.TabIndex = 42
        Me.TeltanorLabel118.Text = "Over-"
        Me.TeltanorLabel118.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel118.WillDrawBorder = True
        '
        'qmbTxfit00NeicBMaxAmt_Also
        '
        Me.qmbTxfit00NeicBMaxAmt_Also.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicBMaxAmt_Also.AutoCompleteMode = False
        Me.qmbTxfit00NeicBMaxAmt_Also.AutoCompleteSource = False
        Me.qmbTxfit00NeicBMaxAmt_Also.BackColor = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicBMaxAmt_Also.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NeicBMaxAmt_Also.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicBMaxAmt_Also.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicBMaxAmt_Also.CharacterCasing = False
        Me.qmbTxfit00NeicBMaxAmt_Also.DisplayCommas = True
        Me.qmbTxfit00NeicBMaxAmt_Also.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicBMaxAmt_Also.Editable = False
        Me.qmbTxfit00NeicBMaxAmt_Also.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicBMaxAmt_Also.FormattedValue = "0"
        Me.qmbTxfit00NeicBMaxAmt_Also.GridReturnUnformatted = False
        Me.qmbTxfit00NeicBMaxAmt_Also.HideSelection = False
        Me.qmbTxfit00NeicBMaxAmt_Also.Lines = False
        Me.qmbTxfit00NeicBMaxAmt_Also.Location = New System.Drawing.Point(170, 243)
        Me.qmbTxfit00NeicBMaxAmt_Also.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicBMaxAmt_Also.MaxLength = 7
        Me.qmbTxfit00NeicBMaxAmt_Also.MinAmount = 0R
        Me.qmbTxfit00NeicBMaxAmt_Also.MoneyPrecision = 0
        Me.qmbTxfit00NeicBMaxAmt_Also.Name = "qmbTxfit00NeicBMaxAmt_Also"
        Me.qmbTxfit00NeicBMaxAmt_Also.ReadOnly = True
        Me.qmbTxfit00NeicBMaxAmt_Also.ScrollBars = False
        Me.qmbTxfit00NeicBMaxAmt_Also.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicBMaxAmt_Also.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicBMaxAmt_Also.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicBMaxAmt_Also.TabIndex = 34
        Me.qmbTxfit00NeicBMaxAmt_Also.TabStop = False
        Me.qmbTxfit00NeicBMaxAmt_Also.Text = "0"
        Me.qmbTxfit00NeicBMaxAmt_Also.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicBMaxAmt_Also.WordWrap = False
        '
        'qmbTxfit00NeicAMaxAmt
        '
        Me.qmbTxfit00NeicAMaxAmt.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicAMaxAmt.AutoCompleteMode = False
        Me.qmbTxfit00NeicAMaxAmt.AutoCompleteSource = False
        Me.qmbTxfit00NeicAMaxAmt.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00NeicAMaxAmt.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NeicAMaxAmt.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicAMaxAmt.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicAMaxAmt.CharacterCasing = False
        Me.qmbTxfit00NeicAMaxAmt.DisplayCommas = True
        Me.qmbTxfit00NeicAMaxAmt.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicAMaxAmt.Editable = True
        Me.qmbTxfit00NeicAMaxAmt.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicAMaxAmt.FormattedValue = "0"
        Me.qmbTxfit00NeicAMaxAmt.GridReturnUnformatted = False
        Me.qmbTxfit00NeicAMaxAmt.HideSelection = False
        Me.qmbTxfit00NeicAMaxAmt.Lines = False
        Me.qmbTxfit00NeicAMaxAmt.Location = New System.Drawing.Point(170, 86)
        Me.qmbTxfit00NeicAMaxAmt.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicAMaxAmt.MaxLength = 7
        Me.qmbTxfit00NeicAMaxAmt.MinAmount = 0R
        Me.qmbTxfit00NeicAMaxAmt.MoneyPrecision = 0
        Me.qmbTxfit00NeicAMaxAmt.Name = "qmbTxfit00NeicAMaxAmt"
        Me.qmbTxfit00NeicAMaxAmt.ScrollBars = False
        Me.qmbTxfit00NeicAMaxAmt.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicAMaxAmt.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicAMaxAmt.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicAMaxAmt.TabIndex = 11
        Me.qmbTxfit00NeicAMaxAmt.Text = "0"
        Me.qmbTxfit00NeicAMaxAmt.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicAMaxAmt.WordWrap = False
        '
        'TeltanorLabel119
        '
        Me.TeltanorLabel119.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel119.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel119.BorderWidth = 1.3!
        Me.TeltanorLabel119.Location = New System.Drawing.Point(358, 380)
        Me.TeltanorLabel119.Name = "TeltanorLabel119"
        Me.TeltanorLabel119.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel119.Size = New System.Drawing.Size(14, 13)
        Me.TeltanorLabel119.TabIndex = 57
        Me.TeltanorLabel119.Text = "%"
        Me.TeltanorLabel119.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel119.WillDrawBorder = True
        '
        'qmbTxfit00NeicBMaxAmt
        '
        Me.qmbTxfit00NeicBMaxAmt.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicBMaxAmt.AutoCompleteMode = False
        Me.qmbTxfit00NeicBMaxAmt.AutoCompleteSource = False
        Me.qmbTxfit00NeicBMaxAmt.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00NeicBMaxAmt.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NeicBMaxAmt.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicBMaxAmt.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicBMaxAmt.CharacterCasing = False
        Me.qmbTxfit00NeicBMaxAmt.DisplayCommas = True
        Me.qmbTxfit00NeicBMaxAmt.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicBMaxAmt.Editable = True
        Me.qmbTxfit00NeicBMaxAmt.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicBMaxAmt.FormattedValue = "0"
        Me.qmbTxfit00NeicBMaxAmt.GridReturnUnformatted = False
        Me.qmbTxfit00NeicBMaxAmt.HideSelection = False
        Me.qmbTxfit00NeicBMaxAmt.Lines = False
        Me.qmbTxfit00NeicBMaxAmt.Location = New System.Drawing.Point(170, 219)
        Me.qmbTxfit00NeicBMaxAmt.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicBMaxAmt.MaxLength = 7
        Me.qmbTxfit00NeicBMaxAmt.MinAmount = 0R
        Me.qmbTxfit00NeicBMaxAmt.MoneyPrecision = 0
        Me.qmbTxfit00NeicBMaxAmt.Name = "qmbTxfit00NeicBMaxAmt"
        Me.qmbTxfit00NeicBMaxAmt.ScrollBars = False
        Me.qmbTxfit00NeicBMaxAmt.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicBMaxAmt.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicBMaxAmt.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicBMaxAmt.TabIndex = 31
        Me.qmbTxfit00NeicBMaxAmt.Text = "0"
        Me.qmbTxfit00NeicBMaxAmt.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicBMaxAmt.WordWrap = False
        '
        'qmbTxfit00NeicAMax
        '
        Me.qmbTxfit00NeicAMax.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicAMax.AutoCompleteMode = False
        Me.qmbTxfit00NeicAMax.AutoCompleteSource = False
        Me.qmbTxfit00NeicAMax.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00NeicAMax.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NeicAMax.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicAMax.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicAMax.CharacterCasing = False
        Me.qmbTxfit00NeicAMax.DisplayCommas = True
        Me.qmbTxfit00NeicAMax.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicAMax.Editable = True
        Me.qmbTxfit00NeicAMax.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicAMax.FormattedValue = "0"
        Me.qmbTxfit00NeicAMax.GridReturnUnformatted = False
        Me.qmbTxfit00NeicAMax.HideSelection = False
        Me.qmbTxfit00NeicAMax.Lines = False
        Me.qmbTxfit00NeicAMax.Location = New System.Drawing.Point(87, 86)
        Me.qmbTxfit00NeicAMax.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicAMax.MaxLength = 7
        Me.qmbTxfit00NeicAMax.MinAmount = 0R
        Me.qmbTxfit00NeicAMax.MoneyPrecision = 0
        Me.qmbTxfit00NeicAMax.Name = "qmbTxfit00NeicAMax"
        Me.qmbTxfit00NeicAMax.ScrollBars = False
        Me.qmbTxfit00NeicAMax.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicAMax.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicAMax.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicAMax.TabIndex = 10
        Me.qmbTxfit00NeicAMax.Text = "0"
        Me.qmbTxfit00NeicAMax.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicAMax.WordWrap = False
        '
        'TeltanorLabel120
        '
        Me.TeltanorLabel120.AutoSize = True
        Me.TeltanorLabel120.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel120.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel120.BorderWidth = 1.3!
        Me.TeltanorLabel120.Location = New System.Drawing.Point(62, 330)
        Me.TeltanorLabel120.Name = "TeltanorLabel120"
        Me.TeltanorLabel120.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel120.Size = New System.Drawing.Size(19, 13)
        Me.TeltanorLabel120.TabIndex = 44
        Me.TeltanorLabel120.Text = "$0"
        Me.TeltanorLabel120.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel120.WillDrawBorder = True
        '
        'qmbTxfit00NeicBMax
        '
        Me.qmbTxfit00NeicBMax.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicBMax.AutoCompleteMode = False
        Me.qmbTxfit00NeicBMax.AutoCompleteSource = False
        Me.qmbTxfit00NeicBMax.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00NeicBMax.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NeicBMax.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicBMax.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicBMax.CharacterCasing = False
        Me.qmbTxfit00NeicBMax.DisplayCommas = True
        Me.qmbTxfit00NeicBMax.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicBMax.Editable = True
        Me.qmbTxfit00NeicBMax.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicBMax.FormattedValue = "0"
        Me.qmbTxfit00NeicBMax.GridReturnUnformatted = False
        Me.qmbTxfit00NeicBMax.HideSelection = False
        Me.qmbTxfit00NeicBMax.Lines = False
        Me.qmbTxfit00NeicBMax.Location = New System.Drawing.Point(87, 219)
        Me.qmbTxfit00NeicBMax.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicBMax.MaxLength = 7
        Me.qmbTxfit00NeicBMax.MinAmount = 0R
        Me.qmbTxfit00NeicBMax.MoneyPrecision = 0
        Me.qmbTxfit00NeicBMax.Name = "qmbTxfit00NeicBMax"
        Me.qmbTxfit00NeicBMax.ScrollBars = False
        Me.qmbTxfit00NeicBMax.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicBMax.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicBMax.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicBMax.TabIndex = 30
        Me.qmbTxfit00NeicBMax.Text = "0"
        Me.qmbTxfit00NeicBMax.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicBMax.WordWrap = False
        '
        'qmbTxfit00NeicAMin
        '
        Me.qmbTxfit00NeicAMin.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicAMin.AutoCompleteMode = False
        Me.qmbTxfit00NeicAMin.AutoCompleteSource = False
        Me.qmbTxfit00NeicAMin.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00NeicAMin.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NeicAMin.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicAMin.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicAMin.CharacterCasing = False
        Me.qmbTxfit00NeicAMin.DisplayCommas = True
        Me.qmbTxfit00NeicAMin.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicAMin.Editable = True
        Me.qmbTxfit00NeicAMin.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicAMin.FormattedValue = "0"
        Me.qmbTxfit00NeicAMin.GridReturnUnformatted = False
        Me.qmbTxfit00NeicAMin.HideSelection = False
        Me.qmbTxfit00NeicAMin.Lines = False
        Me.qmbTxfit00NeicAMin.Location = New System.Drawing.Point(87, 62)
        Me.qmbTxfit00NeicAMin.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicAMin.MaxLength = 7
        Me.qmbTxfit00NeicAMin.MinAmount = 0R
        Me.qmbTxfit00NeicAMin.MoneyPrecision = 0
        Me.qmbTxfit00NeicAMin.Name = "qmbTxfit00NeicAMin"
        Me.qmbTxfit00NeicAMin.ScrollBars = False
        Me.qmbTxfit00NeicAMin.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicAMin.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicAMin.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicAMin.TabIndex = 5
        Me.qmbTxfit00NeicAMin.Text = "0"
        Me.qmbTxfit00NeicAMin.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicAMin.WordWrap = False
        '
        'TeltanorLabel121
        '
        Me.TeltanorLabel121.AutoSize = True
        Me.TeltanorLabel121.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel121.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel121.BorderWidth = 1.3!
        Me.TeltanorLabel121.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TeltanorLabel121.Location = New System.Drawing.Point(89, 378)
        Me.TeltanorLabel121.Name = "TeltanorLabel121"
        Me.TeltanorLabel121.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel121.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel121.TabIndex = 53
        Me.TeltanorLabel121.Text = ". . ."
        Me.TeltanorLabel121.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TeltanorLabel121.WillDrawBorder = True
        '
        'qmbTxfit00NeicAMin_Over
        '
        Me.qmbTxfit00NeicAMin_Over.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicAMin_Over.AutoCompleteMode = False
        Me.qmbTxfit00NeicAMin_Over.AutoCompleteSource = False
        Me.qmbTxfit00NeicAMin_Over.BackColor = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicAMin_Over.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NeicAMin_Over.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicAMin_Over.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicAMin_Over.CharacterCasing = False
        Me.qmbTxfit00NeicAMin_Over.DisplayCommas = True
        Me.qmbTxfit00NeicAMin_Over.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicAMin_Over.Editable = False
        Me.qmbTxfit00NeicAMin_Over.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicAMin_Over.FormattedValue = "0"
        Me.qmbTxfit00NeicAMin_Over.GridReturnUnformatted = False
        Me.qmbTxfit00NeicAMin_Over.HideSelection = False
        Me.qmbTxfit00NeicAMin_Over.Lines = False
        Me.qmbTxfit00NeicAMin_Over.Location = New System.Drawing.Point(12, 86)
        Me.qmbTxfit00NeicAMin_Over.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicAMin_Over.MaxLength = 7
        Me.qmbTxfit00NeicAMin_Over.MinAmount = 0R
        Me.qmbTxfit00NeicAMin_Over.MoneyPrecision = 0
        Me.qmbTxfit00NeicAMin_Over.Name = "qmbTxfit00NeicAMin_Over"
        Me.qmbTxfit00NeicAMin_Over.ReadOnly = True
        Me.qmbTxfit00NeicAMin_Over.ScrollBars = False
        Me.qmbTxfit00NeicAMin_Over.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicAMin_Over.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicAMin_Over.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicAMin_Over.TabIndex = 9
        Me.qmbTxfit00NeicAMin_Over.TabStop = False
        Me.qmbTxfit00NeicAMin_Over.Text = "0"
        Me.qmbTxfit00NeicAMin_Over.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicAMin_Over.WordWrap = False
        '
        'qmbTxfit00NeicBMin
        '
        Me.qmbTxfit00NeicBMin.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicBMin.AutoCompleteMode = False
        Me.qmbTxfit00NeicBMin.AutoCompleteSource = False
        Me.qmbTxfit00NeicBMin.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00NeicBMin.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NeicBMin.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicBMin.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicBMin.CharacterCasing = False
        Me.qmbTxfit00NeicBMin.DisplayCommas = True
        Me.qmbTxfit00NeicBMin.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicBMin.Editable = True
        Me.qmbTxfit00NeicBMin.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicBMin.FormattedValue = "0"
        Me.qmbTxfit00NeicBMin.GridReturnUnformatted = False
        Me.qmbTxfit00NeicBMin.HideSelection = False
        Me.qmbTxfit00NeicBMin.Lines = False
        Me.qmbTxfit00NeicBMin.Location = New System.Drawing.Point(87, 195)
        Me.qmbTxfit00NeicBMin.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicBMin.MaxLength = 7
        Me.qmbTxfit00NeicBMin.MinAmount = 0R
        Me.qmbTxfit00NeicBMin.MoneyPrecision = 0
        Me.qmbTxfit00NeicBMin.Name = "qmbTxfit00NeicBMin"
        Me.qmbTxfit00NeicBMin.ScrollBars = False
        Me.qmbTxfit00NeicBMin.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicBMin.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicBMin.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicBMin.TabIndex = 25
        Me.qmbTxfit00NeicBMin.Text = "0"
        Me.qmbTxfit00NeicBMin.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicBMin.WordWrap = False
        '
        'qmbTxfit00NeicBMin_Over
        '
        Me.qmbTxfit00NeicBMin_Over.AutoCompleteCustomSource = False
        Me.qmbTxfit00NeicBMin_Over.AutoCompleteMode = False
        Me.qmbTxfit00NeicBMin_Over.AutoCompleteSource = False
        Me.qmbTxfit00NeicBMin_Over.BackColor = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicBMin_Over.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00NeicBMin_Over.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00NeicBMin_Over.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NeicBMin_Over.CharacterCasing = False
        Me.qmbTxfit00NeicBMin_Over.DisplayCommas = True
        Me.qmbTxfit00NeicBMin_Over.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NeicBMin_Over.Editable = False
        Me.qmbTxfit00NeicBMin_Over.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NeicBMin_Over.FormattedValue = "0"
        Me.qmbTxfit00NeicBMin_Over.GridReturnUnformatted = False
        Me.qmbTxfit00NeicBMin_Over.HideSelection = False
        Me.qmbTxfit00NeicBMin_Over.Lines = False
        Me.qmbTxfit00NeicBMin_Over.Location = New System.Drawing.Point(12, 219)
        Me.qmbTxfit00NeicBMin_Over.MaxAmount = 999999.0R
        Me.qmbTxfit00NeicBMin_Over.MaxLength = 7
        Me.qmbTxfit00NeicBMin_Over.MinAmount = 0R
        Me.qmbTxfit00NeicBMin_Over.MoneyPrecision = 0
        Me.qmbTxfit00NeicBMin_Over.Name = "qmbTxfit00NeicBMin_Over"
        Me.qmbTxfit00NeicBMin_Over.ReadOnly = True
        Me.qmbTxfit00NeicBMin_Over.ScrollBars = False
        Me.qmbTxfit00NeicBMin_Over.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00NeicBMin_Over.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NeicBMin_Over.StripTabsFromClipboardText = True
        Me.qmbTxfit00NeicBMin_Over.TabIndex = 29
        Me.qmbTxfit00NeicBMin_Over.TabStop = False
        Me.qmbTxfit00NeicBMin_Over.Text = "0"
        Me.qmbTxfit00NeicBMin_Over.UnformattedValue = "0000000000"
        Me.qmbTxfit00NeicBMin_Over.WordWrap = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel135)
        Me.GroupBox1.Controls.Add(Me.qmbTxfit002020SAdjust)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel134)
        Me.GroupBox1.Controls.Add(Me.qmbTxfit002020MAdjust)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel133)
        Me.GroupBox1.Controls.Add(Me.qlTxfit00EffDate)
        Me.GroupBox1.Controls.Add(Me.qmbTxfit00SupRate)
        Me.GroupBox1.Controls.Add(Me.qtbTxfit00Comment)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel4)
        Me.GroupBox1.Controls.Add(Me.qmbTxfit00WhAllow)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel1)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel6)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel3)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel2)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel54)
        Me.GroupBox1.Location = New System.Drawing.Point(30, 156)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1069, 118)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'TeltanorLabel135
        '
        Me.TeltanorLabel135.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.TeltanorLabel135.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel135.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel135.BorderWidth = 1.3!
        Me.TeltanorLabel135.Location = New System.Drawing.Point(655, 67)
        Me.TeltanorLabel135.Name = "TeltanorLabel135"
        Me.TeltanorLabel135.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel135.Size = New System.Drawing.Size(45, 17)
        Me.TeltanorLabel135.TabIndex = 14
        Me.TeltanorLabel135.Text = "Single"
        Me.TeltanorLabel135.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel135.WillDrawBorder = True
        '
        'qmbTxfit002020SAdjust
        '
        Me.qmbTxfit002020SAdjust.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.qmbTxfit002020SAdjust.AutoCompleteCustomSource = False
        Me.qmbTxfit002020SAdjust.AutoCompleteMode = False
        Me.qmbTxfit002020SAdjust.AutoCompleteSource = False
        Me.qmbTxfit002020SAdjust.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit002020SAdjust.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit002020SAdjust.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit002020SAdjust.ChangeBackColorOnFocus = True
        Me.qmbTxfit002020SAdjust.CharacterCasing = False
        Me.qmbTxfit002020SAdjust.DisplayCommas = True
        Me.qmbTxfit002020SAdjust.DisplayZeroWhenEmpty = True
        Me.qmbTxfit002020SAdjust.Editable = True
        Me.qmbTxfit002020SAdjust.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit002020SAdjust.FormattedValue = "1,234.00"
        Me.qmbTxfit002020SAdjust.GridReturnUnformatted = False
        Me.qmbTxfit002020SAdjust.HideSelection = False
        Me.qmbTxfit002020SAdjust.Lines = False
        Me.qmbTxfit002020SAdjust.Location = New System.Drawing.Point(706, 66)
        Me.qmbTxfit002020SAdjust.MaxAmount = 99999.99R
        Me.qmbTxfit002020SAdjust.MaxLength = 9
        Me.qmbTxfit002020SAdjust.MinAmount = 0R
        Me.qmbTxfit002020SAdjust.Name = "qmbTxfit002020SAdjust"
        Me.qmbTxfit002020SAdjust.ScrollBars = False
        Me.qmbTxfit002020SAdjust.Size = New System.Drawing.Size(93, 20)
        Me.qmbTxfit002020SAdjust.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit002020SAdjust.StripTabsFromClipboardText = True
        Me.qmbTxfit002020SAdjust.TabIndex = 13
        Me.qmbTxfit002020SAdjust.Text = "1,234.00"
        Me.qmbTxfit002020SAdjust.UnformattedValue = "0000123400"
        Me.qmbTxfit002020SAdjust.WordWrap = False
        '
        'TeltanorLabel134
        '
        Me.TeltanorLabel134.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.TeltanorLabel134.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel134.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel134.BorderWidth = 1.3!
        Me.TeltanorLabel134.Location = New System.Drawing.Point(468, 67)
        Me.TeltanorLabel134.Name = "TeltanorLabel134"
        Me.TeltanorLabel134.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel134.Size = New System.Drawing.Size(69, 17)
        Me.TeltanorLabel134.TabIndex = 12
        Me.TeltanorLabel134.Text = "Married"
        Me.TeltanorLabel134.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel134.WillDrawBorder = True
        '
        'qmbTxfit002020MAdjust
        '
        Me.qmbTxfit002020MAdjust.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.qmbTxfit002020MAdjust.AutoCompleteCustomSource = False
        Me.qmbTxfit002020MAdjust.AutoCompleteMode = False
        Me.qmbTxfit002020MAdjust.AutoCompleteSource = False
        Me.qmbTxfit002020MAdjust.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit002020MAdjust.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit002020MAdjust.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit002020MAdjust.ChangeBackColorOnFocus = True
        Me.qmbTxfit002020MAdjust.CharacterCasing = False
        Me.qmbTxfit002020MAdjust.DisplayCommas = True
        Me.qmbTxfit002020MAdjust.DisplayZeroWhenEmpty = True
        Me.qmbTxfit002020MAdjust.Editable = True
        Me.qmbTxfit002020MAdjust.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit002020MAdjust.FormattedValue = "1,234.00"
        Me.qmbTxfit002020MAdjust.GridReturnUnformatted = False
        Me.qmbTxfit002020MAdjust.HideSelection = False
        Me.qmbTxfit002020MAdjust.Lines = False
        Me.qmbTxfit002020MAdjust.Location = New System.Drawing.Point(543, 66)
        Me.qmbTxfit002020MAdjust.MaxAmount = 99999.99R
        Me.qmbTxfit002020MAdjust.MaxLength = 9
        Me.qmbTxfit002020MAdjust.MinAmount = 0R
        Me.qmbTxfit002020MAdjust.Name = "qmbTxfit002020MAdjust"
        Me.qmbTxfit002020MAdjust.ScrollBars = False
        Me.qmbTxfit002020MAdjust.Size = New System.Drawing.Size(93, 20)
        Me.qmbTxfit002020MAdjust.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit002020MAdjust.StripTabsFromClipboardText = True
        Me.qmbTxfit002020MAdjust.TabIndex = 11
        Me.qmbTxfit002020MAdjust.Text = "1,234.00"
        Me.qmbTxfit002020MAdjust.UnformattedValue = "0000123400"
        Me.qmbTxfit002020MAdjust.WordWrap = False
        '
        'TeltanorLabel133
        '
        Me.TeltanorLabel133.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.TeltanorLabel133.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel133.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel133.BorderWidth = 1.3!
        Me.TeltanorLabel133.Location = New System.Drawing.Point(176, 69)
        Me.TeltanorLabel133.Name = "TeltanorLabel133"
        Me.TeltanorLabel133.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel133.Size = New System.Drawing.Size(277, 13)
        Me.TeltanorLabel133.TabIndex = 10
        Me.TeltanorLabel133.Text = "W4 Step 2 is not checked, annual adjustment"
        Me.TeltanorLabel133.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel133.WillDrawBorder = True
        '
        'qlTxfit00EffDate
        '
        Me.qlTxfit00EffDate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00EffDate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.qlTxfit00EffDate.BorderWidth = 1.3!
        Me.qlTxfit00EffDate.Location = New System.Drawing.Point(213, 18)
        Me.qlTxfit00EffDate.Name = "qlTxfit00EffDate"
        Me.qlTxfit00EffDate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00EffDate.Size = New System.Drawing.Size(66, 17)
        Me.qlTxfit00EffDate.TabIndex = 1
        Me.qlTxfit00EffDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.qlTxfit00EffDate.WillDrawBorder = True
        '
        'qmbTxfit00SupRate
        '
        Me.qmbTxfit00SupRate.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.qmbTxfit00SupRate.AutoCompleteCustomSource = False
        Me.qmbTxfit00SupRate.AutoCompleteMode = False
        Me.qmbTxfit00SupRate.AutoCompleteSource = False
        Me.qmbTxfit00SupRate.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.qmbTxfit00SupRate.BackColorOnFocus = System.Drawing.Color.FromArgb(240, 248, 255)
        Me.qmbTxfit00SupRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(255, 250, 205)
        Me.qmbTxfit00SupRate.ChangeBackColorOnFocus = True
        Me.qmbTxfit00SupRate.CharacterCasing = False
        Me.qmbTxfit00SupRate.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00SupRate.Editable = True
        Me.qmbTxfit00SupRate.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00SupRate.FormattedValue = "56.78"
        Me.qmbTxfit00SupRate.GridReturnUnformatted = False
        Me.qmbTxfit00SupRate.HideSelection = False
        Me.qmbTxfit00SupRate.Lines = False
        Me.qmbTxfit00SupRate.Location = New System.Drawing.Point(543, 92)
        Me.qmbTxfit00SupRate.MaxAmount = 99.99R
        Me.qmbTxfit00SupRate.MaxLength = 5
        Me.qmbTxfit00SupRate.MinAmount = 0R
        Me.qmbTxfit00SupRate.Name = "qmbTxfit00SupRate"
    End Sub
End Class
