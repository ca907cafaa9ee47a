#Region "Imports statements"

Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Xaml
Imports TELTANORNetDatabases
Imports Microsoft.Win32
Imports QSSNETBase
Imports TELTANORNetShared.qryBase
Imports TELTANORNetShared.qryCountry
Imports TELTANORNetShared.qryFiller
Imports TELTANORNetShared.qryPayCode
Imports TELTANORNetShared.qryTT06Doc
Imports TELTANORNetShared.qryTT06Indx
Imports TELTANORNetDatabases.CommonDB
Imports TELTANORNetShared.Common
#End Region

Partial Public Class frmTT06MF
    Inherits System.Windows.Forms.Form

    <DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Me.qmbTxsit05Over25.Name = "qmbTxsit05Over25"
        Me.qmbTxsit05Over25.ReadOnly = True
        Me.qmbTxsit05Over25.ScrollBars = False
        Me.qmbTxsit05Over25.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over25.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over25.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over25.TabIndex = 42
        Me.qmbTxsit05Over25.TabStop = False
        Me.qmbTxsit05Over25.Text = "0"
        Me.qmbTxsit05Over25.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over25.WordWrap = False
        '
        'qmbTxsit05Over26
        '
        Me.qmbTxsit05Over26.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over26.AutoCompleteMode = False
        Me.qmbTxsit05Over26.AutoCompleteSource = False
        Me.qmbTxsit05Over26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over26.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over26.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over26.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over26.CharacterCasing = False
        Me.qmbTxsit05Over26.DisplayCommas = True
        Me.qmbTxsit05Over26.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over26.Editable = False
        Me.qmbTxsit05Over26.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over26.FormattedValue = "0"
        Me.qmbTxsit05Over26.GridReturnUnformatted = False
        Me.qmbTxsit05Over26.HideSelection = False
        Me.qmbTxsit05Over26.Lines = False
        Me.qmbTxsit05Over26.Location = New System.Drawing.Point(12, 284)
        Me.qmbTxsit05Over26.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over26.MaxLength = 7
        Me.qmbTxsit05Over26.MinAmount = 0R
        Me.qmbTxsit05Over26.MoneyPrecision = 0
        Me.qmbTxsit05Over26.Name = "qmbTxsit05Over26"
        Me.qmbTxsit05Over26.ReadOnly = True
        Me.qmbTxsit05Over26.ScrollBars = False
        Me.qmbTxsit05Over26.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over26.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over26.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over26.TabIndex = 49
        Me.qmbTxsit05Over26.TabStop = False
        Me.qmbTxsit05Over26.Text = "0"
        Me.qmbTxsit05Over26.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over26.WordWrap = False
        '
        'qmbTxsit05Over27
        '
        Me.qmbTxsit05Over27.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over27.AutoCompleteMode = False
        Me.qmbTxsit05Over27.AutoCompleteSource = False
        Me.qmbTxsit05Over27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over27.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over27.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over27.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over27.CharacterCasing = False
        Me.qmbTxsit05Over27.DisplayCommas = True
        Me.qmbTxsit05Over27.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over27.Editable = False
        Me.qmbTxsit05Over27.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over27.FormattedValue = "0"
        Me.qmbTxsit05Over27.GridReturnUnformatted = False
        Me.qmbTxsit05Over27.HideSelection = False
        Me.qmbTxsit05Over27.Lines = False
        Me.qmbTxsit05Over27.Location = New System.Drawing.Point(12, 310)
        Me.qmbTxsit05Over27.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over27.MaxLength = 7
        Me.qmbTxsit05Over27.MinAmount = 0R
        Me.qmbTxsit05Over27.MoneyPrecision = 0
        Me.qmbTxsit05Over27.Name = "qmbTxsit05Over27"
        Me.qmbTxsit05Over27.ReadOnly = True
        Me.qmbTxsit05Over27.ScrollBars = False
        Me.qmbTxsit05Over27.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over27.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over27.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over27.TabIndex = 56
        Me.qmbTxsit05Over27.TabStop = False
        Me.qmbTxsit05Over27.Text = "0"
        Me.qmbTxsit05Over27.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over27.WordWrap = False
        '
        'qmbTxsit05Over28
        '
        Me.qmbTxsit05Over28.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over28.AutoCompleteMode = False
        Me.qmbTxsit05Over28.AutoCompleteSource = False
        Me.qmbTxsit05Over28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over28.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over28.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over28.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over28.CharacterCasing = False
        Me.qmbTxsit05Over28.DisplayCommas = True
        Me.qmbTxsit05Over28.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over28.Editable = False
        Me.qmbTxsit05Over28.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over28.FormattedValue = "0"
        Me.qmbTxsit05Over28.GridReturnUnformatted = False
        Me.qmbTxsit05Over28.HideSelection = False
        Me.qmbTxsit05Over28.Lines = False
        Me.qmbTxsit05Over28.Location = New System.Drawing.Point(12, 336)
        Me.qmbTxsit05Over28.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over28.MaxLength = 7
        Me.qmbTxsit05Over28.MinAmount = 0R
        Me.qmbTxsit05Over28.MoneyPrecision = 0
        Me.qmbTxsit05Over28.Name = "qmbTxsit05Over28"
        Me.qmbTxsit05Over28.ReadOnly = True
        Me.qmbTxsit05Over28.ScrollBars = False
        Me.qmbTxsit05Over28.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over28.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over28.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over28.TabIndex = 63
        Me.qmbTxsit05Over28.TabStop = False
        Me.qmbTxsit05Over28.Text = "0"
        Me.qmbTxsit05Over28.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over28.WordWrap = False
        '
        'qmbTxsit05Over29
        '
        Me.qmbTxsit05Over29.AutoCompleteCustomSource = False
        Me.qmbTxsit05Over29.AutoCompleteMode = False
        Me.qmbTxsit05Over29.AutoCompleteSource = False
        Me.qmbTxsit05Over29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over29.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05Over29.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05Over29.ChangeBackColorOnFocus = True
        Me.qmbTxsit05Over29.CharacterCasing = False
        Me.qmbTxsit05Over29.DisplayCommas = True
        Me.qmbTxsit05Over29.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05Over29.Editable = False
        Me.qmbTxsit05Over29.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05Over29.FormattedValue = "0"
        Me.qmbTxsit05Over29.GridReturnUnformatted = False
        Me.qmbTxsit05Over29.HideSelection = False
        Me.qmbTxsit05Over29.Lines = False
        Me.qmbTxsit05Over29.Location = New System.Drawing.Point(12, 362)
        Me.qmbTxsit05Over29.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05Over29.MaxLength = 7
        Me.qmbTxsit05Over29.MinAmount = 0R
        Me.qmbTxsit05Over29.MoneyPrecision = 0
        Me.qmbTxsit05Over29.Name = "qmbTxsit05Over29"
        Me.qmbTxsit05Over29.ReadOnly = True
        Me.qmbTxsit05Over29.ScrollBars = False
        Me.qmbTxsit05Over29.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05Over29.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05Over29.StripTabsFromClipboardText = True
        Me.qmbTxsit05Over29.TabIndex = 70
        Me.qmbTxsit05Over29.TabStop = False
        Me.qmbTxsit05Over29.Text = "0"
        Me.qmbTxsit05Over29.UnformattedValue = "0000000000"
        Me.qmbTxsit05Over29.WordWrap = False
        '
        'qmbTxsit05NotOver20
        '
        Me.qmbTxsit05NotOver20.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver20.AutoCompleteMode = False
        Me.qmbTxsit05NotOver20.AutoCompleteSource = False
        Me.qmbTxsit05NotOver20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver20.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver20.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver20.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver20.CharacterCasing = False
        Me.qmbTxsit05NotOver20.DisplayCommas = True
        Me.qmbTxsit05NotOver20.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver20.Editable = True
        Me.qmbTxsit05NotOver20.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver20.FormattedValue = "0"
        Me.qmbTxsit05NotOver20.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver20.HideSelection = False
        Me.qmbTxsit05NotOver20.Lines = False
        Me.qmbTxsit05NotOver20.Location = New System.Drawing.Point(100, 128)
        Me.qmbTxsit05NotOver20.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver20.MaxLength = 7
        Me.qmbTxsit05NotOver20.MinAmount = 0R
        Me.qmbTxsit05NotOver20.MoneyPrecision = 0
        Me.qmbTxsit05NotOver20.Name = "qmbTxsit05NotOver20"
        Me.qmbTxsit05NotOver20.ScrollBars = False
        Me.qmbTxsit05NotOver20.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver20.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver20.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver20.TabIndex = 8
        Me.qmbTxsit05NotOver20.Text = "0"
        Me.qmbTxsit05NotOver20.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver20.WordWrap = False
        '
        'qmbTxsit05NotOver21
        '
        Me.qmbTxsit05NotOver21.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver21.AutoCompleteMode = False
        Me.qmbTxsit05NotOver21.AutoCompleteSource = False
        Me.qmbTxsit05NotOver21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver21.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver21.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver21.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver21.CharacterCasing = False
        Me.qmbTxsit05NotOver21.DisplayCommas = True
        Me.qmbTxsit05NotOver21.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver21.Editable = True
        Me.qmbTxsit05NotOver21.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver21.FormattedValue = "0"
        Me.qmbTxsit05NotOver21.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver21.HideSelection = False
        Me.qmbTxsit05NotOver21.Lines = False
        Me.qmbTxsit05NotOver21.Location = New System.Drawing.Point(100, 154)
        Me.qmbTxsit05NotOver21.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver21.MaxLength = 7
        Me.qmbTxsit05NotOver21.MinAmount = 0R
        Me.qmbTxsit05NotOver21.MoneyPrecision = 0
        Me.qmbTxsit05NotOver21.Name = "qmbTxsit05NotOver21"
        Me.qmbTxsit05NotOver21.ScrollBars = False
        Me.qmbTxsit05NotOver21.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver21.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver21.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver21.TabIndex = 15
        Me.qmbTxsit05NotOver21.Text = "0"
        Me.qmbTxsit05NotOver21.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver21.WordWrap = False
        '
        'qmbTxsit05NotOver22
        '
        Me.qmbTxsit05NotOver22.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver22.AutoCompleteMode = False
        Me.qmbTxsit05NotOver22.AutoCompleteSource = False
        Me.qmbTxsit05NotOver22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver22.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver22.CharacterCasing = False
        Me.qmbTxsit05NotOver22.DisplayCommas = True
        Me.qmbTxsit05NotOver22.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver22.Editable = True
        Me.qmbTxsit05NotOver22.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver22.FormattedValue = "0"
        Me.qmbTxsit05NotOver22.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver22.HideSelection = False
        Me.qmbTxsit05NotOver22.Lines = False
        Me.qmbTxsit05NotOver22.Location = New System.Drawing.Point(100, 180)
        Me.qmbTxsit05NotOver22.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver22.MaxLength = 7
        Me.qmbTxsit05NotOver22.MinAmount = 0R
        Me.qmbTxsit05NotOver22.MoneyPrecision = 0
        Me.qmbTxsit05NotOver22.Name = "qmbTxsit05NotOver22"
        Me.qmbTxsit05NotOver22.ScrollBars = False
        Me.qmbTxsit05NotOver22.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver22.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver22.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver22.TabIndex = 22
        Me.qmbTxsit05NotOver22.Text = "0"
        Me.qmbTxsit05NotOver22.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver22.WordWrap = False
        '
        'qmbTxsit05NotOver23
        '
        Me.qmbTxsit05NotOver23.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver23.AutoCompleteMode = False
        Me.qmbTxsit05NotOver23.AutoCompleteSource = False
        Me.qmbTxsit05NotOver23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver23.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver23.CharacterCasing = False
        Me.qmbTxsit05NotOver23.DisplayCommas = True
        Me.qmbTxsit05NotOver23.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver23.Editable = True
        Me.qmbTxsit05NotOver23.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver23.FormattedValue = "0"
        Me.qmbTxsit05NotOver23.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver23.HideSelection = False
        Me.qmbTxsit05NotOver23.Lines = False
        Me.qmbTxsit05NotOver23.Location = New System.Drawing.Point(100, 206)
        Me.qmbTxsit05NotOver23.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver23.MaxLength = 7
        Me.qmbTxsit05NotOver23.MinAmount = 0R
        Me.qmbTxsit05NotOver23.MoneyPrecision = 0
        Me.qmbTxsit05NotOver23.Name = "qmbTxsit05NotOver23"
        Me.qmbTxsit05NotOver23.ScrollBars = False
        Me.qmbTxsit05NotOver23.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver23.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver23.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver23.TabIndex = 29
        Me.qmbTxsit05NotOver23.Text = "0"
        Me.qmbTxsit05NotOver23.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver23.WordWrap = False
        '
        'qmbTxsit05NotOver24
        '
        Me.qmbTxsit05NotOver24.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver24.AutoCompleteMode = False
        Me.qmbTxsit05NotOver24.AutoCompleteSource = False
        Me.qmbTxsit05NotOver24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver24.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver24.CharacterCasing = False
        Me.qmbTxsit05NotOver24.DisplayCommas = True
        Me.qmbTxsit05NotOver24.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver24.Editable = True
        Me.qmbTxsit05NotOver24.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver24.FormattedValue = "0"
        Me.qmbTxsit05NotOver24.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver24.HideSelection = False
        Me.qmbTxsit05NotOver24.Lines = False
        Me.qmbTxsit05NotOver24.Location = New System.Drawing.Point(100, 232)
        Me.qmbTxsit05NotOver24.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver24.MaxLength = 7
        Me.qmbTxsit05NotOver24.MinAmount = 0R
        Me.qmbTxsit05NotOver24.MoneyPrecision = 0
        Me.qmbTxsit05NotOver24.Name = "qmbTxsit05NotOver24"
        Me.qmbTxsit05NotOver24.ScrollBars = False
        Me.qmbTxsit05NotOver24.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver24.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver24.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver24.TabIndex = 36
        Me.qmbTxsit05NotOver24.Text = "0"
        Me.qmbTxsit05NotOver24.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver24.WordWrap = False
        '
        'qmbTxsit05NotOver25
        '
        Me.qmbTxsit05NotOver25.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver25.AutoCompleteMode = False
        Me.qmbTxsit05NotOver25.AutoCompleteSource = False
        Me.qmbTxsit05NotOver25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver25.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver25.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver25.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver25.CharacterCasing = False
        Me.qmbTxsit05NotOver25.DisplayCommas = True
        Me.qmbTxsit05NotOver25.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver25.Editable = True
        Me.qmbTxsit05NotOver25.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver25.FormattedValue = "0"
        Me.qmbTxsit05NotOver25.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver25.HideSelection = False
        Me.qmbTxsit05NotOver25.Lines = False
        Me.qmbTxsit05NotOver25.Location = New System.Drawing.Point(100, 258)
        Me.qmbTxsit05NotOver25.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver25.MaxLength = 7
        Me.qmbTxsit05NotOver25.MinAmount = 0R
        Me.qmbTxsit05NotOver25.MoneyPrecision = 0
        Me.qmbTxsit05NotOver25.Name = "qmbTxsit05NotOver25"
        Me.qmbTxsit05NotOver25.ScrollBars = False
        Me.qmbTxsit05NotOver25.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver25.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver25.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver25.TabIndex = 43
        Me.qmbTxsit05NotOver25.Text = "0"
        Me.qmbTxsit05NotOver25.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver25.WordWrap = False
        '
        'qmbTxsit05NotOver26
        '
        Me.qmbTxsit05NotOver26.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver26.AutoCompleteMode = False
        Me.qmbTxsit05NotOver26.AutoCompleteSource = False
        Me.qmbTxsit05NotOver26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver26.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver26.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver26.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver26.CharacterCasing = False
        Me.qmbTxsit05NotOver26.DisplayCommas = True
        Me.qmbTxsit05NotOver26.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver26.Editable = True
        Me.qmbTxsit05NotOver26.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver26.FormattedValue = "0"
        Me.qmbTxsit05NotOver26.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver26.HideSelection = False
        Me.qmbTxsit05NotOver26.Lines = False
        Me.qmbTxsit05NotOver26.Location = New System.Drawing.Point(100, 284)
        Me.qmbTxsit05NotOver26.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver26.MaxLength = 7
        Me.qmbTxsit05NotOver26.MinAmount = 0R
        Me.qmbTxsit05NotOver26.MoneyPrecision = 0
        Me.qmbTxsit05NotOver26.Name = "qmbTxsit05NotOver26"
        Me.qmbTxsit05NotOver26.ScrollBars = False
        Me.qmbTxsit05NotOver26.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver26.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver26.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver26.TabIndex = 50
        Me.qmbTxsit05NotOver26.Text = "0"
        Me.qmbTxsit05NotOver26.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver26.WordWrap = False
        '
        'qmbTxsit05NotOver27
        '
        Me.qmbTxsit05NotOver27.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver27.AutoCompleteMode = False
        Me.qmbTxsit05NotOver27.AutoCompleteSource = False
        Me.qmbTxsit05NotOver27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver27.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver27.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver27.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver27.CharacterCasing = False
        Me.qmbTxsit05NotOver27.DisplayCommas = True
        Me.qmbTxsit05NotOver27.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver27.Editable = True
        Me.qmbTxsit05NotOver27.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver27.FormattedValue = "0"
        Me.qmbTxsit05NotOver27.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver27.HideSelection = False
        Me.qmbTxsit05NotOver27.Lines = False
        Me.qmbTxsit05NotOver27.Location = New System.Drawing.Point(100, 310)
        Me.qmbTxsit05NotOver27.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver27.MaxLength = 7
        Me.qmbTxsit05NotOver27.MinAmount = 0R
        Me.qmbTxsit05NotOver27.MoneyPrecision = 0
        Me.qmbTxsit05NotOver27.Name = "qmbTxsit05NotOver27"
        Me.qmbTxsit05NotOver27.ScrollBars = False
        Me.qmbTxsit05NotOver27.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver27.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver27.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver27.TabIndex = 57
        Me.qmbTxsit05NotOver27.Text = "0"
        Me.qmbTxsit05NotOver27.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver27.WordWrap = False
        '
        'qmbTxsit05NotOver28
        '
        Me.qmbTxsit05NotOver28.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver28.AutoCompleteMode = False
        Me.qmbTxsit05NotOver28.AutoCompleteSource = False
        Me.qmbTxsit05NotOver28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver28.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver28.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver28.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver28.CharacterCasing = False
        Me.qmbTxsit05NotOver28.DisplayCommas = True
        Me.qmbTxsit05NotOver28.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver28.Editable = True
        Me.qmbTxsit05NotOver28.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver28.FormattedValue = "0"
        Me.qmbTxsit05NotOver28.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver28.HideSelection = False
        Me.qmbTxsit05NotOver28.Lines = False
        Me.qmbTxsit05NotOver28.Location = New System.Drawing.Point(100, 336)
        Me.qmbTxsit05NotOver28.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver28.MaxLength = 7
        Me.qmbTxsit05NotOver28.MinAmount = 0R
        Me.qmbTxsit05NotOver28.MoneyPrecision = 0
        Me.qmbTxsit05NotOver28.Name = "qmbTxsit05NotOver28"
        Me.qmbTxsit05NotOver28.ScrollBars = False
        Me.qmbTxsit05NotOver28.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver28.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver28.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver28.TabIndex = 64
        Me.qmbTxsit05NotOver28.Text = "0"
        Me.qmbTxsit05NotOver28.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver28.WordWrap = False
        '
        'qmbTxsit05NotOver29
        '
        Me.qmbTxsit05NotOver29.AutoCompleteCustomSource = False
        Me.qmbTxsit05NotOver29.AutoCompleteMode = False
        Me.qmbTxsit05NotOver29.AutoCompleteSource = False
        Me.qmbTxsit05NotOver29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver29.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05NotOver29.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05NotOver29.ChangeBackColorOnFocus = True
        Me.qmbTxsit05NotOver29.CharacterCasing = False
        Me.qmbTxsit05NotOver29.DisplayCommas = True
        Me.qmbTxsit05NotOver29.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05NotOver29.Editable = True
        Me.qmbTxsit05NotOver29.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxsit05NotOver29.FormattedValue = "0"
        Me.qmbTxsit05NotOver29.GridReturnUnformatted = False
        Me.qmbTxsit05NotOver29.HideSelection = False
        Me.qmbTxsit05NotOver29.Lines = False
        Me.qmbTxsit05NotOver29.Location = New System.Drawing.Point(100, 362)
        Me.qmbTxsit05NotOver29.MaxAmount = OVER_NOTOVER_MAX
        Me.qmbTxsit05NotOver29.MaxLength = 7
        Me.qmbTxsit05NotOver29.MinAmount = 0R
        Me.qmbTxsit05NotOver29.MoneyPrecision = 0
        Me.qmbTxsit05NotOver29.Name = "qmbTxsit05NotOver29"
        Me.qmbTxsit05NotOver29.ScrollBars = False
        Me.qmbTxsit05NotOver29.Size = New System.Drawing.Size(85, 20)
        Me.qmbTxsit05NotOver29.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05NotOver29.StripTabsFromClipboardText = True
        Me.qmbTxsit05NotOver29.TabIndex = 71
        Me.qmbTxsit05NotOver29.Text = "0"
        Me.qmbTxsit05NotOver29.UnformattedValue = "0000000000"
        Me.qmbTxsit05NotOver29.WordWrap = False
        '
        'qmbTxsit05TaxPct20
        '
        Me.qmbTxsit05TaxPct20.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct20.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct20.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct20.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct20.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct20.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct20.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct20.CharacterCasing = False
        Me.qmbTxsit05TaxPct20.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct20.Editable = True
        Me.qmbTxsit05TaxPct20.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct20.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct20.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct20.HideSelection = False
        Me.qmbTxsit05TaxPct20.Lines = False
        Me.qmbTxsit05TaxPct20.Location = New System.Drawing.Point(200, 128)
        Me.qmbTxsit05TaxPct20.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct20.MaxLength = 5
        Me.qmbTxsit05TaxPct20.MinAmount = 0R
        Me.qmbTxsit05TaxPct20.Name = "qmbTxsit05TaxPct20"
        Me.qmbTxsit05TaxPct20.ScrollBars = False
        Me.qmbTxsit05TaxPct20.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct20.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct20.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct20.TabIndex = 9
        Me.qmbTxsit05TaxPct20.Text = ".00"
        Me.qmbTxsit05TaxPct20.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct20.WordWrap = False
        '
        'qmbTxsit05TaxPct21
        '
        Me.qmbTxsit05TaxPct21.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct21.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct21.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct21.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct21.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct21.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct21.CharacterCasing = False
        Me.qmbTxsit05TaxPct21.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct21.Editable = True
        Me.qmbTxsit05TaxPct21.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct21.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct21.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct21.HideSelection = False
        Me.qmbTxsit05TaxPct21.Lines = False
        Me.qmbTxsit05TaxPct21.Location = New System.Drawing.Point(200, 154)
        Me.qmbTxsit05TaxPct21.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct21.MaxLength = 5
        Me.qmbTxsit05TaxPct21.MinAmount = 0R
        Me.qmbTxsit05TaxPct21.Name = "qmbTxsit05TaxPct21"
        Me.qmbTxsit05TaxPct21.ScrollBars = False
        Me.qmbTxsit05TaxPct21.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct21.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct21.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct21.TabIndex = 16
        Me.qmbTxsit05TaxPct21.Text = ".00"
        Me.qmbTxsit05TaxPct21.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct21.WordWrap = False
        '
        'qmbTxsit05TaxPct22
        '
        Me.qmbTxsit05TaxPct22.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct22.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct22.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct22.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct22.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct22.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct22.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct22.CharacterCasing = False
        Me.qmbTxsit05TaxPct22.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct22.Editable = True
        Me.qmbTxsit05TaxPct22.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct22.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct22.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct22.HideSelection = False
        Me.qmbTxsit05TaxPct22.Lines = False
        Me.qmbTxsit05TaxPct22.Location = New System.Drawing.Point(200, 180)
        Me.qmbTxsit05TaxPct22.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct22.MaxLength = 5
        Me.qmbTxsit05TaxPct22.MinAmount = 0R
        Me.qmbTxsit05TaxPct22.Name = "qmbTxsit05TaxPct22"
        Me.qmbTxsit05TaxPct22.ScrollBars = False
        Me.qmbTxsit05TaxPct22.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct22.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct22.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct22.TabIndex = 23
        Me.qmbTxsit05TaxPct22.Text = ".00"
        Me.qmbTxsit05TaxPct22.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct22.WordWrap = False
        '
        'qmbTxsit05TaxPct23
        '
        Me.qmbTxsit05TaxPct23.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct23.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct23.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct23.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct23.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct23.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct23.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct23.CharacterCasing = False
        Me.qmbTxsit05TaxPct23.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct23.Editable = True
        Me.qmbTxsit05TaxPct23.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct23.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct23.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct23.HideSelection = False
        Me.qmbTxsit05TaxPct23.Lines = False
        Me.qmbTxsit05TaxPct23.Location = New System.Drawing.Point(200, 206)
        Me.qmbTxsit05TaxPct23.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct23.MaxLength = 5
        Me.qmbTxsit05TaxPct23.MinAmount = 0R
        Me.qmbTxsit05TaxPct23.Name = "qmbTxsit05TaxPct23"
        Me.qmbTxsit05TaxPct23.ScrollBars = False
        Me.qmbTxsit05TaxPct23.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct23.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct23.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct23.TabIndex = 30
        Me.qmbTxsit05TaxPct23.Text = ".00"
        Me.qmbTxsit05TaxPct23.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct23.WordWrap = False
        '
        'qmbTxsit05TaxPct24
        '
        Me.qmbTxsit05TaxPct24.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct24.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct24.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct24.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct24.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct24.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct24.CharacterCasing = False
        Me.qmbTxsit05TaxPct24.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct24.Editable = True
        Me.qmbTxsit05TaxPct24.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct24.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct24.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct24.HideSelection = False
        Me.qmbTxsit05TaxPct24.Lines = False
        Me.qmbTxsit05TaxPct24.Location = New System.Drawing.Point(200, 232)
        Me.qmbTxsit05TaxPct24.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct24.MaxLength = 5
        Me.qmbTxsit05TaxPct24.MinAmount = 0R
        Me.qmbTxsit05TaxPct24.Name = "qmbTxsit05TaxPct24"
        Me.qmbTxsit05TaxPct24.ScrollBars = False
        Me.qmbTxsit05TaxPct24.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct24.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct24.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct24.TabIndex = 37
        Me.qmbTxsit05TaxPct24.Text = ".00"
        Me.qmbTxsit05TaxPct24.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct24.WordWrap = False
        '
        'qmbTxsit05TaxPct25
        '
        Me.qmbTxsit05TaxPct25.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct25.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct25.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct25.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct25.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct25.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct25.CharacterCasing = False
        Me.qmbTxsit05TaxPct25.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct25.Editable = True
        Me.qmbTxsit05TaxPct25.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct25.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct25.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct25.HideSelection = False
        Me.qmbTxsit05TaxPct25.Lines = False
        Me.qmbTxsit05TaxPct25.Location = New System.Drawing.Point(200, 258)
        Me.qmbTxsit05TaxPct25.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct25.MaxLength = 5
        Me.qmbTxsit05TaxPct25.MinAmount = 0R
        Me.qmbTxsit05TaxPct25.Name = "qmbTxsit05TaxPct25"
        Me.qmbTxsit05TaxPct25.ScrollBars = False
        Me.qmbTxsit05TaxPct25.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct25.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct25.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct25.TabIndex = 44
        Me.qmbTxsit05TaxPct25.Text = ".00"
        Me.qmbTxsit05TaxPct25.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct25.WordWrap = False
        '
        'qmbTxsit05TaxPct26
        '
        Me.qmbTxsit05TaxPct26.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct26.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct26.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct26.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct26.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct26.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct26.CharacterCasing = False
        Me.qmbTxsit05TaxPct26.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct26.Editable = True
        Me.qmbTxsit05TaxPct26.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct26.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct26.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct26.HideSelection = False
        Me.qmbTxsit05TaxPct26.Lines = False
        Me.qmbTxsit05TaxPct26.Location = New System.Drawing.Point(200, 284)
        Me.qmbTxsit05TaxPct26.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct26.MaxLength = 5
        Me.qmbTxsit05TaxPct26.MinAmount = 0R
        Me.qmbTxsit05TaxPct26.Name = "qmbTxsit05TaxPct26"
        Me.qmbTxsit05TaxPct26.ScrollBars = False
        Me.qmbTxsit05TaxPct26.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct26.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct26.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct26.TabIndex = 51
        Me.qmbTxsit05TaxPct26.Text = ".00"
        Me.qmbTxsit05TaxPct26.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct26.WordWrap = False
        '
        'qmbTxsit05TaxPct27
        '
        Me.qmbTxsit05TaxPct27.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct27.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct27.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct27.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct27.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct27.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct27.CharacterCasing = False
        Me.qmbTxsit05TaxPct27.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct27.Editable = True
        Me.qmbTxsit05TaxPct27.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct27.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct27.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct27.HideSelection = False
        Me.qmbTxsit05TaxPct27.Lines = False
        Me.qmbTxsit05TaxPct27.Location = New System.Drawing.Point(200, 310)
        Me.qmbTxsit05TaxPct27.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct27.MaxLength = 5
        Me.qmbTxsit05TaxPct27.MinAmount = 0R
        Me.qmbTxsit05TaxPct27.Name = "qmbTxsit05TaxPct27"
        Me.qmbTxsit05TaxPct27.ScrollBars = False
        Me.qmbTxsit05TaxPct27.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct27.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct27.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct27.TabIndex = 58
        Me.qmbTxsit05TaxPct27.Text = ".00"
        Me.qmbTxsit05TaxPct27.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct27.WordWrap = False
        '
        'qmbTxsit05TaxPct28
        '
        Me.qmbTxsit05TaxPct28.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct28.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct28.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct28.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct28.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct28.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct28.CharacterCasing = False
        Me.qmbTxsit05TaxPct28.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct28.Editable = True
        Me.qmbTxsit05TaxPct28.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct28.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct28.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct28.HideSelection = False
        Me.qmbTxsit05TaxPct28.Lines = False
        Me.qmbTxsit05TaxPct28.Location = New System.Drawing.Point(200, 336)
        Me.qmbTxsit05TaxPct28.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct28.MaxLength = 5
        Me.qmbTxsit05TaxPct28.MinAmount = 0R
        Me.qmbTxsit05TaxPct28.Name = "qmbTxsit05TaxPct28"
        Me.qmbTxsit05TaxPct28.ScrollBars = False
        Me.qmbTxsit05TaxPct28.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct28.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct28.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct28.TabIndex = 65
        Me.qmbTxsit05TaxPct28.Text = ".00"
        Me.qmbTxsit05TaxPct28.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct28.WordWrap = False
        '
        'qmbTxsit05TaxPct29
        '
        Me.qmbTxsit05TaxPct29.AutoCompleteCustomSource = False
        Me.qmbTxsit05TaxPct29.AutoCompleteMode = False
        Me.qmbTxsit05TaxPct29.AutoCompleteSource = False
        Me.qmbTxsit05TaxPct29.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct29.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsit05TaxPct29.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsit05TaxPct29.ChangeBackColorOnFocus = True
        Me.qmbTxsit05TaxPct29.CharacterCasing = False
        Me.qmbTxsit05TaxPct29.DisplayZeroWhenEmpty = True
        Me.qmbTxsit05TaxPct29.Editable = True
        Me.qmbTxsit05TaxPct29.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxsit05TaxPct29.FormattedValue = ".00"
        Me.qmbTxsit05TaxPct29.GridReturnUnformatted = False
        Me.qmbTxsit05TaxPct29.HideSelection = False
        Me.qmbTxsit05TaxPct29.Lines = False
        Me.qmbTxsit05TaxPct29.Location = New System.Drawing.Point(200, 362)
        Me.qmbTxsit05TaxPct29.MaxAmount = PCT_MAX
        Me.qmbTxsit05TaxPct29.MaxLength = 5
        Me.qmbTxsit05TaxPct29.MinAmount = 0R
        Me.qmbTxsit05TaxPct29.Name = "qmbTxsit05TaxPct29"
        Me.qmbTxsit05TaxPct29.ScrollBars = False
        Me.qmbTxsit05TaxPct29.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxsit05TaxPct29.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxsit05TaxPct29.StripTabsFromClipboardText = True
        Me.qmbTxsit05TaxPct29.TabIndex = 72
        Me.qmbTxsit05TaxPct29.Text = ".00"
        Me.qmbTxsit05TaxPct29.UnformattedValue = "0000000000"
        Me.qmbTxsit05TaxPct29.WordWrap = False
        '
        'qlTxsit05Over20
        '
        Me.qlTxsit05Over20.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over20.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over20.BorderWidth = 1.3!
        Me.qlTxsit05Over20.Location = New System.Drawing.Point(283, 131)
        Me.qlTxsit05Over20.Name = "qlTxsit05Over20"
        Me.qlTxsit05Over20.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over20.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over20.TabIndex = 11
        Me.qlTxsit05Over20.Text = "0"
        Me.qlTxsit05Over20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over20.WillDrawBorder = True
        '
        'qlTxsit05Over21
        '
        Me.qlTxsit05Over21.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over21.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over21.BorderWidth = 1.3!
        Me.qlTxsit05Over21.Location = New System.Drawing.Point(283, 157)
        Me.qlTxsit05Over21.Name = "qlTxsit05Over21"
        Me.qlTxsit05Over21.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over21.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over21.TabIndex = 18
        Me.qlTxsit05Over21.Text = "0"
        Me.qlTxsit05Over21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over21.WillDrawBorder = True
        '
        'qlTxsit05Over22
        '
        Me.qlTxsit05Over22.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over22.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over22.BorderWidth = 1.3!
        Me.qlTxsit05Over22.Location = New System.Drawing.Point(283, 183)
        Me.qlTxsit05Over22.Name = "qlTxsit05Over22"
        Me.qlTxsit05Over22.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over22.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over22.TabIndex = 25
        Me.qlTxsit05Over22.Text = "0"
        Me.qlTxsit05Over22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over22.WillDrawBorder = True
        '
        'qlTxsit05Over23
        '
        Me.qlTxsit05Over23.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over23.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over23.BorderWidth = 1.3!
        Me.qlTxsit05Over23.Location = New System.Drawing.Point(283, 209)
        Me.qlTxsit05Over23.Name = "qlTxsit05Over23"
        Me.qlTxsit05Over23.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over23.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over23.TabIndex = 32
        Me.qlTxsit05Over23.Text = "0"
        Me.qlTxsit05Over23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over23.WillDrawBorder = True
        '
        'qlTxsit05Over24
        '
        Me.qlTxsit05Over24.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over24.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsit05Over24.BorderWidth = 1.3!
        Me.qlTxsit05Over24.Location = New System.Drawing.Point(283, 235)
        Me.qlTxsit05Over24.Name = "qlTxsit05Over24"
        Me.qlTxsit05Over24.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsit05Over24.Size = New System.Drawing.Size(75, 13)
        Me.qlTxsit05Over24.TabIndex = 39
        Me.qlTxsit05Over24.Text = "0"
        Me.qlTxsit05Over24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsit05Over24.WillDrawBorder = True
        '
    End Sub
End Class
