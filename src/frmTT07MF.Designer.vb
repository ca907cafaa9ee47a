<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTT07MF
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
        Me.components = New System.ComponentModel.Container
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
        Me.qlTxsui05GrossMax = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxsui05GrossMax = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.qlTxsui05Rate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qmbTxsui05Rate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.TeltanorLabel17 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.qdpTxsui05EffDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.inpMain = New TELTANORSystem.TELTANORInstaPrint
        Me.qtbTxsui05Comment = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlEffDate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlTxsui05EffDate = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qddSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox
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
        Me.tsbSaveandReturn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveandReturn.Name = "tsbSaveandReturn"
        Me.tsbSaveandReturn.Size = New System.Drawing.Size(28, 28)
        Me.tsbSaveandReturn.Text = "SaveandReturn"
        Me.tsbSaveandReturn.ToolTipText = "Save and Return"
        '
        'tsbSaveandStay
        '
        Me.tsbSaveandStay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSaveandStay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSaveandStay.Name = "tsbSaveandStay"
        Me.tsbSaveandStay.Size = New System.Drawing.Size(28, 28)
        Me.tsbSaveandStay.Text = "Save All and Stay"
        Me.tsbSaveandStay.ToolTipText = "Save All and Stay"
        '
        'tsbAdd
        '
        Me.tsbAdd.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAdd.Name = "tsbAdd"
        Me.tsbAdd.Size = New System.Drawing.Size(28, 28)
        Me.tsbAdd.Text = "Add New RC (Ctrl-F6)"
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.RightToLeftAutoMirrorImage = True
        Me.tsbDelete.Size = New System.Drawing.Size(28, 28)
        Me.tsbDelete.Text = "Delete"
        '
        'tsbChange
        '
        Me.tsbChange.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbChange.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbChange.Name = "tsbChange"
        Me.tsbChange.Size = New System.Drawing.Size(28, 28)
        Me.tsbChange.Text = "Change"
        Me.tsbChange.ToolTipText = "Change Mode"
        '
        'tsbInspect
        '
        Me.tsbInspect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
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
        Me.tsbPrintScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintScreen.Name = "tsbPrintScreen"
        Me.tsbPrintScreen.Size = New System.Drawing.Size(28, 28)
        Me.tsbPrintScreen.Text = "Printscreen"
        Me.tsbPrintScreen.ToolTipText = "Print screen"
        '
        'tsbInstaprint
        '
        Me.tsbInstaprint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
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
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_Exit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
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
        Me.mnuOptions_Add.Text = "Add New SUI Tax Table"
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
        Me.TextBox1.Size = New System.Drawing.Size(178, 37)
        Me.TextBox1.TabIndex = 19
        Me.TextBox1.Text = "Txfit00Comment = FIT RATES FOR 1994XXYYYYYZZZZZ"
        Me.TextBox1.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.qlTxsui05GrossMax)
        Me.GroupBox2.Controls.Add(Me.qmbTxsui05GrossMax)
        Me.GroupBox2.Controls.Add(Me.qlTxsui05Rate)
        Me.GroupBox2.Controls.Add(Me.qmbTxsui05Rate)
        Me.GroupBox2.Controls.Add(Me.TeltanorLabel17)
        Me.GroupBox2.Location = New System.Drawing.Point(30, 245)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(541, 85)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "State Unemployment Insurance Tax Rates"
        '
        'qlTxsui05GrossMax
        '
        Me.qlTxsui05GrossMax.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsui05GrossMax.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsui05GrossMax.BorderWidth = 1.3!
        Me.qlTxsui05GrossMax.Location = New System.Drawing.Point(1, 54)
        Me.qlTxsui05GrossMax.Name = "qlTxsui05GrossMax"
        Me.qlTxsui05GrossMax.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsui05GrossMax.Size = New System.Drawing.Size(208, 13)
        Me.qlTxsui05GrossMax.TabIndex = 12
        Me.qlTxsui05GrossMax.Text = "Maximum wages subject to SUI:"
        Me.qlTxsui05GrossMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsui05GrossMax.WillDrawBorder = True
        '
        'qmbTxsui05GrossMax
        '
        Me.qmbTxsui05GrossMax.AutoCompleteCustomSource = False
        Me.qmbTxsui05GrossMax.AutoCompleteMode = False
        Me.qmbTxsui05GrossMax.AutoCompleteSource = False
        Me.qmbTxsui05GrossMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsui05GrossMax.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsui05GrossMax.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsui05GrossMax.ChangeBackColorOnFocus = True
        Me.qmbTxsui05GrossMax.CharacterCasing = False
        Me.qmbTxsui05GrossMax.DisplayCommas = True
        Me.qmbTxsui05GrossMax.DisplayZeroWhenEmpty = True
        Me.qmbTxsui05GrossMax.Editable = True
        Me.qmbTxsui05GrossMax.FormattedValue = "0.00"
        Me.qmbTxsui05GrossMax.GridReturnUnformatted = False
        Me.qmbTxsui05GrossMax.HideSelection = False
        Me.qmbTxsui05GrossMax.Lines = False
        Me.qmbTxsui05GrossMax.Location = New System.Drawing.Point(212, 51)
        Me.qmbTxsui05GrossMax.MaxLength = 10
        Me.qmbTxsui05GrossMax.MinAmount = 0
        Me.qmbTxsui05GrossMax.Name = "qmbTxsui05GrossMax"
        Me.qmbTxsui05GrossMax.ScrollBars = False
        Me.qmbTxsui05GrossMax.Size = New System.Drawing.Size(62, 20)
        Me.qmbTxsui05GrossMax.TabIndex = 13
        Me.qmbTxsui05GrossMax.Text = "0.00"
        Me.qmbTxsui05GrossMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxsui05GrossMax.UnformattedValue = "0000000000"
        Me.qmbTxsui05GrossMax.WordWrap = False
        '
        'qlTxsui05Rate
        '
        Me.qlTxsui05Rate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsui05Rate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsui05Rate.BorderWidth = 1.3!
        Me.qlTxsui05Rate.Location = New System.Drawing.Point(1, 27)
        Me.qlTxsui05Rate.Name = "qlTxsui05Rate"
        Me.qlTxsui05Rate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsui05Rate.Size = New System.Drawing.Size(208, 13)
        Me.qlTxsui05Rate.TabIndex = 0
        Me.qlTxsui05Rate.Text = "SUI rate:"
        Me.qlTxsui05Rate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxsui05Rate.WillDrawBorder = True
        '
        'qmbTxsui05Rate
        '
        Me.qmbTxsui05Rate.AutoCompleteCustomSource = False
        Me.qmbTxsui05Rate.AutoCompleteMode = False
        Me.qmbTxsui05Rate.AutoCompleteSource = False
        Me.qmbTxsui05Rate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsui05Rate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbTxsui05Rate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbTxsui05Rate.ChangeBackColorOnFocus = True
        Me.qmbTxsui05Rate.CharacterCasing = False
        Me.qmbTxsui05Rate.DisplayZeroWhenEmpty = True
        Me.qmbTxsui05Rate.Editable = True
        Me.qmbTxsui05Rate.FormattedValue = ".0000"
        Me.qmbTxsui05Rate.GridReturnUnformatted = False
        Me.qmbTxsui05Rate.HideSelection = False
        Me.qmbTxsui05Rate.Lines = False
        Me.qmbTxsui05Rate.Location = New System.Drawing.Point(212, 24)
        Me.qmbTxsui05Rate.MaxAmount = 99.9999R
        Me.qmbTxsui05Rate.MaxLength = 7
        Me.qmbTxsui05Rate.MinAmount = 0
        Me.qmbTxsui05Rate.MoneyPrecision = 4
        Me.qmbTxsui05Rate.Name = "qmbTxsui05Rate"
        Me.qmbTxsui05Rate.ScrollBars = False
        Me.qmbTxsui05Rate.Size = New System.Drawing.Size(47, 20)
        Me.qmbTxsui05Rate.TabIndex = 1
        Me.qmbTxsui05Rate.Text = ".0000"
        Me.qmbTxsui05Rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbTxsui05Rate.UnformattedValue = "0000000000"
        Me.qmbTxsui05Rate.WordWrap = False
        '
        'TeltanorLabel17
        '
        Me.TeltanorLabel17.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel17.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel17.BorderWidth = 1.3!
        Me.TeltanorLabel17.Location = New System.Drawing.Point(258, 27)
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
        Me.GroupBox3.Controls.Add(Me.qdpTxsui05EffDate)
        Me.GroupBox3.Location = New System.Drawing.Point(22, 80)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(104, 35)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Hide the Date"
        Me.GroupBox3.Visible = False
        '
        'qdpTxsui05EffDate
        '
        Me.qdpTxsui05EffDate.AssociateLabel = Nothing
        Me.qdpTxsui05EffDate.AssociateLabelAutoSize = False
        Me.qdpTxsui05EffDate.AssociateLabelHighlightOnFocus = False
        Me.qdpTxsui05EffDate.AssociateLabelPadding = 0
        Me.qdpTxsui05EffDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftOrTopsideOfObject
        Me.qdpTxsui05EffDate.AssociateLabelText = Nothing
        Me.qdpTxsui05EffDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpTxsui05EffDate.CustomFormat = "MM/dd/yyyy"
        Me.qdpTxsui05EffDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.doe2Default
        Me.qdpTxsui05EffDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.DateOnly
        Me.qdpTxsui05EffDate.Editable = True
        Me.qdpTxsui05EffDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpTxsui05EffDate.HasAssociateLabel = False
        Me.qdpTxsui05EffDate.Location = New System.Drawing.Point(7, 12)
        Me.qdpTxsui05EffDate.Name = "qdpTxsui05EffDate"
        Me.qdpTxsui05EffDate.Size = New System.Drawing.Size(93, 20)
        Me.qdpTxsui05EffDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.Date
        Me.qdpTxsui05EffDate.TabIndex = 2
        Me.qdpTxsui05EffDate.TabStop = False
        Me.qdpTxsui05EffDate.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.qdpTxsui05EffDate.Visible = False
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
        Me.inpMain.TabIndex = 22
        Me.inpMain.Visible = False
        '
        'qtbTxsui05Comment
        '
        Me.qtbTxsui05Comment.AllowNegativeNumbers = False
        Me.qtbTxsui05Comment.AssociateLabel = Nothing
        Me.qtbTxsui05Comment.AssociateLabelAutoSize = False
        Me.qtbTxsui05Comment.AssociateLabelHighlightOnFocus = False
        Me.qtbTxsui05Comment.AssociateLabelPadding = 0
        Me.qtbTxsui05Comment.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftOrTopsideOfObject
        Me.qtbTxsui05Comment.AssociateLabelText = Nothing
        Me.qtbTxsui05Comment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxsui05Comment.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxsui05Comment.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbTxsui05Comment.ChangeBackColorOnFocus = True
        Me.qtbTxsui05Comment.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.ANYTHING
        Me.qtbTxsui05Comment.Editable = True
        Me.qtbTxsui05Comment.EnforceLowerCase = False
        Me.qtbTxsui05Comment.EnforceNormalCase = False
        Me.qtbTxsui05Comment.EnforceUpperCase = False
        Me.qtbTxsui05Comment.HasAssociateLabel = False
        Me.qtbTxsui05Comment.Location = New System.Drawing.Point(137, 195)
        Me.qtbTxsui05Comment.MaxLength = 30
        Me.qtbTxsui05Comment.MoneyPrecision = 2
        Me.qtbTxsui05Comment.Name = "qtbTxsui05Comment"
        Me.qtbTxsui05Comment.Size = New System.Drawing.Size(350, 20)
        Me.qtbTxsui05Comment.TabIndex = 6
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(134, 179)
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
        Me.TeltanorLabel5.Location = New System.Drawing.Point(135, 92)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(239, 28)
        Me.TeltanorLabel5.TabIndex = 0
        Me.TeltanorLabel5.Text = "Payroll Tax Rate Maintenance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "State Unemployment Insurance Tax Rates"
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
        Me.qlEffDate.TabIndex = 3
        Me.qlEffDate.Text = "Effective Date"
        Me.qlEffDate.WillDrawBorder = True
        '
        'qlTxsui05EffDate
        '
        Me.qlTxsui05EffDate.BorderColor = System.Drawing.Color.Blue
        Me.qlTxsui05EffDate.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxsui05EffDate.BorderWidth = 1.3!
        Me.qlTxsui05EffDate.Location = New System.Drawing.Point(30, 196)
        Me.qlTxsui05EffDate.Name = "qlTxsui05EffDate"
        Me.qlTxsui05EffDate.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxsui05EffDate.Size = New System.Drawing.Size(75, 17)
        Me.qlTxsui05EffDate.TabIndex = 4
        Me.qlTxsui05EffDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.qlTxsui05EffDate.WillDrawBorder = True
        '
        'qddSiblings
        '
        Me.qddSiblings.AssociateLabel = Nothing
        Me.qddSiblings.AssociateLabelAutoSize = False
        Me.qddSiblings.AssociateLabelHighlightOnFocus = False
        Me.qddSiblings.AssociateLabelPadding = 0
        Me.qddSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.LeftOrTopsideOfObject
        Me.qddSiblings.AssociateLabelText = Nothing
        Me.qddSiblings.BackColor = System.Drawing.Color.White
        Me.qddSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddSiblings.Editable = True
        Me.qddSiblings.FormattingEnabled = True
        Me.qddSiblings.GrowOnGotFocus = False
        Me.qddSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.NoGrowToFit
        Me.qddSiblings.HasAssociateLabel = False
        Me.qddSiblings.IsMasterFile = False
        Me.qddSiblings.Location = New System.Drawing.Point(31, 145)
        Me.qddSiblings.MaxLength = 60
        Me.qddSiblings.Name = "qddSiblings"
        Me.qddSiblings.Size = New System.Drawing.Size(367, 21)
        Me.qddSiblings.TabIndex = 2
        '
        'frmTT07MF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 387)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.inpMain)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.qtbTxsui05Comment)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.qlSiblings)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.qlEffDate)
        Me.Controls.Add(Me.qlTxsui05EffDate)
        Me.Controls.Add(Me.qddSiblings)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(600, 425)
        Me.MinimumSize = New System.Drawing.Size(600, 425)
        Me.Name = "frmTT07MF"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "frmTT07MF"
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
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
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
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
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
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlSiblings As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlEffDate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qddSiblings As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents qdpTxsui05EffDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents qtbTxsui05Comment As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxsui05GrossMax As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxsui05Rate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents qmbTxsui05GrossMax As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbTxsui05Rate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel17 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents inpMain As TELTANORSystem.TELTANORInstaPrint
    Friend WithEvents qlTxsui05EffDate As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
End Class
