Partial Class frmTT05MF
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTT05MF))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsInfo = New System.Windows.Forms.ToolStrip
        Me.tsbSaveandReturn = New System.Windows.Forms.ToolStripButton
        Me.tsbSaveandStay = New System.Windows.Forms.ToolStripButton
        Me.tsbAdd = New System.Windows.Forms.ToolStripButton
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tsbChange = New System.Windows.Forms.ToolStripButton
        Me.tsbInspect = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbClearForm = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton
        Me.tsbInstaprint = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile_OverridePW = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions_SaveAndReturn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions_SaveAndStay = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOptions_Add = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions_Change = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions_Inspect = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOptions_ClearForm = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOptions_PrintScreen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions_Instaprint = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.qlTxwcmpMaxAmt5 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxwcmpMaxAmt2 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxwcmpMaxAmt5 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxwcmpMaxAmt2 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qlTxwcmpMaxAmt4 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxwcmpMaxAmt1 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxwcmpMaxAmt4 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxwcmpMaxAmt1 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qlTxwcmpMaxAmt3 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxwcmpMaxAmt0 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxwcmpMaxAmt3 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxwcmpMaxAmt0 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qlTxwcmpRate5 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxwcmpRate2 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxwcmpRate5 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxwcmpRate2 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qlTxwcmpRate4 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxwcmpRate1 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxwcmpRate4 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxwcmpRate1 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qlTxwcmpRate3 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxwcmpRate3 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qlTxwcmpRate0 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxwcmpRate0 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel14 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel18 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel17 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.qdpTxwcmpEffDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.ccInstaPrintLines = New TELTANORSystem.GUI.Controls.TELTANORControlContainer
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.inpMain = New TELTANORSystem.TELTANORInstaPrint
        Me.qtbTxwcmpComment = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qddSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.qtbDiNo = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxwcmpEffDate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandReturn, Me.tsbSaveandStay, Me.tsbAdd, Me.tsbDelete, Me.tsbChange, Me.tsbInspect, Me.ToolStripSeparator5, Me.tsbClearForm, Me.ToolStripSeparator3, Me.tsbPrintScreen, Me.tsbInstaprint})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(584, 31)
        Me.tsInfo.TabIndex = 21
        Me.tsInfo.Text = "ToolStrip1"
        '
        'tsbSaveandReturn
        '
        Me.tsbSaveandReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveandReturn.Image = CType(resources.GetObject("tsbSaveandReturn.Image"), System.Drawing.Image)
        Me.tsbSaveandReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveandReturn.Name = "tsbSaveandReturn"
        Me.tsbSaveandReturn.Size = New System.Drawing.Size(28, 28)
        Me.tsbSaveandReturn.Text = "SaveandReturn"
        Me.tsbSaveandReturn.ToolTipText = "Save and Return"
        '
        'tsbSaveandStay
        '
        Me.tsbSaveandStay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveandStay.Image = CType(resources.GetObject("tsbSaveandStay.Image"), System.Drawing.Image)
        Me.tsbSaveandStay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveandStay.Name = "tsbSaveandStay"
        Me.tsbSaveandStay.Size = New System.Drawing.Size(28, 28)
        Me.tsbSaveandStay.Text = "Save All and Stay"
        Me.tsbSaveandStay.ToolTipText = "Save All and Stay"
        '
        'tsbAdd
        '
        Me.tsbAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAdd.Image = CType(resources.GetObject("tsbAdd.Image"), System.Drawing.Image)
        Me.tsbAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAdd.Name = "tsbAdd"
        Me.tsbAdd.Size = New System.Drawing.Size(28, 28)
        Me.tsbAdd.Text = "Add New RC (Ctrl-F6)"
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDelete.Image = CType(resources.GetObject("tsbDelete.Image"), System.Drawing.Image)
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.RightToLeftAutoMirrorImage = True
        Me.tsbDelete.Size = New System.Drawing.Size(28, 28)
        Me.tsbDelete.Text = "Delete"
        '
        'tsbChange
        '
        Me.tsbChange.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbChange.Image = CType(resources.GetObject("tsbChange.Image"), System.Drawing.Image)
        Me.tsbChange.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbChange.Name = "tsbChange"
        Me.tsbChange.Size = New System.Drawing.Size(28, 28)
        Me.tsbChange.Text = "Change"
        Me.tsbChange.ToolTipText = "Change Mode"
        '
        'tsbInspect
        '
        Me.tsbInspect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInspect.Image = CType(resources.GetObject("tsbInspect.Image"), System.Drawing.Image)
        Me.tsbInspect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInspect.Name = "tsbInspect"
        Me.tsbInspect.Size = New System.Drawing.Size(28, 28)
        Me.tsbInspect.Text = "Inspect"
        Me.tsbInspect.ToolTipText = "Inspect Mode"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 31)
        '
        'tsbClearForm
        '
        Me.tsbClearForm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClearForm.Image = CType(resources.GetObject("tsbClearForm.Image"), System.Drawing.Image)
        Me.tsbClearForm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearForm.Name = "tsbClearForm"
        Me.tsbClearForm.Size = New System.Drawing.Size(28, 28)
        Me.tsbClearForm.Text = "ToolStripButton1"
        Me.tsbClearForm.ToolTipText = "Clear Form"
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
        'tsbInstaprint
        '
        Me.tsbInstaprint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInstaprint.Image = CType(resources.GetObject("tsbInstaprint.Image"), System.Drawing.Image)
        Me.tsbInstaprint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInstaprint.Name = "tsbInstaprint"
        Me.tsbInstaprint.Size = New System.Drawing.Size(28, 28)
        Me.tsbInstaprint.Text = "Instaprint"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(584, 24)
        Me.MenuStrip1.TabIndex = 20
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_OverridePW, Me.mnuFile_Exit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFile_OverridePW
        '
        Me.mnuFile_OverridePW.Enabled = False
        Me.mnuFile_OverridePW.Name = "mnuFile_OverridePW"
        Me.mnuFile_OverridePW.Size = New System.Drawing.Size(200, 22)
        Me.mnuFile_OverridePW.Text = "Set Override Password..."
        Me.mnuFile_OverridePW.Visible = False
        '
        'mnuFile_Exit
        '
        Me.mnuFile_Exit.Name = "mnuFile_Exit"
        Me.mnuFile_Exit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuFile_Exit.Size = New System.Drawing.Size(200, 22)
        Me.mnuFile_Exit.Text = "Exit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_SaveAndReturn, Me.mnuOptions_SaveAndStay, Me.ToolStripSeparator4, Me.mnuOptions_Add, Me.mnuOptions_Delete, Me.mnuOptions_Change, Me.mnuOptions_Inspect, Me.ToolStripSeparator6, Me.mnuOptions_ClearForm, Me.ToolStripSeparator1, Me.mnuOptions_PrintScreen, Me.mnuOptions_Instaprint, Me.ToolStripSeparator2})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuOptions_SaveAndReturn
        '
        Me.mnuOptions_SaveAndReturn.Name = "mnuOptions_SaveAndReturn"
        Me.mnuOptions_SaveAndReturn.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuOptions_SaveAndReturn.Size = New System.Drawing.Size(328, 22)
        Me.mnuOptions_SaveAndReturn.Text = "Save and Return"
        '
        'mnuOptions_SaveAndStay
        '
        Me.mnuOptions_SaveAndStay.Name = "mnuOptions_SaveAndStay"
        Me.mnuOptions_SaveAndStay.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuOptions_SaveAndStay.Size = New System.Drawing.Size(328, 22)
        Me.mnuOptions_SaveAndStay.Text = "Save All and Stay"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(325, 6)
        '
        'mnuOptions_Add
        '
        Me.mnuOptions_Add.Name = "mnuOptions_Add"
        Me.mnuOptions_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuOptions_Add.Size = New System.Drawing.Size(328, 22)
        Me.mnuOptions_Add.Text = "Add New Workers Compensation Table"
        '
        'mnuOptions_Delete
        '
        Me.mnuOptions_Delete.Name = "mnuOptions_Delete"
        Me.mnuOptions_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuOptions_Delete.Size = New System.Drawing.Size(328, 22)
        Me.mnuOptions_Delete.Text = "Delete"
        '
        'mnuOptions_Change
        '
        Me.mnuOptions_Change.Name = "mnuOptions_Change"
        Me.mnuOptions_Change.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.mnuOptions_Change.Size = New System.Drawing.Size(328, 22)
        Me.mnuOptions_Change.Text = "Change"
        '
        'mnuOptions_Inspect
        '
        Me.mnuOptions_Inspect.Name = "mnuOptions_Inspect"
        Me.mnuOptions_Inspect.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuOptions_Inspect.Size = New System.Drawing.Size(328, 22)
        Me.mnuOptions_Inspect.Text = "Inspect"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(325, 6)
        '
        'mnuOptions_ClearForm
        '
        Me.mnuOptions_ClearForm.Name = "mnuOptions_ClearForm"
        Me.mnuOptions_ClearForm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuOptions_ClearForm.Size = New System.Drawing.Size(328, 22)
        Me.mnuOptions_ClearForm.Text = "Clear Form"
        Me.mnuOptions_ClearForm.ToolTipText = "Clear Form"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(325, 6)
        '
        'mnuOptions_PrintScreen
        '
        Me.mnuOptions_PrintScreen.Name = "mnuOptions_PrintScreen"
        Me.mnuOptions_PrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuOptions_PrintScreen.Size = New System.Drawing.Size(328, 22)
        Me.mnuOptions_PrintScreen.Text = "Print Screen"
        '
        'mnuOptions_Instaprint
        '
        Me.mnuOptions_Instaprint.Name = "mnuOptions_Instaprint"
        Me.mnuOptions_Instaprint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuOptions_Instaprint.Size = New System.Drawing.Size(328, 22)
        Me.mnuOptions_Instaprint.Text = "Instaprint"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(325, 6)
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        Me.mnuHelp.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(284, 185)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(296, 37)
        Me.TextBox1.TabIndex = 19
        Me.TextBox1.Text = "Txfit00Comment = FIT RATES FOR 1994XXYYYYYZZZZZ"
        Me.TextBox1.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.qlTxwcmpMaxAmt5)
        Me.GroupBox2.Controls.Add(Me.qlTxwcmpMaxAmt2)
        Me.GroupBox2.Controls.Add(Me.qmbTxwcmpMaxAmt5)
        Me.GroupBox2.Controls.Add(Me.qmbTxwcmpMaxAmt2)
        Me.GroupBox2.Controls.Add(Me.qlTxwcmpMaxAmt4)
        Me.GroupBox2.Controls.Add(Me.qlTxwcmpMaxAmt1)
        Me.GroupBox2.Controls.Add(Me.qmbTxwcmpMaxAmt4)
        Me.GroupBox2.Controls.Add(Me.qmbTxwcmpMaxAmt1)
        Me.GroupBox2.Controls.Add(Me.qlTxwcmpMaxAmt3)
        Me.GroupBox2.Controls.Add(Me.qlTxwcmpMaxAmt0)
        Me.GroupBox2.Controls.Add(Me.qmbTxwcmpMaxAmt3)
        Me.GroupBox2.Controls.Add(Me.qmbTxwcmpMaxAmt0)
        Me.GroupBox2.Controls.Add(Me.qlTxwcmpRate5)
        Me.GroupBox2.Controls.Add(Me.qlTxwcmpRate2)
        Me.GroupBox2.Controls.Add(Me.qmbTxwcmpRate5)
        Me.GroupBox2.Controls.Add(Me.qmbTxwcmpRate2)
        Me.GroupBox2.Controls.Add(Me.qlTxwcmpRate4)
        Me.GroupBox2.Controls.Add(Me.qlTxwcmpRate1)
        Me.GroupBox2.Controls.Add(Me.qmbTxwcmpRate4)
        Me.GroupBox2.Controls.Add(Me.qmbTxwcmpRate1)
        Me.GroupBox2.Controls.Add(Me.qlTxwcmpRate3)
        Me.GroupBox2.Controls.Add(Me.qmbTxwcmpRate3)
        Me.GroupBox2.Controls.Add(Me.qlTxwcmpRate0)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel8)
        Me.GroupBox2.Controls.Add(Me.qmbTxwcmpRate0)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel7)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel14)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel4)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel18)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel17)
        Me.GroupBox2.Location = New System.Drawing.Point(112, 281)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(369, 193)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Workers Compensation Rates"
        '
        'qlTxwcmpMaxAmt5
        '
        Me.qlTxwcmpMaxAmt5.AutoSize = True
        Me.qlTxwcmpMaxAmt5.BorderColor = System.Drawing.Color.Blue
        Me.qlTxwcmpMaxAmt5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxwcmpMaxAmt5.BorderWidth = 1.3!
        Me.qlTxwcmpMaxAmt5.Location = New System.Drawing.Point(192, 158)
        Me.qlTxwcmpMaxAmt5.Name = "qlTxwcmpMaxAmt5"
        Me.qlTxwcmpMaxAmt5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxwcmpMaxAmt5.Size = New System.Drawing.Size(30, 13)
        Me.qlTxwcmpMaxAmt5.TabIndex = 28
        Me.qlTxwcmpMaxAmt5.Text = "Max:"
        Me.qlTxwcmpMaxAmt5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxwcmpMaxAmt5.WillDrawBorder = True
        '
        'qlTxwcmpMaxAmt2
        '
        Me.qlTxwcmpMaxAmt2.AutoSize = True
        Me.qlTxwcmpMaxAmt2.BorderColor = System.Drawing.Color.Blue
        Me.qlTxwcmpMaxAmt2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxwcmpMaxAmt2.BorderWidth = 1.3!
        Me.qlTxwcmpMaxAmt2.Location = New System.Drawing.Point(192, 79)
        Me.qlTxwcmpMaxAmt2.Name = "qlTxwcmpMaxAmt2"
        Me.qlTxwcmpMaxAmt2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxwcmpMaxAmt2.Size = New System.Drawing.Size(30, 13)
        Me.qlTxwcmpMaxAmt2.TabIndex = 13
        Me.qlTxwcmpMaxAmt2.Text = "Max:"
        Me.qlTxwcmpMaxAmt2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxwcmpMaxAmt2.WillDrawBorder = True
        '
        'qmbTxwcmpMaxAmt5
        '
        Me.qmbTxwcmpMaxAmt5.AutoCompleteCustomSource = False
        Me.qmbTxwcmpMaxAmt5.AutoCompleteMode = False
        Me.qmbTxwcmpMaxAmt5.AutoCompleteSource = False
        Me.qmbTxwcmpMaxAmt5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpMaxAmt5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpMaxAmt5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxwcmpMaxAmt5.ChangeBackColorOnFocus = True
        Me.qmbTxwcmpMaxAmt5.CharacterCasing = False
        Me.qmbTxwcmpMaxAmt5.DisplayCommas = True
        Me.qmbTxwcmpMaxAmt5.DisplayZeroWhenEmpty = True
        Me.qmbTxwcmpMaxAmt5.Editable = True
        Me.qmbTxwcmpMaxAmt5.FormattedValue = "0.00"
        Me.qmbTxwcmpMaxAmt5.GridReturnUnformatted = False
        Me.qmbTxwcmpMaxAmt5.HideSelection = False
        Me.qmbTxwcmpMaxAmt5.Lines = False
        Me.qmbTxwcmpMaxAmt5.Location = New System.Drawing.Point(225, 155)
        Me.qmbTxwcmpMaxAmt5.MaxLength = 10
        Me.qmbTxwcmpMaxAmt5.MinAmount = 0
        Me.qmbTxwcmpMaxAmt5.Name = "qmbTxwcmpMaxAmt5"
        Me.qmbTxwcmpMaxAmt5.ScrollBars = False
        Me.qmbTxwcmpMaxAmt5.Size = New System.Drawing.Size(72, 20)
        Me.qmbTxwcmpMaxAmt5.TabIndex = 29
        Me.qmbTxwcmpMaxAmt5.Text = "0.00"
        Me.qmbTxwcmpMaxAmt5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxwcmpMaxAmt5.UnformattedValue = "0000000000"
        Me.qmbTxwcmpMaxAmt5.WordWrap = False
        '
        'qmbTxwcmpMaxAmt2
        '
        Me.qmbTxwcmpMaxAmt2.AutoCompleteCustomSource = False
        Me.qmbTxwcmpMaxAmt2.AutoCompleteMode = False
        Me.qmbTxwcmpMaxAmt2.AutoCompleteSource = False
        Me.qmbTxwcmpMaxAmt2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpMaxAmt2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpMaxAmt2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxwcmpMaxAmt2.ChangeBackColorOnFocus = True
        Me.qmbTxwcmpMaxAmt2.CharacterCasing = False
        Me.qmbTxwcmpMaxAmt2.DisplayCommas = True
        Me.qmbTxwcmpMaxAmt2.DisplayZeroWhenEmpty = True
        Me.qmbTxwcmpMaxAmt2.Editable = True
        Me.qmbTxwcmpMaxAmt2.FormattedValue = "0.00"
        Me.qmbTxwcmpMaxAmt2.GridReturnUnformatted = False
        Me.qmbTxwcmpMaxAmt2.HideSelection = False
        Me.qmbTxwcmpMaxAmt2.Lines = False
        Me.qmbTxwcmpMaxAmt2.Location = New System.Drawing.Point(225, 76)
        Me.qmbTxwcmpMaxAmt2.MaxLength = 10
        Me.qmbTxwcmpMaxAmt2.MinAmount = 0
        Me.qmbTxwcmpMaxAmt2.Name = "qmbTxwcmpMaxAmt2"
        Me.qmbTxwcmpMaxAmt2.ScrollBars = False
        Me.qmbTxwcmpMaxAmt2.Size = New System.Drawing.Size(72, 20)
        Me.qmbTxwcmpMaxAmt2.TabIndex = 14
        Me.qmbTxwcmpMaxAmt2.Text = "0.00"
        Me.qmbTxwcmpMaxAmt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxwcmpMaxAmt2.UnformattedValue = "0000000000"
        Me.qmbTxwcmpMaxAmt2.WordWrap = False
        '
        'qlTxwcmpMaxAmt4
        '
        Me.qlTxwcmpMaxAmt4.AutoSize = True
        Me.qlTxwcmpMaxAmt4.BorderColor = System.Drawing.Color.Blue
        Me.qlTxwcmpMaxAmt4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxwcmpMaxAmt4.BorderWidth = 1.3!
        Me.qlTxwcmpMaxAmt4.Location = New System.Drawing.Point(192, 132)
        Me.qlTxwcmpMaxAmt4.Name = "qlTxwcmpMaxAmt4"
        Me.qlTxwcmpMaxAmt4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxwcmpMaxAmt4.Size = New System.Drawing.Size(30, 13)
        Me.qlTxwcmpMaxAmt4.TabIndex = 23
        Me.qlTxwcmpMaxAmt4.Text = "Max:"
        Me.qlTxwcmpMaxAmt4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxwcmpMaxAmt4.WillDrawBorder = True
        '
        'qlTxwcmpMaxAmt1
        '
        Me.qlTxwcmpMaxAmt1.AutoSize = True
        Me.qlTxwcmpMaxAmt1.BorderColor = System.Drawing.Color.Blue
        Me.qlTxwcmpMaxAmt1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxwcmpMaxAmt1.BorderWidth = 1.3!
        Me.qlTxwcmpMaxAmt1.Location = New System.Drawing.Point(192, 53)
        Me.qlTxwcmpMaxAmt1.Name = "qlTxwcmpMaxAmt1"
        Me.qlTxwcmpMaxAmt1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxwcmpMaxAmt1.Size = New System.Drawing.Size(30, 13)
        Me.qlTxwcmpMaxAmt1.TabIndex = 8
        Me.qlTxwcmpMaxAmt1.Text = "Max:"
        Me.qlTxwcmpMaxAmt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxwcmpMaxAmt1.WillDrawBorder = True
        '
        'qmbTxwcmpMaxAmt4
        '
        Me.qmbTxwcmpMaxAmt4.AutoCompleteCustomSource = False
        Me.qmbTxwcmpMaxAmt4.AutoCompleteMode = False
        Me.qmbTxwcmpMaxAmt4.AutoCompleteSource = False
        Me.qmbTxwcmpMaxAmt4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpMaxAmt4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpMaxAmt4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxwcmpMaxAmt4.ChangeBackColorOnFocus = True
        Me.qmbTxwcmpMaxAmt4.CharacterCasing = False
        Me.qmbTxwcmpMaxAmt4.DisplayCommas = True
        Me.qmbTxwcmpMaxAmt4.DisplayZeroWhenEmpty = True
        Me.qmbTxwcmpMaxAmt4.Editable = True
        Me.qmbTxwcmpMaxAmt4.FormattedValue = "0.00"
        Me.qmbTxwcmpMaxAmt4.GridReturnUnformatted = False
        Me.qmbTxwcmpMaxAmt4.HideSelection = False
        Me.qmbTxwcmpMaxAmt4.Lines = False
        Me.qmbTxwcmpMaxAmt4.Location = New System.Drawing.Point(225, 129)
        Me.qmbTxwcmpMaxAmt4.MaxLength = 10
        Me.qmbTxwcmpMaxAmt4.MinAmount = 0
        Me.qmbTxwcmpMaxAmt4.Name = "qmbTxwcmpMaxAmt4"
        Me.qmbTxwcmpMaxAmt4.ScrollBars = False
        Me.qmbTxwcmpMaxAmt4.Size = New System.Drawing.Size(72, 20)
        Me.qmbTxwcmpMaxAmt4.TabIndex = 24
        Me.qmbTxwcmpMaxAmt4.Text = "0.00"
        Me.qmbTxwcmpMaxAmt4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxwcmpMaxAmt4.UnformattedValue = "0000000000"
        Me.qmbTxwcmpMaxAmt4.WordWrap = False
        '
        'qmbTxwcmpMaxAmt1
        '
        Me.qmbTxwcmpMaxAmt1.AutoCompleteCustomSource = False
        Me.qmbTxwcmpMaxAmt1.AutoCompleteMode = False
        Me.qmbTxwcmpMaxAmt1.AutoCompleteSource = False
        Me.qmbTxwcmpMaxAmt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpMaxAmt1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpMaxAmt1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxwcmpMaxAmt1.ChangeBackColorOnFocus = True
        Me.qmbTxwcmpMaxAmt1.CharacterCasing = False
        Me.qmbTxwcmpMaxAmt1.DisplayCommas = True
        Me.qmbTxwcmpMaxAmt1.DisplayZeroWhenEmpty = True
        Me.qmbTxwcmpMaxAmt1.Editable = True
        Me.qmbTxwcmpMaxAmt1.FormattedValue = "0.00"
        Me.qmbTxwcmpMaxAmt1.GridReturnUnformatted = False
        Me.qmbTxwcmpMaxAmt1.HideSelection = False
        Me.qmbTxwcmpMaxAmt1.Lines = False
        Me.qmbTxwcmpMaxAmt1.Location = New System.Drawing.Point(225, 50)
        Me.qmbTxwcmpMaxAmt1.MaxLength = 10
        Me.qmbTxwcmpMaxAmt1.MinAmount = 0
        Me.qmbTxwcmpMaxAmt1.Name = "qmbTxwcmpMaxAmt1"
        Me.qmbTxwcmpMaxAmt1.ScrollBars = False
        Me.qmbTxwcmpMaxAmt1.Size = New System.Drawing.Size(72, 20)
        Me.qmbTxwcmpMaxAmt1.TabIndex = 9
        Me.qmbTxwcmpMaxAmt1.Text = "0.00"
        Me.qmbTxwcmpMaxAmt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxwcmpMaxAmt1.UnformattedValue = "0000000000"
        Me.qmbTxwcmpMaxAmt1.WordWrap = False
        '
        'qlTxwcmpMaxAmt3
        '
        Me.qlTxwcmpMaxAmt3.AutoSize = True
        Me.qlTxwcmpMaxAmt3.BorderColor = System.Drawing.Color.Blue
        Me.qlTxwcmpMaxAmt3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxwcmpMaxAmt3.BorderWidth = 1.3!
        Me.qlTxwcmpMaxAmt3.Location = New System.Drawing.Point(192, 106)
        Me.qlTxwcmpMaxAmt3.Name = "qlTxwcmpMaxAmt3"
        Me.qlTxwcmpMaxAmt3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxwcmpMaxAmt3.Size = New System.Drawing.Size(30, 13)
        Me.qlTxwcmpMaxAmt3.TabIndex = 18
        Me.qlTxwcmpMaxAmt3.Text = "Max:"
        Me.qlTxwcmpMaxAmt3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxwcmpMaxAmt3.WillDrawBorder = True
        '
        'qlTxwcmpMaxAmt0
        '
        Me.qlTxwcmpMaxAmt0.AutoSize = True
        Me.qlTxwcmpMaxAmt0.BorderColor = System.Drawing.Color.Blue
        Me.qlTxwcmpMaxAmt0.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxwcmpMaxAmt0.BorderWidth = 1.3!
        Me.qlTxwcmpMaxAmt0.Location = New System.Drawing.Point(192, 27)
        Me.qlTxwcmpMaxAmt0.Name = "qlTxwcmpMaxAmt0"
        Me.qlTxwcmpMaxAmt0.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxwcmpMaxAmt0.Size = New System.Drawing.Size(30, 13)
        Me.qlTxwcmpMaxAmt0.TabIndex = 3
        Me.qlTxwcmpMaxAmt0.Text = "Max:"
        Me.qlTxwcmpMaxAmt0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxwcmpMaxAmt0.WillDrawBorder = True
        '
        'qmbTxwcmpMaxAmt3
        '
        Me.qmbTxwcmpMaxAmt3.AutoCompleteCustomSource = False
        Me.qmbTxwcmpMaxAmt3.AutoCompleteMode = False
        Me.qmbTxwcmpMaxAmt3.AutoCompleteSource = False
        Me.qmbTxwcmpMaxAmt3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpMaxAmt3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpMaxAmt3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxwcmpMaxAmt3.ChangeBackColorOnFocus = True
        Me.qmbTxwcmpMaxAmt3.CharacterCasing = False
        Me.qmbTxwcmpMaxAmt3.DisplayCommas = True
        Me.qmbTxwcmpMaxAmt3.DisplayZeroWhenEmpty = True
        Me.qmbTxwcmpMaxAmt3.Editable = True
        Me.qmbTxwcmpMaxAmt3.FormattedValue = "0.00"
        Me.qmbTxwcmpMaxAmt3.GridReturnUnformatted = False
        Me.qmbTxwcmpMaxAmt3.HideSelection = False
        Me.qmbTxwcmpMaxAmt3.Lines = False
        Me.qmbTxwcmpMaxAmt3.Location = New System.Drawing.Point(225, 103)
        Me.qmbTxwcmpMaxAmt3.MaxLength = 10
        Me.qmbTxwcmpMaxAmt3.MinAmount = 0
        Me.qmbTxwcmpMaxAmt3.Name = "qmbTxwcmpMaxAmt3"
        Me.qmbTxwcmpMaxAmt3.ScrollBars = False
        Me.qmbTxwcmpMaxAmt3.Size = New System.Drawing.Size(72, 20)
        Me.qmbTxwcmpMaxAmt3.TabIndex = 19
        Me.qmbTxwcmpMaxAmt3.Text = "0.00"
        Me.qmbTxwcmpMaxAmt3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxwcmpMaxAmt3.UnformattedValue = "0000000000"
        Me.qmbTxwcmpMaxAmt3.WordWrap = False
        '
        'qmbTxwcmpMaxAmt0
        '
        Me.qmbTxwcmpMaxAmt0.AutoCompleteCustomSource = False
        Me.qmbTxwcmpMaxAmt0.AutoCompleteMode = False
        Me.qmbTxwcmpMaxAmt0.AutoCompleteSource = False
        Me.qmbTxwcmpMaxAmt0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpMaxAmt0.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpMaxAmt0.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxwcmpMaxAmt0.ChangeBackColorOnFocus = True
        Me.qmbTxwcmpMaxAmt0.CharacterCasing = False
        Me.qmbTxwcmpMaxAmt0.DisplayCommas = True
        Me.qmbTxwcmpMaxAmt0.DisplayZeroWhenEmpty = True
        Me.qmbTxwcmpMaxAmt0.Editable = True
        Me.qmbTxwcmpMaxAmt0.FormattedValue = "0.00"
        Me.qmbTxwcmpMaxAmt0.GridReturnUnformatted = False
        Me.qmbTxwcmpMaxAmt0.HideSelection = False
        Me.qmbTxwcmpMaxAmt0.Lines = False
        Me.qmbTxwcmpMaxAmt0.Location = New System.Drawing.Point(225, 24)
        Me.qmbTxwcmpMaxAmt0.MaxLength = 10
        Me.qmbTxwcmpMaxAmt0.MinAmount = 0
        Me.qmbTxwcmpMaxAmt0.Name = "qmbTxwcmpMaxAmt0"
        Me.qmbTxwcmpMaxAmt0.ScrollBars = False
        Me.qmbTxwcmpMaxAmt0.Size = New System.Drawing.Size(72, 20)
        Me.qmbTxwcmpMaxAmt0.TabIndex = 4
        Me.qmbTxwcmpMaxAmt0.Text = "0.00"
        Me.qmbTxwcmpMaxAmt0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxwcmpMaxAmt0.UnformattedValue = "0000000000"
        Me.qmbTxwcmpMaxAmt0.WordWrap = False
        '
        'qlTxwcmpRate5
        '
        Me.qlTxwcmpRate5.AutoSize = True
        Me.qlTxwcmpRate5.BorderColor = System.Drawing.Color.Blue
        Me.qlTxwcmpRate5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxwcmpRate5.BorderWidth = 1.3!
        Me.qlTxwcmpRate5.Location = New System.Drawing.Point(61, 158)
        Me.qlTxwcmpRate5.Name = "qlTxwcmpRate5"
        Me.qlTxwcmpRate5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxwcmpRate5.Size = New System.Drawing.Size(49, 13)
        Me.qlTxwcmpRate5.TabIndex = 25
        Me.qlTxwcmpRate5.Text = "Rate #3:"
        Me.qlTxwcmpRate5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxwcmpRate5.WillDrawBorder = True
        '
        'qlTxwcmpRate2
        '
        Me.qlTxwcmpRate2.AutoSize = True
        Me.qlTxwcmpRate2.BorderColor = System.Drawing.Color.Blue
        Me.qlTxwcmpRate2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxwcmpRate2.BorderWidth = 1.3!
        Me.qlTxwcmpRate2.Location = New System.Drawing.Point(61, 79)
        Me.qlTxwcmpRate2.Name = "qlTxwcmpRate2"
        Me.qlTxwcmpRate2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxwcmpRate2.Size = New System.Drawing.Size(49, 13)
        Me.qlTxwcmpRate2.TabIndex = 10
        Me.qlTxwcmpRate2.Text = "Rate #3:"
        Me.qlTxwcmpRate2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxwcmpRate2.WillDrawBorder = True
        '
        'qmbTxwcmpRate5
        '
        Me.qmbTxwcmpRate5.AutoCompleteCustomSource = False
        Me.qmbTxwcmpRate5.AutoCompleteMode = False
        Me.qmbTxwcmpRate5.AutoCompleteSource = False
        Me.qmbTxwcmpRate5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpRate5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpRate5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxwcmpRate5.ChangeBackColorOnFocus = True
        Me.qmbTxwcmpRate5.CharacterCasing = False
        Me.qmbTxwcmpRate5.DisplayZeroWhenEmpty = True
        Me.qmbTxwcmpRate5.Editable = True
        Me.qmbTxwcmpRate5.FormattedValue = ".0000"
        Me.qmbTxwcmpRate5.GridReturnUnformatted = False
        Me.qmbTxwcmpRate5.HideSelection = False
        Me.qmbTxwcmpRate5.Lines = False
        Me.qmbTxwcmpRate5.Location = New System.Drawing.Point(113, 155)
        Me.qmbTxwcmpRate5.MaxAmount = MAX_RATE
        Me.qmbTxwcmpRate5.MaxLength = 6
        Me.qmbTxwcmpRate5.MinAmount = 0
        Me.qmbTxwcmpRate5.MoneyPrecision = 4
        Me.qmbTxwcmpRate5.Name = "qmbTxwcmpRate5"
        Me.qmbTxwcmpRate5.ScrollBars = False
        Me.qmbTxwcmpRate5.Size = New System.Drawing.Size(57, 20)
        Me.qmbTxwcmpRate5.TabIndex = 26
        Me.qmbTxwcmpRate5.Text = ".0000"
        Me.qmbTxwcmpRate5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxwcmpRate5.UnformattedValue = "0000000000"
        Me.qmbTxwcmpRate5.WordWrap = False
        '
        'qmbTxwcmpRate2
        '
        Me.qmbTxwcmpRate2.AutoCompleteCustomSource = False
        Me.qmbTxwcmpRate2.AutoCompleteMode = False
        Me.qmbTxwcmpRate2.AutoCompleteSource = False
        Me.qmbTxwcmpRate2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpRate2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpRate2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxwcmpRate2.ChangeBackColorOnFocus = True
        Me.qmbTxwcmpRate2.CharacterCasing = False
        Me.qmbTxwcmpRate2.DisplayZeroWhenEmpty = True
        Me.qmbTxwcmpRate2.Editable = True
        Me.qmbTxwcmpRate2.FormattedValue = ".0000"
        Me.qmbTxwcmpRate2.GridReturnUnformatted = False
        Me.qmbTxwcmpRate2.HideSelection = False
        Me.qmbTxwcmpRate2.Lines = False
        Me.qmbTxwcmpRate2.Location = New System.Drawing.Point(113, 76)
        Me.qmbTxwcmpRate2.MaxAmount = MAX_RATE
        Me.qmbTxwcmpRate2.MaxLength = 6
        Me.qmbTxwcmpRate2.MinAmount = 0
        Me.qmbTxwcmpRate2.MoneyPrecision = 4
        Me.qmbTxwcmpRate2.Name = "qmbTxwcmpRate2"
        Me.qmbTxwcmpRate2.ScrollBars = False
        Me.qmbTxwcmpRate2.Size = New System.Drawing.Size(57, 20)
        Me.qmbTxwcmpRate2.TabIndex = 11
        Me.qmbTxwcmpRate2.Text = ".0000"
        Me.qmbTxwcmpRate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxwcmpRate2.UnformattedValue = "0000000000"
        Me.qmbTxwcmpRate2.WordWrap = False
        '
        'qlTxwcmpRate4
        '
        Me.qlTxwcmpRate4.AutoSize = True
        Me.qlTxwcmpRate4.BorderColor = System.Drawing.Color.Blue
        Me.qlTxwcmpRate4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxwcmpRate4.BorderWidth = 1.3!
        Me.qlTxwcmpRate4.Location = New System.Drawing.Point(61, 132)
        Me.qlTxwcmpRate4.Name = "qlTxwcmpRate4"
        Me.qlTxwcmpRate4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxwcmpRate4.Size = New System.Drawing.Size(49, 13)
        Me.qlTxwcmpRate4.TabIndex = 20
        Me.qlTxwcmpRate4.Text = "Rate #2:"
        Me.qlTxwcmpRate4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxwcmpRate4.WillDrawBorder = True
        '
        'qlTxwcmpRate1
        '
        Me.qlTxwcmpRate1.AutoSize = True
        Me.qlTxwcmpRate1.BorderColor = System.Drawing.Color.Blue
        Me.qlTxwcmpRate1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxwcmpRate1.BorderWidth = 1.3!
        Me.qlTxwcmpRate1.Location = New System.Drawing.Point(61, 53)
        Me.qlTxwcmpRate1.Name = "qlTxwcmpRate1"
        Me.qlTxwcmpRate1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxwcmpRate1.Size = New System.Drawing.Size(49, 13)
        Me.qlTxwcmpRate1.TabIndex = 5
        Me.qlTxwcmpRate1.Text = "Rate #2:"
        Me.qlTxwcmpRate1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxwcmpRate1.WillDrawBorder = True
        '
        'qmbTxwcmpRate4
        '
        Me.qmbTxwcmpRate4.AutoCompleteCustomSource = False
        Me.qmbTxwcmpRate4.AutoCompleteMode = False
        Me.qmbTxwcmpRate4.AutoCompleteSource = False
        Me.qmbTxwcmpRate4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpRate4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpRate4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxwcmpRate4.ChangeBackColorOnFocus = True
        Me.qmbTxwcmpRate4.CharacterCasing = False
        Me.qmbTxwcmpRate4.DisplayZeroWhenEmpty = True
        Me.qmbTxwcmpRate4.Editable = True
        Me.qmbTxwcmpRate4.FormattedValue = ".0000"
        Me.qmbTxwcmpRate4.GridReturnUnformatted = False
        Me.qmbTxwcmpRate4.HideSelection = False
        Me.qmbTxwcmpRate4.Lines = False
        Me.qmbTxwcmpRate4.Location = New System.Drawing.Point(113, 129)
        Me.qmbTxwcmpRate4.MaxAmount = MAX_RATE
        Me.qmbTxwcmpRate4.MaxLength = 6
        Me.qmbTxwcmpRate4.MinAmount = 0
        Me.qmbTxwcmpRate4.MoneyPrecision = 4
        Me.qmbTxwcmpRate4.Name = "qmbTxwcmpRate4"
        Me.qmbTxwcmpRate4.ScrollBars = False
        Me.qmbTxwcmpRate4.Size = New System.Drawing.Size(57, 20)
        Me.qmbTxwcmpRate4.TabIndex = 21
        Me.qmbTxwcmpRate4.Text = ".0000"
        Me.qmbTxwcmpRate4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxwcmpRate4.UnformattedValue = "0000000000"
        Me.qmbTxwcmpRate4.WordWrap = False
        '
        'qmbTxwcmpRate1
        '
        Me.qmbTxwcmpRate1.AutoCompleteCustomSource = False
        Me.qmbTxwcmpRate1.AutoCompleteMode = False
        Me.qmbTxwcmpRate1.AutoCompleteSource = False
        Me.qmbTxwcmpRate1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpRate1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpRate1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxwcmpRate1.ChangeBackColorOnFocus = True
        Me.qmbTxwcmpRate1.CharacterCasing = False
        Me.qmbTxwcmpRate1.DisplayZeroWhenEmpty = True
        Me.qmbTxwcmpRate1.Editable = True
        Me.qmbTxwcmpRate1.FormattedValue = ".0000"
        Me.qmbTxwcmpRate1.GridReturnUnformatted = False
        Me.qmbTxwcmpRate1.HideSelection = False
        Me.qmbTxwcmpRate1.Lines = False
        Me.qmbTxwcmpRate1.Location = New System.Drawing.Point(113, 50)
        Me.qmbTxwcmpRate1.MaxAmount = MAX_RATE
        Me.qmbTxwcmpRate1.MaxLength = 6
        Me.qmbTxwcmpRate1.MinAmount = 0
        Me.qmbTxwcmpRate1.MoneyPrecision = 4
        Me.qmbTxwcmpRate1.Name = "qmbTxwcmpRate1"
        Me.qmbTxwcmpRate1.ScrollBars = False
        Me.qmbTxwcmpRate1.Size = New System.Drawing.Size(57, 20)
        Me.qmbTxwcmpRate1.TabIndex = 6
        Me.qmbTxwcmpRate1.Text = ".0000"
        Me.qmbTxwcmpRate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxwcmpRate1.UnformattedValue = "0000000000"
        Me.qmbTxwcmpRate1.WordWrap = False
        '
        'qlTxwcmpRate3
        '
        Me.qlTxwcmpRate3.AutoSize = True
        Me.qlTxwcmpRate3.BorderColor = System.Drawing.Color.Blue
        Me.qlTxwcmpRate3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxwcmpRate3.BorderWidth = 1.3!
        Me.qlTxwcmpRate3.Location = New System.Drawing.Point(61, 106)
        Me.qlTxwcmpRate3.Name = "qlTxwcmpRate3"
        Me.qlTxwcmpRate3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxwcmpRate3.Size = New System.Drawing.Size(49, 13)
        Me.qlTxwcmpRate3.TabIndex = 15
        Me.qlTxwcmpRate3.Text = "Rate #1:"
        Me.qlTxwcmpRate3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxwcmpRate3.WillDrawBorder = True
        '
        'qmbTxwcmpRate3
        '
        Me.qmbTxwcmpRate3.AutoCompleteCustomSource = False
        Me.qmbTxwcmpRate3.AutoCompleteMode = False
        Me.qmbTxwcmpRate3.AutoCompleteSource = False
        Me.qmbTxwcmpRate3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpRate3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpRate3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxwcmpRate3.ChangeBackColorOnFocus = True
        Me.qmbTxwcmpRate3.CharacterCasing = False
        Me.qmbTxwcmpRate3.DisplayZeroWhenEmpty = True
        Me.qmbTxwcmpRate3.Editable = True
        Me.qmbTxwcmpRate3.FormattedValue = ".0000"
        Me.qmbTxwcmpRate3.GridReturnUnformatted = False
        Me.qmbTxwcmpRate3.HideSelection = False
        Me.qmbTxwcmpRate3.Lines = False
        Me.qmbTxwcmpRate3.Location = New System.Drawing.Point(113, 103)
        Me.qmbTxwcmpRate3.MaxAmount = MAX_RATE
        Me.qmbTxwcmpRate3.MaxLength = 6
        Me.qmbTxwcmpRate3.MinAmount = 0
        Me.qmbTxwcmpRate3.MoneyPrecision = 4
        Me.qmbTxwcmpRate3.Name = "qmbTxwcmpRate3"
        Me.qmbTxwcmpRate3.ScrollBars = False
        Me.qmbTxwcmpRate3.Size = New System.Drawing.Size(57, 20)
        Me.qmbTxwcmpRate3.TabIndex = 16
        Me.qmbTxwcmpRate3.Text = ".0000"
        Me.qmbTxwcmpRate3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxwcmpRate3.UnformattedValue = "0000000000"
        Me.qmbTxwcmpRate3.WordWrap = False
        '
        'qlTxwcmpRate0
        '
        Me.qlTxwcmpRate0.AutoSize = True
        Me.qlTxwcmpRate0.BorderColor = System.Drawing.Color.Blue
        Me.qlTxwcmpRate0.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxwcmpRate0.BorderWidth = 1.3!
        Me.qlTxwcmpRate0.Location = New System.Drawing.Point(61, 27)
        Me.qlTxwcmpRate0.Name = "qlTxwcmpRate0"
        Me.qlTxwcmpRate0.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxwcmpRate0.Size = New System.Drawing.Size(49, 13)
        Me.qlTxwcmpRate0.TabIndex = 0
        Me.qlTxwcmpRate0.Text = "Rate #1:"
        Me.qlTxwcmpRate0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxwcmpRate0.WillDrawBorder = True
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(169, 158)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel8.TabIndex = 27
        Me.TeltanorLabel8.Text = "%"
        Me.TeltanorLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'qmbTxwcmpRate0
        '
        Me.qmbTxwcmpRate0.AutoCompleteCustomSource = False
        Me.qmbTxwcmpRate0.AutoCompleteMode = False
        Me.qmbTxwcmpRate0.AutoCompleteSource = False
        Me.qmbTxwcmpRate0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpRate0.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxwcmpRate0.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxwcmpRate0.ChangeBackColorOnFocus = True
        Me.qmbTxwcmpRate0.CharacterCasing = False
        Me.qmbTxwcmpRate0.DisplayZeroWhenEmpty = True
        Me.qmbTxwcmpRate0.Editable = True
        Me.qmbTxwcmpRate0.FormattedValue = ".0000"
        Me.qmbTxwcmpRate0.GridReturnUnformatted = False
        Me.qmbTxwcmpRate0.HideSelection = False
        Me.qmbTxwcmpRate0.Lines = False
        Me.qmbTxwcmpRate0.Location = New System.Drawing.Point(113, 24)
        Me.qmbTxwcmpRate0.MaxAmount = MAX_RATE
        Me.qmbTxwcmpRate0.MaxLength = 6
        Me.qmbTxwcmpRate0.MinAmount = 0
        Me.qmbTxwcmpRate0.MoneyPrecision = 4
        Me.qmbTxwcmpRate0.Name = "qmbTxwcmpRate0"
        Me.qmbTxwcmpRate0.ScrollBars = False
        Me.qmbTxwcmpRate0.Size = New System.Drawing.Size(57, 20)
        Me.qmbTxwcmpRate0.TabIndex = 1
        Me.qmbTxwcmpRate0.Text = ".0000"
        Me.qmbTxwcmpRate0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxwcmpRate0.UnformattedValue = "0000000000"
        Me.qmbTxwcmpRate0.WordWrap = False
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(169, 132)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel7.TabIndex = 22
        Me.TeltanorLabel7.Text = "%"
        Me.TeltanorLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'TeltanorLabel14
        '
        Me.TeltanorLabel14.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel14.BorderWidth = 1.3!
        Me.TeltanorLabel14.Location = New System.Drawing.Point(169, 79)
        Me.TeltanorLabel14.Name = "TeltanorLabel14"
        Me.TeltanorLabel14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel14.TabIndex = 12
        Me.TeltanorLabel14.Text = "%"
        Me.TeltanorLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel14.WillDrawBorder = True
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(169, 106)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel4.TabIndex = 17
        Me.TeltanorLabel4.Text = "%"
        Me.TeltanorLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'TeltanorLabel18
        '
        Me.TeltanorLabel18.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel18.BorderWidth = 1.3!
        Me.TeltanorLabel18.Location = New System.Drawing.Point(169, 53)
        Me.TeltanorLabel18.Name = "TeltanorLabel18"
        Me.TeltanorLabel18.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel18.TabIndex = 7
        Me.TeltanorLabel18.Text = "%"
        Me.TeltanorLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel18.WillDrawBorder = True
        '
        'TeltanorLabel17
        '
        Me.TeltanorLabel17.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel17.BorderWidth = 1.3!
        Me.TeltanorLabel17.Location = New System.Drawing.Point(169, 27)
        Me.TeltanorLabel17.Name = "TeltanorLabel17"
        Me.TeltanorLabel17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel17.TabIndex = 2
        Me.TeltanorLabel17.Text = "%"
        Me.TeltanorLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel17.WillDrawBorder = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.qdpTxwcmpEffDate)
        Me.GroupBox3.Location = New System.Drawing.Point(196, 58)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(104, 35)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Hide the Date"
        Me.GroupBox3.Visible = False
        '
        'qdpTxwcmpEffDate
        '
        Me.qdpTxwcmpEffDate.AssociateLabel = Nothing
        Me.qdpTxwcmpEffDate.AssociateLabelAutoSize = False
        Me.qdpTxwcmpEffDate.AssociateLabelHighlightOnFocus = False
        Me.qdpTxwcmpEffDate.AssociateLabelPadding = 0
        Me.qdpTxwcmpEffDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qdpTxwcmpEffDate.AssociateLabelText = Nothing
        Me.qdpTxwcmpEffDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpTxwcmpEffDate.CustomFormat = "MM/dd/yyyy"
        Me.qdpTxwcmpEffDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.QuitApplication
        Me.qdpTxwcmpEffDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.DateOnlyGeneric
        Me.qdpTxwcmpEffDate.Editable = True
        Me.qdpTxwcmpEffDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpTxwcmpEffDate.HasAssociateLabel = False
        Me.qdpTxwcmpEffDate.Location = New System.Drawing.Point(7, 12)
        Me.qdpTxwcmpEffDate.Name = "qdpTxwcmpEffDate"
        Me.qdpTxwcmpEffDate.Size = New System.Drawing.Size(93, 20)
        Me.qdpTxwcmpEffDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.ControlIsAlone
        Me.qdpTxwcmpEffDate.TabIndex = 2
        Me.qdpTxwcmpEffDate.TabStop = False
        Me.qdpTxwcmpEffDate.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.qdpTxwcmpEffDate.Visible = False
        '
        'ccInstaPrintLines
        '
        Me.ccInstaPrintLines.Location = New System.Drawing.Point(332, 61)
        Me.ccInstaPrintLines.Name = "ccInstaPrintLines"
        Me.ccInstaPrintLines.RowCount = 0
        Me.ccInstaPrintLines.Size = New System.Drawing.Size(70, 32)
        Me.ccInstaPrintLines.TabIndex = 23
        Me.ccInstaPrintLines.Visible = False
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(112, 478)
        Me.TeltanorLabel6.Margin = New System.Windows.Forms.Padding(0)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(368, 69)
        Me.TeltanorLabel6.TabIndex = 8
        Me.TeltanorLabel6.Text = "Note:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "In most instances, rate #1 is the only rate used from this table." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "However, so" & _
            "me non-California clients may use 2 or more rates from this table."
        Me.TeltanorLabel6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'inpMain
        '
        Me.inpMain.Caption = ""
        Me.inpMain.FileSaveLocation = Nothing
        Me.inpMain.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inpMain.FormHeight = 0
        Me.inpMain.FormLeft = 0
        Me.inpMain.FormTop = 0
        Me.inpMain.FormWidth = 0
        Me.inpMain.Location = New System.Drawing.Point(311, 72)
        Me.inpMain.Name = "inpMain"
        Me.inpMain.Size = New System.Drawing.Size(10, 10)
        Me.inpMain.TabIndex = 22
        Me.inpMain.Visible = False
        '
        'qtbTxwcmpComment
        '
        Me.qtbTxwcmpComment.AllowNegativeNumbers = False
        Me.qtbTxwcmpComment.AssociateLabel = Nothing
        Me.qtbTxwcmpComment.AssociateLabelAutoSize = False
        Me.qtbTxwcmpComment.AssociateLabelHighlightOnFocus = False
        Me.qtbTxwcmpComment.AssociateLabelPadding = 0
        Me.qtbTxwcmpComment.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtbTxwcmpComment.AssociateLabelText = Nothing
        Me.qtbTxwcmpComment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxwcmpComment.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxwcmpComment.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbTxwcmpComment.ChangeBackColorOnFocus = True
        Me.qtbTxwcmpComment.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Normal
        Me.qtbTxwcmpComment.Editable = True
        Me.qtbTxwcmpComment.EnforceLowerCase = False
        Me.qtbTxwcmpComment.EnforceNormalCase = False
        Me.qtbTxwcmpComment.EnforceUpperCase = False
        Me.qtbTxwcmpComment.HasAssociateLabel = False
        Me.qtbTxwcmpComment.Location = New System.Drawing.Point(121, 248)
        Me.qtbTxwcmpComment.MaxLength = 30
        Me.qtbTxwcmpComment.MoneyPrecision = 2
        Me.qtbTxwcmpComment.Name = "qtbTxwcmpComment"
        Me.qtbTxwcmpComment.Size = New System.Drawing.Size(350, 20)
        Me.qtbTxwcmpComment.TabIndex = 6
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(121, 226)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(60, 13)
        Me.TeltanorLabel1.TabIndex = 5
        Me.TeltanorLabel1.Text = "Description"
        Me.TeltanorLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'qlSiblings
        '
        Me.qlSiblings.AutoSize = True
        Me.qlSiblings.BorderColor = System.Drawing.Color.Blue
        Me.qlSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlSiblings.BorderWidth = 1.3!
        Me.qlSiblings.Location = New System.Drawing.Point(113, 132)
        Me.qlSiblings.Name = "qlSiblings"
        Me.qlSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlSiblings.Size = New System.Drawing.Size(60, 13)
        Me.qlSiblings.TabIndex = 1
        Me.qlSiblings.Text = "Tax Tables"
        Me.qlSiblings.WillDrawBorder = True
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(208, 98)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(177, 28)
        Me.TeltanorLabel5.TabIndex = 0
        Me.TeltanorLabel5.Text = "Payroll Tax Rate Maintenance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Workers Compensation"
        Me.TeltanorLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'qddSiblings
        '
        Me.qddSiblings.AssociateLabel = Nothing
        Me.qddSiblings.AssociateLabelAutoSize = False
        Me.qddSiblings.AssociateLabelHighlightOnFocus = False
        Me.qddSiblings.AssociateLabelPadding = 0
        Me.qddSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qddSiblings.AssociateLabelText = Nothing
        Me.qddSiblings.BackColor = System.Drawing.Color.White
        Me.qddSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddSiblings.Editable = True
        Me.qddSiblings.FormattingEnabled = True
        Me.qddSiblings.GrowOnGotFocus = False
        Me.qddSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Left
        Me.qddSiblings.HasAssociateLabel = False
        Me.qddSiblings.IsMasterFile = False
        Me.qddSiblings.Location = New System.Drawing.Point(113, 155)
        Me.qddSiblings.MaxLength = 60
        Me.qddSiblings.Name = "qddSiblings"
        Me.qddSiblings.Size = New System.Drawing.Size(367, 21)
        Me.qddSiblings.TabIndex = 2
        '
        'qtbDiNo
        '
        Me.qtbDiNo.AllowNegativeNumbers = False
        Me.qtbDiNo.AssociateLabel = Nothing
        Me.qtbDiNo.AssociateLabelAutoSize = False
        Me.qtbDiNo.AssociateLabelHighlightOnFocus = False
        Me.qtbDiNo.AssociateLabelPadding = 0
        Me.qtbDiNo.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtbDiNo.AssociateLabelText = Nothing
        Me.qtbDiNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbDiNo.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbDiNo.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbDiNo.ChangeBackColorOnFocus = True
        Me.qtbDiNo.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Normal
        Me.qtbDiNo.Editable = True
        Me.qtbDiNo.Enabled = False
        Me.qtbDiNo.EnforceLowerCase = False
        Me.qtbDiNo.EnforceNormalCase = False
        Me.qtbDiNo.EnforceUpperCase = False
        Me.qtbDiNo.HasAssociateLabel = False
        Me.qtbDiNo.Location = New System.Drawing.Point(130, 195)
        Me.qtbDiNo.MaxLength = 3
        Me.qtbDiNo.MoneyPrecision = 2
        Me.qtbDiNo.Name = "qtbDiNo"
        Me.qtbDiNo.Size = New System.Drawing.Size(26, 20)
        Me.qtbDiNo.TabIndex = 4
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(113, 179)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(60, 13)
        Me.TeltanorLabel10.TabIndex = 3
        Me.TeltanorLabel10.Text = "For District:"
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'qlTxwcmpEffDate
        '
        Me.qlTxwcmpEffDate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxwcmpEffDate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxwcmpEffDate.BorderWidth = 1.3!
        Me.qlTxwcmpEffDate.Location = New System.Drawing.Point(193, 204)
        Me.qlTxwcmpEffDate.Name = "qlTxwcmpEffDate"
        Me.qlTxwcmpEffDate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxwcmpEffDate.Size = New System.Drawing.Size(76, 17)
        Me.qlTxwcmpEffDate.TabIndex = 25
        Me.qlTxwcmpEffDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.qlTxwcmpEffDate.WillDrawBorder = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(193, 185)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(76, 17)
        Me.TeltanorLabel2.TabIndex = 25
        Me.TeltanorLabel2.Text = "Effective date:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'frmTT05MF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 578)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.qlTxwcmpEffDate)
        Me.Controls.Add(Me.qtbDiNo)
        Me.Controls.Add(Me.TeltanorLabel10)
        Me.Controls.Add(Me.ccInstaPrintLines)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.inpMain)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.qtbTxwcmpComment)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.qlSiblings)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.qddSiblings)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(600, 616)
        Me.MinimumSize = New System.Drawing.Size(600, 616)
        Me.Name = "frmTT05MF"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "frmTT05MF"
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
