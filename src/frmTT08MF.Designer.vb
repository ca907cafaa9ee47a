Partial Class frmTT08MF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTT08MF))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsbSaveandReturn = New System.Windows.Forms.ToolStripButton()
        Me.tsbSaveandStay = New System.Windows.Forms.ToolStripButton()
        Me.tsbAdd = New System.Windows.Forms.ToolStripButton()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.tsbChange = New System.Windows.Forms.ToolStripButton()
        Me.tsbInspect = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbClearForm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.tsbInstaprint = New System.Windows.Forms.ToolStripButton()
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
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions_ClearForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions_PrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Instaprint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.qdpTxcapersEffDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.ccInstaPrintLines = New TELTANORSystem.GUI.Controls.TELTANORControlContainer()
        Me.inpMain = New TELTANORSystem.TELTANORInstaPrint()
        Me.qtbTxcapersComment = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qlTxcapersComment = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlEffDate = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxcapersEffDate = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qddSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.qlTxcapersSurvBen = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxcapersSurvBen = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qlTxcapersErRate = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxcapersEeRate = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.qlTxcapersRlRedRate = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxcapersRlRate = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxcapersRlRedRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel18 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxcapersRlRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxcapersErRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxcapersEeRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel19 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.qmbTxcapersNewERMaxNOA = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxcapersNewERMaxOA = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxcapersNewEEMaxNOA = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxcapersNewEEMaxOA = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlNewPERSInfo = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxcapersNewERMaxOA = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxcapersNewEEMaxOA = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxcapersNewSurvBen = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxcapersNewSurvBen = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qlTxcapersNewErRate = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxcapersNewEeRate = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.qlTxcapersNewRlRedRate = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTxcapersNewRlRate = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxcapersNewRlRedRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxcapersNewRlRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbTxcapersNewErRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbTxcapersNewEeRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel17 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandReturn, Me.tsbSaveandStay, Me.tsbAdd, Me.tsbDelete, Me.tsbChange, Me.tsbInspect, Me.ToolStripSeparator5, Me.tsbClearForm, Me.ToolStripSeparator3, Me.tsbPrintScreen, Me.tsbInstaprint})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(566, 31)
        Me.tsInfo.TabIndex = 15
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
        Me.MenuStrip1.Size = New System.Drawing.Size(566, 24)
        Me.MenuStrip1.TabIndex = 14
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
        Me.mnuOptions_SaveAndReturn.Size = New System.Drawing.Size(263, 22)
        Me.mnuOptions_SaveAndReturn.Text = "Save and Return"
        Me.mnuOptions_SaveAndReturn.Visible = False
        '
        'mnuOptions_SaveAndStay
        '
        Me.mnuOptions_SaveAndStay.Name = "mnuOptions_SaveAndStay"
        Me.mnuOptions_SaveAndStay.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuOptions_SaveAndStay.Size = New System.Drawing.Size(263, 22)
        Me.mnuOptions_SaveAndStay.Text = "Save All and Stay"
        Me.mnuOptions_SaveAndStay.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(260, 6)
        '
        'mnuOptions_Add
        '
        Me.mnuOptions_Add.Name = "mnuOptions_Add"
        Me.mnuOptions_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuOptions_Add.Size = New System.Drawing.Size(263, 22)
        Me.mnuOptions_Add.Text = "Add New Federal Tax Table"
        '
        'mnuOptions_Delete
        '
        Me.mnuOptions_Delete.Name = "mnuOptions_Delete"
        Me.mnuOptions_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuOptions_Delete.Size = New System.Drawing.Size(263, 22)
        Me.mnuOptions_Delete.Text = "Delete"
        '
        'mnuOptions_Change
        '
        Me.mnuOptions_Change.Name = "mnuOptions_Change"
        Me.mnuOptions_Change.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.mnuOptions_Change.Size = New System.Drawing.Size(263, 22)
        Me.mnuOptions_Change.Text = "Change"
        '
        'mnuOptions_Inspect
        '
        Me.mnuOptions_Inspect.Name = "mnuOptions_Inspect"
        Me.mnuOptions_Inspect.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuOptions_Inspect.Size = New System.Drawing.Size(263, 22)
        Me.mnuOptions_Inspect.Text = "Inspect"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(260, 6)
        '
        'mnuOptions_ClearForm
        '
        Me.mnuOptions_ClearForm.Name = "mnuOptions_ClearForm"
        Me.mnuOptions_ClearForm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuOptions_ClearForm.Size = New System.Drawing.Size(263, 22)
        Me.mnuOptions_ClearForm.Text = "Clear Form"
        Me.mnuOptions_ClearForm.ToolTipText = "Clear Form"
        Me.mnuOptions_ClearForm.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(260, 6)
        '
        'mnuOptions_PrintScreen
        '
        Me.mnuOptions_PrintScreen.Name = "mnuOptions_PrintScreen"
        Me.mnuOptions_PrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuOptions_PrintScreen.Size = New System.Drawing.Size(263, 22)
        Me.mnuOptions_PrintScreen.Text = "Print Screen"
        '
        'mnuOptions_Instaprint
        '
        Me.mnuOptions_Instaprint.Name = "mnuOptions_Instaprint"
        Me.mnuOptions_Instaprint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuOptions_Instaprint.Size = New System.Drawing.Size(263, 22)
        Me.mnuOptions_Instaprint.Text = "Instaprint"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(260, 6)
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
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(393, 92)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(152, 37)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.Text = "Txfit00Comment = FIT RATES FOR 1994XXYYYYYZZZZZ"
        Me.TextBox1.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.qdpTxcapersEffDate)
        Me.GroupBox3.Location = New System.Drawing.Point(22, 80)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(104, 35)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Hide the Date"
        Me.GroupBox3.Visible = False
        '
        'qdpTxcapersEffDate
        '
        Me.qdpTxcapersEffDate.AssociateLabel = Nothing
        Me.qdpTxcapersEffDate.AssociateLabelAutoSize = False
        Me.qdpTxcapersEffDate.AssociateLabelHighlightOnFocus = False
        Me.qdpTxcapersEffDate.AssociateLabelPadding = 0
        Me.qdpTxcapersEffDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qdpTxcapersEffDate.AssociateLabelText = Nothing
        Me.qdpTxcapersEffDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpTxcapersEffDate.ChangeBackColorOnFocus = True
        Me.qdpTxcapersEffDate.CustomFormat = "MM/dd/yyyy"
        Me.qdpTxcapersEffDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.Now
        Me.qdpTxcapersEffDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMDDCCYY
        Me.qdpTxcapersEffDate.Editable = True
        Me.qdpTxcapersEffDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpTxcapersEffDate.HasAssociateLabel = False
        Me.qdpTxcapersEffDate.Location = New System.Drawing.Point(7, 12)
        Me.qdpTxcapersEffDate.Name = "qdpTxcapersEffDate"
        Me.qdpTxcapersEffDate.Size = New System.Drawing.Size(93, 20)
        Me.qdpTxcapersEffDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.Normal
        Me.qdpTxcapersEffDate.TabIndex = 0
        Me.qdpTxcapersEffDate.TabStop = False
        Me.qdpTxcapersEffDate.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.qdpTxcapersEffDate.Visible = False
        '
        'ccInstaPrintLines
        '
        Me.ccInstaPrintLines.Location = New System.Drawing.Point(414, 54)
        Me.ccInstaPrintLines.Name = "ccInstaPrintLines"
        Me.ccInstaPrintLines.RowCount = 0
        Me.ccInstaPrintLines.Size = New System.Drawing.Size(70, 32)
        Me.ccInstaPrintLines.TabIndex = 2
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
        Me.inpMain.Location = New System.Drawing.Point(393, 65)
        Me.inpMain.Name = "inpMain"
        Me.inpMain.Size = New System.Drawing.Size(10, 10)
        Me.inpMain.TabIndex = 3
        Me.inpMain.Visible = False
        '
        'qtbTxcapersComment
        '
        Me.qtbTxcapersComment.AllowNegativeNumbers = False
        Me.qtbTxcapersComment.AssociateLabel = Nothing
        Me.qtbTxcapersComment.AssociateLabelAutoSize = False
        Me.qtbTxcapersComment.AssociateLabelHighlightOnFocus = False
        Me.qtbTxcapersComment.AssociateLabelPadding = 0
        Me.qtbTxcapersComment.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtbTxcapersComment.AssociateLabelText = Nothing
        Me.qtbTxcapersComment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxcapersComment.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxcapersComment.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbTxcapersComment.ChangeBackColorOnFocus = True
        Me.qtbTxcapersComment.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Normal
        Me.qtbTxcapersComment.Editable = True
        Me.qtbTxcapersComment.EnforceLowerCase = False
        Me.qtbTxcapersComment.EnforceNormalCase = False
        Me.qtbTxcapersComment.EnforceUpperCase = False
        Me.qtbTxcapersComment.HasAssociateLabel = False
        Me.qtbTxcapersComment.Location = New System.Drawing.Point(137, 195)
        Me.qtbTxcapersComment.MaxLength = 30
        Me.qtbTxcapersComment.MoneyPrecision = 2
        Me.qtbTxcapersComment.Name = "qtbTxcapersComment"
        Me.qtbTxcapersComment.Size = New System.Drawing.Size(350, 20)
        Me.qtbTxcapersComment.TabIndex = 10
        '
        'qlTxcapersComment
        '
        Me.qlTxcapersComment.AutoSize = True
        Me.qlTxcapersComment.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcapersComment.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcapersComment.BorderWidth = 1.3!
        Me.qlTxcapersComment.Location = New System.Drawing.Point(134, 179)
        Me.qlTxcapersComment.Name = "qlTxcapersComment"
        Me.qlTxcapersComment.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcapersComment.Size = New System.Drawing.Size(60, 13)
        Me.qlTxcapersComment.TabIndex = 9
        Me.qlTxcapersComment.Text = "Description"
        Me.qlTxcapersComment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcapersComment.WillDrawBorder = True
        '
        'qlSiblings
        '
        Me.qlSiblings.AutoSize = True
        Me.qlSiblings.BorderColor = System.Drawing.Color.Blue
        Me.qlSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlSiblings.BorderWidth = 1.3!
        Me.qlSiblings.Location = New System.Drawing.Point(31, 128)
        Me.qlSiblings.Name = "qlSiblings"
        Me.qlSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlSiblings.Size = New System.Drawing.Size(60, 13)
        Me.qlSiblings.TabIndex = 5
        Me.qlSiblings.Text = "Tax Tables"
        Me.qlSiblings.WillDrawBorder = True
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(135, 92)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(239, 28)
        Me.TeltanorLabel5.TabIndex = 1
        Me.TeltanorLabel5.Text = "Payroll Tax Rate Maintenance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "California PERS"
        Me.TeltanorLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'qlEffDate
        '
        Me.qlEffDate.BorderColor = System.Drawing.Color.Blue
        Me.qlEffDate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlEffDate.BorderWidth = 1.3!
        Me.qlEffDate.Location = New System.Drawing.Point(31, 181)
        Me.qlEffDate.Name = "qlEffDate"
        Me.qlEffDate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlEffDate.Size = New System.Drawing.Size(75, 17)
        Me.qlEffDate.TabIndex = 7
        Me.qlEffDate.Text = "Effective Date"
        Me.qlEffDate.WillDrawBorder = True
        '
        'qlTxcapersEffDate
        '
        Me.qlTxcapersEffDate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcapersEffDate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcapersEffDate.BorderWidth = 1.3!
        Me.qlTxcapersEffDate.Location = New System.Drawing.Point(29, 196)
        Me.qlTxcapersEffDate.Name = "qlTxcapersEffDate"
        Me.qlTxcapersEffDate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcapersEffDate.Size = New System.Drawing.Size(75, 17)
        Me.qlTxcapersEffDate.TabIndex = 8
        Me.qlTxcapersEffDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.qlTxcapersEffDate.WillDrawBorder = True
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
        Me.qddSiblings.Location = New System.Drawing.Point(34, 145)
        Me.qddSiblings.MaxLength = 60
        Me.qddSiblings.Name = "qddSiblings"
        Me.qddSiblings.Size = New System.Drawing.Size(367, 21)
        Me.qddSiblings.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.qlTxcapersSurvBen)
        Me.GroupBox1.Controls.Add(Me.qmbTxcapersSurvBen)
        Me.GroupBox1.Controls.Add(Me.qlTxcapersErRate)
        Me.GroupBox1.Controls.Add(Me.qlTxcapersEeRate)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.qmbTxcapersErRate)
        Me.GroupBox1.Controls.Add(Me.qmbTxcapersEeRate)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel19)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel4)
        Me.GroupBox1.Location = New System.Drawing.Point(29, 221)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(515, 171)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PERS Rates and Control Values (Monthly Reporting Cycle) (Classic Members, RS=02)"
        '
        'qlTxcapersSurvBen
        '
        Me.qlTxcapersSurvBen.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcapersSurvBen.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcapersSurvBen.BorderWidth = 1.3!
        Me.qlTxcapersSurvBen.Location = New System.Drawing.Point(4, 79)
        Me.qlTxcapersSurvBen.Name = "qlTxcapersSurvBen"
        Me.qlTxcapersSurvBen.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcapersSurvBen.Size = New System.Drawing.Size(205, 13)
        Me.qlTxcapersSurvBen.TabIndex = 6
        Me.qlTxcapersSurvBen.Text = "Survivor benefit payment:"
        Me.qlTxcapersSurvBen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcapersSurvBen.WillDrawBorder = True
        '
        'qmbTxcapersSurvBen
        '
        Me.qmbTxcapersSurvBen.AutoCompleteCustomSource = False
        Me.qmbTxcapersSurvBen.AutoCompleteMode = False
        Me.qmbTxcapersSurvBen.AutoCompleteSource = False
        Me.qmbTxcapersSurvBen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersSurvBen.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersSurvBen.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcapersSurvBen.ChangeBackColorOnFocus = True
        Me.qmbTxcapersSurvBen.CharacterCasing = False
        Me.qmbTxcapersSurvBen.DisplayCommas = True
        Me.qmbTxcapersSurvBen.DisplayZeroWhenEmpty = True
        Me.qmbTxcapersSurvBen.Editable = True
        Me.qmbTxcapersSurvBen.FormattedValue = "0.00"
        Me.qmbTxcapersSurvBen.GridReturnUnformatted = False
        Me.qmbTxcapersSurvBen.HideSelection = False
        Me.qmbTxcapersSurvBen.Lines = False
        Me.qmbTxcapersSurvBen.Location = New System.Drawing.Point(212, 76)
        Me.qmbTxcapersSurvBen.MaxLength = 10
        Me.qmbTxcapersSurvBen.MinAmount = 0R
        Me.qmbTxcapersSurvBen.Name = "qmbTxcapersSurvBen"
        Me.qmbTxcapersSurvBen.ScrollBars = False
        Me.qmbTxcapersSurvBen.Size = New System.Drawing.Size(62, 20)
        Me.qmbTxcapersSurvBen.TabIndex = 7
        Me.qmbTxcapersSurvBen.Text = "0.00"
        Me.qmbTxcapersSurvBen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxcapersSurvBen.UnformattedValue = "0000000000"
        Me.qmbTxcapersSurvBen.WordWrap = False
        '
        'qlTxcapersErRate
        '
        Me.qlTxcapersErRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcapersErRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcapersErRate.BorderWidth = 1.3!
        Me.qlTxcapersErRate.Location = New System.Drawing.Point(4, 53)
        Me.qlTxcapersErRate.Name = "qlTxcapersErRate"
        Me.qlTxcapersErRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcapersErRate.Size = New System.Drawing.Size(205, 13)
        Me.qlTxcapersErRate.TabIndex = 3
        Me.qlTxcapersErRate.Text = "PERS employer rate:"
        Me.qlTxcapersErRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcapersErRate.WillDrawBorder = True
        '
        'qlTxcapersEeRate
        '
        Me.qlTxcapersEeRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcapersEeRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcapersEeRate.BorderWidth = 1.3!
        Me.qlTxcapersEeRate.Location = New System.Drawing.Point(4, 27)
        Me.qlTxcapersEeRate.Name = "qlTxcapersEeRate"
        Me.qlTxcapersEeRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcapersEeRate.Size = New System.Drawing.Size(205, 13)
        Me.qlTxcapersEeRate.TabIndex = 0
        Me.qlTxcapersEeRate.Text = "PERS employee rate:"
        Me.qlTxcapersEeRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcapersEeRate.WillDrawBorder = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.qlTxcapersRlRedRate)
        Me.GroupBox4.Controls.Add(Me.qlTxcapersRlRate)
        Me.GroupBox4.Controls.Add(Me.qmbTxcapersRlRedRate)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel18)
        Me.GroupBox4.Controls.Add(Me.qmbTxcapersRlRate)
        Me.GroupBox4.Controls.Add(Me.TeltanorLabel8)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 98)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(505, 68)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Revenue Limit Calculations"
        '
        'qlTxcapersRlRedRate
        '
        Me.qlTxcapersRlRedRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcapersRlRedRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcapersRlRedRate.BorderWidth = 1.3!
        Me.qlTxcapersRlRedRate.Location = New System.Drawing.Point(4, 45)
        Me.qlTxcapersRlRedRate.Name = "qlTxcapersRlRedRate"
        Me.qlTxcapersRlRedRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcapersRlRedRate.Size = New System.Drawing.Size(205, 13)
        Me.qlTxcapersRlRedRate.TabIndex = 3
        Me.qlTxcapersRlRedRate.Text = "Revenue limit reduction rate:"
        Me.qlTxcapersRlRedRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcapersRlRedRate.WillDrawBorder = True
        '
        'qlTxcapersRlRate
        '
        Me.qlTxcapersRlRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcapersRlRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcapersRlRate.BorderWidth = 1.3!
        Me.qlTxcapersRlRate.Location = New System.Drawing.Point(4, 18)
        Me.qlTxcapersRlRate.Name = "qlTxcapersRlRate"
        Me.qlTxcapersRlRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcapersRlRate.Size = New System.Drawing.Size(205, 13)
        Me.qlTxcapersRlRate.TabIndex = 0
        Me.qlTxcapersRlRate.Text = "Revenue limit rate:"
        Me.qlTxcapersRlRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcapersRlRate.WillDrawBorder = True
        '
        'qmbTxcapersRlRedRate
        '
        Me.qmbTxcapersRlRedRate.AutoCompleteCustomSource = False
        Me.qmbTxcapersRlRedRate.AutoCompleteMode = False
        Me.qmbTxcapersRlRedRate.AutoCompleteSource = False
        Me.qmbTxcapersRlRedRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersRlRedRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersRlRedRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcapersRlRedRate.ChangeBackColorOnFocus = True
        Me.qmbTxcapersRlRedRate.CharacterCasing = False
        Me.qmbTxcapersRlRedRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcapersRlRedRate.Editable = True
        Me.qmbTxcapersRlRedRate.FormattedValue = ".0000"
        Me.qmbTxcapersRlRedRate.GridReturnUnformatted = False
        Me.qmbTxcapersRlRedRate.HideSelection = False
        Me.qmbTxcapersRlRedRate.Lines = False
        Me.qmbTxcapersRlRedRate.Location = New System.Drawing.Point(212, 42)
        Me.qmbTxcapersRlRedRate.MaxAmount = 99.9999R
        Me.qmbTxcapersRlRedRate.MaxLength = 7
        Me.qmbTxcapersRlRedRate.MinAmount = 0R
        Me.qmbTxcapersRlRedRate.MoneyPrecision = 4
        Me.qmbTxcapersRlRedRate.Name = "qmbTxcapersRlRedRate"
        Me.qmbTxcapersRlRedRate.ScrollBars = False
        Me.qmbTxcapersRlRedRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcapersRlRedRate.TabIndex = 4
        Me.qmbTxcapersRlRedRate.Text = ".0000"
        Me.qmbTxcapersRlRedRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxcapersRlRedRate.UnformattedValue = "0000000000"
        Me.qmbTxcapersRlRedRate.WordWrap = False
        '
        'TeltanorLabel18
        '
        Me.TeltanorLabel18.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel18.BorderWidth = 1.3!
        Me.TeltanorLabel18.Location = New System.Drawing.Point(258, 45)
        Me.TeltanorLabel18.Name = "TeltanorLabel18"
        Me.TeltanorLabel18.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel18.TabIndex = 5
        Me.TeltanorLabel18.Text = "%"
        Me.TeltanorLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel18.WillDrawBorder = True
        '
        'qmbTxcapersRlRate
        '
        Me.qmbTxcapersRlRate.AutoCompleteCustomSource = False
        Me.qmbTxcapersRlRate.AutoCompleteMode = False
        Me.qmbTxcapersRlRate.AutoCompleteSource = False
        Me.qmbTxcapersRlRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersRlRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersRlRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcapersRlRate.ChangeBackColorOnFocus = True
        Me.qmbTxcapersRlRate.CharacterCasing = False
        Me.qmbTxcapersRlRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcapersRlRate.Editable = True
        Me.qmbTxcapersRlRate.FormattedValue = ".0000"
        Me.qmbTxcapersRlRate.GridReturnUnformatted = False
        Me.qmbTxcapersRlRate.HideSelection = False
        Me.qmbTxcapersRlRate.Lines = False
        Me.qmbTxcapersRlRate.Location = New System.Drawing.Point(212, 15)
        Me.qmbTxcapersRlRate.MaxAmount = 99.9999R
        Me.qmbTxcapersRlRate.MaxLength = 7
        Me.qmbTxcapersRlRate.MinAmount = 0R
        Me.qmbTxcapersRlRate.MoneyPrecision = 4
        Me.qmbTxcapersRlRate.Name = "qmbTxcapersRlRate"
        Me.qmbTxcapersRlRate.ScrollBars = False
        Me.qmbTxcapersRlRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcapersRlRate.TabIndex = 1
        Me.qmbTxcapersRlRate.Text = ".0000"
        Me.qmbTxcapersRlRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxcapersRlRate.UnformattedValue = "0000000000"
        Me.qmbTxcapersRlRate.WordWrap = False
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(258, 18)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel8.TabIndex = 2
        Me.TeltanorLabel8.Text = "%"
        Me.TeltanorLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'qmbTxcapersErRate
        '
        Me.qmbTxcapersErRate.AutoCompleteCustomSource = False
        Me.qmbTxcapersErRate.AutoCompleteMode = False
        Me.qmbTxcapersErRate.AutoCompleteSource = False
        Me.qmbTxcapersErRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersErRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersErRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcapersErRate.ChangeBackColorOnFocus = True
        Me.qmbTxcapersErRate.CharacterCasing = False
        Me.qmbTxcapersErRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcapersErRate.Editable = True
        Me.qmbTxcapersErRate.FormattedValue = ".0000"
        Me.qmbTxcapersErRate.GridReturnUnformatted = False
        Me.qmbTxcapersErRate.HideSelection = False
        Me.qmbTxcapersErRate.Lines = False
        Me.qmbTxcapersErRate.Location = New System.Drawing.Point(212, 50)
        Me.qmbTxcapersErRate.MaxAmount = 99.9999R
        Me.qmbTxcapersErRate.MaxLength = 7
        Me.qmbTxcapersErRate.MinAmount = 0R
        Me.qmbTxcapersErRate.MoneyPrecision = 4
        Me.qmbTxcapersErRate.Name = "qmbTxcapersErRate"
        Me.qmbTxcapersErRate.ScrollBars = False
        Me.qmbTxcapersErRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcapersErRate.TabIndex = 4
        Me.qmbTxcapersErRate.Text = ".0000"
        Me.qmbTxcapersErRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxcapersErRate.UnformattedValue = "0000000000"
        Me.qmbTxcapersErRate.WordWrap = False
        '
        'qmbTxcapersEeRate
        '
        Me.qmbTxcapersEeRate.AutoCompleteCustomSource = False
        Me.qmbTxcapersEeRate.AutoCompleteMode = False
        Me.qmbTxcapersEeRate.AutoCompleteSource = False
        Me.qmbTxcapersEeRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersEeRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersEeRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcapersEeRate.ChangeBackColorOnFocus = True
        Me.qmbTxcapersEeRate.CharacterCasing = False
        Me.qmbTxcapersEeRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcapersEeRate.Editable = True
        Me.qmbTxcapersEeRate.FormattedValue = ".0000"
        Me.qmbTxcapersEeRate.GridReturnUnformatted = False
        Me.qmbTxcapersEeRate.HideSelection = False
        Me.qmbTxcapersEeRate.Lines = False
        Me.qmbTxcapersEeRate.Location = New System.Drawing.Point(212, 24)
        Me.qmbTxcapersEeRate.MaxAmount = 99.9999R
        Me.qmbTxcapersEeRate.MaxLength = 7
        Me.qmbTxcapersEeRate.MinAmount = 0R
        Me.qmbTxcapersEeRate.MoneyPrecision = 4
        Me.qmbTxcapersEeRate.Name = "qmbTxcapersEeRate"
        Me.qmbTxcapersEeRate.ScrollBars = False
        Me.qmbTxcapersEeRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcapersEeRate.TabIndex = 1
        Me.qmbTxcapersEeRate.Text = ".0000"
        Me.qmbTxcapersEeRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxcapersEeRate.UnformattedValue = "0000000000"
        Me.qmbTxcapersEeRate.WordWrap = False
        '
        'TeltanorLabel19
        '
        Me.TeltanorLabel19.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel19.BorderWidth = 1.3!
        Me.TeltanorLabel19.Location = New System.Drawing.Point(258, 53)
        Me.TeltanorLabel19.Name = "TeltanorLabel19"
        Me.TeltanorLabel19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel19.TabIndex = 5
        Me.TeltanorLabel19.Text = "%"
        Me.TeltanorLabel19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel19.WillDrawBorder = True
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(258, 27)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel4.TabIndex = 2
        Me.TeltanorLabel4.Text = "%"
        Me.TeltanorLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox5.Controls.Add(Me.qmbTxcapersNewERMaxNOA)
        Me.GroupBox5.Controls.Add(Me.qmbTxcapersNewERMaxOA)
        Me.GroupBox5.Controls.Add(Me.qmbTxcapersNewEEMaxNOA)
        Me.GroupBox5.Controls.Add(Me.qmbTxcapersNewEEMaxOA)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel7)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel6)
        Me.GroupBox5.Controls.Add(Me.qlNewPERSInfo)
        Me.GroupBox5.Controls.Add(Me.qlTxcapersNewERMaxOA)
        Me.GroupBox5.Controls.Add(Me.qlTxcapersNewEEMaxOA)
        Me.GroupBox5.Controls.Add(Me.qlTxcapersNewSurvBen)
        Me.GroupBox5.Controls.Add(Me.qmbTxcapersNewSurvBen)
        Me.GroupBox5.Controls.Add(Me.qlTxcapersNewErRate)
        Me.GroupBox5.Controls.Add(Me.qlTxcapersNewEeRate)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.qmbTxcapersNewErRate)
        Me.GroupBox5.Controls.Add(Me.qmbTxcapersNewEeRate)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel11)
        Me.GroupBox5.Controls.Add(Me.TeltanorLabel17)
        Me.GroupBox5.Location = New System.Drawing.Point(29, 398)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(515, 194)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "PERS Rates and Control Values (Monthly Reporting Cycle) (New/PEPRA Members, RS=12" & _
    ", 22)"
        '
        'qmbTxcapersNewERMaxNOA
        '
        Me.qmbTxcapersNewERMaxNOA.AutoCompleteCustomSource = False
        Me.qmbTxcapersNewERMaxNOA.AutoCompleteMode = False
        Me.qmbTxcapersNewERMaxNOA.AutoCompleteSource = False
        Me.qmbTxcapersNewERMaxNOA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewERMaxNOA.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewERMaxNOA.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcapersNewERMaxNOA.ChangeBackColorOnFocus = True
        Me.qmbTxcapersNewERMaxNOA.CharacterCasing = False
        Me.qmbTxcapersNewERMaxNOA.DisplayCommas = True
        Me.qmbTxcapersNewERMaxNOA.DisplayZeroWhenEmpty = True
        Me.qmbTxcapersNewERMaxNOA.Editable = True
        Me.qmbTxcapersNewERMaxNOA.FormattedValue = "0.00"
        Me.qmbTxcapersNewERMaxNOA.GridReturnUnformatted = False
        Me.qmbTxcapersNewERMaxNOA.HideSelection = False
        Me.qmbTxcapersNewERMaxNOA.Lines = False
        Me.qmbTxcapersNewERMaxNOA.Location = New System.Drawing.Point(438, 65)
        Me.qmbTxcapersNewERMaxNOA.MaxLength = 10
        Me.qmbTxcapersNewERMaxNOA.MinAmount = 0R
        Me.qmbTxcapersNewERMaxNOA.Name = "qmbTxcapersNewERMaxNOA"
        Me.qmbTxcapersNewERMaxNOA.ScrollBars = False
        Me.qmbTxcapersNewERMaxNOA.Size = New System.Drawing.Size(62, 20)
        Me.qmbTxcapersNewERMaxNOA.TabIndex = 14
        Me.qmbTxcapersNewERMaxNOA.Text = "0.00"
        Me.qmbTxcapersNewERMaxNOA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxcapersNewERMaxNOA.UnformattedValue = "0000000000"
        Me.qmbTxcapersNewERMaxNOA.WordWrap = False
        '
        'qmbTxcapersNewERMaxOA
        '
        Me.qmbTxcapersNewERMaxOA.AutoCompleteCustomSource = False
        Me.qmbTxcapersNewERMaxOA.AutoCompleteMode = False
        Me.qmbTxcapersNewERMaxOA.AutoCompleteSource = False
        Me.qmbTxcapersNewERMaxOA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewERMaxOA.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewERMaxOA.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcapersNewERMaxOA.ChangeBackColorOnFocus = True
        Me.qmbTxcapersNewERMaxOA.CharacterCasing = False
        Me.qmbTxcapersNewERMaxOA.DisplayCommas = True
        Me.qmbTxcapersNewERMaxOA.DisplayZeroWhenEmpty = True
        Me.qmbTxcapersNewERMaxOA.Editable = True
        Me.qmbTxcapersNewERMaxOA.FormattedValue = "0.00"
        Me.qmbTxcapersNewERMaxOA.GridReturnUnformatted = False
        Me.qmbTxcapersNewERMaxOA.HideSelection = False
        Me.qmbTxcapersNewERMaxOA.Lines = False
        Me.qmbTxcapersNewERMaxOA.Location = New System.Drawing.Point(370, 65)
        Me.qmbTxcapersNewERMaxOA.MaxLength = 10
        Me.qmbTxcapersNewERMaxOA.MinAmount = 0R
        Me.qmbTxcapersNewERMaxOA.Name = "qmbTxcapersNewERMaxOA"
        Me.qmbTxcapersNewERMaxOA.ScrollBars = False
        Me.qmbTxcapersNewERMaxOA.Size = New System.Drawing.Size(62, 20)
        Me.qmbTxcapersNewERMaxOA.TabIndex = 13
        Me.qmbTxcapersNewERMaxOA.Text = "0.00"
        Me.qmbTxcapersNewERMaxOA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxcapersNewERMaxOA.UnformattedValue = "0000000000"
        Me.qmbTxcapersNewERMaxOA.WordWrap = False
        '
        'qmbTxcapersNewEEMaxNOA
        '
        Me.qmbTxcapersNewEEMaxNOA.AutoCompleteCustomSource = False
        Me.qmbTxcapersNewEEMaxNOA.AutoCompleteMode = False
        Me.qmbTxcapersNewEEMaxNOA.AutoCompleteSource = False
        Me.qmbTxcapersNewEEMaxNOA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewEEMaxNOA.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewEEMaxNOA.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcapersNewEEMaxNOA.ChangeBackColorOnFocus = True
        Me.qmbTxcapersNewEEMaxNOA.CharacterCasing = False
        Me.qmbTxcapersNewEEMaxNOA.DisplayCommas = True
        Me.qmbTxcapersNewEEMaxNOA.DisplayZeroWhenEmpty = True
        Me.qmbTxcapersNewEEMaxNOA.Editable = True
        Me.qmbTxcapersNewEEMaxNOA.FormattedValue = "0.00"
        Me.qmbTxcapersNewEEMaxNOA.GridReturnUnformatted = False
        Me.qmbTxcapersNewEEMaxNOA.HideSelection = False
        Me.qmbTxcapersNewEEMaxNOA.Lines = False
        Me.qmbTxcapersNewEEMaxNOA.Location = New System.Drawing.Point(438, 39)
        Me.qmbTxcapersNewEEMaxNOA.MaxLength = 10
        Me.qmbTxcapersNewEEMaxNOA.MinAmount = 0R
        Me.qmbTxcapersNewEEMaxNOA.Name = "qmbTxcapersNewEEMaxNOA"
        Me.qmbTxcapersNewEEMaxNOA.ScrollBars = False
        Me.qmbTxcapersNewEEMaxNOA.Size = New System.Drawing.Size(62, 20)
        Me.qmbTxcapersNewEEMaxNOA.TabIndex = 8
        Me.qmbTxcapersNewEEMaxNOA.Text = "0.00"
        Me.qmbTxcapersNewEEMaxNOA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxcapersNewEEMaxNOA.UnformattedValue = "0000000000"
        Me.qmbTxcapersNewEEMaxNOA.WordWrap = False
        '
        'qmbTxcapersNewEEMaxOA
        '
        Me.qmbTxcapersNewEEMaxOA.AutoCompleteCustomSource = False
        Me.qmbTxcapersNewEEMaxOA.AutoCompleteMode = False
        Me.qmbTxcapersNewEEMaxOA.AutoCompleteSource = False
        Me.qmbTxcapersNewEEMaxOA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewEEMaxOA.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewEEMaxOA.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcapersNewEEMaxOA.ChangeBackColorOnFocus = True
        Me.qmbTxcapersNewEEMaxOA.CharacterCasing = False
        Me.qmbTxcapersNewEEMaxOA.DisplayCommas = True
        Me.qmbTxcapersNewEEMaxOA.DisplayZeroWhenEmpty = True
        Me.qmbTxcapersNewEEMaxOA.Editable = True
        Me.qmbTxcapersNewEEMaxOA.FormattedValue = "0.00"
        Me.qmbTxcapersNewEEMaxOA.GridReturnUnformatted = False
        Me.qmbTxcapersNewEEMaxOA.HideSelection = False
        Me.qmbTxcapersNewEEMaxOA.Lines = False
        Me.qmbTxcapersNewEEMaxOA.Location = New System.Drawing.Point(370, 39)
        Me.qmbTxcapersNewEEMaxOA.MaxLength = 10
        Me.qmbTxcapersNewEEMaxOA.MinAmount = 0R
        Me.qmbTxcapersNewEEMaxOA.Name = "qmbTxcapersNewEEMaxOA"
        Me.qmbTxcapersNewEEMaxOA.ScrollBars = False
        Me.qmbTxcapersNewEEMaxOA.Size = New System.Drawing.Size(62, 20)
        Me.qmbTxcapersNewEEMaxOA.TabIndex = 7
        Me.qmbTxcapersNewEEMaxOA.Text = "0.00"
        Me.qmbTxcapersNewEEMaxOA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxcapersNewEEMaxOA.UnformattedValue = "0000000000"
        Me.qmbTxcapersNewEEMaxOA.WordWrap = False
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(457, 21)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(25, 13)
        Me.TeltanorLabel7.TabIndex = 2
        Me.TeltanorLabel7.Text = "(22)"
        Me.TeltanorLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(389, 21)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(25, 13)
        Me.TeltanorLabel6.TabIndex = 1
        Me.TeltanorLabel6.Text = "(12)"
        Me.TeltanorLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'qlNewPERSInfo
        '
        Me.qlNewPERSInfo.AutoSize = True
        Me.qlNewPERSInfo.BorderColor = System.Drawing.Color.Blue
        Me.qlNewPERSInfo.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlNewPERSInfo.BorderWidth = 1.3!
        Me.qlNewPERSInfo.Location = New System.Drawing.Point(6, 21)
        Me.qlNewPERSInfo.Name = "qlNewPERSInfo"
        Me.qlNewPERSInfo.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlNewPERSInfo.Size = New System.Drawing.Size(276, 13)
        Me.qlNewPERSInfo.TabIndex = 0
        Me.qlNewPERSInfo.Text = "Note: RS=12 for OASDI members, RS=22 for non-OASDI"
        Me.qlNewPERSInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlNewPERSInfo.WillDrawBorder = True
        '
        'qlTxcapersNewERMaxOA
        '
        Me.qlTxcapersNewERMaxOA.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcapersNewERMaxOA.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcapersNewERMaxOA.BorderWidth = 1.3!
        Me.qlTxcapersNewERMaxOA.Location = New System.Drawing.Point(287, 68)
        Me.qlTxcapersNewERMaxOA.Name = "qlTxcapersNewERMaxOA"
        Me.qlTxcapersNewERMaxOA.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcapersNewERMaxOA.Size = New System.Drawing.Size(80, 13)
        Me.qlTxcapersNewERMaxOA.TabIndex = 12
        Me.qlTxcapersNewERMaxOA.Text = "Max. subject:"
        Me.qlTxcapersNewERMaxOA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcapersNewERMaxOA.WillDrawBorder = True
        '
        'qlTxcapersNewEEMaxOA
        '
        Me.qlTxcapersNewEEMaxOA.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcapersNewEEMaxOA.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcapersNewEEMaxOA.BorderWidth = 1.3!
        Me.qlTxcapersNewEEMaxOA.Location = New System.Drawing.Point(287, 42)
        Me.qlTxcapersNewEEMaxOA.Name = "qlTxcapersNewEEMaxOA"
        Me.qlTxcapersNewEEMaxOA.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcapersNewEEMaxOA.Size = New System.Drawing.Size(80, 13)
        Me.qlTxcapersNewEEMaxOA.TabIndex = 6
        Me.qlTxcapersNewEEMaxOA.Text = "Max. subject:"
        Me.qlTxcapersNewEEMaxOA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcapersNewEEMaxOA.WillDrawBorder = True
        '
        'qlTxcapersNewSurvBen
        '
        Me.qlTxcapersNewSurvBen.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcapersNewSurvBen.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcapersNewSurvBen.BorderWidth = 1.3!
        Me.qlTxcapersNewSurvBen.Location = New System.Drawing.Point(4, 94)
        Me.qlTxcapersNewSurvBen.Name = "qlTxcapersNewSurvBen"
        Me.qlTxcapersNewSurvBen.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcapersNewSurvBen.Size = New System.Drawing.Size(205, 13)
        Me.qlTxcapersNewSurvBen.TabIndex = 15
        Me.qlTxcapersNewSurvBen.Text = "Survivor benefit payment:"
        Me.qlTxcapersNewSurvBen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcapersNewSurvBen.WillDrawBorder = True
        '
        'qmbTxcapersNewSurvBen
        '
        Me.qmbTxcapersNewSurvBen.AutoCompleteCustomSource = False
        Me.qmbTxcapersNewSurvBen.AutoCompleteMode = False
        Me.qmbTxcapersNewSurvBen.AutoCompleteSource = False
        Me.qmbTxcapersNewSurvBen.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewSurvBen.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewSurvBen.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcapersNewSurvBen.ChangeBackColorOnFocus = True
        Me.qmbTxcapersNewSurvBen.CharacterCasing = False
        Me.qmbTxcapersNewSurvBen.DisplayCommas = True
        Me.qmbTxcapersNewSurvBen.DisplayZeroWhenEmpty = True
        Me.qmbTxcapersNewSurvBen.Editable = True
        Me.qmbTxcapersNewSurvBen.FormattedValue = "0.00"
        Me.qmbTxcapersNewSurvBen.GridReturnUnformatted = False
        Me.qmbTxcapersNewSurvBen.HideSelection = False
        Me.qmbTxcapersNewSurvBen.Lines = False
        Me.qmbTxcapersNewSurvBen.Location = New System.Drawing.Point(212, 91)
        Me.qmbTxcapersNewSurvBen.MaxLength = 10
        Me.qmbTxcapersNewSurvBen.MinAmount = 0R
        Me.qmbTxcapersNewSurvBen.Name = "qmbTxcapersNewSurvBen"
        Me.qmbTxcapersNewSurvBen.ScrollBars = False
        Me.qmbTxcapersNewSurvBen.Size = New System.Drawing.Size(62, 20)
        Me.qmbTxcapersNewSurvBen.TabIndex = 16
        Me.qmbTxcapersNewSurvBen.Text = "0.00"
        Me.qmbTxcapersNewSurvBen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxcapersNewSurvBen.UnformattedValue = "0000000000"
        Me.qmbTxcapersNewSurvBen.WordWrap = False
        '
        'qlTxcapersNewErRate
        '
        Me.qlTxcapersNewErRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcapersNewErRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcapersNewErRate.BorderWidth = 1.3!
        Me.qlTxcapersNewErRate.Location = New System.Drawing.Point(4, 68)
        Me.qlTxcapersNewErRate.Name = "qlTxcapersNewErRate"
        Me.qlTxcapersNewErRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcapersNewErRate.Size = New System.Drawing.Size(205, 13)
        Me.qlTxcapersNewErRate.TabIndex = 9
        Me.qlTxcapersNewErRate.Text = "PERS employer rate:"
        Me.qlTxcapersNewErRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcapersNewErRate.WillDrawBorder = True
        '
        'qlTxcapersNewEeRate
        '
        Me.qlTxcapersNewEeRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcapersNewEeRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcapersNewEeRate.BorderWidth = 1.3!
        Me.qlTxcapersNewEeRate.Location = New System.Drawing.Point(4, 42)
        Me.qlTxcapersNewEeRate.Name = "qlTxcapersNewEeRate"
        Me.qlTxcapersNewEeRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcapersNewEeRate.Size = New System.Drawing.Size(205, 13)
        Me.qlTxcapersNewEeRate.TabIndex = 3
        Me.qlTxcapersNewEeRate.Text = "PERS employee rate:"
        Me.qlTxcapersNewEeRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcapersNewEeRate.WillDrawBorder = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.qlTxcapersNewRlRedRate)
        Me.GroupBox6.Controls.Add(Me.qlTxcapersNewRlRate)
        Me.GroupBox6.Controls.Add(Me.qmbTxcapersNewRlRedRate)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel9)
        Me.GroupBox6.Controls.Add(Me.qmbTxcapersNewRlRate)
        Me.GroupBox6.Controls.Add(Me.TeltanorLabel10)
        Me.GroupBox6.Location = New System.Drawing.Point(5, 119)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(505, 70)
        Me.GroupBox6.TabIndex = 17
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Revenue Limit Calculations"
        '
        'qlTxcapersNewRlRedRate
        '
        Me.qlTxcapersNewRlRedRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcapersNewRlRedRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcapersNewRlRedRate.BorderWidth = 1.3!
        Me.qlTxcapersNewRlRedRate.Location = New System.Drawing.Point(4, 49)
        Me.qlTxcapersNewRlRedRate.Name = "qlTxcapersNewRlRedRate"
        Me.qlTxcapersNewRlRedRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcapersNewRlRedRate.Size = New System.Drawing.Size(205, 13)
        Me.qlTxcapersNewRlRedRate.TabIndex = 3
        Me.qlTxcapersNewRlRedRate.Text = "Revenue limit reduction rate:"
        Me.qlTxcapersNewRlRedRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcapersNewRlRedRate.WillDrawBorder = True
        '
        'qlTxcapersNewRlRate
        '
        Me.qlTxcapersNewRlRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcapersNewRlRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcapersNewRlRate.BorderWidth = 1.3!
        Me.qlTxcapersNewRlRate.Location = New System.Drawing.Point(4, 22)
        Me.qlTxcapersNewRlRate.Name = "qlTxcapersNewRlRate"
        Me.qlTxcapersNewRlRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcapersNewRlRate.Size = New System.Drawing.Size(205, 13)
        Me.qlTxcapersNewRlRate.TabIndex = 0
        Me.qlTxcapersNewRlRate.Text = "Revenue limit rate:"
        Me.qlTxcapersNewRlRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcapersNewRlRate.WillDrawBorder = True
        '
        'qmbTxcapersNewRlRedRate
        '
        Me.qmbTxcapersNewRlRedRate.AutoCompleteCustomSource = False
        Me.qmbTxcapersNewRlRedRate.AutoCompleteMode = False
        Me.qmbTxcapersNewRlRedRate.AutoCompleteSource = False
        Me.qmbTxcapersNewRlRedRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewRlRedRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewRlRedRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcapersNewRlRedRate.ChangeBackColorOnFocus = True
        Me.qmbTxcapersNewRlRedRate.CharacterCasing = False
        Me.qmbTxcapersNewRlRedRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcapersNewRlRedRate.Editable = True
        Me.qmbTxcapersNewRlRedRate.FormattedValue = ".0000"
        Me.qmbTxcapersNewRlRedRate.GridReturnUnformatted = False
        Me.qmbTxcapersNewRlRedRate.HideSelection = False
        Me.qmbTxcapersNewRlRedRate.Lines = False
        Me.qmbTxcapersNewRlRedRate.Location = New System.Drawing.Point(212, 46)
        Me.qmbTxcapersNewRlRedRate.MaxAmount = 99.9999R
        Me.qmbTxcapersNewRlRedRate.MaxLength = 7
        Me.qmbTxcapersNewRlRedRate.MinAmount = 0R
        Me.qmbTxcapersNewRlRedRate.MoneyPrecision = 4
        Me.qmbTxcapersNewRlRedRate.Name = "qmbTxcapersNewRlRedRate"
        Me.qmbTxcapersNewRlRedRate.ScrollBars = False
        Me.qmbTxcapersNewRlRedRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcapersNewRlRedRate.TabIndex = 4
        Me.qmbTxcapersNewRlRedRate.Text = ".0000"
        Me.qmbTxcapersNewRlRedRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxcapersNewRlRedRate.UnformattedValue = "0000000000"
        Me.qmbTxcapersNewRlRedRate.WordWrap = False
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(258, 49)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel9.TabIndex = 5
        Me.TeltanorLabel9.Text = "%"
        Me.TeltanorLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'qmbTxcapersNewRlRate
        '
        Me.qmbTxcapersNewRlRate.AutoCompleteCustomSource = False
        Me.qmbTxcapersNewRlRate.AutoCompleteMode = False
        Me.qmbTxcapersNewRlRate.AutoCompleteSource = False
        Me.qmbTxcapersNewRlRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewRlRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewRlRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcapersNewRlRate.ChangeBackColorOnFocus = True
        Me.qmbTxcapersNewRlRate.CharacterCasing = False
        Me.qmbTxcapersNewRlRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcapersNewRlRate.Editable = True
        Me.qmbTxcapersNewRlRate.FormattedValue = ".0000"
        Me.qmbTxcapersNewRlRate.GridReturnUnformatted = False
        Me.qmbTxcapersNewRlRate.HideSelection = False
        Me.qmbTxcapersNewRlRate.Lines = False
        Me.qmbTxcapersNewRlRate.Location = New System.Drawing.Point(212, 19)
        Me.qmbTxcapersNewRlRate.MaxAmount = 99.9999R
        Me.qmbTxcapersNewRlRate.MaxLength = 7
        Me.qmbTxcapersNewRlRate.MinAmount = 0R
        Me.qmbTxcapersNewRlRate.MoneyPrecision = 4
        Me.qmbTxcapersNewRlRate.Name = "qmbTxcapersNewRlRate"
        Me.qmbTxcapersNewRlRate.ScrollBars = False
        Me.qmbTxcapersNewRlRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcapersNewRlRate.TabIndex = 1
        Me.qmbTxcapersNewRlRate.Text = ".0000"
        Me.qmbTxcapersNewRlRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxcapersNewRlRate.UnformattedValue = "0000000000"
        Me.qmbTxcapersNewRlRate.WordWrap = False
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(258, 22)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel10.TabIndex = 2
        Me.TeltanorLabel10.Text = "%"
        Me.TeltanorLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'qmbTxcapersNewErRate
        '
        Me.qmbTxcapersNewErRate.AutoCompleteCustomSource = False
        Me.qmbTxcapersNewErRate.AutoCompleteMode = False
        Me.qmbTxcapersNewErRate.AutoCompleteSource = False
        Me.qmbTxcapersNewErRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewErRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewErRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcapersNewErRate.ChangeBackColorOnFocus = True
        Me.qmbTxcapersNewErRate.CharacterCasing = False
        Me.qmbTxcapersNewErRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcapersNewErRate.Editable = True
        Me.qmbTxcapersNewErRate.FormattedValue = ".0000"
        Me.qmbTxcapersNewErRate.GridReturnUnformatted = False
        Me.qmbTxcapersNewErRate.HideSelection = False
        Me.qmbTxcapersNewErRate.Lines = False
        Me.qmbTxcapersNewErRate.Location = New System.Drawing.Point(212, 65)
        Me.qmbTxcapersNewErRate.MaxAmount = 99.9999R
        Me.qmbTxcapersNewErRate.MaxLength = 7
        Me.qmbTxcapersNewErRate.MinAmount = 0R
        Me.qmbTxcapersNewErRate.MoneyPrecision = 4
        Me.qmbTxcapersNewErRate.Name = "qmbTxcapersNewErRate"
        Me.qmbTxcapersNewErRate.ScrollBars = False
        Me.qmbTxcapersNewErRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcapersNewErRate.TabIndex = 10
        Me.qmbTxcapersNewErRate.Text = ".0000"
        Me.qmbTxcapersNewErRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxcapersNewErRate.UnformattedValue = "0000000000"
        Me.qmbTxcapersNewErRate.WordWrap = False
        '
        'qmbTxcapersNewEeRate
        '
        Me.qmbTxcapersNewEeRate.AutoCompleteCustomSource = False
        Me.qmbTxcapersNewEeRate.AutoCompleteMode = False
        Me.qmbTxcapersNewEeRate.AutoCompleteSource = False
        Me.qmbTxcapersNewEeRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewEeRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcapersNewEeRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcapersNewEeRate.ChangeBackColorOnFocus = True
        Me.qmbTxcapersNewEeRate.CharacterCasing = False
        Me.qmbTxcapersNewEeRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcapersNewEeRate.Editable = True
        Me.qmbTxcapersNewEeRate.FormattedValue = ".0000"
        Me.qmbTxcapersNewEeRate.GridReturnUnformatted = False
        Me.qmbTxcapersNewEeRate.HideSelection = False
        Me.qmbTxcapersNewEeRate.Lines = False
        Me.qmbTxcapersNewEeRate.Location = New System.Drawing.Point(212, 39)
        Me.qmbTxcapersNewEeRate.MaxAmount = 99.9999R
        Me.qmbTxcapersNewEeRate.MaxLength = 7
        Me.qmbTxcapersNewEeRate.MinAmount = 0R
        Me.qmbTxcapersNewEeRate.MoneyPrecision = 4
        Me.qmbTxcapersNewEeRate.Name = "qmbTxcapersNewEeRate"
        Me.qmbTxcapersNewEeRate.ScrollBars = False
        Me.qmbTxcapersNewEeRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcapersNewEeRate.TabIndex = 4
        Me.qmbTxcapersNewEeRate.Text = ".0000"
        Me.qmbTxcapersNewEeRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxcapersNewEeRate.UnformattedValue = "0000000000"
        Me.qmbTxcapersNewEeRate.WordWrap = False
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(258, 68)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel11.TabIndex = 11
        Me.TeltanorLabel11.Text = "%"
        Me.TeltanorLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'TeltanorLabel17
        '
        Me.TeltanorLabel17.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel17.BorderWidth = 1.3!
        Me.TeltanorLabel17.Location = New System.Drawing.Point(258, 42)
        Me.TeltanorLabel17.Name = "TeltanorLabel17"
        Me.TeltanorLabel17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel17.TabIndex = 5
        Me.TeltanorLabel17.Text = "%"
        Me.TeltanorLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel17.WillDrawBorder = True
        '
        'frmTT08MF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(566, 625)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.ccInstaPrintLines)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.inpMain)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.qtbTxcapersComment)
        Me.Controls.Add(Me.qlTxcapersComment)
        Me.Controls.Add(Me.qlSiblings)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.qlEffDate)
        Me.Controls.Add(Me.qlTxcapersEffDate)
        Me.Controls.Add(Me.qddSiblings)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MaximizeBox = False
        Me.Name = "frmTT08MF"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "frmTT08MF"
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
