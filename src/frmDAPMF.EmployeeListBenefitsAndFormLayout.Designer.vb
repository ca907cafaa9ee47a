Partial Class frmDAPMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
     Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDAPMF))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'txtTotalFTE
        '
        Me.txtTotalFTE.Name = "txtTotalFTE"
        Me.txtTotalFTE.ReadOnly = True
        Me.txtTotalFTE.ScrollBars = False
        Me.txtTotalFTE.Size = New System.Drawing.Size(60, 20)
        Me.txtTotalFTE.TabIndex = 7
        Me.txtTotalFTE.TabStop = False
        Me.txtTotalFTE.Text = "0.0000"
        Me.txtTotalFTE.UnformattedValue = "0000000000"
        Me.txtTotalFTE.WordWrap = False
        '
        'TeltanorLabel55
        '
        Me.TeltanorLabel55.AutoSize = True
        Me.TeltanorLabel55.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel55.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel55.BorderWidth = 1.3!
        Me.TeltanorLabel55.Location = New System.Drawing.Point(289, 41)
        Me.TeltanorLabel55.Name = "TeltanorLabel55"
        Me.TeltanorLabel55.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel55.Size = New System.Drawing.Size(57, 13)
        Me.TeltanorLabel55.TabIndex = 86
        Me.TeltanorLabel55.Text = "Total FTE:"
        Me.TeltanorLabel55.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.TeltanorLabel55.WillDrawBorder = True
        '
        'lblEmpListMultiEnabled
        '
        Me.lblEmpListMultiEnabled.AutoSize = True
        Me.lblEmpListMultiEnabled.BorderColor = System.Drawing.Color.Blue
        Me.lblEmpListMultiEnabled.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblEmpListMultiEnabled.BorderWidth = 1.3!
        Me.lblEmpListMultiEnabled.Location = New System.Drawing.Point(624, 15)
        Me.lblEmpListMultiEnabled.Name = "lblEmpListMultiEnabled"
        Me.lblEmpListMultiEnabled.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblEmpListMultiEnabled.Size = New System.Drawing.Size(116, 13)
        Me.lblEmpListMultiEnabled.TabIndex = 84
        Me.lblEmpListMultiEnabled.Text = "FTE Multiplier Enabled:"
        Me.lblEmpListMultiEnabled.WillDrawBorder = True
        '
        'TeltanorLabel25
        '
        Me.TeltanorLabel25.AutoSize = True
        Me.TeltanorLabel25.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel25.BorderWidth = 1.3!
        Me.TeltanorLabel25.Location = New System.Drawing.Point(445, 15)
        Me.TeltanorLabel25.Name = "TeltanorLabel25"
        Me.TeltanorLabel25.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.Size = New System.Drawing.Size(74, 13)
        Me.TeltanorLabel25.TabIndex = 82
        Me.TeltanorLabel25.Text = "FTE Multiplier:"
        Me.TeltanorLabel25.WillDrawBorder = True
        '
        'txtEmpListFTEMult
        '
        Me.txtEmpListFTEMult.AutoCompleteCustomSource = False
        Me.txtEmpListFTEMult.AutoCompleteMode = False
        Me.txtEmpListFTEMult.AutoCompleteSource = False
        Me.txtEmpListFTEMult.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtEmpListFTEMult.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEmpListFTEMult.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtEmpListFTEMult.ChangeBackColorOnFocus = True
        Me.txtEmpListFTEMult.CharacterCasing = False
        Me.txtEmpListFTEMult.DisplayZeroWhenEmpty = True
        Me.txtEmpListFTEMult.Editable = False
        Me.txtEmpListFTEMult.FormattedValue = ".0000"
        Me.txtEmpListFTEMult.GridReturnUnformatted = False
        Me.txtEmpListFTEMult.HideSelection = False
        Me.txtEmpListFTEMult.Lines = False
        Me.txtEmpListFTEMult.Location = New System.Drawing.Point(525, 12)
        Me.txtEmpListFTEMult.MaxAmount = 999.9999
        Me.txtEmpListFTEMult.MaxLength = 8
        Me.txtEmpListFTEMult.MinAmount = 0.0R
        Me.txtEmpListFTEMult.MoneyPrecision = 4
        Me.txtEmpListFTEMult.Name = "txtEmpListFTEMult"
        Me.txtEmpListFTEMult.ReadOnly = True
        Me.txtEmpListFTEMult.ScrollBars = False
        Me.txtEmpListFTEMult.Size = New System.Drawing.Size(58, 20)
        Me.txtEmpListFTEMult.TabIndex = 3
        Me.txtEmpListFTEMult.TabStop = False
        Me.txtEmpListFTEMult.Text = ".0000"
        Me.txtEmpListFTEMult.UnformattedLength = 7
        Me.txtEmpListFTEMult.UnformattedValue = "0000000"
        Me.txtEmpListFTEMult.WordWrap = False
        '
        'qmbJobFTE
        '
        Me.qmbJobFTE.AutoCompleteCustomSource = False
        Me.qmbJobFTE.AutoCompleteMode = False
        Me.qmbJobFTE.AutoCompleteSource = False
        Me.qmbJobFTE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbJobFTE.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbJobFTE.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbJobFTE.ChangeBackColorOnFocus = True
        Me.qmbJobFTE.CharacterCasing = False
        Me.qmbJobFTE.DisplayCommas = True
        Me.qmbJobFTE.DisplayZeroWhenEmpty = True
        Me.qmbJobFTE.Editable = False
        Me.qmbJobFTE.FormattedValue = "0.0000"
        Me.qmbJobFTE.GridReturnUnformatted = False
        Me.qmbJobFTE.HideSelection = False
        Me.qmbJobFTE.Lines = False
        Me.qmbJobFTE.Location = New System.Drawing.Point(352, 12)
        Me.qmbJobFTE.MoneyPrecision = 4
        Me.qmbJobFTE.Name = "qmbJobFTE"
        Me.qmbJobFTE.ReadOnly = True
        Me.qmbJobFTE.ScrollBars = False
        Me.qmbJobFTE.Size = New System.Drawing.Size(60, 20)
        Me.qmbJobFTE.TabIndex = 2
        Me.qmbJobFTE.TabStop = False
        Me.qmbJobFTE.Text = "0.0000"
        Me.qmbJobFTE.UnformattedValue = "0000000000"
        Me.qmbJobFTE.WordWrap = False
        '
        'qlJobFTE
        '
        Me.qlJobFTE.AutoSize = True
        Me.qlJobFTE.BorderColor = System.Drawing.Color.Blue
        Me.qlJobFTE.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlJobFTE.BorderWidth = 1.3!
        Me.qlJobFTE.Location = New System.Drawing.Point(276, 15)
        Me.qlJobFTE.Name = "qlJobFTE"
        Me.qlJobFTE.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlJobFTE.Size = New System.Drawing.Size(70, 13)
        Me.qlJobFTE.TabIndex = 3
        Me.qlJobFTE.Text = "Position FTE:"
        Me.qlJobFTE.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.qlJobFTE.WillDrawBorder = True
        '
        'btnSearch
        '
        Me.btnSearch.DisabledImage = Nothing
        Me.btnSearch.DisabledImageFileName = Nothing
        Me.btnSearch.EnabledImage = Nothing
        Me.btnSearch.EnabledImageFileName = Nothing
        Me.btnSearch.HighlightColor = System.Drawing.Color.Blue
        Me.btnSearch.HighlightOnMouseHover = True
        Me.btnSearch.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.btnSearch.HighlightRectOffset = 5
        Me.btnSearch.HighlightWidth = 1.0!
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch.Location = New System.Drawing.Point(221, 9)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(25, 25)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'TeltanorLabel51
        '
        Me.TeltanorLabel51.AutoSize = True
        Me.TeltanorLabel51.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel51.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel51.BorderWidth = 1.3!
        Me.TeltanorLabel51.Location = New System.Drawing.Point(50, 14)
        Me.TeltanorLabel51.Name = "TeltanorLabel51"
        Me.TeltanorLabel51.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel51.Size = New System.Drawing.Size(62, 13)
        Me.TeltanorLabel51.TabIndex = 0
        Me.TeltanorLabel51.Text = "Fiscal Year:"
        Me.TeltanorLabel51.WillDrawBorder = True
        '
        'cboFY
        '
        Me.cboFY.AssociateLabel = Nothing
        Me.cboFY.AssociateLabelAutoSize = False
        Me.cboFY.AssociateLabelHighlightOnFocus = False
        Me.cboFY.AssociateLabelPadding = 0
        Me.cboFY.AssociateLabelPosition = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition)
        Me.cboFY.AssociateLabelText = Nothing
        Me.cboFY.BackColor = System.Drawing.Color.White
        Me.cboFY.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFY.Editable = True
        Me.cboFY.FormattingEnabled = True
        Me.cboFY.GrowOnGotFocus = False
        Me.cboFY.GrowToFit = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs)
        Me.cboFY.HasAssociateLabel = False
        Me.cboFY.IsMasterFile = False
        Me.cboFY.Location = New System.Drawing.Point(118, 11)
        Me.cboFY.Name = "cboFY"
        Me.cboFY.Size = New System.Drawing.Size(38, 21)
        Me.cboFY.TabIndex = 0
        '
        'grdList
        '
        Me.grdList.AllowAddNew = False
        Me.grdList.AllowUserToAddRows = False
        Me.grdList.AllowUserToDeleteRows = False
        Me.grdList.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.grdList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdList.AutoTabInReadOnlyCell = False
        Me.grdList.BackgroundColor = System.Drawing.SystemColors.Control
        Me.grdList.ChangeCellOnRightClick = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdList.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdList.DefaultCellStyle = DataGridViewCellStyle12
        Me.grdList.Editable = True
        Me.grdList.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdList.FileSaveLocation = ""
        Me.grdList.GlobalGLDSYSDistrict = Nothing
        Me.grdList.GridBold = False
        Me.grdList.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdList.GrowingCombo = False
        Me.grdList.HeaderBold = False
        Me.grdList.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdList.ImportAllowFixedLengthFile = False
        Me.grdList.ImportAppendData = True
        Me.grdList.ImportBypassRowsWithDuplicateData = False
        Me.grdList.ImportColumns = 0
        Me.grdList.ImportFileLocation = Nothing
        Me.grdList.ImportFixedLengthFileFilter = ""
        Me.grdList.ImportFixedLengthFileFilterCol = -1
        Me.grdList.ImportMaximumRows = 10000
        Me.grdList.ImportProcessEveryAcctLine = False
        Me.grdList.ImportRemoveHeader = True
        Me.grdList.ImportReturnFixedLengthFileRow = False
        Me.grdList.InterceptTabs = True
        Me.grdList.JustCalculateNoOfPages = False
        Me.grdList.Location = New System.Drawing.Point(5, 65)
        Me.grdList.MultiSelect = False
        Me.grdList.Name = "grdList"
        Me.grdList.Persistence = False
        Me.grdList.PresetNewAccountClassColumnWithWildCards = False
        Me.grdList.ProcessBackTabKeyPressed = False
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdList.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grdList.RowHeight = 22
        Me.grdList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdList.Size = New System.Drawing.Size(785, 337)
        Me.grdList.SmartCombo = False
        Me.grdList.TabIndex = 11
        Me.grdList.WordWrap = True
        '
        'grdBenefits
        '
        Me.grdBenefits.AllowAddNew = False
        Me.grdBenefits.AllowUserToAddRows = False
        Me.grdBenefits.AllowUserToDeleteRows = False
        DataGridViewCellStyle40.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.grdBenefits.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle40
        Me.grdBenefits.AutoTabInReadOnlyCell = False
        Me.grdBenefits.ChangeCellOnRightClick = False
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBenefits.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.grdBenefits.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBenefits.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colBenefitIndex, Me.colName, Me.colSelectFlag, Me.colBenefitType, Me.colBaseAmount, Me.colLimitAmount, Me.colProjectionType, Me.colProjectAmount, Me.colBenefits_No, Me.colBenefits_Name, Me.colVol_Ded_No, Me.colVol_Ded_Name})
        Me.grdBenefits.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.None
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBenefits.DefaultCellStyle = DataGridViewCellStyle42
        Me.grdBenefits.Editable = True
        Me.grdBenefits.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdBenefits.FileSaveLocation = ""
        Me.grdBenefits.GlobalGLDSYSDistrict = Nothing
        Me.grdBenefits.GridBold = False
        Me.grdBenefits.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdBenefits.GrowingCombo = False
        Me.grdBenefits.HeaderBold = False
        Me.grdBenefits.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdBenefits.ImportAllowFixedLengthFile = False
        Me.grdBenefits.ImportAppendData = True
        Me.grdBenefits.ImportBypassRowsWithDuplicateData = False
        Me.grdBenefits.ImportColumns = 0
        Me.grdBenefits.ImportFileLocation = Nothing
        Me.grdBenefits.ImportFixedLengthFileFilter = ""
        Me.grdBenefits.ImportFixedLengthFileFilterCol = -1
        Me.grdBenefits.ImportMaximumRows = 10000
        Me.grdBenefits.ImportProcessEveryAcctLine = False
        Me.grdBenefits.ImportRemoveHeader = True
        Me.grdBenefits.ImportReturnFixedLengthFileRow = False
        Me.grdBenefits.InterceptTabs = True
        Me.grdBenefits.JustCalculateNoOfPages = False
        Me.grdBenefits.Location = New System.Drawing.Point(732, 50)
        Me.grdBenefits.Name = "grdBenefits"
        Me.grdBenefits.Persistence = False
        Me.grdBenefits.PresetNewAccountClassColumnWithWildCards = False
        Me.grdBenefits.ProcessBackTabKeyPressed = False
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBenefits.RowHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.grdBenefits.RowHeight = 22
        Me.grdBenefits.Size = New System.Drawing.Size(72, 59)
        Me.grdBenefits.SmartCombo = False
        Me.grdBenefits.TabIndex = 1
        Me.grdBenefits.Visible = False
        Me.grdBenefits.WordWrap = True
        '
        'colSelectFlag
        '
        Me.colSelectFlag.HeaderText = "Select"
        Me.colSelectFlag.Name = "colSelectFlag"
        Me.colSelectFlag.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colSelectFlag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colSelectFlag.Width = 42
        '
        'qlNoPermissions
        '
        Me.qlNoPermissions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlNoPermissions.BackColor = System.Drawing.SystemColors.Control
        Me.qlNoPermissions.BorderColor = System.Drawing.Color.Blue
        Me.qlNoPermissions.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Solid
        Me.qlNoPermissions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.qlNoPermissions.BorderWidth = 1.3!
        Me.qlNoPermissions.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.qlNoPermissions.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qlNoPermissions.Location = New System.Drawing.Point(12, 235)
        Me.qlNoPermissions.Name = "qlNoPermissions"
        Me.qlNoPermissions.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlNoPermissions.Size = New System.Drawing.Size(799, 431)
        Me.qlNoPermissions.TabIndex = 17
        Me.qlNoPermissions.Text = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apparentl" & _
                "y you do not have permission to access any of these tabs"
        Me.qlNoPermissions.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.qlNoPermissions.WillDrawBorder = True
        '
        'lblDevNote
        '
        Me.lblDevNote.BackColor = System.Drawing.Color.Orange
        Me.lblDevNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDevNote.Location = New System.Drawing.Point(717, 112)
        Me.lblDevNote.Name = "lblDevNote"
        Me.lblDevNote.Size = New System.Drawing.Size(107, 66)
        Me.lblDevNote.TabIndex = 18
        Me.lblDevNote.Text = resources.GetString("lblDevNote.Text")
        Me.lblDevNote.Visible = False
        '
        'qlFY
        '
        Me.qlFY.AutoSize = True
        Me.qlFY.BorderColor = System.Drawing.Color.Blue
        Me.qlFY.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlFY.BorderWidth = 1.3!
        Me.qlFY.Location = New System.Drawing.Point(9, 85)
        Me.qlFY.Name = "qlFY"
        Me.qlFY.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlFY.Size = New System.Drawing.Size(65, 13)
        Me.qlFY.TabIndex = 0
        Me.qlFY.Text = "Fiscal Year: "
        Me.qlFY.WillDrawBorder = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Line"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Benefit Name"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 78
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle44
        Me.DataGridViewTextBoxColumn3.HeaderText = "Base Type"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 37
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle48
        Me.DataGridViewTextBoxColumn4.HeaderText = "Base Amount/%"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridViewTextBoxColumn5.HeaderText = "Limit Amount"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle50
        Me.DataGridViewTextBoxColumn6.HeaderText = "Projection Type"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 59
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle51
        Me.DataGridViewTextBoxColumn7.HeaderText = "Project Amount"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Reference #"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Width = 62
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Reference Name"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.Width = 78
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Vol. Ded. #"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 48
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Vol. Ded. Name"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Width = 78
        '
        'colBenefitIndex
        '
        Me.colBenefitIndex.HeaderText = "Line"
        Me.colBenefitIndex.Name = "colBenefitIndex"
        Me.colBenefitIndex.ReadOnly = True
        Me.colBenefitIndex.Width = 30
        '
        'colName
        '
        Me.colName.HeaderText = "Benefit Name"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        Me.colName.Width = 78
        '
        'colBenefitType
        '
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colBenefitType.DefaultCellStyle = DataGridViewCellStyle52
        Me.colBenefitType.HeaderText = "Base Type"
        Me.colBenefitType.Name = "colBenefitType"
        Me.colBenefitType.ReadOnly = True
        Me.colBenefitType.Width = 37
        '
        'colBaseAmount
        '
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colBaseAmount.DefaultCellStyle = DataGridViewCellStyle53
        Me.colBaseAmount.HeaderText = "Base Amount/%"
        Me.colBaseAmount.Name = "colBaseAmount"
        Me.colBaseAmount.ReadOnly = True
        '
        'colLimitAmount
        '
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colLimitAmount.DefaultCellStyle = DataGridViewCellStyle54
        Me.colLimitAmount.HeaderText = "Limit Amount"
        Me.colLimitAmount.Name = "colLimitAmount"
        Me.colLimitAmount.ReadOnly = True
        '
        'colProjectionType
        '
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colProjectionType.DefaultCellStyle = DataGridViewCellStyle55
        Me.colProjectionType.HeaderText = "Projection Type"
        Me.colProjectionType.Name = "colProjectionType"
        Me.colProjectionType.ReadOnly = True
        Me.colProjectionType.Width = 59
        '
        'colProjectAmount
        '
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colProjectAmount.DefaultCellStyle = DataGridViewCellStyle56
        Me.colProjectAmount.HeaderText = "Project Amount"
        Me.colProjectAmount.Name = "colProjectAmount"
        Me.colProjectAmount.ReadOnly = True
        '
        'colBenefits_No
        '
        Me.colBenefits_No.HeaderText = "Reference #"
        Me.colBenefits_No.Name = "colBenefits_No"
        Me.colBenefits_No.ReadOnly = True
        Me.colBenefits_No.Width = 62
        '
        'colBenefits_Name
        '
        Me.colBenefits_Name.HeaderText = "Reference Name"
        Me.colBenefits_Name.Name = "colBenefits_Name"
        Me.colBenefits_Name.ReadOnly = True
        Me.colBenefits_Name.Width = 78
        '
        'colVol_Ded_No
        '
        Me.colVol_Ded_No.HeaderText = "Vol. Ded. #"
        Me.colVol_Ded_No.Name = "colVol_Ded_No"
        Me.colVol_Ded_No.ReadOnly = True
        Me.colVol_Ded_No.Width = 48
        '
        'colVol_Ded_Name
        '
        Me.colVol_Ded_Name.HeaderText = "Vol. Ded. Name"
        Me.colVol_Ded_Name.Name = "colVol_Ded_Name"
        Me.colVol_Ded_Name.ReadOnly = True
        Me.colVol_Ded_Name.Width = 78
        '
        'UcD_Dist_Position1
        '
        Me.UcD_Dist_Position1.AllowReadonlyBrowsing = False
        Me.UcD_Dist_Position1.BackColor = System.Drawing.Color.Transparent
        Me.UcD_Dist_Position1.Location = New System.Drawing.Point(108, 189)
        Me.UcD_Dist_Position1.Name = "UcD_Dist_Position1"
        Me.UcD_Dist_Position1.PositionNumber = ""
        Me.UcD_Dist_Position1.Size = New System.Drawing.Size(704, 24)
        Me.UcD_Dist_Position1.TabIndex = 13
        '
        'Placement1
        '
        Me.Placement1.BackColor = System.Drawing.Color.Silver
        Me.Placement1.CellAmount = ""
        Me.Placement1.District = Nothing
        Me.Placement1.FiscalYear = Nothing
        Me.Placement1.Location = New System.Drawing.Point(91, 94)
        Me.Placement1.MaximumSize = New System.Drawing.Size(149, 53)
        Me.Placement1.MinimumSize = New System.Drawing.Size(149, 43)
        Me.Placement1.Name = "Placement1"
        Me.Placement1.Range = ""
        Me.Placement1.SalarySchedule = "00"
        Me.Placement1.Size = New System.Drawing.Size(149, 48)
        Me.Placement1.Step = "00"
        Me.Placement1.TabIndex = 12
        Me.Placement1.Title = "Placement"
        '
        'frmDAPMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(824, 692)
        Me.Controls.Add(Me.grdBenefits)
        Me.Controls.Add(Me.UcD_Dist_Position1)
        Me.Controls.Add(Me.qlFY)
        Me.Controls.Add(Me.TabAddresses)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.cboCategory)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.cboJobCode)
        Me.Controls.Add(Me.txtAbbr)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.cboSelectPosition)
        Me.Controls.Add(Me.txtPosition)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.qlNoPermissions)
        Me.Controls.Add(Me.lblDevNote)
        Me.KeyPreview = True
        Me.Name = "frmDAPMF"
        Me.Text = " "
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabAddresses.ResumeLayout(False)
        Me.tabDesc.ResumeLayout(False)
        Me.grpBonusCodes.ResumeLayout(False)
        Me.grpBonusCodes.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tabReq1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.tabReq2.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.tabAccounts.ResumeLayout(False)
        Me.tabAccounts.PerformLayout()
        CType(Me.grdMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabApproval.ResumeLayout(False)
        CType(Me.grdApproval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabList.ResumeLayout(False)
        Me.tabList.PerformLayout()
        CType(Me.grdList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdBenefits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._ApprovalBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
