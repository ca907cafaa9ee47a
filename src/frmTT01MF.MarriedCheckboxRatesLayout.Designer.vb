Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        '
        'qmb20WSOver2
        '
        Me.qmb20WSOver2.GridReturnUnformatted = False
        Me.qmb20WSOver2.HideSelection = False
        Me.qmb20WSOver2.Lines = False
        Me.qmb20WSOver2.Location = New System.Drawing.Point(12, 154)
        Me.qmb20WSOver2.MaxAmount = 999999.0R
        Me.qmb20WSOver2.MaxLength = 7
        Me.qmb20WSOver2.MinAmount = 0R
        Me.qmb20WSOver2.MoneyPrecision = 0
        Me.qmb20WSOver2.Name = "qmb20WSOver2"
        Me.qmb20WSOver2.ReadOnly = True
        Me.qmb20WSOver2.ScrollBars = False
        Me.qmb20WSOver2.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver2.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver2.StripTabsFromClipboardText = True
        Me.qmb20WSOver2.TabIndex = 4
        Me.qmb20WSOver2.TabStop = False
        Me.qmb20WSOver2.Text = "0"
        Me.qmb20WSOver2.UnformattedValue = "0000000000"
        Me.qmb20WSOver2.WordWrap = False
        '
        'qmb20WSNotOver1
        '
        Me.qmb20WSNotOver1.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver1.AutoCompleteMode = False
        Me.qmb20WSNotOver1.AutoCompleteSource = False
        Me.qmb20WSNotOver1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver1.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver1.CharacterCasing = False
        Me.qmb20WSNotOver1.DisplayCommas = True
        Me.qmb20WSNotOver1.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver1.Editable = True
        Me.qmb20WSNotOver1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver1.FormattedValue = "0"
        Me.qmb20WSNotOver1.GridReturnUnformatted = False
        Me.qmb20WSNotOver1.HideSelection = False
        Me.qmb20WSNotOver1.Lines = False
        Me.qmb20WSNotOver1.Location = New System.Drawing.Point(106, 128)
        Me.qmb20WSNotOver1.MaxAmount = 999999.0R
        Me.qmb20WSNotOver1.MaxLength = 7
        Me.qmb20WSNotOver1.MinAmount = 0R
        Me.qmb20WSNotOver1.MoneyPrecision = 0
        Me.qmb20WSNotOver1.Name = "qmb20WSNotOver1"
        Me.qmb20WSNotOver1.ScrollBars = False
        Me.qmb20WSNotOver1.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver1.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver1.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver1.TabIndex = 2
        Me.qmb20WSNotOver1.Text = "0"
        Me.qmb20WSNotOver1.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver1.WordWrap = False
        '
        'qmb20WSOver1
        '
        Me.qmb20WSOver1.AutoCompleteCustomSource = False
        Me.qmb20WSOver1.AutoCompleteMode = False
        Me.qmb20WSOver1.AutoCompleteSource = False
        Me.qmb20WSOver1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSOver1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSOver1.ChangeBackColorOnFocus = True
        Me.qmb20WSOver1.CharacterCasing = False
        Me.qmb20WSOver1.DisplayCommas = True
        Me.qmb20WSOver1.DisplayZeroWhenEmpty = True
        Me.qmb20WSOver1.Editable = False
        Me.qmb20WSOver1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSOver1.FormattedValue = "0"
        Me.qmb20WSOver1.GridReturnUnformatted = False
        Me.qmb20WSOver1.HideSelection = False
        Me.qmb20WSOver1.Lines = False
        Me.qmb20WSOver1.Location = New System.Drawing.Point(12, 128)
        Me.qmb20WSOver1.MaxAmount = 999999.0R
        Me.qmb20WSOver1.MaxLength = 7
        Me.qmb20WSOver1.MinAmount = 0R
        Me.qmb20WSOver1.MoneyPrecision = 0
        Me.qmb20WSOver1.Name = "qmb20WSOver1"
        Me.qmb20WSOver1.ReadOnly = True
        Me.qmb20WSOver1.ScrollBars = False
        Me.qmb20WSOver1.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSOver1.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSOver1.StripTabsFromClipboardText = True
        Me.qmb20WSOver1.TabIndex = 1
        Me.qmb20WSOver1.TabStop = False
        Me.qmb20WSOver1.Text = "0"
        Me.qmb20WSOver1.UnformattedValue = "0000000000"
        Me.qmb20WSOver1.WordWrap = False
        '
        'qmb20WSNotOver0
        '
        Me.qmb20WSNotOver0.AutoCompleteCustomSource = False
        Me.qmb20WSNotOver0.AutoCompleteMode = False
        Me.qmb20WSNotOver0.AutoCompleteSource = False
        Me.qmb20WSNotOver0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver0.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSNotOver0.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSNotOver0.ChangeBackColorOnFocus = True
        Me.qmb20WSNotOver0.CharacterCasing = False
        Me.qmb20WSNotOver0.DisplayCommas = True
        Me.qmb20WSNotOver0.DisplayZeroWhenEmpty = True
        Me.qmb20WSNotOver0.Editable = True
        Me.qmb20WSNotOver0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSNotOver0.FormattedValue = "0"
        Me.qmb20WSNotOver0.GridReturnUnformatted = False
        Me.qmb20WSNotOver0.HideSelection = False
        Me.qmb20WSNotOver0.Lines = False
        Me.qmb20WSNotOver0.Location = New System.Drawing.Point(106, 78)
        Me.qmb20WSNotOver0.MaxAmount = 999999.0R
        Me.qmb20WSNotOver0.MaxLength = 7
        Me.qmb20WSNotOver0.MinAmount = 0R
        Me.qmb20WSNotOver0.MoneyPrecision = 0
        Me.qmb20WSNotOver0.Name = "qmb20WSNotOver0"
        Me.qmb20WSNotOver0.ScrollBars = False
        Me.qmb20WSNotOver0.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSNotOver0.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSNotOver0.StripTabsFromClipboardText = True
        Me.qmb20WSNotOver0.TabIndex = 0
        Me.qmb20WSNotOver0.Text = "0"
        Me.qmb20WSNotOver0.UnformattedValue = "0000000000"
        Me.qmb20WSNotOver0.WordWrap = False
        '
        'TeltanorLabel191
        '
        Me.TeltanorLabel191.AutoSize = True
        Me.TeltanorLabel191.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel191.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel191.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel191.Location = New System.Drawing.Point(12, 55)
        Me.TeltanorLabel191.Name = "TeltanorLabel191"
        Me.TeltanorLabel191.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel191.Size = New System.Drawing.Size(41, 13)
        Me.TeltanorLabel191.TabIndex = 1
        Me.TeltanorLabel191.Text = "Wages"
        Me.TeltanorLabel191.WillDrawBorder = True
        '
        'TeltanorLabel192
        '
        Me.TeltanorLabel192.AutoSize = True
        Me.TeltanorLabel192.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel192.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel192.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel192.Location = New System.Drawing.Point(12, 26)
        Me.TeltanorLabel192.Name = "TeltanorLabel192"
        Me.TeltanorLabel192.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel192.Size = New System.Drawing.Size(96, 13)
        Me.TeltanorLabel192.TabIndex = 0
        Me.TeltanorLabel192.Text = "(a) SINGLE person"
        Me.TeltanorLabel192.WillDrawBorder = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.WitholdMarriedNew)
        Me.TabPage6.Controls.Add(Me.WitholdMarriedOld)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1061, 416)
        Me.TabPage6.TabIndex = 7
        Me.TabPage6.Text = "Withholding MARRIED"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'WitholdMarriedNew
        '
        Me.WitholdMarriedNew.Controls.Add(Me.ql20WCOver19)
        Me.WitholdMarriedNew.Controls.Add(Me.ql20WCOver18)
        Me.WitholdMarriedNew.Controls.Add(Me.ql20WCOver17)
        Me.WitholdMarriedNew.Controls.Add(Me.ql20WCOver16)
        Me.WitholdMarriedNew.Controls.Add(Me.ql20WCOver15)
        Me.WitholdMarriedNew.Controls.Add(Me.ql20WCOver14)
        Me.WitholdMarriedNew.Controls.Add(Me.ql20WCOver13)
        Me.WitholdMarriedNew.Controls.Add(Me.ql20WCOver11)
        Me.WitholdMarriedNew.Controls.Add(Me.ql20WCOver12)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel270)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel271)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxPct19)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxPct18)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxPct17)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxPct16)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel272)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxPct15)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel273)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxPct14)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel274)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxPct13)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel275)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxPct11)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxPct12)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel276)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel277)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel278)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel279)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel280)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel281)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel282)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel283)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel284)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel285)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel286)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel287)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel288)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel289)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel290)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel291)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel292)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxBase19)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCNotOver19)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCOver19)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxBase18)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCNotOver18)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCOver18)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxBase17)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCNotOver17)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCOver17)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxBase16)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCNotOver16)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCOver16)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxBase15)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCNotOver15)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCOver15)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxBase14)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCNotOver14)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCOver14)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxBase13)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCNotOver13)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCOver13)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCTaxBase12)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCNotOver12)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCOver12)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCNotOver11)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCOver11)
        Me.WitholdMarriedNew.Controls.Add(Me.qmb20WCNotOver10)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel293)
        Me.WitholdMarriedNew.Controls.Add(Me.TeltanorLabel294)
        Me.WitholdMarriedNew.Dock = System.Windows.Forms.DockStyle.Right
        Me.WitholdMarriedNew.Location = New System.Drawing.Point(538, 3)
        Me.WitholdMarriedNew.Name = "WitholdMarriedNew"
        Me.WitholdMarriedNew.Size = New System.Drawing.Size(520, 410)
        Me.WitholdMarriedNew.TabIndex = 51
        Me.WitholdMarriedNew.TabStop = False
        Me.WitholdMarriedNew.Text = "Form W-4, Step 2, Checkbox, Withholding Rate Schedules"
        '
        'ql20WCOver19
        '
        Me.ql20WCOver19.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver19.BorderWidth = CType(1.3!, Single)
        Me.ql20WCOver19.Location = New System.Drawing.Point(421, 339)
        Me.ql20WCOver19.Name = "ql20WCOver19"
        Me.ql20WCOver19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver19.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver19.TabIndex = 139
        Me.ql20WCOver19.Text = "0"
        Me.ql20WCOver19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver19.WillDrawBorder = True
        '
        'ql20WCOver18
        '
        Me.ql20WCOver18.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver18.BorderWidth = CType(1.3!, Single)
        Me.ql20WCOver18.Location = New System.Drawing.Point(421, 313)
        Me.ql20WCOver18.Name = "ql20WCOver18"
        Me.ql20WCOver18.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver18.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver18.TabIndex = 132
        Me.ql20WCOver18.Text = "0"
        Me.ql20WCOver18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver18.WillDrawBorder = True
        '
        'ql20WCOver17
        '
        Me.ql20WCOver17.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver17.BorderWidth = CType(1.3!, Single)
        Me.ql20WCOver17.Location = New System.Drawing.Point(421, 287)
        Me.ql20WCOver17.Name = "ql20WCOver17"
        Me.ql20WCOver17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver17.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver17.TabIndex = 125
        Me.ql20WCOver17.Text = "0"
        Me.ql20WCOver17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver17.WillDrawBorder = True
        '
        'ql20WCOver16
        '
        Me.ql20WCOver16.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver16.BorderWidth = CType(1.3!, Single)
        Me.ql20WCOver16.Location = New System.Drawing.Point(421, 261)
        Me.ql20WCOver16.Name = "ql20WCOver16"
        Me.ql20WCOver16.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver16.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver16.TabIndex = 118
        Me.ql20WCOver16.Text = "0"
        Me.ql20WCOver16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver16.WillDrawBorder = True
        '
        'ql20WCOver15
        '
        Me.ql20WCOver15.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver15.BorderWidth = CType(1.3!, Single)
        Me.ql20WCOver15.Location = New System.Drawing.Point(421, 235)
        Me.ql20WCOver15.Name = "ql20WCOver15"
        Me.ql20WCOver15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver15.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver15.TabIndex = 111
        Me.ql20WCOver15.Text = "0"
        Me.ql20WCOver15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver15.WillDrawBorder = True
        '
        'ql20WCOver14
        '
        Me.ql20WCOver14.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver14.BorderWidth = CType(1.3!, Single)
        Me.ql20WCOver14.Location = New System.Drawing.Point(421, 209)
        Me.ql20WCOver14.Name = "ql20WCOver14"
        Me.ql20WCOver14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver14.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver14.TabIndex = 104
        Me.ql20WCOver14.Text = "0"
        Me.ql20WCOver14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver14.WillDrawBorder = True
        '
        'ql20WCOver13
        '
        Me.ql20WCOver13.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver13.BorderWidth = CType(1.3!, Single)
        Me.ql20WCOver13.Location = New System.Drawing.Point(421, 183)
        Me.ql20WCOver13.Name = "ql20WCOver13"
        Me.ql20WCOver13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver13.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver13.TabIndex = 97
        Me.ql20WCOver13.Text = "0"
        Me.ql20WCOver13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver13.WillDrawBorder = True
        '
        'ql20WCOver11
        '
        Me.ql20WCOver11.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver11.BorderWidth = CType(1.3!, Single)
        Me.ql20WCOver11.Location = New System.Drawing.Point(421, 131)
        Me.ql20WCOver11.Name = "ql20WCOver11"
        Me.ql20WCOver11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver11.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver11.TabIndex = 83
        Me.ql20WCOver11.Text = "0"
        Me.ql20WCOver11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver11.WillDrawBorder = True
        '
        'ql20WCOver12
        '
        Me.ql20WCOver12.BorderColor = System.Drawing.Color.Blue
        Me.ql20WCOver12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WCOver12.BorderWidth = CType(1.3!, Single)
        Me.ql20WCOver12.Location = New System.Drawing.Point(421, 157)
        Me.ql20WCOver12.Name = "ql20WCOver12"
        Me.ql20WCOver12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WCOver12.Size = New System.Drawing.Size(75, 13)
        Me.ql20WCOver12.TabIndex = 90
        Me.ql20WCOver12.Text = "0"
        Me.ql20WCOver12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WCOver12.WillDrawBorder = True
        '
        'TeltanorLabel270
        '
        Me.TeltanorLabel270.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel270.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel270.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel270.Location = New System.Drawing.Point(227, 81)
        Me.TeltanorLabel270.Name = "TeltanorLabel270"
        Me.TeltanorLabel270.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel270.Size = New System.Drawing.Size(75, 13)
        Me.TeltanorLabel270.TabIndex = 75
        Me.TeltanorLabel270.Text = "$0"
        Me.TeltanorLabel270.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel270.WillDrawBorder = True
        '
        'TeltanorLabel271
        '
        Me.TeltanorLabel271.AutoSize = True
        Me.TeltanorLabel271.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel271.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel271.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel271.Location = New System.Drawing.Point(217, 55)
        Me.TeltanorLabel271.Name = "TeltanorLabel271"
        Me.TeltanorLabel271.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel271.Size = New System.Drawing.Size(197, 13)
        Me.TeltanorLabel271.TabIndex = 72
        Me.TeltanorLabel271.Text = "The amount of income tax to withhold is:"
        Me.TeltanorLabel271.WillDrawBorder = True
        '
        'qmb20WCTaxPct19
        '
        Me.qmb20WCTaxPct19.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct19.AutoCompleteMode = False
        Me.qmb20WCTaxPct19.AutoCompleteSource = False
        Me.qmb20WCTaxPct19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct19.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct19.CharacterCasing = False
        Me.qmb20WCTaxPct19.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct19.Editable = True
        Me.qmb20WCTaxPct19.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct19.FormattedValue = "56.78"
        Me.qmb20WCTaxPct19.GridReturnUnformatted = False
        Me.qmb20WCTaxPct19.HideSelection = False
        Me.qmb20WCTaxPct19.Lines = False
        Me.qmb20WCTaxPct19.Location = New System.Drawing.Point(341, 336)
        Me.qmb20WCTaxPct19.MaxAmount = 99.99R
        Me.qmb20WCTaxPct19.MaxLength = 5
        Me.qmb20WCTaxPct19.MinAmount = 0R
        Me.qmb20WCTaxPct19.Name = "qmb20WCTaxPct19"
        Me.qmb20WCTaxPct19.ScrollBars = False
        Me.qmb20WCTaxPct19.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct19.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct19.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct19.TabIndex = 35
        Me.qmb20WCTaxPct19.Text = "56.78"
        Me.qmb20WCTaxPct19.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct19.WordWrap = False
        '
        'qmb20WCTaxPct18
        '
        Me.qmb20WCTaxPct18.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct18.AutoCompleteMode = False
        Me.qmb20WCTaxPct18.AutoCompleteSource = False
        Me.qmb20WCTaxPct18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct18.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct18.CharacterCasing = False
        Me.qmb20WCTaxPct18.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct18.Editable = True
        Me.qmb20WCTaxPct18.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct18.FormattedValue = "56.78"
        Me.qmb20WCTaxPct18.GridReturnUnformatted = False
        Me.qmb20WCTaxPct18.HideSelection = False
        Me.qmb20WCTaxPct18.Lines = False
        Me.qmb20WCTaxPct18.Location = New System.Drawing.Point(341, 310)
        Me.qmb20WCTaxPct18.MaxAmount = 99.99R
        Me.qmb20WCTaxPct18.MaxLength = 5
        Me.qmb20WCTaxPct18.MinAmount = 0R
        Me.qmb20WCTaxPct18.Name = "qmb20WCTaxPct18"
        Me.qmb20WCTaxPct18.ScrollBars = False
        Me.qmb20WCTaxPct18.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct18.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct18.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct18.TabIndex = 31
        Me.qmb20WCTaxPct18.Text = "56.78"
        Me.qmb20WCTaxPct18.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct18.WordWrap = False
        '
        'qmb20WCTaxPct17
        '
        Me.qmb20WCTaxPct17.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct17.AutoCompleteMode = False
        Me.qmb20WCTaxPct17.AutoCompleteSource = False
        Me.qmb20WCTaxPct17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct17.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct17.CharacterCasing = False
        Me.qmb20WCTaxPct17.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct17.Editable = True
        Me.qmb20WCTaxPct17.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct17.FormattedValue = "56.78"
        Me.qmb20WCTaxPct17.GridReturnUnformatted = False
        Me.qmb20WCTaxPct17.HideSelection = False
        Me.qmb20WCTaxPct17.Lines = False
        Me.qmb20WCTaxPct17.Location = New System.Drawing.Point(341, 284)
        Me.qmb20WCTaxPct17.MaxAmount = 99.99R
        Me.qmb20WCTaxPct17.MaxLength = 5
        Me.qmb20WCTaxPct17.MinAmount = 0R
        Me.qmb20WCTaxPct17.Name = "qmb20WCTaxPct17"
        Me.qmb20WCTaxPct17.ScrollBars = False
        Me.qmb20WCTaxPct17.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct17.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct17.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct17.TabIndex = 27
        Me.qmb20WCTaxPct17.Text = "56.78"
        Me.qmb20WCTaxPct17.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct17.WordWrap = False
        '
        'qmb20WCTaxPct16
        '
        Me.qmb20WCTaxPct16.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct16.AutoCompleteMode = False
        Me.qmb20WCTaxPct16.AutoCompleteSource = False
        Me.qmb20WCTaxPct16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct16.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct16.CharacterCasing = False
        Me.qmb20WCTaxPct16.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct16.Editable = True
        Me.qmb20WCTaxPct16.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct16.FormattedValue = "56.78"
        Me.qmb20WCTaxPct16.GridReturnUnformatted = False
        Me.qmb20WCTaxPct16.HideSelection = False
        Me.qmb20WCTaxPct16.Lines = False
        Me.qmb20WCTaxPct16.Location = New System.Drawing.Point(341, 258)
        Me.qmb20WCTaxPct16.MaxAmount = 99.99R
        Me.qmb20WCTaxPct16.MaxLength = 5
        Me.qmb20WCTaxPct16.MinAmount = 0R
        Me.qmb20WCTaxPct16.Name = "qmb20WCTaxPct16"
        Me.qmb20WCTaxPct16.ScrollBars = False
        Me.qmb20WCTaxPct16.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct16.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct16.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct16.TabIndex = 23
        Me.qmb20WCTaxPct16.Text = "56.78"
        Me.qmb20WCTaxPct16.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct16.WordWrap = False
        '
        'TeltanorLabel272
        '
        Me.TeltanorLabel272.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel272.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel272.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel272.Location = New System.Drawing.Point(396, 339)
        Me.TeltanorLabel272.Name = "TeltanorLabel272"
        Me.TeltanorLabel272.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel272.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel272.TabIndex = 138
        Me.TeltanorLabel272.Text = "%"
        Me.TeltanorLabel272.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel272.WillDrawBorder = True
        '
        'qmb20WCTaxPct15
        '
        Me.qmb20WCTaxPct15.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct15.AutoCompleteMode = False
        Me.qmb20WCTaxPct15.AutoCompleteSource = False
        Me.qmb20WCTaxPct15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct15.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct15.CharacterCasing = False
        Me.qmb20WCTaxPct15.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct15.Editable = True
        Me.qmb20WCTaxPct15.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct15.FormattedValue = "56.78"
        Me.qmb20WCTaxPct15.GridReturnUnformatted = False
        Me.qmb20WCTaxPct15.HideSelection = False
        Me.qmb20WCTaxPct15.Lines = False
        Me.qmb20WCTaxPct15.Location = New System.Drawing.Point(341, 232)
        Me.qmb20WCTaxPct15.MaxAmount = 99.99R
        Me.qmb20WCTaxPct15.MaxLength = 5
        Me.qmb20WCTaxPct15.MinAmount = 0R
        Me.qmb20WCTaxPct15.Name = "qmb20WCTaxPct15"
        Me.qmb20WCTaxPct15.ScrollBars = False
        Me.qmb20WCTaxPct15.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct15.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct15.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct15.TabIndex = 19
        Me.qmb20WCTaxPct15.Text = "56.78"
        Me.qmb20WCTaxPct15.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct15.WordWrap = False
        '
        'TeltanorLabel273
        '
        Me.TeltanorLabel273.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel273.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel273.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel273.Location = New System.Drawing.Point(396, 313)
        Me.TeltanorLabel273.Name = "TeltanorLabel273"
        Me.TeltanorLabel273.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel273.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel273.TabIndex = 131
        Me.TeltanorLabel273.Text = "%"
        Me.TeltanorLabel273.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel273.WillDrawBorder = True
        '
        'qmb20WCTaxPct14
        '
        Me.qmb20WCTaxPct14.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct14.AutoCompleteMode = False
        Me.qmb20WCTaxPct14.AutoCompleteSource = False
        Me.qmb20WCTaxPct14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct14.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct14.CharacterCasing = False
        Me.qmb20WCTaxPct14.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct14.Editable = True
        Me.qmb20WCTaxPct14.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct14.FormattedValue = "56.78"
        Me.qmb20WCTaxPct14.GridReturnUnformatted = False
        Me.qmb20WCTaxPct14.HideSelection = False
        Me.qmb20WCTaxPct14.Lines = False
        Me.qmb20WCTaxPct14.Location = New System.Drawing.Point(341, 206)
        Me.qmb20WCTaxPct14.MaxAmount = 99.99R
        Me.qmb20WCTaxPct14.MaxLength = 5
        Me.qmb20WCTaxPct14.MinAmount = 0R
        Me.qmb20WCTaxPct14.Name = "qmb20WCTaxPct14"
        Me.qmb20WCTaxPct14.ScrollBars = False
        Me.qmb20WCTaxPct14.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct14.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct14.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct14.TabIndex = 15
        Me.qmb20WCTaxPct14.Text = "56.78"
        Me.qmb20WCTaxPct14.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct14.WordWrap = False
        '
        'TeltanorLabel274
        '
        Me.TeltanorLabel274.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel274.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel274.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel274.Location = New System.Drawing.Point(396, 287)
        Me.TeltanorLabel274.Name = "TeltanorLabel274"
        Me.TeltanorLabel274.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel274.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel274.TabIndex = 124
        Me.TeltanorLabel274.Text = "%"
        Me.TeltanorLabel274.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel274.WillDrawBorder = True
        '
        'qmb20WCTaxPct13
        '
        Me.qmb20WCTaxPct13.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct13.AutoCompleteMode = False
        Me.qmb20WCTaxPct13.AutoCompleteSource = False
        Me.qmb20WCTaxPct13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct13.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct13.CharacterCasing = False
        Me.qmb20WCTaxPct13.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct13.Editable = True
        Me.qmb20WCTaxPct13.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct13.FormattedValue = "56.78"
        Me.qmb20WCTaxPct13.GridReturnUnformatted = False
        Me.qmb20WCTaxPct13.HideSelection = False
        Me.qmb20WCTaxPct13.Lines = False
        Me.qmb20WCTaxPct13.Location = New System.Drawing.Point(341, 180)
        Me.qmb20WCTaxPct13.MaxAmount = 99.99R
        Me.qmb20WCTaxPct13.MaxLength = 5
        Me.qmb20WCTaxPct13.MinAmount = 0R
        Me.qmb20WCTaxPct13.Name = "qmb20WCTaxPct13"
        Me.qmb20WCTaxPct13.ScrollBars = False
        Me.qmb20WCTaxPct13.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct13.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct13.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct13.TabIndex = 11
        Me.qmb20WCTaxPct13.Text = "56.78"
        Me.qmb20WCTaxPct13.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct13.WordWrap = False
        '
        'TeltanorLabel275
        '
        Me.TeltanorLabel275.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel275.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel275.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel275.Location = New System.Drawing.Point(396, 261)
        Me.TeltanorLabel275.Name = "TeltanorLabel275"
        Me.TeltanorLabel275.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel275.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel275.TabIndex = 117
        Me.TeltanorLabel275.Text = "%"
        Me.TeltanorLabel275.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel275.WillDrawBorder = True
        '
        'qmb20WCTaxPct11
        '
        Me.qmb20WCTaxPct11.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct11.AutoCompleteMode = False
        Me.qmb20WCTaxPct11.AutoCompleteSource = False
        Me.qmb20WCTaxPct11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct11.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct11.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct11.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct11.CharacterCasing = False
        Me.qmb20WCTaxPct11.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct11.Editable = True
        Me.qmb20WCTaxPct11.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct11.FormattedValue = "56.78"
        Me.qmb20WCTaxPct11.GridReturnUnformatted = False
        Me.qmb20WCTaxPct11.HideSelection = False
        Me.qmb20WCTaxPct11.Lines = False
        Me.qmb20WCTaxPct11.Location = New System.Drawing.Point(341, 128)
        Me.qmb20WCTaxPct11.MaxAmount = 99.99R
        Me.qmb20WCTaxPct11.MaxLength = 5
        Me.qmb20WCTaxPct11.MinAmount = 0R
        Me.qmb20WCTaxPct11.Name = "qmb20WCTaxPct11"
        Me.qmb20WCTaxPct11.ScrollBars = False
        Me.qmb20WCTaxPct11.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct11.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct11.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct11.TabIndex = 3
        Me.qmb20WCTaxPct11.Text = "56.78"
        Me.qmb20WCTaxPct11.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct11.WordWrap = False
        '
        'qmb20WCTaxPct12
        '
        Me.qmb20WCTaxPct12.AutoCompleteCustomSource = False
        Me.qmb20WCTaxPct12.AutoCompleteMode = False
        Me.qmb20WCTaxPct12.AutoCompleteSource = False
        Me.qmb20WCTaxPct12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxPct12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxPct12.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxPct12.CharacterCasing = False
        Me.qmb20WCTaxPct12.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxPct12.Editable = True
        Me.qmb20WCTaxPct12.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WCTaxPct12.FormattedValue = "56.78"
        Me.qmb20WCTaxPct12.GridReturnUnformatted = False
        Me.qmb20WCTaxPct12.HideSelection = False
        Me.qmb20WCTaxPct12.Lines = False
        Me.qmb20WCTaxPct12.Location = New System.Drawing.Point(341, 154)
        Me.qmb20WCTaxPct12.MaxAmount = 99.99R
        Me.qmb20WCTaxPct12.MaxLength = 5
        Me.qmb20WCTaxPct12.MinAmount = 0R
        Me.qmb20WCTaxPct12.Name = "qmb20WCTaxPct12"
        Me.qmb20WCTaxPct12.ScrollBars = False
        Me.qmb20WCTaxPct12.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WCTaxPct12.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxPct12.StripTabsFromClipboardText = True
        Me.qmb20WCTaxPct12.TabIndex = 7
        Me.qmb20WCTaxPct12.Text = "56.78"
        Me.qmb20WCTaxPct12.UnformattedValue = "0000005678"
        Me.qmb20WCTaxPct12.WordWrap = False
        '
        'TeltanorLabel276
        '
        Me.TeltanorLabel276.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel276.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel276.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel276.Location = New System.Drawing.Point(396, 235)
        Me.TeltanorLabel276.Name = "TeltanorLabel276"
        Me.TeltanorLabel276.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel276.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel276.TabIndex = 110
        Me.TeltanorLabel276.Text = "%"
        Me.TeltanorLabel276.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel276.WillDrawBorder = True
        '
        'TeltanorLabel277
        '
        Me.TeltanorLabel277.AutoSize = True
        Me.TeltanorLabel277.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel277.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel277.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel277.Location = New System.Drawing.Point(417, 111)
        Me.TeltanorLabel277.Name = "TeltanorLabel277"
        Me.TeltanorLabel277.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel277.Size = New System.Drawing.Size(79, 13)
        Me.TeltanorLabel277.TabIndex = 78
        Me.TeltanorLabel277.Text = "of excess over-"
        Me.TeltanorLabel277.WillDrawBorder = True
        '
        'TeltanorLabel278
        '
        Me.TeltanorLabel278.AutoSize = True
        Me.TeltanorLabel278.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel278.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel278.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel278.Location = New System.Drawing.Point(117, 111)
        Me.TeltanorLabel278.Name = "TeltanorLabel278"
        Me.TeltanorLabel278.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel278.Size = New System.Drawing.Size(68, 13)
        Me.TeltanorLabel278.TabIndex = 77
        Me.TeltanorLabel278.Text = "But not over-"
        Me.TeltanorLabel278.WillDrawBorder = True
        '
        'TeltanorLabel279
        '
        Me.TeltanorLabel279.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel279.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel279.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel279.Location = New System.Drawing.Point(396, 209)
        Me.TeltanorLabel279.Name = "TeltanorLabel279"
        Me.TeltanorLabel279.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel279.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel279.TabIndex = 103
        Me.TeltanorLabel279.Text = "%"
        Me.TeltanorLabel279.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel279.WillDrawBorder = True
        '
        'TeltanorLabel280
        '
        Me.TeltanorLabel280.AutoSize = True
        Me.TeltanorLabel280.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel280.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel280.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel280.Location = New System.Drawing.Point(23, 111)
        Me.TeltanorLabel280.Name = "TeltanorLabel280"
        Me.TeltanorLabel280.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel280.Size = New System.Drawing.Size(33, 13)
        Me.TeltanorLabel280.TabIndex = 76
        Me.TeltanorLabel280.Text = "Over-"
        Me.TeltanorLabel280.WillDrawBorder = True
        '
        'TeltanorLabel281
        '
        Me.TeltanorLabel281.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel281.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel281.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel281.Location = New System.Drawing.Point(396, 183)
        Me.TeltanorLabel281.Name = "TeltanorLabel281"
        Me.TeltanorLabel281.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel281.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel281.TabIndex = 96
        Me.TeltanorLabel281.Text = "%"
        Me.TeltanorLabel281.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel281.WillDrawBorder = True
        '
        'TeltanorLabel282
        '
        Me.TeltanorLabel282.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel282.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel282.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel282.Location = New System.Drawing.Point(396, 131)
        Me.TeltanorLabel282.Name = "TeltanorLabel282"
        Me.TeltanorLabel282.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel282.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel282.TabIndex = 82
        Me.TeltanorLabel282.Text = "%"
        Me.TeltanorLabel282.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel282.WillDrawBorder = True
        '
        'TeltanorLabel283
        '
        Me.TeltanorLabel283.AutoSize = True
        Me.TeltanorLabel283.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel283.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel283.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel283.Location = New System.Drawing.Point(310, 339)
        Me.TeltanorLabel283.Name = "TeltanorLabel283"
        Me.TeltanorLabel283.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel283.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel283.TabIndex = 136
        Me.TeltanorLabel283.Text = "plus"
        Me.TeltanorLabel283.WillDrawBorder = True
        '
        'TeltanorLabel284
        '
        Me.TeltanorLabel284.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel284.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel284.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel284.Location = New System.Drawing.Point(396, 157)
        Me.TeltanorLabel284.Name = "TeltanorLabel284"
        Me.TeltanorLabel284.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel284.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel284.TabIndex = 89
        Me.TeltanorLabel284.Text = "%"
        Me.TeltanorLabel284.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel284.WillDrawBorder = True
        '
        'TeltanorLabel285
        '
        Me.TeltanorLabel285.AutoSize = True
        Me.TeltanorLabel285.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel285.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel285.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel285.Location = New System.Drawing.Point(310, 313)
        Me.TeltanorLabel285.Name = "TeltanorLabel285"
        Me.TeltanorLabel285.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel285.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel285.TabIndex = 129
        Me.TeltanorLabel285.Text = "plus"
        Me.TeltanorLabel285.WillDrawBorder = True
        '
        'TeltanorLabel286
        '
        Me.TeltanorLabel286.AutoSize = True
        Me.TeltanorLabel286.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel286.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel286.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel286.Location = New System.Drawing.Point(310, 287)
        Me.TeltanorLabel286.Name = "TeltanorLabel286"
        Me.TeltanorLabel286.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel286.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel286.TabIndex = 122
        Me.TeltanorLabel286.Text = "plus"
        Me.TeltanorLabel286.WillDrawBorder = True
        '
        'TeltanorLabel287
        '
        Me.TeltanorLabel287.AutoSize = True
        Me.TeltanorLabel287.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel287.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel287.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel287.Location = New System.Drawing.Point(310, 261)
        Me.TeltanorLabel287.Name = "TeltanorLabel287"
        Me.TeltanorLabel287.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel287.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel287.TabIndex = 115
        Me.TeltanorLabel287.Text = "plus"
        Me.TeltanorLabel287.WillDrawBorder = True
        '
        'TeltanorLabel288
        '
        Me.TeltanorLabel288.AutoSize = True
        Me.TeltanorLabel288.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel288.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel288.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel288.Location = New System.Drawing.Point(310, 235)
        Me.TeltanorLabel288.Name = "TeltanorLabel288"
        Me.TeltanorLabel288.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel288.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel288.TabIndex = 108
        Me.TeltanorLabel288.Text = "plus"
        Me.TeltanorLabel288.WillDrawBorder = True
        '
        'TeltanorLabel289
        '
        Me.TeltanorLabel289.AutoSize = True
    End Sub

End Class
