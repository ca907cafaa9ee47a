<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeleteTT05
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDeleteTT05))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.qddSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsbSearch = New System.Windows.Forms.ToolStripButton()
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_Search = New System.Windows.Forms.ToolStripMenuItem()
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qtbDiNo = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.qlSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Delete this Workers Compensation Table"
        '
        'qddSiblings
        '
        Me.qddSiblings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.qddSiblings.AssociateLabel = Nothing
        Me.qddSiblings.AssociateLabelAutoSize = False
        Me.qddSiblings.AssociateLabelHighlightOnFocus = False
        Me.qddSiblings.AssociateLabelPadding = 0
        Me.qddSiblings.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qddSiblings.AssociateLabelText = Nothing
        Me.qddSiblings.BackColor = System.Drawing.Color.White
        Me.qddSiblings.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qddSiblings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.qddSiblings.Editable = True
        Me.qddSiblings.FormattingEnabled = True
        Me.qddSiblings.GrowOnGotFocus = False
        Me.qddSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.NotAtAll
        Me.qddSiblings.HasAssociateLabel = False
        Me.qddSiblings.IsMasterFile = False
        Me.qddSiblings.Location = New System.Drawing.Point(18, 128)
        Me.qddSiblings.Name = "qddSiblings"
        Me.qddSiblings.Size = New System.Drawing.Size(306, 21)
        Me.qddSiblings.TabIndex = 4
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSearch, Me.tsbDelete})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(334, 31)
        Me.tsInfo.TabIndex = 6
        Me.tsInfo.Text = "ToolStrip1"
        '
        'tsbSearch
        '
        Me.tsbSearch.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbSearch.Image = CType(resources.GetObject("tsbSearch.Image"), System.Drawing.Image)
        Me.tsbSearch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSearch.Name = "tsbSearch"
        Me.tsbSearch.Size = New System.Drawing.Size(28, 28)
        Me.tsbSearch.Text = "ToolStripButton1"
        Me.tsbSearch.ToolTipText = "Search [F3]"
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDelete.Image = CType(resources.GetObject("tsbDelete.Image"), System.Drawing.Image)
        Me.tsbDelete.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Size = New System.Drawing.Size(28, 28)
        Me.tsbDelete.Text = "ToolStripButton1"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(334, 24)
        Me.MenuStrip1.TabIndex = 5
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
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_Delete, Me.mnuOptions_Search})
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
        'mnuOptions_Search
        '
        Me.mnuOptions_Search.Name = "mnuOptions_Search"
        Me.mnuOptions_Search.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuOptions_Search.Size = New System.Drawing.Size(153, 22)
        Me.mnuOptions_Search.Text = "Search"
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(18, 84)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(60, 13)
        Me.TeltanorLabel1.TabIndex = 0
        Me.TeltanorLabel1.Text = "For District:"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'qtbDiNo
        '
        Me.qtbDiNo.AllowNegativeNumbers = False
        Me.qtbDiNo.AssociateLabel = Nothing
        Me.qtbDiNo.AssociateLabelAutoSize = False
        Me.qtbDiNo.AssociateLabelHighlightOnFocus = False
        Me.qtbDiNo.AssociateLabelPadding = 0
        Me.qtbDiNo.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtbDiNo.AssociateLabelText = Nothing
        Me.qtbDiNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbDiNo.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbDiNo.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbDiNo.ChangeBackColorOnFocus = True
        Me.qtbDiNo.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.InitialCapOnly
        Me.qtbDiNo.Editable = True
        Me.qtbDiNo.EnforceLowerCase = False
        Me.qtbDiNo.EnforceNormalCase = False
        Me.qtbDiNo.EnforceUpperCase = False
        Me.qtbDiNo.HasAssociateLabel = False
        Me.qtbDiNo.Location = New System.Drawing.Point(82, 81)
        Me.qtbDiNo.MaxLength = 3
        Me.qtbDiNo.MoneyPrecision = 2
        Me.qtbDiNo.Name = "qtbDiNo"
        Me.qtbDiNo.Size = New System.Drawing.Size(26, 20)
        Me.qtbDiNo.TabIndex = 1
        '
        'qlSiblings
        '
        Me.qlSiblings.AutoSize = True
        Me.qlSiblings.BorderColor = System.Drawing.Color.Blue
        Me.qlSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlSiblings.BorderWidth = 1.3!
        Me.qlSiblings.Location = New System.Drawing.Point(142, 84)
        Me.qlSiblings.Name = "qlSiblings"
        Me.qlSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlSiblings.Size = New System.Drawing.Size(102, 13)
        Me.qlSiblings.TabIndex = 2
        Me.qlSiblings.Text = "0 Records in District"
        Me.qlSiblings.WillDrawBorder = True
        '
        'frmDeleteTT05
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 184)
        Me.Controls.Add(Me.qtbDiNo)
        Me.Controls.Add(Me.qlSiblings)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.qddSiblings)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(350, 222)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(350, 222)
        Me.Name = "frmDeleteTT05"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Delete Workers CompensationTable"
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents qddSiblings As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtbDiNo As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents tsbSearch As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuOptions_Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents qlSiblings As TELTANORSystem.GUI.Controls.TELTANORLabel
End Class
