Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart13()
        Me.qmb20WCOver11.GridReturnUnformatted = False
        Me.qmb20WCOver11.HideSelection = False
        Me.qmb20WCOver11.Lines = False
        Me.qmb20WCOver11.Location = New System.Drawing.Point(23, 128)
        Me.qmb20WCOver11.MaxAmount = 999999
        Me.qmb20WCOver11.MaxLength = 7
        Me.qmb20WCOver11.MinAmount = 0
        Me.qmb20WCOver11.MoneyPrecision = 0
        Me.qmb20WCOver11.Name = "qmb20WCOver11"
        Me.qmb20WCOver11.ReadOnly = True
        Me.qmb20WCOver11.ScrollBars = False
        Me.qmb20WCOver11.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCOver11.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCOver11.StripTabsFromClipboardText = True
        Me.qmb20WCOver11.TabIndex = 1
        Me.qmb20WCOver11.TabStop = False
        Me.qmb20WCOver11.Text = "0"
        Me.qmb20WCOver11.UnformattedValue = "0000000000"
        Me.qmb20WCOver11.WordWrap = False
        '
        'qmb20WCNotOver10
        '
        Me.qmb20WCNotOver10.AutoCompleteCustomSource = False
        Me.qmb20WCNotOver10.AutoCompleteMode = False
        Me.qmb20WCNotOver10.AutoCompleteSource = False
        Me.qmb20WCNotOver10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver10.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver10.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCNotOver10.ChangeBackColorOnFocus = True
        Me.qmb20WCNotOver10.CharacterCasing = False
        Me.qmb20WCNotOver10.DisplayCommas = True
        Me.qmb20WCNotOver10.DisplayZeroWhenEmpty = True
        Me.qmb20WCNotOver10.Editable = True
        Me.qmb20WCNotOver10.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCNotOver10.FormattedValue = "0"
        Me.qmb20WCNotOver10.GridReturnUnformatted = False
        Me.qmb20WCNotOver10.HideSelection = False
        Me.qmb20WCNotOver10.Lines = False
        Me.qmb20WCNotOver10.Location = New System.Drawing.Point(117, 78)
        Me.qmb20WCNotOver10.MaxAmount = 999999
        Me.qmb20WCNotOver10.MaxLength = 7
        Me.qmb20WCNotOver10.MinAmount = 0
        Me.qmb20WCNotOver10.MoneyPrecision = 0
        Me.qmb20WCNotOver10.Name = "qmb20WCNotOver10"
        Me.qmb20WCNotOver10.ScrollBars = False
        Me.qmb20WCNotOver10.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCNotOver10.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCNotOver10.StripTabsFromClipboardText = True
        Me.qmb20WCNotOver10.TabIndex = 0
        Me.qmb20WCNotOver10.Text = "0"
        Me.qmb20WCNotOver10.UnformattedValue = "0000000000"
        Me.qmb20WCNotOver10.WordWrap = False
        '
        'TeltanorLabel293
        '
        Me.TeltanorLabel293.AutoSize = True
        Me.TeltanorLabel293.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel293.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel293.BorderWidth = 1.3!
        Me.TeltanorLabel293.Location = New System.Drawing.Point(23, 55)
        Me.TeltanorLabel293.Name = "TeltanorLabel293"
        Me.TeltanorLabel293.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel293.Size = New System.Drawing.Size(41, 13)
        Me.TeltanorLabel293.TabIndex = 71
        Me.TeltanorLabel293.Text = "Wages"
        Me.TeltanorLabel293.WillDrawBorder = True
        '
        'TeltanorLabel294
        '
        Me.TeltanorLabel294.AutoSize = True
        Me.TeltanorLabel294.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel294.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel294.BorderWidth = 1.3!
        Me.TeltanorLabel294.Location = New System.Drawing.Point(23, 26)
        Me.TeltanorLabel294.Name = "TeltanorLabel294"
        Me.TeltanorLabel294.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel294.Size = New System.Drawing.Size(107, 13)
        Me.TeltanorLabel294.TabIndex = 70
        Me.TeltanorLabel294.Text = "(b) MARRIED person"
        Me.TeltanorLabel294.WillDrawBorder = True
        '
        'WitholdMarriedOld
        '
        Me.WitholdMarriedOld.Controls.Add(Me.ql20WSOver19)
        Me.WitholdMarriedOld.Controls.Add(Me.ql20WSOver18)
        Me.WitholdMarriedOld.Controls.Add(Me.ql20WSOver17)
        Me.WitholdMarriedOld.Controls.Add(Me.ql20WSOver16)
        Me.WitholdMarriedOld.Controls.Add(Me.ql20WSOver15)
        Me.WitholdMarriedOld.Controls.Add(Me.ql20WSOver14)
        Me.WitholdMarriedOld.Controls.Add(Me.ql20WSOver13)
        Me.WitholdMarriedOld.Controls.Add(Me.ql20WSOver11)
        Me.WitholdMarriedOld.Controls.Add(Me.ql20WSOver12)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel202)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel203)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxPct19)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxPct18)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxPct17)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxPct16)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel204)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxPct15)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel205)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxPct14)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel206)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxPct13)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel207)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxPct11)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxPct12)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel208)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel209)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel210)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel211)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel212)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel213)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel214)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel215)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel216)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel217)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel218)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel219)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel220)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel221)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel222)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel223)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel224)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxBase19)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSNotOver19)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSOver19)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxBase18)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSNotOver18)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSOver18)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxBase17)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSNotOver17)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSOver17)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxBase16)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSNotOver16)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSOver16)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxBase15)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSNotOver15)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSOver15)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxBase14)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSNotOver14)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSOver14)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxBase13)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSNotOver13)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSOver13)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSTaxBase12)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSNotOver12)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSOver12)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSNotOver11)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSOver11)
        Me.WitholdMarriedOld.Controls.Add(Me.qmb20WSNotOver10)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel225)
        Me.WitholdMarriedOld.Controls.Add(Me.TeltanorLabel226)
        Me.WitholdMarriedOld.Dock = System.Windows.Forms.DockStyle.Left
        Me.WitholdMarriedOld.Location = New System.Drawing.Point(3, 3)
        Me.WitholdMarriedOld.Name = "WitholdMarriedOld"
        Me.WitholdMarriedOld.Size = New System.Drawing.Size(520, 410)
        Me.WitholdMarriedOld.TabIndex = 49
        Me.WitholdMarriedOld.TabStop = False
        Me.WitholdMarriedOld.Text = "Standard Withholding Rate Schedules"
        '
        'ql20WSOver19
        '
        Me.ql20WSOver19.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver19.BorderWidth = 1.3!
        Me.ql20WSOver19.Location = New System.Drawing.Point(410, 339)
        Me.ql20WSOver19.Name = "ql20WSOver19"
        Me.ql20WSOver19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver19.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver19.TabIndex = 69
        Me.ql20WSOver19.Text = "0"
        Me.ql20WSOver19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver19.WillDrawBorder = True
        '
        'ql20WSOver18
        '
        Me.ql20WSOver18.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver18.BorderWidth = 1.3!
        Me.ql20WSOver18.Location = New System.Drawing.Point(410, 313)
        Me.ql20WSOver18.Name = "ql20WSOver18"
        Me.ql20WSOver18.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver18.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver18.TabIndex = 62
        Me.ql20WSOver18.Text = "0"
        Me.ql20WSOver18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver18.WillDrawBorder = True
        '
        'ql20WSOver17
        '
        Me.ql20WSOver17.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver17.BorderWidth = 1.3!
        Me.ql20WSOver17.Location = New System.Drawing.Point(410, 287)
        Me.ql20WSOver17.Name = "ql20WSOver17"
        Me.ql20WSOver17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver17.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver17.TabIndex = 55
        Me.ql20WSOver17.Text = "0"
        Me.ql20WSOver17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver17.WillDrawBorder = True
        '
        'ql20WSOver16
        '
        Me.ql20WSOver16.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver16.BorderWidth = 1.3!
        Me.ql20WSOver16.Location = New System.Drawing.Point(410, 261)
        Me.ql20WSOver16.Name = "ql20WSOver16"
        Me.ql20WSOver16.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver16.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver16.TabIndex = 48
        Me.ql20WSOver16.Text = "0"
        Me.ql20WSOver16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver16.WillDrawBorder = True
        '
        'ql20WSOver15
        '
        Me.ql20WSOver15.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver15.BorderWidth = 1.3!
        Me.ql20WSOver15.Location = New System.Drawing.Point(410, 235)
        Me.ql20WSOver15.Name = "ql20WSOver15"
        Me.ql20WSOver15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver15.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver15.TabIndex = 41
        Me.ql20WSOver15.Text = "0"
        Me.ql20WSOver15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver15.WillDrawBorder = True
        '
        'ql20WSOver14
        '
        Me.ql20WSOver14.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver14.BorderWidth = 1.3!
        Me.ql20WSOver14.Location = New System.Drawing.Point(410, 209)
        Me.ql20WSOver14.Name = "ql20WSOver14"
        Me.ql20WSOver14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver14.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver14.TabIndex = 34
        Me.ql20WSOver14.Text = "0"
        Me.ql20WSOver14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver14.WillDrawBorder = True
        '
        'ql20WSOver13
        '
        Me.ql20WSOver13.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver13.BorderWidth = 1.3!
        Me.ql20WSOver13.Location = New System.Drawing.Point(410, 183)
        Me.ql20WSOver13.Name = "ql20WSOver13"
        Me.ql20WSOver13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver13.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver13.TabIndex = 27
        Me.ql20WSOver13.Text = "0"
        Me.ql20WSOver13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver13.WillDrawBorder = True
        '
        'ql20WSOver11
        '
        Me.ql20WSOver11.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver11.BorderWidth = 1.3!
        Me.ql20WSOver11.Location = New System.Drawing.Point(410, 131)
        Me.ql20WSOver11.Name = "ql20WSOver11"
        Me.ql20WSOver11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver11.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver11.TabIndex = 13
        Me.ql20WSOver11.Text = "0"
        Me.ql20WSOver11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver11.WillDrawBorder = True
        '
        'ql20WSOver12
        '
        Me.ql20WSOver12.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver12.BorderWidth = 1.3!
        Me.ql20WSOver12.Location = New System.Drawing.Point(410, 157)
        Me.ql20WSOver12.Name = "ql20WSOver12"
        Me.ql20WSOver12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver12.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver12.TabIndex = 20
        Me.ql20WSOver12.Text = "0"
        Me.ql20WSOver12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver12.WillDrawBorder = True
        '
        'TeltanorLabel202
        '
        Me.TeltanorLabel202.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel202.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel202.BorderWidth = 1.3!
        Me.TeltanorLabel202.Location = New System.Drawing.Point(216, 81)
        Me.TeltanorLabel202.Name = "TeltanorLabel202"
        Me.TeltanorLabel202.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel202.Size = New System.Drawing.Size(75, 13)
        Me.TeltanorLabel202.TabIndex = 5
        Me.TeltanorLabel202.Text = "$0"
        Me.TeltanorLabel202.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel202.WillDrawBorder = True
        '
        'TeltanorLabel203
        '
        Me.TeltanorLabel203.AutoSize = True
        Me.TeltanorLabel203.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel203.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel203.BorderWidth = 1.3!
        Me.TeltanorLabel203.Location = New System.Drawing.Point(206, 55)
        Me.TeltanorLabel203.Name = "TeltanorLabel203"
        Me.TeltanorLabel203.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel203.Size = New System.Drawing.Size(197, 13)
        Me.TeltanorLabel203.TabIndex = 2
        Me.TeltanorLabel203.Text = "The amount of income tax to withhold is:"
        Me.TeltanorLabel203.WillDrawBorder = True
        '
        'qmb20WSTaxPct19
        '
        Me.qmb20WSTaxPct19.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct19.AutoCompleteMode = False
        Me.qmb20WSTaxPct19.AutoCompleteSource = False
        Me.qmb20WSTaxPct19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct19.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct19.CharacterCasing = False
        Me.qmb20WSTaxPct19.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct19.Editable = True
        Me.qmb20WSTaxPct19.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct19.FormattedValue = "56.78"
        Me.qmb20WSTaxPct19.GridReturnUnformatted = False
        Me.qmb20WSTaxPct19.HideSelection = False
        Me.qmb20WSTaxPct19.Lines = False
        Me.qmb20WSTaxPct19.Location = New System.Drawing.Point(330, 336)
        Me.qmb20WSTaxPct19.MaxAmount = 99.99R
        Me.qmb20WSTaxPct19.MaxLength = 5
        Me.qmb20WSTaxPct19.MinAmount = 0
        Me.qmb20WSTaxPct19.Name = "qmb20WSTaxPct19"
        Me.qmb20WSTaxPct19.ScrollBars = False
        Me.qmb20WSTaxPct19.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct19.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct19.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct19.TabIndex = 35
        Me.qmb20WSTaxPct19.Text = "56.78"
        Me.qmb20WSTaxPct19.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct19.WordWrap = False
        '
        'qmb20WSTaxPct18
        '
        Me.qmb20WSTaxPct18.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct18.AutoCompleteMode = False
        Me.qmb20WSTaxPct18.AutoCompleteSource = False
        Me.qmb20WSTaxPct18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct18.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct18.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct18.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct18.CharacterCasing = False
        Me.qmb20WSTaxPct18.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct18.Editable = True
        Me.qmb20WSTaxPct18.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct18.FormattedValue = "56.78"
        Me.qmb20WSTaxPct18.GridReturnUnformatted = False
        Me.qmb20WSTaxPct18.HideSelection = False
        Me.qmb20WSTaxPct18.Lines = False
        Me.qmb20WSTaxPct18.Location = New System.Drawing.Point(330, 310)
        Me.qmb20WSTaxPct18.MaxAmount = 99.99R
        Me.qmb20WSTaxPct18.MaxLength = 5
        Me.qmb20WSTaxPct18.MinAmount = 0
        Me.qmb20WSTaxPct18.Name = "qmb20WSTaxPct18"
        Me.qmb20WSTaxPct18.ScrollBars = False
        Me.qmb20WSTaxPct18.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct18.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct18.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct18.TabIndex = 31
        Me.qmb20WSTaxPct18.Text = "56.78"
        Me.qmb20WSTaxPct18.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct18.WordWrap = False
        '
        'qmb20WSTaxPct17
        '
        Me.qmb20WSTaxPct17.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct17.AutoCompleteMode = False
        Me.qmb20WSTaxPct17.AutoCompleteSource = False
        Me.qmb20WSTaxPct17.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct17.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct17.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct17.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct17.CharacterCasing = False
        Me.qmb20WSTaxPct17.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct17.Editable = True
        Me.qmb20WSTaxPct17.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct17.FormattedValue = "56.78"
        Me.qmb20WSTaxPct17.GridReturnUnformatted = False
        Me.qmb20WSTaxPct17.HideSelection = False
        Me.qmb20WSTaxPct17.Lines = False
        Me.qmb20WSTaxPct17.Location = New System.Drawing.Point(330, 284)
        Me.qmb20WSTaxPct17.MaxAmount = 99.99R
        Me.qmb20WSTaxPct17.MaxLength = 5
        Me.qmb20WSTaxPct17.MinAmount = 0
        Me.qmb20WSTaxPct17.Name = "qmb20WSTaxPct17"
        Me.qmb20WSTaxPct17.ScrollBars = False
        Me.qmb20WSTaxPct17.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct17.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct17.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct17.TabIndex = 27
        Me.qmb20WSTaxPct17.Text = "56.78"
        Me.qmb20WSTaxPct17.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct17.WordWrap = False
        '
        'qmb20WSTaxPct16
        '
        Me.qmb20WSTaxPct16.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct16.AutoCompleteMode = False
        Me.qmb20WSTaxPct16.AutoCompleteSource = False
        Me.qmb20WSTaxPct16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct16.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct16.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct16.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct16.CharacterCasing = False
        Me.qmb20WSTaxPct16.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct16.Editable = True
        Me.qmb20WSTaxPct16.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct16.FormattedValue = "56.78"
        Me.qmb20WSTaxPct16.GridReturnUnformatted = False
        Me.qmb20WSTaxPct16.HideSelection = False
        Me.qmb20WSTaxPct16.Lines = False
        Me.qmb20WSTaxPct16.Location = New System.Drawing.Point(330, 258)
        Me.qmb20WSTaxPct16.MaxAmount = 99.99R
        Me.qmb20WSTaxPct16.MaxLength = 5
        Me.qmb20WSTaxPct16.MinAmount = 0
        Me.qmb20WSTaxPct16.Name = "qmb20WSTaxPct16"
        Me.qmb20WSTaxPct16.ScrollBars = False
        Me.qmb20WSTaxPct16.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct16.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct16.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct16.TabIndex = 23
        Me.qmb20WSTaxPct16.Text = "56.78"
        Me.qmb20WSTaxPct16.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct16.WordWrap = False
        '
        'TeltanorLabel204
        '
        Me.TeltanorLabel204.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel204.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel204.BorderWidth = 1.3!
        Me.TeltanorLabel204.Location = New System.Drawing.Point(385, 339)
        Me.TeltanorLabel204.Name = "TeltanorLabel204"
        Me.TeltanorLabel204.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel204.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel204.TabIndex = 35
        Me.TeltanorLabel204.Text = "%"
        Me.TeltanorLabel204.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel204.WillDrawBorder = True
        '
        'qmb20WSTaxPct15
        '
        Me.qmb20WSTaxPct15.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct15.AutoCompleteMode = False
        Me.qmb20WSTaxPct15.AutoCompleteSource = False
        Me.qmb20WSTaxPct15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct15.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct15.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct15.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct15.CharacterCasing = False
        Me.qmb20WSTaxPct15.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct15.Editable = True
        Me.qmb20WSTaxPct15.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct15.FormattedValue = "56.78"
        Me.qmb20WSTaxPct15.GridReturnUnformatted = False
        Me.qmb20WSTaxPct15.HideSelection = False
        Me.qmb20WSTaxPct15.Lines = False
        Me.qmb20WSTaxPct15.Location = New System.Drawing.Point(330, 232)
        Me.qmb20WSTaxPct15.MaxAmount = 99.99R
        Me.qmb20WSTaxPct15.MaxLength = 5
        Me.qmb20WSTaxPct15.MinAmount = 0
        Me.qmb20WSTaxPct15.Name = "qmb20WSTaxPct15"
        Me.qmb20WSTaxPct15.ScrollBars = False
        Me.qmb20WSTaxPct15.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct15.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct15.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct15.TabIndex = 19
        Me.qmb20WSTaxPct15.Text = "56.78"
        Me.qmb20WSTaxPct15.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct15.WordWrap = False
        '
        'TeltanorLabel205
        '
        Me.TeltanorLabel205.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel205.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel205.BorderWidth = 1.3!
        Me.TeltanorLabel205.Location = New System.Drawing.Point(385, 313)
        Me.TeltanorLabel205.Name = "TeltanorLabel205"
        Me.TeltanorLabel205.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel205.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel205.TabIndex = 31
        Me.TeltanorLabel205.Text = "%"
        Me.TeltanorLabel205.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel205.WillDrawBorder = True
        '
        'qmb20WSTaxPct14
        '
        Me.qmb20WSTaxPct14.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct14.AutoCompleteMode = False
        Me.qmb20WSTaxPct14.AutoCompleteSource = False
        Me.qmb20WSTaxPct14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct14.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct14.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct14.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct14.CharacterCasing = False
        Me.qmb20WSTaxPct14.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct14.Editable = True
        Me.qmb20WSTaxPct14.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct14.FormattedValue = "56.78"
        Me.qmb20WSTaxPct14.GridReturnUnformatted = False
        Me.qmb20WSTaxPct14.HideSelection = False
        Me.qmb20WSTaxPct14.Lines = False
        Me.qmb20WSTaxPct14.Location = New System.Drawing.Point(330, 206)
        Me.qmb20WSTaxPct14.MaxAmount = 99.99R
        Me.qmb20WSTaxPct14.MaxLength = 5
        Me.qmb20WSTaxPct14.MinAmount = 0
        Me.qmb20WSTaxPct14.Name = "qmb20WSTaxPct14"
        Me.qmb20WSTaxPct14.ScrollBars = False
        Me.qmb20WSTaxPct14.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct14.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct14.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct14.TabIndex = 15
        Me.qmb20WSTaxPct14.Text = "56.78"
        Me.qmb20WSTaxPct14.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct14.WordWrap = False
        '
        'TeltanorLabel206
        '
        Me.TeltanorLabel206.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel206.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel206.BorderWidth = 1.3!
        Me.TeltanorLabel206.Location = New System.Drawing.Point(385, 287)
        Me.TeltanorLabel206.Name = "TeltanorLabel206"
        Me.TeltanorLabel206.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel206.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel206.TabIndex = 27
        Me.TeltanorLabel206.Text = "%"
        Me.TeltanorLabel206.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel206.WillDrawBorder = True
        '
        'qmb20WSTaxPct13
        '
        Me.qmb20WSTaxPct13.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct13.AutoCompleteMode = False
        Me.qmb20WSTaxPct13.AutoCompleteSource = False
        Me.qmb20WSTaxPct13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct13.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct13.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct13.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct13.CharacterCasing = False
        Me.qmb20WSTaxPct13.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct13.Editable = True
        Me.qmb20WSTaxPct13.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct13.FormattedValue = "56.78"
        Me.qmb20WSTaxPct13.GridReturnUnformatted = False
        Me.qmb20WSTaxPct13.HideSelection = False
        Me.qmb20WSTaxPct13.Lines = False
        Me.qmb20WSTaxPct13.Location = New System.Drawing.Point(330, 180)
        Me.qmb20WSTaxPct13.MaxAmount = 99.99R
        Me.qmb20WSTaxPct13.MaxLength = 5
        Me.qmb20WSTaxPct13.MinAmount = 0
        Me.qmb20WSTaxPct13.Name = "qmb20WSTaxPct13"
        Me.qmb20WSTaxPct13.ScrollBars = False
        Me.qmb20WSTaxPct13.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct13.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct13.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct13.TabIndex = 11
        Me.qmb20WSTaxPct13.Text = "56.78"
        Me.qmb20WSTaxPct13.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct13.WordWrap = False
        '
        'TeltanorLabel207
        '
        Me.TeltanorLabel207.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel207.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel207.BorderWidth = 1.3!
        Me.TeltanorLabel207.Location = New System.Drawing.Point(385, 261)
        Me.TeltanorLabel207.Name = "TeltanorLabel207"
        Me.TeltanorLabel207.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel207.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel207.TabIndex = 23
        Me.TeltanorLabel207.Text = "%"
        Me.TeltanorLabel207.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel207.WillDrawBorder = True
        '
        'qmb20WSTaxPct11
        '
        Me.qmb20WSTaxPct11.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct11.AutoCompleteMode = False
        Me.qmb20WSTaxPct11.AutoCompleteSource = False
        Me.qmb20WSTaxPct11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct11.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct11.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct11.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct11.CharacterCasing = False
        Me.qmb20WSTaxPct11.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct11.Editable = True
        Me.qmb20WSTaxPct11.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct11.FormattedValue = "56.78"
        Me.qmb20WSTaxPct11.GridReturnUnformatted = False
        Me.qmb20WSTaxPct11.HideSelection = False
        Me.qmb20WSTaxPct11.Lines = False
        Me.qmb20WSTaxPct11.Location = New System.Drawing.Point(330, 128)
        Me.qmb20WSTaxPct11.MaxAmount = 99.99R
        Me.qmb20WSTaxPct11.MaxLength = 5
        Me.qmb20WSTaxPct11.MinAmount = 0
        Me.qmb20WSTaxPct11.Name = "qmb20WSTaxPct11"
        Me.qmb20WSTaxPct11.ScrollBars = False
        Me.qmb20WSTaxPct11.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct11.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct11.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct11.TabIndex = 3
        Me.qmb20WSTaxPct11.Text = "56.78"
        Me.qmb20WSTaxPct11.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct11.WordWrap = False
        '
        'qmb20WSTaxPct12
        '
        Me.qmb20WSTaxPct12.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct12.AutoCompleteMode = False
        Me.qmb20WSTaxPct12.AutoCompleteSource = False
        Me.qmb20WSTaxPct12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct12.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct12.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct12.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct12.CharacterCasing = False
        Me.qmb20WSTaxPct12.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct12.Editable = True
        Me.qmb20WSTaxPct12.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct12.FormattedValue = "56.78"
        Me.qmb20WSTaxPct12.GridReturnUnformatted = False
        Me.qmb20WSTaxPct12.HideSelection = False
        Me.qmb20WSTaxPct12.Lines = False
        Me.qmb20WSTaxPct12.Location = New System.Drawing.Point(330, 154)
        Me.qmb20WSTaxPct12.MaxAmount = 99.99R
        Me.qmb20WSTaxPct12.MaxLength = 5
        Me.qmb20WSTaxPct12.MinAmount = 0
        Me.qmb20WSTaxPct12.Name = "qmb20WSTaxPct12"
        Me.qmb20WSTaxPct12.ScrollBars = False
        Me.qmb20WSTaxPct12.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct12.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct12.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct12.TabIndex = 7
        Me.qmb20WSTaxPct12.Text = "56.78"
        Me.qmb20WSTaxPct12.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct12.WordWrap = False
        '
        'TeltanorLabel208
        '
        Me.TeltanorLabel208.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel208.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel208.BorderWidth = 1.3!
        Me.TeltanorLabel208.Location = New System.Drawing.Point(385, 235)
        Me.TeltanorLabel208.Name = "TeltanorLabel208"
        Me.TeltanorLabel208.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel208.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel208.TabIndex = 19
        Me.TeltanorLabel208.Text = "%"
        Me.TeltanorLabel208.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel208.WillDrawBorder = True
        '
        'TeltanorLabel209
        '
        Me.TeltanorLabel209.AutoSize = True
        Me.TeltanorLabel209.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel209.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel209.BorderWidth = 1.3!
        Me.TeltanorLabel209.Location = New System.Drawing.Point(406, 111)
        Me.TeltanorLabel209.Name = "TeltanorLabel209"
        Me.TeltanorLabel209.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel209.Size = New System.Drawing.Size(79, 13)
        Me.TeltanorLabel209.TabIndex = 8
        Me.TeltanorLabel209.Text = "of excess over-"
        Me.TeltanorLabel209.WillDrawBorder = True
        '
        'TeltanorLabel210
        '
        Me.TeltanorLabel210.AutoSize = True
        Me.TeltanorLabel210.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel210.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel210.BorderWidth = 1.3!
        Me.TeltanorLabel210.Location = New System.Drawing.Point(106, 111)
        Me.TeltanorLabel210.Name = "TeltanorLabel210"
        Me.TeltanorLabel210.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel210.Size = New System.Drawing.Size(68, 13)
        Me.TeltanorLabel210.TabIndex = 7
        Me.TeltanorLabel210.Text = "But not over-"
        Me.TeltanorLabel210.WillDrawBorder = True
        '
        'TeltanorLabel211
        '
        Me.TeltanorLabel211.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel211.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel211.BorderWidth = 1.3!
        Me.TeltanorLabel211.Location = New System.Drawing.Point(385, 209)
        Me.TeltanorLabel211.Name = "TeltanorLabel211"
        Me.TeltanorLabel211.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel211.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel211.TabIndex = 15
        Me.TeltanorLabel211.Text = "%"
        Me.TeltanorLabel211.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel211.WillDrawBorder = True
        '
        'TeltanorLabel212
        '
        Me.TeltanorLabel212.AutoSize = True
        Me.TeltanorLabel212.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel212.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel212.BorderWidth = 1.3!
        Me.TeltanorLabel212.Location = New System.Drawing.Point(12, 111)
        Me.TeltanorLabel212.Name = "TeltanorLabel212"
        Me.TeltanorLabel212.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel212.Size = New System.Drawing.Size(33, 13)
        Me.TeltanorLabel212.TabIndex = 6
        Me.TeltanorLabel212.Text = "Over-"
        Me.TeltanorLabel212.WillDrawBorder = True
        '
        'TeltanorLabel213
        '
        Me.TeltanorLabel213.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel213.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel213.BorderWidth = 1.3!
        Me.TeltanorLabel213.Location = New System.Drawing.Point(385, 183)
        Me.TeltanorLabel213.Name = "TeltanorLabel213"
        Me.TeltanorLabel213.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel213.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel213.TabIndex = 11
        Me.TeltanorLabel213.Text = "%"
        Me.TeltanorLabel213.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel213.WillDrawBorder = True
        '
        'TeltanorLabel214
        '
        Me.TeltanorLabel214.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel214.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel214.BorderWidth = 1.3!
        Me.TeltanorLabel214.Location = New System.Drawing.Point(385, 131)
        Me.TeltanorLabel214.Name = "TeltanorLabel214"
        Me.TeltanorLabel214.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel214.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel214.TabIndex = 3
        Me.TeltanorLabel214.Text = "%"
        Me.TeltanorLabel214.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel214.WillDrawBorder = True
        '
        'TeltanorLabel215
        '
        Me.TeltanorLabel215.AutoSize = True
        Me.TeltanorLabel215.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel215.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel215.BorderWidth = 1.3!
        Me.TeltanorLabel215.Location = New System.Drawing.Point(299, 339)
        Me.TeltanorLabel215.Name = "TeltanorLabel215"
        Me.TeltanorLabel215.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel215.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel215.TabIndex = 66
        Me.TeltanorLabel215.Text = "plus"
        Me.TeltanorLabel215.WillDrawBorder = True
        '
        'TeltanorLabel216
        '
        Me.TeltanorLabel216.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel216.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel216.BorderWidth = 1.3!
        Me.TeltanorLabel216.Location = New System.Drawing.Point(385, 157)
        Me.TeltanorLabel216.Name = "TeltanorLabel216"
        Me.TeltanorLabel216.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel216.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel216.TabIndex = 7
        Me.TeltanorLabel216.Text = "%"
        Me.TeltanorLabel216.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel216.WillDrawBorder = True
        '
        'TeltanorLabel217
        '
        Me.TeltanorLabel217.AutoSize = True
        Me.TeltanorLabel217.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel217.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel217.BorderWidth = 1.3!
        Me.TeltanorLabel217.Location = New System.Drawing.Point(299, 313)
        Me.TeltanorLabel217.Name = "TeltanorLabel217"
        Me.TeltanorLabel217.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel217.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel217.TabIndex = 59
        Me.TeltanorLabel217.Text = "plus"
        Me.TeltanorLabel217.WillDrawBorder = True
        '
        'TeltanorLabel218
        '
        Me.TeltanorLabel218.AutoSize = True
        Me.TeltanorLabel218.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel218.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel218.BorderWidth = 1.3!
        Me.TeltanorLabel218.Location = New System.Drawing.Point(299, 287)
        Me.TeltanorLabel218.Name = "TeltanorLabel218"
        Me.TeltanorLabel218.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel218.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel218.TabIndex = 52
        Me.TeltanorLabel218.Text = "plus"
        Me.TeltanorLabel218.WillDrawBorder = True
        '
        'TeltanorLabel219
        '
        Me.TeltanorLabel219.AutoSize = True
        Me.TeltanorLabel219.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel219.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel219.BorderWidth = 1.3!
        Me.TeltanorLabel219.Location = New System.Drawing.Point(299, 261)
        Me.TeltanorLabel219.Name = "TeltanorLabel219"
        Me.TeltanorLabel219.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel219.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel219.TabIndex = 45
        Me.TeltanorLabel219.Text = "plus"
        Me.TeltanorLabel219.WillDrawBorder = True
        '
        'TeltanorLabel220
        '
        Me.TeltanorLabel220.AutoSize = True
        Me.TeltanorLabel220.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel220.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel220.BorderWidth = 1.3!
        Me.TeltanorLabel220.Location = New System.Drawing.Point(299, 235)
        Me.TeltanorLabel220.Name = "TeltanorLabel220"
        Me.TeltanorLabel220.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel220.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel220.TabIndex = 38
        Me.TeltanorLabel220.Text = "plus"
        Me.TeltanorLabel220.WillDrawBorder = True
        '
        'TeltanorLabel221
        '
        Me.TeltanorLabel221.AutoSize = True
        Me.TeltanorLabel221.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel221.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel221.BorderWidth = 1.3!
        Me.TeltanorLabel221.Location = New System.Drawing.Point(299, 209)
        Me.TeltanorLabel221.Name = "TeltanorLabel221"
        Me.TeltanorLabel221.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel221.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel221.TabIndex = 31
        Me.TeltanorLabel221.Text = "plus"
        Me.TeltanorLabel221.WillDrawBorder = True
        '
        'TeltanorLabel222
        '
        Me.TeltanorLabel222.AutoSize = True
        Me.TeltanorLabel222.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel222.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel222.BorderWidth = 1.3!
        Me.TeltanorLabel222.Location = New System.Drawing.Point(299, 183)
        Me.TeltanorLabel222.Name = "TeltanorLabel222"
        Me.TeltanorLabel222.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel222.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel222.TabIndex = 24
        Me.TeltanorLabel222.Text = "plus"
        Me.TeltanorLabel222.WillDrawBorder = True
        '
        'TeltanorLabel223
        '
        Me.TeltanorLabel223.AutoSize = True
        Me.TeltanorLabel223.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel223.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel223.BorderWidth = 1.3!
        Me.TeltanorLabel223.Location = New System.Drawing.Point(299, 157)
        Me.TeltanorLabel223.Name = "TeltanorLabel223"
        Me.TeltanorLabel223.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel223.Size = New System.Drawing.Size(26, 13)
        Me.TeltanorLabel223.TabIndex = 17
        Me.TeltanorLabel223.Text = "plus"
        Me.TeltanorLabel223.WillDrawBorder = True
        '
        'TeltanorLabel224
        '
        Me.TeltanorLabel224.AutoSize = True
        Me.TeltanorLabel224.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel224.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel224.BorderWidth = 1.3!
        Me.TeltanorLabel224.Location = New System.Drawing.Point(12, 81)
        Me.TeltanorLabel224.Name = "TeltanorLabel224"
        Me.TeltanorLabel224.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel224.Size = New System.Drawing.Size(48, 13)
        Me.TeltanorLabel224.TabIndex = 3
        Me.TeltanorLabel224.Text = "Not over"
        Me.TeltanorLabel224.WillDrawBorder = True
        '
        'qmb20WSTaxBase19
        '
        Me.qmb20WSTaxBase19.AutoCompleteCustomSource = False
        Me.qmb20WSTaxBase19.AutoCompleteMode = False
        Me.qmb20WSTaxBase19.AutoCompleteSource = False
        Me.qmb20WSTaxBase19.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase19.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxBase19.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxBase19.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxBase19.CharacterCasing = False
        Me.qmb20WSTaxBase19.DisplayCommas = True
        Me.qmb20WSTaxBase19.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxBase19.Editable = True
        Me.qmb20WSTaxBase19.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WSTaxBase19.FormattedValue = "0.00"
        Me.qmb20WSTaxBase19.GridReturnUnformatted = False
        Me.qmb20WSTaxBase19.HideSelection = False
        Me.qmb20WSTaxBase19.Lines = False
        Me.qmb20WSTaxBase19.Location = New System.Drawing.Point(206, 336)
        Me.qmb20WSTaxBase19.MaxLength = 10
        Me.qmb20WSTaxBase19.MinAmount = 0
        Me.qmb20WSTaxBase19.Name = "qmb20WSTaxBase19"
        Me.qmb20WSTaxBase19.ScrollBars = False
        Me.qmb20WSTaxBase19.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WSTaxBase19.StripTabsAndNewlinesFromClipboardText = False
    End Sub
#End Region
End Class
