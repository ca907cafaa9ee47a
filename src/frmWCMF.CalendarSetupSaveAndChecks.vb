' Holds partial form code for a work-calendar master-file record that covers one fiscal year.
' SetupCalendar builds a day-by-day DataTable (_Calendar) that runs from July 1 of the year before
' the two-digit fiscal year up to, but not including, July 1 of that year. _Save checks that table
' with _Verify and writes it as a D_CALENDAR record through ComplexMasterFileData. The mass-change
' menu is rebuilt from saved setting names; its entries either open frmMassChange as a dialog or
' apply a saved setting directly, and both routes send edits back through ApplyChangesToDataset.
' DaysChanged copies the calendar totals into labels and the calendar date pickers, and
' ValidateDates compares those pickers with the contract dates during a save. Many methods swallow
' their exceptions, so a failure leaves the earlier state in place instead of raising.
Imports System.Data.SqlClient

Imports TELTANORSystem.TELTANORNetBase.TELTANORFileReaders
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Components
Imports System.Drawing
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase.SaveCustomSettings
Imports DEF_MASSCHG_FIELDS.MASSCHG_TYPE
Imports TELTANORSystem.TELTANORNetBase
Imports System.Windows
Imports System.Windows.Media
Imports TELTANORSystem.ConstantsAndStructures._lu_FIELD_TYPES

