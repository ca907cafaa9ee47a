<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPositionReports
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
        Me.btnAuthorized = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.btnEmployee = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.btnAbbreviated = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.btnAccount = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.btnIncomplete = New TELTANORSystem.GUI.Controls.TELTANORCommandButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAuthorized
        '
        Me.btnAuthorized.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAuthorized.DisabledImage = Nothing
        Me.btnAuthorized.DisabledImageFileName = Nothing
        Me.btnAuthorized.EnabledImage = Nothing
        Me.btnAuthorized.EnabledImageFileName = Nothing
        Me.btnAuthorized.HighlightColor = System.Drawing.Color.Blue
        Me.btnAuthorized.HighlightOnMouseHover = True
        Me.btnAuthorized.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.btnAuthorized.HighlightRectOffset = 5
        Me.btnAuthorized.HighlightWidth = 1.0!
        Me.btnAuthorized.Location = New System.Drawing.Point(17, 13)
        Me.btnAuthorized.Name = "btnAuthorized"
        Me.btnAuthorized.Size = New System.Drawing.Size(290, 22)
        Me.btnAuthorized.TabIndex = 0
        Me.btnAuthorized.Text = "Authorized Position Report"
        Me.btnAuthorized.UseVisualStyleBackColor = True
        '
        'btnEmployee
        '
        Me.btnEmployee.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEmployee.DisabledImage = Nothing
        Me.btnEmployee.DisabledImageFileName = Nothing
        Me.btnEmployee.EnabledImage = Nothing
        Me.btnEmployee.EnabledImageFileName = Nothing
        Me.btnEmployee.HighlightColor = System.Drawing.Color.Blue
        Me.btnEmployee.HighlightOnMouseHover = True
        Me.btnEmployee.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.btnEmployee.HighlightRectOffset = 5
        Me.btnEmployee.HighlightWidth = 1.0!
        Me.btnEmployee.Location = New System.Drawing.Point(17, 41)
        Me.btnEmployee.Name = "btnEmployee"
        Me.btnEmployee.Size = New System.Drawing.Size(290, 22)
        Me.btnEmployee.TabIndex = 1
        Me.btnEmployee.Text = "Employee Position Report"
        Me.btnEmployee.UseVisualStyleBackColor = True
        '
        'btnAbbreviated
        '
        Me.btnAbbreviated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbreviated.DisabledImage = Nothing
        Me.btnAbbreviated.DisabledImageFileName = Nothing
        Me.btnAbbreviated.EnabledImage = Nothing
        Me.btnAbbreviated.EnabledImageFileName = Nothing
        Me.btnAbbreviated.HighlightColor = System.Drawing.Color.Blue
        Me.btnAbbreviated.HighlightOnMouseHover = True
        Me.btnAbbreviated.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.btnAbbreviated.HighlightRectOffset = 5
        Me.btnAbbreviated.HighlightWidth = 1.0!
        Me.btnAbbreviated.Location = New System.Drawing.Point(17, 69)
        Me.btnAbbreviated.Name = "btnAbbreviated"
        Me.btnAbbreviated.Size = New System.Drawing.Size(290, 22)
        Me.btnAbbreviated.TabIndex = 2
        Me.btnAbbreviated.Text = "Authorized Position Report (Abbreviated Format)"
        Me.btnAbbreviated.UseVisualStyleBackColor = True
        '
        'btnAccount
        '
        Me.btnAccount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAccount.DisabledImage = Nothing
        Me.btnAccount.DisabledImageFileName = Nothing
        Me.btnAccount.EnabledImage = Nothing
        Me.btnAccount.EnabledImageFileName = Nothing
        Me.btnAccount.HighlightColor = System.Drawing.Color.Blue
        Me.btnAccount.HighlightOnMouseHover = True
        Me.btnAccount.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.btnAccount.HighlightRectOffset = 5
        Me.btnAccount.HighlightWidth = 1.0!
        Me.btnAccount.Location = New System.Drawing.Point(17, 97)
        Me.btnAccount.Name = "btnAccount"
        Me.btnAccount.Size = New System.Drawing.Size(290, 22)
        Me.btnAccount.TabIndex = 3
        Me.btnAccount.Text = "Position Invalid Account Report"
        Me.btnAccount.UseVisualStyleBackColor = True
        '
        'btnIncomplete
        '
        Me.btnIncomplete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnIncomplete.DisabledImage = Nothing
        Me.btnIncomplete.DisabledImageFileName = Nothing
        Me.btnIncomplete.EnabledImage = Nothing
        Me.btnIncomplete.EnabledImageFileName = Nothing
        Me.btnIncomplete.HighlightColor = System.Drawing.Color.Blue
        Me.btnIncomplete.HighlightOnMouseHover = True
        Me.btnIncomplete.HighlightPattern = System.Drawing.Drawing2D.DashStyle.DashDotDot
        Me.btnIncomplete.HighlightRectOffset = 5
        Me.btnIncomplete.HighlightWidth = 1.0!
        Me.btnIncomplete.Location = New System.Drawing.Point(17, 125)
        Me.btnIncomplete.Name = "btnIncomplete"
        Me.btnIncomplete.Size = New System.Drawing.Size(290, 22)
        Me.btnIncomplete.TabIndex = 4
        Me.btnIncomplete.Text = "Position Account Distribution <> 100% Report"
        Me.btnIncomplete.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(324, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "File"
        Me.mnuFile.Visible = False
        '
        'tsmExit
        '
        Me.tsmExit.Name = "tsmExit"
        Me.tsmExit.ShortcutKeyDisplayString = "F12"
        Me.tsmExit.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.tsmExit.Size = New System.Drawing.Size(117, 22)
        Me.tsmExit.Text = "Exit"
        '
        'frmPositionReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 160)
        Me.Controls.Add(Me.btnIncomplete)
        Me.Controls.Add(Me.btnAccount)
        Me.Controls.Add(Me.btnAbbreviated)
        Me.Controls.Add(Me.btnEmployee)
        Me.Controls.Add(Me.btnAuthorized)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmPositionReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Position Reports"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAuthorized As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents btnEmployee As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents btnAbbreviated As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents btnAccount As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents btnIncomplete As TELTANORSystem.GUI.Controls.TELTANORCommandButton
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents tsmExit As ToolStripMenuItem
End Class
