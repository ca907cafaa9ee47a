<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDAPNList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDAPNList))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.qbtnAdd = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.qbtnRemove = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsbSaveAndReturn = New System.Windows.Forms.ToolStripButton()
        Me.tsbExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.tsbSelectNone = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.tsbYear = New System.Windows.Forms.ToolStripComboBox()
        Me.tsbJobCode = New System.Windows.Forms.ToolStripComboBox()
        Me.tsbLocation = New System.Windows.Forms.ToolStripComboBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSaveAndReturn = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSelectNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmPrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstSelected = New System.Windows.Forms.ListBox()
        Me.qlYear = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qgMain = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.qgMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'qbtnAdd
        '
        Me.qbtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qbtnAdd.DisabledImage = Nothing
        Me.qbtnAdd.DisabledImageFileName = Nothing
        Me.qbtnAdd.EnabledImage = Nothing
        Me.qbtnAdd.EnabledImageFileName = Nothing
        Me.qbtnAdd.HighlightColor = System.Drawing.Color.Blue
        Me.qbtnAdd.HighlightOnMouseHover = True
        Me.qbtnAdd.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.qbtnAdd.HighlightRectOffset = 5
        Me.qbtnAdd.HighlightWidth = 1.0!
        Me.qbtnAdd.Location = New System.Drawing.Point(628, 120)
        Me.qbtnAdd.Name = "qbtnAdd"
        Me.qbtnAdd.Size = New System.Drawing.Size(75, 23)
        Me.qbtnAdd.TabIndex = 2
        Me.qbtnAdd.Text = "&Add >"
        Me.qbtnAdd.UseVisualStyleBackColor = True
        '
        'qbtnRemove
        '
        Me.qbtnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qbtnRemove.DisabledImage = Nothing
        Me.qbtnRemove.DisabledImageFileName = Nothing
        Me.qbtnRemove.EnabledImage = Nothing
        Me.qbtnRemove.EnabledImageFileName = Nothing
        Me.qbtnRemove.HighlightColor = System.Drawing.Color.Blue
        Me.qbtnRemove.HighlightOnMouseHover = True
        Me.qbtnRemove.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.qbtnRemove.HighlightRectOffset = 5
        Me.qbtnRemove.HighlightWidth = 1.0!
        Me.qbtnRemove.Location = New System.Drawing.Point(628, 166)
        Me.qbtnRemove.Name = "qbtnRemove"
        Me.qbtnRemove.Size = New System.Drawing.Size(75, 23)
        Me.qbtnRemove.TabIndex = 3
        Me.qbtnRemove.Text = "< &Remove"
        Me.qbtnRemove.UseVisualStyleBackColor = True
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveAndReturn, Me.tsbExit, Me.ToolStripSeparator5, Me.tsbSelectAll, Me.tsbSelectNone, Me.ToolStripSeparator7, Me.tsbRefresh, Me.ToolStripSeparator3, Me.tsbPrintScreen, Me.tsbYear, Me.tsbJobCode, Me.tsbLocation})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(992, 31)
        Me.tsInfo.TabIndex = 7
        Me.tsInfo.Text = "ToolStrip1"
        '
        'tsbSaveAndReturn
        '
        Me.tsbSaveAndReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveAndReturn.Image = CType(resources.GetObject("tsbSaveAndReturn.Image"), System.Drawing.Image)
        Me.tsbSaveAndReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveAndReturn.Name = "tsbSaveAndReturn"
        Me.tsbSaveAndReturn.Size = New System.Drawing.Size(28, 28)
        Me.tsbSaveAndReturn.Text = "Save and Return"
        Me.tsbSaveAndReturn.ToolTipText = "Save and Return"
        '
        'tsbExit
        '
        Me.tsbExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbExit.Image = CType(resources.GetObject("tsbExit.Image"), System.Drawing.Image)
        Me.tsbExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExit.Name = "tsbExit"
        Me.tsbExit.Size = New System.Drawing.Size(28, 28)
        Me.tsbExit.Text = "ToolStripButton1"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 31)
        '
        'tsbSelectAll
        '
        Me.tsbSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSelectAll.Image = CType(resources.GetObject("tsbSelectAll.Image"), System.Drawing.Image)
        Me.tsbSelectAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSelectAll.Name = "tsbSelectAll"
        Me.tsbSelectAll.Size = New System.Drawing.Size(28, 28)
        Me.tsbSelectAll.Text = "ToolStripButton1"
        Me.tsbSelectAll.ToolTipText = "Clear Form"
        '
        'tsbSelectNone
        '
        Me.tsbSelectNone.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSelectNone.Image = CType(resources.GetObject("tsbSelectNone.Image"), System.Drawing.Image)
        Me.tsbSelectNone.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSelectNone.Name = "tsbSelectNone"
        Me.tsbSelectNone.Size = New System.Drawing.Size(28, 28)
        Me.tsbSelectNone.Text = "ToolStripButton1"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 31)
        '
        'tsbRefresh
        '
        Me.tsbRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRefresh.Image = CType(resources.GetObject("tsbRefresh.Image"), System.Drawing.Image)
        Me.tsbRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRefresh.Name = "tsbRefresh"
        Me.tsbRefresh.Size = New System.Drawing.Size(28, 28)
        Me.tsbRefresh.Text = "ToolStripButton1"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'tsbPrintScreen
        '
        Me.tsbPrintScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintScreen.Image = CType(resources.GetObject("tsbPrintScreen.Image"), System.Drawing.Image)
        Me.tsbPrintScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintScreen.Name = "tsbPrintScreen"
        Me.tsbPrintScreen.Size = New System.Drawing.Size(28, 28)
        Me.tsbPrintScreen.Text = "Printscreen"
        Me.tsbPrintScreen.ToolTipText = "Print screen"
        '
        'tsbYear
        '
        Me.tsbYear.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.tsbYear.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.tsbYear.AutoSize = False
        Me.tsbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsbYear.DropDownWidth = 60
        Me.tsbYear.Name = "tsbYear"
        Me.tsbYear.Size = New System.Drawing.Size(60, 23)
        '
        'tsbJobCode
        '
        Me.tsbJobCode.Name = "tsbJobCode"
        Me.tsbJobCode.Size = New System.Drawing.Size(200, 31)
        Me.tsbJobCode.Sorted = True
        Me.tsbJobCode.Text = "Filter by Job Code"
        '
        'tsbLocation
        '
        Me.tsbLocation.Name = "tsbLocation"
        Me.tsbLocation.Size = New System.Drawing.Size(200, 31)
        Me.tsbLocation.Sorted = True
        Me.tsbLocation.Text = "Filter by Location"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(992, 24)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'tsmExit
        '
        Me.tsmExit.Name = "tsmExit"
        Me.tsmExit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.tsmExit.Size = New System.Drawing.Size(117, 22)
        Me.tsmExit.Text = "Exit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSaveAndReturn, Me.ToolStripSeparator6, Me.tsmSelectAll, Me.tsmSelectNone, Me.ToolStripSeparator1, Me.tsmRefresh, Me.ToolStripSeparator4, Me.tsmPrintScreen, Me.ToolStripSeparator2})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'tsmSaveAndReturn
        '
        Me.tsmSaveAndReturn.Name = "tsmSaveAndReturn"
        Me.tsmSaveAndReturn.ShortcutKeyDisplayString = "F2"
        Me.tsmSaveAndReturn.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.tsmSaveAndReturn.Size = New System.Drawing.Size(180, 22)
        Me.tsmSaveAndReturn.Text = "Save and Return"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(177, 6)
        '
        'tsmSelectAll
        '
        Me.tsmSelectAll.Name = "tsmSelectAll"
        Me.tsmSelectAll.ShortcutKeyDisplayString = "Ctrl+A"
        Me.tsmSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmSelectAll.Size = New System.Drawing.Size(180, 22)
        Me.tsmSelectAll.Text = "Select All"
        '
        'tsmSelectNone
        '
        Me.tsmSelectNone.Name = "tsmSelectNone"
        Me.tsmSelectNone.ShortcutKeyDisplayString = "Ctrl+N"
        Me.tsmSelectNone.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsmSelectNone.Size = New System.Drawing.Size(180, 22)
        Me.tsmSelectNone.Text = "Select None"
        Me.tsmSelectNone.ToolTipText = "Clear Form"
        Me.tsmSelectNone.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        'tsmRefresh
        '
        Me.tsmRefresh.Name = "tsmRefresh"
        Me.tsmRefresh.ShortcutKeyDisplayString = "F5"
        Me.tsmRefresh.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.tsmRefresh.Size = New System.Drawing.Size(180, 22)
        Me.tsmRefresh.Text = "Refresh Source"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(177, 6)
        '
        'tsmPrintScreen
        '
        Me.tsmPrintScreen.Name = "tsmPrintScreen"
        Me.tsmPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.tsmPrintScreen.Size = New System.Drawing.Size(180, 22)
        Me.tsmPrintScreen.Text = "Print Screen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(177, 6)
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        Me.mnuHelp.Visible = False
        '
        'lstSelected
        '
        Me.lstSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSelected.FormattingEnabled = True
        Me.lstSelected.IntegralHeight = False
        Me.lstSelected.ItemHeight = 16
        Me.lstSelected.Location = New System.Drawing.Point(709, 106)
        Me.lstSelected.Name = "lstSelected"
        Me.lstSelected.ScrollAlwaysVisible = True
        Me.lstSelected.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstSelected.Size = New System.Drawing.Size(260, 426)
        Me.lstSelected.Sorted = True
        Me.lstSelected.TabIndex = 5
        '
        'qlYear
        '
        Me.qlYear.AutoSize = True
        Me.qlYear.BorderColor = System.Drawing.Color.Blue
        Me.qlYear.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlYear.BorderWidth = 1.3!
        Me.qlYear.Location = New System.Drawing.Point(21, 89)
        Me.qlYear.Name = "qlYear"
        Me.qlYear.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlYear.Size = New System.Drawing.Size(97, 13)
        Me.qlYear.TabIndex = 0
        Me.qlYear.Text = "Positions from Year"
        Me.qlYear.WillDrawBorder = True
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(706, 89)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(112, 13)
        Me.TeltanorLabel1.TabIndex = 4
        Me.TeltanorLabel1.Text = "Positions to be Copied"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'qgMain
        '
        Me.qgMain.AllowAddNew = False
        Me.qgMain.AllowUserToAddRows = False
        Me.qgMain.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgMain.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.qgMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.qgMain.AutoTabInReadOnlyCell = False
        Me.qgMain.ChangeCellOnRightClick = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgMain.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.qgMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgMain.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.NotSpecified
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgMain.DefaultCellStyle = DataGridViewCellStyle3
        Me.qgMain.Editable = False
        Me.qgMain.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.qgMain.FileSaveLocation = ""
        Me.qgMain.GlobalGLDSYSDistrict = Nothing
        Me.qgMain.GridBold = False
        Me.qgMain.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgMain.GrowingCombo = False
        Me.qgMain.HeaderBold = False
        Me.qgMain.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgMain.ImportAppendData = True
        Me.qgMain.ImportBypassRowsWithDuplicateData = False
        Me.qgMain.ImportColumns = 0
        Me.qgMain.ImportFileLocation = Nothing
        Me.qgMain.ImportMaximumRows = 10000
        Me.qgMain.ImportProcessEveryAcctLine = False
        Me.qgMain.ImportRemoveHeader = True
        Me.qgMain.InterceptTabs = True
        Me.qgMain.JustCalculateNoOfPages = False
        Me.qgMain.Location = New System.Drawing.Point(24, 106)
        Me.qgMain.Name = "qgMain"
        Me.qgMain.Persistence = False
        Me.qgMain.PresetNewAccountClassColumnWithWildCards = False
        Me.qgMain.ProcessBackTabKeyPressed = False
        Me.qgMain.RowHeadersWidth = 20
        Me.qgMain.RowHeight = 22
        Me.qgMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.qgMain.ShowEditingIcon = False
        Me.qgMain.Size = New System.Drawing.Size(598, 426)
        Me.qgMain.SmartCombo = False
        Me.qgMain.TabIndex = 8
        Me.qgMain.WordWrap = True
        '
        'frmDAPNList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 576)
        Me.Controls.Add(Me.qgMain)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.qlYear)
        Me.Controls.Add(Me.lstSelected)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.qbtnRemove)
        Me.Controls.Add(Me.qbtnAdd)
        Me.Name = "frmDAPNList"
        Me.Text = "frmDAPNList"
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.qgMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents qbtnAdd As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents qbtnRemove As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents tsInfo As ToolStrip
    Friend WithEvents tsbSaveAndReturn As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents tsbSelectAll As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbPrintScreen As ToolStripButton
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents tsmExit As ToolStripMenuItem
    Friend WithEvents mnuOptions As ToolStripMenuItem
    Friend WithEvents tsmSaveAndReturn As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents tsmSelectNone As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsmPrintScreen As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents mnuHelp As ToolStripMenuItem
    Friend WithEvents tsmSelectAll As ToolStripMenuItem
    Friend WithEvents tsbSelectNone As ToolStripButton
    Friend WithEvents lstSelected As ListBox
    Friend WithEvents tsbExit As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents tsbRefresh As ToolStripButton
    Friend WithEvents tsmRefresh As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents tsbYear As ToolStripComboBox
    Friend WithEvents qlYear As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qgMain As TELTANORSystem.GUI.Controls.TELTANORGridNET
    Friend WithEvents tsbJobCode As ToolStripComboBox
    Friend WithEvents tsbLocation As ToolStripComboBox
End Class
