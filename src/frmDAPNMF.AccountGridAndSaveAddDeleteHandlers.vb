' These handlers run the position master-file form. They cover the FTE recalculation check, the
' employee search and the date-change dirty flags. They also validate each account grid cell as it
' is left: a percent gives an FTE, an account is checked (pseudo codes are resolved) and line
' dates are checked against the fiscal year. The save, add and delete commands are handled here
' too. Several fields carry state between the handlers: Mode, Dirty, _SaveStarted,
' _booDisplayedGridError, and the record-updated flags that Save sets and the save handlers read
' afterwards.
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal

Partial Public Class frmDAPNMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

    ''' <summary>
    ''' Checks the FTE as-of date against the selected fiscal year and the position's start and end
    ''' dates, then calls ComputeFTECalculations. If any check fails, a message box is shown and the
    ''' method exits without computing.
    ''' </summary>
    Private Sub btnRecalcFTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnRecalcFTE.Click

        ' The wait cursor doubles as a busy flag, so a second click during a recalculation is
        ' ignored. The Finally block restores the default cursor on every path.
        If Me.Cursor = Cursors.WaitCursor Then Exit Sub

        Try

            Me.Cursor = Cursors.WaitCursor

            ' A blank or non-date value on screen leaves ZERO_DATE. That skips every check below
            ' and goes straight to the computation.
            Dim dteFTEAsOfDate As Date = TELTANORDateTimePicker2.ZERO_DATE
            If IsDate(dtpAsOfFTE.ValueOnScreen) Then dteFTEAsOfDate = CDate(dtpAsOfFTE.ValueOnScreen)

            If Not isZeroDate(dteFTEAsOfDate) Then

                ' Verify FTE As Of Date in Fiscal Year.
                If Not IsDateInFiscalYear(cboFY.SelectedValue.ToString, dteFTEAsOfDate) Then
                    MsgBox("The FTE As Of Date is not in the current Fiscal Year.", MsgBoxStyle.OkOnly, "")
                    Exit Sub
                End If

                ' Verify FTE As Of Date within the start/end date of the position record.
                Dim dtePosStartDate As Date = TELTANORDateTimePicker2.ZERO_DATE
                Dim dtePosEndDate As Date = TELTANORDateTimePicker2.ZERO_DATE
                ' For the current fiscal year the dates come from _PositionRecord; for any other
                ' year they come from _SupPositionRecord. If reading either record throws, both
                ' dates stay zero and neither bound is enforced.
                If cboFY.SelectedValue.ToString = CurrentYear2Digits Then
                    Try
                        With _PositionRecord
                            If Not isZeroDate(.StartDate) Then dtePosStartDate = .StartDate
                            If Not isZeroDate(.EndDate) Then dtePosEndDate = .EndDate
                        End With
                    Catch ex As Exception
                        'use Zero Date for start/end date.
                    End Try
                Else
                    Try
                        With _SupPositionRecord
                            If Not isZeroDate(.StartDate) Then dtePosStartDate = .StartDate
                            If Not isZeroDate(.EndDate) Then dtePosEndDate = .EndDate
                        End With
                    Catch ex As Exception
                        'use Zero Date for start/end date.
                    End Try
                End If

                ' A zero date disables that bound. For example, with a start of 07/01 and an as-of
                ' date of 06/15, the message shows the start date and FTE is not recomputed.
                If Not isZeroDate(dtePosStartDate) Then
                    If dteFTEAsOfDate < dtePosStartDate Then
                        MsgBox("The FTE As Of Date cannot be before the position Start Date (" & getMMDDYYYYDateFromDate(dtePosStartDate) & ").", MsgBoxStyle.OkOnly, "")
                        Exit Sub
                    End If
                End If

                If Not isZeroDate(dtePosEndDate) Then
                    If dteFTEAsOfDate > dtePosEndDate Then
                        MsgBox("The FTE As Of Date cannot be after the position End Date (" & getMMDDYYYYDateFromDate(dtePosEndDate) & ").", MsgBoxStyle.OkOnly, "")
                        Exit Sub
                    End If
                End If

            End If

            ' Reached when the as-of date is zero or has passed every check.
            ComputeFTECalculations()

        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Shared by the search button, the menu item and the toolbar button. When RefreshFTEInfo
    ''' returns False, a Nothing array is passed to LoadEmployeeList so the list is shown with no
    ''' employees.
    ''' </summary>
    Private Sub EmployeeSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnSearch.Click, tsmSearchForEmployees.Click, tsbSearchForEmployees.Click

        Try

            If RefreshFTEInfo() Then
                GetEmployeeList()
            Else
                'just load the list with no employees.
                Dim lstEmpList() As String = Nothing
                LoadEmployeeList(lstEmpList)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each date picker TextChanged handler sets Dirty, so any edit to that date counts as an
    ''' unsaved change.
    ''' </summary>
    Private Sub dtpBoardApprDateTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dirty = True
    End Sub

    Private Sub dtpBoardApprDateLostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dtpPosStartTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dirty = True
    End Sub

    Private Sub dtpPosStartLostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dtpPosEndTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dirty = True
    End Sub

    Private Sub dtpPosEndLostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dtpAppOpenTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dirty = True
    End Sub

    Private Sub dtpAppOpenLostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub dtpAppCloseTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dirty = True
    End Sub

    Private Sub dtpAppCloseLostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Any key press or mouse click on the form clears the status message line.
    ''' </summary>
    Private Sub frmDAPNMF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles Me.KeyPress

        DisplayMessage("")

    End Sub

    Private Sub frmDAPNMF_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles Me.MouseClick

        DisplayMessage("")

    End Sub

    ''' <summary>
    ''' Clears the grid error flag on entering a cell, so the next CellValidated runs its checks
    ''' again. In the account column it loads the cell text into internalAcctControl.
    ''' </summary>
    Private Sub grdMain_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles grdMain.CellEnter

        ' CellValidated returns early while this flag is set. Together the two handlers show one
        ' error message per cell visit instead of repeating it on every validation.
        _booDisplayedGridError = False

        If Mode = DATA_FORM_MODE.BREAK_MODE Then
            Exit Sub
        End If

        With grdMain
            If e.ColumnIndex = CAccount Then 'account
                Dim strAcct As String = ""
                If .GetCellValue(CAccount, e.RowIndex) IsNot Nothing Then strAcct = .GetCellValue(CAccount, e.RowIndex).ToString()
                internalAcctControl.Text = strAcct
                ' When the account text yields no ClipText, the cell is rewritten with the
                ' control's formatted form of that text.
                If internalAcctControl.ClipText = "" Then .SetCellValue(CAccount, e.RowIndex, internalAcctControl.FormatAcct(strAcct))
            End If
        End With

    End Sub

    ''' <summary>
    ''' Validates the cell just left, using the column index to pick one of four blocks. A
    ''' successful or skipped check jumps to ShowTotals so the totals are recomputed. An error jumps
    ''' to Cleanup, which bypasses the totals.
    ''' </summary>
    Private Sub grdMain_CellValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles grdMain.CellValidated

        ' Static, so the value lasts across calls. A call that arrives while a validation is still
        ' running returns at once and leaves the flag to the outer call.
        Static isReentrant As Boolean = False

        ' These early exits go to Cleanup rather than Exit Sub, but they happen before the flag is
        ' set, so Cleanup only clears an already false flag.
        If _MySetup = True Then
            GoTo Cleanup
        End If
        If Mode = DATA_FORM_MODE.BREAK_MODE Then
            GoTo Cleanup
        End If

        If _TabKeyIsDown = True Then
            GoTo Cleanup
        End If
        ' After an error message, validation stays off until CellEnter clears the flag.
        If _booDisplayedGridError Then
            GoTo Cleanup
        End If

        If isReentrant Then
            Exit Sub
        End If

        isReentrant = True

        DisplayMessage("")

        ' Commits the editor contents, so the Cell.Value reads below see what the user typed.
        grdMain.EndEdit()

        'FTE Column
        Try
            ' FTE is percent times the form FTE divided by 100. Example: a percent of 50 with
            ' txtFTE of 0.8 gives 0.4; the cells then show 50.00 and 0.4000. An empty or Nothing
            ' percent blanks the FTE cell.
            If e.ColumnIndex = CPercent Then
                Dim strFTEValue As String = grdMain.Rows(e.RowIndex).Cells(CPercent).Value
                If IsNothing(strFTEValue) Then
                    grdMain.SetCellValue(CFTE, e.RowIndex, "")
                Else
                    If strFTEValue.Trim = "" Then
                        grdMain.SetCellValue(CFTE, e.RowIndex, "")
                    Else
                        Try

                            Dim dblFTEPercent As Double = CDbl(strFTEValue)
                            Dim dblCalcFTE As Double = 0
                            Dim dblFTE As Double

                            ' A non-numeric txtFTE leaves the factor at 0, so the line FTE becomes
                            ' 0.
                            Try
                                dblCalcFTE = txtFTE.Text
                            Catch ex As Exception

                            End Try

                            dblFTE = (dblFTEPercent * dblCalcFTE) / 100


                            ' Valid percents run from 0 to 100 inclusive. An out-of-range value
                            ' sets the FTE to "0", keeps the percent as typed, and skips the
                            ' totals.
                            If dblFTEPercent > 100 Then
                                MessageBox.Show("The Percent cannot be greater than 100 percent.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                grdMain.SetCellValue(CFTE, e.RowIndex, "0")
                                _booDisplayedGridError = True
                                GoTo Cleanup
                            ElseIf dblFTEPercent < 0 Then
                                MessageBox.Show("The Percent cannot be less than zero.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                grdMain.SetCellValue(CFTE, e.RowIndex, "0")
                                _booDisplayedGridError = True
                                GoTo Cleanup
                            End If

                            ' The same internalMoneyControl formats both cells. Every property is
                            ' set each time because the second block changes the precision from 2
                            ' to 4.
                            With internalMoneyControl
                                .DisplayZeroWhenEmpty = False
                                .DisplayDollarSign = False
                                .DisplayCommas = False
                                .MoneyPrecision = 2
                                .AllowNegativeNumbers = False
                                .ClipText = dblFTEPercent.ToString
                            End With
                            grdMain.SetCellValue(CPercent, e.RowIndex, internalMoneyControl.Text)

                            With internalMoneyControl
                                .DisplayZeroWhenEmpty = False
                                .DisplayDollarSign = False
                                .DisplayCommas = False
                                .MoneyPrecision = 4
                                .AllowNegativeNumbers = False
                                .ClipText = dblFTE.ToString
                            End With
                            grdMain.SetCellValue(CFTE, e.RowIndex, internalMoneyControl.Text)
                        Catch ex As Exception
                            ' Reached when CDbl cannot convert the percent text, for example
                            ' letters.
                            MessageBox.Show("You must enter a numeric percent.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            grdMain.SetCellValue(CFTE, e.RowIndex, "0")
                            _booDisplayedGridError = True
                            GoTo Cleanup
                        End Try
                    End If
                End If
                ' After the percent is handled, the totals are refreshed and the other column
                ' blocks are skipped.
                GoTo ShowTotals
            End If
        Catch ex As Exception

        End Try

        'Account Column
        Try
            ' An empty account, or one with no ClipText, is not validated but still refreshes the
            ' totals. Pseudo mode is read from the active editing control. If that control is not
            ' a TELTANORAccountClassEditingControl, pseudo mode is False.
            If e.ColumnIndex = CAccount Then
                Dim strAcct As String = grdMain.Rows(e.RowIndex).Cells(CAccount).Value
                Dim acctPseudoMode As Boolean
                Dim accountEditingControl As TELTANORAccountClassEditingControl
                accountEditingControl = _
                    TryCast(grdMain.EditingControl, TELTANORAccountClassEditingControl)
                If accountEditingControl IsNot Nothing Then
                    acctPseudoMode = accountEditingControl.PseudoMode
                End If

                If strAcct = Nothing OrElse strAcct.ToString = "" Then GoTo ShowTotals

                internalAcctControl.Text = strAcct
                If internalAcctControl.ClipText = "" Then GoTo ShowTotals
                ValidateAccount.Validate(CurrentDistrict, CurrentYear2Digits, strAcct, acctPseudoMode)
                ' When an account is rejected in pseudo mode, the editor is switched back and
                ' AcctPseudoModeChanged is told the new mode, so the two stay in step.
                If Not ValidateAccount.ValidAccount Then
                    MessageBox.Show(ValidateAccount.ErrorMessage, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    _booDisplayedGridError = True
                    If acctPseudoMode = True Then
                        Try
                            If accountEditingControl IsNot Nothing Then
                                accountEditingControl.ToggleAccountMode()
                                AcctPseudoModeChanged(accountEditingControl, accountEditingControl.PseudoMode)
                            End If
                        Catch ex As Exception

                        End Try
                    End If
                    GoTo Cleanup
                End If

                ' A valid pseudo code is resolved by a server call into a real account. strAcct is
                ' replaced so the object check below tests the resolved account. The editor leaves
                ' pseudo mode and shows the resolved account formatted.
                If acctPseudoMode = True Then
                    Try
                        Dim ResolvedAcct As String = _
                                    GlobalServerCalls.GetResolvedAcctClassFromPseudoCode(EntryPoint._GLSocketProxy, _
                                    CurrentDistrict, CurrentYear2Digits, _
                                    strAcct)
                        strAcct = ResolvedAcct
                        If accountEditingControl IsNot Nothing Then
                            accountEditingControl.ToggleAccountMode()
                        End If
                        accountEditingControl.FormattedText = accountEditingControl.FormatAcct(ResolvedAcct)
                    Catch ex As Exception
                        ' Any failure in the resolution call, the mode toggle or the formatting
                        ' leads here and suppresses further validation for the cell.
                        MessageBox.Show("The pseudo code could not be resolved to an account.", ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        _booDisplayedGridError = True
                        GoTo Cleanup
                    End Try
                End If

                ' The extra object-level account check runs only when
                ' _USERSEC_PP0022.ValidateObject is True. Its UsePOCVUsersec setting is passed
                ' straight through.
                If _USERSEC_PP0022.ValidateObject = True Then
                    ValidateAccount.ValidateAccountObject(CurrentDistrict, CurrentYear2Digits, strAcct, _USERSEC_PP0022.UsePOCVUsersec)
                    If Not ValidateAccount.ValidAccount Then
                        MessageBox.Show(ValidateAccount.ErrorMessage, ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        _booDisplayedGridError = True
                        GoTo Cleanup
                    End If
                End If
                GoTo ShowTotals
            End If
        Catch ex As Exception

        End Try

        'Start Date Column
        Try
            ' Normalizes the start date text in the cell. An invalid or zero start date is not
            ' checked. Otherwise the start date must fall inside fiscal year CurrentYear2Digits
            ' and must not be after a valid end date on the same line.
            If e.ColumnIndex = CStart Then
                Try
                    ' Format the start date 1/1/2013
                    grdMain.Rows(e.RowIndex).Cells(CStart).Value = FormatTELTANORDate(grdMain.Rows(e.RowIndex).Cells(CStart).Value)

                    Dim strDateBegin As String = grdMain.Rows(e.RowIndex).Cells(CStart).Value
                    If IsDate(strDateBegin) = False OrElse isZeroDate(strDateBegin) = True Then
                        GoTo ShowTotals
                    End If

                    Dim strDateEnd As String = FormatTELTANORDate(grdMain.Rows(e.RowIndex).Cells(CEnd).Value)
                    If IsDate(strDateEnd) = False OrElse isZeroDate(strDateEnd) = True Then
                        strDateEnd = ""
                    End If

                    If strDateBegin.Trim <> "" Then
                        Dim dteDateBegin As Date
                        Try
                            ' IsDate was already checked above, so TryParse is expected to succeed
                            ' here. If it fails, the date keeps its default value.
                            Date.TryParse(strDateBegin, dteDateBegin)
                        Catch ex As Exception
                        End Try

                        If IsDateInFiscalYear(CurrentYear2Digits, dteDateBegin) = False Then
                            Me.DisplayMessage("Account Line " & CStr(e.RowIndex + 1) & ": The start date is not within fiscal year " & CurrentYear2Digits & ".")
                            _booDisplayedGridError = True
                            GoTo Cleanup
                        End If

                        If strDateEnd.Trim <> "" Then
                            Dim dteDateEnd As Date
                            Try
                                Date.TryParse(strDateEnd, dteDateEnd)
                            Catch ex As Exception
                            End Try

                            ' Example: a start of 09/01 with an end of 08/15 on the same line is
                            ' rejected. An invalid end date was turned into an empty string
                            ' earlier, which skips this comparison.
                            If isZeroDate(dteDateBegin) = False AndAlso dteDateBegin > dteDateEnd Then
                                Me.DisplayMessage("Account Line " & e.RowIndex + 1 & ": The start date cannot be greater than the end date.")
                                _booDisplayedGridError = True
                                GoTo Cleanup
                            End If
                        End If
                    End If

                Catch ex As Exception

                End Try ' in case date isn't a date.
                GoTo ShowTotals
            End If
        Catch ex As Exception

        End Try

        'End date Column
        Try
            ' The end date check is looser than the start date check: it only rejects an end date
            ' that falls before the fiscal year, so a date after the year passes. It then rejects
            ' a valid start date that is later than the end date.
            If e.ColumnIndex = CEnd Then
                Try
                    ' Format the end date 1/1/2013
                    grdMain.Rows(e.RowIndex).Cells(CEnd).Value = FormatTELTANORDate(grdMain.Rows(e.RowIndex).Cells(CEnd).Value)

                    Dim strDateEnd As String = grdMain.Rows(e.RowIndex).Cells(CEnd).Value
                    If IsDate(strDateEnd) = False OrElse isZeroDate(strDateEnd) = True Then
                        GoTo ShowTotals
                    End If

                    Dim strDateBegin As String = FormatTELTANORDate(grdMain.Rows(e.RowIndex).Cells(CStart).Value)
                    If IsDate(strDateBegin) = False OrElse isZeroDate(strDateBegin) = True Then
                        strDateBegin = ""
                    End If

                    If strDateEnd.Trim <> "" Then
                        Dim dteDateEnd As Date
                        Try
                            Date.TryParse(strDateEnd, dteDateEnd)
                        Catch ex As Exception
                        End Try

                        If IsDateBeforeFiscalYear(CurrentYear2Digits, dteDateEnd) Then
                            Me.DisplayMessage("Account Line " & CStr(e.RowIndex + 1) & ": The end date is not within fiscal year " & CurrentYear2Digits & ".")
                            _booDisplayedGridError = True
                            GoTo Cleanup
                        End If

                        If strDateBegin.Trim <> "" Then
                            Dim dteDateBegin As Date
                            Try
                                Date.TryParse(strDateBegin, dteDateBegin)
                            Catch ex As Exception
                            End Try

                            If isZeroDate(dteDateBegin) = False AndAlso isZeroDate(dteDateBegin) = False AndAlso dteDateBegin > dteDateEnd Then
                                Me.DisplayMessage("Account Line " & e.RowIndex + 1 & ": The end date cannot be less than the start date.")
                                _booDisplayedGridError = True
                                GoTo Cleanup
                            End If
                        End If
                    End If

                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try

' Reached after a passed or skipped check in any column. It also covers a column that matched none
' of the blocks.
ShowTotals:
        ShowAcctTotals()

Cleanup:
        ' Cleared on every path except the reentrant exit, so the next CellValidated can run.
        isReentrant = False

    End Sub

    ''' <summary>
    ''' When the grid's ColIndex is 3, Enter or Space opens the account lookup. Handled and
    ''' SuppressKeyPress are set first so the grid does not also act on the key.
    ''' </summary>
    Private Sub grdMain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles grdMain.KeyDown

        If Mode = DATA_FORM_MODE.BREAK_MODE Then
            Exit Sub
        End If

        If e.KeyValue = Keys.Enter OrElse e.KeyValue = Keys.Space Then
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
    ''' A click opens the lookup only when it lands in the CAccountLookup column and ColIndex is 3.
    ''' If HitTest throws, the click is not ruled out and goes on to the ColIndex check.
    ''' </summary>
    Private Sub grdMain_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles grdMain.MouseClick

        If Mode = DATA_FORM_MODE.BREAK_MODE Then
            Exit Sub
        End If

        Try
            If grdMain.HitTest(e.X, e.Y).ColumnIndex <> CAccountLookup Then
                Exit Sub
            End If

        Catch ex As Exception
        End Try

        If grdMain.ColIndex = 3 Then
            Try
                LaunchAccountLookup()
            Catch ex As Exception
            End Try
        End If

    End Sub

#Region " Tabs - Save, Add, Delete, etc..........="

    ''' <summary>
    ''' Saves, then closes the form only when Save reports success. Saves are not retried here; a
    ''' failed save simply leaves the form open.
    ''' </summary>
    Private Sub mnuSaveAndReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsbSaveandReturn.Click, mnuSaveAndReturn.Click
        Try

            ' _SaveStarted stops a second save from starting while one is running, whether it
            ' comes from this handler or from Save and Stay.
            If _SaveStarted = True Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            _SaveStarted = True
            Save()

            ' When the functions tab is enabled and allocation records exist but were not updated,
            ' the form stays open even if the main record was saved.
            If _FunctionsTabIsEnabled Then
                If Not _booPosAllocationRecordUpdated AndAlso _PosAllocationRecords IsNot Nothing AndAlso _PosAllocationRecords.Length > 0 Then
                    Me.Cursor = Cursors.Default
                    _SaveStarted = False
                    Exit Sub
                End If
            End If

            If _booRecordUpdated = True Then
                ' Closing depends on the server data type. Under "MPE" the main record update is
                ' enough. Under "QDBI" the account record must also have been updated; any other
                ' type never closes here.
                If EntryPoint._MySocketProxy.ServerDataType = "MPE" Then
                    ' Dirty and Mode are reset before Close, so the closing form is not marked as
                    ' having unsaved edits.
                    Dirty = False
                    Mode = DATA_FORM_MODE.BREAK_MODE
                    Me.Close()
                ElseIf EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
                    If _booAccountRecordUpdated Then
                        Dirty = False
                        Mode = DATA_FORM_MODE.BREAK_MODE
                        Me.Close()
                    End If
                End If
            End If

        Catch ex As Exception

        Finally
            ' The guard and cursor are reset here on every path, including exceptions from Save.
            _SaveStarted = False
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Saves and keeps the form open. After an add it reloads the sibling positions and reselects
    ''' the new one. After an update it reloads only when _ReloadAfterUpdate is set.
    ''' </summary>
    Private Sub tsbSaveandStay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles tsbSaveandStay.Click, mnuSaveAndStay.Click
        Try

            If _SaveStarted = True Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            _SaveStarted = True
            Save()

            If _booRecordUpdated = True Then
                If _FunctionsTabIsEnabled Then
                    ' The same allocation rule as Save and Return applies: unsaved allocation
                    ' records stop the post-save reload and the success message.
                    If Not _booPosAllocationRecordUpdated AndAlso _PosAllocationRecords IsNot Nothing AndAlso _PosAllocationRecords.Length > 0 Then
                        Me.Cursor = Cursors.Default
                        _SaveStarted = False
                        Exit Sub
                    End If
                End If

                ' After an add, sibling positions are reloaded. The new position is reselected by
                ' the main grid's current-row column 1 value plus " : ", the prefix the combo
                ' items start with; it is read before the reload moves that grid.
                If Mode = DATA_FORM_MODE.ADD_MODE Then
                    Dim tmp As String
                    tmp = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim & " : "
                    GetMySiblings()
                    LoadPositionData()
                    SelectItemByString(Me.cboSelectPosition, tmp, True, True, 0)
                    Mode = DATA_FORM_MODE.BREAK_MODE
                    DisplayMessage("Add Successful")
                Else
                    ' MATCH THE DISPLAY DEFINITION
                    Dim tmp As String = cboSelectPosition.SelectedItem.ToString
                    ' Takes the display text after ":" and the space that follows it. Example: the
                    ' item "12 : Clerk" gives "Clerk". That is compared with txtName to decide
                    ' whether the sibling list must be rebuilt.
                    tmp = tmp.Substring(tmp.IndexOf(":"c) + 2)
                    Dim tmp1 As String
                    tmp1 = txtName.Text

                    'we are not reloading the supplementaries tab, so if they change the value reload everything
                    If _ReloadAfterUpdate = True Then
                        ' Mode is forced to BREAK_MODE before the reload and set again after the
                        ' reselection, so the handler ends in BREAK_MODE even if the loading code
                        ' changes Mode.
                        Mode = DATA_FORM_MODE.BREAK_MODE
                        If tmp <> tmp1 Then GetMySiblings() ' take care new positions added
                        LoadPositionData()
                        Dim tmp2 As String
                        ' The master grid's current row column 1 value plus " : " is the prefix
                        ' used to pick the position again after LoadPositionData repopulates the
                        ' selector.
                        tmp2 = EntryPoint._mainForm.qgrdMasterFileData.GetCellValue(1, EntryPoint._mainForm.qgrdMasterFileData.GetCurrentRow).ToString.Trim & " : "
                        SelectItemByString(Me.cboSelectPosition, tmp2, True, True, 0)
                        Mode = DATA_FORM_MODE.BREAK_MODE
                    End If
                    DisplayMessage("Update Successful")
                End If


            End If

        Catch ex As Exception

        Finally
            _SaveStarted = False
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The toolbar and menu delete commands both go through DeleteRecord.
    ''' </summary>
    Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsbDelete.Click

        DeleteRecord()

    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuDelete.Click

        DeleteRecord()

    End Sub

    ''' <summary>
    ''' Starts an add with an empty screen. The position selector is set to index 0 both before and
    ''' after ClearScreen, so it is at index 0 when SetupAdd runs. Errors such as an empty selector
    ''' list are ignored.
    ''' </summary>
    Private Sub mnuAddNoPreload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuAddNoPreload.Click

        Mode = DATA_FORM_MODE.ADD_MODE
        ModeAddNoPreload = True
        Try
            cboSelectPosition.SelectedIndex = 0     ' clear this one
        Catch ex As Exception

        End Try

        ClearScreen()
        Try
            cboSelectPosition.SelectedIndex = 0     ' clear this one
        Catch ex As Exception

        End Try

        SetupAdd()

    End Sub

    ''' <summary>
    ''' Toolbar copy of the menu no-preload add, with the same order of steps.
    ''' </summary>
    Private Sub tsbAddNoPreload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsbAddNoPreload.Click

        Mode = DATA_FORM_MODE.ADD_MODE
        ModeAddNoPreload = True
        Try
            cboSelectPosition.SelectedIndex = 0     ' clear this one
        Catch ex As Exception

        End Try

        ClearScreen()
        Try
            cboSelectPosition.SelectedIndex = 0     ' clear this one
        Catch ex As Exception

        End Try

        SetupAdd()

    End Sub

    ''' <summary>
    ''' Unlike the no-preload handlers, this add leaves the screen and the position selector as they
    ''' are before SetupAdd runs, with ModeAddNoPreload set to False.
    ''' </summary>
    Private Sub tsbAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles tsbAdd.Click, mnuAdd.Click

        Mode = DATA_FORM_MODE.ADD_MODE
        ModeAddNoPreload = False
        SetupAdd()
    End Sub

#End Region

End Class
