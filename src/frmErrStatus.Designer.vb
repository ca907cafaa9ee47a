<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmErrStatus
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
        Me.qlTitle = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlRowsRead = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlRowsSaved = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.qlErrors = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.btnDetails = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'qlTitle
        '
        Me.qlTitle.AutoSize = True
        Me.qlTitle.Location = New System.Drawing.Point(20, 15)
        Me.qlTitle.Name = "qlTitle"
        Me.qlTitle.Size = New System.Drawing.Size(120, 13)
        Me.qlTitle.TabIndex = 0
        Me.qlTitle.Text = "Bulk import complete."
        '
        'qlRowsRead
        '
        Me.qlRowsRead.AutoSize = True
        Me.qlRowsRead.Location = New System.Drawing.Point(20, 45)
        Me.qlRowsRead.Name = "qlRowsRead"
        Me.qlRowsRead.Size = New System.Drawing.Size(70, 13)
        Me.qlRowsRead.TabIndex = 1
        Me.qlRowsRead.Text = "Rows read:"
        '
        'qlRowsSaved
        '
        Me.qlRowsSaved.AutoSize = True
        Me.qlRowsSaved.Location = New System.Drawing.Point(20, 65)
        Me.qlRowsSaved.Name = "qlRowsSaved"
        Me.qlRowsSaved.Size = New System.Drawing.Size(70, 13)
        Me.qlRowsSaved.TabIndex = 2
        Me.qlRowsSaved.Text = "Rows saved:"
        '
        'qlErrors
        '
        Me.qlErrors.AutoSize = True
        Me.qlErrors.Location = New System.Drawing.Point(20, 85)
        Me.qlErrors.Name = "qlErrors"
        Me.qlErrors.Size = New System.Drawing.Size(70, 13)
        Me.qlErrors.TabIndex = 3
        Me.qlErrors.Text = "Errors:"
        '
        'btnDetails
        '
        Me.btnDetails.Location = New System.Drawing.Point(20, 120)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(100, 25)
        Me.btnDetails.TabIndex = 4
        Me.btnDetails.Text = "Error Details"
        Me.btnDetails.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(150, 120)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 25)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "OK"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmErrStatus
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(274, 165)
        Me.Controls.Add(Me.qlTitle)
        Me.Controls.Add(Me.qlRowsRead)
        Me.Controls.Add(Me.qlRowsSaved)
        Me.Controls.Add(Me.qlErrors)
        Me.Controls.Add(Me.btnDetails)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmErrStatus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Import Status"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents qlTitle As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlRowsRead As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlRowsSaved As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents qlErrors As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
