<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBMPKMF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBMPKMF))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFirst = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLast = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbExit = New System.Windows.Forms.ToolStripButton()
        Me.tsbClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFirst = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrevious = New System.Windows.Forms.ToolStripButton()
        Me.tsbNext = New System.Windows.Forms.ToolStripButton()
        Me.tsbLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.ssStatus = New System.Windows.Forms.StatusStrip()
        Me.tslStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslAudit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cboSiblings = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel1 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.QssLabel2 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.txtCode = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.QssLabel3 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.txtName = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.QssLabel4 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.txtAbbrev = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.qcboCoverageLevel = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel5 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qcboFTE = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel6 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qcboFTELock = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel7 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qcboAmounts = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel8 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qcboSalary = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel9 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qcboSalaryLock = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel10 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.QssLabel11 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qcboSect125 = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel12 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qchkPrimaryCoverage = New System.Windows.Forms.CheckBox()
        Me.qcboCobraFlag = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel13 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.QssLabel14 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.txtM = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.QssLabel15 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.txtD = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.qgrdPlanCode = New QSSSystem.GUI.Controls.QSSGridNET()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        CType(Me.qgrdPlanCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(774, 24)
        Me.MenuStrip1.TabIndex = 238
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuExit.Size = New System.Drawing.Size(169, 22)
        Me.mnuExit.Text = "Cancel/Close"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.ToolStripSeparator6, Me.mnuDelete, Me.ToolStripSeparator4, Me.mnuFirst, Me.mnuPrevious, Me.mnuNext, Me.mnuLast, Me.ToolStripSeparator5, Me.mnuClear, Me.ToolStripSeparator8, Me.mnuPrintScreen})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "Options"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuSave.Size = New System.Drawing.Size(193, 22)
        Me.mnuSave.Text = "Save"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(190, 6)
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuDelete.Size = New System.Drawing.Size(193, 22)
        Me.mnuDelete.Text = "Delete Record"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(190, 6)
        '
        'mnuFirst
        '
        Me.mnuFirst.Name = "mnuFirst"
        Me.mnuFirst.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuFirst.Size = New System.Drawing.Size(193, 22)
        Me.mnuFirst.Text = "First Code"
        '
        'mnuPrevious
        '
        Me.mnuPrevious.Name = "mnuPrevious"
        Me.mnuPrevious.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuPrevious.Size = New System.Drawing.Size(193, 22)
        Me.mnuPrevious.Text = "Previous Code"
        '
        'mnuNext
        '
        Me.mnuNext.Name = "mnuNext"
        Me.mnuNext.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuNext.Size = New System.Drawing.Size(193, 22)
        Me.mnuNext.Text = "Next Code"
        '
        'mnuLast
        '
        Me.mnuLast.Name = "mnuLast"
        Me.mnuLast.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuLast.Size = New System.Drawing.Size(193, 22)
        Me.mnuLast.Text = "Last Code"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(190, 6)
        '
        'mnuClear
        '
        Me.mnuClear.Name = "mnuClear"
        Me.mnuClear.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuClear.Size = New System.Drawing.Size(193, 22)
        Me.mnuClear.Text = "Clear Data"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(190, 6)
        '
        'mnuPrintScreen
        '
        Me.mnuPrintScreen.Name = "mnuPrintScreen"
        Me.mnuPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuPrintScreen.Size = New System.Drawing.Size(193, 22)
        Me.mnuPrintScreen.Text = "Print Screen"
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbExit, Me.tsbClear, Me.ToolStripSeparator3, Me.tsbDelete, Me.ToolStripSeparator1, Me.tsbFirst, Me.tsbPrevious, Me.tsbNext, Me.tsbLast, Me.ToolStripSeparator2, Me.tsbPrintScreen})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(774, 31)
        Me.tsInfo.TabIndex = 239
        Me.tsInfo.Text = "ToolStrip1"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Image = CType(resources.GetObject("tsbSave.Image"), System.Drawing.Image)
        Me.tsbSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(28, 28)
        Me.tsbSave.Text = "Delete"
        Me.tsbSave.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbExit
        '
        Me.tsbExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbExit.Image = CType(resources.GetObject("tsbExit.Image"), System.Drawing.Image)
        Me.tsbExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExit.Name = "tsbExit"
        Me.tsbExit.Size = New System.Drawing.Size(28, 28)
        Me.tsbExit.Text = "Delete"
        Me.tsbExit.ToolTipText = "Delete [Ctrl+F8]"
        '
        'tsbClear
        '
        Me.tsbClear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClear.Image = CType(resources.GetObject("tsbClear.Image"), System.Drawing.Image)
        Me.tsbClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClear.Name = "tsbClear"
        Me.tsbClear.Size = New System.Drawing.Size(28, 28)
        Me.tsbClear.Text = "Delete"
        Me.tsbClear.ToolTipText = "Delete [Ctrl+F8]"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDelete.Image = CType(resources.GetObject("tsbDelete.Image"), System.Drawing.Image)
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(28, 28)
        Me.tsbDelete.Text = "Delete"
        Me.tsbDelete.ToolTipText = "Delete [Ctrl+F8]"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'tsbPrintScreen
        '
        Me.tsbPrintScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrintScreen.Image = CType(resources.GetObject("tsbPrintScreen.Image"), System.Drawing.Image)
        Me.tsbPrintScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintScreen.Name = "tsbPrintScreen"
        Me.tsbPrintScreen.Size = New System.Drawing.Size(28, 28)
        Me.tsbPrintScreen.Text = "Delete"
        Me.tsbPrintScreen.ToolTipText = "Delete [Ctrl+F8]"
        '
        'ssStatus
        '
        Me.ssStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.ssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslStatus, Me.tslAudit})
        Me.ssStatus.Location = New System.Drawing.Point(0, 55)
        Me.ssStatus.Name = "ssStatus"
        Me.ssStatus.Size = New System.Drawing.Size(774, 22)
        Me.ssStatus.TabIndex = 240
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(680, 17)
        Me.tslStatus.Spring = True
        Me.tslStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tslAudit
        '
        Me.tslAudit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tslAudit.ForeColor = System.Drawing.Color.Blue
        Me.tslAudit.Image = CType(resources.GetObject("tslAudit.Image"), System.Drawing.Image)
        Me.tslAudit.IsLink = True
        Me.tslAudit.Name = "tslAudit"
        Me.tslAudit.Size = New System.Drawing.Size(79, 17)
        Me.tslAudit.Text = "Audit Info"
        '
        'cboSiblings
        '
        Me.cboSiblings.AssociateLabel = Nothing
        Me.cboSiblings.AssociateLabelAutoSize = False
        Me.cboSiblings.AssociateLabelHighlightOnFocus = False
        Me.cboSiblings.AssociateLabelPadding = 0
        Me.cboSiblings.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QSSAssociateLabelPositions_Top
        Me.cboSiblings.AssociateLabelText = Nothing
        Me.cboSiblings.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboSiblings.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSiblings.BackColor = System.Drawing.Color.White
        Me.cboSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiblings.Editable = True
        Me.cboSiblings.FormattingEnabled = True
        Me.cboSiblings.GrowOnGotFocus = False
        Me.cboSiblings.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.cboSiblings.HasAssociateLabel = False
        Me.cboSiblings.IsMasterFile = False
        Me.cboSiblings.Location = New System.Drawing.Point(189, 115)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(147, 21)
        Me.cboSiblings.TabIndex = 317
        '
        'QssLabel1
        '
        Me.QssLabel1.AutoSize = True
        Me.QssLabel1.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel1.BorderWidth = 1.3!
        Me.QssLabel1.Location = New System.Drawing.Point(97, 118)
        Me.QssLabel1.Name = "QssLabel1"
        Me.QssLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel1.Size = New System.Drawing.Size(86, 13)
        Me.QssLabel1.TabIndex = 318
        Me.QssLabel1.Text = "Package Codes:"
        Me.QssLabel1.WillDrawBorder = True
        '
        'QssLabel2
        '
        Me.QssLabel2.AutoSize = True
        Me.QssLabel2.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel2.BorderWidth = 1.3!
        Me.QssLabel2.Location = New System.Drawing.Point(102, 145)
        Me.QssLabel2.Name = "QssLabel2"
        Me.QssLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel2.Size = New System.Drawing.Size(81, 13)
        Me.QssLabel2.TabIndex = 320
        Me.QssLabel2.Text = "Package Code:"
        Me.QssLabel2.WillDrawBorder = True
        '
        'txtCode
        '
        Me.txtCode.AllowNegativeNumbers = False
        Me.txtCode.AssociateLabel = Nothing
        Me.txtCode.AssociateLabelAutoSize = False
        Me.txtCode.AssociateLabelHighlightOnFocus = False
        Me.txtCode.AssociateLabelPadding = 0
        Me.txtCode.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QSSAssociateLabelPositions_Top
        Me.txtCode.AssociateLabelText = Nothing
        Me.txtCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCode.ChangeBackColorOnFocus = True
        Me.txtCode.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.txtCode.Editable = True
        Me.txtCode.EnforceLowerCase = False
        Me.txtCode.EnforceNormalCase = False
        Me.txtCode.EnforceUpperCase = False
        Me.txtCode.HasAssociateLabel = False
        Me.txtCode.Location = New System.Drawing.Point(189, 142)
        Me.txtCode.MaxLength = 2
        Me.txtCode.MoneyPrecision = 2
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(35, 20)
        Me.txtCode.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCode.StripTabsFromClipboardText = True
        Me.txtCode.TabIndex = 0
        '
        'QssLabel3
        '
        Me.QssLabel3.AutoSize = True
        Me.QssLabel3.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel3.BorderWidth = 1.3!
        Me.QssLabel3.Location = New System.Drawing.Point(99, 171)
        Me.QssLabel3.Name = "QssLabel3"
        Me.QssLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel3.Size = New System.Drawing.Size(84, 13)
        Me.QssLabel3.TabIndex = 322
        Me.QssLabel3.Text = "Package Name:"
        Me.QssLabel3.WillDrawBorder = True
        '
        'txtName
        '
        Me.txtName.AllowNegativeNumbers = False
        Me.txtName.AssociateLabel = Nothing
        Me.txtName.AssociateLabelAutoSize = False
        Me.txtName.AssociateLabelHighlightOnFocus = False
        Me.txtName.AssociateLabelPadding = 0
        Me.txtName.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QSSAssociateLabelPositions_Top
        Me.txtName.AssociateLabelText = Nothing
        Me.txtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtName.ChangeBackColorOnFocus = True
        Me.txtName.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.txtName.Editable = True
        Me.txtName.EnforceLowerCase = False
        Me.txtName.EnforceNormalCase = False
        Me.txtName.EnforceUpperCase = False
        Me.txtName.HasAssociateLabel = False
        Me.txtName.Location = New System.Drawing.Point(189, 168)
        Me.txtName.MaxLength = 30
        Me.txtName.MoneyPrecision = 2
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(270, 20)
        Me.txtName.StripTabsAndNewlinesFromClipboardText = False
        Me.txtName.StripTabsFromClipboardText = True
        Me.txtName.TabIndex = 1
        '
        'QssLabel4
        '
        Me.QssLabel4.AutoSize = True
        Me.QssLabel4.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel4.BorderWidth = 1.3!
        Me.QssLabel4.Location = New System.Drawing.Point(114, 197)
        Me.QssLabel4.Name = "QssLabel4"
        Me.QssLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel4.Size = New System.Drawing.Size(69, 13)
        Me.QssLabel4.TabIndex = 324
        Me.QssLabel4.Text = "Abbreviation:"
        Me.QssLabel4.WillDrawBorder = True
        '
        'txtAbbrev
        '
        Me.txtAbbrev.AllowNegativeNumbers = False
        Me.txtAbbrev.AssociateLabel = Nothing
        Me.txtAbbrev.AssociateLabelAutoSize = False
        Me.txtAbbrev.AssociateLabelHighlightOnFocus = False
        Me.txtAbbrev.AssociateLabelPadding = 0
        Me.txtAbbrev.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QSSAssociateLabelPositions_Top
        Me.txtAbbrev.AssociateLabelText = ""
        Me.txtAbbrev.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAbbrev.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAbbrev.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtAbbrev.ChangeBackColorOnFocus = True
        Me.txtAbbrev.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.txtAbbrev.Editable = True
        Me.txtAbbrev.EnforceLowerCase = False
        Me.txtAbbrev.EnforceNormalCase = False
        Me.txtAbbrev.EnforceUpperCase = False
        Me.txtAbbrev.HasAssociateLabel = False
        Me.txtAbbrev.Location = New System.Drawing.Point(189, 194)
        Me.txtAbbrev.MaxLength = 8
        Me.txtAbbrev.MoneyPrecision = 2
        Me.txtAbbrev.Name = "txtAbbrev"
        Me.txtAbbrev.Size = New System.Drawing.Size(108, 20)
        Me.txtAbbrev.StripTabsAndNewlinesFromClipboardText = False
        Me.txtAbbrev.StripTabsFromClipboardText = True
        Me.txtAbbrev.TabIndex = 2
        '
        'qcboCoverageLevel
        '
        Me.qcboCoverageLevel.AssociateLabel = Nothing
        Me.qcboCoverageLevel.AssociateLabelAutoSize = False
        Me.qcboCoverageLevel.AssociateLabelHighlightOnFocus = False
        Me.qcboCoverageLevel.AssociateLabelPadding = 0
        Me.qcboCoverageLevel.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QSSAssociateLabelPositions_Top
        Me.qcboCoverageLevel.AssociateLabelText = Nothing
        Me.qcboCoverageLevel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcboCoverageLevel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcboCoverageLevel.BackColor = System.Drawing.Color.White
        Me.qcboCoverageLevel.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcboCoverageLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcboCoverageLevel.Editable = True
        Me.qcboCoverageLevel.FormattingEnabled = True
        Me.qcboCoverageLevel.GrowOnGotFocus = False
        Me.qcboCoverageLevel.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.qcboCoverageLevel.HasAssociateLabel = False
        Me.qcboCoverageLevel.IsMasterFile = False
        Me.qcboCoverageLevel.Location = New System.Drawing.Point(189, 220)
        Me.qcboCoverageLevel.Name = "qcboCoverageLevel"
        Me.qcboCoverageLevel.Size = New System.Drawing.Size(147, 21)
        Me.qcboCoverageLevel.TabIndex = 3
        '
        'QssLabel5
        '
        Me.QssLabel5.AutoSize = True
        Me.QssLabel5.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel5.BorderWidth = 1.3!
        Me.QssLabel5.Location = New System.Drawing.Point(61, 223)
        Me.QssLabel5.Name = "QssLabel5"
        Me.QssLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel5.Size = New System.Drawing.Size(122, 13)
        Me.QssLabel5.TabIndex = 327
        Me.QssLabel5.Text = "Default Coverage Level:"
        Me.QssLabel5.WillDrawBorder = True
        '
        'qcboFTE
        '
        Me.qcboFTE.AssociateLabel = Nothing
        Me.qcboFTE.AssociateLabelAutoSize = False
        Me.qcboFTE.AssociateLabelHighlightOnFocus = False
        Me.qcboFTE.AssociateLabelPadding = 0
        Me.qcboFTE.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QSSAssociateLabelPositions_Top
        Me.qcboFTE.AssociateLabelText = Nothing
        Me.qcboFTE.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcboFTE.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcboFTE.BackColor = System.Drawing.Color.White
        Me.qcboFTE.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcboFTE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcboFTE.Editable = True
        Me.qcboFTE.FormattingEnabled = True
        Me.qcboFTE.GrowOnGotFocus = False
        Me.qcboFTE.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.qcboFTE.HasAssociateLabel = False
        Me.qcboFTE.IsMasterFile = False
        Me.qcboFTE.Location = New System.Drawing.Point(117, 247)
        Me.qcboFTE.Name = "qcboFTE"
        Me.qcboFTE.Size = New System.Drawing.Size(147, 21)
        Me.qcboFTE.TabIndex = 4
        '
        'QssLabel6
        '
        Me.QssLabel6.AutoSize = True
        Me.QssLabel6.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel6.BorderWidth = 1.3!
        Me.QssLabel6.Location = New System.Drawing.Point(13, 250)
        Me.QssLabel6.Name = "QssLabel6"
        Me.QssLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel6.Size = New System.Drawing.Size(98, 13)
        Me.QssLabel6.TabIndex = 329
        Me.QssLabel6.Text = "Default rules:  FTE "
        Me.QssLabel6.WillDrawBorder = True
        '
        'qcboFTELock
        '
        Me.qcboFTELock.AssociateLabel = Nothing
        Me.qcboFTELock.AssociateLabelAutoSize = False
        Me.qcboFTELock.AssociateLabelHighlightOnFocus = False
        Me.qcboFTELock.AssociateLabelPadding = 0
        Me.qcboFTELock.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QSSAssociateLabelPositions_Top
        Me.qcboFTELock.AssociateLabelText = Nothing
        Me.qcboFTELock.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcboFTELock.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcboFTELock.BackColor = System.Drawing.Color.White
        Me.qcboFTELock.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcboFTELock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcboFTELock.Editable = True
        Me.qcboFTELock.FormattingEnabled = True
        Me.qcboFTELock.GrowOnGotFocus = False
        Me.qcboFTELock.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.qcboFTELock.HasAssociateLabel = False
        Me.qcboFTELock.IsMasterFile = False
        Me.qcboFTELock.Location = New System.Drawing.Point(373, 247)
        Me.qcboFTELock.Name = "qcboFTELock"
        Me.qcboFTELock.Size = New System.Drawing.Size(147, 21)
        Me.qcboFTELock.TabIndex = 5
        '
        'QssLabel7
        '
        Me.QssLabel7.AutoSize = True
        Me.QssLabel7.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel7.BorderWidth = 1.3!
        Me.QssLabel7.Location = New System.Drawing.Point(285, 250)
        Me.QssLabel7.Name = "QssLabel7"
        Me.QssLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel7.Size = New System.Drawing.Size(82, 13)
        Me.QssLabel7.TabIndex = 331
        Me.QssLabel7.Text = "FTE Lock Rule:"
        Me.QssLabel7.WillDrawBorder = True
        '
        'qcboAmounts
        '
        Me.qcboAmounts.AssociateLabel = Nothing
        Me.qcboAmounts.AssociateLabelAutoSize = False
        Me.qcboAmounts.AssociateLabelHighlightOnFocus = False
        Me.qcboAmounts.AssociateLabelPadding = 0
        Me.qcboAmounts.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QSSAssociateLabelPositions_Top
        Me.qcboAmounts.AssociateLabelText = Nothing
        Me.qcboAmounts.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcboAmounts.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcboAmounts.BackColor = System.Drawing.Color.White
        Me.qcboAmounts.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcboAmounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcboAmounts.Editable = True
        Me.qcboAmounts.FormattingEnabled = True
        Me.qcboAmounts.GrowOnGotFocus = False
        Me.qcboAmounts.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.qcboAmounts.HasAssociateLabel = False
        Me.qcboAmounts.IsMasterFile = False
        Me.qcboAmounts.Location = New System.Drawing.Point(600, 247)
        Me.qcboAmounts.Name = "qcboAmounts"
        Me.qcboAmounts.Size = New System.Drawing.Size(147, 21)
        Me.qcboAmounts.TabIndex = 6
        '
        'QssLabel8
        '
        Me.QssLabel8.AutoSize = True
        Me.QssLabel8.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel8.BorderWidth = 1.3!
        Me.QssLabel8.Location = New System.Drawing.Point(543, 250)
        Me.QssLabel8.Name = "QssLabel8"
        Me.QssLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel8.Size = New System.Drawing.Size(51, 13)
        Me.QssLabel8.TabIndex = 333
        Me.QssLabel8.Text = "Amounts:"
        Me.QssLabel8.WillDrawBorder = True
        '
        'qcboSalary
        '
        Me.qcboSalary.AssociateLabel = Nothing
        Me.qcboSalary.AssociateLabelAutoSize = False
        Me.qcboSalary.AssociateLabelHighlightOnFocus = False
        Me.qcboSalary.AssociateLabelPadding = 0
        Me.qcboSalary.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QSSAssociateLabelPositions_Top
        Me.qcboSalary.AssociateLabelText = Nothing
        Me.qcboSalary.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcboSalary.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcboSalary.BackColor = System.Drawing.Color.White
        Me.qcboSalary.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcboSalary.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcboSalary.Editable = True
        Me.qcboSalary.FormattingEnabled = True
        Me.qcboSalary.GrowOnGotFocus = False
        Me.qcboSalary.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.qcboSalary.HasAssociateLabel = False
        Me.qcboSalary.IsMasterFile = False
        Me.qcboSalary.Location = New System.Drawing.Point(373, 274)
        Me.qcboSalary.Name = "qcboSalary"
        Me.qcboSalary.Size = New System.Drawing.Size(147, 21)
        Me.qcboSalary.TabIndex = 7
        '
        'QssLabel9
        '
        Me.QssLabel9.AutoSize = True
        Me.QssLabel9.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel9.BorderWidth = 1.3!
        Me.QssLabel9.Location = New System.Drawing.Point(328, 277)
        Me.QssLabel9.Name = "QssLabel9"
        Me.QssLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel9.Size = New System.Drawing.Size(39, 13)
        Me.QssLabel9.TabIndex = 335
        Me.QssLabel9.Text = "Salary:"
        Me.QssLabel9.WillDrawBorder = True
        '
        'qcboSalaryLock
        '
        Me.qcboSalaryLock.AssociateLabel = Nothing
        Me.qcboSalaryLock.AssociateLabelAutoSize = False
        Me.qcboSalaryLock.AssociateLabelHighlightOnFocus = False
        Me.qcboSalaryLock.AssociateLabelPadding = 0
        Me.qcboSalaryLock.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QSSAssociateLabelPositions_Top
        Me.qcboSalaryLock.AssociateLabelText = Nothing
        Me.qcboSalaryLock.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcboSalaryLock.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcboSalaryLock.BackColor = System.Drawing.Color.White
        Me.qcboSalaryLock.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcboSalaryLock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcboSalaryLock.Editable = True
        Me.qcboSalaryLock.FormattingEnabled = True
        Me.qcboSalaryLock.GrowOnGotFocus = False
        Me.qcboSalaryLock.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.qcboSalaryLock.HasAssociateLabel = False
        Me.qcboSalaryLock.IsMasterFile = False
        Me.qcboSalaryLock.Location = New System.Drawing.Point(600, 274)
        Me.qcboSalaryLock.Name = "qcboSalaryLock"
        Me.qcboSalaryLock.Size = New System.Drawing.Size(147, 21)
        Me.qcboSalaryLock.TabIndex = 8
        '
        'QssLabel10
        '
        Me.QssLabel10.AutoSize = True
        Me.QssLabel10.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel10.BorderWidth = 1.3!
        Me.QssLabel10.Location = New System.Drawing.Point(528, 277)
        Me.QssLabel10.Name = "QssLabel10"
        Me.QssLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel10.Size = New System.Drawing.Size(66, 13)
        Me.QssLabel10.TabIndex = 337
        Me.QssLabel10.Text = "Salary Lock:"
        Me.QssLabel10.WillDrawBorder = True
        '
        'QssLabel11
        '
        Me.QssLabel11.AutoSize = True
        Me.QssLabel11.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel11.BorderWidth = 1.3!
        Me.QssLabel11.Location = New System.Drawing.Point(13, 304)
        Me.QssLabel11.Name = "QssLabel11"
        Me.QssLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel11.Size = New System.Drawing.Size(72, 13)
        Me.QssLabel11.TabIndex = 338
        Me.QssLabel11.Text = "Default Flags:"
        Me.QssLabel11.WillDrawBorder = True
        '
        'qcboSect125
        '
        Me.qcboSect125.AssociateLabel = Nothing
        Me.qcboSect125.AssociateLabelAutoSize = False
        Me.qcboSect125.AssociateLabelHighlightOnFocus = False
        Me.qcboSect125.AssociateLabelPadding = 0
        Me.qcboSect125.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QSSAssociateLabelPositions_Top
        Me.qcboSect125.AssociateLabelText = Nothing
        Me.qcboSect125.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcboSect125.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcboSect125.BackColor = System.Drawing.Color.White
        Me.qcboSect125.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcboSect125.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcboSect125.Editable = True
        Me.qcboSect125.FormattingEnabled = True
        Me.qcboSect125.GrowOnGotFocus = False
        Me.qcboSect125.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.qcboSect125.HasAssociateLabel = False
        Me.qcboSect125.IsMasterFile = False
        Me.qcboSect125.Location = New System.Drawing.Point(169, 300)
        Me.qcboSect125.Name = "qcboSect125"
        Me.qcboSect125.Size = New System.Drawing.Size(55, 21)
        Me.qcboSect125.TabIndex = 9
        '
        'QssLabel12
        '
        Me.QssLabel12.AutoSize = True
        Me.QssLabel12.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel12.BorderWidth = 1.3!
        Me.QssLabel12.Location = New System.Drawing.Point(110, 303)
        Me.QssLabel12.Name = "QssLabel12"
        Me.QssLabel12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel12.Size = New System.Drawing.Size(53, 13)
        Me.QssLabel12.TabIndex = 340
        Me.QssLabel12.Text = "Sect 125:"
        Me.QssLabel12.WillDrawBorder = True
        '
        'qchkPrimaryCoverage
        '
        Me.qchkPrimaryCoverage.AutoSize = True
        Me.qchkPrimaryCoverage.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkPrimaryCoverage.Location = New System.Drawing.Point(255, 304)
        Me.qchkPrimaryCoverage.Name = "qchkPrimaryCoverage"
        Me.qchkPrimaryCoverage.Size = New System.Drawing.Size(112, 17)
        Me.qchkPrimaryCoverage.TabIndex = 10
        Me.qchkPrimaryCoverage.Text = "Primary Coverage:"
        Me.qchkPrimaryCoverage.UseVisualStyleBackColor = True
        '
        'qcboCobraFlag
        '
        Me.qcboCobraFlag.AssociateLabel = Nothing
        Me.qcboCobraFlag.AssociateLabelAutoSize = False
        Me.qcboCobraFlag.AssociateLabelHighlightOnFocus = False
        Me.qcboCobraFlag.AssociateLabelPadding = 0
        Me.qcboCobraFlag.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QSSAssociateLabelPositions_Top
        Me.qcboCobraFlag.AssociateLabelText = Nothing
        Me.qcboCobraFlag.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcboCobraFlag.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcboCobraFlag.BackColor = System.Drawing.Color.White
        Me.qcboCobraFlag.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcboCobraFlag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcboCobraFlag.Editable = True
        Me.qcboCobraFlag.FormattingEnabled = True
        Me.qcboCobraFlag.GrowOnGotFocus = False
        Me.qcboCobraFlag.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.None
        Me.qcboCobraFlag.HasAssociateLabel = False
        Me.qcboCobraFlag.IsMasterFile = False
        Me.qcboCobraFlag.Location = New System.Drawing.Point(465, 301)
        Me.qcboCobraFlag.Name = "qcboCobraFlag"
        Me.qcboCobraFlag.Size = New System.Drawing.Size(55, 21)
        Me.qcboCobraFlag.TabIndex = 11
        '
        'QssLabel13
        '
        Me.QssLabel13.AutoSize = True
        Me.QssLabel13.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel13.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel13.BorderWidth = 1.3!
        Me.QssLabel13.Location = New System.Drawing.Point(398, 304)
        Me.QssLabel13.Name = "QssLabel13"
        Me.QssLabel13.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel13.Size = New System.Drawing.Size(61, 13)
        Me.QssLabel13.TabIndex = 343
        Me.QssLabel13.Text = "Cobra Flag:"
        Me.QssLabel13.WillDrawBorder = True
        '
        'QssLabel14
        '
        Me.QssLabel14.AutoSize = True
        Me.QssLabel14.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel14.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel14.BorderWidth = 1.3!
        Me.QssLabel14.Location = New System.Drawing.Point(575, 304)
        Me.QssLabel14.Name = "QssLabel14"
        Me.QssLabel14.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel14.Size = New System.Drawing.Size(19, 13)
        Me.QssLabel14.TabIndex = 345
        Me.QssLabel14.Text = "M:"
        Me.QssLabel14.WillDrawBorder = True
        '
        'txtM
        '
        Me.txtM.AllowNegativeNumbers = False
        Me.txtM.AssociateLabel = Nothing
        Me.txtM.AssociateLabelAutoSize = False
        Me.txtM.AssociateLabelHighlightOnFocus = False
        Me.txtM.AssociateLabelPadding = 0
        Me.txtM.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QSSAssociateLabelPositions_Top
        Me.txtM.AssociateLabelText = Nothing
        Me.txtM.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtM.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtM.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtM.ChangeBackColorOnFocus = True
        Me.txtM.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.txtM.Editable = True
        Me.txtM.EnforceLowerCase = False
        Me.txtM.EnforceNormalCase = False
        Me.txtM.EnforceUpperCase = False
        Me.txtM.HasAssociateLabel = False
        Me.txtM.Location = New System.Drawing.Point(600, 301)
        Me.txtM.MaxLength = 2
        Me.txtM.MoneyPrecision = 2
        Me.txtM.Name = "txtM"
        Me.txtM.Size = New System.Drawing.Size(35, 20)
        Me.txtM.StripTabsAndNewlinesFromClipboardText = False
        Me.txtM.StripTabsFromClipboardText = True
        Me.txtM.TabIndex = 12
        '
        'QssLabel15
        '
        Me.QssLabel15.AutoSize = True
        Me.QssLabel15.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel15.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel15.BorderWidth = 1.3!
        Me.QssLabel15.Location = New System.Drawing.Point(687, 304)
        Me.QssLabel15.Name = "QssLabel15"
        Me.QssLabel15.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel15.Size = New System.Drawing.Size(18, 13)
        Me.QssLabel15.TabIndex = 347
        Me.QssLabel15.Text = "D:"
        Me.QssLabel15.WillDrawBorder = True
        '
        'txtD
        '
        Me.txtD.AllowNegativeNumbers = False
        Me.txtD.AssociateLabel = Nothing
        Me.txtD.AssociateLabelAutoSize = False
        Me.txtD.AssociateLabelHighlightOnFocus = False
        Me.txtD.AssociateLabelPadding = 0
        Me.txtD.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.QSSAssociateLabelPositions_Top
        Me.txtD.AssociateLabelText = Nothing
        Me.txtD.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtD.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtD.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtD.ChangeBackColorOnFocus = True
        Me.txtD.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.txtD.Editable = True
        Me.txtD.EnforceLowerCase = False
        Me.txtD.EnforceNormalCase = False
        Me.txtD.EnforceUpperCase = False
        Me.txtD.HasAssociateLabel = False
        Me.txtD.Location = New System.Drawing.Point(712, 301)
        Me.txtD.MaxLength = 2
        Me.txtD.MoneyPrecision = 2
        Me.txtD.Name = "txtD"
        Me.txtD.Size = New System.Drawing.Size(35, 20)
        Me.txtD.StripTabsAndNewlinesFromClipboardText = False
        Me.txtD.StripTabsFromClipboardText = True
        Me.txtD.TabIndex = 13
        '
        'qgrdPlanCode
        '
        Me.qgrdPlanCode.AllowAddNew = False
        Me.qgrdPlanCode.AllowUserToAddRows = False
        Me.qgrdPlanCode.AllowUserToDeleteRows = False
        Me.qgrdPlanCode.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdPlanCode.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.qgrdPlanCode.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qgrdPlanCode.AutoTabInReadOnlyCell = False
        Me.qgrdPlanCode.ChangeCellOnRightClick = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdPlanCode.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.qgrdPlanCode.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdPlanCode.ColumnType = QSSSystem.GUI.Controls.QSSGridNET.GridColumnType.ComboTextBox
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdPlanCode.DefaultCellStyle = DataGridViewCellStyle9
        Me.qgrdPlanCode.Editable = True
        Me.qgrdPlanCode.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgrdPlanCode.FileSaveLocation = Nothing
        Me.qgrdPlanCode.GlobalGLDSYSDistrict = Nothing
        Me.qgrdPlanCode.GridBold = False
        Me.qgrdPlanCode.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdPlanCode.GrowingCombo = False
        Me.qgrdPlanCode.HeaderBold = False
        Me.qgrdPlanCode.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdPlanCode.ImportAllowFixedLengthFile = False
        Me.qgrdPlanCode.ImportAppendData = True
        Me.qgrdPlanCode.ImportBypassRowsWithDuplicateData = False
        Me.qgrdPlanCode.ImportColumns = 0
        Me.qgrdPlanCode.ImportFileLocation = Nothing
        Me.qgrdPlanCode.ImportFixedLengthFileFilter = ""
        Me.qgrdPlanCode.ImportFixedLengthFileFilterCol = -1
        Me.qgrdPlanCode.ImportMaximumRows = 10000
        Me.qgrdPlanCode.ImportProcessEveryAcctLine = False
        Me.qgrdPlanCode.ImportRemoveHeader = True
        Me.qgrdPlanCode.ImportReturnFixedLengthFileRow = False
        Me.qgrdPlanCode.InterceptTabs = True
        Me.qgrdPlanCode.JustCalculateNoOfPages = False
        Me.qgrdPlanCode.Location = New System.Drawing.Point(117, 341)
        Me.qgrdPlanCode.Name = "qgrdPlanCode"
        Me.qgrdPlanCode.Persistence = False
        Me.qgrdPlanCode.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdPlanCode.ProcessBackTabKeyPressed = False
        Me.qgrdPlanCode.RowHeadersVisible = False
        Me.qgrdPlanCode.RowHeight = 22
        Me.qgrdPlanCode.Size = New System.Drawing.Size(504, 243)
        Me.qgrdPlanCode.SmartCombo = False
        Me.qgrdPlanCode.TabIndex = 14
        Me.qgrdPlanCode.WordWrap = True
        '
        'frmBMPKMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 610)
        Me.Controls.Add(Me.qgrdPlanCode)
        Me.Controls.Add(Me.QssLabel15)
        Me.Controls.Add(Me.txtD)
        Me.Controls.Add(Me.QssLabel14)
        Me.Controls.Add(Me.txtM)
        Me.Controls.Add(Me.qcboCobraFlag)
        Me.Controls.Add(Me.QssLabel13)
        Me.Controls.Add(Me.qchkPrimaryCoverage)
        Me.Controls.Add(Me.qcboSect125)
        Me.Controls.Add(Me.QssLabel12)
        Me.Controls.Add(Me.QssLabel11)
        Me.Controls.Add(Me.qcboSalaryLock)
        Me.Controls.Add(Me.QssLabel10)
        Me.Controls.Add(Me.qcboSalary)
        Me.Controls.Add(Me.QssLabel9)
        Me.Controls.Add(Me.qcboAmounts)
        Me.Controls.Add(Me.QssLabel8)
        Me.Controls.Add(Me.qcboFTELock)
        Me.Controls.Add(Me.QssLabel7)
        Me.Controls.Add(Me.qcboFTE)
        Me.Controls.Add(Me.QssLabel6)
        Me.Controls.Add(Me.qcboCoverageLevel)
        Me.Controls.Add(Me.QssLabel5)
        Me.Controls.Add(Me.QssLabel4)
        Me.Controls.Add(Me.txtAbbrev)
        Me.Controls.Add(Me.QssLabel3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.QssLabel2)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.QssLabel1)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmBMPKMF"
        Me.Text = "frmBMPKMF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        CType(Me.qgrdPlanCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFirst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLast As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrintScreen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbPrintScreen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tslStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tslAudit As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cboSiblings As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel1 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel2 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents txtCode As QSSSystem.GUI.Controls.QSSTextBox
    Friend WithEvents QssLabel3 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents txtName As QSSSystem.GUI.Controls.QSSTextBox
    Friend WithEvents QssLabel4 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents txtAbbrev As QSSSystem.GUI.Controls.QSSTextBox
    Friend WithEvents qcboCoverageLevel As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel5 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qcboFTE As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel6 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qcboFTELock As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel7 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qcboAmounts As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel8 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qcboSalary As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel9 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qcboSalaryLock As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel10 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel11 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qcboSect125 As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel12 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qchkPrimaryCoverage As System.Windows.Forms.CheckBox
    Friend WithEvents qcboCobraFlag As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel13 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel14 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents txtM As QSSSystem.GUI.Controls.QSSTextBox
    Friend WithEvents QssLabel15 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents txtD As QSSSystem.GUI.Controls.QSSTextBox
    Friend WithEvents qgrdPlanCode As QSSSystem.GUI.Controls.QSSGridNET
End Class
