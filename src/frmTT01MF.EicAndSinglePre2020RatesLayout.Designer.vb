Partial Public Class frmTT01MF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.AutoSize = True
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(63, 66)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(19, 13)
        Me.TeltanorLabel11.TabIndex = 3
        Me.TeltanorLabel11.Text = "$0"
        Me.TeltanorLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'TeltanorLabel26
        '
        Me.TeltanorLabel26.AutoSize = True
        Me.TeltanorLabel26.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel26.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel26.BorderWidth = 1.3!
        Me.TeltanorLabel26.Location = New System.Drawing.Point(88, 178)
        Me.TeltanorLabel26.Name = "TeltanorLabel26"
        Me.TeltanorLabel26.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel26.Size = New System.Drawing.Size(68, 13)
        Me.TeltanorLabel26.TabIndex = 22
        Me.TeltanorLabel26.Text = "But not over-"
        Me.TeltanorLabel26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel26.WillDrawBorder = True
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(12, 46)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(33, 13)
        Me.TeltanorLabel9.TabIndex = 1
        Me.TeltanorLabel9.Text = "Over-"
        Me.TeltanorLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'qmbTxfit00EicBMax_Over
        '
        Me.qmbTxfit00EicBMax_Over.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicBMax_Over.AutoCompleteMode = False
        Me.qmbTxfit00EicBMax_Over.AutoCompleteSource = False
        Me.qmbTxfit00EicBMax_Over.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicBMax_Over.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicBMax_Over.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicBMax_Over.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicBMax_Over.CharacterCasing = False
        Me.qmbTxfit00EicBMax_Over.DisplayCommas = True
        Me.qmbTxfit00EicBMax_Over.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicBMax_Over.Editable = False
        Me.qmbTxfit00EicBMax_Over.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00EicBMax_Over.FormattedValue = "0"
        Me.qmbTxfit00EicBMax_Over.GridReturnUnformatted = False
        Me.qmbTxfit00EicBMax_Over.HideSelection = False
        Me.qmbTxfit00EicBMax_Over.Lines = False
        Me.qmbTxfit00EicBMax_Over.Location = New System.Drawing.Point(12, 243)
        Me.qmbTxfit00EicBMax_Over.MaxAmount = 999999.0R
        Me.qmbTxfit00EicBMax_Over.MaxLength = 7
        Me.qmbTxfit00EicBMax_Over.MinAmount = 0R
        Me.qmbTxfit00EicBMax_Over.MoneyPrecision = CType(0, Short)
        Me.qmbTxfit00EicBMax_Over.Name = "qmbTxfit00EicBMax_Over"
        Me.qmbTxfit00EicBMax_Over.ReadOnly = True
        Me.qmbTxfit00EicBMax_Over.ScrollBars = False
        Me.qmbTxfit00EicBMax_Over.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00EicBMax_Over.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicBMax_Over.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicBMax_Over.TabIndex = 31
        Me.qmbTxfit00EicBMax_Over.TabStop = False
        Me.qmbTxfit00EicBMax_Over.Text = "0"
        Me.qmbTxfit00EicBMax_Over.UnformattedValue = "0000000000"
        Me.qmbTxfit00EicBMax_Over.WordWrap = False
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(9, 26)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(282, 13)
        Me.TeltanorLabel8.TabIndex = 0
        Me.TeltanorLabel8.Text = "(a) SINGLE or MARRIED Without Spouse Filing Certificate"
        Me.TeltanorLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'TeltanorLabel25
        '
        Me.TeltanorLabel25.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel25.BorderWidth = 1.3!
        Me.TeltanorLabel25.Location = New System.Drawing.Point(239, 198)
        Me.TeltanorLabel25.Name = "TeltanorLabel25"
        Me.TeltanorLabel25.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel25.TabIndex = 26
        Me.TeltanorLabel25.Text = "%"
        Me.TeltanorLabel25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel25.WillDrawBorder = True
        '
        'qmbTxfit00EicAMax_Over
        '
        Me.qmbTxfit00EicAMax_Over.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicAMax_Over.AutoCompleteMode = False
        Me.qmbTxfit00EicAMax_Over.AutoCompleteSource = False
        Me.qmbTxfit00EicAMax_Over.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicAMax_Over.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicAMax_Over.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicAMax_Over.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicAMax_Over.CharacterCasing = False
        Me.qmbTxfit00EicAMax_Over.DisplayCommas = True
        Me.qmbTxfit00EicAMax_Over.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicAMax_Over.Editable = False
        Me.qmbTxfit00EicAMax_Over.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00EicAMax_Over.FormattedValue = "0"
        Me.qmbTxfit00EicAMax_Over.GridReturnUnformatted = False
        Me.qmbTxfit00EicAMax_Over.HideSelection = False
        Me.qmbTxfit00EicAMax_Over.Lines = False
        Me.qmbTxfit00EicAMax_Over.Location = New System.Drawing.Point(12, 111)
        Me.qmbTxfit00EicAMax_Over.MaxAmount = 999999.0R
        Me.qmbTxfit00EicAMax_Over.MaxLength = 7
        Me.qmbTxfit00EicAMax_Over.MinAmount = 0R
        Me.qmbTxfit00EicAMax_Over.MoneyPrecision = CType(0, Short)
        Me.qmbTxfit00EicAMax_Over.Name = "qmbTxfit00EicAMax_Over"
        Me.qmbTxfit00EicAMax_Over.ReadOnly = True
        Me.qmbTxfit00EicAMax_Over.ScrollBars = False
        Me.qmbTxfit00EicAMax_Over.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00EicAMax_Over.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicAMax_Over.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicAMax_Over.TabIndex = 11
        Me.qmbTxfit00EicAMax_Over.TabStop = False
        Me.qmbTxfit00EicAMax_Over.Text = "0"
        Me.qmbTxfit00EicAMax_Over.UnformattedValue = "0000000000"
        Me.qmbTxfit00EicAMax_Over.WordWrap = False
        '
        'TeltanorLabel21
        '
        Me.TeltanorLabel21.AutoSize = True
        Me.TeltanorLabel21.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel21.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel21.BorderWidth = 1.3!
        Me.TeltanorLabel21.Location = New System.Drawing.Point(12, 178)
        Me.TeltanorLabel21.Name = "TeltanorLabel21"
        Me.TeltanorLabel21.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel21.Size = New System.Drawing.Size(33, 13)
        Me.TeltanorLabel21.TabIndex = 21
        Me.TeltanorLabel21.Text = "Over-"
        Me.TeltanorLabel21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel21.WillDrawBorder = True
        '
        'qmbTxfit00EicAMaxAmt_Also
        '
        Me.qmbTxfit00EicAMaxAmt_Also.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicAMaxAmt_Also.AutoCompleteMode = False
        Me.qmbTxfit00EicAMaxAmt_Also.AutoCompleteSource = False
        Me.qmbTxfit00EicAMaxAmt_Also.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicAMaxAmt_Also.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicAMaxAmt_Also.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicAMaxAmt_Also.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicAMaxAmt_Also.CharacterCasing = False
        Me.qmbTxfit00EicAMaxAmt_Also.DisplayCommas = True
        Me.qmbTxfit00EicAMaxAmt_Also.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicAMaxAmt_Also.Editable = False
        Me.qmbTxfit00EicAMaxAmt_Also.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00EicAMaxAmt_Also.FormattedValue = "0"
        Me.qmbTxfit00EicAMaxAmt_Also.GridReturnUnformatted = False
        Me.qmbTxfit00EicAMaxAmt_Also.HideSelection = False
        Me.qmbTxfit00EicAMaxAmt_Also.Lines = False
        Me.qmbTxfit00EicAMaxAmt_Also.Location = New System.Drawing.Point(170, 111)
        Me.qmbTxfit00EicAMaxAmt_Also.MaxAmount = 999999.0R
        Me.qmbTxfit00EicAMaxAmt_Also.MaxLength = 7
        Me.qmbTxfit00EicAMaxAmt_Also.MinAmount = 0R
        Me.qmbTxfit00EicAMaxAmt_Also.MoneyPrecision = CType(0, Short)
        Me.qmbTxfit00EicAMaxAmt_Also.Name = "qmbTxfit00EicAMaxAmt_Also"
        Me.qmbTxfit00EicAMaxAmt_Also.ReadOnly = True
        Me.qmbTxfit00EicAMaxAmt_Also.ScrollBars = False
        Me.qmbTxfit00EicAMaxAmt_Also.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00EicAMaxAmt_Also.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicAMaxAmt_Also.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicAMaxAmt_Also.TabIndex = 13
        Me.qmbTxfit00EicAMaxAmt_Also.TabStop = False
        Me.qmbTxfit00EicAMaxAmt_Also.Text = "0"
        Me.qmbTxfit00EicAMaxAmt_Also.UnformattedValue = "0000000000"
        Me.qmbTxfit00EicAMaxAmt_Also.WordWrap = False
        '
        'TeltanorLabel24
        '
        Me.TeltanorLabel24.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel24.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel24.BorderWidth = 1.3!
        Me.TeltanorLabel24.Location = New System.Drawing.Point(321, 246)
        Me.TeltanorLabel24.Name = "TeltanorLabel24"
        Me.TeltanorLabel24.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel24.Size = New System.Drawing.Size(14, 13)
        Me.TeltanorLabel24.TabIndex = 36
        Me.TeltanorLabel24.Text = "%"
        Me.TeltanorLabel24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel24.WillDrawBorder = True
        '
        'qmbTxfit00EicAMaxAmt
        '
        Me.qmbTxfit00EicAMaxAmt.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicAMaxAmt.AutoCompleteMode = False
        Me.qmbTxfit00EicAMaxAmt.AutoCompleteSource = False
        Me.qmbTxfit00EicAMaxAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicAMaxAmt.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicAMaxAmt.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicAMaxAmt.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicAMaxAmt.CharacterCasing = False
        Me.qmbTxfit00EicAMaxAmt.DisplayCommas = True
        Me.qmbTxfit00EicAMaxAmt.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicAMaxAmt.Editable = True
        Me.qmbTxfit00EicAMaxAmt.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00EicAMaxAmt.FormattedValue = "0"
        Me.qmbTxfit00EicAMaxAmt.GridReturnUnformatted = False
        Me.qmbTxfit00EicAMaxAmt.HideSelection = False
        Me.qmbTxfit00EicAMaxAmt.Lines = False
        Me.qmbTxfit00EicAMaxAmt.Location = New System.Drawing.Point(170, 87)
        Me.qmbTxfit00EicAMaxAmt.MaxAmount = 999999.0R
        Me.qmbTxfit00EicAMaxAmt.MaxLength = 7
        Me.qmbTxfit00EicAMaxAmt.MinAmount = 0R
        Me.qmbTxfit00EicAMaxAmt.MoneyPrecision = CType(0, Short)
        Me.qmbTxfit00EicAMaxAmt.Name = "qmbTxfit00EicAMaxAmt"
        Me.qmbTxfit00EicAMaxAmt.ScrollBars = False
        Me.qmbTxfit00EicAMaxAmt.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00EicAMaxAmt.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicAMaxAmt.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicAMaxAmt.TabIndex = 10
        Me.qmbTxfit00EicAMaxAmt.Text = "0"
        Me.qmbTxfit00EicAMaxAmt.UnformattedValue = "0000000000"
        Me.qmbTxfit00EicAMaxAmt.WordWrap = False
        '
        'TeltanorLabel22
        '
        Me.TeltanorLabel22.AutoSize = True
        Me.TeltanorLabel22.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel22.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel22.BorderWidth = 1.3!
        Me.TeltanorLabel22.Location = New System.Drawing.Point(63, 198)
        Me.TeltanorLabel22.Name = "TeltanorLabel22"
        Me.TeltanorLabel22.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel22.Size = New System.Drawing.Size(19, 13)
        Me.TeltanorLabel22.TabIndex = 23
        Me.TeltanorLabel22.Text = "$0"
        Me.TeltanorLabel22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel22.WillDrawBorder = True
        '
        'qmbTxfit00EicAMax
        '
        Me.qmbTxfit00EicAMax.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicAMax.AutoCompleteMode = False
        Me.qmbTxfit00EicAMax.AutoCompleteSource = False
        Me.qmbTxfit00EicAMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicAMax.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicAMax.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicAMax.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicAMax.CharacterCasing = False
        Me.qmbTxfit00EicAMax.DisplayCommas = True
        Me.qmbTxfit00EicAMax.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicAMax.Editable = True
        Me.qmbTxfit00EicAMax.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00EicAMax.FormattedValue = "0"
        Me.qmbTxfit00EicAMax.GridReturnUnformatted = False
        Me.qmbTxfit00EicAMax.HideSelection = False
        Me.qmbTxfit00EicAMax.Lines = False
        Me.qmbTxfit00EicAMax.Location = New System.Drawing.Point(88, 87)
        Me.qmbTxfit00EicAMax.MaxAmount = 999999.0R
        Me.qmbTxfit00EicAMax.MaxLength = 7
        Me.qmbTxfit00EicAMax.MinAmount = 0R
        Me.qmbTxfit00EicAMax.MoneyPrecision = CType(0, Short)
        Me.qmbTxfit00EicAMax.Name = "qmbTxfit00EicAMax"
        Me.qmbTxfit00EicAMax.ScrollBars = False
        Me.qmbTxfit00EicAMax.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00EicAMax.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicAMax.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicAMax.TabIndex = 9
        Me.qmbTxfit00EicAMax.Text = "0"
        Me.qmbTxfit00EicAMax.UnformattedValue = "0000000000"
        Me.qmbTxfit00EicAMax.WordWrap = False
        '
        'TeltanorLabel23
        '
        Me.TeltanorLabel23.AutoSize = True
        Me.TeltanorLabel23.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel23.BorderWidth = 1.3!
        Me.TeltanorLabel23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TeltanorLabel23.Location = New System.Drawing.Point(89, 246)
        Me.TeltanorLabel23.Name = "TeltanorLabel23"
        Me.TeltanorLabel23.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.Size = New System.Drawing.Size(22, 13)
        Me.TeltanorLabel23.TabIndex = 32
        Me.TeltanorLabel23.Text = ". . ."
        Me.TeltanorLabel23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TeltanorLabel23.WillDrawBorder = True
        '
        'qmbTxfit00EicAMin
        '
        Me.qmbTxfit00EicAMin.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicAMin.AutoCompleteMode = False
        Me.qmbTxfit00EicAMin.AutoCompleteSource = False
        Me.qmbTxfit00EicAMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicAMin.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicAMin.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicAMin.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicAMin.CharacterCasing = False
        Me.qmbTxfit00EicAMin.DisplayCommas = True
        Me.qmbTxfit00EicAMin.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicAMin.Editable = True
        Me.qmbTxfit00EicAMin.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00EicAMin.FormattedValue = "0"
        Me.qmbTxfit00EicAMin.GridReturnUnformatted = False
        Me.qmbTxfit00EicAMin.HideSelection = False
        Me.qmbTxfit00EicAMin.Lines = False
        Me.qmbTxfit00EicAMin.Location = New System.Drawing.Point(88, 63)
        Me.qmbTxfit00EicAMin.MaxAmount = 999999.0R
        Me.qmbTxfit00EicAMin.MaxLength = 7
        Me.qmbTxfit00EicAMin.MinAmount = 0R
        Me.qmbTxfit00EicAMin.MoneyPrecision = CType(0, Short)
        Me.qmbTxfit00EicAMin.Name = "qmbTxfit00EicAMin"
        Me.qmbTxfit00EicAMin.ScrollBars = False
        Me.qmbTxfit00EicAMin.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00EicAMin.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicAMin.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicAMin.TabIndex = 4
        Me.qmbTxfit00EicAMin.Text = "0"
        Me.qmbTxfit00EicAMin.UnformattedValue = "0000000000"
        Me.qmbTxfit00EicAMin.WordWrap = False
        '
        'qmbTxfit00EicAMin_Over
        '
        Me.qmbTxfit00EicAMin_Over.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicAMin_Over.AutoCompleteMode = False
        Me.qmbTxfit00EicAMin_Over.AutoCompleteSource = False
        Me.qmbTxfit00EicAMin_Over.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicAMin_Over.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicAMin_Over.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicAMin_Over.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicAMin_Over.CharacterCasing = False
        Me.qmbTxfit00EicAMin_Over.DisplayCommas = True
        Me.qmbTxfit00EicAMin_Over.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicAMin_Over.Editable = False
        Me.qmbTxfit00EicAMin_Over.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00EicAMin_Over.FormattedValue = "0"
        Me.qmbTxfit00EicAMin_Over.GridReturnUnformatted = False
        Me.qmbTxfit00EicAMin_Over.HideSelection = False
        Me.qmbTxfit00EicAMin_Over.Lines = False
        Me.qmbTxfit00EicAMin_Over.Location = New System.Drawing.Point(12, 87)
        Me.qmbTxfit00EicAMin_Over.MaxAmount = 999999.0R
        Me.qmbTxfit00EicAMin_Over.MaxLength = 7
        Me.qmbTxfit00EicAMin_Over.MinAmount = 0R
        Me.qmbTxfit00EicAMin_Over.MoneyPrecision = CType(0, Short)
        Me.qmbTxfit00EicAMin_Over.Name = "qmbTxfit00EicAMin_Over"
        Me.qmbTxfit00EicAMin_Over.ReadOnly = True
        Me.qmbTxfit00EicAMin_Over.ScrollBars = False
        Me.qmbTxfit00EicAMin_Over.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00EicAMin_Over.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicAMin_Over.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicAMin_Over.TabIndex = 8
        Me.qmbTxfit00EicAMin_Over.TabStop = False
        Me.qmbTxfit00EicAMin_Over.Text = "0"
        Me.qmbTxfit00EicAMin_Over.UnformattedValue = "0000000000"
        Me.qmbTxfit00EicAMin_Over.WordWrap = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1061, 416)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Withholding SINGLE pre-2020 W4"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.qlTxfit00Over9)
        Me.GroupBox3.Controls.Add(Me.qlTxfit00Over8)
        Me.GroupBox3.Controls.Add(Me.qlTxfit00Over7)
        Me.GroupBox3.Controls.Add(Me.qlTxfit00Over6)
        Me.GroupBox3.Controls.Add(Me.qlTxfit00Over5)
        Me.GroupBox3.Controls.Add(Me.qlTxfit00Over4)
        Me.GroupBox3.Controls.Add(Me.qlTxfit00Over3)
        Me.GroupBox3.Controls.Add(Me.qlTxfit00Over1)
        Me.GroupBox3.Controls.Add(Me.qlTxfit00Over2)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel31)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel28)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxPct9)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxPct8)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxPct7)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxPct6)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel49)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxPct5)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel48)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxPct4)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel47)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxPct3)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel46)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxPct1)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxPct2)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel45)
        Me.GroupBox3.Controls.Add(Me.qlTxfit00Over10)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel33)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel44)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel32)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel43)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel59)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel41)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel42)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel40)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel39)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel38)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel37)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel36)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel35)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel34)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel20)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxBase9)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00NotOver9)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00Over9)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxBase8)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00NotOver8)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00Over8)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxBase7)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00NotOver7)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00Over7)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxBase6)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00NotOver6)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00Over6)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxBase5)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00NotOver5)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00Over5)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxBase4)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00NotOver4)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00Over4)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxBase3)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00NotOver3)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00Over3)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00TaxBase2)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00NotOver2)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00Over2)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00NotOver1)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00Over1)
        Me.GroupBox3.Controls.Add(Me.qmbTxfit00NotOver0)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel19)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel7)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1055, 410)
        Me.GroupBox3.TabIndex = 47
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Percentage Method of Withholding (Annual Payroll Period)"
        '
        'qlTxfit00Over9
        '
        Me.qlTxfit00Over9.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over9.BorderWidth = 1.3!
        Me.qlTxfit00Over9.Location = New System.Drawing.Point(410, 339)
        Me.qlTxfit00Over9.Name = "qlTxfit00Over9"
        Me.qlTxfit00Over9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over9.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over9.TabIndex = 69
        Me.qlTxfit00Over9.Text = "0"
        Me.qlTxfit00Over9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over9.WillDrawBorder = True
        '
        'qlTxfit00Over8
        '
        Me.qlTxfit00Over8.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over8.BorderWidth = 1.3!
        Me.qlTxfit00Over8.Location = New System.Drawing.Point(410, 313)
        Me.qlTxfit00Over8.Name = "qlTxfit00Over8"
        Me.qlTxfit00Over8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over8.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over8.TabIndex = 62
        Me.qlTxfit00Over8.Text = "0"
        Me.qlTxfit00Over8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over8.WillDrawBorder = True
        '
        'qlTxfit00Over7
        '
        Me.qlTxfit00Over7.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over7.BorderWidth = 1.3!
        Me.qlTxfit00Over7.Location = New System.Drawing.Point(410, 287)
        Me.qlTxfit00Over7.Name = "qlTxfit00Over7"
        Me.qlTxfit00Over7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over7.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over7.TabIndex = 55
        Me.qlTxfit00Over7.Text = "0"
        Me.qlTxfit00Over7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over7.WillDrawBorder = True
        '
        'qlTxfit00Over6
        '
        Me.qlTxfit00Over6.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over6.BorderWidth = 1.3!
        Me.qlTxfit00Over6.Location = New System.Drawing.Point(410, 261)
        Me.qlTxfit00Over6.Name = "qlTxfit00Over6"
        Me.qlTxfit00Over6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over6.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over6.TabIndex = 48
        Me.qlTxfit00Over6.Text = "0"
        Me.qlTxfit00Over6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over6.WillDrawBorder = True
        '
        'qlTxfit00Over5
        '
        Me.qlTxfit00Over5.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over5.BorderWidth = 1.3!
        Me.qlTxfit00Over5.Location = New System.Drawing.Point(410, 235)
        Me.qlTxfit00Over5.Name = "qlTxfit00Over5"
        Me.qlTxfit00Over5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over5.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over5.TabIndex = 41
        Me.qlTxfit00Over5.Text = "0"
        Me.qlTxfit00Over5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over5.WillDrawBorder = True
        '
        'qlTxfit00Over4
        '
        Me.qlTxfit00Over4.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over4.BorderWidth = 1.3!
        Me.qlTxfit00Over4.Location = New System.Drawing.Point(410, 209)
        Me.qlTxfit00Over4.Name = "qlTxfit00Over4"
        Me.qlTxfit00Over4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over4.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over4.TabIndex = 34
        Me.qlTxfit00Over4.Text = "0"
        Me.qlTxfit00Over4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over4.WillDrawBorder = True
        '
        'qlTxfit00Over3
        '
        Me.qlTxfit00Over3.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over3.BorderWidth = 1.3!
        Me.qlTxfit00Over3.Location = New System.Drawing.Point(410, 183)
        Me.qlTxfit00Over3.Name = "qlTxfit00Over3"
        Me.qlTxfit00Over3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over3.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over3.TabIndex = 27
        Me.qlTxfit00Over3.Text = "0"
        Me.qlTxfit00Over3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over3.WillDrawBorder = True
        '
        'qlTxfit00Over1
        '
        Me.qlTxfit00Over1.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over1.BorderWidth = 1.3!
        Me.qlTxfit00Over1.Location = New System.Drawing.Point(410, 131)
        Me.qlTxfit00Over1.Name = "qlTxfit00Over1"
        Me.qlTxfit00Over1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over1.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over1.TabIndex = 13
        Me.qlTxfit00Over1.Text = "0"
        Me.qlTxfit00Over1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over1.WillDrawBorder = True
        '
        'qlTxfit00Over2
        '
        Me.qlTxfit00Over2.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00Over2.BorderWidth = 1.3!
        Me.qlTxfit00Over2.Location = New System.Drawing.Point(410, 157)
        Me.qlTxfit00Over2.Name = "qlTxfit00Over2"
        Me.qlTxfit00Over2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00Over2.Size = New System.Drawing.Size(75, 13)
        Me.qlTxfit00Over2.TabIndex = 20
        Me.qlTxfit00Over2.Text = "0"
        Me.qlTxfit00Over2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00Over2.WillDrawBorder = True
        '
        'TeltanorLabel31
        '
        Me.TeltanorLabel31.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel31.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel31.BorderWidth = 1.3!
        Me.TeltanorLabel31.Location = New System.Drawing.Point(216, 81)
        Me.TeltanorLabel31.Name = "TeltanorLabel31"
        Me.TeltanorLabel31.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel31.Size = New System.Drawing.Size(75, 13)
        Me.TeltanorLabel31.TabIndex = 5
        Me.TeltanorLabel31.Text = "$0"
        Me.TeltanorLabel31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel31.WillDrawBorder = True
        '
        'TeltanorLabel28
        '
        Me.TeltanorLabel28.AutoSize = True
        Me.TeltanorLabel28.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel28.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel28.BorderWidth = 1.3!
        Me.TeltanorLabel28.Location = New System.Drawing.Point(206, 55)
        Me.TeltanorLabel28.Name = "TeltanorLabel28"
        Me.TeltanorLabel28.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel28.Size = New System.Drawing.Size(197, 13)
        Me.TeltanorLabel28.TabIndex = 2
        Me.TeltanorLabel28.Text = "The amount of income tax to withhold is:"
        Me.TeltanorLabel28.WillDrawBorder = True
        '
        'qmbTxfit00TaxPct9
        '
        Me.qmbTxfit00TaxPct9.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct9.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct9.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxPct9.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxPct9.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00TaxPct9.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct9.CharacterCasing = False
        Me.qmbTxfit00TaxPct9.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct9.Editable = True
        Me.qmbTxfit00TaxPct9.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct9.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct9.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct9.HideSelection = False
        Me.qmbTxfit00TaxPct9.Lines = False
        Me.qmbTxfit00TaxPct9.Location = New System.Drawing.Point(330, 336)
        Me.qmbTxfit00TaxPct9.MaxAmount = 99.99R
        Me.qmbTxfit00TaxPct9.MaxLength = 5
        Me.qmbTxfit00TaxPct9.MinAmount = 0R
        Me.qmbTxfit00TaxPct9.Name = "qmbTxfit00TaxPct9"
        Me.qmbTxfit00TaxPct9.ScrollBars = False
        Me.qmbTxfit00TaxPct9.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00TaxPct9.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxPct9.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxPct9.TabIndex = 67
        Me.qmbTxfit00TaxPct9.Text = "56.78"
        Me.qmbTxfit00TaxPct9.UnformattedValue = "0000005678"
        Me.qmbTxfit00TaxPct9.WordWrap = False
        '
        'qmbTxfit00TaxPct8
        '
        Me.qmbTxfit00TaxPct8.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct8.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct8.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxPct8.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxPct8.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00TaxPct8.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct8.CharacterCasing = False
        Me.qmbTxfit00TaxPct8.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct8.Editable = True
        Me.qmbTxfit00TaxPct8.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct8.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct8.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct8.HideSelection = False
        Me.qmbTxfit00TaxPct8.Lines = False
        Me.qmbTxfit00TaxPct8.Location = New System.Drawing.Point(330, 310)
        Me.qmbTxfit00TaxPct8.MaxAmount = 99.99R
        Me.qmbTxfit00TaxPct8.MaxLength = 5
        Me.qmbTxfit00TaxPct8.MinAmount = 0R
        Me.qmbTxfit00TaxPct8.Name = "qmbTxfit00TaxPct8"
        Me.qmbTxfit00TaxPct8.ScrollBars = False
        Me.qmbTxfit00TaxPct8.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00TaxPct8.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxPct8.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxPct8.TabIndex = 60
        Me.qmbTxfit00TaxPct8.Text = "56.78"
        Me.qmbTxfit00TaxPct8.UnformattedValue = "0000005678"
        Me.qmbTxfit00TaxPct8.WordWrap = False
        '
        'qmbTxfit00TaxPct7
        '
        Me.qmbTxfit00TaxPct7.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct7.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct7.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxPct7.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxPct7.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00TaxPct7.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct7.CharacterCasing = False
        Me.qmbTxfit00TaxPct7.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct7.Editable = True
        Me.qmbTxfit00TaxPct7.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct7.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct7.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct7.HideSelection = False
        Me.qmbTxfit00TaxPct7.Lines = False
        Me.qmbTxfit00TaxPct7.Location = New System.Drawing.Point(330, 284)
        Me.qmbTxfit00TaxPct7.MaxAmount = 99.99R
        Me.qmbTxfit00TaxPct7.MaxLength = 5
        Me.qmbTxfit00TaxPct7.MinAmount = 0R
        Me.qmbTxfit00TaxPct7.Name = "qmbTxfit00TaxPct7"
        Me.qmbTxfit00TaxPct7.ScrollBars = False
        Me.qmbTxfit00TaxPct7.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00TaxPct7.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxPct7.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxPct7.TabIndex = 53
        Me.qmbTxfit00TaxPct7.Text = "56.78"
        Me.qmbTxfit00TaxPct7.UnformattedValue = "0000005678"
        Me.qmbTxfit00TaxPct7.WordWrap = False
        '
        'qmbTxfit00TaxPct6
        '
        Me.qmbTxfit00TaxPct6.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct6.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct6.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxPct6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxPct6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00TaxPct6.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct6.CharacterCasing = False
        Me.qmbTxfit00TaxPct6.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct6.Editable = True
        Me.qmbTxfit00TaxPct6.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct6.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct6.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct6.HideSelection = False
        Me.qmbTxfit00TaxPct6.Lines = False
        Me.qmbTxfit00TaxPct6.Location = New System.Drawing.Point(330, 258)
        Me.qmbTxfit00TaxPct6.MaxAmount = 99.99R
        Me.qmbTxfit00TaxPct6.MaxLength = 5
        Me.qmbTxfit00TaxPct6.MinAmount = 0R
        Me.qmbTxfit00TaxPct6.Name = "qmbTxfit00TaxPct6"
        Me.qmbTxfit00TaxPct6.ScrollBars = False
        Me.qmbTxfit00TaxPct6.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00TaxPct6.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxPct6.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxPct6.TabIndex = 46
        Me.qmbTxfit00TaxPct6.Text = "56.78"
        Me.qmbTxfit00TaxPct6.UnformattedValue = "0000005678"
        Me.qmbTxfit00TaxPct6.WordWrap = False
        '
        'TeltanorLabel49
        '
        Me.TeltanorLabel49.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel49.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel49.BorderWidth = 1.3!
        Me.TeltanorLabel49.Location = New System.Drawing.Point(385, 339)
        Me.TeltanorLabel49.Name = "TeltanorLabel49"
        Me.TeltanorLabel49.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel49.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel49.TabIndex = 68
        Me.TeltanorLabel49.Text = "%"
        Me.TeltanorLabel49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel49.WillDrawBorder = True
        '
        'qmbTxfit00TaxPct5
        '
        Me.qmbTxfit00TaxPct5.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct5.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct5.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxPct5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxPct5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00TaxPct5.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct5.CharacterCasing = False
        Me.qmbTxfit00TaxPct5.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct5.Editable = True
        Me.qmbTxfit00TaxPct5.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct5.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct5.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct5.HideSelection = False
        Me.qmbTxfit00TaxPct5.Lines = False
        Me.qmbTxfit00TaxPct5.Location = New System.Drawing.Point(330, 232)
        Me.qmbTxfit00TaxPct5.MaxAmount = 99.99R
        Me.qmbTxfit00TaxPct5.MaxLength = 5
        Me.qmbTxfit00TaxPct5.MinAmount = 0R
        Me.qmbTxfit00TaxPct5.Name = "qmbTxfit00TaxPct5"
        Me.qmbTxfit00TaxPct5.ScrollBars = False
        Me.qmbTxfit00TaxPct5.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00TaxPct5.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxPct5.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxPct5.TabIndex = 39
        Me.qmbTxfit00TaxPct5.Text = "56.78"
        Me.qmbTxfit00TaxPct5.UnformattedValue = "0000005678"
        Me.qmbTxfit00TaxPct5.WordWrap = False
        '
        'TeltanorLabel48
        '
        Me.TeltanorLabel48.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel48.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel48.BorderWidth = 1.3!
        Me.TeltanorLabel48.Location = New System.Drawing.Point(385, 313)
        Me.TeltanorLabel48.Name = "TeltanorLabel48"
        Me.TeltanorLabel48.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel48.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel48.TabIndex = 61
        Me.TeltanorLabel48.Text = "%"
        Me.TeltanorLabel48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel48.WillDrawBorder = True
        '
        'qmbTxfit00TaxPct4
        '
        Me.qmbTxfit00TaxPct4.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct4.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct4.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxPct4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxPct4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00TaxPct4.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct4.CharacterCasing = False
        Me.qmbTxfit00TaxPct4.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct4.Editable = True
        Me.qmbTxfit00TaxPct4.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct4.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct4.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct4.HideSelection = False
        Me.qmbTxfit00TaxPct4.Lines = False
        Me.qmbTxfit00TaxPct4.Location = New System.Drawing.Point(330, 206)
        Me.qmbTxfit00TaxPct4.MaxAmount = 99.99R
        Me.qmbTxfit00TaxPct4.MaxLength = 5
        Me.qmbTxfit00TaxPct4.MinAmount = 0R
        Me.qmbTxfit00TaxPct4.Name = "qmbTxfit00TaxPct4"
        Me.qmbTxfit00TaxPct4.ScrollBars = False
        Me.qmbTxfit00TaxPct4.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00TaxPct4.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxPct4.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxPct4.TabIndex = 32
        Me.qmbTxfit00TaxPct4.Text = "56.78"
        Me.qmbTxfit00TaxPct4.UnformattedValue = "0000005678"
        Me.qmbTxfit00TaxPct4.WordWrap = False
        '
        'TeltanorLabel47
        '
        Me.TeltanorLabel47.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel47.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel47.BorderWidth = 1.3!
        Me.TeltanorLabel47.Location = New System.Drawing.Point(385, 287)
        Me.TeltanorLabel47.Name = "TeltanorLabel47"
        Me.TeltanorLabel47.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel47.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel47.TabIndex = 54
        Me.TeltanorLabel47.Text = "%"
        Me.TeltanorLabel47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel47.WillDrawBorder = True
        '
        'qmbTxfit00TaxPct3
        '
        Me.qmbTxfit00TaxPct3.AutoCompleteCustomSource = False
        Me.qmbTxfit00TaxPct3.AutoCompleteMode = False
        Me.qmbTxfit00TaxPct3.AutoCompleteSource = False
        Me.qmbTxfit00TaxPct3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxPct3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00TaxPct3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00TaxPct3.ChangeBackColorOnFocus = True
        Me.qmbTxfit00TaxPct3.CharacterCasing = False
        Me.qmbTxfit00TaxPct3.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00TaxPct3.Editable = True
        Me.qmbTxfit00TaxPct3.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00TaxPct3.FormattedValue = "56.78"
        Me.qmbTxfit00TaxPct3.GridReturnUnformatted = False
        Me.qmbTxfit00TaxPct3.HideSelection = False
        Me.qmbTxfit00TaxPct3.Lines = False
        Me.qmbTxfit00TaxPct3.Location = New System.Drawing.Point(330, 180)
        Me.qmbTxfit00TaxPct3.MaxAmount = 99.99R
        Me.qmbTxfit00TaxPct3.MaxLength = 5
        Me.qmbTxfit00TaxPct3.MinAmount = 0R
        Me.qmbTxfit00TaxPct3.Name = "qmbTxfit00TaxPct3"
        Me.qmbTxfit00TaxPct3.ScrollBars = False
        Me.qmbTxfit00TaxPct3.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00TaxPct3.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00TaxPct3.StripTabsFromClipboardText = True
        Me.qmbTxfit00TaxPct3.TabIndex = 25
    End Sub
End Class
