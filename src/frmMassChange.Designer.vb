<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMassChange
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
        Me.grpCode = New System.Windows.Forms.GroupBox
        Me.btnRW = New System.Windows.Forms.RadioButton
        Me.btnHW = New System.Windows.Forms.RadioButton
        Me.btnQW = New System.Windows.Forms.RadioButton
        Me.btnNW = New System.Windows.Forms.RadioButton
        Me.btnSN = New System.Windows.Forms.RadioButton
        Me.btnPH = New System.Windows.Forms.RadioButton
        Me.btnPV = New System.Windows.Forms.RadioButton
        Me.grpDays = New System.Windows.Forms.GroupBox
        Me.chkSun = New System.Windows.Forms.CheckBox
        Me.chkMon = New System.Windows.Forms.CheckBox
        Me.chkTue = New System.Windows.Forms.CheckBox
        Me.chkWed = New System.Windows.Forms.CheckBox
        Me.chkThu = New System.Windows.Forms.CheckBox
        Me.chkFri = New System.Windows.Forms.CheckBox
        Me.chkSat = New System.Windows.Forms.CheckBox
        Me.grpDates = New System.Windows.Forms.GroupBox
        Me.rbnCurrentMonth = New System.Windows.Forms.RadioButton
        Me.rbnWholeYear = New System.Windows.Forms.RadioButton
        Me.rbnDateRanges = New System.Windows.Forms.RadioButton
        Me.lblRange1 = New System.Windows.Forms.Label
        Me.dtpRangeFrom1 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.dtpRangeTo1 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.lblRange2 = New System.Windows.Forms.Label
        Me.dtpRangeFrom2 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.dtpRangeTo2 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.lblRange3 = New System.Windows.Forms.Label
        Me.dtpRangeFrom3 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.dtpRangeTo3 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.lblRange4 = New System.Windows.Forms.Label
        Me.dtpRangeFrom4 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.dtpRangeTo4 = New TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
        Me.lblSettings = New System.Windows.Forms.Label
        Me.cboSettings = New System.Windows.Forms.ComboBox
        Me.btnSaveSettings = New System.Windows.Forms.Button
        Me.btnDeleteSettings = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.grpCode.SuspendLayout()
        Me.grpDays.SuspendLayout()
        Me.grpDates.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCode
        '
        Me.grpCode.Location = New System.Drawing.Point(12, 12)
        Me.grpCode.Name = "grpCode"
        Me.grpCode.Size = New System.Drawing.Size(200, 230)
        Me.grpCode.Text = "Day Code"
        '
        'btnRW
        '
        Me.btnRW.Location = New System.Drawing.Point(12, 22)
        Me.btnRW.Name = "btnRW"
        Me.btnRW.Size = New System.Drawing.Size(176, 25)
        Me.btnRW.Text = "RW - Regular Work Day"
        Me.btnRW.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnRW.UseVisualStyleBackColor = True
        '
        'btnHW
        '
        Me.btnHW.Location = New System.Drawing.Point(12, 51)
        Me.btnHW.Name = "btnHW"
        Me.btnHW.Size = New System.Drawing.Size(176, 25)
        Me.btnHW.Text = "HW - Half Work Day"
        Me.btnHW.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnHW.UseVisualStyleBackColor = True
        '
        'btnQW
        '
        Me.btnQW.Location = New System.Drawing.Point(12, 80)
        Me.btnQW.Name = "btnQW"
        Me.btnQW.Size = New System.Drawing.Size(176, 25)
        Me.btnQW.Text = "QW - Quarter Work Day"
        Me.btnQW.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnQW.UseVisualStyleBackColor = True
        '
        'btnNW
        '
        Me.btnNW.Location = New System.Drawing.Point(12, 109)
        Me.btnNW.Name = "btnNW"
        Me.btnNW.Size = New System.Drawing.Size(176, 25)
        Me.btnNW.Text = "NW - Non-Work Day"
        Me.btnNW.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnNW.UseVisualStyleBackColor = True
        '
        'btnSN
        '
        Me.btnSN.Location = New System.Drawing.Point(12, 138)
        Me.btnSN.Name = "btnSN"
        Me.btnSN.Size = New System.Drawing.Size(176, 25)
        Me.btnSN.Text = "SN - Special Non-Work Day"
        Me.btnSN.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnSN.UseVisualStyleBackColor = True
        '
        'btnPH
        '
        Me.btnPH.Location = New System.Drawing.Point(12, 167)
        Me.btnPH.Name = "btnPH"
        Me.btnPH.Size = New System.Drawing.Size(176, 25)
        Me.btnPH.Text = "PH - Paid Holiday"
        Me.btnPH.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnPH.UseVisualStyleBackColor = True
        '
        'btnPV
        '
        Me.btnPV.Location = New System.Drawing.Point(12, 196)
        Me.btnPV.Name = "btnPV"
        Me.btnPV.Size = New System.Drawing.Size(176, 25)
        Me.btnPV.Text = "PV - Paid Vacation"
        Me.btnPV.Appearance = System.Windows.Forms.Appearance.Button
        Me.btnPV.UseVisualStyleBackColor = True
        '
        'grpDays
        '
        Me.grpDays.Location = New System.Drawing.Point(224, 12)
        Me.grpDays.Name = "grpDays"
        Me.grpDays.Size = New System.Drawing.Size(140, 230)
        Me.grpDays.Text = "Days of the Week"
        '
        'chkSun
        '
        Me.chkSun.Location = New System.Drawing.Point(15, 24)
        Me.chkSun.Name = "chkSun"
        Me.chkSun.Size = New System.Drawing.Size(110, 20)
        Me.chkSun.Text = "Sunday"
        Me.chkSun.UseVisualStyleBackColor = True
        '
        'chkMon
        '
        Me.chkMon.Location = New System.Drawing.Point(15, 52)
        Me.chkMon.Name = "chkMon"
        Me.chkMon.Size = New System.Drawing.Size(110, 20)
        Me.chkMon.Text = "Monday"
        Me.chkMon.UseVisualStyleBackColor = True
        '
        'chkTue
        '
        Me.chkTue.Location = New System.Drawing.Point(15, 80)
        Me.chkTue.Name = "chkTue"
        Me.chkTue.Size = New System.Drawing.Size(110, 20)
        Me.chkTue.Text = "Tuesday"
        Me.chkTue.UseVisualStyleBackColor = True
        '
        'chkWed
        '
        Me.chkWed.Location = New System.Drawing.Point(15, 108)
        Me.chkWed.Name = "chkWed"
        Me.chkWed.Size = New System.Drawing.Size(110, 20)
        Me.chkWed.Text = "Wednesday"
        Me.chkWed.UseVisualStyleBackColor = True
        '
        'chkThu
        '
        Me.chkThu.Location = New System.Drawing.Point(15, 136)
        Me.chkThu.Name = "chkThu"
        Me.chkThu.Size = New System.Drawing.Size(110, 20)
        Me.chkThu.Text = "Thursday"
        Me.chkThu.UseVisualStyleBackColor = True
        '
        'chkFri
        '
        Me.chkFri.Location = New System.Drawing.Point(15, 164)
        Me.chkFri.Name = "chkFri"
        Me.chkFri.Size = New System.Drawing.Size(110, 20)
        Me.chkFri.Text = "Friday"
        Me.chkFri.UseVisualStyleBackColor = True
        '
        'chkSat
        '
        Me.chkSat.Location = New System.Drawing.Point(15, 192)
        Me.chkSat.Name = "chkSat"
        Me.chkSat.Size = New System.Drawing.Size(110, 20)
        Me.chkSat.Text = "Saturday"
        Me.chkSat.UseVisualStyleBackColor = True
        '
        'grpDates
        '
        Me.grpDates.Location = New System.Drawing.Point(12, 250)
        Me.grpDates.Name = "grpDates"
        Me.grpDates.Size = New System.Drawing.Size(352, 200)
        Me.grpDates.Text = "Dates"
        '
        'rbnCurrentMonth
        '
        Me.rbnCurrentMonth.Location = New System.Drawing.Point(12, 20)
        Me.rbnCurrentMonth.Name = "rbnCurrentMonth"
        Me.rbnCurrentMonth.Size = New System.Drawing.Size(320, 20)
        Me.rbnCurrentMonth.Text = "Current Month"
        Me.rbnCurrentMonth.Checked = True
        Me.rbnCurrentMonth.UseVisualStyleBackColor = True
        '
        'rbnWholeYear
        '
        Me.rbnWholeYear.Location = New System.Drawing.Point(12, 42)
        Me.rbnWholeYear.Name = "rbnWholeYear"
        Me.rbnWholeYear.Size = New System.Drawing.Size(320, 20)
        Me.rbnWholeYear.Text = "Whole Year"
        Me.rbnWholeYear.UseVisualStyleBackColor = True
        '
        'rbnDateRanges
        '
        Me.rbnDateRanges.Location = New System.Drawing.Point(12, 64)
        Me.rbnDateRanges.Name = "rbnDateRanges"
        Me.rbnDateRanges.Size = New System.Drawing.Size(320, 20)
        Me.rbnDateRanges.Text = "Date Ranges"
        Me.rbnDateRanges.UseVisualStyleBackColor = True
        '
        'lblRange1
        '
        Me.lblRange1.Location = New System.Drawing.Point(30, 93)
        Me.lblRange1.Name = "lblRange1"
        Me.lblRange1.Size = New System.Drawing.Size(50, 18)
        Me.lblRange1.Text = "Range 1"
        '
        'dtpRangeFrom1
        '
        Me.dtpRangeFrom1.Location = New System.Drawing.Point(85, 90)
        Me.dtpRangeFrom1.Name = "dtpRangeFrom1"
        Me.dtpRangeFrom1.Size = New System.Drawing.Size(110, 22)
        '
        'dtpRangeTo1
        '
        Me.dtpRangeTo1.Location = New System.Drawing.Point(210, 90)
        Me.dtpRangeTo1.Name = "dtpRangeTo1"
        Me.dtpRangeTo1.Size = New System.Drawing.Size(110, 22)
        '
        'lblRange2
        '
        Me.lblRange2.Location = New System.Drawing.Point(30, 119)
        Me.lblRange2.Name = "lblRange2"
        Me.lblRange2.Size = New System.Drawing.Size(50, 18)
        Me.lblRange2.Text = "Range 2"
        '
        'dtpRangeFrom2
        '
        Me.dtpRangeFrom2.Location = New System.Drawing.Point(85, 116)
        Me.dtpRangeFrom2.Name = "dtpRangeFrom2"
        Me.dtpRangeFrom2.Size = New System.Drawing.Size(110, 22)
        '
        'dtpRangeTo2
        '
        Me.dtpRangeTo2.Location = New System.Drawing.Point(210, 116)
        Me.dtpRangeTo2.Name = "dtpRangeTo2"
        Me.dtpRangeTo2.Size = New System.Drawing.Size(110, 22)
        '
        'lblRange3
        '
        Me.lblRange3.Location = New System.Drawing.Point(30, 145)
        Me.lblRange3.Name = "lblRange3"
        Me.lblRange3.Size = New System.Drawing.Size(50, 18)
        Me.lblRange3.Text = "Range 3"
        '
        'dtpRangeFrom3
        '
        Me.dtpRangeFrom3.Location = New System.Drawing.Point(85, 142)
        Me.dtpRangeFrom3.Name = "dtpRangeFrom3"
        Me.dtpRangeFrom3.Size = New System.Drawing.Size(110, 22)
        '
        'dtpRangeTo3
        '
        Me.dtpRangeTo3.Location = New System.Drawing.Point(210, 142)
        Me.dtpRangeTo3.Name = "dtpRangeTo3"
        Me.dtpRangeTo3.Size = New System.Drawing.Size(110, 22)
        '
        'lblRange4
        '
        Me.lblRange4.Location = New System.Drawing.Point(30, 171)
        Me.lblRange4.Name = "lblRange4"
        Me.lblRange4.Size = New System.Drawing.Size(50, 18)
        Me.lblRange4.Text = "Range 4"
        '
        'dtpRangeFrom4
        '
        Me.dtpRangeFrom4.Location = New System.Drawing.Point(85, 168)
        Me.dtpRangeFrom4.Name = "dtpRangeFrom4"
        Me.dtpRangeFrom4.Size = New System.Drawing.Size(110, 22)
        '
        'dtpRangeTo4
        '
        Me.dtpRangeTo4.Location = New System.Drawing.Point(210, 168)
        Me.dtpRangeTo4.Name = "dtpRangeTo4"
        Me.dtpRangeTo4.Size = New System.Drawing.Size(110, 22)
        '
        'lblSettings
        '
        Me.lblSettings.Location = New System.Drawing.Point(12, 462)
        Me.lblSettings.Name = "lblSettings"
        Me.lblSettings.Size = New System.Drawing.Size(90, 18)
        Me.lblSettings.Text = "Saved Settings"
        '
        'cboSettings
        '
        Me.cboSettings.Location = New System.Drawing.Point(105, 459)
        Me.cboSettings.Name = "cboSettings"
        Me.cboSettings.Size = New System.Drawing.Size(259, 21)
        Me.cboSettings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'btnSaveSettings
        '
        Me.btnSaveSettings.Location = New System.Drawing.Point(105, 488)
        Me.btnSaveSettings.Name = "btnSaveSettings"
        Me.btnSaveSettings.Size = New System.Drawing.Size(120, 25)
        Me.btnSaveSettings.Text = "Save Settings"
        Me.btnSaveSettings.UseVisualStyleBackColor = True
        '
        'btnDeleteSettings
        '
        Me.btnDeleteSettings.Location = New System.Drawing.Point(244, 488)
        Me.btnDeleteSettings.Name = "btnDeleteSettings"
        Me.btnDeleteSettings.Size = New System.Drawing.Size(120, 25)
        Me.btnDeleteSettings.Text = "Delete Settings"
        Me.btnDeleteSettings.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(164, 528)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(95, 27)
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(269, 528)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(95, 27)
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.grpCode.Controls.Add(Me.btnRW)
        Me.grpCode.Controls.Add(Me.btnHW)
        Me.grpCode.Controls.Add(Me.btnQW)
        Me.grpCode.Controls.Add(Me.btnNW)
        Me.grpCode.Controls.Add(Me.btnSN)
        Me.grpCode.Controls.Add(Me.btnPH)
        Me.grpCode.Controls.Add(Me.btnPV)
        Me.grpDays.Controls.Add(Me.chkSun)
        Me.grpDays.Controls.Add(Me.chkMon)
        Me.grpDays.Controls.Add(Me.chkTue)
        Me.grpDays.Controls.Add(Me.chkWed)
        Me.grpDays.Controls.Add(Me.chkThu)
        Me.grpDays.Controls.Add(Me.chkFri)
        Me.grpDays.Controls.Add(Me.chkSat)
        Me.grpDates.Controls.Add(Me.rbnCurrentMonth)
        Me.grpDates.Controls.Add(Me.rbnWholeYear)
        Me.grpDates.Controls.Add(Me.rbnDateRanges)
        Me.grpDates.Controls.Add(Me.lblRange1)
        Me.grpDates.Controls.Add(Me.dtpRangeFrom1)
        Me.grpDates.Controls.Add(Me.dtpRangeTo1)
        Me.grpDates.Controls.Add(Me.lblRange2)
        Me.grpDates.Controls.Add(Me.dtpRangeFrom2)
        Me.grpDates.Controls.Add(Me.dtpRangeTo2)
        Me.grpDates.Controls.Add(Me.lblRange3)
        Me.grpDates.Controls.Add(Me.dtpRangeFrom3)
        Me.grpDates.Controls.Add(Me.dtpRangeTo3)
        Me.grpDates.Controls.Add(Me.lblRange4)
        Me.grpDates.Controls.Add(Me.dtpRangeFrom4)
        Me.grpDates.Controls.Add(Me.dtpRangeTo4)
        '
        'frmMassChange
        '
        Me.AcceptButton = Me.btnApply
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(376, 567)
        Me.Controls.Add(Me.grpCode)
        Me.Controls.Add(Me.grpDays)
        Me.Controls.Add(Me.grpDates)
        Me.Controls.Add(Me.lblSettings)
        Me.Controls.Add(Me.cboSettings)
        Me.Controls.Add(Me.btnSaveSettings)
        Me.Controls.Add(Me.btnDeleteSettings)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMassChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Work Calendar Mass Change"
        Me.grpCode.ResumeLayout(False)
        Me.grpDays.ResumeLayout(False)
        Me.grpDates.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpCode As System.Windows.Forms.GroupBox
    Friend WithEvents btnRW As System.Windows.Forms.RadioButton
    Friend WithEvents btnHW As System.Windows.Forms.RadioButton
    Friend WithEvents btnQW As System.Windows.Forms.RadioButton
    Friend WithEvents btnNW As System.Windows.Forms.RadioButton
    Friend WithEvents btnSN As System.Windows.Forms.RadioButton
    Friend WithEvents btnPH As System.Windows.Forms.RadioButton
    Friend WithEvents btnPV As System.Windows.Forms.RadioButton
    Friend WithEvents grpDays As System.Windows.Forms.GroupBox
    Friend WithEvents chkSun As System.Windows.Forms.CheckBox
    Friend WithEvents chkMon As System.Windows.Forms.CheckBox
    Friend WithEvents chkTue As System.Windows.Forms.CheckBox
    Friend WithEvents chkWed As System.Windows.Forms.CheckBox
    Friend WithEvents chkThu As System.Windows.Forms.CheckBox
    Friend WithEvents chkFri As System.Windows.Forms.CheckBox
    Friend WithEvents chkSat As System.Windows.Forms.CheckBox
    Friend WithEvents grpDates As System.Windows.Forms.GroupBox
    Friend WithEvents rbnCurrentMonth As System.Windows.Forms.RadioButton
    Friend WithEvents rbnWholeYear As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDateRanges As System.Windows.Forms.RadioButton
    Friend WithEvents lblRange1 As System.Windows.Forms.Label
    Friend WithEvents dtpRangeFrom1 As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents dtpRangeTo1 As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents lblRange2 As System.Windows.Forms.Label
    Friend WithEvents dtpRangeFrom2 As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents dtpRangeTo2 As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents lblRange3 As System.Windows.Forms.Label
    Friend WithEvents dtpRangeFrom3 As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents dtpRangeTo3 As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents lblRange4 As System.Windows.Forms.Label
    Friend WithEvents dtpRangeFrom4 As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents dtpRangeTo4 As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents lblSettings As System.Windows.Forms.Label
    Friend WithEvents cboSettings As System.Windows.Forms.ComboBox
    Friend WithEvents btnSaveSettings As System.Windows.Forms.Button
    Friend WithEvents btnDeleteSettings As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
