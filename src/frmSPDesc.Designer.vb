<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSPDesc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.qgrdStatDedDesc = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.qgrdDistrictSettings = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsbExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.qcmbStatDedOption = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.qgrdStatDedDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.qgrdDistrictSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(813, 24)
        Me.MenuStrip1.TabIndex = 259
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit, Me.ToolStripSeparator8, Me.mnuPrintScreen})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuExit.Size = New System.Drawing.Size(169, 22)
        Me.mnuExit.Text = "Cancel/Close"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(166, 6)
        '
        'mnuPrintScreen
        '
        Me.mnuPrintScreen.Name = "mnuPrintScreen"
        Me.mnuPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuPrintScreen.Size = New System.Drawing.Size(169, 22)
        Me.mnuPrintScreen.Text = "Print Screen"
        '
        'qgrdStatDedDesc
        '
        Me.qgrdStatDedDesc.AllowAddNew = False
        Me.qgrdStatDedDesc.AllowUserToAddRows = False
        Me.qgrdStatDedDesc.AllowUserToDeleteRows = False
        Me.qgrdStatDedDesc.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdStatDedDesc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.qgrdStatDedDesc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qgrdStatDedDesc.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.qgrdStatDedDesc.AutoTabInReadOnlyCell = False
        Me.qgrdStatDedDesc.ChangeCellOnRightClick = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdStatDedDesc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.qgrdStatDedDesc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdStatDedDesc.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.teltaNorTextBox
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdStatDedDesc.DefaultCellStyle = DataGridViewCellStyle3
        Me.qgrdStatDedDesc.Editable = False
        Me.qgrdStatDedDesc.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.qgrdStatDedDesc.FileSaveLocation = Nothing
        Me.qgrdStatDedDesc.GlobalGLDSYSDistrict = Nothing
        Me.qgrdStatDedDesc.GridBold = False
        Me.qgrdStatDedDesc.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdStatDedDesc.GrowingCombo = False
        Me.qgrdStatDedDesc.HeaderBold = False
        Me.qgrdStatDedDesc.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdStatDedDesc.ImportAllowFixedLengthFile = False
        Me.qgrdStatDedDesc.ImportAppendData = True
        Me.qgrdStatDedDesc.ImportBypassRowsWithDuplicateData = False
        Me.qgrdStatDedDesc.ImportColumns = Nothing
        Me.qgrdStatDedDesc.ImportFileLocation = Nothing
        Me.qgrdStatDedDesc.ImportFixedLengthFileFilter = ""
        Me.qgrdStatDedDesc.ImportFixedLengthFileFilterCol = -1
        Me.qgrdStatDedDesc.ImportMaximumRows = 10000
        Me.qgrdStatDedDesc.ImportProcessEveryAcctLine = False
        Me.qgrdStatDedDesc.ImportRemoveHeader = True
        Me.qgrdStatDedDesc.ImportReturnFixedLengthFileRow = False
        Me.qgrdStatDedDesc.InterceptTabs = True
        Me.qgrdStatDedDesc.JustCalculateNoOfPages = False
        Me.qgrdStatDedDesc.Location = New System.Drawing.Point(12, 96)
        Me.qgrdStatDedDesc.Name = "qgrdStatDedDesc"
        Me.qgrdStatDedDesc.Persistence = False
        Me.qgrdStatDedDesc.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdStatDedDesc.ProcessBackTabKeyPressed = False
        Me.qgrdStatDedDesc.RowHeadersVisible = False
        Me.qgrdStatDedDesc.RowHeight = 22
        Me.qgrdStatDedDesc.Size = New System.Drawing.Size(781, 218)
        Me.qgrdStatDedDesc.SmartCombo = False
        Me.qgrdStatDedDesc.TabIndex = 280
        Me.qgrdStatDedDesc.WordWrap = True
        '
        'qgrdDistrictSettings
        '
        Me.qgrdDistrictSettings.AllowAddNew = False
        Me.qgrdDistrictSettings.AllowUserToAddRows = False
        Me.qgrdDistrictSettings.AllowUserToDeleteRows = False
        Me.qgrdDistrictSettings.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdDistrictSettings.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.qgrdDistrictSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qgrdDistrictSettings.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.qgrdDistrictSettings.AutoTabInReadOnlyCell = False
        Me.qgrdDistrictSettings.ChangeCellOnRightClick = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdDistrictSettings.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.qgrdDistrictSettings.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdDistrictSettings.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.teltaNorTextBox
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdDistrictSettings.DefaultCellStyle = DataGridViewCellStyle6
        Me.qgrdDistrictSettings.Editable = False
        Me.qgrdDistrictSettings.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.qgrdDistrictSettings.FileSaveLocation = Nothing
        Me.qgrdDistrictSettings.GlobalGLDSYSDistrict = Nothing
        Me.qgrdDistrictSettings.GridBold = False
        Me.qgrdDistrictSettings.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdDistrictSettings.GrowingCombo = False
        Me.qgrdDistrictSettings.HeaderBold = False
        Me.qgrdDistrictSettings.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdDistrictSettings.ImportAllowFixedLengthFile = False
        Me.qgrdDistrictSettings.ImportAppendData = True
        Me.qgrdDistrictSettings.ImportBypassRowsWithDuplicateData = False
        Me.qgrdDistrictSettings.ImportColumns = Nothing
        Me.qgrdDistrictSettings.ImportFileLocation = Nothing
        Me.qgrdDistrictSettings.ImportFixedLengthFileFilter = ""
        Me.qgrdDistrictSettings.ImportFixedLengthFileFilterCol = -1
        Me.qgrdDistrictSettings.ImportMaximumRows = 10000
        Me.qgrdDistrictSettings.ImportProcessEveryAcctLine = False
        Me.qgrdDistrictSettings.ImportRemoveHeader = True
        Me.qgrdDistrictSettings.ImportReturnFixedLengthFileRow = False
        Me.qgrdDistrictSettings.InterceptTabs = True
        Me.qgrdDistrictSettings.JustCalculateNoOfPages = False
        Me.qgrdDistrictSettings.Location = New System.Drawing.Point(12, 376)
        Me.qgrdDistrictSettings.Name = "qgrdDistrictSettings"
        Me.qgrdDistrictSettings.Persistence = False
        Me.qgrdDistrictSettings.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdDistrictSettings.ProcessBackTabKeyPressed = False
        Me.qgrdDistrictSettings.RowHeadersVisible = False
        Me.qgrdDistrictSettings.RowHeight = 22
        Me.qgrdDistrictSettings.Size = New System.Drawing.Size(781, 204)
        Me.qgrdDistrictSettings.SmartCombo = False
        Me.qgrdDistrictSettings.TabIndex = 281
        Me.qgrdDistrictSettings.WordWrap = True
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbExit, Me.ToolStripSeparator2, Me.tsbPrintScreen})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(813, 25)
        Me.tsInfo.TabIndex = 282
        Me.tsInfo.Text = "ToolStrip1"
        '
        'tsbExit
        '
        Me.tsbExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExit.Name = "tsbExit"
        Me.tsbExit.Size = New System.Drawing.Size(23, 22)
        Me.tsbExit.Text = "Delete"
        Me.tsbExit.ToolTipText = "Delete [Ctrl+F8]"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPrintScreen
        '
        Me.tsbPrintScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintScreen.Name = "tsbPrintScreen"
        Me.tsbPrintScreen.Size = New System.Drawing.Size(23, 22)
        Me.tsbPrintScreen.Text = "Delete"
        Me.tsbPrintScreen.ToolTipText = "Delete [Ctrl+F8]"
        '
        'qcmbStatDedOption
        '
        Me.qcmbStatDedOption.AssociateLabel = Nothing
        Me.qcmbStatDedOption.AssociateLabelAutoSize = False
        Me.qcmbStatDedOption.AssociateLabelHighlightOnFocus = False
        Me.qcmbStatDedOption.AssociateLabelPadding = 0
        Me.qcmbStatDedOption.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qcmbStatDedOption.AssociateLabelText = Nothing
        Me.qcmbStatDedOption.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcmbStatDedOption.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcmbStatDedOption.BackColor = System.Drawing.Color.White
        Me.qcmbStatDedOption.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcmbStatDedOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcmbStatDedOption.Editable = True
        Me.qcmbStatDedOption.FormattingEnabled = True
        Me.qcmbStatDedOption.GrowOnGotFocus = False
        Me.qcmbStatDedOption.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcmbStatDedOption.HasAssociateLabel = False
        Me.qcmbStatDedOption.IsMasterFile = False
        Me.qcmbStatDedOption.Location = New System.Drawing.Point(189, 349)
        Me.qcmbStatDedOption.Name = "qcmbStatDedOption"
        Me.qcmbStatDedOption.Size = New System.Drawing.Size(54, 21)
        Me.qcmbStatDedOption.TabIndex = 283
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(13, 352)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(170, 13)
        Me.TeltanorLabel3.TabIndex = 284
        Me.TeltanorLabel3.Text = "Statutory Deduction Profile Option:"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'frmSPDesc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 592)
        Me.Controls.Add(Me.qcmbStatDedOption)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.qgrdDistrictSettings)
        Me.Controls.Add(Me.qgrdStatDedDesc)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmSPDesc"
        Me.Text = "frmSPDesc"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.qgrdStatDedDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.qgrdDistrictSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents qgrdStatDedDesc As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents qgrdDistrictSettings As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrintScreen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrintScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents qcmbStatDedOption As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
End Class
