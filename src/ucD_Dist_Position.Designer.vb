<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucD_Dist_Position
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.qlSupPosNotFound = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.TeltanorLabel7 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtSupPositionAbbr = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel56 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtSupPositionName = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.TeltanorLabel54 = New TELTANORSystem.GUI.Controls.TELTANORLabel
        Me.txtSupPosition = New TELTANORSystem.GUI.Controls.TELTANORTextBox
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "L"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'qlSupPosNotFound
        '
        Me.qlSupPosNotFound.AutoSize = True
        Me.qlSupPosNotFound.BackColor = System.Drawing.Color.NavajoWhite
        Me.qlSupPosNotFound.BorderColor = System.Drawing.Color.Blue
        Me.qlSupPosNotFound.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.qlSupPosNotFound.BorderWidth = 1.3!
        Me.qlSupPosNotFound.Location = New System.Drawing.Point(595, 5)
        Me.qlSupPosNotFound.Name = "qlSupPosNotFound"
        Me.qlSupPosNotFound.OnFocusForeColor = System.Drawing.Color.Blue
        Me.qlSupPosNotFound.Size = New System.Drawing.Size(0, 13)
        Me.qlSupPosNotFound.TabIndex = 26
        Me.qlSupPosNotFound.WillDrawBorder = True
        '
        'TeltanorLabel7
        '
        Me.TeltanorLabel7.AutoSize = True
        Me.TeltanorLabel7.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel7.BorderWidth = 1.3!
        Me.TeltanorLabel7.Location = New System.Drawing.Point(29, 5)
        Me.TeltanorLabel7.Name = "TeltanorLabel7"
        Me.TeltanorLabel7.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel7.Size = New System.Drawing.Size(105, 13)
        Me.TeltanorLabel7.TabIndex = 20
        Me.TeltanorLabel7.Text = "Supervising Position:"
        Me.TeltanorLabel7.WillDrawBorder = True
        '
        'txtSupPositionAbbr
        '
        Me.txtSupPositionAbbr.AllowNegativeNumbers = False
        Me.txtSupPositionAbbr.AssociateLabel = Nothing
        Me.txtSupPositionAbbr.AssociateLabelAutoSize = False
        Me.txtSupPositionAbbr.AssociateLabelHighlightOnFocus = False
        Me.txtSupPositionAbbr.AssociateLabelPadding = 0
        Me.txtSupPositionAbbr.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.txtSupPositionAbbr.AssociateLabelText = Nothing
        Me.txtSupPositionAbbr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtSupPositionAbbr.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSupPositionAbbr.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtSupPositionAbbr.ChangeBackColorOnFocus = True
        Me.txtSupPositionAbbr.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.txtSupPositionAbbr.Editable = False
        Me.txtSupPositionAbbr.EnforceLowerCase = False
        Me.txtSupPositionAbbr.EnforceNormalCase = False
        Me.txtSupPositionAbbr.EnforceUpperCase = False
        Me.txtSupPositionAbbr.HasAssociateLabel = False
        Me.txtSupPositionAbbr.Location = New System.Drawing.Point(519, 2)
        Me.txtSupPositionAbbr.MaxLength = 8
        Me.txtSupPositionAbbr.MoneyPrecision = 2
        Me.txtSupPositionAbbr.Name = "txtSupPositionAbbr"
        Me.txtSupPositionAbbr.ReadOnly = True
        Me.txtSupPositionAbbr.Size = New System.Drawing.Size(70, 20)
        Me.txtSupPositionAbbr.TabIndex = 25
        Me.txtSupPositionAbbr.TabStop = False
        '
        'TeltanorLabel56
        '
        Me.TeltanorLabel56.AutoSize = True
        Me.TeltanorLabel56.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel56.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel56.BorderWidth = 1.3!
        Me.TeltanorLabel56.Location = New System.Drawing.Point(481, 5)
        Me.TeltanorLabel56.Name = "TeltanorLabel56"
        Me.TeltanorLabel56.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel56.Size = New System.Drawing.Size(32, 13)
        Me.TeltanorLabel56.TabIndex = 24
        Me.TeltanorLabel56.Text = "Abbr:"
        Me.TeltanorLabel56.WillDrawBorder = True
        '
        'txtSupPositionName
        '
        Me.txtSupPositionName.AllowNegativeNumbers = False
        Me.txtSupPositionName.AssociateLabel = Nothing
        Me.txtSupPositionName.AssociateLabelAutoSize = False
        Me.txtSupPositionName.AssociateLabelHighlightOnFocus = False
        Me.txtSupPositionName.AssociateLabelPadding = 0
        Me.txtSupPositionName.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.txtSupPositionName.AssociateLabelText = Nothing
        Me.txtSupPositionName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtSupPositionName.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSupPositionName.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtSupPositionName.ChangeBackColorOnFocus = True
        Me.txtSupPositionName.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Alphanumeric
        Me.txtSupPositionName.Editable = False
        Me.txtSupPositionName.EnforceLowerCase = False
        Me.txtSupPositionName.EnforceNormalCase = False
        Me.txtSupPositionName.EnforceUpperCase = False
        Me.txtSupPositionName.HasAssociateLabel = False
        Me.txtSupPositionName.Location = New System.Drawing.Point(242, 2)
        Me.txtSupPositionName.MaxLength = 30
        Me.txtSupPositionName.MoneyPrecision = 2
        Me.txtSupPositionName.Name = "txtSupPositionName"
        Me.txtSupPositionName.ReadOnly = True
        Me.txtSupPositionName.Size = New System.Drawing.Size(233, 20)
        Me.txtSupPositionName.TabIndex = 23
        Me.txtSupPositionName.TabStop = False
        '
        'TeltanorLabel54
        '
        Me.TeltanorLabel54.AutoSize = True
        Me.TeltanorLabel54.BorderColor = System.Drawing.Color.Blue
        Me.TeltanorLabel54.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
        Me.TeltanorLabel54.BorderWidth = 1.3!
        Me.TeltanorLabel54.Location = New System.Drawing.Point(198, 5)
        Me.TeltanorLabel54.Name = "TeltanorLabel54"
        Me.TeltanorLabel54.OnFocusForeColor = System.Drawing.Color.Blue
        Me.TeltanorLabel54.Size = New System.Drawing.Size(38, 13)
        Me.TeltanorLabel54.TabIndex = 22
        Me.TeltanorLabel54.Text = "Name:"
        Me.TeltanorLabel54.WillDrawBorder = True
        '
        'txtSupPosition
        '
        Me.txtSupPosition.AllowNegativeNumbers = False
        Me.txtSupPosition.AssociateLabel = Nothing
        Me.txtSupPosition.AssociateLabelAutoSize = False
        Me.txtSupPosition.AssociateLabelHighlightOnFocus = False
        Me.txtSupPosition.AssociateLabelPadding = 0
        Me.txtSupPosition.AssociateLabelPosition = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORCaptionlabelPosition.None
        Me.txtSupPosition.AssociateLabelText = Nothing
        Me.txtSupPosition.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSupPosition.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSupPosition.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.txtSupPosition.ChangeBackColorOnFocus = True
        Me.txtSupPosition.ContentSpec = TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations.TELTANORTextSpec.Numeric
        Me.txtSupPosition.Editable = True
        Me.txtSupPosition.EnforceLowerCase = False
        Me.txtSupPosition.EnforceNormalCase = False
        Me.txtSupPosition.EnforceUpperCase = False
        Me.txtSupPosition.HasAssociateLabel = False
        Me.txtSupPosition.Location = New System.Drawing.Point(140, 2)
        Me.txtSupPosition.MaxLength = 6
        Me.txtSupPosition.MoneyPrecision = 2
        Me.txtSupPosition.Name = "txtSupPosition"
        Me.txtSupPosition.Size = New System.Drawing.Size(52, 20)
        Me.txtSupPosition.TabIndex = 21
        '
        'ucD_Dist_Position
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.qlSupPosNotFound)
        Me.Controls.Add(Me.TeltanorLabel7)
        Me.Controls.Add(Me.txtSupPositionAbbr)
        Me.Controls.Add(Me.TeltanorLabel56)
        Me.Controls.Add(Me.txtSupPositionName)
        Me.Controls.Add(Me.TeltanorLabel54)
        Me.Controls.Add(Me.txtSupPosition)
        Me.Controls.Add(Me.Button1)
        Me.Name = "ucD_Dist_Position"
        Me.Size = New System.Drawing.Size(915, 24)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents qlSupPosNotFound As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents TeltanorLabel7 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtSupPositionAbbr As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel56 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtSupPositionName As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorLabel54 As TELTANORSystem.GUI.Controls.TELTANORLabel
    Friend WithEvents txtSupPosition As TELTANORSystem.GUI.Controls.TELTANORTextBox
End Class
