<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSSNMF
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAddRange = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFirst = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrevious = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNext = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLast = New System.Windows.Forms.ToolStripMenuItem
        Me.tsInfo = New System.Windows.Forms.ToolStrip
        Me.tsbSave = New System.Windows.Forms.ToolStripButton
        Me.tsbAddRange = New System.Windows.Forms.ToolStripButton
        Me.tsbFirst = New System.Windows.Forms.ToolStripButton
        Me.tsbPrevious = New System.Windows.Forms.ToolStripButton
        Me.tsbNext = New System.Windows.Forms.ToolStripButton
        Me.tsbLast = New System.Windows.Forms.ToolStripButton
        Me.tsbExit = New System.Windows.Forms.ToolStripButton
        Me.ssStatus = New System.Windows.Forms.StatusStrip
        Me.tslStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.lblSiblings = New System.Windows.Forms.Label
        Me.cboSiblings = New System.Windows.Forms.ComboBox
        Me.lblSchedule = New System.Windows.Forms.Label
        Me.txtSchedule = New System.Windows.Forms.TextBox
        Me.lblModel = New System.Windows.Forms.Label
        Me.txtModel = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblKind = New System.Windows.Forms.Label
        Me.txtKind = New System.Windows.Forms.TextBox
        Me.lblBegStep = New System.Windows.Forms.Label
        Me.txtBegStep = New System.Windows.Forms.TextBox
        Me.lblMaxStep = New System.Windows.Forms.Label
        Me.txtMaxStep = New System.Windows.Forms.TextBox
        Me.lblPayCycle = New System.Windows.Forms.Label
        Me.cboPayCycle = New System.Windows.Forms.ComboBox
        Me.lblCalendar = New System.Windows.Forms.Label
        Me.cboCalendar = New System.Windows.Forms.ComboBox
        Me.lblDegreeBonus = New System.Windows.Forms.Label
        Me.cboDegreeBonus = New System.Windows.Forms.ComboBox
        Me.lblLongBonus = New System.Windows.Forms.Label
        Me.cboLongBonus = New System.Windows.Forms.ComboBox
        Me.grdCells = New System.Windows.Forms.DataGridView
        Me.grdCellsStep = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdCellsAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdRanges = New System.Windows.Forms.DataGridView
        Me.grdRangesRank = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdRangesRange = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grdRangesRangeName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MenuStrip1.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.ssStatus.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        CType(Me.grdCells, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "&File"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuExit.Text = "E&xit"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.mnuAddRange, Me.mnuFirst, Me.mnuPrevious, Me.mnuNext, Me.mnuLast})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Text = "&Options"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuSave.Text = "&Save"
        '
        'mnuAddRange
        '
        Me.mnuAddRange.Name = "mnuAddRange"
        Me.mnuAddRange.Text = "&Add Range"
        '
        'mnuFirst
        '
        Me.mnuFirst.Name = "mnuFirst"
        Me.mnuFirst.Text = "&First Record"
        '
        'mnuPrevious
        '
        Me.mnuPrevious.Name = "mnuPrevious"
        Me.mnuPrevious.Text = "&Previous Record"
        '
        'mnuNext
        '
        Me.mnuNext.Name = "mnuNext"
        Me.mnuNext.Text = "&Next Record"
        '
        'mnuLast
        '
        Me.mnuLast.Name = "mnuLast"
        Me.mnuLast.Text = "&Last Record"
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSave, Me.tsbAddRange, Me.tsbFirst, Me.tsbPrevious, Me.tsbNext, Me.tsbLast, Me.tsbExit})
        Me.tsInfo.Name = "tsInfo"
        '
        'tsbSave
        '
        Me.tsbSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSave.Name = "tsbSave"
        Me.tsbSave.Size = New System.Drawing.Size(28, 28)
        Me.tsbSave.Text = "Save"
        '
        'tsbAddRange
        '
        Me.tsbAddRange.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbAddRange.Name = "tsbAddRange"
        Me.tsbAddRange.Size = New System.Drawing.Size(28, 28)
        Me.tsbAddRange.Text = "Add Range"
        '
        'tsbFirst
        '
        Me.tsbFirst.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbFirst.Name = "tsbFirst"
        Me.tsbFirst.Size = New System.Drawing.Size(28, 28)
        Me.tsbFirst.Text = "First Record"
        '
        'tsbPrevious
        '
        Me.tsbPrevious.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPrevious.Name = "tsbPrevious"
        Me.tsbPrevious.Size = New System.Drawing.Size(28, 28)
        Me.tsbPrevious.Text = "Previous Record"
        '
        'tsbNext
        '
        Me.tsbNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNext.Name = "tsbNext"
        Me.tsbNext.Size = New System.Drawing.Size(28, 28)
        Me.tsbNext.Text = "Next Record"
        '
        'tsbLast
        '
        Me.tsbLast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLast.Name = "tsbLast"
        Me.tsbLast.Size = New System.Drawing.Size(28, 28)
        Me.tsbLast.Text = "Last Record"
        '
        'tsbExit
        '
        Me.tsbExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbExit.Name = "tsbExit"
        Me.tsbExit.Size = New System.Drawing.Size(28, 28)
        Me.tsbExit.Text = "Exit"
        '
        'ssStatus
        '
        Me.ssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tslStatus})
        Me.ssStatus.Name = "ssStatus"
        '
        'tslStatus
        '
        Me.tslStatus.Name = "tslStatus"
        Me.tslStatus.Spring = True
        Me.tslStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlHeader
        '
        Me.pnlHeader.Controls.Add(Me.lblSiblings)
        Me.pnlHeader.Controls.Add(Me.cboSiblings)
        Me.pnlHeader.Controls.Add(Me.lblSchedule)
        Me.pnlHeader.Controls.Add(Me.txtSchedule)
        Me.pnlHeader.Controls.Add(Me.lblModel)
        Me.pnlHeader.Controls.Add(Me.txtModel)
        Me.pnlHeader.Controls.Add(Me.lblName)
        Me.pnlHeader.Controls.Add(Me.txtName)
        Me.pnlHeader.Controls.Add(Me.lblKind)
        Me.pnlHeader.Controls.Add(Me.txtKind)
        Me.pnlHeader.Controls.Add(Me.lblBegStep)
        Me.pnlHeader.Controls.Add(Me.txtBegStep)
        Me.pnlHeader.Controls.Add(Me.lblMaxStep)
        Me.pnlHeader.Controls.Add(Me.txtMaxStep)
        Me.pnlHeader.Controls.Add(Me.lblPayCycle)
        Me.pnlHeader.Controls.Add(Me.cboPayCycle)
        Me.pnlHeader.Controls.Add(Me.lblCalendar)
        Me.pnlHeader.Controls.Add(Me.cboCalendar)
        Me.pnlHeader.Controls.Add(Me.lblDegreeBonus)
        Me.pnlHeader.Controls.Add(Me.cboDegreeBonus)
        Me.pnlHeader.Controls.Add(Me.lblLongBonus)
        Me.pnlHeader.Controls.Add(Me.cboLongBonus)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(860, 160)
        '
        'lblSiblings
        '
        Me.lblSiblings.Location = New System.Drawing.Point(12, 12)
        Me.lblSiblings.Name = "lblSiblings"
        Me.lblSiblings.Size = New System.Drawing.Size(104, 15)
        Me.lblSiblings.Text = "Schedule-Model"
        Me.lblSiblings.AutoSize = True
        '
        'cboSiblings
        '
        Me.cboSiblings.Location = New System.Drawing.Point(110, 9)
        Me.cboSiblings.Name = "cboSiblings"
        Me.cboSiblings.Size = New System.Drawing.Size(300, 21)
        Me.cboSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblSchedule
        '
        Me.lblSchedule.Location = New System.Drawing.Point(12, 42)
        Me.lblSchedule.Name = "lblSchedule"
        Me.lblSchedule.Size = New System.Drawing.Size(62, 15)
        Me.lblSchedule.Text = "Schedule"
        Me.lblSchedule.AutoSize = True
        '
        'txtSchedule
        '
        Me.txtSchedule.Location = New System.Drawing.Point(110, 39)
        Me.txtSchedule.Name = "txtSchedule"
        Me.txtSchedule.Size = New System.Drawing.Size(30, 20)
        Me.txtSchedule.MaxLength = 2
        '
        'lblModel
        '
        Me.lblModel.Location = New System.Drawing.Point(160, 42)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(41, 15)
        Me.lblModel.Text = "Model"
        Me.lblModel.AutoSize = True
        '
        'txtModel
        '
        Me.txtModel.Location = New System.Drawing.Point(210, 39)
        Me.txtModel.Name = "txtModel"
        Me.txtModel.Size = New System.Drawing.Size(30, 20)
        Me.txtModel.MaxLength = 2
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(260, 42)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(34, 15)
        Me.lblName.Text = "Name"
        Me.lblName.AutoSize = True
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(305, 39)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(230, 20)
        Me.txtName.MaxLength = 30
        '
        'lblKind
        '
        Me.lblKind.Location = New System.Drawing.Point(12, 72)
        Me.lblKind.Name = "lblKind"
        Me.lblKind.Size = New System.Drawing.Size(34, 15)
        Me.lblKind.Text = "Kind"
        Me.lblKind.AutoSize = True
        '
        'txtKind
        '
        Me.txtKind.Location = New System.Drawing.Point(110, 69)
        Me.txtKind.Name = "txtKind"
        Me.txtKind.Size = New System.Drawing.Size(30, 20)
        Me.txtKind.MaxLength = 1
        '
        'lblBegStep
        '
        Me.lblBegStep.Location = New System.Drawing.Point(160, 72)
        Me.lblBegStep.Name = "lblBegStep"
        Me.lblBegStep.Size = New System.Drawing.Size(76, 15)
        Me.lblBegStep.Text = "Begin Step"
        Me.lblBegStep.AutoSize = True
        '
        'txtBegStep
        '
        Me.txtBegStep.Location = New System.Drawing.Point(230, 69)
        Me.txtBegStep.Name = "txtBegStep"
        Me.txtBegStep.Size = New System.Drawing.Size(30, 20)
        Me.txtBegStep.MaxLength = 2
        '
        'lblMaxStep
        '
        Me.lblMaxStep.Location = New System.Drawing.Point(275, 72)
        Me.lblMaxStep.Name = "lblMaxStep"
        Me.lblMaxStep.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxStep.Text = "Max Step"
        Me.lblMaxStep.AutoSize = True
        '
        'txtMaxStep
        '
        Me.txtMaxStep.Location = New System.Drawing.Point(340, 69)
        Me.txtMaxStep.Name = "txtMaxStep"
        Me.txtMaxStep.Size = New System.Drawing.Size(30, 20)
        Me.txtMaxStep.MaxLength = 2
        '
        'lblPayCycle
        '
        Me.lblPayCycle.Location = New System.Drawing.Point(390, 72)
        Me.lblPayCycle.Name = "lblPayCycle"
        Me.lblPayCycle.Size = New System.Drawing.Size(69, 15)
        Me.lblPayCycle.Text = "Pay Cycle"
        Me.lblPayCycle.AutoSize = True
        '
        'cboPayCycle
        '
        Me.cboPayCycle.Location = New System.Drawing.Point(455, 69)
        Me.cboPayCycle.Name = "cboPayCycle"
        Me.cboPayCycle.Size = New System.Drawing.Size(200, 21)
        Me.cboPayCycle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblCalendar
        '
        Me.lblCalendar.Location = New System.Drawing.Point(12, 102)
        Me.lblCalendar.Name = "lblCalendar"
        Me.lblCalendar.Size = New System.Drawing.Size(118, 15)
        Me.lblCalendar.Text = "Default Calendar"
        Me.lblCalendar.AutoSize = True
        '
        'cboCalendar
        '
        Me.cboCalendar.Location = New System.Drawing.Point(110, 99)
        Me.cboCalendar.Name = "cboCalendar"
        Me.cboCalendar.Size = New System.Drawing.Size(250, 21)
        Me.cboCalendar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblDegreeBonus
        '
        Me.lblDegreeBonus.Location = New System.Drawing.Point(380, 102)
        Me.lblDegreeBonus.Name = "lblDegreeBonus"
        Me.lblDegreeBonus.Size = New System.Drawing.Size(90, 15)
        Me.lblDegreeBonus.Text = "Degree Bonus"
        Me.lblDegreeBonus.AutoSize = True
        '
        'cboDegreeBonus
        '
        Me.cboDegreeBonus.Location = New System.Drawing.Point(465, 99)
        Me.cboDegreeBonus.Name = "cboDegreeBonus"
        Me.cboDegreeBonus.Size = New System.Drawing.Size(190, 21)
        Me.cboDegreeBonus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblLongBonus
        '
        Me.lblLongBonus.Location = New System.Drawing.Point(380, 132)
        Me.lblLongBonus.Name = "lblLongBonus"
        Me.lblLongBonus.Size = New System.Drawing.Size(111, 15)
        Me.lblLongBonus.Text = "Longevity Bonus"
        Me.lblLongBonus.AutoSize = True
        '
        'cboLongBonus
        '
        Me.cboLongBonus.Location = New System.Drawing.Point(465, 129)
        Me.cboLongBonus.Name = "cboLongBonus"
        Me.cboLongBonus.Size = New System.Drawing.Size(190, 21)
        Me.cboLongBonus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'grdCells
        '
        Me.grdCells.AllowUserToAddRows = False
        Me.grdCells.AllowUserToDeleteRows = False
        Me.grdCells.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCells.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grdCellsStep, Me.grdCellsAmount})
        Me.grdCells.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCells.Name = "grdCells"
        Me.grdCells.RowHeadersWidth = 25
        '
        'grdCellsStep
        '
        Me.grdCellsStep.HeaderText = "Step"
        Me.grdCellsStep.Name = "Step"
        Me.grdCellsStep.ReadOnly = True
        Me.grdCellsStep.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.grdCellsStep.Width = 50
        '
        'grdCellsAmount
        '
        Me.grdCellsAmount.HeaderText = "Amount"
        Me.grdCellsAmount.Name = "Amount"
        Me.grdCellsAmount.ReadOnly = False
        Me.grdCellsAmount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.grdCellsAmount.Width = 110
        '
        'grdRanges
        '
        Me.grdRanges.AllowUserToAddRows = False
        Me.grdRanges.AllowUserToDeleteRows = False
        Me.grdRanges.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdRanges.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grdRangesRank, Me.grdRangesRange, Me.grdRangesRangeName})
        Me.grdRanges.Dock = System.Windows.Forms.DockStyle.Left
        Me.grdRanges.Name = "grdRanges"
        Me.grdRanges.RowHeadersWidth = 25
        Me.grdRanges.Size = New System.Drawing.Size(330, 300)
        '
        'grdRangesRank
        '
        Me.grdRangesRank.HeaderText = "Rank"
        Me.grdRangesRank.Name = "Rank"
        Me.grdRangesRank.ReadOnly = True
        Me.grdRangesRank.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.grdRangesRank.Width = 50
        '
        'grdRangesRange
        '
        Me.grdRangesRange.HeaderText = "Range"
        Me.grdRangesRange.Name = "Range"
        Me.grdRangesRange.ReadOnly = True
        Me.grdRangesRange.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.grdRangesRange.Width = 60
        '
        'grdRangesRangeName
        '
        Me.grdRangesRangeName.HeaderText = "Name"
        Me.grdRangesRangeName.Name = "RangeName"
        Me.grdRangesRangeName.ReadOnly = True
        Me.grdRangesRangeName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.grdRangesRangeName.Width = 170
        '
        'frmSSNMF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 600)
        Me.Controls.Add(Me.grdCells)
        Me.Controls.Add(Me.grdRanges)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ssStatus)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmSSNMF"
        Me.Text = "Salary Schedules (Position Control)"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.ssStatus.ResumeLayout(False)
        Me.ssStatus.PerformLayout()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        CType(Me.grdCells, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRanges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddRange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFirst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrevious As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNext As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLast As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAddRange As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbFirst As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPrevious As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLast As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tslStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents lblSiblings As System.Windows.Forms.Label
    Friend WithEvents cboSiblings As System.Windows.Forms.ComboBox
    Friend WithEvents lblSchedule As System.Windows.Forms.Label
    Friend WithEvents txtSchedule As System.Windows.Forms.TextBox
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblKind As System.Windows.Forms.Label
    Friend WithEvents txtKind As System.Windows.Forms.TextBox
    Friend WithEvents lblBegStep As System.Windows.Forms.Label
    Friend WithEvents txtBegStep As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxStep As System.Windows.Forms.Label
    Friend WithEvents txtMaxStep As System.Windows.Forms.TextBox
    Friend WithEvents lblPayCycle As System.Windows.Forms.Label
    Friend WithEvents cboPayCycle As System.Windows.Forms.ComboBox
    Friend WithEvents lblCalendar As System.Windows.Forms.Label
    Friend WithEvents cboCalendar As System.Windows.Forms.ComboBox
    Friend WithEvents lblDegreeBonus As System.Windows.Forms.Label
    Friend WithEvents cboDegreeBonus As System.Windows.Forms.ComboBox
    Friend WithEvents lblLongBonus As System.Windows.Forms.Label
    Friend WithEvents cboLongBonus As System.Windows.Forms.ComboBox
    Friend WithEvents grdCells As System.Windows.Forms.DataGridView
    Friend WithEvents grdCellsStep As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdCellsAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdRanges As System.Windows.Forms.DataGridView
    Friend WithEvents grdRangesRank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdRangesRange As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdRangesRangeName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
