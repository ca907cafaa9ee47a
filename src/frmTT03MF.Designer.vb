Partial Class frmTT03MF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTT03MF))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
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
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlEffDate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qddSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.qdpTxficaEffDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.qtbTxficaComment = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxficaOasdiGrossMax = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxficaOasdiRateBo = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxficaOasdiRateEr = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxficaOasdiRateEe = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qlTxficaOasdiGrossMax = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxficaOasdiRateBo = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxficaOasdiRateEr = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxficaOasdiRateEe = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel13 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel16 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel15 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel12 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxficaPlusMediRateBO = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel19 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxficaPlusMediRateER = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxficaPlusMediRateEE = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxficaPlusMediBase = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qlTxficaPlusMediRateBo = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxficaPlusMediRateEr = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxficaPlusMediRateEe = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxficaPlusMediBase = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxficaMediGrossMax = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxficaMediRateBo = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxficaMediRateEr = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qmbTxficaMediRateEe = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qlTxficaMediGrossMax = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxficaMediRateBo = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxficaMediRateEr = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxficaMediRateEe = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel14 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel18 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel17 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.inpMain = New TELTANORSystem.TELTANORInstaPrint
        Me.ccInstaPrintLines = New TELTANORSystem.GUI.Controls.TELTANORControlContainer
        Me.qlTxficaEffDate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.tsInfo.Size = New System.Drawing.Size(592, 31)
        Me.tsInfo.TabIndex = 14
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
        Me.MenuStrip1.Size = New System.Drawing.Size(592, 24)
        Me.MenuStrip1.TabIndex = 13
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
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(213, 92)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(167, 28)
        Me.TeltanorLabel5.TabIndex = 1
        Me.TeltanorLabel5.Text = "Payroll Tax Rate Maintenance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "OASDI/Medi" & _
            "care"
        Me.TeltanorLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TeltanorLabel5.WillDrawBorder = True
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
        Me.qlSiblings.TabIndex = 2
        Me.qlSiblings.Text = "Tax Tables"
        Me.qlSiblings.WillDrawBorder = True
        '
        'qlEffDate
        '
        Me.qlEffDate.BorderColor = System.Drawing.Color.Blue
        Me.qlEffDate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlEffDate.BorderWidth = 1.3!
        Me.qlEffDate.Location = New System.Drawing.Point(31, 179)
        Me.qlEffDate.Name = "qlEffDate"
        Me.qlEffDate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlEffDate.Size = New System.Drawing.Size(75, 17)
        Me.qlEffDate.TabIndex = 4
        Me.qlEffDate.Text = "Effective Date"
        Me.qlEffDate.WillDrawBorder = True
        '
        'qddSiblings
        '
        Me.qddSiblings.AssociateLabel = Nothing
        Me.qddSiblings.AssociateLabelAutoSize = False
        Me.qddSiblings.AssociateLabelHighlightOnFocus = False
        Me.qddSiblings.AssociateLabelPadding = 0
        Me.qddSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.qcpTopCenter
        Me.qddSiblings.AssociateLabelText = Nothing
        Me.qddSiblings.BackColor = System.Drawing.Color.White
        Me.qddSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddSiblings.Editable = True
        Me.qddSiblings.FormattingEnabled = True
        Me.qddSiblings.GrowOnGotFocus = False
        Me.qddSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.qgtsFitNone
        Me.qddSiblings.HasAssociateLabel = False
        Me.qddSiblings.IsMasterFile = False
        Me.qddSiblings.Location = New System.Drawing.Point(34, 145)
        Me.qddSiblings.MaxLength = 60
        Me.qddSiblings.Name = "qddSiblings"
        Me.qddSiblings.Size = New System.Drawing.Size(367, 21)
        Me.qddSiblings.TabIndex = 3
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(393, 92)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(186, 37)
        Me.TextBox1.TabIndex = 12
        Me.TextBox1.Text = "Txfit00Comment = FIT RATES FOR 1994XXYYYYYZZZZZ"
        Me.TextBox1.Visible = False
        '
        'qdpTxficaEffDate
        '
        Me.qdpTxficaEffDate.AssociateLabel = Nothing
        Me.qdpTxficaEffDate.AssociateLabelAutoSize = False
        Me.qdpTxficaEffDate.AssociateLabelHighlightOnFocus = False
        Me.qdpTxficaEffDate.AssociateLabelPadding = 0
        Me.qdpTxficaEffDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.qcpTopCenter
        Me.qdpTxficaEffDate.AssociateLabelText = Nothing
        Me.qdpTxficaEffDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpTxficaEffDate.ChangeBackColorOnFocus = True
        Me.qdpTxficaEffDate.CustomFormat = "MM/dd/yyyy"
        Me.qdpTxficaEffDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.qdoeBlank
        Me.qdpTxficaEffDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.qdtfDateOnly
        Me.qdpTxficaEffDate.Editable = True
        Me.qdpTxficaEffDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpTxficaEffDate.HasAssociateLabel = False
        Me.qdpTxficaEffDate.Location = New System.Drawing.Point(11, 12)
        Me.qdpTxficaEffDate.Name = "qdpTxficaEffDate"
        Me.qdpTxficaEffDate.Size = New System.Drawing.Size(93, 20)
        Me.qdpTxficaEffDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.qdpDateOrTimeStyle
        Me.qdpTxficaEffDate.TabIndex = 0
        Me.qdpTxficaEffDate.TabStop = False
        Me.qdpTxficaEffDate.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.qdpTxficaEffDate.Visible = False
        '
        'qtbTxficaComment
        '
        Me.qtbTxficaComment.AllowNegativeNumbers = False
        Me.qtbTxficaComment.AssociateLabel = Nothing
        Me.qtbTxficaComment.AssociateLabelAutoSize = False
        Me.qtbTxficaComment.AssociateLabelHighlightOnFocus = False
        Me.qtbTxficaComment.AssociateLabelPadding = 0
        Me.qtbTxficaComment.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.qcpTopCenter
        Me.qtbTxficaComment.AssociateLabelText = Nothing
        Me.qtbTxficaComment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxficaComment.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxficaComment.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbTxficaComment.ChangeBackColorOnFocus = True
        Me.qtbTxficaComment.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.qtsAlphaNumeric
        Me.qtbTxficaComment.Editable = True
        Me.qtbTxficaComment.EnforceLowerCase = False
        Me.qtbTxficaComment.EnforceNormalCase = False
        Me.qtbTxficaComment.EnforceUpperCase = False
        Me.qtbTxficaComment.HasAssociateLabel = False
        Me.qtbTxficaComment.Location = New System.Drawing.Point(113, 195)
        Me.qtbTxficaComment.MaxLength = 30
        Me.qtbTxficaComment.MoneyPrecision = 2
        Me.qtbTxficaComment.Name = "qtbTxficaComment"
        Me.qtbTxficaComment.Size = New System.Drawing.Size(350, 20)
        Me.qtbTxficaComment.TabIndex = 7
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(113, 179)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(60, 13)
        Me.TeltanorLabel1.TabIndex = 6
        Me.TeltanorLabel1.Text = "Description"
        Me.TeltanorLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel7)
        Me.GroupBox1.Controls.Add(Me.qmbTxficaOasdiGrossMax)
        Me.GroupBox1.Controls.Add(Me.qmbTxficaOasdiRateBo)
        Me.GroupBox1.Controls.Add(Me.qmbTxficaOasdiRateEr)
        Me.GroupBox1.Controls.Add(Me.qmbTxficaOasdiRateEe)
        Me.GroupBox1.Controls.Add(Me.qlTxficaOasdiGrossMax)
        Me.GroupBox1.Controls.Add(Me.qlTxficaOasdiRateBo)
        Me.GroupBox1.Controls.Add(Me.qlTxficaOasdiRateEr)
        Me.GroupBox1.Controls.Add(Me.qlTxficaOasdiRateEe)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel13)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel16)
        Me.GroupBox1.Controls.Add(Me.TeltanorLabel15)
        Me.GroupBox1.Location = New System.Drawing.Point(29, 245)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(531, 147)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "OASDI (Social Security) Rates and Limits"
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(287, 78)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(52, 13)
        Me.TeltanorLabel7.TabIndex = 9
        Me.TeltanorLabel7.Text = "(Optional)"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'qmbTxficaOasdiGrossMax
        '
        Me.qmbTxficaOasdiGrossMax.AutoCompleteCustomSource = False
        Me.qmbTxficaOasdiGrossMax.AutoCompleteMode = False
        Me.qmbTxficaOasdiGrossMax.AutoCompleteSource = False
        Me.qmbTxficaOasdiGrossMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaOasdiGrossMax.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaOasdiGrossMax.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxficaOasdiGrossMax.ChangeBackColorOnFocus = True
        Me.qmbTxficaOasdiGrossMax.CharacterCasing = False
        Me.qmbTxficaOasdiGrossMax.DisplayCommas = True
        Me.qmbTxficaOasdiGrossMax.DisplayZeroWhenEmpty = True
        Me.qmbTxficaOasdiGrossMax.Editable = True
        Me.qmbTxficaOasdiGrossMax.FormattedValue = "0.00"
        Me.qmbTxficaOasdiGrossMax.GridReturnUnformatted = False
        Me.qmbTxficaOasdiGrossMax.HideSelection = False
        Me.qmbTxficaOasdiGrossMax.Lines = False
        Me.qmbTxficaOasdiGrossMax.Location = New System.Drawing.Point(212, 101)
        Me.qmbTxficaOasdiGrossMax.MaxLength = 10
        Me.qmbTxficaOasdiGrossMax.MinAmount = 0
        Me.qmbTxficaOasdiGrossMax.Name = "qmbTxficaOasdiGrossMax"
        Me.qmbTxficaOasdiGrossMax.ScrollBars = False
        Me.qmbTxficaOasdiGrossMax.Size = New System.Drawing.Size(60, 20)
        Me.qmbTxficaOasdiGrossMax.TabIndex = 11
        Me.qmbTxficaOasdiGrossMax.Text = "0.00"
        Me.qmbTxficaOasdiGrossMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxficaOasdiGrossMax.UnformattedValue = "0000000000"
        Me.qmbTxficaOasdiGrossMax.WordWrap = False
        '
        'qmbTxficaOasdiRateBo
        '
        Me.qmbTxficaOasdiRateBo.AutoCompleteCustomSource = False
        Me.qmbTxficaOasdiRateBo.AutoCompleteMode = False
        Me.qmbTxficaOasdiRateBo.AutoCompleteSource = False
        Me.qmbTxficaOasdiRateBo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaOasdiRateBo.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaOasdiRateBo.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxficaOasdiRateBo.ChangeBackColorOnFocus = True
        Me.qmbTxficaOasdiRateBo.CharacterCasing = False
        Me.qmbTxficaOasdiRateBo.Editable = True
        Me.qmbTxficaOasdiRateBo.FormattedValue = ".000000"
        Me.qmbTxficaOasdiRateBo.GridReturnUnformatted = False
        Me.qmbTxficaOasdiRateBo.HideSelection = False
        Me.qmbTxficaOasdiRateBo.Lines = False
        Me.qmbTxficaOasdiRateBo.Location = New System.Drawing.Point(212, 75)
        Me.qmbTxficaOasdiRateBo.MaxAmount = 99.999999
        Me.qmbTxficaOasdiRateBo.MaxLength = 9
        Me.qmbTxficaOasdiRateBo.MinAmount = 0
        Me.qmbTxficaOasdiRateBo.MoneyPrecision = 6
        Me.qmbTxficaOasdiRateBo.Name = "qmbTxficaOasdiRateBo"
        Me.qmbTxficaOasdiRateBo.ScrollBars = False
        Me.qmbTxficaOasdiRateBo.Size = New System.Drawing.Size(60, 20)
        Me.qmbTxficaOasdiRateBo.TabIndex = 7
        Me.qmbTxficaOasdiRateBo.Text = ".000000"
        Me.qmbTxficaOasdiRateBo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxficaOasdiRateBo.UnformattedValue = "0000000000"
        Me.qmbTxficaOasdiRateBo.WordWrap = False
        '
        'qmbTxficaOasdiRateEr
        '
        Me.qmbTxficaOasdiRateEr.AutoCompleteCustomSource = False
        Me.qmbTxficaOasdiRateEr.AutoCompleteMode = False
        Me.qmbTxficaOasdiRateEr.AutoCompleteSource = False
        Me.qmbTxficaOasdiRateEr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaOasdiRateEr.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaOasdiRateEr.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxficaOasdiRateEr.ChangeBackColorOnFocus = True
        Me.qmbTxficaOasdiRateEr.CharacterCasing = False
        Me.qmbTxficaOasdiRateEr.DisplayZeroWhenEmpty = True
        Me.qmbTxficaOasdiRateEr.Editable = True
        Me.qmbTxficaOasdiRateEr.FormattedValue = ".00"
        Me.qmbTxficaOasdiRateEr.GridReturnUnformatted = False
        Me.qmbTxficaOasdiRateEr.HideSelection = False
        Me.qmbTxficaOasdiRateEr.Lines = False
        Me.qmbTxficaOasdiRateEr.Location = New System.Drawing.Point(212, 49)
        Me.qmbTxficaOasdiRateEr.MaxAmount = 99.99
        Me.qmbTxficaOasdiRateEr.MaxLength = 5
        Me.qmbTxficaOasdiRateEr.MinAmount = 0
        Me.qmbTxficaOasdiRateEr.Name = "qmbTxficaOasdiRateEr"
        Me.qmbTxficaOasdiRateEr.ScrollBars = False
        Me.qmbTxficaOasdiRateEr.Size = New System.Drawing.Size(35, 20)
        Me.qmbTxficaOasdiRateEr.TabIndex = 4
        Me.qmbTxficaOasdiRateEr.Text = ".00"
        Me.qmbTxficaOasdiRateEr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxficaOasdiRateEr.UnformattedValue = "0000000000"
        Me.qmbTxficaOasdiRateEr.WordWrap = False
        '
        'qmbTxficaOasdiRateEe
        '
        Me.qmbTxficaOasdiRateEe.AutoCompleteCustomSource = False
        Me.qmbTxficaOasdiRateEe.AutoCompleteMode = False
        Me.qmbTxficaOasdiRateEe.AutoCompleteSource = False
        Me.qmbTxficaOasdiRateEe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaOasdiRateEe.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaOasdiRateEe.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxficaOasdiRateEe.ChangeBackColorOnFocus = True
        Me.qmbTxficaOasdiRateEe.CharacterCasing = False
        Me.qmbTxficaOasdiRateEe.DisplayZeroWhenEmpty = True
        Me.qmbTxficaOasdiRateEe.Editable = True
        Me.qmbTxficaOasdiRateEe.FormattedValue = ".00"
        Me.qmbTxficaOasdiRateEe.GridReturnUnformatted = False
        Me.qmbTxficaOasdiRateEe.HideSelection = False
        Me.qmbTxficaOasdiRateEe.Lines = False
        Me.qmbTxficaOasdiRateEe.Location = New System.Drawing.Point(212, 23)
        Me.qmbTxficaOasdiRateEe.MaxAmount = 99.99
        Me.qmbTxficaOasdiRateEe.MaxLength = 5
        Me.qmbTxficaOasdiRateEe.MinAmount = 0
        Me.qmbTxficaOasdiRateEe.Name = "qmbTxficaOasdiRateEe"
        Me.qmbTxficaOasdiRateEe.ScrollBars = False
        Me.qmbTxficaOasdiRateEe.Size = New System.Drawing.Size(35, 20)
        Me.qmbTxficaOasdiRateEe.TabIndex = 1
        Me.qmbTxficaOasdiRateEe.Text = ".00"
        Me.qmbTxficaOasdiRateEe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxficaOasdiRateEe.UnformattedValue = "0000000000"
        Me.qmbTxficaOasdiRateEe.WordWrap = False
        '
        'qlTxficaOasdiGrossMax
        '
        Me.qlTxficaOasdiGrossMax.BorderColor = System.Drawing.Color.Blue
        Me.qlTxficaOasdiGrossMax.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxficaOasdiGrossMax.BorderWidth = 1.3!
        Me.qlTxficaOasdiGrossMax.Location = New System.Drawing.Point(4, 104)
        Me.qlTxficaOasdiGrossMax.Name = "qlTxficaOasdiGrossMax"
        Me.qlTxficaOasdiGrossMax.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxficaOasdiGrossMax.Size = New System.Drawing.Size(205, 13)
        Me.qlTxficaOasdiGrossMax.TabIndex = 10
        Me.qlTxficaOasdiGrossMax.Text = "Maximum wages subject to OASDI:"
        Me.qlTxficaOasdiGrossMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxficaOasdiGrossMax.WillDrawBorder = True
        '
        'qlTxficaOasdiRateBo
        '
        Me.qlTxficaOasdiRateBo.BorderColor = System.Drawing.Color.Blue
        Me.qlTxficaOasdiRateBo.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxficaOasdiRateBo.BorderWidth = 1.3!
        Me.qlTxficaOasdiRateBo.Location = New System.Drawing.Point(4, 78)
        Me.qlTxficaOasdiRateBo.Name = "qlTxficaOasdiRateBo"
        Me.qlTxficaOasdiRateBo.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxficaOasdiRateBo.Size = New System.Drawing.Size(205, 13)
        Me.qlTxficaOasdiRateBo.TabIndex = 6
        Me.qlTxficaOasdiRateBo.Text = "OASDI buyout rate:"
        Me.qlTxficaOasdiRateBo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxficaOasdiRateBo.WillDrawBorder = True
        '
        'qlTxficaOasdiRateEr
        '
        Me.qlTxficaOasdiRateEr.BorderColor = System.Drawing.Color.Blue
        Me.qlTxficaOasdiRateEr.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxficaOasdiRateEr.BorderWidth = 1.3!
        Me.qlTxficaOasdiRateEr.Location = New System.Drawing.Point(4, 52)
        Me.qlTxficaOasdiRateEr.Name = "qlTxficaOasdiRateEr"
        Me.qlTxficaOasdiRateEr.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxficaOasdiRateEr.Size = New System.Drawing.Size(205, 13)
        Me.qlTxficaOasdiRateEr.TabIndex = 3
        Me.qlTxficaOasdiRateEr.Text = "OASDI tax rate employer:"
        Me.qlTxficaOasdiRateEr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxficaOasdiRateEr.WillDrawBorder = True
        '
        'qlTxficaOasdiRateEe
        '
        Me.qlTxficaOasdiRateEe.BorderColor = System.Drawing.Color.Blue
        Me.qlTxficaOasdiRateEe.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxficaOasdiRateEe.BorderWidth = 1.3!
        Me.qlTxficaOasdiRateEe.Location = New System.Drawing.Point(4, 26)
        Me.qlTxficaOasdiRateEe.Name = "qlTxficaOasdiRateEe"
        Me.qlTxficaOasdiRateEe.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxficaOasdiRateEe.Size = New System.Drawing.Size(205, 13)
        Me.qlTxficaOasdiRateEe.TabIndex = 0
        Me.qlTxficaOasdiRateEe.Text = "OASDI tax rate employee:"
        Me.qlTxficaOasdiRateEe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxficaOasdiRateEe.WillDrawBorder = True
        '
        'TeltanorLabel13
        '
        Me.TeltanorLabel13.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel13.BorderWidth = 1.3!
        Me.TeltanorLabel13.Location = New System.Drawing.Point(271, 78)
        Me.TeltanorLabel13.Name = "TeltanorLabel13"
        Me.TeltanorLabel13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel13.TabIndex = 8
        Me.TeltanorLabel13.Text = "%"
        Me.TeltanorLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel13.WillDrawBorder = True
        '
        'TeltanorLabel16
        '
        Me.TeltanorLabel16.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel16.BorderWidth = 1.3!
        Me.TeltanorLabel16.Location = New System.Drawing.Point(246, 52)
        Me.TeltanorLabel16.Name = "TeltanorLabel16"
        Me.TeltanorLabel16.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel16.TabIndex = 5
        Me.TeltanorLabel16.Text = "%"
        Me.TeltanorLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel16.WillDrawBorder = True
        '
        'TeltanorLabel15
        '
        Me.TeltanorLabel15.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel15.BorderWidth = 1.3!
        Me.TeltanorLabel15.Location = New System.Drawing.Point(246, 26)
        Me.TeltanorLabel15.Name = "TeltanorLabel15"
        Me.TeltanorLabel15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel15.TabIndex = 2
        Me.TeltanorLabel15.Text = "%"
        Me.TeltanorLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel15.WillDrawBorder = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel2)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel12)
        Me.GroupBox2.Controls.Add(Me.qmbTxficaPlusMediRateBO)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel19)
        Me.GroupBox2.Controls.Add(Me.qmbTxficaPlusMediRateER)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel11)
        Me.GroupBox2.Controls.Add(Me.qmbTxficaPlusMediRateEE)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel10)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel9)
        Me.GroupBox2.Controls.Add(Me.qmbTxficaPlusMediBase)
        Me.GroupBox2.Controls.Add(Me.qlTxficaPlusMediRateBo)
        Me.GroupBox2.Controls.Add(Me.qlTxficaPlusMediRateEr)
        Me.GroupBox2.Controls.Add(Me.qlTxficaPlusMediRateEe)
        Me.GroupBox2.Controls.Add(Me.qlTxficaPlusMediBase)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel8)
        Me.GroupBox2.Controls.Add(Me.qmbTxficaMediGrossMax)
        Me.GroupBox2.Controls.Add(Me.qmbTxficaMediRateBo)
        Me.GroupBox2.Controls.Add(Me.qmbTxficaMediRateEr)
        Me.GroupBox2.Controls.Add(Me.qmbTxficaMediRateEe)
        Me.GroupBox2.Controls.Add(Me.qlTxficaMediGrossMax)
        Me.GroupBox2.Controls.Add(Me.qlTxficaMediRateBo)
        Me.GroupBox2.Controls.Add(Me.qlTxficaMediRateEr)
        Me.GroupBox2.Controls.Add(Me.qlTxficaMediRateEe)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel14)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel18)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel17)
        Me.GroupBox2.Location = New System.Drawing.Point(29, 410)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(531, 252)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "MEDICARE Rates and Limits"
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(287, 180)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(114, 13)
        Me.TeltanorLabel2.TabIndex = 21
        Me.TeltanorLabel2.Text = "(Not used. Set to 0.00)"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'TeltanorLabel12
        '
        Me.TeltanorLabel12.AutoSize = True
        Me.TeltanorLabel12.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel12.BorderWidth = 1.3!
        Me.TeltanorLabel12.Location = New System.Drawing.Point(287, 209)
        Me.TeltanorLabel12.Name = "TeltanorLabel12"
        Me.TeltanorLabel12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.Size = New System.Drawing.Size(52, 13)
        Me.TeltanorLabel12.TabIndex = 25
        Me.TeltanorLabel12.Text = "(Optional)"
        Me.TeltanorLabel12.WillDrawBorder = True
        '
        'qmbTxficaPlusMediRateBO
        '
        Me.qmbTxficaPlusMediRateBO.AutoCompleteCustomSource = False
        Me.qmbTxficaPlusMediRateBO.AutoCompleteMode = False
        Me.qmbTxficaPlusMediRateBO.AutoCompleteSource = False
        Me.qmbTxficaPlusMediRateBO.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaPlusMediRateBO.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaPlusMediRateBO.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxficaPlusMediRateBO.ChangeBackColorOnFocus = True
        Me.qmbTxficaPlusMediRateBO.CharacterCasing = False
        Me.qmbTxficaPlusMediRateBO.Editable = True
        Me.qmbTxficaPlusMediRateBO.FormattedValue = ".000000"
        Me.qmbTxficaPlusMediRateBO.GridReturnUnformatted = False
        Me.qmbTxficaPlusMediRateBO.HideSelection = False
        Me.qmbTxficaPlusMediRateBO.Lines = False
        Me.qmbTxficaPlusMediRateBO.Location = New System.Drawing.Point(212, 206)
        Me.qmbTxficaPlusMediRateBO.MaxAmount = 99.999999
        Me.qmbTxficaPlusMediRateBO.MaxLength = 9
        Me.qmbTxficaPlusMediRateBO.MinAmount = 0
        Me.qmbTxficaPlusMediRateBO.MoneyPrecision = 6
        Me.qmbTxficaPlusMediRateBO.Name = "qmbTxficaPlusMediRateBO"
        Me.qmbTxficaPlusMediRateBO.ScrollBars = False
        Me.qmbTxficaPlusMediRateBO.Size = New System.Drawing.Size(60, 20)
        Me.qmbTxficaPlusMediRateBO.TabIndex = 23
        Me.qmbTxficaPlusMediRateBO.Text = ".000000"
        Me.qmbTxficaPlusMediRateBO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxficaPlusMediRateBO.UnformattedValue = "0000000000"
        Me.qmbTxficaPlusMediRateBO.WordWrap = False
        '
        'TeltanorLabel19
        '
        Me.TeltanorLabel19.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel19.BorderWidth = 1.3!
        Me.TeltanorLabel19.Location = New System.Drawing.Point(271, 209)
        Me.TeltanorLabel19.Name = "TeltanorLabel19"
        Me.TeltanorLabel19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel19.TabIndex = 24
        Me.TeltanorLabel19.Text = "%"
        Me.TeltanorLabel19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel19.WillDrawBorder = True
        '
        'qmbTxficaPlusMediRateER
        '
        Me.qmbTxficaPlusMediRateER.AutoCompleteCustomSource = False
        Me.qmbTxficaPlusMediRateER.AutoCompleteMode = False
        Me.qmbTxficaPlusMediRateER.AutoCompleteSource = False
        Me.qmbTxficaPlusMediRateER.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaPlusMediRateER.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaPlusMediRateER.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxficaPlusMediRateER.ChangeBackColorOnFocus = True
        Me.qmbTxficaPlusMediRateER.CharacterCasing = False
        Me.qmbTxficaPlusMediRateER.DisplayZeroWhenEmpty = True
        Me.qmbTxficaPlusMediRateER.Editable = True
        Me.qmbTxficaPlusMediRateER.FormattedValue = ".00"
        Me.qmbTxficaPlusMediRateER.GridReturnUnformatted = False
        Me.qmbTxficaPlusMediRateER.HideSelection = False
        Me.qmbTxficaPlusMediRateER.Lines = False
        Me.qmbTxficaPlusMediRateER.Location = New System.Drawing.Point(212, 180)
        Me.qmbTxficaPlusMediRateER.MaxAmount = 99.99
        Me.qmbTxficaPlusMediRateER.MaxLength = 5
        Me.qmbTxficaPlusMediRateER.MinAmount = 0
        Me.qmbTxficaPlusMediRateER.Name = "qmbTxficaPlusMediRateER"
        Me.qmbTxficaPlusMediRateER.ScrollBars = False
        Me.qmbTxficaPlusMediRateER.Size = New System.Drawing.Size(35, 20)
        Me.qmbTxficaPlusMediRateER.TabIndex = 19
        Me.qmbTxficaPlusMediRateER.Text = ".00"
        Me.qmbTxficaPlusMediRateER.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxficaPlusMediRateER.UnformattedValue = "0000000000"
        Me.qmbTxficaPlusMediRateER.WordWrap = False
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(246, 183)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel11.TabIndex = 20
        Me.TeltanorLabel11.Text = "%"
        Me.TeltanorLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'qmbTxficaPlusMediRateEE
        '
        Me.qmbTxficaPlusMediRateEE.AutoCompleteCustomSource = False
        Me.qmbTxficaPlusMediRateEE.AutoCompleteMode = False
        Me.qmbTxficaPlusMediRateEE.AutoCompleteSource = False
        Me.qmbTxficaPlusMediRateEE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaPlusMediRateEE.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaPlusMediRateEE.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxficaPlusMediRateEE.ChangeBackColorOnFocus = True
        Me.qmbTxficaPlusMediRateEE.CharacterCasing = False
        Me.qmbTxficaPlusMediRateEE.DisplayZeroWhenEmpty = True
        Me.qmbTxficaPlusMediRateEE.Editable = True
        Me.qmbTxficaPlusMediRateEE.FormattedValue = ".00"
        Me.qmbTxficaPlusMediRateEE.GridReturnUnformatted = False
        Me.qmbTxficaPlusMediRateEE.HideSelection = False
        Me.qmbTxficaPlusMediRateEE.Lines = False
        Me.qmbTxficaPlusMediRateEE.Location = New System.Drawing.Point(212, 154)
        Me.qmbTxficaPlusMediRateEE.MaxAmount = 99.99
        Me.qmbTxficaPlusMediRateEE.MaxLength = 5
        Me.qmbTxficaPlusMediRateEE.MinAmount = 0
        Me.qmbTxficaPlusMediRateEE.Name = "qmbTxficaPlusMediRateEE"
        Me.qmbTxficaPlusMediRateEE.ScrollBars = False
        Me.qmbTxficaPlusMediRateEE.Size = New System.Drawing.Size(35, 20)
        Me.qmbTxficaPlusMediRateEE.TabIndex = 16
        Me.qmbTxficaPlusMediRateEE.Text = ".00"
        Me.qmbTxficaPlusMediRateEE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxficaPlusMediRateEE.UnformattedValue = "0000000000"
        Me.qmbTxficaPlusMediRateEE.WordWrap = False
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(246, 157)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel10.TabIndex = 17
        Me.TeltanorLabel10.Text = "%"
        Me.TeltanorLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(287, 131)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(245, 13)
        Me.TeltanorLabel9.TabIndex = 14
        Me.TeltanorLabel9.Text = "<wages above this value subject to +MEDICARE>"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'qmbTxficaPlusMediBase
        '
        Me.qmbTxficaPlusMediBase.AutoCompleteCustomSource = False
        Me.qmbTxficaPlusMediBase.AutoCompleteMode = False
        Me.qmbTxficaPlusMediBase.AutoCompleteSource = False
        Me.qmbTxficaPlusMediBase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaPlusMediBase.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaPlusMediBase.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxficaPlusMediBase.ChangeBackColorOnFocus = True
        Me.qmbTxficaPlusMediBase.CharacterCasing = False
        Me.qmbTxficaPlusMediBase.DisplayCommas = True
        Me.qmbTxficaPlusMediBase.DisplayZeroWhenEmpty = True
        Me.qmbTxficaPlusMediBase.Editable = True
        Me.qmbTxficaPlusMediBase.FormattedValue = "0.00"
        Me.qmbTxficaPlusMediBase.GridReturnUnformatted = False
        Me.qmbTxficaPlusMediBase.HideSelection = False
        Me.qmbTxficaPlusMediBase.Lines = False
        Me.qmbTxficaPlusMediBase.Location = New System.Drawing.Point(212, 128)
        Me.qmbTxficaPlusMediBase.MaxLength = 10
        Me.qmbTxficaPlusMediBase.MinAmount = 0
        Me.qmbTxficaPlusMediBase.Name = "qmbTxficaPlusMediBase"
        Me.qmbTxficaPlusMediBase.ScrollBars = False
        Me.qmbTxficaPlusMediBase.Size = New System.Drawing.Size(60, 20)
        Me.qmbTxficaPlusMediBase.TabIndex = 13
        Me.qmbTxficaPlusMediBase.Text = "0.00"
        Me.qmbTxficaPlusMediBase.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxficaPlusMediBase.UnformattedValue = "0000000000"
        Me.qmbTxficaPlusMediBase.WordWrap = False
        '
        'qlTxficaPlusMediRateBo
        '
        Me.qlTxficaPlusMediRateBo.BorderColor = System.Drawing.Color.Blue
        Me.qlTxficaPlusMediRateBo.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxficaPlusMediRateBo.BorderWidth = 1.3!
        Me.qlTxficaPlusMediRateBo.Location = New System.Drawing.Point(4, 209)
        Me.qlTxficaPlusMediRateBo.Name = "qlTxficaPlusMediRateBo"
        Me.qlTxficaPlusMediRateBo.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxficaPlusMediRateBo.Size = New System.Drawing.Size(205, 13)
        Me.qlTxficaPlusMediRateBo.TabIndex = 22
        Me.qlTxficaPlusMediRateBo.Text = "+MEDICARE buyout rate:"
        Me.qlTxficaPlusMediRateBo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxficaPlusMediRateBo.WillDrawBorder = True
        '
        'qlTxficaPlusMediRateEr
        '
        Me.qlTxficaPlusMediRateEr.BorderColor = System.Drawing.Color.Blue
        Me.qlTxficaPlusMediRateEr.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxficaPlusMediRateEr.BorderWidth = 1.3!
        Me.qlTxficaPlusMediRateEr.Location = New System.Drawing.Point(4, 183)
        Me.qlTxficaPlusMediRateEr.Name = "qlTxficaPlusMediRateEr"
        Me.qlTxficaPlusMediRateEr.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxficaPlusMediRateEr.Size = New System.Drawing.Size(205, 13)
        Me.qlTxficaPlusMediRateEr.TabIndex = 18
        Me.qlTxficaPlusMediRateEr.Text = "+MEDICARE tax rate employer:"
        Me.qlTxficaPlusMediRateEr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxficaPlusMediRateEr.WillDrawBorder = True
        '
        'qlTxficaPlusMediRateEe
        '
        Me.qlTxficaPlusMediRateEe.BorderColor = System.Drawing.Color.Blue
        Me.qlTxficaPlusMediRateEe.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxficaPlusMediRateEe.BorderWidth = 1.3!
        Me.qlTxficaPlusMediRateEe.Location = New System.Drawing.Point(4, 157)
        Me.qlTxficaPlusMediRateEe.Name = "qlTxficaPlusMediRateEe"
        Me.qlTxficaPlusMediRateEe.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxficaPlusMediRateEe.Size = New System.Drawing.Size(205, 13)
        Me.qlTxficaPlusMediRateEe.TabIndex = 15
        Me.qlTxficaPlusMediRateEe.Text = "+MEDICARE tax rate employee:"
        Me.qlTxficaPlusMediRateEe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxficaPlusMediRateEe.WillDrawBorder = True
        '
        'qlTxficaPlusMediBase
        '
        Me.qlTxficaPlusMediBase.BorderColor = System.Drawing.Color.Blue
        Me.qlTxficaPlusMediBase.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxficaPlusMediBase.BorderWidth = 1.3!
        Me.qlTxficaPlusMediBase.Location = New System.Drawing.Point(4, 131)
        Me.qlTxficaPlusMediBase.Name = "qlTxficaPlusMediBase"
        Me.qlTxficaPlusMediBase.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxficaPlusMediBase.Size = New System.Drawing.Size(205, 13)
        Me.qlTxficaPlusMediBase.TabIndex = 12
        Me.qlTxficaPlusMediBase.Text = "Base wages for +MEDICARE:"
        Me.qlTxficaPlusMediBase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxficaPlusMediBase.WillDrawBorder = True
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(287, 79)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(52, 13)
        Me.TeltanorLabel8.TabIndex = 9
        Me.TeltanorLabel8.Text = "(Optional)"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'qmbTxficaMediGrossMax
        '
        Me.qmbTxficaMediGrossMax.AutoCompleteCustomSource = False
        Me.qmbTxficaMediGrossMax.AutoCompleteMode = False
        Me.qmbTxficaMediGrossMax.AutoCompleteSource = False
        Me.qmbTxficaMediGrossMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaMediGrossMax.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaMediGrossMax.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxficaMediGrossMax.ChangeBackColorOnFocus = True
        Me.qmbTxficaMediGrossMax.CharacterCasing = False
        Me.qmbTxficaMediGrossMax.DisplayCommas = True
        Me.qmbTxficaMediGrossMax.DisplayZeroWhenEmpty = True
        Me.qmbTxficaMediGrossMax.Editable = True
        Me.qmbTxficaMediGrossMax.FormattedValue = "0.00"
        Me.qmbTxficaMediGrossMax.GridReturnUnformatted = False
        Me.qmbTxficaMediGrossMax.HideSelection = False
        Me.qmbTxficaMediGrossMax.Lines = False
        Me.qmbTxficaMediGrossMax.Location = New System.Drawing.Point(212, 102)
        Me.qmbTxficaMediGrossMax.MaxLength = 10
        Me.qmbTxficaMediGrossMax.MinAmount = 0
        Me.qmbTxficaMediGrossMax.Name = "qmbTxficaMediGrossMax"
        Me.qmbTxficaMediGrossMax.ScrollBars = False
        Me.qmbTxficaMediGrossMax.Size = New System.Drawing.Size(60, 20)
        Me.qmbTxficaMediGrossMax.TabIndex = 11
        Me.qmbTxficaMediGrossMax.Text = "0.00"
        Me.qmbTxficaMediGrossMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxficaMediGrossMax.UnformattedValue = "0000000000"
        Me.qmbTxficaMediGrossMax.WordWrap = False
        '
        'qmbTxficaMediRateBo
        '
        Me.qmbTxficaMediRateBo.AutoCompleteCustomSource = False
        Me.qmbTxficaMediRateBo.AutoCompleteMode = False
        Me.qmbTxficaMediRateBo.AutoCompleteSource = False
        Me.qmbTxficaMediRateBo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaMediRateBo.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaMediRateBo.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxficaMediRateBo.ChangeBackColorOnFocus = True
        Me.qmbTxficaMediRateBo.CharacterCasing = False
        Me.qmbTxficaMediRateBo.Editable = True
        Me.qmbTxficaMediRateBo.FormattedValue = ".000000"
        Me.qmbTxficaMediRateBo.GridReturnUnformatted = False
        Me.qmbTxficaMediRateBo.HideSelection = False
        Me.qmbTxficaMediRateBo.Lines = False
        Me.qmbTxficaMediRateBo.Location = New System.Drawing.Point(212, 76)
        Me.qmbTxficaMediRateBo.MaxAmount = 99.999999
        Me.qmbTxficaMediRateBo.MaxLength = 9
        Me.qmbTxficaMediRateBo.MinAmount = 0
        Me.qmbTxficaMediRateBo.MoneyPrecision = 6
        Me.qmbTxficaMediRateBo.Name = "qmbTxficaMediRateBo"
        Me.qmbTxficaMediRateBo.ScrollBars = False
        Me.qmbTxficaMediRateBo.Size = New System.Drawing.Size(60, 20)
        Me.qmbTxficaMediRateBo.TabIndex = 7
        Me.qmbTxficaMediRateBo.Text = ".000000"
        Me.qmbTxficaMediRateBo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxficaMediRateBo.UnformattedValue = "0000000000"
        Me.qmbTxficaMediRateBo.WordWrap = False
        '
        'qmbTxficaMediRateEr
        '
        Me.qmbTxficaMediRateEr.AutoCompleteCustomSource = False
        Me.qmbTxficaMediRateEr.AutoCompleteMode = False
        Me.qmbTxficaMediRateEr.AutoCompleteSource = False
        Me.qmbTxficaMediRateEr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaMediRateEr.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaMediRateEr.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxficaMediRateEr.ChangeBackColorOnFocus = True
        Me.qmbTxficaMediRateEr.CharacterCasing = False
        Me.qmbTxficaMediRateEr.DisplayZeroWhenEmpty = True
        Me.qmbTxficaMediRateEr.Editable = True
        Me.qmbTxficaMediRateEr.FormattedValue = ".00"
        Me.qmbTxficaMediRateEr.GridReturnUnformatted = False
        Me.qmbTxficaMediRateEr.HideSelection = False
        Me.qmbTxficaMediRateEr.Lines = False
        Me.qmbTxficaMediRateEr.Location = New System.Drawing.Point(212, 50)
        Me.qmbTxficaMediRateEr.MaxAmount = 99.99
        Me.qmbTxficaMediRateEr.MaxLength = 5
        Me.qmbTxficaMediRateEr.MinAmount = 0
        Me.qmbTxficaMediRateEr.Name = "qmbTxficaMediRateEr"
        Me.qmbTxficaMediRateEr.ScrollBars = False
        Me.qmbTxficaMediRateEr.Size = New System.Drawing.Size(35, 20)
        Me.qmbTxficaMediRateEr.TabIndex = 4
        Me.qmbTxficaMediRateEr.Text = ".00"
        Me.qmbTxficaMediRateEr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxficaMediRateEr.UnformattedValue = "0000000000"
        Me.qmbTxficaMediRateEr.WordWrap = False
        '
        'qmbTxficaMediRateEe
        '
        Me.qmbTxficaMediRateEe.AutoCompleteCustomSource = False
        Me.qmbTxficaMediRateEe.AutoCompleteMode = False
        Me.qmbTxficaMediRateEe.AutoCompleteSource = False
        Me.qmbTxficaMediRateEe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaMediRateEe.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxficaMediRateEe.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxficaMediRateEe.ChangeBackColorOnFocus = True
        Me.qmbTxficaMediRateEe.CharacterCasing = False
        Me.qmbTxficaMediRateEe.DisplayZeroWhenEmpty = True
        Me.qmbTxficaMediRateEe.Editable = True
        Me.qmbTxficaMediRateEe.FormattedValue = ".00"
        Me.qmbTxficaMediRateEe.GridReturnUnformatted = False
        Me.qmbTxficaMediRateEe.HideSelection = False
        Me.qmbTxficaMediRateEe.Lines = False
        Me.qmbTxficaMediRateEe.Location = New System.Drawing.Point(212, 24)
        Me.qmbTxficaMediRateEe.MaxAmount = 99.99
        Me.qmbTxficaMediRateEe.MaxLength = 5
        Me.qmbTxficaMediRateEe.MinAmount = 0
        Me.qmbTxficaMediRateEe.Name = "qmbTxficaMediRateEe"
        Me.qmbTxficaMediRateEe.ScrollBars = False
        Me.qmbTxficaMediRateEe.Size = New System.Drawing.Size(35, 20)
        Me.qmbTxficaMediRateEe.TabIndex = 1
        Me.qmbTxficaMediRateEe.Text = ".00"
        Me.qmbTxficaMediRateEe.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxficaMediRateEe.UnformattedValue = "0000000000"
        Me.qmbTxficaMediRateEe.WordWrap = False
        '
        'qlTxficaMediGrossMax
        '
        Me.qlTxficaMediGrossMax.BorderColor = System.Drawing.Color.Blue
        Me.qlTxficaMediGrossMax.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxficaMediGrossMax.BorderWidth = 1.3!
        Me.qlTxficaMediGrossMax.Location = New System.Drawing.Point(4, 105)
        Me.qlTxficaMediGrossMax.Name = "qlTxficaMediGrossMax"
        Me.qlTxficaMediGrossMax.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxficaMediGrossMax.Size = New System.Drawing.Size(205, 13)
        Me.qlTxficaMediGrossMax.TabIndex = 10
        Me.qlTxficaMediGrossMax.Text = "Maximum wages subject to MEDICARE:"
        Me.qlTxficaMediGrossMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxficaMediGrossMax.WillDrawBorder = True
        '
        'qlTxficaMediRateBo
        '
        Me.qlTxficaMediRateBo.BorderColor = System.Drawing.Color.Blue
        Me.qlTxficaMediRateBo.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxficaMediRateBo.BorderWidth = 1.3!
        Me.qlTxficaMediRateBo.Location = New System.Drawing.Point(4, 79)
        Me.qlTxficaMediRateBo.Name = "qlTxficaMediRateBo"
        Me.qlTxficaMediRateBo.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxficaMediRateBo.Size = New System.Drawing.Size(205, 13)
        Me.qlTxficaMediRateBo.TabIndex = 6
        Me.qlTxficaMediRateBo.Text = "MEDICARE buyout rate:"
        Me.qlTxficaMediRateBo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxficaMediRateBo.WillDrawBorder = True
        '
        'qlTxficaMediRateEr
        '
        Me.qlTxficaMediRateEr.BorderColor = System.Drawing.Color.Blue
        Me.qlTxficaMediRateEr.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxficaMediRateEr.BorderWidth = 1.3!
        Me.qlTxficaMediRateEr.Location = New System.Drawing.Point(4, 53)
        Me.qlTxficaMediRateEr.Name = "qlTxficaMediRateEr"
        Me.qlTxficaMediRateEr.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxficaMediRateEr.Size = New System.Drawing.Size(205, 13)
        Me.qlTxficaMediRateEr.TabIndex = 3
        Me.qlTxficaMediRateEr.Text = "MEDICARE tax rate employer:"
        Me.qlTxficaMediRateEr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxficaMediRateEr.WillDrawBorder = True
        '
        'qlTxficaMediRateEe
        '
        Me.qlTxficaMediRateEe.BorderColor = System.Drawing.Color.Blue
        Me.qlTxficaMediRateEe.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxficaMediRateEe.BorderWidth = 1.3!
        Me.qlTxficaMediRateEe.Location = New System.Drawing.Point(4, 27)
        Me.qlTxficaMediRateEe.Name = "qlTxficaMediRateEe"
        Me.qlTxficaMediRateEe.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxficaMediRateEe.Size = New System.Drawing.Size(205, 13)
        Me.qlTxficaMediRateEe.TabIndex = 0
        Me.qlTxficaMediRateEe.Text = "MEDICARE tax rate employee:"
        Me.qlTxficaMediRateEe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxficaMediRateEe.WillDrawBorder = True
        '
        'TeltanorLabel14
        '
        Me.TeltanorLabel14.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel14.BorderWidth = 1.3!
        Me.TeltanorLabel14.Location = New System.Drawing.Point(271, 79)
        Me.TeltanorLabel14.Name = "TeltanorLabel14"
        Me.TeltanorLabel14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel14.TabIndex = 8
        Me.TeltanorLabel14.Text = "%"
        Me.TeltanorLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel14.WillDrawBorder = True
        '
        'TeltanorLabel18
        '
        Me.TeltanorLabel18.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel18.BorderWidth = 1.3!
        Me.TeltanorLabel18.Location = New System.Drawing.Point(246, 53)
        Me.TeltanorLabel18.Name = "TeltanorLabel18"
        Me.TeltanorLabel18.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel18.TabIndex = 5
        Me.TeltanorLabel18.Text = "%"
        Me.TeltanorLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel18.WillDrawBorder = True
        '
        'TeltanorLabel17
        '
        Me.TeltanorLabel17.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel17.BorderWidth = 1.3!
        Me.TeltanorLabel17.Location = New System.Drawing.Point(246, 27)
        Me.TeltanorLabel17.Name = "TeltanorLabel17"
        Me.TeltanorLabel17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel17.TabIndex = 2
        Me.TeltanorLabel17.Text = "%"
        Me.TeltanorLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel17.WillDrawBorder = True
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
        Me.inpMain.TabIndex = 10
        Me.inpMain.Visible = False
        '
        'ccInstaPrintLines
        '
        Me.ccInstaPrintLines.Location = New System.Drawing.Point(414, 54)
        Me.ccInstaPrintLines.Name = "ccInstaPrintLines"
        Me.ccInstaPrintLines.RowCount = 0
        Me.ccInstaPrintLines.Size = New System.Drawing.Size(70, 32)
        Me.ccInstaPrintLines.TabIndex = 11
        Me.ccInstaPrintLines.Visible = False
        '
        'qlTxficaEffDate
        '
        Me.qlTxficaEffDate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxficaEffDate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxficaEffDate.BorderWidth = 1.3!
        Me.qlTxficaEffDate.Location = New System.Drawing.Point(31, 196)
        Me.qlTxficaEffDate.Name = "qlTxficaEffDate"
        Me.qlTxficaEffDate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxficaEffDate.Size = New System.Drawing.Size(75, 17)
        Me.qlTxficaEffDate.TabIndex = 5
        Me.qlTxficaEffDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.qlTxficaEffDate.WillDrawBorder = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.qdpTxficaEffDate)
        Me.GroupBox3.Location = New System.Drawing.Point(30, 80)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(124, 40)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Hide the Date control"
        Me.GroupBox3.Visible = False
        '
        'frmTT03MF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 713)
        Me.Controls.Add(Me.ccInstaPrintLines)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.inpMain)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.qtbTxficaComment)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.qlSiblings)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.qlEffDate)
        Me.Controls.Add(Me.qlTxficaEffDate)
        Me.Controls.Add(Me.qddSiblings)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(680, 840)
        Me.MinimumSize = New System.Drawing.Size(600, 648)
        Me.Name = "frmTT03MF"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "frmTT03MF"
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
