' Validates account-distribution grid cells as the user leaves them, opens account lookup, and
' runs the add, change, inspect, save, delete, clear, print and output commands for a position
' master-file form. grdMain_CellValidated checks the percent, account, start and end columns and
' writes derived values back into the grid. When a column passes or has no checks, it recalculates
' totals through ShowAcctTotals. When a check fails it sets _booDisplayedGridError, and while that
' flag stays set, later validation passes return early. The mode handlers set Mode and then call
' EnableDisableFields so the controls follow the new mode, and both save handlers share
' _SaveStarted to block a second save while one is running.
Imports TELTANORSystem.TELTANOREnumerations
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports UserSecurityManager

Partial Public Class frmDAPMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile


    'UserSecurityManager USERSEC Classes


    Private Sub grdMain_CellValidated(sender As Object, e As DataGridViewCellEventArgs) Handles grdMain.CellValidated
        ' Static keeps this flag between calls so that a nested run of the handler, for instance
        ' one raised by the grid updates below, is refused while an outer run is still working.
        Static s_CurrentlyIn As Boolean

        ' Taken from the account editing control when it is in pseudo mode. Otherwise it stays
        ' False, and format validation treats the text as an ordinary account.
        Dim Pseudo As Boolean

        ' No validation happens while the form is being set up or is only being viewed.
        If _MySetup Then GoTo ExitSub
        If Mode = DATA_FORM_MODE.VIEW Then GoTo ExitSub

        ' Skipped while Tab is held and while an earlier grid error is still flagged, so one bad
        ' cell does not produce a run of messages.
        If _TabKeyIsDown Then GoTo ExitSub
        If _booDisplayedGridError Then GoTo ExitSub

        ' Uses Exit Sub rather than GoTo ExitSub so that the nested call leaves the flag for the
        ' outer run to clear.
        If s_CurrentlyIn Then Exit Sub

        s_CurrentlyIn = True

        DisplayMessage("")                      'Clear out last line in the status bar since we have started editing ina cell

        ' Commits the pending edit so that the cell Value read below holds what the user typed.
        grdMain.EndEdit()
        Try
            ' The percent is parsed, limited to 0 through 100, and written back with two decimals.
            ' The derived CFTE cell is then set to percent times the FTE box over 100. For
            ' example, 50 with an FTE of 2 gives 1, shown with four decimals.
            If e.ColumnIndex = CPercent Then
                Dim strPercent As String = grdMain.Rows(e.RowIndex).Cells(CPercent).Value
                If Not IsNothing(strPercent) Then
                    If Not strPercent.Trim = "" Then

                        Try
                            ' CDbl throws on non-numeric text, and that lands in the outer Catch
                            ' below, which shows the numeric-percent message.
                            Dim dblNumber As Double = CDbl(strPercent)               'Load the string number into a double

                            Dim FTE As Double = 0.0

                            ' A blank or non-numeric FTE box is ignored and leaves FTE at 0, so
                            ' the derived cell becomes zero instead of rejecting the percent.
                            Try
                                FTE = CDbl(txtFTE.Text)             'convert FTE.Text to a double
                            Catch ex As Exception

                            End Try

                            Dim AnnualSalary As Double = (dblNumber * FTE) / 100

                            ' Both limits are inclusive: exactly 100 and exactly 0 are accepted.
                            If dblNumber > 100 Then
                                MessageBox.Show("The Percent cannot be greater than 100 percent.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                ' On an out-of-range percent the derived CFTE cell is reset to 0,
                                ' and the handler exits without recalculating totals.
                                grdMain.SetCellValue(CFTE, e.RowIndex, "0")         ' Index the appropriate cellValue
                                _booDisplayedGridError = True
                                GoTo ExitSub
                            End If

                            If dblNumber < 0 Then
                                MessageBox.Show("The Percent cannot be less than zero.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                grdMain.SetCellValue(CFTE, e.RowIndex, "0")         ' Index the appropriate cellValue
                                _booDisplayedGridError = True
                                GoTo ExitSub
                            End If

                            With internalMoneyControl
                                .DisplayZeroWhenEmpty = False
                                .DisplayDollarSign = False
                                .DisplayCommas = False
                                .MoneyPrecision = 2
                                .AllowNegativeNumbers = False
                                .ClipText = dblNumber.ToString
                            End With

                            grdMain.SetCellValue(CPercent, e.RowIndex, internalMoneyControl.Text)
                            ' Every option is set again with four decimals, because the same
                            ' control formatted the percent with two just before.
                            With internalMoneyControl
                                .DisplayZeroWhenEmpty = False
                                .DisplayDollarSign = False
                                .DisplayCommas = False
                                .MoneyPrecision = 4
                                .AllowNegativeNumbers = False
                                .ClipText = AnnualSalary.ToString
                            End With
                            grdMain.SetCellValue(CFTE, e.RowIndex, internalMoneyControl.Text)


                        Catch ex As Exception
                            MessageBox.Show("You must enter a numeric percent.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            grdMain.SetCellValue(CFTE, e.RowIndex, "0")
                            _booDisplayedGridError = True
                            GoTo ExitSub

                        End Try


                    Else
                        ' An empty percent clears the derived cell so it does not keep a value
                        ' from an earlier percent.
                        grdMain.SetCellValue(CFTE, e.RowIndex, "")

                    End If
                Else
                    ' A cell with no value at all is treated the same as an empty one.
                    grdMain.SetCellValue(CFTE, e.RowIndex, "")

                End If
                ' Skips the remaining column checks and goes straight to the totals.
                GoTo Exit_and_Calc
            End If
        Catch ex As Exception
            'do nothing

        End Try


        Try
            ' Account column: the format is checked first, then a pseudo code is resolved to a
            ' real account, and then the object check runs if security enables it.
            If e.ColumnIndex = CAccount Then

                Dim GridAccount As String = grdMain.Rows(e.RowIndex).Cells(CAccount).Value

                ' TryCast gives Nothing when the cell is not being edited through the account
                ' editing control, and pseudo mode then stays off.
                Dim ACEC As TELTANORAccountClassEditingControl = TryCast(grdMain.EditingControl, TELTANORAccountClassEditingControl)
                If Not ACEC Is Nothing Then
                    Pseudo = ACEC.PseudoMode
                End If

                ' In VB a string compared with Nothing is compared with the empty string, so both
                ' a null cell and an empty cell skip validation and go to the totals.
                If GridAccount <> Nothing Then
                    If GridAccount.ToString <> "" Then

                        ' The text is passed through internalAcctControl and its ClipText is
                        ' tested. When ClipText is empty, the account counts as blank and only the
                        ' totals are recalculated.
                        internalAcctControl.Text = GridAccount

                        If internalAcctControl.ClipText = "" Then
                            GoTo Exit_and_Calc
                        End If

                        ' Results come back through ValidateAccount.ValidAccount and ErrorMessage,
                        ' not a return value, so they are read straight after each call.
                        ValidateAccount.ValidateAccountFormat(CurrentDistrict, _CurrentYear2Digits, GridAccount, Pseudo)
                        If Not ValidateAccount.ValidAccount Then
                            MessageBox.Show(ValidateAccount.ErrorMessage, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            _booDisplayedGridError = True
                            ' A pseudo code that fails the format check switches the editing
                            ' control out of pseudo mode and reports the new mode to
                            ' AcctPseudoModeChanged. Errors there are ignored so the error path
                            ' still reaches ExitSub.
                            If Pseudo Then
                                Try
                                    If ACEC Is Nothing = False Then
                                        ACEC.ToggleAccountMode()
                                        AcctPseudoModeChanged(ACEC, ACEC.PseudoMode)
                                    End If
                                Catch ex As Exception
                                    'do Nothing
                                End Try
                            End If
                            GoTo ExitSub
                        Else
                            'account valid in account format
                            'Check if a pseudo code is entered and valid
                            If Pseudo Then
                                Try

                                    ' Resolution goes through the GL socket proxy for the current
                                    ' district and two-digit year.
                                    Dim newvalue As String = GetResolvedAcctClassFromPseudoCode(EntryPoint._GLSocketProxy, _
                                                                                                CurrentDistrict, _
                                                                                                CurrentYear2Digits, _
                                                                                                GridAccount)
                                    ' The resolved account replaces the pseudo code, so the object
                                    ' check below validates the real account. If resolving throws,
                                    ' the user is told and the cell is not accepted.
                                    GridAccount = newvalue
                                    ' ToggleAccountMode takes the control out of pseudo mode, and
                                    ' the control then shows the resolved account as formatted by
                                    ' FormatAcct.
                                    If ACEC Is Nothing = False Then
                                        ACEC.ToggleAccountMode()
                                    End If
                                    ACEC.FormattedText = ACEC.FormatAcct(newvalue)

                                Catch ex As Exception
                                    MessageBox.Show("The pseudo code could not be resolved to an account.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    _booDisplayedGridError = True
                                    GoTo ExitSub
                                End Try

                            End If
                            ' The object check runs only when _USERSEC_PP0020.ValidateObject is
                            ' set, and its UsePOCVUsersec setting is passed through to the
                            ' validator.
                            If _USERSEC_PP0020.ValidateObject Then
                                ValidateAccount.ValidateAccountObject(CurrentDistrict, _CurrentYear2Digits, GridAccount, _USERSEC_PP0020.UsePOCVUsersec)
                                If Not ValidateAccount.ValidAccount Then
                                    MessageBox.Show(ValidateAccount.ErrorMessage, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    _booDisplayedGridError = True
                                    GoTo ExitSub
                                End If
                            End If
                        End If

                    End If
                End If
                ' A valid or blank account skips the date checks and goes to the totals.
                GoTo Exit_and_Calc
            End If

        Catch ex As Exception
            'do nothing
        End Try


        Try
            ' Start column: the cell is reformatted, then checked against the fiscal year and
            ' against the end date on the same row.
            If e.ColumnIndex = CStart Then

                Try


                    ' The cell is rewritten in TELTANOR date format before it is read back and
                    ' checked.
                    grdMain.Rows(e.RowIndex).Cells(CStart).Value = FormatTELTANORDate(grdMain.Rows(e.RowIndex).Cells(CStart).Value)
                    Dim strDate As String = grdMain.Rows(e.RowIndex).Cells(CStart).Value

                    If IsDate(strDate) AndAlso Not (isZeroDate(strDate)) Then
                        ' The end date is formatted here only to compare it and is not written
                        ' back. An invalid or zero end date becomes blank, which skips the order
                        ' check.
                        Dim strEndDate As String = FormatTELTANORDate(grdMain.Rows(e.RowIndex).Cells(CEnd).Value)
                        If Not IsDate(strEndDate) OrElse isZeroDate(strEndDate) Then strEndDate = ""
                        If Not strDate.Trim = "" Then
                            Dim dtStart As Date
                            Dim dtEnd As Date

                            Try
                                ' TryParse does not throw; on failure it leaves dtStart at
                                ' DateTime.MinValue.
                                DateTime.TryParse(strDate, dtStart)

                                ' A start date before the fiscal year is replaced by
                                ' GlobalSoftwareDateFrom for the checks that follow. The cell
                                ' keeps the date that was typed.
                                If IsDate(dtStart) AndAlso Not isZeroDate(dtStart) AndAlso IsDateBeforeFiscalYear(CurrentYear2Digits, dtStart) Then
                                    dtStart = GlobalSoftwareDateFrom
                                End If


                            Catch ex As Exception

                            End Try

                            If Not IsDateInFiscalYear(_CurrentYear2Digits, dtStart) Then
                                DisplayMessage("Account Line " & (e.RowIndex + 1).ToString & ": The start date is not within fiscal year " & _CurrentYear2Digits & ".")
                                _booDisplayedGridError = True
                                GoTo ExitSub

                            End If


                            If Not strEndDate.Trim = "" Then

                                Try
                                    DateTime.TryParse(strEndDate, dtEnd)
                                Catch ex As Exception

                                End Try

                                ' A zero start skips this check. Equal dates pass, because only a
                                ' start strictly later than the end fails.
                                If Not isZeroDate(dtStart) AndAlso dtStart > dtEnd Then
                                    DisplayMessage("Account Line " & (e.RowIndex + 1).ToString & ": The start date cannot be greater than the end date.")
                                    _booDisplayedGridError = True
                                    GoTo ExitSub

                                End If

                            End If
                        End If
                    End If
                Catch ex As Exception
                    'do nothing
                End Try
                ' Whether the start date passes or fails a check that has no message, the totals
                ' are recalculated.
                GoTo Exit_and_Calc
            End If

        Catch ex As Exception
        End Try


        Try
            ' End column: the cell is reformatted, checked against the start of the fiscal year,
            ' and compared with the start date on the same row.
            If e.ColumnIndex = CEnd Then
                Try
                    grdMain.Rows(e.RowIndex).Cells(CEnd).Value = FormatTELTANORDate(grdMain.Rows(e.RowIndex).Cells(CEnd).Value)
                    Dim strDate As String = grdMain.Rows(e.RowIndex).Cells(CEnd).Value

                    If IsDate(strDate) AndAlso Not (isZeroDate(strDate)) Then

                        Dim strStartDate As String = FormatTELTANORDate(grdMain.Rows(e.RowIndex).Cells(CStart).Value)

                        If Not IsDate(strStartDate) OrElse isZeroDate(strStartDate) Then strStartDate = ""
                        If Not strDate.Trim = "" Then
                            Dim dtStart As Date
                            Dim dtEnd As Date

                            Try
                                ' In this branch dtStart receives the parsed end date, and dtEnd
                                ' below receives the start date.
                                DateTime.TryParse(strDate, dtStart)
                            Catch ex As Exception

                            End Try

                            ' An end date earlier than the fiscal year is rejected with the
                            ' fiscal-year message.
                            If IsDateBeforeFiscalYear(_CurrentYear2Digits, dtStart) Then
                                DisplayMessage("Account Line " & (e.RowIndex + 1).ToString & ": The end date is not within fiscal year " & _CurrentYear2Digits & ".")
                                _booDisplayedGridError = True
                                GoTo ExitSub

                            End If

                            If Not strStartDate.Trim = "" Then

                                Try
                                    DateTime.TryParse(strStartDate, dtEnd)

                                    ' As in the start branch, a start date before the fiscal year
                                    ' is replaced by GlobalSoftwareDateFrom before the comparison.
                                    If IsDate(dtEnd) AndAlso Not isZeroDate(dtEnd) AndAlso IsDateBeforeFiscalYear(CurrentYear2Digits, dtEnd) Then
                                        dtEnd = GlobalSoftwareDateFrom
                                    End If


                                Catch ex As Exception

                                End Try

                                ' Fails when the start date, held in dtEnd, is later than the end
                                ' date, held in dtStart. Equal dates pass.
                                If Not isZeroDate(dtEnd) AndAlso Not isZeroDate(dtEnd) AndAlso dtEnd > dtStart Then
                                    DisplayMessage("Account Line " & (e.RowIndex + 1).ToString & ": The end date cannot be less than the start date.")
                                    _booDisplayedGridError = True
                                    GoTo ExitSub
                                End If
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
        End Try

' Reached when a column passes, when it has no checks, and when the end-date branch finishes
' without an error.
Exit_and_Calc:
        ShowAcctTotals()

ExitSub:
        ' Clears the re-entry flag on every path that goes through the labels. Only the
        ' nested-call exit above skips it.
        s_CurrentlyIn = False


    End Sub


    ''' <summary>
    ''' Enter or Space in column 3 opens the account lookup. The key is marked handled and
    ''' suppressed so the grid does not also act on it, for example by moving to the next row.
    ''' </summary>
    Private Sub grdMain_KeyDown(sender As Object, e As KeyEventArgs) Handles grdMain.KeyDown
        If Mode = DATA_FORM_MODE.VIEW Then Exit Sub

        If e.KeyValue = Keys.Enter OrElse e.KeyValue = Keys.Space Then

            ' Column 3 is tested by number here, while the mouse handler tests CAccountLookup.
            If grdMain.ColIndex = 3 Then
                Try
                    e.Handled = True
                    e.SuppressKeyPress = True
                    LaunchAccountLookup()
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The lookup opens only when the click hit the CAccountLookup column and the current column
    ''' index is 3. If HitTest throws, Exit Try leaves the block and the column-3 test still
    ''' decides.
    ''' </summary>
    Private Sub grdMain_MouseClick(sender As Object, e As MouseEventArgs) Handles grdMain.MouseClick
        If Mode = DATA_FORM_MODE.VIEW Then Exit Sub
        Try
            If grdMain.HitTest(e.X, e.Y).ColumnIndex <> CAccountLookup Then Exit Sub
        Catch ex As Exception
            Exit Try
        End Try

        If grdMain.ColIndex = 3 Then
            Try
                LaunchAccountLookup()
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' The form closes only when Save reports that the record was updated; otherwise it stays open
    ''' in its current mode. Exceptions are swallowed, and Finally always restores the flag and the
    ''' cursor.
    ''' </summary>
    Private Sub tsbSaveandReturn_Click(sender As Object, e As EventArgs) Handles tsbSaveandReturn.Click, mnuSaveAndReturn.Click
        Try

            ' Exit Sub inside the Try still runs Finally, so this early exit also resets
            ' _SaveStarted and the cursor.
            If _SaveStarted Then Exit Sub
            Cursor = Cursors.WaitCursor
            _SaveStarted = True
            Save()
            If _booRecordUpdated Then
                Mode = DATA_FORM_MODE.VIEW
                Close()
            End If


        Catch

        Finally
            _SaveStarted = False
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Saves and keeps the form open, reloads the data, and returns to VIEW with a status line that
    ''' lists the save messages.
    ''' </summary>
    Private Sub tsbSaveandStay_Click(sender As Object, e As EventArgs) Handles tsbSaveandStay.Click, mnuSaveAndStay.Click
        Try

            If _SaveStarted Then Exit Sub
            Cursor = Cursors.WaitCursor
            _SaveStarted = True

            Save()

            If _booRecordUpdated Then

                If Mode = DATA_FORM_MODE.eAdd Then
                    ' After an add, the new position is taken from column 1 of the current row in
                    ' the main master-file grid (Save moved it there), before reloading the
                    ' position list moves that grid to the entry the list showed. " : " is
                    ' appended and that string is used to select it in the position list.
                    Dim newPosition As String = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim & " : "
                    ' Siblings and position data are reloaded first so the new position is already
                    ' in the list when it is selected by its text.
                    GetMySiblings()
                    LoadPositionData()
                    SelectItemByString(cboSelectPosition, newPosition, True, True, 0)
                    Mode = DATA_FORM_MODE.VIEW
                    EnableDisableFields()

                    Dim tmpMsg As String = ""
                    ' Save messages are joined into one status line, leaving out empty ones and
                    ' routine ones containing Update OK or Put OK. For example, messages Update OK
                    ' and Check rate give Add Successful. Check rate.
                    For lngCtr As Integer = 0 To _SaveMsg.Length - 1
                        If _SaveMsg(lngCtr).Length > 0 AndAlso Not _SaveMsg(lngCtr).Contains("Update OK") AndAlso Not _SaveMsg(lngCtr).Contains("Put OK") Then
                            tmpMsg &= _SaveMsg(lngCtr) & ".  "
                        End If
                    Next lngCtr


                    DisplayMessage("Add Successful.  " & tmpMsg)
                Else
                    LoadPositionData()
                    Mode = DATA_FORM_MODE.VIEW
                    EnableDisableFields()

                    ' After an update, an employee search that returned one table with rows is run
                    ' again by clicking tsmSearchForEmployees.
                    If Not _dsEmployeeList Is Nothing AndAlso _dsEmployeeList.Tables.Count = 1 AndAlso _dsEmployeeList.Tables(0).Rows.Count > 0 Then
                        tsmSearchForEmployees.PerformClick()
                    End If

                    Dim tmpMsg As String = ""
                    ' Builds the same filtered message list as the add branch.
                    For lngCtr As Integer = 0 To _SaveMsg.Length - 1
                        If _SaveMsg(lngCtr).Length > 0 AndAlso Not _SaveMsg(lngCtr).Contains("Update OK") AndAlso Not _SaveMsg(lngCtr).Contains("Put OK") Then
                            tmpMsg &= _SaveMsg(lngCtr) & ".  "
                        End If
                    Next lngCtr
                    DisplayMessage("Update Successful.  " & tmpMsg)

                End If
            End If

        Catch

        Finally
            _SaveStarted = False
            Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' The toolbar and menu delete commands both call DeleteRecord with no further checks.
    ''' </summary>
    Private Sub tsbDelete_Click(sender As Object, e As EventArgs) Handles tsbDelete.Click
        DeleteRecord()
    End Sub

    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        DeleteRecord()
    End Sub

    ''' <summary>
    ''' The menu version of the add without preload. Its body matches the toolbar handler below.
    ''' </summary>
    Private Sub mnuAddNoPreload_Click(sender As Object, e As EventArgs) Handles mnuAddNoPreload.Click

        Mode = DATA_FORM_MODE.eAdd
        ModeAddNoPreload = True
        'Set Add mode for the form.

        'Clear out the parameter field with the var _modeAddNoPreload is True.
        'This must immediately follow the Add as the variables are in various states 
        '   depending on when this subroutine is called as the user interacts with
        '   the system.

        Try
            ' Errors from setting the selection, such as an empty list, are ignored.
            cboSelectPosition.SelectedIndex = 0        'Erase any position for this crewmember
        Catch

        End Try


        ClearScreen()                         'Erase anything in the header fields and set the affiliate fields.

        Try
            ' The first entry is selected again after ClearScreen, so the list ends on it whatever
            ' ClearScreen left.
            cboSelectPosition.SelectedIndex = 0        'Erase any position for this crewmember
        Catch

        End Try

        SetupAdd()                          'Set up the Add Mode specific fields only
        EnableDisableFields()               'Set up the visibility of the controls for the
        '  different Mode. 

    End Sub

    ''' <summary>
    ''' The toolbar version of the add without preload: it clears the screen and the selection
    ''' before SetupAdd.
    ''' </summary>
    Private Sub tsbAddNoPreload_Click(sender As Object, e As EventArgs) Handles tsbAddNoPreload.Click

        Mode = DATA_FORM_MODE.eAdd
        ModeAddNoPreload = True
        'Set Add mode for the form.

        'Clear out the parameter field with the var _modeAddNoPreload is True.
        'This must immediately follow the Add as the variables are in various states 
        '   depending on when this subroutine is called as the user interacts with
        '   the system.
        Try
            cboSelectPosition.SelectedIndex = 0        'Erase any position for this crewmember
        Catch

        End Try


        ClearScreen()                         'Erase anything in the header fields and set the affiliate fields.

        Try
            cboSelectPosition.SelectedIndex = 0        'Erase any position for this crewmember
        Catch

        End Try

        SetupAdd()                          'Set up the Add Mode specific fields only
        EnableDisableFields()               'Set up the visibility of the controls for the
        '  different Mode. 

    End Sub

    ''' <summary>
    ''' ClearScreen is not called here and ModeAddNoPreload is False, so the fields are left as
    ''' loaded when SetupAdd runs.
    ''' </summary>
    Private Sub tsbAdd_Click(sender As Object, e As EventArgs) Handles tsbAdd.Click, mnuAdd.Click
        Mode = DATA_FORM_MODE.eAdd
        ModeAddNoPreload = False
        SetupAdd()                          'Set up the Add Mode specific fields only
        EnableDisableFields()               'Set up the visibility of the controls for the
        '  different Mode. 


    End Sub

    ''' <summary>
    ''' Only the mode changes here. Data is not reloaded, so the fields already shown become
    ''' editable.
    ''' </summary>
    Private Sub tsbChange_Click(sender As Object, e As EventArgs) Handles tsbChange.Click, mnuChange.Click
        Mode = DATA_FORM_MODE.eEdit
        EnableDisableFields()               'Set up the visibility of the controls for the
        '  different Mode. 

    End Sub

    ''' <summary>
    ''' With unsaved changes, Yes saves and continues only if the record was updated, No reloads the
    ''' position data to drop the edits, and Cancel leaves everything as it is. Without changes the
    ''' form switches straight to VIEW and reloads.
    ''' </summary>
    Private Sub tsbInspect_Click(sender As Object, e As EventArgs) Handles tsbInspect.Click, mnuInspect.Click
        If Dirty Then
            Dim Answer As DialogResult
            Answer = MessageBox.Show("You have unsaved changes for this position." & vbCrLf & _
                                     "Do you want to save them before changing to inspect?" & vbCrLf & vbCrLf & _
                                     "Choose:" & vbCrLf & _
                                     "'Yes' to save now," & vbCrLf & _
                                     "'No' to undo any changes and switch to Inspect," & vbCrLf & _
                                     "or 'Cancel' to stay in the current mode", _
                                     ApplicationFriendlyName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If Answer = Windows.Forms.DialogResult.Cancel Then Exit Sub
            If Answer = Windows.Forms.DialogResult.Yes Then
                Save()
                ' A failed save returns before EnableDisableFields, so the form stays in its
                ' current mode.
                If Not _booRecordUpdated Then Exit Sub
                Mode = DATA_FORM_MODE.VIEW
                LoadPositionData()
            End If
            If Answer = Windows.Forms.DialogResult.No Then
                Mode = DATA_FORM_MODE.VIEW
                LoadPositionData()
            End If
        Else
            Mode = DATA_FORM_MODE.VIEW
            LoadPositionData()
        End If
        EnableDisableFields()               'Set up the visibility of the controls for the
        '  different Mode.

    End Sub


    Private Sub mnuClearForm_Click(sender As Object, e As EventArgs) Handles mnuClearForm.Click
        ClearTab()
    End Sub

    Private Sub tsbClearForm_Click(sender As Object, e As EventArgs) Handles tsbClearForm.Click
        ClearTab()
    End Sub

    Private Sub mnuFile_Exit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        _FormClosing = True

        Close()
    End Sub

    ''' <summary>
    ''' Outputs whichever grid is on the selected tab, and does nothing on any other tab. The
    ''' toolbar version below always outputs grdMain.
    ''' </summary>
    Private Sub mnuGridOutput_Click(sender As Object, e As EventArgs) Handles mnuGridOutput.Click
        If TabAddresses.SelectedTab Is tabAccounts Then
            grdMain.OutputGrid()
        ElseIf TabAddresses.SelectedTab Is tabList Then
            grdList.OutputGrid()
        End If
    End Sub

    Private Sub tsbGridOutput_Click(sender As Object, e As EventArgs) Handles tsbGridOutput.Click
        grdMain.OutputGrid()
    End Sub

    Private Sub tsbPrintScreen_Click(sender As Object, e As EventArgs) Handles tsbPrintScreen.Click
        ' The toolbar and menu print commands make the same PrintForm call with both flags True.
        TELTANORFormPrinter.PrintForm(Me, True, True)
    End Sub

    Private Sub mnuPrintScreen_Click(sender As Object, e As EventArgs) Handles mnuPrintScreen.Click
        TELTANORFormPrinter.PrintForm(Me, True, True)
    End Sub

    ''' <summary>
    ''' Copies the Type and Level of the chosen credential into the text boxes and marks the form
    ''' dirty.
    ''' </summary>
    Private Sub cboCredentials1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCredentials1.SelectedIndexChanged
        Try
            If cboCredentials1.SelectedValue Is Nothing Then GoTo SkipSub
            ' Single quotes are doubled so that a value containing an apostrophe still forms a
            ' valid DataView filter.
            Dim LookupCriteria As String = "Value = '" & cboCredentials1.SelectedValue.ToString.Replace("'", "''") & "'"

            Dim View As DataView

            View = New DataView(_CredentialsDataSet, LookupCriteria, "Value", DataViewRowState.CurrentRows)

            If View.Count = 0 Then
                GoTo SkipSub
            End If

            ' If several rows match, the last row's Type and Level are the ones kept.
            For Each drv As DataRowView In View
                txtCredType1.Text = drv("Type").ToString
                txtCredLevel1.Text = drv("Level").ToString
            Next


        Catch ex As Exception
            'just exit sub
        End Try
SkipSub:

        ' Runs even when the lookup finds nothing or fails, but only after the form has loaded and
        ' while siblings are not being loaded, so loading data does not mark the form dirty.
        If _FormLoaded AndAlso Not _LoadingSiblings Then
            Dirty = True
            EnableDisableFields()
        End If

    End Sub

    ''' <summary>
    ''' Works the same way as the first credential handler, using _Credentials2DataSet and the
    ''' second pair of fields.
    ''' </summary>
    Private Sub cboCredentials2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCredentials2.SelectedIndexChanged
        Try
            If cboCredentials2.SelectedValue Is Nothing Then GoTo SkipSub
            Dim LookupCriteria As String = "Value = '" & cboCredentials2.SelectedValue.ToString.Replace("'", "''") & "'"

            Dim View As DataView

            View = New DataView(_Credentials2DataSet, LookupCriteria, "Value", DataViewRowState.CurrentRows)

            If View.Count = 0 Then
                GoTo SkipSub
            End If

            For Each drv As DataRowView In View
                txtCredType2.Text = drv("Type").ToString
                txtCredLevel2.Text = drv("Level").ToString
            Next


        Catch ex As Exception
            'just exit sub
        End Try
SkipSub:
        If _FormLoaded AndAlso Not _LoadingSiblings Then
            Dirty = True
            EnableDisableFields()
        End If

    End Sub

End Class
