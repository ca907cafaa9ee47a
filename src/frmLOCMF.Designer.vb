Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLOCMF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLOCMF))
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
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtCode = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.mskPhoneContact = New System.Windows.Forms.MaskedTextBox()
        Me.txtZIP = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.lblStateMail = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cmbState = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.lblCityMail = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtCity = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.lblMailingAddress = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtAddress = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel41 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtxtAbbr = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtName = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.cmbType = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtContactPerson = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel19 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.mskExtensionWork = New System.Windows.Forms.MaskedTextBox()
        Me.qgrpBxAction = New System.Windows.Forms.GroupBox()
        Me.lblOrgLevelDesc = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.lblOrgLevel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblOrgLevel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblOrgLevel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblOrgLevel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblOrgLevel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.cmbOrglevel5 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.cmbOrglevel4 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.cmbOrglevel3 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.cmbOrglevel2 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.cmbOrglevel1 = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.cmbSelection = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.dtpLastAllowableUseDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.qgrpBxAction.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 226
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
        Me.tsInfo.Size = New System.Drawing.Size(800, 31)
        Me.tsInfo.TabIndex = 227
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
        Me.ssStatus.Size = New System.Drawing.Size(800, 22)
        Me.ssStatus.TabIndex = 228
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(706, 17)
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
        Me.cboSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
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
        Me.cboSiblings.Location = New System.Drawing.Point(236, 120)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(322, 21)
        Me.cboSiblings.TabIndex = 12
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(146, 123)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(84, 13)
        Me.lblSiblings.TabIndex = 229
        Me.lblSiblings.Text = "Location Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(116, 165)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(91, 13)
        Me.TeltanorLabel1.TabIndex = 232
        Me.TeltanorLabel1.Text = "Location Number:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'txtCode
        '
        Me.txtCode.AllowNegativeNumbers = False
        Me.txtCode.AssociateLabel = Nothing
        Me.txtCode.AssociateLabelAutoSize = False
        Me.txtCode.AssociateLabelHighlightOnFocus = False
        Me.txtCode.AssociateLabelPadding = 0
        Me.txtCode.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtCode.AssociateLabelText = Nothing
        Me.txtCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCode.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCode.ChangeBackColorOnFocus = True
        Me.txtCode.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
        Me.txtCode.Editable = True
        Me.txtCode.EnforceLowerCase = False
        Me.txtCode.EnforceNormalCase = False
        Me.txtCode.EnforceUpperCase = False
        Me.txtCode.HasAssociateLabel = False
        Me.txtCode.Location = New System.Drawing.Point(213, 162)
        Me.txtCode.MaxLength = 4
        Me.txtCode.MoneyPrecision = 2
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(47, 20)
        Me.txtCode.StripTabsAndNewlinesFromClipboardText = False
        Me.txtCode.StripTabsFromClipboardText = True
        Me.txtCode.TabIndex = 0
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(126, 353)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(81, 13)
        Me.TeltanorLabel4.TabIndex = 245
        Me.TeltanorLabel4.Text = "Contact Phone:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'mskPhoneContact
        '
        Me.mskPhoneContact.AllowPromptAsInput = False
        Me.mskPhoneContact.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskPhoneContact.HidePromptOnLeave = True
        Me.mskPhoneContact.Location = New System.Drawing.Point(213, 349)
        Me.mskPhoneContact.Mask = "(000) 000-0000"
        Me.mskPhoneContact.Name = "mskPhoneContact"
        Me.mskPhoneContact.RejectInputOnFirstFailure = True
        Me.mskPhoneContact.ResetOnPrompt = False
        Me.mskPhoneContact.ResetOnSpace = False
        Me.mskPhoneContact.Size = New System.Drawing.Size(104, 21)
        Me.mskPhoneContact.TabIndex = 9
        '
        'txtZIP
        '
        Me.txtZIP.AllowNegativeNumbers = False
        Me.txtZIP.AssociateLabel = Nothing
        Me.txtZIP.AssociateLabelAutoSize = False
        Me.txtZIP.AssociateLabelHighlightOnFocus = False
        Me.txtZIP.AssociateLabelPadding = 0
        Me.txtZIP.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtZIP.AssociateLabelText = Nothing
        Me.txtZIP.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtZIP.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtZIP.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtZIP.ChangeBackColorOnFocus = True
        Me.txtZIP.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtZIP.Editable = True
        Me.txtZIP.EnforceLowerCase = False
        Me.txtZIP.EnforceNormalCase = False
        Me.txtZIP.EnforceUpperCase = False
        Me.txtZIP.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZIP.HasAssociateLabel = False
        Me.txtZIP.Location = New System.Drawing.Point(564, 294)
        Me.txtZIP.MaxLength = 10
        Me.txtZIP.MoneyPrecision = 2
        Me.txtZIP.Name = "txtZIP"
        Me.txtZIP.Size = New System.Drawing.Size(77, 21)
        Me.txtZIP.StripTabsAndNewlinesFromClipboardText = True
        Me.txtZIP.StripTabsFromClipboardText = True
        Me.txtZIP.TabIndex = 7
        Me.txtZIP.Tag = "ZIP     "
        '
        'lblStateMail
        '
        Me.lblStateMail.AutoSize = True
        Me.lblStateMail.BorderColor = System.Drawing.Color.Blue
        Me.lblStateMail.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblStateMail.BorderWidth = 1.3!
        Me.lblStateMail.Location = New System.Drawing.Point(436, 298)
        Me.lblStateMail.Name = "lblStateMail"
        Me.lblStateMail.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblStateMail.Size = New System.Drawing.Size(38, 13)
        Me.lblStateMail.TabIndex = 243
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
        Me.cmbState.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbState.AssociateLabelText = Nothing
        Me.cmbState.BackColor = System.Drawing.Color.White
        Me.cmbState.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.Editable = True
        Me.cmbState.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.GrowOnGotFocus = False
        Me.cmbState.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbState.HasAssociateLabel = False
        Me.cmbState.IsMasterFile = False
        Me.cmbState.Location = New System.Drawing.Point(474, 293)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(46, 23)
        Me.cmbState.TabIndex = 6
        Me.cmbState.Tag = "STATE   "
        '
        'lblCityMail
        '
        Me.lblCityMail.AutoSize = True
        Me.lblCityMail.BorderColor = System.Drawing.Color.Blue
        Me.lblCityMail.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblCityMail.BorderWidth = 1.3!
        Me.lblCityMail.Location = New System.Drawing.Point(177, 298)
        Me.lblCityMail.Name = "lblCityMail"
        Me.lblCityMail.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblCityMail.Size = New System.Drawing.Size(30, 13)
        Me.lblCityMail.TabIndex = 242
        Me.lblCityMail.Tag = "CITY    "
        Me.lblCityMail.Text = "City :"
        Me.lblCityMail.WillDrawBorder = True
        '
        'txtCity
        '
        Me.txtCity.AllowNegativeNumbers = False
        Me.txtCity.AssociateLabel = Nothing
        Me.txtCity.AssociateLabelAutoSize = False
        Me.txtCity.AssociateLabelHighlightOnFocus = False
        Me.txtCity.AssociateLabelPadding = 0
        Me.txtCity.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtCity.AssociateLabelText = Nothing
        Me.txtCity.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCity.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtCity.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtCity.ChangeBackColorOnFocus = True
        Me.txtCity.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtCity.Editable = True
        Me.txtCity.EnforceLowerCase = False
        Me.txtCity.EnforceNormalCase = False
        Me.txtCity.EnforceUpperCase = False
        Me.txtCity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.HasAssociateLabel = False
        Me.txtCity.Location = New System.Drawing.Point(213, 294)
        Me.txtCity.MaxLength = 18
        Me.txtCity.MoneyPrecision = 2
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(136, 21)
        Me.txtCity.StripTabsAndNewlinesFromClipboardText = True
        Me.txtCity.StripTabsFromClipboardText = True
        Me.txtCity.TabIndex = 5
        Me.txtCity.Tag = "CITY    "
        '
        'lblMailingAddress
        '
        Me.lblMailingAddress.AutoSize = True
        Me.lblMailingAddress.BorderColor = System.Drawing.Color.Blue
        Me.lblMailingAddress.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblMailingAddress.BorderWidth = 1.3!
        Me.lblMailingAddress.Location = New System.Drawing.Point(166, 271)
        Me.lblMailingAddress.Name = "lblMailingAddress"
        Me.lblMailingAddress.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblMailingAddress.Size = New System.Drawing.Size(41, 13)
        Me.lblMailingAddress.TabIndex = 244
        Me.lblMailingAddress.Tag = "STREET  "
        Me.lblMailingAddress.Text = "Street :"
        Me.lblMailingAddress.WillDrawBorder = True
        '
        'txtAddress
        '
        Me.txtAddress.AllowNegativeNumbers = False
        Me.txtAddress.AssociateLabel = Nothing
        Me.txtAddress.AssociateLabelAutoSize = False
        Me.txtAddress.AssociateLabelHighlightOnFocus = False
        Me.txtAddress.AssociateLabelPadding = 0
        Me.txtAddress.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtAddress.AssociateLabelText = Nothing
        Me.txtAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAddress.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAddress.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtAddress.ChangeBackColorOnFocus = True
        Me.txtAddress.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtAddress.Editable = True
        Me.txtAddress.EnforceLowerCase = False
        Me.txtAddress.EnforceNormalCase = False
        Me.txtAddress.EnforceUpperCase = False
        Me.txtAddress.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.HasAssociateLabel = False
        Me.txtAddress.Location = New System.Drawing.Point(213, 267)
        Me.txtAddress.MaxLength = 30
        Me.txtAddress.MoneyPrecision = 2
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(307, 21)
        Me.txtAddress.StripTabsAndNewlinesFromClipboardText = True
        Me.txtAddress.StripTabsFromClipboardText = True
        Me.txtAddress.TabIndex = 4
        Me.txtAddress.Tag = "STREET  "
        '
        'TeltanorLabel41
        '
        Me.TeltanorLabel41.AutoSize = True
        Me.TeltanorLabel41.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel41.BorderWidth = 1.3!
        Me.TeltanorLabel41.Location = New System.Drawing.Point(175, 246)
        Me.TeltanorLabel41.Name = "TeltanorLabel41"
        Me.TeltanorLabel41.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel41.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel41.TabIndex = 241
        Me.TeltanorLabel41.Text = "Abbr:"
        Me.TeltanorLabel41.WillDrawBorder = True
        '
        'qtxtAbbr
        '
        Me.qtxtAbbr.AllowNegativeNumbers = False
        Me.qtxtAbbr.AssociateLabel = Nothing
        Me.qtxtAbbr.AssociateLabelAutoSize = False
        Me.qtxtAbbr.AssociateLabelHighlightOnFocus = False
        Me.qtxtAbbr.AssociateLabelPadding = 0
        Me.qtxtAbbr.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtxtAbbr.AssociateLabelText = Nothing
        Me.qtxtAbbr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAbbr.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAbbr.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAbbr.ChangeBackColorOnFocus = True
        Me.qtxtAbbr.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.qtxtAbbr.Editable = True
        Me.qtxtAbbr.EnforceLowerCase = False
        Me.qtxtAbbr.EnforceNormalCase = False
        Me.qtxtAbbr.EnforceUpperCase = False
        Me.qtxtAbbr.HasAssociateLabel = False
        Me.qtxtAbbr.Location = New System.Drawing.Point(213, 241)
        Me.qtxtAbbr.MaxLength = 8
        Me.qtxtAbbr.MoneyPrecision = 2
        Me.qtxtAbbr.Name = "qtxtAbbr"
        Me.qtxtAbbr.Size = New System.Drawing.Size(68, 20)
        Me.qtxtAbbr.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAbbr.StripTabsFromClipboardText = True
        Me.qtxtAbbr.TabIndex = 3
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(172, 218)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel3.TabIndex = 240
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
        Me.txtName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtName.AssociateLabelText = Nothing
        Me.txtName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtName.ChangeBackColorOnFocus = True
        Me.txtName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtName.Editable = True
        Me.txtName.EnforceLowerCase = False
        Me.txtName.EnforceNormalCase = False
        Me.txtName.EnforceUpperCase = False
        Me.txtName.HasAssociateLabel = False
        Me.txtName.Location = New System.Drawing.Point(213, 215)
        Me.txtName.MaxLength = 30
        Me.txtName.MoneyPrecision = 2
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(307, 20)
        Me.txtName.StripTabsAndNewlinesFromClipboardText = False
        Me.txtName.StripTabsFromClipboardText = True
        Me.txtName.TabIndex = 2
        '
        'cmbType
        '
        Me.cmbType.AssociateLabel = Nothing
        Me.cmbType.AssociateLabelAutoSize = False
        Me.cmbType.AssociateLabelHighlightOnFocus = False
        Me.cmbType.AssociateLabelPadding = 0
        Me.cmbType.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbType.AssociateLabelText = Nothing
        Me.cmbType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbType.BackColor = System.Drawing.Color.White
        Me.cmbType.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.Editable = True
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.GrowOnGotFocus = False
        Me.cmbType.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbType.HasAssociateLabel = False
        Me.cmbType.IsMasterFile = False
        Me.cmbType.Location = New System.Drawing.Point(213, 188)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(179, 21)
        Me.cmbType.TabIndex = 1
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(173, 191)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(34, 13)
        Me.TeltanorLabel2.TabIndex = 246
        Me.TeltanorLabel2.Text = "Type:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(530, 298)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(28, 13)
        Me.TeltanorLabel5.TabIndex = 248
        Me.TeltanorLabel5.Tag = "STATE   "
        Me.TeltanorLabel5.Text = "Zip :"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(157, 324)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(50, 13)
        Me.TeltanorLabel6.TabIndex = 250
        Me.TeltanorLabel6.Text = "Contact :"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'txtContactPerson
        '
        Me.txtContactPerson.AllowNegativeNumbers = False
        Me.txtContactPerson.AssociateLabel = Nothing
        Me.txtContactPerson.AssociateLabelAutoSize = False
        Me.txtContactPerson.AssociateLabelHighlightOnFocus = False
        Me.txtContactPerson.AssociateLabelPadding = 0
        Me.txtContactPerson.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtContactPerson.AssociateLabelText = Nothing
        Me.txtContactPerson.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtContactPerson.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtContactPerson.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtContactPerson.ChangeBackColorOnFocus = True
        Me.txtContactPerson.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.txtContactPerson.Editable = True
        Me.txtContactPerson.EnforceLowerCase = False
        Me.txtContactPerson.EnforceNormalCase = False
        Me.txtContactPerson.EnforceUpperCase = False
        Me.txtContactPerson.HasAssociateLabel = False
        Me.txtContactPerson.Location = New System.Drawing.Point(213, 321)
        Me.txtContactPerson.MaxLength = 20
        Me.txtContactPerson.MoneyPrecision = 2
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Size = New System.Drawing.Size(225, 20)
        Me.txtContactPerson.StripTabsAndNewlinesFromClipboardText = False
        Me.txtContactPerson.StripTabsFromClipboardText = True
        Me.txtContactPerson.TabIndex = 8
        '
        'TeltanorLabel19
        '
        Me.TeltanorLabel19.AutoSize = True
        Me.TeltanorLabel19.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel19.BorderWidth = 1.3!
        Me.TeltanorLabel19.Location = New System.Drawing.Point(338, 353)
        Me.TeltanorLabel19.Name = "TeltanorLabel19"
        Me.TeltanorLabel19.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel19.Size = New System.Drawing.Size(28, 13)
        Me.TeltanorLabel19.TabIndex = 252
        Me.TeltanorLabel19.Text = "Ext :"
        Me.TeltanorLabel19.WillDrawBorder = True
        '
        'mskExtensionWork
        '
        Me.mskExtensionWork.AllowPromptAsInput = False
        Me.mskExtensionWork.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskExtensionWork.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskExtensionWork.HidePromptOnLeave = True
        Me.mskExtensionWork.Location = New System.Drawing.Point(372, 349)
        Me.mskExtensionWork.Mask = "0000"
        Me.mskExtensionWork.Name = "mskExtensionWork"
        Me.mskExtensionWork.RejectInputOnFirstFailure = True
        Me.mskExtensionWork.ResetOnPrompt = False
        Me.mskExtensionWork.ResetOnSpace = False
        Me.mskExtensionWork.Size = New System.Drawing.Size(37, 21)
        Me.mskExtensionWork.TabIndex = 10
        Me.mskExtensionWork.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'qgrpBxAction
        '
        Me.qgrpBxAction.Controls.Add(Me.lblOrgLevelDesc)
        Me.qgrpBxAction.Controls.Add(Me.lblOrgLevel5)
        Me.qgrpBxAction.Controls.Add(Me.lblOrgLevel4)
        Me.qgrpBxAction.Controls.Add(Me.lblOrgLevel3)
        Me.qgrpBxAction.Controls.Add(Me.lblOrgLevel2)
        Me.qgrpBxAction.Controls.Add(Me.lblOrgLevel1)
        Me.qgrpBxAction.Controls.Add(Me.cmbOrglevel5)
        Me.qgrpBxAction.Controls.Add(Me.cmbOrglevel4)
        Me.qgrpBxAction.Controls.Add(Me.cmbOrglevel3)
        Me.qgrpBxAction.Controls.Add(Me.cmbOrglevel2)
        Me.qgrpBxAction.Controls.Add(Me.cmbOrglevel1)
        Me.qgrpBxAction.Location = New System.Drawing.Point(104, 416)
        Me.qgrpBxAction.Name = "qgrpBxAction"
        Me.qgrpBxAction.Size = New System.Drawing.Size(565, 113)
        Me.qgrpBxAction.TabIndex = 13
        Me.qgrpBxAction.TabStop = False
        Me.qgrpBxAction.Text = "Organization Levels"
        '
        'lblOrgLevelDesc
        '
        Me.lblOrgLevelDesc.AllowNegativeNumbers = False
        Me.lblOrgLevelDesc.AssociateLabel = Nothing
        Me.lblOrgLevelDesc.AssociateLabelAutoSize = False
        Me.lblOrgLevelDesc.AssociateLabelHighlightOnFocus = False
        Me.lblOrgLevelDesc.AssociateLabelPadding = 0
        Me.lblOrgLevelDesc.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.lblOrgLevelDesc.AssociateLabelText = Nothing
        Me.lblOrgLevelDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblOrgLevelDesc.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblOrgLevelDesc.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.lblOrgLevelDesc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblOrgLevelDesc.ChangeBackColorOnFocus = True
        Me.lblOrgLevelDesc.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AlphaNumeric
        Me.lblOrgLevelDesc.Editable = True
        Me.lblOrgLevelDesc.Enabled = False
        Me.lblOrgLevelDesc.EnforceLowerCase = False
        Me.lblOrgLevelDesc.EnforceNormalCase = False
        Me.lblOrgLevelDesc.EnforceUpperCase = False
        Me.lblOrgLevelDesc.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrgLevelDesc.HasAssociateLabel = False
        Me.lblOrgLevelDesc.Location = New System.Drawing.Point(27, 86)
        Me.lblOrgLevelDesc.MaxLength = 30
        Me.lblOrgLevelDesc.MoneyPrecision = 2
        Me.lblOrgLevelDesc.Name = "lblOrgLevelDesc"
        Me.lblOrgLevelDesc.Size = New System.Drawing.Size(448, 14)
        Me.lblOrgLevelDesc.StripTabsAndNewlinesFromClipboardText = True
        Me.lblOrgLevelDesc.StripTabsFromClipboardText = True
        Me.lblOrgLevelDesc.TabIndex = 256
        Me.lblOrgLevelDesc.Tag = "STREET  "
        '
        'lblOrgLevel5
        '
        Me.lblOrgLevel5.AutoSize = True
        Me.lblOrgLevel5.BorderColor = System.Drawing.Color.Blue
        Me.lblOrgLevel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblOrgLevel5.BorderWidth = 1.3!
        Me.lblOrgLevel5.Location = New System.Drawing.Point(396, 36)
        Me.lblOrgLevel5.Name = "lblOrgLevel5"
        Me.lblOrgLevel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblOrgLevel5.Size = New System.Drawing.Size(50, 13)
        Me.lblOrgLevel5.TabIndex = 255
        Me.lblOrgLevel5.Text = "Contact :"
        Me.lblOrgLevel5.WillDrawBorder = True
        '
        'lblOrgLevel4
        '
        Me.lblOrgLevel4.AutoSize = True
        Me.lblOrgLevel4.BorderColor = System.Drawing.Color.Blue
        Me.lblOrgLevel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblOrgLevel4.BorderWidth = 1.3!
        Me.lblOrgLevel4.Location = New System.Drawing.Point(303, 36)
        Me.lblOrgLevel4.Name = "lblOrgLevel4"
        Me.lblOrgLevel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblOrgLevel4.Size = New System.Drawing.Size(50, 13)
        Me.lblOrgLevel4.TabIndex = 254
        Me.lblOrgLevel4.Text = "Contact :"
        Me.lblOrgLevel4.WillDrawBorder = True
        '
        'lblOrgLevel3
        '
        Me.lblOrgLevel3.AutoSize = True
        Me.lblOrgLevel3.BorderColor = System.Drawing.Color.Blue
        Me.lblOrgLevel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblOrgLevel3.BorderWidth = 1.3!
        Me.lblOrgLevel3.Location = New System.Drawing.Point(211, 36)
        Me.lblOrgLevel3.Name = "lblOrgLevel3"
        Me.lblOrgLevel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblOrgLevel3.Size = New System.Drawing.Size(50, 13)
        Me.lblOrgLevel3.TabIndex = 253
        Me.lblOrgLevel3.Text = "Contact :"
        Me.lblOrgLevel3.WillDrawBorder = True
        '
        'lblOrgLevel2
        '
        Me.lblOrgLevel2.AutoSize = True
        Me.lblOrgLevel2.BorderColor = System.Drawing.Color.Blue
        Me.lblOrgLevel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblOrgLevel2.BorderWidth = 1.3!
        Me.lblOrgLevel2.Location = New System.Drawing.Point(120, 36)
        Me.lblOrgLevel2.Name = "lblOrgLevel2"
        Me.lblOrgLevel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblOrgLevel2.Size = New System.Drawing.Size(50, 13)
        Me.lblOrgLevel2.TabIndex = 252
        Me.lblOrgLevel2.Text = "Contact :"
        Me.lblOrgLevel2.WillDrawBorder = True
        '
        'lblOrgLevel1
        '
        Me.lblOrgLevel1.AutoSize = True
        Me.lblOrgLevel1.BorderColor = System.Drawing.Color.Blue
        Me.lblOrgLevel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblOrgLevel1.BorderWidth = 1.3!
        Me.lblOrgLevel1.Location = New System.Drawing.Point(28, 36)
        Me.lblOrgLevel1.Name = "lblOrgLevel1"
        Me.lblOrgLevel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblOrgLevel1.Size = New System.Drawing.Size(50, 13)
        Me.lblOrgLevel1.TabIndex = 251
        Me.lblOrgLevel1.Text = "Contact :"
        Me.lblOrgLevel1.WillDrawBorder = True
        '
        'cmbOrglevel5
        '
        Me.cmbOrglevel5.AssociateLabel = Nothing
        Me.cmbOrglevel5.AssociateLabelAutoSize = False
        Me.cmbOrglevel5.AssociateLabelHighlightOnFocus = False
        Me.cmbOrglevel5.AssociateLabelPadding = 0
        Me.cmbOrglevel5.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbOrglevel5.AssociateLabelText = Nothing
        Me.cmbOrglevel5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbOrglevel5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOrglevel5.BackColor = System.Drawing.Color.White
        Me.cmbOrglevel5.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbOrglevel5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrglevel5.Editable = True
        Me.cmbOrglevel5.FormattingEnabled = True
        Me.cmbOrglevel5.GrowOnGotFocus = False
        Me.cmbOrglevel5.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbOrglevel5.HasAssociateLabel = False
        Me.cmbOrglevel5.IsMasterFile = False
        Me.cmbOrglevel5.Location = New System.Drawing.Point(399, 55)
        Me.cmbOrglevel5.Name = "cmbOrglevel5"
        Me.cmbOrglevel5.Size = New System.Drawing.Size(76, 21)
        Me.cmbOrglevel5.TabIndex = 17
        '
        'cmbOrglevel4
        '
        Me.cmbOrglevel4.AssociateLabel = Nothing
        Me.cmbOrglevel4.AssociateLabelAutoSize = False
        Me.cmbOrglevel4.AssociateLabelHighlightOnFocus = False
        Me.cmbOrglevel4.AssociateLabelPadding = 0
        Me.cmbOrglevel4.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbOrglevel4.AssociateLabelText = Nothing
        Me.cmbOrglevel4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbOrglevel4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOrglevel4.BackColor = System.Drawing.Color.White
        Me.cmbOrglevel4.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbOrglevel4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrglevel4.Editable = True
        Me.cmbOrglevel4.FormattingEnabled = True
        Me.cmbOrglevel4.GrowOnGotFocus = False
        Me.cmbOrglevel4.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbOrglevel4.HasAssociateLabel = False
        Me.cmbOrglevel4.IsMasterFile = False
        Me.cmbOrglevel4.Location = New System.Drawing.Point(306, 55)
        Me.cmbOrglevel4.Name = "cmbOrglevel4"
        Me.cmbOrglevel4.Size = New System.Drawing.Size(76, 21)
        Me.cmbOrglevel4.TabIndex = 16
        '
        'cmbOrglevel3
        '
        Me.cmbOrglevel3.AssociateLabel = Nothing
        Me.cmbOrglevel3.AssociateLabelAutoSize = False
        Me.cmbOrglevel3.AssociateLabelHighlightOnFocus = False
        Me.cmbOrglevel3.AssociateLabelPadding = 0
        Me.cmbOrglevel3.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbOrglevel3.AssociateLabelText = Nothing
        Me.cmbOrglevel3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbOrglevel3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOrglevel3.BackColor = System.Drawing.Color.White
        Me.cmbOrglevel3.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbOrglevel3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrglevel3.Editable = True
        Me.cmbOrglevel3.FormattingEnabled = True
        Me.cmbOrglevel3.GrowOnGotFocus = False
        Me.cmbOrglevel3.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbOrglevel3.HasAssociateLabel = False
        Me.cmbOrglevel3.IsMasterFile = False
        Me.cmbOrglevel3.Location = New System.Drawing.Point(214, 55)
        Me.cmbOrglevel3.Name = "cmbOrglevel3"
        Me.cmbOrglevel3.Size = New System.Drawing.Size(76, 21)
        Me.cmbOrglevel3.TabIndex = 15
        '
        'cmbOrglevel2
        '
        Me.cmbOrglevel2.AssociateLabel = Nothing
        Me.cmbOrglevel2.AssociateLabelAutoSize = False
        Me.cmbOrglevel2.AssociateLabelHighlightOnFocus = False
        Me.cmbOrglevel2.AssociateLabelPadding = 0
        Me.cmbOrglevel2.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbOrglevel2.AssociateLabelText = Nothing
        Me.cmbOrglevel2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbOrglevel2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOrglevel2.BackColor = System.Drawing.Color.White
        Me.cmbOrglevel2.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbOrglevel2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrglevel2.Editable = True
        Me.cmbOrglevel2.FormattingEnabled = True
        Me.cmbOrglevel2.GrowOnGotFocus = False
        Me.cmbOrglevel2.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbOrglevel2.HasAssociateLabel = False
        Me.cmbOrglevel2.IsMasterFile = False
        Me.cmbOrglevel2.Location = New System.Drawing.Point(123, 55)
        Me.cmbOrglevel2.Name = "cmbOrglevel2"
        Me.cmbOrglevel2.Size = New System.Drawing.Size(76, 21)
        Me.cmbOrglevel2.TabIndex = 14
        '
        'cmbOrglevel1
        '
        Me.cmbOrglevel1.AssociateLabel = Nothing
        Me.cmbOrglevel1.AssociateLabelAutoSize = False
        Me.cmbOrglevel1.AssociateLabelHighlightOnFocus = False
        Me.cmbOrglevel1.AssociateLabelPadding = 0
        Me.cmbOrglevel1.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbOrglevel1.AssociateLabelText = Nothing
        Me.cmbOrglevel1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbOrglevel1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOrglevel1.BackColor = System.Drawing.Color.White
        Me.cmbOrglevel1.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbOrglevel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrglevel1.Editable = True
        Me.cmbOrglevel1.FormattingEnabled = True
        Me.cmbOrglevel1.GrowOnGotFocus = False
        Me.cmbOrglevel1.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbOrglevel1.HasAssociateLabel = False
        Me.cmbOrglevel1.IsMasterFile = False
        Me.cmbOrglevel1.Location = New System.Drawing.Point(31, 55)
        Me.cmbOrglevel1.Name = "cmbOrglevel1"
        Me.cmbOrglevel1.Size = New System.Drawing.Size(76, 21)
        Me.cmbOrglevel1.TabIndex = 13
        '
        'cmbSelection
        '
        Me.cmbSelection.AssociateLabel = Nothing
        Me.cmbSelection.AssociateLabelAutoSize = False
        Me.cmbSelection.AssociateLabelHighlightOnFocus = False
        Me.cmbSelection.AssociateLabelPadding = 0
        Me.cmbSelection.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.cmbSelection.AssociateLabelText = Nothing
        Me.cmbSelection.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbSelection.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSelection.BackColor = System.Drawing.Color.White
        Me.cmbSelection.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cmbSelection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelection.Editable = True
        Me.cmbSelection.FormattingEnabled = True
        Me.cmbSelection.GrowOnGotFocus = False
        Me.cmbSelection.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.None
        Me.cmbSelection.HasAssociateLabel = False
        Me.cmbSelection.IsMasterFile = False
        Me.cmbSelection.Location = New System.Drawing.Point(213, 376)
        Me.cmbSelection.Name = "cmbSelection"
        Me.cmbSelection.Size = New System.Drawing.Size(190, 21)
        Me.cmbSelection.TabIndex = 11
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(153, 379)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(54, 13)
        Me.TeltanorLabel7.TabIndex = 255
        Me.TeltanorLabel7.Text = "Selection:"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'dtpLastAllowableUseDate
        '
        Me.dtpLastAllowableUseDate.AssociateLabel = Nothing
        Me.dtpLastAllowableUseDate.AssociateLabelAutoSize = False
        Me.dtpLastAllowableUseDate.AssociateLabelHighlightOnFocus = False
        Me.dtpLastAllowableUseDate.AssociateLabelPadding = 0
        Me.dtpLastAllowableUseDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.dtpLastAllowableUseDate.AssociateLabelText = Nothing
        Me.dtpLastAllowableUseDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpLastAllowableUseDate.ChangeBackColorOnFocus = True
        Me.dtpLastAllowableUseDate.CustomFormat = "MM/dd/yyyy"
        Me.dtpLastAllowableUseDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.SetToNothing
        Me.dtpLastAllowableUseDate.DateOnScreen = New Date(1899, 12, 31, 0, 0, 0, 0)
        Me.dtpLastAllowableUseDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.USA_Date
        Me.dtpLastAllowableUseDate.Editable = True
        Me.dtpLastAllowableUseDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpLastAllowableUseDate.HasAssociateLabel = False
        Me.dtpLastAllowableUseDate.Location = New System.Drawing.Point(556, 375)
        Me.dtpLastAllowableUseDate.Name = "dtpLastAllowableUseDate"
        Me.dtpLastAllowableUseDate.Size = New System.Drawing.Size(84, 20)
        Me.dtpLastAllowableUseDate.Style = CType(0, Byte)
        Me.dtpLastAllowableUseDate.TabIndex = 12
        Me.dtpLastAllowableUseDate.TabStop = False
        Me.dtpLastAllowableUseDate.Value = New Date(2021, 3, 8, 0, 0, 0, 0)
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(424, 379)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(126, 13)
        Me.TeltanorLabel9.TabIndex = 257
        Me.TeltanorLabel9.Text = "Last Allowable Use Date:"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'frmLOCMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 554)
        Me.Controls.Add(Me.dtpLastAllowableUseDate)
        Me.Controls.Add(Me.TeltanorLabel9)
        Me.Controls.Add(Me.cmbSelection)
        Me.Controls.Add(Me.TeltanorLabel7)
        Me.Controls.Add(Me.qgrpBxAction)
        Me.Controls.Add(Me.TeltanorLabel19)
        Me.Controls.Add(Me.mskExtensionWork)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.txtContactPerson)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.mskPhoneContact)
        Me.Controls.Add(Me.txtZIP)
        Me.Controls.Add(Me.lblStateMail)
        Me.Controls.Add(Me.cmbState)
        Me.Controls.Add(Me.lblCityMail)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblMailingAddress)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.TeltanorLabel41)
        Me.Controls.Add(Me.qtxtAbbr)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmLOCMF"
        Me.Text = "frmLOCMF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.qgrpBxAction.ResumeLayout(False)
        Me.qgrpBxAction.PerformLayout()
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
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtCode As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents mskPhoneContact As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtZIP As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents lblStateMail As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents cmbState As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents lblCityMail As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtCity As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents lblMailingAddress As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtAddress As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel41 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtxtAbbr As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtName As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents cmbType As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel6 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtContactPerson As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel19 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents mskExtensionWork As MaskedTextBox
    Friend WithEvents qgrpBxAction As GroupBox
    Friend WithEvents cmbOrglevel4 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cmbOrglevel3 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cmbOrglevel2 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cmbOrglevel1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents cmbOrglevel5 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents lblOrgLevel5 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblOrgLevel4 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblOrgLevel3 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblOrgLevel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblOrgLevel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents lblOrgLevelDesc As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents cmbSelection As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents dtpLastAllowableUseDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents TeltanorLabel9 As TELTANORSystem.GUI.Controls.TELTANORLabel
End Class
