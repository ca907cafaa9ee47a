Partial Class frmMasterFileSelect
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMasterFileSelect))
        Me.tsmClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsbReturn = New System.Windows.Forms.ToolStripButton()
        Me.tsbClose = New System.Windows.Forms.ToolStripButton()
        Me.tsbClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbSortByCodeAscending = New System.Windows.Forms.ToolStripButton()
        Me.tsbSortByCodeDescending = New System.Windows.Forms.ToolStripButton()
        Me.tsbSortbyNameAscending = New System.Windows.Forms.ToolStripButton()
        Me.tsbSortbyNameDescending = New System.Windows.Forms.ToolStripButton()
        Me.tsbSortByAbbrAscending = New System.Windows.Forms.ToolStripButton()
        Me.tsbSortByAbbrDescending = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmReturn = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSortByCodeAscending = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmSortByCodeDescending = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSortByNameAscending = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSortByNameDescending = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSortByAbbrAscending = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSortByAbbrDescending = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmPrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmFilterByCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFilterByName = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFilterByAbbreviation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmRange = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRangeNormal = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRangeStartsWith = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRangeContains = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRangeEndsWith = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCaseSensitive = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCaseInsensitive = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmApplyFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFilterOff = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.qlstbx9 = New System.Windows.Forms.ListBox()
        Me.qlstbx8 = New System.Windows.Forms.ListBox()
        Me.qlstbx7 = New System.Windows.Forms.ListBox()
        Me.qlstbx6 = New System.Windows.Forms.ListBox()
        Me.qlstbx5 = New System.Windows.Forms.ListBox()
        Me.qlstbx4 = New System.Windows.Forms.ListBox()
        Me.qlstbx3 = New System.Windows.Forms.ListBox()
        Me.qlstbx2 = New System.Windows.Forms.ListBox()
        Me.qlstbx1 = New System.Windows.Forms.ListBox()
        Me.qlstbx0 = New System.Windows.Forms.ListBox()
        Me.qlstBxFrom = New System.Windows.Forms.ListBox()
        Me.qlstbx14 = New System.Windows.Forms.ListBox()
        Me.qlstbx13 = New System.Windows.Forms.ListBox()
        Me.qlstbx12 = New System.Windows.Forms.ListBox()
        Me.qlstbx11 = New System.Windows.Forms.ListBox()
        Me.qlstbx10 = New System.Windows.Forms.ListBox()
        Me.qlstbx15 = New System.Windows.Forms.ListBox()
        Me.qlblLevel20 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel19 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel18 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel17 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel16 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel15 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel14 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel13 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel12 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblColHeading2 = New System.Windows.Forms.Label()
        Me.qlblLevel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlblLevel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlstbx19 = New System.Windows.Forms.ListBox()
        Me.qlstbx18 = New System.Windows.Forms.ListBox()
        Me.qlstbx17 = New System.Windows.Forms.ListBox()
        Me.qlstbx16 = New System.Windows.Forms.ListBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.tslFilter = New System.Windows.Forms.ToolStripLabel()
        Me.tsdFilterType = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbFilterByCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbFilterByName = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbFilterByAbbreviation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslCase = New System.Windows.Forms.ToolStripLabel()
        Me.tsdCase = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbCaseSensitive = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbCaseInsensitive = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslRange = New System.Windows.Forms.ToolStripLabel()
        Me.tsdTextPosition = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbRangeNormal = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbRangeStartsWith = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbRangeContains = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbRangeEndsWith = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslFrom = New System.Windows.Forms.ToolStripLabel()
        Me.tstFilterFrom = New System.Windows.Forms.ToolStripTextBox()
        Me.tslTo = New System.Windows.Forms.ToolStripLabel()
        Me.tstFilterTo = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbApplyFilter = New System.Windows.Forms.ToolStripButton()
        Me.tsbFilterOff = New System.Windows.Forms.ToolStripButton()
        Me.tslFilterState = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslRecordCount = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsmClear
        '
        Me.tsmClear.Name = "tsmClear"
        Me.tsmClear.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.tsmClear.Size = New System.Drawing.Size(321, 22)
        Me.tsmClear.Text = "Clear"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbReturn, Me.tsbClose, Me.tsbClear, Me.ToolStripSeparator2, Me.tsbSortByCodeAscending, Me.tsbSortByCodeDescending, Me.tsbSortbyNameAscending, Me.tsbSortbyNameDescending, Me.tsbSortByAbbrAscending, Me.tsbSortByAbbrDescending, Me.ToolStripSeparator6, Me.tsbPrintScreen, Me.ToolStripSeparator1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(905, 31)
        Me.ToolStrip1.TabIndex = 45
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbReturn
        '
        Me.tsbReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbReturn.Image = CType(resources.GetObject("tsbReturn.Image"), System.Drawing.Image)
        Me.tsbReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbReturn.Name = "tsbReturn"
        Me.tsbReturn.Size = New System.Drawing.Size(28, 28)
        Me.tsbReturn.Text = "ToolStripButton1"
        '
        'tsbClose
        '
        Me.tsbClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClose.Image = CType(resources.GetObject("tsbClose.Image"), System.Drawing.Image)
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(28, 28)
        Me.tsbClose.Text = "ToolStripButton1"
        '
        'tsbClear
        '
        Me.tsbClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClear.Image = CType(resources.GetObject("tsbClear.Image"), System.Drawing.Image)
        Me.tsbClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClear.Name = "tsbClear"
        Me.tsbClear.Size = New System.Drawing.Size(28, 28)
        Me.tsbClear.Text = "ToolStripButton1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'tsbSortByCodeAscending
        '
        Me.tsbSortByCodeAscending.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSortByCodeAscending.Image = CType(resources.GetObject("tsbSortByCodeAscending.Image"), System.Drawing.Image)
        Me.tsbSortByCodeAscending.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSortByCodeAscending.Name = "tsbSortByCodeAscending"
        Me.tsbSortByCodeAscending.Size = New System.Drawing.Size(28, 28)
        Me.tsbSortByCodeAscending.Text = "ToolStripButton1"
        '
        'tsbSortByCodeDescending
        '
        Me.tsbSortByCodeDescending.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSortByCodeDescending.Image = CType(resources.GetObject("tsbSortByCodeDescending.Image"), System.Drawing.Image)
        Me.tsbSortByCodeDescending.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSortByCodeDescending.Name = "tsbSortByCodeDescending"
        Me.tsbSortByCodeDescending.Size = New System.Drawing.Size(28, 28)
        Me.tsbSortByCodeDescending.Text = "ToolStripButton2"
        '
        'tsbSortbyNameAscending
        '
        Me.tsbSortbyNameAscending.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSortbyNameAscending.Image = CType(resources.GetObject("tsbSortbyNameAscending.Image"), System.Drawing.Image)
        Me.tsbSortbyNameAscending.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSortbyNameAscending.Name = "tsbSortbyNameAscending"
        Me.tsbSortbyNameAscending.Size = New System.Drawing.Size(28, 28)
        Me.tsbSortbyNameAscending.Text = "ToolStripButton1"
        '
        'tsbSortbyNameDescending
        '
        Me.tsbSortbyNameDescending.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSortbyNameDescending.Image = CType(resources.GetObject("tsbSortbyNameDescending.Image"), System.Drawing.Image)
        Me.tsbSortbyNameDescending.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSortbyNameDescending.Name = "tsbSortbyNameDescending"
        Me.tsbSortbyNameDescending.Size = New System.Drawing.Size(28, 28)
        Me.tsbSortbyNameDescending.Text = "ToolStripButton1"
        '
        'tsbSortByAbbrAscending
        '
        Me.tsbSortByAbbrAscending.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSortByAbbrAscending.Image = CType(resources.GetObject("tsbSortByAbbrAscending.Image"), System.Drawing.Image)
        Me.tsbSortByAbbrAscending.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSortByAbbrAscending.Name = "tsbSortByAbbrAscending"
        Me.tsbSortByAbbrAscending.Size = New System.Drawing.Size(28, 28)
        Me.tsbSortByAbbrAscending.Text = "ToolStripButton1"
        '
        'tsbSortByAbbrDescending
        '
        Me.tsbSortByAbbrDescending.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSortByAbbrDescending.Image = CType(resources.GetObject("tsbSortByAbbrDescending.Image"), System.Drawing.Image)
        Me.tsbSortByAbbrDescending.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSortByAbbrDescending.Name = "tsbSortByAbbrDescending"
        Me.tsbSortByAbbrDescending.Size = New System.Drawing.Size(28, 28)
        Me.tsbSortByAbbrDescending.Text = "ToolStripButton1"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 31)
        '
        'tsbPrintScreen
        '
        Me.tsbPrintScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintScreen.Image = CType(resources.GetObject("tsbPrintScreen.Image"), System.Drawing.Image)
        Me.tsbPrintScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintScreen.Name = "tsbPrintScreen"
        Me.tsbPrintScreen.Size = New System.Drawing.Size(28, 28)
        Me.tsbPrintScreen.Text = "ToolStripButton1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'tsmReturn
        '
        Me.tsmReturn.Name = "tsmReturn"
        Me.tsmReturn.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.tsmReturn.Size = New System.Drawing.Size(321, 22)
        Me.tsmReturn.Text = "Return"
        '
        'tsmSortByCodeAscending
        '
        Me.tsmSortByCodeAscending.Name = "tsmSortByCodeAscending"
        Me.tsmSortByCodeAscending.ShortcutKeyDisplayString = "Ctrl+C"
        Me.tsmSortByCodeAscending.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.tsmSortByCodeAscending.Size = New System.Drawing.Size(321, 22)
        Me.tsmSortByCodeAscending.Text = "Sort By Code Ascending"
        '
        'OptionToolStripMenuItem
        '
        Me.OptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmReturn, Me.tsmClear, Me.ToolStripSeparator3, Me.tsmSortByCodeAscending, Me.tsmSortByCodeDescending, Me.tsmSortByNameAscending, Me.tsmSortByNameDescending, Me.tsmSortByAbbrAscending, Me.tsmSortByAbbrDescending, Me.ToolStripSeparator5, Me.tsmPrintScreen, Me.ToolStripSeparator4, Me.tsmFilterByCode, Me.tsmFilterByName, Me.tsmFilterByAbbreviation, Me.ToolStripSeparator12, Me.tsmRange, Me.tsmCase, Me.ToolStripSeparator13, Me.tsmApplyFilter, Me.tsmFilterOff})
        Me.OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
        Me.OptionToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionToolStripMenuItem.Text = "Options"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(318, 6)
        '
        'tsmSortByCodeDescending
        '
        Me.tsmSortByCodeDescending.Name = "tsmSortByCodeDescending"
        Me.tsmSortByCodeDescending.ShortcutKeyDisplayString = "Ctrl+Shift+C"
        Me.tsmSortByCodeDescending.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.tsmSortByCodeDescending.Size = New System.Drawing.Size(321, 22)
        Me.tsmSortByCodeDescending.Text = "Sort By Code Descending"
        '
        'tsmSortByNameAscending
        '
        Me.tsmSortByNameAscending.Name = "tsmSortByNameAscending"
        Me.tsmSortByNameAscending.ShortcutKeyDisplayString = "Ctrl+N"
        Me.tsmSortByNameAscending.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsmSortByNameAscending.Size = New System.Drawing.Size(321, 22)
        Me.tsmSortByNameAscending.Text = "Sort By Name Ascending"
        '
        'tsmSortByNameDescending
        '
        Me.tsmSortByNameDescending.Name = "tsmSortByNameDescending"
        Me.tsmSortByNameDescending.ShortcutKeyDisplayString = "Ctrl+Shift+N"
        Me.tsmSortByNameDescending.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsmSortByNameDescending.Size = New System.Drawing.Size(321, 22)
        Me.tsmSortByNameDescending.Text = "Sort By Name Descending"
        '
        'tsmSortByAbbrAscending
        '
        Me.tsmSortByAbbrAscending.Name = "tsmSortByAbbrAscending"
        Me.tsmSortByAbbrAscending.ShortcutKeyDisplayString = "Ctrl+A"
        Me.tsmSortByAbbrAscending.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmSortByAbbrAscending.Size = New System.Drawing.Size(321, 22)
        Me.tsmSortByAbbrAscending.Text = "Sort By Abbreviation Ascending"
        '
        'tsmSortByAbbrDescending
        '
        Me.tsmSortByAbbrDescending.Name = "tsmSortByAbbrDescending"
        Me.tsmSortByAbbrDescending.ShortcutKeyDisplayString = "Ctrl+Shift+A"
        Me.tsmSortByAbbrDescending.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmSortByAbbrDescending.Size = New System.Drawing.Size(321, 22)
        Me.tsmSortByAbbrDescending.Text = "Sort By Abbreviation Descending"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(318, 6)
        '
        'tsmPrintScreen
        '
        Me.tsmPrintScreen.Name = "tsmPrintScreen"
        Me.tsmPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.tsmPrintScreen.Size = New System.Drawing.Size(321, 22)
        Me.tsmPrintScreen.Text = "Print Screen"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(318, 6)
        '
        'tsmFilterByCode
        '
        Me.tsmFilterByCode.Name = "tsmFilterByCode"
        Me.tsmFilterByCode.ShortcutKeyDisplayString = "Alt+C"
        Me.tsmFilterByCode.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.tsmFilterByCode.Size = New System.Drawing.Size(321, 22)
        Me.tsmFilterByCode.Text = "Filter By Code"
        '
        'tsmFilterByName
        '
        Me.tsmFilterByName.Name = "tsmFilterByName"
        Me.tsmFilterByName.ShortcutKeyDisplayString = "Alt+N"
        Me.tsmFilterByName.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsmFilterByName.Size = New System.Drawing.Size(321, 22)
        Me.tsmFilterByName.Text = "Filter By Name"
        '
        'tsmFilterByAbbreviation
        '
        Me.tsmFilterByAbbreviation.Name = "tsmFilterByAbbreviation"
        Me.tsmFilterByAbbreviation.ShortcutKeyDisplayString = "Alt+A"
        Me.tsmFilterByAbbreviation.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.tsmFilterByAbbreviation.Size = New System.Drawing.Size(321, 22)
        Me.tsmFilterByAbbreviation.Text = "Filter By Abbreviation"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(318, 6)
        '
        'tsmRange
        '
        Me.tsmRange.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmRangeNormal, Me.tsmRangeStartsWith, Me.tsmRangeContains, Me.tsmRangeEndsWith})
        Me.tsmRange.Name = "tsmRange"
        Me.tsmRange.Size = New System.Drawing.Size(321, 22)
        Me.tsmRange.Text = "Range"
        '
        'tsmRangeNormal
        '
        Me.tsmRangeNormal.Checked = True
        Me.tsmRangeNormal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmRangeNormal.Name = "tsmRangeNormal"
        Me.tsmRangeNormal.Size = New System.Drawing.Size(129, 22)
        Me.tsmRangeNormal.Text = "Normal"
        '
        'tsmRangeStartsWith
        '
        Me.tsmRangeStartsWith.Name = "tsmRangeStartsWith"
        Me.tsmRangeStartsWith.Size = New System.Drawing.Size(129, 22)
        Me.tsmRangeStartsWith.Text = "Starts with"
        '
        'tsmRangeContains
        '
        Me.tsmRangeContains.Name = "tsmRangeContains"
        Me.tsmRangeContains.Size = New System.Drawing.Size(129, 22)
        Me.tsmRangeContains.Text = "Contains"
        '
        'tsmRangeEndsWith
        '
        Me.tsmRangeEndsWith.Name = "tsmRangeEndsWith"
        Me.tsmRangeEndsWith.Size = New System.Drawing.Size(129, 22)
        Me.tsmRangeEndsWith.Text = "Ends with"
        '
        'tsmCase
        '
        Me.tsmCase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmCaseSensitive, Me.tsmCaseInsensitive})
        Me.tsmCase.Name = "tsmCase"
        Me.tsmCase.Size = New System.Drawing.Size(321, 22)
        Me.tsmCase.Text = "Case"
        '
        'tsmCaseSensitive
        '
        Me.tsmCaseSensitive.Checked = True
        Me.tsmCaseSensitive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmCaseSensitive.Name = "tsmCaseSensitive"
        Me.tsmCaseSensitive.Size = New System.Drawing.Size(129, 22)
        Me.tsmCaseSensitive.Text = "Sensitive"
        '
        'tsmCaseInsensitive
        '
        Me.tsmCaseInsensitive.Name = "tsmCaseInsensitive"
        Me.tsmCaseInsensitive.Size = New System.Drawing.Size(129, 22)
        Me.tsmCaseInsensitive.Text = "Insensitive"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(318, 6)
        '
        'tsmApplyFilter
        '
        Me.tsmApplyFilter.Name = "tsmApplyFilter"
        Me.tsmApplyFilter.ShortcutKeyDisplayString = "Ctrl+F"
        Me.tsmApplyFilter.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.tsmApplyFilter.Size = New System.Drawing.Size(321, 22)
        Me.tsmApplyFilter.Text = "Apply Filter"
        '
        'tsmFilterOff
        '
        Me.tsmFilterOff.Name = "tsmFilterOff"
        Me.tsmFilterOff.ShortcutKeyDisplayString = "Ctrl+Shift+F"
        Me.tsmFilterOff.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.tsmFilterOff.Size = New System.Drawing.Size(321, 22)
        Me.tsmFilterOff.Text = "Filter Off"
        '
        'tsmClose
        '
        Me.tsmClose.Name = "tsmClose"
        Me.tsmClose.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.tsmClose.Size = New System.Drawing.Size(169, 22)
        Me.tsmClose.Text = "Cancel/Close"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmClose})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.OptionToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(905, 24)
        Me.MenuStrip1.TabIndex = 44
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(350, 161)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(56, 23)
        Me.btnRemove.TabIndex = 2
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(350, 121)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(56, 23)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'qlstbx9
        '
        Me.qlstbx9.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx9.FormattingEnabled = True
        Me.qlstbx9.ItemHeight = 12
        Me.qlstbx9.Location = New System.Drawing.Point(425, 301)
        Me.qlstbx9.Name = "qlstbx9"
        Me.qlstbx9.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx9.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx9.TabIndex = 12
        '
        'qlstbx8
        '
        Me.qlstbx8.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx8.FormattingEnabled = True
        Me.qlstbx8.ItemHeight = 12
        Me.qlstbx8.Location = New System.Drawing.Point(425, 281)
        Me.qlstbx8.Name = "qlstbx8"
        Me.qlstbx8.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx8.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx8.TabIndex = 11
        '
        'qlstbx7
        '
        Me.qlstbx7.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx7.FormattingEnabled = True
        Me.qlstbx7.ItemHeight = 12
        Me.qlstbx7.Location = New System.Drawing.Point(425, 261)
        Me.qlstbx7.Name = "qlstbx7"
        Me.qlstbx7.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx7.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx7.TabIndex = 10
        '
        'qlstbx6
        '
        Me.qlstbx6.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx6.FormattingEnabled = True
        Me.qlstbx6.ItemHeight = 12
        Me.qlstbx6.Location = New System.Drawing.Point(425, 241)
        Me.qlstbx6.Name = "qlstbx6"
        Me.qlstbx6.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx6.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx6.TabIndex = 9
        '
        'qlstbx5
        '
        Me.qlstbx5.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx5.FormattingEnabled = True
        Me.qlstbx5.ItemHeight = 12
        Me.qlstbx5.Location = New System.Drawing.Point(425, 221)
        Me.qlstbx5.Name = "qlstbx5"
        Me.qlstbx5.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx5.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx5.TabIndex = 8
        '
        'qlstbx4
        '
        Me.qlstbx4.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx4.FormattingEnabled = True
        Me.qlstbx4.ItemHeight = 12
        Me.qlstbx4.Location = New System.Drawing.Point(425, 201)
        Me.qlstbx4.Name = "qlstbx4"
        Me.qlstbx4.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx4.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx4.TabIndex = 7
        '
        'qlstbx3
        '
        Me.qlstbx3.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx3.FormattingEnabled = True
        Me.qlstbx3.ItemHeight = 12
        Me.qlstbx3.Location = New System.Drawing.Point(425, 181)
        Me.qlstbx3.Name = "qlstbx3"
        Me.qlstbx3.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx3.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx3.TabIndex = 6
        '
        'qlstbx2
        '
        Me.qlstbx2.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx2.FormattingEnabled = True
        Me.qlstbx2.ItemHeight = 12
        Me.qlstbx2.Location = New System.Drawing.Point(425, 161)
        Me.qlstbx2.Name = "qlstbx2"
        Me.qlstbx2.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx2.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx2.TabIndex = 5
        '
        'qlstbx1
        '
        Me.qlstbx1.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx1.FormattingEnabled = True
        Me.qlstbx1.ItemHeight = 12
        Me.qlstbx1.Location = New System.Drawing.Point(425, 141)
        Me.qlstbx1.Name = "qlstbx1"
        Me.qlstbx1.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx1.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx1.TabIndex = 4
        '
        'qlstbx0
        '
        Me.qlstbx0.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx0.FormattingEnabled = True
        Me.qlstbx0.ItemHeight = 12
        Me.qlstbx0.Location = New System.Drawing.Point(425, 121)
        Me.qlstbx0.Name = "qlstbx0"
        Me.qlstbx0.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx0.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx0.TabIndex = 3
        '
        'qlstBxFrom
        '
        Me.qlstBxFrom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.qlstBxFrom.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qlstBxFrom.FormattingEnabled = True
        Me.qlstBxFrom.ItemHeight = 14
        Me.qlstBxFrom.Location = New System.Drawing.Point(12, 121)
        Me.qlstBxFrom.Name = "qlstBxFrom"
        Me.qlstBxFrom.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.qlstBxFrom.Size = New System.Drawing.Size(310, 466)
        Me.qlstBxFrom.TabIndex = 0
        '
        'qlstbx14
        '
        Me.qlstbx14.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx14.FormattingEnabled = True
        Me.qlstbx14.ItemHeight = 12
        Me.qlstbx14.Location = New System.Drawing.Point(425, 401)
        Me.qlstbx14.Name = "qlstbx14"
        Me.qlstbx14.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx14.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx14.TabIndex = 17
        '
        'qlstbx13
        '
        Me.qlstbx13.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx13.FormattingEnabled = True
        Me.qlstbx13.ItemHeight = 12
        Me.qlstbx13.Location = New System.Drawing.Point(425, 381)
        Me.qlstbx13.Name = "qlstbx13"
        Me.qlstbx13.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx13.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx13.TabIndex = 16
        '
        'qlstbx12
        '
        Me.qlstbx12.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx12.FormattingEnabled = True
        Me.qlstbx12.ItemHeight = 12
        Me.qlstbx12.Location = New System.Drawing.Point(425, 361)
        Me.qlstbx12.Name = "qlstbx12"
        Me.qlstbx12.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx12.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx12.TabIndex = 15
        '
        'qlstbx11
        '
        Me.qlstbx11.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx11.FormattingEnabled = True
        Me.qlstbx11.ItemHeight = 12
        Me.qlstbx11.Location = New System.Drawing.Point(425, 341)
        Me.qlstbx11.Name = "qlstbx11"
        Me.qlstbx11.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx11.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx11.TabIndex = 14
        '
        'qlstbx10
        '
        Me.qlstbx10.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx10.FormattingEnabled = True
        Me.qlstbx10.ItemHeight = 12
        Me.qlstbx10.Location = New System.Drawing.Point(425, 321)
        Me.qlstbx10.Name = "qlstbx10"
        Me.qlstbx10.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx10.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx10.TabIndex = 13
        '
        'qlstbx15
        '
        Me.qlstbx15.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx15.FormattingEnabled = True
        Me.qlstbx15.ItemHeight = 12
        Me.qlstbx15.Location = New System.Drawing.Point(425, 421)
        Me.qlstbx15.Name = "qlstbx15"
        Me.qlstbx15.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx15.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx15.TabIndex = 18
        '
        'qlblLevel20
        '
        Me.qlblLevel20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel20.AutoSize = True
        Me.qlblLevel20.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel20.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel20.BorderWidth = 1.3!
        Me.qlblLevel20.Location = New System.Drawing.Point(755, 501)
        Me.qlblLevel20.Name = "qlblLevel20"
        Me.qlblLevel20.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel20.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel20.TabIndex = 43
        Me.qlblLevel20.Text = "TeltanorLabel5"
        Me.qlblLevel20.WillDrawBorder = True
        '
        'qlblLevel19
        '
        Me.qlblLevel19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel19.AutoSize = True
        Me.qlblLevel19.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel19.BorderWidth = 1.3!
        Me.qlblLevel19.Location = New System.Drawing.Point(755, 481)
        Me.qlblLevel19.Name = "qlblLevel19"
        Me.qlblLevel19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel19.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel19.TabIndex = 42
        Me.qlblLevel19.Text = "TeltanorLabel4"
        Me.qlblLevel19.WillDrawBorder = True
        '
        'qlblLevel18
        '
        Me.qlblLevel18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel18.AutoSize = True
        Me.qlblLevel18.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel18.BorderWidth = 1.3!
        Me.qlblLevel18.Location = New System.Drawing.Point(755, 461)
        Me.qlblLevel18.Name = "qlblLevel18"
        Me.qlblLevel18.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel18.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel18.TabIndex = 41
        Me.qlblLevel18.Text = "TeltanorLabel3"
        Me.qlblLevel18.WillDrawBorder = True
        '
        'qlblLevel17
        '
        Me.qlblLevel17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel17.AutoSize = True
        Me.qlblLevel17.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel17.BorderWidth = 1.3!
        Me.qlblLevel17.Location = New System.Drawing.Point(755, 441)
        Me.qlblLevel17.Name = "qlblLevel17"
        Me.qlblLevel17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel17.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel17.TabIndex = 40
        Me.qlblLevel17.Text = "TeltanorLabel2"
        Me.qlblLevel17.WillDrawBorder = True
        '
        'qlblLevel16
        '
        Me.qlblLevel16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel16.AutoSize = True
        Me.qlblLevel16.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel16.BorderWidth = 1.3!
        Me.qlblLevel16.Location = New System.Drawing.Point(755, 421)
        Me.qlblLevel16.Name = "qlblLevel16"
        Me.qlblLevel16.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel16.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel16.TabIndex = 39
        Me.qlblLevel16.Text = "TeltanorLabel1"
        Me.qlblLevel16.WillDrawBorder = True
        '
        'qlblLevel15
        '
        Me.qlblLevel15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel15.AutoSize = True
        Me.qlblLevel15.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel15.BorderWidth = 1.3!
        Me.qlblLevel15.Location = New System.Drawing.Point(755, 401)
        Me.qlblLevel15.Name = "qlblLevel15"
        Me.qlblLevel15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel15.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel15.TabIndex = 38
        Me.qlblLevel15.Text = "TeltanorLabel5"
        Me.qlblLevel15.WillDrawBorder = True
        '
        'qlblLevel14
        '
        Me.qlblLevel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel14.AutoSize = True
        Me.qlblLevel14.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel14.BorderWidth = 1.3!
        Me.qlblLevel14.Location = New System.Drawing.Point(755, 381)
        Me.qlblLevel14.Name = "qlblLevel14"
        Me.qlblLevel14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel14.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel14.TabIndex = 37
        Me.qlblLevel14.Text = "TeltanorLabel4"
        Me.qlblLevel14.WillDrawBorder = True
        '
        'qlblLevel13
        '
        Me.qlblLevel13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel13.AutoSize = True
        Me.qlblLevel13.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel13.BorderWidth = 1.3!
        Me.qlblLevel13.Location = New System.Drawing.Point(755, 361)
        Me.qlblLevel13.Name = "qlblLevel13"
        Me.qlblLevel13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel13.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel13.TabIndex = 36
        Me.qlblLevel13.Text = "TeltanorLabel3"
        Me.qlblLevel13.WillDrawBorder = True
        '
        'qlblLevel12
        '
        Me.qlblLevel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel12.AutoSize = True
        Me.qlblLevel12.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel12.BorderWidth = 1.3!
        Me.qlblLevel12.Location = New System.Drawing.Point(755, 341)
        Me.qlblLevel12.Name = "qlblLevel12"
        Me.qlblLevel12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel12.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel12.TabIndex = 35
        Me.qlblLevel12.Text = "TeltanorLabel2"
        Me.qlblLevel12.WillDrawBorder = True
        '
        'qlblLevel11
        '
        Me.qlblLevel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel11.AutoSize = True
        Me.qlblLevel11.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel11.BorderWidth = 1.3!
        Me.qlblLevel11.Location = New System.Drawing.Point(755, 321)
        Me.qlblLevel11.Name = "qlblLevel11"
        Me.qlblLevel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel11.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel11.TabIndex = 34
        Me.qlblLevel11.Text = "TeltanorLabel1"
        Me.qlblLevel11.WillDrawBorder = True
        '
        'qlblLevel10
        '
        Me.qlblLevel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel10.AutoSize = True
        Me.qlblLevel10.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel10.BorderWidth = 1.3!
        Me.qlblLevel10.Location = New System.Drawing.Point(755, 301)
        Me.qlblLevel10.Name = "qlblLevel10"
        Me.qlblLevel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel10.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel10.TabIndex = 33
        Me.qlblLevel10.Text = "TeltanorLabel5"
        Me.qlblLevel10.WillDrawBorder = True
        '
        'qlblLevel9
        '
        Me.qlblLevel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel9.AutoSize = True
        Me.qlblLevel9.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel9.BorderWidth = 1.3!
        Me.qlblLevel9.Location = New System.Drawing.Point(755, 281)
        Me.qlblLevel9.Name = "qlblLevel9"
        Me.qlblLevel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel9.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel9.TabIndex = 32
        Me.qlblLevel9.Text = "TeltanorLabel4"
        Me.qlblLevel9.WillDrawBorder = True
        '
        'qlblLevel8
        '
        Me.qlblLevel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel8.AutoSize = True
        Me.qlblLevel8.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel8.BorderWidth = 1.3!
        Me.qlblLevel8.Location = New System.Drawing.Point(755, 261)
        Me.qlblLevel8.Name = "qlblLevel8"
        Me.qlblLevel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel8.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel8.TabIndex = 31
        Me.qlblLevel8.Text = "TeltanorLabel3"
        Me.qlblLevel8.WillDrawBorder = True
        '
        'qlblLevel7
        '
        Me.qlblLevel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel7.AutoSize = True
        Me.qlblLevel7.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel7.BorderWidth = 1.3!
        Me.qlblLevel7.Location = New System.Drawing.Point(755, 241)
        Me.qlblLevel7.Name = "qlblLevel7"
        Me.qlblLevel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel7.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel7.TabIndex = 30
        Me.qlblLevel7.Text = "TeltanorLabel2"
        Me.qlblLevel7.WillDrawBorder = True
        '
        'qlblLevel6
        '
        Me.qlblLevel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel6.AutoSize = True
        Me.qlblLevel6.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel6.BorderWidth = 1.3!
        Me.qlblLevel6.Location = New System.Drawing.Point(755, 221)
        Me.qlblLevel6.Name = "qlblLevel6"
        Me.qlblLevel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel6.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel6.TabIndex = 29
        Me.qlblLevel6.Text = "TeltanorLabel1"
        Me.qlblLevel6.WillDrawBorder = True
        '
        'qlblColHeading2
        '
        Me.qlblColHeading2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblColHeading2.AutoSize = True
        Me.qlblColHeading2.Location = New System.Drawing.Point(755, 101)
        Me.qlblColHeading2.Name = "qlblColHeading2"
        Me.qlblColHeading2.Size = New System.Drawing.Size(56, 13)
        Me.qlblColHeading2.TabIndex = 23
        Me.qlblColHeading2.Text = "Plan Code"
        '
        'qlblLevel5
        '
        Me.qlblLevel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel5.AutoSize = True
        Me.qlblLevel5.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel5.BorderWidth = 1.3!
        Me.qlblLevel5.Location = New System.Drawing.Point(755, 201)
        Me.qlblLevel5.Name = "qlblLevel5"
        Me.qlblLevel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel5.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel5.TabIndex = 28
        Me.qlblLevel5.Text = "TeltanorLabel5"
        Me.qlblLevel5.WillDrawBorder = True
        '
        'qlblLevel4
        '
        Me.qlblLevel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel4.AutoSize = True
        Me.qlblLevel4.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel4.BorderWidth = 1.3!
        Me.qlblLevel4.Location = New System.Drawing.Point(755, 181)
        Me.qlblLevel4.Name = "qlblLevel4"
        Me.qlblLevel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel4.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel4.TabIndex = 27
        Me.qlblLevel4.Text = "TeltanorLabel4"
        Me.qlblLevel4.WillDrawBorder = True
        '
        'qlblLevel3
        '
        Me.qlblLevel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel3.AutoSize = True
        Me.qlblLevel3.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel3.BorderWidth = 1.3!
        Me.qlblLevel3.Location = New System.Drawing.Point(755, 161)
        Me.qlblLevel3.Name = "qlblLevel3"
        Me.qlblLevel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel3.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel3.TabIndex = 26
        Me.qlblLevel3.Text = "TeltanorLabel3"
        Me.qlblLevel3.WillDrawBorder = True
        '
        'qlblLevel2
        '
        Me.qlblLevel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel2.AutoSize = True
        Me.qlblLevel2.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel2.BorderWidth = 1.3!
        Me.qlblLevel2.Location = New System.Drawing.Point(755, 141)
        Me.qlblLevel2.Name = "qlblLevel2"
        Me.qlblLevel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel2.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel2.TabIndex = 25
        Me.qlblLevel2.Text = "TeltanorLabel2"
        Me.qlblLevel2.WillDrawBorder = True
        '
        'qlblLevel1
        '
        Me.qlblLevel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qlblLevel1.AutoSize = True
        Me.qlblLevel1.BorderColor = System.Drawing.Color.Blue
        Me.qlblLevel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblLevel1.BorderWidth = 1.3!
        Me.qlblLevel1.Location = New System.Drawing.Point(755, 121)
        Me.qlblLevel1.Name = "qlblLevel1"
        Me.qlblLevel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblLevel1.Size = New System.Drawing.Size(57, 13)
        Me.qlblLevel1.TabIndex = 24
        Me.qlblLevel1.Text = "TeltanorLabel1"
        Me.qlblLevel1.WillDrawBorder = True
        '
        'qlstbx19
        '
        Me.qlstbx19.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx19.FormattingEnabled = True
        Me.qlstbx19.ItemHeight = 12
        Me.qlstbx19.Location = New System.Drawing.Point(425, 501)
        Me.qlstbx19.Name = "qlstbx19"
        Me.qlstbx19.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx19.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx19.TabIndex = 22
        '
        'qlstbx18
        '
        Me.qlstbx18.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx18.FormattingEnabled = True
        Me.qlstbx18.ItemHeight = 12
        Me.qlstbx18.Location = New System.Drawing.Point(425, 481)
        Me.qlstbx18.Name = "qlstbx18"
        Me.qlstbx18.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx18.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx18.TabIndex = 21
        '
        'qlstbx17
        '
        Me.qlstbx17.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx17.FormattingEnabled = True
        Me.qlstbx17.ItemHeight = 12
        Me.qlstbx17.Location = New System.Drawing.Point(425, 461)
        Me.qlstbx17.Name = "qlstbx17"
        Me.qlstbx17.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx17.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx17.TabIndex = 20
        '
        'qlstbx16
        '
        Me.qlstbx16.Font = New System.Drawing.Font("Courier New", 7.8!)
        Me.qlstbx16.FormattingEnabled = True
        Me.qlstbx16.ItemHeight = 12
        Me.qlstbx16.Location = New System.Drawing.Point(425, 441)
        Me.qlstbx16.Name = "qlstbx16"
        Me.qlstbx16.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.qlstbx16.Size = New System.Drawing.Size(310, 16)
        Me.qlstbx16.TabIndex = 19
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(32, 112)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(11, 6)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 46
        Me.PictureBox1.TabStop = False
        '
        'ToolStrip2
        '
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslFilter, Me.tsdFilterType, Me.ToolStripSeparator9, Me.tslCase, Me.tsdCase, Me.ToolStripSeparator8, Me.tslRange, Me.tsdTextPosition, Me.ToolStripSeparator10, Me.tslFrom, Me.tstFilterFrom, Me.tslTo, Me.tstFilterTo, Me.ToolStripSeparator11, Me.tsbApplyFilter, Me.tsbFilterOff, Me.tslFilterState, Me.ToolStripSeparator7, Me.tslRecordCount})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 55)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(905, 31)
        Me.ToolStrip2.TabIndex = 47
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'tslFilter
        '
        Me.tslFilter.Name = "tslFilter"
        Me.tslFilter.Size = New System.Drawing.Size(52, 28)
        Me.tslFilter.Text = "Filter &By:"
        Me.tslFilter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsdFilterType
        '
        Me.tsdFilterType.AutoSize = False
        Me.tsdFilterType.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsdFilterType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbFilterByCode, Me.tsbFilterByName, Me.tsbFilterByAbbreviation})
        Me.tsdFilterType.Name = "tsdFilterType"
        Me.tsdFilterType.Size = New System.Drawing.Size(50, 22)
        Me.tsdFilterType.Text = "Code"
        Me.tsdFilterType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbFilterByCode
        '
        Me.tsbFilterByCode.Name = "tsbFilterByCode"
        Me.tsbFilterByCode.ShortcutKeyDisplayString = "Alt+C"
        Me.tsbFilterByCode.Size = New System.Drawing.Size(145, 22)
        Me.tsbFilterByCode.Text = "Code"
        '
        'tsbFilterByName
        '
        Me.tsbFilterByName.Name = "tsbFilterByName"
        Me.tsbFilterByName.ShortcutKeyDisplayString = "Alt+N"
        Me.tsbFilterByName.Size = New System.Drawing.Size(145, 22)
        Me.tsbFilterByName.Text = "Name"
        '
        'tsbFilterByAbbreviation
        '
        Me.tsbFilterByAbbreviation.Name = "tsbFilterByAbbreviation"
        Me.tsbFilterByAbbreviation.ShortcutKeyDisplayString = "Alt+A"
        Me.tsbFilterByAbbreviation.Size = New System.Drawing.Size(145, 22)
        Me.tsbFilterByAbbreviation.Text = "Abbr"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 31)
        '
        'tslCase
        '
        Me.tslCase.Name = "tslCase"
        Me.tslCase.Size = New System.Drawing.Size(35, 28)
        Me.tslCase.Text = "Ca&se:"
        Me.tslCase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsdCase
        '
        Me.tsdCase.AutoSize = False
        Me.tsdCase.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsdCase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbCaseSensitive, Me.tsbCaseInsensitive})
        Me.tsdCase.Image = CType(resources.GetObject("tsdCase.Image"), System.Drawing.Image)
        Me.tsdCase.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdCase.Name = "tsdCase"
        Me.tsdCase.Size = New System.Drawing.Size(80, 22)
        Me.tsdCase.Text = "Sensitive"
        Me.tsdCase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbCaseSensitive
        '
        Me.tsbCaseSensitive.Name = "tsbCaseSensitive"
        Me.tsbCaseSensitive.Size = New System.Drawing.Size(129, 22)
        Me.tsbCaseSensitive.Text = "Sensitive"
        '
        'tsbCaseInsensitive
        '
        Me.tsbCaseInsensitive.Name = "tsbCaseInsensitive"
        Me.tsbCaseInsensitive.Size = New System.Drawing.Size(129, 22)
        Me.tsbCaseInsensitive.Text = "Insensitive"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 31)
        '
        'tslRange
        '
        Me.tslRange.Name = "tslRange"
        Me.tslRange.Size = New System.Drawing.Size(43, 28)
        Me.tslRange.Text = "&Range:"
        Me.tslRange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsdTextPosition
        '
        Me.tsdTextPosition.AutoSize = False
        Me.tsdTextPosition.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsdTextPosition.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbRangeNormal, Me.tsbRangeStartsWith, Me.tsbRangeContains, Me.tsbRangeEndsWith})
        Me.tsdTextPosition.Image = CType(resources.GetObject("tsdTextPosition.Image"), System.Drawing.Image)
        Me.tsdTextPosition.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsdTextPosition.Name = "tsdTextPosition"
        Me.tsdTextPosition.Size = New System.Drawing.Size(80, 22)
        Me.tsdTextPosition.Text = "Normal"
        Me.tsdTextPosition.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsbRangeNormal
        '
        Me.tsbRangeNormal.Name = "tsbRangeNormal"
        Me.tsbRangeNormal.Size = New System.Drawing.Size(129, 22)
        Me.tsbRangeNormal.Text = "Normal"
        '
        'tsbRangeStartsWith
        '
        Me.tsbRangeStartsWith.Name = "tsbRangeStartsWith"
        Me.tsbRangeStartsWith.Size = New System.Drawing.Size(129, 22)
        Me.tsbRangeStartsWith.Text = "Starts with"
        '
        'tsbRangeContains
        '
        Me.tsbRangeContains.Name = "tsbRangeContains"
        Me.tsbRangeContains.Size = New System.Drawing.Size(129, 22)
        Me.tsbRangeContains.Text = "Contains"
        '
        'tsbRangeEndsWith
        '
        Me.tsbRangeEndsWith.Name = "tsbRangeEndsWith"
        Me.tsbRangeEndsWith.Size = New System.Drawing.Size(129, 22)
        Me.tsbRangeEndsWith.Text = "Ends with"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 31)
        '
        'tslFrom
        '
        Me.tslFrom.Name = "tslFrom"
        Me.tslFrom.Size = New System.Drawing.Size(38, 28)
        Me.tslFrom.Text = "Fro&m:"
        Me.tslFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tstFilterFrom
        '
        Me.tstFilterFrom.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.tstFilterFrom.Name = "tstFilterFrom"
        Me.tstFilterFrom.Size = New System.Drawing.Size(100, 31)
        '
        'tslTo
        '
        Me.tslTo.Name = "tslTo"
        Me.tslTo.Size = New System.Drawing.Size(24, 28)
        Me.tslTo.Text = "&To:"
        Me.tslTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tstFilterTo
        '
        Me.tstFilterTo.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.tstFilterTo.Name = "tstFilterTo"
        Me.tstFilterTo.Size = New System.Drawing.Size(100, 31)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 31)
        '
        'tsbApplyFilter
        '
        Me.tsbApplyFilter.AutoToolTip = False
        Me.tsbApplyFilter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbApplyFilter.Image = CType(resources.GetObject("tsbApplyFilter.Image"), System.Drawing.Image)
        Me.tsbApplyFilter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbApplyFilter.Name = "tsbApplyFilter"
        Me.tsbApplyFilter.Size = New System.Drawing.Size(28, 28)
        Me.tsbApplyFilter.Text = "Apply Filter (Case-Sensitive: 'A' comes before 'a')"
        Me.tsbApplyFilter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsbApplyFilter.ToolTipText = "Apply Filter (Case-Sensitive: 'A' comes before 'a')"
        '
        'tsbFilterOff
        '
        Me.tsbFilterOff.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFilterOff.Image = CType(resources.GetObject("tsbFilterOff.Image"), System.Drawing.Image)
        Me.tsbFilterOff.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFilterOff.Name = "tsbFilterOff"
        Me.tsbFilterOff.Size = New System.Drawing.Size(28, 28)
        Me.tsbFilterOff.Text = "ToolStripButton1"
        Me.tsbFilterOff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tslFilterState
        '
        Me.tslFilterState.AutoSize = False
        Me.tslFilterState.BackColor = System.Drawing.Color.Chartreuse
        Me.tslFilterState.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tslFilterState.Name = "tslFilterState"
        Me.tslFilterState.Size = New System.Drawing.Size(85, 22)
        Me.tslFilterState.Text = "Filtering is OFF"
        Me.tslFilterState.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 31)
        '
        'tslRecordCount
        '
        Me.tslRecordCount.Name = "tslRecordCount"
        Me.tslRecordCount.Size = New System.Drawing.Size(80, 28)
        Me.tslRecordCount.Text = "Record Count"
        Me.tslRecordCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmMasterFileSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(905, 641)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.qlstbx19)
        Me.Controls.Add(Me.qlstbx18)
        Me.Controls.Add(Me.qlstbx17)
        Me.Controls.Add(Me.qlstbx16)
        Me.Controls.Add(Me.qlblLevel20)
        Me.Controls.Add(Me.qlblLevel19)
        Me.Controls.Add(Me.qlblLevel18)
        Me.Controls.Add(Me.qlblLevel17)
        Me.Controls.Add(Me.qlblLevel16)
        Me.Controls.Add(Me.qlblLevel15)
        Me.Controls.Add(Me.qlblLevel14)
        Me.Controls.Add(Me.qlblLevel13)
        Me.Controls.Add(Me.qlblLevel12)
        Me.Controls.Add(Me.qlblLevel11)
        Me.Controls.Add(Me.qlblLevel10)
        Me.Controls.Add(Me.qlblLevel9)
        Me.Controls.Add(Me.qlblLevel8)
        Me.Controls.Add(Me.qlblLevel7)
        Me.Controls.Add(Me.qlblLevel6)
        Me.Controls.Add(Me.qlblColHeading2)
        Me.Controls.Add(Me.qlblLevel5)
        Me.Controls.Add(Me.qlblLevel4)
        Me.Controls.Add(Me.qlblLevel3)
        Me.Controls.Add(Me.qlblLevel2)
        Me.Controls.Add(Me.qlblLevel1)
        Me.Controls.Add(Me.qlstbx15)
        Me.Controls.Add(Me.qlstbx14)
        Me.Controls.Add(Me.qlstbx13)
        Me.Controls.Add(Me.qlstbx12)
        Me.Controls.Add(Me.qlstbx11)
        Me.Controls.Add(Me.qlstbx10)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.qlstbx9)
        Me.Controls.Add(Me.qlstbx8)
        Me.Controls.Add(Me.qlstbx7)
        Me.Controls.Add(Me.qlstbx6)
        Me.Controls.Add(Me.qlstbx5)
        Me.Controls.Add(Me.qlstbx4)
        Me.Controls.Add(Me.qlstbx3)
        Me.Controls.Add(Me.qlstbx2)
        Me.Controls.Add(Me.qlstbx1)
        Me.Controls.Add(Me.qlstbx0)
        Me.Controls.Add(Me.qlstBxFrom)
        Me.Name = "frmMasterFileSelect"
        Me.Text = "frmMasterFileSelect"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
