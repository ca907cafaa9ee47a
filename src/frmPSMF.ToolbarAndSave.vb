' Sets up the pay-schedule form's lookup tables, handles its toolbar and menu commands, and packs
' the payroll grid into five fixed-size schedule records for saving. Each command handler treats
' the wait cursor as a re-entry guard: a click that arrives while the cursor is WaitCursor is
' ignored, and each Finally restores the default cursor. The navigation handlers set _FormLoading
' around SetDropDowns, so cboSiblings_SelectedIndexChanged ignores the selection change that
' SetDropDowns raises. Delete reuses Save with _boofromDelete set. That flag skips verification
' and turns the save into a delete.
Imports System.ComponentModel
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls

Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.Databases
Imports TELTANORSystem.Databases.PERPAY
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations

Imports VelriLia.GlobalConstants
Imports VelriLia.GlobalVariables
Partial Public Class frmPSMF
	Inherits System.Windows.Forms.Form
	Implements VelriLia._IComplicatedMasterFile

	''' <summary>
	''' Adds the grid columns and fills the cycle and deferral lookup tables. It must run once per
	''' table, because DataColumnCollection.Add throws DuplicateNameException when a column name
	''' already exists. It always returns an empty string.
	''' </summary>
	Private Function BuildDT() As String
		Dim grddt As DataTable
		Dim cycdt As DataTable
		Dim dfrddt As DataTable
		Dim rowTemp As DataRow

		grddt = Me._PayScheduleGridDT
		grddt.Columns.Add(_GRD_PAYROLL_NAME)
		grddt.Columns.Add(_GRD_DEFERRED_NAME)
		grddt.Columns.Add(_GRD_START_NAME)
		grddt.Columns.Add(_GRD_END_NAME)
		grddt.Columns.Add(_GRD_PAID_NAME)
		grddt.Columns.Add(_GRD_DAYS_NAME)
		grddt.Columns.Add(_GRD_HOURS_NAME)
		grddt.Columns.Add(_GRD_WEEKS_NAME)
		grddt.Columns.Add(_GRD_LOCAL_USE_NAME)

		cycdt = Me._CycleDT
		cycdt.Columns.Add("Value")
		cycdt.Columns.Add("Description")

		' A blank first row lets the combo show no cycle selected.
		rowTemp = cycdt.NewRow()
		rowTemp("Value") = ""
		rowTemp("Description") = ""
		cycdt.Rows.Add(rowTemp)

		rowTemp = cycdt.NewRow()
		rowTemp("Value") = "AN"
		rowTemp("Description") = "Annual"
		cycdt.Rows.Add(rowTemp)

		rowTemp = cycdt.NewRow()
		rowTemp("Value") = "SA"
		rowTemp("Description") = "Semi-annual"
		cycdt.Rows.Add(rowTemp)

		rowTemp = cycdt.NewRow()
		rowTemp("Value") = "QT"
		rowTemp("Description") = "Quarterly"
		cycdt.Rows.Add(rowTemp)

		rowTemp = cycdt.NewRow()
		rowTemp("Value") = "MO"
		rowTemp("Description") = "Monthly"
		cycdt.Rows.Add(rowTemp)

		rowTemp = cycdt.NewRow()
		rowTemp("Value") = "SM"
		rowTemp("Description") = "Semi-monthly"
		cycdt.Rows.Add(rowTemp)

		rowTemp = cycdt.NewRow()
		rowTemp("Value") = "BW"
		rowTemp("Description") = "Bi-weekly"
		cycdt.Rows.Add(rowTemp)

		rowTemp = cycdt.NewRow()
		rowTemp("Value") = "WK"
		rowTemp("Description") = "Weekly"
		cycdt.Rows.Add(rowTemp)

		' Binding happens after the rows exist. The combo displays the description, and
		' SelectedValue yields the two-letter code that Save writes to MpsPayCycle.
		qcmbCycle.DataSource = _CycleDT
		qcmbCycle.DisplayMember = "Description"
		qcmbCycle.ValueMember = "Value"

		dfrddt = Me._DeferredDT
		dfrddt.Columns.Add("Value")
		dfrddt.Columns.Add("Description")

		rowTemp = dfrddt.NewRow()
		rowTemp("Value") = ""
		rowTemp("Description") = ""
		dfrddt.Rows.Add(rowTemp)

		rowTemp = dfrddt.NewRow()
		rowTemp("Value") = "N"
		rowTemp("Description") = "No Deferral (N)"
		dfrddt.Rows.Add(rowTemp)

		rowTemp = dfrddt.NewRow()
		rowTemp("Value") = "B"
		rowTemp("Description") = "Benefits Only (B)"
		dfrddt.Rows.Add(rowTemp)

		' Mid is 1-based, so this tests the third character of the control buffer. Exactly one of
		' Refund (R) or Deferred (Y) is offered, never both.
		If Mid(USERSEC_PAYCTL.Buffer, 3, 1) = "R" Then
			rowTemp = dfrddt.NewRow()
			rowTemp("Value") = "R"
			rowTemp("Description") = "Refund (R)"
			dfrddt.Rows.Add(rowTemp)
		Else
			rowTemp = dfrddt.NewRow()
			rowTemp("Value") = "Y"
			rowTemp("Description") = "Deferred (Y)"
			dfrddt.Rows.Add(rowTemp)
		End If
		' This clears only the local variable; the rows stay in _DeferredDT.
		dfrddt = Nothing
		Return ""
	End Function
	'------------------------------------------------------------------
	Private Sub tsbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click, tsbSave.Click
		' Ignores the click while another command is still running.
		If Me.Cursor Is Cursors.WaitCursor Then Return
		Try
			Me.Cursor = Cursors.WaitCursor
			' Nothing is saved in find mode. The message line is cleared before Save reports its
			' own result.
			If Mode <> DATA_FORM_MODE.FIND_MODE Then
				_IComplicatedMasterFile_DisplayMessage("")
				Save()
			End If
		Catch myException As Exception
			Return
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub
	Private Sub tsbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click, tsbExit.Click
		If Me.Cursor Is Cursors.WaitCursor Then Return
		Try
			Me.Cursor = Cursors.WaitCursor
			Me.Close()
		Catch myException As Exception
			Return
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub
	Private Sub tsbClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClear.Click, tsbClear.Click
		If Me.Cursor Is Cursors.WaitCursor Then Return
		Try
			Me.Cursor = Cursors.WaitCursor
			ClearScreen()
		Catch myException As Exception
			Return
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub
	Private Sub tsbDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click, tsbDelete.Click
		If Me.Cursor Is Cursors.WaitCursor Then Return
		Try
			' If the user cancels, the handler returns before the cursor changes, so there is
			' nothing to restore.
			If MessageBox.Show("Are you sure you want to delete this record?", _
			   TELTANORSystem.TELTANORNetBase.TELTANORGlobal.ApplicationFriendlyName, _
			   MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.Cancel Then
				Return
			End If
			Me.Cursor = Cursors.WaitCursor
			' The flag makes Save skip Verify and use MF_OPTION_DELETE. Save catches its own
			' exceptions, so the flag is reset afterwards and later saves behave normally.
			Me._boofromDelete = True
			Save()
			Me._boofromDelete = False
		Catch myException As Exception
			Return
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub
	Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFirst.Click, tsbFirst.Click
		Dim temp As String
		If Me.Cursor Is Cursors.WaitCursor Then
			Return
		End If
		Try
			Me.Cursor = Cursors.WaitCursor
			' Unsaved changes are checked only in modify or add mode. Exit Sub still runs Finally,
			' which restores the cursor and clears _FormLoading.
			If Mode = DATA_FORM_MODE.MODIFY_MODE Or Mode = DATA_FORM_MODE.ADD_MODE Then
				If Me.Dirty Then
					If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", _
							  MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then Exit Sub
				End If
			End If
			' Stops cboSiblings_SelectedIndexChanged from reloading again while SetDropDowns
			' assigns the combo's SelectedValue.
			Me._FormLoading = True
			' Receives the code of the record moved to. A blank result means there is nothing to
			' load, so the form is left as it is.
			temp = _mainForm.GoToFirstRow(1)
			If Not temp.Trim = "" Then
				SetDropDowns(temp)
			End If
		Catch myException As Exception
			Return
		Finally
			Me.Cursor = Cursors.Default
			' Reset in Finally, so the sibling combo handler is never left disabled after an early
			' exit or an exception.
			Me._FormLoading = False
		End Try
	End Sub
	Private Sub tsbPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click
		Dim temp As String
		If Me.Cursor Is Cursors.WaitCursor Then
			Return
		End If
		Try
			Me.Cursor = Cursors.WaitCursor
			If Mode = DATA_FORM_MODE.MODIFY_MODE Or Mode = DATA_FORM_MODE.ADD_MODE Then
				If Me.Dirty Then
					If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", _
							  MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then Exit Sub
				End If
			End If
			Me._FormLoading = True
			' Follows the same confirm, guard and reload sequence as tsbFirst_Click, moving one
			' record back.
			temp = _mainForm.GoToPreviousRow(1)
			If Not temp.Trim = "" Then
				SetDropDowns(temp)
			End If
		Catch myException As Exception
			Return
		Finally
			Me.Cursor = Cursors.Default
			Me._FormLoading = False
		End Try
	End Sub
	Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNext.Click, tsbNext.Click
		Dim temp As String
		If Me.Cursor Is Cursors.WaitCursor Then
			Return
		End If
		Try
			Me.Cursor = Cursors.WaitCursor
			If Mode = DATA_FORM_MODE.MODIFY_MODE Or Mode = DATA_FORM_MODE.ADD_MODE Then
				If Me.Dirty Then
					If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", _
							  MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then Exit Sub
				End If
			End If
			Me._FormLoading = True
			' Follows the same sequence as tsbFirst_Click, moving to the next record.
			temp = _mainForm.GoToNextRow(1)
			If Not temp.Trim = "" Then
				SetDropDowns(temp)
			End If
		Catch myException As Exception
			Return
		Finally
			Me.Cursor = Cursors.Default
			Me._FormLoading = False
		End Try
	End Sub
	Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLast.Click, tsbLast.Click
		Dim temp As String
		If Me.Cursor Is Cursors.WaitCursor Then
			Return
		End If
		Try
			Me.Cursor = Cursors.WaitCursor
			If Mode = DATA_FORM_MODE.MODIFY_MODE Or Mode = DATA_FORM_MODE.ADD_MODE Then
				If Me.Dirty Then
					If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", _
							  MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then Exit Sub
				End If
			End If
			Me._FormLoading = True
			' Follows the same sequence as tsbFirst_Click, moving to the last record.
			temp = _mainForm.GoToLastRow(1)
			If Not temp.Trim = "" Then
				SetDropDowns(temp)
			End If
		Catch myException As Exception
			Return
		Finally
			Me.Cursor = Cursors.Default
			Me._FormLoading = False
		End Try
	End Sub
	'------------------------------------------------------------------
	Private Sub cboSiblings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSiblings.SelectedIndexChanged
		If Me.Cursor Is Cursors.WaitCursor Then Return
		Try
			' Changes made while a record is being loaded programmatically are ignored.
			If Me._FormLoading = True Then Exit Sub
			Me.Cursor = Cursors.WaitCursor
			' In add mode, choosing a sibling loads nothing. Finally still restores the cursor.
			If Mode = DATA_FORM_MODE.ADD_MODE Then Exit Sub
			If Mode = DATA_FORM_MODE.MODIFY_MODE Or Mode = DATA_FORM_MODE.ADD_MODE Then
				If Me.Dirty = True Then
					If MsgBox("The data on the form has been changed." & vbCrLf & "Do you wish to abandon your change?", _
							  MsgBoxStyle.YesNo, Me._MyTitle) = MsgBoxResult.No Then Exit Sub
				End If
			End If
			' Moves the main form's position to the chosen code first, then reloads this form's
			' grid and record for that code.
			_mainForm.GoToRowForCode(Me.cboSiblings.SelectedValue.ToString, 1)
			SetDropDowns(Me.cboSiblings.SelectedValue.ToString)
		Catch myException As Exception
			Return
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub
	Private Sub tsbPrintScreen_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
		If Me.Cursor Is Cursors.WaitCursor Then Return
		Try
			Me.Cursor = Cursors.WaitCursor
			TELTANORSystem.TELTANORNetBase.TELTANORFormPrinter.PrintForm(Me, True, True)
		Catch myException As Exception
			Return
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub
	'------------------------------------------------------------------
	Private Function SetDropDowns(ByVal holdValue As String) As String
		' Syncs the sibling combo to the code, blanks the grid, and then fetches the record. It
		' always returns an empty string.
		Me.cboSiblings.SelectedValue = holdValue
		LoadBlankGrid()
		GetComplicatedMasterFileRecord()
		Return ""
	End Function
	'------------------------------------------------------------------
	Private Sub SaveSettings()
		Try
			' Settings failures are ignored, so a settings error never interrupts the caller.
			SaveCustomSettings.SaveGridSettings(qgrdPayrolls, True, True, True, "qgrdPaySchedulePayrolls")
			SaveCustomSettings.SaveFormSettings(Me, "")
		Catch ex As Exception
		End Try
	End Sub
	Private Sub LoadSettings()
		Try
			SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
		Catch ex As Exception
		End Try
	End Sub
	'------------------------------------------------------------------
	Private Function Save() As Object Implements VelriLia._IComplicatedMasterFile.Save
		' Returns a Boolean boxed as Object. It rejects find mode, verifies unless deleting, and
		' blocks an add whose key already exists. It then packs the grid into five schedule
		' records, concatenates their serialized text, and sends that text as one add, update or
		' delete.
		Dim saveType As MFOption
		Dim returnString As String
		Dim i As Integer
		Dim j As Integer
		Dim elementCount As Integer
		Dim rowCount As Integer
		Dim count As Integer
		Try
			If Mode = DATA_FORM_MODE.FIND_MODE Then Return False
			If Me._boofromDelete = False Then
				Dim holdString As String = ""
				If _IComplicatedMasterFile_Verify(holdString) = False Then
					Return False
				End If
			End If
			If Mode = DATA_FORM_MODE.ADD_MODE Then
				Dim mf_key_tmp As String = "00" & Me.txtFY.Text & Me.txtPaySchedule.Text
				If DoesRecordExist(mf_key_tmp) = True Then
					_IComplicatedMasterFile_DisplayMessage("This record already exists")
					Me.Cursor = Cursors.Default
					Return False
				End If
			End If
			' ReDim (5) makes six elements, but only indexes 0 to 4 are filled and serialized.
			ReDim Me._PaySchedule(5)
			returnString = ""
			elementCount = 0
			rowCount = 0 'which row in the grid we are working with
			' Each record has 14 slots, 0 to 13, but takes at most 13 grid rows, because
			' elementCount is capped at 12.
			For j = 0 To 4
				With Me._PaySchedule(j)
					ReDim .MpsPayroll(13)
					ReDim .MpsPayDefer(13)
					ReDim .MpsDateStart(13)
					ReDim .MpsDateEnd(13)
					ReDim .MpsDatePaid(13)
					ReDim .MpsPayHours(13)
					ReDim .MpsPayDays(13)
					ReDim .MpsPayWeeks(13)
					ReDim .MpsUserField(13)
					.MpsYrNo = txtFY.Text
					.MpsPaySched = txtPaySchedule.Text
					.MpsPaySchedDesc = txtName.Text
					.MpsSTRSPayPeriod = qcmbExpectedPayPeriod.SelectedValue.ToString()
					.MpsPayCycle = Me.qcmbCycle.SelectedValue.ToString()
					.MpsUseCycleForTax = IIf(Me.qchkCycle.Checked = True, "Y", "N").ToString()
					.MpsClass = IIf(rbRegular.Checked = True, "R", "S").ToString()
					' Records are numbered "01" to "05".
					.MpsSeqNo = (j + 1).ToString.PadLeft(2, "0"c)
					.MpsDiNo = "00"
					' The deferral pay codes are kept only when the group box is visible and a
					' deferral was entered. Otherwise both are "0000".
					If Me.GroupBox1.Visible = True Then
						If Me._booDeferredEntered = True Then
							.MpsVdNo1 = Me.qcmbDefPay.SelectedValue.ToString()
							.MpsVdNo2 = Me.qcmbPayback.SelectedValue.ToString()
						Else
							.MpsVdNo1 = "0000"
							.MpsVdNo2 = "0000"
						End If
					Else
						.MpsVdNo1 = "0000"
						.MpsVdNo2 = "0000"
					End If

					' Example with RowCount 30. Records 1 and 2 take rows 0–12 and 13–25. Record 3
					' gets elementCount 30-1-26=3, takes rows 26–29, and rowCount becomes 30.
					' Record 4 gets 30-1-30=-1, so its loop runs zero times.
					If (rowCount + 13) > qgrdPayrolls.RowCount Then
						elementCount = qgrdPayrolls.RowCount - 1 - rowCount
					Else
						elementCount = 12
					End If
					For count = 0 To elementCount
						' For a row with a blank payroll, only hours, days and weeks are set to
						' zero. The other slot fields keep their defaults.
						If Not qgrdPayrolls.Item(_GRD_PAYROLL, rowCount).Value.ToString = "" Then

							.MpsPayroll(count) = qgrdPayrolls.Item(_GRD_PAYROLL, rowCount).Value.ToString()
							.MpsPayDefer(count) = qgrdPayrolls.Item(_GRD_DEFERRED, rowCount).Value.ToString()
							' CDate parses with the current culture. An unparsable date throws,
							' and the outer Catch reports it as "Save failed".
							.MpsDateStart(count) = CDate(qgrdPayrolls.Item(_GRD_START, rowCount).Value.ToString())
							.MpsDateEnd(count) = CDate(qgrdPayrolls.Item(_GRD_END, rowCount).Value.ToString())
							.MpsDatePaid(count) = CDate(qgrdPayrolls.Item(_GRD_PAID, rowCount).Value.ToString())
							' An empty numeric cell is stored as 0 rather than passed to CDbl,
							' which would throw.
							If qgrdPayrolls.Item(_GRD_HOURS, rowCount).Value.ToString = "" Then
								.MpsPayHours(count) = 0.0
							Else
								.MpsPayHours(count) = CDbl(qgrdPayrolls.Item(_GRD_HOURS, rowCount).Value.ToString())
							End If
							If qgrdPayrolls.Item(_GRD_DAYS, rowCount).Value.ToString = "" Then
								.MpsPayDays(count) = 0.0
							Else
								.MpsPayDays(count) = CDbl(qgrdPayrolls.Item(_GRD_DAYS, rowCount).Value.ToString())
							End If
							If qgrdPayrolls.Item(_GRD_WEEKS, rowCount).Value.ToString = "" Then
								.MpsPayWeeks(count) = 0.0
							Else
								.MpsPayWeeks(count) = CDbl(qgrdPayrolls.Item(_GRD_WEEKS, rowCount).Value.ToString())
							End If
							.MpsUserField(count) = qgrdPayrolls.Item(_GRD_LOCAL_USE, rowCount).Value.ToString()
						Else
							'Add / clear values on the form if not entered.
							.MpsPayHours(count) = 0.0
							.MpsPayDays(count) = 0.0
							.MpsPayWeeks(count) = 0.0
						End If

						rowCount += 1
					Next

					' Once the grid is used up, the unused slots from elementCount+1 to 13 get
					' zero hours, days and weeks. With elementCount -1, all 14 slots are zeroed.
					' Records that stop before the grid ends leave slot 13 unset.
					If rowCount >= (qgrdPayrolls.RowCount - 1) Then

						For i = (elementCount + 1) To 13
							.MpsPayHours(i) = 0.0
							.MpsPayDays(i) = 0.0
							.MpsPayWeeks(i) = 0.0
						Next i
					End If

					' The record layout depends on the server data type, and all five records are
					' concatenated in sequence order.
					returnString = returnString & .AsString(_MySocketProxy.ServerDataType)
				End With
			Next j
			If Mode = DATA_FORM_MODE.ADD_MODE Then
				saveType = MFOption.MF_OPTION_ADD
			Else
				saveType = MFOption.MF_OPTION_UPDATE
			End If
			' Delete overrides add or update, whatever mode the form is in.
			If Me._boofromDelete = True Then
				saveType = MFOption.MF_OPTION_DELETE
			End If
			With New ComplexMasterFileData
				' The security ID is space-padded on the right to 4 characters. District and year
				' are zero-padded on the left to 2.
				.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
				.mstrDistrict = TELTANORClass.UserDiNo.PadLeft(2, "0"c)
				.mstrFY = TELTANORClass.UserYear.PadLeft(2, "0"c)
				.code = txtPaySchedule.Text
				' For example, FY "25" and schedule "ABC" give the key "0025ABC   01".
				.MFKey = "00" & Me.txtFY.Text & Me.txtPaySchedule.Text.PadRight(6, " "c) & "01"
				.mstrRecordToSave = returnString
				' On failure, Dirty stays set, so the user's changes are still treated as unsaved.
				If .SaveRecord(saveType, MasterFile, Me) = False Then
					Me.Cursor = Cursors.Default
					Return False
				End If
			End With

			If Mode = DATA_FORM_MODE.ADD_MODE Then
				_IComplicatedMasterFile_DisplayMessage("Add complete.")
			ElseIf Me._boofromDelete = True Then
				_IComplicatedMasterFile_DisplayMessage("Delete complete.")
			Else
				_IComplicatedMasterFile_DisplayMessage("Update complete.")
			End If
			' Dirty is cleared only after a successful save.
			Dirty = False
			Me.Cursor = Cursors.Default
			Return True
		Catch except As Exception
			Me.Cursor = Cursors.Default
			_IComplicatedMasterFile_DisplayMessage("Save failed: " & except.Message)
			Return False
		End Try
	End Function
End Class
