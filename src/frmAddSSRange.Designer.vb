<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddSSRange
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddSSRange))
        Me.TeltanorLabel1 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel2 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qtbRangeNo = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.qmbFirstStepAmount = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.grpStepDeltaForRange = New System.Windows.Forms.GroupBox
        Me.qmbStepDeltaForRange = New TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
        Me.optStepDeltaPercentForRange = New System.Windows.Forms.RadioButton
        Me.optStepDeltaDollarForRange = New System.Windows.Forms.RadioButton
        Me.tsInfo = New System.Windows.Forms.ToolStrip
        Me.tsbSaveandReturn = New System.Windows.Forms.ToolStripButton
        Me.tsbSaveandStay = New System.Windows.Forms.ToolStripButton
        Me.tsbClearForm = New System.Windows.Forms.ToolStripButton
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFile_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions_SaveAndReturn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions_SaveAndStay = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions_ClearForm = New System.Windows.Forms.ToolStripMenuItem
        Me.qlNumeric = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.grpStepDeltaForRange.SuspendLayout()
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TeltanorLabel1
        '
        Me.TeltanorLabel1.AutoSize = True
        Me.TeltanorLabel1.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel1.BorderWidth = 1.3!
        Me.TeltanorLabel1.Location = New System.Drawing.Point(23, 65)
        Me.TeltanorLabel1.Name = "TeltanorLabel1"
        Me.TeltanorLabel1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel1.Size = New System.Drawing.Size(86, 13)
        Me.TeltanorLabel1.TabIndex = 0
        Me.TeltanorLabel1.Text = "Range (required)"
        Me.TeltanorLabel1.WillDrawBorder = True
        '
        'TeltanorLabel2
        '
        Me.TeltanorLabel2.AutoSize = True
        Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel2.BorderWidth = 1.3!
        Me.TeltanorLabel2.Location = New System.Drawing.Point(23, 187)
        Me.TeltanorLabel2.Name = "TeltanorLabel2"
        Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel2.Size = New System.Drawing.Size(99, 13)
        Me.TeltanorLabel2.TabIndex = 7
        Me.TeltanorLabel2.Text = "First Step Amount $"
        Me.TeltanorLabel2.WillDrawBorder = True
        '
        'qtbRangeNo
        '
        Me.qtbRangeNo.AllowNegativeNumbers = False
        Me.qtbRangeNo.AssociateLabel = Nothing
        Me.qtbRangeNo.AssociateLabelAutoSize = False
        Me.qtbRangeNo.AssociateLabelHighlightOnFocus = False
        Me.qtbRangeNo.AssociateLabelPadding = 0
        Me.qtbRangeNo.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Top
        Me.qtbRangeNo.AssociateLabelText = Nothing
        Me.qtbRangeNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbRangeNo.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbRangeNo.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbRangeNo.ChangeBackColorOnFocus = True
        Me.qtbRangeNo.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.All
        Me.qtbRangeNo.Editable = True
        Me.qtbRangeNo.EnforceLowerCase = False
        Me.qtbRangeNo.EnforceNormalCase = False
        Me.qtbRangeNo.EnforceUpperCase = False
        Me.qtbRangeNo.HasAssociateLabel = False
        Me.qtbRangeNo.Location = New System.Drawing.Point(26, 81)
        Me.qtbRangeNo.MaxLength = 4
        Me.qtbRangeNo.MoneyPrecision = 2
        Me.qtbRangeNo.Name = "qtbRangeNo"
        Me.qtbRangeNo.Size = New System.Drawing.Size(60, 20)
        Me.qtbRangeNo.TabIndex = 1
        '
        'qmbFirstStepAmount
        '
        Me.qmbFirstStepAmount.AutoCompleteCustomSource = False
        Me.qmbFirstStepAmount.AutoCompleteMode = False
        Me.qmbFirstStepAmount.AutoCompleteSource = False
        Me.qmbFirstStepAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbFirstStepAmount.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbFirstStepAmount.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbFirstStepAmount.ChangeBackColorOnFocus = True
        Me.qmbFirstStepAmount.CharacterCasing = False
        Me.qmbFirstStepAmount.DisplayCommas = True
        Me.qmbFirstStepAmount.DisplayZeroWhenEmpty = True
        Me.qmbFirstStepAmount.Editable = True
        Me.qmbFirstStepAmount.FormattedValue = "0.00"
        Me.qmbFirstStepAmount.GridReturnUnformatted = False
        Me.qmbFirstStepAmount.HideSelection = False
        Me.qmbFirstStepAmount.Lines = False
        Me.qmbFirstStepAmount.Location = New System.Drawing.Point(26, 203)
        Me.qmbFirstStepAmount.MaxAmount = 9999999.99R
        Me.qmbFirstStepAmount.MaxLength = 12
        Me.qmbFirstStepAmount.MinAmount = 0
        Me.qmbFirstStepAmount.Name = "qmbFirstStepAmount"
        Me.qmbFirstStepAmount.ScrollBars = False
        Me.qmbFirstStepAmount.Size = New System.Drawing.Size(100, 20)
        Me.qmbFirstStepAmount.TabIndex = 8
        Me.qmbFirstStepAmount.Text = "0.00"
        Me.qmbFirstStepAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbFirstStepAmount.UnformattedValue = "0000000000"
        Me.qmbFirstStepAmount.WordWrap = False
        '
        'grpStepDeltaForRange
        '
        Me.grpStepDeltaForRange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpStepDeltaForRange.Controls.Add(Me.qmbStepDeltaForRange)
        Me.grpStepDeltaForRange.Controls.Add(Me.optStepDeltaPercentForRange)
        Me.grpStepDeltaForRange.Controls.Add(Me.optStepDeltaDollarForRange)
        Me.grpStepDeltaForRange.Location = New System.Drawing.Point(26, 119)
        Me.grpStepDeltaForRange.Name = "grpStepDeltaForRange"
        Me.grpStepDeltaForRange.Size = New System.Drawing.Size(147, 53)
        Me.grpStepDeltaForRange.TabIndex = 6
        Me.grpStepDeltaForRange.TabStop = False
        Me.grpStepDeltaForRange.Text = "Step Delta"
        '
        'qmbStepDeltaForRange
        '
        Me.qmbStepDeltaForRange.AutoCompleteCustomSource = False
        Me.qmbStepDeltaForRange.AutoCompleteMode = False
        Me.qmbStepDeltaForRange.AutoCompleteSource = False
        Me.qmbStepDeltaForRange.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbStepDeltaForRange.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qmbStepDeltaForRange.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qmbStepDeltaForRange.ChangeBackColorOnFocus = True
        Me.qmbStepDeltaForRange.CharacterCasing = False
        Me.qmbStepDeltaForRange.DisplayCommas = True
        Me.qmbStepDeltaForRange.DisplayZeroWhenEmpty = True
        Me.qmbStepDeltaForRange.Editable = True
        Me.qmbStepDeltaForRange.FormattedValue = "0.00"
        Me.qmbStepDeltaForRange.GridReturnUnformatted = False
        Me.qmbStepDeltaForRange.HideSelection = False
        Me.qmbStepDeltaForRange.Lines = False
        Me.qmbStepDeltaForRange.Location = New System.Drawing.Point(53, 22)
        Me.qmbStepDeltaForRange.MaxAmount = 9999.99R
        Me.qmbStepDeltaForRange.MaxLength = 8
        Me.qmbStepDeltaForRange.MinAmount = 0
        Me.qmbStepDeltaForRange.Name = "qmbStepDeltaForRange"
        Me.qmbStepDeltaForRange.ScrollBars = False
        Me.qmbStepDeltaForRange.Size = New System.Drawing.Size(84, 20)
        Me.qmbStepDeltaForRange.TabIndex = 2
        Me.qmbStepDeltaForRange.Text = "0.00"
        Me.qmbStepDeltaForRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.qmbStepDeltaForRange.UnformattedValue = "0000000000"
        Me.qmbStepDeltaForRange.WordWrap = False
        '
        'optStepDeltaPercentForRange
        '
        Me.optStepDeltaPercentForRange.AutoSize = True
        Me.optStepDeltaPercentForRange.Location = New System.Drawing.Point(10, 34)
        Me.optStepDeltaPercentForRange.Name = "optStepDeltaPercentForRange"
        Me.optStepDeltaPercentForRange.Size = New System.Drawing.Size(33, 17)
        Me.optStepDeltaPercentForRange.TabIndex = 1
        Me.optStepDeltaPercentForRange.Text = "%"
        Me.optStepDeltaPercentForRange.UseVisualStyleBackColor = True
        '
        'optStepDeltaDollarForRange
        '
        Me.optStepDeltaDollarForRange.AutoSize = True
        Me.optStepDeltaDollarForRange.Checked = True
        Me.optStepDeltaDollarForRange.Location = New System.Drawing.Point(10, 17)
        Me.optStepDeltaDollarForRange.Name = "optStepDeltaDollarForRange"
        Me.optStepDeltaDollarForRange.Size = New System.Drawing.Size(31, 17)
        Me.optStepDeltaDollarForRange.TabIndex = 0
        Me.optStepDeltaDollarForRange.TabStop = True
        Me.optStepDeltaDollarForRange.Text = "$"
        Me.optStepDeltaDollarForRange.UseVisualStyleBackColor = True
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandReturn, Me.tsbSaveandStay, Me.tsbClearForm})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(292, 31)
        Me.tsInfo.TabIndex = 15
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
        Me.tsbSaveandStay.Text = "SaveandStay"
        Me.tsbSaveandStay.ToolTipText = "Save and Stay"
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
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(292, 24)
        Me.MenuStrip1.TabIndex = 16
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
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_SaveAndReturn, Me.mnuOptions_SaveAndStay, Me.mnuOptions_ClearForm})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(61, 20)
        Me.mnuOptions.Text = "Options"
        '
        'mnuOptions_SaveAndReturn
        '
        Me.mnuOptions_SaveAndReturn.Name = "mnuOptions_SaveAndReturn"
        Me.mnuOptions_SaveAndReturn.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuOptions_SaveAndReturn.Size = New System.Drawing.Size(178, 22)
        Me.mnuOptions_SaveAndReturn.Text = "Save and Return"
        '
        'mnuOptions_SaveAndStay
        '
        Me.mnuOptions_SaveAndStay.Name = "mnuOptions_SaveAndStay"
        Me.mnuOptions_SaveAndStay.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.mnuOptions_SaveAndStay.Size = New System.Drawing.Size(178, 22)
        Me.mnuOptions_SaveAndStay.Text = "Save and Stay"
        '
        'mnuOptions_ClearForm
        '
        Me.mnuOptions_ClearForm.Name = "mnuOptions_ClearForm"
        Me.mnuOptions_ClearForm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuOptions_ClearForm.Size = New System.Drawing.Size(178, 22)
        Me.mnuOptions_ClearForm.Text = "Clear Form"
        '
        'qlNumeric
        '
        Me.qlNumeric.BorderColor = System.Drawing.Color.Blue
        Me.qlNumeric.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlNumeric.BorderWidth = 1.3!
        Me.qlNumeric.Location = New System.Drawing.Point(115, 65)
        Me.qlNumeric.Name = "qlNumeric"
        Me.qlNumeric.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlNumeric.Size = New System.Drawing.Size(123, 36)
        Me.qlNumeric.TabIndex = 17
        Me.qlNumeric.Text = "Range must be numeric with leading zeros"
        Me.qlNumeric.WillDrawBorder = True
        '
        'frmAddSSRange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 239)
        Me.Controls.Add(Me.qlNumeric)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.grpStepDeltaForRange)
        Me.Controls.Add(Me.qmbFirstStepAmount)
        Me.Controls.Add(Me.qtbRangeNo)
        Me.Controls.Add(Me.TeltanorLabel2)
        Me.Controls.Add(Me.TeltanorLabel1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmAddSSRange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Range"
        Me.grpStepDeltaForRange.ResumeLayout(False)
        Me.grpStepDeltaForRange.PerformLayout()
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TeltanorLabel1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel2 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qtbRangeNo As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents qmbFirstStepAmount As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents grpStepDeltaForRange As System.Windows.Forms.GroupBox
    Friend WithEvents qmbStepDeltaForRange As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxControl
    Friend WithEvents optStepDeltaPercentForRange As System.Windows.Forms.RadioButton
    Friend WithEvents optStepDeltaDollarForRange As System.Windows.Forms.RadioButton
    Friend WithEvents tsInfo As ToolStrip
    Friend WithEvents tsbSaveandReturn As ToolStripButton
    Friend WithEvents tsbSaveandStay As ToolStripButton
    Friend WithEvents tsbClearForm As ToolStripButton
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents mnuFile_Exit As ToolStripMenuItem
    Friend WithEvents mnuOptions As ToolStripMenuItem
    Friend WithEvents mnuOptions_SaveAndReturn As ToolStripMenuItem
    Friend WithEvents mnuOptions_SaveAndStay As ToolStripMenuItem
    Friend WithEvents mnuOptions_ClearForm As ToolStripMenuItem
    Friend WithEvents qlNumeric As TELTANORSystem.GUI.Controls.TELTANORLabel
End Class
