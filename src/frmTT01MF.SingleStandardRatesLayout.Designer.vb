#Region " Imports "
Imports TELTANOR.SharedClasses
Imports TELTANOR.SharedClasses.cQSSTT
Imports TELTANOR.SharedDatabase
Imports System.Windows.Controls
Imports System.Windows.Forms.VisualStyles
Imports System.Windows.Media
Imports System.Windows.Media.Animation
#End Region

Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile


#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart9()
        Me.qmb20WCOver3.Location = New System.Drawing.Point(23, 180)
        Me.qmb20WCOver3.MaxAmount = 999999.0R
        Me.qmb20WCOver3.MaxLength = 7
        Me.qmb20WCOver3.MinAmount = 0R
        Me.qmb20WCOver3.MoneyPrecision = 0
        Me.qmb20WCOver3.Name = "qmb20WCOver3"
        Me.qmb20WCOver3.ReadOnly = True
        Me.qmb20WCOver3.ScrollBars = False
        Me.qmb20WCOver3.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCOver3.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCOver3.StripTabsFromClipboardText = True
        Me.qmb20WCOver3.TabIndex = 8
        Me.qmb20WCOver3.TabStop = False
        Me.qmb20WCOver3.Text = "0"
        Me.qmb20WCOver3.UnformattedValue = "0000000000"
        Me.qmb20WCOver3.WordWrap = False
        '
        'qmb20WCTaxBase2
        '
        Me.qmb20WCTaxBase2.AutoCompleteCustomSource = False
        Me.qmb20WCTaxBase2.AutoCompleteMode = False
        Me.qmb20WCTaxBase2.AutoCompleteSource = False
        Me.qmb20WCTaxBase2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCTaxBase2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCTaxBase2.ChangeBackColorOnFocus = True
        Me.qmb20WCTaxBase2.CharacterCasing = False
        Me.qmb20WCTaxBase2.DisplayCommas = True
        Me.qmb20WCTaxBase2.DisplayZeroWhenEmpty = True
        Me.qmb20WCTaxBase2.Editable = True
        Me.qmb20WCTaxBase2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCTaxBase2.FormattedValue = "0.00"
        Me.qmb20WCTaxBase2.GridReturnUnformatted = False
        Me.qmb20WCTaxBase2.HideSelection = False
        Me.qmb20WCTaxBase2.Lines = False
        Me.qmb20WCTaxBase2.Location = New System.Drawing.Point(217, 154)
        Me.qmb20WCTaxBase2.MaxLength = 10
        Me.qmb20WCTaxBase2.MinAmount = 0R
        Me.qmb20WCTaxBase2.Name = "qmb20WCTaxBase2"
        Me.qmb20WCTaxBase2.ScrollBars = False
        Me.qmb20WCTaxBase2.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCTaxBase2.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCTaxBase2.StripTabsFromClipboardText = True
        Me.qmb20WCTaxBase2.TabIndex = 6
        Me.qmb20WCTaxBase2.Text = "0.00"
        Me.qmb20WCTaxBase2.UnformattedValue = "0000000000"
        Me.qmb20WCTaxBase2.WordWrap = False
        '
        'qmb20WCNotOver2
        '
        Me.qmb20WCNotOver2.AutoCompleteCustomSource = False
        Me.qmb20WCNotOver2.AutoCompleteMode = False
        Me.qmb20WCNotOver2.AutoCompleteSource = False
        Me.qmb20WCNotOver2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCNotOver2.ChangeBackColorOnFocus = True
        Me.qmb20WCNotOver2.CharacterCasing = False
        Me.qmb20WCNotOver2.DisplayCommas = True
        Me.qmb20WCNotOver2.DisplayZeroWhenEmpty = True
        Me.qmb20WCNotOver2.Editable = True
        Me.qmb20WCNotOver2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCNotOver2.FormattedValue = "0"
        Me.qmb20WCNotOver2.GridReturnUnformatted = False
        Me.qmb20WCNotOver2.HideSelection = False
        Me.qmb20WCNotOver2.Lines = False
        Me.qmb20WCNotOver2.Location = New System.Drawing.Point(117, 154)
        Me.qmb20WCNotOver2.MaxAmount = 999999.0R
        Me.qmb20WCNotOver2.MaxLength = 7
        Me.qmb20WCNotOver2.MinAmount = 0R
        Me.qmb20WCNotOver2.MoneyPrecision = 0
        Me.qmb20WCNotOver2.Name = "qmb20WCNotOver2"
        Me.qmb20WCNotOver2.ScrollBars = False
        Me.qmb20WCNotOver2.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCNotOver2.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCNotOver2.StripTabsFromClipboardText = True
        Me.qmb20WCNotOver2.TabIndex = 5
        Me.qmb20WCNotOver2.Text = "0"
        Me.qmb20WCNotOver2.UnformattedValue = "0000000000"
        Me.qmb20WCNotOver2.WordWrap = False
        '
        'qmb20WCOver2
        '
        Me.qmb20WCOver2.AutoCompleteCustomSource = False
        Me.qmb20WCOver2.AutoCompleteMode = False
        Me.qmb20WCOver2.AutoCompleteSource = False
        Me.qmb20WCOver2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCOver2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver2.ChangeBackColorOnFocus = True
        Me.qmb20WCOver2.CharacterCasing = False
        Me.qmb20WCOver2.DisplayCommas = True
        Me.qmb20WCOver2.DisplayZeroWhenEmpty = True
        Me.qmb20WCOver2.Editable = False
        Me.qmb20WCOver2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCOver2.FormattedValue = "0"
        Me.qmb20WCOver2.GridReturnUnformatted = False
        Me.qmb20WCOver2.HideSelection = False
        Me.qmb20WCOver2.Lines = False
        Me.qmb20WCOver2.Location = New System.Drawing.Point(23, 154)
        Me.qmb20WCOver2.MaxAmount = 999999.0R
        Me.qmb20WCOver2.MaxLength = 7
        Me.qmb20WCOver2.MinAmount = 0R
        Me.qmb20WCOver2.MoneyPrecision = 0
        Me.qmb20WCOver2.Name = "qmb20WCOver2"
        Me.qmb20WCOver2.ReadOnly = True
        Me.qmb20WCOver2.ScrollBars = False
        Me.qmb20WCOver2.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCOver2.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCOver2.StripTabsFromClipboardText = True
        Me.qmb20WCOver2.TabIndex = 4
        Me.qmb20WCOver2.TabStop = False
        Me.qmb20WCOver2.Text = "0"
        Me.qmb20WCOver2.UnformattedValue = "0000000000"
        Me.qmb20WCOver2.WordWrap = False
        '
        'qmb20WCNotOver1
        '
        Me.qmb20WCNotOver1.AutoCompleteCustomSource = False
        Me.qmb20WCNotOver1.AutoCompleteMode = False
        Me.qmb20WCNotOver1.AutoCompleteSource = False
        Me.qmb20WCNotOver1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCNotOver1.ChangeBackColorOnFocus = True
        Me.qmb20WCNotOver1.CharacterCasing = False
        Me.qmb20WCNotOver1.DisplayCommas = True
        Me.qmb20WCNotOver1.DisplayZeroWhenEmpty = True
        Me.qmb20WCNotOver1.Editable = True
        Me.qmb20WCNotOver1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCNotOver1.FormattedValue = "0"
        Me.qmb20WCNotOver1.GridReturnUnformatted = False
        Me.qmb20WCNotOver1.HideSelection = False
        Me.qmb20WCNotOver1.Lines = False
        Me.qmb20WCNotOver1.Location = New System.Drawing.Point(117, 128)
        Me.qmb20WCNotOver1.MaxAmount = 999999.0R
        Me.qmb20WCNotOver1.MaxLength = 7
        Me.qmb20WCNotOver1.MinAmount = 0R
        Me.qmb20WCNotOver1.MoneyPrecision = 0
        Me.qmb20WCNotOver1.Name = "qmb20WCNotOver1"
        Me.qmb20WCNotOver1.ScrollBars = False
        Me.qmb20WCNotOver1.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCNotOver1.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCNotOver1.StripTabsFromClipboardText = True
        Me.qmb20WCNotOver1.TabIndex = 2
        Me.qmb20WCNotOver1.Text = "0"
        Me.qmb20WCNotOver1.UnformattedValue = "0000000000"
        Me.qmb20WCNotOver1.WordWrap = False
        '
        'qmb20WCOver1
        '
        Me.qmb20WCOver1.AutoCompleteCustomSource = False
        Me.qmb20WCOver1.AutoCompleteMode = False
        Me.qmb20WCOver1.AutoCompleteSource = False
        Me.qmb20WCOver1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCOver1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCOver1.ChangeBackColorOnFocus = True
        Me.qmb20WCOver1.CharacterCasing = False
        Me.qmb20WCOver1.DisplayCommas = True
        Me.qmb20WCOver1.DisplayZeroWhenEmpty = True
        Me.qmb20WCOver1.Editable = False
        Me.qmb20WCOver1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCOver1.FormattedValue = "0"
        Me.qmb20WCOver1.GridReturnUnformatted = False
        Me.qmb20WCOver1.HideSelection = False
        Me.qmb20WCOver1.Lines = False
        Me.qmb20WCOver1.Location = New System.Drawing.Point(23, 128)
        Me.qmb20WCOver1.MaxAmount = 999999.0R
        Me.qmb20WCOver1.MaxLength = 7
        Me.qmb20WCOver1.MinAmount = 0R
        Me.qmb20WCOver1.MoneyPrecision = 0
        Me.qmb20WCOver1.Name = "qmb20WCOver1"
        Me.qmb20WCOver1.ReadOnly = True
        Me.qmb20WCOver1.ScrollBars = False
        Me.qmb20WCOver1.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCOver1.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCOver1.StripTabsFromClipboardText = True
        Me.qmb20WCOver1.TabIndex = 1
        Me.qmb20WCOver1.TabStop = False
        Me.qmb20WCOver1.Text = "0"
        Me.qmb20WCOver1.UnformattedValue = "0000000000"
        Me.qmb20WCOver1.WordWrap = False
        '
        'qmb20WCNotOver0
        '
        Me.qmb20WCNotOver0.AutoCompleteCustomSource = False
        Me.qmb20WCNotOver0.AutoCompleteMode = False
        Me.qmb20WCNotOver0.AutoCompleteSource = False
        Me.qmb20WCNotOver0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver0.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WCNotOver0.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WCNotOver0.ChangeBackColorOnFocus = True
        Me.qmb20WCNotOver0.CharacterCasing = False
        Me.qmb20WCNotOver0.DisplayCommas = True
        Me.qmb20WCNotOver0.DisplayZeroWhenEmpty = True
        Me.qmb20WCNotOver0.Editable = True
        Me.qmb20WCNotOver0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmb20WCNotOver0.FormattedValue = "0"
        Me.qmb20WCNotOver0.GridReturnUnformatted = False
        Me.qmb20WCNotOver0.HideSelection = False
        Me.qmb20WCNotOver0.Lines = False
        Me.qmb20WCNotOver0.Location = New System.Drawing.Point(117, 78)
        Me.qmb20WCNotOver0.MaxAmount = 999999.0R
        Me.qmb20WCNotOver0.MaxLength = 7
        Me.qmb20WCNotOver0.MinAmount = 0R
        Me.qmb20WCNotOver0.MoneyPrecision = 0
        Me.qmb20WCNotOver0.Name = "qmb20WCNotOver0"
        Me.qmb20WCNotOver0.ScrollBars = False
        Me.qmb20WCNotOver0.Size = New System.Drawing.Size(85, 20)
        Me.qmb20WCNotOver0.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WCNotOver0.StripTabsFromClipboardText = True
        Me.qmb20WCNotOver0.TabIndex = 0
        Me.qmb20WCNotOver0.Text = "0"
        Me.qmb20WCNotOver0.UnformattedValue = "0000000000"
        Me.qmb20WCNotOver0.WordWrap = False
        '
        'TeltanorLabel327
        '
        Me.TeltanorLabel327.AutoSize = True
        Me.TeltanorLabel327.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel327.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel327.BorderWidth = 1.3!
        Me.TeltanorLabel327.Location = New System.Drawing.Point(23, 55)
        Me.TeltanorLabel327.Name = "TeltanorLabel327"
        Me.TeltanorLabel327.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel327.Size = New System.Drawing.Size(41, 13)
        Me.TeltanorLabel327.TabIndex = 71
        Me.TeltanorLabel327.Text = "Wages"
        Me.TeltanorLabel327.WillDrawBorder = True
        '
        'TeltanorLabel328
        '
        Me.TeltanorLabel328.AutoSize = True
        Me.TeltanorLabel328.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel328.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel328.BorderWidth = 1.3!
        Me.TeltanorLabel328.Location = New System.Drawing.Point(23, 26)
        Me.TeltanorLabel328.Name = "TeltanorLabel328"
        Me.TeltanorLabel328.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel328.Size = New System.Drawing.Size(96, 13)
        Me.TeltanorLabel328.TabIndex = 70
        Me.TeltanorLabel328.Text = "(a) SINGLE person"
        Me.TeltanorLabel328.WillDrawBorder = True
        '
        'WitholdSingleOld
        '
        Me.WitholdSingleOld.Controls.Add(Me.ql20WSOver9)
        Me.WitholdSingleOld.Controls.Add(Me.ql20WSOver8)
        Me.WitholdSingleOld.Controls.Add(Me.ql20WSOver7)
        Me.WitholdSingleOld.Controls.Add(Me.ql20WSOver6)
        Me.WitholdSingleOld.Controls.Add(Me.ql20WSOver5)
        Me.WitholdSingleOld.Controls.Add(Me.ql20WSOver4)
        Me.WitholdSingleOld.Controls.Add(Me.ql20WSOver3)
        Me.WitholdSingleOld.Controls.Add(Me.ql20WSOver1)
        Me.WitholdSingleOld.Controls.Add(Me.ql20WSOver2)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel167)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel169)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxPct9)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxPct8)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxPct7)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxPct6)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel170)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxPct5)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel171)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxPct4)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel172)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxPct3)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel173)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxPct1)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxPct2)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel174)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel175)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel176)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel177)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel178)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel179)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel180)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel181)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel182)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel183)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel184)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel185)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel186)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel187)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel188)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel189)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel190)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxBase9)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSNotOver9)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSOver9)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxBase8)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSNotOver8)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSOver8)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxBase7)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSNotOver7)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSOver7)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxBase6)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSNotOver6)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSOver6)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxBase5)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSNotOver5)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSOver5)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxBase4)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSNotOver4)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSOver4)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxBase3)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSNotOver3)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSOver3)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSTaxBase2)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSNotOver2)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSOver2)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSNotOver1)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSOver1)
        Me.WitholdSingleOld.Controls.Add(Me.qmb20WSNotOver0)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel191)
        Me.WitholdSingleOld.Controls.Add(Me.TeltanorLabel192)
        Me.WitholdSingleOld.Dock = System.Windows.Forms.DockStyle.Left
        Me.WitholdSingleOld.Location = New System.Drawing.Point(3, 3)
        Me.WitholdSingleOld.Name = "WitholdSingleOld"
        Me.WitholdSingleOld.Size = New System.Drawing.Size(520, 410)
        Me.WitholdSingleOld.TabIndex = 48
        Me.WitholdSingleOld.TabStop = False
        Me.WitholdSingleOld.Text = "Standard Withholding Rate Schedules"
        '
        'ql20WSOver9
        '
        Me.ql20WSOver9.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver9.BorderWidth = 1.3!
        Me.ql20WSOver9.Location = New System.Drawing.Point(410, 339)
        Me.ql20WSOver9.Name = "ql20WSOver9"
        Me.ql20WSOver9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver9.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver9.TabIndex = 69
        Me.ql20WSOver9.Text = "0"
        Me.ql20WSOver9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver9.WillDrawBorder = True
        '
        'ql20WSOver8
        '
        Me.ql20WSOver8.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver8.BorderWidth = 1.3!
        Me.ql20WSOver8.Location = New System.Drawing.Point(410, 313)
        Me.ql20WSOver8.Name = "ql20WSOver8"
        Me.ql20WSOver8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver8.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver8.TabIndex = 62
        Me.ql20WSOver8.Text = "0"
        Me.ql20WSOver8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver8.WillDrawBorder = True
        '
        'ql20WSOver7
        '
        Me.ql20WSOver7.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver7.BorderWidth = 1.3!
        Me.ql20WSOver7.Location = New System.Drawing.Point(410, 287)
        Me.ql20WSOver7.Name = "ql20WSOver7"
        Me.ql20WSOver7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver7.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver7.TabIndex = 55
        Me.ql20WSOver7.Text = "0"
        Me.ql20WSOver7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver7.WillDrawBorder = True
        '
        'ql20WSOver6
        '
        Me.ql20WSOver6.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver6.BorderWidth = 1.3!
        Me.ql20WSOver6.Location = New System.Drawing.Point(410, 261)
        Me.ql20WSOver6.Name = "ql20WSOver6"
        Me.ql20WSOver6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver6.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver6.TabIndex = 48
        Me.ql20WSOver6.Text = "0"
        Me.ql20WSOver6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver6.WillDrawBorder = True
        '
        'ql20WSOver5
        '
        Me.ql20WSOver5.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver5.BorderWidth = 1.3!
        Me.ql20WSOver5.Location = New System.Drawing.Point(410, 235)
        Me.ql20WSOver5.Name = "ql20WSOver5"
        Me.ql20WSOver5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver5.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver5.TabIndex = 41
        Me.ql20WSOver5.Text = "0"
        Me.ql20WSOver5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver5.WillDrawBorder = True
        '
        'ql20WSOver4
        '
        Me.ql20WSOver4.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver4.BorderWidth = 1.3!
        Me.ql20WSOver4.Location = New System.Drawing.Point(410, 209)
        Me.ql20WSOver4.Name = "ql20WSOver4"
        Me.ql20WSOver4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver4.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver4.TabIndex = 34
        Me.ql20WSOver4.Text = "0"
        Me.ql20WSOver4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver4.WillDrawBorder = True
        '
        'ql20WSOver3
        '
        Me.ql20WSOver3.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver3.BorderWidth = 1.3!
        Me.ql20WSOver3.Location = New System.Drawing.Point(410, 183)
        Me.ql20WSOver3.Name = "ql20WSOver3"
        Me.ql20WSOver3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver3.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver3.TabIndex = 27
        Me.ql20WSOver3.Text = "0"
        Me.ql20WSOver3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver3.WillDrawBorder = True
        '
        'ql20WSOver1
        '
        Me.ql20WSOver1.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver1.BorderWidth = 1.3!
        Me.ql20WSOver1.Location = New System.Drawing.Point(410, 131)
        Me.ql20WSOver1.Name = "ql20WSOver1"
        Me.ql20WSOver1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver1.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver1.TabIndex = 13
        Me.ql20WSOver1.Text = "0"
        Me.ql20WSOver1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver1.WillDrawBorder = True
        '
        'ql20WSOver2
        '
        Me.ql20WSOver2.BorderColor = System.Drawing.Color.Blue
        Me.ql20WSOver2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.ql20WSOver2.BorderWidth = 1.3!
        Me.ql20WSOver2.Location = New System.Drawing.Point(410, 157)
        Me.ql20WSOver2.Name = "ql20WSOver2"
        Me.ql20WSOver2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.ql20WSOver2.Size = New System.Drawing.Size(75, 13)
        Me.ql20WSOver2.TabIndex = 20
        Me.ql20WSOver2.Text = "0"
        Me.ql20WSOver2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ql20WSOver2.WillDrawBorder = True
        '
        'TeltanorLabel167
        '
        Me.TeltanorLabel167.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel167.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel167.BorderWidth = 1.3!
        Me.TeltanorLabel167.Location = New System.Drawing.Point(216, 81)
        Me.TeltanorLabel167.Name = "TeltanorLabel167"
        Me.TeltanorLabel167.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel167.Size = New System.Drawing.Size(75, 13)
        Me.TeltanorLabel167.TabIndex = 5
        Me.TeltanorLabel167.Text = "$0"
        Me.TeltanorLabel167.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel167.WillDrawBorder = True
        '
        'TeltanorLabel169
        '
        Me.TeltanorLabel169.AutoSize = True
        Me.TeltanorLabel169.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel169.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel169.BorderWidth = 1.3!
        Me.TeltanorLabel169.Location = New System.Drawing.Point(206, 55)
        Me.TeltanorLabel169.Name = "TeltanorLabel169"
        Me.TeltanorLabel169.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel169.Size = New System.Drawing.Size(197, 13)
        Me.TeltanorLabel169.TabIndex = 2
        Me.TeltanorLabel169.Text = "The amount of income tax to withhold is:"
        Me.TeltanorLabel169.WillDrawBorder = True
        '
        'qmb20WSTaxPct9
        '
        Me.qmb20WSTaxPct9.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct9.AutoCompleteMode = False
        Me.qmb20WSTaxPct9.AutoCompleteSource = False
        Me.qmb20WSTaxPct9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct9.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct9.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct9.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct9.CharacterCasing = False
        Me.qmb20WSTaxPct9.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct9.Editable = True
        Me.qmb20WSTaxPct9.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct9.FormattedValue = "56.78"
        Me.qmb20WSTaxPct9.GridReturnUnformatted = False
        Me.qmb20WSTaxPct9.HideSelection = False
        Me.qmb20WSTaxPct9.Lines = False
        Me.qmb20WSTaxPct9.Location = New System.Drawing.Point(330, 336)
        Me.qmb20WSTaxPct9.MaxAmount = 99.99R
        Me.qmb20WSTaxPct9.MaxLength = 5
        Me.qmb20WSTaxPct9.MinAmount = 0R
        Me.qmb20WSTaxPct9.Name = "qmb20WSTaxPct9"
        Me.qmb20WSTaxPct9.ScrollBars = False
        Me.qmb20WSTaxPct9.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct9.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct9.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct9.TabIndex = 35
        Me.qmb20WSTaxPct9.Text = "56.78"
        Me.qmb20WSTaxPct9.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct9.WordWrap = False
        '
        'qmb20WSTaxPct8
        '
        Me.qmb20WSTaxPct8.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct8.AutoCompleteMode = False
        Me.qmb20WSTaxPct8.AutoCompleteSource = False
        Me.qmb20WSTaxPct8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct8.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct8.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct8.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct8.CharacterCasing = False
        Me.qmb20WSTaxPct8.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct8.Editable = True
        Me.qmb20WSTaxPct8.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct8.FormattedValue = "56.78"
        Me.qmb20WSTaxPct8.GridReturnUnformatted = False
        Me.qmb20WSTaxPct8.HideSelection = False
        Me.qmb20WSTaxPct8.Lines = False
        Me.qmb20WSTaxPct8.Location = New System.Drawing.Point(330, 310)
        Me.qmb20WSTaxPct8.MaxAmount = 99.99R
        Me.qmb20WSTaxPct8.MaxLength = 5
        Me.qmb20WSTaxPct8.MinAmount = 0R
        Me.qmb20WSTaxPct8.Name = "qmb20WSTaxPct8"
        Me.qmb20WSTaxPct8.ScrollBars = False
        Me.qmb20WSTaxPct8.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct8.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct8.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct8.TabIndex = 31
        Me.qmb20WSTaxPct8.Text = "56.78"
        Me.qmb20WSTaxPct8.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct8.WordWrap = False
        '
        'qmb20WSTaxPct7
        '
        Me.qmb20WSTaxPct7.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct7.AutoCompleteMode = False
        Me.qmb20WSTaxPct7.AutoCompleteSource = False
        Me.qmb20WSTaxPct7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct7.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct7.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct7.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct7.CharacterCasing = False
        Me.qmb20WSTaxPct7.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct7.Editable = True
        Me.qmb20WSTaxPct7.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct7.FormattedValue = "56.78"
        Me.qmb20WSTaxPct7.GridReturnUnformatted = False
        Me.qmb20WSTaxPct7.HideSelection = False
        Me.qmb20WSTaxPct7.Lines = False
        Me.qmb20WSTaxPct7.Location = New System.Drawing.Point(330, 284)
        Me.qmb20WSTaxPct7.MaxAmount = 99.99R
        Me.qmb20WSTaxPct7.MaxLength = 5
        Me.qmb20WSTaxPct7.MinAmount = 0R
        Me.qmb20WSTaxPct7.Name = "qmb20WSTaxPct7"
        Me.qmb20WSTaxPct7.ScrollBars = False
        Me.qmb20WSTaxPct7.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct7.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct7.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct7.TabIndex = 27
        Me.qmb20WSTaxPct7.Text = "56.78"
        Me.qmb20WSTaxPct7.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct7.WordWrap = False
        '
        'qmb20WSTaxPct6
        '
        Me.qmb20WSTaxPct6.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct6.AutoCompleteMode = False
        Me.qmb20WSTaxPct6.AutoCompleteSource = False
        Me.qmb20WSTaxPct6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct6.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct6.CharacterCasing = False
        Me.qmb20WSTaxPct6.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct6.Editable = True
        Me.qmb20WSTaxPct6.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct6.FormattedValue = "56.78"
        Me.qmb20WSTaxPct6.GridReturnUnformatted = False
        Me.qmb20WSTaxPct6.HideSelection = False
        Me.qmb20WSTaxPct6.Lines = False
        Me.qmb20WSTaxPct6.Location = New System.Drawing.Point(330, 258)
        Me.qmb20WSTaxPct6.MaxAmount = 99.99R
        Me.qmb20WSTaxPct6.MaxLength = 5
        Me.qmb20WSTaxPct6.MinAmount = 0R
        Me.qmb20WSTaxPct6.Name = "qmb20WSTaxPct6"
        Me.qmb20WSTaxPct6.ScrollBars = False
        Me.qmb20WSTaxPct6.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct6.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct6.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct6.TabIndex = 23
        Me.qmb20WSTaxPct6.Text = "56.78"
        Me.qmb20WSTaxPct6.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct6.WordWrap = False
        '
        'TeltanorLabel170
        '
        Me.TeltanorLabel170.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel170.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel170.BorderWidth = 1.3!
        Me.TeltanorLabel170.Location = New System.Drawing.Point(385, 339)
        Me.TeltanorLabel170.Name = "TeltanorLabel170"
        Me.TeltanorLabel170.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel170.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel170.TabIndex = 68
        Me.TeltanorLabel170.Text = "%"
        Me.TeltanorLabel170.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel170.WillDrawBorder = True
        '
        'qmb20WSTaxPct5
        '
        Me.qmb20WSTaxPct5.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct5.AutoCompleteMode = False
        Me.qmb20WSTaxPct5.AutoCompleteSource = False
        Me.qmb20WSTaxPct5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct5.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct5.CharacterCasing = False
        Me.qmb20WSTaxPct5.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct5.Editable = True
        Me.qmb20WSTaxPct5.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct5.FormattedValue = "56.78"
        Me.qmb20WSTaxPct5.GridReturnUnformatted = False
        Me.qmb20WSTaxPct5.HideSelection = False
        Me.qmb20WSTaxPct5.Lines = False
        Me.qmb20WSTaxPct5.Location = New System.Drawing.Point(330, 232)
        Me.qmb20WSTaxPct5.MaxAmount = 99.99R
        Me.qmb20WSTaxPct5.MaxLength = 5
        Me.qmb20WSTaxPct5.MinAmount = 0R
        Me.qmb20WSTaxPct5.Name = "qmb20WSTaxPct5"
        Me.qmb20WSTaxPct5.ScrollBars = False
        Me.qmb20WSTaxPct5.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct5.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct5.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct5.TabIndex = 19
        Me.qmb20WSTaxPct5.Text = "56.78"
        Me.qmb20WSTaxPct5.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct5.WordWrap = False
        '
        'TeltanorLabel171
        '
        Me.TeltanorLabel171.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel171.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel171.BorderWidth = 1.3!
        Me.TeltanorLabel171.Location = New System.Drawing.Point(385, 313)
        Me.TeltanorLabel171.Name = "TeltanorLabel171"
        Me.TeltanorLabel171.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel171.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel171.TabIndex = 61
        Me.TeltanorLabel171.Text = "%"
        Me.TeltanorLabel171.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel171.WillDrawBorder = True
        '
        'qmb20WSTaxPct4
        '
        Me.qmb20WSTaxPct4.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct4.AutoCompleteMode = False
        Me.qmb20WSTaxPct4.AutoCompleteSource = False
        Me.qmb20WSTaxPct4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct4.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct4.CharacterCasing = False
        Me.qmb20WSTaxPct4.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct4.Editable = True
        Me.qmb20WSTaxPct4.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct4.FormattedValue = "56.78"
        Me.qmb20WSTaxPct4.GridReturnUnformatted = False
        Me.qmb20WSTaxPct4.HideSelection = False
        Me.qmb20WSTaxPct4.Lines = False
        Me.qmb20WSTaxPct4.Location = New System.Drawing.Point(330, 206)
        Me.qmb20WSTaxPct4.MaxAmount = 99.99R
        Me.qmb20WSTaxPct4.MaxLength = 5
        Me.qmb20WSTaxPct4.MinAmount = 0R
        Me.qmb20WSTaxPct4.Name = "qmb20WSTaxPct4"
        Me.qmb20WSTaxPct4.ScrollBars = False
        Me.qmb20WSTaxPct4.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct4.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct4.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct4.TabIndex = 15
        Me.qmb20WSTaxPct4.Text = "56.78"
        Me.qmb20WSTaxPct4.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct4.WordWrap = False
        '
        'TeltanorLabel172
        '
        Me.TeltanorLabel172.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel172.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel172.BorderWidth = 1.3!
        Me.TeltanorLabel172.Location = New System.Drawing.Point(385, 287)
        Me.TeltanorLabel172.Name = "TeltanorLabel172"
        Me.TeltanorLabel172.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel172.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel172.TabIndex = 54
        Me.TeltanorLabel172.Text = "%"
        Me.TeltanorLabel172.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel172.WillDrawBorder = True
        '
        'qmb20WSTaxPct3
        '
        Me.qmb20WSTaxPct3.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct3.AutoCompleteMode = False
        Me.qmb20WSTaxPct3.AutoCompleteSource = False
        Me.qmb20WSTaxPct3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct3.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct3.CharacterCasing = False
        Me.qmb20WSTaxPct3.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct3.Editable = True
        Me.qmb20WSTaxPct3.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct3.FormattedValue = "56.78"
        Me.qmb20WSTaxPct3.GridReturnUnformatted = False
        Me.qmb20WSTaxPct3.HideSelection = False
        Me.qmb20WSTaxPct3.Lines = False
        Me.qmb20WSTaxPct3.Location = New System.Drawing.Point(330, 180)
        Me.qmb20WSTaxPct3.MaxAmount = 99.99R
        Me.qmb20WSTaxPct3.MaxLength = 5
        Me.qmb20WSTaxPct3.MinAmount = 0R
        Me.qmb20WSTaxPct3.Name = "qmb20WSTaxPct3"
        Me.qmb20WSTaxPct3.ScrollBars = False
        Me.qmb20WSTaxPct3.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct3.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct3.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct3.TabIndex = 11
        Me.qmb20WSTaxPct3.Text = "56.78"
        Me.qmb20WSTaxPct3.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct3.WordWrap = False
        '
        'TeltanorLabel173
        '
        Me.TeltanorLabel173.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel173.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel173.BorderWidth = 1.3!
        Me.TeltanorLabel173.Location = New System.Drawing.Point(385, 261)
        Me.TeltanorLabel173.Name = "TeltanorLabel173"
        Me.TeltanorLabel173.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel173.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel173.TabIndex = 47
        Me.TeltanorLabel173.Text = "%"
        Me.TeltanorLabel173.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel173.WillDrawBorder = True
        '
        'qmb20WSTaxPct1
        '
        Me.qmb20WSTaxPct1.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct1.AutoCompleteMode = False
        Me.qmb20WSTaxPct1.AutoCompleteSource = False
        Me.qmb20WSTaxPct1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct1.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct1.CharacterCasing = False
        Me.qmb20WSTaxPct1.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct1.Editable = True
        Me.qmb20WSTaxPct1.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct1.FormattedValue = "56.78"
        Me.qmb20WSTaxPct1.GridReturnUnformatted = False
        Me.qmb20WSTaxPct1.HideSelection = False
        Me.qmb20WSTaxPct1.Lines = False
        Me.qmb20WSTaxPct1.Location = New System.Drawing.Point(330, 128)
        Me.qmb20WSTaxPct1.MaxAmount = 99.99R
        Me.qmb20WSTaxPct1.MaxLength = 5
        Me.qmb20WSTaxPct1.MinAmount = 0R
        Me.qmb20WSTaxPct1.Name = "qmb20WSTaxPct1"
        Me.qmb20WSTaxPct1.ScrollBars = False
        Me.qmb20WSTaxPct1.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct1.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct1.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct1.TabIndex = 3
        Me.qmb20WSTaxPct1.Text = "56.78"
        Me.qmb20WSTaxPct1.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct1.WordWrap = False
        '
        'qmb20WSTaxPct2
        '
        Me.qmb20WSTaxPct2.AutoCompleteCustomSource = False
        Me.qmb20WSTaxPct2.AutoCompleteMode = False
        Me.qmb20WSTaxPct2.AutoCompleteSource = False
        Me.qmb20WSTaxPct2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmb20WSTaxPct2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmb20WSTaxPct2.ChangeBackColorOnFocus = True
        Me.qmb20WSTaxPct2.CharacterCasing = False
        Me.qmb20WSTaxPct2.DisplayZeroWhenEmpty = True
        Me.qmb20WSTaxPct2.Editable = True
        Me.qmb20WSTaxPct2.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmb20WSTaxPct2.FormattedValue = "56.78"
        Me.qmb20WSTaxPct2.GridReturnUnformatted = False
        Me.qmb20WSTaxPct2.HideSelection = False
        Me.qmb20WSTaxPct2.Lines = False
        Me.qmb20WSTaxPct2.Location = New System.Drawing.Point(330, 154)
        Me.qmb20WSTaxPct2.MaxAmount = 99.99R
        Me.qmb20WSTaxPct2.MaxLength = 5
        Me.qmb20WSTaxPct2.MinAmount = 0R
        Me.qmb20WSTaxPct2.Name = "qmb20WSTaxPct2"
        Me.qmb20WSTaxPct2.ScrollBars = False
        Me.qmb20WSTaxPct2.Size = New System.Drawing.Size(56, 20)
        Me.qmb20WSTaxPct2.StripTabsAndNewlinesFromClipboardText = False
        Me.qmb20WSTaxPct2.StripTabsFromClipboardText = True
        Me.qmb20WSTaxPct2.TabIndex = 7
        Me.qmb20WSTaxPct2.Text = "56.78"
        Me.qmb20WSTaxPct2.UnformattedValue = "0000005678"
        Me.qmb20WSTaxPct2.WordWrap = False
        '
        'TeltanorLabel174
        '
        Me.TeltanorLabel174.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel174.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel174.BorderWidth = 1.3!
        Me.TeltanorLabel174.Location = New System.Drawing.Point(385, 235)
        Me.TeltanorLabel174.Name = "TeltanorLabel174"
        Me.TeltanorLabel174.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel174.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel174.TabIndex = 40
        Me.TeltanorLabel174.Text = "%"
        Me.TeltanorLabel174.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel174.WillDrawBorder = True
        '
        'TeltanorLabel175
        '
        Me.TeltanorLabel175.AutoSize = True
        Me.TeltanorLabel175.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel175.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel175.BorderWidth = 1.3!
        Me.TeltanorLabel175.Location = New System.Drawing.Point(406, 111)
        Me.TeltanorLabel175.Name = "TeltanorLabel175"
        Me.TeltanorLabel175.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel175.Size = New System.Drawing.Size(79, 13)
        Me.TeltanorLabel175.TabIndex = 8
        Me.TeltanorLabel175.Text = "of excess over-"
        Me.TeltanorLabel175.WillDrawBorder = True
        '
        'TeltanorLabel176
        '
        Me.TeltanorLabel176.AutoSize = True
        Me.TeltanorLabel176.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel176.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel176.BorderWidth = 1.3!
        Me.TeltanorLabel176.Location = New System.Drawing.Point(106, 111)
        Me.TeltanorLabel176.Name = "TeltanorLabel176"
        Me.TeltanorLabel176.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel176.Size = New System.Drawing.Size(68, 13)
        Me.TeltanorLabel176.TabIndex = 7
        Me.TeltanorLabel176.Text = "But not over-"
        Me.TeltanorLabel176.WillDrawBorder = True
        '
        'TeltanorLabel177
        '
        Me.TeltanorLabel177.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel177.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel177.BorderWidth = 1.3!
        Me.TeltanorLabel177.Location = New System.Drawing.Point(385, 209)
        Me.TeltanorLabel177.Name = "TeltanorLabel177"
        Me.TeltanorLabel177.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel177.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel177.TabIndex = 33
        Me.TeltanorLabel177.Text = "%"
        Me.TeltanorLabel177.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel177.WillDrawBorder = True
        '
        'TeltanorLabel178
        '
        Me.TeltanorLabel178.AutoSize = True
        Me.TeltanorLabel178.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel178.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel178.BorderWidth = 1.3!
        Me.TeltanorLabel178.Location = New System.Drawing.Point(12, 111)
        Me.TeltanorLabel178.Name = "TeltanorLabel178"
        Me.TeltanorLabel178.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel178.Size = New System.Drawing.Size(33, 13)
        Me.TeltanorLabel178.TabIndex = 6
        Me.TeltanorLabel178.Text = "Over-"
        Me.TeltanorLabel178.WillDrawBorder = True
        '
        'TeltanorLabel179
        '
        Me.TeltanorLabel179.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel179.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel179.BorderWidth = 1.3!
        Me.TeltanorLabel179.Location = New System.Drawing.Point(385, 183)
        Me.TeltanorLabel179.Name = "TeltanorLabel179"
        Me.TeltanorLabel179.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel179.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel179.TabIndex = 26
        Me.TeltanorLabel179.Text = "%"
        Me.TeltanorLabel179.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel179.WillDrawBorder = True
        '
        'TeltanorLabel180
        '
        Me.TeltanorLabel180.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel180.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel180.BorderWidth = 1.3!
        Me.TeltanorLabel180.Location = New System.Drawing.Point(385, 131)
        Me.TeltanorLabel180.Name = "TeltanorLabel180"
        Me.TeltanorLabel180.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel180.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel180.TabIndex = 12
        Me.TeltanorLabel180.Text = "%"
    End Sub

#End Region

End Class
