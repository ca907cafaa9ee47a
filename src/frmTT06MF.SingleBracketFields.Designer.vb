Partial Class frmTT06MF
	Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
            Me.TeltanorLabel4.Size = New System.Drawing.Size(178, 13)
            Me.TeltanorLabel4.TabIndex = 3
            Me.TeltanorLabel4.Text = "- - - - - - - - - - - - - - - - - - - - - - - - - - - - -"
            Me.TeltanorLabel4.WillDrawBorder = True
            'TeltanorLabel2
            '
            Me.TeltanorLabel2.AutoSize = True
            Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel2.BorderWidth = 1.3!
            Me.TeltanorLabel2.Location = New System.Drawing.Point(283, 111)
            Me.TeltanorLabel2.Name = "TeltanorLabel2"
            Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel2.Size = New System.Drawing.Size(86, 13)
            Me.TeltanorLabel2.TabIndex = 6
            Me.TeltanorLabel2.Text = "Of amount over.."
            Me.TeltanorLabel2.WillDrawBorder = True
            'TeltanorLabel33
            '
            Me.TeltanorLabel33.AutoSize = True
            Me.TeltanorLabel33.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel33.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel33.BorderWidth = 1.3!
            Me.TeltanorLabel33.Location = New System.Drawing.Point(100, 111)
            Me.TeltanorLabel33.Name = "TeltanorLabel33"
            Me.TeltanorLabel33.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel33.Size = New System.Drawing.Size(65, 13)
            Me.TeltanorLabel33.TabIndex = 5
            Me.TeltanorLabel33.Text = "But not over"
            Me.TeltanorLabel33.WillDrawBorder = True
            'TeltanorLabel44
            '
            Me.TeltanorLabel44.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel44.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel44.BorderWidth = 1.3!
            Me.TeltanorLabel44.Location = New System.Drawing.Point(255, 235)
            Me.TeltanorLabel44.Name = "TeltanorLabel44"
            Me.TeltanorLabel44.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel44.Size = New System.Drawing.Size(11, 13)
            Me.TeltanorLabel44.TabIndex = 39
            Me.TeltanorLabel44.Text = "%"
            Me.TeltanorLabel44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.TeltanorLabel44.WillDrawBorder = True
            'TeltanorLabel32
            '
            Me.TeltanorLabel32.AutoSize = True
            Me.TeltanorLabel32.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel32.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel32.BorderWidth = 1.3!
            Me.TeltanorLabel32.Location = New System.Drawing.Point(12, 111)
            Me.TeltanorLabel32.Name = "TeltanorLabel32"
            Me.TeltanorLabel32.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel32.Size = New System.Drawing.Size(30, 13)
            Me.TeltanorLabel32.TabIndex = 4
            Me.TeltanorLabel32.Text = "Over"
            Me.TeltanorLabel32.WillDrawBorder = True
            'TeltanorLabel43
            '
            Me.TeltanorLabel43.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel43.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel43.BorderWidth = 1.3!
            Me.TeltanorLabel43.Location = New System.Drawing.Point(255, 209)
            Me.TeltanorLabel43.Name = "TeltanorLabel43"
            Me.TeltanorLabel43.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel43.Size = New System.Drawing.Size(11, 13)
            Me.TeltanorLabel43.TabIndex = 32
            Me.TeltanorLabel43.Text = "%"
            Me.TeltanorLabel43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.TeltanorLabel43.WillDrawBorder = True
            'TeltanorLabel139
            '
            Me.TeltanorLabel139.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel139.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel139.BorderWidth = 1.3!
            Me.TeltanorLabel139.Location = New System.Drawing.Point(255, 131)
            Me.TeltanorLabel139.Name = "TeltanorLabel139"
            Me.TeltanorLabel139.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel139.Size = New System.Drawing.Size(11, 13)
            Me.TeltanorLabel139.TabIndex = 11
            Me.TeltanorLabel139.Text = "%"
            Me.TeltanorLabel139.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.TeltanorLabel139.WillDrawBorder = True
            'TeltanorLabel59
            '
            Me.TeltanorLabel59.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel59.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel59.BorderWidth = 1.3!
            Me.TeltanorLabel59.Location = New System.Drawing.Point(255, 157)
            Me.TeltanorLabel59.Name = "TeltanorLabel59"
            Me.TeltanorLabel59.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel59.Size = New System.Drawing.Size(11, 13)
            Me.TeltanorLabel59.TabIndex = 18
            Me.TeltanorLabel59.Text = "%"
            Me.TeltanorLabel59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.TeltanorLabel59.WillDrawBorder = True
            'TeltanorLabel41
            '
            Me.TeltanorLabel41.AutoSize = True
            Me.TeltanorLabel41.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel41.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel41.BorderWidth = 1.3!
            Me.TeltanorLabel41.Location = New System.Drawing.Point(373, 365)
            Me.TeltanorLabel41.Name = "TeltanorLabel41"
            Me.TeltanorLabel41.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel41.Size = New System.Drawing.Size(13, 13)
            Me.TeltanorLabel41.TabIndex = 76
            Me.TeltanorLabel41.Text = "+"
            Me.TeltanorLabel41.WillDrawBorder = True
            'TeltanorLabel42
            '
            Me.TeltanorLabel42.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel42.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel42.BorderWidth = 1.3!
            Me.TeltanorLabel42.Location = New System.Drawing.Point(255, 183)
            Me.TeltanorLabel42.Name = "TeltanorLabel42"
            Me.TeltanorLabel42.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel42.Size = New System.Drawing.Size(11, 13)
            Me.TeltanorLabel42.TabIndex = 25
            Me.TeltanorLabel42.Text = "%"
            Me.TeltanorLabel42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.TeltanorLabel42.WillDrawBorder = True
            'TeltanorLabel40
            '
            Me.TeltanorLabel40.AutoSize = True
            Me.TeltanorLabel40.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel40.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel40.BorderWidth = 1.3!
            Me.TeltanorLabel40.Location = New System.Drawing.Point(373, 339)
            Me.TeltanorLabel40.Name = "TeltanorLabel40"
            Me.TeltanorLabel40.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel40.Size = New System.Drawing.Size(13, 13)
            Me.TeltanorLabel40.TabIndex = 69
            Me.TeltanorLabel40.Text = "+"
            Me.TeltanorLabel40.WillDrawBorder = True
            'TeltanorLabel39
            '
            Me.TeltanorLabel39.AutoSize = True
            Me.TeltanorLabel39.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel39.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel39.BorderWidth = 1.3!
            Me.TeltanorLabel39.Location = New System.Drawing.Point(373, 313)
            Me.TeltanorLabel39.Name = "TeltanorLabel39"
            Me.TeltanorLabel39.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel39.Size = New System.Drawing.Size(13, 13)
            Me.TeltanorLabel39.TabIndex = 62
            Me.TeltanorLabel39.Text = "+"
            Me.TeltanorLabel39.WillDrawBorder = True
            'TeltanorLabel38
            '
            Me.TeltanorLabel38.AutoSize = True
            Me.TeltanorLabel38.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel38.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel38.BorderWidth = 1.3!
            Me.TeltanorLabel38.Location = New System.Drawing.Point(373, 287)
            Me.TeltanorLabel38.Name = "TeltanorLabel38"
            Me.TeltanorLabel38.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel38.Size = New System.Drawing.Size(13, 13)
            Me.TeltanorLabel38.TabIndex = 55
            Me.TeltanorLabel38.Text = "+"
            Me.TeltanorLabel38.WillDrawBorder = True
            'TeltanorLabel37
            '
            Me.TeltanorLabel37.AutoSize = True
            Me.TeltanorLabel37.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel37.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel37.BorderWidth = 1.3!
            Me.TeltanorLabel37.Location = New System.Drawing.Point(373, 261)
            Me.TeltanorLabel37.Name = "TeltanorLabel37"
            Me.TeltanorLabel37.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel37.Size = New System.Drawing.Size(13, 13)
            Me.TeltanorLabel37.TabIndex = 48
            Me.TeltanorLabel37.Text = "+"
            Me.TeltanorLabel37.WillDrawBorder = True
            'TeltanorLabel36
            '
            Me.TeltanorLabel36.AutoSize = True
            Me.TeltanorLabel36.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel36.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel36.BorderWidth = 1.3!
            Me.TeltanorLabel36.Location = New System.Drawing.Point(373, 235)
            Me.TeltanorLabel36.Name = "TeltanorLabel36"
            Me.TeltanorLabel36.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel36.Size = New System.Drawing.Size(13, 13)
            Me.TeltanorLabel36.TabIndex = 41
            Me.TeltanorLabel36.Text = "+"
            Me.TeltanorLabel36.WillDrawBorder = True
            'TeltanorLabel35
            '
            Me.TeltanorLabel35.AutoSize = True
            Me.TeltanorLabel35.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel35.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel35.BorderWidth = 1.3!
            Me.TeltanorLabel35.Location = New System.Drawing.Point(373, 209)
            Me.TeltanorLabel35.Name = "TeltanorLabel35"
            Me.TeltanorLabel35.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel35.Size = New System.Drawing.Size(13, 13)
            Me.TeltanorLabel35.TabIndex = 34
            Me.TeltanorLabel35.Text = "+"
            Me.TeltanorLabel35.WillDrawBorder = True
            'TeltanorLabel138
            '
            Me.TeltanorLabel138.AutoSize = True
            Me.TeltanorLabel138.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel138.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel138.BorderWidth = 1.3!
            Me.TeltanorLabel138.Location = New System.Drawing.Point(373, 131)
            Me.TeltanorLabel138.Name = "TeltanorLabel138"
            Me.TeltanorLabel138.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel138.Size = New System.Drawing.Size(13, 13)
            Me.TeltanorLabel138.TabIndex = 13
            Me.TeltanorLabel138.Text = "+"
            Me.TeltanorLabel138.WillDrawBorder = True
            'TeltanorLabel20
            '
            Me.TeltanorLabel20.AutoSize = True
            Me.TeltanorLabel20.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel20.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel20.BorderWidth = 1.3!
            Me.TeltanorLabel20.Location = New System.Drawing.Point(373, 157)
            Me.TeltanorLabel20.Name = "TeltanorLabel20"
            Me.TeltanorLabel20.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel20.Size = New System.Drawing.Size(13, 13)
            Me.TeltanorLabel20.TabIndex = 20
            Me.TeltanorLabel20.Text = "+"
            Me.TeltanorLabel20.WillDrawBorder = True
            'TeltanorLabel34
            '
            Me.TeltanorLabel34.AutoSize = True
            Me.TeltanorLabel34.BorderColor = System.Drawing.Color.Blue
            Me.TeltanorLabel34.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
            Me.TeltanorLabel34.BorderWidth = 1.3!
            Me.TeltanorLabel34.Location = New System.Drawing.Point(373, 183)
            Me.TeltanorLabel34.Name = "TeltanorLabel34"
            Me.TeltanorLabel34.OnFocusForeColor = System.Drawing.Color.Blue
            Me.TeltanorLabel34.Size = New System.Drawing.Size(13, 13)
            Me.TeltanorLabel34.TabIndex = 27
            Me.TeltanorLabel34.Text = "+"
            Me.TeltanorLabel34.WillDrawBorder = True
            'qmbTxsit05TaxBase9
            '
            Me.qmbTxsit05TaxBase9.AutoCompleteCustomSource = False
            Me.qmbTxsit05TaxBase9.AutoCompleteMode = False
            Me.qmbTxsit05TaxBase9.AutoCompleteSource = False
            Me.qmbTxsit05TaxBase9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05TaxBase9.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05TaxBase9.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05TaxBase9.ChangeBackColorOnFocus = True
            Me.qmbTxsit05TaxBase9.CharacterCasing = False
            Me.qmbTxsit05TaxBase9.DisplayCommas = True
            Me.qmbTxsit05TaxBase9.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05TaxBase9.Editable = True
            Me.qmbTxsit05TaxBase9.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05TaxBase9.FormattedValue = "0.00"
            Me.qmbTxsit05TaxBase9.GridReturnUnformatted = False
            Me.qmbTxsit05TaxBase9.HideSelection = False
            Me.qmbTxsit05TaxBase9.Lines = False
            Me.qmbTxsit05TaxBase9.Location = New System.Drawing.Point(401, 362)
            Me.qmbTxsit05TaxBase9.MaxLength = 10
            Me.qmbTxsit05TaxBase9.MinAmount = 0R
            Me.qmbTxsit05TaxBase9.Name = "qmbTxsit05TaxBase9"
            Me.qmbTxsit05TaxBase9.ScrollBars = False
            Me.qmbTxsit05TaxBase9.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05TaxBase9.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05TaxBase9.StripTabsFromClipboardText = True
            Me.qmbTxsit05TaxBase9.TabIndex = 77
            Me.qmbTxsit05TaxBase9.Text = "0.00"
            Me.qmbTxsit05TaxBase9.UnformattedValue = "0000000000"
            Me.qmbTxsit05TaxBase9.WordWrap = False
            'qmbTxsit05NotOver9
            '
            Me.qmbTxsit05NotOver9.AutoCompleteCustomSource = False
            Me.qmbTxsit05NotOver9.AutoCompleteMode = False
            Me.qmbTxsit05NotOver9.AutoCompleteSource = False
            Me.qmbTxsit05NotOver9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05NotOver9.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05NotOver9.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05NotOver9.ChangeBackColorOnFocus = True
            Me.qmbTxsit05NotOver9.CharacterCasing = False
            Me.qmbTxsit05NotOver9.DisplayCommas = True
            Me.qmbTxsit05NotOver9.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05NotOver9.Editable = True
            Me.qmbTxsit05NotOver9.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05NotOver9.FormattedValue = "0"
            Me.qmbTxsit05NotOver9.GridReturnUnformatted = False
            Me.qmbTxsit05NotOver9.HideSelection = False
            Me.qmbTxsit05NotOver9.Lines = False
            Me.qmbTxsit05NotOver9.Location = New System.Drawing.Point(100, 362)
            Me.qmbTxsit05NotOver9.MaxAmount = OVER_NOTOVER_MAX
            Me.qmbTxsit05NotOver9.MaxLength = 7
            Me.qmbTxsit05NotOver9.MinAmount = 0R
            Me.qmbTxsit05NotOver9.MoneyPrecision = 0
            Me.qmbTxsit05NotOver9.Name = "qmbTxsit05NotOver9"
            Me.qmbTxsit05NotOver9.ScrollBars = False
            Me.qmbTxsit05NotOver9.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05NotOver9.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05NotOver9.StripTabsFromClipboardText = True
            Me.qmbTxsit05NotOver9.TabIndex = 72
            Me.qmbTxsit05NotOver9.Text = "0"
            Me.qmbTxsit05NotOver9.UnformattedValue = "0000000000"
            Me.qmbTxsit05NotOver9.WordWrap = False
            'qmbTxsit05Over9
            '
            Me.qmbTxsit05Over9.AutoCompleteCustomSource = False
            Me.qmbTxsit05Over9.AutoCompleteMode = False
            Me.qmbTxsit05Over9.AutoCompleteSource = False
            Me.qmbTxsit05Over9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05Over9.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05Over9.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05Over9.ChangeBackColorOnFocus = True
            Me.qmbTxsit05Over9.CharacterCasing = False
            Me.qmbTxsit05Over9.DisplayCommas = True
            Me.qmbTxsit05Over9.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05Over9.Editable = False
            Me.qmbTxsit05Over9.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05Over9.FormattedValue = "0"
            Me.qmbTxsit05Over9.GridReturnUnformatted = False
            Me.qmbTxsit05Over9.HideSelection = False
            Me.qmbTxsit05Over9.Lines = False
            Me.qmbTxsit05Over9.Location = New System.Drawing.Point(12, 362)
            Me.qmbTxsit05Over9.MaxAmount = OVER_NOTOVER_MAX
            Me.qmbTxsit05Over9.MaxLength = 7
            Me.qmbTxsit05Over9.MinAmount = 0R
            Me.qmbTxsit05Over9.MoneyPrecision = 0
            Me.qmbTxsit05Over9.Name = "qmbTxsit05Over9"
            Me.qmbTxsit05Over9.ReadOnly = True
            Me.qmbTxsit05Over9.ScrollBars = False
            Me.qmbTxsit05Over9.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05Over9.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05Over9.StripTabsFromClipboardText = True
            Me.qmbTxsit05Over9.TabIndex = 71
            Me.qmbTxsit05Over9.TabStop = False
            Me.qmbTxsit05Over9.Text = "0"
            Me.qmbTxsit05Over9.UnformattedValue = "0000000000"
            Me.qmbTxsit05Over9.WordWrap = False
            'qmbTxsit05TaxBase8
            '
            Me.qmbTxsit05TaxBase8.AutoCompleteCustomSource = False
            Me.qmbTxsit05TaxBase8.AutoCompleteMode = False
            Me.qmbTxsit05TaxBase8.AutoCompleteSource = False
            Me.qmbTxsit05TaxBase8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05TaxBase8.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05TaxBase8.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05TaxBase8.ChangeBackColorOnFocus = True
            Me.qmbTxsit05TaxBase8.CharacterCasing = False
            Me.qmbTxsit05TaxBase8.DisplayCommas = True
            Me.qmbTxsit05TaxBase8.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05TaxBase8.Editable = True
            Me.qmbTxsit05TaxBase8.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05TaxBase8.FormattedValue = "0.00"
            Me.qmbTxsit05TaxBase8.GridReturnUnformatted = False
            Me.qmbTxsit05TaxBase8.HideSelection = False
            Me.qmbTxsit05TaxBase8.Lines = False
            Me.qmbTxsit05TaxBase8.Location = New System.Drawing.Point(401, 336)
            Me.qmbTxsit05TaxBase8.MaxLength = 10
            Me.qmbTxsit05TaxBase8.MinAmount = 0R
            Me.qmbTxsit05TaxBase8.Name = "qmbTxsit05TaxBase8"
            Me.qmbTxsit05TaxBase8.ScrollBars = False
            Me.qmbTxsit05TaxBase8.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05TaxBase8.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05TaxBase8.StripTabsFromClipboardText = True
            Me.qmbTxsit05TaxBase8.TabIndex = 70
            Me.qmbTxsit05TaxBase8.Text = "0.00"
            Me.qmbTxsit05TaxBase8.UnformattedValue = "0000000000"
            Me.qmbTxsit05TaxBase8.WordWrap = False
            'qmbTxsit05NotOver8
            '
            Me.qmbTxsit05NotOver8.AutoCompleteCustomSource = False
            Me.qmbTxsit05NotOver8.AutoCompleteMode = False
            Me.qmbTxsit05NotOver8.AutoCompleteSource = False
            Me.qmbTxsit05NotOver8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05NotOver8.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05NotOver8.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05NotOver8.ChangeBackColorOnFocus = True
            Me.qmbTxsit05NotOver8.CharacterCasing = False
            Me.qmbTxsit05NotOver8.DisplayCommas = True
            Me.qmbTxsit05NotOver8.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05NotOver8.Editable = True
            Me.qmbTxsit05NotOver8.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05NotOver8.FormattedValue = "0"
            Me.qmbTxsit05NotOver8.GridReturnUnformatted = False
            Me.qmbTxsit05NotOver8.HideSelection = False
            Me.qmbTxsit05NotOver8.Lines = False
            Me.qmbTxsit05NotOver8.Location = New System.Drawing.Point(100, 336)
            Me.qmbTxsit05NotOver8.MaxAmount = OVER_NOTOVER_MAX
            Me.qmbTxsit05NotOver8.MaxLength = 7
            Me.qmbTxsit05NotOver8.MinAmount = 0R
            Me.qmbTxsit05NotOver8.MoneyPrecision = 0
            Me.qmbTxsit05NotOver8.Name = "qmbTxsit05NotOver8"
            Me.qmbTxsit05NotOver8.ScrollBars = False
            Me.qmbTxsit05NotOver8.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05NotOver8.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05NotOver8.StripTabsFromClipboardText = True
            Me.qmbTxsit05NotOver8.TabIndex = 65
            Me.qmbTxsit05NotOver8.Text = "0"
            Me.qmbTxsit05NotOver8.UnformattedValue = "0000000000"
            Me.qmbTxsit05NotOver8.WordWrap = False
            'qmbTxsit05Over8
            '
            Me.qmbTxsit05Over8.AutoCompleteCustomSource = False
            Me.qmbTxsit05Over8.AutoCompleteMode = False
            Me.qmbTxsit05Over8.AutoCompleteSource = False
            Me.qmbTxsit05Over8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05Over8.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05Over8.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05Over8.ChangeBackColorOnFocus = True
            Me.qmbTxsit05Over8.CharacterCasing = False
            Me.qmbTxsit05Over8.DisplayCommas = True
            Me.qmbTxsit05Over8.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05Over8.Editable = False
            Me.qmbTxsit05Over8.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05Over8.FormattedValue = "0"
            Me.qmbTxsit05Over8.GridReturnUnformatted = False
            Me.qmbTxsit05Over8.HideSelection = False
            Me.qmbTxsit05Over8.Lines = False
            Me.qmbTxsit05Over8.Location = New System.Drawing.Point(12, 336)
            Me.qmbTxsit05Over8.MaxAmount = OVER_NOTOVER_MAX
            Me.qmbTxsit05Over8.MaxLength = 7
            Me.qmbTxsit05Over8.MinAmount = 0R
            Me.qmbTxsit05Over8.MoneyPrecision = 0
            Me.qmbTxsit05Over8.Name = "qmbTxsit05Over8"
            Me.qmbTxsit05Over8.ReadOnly = True
            Me.qmbTxsit05Over8.ScrollBars = False
            Me.qmbTxsit05Over8.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05Over8.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05Over8.StripTabsFromClipboardText = True
            Me.qmbTxsit05Over8.TabIndex = 64
            Me.qmbTxsit05Over8.TabStop = False
            Me.qmbTxsit05Over8.Text = "0"
            Me.qmbTxsit05Over8.UnformattedValue = "0000000000"
            Me.qmbTxsit05Over8.WordWrap = False
            'qmbTxsit05TaxBase7
            '
            Me.qmbTxsit05TaxBase7.AutoCompleteCustomSource = False
            Me.qmbTxsit05TaxBase7.AutoCompleteMode = False
            Me.qmbTxsit05TaxBase7.AutoCompleteSource = False
            Me.qmbTxsit05TaxBase7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05TaxBase7.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05TaxBase7.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05TaxBase7.ChangeBackColorOnFocus = True
            Me.qmbTxsit05TaxBase7.CharacterCasing = False
            Me.qmbTxsit05TaxBase7.DisplayCommas = True
            Me.qmbTxsit05TaxBase7.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05TaxBase7.Editable = True
            Me.qmbTxsit05TaxBase7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05TaxBase7.FormattedValue = "0.00"
            Me.qmbTxsit05TaxBase7.GridReturnUnformatted = False
            Me.qmbTxsit05TaxBase7.HideSelection = False
            Me.qmbTxsit05TaxBase7.Lines = False
            Me.qmbTxsit05TaxBase7.Location = New System.Drawing.Point(401, 310)
            Me.qmbTxsit05TaxBase7.MaxLength = 10
            Me.qmbTxsit05TaxBase7.MinAmount = 0R
            Me.qmbTxsit05TaxBase7.Name = "qmbTxsit05TaxBase7"
            Me.qmbTxsit05TaxBase7.ScrollBars = False
            Me.qmbTxsit05TaxBase7.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05TaxBase7.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05TaxBase7.StripTabsFromClipboardText = True
            Me.qmbTxsit05TaxBase7.TabIndex = 63
            Me.qmbTxsit05TaxBase7.Text = "0.00"
            Me.qmbTxsit05TaxBase7.UnformattedValue = "0000000000"
            Me.qmbTxsit05TaxBase7.WordWrap = False
            'qmbTxsit05NotOver7
            '
            Me.qmbTxsit05NotOver7.AutoCompleteCustomSource = False
            Me.qmbTxsit05NotOver7.AutoCompleteMode = False
            Me.qmbTxsit05NotOver7.AutoCompleteSource = False
            Me.qmbTxsit05NotOver7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05NotOver7.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05NotOver7.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05NotOver7.ChangeBackColorOnFocus = True
            Me.qmbTxsit05NotOver7.CharacterCasing = False
            Me.qmbTxsit05NotOver7.DisplayCommas = True
            Me.qmbTxsit05NotOver7.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05NotOver7.Editable = True
            Me.qmbTxsit05NotOver7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05NotOver7.FormattedValue = "0"
            Me.qmbTxsit05NotOver7.GridReturnUnformatted = False
            Me.qmbTxsit05NotOver7.HideSelection = False
            Me.qmbTxsit05NotOver7.Lines = False
            Me.qmbTxsit05NotOver7.Location = New System.Drawing.Point(100, 310)
            Me.qmbTxsit05NotOver7.MaxAmount = OVER_NOTOVER_MAX
            Me.qmbTxsit05NotOver7.MaxLength = 7
            Me.qmbTxsit05NotOver7.MinAmount = 0R
            Me.qmbTxsit05NotOver7.MoneyPrecision = 0
            Me.qmbTxsit05NotOver7.Name = "qmbTxsit05NotOver7"
            Me.qmbTxsit05NotOver7.ScrollBars = False
            Me.qmbTxsit05NotOver7.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05NotOver7.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05NotOver7.StripTabsFromClipboardText = True
            Me.qmbTxsit05NotOver7.TabIndex = 58
            Me.qmbTxsit05NotOver7.Text = "0"
            Me.qmbTxsit05NotOver7.UnformattedValue = "0000000000"
            Me.qmbTxsit05NotOver7.WordWrap = False
            'qmbTxsit05Over7
            '
            Me.qmbTxsit05Over7.AutoCompleteCustomSource = False
            Me.qmbTxsit05Over7.AutoCompleteMode = False
            Me.qmbTxsit05Over7.AutoCompleteSource = False
            Me.qmbTxsit05Over7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05Over7.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05Over7.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05Over7.ChangeBackColorOnFocus = True
            Me.qmbTxsit05Over7.CharacterCasing = False
            Me.qmbTxsit05Over7.DisplayCommas = True
            Me.qmbTxsit05Over7.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05Over7.Editable = False
            Me.qmbTxsit05Over7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05Over7.FormattedValue = "0"
            Me.qmbTxsit05Over7.GridReturnUnformatted = False
            Me.qmbTxsit05Over7.HideSelection = False
            Me.qmbTxsit05Over7.Lines = False
            Me.qmbTxsit05Over7.Location = New System.Drawing.Point(12, 310)
            Me.qmbTxsit05Over7.MaxAmount = OVER_NOTOVER_MAX
            Me.qmbTxsit05Over7.MaxLength = 7
            Me.qmbTxsit05Over7.MinAmount = 0R
            Me.qmbTxsit05Over7.MoneyPrecision = 0
            Me.qmbTxsit05Over7.Name = "qmbTxsit05Over7"
            Me.qmbTxsit05Over7.ReadOnly = True
            Me.qmbTxsit05Over7.ScrollBars = False
            Me.qmbTxsit05Over7.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05Over7.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05Over7.StripTabsFromClipboardText = True
            Me.qmbTxsit05Over7.TabIndex = 57
            Me.qmbTxsit05Over7.TabStop = False
            Me.qmbTxsit05Over7.Text = "0"
            Me.qmbTxsit05Over7.UnformattedValue = "0000000000"
            Me.qmbTxsit05Over7.WordWrap = False
            'qmbTxsit05TaxBase6
            '
            Me.qmbTxsit05TaxBase6.AutoCompleteCustomSource = False
            Me.qmbTxsit05TaxBase6.AutoCompleteMode = False
            Me.qmbTxsit05TaxBase6.AutoCompleteSource = False
            Me.qmbTxsit05TaxBase6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05TaxBase6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05TaxBase6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05TaxBase6.ChangeBackColorOnFocus = True
            Me.qmbTxsit05TaxBase6.CharacterCasing = False
            Me.qmbTxsit05TaxBase6.DisplayCommas = True
            Me.qmbTxsit05TaxBase6.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05TaxBase6.Editable = True
            Me.qmbTxsit05TaxBase6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05TaxBase6.FormattedValue = "0.00"
            Me.qmbTxsit05TaxBase6.GridReturnUnformatted = False
            Me.qmbTxsit05TaxBase6.HideSelection = False
            Me.qmbTxsit05TaxBase6.Lines = False
            Me.qmbTxsit05TaxBase6.Location = New System.Drawing.Point(401, 284)
            Me.qmbTxsit05TaxBase6.MaxLength = 10
            Me.qmbTxsit05TaxBase6.MinAmount = 0R
            Me.qmbTxsit05TaxBase6.Name = "qmbTxsit05TaxBase6"
            Me.qmbTxsit05TaxBase6.ScrollBars = False
            Me.qmbTxsit05TaxBase6.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05TaxBase6.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05TaxBase6.StripTabsFromClipboardText = True
            Me.qmbTxsit05TaxBase6.TabIndex = 56
            Me.qmbTxsit05TaxBase6.Text = "0.00"
            Me.qmbTxsit05TaxBase6.UnformattedValue = "0000000000"
            Me.qmbTxsit05TaxBase6.WordWrap = False
            'qmbTxsit05NotOver6
            '
            Me.qmbTxsit05NotOver6.AutoCompleteCustomSource = False
            Me.qmbTxsit05NotOver6.AutoCompleteMode = False
            Me.qmbTxsit05NotOver6.AutoCompleteSource = False
            Me.qmbTxsit05NotOver6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05NotOver6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05NotOver6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05NotOver6.ChangeBackColorOnFocus = True
            Me.qmbTxsit05NotOver6.CharacterCasing = False
            Me.qmbTxsit05NotOver6.DisplayCommas = True
            Me.qmbTxsit05NotOver6.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05NotOver6.Editable = True
            Me.qmbTxsit05NotOver6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05NotOver6.FormattedValue = "0"
            Me.qmbTxsit05NotOver6.GridReturnUnformatted = False
            Me.qmbTxsit05NotOver6.HideSelection = False
            Me.qmbTxsit05NotOver6.Lines = False
            Me.qmbTxsit05NotOver6.Location = New System.Drawing.Point(100, 284)
            Me.qmbTxsit05NotOver6.MaxAmount = OVER_NOTOVER_MAX
            Me.qmbTxsit05NotOver6.MaxLength = 7
            Me.qmbTxsit05NotOver6.MinAmount = 0R
            Me.qmbTxsit05NotOver6.MoneyPrecision = 0
            Me.qmbTxsit05NotOver6.Name = "qmbTxsit05NotOver6"
            Me.qmbTxsit05NotOver6.ScrollBars = False
            Me.qmbTxsit05NotOver6.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05NotOver6.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05NotOver6.StripTabsFromClipboardText = True
            Me.qmbTxsit05NotOver6.TabIndex = 51
            Me.qmbTxsit05NotOver6.Text = "0"
            Me.qmbTxsit05NotOver6.UnformattedValue = "0000000000"
            Me.qmbTxsit05NotOver6.WordWrap = False
            'qmbTxsit05Over6
            '
            Me.qmbTxsit05Over6.AutoCompleteCustomSource = False
            Me.qmbTxsit05Over6.AutoCompleteMode = False
            Me.qmbTxsit05Over6.AutoCompleteSource = False
            Me.qmbTxsit05Over6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05Over6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05Over6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05Over6.ChangeBackColorOnFocus = True
            Me.qmbTxsit05Over6.CharacterCasing = False
            Me.qmbTxsit05Over6.DisplayCommas = True
            Me.qmbTxsit05Over6.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05Over6.Editable = False
            Me.qmbTxsit05Over6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05Over6.FormattedValue = "0"
            Me.qmbTxsit05Over6.GridReturnUnformatted = False
            Me.qmbTxsit05Over6.HideSelection = False
            Me.qmbTxsit05Over6.Lines = False
            Me.qmbTxsit05Over6.Location = New System.Drawing.Point(12, 284)
            Me.qmbTxsit05Over6.MaxAmount = OVER_NOTOVER_MAX
            Me.qmbTxsit05Over6.MaxLength = 7
            Me.qmbTxsit05Over6.MinAmount = 0R
            Me.qmbTxsit05Over6.MoneyPrecision = 0
            Me.qmbTxsit05Over6.Name = "qmbTxsit05Over6"
            Me.qmbTxsit05Over6.ReadOnly = True
            Me.qmbTxsit05Over6.ScrollBars = False
            Me.qmbTxsit05Over6.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05Over6.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05Over6.StripTabsFromClipboardText = True
            Me.qmbTxsit05Over6.TabIndex = 50
            Me.qmbTxsit05Over6.TabStop = False
            Me.qmbTxsit05Over6.Text = "0"
            Me.qmbTxsit05Over6.UnformattedValue = "0000000000"
            Me.qmbTxsit05Over6.WordWrap = False
            'qmbTxsit05TaxBase5
            '
            Me.qmbTxsit05TaxBase5.AutoCompleteCustomSource = False
            Me.qmbTxsit05TaxBase5.AutoCompleteMode = False
            Me.qmbTxsit05TaxBase5.AutoCompleteSource = False
            Me.qmbTxsit05TaxBase5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05TaxBase5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05TaxBase5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05TaxBase5.ChangeBackColorOnFocus = True
            Me.qmbTxsit05TaxBase5.CharacterCasing = False
            Me.qmbTxsit05TaxBase5.DisplayCommas = True
            Me.qmbTxsit05TaxBase5.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05TaxBase5.Editable = True
            Me.qmbTxsit05TaxBase5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05TaxBase5.FormattedValue = "0.00"
            Me.qmbTxsit05TaxBase5.GridReturnUnformatted = False
            Me.qmbTxsit05TaxBase5.HideSelection = False
            Me.qmbTxsit05TaxBase5.Lines = False
            Me.qmbTxsit05TaxBase5.Location = New System.Drawing.Point(401, 258)
            Me.qmbTxsit05TaxBase5.MaxLength = 10
            Me.qmbTxsit05TaxBase5.MinAmount = 0R
            Me.qmbTxsit05TaxBase5.Name = "qmbTxsit05TaxBase5"
            Me.qmbTxsit05TaxBase5.ScrollBars = False
            Me.qmbTxsit05TaxBase5.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05TaxBase5.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05TaxBase5.StripTabsFromClipboardText = True
            Me.qmbTxsit05TaxBase5.TabIndex = 49
            Me.qmbTxsit05TaxBase5.Text = "0.00"
            Me.qmbTxsit05TaxBase5.UnformattedValue = "0000000000"
            Me.qmbTxsit05TaxBase5.WordWrap = False
            'qmbTxsit05NotOver5
            '
            Me.qmbTxsit05NotOver5.AutoCompleteCustomSource = False
            Me.qmbTxsit05NotOver5.AutoCompleteMode = False
            Me.qmbTxsit05NotOver5.AutoCompleteSource = False
            Me.qmbTxsit05NotOver5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05NotOver5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05NotOver5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05NotOver5.ChangeBackColorOnFocus = True
            Me.qmbTxsit05NotOver5.CharacterCasing = False
            Me.qmbTxsit05NotOver5.DisplayCommas = True
            Me.qmbTxsit05NotOver5.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05NotOver5.Editable = True
            Me.qmbTxsit05NotOver5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05NotOver5.FormattedValue = "0"
            Me.qmbTxsit05NotOver5.GridReturnUnformatted = False
            Me.qmbTxsit05NotOver5.HideSelection = False
            Me.qmbTxsit05NotOver5.Lines = False
            Me.qmbTxsit05NotOver5.Location = New System.Drawing.Point(100, 258)
            Me.qmbTxsit05NotOver5.MaxAmount = OVER_NOTOVER_MAX
            Me.qmbTxsit05NotOver5.MaxLength = 7
            Me.qmbTxsit05NotOver5.MinAmount = 0R
            Me.qmbTxsit05NotOver5.MoneyPrecision = 0
            Me.qmbTxsit05NotOver5.Name = "qmbTxsit05NotOver5"
            Me.qmbTxsit05NotOver5.ScrollBars = False
            Me.qmbTxsit05NotOver5.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05NotOver5.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05NotOver5.StripTabsFromClipboardText = True
            Me.qmbTxsit05NotOver5.TabIndex = 44
            Me.qmbTxsit05NotOver5.Text = "0"
            Me.qmbTxsit05NotOver5.UnformattedValue = "0000000000"
            Me.qmbTxsit05NotOver5.WordWrap = False
            'qmbTxsit05Over5
            '
            Me.qmbTxsit05Over5.AutoCompleteCustomSource = False
            Me.qmbTxsit05Over5.AutoCompleteMode = False
            Me.qmbTxsit05Over5.AutoCompleteSource = False
            Me.qmbTxsit05Over5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05Over5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05Over5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05Over5.ChangeBackColorOnFocus = True
            Me.qmbTxsit05Over5.CharacterCasing = False
            Me.qmbTxsit05Over5.DisplayCommas = True
            Me.qmbTxsit05Over5.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05Over5.Editable = False
            Me.qmbTxsit05Over5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05Over5.FormattedValue = "0"
            Me.qmbTxsit05Over5.GridReturnUnformatted = False
            Me.qmbTxsit05Over5.HideSelection = False
            Me.qmbTxsit05Over5.Lines = False
            Me.qmbTxsit05Over5.Location = New System.Drawing.Point(12, 258)
            Me.qmbTxsit05Over5.MaxAmount = OVER_NOTOVER_MAX
            Me.qmbTxsit05Over5.MaxLength = 7
            Me.qmbTxsit05Over5.MinAmount = 0R
            Me.qmbTxsit05Over5.MoneyPrecision = 0
            Me.qmbTxsit05Over5.Name = "qmbTxsit05Over5"
            Me.qmbTxsit05Over5.ReadOnly = True
            Me.qmbTxsit05Over5.ScrollBars = False
            Me.qmbTxsit05Over5.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05Over5.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05Over5.StripTabsFromClipboardText = True
            Me.qmbTxsit05Over5.TabIndex = 43
            Me.qmbTxsit05Over5.TabStop = False
            Me.qmbTxsit05Over5.Text = "0"
            Me.qmbTxsit05Over5.UnformattedValue = "0000000000"
            Me.qmbTxsit05Over5.WordWrap = False
            'qmbTxsit05TaxBase4
            '
            Me.qmbTxsit05TaxBase4.AutoCompleteCustomSource = False
            Me.qmbTxsit05TaxBase4.AutoCompleteMode = False
            Me.qmbTxsit05TaxBase4.AutoCompleteSource = False
            Me.qmbTxsit05TaxBase4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05TaxBase4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05TaxBase4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05TaxBase4.ChangeBackColorOnFocus = True
            Me.qmbTxsit05TaxBase4.CharacterCasing = False
            Me.qmbTxsit05TaxBase4.DisplayCommas = True
            Me.qmbTxsit05TaxBase4.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05TaxBase4.Editable = True
            Me.qmbTxsit05TaxBase4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05TaxBase4.FormattedValue = "0.00"
            Me.qmbTxsit05TaxBase4.GridReturnUnformatted = False
            Me.qmbTxsit05TaxBase4.HideSelection = False
            Me.qmbTxsit05TaxBase4.Lines = False
            Me.qmbTxsit05TaxBase4.Location = New System.Drawing.Point(401, 232)
            Me.qmbTxsit05TaxBase4.MaxLength = 10
            Me.qmbTxsit05TaxBase4.MinAmount = 0R
            Me.qmbTxsit05TaxBase4.Name = "qmbTxsit05TaxBase4"
            Me.qmbTxsit05TaxBase4.ScrollBars = False
            Me.qmbTxsit05TaxBase4.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05TaxBase4.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05TaxBase4.StripTabsFromClipboardText = True
            Me.qmbTxsit05TaxBase4.TabIndex = 42
            Me.qmbTxsit05TaxBase4.Text = "0.00"
            Me.qmbTxsit05TaxBase4.UnformattedValue = "0000000000"
            Me.qmbTxsit05TaxBase4.WordWrap = False
            'qmbTxsit05NotOver4
            '
            Me.qmbTxsit05NotOver4.AutoCompleteCustomSource = False
            Me.qmbTxsit05NotOver4.AutoCompleteMode = False
            Me.qmbTxsit05NotOver4.AutoCompleteSource = False
            Me.qmbTxsit05NotOver4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05NotOver4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05NotOver4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05NotOver4.ChangeBackColorOnFocus = True
            Me.qmbTxsit05NotOver4.CharacterCasing = False
            Me.qmbTxsit05NotOver4.DisplayCommas = True
            Me.qmbTxsit05NotOver4.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05NotOver4.Editable = True
            Me.qmbTxsit05NotOver4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05NotOver4.FormattedValue = "0"
            Me.qmbTxsit05NotOver4.GridReturnUnformatted = False
            Me.qmbTxsit05NotOver4.HideSelection = False
            Me.qmbTxsit05NotOver4.Lines = False
            Me.qmbTxsit05NotOver4.Location = New System.Drawing.Point(100, 232)
            Me.qmbTxsit05NotOver4.MaxAmount = OVER_NOTOVER_MAX
            Me.qmbTxsit05NotOver4.MaxLength = 7
            Me.qmbTxsit05NotOver4.MinAmount = 0R
            Me.qmbTxsit05NotOver4.MoneyPrecision = 0
            Me.qmbTxsit05NotOver4.Name = "qmbTxsit05NotOver4"
            Me.qmbTxsit05NotOver4.ScrollBars = False
            Me.qmbTxsit05NotOver4.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05NotOver4.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05NotOver4.StripTabsFromClipboardText = True
            Me.qmbTxsit05NotOver4.TabIndex = 37
            Me.qmbTxsit05NotOver4.Text = "0"
            Me.qmbTxsit05NotOver4.UnformattedValue = "0000000000"
            Me.qmbTxsit05NotOver4.WordWrap = False
            'qmbTxsit05Over4
            '
            Me.qmbTxsit05Over4.AutoCompleteCustomSource = False
            Me.qmbTxsit05Over4.AutoCompleteMode = False
            Me.qmbTxsit05Over4.AutoCompleteSource = False
            Me.qmbTxsit05Over4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05Over4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05Over4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05Over4.ChangeBackColorOnFocus = True
            Me.qmbTxsit05Over4.CharacterCasing = False
            Me.qmbTxsit05Over4.DisplayCommas = True
            Me.qmbTxsit05Over4.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05Over4.Editable = False
            Me.qmbTxsit05Over4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05Over4.FormattedValue = "0"
            Me.qmbTxsit05Over4.GridReturnUnformatted = False
            Me.qmbTxsit05Over4.HideSelection = False
            Me.qmbTxsit05Over4.Lines = False
            Me.qmbTxsit05Over4.Location = New System.Drawing.Point(12, 232)
            Me.qmbTxsit05Over4.MaxAmount = OVER_NOTOVER_MAX
            Me.qmbTxsit05Over4.MaxLength = 7
            Me.qmbTxsit05Over4.MinAmount = 0R
            Me.qmbTxsit05Over4.MoneyPrecision = 0
            Me.qmbTxsit05Over4.Name = "qmbTxsit05Over4"
            Me.qmbTxsit05Over4.ReadOnly = True
            Me.qmbTxsit05Over4.ScrollBars = False
            Me.qmbTxsit05Over4.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05Over4.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05Over4.StripTabsFromClipboardText = True
            Me.qmbTxsit05Over4.TabIndex = 36
            Me.qmbTxsit05Over4.TabStop = False
            Me.qmbTxsit05Over4.Text = "0"
            Me.qmbTxsit05Over4.UnformattedValue = "0000000000"
            Me.qmbTxsit05Over4.WordWrap = False
            'qmbTxsit05TaxBase3
            '
            Me.qmbTxsit05TaxBase3.AutoCompleteCustomSource = False
            Me.qmbTxsit05TaxBase3.AutoCompleteMode = False
            Me.qmbTxsit05TaxBase3.AutoCompleteSource = False
            Me.qmbTxsit05TaxBase3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05TaxBase3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05TaxBase3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05TaxBase3.ChangeBackColorOnFocus = True
            Me.qmbTxsit05TaxBase3.CharacterCasing = False
            Me.qmbTxsit05TaxBase3.DisplayCommas = True
            Me.qmbTxsit05TaxBase3.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05TaxBase3.Editable = True
            Me.qmbTxsit05TaxBase3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.qmbTxsit05TaxBase3.FormattedValue = "0.00"
            Me.qmbTxsit05TaxBase3.GridReturnUnformatted = False
            Me.qmbTxsit05TaxBase3.HideSelection = False
            Me.qmbTxsit05TaxBase3.Lines = False
            Me.qmbTxsit05TaxBase3.Location = New System.Drawing.Point(401, 206)
            Me.qmbTxsit05TaxBase3.MaxLength = 10
            Me.qmbTxsit05TaxBase3.MinAmount = 0R
            Me.qmbTxsit05TaxBase3.Name = "qmbTxsit05TaxBase3"
            Me.qmbTxsit05TaxBase3.ScrollBars = False
            Me.qmbTxsit05TaxBase3.Size = New System.Drawing.Size(85, 20)
            Me.qmbTxsit05TaxBase3.StripTabsAndNewlinesFromClipboardText = False
            Me.qmbTxsit05TaxBase3.StripTabsFromClipboardText = True
            Me.qmbTxsit05TaxBase3.TabIndex = 35
            Me.qmbTxsit05TaxBase3.Text = "0.00"
            Me.qmbTxsit05TaxBase3.UnformattedValue = "0000000000"
            Me.qmbTxsit05TaxBase3.WordWrap = False
            'qmbTxsit05NotOver3
            '
            Me.qmbTxsit05NotOver3.AutoCompleteCustomSource = False
            Me.qmbTxsit05NotOver3.AutoCompleteMode = False
            Me.qmbTxsit05NotOver3.AutoCompleteSource = False
            Me.qmbTxsit05NotOver3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05NotOver3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.qmbTxsit05NotOver3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
            Me.qmbTxsit05NotOver3.ChangeBackColorOnFocus = True
            Me.qmbTxsit05NotOver3.CharacterCasing = False
            Me.qmbTxsit05NotOver3.DisplayCommas = True
            Me.qmbTxsit05NotOver3.DisplayZeroWhenEmpty = True
            Me.qmbTxsit05NotOver3.Editable = True
        End Sub

End Class
