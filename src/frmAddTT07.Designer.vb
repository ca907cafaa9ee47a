<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddTT07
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddTT06))
        Me.qddSiblings = New TELTANORSystem.GUI.Controls.TELTANORComboBox()
        Me.qtbName = New TELTANORSystem.GUI.Controls.TELTANORTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tsInfo = New System.Windows.Forms.ToolStrip()
        Me.tsbSaveandReturn = New System.Windows.Forms.ToolStripButton()
        Me.tsbClearForm = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFile_Exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_SaveAndReturn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions_ClearForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.qckAddFrom = New TELTANORSystem.GUI.Controls.TELTANORCheckBox()
        Me.qlEffDate1 = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.qdpEffDate = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2()
        Me.btnCopyDescription = New System.Windows.Forms.Button()
        Me.qlSiblings = New TELTANORSystem.GUI.Controls.TELTANORLabel()
        Me.tsInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'qddSiblings
        '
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
        Me.qddSiblings.GrowToFit = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORControlGrowToFitSpecs.Up
        Me.qddSiblings.HasAssociateLabel = False
        Me.qddSiblings.IsMasterFile = False
        Me.qddSiblings.Items.AddRange(New Object() {" "})
        Me.qddSiblings.Location = New System.Drawing.Point(12, 100)
        Me.qddSiblings.Name = "qddSiblings"
        Me.qddSiblings.Size = New System.Drawing.Size(441, 21)
        Me.qddSiblings.TabIndex = 3
        '
        'qtbName
        '
        Me.qtbName.AllowNegativeNumbers = False
        Me.qtbName.AssociateLabel = Nothing
        Me.qtbName.AssociateLabelAutoSize = False
        Me.qtbName.AssociateLabelHighlightOnFocus = False
        Me.qtbName.AssociateLabelPadding = 0
        Me.qtbName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qtbName.AssociateLabelText = Nothing
        Me.qtbName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.qtbName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.qtbName.ChangeBackColorOnFocus = True
        Me.qtbName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.AnyCharacter
        Me.qtbName.Editable = True
        Me.qtbName.EnforceLowerCase = False
        Me.qtbName.EnforceNormalCase = False
        Me.qtbName.EnforceUpperCase = False
        Me.qtbName.HasAssociateLabel = False
        Me.qtbName.Location = New System.Drawing.Point(110, 160)
        Me.qtbName.MaxLength = 30
        Me.qtbName.MoneyPrecision = 2
        Me.qtbName.Name = "qtbName"
        Me.qtbName.Size = New System.Drawing.Size(343, 20)
        Me.qtbName.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(110, 143)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Description"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 83)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(153, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Add from an existing Tax Table"
        '
        'tsInfo
        '
        Me.tsInfo.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.tsInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbSaveandReturn, Me.tsbClearForm})
        Me.tsInfo.Location = New System.Drawing.Point(0, 24)
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(457, 31)
        Me.tsInfo.TabIndex = 1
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
        'tsbClearForm
        '
        Me.tsbClearForm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbClearForm.Image = CType(resources.GetObject("tsbClearForm.Image"), System.Drawing.Image)
        Me.tsbClearForm.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClearForm.Name = "tsbClearForm"
        Me.tsbClearForm.Size = New System.Drawing.Size(28, 28)
        Me.tsbClearForm.Text = "tsbSaveandReturn"
        Me.tsbClearForm.ToolTipText = "Clear Form"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(457, 24)
        Me.MenuStrip1.TabIndex = 0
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
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions_SaveAndReturn, Me.mnuOptions_ClearForm})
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
        'mnuOptions_ClearForm
        '
        Me.mnuOptions_ClearForm.Name = "mnuOptions_ClearForm"
        Me.mnuOptions_ClearForm.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuOptions_ClearForm.Size = New System.Drawing.Size(178, 22)
        Me.mnuOptions_ClearForm.Text = "Clear Form"
        '
        'qckAddFrom
        '
        Me.qckAddFrom.AutoSize = True
        Me.qckAddFrom.Editable = True
        Me.qckAddFrom.Location = New System.Drawing.Point(14, 203)
        Me.qckAddFrom.Name = "qckAddFrom"
        Me.qckAddFrom.Size = New System.Drawing.Size(232, 17)
        Me.qckAddFrom.TabIndex = 9
        Me.qckAddFrom.Text = "Use current values from selected Tax Table"
        Me.qckAddFrom.UseVisualStyleBackColor = True
        '
        'qlEffDate1
        '
        Me.qlEffDate1.AutoSize = True
        Me.qlEffDate1.BorderColor = System.Drawing.Color.Blue
        Me.qlEffDate1.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlEffDate1.BorderWidth = 1.3!
        Me.qlEffDate1.Location = New System.Drawing.Point(11, 143)
        Me.qlEffDate1.Name = "qlEffDate1"
        Me.qlEffDate1.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlEffDate1.Size = New System.Drawing.Size(75, 13)
        Me.qlEffDate1.TabIndex = 5
        Me.qlEffDate1.Text = "Effective Date"
        Me.qlEffDate1.WillDrawBorder = True
        '
        'qdpEffDate
        '
        Me.qdpEffDate.AssociateLabel = Nothing
        Me.qdpEffDate.AssociateLabelAutoSize = False
        Me.qdpEffDate.AssociateLabelHighlightOnFocus = False
        Me.qdpEffDate.AssociateLabelPadding = 0
        Me.qdpEffDate.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.Left
        Me.qdpEffDate.AssociateLabelText = Nothing
        Me.qdpEffDate.BackColorOnUnEditable = System.Drawing.Color.LemonChiffon
        Me.qdpEffDate.CustomFormat = "MM/dd/yyyy"
        Me.qdpEffDate.DateOnError = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateOnErrorSpecs.Blank
        Me.qdpEffDate.DateTimeFormat = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDateTimeFormat.Short_12_HourFormat
        Me.qdpEffDate.Editable = True
        Me.qdpEffDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.qdpEffDate.HasAssociateLabel = False
        Me.qdpEffDate.Location = New System.Drawing.Point(11, 161)
        Me.qdpEffDate.Name = "qdpEffDate"
        Me.qdpEffDate.Size = New System.Drawing.Size(93, 20)
        Me.qdpEffDate.Style = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORDatePickerStyle.MaskedTextBox
        Me.qdpEffDate.TabIndex = 6
        Me.qdpEffDate.TabStop = False
        Me.qdpEffDate.Value = New Date(2008, 9, 17, 0, 0, 0, 0)
        '
        'btnCopyDescription
        '
        Me.btnCopyDescription.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnCopyDescription.Location = New System.Drawing.Point(220, 124)
        Me.btnCopyDescription.Name = "btnCopyDescription"
        Me.btnCopyDescription.Size = New System.Drawing.Size(122, 32)
        Me.btnCopyDescription.TabIndex = 4
        Me.btnCopyDescription.Text = "Copy Description"
        Me.btnCopyDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCopyDescription.UseVisualStyleBackColor = True
        '
        'qlSiblings
        '
        Me.qlSiblings.AutoSize = True
        Me.qlSiblings.BorderColor = System.Drawing.Color.Blue
        Me.qlSiblings.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlSiblings.BorderWidth = 1.3!
        Me.qlSiblings.Location = New System.Drawing.Point(286, 83)
        Me.qlSiblings.Name = "qlSiblings"
        Me.qlSiblings.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlSiblings.Size = New System.Drawing.Size(56, 13)
        Me.qlSiblings.TabIndex = 12
        Me.qlSiblings.Text = "0 Records"
        Me.qlSiblings.WillDrawBorder = True
        '
        'frmAddTT07
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(457, 260)
        Me.Controls.Add(Me.qlSiblings)
        Me.Controls.Add(Me.btnCopyDescription)
        Me.Controls.Add(Me.qckAddFrom)
        Me.Controls.Add(Me.tsInfo)
        Me.Controls.Add(Me.qdpEffDate)
        Me.Controls.Add(Me.qlEffDate1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.qtbName)
        Me.Controls.Add(Me.qddSiblings)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(473, 298)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(473, 298)
        Me.Name = "frmAddTT07"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add California State Unemployment Insurance Tax Table (TT07)"
        Me.tsInfo.ResumeLayout(False)
        Me.tsInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents qddSiblings As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents qtbName As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tsInfo As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbSaveandReturn As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbClearForm As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_SaveAndReturn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions_ClearForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents qckAddFrom As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents qlEffDate1 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qdpEffDate As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents btnCopyDescription As System.Windows.Forms.Button
    Friend WithEvents qlSiblings As TELTANORSystem.GUI.Controls.TELTANORLabel
End Class
