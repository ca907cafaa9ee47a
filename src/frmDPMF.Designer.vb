<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDPMF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDPMF))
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
        Me.cboSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.lblSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtName = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtCode = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.lblMailingAddress = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtAddress1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtAddress2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtZIP = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.lblZIPMail = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblStateMail = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cmbState = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.lblCityMail = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtCity = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtSUIID = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtFICAID = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtWorkersCompRate = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtSITID = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cmbRetSystem1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cmbRetSystem2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtPercent1 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtPercent2 = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qchkFICA = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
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
        Me.MenuStrip1.Size = New System.Drawing.Size(710, 24)
        Me.MenuStrip1.TabIndex = 88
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
        Me.mnuFirst.ShortcutKeys = CType((System.Windows.Forms.Keys.F5 Or System.Windows.Forms.Keys.Shift), System.Windows.Forms.Keys)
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
        Me.mnuLast.ShortcutKeys = CType((System.Windows.Forms.Keys.F6 Or System.Windows.Forms.Keys.Shift), System.Windows.Forms.Keys)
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
        Me.tsInfo.Size = New System.Drawing.Size(710, 31)
        Me.tsInfo.TabIndex = 89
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
        Me.ssStatus.Size = New System.Drawing.Size(710, 22)
        Me.ssStatus.TabIndex = 90
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(616, 17)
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
        Me.cboSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.cboSiblings.AssociateLabelText = Nothing
        Me.cboSiblings.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboSiblings.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSiblings.BackColor = System.Drawing.Color.White
        Me.cboSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiblings.Editable = True
        Me.cboSiblings.FormattingEnabled = True
        Me.cboSiblings.GrowOnGotFocus = False
        Me.cboSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.TELTANOR_GROWTOFIT_NONE
        Me.cboSiblings.HasAssociateLabel = False
        Me.cboSiblings.IsMasterFile = False
        Me.cboSiblings.Location = New System.Drawing.Point(236, 125)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(179, 21)
        Me.cboSiblings.TabIndex = 229
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = CType(1.3!, Single)
        Me.lblSiblings.Location = New System.Drawing.Point(155, 128)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(75, 13)
        Me.lblSiblings.TabIndex = 228
        Me.lblSiblings.Text = "District Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel3.Location = New System.Drawing.Point(192, 181)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel3.TabIndex = 233
        Me.TeltanorLabel3.Text = "Name:"
        Me.TeltanorLabel3.WillDrawBorder = True
        '
        'txtName
        '
        Me.txtName.AllowNegativeNumbers = False
        Me.txtName.AssociateLabel = Nothing
        Me.txtName.AssociateLabelAutoSize = False
        Me.txtName.AssociateLabelHighlightOnFocus = False
        Me.txtName.AssociateLabelPadding = 0
        Me.txtName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.txtName.AssociateLabelText = Nothing
        Me.txtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtName.ChangeBackColorOnFocus = True
        Me.txtName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_STRING
        Me.txtName.Editable = True
        Me.txtName.EnforceLowerCase = False
        Me.txtName.EnforceNormalCase = False
        Me.txtName.EnforceUpperCase = False
        Me.txtName.HasAssociateLabel = False
        Me.txtName.Location = New System.Drawing.Point(236, 178)
        Me.txtName.MaxLength = 30
        Me.txtName.MoneyPrecision = 2
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(307, 20)
        Me.txtName.StripTabsAndNewlinesFromClipboardText = False
        Me.txtName.StripTabsFromClipboardText = True
        Me.txtName.TabIndex = 1
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel1.Location = New System.Drawing.Point(148, 155)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(82, 13)
        Me.TeltanorLabel1.TabIndex = 232
        Me.TeltanorLabel1.Text = "District Number:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'txtCode
        '
        Me.txtCode.AllowNegativeNumbers = False
        Me.txtCode.AssociateLabel = Nothing
        Me.txtCode.AssociateLabelAutoSize = False
        Me.txtCode.AssociateLabelHighlightOnFocus = False
        Me.txtCode.AssociateLabelPadding = 0
        Me.txtCode.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.txtCode.AssociateLabelText = Nothing
        Me.txtCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCode.ChangeBackColorOnFocus = True
        Me.txtCode.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_STRING
        Me.txtCode.Editable = True
        Me.txtCode.EnforceLowerCase = False
        Me.txtCode.EnforceNormalCase = False
        Me.txtCode.EnforceUpperCase = False
        Me.txtCode.HasAssociateLabel = False
        Me.txtCode.Location = New System.Drawing.Point(236, 152)
        Me.txtCode.MaxLength = 2
        Me.txtCode.MoneyPrecision = 2
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(47, 20)
        Me.txtCode.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCode.StripTabsFromClipboardText = True
        Me.txtCode.TabIndex = 0
        '
        'lblMailingAddress
        '
        Me.lblMailingAddress.AutoSize = True
        Me.lblMailingAddress.BorderColor = System.Drawing.Color.Blue
        Me.lblMailingAddress.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblMailingAddress.BorderWidth = CType(1.3!, Single)
        Me.lblMailingAddress.Location = New System.Drawing.Point(182, 208)
        Me.lblMailingAddress.Name = "lblMailingAddress"
        Me.lblMailingAddress.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblMailingAddress.Size = New System.Drawing.Size(48, 13)
        Me.lblMailingAddress.TabIndex = 235
        Me.lblMailingAddress.Tag = "STREET  "
        Me.lblMailingAddress.Text = "Address:"
        Me.lblMailingAddress.WillDrawBorder = True
        '
        'txtAddress1
        '
        Me.txtAddress1.AllowNegativeNumbers = False
        Me.txtAddress1.AssociateLabel = Nothing
        Me.txtAddress1.AssociateLabelAutoSize = False
        Me.txtAddress1.AssociateLabelHighlightOnFocus = False
        Me.txtAddress1.AssociateLabelPadding = 0
        Me.txtAddress1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.txtAddress1.AssociateLabelText = Nothing
        Me.txtAddress1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAddress1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAddress1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtAddress1.ChangeBackColorOnFocus = True
        Me.txtAddress1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_STRING
        Me.txtAddress1.Editable = True
        Me.txtAddress1.EnforceLowerCase = False
        Me.txtAddress1.EnforceNormalCase = False
        Me.txtAddress1.EnforceUpperCase = False
        Me.txtAddress1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.HasAssociateLabel = False
        Me.txtAddress1.Location = New System.Drawing.Point(236, 204)
        Me.txtAddress1.MaxLength = 30
        Me.txtAddress1.MoneyPrecision = 2
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(307, 21)
        Me.txtAddress1.StripTabsAndNewlinesFromClipboardText = True
        Me.txtAddress1.StripTabsFromClipboardText = True
        Me.txtAddress1.TabIndex = 2
        Me.txtAddress1.Tag = "STREET  "
        '
        'txtAddress2
        '
        Me.txtAddress2.AllowNegativeNumbers = False
        Me.txtAddress2.AssociateLabel = Nothing
        Me.txtAddress2.AssociateLabelAutoSize = False
        Me.txtAddress2.AssociateLabelHighlightOnFocus = False
        Me.txtAddress2.AssociateLabelPadding = 0
        Me.txtAddress2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.txtAddress2.AssociateLabelText = Nothing
        Me.txtAddress2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAddress2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAddress2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtAddress2.ChangeBackColorOnFocus = True
        Me.txtAddress2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_STRING
        Me.txtAddress2.Editable = True
        Me.txtAddress2.EnforceLowerCase = False
        Me.txtAddress2.EnforceNormalCase = False
        Me.txtAddress2.EnforceUpperCase = False
        Me.txtAddress2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.HasAssociateLabel = False
        Me.txtAddress2.Location = New System.Drawing.Point(236, 231)
        Me.txtAddress2.MaxLength = 30
        Me.txtAddress2.MoneyPrecision = 2
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(307, 21)
        Me.txtAddress2.StripTabsAndNewlinesFromClipboardText = True
        Me.txtAddress2.StripTabsFromClipboardText = True
        Me.txtAddress2.TabIndex = 3
        Me.txtAddress2.Tag = "STREET  "
        '
        'txtZIP
        '
        Me.txtZIP.AllowNegativeNumbers = False
        Me.txtZIP.AssociateLabel = Nothing
        Me.txtZIP.AssociateLabelAutoSize = False
        Me.txtZIP.AssociateLabelHighlightOnFocus = False
        Me.txtZIP.AssociateLabelPadding = 0
        Me.txtZIP.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.txtZIP.AssociateLabelText = Nothing
        Me.txtZIP.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtZIP.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtZIP.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtZIP.ChangeBackColorOnFocus = True
        Me.txtZIP.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_STRING
        Me.txtZIP.Editable = True
        Me.txtZIP.EnforceLowerCase = False
        Me.txtZIP.EnforceNormalCase = False
        Me.txtZIP.EnforceUpperCase = False
        Me.txtZIP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZIP.HasAssociateLabel = False
        Me.txtZIP.Location = New System.Drawing.Point(536, 258)
        Me.txtZIP.MaxLength = 10
        Me.txtZIP.MoneyPrecision = 2
        Me.txtZIP.Name = "txtZIP"
        Me.txtZIP.Size = New System.Drawing.Size(77, 21)
        Me.txtZIP.StripTabsAndNewlinesFromClipboardText = True
        Me.txtZIP.StripTabsFromClipboardText = True
        Me.txtZIP.TabIndex = 6
        Me.txtZIP.Tag = "ZIP     "
        '
        'lblZIPMail
        '
        Me.lblZIPMail.AutoSize = True
        Me.lblZIPMail.BorderColor = System.Drawing.Color.Blue
        Me.lblZIPMail.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblZIPMail.BorderWidth = CType(1.3!, Single)
        Me.lblZIPMail.Location = New System.Drawing.Point(504, 262)
        Me.lblZIPMail.Name = "lblZIPMail"
        Me.lblZIPMail.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblZIPMail.Size = New System.Drawing.Size(30, 13)
        Me.lblZIPMail.TabIndex = 242
        Me.lblZIPMail.Tag = "ZIP     "
        Me.lblZIPMail.Text = "ZIP :"
        Me.lblZIPMail.WillDrawBorder = True
        '
        'lblStateMail
        '
        Me.lblStateMail.AutoSize = True
        Me.lblStateMail.BorderColor = System.Drawing.Color.Blue
        Me.lblStateMail.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblStateMail.BorderWidth = CType(1.3!, Single)
        Me.lblStateMail.Location = New System.Drawing.Point(402, 262)
        Me.lblStateMail.Name = "lblStateMail"
        Me.lblStateMail.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblStateMail.Size = New System.Drawing.Size(38, 13)
        Me.lblStateMail.TabIndex = 241
        Me.lblStateMail.Tag = "STATE   "
        Me.lblStateMail.Text = "State :"
        Me.lblStateMail.WillDrawBorder = True
        '
        'cmbState
        '
        Me.cmbState.AssociateLabel = Nothing
        Me.cmbState.AssociateLabelAutoSize = False
        Me.cmbState.AssociateLabelHighlightOnFocus = False
        Me.cmbState.AssociateLabelPadding = 0
        Me.cmbState.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.cmbState.AssociateLabelText = Nothing
        Me.cmbState.BackColor = System.Drawing.Color.White
        Me.cmbState.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.Editable = True
        Me.cmbState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.GrowOnGotFocus = False
        Me.cmbState.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.TELTANOR_GROWTOFIT_NONE
        Me.cmbState.HasAssociateLabel = False
        Me.cmbState.IsMasterFile = False
        Me.cmbState.Location = New System.Drawing.Point(446, 257)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(46, 23)
        Me.cmbState.TabIndex = 5
        Me.cmbState.Tag = "STATE   "
        '
        'lblCityMail
        '
        Me.lblCityMail.AutoSize = True
        Me.lblCityMail.BorderColor = System.Drawing.Color.Blue
        Me.lblCityMail.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblCityMail.BorderWidth = CType(1.3!, Single)
        Me.lblCityMail.Location = New System.Drawing.Point(152, 262)
        Me.lblCityMail.Name = "lblCityMail"
        Me.lblCityMail.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblCityMail.Size = New System.Drawing.Size(27, 13)
        Me.lblCityMail.TabIndex = 240
        Me.lblCityMail.Tag = "CITY    "
        Me.lblCityMail.Text = "City:"
        Me.lblCityMail.WillDrawBorder = True
        '
        'txtCity
        '
        Me.txtCity.AllowNegativeNumbers = False
        Me.txtCity.AssociateLabel = Nothing
        Me.txtCity.AssociateLabelAutoSize = False
        Me.txtCity.AssociateLabelHighlightOnFocus = False
        Me.txtCity.AssociateLabelPadding = 0
        Me.txtCity.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.txtCity.AssociateLabelText = Nothing
        Me.txtCity.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCity.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCity.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCity.ChangeBackColorOnFocus = True
        Me.txtCity.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_STRING
        Me.txtCity.Editable = True
        Me.txtCity.EnforceLowerCase = False
        Me.txtCity.EnforceNormalCase = False
        Me.txtCity.EnforceUpperCase = False
        Me.txtCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.HasAssociateLabel = False
        Me.txtCity.Location = New System.Drawing.Point(185, 258)
        Me.txtCity.MaxLength = 18
        Me.txtCity.MoneyPrecision = 2
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(162, 21)
        Me.txtCity.StripTabsAndNewlinesFromClipboardText = True
        Me.txtCity.StripTabsFromClipboardText = True
        Me.txtCity.TabIndex = 4
        Me.txtCity.Tag = "CITY    "
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel2.Location = New System.Drawing.Point(137, 289)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(42, 13)
        Me.TeltanorLabel2.TabIndex = 244
        Me.TeltanorLabel2.Tag = "CITY    "
        Me.TeltanorLabel2.Text = "SUI ID:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'txtSUIID
        '
        Me.txtSUIID.AllowNegativeNumbers = False
        Me.txtSUIID.AssociateLabel = Nothing
        Me.txtSUIID.AssociateLabelAutoSize = False
        Me.txtSUIID.AssociateLabelHighlightOnFocus = False
        Me.txtSUIID.AssociateLabelPadding = 0
        Me.txtSUIID.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.txtSUIID.AssociateLabelText = Nothing
        Me.txtSUIID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSUIID.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSUIID.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtSUIID.ChangeBackColorOnFocus = True
        Me.txtSUIID.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_STRING
        Me.txtSUIID.Editable = True
        Me.txtSUIID.EnforceLowerCase = False
        Me.txtSUIID.EnforceNormalCase = False
        Me.txtSUIID.EnforceUpperCase = False
        Me.txtSUIID.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSUIID.HasAssociateLabel = False
        Me.txtSUIID.Location = New System.Drawing.Point(185, 285)
        Me.txtSUIID.MaxLength = 8
        Me.txtSUIID.MoneyPrecision = 2
        Me.txtSUIID.Name = "txtSUIID"
        Me.txtSUIID.Size = New System.Drawing.Size(99, 21)
        Me.txtSUIID.StripTabsAndNewlinesFromClipboardText = True
        Me.txtSUIID.StripTabsFromClipboardText = True
        Me.txtSUIID.TabIndex = 7
        Me.txtSUIID.Tag = "CITY    "
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel4.Location = New System.Drawing.Point(393, 289)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(47, 13)
        Me.TeltanorLabel4.TabIndex = 246
        Me.TeltanorLabel4.Tag = "CITY    "
        Me.TeltanorLabel4.Text = "FICA ID:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'txtFICAID
        '
        Me.txtFICAID.AllowNegativeNumbers = False
        Me.txtFICAID.AssociateLabel = Nothing
        Me.txtFICAID.AssociateLabelAutoSize = False
        Me.txtFICAID.AssociateLabelHighlightOnFocus = False
        Me.txtFICAID.AssociateLabelPadding = 0
        Me.txtFICAID.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.txtFICAID.AssociateLabelText = Nothing
        Me.txtFICAID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFICAID.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFICAID.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtFICAID.ChangeBackColorOnFocus = True
        Me.txtFICAID.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_STRING
        Me.txtFICAID.Editable = True
        Me.txtFICAID.EnforceLowerCase = False
        Me.txtFICAID.EnforceNormalCase = False
        Me.txtFICAID.EnforceUpperCase = False
        Me.txtFICAID.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFICAID.HasAssociateLabel = False
        Me.txtFICAID.Location = New System.Drawing.Point(446, 285)
        Me.txtFICAID.MaxLength = 14
        Me.txtFICAID.MoneyPrecision = 2
        Me.txtFICAID.Name = "txtFICAID"
        Me.txtFICAID.Size = New System.Drawing.Size(167, 21)
        Me.txtFICAID.StripTabsAndNewlinesFromClipboardText = True
        Me.txtFICAID.StripTabsFromClipboardText = True
        Me.txtFICAID.TabIndex = 8
        Me.txtFICAID.Tag = "CITY    "
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel5.Location = New System.Drawing.Point(73, 315)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(106, 13)
        Me.TeltanorLabel5.TabIndex = 248
        Me.TeltanorLabel5.Text = "Workers Comp Rate:"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'txtWorkersCompRate
        '
        Me.txtWorkersCompRate.AllowNegativeNumbers = False
        Me.txtWorkersCompRate.AssociateLabel = Nothing
        Me.txtWorkersCompRate.AssociateLabelAutoSize = False
        Me.txtWorkersCompRate.AssociateLabelHighlightOnFocus = False
        Me.txtWorkersCompRate.AssociateLabelPadding = 0
        Me.txtWorkersCompRate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.txtWorkersCompRate.AssociateLabelText = Nothing
        Me.txtWorkersCompRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkersCompRate.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWorkersCompRate.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtWorkersCompRate.ChangeBackColorOnFocus = True
        Me.txtWorkersCompRate.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_CURRENCY
        Me.txtWorkersCompRate.Editable = True
        Me.txtWorkersCompRate.EnforceLowerCase = False
        Me.txtWorkersCompRate.EnforceNormalCase = False
        Me.txtWorkersCompRate.EnforceUpperCase = False
        Me.txtWorkersCompRate.HasAssociateLabel = False
        Me.txtWorkersCompRate.Location = New System.Drawing.Point(185, 312)
        Me.txtWorkersCompRate.MaxLength = 6
        Me.txtWorkersCompRate.MoneyPrecision = 2
        Me.txtWorkersCompRate.Name = "txtWorkersCompRate"
        Me.txtWorkersCompRate.Size = New System.Drawing.Size(69, 20)
        Me.txtWorkersCompRate.StripTabsAndNewlinesFromClipboardText = False
        Me.txtWorkersCompRate.StripTabsFromClipboardText = True
        Me.txtWorkersCompRate.TabIndex = 9
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel6.Location = New System.Drawing.Point(399, 315)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(41, 13)
        Me.TeltanorLabel6.TabIndex = 250
        Me.TeltanorLabel6.Tag = "CITY    "
        Me.TeltanorLabel6.Text = "SIT ID:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'txtSITID
        '
        Me.txtSITID.AllowNegativeNumbers = False
        Me.txtSITID.AssociateLabel = Nothing
        Me.txtSITID.AssociateLabelAutoSize = False
        Me.txtSITID.AssociateLabelHighlightOnFocus = False
        Me.txtSITID.AssociateLabelPadding = 0
        Me.txtSITID.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.txtSITID.AssociateLabelText = Nothing
        Me.txtSITID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSITID.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSITID.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtSITID.ChangeBackColorOnFocus = True
        Me.txtSITID.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_STRING
        Me.txtSITID.Editable = True
        Me.txtSITID.EnforceLowerCase = False
        Me.txtSITID.EnforceNormalCase = False
        Me.txtSITID.EnforceUpperCase = False
        Me.txtSITID.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSITID.HasAssociateLabel = False
        Me.txtSITID.Location = New System.Drawing.Point(446, 311)
        Me.txtSITID.MaxLength = 14
        Me.txtSITID.MoneyPrecision = 2
        Me.txtSITID.Name = "txtSITID"
        Me.txtSITID.Size = New System.Drawing.Size(167, 21)
        Me.txtSITID.StripTabsAndNewlinesFromClipboardText = True
        Me.txtSITID.StripTabsFromClipboardText = True
        Me.txtSITID.TabIndex = 10
        Me.txtSITID.Tag = "CITY    "
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel7.Location = New System.Drawing.Point(159, 373)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(116, 13)
        Me.TeltanorLabel7.TabIndex = 252
        Me.TeltanorLabel7.Tag = "STATE   "
        Me.TeltanorLabel7.Text = "Ret-system 1/3 Option:"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'cmbRetSystem1
        '
        Me.cmbRetSystem1.AssociateLabel = Nothing
        Me.cmbRetSystem1.AssociateLabelAutoSize = False
        Me.cmbRetSystem1.AssociateLabelHighlightOnFocus = False
        Me.cmbRetSystem1.AssociateLabelPadding = 0
        Me.cmbRetSystem1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.cmbRetSystem1.AssociateLabelText = Nothing
        Me.cmbRetSystem1.BackColor = System.Drawing.Color.White
        Me.cmbRetSystem1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbRetSystem1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRetSystem1.Editable = True
        Me.cmbRetSystem1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRetSystem1.FormattingEnabled = True
        Me.cmbRetSystem1.GrowOnGotFocus = False
        Me.cmbRetSystem1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.TELTANOR_GROWTOFIT_NONE
        Me.cmbRetSystem1.HasAssociateLabel = False
        Me.cmbRetSystem1.IsMasterFile = False
        Me.cmbRetSystem1.Location = New System.Drawing.Point(281, 369)
        Me.cmbRetSystem1.Name = "cmbRetSystem1"
        Me.cmbRetSystem1.Size = New System.Drawing.Size(66, 23)
        Me.cmbRetSystem1.TabIndex = 11
        Me.cmbRetSystem1.Tag = "STATE   "
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel8.Location = New System.Drawing.Point(159, 402)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(116, 13)
        Me.TeltanorLabel8.TabIndex = 254
        Me.TeltanorLabel8.Tag = "STATE   "
        Me.TeltanorLabel8.Text = "Ret-system 2/4 Option:"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'cmbRetSystem2
        '
        Me.cmbRetSystem2.AssociateLabel = Nothing
        Me.cmbRetSystem2.AssociateLabelAutoSize = False
        Me.cmbRetSystem2.AssociateLabelHighlightOnFocus = False
        Me.cmbRetSystem2.AssociateLabelPadding = 0
        Me.cmbRetSystem2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.cmbRetSystem2.AssociateLabelText = Nothing
        Me.cmbRetSystem2.BackColor = System.Drawing.Color.White
        Me.cmbRetSystem2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbRetSystem2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRetSystem2.Editable = True
        Me.cmbRetSystem2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRetSystem2.FormattingEnabled = True
        Me.cmbRetSystem2.GrowOnGotFocus = False
        Me.cmbRetSystem2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.TELTANOR_GROWTOFIT_NONE
        Me.cmbRetSystem2.HasAssociateLabel = False
        Me.cmbRetSystem2.IsMasterFile = False
        Me.cmbRetSystem2.Location = New System.Drawing.Point(281, 398)
        Me.cmbRetSystem2.Name = "cmbRetSystem2"
        Me.cmbRetSystem2.Size = New System.Drawing.Size(66, 23)
        Me.cmbRetSystem2.TabIndex = 13
        Me.cmbRetSystem2.Tag = "STATE   "
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel9.Location = New System.Drawing.Point(393, 373)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(47, 13)
        Me.TeltanorLabel9.TabIndex = 256
        Me.TeltanorLabel9.Text = "Percent:"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'txtPercent1
        '
        Me.txtPercent1.AllowNegativeNumbers = False
        Me.txtPercent1.AssociateLabel = Nothing
        Me.txtPercent1.AssociateLabelAutoSize = False
        Me.txtPercent1.AssociateLabelHighlightOnFocus = False
        Me.txtPercent1.AssociateLabelPadding = 0
        Me.txtPercent1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.txtPercent1.AssociateLabelText = Nothing
        Me.txtPercent1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPercent1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPercent1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtPercent1.ChangeBackColorOnFocus = True
        Me.txtPercent1.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_CURRENCY
        Me.txtPercent1.Editable = True
        Me.txtPercent1.EnforceLowerCase = False
        Me.txtPercent1.EnforceNormalCase = False
        Me.txtPercent1.EnforceUpperCase = False
        Me.txtPercent1.HasAssociateLabel = False
        Me.txtPercent1.Location = New System.Drawing.Point(446, 370)
        Me.txtPercent1.MaxLength = 6
        Me.txtPercent1.MoneyPrecision = 2
        Me.txtPercent1.Name = "txtPercent1"
        Me.txtPercent1.Size = New System.Drawing.Size(69, 20)
        Me.txtPercent1.StripTabsAndNewlinesFromClipboardText = False
        Me.txtPercent1.StripTabsFromClipboardText = True
        Me.txtPercent1.TabIndex = 12
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = CType(1.3!, Single)
        Me.TeltanorLabel10.Location = New System.Drawing.Point(393, 402)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(47, 13)
        Me.TeltanorLabel10.TabIndex = 258
        Me.TeltanorLabel10.Text = "Percent:"
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'txtPercent2
        '
        Me.txtPercent2.AllowNegativeNumbers = False
        Me.txtPercent2.AssociateLabel = Nothing
        Me.txtPercent2.AssociateLabelAutoSize = False
        Me.txtPercent2.AssociateLabelHighlightOnFocus = False
        Me.txtPercent2.AssociateLabelPadding = 0
        Me.txtPercent2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.TELTANOR_ASSOCIATE_LABEL_POSITION_LEFT
        Me.txtPercent2.AssociateLabelText = Nothing
        Me.txtPercent2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPercent2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPercent2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtPercent2.ChangeBackColorOnFocus = True
        Me.txtPercent2.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.TELTANOR_CURRENCY
        Me.txtPercent2.Editable = True
        Me.txtPercent2.EnforceLowerCase = False
        Me.txtPercent2.EnforceNormalCase = False
        Me.txtPercent2.EnforceUpperCase = False
        Me.txtPercent2.HasAssociateLabel = False
        Me.txtPercent2.Location = New System.Drawing.Point(446, 399)
        Me.txtPercent2.MaxLength = 6
        Me.txtPercent2.MoneyPrecision = 2
        Me.txtPercent2.Name = "txtPercent2"
        Me.txtPercent2.Size = New System.Drawing.Size(69, 20)
        Me.txtPercent2.StripTabsAndNewlinesFromClipboardText = False
        Me.txtPercent2.StripTabsFromClipboardText = True
        Me.txtPercent2.TabIndex = 14
        '
        'qchkFICA
        '
        Me.qchkFICA.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.qchkFICA.Editable = True
        Me.qchkFICA.Enabled = False
        Me.qchkFICA.Location = New System.Drawing.Point(281, 438)
        Me.qchkFICA.Name = "qchkFICA"
        Me.qchkFICA.Size = New System.Drawing.Size(88, 17)
        Me.qchkFICA.TabIndex = 15
        Me.qchkFICA.Text = "FICA Option:"
        Me.qchkFICA.UseVisualStyleBackColor = True
        '
        'frmDPMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(710, 506)
        Me.Controls.Add(Me.qchkFICA)
        Me.Controls.Add(Me.TeltanorLabel10)
        Me.Controls.Add(Me.txtPercent2)
        Me.Controls.Add(Me.TeltanorLabel9)
        Me.Controls.Add(Me.txtPercent1)
        Me.Controls.Add(Me.TeltanorLabel8)
        Me.Controls.Add(Me.cmbRetSystem2)
        Me.Controls.Add(Me.TeltanorLabel7)
        Me.Controls.Add(Me.cmbRetSystem1)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.txtSITID)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.txtWorkersCompRate)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.txtFICAID)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.txtSUIID)
        Me.Controls.Add(Me.txtZIP)
        Me.Controls.Add(Me.lblZIPMail)
        Me.Controls.Add(Me.lblStateMail)
        Me.Controls.Add(Me.cmbState)
        Me.Controls.Add(Me.lblCityMail)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.lblMailingAddress)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmDPMF"
        Me.Text = "frmDPMF"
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
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtName As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtCode As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents lblMailingAddress As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtAddress1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtAddress2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents txtZIP As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents lblZIPMail As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblStateMail As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cmbState As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents lblCityMail As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtCity As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtSUIID As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtFICAID As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtWorkersCompRate As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtSITID As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cmbRetSystem1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel8 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cmbRetSystem2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtPercent1 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel10 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtPercent2 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qchkFICA As TELTANORSystem.GUI.Controls.TELTANORCheckBox
End Class