Partial Public Class frmWCMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Rebuilds the drop-down from scratch on every call, so it can run again after the dialog has
    ''' added or removed saved settings without leaving duplicate items. The fixed edit item always
    ''' comes first, and each non-blank name in SaveMassSettings.DropdownNames then gets an
    ''' "(Apply)" item. Any exception leaves the menu partly built and is ignored.
    ''' </summary>
    Private Sub BuildMassChangeMenu()
        Try
            Me.mnuMassChangeOptions.DropDownItems.Clear()
            Dim mnumassChange As New System.Windows.Forms.ToolStripMenuItem("Edit/Apply Mass Changes",
                                                                            Nothing,
                                                                          AddressOf Me.mnuMassChange_Click)
            With mnumassChange
                .Name = "mnuMassChange"
            End With
            Me.mnuMassChangeOptions.DropDownItems.Add(mnumassChange)

            Dim intCount As Integer = 0
            ' intCount rises only for non-blank names, so item names run mnuMassChange1,
            ' mnuMassChange2 and so on without gaps even when blank entries are skipped. The raw
            ' setting name goes in Tag so that ProcessMassChange can read it back.
            For Each sSetting As String In SaveMassSettings.DropdownNames
                If sSetting.Trim <> "" Then
                    intCount += 1
                    Dim name As String = "mnuMassChange" + intCount.ToString
                    Dim tag As String = sSetting
                    Dim Text As String = tag
                    Dim menu As New ToolStripMenuItem(Text + " (Apply)",
                                                      Nothing,
                                                      AddressOf Me.ProcessMassChange)
                    menu.Name = name
                    menu.Tag = tag
                    Me.mnuMassChangeOptions.DropDownItems.Add(menu)
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Applies a saved mass-change setting without showing the dialog. The form is built for the
    ''' month and year the calendar currently shows, and it loads the fields stored under the
    ''' clicked item's Tag. ApplyData raises ApplyDataInvolked, which reaches ApplyChangesToDataset
    ''' while the handler is attached.
    ''' </summary>
    Private Sub ProcessMassChange(sender As Object, e As EventArgs)
        Try
            Dim tsmi As ToolStripMenuItem = TryCast(sender, ToolStripMenuItem)
            ' Only a ToolStripMenuItem sender carries the setting name in Tag, so any other sender
            ' is ignored.
            If tsmi Is Nothing Then Return
            Dim myForm As New frmMassChange(uctlCalendar1.DisplayMonth, uctlCalendar1.DisplayYear)
            AddHandler myForm.ApplyDataInvolked, AddressOf ApplyChangesToDataset
            myForm.LoadFieldsFromSettings(tsmi.Tag.ToString)
            myForm.ApplyData()
            ' The handler is detached before disposal so the disposed form keeps no reference to
            ' this form's method.
            RemoveHandler myForm.ApplyDataInvolked, AddressOf ApplyChangesToDataset
            myForm.Dispose()
            ' The form is marked dirty whether or not the setting changed any day.
            Dirty = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens frmMassChange modally for the displayed month and year. Edits it applies reach
    ''' ApplyChangesToDataset through the event while the dialog is open.
    ''' </summary>
    Private Sub mnuMassChange_Click(sender As Object, e As EventArgs)
        If Me.Cursor <> Cursors.WaitCursor Then 'this is done to prevent the second click event as well as the "normal" control click event
            Try

                Me.Cursor = Cursors.WaitCursor
                Dim myForm As New frmMassChange(uctlCalendar1.DisplayMonth, uctlCalendar1.DisplayYear)
                AddHandler myForm.ApplyDataInvolked, AddressOf ApplyChangesToDataset
                myForm.ShowDialog()
                RemoveHandler myForm.ApplyDataInvolked, AddressOf ApplyChangesToDataset
                myForm.Dispose()
                Dirty = True
            Catch ex As Exception

            Finally
                ' Runs in Finally, even after an error, so settings saved or removed in the dialog
                ' appear in the menu. Resetting the cursor here also lets the WaitCursor guard
                ' above accept the next click.
                BuildMassChangeMenu()
                Me.Cursor = Cursors.Default
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Receives recalculated totals from the calendar. Each count is shown with two decimals
    ''' because half and quarter days make fractions, so a total of 187.5 appears as "187.50".
    ''' </summary>
    Private Sub DaysChanged(ByVal e As TotalChangedEventArgs)
        Try
            Me.lblWork.Text = "Work: " & String.Format("{0:f2}", e.WorkDays)
            Me.lblHoliday.Text = "Holiday: " & String.Format("{0:f2}", e.Holidays)
            Me.lblVacation.Text = "Vacation: " & String.Format("{0:f2}", e.VacationDays)
            Me.lblTotal.Text = "Total: " & String.Format("{0:f2}", e.TotalDays)

            ' The calendar date pickers follow the first and last work days, and ValidateDates
            ' later checks the contract dates against these values.
            Me.dtpCalendarFrom.Value = e.FirstWorkDay
            Me.dtpCalendarTo.Value = e.LastWorkDay

            ' Totals raised while the form is loading come from filling the calendar, not from the
            ' user, so they must not mark the record dirty.
            If Not Me._FormLoading Then
                Me.Dirty = True
            End If

        Catch ex As Exception

        End Try
    End Sub

