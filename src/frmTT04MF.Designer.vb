<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTT04MF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTT04MF))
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
        Me.TeltanorLabel15 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qdpEffDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.qlSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qddSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbEmployeeRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qtbComment = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbEmployerRate = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbEmployerDisability = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qmbEmployeeDisability = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.qmbACR = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.inpMain = New TELTANORSystem.TELTANORInstaPrint()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(691, 24)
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
        Me.mnuOptions_SaveAndReturn.Size = New System.Drawing.Size(291, 22)
        Me.mnuOptions_SaveAndReturn.Text = "Save and Return"
        '
        'mnuOptions_SaveAndStay
        '
        Me.mnuOptions_SaveAndStay.Name = "mnuOptions_SaveAndStay"
        Me.mnuOptions_SaveAndStay.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuOptions_SaveAndStay.Size = New System.Drawing.Size(291, 22)
        Me.mnuOptions_SaveAndStay.Text = "Save All and Stay"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(288, 6)
        '
        'mnuOptions_Add
        '
        Me.mnuOptions_Add.Name = "mnuOptions_Add"
        Me.mnuOptions_Add.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuOptions_Add.Size = New System.Drawing.Size(291, 22)
        Me.mnuOptions_Add.Text = "Add New Arizona State Tax Table"
        '
        'mnuOptions_Delete
        '
        Me.mnuOptions_Delete.Name = "mnuOptions_Delete"
        Me.mnuOptions_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuOptions_Delete.Size = New System.Drawing.Size(291, 22)
        Me.mnuOptions_Delete.Text = "Delete"
        '
        'mnuOptions_Change
        '
        Me.mnuOptions_Change.Name = "mnuOptions_Change"
        Me.mnuOptions_Change.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F9), System.Windows.Forms.Keys)
        Me.mnuOptions_Change.Size = New System.Drawing.Size(291, 22)
        Me.mnuOptions_Change.Text = "Change"
        '
        'mnuOptions_Inspect
        '
        Me.mnuOptions_Inspect.Name = "mnuOptions_Inspect"
        Me.mnuOptions_Inspect.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuOptions_Inspect.Size = New System.Drawing.Size(291, 22)
        Me.mnuOptions_Inspect.Text = "Inspect"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(288, 6)
        '
        'mnuOptions_ClearForm
        '
        Me.mnuOptions_ClearForm.Name = "mnuOptions_ClearForm"
        Me.mnuOptions_ClearForm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuOptions_ClearForm.Size = New System.Drawing.Size(291, 22)
        Me.mnuOptions_ClearForm.Text = "Clear Form"
        Me.mnuOptions_ClearForm.ToolTipText = "Clear Form"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(288, 6)
        '
        'mnuOptions_PrintScreen
        '
        Me.mnuOptions_PrintScreen.Name = "mnuOptions_PrintScreen"
        Me.mnuOptions_PrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuOptions_PrintScreen.Size = New System.Drawing.Size(291, 22)
        Me.mnuOptions_PrintScreen.Text = "Print Screen"
        '
        'mnuOptions_Instaprint
        '
        Me.mnuOptions_Instaprint.Name = "mnuOptions_Instaprint"
        Me.mnuOptions_Instaprint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuOptions_Instaprint.Size = New System.Drawing.Size(291, 22)
        Me.mnuOptions_Instaprint.Text = "Instaprint"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(288, 6)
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
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandReturn, Me.tsbSaveandStay, Me.tsbAdd, Me.tsbDelete, Me.tsbChange, Me.tsbInspect, Me.ToolStripSeparator5, Me.tsbClearForm, Me.ToolStripSeparator3, Me.tsbPrintScreen, Me.tsbInstaprint})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(691, 31)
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
        'TeltanorLabel15
        '
        Me.TeltanorLabel15.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel15.BorderWidth = 1.3!
        Me.TeltanorLabel15.Location = New System.Drawing.Point(154, 158)
        Me.TeltanorLabel15.Name = "TeltanorLabel15"
        Me.TeltanorLabel15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel15.Size = New System.Drawing.Size(84, 17)
        Me.TeltanorLabel15.TabIndex = 67
        Me.TeltanorLabel15.Text = "Effective Date:"
        Me.TeltanorLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel15.WillDrawBorder = True
        '
        'qdpEffDate
        '
        Me.qdpEffDate.AllowDrop = True
        Me.qdpEffDate.AssociateLabel = Nothing
        Me.qdpEffDate.AssociateLabelAutoSize = False
        Me.qdpEffDate.AssociateLabelHighlightOnFocus = False
        Me.qdpEffDate.AssociateLabelPadding = 0
        Me.qdpEffDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.qpsNone
        Me.qdpEffDate.AssociateLabelText = Nothing
        Me.qdpEffDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpEffDate.ChangeBackColorOnFocus = True
        Me.qdpEffDate.CustomFormat = "MM/dd/yyyy"
        Me.qdpEffDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.qemptyDate
        Me.qdpEffDate.DateOnScreen = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.qdpEffDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.Year_4
        Me.qdpEffDate.Editable = True
        Me.qdpEffDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpEffDate.HasAssociateLabel = False
        Me.qdpEffDate.Location = New System.Drawing.Point(241, 155)
        Me.qdpEffDate.Name = "qdpEffDate"
        Me.qdpEffDate.Size = New System.Drawing.Size(93, 20)
        Me.qdpEffDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.OnlyDate
        Me.qdpEffDate.TabIndex = 66
        Me.qdpEffDate.TabStop = False
        Me.qdpEffDate.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.qdpEffDate.Visible = True
        '
        'qlSiblings
        '
        Me.qlSiblings.AutoSize = True
        Me.qlSiblings.BorderColor = System.Drawing.Color.Blue
        Me.qlSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlSiblings.BorderWidth = 1.3!
        Me.qlSiblings.Location = New System.Drawing.Point(69, 89)
        Me.qlSiblings.Name = "qlSiblings"
        Me.qlSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlSiblings.Size = New System.Drawing.Size(93, 13)
        Me.qlSiblings.TabIndex = 64
        Me.qlSiblings.Text = "Retirement Tables"
        Me.qlSiblings.WillDrawBorder = True
        '
        'qddSiblings
        '
        Me.qddSiblings.AssociateLabel = Nothing
        Me.qddSiblings.AssociateLabelAutoSize = False
        Me.qddSiblings.AssociateLabelHighlightOnFocus = False
        Me.qddSiblings.AssociateLabelPadding = 0
        Me.qddSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.qpsNone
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
        Me.qddSiblings.Location = New System.Drawing.Point(168, 86)
        Me.qddSiblings.MaxLength = 60
        Me.qddSiblings.Name = "qddSiblings"
        Me.qddSiblings.Size = New System.Drawing.Size(367, 21)
        Me.qddSiblings.TabIndex = 65
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(133, 210)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(106, 17)
        Me.TeltanorLabel11.TabIndex = 42
        Me.TeltanorLabel11.Text = "Employee Rate:"
        Me.TeltanorLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'qmbEmployeeRate
        '
        Me.qmbEmployeeRate.AutoCompleteCustomSource = False
        Me.qmbEmployeeRate.AutoCompleteMode = False
        Me.qmbEmployeeRate.AutoCompleteSource = False
        Me.qmbEmployeeRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbEmployeeRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbEmployeeRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbEmployeeRate.ChangeBackColorOnFocus = True
        Me.qmbEmployeeRate.CharacterCasing = False
        Me.qmbEmployeeRate.DisplayCommas = True
        Me.qmbEmployeeRate.DisplayZeroWhenEmpty = True
        Me.qmbEmployeeRate.Editable = True
        Me.qmbEmployeeRate.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbEmployeeRate.FormattedValue = "0.00"
        Me.qmbEmployeeRate.GridReturnUnformatted = False
        Me.qmbEmployeeRate.HideSelection = False
        Me.qmbEmployeeRate.Lines = False
        Me.qmbEmployeeRate.Location = New System.Drawing.Point(241, 207)
        Me.qmbEmployeeRate.MaxAmount = 99999.99R
        Me.qmbEmployeeRate.MaxLength = 9
        Me.qmbEmployeeRate.MinAmount = 0R
        Me.qmbEmployeeRate.Name = "qmbEmployeeRate"
        Me.qmbEmployeeRate.ScrollBars = False
        Me.qmbEmployeeRate.Size = New System.Drawing.Size(75, 20)
        Me.qmbEmployeeRate.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbEmployeeRate.StripTabsFromClipboardText = True
        Me.qmbEmployeeRate.TabIndex = 42
        Me.qmbEmployeeRate.Text = "0.00"
        Me.qmbEmployeeRate.UnformattedValue = "0000000000"
        Me.qmbEmployeeRate.WordWrap = False
        '
        'qtbComment
        '
        Me.qtbComment.AllowNegativeNumbers = False
        Me.qtbComment.AssociateLabel = Nothing
        Me.qtbComment.AssociateLabelAutoSize = False
        Me.qtbComment.AssociateLabelHighlightOnFocus = False
        Me.qtbComment.AssociateLabelPadding = 0
        Me.qtbComment.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.qpsNone
        Me.qtbComment.AssociateLabelText = Nothing
        Me.qtbComment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbComment.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbComment.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbComment.ChangeBackColorOnFocus = True
        Me.qtbComment.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AllCharacters
        Me.qtbComment.Editable = True
        Me.qtbComment.EnforceLowerCase = False
        Me.qtbComment.EnforceNormalCase = False
        Me.qtbComment.EnforceUpperCase = False
        Me.qtbComment.HasAssociateLabel = False
        Me.qtbComment.Location = New System.Drawing.Point(241, 181)
        Me.qtbComment.MaxLength = 30
        Me.qtbComment.MoneyPrecision = 2
        Me.qtbComment.Name = "qtbComment"
        Me.qtbComment.Size = New System.Drawing.Size(347, 20)
        Me.qtbComment.StripTabsAndNewlinesFromClipboardText = False
        Me.qtbComment.StripTabsFromClipboardText = True
        Me.qtbComment.TabIndex = 41
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(172, 182)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(69, 17)
        Me.TeltanorLabel1.TabIndex = 40
        Me.TeltanorLabel1.Text = "Description:"
        Me.TeltanorLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(228, 110)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(167, 28)
        Me.TeltanorLabel5.TabIndex = 39
        Me.TeltanorLabel5.Text = "Arizona State Retirement Rate Maintenance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TeltanorLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(133, 236)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(106, 17)
        Me.TeltanorLabel2.TabIndex = 68
        Me.TeltanorLabel2.Text = "Employer Rate:"
        Me.TeltanorLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'qmbEmployerRate
        '
        Me.qmbEmployerRate.AutoCompleteCustomSource = False
        Me.qmbEmployerRate.AutoCompleteMode = False
        Me.qmbEmployerRate.AutoCompleteSource = False
        Me.qmbEmployerRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbEmployerRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbEmployerRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbEmployerRate.ChangeBackColorOnFocus = True
        Me.qmbEmployerRate.CharacterCasing = False
        Me.qmbEmployerRate.DisplayCommas = True
        Me.qmbEmployerRate.DisplayZeroWhenEmpty = True
        Me.qmbEmployerRate.Editable = True
        Me.qmbEmployerRate.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbEmployerRate.FormattedValue = "0.00"
        Me.qmbEmployerRate.GridReturnUnformatted = False
        Me.qmbEmployerRate.HideSelection = False
        Me.qmbEmployerRate.Lines = False
        Me.qmbEmployerRate.Location = New System.Drawing.Point(241, 233)
        Me.qmbEmployerRate.MaxAmount = 99999.99R
        Me.qmbEmployerRate.MaxLength = 9
        Me.qmbEmployerRate.MinAmount = 0R
        Me.qmbEmployerRate.Name = "qmbEmployerRate"
        Me.qmbEmployerRate.ScrollBars = False
        Me.qmbEmployerRate.Size = New System.Drawing.Size(75, 20)
        Me.qmbEmployerRate.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbEmployerRate.StripTabsFromClipboardText = True
        Me.qmbEmployerRate.TabIndex = 43
        Me.qmbEmployerRate.Text = "0.00"
        Me.qmbEmployerRate.UnformattedValue = "0000000000"
        Me.qmbEmployerRate.WordWrap = False
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(33, 303)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(206, 17)
        Me.TeltanorLabel3.TabIndex = 72
        Me.TeltanorLabel3.Text = "Long Term Disability Employer Rate:"
        Me.TeltanorLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'qmbEmployerDisability
        '
        Me.qmbEmployerDisability.AutoCompleteCustomSource = False
        Me.qmbEmployerDisability.AutoCompleteMode = False
        Me.qmbEmployerDisability.AutoCompleteSource = False
        Me.qmbEmployerDisability.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbEmployerDisability.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbEmployerDisability.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbEmployerDisability.ChangeBackColorOnFocus = True
        Me.qmbEmployerDisability.CharacterCasing = False
        Me.qmbEmployerDisability.DisplayCommas = True
        Me.qmbEmployerDisability.DisplayZeroWhenEmpty = True
        Me.qmbEmployerDisability.Editable = True
        Me.qmbEmployerDisability.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbEmployerDisability.FormattedValue = "0.00"
        Me.qmbEmployerDisability.GridReturnUnformatted = False
        Me.qmbEmployerDisability.HideSelection = False
        Me.qmbEmployerDisability.Lines = False
        Me.qmbEmployerDisability.Location = New System.Drawing.Point(241, 300)
        Me.qmbEmployerDisability.MaxAmount = 99999.99R
        Me.qmbEmployerDisability.MaxLength = 9
        Me.qmbEmployerDisability.MinAmount = 0R
        Me.qmbEmployerDisability.Name = "qmbEmployerDisability"
        Me.qmbEmployerDisability.ScrollBars = False
        Me.qmbEmployerDisability.Size = New System.Drawing.Size(75, 20)
        Me.qmbEmployerDisability.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbEmployerDisability.StripTabsFromClipboardText = True
        Me.qmbEmployerDisability.TabIndex = 45
        Me.qmbEmployerDisability.Text = "0.00"
        Me.qmbEmployerDisability.UnformattedValue = "0000000000"
        Me.qmbEmployerDisability.WordWrap = False
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(30, 277)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(209, 17)
        Me.TeltanorLabel4.TabIndex = 70
        Me.TeltanorLabel4.Text = "Long Term Disability Employee Rate:"
        Me.TeltanorLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'qmbEmployeeDisability
        '
        Me.qmbEmployeeDisability.AutoCompleteCustomSource = False
        Me.qmbEmployeeDisability.AutoCompleteMode = False
        Me.qmbEmployeeDisability.AutoCompleteSource = False
        Me.qmbEmployeeDisability.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbEmployeeDisability.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbEmployeeDisability.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbEmployeeDisability.ChangeBackColorOnFocus = True
        Me.qmbEmployeeDisability.CharacterCasing = False
        Me.qmbEmployeeDisability.DisplayCommas = True
        Me.qmbEmployeeDisability.DisplayZeroWhenEmpty = True
        Me.qmbEmployeeDisability.Editable = True
        Me.qmbEmployeeDisability.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbEmployeeDisability.FormattedValue = "0.00"
        Me.qmbEmployeeDisability.GridReturnUnformatted = False
        Me.qmbEmployeeDisability.HideSelection = False
        Me.qmbEmployeeDisability.Lines = False
        Me.qmbEmployeeDisability.Location = New System.Drawing.Point(241, 274)
        Me.qmbEmployeeDisability.MaxAmount = 99999.99R
        Me.qmbEmployeeDisability.MaxLength = 9
        Me.qmbEmployeeDisability.MinAmount = 0R
        Me.qmbEmployeeDisability.Name = "qmbEmployeeDisability"
        Me.qmbEmployeeDisability.ScrollBars = False
        Me.qmbEmployeeDisability.Size = New System.Drawing.Size(75, 20)
        Me.qmbEmployeeDisability.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbEmployeeDisability.StripTabsFromClipboardText = True
        Me.qmbEmployeeDisability.TabIndex = 44
        Me.qmbEmployeeDisability.Text = "0.00"
        Me.qmbEmployeeDisability.UnformattedValue = "0000000000"
        Me.qmbEmployeeDisability.WordWrap = False
        '
        'qmbACR
        '
        Me.qmbACR.AutoCompleteCustomSource = False
        Me.qmbACR.AutoCompleteMode = False
        Me.qmbACR.AutoCompleteSource = False
        Me.qmbACR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbACR.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbACR.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbACR.ChangeBackColorOnFocus = True
        Me.qmbACR.CharacterCasing = False
        Me.qmbACR.DisplayCommas = True
        Me.qmbACR.DisplayZeroWhenEmpty = True
        Me.qmbACR.Editable = True
        Me.qmbACR.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qmbACR.FormattedValue = "0.00"
        Me.qmbACR.GridReturnUnformatted = False
        Me.qmbACR.HideSelection = False
        Me.qmbACR.Lines = False
        Me.qmbACR.Location = New System.Drawing.Point(241, 336)
        Me.qmbACR.MaxAmount = 99999.99R
        Me.qmbACR.MaxLength = 9
        Me.qmbACR.MinAmount = 0R
        Me.qmbACR.Name = "qmbACR"
        Me.qmbACR.ScrollBars = False
        Me.qmbACR.Size = New System.Drawing.Size(75, 20)
        Me.qmbACR.StripTabsAndNewlinesFromClipboardText = False
        Me.qmbACR.StripTabsFromClipboardText = True
        Me.qmbACR.TabIndex = 46
        Me.qmbACR.Text = "0.00"
        Me.qmbACR.UnformattedValue = "0000000000"
        Me.qmbACR.WordWrap = False
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(32, 337)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(206, 17)
        Me.TeltanorLabel6.TabIndex = 74
        Me.TeltanorLabel6.Text = "Alternate Contribution Rate:"
        Me.TeltanorLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.inpMain.HTMLText = Nothing
        Me.inpMain.Location = New System.Drawing.Point(647, 92)
        Me.inpMain.Name = "inpMain"
        Me.inpMain.Size = New System.Drawing.Size(10, 10)
        Me.inpMain.TabIndex = 76
        Me.inpMain.Visible = False
        '
        'frmTT04MF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 388)
        Me.Controls.Add(Me.inpMain)
        Me.Controls.Add(Me.qmbACR)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.qmbEmployerDisability)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.qmbEmployeeDisability)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.qmbEmployerRate)
        Me.Controls.Add(Me.TeltanorLabel15)
        Me.Controls.Add(Me.qdpEffDate)
        Me.Controls.Add(Me.qlSiblings)
        Me.Controls.Add(Me.qddSiblings)
        Me.Controls.Add(Me.TeltanorLabel11)
        Me.Controls.Add(Me.qmbEmployeeRate)
        Me.Controls.Add(Me.qtbComment)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmTT04MF"
        Me.Text = "frmTT04MF"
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
    Friend WithEvents TeltanorLabel15 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qdpEffDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents qlSiblings As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qddSiblings As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel11 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbEmployeeRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qtbComment As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbEmployerRate As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbEmployerDisability As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qmbEmployeeDisability As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents qmbACR As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents inpMain As TELTANORSystem.TELTANORInstaPrint
End Class
