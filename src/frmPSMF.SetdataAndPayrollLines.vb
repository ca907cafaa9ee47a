' Loads a pay schedule record into the form's header controls and payroll grid, then lets the user
' edit, add, remove, reorder, import and roll forward the grid lines. Setdata takes the header
' from the first element of _PaySchedule and flattens every element's payroll slots into
' _PayScheduleGridDT, the table behind the grid. The change handlers all set _Dirty, which Setdata
' clears once loading is done. Import opens frmPSImport as a modal dialog, whose ReturnData event
' merges the chosen rows above or below the existing ones. Advance Dates moves each line's dates
' one year ahead and shifts weekend paid dates back to the Friday before.
Option Strict Off
Option Explicit On

#Region " Imports "
Imports TELTANORSystem
Imports TELTANORSystem.Reflection
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.BusinessObjects
#End Region

Partial Public Class frmPSMF
    Inherits System.Windows.Forms.Form
    Implements _IComplicatedMasterFile

#Region " Fields "

#End Region

#Region " IComplicatedMasterFile Properties"
    ''' <summary>
    ''' Header fields come only from _PaySchedule(0), while grid rows come from every element. Dirty
    ''' is cleared in Finally whether or not loading fails, after the control assignments have
    ''' already fired the change handlers below.
    ''' </summary>
    Public Sub Setdata(ByVal pvarData As Object) Implements _IComplicatedMasterFile.Setdata
        Try
            _FormLoading = True

            _DDLoading = True

            Dim iCnt1, iCnt2 As Integer

            Dim holdRow As DataRow

            With _PaySchedule(0)

                ' In add mode the schedule code is left empty and only the other fields are filled.
                If Mode <> TELTANOREnumerations.DATA_FORM_MODE.ADD_MODE Then
                    txtPaySchedule.Text = .MpsPaySched
                End If
                txtFY.Text = .MpsYrNo
                txtName.Text = .MpsPaySchedDesc
                ' With no STRS pay period, the combo keeps whatever it already shows.
                If Not .MpsSTRSPayPeriod Is Nothing Then
                    qcmbExpectedPayPeriod.SelectedValue = .MpsSTRSPayPeriod
                End If
                qcmbCycle.SelectedValue = .MpsPayCycle
                ' Only "Y" checks the box; any other value, including an empty one, leaves it
                ' unchecked.
                qchkCycle.Checked = IIf(.MpsUseCycleForTax = "Y", True, False)

                ' Only "R" selects Regular; every other class code, including an empty one,
                ' selects Supplemental.
                If .MpsClass = "R" Then
                    rbRegular.Checked = True
                    rbSupplemental.Checked = False
                Else
                    rbRegular.Checked = False
                    rbSupplemental.Checked = True
                End If

                qcmbDefPay.SelectedValue = .MpsVdNo1
                qcmbPayback.SelectedValue = .MpsVdNo2

                'Audit info.
                tslAudit.Text = CreateAuditInfo(.MpsAuditId, .MpsAuditDate, .MpsAuditTime)

                ' At most 5 elements of 13 payroll slots each, 65 rows, which is the same cap
                ' qcmdAddLine_Click enforces. Reading stops at the first element whose sequence is
                ' Nothing or "00".
                For iCnt1 = 0 To 4
                    With _PaySchedule(iCnt1)
                        If .MpsSeqNo Is Nothing OrElse .MpsSeqNo = "00" Then Exit For

                        For iCnt2 = 0 To 12
                            ' Slots are packed from the front, so the first empty payroll ends
                            ' that element's rows.
                            If .MpsPayroll(iCnt2) = "" Then Exit For

                            holdRow = _PayScheduleGridDT.NewRow

                            holdRow(_GRD_PAYROLL_NAME) = .MpsPayroll(iCnt2)
                            holdRow(_GRD_DEFERRED_NAME) = .MpsPayDefer(iCnt2)
                            holdRow(_GRD_START_NAME) = .MpsDateStart(iCnt2)
                            holdRow(_GRD_END_NAME) = .MpsDateEnd(iCnt2)
                            holdRow(_GRD_PAID_NAME) = .MpsDatePaid(iCnt2)
                            ' A zero amount shows as a blank cell rather than "0.00". A nonzero
                            ' one uses N2, so 7.5 becomes "7.50".
                            If .MpsPayHours(iCnt2) = 0.0 Then
                                holdRow(_GRD_HOURS_NAME) = ""
                            Else
                                holdRow(_GRD_HOURS_NAME) = .MpsPayHours(iCnt2).ToString("N2")
                            End If
                            If .MpsPayDays(iCnt2) = 0.0 Then
                                holdRow(_GRD_DAYS_NAME) = ""
                            Else
                                holdRow(_GRD_DAYS_NAME) = .MpsPayDays(iCnt2).ToString("N2")
                            End If
                            If .MpsPayWeeks(iCnt2) = 0.0 Then
                                holdRow(_GRD_WEEKS_NAME) = ""
                            Else
                                holdRow(_GRD_WEEKS_NAME) = .MpsPayWeeks(iCnt2).ToString("N2")
                            End If
                            holdRow(_GRD_LOCAL_USE_NAME) = .MpsUserField(iCnt2)

                            _PayScheduleGridDT.Rows.Add(holdRow)
                        Next iCnt2

                    End With
                Next iCnt1

            End With
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Finally
            Dirty = False
            _FormLoading = False
        End Try

    End Sub

#End Region

#Region " Methods & Functions "

    ''' <summary>
    ''' The handler unhooks itself from the server timeout notification so it runs once per
    ''' subscription. _IsProcessing is cleared even if the removal throws, because that exception is
    ''' swallowed.
    ''' </summary>
    Friend Shared Sub HandleTimeout(ByVal sender As Object)

        Try

            RemoveHandler EntryPoint._SCB.NotifyServerTimeout, AddressOf frmPSMF.HandleTimeout

        Catch ex As Exception

        End Try

        _IsProcessing = False

    End Sub

    ''' <summary>
    ''' Joins the texts of txtCode1 through txtCode5, each right-padded to 4 characters, and skips
    ''' any that are not in Me.Controls. For example, "AB" and "1234" give "AB  1234". PadRight
    ''' never shortens, so longer text is kept whole and shifts the later parts.
    ''' </summary>
    Private Function GetCurrentCode() As String

        Dim strCode As String
        Dim iCnt As Integer
        Dim ctl As GUI.Controls.TELTANORTextBox

        strCode = ""
        For iCnt = 1 To 5
            If Me.Controls.ContainsKey("txtCode" & iCnt.ToString) Then
                ctl = Me.Controls("txtCode" & iCnt.ToString)
                strCode = strCode & ctl.Text.PadRight(4, " "c)
            End If
        Next iCnt

        Return strCode

    End Function

#End Region

#Region " Event Handlers "

    ''' <summary>
    ''' Commits the pending edit, then for the hours, days and weeks columns writes the money
    ''' editor's formatted text into the cell. Any failure, such as a different editing control,
    ''' leaves the cell as it was.
    ''' </summary>
    Private Sub qgrdPayrolls_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles qgrdPayrolls.CellValidating

        Dim MoneyTextBoxEditingControl As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxEditingControl

        qgrdPayrolls.EndEdit()

        Select Case e.ColumnIndex

            Case _GRD_DAYS, _GRD_HOURS, _GRD_WEEKS
                Try

                    MoneyTextBoxEditingControl = CType(CType(sender, TELTANORSystem.GUI.Controls.TELTANORGridNET).EditingControl, TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxEditingControl)
                    qgrdPayrolls.SetCellValue(e.ColumnIndex, e.RowIndex, MoneyTextBoxEditingControl.FormattedValue)

                Catch ex As Exception

                End Try

        End Select

    End Sub