#Region " default Save and Retrieve settings subs "
    '********************************
    '* Save form settings
    '********************************
    Private Sub SaveSettings()
        Try
            ' Stores the enum name of the display option, which LoadSettings later matches against
            ' "Name" and "None".
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "DisplayOption", Me.uctlCalendar1.DisplayOption.ToString, "DisplayOption", False)
            Dim scbDay As SolidColorBrush
            Dim myc As System.Windows.Media.Color
            ' Day definitions 0 through 6 are each saved under WC_COLORS_ plus their index. If any
            ' of these brushes is not a SolidColorBrush, the cast throws and the catch skips the
            ' remaining colours and SaveFormSettings.
            scbDay = CType(Me.uctlCalendar1.DaysDefinitions(0).Brush, SolidColorBrush)
            myc = scbDay.Color
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "WC_COLORS_0", myc.ToString, "WC_COLORS_0", False)

            scbDay = CType(Me.uctlCalendar1.DaysDefinitions(1).Brush, SolidColorBrush)
            myc = scbDay.Color
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "WC_COLORS_1", myc.ToString, "WC_COLORS_1", False)

            scbDay = CType(Me.uctlCalendar1.DaysDefinitions(2).Brush, SolidColorBrush)
            myc = scbDay.Color
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "WC_COLORS_2", myc.ToString, "WC_COLORS_2", False)

            scbDay = CType(Me.uctlCalendar1.DaysDefinitions(3).Brush, SolidColorBrush)
            myc = scbDay.Color
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "WC_COLORS_3", myc.ToString, "WC_COLORS_3", False)

            scbDay = CType(Me.uctlCalendar1.DaysDefinitions(4).Brush, SolidColorBrush)
            myc = scbDay.Color
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "WC_COLORS_4", myc.ToString, "WC_COLORS_4", False)

            scbDay = CType(Me.uctlCalendar1.DaysDefinitions(5).Brush, SolidColorBrush)
            myc = scbDay.Color
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "WC_COLORS_5", myc.ToString, "WC_COLORS_5", False)

            scbDay = CType(Me.uctlCalendar1.DaysDefinitions(6).Brush, SolidColorBrush)
            myc = scbDay.Color
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "WC_COLORS_6", myc.ToString, "WC_COLORS_6", False)

            'Call the routine that saves the settings for each control that's on this form, passing form.
            'Me is the form in this class, so save its settings.


            SaveFormSettings(Me, "")


        Catch ex As Exception
        End Try

    End Sub

    '********************************
    '* Reload form settings
    '********************************
    Private Sub LoadSettings()
        Try

            ' This must come before we set the display, or the screen is looking for a font that doesn't exist.
            LoadFormSettings(Me, 890, 700, "")

            Dim sValue As String
            ' Any stored value other than "Name" or "None", including the "Code" default used when
            ' no setting exists, selects the code display. The three menu checks are set so that
            ' exactly one is ticked.
            sValue = QSSXDSProxy.SettingValue("GENERAL", "DisplayOption", "Code")
            Select Case sValue
                Case "Name"
                    Me.mnuName.Checked = True
                    Me.mnuNone.Checked = False
                    Me.mnuCode.Checked = False
                    Me.uctlCalendar1.DisplayOption = uctlMonthView.DisplayOptions.Name
                Case "None"
                    Me.mnuName.Checked = False
                    Me.mnuNone.Checked = True
                    Me.mnuCode.Checked = False
                    Me.uctlCalendar1.DisplayOption = uctlMonthView.DisplayOptions.None
                Case Else
                    Me.mnuName.Checked = False
                    Me.mnuNone.Checked = False
                    Me.mnuCode.Checked = True
                    Me.uctlCalendar1.DisplayOption = uctlMonthView.DisplayOptions.Code
            End Select

        Catch ex As Exception
        End Try
    End Sub

    '********************************

