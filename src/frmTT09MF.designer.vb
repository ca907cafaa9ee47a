Partial Class frmTT09MF
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTT09MF))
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
        Me.grpHideTheDate = New System.Windows.Forms.GroupBox
        Me.qdpTxcastrsEffDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.ccInstaPrintLines = New TELTANORSystem.GUI.Controls.TELTANORControlContainer
        Me.inpMain = New TELTANORSystem.TELTANORInstaPrint
        Me.qtbTxcastrsComment = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qlTxcastrsComment = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlEffDate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxcastrsEffDate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qddSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.grpCurrentClassic = New System.Windows.Forms.GroupBox
        Me.qlTxcastrsDBSEERate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxcastrsEORate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxcastrsDBSEERate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxcastrsEORate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel25 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxcastrsErRate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxcastrsDBSERRate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxcastrsEeRate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxcastrsRwRate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxcastrsErRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxcastrsDBSERRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxcastrsEeRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxcastrsRwRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel23 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel19 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.grpCurrentNEW = New System.Windows.Forms.GroupBox
        Me.qlTxcastrsNewErMax = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxcastrsNewErMax = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qlTxcastrsNewEeMax = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxcastrsNewEeMax = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qlTxcastrsNEWDBSEERate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxcastrsNEWEORate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxcastrsNEWDBSEERate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxcastrsNEWEORate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel27 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxcastrsNEWErRate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxcastrsNEWDBSERRate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxcastrsNEWEeRate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxcastrsNEWRwRate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxcastrsNEWErRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxcastrsNEWDBSERRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxcastrsNEWEeRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxcastrsNEWRwRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel31 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel32 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel33 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.grpHideTheDate.SuspendLayout()
        Me.grpCurrentClassic.SuspendLayout()
        Me.grpCurrentNEW.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandReturn, Me.tsbSaveandStay, Me.tsbAdd, Me.tsbDelete, Me.tsbChange, Me.tsbInspect, Me.ToolStripSeparator5, Me.tsbClearForm, Me.ToolStripSeparator3, Me.tsbPrintScreen, Me.tsbInstaprint})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(506, 31)
        Me.tsInfo.TabIndex = 10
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
        Me.MenuStrip1.Size = New System.Drawing.Size(506, 24)
        Me.MenuStrip1.TabIndex = 9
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
        Me.TextBox1.Location = New System.Drawing.Point(391, 92)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(92, 37)
        Me.TextBox1.TabIndex = 14
        Me.TextBox1.Text = "Txfit00Comment = FIT RATES FOR 1994XXYYYYYZZZZZ"
        Me.TextBox1.Visible = False
        '
        'grpHideTheDate
        '
        Me.grpHideTheDate.Controls.Add(Me.qdpTxcastrsEffDate)
        Me.grpHideTheDate.Location = New System.Drawing.Point(20, 80)
        Me.grpHideTheDate.Name = "grpHideTheDate"
        Me.grpHideTheDate.Size = New System.Drawing.Size(104, 35)
        Me.grpHideTheDate.TabIndex = 11
        Me.grpHideTheDate.TabStop = False
        Me.grpHideTheDate.Text = "Hide the Date"
        Me.grpHideTheDate.Visible = False
        '
        'qdpTxcastrsEffDate
        '
        Me.qdpTxcastrsEffDate.AssociateLabel = Nothing
        Me.qdpTxcastrsEffDate.AssociateLabelAutoSize = False
        Me.qdpTxcastrsEffDate.AssociateLabelHighlightOnFocus = False
        Me.qdpTxcastrsEffDate.AssociateLabelPadding = 0
        Me.qdpTxcastrsEffDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TOPleft
        Me.qdpTxcastrsEffDate.AssociateLabelText = Nothing
        Me.qdpTxcastrsEffDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpTxcastrsEffDate.ChangeBackColorOnFocus = True
        Me.qdpTxcastrsEffDate.CustomFormat = "MM/dd/yyyy"
        Me.qdpTxcastrsEffDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.Blank
        Me.qdpTxcastrsEffDate.DateOnScreen = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.qdpTxcastrsEffDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMddyyyy_slash
        Me.qdpTxcastrsEffDate.Editable = True
        Me.qdpTxcastrsEffDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpTxcastrsEffDate.HasAssociateLabel = False
        Me.qdpTxcastrsEffDate.Location = New System.Drawing.Point(7, 12)
        Me.qdpTxcastrsEffDate.Name = "qdpTxcastrsEffDate"
        Me.qdpTxcastrsEffDate.Size = New System.Drawing.Size(93, 20)
        Me.qdpTxcastrsEffDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.ValueAsText
        Me.qdpTxcastrsEffDate.TabIndex = 0
        Me.qdpTxcastrsEffDate.TabStop = False
        Me.qdpTxcastrsEffDate.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.qdpTxcastrsEffDate.Visible = False
        '
        'ccInstaPrintLines
        '
        Me.ccInstaPrintLines.Location = New System.Drawing.Point(412, 54)
        Me.ccInstaPrintLines.Name = "ccInstaPrintLines"
        Me.ccInstaPrintLines.RowCount = 0
        Me.ccInstaPrintLines.Size = New System.Drawing.Size(70, 32)
        Me.ccInstaPrintLines.TabIndex = 13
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
        Me.inpMain.Location = New System.Drawing.Point(391, 65)
        Me.inpMain.Name = "inpMain"
        Me.inpMain.Size = New System.Drawing.Size(10, 10)
        Me.inpMain.TabIndex = 12
        Me.inpMain.Visible = False
        '
        'qtbTxcastrsComment
        '
        Me.qtbTxcastrsComment.AllowNegativeNumbers = False
        Me.qtbTxcastrsComment.AssociateLabel = Nothing
        Me.qtbTxcastrsComment.AssociateLabelAutoSize = False
        Me.qtbTxcastrsComment.AssociateLabelHighlightOnFocus = False
        Me.qtbTxcastrsComment.AssociateLabelPadding = 0
        Me.qtbTxcastrsComment.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TOPleft
        Me.qtbTxcastrsComment.AssociateLabelText = Nothing
        Me.qtbTxcastrsComment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxcastrsComment.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxcastrsComment.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbTxcastrsComment.ChangeBackColorOnFocus = True
        Me.qtbTxcastrsComment.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.allchars
        Me.qtbTxcastrsComment.Editable = True
        Me.qtbTxcastrsComment.EnforceLowerCase = False
        Me.qtbTxcastrsComment.EnforceNormalCase = False
        Me.qtbTxcastrsComment.EnforceUpperCase = False
        Me.qtbTxcastrsComment.HasAssociateLabel = False
        Me.qtbTxcastrsComment.Location = New System.Drawing.Point(135, 195)
        Me.qtbTxcastrsComment.MaxLength = 30
        Me.qtbTxcastrsComment.MoneyPrecision = 2
        Me.qtbTxcastrsComment.Name = "qtbTxcastrsComment"
        Me.qtbTxcastrsComment.Size = New System.Drawing.Size(350, 20)
        Me.qtbTxcastrsComment.TabIndex = 6
        '
        'qlTxcastrsComment
        '
        Me.qlTxcastrsComment.AutoSize = True
        Me.qlTxcastrsComment.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsComment.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsComment.BorderWidth = 1.3!
        Me.qlTxcastrsComment.Location = New System.Drawing.Point(132, 179)
        Me.qlTxcastrsComment.Name = "qlTxcastrsComment"
        Me.qlTxcastrsComment.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsComment.Size = New System.Drawing.Size(60, 13)
        Me.qlTxcastrsComment.TabIndex = 5
        Me.qlTxcastrsComment.Text = "Description"
        Me.qlTxcastrsComment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsComment.WillDrawBorder = True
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
        Me.qlSiblings.TabIndex = 1
        Me.qlSiblings.Text = "Tax Tables"
        Me.qlSiblings.WillDrawBorder = True
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(133, 92)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(239, 28)
        Me.TeltanorLabel5.TabIndex = 0
        Me.TeltanorLabel5.Text = "Payroll Tax Rate Maintenance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "California STRS"
        Me.TeltanorLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'qlEffDate
        '
        Me.qlEffDate.BorderColor = System.Drawing.Color.Blue
        Me.qlEffDate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlEffDate.BorderWidth = 1.3!
        Me.qlEffDate.Location = New System.Drawing.Point(29, 181)
        Me.qlEffDate.Name = "qlEffDate"
        Me.qlEffDate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlEffDate.Size = New System.Drawing.Size(75, 17)
        Me.qlEffDate.TabIndex = 3
        Me.qlEffDate.Text = "Effective Date"
        Me.qlEffDate.WillDrawBorder = True
        '
        'qlTxcastrsEffDate
        '
        Me.qlTxcastrsEffDate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsEffDate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsEffDate.BorderWidth = 1.3!
        Me.qlTxcastrsEffDate.Location = New System.Drawing.Point(28, 196)
        Me.qlTxcastrsEffDate.Name = "qlTxcastrsEffDate"
        Me.qlTxcastrsEffDate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsEffDate.Size = New System.Drawing.Size(75, 17)
        Me.qlTxcastrsEffDate.TabIndex = 4
        Me.qlTxcastrsEffDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.qlTxcastrsEffDate.WillDrawBorder = True
        '
        'qddSiblings
        '
        Me.qddSiblings.AssociateLabel = Nothing
        Me.qddSiblings.AssociateLabelAutoSize = False
        Me.qddSiblings.AssociateLabelHighlightOnFocus = False
        Me.qddSiblings.AssociateLabelPadding = 0
        Me.qddSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TOPleft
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
        Me.qddSiblings.TabIndex = 2
        '
        'grpCurrentClassic
        '
        Me.grpCurrentClassic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCurrentClassic.Controls.Add(Me.qlTxcastrsDBSEERate)
        Me.grpCurrentClassic.Controls.Add(Me.qlTxcastrsEORate)
        Me.grpCurrentClassic.Controls.Add(Me.qmbTxcastrsDBSEERate)
        Me.grpCurrentClassic.Controls.Add(Me.TeltanorLabel1)
        Me.grpCurrentClassic.Controls.Add(Me.qmbTxcastrsEORate)
        Me.grpCurrentClassic.Controls.Add(Me.TeltanorLabel25)
        Me.grpCurrentClassic.Controls.Add(Me.qlTxcastrsErRate)
        Me.grpCurrentClassic.Controls.Add(Me.qlTxcastrsDBSERRate)
        Me.grpCurrentClassic.Controls.Add(Me.qlTxcastrsEeRate)
        Me.grpCurrentClassic.Controls.Add(Me.qlTxcastrsRwRate)
        Me.grpCurrentClassic.Controls.Add(Me.qmbTxcastrsErRate)
        Me.grpCurrentClassic.Controls.Add(Me.qmbTxcastrsDBSERRate)
        Me.grpCurrentClassic.Controls.Add(Me.qmbTxcastrsEeRate)
        Me.grpCurrentClassic.Controls.Add(Me.qmbTxcastrsRwRate)
        Me.grpCurrentClassic.Controls.Add(Me.TeltanorLabel23)
        Me.grpCurrentClassic.Controls.Add(Me.TeltanorLabel7)
        Me.grpCurrentClassic.Controls.Add(Me.TeltanorLabel19)
        Me.grpCurrentClassic.Controls.Add(Me.TeltanorLabel4)
        Me.grpCurrentClassic.Location = New System.Drawing.Point(29, 221)
        Me.grpCurrentClassic.Name = "grpCurrentClassic"
        Me.grpCurrentClassic.Size = New System.Drawing.Size(455, 188)
        Me.grpCurrentClassic.TabIndex = 7
        Me.grpCurrentClassic.TabStop = False
        Me.grpCurrentClassic.Text = "STRS Employee/Employer Rates (Current) (Classic Members, RS=01)"
        '
        'qlTxcastrsDBSEERate
        '
        Me.qlTxcastrsDBSEERate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsDBSEERate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsDBSEERate.BorderWidth = 1.3!
        Me.qlTxcastrsDBSEERate.Location = New System.Drawing.Point(5, 131)
        Me.qlTxcastrsDBSEERate.Name = "qlTxcastrsDBSEERate"
        Me.qlTxcastrsDBSEERate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsDBSEERate.Size = New System.Drawing.Size(204, 13)
        Me.qlTxcastrsDBSEERate.TabIndex = 12
        Me.qlTxcastrsDBSEERate.Text = "STRS DBS employee rate:"
        Me.qlTxcastrsDBSEERate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsDBSEERate.WillDrawBorder = True
        '
        'qlTxcastrsEORate
        '
        Me.qlTxcastrsEORate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsEORate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsEORate.BorderWidth = 1.3!
        Me.qlTxcastrsEORate.Location = New System.Drawing.Point(5, 105)
        Me.qlTxcastrsEORate.Name = "qlTxcastrsEORate"
        Me.qlTxcastrsEORate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsEORate.Size = New System.Drawing.Size(204, 13)
        Me.qlTxcastrsEORate.TabIndex = 9
        Me.qlTxcastrsEORate.Text = "STRS Elected official employer rate:"
        Me.qlTxcastrsEORate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsEORate.WillDrawBorder = True
        '
        'qmbTxcastrsDBSEERate
        '
        Me.qmbTxcastrsDBSEERate.AutoCompleteCustomSource = False
        Me.qmbTxcastrsDBSEERate.AutoCompleteMode = False
        Me.qmbTxcastrsDBSEERate.AutoCompleteSource = False
        Me.qmbTxcastrsDBSEERate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsDBSEERate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsDBSEERate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcastrsDBSEERate.ChangeBackColorOnFocus = True
        Me.qmbTxcastrsDBSEERate.CharacterCasing = False
        Me.qmbTxcastrsDBSEERate.DisplayZeroWhenEmpty = True
        Me.qmbTxcastrsDBSEERate.Editable = True
        Me.qmbTxcastrsDBSEERate.FormattedValue = ".0000"
        Me.qmbTxcastrsDBSEERate.GridReturnUnformatted = False
        Me.qmbTxcastrsDBSEERate.HideSelection = False
        Me.qmbTxcastrsDBSEERate.Lines = False
        Me.qmbTxcastrsDBSEERate.Location = New System.Drawing.Point(212, 128)
        Me.qmbTxcastrsDBSEERate.MaxAmount = 99.9999
        Me.qmbTxcastrsDBSEERate.MaxLength = 7
        Me.qmbTxcastrsDBSEERate.MinAmount = 0
        Me.qmbTxcastrsDBSEERate.MoneyPrecision = 4
        Me.qmbTxcastrsDBSEERate.Name = "qmbTxcastrsDBSEERate"
        Me.qmbTxcastrsDBSEERate.ScrollBars = False
        Me.qmbTxcastrsDBSEERate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcastrsDBSEERate.TabIndex = 13
        Me.qmbTxcastrsDBSEERate.Text = ".0000"
        Me.qmbTxcastrsDBSEERate.UnformattedValue = "0000000000"
        Me.qmbTxcastrsDBSEERate.WordWrap = False
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(258, 131)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel1.TabIndex = 14
        Me.TeltanorLabel1.Text = "%"
        Me.TeltanorLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'qmbTxcastrsEORate
        '
        Me.qmbTxcastrsEORate.AutoCompleteCustomSource = False
        Me.qmbTxcastrsEORate.AutoCompleteMode = False
        Me.qmbTxcastrsEORate.AutoCompleteSource = False
        Me.qmbTxcastrsEORate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsEORate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsEORate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcastrsEORate.ChangeBackColorOnFocus = True
        Me.qmbTxcastrsEORate.CharacterCasing = False
        Me.qmbTxcastrsEORate.DisplayZeroWhenEmpty = True
        Me.qmbTxcastrsEORate.Editable = True
        Me.qmbTxcastrsEORate.FormattedValue = ".0000"
        Me.qmbTxcastrsEORate.GridReturnUnformatted = False
        Me.qmbTxcastrsEORate.HideSelection = False
        Me.qmbTxcastrsEORate.Lines = False
        Me.qmbTxcastrsEORate.Location = New System.Drawing.Point(212, 102)
        Me.qmbTxcastrsEORate.MaxAmount = 99.9999
        Me.qmbTxcastrsEORate.MaxLength = 7
        Me.qmbTxcastrsEORate.MinAmount = 0
        Me.qmbTxcastrsEORate.MoneyPrecision = 4
        Me.qmbTxcastrsEORate.Name = "qmbTxcastrsEORate"
        Me.qmbTxcastrsEORate.ScrollBars = False
        Me.qmbTxcastrsEORate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcastrsEORate.TabIndex = 10
        Me.qmbTxcastrsEORate.Text = ".0000"
        Me.qmbTxcastrsEORate.UnformattedValue = "0000000000"
        Me.qmbTxcastrsEORate.WordWrap = False
        '
        'TeltanorLabel25
        '
        Me.TeltanorLabel25.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel25.BorderWidth = 1.3!
        Me.TeltanorLabel25.Location = New System.Drawing.Point(258, 105)
        Me.TeltanorLabel25.Name = "TeltanorLabel25"
        Me.TeltanorLabel25.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel25.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel25.TabIndex = 11
        Me.TeltanorLabel25.Text = "%"
        Me.TeltanorLabel25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel25.WillDrawBorder = True
        '
        'qlTxcastrsErRate
        '
        Me.qlTxcastrsErRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsErRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsErRate.BorderWidth = 1.3!
        Me.qlTxcastrsErRate.Location = New System.Drawing.Point(5, 53)
        Me.qlTxcastrsErRate.Name = "qlTxcastrsErRate"
        Me.qlTxcastrsErRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsErRate.Size = New System.Drawing.Size(204, 13)
        Me.qlTxcastrsErRate.TabIndex = 3
        Me.qlTxcastrsErRate.Text = "STRS employer rate:"
        Me.qlTxcastrsErRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsErRate.WillDrawBorder = True
        '
        'qlTxcastrsDBSERRate
        '
        Me.qlTxcastrsDBSERRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsDBSERRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsDBSERRate.BorderWidth = 1.3!
        Me.qlTxcastrsDBSERRate.Location = New System.Drawing.Point(5, 157)
        Me.qlTxcastrsDBSERRate.Name = "qlTxcastrsDBSERRate"
        Me.qlTxcastrsDBSERRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsDBSERRate.Size = New System.Drawing.Size(204, 13)
        Me.qlTxcastrsDBSERRate.TabIndex = 15
        Me.qlTxcastrsDBSERRate.Text = "STRS DBS employer rate:"
        Me.qlTxcastrsDBSERRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsDBSERRate.WillDrawBorder = True
        '
        'qlTxcastrsEeRate
        '
        Me.qlTxcastrsEeRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsEeRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsEeRate.BorderWidth = 1.3!
        Me.qlTxcastrsEeRate.Location = New System.Drawing.Point(5, 27)
        Me.qlTxcastrsEeRate.Name = "qlTxcastrsEeRate"
        Me.qlTxcastrsEeRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsEeRate.Size = New System.Drawing.Size(204, 13)
        Me.qlTxcastrsEeRate.TabIndex = 0
        Me.qlTxcastrsEeRate.Text = "STRS employee rate:"
        Me.qlTxcastrsEeRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsEeRate.WillDrawBorder = True
        '
        'qlTxcastrsRwRate
        '
        Me.qlTxcastrsRwRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsRwRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsRwRate.BorderWidth = 1.3!
        Me.qlTxcastrsRwRate.Location = New System.Drawing.Point(5, 79)
        Me.qlTxcastrsRwRate.Name = "qlTxcastrsRwRate"
        Me.qlTxcastrsRwRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsRwRate.Size = New System.Drawing.Size(204, 13)
        Me.qlTxcastrsRwRate.TabIndex = 6
        Me.qlTxcastrsRwRate.Text = "STRS reduced workload employer rate:"
        Me.qlTxcastrsRwRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsRwRate.WillDrawBorder = True
        '
        'qmbTxcastrsErRate
        '
        Me.qmbTxcastrsErRate.AutoCompleteCustomSource = False
        Me.qmbTxcastrsErRate.AutoCompleteMode = False
        Me.qmbTxcastrsErRate.AutoCompleteSource = False
        Me.qmbTxcastrsErRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsErRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsErRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcastrsErRate.ChangeBackColorOnFocus = True
        Me.qmbTxcastrsErRate.CharacterCasing = False
        Me.qmbTxcastrsErRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcastrsErRate.Editable = True
        Me.qmbTxcastrsErRate.FormattedValue = ".0000"
        Me.qmbTxcastrsErRate.GridReturnUnformatted = False
        Me.qmbTxcastrsErRate.HideSelection = False
        Me.qmbTxcastrsErRate.Lines = False
        Me.qmbTxcastrsErRate.Location = New System.Drawing.Point(212, 50)
        Me.qmbTxcastrsErRate.MaxAmount = 99.9999
        Me.qmbTxcastrsErRate.MaxLength = 7
        Me.qmbTxcastrsErRate.MinAmount = 0
        Me.qmbTxcastrsErRate.MoneyPrecision = 4
        Me.qmbTxcastrsErRate.Name = "qmbTxcastrsErRate"
        Me.qmbTxcastrsErRate.ScrollBars = False
        Me.qmbTxcastrsErRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcastrsErRate.TabIndex = 4
        Me.qmbTxcastrsErRate.Text = ".0000"
        Me.qmbTxcastrsErRate.UnformattedValue = "0000000000"
        Me.qmbTxcastrsErRate.WordWrap = False
        '
        'qmbTxcastrsDBSERRate
        '
        Me.qmbTxcastrsDBSERRate.AutoCompleteCustomSource = False
        Me.qmbTxcastrsDBSERRate.AutoCompleteMode = False
        Me.qmbTxcastrsDBSERRate.AutoCompleteSource = False
        Me.qmbTxcastrsDBSERRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsDBSERRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsDBSERRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcastrsDBSERRate.ChangeBackColorOnFocus = True
        Me.qmbTxcastrsDBSERRate.CharacterCasing = False
        Me.qmbTxcastrsDBSERRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcastrsDBSERRate.Editable = True
        Me.qmbTxcastrsDBSERRate.FormattedValue = ".0000"
        Me.qmbTxcastrsDBSERRate.GridReturnUnformatted = False
        Me.qmbTxcastrsDBSERRate.HideSelection = False
        Me.qmbTxcastrsDBSERRate.Lines = False
        Me.qmbTxcastrsDBSERRate.Location = New System.Drawing.Point(212, 154)
        Me.qmbTxcastrsDBSERRate.MaxAmount = 99.9999
        Me.qmbTxcastrsDBSERRate.MaxLength = 7
        Me.qmbTxcastrsDBSERRate.MinAmount = 0
        Me.qmbTxcastrsDBSERRate.MoneyPrecision = 4
        Me.qmbTxcastrsDBSERRate.Name = "qmbTxcastrsDBSERRate"
        Me.qmbTxcastrsDBSERRate.ScrollBars = False
        Me.qmbTxcastrsDBSERRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcastrsDBSERRate.TabIndex = 16
        Me.qmbTxcastrsDBSERRate.Text = ".0000"
        Me.qmbTxcastrsDBSERRate.UnformattedValue = "0000000000"
        Me.qmbTxcastrsDBSERRate.WordWrap = False
        '
        'qmbTxcastrsEeRate
        '
        Me.qmbTxcastrsEeRate.AutoCompleteCustomSource = False
        Me.qmbTxcastrsEeRate.AutoCompleteMode = False
        Me.qmbTxcastrsEeRate.AutoCompleteSource = False
        Me.qmbTxcastrsEeRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsEeRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsEeRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcastrsEeRate.ChangeBackColorOnFocus = True
        Me.qmbTxcastrsEeRate.CharacterCasing = False
        Me.qmbTxcastrsEeRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcastrsEeRate.Editable = True
        Me.qmbTxcastrsEeRate.FormattedValue = ".0000"
        Me.qmbTxcastrsEeRate.GridReturnUnformatted = False
        Me.qmbTxcastrsEeRate.HideSelection = False
        Me.qmbTxcastrsEeRate.Lines = False
        Me.qmbTxcastrsEeRate.Location = New System.Drawing.Point(212, 24)
        Me.qmbTxcastrsEeRate.MaxAmount = 99.9999
        Me.qmbTxcastrsEeRate.MaxLength = 7
        Me.qmbTxcastrsEeRate.MinAmount = 0
        Me.qmbTxcastrsEeRate.MoneyPrecision = 4
        Me.qmbTxcastrsEeRate.Name = "qmbTxcastrsEeRate"
        Me.qmbTxcastrsEeRate.ScrollBars = False
        Me.qmbTxcastrsEeRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcastrsEeRate.TabIndex = 1
        Me.qmbTxcastrsEeRate.Text = ".0000"
        Me.qmbTxcastrsEeRate.UnformattedValue = "0000000000"
        Me.qmbTxcastrsEeRate.WordWrap = False
        '
        'qmbTxcastrsRwRate
        '
        Me.qmbTxcastrsRwRate.AutoCompleteCustomSource = False
        Me.qmbTxcastrsRwRate.AutoCompleteMode = False
        Me.qmbTxcastrsRwRate.AutoCompleteSource = False
        Me.qmbTxcastrsRwRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsRwRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsRwRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcastrsRwRate.ChangeBackColorOnFocus = True
        Me.qmbTxcastrsRwRate.CharacterCasing = False
        Me.qmbTxcastrsRwRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcastrsRwRate.Editable = True
        Me.qmbTxcastrsRwRate.FormattedValue = ".0000"
        Me.qmbTxcastrsRwRate.GridReturnUnformatted = False
        Me.qmbTxcastrsRwRate.HideSelection = False
        Me.qmbTxcastrsRwRate.Lines = False
        Me.qmbTxcastrsRwRate.Location = New System.Drawing.Point(212, 76)
        Me.qmbTxcastrsRwRate.MaxAmount = 99.9999
        Me.qmbTxcastrsRwRate.MaxLength = 7
        Me.qmbTxcastrsRwRate.MinAmount = 0
        Me.qmbTxcastrsRwRate.MoneyPrecision = 4
        Me.qmbTxcastrsRwRate.Name = "qmbTxcastrsRwRate"
        Me.qmbTxcastrsRwRate.ScrollBars = False
        Me.qmbTxcastrsRwRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcastrsRwRate.TabIndex = 7
        Me.qmbTxcastrsRwRate.Text = ".0000"
        Me.qmbTxcastrsRwRate.UnformattedValue = "0000000000"
        Me.qmbTxcastrsRwRate.WordWrap = False
        '
        'TeltanorLabel23
        '
        Me.TeltanorLabel23.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel23.BorderWidth = 1.3!
        Me.TeltanorLabel23.Location = New System.Drawing.Point(258, 79)
        Me.TeltanorLabel23.Name = "TeltanorLabel23"
        Me.TeltanorLabel23.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel23.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel23.TabIndex = 8
        Me.TeltanorLabel23.Text = "%"
        Me.TeltanorLabel23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel23.WillDrawBorder = True
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(258, 157)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel7.TabIndex = 17
        Me.TeltanorLabel7.Text = "%"
        Me.TeltanorLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel7.WillDrawBorder = True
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
        'grpCurrentNEW
        '
        Me.grpCurrentNEW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpCurrentNEW.Controls.Add(Me.qlTxcastrsNewErMax)
        Me.grpCurrentNEW.Controls.Add(Me.qmbTxcastrsNewErMax)
        Me.grpCurrentNEW.Controls.Add(Me.qlTxcastrsNewEeMax)
        Me.grpCurrentNEW.Controls.Add(Me.qmbTxcastrsNewEeMax)
        Me.grpCurrentNEW.Controls.Add(Me.qlTxcastrsNEWDBSEERate)
        Me.grpCurrentNEW.Controls.Add(Me.qlTxcastrsNEWEORate)
        Me.grpCurrentNEW.Controls.Add(Me.qmbTxcastrsNEWDBSEERate)
        Me.grpCurrentNEW.Controls.Add(Me.TeltanorLabel3)
        Me.grpCurrentNEW.Controls.Add(Me.qmbTxcastrsNEWEORate)
        Me.grpCurrentNEW.Controls.Add(Me.TeltanorLabel27)
        Me.grpCurrentNEW.Controls.Add(Me.qlTxcastrsNEWErRate)
        Me.grpCurrentNEW.Controls.Add(Me.qlTxcastrsNEWDBSERRate)
        Me.grpCurrentNEW.Controls.Add(Me.qlTxcastrsNEWEeRate)
        Me.grpCurrentNEW.Controls.Add(Me.qlTxcastrsNEWRwRate)
        Me.grpCurrentNEW.Controls.Add(Me.qmbTxcastrsNEWErRate)
        Me.grpCurrentNEW.Controls.Add(Me.qmbTxcastrsNEWDBSERRate)
        Me.grpCurrentNEW.Controls.Add(Me.qmbTxcastrsNEWEeRate)
        Me.grpCurrentNEW.Controls.Add(Me.qmbTxcastrsNEWRwRate)
        Me.grpCurrentNEW.Controls.Add(Me.TeltanorLabel31)
        Me.grpCurrentNEW.Controls.Add(Me.TeltanorLabel9)
        Me.grpCurrentNEW.Controls.Add(Me.TeltanorLabel32)
        Me.grpCurrentNEW.Controls.Add(Me.TeltanorLabel33)
        Me.grpCurrentNEW.Location = New System.Drawing.Point(29, 415)
        Me.grpCurrentNEW.Name = "grpCurrentNEW"
        Me.grpCurrentNEW.Size = New System.Drawing.Size(455, 188)
        Me.grpCurrentNEW.TabIndex = 8
        Me.grpCurrentNEW.TabStop = False
        Me.grpCurrentNEW.Text = "STRS Employee/Employer Rates (Current) (New/PEPRA Members, RS=11)"
        '
        'qlTxcastrsNewErMax
        '
        Me.qlTxcastrsNewErMax.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNewErMax.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsNewErMax.BorderWidth = 1.3!
        Me.qlTxcastrsNewErMax.Location = New System.Drawing.Point(295, 53)
        Me.qlTxcastrsNewErMax.Name = "qlTxcastrsNewErMax"
        Me.qlTxcastrsNewErMax.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNewErMax.Size = New System.Drawing.Size(80, 13)
        Me.qlTxcastrsNewErMax.TabIndex = 8
        Me.qlTxcastrsNewErMax.Text = "Max subject:"
        Me.qlTxcastrsNewErMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsNewErMax.WillDrawBorder = True
        '
        'qmbTxcastrsNewErMax
        '
        Me.qmbTxcastrsNewErMax.AutoCompleteCustomSource = False
        Me.qmbTxcastrsNewErMax.AutoCompleteMode = False
        Me.qmbTxcastrsNewErMax.AutoCompleteSource = False
        Me.qmbTxcastrsNewErMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNewErMax.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNewErMax.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcastrsNewErMax.ChangeBackColorOnFocus = True
        Me.qmbTxcastrsNewErMax.CharacterCasing = False
        Me.qmbTxcastrsNewErMax.DisplayCommas = True
        Me.qmbTxcastrsNewErMax.DisplayZeroWhenEmpty = True
        Me.qmbTxcastrsNewErMax.Editable = True
        Me.qmbTxcastrsNewErMax.FormattedValue = "999,999.99"
        Me.qmbTxcastrsNewErMax.GridReturnUnformatted = False
        Me.qmbTxcastrsNewErMax.HideSelection = False
        Me.qmbTxcastrsNewErMax.Lines = False
        Me.qmbTxcastrsNewErMax.Location = New System.Drawing.Point(378, 50)
        Me.qmbTxcastrsNewErMax.MaxLength = 10
        Me.qmbTxcastrsNewErMax.MinAmount = 0
        Me.qmbTxcastrsNewErMax.Name = "qmbTxcastrsNewErMax"
        Me.qmbTxcastrsNewErMax.ScrollBars = False
        Me.qmbTxcastrsNewErMax.Size = New System.Drawing.Size(65, 20)
        Me.qmbTxcastrsNewErMax.TabIndex = 9
        Me.qmbTxcastrsNewErMax.Text = "999,999.99"
        Me.qmbTxcastrsNewErMax.UnformattedValue = "0099999999"
        Me.qmbTxcastrsNewErMax.WordWrap = False
        '
        'qlTxcastrsNewEeMax
        '
        Me.qlTxcastrsNewEeMax.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNewEeMax.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsNewEeMax.BorderWidth = 1.3!
        Me.qlTxcastrsNewEeMax.Location = New System.Drawing.Point(295, 27)
        Me.qlTxcastrsNewEeMax.Name = "qlTxcastrsNewEeMax"
        Me.qlTxcastrsNewEeMax.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNewEeMax.Size = New System.Drawing.Size(80, 13)
        Me.qlTxcastrsNewEeMax.TabIndex = 3
        Me.qlTxcastrsNewEeMax.Text = "Max subject:"
        Me.qlTxcastrsNewEeMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsNewEeMax.WillDrawBorder = True
        '
        'qmbTxcastrsNewEeMax
        '
        Me.qmbTxcastrsNewEeMax.AutoCompleteCustomSource = False
        Me.qmbTxcastrsNewEeMax.AutoCompleteMode = False
        Me.qmbTxcastrsNewEeMax.AutoCompleteSource = False
        Me.qmbTxcastrsNewEeMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNewEeMax.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNewEeMax.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcastrsNewEeMax.ChangeBackColorOnFocus = True
        Me.qmbTxcastrsNewEeMax.CharacterCasing = False
        Me.qmbTxcastrsNewEeMax.DisplayCommas = True
        Me.qmbTxcastrsNewEeMax.DisplayZeroWhenEmpty = True
        Me.qmbTxcastrsNewEeMax.Editable = True
        Me.qmbTxcastrsNewEeMax.FormattedValue = "999,999.99"
        Me.qmbTxcastrsNewEeMax.GridReturnUnformatted = False
        Me.qmbTxcastrsNewEeMax.HideSelection = False
        Me.qmbTxcastrsNewEeMax.Lines = False
        Me.qmbTxcastrsNewEeMax.Location = New System.Drawing.Point(378, 24)
        Me.qmbTxcastrsNewEeMax.MaxLength = 10
        Me.qmbTxcastrsNewEeMax.MinAmount = 0
        Me.qmbTxcastrsNewEeMax.Name = "qmbTxcastrsNewEeMax"
        Me.qmbTxcastrsNewEeMax.ScrollBars = False
        Me.qmbTxcastrsNewEeMax.Size = New System.Drawing.Size(65, 20)
        Me.qmbTxcastrsNewEeMax.TabIndex = 4
        Me.qmbTxcastrsNewEeMax.Text = "999,999.99"
        Me.qmbTxcastrsNewEeMax.UnformattedValue = "0099999999"
        Me.qmbTxcastrsNewEeMax.WordWrap = False
        '
        'qlTxcastrsNEWDBSEERate
        '
        Me.qlTxcastrsNEWDBSEERate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNEWDBSEERate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsNEWDBSEERate.BorderWidth = 1.3!
        Me.qlTxcastrsNEWDBSEERate.Location = New System.Drawing.Point(5, 131)
        Me.qlTxcastrsNEWDBSEERate.Name = "qlTxcastrsNEWDBSEERate"
        Me.qlTxcastrsNEWDBSEERate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNEWDBSEERate.Size = New System.Drawing.Size(204, 13)
        Me.qlTxcastrsNEWDBSEERate.TabIndex = 16
        Me.qlTxcastrsNEWDBSEERate.Text = "STRS DBS employee rate:"
        Me.qlTxcastrsNEWDBSEERate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsNEWDBSEERate.WillDrawBorder = True
        '
        'qlTxcastrsNEWEORate
        '
        Me.qlTxcastrsNEWEORate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNEWEORate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsNEWEORate.BorderWidth = 1.3!
        Me.qlTxcastrsNEWEORate.Location = New System.Drawing.Point(5, 105)
        Me.qlTxcastrsNEWEORate.Name = "qlTxcastrsNEWEORate"
        Me.qlTxcastrsNEWEORate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNEWEORate.Size = New System.Drawing.Size(204, 13)
        Me.qlTxcastrsNEWEORate.TabIndex = 13
        Me.qlTxcastrsNEWEORate.Text = "STRS Elected official employer rate:"
        Me.qlTxcastrsNEWEORate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsNEWEORate.WillDrawBorder = True
        '
        'qmbTxcastrsNEWDBSEERate
        '
        Me.qmbTxcastrsNEWDBSEERate.AutoCompleteCustomSource = False
        Me.qmbTxcastrsNEWDBSEERate.AutoCompleteMode = False
        Me.qmbTxcastrsNEWDBSEERate.AutoCompleteSource = False
        Me.qmbTxcastrsNEWDBSEERate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNEWDBSEERate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNEWDBSEERate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcastrsNEWDBSEERate.ChangeBackColorOnFocus = True
        Me.qmbTxcastrsNEWDBSEERate.CharacterCasing = False
        Me.qmbTxcastrsNEWDBSEERate.DisplayZeroWhenEmpty = True
        Me.qmbTxcastrsNEWDBSEERate.Editable = True
        Me.qmbTxcastrsNEWDBSEERate.FormattedValue = ".0000"
        Me.qmbTxcastrsNEWDBSEERate.GridReturnUnformatted = False
        Me.qmbTxcastrsNEWDBSEERate.HideSelection = False
        Me.qmbTxcastrsNEWDBSEERate.Lines = False
        Me.qmbTxcastrsNEWDBSEERate.Location = New System.Drawing.Point(212, 128)
        Me.qmbTxcastrsNEWDBSEERate.MaxAmount = 99.9999
        Me.qmbTxcastrsNEWDBSEERate.MaxLength = 7
        Me.qmbTxcastrsNEWDBSEERate.MinAmount = 0
        Me.qmbTxcastrsNEWDBSEERate.MoneyPrecision = 4
        Me.qmbTxcastrsNEWDBSEERate.Name = "qmbTxcastrsNEWDBSEERate"
        Me.qmbTxcastrsNEWDBSEERate.ScrollBars = False
        Me.qmbTxcastrsNEWDBSEERate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcastrsNEWDBSEERate.TabIndex = 17
        Me.qmbTxcastrsNEWDBSEERate.Text = ".0000"
        Me.qmbTxcastrsNEWDBSEERate.UnformattedValue = "0000000000"
        Me.qmbTxcastrsNEWDBSEERate.WordWrap = False
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(258, 131)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel3.TabIndex = 18
        Me.TeltanorLabel3.Text = "%"
        Me.TeltanorLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'qmbTxcastrsNEWEORate
        '
        Me.qmbTxcastrsNEWEORate.AutoCompleteCustomSource = False
        Me.qmbTxcastrsNEWEORate.AutoCompleteMode = False
        Me.qmbTxcastrsNEWEORate.AutoCompleteSource = False
        Me.qmbTxcastrsNEWEORate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNEWEORate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNEWEORate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcastrsNEWEORate.ChangeBackColorOnFocus = True
        Me.qmbTxcastrsNEWEORate.CharacterCasing = False
        Me.qmbTxcastrsNEWEORate.DisplayZeroWhenEmpty = True
        Me.qmbTxcastrsNEWEORate.Editable = True
        Me.qmbTxcastrsNEWEORate.FormattedValue = ".0000"
        Me.qmbTxcastrsNEWEORate.GridReturnUnformatted = False
        Me.qmbTxcastrsNEWEORate.HideSelection = False
        Me.qmbTxcastrsNEWEORate.Lines = False
        Me.qmbTxcastrsNEWEORate.Location = New System.Drawing.Point(212, 102)
        Me.qmbTxcastrsNEWEORate.MaxAmount = 99.9999
        Me.qmbTxcastrsNEWEORate.MaxLength = 7
        Me.qmbTxcastrsNEWEORate.MinAmount = 0
        Me.qmbTxcastrsNEWEORate.MoneyPrecision = 4
        Me.qmbTxcastrsNEWEORate.Name = "qmbTxcastrsNEWEORate"
        Me.qmbTxcastrsNEWEORate.ScrollBars = False
        Me.qmbTxcastrsNEWEORate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcastrsNEWEORate.TabIndex = 14
        Me.qmbTxcastrsNEWEORate.Text = ".0000"
        Me.qmbTxcastrsNEWEORate.UnformattedValue = "0000000000"
        Me.qmbTxcastrsNEWEORate.WordWrap = False
        '
        'TeltanorLabel27
        '
        Me.TeltanorLabel27.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel27.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel27.BorderWidth = 1.3!
        Me.TeltanorLabel27.Location = New System.Drawing.Point(258, 105)
        Me.TeltanorLabel27.Name = "TeltanorLabel27"
        Me.TeltanorLabel27.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel27.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel27.TabIndex = 15
        Me.TeltanorLabel27.Text = "%"
        Me.TeltanorLabel27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel27.WillDrawBorder = True
        '
        'qlTxcastrsNEWErRate
        '
        Me.qlTxcastrsNEWErRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNEWErRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsNEWErRate.BorderWidth = 1.3!
        Me.qlTxcastrsNEWErRate.Location = New System.Drawing.Point(5, 53)
        Me.qlTxcastrsNEWErRate.Name = "qlTxcastrsNEWErRate"
        Me.qlTxcastrsNEWErRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNEWErRate.Size = New System.Drawing.Size(204, 13)
        Me.qlTxcastrsNEWErRate.TabIndex = 5
        Me.qlTxcastrsNEWErRate.Text = "STRS employer rate:"
        Me.qlTxcastrsNEWErRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsNEWErRate.WillDrawBorder = True
        '
        'qlTxcastrsNEWDBSERRate
        '
        Me.qlTxcastrsNEWDBSERRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNEWDBSERRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsNEWDBSERRate.BorderWidth = 1.3!
        Me.qlTxcastrsNEWDBSERRate.Location = New System.Drawing.Point(5, 157)
        Me.qlTxcastrsNEWDBSERRate.Name = "qlTxcastrsNEWDBSERRate"
        Me.qlTxcastrsNEWDBSERRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNEWDBSERRate.Size = New System.Drawing.Size(204, 13)
        Me.qlTxcastrsNEWDBSERRate.TabIndex = 19
        Me.qlTxcastrsNEWDBSERRate.Text = "STRS DBS employer rate:"
        Me.qlTxcastrsNEWDBSERRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsNEWDBSERRate.WillDrawBorder = True
        '
        'qlTxcastrsNEWEeRate
        '
        Me.qlTxcastrsNEWEeRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNEWEeRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsNEWEeRate.BorderWidth = 1.3!
        Me.qlTxcastrsNEWEeRate.Location = New System.Drawing.Point(5, 27)
        Me.qlTxcastrsNEWEeRate.Name = "qlTxcastrsNEWEeRate"
        Me.qlTxcastrsNEWEeRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNEWEeRate.Size = New System.Drawing.Size(204, 13)
        Me.qlTxcastrsNEWEeRate.TabIndex = 0
        Me.qlTxcastrsNEWEeRate.Text = "STRS employee rate:"
        Me.qlTxcastrsNEWEeRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsNEWEeRate.WillDrawBorder = True
        '
        'qlTxcastrsNEWRwRate
        '
        Me.qlTxcastrsNEWRwRate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNEWRwRate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcastrsNEWRwRate.BorderWidth = 1.3!
        Me.qlTxcastrsNEWRwRate.Location = New System.Drawing.Point(5, 79)
        Me.qlTxcastrsNEWRwRate.Name = "qlTxcastrsNEWRwRate"
        Me.qlTxcastrsNEWRwRate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcastrsNEWRwRate.Size = New System.Drawing.Size(204, 13)
        Me.qlTxcastrsNEWRwRate.TabIndex = 10
        Me.qlTxcastrsNEWRwRate.Text = "STRS reduced workload employer rate:"
        Me.qlTxcastrsNEWRwRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcastrsNEWRwRate.WillDrawBorder = True
        '
        'qmbTxcastrsNEWErRate
        '
        Me.qmbTxcastrsNEWErRate.AutoCompleteCustomSource = False
        Me.qmbTxcastrsNEWErRate.AutoCompleteMode = False
        Me.qmbTxcastrsNEWErRate.AutoCompleteSource = False
        Me.qmbTxcastrsNEWErRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNEWErRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNEWErRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcastrsNEWErRate.ChangeBackColorOnFocus = True
        Me.qmbTxcastrsNEWErRate.CharacterCasing = False
        Me.qmbTxcastrsNEWErRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcastrsNEWErRate.Editable = True
        Me.qmbTxcastrsNEWErRate.FormattedValue = ".0000"
        Me.qmbTxcastrsNEWErRate.GridReturnUnformatted = False
        Me.qmbTxcastrsNEWErRate.HideSelection = False
        Me.qmbTxcastrsNEWErRate.Lines = False
        Me.qmbTxcastrsNEWErRate.Location = New System.Drawing.Point(212, 50)
        Me.qmbTxcastrsNEWErRate.MaxAmount = 99.9999
        Me.qmbTxcastrsNEWErRate.MaxLength = 7
        Me.qmbTxcastrsNEWErRate.MinAmount = 0
        Me.qmbTxcastrsNEWErRate.MoneyPrecision = 4
        Me.qmbTxcastrsNEWErRate.Name = "qmbTxcastrsNEWErRate"
        Me.qmbTxcastrsNEWErRate.ScrollBars = False
        Me.qmbTxcastrsNEWErRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcastrsNEWErRate.TabIndex = 6
        Me.qmbTxcastrsNEWErRate.Text = ".0000"
        Me.qmbTxcastrsNEWErRate.UnformattedValue = "0000000000"
        Me.qmbTxcastrsNEWErRate.WordWrap = False
        '
        'qmbTxcastrsNEWDBSERRate
        '
        Me.qmbTxcastrsNEWDBSERRate.AutoCompleteCustomSource = False
        Me.qmbTxcastrsNEWDBSERRate.AutoCompleteMode = False
        Me.qmbTxcastrsNEWDBSERRate.AutoCompleteSource = False
        Me.qmbTxcastrsNEWDBSERRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNEWDBSERRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNEWDBSERRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcastrsNEWDBSERRate.ChangeBackColorOnFocus = True
        Me.qmbTxcastrsNEWDBSERRate.CharacterCasing = False
        Me.qmbTxcastrsNEWDBSERRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcastrsNEWDBSERRate.Editable = True
        Me.qmbTxcastrsNEWDBSERRate.FormattedValue = ".0000"
        Me.qmbTxcastrsNEWDBSERRate.GridReturnUnformatted = False
        Me.qmbTxcastrsNEWDBSERRate.HideSelection = False
        Me.qmbTxcastrsNEWDBSERRate.Lines = False
        Me.qmbTxcastrsNEWDBSERRate.Location = New System.Drawing.Point(212, 154)
        Me.qmbTxcastrsNEWDBSERRate.MaxAmount = 99.9999
        Me.qmbTxcastrsNEWDBSERRate.MaxLength = 7
        Me.qmbTxcastrsNEWDBSERRate.MinAmount = 0
        Me.qmbTxcastrsNEWDBSERRate.MoneyPrecision = 4
        Me.qmbTxcastrsNEWDBSERRate.Name = "qmbTxcastrsNEWDBSERRate"
        Me.qmbTxcastrsNEWDBSERRate.ScrollBars = False
        Me.qmbTxcastrsNEWDBSERRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcastrsNEWDBSERRate.TabIndex = 20
        Me.qmbTxcastrsNEWDBSERRate.Text = ".0000"
        Me.qmbTxcastrsNEWDBSERRate.UnformattedValue = "0000000000"
        Me.qmbTxcastrsNEWDBSERRate.WordWrap = False
        '
        'qmbTxcastrsNEWEeRate
        '
        Me.qmbTxcastrsNEWEeRate.AutoCompleteCustomSource = False
        Me.qmbTxcastrsNEWEeRate.AutoCompleteMode = False
        Me.qmbTxcastrsNEWEeRate.AutoCompleteSource = False
        Me.qmbTxcastrsNEWEeRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNEWEeRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNEWEeRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcastrsNEWEeRate.ChangeBackColorOnFocus = True
        Me.qmbTxcastrsNEWEeRate.CharacterCasing = False
        Me.qmbTxcastrsNEWEeRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcastrsNEWEeRate.Editable = True
        Me.qmbTxcastrsNEWEeRate.FormattedValue = ".0000"
        Me.qmbTxcastrsNEWEeRate.GridReturnUnformatted = False
        Me.qmbTxcastrsNEWEeRate.HideSelection = False
        Me.qmbTxcastrsNEWEeRate.Lines = False
        Me.qmbTxcastrsNEWEeRate.Location = New System.Drawing.Point(212, 24)
        Me.qmbTxcastrsNEWEeRate.MaxAmount = 99.9999
        Me.qmbTxcastrsNEWEeRate.MaxLength = 7
        Me.qmbTxcastrsNEWEeRate.MinAmount = 0
        Me.qmbTxcastrsNEWEeRate.MoneyPrecision = 4
        Me.qmbTxcastrsNEWEeRate.Name = "qmbTxcastrsNEWEeRate"
        Me.qmbTxcastrsNEWEeRate.ScrollBars = False
        Me.qmbTxcastrsNEWEeRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcastrsNEWEeRate.TabIndex = 1
        Me.qmbTxcastrsNEWEeRate.Text = ".0000"
        Me.qmbTxcastrsNEWEeRate.UnformattedValue = "0000000000"
        Me.qmbTxcastrsNEWEeRate.WordWrap = False
        '
        'qmbTxcastrsNEWRwRate
        '
        Me.qmbTxcastrsNEWRwRate.AutoCompleteCustomSource = False
        Me.qmbTxcastrsNEWRwRate.AutoCompleteMode = False
        Me.qmbTxcastrsNEWRwRate.AutoCompleteSource = False
        Me.qmbTxcastrsNEWRwRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNEWRwRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxcastrsNEWRwRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxcastrsNEWRwRate.ChangeBackColorOnFocus = True
        Me.qmbTxcastrsNEWRwRate.CharacterCasing = False
        Me.qmbTxcastrsNEWRwRate.DisplayZeroWhenEmpty = True
        Me.qmbTxcastrsNEWRwRate.Editable = True
        Me.qmbTxcastrsNEWRwRate.FormattedValue = ".0000"
        Me.qmbTxcastrsNEWRwRate.GridReturnUnformatted = False
        Me.qmbTxcastrsNEWRwRate.HideSelection = False
        Me.qmbTxcastrsNEWRwRate.Lines = False
        Me.qmbTxcastrsNEWRwRate.Location = New System.Drawing.Point(212, 76)
        Me.qmbTxcastrsNEWRwRate.MaxAmount = 99.9999
        Me.qmbTxcastrsNEWRwRate.MaxLength = 7
        Me.qmbTxcastrsNEWRwRate.MinAmount = 0
        Me.qmbTxcastrsNEWRwRate.MoneyPrecision = 4
        Me.qmbTxcastrsNEWRwRate.Name = "qmbTxcastrsNEWRwRate"
        Me.qmbTxcastrsNEWRwRate.ScrollBars = False
        Me.qmbTxcastrsNEWRwRate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxcastrsNEWRwRate.TabIndex = 11
        Me.qmbTxcastrsNEWRwRate.Text = ".0000"
        Me.qmbTxcastrsNEWRwRate.UnformattedValue = "0000000000"
        Me.qmbTxcastrsNEWRwRate.WordWrap = False
        '
        'TeltanorLabel31
        '
        Me.TeltanorLabel31.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel31.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel31.BorderWidth = 1.3!
        Me.TeltanorLabel31.Location = New System.Drawing.Point(258, 79)
        Me.TeltanorLabel31.Name = "TeltanorLabel31"
        Me.TeltanorLabel31.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel31.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel31.TabIndex = 12
        Me.TeltanorLabel31.Text = "%"
        Me.TeltanorLabel31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel31.WillDrawBorder = True
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(258, 157)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel9.TabIndex = 21
        Me.TeltanorLabel9.Text = "%"
        Me.TeltanorLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'TeltanorLabel32
        '
        Me.TeltanorLabel32.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel32.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel32.BorderWidth = 1.3!
        Me.TeltanorLabel32.Location = New System.Drawing.Point(258, 53)
        Me.TeltanorLabel32.Name = "TeltanorLabel32"
        Me.TeltanorLabel32.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel32.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel32.TabIndex = 7
        Me.TeltanorLabel32.Text = "%"
        Me.TeltanorLabel32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel32.WillDrawBorder = True
        '
        'TeltanorLabel33
        '
        Me.TeltanorLabel33.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel33.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel33.BorderWidth = 1.3!
        Me.TeltanorLabel33.Location = New System.Drawing.Point(258, 27)
        Me.TeltanorLabel33.Name = "TeltanorLabel33"
        Me.TeltanorLabel33.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel33.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel33.TabIndex = 2
        Me.TeltanorLabel33.Text = "%"
        Me.TeltanorLabel33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel33.WillDrawBorder = True
        '
        'frmTT09MF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(506, 674)
        Me.Controls.Add(Me.grpCurrentNEW)
        Me.Controls.Add(Me.ccInstaPrintLines)
        Me.Controls.Add(Me.grpHideTheDate)
        Me.Controls.Add(Me.inpMain)
        Me.Controls.Add(Me.grpCurrentClassic)
        Me.Controls.Add(Me.qtbTxcastrsComment)
        Me.Controls.Add(Me.qlTxcastrsComment)
        Me.Controls.Add(Me.qlSiblings)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.qlEffDate)
        Me.Controls.Add(Me.qlTxcastrsEffDate)
        Me.Controls.Add(Me.qddSiblings)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MaximizeBox = False
        Me.Name = "frmTT09MF"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "frmTT09MF"
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.grpHideTheDate.ResumeLayout(False)
        Me.grpHideTheDate.PerformLayout()
        Me.grpCurrentClassic.ResumeLayout(False)
        Me.grpCurrentClassic.PerformLayout()
        Me.grpCurrentNEW.ResumeLayout(False)
        Me.grpCurrentNEW.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
