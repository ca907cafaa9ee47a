Partial Class frmTT15MF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTT15MF))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_OverridePW = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_SaveAndReturn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_SaveAndStay = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions_Add = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Change = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Inspect = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFirst = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLast = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions_ClearForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions_PrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Instaprint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsbSaveandReturn = New System.Windows.Forms.ToolStripButton()
        Me.tsbSaveandStay = New System.Windows.Forms.ToolStripButton()
        Me.tsbAdd = New System.Windows.Forms.ToolStripButton()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tsbChange = New System.Windows.Forms.ToolStripButton()
        Me.tsbInspect = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFirst = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrevious = New System.Windows.Forms.ToolStripButton()
        Me.tsbNext = New System.Windows.Forms.ToolStripButton()
        Me.tsbLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClearForm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.tsbInstaprint = New System.Windows.Forms.ToolStripButton()
        Me.ccInstaPrintLines = New TELTANORSystem.GUI.Controls.TELTANORControlContainer()
        Me.inpMain = New TELTANORSystem.TELTANORInstaPrint()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qdpTxsit45EffDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.qtbTxsit45Comment = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel54 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.qtxtSupRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TeltanorLabel14 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtMarriedAmountPerAllowance = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtSingleAmountPerAllowance = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.qgrdSingle = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.TeltanorLabel19 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.qgrdMarried = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.TeltanorLabel31 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel84 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TeltanorLabel33 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtPage4Valid = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel32 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel18 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel22 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel23 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel24 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtPage4MarriedCreditFactor = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qtxtPage4MarriedCreditWage = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qtxtPage4MarriedBaseTax = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qtxtPage4MarriedBaseAllowance = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qtxtPage4MarriedWithholding = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel124 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel25 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel26 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel27 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel29 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel30 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtPage4SingleCreditFactor = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qtxtPage4SingleCreditWage = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qtxtPage4SingleBaseTax = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qtxtPage4SingleBaseAllowance = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qtxtPage4SingleWithholding = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qlSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qddSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.qgrdSingle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.qgrdMarried, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(857, 24)
        Me.MenuStrip1.TabIndex = 8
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
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_SaveAndReturn, Me.mnuOptions_SaveAndStay, Me.ToolStripSeparator4, Me.mnuOptions_Add, Me.mnuOptions_Delete, Me.mnuOptions_Change, Me.mnuOptions_Inspect, Me.ToolStripSeparator8, Me.mnuFirst, Me.mnuPrevious, Me.mnuNext, Me.mnuLast, Me.ToolStripSeparator6, Me.mnuOptions_ClearForm, Me.ToolStripSeparator1, Me.mnuOptions_PrintScreen, Me.mnuOptions_Instaprint, Me.ToolStripSeparator2})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuOptions_SaveAndReturn
        '
        Me.mnuOptions_SaveAndReturn.Name = "mnuOptions_SaveAndReturn"
        Me.mnuOptions_SaveAndReturn.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuOptions_SaveAndReturn.Size = New System.Drawing.Size(305, 22)
        Me.mnuOptions_SaveAndReturn.Text = "Save and Return"
        '
        'mnuOptions_SaveAndStay
        '
        Me.mnuOptions_SaveAndStay.Name = "mnuOptions_SaveAndStay"
        Me.mnuOptions_SaveAndStay.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuOptions_SaveAndStay.Size = New System.Drawing.Size(305, 22)
        Me.mnuOptions_SaveAndStay.Text = "Save All and Stay"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(302, 6)
        '
        'mnuOptions_Add
        '
        Me.mnuOptions_Add.Name = "mnuOptions_Add"
        Me.mnuOptions_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuOptions_Add.Size = New System.Drawing.Size(305, 22)
        Me.mnuOptions_Add.Text = "Add New California State Tax Table"
        '
        'mnuOptions_Delete
        '
        Me.mnuOptions_Delete.Name = "mnuOptions_Delete"
        Me.mnuOptions_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuOptions_Delete.Size = New System.Drawing.Size(305, 22)
        Me.mnuOptions_Delete.Text = "Delete"
        '
        'mnuOptions_Change
        '
        Me.mnuOptions_Change.Name = "mnuOptions_Change"
        Me.mnuOptions_Change.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.mnuOptions_Change.Size = New System.Drawing.Size(305, 22)
        Me.mnuOptions_Change.Text = "Change"
        '
        'mnuOptions_Inspect
        '
        Me.mnuOptions_Inspect.Name = "mnuOptions_Inspect"
        Me.mnuOptions_Inspect.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuOptions_Inspect.Size = New System.Drawing.Size(305, 22)
        Me.mnuOptions_Inspect.Text = "Inspect"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(302, 6)
        '
        'mnuFirst
        '
        Me.mnuFirst.Name = "mnuFirst"
        Me.mnuFirst.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuFirst.Size = New System.Drawing.Size(305, 22)
        Me.mnuFirst.Text = "First Code"
        '
        'mnuPrevious
        '
        Me.mnuPrevious.Name = "mnuPrevious"
        Me.mnuPrevious.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuPrevious.Size = New System.Drawing.Size(305, 22)
        Me.mnuPrevious.Text = "Previous Code"
        '
        'mnuNext
        '
        Me.mnuNext.Name = "mnuNext"
        Me.mnuNext.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuNext.Size = New System.Drawing.Size(305, 22)
        Me.mnuNext.Text = "Next Code"
        '
        'mnuLast
        '
        Me.mnuLast.Name = "mnuLast"
        Me.mnuLast.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuLast.Size = New System.Drawing.Size(305, 22)
        Me.mnuLast.Text = "Last Code"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(302, 6)
        '
        'mnuOptions_ClearForm
        '
        Me.mnuOptions_ClearForm.Name = "mnuOptions_ClearForm"
        Me.mnuOptions_ClearForm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuOptions_ClearForm.Size = New System.Drawing.Size(305, 22)
        Me.mnuOptions_ClearForm.Text = "Clear Form"
        Me.mnuOptions_ClearForm.ToolTipText = "Clear Form"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(302, 6)
        '
        'mnuOptions_PrintScreen
        '
        Me.mnuOptions_PrintScreen.Name = "mnuOptions_PrintScreen"
        Me.mnuOptions_PrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuOptions_PrintScreen.Size = New System.Drawing.Size(305, 22)
        Me.mnuOptions_PrintScreen.Text = "Print Screen"
        '
        'mnuOptions_Instaprint
        '
        Me.mnuOptions_Instaprint.Name = "mnuOptions_Instaprint"
        Me.mnuOptions_Instaprint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuOptions_Instaprint.Size = New System.Drawing.Size(305, 22)
        Me.mnuOptions_Instaprint.Text = "Instaprint"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(302, 6)
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        Me.mnuHelp.Visible = False
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandReturn, Me.tsbSaveandStay, Me.tsbAdd, Me.tsbDelete, Me.tsbChange, Me.tsbInspect, Me.ToolStripSeparator7, Me.tsbFirst, Me.tsbPrevious, Me.tsbNext, Me.tsbLast, Me.ToolStripSeparator5, Me.tsbClearForm, Me.ToolStripSeparator3, Me.tsbPrintScreen, Me.tsbInstaprint})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(857, 31)
        Me.tsInfo.TabIndex = 9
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
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 31)
        '
        'tsbFirst
        '
        Me.tsbFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFirst.Image = CType(resources.GetObject("tsbFirst.Image"), System.Drawing.Image)
        Me.tsbFirst.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbFirst.Name = "tsbFirst"
        Me.tsbFirst.Size = New System.Drawing.Size(28, 28)
        Me.tsbFirst.Text = "Delete"
        Me.tsbFirst.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbPrevious
        '
        Me.tsbPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrevious.Image = CType(resources.GetObject("tsbPrevious.Image"), System.Drawing.Image)
        Me.tsbPrevious.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrevious.Name = "tsbPrevious"
        Me.tsbPrevious.Size = New System.Drawing.Size(28, 28)
        Me.tsbPrevious.Text = "Delete"
        Me.tsbPrevious.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbNext
        '
        Me.tsbNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNext.Image = CType(resources.GetObject("tsbNext.Image"), System.Drawing.Image)
        Me.tsbNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNext.Name = "tsbNext"
        Me.tsbNext.Size = New System.Drawing.Size(28, 28)
        Me.tsbNext.Text = "Delete"
        Me.tsbNext.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbLast
        '
        Me.tsbLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLast.Image = CType(resources.GetObject("tsbLast.Image"), System.Drawing.Image)
        Me.tsbLast.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLast.Name = "tsbLast"
        Me.tsbLast.Size = New System.Drawing.Size(28, 28)
        Me.tsbLast.Text = "Delete"
        Me.tsbLast.ToolTipText = "Delete [Ctrl+F8]"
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
        'ccInstaPrintLines
        '
        Me.ccInstaPrintLines.Location = New System.Drawing.Point(611, 81)
        Me.ccInstaPrintLines.Name = "ccInstaPrintLines"
        Me.ccInstaPrintLines.RowCount = 0
        Me.ccInstaPrintLines.Size = New System.Drawing.Size(70, 32)
        Me.ccInstaPrintLines.TabIndex = 19
        Me.ccInstaPrintLines.Visible = False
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
        Me.inpMain.Location = New System.Drawing.Point(590, 92)
        Me.inpMain.Name = "inpMain"
        Me.inpMain.Size = New System.Drawing.Size(10, 10)
        Me.inpMain.TabIndex = 18
        Me.inpMain.Visible = False
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(317, 94)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(167, 28)
        Me.TeltanorLabel5.TabIndex = 11
        Me.TeltanorLabel5.Text = "Payroll Tax Rate Maintenance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Utah State Income Tax"
        Me.TeltanorLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'qdpTxsit45EffDate
        '
        Me.qdpTxsit45EffDate.AssociateLabel = Nothing
        Me.qdpTxsit45EffDate.AssociateLabelAutoSize = False
        Me.qdpTxsit45EffDate.AssociateLabelHighlightOnFocus = False
        Me.qdpTxsit45EffDate.AssociateLabelPadding = 0
        Me.qdpTxsit45EffDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qdpTxsit45EffDate.AssociateLabelText = Nothing
        Me.qdpTxsit45EffDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpTxsit45EffDate.ChangeBackColorOnFocus = True
        Me.qdpTxsit45EffDate.CustomFormat = "MM/dd/yyyy"
        Me.qdpTxsit45EffDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.LeaveAsIs
        Me.qdpTxsit45EffDate.DateOnScreen = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.qdpTxsit45EffDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMddyyyy
        Me.qdpTxsit45EffDate.Editable = True
        Me.qdpTxsit45EffDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpTxsit45EffDate.HasAssociateLabel = False
        Me.qdpTxsit45EffDate.Location = New System.Drawing.Point(84, 15)
        Me.qdpTxsit45EffDate.Name = "qdpTxsit45EffDate"
        Me.qdpTxsit45EffDate.Size = New System.Drawing.Size(93, 20)
        Me.qdpTxsit45EffDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.MonthCalendar
        Me.qdpTxsit45EffDate.TabIndex = 0
        Me.qdpTxsit45EffDate.TabStop = False
        Me.qdpTxsit45EffDate.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.qdpTxsit45EffDate)
        Me.GroupBox1.Controls.Add(Me.qtbTxsit45Comment)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel1)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel54)
        Me.GroupBox1.Location = New System.Drawing.Point(112, 170)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(611, 72)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        '
        'qtbTxsit45Comment
        '
        Me.qtbTxsit45Comment.AllowNegativeNumbers = False
        Me.qtbTxsit45Comment.AssociateLabel = Nothing
        Me.qtbTxsit45Comment.AssociateLabelAutoSize = False
        Me.qtbTxsit45Comment.AssociateLabelHighlightOnFocus = False
        Me.qtbTxsit45Comment.AssociateLabelPadding = 0
        Me.qtbTxsit45Comment.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtbTxsit45Comment.AssociateLabelText = Nothing
        Me.qtbTxsit45Comment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxsit45Comment.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxsit45Comment.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbTxsit45Comment.ChangeBackColorOnFocus = True
        Me.qtbTxsit45Comment.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtbTxsit45Comment.Editable = True
        Me.qtbTxsit45Comment.EnforceLowerCase = False
        Me.qtbTxsit45Comment.EnforceNormalCase = False
        Me.qtbTxsit45Comment.EnforceUpperCase = False
        Me.qtbTxsit45Comment.HasAssociateLabel = False
        Me.qtbTxsit45Comment.Location = New System.Drawing.Point(252, 15)
        Me.qtbTxsit45Comment.MaxLength = 30
        Me.qtbTxsit45Comment.MoneyPrecision = 2
        Me.qtbTxsit45Comment.Name = "qtbTxsit45Comment"
        Me.qtbTxsit45Comment.Size = New System.Drawing.Size(347, 20)
        Me.qtbTxsit45Comment.StripTabsAndNewlinesFromClipboardText = False
        Me.qtbTxsit45Comment.StripTabsFromClipboardText = True
        Me.qtbTxsit45Comment.TabIndex = 0
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(183, 16)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(69, 17)
        Me.TeltanorLabel1.TabIndex = 2
        Me.TeltanorLabel1.Text = "Description"
        Me.TeltanorLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'TeltanorLabel54
        '
        Me.TeltanorLabel54.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel54.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel54.BorderWidth = 1.3!
        Me.TeltanorLabel54.Location = New System.Drawing.Point(3, 16)
        Me.TeltanorLabel54.Name = "TeltanorLabel54"
        Me.TeltanorLabel54.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel54.Size = New System.Drawing.Size(75, 17)
        Me.TeltanorLabel54.TabIndex = 0
        Me.TeltanorLabel54.Text = "Effective Date"
        Me.TeltanorLabel54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel54.WillDrawBorder = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(112, 248)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(611, 432)
        Me.TabControl1.TabIndex = 17
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.qtxtSupRate)
        Me.TabPage1.Controls.Add(Me.TeltanorLabel6)
        Me.TabPage1.Controls.Add(Me.TeltanorLabel3)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(603, 406)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Page 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'qtxtSupRate
        '
        Me.qtxtSupRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qtxtSupRate.AutoCompleteCustomSource = False
        Me.qtxtSupRate.AutoCompleteMode = False
        Me.qtxtSupRate.AutoCompleteSource = False
        Me.qtxtSupRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtSupRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtSupRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtSupRate.ChangeBackColorOnFocus = True
        Me.qtxtSupRate.CharacterCasing = False
        Me.qtxtSupRate.DisplayZeroWhenEmpty = True
        Me.qtxtSupRate.Editable = True
        Me.qtxtSupRate.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qtxtSupRate.FormattedValue = "6.40"
        Me.qtxtSupRate.GridReturnUnformatted = False
        Me.qtxtSupRate.HideSelection = False
        Me.qtxtSupRate.Lines = False
        Me.qtxtSupRate.Location = New System.Drawing.Point(232, 6)
        Me.qtxtSupRate.MaxAmount = PCT_MAX
        Me.qtxtSupRate.MaxLength = 5
        Me.qtxtSupRate.MinAmount = 0.0R
        Me.qtxtSupRate.Name = "qtxtSupRate"
        Me.qtxtSupRate.ScrollBars = False
        Me.qtxtSupRate.Size = New System.Drawing.Size(56, 20)
        Me.qtxtSupRate.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtSupRate.StripTabsFromClipboardText = True
        Me.qtxtSupRate.TabIndex = 0
        Me.qtxtSupRate.Text = "6.40"
        Me.qtxtSupRate.UnformattedValue = "0000000640"
        Me.qtxtSupRate.WordWrap = False
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(287, 9)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel6.TabIndex = 9
        Me.TeltanorLabel6.Text = "%"
        Me.TeltanorLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(30, 9)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(203, 13)
        Me.TeltanorLabel3.TabIndex = 7
        Me.TeltanorLabel3.Text = "Supplemental tax rate"
        Me.TeltanorLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel14)
        Me.GroupBox6.Controls.Add(Me.qtxtMarriedAmountPerAllowance)
        Me.GroupBox6.Location = New System.Drawing.Point(4, 119)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(562, 84)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "(b) MARRIED person (Annual Payroll Period) "
        '
        'TeltanorLabel14
        '
        Me.TeltanorLabel14.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel14.BorderWidth = 1.3!
        Me.TeltanorLabel14.Location = New System.Drawing.Point(1, 37)
        Me.TeltanorLabel14.Name = "TeltanorLabel14"
        Me.TeltanorLabel14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel14.TabIndex = 0
        Me.TeltanorLabel14.Text = "Amount per withholding allowance:"
        Me.TeltanorLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel14.WillDrawBorder = True
        '
        'qtxtMarriedAmountPerAllowance
        '
        Me.qtxtMarriedAmountPerAllowance.AutoCompleteCustomSource = False
        Me.qtxtMarriedAmountPerAllowance.AutoCompleteMode = False
        Me.qtxtMarriedAmountPerAllowance.AutoCompleteSource = False
        Me.qtxtMarriedAmountPerAllowance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtMarriedAmountPerAllowance.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtMarriedAmountPerAllowance.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtMarriedAmountPerAllowance.ChangeBackColorOnFocus = True
        Me.qtxtMarriedAmountPerAllowance.CharacterCasing = False
        Me.qtxtMarriedAmountPerAllowance.DisplayCommas = True
        Me.qtxtMarriedAmountPerAllowance.DisplayZeroWhenEmpty = True
        Me.qtxtMarriedAmountPerAllowance.Editable = True
        Me.qtxtMarriedAmountPerAllowance.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtxtMarriedAmountPerAllowance.FormattedValue = "0.00"
        Me.qtxtMarriedAmountPerAllowance.GridReturnUnformatted = False
        Me.qtxtMarriedAmountPerAllowance.HideSelection = False
        Me.qtxtMarriedAmountPerAllowance.Lines = False
        Me.qtxtMarriedAmountPerAllowance.Location = New System.Drawing.Point(228, 34)
        Me.qtxtMarriedAmountPerAllowance.MaxAmount = DED_CRED_BASE_MAX
        Me.qtxtMarriedAmountPerAllowance.MaxLength = 9
        Me.qtxtMarriedAmountPerAllowance.MinAmount = 0.0R
        Me.qtxtMarriedAmountPerAllowance.Name = "qtxtMarriedAmountPerAllowance"
        Me.qtxtMarriedAmountPerAllowance.ScrollBars = False
        Me.qtxtMarriedAmountPerAllowance.Size = New System.Drawing.Size(75, 20)
        Me.qtxtMarriedAmountPerAllowance.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtMarriedAmountPerAllowance.StripTabsFromClipboardText = True
        Me.qtxtMarriedAmountPerAllowance.TabIndex = 0
        Me.qtxtMarriedAmountPerAllowance.Text = "0.00"
        Me.qtxtMarriedAmountPerAllowance.UnformattedValue = "0000000000"
        Me.qtxtMarriedAmountPerAllowance.WordWrap = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel11)
        Me.GroupBox2.Controls.Add(Me.qtxtSingleAmountPerAllowance)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 32)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(562, 81)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "(a) SINGLE person (Annual Payroll Period) "
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(1, 37)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel11.TabIndex = 0
        Me.TeltanorLabel11.Text = "Amount per withholding allowance:"
        Me.TeltanorLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'qtxtSingleAmountPerAllowance
        '
        Me.qtxtSingleAmountPerAllowance.AutoCompleteCustomSource = False
        Me.qtxtSingleAmountPerAllowance.AutoCompleteMode = False
        Me.qtxtSingleAmountPerAllowance.AutoCompleteSource = False
        Me.qtxtSingleAmountPerAllowance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtSingleAmountPerAllowance.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtSingleAmountPerAllowance.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtSingleAmountPerAllowance.ChangeBackColorOnFocus = True
        Me.qtxtSingleAmountPerAllowance.CharacterCasing = False
        Me.qtxtSingleAmountPerAllowance.DisplayCommas = True
        Me.qtxtSingleAmountPerAllowance.DisplayZeroWhenEmpty = True
        Me.qtxtSingleAmountPerAllowance.Editable = True
        Me.qtxtSingleAmountPerAllowance.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtxtSingleAmountPerAllowance.FormattedValue = "0.00"
        Me.qtxtSingleAmountPerAllowance.GridReturnUnformatted = False
        Me.qtxtSingleAmountPerAllowance.HideSelection = False
        Me.qtxtSingleAmountPerAllowance.Lines = False
        Me.qtxtSingleAmountPerAllowance.Location = New System.Drawing.Point(228, 34)
        Me.qtxtSingleAmountPerAllowance.MaxAmount = DED_CRED_BASE_MAX
        Me.qtxtSingleAmountPerAllowance.MaxLength = 9
        Me.qtxtSingleAmountPerAllowance.MinAmount = 0.0R
        Me.qtxtSingleAmountPerAllowance.Name = "qtxtSingleAmountPerAllowance"
        Me.qtxtSingleAmountPerAllowance.ScrollBars = False
        Me.qtxtSingleAmountPerAllowance.Size = New System.Drawing.Size(75, 20)
        Me.qtxtSingleAmountPerAllowance.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtSingleAmountPerAllowance.StripTabsFromClipboardText = True
        Me.qtxtSingleAmountPerAllowance.TabIndex = 0
        Me.qtxtSingleAmountPerAllowance.Text = "0.00"
        Me.qtxtSingleAmountPerAllowance.UnformattedValue = "0000000000"
        Me.qtxtSingleAmountPerAllowance.WordWrap = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(603, 406)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Page 2 SINGLE"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.qgrdSingle)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel19)
        Me.GroupBox3.Controls.Add(Me.TeltanorLabel7)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(597, 400)
        Me.GroupBox3.TabIndex = 47
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "SCHEDULE 7 - ANNUAL Payroll Period ((a) SINGLE persons)"
        '
        'qgrdSingle
        '
        Me.qgrdSingle.AllowAddNew = False
        Me.qgrdSingle.AllowUserToAddRows = False
        Me.qgrdSingle.AllowUserToDeleteRows = False
        Me.qgrdSingle.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdSingle.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.qgrdSingle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qgrdSingle.AutoTabInReadOnlyCell = False
        Me.qgrdSingle.ChangeCellOnRightClick = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdSingle.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.qgrdSingle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdSingle.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.Standard
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdSingle.DefaultCellStyle = DataGridViewCellStyle3
        Me.qgrdSingle.Editable = True
        Me.qgrdSingle.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgrdSingle.FileSaveLocation = Nothing
        Me.qgrdSingle.GlobalGLDSYSDistrict = Nothing
        Me.qgrdSingle.GridBold = False
        Me.qgrdSingle.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdSingle.GrowingCombo = False
        Me.qgrdSingle.HeaderBold = False
        Me.qgrdSingle.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdSingle.ImportAllowFixedLengthFile = False
        Me.qgrdSingle.ImportAppendData = True
        Me.qgrdSingle.ImportBypassRowsWithDuplicateData = False
        Me.qgrdSingle.ImportColumns = Nothing
        Me.qgrdSingle.ImportFileLocation = Nothing
        Me.qgrdSingle.ImportFixedLengthFileFilter = ""
        Me.qgrdSingle.ImportFixedLengthFileFilterCol = -1
        Me.qgrdSingle.ImportMaximumRows = CType(10000, Long)
        Me.qgrdSingle.ImportProcessEveryAcctLine = False
        Me.qgrdSingle.ImportRemoveHeader = True
        Me.qgrdSingle.ImportReturnFixedLengthFileRow = False
        Me.qgrdSingle.InterceptTabs = True
        Me.qgrdSingle.JustCalculateNoOfPages = False
        Me.qgrdSingle.Location = New System.Drawing.Point(12, 92)
        Me.qgrdSingle.Name = "qgrdSingle"
        Me.qgrdSingle.Persistence = False
        Me.qgrdSingle.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdSingle.ProcessBackTabKeyPressed = False
        Me.qgrdSingle.RowHeadersVisible = False
        Me.qgrdSingle.RowHeight = 22
        Me.qgrdSingle.Size = New System.Drawing.Size(579, 290)
        Me.qgrdSingle.SmartCombo = False
        Me.qgrdSingle.TabIndex = 270
        Me.qgrdSingle.WordWrap = True
        '
        'TeltanorLabel19
        '
        Me.TeltanorLabel19.AutoSize = True
        Me.TeltanorLabel19.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel19.BorderWidth = 1.3!
        Me.TeltanorLabel19.Location = New System.Drawing.Point(9, 63)
        Me.TeltanorLabel19.Name = "TeltanorLabel19"
        Me.TeltanorLabel19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.Size = New System.Drawing.Size(60, 26)
        Me.TeltanorLabel19.TabIndex = 1
        Me.TeltanorLabel19.Text = "If taxable" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "income is..."
        Me.TeltanorLabel19.WillDrawBorder = True
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(12, 26)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(101, 13)
        Me.TeltanorLabel7.TabIndex = 0
        Me.TeltanorLabel7.Text = "(a) SINGLE persons"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(603, 406)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Page 3 MARRIED"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.qgrdMarried)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel31)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel84)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(597, 400)
        Me.GroupBox4.TabIndex = 48
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "SCHEDULE 7 - ANNUAL Payroll Period (MARRIED persons)"
        '
        'qgrdMarried
        '
        Me.qgrdMarried.AllowAddNew = False
        Me.qgrdMarried.AllowUserToAddRows = False
        Me.qgrdMarried.AllowUserToDeleteRows = False
        Me.qgrdMarried.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdMarried.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.qgrdMarried.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qgrdMarried.AutoTabInReadOnlyCell = False
        Me.qgrdMarried.ChangeCellOnRightClick = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdMarried.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.qgrdMarried.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdMarried.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.Standard
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdMarried.DefaultCellStyle = DataGridViewCellStyle6
        Me.qgrdMarried.Editable = True
        Me.qgrdMarried.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgrdMarried.FileSaveLocation = Nothing
        Me.qgrdMarried.GlobalGLDSYSDistrict = Nothing
        Me.qgrdMarried.GridBold = False
        Me.qgrdMarried.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdMarried.GrowingCombo = False
        Me.qgrdMarried.HeaderBold = False
        Me.qgrdMarried.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdMarried.ImportAllowFixedLengthFile = False
        Me.qgrdMarried.ImportAppendData = True
        Me.qgrdMarried.ImportBypassRowsWithDuplicateData = False
        Me.qgrdMarried.ImportColumns = Nothing
        Me.qgrdMarried.ImportFileLocation = Nothing
        Me.qgrdMarried.ImportFixedLengthFileFilter = ""
        Me.qgrdMarried.ImportFixedLengthFileFilterCol = -1
        Me.qgrdMarried.ImportMaximumRows = CType(10000, Long)
        Me.qgrdMarried.ImportProcessEveryAcctLine = False
        Me.qgrdMarried.ImportRemoveHeader = True
        Me.qgrdMarried.ImportReturnFixedLengthFileRow = False
        Me.qgrdMarried.InterceptTabs = True
        Me.qgrdMarried.JustCalculateNoOfPages = False
        Me.qgrdMarried.Location = New System.Drawing.Point(12, 92)
        Me.qgrdMarried.Name = "qgrdMarried"
        Me.qgrdMarried.Persistence = False
        Me.qgrdMarried.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdMarried.ProcessBackTabKeyPressed = False
        Me.qgrdMarried.RowHeadersVisible = False
        Me.qgrdMarried.RowHeight = 22
        Me.qgrdMarried.Size = New System.Drawing.Size(579, 291)
        Me.qgrdMarried.SmartCombo = False
        Me.qgrdMarried.TabIndex = 270
        Me.qgrdMarried.WordWrap = True
        '
        'TeltanorLabel31
        '
        Me.TeltanorLabel31.AutoSize = True
        Me.TeltanorLabel31.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel31.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel31.BorderWidth = 1.3!
        Me.TeltanorLabel31.Location = New System.Drawing.Point(9, 63)
        Me.TeltanorLabel31.Name = "TeltanorLabel31"
        Me.TeltanorLabel31.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel31.Size = New System.Drawing.Size(60, 26)
        Me.TeltanorLabel31.TabIndex = 82
        Me.TeltanorLabel31.Text = "If taxable" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "income is..."
        Me.TeltanorLabel31.WillDrawBorder = True
        '
        'TeltanorLabel84
        '
        Me.TeltanorLabel84.AutoSize = True
        Me.TeltanorLabel84.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel84.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel84.BorderWidth = 1.3!
        Me.TeltanorLabel84.Location = New System.Drawing.Point(12, 26)
        Me.TeltanorLabel84.Name = "TeltanorLabel84"
        Me.TeltanorLabel84.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel84.Size = New System.Drawing.Size(115, 13)
        Me.TeltanorLabel84.TabIndex = 77
        Me.TeltanorLabel84.Text = "(a) MARRIED persons "
        Me.TeltanorLabel84.WillDrawBorder = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TeltanorLabel33)
        Me.TabPage4.Controls.Add(Me.qtxtPage4Valid)
        Me.TabPage4.Controls.Add(Me.TeltanorLabel32)
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(603, 406)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Page 4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TeltanorLabel33
        '
        Me.TeltanorLabel33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel33.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel33.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel33.BorderWidth = 1.3!
        Me.TeltanorLabel33.Location = New System.Drawing.Point(305, 17)
        Me.TeltanorLabel33.Name = "TeltanorLabel33"
        Me.TeltanorLabel33.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel33.Size = New System.Drawing.Size(139, 17)
        Me.TeltanorLabel33.TabIndex = 6
        Me.TeltanorLabel33.Text = "(** to activate calculation)"
        Me.TeltanorLabel33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel33.WillDrawBorder = True
        '
        'qtxtPage4Valid
        '
        Me.qtxtPage4Valid.AllowNegativeNumbers = False
        Me.qtxtPage4Valid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qtxtPage4Valid.AssociateLabel = Nothing
        Me.qtxtPage4Valid.AssociateLabelAutoSize = False
        Me.qtxtPage4Valid.AssociateLabelHighlightOnFocus = False
        Me.qtxtPage4Valid.AssociateLabelPadding = 0
        Me.qtxtPage4Valid.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtPage4Valid.AssociateLabelText = Nothing
        Me.qtxtPage4Valid.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4Valid.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4Valid.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPage4Valid.ChangeBackColorOnFocus = True
        Me.qtxtPage4Valid.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtxtPage4Valid.Editable = True
        Me.qtxtPage4Valid.EnforceLowerCase = False
        Me.qtxtPage4Valid.EnforceNormalCase = False
        Me.qtxtPage4Valid.EnforceUpperCase = False
        Me.qtxtPage4Valid.HasAssociateLabel = False
        Me.qtxtPage4Valid.Location = New System.Drawing.Point(264, 16)
        Me.qtxtPage4Valid.MaxLength = 30
        Me.qtxtPage4Valid.MoneyPrecision = 2
        Me.qtxtPage4Valid.Name = "qtxtPage4Valid"
        Me.qtxtPage4Valid.Size = New System.Drawing.Size(35, 20)
        Me.qtxtPage4Valid.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPage4Valid.StripTabsFromClipboardText = True
        Me.qtxtPage4Valid.TabIndex = 0
        '
        'TeltanorLabel32
        '
        Me.TeltanorLabel32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel32.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel32.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel32.BorderWidth = 1.3!
        Me.TeltanorLabel32.Location = New System.Drawing.Point(153, 17)
        Me.TeltanorLabel32.Name = "TeltanorLabel32"
        Me.TeltanorLabel32.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel32.Size = New System.Drawing.Size(109, 17)
        Me.TeltanorLabel32.TabIndex = 4
        Me.TeltanorLabel32.Text = "Make this valid:"
        Me.TeltanorLabel32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel32.WillDrawBorder = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel9)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel4)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel8)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel18)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel22)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel23)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel24)
        Me.GroupBox5.Controls.Add(Me.qtxtPage4MarriedCreditFactor)
        Me.GroupBox5.Controls.Add(Me.qtxtPage4MarriedCreditWage)
        Me.GroupBox5.Controls.Add(Me.qtxtPage4MarriedBaseTax)
        Me.GroupBox5.Controls.Add(Me.qtxtPage4MarriedBaseAllowance)
        Me.GroupBox5.Controls.Add(Me.qtxtPage4MarriedWithholding)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 206)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(595, 162)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "(b) MARRIED person (Annual Payroll Period) "
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(309, 126)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel9.TabIndex = 15
        Me.TeltanorLabel9.Text = "%"
        Me.TeltanorLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(309, 74)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel4.TabIndex = 14
        Me.TeltanorLabel4.Text = "%"
        Me.TeltanorLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(1, 124)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel8.TabIndex = 13
        Me.TeltanorLabel8.Text = "Credit factor:"
        Me.TeltanorLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'TeltanorLabel18
        '
        Me.TeltanorLabel18.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel18.BorderWidth = 1.3!
        Me.TeltanorLabel18.Location = New System.Drawing.Point(1, 98)
        Me.TeltanorLabel18.Name = "TeltanorLabel18"
        Me.TeltanorLabel18.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel18.TabIndex = 12
        Me.TeltanorLabel18.Text = "Credit wage base:"
        Me.TeltanorLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel18.WillDrawBorder = True
        '
        'TeltanorLabel22
        '
        Me.TeltanorLabel22.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel22.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel22.BorderWidth = 1.3!
        Me.TeltanorLabel22.Location = New System.Drawing.Point(1, 72)
        Me.TeltanorLabel22.Name = "TeltanorLabel22"
        Me.TeltanorLabel22.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel22.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel22.TabIndex = 11
        Me.TeltanorLabel22.Text = "Base tax:"
        Me.TeltanorLabel22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel22.WillDrawBorder = True
        '
        'TeltanorLabel23
        '
        Me.TeltanorLabel23.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel23.BorderWidth = 1.3!
        Me.TeltanorLabel23.Location = New System.Drawing.Point(1, 46)
        Me.TeltanorLabel23.Name = "TeltanorLabel23"
        Me.TeltanorLabel23.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel23.TabIndex = 10
        Me.TeltanorLabel23.Text = "Base allowance:"
        Me.TeltanorLabel23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel23.WillDrawBorder = True
        '
        'TeltanorLabel24
        '
        Me.TeltanorLabel24.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel24.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel24.BorderWidth = 1.3!
        Me.TeltanorLabel24.Location = New System.Drawing.Point(1, 22)
        Me.TeltanorLabel24.Name = "TeltanorLabel24"
        Me.TeltanorLabel24.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel24.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel24.TabIndex = 0
        Me.TeltanorLabel24.Text = "Amount per withholding allowance:"
        Me.TeltanorLabel24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel24.WillDrawBorder = True
        '
        'qtxtPage4MarriedCreditFactor
        '
        Me.qtxtPage4MarriedCreditFactor.AutoCompleteCustomSource = False
        Me.qtxtPage4MarriedCreditFactor.AutoCompleteMode = False
        Me.qtxtPage4MarriedCreditFactor.AutoCompleteSource = False
        Me.qtxtPage4MarriedCreditFactor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4MarriedCreditFactor.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4MarriedCreditFactor.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPage4MarriedCreditFactor.ChangeBackColorOnFocus = True
        Me.qtxtPage4MarriedCreditFactor.CharacterCasing = False
        Me.qtxtPage4MarriedCreditFactor.DisplayCommas = True
        Me.qtxtPage4MarriedCreditFactor.DisplayZeroWhenEmpty = True
        Me.qtxtPage4MarriedCreditFactor.Editable = True
        Me.qtxtPage4MarriedCreditFactor.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtxtPage4MarriedCreditFactor.FormattedValue = "0.0000"
        Me.qtxtPage4MarriedCreditFactor.GridReturnUnformatted = False
        Me.qtxtPage4MarriedCreditFactor.HideSelection = False
        Me.qtxtPage4MarriedCreditFactor.Lines = False
        Me.qtxtPage4MarriedCreditFactor.Location = New System.Drawing.Point(228, 123)
        Me.qtxtPage4MarriedCreditFactor.MaxAmount = 99.9999R
        Me.qtxtPage4MarriedCreditFactor.MaxLength = 9
        Me.qtxtPage4MarriedCreditFactor.MinAmount = 0.0R
        Me.qtxtPage4MarriedCreditFactor.MoneyPrecision = 4
        Me.qtxtPage4MarriedCreditFactor.Name = "qtxtPage4MarriedCreditFactor"
        Me.qtxtPage4MarriedCreditFactor.ScrollBars = False
        Me.qtxtPage4MarriedCreditFactor.Size = New System.Drawing.Size(75, 20)
        Me.qtxtPage4MarriedCreditFactor.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPage4MarriedCreditFactor.StripTabsFromClipboardText = True
        Me.qtxtPage4MarriedCreditFactor.TabIndex = 4
        Me.qtxtPage4MarriedCreditFactor.Text = "0.0000"
        Me.qtxtPage4MarriedCreditFactor.UnformattedValue = "0000000000"
        Me.qtxtPage4MarriedCreditFactor.WordWrap = False
        '
        'qtxtPage4MarriedCreditWage
        '
        Me.qtxtPage4MarriedCreditWage.AutoCompleteCustomSource = False
        Me.qtxtPage4MarriedCreditWage.AutoCompleteMode = False
        Me.qtxtPage4MarriedCreditWage.AutoCompleteSource = False
        Me.qtxtPage4MarriedCreditWage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4MarriedCreditWage.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4MarriedCreditWage.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPage4MarriedCreditWage.ChangeBackColorOnFocus = True
        Me.qtxtPage4MarriedCreditWage.CharacterCasing = False
        Me.qtxtPage4MarriedCreditWage.DisplayCommas = True
        Me.qtxtPage4MarriedCreditWage.DisplayZeroWhenEmpty = True
        Me.qtxtPage4MarriedCreditWage.Editable = True
        Me.qtxtPage4MarriedCreditWage.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtxtPage4MarriedCreditWage.FormattedValue = "0.00"
        Me.qtxtPage4MarriedCreditWage.GridReturnUnformatted = False
        Me.qtxtPage4MarriedCreditWage.HideSelection = False
        Me.qtxtPage4MarriedCreditWage.Lines = False
        Me.qtxtPage4MarriedCreditWage.Location = New System.Drawing.Point(228, 97)
        Me.qtxtPage4MarriedCreditWage.MaxAmount = DED_CRED_BASE_MAX
        Me.qtxtPage4MarriedCreditWage.MaxLength = 9
        Me.qtxtPage4MarriedCreditWage.MinAmount = 0.0R
        Me.qtxtPage4MarriedCreditWage.Name = "qtxtPage4MarriedCreditWage"
        Me.qtxtPage4MarriedCreditWage.ScrollBars = False
        Me.qtxtPage4MarriedCreditWage.Size = New System.Drawing.Size(75, 20)
        Me.qtxtPage4MarriedCreditWage.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPage4MarriedCreditWage.StripTabsFromClipboardText = True
        Me.qtxtPage4MarriedCreditWage.TabIndex = 3
        Me.qtxtPage4MarriedCreditWage.Text = "0.00"
        Me.qtxtPage4MarriedCreditWage.UnformattedValue = "0000000000"
        Me.qtxtPage4MarriedCreditWage.WordWrap = False
        '
        'qtxtPage4MarriedBaseTax
        '
        Me.qtxtPage4MarriedBaseTax.AutoCompleteCustomSource = False
        Me.qtxtPage4MarriedBaseTax.AutoCompleteMode = False
        Me.qtxtPage4MarriedBaseTax.AutoCompleteSource = False
        Me.qtxtPage4MarriedBaseTax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4MarriedBaseTax.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4MarriedBaseTax.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPage4MarriedBaseTax.ChangeBackColorOnFocus = True
        Me.qtxtPage4MarriedBaseTax.CharacterCasing = False
        Me.qtxtPage4MarriedBaseTax.DisplayCommas = True
        Me.qtxtPage4MarriedBaseTax.DisplayZeroWhenEmpty = True
        Me.qtxtPage4MarriedBaseTax.Editable = True
        Me.qtxtPage4MarriedBaseTax.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtxtPage4MarriedBaseTax.FormattedValue = "0.0000"
        Me.qtxtPage4MarriedBaseTax.GridReturnUnformatted = False
        Me.qtxtPage4MarriedBaseTax.HideSelection = False
        Me.qtxtPage4MarriedBaseTax.Lines = False
        Me.qtxtPage4MarriedBaseTax.Location = New System.Drawing.Point(228, 71)
        Me.qtxtPage4MarriedBaseTax.MaxAmount = 99.9999R
        Me.qtxtPage4MarriedBaseTax.MaxLength = 9
        Me.qtxtPage4MarriedBaseTax.MinAmount = 0.0R
        Me.qtxtPage4MarriedBaseTax.MoneyPrecision = 4
        Me.qtxtPage4MarriedBaseTax.Name = "qtxtPage4MarriedBaseTax"
        Me.qtxtPage4MarriedBaseTax.ScrollBars = False
        Me.qtxtPage4MarriedBaseTax.Size = New System.Drawing.Size(75, 20)
        Me.qtxtPage4MarriedBaseTax.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPage4MarriedBaseTax.StripTabsFromClipboardText = True
        Me.qtxtPage4MarriedBaseTax.TabIndex = 2
        Me.qtxtPage4MarriedBaseTax.Text = "0.0000"
        Me.qtxtPage4MarriedBaseTax.UnformattedValue = "0000000000"
        Me.qtxtPage4MarriedBaseTax.WordWrap = False
        '
        'qtxtPage4MarriedBaseAllowance
        '
        Me.qtxtPage4MarriedBaseAllowance.AutoCompleteCustomSource = False
        Me.qtxtPage4MarriedBaseAllowance.AutoCompleteMode = False
        Me.qtxtPage4MarriedBaseAllowance.AutoCompleteSource = False
        Me.qtxtPage4MarriedBaseAllowance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4MarriedBaseAllowance.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4MarriedBaseAllowance.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPage4MarriedBaseAllowance.ChangeBackColorOnFocus = True
        Me.qtxtPage4MarriedBaseAllowance.CharacterCasing = False
        Me.qtxtPage4MarriedBaseAllowance.DisplayCommas = True
        Me.qtxtPage4MarriedBaseAllowance.DisplayZeroWhenEmpty = True
        Me.qtxtPage4MarriedBaseAllowance.Editable = True
        Me.qtxtPage4MarriedBaseAllowance.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtxtPage4MarriedBaseAllowance.FormattedValue = "0.00"
        Me.qtxtPage4MarriedBaseAllowance.GridReturnUnformatted = False
        Me.qtxtPage4MarriedBaseAllowance.HideSelection = False
        Me.qtxtPage4MarriedBaseAllowance.Lines = False
        Me.qtxtPage4MarriedBaseAllowance.Location = New System.Drawing.Point(228, 45)
        Me.qtxtPage4MarriedBaseAllowance.MaxAmount = DED_CRED_BASE_MAX
        Me.qtxtPage4MarriedBaseAllowance.MaxLength = 9
        Me.qtxtPage4MarriedBaseAllowance.MinAmount = 0.0R
        Me.qtxtPage4MarriedBaseAllowance.Name = "qtxtPage4MarriedBaseAllowance"
        Me.qtxtPage4MarriedBaseAllowance.ScrollBars = False
        Me.qtxtPage4MarriedBaseAllowance.Size = New System.Drawing.Size(75, 20)
        Me.qtxtPage4MarriedBaseAllowance.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPage4MarriedBaseAllowance.StripTabsFromClipboardText = True
        Me.qtxtPage4MarriedBaseAllowance.TabIndex = 1
        Me.qtxtPage4MarriedBaseAllowance.Text = "0.00"
        Me.qtxtPage4MarriedBaseAllowance.UnformattedValue = "0000000000"
        Me.qtxtPage4MarriedBaseAllowance.WordWrap = False
        '
        'qtxtPage4MarriedWithholding
        '
        Me.qtxtPage4MarriedWithholding.AutoCompleteCustomSource = False
        Me.qtxtPage4MarriedWithholding.AutoCompleteMode = False
        Me.qtxtPage4MarriedWithholding.AutoCompleteSource = False
        Me.qtxtPage4MarriedWithholding.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4MarriedWithholding.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4MarriedWithholding.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPage4MarriedWithholding.ChangeBackColorOnFocus = True
        Me.qtxtPage4MarriedWithholding.CharacterCasing = False
        Me.qtxtPage4MarriedWithholding.DisplayCommas = True
        Me.qtxtPage4MarriedWithholding.DisplayZeroWhenEmpty = True
        Me.qtxtPage4MarriedWithholding.Editable = True
        Me.qtxtPage4MarriedWithholding.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtxtPage4MarriedWithholding.FormattedValue = "0.00"
        Me.qtxtPage4MarriedWithholding.GridReturnUnformatted = False
        Me.qtxtPage4MarriedWithholding.HideSelection = False
        Me.qtxtPage4MarriedWithholding.Lines = False
        Me.qtxtPage4MarriedWithholding.Location = New System.Drawing.Point(228, 19)
        Me.qtxtPage4MarriedWithholding.MaxAmount = DED_CRED_BASE_MAX
        Me.qtxtPage4MarriedWithholding.MaxLength = 9
        Me.qtxtPage4MarriedWithholding.MinAmount = 0.0R
        Me.qtxtPage4MarriedWithholding.Name = "qtxtPage4MarriedWithholding"
        Me.qtxtPage4MarriedWithholding.ScrollBars = False
        Me.qtxtPage4MarriedWithholding.Size = New System.Drawing.Size(75, 20)
        Me.qtxtPage4MarriedWithholding.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPage4MarriedWithholding.StripTabsFromClipboardText = True
        Me.qtxtPage4MarriedWithholding.TabIndex = 0
        Me.qtxtPage4MarriedWithholding.Text = "0.00"
        Me.qtxtPage4MarriedWithholding.UnformattedValue = "0000000000"
        Me.qtxtPage4MarriedWithholding.WordWrap = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.TeltanorLabel2)
        Me.GroupBox7.Controls.Add(Me.TeltanorLabel124)
        Me.GroupBox7.Controls.Add(Me.TeltanorLabel25)
        Me.GroupBox7.Controls.Add(Me.TeltanorLabel26)
        Me.GroupBox7.Controls.Add(Me.TeltanorLabel27)
        Me.GroupBox7.Controls.Add(Me.TeltanorLabel29)
        Me.GroupBox7.Controls.Add(Me.TeltanorLabel30)
        Me.GroupBox7.Controls.Add(Me.qtxtPage4SingleCreditFactor)
        Me.GroupBox7.Controls.Add(Me.qtxtPage4SingleCreditWage)
        Me.GroupBox7.Controls.Add(Me.qtxtPage4SingleBaseTax)
        Me.GroupBox7.Controls.Add(Me.qtxtPage4SingleBaseAllowance)
        Me.GroupBox7.Controls.Add(Me.qtxtPage4SingleWithholding)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 42)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(595, 158)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "(a) SINGLE person (Annual Payroll Period) "
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(309, 128)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel2.TabIndex = 12
        Me.TeltanorLabel2.Text = "%"
        Me.TeltanorLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'TeltanorLabel124
        '
        Me.TeltanorLabel124.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel124.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel124.BorderWidth = 1.3!
        Me.TeltanorLabel124.Location = New System.Drawing.Point(309, 74)
        Me.TeltanorLabel124.Name = "TeltanorLabel124"
        Me.TeltanorLabel124.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel124.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel124.TabIndex = 11
        Me.TeltanorLabel124.Text = "%"
        Me.TeltanorLabel124.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel124.WillDrawBorder = True
        '
        'TeltanorLabel25
        '
        Me.TeltanorLabel25.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel25.BorderWidth = 1.3!
        Me.TeltanorLabel25.Location = New System.Drawing.Point(1, 126)
        Me.TeltanorLabel25.Name = "TeltanorLabel25"
        Me.TeltanorLabel25.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel25.TabIndex = 8
        Me.TeltanorLabel25.Text = "Credit factor:"
        Me.TeltanorLabel25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel25.WillDrawBorder = True
        '
        'TeltanorLabel26
        '
        Me.TeltanorLabel26.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel26.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel26.BorderWidth = 1.3!
        Me.TeltanorLabel26.Location = New System.Drawing.Point(1, 100)
        Me.TeltanorLabel26.Name = "TeltanorLabel26"
        Me.TeltanorLabel26.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel26.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel26.TabIndex = 6
        Me.TeltanorLabel26.Text = "Credit wage base:"
        Me.TeltanorLabel26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel26.WillDrawBorder = True
        '
        'TeltanorLabel27
        '
        Me.TeltanorLabel27.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel27.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel27.BorderWidth = 1.3!
        Me.TeltanorLabel27.Location = New System.Drawing.Point(1, 74)
        Me.TeltanorLabel27.Name = "TeltanorLabel27"
        Me.TeltanorLabel27.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel27.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel27.TabIndex = 4
        Me.TeltanorLabel27.Text = "Base tax:"
        Me.TeltanorLabel27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel27.WillDrawBorder = True
        '
        'TeltanorLabel29
        '
        Me.TeltanorLabel29.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel29.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel29.BorderWidth = 1.3!
        Me.TeltanorLabel29.Location = New System.Drawing.Point(1, 48)
        Me.TeltanorLabel29.Name = "TeltanorLabel29"
        Me.TeltanorLabel29.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel29.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel29.TabIndex = 2
        Me.TeltanorLabel29.Text = "Base allowance:"
        Me.TeltanorLabel29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel29.WillDrawBorder = True
        '
        'TeltanorLabel30
        '
        Me.TeltanorLabel30.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel30.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel30.BorderWidth = 1.3!
        Me.TeltanorLabel30.Location = New System.Drawing.Point(1, 22)
        Me.TeltanorLabel30.Name = "TeltanorLabel30"
        Me.TeltanorLabel30.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel30.Size = New System.Drawing.Size(225, 17)
        Me.TeltanorLabel30.TabIndex = 0
        Me.TeltanorLabel30.Text = "Amount per withholding allowance:"
        Me.TeltanorLabel30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel30.WillDrawBorder = True
        '
        'qtxtPage4SingleCreditFactor
        '
        Me.qtxtPage4SingleCreditFactor.AutoCompleteCustomSource = False
        Me.qtxtPage4SingleCreditFactor.AutoCompleteMode = False
        Me.qtxtPage4SingleCreditFactor.AutoCompleteSource = False
        Me.qtxtPage4SingleCreditFactor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4SingleCreditFactor.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4SingleCreditFactor.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPage4SingleCreditFactor.ChangeBackColorOnFocus = True
        Me.qtxtPage4SingleCreditFactor.CharacterCasing = False
        Me.qtxtPage4SingleCreditFactor.DisplayCommas = True
        Me.qtxtPage4SingleCreditFactor.DisplayZeroWhenEmpty = True
        Me.qtxtPage4SingleCreditFactor.Editable = True
        Me.qtxtPage4SingleCreditFactor.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtxtPage4SingleCreditFactor.FormattedValue = "0.0000"
        Me.qtxtPage4SingleCreditFactor.GridReturnUnformatted = False
        Me.qtxtPage4SingleCreditFactor.HideSelection = False
        Me.qtxtPage4SingleCreditFactor.Lines = False
        Me.qtxtPage4SingleCreditFactor.Location = New System.Drawing.Point(228, 123)
        Me.qtxtPage4SingleCreditFactor.MaxAmount = 99.9999R
        Me.qtxtPage4SingleCreditFactor.MaxLength = 9
        Me.qtxtPage4SingleCreditFactor.MinAmount = 0.0R
        Me.qtxtPage4SingleCreditFactor.MoneyPrecision = 4
        Me.qtxtPage4SingleCreditFactor.Name = "qtxtPage4SingleCreditFactor"
        Me.qtxtPage4SingleCreditFactor.ScrollBars = False
        Me.qtxtPage4SingleCreditFactor.Size = New System.Drawing.Size(75, 20)
        Me.qtxtPage4SingleCreditFactor.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPage4SingleCreditFactor.StripTabsFromClipboardText = True
        Me.qtxtPage4SingleCreditFactor.TabIndex = 4
        Me.qtxtPage4SingleCreditFactor.Text = "0.0000"
        Me.qtxtPage4SingleCreditFactor.UnformattedValue = "0000000000"
        Me.qtxtPage4SingleCreditFactor.WordWrap = False
        '
        'qtxtPage4SingleCreditWage
        '
        Me.qtxtPage4SingleCreditWage.AutoCompleteCustomSource = False
        Me.qtxtPage4SingleCreditWage.AutoCompleteMode = False
        Me.qtxtPage4SingleCreditWage.AutoCompleteSource = False
        Me.qtxtPage4SingleCreditWage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4SingleCreditWage.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4SingleCreditWage.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPage4SingleCreditWage.ChangeBackColorOnFocus = True
        Me.qtxtPage4SingleCreditWage.CharacterCasing = False
        Me.qtxtPage4SingleCreditWage.DisplayCommas = True
        Me.qtxtPage4SingleCreditWage.DisplayZeroWhenEmpty = True
        Me.qtxtPage4SingleCreditWage.Editable = True
        Me.qtxtPage4SingleCreditWage.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtxtPage4SingleCreditWage.FormattedValue = "0.00"
        Me.qtxtPage4SingleCreditWage.GridReturnUnformatted = False
        Me.qtxtPage4SingleCreditWage.HideSelection = False
        Me.qtxtPage4SingleCreditWage.Lines = False
        Me.qtxtPage4SingleCreditWage.Location = New System.Drawing.Point(228, 97)
        Me.qtxtPage4SingleCreditWage.MaxAmount = DED_CRED_BASE_MAX
        Me.qtxtPage4SingleCreditWage.MaxLength = 9
        Me.qtxtPage4SingleCreditWage.MinAmount = 0.0R
        Me.qtxtPage4SingleCreditWage.Name = "qtxtPage4SingleCreditWage"
        Me.qtxtPage4SingleCreditWage.ScrollBars = False
        Me.qtxtPage4SingleCreditWage.Size = New System.Drawing.Size(75, 20)
        Me.qtxtPage4SingleCreditWage.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPage4SingleCreditWage.StripTabsFromClipboardText = True
        Me.qtxtPage4SingleCreditWage.TabIndex = 3
        Me.qtxtPage4SingleCreditWage.Text = "0.00"
        Me.qtxtPage4SingleCreditWage.UnformattedValue = "0000000000"
        Me.qtxtPage4SingleCreditWage.WordWrap = False
        '
        'qtxtPage4SingleBaseTax
        '
        Me.qtxtPage4SingleBaseTax.AutoCompleteCustomSource = False
        Me.qtxtPage4SingleBaseTax.AutoCompleteMode = False
        Me.qtxtPage4SingleBaseTax.AutoCompleteSource = False
        Me.qtxtPage4SingleBaseTax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4SingleBaseTax.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4SingleBaseTax.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPage4SingleBaseTax.ChangeBackColorOnFocus = True
        Me.qtxtPage4SingleBaseTax.CharacterCasing = False
        Me.qtxtPage4SingleBaseTax.DisplayCommas = True
        Me.qtxtPage4SingleBaseTax.DisplayZeroWhenEmpty = True
        Me.qtxtPage4SingleBaseTax.Editable = True
        Me.qtxtPage4SingleBaseTax.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtxtPage4SingleBaseTax.FormattedValue = "0.0000"
        Me.qtxtPage4SingleBaseTax.GridReturnUnformatted = False
        Me.qtxtPage4SingleBaseTax.HideSelection = False
        Me.qtxtPage4SingleBaseTax.Lines = False
        Me.qtxtPage4SingleBaseTax.Location = New System.Drawing.Point(228, 71)
        Me.qtxtPage4SingleBaseTax.MaxAmount = 99.9999R
        Me.qtxtPage4SingleBaseTax.MaxLength = 9
        Me.qtxtPage4SingleBaseTax.MinAmount = 0.0R
        Me.qtxtPage4SingleBaseTax.MoneyPrecision = 4
        Me.qtxtPage4SingleBaseTax.Name = "qtxtPage4SingleBaseTax"
        Me.qtxtPage4SingleBaseTax.ScrollBars = False
        Me.qtxtPage4SingleBaseTax.Size = New System.Drawing.Size(75, 20)
        Me.qtxtPage4SingleBaseTax.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPage4SingleBaseTax.StripTabsFromClipboardText = True
        Me.qtxtPage4SingleBaseTax.TabIndex = 2
        Me.qtxtPage4SingleBaseTax.Text = "0.0000"
        Me.qtxtPage4SingleBaseTax.UnformattedValue = "0000000000"
        Me.qtxtPage4SingleBaseTax.WordWrap = False
        '
        'qtxtPage4SingleBaseAllowance
        '
        Me.qtxtPage4SingleBaseAllowance.AutoCompleteCustomSource = False
        Me.qtxtPage4SingleBaseAllowance.AutoCompleteMode = False
        Me.qtxtPage4SingleBaseAllowance.AutoCompleteSource = False
        Me.qtxtPage4SingleBaseAllowance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4SingleBaseAllowance.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4SingleBaseAllowance.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPage4SingleBaseAllowance.ChangeBackColorOnFocus = True
        Me.qtxtPage4SingleBaseAllowance.CharacterCasing = False
        Me.qtxtPage4SingleBaseAllowance.DisplayCommas = True
        Me.qtxtPage4SingleBaseAllowance.DisplayZeroWhenEmpty = True
        Me.qtxtPage4SingleBaseAllowance.Editable = True
        Me.qtxtPage4SingleBaseAllowance.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtxtPage4SingleBaseAllowance.FormattedValue = "0.00"
        Me.qtxtPage4SingleBaseAllowance.GridReturnUnformatted = False
        Me.qtxtPage4SingleBaseAllowance.HideSelection = False
        Me.qtxtPage4SingleBaseAllowance.Lines = False
        Me.qtxtPage4SingleBaseAllowance.Location = New System.Drawing.Point(228, 45)
        Me.qtxtPage4SingleBaseAllowance.MaxAmount = DED_CRED_BASE_MAX
        Me.qtxtPage4SingleBaseAllowance.MaxLength = 9
        Me.qtxtPage4SingleBaseAllowance.MinAmount = 0.0R
        Me.qtxtPage4SingleBaseAllowance.Name = "qtxtPage4SingleBaseAllowance"
        Me.qtxtPage4SingleBaseAllowance.ScrollBars = False
        Me.qtxtPage4SingleBaseAllowance.Size = New System.Drawing.Size(75, 20)
        Me.qtxtPage4SingleBaseAllowance.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPage4SingleBaseAllowance.StripTabsFromClipboardText = True
        Me.qtxtPage4SingleBaseAllowance.TabIndex = 1
        Me.qtxtPage4SingleBaseAllowance.Text = "0.00"
        Me.qtxtPage4SingleBaseAllowance.UnformattedValue = "0000000000"
        Me.qtxtPage4SingleBaseAllowance.WordWrap = False
        '
        'qtxtPage4SingleWithholding
        '
        Me.qtxtPage4SingleWithholding.AutoCompleteCustomSource = False
        Me.qtxtPage4SingleWithholding.AutoCompleteMode = False
        Me.qtxtPage4SingleWithholding.AutoCompleteSource = False
        Me.qtxtPage4SingleWithholding.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4SingleWithholding.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPage4SingleWithholding.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPage4SingleWithholding.ChangeBackColorOnFocus = True
        Me.qtxtPage4SingleWithholding.CharacterCasing = False
        Me.qtxtPage4SingleWithholding.DisplayCommas = True
        Me.qtxtPage4SingleWithholding.DisplayZeroWhenEmpty = True
        Me.qtxtPage4SingleWithholding.Editable = True
        Me.qtxtPage4SingleWithholding.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qtxtPage4SingleWithholding.FormattedValue = "0.00"
        Me.qtxtPage4SingleWithholding.GridReturnUnformatted = False
        Me.qtxtPage4SingleWithholding.HideSelection = False
        Me.qtxtPage4SingleWithholding.Lines = False
        Me.qtxtPage4SingleWithholding.Location = New System.Drawing.Point(228, 19)
        Me.qtxtPage4SingleWithholding.MaxAmount = DED_CRED_BASE_MAX
        Me.qtxtPage4SingleWithholding.MaxLength = 9
        Me.qtxtPage4SingleWithholding.MinAmount = 0.0R
        Me.qtxtPage4SingleWithholding.Name = "qtxtPage4SingleWithholding"
        Me.qtxtPage4SingleWithholding.ScrollBars = False
        Me.qtxtPage4SingleWithholding.Size = New System.Drawing.Size(75, 20)
        Me.qtxtPage4SingleWithholding.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPage4SingleWithholding.StripTabsFromClipboardText = True
        Me.qtxtPage4SingleWithholding.TabIndex = 0
        Me.qtxtPage4SingleWithholding.Text = "0.00"
        Me.qtxtPage4SingleWithholding.UnformattedValue = "0000000000"
        Me.qtxtPage4SingleWithholding.WordWrap = False
        '
        'qlSiblings
        '
        Me.qlSiblings.AutoSize = True
        Me.qlSiblings.BorderColor = System.Drawing.Color.Blue
        Me.qlSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlSiblings.BorderWidth = 1.3!
        Me.qlSiblings.Location = New System.Drawing.Point(216, 130)
        Me.qlSiblings.Name = "qlSiblings"
        Me.qlSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlSiblings.Size = New System.Drawing.Size(60, 13)
        Me.qlSiblings.TabIndex = 13
        Me.qlSiblings.Text = "Tax Tables"
        Me.qlSiblings.WillDrawBorder = True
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
        Me.qddSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qddSiblings.HasAssociateLabel = False
        Me.qddSiblings.IsMasterFile = False
        Me.qddSiblings.Location = New System.Drawing.Point(216, 147)
        Me.qddSiblings.MaxLength = 60
        Me.qddSiblings.Name = "qddSiblings"
        Me.qddSiblings.Size = New System.Drawing.Size(367, 21)
        Me.qddSiblings.TabIndex = 0
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(589, 131)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(108, 37)
        Me.TextBox1.TabIndex = 15
        Me.TextBox1.Text = "Txsit45Comment = FIT RATES FOR 1994XXYYYYYZZZZZ"
        Me.TextBox1.Visible = False
        '
        'frmTT15MF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(857, 712)
        Me.Controls.Add(Me.ccInstaPrintLines)
        Me.Controls.Add(Me.inpMain)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.qlSiblings)
        Me.Controls.Add(Me.qddSiblings)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmTT15MF"
        Me.Text = "Payroll Tax Rate Maintenance - Utah State Income Tax"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.qgrdSingle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.qgrdMarried, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
