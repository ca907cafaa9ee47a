Imports System.Data.OleDb
Imports TELTANORSystem.Data
Imports TELTANORSystem.Application
Imports TELTANORSystem.Utilities
Imports TELTANORSystem.GUI
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Shared

Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Me.qlTxsit05Over25.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over25.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over25.BorderWidth = 1.3!
        Me.qlTxsit05Over25.Location = New System.Drawing.Point(283, 261)
        Me.qlTxsit05Over25.Name = "qlTxsit05Over25"
        Me.qlTxsit05Over25.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over25.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over25.TabIndex = 46
        Me.qlTxsit05Over25.Text = "0"
        Me.qlTxsit05Over25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over25.WillDrawBorder = True
        '
        'qlTxsit05Over26
        '
        Me.qlTxsit05Over26.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over26.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over26.BorderWidth = 1.3!
        Me.qlTxsit05Over26.Location = New System.Drawing.Point(283, 287)
        Me.qlTxsit05Over26.Name = "qlTxsit05Over26"
        Me.qlTxsit05Over26.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over26.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over26.TabIndex = 53
        Me.qlTxsit05Over26.Text = "0"
        Me.qlTxsit05Over26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over26.WillDrawBorder = True
        '
        'qlTxsit05Over27
        '
        Me.qlTxsit05Over27.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over27.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over27.BorderWidth = 1.3!
        Me.qlTxsit05Over27.Location = New System.Drawing.Point(283, 313)
        Me.qlTxsit05Over27.Name = "qlTxsit05Over27"
        Me.qlTxsit05Over27.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over27.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over27.TabIndex = 60
        Me.qlTxsit05Over27.Text = "0"
        Me.qlTxsit05Over27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over27.WillDrawBorder = True
        '
        'qlTxsit05Over28
        '
        Me.qlTxsit05Over28.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over28.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over28.BorderWidth = 1.3!
        Me.qlTxsit05Over28.Location = New System.Drawing.Point(283, 339)
        Me.qlTxsit05Over28.Name = "qlTxsit05Over28"
        Me.qlTxsit05Over28.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over28.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over28.TabIndex = 67
        Me.qlTxsit05Over28.Text = "0"
        Me.qlTxsit05Over28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over28.WillDrawBorder = True
        '
        'qlTxsit05Over29
        '
        Me.qlTxsit05Over29.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over29.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over29.BorderWidth = 1.3!
        Me.qlTxsit05Over29.Location = New System.Drawing.Point(283, 365)
        Me.qlTxsit05Over29.Name = "qlTxsit05Over29"
        Me.qlTxsit05Over29.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over29.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over29.TabIndex = 74
        Me.qlTxsit05Over29.Text = "0"
        Me.qlTxsit05Over29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over29.WillDrawBorder = True
        '
        'qmbTxsit05TaxBase20
        '
        Me.qmbTxsit05TaxBase20.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase20.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase20.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase20.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase20.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase20.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase20.CharacterCasing = False
        Me.qmbTxsit05TaxBase20.DisplayCommas = True
        Me.qmbTxsit05TaxBase20.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase20.Editable = True
        Me.qmbTxsit05TaxBase20.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase20.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase20.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase20.HideSelection = False
        Me.qmbTxsit05TaxBase20.Lines = False
        Me.qmbTxsit05TaxBase20.Location = New System.Drawing.Point(401, 128)
        Me.qmbTxsit05TaxBase20.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05TaxBase20.MaxLength = 10
        Me.qmbTxsit05TaxBase20.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase20.Name = "qmbTxsit05TaxBase20"
        Me.qmbTxsit05TaxBase20.ScrollBars = False
        Me.qmbTxsit05TaxBase20.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase20.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase20.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase20.TabIndex = 13
        Me.qmbTxsit05TaxBase20.Text = "0.00"
        Me.qmbTxsit05TaxBase20.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase20.WordWrap = False
        '
        'qmbTxsit05TaxBase21
        '
        Me.qmbTxsit05TaxBase21.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase21.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase21.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase21.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase21.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase21.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase21.CharacterCasing = False
        Me.qmbTxsit05TaxBase21.DisplayCommas = True
        Me.qmbTxsit05TaxBase21.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase21.Editable = True
        Me.qmbTxsit05TaxBase21.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase21.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase21.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase21.HideSelection = False
        Me.qmbTxsit05TaxBase21.Lines = False
        Me.qmbTxsit05TaxBase21.Location = New System.Drawing.Point(401, 154)
        Me.qmbTxsit05TaxBase21.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05TaxBase21.MaxLength = 10
        Me.qmbTxsit05TaxBase21.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase21.Name = "qmbTxsit05TaxBase21"
        Me.qmbTxsit05TaxBase21.ScrollBars = False
        Me.qmbTxsit05TaxBase21.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase21.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase21.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase21.TabIndex = 20
        Me.qmbTxsit05TaxBase21.Text = "0.00"
        Me.qmbTxsit05TaxBase21.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase21.WordWrap = False
        '
        'qmbTxsit05TaxBase22
        '
        Me.qmbTxsit05TaxBase22.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase22.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase22.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase22.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase22.CharacterCasing = False
        Me.qmbTxsit05TaxBase22.DisplayCommas = True
        Me.qmbTxsit05TaxBase22.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase22.Editable = True
        Me.qmbTxsit05TaxBase22.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase22.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase22.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase22.HideSelection = False
        Me.qmbTxsit05TaxBase22.Lines = False
        Me.qmbTxsit05TaxBase22.Location = New System.Drawing.Point(401, 180)
        Me.qmbTxsit05TaxBase22.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05TaxBase22.MaxLength = 10
        Me.qmbTxsit05TaxBase22.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase22.Name = "qmbTxsit05TaxBase22"
        Me.qmbTxsit05TaxBase22.ScrollBars = False
        Me.qmbTxsit05TaxBase22.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase22.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase22.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase22.TabIndex = 27
        Me.qmbTxsit05TaxBase22.Text = "0.00"
        Me.qmbTxsit05TaxBase22.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase22.WordWrap = False
        '
        'qmbTxsit05TaxBase23
        '
        Me.qmbTxsit05TaxBase23.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase23.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase23.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase23.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase23.CharacterCasing = False
        Me.qmbTxsit05TaxBase23.DisplayCommas = True
        Me.qmbTxsit05TaxBase23.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase23.Editable = True
        Me.qmbTxsit05TaxBase23.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase23.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase23.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase23.HideSelection = False
        Me.qmbTxsit05TaxBase23.Lines = False
        Me.qmbTxsit05TaxBase23.Location = New System.Drawing.Point(401, 206)
        Me.qmbTxsit05TaxBase23.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05TaxBase23.MaxLength = 10
        Me.qmbTxsit05TaxBase23.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase23.Name = "qmbTxsit05TaxBase23"
        Me.qmbTxsit05TaxBase23.ScrollBars = False
        Me.qmbTxsit05TaxBase23.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase23.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase23.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase23.TabIndex = 34
        Me.qmbTxsit05TaxBase23.Text = "0.00"
        Me.qmbTxsit05TaxBase23.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase23.WordWrap = False
        '
        'qmbTxsit05TaxBase24
        '
        Me.qmbTxsit05TaxBase24.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase24.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase24.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase24.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase24.CharacterCasing = False
        Me.qmbTxsit05TaxBase24.DisplayCommas = True
        Me.qmbTxsit05TaxBase24.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase24.Editable = True
        Me.qmbTxsit05TaxBase24.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase24.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase24.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase24.HideSelection = False
        Me.qmbTxsit05TaxBase24.Lines = False
        Me.qmbTxsit05TaxBase24.Location = New System.Drawing.Point(401, 232)
        Me.qmbTxsit05TaxBase24.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05TaxBase24.MaxLength = 10
        Me.qmbTxsit05TaxBase24.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase24.Name = "qmbTxsit05TaxBase24"
        Me.qmbTxsit05TaxBase24.ScrollBars = False
        Me.qmbTxsit05TaxBase24.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase24.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase24.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase24.TabIndex = 41
        Me.qmbTxsit05TaxBase24.Text = "0.00"
        Me.qmbTxsit05TaxBase24.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase24.WordWrap = False
        '
        'qmbTxsit05TaxBase25
        '
        Me.qmbTxsit05TaxBase25.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase25.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase25.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase25.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase25.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase25.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase25.CharacterCasing = False
        Me.qmbTxsit05TaxBase25.DisplayCommas = True
        Me.qmbTxsit05TaxBase25.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase25.Editable = True
        Me.qmbTxsit05TaxBase25.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase25.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase25.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase25.HideSelection = False
        Me.qmbTxsit05TaxBase25.Lines = False
        Me.qmbTxsit05TaxBase25.Location = New System.Drawing.Point(401, 258)
        Me.qmbTxsit05TaxBase25.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05TaxBase25.MaxLength = 10
        Me.qmbTxsit05TaxBase25.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase25.Name = "qmbTxsit05TaxBase25"
        Me.qmbTxsit05TaxBase25.ScrollBars = False
        Me.qmbTxsit05TaxBase25.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase25.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase25.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase25.TabIndex = 48
        Me.qmbTxsit05TaxBase25.Text = "0.00"
        Me.qmbTxsit05TaxBase25.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase25.WordWrap = False
        '
        'qmbTxsit05TaxBase26
        '
        Me.qmbTxsit05TaxBase26.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase26.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase26.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase26.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase26.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase26.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase26.CharacterCasing = False
        Me.qmbTxsit05TaxBase26.DisplayCommas = True
        Me.qmbTxsit05TaxBase26.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase26.Editable = True
        Me.qmbTxsit05TaxBase26.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase26.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase26.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase26.HideSelection = False
        Me.qmbTxsit05TaxBase26.Lines = False
        Me.qmbTxsit05TaxBase26.Location = New System.Drawing.Point(401, 284)
        Me.qmbTxsit05TaxBase26.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05TaxBase26.MaxLength = 10
        Me.qmbTxsit05TaxBase26.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase26.Name = "qmbTxsit05TaxBase26"
        Me.qmbTxsit05TaxBase26.ScrollBars = False
        Me.qmbTxsit05TaxBase26.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase26.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase26.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase26.TabIndex = 55
        Me.qmbTxsit05TaxBase26.Text = "0.00"
        Me.qmbTxsit05TaxBase26.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase26.WordWrap = False
        '
        'qmbTxsit05TaxBase27
        '
        Me.qmbTxsit05TaxBase27.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase27.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase27.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase27.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase27.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase27.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase27.CharacterCasing = False
        Me.qmbTxsit05TaxBase27.DisplayCommas = True
        Me.qmbTxsit05TaxBase27.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase27.Editable = True
        Me.qmbTxsit05TaxBase27.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase27.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase27.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase27.HideSelection = False
        Me.qmbTxsit05TaxBase27.Lines = False
        Me.qmbTxsit05TaxBase27.Location = New System.Drawing.Point(401, 310)
        Me.qmbTxsit05TaxBase27.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05TaxBase27.MaxLength = 10
        Me.qmbTxsit05TaxBase27.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase27.Name = "qmbTxsit05TaxBase27"
        Me.qmbTxsit05TaxBase27.ScrollBars = False
        Me.qmbTxsit05TaxBase27.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase27.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase27.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase27.TabIndex = 62
        Me.qmbTxsit05TaxBase27.Text = "0.00"
        Me.qmbTxsit05TaxBase27.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase27.WordWrap = False
        '
        'qmbTxsit05TaxBase28
        '
        Me.qmbTxsit05TaxBase28.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase28.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase28.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase28.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase28.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase28.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase28.CharacterCasing = False
        Me.qmbTxsit05TaxBase28.DisplayCommas = True
        Me.qmbTxsit05TaxBase28.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase28.Editable = True
        Me.qmbTxsit05TaxBase28.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase28.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase28.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase28.HideSelection = False
        Me.qmbTxsit05TaxBase28.Lines = False
        Me.qmbTxsit05TaxBase28.Location = New System.Drawing.Point(401, 336)
        Me.qmbTxsit05TaxBase28.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05TaxBase28.MaxLength = 10
        Me.qmbTxsit05TaxBase28.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase28.Name = "qmbTxsit05TaxBase28"
        Me.qmbTxsit05TaxBase28.ScrollBars = False
        Me.qmbTxsit05TaxBase28.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase28.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase28.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase28.TabIndex = 69
        Me.qmbTxsit05TaxBase28.Text = "0.00"
        Me.qmbTxsit05TaxBase28.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase28.WordWrap = False
        '
        'qmbTxsit05TaxBase29
        '
        Me.qmbTxsit05TaxBase29.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxBase29.AutoCompleteMode = False
        Me.qmbTxsit05TaxBase29.AutoCompleteSource = False
        Me.qmbTxsit05TaxBase29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase29.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxBase29.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxBase29.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxBase29.CharacterCasing = False
        Me.qmbTxsit05TaxBase29.DisplayCommas = True
        Me.qmbTxsit05TaxBase29.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxBase29.Editable = True
        Me.qmbTxsit05TaxBase29.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05TaxBase29.FormattedValue = "0.00"
        Me.qmbTxsit05TaxBase29.GridReturnUnformatted = False
        Me.qmbTxsit05TaxBase29.HideSelection = False
        Me.qmbTxsit05TaxBase29.Lines = False
        Me.qmbTxsit05TaxBase29.Location = New System.Drawing.Point(401, 362)
        Me.qmbTxsit05TaxBase29.MaxAmount = DED_CRED_BASE_MAX
        Me.qmbTxsit05TaxBase29.MaxLength = 10
        Me.qmbTxsit05TaxBase29.MinAmount = 0.0R
        Me.qmbTxsit05TaxBase29.Name = "qmbTxsit05TaxBase29"
        Me.qmbTxsit05TaxBase29.ScrollBars = False
        Me.qmbTxsit05TaxBase29.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05TaxBase29.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxBase29.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxBase29.TabIndex = 76
        Me.qmbTxsit05TaxBase29.Text = "0.00"
        Me.qmbTxsit05TaxBase29.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxBase29.WordWrap = False
        '
        'TeltanorLabel111
        '
        Me.TeltanorLabel111.AutoSize = True
        Me.TeltanorLabel111.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel111.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel111.BorderWidth = 1.3!
        Me.TeltanorLabel111.Location = New System.Drawing.Point(200, 76)
        Me.TeltanorLabel111.Name = "TeltanorLabel111"
        Me.TeltanorLabel111.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel111.Size = New System.Drawing.Size(112, 13)
        Me.TeltanorLabel111.TabIndex = 1
        Me.TeltanorLabel111.Text = "The computed tax is..."
        Me.TeltanorLabel111.WillDrawBorder = True
        '
        'TeltanorLabel112
        '
        Me.TeltanorLabel112.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel112.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel112.BorderWidth = 1.3!
        Me.TeltanorLabel112.Location = New System.Drawing.Point(254, 365)
        Me.TeltanorLabel112.Name = "TeltanorLabel112"
        Me.TeltanorLabel112.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel112.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel112.TabIndex = 73
        Me.TeltanorLabel112.Text = "%"
        Me.TeltanorLabel112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel112.WillDrawBorder = True
        '
        'TeltanorLabel113
        '
        Me.TeltanorLabel113.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel113.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel113.BorderWidth = 1.3!
        Me.TeltanorLabel113.Location = New System.Drawing.Point(254, 339)
        Me.TeltanorLabel113.Name = "TeltanorLabel113"
        Me.TeltanorLabel113.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel113.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel113.TabIndex = 66
        Me.TeltanorLabel113.Text = "%"
        Me.TeltanorLabel113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel113.WillDrawBorder = True
        '
        'TeltanorLabel114
        '
        Me.TeltanorLabel114.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel114.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel114.BorderWidth = 1.3!
        Me.TeltanorLabel114.Location = New System.Drawing.Point(254, 313)
        Me.TeltanorLabel114.Name = "TeltanorLabel114"
        Me.TeltanorLabel114.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel114.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel114.TabIndex = 59
        Me.TeltanorLabel114.Text = "%"
        Me.TeltanorLabel114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel114.WillDrawBorder = True
        '
        'TeltanorLabel115
        '
        Me.TeltanorLabel115.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel115.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel115.BorderWidth = 1.3!
        Me.TeltanorLabel115.Location = New System.Drawing.Point(254, 287)
        Me.TeltanorLabel115.Name = "TeltanorLabel115"
        Me.TeltanorLabel115.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel115.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel115.TabIndex = 52
        Me.TeltanorLabel115.Text = "%"
        Me.TeltanorLabel115.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel115.WillDrawBorder = True
        '
        'TeltanorLabel116
        '
        Me.TeltanorLabel116.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel116.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel116.BorderWidth = 1.3!
        Me.TeltanorLabel116.Location = New System.Drawing.Point(254, 261)
        Me.TeltanorLabel116.Name = "TeltanorLabel116"
        Me.TeltanorLabel116.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel116.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel116.TabIndex = 45
        Me.TeltanorLabel116.Text = "%"
        Me.TeltanorLabel116.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel116.WillDrawBorder = True
        '
        'TeltanorLabel117
        '
        Me.TeltanorLabel117.AutoSize = True
        Me.TeltanorLabel117.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel117.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel117.BorderWidth = 1.3!
        Me.TeltanorLabel117.Location = New System.Drawing.Point(401, 111)
        Me.TeltanorLabel117.Name = "TeltanorLabel117"
        Me.TeltanorLabel117.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel117.Size = New System.Drawing.Size(27, 13)
        Me.TeltanorLabel117.TabIndex = 6
        Me.TeltanorLabel117.Text = "Plus"
        Me.TeltanorLabel117.WillDrawBorder = True
        '
        'TeltanorLabel118
        '
        Me.TeltanorLabel118.AutoSize = True
        Me.TeltanorLabel118.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel118.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel118.BorderWidth = 1.3!
        Me.TeltanorLabel118.Location = New System.Drawing.Point(200, 89)
        Me.TeltanorLabel118.Name = "TeltanorLabel118"
        Me.TeltanorLabel118.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel118.Size = New System.Drawing.Size(178, 13)
        Me.TeltanorLabel118.TabIndex = 2
        Me.TeltanorLabel118.Text = "- - - - - - - - - - - - - - - - - - - - - - - - - - - - -"
        Me.TeltanorLabel118.WillDrawBorder = True
        '
        'TeltanorLabel119
        '
        Me.TeltanorLabel119.AutoSize = True
        Me.TeltanorLabel119.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel119.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel119.BorderWidth = 1.3!
        Me.TeltanorLabel119.Location = New System.Drawing.Point(283, 111)
        Me.TeltanorLabel119.Name = "TeltanorLabel119"
        Me.TeltanorLabel119.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel119.Size = New System.Drawing.Size(86, 13)
        Me.TeltanorLabel119.TabIndex = 5
        Me.TeltanorLabel119.Text = "Of amount over.."
        Me.TeltanorLabel119.WillDrawBorder = True
        '
        'TeltanorLabel120
        '
        Me.TeltanorLabel120.AutoSize = True
        Me.TeltanorLabel120.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel120.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel120.BorderWidth = 1.3!
        Me.TeltanorLabel120.Location = New System.Drawing.Point(100, 111)
        Me.TeltanorLabel120.Name = "TeltanorLabel120"
        Me.TeltanorLabel120.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel120.Size = New System.Drawing.Size(65, 13)
        Me.TeltanorLabel120.TabIndex = 4
        Me.TeltanorLabel120.Text = "But not over"
        Me.TeltanorLabel120.WillDrawBorder = True
        '
        'TeltanorLabel121
        '
        Me.TeltanorLabel121.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel121.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel121.BorderWidth = 1.3!
        Me.TeltanorLabel121.Location = New System.Drawing.Point(255, 235)
        Me.TeltanorLabel121.Name = "TeltanorLabel121"
        Me.TeltanorLabel121.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel121.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel121.TabIndex = 38
        Me.TeltanorLabel121.Text = "%"
        Me.TeltanorLabel121.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel121.WillDrawBorder = True
        '
        'TeltanorLabel122
        '
        Me.TeltanorLabel122.AutoSize = True
        Me.TeltanorLabel122.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel122.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel122.BorderWidth = 1.3!
        Me.TeltanorLabel122.Location = New System.Drawing.Point(12, 111)
        Me.TeltanorLabel122.Name = "TeltanorLabel122"
        Me.TeltanorLabel122.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel122.Size = New System.Drawing.Size(30, 13)
        Me.TeltanorLabel122.TabIndex = 3
        Me.TeltanorLabel122.Text = "Over"
        Me.TeltanorLabel122.WillDrawBorder = True
        '
        'TeltanorLabel123
        '
        Me.TeltanorLabel123.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel123.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel123.BorderWidth = 1.3!
        Me.TeltanorLabel123.Location = New System.Drawing.Point(254, 209)
        Me.TeltanorLabel123.Name = "TeltanorLabel123"
        Me.TeltanorLabel123.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel123.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel123.TabIndex = 31
        Me.TeltanorLabel123.Text = "%"
        Me.TeltanorLabel123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel123.WillDrawBorder = True
        '
        'TeltanorLabel23
        '
        Me.TeltanorLabel23.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel23.BorderWidth = 1.3!
        Me.TeltanorLabel23.Location = New System.Drawing.Point(254, 157)
        Me.TeltanorLabel23.Name = "TeltanorLabel23"
        Me.TeltanorLabel23.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel23.TabIndex = 17
        Me.TeltanorLabel23.Text = "%"
        Me.TeltanorLabel23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel23.WillDrawBorder = True
        '
        'TeltanorLabel124
        '
        Me.TeltanorLabel124.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel124.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel124.BorderWidth = 1.3!
        Me.TeltanorLabel124.Location = New System.Drawing.Point(255, 131)
        Me.TeltanorLabel124.Name = "TeltanorLabel124"
        Me.TeltanorLabel124.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel124.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel124.TabIndex = 10
        Me.TeltanorLabel124.Text = "%"
        Me.TeltanorLabel124.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel124.WillDrawBorder = True
        '
        'TeltanorLabel125
        '
        Me.TeltanorLabel125.AutoSize = True
        Me.TeltanorLabel125.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel125.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel125.BorderWidth = 1.3!
        Me.TeltanorLabel125.Location = New System.Drawing.Point(373, 365)
        Me.TeltanorLabel125.Name = "TeltanorLabel125"
        Me.TeltanorLabel125.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel125.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel125.TabIndex = 75
        Me.TeltanorLabel125.Text = "+"
        Me.TeltanorLabel125.WillDrawBorder = True
        '
        'TeltanorLabel126
        '
        Me.TeltanorLabel126.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel126.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel126.BorderWidth = 1.3!
        Me.TeltanorLabel126.Location = New System.Drawing.Point(254, 183)
        Me.TeltanorLabel126.Name = "TeltanorLabel126"
        Me.TeltanorLabel126.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel126.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel126.TabIndex = 24
        Me.TeltanorLabel126.Text = "%"
        Me.TeltanorLabel126.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel126.WillDrawBorder = True
        '
        'TeltanorLabel127
        '
        Me.TeltanorLabel127.AutoSize = True
        Me.TeltanorLabel127.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel127.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel127.BorderWidth = 1.3!
        Me.TeltanorLabel127.Location = New System.Drawing.Point(373, 339)
        Me.TeltanorLabel127.Name = "TeltanorLabel127"
        Me.TeltanorLabel127.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel127.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel127.TabIndex = 68
        Me.TeltanorLabel127.Text = "+"
        Me.TeltanorLabel127.WillDrawBorder = True
        '
        'TeltanorLabel128
        '
        Me.TeltanorLabel128.AutoSize = True
        Me.TeltanorLabel128.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel128.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel128.BorderWidth = 1.3!
        Me.TeltanorLabel128.Location = New System.Drawing.Point(373, 313)
        Me.TeltanorLabel128.Name = "TeltanorLabel128"
        Me.TeltanorLabel128.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel128.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel128.TabIndex = 61
        Me.TeltanorLabel128.Text = "+"
        Me.TeltanorLabel128.WillDrawBorder = True
        '
        'TeltanorLabel129
        '
        Me.TeltanorLabel129.AutoSize = True
        Me.TeltanorLabel129.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel129.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel129.BorderWidth = 1.3!
        Me.TeltanorLabel129.Location = New System.Drawing.Point(373, 287)
        Me.TeltanorLabel129.Name = "TeltanorLabel129"
        Me.TeltanorLabel129.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel129.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel129.TabIndex = 54
        Me.TeltanorLabel129.Text = "+"
        Me.TeltanorLabel129.WillDrawBorder = True
        '
        'TeltanorLabel131
        '
        Me.TeltanorLabel131.AutoSize = True
        Me.TeltanorLabel131.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel131.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel131.BorderWidth = 1.3!
        Me.TeltanorLabel131.Location = New System.Drawing.Point(373, 261)
        Me.TeltanorLabel131.Name = "TeltanorLabel131"
        Me.TeltanorLabel131.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel131.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel131.TabIndex = 47
        Me.TeltanorLabel131.Text = "+"
        Me.TeltanorLabel131.WillDrawBorder = True
        '
        'TeltanorLabel132
        '
        Me.TeltanorLabel132.AutoSize = True
        Me.TeltanorLabel132.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel132.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel132.BorderWidth = 1.3!
        Me.TeltanorLabel132.Location = New System.Drawing.Point(373, 235)
        Me.TeltanorLabel132.Name = "TeltanorLabel132"
        Me.TeltanorLabel132.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel132.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel132.TabIndex = 40
        Me.TeltanorLabel132.Text = "+"
        Me.TeltanorLabel132.WillDrawBorder = True
        '
        'TeltanorLabel133
        '
        Me.TeltanorLabel133.AutoSize = True
        Me.TeltanorLabel133.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel133.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel133.BorderWidth = 1.3!
        Me.TeltanorLabel133.Location = New System.Drawing.Point(373, 209)
        Me.TeltanorLabel133.Name = "TeltanorLabel133"
        Me.TeltanorLabel133.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel133.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel133.TabIndex = 33
        Me.TeltanorLabel133.Text = "+"
        Me.TeltanorLabel133.WillDrawBorder = True
        '
        'TeltanorLabel22
        '
        Me.TeltanorLabel22.AutoSize = True
        Me.TeltanorLabel22.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel22.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel22.BorderWidth = 1.3!
        Me.TeltanorLabel22.Location = New System.Drawing.Point(373, 157)
        Me.TeltanorLabel22.Name = "TeltanorLabel22"
        Me.TeltanorLabel22.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel22.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel22.TabIndex = 19
        Me.TeltanorLabel22.Text = "+"
        Me.TeltanorLabel22.WillDrawBorder = True
        '
        'TeltanorLabel134
        '
        Me.TeltanorLabel134.AutoSize = True
        Me.TeltanorLabel134.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel134.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel134.BorderWidth = 1.3!
        Me.TeltanorLabel134.Location = New System.Drawing.Point(373, 131)
        Me.TeltanorLabel134.Name = "TeltanorLabel134"
        Me.TeltanorLabel134.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel134.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel134.TabIndex = 12
        Me.TeltanorLabel134.Text = "+"
        Me.TeltanorLabel134.WillDrawBorder = True
        '
        'TeltanorLabel135
        '
        Me.TeltanorLabel135.AutoSize = True
        Me.TeltanorLabel135.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel135.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel135.BorderWidth = 1.3!
        Me.TeltanorLabel135.Location = New System.Drawing.Point(373, 183)
        Me.TeltanorLabel135.Name = "TeltanorLabel135"
        Me.TeltanorLabel135.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel135.Size = New System.Drawing.Size(13, 13)
        Me.TeltanorLabel135.TabIndex = 26
        Me.TeltanorLabel135.Text = "+"
        Me.TeltanorLabel135.WillDrawBorder = True
        '
        'TeltanorLabel136
        '
        Me.TeltanorLabel136.AutoSize = True
        Me.TeltanorLabel136.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel136.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel136.BorderWidth = 1.3!
        Me.TeltanorLabel136.Location = New System.Drawing.Point(12, 76)
        Me.TeltanorLabel136.Name = "TeltanorLabel136"
        Me.TeltanorLabel136.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel136.Size = New System.Drawing.Size(60, 26)
        Me.TeltanorLabel136.TabIndex = 0
        Me.TeltanorLabel136.Text = "If taxable" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "income is..."
        Me.TeltanorLabel136.WillDrawBorder = True
        '
        'TeltanorLabel137
        '
        Me.TeltanorLabel137.AutoSize = True
        Me.TeltanorLabel137.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel137.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel137.BorderWidth = 1.3!
        Me.TeltanorLabel137.Location = New System.Drawing.Point(12, 26)
        Me.TeltanorLabel137.Name = "TeltanorLabel137"
        Me.TeltanorLabel137.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel137.Size = New System.Drawing.Size(99, 13)
        Me.TeltanorLabel137.TabIndex = 140
        Me.TeltanorLabel137.Text = "Head of Household"
        Me.TeltanorLabel137.WillDrawBorder = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.qlTxsit05EffDate)
        Me.GroupBox1.Controls.Add(Me.qmbTxsit05SupRate)
        Me.GroupBox1.Controls.Add(Me.qtbTxsit05Comment)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel1)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel6)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel3)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel54)
        Me.GroupBox1.Location = New System.Drawing.Point(30, 156)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(578, 72)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'qlTxsit05EffDate
        '
        Me.qlTxsit05EffDate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05EffDate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.qlTxsit05EffDate.BorderWidth = 1.3!
        Me.qlTxsit05EffDate.Location = New System.Drawing.Point(78, 16)
        Me.qlTxsit05EffDate.Name = "qlTxsit05EffDate"
        Me.qlTxsit05EffDate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05EffDate.Size = New System.Drawing.Size(66, 17)
        Me.qlTxsit05EffDate.TabIndex = 1
        Me.qlTxsit05EffDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.qlTxsit05EffDate.WillDrawBorder = True
        '
        'qmbTxsit05SupRate
        '
        Me.qmbTxsit05SupRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qmbTxsit05SupRate.AutoCompleteCustomSource = False
        Me.qmbTxsit05SupRate.AutoCompleteMode = False
        Me.qmbTxsit05SupRate.AutoCompleteSource = False
        Me.qmbTxsit05SupRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05SupRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05SupRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05SupRate.ChangeBackColorOnFocus = True
        Me.qmbTxsit05SupRate.CharacterCasing = False
        Me.qmbTxsit05SupRate.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05SupRate.Editable = True
        Me.qmbTxsit05SupRate.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05SupRate.FormattedValue = "56.78"
        Me.qmbTxsit05SupRate.GridReturnUnformatted = False
        Me.qmbTxsit05SupRate.HideSelection = False
        Me.qmbTxsit05SupRate.Lines = False
        Me.qmbTxsit05SupRate.Location = New System.Drawing.Point(219, 41)
        Me.qmbTxsit05SupRate.MaxAmount = PCT_MAX
        Me.qmbTxsit05SupRate.MaxLength = 5
        Me.qmbTxsit05SupRate.MinAmount = 0.0R
        Me.qmbTxsit05SupRate.Name = "qmbTxsit05SupRate"
        Me.qmbTxsit05SupRate.ScrollBars = False
        Me.qmbTxsit05SupRate.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05SupRate.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05SupRate.StripTabsFromClipboardText = True
        Me.qmbTxsit05SupRate.TabIndex = 5
        Me.qmbTxsit05SupRate.Text = "56.78"
        Me.qmbTxsit05SupRate.UnformattedValue = "0000005678"
        Me.qmbTxsit05SupRate.WordWrap = False
        '
        'qtbTxsit05Comment
        '
        Me.qtbTxsit05Comment.AllowNegativeNumbers = False
        Me.qtbTxsit05Comment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qtbTxsit05Comment.AssociateLabel = Nothing
        Me.qtbTxsit05Comment.AssociateLabelAutoSize = False
        Me.qtbTxsit05Comment.AssociateLabelHighlightOnFocus = False
        Me.qtbTxsit05Comment.AssociateLabelPadding = 0
        Me.qtbTxsit05Comment.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtbTxsit05Comment.AssociateLabelText = Nothing
        Me.qtbTxsit05Comment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxsit05Comment.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxsit05Comment.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbTxsit05Comment.ChangeBackColorOnFocus = True
        Me.qtbTxsit05Comment.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AllCharacters
        Me.qtbTxsit05Comment.Editable = True
        Me.qtbTxsit05Comment.EnforceLowerCase = False
        Me.qtbTxsit05Comment.EnforceNormalCase = False
        Me.qtbTxsit05Comment.EnforceUpperCase = False
        Me.qtbTxsit05Comment.HasAssociateLabel = False
        Me.qtbTxsit05Comment.Location = New System.Drawing.Point(219, 15)
        Me.qtbTxsit05Comment.MaxLength = 30
        Me.qtbTxsit05Comment.MoneyPrecision = 2
        Me.qtbTxsit05Comment.Name = "qtbTxsit05Comment"
        Me.qtbTxsit05Comment.Size = New System.Drawing.Size(347, 20)
        Me.qtbTxsit05Comment.StripTabsAndNewlinesFromClipboardText = False
        Me.qtbTxsit05Comment.StripTabsFromClipboardText = True
        Me.qtbTxsit05Comment.TabIndex = 3
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(150, 16)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(69, 17)
        Me.TeltanorLabel1.TabIndex = 2
        Me.TeltanorLabel1.Text = "Description"
        Me.TeltanorLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(274, 44)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel6.TabIndex = 6
        Me.TeltanorLabel6.Text = "%"

    End Sub

End Class
