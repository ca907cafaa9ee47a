' Handles the toolbar and menu navigation, record selection, saving, validation and screen setup
' for one part of the frmASMF schedule form. The navigation handlers ask EntryPoint._mainForm to
' move to a row and get back a record code. They pass that code to SetDropDowns, which selects it
' in cboSiblings and reloads the record. Save calls Verify unless a delete is under way, packs the
' leave group combos and month checkboxes into _ACSchedule, and sends the record through
' ComplexMasterFileData.SaveRecord with an add, update or delete option. Shared state includes
' Mode, Dirty and _FormLoading, and the wait cursor doubles as a guard against re-entry while an
' action runs.
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumerations
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase
Partial Public Class frmASMF
	Inherits System.Windows.Forms.Form
	Implements _IComplicatedMasterFile

#Region "Action Menu - Tool Bar"

	Private Sub tsbPrevious_Click(sender As Object, e As EventArgs) Handles mnuPrevious.Click, tsbPrevious.Click

		' A wait cursor means another action is still running, so a second click is ignored rather
		' than starting overlapping work.
		If Cursor = Cursors.WaitCursor Then Exit Sub

		Try

			Cursor = Cursors.WaitCursor

			' Unsaved edits are only checked in modes 1 and 2. Answering No leaves through Exit
			' Sub, and the Finally block still restores the cursor and _FormLoading.
			If Mode = 1 Or Mode = 2 Then

				'' if data has been changed prompt user to abandon change
				If Dirty Then
					If MsgBox("The data on the form has been changed." & ControlChars.NewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
						Exit Sub
					End If
				End If

			End If

			'' set formloading true so the complete data is not triggered
			_FormLoading = True

			Dim returnvalue As String
			' The row mover returns the code of the record it landed on. A blank result means
			' navigation failed, and the screen is left as it was.
			returnvalue = EntryPoint._mainForm.GoToPreviousRow(0)
			If returnvalue.Trim = "" Then 'errors during navigation

			Else
				' Because _FormLoading is still True here, the cboSiblings change raised by
				' SetDropDowns is ignored, so only one record load happens.
				SetDropDowns(returnvalue)
			End If

		Catch ex As Exception

		Finally
			Cursor = Cursors.Default
			_FormLoading = False
		End Try


	End Sub

	''' <summary>
	''' Same flow as tsbPrevious_Click, moving forward one row instead.
	''' </summary>
	Private Sub tsbNext_Click(sender As Object, e As EventArgs) Handles mnuNext.Click, tsbNext.Click
		If Cursor = Cursors.WaitCursor Then Exit Sub
		Try


			Cursor = Cursors.WaitCursor

			If Mode = 1 Or Mode = 2 Then

				'' if data has been changed prompt user to abandon change
				If Dirty Then
					If MsgBox("The data on the form has been changed." & ControlChars.NewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
						Exit Sub
					End If
				End If

			End If

			'' set formloading true so the complete data is not triggered
			_FormLoading = True

			Dim returnvalue As String
			returnvalue = EntryPoint._mainForm.GoToNextRow(0)
			If returnvalue.Trim = "" Then 'errors during navigation

			Else
				SetDropDowns(returnvalue)
			End If

		Catch ex As Exception

		Finally
			Cursor = Cursors.Default
			_FormLoading = False
		End Try
	End Sub

	''' <summary>
	''' Same flow as tsbPrevious_Click, jumping to the final row.
	''' </summary>
	Private Sub tsbLast_Click(sender As Object, e As EventArgs) Handles mnuLast.Click, tsbLast.Click
		If Cursor = Cursors.WaitCursor Then Exit Sub
		Try


			Cursor = Cursors.WaitCursor

			If Mode = 1 Or Mode = 2 Then

				'' if data has been changed prompt user to abandon change
				If Dirty Then
					If MsgBox("The data on the form has been changed." & ControlChars.NewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
						Exit Sub
					End If
				End If

			End If

			'' set formloading true so the complete data is not triggered
			_FormLoading = True

			Dim returnvalue As String
			returnvalue = EntryPoint._mainForm.GoToLastRow(0)
			If returnvalue.Trim = "" Then 'errors during navigation

			Else
				SetDropDowns(returnvalue)
			End If

		Catch ex As Exception

		Finally
			Cursor = Cursors.Default
			_FormLoading = False
		End Try

	End Sub

	Private Sub tsbPrintScreen_Click(sender As Object, e As EventArgs) Handles mnuPrintScreen.Click, tsbPrintScreen.Click
		If Cursor = Cursors.WaitCursor Then Exit Sub
		Try

			Cursor = Cursors.WaitCursor
			' Errors from printing are swallowed, and the cursor is reset in Finally either way.
			TELTANORFormPrinter.PrintForm(Me, True, True)

		Catch ex As Exception

		Finally

			Cursor = Cursors.Default
		End Try


	End Sub
#End Region

#Region "Code Combo / NaviBar"

	Private Sub cboSiblings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSiblings.SelectedIndexChanged
		If Cursor = Cursors.WaitCursor Then Exit Sub
		Try

			' Selections made by the navigation handlers set _FormLoading, so they return here
			' before any prompt or reload.
			If _FormLoading Then
				Exit Sub
			End If

			Cursor = Cursors.WaitCursor

			' In mode 2 the combo change is ignored. The Exit Sub still runs the Finally block
			' that restores the cursor.
			If Mode = 2 Then 'if insert mode do nothing
				Exit Sub
			Else
				If Mode = 1 Or Mode = 2 Then

					'' if data has been changed prompt user to abandon change
					If Dirty Then
						If MsgBox("The data on the form has been changed." & ControlChars.NewLine & "Do you wish to abandon your change?", MsgBoxStyle.YesNo, _MyTitle) = MsgBoxResult.No Then
							Exit Sub
						End If
					End If
				End If

				'' navigate to selected record
				EntryPoint._mainForm.GoToRowForCode(cboSiblings.SelectedValue.ToString, 0)

				' Re-selecting the same value leaves the index unchanged, so this call reloads the
				' record without raising this handler again.
				SetDropDowns(cboSiblings.SelectedValue.ToString())

			End If


		Catch ex As Exception

		Finally
			Cursor = Cursors.Default
		End Try
	End Sub

	''' <summary>
	''' Selects holdValue in cboSiblings and reloads the record through
	''' GetComplicatedMasterFileRecord. The return value is always an empty string.
	''' </summary>
	Private Function SetDropDowns(ByVal holdValue As String) As String
		cboSiblings.SelectedValue = holdValue

		GetComplicatedMasterFileRecord()

		Return ""
	End Function
#End Region

#Region "Verify Load Save"
	Private Sub SaveSettings()
		Try

			' Any failure while saving settings is swallowed, so a settings problem never stops
			' the caller.
			SaveCustomSettings.SaveFormSettings(Me, "")
		Catch ex As Exception

		End Try
	End Sub

	Private Sub LoadSettings()
		Try

			' The values 890 and 700 are passed as defaults along with the form, and any failure
			' is ignored.
			SaveCustomSettings.LoadFormSettings(Me, 890, 700, "")
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Returns True only after the server save succeeds. Every other path returns False, including
	''' mode 0, failed verification, an existing key and any exception, which is reported in the
	''' status strip.
	''' </summary>
	Private Function Save() As Object Implements _IComplicatedMasterFile.Save

		Try

			If Mode = 0 Then 'view only
				Return False
			End If

			Dim mintOption As GlobalServerCalls.MFOption
			Dim lstrMessage As String

			' A delete skips field validation, since the record is being removed rather than
			' stored.
			If _boofromDelete = False Then
				lstrMessage = ""
				If Not Verify(lstrMessage) Then
					'' invalid data in one of the fields
					Return False
				End If
			End If

#Region " Check to see if Leave Group Exists */"

			If Mode = 2 Then  '' inset mode
				Dim lstrCompoundKey As String
				' The key is the district number padded to two digits followed by the code. For
				' example, district "5" with code "AB" gives "05AB"; PadLeft never shortens, so
				' "123" stays three characters.
				lstrCompoundKey = UserDiNo.PadLeft(2, "0"c) + txtCode.Text
				If DoesRecordExist(lstrCompoundKey) Then
					DisplayMessage("This record already exists")
					Cursor = Cursors.Default
					Return False
				End If
			End If
#End Region

			' _ACSchedule is cleared and then refilled from the controls below.
			_ACSchedule = Nothing

			With _ACSchedule

				' ReDim with 20 gives 21 slots (0 to 20), and the 20 combos fill at most indices 0
				' to 19.
				ReDim .AcsLvgrp(20)

				ReDim .AcsMonthInd(12)

				.AcsAbbrName = qtxtAbbr.Text
				.AcsCode = txtCode.Text
				.AcsDiNo = UserDiNo

				Dim indx As Integer
				indx = 0
				Dim i As Integer
				' Selected leave groups are packed to the front. If only combos 3 and 8 hold
				' values, they land in slots 0 and 1 and the remaining slots stay unset.
				For i = 1 To 20

					Dim oneLeave As TELTANORComboBox
					oneLeave = GroupBox1.Controls("cboLeaveGroup" & i.ToString)

					If oneLeave.SelectedValue.ToString <> "" Then
						.AcsLvgrp(indx) = oneLeave.SelectedValue.ToString
						indx = indx + 1
					End If

				Next

				' Checkbox qchk1 maps to slot 0 through qchk12 to slot 11, each stored as "Y" or
				' "N". Slot 12 from the ReDim is left unset.
				For i = 0 To 11
					Dim oneCheckBox As CheckBox
					oneCheckBox = Controls("qchk" & (i + 1).ToString)

					.AcsMonthInd(i) = IIf(oneCheckBox.Checked, "Y", "N").ToString
				Next

				.AcsName = txtName.Text
				.AcsRollCode = cboRollCode.SelectedValue.ToString

			End With

			If Mode = 2 Then
				mintOption = GlobalServerCalls.MFOption.MF_OPTION_ADD
			Else
				mintOption = GlobalServerCalls.MFOption.MF_OPTION_UPDATE
			End If


			' The delete flag overrides the add or update choice made just above.
			If _boofromDelete Then
				mintOption = GlobalServerCalls.MFOption.MF_OPTION_DELETE
			End If

			'' setup variables to be sent to the server 
			Dim config As New ComplexMasterFileData

			With config
				' The security ID is padded on the right to four characters, so "AC" becomes "AC
				' ". District and fiscal year are zero padded on the left to two.
				.mstrmasterfileID = _MasterFile.SecurityID.PadRight(4, " "c)
				.mstrDistrict = UserDiNo.PadLeft(2, "0"c)
				.mstrFY = UserYear.PadLeft(2, "0"c)
				.code = txtCode.Text
				' MFKey uses the same district-plus-code form as the duplicate check done in
				' insert mode.
				.MFKey = config.mstrDistrict + txtCode.Text
				' The record is serialized in the format the socket proxy reports for the server.
				.mstrRecordToSave = _ACSchedule.AsString(EntryPoint._MySocketProxy.ServerDataType)
			End With

			'' save the actual record and handle any errors
			If Not config.SaveRecord(mintOption, MasterFile, Me) Then
				Cursor = Cursors.Default
				Return False
			End If

			'' everything good at this point
			If Mode = 2 Then
				DisplayMessage("Add complete.")
			Else
				If _boofromDelete Then
					DisplayMessage("Delete complete.")
				Else
					DisplayMessage("Update complete.")
				End If
			End If

			'' turn off dirty setting
			Dirty = False
			Cursor = Cursors.Default

			'' return the value to save
			Return True

		Catch ex As Exception

			DisplayMessage("Save failed: " & ex.Message)
			Cursor = Cursors.Default
			Return False
		End Try



	End Function

	''' <summary>
	''' Checks run in order and stop at the first failure, focusing the offending control and
	''' showing the reason in the status strip. The order is: code, roll code, duplicate leave
	''' groups, at least one leave group, then the accrual count warning.
	''' </summary>
	Private Function Verify(Optional ByRef msg As String = "") As Boolean Implements _IComplicatedMasterFile.Verify

		' ValidateChildren runs the controls' own Validating handlers first, so their values are
		' settled before these checks read them.
		ValidateChildren()

		Try

			If txtCode.Text.Trim = "" Then
				DisplayMessage("Schedule Code is required.")
				txtCode.Focus()
				Return False
			End If

			If cboRollCode.SelectedValue Is Nothing OrElse _
				cboRollCode.SelectedValue.ToString = "" Then
				DisplayMessage("Roll Code is required.")
				cboRollCode.Focus()
				Return False
			End If

			'' check of dulicate leave groups
			Dim i, k As Integer

			Dim foundValue As Boolean
			foundValue = False
			' Each non-empty combo is compared with every later one, so each pair is checked once.
			' If combos 2 and 7 hold the same group, focus goes to cboLeaveGroup7.
			For i = 1 To 20

				Dim leaveCombo As TELTANORComboBox
				leaveCombo = GroupBox1.Controls("cboLeaveGroup" & i.ToString)


				If leaveCombo.SelectedValue.ToString <> "" Then
					foundValue = True
					For k = i + 1 To 20
						Dim leaveCombo2 As TELTANORComboBox
						leaveCombo2 = GroupBox1.Controls("cboLeaveGroup" & k.ToString)

						If leaveCombo2.SelectedValue.ToString <> "" Then
							If leaveCombo.SelectedValue.ToString = leaveCombo2.SelectedValue.ToString Then
								DisplayMessage("Duplicate Leave Groups are not allowed.")
								leaveCombo2.Focus()
								Return False
							End If
						End If

					Next
				End If
			Next


			' Any non-empty combo sets foundValue during the duplicate scan, so this check needs
			' no second pass.
			If Not foundValue Then
				DisplayMessage("At least one Leave Group must be entered.")
				cboLeaveGroup1.Focus()
				Return False
			End If

			'' check to see if the accrual times matches the roll code per year - give warning if doesn't match
			Dim TotalAccrualTimes As Integer
			TotalAccrualTimes = 0

			' Counts the checked month boxes; for example, four checked gives 4. If
			' _CurrentAccrualTimes is 12, the user is warned but may still continue.
			For i = 1 To 12

				Dim oneCheckBox As CheckBox
				oneCheckBox = Controls("qchk" & i.ToString)

				If oneCheckBox.Checked Then
					TotalAccrualTimes = TotalAccrualTimes + 1
				End If

			Next

			If TotalAccrualTimes <> _CurrentAccrualTimes Then

				' Cancel aborts the save, while Ok falls through to the True return below.
				If MsgBox("Warning - Roll code accrual times per year does not match schedule. Hit Ok to continue the save.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
					Return False
				End If

			End If


		Catch ex As Exception
			DisplayMessage("Verification failed: " & ex.Message)
			Return False

		End Try

		Return True
	End Function

#End Region

#Region "Basic Functions"

	''' <summary>
	''' Resets direct children of the form only. Controls inside containers such as GroupBox1 are
	''' not reached by this loop.
	''' </summary>
	Private Sub ClearScreen()
		Dim c As Control
		Dim cbo As TELTANORComboBox

		Try
			For Each c In Me.Controls

				' TypeName gives the exact runtime class name, so only controls of exactly these
				' three types are cleared.
				Select Case TypeName(c)

					Case "TELTANORTextBox"
						' txtFY keeps its text across a clear.
						If c.Name <> "txtFY" Then
							c.Text = ""
						End If

					Case "TELTANORComboBox"
						cbo = CType(c, TELTANORComboBox)
						Try
							' A value missing from a bound combo's list leaves SelectedValue as
							' Nothing. So "", then " ", then "0" are tried in turn until one is
							' accepted, and errors from each attempt are ignored.
							cbo.SelectedValue = ""
						Catch ex As Exception
						End Try
						If cbo.SelectedValue Is Nothing Then
							Try
								cbo.SelectedValue = " "
							Catch ex As Exception
							End Try
							If cbo.SelectedValue Is Nothing Then
								Try
									cbo.SelectedValue = "0"
								Catch ex As Exception
								End Try
							End If
						End If

					Case "TELTANORCheckBox"
						CType(c, TELTANORCheckBox).Checked = False

				End Select

			Next c

		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' Sets menu, toolbar and field availability for the current Mode. Items not named in a case
	''' keep their current Enabled state.
	''' </summary>
	Private Sub EnableDisableFields()

		Dim c As Control

		Try
			Select Case Mode

				Case DATA_FORM_MODE.INSERT_MODE
					tslAudit.Visible = False

					'' disable delete button
					mnuDelete.Enabled = False
					tsbDelete.Enabled = False

					'' disable all the first,previous,next,last plus copy options
					mnuFirst.Enabled = False
					tsbFirst.Enabled = False
					mnuPrevious.Enabled = False
					tsbPrevious.Enabled = False
					mnuNext.Enabled = False
					tsbNext.Enabled = False
					mnuLast.Enabled = False
					tsbLast.Enabled = False

					'' clear option
					mnuClear.Enabled = True
					tsbClear.Enabled = True

					'' main key textbox 
					txtCode.Enabled = True

				Case DATA_FORM_MODE.EDIT_MODE

					mnuClear.Enabled = False
					tsbClear.Enabled = False

					'' disable the navigation buttons
					mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
					tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
					mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
					tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
					mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
					tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
					mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
					tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow


					'' main key textbox 
					txtCode.Enabled = False

					'' disable the copy options 
					cboCopyFrom.Enabled = False

				Case DATA_FORM_MODE.VIEW_MODE

					'' disable save button
					mnuSave.Enabled = False
					tsbSave.Enabled = False

					'' disable delete button
					mnuDelete.Enabled = False
					tsbDelete.Enabled = False

					'' disable clear
					mnuClear.Enabled = False
					tsbClear.Enabled = False

					'' disable the navigation buttons
					mnuFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
					tsbFirst.Enabled = Not EntryPoint._mainForm.OnFirstRow
					mnuPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
					tsbPrevious.Enabled = Not EntryPoint._mainForm.OnFirstRow
					mnuNext.Enabled = Not EntryPoint._mainForm.OnLastRow
					tsbNext.Enabled = Not EntryPoint._mainForm.OnLastRow
					mnuLast.Enabled = Not EntryPoint._mainForm.OnLastRow
					tsbLast.Enabled = Not EntryPoint._mainForm.OnLastRow


					'' disable all the controls 
					For Each c In Me.Controls
						If TypeOf c Is ToolStrip OrElse TypeOf c Is MenuStrip Then
						Else
							c.Enabled = False
						End If
					Next

			End Select
		Catch ex As Exception

		End Try

	End Sub

	Private Sub SetFormMode(ByVal datamode As DATA_FORM_MODE)

		'' this sub procedure sets the form's data mode by changing the modeprop to the datamodeparameter
		'' it also sets the label caption on the status strip panel on the bottom of the form

		Try
			' If SetUpStatusStrips has not yet created _SSManager, this throws and is swallowed,
			' so the panel text only appears once the strips exist.
			_SSManager.DataAccessModePanel.Text = ModeString(datamode)

		Catch ex As Exception

		End Try

		'' turn dirty off 
		If datamode = 0 Then Dirty = False

	End Sub

	''' <summary>
	''' Creates the status strip manager that SetFormMode writes to, so this must run before a mode
	''' can be shown.
	''' </summary>
	Private Sub SetUpStatusStrips()
		'' setup the manager 
		_SSManager = New TELTANORStatusStripManager(Me)

		_SSManager.SetUpStatusStrips(True, True, True, False, True, True, True, True, True, 0, Mode)
		ssStatus.BringToFront()

		'' setup the form's caption 
		CoreRoutines.SetupFormCaption(Me, _MyTitle, UserDiNo & " - " & CurrentDistRecord.Name, "TELTANOR/OASIS")
	End Sub

	''' <summary>
	''' Each action's menu item and toolbar button share one icon, and the tooltips display the
	''' shortcut key names.
	''' </summary>
	Private Sub SetupIcons()
		'' setup the icons for this form

		'' set icon on the form caption
		Me.Icon = TELTANORGlobal.GetTELTANORIcon("icoQSSPERSONNEL24")

		'' save option
		mnuSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
		tsbSave.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
		tsbSave.ToolTipText = "Save" & " - " & "[" & "F9" & "]"

		'' exit option
		mnuExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap
		tsbExit.ToolTipText = "Close/Cancel" & " - " & "[" & "F12" & "]"
		tsbExit.Image = TELTANORGlobal.GetTELTANORIcon("icoEXITS24").ToBitmap

		'' clear option
		mnuClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap
		tsbClear.ToolTipText = "Clear Data" & " - " & "[" & "Shift" & " + " & "F1" & "]"
		tsbClear.Image = TELTANORGlobal.GetTELTANORIcon("icoERASE24").ToBitmap

		'' delete option
		mnuDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap
		tsbDelete.ToolTipText = "Delete Record" & " - " & "[" & "Ctrl" & " + " & "F8" & "]"
		tsbDelete.Image = TELTANORGlobal.GetTELTANORIcon("icoDELETE24").ToBitmap

		'' first option
		mnuFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap
		tsbFirst.ToolTipText = "First" & " - " & "[" & "Shift" & " + " & "F5" & "]"
		tsbFirst.Image = TELTANORGlobal.GetTELTANORIcon("icoSTART24").ToBitmap

		'' next option
		mnuNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap
		tsbNext.ToolTipText = "Next" & " - " & "[" & "F5" & "]"
		tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoNEXT24").ToBitmap

		'' previous option
		mnuPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap
		tsbPrevious.ToolTipText = "Previous" & " - " & "[" & "F6" & "]"
		tsbPrevious.Image = TELTANORGlobal.GetTELTANORIcon("icoPREVIOUS24").ToBitmap

		'' last option
		mnuLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap
		tsbLast.ToolTipText = "Last" & " - " & "[" & "Shift" & " + " & "F6" & "]"
		tsbLast.Image = TELTANORGlobal.GetTELTANORIcon("icoLAST24").ToBitmap

		'' print screen option
		mnuPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
		tsbPrintScreen.ToolTipText = "Print Screen" & " [" & "F11" & "]"
		tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

	End Sub

	''' <summary>
	''' Builds an audit string by joining the trimmed ID, the date from getMMDDYYYYDateFromDate and
	''' the time from GetTimeFormatted with hyphens. The time is first zero padded to eight digits,
	''' so 93015 becomes "00093015". Any error returns an empty string.
	''' </summary>
	Friend Function CreateAuditInfo(ByVal strID As String, ByVal strDate As Date, ByVal strTime As Integer) As String
		Dim strAudit As String
		strAudit = ""

		Try

			strAudit = strID.Trim & "-" & getMMDDYYYYDateFromDate(strDate) & "-" & GetTimeFormatted(CStr(strTime).PadLeft(8, "0"c))

		Catch ex As Exception

		End Try

		Return strAudit

	End Function
#End Region

	''' <summary>
	''' Writes the message to the status label, does nothing if the label does not exist, and
	''' ignores errors.
	''' </summary>
	Private Sub DisplayMessage(pstrMessage As String) Implements _IComplicatedMasterFile.DisplayMessage
		Try
			If tslStatus Is Nothing Then
				Exit Sub
			End If

			tslStatus.Text = pstrMessage
		Catch ex As Exception

		End Try
	End Sub
End Class
