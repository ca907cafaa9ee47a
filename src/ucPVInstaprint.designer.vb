<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucPVInstaprint
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grdPVInstaprint = New TELTANORSystem.GUI.Controls.TELTANORGridNET()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdPVInstaprint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grdPVInstaprint)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(622, 208)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'grdPVInstaprint
        '
        Me.grdPVInstaprint.AllowAddNew = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.grdPVInstaprint.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdPVInstaprint.ChangeCellOnRightClick = False
        Me.grdPVInstaprint.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPVInstaprint.ColumnType = TELTANORSystem.GUI.Controls.TELTANORGridNET.GridColumnType.None
        Me.grdPVInstaprint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPVInstaprint.Editable = False
        Me.grdPVInstaprint.FileSaveLocation = Nothing
        Me.grdPVInstaprint.GridBold = False
        Me.grdPVInstaprint.GridFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdPVInstaprint.GrowingCombo = False
        Me.grdPVInstaprint.HeaderBold = False
        Me.grdPVInstaprint.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdPVInstaprint.ImportColumns = CType(0, Short)
        Me.grdPVInstaprint.InterceptTabs = False
        Me.grdPVInstaprint.JustCalculateNoOfPages = False
        Me.grdPVInstaprint.Location = New System.Drawing.Point(3, 16)
        Me.grdPVInstaprint.Name = "grdPVInstaprint"
        Me.grdPVInstaprint.Persistence = False
        Me.grdPVInstaprint.RowHeight = 22
        Me.grdPVInstaprint.Size = New System.Drawing.Size(616, 189)
        Me.grdPVInstaprint.SmartCombo = False
        Me.grdPVInstaprint.TabIndex = 0
        Me.grdPVInstaprint.WordWrap = True
        '
        'ucPVInstaprint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ucPVInstaprint"
        Me.Size = New System.Drawing.Size(628, 214)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdPVInstaprint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grdPVInstaprint As TELTANORSystem.GUI.Controls.TELTANORGridNET

End Class
