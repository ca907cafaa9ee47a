Partial Class frmWCMF
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWCMF))
        Dim DaysDefinition1 As VelriLia.uctlMonthView.DaysDefinition = New VelriLia.uctlMonthView.DaysDefinition()
        Dim DaysDefinition2 As VelriLia.uctlMonthView.DaysDefinition = New VelriLia.uctlMonthView.DaysDefinition()
        Dim DaysDefinition3 As VelriLia.uctlMonthView.DaysDefinition = New VelriLia.uctlMonthView.DaysDefinition()
        Dim DaysDefinition4 As VelriLia.uctlMonthView.DaysDefinition = New VelriLia.uctlMonthView.DaysDefinition()
        Dim DaysDefinition5 As VelriLia.uctlMonthView.DaysDefinition = New VelriLia.uctlMonthView.DaysDefinition()
        Dim DaysDefinition6 As VelriLia.uctlMonthView.DaysDefinition = New VelriLia.uctlMonthView.DaysDefinition()
        Dim DaysDefinition7 As VelriLia.uctlMonthView.DaysDefinition = New VelriLia.uctlMonthView.DaysDefinition()
        Me.mnuLast = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ssStatus = New System.Windows.Forms.StatusStrip()
        Me.tslStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslAudit = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mnuPrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNext = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsbSave = New System.Windows.Forms.ToolStripButton()
        Me.tsbExit = New System.Windows.Forms.ToolStripButton()
        Me.tsbClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbViewChanges = New System.Windows.Forms.ToolStripButton()
        Me.tsbUndoChanges = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbFirst = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrevious = New System.Windows.Forms.ToolStripButton()
        Me.tsbNext = New System.Windows.Forms.ToolStripButton()
        Me.tsbLast = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPrintScreen = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFirst = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrevious = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewChanges = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUndoChanges = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.lblSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtFY = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtCode = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.TeltanorLabel3 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtName = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.txtHrDay = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel4 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel5 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtMoYr = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.TeltanorLabel6 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.txtPayDays = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl()
        Me.lblWork = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblHoliday = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.lblTotal = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.dtpContractFrom = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.dtpContractTo = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.dtpCalendarFrom = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.dtpCalendarTo = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel8 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel9 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.TeltanorLabel10 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.grpGrid = New System.Windows.Forms.GroupBox()
        Me.uctlCalendar1 = New VelriLia.uctlNewCalendar()
        Me.tsCalendar = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuJul = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAug = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOct = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNov = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDec = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJan = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFeb = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuApr = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMay = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuJun = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbView = New System.Windows.Forms.ToolStripDropDownButton()
        Me.mnuCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuName = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNone = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbSelectColor = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbRW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbHW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbQW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbNW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbPH = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbPV = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbSN = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbRelease = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsb4EditColor = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbEditRW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbEditHW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbEditQW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbEditNW = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbEditPH = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbEditPV = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbEditSN = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMassChangeOptions = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsbMergeHolidays = New System.Windows.Forms.ToolStripButton()
        Me.tsbPrintCalendar = New System.Windows.Forms.ToolStripButton()
        Me.lblVacation = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.ssStatus.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.grpGrid.SuspendLayout()
        Me.tsCalendar.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuLast
        '
        Me.mnuLast.Name = "mnuLast"
        Me.mnuLast.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuLast.Size = New System.Drawing.Size(193, 22)
        Me.mnuLast.Text = "Last Code"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(190, 6)
        '
        'ssStatus
        '
        Me.ssStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.ssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslStatus, Me.tslAudit})
        Me.ssStatus.Location = New System.Drawing.Point(0, 55)
        Me.ssStatus.Name = "ssStatus"
        Me.ssStatus.Size = New System.Drawing.Size(874, 22)
        Me.ssStatus.TabIndex = 77
        Me.ssStatus.Text = "StatusStrip1"
        '
        'tslStatus
        '
        Me.tslStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Size = New System.Drawing.Size(780, 17)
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
        'mnuPrintScreen
        '
        Me.mnuPrintScreen.Name = "mnuPrintScreen"
        Me.mnuPrintScreen.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuPrintScreen.Size = New System.Drawing.Size(193, 22)
        Me.mnuPrintScreen.Text = "Print Screen"
        '
        'mnuClear
        '
        Me.mnuClear.Name = "mnuClear"
        Me.mnuClear.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuClear.Size = New System.Drawing.Size(193, 22)
        Me.mnuClear.Text = "Clear Data"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(190, 6)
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
        'mnuNext
        '
        Me.mnuNext.Name = "mnuNext"
        Me.mnuNext.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuNext.Size = New System.Drawing.Size(193, 22)
        Me.mnuNext.Text = "Next Code"
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbExit, Me.tsbClear, Me.ToolStripSeparator3, Me.tsbViewChanges, Me.tsbUndoChanges, Me.ToolStripSeparator7, Me.tsbDelete, Me.ToolStripSeparator1, Me.tsbFirst, Me.tsbPrevious, Me.tsbNext, Me.tsbLast, Me.ToolStripSeparator2, Me.tsbPrintScreen})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(874, 31)
        Me.tsInfo.TabIndex = 67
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
        'tsbViewChanges
        '
        Me.tsbViewChanges.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbViewChanges.Image = CType(resources.GetObject("tsbViewChanges.Image"), System.Drawing.Image)
        Me.tsbViewChanges.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbViewChanges.Name = "tsbViewChanges"
        Me.tsbViewChanges.Size = New System.Drawing.Size(28, 28)
        Me.tsbViewChanges.Text = "View Changes"
        '
        'tsbUndoChanges
        '
        Me.tsbUndoChanges.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbUndoChanges.Image = CType(resources.GetObject("tsbUndoChanges.Image"), System.Drawing.Image)
        Me.tsbUndoChanges.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUndoChanges.Name = "tsbUndoChanges"
        Me.tsbUndoChanges.Size = New System.Drawing.Size(28, 28)
        Me.tsbUndoChanges.Text = "Undo Changes"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 31)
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
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(874, 24)
        Me.MenuStrip1.TabIndex = 66
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.ToolStripSeparator6, Me.mnuDelete, Me.ToolStripSeparator4, Me.mnuFirst, Me.mnuPrevious, Me.mnuNext, Me.mnuLast, Me.ToolStripSeparator5, Me.mnuClear, Me.mnuViewChanges, Me.mnuUndoChanges, Me.ToolStripSeparator8, Me.mnuPrintScreen})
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
        'mnuViewChanges
        '
        Me.mnuViewChanges.Name = "mnuViewChanges"
        Me.mnuViewChanges.Size = New System.Drawing.Size(193, 22)
        Me.mnuViewChanges.Text = "View Changes"
        '
        'mnuUndoChanges
        '
        Me.mnuUndoChanges.Name = "mnuUndoChanges"
        Me.mnuUndoChanges.Size = New System.Drawing.Size(193, 22)
        Me.mnuUndoChanges.Text = "Undo Changes"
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
        Me.cboSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.NoGrow
        Me.cboSiblings.HasAssociateLabel = False
        Me.cboSiblings.IsMasterFile = False
        Me.cboSiblings.Location = New System.Drawing.Point(435, 100)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(79, 21)
        Me.cboSiblings.TabIndex = 81
        '
        'lblSiblings
        '
        Me.lblSiblings.AutoSize = True
        Me.lblSiblings.BorderColor = System.Drawing.Color.Blue
        Me.lblSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblSiblings.BorderWidth = 1.3!
        Me.lblSiblings.Location = New System.Drawing.Point(344, 103)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblSiblings.Size = New System.Drawing.Size(85, 13)
        Me.lblSiblings.TabIndex = 80
        Me.lblSiblings.Text = "Selected Codes:"
        Me.lblSiblings.WillDrawBorder = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(134, 126)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(62, 13)
        Me.TeltanorLabel2.TabIndex = 83
        Me.TeltanorLabel2.Text = "Fiscal Year:"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'txtFY
        '
        Me.txtFY.AllowNegativeNumbers = False
        Me.txtFY.AssociateLabel = Nothing
        Me.txtFY.AssociateLabelAutoSize = False
        Me.txtFY.AssociateLabelHighlightOnFocus = False
        Me.txtFY.AssociateLabelPadding = 0
        Me.txtFY.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.txtFY.AssociateLabelText = Nothing
        Me.txtFY.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFY.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFY.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtFY.ChangeBackColorOnFocus = True
        Me.txtFY.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Integer
        Me.txtFY.Editable = True
        Me.txtFY.EnforceLowerCase = False
        Me.txtFY.EnforceNormalCase = False
        Me.txtFY.EnforceUpperCase = False
        Me.txtFY.HasAssociateLabel = False
        Me.txtFY.Location = New System.Drawing.Point(202, 123)
        Me.txtFY.MaxLength = 2
        Me.txtFY.MoneyPrecision = CType(2, Short)
        Me.txtFY.Name = "txtFY"
        Me.txtFY.Size = New System.Drawing.Size(34, 20)
        Me.txtFY.StripTabsAndNewlinesFromClipboardText = True
        Me.txtFY.StripTabsFromClipboardText = True
        Me.txtFY.TabIndex = 82
        Me.txtFY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(273, 126)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(35, 13)
        Me.TeltanorLabel1.TabIndex = 85
        Me.TeltanorLabel1.Text = "Code:"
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
        Me.txtCode.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Integer
        Me.txtCode.Editable = True
        Me.txtCode.EnforceLowerCase = False
        Me.txtCode.EnforceNormalCase = False
        Me.txtCode.EnforceUpperCase = False
        Me.txtCode.HasAssociateLabel = False
        Me.txtCode.Location = New System.Drawing.Point(314, 123)
        Me.txtCode.MaxLength = 4
        Me.txtCode.MoneyPrecision = CType(2, Short)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(47, 20)
        Me.txtCode.StripTabsAndNewlinesFromClipboardText = True
        Me.txtCode.StripTabsFromClipboardText = True
        Me.txtCode.TabIndex = 84
        Me.txtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TeltanorLabel3
        '
        Me.TeltanorLabel3.AutoSize = True
        Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel3.BorderWidth = 1.3!
        Me.TeltanorLabel3.Location = New System.Drawing.Point(487, 126)
        Me.TeltanorLabel3.Name = "TeltanorLabel3"
        Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel3.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel3.TabIndex = 87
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
        Me.txtName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alpha_Numeric
        Me.txtName.Editable = True
        Me.txtName.EnforceLowerCase = False
        Me.txtName.EnforceNormalCase = False
        Me.txtName.EnforceUpperCase = False
        Me.txtName.HasAssociateLabel = False
        Me.txtName.Location = New System.Drawing.Point(528, 123)
        Me.txtName.MaxLength = 30
        Me.txtName.MoneyPrecision = CType(2, Short)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(225, 20)
        Me.txtName.StripTabsAndNewlinesFromClipboardText = True
        Me.txtName.StripTabsFromClipboardText = True
        Me.txtName.TabIndex = 86
        '
        'txtHrDay
        '
        Me.txtHrDay.AutoCompleteCustomSource = False
        Me.txtHrDay.AutoCompleteMode = False
        Me.txtHrDay.AutoCompleteSource = False
        Me.txtHrDay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtHrDay.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtHrDay.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtHrDay.ChangeBackColorOnFocus = True
        Me.txtHrDay.CharacterCasing = False
        Me.txtHrDay.DisplayCommas = True
        Me.txtHrDay.DisplayZeroWhenEmpty = True
        Me.txtHrDay.Editable = True
        Me.txtHrDay.FormattedValue = "0.00"
        Me.txtHrDay.GridReturnUnformatted = False
        Me.txtHrDay.HideSelection = False
        Me.txtHrDay.Lines = False
        Me.txtHrDay.Location = New System.Drawing.Point(202, 149)
        Me.txtHrDay.MaxAmount = 24.0R
        Me.txtHrDay.MaxLength = 5
        Me.txtHrDay.MinAmount = 0.0R
        Me.txtHrDay.Name = "txtHrDay"
        Me.txtHrDay.ScrollBars = False
        Me.txtHrDay.Size = New System.Drawing.Size(46, 20)
        Me.txtHrDay.TabIndex = 88
        Me.txtHrDay.Text = "0.00"
        Me.txtHrDay.UnformattedLength = 4
        Me.txtHrDay.UnformattedValue = "0000"
        Me.txtHrDay.WordWrap = False
        '
        'TeltanorLabel4
        '
        Me.TeltanorLabel4.AutoSize = True
        Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel4.BorderWidth = 1.3!
        Me.TeltanorLabel4.Location = New System.Drawing.Point(146, 152)
        Me.TeltanorLabel4.Name = "TeltanorLabel4"
        Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel4.Size = New System.Drawing.Size(50, 13)
        Me.TeltanorLabel4.TabIndex = 89
        Me.TeltanorLabel4.Text = "Hrs/Day:"
        Me.TeltanorLabel4.WillDrawBorder = True
        '
        'TeltanorLabel5
        '
        Me.TeltanorLabel5.AutoSize = True
        Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel5.BorderWidth = 1.3!
        Me.TeltanorLabel5.Location = New System.Drawing.Point(268, 152)
        Me.TeltanorLabel5.Name = "TeltanorLabel5"
        Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel5.Size = New System.Drawing.Size(40, 13)
        Me.TeltanorLabel5.TabIndex = 91
        Me.TeltanorLabel5.Text = "Mo/Yr:"
        Me.TeltanorLabel5.WillDrawBorder = True
        '
        'txtMoYr
        '
        Me.txtMoYr.AutoCompleteCustomSource = False
        Me.txtMoYr.AutoCompleteMode = False
        Me.txtMoYr.AutoCompleteSource = False
        Me.txtMoYr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMoYr.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMoYr.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtMoYr.ChangeBackColorOnFocus = True
        Me.txtMoYr.CharacterCasing = False
        Me.txtMoYr.DisplayCommas = True
        Me.txtMoYr.DisplayZeroWhenEmpty = True
        Me.txtMoYr.Editable = True
        Me.txtMoYr.FormattedValue = "0.00"
        Me.txtMoYr.GridReturnUnformatted = False
        Me.txtMoYr.HideSelection = False
        Me.txtMoYr.Lines = False
        Me.txtMoYr.Location = New System.Drawing.Point(314, 149)
        Me.txtMoYr.MaxAmount = 12.0R
        Me.txtMoYr.MaxLength = 5
        Me.txtMoYr.MinAmount = 0.0R
        Me.txtMoYr.Name = "txtMoYr"
        Me.txtMoYr.ScrollBars = False
        Me.txtMoYr.Size = New System.Drawing.Size(46, 20)
        Me.txtMoYr.TabIndex = 90
        Me.txtMoYr.Text = "0.00"
        Me.txtMoYr.UnformattedLength = 4
        Me.txtMoYr.UnformattedValue = "0000"
        Me.txtMoYr.WordWrap = False
        '
        'TeltanorLabel6
        '
        Me.TeltanorLabel6.AutoSize = True
        Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel6.BorderWidth = 1.3!
        Me.TeltanorLabel6.Location = New System.Drawing.Point(454, 152)
        Me.TeltanorLabel6.Name = "TeltanorLabel6"
        Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel6.Size = New System.Drawing.Size(68, 13)
        Me.TeltanorLabel6.TabIndex = 93
        Me.TeltanorLabel6.Text = "Payroll Days:"
        Me.TeltanorLabel6.WillDrawBorder = True
        '
        'txtPayDays
        '
        Me.txtPayDays.AutoCompleteCustomSource = False
        Me.txtPayDays.AutoCompleteMode = False
        Me.txtPayDays.AutoCompleteSource = False
        Me.txtPayDays.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPayDays.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPayDays.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtPayDays.ChangeBackColorOnFocus = True
        Me.txtPayDays.CharacterCasing = False
        Me.txtPayDays.DisplayCommas = True
        Me.txtPayDays.DisplayZeroWhenEmpty = True
        Me.txtPayDays.Editable = True
        Me.txtPayDays.FormattedValue = "0.00"
        Me.txtPayDays.GridReturnUnformatted = False
        Me.txtPayDays.HideSelection = False
        Me.txtPayDays.Lines = False
        Me.txtPayDays.Location = New System.Drawing.Point(528, 149)
        Me.txtPayDays.MaxAmount = 366.0R
        Me.txtPayDays.MaxLength = 6
        Me.txtPayDays.MinAmount = 0.0R
        Me.txtPayDays.Name = "txtPayDays"
        Me.txtPayDays.ScrollBars = False
        Me.txtPayDays.Size = New System.Drawing.Size(46, 20)
        Me.txtPayDays.TabIndex = 92
        Me.txtPayDays.Text = "0.00"
        Me.txtPayDays.UnformattedLength = 4
        Me.txtPayDays.UnformattedValue = "0000"
        Me.txtPayDays.WordWrap = False
        '
        'lblWork
        '
        Me.lblWork.AutoSize = True
        Me.lblWork.BorderColor = System.Drawing.Color.Blue
        Me.lblWork.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblWork.BorderWidth = 1.3!
        Me.lblWork.Location = New System.Drawing.Point(261, 206)
        Me.lblWork.Name = "lblWork"
        Me.lblWork.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblWork.Size = New System.Drawing.Size(72, 13)
        Me.lblWork.TabIndex = 94
        Me.lblWork.Text = "Work: 000.00"
        Me.lblWork.WillDrawBorder = True
        '
        'lblHoliday
        '
        Me.lblHoliday.AutoSize = True
        Me.lblHoliday.BorderColor = System.Drawing.Color.Blue
        Me.lblHoliday.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblHoliday.BorderWidth = 1.3!
        Me.lblHoliday.Location = New System.Drawing.Point(351, 206)
        Me.lblHoliday.Name = "lblHoliday"
        Me.lblHoliday.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblHoliday.Size = New System.Drawing.Size(75, 13)
        Me.lblHoliday.TabIndex = 95
        Me.lblHoliday.Text = "Holiday: 00.00"
        Me.lblHoliday.WillDrawBorder = True
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.BorderColor = System.Drawing.Color.Blue
        Me.lblTotal.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblTotal.BorderWidth = 1.3!
        Me.lblTotal.Location = New System.Drawing.Point(544, 206)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblTotal.Size = New System.Drawing.Size(70, 13)
        Me.lblTotal.TabIndex = 96
        Me.lblTotal.Text = "Total: 000.00"
        Me.lblTotal.WillDrawBorder = True
        '
        'dtpContractFrom
        '
        Me.dtpContractFrom.AssociateLabel = Nothing
        Me.dtpContractFrom.AssociateLabelAutoSize = False
        Me.dtpContractFrom.AssociateLabelHighlightOnFocus = False
        Me.dtpContractFrom.AssociateLabelPadding = 0
        Me.dtpContractFrom.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.dtpContractFrom.AssociateLabelText = Nothing
        Me.dtpContractFrom.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpContractFrom.ChangeBackColorOnFocus = True
        Me.dtpContractFrom.CustomFormat = "MM/dd/yyyy"
        Me.dtpContractFrom.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.ReturnTodaysDate
        Me.dtpContractFrom.DateOnScreen = New Date(2014, 9, 29, 0, 0, 0, 0)
        Me.dtpContractFrom.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMDDYYYY
        Me.dtpContractFrom.Editable = True
        Me.dtpContractFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpContractFrom.HasAssociateLabel = False
        Me.dtpContractFrom.Location = New System.Drawing.Point(202, 175)
        Me.dtpContractFrom.Name = "dtpContractFrom"
        Me.dtpContractFrom.Size = New System.Drawing.Size(94, 20)
        Me.dtpContractFrom.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.Standard
        Me.dtpContractFrom.TabIndex = 97
        Me.dtpContractFrom.TabStop = False
        Me.dtpContractFrom.Value = New Date(2014, 9, 29, 0, 0, 0, 0)
        '
        'dtpContractTo
        '
        Me.dtpContractTo.AssociateLabel = Nothing
        Me.dtpContractTo.AssociateLabelAutoSize = False
        Me.dtpContractTo.AssociateLabelHighlightOnFocus = False
        Me.dtpContractTo.AssociateLabelPadding = 0
        Me.dtpContractTo.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.dtpContractTo.AssociateLabelText = Nothing
        Me.dtpContractTo.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpContractTo.ChangeBackColorOnFocus = True
        Me.dtpContractTo.CustomFormat = "MM/dd/yyyy"
        Me.dtpContractTo.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.ReturnTodaysDate
        Me.dtpContractTo.DateOnScreen = New Date(2014, 9, 29, 0, 0, 0, 0)
        Me.dtpContractTo.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMDDYYYY
        Me.dtpContractTo.Editable = True
        Me.dtpContractTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpContractTo.HasAssociateLabel = False
        Me.dtpContractTo.Location = New System.Drawing.Point(328, 175)
        Me.dtpContractTo.Name = "dtpContractTo"
        Me.dtpContractTo.Size = New System.Drawing.Size(94, 20)
        Me.dtpContractTo.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.Standard
        Me.dtpContractTo.TabIndex = 99
        Me.dtpContractTo.TabStop = False
        Me.dtpContractTo.Value = New Date(2014, 9, 29, 0, 0, 0, 0)
        '
        'dtpCalendarFrom
        '
        Me.dtpCalendarFrom.AssociateLabel = Nothing
        Me.dtpCalendarFrom.AssociateLabelAutoSize = False
        Me.dtpCalendarFrom.AssociateLabelHighlightOnFocus = False
        Me.dtpCalendarFrom.AssociateLabelPadding = 0
        Me.dtpCalendarFrom.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.dtpCalendarFrom.AssociateLabelText = Nothing
        Me.dtpCalendarFrom.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpCalendarFrom.ChangeBackColorOnFocus = True
        Me.dtpCalendarFrom.CustomFormat = "MM/dd/yyyy"
        Me.dtpCalendarFrom.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.ReturnTodaysDate
        Me.dtpCalendarFrom.DateOnScreen = New Date(2014, 9, 29, 0, 0, 0, 0)
        Me.dtpCalendarFrom.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMDDYYYY
        Me.dtpCalendarFrom.Editable = False
        Me.dtpCalendarFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCalendarFrom.HasAssociateLabel = False
        Me.dtpCalendarFrom.Location = New System.Drawing.Point(528, 175)
        Me.dtpCalendarFrom.Name = "dtpCalendarFrom"
        Me.dtpCalendarFrom.Size = New System.Drawing.Size(94, 20)
        Me.dtpCalendarFrom.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.Standard
        Me.dtpCalendarFrom.TabIndex = 100
        Me.dtpCalendarFrom.TabStop = False
        Me.dtpCalendarFrom.Value = New Date(2014, 9, 29, 0, 0, 0, 0)
        '
        'dtpCalendarTo
        '
        Me.dtpCalendarTo.AssociateLabel = Nothing
        Me.dtpCalendarTo.AssociateLabelAutoSize = False
        Me.dtpCalendarTo.AssociateLabelHighlightOnFocus = False
        Me.dtpCalendarTo.AssociateLabelPadding = 0
        Me.dtpCalendarTo.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.dtpCalendarTo.AssociateLabelText = Nothing
        Me.dtpCalendarTo.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.dtpCalendarTo.ChangeBackColorOnFocus = True
        Me.dtpCalendarTo.CustomFormat = "MM/dd/yyyy"
        Me.dtpCalendarTo.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.ReturnTodaysDate
        Me.dtpCalendarTo.DateOnScreen = New Date(2014, 9, 29, 0, 0, 0, 0)
        Me.dtpCalendarTo.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.MMDDYYYY
        Me.dtpCalendarTo.Editable = False
        Me.dtpCalendarTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpCalendarTo.HasAssociateLabel = False
        Me.dtpCalendarTo.Location = New System.Drawing.Point(654, 175)
        Me.dtpCalendarTo.Name = "dtpCalendarTo"
        Me.dtpCalendarTo.Size = New System.Drawing.Size(94, 20)
        Me.dtpCalendarTo.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.Standard
        Me.dtpCalendarTo.TabIndex = 101
        Me.dtpCalendarTo.TabStop = False
        Me.dtpCalendarTo.Value = New Date(2014, 9, 29, 0, 0, 0, 0)
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(115, 178)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(81, 13)
        Me.TeltanorLabel7.TabIndex = 102
        Me.TeltanorLabel7.Text = "Contract Dates:"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'TeltanorLabel8
        '
        Me.TeltanorLabel8.AutoSize = True
        Me.TeltanorLabel8.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel8.BorderWidth = 1.3!
        Me.TeltanorLabel8.Location = New System.Drawing.Point(302, 178)
        Me.TeltanorLabel8.Name = "TeltanorLabel8"
        Me.TeltanorLabel8.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel8.Size = New System.Drawing.Size(20, 13)
        Me.TeltanorLabel8.TabIndex = 103
        Me.TeltanorLabel8.Text = "To"
        Me.TeltanorLabel8.WillDrawBorder = True
        '
        'TeltanorLabel9
        '
        Me.TeltanorLabel9.AutoSize = True
        Me.TeltanorLabel9.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel9.BorderWidth = 1.3!
        Me.TeltanorLabel9.Location = New System.Drawing.Point(628, 178)
        Me.TeltanorLabel9.Name = "TeltanorLabel9"
        Me.TeltanorLabel9.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel9.Size = New System.Drawing.Size(20, 13)
        Me.TeltanorLabel9.TabIndex = 104
        Me.TeltanorLabel9.Text = "To"
        Me.TeltanorLabel9.WillDrawBorder = True
        '
        'TeltanorLabel10
        '
        Me.TeltanorLabel10.AutoSize = True
        Me.TeltanorLabel10.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel10.BorderWidth = 1.3!
        Me.TeltanorLabel10.Location = New System.Drawing.Point(439, 178)
        Me.TeltanorLabel10.Name = "TeltanorLabel10"
        Me.TeltanorLabel10.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel10.Size = New System.Drawing.Size(83, 13)
        Me.TeltanorLabel10.TabIndex = 105
        Me.TeltanorLabel10.Text = "Calendar Dates:"
        Me.TeltanorLabel10.WillDrawBorder = True
        '
        'grpGrid
        '
        Me.grpGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGrid.Controls.Add(Me.uctlCalendar1)
        Me.grpGrid.Controls.Add(Me.tsCalendar)
        Me.grpGrid.Location = New System.Drawing.Point(9, 228)
        Me.grpGrid.Margin = New System.Windows.Forms.Padding(0)
        Me.grpGrid.Name = "grpGrid"
        Me.grpGrid.Padding = New System.Windows.Forms.Padding(0)
        Me.grpGrid.Size = New System.Drawing.Size(856, 406)
        Me.grpGrid.TabIndex = 279
        Me.grpGrid.TabStop = False
        '
        'uctlCalendar1
        '
        Me.uctlCalendar1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uctlCalendar1.CalendarDataTable = Nothing
        Me.uctlCalendar1.DaysDefinitions = New VelriLia.uctlMonthView.DaysDefinition() {DaysDefinition1, DaysDefinition2, DaysDefinition3, DaysDefinition4, DaysDefinition5, DaysDefinition6, DaysDefinition7}
        Me.uctlCalendar1.DisplayOption = VelriLia.uctlMonthView.DisplayOptions.Code
        Me.uctlCalendar1.DisplayVCRButtons = True
        Me.uctlCalendar1.FirstMonth = 0
        Me.uctlCalendar1.InputCursor = Nothing
        Me.uctlCalendar1.LastMonth = 0
        Me.uctlCalendar1.Location = New System.Drawing.Point(3, 41)
        Me.uctlCalendar1.Name = "uctlCalendar1"
        Me.uctlCalendar1.SelectCodeType = VelriLia.uctlMonthView.CodeTypes.None
        Me.uctlCalendar1.Size = New System.Drawing.Size(850, 363)
        Me.uctlCalendar1.TabIndex = 67
        '
        'tsCalendar
        '
        Me.tsCalendar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsCalendar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton1, Me.tsbView, Me.tsbSelectColor, Me.tsb4EditColor, Me.mnuMassChangeOptions, Me.tsbMergeHolidays, Me.tsbPrintCalendar})
        Me.tsCalendar.Location = New System.Drawing.Point(0, 13)
        Me.tsCalendar.Name = "tsCalendar"
        Me.tsCalendar.Size = New System.Drawing.Size(856, 25)
        Me.tsCalendar.TabIndex = 66
        Me.tsCalendar.Text = "ToolStrip1"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuJul, Me.mnuAug, Me.mnuSep, Me.mnuOct, Me.mnuNov, Me.mnuDec, Me.mnuJan, Me.mnuFeb, Me.mnuMar, Me.mnuApr, Me.mnuMay, Me.mnuJun})
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(91, 22)
        Me.ToolStripDropDownButton1.Text = "Go To Month"
        '
        'mnuJul
        '
        Me.mnuJul.Name = "mnuJul"
        Me.mnuJul.Size = New System.Drawing.Size(131, 22)
        Me.mnuJul.Text = "July"
        '
        'mnuAug
        '
        Me.mnuAug.Name = "mnuAug"
        Me.mnuAug.Size = New System.Drawing.Size(131, 22)
        Me.mnuAug.Text = "August"
        '
        'mnuSep
        '
        Me.mnuSep.Name = "mnuSep"
        Me.mnuSep.Size = New System.Drawing.Size(131, 22)
        Me.mnuSep.Text = "September"
        '
        'mnuOct
        '
        Me.mnuOct.Name = "mnuOct"
        Me.mnuOct.Size = New System.Drawing.Size(131, 22)
        Me.mnuOct.Text = "October"
        '
        'mnuNov
        '
        Me.mnuNov.Name = "mnuNov"
        Me.mnuNov.Size = New System.Drawing.Size(131, 22)
        Me.mnuNov.Text = "November"
        '
        'mnuDec
        '
        Me.mnuDec.Name = "mnuDec"
        Me.mnuDec.Size = New System.Drawing.Size(131, 22)
        Me.mnuDec.Text = "December"
        '
        'mnuJan
        '
        Me.mnuJan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuJan.Name = "mnuJan"
        Me.mnuJan.Size = New System.Drawing.Size(131, 22)
        Me.mnuJan.Text = "January"
        '
        'mnuFeb
        '
        Me.mnuFeb.Name = "mnuFeb"
        Me.mnuFeb.Size = New System.Drawing.Size(131, 22)
        Me.mnuFeb.Text = "February"
        '
        'mnuMar
        '
        Me.mnuMar.Name = "mnuMar"
        Me.mnuMar.Size = New System.Drawing.Size(131, 22)
        Me.mnuMar.Text = "March"
        '
        'mnuApr
        '
        Me.mnuApr.Name = "mnuApr"
        Me.mnuApr.Size = New System.Drawing.Size(131, 22)
        Me.mnuApr.Text = "April"
        '
        'mnuMay
        '
        Me.mnuMay.Name = "mnuMay"
        Me.mnuMay.Size = New System.Drawing.Size(131, 22)
        Me.mnuMay.Text = "May"
        '
        'mnuJun
        '
        Me.mnuJun.Name = "mnuJun"
        Me.mnuJun.Size = New System.Drawing.Size(131, 22)
        Me.mnuJun.Text = "June"
        '
        'tsbView
        '
        Me.tsbView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCode, Me.mnuName, Me.mnuNone})
        Me.tsbView.Image = CType(resources.GetObject("tsbView.Image"), System.Drawing.Image)
        Me.tsbView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbView.Name = "tsbView"
        Me.tsbView.Size = New System.Drawing.Size(103, 22)
        Me.tsbView.Text = "Day Description"
        '
        'mnuCode
        '
        Me.mnuCode.Checked = True
        Me.mnuCode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCode.Name = "mnuCode"
        Me.mnuCode.Size = New System.Drawing.Size(106, 22)
        Me.mnuCode.Text = "Code"
        '
        'mnuName
        '
        Me.mnuName.Name = "mnuName"
        Me.mnuName.Size = New System.Drawing.Size(106, 22)
        Me.mnuName.Text = "Name"
        '
        'mnuNone
        '
        Me.mnuNone.Name = "mnuNone"
        Me.mnuNone.Size = New System.Drawing.Size(106, 22)
        Me.mnuNone.Text = "None"
        '
        'tsbSelectColor
        '
        Me.tsbSelectColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbSelectColor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbRW, Me.tsbHW, Me.tsbQW, Me.tsbNW, Me.tsbPH, Me.tsbPV, Me.tsbSN, Me.tsbRelease})
        Me.tsbSelectColor.Image = CType(resources.GetObject("tsbSelectColor.Image"), System.Drawing.Image)
        Me.tsbSelectColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSelectColor.Name = "tsbSelectColor"
        Me.tsbSelectColor.Size = New System.Drawing.Size(82, 22)
        Me.tsbSelectColor.Text = "Select Code"
        '
        'tsbRW
        '
        Me.tsbRW.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbRW.Name = "tsbRW"
        Me.tsbRW.Size = New System.Drawing.Size(191, 22)
        Me.tsbRW.Text = "Regular Work Day"
        '
        'tsbHW
        '
        Me.tsbHW.Name = "tsbHW"
        Me.tsbHW.Size = New System.Drawing.Size(191, 22)
        Me.tsbHW.Text = "Half Day"
        '
        'tsbQW
        '
        Me.tsbQW.Name = "tsbQW"
        Me.tsbQW.Size = New System.Drawing.Size(191, 22)
        Me.tsbQW.Text = "Quarter Day"
        '
        'tsbNW
        '
        Me.tsbNW.Name = "tsbNW"
        Me.tsbNW.Size = New System.Drawing.Size(191, 22)
        Me.tsbNW.Text = "Non-work Day"
        '
        'tsbPH
        '
        Me.tsbPH.Name = "tsbPH"
        Me.tsbPH.Size = New System.Drawing.Size(191, 22)
        Me.tsbPH.Text = "Paid Holiday"
        '
        'tsbPV
        '
        Me.tsbPV.Name = "tsbPV"
        Me.tsbPV.Size = New System.Drawing.Size(191, 22)
        Me.tsbPV.Text = "Paid Vacation"
        '
        'tsbSN
        '
        Me.tsbSN.Name = "tsbSN"
        Me.tsbSN.Size = New System.Drawing.Size(191, 22)
        Me.tsbSN.Text = "Special Non-work Day"
        '
        'tsbRelease
        '
        Me.tsbRelease.Name = "tsbRelease"
        Me.tsbRelease.Size = New System.Drawing.Size(191, 22)
        Me.tsbRelease.Text = "Release Selection"
        '
        'tsb4EditColor
        '
        Me.tsb4EditColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsb4EditColor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbEditRW, Me.tsbEditHW, Me.tsbEditQW, Me.tsbEditNW, Me.tsbEditPH, Me.tsbEditPV, Me.tsbEditSN})
        Me.tsb4EditColor.Image = CType(resources.GetObject("tsb4EditColor.Image"), System.Drawing.Image)
        Me.tsb4EditColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb4EditColor.Name = "tsb4EditColor"
        Me.tsb4EditColor.Size = New System.Drawing.Size(77, 22)
        Me.tsb4EditColor.Text = "Edit Colors"
        '
        'tsbEditRW
        '
        Me.tsbEditRW.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbEditRW.Name = "tsbEditRW"
        Me.tsbEditRW.Size = New System.Drawing.Size(191, 22)
        Me.tsbEditRW.Text = "Regular Work Day"
        '
        'tsbEditHW
        '
        Me.tsbEditHW.Name = "tsbEditHW"
        Me.tsbEditHW.Size = New System.Drawing.Size(191, 22)
        Me.tsbEditHW.Text = "Half Day"
        '
        'tsbEditQW
        '
        Me.tsbEditQW.Name = "tsbEditQW"
        Me.tsbEditQW.Size = New System.Drawing.Size(191, 22)
        Me.tsbEditQW.Text = "Quarter Day"
        '
        'tsbEditNW
        '
        Me.tsbEditNW.Name = "tsbEditNW"
        Me.tsbEditNW.Size = New System.Drawing.Size(191, 22)
        Me.tsbEditNW.Text = "Non-work Day"
        '
        'tsbEditPH
        '
        Me.tsbEditPH.Name = "tsbEditPH"
        Me.tsbEditPH.Size = New System.Drawing.Size(191, 22)
        Me.tsbEditPH.Text = "Paid Holiday"
        '
        'tsbEditPV
        '
        Me.tsbEditPV.Name = "tsbEditPV"
        Me.tsbEditPV.Size = New System.Drawing.Size(191, 22)
        Me.tsbEditPV.Text = "Paid Vacation"
        '
        'tsbEditSN
        '
        Me.tsbEditSN.Name = "tsbEditSN"
        Me.tsbEditSN.Size = New System.Drawing.Size(191, 22)
        Me.tsbEditSN.Text = "Special Non-work Day"
        '
        'mnuMassChangeOptions
        '
        Me.mnuMassChangeOptions.Image = CType(resources.GetObject("mnuMassChangeOptions.Image"), System.Drawing.Image)
        Me.mnuMassChangeOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnuMassChangeOptions.Name = "mnuMassChangeOptions"
        Me.mnuMassChangeOptions.Size = New System.Drawing.Size(152, 22)
        Me.mnuMassChangeOptions.Text = "Mass Change Options"
        '
        'tsbMergeHolidays
        '
        Me.tsbMergeHolidays.Image = CType(resources.GetObject("tsbMergeHolidays.Image"), System.Drawing.Image)
        Me.tsbMergeHolidays.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMergeHolidays.Name = "tsbMergeHolidays"
        Me.tsbMergeHolidays.Size = New System.Drawing.Size(110, 22)
        Me.tsbMergeHolidays.Text = "Merge Holidays"
        '
        'tsbPrintCalendar
        '
        Me.tsbPrintCalendar.Image = CType(resources.GetObject("tsbPrintCalendar.Image"), System.Drawing.Image)
        Me.tsbPrintCalendar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPrintCalendar.Name = "tsbPrintCalendar"
        Me.tsbPrintCalendar.Size = New System.Drawing.Size(132, 22)
        Me.tsbPrintCalendar.Text = "View/Print Calendar"
        '
        'lblVacation
        '
        Me.lblVacation.AutoSize = True
        Me.lblVacation.BorderColor = System.Drawing.Color.Blue
        Me.lblVacation.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.lblVacation.BorderWidth = 1.3!
        Me.lblVacation.Location = New System.Drawing.Point(444, 206)
        Me.lblVacation.Name = "lblVacation"
        Me.lblVacation.OnFocusForeColor = System.Drawing.Color.Blue
        Me.lblVacation.Size = New System.Drawing.Size(82, 13)
        Me.lblVacation.TabIndex = 280
        Me.lblVacation.Text = "Vacation: 00.00"
        Me.lblVacation.WillDrawBorder = True
        '
        'frmWCMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 661)
        Me.Controls.Add(Me.lblVacation)
        Me.Controls.Add(Me.grpGrid)
        Me.Controls.Add(Me.TeltanorLabel10)
        Me.Controls.Add(Me.TeltanorLabel9)
        Me.Controls.Add(Me.TeltanorLabel8)
        Me.Controls.Add(Me.TeltanorLabel7)
        Me.Controls.Add(Me.dtpCalendarTo)
        Me.Controls.Add(Me.dtpCalendarFrom)
        Me.Controls.Add(Me.dtpContractTo)
        Me.Controls.Add(Me.dtpContractFrom)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lblHoliday)
        Me.Controls.Add(Me.lblWork)
        Me.Controls.Add(Me.TeltanorLabel6)
        Me.Controls.Add(Me.txtPayDays)
        Me.Controls.Add(Me.TeltanorLabel5)
        Me.Controls.Add(Me.txtMoYr)
        Me.Controls.Add(Me.TeltanorLabel4)
        Me.Controls.Add(Me.txtHrDay)
        Me.Controls.Add(Me.TeltanorLabel3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.txtFY)
        Me.Controls.Add(Me.cboSiblings)
        Me.Controls.Add(Me.lblSiblings)
        Me.Controls.Add(Me.ssStatus)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MinimumSize = New System.Drawing.Size(814, 636)
        Me.Name = "frmWCMF"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmWCMF"
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.grpGrid.ResumeLayout(False)
        Me.grpGrid.PerformLayout()
        Me.tsCalendar.ResumeLayout(False)
        Me.tsCalendar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
