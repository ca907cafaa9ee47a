<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTT02MF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTT02MF))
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
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbComment = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbA1 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbA2 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbA3 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbA4 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbA5 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbA6 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbA7 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel12 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbA8 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel13 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbA9 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel14 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbA10 = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qlSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qddSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qdpEffDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.TeltanorLabel15 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.inpMain = New TELTANORSystem.TELTANORInstaPrint()
        Me.TeltanorLabel16 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(785, 28)
        Me.MenuStrip1.TabIndex = 8
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_OverridePW, Me.mnuFile_Exit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(44, 24)
        Me.mnuFile.Text = "&File"
        '
        'mnuFile_OverridePW
        '
        Me.mnuFile_OverridePW.Enabled = False
        Me.mnuFile_OverridePW.Name = "mnuFile_OverridePW"
        Me.mnuFile_OverridePW.Size = New System.Drawing.Size(234, 24)
        Me.mnuFile_OverridePW.Text = "Set Override Password..."
        Me.mnuFile_OverridePW.Visible = False
        '
        'mnuFile_Exit
        '
        Me.mnuFile_Exit.Name = "mnuFile_Exit"
        Me.mnuFile_Exit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuFile_Exit.Size = New System.Drawing.Size(234, 24)
        Me.mnuFile_Exit.Text = "Exit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_SaveAndReturn, Me.mnuOptions_SaveAndStay, Me.ToolStripSeparator4, Me.mnuOptions_Add, Me.mnuOptions_Delete, Me.mnuOptions_Change, Me.mnuOptions_Inspect, Me.ToolStripSeparator6, Me.mnuOptions_ClearForm, Me.ToolStripSeparator1, Me.mnuOptions_PrintScreen, Me.mnuOptions_Instaprint, Me.ToolStripSeparator2})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(73, 24)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuOptions_SaveAndReturn
        '
        Me.mnuOptions_SaveAndReturn.Name = "mnuOptions_SaveAndReturn"
        Me.mnuOptions_SaveAndReturn.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuOptions_SaveAndReturn.Size = New System.Drawing.Size(354, 24)
        Me.mnuOptions_SaveAndReturn.Text = "Save and Return"
        '
        'mnuOptions_SaveAndStay
        '
        Me.mnuOptions_SaveAndStay.Name = "mnuOptions_SaveAndStay"
        Me.mnuOptions_SaveAndStay.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuOptions_SaveAndStay.Size = New System.Drawing.Size(354, 24)
        Me.mnuOptions_SaveAndStay.Text = "Save All and Stay"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(351, 6)
        '
        'mnuOptions_Add
        '
        Me.mnuOptions_Add.Name = "mnuOptions_Add"
        Me.mnuOptions_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuOptions_Add.Size = New System.Drawing.Size(354, 24)
        Me.mnuOptions_Add.Text = "Add New Arizona State Tax Table"
        '
        'mnuOptions_Delete
        '
        Me.mnuOptions_Delete.Name = "mnuOptions_Delete"
        Me.mnuOptions_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuOptions_Delete.Size = New System.Drawing.Size(354, 24)
        Me.mnuOptions_Delete.Text = "Delete"
        '
        'mnuOptions_Change
        '
        Me.mnuOptions_Change.Name = "mnuOptions_Change"
        Me.mnuOptions_Change.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.mnuOptions_Change.Size = New System.Drawing.Size(354, 24)
        Me.mnuOptions_Change.Text = "Change"
        '
        'mnuOptions_Inspect
        '
        Me.mnuOptions_Inspect.Name = "mnuOptions_Inspect"
        Me.mnuOptions_Inspect.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuOptions_Inspect.Size = New System.Drawing.Size(354, 24)
        Me.mnuOptions_Inspect.Text = "Inspect"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(351, 6)
        '
        'mnuOptions_ClearForm
        '
        Me.mnuOptions_ClearForm.Name = "mnuOptions_ClearForm"
        Me.mnuOptions_ClearForm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuOptions_ClearForm.Size = New System.Drawing.Size(354, 24)
        Me.mnuOptions_ClearForm.Text = "Clear Form"
        Me.mnuOptions_ClearForm.ToolTipText = "Clear Form"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(351, 6)
        '
        'mnuOptions_PrintScreen
        '
        Me.mnuOptions_PrintScreen.Name = "mnuOptions_PrintScreen"
        Me.mnuOptions_PrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuOptions_PrintScreen.Size = New System.Drawing.Size(354, 24)
        Me.mnuOptions_PrintScreen.Text = "Print Screen"
        '
        'mnuOptions_Instaprint
        '
        Me.mnuOptions_Instaprint.Name = "mnuOptions_Instaprint"
        Me.mnuOptions_Instaprint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuOptions_Instaprint.Size = New System.Drawing.Size(354, 24)
        Me.mnuOptions_Instaprint.Text = "Instaprint"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(351, 6)
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(53, 24)
        Me.mnuHelp.Text = "&Help"
        Me.mnuHelp.Visible = False
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandReturn, Me.tsbSaveandStay, Me.tsbAdd, Me.tsbDelete, Me.tsbChange, Me.tsbInspect, Me.ToolStripSeparator5, Me.tsbClearForm, Me.ToolStripSeparator3, Me.tsbPrintScreen, Me.tsbInstaprint})
        Me.tsInfo.Location = New System.Drawing.Point(0, 28)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(785, 31)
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
        Me.tsbAdd.Text = "Add New Table (Ctrl-F6)"
        Me.tsbAdd.ToolTipText = "Add New Table (Ctrl-F6)"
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
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(269, 156)
        Me.TeltanorLabel5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(223, 34)
        Me.TeltanorLabel5.TabIndex = 10
        Me.TeltanorLabel5.Text = "Tax Rate Maintenance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Arizona State Income Tax"
        Me.TeltanorLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'qtbComment
        '
        Me.qtbComment.AllowNegativeNumbers = False
        Me.qtbComment.AssociateLabel = Nothing
        Me.qtbComment.AssociateLabelAutoSize = False
        Me.qtbComment.AssociateLabelHighlightOnFocus = False
        Me.qtbComment.AssociateLabelPadding = 0
        Me.qtbComment.AssociateLabelPosition = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition)
        Me.qtbComment.AssociateLabelText = Nothing
        Me.qtbComment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbComment.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbComment.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbComment.ChangeBackColorOnFocus = True
        Me.qtbComment.ContentSpec = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec)
        Me.qtbComment.Editable = True
        Me.qtbComment.EnforceLowerCase = False
        Me.qtbComment.EnforceNormalCase = False
        Me.qtbComment.EnforceUpperCase = False
        Me.qtbComment.HasAssociateLabel = False
        Me.qtbComment.Location = New System.Drawing.Point(151, 258)
        Me.qtbComment.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.qtbComment.MaxLength = 30
        Me.qtbComment.MoneyPrecision = 2
        Me.qtbComment.Name = "qtbComment"
        Me.qtbComment.Size = New System.Drawing.Size(461, 22)
        Me.qtbComment.StripTabsAndNewlinesFromClipboardText = False
        Me.qtbComment.StripTabsFromClipboardText = True
        Me.qtbComment.TabIndex = 12
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(59, 260)
        Me.TeltanorLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(92, 21)
        Me.TeltanorLabel1.TabIndex = 11
        Me.TeltanorLabel1.Text = "Description:"
        Me.TeltanorLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(29, 294)
        Me.TeltanorLabel11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(283, 21)
        Me.TeltanorLabel11.TabIndex = 13
        Me.TeltanorLabel11.Text = "When state exemptions are 1, tax is "
        Me.TeltanorLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'qmbA1
        '
        Me.qmbA1.AutoCompleteCustomSource = False
        Me.qmbA1.AutoCompleteMode = False
        Me.qmbA1.AutoCompleteSource = False
        Me.qmbA1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbA1.ChangeBackColorOnFocus = True
        Me.qmbA1.CharacterCasing = False
        Me.qmbA1.DisplayCommas = True
        Me.qmbA1.DisplayZeroWhenEmpty = True
        Me.qmbA1.Editable = True
        Me.qmbA1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbA1.FormattedValue = "0.00"
        Me.qmbA1.GridReturnUnformatted = False
        Me.qmbA1.HideSelection = False
        Me.qmbA1.Lines = False
        Me.qmbA1.Location = New System.Drawing.Point(315, 290)
        Me.qmbA1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.qmbA1.MaxAmount = 99999.99R
        Me.qmbA1.MaxLength = 9
        Me.qmbA1.MinAmount = 0R
        Me.qmbA1.Name = "qmbA1"
        Me.qmbA1.ScrollBars = False
        Me.qmbA1.Size = New System.Drawing.Size(99, 23)
        Me.qmbA1.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbA1.StripTabsFromClipboardText = True
        Me.qmbA1.TabIndex = 14
        Me.qmbA1.Text = "0.00"
        Me.qmbA1.UnformattedValue = "0000000000"
        Me.qmbA1.WordWrap = False
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(172, 188)
        Me.TeltanorLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(412, 34)
        Me.TeltanorLabel2.TabIndex = 15
        Me.TeltanorLabel2.Text = "Arizona State Tax (Percentage of Gross Taxable Wages)"
        Me.TeltanorLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(277, 326)
        Me.TeltanorLabel4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(35, 21)
        Me.TeltanorLabel4.TabIndex = 17
        Me.TeltanorLabel4.Text = "2:"
        Me.TeltanorLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'qmbA2
        '
        Me.qmbA2.AutoCompleteCustomSource = False
        Me.qmbA2.AutoCompleteMode = False
        Me.qmbA2.AutoCompleteSource = False
        Me.qmbA2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbA2.ChangeBackColorOnFocus = True
        Me.qmbA2.CharacterCasing = False
        Me.qmbA2.DisplayCommas = True
        Me.qmbA2.DisplayZeroWhenEmpty = True
        Me.qmbA2.Editable = True
        Me.qmbA2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbA2.FormattedValue = "0.00"
        Me.qmbA2.GridReturnUnformatted = False
        Me.qmbA2.HideSelection = False
        Me.qmbA2.Lines = False
        Me.qmbA2.Location = New System.Drawing.Point(315, 322)
        Me.qmbA2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.qmbA2.MaxAmount = 99999.99R
        Me.qmbA2.MaxLength = 9
        Me.qmbA2.MinAmount = 0R
        Me.qmbA2.Name = "qmbA2"
        Me.qmbA2.ScrollBars = False
        Me.qmbA2.Size = New System.Drawing.Size(99, 23)
        Me.qmbA2.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbA2.StripTabsFromClipboardText = True
        Me.qmbA2.TabIndex = 18
        Me.qmbA2.Text = "0.00"
        Me.qmbA2.UnformattedValue = "0000000000"
        Me.qmbA2.WordWrap = False
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(277, 358)
        Me.TeltanorLabel6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(35, 21)
        Me.TeltanorLabel6.TabIndex = 19
        Me.TeltanorLabel6.Text = "3:"
        Me.TeltanorLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'qmbA3
        '
        Me.qmbA3.AutoCompleteCustomSource = False
        Me.qmbA3.AutoCompleteMode = False
        Me.qmbA3.AutoCompleteSource = False
        Me.qmbA3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbA3.ChangeBackColorOnFocus = True
        Me.qmbA3.CharacterCasing = False
        Me.qmbA3.DisplayCommas = True
        Me.qmbA3.DisplayZeroWhenEmpty = True
        Me.qmbA3.Editable = True
        Me.qmbA3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbA3.FormattedValue = "0.00"
        Me.qmbA3.GridReturnUnformatted = False
        Me.qmbA3.HideSelection = False
        Me.qmbA3.Lines = False
        Me.qmbA3.Location = New System.Drawing.Point(315, 354)
        Me.qmbA3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.qmbA3.MaxAmount = 99999.99R
        Me.qmbA3.MaxLength = 9
        Me.qmbA3.MinAmount = 0R
        Me.qmbA3.Name = "qmbA3"
        Me.qmbA3.ScrollBars = False
        Me.qmbA3.Size = New System.Drawing.Size(99, 23)
        Me.qmbA3.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbA3.StripTabsFromClipboardText = True
        Me.qmbA3.TabIndex = 20
        Me.qmbA3.Text = "0.00"
        Me.qmbA3.UnformattedValue = "0000000000"
        Me.qmbA3.WordWrap = False
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(277, 390)
        Me.TeltanorLabel7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(35, 21)
        Me.TeltanorLabel7.TabIndex = 21
        Me.TeltanorLabel7.Text = "4:"
        Me.TeltanorLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'qmbA4
        '
        Me.qmbA4.AutoCompleteCustomSource = False
        Me.qmbA4.AutoCompleteMode = False
        Me.qmbA4.AutoCompleteSource = False
        Me.qmbA4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA4.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA4.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbA4.ChangeBackColorOnFocus = True
        Me.qmbA4.CharacterCasing = False
        Me.qmbA4.DisplayCommas = True
        Me.qmbA4.DisplayZeroWhenEmpty = True
        Me.qmbA4.Editable = True
        Me.qmbA4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbA4.FormattedValue = "0.00"
        Me.qmbA4.GridReturnUnformatted = False
        Me.qmbA4.HideSelection = False
        Me.qmbA4.Lines = False
        Me.qmbA4.Location = New System.Drawing.Point(315, 386)
        Me.qmbA4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.qmbA4.MaxAmount = 99999.99R
        Me.qmbA4.MaxLength = 9
        Me.qmbA4.MinAmount = 0R
        Me.qmbA4.Name = "qmbA4"
        Me.qmbA4.ScrollBars = False
        Me.qmbA4.Size = New System.Drawing.Size(99, 23)
        Me.qmbA4.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbA4.StripTabsFromClipboardText = True
        Me.qmbA4.TabIndex = 22
        Me.qmbA4.Text = "0.00"
        Me.qmbA4.UnformattedValue = "0000000000"
        Me.qmbA4.WordWrap = False
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(277, 422)
        Me.TeltanorLabel8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(35, 21)
        Me.TeltanorLabel8.TabIndex = 23
        Me.TeltanorLabel8.Text = "5:"
        Me.TeltanorLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'qmbA5
        '
        Me.qmbA5.AutoCompleteCustomSource = False
        Me.qmbA5.AutoCompleteMode = False
        Me.qmbA5.AutoCompleteSource = False
        Me.qmbA5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA5.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA5.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbA5.ChangeBackColorOnFocus = True
        Me.qmbA5.CharacterCasing = False
        Me.qmbA5.DisplayCommas = True
        Me.qmbA5.DisplayZeroWhenEmpty = True
        Me.qmbA5.Editable = True
        Me.qmbA5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbA5.FormattedValue = "0.00"
        Me.qmbA5.GridReturnUnformatted = False
        Me.qmbA5.HideSelection = False
        Me.qmbA5.Lines = False
        Me.qmbA5.Location = New System.Drawing.Point(315, 418)
        Me.qmbA5.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.qmbA5.MaxAmount = 99999.99R
        Me.qmbA5.MaxLength = 9
        Me.qmbA5.MinAmount = 0R
        Me.qmbA5.Name = "qmbA5"
        Me.qmbA5.ScrollBars = False
        Me.qmbA5.Size = New System.Drawing.Size(99, 23)
        Me.qmbA5.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbA5.StripTabsFromClipboardText = True
        Me.qmbA5.TabIndex = 24
        Me.qmbA5.Text = "0.00"
        Me.qmbA5.UnformattedValue = "0000000000"
        Me.qmbA5.WordWrap = False
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(277, 450)
        Me.TeltanorLabel9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(35, 21)
        Me.TeltanorLabel9.TabIndex = 25
        Me.TeltanorLabel9.Text = "6:"
        Me.TeltanorLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'qmbA6
        '
        Me.qmbA6.AutoCompleteCustomSource = False
        Me.qmbA6.AutoCompleteMode = False
        Me.qmbA6.AutoCompleteSource = False
        Me.qmbA6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA6.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA6.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbA6.ChangeBackColorOnFocus = True
        Me.qmbA6.CharacterCasing = False
        Me.qmbA6.DisplayCommas = True
        Me.qmbA6.DisplayZeroWhenEmpty = True
        Me.qmbA6.Editable = True
        Me.qmbA6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbA6.FormattedValue = "0.00"
        Me.qmbA6.GridReturnUnformatted = False
        Me.qmbA6.HideSelection = False
        Me.qmbA6.Lines = False
        Me.qmbA6.Location = New System.Drawing.Point(315, 447)
        Me.qmbA6.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.qmbA6.MaxAmount = 99999.99R
        Me.qmbA6.MaxLength = 9
        Me.qmbA6.MinAmount = 0R
        Me.qmbA6.Name = "qmbA6"
        Me.qmbA6.ScrollBars = False
        Me.qmbA6.Size = New System.Drawing.Size(99, 23)
        Me.qmbA6.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbA6.StripTabsFromClipboardText = True
        Me.qmbA6.TabIndex = 26
        Me.qmbA6.Text = "0.00"
        Me.qmbA6.UnformattedValue = "0000000000"
        Me.qmbA6.WordWrap = False
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(277, 482)
        Me.TeltanorLabel10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(35, 21)
        Me.TeltanorLabel10.TabIndex = 27
        Me.TeltanorLabel10.Text = "7:"
        Me.TeltanorLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'qmbA7
        '
        Me.qmbA7.AutoCompleteCustomSource = False
        Me.qmbA7.AutoCompleteMode = False
        Me.qmbA7.AutoCompleteSource = False
        Me.qmbA7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA7.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA7.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbA7.ChangeBackColorOnFocus = True
        Me.qmbA7.CharacterCasing = False
        Me.qmbA7.DisplayCommas = True
        Me.qmbA7.DisplayZeroWhenEmpty = True
        Me.qmbA7.Editable = True
        Me.qmbA7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbA7.FormattedValue = "0.00"
        Me.qmbA7.GridReturnUnformatted = False
        Me.qmbA7.HideSelection = False
        Me.qmbA7.Lines = False
        Me.qmbA7.Location = New System.Drawing.Point(315, 479)
        Me.qmbA7.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.qmbA7.MaxAmount = 99999.99R
        Me.qmbA7.MaxLength = 9
        Me.qmbA7.MinAmount = 0R
        Me.qmbA7.Name = "qmbA7"
        Me.qmbA7.ScrollBars = False
        Me.qmbA7.Size = New System.Drawing.Size(99, 23)
        Me.qmbA7.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbA7.StripTabsFromClipboardText = True
        Me.qmbA7.TabIndex = 28
        Me.qmbA7.Text = "0.00"
        Me.qmbA7.UnformattedValue = "0000000000"
        Me.qmbA7.WordWrap = False
        '
        'TeltanorLabel12
        '
        Me.TeltanorLabel12.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel12.BorderWidth = 1.3!
        Me.TeltanorLabel12.Location = New System.Drawing.Point(277, 514)
        Me.TeltanorLabel12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel12.Name = "TeltanorLabel12"
        Me.TeltanorLabel12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.Size = New System.Drawing.Size(35, 21)
        Me.TeltanorLabel12.TabIndex = 29
        Me.TeltanorLabel12.Text = "8:"
        Me.TeltanorLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel12.WillDrawBorder = True
        '
        'qmbA8
        '
        Me.qmbA8.AutoCompleteCustomSource = False
        Me.qmbA8.AutoCompleteMode = False
        Me.qmbA8.AutoCompleteSource = False
        Me.qmbA8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA8.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA8.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbA8.ChangeBackColorOnFocus = True
        Me.qmbA8.CharacterCasing = False
        Me.qmbA8.DisplayCommas = True
        Me.qmbA8.DisplayZeroWhenEmpty = True
        Me.qmbA8.Editable = True
        Me.qmbA8.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbA8.FormattedValue = "0.00"
        Me.qmbA8.GridReturnUnformatted = False
        Me.qmbA8.HideSelection = False
        Me.qmbA8.Lines = False
        Me.qmbA8.Location = New System.Drawing.Point(315, 511)
        Me.qmbA8.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.qmbA8.MaxAmount = 99999.99R
        Me.qmbA8.MaxLength = 9
        Me.qmbA8.MinAmount = 0R
        Me.qmbA8.Name = "qmbA8"
        Me.qmbA8.ScrollBars = False
        Me.qmbA8.Size = New System.Drawing.Size(99, 23)
        Me.qmbA8.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbA8.StripTabsFromClipboardText = True
        Me.qmbA8.TabIndex = 30
        Me.qmbA8.Text = "0.00"
        Me.qmbA8.UnformattedValue = "0000000000"
        Me.qmbA8.WordWrap = False
        '
        'TeltanorLabel13
        '
        Me.TeltanorLabel13.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel13.BorderWidth = 1.3!
        Me.TeltanorLabel13.Location = New System.Drawing.Point(277, 546)
        Me.TeltanorLabel13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel13.Name = "TeltanorLabel13"
        Me.TeltanorLabel13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel13.Size = New System.Drawing.Size(35, 21)
        Me.TeltanorLabel13.TabIndex = 31
        Me.TeltanorLabel13.Text = "9:"
        Me.TeltanorLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel13.WillDrawBorder = True
        '
        'qmbA9
        '
        Me.qmbA9.AutoCompleteCustomSource = False
        Me.qmbA9.AutoCompleteMode = False
        Me.qmbA9.AutoCompleteSource = False
        Me.qmbA9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA9.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA9.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbA9.ChangeBackColorOnFocus = True
        Me.qmbA9.CharacterCasing = False
        Me.qmbA9.DisplayCommas = True
        Me.qmbA9.DisplayZeroWhenEmpty = True
        Me.qmbA9.Editable = True
        Me.qmbA9.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbA9.FormattedValue = "0.00"
        Me.qmbA9.GridReturnUnformatted = False
        Me.qmbA9.HideSelection = False
        Me.qmbA9.Lines = False
        Me.qmbA9.Location = New System.Drawing.Point(315, 543)
        Me.qmbA9.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.qmbA9.MaxAmount = 99999.99R
        Me.qmbA9.MaxLength = 9
        Me.qmbA9.MinAmount = 0R
        Me.qmbA9.Name = "qmbA9"
        Me.qmbA9.ScrollBars = False
        Me.qmbA9.Size = New System.Drawing.Size(99, 23)
        Me.qmbA9.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbA9.StripTabsFromClipboardText = True
        Me.qmbA9.TabIndex = 32
        Me.qmbA9.Text = "0.00"
        Me.qmbA9.UnformattedValue = "0000000000"
        Me.qmbA9.WordWrap = False
        '
        'TeltanorLabel14
        '
        Me.TeltanorLabel14.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel14.BorderWidth = 1.3!
        Me.TeltanorLabel14.Location = New System.Drawing.Point(265, 576)
        Me.TeltanorLabel14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel14.Name = "TeltanorLabel14"
        Me.TeltanorLabel14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel14.Size = New System.Drawing.Size(47, 21)
        Me.TeltanorLabel14.TabIndex = 33
        Me.TeltanorLabel14.Text = "10:"
        Me.TeltanorLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel14.WillDrawBorder = True
        '
        'qmbA10
        '
        Me.qmbA10.AutoCompleteCustomSource = False
        Me.qmbA10.AutoCompleteMode = False
        Me.qmbA10.AutoCompleteSource = False
        Me.qmbA10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA10.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbA10.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbA10.ChangeBackColorOnFocus = True
        Me.qmbA10.CharacterCasing = False
        Me.qmbA10.DisplayCommas = True
        Me.qmbA10.DisplayZeroWhenEmpty = True
        Me.qmbA10.Editable = True
        Me.qmbA10.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbA10.FormattedValue = "0.00"
        Me.qmbA10.GridReturnUnformatted = False
        Me.qmbA10.HideSelection = False
        Me.qmbA10.Lines = False
        Me.qmbA10.Location = New System.Drawing.Point(315, 575)
        Me.qmbA10.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.qmbA10.MaxAmount = 99999.99R
        Me.qmbA10.MaxLength = 9
        Me.qmbA10.MinAmount = 0R
        Me.qmbA10.Name = "qmbA10"
        Me.qmbA10.ScrollBars = False
        Me.qmbA10.Size = New System.Drawing.Size(99, 23)
        Me.qmbA10.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbA10.StripTabsFromClipboardText = True
        Me.qmbA10.TabIndex = 34
        Me.qmbA10.Text = "0.00"
        Me.qmbA10.UnformattedValue = "0000000000"
        Me.qmbA10.WordWrap = False
        '
        'qlSiblings
        '
        Me.qlSiblings.AutoSize = True
        Me.qlSiblings.BorderColor = System.Drawing.Color.Blue
        Me.qlSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlSiblings.BorderWidth = 1.3!
        Me.qlSiblings.Location = New System.Drawing.Point(101, 130)
        Me.qlSiblings.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.qlSiblings.Name = "qlSiblings"
        Me.qlSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlSiblings.Size = New System.Drawing.Size(78, 17)
        Me.qlSiblings.TabIndex = 35
        Me.qlSiblings.Text = "Tax Tables"
        Me.qlSiblings.WillDrawBorder = True
        '
        'qddSiblings
        '
        Me.qddSiblings.AssociateLabel = Nothing
        Me.qddSiblings.AssociateLabelAutoSize = False
        Me.qddSiblings.AssociateLabelHighlightOnFocus = False
        Me.qddSiblings.AssociateLabelPadding = 0
        Me.qddSiblings.AssociateLabelPosition = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition)
        Me.qddSiblings.AssociateLabelText = Nothing
        Me.qddSiblings.BackColor = System.Drawing.Color.White
        Me.qddSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddSiblings.Editable = True
        Me.qddSiblings.FormattingEnabled = True
        Me.qddSiblings.GrowOnGotFocus = False
        Me.qddSiblings.GrowToFit = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs)
        Me.qddSiblings.HasAssociateLabel = False
        Me.qddSiblings.IsMasterFile = False
        Me.qddSiblings.Location = New System.Drawing.Point(189, 127)
        Me.qddSiblings.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.qddSiblings.MaxLength = 60
        Me.qddSiblings.Name = "qddSiblings"
        Me.qddSiblings.Size = New System.Drawing.Size(488, 24)
        Me.qddSiblings.TabIndex = 36
        '
        'qdpEffDate
        '
        Me.qdpEffDate.AssociateLabel = Nothing
        Me.qdpEffDate.AssociateLabelAutoSize = False
        Me.qdpEffDate.AssociateLabelHighlightOnFocus = False
        Me.qdpEffDate.AssociateLabelPadding = 0
        Me.qdpEffDate.AssociateLabelPosition = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition)
        Me.qdpEffDate.AssociateLabelText = Nothing
        Me.qdpEffDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpEffDate.ChangeBackColorOnFocus = True
        Me.qdpEffDate.CustomFormat = "MM/dd/yyyy"
        Me.qdpEffDate.DateOnError = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs)
        Me.qdpEffDate.DateOnScreen = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.qdpEffDate.DateTimeFormat = CType(1, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat)
        Me.qdpEffDate.Editable = True
        Me.qdpEffDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpEffDate.HasAssociateLabel = False
        Me.qdpEffDate.Location = New System.Drawing.Point(151, 226)
        Me.qdpEffDate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.qdpEffDate.Name = "qdpEffDate"
        Me.qdpEffDate.Size = New System.Drawing.Size(123, 22)
        Me.qdpEffDate.Style = CType(0, TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle)
        Me.qdpEffDate.TabIndex = 37
        Me.qdpEffDate.TabStop = False
        Me.qdpEffDate.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.qdpEffDate.Visible = True
        '
        'TeltanorLabel15
        '
        Me.TeltanorLabel15.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel15.BorderWidth = 1.3!
        Me.TeltanorLabel15.Location = New System.Drawing.Point(35, 230)
        Me.TeltanorLabel15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel15.Name = "TeltanorLabel15"
        Me.TeltanorLabel15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.Size = New System.Drawing.Size(112, 21)
        Me.TeltanorLabel15.TabIndex = 38
        Me.TeltanorLabel15.Text = "Effective Date:"
        Me.TeltanorLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel15.WillDrawBorder = True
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
        Me.inpMain.HTMLText = Nothing
        Me.inpMain.Location = New System.Drawing.Point(735, 134)
        Me.inpMain.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.inpMain.Name = "inpMain"
        Me.inpMain.Size = New System.Drawing.Size(10, 10)
        Me.inpMain.TabIndex = 39
        Me.inpMain.Visible = False
        '
        'TeltanorLabel16
        '
        Me.TeltanorLabel16.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel16.BorderWidth = 1.3!
        Me.TeltanorLabel16.Location = New System.Drawing.Point(423, 294)
        Me.TeltanorLabel16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TeltanorLabel16.Name = "TeltanorLabel16"
        Me.TeltanorLabel16.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel16.Size = New System.Drawing.Size(189, 19)
        Me.TeltanorLabel16.TabIndex = 40
        Me.TeltanorLabel16.Text = "% of Gross Taxable Wages"
        Me.TeltanorLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel16.WillDrawBorder = True
        '
        'frmTT02MF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(785, 628)
        Me.Controls.Add(Me.TeltanorLabel16)
        Me.Controls.Add(Me.inpMain)
        Me.Controls.Add(Me.TeltanorLabel15)
        Me.Controls.Add(Me.qdpEffDate)
        Me.Controls.Add(Me.qlSiblings)
        Me.Controls.Add(Me.qddSiblings)
        Me.Controls.Add(Me.TeltanorLabel14)
        Me.Controls.Add(Me.qmbA10)
        Me.Controls.Add(Me.TeltanorLabel13)
        Me.Controls.Add(Me.qmbA9)
        Me.Controls.Add(Me.TeltanorLabel12)
        Me.Controls.Add(Me.qmbA8)
        Me.Controls.Add(Me.TeltanorLabel10)
        Me.Controls.Add(Me.qmbA7)
        Me.Controls.Add(Me.TeltanorLabel9)
        Me.Controls.Add(Me.qmbA6)
        Me.Controls.Add(Me.TeltanorLabel8)
        Me.Controls.Add(Me.qmbA5)
        Me.Controls.Add(Me.TeltanorLabel7)
        Me.Controls.Add(Me.qmbA4)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.qmbA3)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.qmbA2)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.TeltanorLabel11)
        Me.Controls.Add(Me.qmbA1)
        Me.Controls.Add(Me.qtbComment)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmTT02MF"
        Me.Text = "frmTT02"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_OverridePW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_SaveAndReturn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_SaveAndStay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptions_Add As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_Change As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_Inspect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptions_ClearForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOptions_PrintScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_Instaprint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSaveandReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSaveandStay As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbChange As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbInspect As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbClearForm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrintScreen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbInstaprint As System.Windows.Forms.ToolStripButton
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtbComment As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel11 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbA1 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbA2 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbA3 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbA4 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbA5 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbA6 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel10 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbA7 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel12 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbA8 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel13 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbA9 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel14 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbA10 As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qlSiblings As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qddSiblings As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qdpEffDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorLabel15 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents inpMain As TELTANORSystem.TELTANORInstaPrint
    Friend WithEvents TeltanorLabel16 As TELTANORSystem.GUI.Controls.TELTANORLabel
End Class
