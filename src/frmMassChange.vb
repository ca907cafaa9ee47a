Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.WorkCalendarSettings

''' <summary>
''' Mass change of the work calendar: every day of the chosen weekdays, in the month shown, the
''' whole year or up to four date ranges, gets one day code. The change reaches the calendar
''' through ApplyDataInvolked as a filter on the calendar's days (FullDate, DayOfWeek, Month,
''' Year) and the new code. The choices can be saved under a name (SaveMassSettings) and applied
''' again from frmWCMF's Mass Change menu without showing this dialog.
''' </summary>
Partial Public Class frmMassChange

    Public Event ApplyDataInvolked(ByVal SQLString As String, ByVal NewCode As String)

    Private _Month As Integer
    Private _Year As Integer

    Public Sub New(ByVal pMonth As Integer, ByVal pYear As Integer)
        InitializeComponent()
        _Month = pMonth
        _Year = pYear
    End Sub

    Private Sub frmMassChange_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Me.Icon = GetTELTANORIcon("icoQSSPERSONNEL24")
        Catch ex As Exception
        End Try
        If _Month >= 1 AndAlso _Month <= 12 Then rbnCurrentMonth.Text = "Current Month (" & MonthName(_Month) & " " & _Year.ToString & ")"
        LoadSettingsNames()
    End Sub

    Private Sub LoadSettingsNames()
        cboSettings.Items.Clear()
        For Each sName As String In SaveMassSettings.DropdownNames
            If sName.Trim <> "" Then cboSettings.Items.Add(sName)
        Next
    End Sub

    ''' <summary>
    ''' Shows the saved setting of that name (for the user's district and year); an unknown name
    ''' changes nothing.
    ''' </summary>
    Public Sub LoadFieldsFromSettings(ByVal pName As String)
        Dim aSetting As MassChangeSettingsLayout = SaveMassSettings.GetSettings(pName)
        If aSetting Is Nothing Then Exit Sub
        With aSetting
            Select Case .SelectedCode
                Case MassChangeSettingsLayout.CodeType.RegularWorkDay
                    btnRW.Checked = True
                Case MassChangeSettingsLayout.CodeType.HalfDay
                    btnHW.Checked = True
                Case MassChangeSettingsLayout.CodeType.NonWorkDay
                    btnNW.Checked = True
                Case MassChangeSettingsLayout.CodeType.PaidHoliday
                    btnPH.Checked = True
                Case MassChangeSettingsLayout.CodeType.SpecialNonWorkDay
                    btnSN.Checked = True
                Case MassChangeSettingsLayout.CodeType.QuarterDay
                    btnQW.Checked = True
                Case MassChangeSettingsLayout.CodeType.VacationDay
                    btnPV.Checked = True
            End Select
            chkSun.Checked = .SundaySelected
            chkMon.Checked = .MondaySelected
            chkTue.Checked = .TuesdaySelected
            chkWed.Checked = .WednesdaySelected
            chkThu.Checked = .ThursdaySelected
            chkFri.Checked = .FridaySelected
            chkSat.Checked = .SaturdaySelected
            Select Case .SelectedDateType
                Case MassChangeSettingsLayout.DatesType.CurrentMonth
                    rbnCurrentMonth.Checked = True
                Case MassChangeSettingsLayout.DatesType.WholeYear
                    rbnWholeYear.Checked = True
                Case MassChangeSettingsLayout.DatesType.DateRanges
                    rbnDateRanges.Checked = True
            End Select
            SetDateControl(dtpRangeFrom1, .DateRange1From)
            SetDateControl(dtpRangeTo1, .DateRange1To)
            SetDateControl(dtpRangeFrom2, .DateRange2From)
            SetDateControl(dtpRangeTo2, .DateRange2To)
            SetDateControl(dtpRangeFrom3, .DateRange3From)
            SetDateControl(dtpRangeTo3, .DateRange3To)
            SetDateControl(dtpRangeFrom4, .DateRange4From)
            SetDateControl(dtpRangeTo4, .DateRange4To)
        End With
        cboSettings.Text = pName
    End Sub

    ''' <summary>
    ''' Raises ApplyDataInvolked with the filter for the chosen days and the chosen code. Nothing is
    ''' raised, and a message says why, when no code, no weekday or no date range is chosen.
    ''' </summary>
    Public Function ApplyData() As Boolean
        Dim NewCode As String = ""
        If btnRW.Checked Then NewCode = "W"
        If btnHW.Checked Then NewCode = "/"
        If btnNW.Checked Then NewCode = "N"
        If btnPH.Checked Then NewCode = "H"
        If btnSN.Checked Then NewCode = "X"
        If btnQW.Checked Then NewCode = "\"
        If btnPV.Checked Then NewCode = "V"
        If NewCode = "" Then
            MessageBox.Show("Please select the day code to apply.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Dim days As New List(Of String)
        If chkSun.Checked Then days.Add("'Sunday'")
        If chkMon.Checked Then days.Add("'Monday'")
        If chkTue.Checked Then days.Add("'Tuesday'")
        If chkWed.Checked Then days.Add("'Wednesday'")
        If chkThu.Checked Then days.Add("'Thursday'")
        If chkFri.Checked Then days.Add("'Friday'")
        If chkSat.Checked Then days.Add("'Saturday'")
        If days.Count = 0 Then
            MessageBox.Show("Please select at least one day of the week.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Dim SQLString As String = "DayOfWeek IN (" & String.Join(",", days) & ")"
        If rbnCurrentMonth.Checked Then
            SQLString &= " AND Month = '" & _Month.ToString & "' AND Year = '" & _Year.ToString & "'"
        ElseIf rbnDateRanges.Checked Then
            Dim ranges As New List(Of String)
            AddRange(ranges, dtpRangeFrom1.DateOnScreen, dtpRangeTo1.DateOnScreen)
            AddRange(ranges, dtpRangeFrom2.DateOnScreen, dtpRangeTo2.DateOnScreen)
            AddRange(ranges, dtpRangeFrom3.DateOnScreen, dtpRangeTo3.DateOnScreen)
            AddRange(ranges, dtpRangeFrom4.DateOnScreen, dtpRangeTo4.DateOnScreen)
            If ranges.Count = 0 Then
                MessageBox.Show("Please enter at least one date range (from and to).", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
            SQLString &= " AND (" & String.Join(" OR ", ranges) & ")"
        End If

        RaiseEvent ApplyDataInvolked(SQLString, NewCode)
        Return True
    End Function

    ''' <summary>
    ''' A range needs both dates; a from date after the to date is taken the other way round.
    ''' </summary>
    Private Sub AddRange(ByVal ranges As List(Of String), ByVal dateFrom As Date, ByVal dateTo As Date)
        If isZeroDate(dateFrom) OrElse isZeroDate(dateTo) Then Exit Sub
        If dateFrom > dateTo Then
            Dim hold As Date = dateFrom
            dateFrom = dateTo
            dateTo = hold
        End If
        ranges.Add("(FullDate >= #" & dateFrom.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & _
                   "# AND FullDate <= #" & dateTo.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#)")
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If ApplyData() Then Me.Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub cboSettings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSettings.SelectedIndexChanged
        If cboSettings.SelectedIndex >= 0 Then LoadFieldsFromSettings(cboSettings.Text)
    End Sub

    ''' <summary>
    ''' Saves the choices under a name asked for in txtSettingsName (the current name is offered);
    ''' an existing name is overwritten.
    ''' </summary>
    Private Sub btnSaveSettings_Click(sender As Object, e As EventArgs) Handles btnSaveSettings.Click
        Dim nameForm As New txtSettingsName
        nameForm.Tag = cboSettings.Text
        nameForm.ShowDialog(Me)
        Dim sName As String = ""
        If nameForm.Tag IsNot Nothing Then sName = nameForm.Tag.ToString.Trim
        nameForm.Dispose()
        If sName = "" Then Exit Sub
        SaveMassSettings.AddSettings(sName, Me)
        SaveMassSettings.SaveSettings()
        LoadSettingsNames()
        cboSettings.Text = sName
    End Sub

    Private Sub btnDeleteSettings_Click(sender As Object, e As EventArgs) Handles btnDeleteSettings.Click
        If cboSettings.Text.Trim = "" Then Exit Sub
        If MessageBox.Show("Delete the saved settings '" & cboSettings.Text.Trim & "'?", ApplicationFriendlyName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        SaveMassSettings.DeleteSetting(cboSettings.Text)
        SaveMassSettings.SaveSettings()
        LoadSettingsNames()
        cboSettings.Text = ""
    End Sub

End Class
