<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBMFTMF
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBMFTMF))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.lblSiblings = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qgrdFTEAmounts = New QSSSystem.GUI.Controls.QSSGridNET()
        Me.QssLabel6 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qtxtAllocation2 = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.QssLabel5 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qtxtAllocation1 = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.QssLabel1 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qtxtAllocation3 = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.qcboType = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel2 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.QssLabel3 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qtxtPlan = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.QssLabel4 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.QssLabel7 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qtxtLevel = New QSSSystem.GUI.Controls.QSSTextBox()
        Me.qdateStartDate = New QSSSystem.GUI.Controls.QSSDateTimePicker2()
        Me.qcboAmounts = New QSSSystem.GUI.Controls.QSSComboBox()
        Me.QssLabel8 = New QSSSystem.GUI.Controls.QSSLabel()
        Me.lblPremium = New QSSSystem.GUI.Controls.QSSLabel()
        Me.qlblTotalPercent = New QSSSystem.GUI.Controls.QSSLabel()
        Me.lblPercent = New QSSSystem.GUI.Controls.QSSLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        CType(Me.qgrdFTEAmounts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(504, 24)
        Me.MenuStrip1.TabIndex = 235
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
        Me.tsInfo.Size = New System.Drawing.Size(504, 31)
        Me.tsInfo.TabIndex = 236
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
        Me.ssStatus.Size = New System.Drawing.Size(504, 22)
        Me.ssStatus.TabIndex = 237
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(410, 17)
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
        Me.cboSiblings.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
        Me.cboSiblings.AssociateLabelText = Nothing
        Me.cboSiblings.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboSiblings.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSiblings.BackColor = System.Drawing.Color.White
        Me.cboSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.cboSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSiblings.Editable = True
        Me.cboSiblings.FormattingEnabled = True
        Me.cboSiblings.GrowOnGotFocus = False
        Me.cboSiblings.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.GrowToFitNone
        Me.cboSiblings.HasAssociateLabel = False
        Me.cboSiblings.IsMasterFile = False
        Me.cboSiblings.Location = New System.Drawing.Point(165, 105)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(147, 21)
        Me.cboSiblings.TabIndex = 9
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(119, 108)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(40, 13)
        Me.lblSiblings.TabIndex = 239
        Me.lblSiblings.Text = "Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'qgrdFTEAmounts
        '
        Me.qgrdFTEAmounts.AllowAddNew = False
        Me.qgrdFTEAmounts.AllowUserToAddRows = False
        Me.qgrdFTEAmounts.AllowUserToDeleteRows = False
        Me.qgrdFTEAmounts.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qgrdFTEAmounts.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.qgrdFTEAmounts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.qgrdFTEAmounts.AutoTabInReadOnlyCell = False
        Me.qgrdFTEAmounts.ChangeCellOnRightClick = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdFTEAmounts.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.qgrdFTEAmounts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.qgrdFTEAmounts.ColumnType = QSSSystem.GUI.Controls.QSSGridNET.GridColumnType.GridTextBoxColumn
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.qgrdFTEAmounts.DefaultCellStyle = DataGridViewCellStyle3
        Me.qgrdFTEAmounts.Editable = True
        Me.qgrdFTEAmounts.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.qgrdFTEAmounts.FileSaveLocation = Nothing
        Me.qgrdFTEAmounts.GlobalGLDSYSDistrict = Nothing
        Me.qgrdFTEAmounts.GridBold = False
        Me.qgrdFTEAmounts.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdFTEAmounts.GrowingCombo = False
        Me.qgrdFTEAmounts.HeaderBold = False
        Me.qgrdFTEAmounts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qgrdFTEAmounts.ImportAllowFixedLengthFile = False
        Me.qgrdFTEAmounts.ImportAppendData = True
        Me.qgrdFTEAmounts.ImportBypassRowsWithDuplicateData = False
        Me.qgrdFTEAmounts.ImportColumns = Nothing
        Me.qgrdFTEAmounts.ImportFileLocation = Nothing
        Me.qgrdFTEAmounts.ImportFixedLengthFileFilter = ""
        Me.qgrdFTEAmounts.ImportFixedLengthFileFilterCol = -1
        Me.qgrdFTEAmounts.ImportMaximumRows = 10000
        Me.qgrdFTEAmounts.ImportProcessEveryAcctLine = False
        Me.qgrdFTEAmounts.ImportRemoveHeader = True
        Me.qgrdFTEAmounts.ImportReturnFixedLengthFileRow = False
        Me.qgrdFTEAmounts.InterceptTabs = True
        Me.qgrdFTEAmounts.JustCalculateNoOfPages = False
        Me.qgrdFTEAmounts.Location = New System.Drawing.Point(12, 275)
        Me.qgrdFTEAmounts.Name = "qgrdFTEAmounts"
        Me.qgrdFTEAmounts.Persistence = False
        Me.qgrdFTEAmounts.PresetNewAccountClassColumnWithWildCards = False
        Me.qgrdFTEAmounts.ProcessBackTabKeyPressed = False
        Me.qgrdFTEAmounts.RowHeadersVisible = False
        Me.qgrdFTEAmounts.RowHeight = 22
        Me.qgrdFTEAmounts.Size = New System.Drawing.Size(480, 196)
        Me.qgrdFTEAmounts.SmartCombo = False
        Me.qgrdFTEAmounts.TabIndex = 8
        Me.qgrdFTEAmounts.WordWrap = True
        '
        'QssLabel6
        '
        Me.QssLabel6.AutoSize = True
        Me.QssLabel6.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel6.BorderWidth = 1.3!
        Me.QssLabel6.Location = New System.Drawing.Point(201, 144)
        Me.QssLabel6.Name = "QssLabel6"
        Me.QssLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel6.Size = New System.Drawing.Size(10, 13)
        Me.QssLabel6.TabIndex = 298
        Me.QssLabel6.Text = "-"
        Me.QssLabel6.WillDrawBorder = True
        '
        'qtxtAllocation2
        '
        Me.qtxtAllocation2.AllowNegativeNumbers = False
        Me.qtxtAllocation2.AssociateLabel = Nothing
        Me.qtxtAllocation2.AssociateLabelAutoSize = False
        Me.qtxtAllocation2.AssociateLabelHighlightOnFocus = False
        Me.qtxtAllocation2.AssociateLabelPadding = 0
        Me.qtxtAllocation2.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
        Me.qtxtAllocation2.AssociateLabelText = Nothing
        Me.qtxtAllocation2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAllocation2.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAllocation2.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAllocation2.ChangeBackColorOnFocus = True
        Me.qtxtAllocation2.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.qtxtAllocation2.Editable = True
        Me.qtxtAllocation2.EnforceLowerCase = False
        Me.qtxtAllocation2.EnforceNormalCase = False
        Me.qtxtAllocation2.EnforceUpperCase = False
        Me.qtxtAllocation2.HasAssociateLabel = False
        Me.qtxtAllocation2.Location = New System.Drawing.Point(217, 141)
        Me.qtxtAllocation2.MaxLength = 2
        Me.qtxtAllocation2.MoneyPrecision = 2
        Me.qtxtAllocation2.Name = "qtxtAllocation2"
        Me.qtxtAllocation2.Size = New System.Drawing.Size(30, 20)
        Me.qtxtAllocation2.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAllocation2.StripTabsFromClipboardText = True
        Me.qtxtAllocation2.TabIndex = 1
        '
        'QssLabel5
        '
        Me.QssLabel5.AutoSize = True
        Me.QssLabel5.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel5.BorderWidth = 1.3!
        Me.QssLabel5.Location = New System.Drawing.Point(103, 144)
        Me.QssLabel5.Name = "QssLabel5"
        Me.QssLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel5.Size = New System.Drawing.Size(56, 13)
        Me.QssLabel5.TabIndex = 296
        Me.QssLabel5.Text = "Allocation:"
        Me.QssLabel5.WillDrawBorder = True
        '
        'qtxtAllocation1
        '
        Me.qtxtAllocation1.AllowNegativeNumbers = False
        Me.qtxtAllocation1.AssociateLabel = Nothing
        Me.qtxtAllocation1.AssociateLabelAutoSize = False
        Me.qtxtAllocation1.AssociateLabelHighlightOnFocus = False
        Me.qtxtAllocation1.AssociateLabelPadding = 0
        Me.qtxtAllocation1.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
        Me.qtxtAllocation1.AssociateLabelText = Nothing
        Me.qtxtAllocation1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAllocation1.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAllocation1.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAllocation1.ChangeBackColorOnFocus = True
        Me.qtxtAllocation1.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.Numeric
        Me.qtxtAllocation1.Editable = True
        Me.qtxtAllocation1.EnforceLowerCase = False
        Me.qtxtAllocation1.EnforceNormalCase = False
        Me.qtxtAllocation1.EnforceUpperCase = False
        Me.qtxtAllocation1.HasAssociateLabel = False
        Me.qtxtAllocation1.Location = New System.Drawing.Point(165, 141)
        Me.qtxtAllocation1.MaxLength = 2
        Me.qtxtAllocation1.MoneyPrecision = 2
        Me.qtxtAllocation1.Name = "qtxtAllocation1"
        Me.qtxtAllocation1.Size = New System.Drawing.Size(30, 20)
        Me.qtxtAllocation1.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAllocation1.StripTabsFromClipboardText = True
        Me.qtxtAllocation1.TabIndex = 0
        '
        'QssLabel1
        '
        Me.QssLabel1.AutoSize = True
        Me.QssLabel1.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel1.BorderWidth = 1.3!
        Me.QssLabel1.Location = New System.Drawing.Point(253, 144)
        Me.QssLabel1.Name = "QssLabel1"
        Me.QssLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel1.Size = New System.Drawing.Size(10, 13)
        Me.QssLabel1.TabIndex = 300
        Me.QssLabel1.Text = "-"
        Me.QssLabel1.WillDrawBorder = True
        '
        'qtxtAllocation3
        '
        Me.qtxtAllocation3.AllowNegativeNumbers = False
        Me.qtxtAllocation3.AssociateLabel = Nothing
        Me.qtxtAllocation3.AssociateLabelAutoSize = False
        Me.qtxtAllocation3.AssociateLabelHighlightOnFocus = False
        Me.qtxtAllocation3.AssociateLabelPadding = 0
        Me.qtxtAllocation3.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
        Me.qtxtAllocation3.AssociateLabelText = Nothing
        Me.qtxtAllocation3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAllocation3.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtAllocation3.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtAllocation3.ChangeBackColorOnFocus = True
        Me.qtxtAllocation3.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.qtxtAllocation3.Editable = True
        Me.qtxtAllocation3.EnforceLowerCase = False
        Me.qtxtAllocation3.EnforceNormalCase = False
        Me.qtxtAllocation3.EnforceUpperCase = False
        Me.qtxtAllocation3.HasAssociateLabel = False
        Me.qtxtAllocation3.Location = New System.Drawing.Point(269, 141)
        Me.qtxtAllocation3.MaxLength = 2
        Me.qtxtAllocation3.MoneyPrecision = 2
        Me.qtxtAllocation3.Name = "qtxtAllocation3"
        Me.qtxtAllocation3.Size = New System.Drawing.Size(30, 20)
        Me.qtxtAllocation3.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtAllocation3.StripTabsFromClipboardText = True
        Me.qtxtAllocation3.TabIndex = 2
        '
        'qcboType
        '
        Me.qcboType.AssociateLabel = Nothing
        Me.qcboType.AssociateLabelAutoSize = False
        Me.qcboType.AssociateLabelHighlightOnFocus = False
        Me.qcboType.AssociateLabelPadding = 0
        Me.qcboType.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
        Me.qcboType.AssociateLabelText = Nothing
        Me.qcboType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcboType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcboType.BackColor = System.Drawing.Color.White
        Me.qcboType.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcboType.Editable = True
        Me.qcboType.FormattingEnabled = True
        Me.qcboType.GrowOnGotFocus = False
        Me.qcboType.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.GrowToFitNone
        Me.qcboType.HasAssociateLabel = False
        Me.qcboType.IsMasterFile = False
        Me.qcboType.Location = New System.Drawing.Point(165, 167)
        Me.qcboType.Name = "qcboType"
        Me.qcboType.Size = New System.Drawing.Size(147, 21)
        Me.qcboType.TabIndex = 3
        '
        'QssLabel2
        '
        Me.QssLabel2.AutoSize = True
        Me.QssLabel2.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel2.BorderWidth = 1.3!
        Me.QssLabel2.Location = New System.Drawing.Point(125, 170)
        Me.QssLabel2.Name = "QssLabel2"
        Me.QssLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel2.Size = New System.Drawing.Size(34, 13)
        Me.QssLabel2.TabIndex = 302
        Me.QssLabel2.Text = "Type:"
        Me.QssLabel2.WillDrawBorder = True
        '
        'QssLabel3
        '
        Me.QssLabel3.AutoSize = True
        Me.QssLabel3.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel3.BorderWidth = 1.3!
        Me.QssLabel3.Location = New System.Drawing.Point(44, 197)
        Me.QssLabel3.Name = "QssLabel3"
        Me.QssLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel3.Size = New System.Drawing.Size(115, 13)
        Me.QssLabel3.TabIndex = 304
        Me.QssLabel3.Text = "Plan/Level/Start Date:"
        Me.QssLabel3.WillDrawBorder = True
        '
        'qtxtPlan
        '
        Me.qtxtPlan.AllowNegativeNumbers = False
        Me.qtxtPlan.AssociateLabel = Nothing
        Me.qtxtPlan.AssociateLabelAutoSize = False
        Me.qtxtPlan.AssociateLabelHighlightOnFocus = False
        Me.qtxtPlan.AssociateLabelPadding = 0
        Me.qtxtPlan.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
        Me.qtxtPlan.AssociateLabelText = Nothing
        Me.qtxtPlan.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPlan.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtPlan.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtPlan.ChangeBackColorOnFocus = True
        Me.qtxtPlan.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.qtxtPlan.Editable = True
        Me.qtxtPlan.EnforceLowerCase = False
        Me.qtxtPlan.EnforceNormalCase = False
        Me.qtxtPlan.EnforceUpperCase = False
        Me.qtxtPlan.HasAssociateLabel = False
        Me.qtxtPlan.Location = New System.Drawing.Point(165, 194)
        Me.qtxtPlan.MaxLength = 4
        Me.qtxtPlan.MoneyPrecision = 2
        Me.qtxtPlan.Name = "qtxtPlan"
        Me.qtxtPlan.Size = New System.Drawing.Size(46, 20)
        Me.qtxtPlan.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtPlan.StripTabsFromClipboardText = True
        Me.qtxtPlan.TabIndex = 4
        '
        'QssLabel4
        '
        Me.QssLabel4.AutoSize = True
        Me.QssLabel4.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel4.BorderWidth = 1.3!
        Me.QssLabel4.Location = New System.Drawing.Point(217, 197)
        Me.QssLabel4.Name = "QssLabel4"
        Me.QssLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel4.Size = New System.Drawing.Size(12, 13)
        Me.QssLabel4.TabIndex = 305
        Me.QssLabel4.Text = "/"
        Me.QssLabel4.WillDrawBorder = True
        '
        'QssLabel7
        '
        Me.QssLabel7.AutoSize = True
        Me.QssLabel7.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel7.BorderWidth = 1.3!
        Me.QssLabel7.Location = New System.Drawing.Point(287, 197)
        Me.QssLabel7.Name = "QssLabel7"
        Me.QssLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel7.Size = New System.Drawing.Size(12, 13)
        Me.QssLabel7.TabIndex = 307
        Me.QssLabel7.Text = "/"
        Me.QssLabel7.WillDrawBorder = True
        '
        'qtxtLevel
        '
        Me.qtxtLevel.AllowNegativeNumbers = False
        Me.qtxtLevel.AssociateLabel = Nothing
        Me.qtxtLevel.AssociateLabelAutoSize = False
        Me.qtxtLevel.AssociateLabelHighlightOnFocus = False
        Me.qtxtLevel.AssociateLabelPadding = 0
        Me.qtxtLevel.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
        Me.qtxtLevel.AssociateLabelText = Nothing
        Me.qtxtLevel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtxtLevel.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtxtLevel.ChangeBackColorOnFocus = True
        Me.qtxtLevel.ContentSpec = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSTextSpec.None
        Me.qtxtLevel.Editable = True
        Me.qtxtLevel.EnforceLowerCase = False
        Me.qtxtLevel.EnforceNormalCase = False
        Me.qtxtLevel.EnforceUpperCase = False
        Me.qtxtLevel.HasAssociateLabel = False
        Me.qtxtLevel.Location = New System.Drawing.Point(235, 194)
        Me.qtxtLevel.MaxLength = 4
        Me.qtxtLevel.MoneyPrecision = 2
        Me.qtxtLevel.Name = "qtxtLevel"
        Me.qtxtLevel.Size = New System.Drawing.Size(46, 20)
        Me.qtxtLevel.StripTabsAndNewlinesFromClipboardText = False
        Me.qtxtLevel.StripTabsFromClipboardText = True
        Me.qtxtLevel.TabIndex = 5
        '
        'qdateStartDate
        '
        Me.qdateStartDate.AssociateLabel = Nothing
        Me.qdateStartDate.AssociateLabelAutoSize = False
        Me.qdateStartDate.AssociateLabelHighlightOnFocus = False
        Me.qdateStartDate.AssociateLabelPadding = 0
        Me.qdateStartDate.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
        Me.qdateStartDate.AssociateLabelText = Nothing
        Me.qdateStartDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdateStartDate.ChangeBackColorOnFocus = True
        Me.qdateStartDate.CustomFormat = "MM/dd/yyyy"
        Me.qdateStartDate.DateOnError = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDateOnErrorSpecs.ClearDate
        Me.qdateStartDate.DateOnScreen = New Date(1899, 12, 31, 0, 0, 0, 0)
        Me.qdateStartDate.DateTimeFormat = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDateTimeFormat.FormatMMddyyyy
        Me.qdateStartDate.Editable = True
        Me.qdateStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdateStartDate.HasAssociateLabel = False
        Me.qdateStartDate.Location = New System.Drawing.Point(305, 194)
        Me.qdateStartDate.Name = "qdateStartDate"
        Me.qdateStartDate.Size = New System.Drawing.Size(93, 20)
        Me.qdateStartDate.Style = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSDatePickerStyle.Standard
        Me.qdateStartDate.TabIndex = 6
        Me.qdateStartDate.TabStop = False
        Me.qdateStartDate.Value = New Date(2017, 3, 8, 0, 0, 0, 0)
        '
        'qcboAmounts
        '
        Me.qcboAmounts.AssociateLabel = Nothing
        Me.qcboAmounts.AssociateLabelAutoSize = False
        Me.qcboAmounts.AssociateLabelHighlightOnFocus = False
        Me.qcboAmounts.AssociateLabelPadding = 0
        Me.qcboAmounts.AssociateLabelPosition = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSCaptionlabelPosition.Left
        Me.qcboAmounts.AssociateLabelText = Nothing
        Me.qcboAmounts.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.qcboAmounts.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.qcboAmounts.BackColor = System.Drawing.Color.White
        Me.qcboAmounts.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qcboAmounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qcboAmounts.Editable = True
        Me.qcboAmounts.FormattingEnabled = True
        Me.qcboAmounts.GrowOnGotFocus = False
        Me.qcboAmounts.GrowToFit = QSSSystem.ConstantsAndStructures.QSSEnumerations.QSSControlGrowToFitSpecs.GrowToFitNone
        Me.qcboAmounts.HasAssociateLabel = False
        Me.qcboAmounts.IsMasterFile = False
        Me.qcboAmounts.Location = New System.Drawing.Point(165, 220)
        Me.qcboAmounts.Name = "qcboAmounts"
        Me.qcboAmounts.Size = New System.Drawing.Size(147, 21)
        Me.qcboAmounts.TabIndex = 7
        '
        'QssLabel8
        '
        Me.QssLabel8.AutoSize = True
        Me.QssLabel8.BorderColor = System.Drawing.Color.Blue
        Me.QssLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.QssLabel8.BorderWidth = 1.3!
        Me.QssLabel8.Location = New System.Drawing.Point(90, 223)
        Me.QssLabel8.Name = "QssLabel8"
        Me.QssLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.QssLabel8.Size = New System.Drawing.Size(69, 13)
        Me.QssLabel8.TabIndex = 310
        Me.QssLabel8.Text = "Amounts are:"
        Me.QssLabel8.WillDrawBorder = True
        '
        'lblPremium
        '
        Me.lblPremium.AutoSize = True
        Me.lblPremium.BorderColor = System.Drawing.Color.Blue
        Me.lblPremium.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblPremium.BorderWidth = 1.3!
        Me.lblPremium.Location = New System.Drawing.Point(70, 250)
        Me.lblPremium.Name = "lblPremium"
        Me.lblPremium.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblPremium.Size = New System.Drawing.Size(89, 13)
        Me.lblPremium.TabIndex = 311
        Me.lblPremium.Text = "Premium Amount:"
        Me.lblPremium.WillDrawBorder = True
        '
        'qlblTotalPercent
        '
        Me.qlblTotalPercent.AutoSize = True
        Me.qlblTotalPercent.BorderColor = System.Drawing.Color.Blue
        Me.qlblTotalPercent.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlblTotalPercent.BorderWidth = 1.3!
        Me.qlblTotalPercent.Location = New System.Drawing.Point(162, 250)
        Me.qlblTotalPercent.Name = "qlblTotalPercent"
        Me.qlblTotalPercent.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlblTotalPercent.Size = New System.Drawing.Size(69, 13)
        Me.qlblTotalPercent.TabIndex = 312
        Me.qlblTotalPercent.Text = "Amounts are:"
        Me.qlblTotalPercent.WillDrawBorder = True
        '
        'lblPercent
        '
        Me.lblPercent.AutoSize = True
        Me.lblPercent.BorderColor = System.Drawing.Color.Blue
        Me.lblPercent.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblPercent.BorderWidth = 1.3!
        Me.lblPercent.Location = New System.Drawing.Point(90, 250)
        Me.lblPercent.Name = "lblPercent"
        Me.lblPercent.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblPercent.Size = New System.Drawing.Size(70, 13)
        Me.lblPercent.TabIndex = 313
        Me.lblPercent.Text = "Percent total:"
        Me.lblPercent.WillDrawBorder = True
        '
        'frmBMFTMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 503)
        Me.Controls.Add(Me.lblPercent)
        Me.Controls.Add(Me.qlblTotalPercent)
        Me.Controls.Add(Me.lblPremium)
        Me.Controls.Add(Me.qcboAmounts)
        Me.Controls.Add(Me.QssLabel8)
        Me.Controls.Add(Me.qdateStartDate)
        Me.Controls.Add(Me.QssLabel7)
        Me.Controls.Add(Me.qtxtLevel)
        Me.Controls.Add(Me.QssLabel4)
        Me.Controls.Add(Me.QssLabel3)
        Me.Controls.Add(Me.qtxtPlan)
        Me.Controls.Add(Me.qcboType)
        Me.Controls.Add(Me.QssLabel2)
        Me.Controls.Add(Me.QssLabel1)
        Me.Controls.Add(Me.qtxtAllocation3)
        Me.Controls.Add(Me.QssLabel6)
        Me.Controls.Add(Me.qtxtAllocation2)
        Me.Controls.Add(Me.QssLabel5)
        Me.Controls.Add(Me.qtxtAllocation1)
        Me.Controls.Add(Me.qgrdFTEAmounts)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmBMFTMF"
        Me.Text = "frmBMFTMF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        CType(Me.qgrdFTEAmounts, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lblSiblings As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qgrdFTEAmounts As QSSSystem.GUI.Controls.QSSGridNET
    Friend WithEvents QssLabel6 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qtxtAllocation2 As QSSSystem.GUI.Controls.QSSTextBox
    Friend WithEvents QssLabel5 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qtxtAllocation1 As QSSSystem.GUI.Controls.QSSTextBox
    Friend WithEvents QssLabel1 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qtxtAllocation3 As QSSSystem.GUI.Controls.QSSTextBox
    Friend WithEvents qcboType As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel2 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel3 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qtxtPlan As QSSSystem.GUI.Controls.QSSTextBox
    Friend WithEvents QssLabel4 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents QssLabel7 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qtxtLevel As QSSSystem.GUI.Controls.QSSTextBox
    Friend WithEvents qdateStartDate As QSSSystem.GUI.Controls.QSSDateTimePicker2
    Friend WithEvents qcboAmounts As QSSSystem.GUI.Controls.QSSComboBox
    Friend WithEvents QssLabel8 As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents lblPremium As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents qlblTotalPercent As QSSSystem.GUI.Controls.QSSLabel
    Friend WithEvents lblPercent As QSSSystem.GUI.Controls.QSSLabel
End Class