#End Region

    ''' <summary>
    ''' Returns July 1 of the year before the two-digit fiscal year, which is the first row of the
    ''' calendar table. For "24", yr becomes "23" and the date is 07/01 of getFullYear("23"); "0"
    ''' wraps to "99" instead of becoming "-1". A non-numeric year throws inside the Try, and the
    ''' function then returns Date's default value, 1/1/0001.
    ''' </summary>
    Private Function StartDate(ByVal holdYear As String) As Date
        Try
            Dim yr As String = ""
            If CInt(holdYear) = 0 Then
                yr = "99"
            Else
                yr = (CInt(holdYear) - 1).ToString.PadLeft(2, "0"c)
            End If

            StartDate = CDate("07/01/" & getFullYear(yr))
            Exit Function

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Returns July 1 of the fiscal year itself, so "24" gives 07/01 of getFullYear("24").
    ''' SetupCalendar stops before this date, which makes it an exclusive end, so the last row is
    ''' June 30. On a failure the function returns Date's default value.
    ''' </summary>
    Private Function EndDate(ByVal holdYear As String) As Date
        Try
            Dim yr As String = ""
            yr = (CInt(holdYear)).ToString.PadLeft(2, "0"c)
            EndDate = CDate("07/01/" & getFullYear(holdYear.PadLeft(2, "0"c)))
            Exit Function

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Builds the first day of a month: Month "3" and Year "24" give "03/01/" followed by
    ''' getFullYear("24"). On a parse failure the function returns Date's default value.
    ''' </summary>
    Private Function GetYearForMonth(ByVal Month As String, ByVal Year As String) As Date
        Try
            Dim sDate As String = Month.PadLeft(2, "0"c) & "/01/" & getFullYear(Year.PadLeft(2, "0"c))

            GetYearForMonth = CDate(sDate)

            Exit Function

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Rebuilds _Calendar with one row per day of the fiscal year and takes each day's code from
    ''' Days in order, so Days(0) belongs to the StartDate day.
    ''' </summary>
    Private Sub SetupCalendar(ByVal holdYear As String, ByVal Days() As String)
        Try

            ' Drops any previous table, so rows and edits from an earlier load are discarded.
            _Calendar = Nothing
            _Calendar = New DataTable("Calendar")
            Dim dcol As DataColumn
            dcol = New DataColumn
            dcol.ColumnName = "FullDate"
            dcol.DataType = Type.GetType("System.DateTime")
            _Calendar.Columns.Add(dcol)

            dcol = New DataColumn
            dcol.ColumnName = "DayOfWeek"
            dcol.DataType = Type.GetType("System.String")
            _Calendar.Columns.Add(dcol)

            dcol = New DataColumn
            dcol.ColumnName = "RecordValue"
            dcol.DataType = Type.GetType("System.String")
            _Calendar.Columns.Add(dcol)

            dcol = New DataColumn
            dcol.ColumnName = "Month"
            dcol.DataType = Type.GetType("System.String")
            _Calendar.Columns.Add(dcol)

            dcol = New DataColumn
            dcol.ColumnName = "Day"
            dcol.DataType = Type.GetType("System.String")
            _Calendar.Columns.Add(dcol)

            dcol = New DataColumn
            dcol.ColumnName = "Year"
            dcol.DataType = Type.GetType("System.String")
            _Calendar.Columns.Add(dcol)

            dcol = New DataColumn
            ' Keeps the code as it was loaded, beside RecordValue, which edits change; comparing
            ' the two shows which days were altered.
            dcol.ColumnName = "OriginalRecordValue"
            dcol.DataType = Type.GetType("System.String")
            _Calendar.Columns.Add(dcol)

        Catch ex As Exception

        End Try

        Try

            Dim oRow As DataRow
            ' If either date failed, both hold Date's default value and the loop adds no rows.
            Dim StartDay As Date = StartDate(holdYear)
            Dim EndDay As Date = EndDate(holdYear)
            Dim counter As Integer = -1
            ' For fiscal year "24" the loop runs from July 1 of the previous year through June 30,
            ' giving 365 or 366 rows. If Days has fewer entries than that, indexing throws, the
            ' rows already added stay, and AcceptChanges is skipped.
            Do While StartDay < EndDay
                counter += 1
                oRow = _Calendar.NewRow
                oRow("FullDate") = StartDay
                oRow("DayOfWeek") = StartDay.DayOfWeek
                oRow("RecordValue") = Days(counter)
                oRow("Month") = StartDay.Month
                oRow("Day") = StartDay.Day
                oRow("Year") = StartDay.Year
                oRow("OriginalRecordValue") = Days(counter)
                _Calendar.Rows.Add(oRow)
                StartDay = DateAdd(DateInterval.Day, 1, StartDay)
            Loop
            ' Marks every row as unchanged so later edits show up as modified rather than added.
            _Calendar.AcceptChanges()
        Catch ex As Exception

        End Try

    End Sub

#Region " MasterFile Interface Implementations "
    ''' <summary>
    ''' Saves the record shown on the form. After _Verify passes, the screen values go into a
    ''' D_CALENDAR, the day codes are copied in table order and WorkDays is computed. The serialized
    ''' record is then sent through ComplexMasterFileData.SaveRecord as an add, update or delete,
    ''' and on success the main grid is refreshed and Dirty is cleared. The function returns False
    ''' in delete mode, on failed checks, on a failed SaveRecord, or on any exception.
    ''' </summary>
    Private Function _Save() As Object Implements _IComplicatedMasterFile.Save
        Try

            If Mode = TELTANOREnumerations.DATA_FORM_MODE.MODE_DELETE Then Return False

            Dim objWC As TELTANORSystem.Databases.PERPAY.D_CALENDAR
            Dim eOptionType As GlobalServerCalls.MFOption
            Try
                ' Pads the code on screen before the checks run, so "12" is saved and keyed as
                ' "0012".
                txtCode.Text = txtCode.Text.PadLeft(4, "0"c)
            Catch ex As Exception

            End Try

            Dim msgString As String = ""
            If Not _Verify(msgString) Then Return False

            objWC = New TELTANORSystem.Databases.PERPAY.D_CALENDAR("New")
            objWC.Name = Me.txtName.Text
            objWC.Calendar = Me.txtCode.Text.PadLeft(4, "0"c)
            objWC.Year = txtFY.Text.PadLeft(2, "0"c)
            objWC.YrNo = objWC.Year
            objWC.DiNo = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
            objWC.Dist = objWC.DiNo
            ' Contract dates are stored as integers in CCYYMMDD form, so 15 Aug 2023 becomes
            ' 20230815.
            objWC.ContractFrom = CInt(getCCYYMMDDStringFromDate(dtpContractFrom.DateOnScreen))
            objWC.ContractTo = CInt(getCCYYMMDDStringFromDate(dtpContractTo.DateOnScreen))
            objWC.StartDate = dtpCalendarFrom.DateOnScreen
            objWC.EndDate = dtpCalendarTo.DateOnScreen
            objWC.HoursPerDay = CDbl(txtHrDay.Text)
            objWC.MonthsPerYear = CDbl(txtMoYr.Text)
            Dim sPayRFU As String = ""
            ' Pay days lose the decimal point and are padded to five digits behind an asterisk.
            ' "21.50" becomes "*02150" but "21.5" becomes "*00215", so the result depends on how
            ' many decimals were typed.
            Dim sPaydays As String = Replace(txtPayDays.Text, ".", "").PadLeft(5, "0"c)
            sPayRFU = "*" & sPaydays.PadLeft(5, "0"c)
            objWC.Rfu = sPayRFU

            Dim intCounter As Integer = -1
            ' Rows are in the date order SetupCalendar added them, so Day(0) is the first day of
            ' the fiscal year.
            For Each oRow As DataRow In _Calendar.Rows
                intCounter += 1
                objWC.Day(intCounter) = oRow("RecordValue").ToString
            Next

            ' Each code is counted through a filtered view over current rows, so deleted rows are
            ' not counted.
            Dim dWorkDays As Decimal = 0
            Dim strSQL As String = "RecordValue = 'W'"
            Dim dv As New DataView(_Calendar, strSQL, "FullDate", DataViewRowState.CurrentRows)
            dWorkDays = dv.Count

            Dim dHalfWorkDays As Decimal = 0
            strSQL = "RecordValue = '/'"
            dv = New DataView(_Calendar, strSQL, "FullDate", DataViewRowState.CurrentRows)
            dHalfWorkDays = dv.Count

            Dim dQuarterWorkDays As Decimal = 0
            strSQL = "RecordValue = '\'"
            dv = New DataView(_Calendar, strSQL, "FullDate", DataViewRowState.CurrentRows)
            dQuarterWorkDays = dv.Count

            Dim dVacationDays As Decimal = 0
            strSQL = "RecordValue = 'V'"
            dv = New DataView(_Calendar, strSQL, "FullDate", DataViewRowState.CurrentRows)
            dVacationDays = dv.Count

            Dim dHolidays As Decimal = 0
            strSQL = "RecordValue = 'H'"
            dv = New DataView(_Calendar, strSQL, "FullDate", DataViewRowState.CurrentRows)
            dHolidays = dv.Count

            ' W, H and V count as full days, '/' as a half day and '\' as a quarter day. For
            ' example, 170 W, 10 H, 5 V, 4 '/' and 2 '\' give 170 + 10 + 5 + 2 + 0.5 = 187.5.
            objWC.WorkDays = CDec(Math.Round(dWorkDays + dHolidays + dVacationDays + (dHalfWorkDays * 0.5) + (dQuarterWorkDays * 0.25), 2))

            If Mode = TELTANOREnumerations.DATA_FORM_MODE.MODE_ADD Then
                eOptionType = GlobalServerCalls.MFOption.MF_OPTION_ADD
            Else
                eOptionType = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
            End If

            ' The delete flag overrides the mode chosen above, so a delete request is sent even
            ' when the form is in update mode.
            If _boofromDelete Then eOptionType = GlobalServerCalls.MFOption.MF_OPTION_DELETE

            Dim MyMFData As New ComplexMasterFileData
            With MyMFData

                ' Pads the master-file ID to four characters with spaces. The key joins district,
                ' fiscal year and code, so "05", "24" and "0012" give "05240012".
                .mstrmasterfileID = Me._MasterFile.SecurityID.PadRight(4, " "c)
                .mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
                .mstrFY = Me.txtFY.Text
                .code = Me.txtCode.Text
                .MFKey = .mstrDistrict & .mstrFY & .code
                .mstrRecordToSave = objWC.AsString(EntryPoint._MySocketProxy.ServerDataType)

            End With

            ' When SaveRecord reports a failure, this method shows no message of its own and
            ' leaves Dirty unchanged.
            If MyMFData.SaveRecord(eOptionType,
                                        MasterFile, Me) = False Then Return False

            MyMFData = Nothing
            ' An add reloads the grid to get the new row before selecting it. An update skips the
            ' reload and writes the name, today's date and the user name straight into grid
            ' columns 2, 3 and 4 of the existing row.
            If Mode = TELTANOREnumerations.DATA_FORM_MODE.MODE_ADD Then
                _IComplicatedMasterFile_DisplayMessage("Add complete.")
                EntryPoint._mainForm.ReloadGrid()
                EntryPoint._mainForm.GoToRowForCode(txtCode.Text, 1)
                EntryPoint._mainForm.MarkRowEdited(EntryPoint._mainForm.GetRowForCode(txtCode.Text, 1), False, 1)

                Me.BringToFront()
            ElseIf _boofromDelete Then
                _IComplicatedMasterFile_DisplayMessage("Delete complete.")
                EntryPoint._mainForm.ReloadGrid()
            Else

                _IComplicatedMasterFile_DisplayMessage("Update complete.")

                EntryPoint._mainForm.GoToRowForCode(txtCode.Text, 1)

                Dim RowIDX As Integer = EntryPoint._mainForm.GetRowForCode(txtCode.Text, 1)

                EntryPoint._mainForm.MarkRowEdited(RowIDX, False, 1)

                EntryPoint._mainForm.qgrdMasterFileData.SetCellValue(2, RowIDX, txtName.Text)
                EntryPoint._mainForm.qgrdMasterFileData.SetCellValue(3, RowIDX, Today.ToShortDateString)
                EntryPoint._mainForm.qgrdMasterFileData.SetCellValue(4, RowIDX, TELTANORClass.UserName)

                Me.BringToFront()
            End If
            ' Dirty is cleared only after a successful save, so an exception or a failed save
            ' leaves the form marked as changed.
            Dirty = False
            Return True

        Catch ex As Exception
            _IComplicatedMasterFile_DisplayMessage("Save failed: " & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs the checks in order and stops at the first failure, showing a message box and returning
    ''' False.
    ''' </summary>
    Private Function _Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify
        Try

            If txtCode.Text.Trim = "" Then
                MsgBox("Code value is empty", MsgBoxStyle.OkOnly, _MyTitle)
                Return False
            End If

            If Me.txtName.Text.Trim = "" Then
                MsgBox("Name value is empty", MsgBoxStyle.OkOnly, _MyTitle)
                Return False
            End If


            ' Only the length is checked here, so any two or more characters pass.
            If txtFY.Text.Trim.Length < 2 Then
                MsgBox("Please enter a 2-digit Fiscal year", MsgBoxStyle.OkOnly, _MyTitle)
                Return False
            End If


            If Not IsNumeric(txtHrDay.Text.Trim) Then
                MsgBox("Please enter a numeric value for Hrs/Day", MsgBoxStyle.OkOnly, _MyTitle)
                Return False
            End If
            If Not IsNumeric(txtMoYr.Text.Trim) Then
                MsgBox("Please enter a numeric value for Mo/Yr", MsgBoxStyle.OkOnly, _MyTitle)
                Return False
            End If
            ' A non-numeric pay-days value is not rejected; it is replaced with "0.00", which
            ' _Save then stores as "*00000".
            If Not IsNumeric(txtPayDays.Text.Trim) Then
                txtPayDays.Text = "0.00"
            End If

            If Not ValidateDates() Then
                MsgBox("Contract Dates must be a subset of Calendar dates", MsgBoxStyle.OkOnly, _MyTitle)
                Return False
            End If

        Catch ex As Exception
            MsgBox("Unable to verify entry: " & ex.Message, MsgBoxStyle.OkOnly, _MyTitle)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' DateDiff("d", a, b) is b minus a in whole days. For example, a calendar start of 20 Aug and
    ''' a contract start of 15 Aug give 5, which is above 0, so 15 Aug must be coded 'H' in the
    ''' table or the dates fail.
    ''' </summary>
    Private Function ValidateDates() As Boolean

        ' The start date and the end date are checked separately; within each pair, once one
        ' condition holds, the other is not checked.
        ' A contract start before the calendar start is accepted only when that date is coded 'H'.
        If DateDiff("d", dtpContractFrom.DateOnScreen, dtpCalendarFrom.DateOnScreen) > 0 Then
            ' getCodeByDate returns "" for a date outside the table, so a contract start before
            ' the fiscal year always fails here.
            If getCodeByDate(dtpContractFrom.DateOnScreen) <> "H" Then
                Return False
            End If
        ElseIf DateDiff("d", dtpContractFrom.DateOnScreen, dtpCalendarTo.DateOnScreen) < 0 Then
            Return False
        End If
        ' Mirrors the start check: a contract end after the calendar end passes only on an 'H'
        ' day, and a contract end before the calendar start always fails.
        If DateDiff("d", dtpContractTo.DateOnScreen, dtpCalendarTo.DateOnScreen) < 0 Then
            If getCodeByDate(dtpContractTo.DateOnScreen) <> "H" Then
                Return False
            End If
        ElseIf DateDiff("d", dtpContractTo.DateOnScreen, dtpCalendarFrom.DateOnScreen) > 0 Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Finds a date's code in _Calendar by filtering FullDate on the date's text and returns the
    ''' first match. It returns "" when no row matches or the filter throws. The stored dates carry
    ''' no time of day, so a date that has one finds no row.
    ''' </summary>
    Private Function getCodeByDate(ByVal dtDate As Date) As String
        Try

            Dim sql As String = ""
            sql = "FullDate = '" & dtDate.ToString & "'"
            Dim dv As New DataView(_Calendar, sql, "FullDate", DataViewRowState.CurrentRows)
            For Each item As DataRowView In dv
                Return item("RecordValue").ToString
            Next

        Catch ex As Exception
            Return ""
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Only direct children of the form are visited, and TypeName must equal "TELTANORTextBox"
    ''' exactly. Controls inside containers, and the money text boxes, keep their text.
    ''' </summary>
    Private Sub ClearScreen()
        Try
            Dim ctl As Control
            Dim [cType] As String
            For Each ctl In Me.Controls
                [cType] = TypeName(ctl)

                ' TypeName gives the run-time class name, so a class derived from the text box
                ' does not match this case.
                Select Case [cType]
                    Case "TELTANORTextBox"
                        ctl.Text = ""
                End Select
            Next
            ctl = Nothing

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
