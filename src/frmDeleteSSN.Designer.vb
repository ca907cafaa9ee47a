<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeleteSSN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeleteSSN))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.qddScheduleModel = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.qddRange = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qlRangeCount = New System.Windows.Forms.Label()
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Schedule - Model"
        '
        'qddScheduleModel
        '
        Me.qddScheduleModel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qddScheduleModel.AssociateLabel = Nothing
        Me.qddScheduleModel.AssociateLabelAutoSize = False
        Me.qddScheduleModel.AssociateLabelHighlightOnFocus = False
        Me.qddScheduleModel.AssociateLabelPadding = 0
        Me.qddScheduleModel.AssociateLabelPosition = 0
        Me.qddScheduleModel.AssociateLabelText = Nothing
        Me.qddScheduleModel.BackColor = System.Drawing.Color.White
        Me.qddScheduleModel.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddScheduleModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddScheduleModel.Editable = True
        Me.qddScheduleModel.FormattingEnabled = True
        Me.qddScheduleModel.GrowOnGotFocus = False
        Me.qddScheduleModel.GrowToFit = 0
        Me.qddScheduleModel.HasAssociateLabel = False
        Me.qddScheduleModel.IsMasterFile = False
        Me.qddScheduleModel.Location = New System.Drawing.Point(20, 80)
        Me.qddScheduleModel.Name = "qddScheduleModel"
        Me.qddScheduleModel.Size = New System.Drawing.Size(356, 21)
        Me.qddScheduleModel.Sorted = True
        Me.qddScheduleModel.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Range"
        '
        'qddRange
        '
        Me.qddRange.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qddRange.AssociateLabel = Nothing
        Me.qddRange.AssociateLabelAutoSize = False
        Me.qddRange.AssociateLabelHighlightOnFocus = False
        Me.qddRange.AssociateLabelPadding = 0
        Me.qddRange.AssociateLabelPosition = 0
        Me.qddRange.AssociateLabelText = Nothing
        Me.qddRange.BackColor = System.Drawing.Color.White
        Me.qddRange.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddRange.Editable = True
        Me.qddRange.FormattingEnabled = True
        Me.qddRange.GrowOnGotFocus = False
        Me.qddRange.GrowToFit = 0
        Me.qddRange.HasAssociateLabel = False
        Me.qddRange.IsMasterFile = False
        Me.qddRange.Location = New System.Drawing.Point(20, 134)
        Me.qddRange.Name = "qddRange"
        Me.qddRange.Size = New System.Drawing.Size(356, 21)
        Me.qddRange.TabIndex = 4
        '
        'qlRangeCount
        '
        Me.qlRangeCount.AutoSize = True
        Me.qlRangeCount.Location = New System.Drawing.Point(71, 118)
        Me.qlRangeCount.Name = "qlRangeCount"
        Me.qlRangeCount.Size = New System.Drawing.Size(148, 13)
        Me.qlRangeCount.TabIndex = 3
        Me.qlRangeCount.Text = "0 Ranges for Schedule-Model"
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbDelete})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(384, 31)
        Me.tsInfo.TabIndex = 7
        Me.tsInfo.Text = "ToolStrip1"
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
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(384, 24)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile_Exit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        '
        'mnuFile_Exit
        '
        Me.mnuFile_Exit.Name = "mnuFile_Exit"
        Me.mnuFile_Exit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuFile_Exit.Size = New System.Drawing.Size(135, 22)
        Me.mnuFile_Exit.Text = "Cancel"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_Delete})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "Options"
        '
        'mnuOptions_Delete
        '
        Me.mnuOptions_Delete.Name = "mnuOptions_Delete"
        Me.mnuOptions_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.mnuOptions_Delete.Size = New System.Drawing.Size(153, 22)
        Me.mnuOptions_Delete.Text = "Delete"
        '
        'frmDeleteSSN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 184)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.qddRange)
        Me.Controls.Add(Me.qddScheduleModel)
        Me.Controls.Add(Me.qlRangeCount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmDeleteSSN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delete Salary Schedule or Range"
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents qddScheduleModel As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents qddRange As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qlRangeCount As System.Windows.Forms.Label
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_Delete As System.Windows.Forms.ToolStripMenuItem
End Class
