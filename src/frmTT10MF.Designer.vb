<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTT10MF
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTT10MF))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPERSPayroll = New System.Windows.Forms.Button()
        Me.btnPERSReporting = New System.Windows.Forms.Button()
        Me.btnSTRSPayroll = New System.Windows.Forms.Button()
        Me.btnSTRSReporting = New System.Windows.Forms.Button()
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnSTRS = New System.Windows.Forms.Button()
        Me.qdpTxcarsStrsPayroll = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.qlTxcarsStrsPayroll = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lstSTRS = New System.Windows.Forms.ListBox()
        Me.qlTxcarsStrsReporting = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qdpTxcarsStrsReporting = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.ccInstaPrintLines = New TELTANORSystem.GUI.Controls.TELTANORControlContainer()
        Me.inpMain = New TELTANORSystem.TELTANORInstaPrint()
        Me.qtbTxcarsComment = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qlTxcarsComment = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qlTitle = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.qdpTxcarsPersPayroll = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.btnPERS = New System.Windows.Forms.Button()
        Me.lstPERS = New System.Windows.Forms.ListBox()
        Me.qlTxcarsPersPayroll = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qdpTxcarsPersReporting = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.qlTxcarsPersReporting = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPERSPayroll
        '
        Me.btnPERSPayroll.Location = New System.Drawing.Point(329, 18)
        Me.btnPERSPayroll.Name = "btnPERSPayroll"
        Me.btnPERSPayroll.Size = New System.Drawing.Size(31, 22)
        Me.btnPERSPayroll.TabIndex = 2
        Me.btnPERSPayroll.Text = "<<"
        Me.btnPERSPayroll.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnPERSPayroll, "Use selected PERS rate for payroll")
        Me.btnPERSPayroll.UseVisualStyleBackColor = True
        '
        'btnPERSReporting
        '
        Me.btnPERSReporting.Location = New System.Drawing.Point(329, 44)
        Me.btnPERSReporting.Name = "btnPERSReporting"
        Me.btnPERSReporting.Size = New System.Drawing.Size(31, 22)
        Me.btnPERSReporting.TabIndex = 5
        Me.btnPERSReporting.Text = "<<"
        Me.btnPERSReporting.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnPERSReporting, "Use selected PERS rate for report")
        Me.btnPERSReporting.UseVisualStyleBackColor = True
        '
        'btnSTRSPayroll
        '
        Me.btnSTRSPayroll.Location = New System.Drawing.Point(329, 18)
        Me.btnSTRSPayroll.Name = "btnSTRSPayroll"
        Me.btnSTRSPayroll.Size = New System.Drawing.Size(31, 22)
        Me.btnSTRSPayroll.TabIndex = 2
        Me.btnSTRSPayroll.Text = "<<"
        Me.btnSTRSPayroll.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnSTRSPayroll, "Use selected STRS rate for payroll")
        Me.btnSTRSPayroll.UseVisualStyleBackColor = True
        '
        'btnSTRSReporting
        '
        Me.btnSTRSReporting.Location = New System.Drawing.Point(329, 45)
        Me.btnSTRSReporting.Name = "btnSTRSReporting"
        Me.btnSTRSReporting.Size = New System.Drawing.Size(31, 22)
        Me.btnSTRSReporting.TabIndex = 5
        Me.btnSTRSReporting.Text = "<<"
        Me.btnSTRSReporting.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btnSTRSReporting, "Use selected STRS rate for report")
        Me.btnSTRSReporting.UseVisualStyleBackColor = True
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandReturn, Me.tsbSaveandStay, Me.tsbAdd, Me.tsbDelete, Me.tsbChange, Me.tsbInspect, Me.ToolStripSeparator5, Me.tsbClearForm, Me.ToolStripSeparator3, Me.tsbPrintScreen, Me.tsbInstaprint})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(711, 31)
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
        Me.MenuStrip1.Size = New System.Drawing.Size(711, 24)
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
        Me.TextBox1.Location = New System.Drawing.Point(454, 92)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(249, 89)
        Me.TextBox1.TabIndex = 19
        Me.TextBox1.Text = "Txfit00Comment = FIT RATES FOR 1994XXYYYYYZZZZZ"
        Me.TextBox1.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnSTRS)
        Me.GroupBox2.Controls.Add(Me.qdpTxcarsStrsPayroll)
        Me.GroupBox2.Controls.Add(Me.qlTxcarsStrsPayroll)
        Me.GroupBox2.Controls.Add(Me.lstSTRS)
        Me.GroupBox2.Controls.Add(Me.qlTxcarsStrsReporting)
        Me.GroupBox2.Controls.Add(Me.qdpTxcarsStrsReporting)
        Me.GroupBox2.Controls.Add(Me.btnSTRSPayroll)
        Me.GroupBox2.Controls.Add(Me.btnSTRSReporting)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 317)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(682, 122)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "STRS Rate Setup"
        '
        'btnSTRS
        '
        Me.btnSTRS.Location = New System.Drawing.Point(250, 91)
        Me.btnSTRS.Name = "btnSTRS"
        Me.btnSTRS.Size = New System.Drawing.Size(110, 22)
        Me.btnSTRS.TabIndex = 7
        Me.btnSTRS.Text = "Refresh STRS List"
        Me.btnSTRS.UseVisualStyleBackColor = True
        '
        'qdpTxcarsStrsPayroll
        '
        Me.qdpTxcarsStrsPayroll.AssociateLabel = Nothing
        Me.qdpTxcarsStrsPayroll.AssociateLabelAutoSize = False
        Me.qdpTxcarsStrsPayroll.AssociateLabelHighlightOnFocus = False
        Me.qdpTxcarsStrsPayroll.AssociateLabelPadding = 0
        Me.qdpTxcarsStrsPayroll.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.qCLPLefttop
        Me.qdpTxcarsStrsPayroll.AssociateLabelText = Nothing
        Me.qdpTxcarsStrsPayroll.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpTxcarsStrsPayroll.CustomFormat = "MM/dd/yyyy"
        Me.qdpTxcarsStrsPayroll.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.qDOEUseAppDefault
        Me.qdpTxcarsStrsPayroll.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.qDTFMMDDYYYY
        Me.qdpTxcarsStrsPayroll.Editable = True
        Me.qdpTxcarsStrsPayroll.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpTxcarsStrsPayroll.HasAssociateLabel = False
        Me.qdpTxcarsStrsPayroll.Location = New System.Drawing.Point(233, 19)
        Me.qdpTxcarsStrsPayroll.Name = "qdpTxcarsStrsPayroll"
        Me.qdpTxcarsStrsPayroll.Size = New System.Drawing.Size(93, 20)
        Me.qdpTxcarsStrsPayroll.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.TELTANOR
        Me.qdpTxcarsStrsPayroll.TabIndex = 1
        Me.qdpTxcarsStrsPayroll.TabStop = False
        Me.qdpTxcarsStrsPayroll.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        '
        'qlTxcarsStrsPayroll
        '
        Me.qlTxcarsStrsPayroll.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcarsStrsPayroll.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcarsStrsPayroll.BorderWidth = 1.3!
        Me.qlTxcarsStrsPayroll.Location = New System.Drawing.Point(1, 23)
        Me.qlTxcarsStrsPayroll.Name = "qlTxcarsStrsPayroll"
        Me.qlTxcarsStrsPayroll.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcarsStrsPayroll.Size = New System.Drawing.Size(226, 13)
        Me.qlTxcarsStrsPayroll.TabIndex = 0
        Me.qlTxcarsStrsPayroll.Text = "Effective date of rates for payroll/benefits:"
        Me.qlTxcarsStrsPayroll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcarsStrsPayroll.WillDrawBorder = True
        '
        'lstSTRS
        '
        Me.lstSTRS.FormattingEnabled = True
        Me.lstSTRS.Location = New System.Drawing.Point(366, 18)
        Me.lstSTRS.Name = "lstSTRS"
        Me.lstSTRS.Size = New System.Drawing.Size(310, 95)
        Me.lstSTRS.TabIndex = 6
        '
        'qlTxcarsStrsReporting
        '
        Me.qlTxcarsStrsReporting.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcarsStrsReporting.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcarsStrsReporting.BorderWidth = 1.3!
        Me.qlTxcarsStrsReporting.Location = New System.Drawing.Point(1, 50)
        Me.qlTxcarsStrsReporting.Name = "qlTxcarsStrsReporting"
        Me.qlTxcarsStrsReporting.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcarsStrsReporting.Size = New System.Drawing.Size(226, 13)
        Me.qlTxcarsStrsReporting.TabIndex = 3
        Me.qlTxcarsStrsReporting.Text = "Effective date of rates for final STRS report:"
        Me.qlTxcarsStrsReporting.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcarsStrsReporting.WillDrawBorder = True
        '
        'qdpTxcarsStrsReporting
        '
        Me.qdpTxcarsStrsReporting.AssociateLabel = Nothing
        Me.qdpTxcarsStrsReporting.AssociateLabelAutoSize = False
        Me.qdpTxcarsStrsReporting.AssociateLabelHighlightOnFocus = False
        Me.qdpTxcarsStrsReporting.AssociateLabelPadding = 0
        Me.qdpTxcarsStrsReporting.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.qCLPLefttop
        Me.qdpTxcarsStrsReporting.AssociateLabelText = Nothing
        Me.qdpTxcarsStrsReporting.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpTxcarsStrsReporting.CustomFormat = "MM/dd/yyyy"
        Me.qdpTxcarsStrsReporting.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.qDOEUseAppDefault
        Me.qdpTxcarsStrsReporting.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.qDTFMMDDYYYY
        Me.qdpTxcarsStrsReporting.Editable = True
        Me.qdpTxcarsStrsReporting.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpTxcarsStrsReporting.HasAssociateLabel = False
        Me.qdpTxcarsStrsReporting.Location = New System.Drawing.Point(233, 46)
        Me.qdpTxcarsStrsReporting.Name = "qdpTxcarsStrsReporting"
        Me.qdpTxcarsStrsReporting.Size = New System.Drawing.Size(93, 20)
        Me.qdpTxcarsStrsReporting.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.TELTANOR
        Me.qdpTxcarsStrsReporting.TabIndex = 4
        Me.qdpTxcarsStrsReporting.TabStop = False
        Me.qdpTxcarsStrsReporting.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        '
        'ccInstaPrintLines
        '
        Me.ccInstaPrintLines.Location = New System.Drawing.Point(633, 52)
        Me.ccInstaPrintLines.Name = "ccInstaPrintLines"
        Me.ccInstaPrintLines.RowCount = 0
        Me.ccInstaPrintLines.Size = New System.Drawing.Size(70, 32)
        Me.ccInstaPrintLines.TabIndex = 23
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
        Me.inpMain.Location = New System.Drawing.Point(612, 63)
        Me.inpMain.Name = "inpMain"
        Me.inpMain.Size = New System.Drawing.Size(10, 10)
        Me.inpMain.TabIndex = 22
        Me.inpMain.Visible = False
        '
        'qtbTxcarsComment
        '
        Me.qtbTxcarsComment.AllowNegativeNumbers = False
        Me.qtbTxcarsComment.AssociateLabel = Nothing
        Me.qtbTxcarsComment.AssociateLabelAutoSize = False
        Me.qtbTxcarsComment.AssociateLabelHighlightOnFocus = False
        Me.qtbTxcarsComment.AssociateLabelPadding = 0
        Me.qtbTxcarsComment.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.qCLPLefttop
        Me.qtbTxcarsComment.AssociateLabelText = Nothing
        Me.qtbTxcarsComment.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxcarsComment.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbTxcarsComment.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbTxcarsComment.ChangeBackColorOnFocus = True
        Me.qtbTxcarsComment.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.qTSgeneric
        Me.qtbTxcarsComment.Editable = True
        Me.qtbTxcarsComment.EnforceLowerCase = False
        Me.qtbTxcarsComment.EnforceNormalCase = False
        Me.qtbTxcarsComment.EnforceUpperCase = False
        Me.qtbTxcarsComment.HasAssociateLabel = False
        Me.qtbTxcarsComment.Location = New System.Drawing.Point(14, 161)
        Me.qtbTxcarsComment.MaxLength = 30
        Me.qtbTxcarsComment.MoneyPrecision = 2
        Me.qtbTxcarsComment.Name = "qtbTxcarsComment"
        Me.qtbTxcarsComment.Size = New System.Drawing.Size(350, 20)
        Me.qtbTxcarsComment.TabIndex = 2
        '
        'qlTxcarsComment
        '
        Me.qlTxcarsComment.AutoSize = True
        Me.qlTxcarsComment.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcarsComment.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcarsComment.BorderWidth = 1.3!
        Me.qlTxcarsComment.Location = New System.Drawing.Point(14, 145)
        Me.qlTxcarsComment.Name = "qlTxcarsComment"
        Me.qlTxcarsComment.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcarsComment.Size = New System.Drawing.Size(60, 13)
        Me.qlTxcarsComment.TabIndex = 1
        Me.qlTxcarsComment.Text = "Description"
        Me.qlTxcarsComment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcarsComment.WillDrawBorder = True
        '
        'qlTitle
        '
        Me.qlTitle.BorderColor = System.Drawing.Color.Blue
        Me.qlTitle.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTitle.BorderWidth = 1.3!
        Me.qlTitle.Location = New System.Drawing.Point(263, 92)
        Me.qlTitle.Name = "qlTitle"
        Me.qlTitle.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTitle.Size = New System.Drawing.Size(185, 28)
        Me.qlTitle.TabIndex = 0
        Me.qlTitle.Text = "Payroll Tax Rate Maintenance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "California Retirement Setup"
        Me.qlTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.qlTitle.WillDrawBorder = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.qdpTxcarsPersPayroll)
        Me.GroupBox1.Controls.Add(Me.btnPERS)
        Me.GroupBox1.Controls.Add(Me.btnPERSReporting)
        Me.GroupBox1.Controls.Add(Me.btnPERSPayroll)
        Me.GroupBox1.Controls.Add(Me.lstPERS)
        Me.GroupBox1.Controls.Add(Me.qlTxcarsPersPayroll)
        Me.GroupBox1.Controls.Add(Me.qdpTxcarsPersReporting)
        Me.GroupBox1.Controls.Add(Me.qlTxcarsPersReporting)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 186)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(682, 122)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PERS Rate Setup"
        '
        'qdpTxcarsPersPayroll
        '
        Me.qdpTxcarsPersPayroll.AssociateLabel = Nothing
        Me.qdpTxcarsPersPayroll.AssociateLabelAutoSize = False
        Me.qdpTxcarsPersPayroll.AssociateLabelHighlightOnFocus = False
        Me.qdpTxcarsPersPayroll.AssociateLabelPadding = 0
        Me.qdpTxcarsPersPayroll.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.qCLPLefttop
        Me.qdpTxcarsPersPayroll.AssociateLabelText = Nothing
        Me.qdpTxcarsPersPayroll.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpTxcarsPersPayroll.CustomFormat = "MM/dd/yyyy"
        Me.qdpTxcarsPersPayroll.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.qDOEUseAppDefault
        Me.qdpTxcarsPersPayroll.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.qDTFMMDDYYYY
        Me.qdpTxcarsPersPayroll.Editable = True
        Me.qdpTxcarsPersPayroll.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpTxcarsPersPayroll.HasAssociateLabel = False
        Me.qdpTxcarsPersPayroll.Location = New System.Drawing.Point(233, 19)
        Me.qdpTxcarsPersPayroll.Name = "qdpTxcarsPersPayroll"
        Me.qdpTxcarsPersPayroll.Size = New System.Drawing.Size(93, 20)
        Me.qdpTxcarsPersPayroll.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.TELTANOR
        Me.qdpTxcarsPersPayroll.TabIndex = 1
        Me.qdpTxcarsPersPayroll.TabStop = False
        Me.qdpTxcarsPersPayroll.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        '
        'btnPERS
        '
        Me.btnPERS.Location = New System.Drawing.Point(250, 91)
        Me.btnPERS.Name = "btnPERS"
        Me.btnPERS.Size = New System.Drawing.Size(110, 22)
        Me.btnPERS.TabIndex = 7
        Me.btnPERS.Text = "Refresh PERS List"
        Me.btnPERS.UseVisualStyleBackColor = True
        '
        'lstPERS
        '
        Me.lstPERS.FormattingEnabled = True
        Me.lstPERS.Location = New System.Drawing.Point(366, 18)
        Me.lstPERS.Name = "lstPERS"
        Me.lstPERS.Size = New System.Drawing.Size(310, 95)
        Me.lstPERS.TabIndex = 6
        '
        'qlTxcarsPersPayroll
        '
        Me.qlTxcarsPersPayroll.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcarsPersPayroll.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcarsPersPayroll.BorderWidth = 1.3!
        Me.qlTxcarsPersPayroll.Location = New System.Drawing.Point(1, 23)
        Me.qlTxcarsPersPayroll.Name = "qlTxcarsPersPayroll"
        Me.qlTxcarsPersPayroll.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcarsPersPayroll.Size = New System.Drawing.Size(226, 13)
        Me.qlTxcarsPersPayroll.TabIndex = 0
        Me.qlTxcarsPersPayroll.Text = "Effective date of rates for payroll/benefits:"
        Me.qlTxcarsPersPayroll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcarsPersPayroll.WillDrawBorder = True
        '
        'qdpTxcarsPersReporting
        '
        Me.qdpTxcarsPersReporting.AssociateLabel = Nothing
        Me.qdpTxcarsPersReporting.AssociateLabelAutoSize = False
        Me.qdpTxcarsPersReporting.AssociateLabelHighlightOnFocus = False
        Me.qdpTxcarsPersReporting.AssociateLabelPadding = 0
        Me.qdpTxcarsPersReporting.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.qCLPLefttop
        Me.qdpTxcarsPersReporting.AssociateLabelText = Nothing
        Me.qdpTxcarsPersReporting.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpTxcarsPersReporting.CustomFormat = "MM/dd/yyyy"
        Me.qdpTxcarsPersReporting.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.qDOEUseAppDefault
        Me.qdpTxcarsPersReporting.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.qDTFMMDDYYYY
        Me.qdpTxcarsPersReporting.Editable = True
        Me.qdpTxcarsPersReporting.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpTxcarsPersReporting.HasAssociateLabel = False
        Me.qdpTxcarsPersReporting.Location = New System.Drawing.Point(233, 45)
        Me.qdpTxcarsPersReporting.Name = "qdpTxcarsPersReporting"
        Me.qdpTxcarsPersReporting.Size = New System.Drawing.Size(93, 20)
        Me.qdpTxcarsPersReporting.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.TELTANOR
        Me.qdpTxcarsPersReporting.TabIndex = 4
        Me.qdpTxcarsPersReporting.TabStop = False
        Me.qdpTxcarsPersReporting.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        '
        'qlTxcarsPersReporting
        '
        Me.qlTxcarsPersReporting.BorderColor = System.Drawing.Color.Blue
        Me.qlTxcarsPersReporting.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlTxcarsPersReporting.BorderWidth = 1.3!
        Me.qlTxcarsPersReporting.Location = New System.Drawing.Point(1, 49)
        Me.qlTxcarsPersReporting.Name = "qlTxcarsPersReporting"
        Me.qlTxcarsPersReporting.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlTxcarsPersReporting.Size = New System.Drawing.Size(226, 13)
        Me.qlTxcarsPersReporting.TabIndex = 3
        Me.qlTxcarsPersReporting.Text = "Effective date of rates for final PERS report:"
        Me.qlTxcarsPersReporting.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qlTxcarsPersReporting.WillDrawBorder = True
        '
        'frmTT10MF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(711, 472)
        Me.Controls.Add(Me.ccInstaPrintLines)
        Me.Controls.Add(Me.inpMain)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.qtbTxcarsComment)
        Me.Controls.Add(Me.qlTxcarsComment)
        Me.Controls.Add(Me.qlTitle)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MaximizeBox = False
        Me.Name = "frmTT10MF"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "frmTT10MF"
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents tsInfo As ToolStrip
    Friend WithEvents tsbSaveandReturn As ToolStripButton
    Friend WithEvents tsbSaveandStay As ToolStripButton
    Friend WithEvents tsbAdd As ToolStripButton
    Friend WithEvents tsbDelete As ToolStripButton
    Friend WithEvents tsbChange As ToolStripButton
    Friend WithEvents tsbInspect As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents tsbClearForm As ToolStripButton
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents tsbPrintScreen As ToolStripButton
    Friend WithEvents tsbInstaprint As ToolStripButton
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents mnuFile_OverridePW As ToolStripMenuItem
    Friend WithEvents mnuFile_Exit As ToolStripMenuItem
    Friend WithEvents mnuOptions As ToolStripMenuItem
    Friend WithEvents mnuOptions_SaveAndReturn As ToolStripMenuItem
    Friend WithEvents mnuOptions_SaveAndStay As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents mnuOptions_Add As ToolStripMenuItem
    Friend WithEvents mnuOptions_Delete As ToolStripMenuItem
    Friend WithEvents mnuOptions_Change As ToolStripMenuItem
    Friend WithEvents mnuOptions_Inspect As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents mnuOptions_ClearForm As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents mnuOptions_PrintScreen As ToolStripMenuItem
    Friend WithEvents mnuOptions_Instaprint As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents mnuHelp As ToolStripMenuItem
    Friend WithEvents qlTitle As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents qtbTxcarsComment As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qlTxcarsComment As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcarsStrsReporting As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcarsStrsPayroll As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents inpMain As TELTANORSystem.TELTANORInstaPrint
    Friend WithEvents ccInstaPrintLines As TELTANORSystem.GUI.Controls.TELTANORControlContainer
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents qlTxcarsPersReporting As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlTxcarsPersPayroll As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qdpTxcarsStrsReporting As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents qdpTxcarsStrsPayroll As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents qdpTxcarsPersReporting As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents qdpTxcarsPersPayroll As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents lstPERS As ListBox
    Friend WithEvents lstSTRS As ListBox
    Friend WithEvents btnPERS As Button
    Friend WithEvents btnSTRS As Button
    Friend WithEvents btnSTRSPayroll As Button
    Friend WithEvents btnSTRSReporting As Button
    Friend WithEvents btnPERSReporting As Button
    Friend WithEvents btnPERSPayroll As Button
End Class
