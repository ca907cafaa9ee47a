<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBMPCMF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBMPCMF))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFirst = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrevious = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNext = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLast = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuClear = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrintScreen = New System.Windows.Forms.ToolStripMenuItem
        Me.tsInfo = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tsbExit = New System.Windows.Forms.ToolStripButton
        Me.tsbClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbFirst = New System.Windows.Forms.ToolStripButton
        Me.tsbPrevious = New System.Windows.Forms.ToolStripButton
        Me.tsbNext = New System.Windows.Forms.ToolStripButton
        Me.tsbLast = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton
        Me.ssStatus = New System.Windows.Forms.StatusStrip
        Me.tslStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.tslAudit = New System.Windows.Forms.ToolStripStatusLabel
        Me.cboSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.lblSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtCode = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtName = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtAbbrev = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qcboPlanType = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qcboCoverageLevel = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtVendorName = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtVolDedNumber = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.txtZIPMail = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.lblZIPMail = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.lblStateMail = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.cmbStateMail = New TELTANORSystem.GUI.Controls.TELTANORComboBox
        Me.lblCityMail = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtCityMail = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qtxtAddress3 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qtxtAddress2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qlblAddress = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qtxtAddress1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qtxtPayeeName = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qdpEffDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.TeltanorDateTimePicker21 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.TeltanorLabel11 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel12 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(624, 24)
        Me.MenuStrip1.TabIndex = 237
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
        Me.tsInfo.Size = New System.Drawing.Size(624, 31)
        Me.tsInfo.TabIndex = 238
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
        Me.ssStatus.Size = New System.Drawing.Size(624, 22)
        Me.ssStatus.TabIndex = 239
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(530, 17)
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
        Me.cboSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.cboSiblings.AssociateLabelText = Nothing
        Me.cboSiblings.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboSiblings.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSiblings.BackColor = System.Drawing.Color.White
        Me.cboSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiblings.Editable = True
        Me.cboSiblings.FormattingEnabled = True
        Me.cboSiblings.GrowOnGotFocus = False
        Me.cboSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cboSiblings.HasAssociateLabel = False
        Me.cboSiblings.IsMasterFile = False
        Me.cboSiblings.Location = New System.Drawing.Point(144, 89)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(147, 21)
        Me.cboSiblings.TabIndex = 314
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(98, 92)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(40, 13)
        Me.lblSiblings.TabIndex = 315
        Me.lblSiblings.Text = "Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(79, 129)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(59, 13)
        Me.TeltanorLabel2.TabIndex = 317
        Me.TeltanorLabel2.Text = "Plan Code:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'txtCode
        '
        Me.txtCode.AllowNegativeNumbers = False
        Me.txtCode.AssociateLabel = Nothing
        Me.txtCode.AssociateLabelAutoSize = False
        Me.txtCode.AssociateLabelHighlightOnFocus = False
        Me.txtCode.AssociateLabelPadding = 0
        Me.txtCode.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.txtCode.AssociateLabelText = Nothing
        Me.txtCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCode.ChangeBackColorOnFocus = True
        Me.txtCode.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.txtCode.Editable = True
        Me.txtCode.EnforceLowerCase = False
        Me.txtCode.EnforceNormalCase = False
        Me.txtCode.EnforceUpperCase = False
        Me.txtCode.HasAssociateLabel = False
        Me.txtCode.Location = New System.Drawing.Point(144, 126)
        Me.txtCode.MaxLength = 4
        Me.txtCode.MoneyPrecision = 2
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(65, 20)
        Me.txtCode.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCode.StripTabsFromClipboardText = True
        Me.txtCode.TabIndex = 316
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(76, 155)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(62, 13)
        Me.TeltanorLabel3.TabIndex = 319
        Me.TeltanorLabel3.Text = "Plan Name:"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'txtName
        '
        Me.txtName.AllowNegativeNumbers = False
        Me.txtName.AssociateLabel = Nothing
        Me.txtName.AssociateLabelAutoSize = False
        Me.txtName.AssociateLabelHighlightOnFocus = False
        Me.txtName.AssociateLabelPadding = 0
        Me.txtName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.txtName.AssociateLabelText = Nothing
        Me.txtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtName.ChangeBackColorOnFocus = True
        Me.txtName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.txtName.Editable = True
        Me.txtName.EnforceLowerCase = False
        Me.txtName.EnforceNormalCase = False
        Me.txtName.EnforceUpperCase = False
        Me.txtName.HasAssociateLabel = False
        Me.txtName.Location = New System.Drawing.Point(144, 152)
        Me.txtName.MaxLength = 30
        Me.txtName.MoneyPrecision = 2
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(270, 20)
        Me.txtName.StripTabsAndNewlinesFromClipboardText = False
        Me.txtName.StripTabsFromClipboardText = True
        Me.txtName.TabIndex = 318
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(69, 181)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(69, 13)
        Me.TeltanorLabel4.TabIndex = 321
        Me.TeltanorLabel4.Text = "Abbreviation:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'txtAbbrev
        '
        Me.txtAbbrev.AllowNegativeNumbers = False
        Me.txtAbbrev.AssociateLabel = Nothing
        Me.txtAbbrev.AssociateLabelAutoSize = False
        Me.txtAbbrev.AssociateLabelHighlightOnFocus = False
        Me.txtAbbrev.AssociateLabelPadding = 0
        Me.txtAbbrev.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.txtAbbrev.AssociateLabelText = ""
        Me.txtAbbrev.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAbbrev.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAbbrev.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtAbbrev.ChangeBackColorOnFocus = True
        Me.txtAbbrev.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.txtAbbrev.Editable = True
        Me.txtAbbrev.EnforceLowerCase = False
        Me.txtAbbrev.EnforceNormalCase = False
        Me.txtAbbrev.EnforceUpperCase = False
        Me.txtAbbrev.HasAssociateLabel = False
        Me.txtAbbrev.Location = New System.Drawing.Point(144, 178)
        Me.txtAbbrev.MaxLength = 8
        Me.txtAbbrev.MoneyPrecision = 2
        Me.txtAbbrev.Name = "txtAbbrev"
        Me.txtAbbrev.Size = New System.Drawing.Size(108, 20)
        Me.txtAbbrev.StripTabsAndNewlinesFromClipboardText = False
        Me.txtAbbrev.StripTabsFromClipboardText = True
        Me.txtAbbrev.TabIndex = 320
        '
        'qcboPlanType
        '
        Me.qcboPlanType.AssociateLabel = Nothing
        Me.qcboPlanType.AssociateLabelAutoSize = False
        Me.qcboPlanType.AssociateLabelHighlightOnFocus = False
        Me.qcboPlanType.AssociateLabelPadding = 0
        Me.qcboPlanType.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.qcboPlanType.AssociateLabelText = Nothing
        Me.qcboPlanType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcboPlanType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcboPlanType.BackColor = System.Drawing.Color.White
        Me.qcboPlanType.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcboPlanType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcboPlanType.Editable = True
        Me.qcboPlanType.FormattingEnabled = True
        Me.qcboPlanType.GrowOnGotFocus = False
        Me.qcboPlanType.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcboPlanType.HasAssociateLabel = False
        Me.qcboPlanType.IsMasterFile = False
        Me.qcboPlanType.Location = New System.Drawing.Point(144, 204)
        Me.qcboPlanType.Name = "qcboPlanType"
        Me.qcboPlanType.Size = New System.Drawing.Size(147, 21)
        Me.qcboPlanType.TabIndex = 322
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(80, 207)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(58, 13)
        Me.TeltanorLabel8.TabIndex = 323
        Me.TeltanorLabel8.Text = "Plan Type:"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'qcboCoverageLevel
        '
        Me.qcboCoverageLevel.AssociateLabel = Nothing
        Me.qcboCoverageLevel.AssociateLabelAutoSize = False
        Me.qcboCoverageLevel.AssociateLabelHighlightOnFocus = False
        Me.qcboCoverageLevel.AssociateLabelPadding = 0
        Me.qcboCoverageLevel.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.qcboCoverageLevel.AssociateLabelText = Nothing
        Me.qcboCoverageLevel.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcboCoverageLevel.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcboCoverageLevel.BackColor = System.Drawing.Color.White
        Me.qcboCoverageLevel.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcboCoverageLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcboCoverageLevel.Editable = True
        Me.qcboCoverageLevel.FormattingEnabled = True
        Me.qcboCoverageLevel.GrowOnGotFocus = False
        Me.qcboCoverageLevel.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.qcboCoverageLevel.HasAssociateLabel = False
        Me.qcboCoverageLevel.IsMasterFile = False
        Me.qcboCoverageLevel.Location = New System.Drawing.Point(144, 231)
        Me.qcboCoverageLevel.Name = "qcboCoverageLevel"
        Me.qcboCoverageLevel.Size = New System.Drawing.Size(147, 21)
        Me.qcboCoverageLevel.TabIndex = 324
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(16, 234)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(122, 13)
        Me.TeltanorLabel1.TabIndex = 325
        Me.TeltanorLabel1.Text = "Default Coverage Level:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(54, 261)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(84, 13)
        Me.TeltanorLabel5.TabIndex = 327
        Me.TeltanorLabel5.Text = "Vendor Number:"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'txtVendorName
        '
        Me.txtVendorName.AllowNegativeNumbers = False
        Me.txtVendorName.AssociateLabel = Nothing
        Me.txtVendorName.AssociateLabelAutoSize = False
        Me.txtVendorName.AssociateLabelHighlightOnFocus = False
        Me.txtVendorName.AssociateLabelPadding = 0
        Me.txtVendorName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.txtVendorName.AssociateLabelText = Nothing
        Me.txtVendorName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVendorName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVendorName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtVendorName.ChangeBackColorOnFocus = True
        Me.txtVendorName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NumbersOnly
        Me.txtVendorName.Editable = True
        Me.txtVendorName.EnforceLowerCase = False
        Me.txtVendorName.EnforceNormalCase = False
        Me.txtVendorName.EnforceUpperCase = False
        Me.txtVendorName.HasAssociateLabel = False
        Me.txtVendorName.Location = New System.Drawing.Point(144, 258)
        Me.txtVendorName.MaxLength = 6
        Me.txtVendorName.MoneyPrecision = 2
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.Size = New System.Drawing.Size(65, 20)
        Me.txtVendorName.StripTabsAndNewlinesFromClipboardText = False
        Me.txtVendorName.StripTabsFromClipboardText = True
        Me.txtVendorName.TabIndex = 326
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(50, 287)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(88, 13)
        Me.TeltanorLabel6.TabIndex = 329
        Me.TeltanorLabel6.Text = "Vol Ded Number:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'txtVolDedNumber
        '
        Me.txtVolDedNumber.AllowNegativeNumbers = False
        Me.txtVolDedNumber.AssociateLabel = Nothing
        Me.txtVolDedNumber.AssociateLabelAutoSize = False
        Me.txtVolDedNumber.AssociateLabelHighlightOnFocus = False
        Me.txtVolDedNumber.AssociateLabelPadding = 0
        Me.txtVolDedNumber.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.txtVolDedNumber.AssociateLabelText = Nothing
        Me.txtVolDedNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVolDedNumber.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVolDedNumber.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtVolDedNumber.ChangeBackColorOnFocus = True
        Me.txtVolDedNumber.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.NumbersOnly
        Me.txtVolDedNumber.Editable = True
        Me.txtVolDedNumber.EnforceLowerCase = False
        Me.txtVolDedNumber.EnforceNormalCase = False
        Me.txtVolDedNumber.EnforceUpperCase = False
        Me.txtVolDedNumber.HasAssociateLabel = False
        Me.txtVolDedNumber.Location = New System.Drawing.Point(144, 284)
        Me.txtVolDedNumber.MaxLength = 4
        Me.txtVolDedNumber.MoneyPrecision = 2
        Me.txtVolDedNumber.Name = "txtVolDedNumber"
        Me.txtVolDedNumber.Size = New System.Drawing.Size(48, 20)
        Me.txtVolDedNumber.StripTabsAndNewlinesFromClipboardText = False
        Me.txtVolDedNumber.StripTabsFromClipboardText = True
        Me.txtVolDedNumber.TabIndex = 328
        '
        'txtZIPMail
        '
        Me.txtZIPMail.AllowNegativeNumbers = False
        Me.txtZIPMail.AssociateLabel = Nothing
        Me.txtZIPMail.AssociateLabelAutoSize = False
        Me.txtZIPMail.AssociateLabelHighlightOnFocus = False
        Me.txtZIPMail.AssociateLabelPadding = 0
        Me.txtZIPMail.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.txtZIPMail.AssociateLabelText = Nothing
        Me.txtZIPMail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtZIPMail.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtZIPMail.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtZIPMail.ChangeBackColorOnFocus = True
        Me.txtZIPMail.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.txtZIPMail.Editable = True
        Me.txtZIPMail.EnforceLowerCase = False
        Me.txtZIPMail.EnforceNormalCase = False
        Me.txtZIPMail.EnforceUpperCase = False
        Me.txtZIPMail.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZIPMail.HasAssociateLabel = False
        Me.txtZIPMail.Location = New System.Drawing.Point(467, 414)
        Me.txtZIPMail.MaxLength = 10
        Me.txtZIPMail.MoneyPrecision = 2
        Me.txtZIPMail.Name = "txtZIPMail"
        Me.txtZIPMail.Size = New System.Drawing.Size(77, 21)
        Me.txtZIPMail.StripTabsAndNewlinesFromClipboardText = True
        Me.txtZIPMail.StripTabsFromClipboardText = True
        Me.txtZIPMail.TabIndex = 340
        Me.txtZIPMail.Tag = "ZIP     "
        '
        'lblZIPMail
        '
        Me.lblZIPMail.AutoSize = True
        Me.lblZIPMail.BorderColor = System.Drawing.Color.Blue
        Me.lblZIPMail.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblZIPMail.BorderWidth = 1.3!
        Me.lblZIPMail.Location = New System.Drawing.Point(434, 418)
        Me.lblZIPMail.Name = "lblZIPMail"
        Me.lblZIPMail.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblZIPMail.Size = New System.Drawing.Size(27, 13)
        Me.lblZIPMail.TabIndex = 343
        Me.lblZIPMail.Tag = "ZIP     "
        Me.lblZIPMail.Text = "ZIP:"
        Me.lblZIPMail.WillDrawBorder = True
        '
        'lblStateMail
        '
        Me.lblStateMail.AutoSize = True
        Me.lblStateMail.BorderColor = System.Drawing.Color.Blue
        Me.lblStateMail.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblStateMail.BorderWidth = 1.3!
        Me.lblStateMail.Location = New System.Drawing.Point(336, 418)
        Me.lblStateMail.Name = "lblStateMail"
        Me.lblStateMail.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblStateMail.Size = New System.Drawing.Size(35, 13)
        Me.lblStateMail.TabIndex = 342
        Me.lblStateMail.Tag = "STATE   "
        Me.lblStateMail.Text = "State:"
        Me.lblStateMail.WillDrawBorder = True
        '
        'cmbStateMail
        '
        Me.cmbStateMail.AssociateLabel = Nothing
        Me.cmbStateMail.AssociateLabelAutoSize = False
        Me.cmbStateMail.AssociateLabelHighlightOnFocus = False
        Me.cmbStateMail.AssociateLabelPadding = 0
        Me.cmbStateMail.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.cmbStateMail.AssociateLabelText = Nothing
        Me.cmbStateMail.BackColor = System.Drawing.Color.White
        Me.cmbStateMail.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbStateMail.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStateMail.Editable = True
        Me.cmbStateMail.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStateMail.FormattingEnabled = True
        Me.cmbStateMail.GrowOnGotFocus = False
        Me.cmbStateMail.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbStateMail.HasAssociateLabel = False
        Me.cmbStateMail.IsMasterFile = False
        Me.cmbStateMail.Location = New System.Drawing.Point(377, 414)
        Me.cmbStateMail.Name = "cmbStateMail"
        Me.cmbStateMail.Size = New System.Drawing.Size(46, 23)
        Me.cmbStateMail.TabIndex = 339
        Me.cmbStateMail.Tag = "STATE   "
        '
        'lblCityMail
        '
        Me.lblCityMail.AutoSize = True
        Me.lblCityMail.BorderColor = System.Drawing.Color.Blue
        Me.lblCityMail.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblCityMail.BorderWidth = 1.3!
        Me.lblCityMail.Location = New System.Drawing.Point(111, 418)
        Me.lblCityMail.Name = "lblCityMail"
        Me.lblCityMail.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblCityMail.Size = New System.Drawing.Size(27, 13)
        Me.lblCityMail.TabIndex = 341
        Me.lblCityMail.Tag = "CITY    "
        Me.lblCityMail.Text = "City:"
        Me.lblCityMail.WillDrawBorder = True
        '
        'txtCityMail
        '
        Me.txtCityMail.AllowNegativeNumbers = False
        Me.txtCityMail.AssociateLabel = Nothing
        Me.txtCityMail.AssociateLabelAutoSize = False
        Me.txtCityMail.AssociateLabelHighlightOnFocus = False
        Me.txtCityMail.AssociateLabelPadding = 0
        Me.txtCityMail.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.txtCityMail.AssociateLabelText = Nothing
        Me.txtCityMail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCityMail.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCityMail.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCityMail.ChangeBackColorOnFocus = True
        Me.txtCityMail.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.txtCityMail.Editable = True
        Me.txtCityMail.EnforceLowerCase = False
        Me.txtCityMail.EnforceNormalCase = False
        Me.txtCityMail.EnforceUpperCase = False
        Me.txtCityMail.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCityMail.HasAssociateLabel = False
        Me.txtCityMail.Location = New System.Drawing.Point(144, 414)
        Me.txtCityMail.MaxLength = 18
        Me.txtCityMail.MoneyPrecision = 2
        Me.txtCityMail.Name = "txtCityMail"
        Me.txtCityMail.Size = New System.Drawing.Size(163, 21)
        Me.txtCityMail.StripTabsAndNewlinesFromClipboardText = True
        Me.txtCityMail.StripTabsFromClipboardText = True
        Me.txtCityMail.TabIndex = 338
        Me.txtCityMail.Tag = "CITY    "
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(99, 391)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(39, 13)
        Me.TeltanorLabel7.TabIndex = 337
        Me.TeltanorLabel7.Text = "Line 3:"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'qtxtAddress3
        '
        Me.qtxtAddress3.AllowNegativeNumbers = False
        Me.qtxtAddress3.AssociateLabel = Nothing
        Me.qtxtAddress3.AssociateLabelAutoSize = False
        Me.qtxtAddress3.AssociateLabelHighlightOnFocus = False
        Me.qtxtAddress3.AssociateLabelPadding = 0
        Me.qtxtAddress3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.qtxtAddress3.AssociateLabelText = Nothing
        Me.qtxtAddress3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAddress3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAddress3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAddress3.ChangeBackColorOnFocus = True
        Me.qtxtAddress3.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtxtAddress3.Editable = True
        Me.qtxtAddress3.EnforceLowerCase = False
        Me.qtxtAddress3.EnforceNormalCase = False
        Me.qtxtAddress3.EnforceUpperCase = False
        Me.qtxtAddress3.HasAssociateLabel = False
        Me.qtxtAddress3.Location = New System.Drawing.Point(144, 388)
        Me.qtxtAddress3.MaxLength = 30
        Me.qtxtAddress3.MoneyPrecision = 2
        Me.qtxtAddress3.Name = "qtxtAddress3"
        Me.qtxtAddress3.Size = New System.Drawing.Size(279, 20)
        Me.qtxtAddress3.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAddress3.StripTabsFromClipboardText = True
        Me.qtxtAddress3.TabIndex = 336
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(99, 365)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(39, 13)
        Me.TeltanorLabel9.TabIndex = 335
        Me.TeltanorLabel9.Text = "Line 2:"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'qtxtAddress2
        '
        Me.qtxtAddress2.AllowNegativeNumbers = False
        Me.qtxtAddress2.AssociateLabel = Nothing
        Me.qtxtAddress2.AssociateLabelAutoSize = False
        Me.qtxtAddress2.AssociateLabelHighlightOnFocus = False
        Me.qtxtAddress2.AssociateLabelPadding = 0
        Me.qtxtAddress2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.qtxtAddress2.AssociateLabelText = Nothing
        Me.qtxtAddress2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAddress2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAddress2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAddress2.ChangeBackColorOnFocus = True
        Me.qtxtAddress2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtxtAddress2.Editable = True
        Me.qtxtAddress2.EnforceLowerCase = False
        Me.qtxtAddress2.EnforceNormalCase = False
        Me.qtxtAddress2.EnforceUpperCase = False
        Me.qtxtAddress2.HasAssociateLabel = False
        Me.qtxtAddress2.Location = New System.Drawing.Point(144, 362)
        Me.qtxtAddress2.MaxLength = 30
        Me.qtxtAddress2.MoneyPrecision = 2
        Me.qtxtAddress2.Name = "qtxtAddress2"
        Me.qtxtAddress2.Size = New System.Drawing.Size(279, 20)
        Me.qtxtAddress2.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAddress2.StripTabsFromClipboardText = True
        Me.qtxtAddress2.TabIndex = 334
        '
        'qlblAddress
        '
        Me.qlblAddress.AutoSize = True
        Me.qlblAddress.BorderColor = System.Drawing.Color.Blue
        Me.qlblAddress.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblAddress.BorderWidth = 1.3!
        Me.qlblAddress.Location = New System.Drawing.Point(90, 339)
        Me.qlblAddress.Name = "qlblAddress"
        Me.qlblAddress.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblAddress.Size = New System.Drawing.Size(48, 13)
        Me.qlblAddress.TabIndex = 333
        Me.qlblAddress.Text = "Address:"
        Me.qlblAddress.WillDrawBorder = True
        '
        'qtxtAddress1
        '
        Me.qtxtAddress1.AllowNegativeNumbers = False
        Me.qtxtAddress1.AssociateLabel = Nothing
        Me.qtxtAddress1.AssociateLabelAutoSize = False
        Me.qtxtAddress1.AssociateLabelHighlightOnFocus = False
        Me.qtxtAddress1.AssociateLabelPadding = 0
        Me.qtxtAddress1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.qtxtAddress1.AssociateLabelText = Nothing
        Me.qtxtAddress1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAddress1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAddress1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAddress1.ChangeBackColorOnFocus = True
        Me.qtxtAddress1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtxtAddress1.Editable = True
        Me.qtxtAddress1.EnforceLowerCase = False
        Me.qtxtAddress1.EnforceNormalCase = False
        Me.qtxtAddress1.EnforceUpperCase = False
        Me.qtxtAddress1.HasAssociateLabel = False
        Me.qtxtAddress1.Location = New System.Drawing.Point(144, 336)
        Me.qtxtAddress1.MaxLength = 30
        Me.qtxtAddress1.MoneyPrecision = 2
        Me.qtxtAddress1.Name = "qtxtAddress1"
        Me.qtxtAddress1.Size = New System.Drawing.Size(279, 20)
        Me.qtxtAddress1.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAddress1.StripTabsFromClipboardText = True
        Me.qtxtAddress1.TabIndex = 332
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(100, 317)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel10.TabIndex = 331
        Me.TeltanorLabel10.Text = "Name:"
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'qtxtPayeeName
        '
        Me.qtxtPayeeName.AllowNegativeNumbers = False
        Me.qtxtPayeeName.AssociateLabel = Nothing
        Me.qtxtPayeeName.AssociateLabelAutoSize = False
        Me.qtxtPayeeName.AssociateLabelHighlightOnFocus = False
        Me.qtxtPayeeName.AssociateLabelPadding = 0
        Me.qtxtPayeeName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.qtxtPayeeName.AssociateLabelText = Nothing
        Me.qtxtPayeeName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPayeeName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPayeeName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPayeeName.ChangeBackColorOnFocus = True
        Me.qtxtPayeeName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.None
        Me.qtxtPayeeName.Editable = True
        Me.qtxtPayeeName.EnforceLowerCase = False
        Me.qtxtPayeeName.EnforceNormalCase = False
        Me.qtxtPayeeName.EnforceUpperCase = False
        Me.qtxtPayeeName.HasAssociateLabel = False
        Me.qtxtPayeeName.Location = New System.Drawing.Point(144, 310)
        Me.qtxtPayeeName.MaxLength = 30
        Me.qtxtPayeeName.MoneyPrecision = 2
        Me.qtxtPayeeName.Name = "qtxtPayeeName"
        Me.qtxtPayeeName.Size = New System.Drawing.Size(279, 20)
        Me.qtxtPayeeName.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPayeeName.StripTabsFromClipboardText = True
        Me.qtxtPayeeName.TabIndex = 330
        '
        'qdpEffDate
        '
        Me.qdpEffDate.AssociateLabel = Nothing
        Me.qdpEffDate.AssociateLabelAutoSize = False
        Me.qdpEffDate.AssociateLabelHighlightOnFocus = False
        Me.qdpEffDate.AssociateLabelPadding = 0
        Me.qdpEffDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.qdpEffDate.AssociateLabelText = Nothing
        Me.qdpEffDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpEffDate.ChangeBackColorOnFocus = True
        Me.qdpEffDate.CustomFormat = "MM/dd/yyyy"
        Me.qdpEffDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.Current
        Me.qdpEffDate.DateOnScreen = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.qdpEffDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.dShort
        Me.qdpEffDate.Editable = True
        Me.qdpEffDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpEffDate.HasAssociateLabel = False
        Me.qdpEffDate.Location = New System.Drawing.Point(144, 441)
        Me.qdpEffDate.Name = "qdpEffDate"
        Me.qdpEffDate.Size = New System.Drawing.Size(93, 20)
        Me.qdpEffDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.Standard
        Me.qdpEffDate.TabIndex = 344
        Me.qdpEffDate.TabStop = False
        Me.qdpEffDate.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        '
        'TeltanorDateTimePicker21
        '
        Me.TeltanorDateTimePicker21.AssociateLabel = Nothing
        Me.TeltanorDateTimePicker21.AssociateLabelAutoSize = False
        Me.TeltanorDateTimePicker21.AssociateLabelHighlightOnFocus = False
        Me.TeltanorDateTimePicker21.AssociateLabelPadding = 0
        Me.TeltanorDateTimePicker21.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Far
        Me.TeltanorDateTimePicker21.AssociateLabelText = Nothing
        Me.TeltanorDateTimePicker21.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.TeltanorDateTimePicker21.ChangeBackColorOnFocus = True
        Me.TeltanorDateTimePicker21.CustomFormat = "MM/dd/yyyy"
        Me.TeltanorDateTimePicker21.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.Current
        Me.TeltanorDateTimePicker21.DateOnScreen = New Date(2008, 9, 17, 0, 0, 0, 0)
        Me.TeltanorDateTimePicker21.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.dShort
        Me.TeltanorDateTimePicker21.Editable = True
        Me.TeltanorDateTimePicker21.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TeltanorDateTimePicker21.HasAssociateLabel = False
        Me.TeltanorDateTimePicker21.Location = New System.Drawing.Point(467, 441)
        Me.TeltanorDateTimePicker21.Name = "TeltanorDateTimePicker21"
        Me.TeltanorDateTimePicker21.Size = New System.Drawing.Size(93, 20)
        Me.TeltanorDateTimePicker21.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.Standard
        Me.TeltanorDateTimePicker21.TabIndex = 345
        Me.TeltanorDateTimePicker21.TabStop = False
        Me.TeltanorDateTimePicker21.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        '
        'TeltanorLabel11
        '
        Me.TeltanorLabel11.AutoSize = True
        Me.TeltanorLabel11.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel11.BorderWidth = 1.3!
        Me.TeltanorLabel11.Location = New System.Drawing.Point(80, 444)
        Me.TeltanorLabel11.Name = "TeltanorLabel11"
        Me.TeltanorLabel11.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel11.Size = New System.Drawing.Size(58, 13)
        Me.TeltanorLabel11.TabIndex = 346
        Me.TeltanorLabel11.Tag = ""
        Me.TeltanorLabel11.Text = "Start Date:"
        Me.TeltanorLabel11.WillDrawBorder = True
        '
        'TeltanorLabel12
        '
        Me.TeltanorLabel12.AutoSize = True
        Me.TeltanorLabel12.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel12.BorderWidth = 1.3!
        Me.TeltanorLabel12.Location = New System.Drawing.Point(406, 444)
        Me.TeltanorLabel12.Name = "TeltanorLabel12"
        Me.TeltanorLabel12.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel12.Size = New System.Drawing.Size(55, 13)
        Me.TeltanorLabel12.TabIndex = 347
        Me.TeltanorLabel12.Tag = ""
        Me.TeltanorLabel12.Text = "End Date:"
        Me.TeltanorLabel12.WillDrawBorder = True
        '
        'frmBMPCMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 505)
        Me.Controls.Add(Me.TeltanorLabel12)
        Me.Controls.Add(Me.TeltanorLabel11)
        Me.Controls.Add(Me.TeltanorDateTimePicker21)
        Me.Controls.Add(Me.qdpEffDate)
        Me.Controls.Add(Me.txtZIPMail)
        Me.Controls.Add(Me.lblZIPMail)
        Me.Controls.Add(Me.lblStateMail)
        Me.Controls.Add(Me.cmbStateMail)
        Me.Controls.Add(Me.lblCityMail)
        Me.Controls.Add(Me.txtCityMail)
        Me.Controls.Add(Me.TeltanorLabel7)
        Me.Controls.Add(Me.qtxtAddress3)
        Me.Controls.Add(Me.TeltanorLabel9)
        Me.Controls.Add(Me.qtxtAddress2)
        Me.Controls.Add(Me.qlblAddress)
        Me.Controls.Add(Me.qtxtAddress1)
        Me.Controls.Add(Me.TeltanorLabel10)
        Me.Controls.Add(Me.qtxtPayeeName)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.txtVolDedNumber)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.txtVendorName)
        Me.Controls.Add(Me.qcboCoverageLevel)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.qcboPlanType)
        Me.Controls.Add(Me.TeltanorLabel8)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.txtAbbrev)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmBMPCMF"
        Me.Text = "frmBMPCMF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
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
    Friend WithEvents cboSiblings As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents lblSiblings As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtCode As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtName As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtAbbrev As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qcboPlanType As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qcboCoverageLevel As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtVendorName As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtVolDedNumber As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtZIPMail As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents lblZIPMail As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblStateMail As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cmbStateMail As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents lblCityMail As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtCityMail As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtAddress3 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtAddress2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qlblAddress As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtAddress1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel10 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtPayeeName As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qdpEffDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorDateTimePicker21 As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorLabel11 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel12 As TELTANORSystem.GUI.Controls.TELTANORLabel
End Class
