Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Me.qmbTxfit00TaxBase13.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00TaxBase13.FormattedValue = "0.00"
        Me.qmbTxfit00TaxBase13.GridReturnUnformatted = False
        Me.qmbTxfit00TaxBase13.HideSelection = False
        Me.qmbTxfit00TaxBase13.Lines = False
        Me.qmbTxfit00TaxBase13.Location = New System.Drawing.Point(206, 180)
        Me.qmbTxfit00TaxBase13.MaxLength = 10
        Me.qmbTxfit00TaxBase13.MinAmount = 0R
        Me.qmbTxfit00TaxBase13.Name = "qmbTxfit00TaxBase13"
        Me.qmbTxfit00TaxBase13.ScrollBars = False
        Me.qmbTxfit00TaxBase13.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00TaxBase13.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxBase13.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxBase13.TabIndex = 23
        Me.qmbTxfit00TaxBase13.Text = "0.00"
        Me.qmbTxfit00TaxBase13.UnformattedValue = "0000000000"
        Me.qmbTxfit00TaxBase13.WordWrap = False
        '
        'qmbTxfit00NotOver13
        '
        Me.qmbTxfit00NotOver13.AutoCompleteCustomSource = False
        Me.qmbTxfit00NotOver13.AutoCompleteMode = False
        Me.qmbTxfit00NotOver13.AutoCompleteSource = False
        Me.qmbTxfit00NotOver13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NotOver13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NotOver13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NotOver13.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NotOver13.CharacterCasing = False
        Me.qmbTxfit00NotOver13.DisplayCommas = True
        Me.qmbTxfit00NotOver13.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NotOver13.Editable = True
        Me.qmbTxfit00NotOver13.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NotOver13.FormattedValue = "0"
        Me.qmbTxfit00NotOver13.GridReturnUnformatted = False
        Me.qmbTxfit00NotOver13.HideSelection = False
        Me.qmbTxfit00NotOver13.Lines = False
        Me.qmbTxfit00NotOver13.Location = New System.Drawing.Point(106, 180)
        Me.qmbTxfit00NotOver13.MaxAmount = 999999.0R
        Me.qmbTxfit00NotOver13.MaxLength = 7
        Me.qmbTxfit00NotOver13.MinAmount = 0R
        Me.qmbTxfit00NotOver13.MoneyPrecision = 0
        Me.qmbTxfit00NotOver13.Name = "qmbTxfit00NotOver13"
        Me.qmbTxfit00NotOver13.ScrollBars = False
        Me.qmbTxfit00NotOver13.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00NotOver13.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NotOver13.StripTabsFromClipboardText = True
        Me.qmbTxfit00NotOver13.TabIndex = 22
        Me.qmbTxfit00NotOver13.Text = "0"
        Me.qmbTxfit00NotOver13.UnformattedValue = "0000000000"
        Me.qmbTxfit00NotOver13.WordWrap = False
        '
        'qmbTxfit00Over13
        '
        Me.qmbTxfit00Over13.AutoCompleteCustomSource = False
        Me.qmbTxfit00Over13.AutoCompleteMode = False
        Me.qmbTxfit00Over13.AutoCompleteSource = False
        Me.qmbTxfit00Over13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00Over13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00Over13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00Over13.ChangeBackColorOnFocus = True
        Me.qmbTxfit00Over13.CharacterCasing = False
        Me.qmbTxfit00Over13.DisplayCommas = True
        Me.qmbTxfit00Over13.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00Over13.Editable = False
        Me.qmbTxfit00Over13.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00Over13.FormattedValue = "0"
        Me.qmbTxfit00Over13.GridReturnUnformatted = False
        Me.qmbTxfit00Over13.HideSelection = False
        Me.qmbTxfit00Over13.Lines = False
        Me.qmbTxfit00Over13.Location = New System.Drawing.Point(12, 180)
        Me.qmbTxfit00Over13.MaxAmount = 999999.0R
        Me.qmbTxfit00Over13.MaxLength = 7
        Me.qmbTxfit00Over13.MinAmount = 0R
        Me.qmbTxfit00Over13.MoneyPrecision = 0
        Me.qmbTxfit00Over13.Name = "qmbTxfit00Over13"
        Me.qmbTxfit00Over13.ReadOnly = True
        Me.qmbTxfit00Over13.ScrollBars = False
        Me.qmbTxfit00Over13.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00Over13.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00Over13.StripTabsFromClipboardText = True
        Me.qmbTxfit00Over13.TabIndex = 21
        Me.qmbTxfit00Over13.TabStop = False
        Me.qmbTxfit00Over13.Text = "0"
        Me.qmbTxfit00Over13.UnformattedValue = "0000000000"
        Me.qmbTxfit00Over13.WordWrap = False
        '
        'qmbTxfit00TaxBase12
        '
        Me.qmbTxfit00TaxBase12.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxBase12.AutoCompleteMode = False
        Me.qmbTxfit00TaxBase12.AutoCompleteSource = False
        Me.qmbTxfit00TaxBase12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxBase12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxBase12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00TaxBase12.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxBase12.CharacterCasing = False
        Me.qmbTxfit00TaxBase12.DisplayCommas = True
        Me.qmbTxfit00TaxBase12.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxBase12.Editable = True
        Me.qmbTxfit00TaxBase12.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00TaxBase12.FormattedValue = "0.00"
        Me.qmbTxfit00TaxBase12.GridReturnUnformatted = False
        Me.qmbTxfit00TaxBase12.HideSelection = False
        Me.qmbTxfit00TaxBase12.Lines = False
        Me.qmbTxfit00TaxBase12.Location = New System.Drawing.Point(206, 154)
        Me.qmbTxfit00TaxBase12.MaxLength = 10
        Me.qmbTxfit00TaxBase12.MinAmount = 0R
        Me.qmbTxfit00TaxBase12.Name = "qmbTxfit00TaxBase12"
        Me.qmbTxfit00TaxBase12.ScrollBars = False
        Me.qmbTxfit00TaxBase12.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00TaxBase12.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxBase12.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxBase12.TabIndex = 16
        Me.qmbTxfit00TaxBase12.Text = "0.00"
        Me.qmbTxfit00TaxBase12.UnformattedValue = "0000000000"
        Me.qmbTxfit00TaxBase12.WordWrap = False
        '
        'qmbTxfit00NotOver12
        '
        Me.qmbTxfit00NotOver12.AutoCompleteCustomSource = False
        Me.qmbTxfit00NotOver12.AutoCompleteMode = False
        Me.qmbTxfit00NotOver12.AutoCompleteSource = False
        Me.qmbTxfit00NotOver12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NotOver12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NotOver12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NotOver12.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NotOver12.CharacterCasing = False
        Me.qmbTxfit00NotOver12.DisplayCommas = True
        Me.qmbTxfit00NotOver12.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NotOver12.Editable = True
        Me.qmbTxfit00NotOver12.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NotOver12.FormattedValue = "0"
        Me.qmbTxfit00NotOver12.GridReturnUnformatted = False
        Me.qmbTxfit00NotOver12.HideSelection = False
        Me.qmbTxfit00NotOver12.Lines = False
        Me.qmbTxfit00NotOver12.Location = New System.Drawing.Point(106, 154)
        Me.qmbTxfit00NotOver12.MaxAmount = 999999.0R
        Me.qmbTxfit00NotOver12.MaxLength = 7
        Me.qmbTxfit00NotOver12.MinAmount = 0R
        Me.qmbTxfit00NotOver12.MoneyPrecision = 0
        Me.qmbTxfit00NotOver12.Name = "qmbTxfit00NotOver12"
        Me.qmbTxfit00NotOver12.ScrollBars = False
        Me.qmbTxfit00NotOver12.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00NotOver12.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NotOver12.StripTabsFromClipboardText = True
        Me.qmbTxfit00NotOver12.TabIndex = 15
        Me.qmbTxfit00NotOver12.Text = "0"
        Me.qmbTxfit00NotOver12.UnformattedValue = "0000000000"
        Me.qmbTxfit00NotOver12.WordWrap = False
        '
        'qmbTxfit00Over12
        '
        Me.qmbTxfit00Over12.AutoCompleteCustomSource = False
        Me.qmbTxfit00Over12.AutoCompleteMode = False
        Me.qmbTxfit00Over12.AutoCompleteSource = False
        Me.qmbTxfit00Over12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00Over12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00Over12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00Over12.ChangeBackColorOnFocus = True
        Me.qmbTxfit00Over12.CharacterCasing = False
        Me.qmbTxfit00Over12.DisplayCommas = True
        Me.qmbTxfit00Over12.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00Over12.Editable = False
        Me.qmbTxfit00Over12.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00Over12.FormattedValue = "0"
        Me.qmbTxfit00Over12.GridReturnUnformatted = False
        Me.qmbTxfit00Over12.HideSelection = False
        Me.qmbTxfit00Over12.Lines = False
        Me.qmbTxfit00Over12.Location = New System.Drawing.Point(12, 154)
        Me.qmbTxfit00Over12.MaxAmount = 999999.0R
        Me.qmbTxfit00Over12.MaxLength = 7
        Me.qmbTxfit00Over12.MinAmount = 0R
        Me.qmbTxfit00Over12.MoneyPrecision = 0
        Me.qmbTxfit00Over12.Name = "qmbTxfit00Over12"
        Me.qmbTxfit00Over12.ReadOnly = True
        Me.qmbTxfit00Over12.ScrollBars = False
        Me.qmbTxfit00Over12.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00Over12.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00Over12.StripTabsFromClipboardText = True
        Me.qmbTxfit00Over12.TabIndex = 14
        Me.qmbTxfit00Over12.TabStop = False
        Me.qmbTxfit00Over12.Text = "0"
        Me.qmbTxfit00Over12.UnformattedValue = "0000000000"
        Me.qmbTxfit00Over12.WordWrap = False
        '
        'qmbTxfit00NotOver11
        '
        Me.qmbTxfit00NotOver11.AutoCompleteCustomSource = False
        Me.qmbTxfit00NotOver11.AutoCompleteMode = False
        Me.qmbTxfit00NotOver11.AutoCompleteSource = False
        Me.qmbTxfit00NotOver11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NotOver11.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NotOver11.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NotOver11.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NotOver11.CharacterCasing = False
        Me.qmbTxfit00NotOver11.DisplayCommas = True
        Me.qmbTxfit00NotOver11.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NotOver11.Editable = True
        Me.qmbTxfit00NotOver11.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NotOver11.FormattedValue = "0"
        Me.qmbTxfit00NotOver11.GridReturnUnformatted = False
        Me.qmbTxfit00NotOver11.HideSelection = False
        Me.qmbTxfit00NotOver11.Lines = False
        Me.qmbTxfit00NotOver11.Location = New System.Drawing.Point(106, 128)
        Me.qmbTxfit00NotOver11.MaxAmount = 999999.0R
        Me.qmbTxfit00NotOver11.MaxLength = 7
        Me.qmbTxfit00NotOver11.MinAmount = 0R
        Me.qmbTxfit00NotOver11.MoneyPrecision = 0
        Me.qmbTxfit00NotOver11.Name = "qmbTxfit00NotOver11"
        Me.qmbTxfit00NotOver11.ScrollBars = False
        Me.qmbTxfit00NotOver11.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00NotOver11.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NotOver11.StripTabsFromClipboardText = True
        Me.qmbTxfit00NotOver11.TabIndex = 10
        Me.qmbTxfit00NotOver11.Text = "0"
        Me.qmbTxfit00NotOver11.UnformattedValue = "0000000000"
        Me.qmbTxfit00NotOver11.WordWrap = False
        '
        'qmbTxfit00Over11
        '
        Me.qmbTxfit00Over11.AutoCompleteCustomSource = False
        Me.qmbTxfit00Over11.AutoCompleteMode = False
        Me.qmbTxfit00Over11.AutoCompleteSource = False
        Me.qmbTxfit00Over11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00Over11.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00Over11.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00Over11.ChangeBackColorOnFocus = True
        Me.qmbTxfit00Over11.CharacterCasing = False
        Me.qmbTxfit00Over11.DisplayCommas = True
        Me.qmbTxfit00Over11.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00Over11.Editable = False
        Me.qmbTxfit00Over11.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00Over11.FormattedValue = "0"
        Me.qmbTxfit00Over11.GridReturnUnformatted = False
        Me.qmbTxfit00Over11.HideSelection = False
        Me.qmbTxfit00Over11.Lines = False
        Me.qmbTxfit00Over11.Location = New System.Drawing.Point(12, 128)
        Me.qmbTxfit00Over11.MaxAmount = 999999.0R
        Me.qmbTxfit00Over11.MaxLength = 7
        Me.qmbTxfit00Over11.MinAmount = 0R
        Me.qmbTxfit00Over11.MoneyPrecision = 0
        Me.qmbTxfit00Over11.Name = "qmbTxfit00Over11"
        Me.qmbTxfit00Over11.ReadOnly = True
        Me.qmbTxfit00Over11.ScrollBars = False
        Me.qmbTxfit00Over11.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00Over11.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00Over11.StripTabsFromClipboardText = True
        Me.qmbTxfit00Over11.TabIndex = 9
        Me.qmbTxfit00Over11.TabStop = False
        Me.qmbTxfit00Over11.Text = "0"
        Me.qmbTxfit00Over11.UnformattedValue = "0000000000"
        Me.qmbTxfit00Over11.WordWrap = False
        '
        'qmbTxfit00NotOver10
        '
        Me.qmbTxfit00NotOver10.AutoCompleteCustomSource = False
        Me.qmbTxfit00NotOver10.AutoCompleteMode = False
        Me.qmbTxfit00NotOver10.AutoCompleteSource = False
        Me.qmbTxfit00NotOver10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NotOver10.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00NotOver10.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00NotOver10.ChangeBackColorOnFocus = True
        Me.qmbTxfit00NotOver10.CharacterCasing = False
        Me.qmbTxfit00NotOver10.DisplayCommas = True
        Me.qmbTxfit00NotOver10.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00NotOver10.Editable = True
        Me.qmbTxfit00NotOver10.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00NotOver10.FormattedValue = "0"
        Me.qmbTxfit00NotOver10.GridReturnUnformatted = False
        Me.qmbTxfit00NotOver10.HideSelection = False
        Me.qmbTxfit00NotOver10.Lines = False
        Me.qmbTxfit00NotOver10.Location = New System.Drawing.Point(106, 78)
        Me.qmbTxfit00NotOver10.MaxAmount = 999999.0R
        Me.qmbTxfit00NotOver10.MaxLength = 7
        Me.qmbTxfit00NotOver10.MinAmount = 0R
        Me.qmbTxfit00NotOver10.MoneyPrecision = 0
        Me.qmbTxfit00NotOver10.Name = "qmbTxfit00NotOver10"
        Me.qmbTxfit00NotOver10.ScrollBars = False
        Me.qmbTxfit00NotOver10.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxfit00NotOver10.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00NotOver10.StripTabsFromClipboardText = True
        Me.qmbTxfit00NotOver10.TabIndex = 4
        Me.qmbTxfit00NotOver10.Text = "0"
        Me.qmbTxfit00NotOver10.UnformattedValue = "0000000000"
        Me.qmbTxfit00NotOver10.WordWrap = False
        '
        'TeltanorLabel83
        '
        Me.TeltanorLabel83.AutoSize = True
        Me.TeltanorLabel83.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel83.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel83.BorderWidth = 1.3!
        Me.TeltanorLabel83.Location = New System.Drawing.Point(12, 55)
        Me.TeltanorLabel83.Name = "TeltanorLabel83"
        Me.TeltanorLabel83.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel83.Size = New System.Drawing.Size(41, 13)
        Me.TeltanorLabel83.TabIndex = 1
        Me.TeltanorLabel83.Text = "Wages"
        Me.TeltanorLabel83.WillDrawBorder = True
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
        Me.TeltanorLabel84.Size = New System.Drawing.Size(107, 13)
        Me.TeltanorLabel84.TabIndex = 0
        Me.TeltanorLabel84.Text = "(b) MARRIED person"
        Me.TeltanorLabel84.WillDrawBorder = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.WitholdSingleNew)
        Me.TabPage5.Controls.Add(Me.WitholdSingleOld)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1061, 416)
        Me.TabPage5.TabIndex = 6
        Me.TabPage5.Text = "Withholding SINGLE"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'WitholdSingleNew
        '
        Me.WitholdSingleNew.Controls.Add(Me.ql20WCOver9)
        Me.WitholdSingleNew.Controls.Add(Me.ql20WCOver8)
        Me.WitholdSingleNew.Controls.Add(Me.ql20WCOver7)
        Me.WitholdSingleNew.Controls.Add(Me.ql20WCOver6)
        Me.WitholdSingleNew.Controls.Add(Me.ql20WCOver5)
        Me.WitholdSingleNew.Controls.Add(Me.ql20WCOver4)
        Me.WitholdSingleNew.Controls.Add(Me.ql20WCOver3)
        Me.WitholdSingleNew.Controls.Add(Me.ql20WCOver1)
        Me.WitholdSingleNew.Controls.Add(Me.ql20WCOver2)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel304)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel305)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxPct9)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxPct8)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxPct7)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxPct6)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel306)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxPct5)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel307)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxPct4)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel308)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxPct3)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel309)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxPct1)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxPct2)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel310)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel311)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel312)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel313)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel314)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel315)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel316)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel317)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel318)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel319)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel320)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel321)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel322)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel323)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel324)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel325)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel326)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxBase9)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCNotOver9)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCOver9)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxBase8)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCNotOver8)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCOver8)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxBase7)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCNotOver7)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCOver7)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxBase6)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCNotOver6)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCOver6)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxBase5)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCNotOver5)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCOver5)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxBase4)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCNotOver4)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCOver4)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxBase3)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCNotOver3)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCOver3)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCTaxBase2)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCNotOver2)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCOver2)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCNotOver1)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCOver1)
        Me.WitholdSingleNew.Controls.Add(Me.qmb20WCNotOver0)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel327)
        Me.WitholdSingleNew.Controls.Add(Me.TeltanorLabel328)
        Me.WitholdSingleNew.Dock = System.Windows.Forms.DockStyle.Right
        Me.WitholdSingleNew.Location = New System.Drawing.Point(538, 3)
        Me.WitholdSingleNew.Name = "WitholdSingleNew"
        Me.WitholdSingleNew.Size = New System.Drawing.Size(520, 410)
        Me.WitholdSingleNew.TabIndex = 51
        Me.WitholdSingleNew.TabStop = False
        Me.WitholdSingleNew.Text = "Form W-4, Step 2, Checkbox, Withholding Rate Schedules"
        '
        'ql20WCOver9
        '
        Me.ql20WCOver9.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver9.BorderWidth = 1.3!
        Me.ql20WCOver9.Location = New System.Drawing.Point(421, 339)
        Me.ql20WCOver9.Name = "ql20WCOver9"
        Me.ql20WCOver9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver9.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver9.TabIndex = 139
        Me.ql20WCOver9.Text = "0"
        Me.ql20WCOver9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver9.WillDrawBorder = True
        '
        'ql20WCOver8
        '
        Me.ql20WCOver8.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver8.BorderWidth = 1.3!
        Me.ql20WCOver8.Location = New System.Drawing.Point(421, 313)
        Me.ql20WCOver8.Name = "ql20WCOver8"
        Me.ql20WCOver8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver8.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver8.TabIndex = 132
        Me.ql20WCOver8.Text = "0"
        Me.ql20WCOver8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver8.WillDrawBorder = True
        '
        'ql20WCOver7
        '
        Me.ql20WCOver7.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver7.BorderWidth = 1.3!
        Me.ql20WCOver7.Location = New System.Drawing.Point(421, 287)
        Me.ql20WCOver7.Name = "ql20WCOver7"
        Me.ql20WCOver7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver7.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver7.TabIndex = 125
        Me.ql20WCOver7.Text = "0"
        Me.ql20WCOver7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver7.WillDrawBorder = True
        '
        'ql20WCOver6
        '
        Me.ql20WCOver6.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver6.BorderWidth = 1.3!
        Me.ql20WCOver6.Location = New System.Drawing.Point(421, 261)
        Me.ql20WCOver6.Name = "ql20WCOver6"
        Me.ql20WCOver6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver6.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver6.TabIndex = 118
        Me.ql20WCOver6.Text = "0"
        Me.ql20WCOver6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver6.WillDrawBorder = True
        '
        'ql20WCOver5
        '
        Me.ql20WCOver5.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver5.BorderWidth = 1.3!
        Me.ql20WCOver5.Location = New System.Drawing.Point(421, 235)
        Me.ql20WCOver5.Name = "ql20WCOver5"
        Me.ql20WCOver5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver5.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver5.TabIndex = 111
        Me.ql20WCOver5.Text = "0"
        Me.ql20WCOver5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver5.WillDrawBorder = True
        '
        'ql20WCOver4
        '
        Me.ql20WCOver4.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver4.BorderWidth = 1.3!
        Me.ql20WCOver4.Location = New System.Drawing.Point(421, 209)
        Me.ql20WCOver4.Name = "ql20WCOver4"
        Me.ql20WCOver4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver4.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver4.TabIndex = 104
        Me.ql20WCOver4.Text = "0"
        Me.ql20WCOver4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver4.WillDrawBorder = True
        '
        'ql20WCOver3
        '
        Me.ql20WCOver3.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver3.BorderWidth = 1.3!
        Me.ql20WCOver3.Location = New System.Drawing.Point(421, 183)
        Me.ql20WCOver3.Name = "ql20WCOver3"
        Me.ql20WCOver3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver3.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver3.TabIndex = 97
        Me.ql20WCOver3.Text = "0"
        Me.ql20WCOver3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver3.WillDrawBorder = True
        '
        'ql20WCOver1
        '
        Me.ql20WCOver1.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver1.BorderWidth = 1.3!
        Me.ql20WCOver1.Location = New System.Drawing.Point(421, 131)
        Me.ql20WCOver1.Name = "ql20WCOver1"
        Me.ql20WCOver1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver1.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver1.TabIndex = 83
        Me.ql20WCOver1.Text = "0"
        Me.ql20WCOver1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver1.WillDrawBorder = True
        '
        'ql20WCOver2
        '
        Me.ql20WCOver2.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver2.BorderWidth = 1.3!
        Me.ql20WCOver2.Location = New System.Drawing.Point(421, 157)
        Me.ql20WCOver2.Name = "ql20WCOver2"
        Me.ql20WCOver2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver2.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver2.TabIndex = 90
        Me.ql20WCOver2.Text = "0"
        Me.ql20WCOver2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver2.WillDrawBorder = True
        '
        'TeltanorLabel304
        '
        Me.TeltanorLabel304.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel304.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel304.BorderWidth = 1.3!
        Me.TeltanorLabel304.Location = New System.Drawing.Point(227, 81)
        Me.TeltanorLabel304.Name = "TeltanorLabel304"
        Me.TeltanorLabel304.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel304.Size = New System.Drawing.Size(75, 13)
        Me.TeltanorLabel304.TabIndex = 75
        Me.TeltanorLabel304.Text = "$0"
        Me.TeltanorLabel304.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel304.WillDrawBorder = True
        '
        'TeltanorLabel305
        '
        Me.TeltanorLabel305.AutoSize = True
        Me.TeltanorLabel305.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel305.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel305.BorderWidth = 1.3!
        Me.TeltanorLabel305.Location = New System.Drawing.Point(217, 55)
        Me.TeltanorLabel305.Name = "TeltanorLabel305"
        Me.TeltanorLabel305.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel305.Size = New System.Drawing.Size(197, 13)
        Me.TeltanorLabel305.TabIndex = 72
        Me.TeltanorLabel305.Text = "The amount of income tax to withhold is:"
        Me.TeltanorLabel305.WillDrawBorder = True
        '
        'qmb20WCTaxPct9
        '
        Me.qmb20WCTaxPct9.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct9.AutoCompleteMode = False
        Me.qmb20WCTaxPct9.AutoCompleteSource = False
        Me.qmb20WCTaxPct9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct9.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct9.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct9.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct9.CharacterCasing = False
        Me.qmb20WCTaxPct9.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct9.Editable = True
        Me.qmb20WCTaxPct9.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct9.FormattedValue = "56.78"
        Me.qmb20WCTaxPct9.GridReturnUnformatted = False
        Me.qmb20WCTaxPct9.HideSelection = False
        Me.qmb20WCTaxPct9.Lines = False
        Me.qmb20WCTaxPct9.Location = New System.Drawing.Point(341, 336)
        Me.qmb20WCTaxPct9.MaxAmount = 99.99R
        Me.qmb20WCTaxPct9.MaxLength = 5
        Me.qmb20WCTaxPct9.MinAmount = 0R
        Me.qmb20WCTaxPct9.Name = "qmb20WCTaxPct9"
        Me.qmb20WCTaxPct9.ScrollBars = False
        Me.qmb20WCTaxPct9.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct9.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct9.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct9.TabIndex = 35
        Me.qmb20WCTaxPct9.Text = "56.78"
        Me.qmb20WCTaxPct9.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct9.WordWrap = False
        '
        'qmb20WCTaxPct8
        '
        Me.qmb20WCTaxPct8.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct8.AutoCompleteMode = False
        Me.qmb20WCTaxPct8.AutoCompleteSource = False
        Me.qmb20WCTaxPct8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct8.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct8.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct8.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct8.CharacterCasing = False
        Me.qmb20WCTaxPct8.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct8.Editable = True
        Me.qmb20WCTaxPct8.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct8.FormattedValue = "56.78"
        Me.qmb20WCTaxPct8.GridReturnUnformatted = False
        Me.qmb20WCTaxPct8.HideSelection = False
        Me.qmb20WCTaxPct8.Lines = False
        Me.qmb20WCTaxPct8.Location = New System.Drawing.Point(341, 310)
        Me.qmb20WCTaxPct8.MaxAmount = 99.99R
        Me.qmb20WCTaxPct8.MaxLength = 5
        Me.qmb20WCTaxPct8.MinAmount = 0R
        Me.qmb20WCTaxPct8.Name = "qmb20WCTaxPct8"
        Me.qmb20WCTaxPct8.ScrollBars = False
        Me.qmb20WCTaxPct8.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct8.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct8.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct8.TabIndex = 31
        Me.qmb20WCTaxPct8.Text = "56.78"
        Me.qmb20WCTaxPct8.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct8.WordWrap = False
        '
        'qmb20WCTaxPct7
        '
        Me.qmb20WCTaxPct7.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct7.AutoCompleteMode = False
        Me.qmb20WCTaxPct7.AutoCompleteSource = False
        Me.qmb20WCTaxPct7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct7.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct7.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct7.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct7.CharacterCasing = False
        Me.qmb20WCTaxPct7.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct7.Editable = True
        Me.qmb20WCTaxPct7.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct7.FormattedValue = "56.78"
        Me.qmb20WCTaxPct7.GridReturnUnformatted = False
        Me.qmb20WCTaxPct7.HideSelection = False
        Me.qmb20WCTaxPct7.Lines = False
        Me.qmb20WCTaxPct7.Location = New System.Drawing.Point(341, 284)
        Me.qmb20WCTaxPct7.MaxAmount = 99.99R
        Me.qmb20WCTaxPct7.MaxLength = 5
        Me.qmb20WCTaxPct7.MinAmount = 0R
        Me.qmb20WCTaxPct7.Name = "qmb20WCTaxPct7"
        Me.qmb20WCTaxPct7.ScrollBars = False
        Me.qmb20WCTaxPct7.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct7.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct7.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct7.TabIndex = 27
        Me.qmb20WCTaxPct7.Text = "56.78"
        Me.qmb20WCTaxPct7.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct7.WordWrap = False
        '
        'qmb20WCTaxPct6
        '
        Me.qmb20WCTaxPct6.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct6.AutoCompleteMode = False
        Me.qmb20WCTaxPct6.AutoCompleteSource = False
        Me.qmb20WCTaxPct6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct6.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct6.CharacterCasing = False
        Me.qmb20WCTaxPct6.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct6.Editable = True
        Me.qmb20WCTaxPct6.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct6.FormattedValue = "56.78"
        Me.qmb20WCTaxPct6.GridReturnUnformatted = False
        Me.qmb20WCTaxPct6.HideSelection = False
        Me.qmb20WCTaxPct6.Lines = False
        Me.qmb20WCTaxPct6.Location = New System.Drawing.Point(341, 258)
        Me.qmb20WCTaxPct6.MaxAmount = 99.99R
        Me.qmb20WCTaxPct6.MaxLength = 5
        Me.qmb20WCTaxPct6.MinAmount = 0R
        Me.qmb20WCTaxPct6.Name = "qmb20WCTaxPct6"
        Me.qmb20WCTaxPct6.ScrollBars = False
        Me.qmb20WCTaxPct6.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct6.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct6.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct6.TabIndex = 23
        Me.qmb20WCTaxPct6.Text = "56.78"
        Me.qmb20WCTaxPct6.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct6.WordWrap = False
        '
        'TeltanorLabel306
        '
        Me.TeltanorLabel306.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel306.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel306.BorderWidth = 1.3!
        Me.TeltanorLabel306.Location = New System.Drawing.Point(396, 339)
        Me.TeltanorLabel306.Name = "TeltanorLabel306"
        Me.TeltanorLabel306.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel306.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel306.TabIndex = 138
        Me.TeltanorLabel306.Text = "%"
        Me.TeltanorLabel306.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel306.WillDrawBorder = True
        '
        'qmb20WCTaxPct5
        '
        Me.qmb20WCTaxPct5.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct5.AutoCompleteMode = False
        Me.qmb20WCTaxPct5.AutoCompleteSource = False
        Me.qmb20WCTaxPct5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct5.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct5.CharacterCasing = False
        Me.qmb20WCTaxPct5.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct5.Editable = True
        Me.qmb20WCTaxPct5.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct5.FormattedValue = "56.78"
        Me.qmb20WCTaxPct5.GridReturnUnformatted = False
        Me.qmb20WCTaxPct5.HideSelection = False
        Me.qmb20WCTaxPct5.Lines = False
        Me.qmb20WCTaxPct5.Location = New System.Drawing.Point(341, 232)
        Me.qmb20WCTaxPct5.MaxAmount = 99.99R
        Me.qmb20WCTaxPct5.MaxLength = 5
        Me.qmb20WCTaxPct5.MinAmount = 0R
        Me.qmb20WCTaxPct5.Name = "qmb20WCTaxPct5"
        Me.qmb20WCTaxPct5.ScrollBars = False
        Me.qmb20WCTaxPct5.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct5.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct5.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct5.TabIndex = 19
        Me.qmb20WCTaxPct5.Text = "56.78"
        Me.qmb20WCTaxPct5.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct5.WordWrap = False
        '
        'TeltanorLabel307
        '
        Me.TeltanorLabel307.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel307.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel307.BorderWidth = 1.3!
        Me.TeltanorLabel307.Location = New System.Drawing.Point(396, 313)
        Me.TeltanorLabel307.Name = "TeltanorLabel307"
        Me.TeltanorLabel307.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel307.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel307.TabIndex = 131
        Me.TeltanorLabel307.Text = "%"
        Me.TeltanorLabel307.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel307.WillDrawBorder = True
        '
        'qmb20WCTaxPct4
        '
        Me.qmb20WCTaxPct4.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct4.AutoCompleteMode = False
        Me.qmb20WCTaxPct4.AutoCompleteSource = False
        Me.qmb20WCTaxPct4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct4.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct4.CharacterCasing = False
        Me.qmb20WCTaxPct4.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct4.Editable = True
        Me.qmb20WCTaxPct4.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct4.FormattedValue = "56.78"
        Me.qmb20WCTaxPct4.GridReturnUnformatted = False
        Me.qmb20WCTaxPct4.HideSelection = False
        Me.qmb20WCTaxPct4.Lines = False
        Me.qmb20WCTaxPct4.Location = New System.Drawing.Point(341, 206)
        Me.qmb20WCTaxPct4.MaxAmount = 99.99R
        Me.qmb20WCTaxPct4.MaxLength = 5
        Me.qmb20WCTaxPct4.MinAmount = 0R
        Me.qmb20WCTaxPct4.Name = "qmb20WCTaxPct4"
        Me.qmb20WCTaxPct4.ScrollBars = False
        Me.qmb20WCTaxPct4.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct4.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct4.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct4.TabIndex = 15
        Me.qmb20WCTaxPct4.Text = "56.78"
        Me.qmb20WCTaxPct4.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct4.WordWrap = False
        '
        'TeltanorLabel308
        '
        Me.TeltanorLabel308.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel308.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel308.BorderWidth = 1.3!
        Me.TeltanorLabel308.Location = New System.Drawing.Point(396, 287)
        Me.TeltanorLabel308.Name = "TeltanorLabel308"
        Me.TeltanorLabel308.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel308.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel308.TabIndex = 124
        Me.TeltanorLabel308.Text = "%"
        Me.TeltanorLabel308.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel308.WillDrawBorder = True
        '
        'qmb20WCTaxPct3
        '
        Me.qmb20WCTaxPct3.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct3.AutoCompleteMode = False
        Me.qmb20WCTaxPct3.AutoCompleteSource = False
        Me.qmb20WCTaxPct3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct3.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct3.CharacterCasing = False
        Me.qmb20WCTaxPct3.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct3.Editable = True
        Me.qmb20WCTaxPct3.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct3.FormattedValue = "56.78"
        Me.qmb20WCTaxPct3.GridReturnUnformatted = False
        Me.qmb20WCTaxPct3.HideSelection = False
        Me.qmb20WCTaxPct3.Lines = False
        Me.qmb20WCTaxPct3.Location = New System.Drawing.Point(341, 180)
        Me.qmb20WCTaxPct3.MaxAmount = 99.99R
        Me.qmb20WCTaxPct3.MaxLength = 5
        Me.qmb20WCTaxPct3.MinAmount = 0R
        Me.qmb20WCTaxPct3.Name = "qmb20WCTaxPct3"
        Me.qmb20WCTaxPct3.ScrollBars = False
        Me.qmb20WCTaxPct3.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct3.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct3.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct3.TabIndex = 11
        Me.qmb20WCTaxPct3.Text = "56.78"
        Me.qmb20WCTaxPct3.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct3.WordWrap = False
        '
        'TeltanorLabel309
        '
        Me.TeltanorLabel309.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel309.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel309.BorderWidth = 1.3!
        Me.TeltanorLabel309.Location = New System.Drawing.Point(396, 261)
        Me.TeltanorLabel309.Name = "TeltanorLabel309"
        Me.TeltanorLabel309.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel309.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel309.TabIndex = 117
        Me.TeltanorLabel309.Text = "%"
        Me.TeltanorLabel309.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel309.WillDrawBorder = True
        '
        'qmb20WCTaxPct1
        '
        Me.qmb20WCTaxPct1.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct1.AutoCompleteMode = False
        Me.qmb20WCTaxPct1.AutoCompleteSource = False
        Me.qmb20WCTaxPct1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct1.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct1.CharacterCasing = False
        Me.qmb20WCTaxPct1.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct1.Editable = True
        Me.qmb20WCTaxPct1.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct1.FormattedValue = "56.78"
        Me.qmb20WCTaxPct1.GridReturnUnformatted = False
        Me.qmb20WCTaxPct1.HideSelection = False
        Me.qmb20WCTaxPct1.Lines = False
        Me.qmb20WCTaxPct1.Location = New System.Drawing.Point(341, 128)
        Me.qmb20WCTaxPct1.MaxAmount = 99.99R
        Me.qmb20WCTaxPct1.MaxLength = 5
        Me.qmb20WCTaxPct1.MinAmount = 0R
        Me.qmb20WCTaxPct1.Name = "qmb20WCTaxPct1"
        Me.qmb20WCTaxPct1.ScrollBars = False
        Me.qmb20WCTaxPct1.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct1.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct1.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct1.TabIndex = 3
        Me.qmb20WCTaxPct1.Text = "56.78"
        Me.qmb20WCTaxPct1.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct1.WordWrap = False
        '
        'qmb20WCTaxPct2
        '
        Me.qmb20WCTaxPct2.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct2.AutoCompleteMode = False
        Me.qmb20WCTaxPct2.AutoCompleteSource = False
        Me.qmb20WCTaxPct2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct2.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct2.CharacterCasing = False
        Me.qmb20WCTaxPct2.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct2.Editable = True
        Me.qmb20WCTaxPct2.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct2.FormattedValue = "56.78"
        Me.qmb20WCTaxPct2.GridReturnUnformatted = False
        Me.qmb20WCTaxPct2.HideSelection = False
        Me.qmb20WCTaxPct2.Lines = False
        Me.qmb20WCTaxPct2.Location = New System.Drawing.Point(341, 154)
        Me.qmb20WCTaxPct2.MaxAmount = 99.99R
        Me.qmb20WCTaxPct2.MaxLength = 5
        Me.qmb20WCTaxPct2.MinAmount = 0R
        Me.qmb20WCTaxPct2.Name = "qmb20WCTaxPct2"
        Me.qmb20WCTaxPct2.ScrollBars = False
    End Sub

End Class
