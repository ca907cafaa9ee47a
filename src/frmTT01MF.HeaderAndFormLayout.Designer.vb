Partial Class frmTT01MF
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart21()
		Me.qmbTxfit00SupRate.ScrollBars = False
		Me.qmbTxfit00SupRate.Size = New System.Drawing.Size(56, 20)
		Me.qmbTxfit00SupRate.StripTabsAndNewlinesFromClipboardText = False
		Me.qmbTxfit00SupRate.StripTabsFromClipboardText = True
		Me.qmbTxfit00SupRate.TabIndex = 8
		Me.qmbTxfit00SupRate.Text = "56.78"
		Me.qmbTxfit00SupRate.UnformattedValue = "0000005678"
		Me.qmbTxfit00SupRate.WordWrap = False
		Me.TeltanorLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TeltanorLabel4.AutoSize = True
		Me.TeltanorLabel4.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel4.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel4.BorderWidth = 1.3!
		Me.TeltanorLabel4.Location = New System.Drawing.Point(646, 43)
		Me.TeltanorLabel4.Name = "TeltanorLabel4"
		Me.TeltanorLabel4.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel4.Size = New System.Drawing.Size(46, 13)
		Me.TeltanorLabel4.TabIndex = 6
		Me.TeltanorLabel4.Text = "(Annual)"
		Me.TeltanorLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.TeltanorLabel4.WillDrawBorder = True
		Me.qmbTxfit00WhAllow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.qmbTxfit00WhAllow.AutoCompleteCustomSource = False
		Me.qmbTxfit00WhAllow.AutoCompleteMode = False
		Me.qmbTxfit00WhAllow.AutoCompleteSource = False
		Me.qmbTxfit00WhAllow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.qmbTxfit00WhAllow.BackColorOnFocus = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.qmbTxfit00WhAllow.BackColorOnUnEditable = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(205, Byte), Integer))
		Me.qmbTxfit00WhAllow.ChangeBackColorOnFocus = True
		Me.qmbTxfit00WhAllow.CharacterCasing = False
		Me.qmbTxfit00WhAllow.DisplayCommas = True
		Me.qmbTxfit00WhAllow.DisplayZeroWhenEmpty = True
		Me.qmbTxfit00WhAllow.Editable = True
		Me.qmbTxfit00WhAllow.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.qmbTxfit00WhAllow.FormattedValue = "1,234.00"
		Me.qmbTxfit00WhAllow.GridReturnUnformatted = False
		Me.qmbTxfit00WhAllow.HideSelection = False
		Me.qmbTxfit00WhAllow.Lines = False
		Me.qmbTxfit00WhAllow.Location = New System.Drawing.Point(543, 40)
		Me.qmbTxfit00WhAllow.MaxAmount = 99999.99R
		Me.qmbTxfit00WhAllow.MaxLength = 9
		Me.qmbTxfit00WhAllow.MinAmount = 0.0R
		Me.qmbTxfit00WhAllow.Name = "qmbTxfit00WhAllow"
		Me.qmbTxfit00WhAllow.ScrollBars = False
		Me.qmbTxfit00WhAllow.Size = New System.Drawing.Size(93, 20)
		Me.qmbTxfit00WhAllow.StripTabsAndNewlinesFromClipboardText = False
		Me.qmbTxfit00WhAllow.StripTabsFromClipboardText = True
		Me.qmbTxfit00WhAllow.TabIndex = 5
		Me.qmbTxfit00WhAllow.Text = "1,234.00"
		Me.qmbTxfit00WhAllow.UnformattedValue = "0000123400"
		Me.qmbTxfit00WhAllow.WordWrap = False
		Me.TeltanorLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TeltanorLabel6.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel6.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel6.BorderWidth = 1.3!
		Me.TeltanorLabel6.Location = New System.Drawing.Point(598, 95)
		Me.TeltanorLabel6.Name = "TeltanorLabel6"
		Me.TeltanorLabel6.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel6.Size = New System.Drawing.Size(11, 13)
		Me.TeltanorLabel6.TabIndex = 9
		Me.TeltanorLabel6.Text = "%"
		Me.TeltanorLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.TeltanorLabel6.WillDrawBorder = True
		Me.TeltanorLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TeltanorLabel3.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel3.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel3.BorderWidth = 1.3!
		Me.TeltanorLabel3.Location = New System.Drawing.Point(341, 95)
		Me.TeltanorLabel3.Name = "TeltanorLabel3"
		Me.TeltanorLabel3.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel3.Size = New System.Drawing.Size(203, 13)
		Me.TeltanorLabel3.TabIndex = 7
		Me.TeltanorLabel3.Text = "Supplemental tax rate"
		Me.TeltanorLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.TeltanorLabel3.WillDrawBorder = True
		Me.TeltanorLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TeltanorLabel2.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel2.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel2.BorderWidth = 1.3!
		Me.TeltanorLabel2.Location = New System.Drawing.Point(341, 43)
		Me.TeltanorLabel2.Name = "TeltanorLabel2"
		Me.TeltanorLabel2.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel2.Size = New System.Drawing.Size(202, 13)
		Me.TeltanorLabel2.TabIndex = 4
		Me.TeltanorLabel2.Text = "Amount for one Withholding allowance"
		Me.TeltanorLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.TeltanorLabel2.WillDrawBorder = True
		Me.TeltanorLabel54.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel54.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel54.BorderWidth = 1.3!
		Me.TeltanorLabel54.Location = New System.Drawing.Point(134, 18)
		Me.TeltanorLabel54.Name = "TeltanorLabel54"
		Me.TeltanorLabel54.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel54.Size = New System.Drawing.Size(76, 17)
		Me.TeltanorLabel54.TabIndex = 0
		Me.TeltanorLabel54.Text = "Effective Date"
		Me.TeltanorLabel54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.TeltanorLabel54.WillDrawBorder = True
		Me.TeltanorLabel5.BorderColor = System.Drawing.Color.Blue
		Me.TeltanorLabel5.BorderDashStyle = System.Drawing.Drawing2D.DashStyle.Dash
		Me.TeltanorLabel5.BorderWidth = 1.3!
		Me.TeltanorLabel5.Location = New System.Drawing.Point(410, 80)
		Me.TeltanorLabel5.Name = "TeltanorLabel5"
		Me.TeltanorLabel5.OnFocusForeColor = System.Drawing.Color.Blue
		Me.TeltanorLabel5.Size = New System.Drawing.Size(167, 28)
		Me.TeltanorLabel5.TabIndex = 7
		Me.TeltanorLabel5.Text = "Payroll Tax Rate Maintenance" & ControlChars.CrLf & "Federal Income Tax"
		Me.TeltanorLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.TeltanorLabel5.WillDrawBorder = True
		Me.grpHideEffectiveDate.Controls.Add(Me.qdpTxfit00EffDate)
		Me.grpHideEffectiveDate.Location = New System.Drawing.Point(23, 116)
		Me.grpHideEffectiveDate.Name = "grpHideEffectiveDate"
		Me.grpHideEffectiveDate.Size = New System.Drawing.Size(105, 44)
		Me.grpHideEffectiveDate.TabIndex = 8
		Me.grpHideEffectiveDate.TabStop = False
		Me.grpHideEffectiveDate.Text = "GroupBox7"
		Me.grpHideEffectiveDate.Visible = False
		Me.ccInstaPrintLines.Location = New System.Drawing.Point(706, 76)
		Me.ccInstaPrintLines.Name = "ccInstaPrintLines"
		Me.ccInstaPrintLines.RowCount = 0
		Me.ccInstaPrintLines.Size = New System.Drawing.Size(70, 32)
		Me.ccInstaPrintLines.TabIndex = 27
		Me.ccInstaPrintLines.Visible = False
		Me.inpMain.Caption = ""
		Me.inpMain.FileSaveLocation = Nothing
		Me.inpMain.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.inpMain.FormHeight = 0
		Me.inpMain.FormLeft = 0
		Me.inpMain.FormTop = 0
		Me.inpMain.FormWidth = 0
		Me.inpMain.HTMLText = Nothing
		Me.inpMain.Location = New System.Drawing.Point(685, 87)
		Me.inpMain.Name = "inpMain"
		Me.inpMain.Size = New System.Drawing.Size(10, 10)
		Me.inpMain.TabIndex = 26
		Me.inpMain.Visible = False
		Me.Label1.AutoSize = True
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.Label1.Location = New System.Drawing.Point(117, 168)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(0, 13)
		Me.Label1.TabIndex = 83
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(36, 121)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(517, 155)
		Me.Label2.TabIndex = 84
		Me.Label2.Text = "NRA Tax tables are the same as all other tax tables"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(1119, 743)
		Me.Controls.Add(Me.ccInstaPrintLines)
		Me.Controls.Add(Me.inpMain)
		Me.Controls.Add(Me.TeltanorLabel5)
		Me.Controls.Add(Me.grpHideEffectiveDate)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.tsInfo)
		Me.Controls.Add(Me.MenuStrip1)
		Me.Controls.Add(Me.qlSiblings)
		Me.Controls.Add(Me.qddSiblings)
		Me.Controls.Add(Me.TextBox1)
		Me.MaximizeBox = False
		Me.MaximumSize = New System.Drawing.Size(1135, 782)
		Me.MinimumSize = New System.Drawing.Size(1135, 782)
		Me.Name = "frmTT01MF"
		Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
		Me.Text = "Payroll Tax Rate Maintenance - Federal Income Tax"
		Me.tsInfo.ResumeLayout(False)
		Me.tsInfo.PerformLayout()
		Me.MenuStrip1.ResumeLayout(False)
		Me.MenuStrip1.PerformLayout()
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.TabPage2.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox3.PerformLayout()
		Me.TabPage3.ResumeLayout(False)
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox4.PerformLayout()
		Me.TabPage5.ResumeLayout(False)
		Me.WitholdSingleNew.ResumeLayout(False)
		Me.WitholdSingleNew.PerformLayout()
		Me.WitholdSingleOld.ResumeLayout(False)
		Me.WitholdSingleOld.PerformLayout()
		Me.TabPage6.ResumeLayout(False)
		Me.WitholdMarriedNew.ResumeLayout(False)
		Me.WitholdMarriedNew.PerformLayout()
		Me.WitholdMarriedOld.ResumeLayout(False)
		Me.WitholdMarriedOld.PerformLayout()
		Me.TabPage4.ResumeLayout(False)
		Me.WitholdHOHNew.ResumeLayout(False)
		Me.WitholdHOHNew.PerformLayout()
		Me.WitholdHOHOld.ResumeLayout(False)
		Me.WitholdHOHOld.PerformLayout()
		Me.TabPageNRA.ResumeLayout(False)
		Me.GroupBox7.ResumeLayout(False)
		Me.GroupBox7.PerformLayout()
		Me.TabPageNewEIC.ResumeLayout(False)
		Me.GroupBox6.ResumeLayout(False)
		Me.GroupBox6.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.grpHideEffectiveDate.ResumeLayout(False)
		Me.grpHideEffectiveDate.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
