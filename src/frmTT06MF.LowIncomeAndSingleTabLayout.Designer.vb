Partial Class frmTT06MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        TeltanorLabel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel13.BorderWidth = 1.3!
        TeltanorLabel13.Location = New System.Drawing.Point(1, 141)
        TeltanorLabel13.Name = "TeltanorLabel13"
        TeltanorLabel13.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel13.Size = New System.Drawing.Size(225, 17)
        TeltanorLabel13.TabIndex = 8
        TeltanorLabel13.Text = "Amount for '1' additional allowance:"
        TeltanorLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TeltanorLabel13.WillDrawBorder = True
        '
        'TeltanorLabel12
        '
        TeltanorLabel12.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel12.BorderWidth = 1.3!
        TeltanorLabel12.Location = New System.Drawing.Point(1, 115)
        TeltanorLabel12.Name = "TeltanorLabel12"
        TeltanorLabel12.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel12.Size = New System.Drawing.Size(225, 17)
        TeltanorLabel12.TabIndex = 6
        TeltanorLabel12.Text = "Unmarried head of household:"
        TeltanorLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TeltanorLabel12.WillDrawBorder = True
        '
        'TeltanorLabel10
        '
        TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel10.BorderWidth = 1.3!
        TeltanorLabel10.Location = New System.Drawing.Point(1, 89)
        TeltanorLabel10.Name = "TeltanorLabel10"
        TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel10.Size = New System.Drawing.Size(225, 17)
        TeltanorLabel10.TabIndex = 4
        TeltanorLabel10.Text = "Married with '2' or more allowances:"
        TeltanorLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TeltanorLabel10.WillDrawBorder = True
        '
        'TeltanorLabel9
        '
        TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel9.BorderWidth = 1.3!
        TeltanorLabel9.Location = New System.Drawing.Point(1, 63)
        TeltanorLabel9.Name = "TeltanorLabel9"
        TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel9.Size = New System.Drawing.Size(225, 17)
        TeltanorLabel9.TabIndex = 2
        TeltanorLabel9.Text = "Married with '0' or '1' allowance:"
        TeltanorLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TeltanorLabel9.WillDrawBorder = True
        '
        'TeltanorLabel11
        '
        TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel11.BorderWidth = 1.3!
        TeltanorLabel11.Location = New System.Drawing.Point(1, 37)
        TeltanorLabel11.Name = "TeltanorLabel11"
        TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel11.Size = New System.Drawing.Size(225, 17)
        TeltanorLabel11.TabIndex = 0
        TeltanorLabel11.Text = "Single:"
        TeltanorLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        TeltanorLabel11.WillDrawBorder = True
        '
        'qmbTxsit05EstDed
        '
        qmbTxsit05EstDed.AutoCompleteCustomSource = False
        qmbTxsit05EstDed.AutoCompleteMode = False
        qmbTxsit05EstDed.AutoCompleteSource = False
        qmbTxsit05EstDed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05EstDed.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05EstDed.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05EstDed.ChangeBackColorOnFocus = True
        qmbTxsit05EstDed.CharacterCasing = False
        qmbTxsit05EstDed.DisplayCommas = True
        qmbTxsit05EstDed.DisplayZeroWhenEmpty = True
        qmbTxsit05EstDed.Editable = True
        qmbTxsit05EstDed.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxsit05EstDed.FormattedValue = "0.00"
        qmbTxsit05EstDed.GridReturnUnformatted = False
        qmbTxsit05EstDed.HideSelection = False
        qmbTxsit05EstDed.Lines = False
        qmbTxsit05EstDed.Location = New System.Drawing.Point(228, 138)
        qmbTxsit05EstDed.MaxAmount = DED_CRED_BASE_MAX
        qmbTxsit05EstDed.MaxLength = 9
        qmbTxsit05EstDed.MinAmount = 0R
        qmbTxsit05EstDed.Name = "qmbTxsit05EstDed"
        qmbTxsit05EstDed.ScrollBars = False
        qmbTxsit05EstDed.Size = New System.Drawing.Size(75, 20)
        qmbTxsit05EstDed.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05EstDed.StripTabsFromClipboardText = True
        qmbTxsit05EstDed.TabIndex = 9
        qmbTxsit05EstDed.Text = "0.00"
        qmbTxsit05EstDed.UnformattedValue = "0000000000"
        qmbTxsit05EstDed.WordWrap = False
        '
        'qmbTxsit05LowIncH
        '
        qmbTxsit05LowIncH.AutoCompleteCustomSource = False
        qmbTxsit05LowIncH.AutoCompleteMode = False
        qmbTxsit05LowIncH.AutoCompleteSource = False
        qmbTxsit05LowIncH.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05LowIncH.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05LowIncH.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05LowIncH.ChangeBackColorOnFocus = True
        qmbTxsit05LowIncH.CharacterCasing = False
        qmbTxsit05LowIncH.DisplayCommas = True
        qmbTxsit05LowIncH.DisplayZeroWhenEmpty = True
        qmbTxsit05LowIncH.Editable = True
        qmbTxsit05LowIncH.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxsit05LowIncH.FormattedValue = "0.00"
        qmbTxsit05LowIncH.GridReturnUnformatted = False
        qmbTxsit05LowIncH.HideSelection = False
        qmbTxsit05LowIncH.Lines = False
        qmbTxsit05LowIncH.Location = New System.Drawing.Point(228, 112)
        qmbTxsit05LowIncH.MaxAmount = DED_CRED_BASE_MAX
        qmbTxsit05LowIncH.MaxLength = 9
        qmbTxsit05LowIncH.MinAmount = 0R
        qmbTxsit05LowIncH.Name = "qmbTxsit05LowIncH"
        qmbTxsit05LowIncH.ScrollBars = False
        qmbTxsit05LowIncH.Size = New System.Drawing.Size(75, 20)
        qmbTxsit05LowIncH.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05LowIncH.StripTabsFromClipboardText = True
        qmbTxsit05LowIncH.TabIndex = 7
        qmbTxsit05LowIncH.Text = "0.00"
        qmbTxsit05LowIncH.UnformattedValue = "0000000000"
        qmbTxsit05LowIncH.WordWrap = False
        '
        'qmbTxsit05LowIncM2
        '
        qmbTxsit05LowIncM2.AutoCompleteCustomSource = False
        qmbTxsit05LowIncM2.AutoCompleteMode = False
        qmbTxsit05LowIncM2.AutoCompleteSource = False
        qmbTxsit05LowIncM2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05LowIncM2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05LowIncM2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05LowIncM2.ChangeBackColorOnFocus = True
        qmbTxsit05LowIncM2.CharacterCasing = False
        qmbTxsit05LowIncM2.DisplayCommas = True
        qmbTxsit05LowIncM2.DisplayZeroWhenEmpty = True
        qmbTxsit05LowIncM2.Editable = True
        qmbTxsit05LowIncM2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxsit05LowIncM2.FormattedValue = "0.00"
        qmbTxsit05LowIncM2.GridReturnUnformatted = False
        qmbTxsit05LowIncM2.HideSelection = False
        qmbTxsit05LowIncM2.Lines = False
        qmbTxsit05LowIncM2.Location = New System.Drawing.Point(228, 86)
        qmbTxsit05LowIncM2.MaxAmount = DED_CRED_BASE_MAX
        qmbTxsit05LowIncM2.MaxLength = 9
        qmbTxsit05LowIncM2.MinAmount = 0R
        qmbTxsit05LowIncM2.Name = "qmbTxsit05LowIncM2"
        qmbTxsit05LowIncM2.ScrollBars = False
        qmbTxsit05LowIncM2.Size = New System.Drawing.Size(75, 20)
        qmbTxsit05LowIncM2.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05LowIncM2.StripTabsFromClipboardText = True
        qmbTxsit05LowIncM2.TabIndex = 5
        qmbTxsit05LowIncM2.Text = "0.00"
        qmbTxsit05LowIncM2.UnformattedValue = "0000000000"
        qmbTxsit05LowIncM2.WordWrap = False
        '
        'qmbTxsit05LowIncM1
        '
        qmbTxsit05LowIncM1.AutoCompleteCustomSource = False
        qmbTxsit05LowIncM1.AutoCompleteMode = False
        qmbTxsit05LowIncM1.AutoCompleteSource = False
        qmbTxsit05LowIncM1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05LowIncM1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05LowIncM1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05LowIncM1.ChangeBackColorOnFocus = True
        qmbTxsit05LowIncM1.CharacterCasing = False
        qmbTxsit05LowIncM1.DisplayCommas = True
        qmbTxsit05LowIncM1.DisplayZeroWhenEmpty = True
        qmbTxsit05LowIncM1.Editable = True
        qmbTxsit05LowIncM1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxsit05LowIncM1.FormattedValue = "0.00"
        qmbTxsit05LowIncM1.GridReturnUnformatted = False
        qmbTxsit05LowIncM1.HideSelection = False
        qmbTxsit05LowIncM1.Lines = False
        qmbTxsit05LowIncM1.Location = New System.Drawing.Point(228, 60)
        qmbTxsit05LowIncM1.MaxAmount = DED_CRED_BASE_MAX
        qmbTxsit05LowIncM1.MaxLength = 9
        qmbTxsit05LowIncM1.MinAmount = 0R
        qmbTxsit05LowIncM1.Name = "qmbTxsit05LowIncM1"
        qmbTxsit05LowIncM1.ScrollBars = False
        qmbTxsit05LowIncM1.Size = New System.Drawing.Size(75, 20)
        qmbTxsit05LowIncM1.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05LowIncM1.StripTabsFromClipboardText = True
        qmbTxsit05LowIncM1.TabIndex = 3
        qmbTxsit05LowIncM1.Text = "0.00"
        qmbTxsit05LowIncM1.UnformattedValue = "0000000000"
        qmbTxsit05LowIncM1.WordWrap = False
        '
        'qmbTxsit05LowIncS
        '
        qmbTxsit05LowIncS.AutoCompleteCustomSource = False
        qmbTxsit05LowIncS.AutoCompleteMode = False
        qmbTxsit05LowIncS.AutoCompleteSource = False
        qmbTxsit05LowIncS.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05LowIncS.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05LowIncS.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05LowIncS.ChangeBackColorOnFocus = True
        qmbTxsit05LowIncS.CharacterCasing = False
        qmbTxsit05LowIncS.DisplayCommas = True
        qmbTxsit05LowIncS.DisplayZeroWhenEmpty = True
        qmbTxsit05LowIncS.Editable = True
        qmbTxsit05LowIncS.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        qmbTxsit05LowIncS.FormattedValue = "0.00"
        qmbTxsit05LowIncS.GridReturnUnformatted = False
        qmbTxsit05LowIncS.HideSelection = False
        qmbTxsit05LowIncS.Lines = False
        qmbTxsit05LowIncS.Location = New System.Drawing.Point(228, 34)
        qmbTxsit05LowIncS.MaxAmount = DED_CRED_BASE_MAX
        qmbTxsit05LowIncS.MaxLength = 9
        qmbTxsit05LowIncS.MinAmount = 0R
        qmbTxsit05LowIncS.Name = "qmbTxsit05LowIncS"
        qmbTxsit05LowIncS.ScrollBars = False
        qmbTxsit05LowIncS.Size = New System.Drawing.Size(75, 20)
        qmbTxsit05LowIncS.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05LowIncS.StripTabsFromClipboardText = True
        qmbTxsit05LowIncS.TabIndex = 1
        qmbTxsit05LowIncS.Text = "0.00"
        qmbTxsit05LowIncS.UnformattedValue = "0000000000"
        qmbTxsit05LowIncS.WordWrap = False
        '
        'TabPage2
        '
        TabPage2.Controls.Add(GroupBox3)
        TabPage2.Location = New System.Drawing.Point(4, 22)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New System.Windows.Forms.Padding(3)
        TabPage2.Size = New System.Drawing.Size(570, 406)
        TabPage2.TabIndex = 1
        TabPage2.Text = "Method B SINGLE"
        TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        GroupBox3.Controls.Add(qlTxsit05Over9)
        GroupBox3.Controls.Add(qlTxsit05Over8)
        GroupBox3.Controls.Add(qlTxsit05Over7)
        GroupBox3.Controls.Add(qlTxsit05Over6)
        GroupBox3.Controls.Add(qlTxsit05Over5)
        GroupBox3.Controls.Add(qlTxsit05Over4)
        GroupBox3.Controls.Add(qlTxsit05Over3)
        GroupBox3.Controls.Add(qlTxsit05Over0)
        GroupBox3.Controls.Add(qlTxsit05Over1)
        GroupBox3.Controls.Add(qlTxsit05Over2)
        GroupBox3.Controls.Add(TeltanorLabel28)
        GroupBox3.Controls.Add(qmbTxsit05TaxPct9)
        GroupBox3.Controls.Add(qmbTxsit05TaxPct8)
        GroupBox3.Controls.Add(qmbTxsit05TaxPct7)
        GroupBox3.Controls.Add(qmbTxsit05TaxPct6)
        GroupBox3.Controls.Add(TeltanorLabel49)
        GroupBox3.Controls.Add(qmbTxsit05TaxPct5)
        GroupBox3.Controls.Add(TeltanorLabel48)
        GroupBox3.Controls.Add(qmbTxsit05TaxPct4)
        GroupBox3.Controls.Add(TeltanorLabel47)
        GroupBox3.Controls.Add(qmbTxsit05TaxPct3)
        GroupBox3.Controls.Add(TeltanorLabel46)
        GroupBox3.Controls.Add(qmbTxsit05TaxPct0)
        GroupBox3.Controls.Add(qmbTxsit05TaxPct1)
        GroupBox3.Controls.Add(qmbTxsit05TaxPct2)
        GroupBox3.Controls.Add(TeltanorLabel45)
        GroupBox3.Controls.Add(TELTANORLabel143)
        GroupBox3.Controls.Add(TeltanorLabel4)
        GroupBox3.Controls.Add(TeltanorLabel2)
        GroupBox3.Controls.Add(TeltanorLabel33)
        GroupBox3.Controls.Add(TeltanorLabel44)
        GroupBox3.Controls.Add(TeltanorLabel32)
        GroupBox3.Controls.Add(TeltanorLabel43)
        GroupBox3.Controls.Add(TeltanorLabel139)
        GroupBox3.Controls.Add(TeltanorLabel59)
        GroupBox3.Controls.Add(TeltanorLabel41)
        GroupBox3.Controls.Add(TeltanorLabel42)
        GroupBox3.Controls.Add(TeltanorLabel40)
        GroupBox3.Controls.Add(TeltanorLabel39)
        GroupBox3.Controls.Add(TeltanorLabel38)
        GroupBox3.Controls.Add(TeltanorLabel37)
        GroupBox3.Controls.Add(TeltanorLabel36)
        GroupBox3.Controls.Add(TeltanorLabel35)
        GroupBox3.Controls.Add(TeltanorLabel138)
        GroupBox3.Controls.Add(TeltanorLabel20)
        GroupBox3.Controls.Add(TeltanorLabel34)
        GroupBox3.Controls.Add(qmbTxsit05TaxBase9)
        GroupBox3.Controls.Add(qmbTxsit05NotOver9)
        GroupBox3.Controls.Add(qmbTxsit05Over9)
        GroupBox3.Controls.Add(qmbTxsit05TaxBase8)
        GroupBox3.Controls.Add(qmbTxsit05NotOver8)
        GroupBox3.Controls.Add(qmbTxsit05Over8)
        GroupBox3.Controls.Add(qmbTxsit05TaxBase7)
        GroupBox3.Controls.Add(qmbTxsit05NotOver7)
        GroupBox3.Controls.Add(qmbTxsit05Over7)
        GroupBox3.Controls.Add(qmbTxsit05TaxBase6)
        GroupBox3.Controls.Add(qmbTxsit05NotOver6)
        GroupBox3.Controls.Add(qmbTxsit05Over6)
        GroupBox3.Controls.Add(qmbTxsit05TaxBase5)
        GroupBox3.Controls.Add(qmbTxsit05NotOver5)
        GroupBox3.Controls.Add(qmbTxsit05Over5)
        GroupBox3.Controls.Add(qmbTxsit05TaxBase4)
        GroupBox3.Controls.Add(qmbTxsit05NotOver4)
        GroupBox3.Controls.Add(qmbTxsit05Over4)
        GroupBox3.Controls.Add(qmbTxsit05TaxBase3)
        GroupBox3.Controls.Add(qmbTxsit05NotOver3)
        GroupBox3.Controls.Add(qmbTxsit05Over3)
        GroupBox3.Controls.Add(qmbTxsit05TaxBase0)
        GroupBox3.Controls.Add(qmbTxsit05TaxBase1)
        GroupBox3.Controls.Add(qmbTxsit05TaxBase2)
        GroupBox3.Controls.Add(qmbTxsit05NotOver2)
        GroupBox3.Controls.Add(qmbTxsit05Over2)
        GroupBox3.Controls.Add(qmbTxsit05NotOver0)
        GroupBox3.Controls.Add(qmbTxsit05NotOver1)
        GroupBox3.Controls.Add(qmbTxsit05Over0)
        GroupBox3.Controls.Add(qmbTxsit05Over1)
        GroupBox3.Controls.Add(TeltanorLabel19)
        GroupBox3.Controls.Add(TeltanorLabel7)
        GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        GroupBox3.Location = New System.Drawing.Point(3, 3)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(564, 400)
        GroupBox3.TabIndex = 47
        GroupBox3.TabStop = False
        GroupBox3.Text = "Method B---Exact Calculation Method (Annual Payroll Period)"
        '
        'qlTxsit05Over9
        '
        qlTxsit05Over9.BorderColor = System.Drawing.Color.Blue
        qlTxsit05Over9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        qlTxsit05Over9.BorderWidth = 1.3!
        qlTxsit05Over9.Location = New System.Drawing.Point(283, 365)
        qlTxsit05Over9.Name = "qlTxsit05Over9"
        qlTxsit05Over9.OnFocusForeColor = System.Drawing.Color.Blue
        qlTxsit05Over9.Size = New System.Drawing.Size(75, 13)
        qlTxsit05Over9.TabIndex = 75
        qlTxsit05Over9.Text = "0"
        qlTxsit05Over9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        qlTxsit05Over9.WillDrawBorder = True
        '
        'qlTxsit05Over8
        '
        qlTxsit05Over8.BorderColor = System.Drawing.Color.Blue
        qlTxsit05Over8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        qlTxsit05Over8.BorderWidth = 1.3!
        qlTxsit05Over8.Location = New System.Drawing.Point(283, 339)
        qlTxsit05Over8.Name = "qlTxsit05Over8"
        qlTxsit05Over8.OnFocusForeColor = System.Drawing.Color.Blue
        qlTxsit05Over8.Size = New System.Drawing.Size(75, 13)
        qlTxsit05Over8.TabIndex = 68
        qlTxsit05Over8.Text = "0"
        qlTxsit05Over8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        qlTxsit05Over8.WillDrawBorder = True
        '
        'qlTxsit05Over7
        '
        qlTxsit05Over7.BorderColor = System.Drawing.Color.Blue
        qlTxsit05Over7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        qlTxsit05Over7.BorderWidth = 1.3!
        qlTxsit05Over7.Location = New System.Drawing.Point(283, 313)
        qlTxsit05Over7.Name = "qlTxsit05Over7"
        qlTxsit05Over7.OnFocusForeColor = System.Drawing.Color.Blue
        qlTxsit05Over7.Size = New System.Drawing.Size(75, 13)
        qlTxsit05Over7.TabIndex = 61
        qlTxsit05Over7.Text = "0"
        qlTxsit05Over7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        qlTxsit05Over7.WillDrawBorder = True
        '
        'qlTxsit05Over6
        '
        qlTxsit05Over6.BorderColor = System.Drawing.Color.Blue
        qlTxsit05Over6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        qlTxsit05Over6.BorderWidth = 1.3!
        qlTxsit05Over6.Location = New System.Drawing.Point(283, 287)
        qlTxsit05Over6.Name = "qlTxsit05Over6"
        qlTxsit05Over6.OnFocusForeColor = System.Drawing.Color.Blue
        qlTxsit05Over6.Size = New System.Drawing.Size(75, 13)
        qlTxsit05Over6.TabIndex = 54
        qlTxsit05Over6.Text = "0"
        qlTxsit05Over6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        qlTxsit05Over6.WillDrawBorder = True
        '
        'qlTxsit05Over5
        '
        qlTxsit05Over5.BorderColor = System.Drawing.Color.Blue
        qlTxsit05Over5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        qlTxsit05Over5.BorderWidth = 1.3!
        qlTxsit05Over5.Location = New System.Drawing.Point(283, 261)
        qlTxsit05Over5.Name = "qlTxsit05Over5"
        qlTxsit05Over5.OnFocusForeColor = System.Drawing.Color.Blue
        qlTxsit05Over5.Size = New System.Drawing.Size(75, 13)
        qlTxsit05Over5.TabIndex = 47
        qlTxsit05Over5.Text = "0"
        qlTxsit05Over5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        qlTxsit05Over5.WillDrawBorder = True
        '
        'qlTxsit05Over4
        '
        qlTxsit05Over4.BorderColor = System.Drawing.Color.Blue
        qlTxsit05Over4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        qlTxsit05Over4.BorderWidth = 1.3!
        qlTxsit05Over4.Location = New System.Drawing.Point(283, 235)
        qlTxsit05Over4.Name = "qlTxsit05Over4"
        qlTxsit05Over4.OnFocusForeColor = System.Drawing.Color.Blue
        qlTxsit05Over4.Size = New System.Drawing.Size(75, 13)
        qlTxsit05Over4.TabIndex = 40
        qlTxsit05Over4.Text = "0"
        qlTxsit05Over4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        qlTxsit05Over4.WillDrawBorder = True
        '
        'qlTxsit05Over3
        '
        qlTxsit05Over3.BorderColor = System.Drawing.Color.Blue
        qlTxsit05Over3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        qlTxsit05Over3.BorderWidth = 1.3!
        qlTxsit05Over3.Location = New System.Drawing.Point(283, 209)
        qlTxsit05Over3.Name = "qlTxsit05Over3"
        qlTxsit05Over3.OnFocusForeColor = System.Drawing.Color.Blue
        qlTxsit05Over3.Size = New System.Drawing.Size(75, 13)
        qlTxsit05Over3.TabIndex = 33
        qlTxsit05Over3.Text = "0"
        qlTxsit05Over3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        qlTxsit05Over3.WillDrawBorder = True
        '
        'qlTxsit05Over0
        '
        qlTxsit05Over0.BorderColor = System.Drawing.Color.Blue
        qlTxsit05Over0.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        qlTxsit05Over0.BorderWidth = 1.3!
        qlTxsit05Over0.Location = New System.Drawing.Point(283, 131)
        qlTxsit05Over0.Name = "qlTxsit05Over0"
        qlTxsit05Over0.OnFocusForeColor = System.Drawing.Color.Blue
        qlTxsit05Over0.Size = New System.Drawing.Size(75, 13)
        qlTxsit05Over0.TabIndex = 12
        qlTxsit05Over0.Text = "0"
        qlTxsit05Over0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        qlTxsit05Over0.WillDrawBorder = True
        '
        'qlTxsit05Over1
        '
        qlTxsit05Over1.BorderColor = System.Drawing.Color.Blue
        qlTxsit05Over1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        qlTxsit05Over1.BorderWidth = 1.3!
        qlTxsit05Over1.Location = New System.Drawing.Point(283, 157)
        qlTxsit05Over1.Name = "qlTxsit05Over1"
        qlTxsit05Over1.OnFocusForeColor = System.Drawing.Color.Blue
        qlTxsit05Over1.Size = New System.Drawing.Size(75, 13)
        qlTxsit05Over1.TabIndex = 19
        qlTxsit05Over1.Text = "0"
        qlTxsit05Over1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        qlTxsit05Over1.WillDrawBorder = True
        '
        'qlTxsit05Over2
        '
        qlTxsit05Over2.BorderColor = System.Drawing.Color.Blue
        qlTxsit05Over2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        qlTxsit05Over2.BorderWidth = 1.3!
        qlTxsit05Over2.Location = New System.Drawing.Point(283, 183)
        qlTxsit05Over2.Name = "qlTxsit05Over2"
        qlTxsit05Over2.OnFocusForeColor = System.Drawing.Color.Blue
        qlTxsit05Over2.Size = New System.Drawing.Size(75, 13)
        qlTxsit05Over2.TabIndex = 26
        qlTxsit05Over2.Text = "0"
        qlTxsit05Over2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        qlTxsit05Over2.WillDrawBorder = True
        '
        'TeltanorLabel28
        '
        TeltanorLabel28.AutoSize = True
        TeltanorLabel28.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel28.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel28.BorderWidth = 1.3!
        TeltanorLabel28.Location = New System.Drawing.Point(200, 76)
        TeltanorLabel28.Name = "TeltanorLabel28"
        TeltanorLabel28.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel28.Size = New System.Drawing.Size(112, 13)
        TeltanorLabel28.TabIndex = 2
        TeltanorLabel28.Text = "The computed tax is..."
        TeltanorLabel28.WillDrawBorder = True
        '
        'qmbTxsit05TaxPct9
        '
        qmbTxsit05TaxPct9.AutoCompleteCustomSource = False
        qmbTxsit05TaxPct9.AutoCompleteMode = False
        qmbTxsit05TaxPct9.AutoCompleteSource = False
        qmbTxsit05TaxPct9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct9.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct9.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05TaxPct9.ChangeBackColorOnFocus = True
        qmbTxsit05TaxPct9.CharacterCasing = False
        qmbTxsit05TaxPct9.DisplayZeroWhenEmpty = True
        qmbTxsit05TaxPct9.Editable = True
        qmbTxsit05TaxPct9.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmbTxsit05TaxPct9.FormattedValue = ".00"
        qmbTxsit05TaxPct9.GridReturnUnformatted = False
        qmbTxsit05TaxPct9.HideSelection = False
        qmbTxsit05TaxPct9.Lines = False
        qmbTxsit05TaxPct9.Location = New System.Drawing.Point(200, 362)
        qmbTxsit05TaxPct9.MaxAmount = PCT_MAX
        qmbTxsit05TaxPct9.MaxLength = 5
        qmbTxsit05TaxPct9.MinAmount = 0R
        qmbTxsit05TaxPct9.Name = "qmbTxsit05TaxPct9"
        qmbTxsit05TaxPct9.ScrollBars = False
        qmbTxsit05TaxPct9.Size = New System.Drawing.Size(56, 20)
        qmbTxsit05TaxPct9.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05TaxPct9.StripTabsFromClipboardText = True
        qmbTxsit05TaxPct9.TabIndex = 73
        qmbTxsit05TaxPct9.Text = ".00"
        qmbTxsit05TaxPct9.UnformattedValue = "0000000000"
        qmbTxsit05TaxPct9.WordWrap = False
        '
        'qmbTxsit05TaxPct8
        '
        qmbTxsit05TaxPct8.AutoCompleteCustomSource = False
        qmbTxsit05TaxPct8.AutoCompleteMode = False
        qmbTxsit05TaxPct8.AutoCompleteSource = False
        qmbTxsit05TaxPct8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct8.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct8.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05TaxPct8.ChangeBackColorOnFocus = True
        qmbTxsit05TaxPct8.CharacterCasing = False
        qmbTxsit05TaxPct8.DisplayZeroWhenEmpty = True
        qmbTxsit05TaxPct8.Editable = True
        qmbTxsit05TaxPct8.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmbTxsit05TaxPct8.FormattedValue = ".00"
        qmbTxsit05TaxPct8.GridReturnUnformatted = False
        qmbTxsit05TaxPct8.HideSelection = False
        qmbTxsit05TaxPct8.Lines = False
        qmbTxsit05TaxPct8.Location = New System.Drawing.Point(200, 336)
        qmbTxsit05TaxPct8.MaxAmount = PCT_MAX
        qmbTxsit05TaxPct8.MaxLength = 5
        qmbTxsit05TaxPct8.MinAmount = 0R
        qmbTxsit05TaxPct8.Name = "qmbTxsit05TaxPct8"
        qmbTxsit05TaxPct8.ScrollBars = False
        qmbTxsit05TaxPct8.Size = New System.Drawing.Size(56, 20)
        qmbTxsit05TaxPct8.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05TaxPct8.StripTabsFromClipboardText = True
        qmbTxsit05TaxPct8.TabIndex = 66
        qmbTxsit05TaxPct8.Text = ".00"
        qmbTxsit05TaxPct8.UnformattedValue = "0000000000"
        qmbTxsit05TaxPct8.WordWrap = False
        '
        'qmbTxsit05TaxPct7
        '
        qmbTxsit05TaxPct7.AutoCompleteCustomSource = False
        qmbTxsit05TaxPct7.AutoCompleteMode = False
        qmbTxsit05TaxPct7.AutoCompleteSource = False
        qmbTxsit05TaxPct7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct7.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct7.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05TaxPct7.ChangeBackColorOnFocus = True
        qmbTxsit05TaxPct7.CharacterCasing = False
        qmbTxsit05TaxPct7.DisplayZeroWhenEmpty = True
        qmbTxsit05TaxPct7.Editable = True
        qmbTxsit05TaxPct7.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmbTxsit05TaxPct7.FormattedValue = ".00"
        qmbTxsit05TaxPct7.GridReturnUnformatted = False
        qmbTxsit05TaxPct7.HideSelection = False
        qmbTxsit05TaxPct7.Lines = False
        qmbTxsit05TaxPct7.Location = New System.Drawing.Point(200, 310)
        qmbTxsit05TaxPct7.MaxAmount = PCT_MAX
        qmbTxsit05TaxPct7.MaxLength = 5
        qmbTxsit05TaxPct7.MinAmount = 0R
        qmbTxsit05TaxPct7.Name = "qmbTxsit05TaxPct7"
        qmbTxsit05TaxPct7.ScrollBars = False
        qmbTxsit05TaxPct7.Size = New System.Drawing.Size(56, 20)
        qmbTxsit05TaxPct7.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05TaxPct7.StripTabsFromClipboardText = True
        qmbTxsit05TaxPct7.TabIndex = 59
        qmbTxsit05TaxPct7.Text = ".00"
        qmbTxsit05TaxPct7.UnformattedValue = "0000000000"
        qmbTxsit05TaxPct7.WordWrap = False
        '
        'qmbTxsit05TaxPct6
        '
        qmbTxsit05TaxPct6.AutoCompleteCustomSource = False
        qmbTxsit05TaxPct6.AutoCompleteMode = False
        qmbTxsit05TaxPct6.AutoCompleteSource = False
        qmbTxsit05TaxPct6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05TaxPct6.ChangeBackColorOnFocus = True
        qmbTxsit05TaxPct6.CharacterCasing = False
        qmbTxsit05TaxPct6.DisplayZeroWhenEmpty = True
        qmbTxsit05TaxPct6.Editable = True
        qmbTxsit05TaxPct6.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmbTxsit05TaxPct6.FormattedValue = ".00"
        qmbTxsit05TaxPct6.GridReturnUnformatted = False
        qmbTxsit05TaxPct6.HideSelection = False
        qmbTxsit05TaxPct6.Lines = False
        qmbTxsit05TaxPct6.Location = New System.Drawing.Point(200, 284)
        qmbTxsit05TaxPct6.MaxAmount = PCT_MAX
        qmbTxsit05TaxPct6.MaxLength = 5
        qmbTxsit05TaxPct6.MinAmount = 0R
        qmbTxsit05TaxPct6.Name = "qmbTxsit05TaxPct6"
        qmbTxsit05TaxPct6.ScrollBars = False
        qmbTxsit05TaxPct6.Size = New System.Drawing.Size(56, 20)
        qmbTxsit05TaxPct6.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05TaxPct6.StripTabsFromClipboardText = True
        qmbTxsit05TaxPct6.TabIndex = 52
        qmbTxsit05TaxPct6.Text = ".00"
        qmbTxsit05TaxPct6.UnformattedValue = "0000000000"
        qmbTxsit05TaxPct6.WordWrap = False
        '
        'TeltanorLabel49
        '
        TeltanorLabel49.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel49.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel49.BorderWidth = 1.3!
        TeltanorLabel49.Location = New System.Drawing.Point(255, 365)
        TeltanorLabel49.Name = "TeltanorLabel49"
        TeltanorLabel49.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel49.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel49.TabIndex = 74
        TeltanorLabel49.Text = "%"
        TeltanorLabel49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel49.WillDrawBorder = True
        '
        'qmbTxsit05TaxPct5
        '
        qmbTxsit05TaxPct5.AutoCompleteCustomSource = False
        qmbTxsit05TaxPct5.AutoCompleteMode = False
        qmbTxsit05TaxPct5.AutoCompleteSource = False
        qmbTxsit05TaxPct5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05TaxPct5.ChangeBackColorOnFocus = True
        qmbTxsit05TaxPct5.CharacterCasing = False
        qmbTxsit05TaxPct5.DisplayZeroWhenEmpty = True
        qmbTxsit05TaxPct5.Editable = True
        qmbTxsit05TaxPct5.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmbTxsit05TaxPct5.FormattedValue = ".00"
        qmbTxsit05TaxPct5.GridReturnUnformatted = False
        qmbTxsit05TaxPct5.HideSelection = False
        qmbTxsit05TaxPct5.Lines = False
        qmbTxsit05TaxPct5.Location = New System.Drawing.Point(200, 258)
        qmbTxsit05TaxPct5.MaxAmount = PCT_MAX
        qmbTxsit05TaxPct5.MaxLength = 5
        qmbTxsit05TaxPct5.MinAmount = 0R
        qmbTxsit05TaxPct5.Name = "qmbTxsit05TaxPct5"
        qmbTxsit05TaxPct5.ScrollBars = False
        qmbTxsit05TaxPct5.Size = New System.Drawing.Size(56, 20)
        qmbTxsit05TaxPct5.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05TaxPct5.StripTabsFromClipboardText = True
        qmbTxsit05TaxPct5.TabIndex = 45
        qmbTxsit05TaxPct5.Text = ".00"
        qmbTxsit05TaxPct5.UnformattedValue = "0000000000"
        qmbTxsit05TaxPct5.WordWrap = False
        '
        'TeltanorLabel48
        '
        TeltanorLabel48.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel48.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel48.BorderWidth = 1.3!
        TeltanorLabel48.Location = New System.Drawing.Point(255, 339)
        TeltanorLabel48.Name = "TeltanorLabel48"
        TeltanorLabel48.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel48.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel48.TabIndex = 67
        TeltanorLabel48.Text = "%"
        TeltanorLabel48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel48.WillDrawBorder = True
        '
        'qmbTxsit05TaxPct4
        '
        qmbTxsit05TaxPct4.AutoCompleteCustomSource = False
        qmbTxsit05TaxPct4.AutoCompleteMode = False
        qmbTxsit05TaxPct4.AutoCompleteSource = False
        qmbTxsit05TaxPct4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05TaxPct4.ChangeBackColorOnFocus = True
        qmbTxsit05TaxPct4.CharacterCasing = False
        qmbTxsit05TaxPct4.DisplayZeroWhenEmpty = True
        qmbTxsit05TaxPct4.Editable = True
        qmbTxsit05TaxPct4.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmbTxsit05TaxPct4.FormattedValue = ".00"
        qmbTxsit05TaxPct4.GridReturnUnformatted = False
        qmbTxsit05TaxPct4.HideSelection = False
        qmbTxsit05TaxPct4.Lines = False
        qmbTxsit05TaxPct4.Location = New System.Drawing.Point(200, 232)
        qmbTxsit05TaxPct4.MaxAmount = PCT_MAX
        qmbTxsit05TaxPct4.MaxLength = 5
        qmbTxsit05TaxPct4.MinAmount = 0R
        qmbTxsit05TaxPct4.Name = "qmbTxsit05TaxPct4"
        qmbTxsit05TaxPct4.ScrollBars = False
        qmbTxsit05TaxPct4.Size = New System.Drawing.Size(56, 20)
        qmbTxsit05TaxPct4.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05TaxPct4.StripTabsFromClipboardText = True
        qmbTxsit05TaxPct4.TabIndex = 38
        qmbTxsit05TaxPct4.Text = ".00"
        qmbTxsit05TaxPct4.UnformattedValue = "0000000000"
        qmbTxsit05TaxPct4.WordWrap = False
        '
        'TeltanorLabel47
        '
        TeltanorLabel47.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel47.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel47.BorderWidth = 1.3!
        TeltanorLabel47.Location = New System.Drawing.Point(255, 313)
        TeltanorLabel47.Name = "TeltanorLabel47"
        TeltanorLabel47.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel47.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel47.TabIndex = 60
        TeltanorLabel47.Text = "%"
        TeltanorLabel47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel47.WillDrawBorder = True
        '
        'qmbTxsit05TaxPct3
        '
        qmbTxsit05TaxPct3.AutoCompleteCustomSource = False
        qmbTxsit05TaxPct3.AutoCompleteMode = False
        qmbTxsit05TaxPct3.AutoCompleteSource = False
        qmbTxsit05TaxPct3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05TaxPct3.ChangeBackColorOnFocus = True
        qmbTxsit05TaxPct3.CharacterCasing = False
        qmbTxsit05TaxPct3.DisplayZeroWhenEmpty = True
        qmbTxsit05TaxPct3.Editable = True
        qmbTxsit05TaxPct3.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmbTxsit05TaxPct3.FormattedValue = ".00"
        qmbTxsit05TaxPct3.GridReturnUnformatted = False
        qmbTxsit05TaxPct3.HideSelection = False
        qmbTxsit05TaxPct3.Lines = False
        qmbTxsit05TaxPct3.Location = New System.Drawing.Point(200, 206)
        qmbTxsit05TaxPct3.MaxAmount = PCT_MAX
        qmbTxsit05TaxPct3.MaxLength = 5
        qmbTxsit05TaxPct3.MinAmount = 0R
        qmbTxsit05TaxPct3.Name = "qmbTxsit05TaxPct3"
        qmbTxsit05TaxPct3.ScrollBars = False
        qmbTxsit05TaxPct3.Size = New System.Drawing.Size(56, 20)
        qmbTxsit05TaxPct3.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05TaxPct3.StripTabsFromClipboardText = True
        qmbTxsit05TaxPct3.TabIndex = 31
        qmbTxsit05TaxPct3.Text = ".00"
        qmbTxsit05TaxPct3.UnformattedValue = "0000000000"
        qmbTxsit05TaxPct3.WordWrap = False
        '
        'TeltanorLabel46
        '
        TeltanorLabel46.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel46.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel46.BorderWidth = 1.3!
        TeltanorLabel46.Location = New System.Drawing.Point(255, 287)
        TeltanorLabel46.Name = "TeltanorLabel46"
        TeltanorLabel46.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel46.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel46.TabIndex = 53
        TeltanorLabel46.Text = "%"
        TeltanorLabel46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel46.WillDrawBorder = True
        '
        'qmbTxsit05TaxPct0
        '
        qmbTxsit05TaxPct0.AutoCompleteCustomSource = False
        qmbTxsit05TaxPct0.AutoCompleteMode = False
        qmbTxsit05TaxPct0.AutoCompleteSource = False
        qmbTxsit05TaxPct0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct0.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct0.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05TaxPct0.ChangeBackColorOnFocus = True
        qmbTxsit05TaxPct0.CharacterCasing = False
        qmbTxsit05TaxPct0.DisplayZeroWhenEmpty = True
        qmbTxsit05TaxPct0.Editable = True
        qmbTxsit05TaxPct0.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmbTxsit05TaxPct0.FormattedValue = ".00"
        qmbTxsit05TaxPct0.GridReturnUnformatted = False
        qmbTxsit05TaxPct0.HideSelection = False
        qmbTxsit05TaxPct0.Lines = False
        qmbTxsit05TaxPct0.Location = New System.Drawing.Point(200, 128)
        qmbTxsit05TaxPct0.MaxAmount = PCT_MAX
        qmbTxsit05TaxPct0.MaxLength = 5
        qmbTxsit05TaxPct0.MinAmount = 0R
        qmbTxsit05TaxPct0.Name = "qmbTxsit05TaxPct0"
        qmbTxsit05TaxPct0.ScrollBars = False
        qmbTxsit05TaxPct0.Size = New System.Drawing.Size(56, 20)
        qmbTxsit05TaxPct0.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05TaxPct0.StripTabsFromClipboardText = True
        qmbTxsit05TaxPct0.TabIndex = 10
        qmbTxsit05TaxPct0.Text = ".00"
        qmbTxsit05TaxPct0.UnformattedValue = "0000000000"
        qmbTxsit05TaxPct0.WordWrap = False
        '
        'qmbTxsit05TaxPct1
        '
        qmbTxsit05TaxPct1.AutoCompleteCustomSource = False
        qmbTxsit05TaxPct1.AutoCompleteMode = False
        qmbTxsit05TaxPct1.AutoCompleteSource = False
        qmbTxsit05TaxPct1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05TaxPct1.ChangeBackColorOnFocus = True
        qmbTxsit05TaxPct1.CharacterCasing = False
        qmbTxsit05TaxPct1.DisplayZeroWhenEmpty = True
        qmbTxsit05TaxPct1.Editable = True
        qmbTxsit05TaxPct1.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmbTxsit05TaxPct1.FormattedValue = ".00"
        qmbTxsit05TaxPct1.GridReturnUnformatted = False
        qmbTxsit05TaxPct1.HideSelection = False
        qmbTxsit05TaxPct1.Lines = False
        qmbTxsit05TaxPct1.Location = New System.Drawing.Point(200, 154)
        qmbTxsit05TaxPct1.MaxAmount = PCT_MAX
        qmbTxsit05TaxPct1.MaxLength = 5
        qmbTxsit05TaxPct1.MinAmount = 0R
        qmbTxsit05TaxPct1.Name = "qmbTxsit05TaxPct1"
        qmbTxsit05TaxPct1.ScrollBars = False
        qmbTxsit05TaxPct1.Size = New System.Drawing.Size(56, 20)
        qmbTxsit05TaxPct1.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05TaxPct1.StripTabsFromClipboardText = True
        qmbTxsit05TaxPct1.TabIndex = 17
        qmbTxsit05TaxPct1.Text = ".00"
        qmbTxsit05TaxPct1.UnformattedValue = "0000000000"
        qmbTxsit05TaxPct1.WordWrap = False
        '
        'qmbTxsit05TaxPct2
        '
        qmbTxsit05TaxPct2.AutoCompleteCustomSource = False
        qmbTxsit05TaxPct2.AutoCompleteMode = False
        qmbTxsit05TaxPct2.AutoCompleteSource = False
        qmbTxsit05TaxPct2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        qmbTxsit05TaxPct2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        qmbTxsit05TaxPct2.ChangeBackColorOnFocus = True
        qmbTxsit05TaxPct2.CharacterCasing = False
        qmbTxsit05TaxPct2.DisplayZeroWhenEmpty = True
        qmbTxsit05TaxPct2.Editable = True
        qmbTxsit05TaxPct2.Font = New System.Drawing.Font("Courier New", 8.25!)
        qmbTxsit05TaxPct2.FormattedValue = ".00"
        qmbTxsit05TaxPct2.GridReturnUnformatted = False
        qmbTxsit05TaxPct2.HideSelection = False
        qmbTxsit05TaxPct2.Lines = False
        qmbTxsit05TaxPct2.Location = New System.Drawing.Point(200, 180)
        qmbTxsit05TaxPct2.MaxAmount = PCT_MAX
        qmbTxsit05TaxPct2.MaxLength = 5
        qmbTxsit05TaxPct2.MinAmount = 0R
        qmbTxsit05TaxPct2.Name = "qmbTxsit05TaxPct2"
        qmbTxsit05TaxPct2.ScrollBars = False
        qmbTxsit05TaxPct2.Size = New System.Drawing.Size(56, 20)
        qmbTxsit05TaxPct2.StripTabsAndNewlinesFromClipboardText = False
        qmbTxsit05TaxPct2.StripTabsFromClipboardText = True
        qmbTxsit05TaxPct2.TabIndex = 24
        qmbTxsit05TaxPct2.Text = ".00"
        qmbTxsit05TaxPct2.UnformattedValue = "0000000000"
        qmbTxsit05TaxPct2.WordWrap = False
        '
        'TeltanorLabel45
        '
        TeltanorLabel45.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel45.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel45.BorderWidth = 1.3!
        TeltanorLabel45.Location = New System.Drawing.Point(255, 261)
        TeltanorLabel45.Name = "TeltanorLabel45"
        TeltanorLabel45.OnFocusForeColor = System.Drawing.Color.Blue
        TeltanorLabel45.Size = New System.Drawing.Size(11, 13)
        TeltanorLabel45.TabIndex = 46
        TeltanorLabel45.Text = "%"
        TeltanorLabel45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        TeltanorLabel45.WillDrawBorder = True
        '
        'TELTANORLabel143
        '
        TELTANORLabel143.AutoSize = True
        TELTANORLabel143.BorderColor = System.Drawing.Color.Blue
        TELTANORLabel143.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TELTANORLabel143.BorderWidth = 1.3!
        TELTANORLabel143.Location = New System.Drawing.Point(401, 111)
        TELTANORLabel143.Name = "TELTANORLabel143"
        TELTANORLabel143.OnFocusForeColor = System.Drawing.Color.Blue
        TELTANORLabel143.Size = New System.Drawing.Size(27, 13)
        TELTANORLabel143.TabIndex = 7
        TELTANORLabel143.Text = "Plus"
        TELTANORLabel143.WillDrawBorder = True
        '
        'TeltanorLabel4
        '
        TeltanorLabel4.AutoSize = True
        TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        TeltanorLabel4.BorderWidth = 1.3!
        TeltanorLabel4.Location = New System.Drawing.Point(200, 89)
        TeltanorLabel4.Name = "TeltanorLabel4"
        TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
    End Sub

End Class
