Partial Class frmTT01MF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTT01MF))
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(1119, 31)
        Me.tsInfo.TabIndex = 1
        Me.tsInfo.Text = "ToolStrip1"
        'tsbSaveandReturn
        Me.tsbSaveandReturn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveandReturn.Image = CType(resources.GetObject("tsbSaveandReturn.Image"), System.Drawing.Image)
        Me.tsbSaveandReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveandReturn.Name = "tsbSaveandReturn"
        Me.tsbSaveandReturn.Size = New System.Drawing.Size(28, 28)
        Me.tsbSaveandReturn.Text = "SaveandReturn"
        Me.tsbSaveandReturn.ToolTipText = "Save and Return"
        'tsbSaveandStay
        Me.tsbSaveandStay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveandStay.Image = CType(resources.GetObject("tsbSaveandStay.Image"), System.Drawing.Image)
        Me.tsbSaveandStay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveandStay.Name = "tsbSaveandStay"
        Me.tsbSaveandStay.Size = New System.Drawing.Size(28, 28)
        Me.tsbSaveandStay.Text = "Save All and Stay"
        Me.tsbSaveandStay.ToolTipText = "Save All and Stay"
        'tsbAdd
        Me.tsbAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAdd.Image = CType(resources.GetObject("tsbAdd.Image"), System.Drawing.Image)
        Me.tsbAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAdd.Name = "tsbAdd"
        Me.tsbAdd.Size = New System.Drawing.Size(28, 28)
        Me.tsbAdd.Text = "Add New RC (Ctrl-F6)"
        'tsbDelete
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDelete.Image = CType(resources.GetObject("tsbDelete.Image"), System.Drawing.Image)
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.RightToLeftAutoMirrorImage = True
        Me.tsbDelete.Size = New System.Drawing.Size(28, 28)
        Me.tsbDelete.Text = "Delete"
        'tsbChange
        Me.tsbChange.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbChange.Image = CType(resources.GetObject("tsbChange.Image"), System.Drawing.Image)
        Me.tsbChange.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbChange.Name = "tsbChange"
        Me.tsbChange.Size = New System.Drawing.Size(28, 28)
        Me.tsbChange.Text = "Change"
        Me.tsbChange.ToolTipText = "Change Mode"
        'tsbInspect
        Me.tsbInspect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInspect.Image = CType(resources.GetObject("tsbInspect.Image"), System.Drawing.Image)
        Me.tsbInspect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInspect.Name = "tsbInspect"
        Me.tsbInspect.Size = New System.Drawing.Size(28, 28)
        Me.tsbInspect.Text = "Inspect"
        Me.tsbInspect.ToolTipText = "Inspect Mode"
        'tsbImport
        Me.tsbImport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbImport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbImport.Name = "tsbImport"
        Me.tsbImport.Size = New System.Drawing.Size(23, 28)
        Me.tsbImport.Text = "Delete"
        Me.tsbImport.ToolTipText = "Delete [Ctrl+F8]"
        'tsbExport
        Me.tsbExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExport.Name = "tsbExport"
        Me.tsbExport.Size = New System.Drawing.Size(23, 28)
        Me.tsbExport.Text = "Delete"
        Me.tsbExport.ToolTipText = "Delete [Ctrl+F8]"
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 31)
        'tsbClearForm
        Me.tsbClearForm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClearForm.Image = CType(resources.GetObject("tsbClearForm.Image"), System.Drawing.Image)
        Me.tsbClearForm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearForm.Name = "tsbClearForm"
        Me.tsbClearForm.Size = New System.Drawing.Size(28, 28)
        Me.tsbClearForm.Text = "ToolStripButton1"
        Me.tsbClearForm.ToolTipText = "Clear Form"
        Me.tsbClearForm.Visible = False
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        'tsbPrintScreen
        Me.tsbPrintScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintScreen.Image = CType(resources.GetObject("tsbPrintScreen.Image"), System.Drawing.Image)
        Me.tsbPrintScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintScreen.Name = "tsbPrintScreen"
        Me.tsbPrintScreen.Size = New System.Drawing.Size(28, 28)
        Me.tsbPrintScreen.Text = "Printscreen"
        Me.tsbPrintScreen.ToolTipText = "Print screen"
        'tsbInstaprint
        Me.tsbInstaprint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbInstaprint.Image = CType(resources.GetObject("tsbInstaprint.Image"), System.Drawing.Image)
        Me.tsbInstaprint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbInstaprint.Name = "tsbInstaprint"
        Me.tsbInstaprint.Size = New System.Drawing.Size(28, 28)
        Me.tsbInstaprint.Text = "Instaprint"
        'tsbGridOutput
        Me.tsbGridOutput.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbGridOutput.Image = CType(resources.GetObject("tsbGridOutput.Image"), System.Drawing.Image)
        Me.tsbGridOutput.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbGridOutput.Name = "tsbGridOutput"
        Me.tsbGridOutput.Size = New System.Drawing.Size(28, 28)
        Me.tsbGridOutput.Text = "GridOutput"
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1119, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        'mnuFile
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_OverridePW, Me.mnuFile_Exit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        'mnuFile_OverridePW
        Me.mnuFile_OverridePW.Enabled = False
        Me.mnuFile_OverridePW.Name = "mnuFile_OverridePW"
        Me.mnuFile_OverridePW.Size = New System.Drawing.Size(200, 22)
        Me.mnuFile_OverridePW.Text = "Set Override Password..."
        Me.mnuFile_OverridePW.Visible = False
        'mnuFile_Exit
        Me.mnuFile_Exit.Name = "mnuFile_Exit"
        Me.mnuFile_Exit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuFile_Exit.Size = New System.Drawing.Size(200, 22)
        Me.mnuFile_Exit.Text = "Exit"
        'mnuOptions
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_SaveAndReturn, Me.mnuOptions_SaveAndStay, Me.ToolStripSeparator4, Me.mnuOptions_Add, Me.mnuOptions_Delete, Me.mnuOptions_Change, Me.mnuOptions_Inspect, Me.mnuImport, Me.mnuExport, Me.ToolStripSeparator6, Me.mnuOptions_ClearForm, Me.ToolStripSeparator1, Me.mnuOptions_PrintScreen, Me.mnuOptions_GridOutput, Me.mnuOptions_Instaprint, Me.ToolStripSeparator2})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "&Options"
        'mnuOptions_SaveAndReturn
        Me.mnuOptions_SaveAndReturn.Name = "mnuOptions_SaveAndReturn"
        Me.mnuOptions_SaveAndReturn.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuOptions_SaveAndReturn.Size = New System.Drawing.Size(260, 22)
        Me.mnuOptions_SaveAndReturn.Text = "Save and Return"
        Me.mnuOptions_SaveAndReturn.Visible = False
        'mnuOptions_SaveAndStay
        Me.mnuOptions_SaveAndStay.Name = "mnuOptions_SaveAndStay"
        Me.mnuOptions_SaveAndStay.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuOptions_SaveAndStay.Size = New System.Drawing.Size(260, 22)
        Me.mnuOptions_SaveAndStay.Text = "Save All and Stay"
        Me.mnuOptions_SaveAndStay.Visible = False
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(257, 6)
        'mnuOptions_Add
        Me.mnuOptions_Add.Name = "mnuOptions_Add"
        Me.mnuOptions_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuOptions_Add.Size = New System.Drawing.Size(260, 22)
        Me.mnuOptions_Add.Text = "Add New Federal Tax Table"
        'mnuOptions_Delete
        Me.mnuOptions_Delete.Name = "mnuOptions_Delete"
        Me.mnuOptions_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuOptions_Delete.Size = New System.Drawing.Size(260, 22)
        Me.mnuOptions_Delete.Text = "Delete"
        'mnuOptions_Change
        Me.mnuOptions_Change.Name = "mnuOptions_Change"
        Me.mnuOptions_Change.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.mnuOptions_Change.Size = New System.Drawing.Size(260, 22)
        Me.mnuOptions_Change.Text = "Change"
        'mnuOptions_Inspect
        Me.mnuOptions_Inspect.Name = "mnuOptions_Inspect"
        Me.mnuOptions_Inspect.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuOptions_Inspect.Size = New System.Drawing.Size(260, 22)
        Me.mnuOptions_Inspect.Text = "Inspect"
        'mnuImport
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Size = New System.Drawing.Size(260, 22)
        Me.mnuImport.Text = "Import Federal Tax Table Data"
        'mnuExport
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(260, 22)
        Me.mnuExport.Text = "Export Federal Tax Table Data"
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(257, 6)
        'mnuOptions_ClearForm
        Me.mnuOptions_ClearForm.Name = "mnuOptions_ClearForm"
        Me.mnuOptions_ClearForm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuOptions_ClearForm.Size = New System.Drawing.Size(260, 22)
        Me.mnuOptions_ClearForm.Text = "Clear Form"
        Me.mnuOptions_ClearForm.ToolTipText = "Clear Form"
        Me.mnuOptions_ClearForm.Visible = False
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(257, 6)
        'mnuOptions_PrintScreen
        Me.mnuOptions_PrintScreen.Name = "mnuOptions_PrintScreen"
        Me.mnuOptions_PrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuOptions_PrintScreen.Size = New System.Drawing.Size(260, 22)
        Me.mnuOptions_PrintScreen.Text = "Print Screen"
        'mnuOptions_GridOutput
        Me.mnuOptions_GridOutput.Name = "mnuOptions_GridOutput"
        Me.mnuOptions_GridOutput.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuOptions_GridOutput.Size = New System.Drawing.Size(260, 22)
        Me.mnuOptions_GridOutput.Text = "Grid Output"
        'mnuOptions_Instaprint
        Me.mnuOptions_Instaprint.Name = "mnuOptions_Instaprint"
        Me.mnuOptions_Instaprint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuOptions_Instaprint.Size = New System.Drawing.Size(260, 22)
        Me.mnuOptions_Instaprint.Text = "Instaprint"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(257, 6)
        'mnuHelp
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        Me.mnuHelp.Visible = False
        'qdpTxfit00EffDate
        Me.qdpTxfit00EffDate.AssociateLabel = Nothing
        Me.qdpTxfit00EffDate.AssociateLabelAutoSize = False
        Me.qdpTxfit00EffDate.AssociateLabelHighlightOnFocus = False
        Me.qdpTxfit00EffDate.AssociateLabelPadding = 0
        Me.qdpTxfit00EffDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qdpTxfit00EffDate.AssociateLabelText = Nothing
        Me.qdpTxfit00EffDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpTxfit00EffDate.ChangeBackColorOnFocus = True
        Me.qdpTxfit00EffDate.CustomFormat = "MM/dd/yyyy"
        Me.qdpTxfit00EffDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.None
        Me.qdpTxfit00EffDate.DateOnScreen = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.qdpTxfit00EffDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.Unformatted8CharacterDate
        Me.qdpTxfit00EffDate.Editable = True
        Me.qdpTxfit00EffDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpTxfit00EffDate.HasAssociateLabel = False
        Me.qdpTxfit00EffDate.Location = New System.Drawing.Point(6, 15)
        Me.qdpTxfit00EffDate.Name = "qdpTxfit00EffDate"
        Me.qdpTxfit00EffDate.Size = New System.Drawing.Size(93, 20)
        Me.qdpTxfit00EffDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.UnwantedBorder
        Me.qdpTxfit00EffDate.TabIndex = 3
        Me.qdpTxfit00EffDate.TabStop = False
        Me.qdpTxfit00EffDate.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        'TextBox1
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(507, 117)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(599, 37)
        Me.TextBox1.TabIndex = 6
        Me.TextBox1.Text = "Txfit00Comment = FIT RATES FOR 1994XXYYYYYZZZZZ"
        Me.TextBox1.Visible = False
        'qlSiblings
        Me.qlSiblings.AutoSize = True
        Me.qlSiblings.BorderColor = System.Drawing.Color.Blue
        Me.qlSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlSiblings.BorderWidth = 1.3!
        Me.qlSiblings.Location = New System.Drawing.Point(134, 116)
        Me.qlSiblings.Name = "qlSiblings"
        Me.qlSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlSiblings.Size = New System.Drawing.Size(60, 13)
        Me.qlSiblings.TabIndex = 4
        Me.qlSiblings.Text = "Tax Tables"
        Me.qlSiblings.WillDrawBorder = True
        'qddSiblings
        Me.qddSiblings.AssociateLabel = Nothing
        Me.qddSiblings.AssociateLabelAutoSize = False
        Me.qddSiblings.AssociateLabelHighlightOnFocus = False
        Me.qddSiblings.AssociateLabelPadding = 0
        Me.qddSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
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
        Me.qddSiblings.Location = New System.Drawing.Point(134, 133)
        Me.qddSiblings.MaxLength = 60
        Me.qddSiblings.Name = "qddSiblings"
        Me.qddSiblings.Size = New System.Drawing.Size(367, 21)
        Me.qddSiblings.TabIndex = 5
        'qtbTxfit00Comment
        Me.qtbTxfit00Comment.AllowNegativeNumbers = False
        Me.qtbTxfit00Comment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qtbTxfit00Comment.AssociateLabel = Nothing
        Me.qtbTxfit00Comment.AssociateLabelAutoSize = False
        Me.qtbTxfit00Comment.AssociateLabelHighlightOnFocus = False
        Me.qtbTxfit00Comment.AssociateLabelPadding = 0
        Me.qtbTxfit00Comment.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.qtbTxfit00Comment.AssociateLabelText = Nothing
        Me.qtbTxfit00Comment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxfit00Comment.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxfit00Comment.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbTxfit00Comment.ChangeBackColorOnFocus = True
        Me.qtbTxfit00Comment.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtbTxfit00Comment.Editable = True
        Me.qtbTxfit00Comment.EnforceLowerCase = False
        Me.qtbTxfit00Comment.EnforceNormalCase = False
        Me.qtbTxfit00Comment.EnforceUpperCase = False
        Me.qtbTxfit00Comment.HasAssociateLabel = False
        Me.qtbTxfit00Comment.Location = New System.Drawing.Point(543, 15)
        Me.qtbTxfit00Comment.MaxLength = 30
        Me.qtbTxfit00Comment.MoneyPrecision = 2
        Me.qtbTxfit00Comment.Name = "qtbTxfit00Comment"
        Me.qtbTxfit00Comment.Size = New System.Drawing.Size(347, 20)
        Me.qtbTxfit00Comment.StripTabsAndNewlinesFromClipboardText = False
        Me.qtbTxfit00Comment.StripTabsFromClipboardText = True
        Me.qtbTxfit00Comment.TabIndex = 3
        'TeltanorLabel1
        Me.TeltanorLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(474, 16)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(69, 17)
        Me.TeltanorLabel1.TabIndex = 2
        Me.TeltanorLabel1.Text = "Description"
        Me.TeltanorLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel1.WillDrawBorder = True
        'TabControl1
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPageNRA)
        Me.TabControl1.Controls.Add(Me.TabPageNewEIC)
        Me.TabControl1.Location = New System.Drawing.Point(30, 280)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1069, 442)
        Me.TabControl1.TabIndex = 6
        'TabPage1
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1061, 416)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "EIC"
        Me.TabPage1.UseVisualStyleBackColor = True
        'GroupBox2
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnLine1a)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicBMinPct)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicAMinPct)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel18)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicBMaxPct)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicAMaxPct)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicBMin_Over)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel16)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel30)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel17)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicBMin)
        Me.GroupBox2.Controls.Add(Me.qlTxfit00EicAMax_Over)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel29)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel15)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicBMax)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel10)
        Me.GroupBox2.Controls.Add(Me.qlTxfit00EicBMax_Over)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel13)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicBMaxAmt)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel14)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel27)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel12)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicBMaxAmt_Also)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel11)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel26)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel9)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicBMax_Over)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel8)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel25)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicAMax_Over)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel21)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicAMaxAmt_Also)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel24)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicAMaxAmt)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel22)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicAMax)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel23)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicAMin)
        Me.GroupBox2.Controls.Add(Me.qmbTxfit00EicAMin_Over)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1055, 410)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Percentage Method of Advance EIC Payments (Annual Payroll Period)"
        'btnLine1a
        Me.btnLine1a.Enabled = False
        Me.btnLine1a.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLine1a.Location = New System.Drawing.Point(0, 144)
        Me.btnLine1a.Name = "btnLine1a"
        Me.btnLine1a.Size = New System.Drawing.Size(1052, 2)
        Me.btnLine1a.TabIndex = 19
        Me.btnLine1a.TabStop = False
        Me.btnLine1a.UseVisualStyleBackColor = True
        'qmbTxfit00EicBMinPct
        Me.qmbTxfit00EicBMinPct.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicBMinPct.AutoCompleteMode = False
        Me.qmbTxfit00EicBMinPct.AutoCompleteSource = False
        Me.qmbTxfit00EicBMinPct.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicBMinPct.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicBMinPct.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicBMinPct.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicBMinPct.CharacterCasing = False
        Me.qmbTxfit00EicBMinPct.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicBMinPct.Editable = True
        Me.qmbTxfit00EicBMinPct.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00EicBMinPct.FormattedValue = "56.78"
        Me.qmbTxfit00EicBMinPct.GridReturnUnformatted = False
        Me.qmbTxfit00EicBMinPct.HideSelection = False
        Me.qmbTxfit00EicBMinPct.Lines = False
        Me.qmbTxfit00EicBMinPct.Location = New System.Drawing.Point(170, 195)
        Me.qmbTxfit00EicBMinPct.MaxAmount = 99.99R
        Me.qmbTxfit00EicBMinPct.MaxLength = 5
        Me.qmbTxfit00EicBMinPct.MinAmount = 0.0R
        Me.qmbTxfit00EicBMinPct.Name = "qmbTxfit00EicBMinPct"
        Me.qmbTxfit00EicBMinPct.ScrollBars = False
        Me.qmbTxfit00EicBMinPct.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00EicBMinPct.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicBMinPct.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicBMinPct.TabIndex = 25
        Me.qmbTxfit00EicBMinPct.Text = "56.78"
        Me.qmbTxfit00EicBMinPct.UnformattedValue = "0000005678"
        Me.qmbTxfit00EicBMinPct.WordWrap = False
        'qmbTxfit00EicAMinPct
        Me.qmbTxfit00EicAMinPct.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicAMinPct.AutoCompleteMode = False
        Me.qmbTxfit00EicAMinPct.AutoCompleteSource = False
        Me.qmbTxfit00EicAMinPct.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicAMinPct.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicAMinPct.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicAMinPct.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicAMinPct.CharacterCasing = False
        Me.qmbTxfit00EicAMinPct.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicAMinPct.Editable = True
        Me.qmbTxfit00EicAMinPct.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00EicAMinPct.FormattedValue = "56.78"
        Me.qmbTxfit00EicAMinPct.GridReturnUnformatted = False
        Me.qmbTxfit00EicAMinPct.HideSelection = False
        Me.qmbTxfit00EicAMinPct.Lines = False
        Me.qmbTxfit00EicAMinPct.Location = New System.Drawing.Point(170, 63)
        Me.qmbTxfit00EicAMinPct.MaxAmount = 99.99R
        Me.qmbTxfit00EicAMinPct.MaxLength = 5
        Me.qmbTxfit00EicAMinPct.MinAmount = 0.0R
        Me.qmbTxfit00EicAMinPct.Name = "qmbTxfit00EicAMinPct"
        Me.qmbTxfit00EicAMinPct.ScrollBars = False
        Me.qmbTxfit00EicAMinPct.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00EicAMinPct.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicAMinPct.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicAMinPct.TabIndex = 5
        Me.qmbTxfit00EicAMinPct.Text = "56.78"
        Me.qmbTxfit00EicAMinPct.UnformattedValue = "0000005678"
        Me.qmbTxfit00EicAMinPct.WordWrap = False
        'TeltanorLabel18
        Me.TeltanorLabel18.AutoSize = True
        Me.TeltanorLabel18.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel18.BorderWidth = 1.3!
        Me.TeltanorLabel18.Location = New System.Drawing.Point(9, 158)
        Me.TeltanorLabel18.Name = "TeltanorLabel18"
        Me.TeltanorLabel18.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel18.Size = New System.Drawing.Size(243, 13)
        Me.TeltanorLabel18.TabIndex = 20
        Me.TeltanorLabel18.Text = "(b) MARRIED With Both Spouses Filing Certificate"
        Me.TeltanorLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel18.WillDrawBorder = True
        'qmbTxfit00EicBMaxPct
        Me.qmbTxfit00EicBMaxPct.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicBMaxPct.AutoCompleteMode = False
        Me.qmbTxfit00EicBMaxPct.AutoCompleteSource = False
        Me.qmbTxfit00EicBMaxPct.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicBMaxPct.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicBMaxPct.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicBMaxPct.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicBMaxPct.CharacterCasing = False
        Me.qmbTxfit00EicBMaxPct.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicBMaxPct.Editable = True
        Me.qmbTxfit00EicBMaxPct.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00EicBMaxPct.FormattedValue = "56.78"
        Me.qmbTxfit00EicBMaxPct.GridReturnUnformatted = False
        Me.qmbTxfit00EicBMaxPct.HideSelection = False
        Me.qmbTxfit00EicBMaxPct.Lines = False
        Me.qmbTxfit00EicBMaxPct.Location = New System.Drawing.Point(266, 243)
        Me.qmbTxfit00EicBMaxPct.MaxAmount = 99.99R
        Me.qmbTxfit00EicBMaxPct.MaxLength = 5
        Me.qmbTxfit00EicBMaxPct.MinAmount = 0.0R
        Me.qmbTxfit00EicBMaxPct.Name = "qmbTxfit00EicBMaxPct"
        Me.qmbTxfit00EicBMaxPct.ScrollBars = False
        Me.qmbTxfit00EicBMaxPct.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00EicBMaxPct.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicBMaxPct.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicBMaxPct.TabIndex = 35
        Me.qmbTxfit00EicBMaxPct.Text = "56.78"
        Me.qmbTxfit00EicBMaxPct.UnformattedValue = "0000005678"
        Me.qmbTxfit00EicBMaxPct.WordWrap = False
        'qmbTxfit00EicAMaxPct
        Me.qmbTxfit00EicAMaxPct.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicAMaxPct.AutoCompleteMode = False
        Me.qmbTxfit00EicAMaxPct.AutoCompleteSource = False
        Me.qmbTxfit00EicAMaxPct.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicAMaxPct.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicAMaxPct.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicAMaxPct.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicAMaxPct.CharacterCasing = False
        Me.qmbTxfit00EicAMaxPct.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicAMaxPct.Editable = True
        Me.qmbTxfit00EicAMaxPct.Font = New System.Drawing.Font("Courier New", 8.25!)
        Me.qmbTxfit00EicAMaxPct.FormattedValue = "56.78"
        Me.qmbTxfit00EicAMaxPct.GridReturnUnformatted = False
        Me.qmbTxfit00EicAMaxPct.HideSelection = False
        Me.qmbTxfit00EicAMaxPct.Lines = False
        Me.qmbTxfit00EicAMaxPct.Location = New System.Drawing.Point(266, 111)
        Me.qmbTxfit00EicAMaxPct.MaxAmount = 99.99R
        Me.qmbTxfit00EicAMaxPct.MaxLength = 5
        Me.qmbTxfit00EicAMaxPct.MinAmount = 0.0R
        Me.qmbTxfit00EicAMaxPct.Name = "qmbTxfit00EicAMaxPct"
        Me.qmbTxfit00EicAMaxPct.ScrollBars = False
        Me.qmbTxfit00EicAMaxPct.Size = New System.Drawing.Size(56, 20)
        Me.qmbTxfit00EicAMaxPct.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicAMaxPct.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicAMaxPct.TabIndex = 15
        Me.qmbTxfit00EicAMaxPct.Text = "56.78"
        Me.qmbTxfit00EicAMaxPct.UnformattedValue = "0000005678"
        Me.qmbTxfit00EicAMaxPct.WordWrap = False
        'qmbTxfit00EicBMin_Over
        Me.qmbTxfit00EicBMin_Over.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicBMin_Over.AutoCompleteMode = False
        Me.qmbTxfit00EicBMin_Over.AutoCompleteSource = False
        Me.qmbTxfit00EicBMin_Over.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicBMin_Over.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicBMin_Over.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicBMin_Over.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicBMin_Over.CharacterCasing = False
        Me.qmbTxfit00EicBMin_Over.DisplayCommas = True
        Me.qmbTxfit00EicBMin_Over.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicBMin_Over.Editable = False
        Me.qmbTxfit00EicBMin_Over.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00EicBMin_Over.FormattedValue = "0"
        Me.qmbTxfit00EicBMin_Over.GridReturnUnformatted = False
        Me.qmbTxfit00EicBMin_Over.HideSelection = False
        Me.qmbTxfit00EicBMin_Over.Lines = False
        Me.qmbTxfit00EicBMin_Over.Location = New System.Drawing.Point(12, 219)
        Me.qmbTxfit00EicBMin_Over.MaxAmount = 999999.0R
        Me.qmbTxfit00EicBMin_Over.MaxLength = 7
        Me.qmbTxfit00EicBMin_Over.MinAmount = 0.0R
        Me.qmbTxfit00EicBMin_Over.MoneyPrecision = 0
        Me.qmbTxfit00EicBMin_Over.Name = "qmbTxfit00EicBMin_Over"
        Me.qmbTxfit00EicBMin_Over.ReadOnly = True
        Me.qmbTxfit00EicBMin_Over.ScrollBars = False
        Me.qmbTxfit00EicBMin_Over.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00EicBMin_Over.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicBMin_Over.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicBMin_Over.TabIndex = 28
        Me.qmbTxfit00EicBMin_Over.TabStop = False
        Me.qmbTxfit00EicBMin_Over.Text = "0"
        Me.qmbTxfit00EicBMin_Over.UnformattedValue = "0000000000"
        Me.qmbTxfit00EicBMin_Over.WordWrap = False
        'TeltanorLabel16
        Me.TeltanorLabel16.AutoSize = True
        Me.TeltanorLabel16.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel16.BorderWidth = 1.3!
        Me.TeltanorLabel16.Location = New System.Drawing.Point(242, 112)
        Me.TeltanorLabel16.Name = "TeltanorLabel16"
        Me.TeltanorLabel16.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.Size = New System.Drawing.Size(25, 13)
        Me.TeltanorLabel16.TabIndex = 14
        Me.TeltanorLabel16.Text = "less"
        Me.TeltanorLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel16.WillDrawBorder = True
        'TeltanorLabel30
        Me.TeltanorLabel30.AutoSize = True
        Me.TeltanorLabel30.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel30.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel30.BorderWidth = 1.3!
        Me.TeltanorLabel30.Location = New System.Drawing.Point(242, 244)
        Me.TeltanorLabel30.Name = "TeltanorLabel30"
        Me.TeltanorLabel30.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel30.Size = New System.Drawing.Size(25, 13)
        Me.TeltanorLabel30.TabIndex = 34
        Me.TeltanorLabel30.Text = "less"
        Me.TeltanorLabel30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel30.WillDrawBorder = True
        'TeltanorLabel17
        Me.TeltanorLabel17.AutoSize = True
        Me.TeltanorLabel17.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel17.BorderWidth = 1.3!
        Me.TeltanorLabel17.Location = New System.Drawing.Point(337, 112)
        Me.TeltanorLabel17.Name = "TeltanorLabel17"
        Me.TeltanorLabel17.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.Size = New System.Drawing.Size(109, 13)
        Me.TeltanorLabel17.TabIndex = 17
        Me.TeltanorLabel17.Text = "of wages in excess of"
        Me.TeltanorLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel17.WillDrawBorder = True
        'qmbTxfit00EicBMin
        Me.qmbTxfit00EicBMin.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicBMin.AutoCompleteMode = False
        Me.qmbTxfit00EicBMin.AutoCompleteSource = False
        Me.qmbTxfit00EicBMin.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicBMin.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicBMin.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicBMin.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicBMin.CharacterCasing = False
        Me.qmbTxfit00EicBMin.DisplayCommas = True
        Me.qmbTxfit00EicBMin.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicBMin.Editable = True
        Me.qmbTxfit00EicBMin.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00EicBMin.FormattedValue = "0"
        Me.qmbTxfit00EicBMin.GridReturnUnformatted = False
        Me.qmbTxfit00EicBMin.HideSelection = False
        Me.qmbTxfit00EicBMin.Lines = False
        Me.qmbTxfit00EicBMin.Location = New System.Drawing.Point(88, 195)
        Me.qmbTxfit00EicBMin.MaxAmount = 999999.0R
        Me.qmbTxfit00EicBMin.MaxLength = 7
        Me.qmbTxfit00EicBMin.MinAmount = 0.0R
        Me.qmbTxfit00EicBMin.MoneyPrecision = 0
        Me.qmbTxfit00EicBMin.Name = "qmbTxfit00EicBMin"
        Me.qmbTxfit00EicBMin.ScrollBars = False
        Me.qmbTxfit00EicBMin.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00EicBMin.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicBMin.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicBMin.TabIndex = 24
        Me.qmbTxfit00EicBMin.Text = "0"
        Me.qmbTxfit00EicBMin.UnformattedValue = "0000000000"
        Me.qmbTxfit00EicBMin.WordWrap = False
        'qlTxfit00EicAMax_Over
        Me.qlTxfit00EicAMax_Over.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00EicAMax_Over.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00EicAMax_Over.BorderWidth = 1.3!
        Me.qlTxfit00EicAMax_Over.Location = New System.Drawing.Point(457, 114)
        Me.qlTxfit00EicAMax_Over.Name = "qlTxfit00EicAMax_Over"
        Me.qlTxfit00EicAMax_Over.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00EicAMax_Over.Size = New System.Drawing.Size(60, 13)
        Me.qlTxfit00EicAMax_Over.TabIndex = 18
        Me.qlTxfit00EicAMax_Over.Text = "0"
        Me.qlTxfit00EicAMax_Over.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00EicAMax_Over.WillDrawBorder = True
        'TeltanorLabel29
        Me.TeltanorLabel29.AutoSize = True
        Me.TeltanorLabel29.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel29.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel29.BorderWidth = 1.3!
        Me.TeltanorLabel29.Location = New System.Drawing.Point(337, 244)
        Me.TeltanorLabel29.Name = "TeltanorLabel29"
        Me.TeltanorLabel29.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel29.Size = New System.Drawing.Size(109, 13)
        Me.TeltanorLabel29.TabIndex = 37
        Me.TeltanorLabel29.Text = "of wages in excess of"
        Me.TeltanorLabel29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel29.WillDrawBorder = True
        'TeltanorLabel15
        Me.TeltanorLabel15.AutoSize = True
        Me.TeltanorLabel15.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel15.BorderWidth = 1.3!
        Me.TeltanorLabel15.Location = New System.Drawing.Point(256, 68)
        Me.TeltanorLabel15.Name = "TeltanorLabel15"
        Me.TeltanorLabel15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.Size = New System.Drawing.Size(50, 13)
        Me.TeltanorLabel15.TabIndex = 7
        Me.TeltanorLabel15.Text = "of wages"
        Me.TeltanorLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel15.WillDrawBorder = True
        'qmbTxfit00EicBMax
        Me.qmbTxfit00EicBMax.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicBMax.AutoCompleteMode = False
        Me.qmbTxfit00EicBMax.AutoCompleteSource = False
        Me.qmbTxfit00EicBMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicBMax.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicBMax.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicBMax.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicBMax.CharacterCasing = False
        Me.qmbTxfit00EicBMax.DisplayCommas = True
        Me.qmbTxfit00EicBMax.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicBMax.Editable = True
        Me.qmbTxfit00EicBMax.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00EicBMax.FormattedValue = "0"
        Me.qmbTxfit00EicBMax.GridReturnUnformatted = False
        Me.qmbTxfit00EicBMax.HideSelection = False
        Me.qmbTxfit00EicBMax.Lines = False
        Me.qmbTxfit00EicBMax.Location = New System.Drawing.Point(88, 219)
        Me.qmbTxfit00EicBMax.MaxAmount = 999999.0R
        Me.qmbTxfit00EicBMax.MaxLength = 7
        Me.qmbTxfit00EicBMax.MinAmount = 0.0R
        Me.qmbTxfit00EicBMax.MoneyPrecision = 0
        Me.qmbTxfit00EicBMax.Name = "qmbTxfit00EicBMax"
        Me.qmbTxfit00EicBMax.ScrollBars = False
        Me.qmbTxfit00EicBMax.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00EicBMax.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicBMax.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicBMax.TabIndex = 29
        Me.qmbTxfit00EicBMax.Text = "0"
        Me.qmbTxfit00EicBMax.UnformattedValue = "0000000000"
        Me.qmbTxfit00EicBMax.WordWrap = False
        'TeltanorLabel10
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(88, 46)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(68, 13)
        Me.TeltanorLabel10.TabIndex = 2
        Me.TeltanorLabel10.Text = "But not over-"
        Me.TeltanorLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel10.WillDrawBorder = True
        'qlTxfit00EicBMax_Over
        Me.qlTxfit00EicBMax_Over.BorderColor = System.Drawing.Color.Blue
        Me.qlTxfit00EicBMax_Over.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxfit00EicBMax_Over.BorderWidth = 1.3!
        Me.qlTxfit00EicBMax_Over.Location = New System.Drawing.Point(457, 246)
        Me.qlTxfit00EicBMax_Over.Name = "qlTxfit00EicBMax_Over"
        Me.qlTxfit00EicBMax_Over.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxfit00EicBMax_Over.Size = New System.Drawing.Size(60, 13)
        Me.qlTxfit00EicBMax_Over.TabIndex = 38
        Me.qlTxfit00EicBMax_Over.Text = "0"
        Me.qlTxfit00EicBMax_Over.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxfit00EicBMax_Over.WillDrawBorder = True
        'TeltanorLabel13
        Me.TeltanorLabel13.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel13.BorderWidth = 1.3!
        Me.TeltanorLabel13.Location = New System.Drawing.Point(239, 68)
        Me.TeltanorLabel13.Name = "TeltanorLabel13"
        Me.TeltanorLabel13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.Size = New System.Drawing.Size(11, 13)
        Me.TeltanorLabel13.TabIndex = 6
        Me.TeltanorLabel13.Text = "%"
        Me.TeltanorLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel13.WillDrawBorder = True
        'qmbTxfit00EicBMaxAmt
        Me.qmbTxfit00EicBMaxAmt.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicBMaxAmt.AutoCompleteMode = False
        Me.qmbTxfit00EicBMaxAmt.AutoCompleteSource = False
        Me.qmbTxfit00EicBMaxAmt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicBMaxAmt.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicBMaxAmt.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicBMaxAmt.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicBMaxAmt.CharacterCasing = False
        Me.qmbTxfit00EicBMaxAmt.DisplayCommas = True
        Me.qmbTxfit00EicBMaxAmt.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicBMaxAmt.Editable = True
        Me.qmbTxfit00EicBMaxAmt.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00EicBMaxAmt.FormattedValue = "0"
        Me.qmbTxfit00EicBMaxAmt.GridReturnUnformatted = False
        Me.qmbTxfit00EicBMaxAmt.HideSelection = False
        Me.qmbTxfit00EicBMaxAmt.Lines = False
        Me.qmbTxfit00EicBMaxAmt.Location = New System.Drawing.Point(170, 219)
        Me.qmbTxfit00EicBMaxAmt.MaxAmount = 999999.0R
        Me.qmbTxfit00EicBMaxAmt.MaxLength = 7
        Me.qmbTxfit00EicBMaxAmt.MinAmount = 0.0R
        Me.qmbTxfit00EicBMaxAmt.MoneyPrecision = 0
        Me.qmbTxfit00EicBMaxAmt.Name = "qmbTxfit00EicBMaxAmt"
        Me.qmbTxfit00EicBMaxAmt.ScrollBars = False
        Me.qmbTxfit00EicBMaxAmt.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00EicBMaxAmt.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicBMaxAmt.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicBMaxAmt.TabIndex = 30
        Me.qmbTxfit00EicBMaxAmt.Text = "0"
        Me.qmbTxfit00EicBMaxAmt.UnformattedValue = "0000000000"
        Me.qmbTxfit00EicBMaxAmt.WordWrap = False
        'TeltanorLabel14
        Me.TeltanorLabel14.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel14.BorderWidth = 1.3!
        Me.TeltanorLabel14.Location = New System.Drawing.Point(321, 114)
        Me.TeltanorLabel14.Name = "TeltanorLabel14"
        Me.TeltanorLabel14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.Size = New System.Drawing.Size(14, 13)
        Me.TeltanorLabel14.TabIndex = 16
        Me.TeltanorLabel14.Text = "%"
        Me.TeltanorLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel14.WillDrawBorder = True
        'TeltanorLabel27
        Me.TeltanorLabel27.AutoSize = True
        Me.TeltanorLabel27.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel27.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel27.BorderWidth = 1.3!
        Me.TeltanorLabel27.Location = New System.Drawing.Point(256, 198)
        Me.TeltanorLabel27.Name = "TeltanorLabel27"
        Me.TeltanorLabel27.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel27.Size = New System.Drawing.Size(50, 13)
        Me.TeltanorLabel27.TabIndex = 27
        Me.TeltanorLabel27.Text = "of wages"
        Me.TeltanorLabel27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TeltanorLabel27.WillDrawBorder = True
        'TeltanorLabel12
        Me.TeltanorLabel12.AutoSize = True
        Me.TeltanorLabel12.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel12.BorderWidth = 1.3!
        Me.TeltanorLabel12.Location = New System.Drawing.Point(92, 112)
        Me.TeltanorLabel12.Name = "TeltanorLabel12"
        Me.TeltanorLabel12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.Size = New System.Drawing.Size(16, 13)
        Me.TeltanorLabel12.TabIndex = 12
        Me.TeltanorLabel12.Text = "..."
        Me.TeltanorLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel12.WillDrawBorder = True
        'qmbTxfit00EicBMaxAmt_Also
        Me.qmbTxfit00EicBMaxAmt_Also.AutoCompleteCustomSource = False
        Me.qmbTxfit00EicBMaxAmt_Also.AutoCompleteMode = False
        Me.qmbTxfit00EicBMaxAmt_Also.AutoCompleteSource = False
        Me.qmbTxfit00EicBMaxAmt_Also.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicBMaxAmt_Also.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxfit00EicBMaxAmt_Also.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxfit00EicBMaxAmt_Also.ChangeBackColorOnFocus = True
        Me.qmbTxfit00EicBMaxAmt_Also.CharacterCasing = False
        Me.qmbTxfit00EicBMaxAmt_Also.DisplayCommas = True
        Me.qmbTxfit00EicBMaxAmt_Also.DisplayZeroWhenEmpty = True
        Me.qmbTxfit00EicBMaxAmt_Also.Editable = False
        Me.qmbTxfit00EicBMaxAmt_Also.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbTxfit00EicBMaxAmt_Also.FormattedValue = "0"
        Me.qmbTxfit00EicBMaxAmt_Also.GridReturnUnformatted = False
        Me.qmbTxfit00EicBMaxAmt_Also.HideSelection = False
        Me.qmbTxfit00EicBMaxAmt_Also.Lines = False
        Me.qmbTxfit00EicBMaxAmt_Also.Location = New System.Drawing.Point(170, 243)
        Me.qmbTxfit00EicBMaxAmt_Also.MaxAmount = 999999.0R
        Me.qmbTxfit00EicBMaxAmt_Also.MaxLength = 7
        Me.qmbTxfit00EicBMaxAmt_Also.MinAmount = 0.0R
        Me.qmbTxfit00EicBMaxAmt_Also.MoneyPrecision = 0
        Me.qmbTxfit00EicBMaxAmt_Also.Name = "qmbTxfit00EicBMaxAmt_Also"
        Me.qmbTxfit00EicBMaxAmt_Also.ReadOnly = True
        Me.qmbTxfit00EicBMaxAmt_Also.ScrollBars = False
        Me.qmbTxfit00EicBMaxAmt_Also.Size = New System.Drawing.Size(70, 20)
        Me.qmbTxfit00EicBMaxAmt_Also.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbTxfit00EicBMaxAmt_Also.StripTabsFromClipboardText = True
        Me.qmbTxfit00EicBMaxAmt_Also.TabIndex = 33
        Me.qmbTxfit00EicBMaxAmt_Also.TabStop = False
        Me.qmbTxfit00EicBMaxAmt_Also.Text = "0"
        Me.qmbTxfit00EicBMaxAmt_Also.UnformattedValue = "0000000000"
        Me.qmbTxfit00EicBMaxAmt_Also.WordWrap = False
    End Sub

End Class