#End Region

    ''' <summary>
    ''' Any cell change, including one from swapping, importing or advancing dates, marks the record
    ''' changed.
    ''' </summary>
    Private Sub qgrdPayrolls_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles qgrdPayrolls.CellValueChanged
        _Dirty = True
    End Sub

    Private Sub qcmdAddLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qcmdAddLine.Click, mnuAddLine.Click
        Dim newrow As DataRow
        ' The 65-row cap equals the 5 × 13 payroll slots a schedule holds in Setdata.
        If qgrdPayrolls.RowCount >= 13 * 5 Then
            Exit Sub
        End If
        newrow = _PayScheduleGridDT.NewRow

        ' Every column starts as an empty string, matching the blanks Setdata writes for zero
        ' amounts.
        newrow(_GRD_PAYROLL_NAME) = ""
        newrow(_GRD_DEFERRED_NAME) = ""
        newrow(_GRD_START_NAME) = ""
        newrow(_GRD_END_NAME) = ""
        newrow(_GRD_PAID_NAME) = ""
        newrow(_GRD_HOURS_NAME) = ""
        newrow(_GRD_DAYS_NAME) = ""
        newrow(_GRD_WEEKS_NAME) = ""
        newrow(_GRD_LOCAL_USE_NAME) = ""

        _PayScheduleGridDT.Rows.Add(newrow)
        _Dirty = True
    End Sub

    Private Sub qcmdRemoveLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qcmdRemoveLine.Click, mnuDeleteLine.Click
        If qgrdPayrolls.CurrentRow Is Nothing Then
            Exit Sub
        End If

        ' Removes the row that has focus, not necessarily every selected row.
        Call qgrdPayrolls.RemoveRow(qgrdPayrolls.CurrentRow.Index)
        _Dirty = True

    End Sub

    ''' <summary>
    ''' Header text edits mark the record changed. During Setdata they fire too, and its Finally
    ''' clears Dirty afterwards.
    ''' </summary>
    Private Sub HeaderTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPaySchedule.TextChanged, txtFY.TextChanged, txtName.TextChanged
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Selection changes in any of the four schedule combos mark the record changed.
    ''' </summary>
    Private Sub ScheduleCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qcmbCycle.SelectedIndexChanged, qcmbDefPay.SelectedIndexChanged, qcmbExpectedPayPeriod.SelectedIndexChanged, qcmbPayback.SelectedIndexChanged
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Toggling the tax-cycle box marks the record changed.
    ''' </summary>
    Private Sub qchkCycle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qchkCycle.CheckedChanged
        _Dirty = True
    End Sub

    ''' <summary>
    ''' Limits input per column. The payroll cell takes at most two digits. Days and weeks take up
    ''' to 999.99, which is 6 characters. Hours take up to 9999.99, which is 7 characters. None of
    ''' these allow negatives, commas or a dollar sign.
    ''' </summary>
    Private Sub qgrdPayrolls_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles qgrdPayrolls.EditingControlShowing
        Dim TextBoxEditingControl As TELTANORSystem.GUI.Controls.TELTANORTextBoxEditingControl
        Dim MoneyTextBoxEditingControl As TELTANORSystem.GUI.Controls.TELTANORMoneyTextBoxEditingControl

        Select Case qgrdPayrolls.CurrentCell.ColumnIndex()
            Case _GRD_PAYROLL
                TextBoxEditingControl = TryCast(e.Control, GUI.Controls.TELTANORTextBoxEditingControl)
                TextBoxEditingControl.MaxLength = 2
                TextBoxEditingControl.ContentSpec = TELTANOREnumerations.TELTANORTextSpec.NumericOnly
                TextBoxEditingControl.AllowNegativeNumbers = False

            Case _GRD_DAYS, _GRD_WEEKS
                MoneyTextBoxEditingControl = TryCast(e.Control, GUI.Controls.TELTANORMoneyTextBoxEditingControl)
                MoneyTextBoxEditingControl.DisplayZeroWhenEmpty = False
                MoneyTextBoxEditingControl.DisplayDollarSign = False
                MoneyTextBoxEditingControl.DisplayCommas = False
                MoneyTextBoxEditingControl.MoneyPrecision = 2
                MoneyTextBoxEditingControl.MaxAmount = 999.99
                MoneyTextBoxEditingControl.MaxLength = 6
                MoneyTextBoxEditingControl.AllowNegativeNumbers = False

            Case _GRD_HOURS
                MoneyTextBoxEditingControl = TryCast(e.Control, GUI.Controls.TELTANORMoneyTextBoxEditingControl)
                MoneyTextBoxEditingControl.DisplayZeroWhenEmpty = False
                MoneyTextBoxEditingControl.DisplayDollarSign = False
                MoneyTextBoxEditingControl.DisplayCommas = False
                MoneyTextBoxEditingControl.MoneyPrecision = 2
                MoneyTextBoxEditingControl.MaxAmount = 9999.99
                MoneyTextBoxEditingControl.MaxLength = 7
                MoneyTextBoxEditingControl.AllowNegativeNumbers = False

        End Select

    End Sub

    ''' <summary>
    ''' The dialog gets the fiscal year text and a copy of _Siblings. ReturnData is raised while it
    ''' is shown and is handled below, and the dialog is disposed once it closes.
    ''' </summary>
    Private Sub tsbImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbImport.Click, mnuImport.Click
        _importform = New frmPSImport(txtFY.Text, _Siblings.Copy)
        _importform.ShowDialog()
        _importform.Dispose()

    End Sub

    ''' <summary>
    ''' "B" appends the chosen rows after the current ones. "T" puts them first and then restores
    ''' the current rows beneath them. Any other location changes nothing. Only rows whose Import
    ''' value converts to True are copied, and a row that fails conversion or copying is skipped.
    ''' </summary>
    Private Sub _importform_ReturnData(ByVal s As System.Data.DataTable, ByVal location As String) Handles _importform.ReturnData
        Dim dr As DataRow
        Select Case location
            'bottom - add rows after the original rows
            Case "B"
                For Each newrow As DataRow In s.Rows
                    Try
                        If CBool(newrow.Item("Import")) = True Then
                            dr = _PayScheduleGridDT.NewRow
                            dr.Item(_GRD_PAYROLL_NAME) = newrow.Item(_GRD_PAYROLL_NAME)
                            dr.Item(_GRD_DEFERRED_NAME) = newrow.Item(_GRD_DEFERRED_NAME)
                            dr.Item(_GRD_START_NAME) = newrow.Item(_GRD_START_NAME)
                            dr.Item(_GRD_END_NAME) = newrow.Item(_GRD_END_NAME)
                            dr.Item(_GRD_PAID_NAME) = newrow.Item(_GRD_PAID_NAME)
                            dr.Item(_GRD_HOURS_NAME) = newrow.Item(_GRD_HOURS_NAME)
                            dr.Item(_GRD_DAYS_NAME) = newrow.Item(_GRD_DAYS_NAME)
                            dr.Item(_GRD_WEEKS_NAME) = newrow.Item(_GRD_WEEKS_NAME)
                            dr.Item(_GRD_LOCAL_USE_NAME) = newrow.Item(_GRD_LOCAL_USE_NAME)
                            _PayScheduleGridDT.Rows.Add(dr)
                        End If
                    Catch ex As Exception
                    End Try
                Next
                'top - add rows to top and readd original rows
            Case "T"
                Dim holddt As New DataTable("holddt")
                ' Copy snapshots the current rows before Clear empties the table, so they can be
                ' re-added in their original order after the imported ones. The new DataTable
                ' created on the line above is replaced at once.
                holddt = _PayScheduleGridDT.Copy
                _PayScheduleGridDT.Rows.Clear()
                For Each newrow As DataRow In s.Rows
                    Try
                        If CBool(newrow.Item("Import")) = True Then
                            dr = _PayScheduleGridDT.NewRow
                            dr.Item(_GRD_PAYROLL_NAME) = newrow.Item(_GRD_PAYROLL_NAME)
                            dr.Item(_GRD_DEFERRED_NAME) = newrow.Item(_GRD_DEFERRED_NAME)
                            dr.Item(_GRD_START_NAME) = newrow.Item(_GRD_START_NAME)
                            dr.Item(_GRD_END_NAME) = newrow.Item(_GRD_END_NAME)
                            dr.Item(_GRD_PAID_NAME) = newrow.Item(_GRD_PAID_NAME)
                            dr.Item(_GRD_HOURS_NAME) = newrow.Item(_GRD_HOURS_NAME)
                            dr.Item(_GRD_DAYS_NAME) = newrow.Item(_GRD_DAYS_NAME)
                            dr.Item(_GRD_WEEKS_NAME) = newrow.Item(_GRD_WEEKS_NAME)
                            dr.Item(_GRD_LOCAL_USE_NAME) = newrow.Item(_GRD_LOCAL_USE_NAME)
                            _PayScheduleGridDT.Rows.Add(dr)
                        End If
                    Catch ex As Exception
                    End Try
                Next

                For Each newrow As DataRow In holddt.Rows
                    _PayScheduleGridDT.ImportRow(newrow)
                Next
        End Select
    End Sub

    Private Sub qcmdUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qcmdUp.Click
        ' 1 means move the current line up.
        swapRows(1)
    End Sub

    Private Sub qcmdDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles qcmdDown.Click
        ' 2 means move the current line down.
        swapRows(2)
    End Sub
    ''' <summary>
    ''' Swaps the current row's cell values with those of its neighbour, column by column, and then
    ''' moves the selection along with the line. For example, pressing down on row 3 exchanges rows
    ''' 3 and 4 and leaves the cursor on row 4. Nothing happens at the top edge going up, or at the
    ''' bottom edge going down.
    ''' </summary>
    Private Sub swapRows(ByVal range As Integer)
        Dim iRow As Integer
        Dim icol As Integer
        Dim iNewRow As Integer

        iRow = -1
        iRow = qgrdPayrolls.GetCurrentRow()

        If range = 2 Then
            If iRow = qgrdPayrolls.RowCount - 1 Then Exit Sub
        ElseIf range = 1 Then
            If iRow = 0 Then Exit Sub
        End If

        If iRow <> -1 Then
            ' The saved values are strings, so the moved row's cells are written back as text.
            ' Since VB array bounds are inclusive, the array has one unused extra slot.
            Dim rowValues(qgrdPayrolls.Columns.Count) As String
            For cnt As Integer = 0 To qgrdPayrolls.Columns.Count - 1
                rowValues(cnt) = qgrdPayrolls.Rows(iRow).Cells(cnt).Value.ToString

            Next cnt

            If range = 2 Then
                iNewRow = iRow + 1
            ElseIf range = 1 Then
                iNewRow = iRow - 1
            End If

            If range = 1 Or range = 2 Then
                For icol = 0 To qgrdPayrolls.Columns.Count - 1
                    qgrdPayrolls.Rows(iRow).Cells(icol).Value = qgrdPayrolls.Rows(iNewRow).Cells(icol).Value
                    qgrdPayrolls.Rows(iNewRow).Cells(icol).Value = rowValues(icol)
                Next icol
                toSelect(iNewRow, iRow)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Moves the current cell to the first column of the new row and shifts the highlight off the
    ''' old row.
    ''' </summary>
    Private Sub toSelect(ByVal iNewRow As Integer, ByVal iSelectedRow As Integer)

        qgrdPayrolls.CurrentCell = qgrdPayrolls.Rows(iNewRow).Cells(0)
        qgrdPayrolls.Rows(iNewRow).Selected = True
        qgrdPayrolls.Rows(iSelectedRow).Selected = False

    End Sub

    ''' <summary>
    ''' ValidateChildren runs first so pending edits are committed before the dates are read. Only
    ''' rows with a payroll code are advanced. Each of the three dates is in its own Try, so an
    ''' empty or unparseable date stays unchanged without stopping the others.
    ''' </summary>
    Private Sub mnuAdvanceDates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdvanceDates.Click
        ValidateChildren()
        Dim iCnt As Integer
        Dim holddate As Date
        Dim day As Integer
        Dim month As Integer
        Dim year As Integer
        Dim dayofweek As Integer

        With qgrdPayrolls
            For iCnt = 0 To .GetTotalRows - 1
                If .Item(_GRD_PAYROLL, iCnt).Value.ToString <> "" Then
                    Try
                        holddate = .Item(_GRD_START, iCnt).Value.ToString
                        day = holddate.Day
                        month = holddate.Month
                        year = holddate.Year
                        year = year + 1
                        ' Keeps February month-end aligned. 02/29/2024 becomes 02/28/2025, and
                        ' 02/28/2023 becomes 02/29/2024 because IsDate accepts that date in a leap
                        ' year.
                        If month = 2 Then
                            If day = 29 Then
                                day = 28
                            ElseIf day = 28 Then
                                If IsDate("02/29/" & year) Then
                                    day = 29
                                End If
                            End If
                        End If
                        holddate = month & "/" & day & "/" & year
                        .Item(_GRD_START, iCnt).Value = holddate
                    Catch ex As Exception
                    End Try

                    Try
                        holddate = .Item(_GRD_END, iCnt).Value.ToString
                        day = holddate.Day
                        month = holddate.Month
                        year = holddate.Year
                        year = year + 1
                        If month = 2 Then
                            If day = 29 Then
                                day = 28
                            ElseIf day = 28 Then
                                If IsDate("02/29/" & year) Then
                                    day = 29
                                End If
                            End If
                        End If
                        holddate = month & "/" & day & "/" & year
                        .Item(_GRD_END, iCnt).Value = holddate
                    Catch ex As Exception
                    End Try

                    Try
                        holddate = .Item(_GRD_PAID, iCnt).Value.ToString
                        day = holddate.Day
                        month = holddate.Month
                        year = holddate.Year
                        year = year + 1
                        If month = 2 Then
                            If day = 29 Then
                                day = 28
                            ElseIf day = 28 Then
                                If IsDate("02/29/" & year) Then
                                    day = 29
                                End If
                            End If
                        End If
                        holddate = month & "/" & day & "/" & year
                        ' With the default first day, Weekday returns 1 for Sunday and 7 for
                        ' Saturday. Sunday moves back two days and Saturday one, both landing on
                        ' Friday.
                        dayofweek = Weekday(holddate)
                        If dayofweek = 1 Then
                            day = day - 2
                            ' Below day 1, DateSerial rolls into the previous month. For a Sunday
                            ' June 1, day becomes -1, and DateSerial gives May 30, the Friday
                            ' before.
                            If day < 1 Then
                                holddate = DateSerial(year, month, day)
                            Else
                                holddate = month & "/" & day & "/" & year
                            End If

                        ElseIf dayofweek = 7 Then
                            day = day - 1
                            If day < 1 Then
                                holddate = DateSerial(year, month, day)
                            Else
                                holddate = month & "/" & day & "/" & year
                            End If

                        ElseIf dayofweek = 2 And month = 5 And day = 31 Then
                            day = 28
                            holddate = month & "/" & day & "/" & year
                        End If
                        .Item(_GRD_PAID, iCnt).Value = holddate

                    Catch ex As Exception
                    End Try

                End If
            Next iCnt
        End With
        ' The record is marked changed even if no row had a payroll code or every date failed to
        ' parse.
        _Dirty = True
    End Sub
End Class
